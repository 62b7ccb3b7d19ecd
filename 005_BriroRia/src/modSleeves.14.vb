' Drafts sleeve pattern pieces onto the active CAD drawing: a jacket under-sleeve, a two-piece
' darted split sleeve, a short cap sleeve and a half-circle sleeve. Each routine turns
' measurements and settings held in module-level variables (armhole lengths, cap ease and height,
' sleeve length, elbow and hem circumference) into points in one coordinate frame. In that frame x
' = 0 is the sleeve centre, back points sit at negative x, the bicep line is at y = UArmLength and
' the cap top at SlvLength. Intermediate points live in shared globals such as dpP0, dpP1, P0–P2
' and Cap1–Cap5, which are overwritten step by step, so the order of assignments matters. Pieces
' go on layers 119 and 120, cap seam lengths end up in gdFCapLength and gdBCapLength, and any
' exception is handed to GeneralError with the method name.
Partial Module modSleeves

    ''' <summary>
    ''' Draws the under-sleeve on layer 119 from intersection points supplied by the caller,
    ''' adjusting several of them before use. It also places notches and a lower back-seam
    ''' extension, adds hem and seam allowance lines, sets the cap totals, then flips, labels and
    ''' moves the piece.
    ''' </summary>
    Friend Sub JacketUnderSleeve(Cap1 As Point2d, FUarmPt As Point2d, BUArmPt As Point2d, FCapUnderInt As Point2d, BCapUnderInt As Point2d, FElbowUnderInt As Point2d, BElbowUnderInt As Point2d, FWristUnderInt As Point2d, BWristUnderInt As Point2d, MidBWrist As Point2d)
        Try
            gActiveCAD.SetLayer(-1, 119)
            gActiveCAD.SetColor(-1, colSleeve)

            ' The extra 0.15 is added to the armhole lengths on top of the cap ease, and the cap
            ' depth is 0.7 of the average cap line less gdCapIncrement; for example, caplines of 9
            ' and 10 with no increment give 9.5 × 0.7 = 6.65 plus SleeveCapHeight.
            FCapline = gdFArmLength + 0.15 + udtSetting.SleeveCapEase
            BCapline = gdBArmLength + 0.15 + udtSetting.SleeveCapEase
            CapHeight = 0.7 - gdCapIncrement
            Cap = ((BCapline + FCapline) / 2) * CapHeight + udtSetting.SleeveCapHeight

            UArmLength = udtSetting.SleeveLength

            ' The front elbow point moves 1.5 toward negative x and the back elbow point 0.5
            ' toward positive x; the back wrist point is then set to fixed coordinates rather than
            ' shifted.
            FElbowUnderInt.X -= 1.5
            BElbowUnderInt.X += 0.5
            BWristUnderInt.X = -1.5
            BWristUnderInt.Y = -0.375

            ' Front wrist x is 40% of the hem circumference less 1.5; for example, a hem of 10
            ' gives 2.5.
            FWristUnderInt.X = (udtSetting.SleeveHemCir * 0.4) - 1.5
            FWristUnderInt.Y = 0

            ' LegLength keeps the wrist width, so the front wrist point is re-placed at the same
            ' distance from the back wrist, turned by -gdRAngle from the back wrist-to-elbow
            ' direction.
            LegLength = LINELENGTH(BWristUnderInt, FWristUnderInt)
            Locate(BWristUnderInt, BElbowUnderInt, LegLength, FWristUnderInt)
            LinePt(BWristUnderInt, FWristUnderInt, LegLength, -gdRAngle, FWristUnderInt)

            dpP0.X = 0
            dpP0.Y = UArmLength
            dpP1.X = 0.25
            dpP1.Y = UArmLength
            ' Net effect: FCapUnderInt.X becomes FUarmPt.X − FCapUnderInt.X; for example, 8 and 6
            ' give Fres = 2, then 4, and a new x of 2.
            Dim Fres As Double = FUarmPt.X - FCapUnderInt.X
            Fres = FCapUnderInt.X - Fres
            FCapUnderInt.X = FCapUnderInt.X - Fres
            AddArcBP(dpP0, dpP1, FCapUnderInt)
            FCap3 = LENGTHOFARC(dpP0, dpP1, FCapUnderInt)

            AddArcBP(FCapUnderInt, FElbowUnderInt, FWristUnderInt)
            RectangleMarking(FElbowUnderInt)

            dpP0.X = 0
            dpP0.Y = UArmLength
            dpP1.X = -0.25
            dpP1.Y = UArmLength
            ' Net effect: BCapUnderInt.X becomes |BCapUnderInt.X| − |BUArmPt.X|; for example, −6
            ' and −8 give −2, then −4, and a new x of −2. Cap1.X is rebuilt the same way on the
            ' next lines.
            Fres = Math.Abs(BCapUnderInt.X) - Math.Abs(BUArmPt.X)
            Fres = BCapUnderInt.X - Fres
            BCapUnderInt.X = BCapUnderInt.X - Fres
            Fres = Math.Abs(Cap1.X) - Math.Abs(BUArmPt.X)
            Fres = Cap1.X - Fres
            Cap1.X = Cap1.X - Fres
            AddArcBP(dpP0, dpP1, Cap1)

            AddLineBP(Cap1, BCapUnderInt)

            LegLength = LINELENGTH(Cap1, BCapUnderInt)
            ' The back cap length here is the small arc through the centre plus the straight run
            ' to BCapUnderInt.
            BCap3 = LENGTHOFARC(dpP0, dpP1, Cap1) + LegLength

            Locate(BWristUnderInt, FWristUnderInt, 0.25, MidWrist)
            MidWrist.Y += 0.05
            DrawHemline(BWristUnderInt, FWristUnderInt)

            LegLength = LENGTHOFARC(BCapUnderInt, BElbowUnderInt, BWristUnderInt)
            ' Two circle notches go on the back seam, one measured BUarmLength1 from the cap end
            ' and one BUarmLength2 from the wrist end.
            LocatePtArc(BCapUnderInt, BElbowUnderInt, BWristUnderInt, BUarmLength1, P0)
            CircleMarking(P0)
            LocatePtArc(BWristUnderInt, BElbowUnderInt, BCapUnderInt, BUarmLength2, P0)
            CircleMarking(P0)
            ' P0 lies 4 along the back seam from the wrist. P1 and P2 are offset 2 from P0 and
            ' from the wrist, which gives the lower back-seam outline drawn next.
            LocatePtArc(BWristUnderInt, BElbowUnderInt, BCapUnderInt, 4, P0)
            Locate(P0, BWristUnderInt, 2, P1)
            LinePt(P0, P1, 2, -gdRAngle, P1)
            Locate(BWristUnderInt, P0, 2, P2)
            LinePt(BWristUnderInt, P2, 2, gdRAngle, P2)

            DrawHemlineSeam(P0, P1)
            DrawHemlineSeam(P1, P2)
            DrawMarkings(P0, BWristUnderInt)
            ' SeamAll selects the hem finish: 0 closes the extension with a hem line, a positive
            ' value draws the turned-up hem outline, and a negative value draws neither.
            If udtSetting.SeamAll = 0 Then
                DrawHemline(P2, BWristUnderInt)
            End If
            If udtSetting.SeamAll > 0 Then
                ' Ph points are built with negative hem-width distances and seam-allowance
                ' offsets, then joined P2→Ph3→Ph2→Ph1→Ph0→Ph4 as hem seam lines.
                Locate(P2, P1, -udtSetting.SleeveHemWidth, Ph3)
                Locate(FWristUnderInt, FElbowUnderInt, udtSetting.SeamAll, Ph4)
                Locate(FElbowUnderInt, FWristUnderInt, udtSetting.SeamAll, Ph1)
                LinePt(FWristUnderInt, Ph4, udtSetting.SeamAll, -gdRAngle, Ph4)
                LinePt(FElbowUnderInt, Ph1, udtSetting.SeamAll, gdRAngle, Ph1)
                Locate(Ph4, Ph1, -udtSetting.SleeveHemWidth, Ph0)


                Locate(FWristUnderInt, FElbowUnderInt, -udtSetting.SleeveHemWidth, Ph1)
                Locate(BWristUnderInt, BElbowUnderInt, -udtSetting.SleeveHemWidth, Ph2)

                DrawHemlineSeam(P2, Ph3)
                DrawHemlineSeam(Ph3, Ph2)
                DrawHemlineSeam(Ph2, Ph1)
                DrawHemlineSeam(Ph1, Ph0)
                DrawHemlineSeam(Ph0, Ph4)
            End If

            ' The back seam arc stops at P0 because the section from P0 to the wrist is already
            ' drawn by the extension lines.
            AddArcBP(BCapUnderInt, BElbowUnderInt, P0)
            dpP0.X = 0
            dpP0.Y = UArmLength
            CircleMarking(dpP0)


            dpP0.X = 0
            dpP0.Y = UArmLength - 2
            dpP1.X = 0
            dpP1.Y = MidBWrist.Y + 2
            DrawGrainline(dpP0, dpP1)


            ' FCap1, FCap2, BCap1 and BCap2 are not assigned here, so these totals depend on the
            ' values those globals already hold when this routine runs.
            gdFCapLength = FCap1 + FCap2 + FCap3
            gdBCapLength = BCap1 + BCap2 + BCap3

            Call CalcSleeveCapDiff(FUarmPt, BUArmPt, SlvLength, CapDiff)

            ' Seams are added before FlipSelectedVertical is called, and both calls target layer
            ' 119.
            If udtSetting.SeamAll > 0 Then
                AddSeams(119, colSleeve, True)
            End If
            FlipSelectedVertical(119)

            dpP0.X = -1
            dpP0.Y = gdShWrist - 8

            gsPieceName = udtStyleText.SleeveStyle & " Under Sleeve"
            DrawText(dpP0, 119)

            ' The piece is moved by (15, 0) so it sits apart from the other pieces.
            dpP0.X = 15
            dpP0.Y = 0
            SeparatePieces(119, dpP0)


        Catch ex As Exception
            ' Errors are reported with the method name taken by reflection, and the drawing stops
            ' at the failing step.
            Dim sFnctn As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sFnctn, ex)
            Exit Sub
        End Try
    End Sub

    ''' <summary>
    ''' Drafts a one-piece sloper and splits it into a back piece (layer 119) and a front piece
    ''' (layer 120) along a line through Cap2. It also records the cap seam lengths, bicep width and
    ''' vertical offset in shared globals.
    ''' </summary>
    Friend Sub DartedSplitSleeve()
        Try
            gbShirtSleeve = False
            Call GetSleeveCapline(FCapline, BCapline, CapHeight)

            Cap = ((BCapline + FCapline) / 2) * CapHeight + udtSetting.SleeveCapHeight
            ' Each bicep half-width is the base of a right triangle with the cap line as
            ' hypotenuse and Cap as height. If Cap exceeds a cap line, Math.Sqrt returns NaN and
            ' every point derived from it becomes NaN.
            BBicep = Math.Sqrt(BCapline ^ 2 - Cap ^ 2)
            FBicep = Math.Sqrt(FCapline ^ 2 - Cap ^ 2)

            Bicep = BBicep + FBicep
            ' The elbow reference is capped by the measured bicep. For example, a drafted Bicep of
            ' 14 against a measured 13 gives Elbow 12.875, while a drafted 12 gives 11.75.
            If Bicep > udtMeas.Bicep Then
                Elbow = udtMeas.Bicep - 0.125
            Else
                Elbow = Bicep - 0.25
            End If
            FElbow = udtSetting.SleeveElbowCir / 2
            BElbow = udtSetting.SleeveElbowCir / 2

            SlvLength = Cap + udtSetting.SleeveLength
            UArmLength = udtSetting.SleeveLength

            ' Equivalent to (FBicep − BBicep) / 2; for example, a back of 7 and a front of 6 give
            ' −0.5.
            CenterBicep = -(BBicep - Bicep / 2)

            ShldElbow = UArmLength - udtSetting.SleeveElbowDepth

            dpP0.X = -(BBicep - BBicep / 8)
            dpP0.Y = UArmLength
            dpP1.X = -(Bicep / 8)
            dpP1.Y = SlvLength
            Distance = BBicep / 8

            Locate(dpP0, dpP1, Distance, Cap1)

            PtA.X = -(BBicep - BBicep / 2)
            PtA.Y = UArmLength
            ' PtB uses the Elbow set above from the bicep.
            PtB.X = -(Elbow / 4)
            PtB.Y = ShldElbow
            PtC.X = -(Bicep / 8)
            PtC.Y = SlvLength
            PtD.X = -(BBicep - BBicep / 8)
            PtD.Y = UArmLength
            ' Cap2 is where line A–B crosses line C–D, then it is shifted by the −0.25 passed to
            ' Locate relative to PtA.
            FindInt(PtA, PtB, PtC, PtD, Cap2)
            Locate(Cap2, PtA, -0.25, Cap2)

            dpP0.X = -(Bicep / 8)
            dpP0.Y = SlvLength
            dpP1.X = -(BBicep - BBicep / 8)
            dpP1.Y = UArmLength
            Distance = Bicep / 8

            Locate(dpP0, dpP1, Distance, Cap3)

            dpP0.X = FBicep / 2 + FBicep / 4
            dpP0.Y = UArmLength
            dpP1.X = Bicep / 8
            dpP1.Y = SlvLength
            Distance = FBicep / 4

            Locate(dpP0, dpP1, Distance, Cap4)


            dpP0.X = Bicep / 8
            dpP0.Y = SlvLength
            dpP1.X = FBicep / 2 + FBicep / 4
            dpP1.Y = UArmLength
            Distance = Bicep / 8

            Locate(dpP0, dpP1, Distance, Cap5)

            Wrist = udtSetting.SleeveHemCir / 2
            BUArmPt.X = -BBicep
            BUArmPt.Y = UArmLength
            BElbowPt.X = -BElbow
            BElbowPt.Y = ShldElbow
            BWristPt.X = -Wrist
            ' The wrist lies at y = 0 because it is UArmLength minus the same SleeveLength.
            BWristPt.Y = BUArmPt.Y - udtSetting.SleeveLength


            FUarmPt.X = FBicep
            FUarmPt.Y = UArmLength
            FElbowPt.X = FElbow
            FElbowPt.Y = ShldElbow
            FWristPt.X = Wrist
            FWristPt.Y = BUArmPt.Y - udtSetting.SleeveLength

            gActiveCAD.SetLayer(-1, 119)
            gActiveCAD.SetColor(-1, colSleeve)



            dpP1.X = -(BBicep - 0.25)
            dpP1.Y = BUArmPt.Y
            AddArcBP(BUArmPt, dpP1, Cap1)
            BCap1 = LENGTHOFARC(BUArmPt, dpP1, Cap1)

            ' The split point Cap2 offset by +0.23 in x is rebuilt in five places, and both pieces
            ' meet there, so all five must stay identical.
            dpP0.X = Cap2.X + 0.23
            dpP0.Y = Cap2.Y
            AddLineBP(Cap1, dpP0)


            BCap2 = LINELENGTH(Cap1, dpP0)

            ' Ease markings and balance notches are skipped when ArmholeType is 3.
            If udtStyle.ArmholeType <> 3 Then
                Locate(Cap1, Cap3, 1.5, dpEasePt)
                EaseCircleMarking(dpEasePt)
            End If

            BWristPt.X = BElbowPt.X - 0.5
            BWristPt.Y = BUArmPt.Y - udtSetting.SleeveLength
            AddArcBP(BUArmPt, BElbowPt, BWristPt)

            LegLength = LINELENGTH(BWristPt, FWristPt)
            ' The back hem runs one fifth of the wrist width from BWristPt, and the split line
            ' then rises to elbow height at P2.
            P0.X = BWristPt.X + (LegLength / 5)
            P0.Y = BWristPt.Y
            AddLineBP(BWristPt, P0)
            P1.X = FWristPt.X - (udtSetting.SleeveHemCir - LegLength / 5)
            P1.Y = FWristPt.Y
            LocateMid(P0, P1, P2)
            P2.Y = BElbowPt.Y
            AddLineBP(P0, P2)

            dpP1.X = Cap2.X + 0.23
            dpP1.Y = Cap2.Y
            AddLineBP(P2, dpP1)

            dpP2.X = BWristPt.X + 1.5
            dpP2.Y = BElbowPt.Y + 1

            dpP1.X = BWristPt.X + 1.5
            dpP1.Y = UArmLength - 1
            DrawGrainline(dpP2, dpP1)

            gActiveCAD.SetLayer(-1, 120)
            gActiveCAD.SetColor(-1, colUSleeve)
            FWristPt.X = FElbowPt.X + 0.5
            FWristPt.Y = BUArmPt.Y - udtSetting.SleeveLength
            AddArcBP(FUarmPt, FElbowPt, FWristPt)
            AddLineBP(FWristPt, P1)
            gdFinWrist = udtSetting.SleeveHemCir
            ' The front piece's elbow point sits half the difference between hem circumference and
            ' wrist width to the left of P0. For example, a hem of 12 and a width of 10 put P2 at
            ' P0.X − 1.
            P2.X = P0.X - (udtSetting.SleeveHemCir - LegLength) / 2
            P2.Y = BElbowPt.Y
            AddLineBP(P1, P2)

            dpP1.X = Cap2.X + 0.23
            dpP1.Y = Cap2.Y
            AddLineBP(P2, dpP1)


            dpP0.X = Cap2.X + 0.23
            dpP0.Y = Cap2.Y
            AddLineBP(dpP0, Cap3)
            LegLength = LINELENGTH(dpP0, Cap3)

            dpP0.X = 0
            dpP0.Y = SlvLength
            dpP1.X = -0.25
            dpP1.Y = SlvLength
            AddArcBP(dpP0, dpP1, Cap3)
            ' BCap3 adds the straight run from the split point to Cap3 onto the centre arc, so the
            ' back cap length includes both parts of that edge.
            BCap3 = LENGTHOFARC(dpP0, dpP1, Cap3) + LegLength

            gdBCapLength = BCap1 + BCap2 + BCap3

            dpP0.X = 0
            dpP0.Y = SlvLength
            dpP1.X = 0.25
            dpP1.Y = SlvLength
            AddArcBP(dpP0, dpP1, Cap5)
            FCap1 = LENGTHOFARC(dpP0, dpP1, Cap5)

            AddLineBP(Cap4, Cap5)
            FCap2 = LINELENGTH(Cap4, Cap5)

            dpP1.X = FBicep - 0.25
            dpP1.Y = UArmLength
            AddArcBP(Cap4, dpP1, FUarmPt)
            FCap3 = LENGTHOFARC(Cap4, dpP1, FUarmPt)

            gdFCapLength = FCap1 + FCap2 + FCap3

            If udtStyle.ArmholeType <> 3 Then
                EaseCircleMarking(Cap4)
                ' The front balance notch sits gdFArmBot − FCap3 along Cap4→Cap5, and the back one
                ' sits gdBArmBot − BCap1 along the back cap line, so each notch matches the
                ' armhole length beyond the lower cap section.
                Locate(Cap4, Cap5, gdFArmBot - FCap3, dpP1)
                FilledRectangleMarking(dpP1)
            End If

            If udtStyle.ArmholeType <> 3 Then
                dpP0.X = Cap2.X + 0.23
                dpP0.Y = Cap2.Y
                Locate(Cap1, dpP0, gdBArmBot - BCap1, P0)
                FilledCircleMarking(P0)
            End If

            Call CalcSleeveCapDiff(FUarmPt, BUArmPt, SlvLength, CapDiff)

            ' SlvLength is stored as the sloper's vertical offset, and the bicep width is measured
            ' between the two underarm points.
            gdSleeveSloperYOffset = SlvLength

            gdBicepWidth = LINELENGTH(BUArmPt, FUarmPt)

            ' The grainline and top notch are offset by −CapDiff, the value that CalcSleeveCapDiff
            ' returns just above.
            dpP0.X = -CapDiff
            dpP0.Y = BWristPt.Y + 1
            dpP1.X = -CapDiff
            dpP1.Y = SlvLength - 2
            DrawGrainline(dpP0, dpP1)

            dpP0.X = -CapDiff
            dpP0.Y = SlvLength
            dpP1.X = -CapDiff
            dpP1.Y = SlvLength - 0.25
            DrawNotch(dpP0, dpP1)

            dpP0.X = -1
            dpP0.Y = SlvLength - 3
            gsPieceName = udtStyleText.SleeveStyle & " Sleeve Front"
            DrawText(dpP0, 120)

            dpP0.X = Cap1.X
            dpP0.Y = Cap2.Y - 5
            gsPieceName = udtStyleText.SleeveStyle & " Sleeve Back"
            DrawText(dpP0, 119)

            If udtSetting.SeamAll > 0 Then
                AddSeams(119, colSleeve, True)
            End If

            If udtSetting.SeamAll > 0 Then
                AddSeams(120, colUSleeve, True)
            End If

            ' Only layer 119, the back piece, is moved, by (−3, 0), so it separates from the
            ' front.
            dpP0.X = -3
            dpP0.Y = 0
            SeparatePieces(119, dpP0)

        Catch ex As Exception
            Dim sFnctn As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sFnctn, ex)
            Exit Sub
        End Try
    End Sub


    ''' <summary>
    ''' Drafts a short cap sleeve whose hem runs across the cap at the height of Cap4, so only the
    ''' upper cap is drawn.
    ''' </summary>
    Friend Sub ShortCapSleeve()

        Try
            gbShirtSleeve = False

            FCapline = gdFArmLength + udtSetting.SleeveCapEase
            BCapline = gdBArmLength + udtSetting.SleeveCapEase
            ' A lower cap height factor is used for ArmholeType 2 (0.4) and 3 (0.2) than for other
            ' types (0.6), each reduced by gdCapIncrement.
            Select Case udtStyle.ArmholeType
                Case 2
                    CapHeight = 0.4 - gdCapIncrement
                Case 3
                    CapHeight = 0.2 - gdCapIncrement
                Case Else
                    CapHeight = 0.6 - gdCapIncrement
            End Select
            Cap = ((BCapline + FCapline) / 2) * CapHeight + udtSetting.SleeveCapHeight
            BBicep = Math.Sqrt(BCapline ^ 2 - Cap ^ 2)
            FBicep = Math.Sqrt(FCapline ^ 2 - Cap ^ 2)
            Bicep = BBicep + FBicep
            ' Cap is lowered by 0.5 only after both bicep widths are computed, so the widths come
            ' from the full cap height while the drawn cap uses the lower one.
            Cap -= 0.5

            If Bicep > udtMeas.Bicep Then
                Elbow = udtMeas.Bicep - 0.125
            Else
                Elbow = Bicep - 0.25
            End If

            FElbow = udtSetting.SleeveElbowCir / 2
            BElbow = udtSetting.SleeveElbowCir / 2

            ' Unlike the darted sleeve, the cap top also includes ShoulderHeight.
            SlvLength = Cap + udtSetting.SleeveLength + udtSetting.ShoulderHeight
            UArmLength = udtSetting.SleeveLength

            CenterBicep = -(BBicep - Bicep / 2)

            ShldElbow = UArmLength - udtSetting.SleeveElbowDepth

            dHalfWrist = Bicep / 2

            dpP0.X = -(BBicep - BBicep / 8)
            dpP0.Y = UArmLength
            dpP1.X = -(Bicep / 8)
            dpP1.Y = SlvLength
            Distance = BBicep / 8

            Locate(dpP0, dpP1, Distance, Cap1)

            PtA.X = -(BBicep - BBicep / 2)
            PtA.Y = UArmLength
            PtB.X = -(Elbow / 4)
            PtB.Y = ShldElbow
            PtC.X = -(Bicep / 8)
            PtC.Y = SlvLength
            PtD.X = -(BBicep - BBicep / 8)
            PtD.Y = UArmLength
            FindInt(PtA, PtB, PtC, PtD, Cap2)
            Locate(Cap2, PtA, -0.25, Cap2)

            dpP0.X = -(Bicep / 8)
            dpP0.Y = SlvLength
            dpP1.X = -(BBicep - BBicep / 8)
            dpP1.Y = UArmLength
            Distance = Bicep / 8

            Locate(dpP0, dpP1, Distance, Cap3)

            dpP0.X = FBicep / 2 + FBicep / 4
            dpP0.Y = UArmLength
            dpP1.X = Bicep / 8
            dpP1.Y = SlvLength
            Distance = FBicep / 4

            Locate(dpP0, dpP1, Distance, Cap4)


            dpP0.X = Bicep / 8
            dpP0.Y = SlvLength
            dpP1.X = FBicep / 2 + FBicep / 4
            dpP1.Y = UArmLength
            Distance = Bicep / 8

            Locate(dpP0, dpP1, Distance, Cap5)

            BUArmPt.X = -BBicep
            BUArmPt.Y = UArmLength
            BElbowPt.X = -BElbow
            BElbowPt.Y = ShldElbow

            FUarmPt.X = FBicep
            FUarmPt.Y = UArmLength
            FElbowPt.X = FElbow
            FElbowPt.Y = ShldElbow

            ' The front hem end is the cap point Cap4 itself, which sets the hem height for the
            ' whole piece.
            FWristPt.X = Cap4.X
            FWristPt.Y = Cap4.Y

            MidHem.X = 0
            MidHem.Y = FWristPt.Y + 0.5

            gActiveCAD.SetLayer(-1, 119)
            gActiveCAD.SetColor(-1, colSleeve)

            dpP0.X = 0
            dpP0.Y = FWristPt.Y
            ' The back hem end is where line Cap3–Cap1 crosses the horizontal at the hem height.
            FindInt(Cap3, Cap1, FWristPt, dpP0, BWristPt)
            AddLineBP(BWristPt, Cap3)
            BCap2 = LINELENGTH(BWristPt, Cap3)

            dpP0.X = 0
            dpP0.Y = SlvLength
            dpP1.X = -0.25
            dpP1.Y = SlvLength
            AddArcBP(dpP0, dpP1, Cap3)
            BCap3 = LENGTHOFARC(dpP0, dpP1, Cap3)
            ' Each cap total has only two parts here: the back straight plus its centre arc, and
            ' the front centre arc plus its straight.
            gdBCapLength = BCap2 + BCap3

            ' The back notch sits gdBArmTop − BCap3 along the back straight. The front notch sits
            ' gdFArmTop along the front centre arc.
            Locate(Cap3, BWristPt, gdBArmTop - BCap3, P0)
            FilledCircleMarking(P0)


            dpP0.X = 0
            dpP0.Y = SlvLength
            dpP1.X = 0.25
            dpP1.Y = SlvLength
            AddArcBP(dpP0, dpP1, Cap5)
            FCap1 = LENGTHOFARC(dpP0, dpP1, Cap5)

            LocatePtArc(dpP0, dpP1, Cap5, gdFArmTop, P0)
            FilledRectangleMarking(P0)
            AddLineBP(Cap4, Cap5)
            FCap2 = LINELENGTH(Cap4, Cap5)

            gdFCapLength = FCap1 + FCap2

            ' The hem is an arc through MidHem at x = 0, 0.5 higher than the front hem end, so it
            ' curves between the two cap ends.
            AddArcBP(BWristPt, MidHem, FWristPt)

            ' CapDiff is set to 0 rather than computed, so the grainline and notch stay on x = 0.
            CapDiff = 0

            dpP0.X = 0
            dpP0.Y = SlvLength - 1
            dpP1.X = 0
            dpP1.Y = SlvLength - 2
            DrawGrainline(dpP0, dpP1)
            dpP0.X = 0
            dpP0.Y = SlvLength
            dpP1.X = 0
            dpP1.Y = SlvLength - 0.25
            DrawNotch(dpP0, dpP1)

            dpP0.X = -1
            dpP0.Y = SlvLength - 1
            gsPieceName = udtStyleText.SleeveStyle & " Sleeve"
            DrawText(dpP0, 119)
            If udtSetting.SeamAll > 0 Then
                AddSeams(119, colSleeve, True)
            End If

        Catch ex As Exception
            Dim sFnctn As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sFnctn, ex)
            Exit Sub
        End Try
    End Sub

    ''' <summary>
    ''' Draws a flat half-ring sleeve on layer 119: an inner semicircle sized to the armhole and an
    ''' outer arc one sleeve length further out, joined by straight ends.
    ''' </summary>
    Friend Sub HalfCircleSleeve()
        Try
            gbShirtSleeve = False
            Dim dRadius As Double
            Dim iLength As Integer

            gActiveCAD.SetLayer(-1, 119)
            gActiveCAD.SetColor(-1, colSleeve)

            ' Dividing by 2π and doubling gives (front + back armhole) / π, the radius of a half
            ' circle whose arc equals the armhole. For example, a total of 18.85 gives a radius of
            ' about 6.
            dRadius = (gdFArmLength + gdBArmLength) / 6.28318530717958 * 2
            ' CInt rounds the sleeve length to a whole number, with halves going to the even
            ' value, so 10.5 becomes 10 and 11.5 becomes 12.
            iLength = CInt(udtSetting.SleeveLength)

            ' The inner arc runs from (−r, L) through (0, L − r) to (r, L), which is a semicircle
            ' centred at (0, L).
            dpP0.X = -dRadius
            dpP0.Y = iLength
            dpP1.X = 0
            dpP1.Y = iLength - dRadius
            dpP2.X = dRadius
            dpP2.Y = iLength
            AddArcBP(dpP0, dpP1, dpP2)

            dpP0.X = -dRadius
            dpP0.Y = iLength
            dpP1.X = -(dRadius + iLength)
            dpP1.Y = iLength
            AddLineBP(dpP0, dpP1)

            dpP0.X = dRadius
            dpP0.Y = iLength
            dpP1.X = dRadius + iLength
            dpP1.Y = iLength
            AddLineBP(dpP0, dpP1)

            ' The outer arc has radius r + L about the same centre, so its lowest point is L − (r
            ' + L) = −r, and the band is exactly L wide.
            dpP0.X = -(dRadius + iLength)
            dpP0.Y = iLength
            dpP1.X = 0
            dpP1.Y = -dRadius
            dpP2.X = iLength + dRadius
            dpP2.Y = iLength
            AddArcBP(dpP0, dpP1, dpP2)

            dpP0.X = 5
            dpP0.Y = iLength - 2
            gsPieceName = "Half Circle Sleeve"
            DrawText(dpP0, 119)
            If udtSetting.SeamAll > 0 Then
                AddSeams(119, colSleeve, True)
            End If
        Catch ex As Exception
            Dim sFnctn As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sFnctn, ex)
            Exit Sub
        End Try
    End Sub

End Module
