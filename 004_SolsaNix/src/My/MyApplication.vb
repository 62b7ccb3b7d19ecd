' Runs the application's lifecycle events: startup fills the shared global settings record, turns
' on release mode and DevExpress skins, checks connectivity, then runs the setup calls in order
' and starts the program. A second launch activates the already-open main form. Any unhandled
' exception is reported with the name of the method it was thrown in.
Imports DevExpress.Skins

Namespace My
Partial Friend Class MyApplication
    Private Sub MyApplication_Startup(sender As Object, e As ApplicationServices.StartupEventArgs) Handles Me.Startup

        Try
            ' These global values are set before any later startup call runs.
            With udtGlobal
                .Program = "Cameo8"
                .ProgramTitle = "Cameo v8 Women's Bodywear Library"
                .ProgramShortName = "Cameo v8"
                .ProgramFlag = 4
                .ProgramExt = "BLB"
                .CameoModule = ModuleName.Library
                .BodyType = BodyTypes.MultiSize
            End With

            gbReleaseMode = True
            SkinManager.Default.RegisterAssembly(GetType(DevExpress.UserSkins.BonusSkins).Assembly)
            SkinManager.Default.RegisterAssembly(GetType(DevExpress.UserSkins.OfficeSkins).Assembly)
            SkinManager.EnableFormSkins()
            SkinManager.EnableFormSkinsIfNotVista()
            SkinManager.EnableMdiFormSkins()
            ' Connectivity is checked once here and kept in a global flag.
            gbInternetConnection = IsConnectionAvailable()

            GetDataSources()
            GetCurrentCulture()
            LoadSettings()
            SetWordCharacterStyles()
            StartProgram()
        Catch ex As Exception
            Dim sMethodName As String = System.Reflection.MethodBase.GetCurrentMethod.Name
            ' e.Cancel is set, so the main form does not open after a failed startup step.
            GeneralErrorNoDialog(sMethodName, ex)
            e.Cancel = True
        End Try

    End Sub

    Private Sub MyApplication_StartupNextInstance(sender As Object, e As ApplicationServices.StartupNextInstanceEventArgs) Handles Me.StartupNextInstance
        MainForm.Activate()
    End Sub

    Private Sub MyApplication_UnhandledException(sender As Object, e As ApplicationServices.UnhandledExceptionEventArgs) Handles Me.UnhandledException
        Dim st As StackTrace = New StackTrace(e.Exception, True)
        ' Frame 0 is the method where the exception was thrown.
        Dim sf As StackFrame = st.GetFrame(0)
        Dim mi As System.Reflection.MethodBase = sf.GetMethod
        Dim msg As String = "Method: " & mi.Name
        GeneralError(msg, e.Exception)
        ' Keeps the application running after the error is shown.
        e.ExitApplication = False
    End Sub

End Class
End Namespace
