' Restores the form's saved choices from the registry and keeps the selection lists in step with
' the user's actions. LoadSelectedItems reads the evaluator, period mode and dates, checked
' reports, profile, legislation type, checked infringements and events/faults, the additional
' report language and the driver list mode. Period controls select their own radio option when
' touched, and changes to the period recolour the status columns of the driver and vehicle lists.
' The All/Selected/None options bulk-check or uncheck the lists. They clear blnFilledData during
' the bulk change so that item handlers that test the flag stay idle, then refill drivers and
' vehicles once.
Option Strict Off
Option Explicit On

Imports System.Data.OleDb
Imports CrystalDecisions.Shared
Imports CrystalDecisions.CrystalReports.Engine
Imports Infringements.General
Imports System.Management
Imports CrystalDecisions.ReportSource
Imports System.Data.SqlClient
Imports Infringements.Options
Imports Microsoft.Win32
Imports NPlot
Partial Public Class frmInfringements
    Inherits System.Windows.Forms.Form
#Region "All"


#Region "Local"
    
#Region "Settings"
    Private Sub LoadSelectedItems()

        ' Interaction.GetSetting reads the registry key for application strCompanyName, section
        ' strApplicationTitle\Frm plus the language, and returns the given default when the key is
        ' absent.
        cmbEvaluatedBy.Text = GetSetting(strCompanyName, strApplicationTitle & "\Frm" & strLanguage, cmbEvaluatedBy.Name, "")

        ' A missing setting gives 1, which selects month mode; a stored value outside 1 to 3
        ' leaves the radio buttons as they are.
        Select Case CInt(GetSetting(strCompanyName, strApplicationTitle & "\Frm" & strLanguage, strCustomPeriodPrefix & "Mode", 1))
            Case 1
                optPeriodMonth.Checked = True
            Case 2
                optPeriodIndividual.Checked = True
            Case 3
                optPeriodLastDays.Checked = True
        End Select
        Dim strMonth As String = GetSetting(strCompanyName, strApplicationTitle & "\Frm" & strLanguage, strCustomPeriodPrefix & "Month", CStr(Date.Today.Month))
        Dim strYear As String = GetSetting(strCompanyName, strApplicationTitle & "\Frm" & strLanguage, strCustomPeriodPrefix & "Year", CStr(Date.Today.Year))
        ' The IsNumeric guards skip non-numeric text, but a numeric value outside the
        ' NumericUpDown Minimum/Maximum range would still make the assignment throw.
        If IsNumeric(strMonth) Then
            udPeriodMonth.Value = CInt(strMonth)
        End If
        If IsNumeric(strYear) Then
            udPeriodYear.Value = CInt(strYear)
        End If
        ' The stored text is parsed with CDate under the current culture, and the default is
        ' today's date turned into text in the same way.
        dtpPeriodIndividualFrom.Value = CDate(GetSetting(strCompanyName, strApplicationTitle & "\Frm" & strLanguage, strCustomPeriodPrefix & "DateFrom", CStr(Date.Today)))
        dtpPeriodIndividualTo.Value = CDate(GetSetting(strCompanyName, strApplicationTitle & "\Frm" & strLanguage, strCustomPeriodPrefix & "DateTo", CStr(Date.Today)))

        'Din acelasi considerent ca mai sus (cadrul general al proiectului) se iau si setarile 
        'cu privire la lista de rapoarte care vor fi 'bifate' (respectiv se vor genera sau nu la apasarea butonului 'Generate')
        Dim i As Integer
        For i = 0 To lstReports.Items.Count - 1
            ' Option Strict Off lets the returned string convert implicitly to Boolean, so a
            ' report never saved before defaults to "True" and starts checked.
            lstReports.Items(i).Checked = GetSetting(strCompanyName, strApplicationTitle & "\Frm" & strLanguage, "lstReportChecked_" & CStr(i), CStr(True))
        Next

        ' The profile combo must be filled before its saved index is applied.
        ListProfiles(False)
        ' The Count check stops a stale index from going past the list; with a saved count of "3",
        ' "3" + 1 becomes 4 and at least four items are needed. With no saved values, -1 + 1 = 0
        ' always passes and SelectedIndex is set to -1, which means no selection.
        If cmbInfringementsProfile.Items.Count >= GetSetting(strCompanyName, strApplicationTitle & "\InfringementsProfiles", strCustomPeriodPrefix & "Count", CStr(-1)) + 1 Then cmbInfringementsProfile.SelectedIndex = CInt(GetSetting(strCompanyName, strApplicationTitle & "\InfringementsProfiles", strCustomPeriodPrefix & "SelectedIndex", CStr(-1)))

        ' The defaults work differently from the profile case: a count of 0 needs at least one
        ' item, and index 0 then selects the first legislation type.
        If cmbLegislationType.Items.Count >= GetSetting(strCompanyName, strApplicationTitle & "\Frm" & strLanguage, cmbLegislationType.Name & "Count", CStr(0)) + 1 Then cmbLegislationType.SelectedIndex = CInt(GetSetting(strCompanyName, strApplicationTitle & "\Frm" & strLanguage, cmbLegislationType.Name, CStr(0)))

        Dim mi As Integer

        For mi = 0 To lstInfringements.Items.Count - 1
            lstInfringements.Items(mi).Checked = GetSetting(strCompanyName, strApplicationTitle & "\Frm" & strLanguage, "lstInfringementsChecked_" & CStr(mi), CStr(True))
        Next
        For mi = 0 To lstEventsFaults.Items.Count - 1
            lstEventsFaults.Items(mi).Checked = GetSetting(strCompanyName, strApplicationTitle & "\Frm" & strLanguage, "lstEventsFaultsChecked_" & CStr(mi), CStr(True))
        Next


        ' Each column of the current language table whose caption differs from strLanguage becomes
        ' a choice, and the column that matches the saved caption is selected as it is added.
        For Each col As DataColumn In dsLanguage.Tables(strLanguage).Columns
            If col.Caption <> strLanguage And col.Caption <> strLanguage Then
                cmbReportsAdditionalLanguage.Items.Add(col.Caption)
                If col.Caption = GetSetting(strCompanyName, strApplicationTitle & "\Frm" & strLanguage, chkReportsAdditionalLanguage.Name & "_" & cmbReportsAdditionalLanguage.Name, "") Then cmbReportsAdditionalLanguage.SelectedIndex = cmbReportsAdditionalLanguage.Items.Count - 1
            End If
        Next
        ' The checkbox is restored only for the TISOffice data source outside BasicVersion;
        ' otherwise it keeps the state it already has.
        If DataSource = DataSourceType.TISOffice And Not BasicVersion Then chkReportsAdditionalLanguage.Checked = GetSetting(strCompanyName, strApplicationTitle & "\Frm" & strLanguage, chkReportsAdditionalLanguage.Name, CStr(False))

        ' This option is stored under a subsection named after chkDetailedList, and the standard
        ' option is set to its complement so that exactly one of the two is on.
        optDriversClose.Checked = GetSetting(strCompanyName, strApplicationTitle & "\Frm" & strLanguage & "\" & chkDetailedList.Name, optDriversClose.Name, CStr(False))
        optDriversStandard.Checked = Not optDriversClose.Checked
    End Sub

#End Region

#Region "Lists - Drivers"
    ''' <summary>
    ''' blnFilledData is False while the bulk options below check or uncheck sites. Without that
    ''' guard, each item change would switch to optSitesSelected and refill drivers and vehicles
    ''' once per site.
    ''' </summary>
    Private Sub lstSites_ItemChecked(ByVal sender As Object, ByVal e As System.Windows.Forms.ItemCheckedEventArgs) Handles lstSites.ItemChecked
        ' Checking optSitesSelected raises its own CheckedChanged, which calls
        ' ListSelectIndividual on lstSites before the refills below run.
        If blnFilledData Then optSitesSelected.Checked = True
        If Not blnFilledData Then Exit Sub
        FillDrivers()
        FillVehicles()
    End Sub

#End Region

#Region "Options"

    ''' <summary>
    ''' Touching a period control selects the radio option it belongs to, and that raises
    ''' CheckedChanged, which rechecks driver and vehicle activity.
    ''' </summary>
    Private Sub dtpPeriodIndividualFrom_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles dtpPeriodIndividualFrom.MouseDown
        optPeriodIndividual.Checked = True
    End Sub

    Private Sub dtpPeriodIndividualTo_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles dtpPeriodIndividualTo.MouseDown
        optPeriodIndividual.Checked = True
    End Sub

    Private Sub udPeriodLastDays_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles udPeriodLastDays.GotFocus
        optPeriodLastDays.Checked = True
    End Sub

    Private Sub udPeriodMonth_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles udPeriodMonth.GotFocus
        optPeriodMonth.Checked = True
    End Sub

    ''' <summary>
    ''' The year spinner belongs to month mode, so focusing it selects optPeriodMonth just as the
    ''' month spinner does.
    ''' </summary>
    Private Sub udPeriodYear_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles udPeriodYear.GotFocus
        optPeriodMonth.Checked = True
    End Sub

#End Region

#Region "Lists"
    ''' <summary>
    ''' Each change to the period mode or values runs both this handler and ListVehicleHasActivity.
    ''' Driver rows are checked unless the detailed list is off, and the TISCompact source is
    ''' checked even then.
    ''' </summary>
    Private Sub ListDriverHasActivity(ByVal sender As Object, ByVal e As System.EventArgs) Handles optPeriodMonth.CheckedChanged, dtpPeriodIndividualTo.ValueChanged, _
                           dtpPeriodIndividualFrom.ValueChanged, optPeriodIndividual.CheckedChanged, udPeriodLastDays.ValueChanged, udPeriodYear.ValueChanged, udPeriodMonth.ValueChanged
        'Verifica (in functie de 'sursa de date' - cunoscute destul de bine in buna parte a lucrarii) daca elementele afisate sunt valide - date calendaristice
        If chkDetailedList.Checked = False And DataSource <> DataSourceType.TISCompact Then Exit Sub

        Dim dateFrom As Date
        Dim dateTo As Date

        ' dateFrom and dateTo are passed to GetSelectedDate, and from there on they bound the
        ' selected period.
        GetSelectedDate(dateFrom, dateTo)

        Dim i As Integer
        Dim j As Integer
        Dim itmWorking As ListViewItem
        For Each itmWorking In lstDrivers.Items
            ' TISOffice and TDCS rows have one extra leading column, so the availability from/to
            ' dates sit at 2/3 instead of 1/2.
            If DataSource = DataSourceType.TISOffice Or DataSource = DataSourceType.TDCS Then
                i = 2
            Else
                i = 1
            End If
            ' Rows without two valid dates go to the Else branch and get all four status cells
            ' red.
            If IsDate(itmWorking.SubItems(i).Text) And IsDate(itmWorking.SubItems(i + 1).Text) Then
                'Available from-to condition
                If (MyCDate(itmWorking.SubItems(i).Text) <= dateFrom And MyCDate(itmWorking.SubItems(i + 1).Text) >= dateFrom) Or (MyCDate(itmWorking.SubItems(i).Text) >= dateFrom And MyCDate(itmWorking.SubItems(i).Text) <= dateTo) Or (MyCDate(itmWorking.SubItems(i + 1).Text) >= dateFrom And MyCDate(itmWorking.SubItems(i + 1).Text) <= dateTo) Then
                    ' The four status columns start at 5 for TISOffice, 4 for TDCS and 3
                    ' otherwise.
                    If DataSource = DataSourceType.TISOffice Then
                        i = 5
                    ElseIf DataSource = DataSourceType.tdcs Then
                        i = 4
                    Else
                        i = 3
                    End If
                    itmWorking.SubItems(i).Text = Translate("NOK", "")
                    itmWorking.SubItems(i).ForeColor = Color.Green
                Else
                    If DataSource = DataSourceType.TISOffice Then
                        i = 5
                    ElseIf DataSource = DataSourceType.tdcs Then
                        i = 4
                    Else
                        i = 3
                    End If
                    itmWorking.SubItems(i).Text = Translate("NOK", "")
                    itmWorking.SubItems(i).ForeColor = Color.Red
                End If

                ' i now points back at the availability end-date column.
                If DataSource = DataSourceType.TISOffice Or DataSource = DataSourceType.TDCS Then
                    i = 3
                Else
                    i = 2
                End If

                Dim weekEndAvailability As Date
                ' The second status column is green when availability ends after dateTo.
                If MyCDate(itmWorking.SubItems(i).Text) > dateTo Then
                    If DataSource = DataSourceType.TISOffice Then
                        i = 6
                    ElseIf DataSource = DataSourceType.tdcs Then
                        i = 5
                    Else
                        i = 4
                    End If

                    itmWorking.SubItems(i).Text = Translate("NOK", "")
                    itmWorking.SubItems(i).ForeColor = Color.Green
                Else
                    If DataSource = DataSourceType.TISOffice Then
                        i = 6
                    ElseIf DataSource = DataSourceType.tdcs Then
                        i = 5
                    Else
                        i = 4
                    End If
                    itmWorking.SubItems(i).Text = Translate("NOK", "")
                    itmWorking.SubItems(i).ForeColor = Color.Red
                End If
                ' DatePart with Monday as first day gives 1 for Monday up to 7 for Sunday, so
                ' subtracting weekday minus 1 lands on the Monday of dateTo's week. For a
                ' Wednesday (3), two days are taken off, and adding 7 gives the following Monday.
                weekEndAvailability = dateTo.AddDays(-DatePart(DateInterval.Weekday, dateTo, FirstDayOfWeek.Monday, FirstWeekOfYear.Jan1) + 1)
                weekEndAvailability = weekEndAvailability.AddDays(7) 'week to date condition
                If DataSource = DataSourceType.TISOffice Or DataSource = DataSourceType.TDCS Then
                    i = 3
                Else
                    i = 2
                End If

                ' The third status column is green when availability ends after the Monday that
                ' follows dateTo's week.
                If MyCDate(itmWorking.SubItems(i).Text) > weekEndAvailability Then
                    If DataSource = DataSourceType.TISOffice Then
                        i = 7
                    ElseIf DataSource = DataSourceType.tdcs Then
                        i = 6
                    Else
                        i = 5
                    End If

                    itmWorking.SubItems(i).Text = Translate("NOK", "")
                    itmWorking.SubItems(i).ForeColor = Color.Green
                Else
                    If DataSource = DataSourceType.TISOffice Then
                        i = 7
                    ElseIf DataSource = DataSourceType.tdcs Then
                        i = 6
                    Else
                        i = 5
                    End If
                    itmWorking.SubItems(i).Text = Translate("NOK", "")
                    itmWorking.SubItems(i).ForeColor = Color.Red
                End If
                Dim monthEndAvailability As Date
                monthEndAvailability = dateTo.AddDays(-DatePart(DateInterval.Weekday, dateTo, FirstDayOfWeek.Monday, FirstWeekOfYear.Jan1) + 1)
                ' This replaces the value from the line above: the result is weekEndAvailability
                ' plus 21 days, four weeks after the Monday of dateTo's week.
                monthEndAvailability = weekEndAvailability.AddDays(21) 'month to date condition
                If DataSource = DataSourceType.TISOffice Or DataSource = DataSourceType.TDCS Then
                    i = 3
                Else
                    i = 2
                End If

                ' The fourth status column is green when availability ends after that four-week
                ' boundary.
                If MyCDate(itmWorking.SubItems(i).Text) > monthEndAvailability Then
                    If DataSource = DataSourceType.TISOffice Then
                        i = 8
                    ElseIf DataSource = DataSourceType.tdcs Then
                        i = 7
                    Else
                        i = 6
                    End If

                    itmWorking.SubItems(i).Text = Translate("NOK", "")
                    itmWorking.SubItems(i).ForeColor = Color.Green
                Else
                    If DataSource = DataSourceType.TISOffice Then
                        i = 8
                    ElseIf DataSource = DataSourceType.tdcs Then
                        i = 7
                    Else
                        i = 6
                    End If
                    itmWorking.SubItems(i).Text = Translate("NOK", "")
                    itmWorking.SubItems(i).ForeColor = Color.Red
                End If
            Else 'If "valid" condition is not verified (from-to)
                If DataSource = DataSourceType.TISOffice Then
                    i = 5
                ElseIf DataSource = DataSourceType.TDCS Then
                    i = 4
                Else
                    i = 3
                End If
                ' j runs over the four status columns starting at i, such as 5 to 8 for TISOffice.
                For j = i To i + 3
                    itmWorking.SubItems(j).Text = Translate("NOK", "")
                    itmWorking.SubItems(j).ForeColor = Color.Red
                Next
            End If
        Next
    End Sub

    ''' <summary>
    ''' Vehicles are handled only while the detailed list is on, whatever the data source. Their
    ''' availability dates are always in columns 2 and 3.
    ''' </summary>
    Private Sub ListVehicleHasActivity(ByVal sender As Object, ByVal e As System.EventArgs) Handles optPeriodMonth.CheckedChanged, dtpPeriodIndividualTo.ValueChanged, _
                           dtpPeriodIndividualFrom.ValueChanged, optPeriodIndividual.CheckedChanged, udPeriodLastDays.ValueChanged, udPeriodYear.ValueChanged, udPeriodMonth.ValueChanged
        If chkDetailedList.Checked = False Then Exit Sub

        Dim dateFrom As Date
        Dim dateTo As Date
        GetSelectedDate(dateFrom, dateTo)

        Dim itmWorking As ListViewItem
        Dim i As Integer

        For Each itmWorking In lstVehicles.Items
            If IsDate(itmWorking.SubItems(2).Text) And IsDate(itmWorking.SubItems(3).Text) Then
                ' With Option Strict Off, the Object returned by IIf converts to Integer. The
                ' first status column is 4 for TDCS and 5 otherwise.
                i = IIf(DataSource = DataSourceType.TDCS, 4, 5)
                If (MyCDate(itmWorking.SubItems(2).Text) <= dateFrom And MyCDate(itmWorking.SubItems(3).Text) >= dateFrom) Or (MyCDate(itmWorking.SubItems(2).Text) >= dateFrom And MyCDate(itmWorking.SubItems(2).Text) <= dateTo) Or (MyCDate(itmWorking.SubItems(3).Text) >= dateFrom And MyCDate(itmWorking.SubItems(3).Text) <= dateTo) Then
                    itmWorking.SubItems(i).Text = Translate("NOK", "")
                    itmWorking.SubItems(i).ForeColor = Color.Green
                Else
                    itmWorking.SubItems(i).Text = Translate("NOK", "")
                    itmWorking.SubItems(i).ForeColor = Color.Red
                End If
                ' The second status column, one to the right, is green when availability ends
                ' after dateTo.
                i = IIf(DataSource = DataSourceType.TDCS, 5, 6)
                If (MyCDate(itmWorking.SubItems(3).Text) > dateTo) Then
                    itmWorking.SubItems(i).Text = Translate("NOK", "")
                    itmWorking.SubItems(i).ForeColor = Color.Green
                Else
                    itmWorking.SubItems(i).Text = Translate("NOK", "")
                    itmWorking.SubItems(i).ForeColor = Color.Red
                End If
            Else
                ' Rows without valid dates get both status columns red.
                For i = IIf(DataSource = DataSourceType.TDCS, 4, 5) To IIf(DataSource = DataSourceType.TDCS, 5, 6)
                    itmWorking.SubItems(i).Text = Translate("NOK", "")
                    itmWorking.SubItems(i).ForeColor = Color.Red
                Next
            End If
        Next
    End Sub

#End Region

#Region "Drivers"
    Private Sub optDriversAll_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles optDriversAll.CheckedChanged
        'Aceasta subrutina permite 'bifarea' tuturor soferilor din baza data aflata pe ecran
        blnFilledData = False
        If optDriversAll.Checked = True Then ListSelectAll(lstDrivers)
        blnFilledData = True
    End Sub

    ''' <summary>
    ''' Selected only calls ListSelectIndividual and leaves blnFilledData alone, so later manual
    ''' checks are handled as user actions.
    ''' </summary>
    Private Sub optDriversSelected_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles optDriversSelected.CheckedChanged
        'Aceasta subrutina permite 'bifarea' manuala a soferilor din baza data aflata pe ecran
        If optDriversSelected.Checked = True Then ListSelectIndividual(lstDrivers)
    End Sub

    Private Sub optDriversNone_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles optDriversNone.CheckedChanged
        'Aceasta subrutina permite 'debifarea' tuturor soferilor din baza data aflata pe ecran
        blnFilledData = False
        If optDriversNone.Checked Then ListSelectNone(lstDrivers)
        blnFilledData = True
    End Sub

#End Region

#Region "Sites"
    ''' <summary>
    ''' Sites change in bulk with the flag off, and then drivers and vehicles are refilled once for
    ''' the new site selection.
    ''' </summary>
    Private Sub optSitesAll_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles optSitesAll.CheckedChanged
        If optSitesAll.Checked Then
            blnFilledData = False
            ListSelectAll(lstSites)
            blnFilledData = True
            FillDrivers()
            FillVehicles()
        End If
    End Sub

    Private Sub optSitesSelected_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles optSitesSelected.CheckedChanged
        If optSitesSelected.Checked = True Then ListSelectIndividual(lstSites)
    End Sub

    ''' <summary>
    ''' The same pattern as optSitesAll, here unchecking every site before refilling drivers and
    ''' vehicles.
    ''' </summary>
    Private Sub optSitesNone_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles optSitesNone.CheckedChanged
        If optSitesNone.Checked Then
            blnFilledData = False
            ListSelectNone(lstSites)
            blnFilledData = True
            FillDrivers()
            FillVehicles()
        End If
    End Sub

#End Region

#Region "Infringements / Events / Faults" 
    ''' <summary>
    ''' Choosing All also clears optInfringementsProfile, so a profile and a bulk selection are not
    ''' both active.
    ''' </summary>
    Private Sub optInfringementsAll_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles optInfringementsAll.CheckedChanged
        If optInfringementsAll.Checked Then
            optInfringementsProfile.Checked = False
            blnFilledData = False
            ListSelectAll(lstInfringements)
            blnFilledData = True
        End If
    End Sub

    Private Sub optInfringementsSelected_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles optInfringementsSelected.CheckedChanged
        If optInfringementsSelected.Checked Then
            optInfringementsProfile.Checked = False
            ListSelectIndividual(lstInfringements)
        End If
        ' This runs on both check and uncheck, so the save button is enabled only while the
        ' infringements list or the events/faults list is in manual selection mode.
        btnInfringementsSaveToProfile.Enabled = optInfringementsSelected.Checked Or optEventsFaultsSelected.Checked
    End Sub

#End Region


#End Region


#End Region

End Class
