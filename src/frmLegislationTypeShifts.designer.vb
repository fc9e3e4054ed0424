<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmLegislationTypeShifts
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmLegislationTypeShifts))
        Me.gpbDrivers = New System.Windows.Forms.GroupBox()
        Me.lstDrivers = New System.Windows.Forms.ListView()
        Me.colDriversName = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.colDriversSite = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.colDriversNumberOfShifts = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.gpbShifts = New System.Windows.Forms.GroupBox()
        Me.optShiftsNone = New System.Windows.Forms.RadioButton()
        Me.optShiftsSelected = New System.Windows.Forms.RadioButton()
        Me.optShiftsAll = New System.Windows.Forms.RadioButton()
        Me.lstShifts = New System.Windows.Forms.ListView()
        Me.colSitesAETR = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.colSitesStart = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader1 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader2 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader3 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.btnContinue = New System.Windows.Forms.Button()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.gpbDrivers.SuspendLayout()
        Me.gpbShifts.SuspendLayout()
        Me.SuspendLayout()
        '
        'gpbDrivers
        '
        Me.gpbDrivers.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gpbDrivers.Controls.Add(Me.lstDrivers)
        Me.gpbDrivers.Location = New System.Drawing.Point(12, 12)
        Me.gpbDrivers.Name = "gpbDrivers"
        Me.gpbDrivers.Size = New System.Drawing.Size(571, 195)
        Me.gpbDrivers.TabIndex = 5
        Me.gpbDrivers.TabStop = False
        Me.gpbDrivers.Text = " Conducteurs "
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
        Me.lstDrivers.Size = New System.Drawing.Size(559, 170)
        Me.lstDrivers.TabIndex = 0
        Me.lstDrivers.UseCompatibleStateImageBehavior = False
        Me.lstDrivers.View = System.Windows.Forms.View.Details
        '
        'colDriversName
        '
        Me.colDriversName.Text = " Conducteur "
        Me.colDriversName.Width = 196
        '
        'colDriversSite
        '
        Me.colDriversSite.Text = " Societe"
        Me.colDriversSite.Width = 110
        '
        'colDriversNumberOfShifts
        '
        Me.colDriversNumberOfShifts.Text = " Nombre de shifts"
        Me.colDriversNumberOfShifts.Width = 104
        '
        'gpbShifts
        '
        Me.gpbShifts.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gpbShifts.Controls.Add(Me.optShiftsNone)
        Me.gpbShifts.Controls.Add(Me.optShiftsSelected)
        Me.gpbShifts.Controls.Add(Me.optShiftsAll)
        Me.gpbShifts.Controls.Add(Me.lstShifts)
        Me.gpbShifts.Location = New System.Drawing.Point(12, 214)
        Me.gpbShifts.Name = "gpbShifts"
        Me.gpbShifts.Size = New System.Drawing.Size(571, 230)
        Me.gpbShifts.TabIndex = 6
        Me.gpbShifts.TabStop = False
        Me.gpbShifts.Text = " Periodes de pause "
        '
        'optShiftsNone
        '
        Me.optShiftsNone.AutoSize = True
        Me.optShiftsNone.Location = New System.Drawing.Point(163, 19)
        Me.optShiftsNone.Name = "optShiftsNone"
        Me.optShiftsNone.Size = New System.Drawing.Size(58, 17)
        Me.optShiftsNone.TabIndex = 7
        Me.optShiftsNone.Text = " Aucun"
        Me.ToolTip1.SetToolTip(Me.optShiftsNone, "Sélectionne tous les Shifts avec aucune périodes de pause pendant le Shift.")
        Me.optShiftsNone.UseVisualStyleBackColor = True
        '
        'optShiftsSelected
        '
        Me.optShiftsSelected.AutoSize = True
        Me.optShiftsSelected.Checked = True
        Me.optShiftsSelected.Location = New System.Drawing.Point(78, 19)
        Me.optShiftsSelected.Name = "optShiftsSelected"
        Me.optShiftsSelected.Size = New System.Drawing.Size(64, 17)
        Me.optShiftsSelected.TabIndex = 6
        Me.optShiftsSelected.TabStop = True
        Me.optShiftsSelected.Text = " Sélection"
        Me.ToolTip1.SetToolTip(Me.optShiftsSelected, "Sélectionne tous les Shifts avec les périodes de pause spécifiés.")
        Me.optShiftsSelected.UseVisualStyleBackColor = True
        '
        'optShiftsAll
        '
        Me.optShiftsAll.AutoSize = True
        Me.optShiftsAll.Location = New System.Drawing.Point(6, 19)
        Me.optShiftsAll.Name = "optShiftsAll"
        Me.optShiftsAll.Size = New System.Drawing.Size(57, 17)
        Me.optShiftsAll.TabIndex = 5
        Me.optShiftsAll.Text = " Tous"
        Me.ToolTip1.SetToolTip(Me.optShiftsAll, "Sélectionne tous les Shifts.")
        Me.optShiftsAll.UseVisualStyleBackColor = True
        '
        'lstShifts
        '
        Me.lstShifts.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lstShifts.CheckBoxes = True
        Me.lstShifts.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.colSitesAETR, Me.colSitesStart, Me.ColumnHeader1, Me.ColumnHeader2, Me.ColumnHeader3})
        Me.lstShifts.FullRowSelect = True
        Me.lstShifts.GridLines = True
        Me.lstShifts.HideSelection = False
        Me.lstShifts.Location = New System.Drawing.Point(6, 42)
        Me.lstShifts.MultiSelect = False
        Me.lstShifts.Name = "lstShifts"
        Me.lstShifts.Size = New System.Drawing.Size(559, 182)
        Me.lstShifts.Sorting = System.Windows.Forms.SortOrder.Ascending
        Me.lstShifts.TabIndex = 4
        Me.ToolTip1.SetToolTip(Me.lstShifts, "Cochez ou enlevez du tilda le legislation type des Shifts.")
        Me.lstShifts.UseCompatibleStateImageBehavior = False
        Me.lstShifts.View = System.Windows.Forms.View.Details
        '
        'colSitesAETR
        '
        Me.colSitesAETR.Text = "Repos / équipage mixte"
        Me.colSitesAETR.Width = 122
        '
        'colSitesStart
        '
        Me.colSitesStart.Text = " Debut (date/heure)"
        Me.colSitesStart.Width = 130
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Text = "Debut (localité)"
        Me.ColumnHeader1.Width = 130
        '
        'ColumnHeader2
        '
        Me.ColumnHeader2.Text = " Μeὲb (date/heure)"
        '
        'ColumnHeader3
        '
        Me.ColumnHeader3.Text = " Fin (localité)"
        Me.ColumnHeader3.Width = 79
        '
        'btnContinue
        '
        Me.btnContinue.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnContinue.Location = New System.Drawing.Point(470, 456)
        Me.btnContinue.Name = "btnContinue"
        Me.btnContinue.Size = New System.Drawing.Size(113, 23)
        Me.btnContinue.TabIndex = 7
        Me.btnContinue.Text = "Suivant >>"
        Me.ToolTip1.SetToolTip(Me.btnContinue, "Sauvegarde legislation type des Shifts et passe à l'onglet des détails pour les s" & _
                "hifts sélectionnés")
        Me.btnContinue.UseVisualStyleBackColor = True
        '
        'ToolTip1
        '
        Me.ToolTip1.AutoPopDelay = 30000
        Me.ToolTip1.InitialDelay = 2000
        Me.ToolTip1.IsBalloon = True
        Me.ToolTip1.ReshowDelay = 100
        Me.ToolTip1.ShowAlways = True
        Me.ToolTip1.ToolTipIcon = System.Windows.Forms.ToolTipIcon.Info
        Me.ToolTip1.ToolTipTitle = "Aide"
        '
        'frmLegislationTypeShifts
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(595, 491)
        Me.Controls.Add(Me.btnContinue)
        Me.Controls.Add(Me.gpbShifts)
        Me.Controls.Add(Me.gpbDrivers)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MinimumSize = New System.Drawing.Size(280, 398)
        Me.Name = "frmLegislationTypeShifts"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Selection des shifts"
        Me.gpbDrivers.ResumeLayout(False)
        Me.gpbShifts.ResumeLayout(False)
        Me.gpbShifts.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents gpbDrivers As System.Windows.Forms.GroupBox
    Friend WithEvents lstDrivers As System.Windows.Forms.ListView
    Friend WithEvents colDriversName As System.Windows.Forms.ColumnHeader
    Friend WithEvents colDriversSite As System.Windows.Forms.ColumnHeader
    Friend WithEvents colDriversNumberOfShifts As System.Windows.Forms.ColumnHeader
    Friend WithEvents gpbShifts As System.Windows.Forms.GroupBox
    Friend WithEvents optShiftsNone As System.Windows.Forms.RadioButton
    Friend WithEvents optShiftsSelected As System.Windows.Forms.RadioButton
    Friend WithEvents optShiftsAll As System.Windows.Forms.RadioButton
    Friend WithEvents lstShifts As System.Windows.Forms.ListView
    Friend WithEvents colSitesAETR As System.Windows.Forms.ColumnHeader
    Friend WithEvents btnContinue As System.Windows.Forms.Button
    Friend WithEvents colSitesStart As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader2 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader3 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
End Class
