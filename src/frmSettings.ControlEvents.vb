' Event handlers for the settings form. They fill default database fields, switch text boxes and
' buttons on or off to follow option buttons, and open the registration form only when a hardware
' key is found. Four warning tiers are chained so that each tier can be used only after the one
' before it, and their point thresholds must rise from tier to tier. FillArchivedFiles lists the
' contents of two archive folders, and the unarchive button moves checked files out and then calls
' FillArchivedFiles again.
Imports System.IO

Partial Public Class frmSettings
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Database connection fields that the default button below overwrites.
    ''' </summary>
    Friend WithEvents txtSettingsDBServerName As System.Windows.Forms.TextBox
    Friend WithEvents txtSettingsDBPass As System.Windows.Forms.TextBox
    Friend WithEvents txtSettingsDBLogin As System.Windows.Forms.TextBox
    Friend WithEvents txtSettingsDBName As System.Windows.Forms.TextBox
    ''' <summary>
    ''' Four warning tiers, numbered 1 to 4, each made of a checkbox, a points box and a text box;
    ''' the handlers in the Warnings region tie them together.
    ''' </summary>
    Friend WithEvents txtWarning1 As System.Windows.Forms.TextBox
    Friend WithEvents udPoints1 As System.Windows.Forms.NumericUpDown
    Friend WithEvents chkWarning1 As System.Windows.Forms.CheckBox
    Friend WithEvents txtWarning4 As System.Windows.Forms.TextBox
    Friend WithEvents udPoints4 As System.Windows.Forms.NumericUpDown
    Friend WithEvents chkWarning4 As System.Windows.Forms.CheckBox
    Friend WithEvents txtWarning3 As System.Windows.Forms.TextBox
    Friend WithEvents udPoints3 As System.Windows.Forms.NumericUpDown
    Friend WithEvents chkWarning3 As System.Windows.Forms.CheckBox
    Friend WithEvents txtWarning2 As System.Windows.Forms.TextBox
    Friend WithEvents udPoints2 As System.Windows.Forms.NumericUpDown
    Friend WithEvents chkWarning2 As System.Windows.Forms.CheckBox

    ''' <summary>
    ''' Sets the server to this machine's name and a fixed database name, and clears the login and
    ''' password.
    ''' </summary>
    Private Sub btnSettingsDBDefault_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSettingsDBDefault.Click
        txtSettingsDBServerName.Text = SystemInformation.ComputerName
        txtSettingsDBName.Text = "PMS"
        txtSettingsDBLogin.Text = ""
        txtSettingsDBPass.Text = ""
    End Sub
    Private Sub optHardwareKeyLocal_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optHardwareKeyLocal.CheckedChanged
        ' Only the local option's change is handled, yet the server name box follows the server
        ' option, so it is refreshed whenever the local option changes.
        txtServerName.Enabled = optHardwareKeyServer.Checked
    End Sub

    Private Sub btnNewRegistration_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNewRegistration.Click
        ' The registration form opens only when the hardware key check passes; otherwise a
        ' critical message is shown and nothing opens.
        If Security.HWKeyFound() Then
            Dim frm As New frmRegistration
            frm.Show()
        Else
            MsgBox(Translate("No hardware key found! Program cannot be started.", ""), MsgBoxStyle.Critical)
        End If
    End Sub
#Region "Languages"
    Private Sub tabSettingsLanguage_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tabSettingsLanguage.Click

    End Sub
#End Region
#Region "Warnings"
    ''' <summary>
    ''' Each tier's minimum is one above the previous tier's value, so the thresholds strictly rise.
    ''' For example, setting udPoints1 to 5 makes udPoints2's minimum 6. If udPoints2 was below 6,
    ''' NumericUpDown raises it to 6, and its own ValueChanged then pushes udPoints3's minimum up in
    ''' turn.
    ''' </summary>
    Private Sub udPoints1_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles udPoints1.ValueChanged
        udPoints2.Minimum = udPoints1.Value + 1
    End Sub
    Private Sub udPoints2_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles udPoints2.ValueChanged
        udPoints3.Minimum = udPoints2.Value + 1
    End Sub
    Private Sub udPoints3_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles udPoints3.ValueChanged
        udPoints4.Minimum = udPoints3.Value + 1
    End Sub
    ''' <summary>
    ''' Unchecking a tier disables and unchecks the next tier. That uncheck raises the next tier's
    ''' CheckedChanged, so the change cascades and turns off every later tier.
    ''' </summary>
    Private Sub chkWarning1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkWarning1.CheckedChanged
        udPoints1.Enabled = chkWarning1.Checked
        txtWarning1.Enabled = chkWarning1.Checked
        chkWarning2.Enabled = chkWarning1.Checked
        If chkWarning2.Enabled = False Then chkWarning2.Checked = False
    End Sub
    Private Sub chkWarning2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkWarning2.CheckedChanged
        udPoints2.Enabled = chkWarning2.Checked
        txtWarning2.Enabled = chkWarning2.Checked
        chkWarning3.Enabled = chkWarning2.Checked
        If chkWarning3.Enabled = False Then chkWarning3.Checked = False
    End Sub
    Private Sub chkWarning3_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkWarning3.CheckedChanged
        udPoints3.Enabled = chkWarning3.Checked
        txtWarning3.Enabled = chkWarning3.Checked
        chkWarning4.Enabled = chkWarning3.Checked
        If chkWarning4.Enabled = False Then chkWarning4.Checked = False
    End Sub
    Private Sub chkWarning4_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkWarning4.CheckedChanged
        ' Tier 4 is last, so there is no further tier to cascade to.
        udPoints4.Enabled = chkWarning4.Checked
        txtWarning4.Enabled = chkWarning4.Checked
    End Sub
#End Region
#Region "Firearms"
    Private Sub btnDBProtocolsChange_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDBProtocolsChange.Click
        Dim frm As New OpenFileDialog
        ' Only .udl and .txt files can be picked. The path changes only when the dialog returns
        ' OK, so cancelling keeps the old value.
        frm.Filter = "Microsoft Data Link files (*.udl)|*.udl|Textové soubory (*.txt)|*.txt"
        If frm.ShowDialog = Windows.Forms.DialogResult.OK Then txtDBProtocols.Text = frm.FileName
    End Sub

#End Region
#Region "TISCompact"
    Private Sub btnSettingsTISCompactImport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSettingsTISCompactImport.Click
        Dim frm As New FolderBrowserDialog
        ' The import folder changes only when the dialog returns OK.
        If frm.ShowDialog = Windows.Forms.DialogResult.OK Then txtSettingsTISCompactImport.Text = frm.SelectedPath
    End Sub
    Private Sub optSettingsTISCompactOtherLanguage_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optSettingsTISCompactOtherLanguage.CheckedChanged
        cmbSettingsTISCompactLanguage.Enabled = optSettingsTISCompactOtherLanguage.Checked
    End Sub
    Private Sub optTDCSServer_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optTDCSServer.CheckedChanged
        ' Server fields are enabled only while the server option is checked, and the local folder
        ' box and browse button only while the local option is checked. This runs only when
        ' optTDCSServer changes.
        txtTDCSServerName.Enabled = optTDCSServer.Checked
        txtTDCSServerFolder.Enabled = optTDCSServer.Checked
        txtTDCSLocal.Enabled = optTDCSLocal.Checked
        btnTDCSLocalChange.Enabled = optTDCSLocal.Checked
    End Sub
    Private Sub btnTDCSLocalChange_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTDCSLocalChange.Click
        Dim frm As New FolderBrowserDialog
        If frm.ShowDialog = Windows.Forms.DialogResult.OK Then txtTDCSLocal.Text = frm.SelectedPath
    End Sub
#End Region
    Private Sub optHardwareKeyServer_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optHardwareKeyServer.CheckedChanged

    End Sub
    ''' <summary>
    ''' Rebuilds the checklist from scratch with every item unchecked, so checks made before a
    ''' refresh are lost.
    ''' </summary>
    Private Sub FillArchivedFiles()
        lstArchivedFiles.Items.Clear()
        Dim PRGArchive As String = GetSettingAllUsers("Other_Documents", "Archive_Files", "")
        Dim TDCSArchive As String = GetSettingAllUsers("TDCS_Documents", "SavedFiles", "")
        Dim strFile As String
        If My.Computer.FileSystem.DirectoryExists(PRGArchive & "\") Then
            For Each strFile In Directory.GetFiles(PRGArchive & "\", "*.*")
                ' Only the bare file name is stored, so unarchiving later works out the source
                ' folder from the name's prefix.
                lstArchivedFiles.Items.Add(My.Computer.FileSystem.GetFileInfo(strFile).Name, False)
            Next
        End If
        If My.Computer.FileSystem.DirectoryExists(TDCSArchive & "\") Then
            For Each strFile In Directory.GetFiles(TDCSArchive & "\", "*.*")
                lstArchivedFiles.Items.Add(My.Computer.FileSystem.GetFileInfo(strFile).Name, False)
            Next
        End If
    End Sub

    Private Sub btnUnarchiveFiles_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUnarchiveFiles.Click
        Dim strChecked As String
        If lstArchivedFiles.CheckedItems.Count = 0 Then
            MsgBox("No file chosen")
            lstArchivedFiles.Focus()
            Exit Sub
        End If
        Dim PRGArchive As String = GetSettingAllUsers("Other_Documents", "Archive_Files", "")
        Dim TDCSArchive As String = GetSettingAllUsers("TDCS_Documents", "SavedFiles", "")
        ' For example, a checked "PRG_x.pdf" is moved from the PRG archive folder into that
        ' folder's parent.
        For Each strChecked In lstArchivedFiles.CheckedItems
            ' Names with neither prefix are skipped. A file that no longer exists is skipped
            ' silently, and a file with the same name in the parent folder is overwritten.
            If strChecked.StartsWith("PRG_") Then
                If My.Computer.FileSystem.FileExists(PRGArchive & "\" & strChecked) Then My.Computer.FileSystem.MoveFile(PRGArchive & "\" & strChecked, PRGArchive & "\..\" & strChecked, True)
            ElseIf strChecked.StartsWith("TDCS_") Then
                If My.Computer.FileSystem.FileExists(TDCSArchive & "\" & strChecked) Then My.Computer.FileSystem.MoveFile(TDCSArchive & "\" & strChecked, TDCSArchive & "\..\" & strChecked, True)
            End If
        Next
        ' Reloads the list so that moved files disappear from it.
        FillArchivedFiles()
    End Sub

End Class
