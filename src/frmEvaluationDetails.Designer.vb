Partial Class frmEvaluationDetails
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmEvaluationDetails))
        Me.gpbDrivers = New System.Windows.Forms.GroupBox
        Me.lstDrivers = New System.Windows.Forms.ListView
        Me.colDriversName = New System.Windows.Forms.ColumnHeader
        Me.colDriversSite = New System.Windows.Forms.ColumnHeader
        Me.colDriversNumberOfInfringements = New System.Windows.Forms.ColumnHeader
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.gpbHighlightInfringements = New System.Windows.Forms.GroupBox
        Me.PictureBox3 = New System.Windows.Forms.PictureBox
        Me.PictureBox2 = New System.Windows.Forms.PictureBox
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.chkHighlightDailyRest = New System.Windows.Forms.CheckBox
        Me.chkHighlightSecurityBreak = New System.Windows.Forms.CheckBox
        Me.chkHighlightDailyDriving = New System.Windows.Forms.CheckBox
        Me.gpbShifts = New System.Windows.Forms.GroupBox
        Me.tabActivitiesShifts = New System.Windows.Forms.TabControl
        Me.tabShifts = New System.Windows.Forms.TabPage
        Me.cmbShiftsFilter = New System.Windows.Forms.ComboBox
        Me.lstActivities = New System.Windows.Forms.ListView
        Me.colActivitiesNumber = New System.Windows.Forms.ColumnHeader
        Me.colActivitiesName = New System.Windows.Forms.ColumnHeader
        Me.colActivitiesStartDate = New System.Windows.Forms.ColumnHeader
        Me.colActivitiesStartTime = New System.Windows.Forms.ColumnHeader
        Me.colActivitiesEndTime = New System.Windows.Forms.ColumnHeader
        Me.colActivitiesDuration = New System.Windows.Forms.ColumnHeader
        Me.colActivitiesOneDriver = New System.Windows.Forms.ColumnHeader
        Me.colActivitiesInfringements = New System.Windows.Forms.ColumnHeader
        Me.colActivitiesParts = New System.Windows.Forms.ColumnHeader
        Me.lblShift = New System.Windows.Forms.Label
        Me.udShift = New System.Windows.Forms.NumericUpDown
        Me.tabShiftsTotal = New System.Windows.Forms.TabPage
        Me.lstShiftsTotal = New System.Windows.Forms.ListView
        Me.ColumnHeader10 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader12 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader13 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader14 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader15 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader29 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader30 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader16 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader34 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader18 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader19 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader20 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader21 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader17 = New System.Windows.Forms.ColumnHeader
        Me.tabActivities = New System.Windows.Forms.TabPage
        Me.lstActivitiesAll = New System.Windows.Forms.ListView
        Me.ColumnHeader1 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader2 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader3 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader4 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader5 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader6 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader8 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader7 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader9 = New System.Windows.Forms.ColumnHeader
        Me.tabKmCheck = New System.Windows.Forms.TabPage
        Me.lstKmCheck = New System.Windows.Forms.ListView
        Me.ColumnHeader11 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader22 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader23 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader24 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader31 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader32 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader33 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader39 = New System.Windows.Forms.ColumnHeader
        Me.tabFreeDays = New System.Windows.Forms.TabPage
        Me.lstFreeDays = New System.Windows.Forms.ListView
        Me.ColumnHeader25 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader26 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader35 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader27 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader28 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader36 = New System.Windows.Forms.ColumnHeader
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
        Me.lblChart = New System.Windows.Forms.Label
        Me.udChart = New System.Windows.Forms.NumericUpDown
        Me.lblLegendDriving = New System.Windows.Forms.Label
        Me.lblLegendActive = New System.Windows.Forms.Label
        Me.lblLegendPassive = New System.Windows.Forms.Label
        Me.lblLegendBreak = New System.Windows.Forms.Label
        Me.lblLegendUnknown = New System.Windows.Forms.Label
        Me.PictureBox8 = New System.Windows.Forms.PictureBox
        Me.PictureBox7 = New System.Windows.Forms.PictureBox
        Me.PictureBox6 = New System.Windows.Forms.PictureBox
        Me.PictureBox5 = New System.Windows.Forms.PictureBox
        Me.PictureBox4 = New System.Windows.Forms.PictureBox
        Me.btnLegislation = New System.Windows.Forms.Button
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.ChartGraph1 = New Infringements.ChartGraph
        Me.ShiftGraph1 = New Infringements.ShiftGraph
        Me.lblUTC = New System.Windows.Forms.Label
        Me.gpbDrivers.SuspendLayout()
        Me.gpbHighlightInfringements.SuspendLayout()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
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
        CType(Me.udChart, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'gpbDrivers
        '
        Me.gpbDrivers.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gpbDrivers.Controls.Add(Me.lstDrivers)
        Me.gpbDrivers.Location = New System.Drawing.Point(12, 6)
        Me.gpbDrivers.Name = "gpbDrivers"
        Me.gpbDrivers.Size = New System.Drawing.Size(477, 127)
        Me.gpbDrivers.TabIndex = 4
        Me.gpbDrivers.TabStop = False
        Me.gpbDrivers.Text = "Drivers"
        '
        'lstDrivers
        '
        Me.lstDrivers.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lstDrivers.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.colDriversName, Me.colDriversSite, Me.colDriversNumberOfInfringements})
        Me.lstDrivers.FullRowSelect = True
        Me.lstDrivers.GridLines = True
        Me.lstDrivers.HideSelection = False
        Me.lstDrivers.Location = New System.Drawing.Point(6, 19)
        Me.lstDrivers.MultiSelect = False
        Me.lstDrivers.Name = "lstDrivers"
        Me.lstDrivers.Size = New System.Drawing.Size(465, 102)
        Me.lstDrivers.SmallImageList = Me.ImageList1
        Me.lstDrivers.TabIndex = 0
        Me.lstDrivers.UseCompatibleStateImageBehavior = False
        Me.lstDrivers.View = System.Windows.Forms.View.Details
        '
        'colDriversName
        '
        Me.colDriversName.Text = "Name"
        Me.colDriversName.Width = 196
        '
        'colDriversSite
        '
        Me.colDriversSite.Text = "Site"
        Me.colDriversSite.Width = 110
        '
        'colDriversNumberOfInfringements
        '
        Me.colDriversNumberOfInfringements.Text = "Infrigements"
        Me.colDriversNumberOfInfringements.Width = 104
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Magenta
        Me.ImageList1.Images.SetKeyName(0, "")
        '
        'gpbHighlightInfringements
        '
        Me.gpbHighlightInfringements.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.gpbHighlightInfringements.Controls.Add(Me.PictureBox3)
        Me.gpbHighlightInfringements.Controls.Add(Me.PictureBox2)
        Me.gpbHighlightInfringements.Controls.Add(Me.PictureBox1)
        Me.gpbHighlightInfringements.Controls.Add(Me.chkHighlightDailyRest)
        Me.gpbHighlightInfringements.Controls.Add(Me.chkHighlightSecurityBreak)
        Me.gpbHighlightInfringements.Controls.Add(Me.chkHighlightDailyDriving)
        Me.gpbHighlightInfringements.Location = New System.Drawing.Point(12, 427)
        Me.gpbHighlightInfringements.Name = "gpbHighlightInfringements"
        Me.gpbHighlightInfringements.Size = New System.Drawing.Size(477, 46)
        Me.gpbHighlightInfringements.TabIndex = 5
        Me.gpbHighlightInfringements.TabStop = False
        Me.gpbHighlightInfringements.Text = "Highlight Infringements"
        Me.ToolTip1.SetToolTip(Me.gpbHighlightInfringements, "Select the infringements for which you want the occurences highlighted on the act" & _
                "ivities and shifts list and graph")
        '
        'PictureBox3
        '
        Me.PictureBox3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBox3.Image = CType(resources.GetObject("PictureBox3.Image"), System.Drawing.Image)
        Me.PictureBox3.Location = New System.Drawing.Point(448, 16)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(20, 20)
        Me.PictureBox3.TabIndex = 8
        Me.PictureBox3.TabStop = False
        '
        'PictureBox2
        '
        Me.PictureBox2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBox2.Image = CType(resources.GetObject("PictureBox2.Image"), System.Drawing.Image)
        Me.PictureBox2.Location = New System.Drawing.Point(306, 16)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(20, 20)
        Me.PictureBox2.TabIndex = 7
        Me.PictureBox2.TabStop = False
        '
        'PictureBox1
        '
        Me.PictureBox1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(130, 16)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(20, 20)
        Me.PictureBox1.TabIndex = 6
        Me.PictureBox1.TabStop = False
        '
        'chkHighlightDailyRest
        '
        Me.chkHighlightDailyRest.AutoSize = True
        Me.chkHighlightDailyRest.Location = New System.Drawing.Point(332, 19)
        Me.chkHighlightDailyRest.Name = "chkHighlightDailyRest"
        Me.chkHighlightDailyRest.Size = New System.Drawing.Size(110, 17)
        Me.chkHighlightDailyRest.TabIndex = 5
        Me.chkHighlightDailyRest.Text = "Daily Rest Breach"
        Me.chkHighlightDailyRest.UseVisualStyleBackColor = True
        '
        'chkHighlightSecurityBreak
        '
        Me.chkHighlightSecurityBreak.AutoSize = True
        Me.chkHighlightSecurityBreak.Location = New System.Drawing.Point(156, 19)
        Me.chkHighlightSecurityBreak.Name = "chkHighlightSecurityBreak"
        Me.chkHighlightSecurityBreak.Size = New System.Drawing.Size(144, 17)
        Me.chkHighlightSecurityBreak.TabIndex = 4
        Me.chkHighlightSecurityBreak.Text = "Security Break Infringement"
        Me.chkHighlightSecurityBreak.UseVisualStyleBackColor = True
        '
        'chkHighlightDailyDriving
        '
        Me.chkHighlightDailyDriving.AutoSize = True
        Me.chkHighlightDailyDriving.Location = New System.Drawing.Point(6, 19)
        Me.chkHighlightDailyDriving.Name = "chkHighlightDailyDriving"
        Me.chkHighlightDailyDriving.Size = New System.Drawing.Size(118, 17)
        Me.chkHighlightDailyDriving.TabIndex = 3
        Me.chkHighlightDailyDriving.Text = "Daily Driving Breach"
        Me.chkHighlightDailyDriving.UseVisualStyleBackColor = True
        '
        'gpbShifts
        '
        Me.gpbShifts.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.gpbShifts.Controls.Add(Me.tabActivitiesShifts)
        Me.gpbShifts.Location = New System.Drawing.Point(12, 139)
        Me.gpbShifts.Name = "gpbShifts"
        Me.gpbShifts.Size = New System.Drawing.Size(477, 255)
        Me.gpbShifts.TabIndex = 6
        Me.gpbShifts.TabStop = False
        Me.gpbShifts.Text = "Shifts"
        '
        'tabActivitiesShifts
        '
        Me.tabActivitiesShifts.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.tabActivitiesShifts.Controls.Add(Me.tabShifts)
        Me.tabActivitiesShifts.Controls.Add(Me.tabShiftsTotal)
        Me.tabActivitiesShifts.Controls.Add(Me.tabActivities)
        Me.tabActivitiesShifts.Controls.Add(Me.tabKmCheck)
        Me.tabActivitiesShifts.Controls.Add(Me.tabFreeDays)
        Me.tabActivitiesShifts.Controls.Add(Me.tabSpeedChart)
        Me.tabActivitiesShifts.ImageList = Me.ImageList1
        Me.tabActivitiesShifts.Location = New System.Drawing.Point(6, 16)
        Me.tabActivitiesShifts.Name = "tabActivitiesShifts"
        Me.tabActivitiesShifts.SelectedIndex = 0
        Me.tabActivitiesShifts.Size = New System.Drawing.Size(465, 233)
        Me.tabActivitiesShifts.TabIndex = 3
        '
        'tabShifts
        '
        Me.tabShifts.Controls.Add(Me.cmbShiftsFilter)
        Me.tabShifts.Controls.Add(Me.lstActivities)
        Me.tabShifts.Controls.Add(Me.lblShift)
        Me.tabShifts.Controls.Add(Me.udShift)
        Me.tabShifts.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.tabShifts.ForeColor = System.Drawing.SystemColors.ControlText
        Me.tabShifts.Location = New System.Drawing.Point(4, 23)
        Me.tabShifts.Name = "tabShifts"
        Me.tabShifts.Padding = New System.Windows.Forms.Padding(3)
        Me.tabShifts.Size = New System.Drawing.Size(457, 206)
        Me.tabShifts.TabIndex = 0
        Me.tabShifts.Text = "Shift activities"
        Me.tabShifts.UseVisualStyleBackColor = True
        '
        'cmbShiftsFilter
        '
        Me.cmbShiftsFilter.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbShiftsFilter.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbShiftsFilter.FormattingEnabled = True
        Me.cmbShiftsFilter.Items.AddRange(New Object() {"Show all activities", "Show only infringements", "Show only highlights"})
        Me.cmbShiftsFilter.Location = New System.Drawing.Point(296, 6)
        Me.cmbShiftsFilter.Name = "cmbShiftsFilter"
        Me.cmbShiftsFilter.Size = New System.Drawing.Size(155, 21)
        Me.cmbShiftsFilter.TabIndex = 6
        Me.ToolTip1.SetToolTip(Me.cmbShiftsFilter, "Filters out displayed activities")
        '
        'lstActivities
        '
        Me.lstActivities.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.lstActivities.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.colActivitiesNumber, Me.colActivitiesName, Me.colActivitiesStartDate, Me.colActivitiesStartTime, Me.colActivitiesEndTime, Me.colActivitiesDuration, Me.colActivitiesOneDriver, Me.colActivitiesInfringements, Me.colActivitiesParts})
        Me.lstActivities.FullRowSelect = True
        Me.lstActivities.GridLines = True
        Me.lstActivities.HideSelection = False
        Me.lstActivities.Location = New System.Drawing.Point(6, 36)
        Me.lstActivities.MultiSelect = False
        Me.lstActivities.Name = "lstActivities"
        Me.lstActivities.Size = New System.Drawing.Size(445, 164)
        Me.lstActivities.TabIndex = 5
        Me.lstActivities.UseCompatibleStateImageBehavior = False
        Me.lstActivities.View = System.Windows.Forms.View.Details
        '
        'colActivitiesNumber
        '
        Me.colActivitiesNumber.Text = "Nr"
        Me.colActivitiesNumber.Width = 48
        '
        'colActivitiesName
        '
        Me.colActivitiesName.Text = "Name"
        Me.colActivitiesName.Width = 88
        '
        'colActivitiesStartDate
        '
        Me.colActivitiesStartDate.Text = "Start date"
        Me.colActivitiesStartDate.Width = 74
        '
        'colActivitiesStartTime
        '
        Me.colActivitiesStartTime.Text = "Time"
        '
        'colActivitiesEndTime
        '
        Me.colActivitiesEndTime.Text = "End time"
        '
        'colActivitiesDuration
        '
        Me.colActivitiesDuration.Text = "Duration"
        '
        'colActivitiesOneDriver
        '
        Me.colActivitiesOneDriver.Text = "One Driver"
        '
        'colActivitiesInfringements
        '
        Me.colActivitiesInfringements.Text = "Infringements"
        Me.colActivitiesInfringements.Width = 120
        '
        'colActivitiesParts
        '
        Me.colActivitiesParts.Text = "Part"
        Me.colActivitiesParts.Width = 120
        '
        'lblShift
        '
        Me.lblShift.AutoSize = True
        Me.lblShift.Location = New System.Drawing.Point(66, 8)
        Me.lblShift.Name = "lblShift"
        Me.lblShift.Size = New System.Drawing.Size(21, 13)
        Me.lblShift.TabIndex = 4
        Me.lblShift.Text = "/ 0"
        Me.ToolTip1.SetToolTip(Me.lblShift, "Total number of shifts")
        '
        'udShift
        '
        Me.udShift.Location = New System.Drawing.Point(6, 6)
        Me.udShift.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.udShift.Name = "udShift"
        Me.udShift.Size = New System.Drawing.Size(54, 20)
        Me.udShift.TabIndex = 3
        Me.ToolTip1.SetToolTip(Me.udShift, "Enter shift number here and press TAB key")
        Me.udShift.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'tabShiftsTotal
        '
        Me.tabShiftsTotal.Controls.Add(Me.lstShiftsTotal)
        Me.tabShiftsTotal.Location = New System.Drawing.Point(4, 23)
        Me.tabShiftsTotal.Name = "tabShiftsTotal"
        Me.tabShiftsTotal.Padding = New System.Windows.Forms.Padding(3)
        Me.tabShiftsTotal.Size = New System.Drawing.Size(457, 206)
        Me.tabShiftsTotal.TabIndex = 2
        Me.tabShiftsTotal.Text = "Shifts total"
        Me.tabShiftsTotal.UseVisualStyleBackColor = True
        '
        'lstShiftsTotal
        '
        Me.lstShiftsTotal.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.lstShiftsTotal.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader10, Me.ColumnHeader12, Me.ColumnHeader13, Me.ColumnHeader14, Me.ColumnHeader15, Me.ColumnHeader29, Me.ColumnHeader30, Me.ColumnHeader16, Me.ColumnHeader34, Me.ColumnHeader18, Me.ColumnHeader19, Me.ColumnHeader20, Me.ColumnHeader21, Me.ColumnHeader17})
        Me.lstShiftsTotal.FullRowSelect = True
        Me.lstShiftsTotal.GridLines = True
        Me.lstShiftsTotal.HideSelection = False
        Me.lstShiftsTotal.Location = New System.Drawing.Point(6, 6)
        Me.lstShiftsTotal.MultiSelect = False
        Me.lstShiftsTotal.Name = "lstShiftsTotal"
        Me.lstShiftsTotal.Size = New System.Drawing.Size(445, 194)
        Me.lstShiftsTotal.TabIndex = 7
        Me.lstShiftsTotal.UseCompatibleStateImageBehavior = False
        Me.lstShiftsTotal.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader10
        '
        Me.ColumnHeader10.Text = "Nr"
        Me.ColumnHeader10.Width = 48
        '
        'ColumnHeader12
        '
        Me.ColumnHeader12.Text = "Start date"
        Me.ColumnHeader12.Width = 74
        '
        'ColumnHeader13
        '
        Me.ColumnHeader13.Text = "Time"
        '
        'ColumnHeader14
        '
        Me.ColumnHeader14.Text = "End time"
        '
        'ColumnHeader15
        '
        Me.ColumnHeader15.Text = "Duration"
        '
        'ColumnHeader29
        '
        Me.ColumnHeader29.Text = "Total duration"
        '
        'ColumnHeader30
        '
        Me.ColumnHeader30.Text = "Per driver"
        '
        'ColumnHeader16
        '
        Me.ColumnHeader16.Text = "Highlights"
        '
        'ColumnHeader34
        '
        Me.ColumnHeader34.Text = "Force"
        '
        'ColumnHeader18
        '
        Me.ColumnHeader18.Text = "Driving"
        '
        'ColumnHeader19
        '
        Me.ColumnHeader19.Text = "Active"
        '
        'ColumnHeader20
        '
        Me.ColumnHeader20.Text = "Passive"
        '
        'ColumnHeader21
        '
        Me.ColumnHeader21.Text = "Break"
        '
        'ColumnHeader17
        '
        Me.ColumnHeader17.Text = "Unknown"
        Me.ColumnHeader17.Width = 120
        '
        'tabActivities
        '
        Me.tabActivities.Controls.Add(Me.lstActivitiesAll)
        Me.tabActivities.Location = New System.Drawing.Point(4, 23)
        Me.tabActivities.Name = "tabActivities"
        Me.tabActivities.Padding = New System.Windows.Forms.Padding(3)
        Me.tabActivities.Size = New System.Drawing.Size(457, 206)
        Me.tabActivities.TabIndex = 1
        Me.tabActivities.Text = "All activities"
        Me.tabActivities.UseVisualStyleBackColor = True
        '
        'lstActivitiesAll
        '
        Me.lstActivitiesAll.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.lstActivitiesAll.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1, Me.ColumnHeader2, Me.ColumnHeader3, Me.ColumnHeader4, Me.ColumnHeader5, Me.ColumnHeader6, Me.ColumnHeader8, Me.ColumnHeader7, Me.ColumnHeader9})
        Me.lstActivitiesAll.FullRowSelect = True
        Me.lstActivitiesAll.GridLines = True
        Me.lstActivitiesAll.HideSelection = False
        Me.lstActivitiesAll.Location = New System.Drawing.Point(6, 6)
        Me.lstActivitiesAll.MultiSelect = False
        Me.lstActivitiesAll.Name = "lstActivitiesAll"
        Me.lstActivitiesAll.Size = New System.Drawing.Size(445, 194)
        Me.lstActivitiesAll.TabIndex = 6
        Me.lstActivitiesAll.UseCompatibleStateImageBehavior = False
        Me.lstActivitiesAll.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Text = "Nr"
        Me.ColumnHeader1.Width = 48
        '
        'ColumnHeader2
        '
        Me.ColumnHeader2.Text = "Name"
        Me.ColumnHeader2.Width = 88
        '
        'ColumnHeader3
        '
        Me.ColumnHeader3.Text = "Start date"
        Me.ColumnHeader3.Width = 74
        '
        'ColumnHeader4
        '
        Me.ColumnHeader4.Text = "Start time"
        '
        'ColumnHeader5
        '
        Me.ColumnHeader5.Text = "End time"
        '
        'ColumnHeader6
        '
        Me.ColumnHeader6.Text = "Duration"
        '
        'ColumnHeader8
        '
        Me.ColumnHeader8.Text = "+48h"
        '
        'ColumnHeader7
        '
        Me.ColumnHeader7.Text = "Infringements"
        Me.ColumnHeader7.Width = 120
        '
        'ColumnHeader9
        '
        Me.ColumnHeader9.Text = "Part"
        Me.ColumnHeader9.Width = 120
        '
        'tabKmCheck
        '
        Me.tabKmCheck.BackColor = System.Drawing.Color.White
        Me.tabKmCheck.Controls.Add(Me.lstKmCheck)
        Me.tabKmCheck.ForeColor = System.Drawing.SystemColors.ControlText
        Me.tabKmCheck.Location = New System.Drawing.Point(4, 23)
        Me.tabKmCheck.Name = "tabKmCheck"
        Me.tabKmCheck.Padding = New System.Windows.Forms.Padding(3)
        Me.tabKmCheck.Size = New System.Drawing.Size(457, 206)
        Me.tabKmCheck.TabIndex = 3
        Me.tabKmCheck.Text = "Km quality check"
        '
        'lstKmCheck
        '
        Me.lstKmCheck.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.lstKmCheck.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader11, Me.ColumnHeader22, Me.ColumnHeader23, Me.ColumnHeader24, Me.ColumnHeader31, Me.ColumnHeader32, Me.ColumnHeader33, Me.ColumnHeader39})
        Me.lstKmCheck.FullRowSelect = True
        Me.lstKmCheck.GridLines = True
        Me.lstKmCheck.HideSelection = False
        Me.lstKmCheck.Location = New System.Drawing.Point(6, 6)
        Me.lstKmCheck.MultiSelect = False
        Me.lstKmCheck.Name = "lstKmCheck"
        Me.lstKmCheck.Size = New System.Drawing.Size(445, 194)
        Me.lstKmCheck.TabIndex = 8
        Me.lstKmCheck.UseCompatibleStateImageBehavior = False
        Me.lstKmCheck.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader11
        '
        Me.ColumnHeader11.Text = "Nr"
        Me.ColumnHeader11.Width = 48
        '
        'ColumnHeader22
        '
        Me.ColumnHeader22.Text = "Start date"
        Me.ColumnHeader22.Width = 74
        '
        'ColumnHeader23
        '
        Me.ColumnHeader23.Text = "Time"
        '
        'ColumnHeader24
        '
        Me.ColumnHeader24.Text = "Duration"
        '
        'ColumnHeader31
        '
        Me.ColumnHeader31.Text = "Start km"
        '
        'ColumnHeader32
        '
        Me.ColumnHeader32.Text = "End km"
        '
        'ColumnHeader33
        '
        Me.ColumnHeader33.Text = "Total km"
        '
        'ColumnHeader39
        '
        Me.ColumnHeader39.Text = "Plate #"
        '
        'tabFreeDays
        '
        Me.tabFreeDays.Controls.Add(Me.lstFreeDays)
        Me.tabFreeDays.Location = New System.Drawing.Point(4, 23)
        Me.tabFreeDays.Name = "tabFreeDays"
        Me.tabFreeDays.Padding = New System.Windows.Forms.Padding(3)
        Me.tabFreeDays.Size = New System.Drawing.Size(457, 206)
        Me.tabFreeDays.TabIndex = 4
        Me.tabFreeDays.Text = "Other days"
        Me.tabFreeDays.UseVisualStyleBackColor = True
        '
        'lstFreeDays
        '
        Me.lstFreeDays.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.lstFreeDays.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader25, Me.ColumnHeader26, Me.ColumnHeader35, Me.ColumnHeader27, Me.ColumnHeader28, Me.ColumnHeader36})
        Me.lstFreeDays.FullRowSelect = True
        Me.lstFreeDays.GridLines = True
        Me.lstFreeDays.HideSelection = False
        Me.lstFreeDays.Location = New System.Drawing.Point(6, 6)
        Me.lstFreeDays.MultiSelect = False
        Me.lstFreeDays.Name = "lstFreeDays"
        Me.lstFreeDays.Size = New System.Drawing.Size(445, 194)
        Me.lstFreeDays.TabIndex = 9
        Me.lstFreeDays.UseCompatibleStateImageBehavior = False
        Me.lstFreeDays.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader25
        '
        Me.ColumnHeader25.Text = "Nr"
        '
        'ColumnHeader26
        '
        Me.ColumnHeader26.Text = "Start date"
        Me.ColumnHeader26.Width = 74
        '
        'ColumnHeader35
        '
        Me.ColumnHeader35.Text = "Time"
        '
        'ColumnHeader27
        '
        Me.ColumnHeader27.Text = "Duration"
        '
        'ColumnHeader28
        '
        Me.ColumnHeader28.Text = "Highlights"
        '
        'ColumnHeader36
        '
        Me.ColumnHeader36.Text = "Activity"
        '
        'tabSpeedChart
        '
        Me.tabSpeedChart.Controls.Add(Me.btnChartSpeedPrint)
        Me.tabSpeedChart.Controls.Add(Me.lblChartSpeedPercent)
        Me.tabSpeedChart.Controls.Add(Me.udChartSpeedSize)
        Me.tabSpeedChart.Controls.Add(Me.lblChartSpeedSize)
        Me.tabSpeedChart.Controls.Add(Me.panelChartSpeed)
        Me.tabSpeedChart.Controls.Add(Me.chkHighlightOverspeed)
        Me.tabSpeedChart.Location = New System.Drawing.Point(4, 23)
        Me.tabSpeedChart.Name = "tabSpeedChart"
        Me.tabSpeedChart.Padding = New System.Windows.Forms.Padding(3)
        Me.tabSpeedChart.Size = New System.Drawing.Size(457, 206)
        Me.tabSpeedChart.TabIndex = 5
        Me.tabSpeedChart.Text = "Speed chart"
        Me.tabSpeedChart.UseVisualStyleBackColor = True
        '
        'btnChartSpeedPrint
        '
        Me.btnChartSpeedPrint.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnChartSpeedPrint.ImageIndex = 0
        Me.btnChartSpeedPrint.ImageList = Me.ImageList2
        Me.btnChartSpeedPrint.Location = New System.Drawing.Point(366, 3)
        Me.btnChartSpeedPrint.Name = "btnChartSpeedPrint"
        Me.btnChartSpeedPrint.Size = New System.Drawing.Size(85, 26)
        Me.btnChartSpeedPrint.TabIndex = 10
        Me.btnChartSpeedPrint.Text = "Print"
        Me.btnChartSpeedPrint.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.ToolTip1.SetToolTip(Me.btnChartSpeedPrint, "Opens a new window demonstrating how the chart will look when printed")
        Me.btnChartSpeedPrint.UseVisualStyleBackColor = True
        '
        'ImageList2
        '
        Me.ImageList2.ImageStream = CType(resources.GetObject("ImageList2.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList2.TransparentColor = System.Drawing.Color.Magenta
        Me.ImageList2.Images.SetKeyName(0, "print.ico")
        Me.ImageList2.Images.SetKeyName(1, "zoom.ico")
        Me.ImageList2.Images.SetKeyName(2, "legislation_error.gif")
        Me.ImageList2.Images.SetKeyName(3, "error_information.gif")
        Me.ImageList2.Images.SetKeyName(4, "legislation.gif")
        '
        'lblChartSpeedPercent
        '
        Me.lblChartSpeedPercent.AutoSize = True
        Me.lblChartSpeedPercent.Location = New System.Drawing.Point(117, 7)
        Me.lblChartSpeedPercent.Name = "lblChartSpeedPercent"
        Me.lblChartSpeedPercent.Size = New System.Drawing.Size(15, 13)
        Me.lblChartSpeedPercent.TabIndex = 5
        Me.lblChartSpeedPercent.Text = "%"
        '
        'udChartSpeedSize
        '
        Me.udChartSpeedSize.Increment = New Decimal(New Integer() {10, 0, 0, 0})
        Me.udChartSpeedSize.Location = New System.Drawing.Point(58, 5)
        Me.udChartSpeedSize.Maximum = New Decimal(New Integer() {2000, 0, 0, 0})
        Me.udChartSpeedSize.Minimum = New Decimal(New Integer() {100, 0, 0, 0})
        Me.udChartSpeedSize.Name = "udChartSpeedSize"
        Me.udChartSpeedSize.Size = New System.Drawing.Size(55, 20)
        Me.udChartSpeedSize.TabIndex = 4
        Me.ToolTip1.SetToolTip(Me.udChartSpeedSize, "Select the height of the chart, which can be smaller or bigger than the sheet on " & _
                "which it is displayed")
        Me.udChartSpeedSize.Value = New Decimal(New Integer() {100, 0, 0, 0})
        '
        'lblChartSpeedSize
        '
        Me.lblChartSpeedSize.AutoSize = True
        Me.lblChartSpeedSize.Location = New System.Drawing.Point(7, 7)
        Me.lblChartSpeedSize.Name = "lblChartSpeedSize"
        Me.lblChartSpeedSize.Size = New System.Drawing.Size(45, 13)
        Me.lblChartSpeedSize.TabIndex = 3
        Me.lblChartSpeedSize.Text = "Sheet %"
        '
        'panelChartSpeed
        '
        Me.panelChartSpeed.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.panelChartSpeed.AutoScroll = True
        Me.panelChartSpeed.Controls.Add(Me.chartSpeed)
        Me.panelChartSpeed.Controls.Add(Me.lblChartSpeed)
        Me.panelChartSpeed.Location = New System.Drawing.Point(0, 37)
        Me.panelChartSpeed.Name = "panelChartSpeed"
        Me.panelChartSpeed.Size = New System.Drawing.Size(457, 169)
        Me.panelChartSpeed.TabIndex = 2
        '
        'chartSpeed
        '
        Me.chartSpeed.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.chartSpeed.AutoScaleAutoGeneratedAxes = False
        Me.chartSpeed.AutoScaleTitle = False
        Me.chartSpeed.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.chartSpeed.DateTimeToolTip = True
        Me.chartSpeed.Legend = Nothing
        Me.chartSpeed.LegendZOrder = -1
        Me.chartSpeed.Location = New System.Drawing.Point(0, 0)
        Me.chartSpeed.Name = "chartSpeed"
        Me.chartSpeed.RightMenu = Nothing
        Me.chartSpeed.ShowCoordinates = True
        Me.chartSpeed.Size = New System.Drawing.Size(457, 163)
        Me.chartSpeed.SmoothingMode = System.Drawing.Drawing2D.SmoothingMode.None
        Me.chartSpeed.TabIndex = 2
        Me.chartSpeed.Title = ""
        Me.chartSpeed.TitleFont = New System.Drawing.Font("Tahoma", 14.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.chartSpeed.XAxis1 = Nothing
        Me.chartSpeed.XAxis2 = Nothing
        Me.chartSpeed.YAxis1 = Nothing
        Me.chartSpeed.YAxis2 = Nothing
        '
        'lblChartSpeed
        '
        Me.lblChartSpeed.Location = New System.Drawing.Point(0, 10)
        Me.lblChartSpeed.Name = "lblChartSpeed"
        Me.lblChartSpeed.Size = New System.Drawing.Size(10, 13)
        Me.lblChartSpeed.TabIndex = 6
        '
        'chkHighlightOverspeed
        '
        Me.chkHighlightOverspeed.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.chkHighlightOverspeed.AutoSize = True
        Me.chkHighlightOverspeed.Checked = True
        Me.chkHighlightOverspeed.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkHighlightOverspeed.Location = New System.Drawing.Point(187, 6)
        Me.chkHighlightOverspeed.Name = "chkHighlightOverspeed"
        Me.chkHighlightOverspeed.Size = New System.Drawing.Size(129, 17)
        Me.chkHighlightOverspeed.TabIndex = 1
        Me.chkHighlightOverspeed.Text = "Highlight Overspeeds"
        Me.ToolTip1.SetToolTip(Me.chkHighlightOverspeed, "Overspeed infringements will be highlighted in red (90Km/h limit is used)")
        Me.chkHighlightOverspeed.UseVisualStyleBackColor = True
        '
        'lblChart
        '
        Me.lblChart.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblChart.AutoSize = True
        Me.lblChart.Location = New System.Drawing.Point(842, 24)
        Me.lblChart.Name = "lblChart"
        Me.lblChart.Size = New System.Drawing.Size(21, 13)
        Me.lblChart.TabIndex = 8
        Me.lblChart.Text = "(%)"
        '
        'udChart
        '
        Me.udChart.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.udChart.Location = New System.Drawing.Point(782, 18)
        Me.udChart.Maximum = New Decimal(New Integer() {0, 0, 0, 0})
        Me.udChart.Name = "udChart"
        Me.udChart.Size = New System.Drawing.Size(54, 20)
        Me.udChart.TabIndex = 7
        '
        'lblLegendDriving
        '
        Me.lblLegendDriving.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblLegendDriving.AutoSize = True
        Me.lblLegendDriving.Location = New System.Drawing.Point(545, 458)
        Me.lblLegendDriving.Name = "lblLegendDriving"
        Me.lblLegendDriving.Size = New System.Drawing.Size(35, 13)
        Me.lblLegendDriving.TabIndex = 15
        Me.lblLegendDriving.Text = "Driving"
        '
        'lblLegendActive
        '
        Me.lblLegendActive.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblLegendActive.AutoSize = True
        Me.lblLegendActive.Location = New System.Drawing.Point(612, 460)
        Me.lblLegendActive.Name = "lblLegendActive"
        Me.lblLegendActive.Size = New System.Drawing.Size(35, 13)
        Me.lblLegendActive.TabIndex = 16
        Me.lblLegendActive.Text = "Active"
        '
        'lblLegendPassive
        '
        Me.lblLegendPassive.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblLegendPassive.AutoSize = True
        Me.lblLegendPassive.Location = New System.Drawing.Point(676, 460)
        Me.lblLegendPassive.Name = "lblLegendPassive"
        Me.lblLegendPassive.Size = New System.Drawing.Size(62, 13)
        Me.lblLegendPassive.TabIndex = 17
        Me.lblLegendPassive.Text = "Passive rest"
        '
        'lblLegendBreak
        '
        Me.lblLegendBreak.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblLegendBreak.AutoSize = True
        Me.lblLegendBreak.Location = New System.Drawing.Point(748, 460)
        Me.lblLegendBreak.Name = "lblLegendBreak"
        Me.lblLegendBreak.Size = New System.Drawing.Size(55, 13)
        Me.lblLegendBreak.TabIndex = 18
        Me.lblLegendBreak.Text = "Break rest"
        '
        'lblLegendUnknown
        '
        Me.lblLegendUnknown.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblLegendUnknown.AutoSize = True
        Me.lblLegendUnknown.Location = New System.Drawing.Point(816, 460)
        Me.lblLegendUnknown.Name = "lblLegendUnknown"
        Me.lblLegendUnknown.Size = New System.Drawing.Size(52, 13)
        Me.lblLegendUnknown.TabIndex = 19
        Me.lblLegendUnknown.Text = "Unknown"
        '
        'PictureBox8
        '
        Me.PictureBox8.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PictureBox8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBox8.Image = CType(resources.GetObject("PictureBox8.Image"), System.Drawing.Image)
        Me.PictureBox8.Location = New System.Drawing.Point(819, 398)
        Me.PictureBox8.Name = "PictureBox8"
        Me.PictureBox8.Size = New System.Drawing.Size(16, 57)
        Me.PictureBox8.TabIndex = 14
        Me.PictureBox8.TabStop = False
        '
        'PictureBox7
        '
        Me.PictureBox7.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PictureBox7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBox7.Image = CType(resources.GetObject("PictureBox7.Image"), System.Drawing.Image)
        Me.PictureBox7.Location = New System.Drawing.Point(751, 398)
        Me.PictureBox7.Name = "PictureBox7"
        Me.PictureBox7.Size = New System.Drawing.Size(20, 57)
        Me.PictureBox7.TabIndex = 13
        Me.PictureBox7.TabStop = False
        '
        'PictureBox6
        '
        Me.PictureBox6.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PictureBox6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBox6.Image = CType(resources.GetObject("PictureBox6.Image"), System.Drawing.Image)
        Me.PictureBox6.Location = New System.Drawing.Point(679, 398)
        Me.PictureBox6.Name = "PictureBox6"
        Me.PictureBox6.Size = New System.Drawing.Size(20, 57)
        Me.PictureBox6.TabIndex = 12
        Me.PictureBox6.TabStop = False
        '
        'PictureBox5
        '
        Me.PictureBox5.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PictureBox5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBox5.Image = CType(resources.GetObject("PictureBox5.Image"), System.Drawing.Image)
        Me.PictureBox5.Location = New System.Drawing.Point(615, 399)
        Me.PictureBox5.Name = "PictureBox5"
        Me.PictureBox5.Size = New System.Drawing.Size(20, 57)
        Me.PictureBox5.TabIndex = 11
        Me.PictureBox5.TabStop = False
        '
        'PictureBox4
        '
        Me.PictureBox4.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PictureBox4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBox4.Image = CType(resources.GetObject("PictureBox4.Image"), System.Drawing.Image)
        Me.PictureBox4.Location = New System.Drawing.Point(547, 398)
        Me.PictureBox4.Name = "PictureBox4"
        Me.PictureBox4.Size = New System.Drawing.Size(20, 57)
        Me.PictureBox4.TabIndex = 10
        Me.PictureBox4.TabStop = False
        '
        'btnLegislation
        '
        Me.btnLegislation.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnLegislation.ImageIndex = 4
        Me.btnLegislation.ImageList = Me.ImageList2
        Me.btnLegislation.Location = New System.Drawing.Point(385, 398)
        Me.btnLegislation.Name = "btnLegislation"
        Me.btnLegislation.Size = New System.Drawing.Size(104, 26)
        Me.btnLegislation.TabIndex = 20
        Me.btnLegislation.Text = "Legislation"
        Me.btnLegislation.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.ToolTip1.SetToolTip(Me.btnLegislation, "Opens the legislation for the driver selected in the drivers list")
        Me.btnLegislation.UseVisualStyleBackColor = True
        '
        'ToolTip1
        '
        Me.ToolTip1.AutoPopDelay = 30000
        Me.ToolTip1.InitialDelay = 2000
        Me.ToolTip1.IsBalloon = True
        Me.ToolTip1.ReshowDelay = 100
        Me.ToolTip1.ShowAlways = True
        Me.ToolTip1.ToolTipIcon = System.Windows.Forms.ToolTipIcon.Info
        Me.ToolTip1.ToolTipTitle = "Tooltip"
        '
        'ChartGraph1
        '
        Me.ChartGraph1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ChartGraph1.BackColor = System.Drawing.Color.White
        Me.ChartGraph1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ChartGraph1.DisplayInfringementDailyDriving = False
        Me.ChartGraph1.DisplayInfringementDailyRest = False
        Me.ChartGraph1.DisplayInfringementSecurityBreak = False
        Me.ChartGraph1.ForeColor = System.Drawing.Color.Black
        Me.ChartGraph1.Location = New System.Drawing.Point(495, 12)
        Me.ChartGraph1.MaximumSize = New System.Drawing.Size(382, 380)
        Me.ChartGraph1.MinimumSize = New System.Drawing.Size(382, 380)
        Me.ChartGraph1.Name = "ChartGraph1"
        Me.ChartGraph1.Size = New System.Drawing.Size(382, 380)
        Me.ChartGraph1.TabIndex = 3
        Me.ToolTip1.SetToolTip(Me.ChartGraph1, "(0 degree = North) (top - bellow = time of day) (left - right = driving speed)")
        '
        'ShiftGraph1
        '
        Me.ShiftGraph1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.ShiftGraph1.BackColor = System.Drawing.Color.White
        Me.ShiftGraph1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ShiftGraph1.Caption = Nothing
        Me.ShiftGraph1.DisplayBlockOfMinutes = 120
        Me.ShiftGraph1.DisplayInfringementDailyDriving = False
        Me.ShiftGraph1.DisplayInfringementDailyRest = False
        Me.ShiftGraph1.DisplayInfringementSecurityBreak = False
        Me.ShiftGraph1.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.ShiftGraph1.Location = New System.Drawing.Point(12, 476)
        Me.ShiftGraph1.Name = "ShiftGraph1"
        Me.ShiftGraph1.Size = New System.Drawing.Size(865, 117)
        Me.ShiftGraph1.TabIndex = 0
        Me.ToolTip1.SetToolTip(Me.ShiftGraph1, "(red line = the displayed activities) (blue line = displays the duration of the a" & _
                "ctivity)")
        '
        'lblUTC
        '
        Me.lblUTC.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblUTC.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblUTC.Location = New System.Drawing.Point(12, 397)
        Me.lblUTC.Name = "lblUTC"
        Me.lblUTC.Size = New System.Drawing.Size(367, 27)
        Me.lblUTC.TabIndex = 21
        Me.lblUTC.Text = "Club Standard Time ( UTC 01 2007  ) :  18.05.2006 08:30 - 18.05.2006 10:45"
        Me.lblUTC.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'frmEvaluationDetails
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(889, 606)
        Me.Controls.Add(Me.lblUTC)
        Me.Controls.Add(Me.btnLegislation)
        Me.Controls.Add(Me.lblLegendUnknown)
        Me.Controls.Add(Me.lblLegendBreak)
        Me.Controls.Add(Me.lblLegendPassive)
        Me.Controls.Add(Me.lblLegendActive)
        Me.Controls.Add(Me.lblLegendDriving)
        Me.Controls.Add(Me.PictureBox8)
        Me.Controls.Add(Me.PictureBox7)
        Me.Controls.Add(Me.PictureBox6)
        Me.Controls.Add(Me.PictureBox5)
        Me.Controls.Add(Me.PictureBox4)
        Me.Controls.Add(Me.lblChart)
        Me.Controls.Add(Me.udChart)
        Me.Controls.Add(Me.gpbShifts)
        Me.Controls.Add(Me.gpbHighlightInfringements)
        Me.Controls.Add(Me.gpbDrivers)
        Me.Controls.Add(Me.ChartGraph1)
        Me.Controls.Add(Me.ShiftGraph1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximumSize = New System.Drawing.Size(8790, 5570)
        Me.MinimumSize = New System.Drawing.Size(897, 635)
        Me.Name = "frmEvaluationDetails"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Details"
        Me.gpbDrivers.ResumeLayout(False)
        Me.gpbHighlightInfringements.ResumeLayout(False)
        Me.gpbHighlightInfringements.PerformLayout()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gpbShifts.ResumeLayout(False)
        Me.tabActivitiesShifts.ResumeLayout(False)
        Me.tabShifts.ResumeLayout(False)
        Me.tabShifts.PerformLayout()
        CType(Me.udShift, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabShiftsTotal.ResumeLayout(False)
        Me.tabActivities.ResumeLayout(False)
        Me.tabKmCheck.ResumeLayout(False)
        Me.tabFreeDays.ResumeLayout(False)
        Me.tabSpeedChart.ResumeLayout(False)
        Me.tabSpeedChart.PerformLayout()
        CType(Me.udChartSpeedSize, System.ComponentModel.ISupportInitialize).EndInit()
        Me.panelChartSpeed.ResumeLayout(False)
        CType(Me.udChart, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
