' Lets the user register a licence or keep using the trial, and choose which program version to
' run. On load, the form shows the program ID, the first hardware ID and any stored registration
' number, then sets the version list from the shared DataSource value. Register checks that a
' hardware key is present and compares the typed number with a fixed set of RegistrationNumber
' results. On a match it stores the number encrypted, saves the version and exits. Continuing in
' demo mode saves the version and closes. Changing the version reruns ShowByVersion to set the
' labels and buttons.
Option Explicit On

Public Class frmRegistration

    Private Sub frmRegistration_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        TranslateForm(Me, ToolTip1)
        ToolTip1.ToolTipTitle = Translate(ToolTip1.ToolTipTitle, "")

        Me.txtProgramID.Text = SystemID()

        Dim tmpHardwareID() As String
        ' HardwareIDs can return several IDs joined by "|", and only the first is shown: "A|B"
        ' displays "A".
        If Split(HardwareIDs, "|").Length > 1 Then
            tmpHardwareID = Split(HardwareIDs, "|")
            txtHardwareID.Text = tmpHardwareID(0)
        Else
            txtHardwareID.Text = HardwareIDs()
        End If

        Dim KeyValue As String
        ' The stored value is encrypted. The default "" means nothing was saved, and the box stays
        ' empty.
        KeyValue = CStr(GetSettingAllUsers(Me.Name, "Registration Number", ""))
        If KeyValue <> "" Then
            Me.txtRegistrationNumber.Text = DecryptString128Bit(KeyValue, "<ENCRYPTION_KEY>")
        End If

        ' The label text is read back as a number: 9 turns it red, but 10 does not.
        Me.lblRemainingDays.Text = RemainingDays()
        If CInt(Me.lblRemainingDays.Text) < 10 Then
            Me.lblRemainingDays.ForeColor = Drawing.Color.Red
        End If

        ' Demo mode is blocked once the trial reaches 0 or the licence is already registered. Or
        ' evaluates both operands.
        If (CInt(Me.lblRemainingDays.Text) = 0) Or IsRegistered(False) Then
            btnContinueInDemoMode.Enabled = False
        End If
        ' For TDCS the list holds a single item. Otherwise the DataSource value is used as the
        ' list index, so the enum order must match the item order. Setting SelectedIndex fires
        ' SelectedIndexChanged, which runs ShowByVersion.
        If DataSource = DataSourceType.TDCS Then
            cmbVersion.Items.Clear()
            cmbVersion.Items.Add("TDCS")
            cmbVersion.SelectedIndex = 0
        Else
            cmbVersion.SelectedIndex = DataSource
        End If

        ' The tooltip on/off state follows the main form for the current data source.
        If DataSource = DataSourceType.TDCS Then
            ToolTip1.Active = frmInfringementsTDCS.ToolTip1.Active
        Else
            ToolTip1.Active = frmInfringements.ToolTip1.Active
        End If
    End Sub

    Private Sub btnRegister_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRegister.Click
        If HWKeyFound() Then
            ' IsNumeric is checked before CLng so that non-numeric text skips straight to the
            ' error message.
            If IsNumeric(txtRegistrationNumber.Text) Then
                ' The number is accepted if it equals any of twelve RegistrationNumber results
                ' computed with different flag combinations and final arguments. Every call is
                ' evaluated, because Or does not short-circuit.
                If CLng(txtRegistrationNumber.Text) = RegistrationNumber(False, False, False, False, False, False, False, False, 0) _
                Or CLng(txtRegistrationNumber.Text) = RegistrationNumber(True, False, False, False, False, False, False, False, 0) _
                Or CLng(txtRegistrationNumber.Text) = RegistrationNumber(False, True, False, False, False, False, False, False, 0) _
                Or CLng(txtRegistrationNumber.Text) = RegistrationNumber(False, False, True, False, False, False, False, False, 0) _
                Or CLng(txtRegistrationNumber.Text) = RegistrationNumber(False, False, False, True, False, False, False, False, 0) _
                Or CLng(txtRegistrationNumber.Text) = RegistrationNumber(False, False, False, False, True, False, False, False, 0) _
                Or CLng(txtRegistrationNumber.Text) = RegistrationNumber(False, False, False, True, False, True, False, False, 0) _
                Or CLng(txtRegistrationNumber.Text) = RegistrationNumber(False, False, False, False, False, True, True, True, 0) _
                Or CLng(txtRegistrationNumber.Text) = RegistrationNumber(False, False, False, False, False, True, True, False, 0) _
                Or CLng(txtRegistrationNumber.Text) = RegistrationNumber(False, False, False, False, False, True, False, True, 0) _
                Or CLng(txtRegistrationNumber.Text) = RegistrationNumber(False, False, False, False, False, True, True, False, 4) _
                Or CLng(txtRegistrationNumber.Text) = RegistrationNumber(False, False, False, False, False, True, True, False, 8) _
                Then

                    ' The number is saved with the same key that Load uses to decrypt it, so the
                    ' box is filled in again next time.
                    SaveSettingAllUsers(Me.Name, "Registration Number", EncryptString128Bit(txtRegistrationNumber.Text, "<ENCRYPTION_KEY>"))
                    MsgBox(Translate("¡Gracias por registrar su licencia!", ""), MsgBoxStyle.Information)

                    frmInfringements.Text = Translate("Sistema de gestión de infracciones", "")
                    If DataSource <> DataSourceType.TDCS Then
                        SaveVersion()
                    End If
                    ' After a successful registration the whole application exits.
                    Application.Exit()
                    Exit Sub
                End If

            End If
            ' This is reached when the text is not numeric or matches none of the accepted values.
            MsgBox(Translate("¡Error de registro! Revise el Número de Registro.", ""), MsgBoxStyle.OkOnly)
        Else
            MsgBox(Translate("La licencia no existe.", ""), MsgBoxStyle.Critical)
        End If
    End Sub

    Private Sub SaveVersion()
        ' The chosen index is stored under the main form's settings as "Version".
        SaveSettingAllUsers(frmInfringements.Name, "Version", cmbVersion.SelectedIndex)
        Dim msg As Boolean = False
        ' For TISOffice, choosing index 1 shows the compact items at once. For other sources,
        ' choosing index 0 needs a restart, so the application exits after DataSource is updated.
        If DataSource = DataSourceType.TISOffice Then
            If cmbVersion.SelectedIndex = 1 Then
                frmInfringements.ShowTISCompactItems()
            End If
        Else
            If cmbVersion.SelectedIndex = 0 Then
                MsgBox(Translate("Vuelva a ejecutar el programa para usar esta versión.", ""), MsgBoxStyle.Information)
                msg = True
            End If
        End If
        ' DataSource takes the list index, so later checks in this form see the new value.
        DataSource = cmbVersion.SelectedIndex
        If msg Then
            Application.Exit()
        End If
    End Sub

    Private Sub btnRegistrationRequest_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRegistrationRequest.Click
        Dim registration As New frmRegistrationRequest()
        registration.Show()
    End Sub

    Private Sub btnContinueInDemoMode_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnContinueInDemoMode.Click
        ' TDCS has only one list item, so there is no version to save.
        If DataSource <> DataSourceType.TDCS Then
            SaveVersion()
        End If
        Me.Close()
    End Sub

    Private Sub cmbVersion_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbVersion.SelectedIndexChanged
        ShowByVersion()
    End Sub

    Private Sub ShowByVersion()
        ' The program ID is editable only for index 0. The request button and the "Número de
        ' registro" label appear only for index 0 outside TDCS; in every other case the label
        ' reads "Licencia".
        Me.txtProgramID.Enabled = cmbVersion.SelectedIndex = 0
        Me.btnRegistrationRequest.Visible = cmbVersion.SelectedIndex = 0 And DataSource <> DataSourceType.TDCS
        If cmbVersion.SelectedIndex = 0 And DataSource <> DataSourceType.TDCS Then
            Me.lblRegistrationNumber.Text = Translate("Número de registro", "")
        Else
            Me.lblRegistrationNumber.Text = Translate("Licencia", "")
        End If
    End Sub
End Class
