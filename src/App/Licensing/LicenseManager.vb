Imports Microsoft.Win32
Imports Localization

Namespace App.Licensing
Class LicenseManager
    ''' <summary>
    ''' Returns False only when the three-level key path is missing or the trial has run out. The
    ''' four arguments are passed unchanged to LicenseClient.SecurityMain.
    ''' </summary>
    Friend Shared Function ValidateTrialDate(ByVal m As String, ByVal n As String, ByVal o As String, ByVal p As String) As Boolean
        Dim platform_od_product_no As String = StringTable.GetString81()
        Dim regkey As RegistryKey = Registry.CurrentUser
        Dim regkeyIm As RegistryKey = Nothing
        Try
            ' The path is HKCU, then the GetString170 key, then AppState.ContactEmail, then
            ' AppState.ServerAddress, each opened writable. A missing level throws into the Catch,
            ' so all three cases share one message and return False.
            regkeyIm = regkey.OpenSubKey(StringTable.GetString170(), True)
            If regkeyIm Is Nothing Then
                Throw New Exception()
            End If
            regkeyIm = regkeyIm.OpenSubKey(AppState.ContactEmail, True)
            If regkeyIm Is Nothing Then
                Throw New Exception()
            End If
            regkeyIm = regkeyIm.OpenSubKey(AppState.ServerAddress, True)
            If regkeyIm Is Nothing Then
                Throw New Exception()
            End If
        Catch ex As Exception
            regkey.Close()
            MessageBox.Show(StringTable.GetString1064(), StringTable.GetString1065(), MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
            Return False
        End Try

        ' objVersion is read before any of the writes below, so the later server branch reflects
        ' the state found on entry even if the first block rewrites the date values.
        Dim objVersion As Object = regkeyIm.GetValue(StringTable.GetString1066())
        Dim clsMyCrypt As New TextMixer
        Try
            ' Or does not short-circuit, so all three values are read. If any of GetString1066,
            ' GetString1067 or GetString1068 is missing, the trial restarts: today's date in the
            ' GetString1069 format goes to GetString1067 and the mixed TrialDays goes to
            ' GetString1068.
            If objVersion Is Nothing Or regkeyIm.GetValue(StringTable.GetString1067()) Is Nothing Or regkeyIm.GetValue(StringTable.GetString1068()) Is Nothing Then '沒有這日期
                regkeyIm.SetValue(StringTable.GetString1067(), Date.Today.Date.ToString(StringTable.GetString1069()))
                regkeyIm.SetValue(StringTable.GetString1068(), clsMyCrypt.MixCharacters(AppState.TrialDays.ToString))
            ElseIf regkeyIm.GetValue(StringTable.GetString1067()).ToString = StringTable.GetString81() Then 'check 未比較 與先前資料日期
                regkeyIm.SetValue(StringTable.GetString1067(), Date.Today.Date.ToString(StringTable.GetString1069()))
                regkeyIm.SetValue(StringTable.GetString1068(), clsMyCrypt.MixCharacters(AppState.TrialDays.ToString))
            End If
            regkeyIm.Flush()
            'Reset Date
            If (regkeyIm.GetValue(StringTable.GetString1067()) Is Nothing) = False And Not (regkeyIm.GetValue(StringTable.GetString1067()).ToString = StringTable.GetString81()) Then
                AppState.ExpiryDate = Convert.ToDateTime(regkeyIm.GetValue(StringTable.GetString1067()).ToString)
            End If
            'get date to regkey
            If objVersion Is Nothing Then
                platform_od_product_no = LicenseClient.SecurityMain(m, n, o, p)
                ' A reply starting with GetString1032 may carry a date after the GetString1070
                ' marker. The marker must sit past index 0, and the text after it must match the
                ' GetString1069 format exactly, or ParseExact throws into the outer Catch.
                If platform_od_product_no.StartsWith(StringTable.GetString1032()) Then
                    Dim sTempContent As String = StringTable.GetString1070()
                    If platform_od_product_no.IndexOf(sTempContent) > 0 Then
                        Dim sDate As String = platform_od_product_no.Substring(platform_od_product_no.IndexOf(sTempContent) + sTempContent.Length)
                        AppState.ExpiryDate = DateTime.ParseExact(sDate, StringTable.GetString1069(), Nothing)
                    End If
                    ' ExpiryDate is written back whether or not the reply held a date, so without
                    ' one the value read from the registry above is saved again. GetString1066
                    ' then records the success.
                    regkeyIm.SetValue(StringTable.GetString1067(), AppState.ExpiryDate.ToString(StringTable.GetString1069()))
                    regkeyIm.SetValue(StringTable.GetString1066(), StringTable.GetString1032())
                Else
                    ' Any other reply stores GetString186 as the status. The next call then asks
                    ' the server again unless that string equals GetString1032.
                    regkeyIm.SetValue(StringTable.GetString1066(), StringTable.GetString186())
                End If
                regkeyIm.Flush()
            ElseIf Not objVersion.ToString = StringTable.GetString1032() Then
                platform_od_product_no = LicenseClient.SecurityMain(m, n, o, p)
                If platform_od_product_no.StartsWith(StringTable.GetString1032()) Then
                    Dim sTempContent As String = StringTable.GetString1070()
                    If platform_od_product_no.IndexOf(sTempContent) > 0 Then
                        Dim sDate As String = platform_od_product_no.Substring(platform_od_product_no.IndexOf(sTempContent) + sTempContent.Length)
                        AppState.ExpiryDate = DateTime.ParseExact(sDate, StringTable.GetString1069(), Nothing)
                    End If
                    regkeyIm.SetValue(StringTable.GetString1067(), AppState.ExpiryDate.ToString(StringTable.GetString1069()))
                    regkeyIm.SetValue(StringTable.GetString1066(), StringTable.GetString1032())
                Else
                    regkeyIm.SetValue(StringTable.GetString1066(), StringTable.GetString186())
                End If
                regkeyIm.Flush()
            End If
            ' Or evaluates both sides, and the trial ends the day after ExpiryDate plus TrialDays.
            ' With TrialDays 30, day 30 after the stored date compares equal (0) and passes, while
            ' day 31 compares greater and fails. IsExpired, when already set, also fails the
            ' check.
            If Date.Today.CompareTo(AppState.ExpiryDate.AddDays(AppState.TrialDays)) > 0 Or AppState.IsExpired = True Then
                MessageBox.Show(StringTable.GetString1071(), StringTable.GetString1072(), MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
                Return False
            End If
        Catch ex As Exception
            ' Errors raised after the key is open are only shown. Execution then passes through
            ' the Finally to Return True.
            MsgBox(ex.Message)
        Finally
            clsMyCrypt = Nothing
            ' The ServerAddress key and the HKCU root handle are both closed here on every path
            ' past the first Try.
            If regkeyIm IsNot Nothing Then
                regkeyIm.Close()
            End If
            If regkey IsNot Nothing Then
                regkey.Close()
            End If
            regkeyIm = Nothing
            regkey = Nothing
        End Try
        Return True
    End Function

    ''' <summary>
    ''' Returns 0 when the server reply is not exactly GetString1032 or a registry call throws, and
    ''' 1 otherwise. That includes a missing key path, where only a message is shown. It stores a
    ''' zero failure count, the mixed GetString81 value as the name and the mixed BuildInfo.Initial
    ''' as the activation value.
    ''' </summary>
    Friend Shared Function SaveActivation() As Integer
        Dim bs As String = LicenseClient.SecurityMain(AppState.Comment)
        ' This caller needs the whole reply to equal GetString1032, not just start with it. Any
        ' other text is shown verbatim.
        If Not bs = StringTable.GetString1032() Then
            MessageBox.Show(bs)
            Return 0
        End If
        ' FailureCount is reset before it is mixed below, so the stored count is always the mixed
        ' form of 0.
        AppState.FailureCount = 0
        Dim sMac As String = StringTable.GetString81()
        Dim sDate As String = StringTable.GetString81()
        Dim sKey As String = StringTable.GetString186()
        Dim regKeyImportant As RegistryKey = Nothing
        Dim regkey As RegistryKey = Registry.CurrentUser

        Try
            Dim myCrypt As New TextMixer
            Try
                ' All three values are mixed before any key is opened. The activation slot gets
                ' BuildInfo.Initial, which CheckLicenseStatus compares against after
                ' ScaleCharacters and answers with False without setting IsExpired.
                sMac = myCrypt.MixCharacters(sMac)
                sKey = myCrypt.MixCharacters(AppState.FailureCount.ToString)
                sDate = myCrypt.MixCharacters(BuildInfo.Initial.ToString)
            Finally
                myCrypt = Nothing
            End Try

            ' regkey is reassigned to the GetString170 subkey, so the Finally closes that subkey
            ' rather than the HKCU root.
            regkey = regkey.OpenSubKey(StringTable.GetString170(), True)
            regKeyImportant = regkey.OpenSubKey(AppState.ContactEmail, True)
            If regKeyImportant IsNot Nothing Then
                regKeyImportant = regKeyImportant.OpenSubKey(AppState.ServerAddress, True)
            End If
            ' A missing ContactEmail or ServerAddress level shows the error but does not return,
            ' so the method still shows the success message and returns 1.
            If regKeyImportant Is Nothing Then
                MessageBox.Show(StringTable.GetString1073(), StringTable.GetString1074(), MessageBoxButtons.OK, MessageBoxIcon.Error)

            End If
            If regKeyImportant IsNot Nothing Then
                ' These are the same three slots WriteLicenseValues fills: GetString1075,
                ' GetString1076 and GetString875.
                regKeyImportant.SetValue(StringTable.GetString1075(), sMac)
                regKeyImportant.SetValue(StringTable.GetString1076(), sKey)
                regKeyImportant.SetValue(StringTable.GetString875(), sDate)
                regKeyImportant.Flush()
            End If

        Catch ex As Exception
            MessageBox.Show(StringTable.GetString1073(), StringTable.GetString1074(), MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return 0
        Finally
            If regKeyImportant IsNot Nothing Then
                regKeyImportant.Close()
            End If
            regkey.Close()
            ' Because this is in the Finally, the confirmation appears on every path past the
            ' first check, including right after the error message in the Catch.
            MessageBox.Show(StringTable.GetString1077(), StringTable.GetString1078(), MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
        Return 1
    End Function

    ''' <summary>
    ''' Sends the five arguments to LicenseClient.SecurityMain. Once the reply starts with
    ''' GetString1032, every later path returns True, even when parsing or the registry write fails.
    ''' The first argument becomes AppState.Comment and the failure count is set to 15.
    ''' </summary>
    Friend Shared Function ActivateLicense(ByVal m As String, ByVal n As String, ByVal o As String, ByVal p As String, ByVal q As String) As Boolean
        'check date
        Dim data As String = StringTable.GetString81()
        Try
            data = LicenseClient.SecurityMain(m, n, o, p, q)
            If Not data.StartsWith(StringTable.GetString1032()) Then
                MessageBox.Show(StringTable.GetString1079(), StringTable.GetString1080(), MessageBoxButtons.OK, MessageBoxIcon.Error)
                Return False
            End If
        Catch ex As Exception
            MessageBox.Show(StringTable.GetString1079(), StringTable.GetString1080(), MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End Try
        AppState.Comment = m
        AppState.FailureCount = 15

        Dim sAuthName As String = StringTable.GetString81()
        Dim sgen As String = StringTable.GetString81()
        Dim gen As String = StringTable.GetString81()
        Dim sDate As String = StringTable.GetString81()
        Dim ssymantec As String = StringTable.GetString81()
        Dim sc As String = StringTable.GetString81()
        Dim smvdate As String = StringTable.GetString81()
        ' The reply may carry two trailing fields, each introduced by a marker: the text after
        ' AppState.ProxyPassword becomes smvdate and the text after AppState.ProxyUser becomes
        ' gen, in either order. For R + ProxyPassword + d + ProxyUser + g, the first branch cuts
        ' at ProxyUser and gives gen g and smvdate d. R + ProxyUser + g + ProxyPassword + d gives
        ' the same result through the second branch. A marker at index 0 is not accepted.
        If data.IndexOf(AppState.ProxyPassword) > 0 Then
            If data.IndexOf(AppState.ProxyUser, data.IndexOf(AppState.ProxyPassword)) > 0 Then
                gen = data.Substring(data.IndexOf(AppState.ProxyUser) + AppState.ProxyUser.Length)
                data = data.Remove(data.IndexOf(AppState.ProxyUser))
                smvdate = data.Substring(data.IndexOf(AppState.ProxyPassword) + AppState.ProxyPassword.Length)
            ElseIf data.IndexOf(AppState.ProxyPassword, data.IndexOf(AppState.ProxyUser)) > 0 Then
                smvdate = data.Substring(data.IndexOf(AppState.ProxyPassword) + AppState.ProxyPassword.Length)
                data = data.Remove(data.IndexOf(AppState.ProxyPassword))
                gen = data.Substring(data.IndexOf(AppState.ProxyUser) + AppState.ProxyUser.Length)
            End If
        End If
        ' Every stored string except smvdate and the activation code goes through MixCharacters
        ' first. Description, DisplayName and ErrorMessage are the values InitializeSettings loads
        ' into AppState.
        Dim myCrypt As TextMixer = New TextMixer()
        Try
            sAuthName = myCrypt.MixCharacters(AppState.Comment)
            sgen = myCrypt.MixCharacters(AppState.FailureCount.ToString)
            sDate = myCrypt.MixCharacters(AppState.Description)
            ssymantec = myCrypt.MixCharacters(AppState.DisplayName)
            sc = myCrypt.MixCharacters(AppState.ErrorMessage)
            gen = myCrypt.MixCharacters(gen)
            ' smvdate must parse with Convert.ToDateTime. When no date field was found it keeps
            ' its initial GetString81 value. A parse failure lands in the Catch, which shows the
            ' registry error and returns True.
            AppState.FirstRunDate = Convert.ToDateTime(smvdate)
        Catch
            ShowRegistryError()
            Return True
        Finally
            myCrypt = Nothing
        End Try

        Dim regkey As RegistryKey = Nothing
        Dim regkeyImportant As RegistryKey = Nothing
        Try
            regkey = Registry.CurrentUser
            ' Nothing is created here. A missing ContactEmail or ServerAddress level shows the
            ' registry error and returns True without storing anything.
            regkey = regkey.OpenSubKey(StringTable.GetString170(), True)
            regkeyImportant = regkey.OpenSubKey(AppState.ContactEmail, True)
            If regkeyImportant IsNot Nothing Then
                regkeyImportant = regkeyImportant.OpenSubKey(AppState.ServerAddress, True)
            End If
            If regkeyImportant Is Nothing Then
                ShowRegistryError()
                Return True
            End If
            ' GetString875 receives AppState.ActivationCode, which InitializeSettings builds. The
            ' three descriptive values go under the names WriteTrialValues uses, and smvdate is
            ' stored unmixed under GetString1084.
            regkeyImportant.SetValue(StringTable.GetString1075(), sAuthName)
            regkeyImportant.SetValue(StringTable.GetString1076(), sgen)
            regkeyImportant.SetValue(StringTable.GetString875(), AppState.ActivationCode)
            regkeyImportant.SetValue(StringTable.GetString1081(), sDate)
            regkeyImportant.SetValue(StringTable.GetString1082(), ssymantec)
            regkeyImportant.SetValue(StringTable.GetString1083(), sc)
            regkeyImportant.SetValue(StringTable.GetString1068(), gen)
            regkeyImportant.SetValue(StringTable.GetString1084(), smvdate)
            regkeyImportant.Close()

        Catch
            ShowRegistryError()
            Return True
        Finally
            If regkeyImportant IsNot Nothing Then
                regkeyImportant.Close()
            End If
            regkey.Close()

        End Try
        Return True
    End Function

    ''' <summary>
    ''' Returns False when the stored activation is absent, reset, still at its initial value or
    ''' inconsistent with the loaded settings. Every rejection except the initial-value case also
    ''' sets AppState.IsExpired. Only a consistent record reaches ProcessLicenseResponse, whose
    ''' result is returned.
    ''' </summary>
    Friend Shared Function CheckLicenseStatus() As Boolean
        Dim platform_od_product_no As String = StringTable.GetString186()
        Dim sDate As String = StringTable.GetString81()
        Dim myCrypt As TextMixer = Nothing
        Dim regkeyImportant As RegistryKey = Nothing
        Try
            ' LicenseRegistry opens this key under GetString1104 and may create its last two
            ' levels. This method owns the key and closes it in the Finally.
            regkeyImportant = LicenseRegistry.OpenOrCreateLicenseKey()
            If regkeyImportant Is Nothing Then
                MessageBox.Show(StringTable.GetString1085(), StringTable.GetString1086(), MessageBoxButtons.OK, MessageBoxIcon.Error)
                AppState.IsExpired = True
                Return False
            End If
            myCrypt = New TextMixer
            Dim sDecrypt As String = StringTable.GetString81()
            If regkeyImportant.GetValue(StringTable.GetString875()) IsNot Nothing Then
                sDecrypt = regkeyImportant.GetValue(StringTable.GetString875()).ToString
                sDate = myCrypt.ScaleCharacters(sDecrypt)
            End If
            ' AppState.Comment is loaded before any check, and ProcessLicenseResponse later passes
            ' it to LicenseClient.IsRegisterOk.
            If regkeyImportant.GetValue(StringTable.GetString1075()) IsNot Nothing Then
                AppState.Comment = myCrypt.ScaleCharacters(regkeyImportant.GetValue(StringTable.GetString1075()).ToString)
            End If

            ' Or evaluates both tests. An activation slot that is absent (still GetString81) or
            ' decodes to BuildInfo.Reset marks the trial expired, while BuildInfo.Initial returns
            ' False without setting IsExpired.
            If sDecrypt = StringTable.GetString81() Or sDate = BuildInfo.Reset.ToString() Then
                AppState.IsExpired = True
                Return False
            ElseIf sDate = BuildInfo.Initial.ToString() Then
                Return False
            End If

            ' A valid record must begin with AppState.ProxyAddress and end with
            ' AppState.LicenseKey, the same ends InitializeSettings uses when it builds
            ' ActivationCode.
            If (Not sDate.StartsWith(AppState.ProxyAddress)) Or (Not sDate.EndsWith(AppState.LicenseKey)) Then
                AppState.IsExpired = True
                Return False
            Else
                Dim processKey As Integer = sDate.IndexOf(StringTable.GetString1087())
                Dim valueKey As Integer = sDate.IndexOf(StringTable.GetString1088())
                Dim senderkey As Integer = sDate.IndexOf(StringTable.GetString1089())
                ' Each field runs from its marker (GetString1087, GetString1088 or GetString1089)
                ' to the first GetString972 found at least six characters past the marker's start,
                ' and the marker text is then removed. A missing marker or terminator makes
                ' Substring throw, and the Catch marks the trial expired.
                Dim s2Key As String = sDate.Substring(processKey, ((sDate.IndexOf(StringTable.GetString972(), processKey + 6)) - (processKey))).Replace(StringTable.GetString1087(), StringTable.GetString81())
                Dim sSenderKey As String = sDate.Substring(senderkey, ((sDate.IndexOf(StringTable.GetString972(), senderkey + 6)) - (senderkey))).Replace(StringTable.GetString1089(), StringTable.GetString81())
                Dim s1Key As String = sDate.Substring(valueKey, ((sDate.IndexOf(StringTable.GetString972(), valueKey + 6)) - (valueKey))).Replace(StringTable.GetString1088(), StringTable.GetString81())
                ' And binds tighter than Or, so the test is true when at least two of three
                ' comparisons fail: s2Key against Description, sSenderKey against ErrorMessage and
                ' s1Key against DisplayName. If only DisplayName differs, no term is true and the
                ' check passes. If DisplayName and ErrorMessage both differ, the last term is true
                ' and the trial is marked expired.
                If (Not AppState.Description = s2Key) And (Not AppState.ErrorMessage = sSenderKey) Or (Not AppState.Description = s2Key) And (Not AppState.DisplayName = s1Key) Or (Not AppState.DisplayName = s1Key) And (Not AppState.ErrorMessage = sSenderKey) Then
                    AppState.IsExpired = True
                    Return False
                Else
                    ' GetString1076 holds the mixed remaining balance. If it is absent,
                    ' GetString186 is passed instead and goes through the same Convert.ToInt32.
                    If regkeyImportant.GetValue(StringTable.GetString1076()) IsNot Nothing Then
                        platform_od_product_no = myCrypt.ScaleCharacters(regkeyImportant.GetValue(StringTable.GetString1076()).ToString)
                    End If
                    ' The open key and the TextMixer are lent to ProcessLicenseResponse, and the
                    ' Finally here closes the key only after it returns.
                    Return ProcessLicenseResponse(platform_od_product_no, myCrypt, regkeyImportant)
                End If
            End If
        Catch ex As Exception
            ' Any exception, including one thrown by ProcessLicenseResponse, shows the error and
            ' marks the trial expired.
            MessageBox.Show(StringTable.GetString1090(), StringTable.GetString1091(), MessageBoxButtons.OK, MessageBoxIcon.Error)
            AppState.IsExpired = True
            Return False
        Finally
            If regkeyImportant IsNot Nothing Then
                regkeyImportant.Close()
            End If
            myCrypt = Nothing
        End Try
        Return False
    End Function

    ''' <summary>
    ''' Lowers the stored balance by one per call and contacts LicenseClient.IsRegisterOk only when
    ''' it is zero or below. With bs = 15 it writes the mixed 14; with bs = 1 it writes 0, so the
    ''' next call asks the server. A non-numeric bs makes Convert.ToInt32 throw, and with no Catch
    ''' here the exception reaches the caller's.
    ''' </summary>
    Public Shared Function ProcessLicenseResponse(ByVal bs As String, ByVal myCrypt As TextMixer, ByVal regkeyImportant As Microsoft.Win32.RegistryKey) As Boolean
        Dim result As Boolean = True
        Dim sReg As String = StringTable.GetString81()
        Dim sData As String = StringTable.GetString81()
        Dim intBalance As Integer = 0
        Try
            If Convert.ToInt32(bs) > 0 Then
                intBalance = Convert.ToInt32(bs)
                intBalance = intBalance - 1
            Else
                ' At zero the stored name is rechecked with the server. The outcomes below are
                ' tested in order, and a reply matching none of them leaves result True and stores
                ' a balance of 0.
                Dim data As String = LicenseClient.IsRegisterOk(AppState.Comment)
                'Register Check Result
                If data.IndexOf(StringTable.GetString1092()) > 0 Then
                    MessageBox.Show(data, StringTable.GetString1093(), MessageBoxButtons.OK, MessageBoxIcon.Error)
                    WriteLicenseValues(regkeyImportant, StringTable.GetString81(), StringTable.GetString81(), StringTable.GetString81())
                    result = False
                ElseIf data.StartsWith(StringTable.GetString1094()) Then
                    WriteLicenseValues(regkeyImportant, StringTable.GetString81(), StringTable.GetString81(), StringTable.GetString81())
                    result = False
                ElseIf data.StartsWith(StringTable.GetString1032()) Then
                    ' A GetString1032 reply refills the balance to 15 and parses the two marker
                    ' fields as ActivateLicense does. sData is stored mixed under GetString1068
                    ' and sReg unmixed under GetString1084, matching that method's gen and
                    ' smvdate.
                    intBalance = 15

                    If data.IndexOf(AppState.ProxyPassword) > 0 Then
                        If data.IndexOf(AppState.ProxyUser, data.IndexOf(AppState.ProxyPassword)) > 0 Then
                            sData = data.Substring(data.IndexOf(AppState.ProxyUser) + AppState.ProxyUser.Length)
                            data = data.Remove(data.IndexOf(AppState.ProxyUser))
                            sReg = data.Substring(data.IndexOf(AppState.ProxyPassword) + AppState.ProxyPassword.Length)
                        ElseIf data.IndexOf(AppState.ProxyPassword, data.IndexOf(AppState.ProxyUser)) > 0 Then
                            sReg = data.Substring(data.IndexOf(AppState.ProxyPassword) + AppState.ProxyPassword.Length)
                            data = data.Remove(data.IndexOf(AppState.ProxyPassword))
                            sData = data.Substring(data.IndexOf(AppState.ProxyUser) + AppState.ProxyUser.Length)
                        End If
                    End If
                    regkeyImportant.SetValue(StringTable.GetString1068(), myCrypt.MixCharacters(sData))
                    regkeyImportant.SetValue(StringTable.GetString1084(), sReg)
                End If
            End If
            If result = True Then
                regkeyImportant.SetValue(StringTable.GetString1076(), myCrypt.MixCharacters(intBalance.ToString))
            End If
        Finally
            ' The key is flushed even when an exception escapes, but it is left open for the
            ' caller, which closes it.
            regkeyImportant.Flush()
        End Try
        Return result
    End Function

    ''' <summary>
    ''' Loads four settings, builds AppState.ActivationCode, makes sure the license key path exists
    ''' and refreshes its values. Returns False on any failure, and True once the key was opened and
    ''' written. ActivateLicense later stores the ActivationCode built here.
    ''' </summary>
    Friend Shared Function InitializeSettings() As Boolean
        Dim sDescription As String
        Dim sDisplayName As String
        Dim sErrorMessage As String
        Dim sLicenseKey As String
        Dim sCompanyName As String
        Dim sUserName As String
        Dim sFailureCount As String
        Dim sComment As String
        Dim sInitial As String
        Dim sNote As String
        Dim sReset As String
        Dim settings As SettingsReader = Nothing
        Try
            ' SettingsReader is given AppState.CompanyName, and any exception from it returns
            ' False before anything is written.
            settings = New SettingsReader(AppState.CompanyName)
            AppState.StatusMessage = settings.ReadStatusMessage()
            AppState.ErrorMessage = settings.ReadErrorMessage()
            AppState.Description = settings.ReadDescription()
            AppState.DisplayName = settings.ReadDisplayName()
        Catch
            Return False
        Finally
            settings = Nothing
        End Try

        Dim myCrypt As TextMixer = Nothing
        Try
            myCrypt = New TextMixer
            sDescription = myCrypt.MixCharacters(AppState.Description)
            sDisplayName = myCrypt.MixCharacters(AppState.DisplayName)
            sErrorMessage = myCrypt.MixCharacters(AppState.ErrorMessage)
            sCompanyName = myCrypt.MixCharacters(AppState.CompanyName)
            sLicenseKey = myCrypt.MixCharacters(AppState.LicenseKey)
            sUserName = myCrypt.MixCharacters(AppState.UserName)
            sComment = myCrypt.MixCharacters(AppState.Comment)
            sFailureCount = myCrypt.MixCharacters(AppState.FailureCount.ToString)
            sInitial = myCrypt.MixCharacters(BuildInfo.Initial.ToString)
            sReset = myCrypt.MixCharacters(BuildInfo.Reset.ToString)
            sNote = myCrypt.MixCharacters(AppState.Note)
            ' The activation code joins ProxyAddress, ErrorMessage, Description, DisplayName and
            ' LicenseKey with the GetString1095 to GetString1098 separators and mixes the result.
            ' CheckLicenseStatus later requires the decoded value to start with ProxyAddress and
            ' end with LicenseKey.
            AppState.ActivationCode = myCrypt.MixCharacters(AppState.ProxyAddress & StringTable.GetString1095() & AppState.ErrorMessage & StringTable.GetString1096() & AppState.Description & StringTable.GetString1097() & AppState.DisplayName & StringTable.GetString1098() & AppState.LicenseKey)
        Catch
            myCrypt = Nothing
            Return False
        End Try

        Dim regkeyImportant As RegistryKey = Nothing
        Dim regkey As RegistryKey = Nothing
        Try
            regkey = Registry.CurrentUser
            regkey = regkey.OpenSubKey(StringTable.GetString170(), True)
            regkeyImportant = regkey.OpenSubKey(AppState.ContactEmail, True)
            ' A missing ContactEmail or ServerAddress level is created with read/write access and
            ' sets AppState.CurrentMode to NewInstall. A missing GetString170 key makes the next
            ' OpenSubKey call throw into the Catch.
            If regkeyImportant Is Nothing Then
                regkeyImportant = regkey.CreateSubKey(AppState.ContactEmail, RegistryKeyPermissionCheck.ReadWriteSubTree)
                AppState.CurrentMode = LicenseMode.NewInstall
            End If
            ' regkey now holds the ContactEmail key, so the Finally closes that key along with the
            ' ServerAddress key.
            regkey = regkeyImportant
            regkeyImportant = regkey.OpenSubKey(AppState.ServerAddress, True)
            If regkeyImportant Is Nothing Then
                regkeyImportant = regkey.CreateSubKey(AppState.ServerAddress, RegistryKeyPermissionCheck.ReadWriteSubTree)
                AppState.CurrentMode = LicenseMode.NewInstall
            End If
        Catch
            If regkeyImportant IsNot Nothing Then
                regkeyImportant.Close()
            End If
            If regkey IsNot Nothing Then
                regkey.Close()
            End If
            myCrypt = Nothing
            ShowRegistryError()
            Return False
        End Try
        If regkeyImportant IsNot Nothing Then
            Try
                ' Trial values plus LicenseKey, UserName and CompanyName are rewritten on every
                ' run, whether or not this is a new install.
                WriteTrialValues(regkeyImportant, sDescription, sDisplayName, sErrorMessage)

                regkeyImportant.SetValue(StringTable.GetString1099(), sLicenseKey)
                regkeyImportant.SetValue(StringTable.GetString1100(), sUserName)
                regkeyImportant.SetValue(StringTable.GetString1101(), sCompanyName)
                regkeyImportant.Flush()

                ' A new install gets the mixed name, the failure count and BuildInfo.Initial. For
                ' that activation value CheckLicenseStatus returns False without setting
                ' IsExpired.
                If AppState.CurrentMode = LicenseMode.NewInstall Then
                    WriteLicenseValues(regkeyImportant, sComment, sFailureCount, sInitial)
                Else
                    Dim objActivation As Object = regkeyImportant.GetValue(StringTable.GetString875())
                    Dim objVersion As Object = regkeyImportant.GetValue(StringTable.GetString1102())
                    Dim sData As String
                    ' And binds tighter than Or. The activation slot is reset when GetString1102
                    ' is missing, or when the activation is missing and GetString1102 equals
                    ' GetString81.
                    If objVersion Is Nothing Or objActivation Is Nothing And objVersion.ToString = StringTable.GetString81() Then
                        WriteLicenseValues(regkeyImportant, sComment, sFailureCount, sReset)
                    ElseIf (objActivation Is Nothing Or objActivation.ToString = sReset) And objVersion IsNot Nothing And objVersion.ToString <> StringTable.GetString81() Then
                        AppState.Comment = myCrypt.ScaleCharacters(objVersion.ToString)
                        Dim sTemporaryData As String = LicenseClient.IsRegisterOk(AppState.Comment)
                        If sTemporaryData = StringTable.GetString1032() Then
                            regkeyImportant.SetValue(StringTable.GetString1075(), objVersion)
                            regkeyImportant.SetValue(StringTable.GetString1076(), sFailureCount)
                            regkeyImportant.SetValue(StringTable.GetString875(), AppState.ActivationCode)
                            regkeyImportant.Flush()
                        End If
                    End If
                    ' The slot is read again with GetString81 as the default, so a value just
                    ' written above is the one validated.
                    objActivation = regkeyImportant.GetValue(StringTable.GetString875(), StringTable.GetString81())
                    sData = objActivation.ToString
                    ' Values still at the mixed Initial or Reset form are left alone. Anything
                    ' else is decoded and checked with the same layout and two-of-three test as
                    ' CheckLicenseStatus, and a failure overwrites it with the Reset form.
                    If sData <> sInitial And sData <> sReset Then 'Reset Info
                        sData = myCrypt.ScaleCharacters(sData)
                        If Not sData.StartsWith(AppState.ProxyAddress) Or Not sData.EndsWith(AppState.LicenseKey) Then
                            WriteLicenseValues(regkeyImportant, sComment, sFailureCount, sReset)
                        Else
                            Dim processKey As Integer = sData.IndexOf(StringTable.GetString1087())
                            Dim valueKey As Integer = sData.IndexOf(StringTable.GetString1088())
                            Dim senderkey As Integer = sData.IndexOf(StringTable.GetString1089())
                            Dim s2Key As String = sData.Substring(processKey, ((sData.IndexOf(StringTable.GetString972(), processKey + 6)) - (processKey))).Replace(StringTable.GetString1087(), StringTable.GetString81())
                            Dim sSenderKey As String = sData.Substring(senderkey, ((sData.IndexOf(StringTable.GetString972(), senderkey + 6)) - (senderkey))).Replace(StringTable.GetString1089(), StringTable.GetString81())
                            Dim s1Key As String = sData.Substring(valueKey, ((sData.IndexOf(StringTable.GetString972(), valueKey + 6)) - (valueKey))).Replace(StringTable.GetString1088(), StringTable.GetString81())
                            If (Not AppState.Description = s2Key) And (Not AppState.ErrorMessage = sSenderKey) Or (Not AppState.Description = s2Key) And (Not AppState.DisplayName = s1Key) Or (Not AppState.DisplayName = s1Key) And (Not AppState.ErrorMessage = sSenderKey) Then
                                WriteLicenseValues(regkeyImportant, sComment, sFailureCount, sReset)
                            End If
                        End If
                    End If
                End If
            Catch
                ShowRegistryError()
                Return False
            Finally
                If regkeyImportant IsNot Nothing Then
                    regkeyImportant.Close()
                End If
                If regkey IsNot Nothing Then
                    regkey.Close()
                End If
                myCrypt = Nothing
            End Try
            ' True is returned only after the writes above succeed. The False below is reached
            ' when no ServerAddress key could be opened or created.
            Return True
        End If
        Return False
    End Function

    ''' <summary>
    ''' Shared message for registry failures, using the same title as SaveActivation's error
    ''' dialogs.
    ''' </summary>
    Private Shared Sub ShowRegistryError()
        MessageBox.Show(StringTable.GetString1103(), StringTable.GetString1074(), MessageBoxButtons.OK, MessageBoxIcon.Error)
    End Sub

    ''' <summary>
    ''' Passes AppState.ProductVersion to frmMain.OpenWithDesktop and shows any exception's message
    ''' instead of letting it propagate.
    ''' </summary>
    Friend Shared Sub OpenHomePage()
        Try
            WordCount_Mini.frmMain.OpenWithDesktop(AppState.ProductVersion)
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Same pattern as OpenHomePage, passing AppState.BuildNumber.
    ''' </summary>
    Friend Shared Sub OpenSupportPage()
        Try
            WordCount_Mini.frmMain.OpenWithDesktop(AppState.BuildNumber)
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub


    ''' <summary>
    ''' Writes, in order, the three slots CheckLicenseStatus reads: name (GetString1075), balance
    ''' (GetString1076) and activation (GetString875), then flushes. Callers pass mixed values, or
    ''' GetString81 to clear the slots. The key is left open.
    ''' </summary>
    Public Shared Sub WriteLicenseValues(ByVal m As Microsoft.Win32.RegistryKey, ByVal n As String, ByVal o As String, ByVal p As String)
        m.SetValue(StringTable.GetString1075(), n)
        m.SetValue(StringTable.GetString1076(), o)
        m.SetValue(StringTable.GetString875(), p)
        m.Flush()
    End Sub

    ''' <summary>
    ''' Writes the three descriptive values under GetString1081, GetString1082 and GetString1083,
    ''' the same names ActivateLicense fills, then flushes without closing the key.
    ''' </summary>
    Public Shared Sub WriteTrialValues(ByVal m As Microsoft.Win32.RegistryKey, ByVal n As String, ByVal o As String, ByVal p As String)
        m.SetValue(StringTable.GetString1081(), n)
        m.SetValue(StringTable.GetString1082(), o)
        m.SetValue(StringTable.GetString1083(), p)
        m.Flush()
    End Sub

    ''' <summary>
    ''' Sets AppState.IsBlocked before the dialog and does not clear it here. The register button is
    ''' disabled, the form is shown modally and then disposed. Exceptions are swallowed, so a
    ''' failure while showing the dialog also skips Dispose.
    ''' </summary>
    Friend Shared Sub ShowBuyDialog(ByVal m As WordCount_Mini.BuyForm)
        'show register form
        Try
            AppState.IsBlocked = True
            m.GetRegisterButton().Enabled = False
            m.ShowInTaskbar = False
            m.ShowDialog()
            m.Dispose()
        Catch
        End Try
    End Sub

End Class
End Namespace
