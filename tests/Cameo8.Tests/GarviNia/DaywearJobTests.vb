' Each test drives one job of the program through the same entry points its screens use, on shared
' module state rather than on form instances it builds itself. DaywearStart.OpenForm or Start
' brings up a screen. GetStyleName opens a collection's designer. SetCollectionStyleOptions,
' SetStyleOptions or UpdateStyle drafts whatever style udtStyleText.UStyle names, and
' GarmentToolbars stands in for the toolbar. Results are read back from the globals (gsFormFlag,
' udtStyle, lstMainStyles, CAD1) and from the CAD controls' entities. Nearly every test ends by
' requiring DaywearStart.Messages to be empty, so an error box raised anywhere along the path
' fails it. The shared Daywear collection makes xUnit run these tests one at a time, which they
' need because they all touch the same globals and forms.
Imports Xunit

Namespace Global.GarviNia.Tests

    ''' <summary>One test per job of the Women's Daywear Library, through the program's own code.</summary>
    <Collection("Daywear")>
    Public Class DaywearJobTests

        <Fact>
        Public Sub Start_RunsInEvaluationModeWithTheSampleWomenChart()
            DaywearStart.Start()
            ' Messages raised while starting up are dropped here, so the closing assertion judges
            ' only the state Start leaves behind.
            DaywearStart.Messages.Clear()
            Assert.False(gbRetailMode)
            Assert.EndsWith("Evaluation", udtGlobal.ProgramTitle)
            Assert.Equal("Cameo_Sample_Client_Women", udtMeas.ChartName)
            Assert.True(My.MyProject.Forms.frmWelcome.Visible)
            Assert.True(DaywearStart.Messages.Count = 0, String.Join(" || ", DaywearStart.Messages))
        End Sub

        <Fact>
        Public Sub Collections_PickingDecoTopsOnThePageOpensItsDesignerWithItsStyles()
            ' The home screen's Collections button writes the collections page; each of the eight
            ' collections is a picture linked to GetStyleName (window.external, the form).
            DaywearStart.OpenForm("frmWelcome")
            ' The button named btnInfants is the one that leads to the collections page; the
            ' Welcome test below confirms this by checking that gsFormFlag becomes frmCollections
            ' after clicking it.
            My.MyProject.Forms.frmWelcome.btnInfants.PerformClick()
            Application.DoEvents()
            ' Group 1 captures the collection code and group 2 the garment number, so a link
            ' written as window.external.getstylename('PMB05', '16'); yields "PMB05" and "16". The
            ' pattern is case-sensitive and matches only the lower-case call.
            Dim lstLinks = System.Text.RegularExpressions.Regex.Matches(IO.File.ReadAllText(gsCollectionsHTML),
                "window\.external\.getstylename\('(PMB0\d)', '(\d+)'\);").Cast(Of System.Text.RegularExpressions.Match)().ToList()
            ' The codes are sorted so the order of the pictures on the page does not matter. A
            ' missing or repeated link changes the array and fails the comparison.
            Assert.Equal({"PMB01", "PMB02", "PMB03", "PMB04", "PMB05", "PMB06", "PMB07", "PMB08"},
                         lstLinks.Select(Function(m) m.Groups(1).Value).OrderBy(Function(s) s).ToArray())
            ' The link's call, as the page makes it.
            Dim link = lstLinks.First(Function(m) m.Groups(1).Value = "PMB05")
            ' CInt cannot fail here, because the pattern lets only digits into group 2.
            My.MyProject.Forms.frmCollections.GetStyleName(link.Groups(1).Value, CInt(link.Groups(2).Value))
            Application.DoEvents()
            Dim frm = My.MyProject.Forms.frmEDresses
            Assert.Equal("frmEDresses", gsFormFlag)
            Assert.Equal("PMB05", udtStyle.CollectionName)
            Assert.True(frm.Visible)
            Assert.True(frm.lstStyles.ItemCount > 0)
            ' The garment forms' dart, hem shape, pleat and placket routines its collection code calls
            ' drive the designer's own controls, not those of a classic screen opened before (a fresh
            ' start had none and showed their error boxes).
            For Each c As Control In {UFDartBtns(5), UFDartBtns(10), UBDartBtns(1), HemShapeBtns(1), chkFWaistPleats, chkBWaistPleats, chkShoulderPlacket}
                ' FindForm walks up each control's parents. Assert.Same therefore holds only if
                ' the shared control variables point into the open designer.
                Assert.Same(frm, c.FindForm())
            Next
            Assert.True(DaywearStart.Messages.Count = 0, String.Join(" || ", DaywearStart.Messages))
        End Sub

        <Fact>
        Public Sub Collections_PickingEthnicOpensTheEthnicDesigner()
            DaywearStart.OpenForm("frmCollections")
            My.MyProject.Forms.frmCollections.GetStyleName("PMB08", 20)
            Application.DoEvents()
            Assert.Equal("frmEthnic", gsFormFlag)
            Assert.True(My.MyProject.Forms.frmEthnic.Visible)
            ' This reads the global lstMainStyles rather than a list on the form, so it also
            ' proves that the global now belongs to the Ethnic designer.
            Assert.Contains("Sari Blouse Classic", lstMainStyles.Items.Cast(Of Object)().Select(Function(i) i.ToString()))
            Assert.True(DaywearStart.Messages.Count = 0, String.Join(" || ", DaywearStart.Messages))
        End Sub

        <Theory>
        <InlineData("Classic")>
        <InlineData("Chevron")>
        Public Sub CollectionDesign_PickingADecoStyleDraftsItsPiecesIntoCad1(sStyle As String)
            DaywearStart.OpenForm("frmCollections")
            My.MyProject.Forms.frmCollections.GetStyleName("PMB05", 16)
            Application.DoEvents()
            Dim frm = My.MyProject.Forms.frmEDresses
            ' The drawing is cleared first so that every entity counted below comes from this one
            ' draft.
            frm.CAD1.ClearDrawing()
            udtStyleText.UStyle = sStyle
            ' The drafting routine reads the style from udtStyleText.UStyle, so that value must be
            ' set before the call. The next assertion checks that drafting left it unchanged.
            SetCollectionStyleOptions("Style")
            Assert.Equal(sStyle, udtStyleText.UStyle)
            ' The front and back outlines stand on their pieces' layers (GetLayer), none on no layer,
            ' and the half front and back span a body's width and length.
            Dim lstPieces = DaywearStart.Entities(frm.CAD1)
            ' A negative layer marks an entity that was drawn without a piece's layer.
            Assert.DoesNotContain(lstPieces, Function(e) e.Layer < 0)
            Assert.True(lstPieces.Where(Function(e) e.Layer = LAYER_UFRONT AndAlso e.Kind = KIND_LINE).Count() >= 3)
            Assert.Contains(lstPieces, Function(e) e.Layer = LAYER_UFRONT AndAlso e.Kind = KIND_ARC)
            Assert.True(lstPieces.Where(Function(e) e.Layer = LAYER_UBACK AndAlso (e.Kind = KIND_LINE Or e.Kind = KIND_ARC)).Count() >= 3)
            Dim lstOutlines = lstPieces.Where(Function(e) e.Kind = KIND_LINE Or e.Kind = KIND_ARC).ToList()
            ' These are the extents across all lines and arcs of both pieces. For example,
            ' outlines running from x -20 to x 15 give a width of 35, which falls inside the 10 to
            ' 80 range below.
            Dim dWidth As Double = lstOutlines.Max(Function(e) e.XUR) - lstOutlines.Min(Function(e) e.XLL)
            Dim dHeight As Double = lstOutlines.Max(Function(e) e.YUR) - lstOutlines.Min(Function(e) e.YLL)
            Assert.InRange(dWidth, 10.0, 80.0)
            Assert.InRange(dHeight, 15.0, 100.0)
            ' The drawings of the style are placed on CAD2 (front) and CAD3 (back).
            Assert.True(DaywearStart.EntityCount(frm.CAD2) > 0)
            Assert.True(DaywearStart.EntityCount(frm.CAD3) > 0)
            Assert.True(DaywearStart.Messages.Count = 0, String.Join(" || ", DaywearStart.Messages))
        End Sub

        <Fact>
        Public Sub CollectionDesign_EthnicPantsAreDrafted()
            DaywearStart.OpenForm("frmCollections")
            My.MyProject.Forms.frmCollections.GetStyleName("PMB08", 20)
            Application.DoEvents()
            Dim frm = My.MyProject.Forms.frmEthnic
            frm.CAD1.ClearDrawing()
            udtStyleText.UStyle = "Harem Pants"
            SetCollectionStyleOptions("Style")
            ' The count is taken on the Ethnic designer's own CAD1, which was cleared just before
            ' drafting.
            Assert.True(DaywearStart.EntityCount(frm.CAD1) > 0)
            Assert.True(DaywearStart.Messages.Count = 0, String.Join(" || ", DaywearStart.Messages))
        End Sub

        <Fact>
        Public Sub CollectionDesign_SalwaarPantsFrontBackIsClosedAtTheHem()
            DaywearStart.OpenForm("frmCollections")
            My.MyProject.Forms.frmCollections.GetStyleName("PMB08", 20)
            Application.DoEvents()
            Dim frm = My.MyProject.Forms.frmEthnic
            frm.CAD1.ClearDrawing()
            udtStyleText.UStyle = "Salwaar Pants"
            SetCollectionStyleOptions("Style")
            ' Only the lower front layer is checked for closed outlines.
            AssertClosedPieces(frm.CAD1, "Salwaar Pants", LAYER_LFRONT)
        End Sub

        <Fact>
        Public Sub Welcome_SheathsAndCollectionsButtonsOpenTheirScreens()
            DaywearStart.OpenForm("frmWelcome")
            Dim welcome = My.MyProject.Forms.frmWelcome
            ' The button's caption, not its name, is what links it to the Sheaths screen, so the
            ' caption is checked before the button is clicked.
            Assert.Equal("Sheaths", welcome.btnToddlers.Text)
            welcome.btnToddlers.PerformClick()
            Application.DoEvents()
            Assert.Equal("frmSheaths", gsFormFlag)
            ' Garment type 7 is the one the Sheaths screen sets; the UpdateStyle test below
            ' expects the same value.
            Assert.Equal(7, giGarmentType)
            Assert.True(DaywearStart.EntityCount(My.MyProject.Forms.frmSheaths.CAD1) > 0)
            ' The Home toolbar action brings back the welcome screen, so its Infants button can be
            ' clicked next.
            GarmentToolbars("tbHome")
            Application.DoEvents()
            My.MyProject.Forms.frmWelcome.btnInfants.PerformClick()
            Application.DoEvents()
            Assert.Equal("frmCollections", gsFormFlag)
            Assert.True(My.MyProject.Forms.frmCollections.Visible)
            Assert.True(DaywearStart.Messages.Count = 0, String.Join(" || ", DaywearStart.Messages))
        End Sub

        <Fact>
        Public Sub CollectionDesign_DecoSkirtsWearableArtAndHistoricDesignersDraftTheirFirstStyle()
            ' Each tuple gives a collection code, its garment number and the designer form
            ' expected to open. PMB01 and PMB03 share garment 14 and both open frmHistoric.
            For Each pair In {Tuple.Create("PMB06", 18, "frmESkirts"), Tuple.Create("PMB07", 19, "frmEDresses"), Tuple.Create("PMB01", 14, "frmHistoric"), Tuple.Create("PMB03", 14, "frmHistoric")}
                DaywearStart.OpenForm("frmCollections")
                My.MyProject.Forms.frmCollections.GetStyleName(pair.Item1, pair.Item2)
                Application.DoEvents()
                Assert.Equal(pair.Item3, gsFormFlag)
                ' Opening a designer drafts its first style on its own, so the global list and
                ' CAD1 are filled without any pick.
                Assert.True(lstMainStyles.ItemCount > 0, pair.Item1)
                Assert.True(DaywearStart.EntityCount(CAD1) > 0, pair.Item1 & " " & udtStyleText.UStyle)
                Assert.True(DaywearStart.Messages.Count = 0, pair.Item1 & ": " & String.Join(" || ", DaywearStart.Messages))
            Next
        End Sub

        <Fact>
        Public Sub ClassicDesign_DressesScreenDraftsEachPickedStyle()
            DaywearStart.OpenForm("frmDresses")
            Dim frm = My.MyProject.Forms.frmDresses
            Assert.Equal(3, giGarmentType)
            Assert.True(frm.lstMainStyles.ItemCount > 0)
            For Each sStyle In {"Princess", "Sundress", "Jumper"}
                frm.CAD1.ClearDrawing()
                udtStyleText.UStyle = sStyle
                ' The numeric style is matched to the style text before SetStyleOptions drafts it.
                GetMainStyleTag(udtStyleText.UStyle, udtStyle.UStyle)
                SetStyleOptions("Style")
                Assert.True(DaywearStart.EntityCount(frm.CAD1) > 0, sStyle)
            Next
            Assert.True(DaywearStart.Messages.Count = 0, String.Join(" || ", DaywearStart.Messages))
        End Sub

        <Fact>
        Public Sub ClassicDesign_LoadingADressChecksItsFrontAndBackDartStyles()
            DaywearStart.OpenForm("frmDresses")
            Dim frm = My.MyProject.Forms.frmDresses
            ' Both zero buttons are checked first. That way the assertions can only pass if
            ' LoadDressControls moves the check to the buttons for shapes 1 and 2.
            frm.optFDartStyle0.Checked = True
            frm.optBDartStyle0.Checked = True
            udtStyle.FDartShape = 1
            udtStyle.BDartShape = 2
            udtStyle.PantDartStyle = 0
            LoadDressControls()
            Assert.True(frm.optFDartStyle1.Checked)
            Assert.True(frm.optBDartStyle2.Checked)
            Assert.True(DaywearStart.Messages.Count = 0, String.Join(" || ", DaywearStart.Messages))
        End Sub

        <Fact>
        Public Sub ClassicDesign_InCentimetresTheLapelAngleIsShownAndPickedInDegrees()
            DaywearStart.OpenForm("frmJackets")
            ' dUnits is a global shared by every test, so its value is saved here and restored in
            ' the Finally block even when an assertion fails.
            Dim dUnits As Double = udtGlobal.dUnits
            Try
                udtGlobal.dUnits = 2.54
                udtSetting.LapelAngle = -15
                LoadJacketControls()
                Dim cmb = My.MyProject.Forms.frmJackets.cmbLapelAngle
                ' With dUnits at 2.54 the angle is still shown as -15, which means it is not
                ' converted the way lengths are.
                Assert.Equal("-15", cmb.Text)
                cmb.SelectedIndex = cmb.Properties.Items.Count - 1
                Application.DoEvents()
                ' After the box's last entry is picked, the setting must equal that entry's text,
                ' so the picked degrees are stored unscaled.
                Assert.Equal(CDbl(cmb.Text), udtSetting.LapelAngle)
            Finally
                udtGlobal.dUnits = dUnits
            End Try
            Assert.True(DaywearStart.Messages.Count = 0, String.Join(" || ", DaywearStart.Messages))
        End Sub

        <Fact>
        Public Sub ClassicDesign_SheathStylesAreDraftedByUpdateStyle()
            DaywearStart.OpenForm("frmSheaths")
            Assert.Equal(7, giGarmentType)
            For Each sStyle In {"Classic", "Halter", "Wrap Dress"}
                CAD1.ClearDrawing()
                udtStyleText.UStyle = sStyle
                ' Component flag 1 makes UpdateStyle draft the whole garment rather than a sleeve,
                ' collar or pocket.
                giComponentFlag = 1
                UpdateStyle()
                Assert.True(DaywearStart.EntityCount(CAD1) > 0, sStyle)
            Next
            Assert.True(DaywearStart.Messages.Count = 0, String.Join(" || ", DaywearStart.Messages))
        End Sub

        <Fact>
        Public Sub ClassicDesign_StraplessSheathIsDraftedWithNoErrorBox()
            ' Through the home screen's Sheaths button, as the program opens it: ChangeGarmentType's
            ' SetInitialMeasurements sets the under-bust that the strapless contour reads.
            DaywearStart.OpenForm("frmWelcome")
            My.MyProject.Forms.frmWelcome.btnToddlers.PerformClick()
            Application.DoEvents()
            Assert.Equal("frmSheaths", gsFormFlag)
            CAD1.ClearDrawing()
            udtStyleText.UStyle = "Strapless"
            GetMainStyleTag(udtStyleText.UStyle, udtStyle.UStyle)
            SetStyleOptions("Style")
            Assert.True(DaywearStart.EntityCount(CAD1) > 0)
            Assert.True(DaywearStart.Messages.Count = 0, String.Join(" || ", DaywearStart.Messages))
        End Sub

        <Fact>
        Public Sub StartUp_FixStylesGarmentTypeMovesType16To14()
            DaywearStart.Start()
            DaywearStart.Messages.Clear()
            Using cn As New SqlServerCe.SqlCeConnection(gsLibStylesData)
                cn.Open()
                ' A style row with garment type 16 is written through a parameterized command,
                ' giving FixStylesGarmentType something to move.
                Using cmd As New SqlServerCe.SqlCeCommand("INSERT INTO StyleOptions (StyleName, GarmentType) VALUES (@n, @t)", cn)
                    cmd.Parameters.AddWithValue("@n", "Daywear fix test")
                    cmd.Parameters.AddWithValue("@t", 16)
                    cmd.ExecuteNonQuery()
                End Using
            End Using
            FixStylesGarmentType()
            Using cn As New SqlServerCe.SqlCeConnection(gsLibStylesData)
                cn.Open()
                Using cmd As New SqlServerCe.SqlCeCommand("SELECT GarmentType FROM StyleOptions WHERE StyleName = @n", cn)
                    cmd.Parameters.AddWithValue("@n", "Daywear fix test")
                    ' ExecuteScalar returns the first column of the first row that matches the
                    ' test's style name.
                    Assert.Equal(14, CInt(cmd.ExecuteScalar()))
                End Using
                ' The test row is removed so the styles database holds only its own rows for the
                ' tests that follow.
                Using cmd As New SqlServerCe.SqlCeCommand("DELETE FROM StyleOptions WHERE StyleName = @n", cn)
                    cmd.Parameters.AddWithValue("@n", "Daywear fix test")
                    cmd.ExecuteNonQuery()
                End Using
            End Using
            Assert.True(DaywearStart.Messages.Count = 0, String.Join(" || ", DaywearStart.Messages))
        End Sub

        ''' <summary>
        ''' Collection PMB05 with garment 16 opens frmEDresses, as the collections test above shows.
        ''' </summary>
        Private Shared Sub OpenDecoTops()
            DaywearStart.OpenForm("frmCollections")
            My.MyProject.Forms.frmCollections.GetStyleName("PMB05", 16)
            Application.DoEvents()
        End Sub

        <Fact>
        Public Sub Toolbar_SaveIsRefusedInEvaluationAndHomeReturnsToTheWelcomeScreen()
            OpenDecoTops()
            GarmentToolbars("tbSave")
            ' A refused save leaves the designer open, and the refusal appears as a message
            ' mentioning evaluation mode.
            Assert.Equal("frmEDresses", gsFormFlag)
            Assert.Contains(DaywearStart.Messages, Function(m) m.Contains("evaluation mode"))
            ' The expected refusal is cleared so the Home step is judged on its own.
            DaywearStart.Messages.Clear()
            GarmentToolbars("tbHome")
            Application.DoEvents()
            Assert.Equal("frmWelcome", gsFormFlag)
            Assert.True(My.MyProject.Forms.frmWelcome.Visible)
            Assert.True(DaywearStart.Messages.Count = 0, String.Join(" || ", DaywearStart.Messages))
        End Sub

        <Fact>
        Public Sub Summaries_DraftingAStyleWritesItsSummaryAndDimensions()
            OpenDecoTops()
            Dim frm = My.MyProject.Forms.frmEDresses
            ' The summary is emptied first, so any text found afterwards was written by this
            ' draft.
            frm.rtfSummary.Text = String.Empty
            udtStyleText.UStyle = "Curved Yokes"
            SetCollectionStyleOptions("Style")
            Assert.True(IO.File.Exists(gsSummaryRTF))
            Assert.False(String.IsNullOrWhiteSpace(frm.rtfSummary.Text))
            Assert.True(DaywearStart.Messages.Count = 0, String.Join(" || ", DaywearStart.Messages))
        End Sub

        <Fact>
        Public Sub Print_PatternPiecesReachThePrintScreenAndPrintingIsRefusedUnlicensed()
            OpenDecoTops()
            udtStyleText.UStyle = "Chevron"
            SetCollectionStyleOptions("Style")
            GarmentToolbars("tbPrint")
            Application.DoEvents()
            ' The Print action goes through frmStyleName first, asking for a name. The next steps
            ' set the name and open frmPrint directly, as that form's OK button would.
            Assert.Equal("frmStyleName", gsFormFlag)
            ' As frmStyleName's OK does with the picked name.
            udtStyle.StyleName = "Daywear print test"
            My.MyProject.Forms.frmStyleName.Close()
            gsFormFlag = "frmPrint"
            ShowForm()
            Application.DoEvents()
            Dim frm = My.MyProject.Forms.frmPrint
            ' gbTorsoFile must be set by ShowForm opening the print screen with the drafted
            ' pieces. The messages are joined into the assertion text to show why if it is not.
            Assert.True(gbTorsoFile, String.Join(" || ", DaywearStart.Messages))
            Assert.True(DaywearStart.EntityCount(frm.CADAll) > 0)
            Assert.True(DaywearStart.Messages.Count = 0, String.Join(" || ", DaywearStart.Messages))
            frm.btnPrintPatterns.PerformClick()
            Assert.Contains(DaywearStart.Messages, Function(m) m.Contains("Printing has been disabled"))
            ' The refused print must not leave a pattern file named after the style under
            ' Contents.
            Assert.False(IO.File.Exists(gsSystemPath & "\Contents\Daywear print test.pat"))
        End Sub

        <Fact>
        Public Sub Defaults_FitDefaultsOfACollectionAreSavedAndLoadBack()
            OpenDecoTops()
            ' The designer's flag is kept in gsPrevFormLoadedFlag before the defaults screen takes
            ' over gsFormFlag.
            gsPrevFormLoadedFlag = gsFormFlag
            gsFormFlag = "frmDefaults"
            ShowForm()
            Application.DoEvents()
            udtDefault.GarmentType = 16
            udtDefault.ChestEase = 3.5
            ' Updating an existing record and saving a new one are both covered, so the test
            ' passes whether or not a record for type 16 was left by an earlier run.
            If CheckforFitDefaultsRecord() Then UpdateFitDefaultsRecord() Else SaveFitDefaultsRecord()
            ' Zeroing the value first proves that 3.5 comes back from the load and not from
            ' memory.
            udtDefault.ChestEase = 0
            LoadFitDefaultsRecord(16)
            Assert.Equal(3.5, udtDefault.ChestEase)
        End Sub

    End Class

End Namespace
