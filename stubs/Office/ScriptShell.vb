' Stand-in for the Windows Script Host shell object (ProgID WScript.Shell): RegRead reads the
' registry that Mono keeps. A name ending in "\" reads the key's default value; a missing key or
' value raises an error, as the real one does.
Imports Microsoft.Win32
Imports System.Runtime.InteropServices

Namespace Office

<ProgId("WScript.Shell")>
Public Class ScriptShell
    Public Function RegRead(ByVal Name As String) As Object
        Dim split As Integer = Name.LastIndexOf("\"c)
        Dim value As Object = Registry.GetValue(Name.Substring(0, split), Name.Substring(split + 1), Nothing)
        If value Is Nothing Then Throw New ArgumentException("Unable to open registry key """ & Name & """ for reading.")
        Return value
    End Function
End Class

End Namespace
