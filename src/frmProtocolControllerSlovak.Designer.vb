Partial Class frmProtocolControllerSlovak
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmProtocolControllerSlovak))
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.txtHlavicka = New System.Windows.Forms.TextBox
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.udCisloRok = New System.Windows.Forms.NumericUpDown
        Me.udCisloID = New System.Windows.Forms.NumericUpDown
        Me.udCisloPorC = New System.Windows.Forms.NumericUpDown
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.lblDruhaMena = New System.Windows.Forms.Label
        Me.optEUR = New System.Windows.Forms.RadioButton
        Me.optSk = New System.Windows.Forms.RadioButton
        Me.chkAnalogovyTachograf = New System.Windows.Forms.CheckBox
        Me.chkDigitalnyTachograf = New System.Windows.Forms.CheckBox
        Me.chkJazdaAETR = New System.Windows.Forms.CheckBox
        Me.chkJazdaEU = New System.Windows.Forms.CheckBox
        Me.btnReports = New System.Windows.Forms.Button
        Me.txtPoznamky = New System.Windows.Forms.TextBox
        Me.Label35 = New System.Windows.Forms.Label
        Me.dtpCasPrace = New System.Windows.Forms.DateTimePicker
        Me.Label34 = New System.Windows.Forms.Label
        Me.btnUlozit = New System.Windows.Forms.Button
        Me.btnTlacit = New System.Windows.Forms.Button
        Me.txtStanoviskoPolicajta = New System.Windows.Forms.TextBox
        Me.Label33 = New System.Windows.Forms.Label
        Me.txtStanoviskoVodica = New System.Windows.Forms.TextBox
        Me.Label32 = New System.Windows.Forms.Label
        Me.txtBlok = New System.Windows.Forms.TextBox
        Me.chkBlok = New System.Windows.Forms.CheckBox
        Me.udPokuta = New System.Windows.Forms.NumericUpDown
        Me.udPocetKruzkov = New System.Windows.Forms.NumericUpDown
        Me.Label30 = New System.Windows.Forms.Label
        Me.Label29 = New System.Windows.Forms.Label
        Me.GroupBox5 = New System.Windows.Forms.GroupBox
        Me.udPorusenie12 = New System.Windows.Forms.NumericUpDown
        Me.Label39 = New System.Windows.Forms.Label
        Me.udPorusenie11 = New System.Windows.Forms.NumericUpDown
        Me.Label38 = New System.Windows.Forms.Label
        Me.udPorusenie10 = New System.Windows.Forms.NumericUpDown
        Me.Label37 = New System.Windows.Forms.Label
        Me.udPorusenie9 = New System.Windows.Forms.NumericUpDown
        Me.Label36 = New System.Windows.Forms.Label
        Me.udPorusenie8 = New System.Windows.Forms.NumericUpDown
        Me.Label28 = New System.Windows.Forms.Label
        Me.udPorusenie2 = New System.Windows.Forms.NumericUpDown
        Me.Label23 = New System.Windows.Forms.Label
        Me.udPorusenie1 = New System.Windows.Forms.NumericUpDown
        Me.Label22 = New System.Windows.Forms.Label
        Me.udPorusenie7 = New System.Windows.Forms.NumericUpDown
        Me.lblPorusenie7Popis = New System.Windows.Forms.Label
        Me.udPorusenie6 = New System.Windows.Forms.NumericUpDown
        Me.Label27 = New System.Windows.Forms.Label
        Me.udPorusenie4 = New System.Windows.Forms.NumericUpDown
        Me.Label26 = New System.Windows.Forms.Label
        Me.udPorusenie5 = New System.Windows.Forms.NumericUpDown
        Me.Label25 = New System.Windows.Forms.Label
        Me.udPorusenie3 = New System.Windows.Forms.NumericUpDown
        Me.Label24 = New System.Windows.Forms.Label
        Me.chkCudzia = New System.Windows.Forms.CheckBox
        Me.chkVlastna = New System.Windows.Forms.CheckBox
        Me.chkMedzinarodna = New System.Windows.Forms.CheckBox
        Me.chkVnutrostatna = New System.Windows.Forms.CheckBox
        Me.chkInaPreprava = New System.Windows.Forms.CheckBox
        Me.chkPrepravaTovaru = New System.Windows.Forms.CheckBox
        Me.chkPrepravaOsob = New System.Windows.Forms.CheckBox
        Me.txtHmotnost = New System.Windows.Forms.TextBox
        Me.Label21 = New System.Windows.Forms.Label
        Me.txtOEVN = New System.Windows.Forms.TextBox
        Me.Label18 = New System.Windows.Forms.Label
        Me.cmbStatN = New System.Windows.Forms.ComboBox
        Me.Label19 = New System.Windows.Forms.Label
        Me.txtECVN = New System.Windows.Forms.TextBox
        Me.Label20 = New System.Windows.Forms.Label
        Me.txtOEV = New System.Windows.Forms.TextBox
        Me.Label17 = New System.Windows.Forms.Label
        Me.cmbStat = New System.Windows.Forms.ComboBox
        Me.Label16 = New System.Windows.Forms.Label
        Me.txtECV = New System.Windows.Forms.TextBox
        Me.Label15 = New System.Windows.Forms.Label
        Me.txtICO = New System.Windows.Forms.TextBox
        Me.Label14 = New System.Windows.Forms.Label
        Me.txtAdresaDopravcu = New System.Windows.Forms.TextBox
        Me.Label13 = New System.Windows.Forms.Label
        Me.txtCVP = New System.Windows.Forms.TextBox
        Me.Label12 = New System.Windows.Forms.Label
        Me.txtCOP = New System.Windows.Forms.TextBox
        Me.Label11 = New System.Windows.Forms.Label
        Me.cmbPrislusnost = New System.Windows.Forms.ComboBox
        Me.Label10 = New System.Windows.Forms.Label
        Me.txtAdresa = New System.Windows.Forms.TextBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.txtNarodenie = New System.Windows.Forms.TextBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.cmbMenoVodica = New System.Windows.Forms.ComboBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.txtMiestoKontroly = New System.Windows.Forms.TextBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.chkNIP = New System.Windows.Forms.CheckBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.dtpKontrolaCas = New System.Windows.Forms.DateTimePicker
        Me.dtpKontrolaDatum = New System.Windows.Forms.DateTimePicker
        Me.Label4 = New System.Windows.Forms.Label
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        CType(Me.udCisloRok, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.udCisloID, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.udCisloPorC, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox3.SuspendLayout()
        CType(Me.udPokuta, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.udPocetKruzkov, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox5.SuspendLayout()
        CType(Me.udPorusenie12, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.udPorusenie11, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.udPorusenie10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.udPorusenie9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.udPorusenie8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.udPorusenie2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.udPorusenie1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.udPorusenie7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.udPorusenie6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.udPorusenie4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.udPorusenie5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.udPorusenie3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.txtHlavicka)
        Me.GroupBox1.Location = New System.Drawing.Point(13, 13)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(326, 60)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Za hlavičku protokolu:"
        '
        'txtHlavicka
        '
        Me.txtHlavicka.Location = New System.Drawing.Point(7, 20)
        Me.txtHlavicka.Multiline = True
        Me.txtHlavicka.Name = "txtHlavicka"
        Me.txtHlavicka.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtHlavicka.Size = New System.Drawing.Size(313, 32)
        Me.txtHlavicka.TabIndex = 0
        Me.txtHlavicka.WordWrap = False
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.Label3)
        Me.GroupBox2.Controls.Add(Me.Label2)
        Me.GroupBox2.Controls.Add(Me.Label1)
        Me.GroupBox2.Controls.Add(Me.udCisloRok)
        Me.GroupBox2.Controls.Add(Me.udCisloID)
        Me.GroupBox2.Controls.Add(Me.udCisloPorC)
        Me.GroupBox2.Location = New System.Drawing.Point(345, 13)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(200, 60)
        Me.GroupBox2.TabIndex = 1
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Číslo doklad:"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(133, 16)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(27, 13)
        Me.Label3.TabIndex = 5
        Me.Label3.Text = "Rok:"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(69, 16)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(61, 13)
        Me.Label2.TabIndex = 4
        Me.Label2.Text = "Číslo karty:"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(6, 16)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(35, 13)
        Me.Label1.TabIndex = 3
        Me.Label1.Text = "PaČ.:"
        '
        'udCisloRok
        '
        Me.udCisloRok.Location = New System.Drawing.Point(135, 32)
        Me.udCisloRok.Maximum = New Decimal(New Integer() {3000, 0, 0, 0})
        Me.udCisloRok.Minimum = New Decimal(New Integer() {1900, 0, 0, 0})
        Me.udCisloRok.Name = "udCisloRok"
        Me.udCisloRok.Size = New System.Drawing.Size(57, 20)
        Me.udCisloRok.TabIndex = 2
        Me.udCisloRok.Value = New Decimal(New Integer() {1900, 0, 0, 0})
        '
        'udCisloID
        '
        Me.udCisloID.Location = New System.Drawing.Point(72, 32)
        Me.udCisloID.Maximum = New Decimal(New Integer() {100000, 0, 0, 0})
        Me.udCisloID.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.udCisloID.Name = "udCisloID"
        Me.udCisloID.Size = New System.Drawing.Size(57, 20)
        Me.udCisloID.TabIndex = 1
        Me.udCisloID.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'udCisloPorC
        '
        Me.udCisloPorC.Location = New System.Drawing.Point(9, 32)
        Me.udCisloPorC.Maximum = New Decimal(New Integer() {100000, 0, 0, 0})
        Me.udCisloPorC.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.udCisloPorC.Name = "udCisloPorC"
        Me.udCisloPorC.Size = New System.Drawing.Size(57, 20)
        Me.udCisloPorC.TabIndex = 0
        Me.udCisloPorC.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.lblDruhaMena)
        Me.GroupBox3.Controls.Add(Me.optEUR)
        Me.GroupBox3.Controls.Add(Me.optSk)
        Me.GroupBox3.Controls.Add(Me.chkAnalogovyTachograf)
        Me.GroupBox3.Controls.Add(Me.chkDigitalnyTachograf)
        Me.GroupBox3.Controls.Add(Me.chkJazdaAETR)
        Me.GroupBox3.Controls.Add(Me.chkJazdaEU)
        Me.GroupBox3.Controls.Add(Me.btnReports)
        Me.GroupBox3.Controls.Add(Me.txtPoznamky)
        Me.GroupBox3.Controls.Add(Me.Label35)
        Me.GroupBox3.Controls.Add(Me.dtpCasPrace)
        Me.GroupBox3.Controls.Add(Me.Label34)
        Me.GroupBox3.Controls.Add(Me.btnUlozit)
        Me.GroupBox3.Controls.Add(Me.btnTlacit)
        Me.GroupBox3.Controls.Add(Me.txtStanoviskoPolicajta)
        Me.GroupBox3.Controls.Add(Me.Label33)
        Me.GroupBox3.Controls.Add(Me.txtStanoviskoVodica)
        Me.GroupBox3.Controls.Add(Me.Label32)
        Me.GroupBox3.Controls.Add(Me.txtBlok)
        Me.GroupBox3.Controls.Add(Me.chkBlok)
        Me.GroupBox3.Controls.Add(Me.udPokuta)
        Me.GroupBox3.Controls.Add(Me.udPocetKruzkov)
        Me.GroupBox3.Controls.Add(Me.Label30)
        Me.GroupBox3.Controls.Add(Me.Label29)
        Me.GroupBox3.Controls.Add(Me.GroupBox5)
        Me.GroupBox3.Controls.Add(Me.chkCudzia)
        Me.GroupBox3.Controls.Add(Me.chkVlastna)
        Me.GroupBox3.Controls.Add(Me.chkMedzinarodna)
        Me.GroupBox3.Controls.Add(Me.chkVnutrostatna)
        Me.GroupBox3.Controls.Add(Me.chkInaPreprava)
        Me.GroupBox3.Controls.Add(Me.chkPrepravaTovaru)
        Me.GroupBox3.Controls.Add(Me.chkPrepravaOsob)
        Me.GroupBox3.Controls.Add(Me.txtHmotnost)
        Me.GroupBox3.Controls.Add(Me.Label21)
        Me.GroupBox3.Controls.Add(Me.txtOEVN)
        Me.GroupBox3.Controls.Add(Me.Label18)
        Me.GroupBox3.Controls.Add(Me.cmbStatN)
        Me.GroupBox3.Controls.Add(Me.Label19)
        Me.GroupBox3.Controls.Add(Me.txtECVN)
        Me.GroupBox3.Controls.Add(Me.Label20)
        Me.GroupBox3.Controls.Add(Me.txtOEV)
        Me.GroupBox3.Controls.Add(Me.Label17)
        Me.GroupBox3.Controls.Add(Me.cmbStat)
        Me.GroupBox3.Controls.Add(Me.Label16)
        Me.GroupBox3.Controls.Add(Me.txtECV)
        Me.GroupBox3.Controls.Add(Me.Label15)
        Me.GroupBox3.Controls.Add(Me.txtICO)
        Me.GroupBox3.Controls.Add(Me.Label14)
        Me.GroupBox3.Controls.Add(Me.txtAdresaDopravcu)
        Me.GroupBox3.Controls.Add(Me.Label13)
        Me.GroupBox3.Controls.Add(Me.txtCVP)
        Me.GroupBox3.Controls.Add(Me.Label12)
        Me.GroupBox3.Controls.Add(Me.txtCOP)
        Me.GroupBox3.Controls.Add(Me.Label11)
        Me.GroupBox3.Controls.Add(Me.cmbPrislusnost)
        Me.GroupBox3.Controls.Add(Me.Label10)
        Me.GroupBox3.Controls.Add(Me.txtAdresa)
        Me.GroupBox3.Controls.Add(Me.Label9)
        Me.GroupBox3.Controls.Add(Me.txtNarodenie)
        Me.GroupBox3.Controls.Add(Me.Label8)
        Me.GroupBox3.Controls.Add(Me.cmbMenoVodica)
        Me.GroupBox3.Controls.Add(Me.Label7)
        Me.GroupBox3.Controls.Add(Me.txtMiestoKontroly)
        Me.GroupBox3.Controls.Add(Me.Label6)
        Me.GroupBox3.Controls.Add(Me.chkNIP)
        Me.GroupBox3.Controls.Add(Me.Label5)
        Me.GroupBox3.Controls.Add(Me.dtpKontrolaCas)
        Me.GroupBox3.Controls.Add(Me.dtpKontrolaDatum)
        Me.GroupBox3.Controls.Add(Me.Label4)
        Me.GroupBox3.Location = New System.Drawing.Point(13, 79)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(750, 602)
        Me.GroupBox3.TabIndex = 2
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Protokol:"
        '
        'lblDruhaMena
        '
        Me.lblDruhaMena.AutoSize = True
        Me.lblDruhaMena.Location = New System.Drawing.Point(305, 495)
        Me.lblDruhaMena.Name = "lblDruhaMena"
        Me.lblDruhaMena.Size = New System.Drawing.Size(10, 13)
        Me.lblDruhaMena.TabIndex = 73
        Me.lblDruhaMena.Text = "-"
        '
        'optEUR
        '
        Me.optEUR.AutoSize = True
        Me.optEUR.Location = New System.Drawing.Point(251, 493)
        Me.optEUR.Name = "optEUR"
        Me.optEUR.Size = New System.Drawing.Size(48, 17)
        Me.optEUR.TabIndex = 72
        Me.optEUR.Text = "EURO"
        Me.optEUR.UseVisualStyleBackColor = True
        '
        'optSk
        '
        Me.optSk.AutoSize = True
        Me.optSk.Checked = True
        Me.optSk.Location = New System.Drawing.Point(207, 493)
        Me.optSk.Name = "optSk"
        Me.optSk.Size = New System.Drawing.Size(38, 17)
        Me.optSk.TabIndex = 71
        Me.optSk.TabStop = True
        Me.optSk.Text = "Sk"
        Me.optSk.UseVisualStyleBackColor = True
        '
        'chkAnalogovyTachograf
        '
        Me.chkAnalogovyTachograf.AutoSize = True
        Me.chkAnalogovyTachograf.Location = New System.Drawing.Point(630, 267)
        Me.chkAnalogovyTachograf.Name = "chkAnalogovyTachograf"
        Me.chkAnalogovyTachograf.Size = New System.Drawing.Size(103, 17)
        Me.chkAnalogovyTachograf.TabIndex = 47
        Me.chkAnalogovyTachograf.Text = "AnalogovýTacho"
        Me.chkAnalogovyTachograf.UseVisualStyleBackColor = True
        '
        'chkDigitalnyTachograf
        '
        Me.chkDigitalnyTachograf.AutoSize = True
        Me.chkDigitalnyTachograf.Location = New System.Drawing.Point(630, 243)
        Me.chkDigitalnyTachograf.Name = "chkDigitalnyTachograf"
        Me.chkDigitalnyTachograf.Size = New System.Drawing.Size(114, 17)
        Me.chkDigitalnyTachograf.TabIndex = 41
        Me.chkDigitalnyTachograf.Text = "DigitalnýTachograf"
        Me.chkDigitalnyTachograf.UseVisualStyleBackColor = True
        '
        'chkJazdaAETR
        '
        Me.chkJazdaAETR.AutoSize = True
        Me.chkJazdaAETR.Location = New System.Drawing.Point(522, 267)
        Me.chkJazdaAETR.Name = "chkJazdaAETR"
        Me.chkJazdaAETR.Size = New System.Drawing.Size(55, 17)
        Me.chkJazdaAETR.TabIndex = 46
        Me.chkJazdaAETR.Text = "AETR"
        Me.chkJazdaAETR.UseVisualStyleBackColor = True
        '
        'chkJazdaEU
        '
        Me.chkJazdaEU.AutoSize = True
        Me.chkJazdaEU.Location = New System.Drawing.Point(522, 244)
        Me.chkJazdaEU.Name = "chkJazdaEU"
        Me.chkJazdaEU.Size = New System.Drawing.Size(109, 17)
        Me.chkJazdaEU.TabIndex = 40
        Me.chkJazdaEU.Text = "Rozhodnutie ES"
        Me.chkJazdaEU.UseVisualStyleBackColor = True
        '
        'btnReports
        '
        Me.btnReports.Location = New System.Drawing.Point(650, 519)
        Me.btnReports.Name = "btnReports"
        Me.btnReports.Size = New System.Drawing.Size(94, 23)
        Me.btnReports.TabIndex = 70
        Me.btnReports.Text = "Zostavy"
        Me.btnReports.UseVisualStyleBackColor = True
        '
        'txtPoznamky
        '
        Me.txtPoznamky.Location = New System.Drawing.Point(220, 576)
        Me.txtPoznamky.Name = "txtPoznamky"
        Me.txtPoznamky.Size = New System.Drawing.Size(424, 20)
        Me.txtPoznamky.TabIndex = 67
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.Location = New System.Drawing.Point(158, 579)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(56, 13)
        Me.Label35.TabIndex = 59
        Me.Label35.Text = "Poznámky:"
        '
        'dtpCasPrace
        '
        Me.dtpCasPrace.Format = System.Windows.Forms.DateTimePickerFormat.Time
        Me.dtpCasPrace.Location = New System.Drawing.Point(66, 575)
        Me.dtpCasPrace.Name = "dtpCasPrace"
        Me.dtpCasPrace.ShowUpDown = True
        Me.dtpCasPrace.Size = New System.Drawing.Size(86, 20)
        Me.dtpCasPrace.TabIndex = 66
        Me.dtpCasPrace.Value = New Date(2007, 1, 1, 0, 0, 0, 0)
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.Location = New System.Drawing.Point(7, 579)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(55, 13)
        Me.Label34.TabIndex = 57
        Me.Label34.Text = "Čas práce:"
        '
        'btnUlozit
        '
        Me.btnUlozit.Location = New System.Drawing.Point(650, 573)
        Me.btnUlozit.Name = "btnUlozit"
        Me.btnUlozit.Size = New System.Drawing.Size(94, 23)
        Me.btnUlozit.TabIndex = 69
        Me.btnUlozit.Text = "Uložiť"
        Me.btnUlozit.UseVisualStyleBackColor = True
        '
        'btnTlacit
        '
        Me.btnTlacit.Location = New System.Drawing.Point(650, 547)
        Me.btnTlacit.Name = "btnTlacit"
        Me.btnTlacit.Size = New System.Drawing.Size(94, 23)
        Me.btnTlacit.TabIndex = 68
        Me.btnTlacit.Text = "Tlačiť"
        Me.btnTlacit.UseVisualStyleBackColor = True
        '
        'txtStanoviskoPolicajta
        '
        Me.txtStanoviskoPolicajta.Location = New System.Drawing.Point(128, 545)
        Me.txtStanoviskoPolicajta.Name = "txtStanoviskoPolicajta"
        Me.txtStanoviskoPolicajta.Size = New System.Drawing.Size(516, 20)
        Me.txtStanoviskoPolicajta.TabIndex = 65
        '
        'Label33
        '
        Me.Label33.Location = New System.Drawing.Point(5, 542)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(116, 32)
        Me.Label33.TabIndex = 53
        Me.Label33.Text = "Stanovisko policajta:"
        '
        'txtStanoviskoVodica
        '
        Me.txtStanoviskoVodica.Location = New System.Drawing.Point(128, 519)
        Me.txtStanoviskoVodica.Name = "txtStanoviskoVodica"
        Me.txtStanoviskoVodica.Size = New System.Drawing.Size(516, 20)
        Me.txtStanoviskoVodica.TabIndex = 64
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Location = New System.Drawing.Point(5, 522)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(95, 13)
        Me.Label32.TabIndex = 51
        Me.Label32.Text = "Stanovisko vodiča:"
        '
        'txtBlok
        '
        Me.txtBlok.Enabled = False
        Me.txtBlok.Location = New System.Drawing.Point(536, 493)
        Me.txtBlok.Name = "txtBlok"
        Me.txtBlok.Size = New System.Drawing.Size(108, 20)
        Me.txtBlok.TabIndex = 63
        '
        'chkBlok
        '
        Me.chkBlok.Location = New System.Drawing.Point(388, 488)
        Me.chkBlok.Name = "chkBlok"
        Me.chkBlok.Size = New System.Drawing.Size(145, 31)
        Me.chkBlok.TabIndex = 62
        Me.chkBlok.Text = "Pozdržanie vodičského preukazu na:"
        Me.chkBlok.UseVisualStyleBackColor = True
        '
        'udPokuta
        '
        Me.udPokuta.Location = New System.Drawing.Point(128, 493)
        Me.udPokuta.Maximum = New Decimal(New Integer() {9000000, 0, 0, 0})
        Me.udPokuta.Name = "udPokuta"
        Me.udPokuta.Size = New System.Drawing.Size(72, 20)
        Me.udPokuta.TabIndex = 61
        '
        'udPocetKruzkov
        '
        Me.udPocetKruzkov.Location = New System.Drawing.Point(216, 467)
        Me.udPocetKruzkov.Maximum = New Decimal(New Integer() {100000, 0, 0, 0})
        Me.udPocetKruzkov.Name = "udPocetKruzkov"
        Me.udPocetKruzkov.Size = New System.Drawing.Size(44, 20)
        Me.udPocetKruzkov.TabIndex = 60
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Location = New System.Drawing.Point(4, 495)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(87, 13)
        Me.Label30.TabIndex = 3
        Me.Label30.Text = "Výška pokuty (Sk):"
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Location = New System.Drawing.Point(4, 469)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(130, 13)
        Me.Label29.TabIndex = 46
        Me.Label29.Text = "Počet bodov (kruhov):"
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.udPorusenie12)
        Me.GroupBox5.Controls.Add(Me.Label39)
        Me.GroupBox5.Controls.Add(Me.udPorusenie11)
        Me.GroupBox5.Controls.Add(Me.Label38)
        Me.GroupBox5.Controls.Add(Me.udPorusenie10)
        Me.GroupBox5.Controls.Add(Me.Label37)
        Me.GroupBox5.Controls.Add(Me.udPorusenie9)
        Me.GroupBox5.Controls.Add(Me.Label36)
        Me.GroupBox5.Controls.Add(Me.udPorusenie8)
        Me.GroupBox5.Controls.Add(Me.Label28)
        Me.GroupBox5.Controls.Add(Me.udPorusenie2)
        Me.GroupBox5.Controls.Add(Me.Label23)
        Me.GroupBox5.Controls.Add(Me.udPorusenie1)
        Me.GroupBox5.Controls.Add(Me.Label22)
        Me.GroupBox5.Controls.Add(Me.udPorusenie7)
        Me.GroupBox5.Controls.Add(Me.lblPorusenie7Popis)
        Me.GroupBox5.Controls.Add(Me.udPorusenie6)
        Me.GroupBox5.Controls.Add(Me.Label27)
        Me.GroupBox5.Controls.Add(Me.udPorusenie4)
        Me.GroupBox5.Controls.Add(Me.Label26)
        Me.GroupBox5.Controls.Add(Me.udPorusenie5)
        Me.GroupBox5.Controls.Add(Me.Label25)
        Me.GroupBox5.Controls.Add(Me.udPorusenie3)
        Me.GroupBox5.Controls.Add(Me.Label24)
        Me.GroupBox5.Location = New System.Drawing.Point(10, 290)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(734, 171)
        Me.GroupBox5.TabIndex = 45
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "Kontrola podľa nariadenia Rady ES č. 3821/85/EEC:"
        '
        'udPorusenie12
        '
        Me.udPorusenie12.Location = New System.Drawing.Point(684, 124)
        Me.udPorusenie12.Maximum = New Decimal(New Integer() {100000, 0, 0, 0})
        Me.udPorusenie12.Name = "udPorusenie12"
        Me.udPorusenie12.Size = New System.Drawing.Size(44, 20)
        Me.udPorusenie12.TabIndex = 59
        '
        'Label39
        '
        Me.Label39.Location = New System.Drawing.Point(485, 126)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(173, 44)
        Me.Label39.TabIndex = 24
        Me.Label39.Text = "Nerešpektovanie času na odpočinok a prestávky"
        '
        'udPorusenie11
        '
        Me.udPorusenie11.Location = New System.Drawing.Point(435, 124)
        Me.udPorusenie11.Maximum = New Decimal(New Integer() {100000, 0, 0, 0})
        Me.udPorusenie11.Name = "udPorusenie11"
        Me.udPorusenie11.Size = New System.Drawing.Size(44, 20)
        Me.udPorusenie11.TabIndex = 58
        '
        'Label38
        '
        Me.Label38.Location = New System.Drawing.Point(256, 126)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(173, 44)
        Me.Label38.TabIndex = 22
        Me.Label38.Text = "Prekročenie rýchlosti"
        '
        'udPorusenie10
        '
        Me.udPorusenie10.Location = New System.Drawing.Point(206, 124)
        Me.udPorusenie10.Maximum = New Decimal(New Integer() {100000, 0, 0, 0})
        Me.udPorusenie10.Name = "udPorusenie10"
        Me.udPorusenie10.Size = New System.Drawing.Size(44, 20)
        Me.udPorusenie10.TabIndex = 57
        '
        'Label37
        '
        Me.Label37.Location = New System.Drawing.Point(5, 126)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(195, 35)
        Me.Label37.TabIndex = 20
        Me.Label37.Text = "Preprava nebezpeč. materiálu v rozp. s medzinárodnou dohodou"
        '
        'udPorusenie9
        '
        Me.udPorusenie9.Location = New System.Drawing.Point(684, 95)
        Me.udPorusenie9.Maximum = New Decimal(New Integer() {100000, 0, 0, 0})
        Me.udPorusenie9.Name = "udPorusenie9"
        Me.udPorusenie9.Size = New System.Drawing.Size(44, 20)
        Me.udPorusenie9.TabIndex = 56
        '
        'Label36
        '
        Me.Label36.Location = New System.Drawing.Point(485, 97)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(193, 31)
        Me.Label36.TabIndex = 18
        Me.Label36.Text = "Používanie nedoliehavého záchytného pásu"
        '
        'udPorusenie8
        '
        Me.udPorusenie8.Location = New System.Drawing.Point(435, 95)
        Me.udPorusenie8.Maximum = New Decimal(New Integer() {100000, 0, 0, 0})
        Me.udPorusenie8.Name = "udPorusenie8"
        Me.udPorusenie8.Size = New System.Drawing.Size(44, 20)
        Me.udPorusenie8.TabIndex = 55
        '
        'Label28
        '
        Me.Label28.Location = New System.Drawing.Point(256, 97)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(173, 31)
        Me.Label28.TabIndex = 16
        Me.Label28.Text = "Nehody dopr. prostriedkov"
        '
        'udPorusenie2
        '
        Me.udPorusenie2.Location = New System.Drawing.Point(435, 14)
        Me.udPorusenie2.Maximum = New Decimal(New Integer() {100000, 0, 0, 0})
        Me.udPorusenie2.Name = "udPorusenie2"
        Me.udPorusenie2.Size = New System.Drawing.Size(44, 20)
        Me.udPorusenie2.TabIndex = 49
        '
        'Label23
        '
        Me.Label23.Location = New System.Drawing.Point(256, 16)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(173, 44)
        Me.Label23.TabIndex = 14
        Me.Label23.Text = "Prekr. času jazdy vymedzeného v deň alebo v týžd. najviac 9 hod"
        '
        'udPorusenie1
        '
        Me.udPorusenie1.Location = New System.Drawing.Point(206, 14)
        Me.udPorusenie1.Maximum = New Decimal(New Integer() {100000, 0, 0, 0})
        Me.udPorusenie1.Name = "udPorusenie1"
        Me.udPorusenie1.Size = New System.Drawing.Size(44, 20)
        Me.udPorusenie1.TabIndex = 48
        '
        'Label22
        '
        Me.Label22.Location = New System.Drawing.Point(6, 16)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(198, 44)
        Me.Label22.TabIndex = 12
        Me.Label22.Text = "Prekročenie rýchlosti vyhlas. obcami a nem. obcami o viac ako 10 km/hod"
        '
        'udPorusenie7
        '
        Me.udPorusenie7.Location = New System.Drawing.Point(206, 95)
        Me.udPorusenie7.Maximum = New Decimal(New Integer() {100000, 0, 0, 0})
        Me.udPorusenie7.Name = "udPorusenie7"
        Me.udPorusenie7.Size = New System.Drawing.Size(44, 20)
        Me.udPorusenie7.TabIndex = 54
        '
        'lblPorusenie7Popis
        '
        Me.lblPorusenie7Popis.AutoSize = True
        Me.lblPorusenie7Popis.Location = New System.Drawing.Point(6, 97)
        Me.lblPorusenie7Popis.Name = "lblPorusenie7Popis"
        Me.lblPorusenie7Popis.Size = New System.Drawing.Size(165, 13)
        Me.lblPorusenie7Popis.TabIndex = 10
        Me.lblPorusenie7Popis.Text = "Prepr. ncbz. materiálu bez ADR:"
        '
        'udPorusenie6
        '
        Me.udPorusenie6.Location = New System.Drawing.Point(684, 58)
        Me.udPorusenie6.Maximum = New Decimal(New Integer() {100000, 0, 0, 0})
        Me.udPorusenie6.Name = "udPorusenie6"
        Me.udPorusenie6.Size = New System.Drawing.Size(44, 20)
        Me.udPorusenie6.TabIndex = 53
        '
        'Label27
        '
        Me.Label27.Location = New System.Drawing.Point(485, 58)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(195, 26)
        Me.Label27.TabIndex = 8
        Me.Label27.Text = "Neodovzdanie kontr. výtlačkov z tachograf. kotúča"
        '
        'udPorusenie4
        '
        Me.udPorusenie4.Location = New System.Drawing.Point(206, 58)
        Me.udPorusenie4.Maximum = New Decimal(New Integer() {100000, 0, 0, 0})
        Me.udPorusenie4.Name = "udPorusenie4"
        Me.udPorusenie4.Size = New System.Drawing.Size(44, 20)
        Me.udPorusenie4.TabIndex = 52
        '
        'Label26
        '
        Me.Label26.Location = New System.Drawing.Point(256, 60)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(173, 15)
        Me.Label26.TabIndex = 6
        Me.Label26.Text = "Vedenie tacho. kotúča jeho používaním"
        '
        'udPorusenie5
        '
        Me.udPorusenie5.Location = New System.Drawing.Point(435, 58)
        Me.udPorusenie5.Maximum = New Decimal(New Integer() {100000, 0, 0, 0})
        Me.udPorusenie5.Name = "udPorusenie5"
        Me.udPorusenie5.Size = New System.Drawing.Size(44, 20)
        Me.udPorusenie5.TabIndex = 51
        '
        'Label25
        '
        Me.Label25.Location = New System.Drawing.Point(5, 60)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(195, 26)
        Me.Label25.TabIndex = 4
        Me.Label25.Text = "Neodstránenie tach. kotúča so záznam. jazdy v rozp. s medz. dohodou"
        '
        'udPorusenie3
        '
        Me.udPorusenie3.Location = New System.Drawing.Point(684, 14)
        Me.udPorusenie3.Maximum = New Decimal(New Integer() {100000, 0, 0, 0})
        Me.udPorusenie3.Name = "udPorusenie3"
        Me.udPorusenie3.Size = New System.Drawing.Size(44, 20)
        Me.udPorusenie3.TabIndex = 50
        '
        'Label24
        '
        Me.Label24.Location = New System.Drawing.Point(485, 16)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(195, 30)
        Me.Label24.TabIndex = 2
        Me.Label24.Text = "Neuchovanie časti tachograf. kotúča v podmienkach stanovených ES"
        '
        'chkCudzia
        '
        Me.chkCudzia.AutoSize = True
        Me.chkCudzia.Location = New System.Drawing.Point(416, 267)
        Me.chkCudzia.Name = "chkCudzia"
        Me.chkCudzia.Size = New System.Drawing.Size(100, 17)
        Me.chkCudzia.TabIndex = 45
        Me.chkCudzia.Text = "Preprava cudzia"
        Me.chkCudzia.UseVisualStyleBackColor = True
        '
        'chkVlastna
        '
        Me.chkVlastna.AutoSize = True
        Me.chkVlastna.Location = New System.Drawing.Point(297, 267)
        Me.chkVlastna.Name = "chkVlastna"
        Me.chkVlastna.Size = New System.Drawing.Size(118, 17)
        Me.chkVlastna.TabIndex = 44
        Me.chkVlastna.Text = "Preprava vlastnáá"
        Me.chkVlastna.UseVisualStyleBackColor = True
        '
        'chkMedzinarodna
        '
        Me.chkMedzinarodna.AutoSize = True
        Me.chkMedzinarodna.Location = New System.Drawing.Point(191, 267)
        Me.chkMedzinarodna.Name = "chkMedzinarodna"
        Me.chkMedzinarodna.Size = New System.Drawing.Size(105, 17)
        Me.chkMedzinarodna.TabIndex = 43
        Me.chkMedzinarodna.Text = "Medzinárodná"
        Me.chkMedzinarodna.UseVisualStyleBackColor = True
        '
        'chkVnutrostatna
        '
        Me.chkVnutrostatna.AutoSize = True
        Me.chkVnutrostatna.Location = New System.Drawing.Point(87, 267)
        Me.chkVnutrostatna.Name = "chkVnutrostatna"
        Me.chkVnutrostatna.Size = New System.Drawing.Size(98, 17)
        Me.chkVnutrostatna.TabIndex = 42
        Me.chkVnutrostatna.Text = "Vnutroštátna"
        Me.chkVnutrostatna.UseVisualStyleBackColor = True
        '
        'chkInaPreprava
        '
        Me.chkInaPreprava.AutoSize = True
        Me.chkInaPreprava.Location = New System.Drawing.Point(416, 244)
        Me.chkInaPreprava.Name = "chkInaPreprava"
        Me.chkInaPreprava.Size = New System.Drawing.Size(86, 17)
        Me.chkInaPreprava.TabIndex = 39
        Me.chkInaPreprava.Text = "Iná preprava"
        Me.chkInaPreprava.UseVisualStyleBackColor = True
        '
        'chkPrepravaTovaru
        '
        Me.chkPrepravaTovaru.AutoSize = True
        Me.chkPrepravaTovaru.Location = New System.Drawing.Point(297, 244)
        Me.chkPrepravaTovaru.Name = "chkPrepravaTovaru"
        Me.chkPrepravaTovaru.Size = New System.Drawing.Size(102, 17)
        Me.chkPrepravaTovaru.TabIndex = 38
        Me.chkPrepravaTovaru.Text = "Preprava tovaru"
        Me.chkPrepravaTovaru.UseVisualStyleBackColor = True
        '
        'chkPrepravaOsob
        '
        Me.chkPrepravaOsob.AutoSize = True
        Me.chkPrepravaOsob.Location = New System.Drawing.Point(191, 244)
        Me.chkPrepravaOsob.Name = "chkPrepravaOsob"
        Me.chkPrepravaOsob.Size = New System.Drawing.Size(95, 17)
        Me.chkPrepravaOsob.TabIndex = 37
        Me.chkPrepravaOsob.Text = "Preprava osob"
        Me.chkPrepravaOsob.UseVisualStyleBackColor = True
        '
        'txtHmotnost
        '
        Me.txtHmotnost.Location = New System.Drawing.Point(87, 241)
        Me.txtHmotnost.Name = "txtHmotnost"
        Me.txtHmotnost.Size = New System.Drawing.Size(94, 20)
        Me.txtHmotnost.TabIndex = 36
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(6, 244)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(78, 13)
        Me.Label21.TabIndex = 35
        Me.Label21.Text = "Hmotnosť (t):"
        '
        'txtOEVN
        '
        Me.txtOEVN.Location = New System.Drawing.Point(431, 215)
        Me.txtOEVN.Name = "txtOEVN"
        Me.txtOEVN.Size = New System.Drawing.Size(94, 20)
        Me.txtOEVN.TabIndex = 34
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(385, 218)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(29, 13)
        Me.Label18.TabIndex = 33
        Me.Label18.Text = "OEV:"
        '
        'cmbStatN
        '
        Me.cmbStatN.FormattingEnabled = True
        Me.cmbStatN.Items.AddRange(New Object() {"Albánsko", "Afrika", "Ázia", "Austrália", "Arubu Curacáo", "Antarktída", "Bahrajn", "Bangladéš", "Barbados", "Belgicko", "Bielorusko", "Bosna a Hercegovia", "Bulharsko", "Cyprus", "Česko", "Dánesko", "Emiráty", "Estónsko", "Faerské Ostrovy", "Fínsko", "Francúzsko", "Gruzínsko", "Gibraltár"})
        Me.cmbStatN.Location = New System.Drawing.Point(276, 215)
        Me.cmbStatN.Name = "cmbStatN"
        Me.cmbStatN.Size = New System.Drawing.Size(94, 21)
        Me.cmbStatN.TabIndex = 32
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(193, 218)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(77, 13)
        Me.Label19.TabIndex = 31
        Me.Label19.Text = "Stat. škpz. ŤV:"
        '
        'txtECVN
        '
        Me.txtECVN.Location = New System.Drawing.Point(87, 215)
        Me.txtECVN.Name = "txtECVN"
        Me.txtECVN.Size = New System.Drawing.Size(94, 20)
        Me.txtECVN.TabIndex = 30
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(6, 218)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(79, 13)
        Me.Label20.TabIndex = 29
        Me.Label20.Text = "Ev.čísl. prív. vozíka:"
        '
        'txtOEV
        '
        Me.txtOEV.Location = New System.Drawing.Point(431, 188)
        Me.txtOEV.Name = "txtOEV"
        Me.txtOEV.Size = New System.Drawing.Size(94, 20)
        Me.txtOEV.TabIndex = 28
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(385, 191)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(29, 13)
        Me.Label17.TabIndex = 27
        Me.Label17.Text = "OEV:"
        '
        'cmbStat
        '
        Me.cmbStat.FormattingEnabled = True
        Me.cmbStat.Items.AddRange(New Object() {"Albánsko", "Afrika", "Ázia", "Austrália", "Arubu Curacáo", "Antarktída", "Bahrajn", "Bangladéš", "Barbados", "Belgicko", "Bielorusko", "Bosna a Hercegovia", "Bulharsko", "Cyprus", "Česko", "Dánesko", "Emiráty", "Estónsko", "Faerské Ostrovy", "Fínsko", "Francúzsko", "Gruzínsko", "Gibraltár"})
        Me.cmbStat.Location = New System.Drawing.Point(276, 188)
        Me.cmbStat.Name = "cmbStat"
        Me.cmbStat.Size = New System.Drawing.Size(94, 21)
        Me.cmbStat.TabIndex = 26
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(193, 191)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(77, 13)
        Me.Label16.TabIndex = 25
        Me.Label16.Text = "Stat. škpz. ŤV:"
        '
        'txtECV
        '
        Me.txtECV.Location = New System.Drawing.Point(87, 188)
        Me.txtECV.Name = "txtECV"
        Me.txtECV.Size = New System.Drawing.Size(94, 20)
        Me.txtECV.TabIndex = 24
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(7, 191)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(28, 13)
        Me.Label15.TabIndex = 23
        Me.Label15.Text = "EČ.V:"
        '
        'txtICO
        '
        Me.txtICO.Location = New System.Drawing.Point(431, 150)
        Me.txtICO.Name = "txtICO"
        Me.txtICO.Size = New System.Drawing.Size(94, 20)
        Me.txtICO.TabIndex = 22
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(385, 153)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(25, 13)
        Me.Label14.TabIndex = 21
        Me.Label14.Text = "IČO:"
        '
        'txtAdresaDopravcu
        '
        Me.txtAdresaDopravcu.Location = New System.Drawing.Point(149, 150)
        Me.txtAdresaDopravcu.Multiline = True
        Me.txtAdresaDopravcu.Name = "txtAdresaDopravcu"
        Me.txtAdresaDopravcu.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtAdresaDopravcu.Size = New System.Drawing.Size(221, 32)
        Me.txtAdresaDopravcu.TabIndex = 20
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(6, 153)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(88, 13)
        Me.Label13.TabIndex = 19
        Me.Label13.Text = "Adresa dopravcu:"
        '
        'txtCVP
        '
        Me.txtCVP.Location = New System.Drawing.Point(431, 123)
        Me.txtCVP.Name = "txtCVP"
        Me.txtCVP.Size = New System.Drawing.Size(94, 20)
        Me.txtCVP.TabIndex = 18
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(385, 126)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(41, 13)
        Me.Label12.TabIndex = 17
        Me.Label12.Text = "Č.V.P:"
        '
        'txtCOP
        '
        Me.txtCOP.Location = New System.Drawing.Point(276, 123)
        Me.txtCOP.Name = "txtCOP"
        Me.txtCOP.Size = New System.Drawing.Size(94, 20)
        Me.txtCOP.TabIndex = 16
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(183, 126)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(87, 13)
        Me.Label11.TabIndex = 15
        Me.Label11.Text = "Č.Os.preukazu:"
        '
        'cmbPrislusnost
        '
        Me.cmbPrislusnost.FormattingEnabled = True
        Me.cmbPrislusnost.Items.AddRange(New Object() {"Albánsko", "Afrika", "Ázia", "Austrália", "Arubu Curacáo", "Antarktída", "Bahrajn", "Bangladéš", "Barbados", "Belgicko", "Bielorusko", "Bosna a Hercegovia", "Bulharsko", "Cyprus", "Česko", "Dánesko", "Emiráty", "Estónsko", "Faerské Ostrovy", "Fínsko", "Francúzsko", "Gruzínsko", "Gibraltár"})
        Me.cmbPrislusnost.Location = New System.Drawing.Point(87, 123)
        Me.cmbPrislusnost.Name = "cmbPrislusnost"
        Me.cmbPrislusnost.Size = New System.Drawing.Size(94, 21)
        Me.cmbPrislusnost.TabIndex = 14
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(6, 126)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(81, 13)
        Me.Label10.TabIndex = 13
        Me.Label10.Text = "Príslušnosť (ŠPZ):"
        '
        'txtAdresa
        '
        Me.txtAdresa.Location = New System.Drawing.Point(150, 97)
        Me.txtAdresa.Name = "txtAdresa"
        Me.txtAdresa.Size = New System.Drawing.Size(594, 20)
        Me.txtAdresa.TabIndex = 12
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(7, 100)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(116, 13)
        Me.Label9.TabIndex = 11
        Me.Label9.Text = "Adresa - stály pobyt:"
        '
        'txtNarodenie
        '
        Me.txtNarodenie.Location = New System.Drawing.Point(522, 69)
        Me.txtNarodenie.Name = "txtNarodenie"
        Me.txtNarodenie.Size = New System.Drawing.Size(222, 20)
        Me.txtNarodenie.TabIndex = 10
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(385, 73)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(130, 13)
        Me.Label8.TabIndex = 9
        Me.Label8.Text = "Dátum a miesto narodenia:"
        '
        'cmbMenoVodica
        '
        Me.cmbMenoVodica.FormattingEnabled = True
        Me.cmbMenoVodica.Location = New System.Drawing.Point(150, 70)
        Me.cmbMenoVodica.Name = "cmbMenoVodica"
        Me.cmbMenoVodica.Size = New System.Drawing.Size(218, 21)
        Me.cmbMenoVodica.TabIndex = 8
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(7, 73)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(128, 13)
        Me.Label7.TabIndex = 7
        Me.Label7.Text = "Meno, priezvisko vodiča:"
        '
        'txtMiestoKontroly
        '
        Me.txtMiestoKontroly.Location = New System.Drawing.Point(150, 43)
        Me.txtMiestoKontroly.Name = "txtMiestoKontroly"
        Me.txtMiestoKontroly.Size = New System.Drawing.Size(376, 20)
        Me.txtMiestoKontroly.TabIndex = 6
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(7, 46)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(136, 13)
        Me.Label6.TabIndex = 5
        Me.Label6.Text = "Miesto kontroly - adresa:"
        '
        'chkNIP
        '
        Me.chkNIP.AutoSize = True
        Me.chkNIP.Location = New System.Drawing.Point(393, 19)
        Me.chkNIP.Name = "chkNIP"
        Me.chkNIP.Size = New System.Drawing.Size(144, 17)
        Me.chkNIP.TabIndex = 4
        Me.chkNIP.Text = "Odstrániteľné nedostatky:"
        Me.chkNIP.UseVisualStyleBackColor = True
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(256, 20)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(39, 13)
        Me.Label5.TabIndex = 3
        Me.Label5.Text = "Dňa o:"
        '
        'dtpKontrolaCas
        '
        Me.dtpKontrolaCas.Format = System.Windows.Forms.DateTimePickerFormat.Time
        Me.dtpKontrolaCas.Location = New System.Drawing.Point(301, 16)
        Me.dtpKontrolaCas.Name = "dtpKontrolaCas"
        Me.dtpKontrolaCas.ShowUpDown = True
        Me.dtpKontrolaCas.Size = New System.Drawing.Size(86, 20)
        Me.dtpKontrolaCas.TabIndex = 2
        '
        'dtpKontrolaDatum
        '
        Me.dtpKontrolaDatum.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpKontrolaDatum.Location = New System.Drawing.Point(149, 16)
        Me.dtpKontrolaDatum.Name = "dtpKontrolaDatum"
        Me.dtpKontrolaDatum.Size = New System.Drawing.Size(101, 20)
        Me.dtpKontrolaDatum.TabIndex = 1
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(7, 20)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(117, 13)
        Me.Label4.TabIndex = 0
        Me.Label4.Text = "Deň mesiac a rok kont:"
        '
        'frmProtocolControllerSlovak
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(775, 685)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "frmProtocolControllerSlovak"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Protokol kontrolóra Slovensko"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        CType(Me.udCisloRok, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.udCisloID, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.udCisloPorC, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        CType(Me.udPokuta, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.udPocetKruzkov, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        CType(Me.udPorusenie12, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.udPorusenie11, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.udPorusenie10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.udPorusenie9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.udPorusenie8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.udPorusenie2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.udPorusenie1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.udPorusenie7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.udPorusenie6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.udPorusenie4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.udPorusenie5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.udPorusenie3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
End Class
