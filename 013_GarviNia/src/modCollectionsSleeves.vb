''' <summary>
''' Draws the pattern pieces for each sleeve treatment on the CAD drawing. DrawSleeveTreatment picks
''' one routine from the name in udtStyleText.SleeveTreatment, and that routine splits the plain
''' sleeve between the underarm and wrist points into an upper part plus lower pieces, insets, bands
''' or flounces, each on its own layer and color. Most routines first call GetWristPts and store the
''' finished wrist width in gdFinWrist. They then draw lines and arcs, a grainline and a label (set
''' gsPieceName, then call DrawText), add seams only when udtSetting.SeamAll is positive, and end
''' with SeparatePieces for each extra layer. Every routine works through the same module-level
''' points and lengths, so values left by one routine are read by the next;
''' DrawSleeveTreatmentGrainlines reads P0 and BWristPt this way.
''' </summary>
Module modCollectionsSleeves
    ''' <summary>
    ''' Scratch points for grainline ends, arc middles, label positions and separation offsets;
    ''' every routine overwrites them at each use, so they carry nothing from one step to the next.
    ''' </summary>
    Dim dpP0 As Point2d
    Dim dpP1 As Point2d
    ''' <summary>
    ''' Back and front wrist points, filled by GetWristPts at the start of most treatments;
    ''' DrawSleeveTreatmentGrainlines later reads BWristPt.Y, and SleeveLowPuffTreatment shifts
    ''' FWristPt.X in place.
    ''' </summary>
    Dim FWristPt As Point2d
    Dim BWristPt As Point2d
    Dim dHalfWrist As Double
    ''' <summary>
    ''' Extra width added to a widened piece for pleats, gathers or a ruffle; each routine that uses
    ''' it assigns it first.
    ''' </summary>
    Dim GAmount As Double
    ''' <summary>
    ''' Reused with a different meaning in each routine: an underarm seam length, a piece width, the
    ''' sleeve length left below a band, or a flounce or ruffle depth.
    ''' </summary>
    Dim LegLength As Double
    ''' <summary>
    ''' Working corner points; SleeveSteppedTreatment leaves P0 at the top step, and the Stepped
    ''' grainline reads it afterwards.
    ''' </summary>
    Dim P0 As Point2d, P1 As Point2d, P2 As Point2d, P3 As Point2d, P4 As Point2d, P5 As Point2d, P6 As Point2d
    ''' <summary>
    ''' Back and front points where a cut crosses the sleeve; in the chevron the numbered pairs mark
    ''' successive cuts up the underarm seams.
    ''' </summary>
    Dim P0Front As Point2d, P0Back As Point2d
    Dim P1Front As Point2d, P1Back As Point2d
    Dim P2Front As Point2d, P2Back As Point2d
    Dim P3Front As Point2d, P3Back As Point2d

    ''' <summary>
    ''' Top, bottom and centre points of the insets, plus the V apexes of the chevron bands.
    ''' </summary>
    Dim P0T As Point2d, P0B As Point2d, P1B As Point2d, P0Center As Point2d, P1Center As Point2d
    Dim P2Center As Point2d, P3Center As Point2d, P4Center As Point2d, P5Center As Point2d
    ''' <summary>
    ''' Dart length less 1, set by both inset routines before they size their flounce or ruffle from
    ''' it.
    ''' </summary>
    Dim dDartLength As Double
    ''' <summary>
    ''' Each case hands the work to one routine. A treatment that does not draw its own grainline is
    ''' followed by DrawSleeveTreatmentGrainlines, which reads the wrist points that routine has
    ''' just set, so the order of the two calls matters.
    ''' </summary>
    Friend Sub DrawSleeveTreatment(ByVal SlvLength As Double, ByVal FUArmPt As Point2d, ByVal BUArmPt As Point2d, ByVal XOffset As Double)

        Select Case udtStyleText.SleeveTreatment
            Case "Angel"
                DrawFlaredSleeveSeam()
                DrawSleeveTreatmentGrainlines(SlvLength)
            ' Several names share one routine, and that routine branches on the same name again to
            ' choose its piece.
            Case "Back Flounce Inset", "Back Ruffle Inset", "Back Wing Inset"
                SleeveBackSeamInsetTreatment()
            Case "Dart Seam Flounce", "Dart Seam Ruffle"
                SleeveDartSeamInsetTreatment()
            ' Both band names go to the same routine; it chooses between a ruffle and a flounce
            ' for the final piece.
            Case "Band with Flounce"
                SleeveBandFlounceTreatment(SlvLength, FUArmPt, BUArmPt)
            Case "Band with Ruffle"
                SleeveBandFlounceTreatment(SlvLength, FUArmPt, BUArmPt)
            Case "Chevron"
                SleeveChevronTreatment(SlvLength, FUArmPt, BUArmPt)
            Case "Diamond Inset"
                SleeveDiamondInsetTreatment(SlvLength, FUArmPt, BUArmPt)
            Case "Flared Slit"
                SleeveFlaredSlitTreatment(SlvLength, FUArmPt, BUArmPt)
            Case "Inset Pleats", "Inset Gathers"
                SleeveInsetPleatsTreatment(SlvLength, FUArmPt, BUArmPt)
            Case "Low Puff"
                SleeveLowPuffTreatment(SlvLength, FUArmPt, BUArmPt)
            Case "Pointed", "Rounded"
                SleevePointedTreatment(SlvLength, FUArmPt, BUArmPt)
            Case "Stepped"
                SleeveSteppedTreatment(FUArmPt, BUArmPt)
                ' SleeveSteppedTreatment ends with layer 121 active, so this switches back to
                ' layer 119 and its color before the grainline is drawn.
                gActiveCAD.SetLayer(-1, 119)
                gActiveCAD.SetColor(-1, colSleeve)
                DrawSleeveTreatmentGrainlines(SlvLength)
            Case "Teardrop Inset"
                SleeveTeardropInsetTreatment(SlvLength, FUArmPt, BUArmPt)
            Case "Tie Opening"
                SleeveTieOpeningTreatment(FUArmPt, BUArmPt)
                DrawSleeveTreatmentGrainlines(SlvLength)
            ' Any other name, including an empty one, gets the plain underarm seam drawn with
            ' XOffset and the default grainline; XOffset is used in this case only.
            Case Else
                DrawSleeveUnderarmSeam(SlvLength, XOffset)
                DrawSleeveTreatmentGrainlines(SlvLength)
        End Select

    End Sub

    ''' <summary>
    ''' Draws both underarm seams from the module wrist points, so GetWristPts must already have
    ''' filled them.
    ''' </summary>
    Private Sub DrawSleeveTreatmentUnderarmSeams(ByVal FUArmPt As Point2d, ByVal BUArmPt As Point2d)

        Select Case udtStyle.SleeveSeam
            ' Seam style 3 bends each seam into an arc from the underarm point to the wrist point,
            ' through a point 0.25 above the wrist; every other style draws straight lines.
            Case 3 'Curved Centerline
                dpP1.X = BWristPt.X : dpP1.Y = BWristPt.Y + 0.25
                AddArcBP(BUArmPt, dpP1, BWristPt)
                dpP1.X = FWristPt.X : dpP1.Y = FWristPt.Y + 0.25
                AddArcBP(FUArmPt, dpP1, FWristPt)
            Case Else
                AddLineBP(BUArmPt, BWristPt)
                AddLineBP(FUArmPt, FWristPt)
        End Select

    End Sub
    ''' <summary>
    ''' Each grainline is a vertical line that starts near the sleeve top (SlvLength less 2 or 4)
    ''' and runs toward the wrist.
    ''' </summary>
    Friend Sub DrawSleeveTreatmentGrainlines(ByVal SlvLength As Double)

        Select Case udtStyleText.SleeveTreatment
            Case "Stepped"
                ' Ends 1 above P0.Y, and SleeveSteppedTreatment leaves P0 at P0Center.Y plus three
                ' times its Ease, so this case only works after that routine has run.
                dpP0.X = 0 : dpP0.Y = SlvLength - 2
                dpP1.X = dpP0.X : dpP1.Y = P0.Y + 1
                DrawGrainline(dpP0, dpP1)
            Case "Tie Opening"
                ' Placed at X 1 rather than 0, and ends 2 above the back wrist set by
                ' SleeveTieOpeningTreatment.
                dpP0.X = 1 : dpP0.Y = SlvLength - 3
                dpP1.X = dpP0.X : dpP1.Y = BWristPt.Y + 2
                DrawGrainline(dpP0, dpP1)
            Case Else
                ' For a detachable sleeve the line stops SleeveShortLen plus 2 below the top; for
                ' example, SlvLength 24 and SleeveShortLen 6 give a line from Y 22 down to Y 16.
                If udtStyle.SleeveDetachable = True Then
                    dpP0.X = 0 : dpP0.Y = SlvLength - 2
                    dpP1.X = dpP0.X : dpP1.Y = SlvLength - (udtDefault.SleeveShortLen + 2)
                    DrawGrainline(dpP0, dpP1)
                Else
                    Select Case udtStyle.SleeveStyle
                        Case 38, 42
                            dpP0.X = 0 : dpP0.Y = SlvLength - 4
                            dpP1.X = dpP0.X : dpP1.Y = BWristPt.Y + 2
                        Case Else
                            dpP0.X = 0 : dpP0.Y = SlvLength - 2
                            dpP1.X = dpP0.X : dpP1.Y = BWristPt.Y + 2
                    End Select
                    DrawGrainline(dpP0, dpP1)
                End If
        End Select

    End Sub

    ''' <summary>
    ''' Cuts a rectangular notch into the bottom of the upper sleeve, then draws a wider inset
    ''' rectangle on layer 121 to fill it, carrying either three pleats or gathers.
    ''' </summary>
    Friend Sub SleeveInsetPleatsTreatment(ByVal SlvLength As Double, ByVal FUArmPt As Point2d, ByVal BUArmPt As Point2d)
        Dim DrawLength As Double, Ease As Double

        ' Each side of the notch sits DrawLength in from its wrist point, which leaves a 1-unit
        ' strip of sleeve at each wrist corner.
        DrawLength = 1
        GetWristPts(0, BWristPt, FWristPt, dHalfWrist)
        DrawSleeveTreatmentUnderarmSeams(FUArmPt, BUArmPt)
        gdFinWrist = LINELENGTH(BWristPt, FWristPt)
        LegLength = LINELENGTH(FUArmPt, FWristPt)
        ' The notch height is one third of the front underarm seam; a seam of 18 gives an Ease of
        ' 6.
        Ease = LegLength / 3

        ' P0Back moves +X from the back wrist and P0Front moves −X from the front wrist. The edge
        ' then runs from each wrist to its point, up Ease on each side, and across the top.
        P0Front.X = FWristPt.X - DrawLength
        P0Front.Y = FWristPt.Y
        P0Back.X = BWristPt.X + DrawLength
        P0Back.Y = BWristPt.Y
        AddLineBP(BWristPt, P0Back) 'back wrist to back
        dpP0.X = P0Back.X : dpP0.Y = P0Back.Y + Ease
        AddLineBP(P0Back, dpP0) 'vertical line to back
        dpP1.X = P0Front.X : dpP1.Y = P0Front.Y + Ease
        AddLineBP(P0Front, dpP1) 'vertical line to front
        AddLineBP(dpP0, dpP1) 'line across the bottom
        AddLineBP(FWristPt, P0Front) 'front wrist to front
        ' The upper sleeve grainline stops 1 above the top of the notch.
        dpP0.X = 0 : dpP0.Y = SlvLength - 2
        dpP1.X = 0 : dpP1.Y = P0Front.Y + Ease + 1
        DrawGrainline(dpP0, dpP1)

        gActiveCAD.SetLayer(-1, 121)
        gActiveCAD.SetColor(-1, colLSleeve)

        ' LegLength now holds the notch width, the base for the gathers amount.
        LegLength = LINELENGTH(P0Front, P0Back)
        Select Case udtStyleText.SleeveTreatment
            Case "Inset Pleats"
                ' Pleats add three pleat widths; gathers add twice the width, so a notch 8 wide
                ' gives GAmount 16 and an inset 24 wide.
                GAmount = udtSetting.PleatWidth * 3
            Case "Inset Gathers"
                GAmount = LegLength * 2
        End Select
        ' Only the front edge moves, so the inset keeps its back edge at P0Back and grows toward
        ' +X, with the same height Ease as the notch.
        P0Front.X = P0Front.X + GAmount
        dpP0.X = P0Back.X : dpP0.Y = P0Back.Y + Ease
        AddLineBP(P0Back, dpP0) 'vertical line to back
        dpP1.X = P0Front.X : dpP1.Y = P0Front.Y + Ease
        AddLineBP(P0Front, dpP1) 'vertical line to front
        AddLineBP(dpP0, dpP1) 'line across the bottom
        AddLineBP(P0Back, P0Front)

        ' The centre of the widened rectangle anchors the middle pleat or the gathers grainline.
        LocateMid(P0Front, P0Back, P0Center)

        Select Case udtStyleText.SleeveTreatment
            Case "Inset Pleats"
                ' Each pleat gets two full-height marking lines at half a pleat width on either
                ' side of its centre, plus a centre line from DrawPleatCenter.
                P0T.X = P0Center.X + (udtSetting.PleatWidth / 2)
                P0T.Y = P0Front.Y + Ease
                P0B.X = P0T.X : P0B.Y = P0Front.Y
                DrawMarkings(P0T, P0B)
                P0T.X = P0Center.X - (udtSetting.PleatWidth / 2)
                P0B.X = P0T.X
                DrawMarkings(P0T, P0B)
                dpP0.X = P0Center.X : dpP0.Y = P0T.Y
                DrawPleatCenter(P0Center, dpP0)
                ' The other two pleats are centred halfway between the middle pleat and each edge
                ' of the inset.
                LocateMid(P0Center, P0Back, P1Center)
                P0T.X = P1Center.X + (udtSetting.PleatWidth / 2)
                P0T.Y = P0Front.Y + Ease
                P0B.X = P0T.X : P0B.Y = P0Front.Y
                DrawMarkings(P0T, P0B)
                P0T.X = P1Center.X - (udtSetting.PleatWidth / 2)
                P0B.X = P0T.X
                DrawMarkings(P0T, P0B)
                dpP0.X = P1Center.X : dpP0.Y = P0T.Y
                DrawPleatCenter(P1Center, dpP0)
                LocateMid(P0Center, P0Front, P2Center)
                P0T.X = P2Center.X + (udtSetting.PleatWidth / 2)
                P0T.Y = P0Front.Y + Ease
                P0B.X = P0T.X : P0B.Y = P0Front.Y
                DrawMarkings(P0T, P0B)
                P0T.X = P2Center.X - (udtSetting.PleatWidth / 2)
                P0B.X = P0T.X
                DrawMarkings(P0T, P0B)
                dpP0.X = P2Center.X : dpP0.Y = P0T.Y
                DrawPleatCenter(P2Center, dpP0)
            Case "Inset Gathers"
                ' For gathers the grainline runs through the inset centre, from 1 below its top
                ' edge to 1 above the back wrist.
                dpP0.X = P0Center.X : dpP0.Y = P0Front.Y + Ease - 1
                dpP1.X = dpP0.X : dpP1.Y = BWristPt.Y + 1
                DrawGrainline(dpP0, dpP1)
        End Select

        ' The label goes 2 in from the back wrist corner; the piece is then separated 8 beyond the
        ' front wrist along X.
        dpP0.X = P0Back.X + 2
        dpP0.Y = P0Back.Y + 2
        gsPieceName = udtStyleText.SleeveStyle & " Inset Section"
        DrawText(dpP0, 121)

        If udtSetting.SeamAll > 0 Then
            AddSeams(121, colLSleeve, True)
        End If
        dpP0.X = FWristPt.X + 8
        dpP0.Y = 0
        SeparatePieces(121, dpP0)

    End Sub
    ''' <summary>
    ''' Turns the cut near the wrist into a three-step staircase on each half, shared by the upper
    ''' sleeve (layer 119) and the lower sleeve (layer 121).
    ''' </summary>
    Private Sub SleeveSteppedTreatment(ByVal FUArmPt As Point2d, ByVal BUArmPt As Point2d)
        Dim Ease As Double

        GetWristPts(0, BWristPt, FWristPt, dHalfWrist)
        gdFinWrist = LINELENGTH(BWristPt, FWristPt)
        ' P0Front and P0Back come from Locate with a distance of 2 from the wrist points toward
        ' the underarm points.
        Locate(FWristPt, FUArmPt, 2, P0Front)
        Locate(BWristPt, BUArmPt, 2, P0Back)
        LegLength = LINELENGTH(P0Front, P0Back)
        ' Each step is one sixth of the width between the cut points; a width of 12 gives an Ease
        ' of 2.
        Ease = LegLength / 6
        LocateMid(P0Front, P0Back, P0Center)

        ' Traced with Ease 2 and a centre at (0,0), the back steps run: P0 (0,6), P1 (−1,6), P2
        ' (−1,4), P3 (−3,4), P4 (−3,2), P5 (−5,2), P6 (−5,0), then a line to P0Back at (−6,0).
        P0.X = P0Center.X : P0.Y = P0Center.Y + (Ease * 3)
        P1.X = P0Center.X - (Ease / 2) : P1.Y = P0.Y
        P2.X = P1.X : P2.Y = P1.Y - Ease
        P3.X = P2.X - Ease : P3.Y = P2.Y
        P4.X = P3.X : P4.Y = P3.Y - Ease
        P5.X = P4.X - Ease : P5.Y = P4.Y
        P6.X = P5.X : P6.Y = P5.Y - Ease

        ' The upper sleeve takes both staircases plus the underarm seams down to the cut points.
        gActiveCAD.SetLayer(-1, 119)
        gActiveCAD.SetColor(-1, colSleeve)
        AddLineBP(P0, P1) 'back
        AddLineBP(P1, P2)
        AddLineBP(P2, P3)
        AddLineBP(P3, P4)
        AddLineBP(P4, P5)
        AddLineBP(P5, P6)
        AddLineBP(P6, P0Back)
        AddLineBP(BUArmPt, P0Back)

        ' The front staircase mirrors the back one by flipping the sign of each X offset.
        P0.X = P0Center.X : P0.Y = P0Center.Y + (Ease * 3)
        P1.X = P0Center.X + (Ease / 2) : P1.Y = P0.Y
        P2.X = P1.X : P2.Y = P1.Y - Ease
        P3.X = P2.X + Ease : P3.Y = P2.Y
        P4.X = P3.X : P4.Y = P3.Y - Ease
        P5.X = P4.X + Ease : P5.Y = P4.Y
        P6.X = P5.X : P6.Y = P5.Y - Ease
        AddLineBP(P0, P1) 'front
        AddLineBP(P1, P2)
        AddLineBP(P2, P3)
        AddLineBP(P3, P4)
        AddLineBP(P4, P5)
        AddLineBP(P5, P6)
        AddLineBP(P6, P0Front)
        AddLineBP(FUArmPt, P0Front)

        ' The lower sleeve repeats the identical staircases so both pieces meet along the same
        ' edge, then closes the shape down to and across the wrist.
        gActiveCAD.SetLayer(-1, 121)        'Lining Lower Sleeve
        gActiveCAD.SetColor(-1, colLSleeve)
        P0.X = P0Center.X : P0.Y = P0Center.Y + (Ease * 3)
        P1.X = P0Center.X - (Ease / 2) : P1.Y = P0.Y
        P2.X = P1.X : P2.Y = P1.Y - Ease
        P3.X = P2.X - Ease : P3.Y = P2.Y
        P4.X = P3.X : P4.Y = P3.Y - Ease
        P5.X = P4.X - Ease : P5.Y = P4.Y
        P6.X = P5.X : P6.Y = P5.Y - Ease
        AddLineBP(P0, P1) 'back
        AddLineBP(P1, P2)
        AddLineBP(P2, P3)
        AddLineBP(P3, P4)
        AddLineBP(P4, P5)
        AddLineBP(P5, P6)
        AddLineBP(P6, P0Back)

        P0.X = P0Center.X : P0.Y = P0Center.Y + (Ease * 3)
        P1.X = P0Center.X + (Ease / 2) : P1.Y = P0.Y
        P2.X = P1.X : P2.Y = P1.Y - Ease
        P3.X = P2.X + Ease : P3.Y = P2.Y
        P4.X = P3.X : P4.Y = P3.Y - Ease
        P5.X = P4.X + Ease : P5.Y = P4.Y
        P6.X = P5.X : P6.Y = P5.Y - Ease
        AddLineBP(P0, P1) 'front
        AddLineBP(P1, P2)
        AddLineBP(P2, P3)
        AddLineBP(P3, P4)
        AddLineBP(P4, P5)
        AddLineBP(P5, P6)
        AddLineBP(P6, P0Front)
        AddLineBP(P0Back, BWristPt)
        AddLineBP(P0Front, FWristPt)
        AddLineBP(BWristPt, FWristPt)

        ' P0 still holds the top step here, so the lower sleeve grainline starts 1 below it.
        dpP0.X = P0Center.X : dpP0.Y = P0.Y - 1
        dpP1.X = dpP0.X : dpP1.Y = FWristPt.Y + 1
        DrawGrainline(dpP0, dpP1)

        dpP0.X = BWristPt.X + 2
        dpP0.Y = BWristPt.Y + 2
        gsPieceName = udtStyleText.SleeveStyle & " Lower Sleeve"
        DrawText(dpP0, 121)

        If udtSetting.SeamAll > 0 Then
            AddSeams(121, colLSleeve, True)
        End If
        dpP0.X = 0 : dpP0.Y = -5
        SeparatePieces(121, dpP0)


    End Sub
    ''' <summary>
    ''' Cuts the sleeve halfway down the underarm seams. Draws a wrist binding below the wrist, then
    ''' a lower sleeve on layer 121 that is three times the width of the cut.
    ''' </summary>
    Private Sub SleeveLowPuffTreatment(ByVal SlvLength As Double, ByVal FUArmPt As Point2d, ByVal BUArmPt As Point2d)
        Dim DrawLength As Double

        DrawLength = 2
        GetWristPts(0, BWristPt, FWristPt, dHalfWrist)
        gdFinWrist = LINELENGTH(BWristPt, FWristPt)
        ' P0Center is taken before P0Front.Y is levelled, so its Y is the average of the two
        ' midpoints.
        LocateMid(FWristPt, FUArmPt, P0Front)
        LocateMid(BWristPt, BUArmPt, P0Back)
        LocateMid(P0Front, P0Back, P0Center)
        ' Front and back cut points are levelled so the cut line across the sleeve is horizontal.
        P0Front.Y = P0Back.Y
        AddLineBP(BUArmPt, P0Back)
        AddLineBP(FUArmPt, P0Front)
        AddLineBP(P0Front, P0Back)
        dpP0.X = P0Center.X : dpP0.Y = SlvLength - 2
        dpP1.X = dpP0.X : dpP1.Y = P0Center.Y + 1
        DrawGrainline(dpP0, dpP1)

        LegLength = LINELENGTH(P0Front, P0Back)
        ' Twice the cut width is added, so a cut 10 wide gives a lower piece 30 wide.
        GAmount = LegLength * 2

        ' The binding is a rectangle the width of the wrist that reaches DrawLength (2) below the
        ' wrist line.
        gActiveCAD.SetLayer(-1, 124)                            'Binding
        gActiveCAD.SetColor(-1, colCuff)
        dpP0.X = BWristPt.X : dpP0.Y = BWristPt.Y - DrawLength
        dpP1.X = FWristPt.X : dpP1.Y = FWristPt.Y - DrawLength
        AddLineBP(BWristPt, FWristPt)
        AddLineBP(BWristPt, dpP0)
        AddLineBP(dpP0, dpP1)
        AddLineBP(FWristPt, dpP1)

        dpP0.X = P0Center.X - 0.5 : dpP0.Y = BWristPt.Y - 1
        dpP1.X = P0Center.X + 1 : dpP1.Y = dpP0.Y
        ' The binding grainline is drawn on the bias at −gd45Angle, just below the wrist.
        DrawBiasGrainline(dpP0, dpP1, -gd45Angle)

        gActiveCAD.SetLayer(-1, 121)                            'Lining Lower Sleeve
        gActiveCAD.SetColor(-1, colLSleeve)

        ' The lower piece's top corners are moved by Locate with a distance of 1 toward the
        ' underarm points, so its top edge does not come from the same points as the upper
        ' sleeve's cut line.
        Locate(P0Back, BUArmPt, 1, P0Back)
        Locate(P0Front, FUArmPt, 1, P0Front)
        ' Only the front side is widened, and FWristPt itself is changed, so after this routine
        ' the module's front wrist point no longer matches the sleeve.
        P0Front.X = P0Front.X + GAmount
        FWristPt.X = FWristPt.X + GAmount

        AddLineBP(P0Back, BWristPt)
        AddLineBP(P0Front, FWristPt)
        AddLineBP(P0Back, P0Front)
        AddLineBP(BWristPt, FWristPt)
        dpP0.X = P0Center.X : dpP0.Y = P0Center.Y - 1
        dpP1.X = dpP0.X : dpP1.Y = FWristPt.Y + 2
        DrawGrainline(dpP0, dpP1)

        dpP0.X = BWristPt.X + 2
        dpP0.Y = BWristPt.Y + 2
        gsPieceName = udtStyleText.SleeveStyle & " Lower Sleeve"
        DrawText(dpP0, 121)
        dpP0.X = BWristPt.X + 2
        dpP0.Y = BWristPt.Y - 0.25
        gsPieceName = udtStyleText.SleeveStyle & " Binding"
        DrawText(dpP0, 124)

        ' Seams are added per layer, then the lower sleeve and the binding are separated to
        ' different Y offsets.
        If udtSetting.SeamAll > 0 Then
            AddSeams(121, colLSleeve, True)
        End If
        If udtSetting.SeamAll > 0 Then
            AddSeams(124, colCuff, True)
        End If
        dpP0.X = 0 : dpP0.Y = -4
        SeparatePieces(121, dpP0)
        dpP0.X = 0 : dpP0.Y = -7
        SeparatePieces(124, dpP0)
    End Sub
    ''' <summary>
    ''' Splits the lower sleeve into five chevron-shaped bands stacked up from the wrist. Each band
    ''' is bounded above and below by a V whose apex sits above the midpoint of its cut.
    ''' </summary>
    Private Sub SleeveChevronTreatment(ByVal SlvLength As Double, ByVal FUArmPt As Point2d, ByVal BUArmPt As Point2d)

        Dim DrawLength As Double, dSectionLength As Double

        DrawLength = 2
        GetWristPts(0, BWristPt, FWristPt, dHalfWrist)
        gdFinWrist = LINELENGTH(BWristPt, FWristPt)
        LegLength = LINELENGTH(BUArmPt, BWristPt)
        ' Three 2-unit bands and three equal sections fill the back seam; a seam of 18 gives
        ' sections of 4.
        dSectionLength = (LegLength - (DrawLength * 3)) / 3

        ' P0 and P1 sit 2 above the wrists. P0Center is the wrist midpoint raised 2, and P1Center
        ' is 2 higher again.
        Locate(BWristPt, BUArmPt, DrawLength, P0)
        Locate(FWristPt, FUArmPt, DrawLength, P1)
        LocateMid(BWristPt, FWristPt, P0Center)
        P0Center.Y = P0Center.Y + DrawLength
        P1Center.X = P0Center.X : P1Center.Y = P0Center.Y + DrawLength
        ' With the numbers above, the back cuts sit 6, 8, 12 and 14 up the seam, leaving 4 to the
        ' underarm; the front seam is cut the same way.
        Locate(P0, BUArmPt, dSectionLength, P0Back)
        Locate(P0Back, BUArmPt, DrawLength, P1Back)
        Locate(P1, FUArmPt, dSectionLength, P0Front)
        Locate(P0Front, FUArmPt, DrawLength, P1Front)
        LocateMid(P0Back, P0Front, P2Center)
        P2Center.Y = P2Center.Y + DrawLength
        P3Center.X = P2Center.X : P3Center.Y = P2Center.Y + DrawLength
        Locate(P1Back, BUArmPt, dSectionLength, P2Back)
        Locate(P2Back, BUArmPt, DrawLength, P3Back)
        Locate(P1Front, FUArmPt, dSectionLength, P2Front)
        Locate(P2Front, FUArmPt, DrawLength, P3Front)
        LocateMid(P2Back, P2Front, P4Center)
        P4Center.Y = P4Center.Y + DrawLength
        P5Center.X = P4Center.X : P5Center.Y = P4Center.Y + DrawLength
        ' The remaining sleeve ends at the third cut pair, with its bottom edge forming a V
        ' through P5Center.
        AddLineBP(BUArmPt, P3Back)
        AddLineBP(FUArmPt, P3Front)
        AddLineBP(P3Back, P5Center)
        AddLineBP(P5Center, P3Front)

        ' The upper sleeve grainline runs down through the apex column to P5Center.
        dpP0.X = P5Center.X
        dpP0.Y = SlvLength - 2
        dpP1.X = dpP0.X
        dpP1.Y = P5Center.Y
        DrawGrainline(dpP0, dpP1)

        ' Section 1 lies between the V through P4Center and the V through P5Center.
        gActiveCAD.SetLayer(-1, 120)                            'Upper Sleeve
        gActiveCAD.SetColor(-1, colUSleeve)
        AddLineBP(P2Back, P3Back)
        AddLineBP(P2Front, P3Front)
        AddLineBP(P2Back, P4Center)
        AddLineBP(P4Center, P2Front)
        AddLineBP(P3Back, P5Center)
        AddLineBP(P5Center, P3Front)
        dpP0.X = P5Center.X
        dpP0.Y = P4Center.Y
        dpP1.X = dpP0.X
        dpP1.Y = P5Center.Y
        DrawGrainline(dpP0, dpP1)
        dpP0.X = P2Back.X + 1
        dpP0.Y = P3Back.Y
        gsPieceName = udtStyleText.SleeveStyle & " Section 1"
        DrawText(dpP0, 120)

        ' Section 2 lies between the V through P3Center and the V through P4Center, so it shares
        ' its top V with Section 1.
        gActiveCAD.SetLayer(-1, 121)                            'Lining Lower Sleeve
        gActiveCAD.SetColor(-1, colLSleeve)
        AddLineBP(P2Back, P1Back)
        AddLineBP(P2Front, P1Front)
        AddLineBP(P2Back, P4Center)
        AddLineBP(P4Center, P2Front)
        AddLineBP(P1Back, P3Center)
        AddLineBP(P3Center, P1Front)
        dpP0.X = P5Center.X
        dpP0.Y = P3Center.Y
        dpP1.X = dpP0.X
        dpP1.Y = P4Center.Y
        DrawGrainline(dpP0, dpP1)
        dpP0.X = P2Back.X + 1
        dpP0.Y = P2Back.Y - 1
        gsPieceName = udtStyleText.SleeveStyle & " Section 2"
        DrawText(dpP0, 121)

        ' Section 3 lies between the V through P2Center and the V through P3Center.
        gActiveCAD.SetLayer(-1, 126)
        gActiveCAD.SetColor(-1, colSleeveShort)
        AddLineBP(P1Back, P0Back)
        AddLineBP(P1Front, P0Front)
        AddLineBP(P0Back, P2Center)
        AddLineBP(P2Center, P0Front)
        AddLineBP(P1Back, P3Center)
        AddLineBP(P3Center, P1Front)
        dpP0.X = P5Center.X
        dpP0.Y = P3Center.Y
        dpP1.X = dpP0.X
        dpP1.Y = P2Center.Y
        DrawGrainline(dpP0, dpP1)
        dpP0.X = P1Back.X + 1
        dpP0.Y = P1Back.Y
        gsPieceName = udtStyleText.SleeveStyle & " Section 3"
        DrawText(dpP0, 126)

        ' Section 4 lies between the V through P1Center and the V through P2Center.
        gActiveCAD.SetLayer(-1, 122)
        gActiveCAD.SetColor(-1, colLtSleeve)
        AddLineBP(P0, P0Back)
        AddLineBP(P1, P0Front)
        AddLineBP(P0Back, P2Center)
        AddLineBP(P2Center, P0Front)
        AddLineBP(P0, P1Center)
        AddLineBP(P1Center, P1)
        dpP0.X = P5Center.X
        dpP0.Y = P2Center.Y
        dpP1.X = dpP0.X
        dpP1.Y = P1Center.Y
        DrawGrainline(dpP0, dpP1)
        dpP0.X = P0Back.X + 1
        dpP0.Y = P0Back.Y - 1
        gsPieceName = udtStyleText.SleeveStyle & " Section 4"
        DrawText(dpP0, 122)

        ' Section 5 runs from the V through P1Center down to the wrist, whose bottom edge is the V
        ' from the wrist points through P0Center.
        gActiveCAD.SetLayer(-1, 123)
        gActiveCAD.SetColor(-1, colRtSleeve)
        AddLineBP(P0, BWristPt)
        AddLineBP(P1, FWristPt)
        AddLineBP(BWristPt, P0Center)
        AddLineBP(P0Center, FWristPt)
        AddLineBP(P0, P1Center)
        AddLineBP(P1Center, P1)
        dpP0.X = P5Center.X
        dpP0.Y = P1Center.Y
        dpP1.X = dpP0.X
        dpP1.Y = P0Center.Y
        DrawGrainline(dpP0, dpP1)
        dpP0.X = P0.X + 1
        dpP0.Y = P0.Y
        gsPieceName = udtStyleText.SleeveStyle & " Section 5"
        DrawText(dpP0, 123)

        ' Each layer gets its own seam allowance with its own color when seams are turned on.
        If udtSetting.SeamAll > 0 Then
            AddSeams(121, colLSleeve, True)
        End If

        If udtSetting.SeamAll > 0 Then
            AddSeams(120, colUSleeve, True)
        End If
        If udtSetting.SeamAll > 0 Then
            AddSeams(122, colLtSleeve, True)
        End If
        If udtSetting.SeamAll > 0 Then
            AddSeams(123, colRtSleeve, True)
        End If
        If udtSetting.SeamAll > 0 Then
            AddSeams(126, colSleeveShort, True)
        End If

        ' Offsets step by 2 per piece and grow with the seam allowance; SeamAll 0.5 gives −10.5,
        ' −8.5, −6.5, −4.5 and −2.5.
        dpP0.X = 0 : dpP0.Y = -(10 + udtSetting.SeamAll)
        SeparatePieces(123, dpP0)
        dpP0.X = 0 : dpP0.Y = -(8 + udtSetting.SeamAll)
        SeparatePieces(122, dpP0)
        dpP0.X = 0 : dpP0.Y = -(6 + udtSetting.SeamAll)
        SeparatePieces(126, dpP0)
        dpP0.X = 0 : dpP0.Y = -(4 + udtSetting.SeamAll)
        SeparatePieces(121, dpP0)
        dpP0.X = 0 : dpP0.Y = -(2 + udtSetting.SeamAll)
        SeparatePieces(120, dpP0)

    End Sub
    ''' <summary>
    ''' Cuts a band out of the sleeve below the elbow on layer 121, then adds either a rectangular
    ''' ruffle or a curved flounce below it.
    ''' </summary>
    Private Sub SleeveBandFlounceTreatment(ByVal SlvLength As Double, ByVal FUArmPt As Point2d, ByVal BUArmPt As Point2d)

        Dim DrawLength As Double, dSectionLength As Double

        DrawLength = 3
        ' For example, a sleeve length of 24 and an elbow depth of 13 give 10, measured from the
        ' underarm points.
        dSectionLength = udtSetting.SleeveLength - udtSetting.SleeveElbowDepth - 1
        GetWristPts(0, BWristPt, FWristPt, dHalfWrist)
        gdFinWrist = LINELENGTH(BWristPt, FWristPt)
        ' P0B and P1B are the band's bottom corners, and Locate with a distance of 3 back toward
        ' the underarm gives the top corners; P0Front.Y is levelled to P0Back.Y.
        Locate(FUArmPt, FWristPt, dSectionLength, P1B)  'find starting point
        Locate(BUArmPt, BWristPt, dSectionLength, P0B)
        Locate(P0B, BUArmPt, DrawLength, P0Back)
        Locate(P1B, FUArmPt, DrawLength, P0Front)
        P0Front.Y = P0Back.Y
        ' The upper sleeve ends at the band's top line.
        AddLineBP(BUArmPt, P0Back)
        AddLineBP(FUArmPt, P0Front)
        AddLineBP(P0Front, P0Back)
        dpP0.X = 0 : dpP0.Y = SlvLength - 2
        dpP1.X = dpP0.X : dpP1.Y = P0Back.Y + 1
        DrawGrainline(dpP0, dpP1)

        gActiveCAD.SetLayer(-1, 121)
        gActiveCAD.SetColor(-1, colLSleeve)

        AddLineBP(P0Back, P0B)
        AddLineBP(P0Front, P1B)
        AddLineBP(P0Back, P0Front)
        AddLineBP(P0B, P1B)
        ' gdFinWrist is overwritten with the width of the band's bottom edge, which
        ' SleeveBandFlounce reads to size its flounce.
        gdFinWrist = LINELENGTH(P0B, P1B)
        dpP0.X = 0 : dpP0.Y = P0Front.Y - 0.5
        dpP1.X = dpP0.X : dpP1.Y = P0B.Y + 0.5
        DrawGrainline(dpP0, dpP1)

        dpP0.X = 2 : dpP0.Y = P0B.Y + 2
        gsPieceName = udtStyleText.SleeveStyle & " Lower Sleeve"
        DrawText(dpP0, 121)

        If udtSetting.SeamAll > 0 Then
            AddSeams(121, colLSleeve, True)
        End If
        dpP0.X = 0 : dpP0.Y = -3
        SeparatePieces(121, dpP0)

        ' Any name other than "Band with Ruffle" (that is, "Band with Flounce") gets the flounce.
        Select Case udtStyleText.SleeveTreatment
            Case "Band with Ruffle"
                SleeveBandRuffle(P0B, P1B, BWristPt, FWristPt)
            Case Else
                SleeveBandFlounce(P0B, P1B, BUArmPt)
        End Select

    End Sub
    ''' <summary>
    ''' The parameters shadow the module points of the same names, so the changes made below stay
    ''' local to this call.
    ''' </summary>
    Private Sub SleeveBandRuffle(ByVal P0Back As Point2d, ByVal P0Front As Point2d, ByVal BWristPt As Point2d, ByVal FWristPt As Point2d)

        gActiveCAD.SetLayer(-1, 124)
        gActiveCAD.SetColor(-1, colCuff)

        ' The ruffle width is three times the band bottom; a band 9 wide gives a ruffle 27 wide.
        LegLength = LINELENGTH(P0Back, P0Front)
        GAmount = LegLength * 2
        P0Front.X = P0Front.X + GAmount
        ' The wrist points are moved onto the ruffle's X edges while keeping their Y, so the piece
        ' becomes a rectangle from the band bottom down to the wrist level.
        FWristPt.X = P0Front.X
        BWristPt.X = P0Back.X
        AddLineBP(P0Back, BWristPt)
        AddLineBP(P0Front, FWristPt)
        AddLineBP(P0Back, P0Front)
        AddLineBP(BWristPt, FWristPt)
        dpP0.X = 1 : dpP0.Y = P0Back.Y - 1
        dpP1.X = dpP0.X : dpP1.Y = FWristPt.Y + 2
        DrawGrainline(dpP0, dpP1)

        dpP0.X = BWristPt.X + 2
        dpP0.Y = BWristPt.Y + 2
        gsPieceName = udtStyleText.SleeveStyle & " Sleeve Ruffle"
        DrawText(dpP0, 124)

        If udtSetting.SeamAll > 0 Then
            AddSeams(124, colCuff, True)
        End If
        dpP0.X = 0 : dpP0.Y = -6
        SeparatePieces(124, dpP0)

    End Sub
    ''' <summary>
    ''' Draws a flounce whose inner edge is a half circle matching gdFinWrist, with straight sides
    ''' and an outer arc one flounce depth further out.
    ''' </summary>
    Private Sub SleeveBandFlounce(ByVal P0B As Point2d, ByVal P1B As Point2d, ByVal BUArmPt As Point2d)

        gActiveCAD.SetLayer(-1, 124)
        gActiveCAD.SetColor(-1, colCuff)

        Dim DrawLength As Double

        ' Dividing by π makes the half circle's length equal the band edge; a gdFinWrist of 9.42
        ' gives a radius of 3.
        DrawLength = gdFinWrist / (2 * Math.PI) * 2

        ' The flounce depth is whatever sleeve length is left after subtracting the
        ' underarm-to-band-bottom length.
        LegLength = udtSetting.SleeveLength - LINELENGTH(BUArmPt, P0B)
        P0Back.X = -DrawLength : P0Back.Y = LegLength
        dpP1.X = 0 : dpP1.Y = LegLength - DrawLength
        P0Front.X = DrawLength : P0Front.Y = LegLength
        AddArcBP(P0Back, dpP1, P0Front)

        ' Each outer corner starts in the direction (∓LegLength, +6) from its inner corner, and
        ' Locate then uses LegLength along that direction.
        P0B.X = P0Back.X - LegLength : P0B.Y = P0Back.Y + 6
        Locate(P0Back, P0B, LegLength, P0B)
        AddLineBP(P0Back, P0B)
        P1B.X = P0Front.X + LegLength : P1B.Y = P0Front.Y + 6
        Locate(P0Front, P1B, LegLength, P1B)
        AddLineBP(P0Front, P1B)
        ' The outer arc passes through (0, −DrawLength), one depth below the inner arc's lowest
        ' point.
        dpP1.X = 0 : dpP1.Y = LegLength - DrawLength - LegLength
        AddArcBP(P0B, dpP1, P1B)

        ' The grainline runs down the centre of the flounce, between 1 inside each arc.
        dpP0.X = 0 : dpP0.Y = LegLength - DrawLength - 1
        dpP1.X = dpP0.X : dpP1.Y = LegLength - DrawLength - LegLength + 1
        DrawGrainline(dpP0, dpP1)

        dpP0.X = 2 : dpP0.Y = LegLength - DrawLength - 2
        gsPieceName = udtStyleText.SleeveStyle & " Flounce"
        DrawText(dpP0, 124)

        If udtSetting.SeamAll > 0 Then
            AddSeams(124, colCuff, True)
        End If
        dpP0.X = 0 : dpP0.Y = -8
        SeparatePieces(124, dpP0)

    End Sub
    ''' <summary>
    ''' Cuts a diamond out of the sleeve around the midpoint of the underarm seams. The upper sleeve
    ''' gets the top half of the outline, the lower sleeve the bottom half, and the inset (layer
    ''' 120) the whole diamond.
    ''' </summary>
    Private Sub SleeveDiamondInsetTreatment(ByVal SlvLength As Double, ByVal FUArmPt As Point2d, ByVal BUArmPt As Point2d)

        Dim DrawLength As Double, DrawLength2 As Double

        DrawLength = 4
        DrawLength2 = DrawLength - 1

        GetWristPts(0, BWristPt, FWristPt, dHalfWrist)
        gdFinWrist = LINELENGTH(BWristPt, FWristPt)

        LocateMid(FWristPt, FUArmPt, P0Front)
        LocateMid(BWristPt, BUArmPt, P0Back)
        LocateMid(P0Front, P0Back, P0Center)

        ' The diamond reaches 4 above and below P0Center and 3 to each side.
        P0T.X = P0Center.X : P0T.Y = P0Center.Y + DrawLength
        P0B.X = P0Center.X : P0B.Y = P0Center.Y - DrawLength
        P0.X = P0Center.X - DrawLength2 : P0.Y = P0Center.Y
        P1.X = P0Center.X + DrawLength2 : P1.Y = P0Center.Y
        ' The upper sleeve's bottom edge runs from each cut point to a side corner, then up to the
        ' top point P0T.
        AddLineBP(BUArmPt, P0Back)
        AddLineBP(FUArmPt, P0Front)
        AddLineBP(P0Back, P0)
        AddLineBP(P0, P0T)
        AddLineBP(P1, P0T)
        AddLineBP(P0Front, P1)

        dpP0.X = 0 : dpP0.Y = SlvLength - 2
        dpP1.X = 0 : dpP1.Y = P0T.Y + 1
        DrawGrainline(dpP0, dpP1)

        ' The lower sleeve's top edge runs from each cut point to a side corner, then down to P0B,
        ' so the two sleeve pieces leave the diamond open between them.
        gActiveCAD.SetLayer(-1, 121)                            'Lining Lower Sleeve
        gActiveCAD.SetColor(-1, colLSleeve)
        AddLineBP(P0Back, P0)
        AddLineBP(P0, P0B)
        AddLineBP(P1, P0B)
        AddLineBP(P0Front, P1)
        AddLineBP(P0Back, BWristPt)
        AddLineBP(P0Front, FWristPt)
        AddLineBP(BWristPt, FWristPt)
        dpP0.X = P0T.X : dpP0.Y = P0B.Y - 1
        dpP1.X = dpP0.X : dpP1.Y = FWristPt.Y + 1
        DrawGrainline(dpP0, dpP1)

        gActiveCAD.SetLayer(-1, 120)                            'Upper Sleeve
        gActiveCAD.SetColor(-1, colUSleeve)
        AddLineBP(P0, P0B)
        AddLineBP(P1, P0B)
        AddLineBP(P0, P0T)
        AddLineBP(P1, P0T)
        dpP0.X = P0T.X : dpP0.Y = P0T.Y - 1
        dpP1.X = dpP0.X : dpP1.Y = P0B.Y + 1
        DrawGrainline(dpP0, dpP1)

        dpP0.X = BWristPt.X + 2
        dpP0.Y = BWristPt.Y + 2
        gsPieceName = udtStyleText.SleeveStyle & " Lower Sleeve"
        DrawText(dpP0, 121)
        dpP0.X = P0Center.X : dpP0.Y = P0B.Y + 4
        gsPieceName = udtStyleText.SleeveStyle & " Inset"
        DrawText(dpP0, 120)

        If udtSetting.SeamAll > 0 Then
            AddSeams(121, colLSleeve, True)
        End If
        If udtSetting.SeamAll > 0 Then
            AddSeams(120, colUSleeve, True)
        End If
        ' The lower sleeve and the inset go to separate Y offsets that grow with SeamAll.
        dpP0.X = 0 : dpP0.Y = -(8 + udtSetting.SeamAll)
        SeparatePieces(121, dpP0)
        dpP0.X = 0 : dpP0.Y = -(4 + udtSetting.SeamAll)
        SeparatePieces(120, dpP0)

    End Sub
    ''' <summary>
    ''' Works like the diamond inset, except that the lower half of the shape is an arc from P0
    ''' through P0B to P1, drawn identically on the lower sleeve and the inset.
    ''' </summary>
    Private Sub SleeveTeardropInsetTreatment(ByVal SlvLength As Double, ByVal FUArmPt As Point2d, ByVal BUArmPt As Point2d)

        Dim DrawLength As Double, DrawLength2 As Double

        DrawLength = 4
        DrawLength2 = DrawLength - 1

        GetWristPts(0, BWristPt, FWristPt, dHalfWrist)
        gdFinWrist = LINELENGTH(BWristPt, FWristPt)

        LocateMid(FWristPt, FUArmPt, P0Front)
        LocateMid(BWristPt, BUArmPt, P0Back)
        LocateMid(P0Front, P0Back, P0Center)

        P0T.X = P0Center.X : P0T.Y = P0Center.Y + DrawLength
        P0B.X = P0Center.X : P0B.Y = P0Center.Y - DrawLength

        P0.X = P0Center.X - DrawLength2 : P0.Y = P0Center.Y
        P1.X = P0Center.X + DrawLength2 : P1.Y = P0Center.Y
        AddLineBP(BUArmPt, P0Back)
        AddLineBP(FUArmPt, P0Front)
        AddLineBP(P0Back, P0)
        AddLineBP(P0, P0T)
        AddLineBP(P1, P0T)
        AddLineBP(P0Front, P1)

        dpP0.X = 0 : dpP0.Y = SlvLength - 2
        dpP1.X = 0 : dpP1.Y = P0T.Y + 1
        DrawGrainline(dpP0, dpP1)

        gActiveCAD.SetLayer(-1, 121)                            'Lining Lower Sleeve
        gActiveCAD.SetColor(-1, colLSleeve)
        AddLineBP(P0Back, P0)
        AddArcBP(P0, P0B, P1)
        AddLineBP(P0Front, P1)
        AddLineBP(P0Back, BWristPt)
        AddLineBP(P0Front, FWristPt)
        AddLineBP(BWristPt, FWristPt)
        dpP0.X = P0T.X : dpP0.Y = P0B.Y - 1
        dpP1.X = dpP0.X : dpP1.Y = FWristPt.Y + 1
        DrawGrainline(dpP0, dpP1)

        gActiveCAD.SetLayer(-1, 120)                            'Upper Sleeve
        gActiveCAD.SetColor(-1, colUSleeve)
        AddLineBP(P0, P0T)
        AddArcBP(P0, P0B, P1)
        AddLineBP(P1, P0T)
        dpP0.X = P0T.X : dpP0.Y = P0T.Y - 1
        dpP1.X = dpP0.X : dpP1.Y = P0B.Y + 1
        DrawGrainline(dpP0, dpP1)

        dpP0.X = BWristPt.X + 2
        dpP0.Y = BWristPt.Y + 2
        gsPieceName = udtStyleText.SleeveStyle & " Lower Sleeve"
        DrawText(dpP0, 121)
        dpP0.X = P0Center.X : dpP0.Y = P0B.Y + 4
        gsPieceName = udtStyleText.SleeveStyle & " Inset"
        DrawText(dpP0, 120)

        If udtSetting.SeamAll > 0 Then
            AddSeams(121, colLSleeve, True)
        End If
        If udtSetting.SeamAll > 0 Then
            AddSeams(120, colUSleeve, True)
        End If
        dpP0.X = 0 : dpP0.Y = -(10 + udtSetting.SeamAll)
        SeparatePieces(121, dpP0)
        dpP0.X = 0 : dpP0.Y = -(4 + udtSetting.SeamAll)
        SeparatePieces(120, dpP0)

    End Sub
    ''' <summary>
    ''' Makes the cut at mid-sleeve a downward point ("Pointed") or a downward curve ("Rounded").
    ''' The upper and lower sleeve get the same edge so they meet along it.
    ''' </summary>
    Private Sub SleevePointedTreatment(ByVal SlvLength As Double, ByVal FUArmPt As Point2d, ByVal BUArmPt As Point2d)
        Dim DrawLength As Double, DrawLength2 As Double

        DrawLength = 4
        DrawLength2 = DrawLength - 1

        GetWristPts(0, BWristPt, FWristPt, dHalfWrist)
        gdFinWrist = LINELENGTH(BWristPt, FWristPt)

        LocateMid(FWristPt, FUArmPt, P0Front)
        LocateMid(BWristPt, BUArmPt, P0Back)
        LocateMid(P0Front, P0Back, P0Center)

        ' The point reaches 4 below P0Center, and its side corners sit 3 on each side at centre
        ' level.
        P0B.X = P0Center.X : P0B.Y = P0Center.Y - DrawLength
        P0.X = P0Center.X - DrawLength2 : P0.Y = P0Center.Y
        P1.X = P0Center.X + DrawLength2 : P1.Y = P0Center.Y

        AddLineBP(BUArmPt, P0Back)
        AddLineBP(FUArmPt, P0Front)

        Select Case udtStyleText.SleeveTreatment
            ' "Rounded" replaces the two lines to P0B with one arc through it; every other name
            ' draws the V.
            Case "Rounded"
                AddLineBP(P0Back, P0)
                AddArcBP(P0, P0B, P1)
                AddLineBP(P0Front, P1)
            Case Else
                AddLineBP(P0Back, P0)
                AddLineBP(P0, P0B)
                AddLineBP(P1, P0B)
                AddLineBP(P0Front, P1)
        End Select

        ' The upper sleeve grainline stops 1 above the back cut point.
        dpP0.X = 0 : dpP0.Y = SlvLength - 2
        dpP1.X = 0 : dpP1.Y = P0Back.Y + 1
        DrawGrainline(dpP0, dpP1)

        gActiveCAD.SetLayer(-1, 121)                            'Lining Lower Sleeve
        gActiveCAD.SetColor(-1, colLSleeve)
        Select Case udtStyleText.SleeveTreatment
            Case "Rounded"
                AddLineBP(P0Back, P0)
                AddArcBP(P0, P0B, P1)
                AddLineBP(P0Front, P1)
            Case Else
                AddLineBP(P0Back, P0)
                AddLineBP(P0, P0B)
                AddLineBP(P1, P0B)
                AddLineBP(P0Front, P1)
        End Select
        AddLineBP(P0Back, BWristPt)
        AddLineBP(P0Front, FWristPt)
        AddLineBP(BWristPt, FWristPt)
        ' The lower sleeve grainline starts 1 below the tip of the point.
        dpP0.X = P0B.X : dpP0.Y = P0B.Y - 1
        dpP1.X = dpP0.X : dpP1.Y = FWristPt.Y + 1
        DrawGrainline(dpP0, dpP1)

        dpP0.X = BWristPt.X + 2
        dpP0.Y = BWristPt.Y + 2
        gsPieceName = udtStyleText.SleeveStyle & " Lower Sleeve"
        DrawText(dpP0, 121)

        If udtSetting.SeamAll > 0 Then
            AddSeams(121, colLSleeve, True)
        End If

        dpP0.X = 0 : dpP0.Y = -(4 + udtSetting.SeamAll)
        SeparatePieces(121, dpP0)

    End Sub
    ''' <summary>
    ''' Cuts the sleeve below the elbow and replaces the lower part with a flared piece on layer
    ''' 124. That piece widens by DrawLength beyond each wrist point and ends in a curved hem.
    ''' </summary>
    Private Sub SleeveFlaredSlitTreatment(ByVal SlvLength As Double, ByVal FUArmPt As Point2d, ByVal BUArmPt As Point2d)
        Dim DrawLength As Double, dSectionLength As Double

        DrawLength = 5
        ' The cut uses the same underarm-to-cut distance as the band treatment, and the front cut
        ' point is levelled to the back.
        dSectionLength = udtSetting.SleeveLength - udtSetting.SleeveElbowDepth - 1

        GetWristPts(0, BWristPt, FWristPt, dHalfWrist)
        gdFinWrist = LINELENGTH(BWristPt, FWristPt)

        Locate(BUArmPt, BWristPt, dSectionLength, P0Back)
        Locate(FUArmPt, FWristPt, dSectionLength, P0Front)
        P0Front.Y = P0Back.Y

        ' P0 and P1 flare 5 outward from the back and front wrists, at wrist level.
        P0.X = BWristPt.X - DrawLength : P0.Y = BWristPt.Y
        P1.X = FWristPt.X + DrawLength : P1.Y = FWristPt.Y

        AddLineBP(BUArmPt, P0Back)
        AddLineBP(FUArmPt, P0Front)
        AddLineBP(P0Front, P0Back)
        dpP0.X = 0 : dpP0.Y = SlvLength - 2
        dpP1.X = dpP0.X : dpP1.Y = P0Back.Y + 1
        DrawGrainline(dpP0, dpP1)

        ' The upper sleeve marks its cut with a rectangle at the middle and circles at the sides;
        ' the flared piece swaps the two shapes.
        LocateMid(P0Back, P0Front, P2)
        FilledRectangleMarking(P2)
        FilledCircleMarking(P0Back)
        FilledCircleMarking(P0Front)

        gActiveCAD.SetLayer(-1, 124)                            'Cuffing
        gActiveCAD.SetColor(-1, colCuff)

        FilledRectangleMarking(P0Back)
        FilledRectangleMarking(P0Front)
        FilledCircleMarking(P2)
        AddLineBP(P0Back, P0)
        AddLineBP(P0Front, P1)
        AddLineBP(P0Back, P0Front)
        ' The hem arc passes through X 0 at 2 below the wrist level.
        dpP0.X = 0 : dpP0.Y = P0.Y - 2
        AddArcBP(P0, dpP0, P1)
        dpP0.X = 0 : dpP0.Y = P0Front.Y - 0.5
        dpP1.X = dpP0.X : dpP1.Y = P0.Y + 0.5
        DrawGrainline(dpP0, dpP1)

        dpP0.X = 2 : dpP0.Y = P0Back.Y - 2
        gsPieceName = udtStyleText.SleeveStyle & " Lower Sleeve"
        DrawText(dpP0, 124)

        If udtSetting.SeamAll > 0 Then
            AddSeams(124, colCuff, True)
        End If
        dpP0.X = 0 : dpP0.Y = -3
        SeparatePieces(124, dpP0)

    End Sub
    ''' <summary>
    ''' Draws the inset piece for a back-seam treatment, sized from gdDartLength less 1: a curved
    ''' flounce, a triangular wing, or a tapered ruffle.
    ''' </summary>
    Private Sub SleeveBackSeamInsetTreatment()

        dDartLength = gdDartLength - 1

        Select Case udtStyleText.SleeveTreatment
            Case "Back Flounce Inset"
                gActiveCAD.SetLayer(-1, 142)
                gActiveCAD.SetColor(-1, colRuffle)
                Dim Ease As Double

                ' As in SleeveBandFlounce, the inner half circle has a radius equal to the length
                ' divided by π, so a dDartLength of 6.28 gives an Ease of 2; the depth is
                ' udtSetting.RuffleWidth.
                Ease = dDartLength / (2 * Math.PI) * 2
                LegLength = udtSetting.RuffleWidth

                P0Back.X = -Ease : P0Back.Y = LegLength
                dpP1.X = 0 : dpP1.Y = LegLength - Ease
                P0Front.X = Ease : P0Front.Y = LegLength
                AddArcBP(P0Back, dpP1, P0Front)
                CircleMarking(P0Back)
                CircleMarking(P0Front)

                ' P0 and P1 lie one depth beyond each inner end, and the outer arc through (0,
                ' −Ease) is defined by P0, dpP1 and P1.
                P0.X = P0Back.X - LegLength : P0.Y = P0Back.Y
                P1.X = P0Front.X + LegLength : P1.Y = P0Front.Y
                dpP1.X = 0 : dpP1.Y = LegLength - Ease - LegLength
                ' LocatePtArc is given distances of 2 and 1.75 from each end of that outer arc.
                ' The piece's sides are arcs from the inner ends through the 1.75 points to the 2
                ' points, and the hem is the arc between the two 2 points.
                LocatePtArc(P0, dpP1, P1, 2, P2Back)
                LocatePtArc(P0, dpP1, P1, 1.75, P2)
                LocatePtArc(P1, dpP1, P0, 2, P2Front)
                LocatePtArc(P1, dpP1, P0, 1.75, P3)
                AddArcBP(P0Back, P2, P2Back)
                AddArcBP(P0Front, P3, P2Front)
                AddArcBP(P2Back, dpP1, P2Front)
                dpP0.X = 0 : dpP0.Y = LegLength - Ease - 1
                dpP1.X = dpP0.X : dpP1.Y = LegLength - Ease - LegLength + 1
                DrawGrainline(dpP0, dpP1)

                If udtSetting.SeamAll > 0 Then
                    AddSeams(142, colRuffle, True)
                End If
                dpP0.X = P0Front.X + 0.25 : dpP0.Y = P0Front.Y - 1
                gsPieceName = udtStyleText.SleeveStyle & " Flounce Inset"
                DrawText(dpP0, 142)
                ' This flounce is separated 14 along X; the dart-seam version uses 18.
                dpP0.X = 14 : dpP0.Y = 0
                SeparatePieces(142, dpP0)
            Case "Back Wing Inset"
                gActiveCAD.SetLayer(-1, 142)
                gActiveCAD.SetColor(-1, colRuffle)
                Dim Angle As Double, HalfWrist As Double

                ' The half-wrist value of 6 is passed to INCHtoRAD to get the wing's spread angle.
                HalfWrist = 6

                dpP0.X = 0 : dpP0.Y = dDartLength
                dpP1.X = 0 : dpP1.Y = 0
                ' The apex sits at (0, dDartLength). Each side runs dDartLength from it, at plus
                ' and minus Angle off the line toward the origin, and a straight edge joins the
                ' two ends.
                Angle = INCHtoRAD(dpP0, dpP1, HalfWrist)
                LinePt(dpP0, dpP1, dDartLength, Angle, P0)
                LinePt(dpP0, dpP1, dDartLength, -Angle, P1)
                AddLineBP(dpP0, P0)
                AddLineBP(dpP0, P1)
                AddLineBP(P0, P1)
                CircleMarking(dpP0)
                CircleMarking(P0)
                CircleMarking(P1)
                ' P2 is straight below the apex at P0's level, giving the centre marking line.
                P2.X = dpP0.X : P2.Y = P0.Y
                DrawMarkings(dpP0, P2)

                If udtSetting.SeamAll > 0 Then
                    AddSeams(142, colRuffle, True)
                End If
                dpP0.X = 1 : dpP0.Y = P0.Y + 2
                gsPieceName = udtStyleText.SleeveStyle & " Wing Inset"
                DrawText(dpP0, 142)
                dpP0.X = 14 : dpP0.Y = 0
                SeparatePieces(142, dpP0)
            Case "Back Ruffle Inset"
                ' The ruffle length is set before TaperedRuffles is called, which draws the
                ' ruffle.
                gdRuffleLength = dDartLength
                TaperedRuffles()
        End Select

    End Sub
    ''' <summary>
    ''' Draws straight underarm seams and a curved slit rising from the wrist. It then adds a
    ''' tapered ruffle as long as the wrist and a rectangular facing.
    ''' </summary>
    Private Sub SleeveTieOpeningTreatment(ByVal FUArmPt As Point2d, ByVal BUArmPt As Point2d)
        Dim dLength As Double

        GetWristPts(0, BWristPt, FWristPt, dHalfWrist)
        gdFinWrist = LINELENGTH(BWristPt, FWristPt)
        LegLength = LINELENGTH(BUArmPt, BWristPt)
        ' dLength, half the back underarm seam, is used directly as the Y of the slit's top, not
        ' as an offset from the wrist.
        dLength = LegLength / 2
        AddLineBP(BUArmPt, BWristPt)
        AddLineBP(FUArmPt, FWristPt)
        LocateMid(BWristPt, FWristPt, P0)
        ' The slit spans from 2 toward −X of the wrist midpoint to the midpoint itself, so it is 2
        ' wide at the wrist.
        P0Back.X = P0.X - 2 : P0Back.Y = BWristPt.Y
        P0Front.X = P0.X : P0Front.Y = FWristPt.Y
        AddLineBP(BWristPt, P0Back)
        AddLineBP(FWristPt, P0Front)

        CircleMarking(BWristPt)
        CircleMarking(FWristPt)
        FilledCircleMarking(P0Back)
        FilledCircleMarking(P0Front)
        ' Both slit sides curve up to one apex 1 toward −X of the midpoint, each arc passing 0.25
        ' above its starting corner.
        dpP0.X = P0.X - 1 : dpP0.Y = dLength
        dpP1.X = P0Back.X : dpP1.Y = BWristPt.Y + 0.25
        AddArcBP(P0Back, dpP1, dpP0)
        dpP1.X = P0Front.X : dpP1.Y = FWristPt.Y + 0.25
        AddArcBP(P0Front, dpP1, dpP0)
        ' The ruffle length equals the finished wrist width set above.
        gdRuffleLength = gdFinWrist
        TaperedRuffles()
        ' The facing is a dLength+1 by 4 rectangle on layer 139, named "Sleeve Facing".
        RectangleTemplate(dLength + 1, 4, "Sleeve Facing", 139, colArmholeBand)

    End Sub
    ''' <summary>
    ''' Produces the dart-seam inset: the same curved flounce as the back flounce inset for "Dart
    ''' Seam Flounce", or a tapered ruffle of dart length less 1 for any other name (that is, "Dart
    ''' Seam Ruffle").
    ''' </summary>
    Private Sub SleeveDartSeamInsetTreatment()

        dDartLength = gdDartLength - 1

        Select Case udtStyleText.SleeveTreatment
            Case "Dart Seam Flounce"
                gActiveCAD.SetLayer(-1, 142)
                gActiveCAD.SetColor(-1, colRuffle)
                Dim Ease As Double

                Ease = dDartLength / (2 * Math.PI) * 2
                LegLength = udtSetting.RuffleWidth

                P0Back.X = -Ease : P0Back.Y = LegLength
                dpP1.X = 0 : dpP1.Y = LegLength - Ease
                P0Front.X = Ease : P0Front.Y = LegLength
                AddArcBP(P0Back, dpP1, P0Front)
                CircleMarking(P0Back)
                CircleMarking(P0Front)

                P0.X = P0Back.X - LegLength : P0.Y = P0Back.Y
                P1.X = P0Front.X + LegLength : P1.Y = P0Front.Y
                dpP1.X = 0 : dpP1.Y = LegLength - Ease - LegLength
                LocatePtArc(P0, dpP1, P1, 2, P2Back)
                LocatePtArc(P0, dpP1, P1, 1.75, P2)
                LocatePtArc(P1, dpP1, P0, 2, P2Front)
                LocatePtArc(P1, dpP1, P0, 1.75, P3)
                AddArcBP(P0Back, P2, P2Back)
                AddArcBP(P0Front, P3, P2Front)
                AddArcBP(P2Back, dpP1, P2Front)
                dpP0.X = 0 : dpP0.Y = LegLength - Ease - 1
                dpP1.X = dpP0.X : dpP1.Y = LegLength - Ease - LegLength + 1
                DrawGrainline(dpP0, dpP1)

                If udtSetting.SeamAll > 0 Then
                    AddSeams(142, colRuffle, True)
                End If
                dpP0.X = P0Front.X + 0.25 : dpP0.Y = P0Front.Y - 1
                gsPieceName = udtStyleText.SleeveStyle & " Flounce Inset"
                DrawText(dpP0, 142)
                ' This flounce is separated 18 along X, farther than the 14 used by the back-seam
                ' version.
                dpP0.X = 18 : dpP0.Y = 0
                SeparatePieces(142, dpP0)
            Case Else
                gdRuffleLength = dDartLength
                TaperedRuffles()
        End Select

    End Sub

End Module
