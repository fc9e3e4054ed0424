' Event handlers for the infringements form that keep its option buttons and check lists
' consistent. In close mode for drivers, the period is fixed to a month, and only drivers and
' vehicles whose status column matches a translated text stay checked. The vehicle check handler
' applies the same rule to each new check. Checking items in the report, vehicle and event lists
' switches their option to Selected once blnFilledData is set, and toggling the detailed list
' refills both lists after a size prompt.
Imports System.Data.OleDb
Imports CrystalDecisions.Shared
Imports CrystalDecisions.CrystalReports.Engine
Imports System.Management

Partial Public Class frmInfringements
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Also handles the year and month pickers, so the close-mode filtering reruns whenever the
    ''' chosen month changes.
    ''' </summary>
    Private Sub optDriversClose_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles optDriversClose.CheckedChanged, udPeriodYear.ValueChanged, udPeriodMonth.ValueChanged

        Dim L As ListViewItem
        Dim V As ListViewItem
        Dim intCol As Integer

        ' Selecting None and then All again makes the All option change state twice, so its own
        ' change handling runs again after this event.
        If optDriversAll.Checked Then
            optDriversNone.Checked = True
            optDriversAll.Checked = True
        End If

        If optVehiclesAll.Checked Then
            optVehiclesNone.Checked = True
            optVehiclesAll.Checked = True
        End If

        ' In close mode only the month period stays usable, and it is selected below.
        optPeriodIndividual.Enabled = Not optDriversClose.Checked
        dtpPeriodIndividualFrom.Enabled = Not optDriversClose.Checked
        dtpPeriodIndividualTo.Enabled = Not optDriversClose.Checked
        optPeriodLastDays.Enabled = Not optDriversClose.Checked
        udPeriodLastDays.Enabled = Not optDriversClose.Checked

        If optDriversClose.Checked Then
            optPeriodMonth.Checked = True

            ' The status column is at index 6, or 5 for TDCS and TISCompact sources; the vehicle
            ' handler makes the same choice.
            intCol = 6
            If DataSource = DataSourceType.TDCS Or DataSource = DataSourceType.TISCompact Then
                intCol = 5
            End If

            For Each L In lstDrivers.CheckedItems
                L.Checked = (L.SubItems(intCol).Text = Translate("Distintos al asignado", ""))
            Next L

            For Each V In lstVehicles.CheckedItems
                V.Checked = (V.SubItems(intCol).Text = Translate("Disponible", ""))
            Next V

        End If

    End Sub

    Private Sub btnReportsDB_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnReportsDB.Click
        frmReportsDB.Show()
    End Sub

    Private Sub lstReports_ItemChecked(ByVal sender As Object, ByVal e As System.Windows.Forms.ItemCheckedEventArgs) Handles lstReports.ItemChecked
        ' Checks made while blnFilledData is false leave the option untouched.
        If blnFilledData Then
            optReportsSelected.Checked = True
        End If
    End Sub

    Private Sub lstReports_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lstReports.SelectedIndexChanged

    End Sub

    Private Sub lstVehicles_ItemChecked(ByVal sender As Object, ByVal e As System.Windows.Forms.ItemCheckedEventArgs) Handles lstVehicles.ItemChecked

        If blnFilledData Then
            optVehiclesSelected.Checked = True
        End If

        If optDriversClose.Checked Then
            Dim intCol As Integer = 6

            If DataSource = DataSourceType.TDCS Or DataSource = DataSourceType.TISCompact Then
                intCol = 5
            End If

            ' Only a new check is tested, so in close mode an item can always be unchecked but
            ' stays checked only if its status matches.
            If e.Item.Checked Then
                e.Item.Checked = (e.Item.SubItems(intCol).Text = Translate("Disponible", ""))
            End If
        End If

    End Sub

    Private Sub lstVehicles_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lstVehicles.SelectedIndexChanged

    End Sub

    Private Sub lstInfringements_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lstInfringements.SelectedIndexChanged

    End Sub

    Private Sub lstEventsFaults_ItemChecked(ByVal sender As Object, ByVal e As System.Windows.Forms.ItemCheckedEventArgs) Handles lstEventsFaults.ItemChecked
        If blnFilledData Then
            optEventsFaultsSelected.Checked = True
        End If
    End Sub

    Private Sub lstEventsFaults_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lstEventsFaults.SelectedIndexChanged

    End Sub

    Private Sub chkDetailedList_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles chkDetailedList.CheckedChanged
        ' The prompt appears when both lists together hold 100 or more items, for example 60
        ' drivers and 40 vehicles.
        If chkDetailedList.Checked And lstDrivers.Items.Count + lstVehicles.Items.Count > 99 Then
            ' A Yes answer clears the checkbox and skips the refill.
            If MsgBox(Translate("Se va a listar una gran cantidad de datos", "") & vbCrLf & vbCrLf & Translate("¿ Quiere que cambie el criterio ?", ""), MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                ' Clearing the box raises this handler again; that nested call skips the prompt
                ' and refills both lists, so Exit Sub prevents a second refill.
                chkDetailedList.Checked = False
                Exit Sub
            End If
        End If

        FillDrivers()
        FillVehicles()

    End Sub

End Class
