' Stand-in for the licence server's client. The real server cannot be reached from here, so this
' one refuses every request: no answer starts with the server's word for success.
Namespace App.Licensing

Public Class LicenseClient

    Private Const Refusal As String = "NG: the licence server is not available; the request is refused."

    Public Shared Function SecurityMain(ByVal key As String) As String
        Return Refusal
    End Function

    Public Shared Function SecurityMain(ByVal productId As String, ByVal productKey As String, ByVal clientSecret As String, ByVal clientVersion As String) As String
        Return Refusal
    End Function

    Public Shared Function SecurityMain(ByVal key As String, ByVal productId As String, ByVal productKey As String, ByVal clientSecret As String, ByVal clientVersion As String) As String
        Return Refusal
    End Function

    Public Shared Function IsRegisterOk(ByVal key As String) As String
        Return Refusal
    End Function

End Class

End Namespace
