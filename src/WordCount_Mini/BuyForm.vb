Namespace WordCount_Mini
Public Class BuyForm
    Inherits Form

    Friend Function GetRegisterButton() As Button
        Return Nothing
    End Function

End Class
End Namespace
