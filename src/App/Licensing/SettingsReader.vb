Namespace App.Licensing

Friend Class SettingsReader

    Friend Sub New(ByVal name As String)
    End Sub

    Friend Function ReadStatusMessage() As String
        Return Localization.StringTable.GetString81()
    End Function

    Friend Function ReadErrorMessage() As String
        Return Localization.StringTable.GetString81()
    End Function

    Friend Function ReadDescription() As String
        Return Localization.StringTable.GetString81()
    End Function

    Friend Function ReadDisplayName() As String
        Return Localization.StringTable.GetString81()
    End Function

End Class

End Namespace
