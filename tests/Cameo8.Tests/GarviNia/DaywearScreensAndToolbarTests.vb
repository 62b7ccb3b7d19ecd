' These tests open the program's screens through DaywearStart.OpenForm, which starts the program
' once and closes screens left open by earlier tests. They then drive styles, toolbar buttons and
' the catalogue through the program's own global routines, and check the CAD drawings, the global
' settings and the forms. After each action they also assert that DaywearStart.Messages is empty,
' because its timer records and answers any dialog the program raises. The forms and globals are
' shared, so the class sits in the non-parallel Daywear collection. Any test that changes a global
' restores it before it ends.
Imports Xunit

Namespace Global.GarviNia.Tests

    ''' <summary>The classic skirts, pants and accessories screens, the collections' summary, the strapless sheath's
    ''' dart point and the toolbar and catalogue walks, through the program's own code.</summary>
    <Collection("Daywear")>
    Public Class DaywearScreensAndToolbarTests

        Private Shared Function Styles() As List(Of String)
            ' ToList copies the item texts, so the For Each loops that call this walk a snapshot
            ' rather than the live Items collection while drafting runs.
            Return lstMainStyles.Items.Cast(Of Object)().Select(Function(i) i.ToString()).ToList()
        End Function

        Private Shared Sub DraftLowerStyle(sStyle As String)
            ' Clearing first means the EntityCount checks afterwards count only the entities drawn
            ' for this style.
            CAD1.ClearDrawing()
            udtStyleText.LStyle = sStyle
            GetMainStyleTag(udtStyleText.LStyle, udtStyle.LStyle)
            SetStyleOptions("Style")
            ' DoEvents pumps pending window messages, including the dialog timer's ticks, so any
            ' message the draft raised is recorded before the asserts read Messages.
            Application.DoEvents()
        End Sub

        <Fact>
        Public Sub ClassicDesign_SkirtsScreenOpensAndDraftsEachStyle()
            DaywearStart.OpenForm("frmSkirts")
            Assert.Equal("frmSkirts", gsFormFlag)
            Assert.Equal(8, giGarmentType)
            ' The women's controls the skirt routines drive stand on the screen's Women page.
            Assert.Same(My.MyProject.Forms.frmSkirts.optTrain1, TrainStyleBtns(1))
            Assert.Same(My.MyProject.Forms.frmSkirts.optClosure21, LClosureBtns(21))
            ' This checks that opening the screen raised no dialog before any style is drafted.
            ' Joining with " || " puts every recorded text in the failure message.
            Assert.True(DaywearStart.Messages.Count = 0, String.Join(" || ", DaywearStart.Messages))
            For Each sStyle In Styles()
                DraftLowerStyle(sStyle)
                ' The style name is the failure message, so a failing assert names the style that
                ' drew nothing.
                Assert.True(DaywearStart.EntityCount(CAD1) > 0, sStyle)
                Assert.True(DaywearStart.Messages.Count = 0, sStyle & ": " & String.Join(" || ", DaywearStart.Messages))
            Next
        End Sub

        <Fact>
        Public Sub ClassicDesign_PantsScreenOpensAndDraftsEachStyle()
            DaywearStart.OpenForm("frmPants")
            Assert.Equal("frmPants", gsFormFlag)
            Assert.Equal(6, giGarmentType)
            Assert.Same(My.MyProject.Forms.frmPants.cmbPantHemMove, cmbPantHemMove)
            Assert.True(DaywearStart.Messages.Count = 0, String.Join(" || ", DaywearStart.Messages))
            For Each sStyle In Styles()
                DraftLowerStyle(sStyle)
                Assert.True(DaywearStart.EntityCount(CAD1) > 0, sStyle)
                Assert.True(DaywearStart.Messages.Count = 0, sStyle & ": " & String.Join(" || ", DaywearStart.Messages))
            Next
        End Sub

        <Fact>
        Public Sub ClassicDesign_AccessoriesScreenListsTheAccessoriesAndDraftsEachStyle()
            DaywearStart.OpenForm("frmAccessories")
            Assert.Equal("frmAccessories", gsFormFlag)
            ' frmAccessories_Load takes its garment type from e_Garment.Bag: the accessories (9).
            Assert.Equal(9, giGarmentType)
            ' Finding Bath Wrap confirms that the style list is the accessories list and not the
            ' one left by an earlier screen.
            Assert.Contains("Bath Wrap", Styles())
            Assert.True(DaywearStart.Messages.Count = 0, String.Join(" || ", DaywearStart.Messages))
            For Each sStyle In Styles()
                CAD1.ClearDrawing()
                ' Accessories go through the upper style slot (UStyle), unlike the skirt and pants
                ' styles, which DraftLowerStyle puts in LStyle.
                udtStyleText.UStyle = sStyle
                GetMainStyleTag(udtStyleText.UStyle, udtStyle.UStyle)
                SetStyleOptions("Style")
                ' Neck Roll, Eye Mask, Bath Mitt and Turban load their stored drawings, which ship as blank placeholders
                If Not {"Neck Roll", "Eye Mask", "Bath Mitt", "Turban"}.Contains(sStyle) Then Assert.True(DaywearStart.EntityCount(CAD1) > 0, sStyle)
                ' The dialog check still applies to the four placeholder styles that are excused
                ' from drawing anything.
                Assert.True(DaywearStart.Messages.Count = 0, sStyle & ": " & String.Join(" || ", DaywearStart.Messages))
            Next
        End Sub

        <Fact>
        Public Sub ClassicDesign_ALineSkirtChecksTheFlaredSweepButton()
            DaywearStart.OpenForm("frmSkirts")
            DraftLowerStyle("A-Line")
            ' Flared is the screen's optHemSweep2 (Tag 2), as 013's own code sets it.
            Assert.Equal(2, udtStyle.HemlineSweep)
            Assert.True(My.MyProject.Forms.frmSkirts.optHemSweep2.Checked)
            Assert.True(DaywearStart.Messages.Count = 0, String.Join(" || ", DaywearStart.Messages))
        End Sub

        <Fact>
        Public Sub ClassicDesign_HipHuggerSkirtDropsItsWaistBy3()
            DaywearStart.OpenForm("frmSkirts")
            DraftLowerStyle("Hip Hugger")
            ' Comparing the arrays checks all three drops element by element in one assert.
            Assert.Equal({3.0, 3.0, 3.0}, {udtSetting.CfDrop, udtSetting.CbDrop, udtSetting.SsDrop})
            Assert.True(DaywearStart.Messages.Count = 0, String.Join(" || ", DaywearStart.Messages))
        End Sub

        ''' <summary>The front skirt's (layer 108) lines longer than 5 up or down, 3 or more from centre front: the most any runs across.</summary>
        Private Shared Function SideSlant() As Double
            ' Starting at 0 means that, when no line qualifies, the result is 0, which the
            ' Straight check reads as no slant.
            Dim dSlant As Double = 0
            Dim lHandle As Long
            Dim bOK As Boolean = gActiveCAD.FirstValid(lHandle)
            While bOK
                If gActiveCAD.GetLayer(lHandle) = SkirtFront AndAlso gActiveCAD.GetKind(lHandle) = KIND_LINE Then
                    Dim x0, y0, x1, y1 As Double
                    gActiveCAD.GetPoint(lHandle, 0, x0, y0)
                    gActiveCAD.GetPoint(lHandle, 1, x1, y1)
                    ' Only lines with both ends left of x = -3 and a rise of more than 5 count.
                    ' For example, (-10, 0) to (-11.5, -20) gives 1.5, while a vertical line at x
                    ' = -10 gives 0.
                    If Math.Abs(y1 - y0) > 5 AndAlso Math.Max(x0, x1) < -3 Then dSlant = Math.Max(dSlant, Math.Abs(x1 - x0))
                End If
                bOK = gActiveCAD.NextValid(lHandle)
            End While
            Return dSlant
        End Function

        ''' <summary>How far the front skirt (layer 108) reaches to its side.</summary>
        Private Shared Function SideReach() As Double
            ' Starting at 0 keeps the result from going negative. If the leftmost extent is x =
            ' -12.25, the function returns 12.25.
            Dim dLeft As Double = 0
            Dim lHandle As Long
            Dim bOK As Boolean = gActiveCAD.FirstValid(lHandle)
            While bOK
                Dim x1, y1, x2, y2 As Double
                If gActiveCAD.GetLayer(lHandle) = SkirtFront AndAlso (gActiveCAD.GetKind(lHandle) = KIND_LINE OrElse gActiveCAD.GetKind(lHandle) = KIND_ARC) AndAlso
                    gActiveCAD.GetEntityExtents(lHandle, x1, y1, x2, y2) Then dLeft = Math.Min(dLeft, x1)
                bOK = gActiveCAD.NextValid(lHandle)
            End While
            Return -dLeft
        End Function

        ' The Skirts' hem sweep buttons, clicked as the user clicks them, reach the straight skirt's draft:
        ' Straight drafts its side seam straight down, Flared takes the side out, Tapered slants it in (they had no
        ' handler on 013's screen); its length buttons take the length (the women's length routine wrote to a box the
        ' screen did not bind)
        <Fact>
        Public Sub ClassicDesign_TheHemSweepButtonsChangeTheStraightSkirtsSides()
            DaywearStart.OpenForm("frmSkirts")
            Dim frm = My.MyProject.Forms.frmSkirts
            ' Reflection calls the protected Control.OnClick, so the Click handlers run as they do
            ' for a user's click.
            Dim OnClick = Sub(c As Control) GetType(Control).GetMethod("OnClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(c, {EventArgs.Empty})
            ' The test relies on the skirts screen opening with Straight as its lower style.
            Assert.Equal("Straight", udtStyleText.LStyle)
            ' Messages is cleared again, so only dialogs raised by the clicks count.
            DaywearStart.WatchDialogs()
            OnClick(frm.optSkirtLength3)
            Application.DoEvents()
            Assert.Equal(3, udtStyle.SkirtLenOption)
            Assert.True(DaywearStart.Messages.Count = 0, String.Join(" || ", DaywearStart.Messages))
            ' All three sweep drafts share length option 2, so their reach and slant are compared
            ' at the same length.
            OnClick(frm.optSkirtLength2)
            Application.DoEvents()
            OnClick(frm.optHemSweep1)
            Application.DoEvents()
            Assert.True(SideSlant() < 0.01, "Straight: " & SideSlant())
            ' The straight draft's reach is the baseline that Flared must beat by more than 0.5.
            Dim dStraight As Double = SideReach()
            OnClick(frm.optHemSweep2)
            Application.DoEvents()
            Assert.Equal(2, udtStyle.HemlineSweep)
            Assert.True(SideReach() > dStraight + 0.5, "Flared: " & SideReach() & " against " & dStraight)
            OnClick(frm.optHemSweep3)
            Application.DoEvents()
            Assert.Equal(3, udtStyle.HemlineSweep)
            Assert.True(SideSlant() > 0.5, "Tapered: " & SideSlant())
            Assert.True(DaywearStart.Messages.Count = 0, String.Join(" || ", DaywearStart.Messages))
        End Sub

        <Fact>
        Public Sub ClassicDesign_StraplessSheathStaysWithinThePiecesWidth()
            DaywearStart.OpenForm("frmWelcome")
            ' The btnToddlers click on the welcome screen comes before the Strapless draft through
            ' the upper style slot.
            My.MyProject.Forms.frmWelcome.btnToddlers.PerformClick()
            Application.DoEvents()
            CAD1.ClearDrawing()
            udtStyleText.UStyle = "Strapless"
            GetMainStyleTag(udtStyleText.UStyle, udtStyle.UStyle)
            SetStyleOptions("Style")
            ' Starting at the opposite extremes lets the first entity's extents set both bounds.
            Dim xMin As Double = Double.MaxValue, xMax As Double = Double.MinValue
            Dim yMin As Double = Double.MaxValue, yMax As Double = Double.MinValue
            Dim lHandle As Long
            ' This walk uses CAD1's First and Next rather than FirstValid on gActiveCAD.
            Dim bOK As Boolean = CAD1.First(lHandle)
            While bOK
                Dim x1, y1, x2, y2 As Double
                If CAD1.GetEntityExtents(lHandle, x1, y1, x2, y2) Then
                    xMin = Math.Min(xMin, x1) : xMax = Math.Max(xMax, x2)
                    yMin = Math.Min(yMin, y1) : yMax = Math.Max(yMax, y2)
                End If
                bOK = CAD1.Next(lHandle)
            End While
            ' The front and back halves lie side by side: together narrower than the chest; the
            ' top stays below the centre front length above the waist.
            Assert.True(xMax - xMin < udtMeas.ChestCir, String.Format("width {0:0.00}", xMax - xMin))
            Assert.True(yMax < udtMeas.Cf, String.Format("top {0:0.00}", yMax))
            Assert.True(DaywearStart.Messages.Count = 0, String.Join(" || ", DaywearStart.Messages))
        End Sub

        <Fact>
        Public Sub FitDefaults_TheWomensFactoryDefaultsPlaceTheBustDartPoint()
            DaywearStart.OpenForm("frmSheaths")
            ' The garment type is set to 7 before the record for 7 is loaded.
            udtDefault.GarmentType = 7
            LoadFitDefaultsRecord(7)
            ' The expected values are rounded with the program's own RoundNum. For example, Cf =
            ' 15 gives 15 / 3 * 2 + 2 = 12 before rounding, and FWidth = 14 gives 3.5.
            Assert.Equal(RoundNum(udtMeas.Cf / 3.0# * 2.0# + 2.0#), udtSetting.DartPtVert)
            Assert.Equal(RoundNum(udtMeas.FWidth / 4.0#), udtSetting.DartPtHorz)
            Assert.Equal(2.5, udtDefault.ChestEase)
        End Sub

        <Fact>
        Public Sub Summaries_ACollectionStyleGetsTheCollectionsSummary()
            DaywearStart.OpenForm("frmCollections")
            My.MyProject.Forms.frmCollections.GetStyleName("PMB05", 16)
            Application.DoEvents()
            Dim frm = My.MyProject.Forms.frmEDresses
            ' Clearing the summary means any text found afterwards was written by
            ' SetCollectionStyleOptions.
            frm.rtfSummary.Text = String.Empty
            udtStyleText.UStyle = "Chevron"
            SetCollectionStyleOptions("Style")
            ' CollectionsCreateSummaries' style table (PMB05SummaryTable) names the collection.
            Assert.Contains("Collection:", frm.rtfSummary.Text)
            Assert.Contains(udtStyle.CollectionDescription, frm.rtfSummary.Text)
            Assert.True(DaywearStart.Messages.Count = 0, String.Join(" || ", DaywearStart.Messages))
        End Sub

        <Fact>
        Public Sub FullScreen_ShowsThePatternsAndDoneReturns()
            DaywearStart.OpenForm("frmSheaths")
            ' The layers are taken from the designer's CAD1 before the toolbar call, because
            ' afterwards gActiveCAD is the full screen's CADAll.
            Dim lstLayers = DaywearStart.Entities(CAD1).Where(Function(e) e.Kind = KIND_LINE).Select(Function(e) e.Layer).Distinct().ToList()
            GarmentToolbars("tbFullScreen")
            Application.DoEvents()
            Dim frm = My.MyProject.Forms.frmFullScreen
            Assert.True(gbFullScreenFlag)
            Assert.Same(frm.CADAll, gActiveCAD)
            ' Every piece drafted on the designer (its layer) is on the full screen.
            Dim lstAll = DaywearStart.Entities(frm.CADAll)
            Assert.NotEmpty(lstLayers)
            ' Each layer that had lines on the designer must have at least one line on CADAll.
            Assert.All(lstLayers, Sub(l) Assert.Contains(lstAll, Function(e) e.Layer = l AndAlso e.Kind = KIND_LINE))
            ' Done must clear the full-screen flag and hand control back to the sheaths screen.
            frm.tbDone.PerformClick()
            Application.DoEvents()
            Assert.False(gbFullScreenFlag)
            Assert.Equal("frmSheaths", gsFormFlag)
            Assert.True(DaywearStart.Messages.Count = 0, String.Join(" || ", DaywearStart.Messages))
        End Sub

        <Fact>
        Public Sub Toolbar_DecimalAndEaseChartsOpenAndClose()
            DaywearStart.OpenForm("frmSheaths")
            Dim seen As New List(Of String)
            ' This local timer ticks on the UI thread while the toolbar calls run. It records each
            ' chart once it is visible and presses its close button, so both calls return. Using
            ' disposes the timer afterwards.
            Using tmr As New Timer With {.Interval = 200}
                AddHandler tmr.Tick,
                    Sub()
                        Dim dec = My.MyProject.Forms.frmDecimal
                        If dec.Visible Then
                            ' Item 7 of the decimal list is recorded, and its text must start with
                            ' "1/2     0.5000".
                            seen.Add(dec.lstDecimal.Items(7).ToString())
                            dec.btnOK.PerformClick()
                        End If
                        Dim ease = My.MyProject.Forms.frmEase
                        If ease.Visible Then
                            seen.Add(ease.Text)
                            ease.btnDone.PerformClick()
                        End If
                    End Sub
                tmr.Start()
                GarmentToolbars("tbDecimal")
                GarmentToolbars("tbEase")
            End Using
            ' Because each chart is closed as soon as it is seen, exactly two entries means each
            ' chart appeared once.
            Assert.Equal(2, seen.Count)
            Assert.StartsWith("1/2     0.5000", seen(0))
            Assert.Equal("frmSheaths", gsFormFlag)
            Assert.True(DaywearStart.Messages.Count = 0, String.Join(" || ", DaywearStart.Messages))
        End Sub

        <Fact>
        Public Sub Toolbar_ChartsOpensTheSampleChartAndHelpOpens()
            DaywearStart.OpenForm("frmSheaths")
            GarmentToolbars("tbCharts")
            Application.DoEvents()
            Dim frm = My.MyProject.Forms.frmMeasure
            Assert.Equal("frmMeasure", gsFormFlag)
            Assert.True(frm.Visible)
            ' The sample chart name shows that the charts screen uses the chart loaded by the
            ' evaluation start.
            Assert.Equal("Cameo_Sample_Client_Women", udtMeas.ChartName)
            Assert.True(DaywearStart.Messages.Count = 0, String.Join(" || ", DaywearStart.Messages))
            GarmentToolbars("tbHelp")
            Application.DoEvents()
            Assert.True(My.MyProject.Forms.frmHelp.Visible)
            ' Help is closed here because OpenForm closes only frmMain's MDI children.
            My.MyProject.Forms.frmHelp.Close()
            Application.DoEvents()
            Assert.True(DaywearStart.Messages.Count = 0, String.Join(" || ", DaywearStart.Messages))
        End Sub

        <Fact>
        Public Sub Catalog_ListsTheWomensGroupsAndRefusesReprintInEvaluation()
            DaywearStart.OpenForm("frmSheaths")
            ' The catalogue is opened the way a screen change does it: the current flag becomes
            ' the previous one and is unloaded, then ShowForm runs with the new flag.
            gsPrevFormLoadedFlag = gsFormFlag
            UnloadPrevFormLoaded()
            gsFormFlag = "frmCatalog"
            ShowForm()
            Application.DoEvents()
            Dim frm = My.MyProject.Forms.frmCatalog
            Assert.True(frm.Visible)
            ' The group captions come from the DevExpress NavBar on the catalogue form.
            Dim groups = frm.navbarGarments.Groups.Cast(Of DevExpress.XtraNavBar.NavBarGroup).Select(Function(g) g.Caption).ToList()
            Assert.Contains("Sheaths", groups)
            Assert.Contains("Historic", groups)
            Assert.Contains("Collections", groups)
            Assert.True(DaywearStart.Messages.Count = 0, String.Join(" || ", DaywearStart.Messages))
            ' gbRetailMode is not set at this point, so the reprint is expected to be refused with
            ' the not-available message.
            CatalogRePrintBtn()
            Assert.Contains(DaywearStart.Messages, Function(m) m.Contains("This feature is not available."))
            DaywearStart.Messages.Clear()
            ' Past the licence check, reprint with no saved layout says so and stays.
            Dim sSaved As String = gsReprintsPath
            ' A GUID-named temporary folder gives reprint an existing but empty layouts path.
            Dim sDir As String = IO.Path.Combine(IO.Path.GetTempPath(), "Daywear_reprints_" & Guid.NewGuid.ToString("N"))
            IO.Directory.CreateDirectory(sDir)
            gsReprintsPath = sDir
            gbRetailMode = True
            ' Finally restores the retail flag and the reprints path and deletes the folder even
            ' if reprint throws, so later tests in the shared collection see the original globals.
            Try
                CatalogRePrintBtn()
            Finally
                gbRetailMode = False
                gsReprintsPath = sSaved
                IO.Directory.Delete(sDir, True)
            End Try
            ' The message is checked after the restore. The catalogue must still be the current
            ' screen.
            Assert.Contains(DaywearStart.Messages, Function(m) m.Contains("There are no saved print layouts to reprint."))
            Assert.Equal("frmCatalog", gsFormFlag)
        End Sub

    End Class

End Namespace
