''' <summary>
''' Collects a registration request from the form's text boxes and either opens it as a pre-filled
''' email to the seller or saves it as a text file. Both button handlers run the same checks: every
''' direct child TextBox needs at least 3 characters, then the seller and user email addresses must
''' pass EmailAddress. The message is built line by line through AddLine, which ends each line with
''' '*' as a line marker. OpenEmail or the file writer later replaces those markers with line
''' breaks, so a '*' typed by the user also becomes a line break.
''' </summary>
Public Class frmRegistrationRequest
    Public Function OpenEmail(ByVal EmailAddress As String, Optional ByVal Subject As String = "", Optional ByVal Body As String = "") As Boolean
        ' '*' is the line marker from AddLine; it must become CRLF before the URI is built.
        Body = Body.Replace("*", vbCrLf)
        OpenEmail = True
        Dim command As String = EmailAddress
        If LCase(Strings.Left(command, 7)) <> "mailto:" Then
            command = "mailto:" & command
        End If
        If Subject <> "" Then
            command = command & "?Subject=" & Subject
        End If
        If Body <> "" Then
            command = command & IIf(Subject = "", "?", "&")
            command = command & "Body=" & Body
        End If
        Try
            Process.Start(command)
        Catch
            OpenEmail = False
        End Try
    End Function

    Private Sub btnSend_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSend.Click
        ' Only controls placed directly on the form are checked, and the loop stops at the first
        ' TextBox under 3 characters.
        For Each Element As Control In Me.Controls
            If Element.GetType Is txtCompanyName.GetType Then
                Dim tb As TextBox
                tb = Element
                If tb.TextLength < 3 Then
                    MsgBox(Translate("At least 3 characters required", ""))
                    tb.Focus()
                    Exit Sub
                End If
            End If
        Next
        ' EmailAddress takes its argument ByRef, so the trimmed text is written back into the
        ' TextBox.
        If Not EmailAddress(txtSellerEmail.Text) Then
            MsgBox(Translate("Please enter a valid Email-Address", ""), MsgBoxStyle.Critical)
            txtSellerEmail.Focus()
            Exit Sub
        End If
        If Not EmailAddress(txtEmail.Text) Then
            MsgBox(Translate("Please enter a valid Email-Address", ""), MsgBoxStyle.Critical)
            txtEmail.Focus()
            Exit Sub
        End If
        Dim Msg = ""
        ' Lines end in '*' instead of CRLF because OpenEmail turns '*' into line breaks.
        Msg = Msg & "Infringements UID request " & Today.ToShortDateString & "*"

        Msg += AddLine(lblCompanyName.Text, txtCompanyName.Text)
        Msg += AddLine(lblStreet.Text, txtStreet.Text)
        Msg += AddLine(lblZIP.Text, txtZIP.Text)
        Msg += AddLine(lblCity.Text, txtCity.Text)
        Msg += AddLine(lblContactPerson.Text, txtContactPerson.Text)

        Msg += AddLine(lblPhone.Text, txtPhone.Text)
        Msg += AddLine(lblEmail.Text, txtEmail.Text)
        Msg += AddLine(lblCDID.Text, txtCDID.Text)
        Msg += AddLine(lblSeller.Text, txtSeller.Text)
        Msg += AddLine(lblUID.Text, txtUID.Text)
        Msg += "*"
        Msg = Msg & "Identifier for software: " & CStr(Security.SystemID()) & "*"
        Msg = Msg & "Hardware identifiers: " & Security.HardwareIDs()

        If Not OpenEmail(txtSellerEmail.Text, "Infringements UID request", Msg) Then MsgBox(Translate("Mailserver could not be found! Please send an email containing the above data to your seller", ""), MsgBoxStyle.Critical)
    End Sub

    Private Function AddLine(ByVal lbl As String, ByVal txt As String) As String
        AddLine = lbl & ": " & txt & "*"
    End Function

    Private Function EmailAddress(ByRef strEmailAddress As String) As Boolean
        strEmailAddress = Trim(strEmailAddress)
        EmailAddress = System.Text.RegularExpressions.Regex.IsMatch(strEmailAddress, "^[^@]+@[^@\.]+\.[^@]*\w\w$")
    End Function

    Private Sub frmRegistrationRequest_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        TranslateForm(Me, ToolTip1)
        ToolTip1.ToolTipTitle = Translate(ToolTip1.ToolTipTitle, "")
        ' The tooltip on/off state mirrors the main form that matches the current data source.
        If DataSource = DataSourceType.TDCS Then ToolTip1.Active = My.Forms.frmInfringementsTDCS.ToolTip1.Active Else ToolTip1.Active = My.Forms.frmInfringements.ToolTip1.Active
    End Sub

    Private Sub btnTxtFile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTxtFile.Click
        For Each Element As Control In Me.Controls
            If Element.GetType Is txtCompanyName.GetType Then
                Dim tb As TextBox
                tb = Element
                If tb.TextLength < 3 Then
                    MsgBox(Translate("At least 3 characters required", ""))
                    tb.Focus()
                    Exit Sub
                End If
            End If
        Next
        If Not EmailAddress(txtSellerEmail.Text) Then
            MsgBox(Translate("Please enter a valid Email-Address", ""), MsgBoxStyle.Critical)
            txtSellerEmail.Focus()
            Exit Sub
        End If
        If Not EmailAddress(txtEmail.Text) Then
            MsgBox(Translate("Please enter a valid Email-Address", ""), MsgBoxStyle.Critical)
            txtEmail.Focus()
            Exit Sub
        End If
        Dim Msg = ""
        ' The header uses vbCrLf directly, but AddLine still adds '*', so the Replace on write is
        ' still needed.
        Msg = Msg & "Infringements UID request " & Today.ToShortDateString & vbCrLf

        Msg += AddLine(lblCompanyName.Text, txtCompanyName.Text)
        Msg += AddLine(lblStreet.Text, txtStreet.Text)
        Msg += AddLine(lblZIP.Text, txtZIP.Text)
        Msg += AddLine(lblCity.Text, txtCity.Text)
        Msg += AddLine(lblContactPerson.Text, txtContactPerson.Text)

        Msg += AddLine(lblPhone.Text, txtPhone.Text)
        Msg += AddLine(lblEmail.Text, txtEmail.Text)
        Msg += AddLine(lblCDID.Text, txtCDID.Text)
        Msg += AddLine(lblSeller.Text, txtSeller.Text)
        Msg += AddLine(lblUID.Text, txtUID.Text)
        Msg += vbCrLf
        Msg = Msg & "Identifier for software: " & CStr(Security.SystemID()) & vbCrLf
        Msg = Msg & "Hardware identifiers: " & Security.HardwareIDs()


        Dim SD As New SaveFileDialog
        SD.FileName = "Infringements UID request"
        SD.Filter = "Text-File|*.txt"
        If SD.ShowDialog() = Windows.Forms.DialogResult.OK Then
            ' Passing False overwrites an existing file instead of appending to it.
            My.Computer.FileSystem.WriteAllText(SD.FileName, Msg.Replace("*", vbNewLine), False)
            MsgBox(Translate("Following file was written:", "") & vbNewLine & SD.FileName, MsgBoxStyle.Information)
        End If
    End Sub
End Class
