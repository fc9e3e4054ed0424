<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmQuickEvaluation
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmQuickEvaluation))
        Me.lblAssignDriversCompanies = New System.Windows.Forms.Label
        Me.cmbAssignDriversCompanies = New System.Windows.Forms.ComboBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.lstDrivers = New System.Windows.Forms.ListView
        Me.colDriversName = New System.Windows.Forms.ColumnHeader
        Me.lstVehicles = New System.Windows.Forms.ListView
        Me.ColumnHeader1 = New System.Windows.Forms.ColumnHeader
        Me.btnCreateReports = New System.Windows.Forms.Button
        Me.Label3 = New System.Windows.Forms.Label
        Me.cmbEvaluatedBy = New System.Windows.Forms.ComboBox
        Me.chkDefaultSettings = New System.Windows.Forms.CheckBox
        Me.dsEvaluatedBy = New System.Data.DataSet
        Me.EvaluatedBy = New System.Data.DataTable
        Me.DataColumn1 = New System.Data.DataColumn
        CType(Me.dsEvaluatedBy, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.EvaluatedBy, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblAssignDriversCompanies
        '
        Me.lblAssignDriversCompanies.AutoSize = True
        Me.lblAssignDriversCompanies.Location = New System.Drawing.Point(13, 202)
        Me.lblAssignDriversCompanies.Name = "lblAssignDriversCompanies"
        Me.lblAssignDriversCompanies.Size = New System.Drawing.Size(65, 13)
        Me.lblAssignDriversCompanies.TabIndex = 36
        Me.lblAssignDriversCompanies.Text = "Driver's for:"
        '
        'cmbAssignDriversCompanies
        '
        Me.cmbAssignDriversCompanies.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cmbAssignDriversCompanies.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbAssignDriversCompanies.FormattingEnabled = True
        Me.cmbAssignDriversCompanies.Location = New System.Drawing.Point(85, 199)
        Me.cmbAssignDriversCompanies.Name = "cmbAssignDriversCompanies"
        Me.cmbAssignDriversCompanies.Size = New System.Drawing.Size(128, 21)
        Me.cmbAssignDriversCompanies.Sorted = True
        Me.cmbAssignDriversCompanies.TabIndex = 35
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(13, 13)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(62, 13)
        Me.Label1.TabIndex = 37
        Me.Label1.Text = "Driver's for:"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(220, 13)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(69, 13)
        Me.Label2.TabIndex = 38
        Me.Label2.Text = "Vehicle's for:"
        '
        'lstDrivers
        '
        Me.lstDrivers.CheckBoxes = True
        Me.lstDrivers.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.colDriversName})
        Me.lstDrivers.FullRowSelect = True
        Me.lstDrivers.GridLines = True
        Me.lstDrivers.Location = New System.Drawing.Point(16, 29)
        Me.lstDrivers.Name = "lstDrivers"
        Me.lstDrivers.Size = New System.Drawing.Size(197, 161)
        Me.lstDrivers.TabIndex = 39
        Me.lstDrivers.UseCompatibleStateImageBehavior = False
        Me.lstDrivers.View = System.Windows.Forms.View.Details
        '
        'colDriversName
        '
        Me.colDriversName.Text = "Driver's name"
        Me.colDriversName.Width = 163
        '
        'lstVehicles
        '
        Me.lstVehicles.CheckBoxes = True
        Me.lstVehicles.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1})
        Me.lstVehicles.FullRowSelect = True
        Me.lstVehicles.GridLines = True
        Me.lstVehicles.Location = New System.Drawing.Point(223, 29)
        Me.lstVehicles.Name = "lstVehicles"
        Me.lstVehicles.Size = New System.Drawing.Size(197, 161)
        Me.lstVehicles.TabIndex = 40
        Me.lstVehicles.UseCompatibleStateImageBehavior = False
        Me.lstVehicles.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Text = "Vehicle's SPZ"
        Me.ColumnHeader1.Width = 163
        '
        'btnCreateReports
        '
        Me.btnCreateReports.Font = New System.Drawing.Font("Arial Narrow", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.btnCreateReports.Location = New System.Drawing.Point(138, 266)
        Me.btnCreateReports.Name = "btnCreateReports"
        Me.btnCreateReports.Size = New System.Drawing.Size(161, 23)
        Me.btnCreateReports.TabIndex = 41
        Me.btnCreateReports.Text = "Create Reports"
        Me.btnCreateReports.UseVisualStyleBackColor = True
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(220, 202)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(56, 13)
        Me.Label3.TabIndex = 43
        Me.Label3.Text = "Notes for:"
        '
        'cmbEvaluatedBy
        '
        Me.cmbEvaluatedBy.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cmbEvaluatedBy.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbEvaluatedBy.FormattingEnabled = True
        Me.cmbEvaluatedBy.Location = New System.Drawing.Point(292, 199)
        Me.cmbEvaluatedBy.Name = "cmbEvaluatedBy"
        Me.cmbEvaluatedBy.Size = New System.Drawing.Size(128, 21)
        Me.cmbEvaluatedBy.Sorted = True
        Me.cmbEvaluatedBy.TabIndex = 42
        '
        'chkDefaultSettings
        '
        Me.chkDefaultSettings.Checked = True
        Me.chkDefaultSettings.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkDefaultSettings.Location = New System.Drawing.Point(16, 227)
        Me.chkDefaultSettings.Name = "chkDefaultSettings"
        Me.chkDefaultSettings.Size = New System.Drawing.Size(404, 33)
        Me.chkDefaultSettings.TabIndex = 44
        Me.chkDefaultSettings.Text = "Use default settings for filters"
        Me.chkDefaultSettings.UseVisualStyleBackColor = True
        '
        'dsEvaluatedBy
        '
        Me.dsEvaluatedBy.DataSetName = "dsComboText"
        Me.dsEvaluatedBy.Tables.AddRange(New System.Data.DataTable() {Me.EvaluatedBy})
        '
        'EvaluatedBy
        '
        Me.EvaluatedBy.Columns.AddRange(New System.Data.DataColumn() {Me.DataColumn1})
        Me.EvaluatedBy.TableName = "EvaluatedBy"
        '
        'DataColumn1
        '
        Me.DataColumn1.ColumnName = "ComboText"
        '
        'frmQuickEvaluation
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(441, 301)
        Me.Controls.Add(Me.chkDefaultSettings)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.cmbEvaluatedBy)
        Me.Controls.Add(Me.btnCreateReports)
        Me.Controls.Add(Me.lstVehicles)
        Me.Controls.Add(Me.lstDrivers)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.lblAssignDriversCompanies)
        Me.Controls.Add(Me.cmbAssignDriversCompanies)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "frmQuickEvaluation"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Quick evaluation"
        Me.TopMost = True
        CType(Me.dsEvaluatedBy, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.EvaluatedBy, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblAssignDriversCompanies As System.Windows.Forms.Label
    Friend WithEvents cmbAssignDriversCompanies As System.Windows.Forms.ComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents lstDrivers As System.Windows.Forms.ListView
    Friend WithEvents colDriversName As System.Windows.Forms.ColumnHeader
    Friend WithEvents lstVehicles As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents btnCreateReports As System.Windows.Forms.Button
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents cmbEvaluatedBy As System.Windows.Forms.ComboBox
    Friend WithEvents chkDefaultSettings As System.Windows.Forms.CheckBox
    Friend WithEvents dsEvaluatedBy As System.Data.DataSet
    Friend WithEvents EvaluatedBy As System.Data.DataTable
    Friend WithEvents DataColumn1 As System.Data.DataColumn
End Class
