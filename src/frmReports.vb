''' <summary>
''' MDI parent window that translates itself on load. When it closes with more than one child open,
''' it first asks the user to confirm. If the close goes ahead and ControllerSlovak is set, it then
''' shows the controller protocol form.
''' </summary>
Public Class frmReports

#Region "Private Member Vars"


#End Region

    Private Sub frmReports_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' With one child or none, the form closes without asking. The prompt title ends with " - "
        ' and the number of open children.
        If Me.MdiChildren.Length > 1 Then
            If MsgBox(Translate("Chcete zavřít všechny okna|Would you like to close all windows", ""), _
                        MsgBoxStyle.Question + MsgBoxStyle.YesNo, _
                        Translate("Okna | Windows", "") & " - " & Me.MdiChildren.Length) = MsgBoxResult.No Then

                e.Cancel = True
            End If

        End If

        ' Checking e.Cancel means the protocol form is not shown when the user answered No above.
        If Not e.Cancel And ControllerSlovak Then
            'Zobrazení výstupu Protokolu pre manažera
            frmProtocolControllerSlovak.Show()
        End If

    End Sub

    Private Sub frmReports_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'Form translation
        TranslateForm(Me, Me.ToolTip1)
        Me.ToolTip1.ToolTipTitle = Translate(Me.ToolTip1.ToolTipTitle, "")
    End Sub
End Class
