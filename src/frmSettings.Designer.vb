<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSettings
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmSettings))
        Me.tabSettings = New System.Windows.Forms.TabControl
        Me.tabSettingsLanguage = New System.Windows.Forms.TabPage
        Me.cmbLanguage = New System.Windows.Forms.ComboBox
        Me.lblLanguage = New System.Windows.Forms.Label
        Me.tabSettingsRegistration = New System.Windows.Forms.TabPage
        Me.gpbRegistrationInformations = New System.Windows.Forms.GroupBox
        Me.txtRegistrationNumber = New System.Windows.Forms.TextBox
        Me.txtHardwareID = New System.Windows.Forms.TextBox
        Me.txtSystemID = New System.Windows.Forms.TextBox
        Me.lblRegistrationNumber = New System.Windows.Forms.Label
        Me.lblHardwareID = New System.Windows.Forms.Label
        Me.lblSystemID = New System.Windows.Forms.Label
        Me.btnNewRegistration = New System.Windows.Forms.Button
        Me.gpbHardwareKey = New System.Windows.Forms.GroupBox
        Me.lblServerName = New System.Windows.Forms.Label
        Me.txtServerName = New System.Windows.Forms.TextBox
        Me.optHardwareKeyServer = New System.Windows.Forms.RadioButton
        Me.optHardwareKeyLocal = New System.Windows.Forms.RadioButton
        Me.tabSettingsDB = New System.Windows.Forms.TabPage
        Me.txtSettingsDBPass = New System.Windows.Forms.TextBox
        Me.lblSettingsDBPass = New System.Windows.Forms.Label
        Me.txtSettingsDBLogin = New System.Windows.Forms.TextBox
        Me.lblSettingsDBLogin = New System.Windows.Forms.Label
        Me.txtSettingsDBName = New System.Windows.Forms.TextBox
        Me.lblSettingsDBName = New System.Windows.Forms.Label
        Me.txtSettingsDBServerName = New System.Windows.Forms.TextBox
        Me.btnSettingsDBDefault = New System.Windows.Forms.Button
        Me.lblSettingsDBServerName = New System.Windows.Forms.Label
        Me.tabSettingsSites = New System.Windows.Forms.TabPage
        Me.optSitesInfringements = New System.Windows.Forms.RadioButton
        Me.optSitesTISOffice = New System.Windows.Forms.RadioButton
        Me.tabSettingsUnknownActivity = New System.Windows.Forms.TabPage
        Me.Label13 = New System.Windows.Forms.Label
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.optSettingsUnknownActivityUnknown = New System.Windows.Forms.RadioButton
        Me.optSettingsUnknownActivityBreak = New System.Windows.Forms.RadioButton
        Me.udSettingsUnknownActivityBreakDuration = New System.Windows.Forms.NumericUpDown
        Me.chkSettingsUnknownActivityBreak = New System.Windows.Forms.CheckBox
        Me.tabSettingsActivityOverlap = New System.Windows.Forms.TabPage
        Me.Label14 = New System.Windows.Forms.Label
        Me.udSettingsActivityOverlap = New System.Windows.Forms.NumericUpDown
        Me.lblSettingsActivityOverlap = New System.Windows.Forms.Label
        Me.tabSettingsDailyRest = New System.Windows.Forms.TabPage
        Me.chkSettingsDailyRestByUser = New System.Windows.Forms.CheckBox
        Me.udSettingsDailyRest = New System.Windows.Forms.NumericUpDown
        Me.lblSettingsDailyRest = New System.Windows.Forms.Label
        Me.tabSettingsWeeklyRest = New System.Windows.Forms.TabPage
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.lbl6DrivingDays54 = New System.Windows.Forms.Label
        Me.opt6DrivingDays56 = New System.Windows.Forms.RadioButton
        Me.opt6DrivingDays54 = New System.Windows.Forms.RadioButton
        Me.udSettingsWeeklyRest = New System.Windows.Forms.NumericUpDown
        Me.lblSettingsWeeklyRest = New System.Windows.Forms.Label
        Me.tabSettingsOptimalWorktimeUsage = New System.Windows.Forms.TabPage
        Me.udSettingsOptimalWorktimeUsageMaxDailyRest = New System.Windows.Forms.NumericUpDown
        Me.lblSettingsOptimalWorktimeUsageMaxDailyRest = New System.Windows.Forms.Label
        Me.udSettingsOptimalWorktimeUsageMaxBreak = New System.Windows.Forms.NumericUpDown
        Me.lblSettingsOptimalWorktimeUsageMaxBreak = New System.Windows.Forms.Label
        Me.udSettingsOptimalWorktimeUsageMinDriving = New System.Windows.Forms.NumericUpDown
        Me.lblSettingsOptimalWorktimeUsageMinDriving = New System.Windows.Forms.Label
        Me.tabSettingsSpeedCheck = New System.Windows.Forms.TabPage
        Me.chkSettingsSpeedCheckFromTachograph = New System.Windows.Forms.CheckBox
        Me.udSettingsSpeedCheck = New System.Windows.Forms.NumericUpDown
        Me.lblSettingsSpeedCheck = New System.Windows.Forms.Label
        Me.tabSettingsInfringementsProtocolText = New System.Windows.Forms.TabPage
        Me.lblSettingsInfringementsProtocolTextMax = New System.Windows.Forms.Label
        Me.txtSettingsInfringementsProtocolText = New System.Windows.Forms.TextBox
        Me.tabSettingsWarningProtocol = New System.Windows.Forms.TabPage
        Me.txtWarningProtocolName = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.txtWarning4 = New System.Windows.Forms.TextBox
        Me.udPoints4 = New System.Windows.Forms.NumericUpDown
        Me.chkWarning4 = New System.Windows.Forms.CheckBox
        Me.txtWarning3 = New System.Windows.Forms.TextBox
        Me.udPoints3 = New System.Windows.Forms.NumericUpDown
        Me.chkWarning3 = New System.Windows.Forms.CheckBox
        Me.txtWarning2 = New System.Windows.Forms.TextBox
        Me.udPoints2 = New System.Windows.Forms.NumericUpDown
        Me.chkWarning2 = New System.Windows.Forms.CheckBox
        Me.txtWarning1 = New System.Windows.Forms.TextBox
        Me.udPoints1 = New System.Windows.Forms.NumericUpDown
        Me.chkWarning1 = New System.Windows.Forms.CheckBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.tabSettingsFreeDaysText = New System.Windows.Forms.TabPage
        Me.txtSettingsFreeDaysText = New System.Windows.Forms.TextBox
        Me.tabSettingsSecurityBreak = New System.Windows.Forms.TabPage
        Me.fraSettingsSecurityBreak = New System.Windows.Forms.GroupBox
        Me.chkSettingsSecurityBreakFromActive = New System.Windows.Forms.CheckBox
        Me.chkSettingsSecurityBreakFromPassive = New System.Windows.Forms.CheckBox
        Me.chkSettingsSecurityBreak2DriversFromPassive = New System.Windows.Forms.CheckBox
        Me.tabSettingsVehiclesEvaluation = New System.Windows.Forms.TabPage
        Me.udMinParking = New System.Windows.Forms.NumericUpDown
        Me.Label1 = New System.Windows.Forms.Label
        Me.tabDoubleMannedCrew = New System.Windows.Forms.TabPage
        Me.Label12 = New System.Windows.Forms.Label
        Me.udDoubleMannedShiftFilter = New System.Windows.Forms.NumericUpDown
        Me.Label11 = New System.Windows.Forms.Label
        Me.udDoubleMannedFilter = New System.Windows.Forms.NumericUpDown
        Me.Label5 = New System.Windows.Forms.Label
        Me.tabSettingsProtocolControllerSlovak = New System.Windows.Forms.TabPage
        Me.grpTDCSArchive = New System.Windows.Forms.GroupBox
        Me.btnUnarchiveFiles = New System.Windows.Forms.Button
        Me.lstArchivedFiles = New System.Windows.Forms.CheckedListBox
        Me.chkAutoArchive = New System.Windows.Forms.CheckBox
        Me.btnDBProtocolsChange = New System.Windows.Forms.Button
        Me.txtDBProtocols = New System.Windows.Forms.TextBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.tabSettingsTISCompact = New System.Windows.Forms.TabPage
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.cmbSettingsTISCompactLanguage = New System.Windows.Forms.ComboBox
        Me.optSettingsTISCompactOtherLanguage = New System.Windows.Forms.RadioButton
        Me.optSettingsTISCompactCurrentLanguage = New System.Windows.Forms.RadioButton
        Me.txtSettingsTISCompactCompanyName = New System.Windows.Forms.TextBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.btnSettingsTISCompactImport = New System.Windows.Forms.Button
        Me.txtSettingsTISCompactImport = New System.Windows.Forms.TextBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.tabSettingsTDCS = New System.Windows.Forms.TabPage
        Me.chkTDCSInfringementsDriversSelection = New System.Windows.Forms.CheckBox
        Me.GroupBox4 = New System.Windows.Forms.GroupBox
        Me.btnTDCSLocalChange = New System.Windows.Forms.Button
        Me.txtTDCSLocal = New System.Windows.Forms.TextBox
        Me.optTDCSServer = New System.Windows.Forms.RadioButton
        Me.optTDCSLocal = New System.Windows.Forms.RadioButton
        Me.txtTDCSServerFolder = New System.Windows.Forms.TextBox
        Me.Label10 = New System.Windows.Forms.Label
        Me.txtTDCSServerName = New System.Windows.Forms.TextBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.btnSave = New System.Windows.Forms.Button
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.tabListRefresh = New System.Windows.Forms.TabPage
        Me.chkListRefresh = New System.Windows.Forms.CheckBox
        Me.tabSettings.SuspendLayout()
        Me.tabSettingsLanguage.SuspendLayout()
        Me.tabSettingsRegistration.SuspendLayout()
        Me.gpbRegistrationInformations.SuspendLayout()
        Me.gpbHardwareKey.SuspendLayout()
        Me.tabSettingsDB.SuspendLayout()
        Me.tabSettingsSites.SuspendLayout()
        Me.tabSettingsUnknownActivity.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        CType(Me.udSettingsUnknownActivityBreakDuration, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabSettingsActivityOverlap.SuspendLayout()
        CType(Me.udSettingsActivityOverlap, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabSettingsDailyRest.SuspendLayout()
        CType(Me.udSettingsDailyRest, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabSettingsWeeklyRest.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        CType(Me.udSettingsWeeklyRest, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabSettingsOptimalWorktimeUsage.SuspendLayout()
        CType(Me.udSettingsOptimalWorktimeUsageMaxDailyRest, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.udSettingsOptimalWorktimeUsageMaxBreak, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.udSettingsOptimalWorktimeUsageMinDriving, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabSettingsSpeedCheck.SuspendLayout()
        CType(Me.udSettingsSpeedCheck, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabSettingsInfringementsProtocolText.SuspendLayout()
        Me.tabSettingsWarningProtocol.SuspendLayout()
        CType(Me.udPoints4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.udPoints3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.udPoints2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.udPoints1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabSettingsFreeDaysText.SuspendLayout()
        Me.tabSettingsSecurityBreak.SuspendLayout()
        Me.fraSettingsSecurityBreak.SuspendLayout()
        Me.tabSettingsVehiclesEvaluation.SuspendLayout()
        CType(Me.udMinParking, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabDoubleMannedCrew.SuspendLayout()
        CType(Me.udDoubleMannedShiftFilter, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.udDoubleMannedFilter, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabSettingsProtocolControllerSlovak.SuspendLayout()
        Me.grpTDCSArchive.SuspendLayout()
        Me.tabSettingsTISCompact.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.tabSettingsTDCS.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.tabListRefresh.SuspendLayout()
        Me.SuspendLayout()
        '
        'tabSettings
        '
        Me.tabSettings.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.tabSettings.Controls.Add(Me.tabSettingsLanguage)
        Me.tabSettings.Controls.Add(Me.tabSettingsRegistration)
        Me.tabSettings.Controls.Add(Me.tabSettingsDB)
        Me.tabSettings.Controls.Add(Me.tabSettingsSites)
        Me.tabSettings.Controls.Add(Me.tabSettingsUnknownActivity)
        Me.tabSettings.Controls.Add(Me.tabSettingsActivityOverlap)
        Me.tabSettings.Controls.Add(Me.tabSettingsDailyRest)
        Me.tabSettings.Controls.Add(Me.tabSettingsWeeklyRest)
        Me.tabSettings.Controls.Add(Me.tabSettingsOptimalWorktimeUsage)
        Me.tabSettings.Controls.Add(Me.tabSettingsSpeedCheck)
        Me.tabSettings.Controls.Add(Me.tabSettingsInfringementsProtocolText)
        Me.tabSettings.Controls.Add(Me.tabSettingsWarningProtocol)
        Me.tabSettings.Controls.Add(Me.tabSettingsFreeDaysText)
        Me.tabSettings.Controls.Add(Me.tabSettingsSecurityBreak)
        Me.tabSettings.Controls.Add(Me.tabSettingsVehiclesEvaluation)
        Me.tabSettings.Controls.Add(Me.tabDoubleMannedCrew)
        Me.tabSettings.Controls.Add(Me.tabSettingsProtocolControllerSlovak)
        Me.tabSettings.Controls.Add(Me.tabSettingsTISCompact)
        Me.tabSettings.Controls.Add(Me.tabSettingsTDCS)
        Me.tabSettings.Controls.Add(Me.tabListRefresh)
        Me.tabSettings.Location = New System.Drawing.Point(0, 0)
        Me.tabSettings.Multiline = True
        Me.tabSettings.Name = "tabSettings"
        Me.tabSettings.SelectedIndex = 0
        Me.tabSettings.Size = New System.Drawing.Size(479, 325)
        Me.tabSettings.TabIndex = 0
        '
        'tabSettingsLanguage
        '
        Me.tabSettingsLanguage.Controls.Add(Me.cmbLanguage)
        Me.tabSettingsLanguage.Controls.Add(Me.lblLanguage)
        Me.tabSettingsLanguage.Location = New System.Drawing.Point(4, 94)
        Me.tabSettingsLanguage.Name = "tabSettingsLanguage"
        Me.tabSettingsLanguage.Padding = New System.Windows.Forms.Padding(3)
        Me.tabSettingsLanguage.Size = New System.Drawing.Size(471, 227)
        Me.tabSettingsLanguage.TabIndex = 4
        Me.tabSettingsLanguage.Text = "Language"
        Me.tabSettingsLanguage.UseVisualStyleBackColor = True
        '
        'cmbLanguage
        '
        Me.cmbLanguage.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbLanguage.FormattingEnabled = True
        Me.cmbLanguage.Location = New System.Drawing.Point(115, 12)
        Me.cmbLanguage.Name = "cmbLanguage"
        Me.cmbLanguage.Size = New System.Drawing.Size(95, 21)
        Me.cmbLanguage.TabIndex = 1
        '
        'lblLanguage
        '
        Me.lblLanguage.AutoSize = True
        Me.lblLanguage.Location = New System.Drawing.Point(8, 12)
        Me.lblLanguage.Name = "lblLanguage"
        Me.lblLanguage.Size = New System.Drawing.Size(75, 13)
        Me.lblLanguage.TabIndex = 0
        Me.lblLanguage.Text = "Language"
        '
        'tabSettingsRegistration
        '
        Me.tabSettingsRegistration.Controls.Add(Me.gpbRegistrationInformations)
        Me.tabSettingsRegistration.Controls.Add(Me.gpbHardwareKey)
        Me.tabSettingsRegistration.Location = New System.Drawing.Point(4, 94)
        Me.tabSettingsRegistration.Name = "tabSettingsRegistration"
        Me.tabSettingsRegistration.Padding = New System.Windows.Forms.Padding(3)
        Me.tabSettingsRegistration.Size = New System.Drawing.Size(471, 227)
        Me.tabSettingsRegistration.TabIndex = 8
        Me.tabSettingsRegistration.Text = "Registration"
        Me.tabSettingsRegistration.UseVisualStyleBackColor = True
        '
        'gpbRegistrationInformations
        '
        Me.gpbRegistrationInformations.Controls.Add(Me.txtRegistrationNumber)
        Me.gpbRegistrationInformations.Controls.Add(Me.txtHardwareID)
        Me.gpbRegistrationInformations.Controls.Add(Me.txtSystemID)
        Me.gpbRegistrationInformations.Controls.Add(Me.lblRegistrationNumber)
        Me.gpbRegistrationInformations.Controls.Add(Me.lblHardwareID)
        Me.gpbRegistrationInformations.Controls.Add(Me.lblSystemID)
        Me.gpbRegistrationInformations.Controls.Add(Me.btnNewRegistration)
        Me.gpbRegistrationInformations.Location = New System.Drawing.Point(8, 17)
        Me.gpbRegistrationInformations.Name = "gpbRegistrationInformations"
        Me.gpbRegistrationInformations.Size = New System.Drawing.Size(412, 94)
        Me.gpbRegistrationInformations.TabIndex = 1
        Me.gpbRegistrationInformations.TabStop = False
        Me.gpbRegistrationInformations.Text = "Registration information"
        '
        'txtRegistrationNumber
        '
        Me.txtRegistrationNumber.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.txtRegistrationNumber.Location = New System.Drawing.Point(115, 68)
        Me.txtRegistrationNumber.Name = "txtRegistrationNumber"
        Me.txtRegistrationNumber.ReadOnly = True
        Me.txtRegistrationNumber.Size = New System.Drawing.Size(154, 20)
        Me.txtRegistrationNumber.TabIndex = 6
        Me.ToolTip1.SetToolTip(Me.txtRegistrationNumber, "Registration number (registered program must be used with registered hardware key")
        '
        'txtHardwareID
        '
        Me.txtHardwareID.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.txtHardwareID.Location = New System.Drawing.Point(115, 44)
        Me.txtHardwareID.Name = "txtHardwareID"
        Me.txtHardwareID.ReadOnly = True
        Me.txtHardwareID.Size = New System.Drawing.Size(154, 20)
        Me.txtHardwareID.TabIndex = 5
        Me.ToolTip1.SetToolTip(Me.txtHardwareID, "Hardware key ID (sent to Contoso Software for registration)")
        '
        'txtSystemID
        '
        Me.txtSystemID.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.txtSystemID.Location = New System.Drawing.Point(115, 19)
        Me.txtSystemID.Name = "txtSystemID"
        Me.txtSystemID.ReadOnly = True
        Me.txtSystemID.Size = New System.Drawing.Size(154, 20)
        Me.txtSystemID.TabIndex = 4
        Me.ToolTip1.SetToolTip(Me.txtSystemID, "System ID (sent to Contoso Software for registration)")
        '
        'lblRegistrationNumber
        '
        Me.lblRegistrationNumber.AutoSize = True
        Me.lblRegistrationNumber.Location = New System.Drawing.Point(6, 71)
        Me.lblRegistrationNumber.Name = "lblRegistrationNumber"
        Me.lblRegistrationNumber.Size = New System.Drawing.Size(90, 13)
        Me.lblRegistrationNumber.TabIndex = 3
        Me.lblRegistrationNumber.Text = "Registration no.: *"
        '
        'lblHardwareID
        '
        Me.lblHardwareID.AutoSize = True
        Me.lblHardwareID.Location = New System.Drawing.Point(6, 47)
        Me.lblHardwareID.Name = "lblHardwareID"
        Me.lblHardwareID.Size = New System.Drawing.Size(63, 13)
        Me.lblHardwareID.TabIndex = 2
        Me.lblHardwareID.Text = "HardwareID"
        '
        'lblSystemID
        '
        Me.lblSystemID.AutoSize = True
        Me.lblSystemID.Location = New System.Drawing.Point(6, 22)
        Me.lblSystemID.Name = "lblSystemID"
        Me.lblSystemID.Size = New System.Drawing.Size(59, 13)
        Me.lblSystemID.TabIndex = 1
        Me.lblSystemID.Text = "SystemID"
        '
        'btnNewRegistration
        '
        Me.btnNewRegistration.Location = New System.Drawing.Point(284, 65)
        Me.btnNewRegistration.Name = "btnNewRegistration"
        Me.btnNewRegistration.Size = New System.Drawing.Size(122, 23)
        Me.btnNewRegistration.TabIndex = 0
        Me.btnNewRegistration.Text = "New registration"
        Me.ToolTip1.SetToolTip(Me.btnNewRegistration, "Send my hardware key to Contoso Software")
        Me.btnNewRegistration.UseVisualStyleBackColor = True
        '
        'gpbHardwareKey
        '
        Me.gpbHardwareKey.Controls.Add(Me.lblServerName)
        Me.gpbHardwareKey.Controls.Add(Me.txtServerName)
        Me.gpbHardwareKey.Controls.Add(Me.optHardwareKeyServer)
        Me.gpbHardwareKey.Controls.Add(Me.optHardwareKeyLocal)
        Me.gpbHardwareKey.Location = New System.Drawing.Point(8, 127)
        Me.gpbHardwareKey.Name = "gpbHardwareKey"
        Me.gpbHardwareKey.Size = New System.Drawing.Size(412, 57)
        Me.gpbHardwareKey.TabIndex = 0
        Me.gpbHardwareKey.TabStop = False
        Me.gpbHardwareKey.Text = "Hardware key"
        '
        'lblServerName
        '
        Me.lblServerName.AutoSize = True
        Me.lblServerName.Location = New System.Drawing.Point(214, 11)
        Me.lblServerName.Name = "lblServerName"
        Me.lblServerName.Size = New System.Drawing.Size(153, 13)
        Me.lblServerName.TabIndex = 3
        Me.lblServerName.Text = "Name of server with hardware"
        '
        'txtServerName
        '
        Me.txtServerName.Enabled = False
        Me.txtServerName.Location = New System.Drawing.Point(217, 27)
        Me.txtServerName.Name = "txtServerName"
        Me.txtServerName.Size = New System.Drawing.Size(189, 20)
        Me.txtServerName.TabIndex = 2
        Me.ToolTip1.SetToolTip(Me.txtServerName, "If hardware key server is used, then the server name should be specified")
        '
        'optHardwareKeyServer
        '
        Me.optHardwareKeyServer.AutoSize = True
        Me.optHardwareKeyServer.Location = New System.Drawing.Point(131, 28)
        Me.optHardwareKeyServer.Name = "optHardwareKeyServer"
        Me.optHardwareKeyServer.Size = New System.Drawing.Size(56, 17)
        Me.optHardwareKeyServer.TabIndex = 1
        Me.optHardwareKeyServer.Text = "server"
        Me.ToolTip1.SetToolTip(Me.optHardwareKeyServer, "Hardware key is installd on server and server name is specified in text field rig" & _
                "ht (example: pc01.example\SERVER)")
        Me.optHardwareKeyServer.UseVisualStyleBackColor = True
        '
        'optHardwareKeyLocal
        '
        Me.optHardwareKeyLocal.AutoSize = True
        Me.optHardwareKeyLocal.Checked = True
        Me.optHardwareKeyLocal.Location = New System.Drawing.Point(6, 28)
        Me.optHardwareKeyLocal.Name = "optHardwareKeyLocal"
        Me.optHardwareKeyLocal.Size = New System.Drawing.Size(80, 17)
        Me.optHardwareKeyLocal.TabIndex = 0
        Me.optHardwareKeyLocal.TabStop = True
        Me.optHardwareKeyLocal.Text = "this station"
        Me.ToolTip1.SetToolTip(Me.optHardwareKeyLocal, "Hardware key is installed on this computer")
        Me.optHardwareKeyLocal.UseVisualStyleBackColor = True
        '
        'tabSettingsDB
        '
        Me.tabSettingsDB.Controls.Add(Me.txtSettingsDBPass)
        Me.tabSettingsDB.Controls.Add(Me.lblSettingsDBPass)
        Me.tabSettingsDB.Controls.Add(Me.txtSettingsDBLogin)
        Me.tabSettingsDB.Controls.Add(Me.lblSettingsDBLogin)
        Me.tabSettingsDB.Controls.Add(Me.txtSettingsDBName)
        Me.tabSettingsDB.Controls.Add(Me.lblSettingsDBName)
        Me.tabSettingsDB.Controls.Add(Me.txtSettingsDBServerName)
        Me.tabSettingsDB.Controls.Add(Me.btnSettingsDBDefault)
        Me.tabSettingsDB.Controls.Add(Me.lblSettingsDBServerName)
        Me.tabSettingsDB.Location = New System.Drawing.Point(4, 94)
        Me.tabSettingsDB.Name = "tabSettingsDB"
        Me.tabSettingsDB.Padding = New System.Windows.Forms.Padding(3)
        Me.tabSettingsDB.Size = New System.Drawing.Size(471, 227)
        Me.tabSettingsDB.TabIndex = 5
        Me.tabSettingsDB.Text = "Database"
        Me.tabSettingsDB.UseVisualStyleBackColor = True
        '
        'txtSettingsDBPass
        '
        Me.txtSettingsDBPass.Location = New System.Drawing.Point(171, 87)
        Me.txtSettingsDBPass.Name = "txtSettingsDBPass"
        Me.txtSettingsDBPass.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtSettingsDBPass.Size = New System.Drawing.Size(121, 20)
        Me.txtSettingsDBPass.TabIndex = 9
        Me.ToolTip1.SetToolTip(Me.txtSettingsDBPass, "Database password")
        '
        'lblSettingsDBPass
        '
        Me.lblSettingsDBPass.AutoSize = True
        Me.lblSettingsDBPass.Location = New System.Drawing.Point(8, 90)
        Me.lblSettingsDBPass.Name = "lblSettingsDBPass"
        Me.lblSettingsDBPass.Size = New System.Drawing.Size(34, 13)
        Me.lblSettingsDBPass.TabIndex = 8
        Me.lblSettingsDBPass.Text = "Pass"
        '
        'txtSettingsDBLogin
        '
        Me.txtSettingsDBLogin.Location = New System.Drawing.Point(171, 61)
        Me.txtSettingsDBLogin.Name = "txtSettingsDBLogin"
        Me.txtSettingsDBLogin.Size = New System.Drawing.Size(121, 20)
        Me.txtSettingsDBLogin.TabIndex = 7
        Me.ToolTip1.SetToolTip(Me.txtSettingsDBLogin, "Database login")
        '
        'lblSettingsDBLogin
        '
        Me.lblSettingsDBLogin.AutoSize = True
        Me.lblSettingsDBLogin.Location = New System.Drawing.Point(8, 64)
        Me.lblSettingsDBLogin.Name = "lblSettingsDBLogin"
        Me.lblSettingsDBLogin.Size = New System.Drawing.Size(49, 13)
        Me.lblSettingsDBLogin.TabIndex = 6
        Me.lblSettingsDBLogin.Text = "Db login"
        '
        'txtSettingsDBName
        '
        Me.txtSettingsDBName.Location = New System.Drawing.Point(171, 35)
        Me.txtSettingsDBName.Name = "txtSettingsDBName"
        Me.txtSettingsDBName.Size = New System.Drawing.Size(121, 20)
        Me.txtSettingsDBName.TabIndex = 5
        '
        'lblSettingsDBName
        '
        Me.lblSettingsDBName.AutoSize = True
        Me.lblSettingsDBName.Location = New System.Drawing.Point(8, 38)
        Me.lblSettingsDBName.Name = "lblSettingsDBName"
        Me.lblSettingsDBName.Size = New System.Drawing.Size(81, 13)
        Me.lblSettingsDBName.TabIndex = 4
        Me.lblSettingsDBName.Text = "DataBase name"
        '
        'txtSettingsDBServerName
        '
        Me.txtSettingsDBServerName.Location = New System.Drawing.Point(171, 9)
        Me.txtSettingsDBServerName.Name = "txtSettingsDBServerName"
        Me.txtSettingsDBServerName.Size = New System.Drawing.Size(121, 20)
        Me.txtSettingsDBServerName.TabIndex = 3
        Me.ToolTip1.SetToolTip(Me.txtSettingsDBServerName, "Database server")
        '
        'btnSettingsDBDefault
        '
        Me.btnSettingsDBDefault.Location = New System.Drawing.Point(11, 143)
        Me.btnSettingsDBDefault.Name = "btnSettingsDBDefault"
        Me.btnSettingsDBDefault.Size = New System.Drawing.Size(101, 23)
        Me.btnSettingsDBDefault.TabIndex = 2
        Me.btnSettingsDBDefault.Text = "Local database"
        Me.ToolTip1.SetToolTip(Me.btnSettingsDBDefault, "Set values for connection to local database on this computer")
        Me.btnSettingsDBDefault.UseVisualStyleBackColor = True
        '
        'lblSettingsDBServerName
        '
        Me.lblSettingsDBServerName.AutoSize = True
        Me.lblSettingsDBServerName.Location = New System.Drawing.Point(8, 12)
        Me.lblSettingsDBServerName.Name = "lblSettingsDBServerName"
        Me.lblSettingsDBServerName.Size = New System.Drawing.Size(76, 13)
        Me.lblSettingsDBServerName.TabIndex = 1
        Me.lblSettingsDBServerName.Text = "Server name"
        '
        'tabSettingsSites
        '
        Me.tabSettingsSites.Controls.Add(Me.optSitesInfringements)
        Me.tabSettingsSites.Controls.Add(Me.optSitesTISOffice)
        Me.tabSettingsSites.Location = New System.Drawing.Point(4, 94)
        Me.tabSettingsSites.Name = "tabSettingsSites"
        Me.tabSettingsSites.Padding = New System.Windows.Forms.Padding(3)
        Me.tabSettingsSites.Size = New System.Drawing.Size(471, 227)
        Me.tabSettingsSites.TabIndex = 12
        Me.tabSettingsSites.Text = "Sites"
        Me.tabSettingsSites.UseVisualStyleBackColor = True
        '
        'optSitesInfringements
        '
        Me.optSitesInfringements.AutoSize = True
        Me.optSitesInfringements.Location = New System.Drawing.Point(9, 46)
        Me.optSitesInfringements.Name = "optSitesInfringements"
        Me.optSitesInfringements.Size = New System.Drawing.Size(267, 17)
        Me.optSitesInfringements.TabIndex = 1
        Me.optSitesInfringements.Text = "Infringements and Driver cards reading application"
        Me.ToolTip1.SetToolTip(Me.optSitesInfringements, "Site for Infringements system")
        Me.optSitesInfringements.UseVisualStyleBackColor = True
        '
        'optSitesTISOffice
        '
        Me.optSitesTISOffice.AutoSize = True
        Me.optSitesTISOffice.Checked = True
        Me.optSitesTISOffice.Location = New System.Drawing.Point(8, 22)
        Me.optSitesTISOffice.Name = "optSitesTISOffice"
        Me.optSitesTISOffice.Size = New System.Drawing.Size(173, 17)
        Me.optSitesTISOffice.TabIndex = 0
        Me.optSitesTISOffice.TabStop = True
        Me.optSitesTISOffice.Text = "Integrated administration system"
        Me.ToolTip1.SetToolTip(Me.optSitesTISOffice, "Integrated administration system, suitable for companies")
        Me.optSitesTISOffice.UseVisualStyleBackColor = True
        '
        'tabSettingsUnknownActivity
        '
        Me.tabSettingsUnknownActivity.Controls.Add(Me.Label13)
        Me.tabSettingsUnknownActivity.Controls.Add(Me.GroupBox1)
        Me.tabSettingsUnknownActivity.Controls.Add(Me.udSettingsUnknownActivityBreakDuration)
        Me.tabSettingsUnknownActivity.Controls.Add(Me.chkSettingsUnknownActivityBreak)
        Me.tabSettingsUnknownActivity.Location = New System.Drawing.Point(4, 94)
        Me.tabSettingsUnknownActivity.Name = "tabSettingsUnknownActivity"
        Me.tabSettingsUnknownActivity.Padding = New System.Windows.Forms.Padding(3)
        Me.tabSettingsUnknownActivity.Size = New System.Drawing.Size(471, 227)
        Me.tabSettingsUnknownActivity.TabIndex = 1
        Me.tabSettingsUnknownActivity.Text = "Unknown activity"
        Me.tabSettingsUnknownActivity.UseVisualStyleBackColor = True
        '
        'Label13
        '
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label13.Location = New System.Drawing.Point(8, 124)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(452, 32)
        Me.Label13.TabIndex = 9
        Me.Label13.Text = "Note: Cas nedostupnosti vozovky uzivatele pri pripoji do pocitace bude v protokol" & _
            "ech uveden, jako nezname turnike a prida se k drive zjistenym nezname turnikam " & _
            "celkovemu casu nedostupni."
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.optSettingsUnknownActivityUnknown)
        Me.GroupBox1.Controls.Add(Me.optSettingsUnknownActivityBreak)
        Me.GroupBox1.Location = New System.Drawing.Point(8, 37)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(412, 74)
        Me.GroupBox1.TabIndex = 3
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Period between activities"
        '
        'optSettingsUnknownActivityUnknown
        '
        Me.optSettingsUnknownActivityUnknown.AutoSize = True
        Me.optSettingsUnknownActivityUnknown.Location = New System.Drawing.Point(7, 43)
        Me.optSettingsUnknownActivityUnknown.Name = "optSettingsUnknownActivityUnknown"
        Me.optSettingsUnknownActivityUnknown.Size = New System.Drawing.Size(238, 17)
        Me.optSettingsUnknownActivityUnknown.TabIndex = 1
        Me.optSettingsUnknownActivityUnknown.Text = "Period between activities is unknown activity"
        Me.ToolTip1.SetToolTip(Me.optSettingsUnknownActivityUnknown, "The period between activities will be evaluated as unknown activity")
        Me.optSettingsUnknownActivityUnknown.UseVisualStyleBackColor = True
        '
        'optSettingsUnknownActivityBreak
        '
        Me.optSettingsUnknownActivityBreak.AutoSize = True
        Me.optSettingsUnknownActivityBreak.Checked = True
        Me.optSettingsUnknownActivityBreak.Location = New System.Drawing.Point(7, 20)
        Me.optSettingsUnknownActivityBreak.Name = "optSettingsUnknownActivityBreak"
        Me.optSettingsUnknownActivityBreak.Size = New System.Drawing.Size(146, 17)
        Me.optSettingsUnknownActivityBreak.TabIndex = 0
        Me.optSettingsUnknownActivityBreak.TabStop = True
        Me.optSettingsUnknownActivityBreak.Text = "Period between activities is"
        Me.ToolTip1.SetToolTip(Me.optSettingsUnknownActivityBreak, "The previous actiovity will be extended by period between activities")
        Me.optSettingsUnknownActivityBreak.UseVisualStyleBackColor = True
        '
        'udSettingsUnknownActivityBreakDuration
        '
        Me.udSettingsUnknownActivityBreakDuration.Location = New System.Drawing.Point(344, 11)
        Me.udSettingsUnknownActivityBreakDuration.Maximum = New Decimal(New Integer() {100000, 0, 0, 0})
        Me.udSettingsUnknownActivityBreakDuration.Name = "udSettingsUnknownActivityBreakDuration"
        Me.udSettingsUnknownActivityBreakDuration.Size = New System.Drawing.Size(76, 20)
        Me.udSettingsUnknownActivityBreakDuration.TabIndex = 2
        Me.udSettingsUnknownActivityBreakDuration.Value = New Decimal(New Integer() {60, 0, 0, 0})
        '
        'chkSettingsUnknownActivityBreak
        '
        Me.chkSettingsUnknownActivityBreak.AutoSize = True
        Me.chkSettingsUnknownActivityBreak.Location = New System.Drawing.Point(8, 12)
        Me.chkSettingsUnknownActivityBreak.Name = "chkSettingsUnknownActivityBreak"
        Me.chkSettingsUnknownActivityBreak.Size = New System.Drawing.Size(311, 17)
        Me.chkSettingsUnknownActivityBreak.TabIndex = 0
        Me.chkSettingsUnknownActivityBreak.Text = "Control the period of unknown activities between activities "
        Me.ToolTip1.SetToolTip(Me.chkSettingsUnknownActivityBreak, "Procedure for evaluating infringements if unknown activity occurred between activ" & _
                "ities")
        Me.chkSettingsUnknownActivityBreak.UseVisualStyleBackColor = True
        '
        'tabSettingsActivityOverlap
        '
        Me.tabSettingsActivityOverlap.Controls.Add(Me.Label14)
        Me.tabSettingsActivityOverlap.Controls.Add(Me.udSettingsActivityOverlap)
        Me.tabSettingsActivityOverlap.Controls.Add(Me.lblSettingsActivityOverlap)
        Me.tabSettingsActivityOverlap.Location = New System.Drawing.Point(4, 94)
        Me.tabSettingsActivityOverlap.Name = "tabSettingsActivityOverlap"
        Me.tabSettingsActivityOverlap.Padding = New System.Windows.Forms.Padding(3)
        Me.tabSettingsActivityOverlap.Size = New System.Drawing.Size(471, 227)
        Me.tabSettingsActivityOverlap.TabIndex = 3
        Me.tabSettingsActivityOverlap.Text = "Activity overlap"
        Me.tabSettingsActivityOverlap.UseVisualStyleBackColor = True
        '
        'Label14
        '
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label14.Location = New System.Drawing.Point(8, 70)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(452, 32)
        Me.Label14.TabIndex = 9
        Me.Label14.Text = "Note: Nastavení se nevztahuje na cinnosti ""odpocinek"" pro vozidla s výrobním císlem" & _
            " pred 1.5.2007."
        '
        'udSettingsActivityOverlap
        '
        Me.udSettingsActivityOverlap.Location = New System.Drawing.Point(302, 10)
        Me.udSettingsActivityOverlap.Maximum = New Decimal(New Integer() {1000, 0, 0, 0})
        Me.udSettingsActivityOverlap.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.udSettingsActivityOverlap.Name = "udSettingsActivityOverlap"
        Me.udSettingsActivityOverlap.Size = New System.Drawing.Size(44, 20)
        Me.udSettingsActivityOverlap.TabIndex = 2
        Me.ToolTip1.SetToolTip(Me.udSettingsActivityOverlap, "Time of removing of overlap")
        Me.udSettingsActivityOverlap.Value = New Decimal(New Integer() {5, 0, 0, 0})
        '
        'lblSettingsActivityOverlap
        '
        Me.lblSettingsActivityOverlap.AutoSize = True
        Me.lblSettingsActivityOverlap.Location = New System.Drawing.Point(8, 12)
        Me.lblSettingsActivityOverlap.Name = "lblSettingsActivityOverlap"
        Me.lblSettingsActivityOverlap.Size = New System.Drawing.Size(248, 13)
        Me.lblSettingsActivityOverlap.TabIndex = 0
        Me.lblSettingsActivityOverlap.Text = "Remove Overlap if overlap duration is less than "
        '
        'tabSettingsDailyRest
        '
        Me.tabSettingsDailyRest.Controls.Add(Me.chkSettingsDailyRestByUser)
        Me.tabSettingsDailyRest.Controls.Add(Me.udSettingsDailyRest)
        Me.tabSettingsDailyRest.Controls.Add(Me.lblSettingsDailyRest)
        Me.tabSettingsDailyRest.Location = New System.Drawing.Point(4, 94)
        Me.tabSettingsDailyRest.Name = "tabSettingsDailyRest"
        Me.tabSettingsDailyRest.Padding = New System.Windows.Forms.Padding(3)
        Me.tabSettingsDailyRest.Size = New System.Drawing.Size(471, 227)
        Me.tabSettingsDailyRest.TabIndex = 0
        Me.tabSettingsDailyRest.Text = "Daily rest"
        Me.tabSettingsDailyRest.UseVisualStyleBackColor = True
        '
        'chkSettingsDailyRestByUser
        '
        Me.chkSettingsDailyRestByUser.AutoSize = True
        Me.chkSettingsDailyRestByUser.Location = New System.Drawing.Point(11, 19)
        Me.chkSettingsDailyRestByUser.Name = "chkSettingsDailyRestByUser"
        Me.chkSettingsDailyRestByUser.Size = New System.Drawing.Size(349, 17)
        Me.chkSettingsDailyRestByUser.TabIndex = 2
        Me.chkSettingsDailyRestByUser.Text = "Maximum 9h work between daily rests (maximum 14h in shift // shift)"
        Me.ToolTip1.SetToolTip(Me.chkSettingsDailyRestByUser, "On this device daily rest is given by user, this common setting for infringements" & _
                " evaluation")
        Me.chkSettingsDailyRestByUser.UseVisualStyleBackColor = True
        '
        'udSettingsDailyRest
        '
        Me.udSettingsDailyRest.Location = New System.Drawing.Point(196, 60)
        Me.udSettingsDailyRest.Maximum = New Decimal(New Integer() {24, 0, 0, 0})
        Me.udSettingsDailyRest.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.udSettingsDailyRest.Name = "udSettingsDailyRest"
        Me.udSettingsDailyRest.Size = New System.Drawing.Size(44, 20)
        Me.udSettingsDailyRest.TabIndex = 1
        Me.ToolTip1.SetToolTip(Me.udSettingsDailyRest, "Infringement if activity is longer")
        Me.udSettingsDailyRest.Value = New Decimal(New Integer() {8, 0, 0, 0})
        Me.udSettingsDailyRest.Visible = False
        '
        'lblSettingsDailyRest
        '
        Me.lblSettingsDailyRest.AutoSize = True
        Me.lblSettingsDailyRest.Location = New System.Drawing.Point(8, 62)
        Me.lblSettingsDailyRest.Name = "lblSettingsDailyRest"
        Me.lblSettingsDailyRest.Size = New System.Drawing.Size(113, 13)
        Me.lblSettingsDailyRest.TabIndex = 0
        Me.lblSettingsDailyRest.Text = "Maximum daily worktime:"
        Me.lblSettingsDailyRest.Visible = False
        '
        'tabSettingsWeeklyRest
        '
        Me.tabSettingsWeeklyRest.Controls.Add(Me.GroupBox2)
        Me.tabSettingsWeeklyRest.Controls.Add(Me.udSettingsWeeklyRest)
        Me.tabSettingsWeeklyRest.Controls.Add(Me.lblSettingsWeeklyRest)
        Me.tabSettingsWeeklyRest.Location = New System.Drawing.Point(4, 94)
        Me.tabSettingsWeeklyRest.Name = "tabSettingsWeeklyRest"
        Me.tabSettingsWeeklyRest.Padding = New System.Windows.Forms.Padding(3)
        Me.tabSettingsWeeklyRest.Size = New System.Drawing.Size(471, 227)
        Me.tabSettingsWeeklyRest.TabIndex = 2
        Me.tabSettingsWeeklyRest.Text = "Weekly rest"
        Me.tabSettingsWeeklyRest.UseVisualStyleBackColor = True
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.lbl6DrivingDays54)
        Me.GroupBox2.Controls.Add(Me.opt6DrivingDays56)
        Me.GroupBox2.Controls.Add(Me.opt6DrivingDays54)
        Me.GroupBox2.Location = New System.Drawing.Point(11, 51)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(410, 76)
        Me.GroupBox2.TabIndex = 7
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "In the continuous period of 6 calendar days of driving, a weekly rest period is r" & _
            "equired of at least"
        '
        'lbl6DrivingDays54
        '
        Me.lbl6DrivingDays54.AutoSize = True
        Me.lbl6DrivingDays54.Location = New System.Drawing.Point(7, 20)
        Me.lbl6DrivingDays54.Name = "lbl6DrivingDays54"
        Me.lbl6DrivingDays54.Size = New System.Drawing.Size(358, 13)
        Me.lbl6DrivingDays54.TabIndex = 7
        Me.lbl6DrivingDays54.Text = """Continuous period of 6 calendar days of driving"" is calendar period in which a d" & _
            "river drives for 6 days (00:00 A.M.)."
        '
        'opt6DrivingDays56
        '
        Me.opt6DrivingDays56.AutoSize = True
        Me.opt6DrivingDays56.Location = New System.Drawing.Point(119, 45)
        Me.opt6DrivingDays56.Name = "opt6DrivingDays56"
        Me.opt6DrivingDays56.Size = New System.Drawing.Size(37, 17)
        Me.opt6DrivingDays56.TabIndex = 6
        Me.opt6DrivingDays56.Text = "56"
        Me.opt6DrivingDays56.UseVisualStyleBackColor = True
        '
        'opt6DrivingDays54
        '
        Me.opt6DrivingDays54.AutoSize = True
        Me.opt6DrivingDays54.Checked = True
        Me.opt6DrivingDays54.Location = New System.Drawing.Point(6, 45)
        Me.opt6DrivingDays54.Name = "opt6DrivingDays54"
        Me.opt6DrivingDays54.Size = New System.Drawing.Size(37, 17)
        Me.opt6DrivingDays54.TabIndex = 5
        Me.opt6DrivingDays54.TabStop = True
        Me.opt6DrivingDays54.Text = "45"
        Me.opt6DrivingDays54.UseVisualStyleBackColor = True
        '
        'udSettingsWeeklyRest
        '
        Me.udSettingsWeeklyRest.Location = New System.Drawing.Point(196, 10)
        Me.udSettingsWeeklyRest.Maximum = New Decimal(New Integer() {45, 0, 0, 0})
        Me.udSettingsWeeklyRest.Minimum = New Decimal(New Integer() {12, 0, 0, 0})
        Me.udSettingsWeeklyRest.Name = "udSettingsWeeklyRest"
        Me.udSettingsWeeklyRest.Size = New System.Drawing.Size(44, 20)
        Me.udSettingsWeeklyRest.TabIndex = 3
        Me.ToolTip1.SetToolTip(Me.udSettingsWeeklyRest, "Infringement if activity is longer")
        Me.udSettingsWeeklyRest.Value = New Decimal(New Integer() {24, 0, 0, 0})
        '
        'lblSettingsWeeklyRest
        '
        Me.lblSettingsWeeklyRest.AutoSize = True
        Me.lblSettingsWeeklyRest.Location = New System.Drawing.Point(8, 12)
        Me.lblSettingsWeeklyRest.Name = "lblSettingsWeeklyRest"
        Me.lblSettingsWeeklyRest.Size = New System.Drawing.Size(113, 13)
        Me.lblSettingsWeeklyRest.TabIndex = 2
        Me.lblSettingsWeeklyRest.Text = "Maximum weekly rest:"
        '
        'tabSettingsOptimalWorktimeUsage
        '
        Me.tabSettingsOptimalWorktimeUsage.Controls.Add(Me.udSettingsOptimalWorktimeUsageMaxDailyRest)
        Me.tabSettingsOptimalWorktimeUsage.Controls.Add(Me.lblSettingsOptimalWorktimeUsageMaxDailyRest)
        Me.tabSettingsOptimalWorktimeUsage.Controls.Add(Me.udSettingsOptimalWorktimeUsageMaxBreak)
        Me.tabSettingsOptimalWorktimeUsage.Controls.Add(Me.lblSettingsOptimalWorktimeUsageMaxBreak)
        Me.tabSettingsOptimalWorktimeUsage.Controls.Add(Me.udSettingsOptimalWorktimeUsageMinDriving)
        Me.tabSettingsOptimalWorktimeUsage.Controls.Add(Me.lblSettingsOptimalWorktimeUsageMinDriving)
        Me.tabSettingsOptimalWorktimeUsage.Location = New System.Drawing.Point(4, 94)
        Me.tabSettingsOptimalWorktimeUsage.Name = "tabSettingsOptimalWorktimeUsage"
        Me.tabSettingsOptimalWorktimeUsage.Padding = New System.Windows.Forms.Padding(3)
        Me.tabSettingsOptimalWorktimeUsage.Size = New System.Drawing.Size(471, 227)
        Me.tabSettingsOptimalWorktimeUsage.TabIndex = 6
        Me.tabSettingsOptimalWorktimeUsage.Text = "Optimal worktime usage"
        Me.tabSettingsOptimalWorktimeUsage.UseVisualStyleBackColor = True
        '
        'udSettingsOptimalWorktimeUsageMaxDailyRest
        '
        Me.udSettingsOptimalWorktimeUsageMaxDailyRest.Location = New System.Drawing.Point(196, 67)
        Me.udSettingsOptimalWorktimeUsageMaxDailyRest.Maximum = New Decimal(New Integer() {24, 0, 0, 0})
        Me.udSettingsOptimalWorktimeUsageMaxDailyRest.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.udSettingsOptimalWorktimeUsageMaxDailyRest.Name = "udSettingsOptimalWorktimeUsageMaxDailyRest"
        Me.udSettingsOptimalWorktimeUsageMaxDailyRest.Size = New System.Drawing.Size(44, 20)
        Me.udSettingsOptimalWorktimeUsageMaxDailyRest.TabIndex = 7
        Me.ToolTip1.SetToolTip(Me.udSettingsOptimalWorktimeUsageMaxDailyRest, "This value is also used as minimum daily worktime length (if less, then daily / s" & _
                "hift worktime legth = minimum daily worktime length is used for infringements ev" & _
                "aluation).")
        Me.udSettingsOptimalWorktimeUsageMaxDailyRest.Value = New Decimal(New Integer() {12, 0, 0, 0})
        '
        'lblSettingsOptimalWorktimeUsageMaxDailyRest
        '
        Me.lblSettingsOptimalWorktimeUsageMaxDailyRest.AutoSize = True
        Me.lblSettingsOptimalWorktimeUsageMaxDailyRest.Location = New System.Drawing.Point(8, 69)
        Me.lblSettingsOptimalWorktimeUsageMaxDailyRest.Name = "lblSettingsOptimalWorktimeUsageMaxDailyRest"
        Me.lblSettingsOptimalWorktimeUsageMaxDailyRest.Size = New System.Drawing.Size(178, 13)
        Me.lblSettingsOptimalWorktimeUsageMaxDailyRest.TabIndex = 6
        Me.lblSettingsOptimalWorktimeUsageMaxDailyRest.Text = "Daily worktime is at maximum due to:"
        '
        'udSettingsOptimalWorktimeUsageMaxBreak
        '
        Me.udSettingsOptimalWorktimeUsageMaxBreak.Location = New System.Drawing.Point(196, 38)
        Me.udSettingsOptimalWorktimeUsageMaxBreak.Maximum = New Decimal(New Integer() {360, 0, 0, 0})
        Me.udSettingsOptimalWorktimeUsageMaxBreak.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.udSettingsOptimalWorktimeUsageMaxBreak.Name = "udSettingsOptimalWorktimeUsageMaxBreak"
        Me.udSettingsOptimalWorktimeUsageMaxBreak.Size = New System.Drawing.Size(44, 20)
        Me.udSettingsOptimalWorktimeUsageMaxBreak.TabIndex = 5
        Me.ToolTip1.SetToolTip(Me.udSettingsOptimalWorktimeUsageMaxBreak, "Breaks longer than this value are not regarded as optimal worktime usage")
        Me.udSettingsOptimalWorktimeUsageMaxBreak.Value = New Decimal(New Integer() {50, 0, 0, 0})
        '
        'lblSettingsOptimalWorktimeUsageMaxBreak
        '
        Me.lblSettingsOptimalWorktimeUsageMaxBreak.AutoSize = True
        Me.lblSettingsOptimalWorktimeUsageMaxBreak.Location = New System.Drawing.Point(8, 40)
        Me.lblSettingsOptimalWorktimeUsageMaxBreak.Name = "lblSettingsOptimalWorktimeUsageMaxBreak"
        Me.lblSettingsOptimalWorktimeUsageMaxBreak.Size = New System.Drawing.Size(127, 13)
        Me.lblSettingsOptimalWorktimeUsageMaxBreak.TabIndex = 4
        Me.lblSettingsOptimalWorktimeUsageMaxBreak.Text = "Optimal break length due to:"
        '
        'udSettingsOptimalWorktimeUsageMinDriving
        '
        Me.udSettingsOptimalWorktimeUsageMinDriving.Location = New System.Drawing.Point(196, 10)
        Me.udSettingsOptimalWorktimeUsageMinDriving.Maximum = New Decimal(New Integer() {24, 0, 0, 0})
        Me.udSettingsOptimalWorktimeUsageMinDriving.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.udSettingsOptimalWorktimeUsageMinDriving.Name = "udSettingsOptimalWorktimeUsageMinDriving"
        Me.udSettingsOptimalWorktimeUsageMinDriving.Size = New System.Drawing.Size(44, 20)
        Me.udSettingsOptimalWorktimeUsageMinDriving.TabIndex = 3
        Me.ToolTip1.SetToolTip(Me.udSettingsOptimalWorktimeUsageMinDriving, "Specify maximum driving duration (infringement alert if activity is longer)")
        Me.udSettingsOptimalWorktimeUsageMinDriving.Value = New Decimal(New Integer() {8, 0, 0, 0})
        '
        'lblSettingsOptimalWorktimeUsageMinDriving
        '
        Me.lblSettingsOptimalWorktimeUsageMinDriving.AutoSize = True
        Me.lblSettingsOptimalWorktimeUsageMinDriving.Location = New System.Drawing.Point(8, 12)
        Me.lblSettingsOptimalWorktimeUsageMinDriving.Name = "lblSettingsOptimalWorktimeUsageMinDriving"
        Me.lblSettingsOptimalWorktimeUsageMinDriving.Size = New System.Drawing.Size(152, 13)
        Me.lblSettingsOptimalWorktimeUsageMinDriving.TabIndex = 2
        Me.lblSettingsOptimalWorktimeUsageMinDriving.Text = "Maximum uninterrupted driving:"
        '
        'tabSettingsSpeedCheck
        '
        Me.tabSettingsSpeedCheck.Controls.Add(Me.chkSettingsSpeedCheckFromTachograph)
        Me.tabSettingsSpeedCheck.Controls.Add(Me.udSettingsSpeedCheck)
        Me.tabSettingsSpeedCheck.Controls.Add(Me.lblSettingsSpeedCheck)
        Me.tabSettingsSpeedCheck.Location = New System.Drawing.Point(4, 94)
        Me.tabSettingsSpeedCheck.Name = "tabSettingsSpeedCheck"
        Me.tabSettingsSpeedCheck.Padding = New System.Windows.Forms.Padding(3)
        Me.tabSettingsSpeedCheck.Size = New System.Drawing.Size(471, 227)
        Me.tabSettingsSpeedCheck.TabIndex = 7
        Me.tabSettingsSpeedCheck.Text = "Speed check"
        Me.tabSettingsSpeedCheck.UseVisualStyleBackColor = True
        '
        'chkSettingsSpeedCheckFromTachograph
        '
        Me.chkSettingsSpeedCheckFromTachograph.AutoSize = True
        Me.chkSettingsSpeedCheckFromTachograph.Location = New System.Drawing.Point(11, 38)
        Me.chkSettingsSpeedCheckFromTachograph.Name = "chkSettingsSpeedCheckFromTachograph"
        Me.chkSettingsSpeedCheckFromTachograph.Size = New System.Drawing.Size(375, 17)
        Me.chkSettingsSpeedCheckFromTachograph.TabIndex = 6
        Me.chkSettingsSpeedCheckFromTachograph.Text = "Calculate maximum speed from increments or decrements on tacho speedometer value"
        Me.ToolTip1.SetToolTip(Me.chkSettingsSpeedCheckFromTachograph, "Speed is calculated using the difference of odometer indications divided by the " & _
                "difference between beginning and end of measures (infringement usually occurs wh" & _
                "en resolution is set to 4 km/h or higher)")
        Me.chkSettingsSpeedCheckFromTachograph.UseVisualStyleBackColor = True
        '
        'udSettingsSpeedCheck
        '
        Me.udSettingsSpeedCheck.Location = New System.Drawing.Point(196, 10)
        Me.udSettingsSpeedCheck.Maximum = New Decimal(New Integer() {300, 0, 0, 0})
        Me.udSettingsSpeedCheck.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.udSettingsSpeedCheck.Name = "udSettingsSpeedCheck"
        Me.udSettingsSpeedCheck.Size = New System.Drawing.Size(44, 20)
        Me.udSettingsSpeedCheck.TabIndex = 5
        Me.ToolTip1.SetToolTip(Me.udSettingsSpeedCheck, "Infringement occures if speed is higher")
        Me.udSettingsSpeedCheck.Value = New Decimal(New Integer() {90, 0, 0, 0})
        '
        'lblSettingsSpeedCheck
        '
        Me.lblSettingsSpeedCheck.AutoSize = True
        Me.lblSettingsSpeedCheck.Location = New System.Drawing.Point(8, 12)
        Me.lblSettingsSpeedCheck.Name = "lblSettingsSpeedCheck"
        Me.lblSettingsSpeedCheck.Size = New System.Drawing.Size(144, 13)
        Me.lblSettingsSpeedCheck.TabIndex = 4
        Me.lblSettingsSpeedCheck.Text = "Maximum acceptable speed:"
        '
        'tabSettingsInfringementsProtocolText
        '
        Me.tabSettingsInfringementsProtocolText.Controls.Add(Me.lblSettingsInfringementsProtocolTextMax)
        Me.tabSettingsInfringementsProtocolText.Controls.Add(Me.txtSettingsInfringementsProtocolText)
        Me.tabSettingsInfringementsProtocolText.Location = New System.Drawing.Point(4, 94)
        Me.tabSettingsInfringementsProtocolText.Name = "tabSettingsInfringementsProtocolText"
        Me.tabSettingsInfringementsProtocolText.Padding = New System.Windows.Forms.Padding(3)
        Me.tabSettingsInfringementsProtocolText.Size = New System.Drawing.Size(471, 227)
        Me.tabSettingsInfringementsProtocolText.TabIndex = 9
        Me.tabSettingsInfringementsProtocolText.Text = "Infringements Protocol Text"
        Me.tabSettingsInfringementsProtocolText.UseVisualStyleBackColor = True
        '
        'lblSettingsInfringementsProtocolTextMax
        '
        Me.lblSettingsInfringementsProtocolTextMax.AutoSize = True
        Me.lblSettingsInfringementsProtocolTextMax.Location = New System.Drawing.Point(8, 10)
        Me.lblSettingsInfringementsProtocolTextMax.Name = "lblSettingsInfringementsProtocolTextMax"
        Me.lblSettingsInfringementsProtocolTextMax.Size = New System.Drawing.Size(97, 13)
        Me.lblSettingsInfringementsProtocolTextMax.TabIndex = 1
        Me.lblSettingsInfringementsProtocolTextMax.Text = "Text for protocols (*):"
        '
        'txtSettingsInfringementsProtocolText
        '
        Me.txtSettingsInfringementsProtocolText.Location = New System.Drawing.Point(9, 36)
        Me.txtSettingsInfringementsProtocolText.MaxLength = 350
        Me.txtSettingsInfringementsProtocolText.Multiline = True
        Me.txtSettingsInfringementsProtocolText.Name = "txtSettingsInfringementsProtocolText"
        Me.txtSettingsInfringementsProtocolText.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtSettingsInfringementsProtocolText.Size = New System.Drawing.Size(414, 66)
        Me.txtSettingsInfringementsProtocolText.TabIndex = 0
        Me.ToolTip1.SetToolTip(Me.txtSettingsInfringementsProtocolText, "This text will be displayed in protocols (maximum 350 chars)")
        '
        'tabSettingsWarningProtocol
        '
        Me.tabSettingsWarningProtocol.Controls.Add(Me.txtWarningProtocolName)
        Me.tabSettingsWarningProtocol.Controls.Add(Me.Label4)
        Me.tabSettingsWarningProtocol.Controls.Add(Me.txtWarning4)
        Me.tabSettingsWarningProtocol.Controls.Add(Me.udPoints4)
        Me.tabSettingsWarningProtocol.Controls.Add(Me.chkWarning4)
        Me.tabSettingsWarningProtocol.Controls.Add(Me.txtWarning3)
        Me.tabSettingsWarningProtocol.Controls.Add(Me.udPoints3)
        Me.tabSettingsWarningProtocol.Controls.Add(Me.chkWarning3)
        Me.tabSettingsWarningProtocol.Controls.Add(Me.txtWarning2)
        Me.tabSettingsWarningProtocol.Controls.Add(Me.udPoints2)
        Me.tabSettingsWarningProtocol.Controls.Add(Me.chkWarning2)
        Me.tabSettingsWarningProtocol.Controls.Add(Me.txtWarning1)
        Me.tabSettingsWarningProtocol.Controls.Add(Me.udPoints1)
        Me.tabSettingsWarningProtocol.Controls.Add(Me.chkWarning1)
        Me.tabSettingsWarningProtocol.Controls.Add(Me.Label3)
        Me.tabSettingsWarningProtocol.Controls.Add(Me.Label2)
        Me.tabSettingsWarningProtocol.Location = New System.Drawing.Point(4, 94)
        Me.tabSettingsWarningProtocol.Name = "tabSettingsWarningProtocol"
        Me.tabSettingsWarningProtocol.Size = New System.Drawing.Size(471, 227)
        Me.tabSettingsWarningProtocol.TabIndex = 14
        Me.tabSettingsWarningProtocol.Text = "Warning protocol"
        Me.tabSettingsWarningProtocol.UseVisualStyleBackColor = True
        '
        'txtWarningProtocolName
        '
        Me.txtWarningProtocolName.Location = New System.Drawing.Point(202, 9)
        Me.txtWarningProtocolName.MaxLength = 50
        Me.txtWarningProtocolName.Name = "txtWarningProtocolName"
        Me.txtWarningProtocolName.Size = New System.Drawing.Size(261, 20)
        Me.txtWarningProtocolName.TabIndex = 15
        Me.ToolTip1.SetToolTip(Me.txtWarningProtocolName, "Name in Header of Warning Protocol (Maximum 50 characters)")
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(6, 12)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(85, 13)
        Me.Label4.TabIndex = 14
        Me.Label4.Text = "Protocol name *"
        '
        'txtWarning4
        '
        Me.txtWarning4.Enabled = False
        Me.txtWarning4.Location = New System.Drawing.Point(202, 196)
        Me.txtWarning4.Multiline = True
        Me.txtWarning4.Name = "txtWarning4"
        Me.txtWarning4.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtWarning4.Size = New System.Drawing.Size(261, 40)
        Me.txtWarning4.TabIndex = 13
        '
        'udPoints4
        '
        Me.udPoints4.Enabled = False
        Me.udPoints4.Location = New System.Drawing.Point(118, 196)
        Me.udPoints4.Maximum = New Decimal(New Integer() {1000, 0, 0, 0})
        Me.udPoints4.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.udPoints4.Name = "udPoints4"
        Me.udPoints4.Size = New System.Drawing.Size(50, 20)
        Me.udPoints4.TabIndex = 12
        Me.udPoints4.Value = New Decimal(New Integer() {40, 0, 0, 0})
        '
        'chkWarning4
        '
        Me.chkWarning4.AutoSize = True
        Me.chkWarning4.Enabled = False
        Me.chkWarning4.Location = New System.Drawing.Point(9, 196)
        Me.chkWarning4.Name = "chkWarning4"
        Me.chkWarning4.Size = New System.Drawing.Size(85, 17)
        Me.chkWarning4.TabIndex = 11
        Me.chkWarning4.Text = "Warning no 4"
        Me.ToolTip1.SetToolTip(Me.chkWarning4, "Warning no 4")
        Me.chkWarning4.UseVisualStyleBackColor = True
        '
        'txtWarning3
        '
        Me.txtWarning3.Enabled = False
        Me.txtWarning3.Location = New System.Drawing.Point(202, 150)
        Me.txtWarning3.Multiline = True
        Me.txtWarning3.Name = "txtWarning3"
        Me.txtWarning3.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtWarning3.Size = New System.Drawing.Size(261, 40)
        Me.txtWarning3.TabIndex = 10
        '
        'udPoints3
        '
        Me.udPoints3.Enabled = False
        Me.udPoints3.Location = New System.Drawing.Point(118, 150)
        Me.udPoints3.Maximum = New Decimal(New Integer() {1000, 0, 0, 0})
        Me.udPoints3.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.udPoints3.Name = "udPoints3"
        Me.udPoints3.Size = New System.Drawing.Size(50, 20)
        Me.udPoints3.TabIndex = 9
        Me.udPoints3.Value = New Decimal(New Integer() {30, 0, 0, 0})
        '
        'chkWarning3
        '
        Me.chkWarning3.AutoSize = True
        Me.chkWarning3.Enabled = False
        Me.chkWarning3.Location = New System.Drawing.Point(9, 150)
        Me.chkWarning3.Name = "chkWarning3"
        Me.chkWarning3.Size = New System.Drawing.Size(85, 17)
        Me.chkWarning3.TabIndex = 8
        Me.chkWarning3.Text = "Warning no 3"
        Me.ToolTip1.SetToolTip(Me.chkWarning3, "Warning no 3")
        Me.chkWarning3.UseVisualStyleBackColor = True
        '
        'txtWarning2
        '
        Me.txtWarning2.Enabled = False
        Me.txtWarning2.Location = New System.Drawing.Point(202, 104)
        Me.txtWarning2.Multiline = True
        Me.txtWarning2.Name = "txtWarning2"
        Me.txtWarning2.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtWarning2.Size = New System.Drawing.Size(261, 40)
        Me.txtWarning2.TabIndex = 7
        '
        'udPoints2
        '
        Me.udPoints2.Enabled = False
        Me.udPoints2.Location = New System.Drawing.Point(118, 104)
        Me.udPoints2.Maximum = New Decimal(New Integer() {1000, 0, 0, 0})
        Me.udPoints2.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.udPoints2.Name = "udPoints2"
        Me.udPoints2.Size = New System.Drawing.Size(50, 20)
        Me.udPoints2.TabIndex = 6
        Me.udPoints2.Value = New Decimal(New Integer() {20, 0, 0, 0})
        '
        'chkWarning2
        '
        Me.chkWarning2.AutoSize = True
        Me.chkWarning2.Enabled = False
        Me.chkWarning2.Location = New System.Drawing.Point(9, 104)
        Me.chkWarning2.Name = "chkWarning2"
        Me.chkWarning2.Size = New System.Drawing.Size(85, 17)
        Me.chkWarning2.TabIndex = 5
        Me.chkWarning2.Text = "Warning no 2"
        Me.ToolTip1.SetToolTip(Me.chkWarning2, "Warning no 2")
        Me.chkWarning2.UseVisualStyleBackColor = True
        '
        'txtWarning1
        '
        Me.txtWarning1.Enabled = False
        Me.txtWarning1.Location = New System.Drawing.Point(202, 58)
        Me.txtWarning1.Multiline = True
        Me.txtWarning1.Name = "txtWarning1"
        Me.txtWarning1.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtWarning1.Size = New System.Drawing.Size(261, 40)
        Me.txtWarning1.TabIndex = 4
        '
        'udPoints1
        '
        Me.udPoints1.Enabled = False
        Me.udPoints1.Location = New System.Drawing.Point(118, 58)
        Me.udPoints1.Maximum = New Decimal(New Integer() {990, 0, 0, 0})
        Me.udPoints1.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.udPoints1.Name = "udPoints1"
        Me.udPoints1.Size = New System.Drawing.Size(50, 20)
        Me.udPoints1.TabIndex = 3
        Me.udPoints1.Value = New Decimal(New Integer() {10, 0, 0, 0})
        '
        'chkWarning1
        '
        Me.chkWarning1.AutoSize = True
        Me.chkWarning1.Location = New System.Drawing.Point(9, 58)
        Me.chkWarning1.Name = "chkWarning1"
        Me.chkWarning1.Size = New System.Drawing.Size(85, 17)
        Me.chkWarning1.TabIndex = 2
        Me.chkWarning1.Text = "Warning no 1"
        Me.ToolTip1.SetToolTip(Me.chkWarning1, "Warning no 1")
        Me.chkWarning1.UseVisualStyleBackColor = True
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(101, 40)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(84, 13)
        Me.Label3.TabIndex = 1
        Me.Label3.Text = "Time (in days)"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(199, 40)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(84, 13)
        Me.Label2.TabIndex = 0
        Me.Label2.Text = "Text in protocol"
        '
        'tabSettingsFreeDaysText
        '
        Me.tabSettingsFreeDaysText.Controls.Add(Me.txtSettingsFreeDaysText)
        Me.tabSettingsFreeDaysText.Location = New System.Drawing.Point(4, 94)
        Me.tabSettingsFreeDaysText.Name = "tabSettingsFreeDaysText"
        Me.tabSettingsFreeDaysText.Size = New System.Drawing.Size(471, 227)
        Me.tabSettingsFreeDaysText.TabIndex = 13
        Me.tabSettingsFreeDaysText.Text = "Free days text"
        Me.tabSettingsFreeDaysText.UseVisualStyleBackColor = True
        '
        'txtSettingsFreeDaysText
        '
        Me.txtSettingsFreeDaysText.Location = New System.Drawing.Point(9, 36)
        Me.txtSettingsFreeDaysText.MaxLength = 1000
        Me.txtSettingsFreeDaysText.Multiline = True
        Me.txtSettingsFreeDaysText.Name = "txtSettingsFreeDaysText"
        Me.txtSettingsFreeDaysText.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtSettingsFreeDaysText.Size = New System.Drawing.Size(414, 66)
        Me.txtSettingsFreeDaysText.TabIndex = 1
        Me.txtSettingsFreeDaysText.Text = resources.GetString("txtSettingsFreeDaysText.Text")
        Me.ToolTip1.SetToolTip(Me.txtSettingsFreeDaysText, "This text will be displayed in driver profile")
        '
        'tabSettingsSecurityBreak
        '
        Me.tabSettingsSecurityBreak.Controls.Add(Me.fraSettingsSecurityBreak)
        Me.tabSettingsSecurityBreak.Controls.Add(Me.chkSettingsSecurityBreak2DriversFromPassive)
        Me.tabSettingsSecurityBreak.Location = New System.Drawing.Point(4, 94)
        Me.tabSettingsSecurityBreak.Name = "tabSettingsSecurityBreak"
        Me.tabSettingsSecurityBreak.Padding = New System.Windows.Forms.Padding(3)
        Me.tabSettingsSecurityBreak.Size = New System.Drawing.Size(471, 227)
        Me.tabSettingsSecurityBreak.TabIndex = 10
        Me.tabSettingsSecurityBreak.Text = "Security break"
        Me.tabSettingsSecurityBreak.UseVisualStyleBackColor = True
        '
        'fraSettingsSecurityBreak
        '
        Me.fraSettingsSecurityBreak.Controls.Add(Me.chkSettingsSecurityBreakFromActive)
        Me.fraSettingsSecurityBreak.Controls.Add(Me.chkSettingsSecurityBreakFromPassive)
        Me.fraSettingsSecurityBreak.Location = New System.Drawing.Point(6, 48)
        Me.fraSettingsSecurityBreak.Name = "fraSettingsSecurityBreak"
        Me.fraSettingsSecurityBreak.Size = New System.Drawing.Size(412, 68)
        Me.fraSettingsSecurityBreak.TabIndex = 3
        Me.fraSettingsSecurityBreak.TabStop = False
        Me.fraSettingsSecurityBreak.Text = "Security break evaluation"
        Me.fraSettingsSecurityBreak.Visible = False
        '
        'chkSettingsSecurityBreakFromActive
        '
        Me.chkSettingsSecurityBreakFromActive.AutoSize = True
        Me.chkSettingsSecurityBreakFromActive.Location = New System.Drawing.Point(6, 42)
        Me.chkSettingsSecurityBreakFromActive.Name = "chkSettingsSecurityBreakFromActive"
        Me.chkSettingsSecurityBreakFromActive.Size = New System.Drawing.Size(61, 17)
        Me.chkSettingsSecurityBreakFromActive.TabIndex = 3
        Me.chkSettingsSecurityBreakFromActive.Text = "Active"
        Me.ToolTip1.SetToolTip(Me.chkSettingsSecurityBreakFromActive, "Security infringement (break must be given by another crewmember) start from mome" & _
                "nt when DB were connected to TDC (active DB)")
        Me.chkSettingsSecurityBreakFromActive.UseVisualStyleBackColor = True
        '
        'chkSettingsSecurityBreakFromPassive
        '
        Me.chkSettingsSecurityBreakFromPassive.AutoSize = True
        Me.chkSettingsSecurityBreakFromPassive.Location = New System.Drawing.Point(6, 19)
        Me.chkSettingsSecurityBreakFromPassive.Name = "chkSettingsSecurityBreakFromPassive"
        Me.chkSettingsSecurityBreakFromPassive.Size = New System.Drawing.Size(89, 17)
        Me.chkSettingsSecurityBreakFromPassive.TabIndex = 2
        Me.chkSettingsSecurityBreakFromPassive.Text = "Not active"
        Me.ToolTip1.SetToolTip(Me.chkSettingsSecurityBreakFromPassive, "Security infringement (break must be given by another crewmember) start from volt" & _
                "age change (ACC) up in positive polarity in TC")
        Me.chkSettingsSecurityBreakFromPassive.UseVisualStyleBackColor = True
        '
        'chkSettingsSecurityBreak2DriversFromPassive
        '
        Me.chkSettingsSecurityBreak2DriversFromPassive.AutoSize = True
        Me.chkSettingsSecurityBreak2DriversFromPassive.Location = New System.Drawing.Point(6, 16)
        Me.chkSettingsSecurityBreak2DriversFromPassive.Name = "chkSettingsSecurityBreak2DriversFromPassive"
        Me.chkSettingsSecurityBreak2DriversFromPassive.Size = New System.Drawing.Size(358, 17)
        Me.chkSettingsSecurityBreak2DriversFromPassive.TabIndex = 2
        Me.chkSettingsSecurityBreak2DriversFromPassive.Text = "Break must be provided even by 2nd crewmember when is active in passive mode."
        Me.ToolTip1.SetToolTip(Me.chkSettingsSecurityBreak2DriversFromPassive, "The second crewmember must also take the break when the passive mode is active")
        Me.chkSettingsSecurityBreak2DriversFromPassive.UseVisualStyleBackColor = True
        '
        'tabSettingsVehiclesEvaluation
        '
        Me.tabSettingsVehiclesEvaluation.Controls.Add(Me.udMinParking)
        Me.tabSettingsVehiclesEvaluation.Controls.Add(Me.Label1)
        Me.tabSettingsVehiclesEvaluation.Location = New System.Drawing.Point(4, 94)
        Me.tabSettingsVehiclesEvaluation.Name = "tabSettingsVehiclesEvaluation"
        Me.tabSettingsVehiclesEvaluation.Padding = New System.Windows.Forms.Padding(3)
        Me.tabSettingsVehiclesEvaluation.Size = New System.Drawing.Size(471, 227)
        Me.tabSettingsVehiclesEvaluation.TabIndex = 11
        Me.tabSettingsVehiclesEvaluation.Text = "Vehicles evaluation"
        Me.tabSettingsVehiclesEvaluation.UseVisualStyleBackColor = True
        '
        'udMinParking
        '
        Me.udMinParking.Location = New System.Drawing.Point(274, 12)
        Me.udMinParking.Maximum = New Decimal(New Integer() {45, 0, 0, 0})
        Me.udMinParking.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.udMinParking.Name = "udMinParking"
        Me.udMinParking.Size = New System.Drawing.Size(44, 20)
        Me.udMinParking.TabIndex = 5
        Me.ToolTip1.SetToolTip(Me.udMinParking, "Minimum parking duration during last 3 nights")
        Me.udMinParking.Value = New Decimal(New Integer() {8, 0, 0, 0})
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(8, 14)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(169, 13)
        Me.Label1.TabIndex = 4
        Me.Label1.Text = "Minimum parking duration (hours):"
        '
        'tabDoubleMannedCrew
        '
        Me.tabDoubleMannedCrew.Controls.Add(Me.Label12)
        Me.tabDoubleMannedCrew.Controls.Add(Me.udDoubleMannedShiftFilter)
        Me.tabDoubleMannedCrew.Controls.Add(Me.Label11)
        Me.tabDoubleMannedCrew.Controls.Add(Me.udDoubleMannedFilter)
        Me.tabDoubleMannedCrew.Controls.Add(Me.Label5)
        Me.tabDoubleMannedCrew.Location = New System.Drawing.Point(4, 94)
        Me.tabDoubleMannedCrew.Name = "tabDoubleMannedCrew"
        Me.tabDoubleMannedCrew.Size = New System.Drawing.Size(471, 227)
        Me.tabDoubleMannedCrew.TabIndex = 15
        Me.tabDoubleMannedCrew.Text = "2nd crewman"
        Me.tabDoubleMannedCrew.UseVisualStyleBackColor = True
        '
        'Label12
        '
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label12.Location = New System.Drawing.Point(11, 92)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(452, 32)
        Me.Label12.TabIndex = 8
        Me.Label12.Text = "Note: Pokud je minimalni delka i kratke smeny, neni nutne hledat 2. posadku pro kr" & _
            "atkou smenu. Pokud prvni smena presahuje prahovou hodnotu, je pozadovana 2. posa" & _
            "dka pro prvni smenu i kratkou smenu v jinem vozidle."
        '
        'udDoubleMannedShiftFilter
        '
        Me.udDoubleMannedShiftFilter.Location = New System.Drawing.Point(419, 19)
        Me.udDoubleMannedShiftFilter.Maximum = New Decimal(New Integer() {30, 0, 0, 0})
        Me.udDoubleMannedShiftFilter.Name = "udDoubleMannedShiftFilter"
        Me.udDoubleMannedShiftFilter.Size = New System.Drawing.Size(44, 20)
        Me.udDoubleMannedShiftFilter.TabIndex = 7
        Me.ToolTip1.SetToolTip(Me.udDoubleMannedShiftFilter, "This setting is used to bypass the evaluation of crew-double manned vehicle for t" & _
                "he short shift")
        Me.udDoubleMannedShiftFilter.Value = New Decimal(New Integer() {10, 0, 0, 0})
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(8, 21)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(261, 13)
        Me.Label11.TabIndex = 6
        Me.Label11.Text = "Crewmembers in short shifts are marked for duration less than:"
        '
        'udDoubleMannedFilter
        '
        Me.udDoubleMannedFilter.Location = New System.Drawing.Point(419, 137)
        Me.udDoubleMannedFilter.Maximum = New Decimal(New Integer() {60, 0, 0, 0})
        Me.udDoubleMannedFilter.Name = "udDoubleMannedFilter"
        Me.udDoubleMannedFilter.Size = New System.Drawing.Size(44, 20)
        Me.udDoubleMannedFilter.TabIndex = 5
        Me.ToolTip1.SetToolTip(Me.udDoubleMannedFilter, "This setting is used to bypass the evaluation of crew-double manned vehicle for t" & _
                "he short shift")
        Me.udDoubleMannedFilter.Value = New Decimal(New Integer() {10, 0, 0, 0})
        Me.udDoubleMannedFilter.Visible = False
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(8, 139)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(390, 13)
        Me.Label5.TabIndex = 4
        Me.Label5.Text = "Crewmembers in short shifts are marked for duration less than (in days):"
        Me.Label5.Visible = False
        '
        'tabSettingsProtocolControllerSlovak
        '
        Me.tabSettingsProtocolControllerSlovak.Controls.Add(Me.grpTDCSArchive)
        Me.tabSettingsProtocolControllerSlovak.Controls.Add(Me.chkAutoArchive)
        Me.tabSettingsProtocolControllerSlovak.Controls.Add(Me.btnDBProtocolsChange)
        Me.tabSettingsProtocolControllerSlovak.Controls.Add(Me.txtDBProtocols)
        Me.tabSettingsProtocolControllerSlovak.Controls.Add(Me.Label6)
        Me.tabSettingsProtocolControllerSlovak.Location = New System.Drawing.Point(4, 94)
        Me.tabSettingsProtocolControllerSlovak.Name = "tabSettingsProtocolControllerSlovak"
        Me.tabSettingsProtocolControllerSlovak.Padding = New System.Windows.Forms.Padding(3)
        Me.tabSettingsProtocolControllerSlovak.Size = New System.Drawing.Size(471, 227)
        Me.tabSettingsProtocolControllerSlovak.TabIndex = 16
        Me.tabSettingsProtocolControllerSlovak.Text = "Slovak Protocols"
        Me.tabSettingsProtocolControllerSlovak.UseVisualStyleBackColor = True
        '
        'grpTDCSArchive
        '
        Me.grpTDCSArchive.Controls.Add(Me.btnUnarchiveFiles)
        Me.grpTDCSArchive.Controls.Add(Me.lstArchivedFiles)
        Me.grpTDCSArchive.Location = New System.Drawing.Point(8, 60)
        Me.grpTDCSArchive.Name = "grpTDCSArchive"
        Me.grpTDCSArchive.Size = New System.Drawing.Size(460, 161)
        Me.grpTDCSArchive.TabIndex = 4
        Me.grpTDCSArchive.TabStop = False
        Me.grpTDCSArchive.Text = "TDC stored files"
        '
        'btnUnarchiveFiles
        '
        Me.btnUnarchiveFiles.Location = New System.Drawing.Point(345, 132)
        Me.btnUnarchiveFiles.Name = "btnUnarchiveFiles"
        Me.btnUnarchiveFiles.Size = New System.Drawing.Size(109, 23)
        Me.btnUnarchiveFiles.TabIndex = 1
        Me.btnUnarchiveFiles.Text = "Unarchive files"
        Me.btnUnarchiveFiles.UseVisualStyleBackColor = True
        '
        'lstArchivedFiles
        '
        Me.lstArchivedFiles.FormattingEnabled = True
        Me.lstArchivedFiles.Location = New System.Drawing.Point(7, 20)
        Me.lstArchivedFiles.Name = "lstArchivedFiles"
        Me.lstArchivedFiles.Size = New System.Drawing.Size(447, 109)
        Me.lstArchivedFiles.TabIndex = 0
        '
        'chkAutoArchive
        '
        Me.chkAutoArchive.AutoSize = True
        Me.chkAutoArchive.Location = New System.Drawing.Point(11, 37)
        Me.chkAutoArchive.Name = "chkAutoArchive"
        Me.chkAutoArchive.Size = New System.Drawing.Size(246, 17)
        Me.chkAutoArchive.TabIndex = 3
        Me.chkAutoArchive.Text = "Automatically archive after storing in database"
        Me.chkAutoArchive.UseVisualStyleBackColor = True
        '
        'btnDBProtocolsChange
        '
        Me.btnDBProtocolsChange.Location = New System.Drawing.Point(393, 9)
        Me.btnDBProtocolsChange.Name = "btnDBProtocolsChange"
        Me.btnDBProtocolsChange.Size = New System.Drawing.Size(75, 23)
        Me.btnDBProtocolsChange.TabIndex = 2
        Me.btnDBProtocolsChange.Text = "Change"
        Me.btnDBProtocolsChange.UseVisualStyleBackColor = True
        '
        'txtDBProtocols
        '
        Me.txtDBProtocols.Location = New System.Drawing.Point(153, 11)
        Me.txtDBProtocols.Name = "txtDBProtocols"
        Me.txtDBProtocols.Size = New System.Drawing.Size(234, 20)
        Me.txtDBProtocols.TabIndex = 1
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(8, 14)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(139, 13)
        Me.Label6.TabIndex = 0
        Me.Label6.Text = "Folder with database files:"
        '
        'tabSettingsTISCompact
        '
        Me.tabSettingsTISCompact.Controls.Add(Me.GroupBox3)
        Me.tabSettingsTISCompact.Controls.Add(Me.txtSettingsTISCompactCompanyName)
        Me.tabSettingsTISCompact.Controls.Add(Me.Label8)
        Me.tabSettingsTISCompact.Controls.Add(Me.btnSettingsTISCompactImport)
        Me.tabSettingsTISCompact.Controls.Add(Me.txtSettingsTISCompactImport)
        Me.tabSettingsTISCompact.Controls.Add(Me.Label7)
        Me.tabSettingsTISCompact.Location = New System.Drawing.Point(4, 94)
        Me.tabSettingsTISCompact.Name = "tabSettingsTISCompact"
        Me.tabSettingsTISCompact.Padding = New System.Windows.Forms.Padding(3)
        Me.tabSettingsTISCompact.Size = New System.Drawing.Size(471, 227)
        Me.tabSettingsTISCompact.TabIndex = 17
        Me.tabSettingsTISCompact.Text = "TIS compact"
        Me.tabSettingsTISCompact.UseVisualStyleBackColor = True
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.cmbSettingsTISCompactLanguage)
        Me.GroupBox3.Controls.Add(Me.optSettingsTISCompactOtherLanguage)
        Me.GroupBox3.Controls.Add(Me.optSettingsTISCompactCurrentLanguage)
        Me.GroupBox3.Location = New System.Drawing.Point(11, 73)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(452, 50)
        Me.GroupBox3.TabIndex = 8
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Language for all other users"
        '
        'cmbSettingsTISCompactLanguage
        '
        Me.cmbSettingsTISCompactLanguage.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbSettingsTISCompactLanguage.Enabled = False
        Me.cmbSettingsTISCompactLanguage.FormattingEnabled = True
        Me.cmbSettingsTISCompactLanguage.Location = New System.Drawing.Point(351, 19)
        Me.cmbSettingsTISCompactLanguage.Name = "cmbSettingsTISCompactLanguage"
        Me.cmbSettingsTISCompactLanguage.Size = New System.Drawing.Size(95, 21)
        Me.cmbSettingsTISCompactLanguage.TabIndex = 2
        '
        'optSettingsTISCompactOtherLanguage
        '
        Me.optSettingsTISCompactOtherLanguage.AutoSize = True
        Me.optSettingsTISCompactOtherLanguage.Location = New System.Drawing.Point(223, 20)
        Me.optSettingsTISCompactOtherLanguage.Name = "optSettingsTISCompactOtherLanguage"
        Me.optSettingsTISCompactOtherLanguage.Size = New System.Drawing.Size(89, 17)
        Me.optSettingsTISCompactOtherLanguage.TabIndex = 1
        Me.optSettingsTISCompactOtherLanguage.TabStop = True
        Me.optSettingsTISCompactOtherLanguage.Text = "All language"
        Me.ToolTip1.SetToolTip(Me.optSettingsTISCompactOtherLanguage, "Each user will be able to choose any possible language")
        Me.optSettingsTISCompactOtherLanguage.UseVisualStyleBackColor = True
        '
        'optSettingsTISCompactCurrentLanguage
        '
        Me.optSettingsTISCompactCurrentLanguage.AutoSize = True
        Me.optSettingsTISCompactCurrentLanguage.Location = New System.Drawing.Point(7, 20)
        Me.optSettingsTISCompactCurrentLanguage.Name = "optSettingsTISCompactCurrentLanguage"
        Me.optSettingsTISCompactCurrentLanguage.Size = New System.Drawing.Size(169, 17)
        Me.optSettingsTISCompactCurrentLanguage.TabIndex = 0
        Me.optSettingsTISCompactCurrentLanguage.TabStop = True
        Me.optSettingsTISCompactCurrentLanguage.Text = "Language of TIS installation only"
        Me.ToolTip1.SetToolTip(Me.optSettingsTISCompactCurrentLanguage, "User is able to choose language only from chosen language for database")
        Me.optSettingsTISCompactCurrentLanguage.UseVisualStyleBackColor = True
        '
        'txtSettingsTISCompactCompanyName
        '
        Me.txtSettingsTISCompactCompanyName.Location = New System.Drawing.Point(151, 14)
        Me.txtSettingsTISCompactCompanyName.MaxLength = 50
        Me.txtSettingsTISCompactCompanyName.Name = "txtSettingsTISCompactCompanyName"
        Me.txtSettingsTISCompactCompanyName.Size = New System.Drawing.Size(312, 20)
        Me.txtSettingsTISCompactCompanyName.TabIndex = 7
        Me.ToolTip1.SetToolTip(Me.txtSettingsTISCompactCompanyName, "Company name for VDO import file, see menu file / TACHO / ..)")
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(8, 17)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(120, 13)
        Me.Label8.TabIndex = 6
        Me.Label8.Text = "Company identification"
        '
        'btnSettingsTISCompactImport
        '
        Me.btnSettingsTISCompactImport.Location = New System.Drawing.Point(388, 41)
        Me.btnSettingsTISCompactImport.Name = "btnSettingsTISCompactImport"
        Me.btnSettingsTISCompactImport.Size = New System.Drawing.Size(75, 23)
        Me.btnSettingsTISCompactImport.TabIndex = 5
        Me.btnSettingsTISCompactImport.Text = "Change"
        Me.btnSettingsTISCompactImport.UseVisualStyleBackColor = True
        '
        'txtSettingsTISCompactImport
        '
        Me.txtSettingsTISCompactImport.Location = New System.Drawing.Point(129, 43)
        Me.txtSettingsTISCompactImport.Name = "txtSettingsTISCompactImport"
        Me.txtSettingsTISCompactImport.Size = New System.Drawing.Size(253, 20)
        Me.txtSettingsTISCompactImport.TabIndex = 4
        Me.ToolTip1.SetToolTip(Me.txtSettingsTISCompactImport, "This directory will be browsed for new import from DDD files")
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(8, 41)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(115, 28)
        Me.Label7.TabIndex = 3
        Me.Label7.Text = "Import directory"
        '
        'tabSettingsTDCS
        '
        Me.tabSettingsTDCS.Controls.Add(Me.chkTDCSInfringementsDriversSelection)
        Me.tabSettingsTDCS.Controls.Add(Me.GroupBox4)
        Me.tabSettingsTDCS.Location = New System.Drawing.Point(4, 94)
        Me.tabSettingsTDCS.Name = "tabSettingsTDCS"
        Me.tabSettingsTDCS.Padding = New System.Windows.Forms.Padding(3)
        Me.tabSettingsTDCS.Size = New System.Drawing.Size(471, 227)
        Me.tabSettingsTDCS.TabIndex = 18
        Me.tabSettingsTDCS.Text = "TDCS"
        Me.tabSettingsTDCS.UseVisualStyleBackColor = True
        '
        'chkTDCSInfringementsDriversSelection
        '
        Me.chkTDCSInfringementsDriversSelection.AutoSize = True
        Me.chkTDCSInfringementsDriversSelection.Location = New System.Drawing.Point(8, 140)
        Me.chkTDCSInfringementsDriversSelection.Name = "chkTDCSInfringementsDriversSelection"
        Me.chkTDCSInfringementsDriversSelection.Size = New System.Drawing.Size(353, 17)
        Me.chkTDCSInfringementsDriversSelection.TabIndex = 1
        Me.chkTDCSInfringementsDriversSelection.Text = "Available drivers for infringement protocol depends on chosen site inside TDCS"
        Me.ToolTip1.SetToolTip(Me.chkTDCSInfringementsDriversSelection, "If power switch is inactive, then for protocols all drivers inside database are a" & _
                "vailable, if it is active, then only drivers on SITE are available")
        Me.chkTDCSInfringementsDriversSelection.UseVisualStyleBackColor = True
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.btnTDCSLocalChange)
        Me.GroupBox4.Controls.Add(Me.txtTDCSLocal)
        Me.GroupBox4.Controls.Add(Me.optTDCSServer)
        Me.GroupBox4.Controls.Add(Me.optTDCSLocal)
        Me.GroupBox4.Controls.Add(Me.txtTDCSServerFolder)
        Me.GroupBox4.Controls.Add(Me.Label10)
        Me.GroupBox4.Controls.Add(Me.txtTDCSServerName)
        Me.GroupBox4.Controls.Add(Me.Label9)
        Me.GroupBox4.Location = New System.Drawing.Point(8, 6)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(380, 127)
        Me.GroupBox4.TabIndex = 0
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "TDCS backup folder"
        '
        'btnTDCSLocalChange
        '
        Me.btnTDCSLocalChange.Location = New System.Drawing.Point(296, 17)
        Me.btnTDCSLocalChange.Name = "btnTDCSLocalChange"
        Me.btnTDCSLocalChange.Size = New System.Drawing.Size(75, 23)
        Me.btnTDCSLocalChange.TabIndex = 11
        Me.btnTDCSLocalChange.Text = "Change"
        Me.btnTDCSLocalChange.UseVisualStyleBackColor = True
        '
        'txtTDCSLocal
        '
        Me.txtTDCSLocal.Location = New System.Drawing.Point(113, 19)
        Me.txtTDCSLocal.Name = "txtTDCSLocal"
        Me.txtTDCSLocal.Size = New System.Drawing.Size(177, 20)
        Me.txtTDCSLocal.TabIndex = 10
        '
        'optTDCSServer
        '
        Me.optTDCSServer.AutoSize = True
        Me.optTDCSServer.Location = New System.Drawing.Point(9, 42)
        Me.optTDCSServer.Name = "optTDCSServer"
        Me.optTDCSServer.Size = New System.Drawing.Size(56, 17)
        Me.optTDCSServer.TabIndex = 9
        Me.optTDCSServer.Text = "server"
        Me.ToolTip1.SetToolTip(Me.optTDCSServer, "Hardware key is installd on server and server name is specified in text field rig" & _
                "ht (example: pc01.example\SERVER)")
        Me.optTDCSServer.UseVisualStyleBackColor = True
        '
        'optTDCSLocal
        '
        Me.optTDCSLocal.AutoSize = True
        Me.optTDCSLocal.Checked = True
        Me.optTDCSLocal.Location = New System.Drawing.Point(9, 19)
        Me.optTDCSLocal.Name = "optTDCSLocal"
        Me.optTDCSLocal.Size = New System.Drawing.Size(80, 17)
        Me.optTDCSLocal.TabIndex = 8
        Me.optTDCSLocal.TabStop = True
        Me.optTDCSLocal.Text = "this station"
        Me.ToolTip1.SetToolTip(Me.optTDCSLocal, "Hardware key is installed on this computer")
        Me.optTDCSLocal.UseVisualStyleBackColor = True
        '
        'txtTDCSServerFolder
        '
        Me.txtTDCSServerFolder.Enabled = False
        Me.txtTDCSServerFolder.Location = New System.Drawing.Point(169, 96)
        Me.txtTDCSServerFolder.Name = "txtTDCSServerFolder"
        Me.txtTDCSServerFolder.Size = New System.Drawing.Size(121, 20)
        Me.txtTDCSServerFolder.TabIndex = 7
        Me.ToolTip1.SetToolTip(Me.txtTDCSServerFolder, "If hardware key server is used, then the server name should be specified")
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(6, 99)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(51, 13)
        Me.Label10.TabIndex = 6
        Me.Label10.Text = "TDCS dir"
        '
        'txtTDCSServerName
        '
        Me.txtTDCSServerName.Enabled = False
        Me.txtTDCSServerName.Location = New System.Drawing.Point(169, 70)
        Me.txtTDCSServerName.Name = "txtTDCSServerName"
        Me.txtTDCSServerName.Size = New System.Drawing.Size(121, 20)
        Me.txtTDCSServerName.TabIndex = 5
        Me.ToolTip1.SetToolTip(Me.txtTDCSServerName, "Name of computer with shared TDCS folder (computer must run 24 hrs)")
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(6, 73)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(76, 13)
        Me.Label9.TabIndex = 4
        Me.Label9.Text = "Server name"
        '
        'btnSave
        '
        Me.btnSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSave.Location = New System.Drawing.Point(380, 331)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(95, 23)
        Me.btnSave.TabIndex = 1
        Me.btnSave.Text = "Save settings"
        Me.ToolTip1.SetToolTip(Me.btnSave, "Save this settings")
        Me.btnSave.UseVisualStyleBackColor = True
        '
        'ToolTip1
        '
        Me.ToolTip1.AutoPopDelay = 30000
        Me.ToolTip1.InitialDelay = 2000
        Me.ToolTip1.IsBalloon = True
        Me.ToolTip1.ReshowDelay = 100
        Me.ToolTip1.ShowAlways = True
        Me.ToolTip1.ToolTipIcon = System.Windows.Forms.ToolTipIcon.Info
        Me.ToolTip1.ToolTipTitle = "Help information"
        '
        'tabListRefresh
        '
        Me.tabListRefresh.Controls.Add(Me.chkListRefresh)
        Me.tabListRefresh.Location = New System.Drawing.Point(4, 94)
        Me.tabListRefresh.Name = "tabListRefresh"
        Me.tabListRefresh.Padding = New System.Windows.Forms.Padding(3)
        Me.tabListRefresh.Size = New System.Drawing.Size(471, 227)
        Me.tabListRefresh.TabIndex = 19
        Me.tabListRefresh.Text = "List refresh"
        Me.tabListRefresh.UseVisualStyleBackColor = True
        '
        'chkListRefresh
        '
        Me.chkListRefresh.AutoSize = True
        Me.chkListRefresh.Location = New System.Drawing.Point(9, 17)
        Me.chkListRefresh.Name = "chkListRefresh"
        Me.chkListRefresh.Size = New System.Drawing.Size(268, 17)
        Me.chkListRefresh.TabIndex = 0
        Me.chkListRefresh.Text = "Refresh list of drivers (automatic choice of driver)"
        Me.chkListRefresh.UseVisualStyleBackColor = True
        '
        'frmSettings
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(479, 359)
        Me.Controls.Add(Me.btnSave)
        Me.Controls.Add(Me.tabSettings)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "frmSettings"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Settings of Infringements and Tachograph cards"
        Me.tabSettings.ResumeLayout(False)
        Me.tabSettingsLanguage.ResumeLayout(False)
        Me.tabSettingsLanguage.PerformLayout()
        Me.tabSettingsRegistration.ResumeLayout(False)
        Me.gpbRegistrationInformations.ResumeLayout(False)
        Me.gpbRegistrationInformations.PerformLayout()
        Me.gpbHardwareKey.ResumeLayout(False)
        Me.gpbHardwareKey.PerformLayout()
        Me.tabSettingsDB.ResumeLayout(False)
        Me.tabSettingsDB.PerformLayout()
        Me.tabSettingsSites.ResumeLayout(False)
        Me.tabSettingsSites.PerformLayout()
        Me.tabSettingsUnknownActivity.ResumeLayout(False)
        Me.tabSettingsUnknownActivity.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.udSettingsUnknownActivityBreakDuration, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabSettingsActivityOverlap.ResumeLayout(False)
        Me.tabSettingsActivityOverlap.PerformLayout()
        CType(Me.udSettingsActivityOverlap, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabSettingsDailyRest.ResumeLayout(False)
        Me.tabSettingsDailyRest.PerformLayout()
        CType(Me.udSettingsDailyRest, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabSettingsWeeklyRest.ResumeLayout(False)
        Me.tabSettingsWeeklyRest.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        CType(Me.udSettingsWeeklyRest, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabSettingsOptimalWorktimeUsage.ResumeLayout(False)
        Me.tabSettingsOptimalWorktimeUsage.PerformLayout()
        CType(Me.udSettingsOptimalWorktimeUsageMaxDailyRest, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.udSettingsOptimalWorktimeUsageMaxBreak, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.udSettingsOptimalWorktimeUsageMinDriving, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabSettingsSpeedCheck.ResumeLayout(False)
        Me.tabSettingsSpeedCheck.PerformLayout()
        CType(Me.udSettingsSpeedCheck, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabSettingsInfringementsProtocolText.ResumeLayout(False)
        Me.tabSettingsInfringementsProtocolText.PerformLayout()
        Me.tabSettingsWarningProtocol.ResumeLayout(False)
        Me.tabSettingsWarningProtocol.PerformLayout()
        CType(Me.udPoints4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.udPoints3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.udPoints2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.udPoints1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabSettingsFreeDaysText.ResumeLayout(False)
        Me.tabSettingsFreeDaysText.PerformLayout()
        Me.tabSettingsSecurityBreak.ResumeLayout(False)
        Me.tabSettingsSecurityBreak.PerformLayout()
        Me.fraSettingsSecurityBreak.ResumeLayout(False)
        Me.fraSettingsSecurityBreak.PerformLayout()
        Me.tabSettingsVehiclesEvaluation.ResumeLayout(False)
        Me.tabSettingsVehiclesEvaluation.PerformLayout()
        CType(Me.udMinParking, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabDoubleMannedCrew.ResumeLayout(False)
        Me.tabDoubleMannedCrew.PerformLayout()
        CType(Me.udDoubleMannedShiftFilter, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.udDoubleMannedFilter, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabSettingsProtocolControllerSlovak.ResumeLayout(False)
        Me.tabSettingsProtocolControllerSlovak.PerformLayout()
        Me.grpTDCSArchive.ResumeLayout(False)
        Me.tabSettingsTISCompact.ResumeLayout(False)
        Me.tabSettingsTISCompact.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.tabSettingsTDCS.ResumeLayout(False)
        Me.tabSettingsTDCS.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.tabListRefresh.ResumeLayout(False)
        Me.tabListRefresh.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents chkSettingsSecurityBreak2DriversFromPassive As System.Windows.Forms.CheckBox
    Friend WithEvents chkSettingsSecurityBreakFromActive As System.Windows.Forms.CheckBox
    Friend WithEvents chkSettingsSecurityBreakFromPassive As System.Windows.Forms.CheckBox
    Friend WithEvents fraSettingsSecurityBreak As System.Windows.Forms.GroupBox
    Friend WithEvents lbl6DrivingDays54 As System.Windows.Forms.Label
    Friend WithEvents lblSettingsDBLogin As System.Windows.Forms.Label
    Friend WithEvents lblSettingsDBName As System.Windows.Forms.Label
    Friend WithEvents lblSettingsDBPass As System.Windows.Forms.Label
    Friend WithEvents lblSettingsInfringementsProtocolTextMax As System.Windows.Forms.Label
    Friend WithEvents opt6DrivingDays54 As System.Windows.Forms.RadioButton
    Friend WithEvents opt6DrivingDays56 As System.Windows.Forms.RadioButton
    Friend WithEvents optSitesInfringements As System.Windows.Forms.RadioButton
    Friend WithEvents optSitesTISOffice As System.Windows.Forms.RadioButton
    Friend WithEvents tabDoubleMannedCrew As System.Windows.Forms.TabPage
    Friend WithEvents tabSettingsFreeDaysText As System.Windows.Forms.TabPage
    Friend WithEvents tabSettingsInfringementsProtocolText As System.Windows.Forms.TabPage
    Friend WithEvents tabSettingsSecurityBreak As System.Windows.Forms.TabPage
    Friend WithEvents tabSettingsSites As System.Windows.Forms.TabPage
    Friend WithEvents tabSettingsVehiclesEvaluation As System.Windows.Forms.TabPage
    Friend WithEvents tabSettingsWarningProtocol As System.Windows.Forms.TabPage
    Friend WithEvents txtSettingsFreeDaysText As System.Windows.Forms.TextBox
    Friend WithEvents txtSettingsInfringementsProtocolText As System.Windows.Forms.TextBox
    Friend WithEvents txtSystemID As System.Windows.Forms.TextBox
    Friend WithEvents txtWarningProtocolName As System.Windows.Forms.TextBox
    Friend WithEvents udDoubleMannedFilter As System.Windows.Forms.NumericUpDown
    Friend WithEvents udMinParking As System.Windows.Forms.NumericUpDown
End Class
