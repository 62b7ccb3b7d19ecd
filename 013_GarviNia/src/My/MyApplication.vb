Option Explicit On

Namespace My

    ' The following events are available for MyApplication:
    ' Startup: Raised when the application starts, before the startup form is created.
    ' Shutdown: Raised after all application forms are closed.  This event is not raised if the application terminates abnormally.
    ' UnhandledException: Raised if the application encounters an unhandled exception.
    ' StartupNextInstance: Raised when launching a single-instance application and the application is already active. 
    ' NetworkAvailabilityChanged: Raised when the network connection is connected or disconnected.
    Partial Friend Class MyApplication
        ''' <summary>
        ''' Runs before frmMain is created, so every step here finishes before the main form loads.
        ''' </summary>
        Private Sub MyApplication_Startup(sender As Object, e As ApplicationServices.StartupEventArgs) Handles Me.Startup

            ' A failure in any step skips all the steps after it. The error is logged without a
            ' dialog, and the main form still opens because startup is not cancelled.
            Try

                '--------------------------------------------------------
                ' Set program specific settings in modStructures.udtGlobal
                '--------------------------------------------------------
                With modStructures.udtGlobal
                    .Program = "Cameo8"
                    .ProgramTitle = "Cameo v8 Women's Daywear Library"
                    .ProgramShortName = "Cameo v8"
                    .ProgramFlag = 1
                    .ProgramExt = "VELROVEX"
                    .CameoModule = 4
                    .BodyType = BodyType.Adult
                End With

                '-----------------------------------------------------------
                ' Library Globals has additional global values
                '-----------------------------------------------------------
                gbReleaseMode = True        '... No verbose popups

                '-----------------------------------------------------------
                ' Set Dev Express Skins
                '-----------------------------------------------------------
                DevExpress.Skins.SkinManager.Default.RegisterAssembly(GetType(DevExpress.UserSkins.BonusSkins).Assembly)
                ' Skin assemblies are registered here, before any form exists, so skin names can
                ' be found when forms are created.
                DevExpress.Skins.SkinManager.Default.RegisterAssembly(GetType(DevExpress.UserSkins.OfficeSkins).Assembly)
                DevExpress.Skins.SkinManager.EnableFormSkins()
                DevExpress.Skins.SkinManager.EnableFormSkinsIfNotVista()
                DevExpress.Skins.SkinManager.EnableMdiFormSkins()

                '-----------------------------------------------------------
                ' See if there is an internet connection at launch
                '-----------------------------------------------------------
                gbInternetConnection = IsConnectionAvailable()
                ' Runs after gbInternetConnection is set, so the connection state is already known
                ' from here on.
                Call GetDataSources()

                Call GetCurrentCulture()

                '-----------------------------------------------------------
                ' Load settings
                '-----------------------------------------------------------
                LoadSettings()

                '-----------------------------------------------------------
                ' Set special Word character styles
                '-----------------------------------------------------------
                SetWordCharacterStyles()

                '-----------------------------------------------------------
                ' Load license (make sure program is valid)
                '-----------------------------------------------------------
                StartProgram()

                '---------------------------------------------
                ' Update garment types of stored styles
                '---------------------------------------------
                FixStylesGarmentType()

            Catch ex As Exception
                ' This gives "MyApplication_Startup" as the routine name, not the name of the step
                ' that failed.
                Dim sRoutine As String = System.Reflection.MethodBase.GetCurrentMethod().Name
                GeneralErrorNoDialog(sRoutine, ex)

            End Try

        End Sub

        ''' <summary>
        ''' IsSingleInstance is True, so a second launch raises this event in the running instance
        ''' instead of starting another process.
        ''' </summary>
        Private Sub MyApplication_StartupNextInstance(sender As Object, e As ApplicationServices.StartupNextInstanceEventArgs) Handles Me.StartupNextInstance
            ' Brings the existing main window forward in place of the second launch.
            MainForm.Activate()
        End Sub

        ''' <summary>
        ''' Frame 0 is the frame nearest the throw point, so the logged method is where the
        ''' exception was raised.
        ''' </summary>
        Private Sub MyApplication_UnhandledException(sender As Object, e As ApplicationServices.UnhandledExceptionEventArgs) Handles Me.UnhandledException
            '---------------------------------------------------
            ' Get the stack trace for the current error object
            '---------------------------------------------------
            Dim st As StackTrace = New StackTrace(e.Exception, True)

            ' Get the top stack frame
            Dim sf As StackFrame = st.GetFrame(0)

            ' Get the method name for the top stack frame
            Dim mb As System.Reflection.MethodBase = sf.GetMethod()

            ' Get this procedure's name
            Dim sProcName As String = "Method: " & mb.Name

            '---------------------------------------------------------
            ' Call error procedure
            '---------------------------------------------------------

            GeneralError(sProcName, e.Exception)

            '---------------------------------------------------------
            ' Record that the error was handled and the application
            ' can continue.
            '---------------------------------------------------------
            e.ExitApplication = False
        End Sub

    End Class

End Namespace
