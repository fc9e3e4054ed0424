Partial Class frmInfringementsTDCS
    Friend Sub btnCreateReports_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnCreateReports.Click
    End Sub
End Class
Partial Class frmInfringements
    Friend Sub btnPreview_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnPreview.Click
    End Sub
End Class
