Imports Microsoft.Win32
Imports Localization

Namespace App.Licensing
Class TrialChecker

    ''' <summary>
    ''' These four shared values are sent unchanged to LicenseClient.SecurityMain by
    ''' CheckTrialPeriod. Nothing in this class assigns them.
    ''' </summary>
    Friend Shared ProductId As String
    Friend Shared ProductKey As String
    Friend Shared ClientSecret As String
    Friend Shared ClientVersion As String

    ''' <summary>
    ''' Performs the same trial-date bookkeeping as LicenseManager.ValidateTrialDate, with three
    ''' differences: it gets the key through LicenseRegistry, returns silently when that key is
    ''' unavailable, and shows no expiry message. An expired trial is reported only by setting
    ''' AppState.IsRegistered to True.
    ''' </summary>
    Friend Sub CheckTrialPeriod()
        Dim platform_od_product_no As String = StringTable.GetString81()
        Dim regKey As RegistryKey = Nothing
        regKey = LicenseRegistry.OpenOrCreateLicenseKey()
        If regKey Is Nothing Then
            Return
        End If
        ' Read before any write, so the server branch below reflects the state found on entry.
        Dim regkeyversion As Object = regKey.GetValue(StringTable.GetString1066())
        Dim myCrypt As New TextMixer
        Try
            ' A missing status, date or day-count value, or a date equal to GetString81, restarts
            ' the trial at today's date in the GetString1069 format with the mixed TrialDays.
            If regkeyversion Is Nothing Or regKey.GetValue(StringTable.GetString1067()) Is Nothing Or regKey.GetValue(StringTable.GetString1068()) Is Nothing Then
                regKey.SetValue(StringTable.GetString1067(), Date.Today.Date.ToString(StringTable.GetString1069()))
                regKey.SetValue(StringTable.GetString1068(), myCrypt.MixCharacters(AppState.TrialDays.ToString))
            ElseIf regKey.GetValue(StringTable.GetString1067()).ToString = StringTable.GetString81() Then
                regKey.SetValue(StringTable.GetString1067(), Date.Today.Date.ToString(StringTable.GetString1069()))
                regKey.SetValue(StringTable.GetString1068(), myCrypt.MixCharacters(AppState.TrialDays.ToString))
            End If
            regKey.Flush()

            'Reset Date
            If (regKey.GetValue(StringTable.GetString1067()) Is Nothing) = False And Not (regKey.GetValue(StringTable.GetString1067()).ToString = StringTable.GetString81()) Then
                ' Both sides of the And are evaluated, and the block above ensures GetString1067
                ' exists. The stored date is read back with Convert.ToDateTime.
                AppState.ExpiryDate = Convert.ToDateTime(regKey.GetValue(StringTable.GetString1067()).ToString)
            End If

            'get date to regkey
            If regkeyversion Is Nothing Then
                ' The server is asked when there was no status value on entry, or when the status
                ' is not GetString1032. A GetString1032 reply may carry a date after GetString1070
                ' that must match GetString1069 exactly, and the status is then set to
                ' GetString1032 so later runs skip the call.
                platform_od_product_no = LicenseClient.SecurityMain(ProductId, ProductKey, ClientSecret, ClientVersion)
                If platform_od_product_no.StartsWith(StringTable.GetString1032()) Then
                    Dim sTempContent As String = StringTable.GetString1070()
                    If platform_od_product_no.IndexOf(sTempContent) > 0 Then
                        Dim sDate As String = platform_od_product_no.Substring(platform_od_product_no.IndexOf(sTempContent) + sTempContent.Length)
                        AppState.ExpiryDate = DateTime.ParseExact(sDate, StringTable.GetString1069(), Nothing)
                    End If
                    regKey.SetValue(StringTable.GetString1067(), AppState.ExpiryDate.ToString(StringTable.GetString1069()))
                    regKey.SetValue(StringTable.GetString1066(), StringTable.GetString1032())
                Else
                    ' Other replies store GetString186, so the next run asks again unless that
                    ' string equals GetString1032.
                    regKey.SetValue(StringTable.GetString1066(), StringTable.GetString186())
                End If
                regKey.Flush()
            ElseIf Not regkeyversion.ToString = StringTable.GetString1032() Then
                platform_od_product_no = LicenseClient.SecurityMain(ProductId, ProductKey, ClientSecret, ClientVersion)
                If platform_od_product_no.StartsWith(StringTable.GetString1032()) Then
                    Dim sTempContent As String = StringTable.GetString1070()
                    If platform_od_product_no.IndexOf(sTempContent) > 0 Then
                        Dim sDate As String = platform_od_product_no.Substring(platform_od_product_no.IndexOf(sTempContent) + sTempContent.Length)
                        AppState.ExpiryDate = DateTime.ParseExact(sDate, StringTable.GetString1069(), Nothing)
                    End If
                    regKey.SetValue(StringTable.GetString1067(), AppState.ExpiryDate.ToString(StringTable.GetString1069()))
                    regKey.SetValue(StringTable.GetString1066(), StringTable.GetString1032())
                Else
                    regKey.SetValue(StringTable.GetString1066(), StringTable.GetString186())
                End If
                regKey.Flush()
            End If
            ' The trial counts as over when today is past ExpiryDate plus TrialDays or IsExpired
            ' is already set. With TrialDays 30, day 30 after the stored date still passes and day
            ' 31 does not.
            If Date.Today.CompareTo(AppState.ExpiryDate.AddDays(AppState.TrialDays)) > 0 Or AppState.IsExpired = True Then
                AppState.IsRegistered = True
            End If
        Catch ex As Exception
            ' Exceptions are only shown, and the Finally closes the key on every path after it was
            ' opened.
            MsgBox(ex.Message)
        Finally
            myCrypt = Nothing
            If regKey IsNot Nothing Then
                regKey.Close()
            End If
        End Try
    End Sub
End Class
End Namespace
