Namespace My

    ''' <summary>
    ''' The program's start: frmMain is the main form and SplashScreen1 the splash screen. Startup
    ''' runs the licence check before the main form opens.
    ''' </summary>
    Partial Friend Class MyApplication

        <Global.System.Diagnostics.DebuggerStepThroughAttribute()>
        Public Sub New()
            MyBase.New(Global.Microsoft.VisualBasic.ApplicationServices.AuthenticationMode.Windows)
            Me.IsSingleInstance = False
            Me.EnableVisualStyles = True
            Me.SaveMySettingsOnExit = True
            Me.ShutdownStyle = Global.Microsoft.VisualBasic.ApplicationServices.ShutdownMode.AfterMainFormCloses
        End Sub

        <Global.System.Diagnostics.DebuggerStepThroughAttribute()>
        Protected Overrides Sub OnCreateMainForm()
            Me.MainForm = Global.My.Forms.frmMain
        End Sub

        <Global.System.Diagnostics.DebuggerStepThroughAttribute()>
        Protected Overrides Sub OnCreateSplashScreen()
            Me.SplashScreen = Global.My.Forms.SplashScreen1
        End Sub

        ''' <summary>
        ''' IsOffline True is the licensed copy. When the trial is over, the buy dialog is shown and
        ''' the start is cancelled.
        ''' </summary>
        Private Sub MyApplication_Startup(ByVal sender As Object, ByVal e As Global.Microsoft.VisualBasic.ApplicationServices.StartupEventArgs) Handles Me.Startup
            Global.App.Licensing.LicenseManager.InitializeSettings()
            Global.App.Licensing.AppState.IsOffline = Global.App.Licensing.LicenseManager.CheckLicenseStatus()
            If Not Global.App.Licensing.AppState.IsOffline Then
                If Not Global.App.Licensing.LicenseManager.ValidateTrialDate(Global.App.Licensing.TrialChecker.ProductId, Global.App.Licensing.TrialChecker.ProductKey, Global.App.Licensing.TrialChecker.ClientSecret, Global.App.Licensing.TrialChecker.ClientVersion) Then
                    Global.App.Licensing.LicenseManager.ShowBuyDialog(Global.My.Forms.BuyForm)
                    e.Cancel = True
                End If
            End If
        End Sub

    End Class

End Namespace
