' Lets the user review and edit, for every driver loaded in Sites, a list of free periods, and
' prints one attestation report row per period. On load, the company header comes either from the
' CompanyProfile table (TISOffice) or from the registry. Free periods are then derived from each
' driver's scanned activities and, when matching Drivers rows exist, merged with
' ActivitiesSheduler entries. lstDrivers and lstPeriods index straight into Sites and each
' driver's FreePeriods collection, so both lists must stay in the same order as the collections.
' btnContinue turns the collections into dataset rows, saves the evaluator name and closes the
' form, which stores the header fields in the registry.
Imports System.Data.SqlClient

Public Class frmAttestationOfActivities

    ''' <summary>
    ''' Driver whose details and periods are shown on the right side; the change handlers for the
    ''' driver fields write into this object and do nothing while it is Nothing.
    ''' </summary>
    Private SelectedDriver As Driver

    ''' <summary>
    ''' Stores the header fields so that Load can restore them next time. Company contact fields are
    ''' skipped for TISOffice because Load reads them from the database in that case.
    ''' </summary>
    Private Sub frmAttestationOfActivities_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        SaveSetting(REG_KEY, REG_PROGRAM, "AttestationOfActivities_EvaluatedBy", cmbEvaluatedBy.Text)
        SaveSetting(REG_KEY, REG_PROGRAM, "AttestationOfActivities_CreatorPosition", txtCreatorPosition.Text)
        SaveSetting(REG_KEY, REG_PROGRAM, "AttestationOfActivities_CreatorPlace", txtCreatorPlace.Text)
        SaveSetting(REG_KEY, REG_PROGRAM, "AttestationOfActivities_Place", txtPlace.Text)
        If Not DataSource = DataSourceType.TISOffice Then
            SaveSetting(REG_KEY, REG_PROGRAM, "AttestationOfActivities_CompanyName", txtCompanyName.Text)
            SaveSetting(REG_KEY, REG_PROGRAM, "AttestationOfActivities_Address", txtAddress.Text)
            SaveSetting(REG_KEY, REG_PROGRAM, "AttestationOfActivities_Phone", txtPhone.Text)
            SaveSetting(REG_KEY, REG_PROGRAM, "AttestationOfActivities_Fax", txtFax.Text)
            SaveSetting(REG_KEY, REG_PROGRAM, "AttestationOfActivities_Email", txtEmail.Text)
        End If
    End Sub

    ''' <summary>
    ''' Prepares the form in a set order: translation, evaluator list, company header, saved text
    ''' fields, then the free periods of every driver, and finally the driver list.
    ''' </summary>
    Private Sub frmAttestationOfActivities_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        TranslateForm(Me, ToolTip1)
        ToolTip1.ToolTipTitle = Translate(ToolTip1.ToolTipTitle, "")

        ' The tooltip switch copies the setting of whichever infringements form matches the data
        ' source.
        If DataSource = DataSourceType.TDCS Then
            ToolTip1.Active = frmInfringementsTDCS.ToolTip1.Active
        Else
            ToolTip1.Active = frmInfringements.ToolTip1.Active
        End If

        Cursor = Cursors.WaitCursor

        ' Filled before cmbEvaluatedBy.Text is restored below, so the saved name is not lost when
        ' the item list is cleared.
        FillEvaluatedBy()

        If DataSource = DataSourceType.TISOffice Then
            Dim rdrData As SqlDataReader
            Dim cnTISAdminDB As SqlConnection = Nothing
            Try
                cnTISAdminDB = New SqlConnection(ConnectionStringTISAdminDB())
                cnTISAdminDB.Open()
                ' The column matched against 'Default' is not fixed here; its name is read from a
                ' shared setting and placed into the SQL text.
                Dim cmd As New SqlCommand("SELECT TOP 1 * FROM CompanyProfile WHERE " & GetSettingAllUsers("DefaultProfiles", "CompanyProfile", "Name") & "='Default'", cnTISAdminDB)
                rdrData = cmd.ExecuteReader
                While rdrData.Read
                    txtCompanyName.Text = rdrData("Name")
                    ' Address2 and its separator appear only when Address2 is non-empty, for
                    ' example "A, 1000 C, N" without it and "A, B, 1000 C, N" with B.
                    txtAddress.Text = rdrData("Address") & ", " & rdrData("Address2") & IIf(rdrData("Address2").Length > 0, ", ", "") & rdrData("ZIP") & " " & rdrData("City") & ", " & rdrData("Country")
                    txtPhone.Text = rdrData("Phone")
                    txtFax.Text = rdrData("Fax")
                    txtEmail.Text = rdrData("Email")
                End While
                rdrData.Close()
                cnTISAdminDB.Close()
            Catch ex As Exception
                If cnTISAdminDB IsNot Nothing Then cnTISAdminDB.Close()
                MsgBox(Translate("Can't read the default profile from TISAdmin.mdf", ""), MsgBoxStyle.Critical)
                Exit Sub
            End Try
        Else
            txtCompanyName.Text = GetSetting(REG_KEY, REG_PROGRAM, "AttestationOfActivities_CompanyName")
            txtAddress.Text = GetSetting(REG_KEY, REG_PROGRAM, "AttestationOfActivities_Address")
            txtPhone.Text = GetSetting(REG_KEY, REG_PROGRAM, "AttestationOfActivities_Phone")
            txtFax.Text = GetSetting(REG_KEY, REG_PROGRAM, "AttestationOfActivities_Fax")
            txtEmail.Text = GetSetting(REG_KEY, REG_PROGRAM, "AttestationOfActivities_Email")
        End If
        cmbEvaluatedBy.Text = GetSetting(REG_KEY, REG_PROGRAM, "AttestationOfActivities_EvaluatedBy")
        txtCreatorPosition.Text = GetSetting(REG_KEY, REG_PROGRAM, "AttestationOfActivities_CreatorPosition")
        txtCreatorPlace.Text = GetSetting(REG_KEY, REG_PROGRAM, "AttestationOfActivities_CreatorPlace")
        ' txtPlace is set here while SelectedDriver is still Nothing, so its change handler stores
        ' nothing on a driver.
        txtPlace.Text = GetSetting(REG_KEY, REG_PROGRAM, "AttestationOfActivities_Place")

        'Describio de periodos de 24 horas de descanso
        Dim Found As Boolean = False
        ' Scheduler entries are merged below only when this count is above zero; other data
        ' sources never merge them.
        If DataSource = DataSourceType.TISOffice Then
            Dim cmd As New SqlCommand("SELECT count(*) FROM Drivers WHERE TachoNumber=14 AND RegularDriver=1", cnDB)
            Found = cmd.ExecuteScalar > 0
        End If

        For i As Integer = 1 To Sites.Count
            For j As Integer = 1 To Sites(i).Drivers.Count
                Dim d As Driver = CType(Sites(i).Drivers(j), Driver)
                ' Each value is read back under the driver's name, with the driver's current value
                ' as default, so drivers sharing a name share these values.
                d.DateOfBirth = GetSetting(REG_KEY, REG_PROGRAM & "\Drivers", d.Name & "_DateOfBirth", d.DateOfBirth)
                d.InCompanyFrom = GetSetting(REG_KEY, REG_PROGRAM & "\Drivers", d.Name & "_InCompanyFrom", d.InCompanyFrom)
                d.DrivingLicence = GetSetting(REG_KEY, REG_PROGRAM & "\Drivers", d.Name & "_DrivingLicence", d.DrivingLicence)
                ' Starts a fresh collection on every load, so periods edited in an earlier session
                ' of this form are not kept.
                d.FreePeriods = New Collection
                'Pasar todas las actividades de descanso a free period y pasar de la coleccion activities
                For k As Integer = 1 To d.Activities.Count
                    If d.Activities(k).Type = Activity.ActivityType.Rest Or d.Activities(k).Type = Activity.ActivityType.Unknown Then
                        ' Only rest or unknown blocks of at least 1440 minutes (24*60) become
                        ' periods; one of 1500 is added and one of 1439 is not.
                        If d.Activities(k).Duration >= (24 * 60) Then
                            Dim f As New Driver.FreePeriod
                            f.DateFrom = d.Activities(k).Time
                            f.TimeFrom = d.Activities(k).TimeCode
                            f.DateTo = d.Activities(k).TimeFinal
                            f.TimeTo = d.Activities(k).TimeFinalCode
                            ' The Sick reason is used here only to mark tachograph rest
                            ' differently from days listed as available.
                            f.Reason = Driver.FreePeriodReason.Sick 'Lo pongo para que se vea distinto a los días que no son descaso ya que van identificados como available
                            d.FreePeriods.Add(f)
                        End If
                    End If
                Next

                ' Walks backwards to the newest activity that is neither rest nor unknown. Exit
                ' For stops after that one activity, whether or not a period is added.
                For k As Integer = d.Activities.Count To 1 Step -1
                    If d.Activities(k).Type <> Activity.ActivityType.Rest And d.Activities(k).Type <> Activity.ActivityType.Unknown Then
                        ' If that activity started at least 1440 minutes before now, the driver is
                        ' treated as free from its start up to the present. For example, a start
                        ' 30 hours ago gives 1800 minutes, so a period is added.
                        If DateDiff(DateInterval.Minute, MyCDate(d.Activities(k).Time & " " & GetTimeString(d.Activities(k).TimeCode)), Now) >= (24 * 60) Then
                            Dim f As New Driver.FreePeriod
                            f.DateFrom = d.Activities(k).Time
                            f.TimeFrom = d.Activities(k).TimeCode
                            f.DateTo = Now
                            f.TimeTo = GetTime(Now)
                            f.Reason = Driver.FreePeriodReason.Sick 'Lo pongo para que se vea distinto a los días que no son descaso ya que van identificados como available
                            d.FreePeriods.Add(f)
                        End If
                        Exit For
                    End If
                Next

                If Found Then
                    Dim rdrData As SqlDataReader
                    Dim cmdSheduler As New SqlCommand("SELECT * FROM ActivitiesSheduler WHERE DriverID=@DriverID AND Day>=@DayFrom AND Day<=@DayTo ", cnDB)
                    cmdSheduler.Parameters.AddWithValue("@DriverID", d.ID)
                    ' Only scheduler days inside the driver's CheckFrom..CheckTo range are read.
                    cmdSheduler.Parameters.AddWithValue("@DayFrom", FormatSQLServerDate(d.CheckFrom))
                    cmdSheduler.Parameters.AddWithValue("@DayTo", FormatSQLServerDate(d.CheckTo))
                    rdrData = cmdSheduler.ExecuteReader
                    Do While rdrData.Read
                        Dim f As New Driver.FreePeriod
                        f.DateFrom = rdrData("Day")
                        f.TimeFrom = rdrData("TimeFrom")
                        f.DateTo = rdrData("Day")
                        f.TimeTo = rdrData("TimeTo")
                        ' Any category other than "Sick" is recorded as annual leave.
                        Select Case rdrData("Category")
                            Case "Sick"
                                f.Reason = Driver.FreePeriodReason.Sick
                            Case Else
                                f.Reason = Driver.FreePeriodReason.Annual
                        End Select
                        f.FromSheduler = True

                        ' Finds the first existing period with a later DateFrom and inserts before
                        ' it, so the collection stays sorted by start date. Ties go after existing
                        ' entries. For example, with periods on days 3 and 7, a day-5 entry gets
                        ' After = 2 and lands between them. With After = 0 it is appended.
                        Dim After As Integer = 0
                        For l As Integer = 1 To d.FreePeriods.Count
                            If d.FreePeriods(l).DateFrom > f.DateFrom Then
                                After = l
                                Exit For
                            End If
                        Next
                        If After = 0 Then
                            d.FreePeriods.Add(f)
                        Else
                            d.FreePeriods.Add(f, , After)
                        End If
                    Loop
                    rdrData.Close()
                End If
            Next

        Next

        FillDrivers()

        Cursor = Cursors.Default

    End Sub

    ''' <summary>
    ''' Rebuilds the driver list and puts back the previous selection by position. This relies on
    ''' Sites keeping the same order, and re-selecting raises lstDrivers_SelectedIndexChanged, which
    ''' refreshes lstPeriods.
    ''' </summary>
    Private Sub FillDrivers()
        Dim Selected As Integer = GetSelectedListIndex(lstDrivers)
        lstDrivers.Items.Clear()
        Dim Item As ListViewItem
        For i As Integer = 1 To Sites.Count
            For j As Integer = 1 To Sites(i).Drivers.Count
                Dim d As Driver = Sites(i).Drivers(j)
                Item = New ListViewItem(d.Name)
                ' The tag holds the 1-based site and driver indices as "site_driver"; the
                ' selection handler splits it to find the Driver again.
                Item.Tag = i & "_" & j
                Item.SubItems.Add(Sites(i).Name)
                ' Shows the period count, so counts update after each add, edit or delete.
                Item.SubItems.Add(d.FreePeriods.Count)
                lstDrivers.Items.Add(Item)
            Next
        Next
        If Selected > -1 Then
            lstDrivers.Items(Selected).Selected = True
        End If
        ' No period stays selected after a rebuild, so delete is disabled until one is picked
        ' again.
        btnDelete.Enabled = False
    End Sub

    ''' <summary>
    ''' Loads the selected driver into the detail controls and lists the driver's periods with their
    ''' reason, source and an overlap warning.
    ''' </summary>
    Private Sub lstDrivers_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lstDrivers.SelectedIndexChanged
        gpbPeriods.Enabled = GetSelectedListIndex(lstDrivers) <> -1
        gpbDriver.Enabled = GetSelectedListIndex(lstDrivers) <> -1
        gpbPeriod.Enabled = False
        If GetSelectedListIndex(lstDrivers) = -1 Then
            Exit Sub
        End If
        Dim D() As String = Split(CType(lstDrivers.Items(GetSelectedListIndex(lstDrivers)).Tag, String), "_")
        If D.Length > 0 Then

            Cursor = Cursors.WaitCursor

            ' SelectedDriver is assigned before the controls are set, so their change handlers
            ' write the values back to this same driver, and to the registry, rather than to the
            ' previous one.
            SelectedDriver = Sites(CInt(D(0))).Drivers(CInt(D(1)))

            dtpDateOfBirth.Value = SelectedDriver.DateOfBirth
            txtDrivingLicence.Text = SelectedDriver.DrivingLicence
            dtpInCompanyFrom.Value = SelectedDriver.InCompanyFrom
            ' This replaces the form-level place restored in Load with the driver's own
            ' undertaking place.
            txtPlace.Text = SelectedDriver.UndertakingPlace
            dtpDate.Value = SelectedDriver.UndertakingDate

            lstPeriods.Items.Clear()
            For j As Integer = 1 To SelectedDriver.FreePeriods.Count

                Dim p As Driver.FreePeriod = SelectedDriver.FreePeriods(j)
                Dim Item As New ListViewItem(p.DateFrom.ToShortDateString & " " & GetTimeString(p.TimeFrom))
                Item.SubItems.Add(p.DateTo.ToShortDateString & " " & GetTimeString(p.TimeTo))
                Dim Reason As String = ""
                ' Reason text is taken from the captions of the option buttons, so the list
                ' matches the translated editor labels.
                Select Case p.Reason
                    Case Driver.FreePeriodReason.Sick
                        Reason = optSick.Text
                    Case Driver.FreePeriodReason.Annual
                        Reason = optAnnual.Text
                    Case Driver.FreePeriodReason.Rest
                        Reason = optRest.Text
                    Case Driver.FreePeriodReason.ExemptedFromScope
                        Reason = optExemptedFromScope.Text
                    Case Driver.FreePeriodReason.OtherActivity
                        Reason = optOtherActivity.Text
                    Case Driver.FreePeriodReason.Available
                        Reason = optAvailable.Text
                End Select
                Item.SubItems.Add(Reason)
                Dim FromSheduler As String = ""
                If p.FromSheduler Then
                    FromSheduler = Translate("Vacations", "")
                Else
                    FromSheduler = Translate("Scanned tachograph", "")
                End If
                Item.SubItems.Add(FromSheduler)
                'Comprobar si alguna fecha después de la actual es menor que la final de la actual lo que indica que hay solape con la actividad actual que es la próxima
                If j < SelectedDriver.FreePeriods.Count Then
                    If SelectedDriver.FreePeriods(j + 1).DateFrom = p.DateTo Then
                        ' On the same day the stored time codes are compared directly. For
                        ' example, if this period ends at 10:00 and the next starts at 08:00 that
                        ' day, the row is flagged.
                        If SelectedDriver.FreePeriods(j + 1).TimeFrom < p.TimeTo Then
                            Item.SubItems.Add(Translate("Overlapping with the previous day on work", ""))
                            Item.SubItems(Item.SubItems.Count - 1).ForeColor = Color.Red
                        End If
                    Else
                        If SelectedDriver.FreePeriods(j + 1).DateFrom < p.DateTo Then
                            Item.SubItems.Add(Translate("Overlapping with the previous day on work", ""))
                            Item.SubItems(Item.SubItems.Count - 1).ForeColor = Color.Red
                        End If
                    End If
                End If
                ' Without this, the red fore color set on the warning sub-item would be replaced
                ' by the item's own style.
                Item.UseItemStyleForSubItems = False
                lstPeriods.Items.Add(Item)
            Next

            Cursor = Cursors.Default

        End If
    End Sub

    ''' <summary>
    ''' Copies the chosen period into the editor. The list position plus 1 is its index in the
    ''' 1-based FreePeriods collection.
    ''' </summary>
    Private Sub lstPeriods_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lstPeriods.SelectedIndexChanged
        gpbPeriod.Enabled = GetSelectedListIndex(lstPeriods) <> -1
        btnDelete.Enabled = GetSelectedListIndex(lstPeriods) <> -1
        If GetSelectedListIndex(lstPeriods) = -1 Then
            Exit Sub
        End If
        Dim p As Driver.FreePeriod = SelectedDriver.FreePeriods(GetSelectedListIndex(lstPeriods) + 1)
        dtpDateFrom.Value = p.DateFrom
        ' The time pickers hold a full date, so a fixed date is combined with the stored time;
        ' btnSave keeps only the time part through GetTime.
        dtpTimeFrom.Value = MyCDate("01/01/1970 " & GetTimeString(p.TimeFrom))
        dtpDateTo.Value = p.DateTo
        dtpTimeTo.Value = MyCDate("01/01/1970 " & GetTimeString(p.TimeTo))
        Select Case p.Reason
            Case Driver.FreePeriodReason.Sick
                optSick.Checked = True
            Case Driver.FreePeriodReason.Annual
                optAnnual.Checked = True
            Case Driver.FreePeriodReason.Rest
                optRest.Checked = True
            Case Driver.FreePeriodReason.ExemptedFromScope
                optExemptedFromScope.Checked = True
            Case Driver.FreePeriodReason.OtherActivity
                optOtherActivity.Checked = True
            Case Driver.FreePeriodReason.Available
                optAvailable.Checked = True
        End Select
    End Sub

    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        If GetSelectedListIndex(lstPeriods) > -1 Then
            ' Same position-to-index mapping as above. FillDrivers then refreshes the count and
            ' re-selects the driver, which rebuilds lstPeriods.
            SelectedDriver.FreePeriods.Remove(GetSelectedListIndex(lstPeriods) + 1)
            FillDrivers()
        End If
    End Sub

    ''' <summary>
    ''' Saves the editor contents either as a new period (nothing selected) or over the selected
    ''' one.
    ''' </summary>
    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        Dim p As Driver.FreePeriod
        If GetSelectedListIndex(lstPeriods) > -1 Then
            p = SelectedDriver.FreePeriods(GetSelectedListIndex(lstPeriods) + 1)
        Else
            p = New Driver.FreePeriod
        End If
        p.DateFrom = dtpDateFrom.Value
        p.TimeFrom = GetTime(dtpTimeFrom.Value)
        p.DateTo = dtpDateTo.Value
        p.TimeTo = GetTime(dtpTimeTo.Value)
        ' If no option is checked, Reason keeps the value it already had.
        If optSick.Checked Then
            p.Reason = Driver.FreePeriodReason.Sick
        ElseIf optAnnual.Checked Then
            p.Reason = Driver.FreePeriodReason.Annual
        ElseIf optRest.Checked Then
            p.Reason = Driver.FreePeriodReason.Rest
        ElseIf optExemptedFromScope.Checked Then
            p.Reason = Driver.FreePeriodReason.ExemptedFromScope
        ElseIf optOtherActivity.Checked Then
            p.Reason = Driver.FreePeriodReason.OtherActivity
        ElseIf optAvailable.Checked Then
            p.Reason = Driver.FreePeriodReason.Available
        End If

        If GetSelectedListIndex(lstPeriods) = -1 Then 'add

            ' Obtener la posición en la que hay que insertarlo
            Dim After As Integer = 0
            ' Same sorted insertion as in Load: before the first period with a later start date,
            ' or at the end.
            For i As Integer = 1 To SelectedDriver.FreePeriods.Count
                If SelectedDriver.FreePeriods(i).DateFrom > p.DateFrom Then
                    After = i
                    Exit For
                End If
            Next
            'Añadirlo en en orden el lugar correcto
            If After = 0 Then
                SelectedDriver.FreePeriods.Add(p)
            Else
                SelectedDriver.FreePeriods.Add(p, , After)
            End If
        Else 'edit
            ' Inserting before the selected index moves the old entry one place down, where it is
            ' then removed. For example, editing list row 2 inserts at index 3 and removes index
            ' 4. An edited period keeps its position even when its start date changes.
            SelectedDriver.FreePeriods.Add(p, , GetSelectedListIndex(lstPeriods) + 1)
            SelectedDriver.FreePeriods.Remove(GetSelectedListIndex(lstPeriods) + 2)
        End If
        FillDrivers()

    End Sub

    ''' <summary>
    ''' Clearing the selection makes btnSave take the add path. The selection handler it raises
    ''' disables the period group, which is then re-enabled here.
    ''' </summary>
    Private Sub btnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdd.Click
        lstPeriods.SelectedItems.Clear()
        gpbPeriod.Enabled = True
        dtpDateFrom.Focus()
    End Sub

    ''' <summary>
    ''' Stores the place on the current driver; each driver keeps its own value for the report.
    ''' </summary>
    Private Sub txtPlace_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtPlace.TextChanged
        If Not IsNothing(SelectedDriver) Then SelectedDriver.UndertakingPlace = txtPlace.Text
    End Sub

    Private Sub dtpDate_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dtpDate.ValueChanged
        ' The value is parsed from the displayed text rather than taken from Value.
        If Not IsNothing(SelectedDriver) Then SelectedDriver.UndertakingDate = CDate(dtpDate.Text)
    End Sub

    ''' <summary>
    ''' Builds one report row for every free period of every driver, in Sites order, so drivers
    ''' without periods produce no rows. Report_Index counts up from 1 across all drivers.
    ''' </summary>
    Private Sub btnContinue_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnContinue.Click

        Dim dsAttestationOfActivities As New dsAttestationOfActivities
        Dim iRow As DataRow
        Dim ReportIndex As Integer = 0

        Cursor = Cursors.WaitCursor

        For i As Integer = 1 To Sites.Count
            For j As Integer = 1 To Sites(i).Drivers.Count
                Dim d As Driver = Sites(i).Drivers(j)
                For Each p As Driver.FreePeriod In d.FreePeriods
                    iRow = dsAttestationOfActivities.Tables("Report").NewRow
                    ReportIndex += 1
                    iRow("Report_Index") = ReportIndex
                    ' Header and creator fields are repeated on each row from the form controls,
                    ' while driver fields come from each Driver.
                    iRow("Report_CompanyName") = txtCompanyName.Text
                    iRow("Report_Address") = txtAddress.Text
                    iRow("Report_Phone") = txtPhone.Text
                    iRow("Report_Fax") = txtFax.Text
                    iRow("Report_Email") = txtEmail.Text
                    iRow("Report_EvaluatedBy") = cmbEvaluatedBy.Text
                    iRow("Report_CreatorPosition") = txtCreatorPosition.Text
                    iRow("Report_DriverName") = d.Name
                    iRow("Report_DriverDateOfBirth") = FormatDate(d.DateOfBirth, "")
                    iRow("Report_DrivingLicence") = d.DrivingLicence
                    iRow("Report_InCompanyFrom") = FormatDate(d.InCompanyFrom, "")
                    iRow("Report_DateFrom") = FormatDate(p.DateFrom, GetTimeString(p.TimeFrom))
                    iRow("Report_DateTo") = FormatDate(p.DateTo, GetTimeString(p.TimeTo))
                    ' All six reason columns are cleared first, then only the column that matches
                    ' the reason gets its text.
                    iRow("Report_SickLeave") = ""
                    iRow("Report_AnnualLeave") = ""
                    iRow("Report_Rest") = ""
                    iRow("Report_ExemptedFromScope") = ""
                    iRow("Report_OtherActivity") = ""
                    iRow("Report_Available") = ""
                    Select Case p.Reason
                        Case Driver.FreePeriodReason.Sick
                            iRow("Report_SickLeave") = "Sickleave"
                        Case Driver.FreePeriodReason.Annual
                            iRow("Report_AnnualLeave") = "Annual leave"
                        Case Driver.FreePeriodReason.Rest
                            iRow("Report_Rest") = "Daily rest"
                        Case Driver.FreePeriodReason.ExemptedFromScope
                            iRow("Report_ExemptedFromScope") = "Exempted from scope"
                        Case Driver.FreePeriodReason.OtherActivity
                            iRow("Report_OtherActivity") = "OtherActivity"
                        Case Driver.FreePeriodReason.Available
                            iRow("Report_Available") = "Available"
                    End Select
                    iRow("Report_CreatorPlace") = txtCreatorPlace.Text
                    iRow("Report_CreatorDate") = dtpCreatorDate.Value.ToShortDateString
                    iRow("Report_UndertakingPlace") = d.UndertakingPlace
                    iRow("Report_UndertakingDate") = d.UndertakingDate.ToShortDateString
                    dsAttestationOfActivities.Tables("Report").Rows.Add(iRow)
                Next
            Next
        Next

        ' The report is translated into the default language and shown as a child window of
        ' frmReports.
        Dim rptAttestationOfActivities As New rptAttestationOfActivities
        TranslateReport(rptAttestationOfActivities, "Attestation of driver activities", "")
        rptAttestationOfActivities.SetDataSource(dsAttestationOfActivities)
        Dim frmReport As New frmReport
        frmReport.Type = frmReport.ReportType.AttestationOfActivities
        frmReport.CrystalReportViewer1.ShowGroupTreeButton = False
        frmReport.CrystalReportViewer1.DisplayGroupTree = False
        frmReport.CrystalReportViewer1.ReportSource = rptAttestationOfActivities
        frmReport.Text = Translate("Attestation of driver activities", "")
        frmReport.MdiParent = frmReports
        frmReport.Show()
        ' When the infringements form asks for an additional language, a second copy of the report
        ' is built on the same dataset and translated into that language; its window title is
        ' still translated the default way.
        If frmInfringements.chkReportsAdditionalLanguage.Checked And frmInfringements.cmbReportsAdditionalLanguage.Text.Length > 0 Then
            rptAttestationOfActivities = New rptAttestationOfActivities
            TranslateReport(rptAttestationOfActivities, "Attestation of driver activities", frmInfringements.cmbReportsAdditionalLanguage.Text)
            rptAttestationOfActivities.SetDataSource(dsAttestationOfActivities)
            frmReport = New frmReport
            frmReport.Type = frmReport.ReportType.AttestationOfActivities
            frmReport.CrystalReportViewer1.ShowGroupTreeButton = False
            frmReport.CrystalReportViewer1.DisplayGroupTree = False
            frmReport.CrystalReportViewer1.ReportSource = rptAttestationOfActivities
            frmReport.Text = Translate("Attestation of driver activities", "")
            frmReport.MdiParent = frmReports
            frmReport.Show()
        End If

        ' Records the evaluator name and refreshes the infringements form's list. Closing
        ' afterwards raises FormClosing, which stores the header fields.
        SaveEvaluatedBy()
        frmInfringements.FillEvaluatedBy()

        Me.Close()

    End Sub

    ''' <summary>
    ''' Formats as day/month/year without zero padding, with the time string in front when one is
    ''' given. For example, day 5, month 3 and time "08:30" give "08:30 5/3/" followed by the year.
    ''' </summary>
    Private Function FormatDate(ByVal d As Date, Optional ByVal strTime As String = "") As String
        Return IIf(strTime.Length > 0, strTime & " ", "") & d.Day & "/" & d.Month & "/" & d.Year
    End Function

    ''' <summary>
    ''' The licence, birth date and in-company date handlers save under the same per-name registry
    ''' keys that Load reads back.
    ''' </summary>
    Private Sub txtDrivingLicence_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtDrivingLicence.TextChanged
        If Not IsNothing(SelectedDriver) Then
            SelectedDriver.DrivingLicence = txtDrivingLicence.Text
            SaveSetting(REG_KEY, REG_PROGRAM & "\Drivers", SelectedDriver.Name & "_DrivingLicence", txtDrivingLicence.Text)
        End If
    End Sub

    Private Sub dtpDateOfBirth_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dtpDateOfBirth.ValueChanged
        If Not IsNothing(SelectedDriver) Then
            SelectedDriver.DateOfBirth = dtpDateOfBirth.Value
            SaveSetting(REG_KEY, REG_PROGRAM & "\Drivers", SelectedDriver.Name & "_DateOfBirth", dtpDateOfBirth.Value)
        End If
    End Sub

    ''' <summary>
    ''' Reloads the evaluator names from EvaluatedBy.xml beside the program, with DTD processing off
    ''' and no resolver. The typed text is kept across the item reset. If the file is missing, the
    ''' list is left as it is.
    ''' </summary>
    Private Sub FillEvaluatedBy()
        If System.IO.File.Exists(AppPath & "EvaluatedBy.xml") Then
            dsEvaluatedBy.Clear()
            Dim settings As New System.Xml.XmlReaderSettings
            settings.DtdProcessing = System.Xml.DtdProcessing.Prohibit
            settings.XmlResolver = Nothing
            Using reader As System.Xml.XmlReader = System.Xml.XmlReader.Create(AppPath & "EvaluatedBy.xml", settings)
                dsEvaluatedBy.ReadXml(reader)
            End Using
            Dim Current As String = cmbEvaluatedBy.Text
            cmbEvaluatedBy.Items.Clear()
            For Each d As DataRow In dsEvaluatedBy.Tables("EvaluatedBy").Rows
                cmbEvaluatedBy.Items.Add(d("Name"))
            Next
            cmbEvaluatedBy.Text = Current
        End If
    End Sub

    Private Sub SaveEvaluatedBy()
        Dim iRows() As DataRow
        Dim iRow As DataRow
        ' Does nothing for an empty name. Quotes are doubled so the name can go inside the Select
        ' filter literal.
        If cmbEvaluatedBy.Text.Length > 0 Then
            iRows = dsEvaluatedBy.Tables("EvaluatedBy").Select("Name='" & cmbEvaluatedBy.Text.Replace("'", "''") & "'")
            If iRows.Length = 0 Then
                iRow = dsEvaluatedBy.Tables("EvaluatedBy").NewRow
                iRow("Name") = cmbEvaluatedBy.Text
                dsEvaluatedBy.Tables("EvaluatedBy").Rows.Add(iRow)
            End If
            ' The file is rewritten even when the name was already present.
            dsEvaluatedBy.WriteXml(AppPath & "EvaluatedBy.xml")
        End If
    End Sub

    Private Sub dtpInCompanyFrom_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dtpInCompanyFrom.ValueChanged
        If Not IsNothing(SelectedDriver) Then
            SelectedDriver.InCompanyFrom = dtpInCompanyFrom.Value
            SaveSetting(REG_KEY, REG_PROGRAM & "\Drivers", SelectedDriver.Name & "_InCompanyFrom", dtpInCompanyFrom.Value)
        End If
    End Sub


End Class
