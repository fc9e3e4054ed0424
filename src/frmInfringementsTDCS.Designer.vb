Partial Class frmInfringementsTDCS
    Inherits System.Windows.Forms.Form

    'NOTE: the following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmInfringementsTDCS))
        Dim ListViewGroup1 As System.Windows.Forms.ListViewGroup = New System.Windows.Forms.ListViewGroup("frmInfringementsTDCS_ListViewGroup1_Text", System.Windows.Forms.HorizontalAlignment.Left)
        Dim ListViewGroup2 As System.Windows.Forms.ListViewGroup = New System.Windows.Forms.ListViewGroup("frmInfringementsTDCS_ListViewGroup2_Text", System.Windows.Forms.HorizontalAlignment.Left)
        Dim ListViewGroup3 As System.Windows.Forms.ListViewGroup = New System.Windows.Forms.ListViewGroup("frmInfringementsTDCS_ListViewGroup3_Text", System.Windows.Forms.HorizontalAlignment.Left)
        Dim ListViewItem1 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem("frmInfringementsTDCS_ListViewItem1_Text")
        Dim ListViewItem17 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem("frmInfringementsTDCS_ListViewItem17_Text")
        Dim ListViewItem23 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem("frmInfringementsTDCS_ListViewItem23_Text")
        Dim ListViewItem29 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem("frmInfringementsTDCS_ListViewItem29_Text")
        Dim ListViewItem30 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem("frmInfringementsTDCS_ListViewItem30_Text")
        Dim ListViewItem31 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem("frmInfringementsTDCS_ListViewItem31_Text")
        Dim ListViewItem32 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem("frmInfringementsTDCS_ListViewItem32_Text")
        Dim ListViewItem33 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem("frmInfringementsTDCS_ListViewItem33_Text")
        Dim ListViewItem34 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem("frmInfringementsTDCS_ListViewItem34_Text")
        Dim ListViewItem2 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem("frmInfringementsTDCS_ListViewItem2_Text")
        Dim ListViewItem4 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem("frmInfringementsTDCS_ListViewItem4_Text")
        Dim ListViewItem5 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem("frmInfringementsTDCS_ListViewItem5_Text")
        Dim ListViewItem6 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem("frmInfringementsTDCS_ListViewItem6_Text")
        Dim ListViewItem7 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem("frmInfringementsTDCS_ListViewItem7_Text")
        Dim ListViewItem8 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem("frmInfringementsTDCS_ListViewItem8_Text")
        Dim ListViewItem9 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem("frmInfringementsTDCS_ListViewItem9_Text")
        Dim ListViewItem10 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem("frmInfringementsTDCS_ListViewItem10_Text")
        Dim ListViewItem12 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem("frmInfringementsTDCS_ListViewItem12_Text")
        Dim ListViewItem13 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem("frmInfringementsTDCS_ListViewItem13_Text")
        Dim ListViewItem35 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem(New String() {"frmInfringementsTDCS_ListViewItem35_Text", ""}, -1)
        Dim ListViewItem36 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem(New String() {"frmInfringementsTDCS_ListViewItem36_Text", ""}, -1)
        Dim ListViewItem37 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem(New String() {"frmInfringementsTDCS_ListViewItem37_Text", ""}, -1)
        Dim ListViewItem38 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem(New String() {"frmInfringementsTDCS_ListViewItem38_Text", ""}, -1)
        Dim ListViewItem39 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem(New String() {"frmInfringementsTDCS_ListViewItem39_Text", ""}, -1)
        Dim ListViewItem40 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem(New String() {"frmInfringementsTDCS_ListViewItem40_Text", ""}, -1)
        Dim ListViewItem41 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem(New String() {"frmInfringementsTDCS_ListViewItem41_Text", ""}, -1)
        Dim ListViewItem42 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem(New String() {"frmInfringementsTDCS_ListViewItem42_Text", ""}, -1)
        Dim ListViewItem43 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem(New String() {"frmInfringementsTDCS_ListViewItem43_Text", ""}, -1)
        Dim ListViewItem44 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem(New String() {"frmInfringementsTDCS_ListViewItem44_Text", ""}, -1)
        Dim ListViewItem45 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem(New String() {"frmInfringementsTDCS_ListViewItem45_Text", ""}, -1)
        Dim ListViewItem46 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem(New String() {"frmInfringementsTDCS_ListViewItem46_Text", ""}, -1)
        Dim ListViewItem47 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem(New String() {"frmInfringementsTDCS_ListViewItem47_Text", ""}, -1)
        Dim ListViewItem48 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem(New String() {"frmInfringementsTDCS_ListViewItem48_Text", ""}, -1)
        Dim ListViewItem49 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem(New String() {"frmInfringementsTDCS_ListViewItem49_Text", ""}, -1)
        Me.tabWizard = New System.Windows.Forms.TabControl
        Me.tabQuickEvaluation = New System.Windows.Forms.TabPage
        Me.chkPassengers = New System.Windows.Forms.CheckBox
        Me.Label13 = New System.Windows.Forms.Label
        Me.cmbCompaniesQuick = New System.Windows.Forms.ComboBox
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.chkImmediateSpeedQuick = New System.Windows.Forms.CheckBox
        Me.optImmediateSpeedHoursQuick = New System.Windows.Forms.RadioButton
        Me.udImmediateSpeedQuick = New System.Windows.Forms.NumericUpDown
        Me.optImmediateSpeedMinutesQuick = New System.Windows.Forms.RadioButton
        Me.Label10 = New System.Windows.Forms.Label
        Me.udImmediateSpeedTimeQuick = New System.Windows.Forms.NumericUpDown
        Me.MenuStrip8 = New System.Windows.Forms.MenuStrip
        Me.btnQuickEvaluationSelectAll = New System.Windows.Forms.ToolStripMenuItem
        Me.btnQuickEvaluationSelectNone = New System.Windows.Forms.ToolStripMenuItem
        Me.PictureBox10 = New System.Windows.Forms.PictureBox
        Me.btnWizard = New System.Windows.Forms.Button
        Me.chkDefaultSettings = New System.Windows.Forms.CheckBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.cmbEvaluatedByQuick = New System.Windows.Forms.ComboBox
        Me.btnCreateReportsQuick = New System.Windows.Forms.Button
        Me.lstVehiclesQuick = New System.Windows.Forms.ListView
        Me.ColumnHeader49 = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.lstDriversQuick = New System.Windows.Forms.ListView
        Me.ColumnHeader50 = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.cmbAssignDriversCompaniesQuick = New System.Windows.Forms.ComboBox
        Me.tabReports = New System.Windows.Forms.TabPage
        Me.gpbDetailSpeed = New System.Windows.Forms.GroupBox
        Me.Label14 = New System.Windows.Forms.Label
        Me.dtpDetailSpeedTo = New System.Windows.Forms.DateTimePicker
        Me.Label12 = New System.Windows.Forms.Label
        Me.dtpDetailSpeedFrom = New System.Windows.Forms.DateTimePicker
        Me.Label11 = New System.Windows.Forms.Label
        Me.gpbSpeed = New System.Windows.Forms.GroupBox
        Me.Label16 = New System.Windows.Forms.Label
        Me.udMinimumOverspeed = New System.Windows.Forms.NumericUpDown
        Me.Label15 = New System.Windows.Forms.Label
        Me.chkImmediateSpeed = New System.Windows.Forms.CheckBox
        Me.optImmediateSpeedHours = New System.Windows.Forms.RadioButton
        Me.udImmediateSpeed = New System.Windows.Forms.NumericUpDown
        Me.optImmediateSpeedMinutes = New System.Windows.Forms.RadioButton
        Me.Label5 = New System.Windows.Forms.Label
        Me.udImmediateSpeedTime = New System.Windows.Forms.NumericUpDown
        Me.PictureBox9 = New System.Windows.Forms.PictureBox
        Me.chkReportsAdditionalLanguage = New System.Windows.Forms.CheckBox
        Me.cmbReportsAdditionalLanguage = New System.Windows.Forms.ComboBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.cmbEvaluatedBy = New System.Windows.Forms.ComboBox
        Me.MenuStrip2 = New System.Windows.Forms.MenuStrip
        Me.btnReportsSelectAll = New System.Windows.Forms.ToolStripMenuItem
        Me.btnReportsSelectNone = New System.Windows.Forms.ToolStripMenuItem
        Me.cmbReportsType = New System.Windows.Forms.ToolStripComboBox
        Me.lstReports = New System.Windows.Forms.ListView
        Me.ColumnHeader1 = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.tabSites = New System.Windows.Forms.TabPage
        Me.PictureBox11 = New System.Windows.Forms.PictureBox
        Me.MenuStrip3 = New System.Windows.Forms.MenuStrip
        Me.btnSitesSelectAll = New System.Windows.Forms.ToolStripMenuItem
        Me.btnSitesSelectNone = New System.Windows.Forms.ToolStripMenuItem
        Me.btnSitesDB = New System.Windows.Forms.ToolStripMenuItem
        Me.lblSitesFind = New System.Windows.Forms.Label
        Me.txtSitesFind = New System.Windows.Forms.TextBox
        Me.lstSites = New System.Windows.Forms.ListView
        Me.colSitesName = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.tabDrivers = New System.Windows.Forms.TabPage
        Me.lblAssignDriversCompanies = New System.Windows.Forms.Label
        Me.cmbAssignDriversCompanies = New System.Windows.Forms.ComboBox
        Me.btnAssignDrivers = New System.Windows.Forms.Button
        Me.lblNoDriverReport = New System.Windows.Forms.Label
        Me.chkUTC = New System.Windows.Forms.CheckBox
        Me.gpbPeriod = New System.Windows.Forms.GroupBox
        Me.udPeriodYear = New System.Windows.Forms.NumericUpDown
        Me.udPeriodMonth = New System.Windows.Forms.NumericUpDown
        Me.lblPeriodLastDays = New System.Windows.Forms.Label
        Me.udPeriodLastDays = New System.Windows.Forms.NumericUpDown
        Me.optPeriodLastDays = New System.Windows.Forms.RadioButton
        Me.dtpPeriodIndividualTo = New System.Windows.Forms.DateTimePicker
        Me.dtpPeriodIndividualFrom = New System.Windows.Forms.DateTimePicker
        Me.lblPeriodIndividualTo = New System.Windows.Forms.Label
        Me.lblPeriodIndividualFrom = New System.Windows.Forms.Label
        Me.optPeriodIndividual = New System.Windows.Forms.RadioButton
        Me.optPeriodMonth = New System.Windows.Forms.RadioButton
        Me.PictureBox14 = New System.Windows.Forms.PictureBox
        Me.lstDrivers = New System.Windows.Forms.ListView
        Me.colDriversName = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.colDriversSite = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.colDriversFirstActivity = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.colDriversLastActivity = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.colDriversHasActivity = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.colDriversClose = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.colDriversCompDR = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.colDriversCompWR = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.MenuStrip4 = New System.Windows.Forms.MenuStrip
        Me.btnDriversSelectAll = New System.Windows.Forms.ToolStripMenuItem
        Me.btnDriversSelectNone = New System.Windows.Forms.ToolStripMenuItem
        Me.cmbDriversType = New System.Windows.Forms.ToolStripComboBox
        Me.cmbPeriodType = New System.Windows.Forms.ToolStripComboBox
        Me.tabVehicles = New System.Windows.Forms.TabPage
        Me.lblAssignVehiclesCompanies = New System.Windows.Forms.Label
        Me.cmbAssignVehiclesCompanies = New System.Windows.Forms.ComboBox
        Me.btnAssignVehicles = New System.Windows.Forms.Button
        Me.lblNoVehicleReport = New System.Windows.Forms.Label
        Me.chkUTCVehicles = New System.Windows.Forms.CheckBox
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.udPeriodYearVehicles = New System.Windows.Forms.NumericUpDown
        Me.udPeriodMonthVehicles = New System.Windows.Forms.NumericUpDown
        Me.Label2 = New System.Windows.Forms.Label
        Me.udPeriodLastDaysVehicles = New System.Windows.Forms.NumericUpDown
        Me.optPeriodLastDaysVehicles = New System.Windows.Forms.RadioButton
        Me.dtpPeriodIndividualToVehicles = New System.Windows.Forms.DateTimePicker
        Me.dtpPeriodIndividualFromVehicles = New System.Windows.Forms.DateTimePicker
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.optPeriodIndividualVehicles = New System.Windows.Forms.RadioButton
        Me.optPeriodMonthVehicles = New System.Windows.Forms.RadioButton
        Me.PictureBox15 = New System.Windows.Forms.PictureBox
        Me.lstVehicles = New System.Windows.Forms.ListView
        Me.ColumnHeader4 = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader5 = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader6 = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader7 = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader9 = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader10 = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.MenuStrip5 = New System.Windows.Forms.MenuStrip
        Me.btnVehiclesSelectAll = New System.Windows.Forms.ToolStripMenuItem
        Me.btnVehiclesSelectNone = New System.Windows.Forms.ToolStripMenuItem
        Me.cmbPeriodTypeVehicles = New System.Windows.Forms.ToolStripComboBox
        Me.tabInfringements = New System.Windows.Forms.TabPage
        Me.PictureBox13 = New System.Windows.Forms.PictureBox
        Me.chkDisplayAETRSelection = New System.Windows.Forms.CheckBox
        Me.chkDontCountPoints = New System.Windows.Forms.CheckBox
        Me.MenuStrip6 = New System.Windows.Forms.MenuStrip
        Me.btnInfringementsSelectAll = New System.Windows.Forms.ToolStripMenuItem
        Me.btnInfringementsSelectNone = New System.Windows.Forms.ToolStripMenuItem
        Me.cmbLegislationType = New System.Windows.Forms.ToolStripComboBox
        Me.lstInfringements = New System.Windows.Forms.ListView
        Me.colInfringementsDescription = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.colInfringementsAbbr = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.tabEvents = New System.Windows.Forms.TabPage
        Me.PictureBox12 = New System.Windows.Forms.PictureBox
        Me.MenuStrip7 = New System.Windows.Forms.MenuStrip
        Me.btnFaultsSelectAll = New System.Windows.Forms.ToolStripMenuItem
        Me.btnFaultsSelectNone = New System.Windows.Forms.ToolStripMenuItem
        Me.lstEventsFaults = New System.Windows.Forms.ListView
        Me.ColumnHeader2 = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader3 = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.tabEvaluation = New System.Windows.Forms.TabPage
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.PictureBox4 = New System.Windows.Forms.PictureBox
        Me.PictureBox5 = New System.Windows.Forms.PictureBox
        Me.lblLegendUnknown = New System.Windows.Forms.Label
        Me.PictureBox6 = New System.Windows.Forms.PictureBox
        Me.lblLegendBreak = New System.Windows.Forms.Label
        Me.PictureBox7 = New System.Windows.Forms.PictureBox
        Me.lblLegendPassive = New System.Windows.Forms.Label
        Me.PictureBox8 = New System.Windows.Forms.PictureBox
        Me.lblLegendActive = New System.Windows.Forms.Label
        Me.lblLegendDriving = New System.Windows.Forms.Label
        Me.lblUTC = New System.Windows.Forms.Label
        Me.lblChart = New System.Windows.Forms.Label
        Me.udChart = New System.Windows.Forms.NumericUpDown
        Me.gpbShifts = New System.Windows.Forms.GroupBox
        Me.tabActivitiesShifts = New System.Windows.Forms.TabControl
        Me.tabShifts = New System.Windows.Forms.TabPage
        Me.cmbShiftsFilter = New System.Windows.Forms.ComboBox
        Me.lstActivities = New System.Windows.Forms.ListView
        Me.colActivitiesNumber = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.colActivitiesName = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.colActivitiesStartDate = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.colActivitiesStartTime = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.colActivitiesEndTime = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.colActivitiesDuration = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.colActivitiesOneDriver = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.colActivitiesInfringements = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.colActivitiesParts = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.lblShift = New System.Windows.Forms.Label
        Me.udShift = New System.Windows.Forms.NumericUpDown
        Me.tabShiftsTotal = New System.Windows.Forms.TabPage
        Me.lstShiftsTotal = New System.Windows.Forms.ListView
        Me.ColumnHeader8 = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader12 = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader13 = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader14 = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader15 = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader29 = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader30 = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader16 = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader34 = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader18 = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader19 = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader20 = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader21 = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader17 = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.tabActivities = New System.Windows.Forms.TabPage
        Me.lstActivitiesAll = New System.Windows.Forms.ListView
        Me.ColumnHeader11 = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader22 = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader23 = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader24 = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader25 = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader26 = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader27 = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader28 = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader31 = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.tabKmCheck = New System.Windows.Forms.TabPage
        Me.lstKmCheck = New System.Windows.Forms.ListView
        Me.ColumnHeader32 = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader33 = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader35 = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader36 = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader37 = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader38 = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader39 = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader40 = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.tabFreeDays = New System.Windows.Forms.TabPage
        Me.lstFreeDays = New System.Windows.Forms.ListView
        Me.ColumnHeader41 = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader42 = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader43 = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader44 = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader45 = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader46 = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.tabSpeedChart = New System.Windows.Forms.TabPage
        Me.btnChartSpeedPrint = New System.Windows.Forms.Button
        Me.ImageList2 = New System.Windows.Forms.ImageList(Me.components)
        Me.lblChartSpeedPercent = New System.Windows.Forms.Label
        Me.udChartSpeedSize = New System.Windows.Forms.NumericUpDown
        Me.lblChartSpeedSize = New System.Windows.Forms.Label
        Me.panelChartSpeed = New System.Windows.Forms.Panel
        Me.chartSpeed = New NPlot.Windows.PlotSurface2D
        Me.lblChartSpeed = New System.Windows.Forms.Label
        Me.chkHighlightOverspeed = New System.Windows.Forms.CheckBox
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.gpbHighlightInfringements = New System.Windows.Forms.GroupBox
        Me.PictureBox3 = New System.Windows.Forms.PictureBox
        Me.PictureBox2 = New System.Windows.Forms.PictureBox
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.chkHighlightDailyRest = New System.Windows.Forms.CheckBox
        Me.chkHighlightSecurityBreak = New System.Windows.Forms.CheckBox
        Me.chkHighlightDailyDriving = New System.Windows.Forms.CheckBox
        Me.gpbDrivers = New System.Windows.Forms.GroupBox
        Me.lstDriversEvaluation = New System.Windows.Forms.ListView
        Me.ColumnHeader47 = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader48 = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.colDriversNumberOfInfringements = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip
        Me.btnRefresh = New System.Windows.Forms.ToolStripMenuItem
        Me.btnSettings = New System.Windows.Forms.ToolStripMenuItem
        Me.btnReportsDB = New System.Windows.Forms.ToolStripMenuItem
        Me.btnLegislation = New System.Windows.Forms.ToolStripMenuItem
        Me.btnCompanies = New System.Windows.Forms.ToolStripMenuItem
        Me.btnProtocol = New System.Windows.Forms.ToolStripMenuItem
        Me.btnProtocols = New System.Windows.Forms.ToolStripMenuItem
        Me.cmbWizardType = New System.Windows.Forms.ToolStripComboBox
        Me.btnPrevious = New System.Windows.Forms.ToolStripMenuItem
        Me.btnNext = New System.Windows.Forms.ToolStripMenuItem
        Me.btnCreateReports = New System.Windows.Forms.ToolStripMenuItem
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip
        Me.ToolStripStatusLabel1 = New System.Windows.Forms.ToolStripStatusLabel
        Me.ToolStripProgressBar1 = New System.Windows.Forms.ToolStripProgressBar
        Me.tmrStatus = New System.Windows.Forms.Timer(Me.components)
        Me.dsEvaluatedBy = New System.Data.DataSet
        Me.EvaluatedBy = New System.Data.DataTable
        Me.DataColumn1 = New System.Data.DataColumn
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.lblVersion = New System.Windows.Forms.Label
        Me.chkShowHelp = New System.Windows.Forms.CheckBox
        Me.ChartGraph1 = New Infringements.ChartGraph
        Me.ShiftGraph1 = New Infringements.ShiftGraph
        Me.tabWizard.SuspendLayout()
        Me.tabQuickEvaluation.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        CType(Me.udImmediateSpeedQuick, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.udImmediateSpeedTimeQuick, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MenuStrip8.SuspendLayout()
        CType(Me.PictureBox10, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabReports.SuspendLayout()
        Me.gpbDetailSpeed.SuspendLayout()
        Me.gpbSpeed.SuspendLayout()
        CType(Me.udMinimumOverspeed, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.udImmediateSpeed, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.udImmediateSpeedTime, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox9, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MenuStrip2.SuspendLayout()
        Me.tabSites.SuspendLayout()
        CType(Me.PictureBox11, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MenuStrip3.SuspendLayout()
        Me.tabDrivers.SuspendLayout()
        Me.gpbPeriod.SuspendLayout()
        CType(Me.udPeriodYear, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.udPeriodMonth, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.udPeriodLastDays, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox14, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MenuStrip4.SuspendLayout()
        Me.tabVehicles.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        CType(Me.udPeriodYearVehicles, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.udPeriodMonthVehicles, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.udPeriodLastDaysVehicles, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox15, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MenuStrip5.SuspendLayout()
        Me.tabInfringements.SuspendLayout()
        CType(Me.PictureBox13, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MenuStrip6.SuspendLayout()
        Me.tabEvents.SuspendLayout()
        CType(Me.PictureBox12, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MenuStrip7.SuspendLayout()
        Me.tabEvaluation.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.udChart, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gpbShifts.SuspendLayout()
        Me.tabActivitiesShifts.SuspendLayout()
        Me.tabShifts.SuspendLayout()
        CType(Me.udShift, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabShiftsTotal.SuspendLayout()
        Me.tabActivities.SuspendLayout()
        Me.tabKmCheck.SuspendLayout()
        Me.tabFreeDays.SuspendLayout()
        Me.tabSpeedChart.SuspendLayout()
        CType(Me.udChartSpeedSize, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.panelChartSpeed.SuspendLayout()
        Me.gpbHighlightInfringements.SuspendLayout()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gpbDrivers.SuspendLayout()
        Me.MenuStrip1.SuspendLayout()
        Me.StatusStrip1.SuspendLayout()
        CType(Me.dsEvaluatedBy, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.EvaluatedBy, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'tabWizard
        '
        Me.tabWizard.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tabWizard.Controls.Add(Me.tabQuickEvaluation)
        Me.tabWizard.Controls.Add(Me.tabReports)
        Me.tabWizard.Controls.Add(Me.tabSites)
        Me.tabWizard.Controls.Add(Me.tabDrivers)
        Me.tabWizard.Controls.Add(Me.tabVehicles)
        Me.tabWizard.Controls.Add(Me.tabInfringements)
        Me.tabWizard.Controls.Add(Me.tabEvents)
        Me.tabWizard.Controls.Add(Me.tabEvaluation)
        Me.tabWizard.Location = New System.Drawing.Point(4, 72)
        Me.tabWizard.Name = "tabWizard"
        Me.tabWizard.SelectedIndex = 0
        Me.tabWizard.Size = New System.Drawing.Size(1053, 576)
        Me.tabWizard.TabIndex = 3
        '
        'tabQuickEvaluation
        '
        Me.tabQuickEvaluation.Controls.Add(Me.chkPassengers)
        Me.tabQuickEvaluation.Controls.Add(Me.Label13)
        Me.tabQuickEvaluation.Controls.Add(Me.cmbCompaniesQuick)
        Me.tabQuickEvaluation.Controls.Add(Me.GroupBox3)
        Me.tabQuickEvaluation.Controls.Add(Me.MenuStrip8)
        Me.tabQuickEvaluation.Controls.Add(Me.PictureBox10)
        Me.tabQuickEvaluation.Controls.Add(Me.btnWizard)
        Me.tabQuickEvaluation.Controls.Add(Me.chkDefaultSettings)
        Me.tabQuickEvaluation.Controls.Add(Me.Label6)
        Me.tabQuickEvaluation.Controls.Add(Me.cmbEvaluatedByQuick)
        Me.tabQuickEvaluation.Controls.Add(Me.btnCreateReportsQuick)
        Me.tabQuickEvaluation.Controls.Add(Me.lstVehiclesQuick)
        Me.tabQuickEvaluation.Controls.Add(Me.lstDriversQuick)
        Me.tabQuickEvaluation.Controls.Add(Me.Label7)
        Me.tabQuickEvaluation.Controls.Add(Me.Label8)
        Me.tabQuickEvaluation.Controls.Add(Me.Label9)
        Me.tabQuickEvaluation.Controls.Add(Me.cmbAssignDriversCompaniesQuick)
        Me.tabQuickEvaluation.Location = New System.Drawing.Point(4, 22)
        Me.tabQuickEvaluation.Name = "tabQuickEvaluation"
        Me.tabQuickEvaluation.Padding = New System.Windows.Forms.Padding(3)
        Me.tabQuickEvaluation.Size = New System.Drawing.Size(1045, 550)
        Me.tabQuickEvaluation.TabIndex = 8
        Me.tabQuickEvaluation.Text = "Quick Evaluation"
        Me.tabQuickEvaluation.UseVisualStyleBackColor = True
        '
        'chkPassengers
        '
        Me.chkPassengers.AutoSize = True
        Me.chkPassengers.Location = New System.Drawing.Point(16, 346)
        Me.chkPassengers.Margin = New System.Windows.Forms.Padding(2)
        Me.chkPassengers.Name = "chkPassengers"
        Me.chkPassengers.Size = New System.Drawing.Size(173, 17)
        Me.chkPassengers.TabIndex = 61
        Me.chkPassengers.Text = "Assign passengers (infotec)"
        Me.chkPassengers.UseVisualStyleBackColor = True
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(14, 48)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(32, 13)
        Me.Label13.TabIndex = 60
        Me.Label13.Text = "Site:"
        '
        'cmbCompaniesQuick
        '
        Me.cmbCompaniesQuick.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cmbCompaniesQuick.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbCompaniesQuick.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbCompaniesQuick.FormattingEnabled = True
        Me.cmbCompaniesQuick.Location = New System.Drawing.Point(86, 45)
        Me.cmbCompaniesQuick.Name = "cmbCompaniesQuick"
        Me.cmbCompaniesQuick.Size = New System.Drawing.Size(128, 21)
        Me.cmbCompaniesQuick.Sorted = True
        Me.cmbCompaniesQuick.TabIndex = 59
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.chkImmediateSpeedQuick)
        Me.GroupBox3.Controls.Add(Me.optImmediateSpeedHoursQuick)
        Me.GroupBox3.Controls.Add(Me.udImmediateSpeedQuick)
        Me.GroupBox3.Controls.Add(Me.optImmediateSpeedMinutesQuick)
        Me.GroupBox3.Controls.Add(Me.Label10)
        Me.GroupBox3.Controls.Add(Me.udImmediateSpeedTimeQuick)
        Me.GroupBox3.Location = New System.Drawing.Point(427, 91)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(561, 69)
        Me.GroupBox3.TabIndex = 58
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Sudden slowdown"
        '
        'chkImmediateSpeedQuick
        '
        Me.chkImmediateSpeedQuick.AutoSize = True
        Me.chkImmediateSpeedQuick.Location = New System.Drawing.Point(6, 19)
        Me.chkImmediateSpeedQuick.Name = "chkImmediateSpeedQuick"
        Me.chkImmediateSpeedQuick.Size = New System.Drawing.Size(228, 17)
        Me.chkImmediateSpeedQuick.TabIndex = 10
        Me.chkImmediateSpeedQuick.Text = "Sudden speed drop is a serious infringement"
        Me.chkImmediateSpeedQuick.UseVisualStyleBackColor = True
        '
        'optImmediateSpeedHoursQuick
        '
        Me.optImmediateSpeedHoursQuick.AutoSize = True
        Me.optImmediateSpeedHoursQuick.Location = New System.Drawing.Point(466, 42)
        Me.optImmediateSpeedHoursQuick.Name = "optImmediateSpeedHoursQuick"
        Me.optImmediateSpeedHoursQuick.Size = New System.Drawing.Size(53, 17)
        Me.optImmediateSpeedHoursQuick.TabIndex = 15
        Me.optImmediateSpeedHoursQuick.TabStop = True
        Me.optImmediateSpeedHoursQuick.Text = "Hours"
        Me.optImmediateSpeedHoursQuick.UseVisualStyleBackColor = True
        '
        'udImmediateSpeedQuick
        '
        Me.udImmediateSpeedQuick.Location = New System.Drawing.Point(241, 19)
        Me.udImmediateSpeedQuick.Maximum = New Decimal(New Integer() {200, 0, 0, 0})
        Me.udImmediateSpeedQuick.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.udImmediateSpeedQuick.Name = "udImmediateSpeedQuick"
        Me.udImmediateSpeedQuick.Size = New System.Drawing.Size(47, 20)
        Me.udImmediateSpeedQuick.TabIndex = 11
        Me.udImmediateSpeedQuick.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'optImmediateSpeedMinutesQuick
        '
        Me.optImmediateSpeedMinutesQuick.AutoSize = True
        Me.optImmediateSpeedMinutesQuick.Location = New System.Drawing.Point(466, 19)
        Me.optImmediateSpeedMinutesQuick.Name = "optImmediateSpeedMinutesQuick"
        Me.optImmediateSpeedMinutesQuick.Size = New System.Drawing.Size(50, 17)
        Me.optImmediateSpeedMinutesQuick.TabIndex = 14
        Me.optImmediateSpeedMinutesQuick.TabStop = True
        Me.optImmediateSpeedMinutesQuick.Text = "Mins"
        Me.optImmediateSpeedMinutesQuick.UseVisualStyleBackColor = True
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(294, 20)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(103, 13)
        Me.Label10.TabIndex = 12
        Me.Label10.Text = "...  and longer than:"
        '
        'udImmediateSpeedTimeQuick
        '
        Me.udImmediateSpeedTimeQuick.Location = New System.Drawing.Point(404, 19)
        Me.udImmediateSpeedTimeQuick.Name = "udImmediateSpeedTimeQuick"
        Me.udImmediateSpeedTimeQuick.Size = New System.Drawing.Size(55, 20)
        Me.udImmediateSpeedTimeQuick.TabIndex = 13
        '
        'MenuStrip8
        '
        Me.MenuStrip8.AutoSize = False
        Me.MenuStrip8.BackgroundImage = CType(resources.GetObject("MenuStrip8.BackgroundImage"), System.Drawing.Image)
        Me.MenuStrip8.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.MenuStrip8.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnQuickEvaluationSelectAll, Me.btnQuickEvaluationSelectNone})
        Me.MenuStrip8.LayoutStyle = System.Windows.Forms.ToolStripLayoutStyle.HorizontalStackWithOverflow
        Me.MenuStrip8.Location = New System.Drawing.Point(3, 3)
        Me.MenuStrip8.Name = "MenuStrip8"
        Me.MenuStrip8.Size = New System.Drawing.Size(1039, 30)
        Me.MenuStrip8.TabIndex = 57
        Me.MenuStrip8.Text = "MenuStrip8"
        '
        'btnQuickEvaluationSelectAll
        '
        Me.btnQuickEvaluationSelectAll.Image = CType(resources.GetObject("btnQuickEvaluationSelectAll.Image"), System.Drawing.Image)
        Me.btnQuickEvaluationSelectAll.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnQuickEvaluationSelectAll.Name = "btnQuickEvaluationSelectAll"
        Me.btnQuickEvaluationSelectAll.Size = New System.Drawing.Size(112, 26)
        Me.btnQuickEvaluationSelectAll.Text = "Select All"
        '
        'btnQuickEvaluationSelectNone
        '
        Me.btnQuickEvaluationSelectNone.Image = My.Resources.Resources.FillUp
        Me.btnQuickEvaluationSelectNone.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnQuickEvaluationSelectNone.Name = "btnQuickEvaluationSelectNone"
        Me.btnQuickEvaluationSelectNone.Size = New System.Drawing.Size(119, 26)
        Me.btnQuickEvaluationSelectNone.Text = "Select None"
        '
        'PictureBox10
        '
        Me.PictureBox10.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PictureBox10.Image = CType(resources.GetObject("PictureBox10.Image"), System.Drawing.Image)
        Me.PictureBox10.Location = New System.Drawing.Point(427, 166)
        Me.PictureBox10.Name = "PictureBox10"
        Me.PictureBox10.Size = New System.Drawing.Size(612, 378)
        Me.PictureBox10.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.PictureBox10.TabIndex = 56
        Me.PictureBox10.TabStop = False
        '
        'btnWizard
        '
        Me.btnWizard.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnWizard.Location = New System.Drawing.Point(17, 521)
        Me.btnWizard.Name = "btnWizard"
        Me.btnWizard.Size = New System.Drawing.Size(212, 23)
        Me.btnWizard.TabIndex = 55
        Me.btnWizard.Text = "Switch to Wizard"
        Me.btnWizard.UseVisualStyleBackColor = True
        '
        'chkDefaultSettings
        '
        Me.chkDefaultSettings.Checked = True
        Me.chkDefaultSettings.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkDefaultSettings.Location = New System.Drawing.Point(17, 304)
        Me.chkDefaultSettings.Name = "chkDefaultSettings"
        Me.chkDefaultSettings.Size = New System.Drawing.Size(404, 44)
        Me.chkDefaultSettings.TabIndex = 5
        Me.chkDefaultSettings.Text = "THE APPLICATION SHALL BE CONFIGURED WITH THE RECOMMENDED SETTINGS. A DETAILED CPC " & _
            "REPORT SHALL BE GENERATED"
        Me.chkDefaultSettings.UseVisualStyleBackColor = True
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(221, 280)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(56, 13)
        Me.Label6.TabIndex = 53
        Me.Label6.Text = "User Site:"
        '
        'cmbEvaluatedByQuick
        '
        Me.cmbEvaluatedByQuick.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cmbEvaluatedByQuick.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbEvaluatedByQuick.FormattingEnabled = True
        Me.cmbEvaluatedByQuick.Location = New System.Drawing.Point(293, 277)
        Me.cmbEvaluatedByQuick.Name = "cmbEvaluatedByQuick"
        Me.cmbEvaluatedByQuick.Size = New System.Drawing.Size(128, 21)
        Me.cmbEvaluatedByQuick.Sorted = True
        Me.cmbEvaluatedByQuick.TabIndex = 1
        '
        'btnCreateReportsQuick
        '
        Me.btnCreateReportsQuick.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.btnCreateReportsQuick.Location = New System.Drawing.Point(16, 371)
        Me.btnCreateReportsQuick.Name = "btnCreateReportsQuick"
        Me.btnCreateReportsQuick.Size = New System.Drawing.Size(404, 33)
        Me.btnCreateReportsQuick.TabIndex = 2
        Me.btnCreateReportsQuick.Text = "CREATE REPORTS"
        Me.btnCreateReportsQuick.UseVisualStyleBackColor = True
        '
        'lstVehiclesQuick
        '
        Me.lstVehiclesQuick.CheckBoxes = True
        Me.lstVehiclesQuick.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader49})
        Me.lstVehiclesQuick.FullRowSelect = True
        Me.lstVehiclesQuick.GridLines = True
        Me.lstVehiclesQuick.Location = New System.Drawing.Point(224, 107)
        Me.lstVehiclesQuick.Name = "lstVehiclesQuick"
        Me.lstVehiclesQuick.Size = New System.Drawing.Size(197, 161)
        Me.lstVehiclesQuick.TabIndex = 4
        Me.lstVehiclesQuick.UseCompatibleStateImageBehavior = False
        Me.lstVehiclesQuick.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader49
        '
        Me.ColumnHeader49.Text = "Vehicle Alias"
        Me.ColumnHeader49.Width = 163
        '
        'lstDriversQuick
        '
        Me.lstDriversQuick.CheckBoxes = True
        Me.lstDriversQuick.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader50})
        Me.lstDriversQuick.FullRowSelect = True
        Me.lstDriversQuick.GridLines = True
        Me.lstDriversQuick.Location = New System.Drawing.Point(17, 107)
        Me.lstDriversQuick.Name = "lstDriversQuick"
        Me.lstDriversQuick.Size = New System.Drawing.Size(197, 161)
        Me.lstDriversQuick.TabIndex = 3
        Me.lstDriversQuick.UseCompatibleStateImageBehavior = False
        Me.lstDriversQuick.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader50
        '
        Me.ColumnHeader50.Text = "Driver"
        Me.ColumnHeader50.Width = 163
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(221, 91)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(41, 13)
        Me.Label7.TabIndex = 48
        Me.Label7.Text = "Vehicles"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(14, 91)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(36, 13)
        Me.Label8.TabIndex = 47
        Me.Label8.Text = "Drivers"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(14, 280)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(65, 13)
        Me.Label9.TabIndex = 46
        Me.Label9.Text = "Assign Site:"
        '
        'cmbAssignDriversCompaniesQuick
        '
        Me.cmbAssignDriversCompaniesQuick.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cmbAssignDriversCompaniesQuick.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbAssignDriversCompaniesQuick.FormattingEnabled = True
        Me.cmbAssignDriversCompaniesQuick.Location = New System.Drawing.Point(86, 277)
        Me.cmbAssignDriversCompaniesQuick.Name = "cmbAssignDriversCompaniesQuick"
        Me.cmbAssignDriversCompaniesQuick.Size = New System.Drawing.Size(128, 21)
        Me.cmbAssignDriversCompaniesQuick.Sorted = True
        Me.cmbAssignDriversCompaniesQuick.TabIndex = 0
        '
        'tabReports
        '
        Me.tabReports.Controls.Add(Me.gpbDetailSpeed)
        Me.tabReports.Controls.Add(Me.gpbSpeed)
        Me.tabReports.Controls.Add(Me.PictureBox9)
        Me.tabReports.Controls.Add(Me.chkReportsAdditionalLanguage)
        Me.tabReports.Controls.Add(Me.cmbReportsAdditionalLanguage)
        Me.tabReports.Controls.Add(Me.Label1)
        Me.tabReports.Controls.Add(Me.cmbEvaluatedBy)
        Me.tabReports.Controls.Add(Me.MenuStrip2)
        Me.tabReports.Controls.Add(Me.lstReports)
        Me.tabReports.Location = New System.Drawing.Point(4, 22)
        Me.tabReports.Name = "tabReports"
        Me.tabReports.Padding = New System.Windows.Forms.Padding(3)
        Me.tabReports.Size = New System.Drawing.Size(1045, 550)
        Me.tabReports.TabIndex = 4
        Me.tabReports.Text = "Reports"
        Me.tabReports.UseVisualStyleBackColor = True
        '
        'gpbDetailSpeed
        '
        Me.gpbDetailSpeed.Controls.Add(Me.Label14)
        Me.gpbDetailSpeed.Controls.Add(Me.dtpDetailSpeedTo)
        Me.gpbDetailSpeed.Controls.Add(Me.Label12)
        Me.gpbDetailSpeed.Controls.Add(Me.dtpDetailSpeedFrom)
        Me.gpbDetailSpeed.Controls.Add(Me.Label11)
        Me.gpbDetailSpeed.Location = New System.Drawing.Point(334, 173)
        Me.gpbDetailSpeed.Name = "gpbDetailSpeed"
        Me.gpbDetailSpeed.Size = New System.Drawing.Size(595, 42)
        Me.gpbDetailSpeed.TabIndex = 17
        Me.gpbDetailSpeed.TabStop = False
        Me.gpbDetailSpeed.Text = "Speed Profile"
        Me.gpbDetailSpeed.Visible = False
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.ForeColor = System.Drawing.Color.Red
        Me.Label14.Location = New System.Drawing.Point(383, 20)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(181, 13)
        Me.Label14.TabIndex = 4
        Me.Label14.Text = "This report excludes vehicles tests."
        '
        'dtpDetailSpeedTo
        '
        Me.dtpDetailSpeedTo.CustomFormat = "dd/MM/yyyy"
        Me.dtpDetailSpeedTo.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpDetailSpeedTo.Location = New System.Drawing.Point(228, 16)
        Me.dtpDetailSpeedTo.Name = "dtpDetailSpeedTo"
        Me.dtpDetailSpeedTo.Size = New System.Drawing.Size(149, 20)
        Me.dtpDetailSpeedTo.TabIndex = 3
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(201, 20)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(21, 13)
        Me.Label12.TabIndex = 2
        Me.Label12.Text = "To:"
        '
        'dtpDetailSpeedFrom
        '
        Me.dtpDetailSpeedFrom.CustomFormat = "dd/MM/yyyy"
        Me.dtpDetailSpeedFrom.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpDetailSpeedFrom.Location = New System.Drawing.Point(34, 16)
        Me.dtpDetailSpeedFrom.Name = "dtpDetailSpeedFrom"
        Me.dtpDetailSpeedFrom.Size = New System.Drawing.Size(149, 20)
        Me.dtpDetailSpeedFrom.TabIndex = 1
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(7, 20)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(21, 13)
        Me.Label11.TabIndex = 0
        Me.Label11.Text = "Te:"
        '
        'gpbSpeed
        '
        Me.gpbSpeed.Controls.Add(Me.Label16)
        Me.gpbSpeed.Controls.Add(Me.udMinimumOverspeed)
        Me.gpbSpeed.Controls.Add(Me.Label15)
        Me.gpbSpeed.Controls.Add(Me.chkImmediateSpeed)
        Me.gpbSpeed.Controls.Add(Me.optImmediateSpeedHours)
        Me.gpbSpeed.Controls.Add(Me.udImmediateSpeed)
        Me.gpbSpeed.Controls.Add(Me.optImmediateSpeedMinutes)
        Me.gpbSpeed.Controls.Add(Me.Label5)
        Me.gpbSpeed.Controls.Add(Me.udImmediateSpeedTime)
        Me.gpbSpeed.Location = New System.Drawing.Point(334, 90)
        Me.gpbSpeed.Name = "gpbSpeed"
        Me.gpbSpeed.Size = New System.Drawing.Size(595, 77)
        Me.gpbSpeed.TabIndex = 16
        Me.gpbSpeed.TabStop = False
        Me.gpbSpeed.Text = "Speed"
        Me.gpbSpeed.Visible = False
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(249, 48)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(32, 13)
        Me.Label16.TabIndex = 18
        Me.Label16.Text = "km/h"
        '
        'udMinimumOverspeed
        '
        Me.udMinimumOverspeed.Location = New System.Drawing.Point(198, 46)
        Me.udMinimumOverspeed.Maximum = New Decimal(New Integer() {5, 0, 0, 0})
        Me.udMinimumOverspeed.Name = "udMinimumOverspeed"
        Me.udMinimumOverspeed.Size = New System.Drawing.Size(45, 20)
        Me.udMinimumOverspeed.TabIndex = 17
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(6, 48)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(185, 13)
        Me.Label15.TabIndex = 16
        Me.Label15.Text = "Infringement Minimum Overspeed:"
        '
        'chkImmediateSpeed
        '
        Me.chkImmediateSpeed.AutoSize = True
        Me.chkImmediateSpeed.Location = New System.Drawing.Point(6, 19)
        Me.chkImmediateSpeed.Name = "chkImmediateSpeed"
        Me.chkImmediateSpeed.Size = New System.Drawing.Size(228, 17)
        Me.chkImmediateSpeed.TabIndex = 10
        Me.chkImmediateSpeed.Text = "Sudden speed drop is a serious infringement"
        Me.chkImmediateSpeed.UseVisualStyleBackColor = True
        '
        'optImmediateSpeedHours
        '
        Me.optImmediateSpeedHours.AutoSize = True
        Me.optImmediateSpeedHours.Location = New System.Drawing.Point(522, 19)
        Me.optImmediateSpeedHours.Name = "optImmediateSpeedHours"
        Me.optImmediateSpeedHours.Size = New System.Drawing.Size(53, 17)
        Me.optImmediateSpeedHours.TabIndex = 15
        Me.optImmediateSpeedHours.TabStop = True
        Me.optImmediateSpeedHours.Text = "Hours"
        Me.optImmediateSpeedHours.UseVisualStyleBackColor = True
        '
        'udImmediateSpeed
        '
        Me.udImmediateSpeed.Location = New System.Drawing.Point(241, 19)
        Me.udImmediateSpeed.Maximum = New Decimal(New Integer() {200, 0, 0, 0})
        Me.udImmediateSpeed.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.udImmediateSpeed.Name = "udImmediateSpeed"
        Me.udImmediateSpeed.Size = New System.Drawing.Size(47, 20)
        Me.udImmediateSpeed.TabIndex = 11
        Me.udImmediateSpeed.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'optImmediateSpeedMinutes
        '
        Me.optImmediateSpeedMinutes.AutoSize = True
        Me.optImmediateSpeedMinutes.Location = New System.Drawing.Point(466, 19)
        Me.optImmediateSpeedMinutes.Name = "optImmediateSpeedMinutes"
        Me.optImmediateSpeedMinutes.Size = New System.Drawing.Size(50, 17)
        Me.optImmediateSpeedMinutes.TabIndex = 14
        Me.optImmediateSpeedMinutes.TabStop = True
        Me.optImmediateSpeedMinutes.Text = "Mins"
        Me.optImmediateSpeedMinutes.UseVisualStyleBackColor = True
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(294, 20)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(103, 13)
        Me.Label5.TabIndex = 12
        Me.Label5.Text = "...  and longer than:"
        '
        'udImmediateSpeedTime
        '
        Me.udImmediateSpeedTime.Location = New System.Drawing.Point(404, 19)
        Me.udImmediateSpeedTime.Name = "udImmediateSpeedTime"
        Me.udImmediateSpeedTime.Size = New System.Drawing.Size(55, 20)
        Me.udImmediateSpeedTime.TabIndex = 13
        '
        'PictureBox9
        '
        Me.PictureBox9.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PictureBox9.Image = CType(resources.GetObject("PictureBox9.Image"), System.Drawing.Image)
        Me.PictureBox9.Location = New System.Drawing.Point(334, 221)
        Me.PictureBox9.Name = "PictureBox9"
        Me.PictureBox9.Size = New System.Drawing.Size(654, 292)
        Me.PictureBox9.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.PictureBox9.TabIndex = 9
        Me.PictureBox9.TabStop = False
        '
        'chkReportsAdditionalLanguage
        '
        Me.chkReportsAdditionalLanguage.AutoSize = True
        Me.chkReportsAdditionalLanguage.Location = New System.Drawing.Point(331, 65)
        Me.chkReportsAdditionalLanguage.Name = "chkReportsAdditionalLanguage"
        Me.chkReportsAdditionalLanguage.Size = New System.Drawing.Size(162, 17)
        Me.chkReportsAdditionalLanguage.TabIndex = 8
        Me.chkReportsAdditionalLanguage.Text = "Use an additional language:"
        Me.chkReportsAdditionalLanguage.UseVisualStyleBackColor = True
        '
        'cmbReportsAdditionalLanguage
        '
        Me.cmbReportsAdditionalLanguage.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbReportsAdditionalLanguage.Enabled = False
        Me.cmbReportsAdditionalLanguage.FormattingEnabled = True
        Me.cmbReportsAdditionalLanguage.Location = New System.Drawing.Point(521, 63)
        Me.cmbReportsAdditionalLanguage.Name = "cmbReportsAdditionalLanguage"
        Me.cmbReportsAdditionalLanguage.Size = New System.Drawing.Size(131, 21)
        Me.cmbReportsAdditionalLanguage.TabIndex = 7
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(331, 39)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(56, 13)
        Me.Label1.TabIndex = 4
        Me.Label1.Text = "User Site:"
        '
        'cmbEvaluatedBy
        '
        Me.cmbEvaluatedBy.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cmbEvaluatedBy.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbEvaluatedBy.FormattingEnabled = True
        Me.cmbEvaluatedBy.Location = New System.Drawing.Point(521, 36)
        Me.cmbEvaluatedBy.Name = "cmbEvaluatedBy"
        Me.cmbEvaluatedBy.Size = New System.Drawing.Size(131, 21)
        Me.cmbEvaluatedBy.Sorted = True
        Me.cmbEvaluatedBy.TabIndex = 3
        '
        'MenuStrip2
        '
        Me.MenuStrip2.AutoSize = False
        Me.MenuStrip2.BackgroundImage = CType(resources.GetObject("MenuStrip2.BackgroundImage"), System.Drawing.Image)
        Me.MenuStrip2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.MenuStrip2.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnReportsSelectAll, Me.btnReportsSelectNone, Me.cmbReportsType})
        Me.MenuStrip2.LayoutStyle = System.Windows.Forms.ToolStripLayoutStyle.HorizontalStackWithOverflow
        Me.MenuStrip2.Location = New System.Drawing.Point(3, 3)
        Me.MenuStrip2.Name = "MenuStrip2"
        Me.MenuStrip2.Size = New System.Drawing.Size(1039, 30)
        Me.MenuStrip2.TabIndex = 2
        Me.MenuStrip2.Text = "MenuStrip2"
        '
        'btnReportsSelectAll
        '
        Me.btnReportsSelectAll.Image = CType(resources.GetObject("btnReportsSelectAll.Image"), System.Drawing.Image)
        Me.btnReportsSelectAll.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnReportsSelectAll.Name = "btnReportsSelectAll"
        Me.btnReportsSelectAll.Size = New System.Drawing.Size(112, 26)
        Me.btnReportsSelectAll.Text = "Select All"
        '
        'btnReportsSelectNone
        '
        Me.btnReportsSelectNone.Image = My.Resources.Resources.FillUp
        Me.btnReportsSelectNone.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnReportsSelectNone.Name = "btnReportsSelectNone"
        Me.btnReportsSelectNone.Size = New System.Drawing.Size(119, 26)
        Me.btnReportsSelectNone.Text = "Select None"
        '
        'cmbReportsType
        '
        Me.cmbReportsType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbReportsType.Items.AddRange(New Object() {"CPC", "NON_CPC", "UNKNOWN"})
        Me.cmbReportsType.Name = "cmbReportsType"
        Me.cmbReportsType.Size = New System.Drawing.Size(121, 26)
        '
        'lstReports
        '
        Me.lstReports.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lstReports.CheckBoxes = True
        Me.lstReports.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1})
        Me.lstReports.FullRowSelect = True
        Me.lstReports.GridLines = True
        ListViewGroup1.Header = "Speed"
        ListViewGroup1.Name = "Speed"
        ListViewGroup2.Header = "Detail"
        ListViewGroup2.Name = "Detail"
        ListViewGroup3.Header = "ExtraDetail"
        ListViewGroup3.Name = "ExtraDetail"
        Me.lstReports.Groups.AddRange(New System.Windows.Forms.ListViewGroup() {ListViewGroup1, ListViewGroup2, ListViewGroup3})
        Me.lstReports.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.None
        ListViewItem1.Group = ListViewGroup1
        ListViewItem1.StateImageIndex = 0
        ListViewItem1.Tag = "SpeedProfile"
        ListViewItem1.ToolTipText = "Options available in Detailed Speed mode"
        ListViewItem17.Group = ListViewGroup1
        ListViewItem17.StateImageIndex = 0
        ListViewItem17.Tag = "RSpeeding"
        ListViewItem17.ToolTipText = "Options available in Detailed Speed mode"
        ListViewItem23.Group = ListViewGroup2
        ListViewItem23.StateImageIndex = 0
        ListViewItem23.Tag = "RInfringements"
        ListViewItem23.ToolTipText = "User defined infringements, detail according to driver defined parameters."
        ListViewItem29.Group = ListViewGroup2
        ListViewItem29.StateImageIndex = 0
        ListViewItem29.Tag = "RDrivingActivity"
        ListViewItem29.ToolTipText = "Legislation infringements. Count and detail according to the legislation"
        ListViewItem30.Group = ListViewGroup2
        ListViewItem30.StateImageIndex = 0
        ListViewItem30.Tag = "RDailyActivities"
        ListViewItem30.ToolTipText = "Includes time spent doing all activities (and subactivities) for every work peri" & _
            "od"
        ListViewItem31.Group = ListViewGroup2
        ListViewItem31.StateImageIndex = 0
        ListViewItem31.Tag = "RDetail"
        ListViewItem31.ToolTipText = "Details of all activities"
        ListViewItem32.Group = ListViewGroup2
        ListViewItem32.StateImageIndex = 0
        ListViewItem32.Tag = "RDailyDrivers"
        ListViewItem32.ToolTipText = "This report reflects everything done by a driver every day and the performance f" & _
            "or infringement and total activity. It also includes the daily rest."
        ListViewItem33.Group = ListViewGroup2
        ListViewItem33.StateImageIndex = 0
        ListViewItem33.Tag = "RYearly"
        ListViewItem33.ToolTipText = "Total hours for all activities by month and driver. Useful overview for the year" & _
            "."
        ListViewItem34.Group = ListViewGroup2
        ListViewItem34.StateImageIndex = 0
        ListViewItem34.Tag = "RVehicles"
        ListViewItem34.ToolTipText = "Allows principals to know which driver has driven which vehicle at any given poi" & _
            "nt in the day."
        ListViewItem2.Group = ListViewGroup2
        ListViewItem2.StateImageIndex = 0
        ListViewItem2.Tag = "RVehicleData"
        ListViewItem2.ToolTipText = "Vehicle Information for each vehicle reported"
        ListViewItem4.Group = ListViewGroup2
        ListViewItem4.StateImageIndex = 0
        ListViewItem4.Tag = "RSpeedGraph"
        ListViewItem4.ToolTipText = "Includes graphs for park movement as well as speed and work profile. Graphs pres" & _
            "ent patterns of work and are sub-divided by vehicle."
        ListViewItem5.Group = ListViewGroup2
        ListViewItem5.StateImageIndex = 0
        ListViewItem5.Tag = "RGraph"
        ListViewItem5.ToolTipText = "A graph for every drivers activity per day."
        ListViewItem6.Group = ListViewGroup2
        ListViewItem6.StateImageIndex = 0
        ListViewItem6.Tag = "RYearlyActivities"
        ListViewItem6.ToolTipText = "Complete information about every activity performed in the year."
        ListViewItem7.Group = ListViewGroup2
        ListViewItem7.StateImageIndex = 0
        ListViewItem7.Tag = "RFreeDays"
        ListViewItem8.Group = ListViewGroup3
        ListViewItem8.StateImageIndex = 0
        ListViewItem8.Tag = "RKmCheck"
        ListViewItem8.ToolTipText = "Check distance travelled with vehicle movement along with GPS information."
        ListViewItem9.Group = ListViewGroup3
        ListViewItem9.StateImageIndex = 0
        ListViewItem9.Tag = "RImmobilization"
        ListViewItem9.ToolTipText = "Provides driver information and/or vehicle information about vehicles affected."
        ListViewItem10.Group = ListViewGroup3
        ListViewItem10.StateImageIndex = 0
        ListViewItem10.Tag = "RGPS"
        ListViewItem10.ToolTipText = "Allows identification of movements to " & Global.Microsoft.VisualBasic.ChrW(34) & "unlabeled" & Global.Microsoft.VisualBasic.ChrW(34) & " locations for identification and labeling" & _
            "."
        ListViewItem12.Group = ListViewGroup3
        ListViewItem12.StateImageIndex = 0
        ListViewItem12.Tag = "RGpsLiteral"
        ListViewItem13.Group = ListViewGroup3
        ListViewItem13.StateImageIndex = 0
        ListViewItem13.Tag = "RBigReports"
        Me.lstReports.Items.AddRange(New System.Windows.Forms.ListViewItem() {ListViewItem1, ListViewItem17, ListViewItem23, ListViewItem29, ListViewItem30, ListViewItem31, ListViewItem32, ListViewItem33, ListViewItem34, ListViewItem2, ListViewItem4, ListViewItem5, ListViewItem6, ListViewItem7, ListViewItem8, ListViewItem9, ListViewItem10, ListViewItem12, ListViewItem13})
        Me.lstReports.Location = New System.Drawing.Point(6, 36)
        Me.lstReports.Name = "lstReports"
        Me.lstReports.ShowItemToolTips = True
        Me.lstReports.Size = New System.Drawing.Size(319, 477)
        Me.lstReports.TabIndex = 1
        Me.lstReports.UseCompatibleStateImageBehavior = False
        Me.lstReports.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Text = "Reports"
        Me.ColumnHeader1.Width = 263
        '
        'tabSites
        '
        Me.tabSites.Controls.Add(Me.PictureBox11)
        Me.tabSites.Controls.Add(Me.MenuStrip3)
        Me.tabSites.Controls.Add(Me.lblSitesFind)
        Me.tabSites.Controls.Add(Me.txtSitesFind)
        Me.tabSites.Controls.Add(Me.lstSites)
        Me.tabSites.Location = New System.Drawing.Point(4, 22)
        Me.tabSites.Name = "tabSites"
        Me.tabSites.Padding = New System.Windows.Forms.Padding(3)
        Me.tabSites.Size = New System.Drawing.Size(1045, 550)
        Me.tabSites.TabIndex = 0
        Me.tabSites.Text = "Companies"
        Me.tabSites.UseVisualStyleBackColor = True
        '
        'PictureBox11
        '
        Me.PictureBox11.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PictureBox11.Image = CType(resources.GetObject("PictureBox11.Image"), System.Drawing.Image)
        Me.PictureBox11.Location = New System.Drawing.Point(297, 62)
        Me.PictureBox11.Name = "PictureBox11"
        Me.PictureBox11.Size = New System.Drawing.Size(691, 451)
        Me.PictureBox11.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.PictureBox11.TabIndex = 12
        Me.PictureBox11.TabStop = False
        '
        'MenuStrip3
        '
        Me.MenuStrip3.AutoSize = False
        Me.MenuStrip3.BackgroundImage = CType(resources.GetObject("MenuStrip3.BackgroundImage"), System.Drawing.Image)
        Me.MenuStrip3.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.MenuStrip3.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnSitesSelectAll, Me.btnSitesSelectNone, Me.btnSitesDB})
        Me.MenuStrip3.LayoutStyle = System.Windows.Forms.ToolStripLayoutStyle.HorizontalStackWithOverflow
        Me.MenuStrip3.Location = New System.Drawing.Point(3, 3)
        Me.MenuStrip3.Name = "MenuStrip3"
        Me.MenuStrip3.Size = New System.Drawing.Size(1039, 30)
        Me.MenuStrip3.TabIndex = 11
        Me.MenuStrip3.Text = "MenuStrip3"
        '
        'btnSitesSelectAll
        '
        Me.btnSitesSelectAll.Image = CType(resources.GetObject("btnSitesSelectAll.Image"), System.Drawing.Image)
        Me.btnSitesSelectAll.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnSitesSelectAll.Name = "btnSitesSelectAll"
        Me.btnSitesSelectAll.Size = New System.Drawing.Size(112, 26)
        Me.btnSitesSelectAll.Text = "Select All"
        '
        'btnSitesSelectNone
        '
        Me.btnSitesSelectNone.Image = My.Resources.Resources.FillUp
        Me.btnSitesSelectNone.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnSitesSelectNone.Name = "btnSitesSelectNone"
        Me.btnSitesSelectNone.Size = New System.Drawing.Size(119, 26)
        Me.btnSitesSelectNone.Text = "Select None"
        '
        'btnSitesDB
        '
        Me.btnSitesDB.Name = "btnSitesDB"
        Me.btnSitesDB.Size = New System.Drawing.Size(91, 26)
        Me.btnSitesDB.Text = "Database..."
        Me.btnSitesDB.Visible = False
        '
        'lblSitesFind
        '
        Me.lblSitesFind.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblSitesFind.AutoSize = True
        Me.lblSitesFind.Location = New System.Drawing.Point(308, 39)
        Me.lblSitesFind.Name = "lblSitesFind"
        Me.lblSitesFind.Size = New System.Drawing.Size(41, 13)
        Me.lblSitesFind.TabIndex = 10
        Me.lblSitesFind.Text = "Find..."
        Me.lblSitesFind.Visible = False
        '
        'txtSitesFind
        '
        Me.txtSitesFind.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.txtSitesFind.Location = New System.Drawing.Point(367, 36)
        Me.txtSitesFind.Name = "txtSitesFind"
        Me.txtSitesFind.Size = New System.Drawing.Size(227, 20)
        Me.txtSitesFind.TabIndex = 9
        Me.txtSitesFind.Visible = False
        '
        'lstSites
        '
        Me.lstSites.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lstSites.CheckBoxes = True
        Me.lstSites.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.colSitesName})
        Me.lstSites.FullRowSelect = True
        Me.lstSites.GridLines = True
        Me.lstSites.HideSelection = False
        Me.lstSites.Location = New System.Drawing.Point(6, 36)
        Me.lstSites.MultiSelect = False
        Me.lstSites.Name = "lstSites"
        Me.lstSites.Size = New System.Drawing.Size(285, 477)
        Me.lstSites.Sorting = System.Windows.Forms.SortOrder.Ascending
        Me.lstSites.TabIndex = 7
        Me.lstSites.UseCompatibleStateImageBehavior = False
        Me.lstSites.View = System.Windows.Forms.View.Details
        '
        'colSitesName
        '
        Me.colSitesName.Text = "Companies"
        Me.colSitesName.Width = 250
        '
        'tabDrivers
        '
        Me.tabDrivers.Controls.Add(Me.lblAssignDriversCompanies)
        Me.tabDrivers.Controls.Add(Me.cmbAssignDriversCompanies)
        Me.tabDrivers.Controls.Add(Me.btnAssignDrivers)
        Me.tabDrivers.Controls.Add(Me.lblNoDriverReport)
        Me.tabDrivers.Controls.Add(Me.chkUTC)
        Me.tabDrivers.Controls.Add(Me.gpbPeriod)
        Me.tabDrivers.Controls.Add(Me.PictureBox14)
        Me.tabDrivers.Controls.Add(Me.lstDrivers)
        Me.tabDrivers.Controls.Add(Me.MenuStrip4)
        Me.tabDrivers.Location = New System.Drawing.Point(4, 22)
        Me.tabDrivers.Name = "tabDrivers"
        Me.tabDrivers.Padding = New System.Windows.Forms.Padding(3)
        Me.tabDrivers.Size = New System.Drawing.Size(1045, 550)
        Me.tabDrivers.TabIndex = 1
        Me.tabDrivers.Text = "Drivers"
        Me.tabDrivers.UseVisualStyleBackColor = True
        '
        'lblAssignDriversCompanies
        '
        Me.lblAssignDriversCompanies.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblAssignDriversCompanies.AutoSize = True
        Me.lblAssignDriversCompanies.Location = New System.Drawing.Point(679, 238)
        Me.lblAssignDriversCompanies.Name = "lblAssignDriversCompanies"
        Me.lblAssignDriversCompanies.Size = New System.Drawing.Size(65, 13)
        Me.lblAssignDriversCompanies.TabIndex = 34
        Me.lblAssignDriversCompanies.Text = "Assign Site:"
        Me.lblAssignDriversCompanies.Visible = False
        '
        'cmbAssignDriversCompanies
        '
        Me.cmbAssignDriversCompanies.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbAssignDriversCompanies.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cmbAssignDriversCompanies.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbAssignDriversCompanies.FormattingEnabled = True
        Me.cmbAssignDriversCompanies.Location = New System.Drawing.Point(779, 234)
        Me.cmbAssignDriversCompanies.Name = "cmbAssignDriversCompanies"
        Me.cmbAssignDriversCompanies.Size = New System.Drawing.Size(128, 21)
        Me.cmbAssignDriversCompanies.Sorted = True
        Me.cmbAssignDriversCompanies.TabIndex = 32
        Me.ToolTip1.SetToolTip(Me.cmbAssignDriversCompanies, "Sets every selected driver to the given Site")
        Me.cmbAssignDriversCompanies.Visible = False
        '
        'btnAssignDrivers
        '
        Me.btnAssignDrivers.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnAssignDrivers.Location = New System.Drawing.Point(913, 233)
        Me.btnAssignDrivers.Name = "btnAssignDrivers"
        Me.btnAssignDrivers.Size = New System.Drawing.Size(75, 23)
        Me.btnAssignDrivers.TabIndex = 33
        Me.btnAssignDrivers.Text = "Assign"
        Me.btnAssignDrivers.UseVisualStyleBackColor = True
        Me.btnAssignDrivers.Visible = False
        '
        'lblNoDriverReport
        '
        Me.lblNoDriverReport.AutoSize = True
        Me.lblNoDriverReport.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblNoDriverReport.Location = New System.Drawing.Point(6, 36)
        Me.lblNoDriverReport.Name = "lblNoDriverReport"
        Me.lblNoDriverReport.Size = New System.Drawing.Size(359, 20)
        Me.lblNoDriverReport.TabIndex = 30
        Me.lblNoDriverReport.Text = "Can not create report - no driver selected"
        Me.lblNoDriverReport.Visible = False
        '
        'chkUTC
        '
        Me.chkUTC.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.chkUTC.Location = New System.Drawing.Point(682, 212)
        Me.chkUTC.Name = "chkUTC"
        Me.chkUTC.Size = New System.Drawing.Size(306, 16)
        Me.chkUTC.TabIndex = 29
        Me.chkUTC.Text = "Show local time"
        Me.chkUTC.UseVisualStyleBackColor = True
        '
        'gpbPeriod
        '
        Me.gpbPeriod.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gpbPeriod.Controls.Add(Me.udPeriodYear)
        Me.gpbPeriod.Controls.Add(Me.udPeriodMonth)
        Me.gpbPeriod.Controls.Add(Me.lblPeriodLastDays)
        Me.gpbPeriod.Controls.Add(Me.udPeriodLastDays)
        Me.gpbPeriod.Controls.Add(Me.optPeriodLastDays)
        Me.gpbPeriod.Controls.Add(Me.dtpPeriodIndividualTo)
        Me.gpbPeriod.Controls.Add(Me.dtpPeriodIndividualFrom)
        Me.gpbPeriod.Controls.Add(Me.lblPeriodIndividualTo)
        Me.gpbPeriod.Controls.Add(Me.lblPeriodIndividualFrom)
        Me.gpbPeriod.Controls.Add(Me.optPeriodIndividual)
        Me.gpbPeriod.Controls.Add(Me.optPeriodMonth)
        Me.gpbPeriod.Location = New System.Drawing.Point(676, 36)
        Me.gpbPeriod.Name = "gpbPeriod"
        Me.gpbPeriod.Size = New System.Drawing.Size(240, 170)
        Me.gpbPeriod.TabIndex = 28
        Me.gpbPeriod.TabStop = False
        Me.gpbPeriod.Text = "Evaluation Period"
        '
        'udPeriodYear
        '
        Me.udPeriodYear.Location = New System.Drawing.Point(168, 18)
        Me.udPeriodYear.Maximum = New Decimal(New Integer() {3000, 0, 0, 0})
        Me.udPeriodYear.Minimum = New Decimal(New Integer() {1900, 0, 0, 0})
        Me.udPeriodYear.Name = "udPeriodYear"
        Me.udPeriodYear.Size = New System.Drawing.Size(66, 20)
        Me.udPeriodYear.TabIndex = 11
        Me.udPeriodYear.Value = New Decimal(New Integer() {1900, 0, 0, 0})
        '
        'udPeriodMonth
        '
        Me.udPeriodMonth.Location = New System.Drawing.Point(116, 18)
        Me.udPeriodMonth.Maximum = New Decimal(New Integer() {12, 0, 0, 0})
        Me.udPeriodMonth.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.udPeriodMonth.Name = "udPeriodMonth"
        Me.udPeriodMonth.Size = New System.Drawing.Size(46, 20)
        Me.udPeriodMonth.TabIndex = 10
        Me.udPeriodMonth.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'lblPeriodLastDays
        '
        Me.lblPeriodLastDays.AutoSize = True
        Me.lblPeriodLastDays.Location = New System.Drawing.Point(202, 139)
        Me.lblPeriodLastDays.Name = "lblPeriodLastDays"
        Me.lblPeriodLastDays.Size = New System.Drawing.Size(23, 13)
        Me.lblPeriodLastDays.TabIndex = 9
        Me.lblPeriodLastDays.Text = "day"
        '
        'udPeriodLastDays
        '
        Me.udPeriodLastDays.Location = New System.Drawing.Point(154, 137)
        Me.udPeriodLastDays.Maximum = New Decimal(New Integer() {365, 0, 0, 0})
        Me.udPeriodLastDays.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.udPeriodLastDays.Name = "udPeriodLastDays"
        Me.udPeriodLastDays.Size = New System.Drawing.Size(45, 20)
        Me.udPeriodLastDays.TabIndex = 8
        Me.udPeriodLastDays.Value = New Decimal(New Integer() {28, 0, 0, 0})
        '
        'optPeriodLastDays
        '
        Me.optPeriodLastDays.AutoSize = True
        Me.optPeriodLastDays.Location = New System.Drawing.Point(6, 137)
        Me.optPeriodLastDays.Name = "optPeriodLastDays"
        Me.optPeriodLastDays.Size = New System.Drawing.Size(131, 17)
        Me.optPeriodLastDays.TabIndex = 7
        Me.optPeriodLastDays.Text = "Last                              "
        Me.optPeriodLastDays.UseVisualStyleBackColor = True
        '
        'dtpPeriodIndividualTo
        '
        Me.dtpPeriodIndividualTo.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpPeriodIndividualTo.Location = New System.Drawing.Point(134, 102)
        Me.dtpPeriodIndividualTo.Name = "dtpPeriodIndividualTo"
        Me.dtpPeriodIndividualTo.Size = New System.Drawing.Size(100, 20)
        Me.dtpPeriodIndividualTo.TabIndex = 6
        '
        'dtpPeriodIndividualFrom
        '
        Me.dtpPeriodIndividualFrom.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpPeriodIndividualFrom.Location = New System.Drawing.Point(134, 79)
        Me.dtpPeriodIndividualFrom.Name = "dtpPeriodIndividualFrom"
        Me.dtpPeriodIndividualFrom.Size = New System.Drawing.Size(100, 20)
        Me.dtpPeriodIndividualFrom.TabIndex = 5
        '
        'lblPeriodIndividualTo
        '
        Me.lblPeriodIndividualTo.AutoSize = True
        Me.lblPeriodIndividualTo.Location = New System.Drawing.Point(100, 105)
        Me.lblPeriodIndividualTo.Name = "lblPeriodIndividualTo"
        Me.lblPeriodIndividualTo.Size = New System.Drawing.Size(19, 13)
        Me.lblPeriodIndividualTo.TabIndex = 4
        Me.lblPeriodIndividualTo.Text = "To"
        '
        'lblPeriodIndividualFrom
        '
        Me.lblPeriodIndividualFrom.AutoSize = True
        Me.lblPeriodIndividualFrom.Location = New System.Drawing.Point(100, 82)
        Me.lblPeriodIndividualFrom.Name = "lblPeriodIndividualFrom"
        Me.lblPeriodIndividualFrom.Size = New System.Drawing.Size(19, 13)
        Me.lblPeriodIndividualFrom.TabIndex = 3
        Me.lblPeriodIndividualFrom.Text = "Fr."
        '
        'optPeriodIndividual
        '
        Me.optPeriodIndividual.AutoSize = True
        Me.optPeriodIndividual.Location = New System.Drawing.Point(6, 53)
        Me.optPeriodIndividual.Name = "optPeriodIndividual"
        Me.optPeriodIndividual.Size = New System.Drawing.Size(105, 17)
        Me.optPeriodIndividual.TabIndex = 2
        Me.optPeriodIndividual.Text = "Individual Dates."
        Me.optPeriodIndividual.UseVisualStyleBackColor = True
        '
        'optPeriodMonth
        '
        Me.optPeriodMonth.AutoSize = True
        Me.optPeriodMonth.Checked = True
        Me.optPeriodMonth.Location = New System.Drawing.Point(6, 19)
        Me.optPeriodMonth.Name = "optPeriodMonth"
        Me.optPeriodMonth.Size = New System.Drawing.Size(104, 17)
        Me.optPeriodMonth.TabIndex = 0
        Me.optPeriodMonth.TabStop = True
        Me.optPeriodMonth.Text = "Entire Month."
        Me.optPeriodMonth.UseVisualStyleBackColor = True
        '
        'PictureBox14
        '
        Me.PictureBox14.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PictureBox14.Image = CType(resources.GetObject("PictureBox14.Image"), System.Drawing.Image)
        Me.PictureBox14.Location = New System.Drawing.Point(676, 262)
        Me.PictureBox14.Name = "PictureBox14"
        Me.PictureBox14.Size = New System.Drawing.Size(312, 251)
        Me.PictureBox14.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.PictureBox14.TabIndex = 13
        Me.PictureBox14.TabStop = False
        '
        'lstDrivers
        '
        Me.lstDrivers.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lstDrivers.CheckBoxes = True
        Me.lstDrivers.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.colDriversName, Me.colDriversSite, Me.colDriversFirstActivity, Me.colDriversLastActivity, Me.colDriversHasActivity, Me.colDriversClose, Me.colDriversCompDR, Me.colDriversCompWR})
        Me.lstDrivers.FullRowSelect = True
        Me.lstDrivers.GridLines = True
        Me.lstDrivers.Location = New System.Drawing.Point(6, 36)
        Me.lstDrivers.Name = "lstDrivers"
        Me.lstDrivers.Size = New System.Drawing.Size(664, 477)
        Me.lstDrivers.TabIndex = 1
        Me.lstDrivers.UseCompatibleStateImageBehavior = False
        Me.lstDrivers.View = System.Windows.Forms.View.Details
        '
        'colDriversName
        '
        Me.colDriversName.Text = "Name"
        Me.colDriversName.Width = 125
        '
        'colDriversSite
        '
        Me.colDriversSite.Text = "Site"
        Me.colDriversSite.Width = 82
        '
        'colDriversFirstActivity
        '
        Me.colDriversFirstActivity.Text = "First Act."
        Me.colDriversFirstActivity.Width = 70
        '
        'colDriversLastActivity
        '
        Me.colDriversLastActivity.Text = "Last Act."
        Me.colDriversLastActivity.Width = 70
        '
        'colDriversHasActivity
        '
        Me.colDriversHasActivity.Text = "Activity"
        Me.colDriversHasActivity.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.colDriversHasActivity.Width = 70
        '
        'colDriversClose
        '
        Me.colDriversClose.Text = "Close"
        Me.colDriversClose.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.colDriversClose.Width = 70
        '
        'colDriversCompDR
        '
        Me.colDriversCompDR.Text = "Compl. DRs"
        Me.colDriversCompDR.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.colDriversCompDR.Width = 70
        '
        'colDriversCompWR
        '
        Me.colDriversCompWR.Text = "Compl. WRs"
        Me.colDriversCompWR.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.colDriversCompWR.Width = 70
        '
        'MenuStrip4
        '
        Me.MenuStrip4.AutoSize = False
        Me.MenuStrip4.BackgroundImage = CType(resources.GetObject("MenuStrip4.BackgroundImage"), System.Drawing.Image)
        Me.MenuStrip4.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.MenuStrip4.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnDriversSelectAll, Me.btnDriversSelectNone, Me.cmbDriversType, Me.cmbPeriodType})
        Me.MenuStrip4.LayoutStyle = System.Windows.Forms.ToolStripLayoutStyle.HorizontalStackWithOverflow
        Me.MenuStrip4.Location = New System.Drawing.Point(3, 3)
        Me.MenuStrip4.Name = "MenuStrip4"
        Me.MenuStrip4.Size = New System.Drawing.Size(1039, 30)
        Me.MenuStrip4.TabIndex = 9
        Me.MenuStrip4.Text = "DriversMenuStrip"
        '
        'btnDriversSelectAll
        '
        Me.btnDriversSelectAll.Image = CType(resources.GetObject("btnDriversSelectAll.Image"), System.Drawing.Image)
        Me.btnDriversSelectAll.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnDriversSelectAll.Name = "btnDriversSelectAll"
        Me.btnDriversSelectAll.Size = New System.Drawing.Size(112, 26)
        Me.btnDriversSelectAll.Text = "Select All"
        '
        'btnDriversSelectNone
        '
        Me.btnDriversSelectNone.Image = My.Resources.Resources.FillUp
        Me.btnDriversSelectNone.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnDriversSelectNone.Name = "btnDriversSelectNone"
        Me.btnDriversSelectNone.Size = New System.Drawing.Size(119, 26)
        Me.btnDriversSelectNone.Text = "Select None"
        '
        'cmbDriversType
        '
        Me.cmbDriversType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbDriversType.Items.AddRange(New Object() {"Active Drivers", "Unknown Drivers"})
        Me.cmbDriversType.Name = "cmbDriversType"
        Me.cmbDriversType.Size = New System.Drawing.Size(200, 26)
        '
        'cmbPeriodType
        '
        Me.cmbPeriodType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbPeriodType.Items.AddRange(New Object() {"by Detail Period", "by Work Period"})
        Me.cmbPeriodType.Name = "cmbPeriodType"
        Me.cmbPeriodType.Size = New System.Drawing.Size(121, 26)
        '
        'tabVehicles
        '
        Me.tabVehicles.Controls.Add(Me.lblAssignVehiclesCompanies)
        Me.tabVehicles.Controls.Add(Me.cmbAssignVehiclesCompanies)
        Me.tabVehicles.Controls.Add(Me.btnAssignVehicles)
        Me.tabVehicles.Controls.Add(Me.lblNoVehicleReport)
        Me.tabVehicles.Controls.Add(Me.chkUTCVehicles)
        Me.tabVehicles.Controls.Add(Me.GroupBox2)
        Me.tabVehicles.Controls.Add(Me.PictureBox15)
        Me.tabVehicles.Controls.Add(Me.lstVehicles)
        Me.tabVehicles.Controls.Add(Me.MenuStrip5)
        Me.tabVehicles.Location = New System.Drawing.Point(4, 22)
        Me.tabVehicles.Name = "tabVehicles"
        Me.tabVehicles.Padding = New System.Windows.Forms.Padding(3)
        Me.tabVehicles.Size = New System.Drawing.Size(1045, 550)
        Me.tabVehicles.TabIndex = 3
        Me.tabVehicles.Text = "Vehicles"
        Me.tabVehicles.UseVisualStyleBackColor = True
        '
        'lblAssignVehiclesCompanies
        '
        Me.lblAssignVehiclesCompanies.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblAssignVehiclesCompanies.AutoSize = True
        Me.lblAssignVehiclesCompanies.Location = New System.Drawing.Point(540, 236)
        Me.lblAssignVehiclesCompanies.Name = "lblAssignVehiclesCompanies"
        Me.lblAssignVehiclesCompanies.Size = New System.Drawing.Size(65, 13)
        Me.lblAssignVehiclesCompanies.TabIndex = 37
        Me.lblAssignVehiclesCompanies.Text = "Assign Site:"
        Me.lblAssignVehiclesCompanies.Visible = False
        '
        'cmbAssignVehiclesCompanies
        '
        Me.cmbAssignVehiclesCompanies.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbAssignVehiclesCompanies.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cmbAssignVehiclesCompanies.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbAssignVehiclesCompanies.FormattingEnabled = True
        Me.cmbAssignVehiclesCompanies.Location = New System.Drawing.Point(640, 232)
        Me.cmbAssignVehiclesCompanies.Name = "cmbAssignVehiclesCompanies"
        Me.cmbAssignVehiclesCompanies.Size = New System.Drawing.Size(128, 21)
        Me.cmbAssignVehiclesCompanies.Sorted = True
        Me.cmbAssignVehiclesCompanies.TabIndex = 35
        Me.ToolTip1.SetToolTip(Me.cmbAssignVehiclesCompanies, "Sets every selected vehicle to the given Site")
        Me.cmbAssignVehiclesCompanies.Visible = False
        '
        'btnAssignVehicles
        '
        Me.btnAssignVehicles.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnAssignVehicles.Location = New System.Drawing.Point(774, 231)
        Me.btnAssignVehicles.Name = "btnAssignVehicles"
        Me.btnAssignVehicles.Size = New System.Drawing.Size(75, 23)
        Me.btnAssignVehicles.TabIndex = 36
        Me.btnAssignVehicles.Text = "Assign"
        Me.btnAssignVehicles.UseVisualStyleBackColor = True
        Me.btnAssignVehicles.Visible = False
        '
        'lblNoVehicleReport
        '
        Me.lblNoVehicleReport.AutoSize = True
        Me.lblNoVehicleReport.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblNoVehicleReport.Location = New System.Drawing.Point(3, 36)
        Me.lblNoVehicleReport.Name = "lblNoVehicleReport"
        Me.lblNoVehicleReport.Size = New System.Drawing.Size(355, 20)
        Me.lblNoVehicleReport.TabIndex = 32
        Me.lblNoVehicleReport.Text = "Can not create report - no vehicle selected"
        '
        'chkUTCVehicles
        '
        Me.chkUTCVehicles.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.chkUTCVehicles.Location = New System.Drawing.Point(543, 212)
        Me.chkUTCVehicles.Name = "chkUTCVehicles"
        Me.chkUTCVehicles.Size = New System.Drawing.Size(306, 21)
        Me.chkUTCVehicles.TabIndex = 31
        Me.chkUTCVehicles.Text = "Show local time"
        Me.chkUTCVehicles.UseVisualStyleBackColor = True
        '
        'GroupBox2
        '
        Me.GroupBox2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox2.Controls.Add(Me.udPeriodYearVehicles)
        Me.GroupBox2.Controls.Add(Me.udPeriodMonthVehicles)
        Me.GroupBox2.Controls.Add(Me.Label2)
        Me.GroupBox2.Controls.Add(Me.udPeriodLastDaysVehicles)
        Me.GroupBox2.Controls.Add(Me.optPeriodLastDaysVehicles)
        Me.GroupBox2.Controls.Add(Me.dtpPeriodIndividualToVehicles)
        Me.GroupBox2.Controls.Add(Me.dtpPeriodIndividualFromVehicles)
        Me.GroupBox2.Controls.Add(Me.Label3)
        Me.GroupBox2.Controls.Add(Me.Label4)
        Me.GroupBox2.Controls.Add(Me.optPeriodIndividualVehicles)
        Me.GroupBox2.Controls.Add(Me.optPeriodMonthVehicles)
        Me.GroupBox2.Location = New System.Drawing.Point(537, 36)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(240, 170)
        Me.GroupBox2.TabIndex = 30
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Evaluation Period"
        '
        'udPeriodYearVehicles
        '
        Me.udPeriodYearVehicles.Location = New System.Drawing.Point(168, 18)
        Me.udPeriodYearVehicles.Maximum = New Decimal(New Integer() {3000, 0, 0, 0})
        Me.udPeriodYearVehicles.Minimum = New Decimal(New Integer() {1900, 0, 0, 0})
        Me.udPeriodYearVehicles.Name = "udPeriodYearVehicles"
        Me.udPeriodYearVehicles.Size = New System.Drawing.Size(66, 20)
        Me.udPeriodYearVehicles.TabIndex = 11
        Me.udPeriodYearVehicles.Value = New Decimal(New Integer() {1900, 0, 0, 0})
        '
        'udPeriodMonthVehicles
        '
        Me.udPeriodMonthVehicles.Location = New System.Drawing.Point(116, 18)
        Me.udPeriodMonthVehicles.Maximum = New Decimal(New Integer() {12, 0, 0, 0})
        Me.udPeriodMonthVehicles.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.udPeriodMonthVehicles.Name = "udPeriodMonthVehicles"
        Me.udPeriodMonthVehicles.Size = New System.Drawing.Size(46, 20)
        Me.udPeriodMonthVehicles.TabIndex = 10
        Me.udPeriodMonthVehicles.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(202, 139)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(23, 13)
        Me.Label2.TabIndex = 9
        Me.Label2.Text = "day"
        '
        'udPeriodLastDaysVehicles
        '
        Me.udPeriodLastDaysVehicles.Location = New System.Drawing.Point(154, 137)
        Me.udPeriodLastDaysVehicles.Maximum = New Decimal(New Integer() {365, 0, 0, 0})
        Me.udPeriodLastDaysVehicles.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.udPeriodLastDaysVehicles.Name = "udPeriodLastDaysVehicles"
        Me.udPeriodLastDaysVehicles.Size = New System.Drawing.Size(45, 20)
        Me.udPeriodLastDaysVehicles.TabIndex = 8
        Me.udPeriodLastDaysVehicles.Value = New Decimal(New Integer() {28, 0, 0, 0})
        '
        'optPeriodLastDaysVehicles
        '
        Me.optPeriodLastDaysVehicles.AutoSize = True
        Me.optPeriodLastDaysVehicles.Location = New System.Drawing.Point(6, 137)
        Me.optPeriodLastDaysVehicles.Name = "optPeriodLastDaysVehicles"
        Me.optPeriodLastDaysVehicles.Size = New System.Drawing.Size(131, 17)
        Me.optPeriodLastDaysVehicles.TabIndex = 7
        Me.optPeriodLastDaysVehicles.Text = "Last                              "
        Me.optPeriodLastDaysVehicles.UseVisualStyleBackColor = True
        '
        'dtpPeriodIndividualToVehicles
        '
        Me.dtpPeriodIndividualToVehicles.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpPeriodIndividualToVehicles.Location = New System.Drawing.Point(134, 102)
        Me.dtpPeriodIndividualToVehicles.Name = "dtpPeriodIndividualToVehicles"
        Me.dtpPeriodIndividualToVehicles.Size = New System.Drawing.Size(100, 20)
        Me.dtpPeriodIndividualToVehicles.TabIndex = 6
        '
        'dtpPeriodIndividualFromVehicles
        '
        Me.dtpPeriodIndividualFromVehicles.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpPeriodIndividualFromVehicles.Location = New System.Drawing.Point(134, 79)
        Me.dtpPeriodIndividualFromVehicles.Name = "dtpPeriodIndividualFromVehicles"
        Me.dtpPeriodIndividualFromVehicles.Size = New System.Drawing.Size(100, 20)
        Me.dtpPeriodIndividualFromVehicles.TabIndex = 5
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(100, 105)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(19, 13)
        Me.Label3.TabIndex = 4
        Me.Label3.Text = "To"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(100, 82)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(19, 13)
        Me.Label4.TabIndex = 3
        Me.Label4.Text = "Fr."
        '
        'optPeriodIndividualVehicles
        '
        Me.optPeriodIndividualVehicles.AutoSize = True
        Me.optPeriodIndividualVehicles.Location = New System.Drawing.Point(6, 53)
        Me.optPeriodIndividualVehicles.Name = "optPeriodIndividualVehicles"
        Me.optPeriodIndividualVehicles.Size = New System.Drawing.Size(105, 17)
        Me.optPeriodIndividualVehicles.TabIndex = 2
        Me.optPeriodIndividualVehicles.Text = "Individual Dates."
        Me.optPeriodIndividualVehicles.UseVisualStyleBackColor = True
        '
        'optPeriodMonthVehicles
        '
        Me.optPeriodMonthVehicles.AutoSize = True
        Me.optPeriodMonthVehicles.Checked = True
        Me.optPeriodMonthVehicles.Location = New System.Drawing.Point(6, 19)
        Me.optPeriodMonthVehicles.Name = "optPeriodMonthVehicles"
        Me.optPeriodMonthVehicles.Size = New System.Drawing.Size(104, 17)
        Me.optPeriodMonthVehicles.TabIndex = 0
        Me.optPeriodMonthVehicles.TabStop = True
        Me.optPeriodMonthVehicles.Text = "Entire Month."
        Me.optPeriodMonthVehicles.UseVisualStyleBackColor = True
        '
        'PictureBox15
        '
        Me.PictureBox15.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PictureBox15.Image = CType(resources.GetObject("PictureBox15.Image"), System.Drawing.Image)
        Me.PictureBox15.Location = New System.Drawing.Point(537, 261)
        Me.PictureBox15.Name = "PictureBox15"
        Me.PictureBox15.Size = New System.Drawing.Size(451, 252)
        Me.PictureBox15.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.PictureBox15.TabIndex = 13
        Me.PictureBox15.TabStop = False
        '
        'lstVehicles
        '
        Me.lstVehicles.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lstVehicles.CheckBoxes = True
        Me.lstVehicles.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader4, Me.ColumnHeader5, Me.ColumnHeader6, Me.ColumnHeader7, Me.ColumnHeader9, Me.ColumnHeader10})
        Me.lstVehicles.FullRowSelect = True
        Me.lstVehicles.GridLines = True
        Me.lstVehicles.Location = New System.Drawing.Point(3, 36)
        Me.lstVehicles.Name = "lstVehicles"
        Me.lstVehicles.Size = New System.Drawing.Size(528, 477)
        Me.lstVehicles.TabIndex = 5
        Me.lstVehicles.UseCompatibleStateImageBehavior = False
        Me.lstVehicles.View = System.Windows.Forms.View.Details
        Me.lstVehicles.Visible = False
        '
        'ColumnHeader4
        '
        Me.ColumnHeader4.Text = "Vehicle Alias"
        Me.ColumnHeader4.Width = 125
        '
        'ColumnHeader5
        '
        Me.ColumnHeader5.Text = "Site"
        Me.ColumnHeader5.Width = 82
        '
        'ColumnHeader6
        '
        Me.ColumnHeader6.Text = "First Act."
        Me.ColumnHeader6.Width = 70
        '
        'ColumnHeader7
        '
        Me.ColumnHeader7.Text = "Last Act."
        Me.ColumnHeader7.Width = 70
        '
        'ColumnHeader9
        '
        Me.ColumnHeader9.Text = "Activity"
        Me.ColumnHeader9.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ColumnHeader9.Width = 70
        '
        'ColumnHeader10
        '
        Me.ColumnHeader10.Text = "Close"
        Me.ColumnHeader10.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ColumnHeader10.Width = 70
        '
        'MenuStrip5
        '
        Me.MenuStrip5.AutoSize = False
        Me.MenuStrip5.BackgroundImage = CType(resources.GetObject("MenuStrip5.BackgroundImage"), System.Drawing.Image)
        Me.MenuStrip5.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.MenuStrip5.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnVehiclesSelectAll, Me.btnVehiclesSelectNone, Me.cmbPeriodTypeVehicles})
        Me.MenuStrip5.LayoutStyle = System.Windows.Forms.ToolStripLayoutStyle.HorizontalStackWithOverflow
        Me.MenuStrip5.Location = New System.Drawing.Point(3, 3)
        Me.MenuStrip5.Name = "MenuStrip5"
        Me.MenuStrip5.Size = New System.Drawing.Size(1039, 30)
        Me.MenuStrip5.TabIndex = 6
        Me.MenuStrip5.Text = "MenuStrip5"
        '
        'btnVehiclesSelectAll
        '
        Me.btnVehiclesSelectAll.Image = CType(resources.GetObject("btnVehiclesSelectAll.Image"), System.Drawing.Image)
        Me.btnVehiclesSelectAll.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnVehiclesSelectAll.Name = "btnVehiclesSelectAll"
        Me.btnVehiclesSelectAll.Size = New System.Drawing.Size(112, 26)
        Me.btnVehiclesSelectAll.Text = "Select All"
        '
        'btnVehiclesSelectNone
        '
        Me.btnVehiclesSelectNone.Image = My.Resources.Resources.FillUp
        Me.btnVehiclesSelectNone.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnVehiclesSelectNone.Name = "btnVehiclesSelectNone"
        Me.btnVehiclesSelectNone.Size = New System.Drawing.Size(119, 26)
        Me.btnVehiclesSelectNone.Text = "Select None"
        '
        'cmbPeriodTypeVehicles
        '
        Me.cmbPeriodTypeVehicles.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbPeriodTypeVehicles.Items.AddRange(New Object() {"by Detail Period", "by Work Period"})
        Me.cmbPeriodTypeVehicles.Name = "cmbPeriodTypeVehicles"
        Me.cmbPeriodTypeVehicles.Size = New System.Drawing.Size(121, 26)
        '
        'tabInfringements
        '
        Me.tabInfringements.Controls.Add(Me.PictureBox13)
        Me.tabInfringements.Controls.Add(Me.chkDisplayAETRSelection)
        Me.tabInfringements.Controls.Add(Me.chkDontCountPoints)
        Me.tabInfringements.Controls.Add(Me.MenuStrip6)
        Me.tabInfringements.Controls.Add(Me.lstInfringements)
        Me.tabInfringements.Location = New System.Drawing.Point(4, 22)
        Me.tabInfringements.Name = "tabInfringements"
        Me.tabInfringements.Padding = New System.Windows.Forms.Padding(3)
        Me.tabInfringements.Size = New System.Drawing.Size(1045, 550)
        Me.tabInfringements.TabIndex = 5
        Me.tabInfringements.Text = "Infringements"
        Me.tabInfringements.UseVisualStyleBackColor = True
        '
        'PictureBox13
        '
        Me.PictureBox13.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PictureBox13.Image = CType(resources.GetObject("PictureBox13.Image"), System.Drawing.Image)
        Me.PictureBox13.Location = New System.Drawing.Point(398, 82)
        Me.PictureBox13.Name = "PictureBox13"
        Me.PictureBox13.Size = New System.Drawing.Size(590, 431)
        Me.PictureBox13.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.PictureBox13.TabIndex = 30
        Me.PictureBox13.TabStop = False
        '
        'chkDisplayAETRSelection
        '
        Me.chkDisplayAETRSelection.Location = New System.Drawing.Point(398, 36)
        Me.chkDisplayAETRSelection.Name = "chkDisplayAETRSelection"
        Me.chkDisplayAETRSelection.Size = New System.Drawing.Size(253, 17)
        Me.chkDisplayAETRSelection.TabIndex = 28
        Me.chkDisplayAETRSelection.Text = "Display AETR real time daily driving infringements"
        Me.chkDisplayAETRSelection.UseVisualStyleBackColor = True
        '
        'chkDontCountPoints
        '
        Me.chkDontCountPoints.AutoSize = True
        Me.chkDontCountPoints.Location = New System.Drawing.Point(398, 59)
        Me.chkDontCountPoints.Name = "chkDontCountPoints"
        Me.chkDontCountPoints.Size = New System.Drawing.Size(139, 17)
        Me.chkDontCountPoints.TabIndex = 27
        Me.chkDontCountPoints.Text = "Don't count points (Italy)"
        Me.chkDontCountPoints.UseVisualStyleBackColor = True
        '
        'MenuStrip6
        '
        Me.MenuStrip6.AutoSize = False
        Me.MenuStrip6.BackgroundImage = CType(resources.GetObject("MenuStrip6.BackgroundImage"), System.Drawing.Image)
        Me.MenuStrip6.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.MenuStrip6.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnInfringementsSelectAll, Me.btnInfringementsSelectNone, Me.cmbLegislationType})
        Me.MenuStrip6.LayoutStyle = System.Windows.Forms.ToolStripLayoutStyle.HorizontalStackWithOverflow
        Me.MenuStrip6.Location = New System.Drawing.Point(3, 3)
        Me.MenuStrip6.Name = "MenuStrip6"
        Me.MenuStrip6.Size = New System.Drawing.Size(1039, 30)
        Me.MenuStrip6.TabIndex = 24
        Me.MenuStrip6.Text = "MenuStrip6"
        '
        'btnInfringementsSelectAll
        '
        Me.btnInfringementsSelectAll.Image = CType(resources.GetObject("btnInfringementsSelectAll.Image"), System.Drawing.Image)
        Me.btnInfringementsSelectAll.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnInfringementsSelectAll.Name = "btnInfringementsSelectAll"
        Me.btnInfringementsSelectAll.Size = New System.Drawing.Size(112, 26)
        Me.btnInfringementsSelectAll.Text = "Select All"
        '
        'btnInfringementsSelectNone
        '
        Me.btnInfringementsSelectNone.Image = My.Resources.Resources.FillUp
        Me.btnInfringementsSelectNone.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnInfringementsSelectNone.Name = "btnInfringementsSelectNone"
        Me.btnInfringementsSelectNone.Size = New System.Drawing.Size(119, 26)
        Me.btnInfringementsSelectNone.Text = "Select None"
        '
        'cmbLegislationType
        '
        Me.cmbLegislationType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbLegislationType.Items.AddRange(New Object() {"All Legislations", "CSR Infringements", "UK Infringements"})
        Me.cmbLegislationType.Name = "cmbLegislationType"
        Me.cmbLegislationType.Size = New System.Drawing.Size(300, 26)
        '
        'lstInfringements
        '
        Me.lstInfringements.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lstInfringements.CheckBoxes = True
        Me.lstInfringements.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.colInfringementsDescription, Me.colInfringementsAbbr})
        Me.lstInfringements.FullRowSelect = True
        Me.lstInfringements.GridLines = True
        ListViewItem35.Checked = True
        ListViewItem35.StateImageIndex = 1
        ListViewItem35.Tag = "34"
        ListViewItem36.Checked = True
        ListViewItem36.StateImageIndex = 1
        ListViewItem36.Tag = "35A"
        ListViewItem37.Checked = True
        ListViewItem37.StateImageIndex = 1
        ListViewItem37.Tag = "35B"
        ListViewItem38.Checked = True
        ListViewItem38.StateImageIndex = 1
        ListViewItem38.Tag = "35C"
        ListViewItem39.Checked = True
        ListViewItem39.StateImageIndex = 1
        ListViewItem39.Tag = "36"
        ListViewItem40.Checked = True
        ListViewItem40.StateImageIndex = 1
        ListViewItem40.Tag = "37"
        ListViewItem41.Checked = True
        ListViewItem41.StateImageIndex = 1
        ListViewItem41.Tag = "38A"
        ListViewItem42.Checked = True
        ListViewItem42.StateImageIndex = 1
        ListViewItem42.Tag = "38B"
        ListViewItem43.Checked = True
        ListViewItem43.StateImageIndex = 1
        ListViewItem43.Tag = "38C"
        ListViewItem44.Checked = True
        ListViewItem44.StateImageIndex = 1
        ListViewItem44.Tag = "39"
        ListViewItem45.Checked = True
        ListViewItem45.StateImageIndex = 1
        ListViewItem45.Tag = "40"
        ListViewItem46.Checked = True
        ListViewItem46.StateImageIndex = 1
        ListViewItem46.Tag = "41"
        ListViewItem47.Checked = True
        ListViewItem47.StateImageIndex = 1
        ListViewItem47.Tag = "42"
        ListViewItem48.Checked = True
        ListViewItem48.StateImageIndex = 1
        ListViewItem48.Tag = "43"
        ListViewItem49.Checked = True
        ListViewItem49.StateImageIndex = 1
        ListViewItem49.Tag = "111"
        Me.lstInfringements.Items.AddRange(New System.Windows.Forms.ListViewItem() {ListViewItem35, ListViewItem36, ListViewItem37, ListViewItem38, ListViewItem39, ListViewItem40, ListViewItem41, ListViewItem42, ListViewItem43, ListViewItem44, ListViewItem45, ListViewItem46, ListViewItem47, ListViewItem48, ListViewItem49})
        InitializeComponentPart2()
        InitializeComponentPart3()
    End Sub
    Friend WithEvents ColumnHeader32 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader33 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader35 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader36 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader37 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader38 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader39 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader40 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader41 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader42 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader43 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader44 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader45 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader46 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader47 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader48 As System.Windows.Forms.ColumnHeader
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox11 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox13 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox14 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox15 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox3 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox9 As System.Windows.Forms.PictureBox
    Friend WithEvents btnChartSpeedPrint As System.Windows.Forms.Button
    Friend WithEvents chartSpeed As NPlot.Windows.PlotSurface2D
    Friend WithEvents chkHighlightOverspeed As System.Windows.Forms.CheckBox
    Friend WithEvents colDriversNumberOfInfringements As System.Windows.Forms.ColumnHeader
    Friend WithEvents gpbDrivers As System.Windows.Forms.GroupBox
    Friend WithEvents gpbHighlightInfringements As System.Windows.Forms.GroupBox
    Friend WithEvents lblChartSpeed As System.Windows.Forms.Label
    Friend WithEvents lblChartSpeedPercent As System.Windows.Forms.Label
    Friend WithEvents lblChartSpeedSize As System.Windows.Forms.Label
    Friend WithEvents lblVersion As System.Windows.Forms.Label
    Friend WithEvents lstFreeDays As System.Windows.Forms.ListView
    Friend WithEvents lstKmCheck As System.Windows.Forms.ListView
    Friend WithEvents panelChartSpeed As System.Windows.Forms.Panel
    Friend WithEvents tabFreeDays As System.Windows.Forms.TabPage
    Friend WithEvents udChartSpeedSize As System.Windows.Forms.NumericUpDown
End Class
