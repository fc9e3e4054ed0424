' Fills the settings dialog when it loads. It first translates the form, then copies each stored
' option into its control, and last removes tab pages and hides controls that do not apply to the
' current data source and edition. Per-user options come from VB's GetSetting under
' REGISTRY_COMPANY_NAME, mostly in the APPLICATION_NAME section. Database, site, hardware key,
' registration, TIS Compact and TDCS values come through GetSettingAllUsers with a SOFTWARE\ key
' path. Each read supplies a default, so options never saved still show a value. Order matters:
' translation runs before the free-days text is read, and the language lists are filled before
' their texts are set.
Partial Class frmSettings
    Inherits System.Windows.Forms.Form

    Private Sub frmSettings_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        ' Translation runs first so that controls whose stored value is empty or missing keep
        ' translated captions rather than the designer text.
        TranslateForm(Me, ToolTip1)
        ToolTip1.ToolTipTitle = Translate(ToolTip1.ToolTipTitle, "")
        ' This translated text is not final: it becomes the default for the FreeDaysText read
        ' further down, so a saved value replaces it and only a first run shows the translation.
        txtSettingsFreeDaysText.Text = Translate(txtSettingsFreeDaysText.Text, "frmSettings.txtSettingsFreeDaysText")

        Dim col As DataColumn

        ' Each column of the Language table except English is offered as a language, and both
        ' combo boxes get the same list in column order.
        For Each col In dsLanguage.Tables("Language").Columns
            If col.Caption <> "English" Then
                cmbLanguage.Items.Add(col.Caption)
                cmbSettingsTISCompactLanguage.Items.Add(col.Caption)
            End If
        Next


        ' The list must be filled before this assignment so the current language can match an
        ' item.
        cmbLanguage.Text = modInfringements.strLanguage


        ' GetSetting returns strings, so Boolean defaults are passed as CStr(False) or CStr(True)
        ' and converted back with CBool. A stored value that is not a Boolean string makes CBool
        ' throw.
        chkSettingsUnknownActivityBreak.Checked = CBool(GetSetting( _
                                        REGISTRY_COMPANY_NAME, APPLICATION_NAME, _
                                        "DoNotApplySkipUnknownIfTimeReasonable", CStr(False)))

        ' CDec parses the stored text. A value outside the NumericUpDown's Minimum to Maximum
        ' range makes the Value assignment throw.
        udSettingsUnknownActivityBreakDuration.Value = CDec(GetSetting( _
                                        REGISTRY_COMPANY_NAME, APPLICATION_NAME, _
                                        "UnknownTimeMax", _
                                            CStr(60)))

        optSettingsUnknownActivityBreak.Checked = CBool(GetSetting( _
            REGISTRY_COMPANY_NAME, APPLICATION_NAME, _
            "SkipUnknownIfTimeReasonable", CStr(True)))

        ' The second radio button is set from the first, so exactly one of the pair is checked
        ' whatever is stored. For example, a stored False unchecks Break and checks Unknown.
        optSettingsUnknownActivityUnknown.Checked = Not optSettingsUnknownActivityBreak.Checked

        ' Unlike its neighbours, this value is read from the "Options" section, not
        ' APPLICATION_NAME, so it must be saved to that same section to round-trip.
        udSettingsActivityOverlap.Value = CDec(GetSetting( _
                                            REGISTRY_COMPANY_NAME, "Options", _
                                            "ActivityOverlapTolerance", CStr(5)))

        udSettingsDailyRest.Value = CDec(GetSetting( _
                                            REGISTRY_COMPANY_NAME, APPLICATION_NAME, _
                                            "SettingsDailyRest", CStr(8)))

        chkSettingsDailyRestByUser.Checked = CBool(GetSetting( _
                                            REGISTRY_COMPANY_NAME, APPLICATION_NAME, _
                                        "SettingsDailyRestByUser", CStr(False)))


        udSettingsWeeklyRest.Value = CDec(GetSetting( _
                                            REGISTRY_COMPANY_NAME, APPLICATION_NAME, _
                                            "SettingsWeeklyRest", CStr(24)))


        ' Without a stored server name, the local computer's name is shown.
        txtSettingsDBServerName.Text = CStr(GetSettingAllUsers( _
                                            "SOFTWARE\" & REGISTRY_COMPANY_NAME & "\" & APPLICATION_NAME, _
                                            "DBServerName", SystemInformation.ComputerName))

        txtSettingsDBName.Text = CStr(GetSettingAllUsers( _
                                            "SOFTWARE\" & REGISTRY_COMPANY_NAME & "\" & APPLICATION_NAME, _
                                            "DBName", "Tachographs"))

        txtSettingsDBLogin.Text = CStr(GetSettingAllUsers( _
                                            "SOFTWARE\" & REGISTRY_COMPANY_NAME & "\" & APPLICATION_NAME, _
                                            "DBLogin", ""))

        txtSettingsDBPass.Text = CStr(GetSettingAllUsers( _
                                            "SOFTWARE\" & REGISTRY_COMPANY_NAME & "\" & APPLICATION_NAME, _
                                            "DBPass", ""))

        udSettingsOptimalWorktimeUsageMinDriving.Value = _
            CDec(GetSetting( _
                REGISTRY_COMPANY_NAME, APPLICATION_NAME, _
                "SettingsOptimalWorktimeUsageMinDriving", _
                CStr(8)))

        udSettingsOptimalWorktimeUsageMaxBreak.Value = _
            CDec(GetSetting( _
                REGISTRY_COMPANY_NAME, APPLICATION_NAME, _
                "SettingsOptimalWorktimeUsageMaxBreak", _
                CStr(50)))

        udSettingsOptimalWorktimeUsageMaxDailyRest.Value = _
            CDec(GetSetting( _
                REGISTRY_COMPANY_NAME, APPLICATION_NAME, _
                "SettingsOptimalWorktimeUsageMaxDailyRest", _
                CStr(12)))

        udSettingsSpeedCheck.Value = _
            CDec(GetSetting( _
                REGISTRY_COMPANY_NAME, APPLICATION_NAME, _
                "SettingsSpeedCheck", _
                CStr(90)))

        chkSettingsSpeedCheckFromTachograph.Checked = _
            CBool(GetSetting( _
                REGISTRY_COMPANY_NAME, APPLICATION_NAME, _
                "SettingsSpeedCheckFromTachograph", _
                CStr(True)))

        ' Empty defaults here and in the warning texts below leave the boxes blank until something
        ' is saved.
        txtSettingsInfringementsProtocolText.Text = _
            GetSetting(REGISTRY_COMPANY_NAME, APPLICATION_NAME, "SettingsInfringementsProtocol", "")

        chkListRefresh.Checked = CBool(GetSetting( _
                                        REGISTRY_COMPANY_NAME, APPLICATION_NAME, _
                                        "InfringementsListRefresh", _
                                        CStr(False)))

        txtWarningProtocolName.Text = _
            GetSetting(REGISTRY_COMPANY_NAME, APPLICATION_NAME, "WarningProtocol1Name", "")

        ' The four warning levels each have their own Use flag, default off, and a points
        ' threshold below whose defaults rise by 10, from 10 to 40.
        chkWarning1.Checked = CBool(GetSetting( _
                                    REGISTRY_COMPANY_NAME, APPLICATION_NAME, _
                                    "WarningProtocol1-1Use", _
                                    CStr(False)))

        chkWarning2.Checked = CBool(GetSetting( _
                                    REGISTRY_COMPANY_NAME, APPLICATION_NAME, _
                                    "WarningProtocol1-2Use", _
                                    CStr(False)))

        chkWarning3.Checked = CBool(GetSetting( _
                                    REGISTRY_COMPANY_NAME, APPLICATION_NAME, _
                                    "WarningProtocol1-3Use", _
                                    CStr(False)))

        chkWarning4.Checked = CBool(GetSetting( _
                                    REGISTRY_COMPANY_NAME, APPLICATION_NAME, _
                                    "WarningProtocol1-4Use", _
                                    CStr(False)))

        udPoints1.Value = CDec(GetSetting( _
                                REGISTRY_COMPANY_NAME, APPLICATION_NAME, _
                                "WarningProtocol1Points1", _
                                CStr(10)))

        udPoints2.Value = CDec(GetSetting( _
                                REGISTRY_COMPANY_NAME, APPLICATION_NAME, _
                                "WarningProtocol1Points2", _
                                CStr(20)))

        udPoints3.Value = CDec(GetSetting( _
                                REGISTRY_COMPANY_NAME, APPLICATION_NAME, _
                                "WarningProtocol1Points3", _
                                CStr(30)))

        udPoints4.Value = CDec(GetSetting( _
                                REGISTRY_COMPANY_NAME, APPLICATION_NAME, _
                                "WarningProtocol1Points4", _
                                CStr(40)))

        txtWarning1.Text = _
            GetSetting(REGISTRY_COMPANY_NAME, APPLICATION_NAME, "WarningProtocol1Warning1Text", "")

        txtWarning2.Text = _
            GetSetting(REGISTRY_COMPANY_NAME, APPLICATION_NAME, "WarningProtocol1Warning2Text", "")

        txtWarning3.Text = _
            GetSetting(REGISTRY_COMPANY_NAME, APPLICATION_NAME, "WarningProtocol1Warning3Text", "")

        txtWarning4.Text = _
            GetSetting(REGISTRY_COMPANY_NAME, APPLICATION_NAME, "WarningProtocol1Warning4Text", "")

        ' The translated text set at load time is the default here, so it survives only while no
        ' FreeDaysText has been stored.
        txtSettingsFreeDaysText.Text = _
            GetSetting(REGISTRY_COMPANY_NAME, APPLICATION_NAME, "FreeDaysText", _
            txtSettingsFreeDaysText.Text)

        chkSettingsSecurityBreakFromPassive.Checked = _
            CBool(GetSetting( _
                REGISTRY_COMPANY_NAME, APPLICATION_NAME, _
                "SettingsSecurityBreakFromPassive", _
                CStr(False)))

        chkSettingsSecurityBreakFromActive.Checked = _
            CBool(GetSetting( _
                REGISTRY_COMPANY_NAME, APPLICATION_NAME, _
                "SettingsSecurityBreakFromActive", _
                CStr(False)))

        chkSettingsSecurityBreak2DriversFromPassive.Checked = _
            CBool(GetSetting( _
                REGISTRY_COMPANY_NAME, APPLICATION_NAME, _
                "SettingsSecurityBreak2DriversFromPassive", _
                CStr(True)))

        ' Same complementary pairing as the unknown-activity options: a stored False selects the
        ' 5/6 option.
        opt6DrivingDays54.Checked = CBool(GetSetting( _
                        REGISTRY_COMPANY_NAME, APPLICATION_NAME, _
                        "Settings6DrivingDay.5.4", CStr(True)))

        opt6DrivingDays56.Checked = Not opt6DrivingDays54.Checked

        udMinParking.Value = CDec( _
                    GetSetting( _
                        REGISTRY_COMPANY_NAME, APPLICATION_NAME, _
                        "SettingsMinParking", _
                        CStr(12)))

        ' The default depends on Controller: when Controller is True it is False, so the
        ' Infringements option is selected, and otherwise TIS Office is.
        optSitesTISOffice.Checked = CBool(GetSettingAllUsers( _
                                            "SOFTWARE\" & REGISTRY_COMPANY_NAME & "\" & APPLICATION_NAME, _
                                            "SitesTISOffice", Not Controller))
        optSitesInfringements.Checked = Not optSitesTISOffice.Checked

        ' Only the option to check is set. The other radio button in the pair is expected to clear
        ' itself through the usual radio-button grouping.
        If CBool(GetSettingAllUsers("SOFTWARE\" & REGISTRY_COMPANY_NAME & "\" & APPLICATION_NAME, "HardwareKeyLocal", True)) Then
            optHardwareKeyLocal.Checked = True
        Else : optHardwareKeyServer.Checked = True
        End If

        txtServerName.Text = CStr(GetSettingAllUsers("SOFTWARE\" & REGISTRY_COMPANY_NAME & "\" & APPLICATION_NAME, "ServerName", ""))

        ' System and hardware IDs are computed each time the form opens, not read from storage,
        ' and are shown for display.
        txtSystemID.Text = CStr(SystemID())
        txtHardwareID.Text = HardwareIDs()

        ' The registration number is stored encrypted under a key named after the text box. It is
        ' decrypted only when something is stored, so an empty value leaves the box as designed.
        Dim encryptedSerial As String = CStr(GetSettingAllUsers("SOFTWARE\" & REGISTRY_COMPANY_NAME & "\" & APPLICATION_NAME, "txtRegistrationNumber.Text", ""))

        If encryptedSerial <> "" Then txtRegistrationNumber.Text = _
            DecryptString128Bit(encryptedSerial, "ENCRYPTION_KEY_PLACEHOLDER")

        udDoubleMannedFilter.Value = CDec(GetSetting(REGISTRY_COMPANY_NAME, APPLICATION_NAME, "DoubleMannedFilter", CStr(10)))

        udDoubleMannedShiftFilter.Value = CDec(GetSetting(REGISTRY_COMPANY_NAME, APPLICATION_NAME, "DoubleMannedShiftFilter", CStr(5)))

        ' Without ControllerSlovak the whole Slovak protocol tab is dropped. With it, the
        ' auto-archive flag is loaded, and the archive list is filled only for TDCS data. For
        ' other sources the archive group and checkbox are hidden.
        If Not ControllerSlovak Then
            tabSettings.TabPages.Remove(tabSettingsProtocolControllerSlovak)
        Else
            chkAutoArchive.Checked = CBool(GetSetting( _
                                            REGISTRY_COMPANY_NAME, APPLICATION_NAME, _
                                            "chkAutoArchive.Checked", CStr(True)))

            If DataSource = DataSourceType.TDCS Then
                FillArchivedFiles()
            Else
                grpTDCSArchive.Visible = False
                chkAutoArchive.Visible = False
            End If
        End If


        txtDBProtocols.Text = CStr(GetSettingAllUsers( _
                                            "SOFTWARE\" & REGISTRY_COMPANY_NAME & "\" & APPLICATION_NAME, _
                                            "DBProtocols", _
                                            "C:\Protocols"))

        ' The import folder defaults to an Import subfolder of AppPath.
        txtSettingsTISCompactImport.Text = CStr(GetSettingAllUsers( _
                                            "SOFTWARE\" & REGISTRY_COMPANY_NAME & "\" & APPLICATION_NAME, _
                                            "Settings.TISCompactImport", AppPath & "\Import\"))

        txtSettingsTISCompactCompanyName.Text = CStr(GetSettingAllUsers( _
                                            "SOFTWARE\" & REGISTRY_COMPANY_NAME & "\" & APPLICATION_NAME, _
                                            "Settings.TISCompactCompanyName", "Northwind"))

        optSettingsTISCompactCurrentLanguage.Checked = CBool(GetSettingAllUsers( _
                                            "SOFTWARE\" & REGISTRY_COMPANY_NAME & "\" & APPLICATION_NAME, _
                                            "Settings.TISCompactCurrentLanguage", True))
        ' Whether the TIS Compact language is the current one or another is again kept as a
        ' complementary radio pair.
        optSettingsTISCompactOtherLanguage.Checked = Not optSettingsTISCompactCurrentLanguage.Checked

        ' Defaults to the program's current language. It works with the list filled at the start
        ' of the method.
        cmbSettingsTISCompactLanguage.Text = CStr(GetSettingAllUsers( _
                                            "SOFTWARE\" & REGISTRY_COMPANY_NAME & "\" & APPLICATION_NAME, _
                                            "Settings.TISCompactLanguage", strLanguage))

        ' TDCS values are read from a separate TDCS key beside the application key.
        optTDCSLocal.Checked = CBool(GetSettingAllUsers( _
                                            "SOFTWARE\" & REGISTRY_COMPANY_NAME & "\TDCS", _
                                            "TDCSServerLocation", True))

        optTDCSServer.Checked = Not optTDCSLocal.Checked

        txtTDCSLocal.Text = CStr(GetSettingAllUsers( _
                                            "SOFTWARE\" & REGISTRY_COMPANY_NAME & "\TDCS", _
                                            "TDCSLocalFolder", _
                                            "c:\_DATA_FOR_INFRINGEMENTS"))

        ' A stored but empty folder would otherwise leave the box blank, so the default is applied
        ' again here, not only when the value is missing.
        If String.IsNullOrEmpty(txtTDCSLocal.Text) Then
            txtTDCSLocal.Text = "c:\_DATA_FOR_INFRINGEMENTS"
        End If

        txtTDCSServerName.Text = CStr(GetSettingAllUsers( _
                                            "SOFTWARE\" & REGISTRY_COMPANY_NAME & "\TDCS", _
                                            "TDCSServerName", ""))

        txtTDCSServerFolder.Text = CStr(GetSettingAllUsers( _
                                            "SOFTWARE\" & REGISTRY_COMPANY_NAME & "\TDCS", _
                                            "TDCSServerFolder", _
                                            "DATA_FOR_INFRINGEMENTS"))

        chkTDCSInfringementsDriversSelection.Checked = CBool(GetSettingAllUsers( _
                                            "SOFTWARE\" & REGISTRY_COMPANY_NAME & "\TDCS", _
                                            "TDCSInfringementsDriversSelection", True))


        ' Trace: for TDCS in the full edition, the DB, Sites, vehicle evaluation and speed-check
        ' tabs go and the hardware key group is hidden, while warning protocol, activity overlap
        ' and free-days tabs stay. For TIS Compact, those three go instead and speed check stays.
        ' In the basic edition the DB tab and hardware key group are kept.
        If DataSource = DataSourceType.TISCompact Or BasicVersion Or DataSource = DataSourceType.TDCS Then
            If Not BasicVersion Then tabSettings.TabPages.Remove(tabSettingsDB)

            If Not BasicVersion Then
                gpbHardwareKey.Visible = False
            End If

            tabSettings.TabPages.Remove(tabSettingsSites)
            tabSettings.TabPages.Remove(tabSettingsVehiclesEvaluation)
            If DataSource <> DataSourceType.TDCS Then tabSettings.TabPages.Remove(tabSettingsWarningProtocol)
            If DataSource = DataSourceType.TDCS Then tabSettings.TabPages.Remove(tabSettingsSpeedCheck)
            If DataSource <> DataSourceType.TDCS Then tabSettings.TabPages.Remove(tabSettingsActivityOverlap)
            If DataSource <> DataSourceType.TDCS Then tabSettings.TabPages.Remove(tabSettingsFreeDaysText)
        End If

        If DataSource = DataSourceType.TDCS Then
            ' The drivers-selection checkbox stays visible only when both TDCSInfringements and
            ' TDCSDrivers are True.
            If Not TDCSInfringements Or Not TDCSDrivers Then chkTDCSInfringementsDriversSelection.Visible = False
        Else
            tabSettings.TabPages.Remove(tabListRefresh)
        End If
        ' The TDCS tab is removed for every data source, and the security-break tab below
        ' likewise, although their controls were loaded above.
        tabSettings.TabPages.Remove(tabSettingsTDCS)

        If DataSource <> DataSourceType.TISCompact Then tabSettings.TabPages.Remove(tabSettingsTISCompact)
        tabSettings.TabPages.Remove(tabSettingsSecurityBreak)
        If DataSource = DataSourceType.TDCS Then
            ' The dialog's tooltips follow the on/off state of the main form for the data source.
            ' Reading a My.Forms default instance creates that form if it does not exist yet.
            ToolTip1.Active = My.Forms.frmInfringementsTDCS.ToolTip1.Active
        Else
            ToolTip1.Active = My.Forms.frmInfringements.ToolTip1.Active
        End If
    End Sub

End Class
