<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmWarnings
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
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmWarnings))
        Me.lstDrivers = New System.Windows.Forms.ListView
        Me.colDriversName = New System.Windows.Forms.ColumnHeader
        Me.colDriversSite = New System.Windows.Forms.ColumnHeader
        Me.colDriversPoints = New System.Windows.Forms.ColumnHeader
        Me.colDriversPointsTotal = New System.Windows.Forms.ColumnHeader
        Me.optDriversAll = New System.Windows.Forms.RadioButton
        Me.optDriversSelected = New System.Windows.Forms.RadioButton
        Me.optDriversNone = New System.Windows.Forms.RadioButton
        Me.btnPrint = New System.Windows.Forms.Button
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.lstTexts = New System.Windows.Forms.ListView
        Me.ColumnHeader1 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader2 = New System.Windows.Forms.ColumnHeader
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.SuspendLayout()
        '
        'lstDrivers
        '
        Me.lstDrivers.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lstDrivers.CheckBoxes = True
        Me.lstDrivers.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.colDriversName, Me.colDriversSite, Me.colDriversPoints, Me.colDriversPointsTotal})
        Me.lstDrivers.FullRowSelect = True
        Me.lstDrivers.GridLines = True
        Me.lstDrivers.Location = New System.Drawing.Point(12, 35)
        Me.lstDrivers.Name = "lstDrivers"
        Me.lstDrivers.Size = New System.Drawing.Size(398, 264)
        Me.lstDrivers.TabIndex = 1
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
        'colDriversPoints
        '
        Me.colDriversPoints.Text = "Points"
        '
        'colDriversPointsTotal
        '
        Me.colDriversPointsTotal.Text = "Points Total"
        '
        'optDriversAll
        '
        Me.optDriversAll.AutoSize = True
        Me.optDriversAll.Location = New System.Drawing.Point(12, 12)
        Me.optDriversAll.Name = "optDriversAll"
        Me.optDriversAll.Size = New System.Drawing.Size(54, 17)
        Me.optDriversAll.TabIndex = 4
        Me.optDriversAll.Text = "[ALL]"
        Me.ToolTip1.SetToolTip(Me.optDriversAll, "Select all drivers")
        Me.optDriversAll.UseVisualStyleBackColor = True
        '
        'optDriversSelected
        '
        Me.optDriversSelected.AutoSize = True
        Me.optDriversSelected.Checked = True
        Me.optDriversSelected.Location = New System.Drawing.Point(84, 12)
        Me.optDriversSelected.Name = "optDriversSelected"
        Me.optDriversSelected.Size = New System.Drawing.Size(62, 17)
        Me.optDriversSelected.TabIndex = 5
        Me.optDriversSelected.TabStop = True
        Me.optDriversSelected.Text = "[TICKS]"
        Me.ToolTip1.SetToolTip(Me.optDriversSelected, "Select drivers individually by ticking them")
        Me.optDriversSelected.UseVisualStyleBackColor = True
        '
        'optDriversNone
        '
        Me.optDriversNone.AutoSize = True
        Me.optDriversNone.Location = New System.Drawing.Point(169, 12)
        Me.optDriversNone.Name = "optDriversNone"
        Me.optDriversNone.Size = New System.Drawing.Size(58, 17)
        Me.optDriversNone.TabIndex = 6
        Me.optDriversNone.Text = "[NONE]"
        Me.ToolTip1.SetToolTip(Me.optDriversNone, "Deselect all drivers")
        Me.optDriversNone.UseVisualStyleBackColor = True
        '
        'btnPrint
        '
        Me.btnPrint.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnPrint.ImageIndex = 0
        Me.btnPrint.ImageList = Me.ImageList1
        Me.btnPrint.Location = New System.Drawing.Point(325, 406)
        Me.btnPrint.Name = "btnPrint"
        Me.btnPrint.Size = New System.Drawing.Size(85, 26)
        Me.btnPrint.TabIndex = 12
        Me.btnPrint.Text = "[PRINT]"
        Me.btnPrint.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.ToolTip1.SetToolTip(Me.btnPrint, "Print report")
        Me.btnPrint.UseVisualStyleBackColor = True
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Magenta
        Me.ImageList1.Images.SetKeyName(0, "")
        '
        'lstTexts
        '
        Me.lstTexts.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lstTexts.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1, Me.ColumnHeader2})
        Me.lstTexts.FullRowSelect = True
        Me.lstTexts.GridLines = True
        Me.lstTexts.Location = New System.Drawing.Point(12, 305)
        Me.lstTexts.Name = "lstTexts"
        Me.lstTexts.Size = New System.Drawing.Size(398, 95)
        Me.lstTexts.TabIndex = 13
        Me.ToolTip1.SetToolTip(Me.lstTexts, "Text of evaluation warnings. Please select the relevant item at the left, and rem" & _
                "ove the first symbol (e.g. '!') from the text at the right, and type your text in" & _
                " the rest.")
        Me.lstTexts.UseCompatibleStateImageBehavior = False
        Me.lstTexts.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Text = "Name"
        Me.ColumnHeader1.Width = 125
        '
        'ColumnHeader2
        '
        Me.ColumnHeader2.Text = "Site"
        Me.ColumnHeader2.Width = 82
        '
        'ToolTip1
        '
        Me.ToolTip1.AutoPopDelay = 30000
        Me.ToolTip1.InitialDelay = 2000
        Me.ToolTip1.IsBalloon = True
        Me.ToolTip1.ReshowDelay = 100
        Me.ToolTip1.ShowAlways = True
        Me.ToolTip1.ToolTipIcon = System.Windows.Forms.ToolTipIcon.Info
        Me.ToolTip1.ToolTipTitle = "[TOOLTIPTITLE]"
        '
        'frmWarnings
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(422, 444)
        Me.Controls.Add(Me.lstTexts)
        Me.Controls.Add(Me.btnPrint)
        Me.Controls.Add(Me.optDriversAll)
        Me.Controls.Add(Me.optDriversSelected)
        Me.Controls.Add(Me.optDriversNone)
        Me.Controls.Add(Me.lstDrivers)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MinimumSize = New System.Drawing.Size(260, 249)
        Me.Name = "frmWarnings"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "frmWarnings"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lstDrivers As System.Windows.Forms.ListView
    Friend WithEvents colDriversName As System.Windows.Forms.ColumnHeader
    Friend WithEvents colDriversSite As System.Windows.Forms.ColumnHeader
    Friend WithEvents colDriversPoints As System.Windows.Forms.ColumnHeader
    Friend WithEvents colDriversPointsTotal As System.Windows.Forms.ColumnHeader
    Friend WithEvents optDriversAll As System.Windows.Forms.RadioButton
    Friend WithEvents optDriversSelected As System.Windows.Forms.RadioButton
    Friend WithEvents optDriversNone As System.Windows.Forms.RadioButton
    Friend WithEvents btnPrint As System.Windows.Forms.Button
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents lstTexts As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader2 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
End Class
