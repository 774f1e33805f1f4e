Namespace App.Licensing

''' <summary>
''' The splash screen's picture: a blank placeholder.
''' </summary>
Friend Class ImageCache

    Friend Shared Function SplashImage() As System.Drawing.Image
        Return New System.Drawing.Bitmap(155, 217)
    End Function

End Class

End Namespace
