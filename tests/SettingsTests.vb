''' <summary>
''' Settings (frmSettings): what Save writes is what Load shows again and what the program reads.
''' </summary>
Public Class SettingsTests

    Public Sub New()
        LanguageTests.LoadShippedTexts("English")
    End Sub

    <Fact>
    Public Sub SavedSettingsShowWhenReopened()
        Dim frm As New frmSettings
        frm.Show()
        frm.chkSettingsUnknownActivityBreak.Checked = True
        frm.udSettingsUnknownActivityBreakDuration.Value = 45
        frm.optSettingsUnknownActivityUnknown.Checked = True
        frm.udSettingsActivityOverlap.Value = 7
        frm.chkSettingsSecurityBreakFromActive.Checked = True
        frm.chkWarning1.Checked = True
        frm.udPoints1.Value = 15
        frm.txtWarning1.Text = "First warning"
        frm.cmbLanguage.Text = "Slovak"
        ' The language change asks whether to restart; the box is closed unanswered.
        Using New DialogCloser("", "none")
            frm.btnSave.PerformClick()
        End Using
        Assert.Equal("Slovak", GetSetting("Infringements", "Settings", "Language"))

        frm = New frmSettings
        frm.Show()
        Assert.True(frm.chkSettingsUnknownActivityBreak.Checked)
        Assert.Equal(45D, frm.udSettingsUnknownActivityBreakDuration.Value)
        Assert.True(frm.optSettingsUnknownActivityUnknown.Checked)
        Assert.Equal(7D, frm.udSettingsActivityOverlap.Value)
        Assert.True(frm.chkSettingsSecurityBreakFromActive.Checked)
        Assert.True(frm.chkWarning1.Checked)
        Assert.Equal(15D, frm.udPoints1.Value)
        Assert.Equal("First warning", frm.txtWarning1.Text)
        frm.Close()
    End Sub

    <Fact>
    Public Sub DetectUnknownActivitiesReadsWhatSettingsSaved()
        Dim frm As New frmSettings
        frm.Show()
        frm.chkSettingsUnknownActivityBreak.Checked = True
        frm.udSettingsUnknownActivityBreakDuration.Value = 45
        frm.optSettingsUnknownActivityUnknown.Checked = True
        frm.btnSave.PerformClick()

        ' Unknown activity up to the saved 45 minutes stays unknown, a longer one becomes rest.
        Dim col As New Collection
        col.Add(New Activity(Activity.ActivityType.Unknown, Today, 480, 30))
        col.Add(New Activity(Activity.ActivityType.Unknown, Today, 510, 60))
        DetectUnknownActivities(col)
        Assert.Equal(Activity.ActivityType.Unknown, col(1).Type)
        Assert.Equal(Activity.ActivityType.Rest, col(2).Type)
    End Sub

    ' The other editions keep the machine's settings under the same hive as TDCS.
    <Fact>
    Public Sub OtherEditionsSaveAndReadTheMachineSettings()
        DataSource = DataSourceType.TISOffice
        Try
            SaveSettingAllUsers("Software\Infringements\Settings", "SitesTISOffice", False)
            Assert.False(CBool(GetSettingAllUsers("Software\Infringements\Settings", "SitesTISOffice", True)))
        Finally
            DataSource = DataSourceType.TDCS
        End Try
    End Sub
End Class
