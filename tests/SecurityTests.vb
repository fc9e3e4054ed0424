''' <summary>
''' The licence check: without the hardware key the program stays unregistered, and the nag offers
''' demo mode while trial runs remain.
''' </summary>
Public Class SecurityTests

    Public Sub New()
        LanguageTests.LoadShippedTexts("English")
    End Sub

    <Fact>
    Public Sub NagOffersDemoModeAndRegistrationIsRefusedWithoutTheKey()
        Using New DialogCloser("frmRegistration", "btnContinueInDemoMode")
            Assert.False(Security.IsRegistered(True))
        End Using

        Dim frm As New frmRegistration
        frm.Show()
        Assert.Equal(Security.SystemID, frm.txtProgramID.Text)
        Assert.Equal(Security.RemainingDays, frm.lblRemainingDays.Text)
        Assert.True(frm.btnContinueInDemoMode.Enabled)
        ' Even the right number is refused: "La licencia no existe." and nothing is stored.
        frm.txtRegistrationNumber.Text = CStr(Security.RegistrationNumber(False, False, False, False, False, False, False, False, 0))
        Using New DialogCloser("", "none")
            frm.btnRegister.PerformClick()
        End Using
        Assert.Equal("", GetSettingAllUsers("frmRegistration", "Registration Number", ""))
        Assert.False(Security.IsRegistered())
        frm.Close()
    End Sub

    <Fact>
    Public Sub CipherRoundTripAndForeignTextDecryptsToNothing()
        Dim strCipher As String = Security.EncryptString128Bit("29", "ENCRYPTION_KEY_PLACEHOLDER")
        Assert.Equal("29", Security.DecryptString128Bit(strCipher, "ENCRYPTION_KEY_PLACEHOLDER"))
        Assert.Equal("", Security.DecryptString128Bit(strCipher, "<ENCRYPTION_KEY>"))
        Assert.Equal("", Security.DecryptString128Bit("29", "ENCRYPTION_KEY_PLACEHOLDER"))
    End Sub
End Class
