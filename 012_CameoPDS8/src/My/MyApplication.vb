' Handles the application's startup, later-launch and unhandled-exception events. Startup sets the
' program identity globals, enables DevExpress skins, loads data sources, culture and settings,
' then starts the program, logging any failure without a dialog. An unhandled exception is logged,
' the active drawing is saved to a backup file, and the application keeps running.
Namespace My

    Partial Class MyApplication
        Private Sub MyApplication_Startup(ByVal sender As Object, ByVal e As Microsoft.VisualBasic.ApplicationServices.StartupEventArgs) Handles Me.Startup
            Try
                udtFormSettings.WindowState = FormWindowState.Normal
                udtGlobal.Program = "Cameo8"
                udtGlobal.ProgramTitle = "Cameo v8 Pattern Design"
                udtGlobal.ProgramShortName = "Cameo v8"
                udtGlobal.CameoModule = CameoModule.Cameo
                ' The skin assemblies are registered first so that their skins are available to
                ' SkinManager once form skinning is switched on below.
                Call DevExpress.Skins.SkinManager.Default.RegisterAssembly(GetType(DevExpress.UserSkins.BonusSkins).Assembly)
                Call DevExpress.Skins.SkinManager.Default.RegisterAssembly(GetType(DevExpress.UserSkins.OfficeSkins).Assembly)
                Call DevExpress.Skins.SkinManager.EnableFormSkins()
                Call DevExpress.Skins.SkinManager.EnableFormSkinsIfNotVista()
                Call DevExpress.Skins.SkinManager.EnableMdiFormSkins()
                ' StartProgram is reached only if these three calls all succeed, because any
                ' exception jumps straight to the Catch block.
                Call GetDataSources()
                Call GetCurrentCulture()
                Call LoadSettings()
                StartProgram()
            Catch ex As Exception
                Dim ProcedureName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
                Call GeneralErrorNoDialog(ProcedureName, ex)
            End Try
        End Sub

        Private Sub MyApplication_StartupNextInstance(ByVal sender As Object, ByVal e As Microsoft.VisualBasic.ApplicationServices.StartupNextInstanceEventArgs) Handles Me.StartupNextInstance
            ' A second launch only brings the running instance's main form to the front.
            My.Application.MainForm.Activate()
        End Sub

        Private Sub MyApplication_UnhandledException(ByVal sender As Object, ByVal e As Microsoft.VisualBasic.ApplicationServices.UnhandledExceptionEventArgs) Handles Me.UnhandledException
            Dim st As System.Diagnostics.StackTrace = New StackTrace(e.Exception, True)
            Dim sf As System.Diagnostics.StackFrame = st.GetFrame(0)
            ' Frame 0 is the frame where the exception was thrown; the line number reads 0 when no
            ' debug symbols are available.
            Dim sLine As String = st.GetFrame(0).GetFileLineNumber().ToString()
            Dim currentMethodName As System.Reflection.MethodBase = sf.GetMethod()
            Call GeneralErrorNoDialog("Method: " & currentMethodName.Name & Environment.NewLine & " Line: " & sLine, e.Exception)
            'save a copy of the drawing
            Dim sFileName As String = gsSystemPath & "\Patterns\BackUp\" & gsDrawingName & CStr(giUndoLevel) & ".pat"
            ' For a drawing named Shirt at undo level 3, this saves to Patterns\BackUp\Shirt3.pat
            ' under the system path.
            Dim bSuccess As Boolean = gActiveCAD.SaveLAS(sFileName)
            ' Keeps the application running after the exception.
            e.ExitApplication = False
        End Sub
    End Class

End Namespace
