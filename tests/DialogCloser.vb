''' <summary>
''' Answers the modal dialogs a test's code opens: while it lives, every open form of the given
''' name has the given button clicked.
''' </summary>
Public Class DialogCloser
    Implements IDisposable

    Private WithEvents tmr As New Timer With {.Interval = 200, .Enabled = True}
    Private ReadOnly strForm, strButton As String

    Public Sub New(ByVal FormName As String, ByVal ButtonName As String)
        strForm = FormName
        strButton = ButtonName
    End Sub

    Private Sub tmr_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles tmr.Tick
        For Each f As Form In Application.OpenForms
            If f.Name = strForm Then
                Dim c() As Control = f.Controls.Find(strButton, True)
                If c.Length > 0 Then CType(c(0), Button).PerformClick() Else f.Close()
                Exit For
            End If
        Next
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        tmr.Dispose()
    End Sub
End Class
