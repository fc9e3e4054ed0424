<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAttestationOfActivities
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmAttestationOfActivities))
        Me.gpbDrivers = New System.Windows.Forms.GroupBox
        Me.lstDrivers = New System.Windows.Forms.ListView
        Me.colDriversName = New System.Windows.Forms.ColumnHeader
        Me.colDriversSite = New System.Windows.Forms.ColumnHeader
        Me.colDriversNumberOfPeriods = New System.Windows.Forms.ColumnHeader
        Me.gpbPeriods = New System.Windows.Forms.GroupBox
        Me.btnDelete = New System.Windows.Forms.Button
        Me.btnAdd = New System.Windows.Forms.Button
        Me.lstPeriods = New System.Windows.Forms.ListView
        Me.ColumnHeader1 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader2 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader3 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader4 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader5 = New System.Windows.Forms.ColumnHeader
        Me.gpbCommon = New System.Windows.Forms.GroupBox
        Me.cmbEvaluatedBy = New System.Windows.Forms.ComboBox
        Me.dtpCreatorDate = New System.Windows.Forms.DateTimePicker
        Me.Label14 = New System.Windows.Forms.Label
        Me.txtCreatorPlace = New System.Windows.Forms.TextBox
        Me.Label13 = New System.Windows.Forms.Label
        Me.txtCreatorPosition = New System.Windows.Forms.TextBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.txtEmail = New System.Windows.Forms.TextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.txtFax = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.txtPhone = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.txtAddress = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.txtCompanyName = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.gpbPeriod = New System.Windows.Forms.GroupBox
        Me.optAvailable = New System.Windows.Forms.RadioButton
        Me.optOtherActivity = New System.Windows.Forms.RadioButton
        Me.optRest = New System.Windows.Forms.RadioButton
        Me.btnSave = New System.Windows.Forms.Button
        Me.optExemptedFromScope = New System.Windows.Forms.RadioButton
        Me.optAnnual = New System.Windows.Forms.RadioButton
        Me.optSick = New System.Windows.Forms.RadioButton
        Me.Label12 = New System.Windows.Forms.Label
        Me.dtpTimeTo = New System.Windows.Forms.DateTimePicker
        Me.dtpDateTo = New System.Windows.Forms.DateTimePicker
        Me.Label10 = New System.Windows.Forms.Label
        Me.dtpTimeFrom = New System.Windows.Forms.DateTimePicker
        Me.dtpDateFrom = New System.Windows.Forms.DateTimePicker
        Me.Label9 = New System.Windows.Forms.Label
        Me.gpbDriver = New System.Windows.Forms.GroupBox
        Me.dtpInCompanyFrom = New System.Windows.Forms.DateTimePicker
        Me.Label17 = New System.Windows.Forms.Label
        Me.dtpDate = New System.Windows.Forms.DateTimePicker
        Me.Label15 = New System.Windows.Forms.Label
        Me.txtPlace = New System.Windows.Forms.TextBox
        Me.Label16 = New System.Windows.Forms.Label
        Me.dtpDateOfBirth = New System.Windows.Forms.DateTimePicker
        Me.Label11 = New System.Windows.Forms.Label
        Me.txtDrivingLicence = New System.Windows.Forms.TextBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.btnContinue = New System.Windows.Forms.Button
        Me.dsEvaluatedBy = New System.Data.DataSet
        Me.EvaluatedBy = New System.Data.DataTable
        Me.DataColumn1 = New System.Data.DataColumn
        Me.gpbDrivers.SuspendLayout()
        Me.gpbPeriods.SuspendLayout()
        Me.gpbCommon.SuspendLayout()
        Me.gpbPeriod.SuspendLayout()
        Me.gpbDriver.SuspendLayout()
        CType(Me.dsEvaluatedBy, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.EvaluatedBy, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'gpbDrivers
        '
        Me.gpbDrivers.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gpbDrivers.Controls.Add(Me.lstDrivers)
        Me.gpbDrivers.Location = New System.Drawing.Point(12, 12)
        Me.gpbDrivers.Name = "gpbDrivers"
        Me.gpbDrivers.Size = New System.Drawing.Size(513, 124)
        Me.gpbDrivers.TabIndex = 6
        Me.gpbDrivers.TabStop = False
        Me.gpbDrivers.Text = "Drivers"
        '
        'lstDrivers
        '
        Me.lstDrivers.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lstDrivers.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.colDriversName, Me.colDriversSite, Me.colDriversNumberOfPeriods})
        Me.lstDrivers.FullRowSelect = True
        Me.lstDrivers.GridLines = True
        Me.lstDrivers.HideSelection = False
        Me.lstDrivers.Location = New System.Drawing.Point(6, 19)
        Me.lstDrivers.MultiSelect = False
        Me.lstDrivers.Name = "lstDrivers"
        Me.lstDrivers.Size = New System.Drawing.Size(501, 98)
        Me.lstDrivers.TabIndex = 0
        Me.lstDrivers.UseCompatibleStateImageBehavior = False
        Me.lstDrivers.View = System.Windows.Forms.View.Details
        '
        'colDriversName
        '
        Me.colDriversName.Text = "Name"
        Me.colDriversName.Width = 196
        '
        'colDriversSite
        '
        Me.colDriversSite.Text = "Site"
        Me.colDriversSite.Width = 110
        '
        'colDriversNumberOfPeriods
        '
        Me.colDriversNumberOfPeriods.Text = "Number of periods"
        Me.colDriversNumberOfPeriods.Width = 104
        '
        'gpbPeriods
        '
        Me.gpbPeriods.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gpbPeriods.Controls.Add(Me.btnDelete)
        Me.gpbPeriods.Controls.Add(Me.btnAdd)
        Me.gpbPeriods.Controls.Add(Me.lstPeriods)
        Me.gpbPeriods.Enabled = False
        Me.gpbPeriods.Location = New System.Drawing.Point(12, 142)
        Me.gpbPeriods.Name = "gpbPeriods"
        Me.gpbPeriods.Size = New System.Drawing.Size(513, 177)
        Me.gpbPeriods.TabIndex = 7
        Me.gpbPeriods.TabStop = False
        Me.gpbPeriods.Text = "Free periods"
        '
        'btnDelete
        '
        Me.btnDelete.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnDelete.Enabled = False
        Me.btnDelete.Location = New System.Drawing.Point(87, 148)
        Me.btnDelete.Name = "btnDelete"
        Me.btnDelete.Size = New System.Drawing.Size(75, 23)
        Me.btnDelete.TabIndex = 2
        Me.btnDelete.Text = "Delete"
        Me.ToolTip1.SetToolTip(Me.btnDelete, "Delete the highlighted item from the list above")
        Me.btnDelete.UseVisualStyleBackColor = True
        '
        'btnAdd
        '
        Me.btnAdd.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnAdd.Location = New System.Drawing.Point(6, 148)
        Me.btnAdd.Name = "btnAdd"
        Me.btnAdd.Size = New System.Drawing.Size(75, 23)
        Me.btnAdd.TabIndex = 1
        Me.btnAdd.Text = "Add"
        Me.ToolTip1.SetToolTip(Me.btnAdd, "Add a new period")
        Me.btnAdd.UseVisualStyleBackColor = True
        '
        'lstPeriods
        '
        Me.lstPeriods.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lstPeriods.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1, Me.ColumnHeader2, Me.ColumnHeader3, Me.ColumnHeader4, Me.ColumnHeader5})
        Me.lstPeriods.FullRowSelect = True
        Me.lstPeriods.GridLines = True
        Me.lstPeriods.HideSelection = False
        Me.lstPeriods.Location = New System.Drawing.Point(6, 19)
        Me.lstPeriods.MultiSelect = False
        Me.lstPeriods.Name = "lstPeriods"
        Me.lstPeriods.Size = New System.Drawing.Size(501, 123)
        Me.lstPeriods.TabIndex = 0
        Me.ToolTip1.SetToolTip(Me.lstPeriods, "Click on a period to edit it")
        Me.lstPeriods.UseCompatibleStateImageBehavior = False
        Me.lstPeriods.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Text = "From"
        Me.ColumnHeader1.Width = 110
        '
        'ColumnHeader2
        '
        Me.ColumnHeader2.Text = "To"
        Me.ColumnHeader2.Width = 110
        '
        'ColumnHeader3
        '
        Me.ColumnHeader3.Text = "Reason"
        Me.ColumnHeader3.Width = 110
        '
        'ColumnHeader4
        '
        Me.ColumnHeader4.Text = "Type"
        Me.ColumnHeader4.Width = 80
        '
        'ColumnHeader5
        '
        Me.ColumnHeader5.Text = "Warnings"
        '
        'gpbCommon
        '
        Me.gpbCommon.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gpbCommon.Controls.Add(Me.cmbEvaluatedBy)
        Me.gpbCommon.Controls.Add(Me.dtpCreatorDate)
        Me.gpbCommon.Controls.Add(Me.Label14)
        Me.gpbCommon.Controls.Add(Me.txtCreatorPlace)
        Me.gpbCommon.Controls.Add(Me.Label13)
        Me.gpbCommon.Controls.Add(Me.txtCreatorPosition)
        Me.gpbCommon.Controls.Add(Me.Label7)
        Me.gpbCommon.Controls.Add(Me.Label6)
        Me.gpbCommon.Controls.Add(Me.txtEmail)
        Me.gpbCommon.Controls.Add(Me.Label5)
        Me.gpbCommon.Controls.Add(Me.txtFax)
        Me.gpbCommon.Controls.Add(Me.Label4)
        Me.gpbCommon.Controls.Add(Me.txtPhone)
        Me.gpbCommon.Controls.Add(Me.Label3)
        Me.gpbCommon.Controls.Add(Me.txtAddress)
        Me.gpbCommon.Controls.Add(Me.Label2)
        Me.gpbCommon.Controls.Add(Me.txtCompanyName)
        Me.gpbCommon.Controls.Add(Me.Label1)
        Me.gpbCommon.Location = New System.Drawing.Point(12, 325)
        Me.gpbCommon.Name = "gpbCommon"
        Me.gpbCommon.Size = New System.Drawing.Size(513, 148)
        Me.gpbCommon.TabIndex = 8
        Me.gpbCommon.TabStop = False
        Me.gpbCommon.Text = "Common"
        Me.ToolTip1.SetToolTip(Me.gpbCommon, "In this area you specify the data that is common for all drivers and periods")
        '
        'cmbEvaluatedBy
        '
        Me.cmbEvaluatedBy.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cmbEvaluatedBy.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbEvaluatedBy.FormattingEnabled = True
        Me.cmbEvaluatedBy.Location = New System.Drawing.Point(106, 95)
        Me.cmbEvaluatedBy.Name = "cmbEvaluatedBy"
        Me.cmbEvaluatedBy.Size = New System.Drawing.Size(141, 21)
        Me.cmbEvaluatedBy.Sorted = True
        Me.cmbEvaluatedBy.TabIndex = 18
        Me.ToolTip1.SetToolTip(Me.cmbEvaluatedBy, "Evaluated By")
        '
        'dtpCreatorDate
        '
        Me.dtpCreatorDate.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpCreatorDate.Location = New System.Drawing.Point(388, 121)
        Me.dtpCreatorDate.Name = "dtpCreatorDate"
        Me.dtpCreatorDate.Size = New System.Drawing.Size(102, 20)
        Me.dtpCreatorDate.TabIndex = 17
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(253, 125)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(38, 13)
        Me.Label14.TabIndex = 16
        Me.Label14.Text = "Date :"
        '
        'txtCreatorPlace
        '
        Me.txtCreatorPlace.Location = New System.Drawing.Point(106, 121)
        Me.txtCreatorPlace.Name = "txtCreatorPlace"
        Me.txtCreatorPlace.Size = New System.Drawing.Size(141, 20)
        Me.txtCreatorPlace.TabIndex = 15
        '
        'Label13
        '
        Me.Label13.Location = New System.Drawing.Point(6, 119)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(94, 26)
        Me.Label13.TabIndex = 14
        Me.Label13.Text = "Place :"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtCreatorPosition
        '
        Me.txtCreatorPosition.Location = New System.Drawing.Point(388, 95)
        Me.txtCreatorPosition.Name = "txtCreatorPosition"
        Me.txtCreatorPosition.Size = New System.Drawing.Size(119, 20)
        Me.txtCreatorPosition.TabIndex = 13
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(253, 88)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(107, 27)
        Me.Label7.TabIndex = 12
        Me.Label7.Text = "Position :"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(6, 98)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(55, 13)
        Me.Label6.TabIndex = 10
        Me.Label6.Text = "Created by :"
        '
        'txtEmail
        '
        Me.txtEmail.Location = New System.Drawing.Point(106, 69)
        Me.txtEmail.Name = "txtEmail"
        Me.txtEmail.Size = New System.Drawing.Size(141, 20)
        Me.txtEmail.TabIndex = 9
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(6, 72)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(35, 13)
        Me.Label5.TabIndex = 8
        Me.Label5.Text = "Email :"
        '
        'txtFax
        '
        Me.txtFax.Location = New System.Drawing.Point(388, 43)
        Me.txtFax.Name = "txtFax"
        Me.txtFax.Size = New System.Drawing.Size(119, 20)
        Me.txtFax.TabIndex = 7
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(253, 46)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(24, 13)
        Me.Label4.TabIndex = 6
        Me.Label4.Text = "Fax :"
        '
        'txtPhone
        '
        Me.txtPhone.Location = New System.Drawing.Point(106, 43)
        Me.txtPhone.Name = "txtPhone"
        Me.txtPhone.Size = New System.Drawing.Size(141, 20)
        Me.txtPhone.TabIndex = 5
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(6, 46)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(43, 13)
        Me.Label3.TabIndex = 4
        Me.Label3.Text = "Phone :"
        '
        'txtAddress
        '
        Me.txtAddress.Location = New System.Drawing.Point(388, 17)
        Me.txtAddress.Name = "txtAddress"
        Me.txtAddress.Size = New System.Drawing.Size(119, 20)
        Me.txtAddress.TabIndex = 3
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(253, 20)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(115, 13)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "Address and location :"
        '
        'txtCompanyName
        '
        Me.txtCompanyName.Location = New System.Drawing.Point(106, 17)
        Me.txtCompanyName.Name = "txtCompanyName"
        Me.txtCompanyName.Size = New System.Drawing.Size(141, 20)
        Me.txtCompanyName.TabIndex = 1
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(6, 20)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(79, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Company name"
        '
        'ToolTip1
        '
        Me.ToolTip1.AutoPopDelay = 30000
        Me.ToolTip1.InitialDelay = 2000
        Me.ToolTip1.IsBalloon = True
        Me.ToolTip1.ReshowDelay = 100
        Me.ToolTip1.ShowAlways = True
        Me.ToolTip1.ToolTipIcon = System.Windows.Forms.ToolTipIcon.Info
        Me.ToolTip1.ToolTipTitle = "Tip"
        '
        'gpbPeriod
        '
        Me.gpbPeriod.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gpbPeriod.Controls.Add(Me.optAvailable)
        Me.gpbPeriod.Controls.Add(Me.optOtherActivity)
        Me.gpbPeriod.Controls.Add(Me.optRest)
        Me.gpbPeriod.Controls.Add(Me.btnSave)
        Me.gpbPeriod.Controls.Add(Me.optExemptedFromScope)
        Me.gpbPeriod.Controls.Add(Me.optAnnual)
        Me.gpbPeriod.Controls.Add(Me.optSick)
        Me.gpbPeriod.Controls.Add(Me.Label12)
        Me.gpbPeriod.Controls.Add(Me.dtpTimeTo)
        Me.gpbPeriod.Controls.Add(Me.dtpDateTo)
        Me.gpbPeriod.Controls.Add(Me.Label10)
        Me.gpbPeriod.Controls.Add(Me.dtpTimeFrom)
        Me.gpbPeriod.Controls.Add(Me.dtpDateFrom)
        Me.gpbPeriod.Controls.Add(Me.Label9)
        Me.gpbPeriod.Enabled = False
        Me.gpbPeriod.Location = New System.Drawing.Point(12, 580)
        Me.gpbPeriod.Name = "gpbPeriod"
        Me.gpbPeriod.Size = New System.Drawing.Size(513, 112)
        Me.gpbPeriod.TabIndex = 10
        Me.gpbPeriod.TabStop = False
        Me.gpbPeriod.Text = "Period"
        Me.ToolTip1.SetToolTip(Me.gpbPeriod, "In this area you enter data about a free period when the driver is not on work")
        '
        'optAvailable
        '
        Me.optAvailable.Location = New System.Drawing.Point(346, 78)
        Me.optAvailable.Name = "optAvailable"
        Me.optAvailable.Size = New System.Drawing.Size(80, 32)
        Me.optAvailable.TabIndex = 17
        Me.optAvailable.TabStop = True
        Me.optAvailable.Text = "Available"
        Me.optAvailable.UseVisualStyleBackColor = True
        '
        'optOtherActivity
        '
        Me.optOtherActivity.Location = New System.Drawing.Point(217, 78)
        Me.optOtherActivity.Name = "optOtherActivity"
        Me.optOtherActivity.Size = New System.Drawing.Size(123, 32)
        Me.optOtherActivity.TabIndex = 16
        Me.optOtherActivity.TabStop = True
        Me.optOtherActivity.Text = "Other activity"
        Me.optOtherActivity.UseVisualStyleBackColor = True
        '
        'optRest
        '
        Me.optRest.Location = New System.Drawing.Point(346, 48)
        Me.optRest.Name = "optRest"
        Me.optRest.Size = New System.Drawing.Size(107, 32)
        Me.optRest.TabIndex = 15
        Me.optRest.TabStop = True
        Me.optRest.Text = "Daily rest"
        Me.optRest.UseVisualStyleBackColor = True
        '
        'btnSave
        '
        Me.btnSave.Location = New System.Drawing.Point(432, 83)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(75, 23)
        Me.btnSave.TabIndex = 14
        Me.btnSave.Text = "Save"
        Me.ToolTip1.SetToolTip(Me.btnSave, "Save the period")
        Me.btnSave.UseVisualStyleBackColor = True
        '
        'optExemptedFromScope
        '
        Me.optExemptedFromScope.Location = New System.Drawing.Point(90, 78)
        Me.optExemptedFromScope.Name = "optExemptedFromScope"
        Me.optExemptedFromScope.Size = New System.Drawing.Size(129, 32)
        Me.optExemptedFromScope.TabIndex = 13
        Me.optExemptedFromScope.TabStop = True
        Me.optExemptedFromScope.Text = "Exempted by Scope"
        Me.optExemptedFromScope.UseVisualStyleBackColor = True
        '
        'optAnnual
        '
        Me.optAnnual.Location = New System.Drawing.Point(217, 48)
        Me.optAnnual.Name = "optAnnual"
        Me.optAnnual.Size = New System.Drawing.Size(107, 32)
        Me.optAnnual.TabIndex = 12
        Me.optAnnual.TabStop = True
        Me.optAnnual.Text = "Annual leave"
        Me.optAnnual.UseVisualStyleBackColor = True
        '
        'optSick
        '
        Me.optSick.Location = New System.Drawing.Point(90, 48)
        Me.optSick.Name = "optSick"
        Me.optSick.Size = New System.Drawing.Size(121, 32)
        Me.optSick.TabIndex = 11
        Me.optSick.TabStop = True
        Me.optSick.Text = "Sick leave"
        Me.optSick.UseVisualStyleBackColor = True
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(6, 58)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(39, 13)
        Me.Label12.TabIndex = 10
        Me.Label12.Text = "Reason"
        '
        'dtpTimeTo
        '
        Me.dtpTimeTo.Format = System.Windows.Forms.DateTimePickerFormat.Time
        Me.dtpTimeTo.Location = New System.Drawing.Point(424, 22)
        Me.dtpTimeTo.Name = "dtpTimeTo"
        Me.dtpTimeTo.ShowUpDown = True
        Me.dtpTimeTo.Size = New System.Drawing.Size(82, 20)
        Me.dtpTimeTo.TabIndex = 9
        '
        'dtpDateTo
        '
        Me.dtpDateTo.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpDateTo.Location = New System.Drawing.Point(316, 22)
        Me.dtpDateTo.Name = "dtpDateTo"
        Me.dtpDateTo.Size = New System.Drawing.Size(102, 20)
        Me.dtpDateTo.TabIndex = 8
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(286, 26)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(19, 13)
        Me.Label10.TabIndex = 7
        Me.Label10.Text = "To:"
        '
        'dtpTimeFrom
        '
        Me.dtpTimeFrom.Format = System.Windows.Forms.DateTimePickerFormat.Time
        Me.dtpTimeFrom.Location = New System.Drawing.Point(198, 22)
        Me.dtpTimeFrom.Name = "dtpTimeFrom"
        Me.dtpTimeFrom.ShowUpDown = True
        Me.dtpTimeFrom.Size = New System.Drawing.Size(82, 20)
        Me.dtpTimeFrom.TabIndex = 6
        '
        'dtpDateFrom
        '
        Me.dtpDateFrom.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpDateFrom.Location = New System.Drawing.Point(90, 22)
        Me.dtpDateFrom.Name = "dtpDateFrom"
        Me.dtpDateFrom.Size = New System.Drawing.Size(102, 20)
        Me.dtpDateFrom.TabIndex = 5
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(6, 25)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(62, 13)
        Me.Label9.TabIndex = 4
        Me.Label9.Text = "Free period"
        '
        'gpbDriver
        '
        Me.gpbDriver.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gpbDriver.Controls.Add(Me.dtpInCompanyFrom)
        Me.gpbDriver.Controls.Add(Me.Label17)
        Me.gpbDriver.Controls.Add(Me.dtpDate)
        Me.gpbDriver.Controls.Add(Me.Label15)
        Me.gpbDriver.Controls.Add(Me.txtPlace)
        Me.gpbDriver.Controls.Add(Me.Label16)
        Me.gpbDriver.Controls.Add(Me.dtpDateOfBirth)
        Me.gpbDriver.Controls.Add(Me.Label11)
        Me.gpbDriver.Controls.Add(Me.txtDrivingLicence)
        Me.gpbDriver.Controls.Add(Me.Label8)
        Me.gpbDriver.Enabled = False
        Me.gpbDriver.Location = New System.Drawing.Point(12, 479)
        Me.gpbDriver.Name = "gpbDriver"
        Me.gpbDriver.Size = New System.Drawing.Size(513, 95)
        Me.gpbDriver.TabIndex = 11
        Me.gpbDriver.TabStop = False
        Me.gpbDriver.Text = "Driver"
        Me.ToolTip1.SetToolTip(Me.gpbDriver, "In this area you specify details about the driver")
        '
        'dtpInCompanyFrom
        '
        Me.dtpInCompanyFrom.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpInCompanyFrom.Location = New System.Drawing.Point(106, 71)
        Me.dtpInCompanyFrom.Name = "dtpInCompanyFrom"
        Me.dtpInCompanyFrom.Size = New System.Drawing.Size(102, 20)
        Me.dtpInCompanyFrom.TabIndex = 23
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(6, 75)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(70, 13)
        Me.Label17.TabIndex = 22
        Me.Label17.Text = "In Company "
        '
        'dtpDate
        '
        Me.dtpDate.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpDate.Location = New System.Drawing.Point(388, 45)
        Me.dtpDate.Name = "dtpDate"
        Me.dtpDate.Size = New System.Drawing.Size(102, 20)
        Me.dtpDate.TabIndex = 21
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(253, 48)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(38, 13)
        Me.Label15.TabIndex = 20
        Me.Label15.Text = "Date :"
        '
        'txtPlace
        '
        Me.txtPlace.Location = New System.Drawing.Point(106, 45)
        Me.txtPlace.Name = "txtPlace"
        Me.txtPlace.Size = New System.Drawing.Size(141, 20)
        Me.txtPlace.TabIndex = 19
        '
        'Label16
        '
        Me.Label16.Location = New System.Drawing.Point(6, 45)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(94, 25)
        Me.Label16.TabIndex = 18
        Me.Label16.Text = "Place :"
        '
        'dtpDateOfBirth
        '
        Me.dtpDateOfBirth.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpDateOfBirth.Location = New System.Drawing.Point(106, 19)
        Me.dtpDateOfBirth.Name = "dtpDateOfBirth"
        Me.dtpDateOfBirth.Size = New System.Drawing.Size(102, 20)
        Me.dtpDateOfBirth.TabIndex = 15
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(6, 22)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(88, 13)
        Me.Label11.TabIndex = 14
        Me.Label11.Text = "Driver date birth :"
        '
        'txtDrivingLicence
        '
        Me.txtDrivingLicence.Location = New System.Drawing.Point(388, 19)
        Me.txtDrivingLicence.Name = "txtDrivingLicence"
        Me.txtDrivingLicence.Size = New System.Drawing.Size(119, 20)
        Me.txtDrivingLicence.TabIndex = 13
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(253, 23)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(78, 13)
        Me.Label8.TabIndex = 12
        Me.Label8.Text = "Driving license :"
        '
        'btnContinue
        '
        Me.btnContinue.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnContinue.Location = New System.Drawing.Point(412, 698)
        Me.btnContinue.Name = "btnContinue"
        Me.btnContinue.Size = New System.Drawing.Size(113, 23)
        Me.btnContinue.TabIndex = 12
        Me.btnContinue.Text = "Continue >>>"
        Me.ToolTip1.SetToolTip(Me.btnContinue, "Go to the other information on Warning that has to be generated in Word format")
        Me.btnContinue.UseVisualStyleBackColor = True
        '
        'dsEvaluatedBy
        '
        Me.dsEvaluatedBy.DataSetName = "NewDataSet"
        Me.dsEvaluatedBy.Tables.AddRange(New System.Data.DataTable() {Me.EvaluatedBy})
        '
        'EvaluatedBy
        '
        Me.EvaluatedBy.Columns.AddRange(New System.Data.DataColumn() {Me.DataColumn1})
        Me.EvaluatedBy.TableName = "EvaluatedBy"
        '
        'DataColumn1
        '
        Me.DataColumn1.ColumnName = "Name"
        '
        'frmAttestationOfActivities
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(537, 727)
        Me.Controls.Add(Me.btnContinue)
        Me.Controls.Add(Me.gpbDriver)
        Me.Controls.Add(Me.gpbPeriod)
        Me.Controls.Add(Me.gpbCommon)
        Me.Controls.Add(Me.gpbPeriods)
        Me.Controls.Add(Me.gpbDrivers)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MinimumSize = New System.Drawing.Size(545, 660)
        Me.Name = "frmAttestationOfActivities"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Attestatin of activities"
        Me.TopMost = True
        Me.gpbDrivers.ResumeLayout(False)
        Me.gpbPeriods.ResumeLayout(False)
        Me.gpbCommon.ResumeLayout(False)
        Me.gpbCommon.PerformLayout()
        Me.gpbPeriod.ResumeLayout(False)
        Me.gpbPeriod.PerformLayout()
        Me.gpbDriver.ResumeLayout(False)
        Me.gpbDriver.PerformLayout()
        CType(Me.dsEvaluatedBy, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.EvaluatedBy, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents gpbDrivers As System.Windows.Forms.GroupBox
    Friend WithEvents lstDrivers As System.Windows.Forms.ListView
    Friend WithEvents colDriversName As System.Windows.Forms.ColumnHeader
    Friend WithEvents colDriversSite As System.Windows.Forms.ColumnHeader
    Friend WithEvents colDriversNumberOfPeriods As System.Windows.Forms.ColumnHeader
    Friend WithEvents gpbPeriods As System.Windows.Forms.GroupBox
    Friend WithEvents lstPeriods As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader2 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader3 As System.Windows.Forms.ColumnHeader
    Friend WithEvents gpbCommon As System.Windows.Forms.GroupBox
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents txtFax As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtPhone As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtAddress As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtCompanyName As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtEmail As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtCreatorPosition As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents gpbPeriod As System.Windows.Forms.GroupBox
    Friend WithEvents dtpTimeFrom As System.Windows.Forms.DateTimePicker
    Friend WithEvents dtpDateFrom As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents dtpTimeTo As System.Windows.Forms.DateTimePicker
    Friend WithEvents dtpDateTo As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents gpbDriver As System.Windows.Forms.GroupBox
    Friend WithEvents dtpDateOfBirth As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents txtDrivingLicence As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents optExemptedFromScope As System.Windows.Forms.RadioButton
    Friend WithEvents optAnnual As System.Windows.Forms.RadioButton
    Friend WithEvents optSick As System.Windows.Forms.RadioButton
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents dtpCreatorDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents txtCreatorPlace As System.Windows.Forms.TextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents dtpDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents txtPlace As System.Windows.Forms.TextBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents btnDelete As System.Windows.Forms.Button
    Friend WithEvents btnAdd As System.Windows.Forms.Button
    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents ColumnHeader4 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader5 As System.Windows.Forms.ColumnHeader
    Friend WithEvents btnContinue As System.Windows.Forms.Button
    Friend WithEvents cmbEvaluatedBy As System.Windows.Forms.ComboBox
    Friend WithEvents dsEvaluatedBy As System.Data.DataSet
    Friend WithEvents EvaluatedBy As System.Data.DataTable
    Friend WithEvents DataColumn1 As System.Data.DataColumn
    Friend WithEvents optOtherActivity As System.Windows.Forms.RadioButton
    Friend WithEvents optRest As System.Windows.Forms.RadioButton
    Friend WithEvents dtpInCompanyFrom As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents optAvailable As System.Windows.Forms.RadioButton
End Class
