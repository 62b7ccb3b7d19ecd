Namespace Global.Cameo8.P002Tests

    ''' <summary>
    ''' Sets Cameo8 up as its start does (My.MyApplication's Startup) from the install folder that
    ''' holds Cameo8.exe: no Cameo8.ini, so StartProgram leaves it in evaluation mode and opens the
    ''' evaluation notice (frmLicense1); its Continue button leads to the welcome screen. All p002
    ''' tests run in one collection, because the program's forms and globals are shared.
    ''' </summary>
    Friend Module Cameo8Start
        Private bStarted As Boolean

        Friend Sub Start()
            If bStarted Then Exit Sub
            bStarted = True
            gsSystemPath = IO.Path.GetDirectoryName(New Uri(GetType(frmWelcome).Assembly.CodeBase).LocalPath)
            With udtGlobal
                .LastUpdate = "March 05, 2025"
                .Program = "Cameo8"
                .ProgramTitle = "Cameo v8 Apparel Software System"
                .ProgramShortName = "Cameo v8"
                .CameoModule = CAMEO_MODULE.PRODUCTION_ASSIGNMENT
            End With
            gbReleaseMode = True
            GetDataSources()
            GetCurrentCulture()
            LoadSettings()
            SetWordCharacterStyles()
            StartProgram()
            Application.DoEvents()
        End Sub

        ''' <summary>Opens a screen as the welcome screen's buttons do (gsFormFlag, ShowForm).</summary>
        Friend Sub OpenForm(ByVal sFlag As String)
            Start()
            gsFormFlag = sFlag
            ShowForm()
            Application.DoEvents()
        End Sub
    End Module

    <Xunit.CollectionDefinition("p002", DisableParallelization:=True)>
    Public Class Cameo8Collection
    End Class

End Namespace
