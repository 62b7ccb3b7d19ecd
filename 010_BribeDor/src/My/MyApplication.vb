' Starts the program on the framework's Startup event. It fixes the program identity in udtGlobal,
' registers and enables the DevExpress skins, checks the connection and data sources, then loads
' the culture, settings and word styles before calling StartProgram. A second launch only
' activates the existing main form. An unhandled exception is reported through GeneralError with
' the method where it was thrown, and the application is kept running.
Imports DevExpress.Skins
Imports BribeDor.modStructures
Imports BribeDor.modLIBGlobals
Imports BribeDor.modErrorCodes
Imports BribeDor.modUtilties
Imports BribeDor.modSettings
Imports BribeDor.modWordStyles
Imports BribeDor.modLicense

Namespace My
    Partial Class MyApplication

        Private Sub MyApplication_Startup(ByVal sender As Object, ByVal e As Microsoft.VisualBasic.ApplicationServices.StartupEventArgs) _
            Handles Me.Startup
            Try
                udtGlobal.Program = "Cameo8"
                udtGlobal.ProgramTitle = "Cameo v8 Men's Library"
                udtGlobal.ProgramShortName = "Cameo v8"
                udtGlobal.ProgramFlag = 2
                udtGlobal.ProgramExt = "CYVERA"
                udtGlobal.CameoModule = 5
                udtGlobal.BodyType = 1

                gbReleaseMode = True

                ' Startup is raised before the main form is created, so the skins are registered
                ' and enabled before any form is shown.
                SkinManager.Default.RegisterAssembly(GetType(DevExpress.UserSkins.BonusSkins).Assembly)
                SkinManager.Default.RegisterAssembly(GetType(DevExpress.UserSkins.OfficeSkins).Assembly)
                SkinManager.EnableFormSkins()
                SkinManager.EnableFormSkinsIfNotVista()
                SkinManager.EnableMdiFormSkins()

                gbInternetConnection = IsConnectionAvailable()
                GetDataSources()
                GetCurrentCulture()

                LoadSettings()
                SetWordCharacterStyles()

                StartProgram()
            Catch ex As Exception
                Dim strProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
                GeneralError(strProcName, ex)
            End Try
        End Sub

        Private Sub MyApplication_StartupNextInstance(ByVal sender As Object, _
            ByVal e As Microsoft.VisualBasic.ApplicationServices.StartupNextInstanceEventArgs) _
            Handles Me.StartupNextInstance
            MainForm.Activate()
        End Sub

        Private Sub MyApplication_UnhandledException(ByVal sender As Object, ByVal e As Microsoft.VisualBasic.ApplicationServices.UnhandledExceptionEventArgs) _
            Handles Me.UnhandledException
            Dim trace As New System.Diagnostics.StackTrace(e.Exception, True)
            ' Frame 0 is the innermost frame of the exception's trace, so this names the method
            ' that threw.
            Dim lastFrame As System.Diagnostics.StackFrame = trace.GetFrame(0)
            Dim crashingMethod As System.Reflection.MethodBase = lastFrame.GetMethod()
            Dim strDes As String = "Method: " & crashingMethod.Name
            GeneralError(strDes, e.Exception)
            ' With ExitApplication set to False, the program keeps running after the error has
            ' been reported instead of closing.
            e.ExitApplication = False
        End Sub

    End Class

End Namespace
