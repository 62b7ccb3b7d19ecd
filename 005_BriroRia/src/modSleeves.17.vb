' Drafts the sleeve pattern pieces on the active CAD drawing: a two-piece curved sleeve, a
' three-piece curved sleeve and a gathered chemise sleeve. The curved sleeves share one set of
' module-level points and sizes. Each works out cap height and bicep halves from the capline
' lengths, then places cap, elbow and wrist points around x = 0, with back to the left and front
' to the right. Back-piece points are then pivoted about PtO before the outlines are drawn layer
' by layer. Cap lengths, bicep width and a y offset are left in module-level values, and each
' drawn piece is then labelled, optionally seamed and moved apart.
Imports System.Reflection
Imports CADEngineCameo.NET
Partial Module modSleeves
#Region "Two Piece Curved Sleeve"

    ''' <summary>
    ''' Draws a back piece on layer 119 and a front piece on layer 120. Their shared seam runs from
    ''' the back cap through PtO to PtLA on the front seam arc, and is drawn once on each layer. Any
    ''' exception ends the drawing where it stopped and goes to GeneralError.
    ''' </summary>
    Friend Sub TwoPcCurvedSeamSleeve()
        Try
            ' GetSleeveCapline fills the front and back capline lengths and the CapHeight factor
            ' that the cap height below is built from.
            Call GetSleeveCapline(FCapline, BCapline, CapHeight)
            ' Cap height is the mean capline times CapHeight plus the setting's extra height, e.g.
            ' (10 + 9) / 2 * 0.6 + 0.3 = 6.
            Cap = ((BCapline + FCapline) / 2 * CapHeight) + udtSetting.SleeveCapHeight
            ' Each capline is the hypotenuse and Cap the vertical leg, so each bicep half is the
            ' other leg: sqrt(10² − 6²) = 8 back, sqrt(9² − 6²) ≈ 6.71 front. A Cap longer than a
            ' capline makes Math.Sqrt return NaN, and every point built from it follows.
            BBicep = Math.Sqrt((BCapline ^ 2) - (Cap ^ 2))
            FBicep = Math.Sqrt((FCapline ^ 2) - (Cap ^ 2))
            Bicep = BBicep + FBicep
            FElbow = udtSetting.SleeveElbowCir / 2
            BElbow = udtSetting.SleeveElbowCir / 2
            ' Y runs up from the wrist at 0 to the underarm line at SleeveLength and the cap top
            ' at SlvLength. Elbow height is the underarm line less SleeveElbowDepth.
            SlvLength = Cap + udtSetting.SleeveLength
            UArmLength = udtSetting.SleeveLength
            CenterBicep = -(BBicep - Bicep / 2)
            ShldElbow = UArmLength - udtSetting.SleeveElbowDepth

            ' Cap1 is placed by Locate on the line from seven-eighths of the back bicep on the
            ' underarm line toward the back eighth of the cap top, using a distance of BBicep / 8.
            dpP0.X = -(BBicep - (BBicep / 8))
            dpP0.Y = UArmLength
            dpP1.X = -(Bicep / 8)
            dpP1.Y = SlvLength
            Distance = BBicep / 8
            Call Locate(dpP0, dpP1, Distance, Cap1)

            PtA.X = -(BBicep - (BBicep / 2))
            PtA.Y = UArmLength
            PtB.X = -(Elbow / 4)
            PtB.Y = ShldElbow
            PtC.X = -(Bicep / 8)
            PtC.Y = SlvLength
            PtD.X = -(BBicep - (BBicep / 8))
            PtD.Y = UArmLength
            ' Cap2 is the crossing point FindInt returns for lines A–B and C–D. Locate then moves
            ' it 0.25 along the Cap2–PtA direction, taking Cap2 as both input and output.
            Call FindInt(PtA, PtB, PtC, PtD, Cap2)
            Call Locate(Cap2, PtA, -0.25, Cap2)
            dpP0.X = -(Bicep / 8)
            dpP0.Y = SlvLength
            dpP1.X = -(BBicep - (BBicep / 8))
            dpP1.Y = UArmLength
            Distance = Bicep / 8
            Call Locate(dpP0, dpP1, Distance, Cap3)
            ' Cap4 and Cap5 mirror the back construction on the front half, but Cap4 uses a step
            ' of FBicep / 4 from three-quarters of the front bicep.
            dpP0.X = (FBicep / 2) + (FBicep / 4)
            dpP0.Y = UArmLength
            dpP1.X = Bicep / 8
            dpP1.Y = SlvLength
            Distance = FBicep / 4
            Call Locate(dpP0, dpP1, Distance, Cap4)
            dpP0.X = Bicep / 8
            dpP0.Y = SlvLength
            dpP1.X = (FBicep / 2) + (FBicep / 4)
            dpP1.Y = UArmLength
            Distance = Bicep / 8
            Call Locate(dpP0, dpP1, Distance, Cap5)
            Wrist = udtSetting.SleeveHemCir / 2
            BUArmPt.X = -BBicep
            BUArmPt.Y = UArmLength
            BElbowPt.X = -BElbow
            BElbowPt.Y = ShldElbow
            FUarmPt.X = FBicep
            FUarmPt.Y = UArmLength
            FElbowPt.X = FElbow
            FElbowPt.Y = ShldElbow
            ' Wrist points sit 0.5 outside the elbow halves and at y = 0, because UArmLength
            ' equals SleeveLength.
            BWristPt.X = BElbowPt.X - 0.5
            BWristPt.Y = BUArmPt.Y - udtSetting.SleeveLength
            FWristPt.X = FElbowPt.X + 0.5
            FWristPt.Y = BUArmPt.Y - udtSetting.SleeveLength

            ' With SleeveElbowCir 12 the wrists are at x = ±6.5, so LegLength is 13.
            LegLength = LINELENGTH(BWristPt, FWristPt)
            Dim HemB As Point2d
            Dim HemA As Point2d
            Dim PtO As Point2d
            ' With SleeveHemCir 10, HemB.X = −6.5 + 4.33 ≈ −2.17 and HemA.X = 6.5 − (10 − 4.33) ≈
            ' 0.83. The pivot PtO then falls midway at about −0.67, raised to elbow height.
            HemB.X = (BWristPt.X + LegLength / 3)
            HemB.Y = (BWristPt.Y)
            HemA.X = FWristPt.X - (udtSetting.SleeveHemCir - LegLength / 3)
            HemA.Y = FWristPt.Y
            Call LocateMid(HemB, HemA, PtO)
            PtO.Y = BElbowPt.Y
            ' dAngle comes from PtO and the two hem points, and every back point below is turned
            ' with it.
            dAngle = CalcAngle(PtO, HemB, HemA)
            ' Layer 119 and colSleeve hold the back piece. Layer and colour must be set before
            ' each Add call, since those calls take no layer argument.
            gActiveCAD.SetLayer(-1, 119)
            gActiveCAD.SetColor(-1, colSleeve)

            ' Each back point is passed to LinePt with its own distance from PtO and the shared
            ' dAngle, and the result is written back into the same variable. Points must therefore
            ' be measured before they are overwritten.
            LegLength = LINELENGTH(PtO, BUArmPt)
            Call LinePt(PtO, BUArmPt, LegLength, dAngle, BUArmPt)

            ' SlvLength − Cap equals UArmLength, so this control point sits 0.25 inside the back
            ' underarm point on the underarm line.
            dpP1.X = -(BBicep - 0.25)
            dpP1.Y = SlvLength - Cap
            LegLength = LINELENGTH(PtO, dpP1)
            Call LinePt(PtO, dpP1, LegLength, dAngle, dpP1)

            LegLength = LINELENGTH(PtO, Cap1)
            Call LinePt(PtO, Cap1, LegLength, dAngle, Cap1)

            ' BCap1 is the underarm-to-Cap1 arc length, the first of three parts summed into
            ' gdBCapLength.
            Call AddArcBP(BUArmPt, dpP1, Cap1)
            BCap1 = LENGTHOFARC(BUArmPt, dpP1, Cap1)
            dpP0.X = Cap2.X + 0.23
            dpP0.Y = Cap2.Y

            LegLength = LINELENGTH(PtO, dpP0)
            Call LinePt(PtO, dpP0, LegLength, dAngle, dpP0)
            Call AddLineBP(Cap1, dpP0)
            BCap2 = LINELENGTH(Cap1, dpP0)

            ' The ease mark goes 1 unit back from the offset Cap2 point toward Cap1.
            Call Locate(dpP0, Cap1, 1, dpEasePt)
            EaseCircleMarking(dpEasePt)

            ' P0 lies gdBArmBot from the underarm measured along the cap, so the arc already
            ' covered is subtracted. With gdBArmBot 4 and BCap1 3, P0 is 1 past Cap1.
            Call Locate(Cap1, dpP0, gdBArmBot - BCap1, P0)

            LegLength = LINELENGTH(PtO, BElbowPt)
            Call LinePt(PtO, BElbowPt, LegLength, dAngle, BElbowPt)
            LegLength = LINELENGTH(PtO, BWristPt)
            Call LinePt(PtO, BWristPt, LegLength, dAngle, BWristPt)
            ' The back seam arc uses the turned underarm, elbow and wrist points.
            Call AddArcBP(BUArmPt, BElbowPt, BWristPt)

            Dim PtLA As Point2d
            ' PtLA is found 2 along the front seam arc from FWristPt. The front points are never
            ' turned, so PtLA stays where the front piece expects it.
            Call LocatePtArc(FWristPt, FElbowPt, FUarmPt, 2, PtLA)
            dpP1.X = Cap2.X + 0.23
            dpP1.Y = Cap2.Y
            ' This curve through PtO from the turned cap point to PtLA is the seam the back piece
            ' shares with the front piece.
            Call AddArcBP(dpP0, PtO, PtLA)
            Call AddLineBP(BWristPt, FWristPt)
            Call AddLineBP(PtLA, FWristPt)
            dpP2.X = BWristPt.X + 1.5
            dpP2.Y = BElbowPt.Y - 1
            dpP1.X = BWristPt.X + 1.5
            dpP1.Y = BWristPt.Y + 1
            Call DrawGrainline(dpP2, dpP1)
            gActiveCAD.SetLayer(-1, 120)
            gActiveCAD.SetColor(-1, colUSleeve)
            ' Layer 120 and colUSleeve hold the front piece, starting with its front seam arc that
            ' ends at PtLA.
            Call AddArcBP(FUarmPt, FElbowPt, PtLA)
            dpP1.X = Cap2.X + 0.23
            dpP1.Y = Cap2.Y
            ' The shared seam is drawn again from the unturned offset Cap2 point, so the front
            ' piece closes along its own copy.
            Call AddArcBP(dpP1, PtO, PtLA)
            dpP0.X = Cap2.X + 0.23
            dpP0.Y = Cap2.Y
            Call AddLineBP(dpP0, Cap3)
            LegLength = LINELENGTH(dpP0, Cap3)

            dpP0.X = 0
            dpP0.Y = SlvLength
            dpP1.X = -0.25
            dpP1.Y = SlvLength
            ' BCap3 adds the straight part from the offset Cap2 point to Cap3 onto the arc from
            ' the cap top at x = 0.
            Call AddArcBP(dpP0, dpP1, Cap3)
            BCap3 = LENGTHOFARC(dpP0, dpP1, Cap3) + LegLength
            gdBCapLength = BCap1 + BCap2 + BCap3
            dpP0.X = 0
            dpP0.Y = SlvLength
            dpP1.X = 0.25
            dpP1.Y = SlvLength
            ' The front cap is built from the top down: top arc to Cap5, line to Cap4, then arc to
            ' the front underarm point. FCap1 to FCap3 hold those three lengths.
            Call AddArcBP(dpP0, dpP1, Cap5)
            FCap1 = LENGTHOFARC(dpP0, dpP1, Cap5)
            Call AddLineBP(Cap4, Cap5)
            FCap2 = LINELENGTH(Cap4, Cap5)
            dpP1.X = FBicep - 0.25
            dpP1.Y = UArmLength
            Call AddArcBP(Cap4, dpP1, FUarmPt)
            FCap3 = LENGTHOFARC(Cap4, dpP1, FUarmPt)
            gdFCapLength = FCap1 + FCap2 + FCap3
            EaseCircleMarking(Cap4)
            ' This mirrors the back P0 step. The filled mark is gdFArmBot from the front underarm
            ' point along the cap, so the arc FCap3 is subtracted before stepping from Cap4 toward
            ' Cap5.
            Call Locate(Cap4, Cap5, gdFArmBot - FCap3, dpP1)
            FilledRectangleMarking(dpP1)
            ' CalcSleeveCapDiff gives CapDiff from the underarm points and cap top. The grainline
            ' and notch are placed at x = −CapDiff, so they need it first.
            Call CalcSleeveCapDiff(FUarmPt, BUArmPt, SlvLength, CapDiff)
            gdSleeveSloperYOffset = SlvLength
            gdBicepWidth = LINELENGTH(BUArmPt, FUarmPt)
            dpP0.X = -CapDiff
            dpP0.Y = PtO.Y + 2
            dpP1.X = -CapDiff
            dpP1.Y = SlvLength - 2
            Call DrawGrainline(dpP0, dpP1)

            dpP0.X = -CapDiff
            dpP0.Y = SlvLength
            dpP1.X = -CapDiff
            dpP1.Y = SlvLength - 0.25
            Call DrawNotch(dpP0, dpP1)

            dpP0.X = -1
            dpP0.Y = SlvLength - 3
            gsPieceName = "Sleeve Front"
            Call DrawText(dpP0, 120)
            dpP0.X = Cap1.X + 0.5
            dpP0.Y = Cap2.Y - 6
            gsPieceName = "Sleeve Back"
            Call DrawText(dpP0, 119)
            ' Seam allowances are added per layer only when SeamAll is positive. They are added
            ' before SeparatePieces moves layer 119.
            If udtSetting.SeamAll > 0 Then Call AddSeams(119, colSleeve, True)
            If udtSetting.SeamAll > 0 Then Call AddSeams(120, colUSleeve, True)
            dpP0.X = -3
            dpP0.Y = 0
            ' Only the back layer is passed to SeparatePieces, with an offset of (−3, 0), so the
            ' front layer stays where it was drafted.
            Call SeparatePieces(119, dpP0)
            Exit Sub

        Catch ex As Exception
            ' GeneralError gets the running method's name from reflection along with the
            ' exception.
            Call GeneralError(MethodBase.GetCurrentMethod().Name, ex)
        End Try
    End Sub

#End Region


#Region "Three Piece Curved Sleeve"
    ''' <summary>
    ''' Repeats the two-piece construction, then cuts the front region into a mid piece on layer 120
    ''' and a front piece on layer 101. The back piece on layer 119 ends a third of the way up its
    ''' seam from the wrist. All three pieces share the pivot PtO as a seam point.
    ''' </summary>
    Friend Sub ThreePcCurvedSleeve()
        Try

            Call GetSleeveCapline(FCapline, BCapline, CapHeight)
            Cap = ((BCapline + FCapline) / 2 * CapHeight) + udtSetting.SleeveCapHeight
            BBicep = Math.Sqrt((BCapline ^ 2) - (Cap ^ 2))
            FBicep = Math.Sqrt((FCapline ^ 2) - (Cap ^ 2))
            Bicep = BBicep + FBicep
            FElbow = udtSetting.SleeveElbowCir / 2
            BElbow = udtSetting.SleeveElbowCir / 2
            SlvLength = Cap + udtSetting.SleeveLength
            UArmLength = udtSetting.SleeveLength
            CenterBicep = -(BBicep - Bicep / 2)
            ShldElbow = UArmLength - udtSetting.SleeveElbowDepth

            dpP0.X = -(BBicep - (BBicep / 8))
            dpP0.Y = UArmLength
            dpP1.X = -(Bicep / 8)
            dpP1.Y = SlvLength
            Distance = BBicep / 8
            Call Locate(dpP0, dpP1, Distance, Cap1)

            PtA.X = -(BBicep - (BBicep / 2))
            PtA.Y = UArmLength
            PtB.X = -(Elbow / 4)
            PtB.Y = ShldElbow
            PtC.X = -(Bicep / 8)
            PtC.Y = SlvLength
            PtD.X = -(BBicep - (BBicep / 8))
            PtD.Y = UArmLength
            Call FindInt(PtA, PtB, PtC, PtD, Cap2)
            Call Locate(Cap2, PtA, -0.25, Cap2)
            dpP0.X = -(Bicep / 8)
            dpP0.Y = SlvLength
            dpP1.X = -(BBicep - (BBicep / 8))
            dpP1.Y = UArmLength
            Distance = Bicep / 8
            Call Locate(dpP0, dpP1, Distance, Cap3)
            dpP0.X = (FBicep / 2) + (FBicep / 4)
            dpP0.Y = UArmLength
            dpP1.X = Bicep / 8
            dpP1.Y = SlvLength
            Distance = FBicep / 4
            Call Locate(dpP0, dpP1, Distance, Cap4)
            dpP0.X = Bicep / 8
            dpP0.Y = SlvLength
            dpP1.X = (FBicep / 2) + (FBicep / 4)
            dpP1.Y = UArmLength
            Distance = Bicep / 8
            Call Locate(dpP0, dpP1, Distance, Cap5)
            Wrist = udtSetting.SleeveHemCir / 2
            BUArmPt.X = -BBicep
            BUArmPt.Y = UArmLength
            BElbowPt.X = -BElbow
            BElbowPt.Y = ShldElbow
            FUarmPt.X = FBicep
            FUarmPt.Y = UArmLength
            FElbowPt.X = FElbow
            FElbowPt.Y = ShldElbow
            BWristPt.X = BElbowPt.X - 0.5
            BWristPt.Y = BUArmPt.Y - udtSetting.SleeveLength
            FWristPt.X = FElbowPt.X + 0.5
            FWristPt.Y = BUArmPt.Y - udtSetting.SleeveLength

            LegLength = LINELENGTH(BWristPt, FWristPt)
            Dim HemB As Point2d
            Dim HemA As Point2d
            Dim PtO As Point2d
            HemB.X = (BWristPt.X + LegLength / 3)
            HemB.Y = (BWristPt.Y)
            HemA.X = FWristPt.X - (udtSetting.SleeveHemCir - LegLength / 3)
            HemA.Y = FWristPt.Y
            Call LocateMid(HemB, HemA, PtO)
            PtO.Y = BElbowPt.Y
            dAngle = CalcAngle(PtO, HemB, HemA)
            gActiveCAD.SetLayer(-1, 119)
            gActiveCAD.SetColor(-1, colSleeve)

            LegLength = LINELENGTH(PtO, BUArmPt)
            Call LinePt(PtO, BUArmPt, LegLength, dAngle, BUArmPt)

            dpP1.X = -(BBicep - 0.25)
            dpP1.Y = SlvLength - Cap
            LegLength = LINELENGTH(PtO, dpP1)
            Call LinePt(PtO, dpP1, LegLength, dAngle, dpP1)

            LegLength = LINELENGTH(PtO, Cap1)
            Call LinePt(PtO, Cap1, LegLength, dAngle, Cap1)

            Call AddArcBP(BUArmPt, dpP1, Cap1)
            BCap1 = LENGTHOFARC(BUArmPt, dpP1, Cap1)

            dpP0.X = Cap2.X + 0.23
            dpP0.Y = Cap2.Y

            LegLength = LINELENGTH(PtO, dpP0)
            Call LinePt(PtO, dpP0, LegLength, dAngle, dpP0)

            Call AddLineBP(Cap1, dpP0)
            BCap2 = LINELENGTH(Cap1, dpP0)

            Call Locate(dpP0, Cap1, 1, dpEasePt)
            EaseCircleMarking(dpEasePt)

            Call Locate(Cap1, dpP0, gdBArmBot - BCap1, P0)

            LegLength = LINELENGTH(PtO, BElbowPt)
            Call LinePt(PtO, BElbowPt, LegLength, dAngle, BElbowPt)
            LegLength = LINELENGTH(PtO, BWristPt)
            Call LinePt(PtO, BWristPt, LegLength, dAngle, BWristPt)
            ' From here the layout differs from the two-piece sleeve. The turned back seam arc is
            ' measured so PtLA can be placed a third of its length from the wrist end.
            LegLength = LENGTHOFARC(BUArmPt, BElbowPt, BWristPt)
            Dim PtLA As Point2d
            Call LocatePtArc(BWristPt, BElbowPt, BUArmPt, LegLength / 3, PtLA)

            ' The back piece keeps only the part of the back seam from the underarm down to PtLA.
            ' The part below PtLA goes to the front piece on layer 101.
            Call AddArcBP(BUArmPt, BElbowPt, PtLA)
            dpP2.X = Cap2.X + 0.23
            dpP2.Y = Cap2.Y
            dpP1.X = dpP2.X - 0.25
            dpP1.Y = dpP2.Y - 1
            LegLength = LINELENGTH(PtO, dpP1)
            Call LinePt(PtO, dpP1, LegLength, dAngle, dpP1)
            ' This seam runs from the turned cap point through a control point offset by (−0.25,
            ' −1) and turned the same way, ending at PtO.
            Call AddArcBP(dpP0, dpP1, PtO)
            ' A rectangle mark 3 along this seam. The mid piece repeats it on its own copy of the
            ' seam, so both pieces carry a mark at the same arc distance.
            Call LocatePtArc(dpP0, dpP1, PtO, 3, P0)
            RectangleMarking(P0)

            ' P0 is taken 1 along the arc PtLA–PtO–Cap5 and used as the middle point for the back
            ' piece's lower edge from PtLA to PtO.
            Call LocatePtArc(PtLA, PtO, Cap5, 1, P0)
            Call AddArcBP(PtLA, P0, PtO)

            dpP2.X = BWristPt.X - 1
            dpP2.Y = BElbowPt.Y + 2
            dpP1.X = BWristPt.X - 1
            dpP1.Y = PtLA.Y + 1
            Call DrawGrainline(dpP2, dpP1)
            gActiveCAD.SetLayer(-1, 120)
            gActiveCAD.SetColor(-1, colUSleeve)

            dpP0.X = Cap2.X + 0.23
            dpP0.Y = Cap2.Y

            Call AddLineBP(dpP0, Cap3)
            LegLength = LINELENGTH(dpP0, Cap3)

            dpP0.X = 0
            dpP0.Y = SlvLength
            dpP1.X = -0.25
            dpP1.Y = SlvLength
            Call AddArcBP(dpP0, dpP1, Cap3)
            BCap3 = LENGTHOFARC(dpP0, dpP1, Cap3) + LegLength
            gdBCapLength = BCap1 + BCap2 + BCap3

            dpP0.X = 0
            dpP0.Y = SlvLength
            dpP1.X = 0.25
            dpP1.Y = SlvLength
            Call AddArcBP(dpP0, dpP1, Cap5)
            FCap1 = LENGTHOFARC(dpP0, dpP1, Cap5)
            ' P0 is reused for a point 1 along the arc Cap5–PtO–PtLA, shaping the mid piece's edge
            ' from Cap5 down to PtO.
            Call LocatePtArc(Cap5, PtO, PtLA, 1, P0)

            Call AddArcBP(Cap5, P0, PtO)

            dpP0.X = Cap2.X + 0.23
            dpP0.Y = Cap2.Y
            dpP1.X = dpP0.X - 0.25
            dpP1.Y = dpP0.Y - 1
            Call AddArcBP(dpP0, dpP1, PtO)
            Call LocatePtArc(dpP0, dpP1, PtO, 3, P0)
            RectangleMarking(P0)
            ' Layer 101 takes the front piece: edge from PtLA to the wrist, curve from Cap5
            ' through PtO, hem, front seam and the lower front cap.
            gActiveCAD.SetLayer(-1, 101)
            gActiveCAD.SetColor(-1, colUCFront)
            Call AddLineBP(PtLA, BWristPt)
            Call AddArcBP(Cap5, PtO, PtLA)
            Call AddLineBP(BWristPt, FWristPt)
            Call AddArcBP(FUarmPt, FElbowPt, FWristPt)

            Call AddLineBP(Cap4, Cap5)
            FCap2 = LINELENGTH(Cap4, Cap5)
            dpP1.X = FBicep - 0.25
            dpP1.Y = UArmLength
            Call AddArcBP(Cap4, dpP1, FUarmPt)
            FCap3 = LENGTHOFARC(Cap4, dpP1, FUarmPt)
            gdFCapLength = FCap1 + FCap2 + FCap3
            EaseCircleMarking(Cap4)
            Call Locate(Cap4, Cap5, gdFArmBot - FCap3, dpP1)
            FilledRectangleMarking(dpP1)
            ' CalcSleeveCapDiff is called only once gdFCapLength has been set above.
            Call CalcSleeveCapDiff(FUarmPt, BUArmPt, SlvLength, CapDiff)
            ' The mid piece's grainline and notch take the cap difference, which needs the front
            ' cap length just worked out.
            gActiveCAD.SetLayer(-1, 120)
            gActiveCAD.SetColor(-1, colUSleeve)
            dpP0.X = -CapDiff
            dpP0.Y = PtO.Y + 2
            dpP1.X = -CapDiff
            dpP1.Y = SlvLength - 2
            Call DrawGrainline(dpP0, dpP1)
            dpP0.X = -CapDiff
            dpP0.Y = SlvLength
            dpP1.X = -CapDiff
            dpP1.Y = SlvLength - 0.25
            Call DrawNotch(dpP0, dpP1)
            ' The layer is switched back to 101 so the front grainline and label land on the front
            ' piece.
            gActiveCAD.SetLayer(-1, 101)
            gActiveCAD.SetColor(-1, colUCFront)
            gdSleeveSloperYOffset = SlvLength
            gdBicepWidth = LINELENGTH(BUArmPt, FUarmPt)
            ' The front grainline runs 3 right of PtLA, from 2 below PtO down to the wrist line at
            ' y = 0.
            dpP0.X = PtLA.X + 3
            dpP0.Y = PtO.Y - 2
            dpP1.X = PtLA.X + 3
            dpP1.Y = 0
            Call DrawGrainline(dpP0, dpP1)

            dpP0.X = -1
            dpP0.Y = PtO.Y - 3
            gsPieceName = "Sleeve Front"
            Call DrawText(dpP0, 101)
            dpP0.X = -1
            dpP0.Y = SlvLength - 3
            gsPieceName = "Mid Sleeve"
            Call DrawText(dpP0, 120)

            dpP0.X = Cap1.X + 0.5
            dpP0.Y = Cap2.Y - 6
            gsPieceName = "Sleeve Back"
            Call DrawText(dpP0, 119)

            ' Each of the three layers gets seam allowances under the same SeamAll test.
            If udtSetting.SeamAll > 0 Then Call AddSeams(119, colSleeve, True)
            If udtSetting.SeamAll > 0 Then Call AddSeams(120, colUSleeve, True)
            If udtSetting.SeamAll > 0 Then Call AddSeams(101, colUCFront, True)

            ' The back piece moves by (−6, 0) and the front piece by (6, 0). The mid piece on
            ' layer 120 stays between them.
            dpP0.X = -6
            dpP0.Y = 0
            Call SeparatePieces(119, dpP0)
            dpP0.X = 6
            dpP0.Y = 0
            Call SeparatePieces(101, dpP0)
            Exit Sub

        Catch ex As Exception
            Call GeneralError(MethodBase.GetCurrentMethod().Name, ex)
        End Try
    End Sub
#End Region

#Region "Chemise Sleeve"
    ''' <summary>
    ''' Has no Try block, so an exception here goes straight back to the caller. All outlines go on
    ''' layer 119.
    ''' </summary>
    Friend Sub ChemiseSleeve()
        gActiveCAD.SetLayer(-1, 119)
        gActiveCAD.SetColor(-1, colSleeve)

        P0.X = 0
        P0.Y = 0
        ' Width is the bicep measure times SleeveGathers, e.g. 12 × 1.5 = 18, and length is
        ' SleeveLength.
        P1.X = udtMeas.Bicep * udtSetting.SleeveGathers
        P1.Y = 0
        P2.X = 0
        P2.Y = udtSetting.SleeveLength
        P3.X = P1.X
        P3.Y = P2.Y
        ' P4 is the centre of the y = 0 edge, lowered by 2, e.g. (9, −2) for a width of 18.
        P4.X = P1.X / 2
        P4.Y = -2
        ' Each half of the curved edge is two arcs meeting at the midpoint P5 between a corner and
        ' P4, e.g. (4.5, −1). The control points lie 0.25 in from P4 and from the corner, so the
        ' curve leaves each end flat.
        Call LocateMid(P0, P4, P5)
        dpP0.X = P4.X - 0.25
        dpP0.Y = P4.Y
        Call AddArcBP(P5, dpP0, P4)
        dpP0.X = P0.X + 0.25
        dpP0.Y = P0.Y
        Call AddArcBP(P5, dpP0, P0)
        Call LocateMid(P1, P4, P5)
        dpP0.X = P4.X + 0.25
        dpP0.Y = P4.Y
        Call AddArcBP(P4, dpP0, P5)
        dpP0.X = P1.X - 0.25
        dpP0.Y = P1.Y
        Call AddArcBP(P5, dpP0, P1)

        ' The two long sides and the far edge at y = SleeveLength are straight lines closing the
        ' piece with the curved edge.
        Call AddLineBP(P0, P2)
        Call AddLineBP(P2, P3)
        Call AddLineBP(P1, P3)

        dpP0.X = P0.X
        dpP0.Y = P2.Y / 2
        dpP1.X = P1.X
        dpP1.Y = dpP0.Y
        ' DrawMarkings gets a line across the full width at half the sleeve length.
        Call DrawMarkings(dpP0, dpP1)

        dpP0.X = P1.X / 2
        dpP0.Y = P2.Y
        ' A rectangle mark sits at the centre of the straight edge at y = SleeveLength.
        Call RectangleMarking(dpP0)
        dpP0.X = P1.X / 2
        dpP0.Y = P2.Y - 3
        gsPieceName = "Sleeve"
        Call DrawText(dpP0, 119)
        ' The overarm length recorded is SleeveLength itself, without the 2 the curved edge dips
        ' below y = 0.
        gdSleeveOverarmLength = P2.Y

        ' As with the curved sleeves, seam allowance is added only when SeamAll is positive. No
        ' SeparatePieces call follows, so the piece stays where it was drawn.
        If udtSetting.SeamAll > 0 Then Call AddSeams(119, colSleeve, True)

    End Sub
#End Region


End Module
