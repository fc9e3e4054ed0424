<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmArchive
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmArchive))
        Me.gpbArchive = New System.Windows.Forms.GroupBox
        Me.btnExportFolderChange = New System.Windows.Forms.Button
        Me.lblExportFolder = New System.Windows.Forms.Label
        Me.txtAddress = New System.Windows.Forms.TextBox
        Me.btnExport = New System.Windows.Forms.Button
        Me.optArchiveNone = New System.Windows.Forms.RadioButton
        Me.optArchiveSelected = New System.Windows.Forms.RadioButton
        Me.optArchiveAll = New System.Windows.Forms.RadioButton
        Me.lstArchive = New System.Windows.Forms.ListView
        Me.ColumnHeader4 = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader1 = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader2 = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader3 = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.gpbArchive.SuspendLayout()
        Me.SuspendLayout()
        '
        'gpbArchive
        '
        Me.gpbArchive.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gpbArchive.Controls.Add(Me.btnExportFolderChange)
        Me.gpbArchive.Controls.Add(Me.lblExportFolder)
        Me.gpbArchive.Controls.Add(Me.txtAddress)
        Me.gpbArchive.Controls.Add(Me.btnExport)
        Me.gpbArchive.Controls.Add(Me.optArchiveNone)
        Me.gpbArchive.Controls.Add(Me.optArchiveSelected)
        Me.gpbArchive.Controls.Add(Me.optArchiveAll)
        Me.gpbArchive.Controls.Add(Me.lstArchive)
        Me.gpbArchive.Location = New System.Drawing.Point(12, 12)
        Me.gpbArchive.Name = "gpbArchive"
        Me.gpbArchive.Size = New System.Drawing.Size(589, 444)
        Me.gpbArchive.TabIndex = 6
        Me.gpbArchive.TabStop = False
        Me.gpbArchive.Text = "Archive List"
        '
        'btnExportFolderChange
        '
        Me.btnExportFolderChange.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnExportFolderChange.Location = New System.Drawing.Point(428, 411)
        Me.btnExportFolderChange.Name = "btnExportFolderChange"
        Me.btnExportFolderChange.Size = New System.Drawing.Size(68, 23)
        Me.btnExportFolderChange.TabIndex = 8
        Me.btnExportFolderChange.Text = "Change"
        Me.ToolTip1.SetToolTip(Me.btnExportFolderChange, "Select folder to export chosen archives to.")
        Me.btnExportFolderChange.UseVisualStyleBackColor = True
        '
        'lblExportFolder
        '
        Me.lblExportFolder.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblExportFolder.AutoSize = True
        Me.lblExportFolder.Location = New System.Drawing.Point(7, 396)
        Me.lblExportFolder.Name = "lblExportFolder"
        Me.lblExportFolder.Size = New System.Drawing.Size(101, 13)
        Me.lblExportFolder.TabIndex = 7
        Me.lblExportFolder.Text = "Archive Export Folder"
        '
        'txtAddress
        '
        Me.txtAddress.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtAddress.Location = New System.Drawing.Point(8, 413)
        Me.txtAddress.Name = "txtAddress"
        Me.txtAddress.Size = New System.Drawing.Size(414, 20)
        Me.txtAddress.TabIndex = 6
        Me.ToolTip1.SetToolTip(Me.txtAddress, "Folder where selected archives will be exported to.")
        '
        'btnExport
        '
        Me.btnExport.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnExport.Location = New System.Drawing.Point(502, 411)
        Me.btnExport.Name = "btnExport"
        Me.btnExport.Size = New System.Drawing.Size(80, 23)
        Me.btnExport.TabIndex = 5
        Me.btnExport.Text = "Archive"
        Me.ToolTip1.SetToolTip(Me.btnExport, "Copy selected archives to folder selected.")
        Me.btnExport.UseVisualStyleBackColor = True
        '
        'optArchiveNone
        '
        Me.optArchiveNone.AutoSize = True
        Me.optArchiveNone.Location = New System.Drawing.Point(164, 18)
        Me.optArchiveNone.Name = "optArchiveNone"
        Me.optArchiveNone.Size = New System.Drawing.Size(58, 17)
        Me.optArchiveNone.TabIndex = 4
        Me.optArchiveNone.Text = "None"
        Me.ToolTip1.SetToolTip(Me.optArchiveNone, "Un-select all archives.")
        Me.optArchiveNone.UseVisualStyleBackColor = True
        '
        'optArchiveSelected
        '
        Me.optArchiveSelected.AutoSize = True
        Me.optArchiveSelected.Checked = True
        Me.optArchiveSelected.Location = New System.Drawing.Point(79, 18)
        Me.optArchiveSelected.Name = "optArchiveSelected"
        Me.optArchiveSelected.Size = New System.Drawing.Size(64, 17)
        Me.optArchiveSelected.TabIndex = 2
        Me.optArchiveSelected.TabStop = True
        Me.optArchiveSelected.Text = "Selected"
        Me.ToolTip1.SetToolTip(Me.optArchiveSelected, "Select individual scans to archive.")
        Me.optArchiveSelected.UseVisualStyleBackColor = True
        '
        'optArchiveAll
        '
        Me.optArchiveAll.AutoSize = True
        Me.optArchiveAll.Location = New System.Drawing.Point(7, 18)
        Me.optArchiveAll.Name = "optArchiveAll"
        Me.optArchiveAll.Size = New System.Drawing.Size(57, 17)
        Me.optArchiveAll.TabIndex = 1
        Me.optArchiveAll.Text = "Select"
        Me.ToolTip1.SetToolTip(Me.optArchiveAll, "Select all archives.")
        Me.optArchiveAll.UseVisualStyleBackColor = True
        '
        'lstArchive
        '
        Me.lstArchive.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lstArchive.CheckBoxes = True
        Me.lstArchive.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1, Me.ColumnHeader4, Me.ColumnHeader3, Me.ColumnHeader2})
        Me.lstArchive.FullRowSelect = True
        Me.lstArchive.GridLines = True
        Me.lstArchive.Location = New System.Drawing.Point(7, 41)
        Me.lstArchive.Name = "lstArchive"
        Me.lstArchive.ShowItemToolTips = True
        Me.lstArchive.Size = New System.Drawing.Size(576, 348)
        Me.lstArchive.TabIndex = 0
        Me.lstArchive.UseCompatibleStateImageBehavior = False
        Me.lstArchive.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader4
        '
        Me.ColumnHeader4.Text = "Date Fined"
        Me.ColumnHeader4.Width = 133
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Text = "Document"
        Me.ColumnHeader1.Width = 258
        '
        'ColumnHeader2
        '
        Me.ColumnHeader2.Text = "#Pages"
        '
        'ColumnHeader3
        '
        Me.ColumnHeader3.Text = "Size"
        Me.ColumnHeader3.Width = 79
        '
        'ToolTip1
        '
        Me.ToolTip1.AutoPopDelay = 30000
        Me.ToolTip1.InitialDelay = 2000
        Me.ToolTip1.IsBalloon = True
        Me.ToolTip1.ReshowDelay = 100
        Me.ToolTip1.ShowAlways = True
        Me.ToolTip1.ToolTipIcon = System.Windows.Forms.ToolTipIcon.Info
        Me.ToolTip1.ToolTipTitle = "Information"
        '
        'frmArchive
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(613, 468)
        Me.Controls.Add(Me.gpbArchive)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MinimumSize = New System.Drawing.Size(255, 213)
        Me.Name = "frmArchive"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Archive Scans"
        Me.gpbArchive.ResumeLayout(False)
        Me.gpbArchive.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents gpbArchive As System.Windows.Forms.GroupBox
    Friend WithEvents optArchiveNone As System.Windows.Forms.RadioButton
    Friend WithEvents optArchiveSelected As System.Windows.Forms.RadioButton
    Friend WithEvents optArchiveAll As System.Windows.Forms.RadioButton
    Friend WithEvents lstArchive As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents txtAddress As System.Windows.Forms.TextBox
    Friend WithEvents btnExport As System.Windows.Forms.Button
    Friend WithEvents btnExportFolderChange As System.Windows.Forms.Button
    Friend WithEvents lblExportFolder As System.Windows.Forms.Label
    Friend WithEvents ColumnHeader2 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader3 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader4 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
End Class
