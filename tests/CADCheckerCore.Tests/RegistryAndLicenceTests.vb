''' <summary>
''' Checks two pieces of behaviour. GetSetting returns the given default only while the registry key
''' is absent; once SaveSetting has created the key, a missing value reads back as "0".
''' LicFunctions.Encrypt's output decrypts back to the original text only with the same pass and the
''' same 16-character string, and decrypting empty text gives empty text.
''' </summary>
Public Class RegistryAndLicenceTests

    <Fact>
    Public Sub GetSettingGivesTheDefaultForAMissingKeyAndZeroForAMissingValue()
        Microsoft.Win32.Registry.CurrentUser.DeleteSubKeyTree("Software\Telsatra\CAD Checker\Tests", False)
        Assert.Equal("none", RegistryFuncs.GetSetting("HKEY_CURRENT_USER", "Tests", "Missing", False, "none"))

        Assert.True(RegistryFuncs.SaveSetting("HKEY_CURRENT_USER", "Tests", "Present", "value", False))
        Assert.Equal("value", RegistryFuncs.GetSetting("HKEY_CURRENT_USER", "Tests", "Present", False, "none"))
        Assert.Equal("0", RegistryFuncs.GetSetting("HKEY_CURRENT_USER", "Tests", "Missing", False, "none"))
    End Sub

    <Fact>
    Public Sub EncryptedTextDecryptsOnlyWithItsPassAndEmptyTextGivesEmpty()
        Dim lic As New LicFunctions
        Dim code As String = lic.Encrypt("DRV-MAC-PCN-host", "pass", "0123456789abcdef")

        Assert.Equal("DRV-MAC-PCN-host", lic.Decrypt(code, "pass", "0123456789abcdef"))
        Assert.NotEqual("DRV-MAC-PCN-host", lic.Decrypt(code, "other", "0123456789abcdef"))
        Assert.Equal("", lic.Decrypt("", "pass", "0123456789abcdef"))
    End Sub

End Class
