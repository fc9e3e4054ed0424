' Fills the vehicle list for the sites checked in lstSites and saves the form's choices.
' DataSource picks the source: either a SQL query on the open cnDB connection, or the zoznam.VEH
' XML file in TDCImportFolder. Both branches add rows to lstVehicles in the same column layout and
' then call ListVehicleHasActivity. The two save routines store evaluator names in an XML file
' next to the application and store the form's selections through SaveSetting.
Imports System.Runtime.InteropServices.Marshal
Imports System.IO.StringWriter

Imports System.Drawing.Printing
Imports NPlot
Imports NPlot.Windows
Imports System.Data.SqlClient
Partial Public Class frmInfringements
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Clears lstVehicles first, so when the connection is closed or the file is missing the list
    ''' ends up empty, but ListVehicleHasActivity still runs at the end.
    ''' </summary>
    Public Sub FillVehicles()
        Dim item As ListViewItem

        lstVehicles.Items.Clear()

        'get response for every site in lstSites
        Dim sites$ = ""
        ' Joins the tags of the checked sites with "|" and then drops the trailing one, so tags A
        ' and B give "A|B". The guard on the removal is needed because with no sites the string is
        ' empty and Remove(-1) would throw.
        For Each item In lstSites.CheckedItems
            sites = sites & item.Tag & "|"
        Next
        If lstSites.CheckedItems.Count > 0 Then sites = sites.Remove(sites.Length - 1, 1)

        Dim command As SqlCommand
        Dim reader As SqlDataReader

        If DataSource = DataSourceType.TISOffice Then
            If cnDB.State = ConnectionState.Open Then
                Dim params$
                Dim joins$
                Dim where$
                ' The two query forms differ only in the LEFT JOIN on SANOS. DISTINCT keeps one
                ' row per vehicle and site even when the join matches many SANOS rows.
                If SitesTISOffice Then
                    'sanos
                    params = "SELECT  DISTINCT VEHICLES.VEHREGNO, VEHICLES.HCODE"
                    joins = "LEFT JOIN SANOS ON SANOS.VEHREGNO=VEHICLES.VEHREGNO "
                    If lstSites.CheckedItems.Count > 0 Then
                        ' Quotes are doubled first, then each "|" becomes "','", so "A|B" turns
                        ' into IN ('A','B'). An empty where clause returns every vehicle.
                        where = "WHERE (VEHICLES.HCODE IN ('" & sites.Replace("'", "''").Replace("|", "','") & "') )"
                    Else
                        where = ""
                    End If
                Else
                    'TDCS
                    params = "SELECT  DISTINCT VEHICLES.VEHREGNO, VEHICLES.HCODE"
                    joins = ""
                    If lstSites.CheckedItems.Count > 0 Then
                        where = "WHERE (VEHICLES.HCODE IN ('" & sites.Replace("'", "''").Replace("|", "','") & "'))"
                    Else
                        where = ""
                    End If
                End If

                command = New SqlCommand(params & " FROM VEHICLES " & joins & where & " ORDER BY VEHICLES.VEHREGNO", cnDB)

                reader = command.ExecuteReader
                Do While reader.Read
                    ' The item's text is VEHREGNO and its Tag is HCODE. The detailed query below
                    ' reads both to find the matching SANOS row.
                    item = New ListViewItem(reader("VEHREGNO").ToString)
                    item.Tag = reader("HCODE")
                    item.SubItems.Add(reader("HCODE").ToString)
                    ' In the simple view, five empty subitems pad columns 2 to 6. In the detailed
                    ' view these columns are filled later from SANOS.
                    If Not chkDetailedList.Checked Then
                        item.SubItems.Add("")
                        item.SubItems.Add("")
                        item.SubItems.Add("")
                        item.SubItems.Add("")
                        item.SubItems.Add("")
                    End If
                    ' Lets each subitem keep its own colours and font instead of taking the item's
                    ' style.
                    item.UseItemStyleForSubItems = False
                    If optVehiclesAll.Checked Then item.Checked = True
                    lstVehicles.Items.Add(item)

                Loop
                ' The reader must be closed before the loop below runs more commands on the same
                ' connection, since a SqlConnection allows one open reader unless MARS is enabled.
                reader.Close()

                'fill subitems
                If chkDetailedList.Checked Then
                    For Each item In lstVehicles.Items
                        ' TOP 1 with DATUM DESC picks the newest SANOS row for this vehicle and
                        ' site. Adding "" turns a Nothing value into an empty string before quotes
                        ' are doubled.
                        command = New SqlCommand("SELECT TOP 1 * FROM SANOS WHERE SANOS.VEHREGNO='" & Replace(item.Text & "", "'", "''") & "' AND SANOS.HCODE='" & Replace(item.Tag & "", "'", "''") & "' ORDER BY SANOS.DATUM DESC", cnDB)
                        reader = command.ExecuteReader
                        ' When no SANOS row matches, nothing is added and the item keeps only its
                        ' first two columns.
                        Do While reader.Read()
                            If Not IsDBNull(reader("SNO")) Then
                                item.SubItems.Add(reader("SNO").ToString)
                            Else
                                item.SubItems.Add("")
                            End If
                            If Not IsDBNull(reader("RZ")) Then
                                item.SubItems.Add(reader("RZ").ToString)
                            Else
                                item.SubItems.Add("")
                            End If
                            If Not IsDBNull(reader("SPEC")) Then
                                item.SubItems.Add(reader("SPEC").ToString)
                            Else
                                item.SubItems.Add("")
                            End If
                            ' The last two columns get translated texts rather than values from
                            ' the database.
                            item.SubItems.Add(Translate("VTU", ""))
                            item.SubItems.Add(Translate("VESK", ""))
                        Loop
                        reader.Close()
                    Next
                End If

                ' A width of 0 hides columns 2 to 6 when the detailed list is off. The TDCS branch
                ' does not change these widths.
                For i As Integer = 2 To 6
                    Me.lstVehicles.Columns(i).Width = IIf(chkDetailedList.Checked, 70, 0)
                Next

            End If
        ElseIf DataSource = DataSourceType.TDCS Then
            If My.Computer.FileSystem.DirectoryExists(TDCImportFolder) Then
                If My.Computer.FileSystem.FileExists(TDCImportFolder & "\zoznam.VEH") Then
                    Dim Table As New zoznamVEH.vehiclesDataTable

                    Table.ReadXml(TDCImportFolder & "\zoznam.VEH")

                    ' An empty filter returns all rows, sorted by POCET in ascending order.
                    Dim rows As DataRow() = Table.Select("", "POCET")

                    For Each row As DataRow In rows
                        'ovjeriti hazu li parent site
                        Dim foundParent As Boolean = False
                        Dim parent As String = ""
                        ' A row is kept only when its KODST equals the tag of a checked site. So
                        ' unlike the SQL branch, no checked sites means an empty list. The site's
                        ' display text becomes the second column.
                        For Each item In lstSites.CheckedItems
                            If item.Tag = row("KODST") Then
                                foundParent = True
                                parent = item.Text
                                Exit For
                            End If
                        Next

                        If foundParent Then
                            item = New ListViewItem(row("EVCIS").ToString)
                            ' In this branch the Tag holds TYPPV and POCET joined by "|", not
                            ' HCODE.
                            item.Tag = row("TYPPV") & "|" & row("POCET")
                            item.SubItems.Add(parent)
                            ' Adds DATKTR, DATKP1 and two empty subitems, giving the same six
                            ' columns as the SQL branch.
                            If Not IsDBNull(row("DATKTR")) Then
                                item.SubItems.Add(row("DATKTR"))
                            Else
                                item.SubItems.Add("")
                            End If
                            If Not IsDBNull(row("DATKP1")) Then
                                item.SubItems.Add(row("DATKP1"))
                            Else
                                item.SubItems.Add("")
                            End If
                            item.SubItems.Add("")
                            item.SubItems.Add("")
                            item.UseItemStyleForSubItems = False
                            If optVehiclesAll.Checked Then item.Checked = True
                            lstVehicles.Items.Add(item)
                        End If
                    Next
                End If
            End If
        End If

        ListVehicleHasActivity(lstSites, New EventArgs)
    End Sub


    ''' <summary>
    ''' Adds a non-empty evaluator name to the EvaluatedBy table only if an exact match is missing.
    ''' The XML file is rewritten every time, even when nothing was added.
    ''' </summary>
    Private Sub SaveEvaluatedBy()
        If cmbEvaluatedBy.Text.Length > 0 Then
            dim found as data.datarow() = dsEvaluatedBy.tables("EvaluatedBy").select("EvaluatedBy ='" & cmbEvaluatedBy.Text.Replace("'", "''") & "'")
            if found.length = 0 then
                dim row as data.datarow = dsEvaluatedBy.tables("EvaluatedBy").newrow
                row("EvaluatedBy") = cmbEvaluatedBy.Text
                dsEvaluatedBy.tables("EvaluatedBy").rows.add(row)
            end if
            dsEvaluatedBy.writexml(AppPath & "\Infringements.EvaluatedBy.xml")
        End If
    End Sub

    Private Sub SaveSelectedItems()
        ' SaveSetting uses VB's per-user application settings storage, keyed by regAppTitle,
        ' section and key.
        SaveSetting(regAppTitle, "EvaluatedBy", "EvaluatedBy", cmbEvaluatedBy.Text)

        'Save Period
        Dim i As Integer
        ' Stores the period as a code: 1 for month, 2 for individual dates, 3 for last days. It
        ' stays 0 when none of these three options is checked.
        Dim Period As Integer = 0
        If optPeriodMonth.Checked Then
            Period = 1
        ElseIf optPeriodIndividual.Checked Then
            Period = 2
        ElseIf optPeriodLastDays.Checked Then
            Period = 3
        End If
        SaveSetting(regAppTitle, "Period", "Period", Period)
        SaveSetting(regAppTitle, "Period", "Month", udPeriodMonth.Value)
        SaveSetting(regAppTitle, "Period", "Year", udPeriodYear.Value)
        SaveSetting(regAppTitle, "Period", "DateFrom", dtpPeriodIndividualFrom.Value)
        SaveSetting(regAppTitle, "Period", "DateTo", dtpPeriodIndividualTo.Value)

        'Save Reports
        For i = 0 To lstReports.Items.Count - 1
            ' List entries are stored by position (Report0, Report1, ...), so restoring them
            ' relies on the lists keeping the same order.
            SaveSetting(regAppTitle, "Reports", "Report" & i, lstReports.Items(i).Checked)
        Next

        'Save InfringementSelection
        For i = 0 To lstInfringements.Items.Count - 1
            SaveSetting(regAppTitle, "Infringements", "Infringement" & i, lstInfringements.Items(i).Checked)
        Next

        For i = 0 To lstEventsFaults.Items.Count - 1
            SaveSetting(regAppTitle, "EventsFaults", "EventsFaults" & i, lstEventsFaults.Items(i).Checked)
        Next

        SaveSetting(regAppTitle, "Reports", "AdditionalLanguage", cmbReportsAdditionalLanguage.Text)
        SaveSetting(regAppTitle, "Reports", "AdditionalLanguageUse", chkReportsAdditionalLanguage.Checked)

        ' Profile and legislation are saved as SelectedIndex, which is -1 when nothing is
        ' selected.
        SaveSetting(regAppTitle, "Profile", "Profile", cmbInfringementsProfile.SelectedIndex)

        SaveSetting(regAppTitle, "Legislation", "Legislation", cmbLegislationType.SelectedIndex)

        SaveSetting(regAppTitle, "DriversClose", "DriversClose", optDriversClose.Checked)

    End Sub

End Class
