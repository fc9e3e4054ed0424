<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmEvaluationDetailsReports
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
        Dim ListViewItem1 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem("Shift activities")
        Dim ListViewItem2 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem("Shifts total")
        Dim ListViewItem3 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem("All activities")
        Dim ListViewItem4 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem("Km quality check")
        Dim ListViewItem5 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem("Other days")
        Dim ListViewItem6 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem("Speed chart")
        Me.components = New System.ComponentModel.Container
        Me.gpbDrivers = New System.Windows.Forms.GroupBox
        Me.lstDrivers = New System.Windows.Forms.ListView
        Me.colDriversName = New System.Windows.Forms.ColumnHeader
        Me.colDriversSite = New System.Windows.Forms.ColumnHeader
        Me.gpbReports = New System.Windows.Forms.GroupBox
        Me.lstReports = New System.Windows.Forms.ListView
        Me.colReportsName = New System.Windows.Forms.ColumnHeader
        Me.btnOK = New System.Windows.Forms.Button
        Me.gpbDrivers.SuspendLayout()
        Me.gpbReports.SuspendLayout()
        Me.SuspendLayout()
        '
        'gpbDrivers
        '
        Me.gpbDrivers.Controls.Add(Me.lstDrivers)
        Me.gpbDrivers.Location = New System.Drawing.Point(12, 12)
        Me.gpbDrivers.Name = "gpbDrivers"
        Me.gpbDrivers.Size = New System.Drawing.Size(290, 250)
        Me.gpbDrivers.TabIndex = 0
        Me.gpbDrivers.TabStop = False
        Me.gpbDrivers.Text = "Drivers"
        '
        'lstDrivers
        '
        Me.lstDrivers.CheckBoxes = True
        Me.lstDrivers.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.colDriversName, Me.colDriversSite})
        Me.lstDrivers.FullRowSelect = True
        Me.lstDrivers.HideSelection = False
        Me.lstDrivers.Location = New System.Drawing.Point(6, 19)
        Me.lstDrivers.Name = "lstDrivers"
        Me.lstDrivers.Size = New System.Drawing.Size(278, 225)
        Me.lstDrivers.TabIndex = 0
        Me.lstDrivers.UseCompatibleStateImageBehavior = False
        Me.lstDrivers.View = System.Windows.Forms.View.Details
        '
        'colDriversName
        '
        Me.colDriversName.Text = "Name"
        Me.colDriversName.Width = 150
        '
        'colDriversSite
        '
        Me.colDriversSite.Text = "Site"
        Me.colDriversSite.Width = 100
        '
        'gpbReports
        '
        Me.gpbReports.Controls.Add(Me.lstReports)
        Me.gpbReports.Location = New System.Drawing.Point(308, 12)
        Me.gpbReports.Name = "gpbReports"
        Me.gpbReports.Size = New System.Drawing.Size(190, 250)
        Me.gpbReports.TabIndex = 1
        Me.gpbReports.TabStop = False
        Me.gpbReports.Text = "Reports"
        '
        'lstReports
        '
        Me.lstReports.CheckBoxes = True
        Me.lstReports.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.colReportsName})
        Me.lstReports.FullRowSelect = True
        Me.lstReports.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.None
        Me.lstReports.HideSelection = False
        Me.lstReports.Items.AddRange(New System.Windows.Forms.ListViewItem() {ListViewItem1, ListViewItem2, ListViewItem3, ListViewItem4, ListViewItem5, ListViewItem6})
        Me.lstReports.Location = New System.Drawing.Point(6, 19)
        Me.lstReports.Name = "lstReports"
        Me.lstReports.Size = New System.Drawing.Size(178, 225)
        Me.lstReports.TabIndex = 0
        Me.lstReports.UseCompatibleStateImageBehavior = False
        Me.lstReports.View = System.Windows.Forms.View.Details
        '
        'colReportsName
        '
        Me.colReportsName.Text = "Report"
        Me.colReportsName.Width = 155
        '
        'btnOK
        '
        Me.btnOK.Location = New System.Drawing.Point(423, 272)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(75, 23)
        Me.btnOK.TabIndex = 2
        Me.btnOK.Text = "OK"
        Me.btnOK.UseVisualStyleBackColor = True
        '
        'frmEvaluationDetailsReports
        '
        Me.AcceptButton = Me.btnOK
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(510, 307)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.gpbReports)
        Me.Controls.Add(Me.gpbDrivers)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmEvaluationDetailsReports"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Reports"
        Me.gpbDrivers.ResumeLayout(False)
        Me.gpbReports.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents gpbDrivers As System.Windows.Forms.GroupBox
    Friend WithEvents lstDrivers As System.Windows.Forms.ListView
    Friend WithEvents colDriversName As System.Windows.Forms.ColumnHeader
    Friend WithEvents colDriversSite As System.Windows.Forms.ColumnHeader
    Friend WithEvents gpbReports As System.Windows.Forms.GroupBox
    Friend WithEvents lstReports As System.Windows.Forms.ListView
    Friend WithEvents colReportsName As System.Windows.Forms.ColumnHeader
    Friend WithEvents btnOK As System.Windows.Forms.Button
End Class
