Imports System.Data.OleDb

Partial Public Class frmInfringementsTDCS
    Inherits System.Windows.Forms.Form

#Region " Codice generato da Progettazione Windows Form "
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart3()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmInfringementsTDCS))
        '
        'lstDriversEvaluation
        '
        Me.lstDriversEvaluation.MultiSelect = False
        Me.lstDriversEvaluation.Name = "lstDriversEvaluation"
        Me.lstDriversEvaluation.Size = New System.Drawing.Size(472, 92)
        Me.lstDriversEvaluation.SmallImageList = Me.ImageList1
        Me.lstDriversEvaluation.TabIndex = 0
        Me.lstDriversEvaluation.UseCompatibleStateImageBehavior = False
        Me.lstDriversEvaluation.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader47
        '
        Me.ColumnHeader47.Text = "Cognome e Nome"
        Me.ColumnHeader47.Width = 196
        '
        'ColumnHeader48
        '
        Me.ColumnHeader48.Text = "N° Patente"
        Me.ColumnHeader48.Width = 110
        '
        'colDriversNumberOfInfringements
        '
        Me.colDriversNumberOfInfringements.Text = "N° Infrazioni"
        Me.colDriversNumberOfInfringements.Width = 104
        '
        'MenuStrip1
        '
        Me.MenuStrip1.AutoSize = False
        Me.MenuStrip1.BackgroundImage = CType(resources.GetObject("MenuStrip1.BackgroundImage"), System.Drawing.Image)
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnRefresh, Me.btnSettings, Me.btnReportsDB, Me.btnLegislation, Me.btnCompanies, Me.btnProtocol, Me.btnProtocols, Me.cmbWizardType, Me.btnPrevious, Me.btnNext, Me.btnCreateReports})
        Me.MenuStrip1.LayoutStyle = System.Windows.Forms.ToolStripLayoutStyle.HorizontalStackWithOverflow
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(1066, 68)
        Me.MenuStrip1.TabIndex = 0
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'btnRefresh
        '
        Me.btnRefresh.Image = CType(resources.GetObject("btnRefresh.Image"), System.Drawing.Image)
        Me.btnRefresh.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnRefresh.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.btnRefresh.Name = "btnRefresh"
        Me.btnRefresh.Size = New System.Drawing.Size(113, 64)
        Me.btnRefresh.Text = "Aggiorna"
        Me.btnRefresh.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnRefresh.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'btnSettings
        '
        Me.btnSettings.Image = CType(resources.GetObject("btnSettings.Image"), System.Drawing.Image)
        Me.btnSettings.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnSettings.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.btnSettings.Name = "btnSettings"
        Me.btnSettings.Size = New System.Drawing.Size(77, 64)
        Me.btnSettings.Text = "Opzioni"
        Me.btnSettings.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnSettings.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'btnReportsDB
        '
        Me.btnReportsDB.Image = CType(resources.GetObject("btnReportsDB.Image"), System.Drawing.Image)
        Me.btnReportsDB.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnReportsDB.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.btnReportsDB.Name = "btnReportsDB"
        Me.btnReportsDB.Size = New System.Drawing.Size(105, 64)
        Me.btnReportsDB.Text = "Database"
        Me.btnReportsDB.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnReportsDB.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'btnLegislation
        '
        Me.btnLegislation.Image = CType(resources.GetObject("btnLegislation.Image"), System.Drawing.Image)
        Me.btnLegislation.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnLegislation.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.btnLegislation.Name = "btnLegislation"
        Me.btnLegislation.Size = New System.Drawing.Size(74, 64)
        Me.btnLegislation.Text = "Leggi"
        Me.btnLegislation.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnLegislation.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'btnCompanies
        '
        Me.btnCompanies.Image = CType(resources.GetObject("btnCompanies.Image"), System.Drawing.Image)
        Me.btnCompanies.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnCompanies.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.btnCompanies.Name = "btnCompanies"
        Me.btnCompanies.Size = New System.Drawing.Size(101, 64)
        Me.btnCompanies.Text = "Aziende"
        Me.btnCompanies.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnCompanies.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'btnProtocol
        '
        Me.btnProtocol.Image = CType(resources.GetObject("btnProtocol.Image"), System.Drawing.Image)
        Me.btnProtocol.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnProtocol.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.btnProtocol.Name = "btnProtocol"
        Me.btnProtocol.Size = New System.Drawing.Size(64, 64)
        Me.btnProtocol.Text = "Log"
        Me.btnProtocol.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnProtocol.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'btnProtocols
        '
        Me.btnProtocols.Image = CType(resources.GetObject("btnProtocols.Image"), System.Drawing.Image)
        Me.btnProtocols.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnProtocols.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.btnProtocols.Name = "btnProtocols"
        Me.btnProtocols.Size = New System.Drawing.Size(115, 64)
        Me.btnProtocols.Text = "Protocolli"
        Me.btnProtocols.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnProtocols.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'cmbWizardType
        '
        Me.cmbWizardType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbWizardType.Items.AddRange(New Object() {"Quick Wizard", "Full Wizard"})
        Me.cmbWizardType.Name = "cmbWizardType"
        Me.cmbWizardType.Size = New System.Drawing.Size(150, 64)
        '
        'btnPrevious
        '
        Me.btnPrevious.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.btnPrevious.Name = "btnPrevious"
        Me.btnPrevious.Size = New System.Drawing.Size(73, 64)
        Me.btnPrevious.Text = "<<"
        Me.btnPrevious.Visible = False
        '
        'btnNext
        '
        Me.btnNext.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.btnNext.Name = "btnNext"
        Me.btnNext.Size = New System.Drawing.Size(77, 64)
        Me.btnNext.Text = ">>"
        '
        'btnCreateReports
        '
        Me.btnCreateReports.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.btnCreateReports.Name = "btnCreateReports"
        Me.btnCreateReports.Size = New System.Drawing.Size(150, 64)
        Me.btnCreateReports.Text = "Crea report!"
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusLabel1, Me.ToolStripProgressBar1})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 651)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(1066, 22)
        Me.StatusStrip1.TabIndex = 11
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'ToolStripStatusLabel1
        '
        Me.ToolStripStatusLabel1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.ToolStripStatusLabel1.Name = "ToolStripStatusLabel1"
        Me.ToolStripStatusLabel1.Size = New System.Drawing.Size(111, 17)
        Me.ToolStripStatusLabel1.Text = "ToolStripStatusLabel1"
        Me.ToolStripStatusLabel1.Visible = False
        '
        'ToolStripProgressBar1
        '
        Me.ToolStripProgressBar1.AutoSize = False
        Me.ToolStripProgressBar1.Name = "ToolStripProgressBar1"
        Me.ToolStripProgressBar1.Size = New System.Drawing.Size(500, 16)
        Me.ToolStripProgressBar1.Visible = False
        '
        'tmrStatus
        '
        Me.tmrStatus.Enabled = True
        Me.tmrStatus.Interval = 2000
        '
        'dsEvaluatedBy
        '
        Me.dsEvaluatedBy.DataSetName = "dsEvaluatedBy"
        Me.dsEvaluatedBy.Tables.AddRange(New System.Data.DataTable() {Me.EvaluatedBy})
        '
        'EvaluatedBy
        '
        Me.EvaluatedBy.Columns.AddRange(New System.Data.DataColumn() {Me.DataColumn1})
        Me.EvaluatedBy.TableName = "EvaluatedBy"
        '
        'DataColumn1
        '
        Me.DataColumn1.ColumnName = "EvaluatedBy"
        '
        'ToolTip1
        '
        Me.ToolTip1.AutoPopDelay = 30000
        Me.ToolTip1.InitialDelay = 2000
        Me.ToolTip1.IsBalloon = True
        Me.ToolTip1.ReshowDelay = 100
        Me.ToolTip1.ShowAlways = True
        Me.ToolTip1.ToolTipIcon = System.Windows.Forms.ToolTipIcon.Info
        Me.ToolTip1.ToolTipTitle = "Informazioni"
        '
        'lblVersion
        '
        Me.lblVersion.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblVersion.BackColor = System.Drawing.Color.Transparent
        Me.lblVersion.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblVersion.Location = New System.Drawing.Point(867, 72)
        Me.lblVersion.Name = "lblVersion"
        Me.lblVersion.Size = New System.Drawing.Size(190, 15)
        Me.lblVersion.TabIndex = 12
        Me.lblVersion.Text = "Versione 1.3.15.0"
        Me.lblVersion.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ToolTip1.SetToolTip(Me.lblVersion, "Versione del programma")
        '
        'chkShowHelp
        '
        Me.chkShowHelp.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.chkShowHelp.AutoSize = True
        Me.chkShowHelp.Location = New System.Drawing.Point(639, 71)
        Me.chkShowHelp.Name = "chkShowHelp"
        Me.chkShowHelp.Size = New System.Drawing.Size(181, 17)
        Me.chkShowHelp.TabIndex = 13
        Me.chkShowHelp.Text = "Visualizza testi esplicativi"
        Me.ToolTip1.SetToolTip(Me.chkShowHelp, "Permette di visualizzare suggerimenti dettagliati sull'inserimento dei parametri " &
        "determinanti delle infrazioni e sull'utilizzo del software")
        Me.chkShowHelp.UseVisualStyleBackColor = True
        '
        'ChartGraph1
        '
        Me.ChartGraph1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ChartGraph1.BackColor = System.Drawing.Color.White
        Me.ChartGraph1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ChartGraph1.DisplayInfringementDailyDriving = False
        Me.ChartGraph1.DisplayInfringementDailyRest = False
        Me.ChartGraph1.DisplayInfringementSecurityBreak = False
        Me.ChartGraph1.ForeColor = System.Drawing.Color.Black
        Me.ChartGraph1.Location = New System.Drawing.Point(496, 129)
        Me.ChartGraph1.Margin = New System.Windows.Forms.Padding(4)
        Me.ChartGraph1.MaximumSize = New System.Drawing.Size(382, 380)
        Me.ChartGraph1.MinimumSize = New System.Drawing.Size(382, 380)
        Me.ChartGraph1.Name = "ChartGraph1"
        Me.ChartGraph1.Size = New System.Drawing.Size(382, 380)
        Me.ChartGraph1.TabIndex = 23
        Me.ToolTip1.SetToolTip(Me.ChartGraph1, "Grafico a barre")
        '
        'ShiftGraph1
        '
        Me.ShiftGraph1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ShiftGraph1.BackColor = System.Drawing.Color.White
        Me.ShiftGraph1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ShiftGraph1.Caption = Nothing
        Me.ShiftGraph1.DisplayBlockOfMinutes = 120
        Me.ShiftGraph1.DisplayInfringementDailyDriving = False
        Me.ShiftGraph1.DisplayInfringementDailyRest = False
        Me.ShiftGraph1.DisplayInfringementSecurityBreak = False
        Me.ShiftGraph1.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.ShiftGraph1.Location = New System.Drawing.Point(496, 6)
        Me.ShiftGraph1.Name = "ShiftGraph1"
        Me.ShiftGraph1.Size = New System.Drawing.Size(495, 117)
        Me.ShiftGraph1.TabIndex = 22
        Me.ToolTip1.SetToolTip(Me.ShiftGraph1, "Grafico dei turni")
        '
        'frmInfringementsTDCS
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(1066, 673)
        Me.Controls.Add(Me.chkShowHelp)
        Me.Controls.Add(Me.lblVersion)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.tabWizard)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MinimumSize = New System.Drawing.Size(1022, 700)
        Me.Name = "frmInfringementsTDCS"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "SolmeRix Infrazioni 1.3"
        Me.tabWizard.ResumeLayout(False)
        Me.tabQuickEvaluation.ResumeLayout(False)
        Me.tabQuickEvaluation.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        CType(Me.udImmediateSpeedQuick, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.udImmediateSpeedTimeQuick, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MenuStrip8.ResumeLayout(False)
        Me.MenuStrip8.PerformLayout()
        CType(Me.PictureBox10, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabReports.ResumeLayout(False)
        Me.tabReports.PerformLayout()
        Me.gpbDetailSpeed.ResumeLayout(False)
        Me.gpbDetailSpeed.PerformLayout()
        Me.gpbSpeed.ResumeLayout(False)
        Me.gpbSpeed.PerformLayout()
        CType(Me.udMinimumOverspeed, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.udImmediateSpeed, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.udImmediateSpeedTime, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox9, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MenuStrip2.ResumeLayout(False)
        Me.MenuStrip2.PerformLayout()
        Me.tabSites.ResumeLayout(False)
        Me.tabSites.PerformLayout()
        CType(Me.PictureBox11, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MenuStrip3.ResumeLayout(False)
        Me.MenuStrip3.PerformLayout()
        Me.tabDrivers.ResumeLayout(False)
        Me.tabDrivers.PerformLayout()
        Me.gpbPeriod.ResumeLayout(False)
        Me.gpbPeriod.PerformLayout()
        CType(Me.udPeriodYear, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.udPeriodMonth, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.udPeriodLastDays, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox14, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MenuStrip4.ResumeLayout(False)
        Me.MenuStrip4.PerformLayout()
        Me.tabVehicles.ResumeLayout(False)
        Me.tabVehicles.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        CType(Me.udPeriodYearVehicles, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.udPeriodMonthVehicles, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.udPeriodLastDaysVehicles, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox15, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MenuStrip5.ResumeLayout(False)
        Me.MenuStrip5.PerformLayout()
        Me.tabInfringements.ResumeLayout(False)
        Me.tabInfringements.PerformLayout()
        CType(Me.PictureBox13, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MenuStrip6.ResumeLayout(False)
        Me.MenuStrip6.PerformLayout()
        Me.tabEvents.ResumeLayout(False)
        CType(Me.PictureBox12, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MenuStrip7.ResumeLayout(False)
        Me.MenuStrip7.PerformLayout()
        Me.tabEvaluation.ResumeLayout(False)
        Me.tabEvaluation.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.udChart, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gpbShifts.ResumeLayout(False)
        Me.tabActivitiesShifts.ResumeLayout(False)
        Me.tabShifts.ResumeLayout(False)
        Me.tabShifts.PerformLayout()
        CType(Me.udShift, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabShiftsTotal.ResumeLayout(False)
        Me.tabActivities.ResumeLayout(False)
        Me.tabKmCheck.ResumeLayout(False)
        Me.tabFreeDays.ResumeLayout(False)
        Me.tabSpeedChart.ResumeLayout(False)
        Me.tabSpeedChart.PerformLayout()
        CType(Me.udChartSpeedSize, System.ComponentModel.ISupportInitialize).EndInit()
        Me.panelChartSpeed.ResumeLayout(False)
        Me.gpbHighlightInfringements.ResumeLayout(False)
        Me.gpbHighlightInfringements.PerformLayout()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gpbDrivers.ResumeLayout(False)
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        CType(Me.dsEvaluatedBy, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.EvaluatedBy, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
#End Region

End Class
