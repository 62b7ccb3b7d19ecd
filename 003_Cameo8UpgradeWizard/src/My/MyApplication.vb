' Startup for the upgrade wizard. The constructor sets the application-model options, and
' OnCreateMainForm makes frmMain the main form. The Startup handler sets the program names and
' loads the data sources and settings. It then hooks frmMain's Shown event, so the intro form
' opens only after the main window is on screen.
Imports Microsoft.VisualBasic.ApplicationServices

Namespace My
    ' Start: data sources and settings, then frmMain with the intro page (frmHelp) inside it.
    Partial Friend Class MyApplication

        <Global.System.Diagnostics.DebuggerStepThrough()>
        Public Sub New()
            MyBase.New(AuthenticationMode.Windows)
            ' Several copies of the wizard may run at once.
            Me.IsSingleInstance = False
            Me.EnableVisualStyles = True
            Me.SaveMySettingsOnExit = False
            ' The application ends when frmMain closes, whatever other forms are still open.
            Me.ShutdownStyle = ShutdownMode.AfterMainFormCloses
        End Sub

        <Global.System.Diagnostics.DebuggerStepThrough()>
        Protected Overrides Sub OnCreateMainForm()
            Me.MainForm = My.Forms.frmMain
        End Sub

        Private Sub MyApplication_Startup(ByVal sender As Object, ByVal e As StartupEventArgs) Handles Me.Startup
            Try
                With udtGlobal
                    .Program = "Cameo8"
                    .ProgramTitle = "Cameo v8 Upgrade Wizard"
                    .ProgramShortName = "Cameo v8"
                End With

                GetDataSources()
                LoadSettings()
                LoadFormSettings()

                ' My.Forms.frmMain is the default instance, the same form OnCreateMainForm makes
                ' the main form, so the handler is attached to the window that is shown.
                AddHandler My.Forms.frmMain.Shown, AddressOf ShowIntro
            Catch ex As Exception
                ' Errors are logged without a dialog, and start-up carries on to the main form.
                GeneralErrorNoDialog(Reflection.MethodBase.GetCurrentMethod.Name, ex)
            End Try
        End Sub

        ' The intro page opens inside the main window once it shows.
        Private Sub ShowIntro(ByVal sender As Object, ByVal e As EventArgs)
            ' Setting MdiParent requires frmMain to be an MDI container.
            frmHelp.MdiParent = frmMain
            frmHelp.StartPosition = FormStartPosition.CenterParent
            frmHelp.Show()
        End Sub

    End Class
End Namespace
