Namespace Global.BelneLix.Tests

    ''' <summary>
    ''' Sets the Knits Library up as its start does (My.MyApplication's Startup) from the install
    ''' folder that holds CameoFENTEVEX8.exe: no Cameo8.ini, so StartProgram leaves it in evaluation
    ''' mode with frmMain and the welcome screen. Message boxes the program raises (CustomBox ->
    ''' frmDialog, modal) are answered with OK and their text kept in Boxes. All the Knits Library tests run in
    ''' one collection on one thread, because the program's forms and globals are shared.
    ''' </summary>
    Friend Module KnitsStart

        ''' <summary>A click on a control, as Windows Forms raises it (OnClick).</summary>
        Friend Sub ClickOn(c As Control)
            c.GetType().GetMethod("OnClick", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic, Nothing,
                New Type() {GetType(EventArgs)}, Nothing).Invoke(c, New Object() {EventArgs.Empty})
            Application.DoEvents()
        End Sub

        Private bStarted As Boolean
        Private WithEvents tmrBoxes As Timer
        Friend Boxes As New List(Of String)
        ''' <summary>Whether the welcome screen showed when the start was over.</summary>
        Friend bWelcomeAtStart As Boolean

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
                .ProgramTitle = "Cameo v8 Knits Library"
                .ProgramShortName = "Cameo v8"
                .ProgramFlag = 5
                .ProgramExt = "FENTEVEX"
                .CameoModule = 8
                .BodyType = 0
            End With
            gbReleaseMode = True
            tmrBoxes = New Timer With {.Interval = 200}
            tmrBoxes.Start()
            GetDataSources()
            GetCurrentCulture()
            LoadSettings()
            SetWordCharacterStyles()
            StartProgram()
            Application.DoEvents()
            bWelcomeAtStart = My.MyProject.Forms.frmWelcome.Visible
        End Sub

        Private Sub tmrBoxes_Tick(sender As Object, e As EventArgs) Handles tmrBoxes.Tick
            Dim dlg = My.MyProject.Forms.frmDialog
            If dlg.Visible AndAlso dlg.Modal Then
                Boxes.Add(dlg.lblInfo.Text)
                dlg.DialogResult = DialogResult.OK
            End If
        End Sub

        ''' <summary>
        ''' Loads the women's sample chart again as the measurement screen does when it is picked (an
        ''' earlier test may have loaded another chart).
        ''' </summary>
        Friend Sub LoadWomensChart()
            Start()
            udtMeas.ChartName = "Cameo_Sample_Client_Women"
            LoadMeasurementChart()
        End Sub

        ''' <summary>
        ''' Opens a garment screen as the welcome screen's garment buttons do (their click handler:
        ''' the button's garment type, then ChangeGarmentType), after closing the garment screen an
        ''' earlier test left open, so the screen loads afresh.
        ''' </summary>
        Friend Sub OpenGarment(ByVal iGarmentType As Integer)
            LoadWomensChart()
            For Each f As Form In My.MyProject.Forms.frmMain.MdiChildren
                If f.Name <> "frmWelcome" Then f.Close()
            Next
            Application.DoEvents()
            gsFormFlag = "frmWelcome"
            giGarmentType = iGarmentType
            gsPrevFormLoadedFlag = gsFormFlag
            UnloadPrevFormLoaded()
            ChangeGarmentType()
            Application.DoEvents()
        End Sub

        ''' <summary>
        ''' Opens the style catalogue as the welcome screen's Style catalog button does.
        ''' </summary>
        Friend Sub OpenCatalogue()
            LoadWomensChart()
            giTempGarmentType = giGarmentType
            gsPrevFormLoadedFlag = gsFormFlag
            SetInitialMeasurements()
            UnloadPrevFormLoaded()
            gbOpenStyle = True
            gbSaveStyle = False
            gbPrintStyle = False
            gsFormFlag = "frmCatalog"
            ShowForm()
            Application.DoEvents()
        End Sub

        ''' <summary>
        ''' Opens the print screen from the garment screen as its Print button leads there (the
        ''' print screen drafts every piece into its own file and merges them into CADAll).
        ''' </summary>
        Friend Sub OpenPrintScreen()
            udtSetting.SeamAll = If(udtSetting.SeamAll = 0, 0.625, udtSetting.SeamAll)
            gbPrintStyle = True
            gsPrevFormLoadedFlag = gsFormFlag
            UnloadPrevFormLoaded()
            gsFormFlag = "frmPrint"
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

    <Xunit.CollectionDefinition("KnitsLibrary", DisableParallelization:=True)>
    Public Class KnitsCollection
    End Class

End Namespace
