' Exercises each job of the Knits Library end to end. Each test opens a garment screen through
' KnitsStart, drives the program's own global routines, and checks the outcome in shared globals
' (udtStyle, udtStyleText, gsFormFlag, gActiveCAD), on the forms or on disk. The tests read and
' write the same module-level state, so they sit in the KnitsLibrary xUnit collection, which keeps
' them from running in parallel with one another. The drafting checks count CAD entities rather
' than compare geometry, so they prove that something was drawn or that a redraft changed the
' drawing.
Imports Xunit

Namespace Global.BelneLix.Tests

    ''' <summary>One test per job of the Knits Library, through the program's own code.</summary>
    <Collection("KnitsLibrary")>
    Public Class KnitsJobTests

        <Fact>
        Public Sub Start_RunsInEvaluationModeToTheHomeScreen()
            KnitsStart.Start()
            ' Evaluation rather than retail mode is what the print test below relies on when it
            ' expects nothing to be saved.
            Assert.False(gbRetailMode)
            Assert.Equal("Cameo v8 Knits Library - Evaluation", udtGlobal.ProgramTitle)
            Assert.Equal("FENTEVEX", udtGlobal.ProgramExt)
            Assert.Equal("Cameo_Sample_Client_Women", udtMeas.WomensChartName)
            Assert.True(KnitsStart.bWelcomeAtStart)
        End Sub

        <Fact>
        Public Sub Catalogue_DesignerListHoldsTheKnitTopStylesAndTheNavBarTheKnitGroups()
            ' Garment type 2 is Tops under the Knits module, and the Tops screen is frmBlouses.
            KnitsStart.OpenGarment(2)
            Dim frm = My.MyProject.Forms.frmBlouses
            Assert.Equal("Tops", udtStyle.sGarmentType)
            ' List order matters here: Classic must be first and Oversized second.
            Assert.True(frm.lstMainStyles.ItemCount >= 5)
            Assert.Equal("Classic", frm.lstMainStyles.Items(0).ToString())
            Assert.Equal("Oversized", frm.lstMainStyles.Items(1).ToString())
            ' The style catalogue, as the welcome screen's Style catalog button opens it.
            KnitsStart.OpenCatalogue()
            Dim groups As New List(Of String)
            ' Hidden groups are skipped, so only the groups the catalogue actually shows are
            ' checked.
            For Each g As DevExpress.XtraNavBar.NavBarGroup In navbarGarments.Groups
                If g.Visible Then groups.Add(g.Caption)
            Next
            Assert.Contains("Tops/Jackets", groups)
            Assert.Contains("Skirts", groups)
        End Sub

        <Fact>
        Public Sub GarmentType_DressesButtonOpensTheDressScreenAndDraftsTheClassicDress()
            ' Type 3 is Dresses, which opens already drafted in the Classic style, so CAD1 holds
            ' entities without any extra draft call.
            KnitsStart.OpenGarment(3)
            Assert.Equal("frmDresses", gsFormFlag)
            Assert.Equal(3, giGarmentType)
            Assert.Equal("Dresses", udtStyle.sGarmentType)
            Assert.True(My.MyProject.Forms.frmDresses.Visible)
            Assert.Equal("Classic", udtStyleText.UStyle)
            Assert.True(KnitsStart.EntityCount(My.MyProject.Forms.frmDresses.CAD1) > 0)
        End Sub

        <Fact>
        Public Sub StyleOptions_SleeveAndDressSkirtTabsFillTheirListsAndTheSloperStyleSwitches()
            KnitsStart.OpenGarment(3)
            ' SetStyleOptions with a tab name fills that tab's lists; the style lists are
            ' module-level, so they can be read directly.
            SetStyleOptions("SleeveTab")
            Assert.True(lstSleeveStyles.ItemCount > 0)
            Assert.True(lstSleeveCuffStyles.ItemCount > 0)
            SetStyleOptions("DressSkirtTab")
            Assert.True(lstSkirtStyles.ItemCount > 0)
            KnitsStart.OpenGarment(1)
            Dim iTop As Integer = KnitsStart.EntityCount(gActiveCAD)
            udtStyleText.UStyle = "Fitting Skirt"
            ' GetMainStyleTag writes the style's number within the current garment type into its
            ' ByRef second argument; Fitting Skirt under Fit Garments (type 1) gives 2.
            GetMainStyleTag(udtStyleText.UStyle, udtStyle.UStyle)
            Assert.Equal(2, udtStyle.UStyle)
            ' Clearing first means the entities counted afterwards come only from the redraft that
            ' SetStyleOptions("Style") triggers, so a count unlike the Classic top's shows that
            ' the new style was drafted.
            gActiveCAD.ClearDrawing()
            SetStyleOptions("Style")
            Assert.Equal("Fitting Skirt", udtStyle.StyleName)
            Assert.NotEqual(iTop, KnitsStart.EntityCount(gActiveCAD))
        End Sub

        <Fact>
        Public Sub Drafting_PeplumDressAndCabanaSkirtDraftIntoCAD1()
            KnitsStart.OpenGarment(3)
            ' This is the Classic dress count, used as the baseline the Peplum draft must exceed.
            Dim iClassic As Integer = KnitsStart.EntityCount(gActiveCAD)
            udtStyleText.UStyle = "Peplum"
            GetMainStyleTag(udtStyleText.UStyle, udtStyle.UStyle)
            gActiveCAD.ClearDrawing()
            ' Peplum is drafted as a bodice and a skirt in two calls onto the cleared drawing.
            DrawDressBodice()
            DrawDressSkirt()
            Assert.True(KnitsStart.EntityCount(My.MyProject.Forms.frmDresses.CAD1) > iClassic)
            ' Type 8 is Skirts, whose style lives in LStyle rather than in the upper-style fields.
            KnitsStart.OpenGarment(8)
            udtStyleText.LStyle = "Cabana"
            GetMainStyleTag(udtStyleText.LStyle, udtStyle.LStyle)
            DrawSkirt()
            Assert.True(KnitsStart.EntityCount(My.MyProject.Forms.frmSkirts.CAD1) > 0)
        End Sub

        <Fact>
        Public Sub Save_PrintScreenSavesThePieceFilesAndOpensTheOverview()
            KnitsStart.OpenGarment(3)
            ' A dress is opened first, so saving yields both a torso file and a lower file, and
            ' the combined view CADAll shows them.
            KnitsStart.OpenPrintScreen()
            Assert.Equal("frmPrint", gsFormFlag)
            Assert.True(gbTorsoFile)
            Assert.True(gbLowerFile)
            Assert.True(IO.File.Exists(gsSystemPath & "\Contents\Torso.pat"))
            Assert.True(IO.File.Exists(gsSystemPath & "\Contents\Lower.pat"))
            Assert.True(KnitsStart.EntityCount(My.MyProject.Forms.frmPrint.CADAll) > 0)
        End Sub

        <Fact>
        Public Sub Print_EvaluationModePrintsAndSavesNothing()
            KnitsStart.OpenGarment(8)
            KnitsStart.OpenPrintScreen()
            Assert.False(gbRetailMode)
            udtStyle.StyleName = "KnitPrintTest"
            Dim sFile As String = gsSystemPath & "\Contents\KnitPrintTest.pat"
            ' In evaluation mode neither call may produce output: PrintStyle writes no file under
            ' the style name, and RePrintStyle leaves CADAll's count unchanged.
            PrintStyle()
            Assert.False(IO.File.Exists(sFile))
            Dim iBefore As Integer = KnitsStart.EntityCount(My.MyProject.Forms.frmPrint.CADAll)
            RePrintStyle(gsSystemPath & "\Contents\Lower.pat")
            Assert.Equal(iBefore, KnitsStart.EntityCount(My.MyProject.Forms.frmPrint.CADAll))
        End Sub

        <Fact>
        Public Sub Summary_PatternGuideSummaryNamesTheGarmentAndStyle()
            KnitsStart.OpenGarment(8)
            udtStyleText.LStyle = "Puzzle"
            KnitsStart.OpenPrintScreen()
            ' DisplaySummaries(1) writes gsSummaryRTF and loads its text into rtfSummary; that
            ' text must carry the chart name Start loaded and the garment and style picked.
            DisplaySummaries(1)
            Assert.True(IO.File.Exists(gsSummaryRTF))
            Dim sText As String = rtfSummary.Text
            Assert.Contains("Style Summary", sText)
            Assert.Contains("Cameo_Sample_Client_Women", sText)
            Assert.Contains("Skirt", sText)
            Assert.Contains("Puzzle", sText)
        End Sub

        <Fact>
        Public Sub Defaults_DesignDefaultsSavedPerGarmentTypeAndFactoryAndShellDefaults()
            KnitsStart.OpenGarment(8)
            ' The defaults screen is opened the way other screens are: the current flag becomes
            ' the previous one, then gsFormFlag names the new screen before ShowForm.
            gsPrevFormLoadedFlag = gsFormFlag
            gsFormFlag = "frmDefaults"
            ShowForm()
            Application.DoEvents()
            udtDefault.GarmentType = 8
            udtDefault.SeamAll = 0.75
            ' Records are keyed by GarmentType, and this updates one if it exists and inserts one
            ' otherwise, so the test works whether or not earlier runs left records behind.
            If CheckforDesignDefaultsRecord() Then UpdateDesignDefaultsRecord() Else SaveDesignDefaultsRecord()
            udtDefault.GarmentType = 2
            udtDefault.SeamAll = 0.25
            If CheckforDesignDefaultsRecord() Then UpdateDesignDefaultsRecord() Else SaveDesignDefaultsRecord()
            ' Zeroing SeamAll ensures the values 0.75 and 0.25 below come from the loads, not from
            ' what is left over in memory.
            udtDefault.SeamAll = 0
            LoadDesignDefaultsRecord(8)
            Assert.Equal(0.75, udtDefault.SeamAll)
            LoadDesignDefaultsRecord(2)
            Assert.Equal(0.25, udtDefault.SeamAll)
            LoadFactoryFitDefaultSettings()
            Assert.Equal(2.0, udtDefault.ChestEase)
            Assert.Equal(2.0, udtDefault.HipEase)
            ' Shell defaults copy the bra cup size and the chest ease, and the derived underbust
            ' must come out below the chest circumference.
            LoadShellDefaultSettings()
            Assert.Equal(udtMeas.BraCupSize, udtShell.BraCupSize)
            Assert.Equal(udtDefault.ChestEase, udtShell.ChestEase)
            Assert.True(udtShell.UnderBust < udtMeas.ChestCir)
        End Sub

    End Class

End Namespace
