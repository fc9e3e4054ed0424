Partial Class frmInfringements
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Evaluates the checked drivers over the chosen period and shows the results.
    ''' </summary>
    Friend Sub btnPreview_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnPreview.Click
        If Not CanEvaluate(lstDrivers, lstInfringements) Then Exit Sub

        ' Fills datReportFrom and datReportTo from whichever period option is checked; with none
        ' checked, both keep their earlier values.
        GetSelectedDate(datReportFrom, datReportTo)
        blnUTC = chkUTC.Checked
        blnfWaitCancel = False
        Cursor = Cursors.WaitCursor
        Dim blnEvaluated As Boolean = EvaluateDrivers(lstSites, lstDrivers, lstInfringements, datReportFrom, datReportTo, chkInternationalCarriageOfPassengers.Checked, ShowDailyRest, ToolStripStatusLabel1, ToolStripProgressBar1, blnfWaitCancel)
        Cursor = Cursors.Default
        ' The details button is enabled only after EvaluateDrivers returns True; a False result
        ' leaves the button as it was.
        If Not blnEvaluated Then Exit Sub

        btnEvaluationDetails.Enabled = True
    End Sub
End Class
