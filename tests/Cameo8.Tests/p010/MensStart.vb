Namespace Global.BribeDor.Tests

    ''' <summary>
    ''' Sets the Men's Library up as its start does (My.MyApplication's Startup) from the install
    ''' folder that holds CameoCYVERA8.exe: no Cameo8.ini, so StartProgram leaves it in evaluation
    ''' mode with frmMain and the welcome screen. All p010 tests run in one collection on one
    ''' thread, because the program's forms and globals are shared.
    ''' </summary>
    Friend Module MensStart
        Private bStarted As Boolean

        Friend Sub Start()
            If bStarted Then Exit Sub
            bStarted = True
            ' The install folder (the test runner may load a shadow copy of the program); the paths
            ' modLIBGlobals builds from it when the module starts are set from it again.
            gsSystemPath = IO.Path.GetDirectoryName(New Uri(GetType(frmMain).Assembly.CodeBase).LocalPath)
            gsCollectionsStyles = gsSystemPath & "\Drawings\Collections\"
            gsCollectionsHTML = gsSystemPath & "\Contents\HTML\collections.htm"
            gsSummaryRTF = gsSystemPath & "\Contents\Summary\summary.docx"
            gsDimensionsRTF = gsSystemPath & "\Contents\Summary\dimensions.docx"
            gsDefaultsRTF = gsSystemPath & "\Contents\Summary\defaults.docx"
            gsDesignerImagesPath = gsSystemPath & "\Drawings\Designer\"
            gsMeasChartHTML = gsSystemPath & "\Contents\HTML\Chart.htm"
            With udtGlobal
                .Program = "Cameo8"
                .ProgramTitle = "Cameo v8 Men's Library"
                .ProgramShortName = "Cameo v8"
                .ProgramFlag = 2
                .ProgramExt = "CYVERA"
                .CameoModule = 5
                .BodyType = 1
            End With
            gbReleaseMode = True
            GetDataSources()
            GetCurrentCulture()
            LoadSettings()
            SetWordCharacterStyles()
            StartProgram()
            Application.DoEvents()
        End Sub

        ''' <summary>
        ''' Opens a garment screen as the welcome screen's buttons do (gsFormFlag, ShowForm), after
        ''' closing the garment screen an earlier test left open, so the screen loads afresh.
        ''' </summary>
        Friend Sub OpenGarmentForm(ByVal sForm As String)
            Start()
            For Each f As Form In My.MyProject.Forms.frmMain.MdiChildren
                If f.Name <> "frmWelcome" Then f.Close()
            Next
            Application.DoEvents()
            gsFormFlag = sForm
            ShowForm()
            Application.DoEvents()
        End Sub

        ''' <summary>Number of entities in a drawing.</summary>
        Friend Function EntityCount(cad As CADEngine.NET.CADControl) As Integer
            Dim lHandle As Long
            Dim iCount As Integer = 0
            Dim bOK As Boolean = cad.First(lHandle)
            While bOK
                iCount += 1
                bOK = cad.Next(lHandle)
            End While
            Return iCount
        End Function
    End Module

    <Xunit.CollectionDefinition("p010", DisableParallelization:=True)>
    Public Class MensCollection
    End Class

End Namespace
