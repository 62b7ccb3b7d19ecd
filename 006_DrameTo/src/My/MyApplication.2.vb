' Sets up the application framework: one running instance, no visual styles, no automatic saving
' of My.Settings, and shutdown once the main form closes. The framework then calls OnInitialize
' and then OnCreateMainForm, which makes frmMain the main form.
Namespace My

    Partial Class MyApplication

        <Global.System.Diagnostics.DebuggerStepThroughAttribute()> _
        Public Sub New()
            MyBase.New(Global.Microsoft.VisualBasic.ApplicationServices.AuthenticationMode.Windows)
            ' A second launch then raises StartupNextInstance in the running process instead of
            ' opening another window.
            Me.IsSingleInstance = True
            Me.EnableVisualStyles = False
            Me.SaveMySettingsOnExit = False
            Me.ShutDownStyle = Global.Microsoft.VisualBasic.ApplicationServices.ShutdownMode.AfterMainFormCloses
        End Sub

        <Global.System.Diagnostics.DebuggerStepThroughAttribute()> _
        Protected Overrides Sub OnCreateMainForm()
            Me.MainForm = Global.DrameTo.frmMain
        End Sub

        <Global.System.Diagnostics.DebuggerStepThroughAttribute()> _
        Protected Overrides Function OnInitialize(ByVal commandLineArgs As System.Collections.ObjectModel.ReadOnlyCollection(Of String)) As Boolean

            Me.MinimumSplashScreenDisplayTime = 0
            Return MyBase.OnInitialize(commandLineArgs)

        End Function

    End Class

End Namespace
