Imports App.Licensing
Imports Localization
Imports Microsoft.Win32

''' <summary>
''' The licence path on a fresh registry. None of these reaches a refusal's message box: the
''' registry keys exist, and the licence-server stand-in's refusal leaves a trial that is not over.
''' </summary>
Public Class LicenceTests

    ''' <summary>Deletes HKCU\Software\(ContactEmail), as a first start finds it.</summary>
    Private Shared Sub FreshRegistry()
        Using software As RegistryKey = Registry.CurrentUser.CreateSubKey(StringTable.GetString170())
            software.DeleteSubKeyTree(AppState.ContactEmail, False)
        End Using
        AppState.IsExpired = False
    End Sub

    Private Shared Function LicenceKey() As RegistryKey
        Return Registry.CurrentUser.OpenSubKey(StringTable.GetString170() & "\" & AppState.ContactEmail & "\" & AppState.ServerAddress)
    End Function

    <Fact>
    Public Sub FirstStartWritesActivationValuesAndStaysUnlicensed()
        FreshRegistry()
        Assert.True(LicenseManager.InitializeSettings())
        Dim mixer As New TextMixer
        Using key As RegistryKey = LicenceKey()
            Assert.Equal(BuildInfo.Initial.ToString(), mixer.ScaleCharacters(key.GetValue(StringTable.GetString875()).ToString()))
            Assert.Equal(AppState.Description, mixer.ScaleCharacters(key.GetValue(StringTable.GetString1081()).ToString()))
            Assert.Equal(AppState.DisplayName, mixer.ScaleCharacters(key.GetValue(StringTable.GetString1082()).ToString()))
            Assert.Equal(AppState.LicenseKey, mixer.ScaleCharacters(key.GetValue(StringTable.GetString1099()).ToString()))
        End Using
        Assert.NotEqual(StringTable.GetString81(), AppState.Description)

        Assert.False(LicenseManager.CheckLicenseStatus())
        Assert.False(CBool(AppState.IsExpired))
    End Sub

End Class
