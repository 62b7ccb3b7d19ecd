' Tests that drive the bodywear program through its own entry points in the BodywearStart helper
' and check the global records those entry points fill: udtStyle, udtSetting, udtDefault and
' gsFormFlag, plus the CAD panes. Nearly every test first opens a garment family, then picks a
' style, and only then changes options or switches screens. The program state is global and
' shared, so the SolsaNix collection makes xUnit run these tests one after another rather than in
' parallel. WatchPrintDialog runs a call and reports whether a print dialog came up, and it also
' answers any message box the call raises.
Imports Xunit

Namespace Global.SolsaNix.Tests

    ''' <summary>One test per job of the Women's Bodywear Library, through the program's own code.</summary>
    <Collection("SolsaNix")>
    Public Class BodywearJobTests

        <Fact>
        Public Sub Start_RunsInEvaluationModeToTheHomeScreen()
            BodywearStart.Start()
            Assert.False(gbRetailMode)
            Assert.Equal("Cameo v8 Women's Bodywear Library - Evaluation", udtGlobal.ProgramTitle)
            Assert.Equal("Cameo_Sample_Client_Women", udtMeas.ChartName)
            Assert.True(My.MyProject.Forms.frmWelcome.Visible)
            ' In this library the welcome button named for blouses is captioned Foundation, so the
            ' test checks the caption rather than the name.
            Assert.Equal("Foundation", My.MyProject.Forms.frmWelcome.btnBlouses.Text)
        End Sub

        <Theory>
        <InlineData(SLOPER, "frmSlopers", "FitGarments")>
        <InlineData(PANTS, "frmPants", "Pants")>
        <InlineData(SKIRTS, "frmSkirts", "Skirts")>
        <InlineData(ACCESSORIES, "frmAccessories", "Accessories")>
        <InlineData(FOUNDATIONS, "frmFoundation", "Foundation")>
        <InlineData(ACTIVEWEAR, "frmActivewear", "Activewear")>
        <InlineData(SWIMWEAR, "frmSwimwear", "Swimwear")>
        Public Sub Welcome_OpensEachFamilyScreenWithItsStyles(iType As Integer, sForm As String, sColumn As String)
            ' OpenGarmentType sets the form flag to the family's screen name and the style's
            ' garment type to the family's column name, as the next asserts expect.
            BodywearStart.OpenGarmentType(iType)
            Assert.Equal(sForm, gsFormFlag)
            Assert.Equal(sColumn, udtStyle.sGarmentType)
            ' The family screen is found as frmMain's active MDI child, so it has to open inside
            ' the main window.
            Dim frm As Form = My.MyProject.Forms.frmMain.ActiveMdiChild
            Assert.Equal(sForm, frm.Name)
            Assert.True(frm.Visible)
        End Sub

        <Fact>
        Public Sub Components_BraTopCorsetIsStraplessWithAStraightStylelineAndBackClosures()
            BodywearStart.OpenGarmentType(FOUNDATIONS)
            BodywearStart.PickStyle("Bra Top Corset")
            ' The strap and closure button arrays are checked from index 1, matching the 1-based
            ' style values such as Styleline 1 for Straight.
            Assert.False(StrapBtns(1).Enabled)
            Assert.False(StrapBtns(2).Enabled)
            Assert.Equal(1, udtStyle.Styleline)
            Assert.Equal("Straight", udtStyleText.Styleline)
            ' closures start over at Back Hooks; only Back Hooks and Back Lacing stay open
            Assert.Equal(1, udtStyle.BraClosure)
            Assert.True(BraClosureBtns(1).Enabled)
            Assert.True(BraClosureBtns(5).Enabled)
            Assert.False(BraClosureBtns(2).Enabled)
        End Sub

        <Theory>
        <InlineData(SLOPER, "Fitting Top")>
        <InlineData(PANTS, "Classic")>
        <InlineData(SKIRTS, "Classic")>
        <InlineData(ACCESSORIES, "Sun Hat")>
        <InlineData(FOUNDATIONS, "Underwire Bra")>
        <InlineData(ACTIVEWEAR, "Leotard")>
        <InlineData(ACTIVEWEAR, "Tank")>
        <InlineData(SWIMWEAR, "Maillot")>
        Public Sub Draft_EachFamilyDraftsItsStyleIntoCAD1(iType As Integer, sStyle As String)
            BodywearStart.OpenGarmentType(iType)
            ' Clearing CAD1 before the pick means a non-zero count can only come from this style's
            ' draft, not from a draft left behind.
            gActiveCAD.ClearDrawing()
            BodywearStart.PickStyle(sStyle)
            Assert.True(BodywearStart.EntityCount(gActiveCAD) > 0)
        End Sub

        <Fact>
        Public Sub Combo_ChangingTheSeamAllowanceRedraftsThePattern()
            BodywearStart.OpenGarmentType(FOUNDATIONS)
            BodywearStart.PickStyle("Underwire Bra")
            Dim frm = My.MyProject.Forms.frmFoundation
            ' Starting at the first entry and then moving to the last one guarantees an index
            ' change, so the combo's change handling must store a new SeamAll and redraft.
            frm.cmbSeams.SelectedIndex = 0
            Dim iFirst As Integer = BodywearStart.EntityCount(gActiveCAD)
            Dim dFirst As Double = udtSetting.SeamAll
            frm.cmbSeams.SelectedIndex = frm.cmbSeams.Properties.Items.Count - 1
            ' Pending window messages are processed so that any queued redraw finishes before the
            ' counts are compared.
            Application.DoEvents()
            Assert.NotEqual(dFirst, udtSetting.SeamAll)
            ' SeamAll equals the combo text read as a number, so the list entries are plain
            ' numeric allowances.
            Assert.Equal(CDbl(frm.cmbSeams.Text), udtSetting.SeamAll)
            Assert.NotEqual(iFirst, BodywearStart.EntityCount(gActiveCAD))
        End Sub

        <Fact>
        Public Sub Summaries_StyleSummaryAndDimensionsAreWrittenAsDocxAndShown()
            BodywearStart.OpenGarmentType(PANTS)
            ' The summary files are deleted first so the Exists checks prove that PickStyle wrote
            ' them.
            IO.File.Delete(gsSummaryRTF)
            IO.File.Delete(gsDimensionsRTF)
            BodywearStart.PickStyle("Classic")
            Assert.True(IO.File.Exists(gsSummaryRTF))
            Assert.True(IO.File.Exists(gsDimensionsRTF))
            Assert.Contains("Classic", rtfSummary.Text)
            IO.File.Delete(gsDefaultsRTF)
            ' The defaults summary is written only when DisplaySummaries is called with 2, not by
            ' the style pick.
            DisplaySummaries(2)
            Assert.True(IO.File.Exists(gsDefaultsRTF))
        End Sub

        <Fact>
        Public Sub Print_OpensThePatternOnThePrintScreenAndPrintsNothingInEvaluation()
            BodywearStart.OpenGarmentType(PANTS)
            BodywearStart.PickStyle("Classic")
            ' Screens switch in a fixed order: remember the current flag as the previous one, hide
            ' the current screen, set the flag to the target name, then call ShowForm.
            gsPrevFormLoadedFlag = gsFormFlag
            HideForm()
            gbPrintStyle = True
            gsFormFlag = "frmPrint"
            ShowForm()
            Application.DoEvents()
            Assert.True(BodywearStart.EntityCount(My.MyProject.Forms.frmPrint.CADAll) > 0)
            udtReminders.PrintNoSeams = False
            ' The pattern file is named after the style under Contents; its absence afterwards
            ' shows that evaluation mode writes no pattern.
            Dim sPat As String = gsSystemPath & "\Contents\" & udtStyle.StyleName & ".pat"
            Assert.False(gbRetailMode)
            ' In evaluation mode PrintStyle ends without opening a print dialog.
            Dim bShown As Boolean = BodywearStart.WatchPrintDialog(AddressOf PrintStyle)
            Assert.False(bShown)
            Assert.False(IO.File.Exists(sPat))
        End Sub

        <Fact>
        Public Sub Print_BehindTheLicenceCheckGoesToThePrintDialog()
            BodywearStart.OpenGarmentType(PANTS)
            BodywearStart.PickStyle("Classic")
            gsPrevFormLoadedFlag = gsFormFlag
            HideForm()
            gbPrintStyle = True
            gsFormFlag = "frmPrint"
            ShowForm()
            Application.DoEvents()
            udtReminders.PrintNoSeams = False
            ' Retail mode is a shared global, so Finally puts evaluation mode back for the later
            ' tests even if the assert fails.
            gbRetailMode = True
            Try
                Assert.True(BodywearStart.WatchPrintDialog(AddressOf PrintStyle))
            Finally
                gbRetailMode = False
            End Try
        End Sub

        <Fact>
        Public Sub Defaults_DesignDefaultsSavedForAGarmentTypeLoadBack()
            BodywearStart.OpenGarmentType(FOUNDATIONS)
            gsPrevFormLoadedFlag = gsFormFlag
            gsFormFlag = "frmDefaults"
            ShowForm()
            Application.DoEvents()
            ' The defaults record is keyed by garment type; updating an existing record or else
            ' saving a new one keeps the test repeatable.
            udtDefault.GarmentType = giGarmentType
            udtDefault.HemWidth = 1.25
            If CheckforDesignDefaultsRecord() Then UpdateDesignDefaultsRecord() Else SaveDesignDefaultsRecord()
            ' HemWidth is zeroed so the 1.25 read back can only come from the stored record.
            udtDefault.HemWidth = 0
            LoadDesignDefaultsRecord(10)
            Assert.Equal(1.25, udtDefault.HemWidth)
            LoadFactoryFitDefaultSettings()
            Assert.True(udtDefault.ChestEase >= 0)
        End Sub

        <Fact>
        Public Sub Defaults_BodywearDesignDefaultsSavedAndLoadedBack()
            BodywearStart.OpenGarmentType(FOUNDATIONS)
            gsPrevFormLoadedFlag = gsFormFlag
            gsFormFlag = "frmDefaults"
            ShowForm()
            Application.DoEvents()
            Dim frm As frmDefaults = My.MyProject.Forms.frmDefaults
            frm.cmbBraHeight.Text = "3.5"
            frm.cmbStrapWidth.Text = "0.75"
            ' the Save button (a database error would come up as a box: answered)
            BodywearStart.WatchPrintDialog(AddressOf frm.btnSave.PerformClick)
            frm.Close()
            Application.DoEvents()
            ' Both the default and the live setting are zeroed, so reopening the screen must
            ' reload both from the chart's record.
            udtDefault.BraHeight = 0 : udtSetting.BraHeight = 0
            udtDefault.StrapWidth = 0 : udtSetting.StrapWidth = 0
            ' the foundation screen loads the chart's defaults for its garment type
            BodywearStart.WatchPrintDialog(Sub() BodywearStart.OpenGarmentType(FOUNDATIONS))
            ' The screen shows display units, while the record stores the value divided by dUnits
            ' and rounded to RoundUnits places; with dUnits 2.54, 3.5 becomes 1.37795… before
            ' rounding.
            Assert.Equal(Math.Round(3.5 / udtGlobal.dUnits, udtGlobal.RoundUnits), udtDefault.BraHeight, 6)
            Assert.Equal(udtDefault.BraHeight, udtSetting.BraHeight, 6)
            Assert.Equal(Math.Round(0.75 / udtGlobal.dUnits, udtGlobal.RoundUnits), udtDefault.StrapWidth, 6)
        End Sub

        <Theory>
        <InlineData(SLOPER)>
        <InlineData(PANTS)>
        <InlineData(SKIRTS)>
        <InlineData(SWIMWEAR)>
        Public Sub Defaults_BodywearDefaultsLoadBackOnTheBorrowedScreens(iType As Integer)
            BodywearStart.OpenGarmentType(iType)
            udtDefault.GarmentType = iType
            ' VB's / is floating division, so the values differ by type; a type of 8 would give a
            ' BraHeight of 3.25 and a CrotchWidth of 2.5.
            udtDefault.BraHeight = 2.25 + iType / 8
            udtDefault.CrotchWidth = 1.5 + iType / 8
            BodywearStart.WatchPrintDialog(AddressOf UpdateBodywearDefaultsRecord)
            ' Values are cleared before reopening so the asserts prove the defaults record was
            ' read back into both udtDefault and udtSetting.
            udtDefault.BraHeight = 0 : udtSetting.BraHeight = 0
            udtDefault.CrotchWidth = 0 : udtSetting.CrotchWidth = 0
            ' the screen (005's) starts a new style from the chart's bodywear defaults for its type
            BodywearStart.WatchPrintDialog(Sub() BodywearStart.OpenGarmentType(iType))
            Assert.Equal(2.25 + iType / 8, udtDefault.BraHeight, 6)
            Assert.Equal(2.25 + iType / 8, udtSetting.BraHeight, 6)
            Assert.Equal(1.5 + iType / 8, udtSetting.CrotchWidth, 6)
        End Sub

        ''' <summary>Reset then Done (no Save): the Underwire Bra drafts with the strap, crotch and cup the screen shows.</summary>
        <Fact>
        Public Sub Defaults_ResetThenDoneDraftsTheBraWithTheSettingsTheScreenShows()
            BodywearStart.OpenGarmentType(FOUNDATIONS)
            BodywearStart.PickStyle("Underwire Bra")
            gsPrevFormLoadedFlag = gsFormFlag
            gsFormFlag = "frmDefaults"
            ShowForm()
            Application.DoEvents()
            Dim frm As frmDefaults = My.MyProject.Forms.frmDefaults
            ' Reset fills the combos; each value is then read off the screen and divided by dUnits
            ' to get the stored units Done should draft with.
            frm.btnReset.PerformClick()
            Dim dStrap As Double = CDbl(frm.cmbStrapWidth.Text) / udtGlobal.dUnits
            Dim dCrotch As Double = CDbl(frm.cmbCrotchWidth.Text) / udtGlobal.dUnits
            Dim dCup As Double = CDbl(frm.cmbBraHeight.Text) / udtGlobal.dUnits
            ' Done is clicked without Save, so the settings must reach the draft straight from the
            ' screen, not from a stored record.
            BodywearStart.WatchPrintDialog(AddressOf frm.btnDone.PerformClick)
            Application.DoEvents()
            Assert.Equal("Underwire Bra", udtStyleText.UStyle)
            Assert.Equal(dStrap, udtSetting.StrapWidth, 6)
            Assert.Equal(dCrotch, udtSetting.CrotchWidth, 6)
            Assert.Equal(dCup, udtSetting.BraHeight, 6)
        End Sub

        <Fact>
        Public Sub Defaults_TheBraCombosAreFilledWhenTheScreenOpens()
            BodywearStart.OpenGarmentType(FOUNDATIONS)
            ' The setting is placed before the screen opens; the combo then shows it multiplied by
            ' dUnits and rounded, so 2.5 becomes 6.35 when dUnits is 2.54.
            udtSetting.BraHeight = 2.5
            gsPrevFormLoadedFlag = gsFormFlag
            gsFormFlag = "frmDefaults"
            ShowForm()
            Application.DoEvents()
            Dim frm As frmDefaults = My.MyProject.Forms.frmDefaults
            Assert.True(frm.cmbBraHeight.Properties.Items.Count > 0)
            Assert.True(frm.cmbStrapWidth.Properties.Items.Count > 0)
            Assert.Equal(Math.Round(2.5 * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString, frm.cmbBraHeight.Text)
            frm.Close()
            Application.DoEvents()
        End Sub

        <Fact>
        Public Sub Slopers_TheFittingBraDraftsIntoCAD1()
            BodywearStart.OpenGarmentType(SLOPER)
            gActiveCAD.ClearDrawing()
            BodywearStart.PickStyle("Fitting Bra")
            Assert.True(BodywearStart.EntityCount(gActiveCAD) > 0)
        End Sub

        <Fact>
        Public Sub Measure_SelectedEntitiesShowTheirLengthInTheStatusBar()
            BodywearStart.OpenGarmentType(ACCESSORIES)
            gActiveCAD.ClearDrawing()
            ' Two lines of 4 and 3 units give a selected length of 7; the status bar shows it
            ' times dUnits, passed through RoundNum and followed by a space and the unit
            ' abbreviation.
            Dim P0, P1 As Point2d
            P0.X = 0 : P0.Y = 0 : P1.X = 4 : P1.Y = 0
            AddLineBP(P0, P1)
            P0.X = 4 : P0.Y = 3
            AddLineBP(P1, P0)
            gActiveCAD.SelectAll()
            GetSelectedLengths()
            Assert.Equal(RoundNum(7 * udtGlobal.dUnits).ToString & " " & udtGlobal.sUnitsAbr, My.MyProject.Forms.frmMain.sbShowMeas.Caption)
        End Sub

        <Theory>
        <InlineData(FOUNDATIONS, "Underwire Bra")>
        <InlineData(ACTIVEWEAR, "Leotard")>
        <InlineData(SWIMWEAR, "Bikini")>
        Public Sub Draft_TheFrontAndBackSketchesGoIntoCAD2AndCAD3(iType As Integer, sStyle As String)
            BodywearStart.OpenGarmentType(iType)
            BodywearStart.PickStyle(sStyle)
            ' EntityCount accepts the front and back sketch pane identifiers as well as a CAD
            ' control.
            Assert.True(BodywearStart.EntityCount(gsDrawFrontCAD) > 0)
            Assert.True(BodywearStart.EntityCount(gsDrawBackCAD) > 0)
        End Sub


        <Fact>
        Public Sub Components_DemiCupRulesOutNursingAndMastectomy()
            BodywearStart.OpenGarmentType(FOUNDATIONS)
            BodywearStart.PickStyle("Underwire Bra")
            Dim frm = My.MyProject.Forms.frmFoundation
            ' Mastectomy is checked first so the test can show that the demi cup clears it.
            frm.chkMastectomy.Checked = True
            frm.optUpperCup3.Checked = True
            ' OnClick is protected, so reflection raises the click that setting Checked alone
            ' doesn't raise.
            GetType(Control).GetMethod("OnClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(frm.optUpperCup3, {EventArgs.Empty})
            Application.DoEvents()
            Assert.Equal(3, udtStyle.BraUpperCupStyle)
            Assert.False(chkMastectomy.Enabled)
            Assert.False(chkNursing.Enabled)
            Assert.False(udtStyle.Mastectomy)
            Assert.False(udtStyle.NursingStyle)
        End Sub

        <Fact>
        Public Sub Components_SwimwearStylesEnableTheirStylelineAndBodiceButtonsWithNoError()
            BodywearStart.OpenGarmentType(SWIMWEAR)
            Dim frm As frmSwimwear = My.MyProject.Forms.frmSwimwear
            Dim sLog As String = gsSystemPath & "\messages.txt"
            ' The log is removed first, so if it exists at the end, an error was logged during
            ' these calls.
            If IO.File.Exists(sLog) Then IO.File.Delete(sLog)
            ' the style list's click on Tankini, then on Maillot (SetSwimwearStyleOptions("Style"))
            udtStyleText.UStyle = "Tankini"
            GetMainStyleTag(udtStyleText.UStyle, udtStyle.UStyle)
            SetSwimwearStyleOptions("Style")
            Assert.False(frm.optStyleline3.Enabled)
            Assert.False(frm.optBodiceStyle4.Enabled)
            Assert.True(frm.optBodiceStyle1.Checked)
            udtStyleText.UStyle = "Maillot"
            GetMainStyleTag(udtStyleText.UStyle, udtStyle.UStyle)
            SetSwimwearStyleOptions("Style")
            Assert.True(frm.optStyleline2.Enabled)
            Assert.True(frm.optStyleline3.Enabled)
            Assert.True(frm.optBodiceStyle4.Enabled)
            ' EnableSwimwearStyles logs its errors silently into messages.txt
            Assert.False(IO.File.Exists(sLog), If(IO.File.Exists(sLog), IO.File.ReadAllText(sLog), ""))
        End Sub

        <Fact>
        Public Sub Reprint_DrawsNothingInEvaluationMode()
            BodywearStart.Start()
            Assert.False(gbRetailMode)
            ' The print pane's entity count is taken before and after, so a reprint that draws
            ' anything would change it.
            Dim iBefore As Integer = BodywearStart.EntityCount(My.MyProject.Forms.frmPrint.CADAll)
            Assert.False(BodywearStart.WatchPrintDialog(Sub() RePrintStyle(gsReprintsPath & "none.pat")))
            Assert.Equal(iBefore, BodywearStart.EntityCount(My.MyProject.Forms.frmPrint.CADAll))
        End Sub

    End Class

End Namespace
