Partial Public Class frmInfringementsTDCS
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Evaluates the checked drivers over the chosen period and shows the results.
    ''' </summary>
    Friend Sub btnCreateReports_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCreateReports.Click

        ' The report windows for the checked reports
        ShowCheckedReports()
    End Sub
End Class
