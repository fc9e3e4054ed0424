Partial Class frmSettings
    Inherits System.Windows.Forms.Form

    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents tabSettingsProtocolControllerSlovak As System.Windows.Forms.TabPage
    Friend WithEvents btnDBProtocolsChange As System.Windows.Forms.Button
    Friend WithEvents txtDBProtocols As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents tabSettingsTISCompact As System.Windows.Forms.TabPage
    Friend WithEvents btnSettingsTISCompactImport As System.Windows.Forms.Button
    Friend WithEvents txtSettingsTISCompactImport As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txtSettingsTISCompactCompanyName As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents optSettingsTISCompactOtherLanguage As System.Windows.Forms.RadioButton
    Friend WithEvents optSettingsTISCompactCurrentLanguage As System.Windows.Forms.RadioButton
    Friend WithEvents cmbSettingsTISCompactLanguage As System.Windows.Forms.ComboBox
    Friend WithEvents tabSettingsTDCS As System.Windows.Forms.TabPage
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents optTDCSServer As System.Windows.Forms.RadioButton
    Friend WithEvents optTDCSLocal As System.Windows.Forms.RadioButton
    Friend WithEvents txtTDCSServerFolder As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents txtTDCSServerName As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents btnTDCSLocalChange As System.Windows.Forms.Button
    Friend WithEvents txtTDCSLocal As System.Windows.Forms.TextBox
    Friend WithEvents chkTDCSInfringementsDriversSelection As System.Windows.Forms.CheckBox
    Friend WithEvents chkSettingsDailyRestByUser As System.Windows.Forms.CheckBox
    Friend WithEvents udDoubleMannedShiftFilter As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents grpTDCSArchive As System.Windows.Forms.GroupBox
    Friend WithEvents btnUnarchiveFiles As System.Windows.Forms.Button
    Friend WithEvents lstArchivedFiles As System.Windows.Forms.CheckedListBox
    Friend WithEvents chkAutoArchive As System.Windows.Forms.CheckBox
    Friend WithEvents tabListRefresh As System.Windows.Forms.TabPage
    Friend WithEvents chkListRefresh As System.Windows.Forms.CheckBox
End Class
