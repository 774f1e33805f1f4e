Namespace WordCount_Mini
''' <summary>
''' The register dialog that LicenseManager.ShowBuyDialog shows: a licence key, register, buy and
''' close. ShowBuyDialog disables the register button; typing a key enables it.
''' </summary>
Public Class BuyForm

    Friend Function GetRegisterButton() As Button
        Return btnRegister
    End Function

    Private Sub txtKey_TextChanged(sender As Object, e As EventArgs) Handles txtKey.TextChanged
        btnRegister.Enabled = txtKey.TextLength > 0
    End Sub

    ''' <summary>
    ''' ActivateLicense shows its own message when the key is refused; then the dialog stays open.
    ''' </summary>
    Private Sub btnRegister_Click(sender As Object, e As EventArgs) Handles btnRegister.Click
        If App.Licensing.LicenseManager.ActivateLicense(txtKey.Text, App.Licensing.TrialChecker.ProductId, App.Licensing.TrialChecker.ProductKey, App.Licensing.TrialChecker.ClientSecret, App.Licensing.TrialChecker.ClientVersion) Then
            App.Licensing.AppState.IsOffline = App.Licensing.LicenseManager.CheckLicenseStatus()
            Me.Close()
        End If
    End Sub

    Private Sub btnBuy_Click(sender As Object, e As EventArgs) Handles btnBuy.Click
        App.Licensing.LicenseManager.OpenHomePage()
    End Sub

End Class
End Namespace
