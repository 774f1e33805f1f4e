Namespace App.Licensing

''' <summary>
''' Reads this machine's values for the activation code through DriveProbe: the drive's product and
''' revision (empty where drive 0 cannot be opened), the processor value and the network adapter
''' value over WMI. The name is the product's; the reading does not need it.
''' </summary>
Friend Class SettingsReader

    Private probe As New DriveProbe
    Private product As String
    Private revision As String

    Friend Sub New(ByVal name As String)
        Try
            probe.ReadDriveInfo(product, revision)
        Catch ex As TypeLoadException
            ' Off Windows, Kernel32's CloseHandle is missing when ReadDriveInfo closes the drive that
            ' OpenDrive could not open; both values have stayed empty.
        End Try
    End Sub

    Friend Function ReadStatusMessage() As String
        Return revision
    End Function

    Friend Function ReadErrorMessage() As String
        Return product
    End Function

    Friend Function ReadDescription() As String
        Dim value As String = Localization.StringTable.GetString81()
        probe.ReadWmiProperty(value)
        Return value
    End Function

    Friend Function ReadDisplayName() As String
        Dim value As String = Localization.StringTable.GetString81()
        probe.ReadWmiInstance(value)
        Return value
    End Function

End Class

End Namespace
