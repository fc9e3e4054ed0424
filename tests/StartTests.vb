Imports Infringements.My

''' <summary>
''' The program's start: frmInfringements hands over to frmInfringementsTDCS.
''' </summary>
Public Class StartTests

    <Fact>
    Public Sub LoadHandsOverToTheTdcsWindow()
        ' The closer is disposed only after DoEvents, so the registration dialog raised during
        ' start-up is answered with demo mode. By then the start form must already be disposed and
        ' the TDCS window shown with TRIAL in its title.
        Dim closer As New DialogCloser("frmRegistration", "btnContinueInDemoMode")
        Dim frm As frmInfringements = MyProject.Forms.frmInfringements
        frm.Show()
        Application.DoEvents()
        closer.Dispose()
        Assert.True(frm.IsDisposed)
        Assert.True(MyProject.Forms.frmInfringementsTDCS.Visible)
        Assert.Contains("TRIAL", MyProject.Forms.frmInfringementsTDCS.Text.ToUpper)
        MyProject.Forms.frmInfringementsTDCS.Close()
    End Sub
End Class
