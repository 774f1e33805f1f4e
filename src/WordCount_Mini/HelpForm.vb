Namespace WordCount_Mini
Public Class HelpForm
    Inherits Form

End Class
End Namespace
