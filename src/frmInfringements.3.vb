Partial Class frmInfringements
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Evaluates the checked drivers over the chosen period and shows the results.
    ''' </summary>
    Friend Sub btnPreview_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnPreview.Click
    End Sub
End Class
