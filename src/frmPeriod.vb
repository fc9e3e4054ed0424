''' <summary>
''' Keeps a chain of options consistent and, on load, translates the form and copies the tooltip
''' on/off setting from the infringements form for the current data source. Shutdown can stay
''' checked only while close program is checked, and close program only while reports are not
''' displayed.
''' </summary>
Public Class frmPeriod

    Private Sub chkDisplayReports_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkDisplayReports.CheckedChanged
        chkCloseProgram.Enabled = Not chkDisplayReports.Checked
        ' Clearing close program here raises its CheckedChanged handler, which then disables and
        ' clears shutdown as well.
        If chkDisplayReports.Checked Then chkCloseProgram.Checked = False
    End Sub

    Private Sub btnNo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNo.Click

    End Sub

    Private Sub frmPeriod_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        TranslateForm(Me, ToolTip1)
        ToolTip1.ToolTipTitle = Translate(ToolTip1.ToolTipTitle, "")

        If DataSource = DataSourceType.TDCS Then
            ToolTip1.Active = My.Forms.frmInfringementsTDCS.ToolTip1.Active
        Else
            ToolTip1.Active = My.Forms.frmInfringements.ToolTip1.Active
        End If

    End Sub

    Private Sub chkCloseProgram_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkCloseProgram.CheckedChanged
        chkShutDown.Enabled = chkCloseProgram.Checked
        If Not chkCloseProgram.Checked Then chkShutDown.Checked = False
    End Sub

End Class
