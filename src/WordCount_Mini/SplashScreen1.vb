Namespace WordCount_Mini
Public NotInheritable Class SplashScreen1

    Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub

    Private Sub SplashScreen1_Load(sender As Object, e As EventArgs) Handles Me.Load
        'Set up the dialog text at runtime according to the application's assembly information.

        If My.Application.Info.Title <> Localization.StringTable.GetString81() Then

            TitleLabel.Text = My.Application.Info.Title

        Else

            ' When Title equals the string-table default, the assembly name without its extension
            ' is shown instead.
            TitleLabel.Text = IO.Path.GetFileNameWithoutExtension(My.Application.Info.AssemblyName)

        End If

        ' Format string GetString1009 needs a {0} placeholder for the version to appear.
        Label2.Text = System.String.Format(Localization.StringTable.GetString1009(), My.Application.Info.Version.ToString)

        CopyrightLabel.Text = My.Application.Info.Copyright

    End Sub

    Private Sub SplashScreen1_Click(sender As Object, e As EventArgs)

        Me.Close()

    End Sub

    Private Sub ProductImage_Click(sender As Object, e As EventArgs)

        Me.Close()

    End Sub

    Private Sub CancelButton_Click(sender As Object, e As EventArgs) Handles CancelButton.Click

        Me.Close()

    End Sub

    Private Sub PictureBox1_Click(sender As Object, e As EventArgs) Handles pictureBox1.Click

    End Sub

    Private Sub MainLayoutPanel_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles MainLayoutPanel.Paint

    End Sub

    Private Sub Label1_Click(sender As Object, e As EventArgs)

    End Sub


End Class
End Namespace
