' Records exported reports, turns the period options into date ranges, builds legend text, and
' keeps named infringement/events-fault profiles for the infringements form. Each saved report is
' written to the temp folder and logged as a row in the dsReps "Reports" table. Profiles live in
' application settings under "InfringementsProfile", keyed by a 1-based profile number and each
' list item's 0-based index, with "Profiles Counter" holding how many exist. ListProfiles rebuilds
' the combo from that counter, and the combo's selection reloads the checkboxes. Option handlers
' clear blnFilledData around bulk check changes and untick the profile option, so list state and
' profile choice stay in step.
Option Strict Off
Option Explicit On
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared

Imports System.Windows.Forms
Imports System.Data.OleDb
Imports System.Text.RegularExpressions

Partial Public Class frmInfringements
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Does nothing unless the SaveAutomaticallyToPDF setting is true, and it counts as true when
    ''' the setting is absent. intReportID is raised before the export, so the file name and the
    ''' row's ReportID match: if it was 4, the file is temp\5 and the row gets ReportID 5. rpt is
    ''' late bound under Option Strict Off, so ExportToDisk is resolved at run time. The row records
    ''' the period, driver group, evaluator text and drivers-closed choice as they stand at save
    ''' time.
    ''' </summary>
    Private Sub SaveReport(ByVal rpt As Object, ByVal ReportType As String)
        If GetSetting(System.Windows.Forms.Application.ProductName, "Reports", "SaveAutomaticallyToPDF", True) Then
            intReportID += 1
            rpt.ExportToDisk(AppPath & "temp\" & CStr(intReportID), True)
            Dim r As DataRow = dsReps.Tables("Reports").NewRow
            r("ReportID") = intReportID
            r("ReportType") = ReportType
            r("DateFrom") = datReportFrom
            r("DateTo") = datReportTo
            r("DriverGroupID") = intDriverGroupID
            r("DateCreated") = Now
            r("CompanyName") = cmbEvaluatedBy.Text
            r("DriversClosed") = optDriversClose.Checked
            dsReps.Tables("Reports").Rows.Add(r)
        End If
    End Sub

    'return the number of days selections for each selected (checked) driver
    Private Function AllSelectedDays() As Integer
        Dim dayMax As Date
        Dim dayMin As Date
        Dim TotalDays As Integer = 0

        GetSelectedDate(dayMin, dayMax)

        ' DateDiff counts day boundaries, so the first to the 31st of a month gives 30, not 31. If
        ' no period option is checked, both dates stay at the Date default and the result is 0.
        TotalDays = DateDiff(DateInterval.Day, dayMin, dayMax)

        '---- multiply the total days for each selected (checked) driver
        TotalDays = TotalDays * lstDrivers.CheckedItems.Count

        Return TotalDays
    End Function

    'returns a string for a part (1st part:detectors offences, 2nd part: drivers offences)
    'intNumber=1 if the legend for the regular language
    'intNumber=2 if the legend for a second language
    Private Function LegendString(ByVal intPart As Integer, ByVal intNumber As Integer, ByVal strSecondLanguage As String) As String
        Dim LegendStr As String = ""
        Dim InfIndexMin As Integer = 0
        ' Part 1 covers list indexes 0 to 6, and any other part starts at 7 and runs to the last
        ' item. Part 2 produces an empty string when the list has 8 or fewer items... more
        ' exactly, when it has 7 or fewer items.
        Dim InfIndexMax As Integer = 6

        'If the form is called for the driver infringements, change the values
        If intPart = 2 Then
            InfIndexMin = 7
            InfIndexMax = lstInfringements.Items.Count - 1
        End If
        For I As Integer = InfIndexMin To InfIndexMax
            If intNumber = 1 Then
                ' Each legend line is the item's description, then its code in parentheses, then
                ' the regulation abbreviation when one exists.
                LegendStr &= lstInfringements.Items(I).SubItems(1).Text
                LegendStr &= " (" & lstInfringements.Items(I).Text

                'If the code is greater than the legislation minimum, show the legislation code
                If Infringement.InfringementRegulationAbbr(I, strLanguage, cmbLegislationType.SelectedIndex, False).MaximumLength > 0 Then
                    LegendStr &= ", " & Infringement.InfringementRegulationAbbr(I, strLanguage, cmbLegislationType.SelectedIndex, _
                                                                                dtpPeriodIndividualFrom.Value >= dat561) & ")"
                End If
            Else
                ' The second-language branch translates the description and the code from
                ' strLanguage into strSecondLanguage, then looks up the abbreviation in the second
                ' language.
                LegendStr &= TranslateFromTo(lstInfringements.Items(I).SubItems(1).Text, strLanguage, strSecondLanguage, "")
                LegendStr &= " (" & TranslateFromTo(lstInfringements.Items(I).Text, strLanguage, strSecondLanguage, "")
                'If the code is greater than the legislation minimum, show the legislation code
                If Infringement.InfringementRegulationAbbr(I, strSecondLanguage, cmbLegislationType.SelectedIndex, False).MaximumLength > 0 Then
                    LegendStr &= ", " & Infringement.InfringementRegulationAbbr(I, strSecondLanguage, cmbLegislationType.SelectedIndex, _
                                                                                dtpPeriodIndividualFrom.Value >= dat561) & ")"
                End If
            End If
            LegendStr &= vbNewLine
        Next I

        Return LegendStr
    End Function

    'Work out the selected start and end date from what the user has chose
    Public Sub GetSelectedDate(ByRef datFrom As Date, ByRef datTo As Date)
        ' The month option spans day 1 to the month's last day, which DaysInMonth works out with
        ' leap years included: month 2 of a leap year gives day 1 to day 29. If no option is
        ' checked, the ByRef arguments keep whatever values the caller passed in.
        If optPeriodMonth.Checked Then
            datFrom = DateSerial(System.Convert.ToInt32(udPeriodYear.Value), System.Convert.ToInt32(udPeriodMonth.Value), 1)
            datTo = DateSerial(System.Convert.ToInt32(udPeriodYear.Value), System.Convert.ToInt32(udPeriodMonth.Value), _
                Date.DaysInMonth(System.Convert.ToInt32(udPeriodYear.Value), System.Convert.ToInt32(udPeriodMonth.Value)))
        ElseIf optPeriodIndividual.Checked Then
            datFrom = dtpPeriodIndividualFrom.Value
            datTo = dtpPeriodIndividualTo.Value
        ElseIf optPeriodLastDays.Checked Then
            ' N last days reaches back N days from today, so 7 spans eight calendar dates.
            ' DateDiff still reports 7 for it.
            datFrom = Today.AddDays(-udPeriodLastDays.Value)
            datTo = Today
        End If
    End Sub

    Private Sub btnSettings_Click(ByVal sender As System.Object, ByVal e As System.EventArgs
            ) Handles btnSettings.Click
        ' This uses the default form instance, so repeated clicks show the same frmSettings
        ' instead of creating new ones.
        frmSettings.Show()
    End Sub

    Private Sub gpbSites_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs
            ) Handles gpbSites.Enter

    End Sub

    Private Sub optReportsAll_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs
            ) Handles optReportsAll.CheckedChanged
        ' blnFilledData stays False only while the whole list is being checked, and it is set back
        ' to True afterwards.
        blnFilledData = False
        If optReportsAll.Checked = True Then
            ListSelectAll(lstReports)
        End If
        blnFilledData = True
    End Sub

    Private Sub optReportsSelected_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs
            ) Handles optReportsSelected.CheckedChanged
        If optReportsSelected.Checked = True Then
            ListSelectIndividual(lstReports)
        End If
    End Sub

    Private Sub optReportsNone_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs
            ) Handles optReportsNone.CheckedChanged
        blnFilledData = False
        If optReportsNone.Checked = True Then
            ListSelectNone(lstReports)
        End If
        blnFilledData = True
    End Sub

    'Infringements
    Private Sub optInfringementsProfile_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs
            ) Handles optInfringementsProfile.CheckedChanged
        ' Choosing a profile enables the combo and clears every other infringement and
        ' events-fault option and both lists. Only then does it reload the profile names, so the
        ' lists are filled only from the profile that gets selected.
        cmbInfringementsProfile.Enabled = optInfringementsProfile.Checked
        If optInfringementsProfile.Checked Then
            optInfringementsAll.Checked = False
            optInfringementsSelected.Checked = False
            optInfringementsNone.Checked = False
            optEventsFaultsAll.Checked = False
            optEventsFaultsSelected.Checked = False
            optEventsFaultsNone.Checked = False
            ListSelectNone(lstInfringements)
            ListSelectNone(lstEventsFaults)
            ListProfiles()
        End If
    End Sub

    ''' <summary>
    ''' The current combo text is kept so the same name can be reselected after the rebuild. If two
    ''' profiles share that name, the later one wins. Missing names fall back to "Profile n". A
    ''' counter of 0 leaves the combo empty.
    ''' </summary>
    Private Sub ListProfiles(Optional ByVal ShowNew As Boolean = False)
        Dim i As Integer
        Dim str As String

        str = cmbInfringementsProfile.Text
        cmbInfringementsProfile.Items.Clear()
        For i = 1 To CInt(GetSetting(System.Windows.Forms.Application.ProductName, "InfringementsProfile", "Profiles Counter", 0))
            cmbInfringementsProfile.Items.Add(GetSetting(System.Windows.Forms.Application.ProductName, _
                "InfringementsProfile", "Profile Name " & i, "Profile " & i))
            If Not ShowNew Then
                If cmbInfringementsProfile.Items(cmbInfringementsProfile.Items.Count - 1) = str Then
                    cmbInfringementsProfile.SelectedIndex = cmbInfringementsProfile.Items.Count - 1
                End If
            End If
        Next i
        'show the last added item
        If ShowNew Then cmbInfringementsProfile.SelectedIndex = cmbInfringementsProfile.Items.Count - 1
    End Sub

    Private Sub cmbInfringementsProfile_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs
            ) Handles cmbInfringementsProfile.SelectedIndexChanged
        Dim i As Integer
        For i = 0 To lstInfringements.Items.Count - 1
            ' SelectedIndex+1 converts the combo position to the 1-based profile number. Keys that
            ' are missing default to False, so list items added after a profile was saved come up
            ' unchecked. An index of -1 reads profile 0, which is never written, so every item is
            ' unchecked.
            lstInfringements.Items(i).Checked = CBool(GetSetting(System.Windows.Forms.Application.ProductName, _
                "InfringementsProfile", "Profile Infringement " & CStr(cmbInfringementsProfile.SelectedIndex + 1) & _
                " Item " & CStr(i), CStr(False)))
        Next i
        For i = 0 To lstEventsFaults.Items.Count - 1
            lstEventsFaults.Items(i).Checked = CBool(GetSetting(System.Windows.Forms.Application.ProductName, _
                "InfringementsProfile", "Profile EventsFaults " & CStr(cmbInfringementsProfile.SelectedIndex + 1) & _
                " Item " & CStr(i), CStr(False)))
        Next i
    End Sub

    Private Sub btnInfringementsSaveToProfile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs
            ) Handles btnInfringementsSaveToProfile.Click
        Dim i, intNo As Integer
        Dim sName As String

        ' At least one checked item in either list is required, so a profile is never saved
        ' completely empty.
        If (lstInfringements.CheckedItems.Count = 0 And lstEventsFaults.CheckedItems.Count = 0) Then
            MsgBox(Translate("Please select some infringements/EventsFaults first", ""), MsgBoxStyle.Exclamation)
            lstInfringements.Focus()
            Exit Sub
        End If

        'set the number of profiles
        intNo = GetSetting(System.Windows.Forms.Application.ProductName, "InfringementsProfile", "Profiles Counter", 0) + 1
        ' The new profile number is the counter plus one: with 2 profiles stored, it becomes 3.
        ' InputBox returns an empty string on Cancel, so leaving here writes nothing and leaves
        ' the counter unchanged.
        sName = InputBox(Translate("Infringements Profile Name", ""), "", Translate("Profile", "") & " " & CStr(intNo))
        If sName.Length = 0 Then Exit Sub

        SaveSetting(System.Windows.Forms.Application.ProductName, "InfringementsProfile", "Profile Name " & CStr(intNo), sName)

        'save profiles
        For i = 0 To lstInfringements.Items.Count - 1
            SaveSetting(System.Windows.Forms.Application.ProductName, "InfringementsProfile", "Profile Infringement " & _
                CStr(intNo) & " Item " & CStr(i), CStr(lstInfringements.Items(i).Checked))
        Next i
        For i = 0 To lstEventsFaults.Items.Count - 1
            SaveSetting(System.Windows.Forms.Application.ProductName, "InfringementsProfile", "Profile EventsFaults " & _
                CStr(intNo) & " Item " & CStr(i), CStr(lstEventsFaults.Items(i).Checked))
        Next i
        ' The counter is written only after every item key, so ListProfiles counts the new profile
        ' only once all its keys exist.
        SaveSetting(System.Windows.Forms.Application.ProductName, "InfringementsProfile", "Profiles Counter", CStr(intNo))

        Call ListProfiles(True)
        ' This raises the profile option's handler only if it was not already checked. That
        ' handler clears both lists and rebuilds the combo again.
        optInfringementsProfile.Checked = True
    End Sub

    '- reset all control to default settings
    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs
            ) Handles btnCancel.Click

        ' --- restore at default all form control

        '- 'Select Reports Sites' group
        optSitesNone.Checked = True
        ' Sites ends up on Selected, after first passing through None.
        optSitesSelected.Checked = True

        '- 'Select Report Period' group 
        optPeriodMonth.Checked = True
        ' The period resets to the current month and year, and both individual dates reset to
        ' today.
        udPeriodMonth.Value = Date.Today.Month
        udPeriodYear.Value = Date.Today.Year
        dtpPeriodIndividualFrom.Value = Date.Today
        dtpPeriodIndividualTo.Value = Date.Today

        '- 'Select Report Type' group
        optReportsAll.Checked = True

        '- Select the 'Infringements' group
        optDriversSelected.Checked = True
        optInfringementsAll.Checked = True

        '- Evaluated by ...
        cmbEvaluatedBy.Text = ""

        '- enable / disable also the additional language controls
        chkReportsAdditionalLanguage.Checked = False

        optEventsFaultsAll.Checked = True
    End Sub

    Private Sub btnEvaluationDetails_Click(ByVal sender As System.Object, ByVal e As System.EventArgs
            ) Handles btnEvaluationDetails.Click
        ' A new frmEvaluationDetails instance opens on every click.
        Dim f As New frmEvaluationDetails

        f.Show()
    End Sub

    Private Sub lstDrivers_ColumnClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ColumnClickEventArgs
            ) Handles lstDrivers.ColumnClick
        ' Determine if clicked column is already the column that is being sorted.
        If (e.Column = lvwColumnSorter.SortColumn) Then
            ' Switch the current sort direction for this column.
            If (lvwColumnSorter.Order = SortOrder.Ascending) Then
                ' Order alternates between Ascending and Descending, and a newly clicked column
                ' starts at Ascending. lvwColumnSorter must already be assigned before the first click.
                lvwColumnSorter.Order = SortOrder.Descending
            Else
                lvwColumnSorter.Order = SortOrder.Ascending
            End If
        Else
            ' Set the column number that is to be sorted.
            lvwColumnSorter.SortColumn = e.Column
            lvwColumnSorter.Order = SortOrder.Ascending
        End If

        ' Perform the sort with these new sort options.
        lstDrivers.Sort()
    End Sub

    Private Sub btnLegislation_Click(ByVal sender As System.Object, ByVal e As System.EventArgs
            ) Handles btnLegislation.Click
        ' Passing Me makes this form the owner of frmLegislation.
        frmLegislation.Show(Me)
    End Sub

    Private Sub chkReportsAdditionalLanguage_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs
            ) Handles chkReportsAdditionalLanguage.CheckedChanged
        cmbReportsAdditionalLanguage.Enabled = chkReportsAdditionalLanguage.Checked
    End Sub

    Private Sub optEventsFaultsAll_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs
            ) Handles optEventsFaultsAll.CheckedChanged
        ' Acts only when the option becomes checked, and unticks the profile option, since a
        ' manual choice replaces the profile.
        If optEventsFaultsAll.Checked Then
            blnFilledData = False
            ListSelectAll(lstEventsFaults)
            blnFilledData = True
            optInfringementsProfile.Checked = False
        End If
    End Sub

    Private Sub optEventsFaultsSelected_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs
            ) Handles optEventsFaultsSelected.CheckedChanged
        If optEventsFaultsSelected.Checked Then
            ListSelectIndividual(lstEventsFaults)
            optInfringementsProfile.Checked = False
        End If

        ' This runs on both checking and unchecking. The save button is enabled only while one of
        ' the two "Selected" options is checked.
        btnInfringementsSaveToProfile.Enabled = optInfringementsSelected.Checked Or optEventsFaultsSelected.Checked
    End Sub

    Private Sub optEventsFaultsNone_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs
            ) Handles optEventsFaultsNone.CheckedChanged
        'important, otherwise it will ask to save to profile too many times
        If optEventsFaultsNone.Checked Then
            blnFilledData = False
            ListSelectNone(lstEventsFaults)
            blnFilledData = True
            optInfringementsProfile.Checked = False
        End If
    End Sub

    ''' <summary>
    ''' Returns False when nothing is checked. Items whose text is not numeric are skipped. CInt
    ''' rounds text such as "3.6" to 4, so that item matches ID 4.
    ''' </summary>
    Private Function SelectedFault(ByVal intFaultID As Integer) As Boolean
        SelectedFault = False
        For i As Integer = 0 To lstEventsFaults.CheckedItems.Count - 1
            If IsNumeric(lstEventsFaults.CheckedItems(i).Text) Then
                If CInt(lstEventsFaults.CheckedItems(i).Text) = intFaultID Then
                    SelectedFault = True
                    Exit For
                End If
            End If
        Next i
    End Function

    Private Sub chkShowHelp_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs
            ) Handles chkShowHelp.CheckedChanged
        ' The choice is stored as the text "True" or "False" under Options and applies at once to
        ' the form tooltips and the report list tooltips.
        SaveSetting(System.Windows.Forms.Application.ProductName, "Options", "Show Tool Tips", CStr(chkShowHelp.Checked))
        ToolTip1.Active = chkShowHelp.Checked
        lstReports.ShowItemToolTips = chkShowHelp.Checked
    End Sub

    Private Sub btnCompanyDB_Click(ByVal sender As System.Object, ByVal e As System.EventArgs
            ) Handles btnCompanyDB.Click
        Dim f As New frmCompanies

        f.Show()
    End Sub

    Private Sub txtSitesFind_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs
    ) Handles txtSitesFind.TextChanged
        ' FindItemWithText returns the first item whose text begins with the typed text. Nothing
        ' changes when no item matches.
        Dim found As ListViewItem = lstSites.FindItemWithText(txtSitesFind.Text)

        If Not IsNothing(found) Then
            found.Selected = True
            lstSites.EnsureVisible(found.Index)
        End If
    End Sub

    Private Sub lstSites_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs
            ) Handles lstSites.SelectedIndexChanged
    End Sub

    Private Sub chkAssignDrivers_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs
            ) Handles chkAssignDrivers.CheckedChanged
        ' The company combo and the assign button follow the checkbox together. Focus moves to the
        ' combo only when the box is ticked.
        cmbAssignDriversCompanies.Enabled = chkAssignDrivers.Checked
        btnAssignDrivers.Enabled = chkAssignDrivers.Checked
        If chkAssignDrivers.Checked Then cmbAssignDriversCompanies.Focus()
    End Sub

End Class
