<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmDailyRests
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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmDailyRests))
        Me.btnContinue = New System.Windows.Forms.Button()
        Me.gpbShifts = New System.Windows.Forms.GroupBox()
        Me.lstDailyRests = New System.Windows.Forms.ListView()
        Me.colSitesAETR = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.colSitesStart = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader1 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader2 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.gpbDrivers = New System.Windows.Forms.GroupBox()
        Me.lstDrivers = New System.Windows.Forms.ListView()
        Me.colDriversName = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.colDriversSite = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.colDriversNumberOfShifts = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.lblUTC = New System.Windows.Forms.Label()
        Me.btnPrint = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.gpbShifts.SuspendLayout()
        Me.gpbDrivers.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnContinue
        '
        Me.btnContinue.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnContinue.Location = New System.Drawing.Point(512, 545)
        Me.btnContinue.Name = "btnContinue"
        Me.btnContinue.Size = New System.Drawing.Size(135, 23)
        Me.btnContinue.TabIndex = 10
        Me.btnContinue.Text = "Continue >"
        Me.ToolTip1.SetToolTip(Me.btnContinue, "Set Daily Rests")
        Me.btnContinue.UseVisualStyleBackColor = True
        '
        'gpbShifts
        '
        Me.gpbShifts.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gpbShifts.Controls.Add(Me.lstDailyRests)
        Me.gpbShifts.Location = New System.Drawing.Point(12, 271)
        Me.gpbShifts.Name = "gpbShifts"
        Me.gpbShifts.Size = New System.Drawing.Size(635, 268)
        Me.gpbShifts.TabIndex = 9
        Me.gpbShifts.TabStop = False
        Me.gpbShifts.Text = "Daily Rests"
        '
        'lstDailyRests
        '
        Me.lstDailyRests.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lstDailyRests.CheckBoxes = True
        Me.lstDailyRests.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.colSitesAETR, Me.colSitesStart, Me.ColumnHeader1, Me.ColumnHeader2})
        Me.lstDailyRests.FullRowSelect = True
        Me.lstDailyRests.GridLines = True
        Me.lstDailyRests.HideSelection = False
        Me.lstDailyRests.Location = New System.Drawing.Point(6, 19)
        Me.lstDailyRests.MultiSelect = False
        Me.lstDailyRests.Name = "lstDailyRests"
        Me.lstDailyRests.Size = New System.Drawing.Size(623, 243)
        Me.lstDailyRests.Sorting = System.Windows.Forms.SortOrder.Ascending
        Me.lstDailyRests.TabIndex = 4
        Me.ToolTip1.SetToolTip(Me.lstDailyRests, "List of daily rests")
        Me.lstDailyRests.UseCompatibleStateImageBehavior = False
        Me.lstDailyRests.View = System.Windows.Forms.View.Details
        '
        'colSitesAETR
        '
        Me.colSitesAETR.Text = "Date + Time"
        Me.colSitesAETR.Width = 122
        '
        'colSitesStart
        '
        Me.colSitesStart.Text = "Ending At"
        Me.colSitesStart.Width = 130
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Text = "Duration"
        Me.ColumnHeader1.Width = 130
        '
        'ColumnHeader2
        '
        Me.ColumnHeader2.Text = "Daily Rest"
        '
        'gpbDrivers
        '
        Me.gpbDrivers.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gpbDrivers.Controls.Add(Me.lstDrivers)
        Me.gpbDrivers.Location = New System.Drawing.Point(12, 12)
        Me.gpbDrivers.Name = "gpbDrivers"
        Me.gpbDrivers.Size = New System.Drawing.Size(635, 195)
        Me.gpbDrivers.TabIndex = 8
        Me.gpbDrivers.TabStop = False
        Me.gpbDrivers.Text = "Drivers"
        '
        'lstDrivers
        '
        Me.lstDrivers.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lstDrivers.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.colDriversName, Me.colDriversSite, Me.colDriversNumberOfShifts})
        Me.lstDrivers.FullRowSelect = True
        Me.lstDrivers.GridLines = True
        Me.lstDrivers.HideSelection = False
        Me.lstDrivers.Location = New System.Drawing.Point(6, 19)
        Me.lstDrivers.MultiSelect = False
        Me.lstDrivers.Name = "lstDrivers"
        Me.lstDrivers.Size = New System.Drawing.Size(623, 170)
        Me.lstDrivers.TabIndex = 0
        Me.ToolTip1.SetToolTip(Me.lstDrivers, "The list of drivers and their duties")
        Me.lstDrivers.UseCompatibleStateImageBehavior = False
        Me.lstDrivers.View = System.Windows.Forms.View.Details
        '
        'colDriversName
        '
        Me.colDriversName.Text = "Driver Name"
        Me.colDriversName.Width = 196
        '
        'colDriversSite
        '
        Me.colDriversSite.Text = "Site"
        Me.colDriversSite.Width = 110
        '
        'colDriversNumberOfShifts
        '
        Me.colDriversNumberOfShifts.Text = "Unset Daily Rests"
        Me.colDriversNumberOfShifts.Width = 133
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Magenta
        Me.ImageList1.Images.SetKeyName(0, "")
        '
        'ToolTip1
        '
        Me.ToolTip1.AutoPopDelay = 30000
        Me.ToolTip1.InitialDelay = 2000
        Me.ToolTip1.IsBalloon = True
        Me.ToolTip1.ReshowDelay = 100
        Me.ToolTip1.ShowAlways = True
        Me.ToolTip1.ToolTipIcon = System.Windows.Forms.ToolTipIcon.Info
        Me.ToolTip1.ToolTipTitle = "Daily Rests"
        '
        'lblUTC
        '
        Me.lblUTC.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblUTC.AutoSize = True
        Me.lblUTC.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblUTC.Location = New System.Drawing.Point(103, 552)
        Me.lblUTC.Name = "lblUTC"
        Me.lblUTC.Size = New System.Drawing.Size(380, 13)
        Me.lblUTC.TabIndex = 22
        Me.lblUTC.Text = "Cannot be used for staff whose security settings do not allow modification of act" & _
            "ivities."
        Me.lblUTC.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnPrint
        '
        Me.btnPrint.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnPrint.ImageIndex = 0
        Me.btnPrint.ImageList = Me.ImageList1
        Me.btnPrint.Location = New System.Drawing.Point(12, 545)
        Me.btnPrint.Name = "btnPrint"
        Me.btnPrint.Size = New System.Drawing.Size(85, 26)
        Me.btnPrint.TabIndex = 12
        Me.btnPrint.Text = "Print"
        Me.btnPrint.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnPrint.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label1.Location = New System.Drawing.Point(12, 214)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(635, 42)
        Me.Label1.TabIndex = 23
        Me.Label1.Text = resources.GetString("Label1.Text")
        '
        'frmDailyRests
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(659, 580)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.lblUTC)
        Me.Controls.Add(Me.btnPrint)
        Me.Controls.Add(Me.btnContinue)
        Me.Controls.Add(Me.gpbShifts)
        Me.Controls.Add(Me.gpbDrivers)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MinimumSize = New System.Drawing.Size(667, 536)
        Me.Name = "frmDailyRests"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Daily Rests"
        Me.gpbShifts.ResumeLayout(False)
        Me.gpbDrivers.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btnContinue As System.Windows.Forms.Button
    Friend WithEvents gpbShifts As System.Windows.Forms.GroupBox
    Friend WithEvents lstDailyRests As System.Windows.Forms.ListView
    Friend WithEvents colSitesAETR As System.Windows.Forms.ColumnHeader
    Friend WithEvents colSitesStart As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader2 As System.Windows.Forms.ColumnHeader
    Friend WithEvents gpbDrivers As System.Windows.Forms.GroupBox
    Friend WithEvents lstDrivers As System.Windows.Forms.ListView
    Friend WithEvents colDriversName As System.Windows.Forms.ColumnHeader
    Friend WithEvents colDriversSite As System.Windows.Forms.ColumnHeader
    Friend WithEvents colDriversNumberOfShifts As System.Windows.Forms.ColumnHeader
    Friend WithEvents btnPrint As System.Windows.Forms.Button
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents lblUTC As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
End Class
