#Region "Imports"

Imports System.Data.SqlClient
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports System.Text.RegularExpressions

#End Region

Partial Public Class frmInfringementsTDCS
    Inherits System.Windows.Forms.Form

#Region "Variables"

#End Region

#Region "Options/Criteria"

    ''' <summary>
    ''' Refuses ticks on reports that already have their own tab, then updates which driver, vehicle
    ''' and speed controls are shown.
    ''' </summary>
    Private Sub lstReports_ItemChecked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ItemCheckedEventArgs) Handles lstReports.ItemChecked

        ' Runs before any refusal. Unticking below raises this event again, which calls it once
        ' more with the final tick state.
        CheckDriversVehiclesSelected()

        Dim blnNoAllowed As Boolean

        'do they want to check a refreshed report?
        If e.Item.Checked = True Then
            blnNoAllowed = False
            ' With TDCSDrivers False, each driver report tagged below is refused. Tags must match
            ' exactly for the refusal to apply.
            If Not TDCSDrivers Then
                If e.Item.Tag = "Drivers_Detail" Then
                    blnNoAllowed = True
                End If
                If e.Item.Tag = "Drivers_Accident" Then
                    blnNoAllowed = True
                End If
                If e.Item.Tag = "Drivers_Failure" Then
                    blnNoAllowed = True
                End If
                If e.Item.Tag = "Driver_Conduct" Then
                    blnNoAllowed = True
                End If
                If e.Item.Tag = "Drivers_Location" Then
                    blnNoAllowed = True
                End If
                If e.Item.Tag = "Drivers_Incident" Then
                    blnNoAllowed = True
                End If
                If e.Item.Tag = "Drivers_Speeding" Then
                    blnNoAllowed = True
                End If
                If e.Item.Tag = "Drivers_Inspection_Issue" Then
                    blnNoAllowed = True
                End If
                If e.Item.Tag = "Drivers_Motor" Then
                    blnNoAllowed = True
                End If
                If e.Item.Tag = "Drivers_Other" Then
                    blnNoAllowed = True
                End If
            End If
            ' With TDCSInfringements False, each infringement report tagged below is refused. Both
            ' checks can apply to the same tick.
            If Not TDCSInfringements Then
                If e.Item.Tag = "Infringement_Detail_2" Then
                    blnNoAllowed = True
                End If
                If e.Item.Tag = "Infringement_Detail_Number" Then
                    blnNoAllowed = True
                End If
                If e.Item.Tag = "Infringement_Detail_Cause" Then
                    blnNoAllowed = True
                End If
                If e.Item.Tag = "Infringement_Detail_Address" Then
                    blnNoAllowed = True
                End If
                If e.Item.Tag = "Infringement_Detail_Direction" Then
                    blnNoAllowed = True
                End If
                If e.Item.Tag = "Infringement_Detail_Class" Then
                    blnNoAllowed = True
                End If
                If e.Item.Tag = "Infringement_Detail_Month" Then
                    blnNoAllowed = True
                End If
                If e.Item.Tag = "Infringement_Detail_HasDriver" Then
                    blnNoAllowed = True
                End If
                If e.Item.Tag = "Infringement_Detail_HasVehicle" Then
                    blnNoAllowed = True
                End If
            End If

            If blnNoAllowed = True Then
                If blnFilledData Then
                    ' The report type named is "Driver" whenever TDCSDrivers is False, otherwise
                    ' "Vehicles".
                    MsgBox(Translate("Cannot Check", "") & " " & IIf(TDCSDrivers = False, "Driver", "Vehicles") & " Report." & vbCrLf & vbCrLf & Translate("This particular report is already displayed in its own Tab on this form.", ""), MsgBoxStyle.Exclamation, Translate("Error!", ""))
                End If
                ' Setting Checked raises ItemChecked again. That nested call sees the item
                ' unticked, skips this block and resets the visibility.
                e.Item.Checked = False
            End If
        End If

        ' Runs on ticks and unticks alike, so each speed group box is shown only while its report
        ' is ticked.
        gpbSpeed.Visible = ListViewItemChecked(lstReports, "RSpeeding")
        gpbDetailSpeed.Visible = ListViewItemChecked(lstReports, "SpeedProfile")

    End Sub

    ''' <summary>
    ''' Shows the driver list when any ticked report is in group Speed or Detail, and the vehicle
    ''' list when any is in Speed or ExtraDetail. Otherwise the matching label is shown. With nothing
    ''' ticked, the driver list stays visible and the vehicle list is hidden.
    ''' </summary>
    Private Sub CheckDriversVehiclesSelected()
        Try
            If lstReports.CheckedItems.Count = 0 Then
                lblNoDriverReport.Visible = False
                lstDrivers.Visible = True
                lblNoVehicleReport.Visible = True
                lstVehicles.Visible = False
            Else
                Dim blnItem As Boolean = False
                For Each lviItem As ListViewItem In lstReports.CheckedItems
                    If lviItem.Group.Name = "Speed" Or lviItem.Group.Name = "Detail" Then
                        blnItem = True
                        Exit For
                    End If
                Next
                lblNoDriverReport.Visible = Not blnItem
                lstDrivers.Visible = blnItem
                ' Cleared so the vehicle scan does not inherit the driver result.
                blnItem = False
                For Each lviItem As ListViewItem In lstReports.CheckedItems
                    If lviItem.Group.Name = "Speed" Or lviItem.Group.Name = "ExtraDetail" Then
                        blnItem = True
                        Exit For
                    End If
                Next
                lblNoVehicleReport.Visible = Not blnItem
                lstVehicles.Visible = blnItem
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub lstReports_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lstReports.SelectedIndexChanged
    End Sub

    ''' <summary>
    ''' Clicking the sorted column again flips between Ascending and Descending. A new column
    ''' starts at Ascending. lstVehicles uses the same sorter object, so a click on either list changes the column
    ''' and order for both.
    ''' </summary>
    Private Sub lstDrivers_ColumnClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ColumnClickEventArgs) Handles lstDrivers.ColumnClick

        ' Determine if the clicked column is already the column that is being sorted.
        If (e.Column = lvwColumnSorter.SortColumn) Then
            ' Toggle the current sort order for this column.
            If (lvwColumnSorter.Order <> System.Windows.Forms.SortOrder.Ascending) Then
                lvwColumnSorter.Order = System.Windows.Forms.SortOrder.Ascending
            Else
                lvwColumnSorter.Order = System.Windows.Forms.SortOrder.Descending
            End If
        Else
            ' Set the column number that is to be sorted.
            lvwColumnSorter.SortColumn = e.Column
            lvwColumnSorter.Order = System.Windows.Forms.SortOrder.Ascending
        End If
        ' Perform the sort with these new sort options.
        Me.lstDrivers.Sort()

    End Sub

    Private Sub lstDrivers_ItemChecked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ItemCheckedEventArgs) Handles lstDrivers.ItemChecked

    End Sub

    Private Sub lstDrivers_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lstDrivers.SelectedIndexChanged
    End Sub

    Private Sub lstVehicles_ColumnClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ColumnClickEventArgs) Handles lstVehicles.ColumnClick

        ' Determine if the clicked column is already the column that is being sorted.
        If (e.Column = lvwColumnSorter.SortColumn) Then
            ' Toggle the current sort order for this column.
            If (lvwColumnSorter.Order <> System.Windows.Forms.SortOrder.Ascending) Then
                lvwColumnSorter.Order = System.Windows.Forms.SortOrder.Ascending
            Else
                lvwColumnSorter.Order = System.Windows.Forms.SortOrder.Descending
            End If
        Else
            ' Set the column number that is to be sorted.
            lvwColumnSorter.SortColumn = e.Column
            lvwColumnSorter.Order = System.Windows.Forms.SortOrder.Ascending
        End If
        ' Perform the sort with these new sort options.
        Me.lstVehicles.Sort()

    End Sub
#End Region

#Region "Status"
    ''' <summary>
    ''' Refreshes the status display on every timer tick.
    ''' </summary>
    Private Sub tmrStatus_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tmrStatus.Tick
        DisplayStatus()
    End Sub
#End Region

End Class
