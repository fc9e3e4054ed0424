' Restores and stores the form's last-used selections and options through settings helpers.
' LoadSelectedItems reads each stored value back into combo boxes, option buttons, checked lists
' and numeric controls, and SaveSelectedItems writes the same controls back under matching keys.
' Machine-wide defaults go through GetSettingAllUsers and SaveSettingAllUsers; per-user values go
' through GetSetting and SaveSetting under ApplicationName. List items are keyed by position
' ("Report-0", "Report-1", ...), so a stored check belongs to whatever item sits at that index.
' The two select-all handlers clear blnFilledData around bulk checking, and the sites handler then
' refills drivers and vehicles.
Option Strict Off
Option Explicit On

Imports Infringements.CustomFunctions
Imports Infringements.enumerations
Imports Infringements.clsReportsDefinitions
Imports System.Runtime.InteropServices
Imports System.Drawing.Bitmap
Imports System.Drawing.Drawing2D
Imports System.Linq

Imports CrystalDecisions.CrystalReports.Engine
Imports Infringements.CustomEncryption
Imports System.Net.Mail
Imports System.Threading.Thread
Imports Infringements.My.Resources
Imports System.Management

Partial Public Class frmInfringementsTDCS
    Inherits System.Windows.Forms.Form

    Private Sub LoadSelectedItems()

        Dim i, j As Integer
        Dim c As DataColumn
        Dim MonthA As String
        Dim YearA As String
        Dim m As Integer

        ' When Controller is true, the wizard and report type combos keep their current selection,
        ' while the other type combos are restored in every case; a default of 0 selects the first
        ' item.
        If Not Controller Then
            cmbWizardType.SelectedIndex = GetSettingAllUsers(RegKey_ApplicationOptions, RegKey_ApplicationOptions_DefaultWizard, 0)
            cmbReportsType.SelectedIndex = GetSettingAllUsers(RegKey_ApplicationOptions, RegKey_ApplicationOptions_DefaultReport, 0)
        End If
        cmbPeriodType.SelectedIndex = GetSettingAllUsers(RegKey_ApplicationOptions, RegKey_ApplicationOptions_DefaultStats, 0)
        cmbDriversType.SelectedIndex = GetSettingAllUsers(RegKey_ApplicationOptions, RegKey_ApplicationOptions_DefaultDrivers, 0)
        cmbLegislationType.SelectedIndex = GetSettingAllUsers(RegKey_ApplicationOptions, RegKey_ApplicationOptions_DefaultLegislation, 0)
        ' With Option Strict Off, the returned setting is converted implicitly to the Boolean or
        ' Integer that each property needs.
        chkUTC.Checked = GetSettingAllUsers(RegKey_ApplicationOptions, RegKey_ApplicationOptions_UTC, True)
        chkDisplayAETRSelection.Checked = GetSettingAllUsers(RegKey_ApplicationOptions, RegKey_ApplicationOptions_ShowAETR, False)
        chkDontCountPoints.Checked = GetSettingAllUsers(RegKey_ApplicationOptions, RegKey_ApplicationOptions_DontCountPoints, False)
        ' Unlike the options above, show-help is stored per user, and its value also turns the
        ' form's tooltips and the report list's item tooltips on or off.
        chkShowHelp.Checked = GetSetting(ApplicationName, RegKey_ApplicationOptions, RegKey_ApplicationOptions_ShowHelp, True)
        ToolTip1.Active = chkShowHelp.Checked
        lstReports.ShowItemToolTips = chkShowHelp.Checked

        ' Both evaluator combos get the same stored name, but SaveSelectedItems writes back only
        ' cmbEvaluatedBy.Text.
        cmbEvaluatedBy.Text = GetSetting(ApplicationName, RegKey_UserSettings, Registry_EvaluationUser, "")
        cmbEvaluatedByQuick.Text = GetSetting(ApplicationName, RegKey_UserSettings, Registry_EvaluationUser, "")

        ' The codes 1, 2 and 3 match those written by SaveSelectedItems. Any other value, such as
        ' the 0 saved when no period option was checked, leaves the option buttons as they were.
        j = GetSetting(ApplicationName, RegKey_LastSelectedItems, strRegistryLastPeriod, 1)
        If j = 1 Then
            optPeriodMonth.Checked = True
        ElseIf j = 2 Then
            optPeriodIndividual.Checked = True
        ElseIf j = 3 Then
            optPeriodLastDays.Checked = True
        End If

        ' Month and year default to today's. They are applied only when numeric, so a non-numeric
        ' stored string leaves the up-down controls unchanged.
        MonthA = GetSetting(ApplicationName, RegKey_UserSettings, "Evaluation-Month", CStr(System.DateTime.Today.Month))
        YearA = GetSetting(ApplicationName, RegKey_UserSettings, "Evaluation-Year", CStr(System.DateTime.Today.Year))

        If IsNumeric(MonthA) Then udPeriodMonth.Value = CInt(MonthA)
        If IsNumeric(YearA) Then udPeriodYear.Value = CInt(YearA)

        dtpPeriodIndividualFrom.Value = GetSetting(ApplicationName, RegKey_LastSelectedItems, strRegistryLastIndFrom, Today)
        dtpPeriodIndividualTo.Value = GetSetting(ApplicationName, RegKey_LastSelectedItems, strRegistryLastIndTo, Today)

        ' The default expression m = 0 means that with no stored values only the first report is
        ' checked.
        For m = 0 To lstReports.Items.Count - 1
            lstReports.Items(m).Checked = GetSetting(ApplicationName, RegKey_LastSelectedItems, "Report-" & m, m = 0)
        Next m

        CheckDriversVehiclesSelected()

        ' Infringement types and event faults default to checked when no value is stored.
        For i = 0 To lstInfringements.Items.Count - 1
            lstInfringements.Items(i).Checked = GetSetting(ApplicationName, RegKey_LastSelectedItems, "Infringement Type-" & i, True)
        Next i
        For j = 0 To lstEventsFaults.Items.Count - 1
            lstEventsFaults.Items(j).Checked = GetSetting(ApplicationName, RegKey_LastSelectedItems, "Event Fault-" & j, True)
        Next j

        ' The extra-language choices are every tblLanguage column caption except English and the
        ' current strLanguage. The stored choice is selected as it is added, so its index is Count
        ' - 1; if it is not found, nothing is selected. The combo is not cleared first, so each
        ' call appends captions.
        For Each c In dsLanguage.Tables("tblLanguage").Columns
            If c.Caption <> "English" And c.Caption <> strLanguage Then
                cmbReportsAdditionalLanguage.Items.Add(c.Caption)
                If c.Caption = GetSetting(ApplicationName, RegKey_CurrentCourtSummons, "AdditionalLanguage", "") Then cmbReportsAdditionalLanguage.SelectedIndex = cmbReportsAdditionalLanguage.Items.Count - 1
            End If
        Next c

        udMinimumOverspeed.Value = GetSetting(ApplicationName, RegKey_ApplicationOptions, RegKey_ApplicationOptions_MinimumOverspeed, 1)
        chkImmediateSpeed.Checked = GetSetting(ApplicationName, RegKey_ApplicationOptions, RegKey_ApplicationOptions_ImmediateSpeed, False)
        udImmediateSpeed.Value = GetSetting(ApplicationName, RegKey_ApplicationOptions, RegKey_ApplicationOptions_ImmediateSpeedAmount, 60)
        udImmediateSpeedTime.Value = GetSetting(ApplicationName, RegKey_ApplicationOptions, RegKey_ApplicationOptions_ImmediateSpeedTime, 24)
        optImmediateSpeedMinutes.Checked = GetSetting(ApplicationName, RegKey_ApplicationOptions, RegKey_ApplicationOptions_ImmediateSpeedTimeMinutes, False)
        ' Hours is set as the inverse of minutes, so exactly one of the two options ends up
        ' checked.
        optImmediateSpeedHours.Checked = Not optImmediateSpeedMinutes.Checked
        ChangeImmediateSpeed()

        ' The quick controls copy the main ones after ChangeImmediateSpeed has run. Only the main
        ' controls are saved, so the quick values are always derived from them.
        chkImmediateSpeedQuick.Checked = chkImmediateSpeed.Checked
        udImmediateSpeedQuick.Value = udImmediateSpeed.Value
        udImmediateSpeedTimeQuick.Value = udImmediateSpeedTime.Value
        optImmediateSpeedMinutesQuick.Checked = optImmediateSpeedMinutes.Checked
        optImmediateSpeedHoursQuick.Checked = optImmediateSpeedHours.Checked
        ChangeImmediateSpeedQuick()

        ' Restored last from its integer form, as written by SaveSelectedItems; a default of 0 is
        ' Normal.
        WindowState = GetSetting(ApplicationName, RegKey_UserSettings, RegKey_WindowState, 0)

    End Sub

    Private Sub SaveSelectedItems()

        Dim i, j As Integer

        ' A SelectedIndex of -1 (no selection) is skipped, so the previous stored index survives
        ' instead of -1 being written and later assigned back on load.
        If cmbWizardType.SelectedIndex > -1 Then SaveSettingAllUsers(RegKey_ApplicationOptions, RegKey_ApplicationOptions_DefaultWizard, cmbWizardType.SelectedIndex)
        If cmbReportsType.SelectedIndex > -1 Then SaveSettingAllUsers(RegKey_ApplicationOptions, RegKey_ApplicationOptions_DefaultReport, cmbReportsType.SelectedIndex)
        If cmbPeriodType.SelectedIndex > -1 Then SaveSettingAllUsers(RegKey_ApplicationOptions, RegKey_ApplicationOptions_DefaultStats, cmbPeriodType.SelectedIndex)
        If cmbDriversType.SelectedIndex > -1 Then SaveSettingAllUsers(RegKey_ApplicationOptions, RegKey_ApplicationOptions_DefaultDrivers, cmbDriversType.SelectedIndex)
        If cmbLegislationType.SelectedIndex > -1 Then SaveSettingAllUsers(RegKey_ApplicationOptions, RegKey_ApplicationOptions_DefaultLegislation, cmbLegislationType.SelectedIndex)
        SaveSettingAllUsers(RegKey_ApplicationOptions, RegKey_ApplicationOptions_UTC, chkUTC.Checked)
        SaveSettingAllUsers(RegKey_ApplicationOptions, RegKey_ApplicationOptions_ShowAETR, chkDisplayAETRSelection.Checked)
        SaveSettingAllUsers(RegKey_ApplicationOptions, RegKey_ApplicationOptions_DontCountPoints, chkDontCountPoints.Checked)

        SaveSetting(ApplicationName, RegKey_UserSettings, Registry_EvaluationUser, cmbEvaluatedBy.Text)

        ' i starts at 0, so when no period option is checked, 0 is saved and LoadSelectedItems
        ' ignores it.
        i = 0
        If optPeriodMonth.Checked Then
            i = 1
        ElseIf optPeriodIndividual.Checked Then
            i = 2
        ElseIf optPeriodLastDays.Checked Then
            i = 3
        End If
        SaveSetting(ApplicationName, RegKey_LastSelectedItems, strRegistryLastPeriod, CStr(i))
        SaveSetting(ApplicationName, RegKey_UserSettings, "Evaluation-Month", CStr(udPeriodMonth.Value))
        SaveSetting(ApplicationName, RegKey_UserSettings, "Evaluation-Year", CStr(udPeriodYear.Value))
        ' The dates are converted implicitly when stored and are assigned back to the pickers'
        ' Value on load.
        SaveSetting(ApplicationName, RegKey_LastSelectedItems, strRegistryLastIndFrom, dtpPeriodIndividualFrom.Value)
        SaveSetting(ApplicationName, RegKey_LastSelectedItems, strRegistryLastIndTo, dtpPeriodIndividualTo.Value)
        ' Keys are built from the item index exactly as in LoadSelectedItems. If the item count
        ' changes between sessions, the extra keys are ignored or the new items fall back to
        ' defaults.
        For j = 0 To lstReports.Items.Count - 1
            SaveSetting(ApplicationName, RegKey_LastSelectedItems, "Report-" & j, CStr(lstReports.Items(j).Checked))
        Next j
        For i = 0 To lstInfringements.Items.Count - 1
            SaveSetting(ApplicationName, RegKey_LastSelectedItems, "Infringement Type-" & i, CStr(lstInfringements.Items(i).Checked))
        Next i
        For j = 0 To lstEventsFaults.Items.Count - 1
            SaveSetting(ApplicationName, RegKey_LastSelectedItems, "Event Fault-" & j, CStr(lstEventsFaults.Items(j).Checked))
        Next j

        ' The combo's Text is saved, which is empty when no language is selected, and so matches
        ' no caption on the next load.
        SaveSetting(ApplicationName, RegKey_CurrentCourtSummons, "AdditionalLanguage", cmbReportsAdditionalLanguage.Text)

        SaveSetting(ApplicationName, RegKey_ApplicationOptions, RegKey_ApplicationOptions_MinimumOverspeed, udMinimumOverspeed.Value)
        SaveSetting(ApplicationName, RegKey_ApplicationOptions, RegKey_ApplicationOptions_ImmediateSpeed, chkImmediateSpeed.Checked)
        SaveSetting(ApplicationName, RegKey_ApplicationOptions, RegKey_ApplicationOptions_ImmediateSpeedAmount, udImmediateSpeed.Value)
        SaveSetting(ApplicationName, RegKey_ApplicationOptions, RegKey_ApplicationOptions_ImmediateSpeedTime, udImmediateSpeedTime.Value)
        SaveSetting(ApplicationName, RegKey_ApplicationOptions, RegKey_ApplicationOptions_ImmediateSpeedTimeMinutes, optImmediateSpeedMinutes.Checked)

        ' The WindowState enum is stored as its integer so that LoadSelectedItems can assign the
        ' number back.
        SaveSetting(ApplicationName, RegKey_UserSettings, RegKey_WindowState, CInt(WindowState))

    End Sub

    Private Sub btnReportsSelectAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnReportsSelectAll.Click
        ' blnFilledData is false only while every report is being checked, and is set back to true
        ' afterwards.
        blnFilledData = False
        ListSelectAll(lstReports)
        blnFilledData = True
    End Sub

    Private Sub btnReportsSelectNone_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnReportsSelectNone.Click
        ' Unlike select-all, clearing the reports leaves blnFilledData unchanged.
        ListSelectNone(lstReports)
    End Sub

    Private Sub btnSitesSelectAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSitesSelectAll.Click
        blnFilledData = False
        ListSelectAll(lstSites)
        blnFilledData = True
        ' The driver and vehicle lists are refilled only after all sites are checked and
        ' blnFilledData is true again.
        Call FillDrivers()
        Call FillVehicles()
    End Sub

End Class
