<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmProtocolControllerSlovakDB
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmProtocolControllerSlovakDB))
        Me.dgProtokoly = New System.Windows.Forms.DataGridView
        Me.btnOtvorit = New System.Windows.Forms.Button
        Me.btnExportovat = New System.Windows.Forms.Button
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.dtpDo = New System.Windows.Forms.DateTimePicker
        Me.dtpOd = New System.Windows.Forms.DateTimePicker
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.chkZvoleneObdobie = New System.Windows.Forms.CheckBox
        Me.udMesiac = New System.Windows.Forms.NumericUpDown
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.udRok = New System.Windows.Forms.NumericUpDown
        Me.chkRokMesiac = New System.Windows.Forms.CheckBox
        Me.btnArchivovat = New System.Windows.Forms.Button
        Me.btnNacitatZArchivu = New System.Windows.Forms.Button
        Me.Label5 = New System.Windows.Forms.Label
        Me.txtOznaceniePC = New System.Windows.Forms.TextBox
        Me.txtOznaceniePracoviska = New System.Windows.Forms.TextBox
        Me.Label6 = New System.Windows.Forms.Label
        CType(Me.dgProtokoly, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        CType(Me.udMesiac, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.udRok, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'dgProtokoly
        '
        Me.dgProtokoly.AllowUserToAddRows = False
        Me.dgProtokoly.AllowUserToDeleteRows = False
        Me.dgProtokoly.AllowUserToOrderColumns = True
        Me.dgProtokoly.AllowUserToResizeRows = False
        Me.dgProtokoly.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.dgProtokoly.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.AllCells
        Me.dgProtokoly.BackgroundColor = System.Drawing.Color.White
        Me.dgProtokoly.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgProtokoly.Location = New System.Drawing.Point(0, 0)
        Me.dgProtokoly.MultiSelect = False
        Me.dgProtokoly.Name = "dgProtokoly"
        Me.dgProtokoly.ReadOnly = True
        Me.dgProtokoly.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgProtokoly.Size = New System.Drawing.Size(616, 430)
        Me.dgProtokoly.TabIndex = 3
        '
        'btnOtvorit
        '
        Me.btnOtvorit.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnOtvorit.Location = New System.Drawing.Point(503, 529)
        Me.btnOtvorit.Name = "btnOtvorit"
        Me.btnOtvorit.Size = New System.Drawing.Size(99, 23)
        Me.btnOtvorit.TabIndex = 4
        Me.btnOtvorit.Text = "Otvorit"
        Me.btnOtvorit.UseVisualStyleBackColor = True
        '
        'btnExportovat
        '
        Me.btnExportovat.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnExportovat.Location = New System.Drawing.Point(398, 529)
        Me.btnExportovat.Name = "btnExportovat"
        Me.btnExportovat.Size = New System.Drawing.Size(99, 23)
        Me.btnExportovat.TabIndex = 5
        Me.btnExportovat.Text = "Exportovat"
        Me.btnExportovat.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.dtpDo)
        Me.GroupBox1.Controls.Add(Me.dtpOd)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.chkZvoleneObdobie)
        Me.GroupBox1.Controls.Add(Me.udMesiac)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.udRok)
        Me.GroupBox1.Controls.Add(Me.chkRokMesiac)
        Me.GroupBox1.Location = New System.Drawing.Point(13, 457)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(246, 95)
        Me.GroupBox1.TabIndex = 6
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Zobrazit protokoly za:"
        '
        'dtpDo
        '
        Me.dtpDo.Enabled = False
        Me.dtpDo.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.dtpDo.Location = New System.Drawing.Point(145, 68)
        Me.dtpDo.Name = "dtpDo"
        Me.dtpDo.Size = New System.Drawing.Size(92, 20)
        Me.dtpDo.TabIndex = 9
        '
        'dtpOd
        '
        Me.dtpOd.Enabled = False
        Me.dtpOd.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.dtpOd.Location = New System.Drawing.Point(145, 42)
        Me.dtpOd.Name = "dtpOd"
        Me.dtpOd.Size = New System.Drawing.Size(92, 20)
        Me.dtpOd.TabIndex = 8
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(118, 72)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(21, 13)
        Me.Label4.TabIndex = 7
        Me.Label4.Text = "do"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(118, 46)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(21, 13)
        Me.Label3.TabIndex = 6
        Me.Label3.Text = "od"
        '
        'chkZvoleneObdobie
        '
        Me.chkZvoleneObdobie.AutoSize = True
        Me.chkZvoleneObdobie.Location = New System.Drawing.Point(121, 20)
        Me.chkZvoleneObdobie.Name = "chkZvoleneObdobie"
        Me.chkZvoleneObdobie.Size = New System.Drawing.Size(106, 17)
        Me.chkZvoleneObdobie.TabIndex = 5
        Me.chkZvoleneObdobie.Text = "Zvolené obdobie"
        Me.chkZvoleneObdobie.UseVisualStyleBackColor = True
        '
        'udMesiac
        '
        Me.udMesiac.Enabled = False
        Me.udMesiac.Location = New System.Drawing.Point(53, 70)
        Me.udMesiac.Maximum = New Decimal(New Integer() {12, 0, 0, 0})
        Me.udMesiac.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.udMesiac.Name = "udMesiac"
        Me.udMesiac.Size = New System.Drawing.Size(45, 20)
        Me.udMesiac.TabIndex = 4
        Me.udMesiac.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(6, 72)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(41, 13)
        Me.Label2.TabIndex = 3
        Me.Label2.Text = "Mesiac"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(6, 46)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(27, 13)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "Rok"
        '
        'udRok
        '
        Me.udRok.Enabled = False
        Me.udRok.Location = New System.Drawing.Point(44, 44)
        Me.udRok.Maximum = New Decimal(New Integer() {3000, 0, 0, 0})
        Me.udRok.Minimum = New Decimal(New Integer() {1900, 0, 0, 0})
        Me.udRok.Name = "udRok"
        Me.udRok.Size = New System.Drawing.Size(54, 20)
        Me.udRok.TabIndex = 1
        Me.udRok.Value = New Decimal(New Integer() {1900, 0, 0, 0})
        '
        'chkRokMesiac
        '
        Me.chkRokMesiac.AutoSize = True
        Me.chkRokMesiac.Location = New System.Drawing.Point(7, 20)
        Me.chkRokMesiac.Name = "chkRokMesiac"
        Me.chkRokMesiac.Size = New System.Drawing.Size(85, 17)
        Me.chkRokMesiac.TabIndex = 0
        Me.chkRokMesiac.Text = "Rok a mesiac"
        Me.chkRokMesiac.UseVisualStyleBackColor = True
        '
        'btnArchivovat
        '
        Me.btnArchivovat.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnArchivovat.Location = New System.Drawing.Point(398, 494)
        Me.btnArchivovat.Name = "btnArchivovat"
        Me.btnArchivovat.Size = New System.Drawing.Size(99, 23)
        Me.btnArchivovat.TabIndex = 7
        Me.btnArchivovat.Text = "Archivovat"
        Me.btnArchivovat.UseVisualStyleBackColor = True
        '
        'btnNacitatZArchivu
        '
        Me.btnNacitatZArchivu.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnNacitatZArchivu.Location = New System.Drawing.Point(503, 488)
        Me.btnNacitatZArchivu.Name = "btnNacitatZArchivu"
        Me.btnNacitatZArchivu.Size = New System.Drawing.Size(99, 35)
        Me.btnNacitatZArchivu.TabIndex = 8
        Me.btnNacitatZArchivu.Text = "Načítať z archívu"
        Me.btnNacitatZArchivu.UseVisualStyleBackColor = True
        '
        'Label5
        '
        Me.Label5.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(398, 465)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(58, 13)
        Me.Label5.TabIndex = 9
        Me.Label5.Text = "Označenie PC"
        '
        'txtOznaceniePC
        '
        Me.txtOznaceniePC.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtOznaceniePC.Location = New System.Drawing.Point(503, 462)
        Me.txtOznaceniePC.Name = "txtOznaceniePC"
        Me.txtOznaceniePC.Size = New System.Drawing.Size(99, 20)
        Me.txtOznaceniePC.TabIndex = 10
        '
        'txtOznaceniePracoviska
        '
        Me.txtOznaceniePracoviska.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtOznaceniePracoviska.Location = New System.Drawing.Point(503, 436)
        Me.txtOznaceniePracoviska.Name = "txtOznaceniePracoviska"
        Me.txtOznaceniePracoviska.Size = New System.Drawing.Size(99, 20)
        Me.txtOznaceniePracoviska.TabIndex = 12
        '
        'Label6
        '
        Me.Label6.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(398, 439)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(96, 13)
        Me.Label6.TabIndex = 11
        Me.Label6.Text = "Označenie pracoviska"
        '
        'frmProtocolControllerSlovakDB
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(614, 564)
        Me.Controls.Add(Me.txtOznaceniePracoviska)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.txtOznaceniePC)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.btnNacitatZArchivu)
        Me.Controls.Add(Me.btnArchivovat)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.btnExportovat)
        Me.Controls.Add(Me.btnOtvorit)
        Me.Controls.Add(Me.dgProtokoly)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MinimumSize = New System.Drawing.Size(491, 307)
        Me.Name = "frmProtocolControllerSlovakDB"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Infringement Slovakia - protokoly"
        CType(Me.dgProtokoly, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.udMesiac, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.udRok, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents dgProtokoly As System.Windows.Forms.DataGridView
    Friend WithEvents btnOtvorit As System.Windows.Forms.Button
    Friend WithEvents btnExportovat As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents chkZvoleneObdobie As System.Windows.Forms.CheckBox
    Friend WithEvents udMesiac As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents udRok As System.Windows.Forms.NumericUpDown
    Friend WithEvents chkRokMesiac As System.Windows.Forms.CheckBox
    Friend WithEvents dtpDo As System.Windows.Forms.DateTimePicker
    Friend WithEvents dtpOd As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents btnArchivovat As System.Windows.Forms.Button
    Friend WithEvents btnNacitatZArchivu As System.Windows.Forms.Button
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtOznaceniePC As System.Windows.Forms.TextBox
    Friend WithEvents txtOznaceniePracoviska As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
End Class
