' Checks the Men's Library's style rules by setting the program's shared global records (udtMeas,
' udtDefault, udtSetting, udtStyle, udtStyleText) and flags. Each test then either calls a routine
' directly or clicks a garment form's buttons through MensStart, and reads back the records, the
' buttons' Enabled state or the geometry on a form's CAD control. Form tests pick a style by its
' exact list text and pass the control to ClickOption so the form's own handlers run. They call
' Application.DoEvents after tab switches and checkbox changes, before reading anything. The forms
' and globals outlive each test, so many form tests put the style back in a Finally block, and the
' xUnit collection keeps these tests from running in parallel with one another.
Imports Xunit

Namespace Global.BribeDor.Tests

    ''' <summary>Rules the Men's Library's jobs rest on, through the program's own code.</summary>
    <Collection("MensLibrary")>
    Public Class MensRuleTests

        <Fact>
        Public Sub TummyAdjustment_IsHalfTheWaistOverTheChest()
            ' The waist is 2 inches over the chest (38 - 36), so half of it, 1, is expected.
            udtMeas.ChestCir = 36
            udtMeas.WaistCir = 38
            GetTummyAdjustment()
            Assert.Equal(1.0, udtDefault.TummyAdj)
            ' The adjustment is written to both the defaults and the current settings.
            Assert.Equal(1.0, udtSetting.TummyAdj)
        End Sub

        <Fact>
        Public Sub TummyAdjustment_IsZeroWhenTheWaistIsNotOverTheChest()
            ' With equal measures nothing is over the chest, so the adjustment must come out 0
            ' rather than negative or half of zero.
            udtMeas.ChestCir = 40
            udtMeas.WaistCir = 40
            GetTummyAdjustment()
            Assert.Equal(0.0, udtDefault.TummyAdj)
        End Sub

        <Fact>
        Public Sub SleeveLength_EachButtonTakesItsDefaultLength()
            ' With no style loading, GetSleeveLength takes the length from the default that
            ' matches the chosen button.
            gbLoadStyle = False
            udtDefault.SleeveShortLen = 9 : udtDefault.SleeveThreeQtrLen = 18
            ' Option 1 maps to the short length (9) and the text "Short"; option 3 maps to the
            ' three-quarter length (18).
            udtStyle.SleeveLenOption = 1
            GetSleeveLength()
            Assert.Equal(9.0, udtSetting.SleeveLength)
            Assert.Equal("Short", udtStyleText.SleeveLenOption)
            ' The same globals are reused for a second call, and only the length is checked for
            ' option 3.
            udtStyle.SleeveLenOption = 3
            GetSleeveLength()
            Assert.Equal(18.0, udtSetting.SleeveLength)
        End Sub

        <Fact>
        Public Sub SleeveLength_AnUnknownOptionBecomesTheWristButton()
            gbLoadStyle = False
            udtDefault.SleeveWristLen = 25
            ' 0 matches no button, so the routine rewrites the option itself to 4 and takes the
            ' wrist default of 25.
            udtStyle.SleeveLenOption = 0
            GetSleeveLength()
            Assert.Equal(4, udtStyle.SleeveLenOption)
            Assert.Equal("Wrist", udtStyleText.SleeveLenOption)
            Assert.Equal(25.0, udtSetting.SleeveLength)
        End Sub

        <Fact>
        Public Sub PantLength_KneeButtonTakesTheKneeLengthAndUnknownBecomesFull()
            gbLoadStyle = False
            udtDefault.PantKneeLen = 22 : udtDefault.PantAnkleLen = 41
            ' Option 3 takes the knee length of 22; option 9 matches no button and is rewritten to
            ' 5, which takes the ankle default of 41.
            udtStyle.PantLenOption = 3
            GetPantLength()
            Assert.Equal(22.0, udtSetting.PantsFinLength)
            Assert.Equal("Knee", udtStyleText.PantLenOption)
            udtStyle.PantLenOption = 9
            GetPantLength()
            Assert.Equal(5, udtStyle.PantLenOption)
            Assert.Equal(41.0, udtSetting.PantsFinLength)
        End Sub

        <Fact>
        Public Sub PantLength_WhileAStyleLoadsItsLengthIsKept()
            ' While gbLoadStyle is set, GetPantLength leaves the stored finished length of 30 in
            ' place even though option 1 is chosen.
            gbLoadStyle = True
            udtSetting.PantsFinLength = 30
            udtStyle.PantLenOption = 1
            GetPantLength()
            ' The flag is cleared before the assertion so later tests start with it off.
            gbLoadStyle = False
            Assert.Equal(30.0, udtSetting.PantsFinLength)
        End Sub

        <Fact>
        Public Sub Reprint_DrawsNothingInEvaluationMode()
            ' Start sets the program up, and the test expects it to come up out of retail mode.
            MensStart.Start()
            Assert.False(gbRetailMode)
            ' The print form's entities are counted before and after the reprint, so any drawing
            ' at all would show as a higher count.
            Dim iBefore As Integer = MensStart.EntityCount(My.MyProject.Forms.frmPrint.CADAll)
            RePrintStyle(gsReprintsPath & "none.pat")
            Assert.Equal(iBefore, MensStart.EntityCount(My.MyProject.Forms.frmPrint.CADAll))
        End Sub

        <Fact>
        Public Sub FrontClosure_AShirtWithoutAFrontOpeningLosesTheWeskitHem()
            ' Closure 1 is picked first so that hem shape 3 is enabled and can be chosen.
            MensStart.OpenGarmentForm("frmShirts")
            Dim frm = My.MyProject.Forms.frmShirts
            MensStart.ClickOption(frm.optClosure1)
            MensStart.ClickOption(frm.optHemShape3)
            Assert.Equal(3, udtStyle.HemShape)
            Assert.True(frm.optHemShape3.Enabled)
            ' Closure 0 disables hem shape 3, and the style falls back to hem shape 1 with the
            ' text "Straight".
            MensStart.ClickOption(frm.optClosure0)
            Assert.Equal(0, udtStyle.UClosure)
            Assert.False(frm.optHemShape3.Enabled)
            Assert.Equal(1, udtStyle.HemShape)
            Assert.Equal("Straight", udtStyleText.HemShape)
        End Sub

        <Fact>
        Public Sub TempDefaults_AreSavedLoadedAndDeleted()
            MensStart.Start()
            Try
                ' 0.375 is saved, then 0.625 is put in memory, so reading 0.375 back shows that
                ' the load overwrote the in-memory value from the record.
                udtDefault.SeamAll = 0.375
                SaveTempDesignDefaults()
                Assert.True(CheckforTempDesignDefaultsRecord())
                udtDefault.SeamAll = 0.625
                LoadTempDefaultsRecord()
                Assert.Equal(0.375, udtDefault.SeamAll)
            Finally
                ' The temporary record is deleted even when an assertion fails, and the check
                ' after the block confirms it is gone.
                DeleteTempDefaultsRecord()
            End Try
            Assert.False(CheckforTempDesignDefaultsRecord())
        End Sub

        <Fact>
        Public Sub DesignDefaults_ADeletedRowIsGone()
            MensStart.Start()
            ' The garment type is set aside and restored in the Finally block, since the test
            ' changes it to 77 for the saved row.
            Dim iType As Integer = udtDefault.GarmentType
            Try
                udtDefault.GarmentType = 77
                SaveDesignDefaultsRecord()
                Assert.True(CheckforDesignDefaultsRecord())
                DeleteDefaultsRecord()
                Assert.False(CheckforDesignDefaultsRecord())
            Finally
                udtDefault.GarmentType = iType
            End Try
        End Sub

        <Fact>
        Public Sub Summaries_TheJumpsuitsFrontClosureIsTheOneItsScreenShows()
            MensStart.OpenGarmentForm("frmJumpsuits")
            Dim frm = My.MyProject.Forms.frmJumpsuits
            ' FindStringExact picks the list entry by its text, and ClickOption then runs the
            ' list's handler as a user's click would.
            frm.lstMainStyles.SelectedIndex = frm.lstMainStyles.FindStringExact("Classic")
            MensStart.ClickOption(frm.lstMainStyles)
            ' Single throws unless exactly one of these seven closure buttons is checked, so the
            ' test also requires one and only one.
            Dim shown = {frm.optClosure0, frm.optClosure1, frm.optClosure2, frm.optClosure3, frm.optClosure4, frm.optClosure5, frm.optClosure14}.Single(Function(o) o.Checked)
            Assert.Equal(shown.Text, udtStyleText.UClosure)
            ' The summary is read only after switching to its tab and pumping messages, and the
            ' test then switches back to the pattern tab for later tests.
            frm.tabPatterns.SelectedTabPage = frm.tabSummary
            Application.DoEvents()
            Assert.Contains(shown.Text, frm.rtfSummary.Text)
            frm.tabPatterns.SelectedTabPage = frm.tabPatt
        End Sub

        <Fact>
        Public Sub Draft_TheFittingShirtsBackIsDraftedAndSetApartWhole()
            MensStart.OpenGarmentForm("frmSlopers")
            Dim frm = My.MyProject.Forms.frmSlopers
            ' Each array holds min x, min y, max x and max y; the joined, rounded values become
            ' the failure message.
            Assert.Equal("Fitting Shirt", udtStyleText.UStyle)
            ' the front (layer 100) with its side seam and hem, the back (104) beside it with its own, each from neck to hem
            Dim f = LayerExtents(frm.CAD1, 100), b = LayerExtents(frm.CAD1, 104)
            Dim sAt As String = String.Join(" ", f.Concat(b).Select(Function(d) Math.Round(d, 2)))
            ' For a layer with no lines the extents stay at MaxValue and MinValue, so this check
            ' also fails when a piece was never drafted.
            Assert.True(f(1) < f(3) AndAlso b(1) < b(3), sAt)
            ' The pieces must stand more than an inch apart on one side or the other, so neither
            ' overlaps the other.
            Assert.True(b(2) + 1 < f(0) OrElse f(2) + 1 < b(0), sAt)
            ' Both pieces must run neck to hem within an inch of the same height.
            Assert.True(Math.Abs((f(3) - f(1)) - (b(3) - b(1))) < 1, sAt)
        End Sub

        ''' <summary>Ends of a layer's lines and arcs (an inch long or more: notches and arrowheads left out) that meet no other.</summary>
        Private Shared Function FreeEnds(cad As CADEngine.NET.CADControl, lLayer As Long) As List(Of String)
            ' Every end is recorded as an "x,y" string rounded to one decimal, so ends that meet
            ' produce the same text.
            Dim ends As New List(Of String)
            Dim lHandle As Long
            ' FirstValid returns False on an empty drawing, so the loop is skipped and an empty
            ' list comes back.
            Dim bOK As Boolean = cad.FirstValid(lHandle)
            While bOK
                Dim k As Integer = CInt(cad.GetKind(lHandle))
                Dim x0, y0, x1, y1 As Double
                ' Only kinds 1 and 8 are taken: for kind 1 the far end is point 1, for kind 8 it
                ' is point 2. The one-inch test measures straight between the two ends, and an
                ' entity whose points cannot be read is skipped.
                If cad.GetLayer(lHandle) = lLayer AndAlso (k = 1 OrElse k = 8) AndAlso cad.GetPoint(lHandle, 0, x0, y0) AndAlso
                   cad.GetPoint(lHandle, If(k = 1, 1, 2), x1, y1) AndAlso Math.Sqrt((x1 - x0) ^ 2 + (y1 - y0) ^ 2) >= 1 Then
                    ends.Add(Math.Round(x0, 1) & "," & Math.Round(y0, 1))
                    ends.Add(Math.Round(x1, 1) & "," & Math.Round(y1, 1))
                End If
                bOK = cad.NextValid(lHandle)
            End While
            ' Only ends that occur exactly once are kept; in a closed triangle each corner appears
            ' twice, so the result is empty.
            Return ends.GroupBy(Function(s) s).Where(Function(g) g.Count() = 1).Select(Function(g) g.Key).ToList()
        End Function

        <Fact>
        Public Sub Draft_DolmanAndKimonoShirtsCloseTheirOutlines()
            MensStart.OpenGarmentForm("frmShirts")
            Dim frm = My.MyProject.Forms.frmShirts
            Try
                ' Both styles go through the same checks, and the Finally block puts Classic back
                ' whichever one failed.
                For Each sStyle In {"Dolman", "Kimono"}
                    frm.lstMainStyles.SelectedIndex = frm.lstMainStyles.FindStringExact(sStyle)
                    MensStart.ClickOption(frm.lstMainStyles)
                    ' the outline alone: no seam allowance (the style's default is the chart's), picked as a user picks it
                    frm.cmbSeams.SelectedIndex = frm.cmbSeams.Properties.Items.IndexOf(0.0)
                    Application.DoEvents()
                    Assert.Equal(0.0, udtSetting.SeamAll)
                    ' the back (layer 104) is closed all round; the front (100) but for the centre front extension line
                    Assert.Equal(New List(Of String), FreeEnds(frm.CAD1, 104))
                    Dim f = FreeEnds(frm.CAD1, 100)
                    Assert.Equal(2, f.Count)
                    ' Comparing the x parts of the two remaining ends requires the front's only
                    ' open ends to share one x.
                    Assert.Equal(f(0).Split(","c)(0), f(1).Split(","c)(0))
                Next
            Finally
                frm.lstMainStyles.SelectedIndex = frm.lstMainStyles.FindStringExact("Classic")
                MensStart.ClickOption(frm.lstMainStyles)
            End Try
        End Sub

        ''' <summary>
        ''' The Dress Shirt's yoke (layer 132) takes the front yoke strip onto the back shoulder: none of its lines
        ''' reaches further than its width across the armhole, which a strip turned half round past the shoulder does.
        ''' </summary>
        <Fact>
        Public Sub Draft_TheDressShirtsFrontYokeStripLiesOnTheBackShoulder()
            MensStart.OpenGarmentForm("frmShirts")
            Dim frm = My.MyProject.Forms.frmShirts
            Try
                frm.lstMainStyles.SelectedIndex = frm.lstMainStyles.FindStringExact("Dress Shirt")
                MensStart.ClickOption(frm.lstMainStyles)
                Assert.Equal("Dress Shirt", udtStyleText.UStyle)
                ' The lengths of layer 132's lines in the colour colYBack are collected in handle
                ' order.
                Dim lstLengths As New List(Of Double)
                Dim lHandle As Long
                Dim bOK As Boolean = frm.CAD1.FirstValid(lHandle)
                While bOK
                    Dim r, g, b As Long
                    frm.CAD1.GetColorRGB(lHandle, r, g, b)
                    ' Colours are compared through ToArgb because a Color built by FromArgb does
                    ' not equal a named Color even when its channels match.
                    If frm.CAD1.GetLayer(lHandle) = 132 AndAlso frm.CAD1.GetKind(lHandle) = 1 AndAlso Color.FromArgb(CInt(r), CInt(g), CInt(b)).ToArgb() = colYBack.ToArgb() Then
                        Dim x0, y0, x1, y1 As Double
                        frm.CAD1.GetPoint(lHandle, 0, x0, y0)
                        frm.CAD1.GetPoint(lHandle, 1, x1, y1)
                        lstLengths.Add(Math.Sqrt((x1 - x0) ^ 2 + (y1 - y0) ^ 2))
                    End If
                    bOK = frm.CAD1.NextValid(lHandle)
                End While
                ' The first is the yoke's line across the armhole from centre back (DressShirtYoke)
                Assert.True(lstLengths.Count > 3)
                ' No line may be longer than the first by more than 0.001, and the lengths are
                ' listed if this fails.
                Assert.True(lstLengths.Max() <= lstLengths(0) + 0.001, String.Join(", ", lstLengths))
            Finally
                frm.lstMainStyles.SelectedIndex = frm.lstMainStyles.FindStringExact("Classic")
                MensStart.ClickOption(frm.lstMainStyles)
            End Try
        End Sub

        ''' <summary>Lower-left and upper-right corners of the lines a layer holds.</summary>
        Friend Shared Function LayerExtents(cad As CADEngine.NET.CADControl, lLayer As Long) As Double()
            ' The corners start inverted so the first line sets all four. A layer with no lines
            ' comes back still holding MaxValue and MinValue, and only kind-1 entities count.
            Dim r As Double() = {Double.MaxValue, Double.MaxValue, Double.MinValue, Double.MinValue}
            Dim lHandle As Long
            Dim bOK As Boolean = cad.FirstValid(lHandle)
            While bOK
                Dim x0, y0, x1, y1 As Double
                If cad.GetLayer(lHandle) = lLayer AndAlso cad.GetKind(lHandle) = 1 AndAlso cad.GetEntityExtents(lHandle, x0, y0, x1, y1) Then
                    r(0) = Math.Min(r(0), x0) : r(1) = Math.Min(r(1), y0)
                    r(2) = Math.Max(r(2), x1) : r(3) = Math.Max(r(3), y1)
                End If
                bOK = cad.NextValid(lHandle)
            End While
            Return r
        End Function

        <Fact>
        Public Sub PieceTools_SeparateRotateScaleFlipAndMeasureADraftedPiece()
            ' gActiveCAD is pointed at the shirts form's control before the piece routines run,
            ' since those routines take a layer but no control.
            MensStart.OpenGarmentForm("frmShirts")
            Dim cad = My.MyProject.Forms.frmShirts.CAD1
            gActiveCAD = cad
            Dim lLine As Long
            ' This steps to the first kind-1 entity, and that entity's layer becomes the piece
            ' under test.
            cad.FirstValid(lLine)
            While cad.GetKind(lLine) <> 1 AndAlso cad.NextValid(lLine)
            End While
            Dim iLayer As Integer = CInt(cad.GetLayer(lLine))
            Dim e0 = LayerExtents(cad, iLayer)
            ' separate: the piece moves by the offset
            SeparatePieces(iLayer, New Point2d With {.X = 10, .Y = 5})
            Dim e1 = LayerExtents(cad, iLayer)
            Assert.Equal(e0(0) + 10, e1(0), 6)
            Assert.Equal(e0(3) + 5, e1(3), 6)
            ' rotate: a half turn about the origin
            RotatePieces(iLayer, New Point2d, 180)
            Dim e2 = LayerExtents(cad, iLayer)
            Assert.Equal(-e1(2), e2(0), 6)
            Assert.Equal(-e1(1), e2(3), 6)
            ' scale: twice the size from the origin
            ScaleSelectedPieces(iLayer, New Point2d, New Point2d With {.X = 2, .Y = 2})
            Dim e3 = LayerExtents(cad, iLayer)
            Assert.Equal(2 * e2(0), e3(0), 6)
            Assert.Equal(2 * e2(3), e3(3), 6)
            ' flip: mirrored left to right in its own place (about the middle of the whole piece)
            FlipSelected(iLayer)
            Dim e4 = LayerExtents(cad, iLayer)
            Assert.Equal(e3(2) - e3(0), e4(2) - e4(0), 6)
            Assert.Equal(e3(1), e4(1), 6)
            Assert.Equal(e3(3), e4(3), 6)
            Assert.InRange(e4(0), e3(0) - 1, e3(0) + 1)
            ' The first kind-1 entity is found again from the start of the drawing before
            ' measuring.
            Assert.True(cad.FirstValid(lLine))
            While cad.GetKind(lLine) <> 1 AndAlso cad.NextValid(lLine)
            End While
            ' measure: the selection's length on the status bar
            Dim dLength As Double
            ' The expected caption is built from the control's own length, times udtGlobal.dUnits,
            ' rounded with RoundNum and followed by the unit abbreviation.
            cad.EntityLength(lLine, dLength)
            cad.DeSelectAll()
            cad.SetSelected(lLine, True)
            GetSelectedLengths()
            Assert.Equal(RoundNum(dLength * udtGlobal.dUnits).ToString & " " & udtGlobal.sUnitsAbr, My.MyProject.Forms.frmMain.sbShowMeas.Caption)
            ' The selection is cleared so later tests do not start with a selected line.
            cad.DeSelectAll()
            UpdateStyle()
        End Sub

        <Fact>
        Public Sub SleeveSeam_ShortSleevesLoseTheCurvedSeamAndWristSleevesGetItBack()
            MensStart.OpenGarmentForm("frmShirts")
            Dim frm = My.MyProject.Forms.frmShirts
            frm.lstMainStyles.SelectedIndex = frm.lstMainStyles.FindStringExact("Classic")
            MensStart.ClickOption(frm.lstMainStyles)
            Try
                ' The sleeve tab is shown and messages are pumped before the sleeve options are
                ' clicked.
                frm.tabAll.SelectedTabPage = frm.tabSleeve
                Application.DoEvents()
                frm.lstSleeveStyles.SelectedIndex = frm.lstSleeveStyles.FindStringExact("Set In")
                MensStart.ClickOption(frm.lstSleeveStyles)
                ' The wrist length (4) is chosen first because it leaves underarm seam 3 enabled,
                ' so the cord seam can be picked.
                MensStart.ClickOption(frm.optSlvLength4)
                MensStart.ClickOption(frm.optUnderarmSeam3)
                Assert.Equal(SLEEVE_SEAM_CORD, udtStyle.SleeveSeam)
                ' A short sleeve disables seam 3 and moves the style to seam 1, "Tapered".
                ' Clicking the wrist length again only checks that the button comes back.
                MensStart.ClickOption(frm.optSlvLength1)
                Assert.False(frm.optUnderarmSeam3.Enabled)
                Assert.Equal(1, udtStyle.SleeveSeam)
                Assert.Equal("Tapered", udtStyleText.SleeveSeam)
                MensStart.ClickOption(frm.optSlvLength4)
                Assert.True(frm.optUnderarmSeam3.Enabled)
            Finally
                frm.tabAll.SelectedTabPage = frm.tabStyle
                Application.DoEvents()
            End Try
        End Sub

        <Fact>
        Public Sub PantLegCut_ShortsTakeAwayTheTaperedFlaredAndBootCutLegs()
            MensStart.OpenGarmentForm("frmPants")
            Dim frm = My.MyProject.Forms.frmPants
            Try
                ' Length 5 is chosen first so that leg cut 3 is available and sets
                ' PANT_LEG_CLASSIC_JEANS.
                MensStart.ClickOption(frm.optPantLength5)
                MensStart.ClickOption(frm.optLegCut3)
                Assert.Equal(PANT_LEG_CLASSIC_JEANS, udtStyle.PantLegStyle)
                ' Length 1 leaves only cuts 1 and 4 enabled, and the style must no longer hold
                ' either constant checked below.
                MensStart.ClickOption(frm.optPantLength1)
                Assert.True(frm.optLegCut1.Enabled)
                Assert.True(frm.optLegCut4.Enabled)
                Assert.False(frm.optLegCut2.Enabled)
                Assert.False(frm.optLegCut3.Enabled)
                Assert.False(frm.optLegCut5.Enabled)
                ' the flared leg is dropped (the short draft then tapers the slim leg, as modPantLengths does)
                Assert.NotEqual(PANT_LEG_CLASSIC_JEANS, udtStyle.PantLegStyle)
                Assert.NotEqual(PANT_LEG_HIPHUGGERS, udtStyle.PantLegStyle)
            Finally
                ' Length 5 is clicked again so later pants tests start from it.
                MensStart.ClickOption(frm.optPantLength5)
            End Try
        End Sub

        <Fact>
        Public Sub WaistFit_AnUnfittedWaistTakesAwayTheWaistAndHipEase()
            MensStart.OpenGarmentForm("frmShirts")
            Dim frm = My.MyProject.Forms.frmShirts
            Try
                ' Waist fit 3 disables both ease combos; the asserts after the Finally block show
                ' fit 1 enables them again.
                MensStart.ClickOption(frm.optWaistFit3)
                Assert.Equal(3, udtStyle.WaistFit)
                Assert.False(frm.cmbWaistEase.Enabled)
                Assert.False(frm.cmbHipEase.Enabled)
            Finally
                MensStart.ClickOption(frm.optWaistFit1)
            End Try
            Assert.Equal(1, udtStyle.WaistFit)
            Assert.True(frm.cmbWaistEase.Enabled)
            Assert.True(frm.cmbHipEase.Enabled)
        End Sub

        <Fact>
        Public Sub WaistFit_AFittedPantsWaistTakesAwayNoClosureAndGivesTheFrontZipper()
            MensStart.OpenGarmentForm("frmPants")
            Dim frm = My.MyProject.Forms.frmPants
            ' The starting fit and closure are kept so that the Finally block can click the same
            ' buttons back.
            Dim iFit As Integer = udtStyle.WaistFit
            Dim iClosure As Integer = udtStyle.LClosure
            Try
                ' Fit 3 is chosen first because closure 0 is only picked here while that fit is
                ' set.
                MensStart.ClickOption(frm.optWaistFit3)
                MensStart.ClickOption(frm.optClosure0)
                Assert.Equal(0, udtStyle.LClosure)
                ' Fit 1 disables closure 0, and the style moves to closure 3, "Front Zipper", with
                ' that button checked.
                MensStart.ClickOption(frm.optWaistFit1)
                Assert.False(frm.optClosure0.Enabled)
                ' the closure moves to a button the fitted waist leaves enabled, and that one is checked
                Assert.Equal(3, udtStyle.LClosure)
                Assert.Equal("Front Zipper", udtStyleText.LClosure)
                Assert.True(frm.optClosure3.Enabled AndAlso frm.optClosure3.Checked)
            Finally
                ' Buttons are found by names built from the saved numbers. The waist fit comes
                ' first, so a closure the fitted waist disables is enabled again before it is
                ' clicked. A number with no matching button clicks nothing.
                For Each sName In {"optWaistFit" & iFit, "optClosure" & iClosure}
                    For Each c In frm.Controls.Find(sName, True)
                        MensStart.ClickOption(c)
                    Next
                Next
            End Try
        End Sub

        <Fact>
        Public Sub TorsoDarts_NoFrontDartsTakeAwayTheDartPositionAndLengths()
            MensStart.OpenGarmentForm("frmShirts")
            Dim frm = My.MyProject.Forms.frmShirts
            Dim iDarts As Integer = udtStyle.NumFTorsoDarts
            Try
                ' No front darts disables the dart position and upper dart length; two darts
                ' enable the position again.
                MensStart.ClickOption(frm.optFTorsoDarts0)
                Assert.Equal(0, udtStyle.NumFTorsoDarts)
                Assert.False(frm.cmbFTorsoDartPosition.Enabled)
                Assert.False(frm.cmbFUDartLength.Enabled)
                MensStart.ClickOption(frm.optFTorsoDarts2)
                Assert.Equal(2, udtStyle.NumFTorsoDarts)
                Assert.True(frm.cmbFTorsoDartPosition.Enabled)
            Finally
                ' A saved count of 1 or 2 restores that button, and any other count restores
                ' button 0.
                MensStart.ClickOption(If(iDarts = 1, frm.optFTorsoDarts1, If(iDarts = 2, frm.optFTorsoDarts2, frm.optFTorsoDarts0)))
            End Try
        End Sub

        <Fact>
        Public Sub HemSweep_AFlaredHemOpensTheFlareWithThreeInchesWhenNoneIsSet()
            MensStart.OpenGarmentForm("frmJackets")
            Dim frm = My.MyProject.Forms.frmJackets
            Try
                ' The flare is cleared first, so the 3.0 read afterwards must come from the flared
                ' sweep filling in an empty flare.
                udtSetting.HemFlare = 0
                MensStart.ClickOption(frm.optHemSweep2)
                Assert.Equal(2, udtStyle.HemlineSweep)
                Assert.True(frm.cmbFlare.Enabled)
                Assert.Equal(3.0, udtSetting.HemFlare)
            Finally
                ' Sweep 1 is clicked even on failure, and the flare combo must then be disabled;
                ' HemFlare itself is not put back.
                MensStart.ClickOption(frm.optHemSweep1)
            End Try
            Assert.Equal(1, udtStyle.HemlineSweep)
            Assert.False(frm.cmbFlare.Enabled)
        End Sub

        <Fact>
        Public Sub Yokes_AFrontYokeOpensTheYokeStylesAndWithoutItTheSeamGoesBackToTheArmscye()
            MensStart.OpenGarmentForm("frmShirts")
            Dim frm = My.MyProject.Forms.frmShirts
            frm.lstMainStyles.SelectedIndex = frm.lstMainStyles.FindStringExact("Classic")
            MensStart.ClickOption(frm.lstMainStyles)
            Try
                ' The checkbox is set directly and messages are pumped, so udtStyle.FYoke shows
                ' whether the form carried the change into the style.
                frm.chkFYoke.Checked = True
                Application.DoEvents()
                Assert.True(udtStyle.FYoke)
                Assert.True(frm.optYokeStyle1.Enabled)
                Assert.True(frm.optYokeSeam5.Enabled)
                MensStart.ClickOption(frm.optYokeSeam1)
                Assert.Equal(1, udtStyle.YokeSeam)
            Finally
                ' Unchecking the front yoke must move the seam back to 3, "Armscye", even though
                ' seam 1 was picked while the yoke was on.
                frm.chkFYoke.Checked = False
                Application.DoEvents()
            End Try
            Assert.False(udtStyle.FYoke)
            Assert.Equal(3, udtStyle.YokeSeam)
            Assert.Equal("Armscye", udtStyleText.YokeSeam)
        End Sub

        <Fact>
        Public Sub Pleats_ACentreBackBoxPleatOpensThePleatWidthAndShutsTheKickPleat()
            MensStart.OpenGarmentForm("frmJackets")
            Dim frm = My.MyProject.Forms.frmJackets
            frm.lstMainStyles.SelectedIndex = frm.lstMainStyles.FindStringExact("Classic")
            MensStart.ClickOption(frm.lstMainStyles)
            Try
                ' The box pleat enables the pleat width and disables the kick pleat; after it is
                ' cleared only the style flag is checked.
                frm.chkCbBoxPleat.Checked = True
                Application.DoEvents()
                Assert.True(udtStyle.CbBoxPleat)
                Assert.True(frm.cmbPleatWidth.Enabled)
                Assert.False(frm.chkBKickPleat.Enabled)
            Finally
                frm.chkCbBoxPleat.Checked = False
                Application.DoEvents()
            End Try
            Assert.False(udtStyle.CbBoxPleat)
        End Sub

        <Fact>
        Public Sub Pleats_APeplumJacketHasNoKickPleat()
            MensStart.OpenGarmentForm("frmJackets")
            Dim frm = My.MyProject.Forms.frmJackets
            Try
                ' Peplum is picked by its exact text, and the kick pleat must be disabled for it.
                frm.lstMainStyles.SelectedIndex = frm.lstMainStyles.FindStringExact("Peplum")
                MensStart.ClickOption(frm.lstMainStyles)
                Assert.Equal("Peplum", udtStyleText.UStyle)
                Assert.False(frm.chkBKickPleat.Enabled)
            Finally
                frm.lstMainStyles.SelectedIndex = frm.lstMainStyles.FindStringExact("Classic")
                MensStart.ClickOption(frm.lstMainStyles)
            End Try
        End Sub

        <Fact>
        Public Sub Sleeve_ADetachableSleeveIsKeptInTheStyle()
            MensStart.OpenGarmentForm("frmJackets")
            Dim frm = My.MyProject.Forms.frmJackets
            frm.lstMainStyles.SelectedIndex = frm.lstMainStyles.FindStringExact("Classic")
            MensStart.ClickOption(frm.lstMainStyles)
            Try
                ' The detachable and collar band boxes are changed with the sleeve tab shown, and
                ' each change is followed by DoEvents before the style is read.
                frm.tabAll.SelectedTabPage = frm.tabSleeve
                Application.DoEvents()
                frm.chkDetachable.Checked = True
                Application.DoEvents()
                Assert.True(udtStyle.SleeveDetachable)
                frm.chkCollarBand.Checked = True
                Application.DoEvents()
                Assert.Equal(frm.chkCollarBand.Checked, udtStyle.CollarBand)
            Finally
                ' Both boxes are cleared and the style tab shown again, and the style must then no
                ' longer hold a detachable sleeve.
                frm.chkDetachable.Checked = False
                frm.chkCollarBand.Checked = False
                frm.tabAll.SelectedTabPage = frm.tabStyle
                Application.DoEvents()
            End Try
            Assert.False(udtStyle.SleeveDetachable)
        End Sub

        <Fact>
        Public Sub Collar_TheCollarLineAndTheShawlNotchAreKeptInTheStyle()
            MensStart.OpenGarmentForm("frmShirts")
            Dim frm = My.MyProject.Forms.frmShirts
            Try
                MensStart.ClickOption(frm.optCollarLine2)
                Assert.Equal(2, udtStyle.CollarStyleLine)
                Assert.Equal("Curved", udtStyleText.CollarStyleLine)
                MensStart.ClickOption(frm.optShawlNotchType3)
                Assert.Equal(3, udtStyle.NotchShape)
                Assert.Equal("Round", udtStyleText.NotchShape)
                ' every shawl notch shape opens the notch sizes
                Assert.True(frm.cmbNotchWidth.Enabled)
                Assert.True(frm.cmbNotchDepth.Enabled)
            Finally
                MensStart.ClickOption(frm.optShawlNotchType1)
                MensStart.ClickOption(frm.optCollarLine1)
            End Try
            Assert.Equal(1, udtStyle.CollarStyleLine)
        End Sub

        ''' <summary>
        ''' The turn, in radians, of the band's back neck line (from the neck point, gdBNeckLength long) off the line
        ''' from the centre front neck at the extension through the neck point.
        ''' </summary>
        Private Shared Function BandBackNeckTurn(cad As CADEngine.NET.CADControl) As Double
            ' Only the front extension from GetExtensions is used; it places the centre front neck
            ' at (dFExt, Cf - FNeckDepth), and the reference direction runs from there to
            ' gdpFNeckPt.
            Dim dFExt, dBExt As Double
            GetExtensions(dFExt, dBExt)
            Dim dx0 As Double = gdpFNeckPt.X - dFExt, dy0 As Double = gdpFNeckPt.Y - (udtMeas.Cf - udtSetting.FNeckDepth)
            Dim lHandle As Long
            Dim bOK As Boolean = cad.FirstValid(lHandle)
            While bOK
                Dim x0, y0, x1, y1 As Double
                If cad.GetKind(lHandle) = 1 AndAlso cad.GetPoint(lHandle, 0, x0, y0) AndAlso cad.GetPoint(lHandle, 1, x1, y1) Then
                    ' A piece's outline may hold the line either way round.
                    If Math.Abs(x1 - gdpFNeckPt.X) < 0.0001 AndAlso Math.Abs(y1 - gdpFNeckPt.Y) < 0.0001 Then
                        x1 = x0 : y1 = y0
                    ElseIf Math.Abs(x0 - gdpFNeckPt.X) >= 0.0001 OrElse Math.Abs(y0 - gdpFNeckPt.Y) >= 0.0001 Then
                        x1 = Double.NaN
                    End If
                    x1 -= gdpFNeckPt.X : y1 -= gdpFNeckPt.Y
                    ' A line from the neck point gdBNeckLength long is taken as the back neck
                    ' line. Atan2 of the cross and dot products gives its signed turn off the
                    ' reference: a reference of (1, 0) and a line of (0, 2) give π/2, and a line
                    ' straight on gives 0.
                    If Math.Abs(Math.Sqrt(x1 ^ 2 + y1 ^ 2) - gdBNeckLength) < 0.0001 Then Return Math.Atan2(dx0 * y1 - dy0 * x1, dx0 * x1 + dy0 * y1)
                End If
                bOK = cad.NextValid(lHandle)
            End While
            ' NaN comes back when no such line is found, and NaN never equals the 0.0 the test
            ' expects.
            Return Double.NaN
        End Function

        ''' <summary>
        ''' The jacket's band neckline and its facing have no roll: after a Shelley neckline (whose roll is -0.5) their
        ''' back neck line still runs straight on from the centre front neck through the neck point.
        ''' </summary>
        <Fact>
        Public Sub Collar_TheBandNecklineTakesNoRollLeftByAShelleyNeckline()
            MensStart.OpenGarmentForm("frmJackets")
            Dim cad = My.MyProject.Forms.frmJackets.CAD1
            gActiveCAD = cad
            Try
                ' The Shelley neckline is drawn and then cleared so that only what it leaves
                ' behind, not its lines, can affect the band neckline drawn next.
                cad.ClearDrawing()
                modShawlCollars.ShelleyNeckline(100, colUFront)
                cad.ClearDrawing()
                modShawlCollars.BandNeckline(udtSetting.FinLength)
                ' The band's back neck line must run straight on to four decimals; the facings are
                ' then checked the same way after a Shelley facing.
                Assert.Equal(0.0, BandBackNeckTurn(cad), 4)
                modShawlCollars.ShelleyNecklineFacing()
                cad.ClearDrawing()
                modShawlCollars.BandNeckFacing()
                Assert.Equal(0.0, BandBackNeckTurn(cad), 4)
            Finally
                ' The drawing is cleared even on failure so the jackets form holds none of these
                ' test lines afterwards.
                cad.ClearDrawing()
            End Try
        End Sub

    End Class

End Namespace
