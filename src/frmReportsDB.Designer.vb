<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmReportsDB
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmReportsDB))
        Me.optReportsAll = New System.Windows.Forms.RadioButton
        Me.lstReports = New System.Windows.Forms.ListView
        Me.ColumnHeader2 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader3 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader4 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader5 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader6 = New System.Windows.Forms.ColumnHeader
        Me.optReportsSelected = New System.Windows.Forms.RadioButton
        Me.optReportsNone = New System.Windows.Forms.RadioButton
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.btnPrint = New System.Windows.Forms.Button
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.lstNoDrivers = New System.Windows.Forms.ListView
        Me.ColumnHeader7 = New System.Windows.Forms.ColumnHeader
        Me.lstDrivers = New System.Windows.Forms.ListView
        Me.ColumnHeader1 = New System.Windows.Forms.ColumnHeader
        Me.btnOpen = New System.Windows.Forms.Button
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.chkMonth = New System.Windows.Forms.CheckBox
        Me.udPeriodYear = New System.Windows.Forms.NumericUpDown
        Me.udPeriodMonth = New System.Windows.Forms.NumericUpDown
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.cmbReports = New System.Windows.Forms.ComboBox
        Me.dtpCreatedDateTo = New System.Windows.Forms.DateTimePicker
        Me.dtpCreatedDateFrom = New System.Windows.Forms.DateTimePicker
        Me.dtpPeriodTo = New System.Windows.Forms.DateTimePicker
        Me.dtpPeriodFrom = New System.Windows.Forms.DateTimePicker
        Me.chkReport = New System.Windows.Forms.CheckBox
        Me.chkCreatedDate = New System.Windows.Forms.CheckBox
        Me.chkPeriod = New System.Windows.Forms.CheckBox
        Me.btnDelete = New System.Windows.Forms.Button
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.optDriversStandard = New System.Windows.Forms.RadioButton
        Me.optDriversClose = New System.Windows.Forms.RadioButton
        Me.chkSaveReports = New System.Windows.Forms.CheckBox
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        CType(Me.udPeriodYear, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.udPeriodMonth, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'optReportsAll
        '
        Me.optReportsAll.AutoSize = True
        Me.optReportsAll.Location = New System.Drawing.Point(6, 19)
        Me.optReportsAll.Name = "optReportsAll"
        Me.optReportsAll.Size = New System.Drawing.Size(57, 17)
        Me.optReportsAll.TabIndex = 5
        Me.optReportsAll.Text = "All All"
        Me.optReportsAll.UseVisualStyleBackColor = True
        '
        'lstReports
        '
        Me.lstReports.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lstReports.CheckBoxes = True
        Me.lstReports.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader2, Me.ColumnHeader3, Me.ColumnHeader4, Me.ColumnHeader5, Me.ColumnHeader6})
        Me.lstReports.FullRowSelect = True
        Me.lstReports.GridLines = True
        Me.lstReports.HideSelection = False
        Me.lstReports.Location = New System.Drawing.Point(6, 42)
        Me.lstReports.MultiSelect = False
        Me.lstReports.Name = "lstReports"
        Me.lstReports.Size = New System.Drawing.Size(635, 318)
        Me.lstReports.TabIndex = 4
        Me.ToolTip1.SetToolTip(Me.lstReports, "Rapoartele ce pot fi folosite pentru centralizari. Sa se bifeze rapoartele ce tre" & _
                "buiesc centralizate.")
        Me.lstReports.UseCompatibleStateImageBehavior = False
        Me.lstReports.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader2
        '
        Me.ColumnHeader2.Text = "Denumirea raportului"
        Me.ColumnHeader2.Width = 200
        '
        'ColumnHeader3
        '
        Me.ColumnHeader3.Text = "Data cr."
        Me.ColumnHeader3.Width = 90
        '
        'ColumnHeader4
        '
        Me.ColumnHeader4.Text = "Perioada"
        Me.ColumnHeader4.Width = 90
        '
        'ColumnHeader5
        '
        Me.ColumnHeader5.Text = "Tip inf."
        Me.ColumnHeader5.Width = 120
        '
        'ColumnHeader6
        '
        Me.ColumnHeader6.Text = "NPU"
        Me.ColumnHeader6.Width = 100
        '
        'optReportsSelected
        '
        Me.optReportsSelected.AutoSize = True
        Me.optReportsSelected.Checked = True
        Me.optReportsSelected.Location = New System.Drawing.Point(72, 19)
        Me.optReportsSelected.Name = "optReportsSelected"
        Me.optReportsSelected.Size = New System.Drawing.Size(64, 17)
        Me.optReportsSelected.TabIndex = 6
        Me.optReportsSelected.TabStop = True
        Me.optReportsSelected.Text = "Selected"
        Me.optReportsSelected.UseVisualStyleBackColor = True
        '
        'optReportsNone
        '
        Me.optReportsNone.AutoSize = True
        Me.optReportsNone.Location = New System.Drawing.Point(151, 19)
        Me.optReportsNone.Name = "optReportsNone"
        Me.optReportsNone.Size = New System.Drawing.Size(58, 17)
        Me.optReportsNone.TabIndex = 7
        Me.optReportsNone.Text = "None"
        Me.optReportsNone.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.optReportsAll)
        Me.GroupBox1.Controls.Add(Me.optReportsNone)
        Me.GroupBox1.Controls.Add(Me.lstReports)
        Me.GroupBox1.Controls.Add(Me.optReportsSelected)
        Me.GroupBox1.Location = New System.Drawing.Point(13, 38)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(647, 366)
        Me.GroupBox1.TabIndex = 8
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Rapoarte"
        '
        'GroupBox2
        '
        Me.GroupBox2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox2.Controls.Add(Me.btnPrint)
        Me.GroupBox2.Controls.Add(Me.lstNoDrivers)
        Me.GroupBox2.Controls.Add(Me.lstDrivers)
        Me.GroupBox2.Location = New System.Drawing.Point(13, 410)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(333, 229)
        Me.GroupBox2.TabIndex = 9
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Soferi"
        '
        'btnPrint
        '
        Me.btnPrint.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnPrint.ImageIndex = 0
        Me.btnPrint.ImageList = Me.ImageList1
        Me.btnPrint.Location = New System.Drawing.Point(6, 197)
        Me.btnPrint.Name = "btnPrint"
        Me.btnPrint.Size = New System.Drawing.Size(85, 26)
        Me.btnPrint.TabIndex = 13
        Me.btnPrint.Text = "&Imprima"
        Me.btnPrint.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnPrint.UseVisualStyleBackColor = True
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Magenta
        Me.ImageList1.Images.SetKeyName(0, "")
        '
        'lstNoDrivers
        '
        Me.lstNoDrivers.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lstNoDrivers.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader7})
        Me.lstNoDrivers.FullRowSelect = True
        Me.lstNoDrivers.GridLines = True
        Me.lstNoDrivers.HideSelection = False
        Me.lstNoDrivers.Location = New System.Drawing.Point(172, 19)
        Me.lstNoDrivers.Name = "lstNoDrivers"
        Me.lstNoDrivers.Size = New System.Drawing.Size(155, 172)
        Me.lstNoDrivers.TabIndex = 5
        Me.ToolTip1.SetToolTip(Me.lstNoDrivers, "Soferii cu nr inf. auto=0 din rapoartele selectate.")
        Me.lstNoDrivers.UseCompatibleStateImageBehavior = False
        Me.lstNoDrivers.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader7
        '
        Me.ColumnHeader7.Text = "Numele"
        Me.ColumnHeader7.Width = 130
        '
        'lstDrivers
        '
        Me.lstDrivers.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lstDrivers.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1})
        Me.lstDrivers.FullRowSelect = True
        Me.lstDrivers.GridLines = True
        Me.lstDrivers.HideSelection = False
        Me.lstDrivers.Location = New System.Drawing.Point(6, 19)
        Me.lstDrivers.Name = "lstDrivers"
        Me.lstDrivers.Size = New System.Drawing.Size(155, 172)
        Me.lstDrivers.TabIndex = 4
        Me.ToolTip1.SetToolTip(Me.lstDrivers, "Soferii cu nr inf. auto>0 din rapoartele selectate.")
        Me.lstDrivers.UseCompatibleStateImageBehavior = False
        Me.lstDrivers.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Text = "Numele"
        Me.ColumnHeader1.Width = 130
        '
        'btnOpen
        '
        Me.btnOpen.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnOpen.Location = New System.Drawing.Point(556, 616)
        Me.btnOpen.Name = "btnOpen"
        Me.btnOpen.Size = New System.Drawing.Size(104, 23)
        Me.btnOpen.TabIndex = 10
        Me.btnOpen.Text = "&Deschide"
        Me.ToolTip1.SetToolTip(Me.btnOpen, "Deschide rapoartele bifate in fereastra Rapoarte Infringements.")
        Me.btnOpen.UseVisualStyleBackColor = True
        '
        'GroupBox3
        '
        Me.GroupBox3.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox3.Controls.Add(Me.chkMonth)
        Me.GroupBox3.Controls.Add(Me.udPeriodYear)
        Me.GroupBox3.Controls.Add(Me.udPeriodMonth)
        Me.GroupBox3.Controls.Add(Me.Label2)
        Me.GroupBox3.Controls.Add(Me.Label1)
        Me.GroupBox3.Controls.Add(Me.cmbReports)
        Me.GroupBox3.Controls.Add(Me.dtpCreatedDateTo)
        Me.GroupBox3.Controls.Add(Me.dtpCreatedDateFrom)
        Me.GroupBox3.Controls.Add(Me.dtpPeriodTo)
        Me.GroupBox3.Controls.Add(Me.dtpPeriodFrom)
        Me.GroupBox3.Controls.Add(Me.chkReport)
        Me.GroupBox3.Controls.Add(Me.chkCreatedDate)
        Me.GroupBox3.Controls.Add(Me.chkPeriod)
        Me.GroupBox3.Location = New System.Drawing.Point(353, 411)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(307, 199)
        Me.GroupBox3.TabIndex = 11
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Parametrii rapoartelor"
        '
        'chkMonth
        '
        Me.chkMonth.AutoSize = True
        Me.chkMonth.Location = New System.Drawing.Point(6, 19)
        Me.chkMonth.Name = "chkMonth"
        Me.chkMonth.Size = New System.Drawing.Size(124, 17)
        Me.chkMonth.TabIndex = 15
        Me.chkMonth.Text = "Luna selectivâ (min)"
        Me.chkMonth.UseVisualStyleBackColor = True
        '
        'udPeriodYear
        '
        Me.udPeriodYear.Location = New System.Drawing.Point(234, 18)
        Me.udPeriodYear.Maximum = New Decimal(New Integer() {3000, 0, 0, 0})
        Me.udPeriodYear.Minimum = New Decimal(New Integer() {1900, 0, 0, 0})
        Me.udPeriodYear.Name = "udPeriodYear"
        Me.udPeriodYear.Size = New System.Drawing.Size(66, 20)
        Me.udPeriodYear.TabIndex = 14
        Me.udPeriodYear.Value = New Decimal(New Integer() {1900, 0, 0, 0})
        '
        'udPeriodMonth
        '
        Me.udPeriodMonth.Location = New System.Drawing.Point(182, 18)
        Me.udPeriodMonth.Maximum = New Decimal(New Integer() {12, 0, 0, 0})
        Me.udPeriodMonth.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.udPeriodMonth.Name = "udPeriodMonth"
        Me.udPeriodMonth.Size = New System.Drawing.Size(46, 20)
        Me.udPeriodMonth.TabIndex = 13
        Me.udPeriodMonth.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(123, 139)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(19, 13)
        Me.Label2.TabIndex = 9
        Me.Label2.Text = "Ş"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(123, 80)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(19, 13)
        Me.Label1.TabIndex = 8
        Me.Label1.Text = "Ş"
        '
        'cmbReports
        '
        Me.cmbReports.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbReports.FormattingEnabled = True
        Me.cmbReports.Location = New System.Drawing.Point(106, 168)
        Me.cmbReports.Name = "cmbReports"
        Me.cmbReports.Size = New System.Drawing.Size(194, 21)
        Me.cmbReports.Sorted = True
        Me.cmbReports.TabIndex = 7
        '
        'dtpCreatedDateTo
        '
        Me.dtpCreatedDateTo.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpCreatedDateTo.Location = New System.Drawing.Point(202, 135)
        Me.dtpCreatedDateTo.Name = "dtpCreatedDateTo"
        Me.dtpCreatedDateTo.Size = New System.Drawing.Size(98, 20)
        Me.dtpCreatedDateTo.TabIndex = 6
        '
        'dtpCreatedDateFrom
        '
        Me.dtpCreatedDateFrom.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpCreatedDateFrom.Location = New System.Drawing.Point(202, 109)
        Me.dtpCreatedDateFrom.Name = "dtpCreatedDateFrom"
        Me.dtpCreatedDateFrom.Size = New System.Drawing.Size(98, 20)
        Me.dtpCreatedDateFrom.TabIndex = 5
        '
        'dtpPeriodTo
        '
        Me.dtpPeriodTo.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpPeriodTo.Location = New System.Drawing.Point(202, 76)
        Me.dtpPeriodTo.Name = "dtpPeriodTo"
        Me.dtpPeriodTo.Size = New System.Drawing.Size(98, 20)
        Me.dtpPeriodTo.TabIndex = 4
        '
        'dtpPeriodFrom
        '
        Me.dtpPeriodFrom.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpPeriodFrom.Location = New System.Drawing.Point(202, 50)
        Me.dtpPeriodFrom.Name = "dtpPeriodFrom"
        Me.dtpPeriodFrom.Size = New System.Drawing.Size(98, 20)
        Me.dtpPeriodFrom.TabIndex = 3
        '
        'chkReport
        '
        Me.chkReport.AutoSize = True
        Me.chkReport.Location = New System.Drawing.Point(6, 168)
        Me.chkReport.Name = "chkReport"
        Me.chkReport.Size = New System.Drawing.Size(58, 17)
        Me.chkReport.TabIndex = 2
        Me.chkReport.Text = "Raport"
        Me.chkReport.UseVisualStyleBackColor = True
        '
        'chkCreatedDate
        '
        Me.chkCreatedDate.AutoSize = True
        Me.chkCreatedDate.Location = New System.Drawing.Point(6, 112)
        Me.chkCreatedDate.Name = "chkCreatedDate"
        Me.chkCreatedDate.Size = New System.Drawing.Size(124, 17)
        Me.chkCreatedDate.TabIndex = 1
        Me.chkCreatedDate.Text = "Intre data ded-data Ş"
        Me.chkCreatedDate.UseVisualStyleBackColor = True
        '
        'chkPeriod
        '
        Me.chkPeriod.AutoSize = True
        Me.chkPeriod.Location = New System.Drawing.Point(6, 50)
        Me.chkPeriod.Name = "chkPeriod"
        Me.chkPeriod.Size = New System.Drawing.Size(145, 17)
        Me.chkPeriod.TabIndex = 0
        Me.chkPeriod.Text = "Intre perioada p-perioada"
        Me.chkPeriod.UseVisualStyleBackColor = True
        '
        'btnDelete
        '
        Me.btnDelete.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnDelete.Location = New System.Drawing.Point(446, 616)
        Me.btnDelete.Name = "btnDelete"
        Me.btnDelete.Size = New System.Drawing.Size(104, 23)
        Me.btnDelete.TabIndex = 12
        Me.btnDelete.Text = "&Șterge"
        Me.ToolTip1.SetToolTip(Me.btnDelete, "Șterge rapoartele bifate din lista de rapoarte.")
        Me.btnDelete.UseVisualStyleBackColor = True
        '
        'ToolTip1
        '
        Me.ToolTip1.AutoPopDelay = 30000
        Me.ToolTip1.InitialDelay = 2000
        Me.ToolTip1.IsBalloon = True
        Me.ToolTip1.ReshowDelay = 100
        Me.ToolTip1.ShowAlways = True
        Me.ToolTip1.ToolTipIcon = System.Windows.Forms.ToolTipIcon.Info
        Me.ToolTip1.ToolTipTitle = "Sfat Infringements:"
        '
        'optDriversStandard
        '
        Me.optDriversStandard.AutoSize = True
        Me.optDriversStandard.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.optDriversStandard.Location = New System.Drawing.Point(169, 12)
        Me.optDriversStandard.Name = "optDriversStandard"
        Me.optDriversStandard.Size = New System.Drawing.Size(151, 20)
        Me.optDriversStandard.TabIndex = 14
        Me.optDriversStandard.Text = "Standard Infringements"
        Me.ToolTip1.SetToolTip(Me.optDriversStandard, "Create sau se sterg soferi nedecisi.")
        Me.optDriversStandard.UseVisualStyleBackColor = True
        '
        'optDriversClose
        '
        Me.optDriversClose.AutoSize = True
        Me.optDriversClose.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.optDriversClose.Location = New System.Drawing.Point(13, 12)
        Me.optDriversClose.Name = "optDriversClose"
        Me.optDriversClose.Size = New System.Drawing.Size(89, 20)
        Me.optDriversClose.TabIndex = 13
        Me.optDriversClose.Text = "Directorul: "
        Me.ToolTip1.SetToolTip(Me.optDriversClose, "Creaza sau se sterg soferi nedeclisiti.")
        Me.optDriversClose.UseVisualStyleBackColor = True
        '
        'chkSaveReports
        '
        Me.chkSaveReports.AutoSize = True
        Me.chkSaveReports.Location = New System.Drawing.Point(359, 12)
        Me.chkSaveReports.Name = "chkSaveReports"
        Me.chkSaveReports.Size = New System.Drawing.Size(225, 17)
        Me.chkSaveReports.TabIndex = 15
        Me.chkSaveReports.Text = "Salveaza starea casutelor de bifare la iesire."
        Me.chkSaveReports.UseVisualStyleBackColor = True
        '
        'frmReportsDB
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(672, 651)
        Me.Controls.Add(Me.chkSaveReports)
        Me.Controls.Add(Me.optDriversStandard)
        Me.Controls.Add(Me.optDriversClose)
        Me.Controls.Add(Me.btnDelete)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.btnOpen)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MinimumSize = New System.Drawing.Size(680, 411)
        Me.Name = "frmReportsDB"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Configurare rapoarte"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        CType(Me.udPeriodYear, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.udPeriodMonth, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents optReportsAll As System.Windows.Forms.RadioButton
    Friend WithEvents lstReports As System.Windows.Forms.ListView
    Friend WithEvents optReportsSelected As System.Windows.Forms.RadioButton
    Friend WithEvents optReportsNone As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents lstDrivers As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents btnOpen As System.Windows.Forms.Button
    Friend WithEvents ColumnHeader2 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader3 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader4 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader5 As System.Windows.Forms.ColumnHeader
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents chkReport As System.Windows.Forms.CheckBox
    Friend WithEvents chkCreatedDate As System.Windows.Forms.CheckBox
    Friend WithEvents chkPeriod As System.Windows.Forms.CheckBox
    Friend WithEvents ColumnHeader6 As System.Windows.Forms.ColumnHeader
    Friend WithEvents cmbReports As System.Windows.Forms.ComboBox
    Friend WithEvents dtpCreatedDateTo As System.Windows.Forms.DateTimePicker
    Friend WithEvents dtpCreatedDateFrom As System.Windows.Forms.DateTimePicker
    Friend WithEvents dtpPeriodTo As System.Windows.Forms.DateTimePicker
    Friend WithEvents dtpPeriodFrom As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents btnDelete As System.Windows.Forms.Button
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents optDriversStandard As System.Windows.Forms.RadioButton
    Friend WithEvents optDriversClose As System.Windows.Forms.RadioButton
    Friend WithEvents chkMonth As System.Windows.Forms.CheckBox
    Friend WithEvents udPeriodYear As System.Windows.Forms.NumericUpDown
    Friend WithEvents udPeriodMonth As System.Windows.Forms.NumericUpDown
    Friend WithEvents lstNoDrivers As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader7 As System.Windows.Forms.ColumnHeader
    Friend WithEvents btnPrint As System.Windows.Forms.Button
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents chkSaveReports As System.Windows.Forms.CheckBox
End Class
