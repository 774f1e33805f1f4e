Imports Microsoft.Win32
Imports Localization

Namespace App.Licensing
Class LicenseRegistry
    ''' <summary>
    ''' Returns the HKCU GetString1104, ContactEmail, ServerAddress key open for writing, creating
    ''' the last two levels when missing. Returns Nothing when the GetString1104 key itself is
    ''' absent. The Finally closes whichever intermediate handle regkey holds, never the returned
    ''' key, so the caller must close it.
    ''' </summary>
    Friend Shared Function OpenOrCreateLicenseKey() As Microsoft.Win32.RegistryKey
        Dim regkey As RegistryKey = Registry.CurrentUser
        Dim regkeyIm As Object = Nothing
        Try
            regkey = regkey.OpenSubKey(StringTable.GetString1104(), True)
            If regkey Is Nothing Then
                Return Nothing
            End If
            regkeyIm = regkey.OpenSubKey(AppState.ContactEmail, True)
            If regkeyIm Is Nothing Then
                regkeyIm = regkey.CreateSubKey(AppState.ContactEmail)
            End If
            If regkeyIm Is Nothing Then
                Return Nothing
            End If
            ' regkey switches to the ContactEmail key here, and that is the handle the Finally
            ' closes on the success path.
            regkey = CType(regkeyIm, RegistryKey)
            regkeyIm = regkey.OpenSubKey(AppState.ServerAddress, True)
            If regkeyIm Is Nothing Then
                regkeyIm = regkey.CreateSubKey(AppState.ServerAddress)
            End If
            If regkeyIm Is Nothing Then
                Return Nothing
            Else
                Return CType(regkeyIm, RegistryKey)
            End If
        Finally
            If regkey IsNot Nothing Then
                regkey.Close()
            End If
        End Try


    End Function


End Class
End Namespace
