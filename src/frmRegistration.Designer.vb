<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmRegistration
    Inherits System.Windows.Forms.Form

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmRegistration))
        Me.lblProgramID = New System.Windows.Forms.Label()
        Me.txtProgramID = New System.Windows.Forms.TextBox()
        Me.lblRegistrationNumber = New System.Windows.Forms.Label()
        Me.txtRegistrationNumber = New System.Windows.Forms.TextBox()
        Me.btnRegister = New System.Windows.Forms.Button()
        Me.txtHardwareID = New System.Windows.Forms.TextBox()
        Me.lblHardwareID = New System.Windows.Forms.Label()
        Me.btnRegistrationRequest = New System.Windows.Forms.Button()
        Me.lblRemainingDaysCaption = New System.Windows.Forms.Label()
        Me.lblRemainingDays = New System.Windows.Forms.Label()
        Me.btnContinueInDemoMode = New System.Windows.Forms.Button()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.Label1 = New System.Windows.Forms.Label()
        Me.cmbVersion = New System.Windows.Forms.ComboBox()
        Me.SuspendLayout()
        '
        'lblProgramID
        '
        Me.lblProgramID.AutoSize = True
        Me.lblProgramID.Location = New System.Drawing.Point(13, 13)
        Me.lblProgramID.Name = "lblProgramID"
        Me.lblProgramID.Size = New System.Drawing.Size(59, 13)
        Me.lblProgramID.TabIndex = 0
        Me.lblProgramID.Text = "Program ID"
        '
        'txtProgramID
        '
        Me.txtProgramID.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.txtProgramID.Location = New System.Drawing.Point(139, 10)
        Me.txtProgramID.Name = "txtProgramID"
        Me.txtProgramID.ReadOnly = True
        Me.txtProgramID.Size = New System.Drawing.Size(141, 20)
        Me.txtProgramID.TabIndex = 1
        Me.ToolTip1.SetToolTip(Me.txtProgramID, "BeUsed by developer to generate regsitration number")
        '
        'lblRegistrationNumber
        '
        Me.lblRegistrationNumber.Location = New System.Drawing.Point(13, 94)
        Me.lblRegistrationNumber.Name = "lblRegistrationNumber"
        Me.lblRegistrationNumber.Size = New System.Drawing.Size(120, 44)
        Me.lblRegistrationNumber.TabIndex = 2
        Me.lblRegistrationNumber.Text = "Registration number"
        '
        'txtRegistrationNumber
        '
        Me.txtRegistrationNumber.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.txtRegistrationNumber.Location = New System.Drawing.Point(139, 91)
        Me.txtRegistrationNumber.Name = "txtRegistrationNumber"
        Me.txtRegistrationNumber.Size = New System.Drawing.Size(141, 20)
        Me.txtRegistrationNumber.TabIndex = 3
        Me.ToolTip1.SetToolTip(Me.txtRegistrationNumber, resources.GetString("txtRegistrationNumber.ToolTip"))
        '
        'btnRegister
        '
        Me.btnRegister.Location = New System.Drawing.Point(109, 182)
        Me.btnRegister.Name = "btnRegister"
        Me.btnRegister.Size = New System.Drawing.Size(78, 39)
        Me.btnRegister.TabIndex = 4
        Me.btnRegister.Text = "Save Registration Number"
        Me.ToolTip1.SetToolTip(Me.btnRegister, "Click to save Registration Number")
        Me.btnRegister.UseVisualStyleBackColor = True
        '
        'txtHardwareID
        '
        Me.txtHardwareID.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.txtHardwareID.Location = New System.Drawing.Point(139, 36)
        Me.txtHardwareID.Name = "txtHardwareID"
        Me.txtHardwareID.ReadOnly = True
        Me.txtHardwareID.Size = New System.Drawing.Size(141, 20)
        Me.txtHardwareID.TabIndex = 6
        Me.ToolTip1.SetToolTip(Me.txtHardwareID, "This code is used to send us to generate the registration number")
        '
        'lblHardwareID
        '
        Me.lblHardwareID.AutoSize = True
        Me.lblHardwareID.Location = New System.Drawing.Point(13, 39)
        Me.lblHardwareID.Name = "lblHardwareID"
        Me.lblHardwareID.Size = New System.Drawing.Size(63, 13)
        Me.lblHardwareID.TabIndex = 5
        Me.lblHardwareID.Text = "Hardware ID"
        '
        'btnRegistrationRequest
        '
        Me.btnRegistrationRequest.Location = New System.Drawing.Point(16, 182)
        Me.btnRegistrationRequest.Name = "btnRegistrationRequest"
        Me.btnRegistrationRequest.Size = New System.Drawing.Size(87, 39)
        Me.btnRegistrationRequest.TabIndex = 7
        Me.btnRegistrationRequest.Text = "Ask for Registration Number"
        Me.ToolTip1.SetToolTip(Me.btnRegistrationRequest, "Click to send us the hardware id to generate a registration number")
        Me.btnRegistrationRequest.UseVisualStyleBackColor = True
        '
        'lblRemainingDaysCaption
        '
        Me.lblRemainingDaysCaption.Location = New System.Drawing.Point(13, 148)
        Me.lblRemainingDaysCaption.Name = "lblRemainingDaysCaption"
        Me.lblRemainingDaysCaption.Size = New System.Drawing.Size(221, 31)
        Me.lblRemainingDaysCaption.TabIndex = 8
        Me.lblRemainingDaysCaption.Text = "Remaining days to expiration of your free account"
        '
        'lblRemainingDays
        '
        Me.lblRemainingDays.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblRemainingDays.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblRemainingDays.Location = New System.Drawing.Point(240, 148)
        Me.lblRemainingDays.Name = "lblRemainingDays"
        Me.lblRemainingDays.Size = New System.Drawing.Size(40, 23)
        Me.lblRemainingDays.TabIndex = 9
        Me.lblRemainingDays.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnContinueInDemoMode
        '
        Me.btnContinueInDemoMode.Location = New System.Drawing.Point(193, 182)
        Me.btnContinueInDemoMode.Name = "btnContinueInDemoMode"
        Me.btnContinueInDemoMode.Size = New System.Drawing.Size(87, 39)
        Me.btnContinueInDemoMode.TabIndex = 10
        Me.btnContinueInDemoMode.Text = "Continue in Demo Mode"
        Me.ToolTip1.SetToolTip(Me.btnContinueInDemoMode, "Continuar en modo demostración")
        Me.btnContinueInDemoMode.UseVisualStyleBackColor = True
        '
        'ToolTip1
        '
        Me.ToolTip1.AutoPopDelay = 30000
        Me.ToolTip1.InitialDelay = 2000
        Me.ToolTip1.IsBalloon = True
        Me.ToolTip1.ReshowDelay = 100
        Me.ToolTip1.ShowAlways = True
        Me.ToolTip1.ToolTipIcon = System.Windows.Forms.ToolTipIcon.Info
        Me.ToolTip1.ToolTipTitle = "Guardar Mensaje"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(13, 66)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(36, 13)
        Me.Label1.TabIndex = 11
        Me.Label1.Text = "Version"
        '
        'cmbVersion
        '
        Me.cmbVersion.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbVersion.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.cmbVersion.FormattingEnabled = True
        Me.cmbVersion.Items.AddRange(New Object() {"TIS", "TIS Office"})
        Me.cmbVersion.Location = New System.Drawing.Point(139, 63)
        Me.cmbVersion.Name = "cmbVersion"
        Me.cmbVersion.Size = New System.Drawing.Size(141, 21)
        Me.cmbVersion.TabIndex = 12
        '
        'frmRegistration
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(296, 229)
        Me.Controls.Add(Me.cmbVersion)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.btnContinueInDemoMode)
        Me.Controls.Add(Me.lblRemainingDays)
        Me.Controls.Add(Me.lblRemainingDaysCaption)
        Me.Controls.Add(Me.btnRegistrationRequest)
        Me.Controls.Add(Me.txtHardwareID)
        Me.Controls.Add(Me.lblHardwareID)
        Me.Controls.Add(Me.btnRegister)
        Me.Controls.Add(Me.txtRegistrationNumber)
        Me.Controls.Add(Me.lblRegistrationNumber)
        Me.Controls.Add(Me.txtProgramID)
        Me.Controls.Add(Me.lblProgramID)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmRegistration"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Register Software"
        Me.TopMost = True
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblProgramID As System.Windows.Forms.Label
    Friend WithEvents txtProgramID As System.Windows.Forms.TextBox
    Friend WithEvents lblRegistrationNumber As System.Windows.Forms.Label
    Friend WithEvents txtRegistrationNumber As System.Windows.Forms.TextBox
    Friend WithEvents btnRegister As System.Windows.Forms.Button
    Friend WithEvents txtHardwareID As System.Windows.Forms.TextBox
    Friend WithEvents lblHardwareID As System.Windows.Forms.Label
    Friend WithEvents btnRegistrationRequest As System.Windows.Forms.Button
    Friend WithEvents lblRemainingDaysCaption As System.Windows.Forms.Label
    Friend WithEvents lblRemainingDays As System.Windows.Forms.Label
    Friend WithEvents btnContinueInDemoMode As System.Windows.Forms.Button
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents cmbVersion As System.Windows.Forms.ComboBox
End Class
