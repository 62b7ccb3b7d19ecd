' Handles the application's lifetime events: at startup it fills the shared global program record,
' registers extra skin assemblies, turns on skinned forms, then runs a fixed sequence of setup
' calls ending with StartProgram. Any startup exception is reported through GeneralError and
' cancels startup. Later launches bring the existing main form forward, and unhandled exceptions
' are reported while the application keeps running.
Option Strict Off
Option Explicit On

Imports System.Reflection
Imports System.Diagnostics
Imports DevExpress.UserSkins
Imports DevExpress.Skins

Namespace My
Partial Class MyApplication

	Private Sub MyApplication_Startup(sender As Object, e As Microsoft.VisualBasic.ApplicationServices.StartupEventArgs) Handles Me.Startup

		Try

			gbReleaseMode = True

			udtGlobal.LastUpdate = "March 05, 2025"
			udtGlobal.Program = "Cameo8"
			udtGlobal.ProgramTitle = "Cameo v8 Apparel Software System"
			udtGlobal.ProgramShortName = "Cameo v8"
			udtGlobal.CameoModule = CAMEO_MODULE.PRODUCTION_ASSIGNMENT
			udtGlobal.Assembly = My.Application.Info.Version.ToString()

			DevExpress.Skins.SkinManager.Default.RegisterAssembly(GetType(DevExpress.UserSkins.BonusSkins).Assembly)
			DevExpress.Skins.SkinManager.Default.RegisterAssembly(GetType(DevExpress.UserSkins.OfficeSkins).Assembly)
			DevExpress.Skins.SkinManager.EnableFormSkins()
			DevExpress.Skins.SkinManager.EnableFormSkinsIfNotVista()
			DevExpress.Skins.SkinManager.EnableMdiFormSkins()

			GetDataSources()

			GetCurrentCulture()

			LoadSettings()

			SetWordCharacterStyles()

			StartProgram()

		Catch ex As Exception
			GeneralError(System.Reflection.MethodBase.GetCurrentMethod.Name, ex)
			' Cancelling here stops the application from starting once the failure has been
			' reported.
			e.Cancel = True
		End Try

	End Sub

	Private Sub MyApplication_StartupNextInstance(sender As Object, e As Microsoft.VisualBasic.ApplicationServices.StartupNextInstanceEventArgs) Handles Me.StartupNextInstance
		' Raised when another launch happens while single-instance mode is on.
		My.Application.MainForm.Activate()
	End Sub

	Private Sub MyApplication_UnhandledException(sender As Object, e As Microsoft.VisualBasic.ApplicationServices.UnhandledExceptionEventArgs) Handles Me.UnhandledException
		Dim trace As New System.Diagnostics.StackTrace(e.Exception, True)
		' Frame zero of an exception's trace is the method where it was thrown.
		Dim frame As StackFrame = trace.GetFrame(0)
		Dim meth As MethodBase = frame.GetMethod
		Dim sMethod As String = "Method: " & meth.Name
		GeneralError(sMethod, e.Exception)
		' Keeps the application running after the report instead of closing it.
		e.ExitApplication = False
	End Sub
End Class
End Namespace
