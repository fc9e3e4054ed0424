Partial Class frmInfringementsTDCS
    Inherits System.Windows.Forms.Form

    'HINWEIS: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart2()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmInfringementsTDCS))
        Me.lstInfringements.Location = New System.Drawing.Point(6, 36)
        Me.lstInfringements.Name = "lstInfringements"
        Me.lstInfringements.Size = New System.Drawing.Size(386, 477)
        Me.lstInfringements.TabIndex = 23
        Me.lstInfringements.UseCompatibleStateImageBehavior = False
        Me.lstInfringements.View = System.Windows.Forms.View.Details
        Me.colInfringementsDescription.Text = "Description"
        Me.colInfringementsDescription.Width = 265
        Me.colInfringementsAbbr.Text = "Abbreviation"
        Me.colInfringementsAbbr.Width = 91
        '
        'tabEvents
        '
        Me.tabEvents.Controls.Add(Me.PictureBox12)
        Me.tabEvents.Controls.Add(Me.MenuStrip7)
        Me.tabEvents.Controls.Add(Me.lstEventsFaults)
        Me.tabEvents.Location = New System.Drawing.Point(4, 22)
        Me.tabEvents.Name = "tabEvents"
        Me.tabEvents.Padding = New System.Windows.Forms.Padding(3)
        Me.tabEvents.Size = New System.Drawing.Size(1045, 550)
        Me.tabEvents.TabIndex = 6
        Me.tabEvents.Text = "Events/Others"
        Me.tabEvents.UseVisualStyleBackColor = True
        '
        'PictureBox12
        '
        Me.PictureBox12.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PictureBox12.Image = CType(resources.GetObject("PictureBox12.Image"), System.Drawing.Image)
        Me.PictureBox12.Location = New System.Drawing.Point(398, 36)
        Me.PictureBox12.Name = "PictureBox12"
        Me.PictureBox12.Size = New System.Drawing.Size(590, 477)
        Me.PictureBox12.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.PictureBox12.TabIndex = 30
        Me.PictureBox12.TabStop = False
        '
        'MenuStrip7
        '
        Me.MenuStrip7.AutoSize = False
        Me.MenuStrip7.BackgroundImage = CType(resources.GetObject("MenuStrip7.BackgroundImage"), System.Drawing.Image)
        Me.MenuStrip7.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.MenuStrip7.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnFaultsSelectAll, Me.btnFaultsSelectNone})
        Me.MenuStrip7.LayoutStyle = System.Windows.Forms.ToolStripLayoutStyle.HorizontalStackWithOverflow
        Me.MenuStrip7.Location = New System.Drawing.Point(3, 3)
        Me.MenuStrip7.Name = "MenuStrip7"
        Me.MenuStrip7.Size = New System.Drawing.Size(1039, 30)
        Me.MenuStrip7.TabIndex = 28
        Me.MenuStrip7.Text = "MenuStrip7"
        '
        'btnFaultsSelectAll
        '
        Me.btnFaultsSelectAll.Image = CType(resources.GetObject("btnFaultsSelectAll.Image"), System.Drawing.Image)
        Me.btnFaultsSelectAll.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnFaultsSelectAll.Name = "btnFaultsSelectAll"
        Me.btnFaultsSelectAll.Size = New System.Drawing.Size(112, 26)
        Me.btnFaultsSelectAll.Text = "Select all"
        '
        'btnFaultsSelectNone
        '
        Me.btnFaultsSelectNone.Image = Global.Infringements.My.Resources.Resources.FillUp
        Me.btnFaultsSelectNone.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnFaultsSelectNone.Name = "btnFaultsSelectNone"
        Me.btnFaultsSelectNone.Size = New System.Drawing.Size(119, 26)
        Me.btnFaultsSelectNone.Text = "Select none"
        '
        'lstEventsFaults
        '
        Me.lstEventsFaults.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lstEventsFaults.CheckBoxes = True
        Me.lstEventsFaults.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader2, Me.ColumnHeader3})
        Me.lstEventsFaults.FullRowSelect = True
        Me.lstEventsFaults.GridLines = True
        Me.lstEventsFaults.Location = New System.Drawing.Point(6, 36)
        Me.lstEventsFaults.Name = "lstEventsFaults"
        Me.lstEventsFaults.Size = New System.Drawing.Size(388, 477)
        Me.lstEventsFaults.TabIndex = 27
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
        Me.ColumnHeader3.Text = "Description"
        Me.ColumnHeader3.Width = 295
        '
        'tabEvaluation
        '
        Me.tabEvaluation.Controls.Add(Me.GroupBox1)
        Me.tabEvaluation.Controls.Add(Me.lblUTC)
        Me.tabEvaluation.Controls.Add(Me.lblChart)
        Me.tabEvaluation.Controls.Add(Me.udChart)
        Me.tabEvaluation.Controls.Add(Me.gpbShifts)
        Me.tabEvaluation.Controls.Add(Me.gpbHighlightInfringements)
        Me.tabEvaluation.Controls.Add(Me.gpbDrivers)
        Me.tabEvaluation.Controls.Add(Me.ChartGraph1)
        Me.tabEvaluation.Controls.Add(Me.ShiftGraph1)
        Me.tabEvaluation.Location = New System.Drawing.Point(4, 22)
        Me.tabEvaluation.Name = "tabEvaluation"
        Me.tabEvaluation.Padding = New System.Windows.Forms.Padding(3)
        Me.tabEvaluation.Size = New System.Drawing.Size(1045, 550)
        Me.tabEvaluation.TabIndex = 7
        Me.tabEvaluation.Text = "Evaluation"
        Me.tabEvaluation.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.PictureBox4)
        Me.GroupBox1.Controls.Add(Me.PictureBox5)
        Me.GroupBox1.Controls.Add(Me.lblLegendUnknown)
        Me.GroupBox1.Controls.Add(Me.PictureBox6)
        Me.GroupBox1.Controls.Add(Me.lblLegendBreak)
        Me.GroupBox1.Controls.Add(Me.PictureBox7)
        Me.GroupBox1.Controls.Add(Me.lblLegendPassive)
        Me.GroupBox1.Controls.Add(Me.PictureBox8)
        Me.GroupBox1.Controls.Add(Me.lblLegendActive)
        Me.GroupBox1.Controls.Add(Me.lblLegendDriving)
        Me.GroupBox1.Location = New System.Drawing.Point(884, 129)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(105, 380)
        Me.GroupBox1.TabIndex = 41
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Legend"
        '
        'PictureBox4
        '
        Me.PictureBox4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBox4.Image = CType(resources.GetObject("PictureBox4.Image"), System.Drawing.Image)
        Me.PictureBox4.Location = New System.Drawing.Point(6, 19)
        Me.PictureBox4.Name = "PictureBox4"
        Me.PictureBox4.Size = New System.Drawing.Size(20, 57)
        Me.PictureBox4.TabIndex = 29
        Me.PictureBox4.TabStop = False
        '
        'PictureBox5
        '
        Me.PictureBox5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBox5.Image = CType(resources.GetObject("PictureBox5.Image"), System.Drawing.Image)
        Me.PictureBox5.Location = New System.Drawing.Point(6, 82)
        Me.PictureBox5.Name = "PictureBox5"
        Me.PictureBox5.Size = New System.Drawing.Size(20, 57)
        Me.PictureBox5.TabIndex = 30
        Me.PictureBox5.TabStop = False
        '
        'lblLegendUnknown
        '
        Me.lblLegendUnknown.AutoSize = True
        Me.lblLegendUnknown.Location = New System.Drawing.Point(32, 315)
        Me.lblLegendUnknown.Name = "lblLegendUnknown"
        Me.lblLegendUnknown.Size = New System.Drawing.Size(52, 13)
        Me.lblLegendUnknown.TabIndex = 38
        Me.lblLegendUnknown.Text = "Unknown"
        '
        'PictureBox6
        '
        Me.PictureBox6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBox6.Image = CType(resources.GetObject("PictureBox6.Image"), System.Drawing.Image)
        Me.PictureBox6.Location = New System.Drawing.Point(6, 145)
        Me.PictureBox6.Name = "PictureBox6"
        Me.PictureBox6.Size = New System.Drawing.Size(20, 57)
        Me.PictureBox6.TabIndex = 31
        Me.PictureBox6.TabStop = False
        '
        'lblLegendBreak
        '
        Me.lblLegendBreak.AutoSize = True
        Me.lblLegendBreak.Location = New System.Drawing.Point(32, 252)
        Me.lblLegendBreak.Name = "lblLegendBreak"
        Me.lblLegendBreak.Size = New System.Drawing.Size(55, 13)
        Me.lblLegendBreak.TabIndex = 37
        Me.lblLegendBreak.Text = "Break/Rest"
        '
        'PictureBox7
        '
        Me.PictureBox7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBox7.Image = CType(resources.GetObject("PictureBox7.Image"), System.Drawing.Image)
        Me.PictureBox7.Location = New System.Drawing.Point(6, 208)
        Me.PictureBox7.Name = "PictureBox7"
        Me.PictureBox7.Size = New System.Drawing.Size(20, 57)
        Me.PictureBox7.TabIndex = 32
        Me.PictureBox7.TabStop = False
        '
        'lblLegendPassive
        '
        Me.lblLegendPassive.AutoSize = True
        Me.lblLegendPassive.Location = New System.Drawing.Point(32, 189)
        Me.lblLegendPassive.Name = "lblLegendPassive"
        Me.lblLegendPassive.Size = New System.Drawing.Size(62, 13)
        Me.lblLegendPassive.TabIndex = 36
        Me.lblLegendPassive.Text = "Passive work"
        '
        'PictureBox8
        '
        Me.PictureBox8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBox8.Image = CType(resources.GetObject("PictureBox8.Image"), System.Drawing.Image)
        Me.PictureBox8.Location = New System.Drawing.Point(6, 271)
        Me.PictureBox8.Name = "PictureBox8"
        Me.PictureBox8.Size = New System.Drawing.Size(16, 57)
        Me.PictureBox8.TabIndex = 33
        Me.PictureBox8.TabStop = False
        '
        'lblLegendActive
        '
        Me.lblLegendActive.AutoSize = True
        Me.lblLegendActive.Location = New System.Drawing.Point(32, 126)
        Me.lblLegendActive.Name = "lblLegendActive"
        Me.lblLegendActive.Size = New System.Drawing.Size(35, 13)
        Me.lblLegendActive.TabIndex = 35
        Me.lblLegendActive.Text = "Active"
        '
        'lblLegendDriving
        '
        Me.lblLegendDriving.AutoSize = True
        Me.lblLegendDriving.Location = New System.Drawing.Point(32, 63)
        Me.lblLegendDriving.Name = "lblLegendDriving"
        Me.lblLegendDriving.Size = New System.Drawing.Size(35, 13)
        Me.lblLegendDriving.TabIndex = 34
        Me.lblLegendDriving.Text = "Driving"
        '
        'lblUTC
        '
        Me.lblUTC.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblUTC.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblUTC.Location = New System.Drawing.Point(3, 489)
        Me.lblUTC.Name = "lblUTC"
        Me.lblUTC.Size = New System.Drawing.Size(487, 20)
        Me.lblUTC.TabIndex = 40
        Me.lblUTC.Text = "The chart is displayed using Universal Time Coordinated (UTC)."
        Me.lblUTC.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblChart
        '
        Me.lblChart.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblChart.AutoSize = True
        Me.lblChart.Location = New System.Drawing.Point(841, 138)
        Me.lblChart.Name = "lblChart"
        Me.lblChart.Size = New System.Drawing.Size(21, 13)
        Me.lblChart.TabIndex = 28
        Me.lblChart.Text = "Pie"
        '
        'udChart
        '
        Me.udChart.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.udChart.Location = New System.Drawing.Point(781, 136)
        Me.udChart.Maximum = New Decimal(New Integer() {0, 0, 0, 0})
        Me.udChart.Name = "udChart"
        Me.udChart.Size = New System.Drawing.Size(54, 20)
        Me.udChart.TabIndex = 27
        '
        'gpbShifts
        '
        Me.gpbShifts.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gpbShifts.Controls.Add(Me.tabActivitiesShifts)
        Me.gpbShifts.Location = New System.Drawing.Point(6, 129)
        Me.gpbShifts.Name = "gpbShifts"
        Me.gpbShifts.Size = New System.Drawing.Size(484, 306)
        Me.gpbShifts.TabIndex = 26
        Me.gpbShifts.TabStop = False
        Me.gpbShifts.Text = "Shifts"
        '
        'tabActivitiesShifts
        '
        Me.tabActivitiesShifts.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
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
        Me.tabActivitiesShifts.Size = New System.Drawing.Size(472, 284)
        Me.tabActivitiesShifts.TabIndex = 3
        '
        'tabShifts
        '
        Me.tabShifts.Controls.Add(Me.cmbShiftsFilter)
        Me.tabShifts.Controls.Add(Me.lstActivities)
        Me.tabShifts.Controls.Add(Me.lblShift)
        Me.tabShifts.Controls.Add(Me.udShift)
        Me.tabShifts.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.tabShifts.ForeColor = System.Drawing.SystemColors.ControlText
        Me.tabShifts.Location = New System.Drawing.Point(4, 23)
        Me.tabShifts.Name = "tabShifts"
        Me.tabShifts.Padding = New System.Windows.Forms.Padding(3)
        Me.tabShifts.Size = New System.Drawing.Size(464, 257)
        Me.tabShifts.TabIndex = 0
        Me.tabShifts.Text = "Shifts activities"
        Me.tabShifts.UseVisualStyleBackColor = True
        '
        'cmbShiftsFilter
        '
        Me.cmbShiftsFilter.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbShiftsFilter.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbShiftsFilter.FormattingEnabled = True
        Me.cmbShiftsFilter.Items.AddRange(New Object() {"Show all activities", "Show only exceedings", "Show only infringements"})
        Me.cmbShiftsFilter.Location = New System.Drawing.Point(303, 6)
        Me.cmbShiftsFilter.Name = "cmbShiftsFilter"
        Me.cmbShiftsFilter.Size = New System.Drawing.Size(155, 21)
        Me.cmbShiftsFilter.TabIndex = 6
        Me.ToolTip1.SetToolTip(Me.cmbShiftsFilter, "Filter of activities to be displayed for the selected shift")
        '
        'lstActivities
        '
        Me.lstActivities.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lstActivities.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.colActivitiesNumber, Me.colActivitiesName, Me.colActivitiesStartDate, Me.colActivitiesStartTime, Me.colActivitiesEndTime, Me.colActivitiesDuration, Me.colActivitiesOneDriver, Me.colActivitiesInfringements, Me.colActivitiesParts})
        Me.lstActivities.FullRowSelect = True
        Me.lstActivities.GridLines = True
        Me.lstActivities.HideSelection = False
        Me.lstActivities.Location = New System.Drawing.Point(6, 36)
        Me.lstActivities.MultiSelect = False
        Me.lstActivities.Name = "lstActivities"
        Me.lstActivities.Size = New System.Drawing.Size(452, 214)
        Me.lstActivities.TabIndex = 5
        Me.lstActivities.UseCompatibleStateImageBehavior = False
        Me.lstActivities.View = System.Windows.Forms.View.Details
        '
        'colActivitiesNumber
        '
        Me.colActivitiesNumber.Text = "#"
        Me.colActivitiesNumber.Width = 48
        '
        'colActivitiesName
        '
        Me.colActivitiesName.Text = "Activity"
        Me.colActivitiesName.Width = 88
        '
        'colActivitiesStartDate
        '
        Me.colActivitiesStartDate.Text = "Date"
        Me.colActivitiesStartDate.Width = 74
        '
        'colActivitiesStartTime
        '
        Me.colActivitiesStartTime.Text = "Start time"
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
        Me.colActivitiesOneDriver.Text = "One driver"
        '
        'colActivitiesInfringements
        '
        Me.colActivitiesInfringements.Text = "Infringements"
        Me.colActivitiesInfringements.Width = 120
        '
        'colActivitiesParts
        '
        Me.colActivitiesParts.Text = "Parts"
        Me.colActivitiesParts.Width = 120
        '
        'lblShift
        '
        Me.lblShift.AutoSize = True
        Me.lblShift.Location = New System.Drawing.Point(66, 8)
        Me.lblShift.Name = "lblShift"
        Me.lblShift.Size = New System.Drawing.Size(21, 13)
        Me.lblShift.TabIndex = 4
        Me.lblShift.Text = "/ 1"
        Me.ToolTip1.SetToolTip(Me.lblShift, "Total number of shifts")
        '
        'udShift
        '
        Me.udShift.Location = New System.Drawing.Point(6, 6)
        Me.udShift.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.udShift.Name = "udShift"
        Me.udShift.Size = New System.Drawing.Size(54, 20)
        Me.udShift.TabIndex = 3
        Me.ToolTip1.SetToolTip(Me.udShift, "Select the shift to be displayed")
        Me.udShift.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'tabShiftsTotal
        '
        Me.tabShiftsTotal.Controls.Add(Me.lstShiftsTotal)
        Me.tabShiftsTotal.Location = New System.Drawing.Point(4, 23)
        Me.tabShiftsTotal.Name = "tabShiftsTotal"
        Me.tabShiftsTotal.Padding = New System.Windows.Forms.Padding(3)
        Me.tabShiftsTotal.Size = New System.Drawing.Size(464, 257)
        Me.tabShiftsTotal.TabIndex = 2
        Me.tabShiftsTotal.Text = "Shifts total"
        Me.tabShiftsTotal.UseVisualStyleBackColor = True
        '
        'lstShiftsTotal
        '
        Me.lstShiftsTotal.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lstShiftsTotal.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader8, Me.ColumnHeader12, Me.ColumnHeader13, Me.ColumnHeader14, Me.ColumnHeader15, Me.ColumnHeader29, Me.ColumnHeader30, Me.ColumnHeader16, Me.ColumnHeader34, Me.ColumnHeader18, Me.ColumnHeader19, Me.ColumnHeader20, Me.ColumnHeader21, Me.ColumnHeader17})
        Me.lstShiftsTotal.FullRowSelect = True
        Me.lstShiftsTotal.GridLines = True
        Me.lstShiftsTotal.HideSelection = False
        Me.lstShiftsTotal.Location = New System.Drawing.Point(6, 6)
        Me.lstShiftsTotal.MultiSelect = False
        Me.lstShiftsTotal.Name = "lstShiftsTotal"
        Me.lstShiftsTotal.Size = New System.Drawing.Size(452, 244)
        Me.lstShiftsTotal.TabIndex = 7
        Me.lstShiftsTotal.UseCompatibleStateImageBehavior = False
        Me.lstShiftsTotal.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader8
        '
        Me.ColumnHeader8.Text = "#"
        Me.ColumnHeader8.Width = 48
        '
        'ColumnHeader12
        '
        Me.ColumnHeader12.Text = "Date"
        Me.ColumnHeader12.Width = 74
        '
        'ColumnHeader13
        '
        Me.ColumnHeader13.Text = "Start (GMT)"
        '
        'ColumnHeader14
        '
        Me.ColumnHeader14.Text = "End (GMT)"
        '
        'ColumnHeader15
        '
        Me.ColumnHeader15.Text = "Duration"
        '
        'ColumnHeader29
        '
        Me.ColumnHeader29.Text = "Driver work time"
        '
        'ColumnHeader30
        '
        Me.ColumnHeader30.Text = "Passive work time"
        '
        'ColumnHeader16
        '
        Me.ColumnHeader16.Text = "Break time"
        '
        'ColumnHeader34
        '
        Me.ColumnHeader34.Text = "Driving time"
        '
        'ColumnHeader18
        '
        Me.ColumnHeader18.Text = "Single driving"
        '
        'ColumnHeader19
        '
        Me.ColumnHeader19.Text = "Duo driving"
        '
        'ColumnHeader20
        '
        Me.ColumnHeader20.Text = "Low risk time"
        '
        'ColumnHeader21
        '
        Me.ColumnHeader21.Text = "High risk time"
        '
        'ColumnHeader17
        '
        Me.ColumnHeader17.Text = "Infringements"
        Me.ColumnHeader17.Width = 120
        '
        'tabActivities
        '
        Me.tabActivities.Controls.Add(Me.lstActivitiesAll)
        Me.tabActivities.Location = New System.Drawing.Point(4, 23)
        Me.tabActivities.Name = "tabActivities"
        Me.tabActivities.Padding = New System.Windows.Forms.Padding(3)
        Me.tabActivities.Size = New System.Drawing.Size(464, 257)
        Me.tabActivities.TabIndex = 1
        Me.tabActivities.Text = "All activities"
        Me.tabActivities.UseVisualStyleBackColor = True
        '
        'lstActivitiesAll
        '
        Me.lstActivitiesAll.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lstActivitiesAll.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader11, Me.ColumnHeader22, Me.ColumnHeader23, Me.ColumnHeader24, Me.ColumnHeader25, Me.ColumnHeader26, Me.ColumnHeader27, Me.ColumnHeader28, Me.ColumnHeader31})
        Me.lstActivitiesAll.FullRowSelect = True
        Me.lstActivitiesAll.GridLines = True
        Me.lstActivitiesAll.HideSelection = False
        Me.lstActivitiesAll.Location = New System.Drawing.Point(6, 6)
        Me.lstActivitiesAll.MultiSelect = False
        Me.lstActivitiesAll.Name = "lstActivitiesAll"
        Me.lstActivitiesAll.Size = New System.Drawing.Size(452, 244)
        Me.lstActivitiesAll.TabIndex = 6
        Me.lstActivitiesAll.UseCompatibleStateImageBehavior = False
        Me.lstActivitiesAll.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader11
        '
        Me.ColumnHeader11.Text = "#"
        Me.ColumnHeader11.Width = 48
        '
        'ColumnHeader22
        '
        Me.ColumnHeader22.Text = "Activity"
        Me.ColumnHeader22.Width = 88
        '
        'ColumnHeader23
        '
        Me.ColumnHeader23.Text = "Date"
        Me.ColumnHeader23.Width = 74
        '
        'ColumnHeader24
        '
        Me.ColumnHeader24.Text = "Start time"
        '
        'ColumnHeader25
        '
        Me.ColumnHeader25.Text = "End time"
        '
        'ColumnHeader26
        '
        Me.ColumnHeader26.Text = "Duration"
        '
        'ColumnHeader27
        '
        Me.ColumnHeader27.Text = "One driver"
        '
        'ColumnHeader28
        '
        Me.ColumnHeader28.Text = "Infringements"
        Me.ColumnHeader28.Width = 120
        '
        'ColumnHeader31
        '
        Me.ColumnHeader31.Text = "Parts"
        Me.ColumnHeader31.Width = 120
        '
        'tabKmCheck
        '
        Me.tabKmCheck.BackColor = System.Drawing.Color.White
        Me.tabKmCheck.Controls.Add(Me.lstKmCheck)
        Me.tabKmCheck.ForeColor = System.Drawing.SystemColors.ControlText
        Me.tabKmCheck.Location = New System.Drawing.Point(4, 23)
        Me.tabKmCheck.Name = "tabKmCheck"
        Me.tabKmCheck.Padding = New System.Windows.Forms.Padding(3)
        Me.tabKmCheck.Size = New System.Drawing.Size(464, 257)
        Me.tabKmCheck.TabIndex = 3
        Me.tabKmCheck.Text = "Kilometers check"
        '
        'lstKmCheck
        '
        Me.lstKmCheck.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lstKmCheck.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader32, Me.ColumnHeader33, Me.ColumnHeader35, Me.ColumnHeader36, Me.ColumnHeader37, Me.ColumnHeader38, Me.ColumnHeader39, Me.ColumnHeader40})
        Me.lstKmCheck.FullRowSelect = True
        Me.lstKmCheck.GridLines = True
        Me.lstKmCheck.HideSelection = False
        Me.lstKmCheck.Location = New System.Drawing.Point(6, 6)
        Me.lstKmCheck.MultiSelect = False
        Me.lstKmCheck.Name = "lstKmCheck"
        Me.lstKmCheck.Size = New System.Drawing.Size(452, 244)
        Me.lstKmCheck.TabIndex = 8
        Me.lstKmCheck.UseCompatibleStateImageBehavior = False
        Me.lstKmCheck.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader32
        '
        Me.ColumnHeader32.Text = "#"
        Me.ColumnHeader32.Width = 48
        '
        'ColumnHeader33
        '
        Me.ColumnHeader33.Text = "Date"
        Me.ColumnHeader33.Width = 74
        '
        'ColumnHeader35
        '
        Me.ColumnHeader35.Text = "Start (GMT)"
        '
        'ColumnHeader36
        '
        Me.ColumnHeader36.Text = "End (GMT)"
        '
        'ColumnHeader37
        '
        Me.ColumnHeader37.Text = "Start (kps)"
        '
        'ColumnHeader38
        '
        Me.ColumnHeader38.Text = "End (kps)"
        '
        'ColumnHeader39
        '
        Me.ColumnHeader39.Text = "Velocity"
        '
        'ColumnHeader40
        '
        Me.ColumnHeader40.Text = "Infringement"
        '
        'tabFreeDays
        '
        Me.tabFreeDays.Controls.Add(Me.lstFreeDays)
        Me.tabFreeDays.Location = New System.Drawing.Point(4, 23)
        Me.tabFreeDays.Name = "tabFreeDays"
        Me.tabFreeDays.Padding = New System.Windows.Forms.Padding(3)
        Me.tabFreeDays.Size = New System.Drawing.Size(464, 257)
        Me.tabFreeDays.TabIndex = 4
        Me.tabFreeDays.Text = "Free days"
        Me.tabFreeDays.UseVisualStyleBackColor = True
        '
        'lstFreeDays
        '
        Me.lstFreeDays.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lstFreeDays.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader41, Me.ColumnHeader42, Me.ColumnHeader43, Me.ColumnHeader44, Me.ColumnHeader45, Me.ColumnHeader46})
        Me.lstFreeDays.FullRowSelect = True
        Me.lstFreeDays.GridLines = True
        Me.lstFreeDays.HideSelection = False
        Me.lstFreeDays.Location = New System.Drawing.Point(6, 6)
        Me.lstFreeDays.MultiSelect = False
        Me.lstFreeDays.Name = "lstFreeDays"
        Me.lstFreeDays.Size = New System.Drawing.Size(452, 244)
        Me.lstFreeDays.TabIndex = 9
        Me.lstFreeDays.UseCompatibleStateImageBehavior = False
        Me.lstFreeDays.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader41
        '
        Me.ColumnHeader41.Text = "#"
        '
        'ColumnHeader42
        '
        Me.ColumnHeader42.Text = "Date"
        Me.ColumnHeader42.Width = 74
        '
        'ColumnHeader43
        '
        Me.ColumnHeader43.Text = "Daily driving (min)"
        '
        'ColumnHeader44
        '
        Me.ColumnHeader44.Text = "Weekly driving"
        '
        'ColumnHeader45
        '
        Me.ColumnHeader45.Text = "Daily driving (kps)"
        '
        'ColumnHeader46
        '
        Me.ColumnHeader46.Text = "Weekly driving (kps)"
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
        Me.tabSpeedChart.Size = New System.Drawing.Size(464, 257)
        Me.tabSpeedChart.TabIndex = 5
        Me.tabSpeedChart.Text = "Speed chart"
        Me.tabSpeedChart.UseVisualStyleBackColor = True
        '
        'btnChartSpeedPrint
        '
        Me.btnChartSpeedPrint.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnChartSpeedPrint.ImageIndex = 0
        Me.btnChartSpeedPrint.ImageList = Me.ImageList2
        Me.btnChartSpeedPrint.Location = New System.Drawing.Point(376, 3)
        Me.btnChartSpeedPrint.Name = "btnChartSpeedPrint"
        Me.btnChartSpeedPrint.Size = New System.Drawing.Size(85, 26)
        Me.btnChartSpeedPrint.TabIndex = 10
        Me.btnChartSpeedPrint.Text = "Print"
        Me.btnChartSpeedPrint.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.ToolTip1.SetToolTip(Me.btnChartSpeedPrint, "Open a print window, where several print parameters can be set.")
        Me.btnChartSpeedPrint.UseVisualStyleBackColor = True
        '
        'ImageList2
        '
        Me.ImageList2.ImageStream = CType(resources.GetObject("ImageList2.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList2.TransparentColor = System.Drawing.Color.Magenta
        Me.ImageList2.Images.SetKeyName(0, "Add-icon.png")
        Me.ImageList2.Images.SetKeyName(1, "fileexport.png")
        Me.ImageList2.Images.SetKeyName(2, "Print.ico")
        Me.ImageList2.Images.SetKeyName(3, "Red-Minus-icon.png")
        Me.ImageList2.Images.SetKeyName(4, "Shapes-Red-Delete-icon.png")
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
        Me.ToolTip1.SetToolTip(Me.udChartSpeedSize, "Size of the speed chart")
        Me.udChartSpeedSize.Value = New Decimal(New Integer() {100, 0, 0, 0})
        '
        'lblChartSpeedSize
        '
        Me.lblChartSpeedSize.AutoSize = True
        Me.lblChartSpeedSize.Location = New System.Drawing.Point(7, 7)
        Me.lblChartSpeedSize.Name = "lblChartSpeedSize"
        Me.lblChartSpeedSize.Size = New System.Drawing.Size(45, 13)
        Me.lblChartSpeedSize.TabIndex = 3
        Me.lblChartSpeedSize.Text = "Chart at"
        '
        'panelChartSpeed
        '
        Me.panelChartSpeed.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.panelChartSpeed.AutoScroll = True
        Me.panelChartSpeed.Controls.Add(Me.chartSpeed)
        Me.panelChartSpeed.Controls.Add(Me.lblChartSpeed)
        Me.panelChartSpeed.Location = New System.Drawing.Point(0, 37)
        Me.panelChartSpeed.Name = "panelChartSpeed"
        Me.panelChartSpeed.Size = New System.Drawing.Size(497, 219)
        Me.panelChartSpeed.TabIndex = 2
        '
        'chartSpeed
        '
        Me.chartSpeed.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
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
        Me.chartSpeed.Size = New System.Drawing.Size(458, 214)
        Me.chartSpeed.SmoothingMode = System.Drawing.Drawing2D.SmoothingMode.None
        Me.chartSpeed.TabIndex = 2
        Me.chartSpeed.Title = ""
        Me.chartSpeed.TitleFont = New System.Drawing.Font("Arial", 14.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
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
        Me.chkHighlightOverspeed.Location = New System.Drawing.Point(228, 6)
        Me.chkHighlightOverspeed.Name = "chkHighlightOverspeed"
        Me.chkHighlightOverspeed.Size = New System.Drawing.Size(129, 17)
        Me.chkHighlightOverspeed.TabIndex = 1
        Me.chkHighlightOverspeed.Text = "Highlight overspeed"
        Me.ToolTip1.SetToolTip(Me.chkHighlightOverspeed, "Select in the graphic those long overspeed episodes marked as infringements")
        Me.chkHighlightOverspeed.UseVisualStyleBackColor = True
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Magenta
        Me.ImageList1.Images.SetKeyName(0, "Shapes-Blue-Next-icon.png")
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
        Me.gpbHighlightInfringements.Location = New System.Drawing.Point(6, 441)
        Me.gpbHighlightInfringements.Name = "gpbHighlightInfringements"
        Me.gpbHighlightInfringements.Size = New System.Drawing.Size(484, 45)
        Me.gpbHighlightInfringements.TabIndex = 25
        Me.gpbHighlightInfringements.TabStop = False
        Me.gpbHighlightInfringements.Text = "Highlight infringements"
        Me.ToolTip1.SetToolTip(Me.gpbHighlightInfringements, "Select those infringements to be markes up in the chart")
        '
        'PictureBox3
        '
        Me.PictureBox3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBox3.Image = CType(resources.GetObject("PictureBox3.Image"), System.Drawing.Image)
        Me.PictureBox3.Location = New System.Drawing.Point(332, 16)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(20, 20)
        Me.PictureBox3.TabIndex = 8
        Me.PictureBox3.TabStop = False
        '
        'PictureBox2
        '
        Me.PictureBox2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBox2.Image = CType(resources.GetObject("PictureBox2.Image"), System.Drawing.Image)
        Me.PictureBox2.Location = New System.Drawing.Point(156, 16)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(20, 20)
        Me.PictureBox2.TabIndex = 7
        Me.PictureBox2.TabStop = False
        '
        'PictureBox1
        '
        Me.PictureBox1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(6, 16)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(20, 20)
        Me.PictureBox1.TabIndex = 6
        Me.PictureBox1.TabStop = False
        '
        'chkHighlightDailyRest
        '
        Me.chkHighlightDailyRest.AutoSize = True
        Me.chkHighlightDailyRest.Location = New System.Drawing.Point(358, 19)
        Me.chkHighlightDailyRest.Name = "chkHighlightDailyRest"
        Me.chkHighlightDailyRest.Size = New System.Drawing.Size(110, 17)
        Me.chkHighlightDailyRest.TabIndex = 5
        Me.chkHighlightDailyRest.Text = "Daily/weekly rest"
        Me.chkHighlightDailyRest.UseVisualStyleBackColor = True
        '
        'chkHighlightSecurityBreak
        '
        Me.chkHighlightSecurityBreak.AutoSize = True
        Me.chkHighlightSecurityBreak.Location = New System.Drawing.Point(182, 19)
        Me.chkHighlightSecurityBreak.Name = "chkHighlightSecurityBreak"
        Me.chkHighlightSecurityBreak.Size = New System.Drawing.Size(144, 17)
        Me.chkHighlightSecurityBreak.TabIndex = 4
        Me.chkHighlightSecurityBreak.Text = "Break/rest security time"
        Me.chkHighlightSecurityBreak.UseVisualStyleBackColor = True
        '
        'chkHighlightDailyDriving
        '
        Me.chkHighlightDailyDriving.AutoSize = True
        Me.chkHighlightDailyDriving.Location = New System.Drawing.Point(32, 19)
        Me.chkHighlightDailyDriving.Name = "chkHighlightDailyDriving"
        Me.chkHighlightDailyDriving.Size = New System.Drawing.Size(118, 17)
        Me.chkHighlightDailyDriving.TabIndex = 3
        Me.chkHighlightDailyDriving.Text = "Daily/weekly driving"
        Me.chkHighlightDailyDriving.UseVisualStyleBackColor = True
        '
        'gpbDrivers
        '
        Me.gpbDrivers.Controls.Add(Me.lstDriversEvaluation)
        Me.gpbDrivers.Location = New System.Drawing.Point(6, 6)
        Me.gpbDrivers.Name = "gpbDrivers"
        Me.gpbDrivers.Size = New System.Drawing.Size(484, 117)
        Me.gpbDrivers.TabIndex = 24
        Me.gpbDrivers.TabStop = False
        Me.gpbDrivers.Text = "Drivers"
        '
        'lstDriversEvaluation
        '
        Me.lstDriversEvaluation.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lstDriversEvaluation.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader47, Me.ColumnHeader48, Me.colDriversNumberOfInfringements})
        Me.lstDriversEvaluation.FullRowSelect = True
        Me.lstDriversEvaluation.GridLines = True
        Me.lstDriversEvaluation.HideSelection = False
        Me.lstDriversEvaluation.Location = New System.Drawing.Point(6, 19)
    End Sub

End Class
