Imports CrystalDecisions.CrystalReports.Engine

Partial Public Class frmInfringementsTDCS
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Opens a report window in frmReports for each checked report the evaluation holds data for,
    ''' and a second one in the additional language when that is checked.
    ''' </summary>
    Friend Sub ShowCheckedReports()
        ' Builds one Crystal report for each checked list entry and each language, fills it from
        ' the evaluated sites, and shows it in its own window inside frmReports. The outer loop
        ' walks the checked reports and the inner loop walks the languages. The module-wide
        ' strLanguage is swapped only while the data and header texts are set. Each entry's Tag
        ' picks its data, its translation name and the viewer type.
        If Sites Is Nothing Then Exit Sub
        GetSelectedDate(datReportFrom, datReportTo)

        Dim colLanguages As New Collection
        ' The empty first entry leaves strLanguage unchanged. A second entry is added only when
        ' the option is ticked and a language is named.
        colLanguages.Add("")
        If chkReportsAdditionalLanguage.Checked And cmbReportsAdditionalLanguage.Text <> "" Then colLanguages.Add(cmbReportsAdditionalLanguage.Text)

        For Each item As ListViewItem In lstReports.CheckedItems
            For Each strOtherLanguage As String In colLanguages
                Dim rpt As New ReportDocument
                ' Translate reads the module-wide language, so it is swapped while the copy is built.
                Dim strTempLanguage As String = strLanguage
                If strOtherLanguage <> "" Then strLanguage = strOtherLanguage
                Try
                    rpt.SetDataSource(ReportData(item.Tag, Sites))
                    rpt.ReportDefinition.ReportObjects("txtPeriod").Text = Translate("Period", "") & ": " & datReportFrom.ToShortDateString & " - " & datReportTo.ToShortDateString
                    rpt.ReportDefinition.ReportObjects("txtEvaluatedBy").Text = Translate("Evaluated by", "") & ": " & cmbEvaluatedBy.Text
                Finally
                    ' Restoring in Finally keeps a failed data or header step from leaving the
                    ' other language active afterwards.
                    strLanguage = strTempLanguage
                End Try
                ' Reports without data from the evaluation are left out.
                If rpt.DataSet Is Nothing Then Exit For

                rpt.SummaryInfo.ReportTitle = item.Text
                ' For example, entry "Yearly" with language "X" is titled "Yearly (X)", which also
                ' becomes the window caption.
                If strOtherLanguage <> "" Then rpt.SummaryInfo.ReportTitle &= " (" & strOtherLanguage & ")"
                TranslateReport(rpt, GetReportName(item.Tag), strOtherLanguage)

                Dim frm As New frmReport
                Select Case CStr(item.Tag)
                    Case "RInfringements" : frm.Type = frmReport.ReportType.Detailed
                    Case "RDrivingActivity", "RYearly" : frm.Type = frmReport.ReportType.Summarised
                    Case "RDailyActivities" : frm.Type = frmReport.ReportType.DetailsShifts
                    Case "RDailyDrivers" : frm.Type = frmReport.ReportType.DetailsShiftsTotal
                    Case "RFreeDays" : frm.Type = frmReport.ReportType.DetailsFreeDays
                    Case "RVehicles" : frm.Type = frmReport.ReportType.VehiclesSummary
                    Case "SpeedProfile", "RSpeeding" : frm.Type = frmReport.ReportType.OverSpeeds
                    Case "RKmCheck" : frm.Type = frmReport.ReportType.DetailsKmCheck
                    ' Any tag not listed above opens with the DetailsActivities layout.
                    Case Else : frm.Type = frmReport.ReportType.DetailsActivities
                End Select
                frm.CrystalReportViewer1.ShowGroupTreeButton = False
                frm.CrystalReportViewer1.DisplayGroupTree = False
                frm.CrystalReportViewer1.ReportSource = rpt
                frm.Text = rpt.SummaryInfo.ReportTitle
                frm.MdiParent = frmReports
                frm.Show()

                ' Runs after the window is shown, once for each language copy.
                SaveReport(rpt, item.Tag)
            Next
        Next

        ' frmReports is shown only when at least one report window was attached to it.
        If frmReports.MdiChildren.Length > 0 Then frmReports.Show()
    End Sub
End Class
