''' <summary>
''' Lists every driver with at least one infringement, shows their point totals from either the SQL
''' Persons table or the TDCS Points.xml file, and prints evaluation warnings for the drivers the
''' user checks. Load fills dsTDCS and strFileTDC, and btnPrint_Click reuses both to clear each
''' warned driver's EvaluationWarning flag and write the XML back. For each checked driver, printing
''' picks the text of the highest enabled warning level whose point threshold is met, then passes
''' the rows to a Crystal report shown inside frmReports. While the option buttons check or uncheck
''' the whole list, blnFilledData is False so lstDrivers_ItemChecked does not switch the choice to
''' "selected".
''' </summary>
Public Class frmWarnings
    Dim dsTDCS As New dsDriverPoints
    Dim strFileTDC As String = ""
    Dim blnFilledData As Boolean = True

    Private Sub optDriversAll_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles optDriversAll.CheckedChanged
        ' CheckedChanged also fires on the button being unchecked, so only the newly checked
        ' option acts.
        If Not optDriversAll.Checked Then Exit Sub
        ' Stops each ItemChecked raised by the bulk select from flipping the option back to
        ' optDriversSelected.
        blnFilledData = False
        ListSelectAll(lstDrivers)
        blnFilledData = True
    End Sub

    Private Sub optDriversSelected_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles optDriversSelected.CheckedChanged
        ListSelectIndividual(lstDrivers)
    End Sub

    Private Sub optDriversNone_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles optDriversNone.CheckedChanged
        If Not optDriversNone.Checked Then Exit Sub
        blnFilledData = False
        ListSelectNone(lstDrivers)
        blnFilledData = True
    End Sub

    Private Sub frmWarnings_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        TranslateForm(Me, ToolTip1)

        ToolTip1.ToolTipTitle = Translate(ToolTip1.ToolTipTitle, "")

        'Find the driver ID's in the accumulated points table
        If DataSource = DataSourceType.TDCS Then
            ' Keeps the path so btnPrint_Click can write the changed flags back to the same file;
            ' with no file, the typed table stays empty and every lookup below finds no row.
            strFileTDC = TDCImportFolder & "Points.xml"
            If My.Computer.FileSystem.FileExists(strFileTDC) Then
                dsTDCS.ReadXml(strFileTDC)
            End If
        End If

        For Each s As Site In Sites
            For Each d As Driver In s.Drivers
                If d.Infringements.Count > 0 Then
                    ' Both values start at the infringement count and are only replaced when the
                    ' data source has a row for the driver.
                    Dim intPointsTotal As Integer = d.Infringements.Count
                    Dim intPoints As Integer = intPointsTotal
                    If DataSource = DataSourceType.TISOffice Then
                        Dim cmdPointsDriver As New SqlClient.SqlCommand("SELECT LicencePoints, LicencePointsAmount FROM Persons WHERE PersonID=@PersonID", cnDB)
                        cmdPointsDriver.Parameters.AddWithValue("@PersonID", d.ID)
                        Dim rdrPointsDriver As SqlClient.SqlDataReader = cmdPointsDriver.ExecuteReader
                        If rdrPointsDriver.HasRows Then
                            ' If several Persons rows match, the last one read wins.
                            Do While rdrPointsDriver.Read
                                intPointsTotal = CInt(rdrPointsDriver("LicencePoints"))
                                intPoints = CInt(rdrPointsDriver("LicencePointsAmount"))
                            Loop
                        End If
                        rdrPointsDriver.Close()
                    ElseIf DataSource = DataSourceType.TDCS Then
                        Dim rows() As DataRow = dsTDCS.Tables("PointsPerDriver").Select("InfringerID=" & d.ID)
                        If rows.Length > 0 Then
                            ' Only the first matching PointsPerDriver row is used.
                            intPointsTotal = rows(0)("TotalPoints")
                            intPoints = rows(0)("Points")
                        End If
                    End If
                    Dim lvi As New System.Windows.Forms.ListViewItem(d.Name)
                    lvi.SubItems.Add(s.Name)
                    lvi.SubItems.Add(intPointsTotal)
                    lvi.SubItems.Add(intPoints)
                    ' The driver ID in Tag is the key btnPrint_Click uses to reset the warning
                    ' flag.
                    lvi.Tag = d.ID
                    lstDrivers.Items.Add(lvi)
                End If

            Next
        Next
        'Text of evaluation warnings
        For i As Integer = 1 To 4
            If GetSetting(AppName, "EvaluationWarnings", "EvaluationWarning" & i, False) Then
                Dim lvi As New System.Windows.Forms.ListViewItem(i)
                lvi.SubItems.Add(GetSetting(AppName, "EvaluationWarningTexts", "EvaluationWarningText" & i, ""))
                lstTexts.Items.Add(lvi)
            End If
        Next

        ' Tooltips follow the on/off state already chosen on the infringements form for the same
        ' data source.
        If DataSource = DataSourceType.TDCS Then
            ToolTip1.Active = frmInfringementsTDCS.ToolTip1.Active
        Else
            ToolTip1.Active = frmInfringements.ToolTip1.Active
        End If

    End Sub

    Private Sub btnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrint.Click
        If lstDrivers.CheckedItems.Count = 0 Then
            MsgBox(Translate("Please at least select one driver.", ""), MsgBoxStyle.Exclamation)
            lstDrivers.Focus()
        Else
            Me.Cursor = Cursors.WaitCursor
            Dim dsWarnings As New dsEvaluationWarnings
            Dim intCount As Integer = 0
            For Each lvi As ListViewItem In lstDrivers.CheckedItems
                Dim drNew As DataRow = dsWarnings.Tables("EvaluationWarnings").NewRow
                ' Line counts every checked driver, including ones later dropped for having no
                ' warning text, so the printed numbers can skip values.
                intCount = intCount + 1
                drNew("Line") = intCount
                drNew("Name") = lvi.Text
                drNew("Site") = lvi.SubItems.Item(1).Text
                drNew("TotalPoints") = lvi.SubItems.Item(2).Text
                drNew("Points") = lvi.SubItems.Item(3).Text
                Dim strText As String = ""
                Dim blnFound As Boolean = False
                ' Walks from level 4 down so the first met threshold is the highest one; the
                ' default threshold is level × 10. Disabled levels are skipped and do not set
                ' blnFound.
                For i As Integer = 4 To 1 Step -1
                    If GetSetting(AppName, "EvaluationWarnings", "EvaluationWarning" & i, False) Then
                        If CInt(drNew("TotalPoints")) >= GetSetting(AppName, "EvaluationWarningPoints", "EvaluationWarningPoints" & i, i * 10) Then
                            strText = GetSetting(AppName, "EvaluationWarningTexts", "EvaluationWarningText" & i, "")
                            ' blnFound is True once a higher enabled level was not met, so the
                            ' flag is cleared only when the driver reaches the top enabled level.
                            ' With thresholds 10/20/30/40, 45 points clears it at level 4, while
                            ' 25 points gets level 2's text and leaves it set.
                            If blnFound = False Then
                                If DataSource = DataSourceType.TISOffice Then
                                    Dim cmdEvalWarnSet As New SqlClient.SqlCommand("UPDATE Persons SET EvaluationWarning=0 WHERE PersonID=@PersonID", cnDB)
                                    cmdEvalWarnSet.Parameters.AddWithValue("@PersonID", lvi.Tag)
                                    cmdEvalWarnSet.ExecuteNonQuery()
                                ElseIf DataSource = DataSourceType.TDCS Then
                                    Dim rows() As DataRow = dsTDCS.Tables("PointsPerDriver").Select("InfringerID=" & lvi.Tag)
                                    If rows.Length > 0 Then
                                        ' Changes only the in-memory row; it reaches disk through
                                        ' the WriteXml after the loop.
                                        rows(0)("EvaluationWarning") = 0
                                    End If
                                End If
                            End If
                            Exit For
                        Else
                            blnFound = True
                        End If
                    End If
                Next
                drNew("EvaluationWarning") = strText
                drNew("WarningGivenBy") = frmInfringements.cmbEvaluatedBy.Text
                ' Drivers below every enabled threshold get no report row.
                If strText <> "" Then
                    dsWarnings.Tables("EvaluationWarnings").Rows.Add(drNew)
                End If
            Next
            If DataSource = DataSourceType.TDCS Then
                If My.Computer.FileSystem.DirectoryExists(TDCImportFolder) Then
                    ' Overwrites or creates Points.xml with every flag cleared in this run.
                    dsTDCS.WriteXml(strFileTDC)
                End If
            End If

            Dim rptWarnings As New rptEvaluationWarnings
            TranslateReport(rptWarnings, "Evaluation Warnings", "")

            ' Any non-empty FooterInReports turns on the custom footer text from
            ' FooterInReportsCustom.
            If GetSetting(AppName, "General", "FooterInReports", "") <> "" Then
                Dim txtFooter As CrystalDecisions.CrystalReports.Engine.TextObject = CType(rptWarnings.ReportDefinition.ReportObjects("txtFooter"), CrystalDecisions.CrystalReports.Engine.TextObject)
                txtFooter.Text = GetSetting(AppName, "General", "FooterInReportsCustom", "")
            End If

            rptWarnings.SetDataSource(dsWarnings)

            Dim fReport As New frmReport
            fReport.Type = frmReport.ReportType.Warnings
            fReport.CrystalReportViewer1.ReportSource = rptWarnings
            fReport.btnEvaluationDetails.Visible = False
            ' The report opens as an MDI child, so the parent frmReports is shown as well.
            fReport.MdiParent = frmReports
            fReport.Show()
            frmReports.Show()
            Me.Cursor = Cursors.Default
        End If
    End Sub

    Private Sub lstDrivers_ItemChecked(ByVal sender As Object, ByVal e As System.Windows.Forms.ItemCheckedEventArgs) Handles lstDrivers.ItemChecked
        If blnFilledData Then
            ' A manual check or uncheck means the list no longer matches "all" or "none".
            optDriversSelected.Checked = True
        End If
    End Sub

    Private Sub lstDrivers_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lstDrivers.SelectedIndexChanged

    End Sub
End Class
