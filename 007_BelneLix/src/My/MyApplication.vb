' Handles the application's startup, second-launch and unhandled-exception events. Startup fills
' the shared udtGlobal record and release flag, registers DevExpress skins, then runs the
' connection check, data source, culture, settings, text style and program start routines in that
' order. Any exception during startup is reported without a dialog. A second launch brings the
' running main form forward. Unhandled exceptions are reported by the throwing method's name while
' the program keeps running.
Namespace My
Partial Class MyApplication
    Private Sub MyApplication_Startup(ByVal sender As Object, ByVal e As Microsoft.VisualBasic.ApplicationServices.StartupEventArgs) Handles Me.Startup
        Try

            With udtGlobal
                .Program = "Cameo8"
                .ProgramTitle = "Cameo v8 Knits Library"
                .ProgramShortName = "Cameo v8"
                .ProgramFlag = 5
                .ProgramExt = "FENTEVEX"
                .CameoModule = 8
                .BodyType = 0
            End With

            gbReleaseMode = True

            ' Skins are registered here because Startup runs before the main form is created, so
            ' forms get skinned from the start.
            DevExpress.Skins.SkinManager.Default.RegisterAssembly(GetType(DevExpress.UserSkins.BonusSkins).Assembly)
            DevExpress.Skins.SkinManager.Default.RegisterAssembly(GetType(DevExpress.UserSkins.OfficeSkins).Assembly)
            DevExpress.Skins.SkinManager.EnableFormSkins()
            DevExpress.Skins.SkinManager.EnableFormSkinsIfNotVista()
            DevExpress.Skins.SkinManager.EnableMdiFormSkins()

            gbInternetConnection = IsConnectionAvailable()

            'Get any data source info
            Call GetDataSources()

            'Set user locale info.-----------------------------------
            Call GetCurrentCulture() 

            Call LoadSettings()

            'Set character formats for any Rich Edit controls
            Call SetWordCharacterStyles()

            'Check for expired program & license stuff
            Call StartProgram()

        Catch ex As Exception
            ' Error Handling - Do not use central error handling because this is the program starting up

            Dim strProcName As String = System.Reflection.MethodBase.GetCurrentMethod.Name

            ' The exception is not rethrown, so the remaining startup steps are skipped but the
            ' main form still opens.
            Call GeneralErrorNoDialog(strProcName, ex)
        End Try
    End Sub

    Private Sub MyApplication_StartupNextInstance(ByVal sender As Object, ByVal e As Microsoft.VisualBasic.ApplicationServices.StartupNextInstanceEventArgs) Handles Me.StartupNextInstance
        ' The new launch's command-line arguments are ignored; only the existing window is
        ' activated.
        My.Application.MainForm.Activate()
    End Sub

    Private Sub MyApplication_UnhandledException(ByVal sender As Object, ByVal e As Microsoft.VisualBasic.ApplicationServices.UnhandledExceptionEventArgs) Handles Me.UnhandledException
        Dim myStackTrace As New System.Diagnostics.StackTrace(e.Exception, True)
        ' Frame 0 of the exception's own trace is the method where it was thrown.
        Dim myStackFrame As System.Diagnostics.StackFrame = myStackTrace.GetFrame(0)
        Dim myMethodBase As System.Reflection.MethodBase = myStackFrame.GetMethod()
        Dim strProc As String = "Method: " & myMethodBase.Name
        Call GeneralError(strProc, e.Exception)
        ' Keeps the application running after the error is reported instead of letting it close.
        e.ExitApplication = False
    End Sub

End Class
End Namespace
