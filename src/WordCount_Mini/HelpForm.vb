Namespace WordCount_Mini
''' <summary>
''' The program's help: what each command does.
''' </summary>
Public Class HelpForm

End Class
End Namespace
