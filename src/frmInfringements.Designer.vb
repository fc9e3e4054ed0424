Partial Class frmInfringements
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmInfringements))
        Dim ListViewItem1 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem(New String() {"Belgium", "(TIS)"}, -1)
        Dim ListViewItem2 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem(New String() {"Bulgaria", "(TDCS)"}, -1)
        Dim ListViewItem3 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem(New String() {"Czech Republic", "(TDCS)"}, -1)
        Dim ListViewItem4 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem(New String() {"Czech Republic (Controller)", "(Protocol)"}, -1)
        Dim ListViewItem5 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem(New String() {"Germany", "(TIS)"}, -1)
        Dim ListViewItem6 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem(New String() {"Spain", "(TDCS)"}, -1)
        Dim ListViewItem7 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem(New String() {"Estonia", "(TDCS)"}, -1)
        Dim ListViewItem8 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem(New String() {"France (Spain)", "(TacoTrack)"}, -1)
        Dim ListViewItem9 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem(New String() {"Greece", "(TDCS)"}, -1)
        Dim ListViewItem10 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem(New String() {"Croatia", "(TDCS)"}, -1)
        Dim ListViewItem11 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem(New String() {"Hungary", "(TDCS)"}, -1)
        Dim ListViewItem12 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem(New String() {"Ireland", "(TachoScan)"}, -1)
        Dim ListViewItem13 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem(New String() {"Italy", "(TDCS)"}, -1)
        Dim ListViewItem14 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem(New String() {"Latvia", "(TDCS)"}, -1)
        Dim ListViewItem15 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem(New String() {"Lithuania", "(TDCS)"}, -1)
        Dim ListViewGroup1 As System.Windows.Forms.ListViewGroup = New System.Windows.Forms.ListViewGroup("Period", System.Windows.Forms.HorizontalAlignment.Left)
        Dim ListViewGroup2 As System.Windows.Forms.ListViewGroup = New System.Windows.Forms.ListViewGroup("Infringements", System.Windows.Forms.HorizontalAlignment.Left)
        Dim ListViewGroup3 As System.Windows.Forms.ListViewGroup = New System.Windows.Forms.ListViewGroup("Reports", System.Windows.Forms.HorizontalAlignment.Left)
        Dim ListViewItem16 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem("Archive")
        Dim ListViewItem17 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem("Evaluations Summary")
        Dim ListViewItem18 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem("Infringements Overview")
        Dim ListViewItem19 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem("Infringements Periods")
        Dim ListViewItem20 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem("Faults Overview")
        Dim ListViewItem21 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem("Faults Periods")
        Dim ListViewItem22 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem("Events Overview")
        Dim ListViewItem23 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem("Events Periods")
        Dim ListViewItem24 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem("Punishable Infringement and Sanc.")
        Dim ListViewItem25 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem("Points")
        Dim ListViewItem26 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem("Detailed Punishable Infringements and Sanctions")
        Dim ListViewItem27 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem("Reports Performance")
        Dim ListViewItem28 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem("Ranking Table")
        Dim ListViewItem29 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem("Doughnut per Driver")
        Dim ListViewItem30 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem("Controls")
        Dim ListViewItem31 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem("Controllers Infringement Report")
        Dim ListViewItem32 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem("Drivers Infringement Report")
        Dim ListViewItem33 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem("Vehicles Infringement Report")
        Me.gpbSites = New System.Windows.Forms.GroupBox()
        Me.lblSitesFind = New System.Windows.Forms.Label()
        Me.txtSitesFind = New System.Windows.Forms.TextBox()
        Me.btnCompanyDB = New System.Windows.Forms.Button()
        Me.optSitesNone = New System.Windows.Forms.RadioButton()
        Me.optSitesSelected = New System.Windows.Forms.RadioButton()
        Me.optSitesAll = New System.Windows.Forms.RadioButton()
        Me.lstSites = New System.Windows.Forms.ListView()
        Me.colSitesName = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.btnAssignDrivers = New System.Windows.Forms.Button()
        Me.cmbAssignDriversCompanies = New System.Windows.Forms.ComboBox()
        Me.chkAssignDrivers = New System.Windows.Forms.CheckBox()
        Me.optDriversNone = New System.Windows.Forms.RadioButton()
        Me.optDriversSelected = New System.Windows.Forms.RadioButton()
        Me.optDriversAll = New System.Windows.Forms.RadioButton()
        Me.lstDrivers = New System.Windows.Forms.ListView()
        Me.colDriversName = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.colDriversSite = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.colDriversFirstActivity = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.colDriversLastActivity = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.colDriversLastDownload = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.colDriversHasActivity = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.colDriversClose = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.colDriversCompDR = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.colDriversCompWR = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.gpbInfringements = New System.Windows.Forms.GroupBox()
        Me.chkDisplayAETRSelection = New System.Windows.Forms.CheckBox()
        Me.chkDontCountPoints = New System.Windows.Forms.CheckBox()
        Me.lblLegislationType = New System.Windows.Forms.Label()
        Me.cmbLegislationType = New System.Windows.Forms.ComboBox()
        Me.tabInfringementsEventsFaults = New System.Windows.Forms.TabControl()
        Me.tabInfringements = New System.Windows.Forms.TabPage()
        Me.btnLegislation = New System.Windows.Forms.Button()
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.optInfringementsNone = New System.Windows.Forms.RadioButton()
        Me.optInfringementsSelected = New System.Windows.Forms.RadioButton()
        Me.optInfringementsAll = New System.Windows.Forms.RadioButton()
        Me.lstInfringements = New System.Windows.Forms.ListView()
        Me.colInfringementsDescription = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.colInfringementsAbbr = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.tabEventsFaults = New System.Windows.Forms.TabPage()
        Me.optEventsFaultsNone = New System.Windows.Forms.RadioButton()
        Me.optEventsFaultsSelected = New System.Windows.Forms.RadioButton()
        Me.optEventsFaultsAll = New System.Windows.Forms.RadioButton()
        Me.lstEventsFaults = New System.Windows.Forms.ListView()
        Me.ColumnHeader2 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader3 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.cmbInfringementsProfile = New System.Windows.Forms.ComboBox()
        Me.btnInfringementsSaveToProfile = New System.Windows.Forms.Button()
        Me.optInfringementsProfile = New System.Windows.Forms.RadioButton()
        Me.gpbPeriod = New System.Windows.Forms.GroupBox()
        Me.chkUTC = New System.Windows.Forms.CheckBox()
        Me.udPeriodYear = New System.Windows.Forms.NumericUpDown()
        Me.udPeriodMonth = New System.Windows.Forms.NumericUpDown()
        Me.lblPeriodLastDays = New System.Windows.Forms.Label()
        Me.udPeriodLastDays = New System.Windows.Forms.NumericUpDown()
        Me.optPeriodLastDays = New System.Windows.Forms.RadioButton()
        Me.dtpPeriodIndividualTo = New System.Windows.Forms.DateTimePicker()
        Me.dtpPeriodIndividualFrom = New System.Windows.Forms.DateTimePicker()
        Me.lblPeriodIndividualTo = New System.Windows.Forms.Label()
        Me.lblPeriodIndividualFrom = New System.Windows.Forms.Label()
        Me.optPeriodIndividual = New System.Windows.Forms.RadioButton()
        Me.optPeriodMonth = New System.Windows.Forms.RadioButton()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.btnReportsDB = New System.Windows.Forms.Button()
        Me.btnInfringementsDrivers = New System.Windows.Forms.Button()
        Me.btnInfringementsPlus = New System.Windows.Forms.Button()
        Me.btnControllerSlovakProtocolDB = New System.Windows.Forms.Button()
        Me.btnControllerSlovakProtocol = New System.Windows.Forms.Button()
        Me.btnArchive = New System.Windows.Forms.Button()
        Me.chkShowHelp = New System.Windows.Forms.CheckBox()
        Me.lblVersion = New System.Windows.Forms.Label()
        Me.btnEvaluationDetails = New System.Windows.Forms.Button()
        Me.btnSettings = New System.Windows.Forms.Button()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.btnPreview = New System.Windows.Forms.Button()
        Me.gpbReports = New System.Windows.Forms.GroupBox()
        Me.chkReportsAdditionalLanguage = New System.Windows.Forms.CheckBox()
        Me.cmbReportsAdditionalLanguage = New System.Windows.Forms.ComboBox()
        Me.optReportsNone = New System.Windows.Forms.RadioButton()
        Me.optReportsSelected = New System.Windows.Forms.RadioButton()
        Me.optReportsAll = New System.Windows.Forms.RadioButton()
        Me.lstReports = New System.Windows.Forms.ListView()
        Me.ColumnHeader1 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.gpbEvaluatedBy = New System.Windows.Forms.GroupBox()
        Me.cmbEvaluatedBy = New System.Windows.Forms.ComboBox()
        Me.dsEvaluatedBy = New System.Data.DataSet()
        Me.EvaluatedBy = New System.Data.DataTable()
        Me.DataColumn1 = CType(New System.Data.DataColumn(), System.Data.DataColumn)
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.chkInternationalCarriageOfPassengers = New System.Windows.Forms.CheckBox()
        Me.optVehiclesAll = New System.Windows.Forms.RadioButton()
        Me.lstVehicles = New System.Windows.Forms.ListView()
        Me.ColumnHeader4 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader5 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader6 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader7 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.colVehicleLastDownload = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader9 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader10 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.optVehiclesSelected = New System.Windows.Forms.RadioButton()
        Me.optVehiclesNone = New System.Windows.Forms.RadioButton()
        Me.btnRefreshDrivers = New System.Windows.Forms.Button()
        Me.btnDeleteDriver = New System.Windows.Forms.Button()
        Me.btnAddDriver = New System.Windows.Forms.Button()
        Me.optDriversClose = New System.Windows.Forms.RadioButton()
        Me.optDriversStandard = New System.Windows.Forms.RadioButton()
        Me.tabDriversVehicles = New System.Windows.Forms.TabControl()
        Me.tabDrivers = New System.Windows.Forms.TabPage()
        Me.tabVehicles = New System.Windows.Forms.TabPage()
        Me.gpbDriversVehicles = New System.Windows.Forms.GroupBox()
        Me.chkDetailedList = New System.Windows.Forms.CheckBox()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.ToolStripStatusLabel1 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripProgressBar1 = New System.Windows.Forms.ToolStripProgressBar()
        Me.picTDCS = New System.Windows.Forms.PictureBox()
        Me.picTISCompact = New System.Windows.Forms.PictureBox()
        Me.gpbSites.SuspendLayout()
        Me.gpbInfringements.SuspendLayout()
        Me.tabInfringementsEventsFaults.SuspendLayout()
        Me.tabInfringements.SuspendLayout()
        Me.tabEventsFaults.SuspendLayout()
        Me.gpbPeriod.SuspendLayout()
        CType(Me.udPeriodYear, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.udPeriodMonth, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.udPeriodLastDays, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.gpbReports.SuspendLayout()
        Me.gpbEvaluatedBy.SuspendLayout()
        CType(Me.dsEvaluatedBy, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.EvaluatedBy, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabDriversVehicles.SuspendLayout()
        Me.tabDrivers.SuspendLayout()
        Me.tabVehicles.SuspendLayout()
        Me.gpbDriversVehicles.SuspendLayout()
        Me.StatusStrip1.SuspendLayout()
        CType(Me.picTDCS, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picTISCompact, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'gpbSites
        '
        Me.gpbSites.Controls.Add(Me.lblSitesFind)
        Me.gpbSites.Controls.Add(Me.txtSitesFind)
        Me.gpbSites.Controls.Add(Me.btnCompanyDB)
        Me.gpbSites.Controls.Add(Me.optSitesNone)
        Me.gpbSites.Controls.Add(Me.optSitesSelected)
        Me.gpbSites.Controls.Add(Me.optSitesAll)
        Me.gpbSites.Controls.Add(Me.lstSites)
        Me.gpbSites.Location = New System.Drawing.Point(12, 67)
        Me.gpbSites.Name = "gpbSites"
        Me.gpbSites.Size = New System.Drawing.Size(298, 230)
        Me.gpbSites.TabIndex = 0
        Me.gpbSites.TabStop = False
        Me.gpbSites.Text = "Sites"
        '
        'lblSitesFind
        '
        Me.lblSitesFind.AutoSize = True
        Me.lblSitesFind.Location = New System.Drawing.Point(6, 205)
        Me.lblSitesFind.Name = "lblSitesFind"
        Me.lblSitesFind.Size = New System.Drawing.Size(40, 14)
        Me.lblSitesFind.TabIndex = 6
        Me.lblSitesFind.Text = "Find "
        Me.lblSitesFind.Visible = False
        '
        'txtSitesFind
        '
        Me.txtSitesFind.Location = New System.Drawing.Point(65, 202)
        Me.txtSitesFind.Name = "txtSitesFind"
        Me.txtSitesFind.Size = New System.Drawing.Size(131, 20)
        Me.txtSitesFind.TabIndex = 5
        Me.ToolTip1.SetToolTip(Me.txtSitesFind, "Find the sites in the list.")
        Me.txtSitesFind.Visible = False
        '
        'btnCompanyDB
        '
        Me.btnCompanyDB.Location = New System.Drawing.Point(202, 201)
        Me.btnCompanyDB.Name = "btnCompanyDB"
        Me.btnCompanyDB.Size = New System.Drawing.Size(90, 23)
        Me.btnCompanyDB.TabIndex = 4
        Me.btnCompanyDB.Text = "Company DB"
        Me.ToolTip1.SetToolTip(Me.btnCompanyDB, "Overview of the Javelin company database.")
        Me.btnCompanyDB.UseVisualStyleBackColor = True
        Me.btnCompanyDB.Visible = False
        '
        'optSitesNone
        '
        Me.optSitesNone.AutoSize = True
        Me.optSitesNone.Location = New System.Drawing.Point(164, 18)
        Me.optSitesNone.Name = "optSitesNone"
        Me.optSitesNone.Size = New System.Drawing.Size(58, 18)
        Me.optSitesNone.TabIndex = 3
        Me.optSitesNone.Text = "None"
        Me.ToolTip1.SetToolTip(Me.optSitesNone, "Click here to deselect all sites.")
        Me.optSitesNone.UseVisualStyleBackColor = True
        '
        'optSitesSelected
        '
        Me.optSitesSelected.AutoSize = True
        Me.optSitesSelected.Checked = True
        Me.optSitesSelected.Location = New System.Drawing.Point(79, 18)
        Me.optSitesSelected.Name = "optSitesSelected"
        Me.optSitesSelected.Size = New System.Drawing.Size(64, 18)
        Me.optSitesSelected.TabIndex = 2
        Me.optSitesSelected.TabStop = True
        Me.optSitesSelected.Text = "Selected"
        Me.ToolTip1.SetToolTip(Me.optSitesSelected, "Click here to select some sites.")
        Me.optSitesSelected.UseVisualStyleBackColor = True
        '
        'optSitesAll
        '
        Me.optSitesAll.AutoSize = True
        Me.optSitesAll.Location = New System.Drawing.Point(7, 18)
        Me.optSitesAll.Name = "optSitesAll"
        Me.optSitesAll.Size = New System.Drawing.Size(59, 18)
        Me.optSitesAll.TabIndex = 1
        Me.optSitesAll.Text = "All sites"
        Me.ToolTip1.SetToolTip(Me.optSitesAll, "Click here to select all sites.")
        Me.optSitesAll.UseVisualStyleBackColor = True
        '
        'lstSites
        '
        Me.lstSites.CheckBoxes = True
        Me.lstSites.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.colSitesName})
        Me.lstSites.FullRowSelect = True
        Me.lstSites.GridLines = True
        Me.lstSites.HideSelection = False
        Me.lstSites.Location = New System.Drawing.Point(7, 41)
        Me.lstSites.MultiSelect = False
        Me.lstSites.Name = "lstSites"
        Me.lstSites.Size = New System.Drawing.Size(285, 155)
        Me.lstSites.Sorting = System.Windows.Forms.SortOrder.Ascending
        Me.lstSites.TabIndex = 0
        Me.ToolTip1.SetToolTip(Me.lstSites, "List of sites. More sites can be selected using the checkbox.")
        Me.lstSites.UseCompatibleStateImageBehavior = False
        Me.lstSites.View = System.Windows.Forms.View.Details
        '
        'colSitesName
        '
        Me.colSitesName.Text = "Site"
        Me.colSitesName.Width = 250
        '
        'btnAssignDrivers
        '
        Me.btnAssignDrivers.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnAssignDrivers.Enabled = False
        Me.btnAssignDrivers.Location = New System.Drawing.Point(343, 335)
        Me.btnAssignDrivers.Name = "btnAssignDrivers"
        Me.btnAssignDrivers.Size = New System.Drawing.Size(75, 23)
        Me.btnAssignDrivers.TabIndex = 6
        Me.btnAssignDrivers.Text = "Set"
        Me.btnAssignDrivers.UseVisualStyleBackColor = True
        Me.btnAssignDrivers.Visible = False
        '
        'cmbAssignDriversCompanies
        '
        Me.cmbAssignDriversCompanies.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmbAssignDriversCompanies.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cmbAssignDriversCompanies.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbAssignDriversCompanies.Enabled = False
        Me.cmbAssignDriversCompanies.FormattingEnabled = True
        Me.cmbAssignDriversCompanies.Location = New System.Drawing.Point(227, 336)
        Me.cmbAssignDriversCompanies.Name = "cmbAssignDriversCompanies"
        Me.cmbAssignDriversCompanies.Size = New System.Drawing.Size(110, 22)
        Me.cmbAssignDriversCompanies.Sorted = True
        Me.cmbAssignDriversCompanies.TabIndex = 5
        Me.ToolTip1.SetToolTip(Me.cmbAssignDriversCompanies, "Set the company for the selected drivers to this company.")
        Me.cmbAssignDriversCompanies.Visible = False
        '
        'chkAssignDrivers
        '
        Me.chkAssignDrivers.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.chkAssignDrivers.AutoSize = True
        Me.chkAssignDrivers.Location = New System.Drawing.Point(12, 338)
        Me.chkAssignDrivers.Name = "chkAssignDrivers"
        Me.chkAssignDrivers.Size = New System.Drawing.Size(171, 18)
        Me.chkAssignDrivers.TabIndex = 4
        Me.chkAssignDrivers.Text = "Assign selected drivers to :"
        Me.chkAssignDrivers.UseVisualStyleBackColor = True
        Me.chkAssignDrivers.Visible = False
        '
        'optDriversNone
        '
        Me.optDriversNone.AutoSize = True
        Me.optDriversNone.Location = New System.Drawing.Point(161, 9)
        Me.optDriversNone.Name = "optDriversNone"
        Me.optDriversNone.Size = New System.Drawing.Size(58, 18)
        Me.optDriversNone.TabIndex = 3
        Me.optDriversNone.Text = "None"
        Me.ToolTip1.SetToolTip(Me.optDriversNone, "Click here to deselect all drivers.")
        Me.optDriversNone.UseVisualStyleBackColor = True
        '
        'optDriversSelected
        '
        Me.optDriversSelected.AutoSize = True
        Me.optDriversSelected.Checked = True
        Me.optDriversSelected.Location = New System.Drawing.Point(81, 9)
        Me.optDriversSelected.Name = "optDriversSelected"
        Me.optDriversSelected.Size = New System.Drawing.Size(60, 18)
        Me.optDriversSelected.TabIndex = 2
        Me.optDriversSelected.TabStop = True
        Me.optDriversSelected.Text = "Select"
        Me.ToolTip1.SetToolTip(Me.optDriversSelected, "Click here to select particular drivers.")
        Me.optDriversSelected.UseVisualStyleBackColor = True
        '
        'optDriversAll
        '
        Me.optDriversAll.AutoSize = True
        Me.optDriversAll.Location = New System.Drawing.Point(9, 9)
        Me.optDriversAll.Name = "optDriversAll"
        Me.optDriversAll.Size = New System.Drawing.Size(56, 18)
        Me.optDriversAll.TabIndex = 1
        Me.optDriversAll.Text = "All   "
        Me.ToolTip1.SetToolTip(Me.optDriversAll, "Click here to select all drivers.")
        Me.optDriversAll.UseVisualStyleBackColor = True
        '
        'lstDrivers
        '
        Me.lstDrivers.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lstDrivers.CheckBoxes = True
        Me.lstDrivers.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.colDriversName, Me.colDriversSite, Me.colDriversFirstActivity, Me.colDriversLastActivity, Me.colDriversLastDownload, Me.colDriversHasActivity, Me.colDriversClose, Me.colDriversCompDR, Me.colDriversCompWR})
        Me.lstDrivers.FullRowSelect = True
        Me.lstDrivers.GridLines = True
        Me.lstDrivers.Location = New System.Drawing.Point(9, 41)
        Me.lstDrivers.Name = "lstDrivers"
        Me.lstDrivers.Size = New System.Drawing.Size(417, 186)
        Me.lstDrivers.TabIndex = 0
        Me.ToolTip1.SetToolTip(Me.lstDrivers, resources.GetString("lstDrivers.ToolTip"))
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
        Me.colDriversFirstActivity.Text = "First activity"
        Me.colDriversFirstActivity.Width = 70
        '
        'colDriversLastActivity
        '
        Me.colDriversLastActivity.Text = "Last activ."
        Me.colDriversLastActivity.Width = 70
        '
        'colDriversLastDownload
        '
        Me.colDriversLastDownload.Text = "Last download"
        Me.colDriversLastDownload.Width = 70
        '
        'colDriversHasActivity
        '
        Me.colDriversHasActivity.Text = "Has activ."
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
        Me.colDriversCompDR.Text = "Comp DR"
        Me.colDriversCompDR.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.colDriversCompDR.Width = 70
        '
        'colDriversCompWR
        '
        Me.colDriversCompWR.Text = "Comp WR"
        Me.colDriversCompWR.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.colDriversCompWR.Width = 70
        '
        'gpbInfringements
        '
        Me.gpbInfringements.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gpbInfringements.Controls.Add(Me.chkDisplayAETRSelection)
        Me.gpbInfringements.Controls.Add(Me.chkDontCountPoints)
        Me.gpbInfringements.Controls.Add(Me.lblLegislationType)
        Me.gpbInfringements.Controls.Add(Me.cmbLegislationType)
        Me.gpbInfringements.Controls.Add(Me.tabInfringementsEventsFaults)
        Me.gpbInfringements.Controls.Add(Me.cmbInfringementsProfile)
        Me.gpbInfringements.Controls.Add(Me.btnInfringementsSaveToProfile)
        Me.gpbInfringements.Controls.Add(Me.optInfringementsProfile)
        Me.gpbInfringements.Location = New System.Drawing.Point(475, 303)
        Me.gpbInfringements.Name = "gpbInfringements"
        Me.gpbInfringements.Size = New System.Drawing.Size(420, 362)
        Me.gpbInfringements.TabIndex = 2
        Me.gpbInfringements.TabStop = False
        '
        'chkDisplayAETRSelection
        '
        Me.chkDisplayAETRSelection.Location = New System.Drawing.Point(161, 39)
        Me.chkDisplayAETRSelection.Name = "chkDisplayAETRSelection"
        Me.chkDisplayAETRSelection.Size = New System.Drawing.Size(253, 17)
        Me.chkDisplayAETRSelection.TabIndex = 26
        Me.chkDisplayAETRSelection.Text = "Display AETR frame selection box in reports"
        Me.ToolTip1.SetToolTip(Me.chkDisplayAETRSelection, "Display AETR frame selection box (including Not Known and 3 axe vehicle options e" & _
                "tc.) in all relevant reports")
        Me.chkDisplayAETRSelection.UseVisualStyleBackColor = True
        '
        'chkDontCountPoints
        '
        Me.chkDontCountPoints.AutoSize = True
        Me.chkDontCountPoints.Location = New System.Drawing.Point(6, 38)
        Me.chkDontCountPoints.Name = "chkDontCountPoints"
        Me.chkDontCountPoints.Size = New System.Drawing.Size(137, 18)
        Me.chkDontCountPoints.TabIndex = 25
        Me.chkDontCountPoints.Text = "Don't count points"
        Me.ToolTip1.SetToolTip(Me.chkDontCountPoints, "Points are not counted for selected infringements in the Infringements overview. " & _
                "Ticking this box it will stop counting of the selected points against the driver." & _
                "")
        Me.chkDontCountPoints.UseVisualStyleBackColor = True
        '
        'lblLegislationType
        '
        Me.lblLegislationType.AutoSize = True
        Me.lblLegislationType.Location = New System.Drawing.Point(3, 16)
        Me.lblLegislationType.Name = "lblLegislationType"
        Me.lblLegislationType.Size = New System.Drawing.Size(94, 14)
        Me.lblLegislationType.TabIndex = 24
        Me.lblLegislationType.Text = "Legislation type:"
        '
        'cmbLegislationType
        '
        Me.cmbLegislationType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbLegislationType.FormattingEnabled = True
        Me.cmbLegislationType.Items.AddRange(New Object() {"All (ADR, EMDT, ES)", "Motor Coach Operators", "Motor Coach Operators with Double Work Day"})
        Me.cmbLegislationType.Location = New System.Drawing.Point(110, 13)
        Me.cmbLegislationType.Name = "cmbLegislationType"
        Me.cmbLegislationType.Size = New System.Drawing.Size(304, 22)
        Me.cmbLegislationType.TabIndex = 23
        Me.ToolTip1.SetToolTip(Me.cmbLegislationType, "Display available legislations.")
        '
        'tabInfringementsEventsFaults
        '
        Me.tabInfringementsEventsFaults.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tabInfringementsEventsFaults.Controls.Add(Me.tabInfringements)
        Me.tabInfringementsEventsFaults.Controls.Add(Me.tabEventsFaults)
        Me.tabInfringementsEventsFaults.Location = New System.Drawing.Point(6, 62)
        Me.tabInfringementsEventsFaults.Name = "tabInfringementsEventsFaults"
        Me.tabInfringementsEventsFaults.SelectedIndex = 0
        Me.tabInfringementsEventsFaults.Size = New System.Drawing.Size(408, 266)
        Me.tabInfringementsEventsFaults.TabIndex = 22
        '
        'tabInfringements
        '
        Me.tabInfringements.Controls.Add(Me.btnLegislation)
        Me.tabInfringements.Controls.Add(Me.optInfringementsNone)
        Me.tabInfringements.Controls.Add(Me.optInfringementsSelected)
        Me.tabInfringements.Controls.Add(Me.optInfringementsAll)
        Me.tabInfringements.Controls.Add(Me.lstInfringements)
        Me.tabInfringements.ForeColor = System.Drawing.Color.Black
        Me.tabInfringements.Location = New System.Drawing.Point(4, 23)
        Me.tabInfringements.Name = "tabInfringements"
        Me.tabInfringements.Padding = New System.Windows.Forms.Padding(3)
        Me.tabInfringements.Size = New System.Drawing.Size(400, 239)
        Me.tabInfringements.TabIndex = 0
        Me.tabInfringements.Text = "Infringements"
        Me.tabInfringements.UseVisualStyleBackColor = True
        '
        'btnLegislation
        '
        Me.btnLegislation.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnLegislation.ImageIndex = 4
        Me.btnLegislation.ImageList = Me.ImageList1
        Me.btnLegislation.Location = New System.Drawing.Point(293, 7)
        Me.btnLegislation.Name = "btnLegislation"
        Me.btnLegislation.Size = New System.Drawing.Size(104, 26)
        Me.btnLegislation.TabIndex = 26
        Me.btnLegislation.Text = "EU Legislation"
        Me.btnLegislation.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.ToolTip1.SetToolTip(Me.btnLegislation, "Details of EU legislation.")
        Me.btnLegislation.UseVisualStyleBackColor = True
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Magenta
        Me.ImageList1.Images.SetKeyName(0, "")
        Me.ImageList1.Images.SetKeyName(1, "")
        Me.ImageList1.Images.SetKeyName(2, "")
        Me.ImageList1.Images.SetKeyName(3, "")
        Me.ImageList1.Images.SetKeyName(4, "help.gif")
        Me.ImageList1.Images.SetKeyName(5, "archive.gif")
        Me.ImageList1.Images.SetKeyName(6, "reportdriver.gif")
        Me.ImageList1.Images.SetKeyName(7, "reportdriver1.gif")
        '
        'optInfringementsNone
        '
        Me.optInfringementsNone.AutoSize = True
        Me.optInfringementsNone.Location = New System.Drawing.Point(163, 15)
        Me.optInfringementsNone.Name = "optInfringementsNone"
        Me.optInfringementsNone.Size = New System.Drawing.Size(58, 18)
        Me.optInfringementsNone.TabIndex = 25
        Me.optInfringementsNone.Text = "None"
        Me.ToolTip1.SetToolTip(Me.optInfringementsNone, "Click here to deselect all event types.")
        Me.optInfringementsNone.UseVisualStyleBackColor = True
        '
        'optInfringementsSelected
        '
        Me.optInfringementsSelected.AutoSize = True
        Me.optInfringementsSelected.Checked = True
        Me.optInfringementsSelected.Location = New System.Drawing.Point(78, 15)
        Me.optInfringementsSelected.Name = "optInfringementsSelected"
        Me.optInfringementsSelected.Size = New System.Drawing.Size(64, 18)
        Me.optInfringementsSelected.TabIndex = 24
        Me.optInfringementsSelected.TabStop = True
        Me.optInfringementsSelected.Text = "Selected"
        Me.ToolTip1.SetToolTip(Me.optInfringementsSelected, "Click here to select some infringements.")
        Me.optInfringementsSelected.UseVisualStyleBackColor = True
        '
        'optInfringementsAll
        '
        Me.optInfringementsAll.AutoSize = True
        Me.optInfringementsAll.Location = New System.Drawing.Point(6, 15)
        Me.optInfringementsAll.Name = "optInfringementsAll"
        Me.optInfringementsAll.Size = New System.Drawing.Size(59, 18)
        Me.optInfringementsAll.TabIndex = 23
        Me.optInfringementsAll.Text = "All   "
        Me.ToolTip1.SetToolTip(Me.optInfringementsAll, "Click here to select all infringement types.")
        Me.optInfringementsAll.UseVisualStyleBackColor = True
        '
        'lstInfringements
        '
        Me.lstInfringements.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lstInfringements.CheckBoxes = True
        Me.lstInfringements.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.colInfringementsDescription, Me.colInfringementsAbbr})
        Me.lstInfringements.FullRowSelect = True
        Me.lstInfringements.GridLines = True
        ListViewItem1.Checked = True
        ListViewItem1.StateImageIndex = 1
        ListViewItem1.Tag = "infringement1"
        ListViewItem2.Checked = True
        ListViewItem2.StateImageIndex = 1
        ListViewItem2.Tag = "infringement10"
        ListViewItem3.Checked = True
        ListViewItem3.StateImageIndex = 1
        ListViewItem3.Tag = "infringement11"
        ListViewItem4.Checked = True
        ListViewItem4.StateImageIndex = 1
        ListViewItem4.Tag = "infringement12"
        ListViewItem5.Checked = True
        ListViewItem5.StateImageIndex = 1
        ListViewItem5.Tag = "infringement13"
        ListViewItem6.Checked = True
        ListViewItem6.StateImageIndex = 1
        ListViewItem6.Tag = "infringement14"
        ListViewItem7.Checked = True
        ListViewItem7.StateImageIndex = 1
        ListViewItem7.Tag = "infringement15"
        ListViewItem8.Checked = True
        ListViewItem8.StateImageIndex = 1
        ListViewItem8.Tag = "infringement16"
        ListViewItem9.Checked = True
        ListViewItem9.StateImageIndex = 1
        ListViewItem9.Tag = "infringement17"
        ListViewItem10.Checked = True
        ListViewItem10.StateImageIndex = 1
        ListViewItem10.Tag = "infringement2"
        ListViewItem11.Checked = True
        ListViewItem11.StateImageIndex = 1
        ListViewItem11.Tag = "infringement3"
        ListViewItem12.Checked = True
        ListViewItem12.StateImageIndex = 1
        ListViewItem12.Tag = "infringement4"
        ListViewItem13.Checked = True
        ListViewItem13.StateImageIndex = 1
        ListViewItem13.Tag = "infringement5"
        ListViewItem14.Checked = True
        ListViewItem14.StateImageIndex = 1
        ListViewItem14.Tag = "infringement6"
        ListViewItem15.Checked = True
        ListViewItem15.StateImageIndex = 1
        ListViewItem15.Tag = "infringement7"
        Me.lstInfringements.Items.AddRange(New System.Windows.Forms.ListViewItem() {ListViewItem1, ListViewItem2, ListViewItem3, ListViewItem4, ListViewItem5, ListViewItem6, ListViewItem7, ListViewItem8, ListViewItem9, ListViewItem10, ListViewItem11, ListViewItem12, ListViewItem13, ListViewItem14, ListViewItem15})
        Me.lstInfringements.Location = New System.Drawing.Point(6, 39)
        Me.lstInfringements.Name = "lstInfringements"
        Me.lstInfringements.Size = New System.Drawing.Size(388, 190)
        Me.lstInfringements.TabIndex = 22
        Me.ToolTip1.SetToolTip(Me.lstInfringements, "List of infringement types. More infringements can be selected using checkboxes.")
        Me.lstInfringements.UseCompatibleStateImageBehavior = False
        Me.lstInfringements.View = System.Windows.Forms.View.Details
        '
        'colInfringementsDescription
        '
        Me.colInfringementsDescription.Text = "Infringement Type"
        Me.colInfringementsDescription.Width = 265
        '
        'colInfringementsAbbr
        '
        Me.colInfringementsAbbr.Text = "Abbreviation"
        Me.colInfringementsAbbr.Width = 91
        '
        'tabEventsFaults
        '
        Me.tabEventsFaults.Controls.Add(Me.optEventsFaultsNone)
        Me.tabEventsFaults.Controls.Add(Me.optEventsFaultsSelected)
        Me.tabEventsFaults.Controls.Add(Me.optEventsFaultsAll)
        Me.tabEventsFaults.Controls.Add(Me.lstEventsFaults)
        Me.tabEventsFaults.Location = New System.Drawing.Point(4, 23)
        Me.tabEventsFaults.Name = "tabEventsFaults"
        Me.tabEventsFaults.Padding = New System.Windows.Forms.Padding(3)
        Me.tabEventsFaults.Size = New System.Drawing.Size(400, 239)
        Me.tabEventsFaults.TabIndex = 1
        Me.tabEventsFaults.Text = "Events and Faults"
        Me.tabEventsFaults.UseVisualStyleBackColor = True
        '
        'optEventsFaultsNone
        '
        Me.optEventsFaultsNone.AutoSize = True
        Me.optEventsFaultsNone.Location = New System.Drawing.Point(163, 15)
        Me.optEventsFaultsNone.Name = "optEventsFaultsNone"
        Me.optEventsFaultsNone.Size = New System.Drawing.Size(58, 18)
        Me.optEventsFaultsNone.TabIndex = 29
        Me.optEventsFaultsNone.Text = "None"
        Me.ToolTip1.SetToolTip(Me.optEventsFaultsNone, "Click here to deselect all event and fault types.")
        Me.optEventsFaultsNone.UseVisualStyleBackColor = True
        '
        'optEventsFaultsSelected
        '
        Me.optEventsFaultsSelected.AutoSize = True
        Me.optEventsFaultsSelected.Checked = True
        Me.optEventsFaultsSelected.Location = New System.Drawing.Point(78, 15)
        Me.optEventsFaultsSelected.Name = "optEventsFaultsSelected"
        Me.optEventsFaultsSelected.Size = New System.Drawing.Size(64, 18)
        Me.optEventsFaultsSelected.TabIndex = 28
        Me.optEventsFaultsSelected.TabStop = True
        Me.optEventsFaultsSelected.Text = "Selected"
        Me.ToolTip1.SetToolTip(Me.optEventsFaultsSelected, "Click here to select some event or fault types.")
        Me.optEventsFaultsSelected.UseVisualStyleBackColor = True
        '
        'optEventsFaultsAll
        '
        Me.optEventsFaultsAll.AutoSize = True
        Me.optEventsFaultsAll.Location = New System.Drawing.Point(6, 15)
        Me.optEventsFaultsAll.Name = "optEventsFaultsAll"
        Me.optEventsFaultsAll.Size = New System.Drawing.Size(59, 18)
        Me.optEventsFaultsAll.TabIndex = 27
        Me.optEventsFaultsAll.Text = "All   "
        Me.ToolTip1.SetToolTip(Me.optEventsFaultsAll, "Click here to select all event and fault types.")
        Me.optEventsFaultsAll.UseVisualStyleBackColor = True
        '
        'lstEventsFaults
        '
        Me.lstEventsFaults.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lstEventsFaults.CheckBoxes = True
        Me.lstEventsFaults.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader2, Me.ColumnHeader3})
        Me.lstEventsFaults.FullRowSelect = True
        Me.lstEventsFaults.GridLines = True
        Me.lstEventsFaults.Location = New System.Drawing.Point(6, 39)
        Me.lstEventsFaults.Name = "lstEventsFaults"
        Me.lstEventsFaults.Size = New System.Drawing.Size(388, 194)
        Me.lstEventsFaults.TabIndex = 26
        Me.ToolTip1.SetToolTip(Me.lstEventsFaults, "List of events and faults. More types can be selected using the checkbox.")
        Me.lstEventsFaults.UseCompatibleStateImageBehavior = False
        Me.lstEventsFaults.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader2
        '
        Me.ColumnHeader2.Text = "Code"
        Me.ColumnHeader2.Width = 58
        '
        'ColumnHeader3
        '
        Me.ColumnHeader3.Text = "Event and fault type"
        Me.ColumnHeader3.Width = 295
        '
        'cmbInfringementsProfile
        '
        Me.cmbInfringementsProfile.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmbInfringementsProfile.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbInfringementsProfile.Enabled = False
        Me.cmbInfringementsProfile.FormattingEnabled = True
        Me.cmbInfringementsProfile.Location = New System.Drawing.Point(110, 335)
        Me.cmbInfringementsProfile.Name = "cmbInfringementsProfile"
        Me.cmbInfringementsProfile.Size = New System.Drawing.Size(185, 22)
        Me.cmbInfringementsProfile.TabIndex = 6
        '
        'btnInfringementsSaveToProfile
        '
        Me.btnInfringementsSaveToProfile.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnInfringementsSaveToProfile.Location = New System.Drawing.Point(302, 335)
        Me.btnInfringementsSaveToProfile.Name = "btnInfringementsSaveToProfile"
        Me.btnInfringementsSaveToProfile.Size = New System.Drawing.Size(112, 23)
        Me.btnInfringementsSaveToProfile.TabIndex = 5
        Me.btnInfringementsSaveToProfile.Text = "Save to selected"
        Me.ToolTip1.SetToolTip(Me.btnInfringementsSaveToProfile, "Save current infringement selection to selected profile.")
        Me.btnInfringementsSaveToProfile.UseVisualStyleBackColor = True
        '
        'optInfringementsProfile
        '
        Me.optInfringementsProfile.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.optInfringementsProfile.AutoSize = True
        Me.optInfringementsProfile.Location = New System.Drawing.Point(6, 336)
        Me.optInfringementsProfile.Name = "optInfringementsProfile"
        Me.optInfringementsProfile.Size = New System.Drawing.Size(86, 18)
        Me.optInfringementsProfile.TabIndex = 4
        Me.optInfringementsProfile.Text = "Profile"
        Me.ToolTip1.SetToolTip(Me.optInfringementsProfile, "Click here to select infringements using one of the presaved profiles.")
        Me.optInfringementsProfile.UseVisualStyleBackColor = True
        '
        'gpbPeriod
        '
        Me.gpbPeriod.Controls.Add(Me.chkUTC)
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
        Me.gpbPeriod.Location = New System.Drawing.Point(317, 67)
        Me.gpbPeriod.Name = "gpbPeriod"
        Me.gpbPeriod.Size = New System.Drawing.Size(240, 185)
        Me.gpbPeriod.TabIndex = 3
        Me.gpbPeriod.TabStop = False
        Me.gpbPeriod.Text = "In the period"
        '
        'chkUTC
        '
        Me.chkUTC.AutoSize = True
        Me.chkUTC.Location = New System.Drawing.Point(6, 162)
        Me.chkUTC.Name = "chkUTC"
        Me.chkUTC.Size = New System.Drawing.Size(127, 18)
        Me.chkUTC.TabIndex = 12
        Me.chkUTC.Text = "Use UTC Timezone"
        Me.chkUTC.UseVisualStyleBackColor = True
        Me.chkUTC.Visible = False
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
        Me.lblPeriodLastDays.Size = New System.Drawing.Size(21, 14)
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
        Me.udPeriodLastDays.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'optPeriodLastDays
        '
        Me.optPeriodLastDays.AutoSize = True
        Me.optPeriodLastDays.Location = New System.Drawing.Point(6, 137)
        Me.optPeriodLastDays.Name = "optPeriodLastDays"
        Me.optPeriodLastDays.Size = New System.Drawing.Size(133, 18)
        Me.optPeriodLastDays.TabIndex = 7
        Me.optPeriodLastDays.Text = "Last            days"
        Me.ToolTip1.SetToolTip(Me.optPeriodLastDays, "Click here for definition of the period as a total number of days from a date befo" & _
                "re today to today."&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"")
        Me.optPeriodLastDays.UseVisualStyleBackColor = True
        '
        'dtpPeriodIndividualTo
        '
        Me.dtpPeriodIndividualTo.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpPeriodIndividualTo.Location = New System.Drawing.Point(134, 102)
        Me.dtpPeriodIndividualTo.Name = "dtpPeriodIndividualTo"
        Me.dtpPeriodIndividualTo.Size = New System.Drawing.Size(100, 20)
        Me.dtpPeriodIndividualTo.TabIndex = 6
        Me.ToolTip1.SetToolTip(Me.dtpPeriodIndividualTo, "Select the last day of the individual period."&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"")
        '
        'dtpPeriodIndividualFrom
        '
        Me.dtpPeriodIndividualFrom.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpPeriodIndividualFrom.Location = New System.Drawing.Point(134, 79)
        Me.dtpPeriodIndividualFrom.Name = "dtpPeriodIndividualFrom"
        Me.dtpPeriodIndividualFrom.Size = New System.Drawing.Size(100, 20)
        Me.dtpPeriodIndividualFrom.TabIndex = 5
        Me.ToolTip1.SetToolTip(Me.dtpPeriodIndividualFrom, "Select the first day of the individual period."&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"")
        '
        'lblPeriodIndividualTo
        '
        Me.lblPeriodIndividualTo.AutoSize = True
        Me.lblPeriodIndividualTo.Location = New System.Drawing.Point(100, 105)
        Me.lblPeriodIndividualTo.Name = "lblPeriodIndividualTo"
        Me.lblPeriodIndividualTo.Size = New System.Drawing.Size(19, 14)
        Me.lblPeriodIndividualTo.TabIndex = 4
        Me.lblPeriodIndividualTo.Text = "To:"
        '
        'lblPeriodIndividualFrom
        '
        Me.lblPeriodIndividualFrom.AutoSize = True
        Me.lblPeriodIndividualFrom.Location = New System.Drawing.Point(100, 82)
        Me.lblPeriodIndividualFrom.Name = "lblPeriodIndividualFrom"
        Me.lblPeriodIndividualFrom.Size = New System.Drawing.Size(19, 14)
        Me.lblPeriodIndividualFrom.TabIndex = 3
        Me.lblPeriodIndividualFrom.Text = "Fro:"
        '
        'optPeriodIndividual
        '
        Me.optPeriodIndividual.AutoSize = True
        Me.optPeriodIndividual.Location = New System.Drawing.Point(6, 53)
        Me.optPeriodIndividual.Name = "optPeriodIndividual"
        Me.optPeriodIndividual.Size = New System.Drawing.Size(105, 18)
        Me.optPeriodIndividual.TabIndex = 2
        Me.optPeriodIndividual.Text = "Individual"
        Me.ToolTip1.SetToolTip(Me.optPeriodIndividual, "Click here for definition of the period by the first and last date of the period." & _
                ""&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"")
        Me.optPeriodIndividual.UseVisualStyleBackColor = True
        '
        'optPeriodMonth
        '
        Me.optPeriodMonth.AutoSize = True
        Me.optPeriodMonth.Checked = True
        Me.optPeriodMonth.Location = New System.Drawing.Point(6, 19)
        Me.optPeriodMonth.Name = "optPeriodMonth"
        Me.optPeriodMonth.Size = New System.Drawing.Size(105, 18)
        Me.optPeriodMonth.TabIndex = 0
        Me.optPeriodMonth.TabStop = True
        Me.optPeriodMonth.Text = "Month"
        Me.ToolTip1.SetToolTip(Me.optPeriodMonth, "Click here to define the period according to particular month."&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"")
        Me.optPeriodMonth.UseVisualStyleBackColor = True
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.DarkGray
        Me.Panel1.Controls.Add(Me.btnReportsDB)
        Me.Panel1.Controls.Add(Me.btnInfringementsDrivers)
        Me.Panel1.Controls.Add(Me.btnInfringementsPlus)
        Me.Panel1.Controls.Add(Me.btnControllerSlovakProtocolDB)
        Me.Panel1.Controls.Add(Me.btnControllerSlovakProtocol)
        Me.Panel1.Controls.Add(Me.btnArchive)
        Me.Panel1.Controls.Add(Me.chkShowHelp)
        Me.Panel1.Controls.Add(Me.lblVersion)
        Me.Panel1.Controls.Add(Me.btnEvaluationDetails)
        Me.Panel1.Controls.Add(Me.btnSettings)
        Me.Panel1.Controls.Add(Me.btnCancel)
        Me.Panel1.Controls.Add(Me.btnPreview)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(909, 61)
        Me.Panel1.TabIndex = 4
        '
        'btnReportsDB
        '
        Me.btnReportsDB.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnReportsDB.ImageIndex = 0
        Me.btnReportsDB.ImageList = Me.ImageList1
        Me.btnReportsDB.Location = New System.Drawing.Point(158, 8)
        Me.btnReportsDB.Name = "btnReportsDB"
        Me.btnReportsDB.Size = New System.Drawing.Size(85, 42)
        Me.btnReportsDB.TabIndex = 12
        Me.btnReportsDB.Text = "Company DB"
        Me.btnReportsDB.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ToolTip1.SetToolTip(Me.btnReportsDB, "Overview of the Javelin company database and electronic storage. Individual compa" & _
                "nies can be selected according to the varied search criteria.")
        Me.btnReportsDB.UseVisualStyleBackColor = True
        '
        'btnInfringementsDrivers
        '
        Me.btnInfringementsDrivers.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnInfringementsDrivers.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnInfringementsDrivers.ImageIndex = 6
        Me.btnInfringementsDrivers.ImageList = Me.ImageList1
        Me.btnInfringementsDrivers.Location = New System.Drawing.Point(615, 8)
        Me.btnInfringementsDrivers.Name = "btnInfringementsDrivers"
        Me.btnInfringementsDrivers.Size = New System.Drawing.Size(91, 42)
        Me.btnInfringementsDrivers.TabIndex = 11
        Me.btnInfringementsDrivers.Text = "Infringements"
        Me.btnInfringementsDrivers.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ToolTip1.SetToolTip(Me.btnInfringementsDrivers, "Generate the reports Infringements by Controller/Driver/Vehicle." & _
                ""&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"")
        Me.btnInfringementsDrivers.UseVisualStyleBackColor = True
        Me.btnInfringementsDrivers.Visible = False
        '
        'btnInfringementsPlus
        '
        Me.btnInfringementsPlus.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnInfringementsPlus.Location = New System.Drawing.Point(712, 8)
        Me.btnInfringementsPlus.Name = "btnInfringementsPlus"
        Me.btnInfringementsPlus.Size = New System.Drawing.Size(106, 23)
        Me.btnInfringementsPlus.TabIndex = 10
        Me.btnInfringementsPlus.Text = "Infringements+"
        Me.btnInfringementsPlus.UseVisualStyleBackColor = True
        Me.btnInfringementsPlus.Visible = False
        '
        'btnControllerSlovakProtocolDB
        '
        Me.btnControllerSlovakProtocolDB.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnControllerSlovakProtocolDB.ImageIndex = 0
        Me.btnControllerSlovakProtocolDB.ImageList = Me.ImageList1
        Me.btnControllerSlovakProtocolDB.Location = New System.Drawing.Point(544, 8)
        Me.btnControllerSlovakProtocolDB.Name = "btnControllerSlovakProtocolDB"
        Me.btnControllerSlovakProtocolDB.Size = New System.Drawing.Size(83, 42)
        Me.btnControllerSlovakProtocolDB.TabIndex = 9
        Me.btnControllerSlovakProtocolDB.Text = "DB of Protocols"
        Me.btnControllerSlovakProtocolDB.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ToolTip1.SetToolTip(Me.btnControllerSlovakProtocolDB, "Overview of the Elmezo Database of Controllers." & _
                ""&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"")
        Me.btnControllerSlovakProtocolDB.UseVisualStyleBackColor = True
        Me.btnControllerSlovakProtocolDB.Visible = False
        '
        'btnControllerSlovakProtocol
        '
        Me.btnControllerSlovakProtocol.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnControllerSlovakProtocol.ImageIndex = 0
        Me.btnControllerSlovakProtocol.ImageList = Me.ImageList1
        Me.btnControllerSlovakProtocol.Location = New System.Drawing.Point(483, 8)
        Me.btnControllerSlovakProtocol.Name = "btnControllerSlovakProtocol"
        Me.btnControllerSlovakProtocol.Size = New System.Drawing.Size(57, 42)
        Me.btnControllerSlovakProtocol.TabIndex = 7
        Me.btnControllerSlovakProtocol.Text = "Protocol"
        Me.btnControllerSlovakProtocol.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ToolTip1.SetToolTip(Me.btnControllerSlovakProtocol, "Protocol of the Slovakian Control." & _
                ""&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"")
        Me.btnControllerSlovakProtocol.UseVisualStyleBackColor = True
        Me.btnControllerSlovakProtocol.Visible = False
        '
        'btnArchive
        '
        Me.btnArchive.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnArchive.ImageIndex = 5
        Me.btnArchive.ImageList = Me.ImageList1
        Me.btnArchive.Location = New System.Drawing.Point(402, 8)
        Me.btnArchive.Name = "btnArchive"
        Me.btnArchive.Size = New System.Drawing.Size(75, 42)
        Me.btnArchive.TabIndex = 6
        Me.btnArchive.Text = "Archive"
        Me.btnArchive.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ToolTip1.SetToolTip(Me.btnArchive, "Select old archive created by Javelin previous versions or user own projects.")
        Me.btnArchive.UseVisualStyleBackColor = True
        Me.btnArchive.Visible = False
        '
        'chkShowHelp
        '
        Me.chkShowHelp.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.chkShowHelp.AutoSize = True
        Me.chkShowHelp.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkShowHelp.Location = New System.Drawing.Point(712, 32)
        Me.chkShowHelp.Name = "chkShowHelp"
        Me.chkShowHelp.Size = New System.Drawing.Size(183, 18)
        Me.chkShowHelp.TabIndex = 5
        Me.chkShowHelp.Text = "Show help and tooltips"
        Me.ToolTip1.SetToolTip(Me.chkShowHelp, "Short descriptions (tooltips) and help (guidlines & examples) will be shown when " & _
                "selecting any control(it prolongs process of loading selections)."&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"")
        Me.chkShowHelp.UseVisualStyleBackColor = True
        '
        'lblVersion
        '
        Me.lblVersion.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblVersion.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblVersion.Location = New System.Drawing.Point(802, 8)
        Me.lblVersion.Name = "lblVersion"
        Me.lblVersion.Size = New System.Drawing.Size(107, 15)
        Me.lblVersion.TabIndex = 4
        Me.lblVersion.Text = "Version:"
        Me.lblVersion.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.lblVersion, "Actual version of Javelin program."&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"")
        '
        'btnEvaluationDetails
        '
        Me.btnEvaluationDetails.Enabled = False
        Me.btnEvaluationDetails.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnEvaluationDetails.ImageIndex = 3
        Me.btnEvaluationDetails.ImageList = Me.ImageList1
        Me.btnEvaluationDetails.Location = New System.Drawing.Point(249, 8)
        Me.btnEvaluationDetails.Name = "btnEvaluationDetails"
        Me.btnEvaluationDetails.Size = New System.Drawing.Size(66, 42)
        Me.btnEvaluationDetails.TabIndex = 3
        Me.btnEvaluationDetails.Text = "Details"
        Me.btnEvaluationDetails.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ToolTip1.SetToolTip(Me.btnEvaluationDetails, "Text box for storing additional details about evaluation, e.g. Drivers Cards statu" & _
                "s or Manual Counters.")
        Me.btnEvaluationDetails.UseVisualStyleBackColor = True
        '
        'btnSettings
        '
        Me.btnSettings.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnSettings.ImageIndex = 2
        Me.btnSettings.ImageList = Me.ImageList1
        Me.btnSettings.Location = New System.Drawing.Point(321, 8)
        Me.btnSettings.Name = "btnSettings"
        Me.btnSettings.Size = New System.Drawing.Size(75, 42)
        Me.btnSettings.TabIndex = 2
        Me.btnSettings.Text = "Settings"
        Me.btnSettings.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ToolTip1.SetToolTip(Me.btnSettings, "Program settings of evaluation and analysis."&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"")
        Me.btnSettings.UseVisualStyleBackColor = True
        '
        'btnCancel
        '
        Me.btnCancel.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnCancel.ImageIndex = 1
        Me.btnCancel.ImageList = Me.ImageList1
        Me.btnCancel.Location = New System.Drawing.Point(12, 8)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(54, 42)
        Me.btnCancel.TabIndex = 1
        Me.btnCancel.Text = "Exit"
        Me.btnCancel.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ToolTip1.SetToolTip(Me.btnCancel, "Close Javelin program."&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"")
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'btnPreview
        '
        Me.btnPreview.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnPreview.ImageIndex = 0
        Me.btnPreview.ImageList = Me.ImageList1
        Me.btnPreview.Location = New System.Drawing.Point(72, 8)
        Me.btnPreview.Name = "btnPreview"
        Me.btnPreview.Size = New System.Drawing.Size(80, 42)
        Me.btnPreview.TabIndex = 0
        Me.btnPreview.Text = "Evaluate"
        Me.btnPreview.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ToolTip1.SetToolTip(Me.btnPreview, "Start evaluation and generation the reports according to selections above."&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"")
        Me.btnPreview.UseVisualStyleBackColor = True
        '
        'gpbReports
        '
        Me.gpbReports.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gpbReports.Controls.Add(Me.chkReportsAdditionalLanguage)
        Me.gpbReports.Controls.Add(Me.cmbReportsAdditionalLanguage)
        Me.gpbReports.Controls.Add(Me.optReportsNone)
        Me.gpbReports.Controls.Add(Me.optReportsSelected)
        Me.gpbReports.Controls.Add(Me.optReportsAll)
        Me.gpbReports.Controls.Add(Me.lstReports)
        Me.gpbReports.Location = New System.Drawing.Point(563, 67)
        Me.gpbReports.Name = "gpbReports"
        Me.gpbReports.Size = New System.Drawing.Size(332, 230)
        Me.gpbReports.TabIndex = 5
        Me.gpbReports.TabStop = False
        Me.gpbReports.Text = "Reports"
        '
        'chkReportsAdditionalLanguage
        '
        Me.chkReportsAdditionalLanguage.AutoSize = True
        Me.chkReportsAdditionalLanguage.Location = New System.Drawing.Point(7, 206)
        Me.chkReportsAdditionalLanguage.Name = "chkReportsAdditionalLanguage"
        Me.chkReportsAdditionalLanguage.Size = New System.Drawing.Size(167, 18)
        Me.chkReportsAdditionalLanguage.TabIndex = 6
        Me.chkReportsAdditionalLanguage.Text = "Add additional language:"
        Me.ToolTip1.SetToolTip(Me.chkReportsAdditionalLanguage, "Select an additional language to the default English version of the reports."&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"")
        Me.chkReportsAdditionalLanguage.UseVisualStyleBackColor = True
        '
        'cmbReportsAdditionalLanguage
        '
        Me.cmbReportsAdditionalLanguage.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbReportsAdditionalLanguage.Enabled = False
        Me.cmbReportsAdditionalLanguage.FormattingEnabled = True
        Me.cmbReportsAdditionalLanguage.Location = New System.Drawing.Point(218, 202)
        Me.cmbReportsAdditionalLanguage.Name = "cmbReportsAdditionalLanguage"
        Me.cmbReportsAdditionalLanguage.Size = New System.Drawing.Size(70, 22)
        Me.cmbReportsAdditionalLanguage.TabIndex = 5
        '
        'optReportsNone
        '
        Me.optReportsNone.AutoSize = True
        Me.optReportsNone.Location = New System.Drawing.Point(164, 18)
        Me.optReportsNone.Name = "optReportsNone"
        Me.optReportsNone.Size = New System.Drawing.Size(58, 18)
        Me.optReportsNone.TabIndex = 4
        Me.optReportsNone.Text = "None"
        Me.ToolTip1.SetToolTip(Me.optReportsNone, "Click here to deselect all reports.")
        Me.optReportsNone.UseVisualStyleBackColor = True
        '
        'optReportsSelected
        '
        Me.optReportsSelected.AutoSize = True
        Me.optReportsSelected.Checked = True
        Me.optReportsSelected.Location = New System.Drawing.Point(79, 18)
        Me.optReportsSelected.Name = "optReportsSelected"
        Me.optReportsSelected.Size = New System.Drawing.Size(64, 18)
        Me.optReportsSelected.TabIndex = 2
        Me.optReportsSelected.TabStop = True
        Me.optReportsSelected.Text = "Selected"
        Me.ToolTip1.SetToolTip(Me.optReportsSelected, "Click here to select some reports.")
        Me.optReportsSelected.UseVisualStyleBackColor = True
        '
        'optReportsAll
        '
        Me.optReportsAll.AutoSize = True
        Me.optReportsAll.Location = New System.Drawing.Point(7, 18)
        Me.optReportsAll.Name = "optReportsAll"
        Me.optReportsAll.Size = New System.Drawing.Size(59, 18)
        Me.optReportsAll.TabIndex = 1
        Me.optReportsAll.Text = "All   "
        Me.ToolTip1.SetToolTip(Me.optReportsAll, "Click here to select all reports.")
        Me.optReportsAll.UseVisualStyleBackColor = True
        '
        'lstReports
        '
        Me.lstReports.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lstReports.CheckBoxes = True
        Me.lstReports.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1})
        Me.lstReports.FullRowSelect = True
        Me.lstReports.GridLines = True
        ListViewGroup1.Header = "Period"
        ListViewGroup1.Name = "Period"
        ListViewGroup2.Header = "Infringements"
        ListViewGroup2.Name = "Infringements"
        ListViewGroup3.Header = "Reports"
        ListViewGroup3.Name = "Reports"
        Me.lstReports.Groups.AddRange(New System.Windows.Forms.ListViewGroup() {ListViewGroup1, ListViewGroup2, ListViewGroup3})
        Me.lstReports.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.None
        ListViewItem16.Checked = True
        ListViewItem16.Group = ListViewGroup1
        ListViewItem16.StateImageIndex = 1
        ListViewItem16.Tag = "report11"
        ListViewItem16.ToolTipText = "Reports of Archive period and Selected period."
        ListViewItem17.Checked = True
        ListViewItem17.Group = ListViewGroup1
        ListViewItem17.StateImageIndex = 1
        ListViewItem17.Tag = "report12"
        ListViewItem17.ToolTipText = "Summary information contained in the evaluation. For Archive period and Selecte" & _
            "d period is calculated."
        ListViewItem18.Checked = True
        ListViewItem18.Group = ListViewGroup2
        ListViewItem18.StateImageIndex = 1
        ListViewItem18.Tag = "report21"
        ListViewItem18.ToolTipText = "Details of the selected infringement types for the Archive, Selected and particul" & _
            "ar months (if any). It is possible to select the displayed group of each type " & _
            "of infringements (Infringements, Faults and Events)."
        ListViewItem19.Checked = True
        ListViewItem19.Group = ListViewGroup2
        ListViewItem19.StateImageIndex = 1
        ListViewItem19.Tag = "report22"
        ListViewItem19.ToolTipText = "Details of the selected infringement types for the Archive period."
        ListViewItem20.Checked = True
        ListViewItem20.Group = ListViewGroup2
        ListViewItem20.StateImageIndex = 1
        ListViewItem20.Tag = "report23"
        ListViewItem20.ToolTipText = "Details of the selected fault types for the Archive, Selected and particular months (if any)."
        ListViewItem21.Checked = True
        ListViewItem21.Group = ListViewGroup2
        ListViewItem21.StateImageIndex = 1
        ListViewItem21.Tag = "report24"
        ListViewItem21.ToolTipText = "Details of the selected infringement types for particular months."
        ListViewItem22.Checked = True
        ListViewItem22.Group = ListViewGroup2
        ListViewItem22.StateImageIndex = 1
        ListViewItem22.Tag = "report25"
        ListViewItem22.ToolTipText = "Details of the Minimum Rest Time infringements due to possible execption. Shows " & _
            "the differences caused by the different points of view of the regulation ES and" & _
            " EMDT in Spain."
        ListViewItem23.Checked = True
        ListViewItem23.Group = ListViewGroup2
        ListViewItem23.StateImageIndex = 1
        ListViewItem23.Tag = "report212"
        ListViewItem23.ToolTipText = "Report of the infringements according to TCS version."
        ListViewItem24.Checked = True
        ListViewItem24.Group = ListViewGroup2
        ListViewItem24.StateImageIndex = 1
        ListViewItem24.Tag = "report26"
        ListViewItem24.ToolTipText = "Overview of the Infringement type selection and any selected flags for individual" & _
            " reports."
        ListViewItem25.Checked = True
        ListViewItem25.Group = ListViewGroup2
        ListViewItem25.StateImageIndex = 1
        ListViewItem25.Tag = "report27"
        ListViewItem25.ToolTipText = "Comparison of the infringements, faults and events in one table for particular dr" & _
            "ivers."
        ListViewItem26.Checked = True
        ListViewItem26.Group = ListViewGroup2
        ListViewItem26.StateImageIndex = 1
        ListViewItem26.Tag = "report28"
        ListViewItem26.ToolTipText = "All details of every infringement."
        ListViewItem27.Checked = True
        ListViewItem27.Group = ListViewGroup2
        ListViewItem27.StateImageIndex = 1
        ListViewItem27.Tag = "report29"
        ListViewItem27.ToolTipText = "Details of the selected infringement types for the Archive, Selected and particul" & _
            "ar months (if any).  It is possible to select the displayed group of each type " & _
            "of infringements (Infringements, Faults and Events)."
        ListViewItem28.Checked = True
        ListViewItem28.Group = ListViewGroup2
        ListViewItem28.StateImageIndex = 1
        ListViewItem28.Tag = "report30"
        ListViewItem28.ToolTipText = "Reports for every selected site within the selected company archive."
        ListViewItem29.Checked = True
        ListViewItem29.Group = ListViewGroup2
        ListViewItem29.StateImageIndex = 1
        ListViewItem29.Tag = "report21pie"
        ListViewItem30.Group = ListViewGroup3
        ListViewItem30.StateImageIndex = 0
        ListViewItem30.Tag = "report31"
        ListViewItem30.ToolTipText = "Reports of any necessary controll period."
        ListViewItem31.Group = ListViewGroup3
        ListViewItem31.StateImageIndex = 0
        ListViewItem31.Tag = "report41"
        ListViewItem31.ToolTipText = "Infringements sorted by controller for every selected site within the selected co" & _
            "mpany archive and additional Rotterdam reports in Analysis view."
        ListViewItem32.Group = ListViewGroup3
        ListViewItem32.StateImageIndex = 0
        ListViewItem32.Tag = "report42"
        ListViewItem32.ToolTipText = "Infringements sorted by driver for every selected site within the selected compan" & _
            "y archive and additional Rotterdam reports in Analysis view."
        ListViewItem33.Group = ListViewGroup3
        ListViewItem33.StateImageIndex = 0
        ListViewItem33.Tag = "report43"
        Me.lstReports.Items.AddRange(New System.Windows.Forms.ListViewItem() {ListViewItem16, ListViewItem17, ListViewItem18, ListViewItem19, ListViewItem20, ListViewItem21, ListViewItem22, ListViewItem23, ListViewItem24, ListViewItem25, ListViewItem26, ListViewItem27, ListViewItem28, ListViewItem29, ListViewItem30, ListViewItem31, ListViewItem32, ListViewItem33})
        Me.lstReports.Location = New System.Drawing.Point(7, 41)
        Me.lstReports.Name = "lstReports"
        Me.lstReports.ShowItemToolTips = True
        Me.lstReports.Size = New System.Drawing.Size(319, 155)
        Me.lstReports.TabIndex = 0
        Me.lstReports.UseCompatibleStateImageBehavior = False
        Me.lstReports.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Text = "Report"
        Me.ColumnHeader1.Width = 263
        '
        'gpbEvaluatedBy
        '
        Me.gpbEvaluatedBy.Controls.Add(Me.cmbEvaluatedBy)
        Me.gpbEvaluatedBy.Location = New System.Drawing.Point(317, 254)
        Me.gpbEvaluatedBy.Name = "gpbEvaluatedBy"
        Me.gpbEvaluatedBy.Size = New System.Drawing.Size(240, 43)
        Me.gpbEvaluatedBy.TabIndex = 6
        Me.gpbEvaluatedBy.TabStop = False
        Me.gpbEvaluatedBy.Text = "Evaluated by"
        '
        'cmbEvaluatedBy
        '
        Me.cmbEvaluatedBy.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cmbEvaluatedBy.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbEvaluatedBy.FormattingEnabled = True
        Me.cmbEvaluatedBy.Location = New System.Drawing.Point(7, 15)
        Me.cmbEvaluatedBy.Name = "cmbEvaluatedBy"
        Me.cmbEvaluatedBy.Size = New System.Drawing.Size(227, 22)
        Me.cmbEvaluatedBy.Sorted = True
        Me.cmbEvaluatedBy.TabIndex = 0
        Me.ToolTip1.SetToolTip(Me.cmbEvaluatedBy, "Add or select from drop down list the name of company or company department owner" & _
                " of the evaluation.")
        '
        'dsEvaluatedBy
        '
        Me.dsEvaluatedBy.DataSetName = "NewDataSet"
        Me.dsEvaluatedBy.Tables.AddRange(New System.Data.DataTable() {Me.EvaluatedBy})
        '
        'EvaluatedBy
        '
        Me.EvaluatedBy.Columns.AddRange(New System.Data.DataColumn() {Me.DataColumn1})
        Me.EvaluatedBy.TableName = "EvaluatedBy"
        '
        'DataColumn1
        '
        Me.DataColumn1.ColumnName = "Name"
        '
        'ToolTip1
        '
        Me.ToolTip1.AutoPopDelay = 30000
        Me.ToolTip1.InitialDelay = 2000
        Me.ToolTip1.IsBalloon = True
        Me.ToolTip1.ReshowDelay = 100
        Me.ToolTip1.ShowAlways = True
        Me.ToolTip1.ToolTipIcon = System.Windows.Forms.ToolTipIcon.Info
        Me.ToolTip1.ToolTipTitle = "Help and Tips:"
        '
        'chkInternationalCarriageOfPassengers
        '
        Me.chkInternationalCarriageOfPassengers.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.chkInternationalCarriageOfPassengers.Location = New System.Drawing.Point(286, 3)
        Me.chkInternationalCarriageOfPassengers.Name = "chkInternationalCarriageOfPassengers"
        Me.chkInternationalCarriageOfPassengers.Size = New System.Drawing.Size(140, 32)
        Me.chkInternationalCarriageOfPassengers.TabIndex = 7
        Me.chkInternationalCarriageOfPassengers.Text = "International carriage of passengers"
        Me.ToolTip1.SetToolTip(Me.chkInternationalCarriageOfPassengers, "Evaluation of the drivers below will be considered as International carriage of p" & _
                "assengers.")
        Me.chkInternationalCarriageOfPassengers.UseVisualStyleBackColor = True
        '
        'optVehiclesAll
        '
        Me.optVehiclesAll.AutoSize = True
        Me.optVehiclesAll.Location = New System.Drawing.Point(9, 9)
        Me.optVehiclesAll.Name = "optVehiclesAll"
        Me.optVehiclesAll.Size = New System.Drawing.Size(59, 18)
        Me.optVehiclesAll.TabIndex = 5
        Me.optVehiclesAll.Text = "All   "
        Me.ToolTip1.SetToolTip(Me.optVehiclesAll, "Click here to select all vehicles.")
        Me.optVehiclesAll.UseVisualStyleBackColor = True
        '
        'lstVehicles
        '
        Me.lstVehicles.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lstVehicles.CheckBoxes = True
        Me.lstVehicles.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader4, Me.ColumnHeader5, Me.ColumnHeader6, Me.ColumnHeader7, Me.colVehicleLastDownload, Me.ColumnHeader9, Me.ColumnHeader10})
        Me.lstVehicles.FullRowSelect = True
        Me.lstVehicles.GridLines = True
        Me.lstVehicles.Location = New System.Drawing.Point(9, 41)
        Me.lstVehicles.Name = "lstVehicles"
        Me.lstVehicles.Size = New System.Drawing.Size(420, 218)
        Me.lstVehicles.TabIndex = 4
        Me.ToolTip1.SetToolTip(Me.lstVehicles, resources.GetString("lstVehicles.ToolTip"))
        Me.lstVehicles.UseCompatibleStateImageBehavior = False
        Me.lstVehicles.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader4
        '
        Me.ColumnHeader4.Text = "Name"
        Me.ColumnHeader4.Width = 125
        '
        'ColumnHeader5
        '
        Me.ColumnHeader5.Text = "Site"
        Me.ColumnHeader5.Width = 82
        '
        'ColumnHeader6
        '
        Me.ColumnHeader6.Text = "First activity"
        Me.ColumnHeader6.Width = 70
        '
        'ColumnHeader7
        '
        Me.ColumnHeader7.Text = "Last activ."
        Me.ColumnHeader7.Width = 70
        '
        'colVehicleLastDownload
        '
        Me.colVehicleLastDownload.Text = "Last download"
        Me.colVehicleLastDownload.Width = 70
        '
        'ColumnHeader9
        '
        Me.ColumnHeader9.Text = "Has activ."
        Me.ColumnHeader9.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ColumnHeader9.Width = 70
        '
        'ColumnHeader10
        '
        Me.ColumnHeader10.Text = "Closed"
        Me.ColumnHeader10.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ColumnHeader10.Width = 70
        '
        'optVehiclesSelected
        '
        Me.optVehiclesSelected.AutoSize = True
        Me.optVehiclesSelected.Checked = True
        Me.optVehiclesSelected.Location = New System.Drawing.Point(81, 9)
        Me.optVehiclesSelected.Name = "optVehiclesSelected"
        Me.optVehiclesSelected.Size = New System.Drawing.Size(64, 18)
        Me.optVehiclesSelected.TabIndex = 6
        Me.optVehiclesSelected.TabStop = True
        Me.optVehiclesSelected.Text = "Selected"
        Me.ToolTip1.SetToolTip(Me.optVehiclesSelected, "Click here to select some vehicles.")
        Me.optVehiclesSelected.UseVisualStyleBackColor = True
        '
        'optVehiclesNone
        '
        Me.optVehiclesNone.AutoSize = True
        Me.optVehiclesNone.Location = New System.Drawing.Point(166, 9)
        Me.optVehiclesNone.Name = "optVehiclesNone"
        Me.optVehiclesNone.Size = New System.Drawing.Size(58, 18)
        Me.optVehiclesNone.TabIndex = 7
        Me.optVehiclesNone.Text = "None"
        Me.ToolTip1.SetToolTip(Me.optVehiclesNone, "Click here to deselect all vehicles.")
        Me.optVehiclesNone.UseVisualStyleBackColor = True
        '
        'btnRefreshDrivers
        '
        Me.btnRefreshDrivers.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnRefreshDrivers.Location = New System.Drawing.Point(7, 334)
        Me.btnRefreshDrivers.Name = "btnRefreshDrivers"
        Me.btnRefreshDrivers.Size = New System.Drawing.Size(75, 23)
        Me.btnRefreshDrivers.TabIndex = 10
        Me.btnRefreshDrivers.Text = "Refresh"
        Me.ToolTip1.SetToolTip(Me.btnRefreshDrivers, "Reload the driver list from the database.")
        Me.btnRefreshDrivers.UseVisualStyleBackColor = True
        Me.btnRefreshDrivers.Visible = False
        '
        'btnDeleteDriver
        '
        Me.btnDeleteDriver.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnDeleteDriver.Location = New System.Drawing.Point(351, 233)
        Me.btnDeleteDriver.Name = "btnDeleteDriver"
        Me.btnDeleteDriver.Size = New System.Drawing.Size(75, 23)
        Me.btnDeleteDriver.TabIndex = 9
        Me.btnDeleteDriver.Text = "Delete"
        Me.ToolTip1.SetToolTip(Me.btnDeleteDriver, "Delete selected driver from the list. To add driver to the list please use Javeli" & _
                "n as a Service.")
        Me.btnDeleteDriver.UseVisualStyleBackColor = True
        Me.btnDeleteDriver.Visible = False
        '
        'btnAddDriver
        '
        Me.btnAddDriver.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnAddDriver.Location = New System.Drawing.Point(270, 233)
        Me.btnAddDriver.Name = "btnAddDriver"
        Me.btnAddDriver.Size = New System.Drawing.Size(75, 23)
        Me.btnAddDriver.TabIndex = 8
        Me.btnAddDriver.Text = "Add"
        Me.ToolTip1.SetToolTip(Me.btnAddDriver, "Add selected driver to list. This selected driver will be checked and highlighte" & _
                "d. To add driver to the list please use Javelin as a Service.")
        Me.btnAddDriver.UseVisualStyleBackColor = True
        Me.btnAddDriver.Visible = False
        '
        'optDriversClose
        '
        Me.optDriversClose.AutoSize = True
        Me.optDriversClose.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.optDriversClose.Location = New System.Drawing.Point(8, 13)
        Me.optDriversClose.Name = "optDriversClose"
        Me.optDriversClose.Size = New System.Drawing.Size(89, 20)
        Me.optDriversClose.TabIndex = 11
        Me.optDriversClose.Text = "Closed List"
        Me.ToolTip1.SetToolTip(Me.optDriversClose, "Display list of closed contracts, which were replaced by open ones." & _
                ""&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"")
        Me.optDriversClose.UseVisualStyleBackColor = True
        '
        'optDriversStandard
        '
        Me.optDriversStandard.AutoSize = True
        Me.optDriversStandard.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.optDriversStandard.Location = New System.Drawing.Point(130, 13)
        Me.optDriversStandard.Name = "optDriversStandard"
        Me.optDriversStandard.Size = New System.Drawing.Size(151, 20)
        Me.optDriversStandard.TabIndex = 12
        Me.optDriversStandard.Text = "Standard View "
        Me.ToolTip1.SetToolTip(Me.optDriversStandard, "Display list of full contract, which recently was created."&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"")
        Me.optDriversStandard.UseVisualStyleBackColor = True
        '
        'tabDriversVehicles
        '
        Me.tabDriversVehicles.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tabDriversVehicles.Controls.Add(Me.tabDrivers)
        Me.tabDriversVehicles.Controls.Add(Me.tabVehicles)
        Me.tabDriversVehicles.Location = New System.Drawing.Point(8, 38)
        Me.tabDriversVehicles.Name = "tabDriversVehicles"
        Me.tabDriversVehicles.SelectedIndex = 0
        Me.tabDriversVehicles.Size = New System.Drawing.Size(443, 292)
        Me.tabDriversVehicles.TabIndex = 7
        '
        'tabDrivers
        '
        Me.tabDrivers.Controls.Add(Me.btnDeleteDriver)
        Me.tabDrivers.Controls.Add(Me.btnAddDriver)
        Me.tabDrivers.Controls.Add(Me.chkInternationalCarriageOfPassengers)
        Me.tabDrivers.Controls.Add(Me.optDriversAll)
        Me.tabDrivers.Controls.Add(Me.lstDrivers)
        Me.tabDrivers.Controls.Add(Me.optDriversSelected)
        Me.tabDrivers.Controls.Add(Me.optDriversNone)
        Me.tabDrivers.Location = New System.Drawing.Point(4, 23)
        Me.tabDrivers.Name = "tabDrivers"
        Me.tabDrivers.Padding = New System.Windows.Forms.Padding(3)
        Me.tabDrivers.Size = New System.Drawing.Size(435, 265)
        Me.tabDrivers.TabIndex = 0
        Me.tabDrivers.Text = "Drivers"
        Me.tabDrivers.UseVisualStyleBackColor = True
        '
        'tabVehicles
        '
        Me.tabVehicles.Controls.Add(Me.optVehiclesAll)
        Me.tabVehicles.Controls.Add(Me.lstVehicles)
        Me.tabVehicles.Controls.Add(Me.optVehiclesSelected)
        Me.tabVehicles.Controls.Add(Me.optVehiclesNone)
        Me.tabVehicles.Location = New System.Drawing.Point(4, 23)
        Me.tabVehicles.Name = "tabVehicles"
        Me.tabVehicles.Padding = New System.Windows.Forms.Padding(3)
        Me.tabVehicles.Size = New System.Drawing.Size(435, 265)
        Me.tabVehicles.TabIndex = 1
        Me.tabVehicles.Text = "Vehicles"
        Me.tabVehicles.UseVisualStyleBackColor = True
        '
        'gpbDriversVehicles
        '
        Me.gpbDriversVehicles.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gpbDriversVehicles.Controls.Add(Me.chkDetailedList)
        Me.gpbDriversVehicles.Controls.Add(Me.btnRefreshDrivers)
        Me.gpbDriversVehicles.Controls.Add(Me.optDriversStandard)
        Me.gpbDriversVehicles.Controls.Add(Me.optDriversClose)
        Me.gpbDriversVehicles.Controls.Add(Me.chkAssignDrivers)
        Me.gpbDriversVehicles.Controls.Add(Me.tabDriversVehicles)
        Me.gpbDriversVehicles.Controls.Add(Me.cmbAssignDriversCompanies)
        Me.gpbDriversVehicles.Controls.Add(Me.btnAssignDrivers)
        Me.gpbDriversVehicles.Location = New System.Drawing.Point(12, 303)
        Me.gpbDriversVehicles.Name = "gpbDriversVehicles"
        Me.gpbDriversVehicles.Size = New System.Drawing.Size(457, 362)
        Me.gpbDriversVehicles.TabIndex = 8
        Me.gpbDriversVehicles.TabStop = False
        '
        'chkDetailedList
        '
        Me.chkDetailedList.AutoSize = True
        Me.chkDetailedList.Location = New System.Drawing.Point(312, 16)
        Me.chkDetailedList.Name = "chkDetailedList"
        Me.chkDetailedList.Size = New System.Drawing.Size(72, 18)
        Me.chkDetailedList.TabIndex = 13
        Me.chkDetailedList.Text = "Detailed"
        Me.chkDetailedList.UseVisualStyleBackColor = True
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusLabel1, Me.ToolStripProgressBar1})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 668)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(909, 22)
        Me.StatusStrip1.TabIndex = 10
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'ToolStripStatusLabel1
        '
        Me.ToolStripStatusLabel1.Name = "ToolStripStatusLabel1"
        Me.ToolStripStatusLabel1.Size = New System.Drawing.Size(111, 17)
        Me.ToolStripStatusLabel1.Text = "ToolStripLabel2"
        Me.ToolStripStatusLabel1.Visible = False
        '
        'ToolStripProgressBar1
        '
        Me.ToolStripProgressBar1.AutoSize = False
        Me.ToolStripProgressBar1.Name = "ToolStripProgressBar1"
        Me.ToolStripProgressBar1.Size = New System.Drawing.Size(500, 16)
        Me.ToolStripProgressBar1.Visible = False
        '
        'picTDCS
        '
        Me.picTDCS.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.picTDCS.Image = CType(resources.GetObject("picTDCS.Image"), System.Drawing.Image)
        Me.picTDCS.Location = New System.Drawing.Point(712, 412)
        Me.picTDCS.Name = "picTDCS"
        Me.picTDCS.Size = New System.Drawing.Size(180, 180)
        Me.picTDCS.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picTDCS.TabIndex = 11
        Me.picTDCS.TabStop = False
        Me.picTDCS.Visible = False
        '
        'picTISCompact
        '
        Me.picTISCompact.Image = My.Resources.Resources.tis_compact
        Me.picTISCompact.Location = New System.Drawing.Point(335, 127)
        Me.picTISCompact.Name = "picTISCompact"
        Me.picTISCompact.Size = New System.Drawing.Size(200, 125)
        Me.picTISCompact.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picTISCompact.TabIndex = 9
        Me.picTISCompact.TabStop = False
        Me.picTISCompact.Visible = False
        '
        'frmInfringements
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(909, 690)
        Me.Controls.Add(Me.picTDCS)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.gpbDriversVehicles)
        Me.Controls.Add(Me.gpbEvaluatedBy)
        Me.Controls.Add(Me.gpbReports)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.gpbPeriod)
        Me.Controls.Add(Me.gpbInfringements)
        Me.Controls.Add(Me.gpbSites)
        Me.Controls.Add(Me.picTISCompact)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MinimumSize = New System.Drawing.Size(884, 530)
        Me.Name = "frmInfringements"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Javelin"
        Me.gpbSites.ResumeLayout(False)
        Me.gpbSites.PerformLayout()
        Me.gpbInfringements.ResumeLayout(False)
        Me.gpbInfringements.PerformLayout()
        Me.tabInfringementsEventsFaults.ResumeLayout(False)
        Me.tabInfringements.ResumeLayout(False)
        Me.tabInfringements.PerformLayout()
        Me.tabEventsFaults.ResumeLayout(False)
        Me.tabEventsFaults.PerformLayout()
        Me.gpbPeriod.ResumeLayout(False)
        Me.gpbPeriod.PerformLayout()
        CType(Me.udPeriodYear, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.udPeriodMonth, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.udPeriodLastDays, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.gpbReports.ResumeLayout(False)
        Me.gpbReports.PerformLayout()
        Me.gpbEvaluatedBy.ResumeLayout(False)
        CType(Me.dsEvaluatedBy, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.EvaluatedBy, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabDriversVehicles.ResumeLayout(False)
        Me.tabDrivers.ResumeLayout(False)
        Me.tabDrivers.PerformLayout()
        Me.tabVehicles.ResumeLayout(False)
        Me.tabVehicles.PerformLayout()
        Me.gpbDriversVehicles.ResumeLayout(False)
        Me.gpbDriversVehicles.PerformLayout()
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        CType(Me.picTDCS, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picTISCompact, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
