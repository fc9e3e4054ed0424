<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmPeriod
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
        Me.lblText = New System.Windows.Forms.Label
        Me.chkDisplayReports = New System.Windows.Forms.CheckBox
        Me.chkCloseProgram = New System.Windows.Forms.CheckBox
        Me.btnYes = New System.Windows.Forms.Button
        Me.btnNo = New System.Windows.Forms.Button
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.chkShutDown = New System.Windows.Forms.CheckBox
        Me.SuspendLayout()
        '
        'lblText
        '
        Me.lblText.Font = New System.Drawing.Font("Garamond", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblText.Location = New System.Drawing.Point(13, 13)
        Me.lblText.Name = "lblText"
        Me.lblText.Size = New System.Drawing.Size(461, 106)
        Me.lblText.TabIndex = 0
        Me.lblText.Text = "Estat de llamp vermell de data finalització sensors"
        '
        'chkDisplayReports
        '
        Me.chkDisplayReports.AutoSize = True
        Me.chkDisplayReports.Checked = True
        Me.chkDisplayReports.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkDisplayReports.Location = New System.Drawing.Point(13, 123)
        Me.chkDisplayReports.Name = "chkDisplayReports"
        Me.chkDisplayReports.Size = New System.Drawing.Size(182, 17)
        Me.chkDisplayReports.TabIndex = 2
        Me.chkDisplayReports.Text = "Visualizar informes automàticament"
        Me.ToolTip1.SetToolTip(Me.chkDisplayReports, "Si es desmarca aquesta opció no es visualitzaran els informes i tampoc es mostrara" & _
                " la opció de tancar el programa")
        Me.chkDisplayReports.UseVisualStyleBackColor = True
        '
        'chkCloseProgram
        '
        Me.chkCloseProgram.AutoSize = True
        Me.chkCloseProgram.Enabled = False
        Me.chkCloseProgram.Location = New System.Drawing.Point(252, 123)
        Me.chkCloseProgram.Name = "chkCloseProgram"
        Me.chkCloseProgram.Size = New System.Drawing.Size(182, 17)
        Me.chkCloseProgram.TabIndex = 3
        Me.chkCloseProgram.Text = "Tancar el programa en acabar"
        Me.ToolTip1.SetToolTip(Me.chkCloseProgram, "Si esta marcada aquesta opció en acabar es tancara el programa")
        Me.chkCloseProgram.UseVisualStyleBackColor = True
        '
        'btnYes
        '
        Me.btnYes.DialogResult = System.Windows.Forms.DialogResult.Yes
        Me.btnYes.Font = New System.Drawing.Font("Garamond", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.btnYes.Location = New System.Drawing.Point(40, 175)
        Me.btnYes.Name = "btnYes"
        Me.btnYes.Size = New System.Drawing.Size(182, 23)
        Me.btnYes.TabIndex = 0
        Me.btnYes.Text = "Sí"
        Me.ToolTip1.SetToolTip(Me.btnYes, "Si es confirma aquesta opció, se seguiràn fent les gestions.")
        Me.btnYes.UseVisualStyleBackColor = True
        '
        'btnNo
        '
        Me.btnNo.DialogResult = System.Windows.Forms.DialogResult.No
        Me.btnNo.Font = New System.Drawing.Font("Garamond", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.btnNo.Location = New System.Drawing.Point(252, 175)
        Me.btnNo.Name = "btnNo"
        Me.btnNo.Size = New System.Drawing.Size(182, 23)
        Me.btnNo.TabIndex = 1
        Me.btnNo.Text = "No"
        Me.ToolTip1.SetToolTip(Me.btnNo, "Es cancelaran les gestions d'E-Ticket o Postalització")
        Me.btnNo.UseVisualStyleBackColor = True
        '
        'ToolTip1
        '
        Me.ToolTip1.AutoPopDelay = 30000
        Me.ToolTip1.InitialDelay = 2000
        Me.ToolTip1.IsBalloon = True
        Me.ToolTip1.ReshowDelay = 100
        Me.ToolTip1.ShowAlways = True
        Me.ToolTip1.ToolTipIcon = System.Windows.Forms.ToolTipIcon.Info
        Me.ToolTip1.ToolTipTitle = "Ajut Infringements:"
        '
        'chkShutDown
        '
        Me.chkShutDown.AutoSize = True
        Me.chkShutDown.Enabled = False
        Me.chkShutDown.Location = New System.Drawing.Point(252, 146)
        Me.chkShutDown.Name = "chkShutDown"
        Me.chkShutDown.Size = New System.Drawing.Size(155, 17)
        Me.chkShutDown.TabIndex = 4
        Me.chkShutDown.Text = "Apagar el PC en acabar"
        Me.ToolTip1.SetToolTip(Me.chkShutDown, "Si esta marcada aquesta opció en acabar es apagarà el ordinador")
        Me.chkShutDown.UseVisualStyleBackColor = True
        '
        'frmPeriod
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(486, 210)
        Me.Controls.Add(Me.chkShutDown)
        Me.Controls.Add(Me.btnNo)
        Me.Controls.Add(Me.btnYes)
        Me.Controls.Add(Me.chkCloseProgram)
        Me.Controls.Add(Me.chkDisplayReports)
        Me.Controls.Add(Me.lblText)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmPeriod"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Ultim dia de Periode"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblText As System.Windows.Forms.Label
    Friend WithEvents chkDisplayReports As System.Windows.Forms.CheckBox
    Friend WithEvents chkCloseProgram As System.Windows.Forms.CheckBox
    Friend WithEvents btnYes As System.Windows.Forms.Button
    Friend WithEvents btnNo As System.Windows.Forms.Button
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents chkShutDown As System.Windows.Forms.CheckBox
End Class
