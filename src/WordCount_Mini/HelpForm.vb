Namespace WordCount_Mini
''' <summary>
''' The program's help: what each command does.
''' </summary>
Public Class HelpForm

    ''' <summary>
    ''' The text box selects all its text when it gets the focus; the help opens unselected.
    ''' </summary>
    Private Sub HelpForm_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        txtHelp.Select(0, 0)
    End Sub

End Class
End Namespace
