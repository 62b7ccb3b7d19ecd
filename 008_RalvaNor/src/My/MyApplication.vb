' Handles the application framework's startup, second-launch and unhandled-exception events.
' Startup fills the program identity in udtGlobal, sets release mode, registers and enables
' DevExpress skins, loads data sources, culture and settings, then calls StartProgram. A second
' launch only activates the running main form. An unhandled exception is reported with the name of
' the method that threw it, and the application keeps running.
Imports DevExpress.Skins

Namespace My
    Partial Friend Class MyApplication

        ''' <summary>
        ''' Startup runs before frmMain is created: the globals, skins, data sources and settings
        ''' are in place before StartProgram shows frmMain and the welcome screen.
        ''' </summary>
        Private Sub MyApplication_Startup(ByVal sender As Object, ByVal e As Microsoft.VisualBasic.ApplicationServices.StartupEventArgs) Handles Me.Startup
            Try
                With udtGlobal
                    .Program = "Cameo8"
                    .ProgramTitle = "Cameo v8 Line for Line"
                    .ProgramShortName = "Cameo v8"
                    .CameoModule = ProdModule.LFL
                End With

                ' True makes the pattern dispatchers hide gActiveCAD unless the interface style is
                ' icOptionICAD.
                gbReleaseMode = True

                SkinManager.Default.RegisterAssembly(GetType(DevExpress.UserSkins.BonusSkins).Assembly)
                SkinManager.Default.RegisterAssembly(GetType(DevExpress.UserSkins.OfficeSkins).Assembly)
                SkinManager.EnableFormSkins()
                SkinManager.EnableFormSkinsIfNotVista()
                SkinManager.EnableMdiFormSkins()

                GetDataSources()
                GetCurrentCulture()

                LoadSettings()
                SetWordCharacterStyles()

                StartProgram()
            Catch ex As Exception
                ' Any failure skips the remaining steps, StartProgram included.
                GeneralErrorNoDialog(System.Reflection.MethodBase.GetCurrentMethod().Name, ex)
            End Try
        End Sub

        Private Sub MyApplication_StartupNextInstance(ByVal sender As Object, ByVal e As Microsoft.VisualBasic.ApplicationServices.StartupNextInstanceEventArgs) Handles Me.StartupNextInstance
            MainForm.Activate()
        End Sub

        Private Sub MyApplication_UnhandledException(ByVal sender As Object, ByVal e As Microsoft.VisualBasic.ApplicationServices.UnhandledExceptionEventArgs) Handles Me.UnhandledException
            Dim trace As New System.Diagnostics.StackTrace(e.Exception, True)
            ' Frame 0 of an exception's stack trace is the method that threw it.
            Dim lastFrame As System.Diagnostics.StackFrame = trace.GetFrame(0)
            Dim crashingMethod As System.Reflection.MethodBase = lastFrame.GetMethod()
            GeneralError("Method: " & crashingMethod.Name, e.Exception)
            e.ExitApplication = False
        End Sub

    End Class
End Namespace
