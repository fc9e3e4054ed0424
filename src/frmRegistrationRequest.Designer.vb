<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmRegistrationRequest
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmRegistrationRequest))
        Me.btnSend = New System.Windows.Forms.Button
        Me.lblCompanyName = New System.Windows.Forms.Label
        Me.lblAddress = New System.Windows.Forms.Label
        Me.lblCDID = New System.Windows.Forms.Label
        Me.lblContactPerson = New System.Windows.Forms.Label
        Me.lblPhone = New System.Windows.Forms.Label
        Me.lblEmail = New System.Windows.Forms.Label
        Me.lblSeller = New System.Windows.Forms.Label
        Me.txtCompanyName = New System.Windows.Forms.TextBox
        Me.txtStreet = New System.Windows.Forms.TextBox
        Me.txtContactPerson = New System.Windows.Forms.TextBox
        Me.txtPhone = New System.Windows.Forms.TextBox
        Me.txtEmail = New System.Windows.Forms.TextBox
        Me.txtCDID = New System.Windows.Forms.TextBox
        Me.txtSeller = New System.Windows.Forms.TextBox
        Me.txtSellerEmail = New System.Windows.Forms.TextBox
        Me.lblSellerEmail = New System.Windows.Forms.Label
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.btnTxtFile = New System.Windows.Forms.Button
        Me.lblStreet = New System.Windows.Forms.Label
        Me.txtZIP = New System.Windows.Forms.TextBox
        Me.txtCity = New System.Windows.Forms.TextBox
        Me.lblZIP = New System.Windows.Forms.Label
        Me.lblCity = New System.Windows.Forms.Label
        Me.txtUID = New System.Windows.Forms.TextBox
        Me.lblUID = New System.Windows.Forms.Label
        Me.SuspendLayout()
        '
        'btnSend
        '
        Me.btnSend.Location = New System.Drawing.Point(119, 385)
        Me.btnSend.Name = "btnSend"
        Me.btnSend.Size = New System.Drawing.Size(154, 40)
        Me.btnSend.TabIndex = 11
        Me.btnSend.Text = "Send via email"
        Me.ToolTip1.SetToolTip(Me.btnSend, "<Ctrl-click> for SSL")
        Me.btnSend.UseVisualStyleBackColor = True
        '
        'lblCompanyName
        '
        Me.lblCompanyName.AutoSize = True
        Me.lblCompanyName.Location = New System.Drawing.Point(3, 88)
        Me.lblCompanyName.Name = "lblCompanyName"
        Me.lblCompanyName.Size = New System.Drawing.Size(62, 13)
        Me.lblCompanyName.TabIndex = 1
        Me.lblCompanyName.Text = "My company"
        '
        'lblAddress
        '
        Me.lblAddress.AutoSize = True
        Me.lblAddress.Location = New System.Drawing.Point(3, 172)
        Me.lblAddress.Name = "lblAddress"
        Me.lblAddress.Size = New System.Drawing.Size(40, 13)
        Me.lblAddress.TabIndex = 2
        Me.lblAddress.Text = "Adress"
        '
        'lblCDID
        '
        Me.lblCDID.AutoSize = True
        Me.lblCDID.Location = New System.Drawing.Point(3, 343)
        Me.lblCDID.Name = "lblCDID"
        Me.lblCDID.Size = New System.Drawing.Size(124, 13)
        Me.lblCDID.TabIndex = 4
        Me.lblCDID.Text = "Infringements system ID"
        '
        'lblContactPerson
        '
        Me.lblContactPerson.AutoSize = True
        Me.lblContactPerson.Location = New System.Drawing.Point(3, 226)
        Me.lblContactPerson.Name = "lblContactPerson"
        Me.lblContactPerson.Size = New System.Drawing.Size(88, 13)
        Me.lblContactPerson.TabIndex = 6
        Me.lblContactPerson.Text = "Contact person"
        '
        'lblPhone
        '
        Me.lblPhone.AutoSize = True
        Me.lblPhone.Location = New System.Drawing.Point(3, 265)
        Me.lblPhone.Name = "lblPhone"
        Me.lblPhone.Size = New System.Drawing.Size(43, 13)
        Me.lblPhone.TabIndex = 7
        Me.lblPhone.Text = "Phone"
        '
        'lblEmail
        '
        Me.lblEmail.AutoSize = True
        Me.lblEmail.Location = New System.Drawing.Point(3, 304)
        Me.lblEmail.Name = "lblEmail"
        Me.lblEmail.Size = New System.Drawing.Size(35, 13)
        Me.lblEmail.TabIndex = 8
        Me.lblEmail.Text = "Email"
        '
        'lblSeller
        '
        Me.lblSeller.AutoSize = True
        Me.lblSeller.Location = New System.Drawing.Point(3, 9)
        Me.lblSeller.Name = "lblSeller"
        Me.lblSeller.Size = New System.Drawing.Size(49, 13)
        Me.lblSeller.TabIndex = 9
        Me.lblSeller.Text = "My seller"
        '
        'txtCompanyName
        '
        Me.txtCompanyName.Location = New System.Drawing.Point(6, 104)
        Me.txtCompanyName.Name = "txtCompanyName"
        Me.txtCompanyName.Size = New System.Drawing.Size(267, 20)
        Me.txtCompanyName.TabIndex = 2
        '
        'txtStreet
        '
        Me.txtStreet.Location = New System.Drawing.Point(6, 203)
        Me.txtStreet.Name = "txtStreet"
        Me.txtStreet.Size = New System.Drawing.Size(106, 20)
        Me.txtStreet.TabIndex = 4
        '
        'txtContactPerson
        '
        Me.txtContactPerson.Location = New System.Drawing.Point(6, 242)
        Me.txtContactPerson.Name = "txtContactPerson"
        Me.txtContactPerson.Size = New System.Drawing.Size(267, 20)
        Me.txtContactPerson.TabIndex = 7
        '
        'txtPhone
        '
        Me.txtPhone.Location = New System.Drawing.Point(6, 281)
        Me.txtPhone.Name = "txtPhone"
        Me.txtPhone.Size = New System.Drawing.Size(267, 20)
        Me.txtPhone.TabIndex = 8
        '
        'txtEmail
        '
        Me.txtEmail.Location = New System.Drawing.Point(6, 320)
        Me.txtEmail.Name = "txtEmail"
        Me.txtEmail.Size = New System.Drawing.Size(267, 20)
        Me.txtEmail.TabIndex = 9
        '
        'txtCDID
        '
        Me.txtCDID.Location = New System.Drawing.Point(6, 359)
        Me.txtCDID.Name = "txtCDID"
        Me.txtCDID.Size = New System.Drawing.Size(267, 20)
        Me.txtCDID.TabIndex = 10
        '
        'txtSeller
        '
        Me.txtSeller.Location = New System.Drawing.Point(6, 25)
        Me.txtSeller.Name = "txtSeller"
        Me.txtSeller.Size = New System.Drawing.Size(267, 20)
        Me.txtSeller.TabIndex = 0
        '
        'txtSellerEmail
        '
        Me.txtSellerEmail.Location = New System.Drawing.Point(6, 64)
        Me.txtSellerEmail.Name = "txtSellerEmail"
        Me.txtSellerEmail.Size = New System.Drawing.Size(267, 20)
        Me.txtSellerEmail.TabIndex = 1
        '
        'lblSellerEmail
        '
        Me.lblSellerEmail.AutoSize = True
        Me.lblSellerEmail.Location = New System.Drawing.Point(3, 48)
        Me.lblSellerEmail.Name = "lblSellerEmail"
        Me.lblSellerEmail.Size = New System.Drawing.Size(79, 13)
        Me.lblSellerEmail.TabIndex = 13
        Me.lblSellerEmail.Text = "My seller's email"
        '
        'ToolTip1
        '
        Me.ToolTip1.AutoPopDelay = 30000
        Me.ToolTip1.InitialDelay = 2000
        Me.ToolTip1.IsBalloon = True
        Me.ToolTip1.ReshowDelay = 100
        Me.ToolTip1.ShowAlways = True
        Me.ToolTip1.ToolTipIcon = System.Windows.Forms.ToolTipIcon.Info
        Me.ToolTip1.ToolTipTitle = "Info for registration request"
        '
        'btnTxtFile
        '
        Me.btnTxtFile.Location = New System.Drawing.Point(6, 385)
        Me.btnTxtFile.Name = "btnTxtFile"
        Me.btnTxtFile.Size = New System.Drawing.Size(107, 40)
        Me.btnTxtFile.TabIndex = 20
        Me.btnTxtFile.Text = "Export to file "
        Me.ToolTip1.SetToolTip(Me.btnTxtFile, "<Ctrl-click> for SSL")
        Me.btnTxtFile.UseVisualStyleBackColor = True
        '
        'lblStreet
        '
        Me.lblStreet.AutoSize = True
        Me.lblStreet.Location = New System.Drawing.Point(3, 187)
        Me.lblStreet.Name = "lblStreet"
        Me.lblStreet.Size = New System.Drawing.Size(31, 13)
        Me.lblStreet.TabIndex = 14
        Me.lblStreet.Text = "Street"
        '
        'txtZIP
        '
        Me.txtZIP.Location = New System.Drawing.Point(119, 203)
        Me.txtZIP.Name = "txtZIP"
        Me.txtZIP.Size = New System.Drawing.Size(56, 20)
        Me.txtZIP.TabIndex = 5
        '
        'txtCity
        '
        Me.txtCity.Location = New System.Drawing.Point(181, 203)
        Me.txtCity.Name = "txtCity"
        Me.txtCity.Size = New System.Drawing.Size(92, 20)
        Me.txtCity.TabIndex = 6
        '
        'lblZIP
        '
        Me.lblZIP.AutoSize = True
        Me.lblZIP.Location = New System.Drawing.Point(116, 187)
        Me.lblZIP.Name = "lblZIP"
        Me.lblZIP.Size = New System.Drawing.Size(28, 13)
        Me.lblZIP.TabIndex = 17
        Me.lblZIP.Text = "ZIP "
        '
        'lblCity
        '
        Me.lblCity.AutoSize = True
        Me.lblCity.Location = New System.Drawing.Point(178, 187)
        Me.lblCity.Name = "lblCity"
        Me.lblCity.Size = New System.Drawing.Size(36, 13)
        Me.lblCity.TabIndex = 18
        Me.lblCity.Text = "City: "
        '
        'txtUID
        '
        Me.txtUID.Location = New System.Drawing.Point(6, 145)
        Me.txtUID.Name = "txtUID"
        Me.txtUID.Size = New System.Drawing.Size(267, 20)
        Me.txtUID.TabIndex = 3
        '
        'lblUID
        '
        Me.lblUID.AutoSize = True
        Me.lblUID.Location = New System.Drawing.Point(3, 129)
        Me.lblUID.Name = "lblUID"
        Me.lblUID.Size = New System.Drawing.Size(43, 13)
        Me.lblUID.TabIndex = 19
        Me.lblUID.Text = "UID-Nr"
        '
        'frmRegistrationRequest
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(280, 431)
        Me.Controls.Add(Me.btnTxtFile)
        Me.Controls.Add(Me.txtUID)
        Me.Controls.Add(Me.lblUID)
        Me.Controls.Add(Me.lblCity)
        Me.Controls.Add(Me.lblZIP)
        Me.Controls.Add(Me.txtCity)
        Me.Controls.Add(Me.txtZIP)
        Me.Controls.Add(Me.lblStreet)
        Me.Controls.Add(Me.txtSellerEmail)
        Me.Controls.Add(Me.lblSellerEmail)
        Me.Controls.Add(Me.txtSeller)
        Me.Controls.Add(Me.txtCDID)
        Me.Controls.Add(Me.txtEmail)
        Me.Controls.Add(Me.txtPhone)
        Me.Controls.Add(Me.txtContactPerson)
        Me.Controls.Add(Me.txtStreet)
        Me.Controls.Add(Me.txtCompanyName)
        Me.Controls.Add(Me.lblSeller)
        Me.Controls.Add(Me.lblEmail)
        Me.Controls.Add(Me.lblPhone)
        Me.Controls.Add(Me.lblContactPerson)
        Me.Controls.Add(Me.lblCDID)
        Me.Controls.Add(Me.lblAddress)
        Me.Controls.Add(Me.lblCompanyName)
        Me.Controls.Add(Me.btnSend)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "frmRegistrationRequest"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Register Infringements with Example Vendor Sonderrabatt (exclusive discount)"
        Me.TopMost = True
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btnSend As System.Windows.Forms.Button
    Friend WithEvents lblCompanyName As System.Windows.Forms.Label
    Friend WithEvents lblAddress As System.Windows.Forms.Label
    Friend WithEvents lblCDID As System.Windows.Forms.Label
    Friend WithEvents lblContactPerson As System.Windows.Forms.Label
    Friend WithEvents lblPhone As System.Windows.Forms.Label
    Friend WithEvents lblEmail As System.Windows.Forms.Label
    Friend WithEvents lblSeller As System.Windows.Forms.Label
    Friend WithEvents txtCompanyName As System.Windows.Forms.TextBox
    Friend WithEvents txtStreet As System.Windows.Forms.TextBox
    Friend WithEvents txtContactPerson As System.Windows.Forms.TextBox
    Friend WithEvents txtPhone As System.Windows.Forms.TextBox
    Friend WithEvents txtEmail As System.Windows.Forms.TextBox
    Friend WithEvents txtCDID As System.Windows.Forms.TextBox
    Friend WithEvents txtSeller As System.Windows.Forms.TextBox
    Friend WithEvents txtSellerEmail As System.Windows.Forms.TextBox
    Friend WithEvents lblSellerEmail As System.Windows.Forms.Label
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents lblStreet As System.Windows.Forms.Label
    Friend WithEvents txtZIP As System.Windows.Forms.TextBox
    Friend WithEvents txtCity As System.Windows.Forms.TextBox
    Friend WithEvents lblZIP As System.Windows.Forms.Label
    Friend WithEvents lblCity As System.Windows.Forms.Label
    Friend WithEvents txtUID As System.Windows.Forms.TextBox
    Friend WithEvents lblUID As System.Windows.Forms.Label
    Friend WithEvents btnTxtFile As System.Windows.Forms.Button
End Class
