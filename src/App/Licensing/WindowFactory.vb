Namespace App.Licensing

''' <summary>
''' Hands out the program's buy and help windows (the default instances that My.Forms keeps).
''' </summary>
Friend Class WindowFactory

    Friend Shared Function GetBuyForm() As WordCount_Mini.BuyForm
        Return Global.My.Forms.BuyForm
    End Function

    Friend Shared Function GetHelpForm() As WordCount_Mini.HelpForm
        Return Global.My.Forms.HelpForm
    End Function

End Class

End Namespace
