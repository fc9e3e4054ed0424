Partial Class frmSettings
    Inherits System.Windows.Forms.Form

    Friend WithEvents tabSettings As System.Windows.Forms.TabControl
    Friend WithEvents tabSettingsDailyRest As System.Windows.Forms.TabPage
    Friend WithEvents tabSettingsUnknownActivity As System.Windows.Forms.TabPage
    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents tabSettingsWeeklyRest As System.Windows.Forms.TabPage
    Friend WithEvents udSettingsDailyRest As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblSettingsDailyRest As System.Windows.Forms.Label
    Friend WithEvents udSettingsWeeklyRest As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblSettingsWeeklyRest As System.Windows.Forms.Label
    Friend WithEvents udSettingsUnknownActivityBreakDuration As System.Windows.Forms.NumericUpDown
    Friend WithEvents chkSettingsUnknownActivityBreak As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents optSettingsUnknownActivityUnknown As System.Windows.Forms.RadioButton
    Friend WithEvents optSettingsUnknownActivityBreak As System.Windows.Forms.RadioButton
    Friend WithEvents tabSettingsActivityOverlap As System.Windows.Forms.TabPage
    Friend WithEvents udSettingsActivityOverlap As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblSettingsActivityOverlap As System.Windows.Forms.Label
    Friend WithEvents tabSettingsLanguage As System.Windows.Forms.TabPage
    Friend WithEvents cmbLanguage As System.Windows.Forms.ComboBox
    Friend WithEvents lblLanguage As System.Windows.Forms.Label
    Friend WithEvents tabSettingsDB As System.Windows.Forms.TabPage
    Friend WithEvents btnSettingsDBDefault As System.Windows.Forms.Button
    Friend WithEvents lblSettingsDBServerName As System.Windows.Forms.Label
    Friend WithEvents tabSettingsOptimalWorktimeUsage As System.Windows.Forms.TabPage
    Friend WithEvents udSettingsOptimalWorktimeUsageMinDriving As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblSettingsOptimalWorktimeUsageMinDriving As System.Windows.Forms.Label
    Friend WithEvents udSettingsOptimalWorktimeUsageMaxBreak As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblSettingsOptimalWorktimeUsageMaxBreak As System.Windows.Forms.Label
    Friend WithEvents udSettingsOptimalWorktimeUsageMaxDailyRest As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblSettingsOptimalWorktimeUsageMaxDailyRest As System.Windows.Forms.Label
    Friend WithEvents tabSettingsSpeedCheck As System.Windows.Forms.TabPage
    Friend WithEvents udSettingsSpeedCheck As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblSettingsSpeedCheck As System.Windows.Forms.Label
    Friend WithEvents chkSettingsSpeedCheckFromTachograph As System.Windows.Forms.CheckBox
    Friend WithEvents tabSettingsRegistration As System.Windows.Forms.TabPage
    Friend WithEvents gpbHardwareKey As System.Windows.Forms.GroupBox
    Friend WithEvents txtServerName As System.Windows.Forms.TextBox
    Friend WithEvents optHardwareKeyServer As System.Windows.Forms.RadioButton
    Friend WithEvents optHardwareKeyLocal As System.Windows.Forms.RadioButton
    Friend WithEvents lblServerName As System.Windows.Forms.Label
    Friend WithEvents gpbRegistrationInformations As System.Windows.Forms.GroupBox
    Friend WithEvents lblRegistrationNumber As System.Windows.Forms.Label
    Friend WithEvents lblHardwareID As System.Windows.Forms.Label
    Friend WithEvents lblSystemID As System.Windows.Forms.Label
    Friend WithEvents btnNewRegistration As System.Windows.Forms.Button
    Friend WithEvents txtRegistrationNumber As System.Windows.Forms.TextBox
    Friend WithEvents txtHardwareID As System.Windows.Forms.TextBox

End Class
