Namespace App.Licensing

''' <summary>
''' The program's own application object, as the splash screen reads it.
''' </summary>
Friend Class B

    Friend Shared ReadOnly Property AppMeta As Global.My.MyApplication
        Get
            Return Global.My.Application
        End Get
    End Property

End Class

End Namespace
