Imports Microsoft.VisualBasic.ApplicationServices

Imports DevExpress.Skins

Namespace My
Partial Class MyApplication

    <Global.System.Diagnostics.DebuggerStepThrough()> _
    Public Sub New()
        MyBase.New(AuthenticationMode.Windows)
        ' A second launch raises StartupNextInstance in the running copy instead of starting a new
        ' process.
        Me.IsSingleInstance = True
        Me.EnableVisualStyles = True
        ' Changes to My.Settings are lost unless the code saves them explicitly.
        Me.SaveMySettingsOnExit = False
        Me.ShutdownStyle = ShutdownMode.AfterMainFormCloses
    End Sub

    <Global.System.Diagnostics.DebuggerStepThrough()> _
    Protected Overrides Sub OnCreateMainForm()
        Me.MainForm = My.Forms.frmMain
    End Sub

    <Global.System.Diagnostics.DebuggerStepThrough()> _
    Protected Overrides Function OnInitialize(ByVal commandLineArgs As System.Collections.ObjectModel.ReadOnlyCollection(Of String)) As Boolean
        ' With a display time of 0, the splash screen adds no delay.
        Me.MinimumSplashScreenDisplayTime = 0
        Return MyBase.OnInitialize(commandLineArgs)
    End Function

    Private Sub MyApplication_Startup(ByVal sender As Object, _
                        ByVal e As StartupEventArgs) Handles Me.Startup

        Try

            gbReleaseMode = True

            'Global variables that need to be set before the forms are loaded and places
            'in the code where these globals are normally set are avoided.
            With udtGlobal
                .Program = "Cameo8" 'program directory -- don't change
                .ProgramShortName = "Cameo v8"
                .CameoModule = TheCameoModule.cameo
            End With

            ' Startup runs before OnCreateMainForm, so these skins are registered before frmMain
            ' or any other form is built.
            SkinManager.Default.RegisterAssembly(GetType(DevExpress.UserSkins.BonusSkins).Assembly)
            SkinManager.Default.RegisterAssembly(GetType(DevExpress.UserSkins.OfficeSkins).Assembly)

            DevExpress.Skins.SkinManager.EnableFormSkins()
            DevExpress.Skins.SkinManager.EnableFormSkinsIfNotVista()
            DevExpress.Skins.SkinManager.EnableMdiFormSkins()

            GetDataSources()

            GetCurrentCulture()

            LoadSettings()

            SetWordCharacterStyles()

            StartProgram()


        Catch ex As Exception
            Dim myName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(myName, ex)
            ' Startup is cancelled, so the main form does not open after a startup failure and
            ' the program closes.
            e.Cancel = True
            Exit Sub
        End Try


    End Sub

    Private Sub MyApplication_UnhandledException(sender As Object, e As UnhandledExceptionEventArgs) Handles Me.UnhandledException

        Dim mySt As New StackTrace(e.Exception, True)   ' stack trace of exception ' true for source info
        ' Frame 0 is the innermost frame, where the exception was thrown. Its line number is 0
        ' when no debug symbols are deployed.
        Dim myStf As StackFrame = mySt.GetFrame(0) ' first frame in stack trace ' zero based
        Dim myLine As String = mySt.GetFrame(0).GetFileLineNumber.ToString
        Dim myMethod As System.Reflection.MethodBase = myStf.GetMethod()
        Dim myStr As String = "Method: " & myMethod.Name & Environment.NewLine _
            & " Line: " & myLine
        GeneralError(myStr, e.Exception)

        'I return False on e.ExitApplication in order to allow the program to recover
        'If e.ExitApplication is True, the program closes, should that fact not be obvious.
        e.ExitApplication = False
    End Sub

End Class
End Namespace
