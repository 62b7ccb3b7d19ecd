Imports DevExpress.LookAndFeel
Imports DevExpress.Skins
Imports DevExpress.UserSkins
Imports System.Reflection

Namespace My

    Partial Friend Class MyApplication

        Private Sub MyApplication_Startup(sender As Object, e As ApplicationServices.StartupEventArgs) Handles Me.Startup

            ' Startup is never cancelled here, so after a logged failure the main form still opens
            ' with whatever was already loaded.
            Try
                ' ''== START UP OF PROGRAM ==

                udtGlobal.Program = "Cameo8"
                udtGlobal.ProgramTitle = "Cameo v8 Marker Layout"
                udtGlobal.ProgramShortName = "Cameo v8"
                udtGlobal.CameoModule = 10
                gbReleaseMode = True

                'Skin Manager setup
                SkinManager.Default.RegisterAssembly(GetType(BonusSkins).Assembly)
                SkinManager.Default.RegisterAssembly(GetType(OfficeSkins).Assembly)
                SkinManager.EnableFormSkins()
                SkinManager.EnableFormSkinsIfNotVista()
                SkinManager.EnableMdiFormSkins()

                '== Get the database sources ==
                Global.CameoLYT8.Settings.GetDataSources()

                '===== SETUP REGIONAL SETTINGS ===
                GetCurrentCulture()

                '-- Load the last used settings --
                Global.CameoLYT8.Settings.LoadSettings()

                '-- Setup Global Variables for Character Styles - Extending Object Array Case Issue --
                SetWordCharacterStyles()

                ' Load up the license settings and start the setup
                StartProgram()

            Catch ex As Exception
                ' The name is always MyApplication_Startup, not the failing callee.
                Dim strProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
                GeneralErrorNoDialog(strProcName, ex)
            End Try

        End Sub

        ''' <summary>
        ''' IsSingleInstance routes a second launch here instead of opening another window.
        ''' </summary>
        Private Sub MyApplication_StartupNextInstance(sender As Object, e As ApplicationServices.StartupNextInstanceEventArgs) Handles Me.StartupNextInstance
            'make sure the program comes to the front
            MainForm.Activate()
        End Sub

        ''' <summary>
        ''' IsSingleInstance is not involved here; this runs for any exception the forms code leaves
        ''' uncaught. The error is reported with its method and line, and ExitApplication is then
        ''' cleared so the program stays open.
        ''' </summary>
        Private Sub MyApplication_UnhandledException(sender As Object, e As ApplicationServices.UnhandledExceptionEventArgs) Handles Me.UnhandledException

            Dim strLineNum As String
            Dim stackTrace As New StackTrace(e.Exception, True)
            Dim stackFrame As StackFrame = stackTrace.GetFrame(0)

            ' Frame 0 is the method that threw. The line number reads 0 when no debug symbols are
            ' deployed.
            strLineNum = stackTrace.GetFrame(0).GetFileLineNumber.ToString

            Dim methodInfo As MethodBase = stackFrame.GetMethod()
            Dim methodName As String = methodInfo.Name

            Dim strLineError As String = "Method: " + methodName + Environment.NewLine + " Line: " + strLineNum

            GeneralError(strLineError, e.Exception)

            '== DO NOT CLOSE THE PROGRAM. UNLESS SEVERE ERROR LEAVE OPEN ==
            e.ExitApplication = False

        End Sub

    End Class
End Namespace
