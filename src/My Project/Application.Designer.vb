Namespace My

    ' Starts the program: the splash screen, then the default instance of ZalraNor as main form.
    Partial Friend Class MyApplication

        <Global.System.Diagnostics.DebuggerStepThroughAttribute()> _
        Public Sub New()
            MyBase.New(Global.Microsoft.VisualBasic.ApplicationServices.AuthenticationMode.Windows)
            Me.IsSingleInstance = False
            Me.EnableVisualStyles = True
            Me.SaveMySettingsOnExit = True
            Me.ShutDownStyle = Global.Microsoft.VisualBasic.ApplicationServices.ShutdownMode.AfterMainFormCloses
        End Sub

        ' Mono leaves the border out of an AutoSize label's size, and cuts its text, unless
        ' compatible text rendering is on: turn it on before the splash screen and main form exist.
        Protected Overrides Function OnInitialize(ByVal commandLineArgs As Global.System.Collections.ObjectModel.ReadOnlyCollection(Of String)) As Boolean
            If Environment.OSVersion.Platform = PlatformID.Unix Then Global.System.Windows.Forms.Application.SetCompatibleTextRenderingDefault(True)
            Return MyBase.OnInitialize(commandLineArgs)
        End Function

        <Global.System.Diagnostics.DebuggerStepThroughAttribute()> _
        Protected Overrides Sub OnCreateMainForm()
            Me.MainForm = Global.ZalraNor.ZalraNor
        End Sub

        <Global.System.Diagnostics.DebuggerStepThroughAttribute()> _
        Protected Overrides Sub OnCreateSplashScreen()
            Me.SplashScreen = Global.ZalraNor.SplashScreen1
        End Sub
    End Class
End Namespace
