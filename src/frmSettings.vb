' Saves the settings dialog when Save is clicked. Each control's state is written through
' SaveSetting under the application key and section, or through SaveSettingAllUsers under fixed
' "Software\Infringements" paths. Most values are written unconditionally. The TDCS location,
' driver selection, language, database connection and sites source are first compared with their
' stored values, so only real changes trigger follow-up work. A TDCS location or folder change
' refreshes sites through frmInfringements.FillSites, while the other changes ask the user whether
' to exit; any Yes makes the handler call Application.Exit after every value is saved.
Partial Public Class frmSettings
    Inherits System.Windows.Forms.Form

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        ' Set True when the user answers Yes to an exit question. Once True, the driver-selection,
        ' database and sites questions are skipped, and the final check ends the application.
        Dim fRefreshAndExit As Boolean = False
        ' Checked and Value are stored as their string forms, e.g. True as "True" and 45 as "45".
        ' DetectUnknownActivities reads the next three, and Driver the overlap tolerance under Options.
        SaveSetting(gc_strAppRegistryKey, gc_strAppRegistrySection, "DoNotApplySkipUnknownIfTimeReasonable", chkSettingsUnknownActivityBreak.Checked)
        SaveSetting(gc_strAppRegistryKey, gc_strAppRegistrySection, "UnknownTimeMax", udSettingsUnknownActivityBreakDuration.Value)
        SaveSetting(gc_strAppRegistryKey, gc_strAppRegistrySection, "SkipUnknownIfTimeReasonable", optSettingsUnknownActivityBreak.Checked)
        SaveSetting(gc_strAppRegistryKey, "Options", "ActivityOverlapTolerance", udSettingsActivityOverlap.Value)
        SaveSetting(gc_strAppRegistryKey, gc_strAppRegistrySection, "SettingsDailyRest", udSettingsDailyRest.Value)
        SaveSetting(gc_strAppRegistryKey, gc_strAppRegistrySection, "SettingsDailyRestByUser", chkSettingsDailyRestByUser.Checked)
        SaveSetting(gc_strAppRegistryKey, gc_strAppRegistrySection, "SettingsWeeklyRest", udSettingsWeeklyRest.Value)
        SaveSetting(gc_strAppRegistryKey, gc_strAppRegistrySection, "SettingsOptimalWorktimeUsageMinDriving", udSettingsOptimalWorktimeUsageMinDriving.Value)
        SaveSetting(gc_strAppRegistryKey, gc_strAppRegistrySection, "SettingsOptimalWorktimeUsageMaxBreak", udSettingsOptimalWorktimeUsageMaxBreak.Value)
        SaveSetting(gc_strAppRegistryKey, gc_strAppRegistrySection, "SettingsOptimalWorktimeUsageMaxDailyRest", udSettingsOptimalWorktimeUsageMaxDailyRest.Value)
        SaveSetting(gc_strAppRegistryKey, gc_strAppRegistrySection, "SettingsSpeedCheck", udSettingsSpeedCheck.Value)
        SaveSetting(gc_strAppRegistryKey, gc_strAppRegistrySection, "SettingsSpeedCheckFromTachograph", chkSettingsSpeedCheckFromTachograph.Checked)
        SaveSetting(gc_strAppRegistryKey, gc_strAppRegistrySection, "SettingsInfringementsProtocol", txtSettingsInfringementsProtocolText.Text)
        SaveSetting(gc_strAppRegistryKey, gc_strAppRegistrySection, "InfringementsListRefresh", chkListRefresh.Checked)
        SaveSetting(gc_strAppRegistryKey, gc_strAppRegistrySection, "WarningProtocol1Name", txtWarningProtocolName.Text)
        ' Warning protocol 1 has four slots. Each slot's number ties chkWarningN, udPointsN and
        ' txtWarningN to its Use, Points and Text keys, so a new slot needs all three keys.
        SaveSetting(gc_strAppRegistryKey, gc_strAppRegistrySection, "WarningProtocol1-1Use", chkWarning1.Checked)
        SaveSetting(gc_strAppRegistryKey, gc_strAppRegistrySection, "WarningProtocol1-2Use", chkWarning2.Checked)
        SaveSetting(gc_strAppRegistryKey, gc_strAppRegistrySection, "WarningProtocol1-3Use", chkWarning3.Checked)
        SaveSetting(gc_strAppRegistryKey, gc_strAppRegistrySection, "WarningProtocol1-4Use", chkWarning4.Checked)
        SaveSetting(gc_strAppRegistryKey, gc_strAppRegistrySection, "WarningProtocol1Points1", udPoints1.Value)
        SaveSetting(gc_strAppRegistryKey, gc_strAppRegistrySection, "WarningProtocol1Points2", udPoints2.Value)
        SaveSetting(gc_strAppRegistryKey, gc_strAppRegistrySection, "WarningProtocol1Points3", udPoints3.Value)
        SaveSetting(gc_strAppRegistryKey, gc_strAppRegistrySection, "WarningProtocol1Points4", udPoints4.Value)
        SaveSetting(gc_strAppRegistryKey, gc_strAppRegistrySection, "WarningProtocol1Warning1Text", txtWarning1.Text)
        SaveSetting(gc_strAppRegistryKey, gc_strAppRegistrySection, "WarningProtocol1Warning2Text", txtWarning2.Text)
        SaveSetting(gc_strAppRegistryKey, gc_strAppRegistrySection, "WarningProtocol1Warning3Text", txtWarning3.Text)
        SaveSetting(gc_strAppRegistryKey, gc_strAppRegistrySection, "WarningProtocol1Warning4Text", txtWarning4.Text)
        SaveSetting(gc_strAppRegistryKey, gc_strAppRegistrySection, "FreeDaysText", txtSettingsFreeDaysText.Text)
        SaveSetting(gc_strAppRegistryKey, gc_strAppRegistrySection, "SettingsSecurityBreakFromPassive", chkSettingsSecurityBreakFromPassive.Checked)
        SaveSetting(gc_strAppRegistryKey, gc_strAppRegistrySection, "SettingsSecurityBreakFromActive", chkSettingsSecurityBreakFromActive.Checked)
        SaveSetting(gc_strAppRegistryKey, gc_strAppRegistrySection, "SettingsSecurityBreak2DriversFromPassive", chkSettingsSecurityBreak2DriversFromPassive.Checked)
        SaveSetting(gc_strAppRegistryKey, gc_strAppRegistrySection, "Settings6DrivingDay.5.4", opt6DrivingDays54.Checked)
        SaveSetting(gc_strAppRegistryKey, gc_strAppRegistrySection, "SettingsMinParking", udMinParking.Value)
        ' Values from here on that go through SaveSettingAllUsers use the fixed path
        ' "Software\Infringements\Settings" instead of gc_strAppRegistryKey and a section. The
        ' comparisons further down read them back with GetSettingAllUsers and the same path.
        SaveSettingAllUsers("Software\Infringements\Settings", "HardwareKeyLocal", optHardwareKeyLocal.Checked)
        SaveSettingAllUsers("Software\Infringements\Settings", "ServerName", txtServerName.Text)
        SaveSetting(gc_strAppRegistryKey, gc_strAppRegistrySection, "DoubleMannedFilter", udDoubleMannedFilter.Value)
        SaveSetting(gc_strAppRegistryKey, gc_strAppRegistrySection, "DoubleMannedShiftFilter", udDoubleMannedShiftFilter.Value)
        SaveSettingAllUsers("Software\Infringements\Settings", "DBProtocols", txtDBProtocols.Text)
        SaveSettingAllUsers("Software\Infringements\Settings", "Settings.TISCompactImport", txtSettingsTISCompactImport.Text)
        SaveSettingAllUsers("Software\Infringements\Settings", "Settings.TISCompactCompanyName", txtSettingsTISCompactCompanyName.Text)
        SaveSettingAllUsers("Software\Infringements\Settings", "Settings.TISCompactCurrentLanguage", optSettingsTISCompactCurrentLanguage.Checked)
        SaveSettingAllUsers("Software\Infringements\Settings", "Settings.TISCompactLanguage", cmbSettingsTISCompactLanguage.Text)

        ' AutoArchive is written only when modInfringements.ControllerSlovak is set, into
        ' gc_strAppRegistrySection with "\FreeDays\Checks" appended. Otherwise any stored value is
        ' left as it was.
        If modInfringements.ControllerSlovak Then SaveSetting(gc_strAppRegistryKey, gc_strAppRegistrySection & "\FreeDays\Checks", "AutoArchive", chkAutoArchive.Checked)
        ' fRefresh is computed before the TDCS writes below. After those writes the stored values
        ' would match the form and the test could never be true.
        Dim fRefresh As Boolean = False
        ' The location flag is compared first, with True (local) as the default when nothing is
        ' stored. For example, stored local and a newly chosen server gives False against True, so
        ' a refresh follows. Folder and server fields are compared only when the location is
        ' unchanged, and only for the chosen location.
        If optTDCSLocal.Checked <> GetSettingAllUsers("Software\Infringements\TDCS", "TDCSServerLocation", True) Then
            fRefresh = True
        ElseIf optTDCSLocal.Checked Then
            ' The default path counts as stored, so entering exactly that path on a first save
            ' causes no refresh.
            If txtTDCSLocal.Text <> GetSettingAllUsers("Software\Infringements\TDCS", "TDCSLocalFolder", "c:\_DATA_FOR_INFRINGEMENTS") Then
                fRefresh = True
            End If
        ElseIf optTDCSServer.Checked Then
            ' Or evaluates both comparisons, so both stored values are read. A difference in
            ' either the name or the folder sets fRefresh.
            If (txtTDCSServerName.Text <> GetSettingAllUsers("Software\Infringements\TDCS", "TDCSServerName", "")) Or _
               txtTDCSServerFolder.Text <> GetSettingAllUsers("Software\Infringements\TDCS", "TDCSServerFolder", "") Then
                fRefresh = True
            End If
        End If
        SaveSettingAllUsers("Software\Infringements\TDCS", "TDCSServerLocation", optTDCSLocal.Checked)
        If optTDCSLocal.Checked Then
            SaveSettingAllUsers("Software\Infringements\TDCS", "TDCSLocalFolder", txtTDCSLocal.Text)
        Else
            ' With a server location, the local-folder key still gets a value built from both
            ' server fields. For example, name SRV1 and folder Data give "Serveur SRV1\Data".
            SaveSettingAllUsers("Software\Infringements\TDCS", "TDCSLocalFolder", "Serveur " & txtTDCSServerName.Text & "\" & txtTDCSServerFolder.Text)
        End If
        ' Server name and folder are written whichever location is chosen, so a later switch back
        ' to server compares against the last entered values.
        SaveSettingAllUsers("Software\Infringements\TDCS", "TDCSServerName", txtTDCSServerName.Text)
        SaveSettingAllUsers("Software\Infringements\TDCS", "TDCSServerFolder", txtTDCSServerFolder.Text)

        ' The stored flag defaults to True and is written only when it differs. No earlier step
        ' sets fRefreshAndExit, so this question shows whenever the flag changes.
        If chkTDCSInfringementsDriversSelection.Checked <> GetSettingAllUsers("Software\Infringements\TDCS", "TDCSInfringementsDriversSelection", True) Then
            SaveSettingAllUsers("Software\Infringements\TDCS", "TDCSInfringementsDriversSelection", chkTDCSInfringementsDriversSelection.Checked)
            If Not fRefreshAndExit Then
                If MsgBox(Translate("Le changement ...", ""), MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                    fRefreshAndExit = True
                End If
            End If
        End If

        ' FillSites runs after every TDCS value has been written and before the later questions.
        ' It is therefore called even if the user then chooses to exit.
        If fRefresh Then
            frmInfringements.FillSites()
        End If

        ' Language is saved only when a language is chosen and it differs from the current one.
        If strLanguage <> cmbLanguage.Text And cmbLanguage.Text.Length > 0 Then
            SaveSetting(gc_strAppRegistryKey, gc_strAppRegistrySection, "Language", cmbLanguage.Text)
            If MsgBox("Le changement ...", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                fRefreshAndExit = True
            End If
        End If

        ' All four database values are written together if any one differs from the stored value.
        ' The defaults (computer name, "Tachographs", empty) count as stored, so entering
        ' exactly those on a first save writes nothing and asks nothing.
        If txtSettingsDBServerName.Text <> GetSettingAllUsers("Software\Infringements\Settings", "DBServerName", System.Windows.Forms.SystemInformation.ComputerName) Or _
            txtSettingsDBName.Text <> GetSettingAllUsers("Software\Infringements\Settings", "DBName", "Tachographs") Or _
            txtSettingsDBLogin.Text <> GetSettingAllUsers("Software\Infringements\Settings", "DBLogin", "") Or _
            txtSettingsDBPass.Text <> GetSettingAllUsers("Software\Infringements\Settings", "DBPass", "") Then
            SaveSettingAllUsers("Software\Infringements\Settings", "DBServerName", txtSettingsDBServerName.Text)
            SaveSettingAllUsers("Software\Infringements\Settings", "DBName", txtSettingsDBName.Text)
            SaveSettingAllUsers("Software\Infringements\Settings", "DBLogin", txtSettingsDBLogin.Text)
            SaveSettingAllUsers("Software\Infringements\Settings", "DBPass", txtSettingsDBPass.Text)
            ' A Yes already given to an earlier question skips this one, but the four database
            ' values are saved regardless.
            If Not fRefreshAndExit Then
                If MsgBox(Translate("Le changement de la Base de données ...", ""), MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                    fRefreshAndExit = True
                End If
            End If
        End If

        ' The stored value defaults to True, so a first save with optSitesTISOffice checked writes
        ' and asks nothing.
        If optSitesTISOffice.Checked <> GetSettingAllUsers("Software\Infringements\Settings", "SitesTISOffice", True) Then
            SaveSettingAllUsers("Software\Infringements\Settings", "SitesTISOffice", optSitesTISOffice.Checked)
            If Not fRefreshAndExit Then
                If MsgBox(Translate("Le changement de serveur SQL ...", ""), MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                    fRefreshAndExit = True
                End If
            End If
        End If

        ' Application.Exit is requested only if some question got Yes. Me.Close follows on every
        ' path, so the dialog closes whether or not the application exits.
        If fRefreshAndExit Then Application.Exit()
        Me.Close()

    End Sub

End Class
