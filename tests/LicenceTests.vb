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

    <Fact>
    Public Sub TrialThatStartedTodayIsAccepted()
        FreshRegistry()
        Assert.True(LicenseManager.InitializeSettings())
        Assert.True(LicenseManager.ValidateTrialDate(TrialChecker.ProductId, TrialChecker.ProductKey, TrialChecker.ClientSecret, TrialChecker.ClientVersion))
        Assert.Equal(Date.Today, AppState.ExpiryDate)
        Using key As RegistryKey = LicenceKey()
            Assert.Equal(StringTable.GetString186(), key.GetValue(StringTable.GetString1066()))
        End Using
    End Sub

    <Fact>
    Public Sub ScaleCharactersUndoesMixCharacters()
        Dim mixer As New TextMixer
        For Each text As String In {"Initial", " 30 ", "WordCountMini|#ERRM=:#DESC=178BFBFF00A00F11:#NAME=02FC00000001:|WCMINI"}
            Assert.Equal(text.Trim(), mixer.ScaleCharacters(mixer.MixCharacters(text)))
        Next
        Assert.Equal(ChrW(65 * 3) & ChrW(66 * 3), mixer.MixCharacters("AB"))
    End Sub

    <Fact>
    Public Sub ScrambleAndToHexStringPadAsTheirCommentsSay()
        Dim probe As New DriveProbe
        ' "12" is padded with labels 2 to 7 (C D E F G H); pairs are rewritten, every third kept.
        Assert.Equal(ChrW(1) & ChrW(0) & "C" & ChrW(1) & ChrW(1) & "F" & ChrW(1) & ChrW(1), probe.Scramble("12"))
        Assert.Equal(9, probe.Scramble("abcdefghi").Length)
        ' Two hex digits for each of the first 8 characters, then labels up to 15, uppercased.
        Assert.Equal("0102EFGHIJ0KLOKMN", probe.ToHexString("12"))
        Assert.Equal("0102030405060708", probe.ToHexString("123456789"))
        Assert.Equal(StringTable.GetString81(), probe.ToHexString(StringTable.GetString81()))
    End Sub

End Class
