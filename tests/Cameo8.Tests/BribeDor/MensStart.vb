Imports Xunit

Namespace Global.BribeDor.Tests

    ''' <summary>
    ''' Sets the Men's Library up as its start does (My.MyApplication's Startup) from the install
    ''' folder that holds CameoCYVERA8.exe: no Cameo8.ini, so StartProgram leaves it in evaluation
    ''' mode with frmMain and the welcome screen. All the Men's Library tests run in one collection on one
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
        ''' Opens a garment screen as the user does: Home on the current screen's toolbar (back to the
        ''' welcome screen), then the welcome screen's garment button (Tops opens the Men's shirts).
        ''' </summary>
        Friend Sub OpenGarmentForm(ByVal sForm As String)
            Start()
            If gsFormFlag <> "frmWelcome" Then GarmentToolbars("tbHome")
            Application.DoEvents()
            Dim w = My.MyProject.Forms.frmWelcome
            Dim btn As Control = w.btnBlouses
            Select Case sForm
                Case "frmSlopers" : btn = w.btnFitGarments
                Case "frmJackets" : btn = w.btnJackets
                Case "frmJumpsuits" : btn = w.btnJumpsuits
                Case "frmPants" : btn = w.btnPants
                Case "frmAccessories" : btn = w.btnAccessories
            End Select
            ClickOption(btn)
            Application.DoEvents()
            Assert.Equal(sForm, gsFormFlag)
        End Sub

        ''' <summary>Clicks an option button as the user does (its Click handler runs).</summary>
        Friend Sub ClickOption(ByVal btn As Control)
            btn.GetType().GetMethod("OnClick", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic, Nothing,
                                    New Type() {GetType(EventArgs)}, Nothing).Invoke(btn, New Object() {EventArgs.Empty})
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

    <Xunit.CollectionDefinition("MensLibrary", DisableParallelization:=True)>
    Public Class MensCollection
    End Class

End Namespace
