' Drafts two sleeve pattern pieces on CAD layer 119: a gathered puff sleeve and a leg-o'-mutton
' sleeve with an elbow dart. Both work out cap height and bicep half-widths from the module-level
' armhole lengths gdFArmLength and gdBArmLength. They then place cap points Cap1–Cap5 on diagonals
' between the underarm level and the cap top. Next they swing the points about pivots with LinePt
' to spread the cap, and draw arcs and lines through them. All points and lengths are shared
' module-level variables, overwritten on each call. Each procedure ends by setting gdCapDiff,
' gdSleeveSloperYOffset and gdBicepWidth for code that runs later.
Partial Module modSleeves

    Friend Sub PuffSleeve()
        Try
            gbShirtSleeve = False

            FCapline = gdFArmLength
            BCapline = gdBArmLength

            ' Cap height is a share of the average armhole length; e.g. gdFArmLength 9,
            ' gdBArmLength 10 and gdCapIncrement 0.1 give CapHeight 0.6 and Cap = 9.5 * 0.6 = 5.7.
            CapHeight = 0.7 - gdCapIncrement
            Cap = ((BCapline + FCapline) / 2) * CapHeight

            ' Each half-width is the other leg of a right triangle whose hypotenuse is the cap
            ' line and whose height is Cap: sqrt(100 - 32.49) = 8.216 back, sqrt(81 - 32.49) =
            ' 6.965 front, Bicep 15.18. If Cap exceeds a cap line, Math.Sqrt returns NaN without
            ' raising, and NaN flows into every point below.
            BBicep = Math.Sqrt((BCapline ^ 2) - (Cap ^ 2))
            FBicep = Math.Sqrt((FCapline ^ 2) - (Cap ^ 2))
            Bicep = BBicep + FBicep

            ' Elbow is the smaller of the measured bicep less 0.125 and the drafted bicep less
            ' 0.25. Here it only sets the X of PtB.
            If Bicep > udtMeas.Bicep Then
                Elbow = udtMeas.Bicep - 0.125
            Else
                Elbow = Bicep - 0.25
            End If

            FElbow = udtSetting.SleeveElbowCir / 2
            BElbow = udtSetting.SleeveElbowCir / 2
            SlvLength = Cap + udtSetting.SleeveLength + udtSetting.ShoulderHeight

            UArmLength = udtSetting.SleeveLength
            CenterBicep = -(BBicep - (Bicep / 2))

            ShldElbow = UArmLength - udtSetting.SleeveElbowDepth

            ' Picks the hem half-width by cuff code. For cuff codes 1, 4, 12–14 and 19, a placket
            ' other than "Tailored" or "Bias Bound" adds 1 before halving, so a cuff length of 9
            ' gives 5 instead of 4.5. Code 0 or below uses the hem circumference.
            If udtStyle.SleeveCuff > 0 Then
                Select Case udtStyle.SleeveCuff
                    Case 2
                        dHalfWrist = udtSetting.SleeveCuffLength / 2
                    Case 1, 4, 12, 13, 14, 19
                        Select Case udtStyleText.SleevePlacket
                            Case "Tailored", "Bias Bound"
                                dHalfWrist = udtSetting.SleeveCuffLength / 2
                            Case Else
                                dHalfWrist = (udtSetting.SleeveCuffLength + 1) / 2
                        End Select
                    Case 17
                        dHalfWrist = (udtSetting.SleeveHemCir + 1) / 2
                    Case Else
                        dHalfWrist = udtSetting.SleeveHemCir / 2
                End Select
            Else
                dHalfWrist = udtSetting.SleeveHemCir / 2
            End If


            'pts
            dpP0.X = -(BBicep - (BBicep / 8))
            dpP0.Y = UArmLength
            dpP1.X = -(Bicep / 8)
            dpP1.Y = SlvLength
            Distance = BBicep / 8
            Locate(dpP0, dpP1, Distance, Cap1)

            PtA.X = -(BBicep - (BBicep / 2))
            PtA.Y = UArmLength

            PtB.X = -(Elbow / 4)
            PtB.Y = ShldElbow

            PtC.X = -(Bicep / 8)
            PtC.Y = SlvLength

            PtD.X = -(BBicep - (BBicep / 8))
            PtD.Y = UArmLength
            ' Cap2 is where the line through PtA and PtB meets the back diagonal PtC–PtD. Locate
            ' then shifts it by -0.25 relative to PtA.
            FindInt(PtA, PtB, PtC, PtD, Cap2)
            Locate(Cap2, PtA, -0.25, Cap2)

            dpP0.X = -(Bicep / 8)
            dpP0.Y = SlvLength
            dpP1.X = -(BBicep - (BBicep / 8))
            dpP1.Y = UArmLength
            Distance = (Bicep) / 8
            Locate(dpP0, dpP1, Distance, Cap3)

            'FRONT
            dpP0.X = (FBicep / 2) + (FBicep / 4)
            dpP0.Y = UArmLength
            dpP1.X = (Bicep) / 8
            dpP1.Y = SlvLength
            Distance = FBicep / 4
            Locate(dpP0, dpP1, Distance, Cap4)

            dpP0.X = (Bicep) / 8
            dpP0.Y = SlvLength
            dpP1.X = (FBicep / 2) + (FBicep / 4)
            dpP1.Y = UArmLength
            Distance = (Bicep) / 8
            Locate(dpP0, dpP1, Distance, Cap5)

            BUArmPt.X = -BBicep
            BUArmPt.Y = UArmLength

            BElbowPt.X = -BElbow
            BElbowPt.Y = ShldElbow

            BWristPt.X = -dHalfWrist
            BWristPt.Y = BUArmPt.Y - udtSetting.SleeveLength

            'Front
            FUarmPt.X = FBicep
            FUarmPt.Y = UArmLength

            FElbowPt.X = FElbow
            FElbowPt.Y = ShldElbow

            FWristPt.X = dHalfWrist
            FWristPt.Y = BUArmPt.Y - udtSetting.SleeveLength

            ' Gathers scales the total armhole top by SleeveGathers, and GAmount is a quarter of
            ' the excess. Tops totalling 10 with SleeveGathers 1.5 give 15 and 1.25. A factor of 1
            ' gives 0, and a factor below 1 gives a negative spread.
            Gathers = (gdBArmTop + gdFArmTop) * udtSetting.SleeveGathers
            GAmount = (Gathers - (gdBArmTop + gdFArmTop)) / 4

            ' Both pivots sit on Y = 0, under Cap2 and Cap4. Every back point is re-placed about
            ' Pivot1, and every front point about Pivot2.
            Pivot1.X = Cap2.X
            Pivot1.Y = 0

            Pivot2.X = Cap4.X
            Pivot2.Y = 0

            DartAngle = INCHtoRAD(Pivot1, Cap2, GAmount)

            gActiveCAD.SetLayer(-1, 119)
            gActiveCAD.SetColor(-1, colSleeve)

            ' Each move keeps the point's current distance from the pivot and passes an angle of
            ' DartAngle * 1.5, writing the result back into the same variable. Cap1 must be moved
            ' before the arc is drawn through it.
            LegLength = LINELENGTH(Pivot1, BUArmPt)
            LinePt(Pivot1, BUArmPt, LegLength, DartAngle * 1.5, BUArmPt)

            LegLength = LINELENGTH(Pivot1, Cap1)
            LinePt(Pivot1, Cap1, LegLength, DartAngle * 1.5, Cap1)

            dpP1.X = BUArmPt.X + 0.25
            dpP1.Y = BUArmPt.Y + 0.1
            AddArcBP(BUArmPt, dpP1, Cap1)
            ' BCap1 is measured from the moved points, so it feeds the marking placement below.
            BCap1 = LENGTHOFARC(BUArmPt, dpP1, Cap1)

            LegLength = LINELENGTH(Pivot1, Cap2)
            LinePt(Pivot1, Cap2, LegLength, DartAngle * 1.5, Cap2)

            LegLength = LINELENGTH(Pivot1, Cap3)
            LinePt(Pivot1, Cap3, LegLength, DartAngle * 1.5, Cap3)
            AddLineBP(Cap1, Cap3)

            ' The back marking sits along Cap1–Cap3 at whatever gdBArmBot has left after the
            ' underarm arc BCap1.
            Locate(Cap1, Cap3, gdBArmBot - BCap1, P0)
            FilledCircleMarking(P0)

            ' SLEEVE HEADS
            dpP0.X = 0
            ' The sleeve head arc rises 2 above SlvLength and ends at the moved Cap3. The front
            ' arc below reuses the same top.
            dpP0.Y = SlvLength + 2
            dpP1.X = -0.25
            dpP1.Y = SlvLength + 2
            AddArcBP(dpP0, dpP1, Cap3)


            'FRONT
            dpP0.X = 0
            dpP0.Y = SlvLength + 2
            dpP1.X = 0.25
            dpP1.Y = SlvLength + 2
            LegLength = LINELENGTH(Pivot2, Cap5)
            ' Front points are turned by the negated angle, so the two halves spread in opposite
            ' directions.
            LinePt(Pivot2, Cap5, LegLength, -(DartAngle * 1.5), Cap5)
            AddArcBP(dpP0, dpP1, Cap5)

            LegLength = LINELENGTH(Pivot2, Cap4)
            LinePt(Pivot2, Cap4, LegLength, -(DartAngle * 1.5), Cap4)
            AddLineBP(Cap4, Cap5)
            FCap2 = LINELENGTH(Cap4, Cap5)

            LegLength = LINELENGTH(Pivot2, FUarmPt)
            LinePt(Pivot2, FUarmPt, LegLength, -(DartAngle * 1.5), FUarmPt)

            dpP1.X = FUarmPt.X - 0.25
            dpP1.Y = FUarmPt.Y + 0.1
            AddArcBP(Cap4, dpP1, FUarmPt)
            FCap3 = LENGTHOFARC(FUarmPt, dpP1, Cap4)

            ' The front marking uses gdFArmBot and FCap3 the same way, but draws a rectangle
            ' instead of a circle, which tells front from back.
            Locate(Cap4, Cap5, gdFArmBot - FCap3, dpP1)
            FilledRectangleMarking(dpP1)

            ' The wrist points get the same turns as their halves, so the lower sleeve matches the
            ' spread cap before DrawSleeveTreatment runs.
            LegLength = LINELENGTH(Pivot2, FWristPt)
            LinePt(Pivot2, FWristPt, LegLength, -(DartAngle * 1.5), FWristPt)

            LegLength = LINELENGTH(Pivot1, BWristPt)
            LinePt(Pivot1, BWristPt, LegLength, DartAngle * 1.5, BWristPt)

            XOffset = 0
            DrawSleeveTreatment(SlvLength, FUarmPt, BUArmPt, XOffset)

            dpP0.X = 0
            dpP0.Y = SlvLength + 2
            dpP1.X = 0
            dpP1.Y = SlvLength + 2 - 0.25
            ' The centre notch is placed at the raised top, not at SlvLength.
            DrawNotch(dpP0, dpP1)

            dpP0.X = -1
            dpP0.Y = SlvLength - 3

            gsPieceName = udtStyleText.SleeveStyle & " Sleeve"
            DrawText(dpP0, 119)

            ' Seam allowance is added only when SeamAll is positive.
            If udtSetting.SeamAll > 0 Then
                AddSeams(119, colSleeve, True)
            End If

            gdCapDiff = 0
            gdSleeveSloperYOffset = SlvLength
            ' The bicep width is measured between the moved underarm points, so it includes the
            ' spread.
            gdBicepWidth = LINELENGTH(BUArmPt, FUarmPt)

        Catch ex As Exception
            ' The method name is looked up at run time so GeneralError can report where the
            ' failure happened. The exception is not rethrown.
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sProcName, ex)
        End Try

    End Sub

    Friend Sub LegOMuttonSleeve()
        Dim dpBackPivot As Point2d, dpFrontPivot As Point2d
        Try
            gbShirtSleeve = False

            ' Both cap lines get a fixed 0.15 plus SleeveCapEase before the triangle is solved,
            ' which widens the bicep.
            FCapline = gdFArmLength + 0.15 + udtSetting.SleeveCapEase
            BCapline = gdBArmLength + 0.15 + udtSetting.SleeveCapEase

            CapHeight = 0.7 - gdCapIncrement
            ' SleeveCapHeight is added after the ratio, so it raises the cap by its full amount.
            Cap = ((BCapline + FCapline) / 2) * CapHeight + udtSetting.SleeveCapHeight

            BBicep = Math.Sqrt((BCapline ^ 2) - (Cap ^ 2))
            FBicep = Math.Sqrt((FCapline ^ 2) - (Cap ^ 2))
            Bicep = BBicep + FBicep

            If Bicep > udtMeas.Bicep Then
                Elbow = udtMeas.Bicep - 0.125
            Else
                Elbow = Bicep - 0.25
            End If

            ' The elbow is split evenly from Elbow, while PuffSleeve splits SleeveElbowCir
            ' instead.
            FElbow = Elbow / 2
            BElbow = Elbow / 2
            SlvLength = Cap + udtSetting.SleeveLength + udtSetting.ShoulderHeight

            UArmLength = udtSetting.SleeveLength
            CenterBicep = -(BBicep - (Bicep / 2))

            ShldElbow = UArmLength - udtSetting.SleeveElbowDepth
            ' dHalfWrist here is a quarter of the hem circumference. With a hem of 10 it is 2.5.
            dHalfWrist = udtSetting.SleeveHemCir / 4

            gActiveCAD.SetLayer(-1, 119)
            gActiveCAD.SetColor(-1, colSleeve)

            dpP0.X = -(BBicep - (BBicep / 8))
            dpP0.Y = UArmLength
            dpP1.X = -(Bicep / 8)
            dpP1.Y = SlvLength
            Distance = BBicep / 8
            Locate(dpP0, dpP1, Distance, Cap1)

            PtA.X = -(BBicep - (BBicep / 2))
            PtA.Y = UArmLength

            PtB.X = -(Elbow / 4)
            PtB.Y = ShldElbow

            PtC.X = -(Bicep / 8)
            PtC.Y = SlvLength

            PtD.X = -(BBicep - (BBicep / 8))
            PtD.Y = UArmLength
            FindInt(PtA, PtB, PtC, PtD, Cap2)
            Locate(Cap2, PtA, -0.25, Cap2)

            dpP0.X = -(Bicep / 8)
            dpP0.Y = SlvLength
            dpP1.X = -(BBicep - (BBicep / 8))
            dpP1.Y = UArmLength
            Distance = (Bicep) / 8
            Locate(dpP0, dpP1, Distance, Cap3)

            'FRONT
            dpP0.X = (FBicep / 2) + (FBicep / 4)
            dpP0.Y = UArmLength
            dpP1.X = (Bicep) / 8
            dpP1.Y = SlvLength
            Distance = FBicep / 4
            Locate(dpP0, dpP1, Distance, Cap4)

            dpP0.X = (Bicep) / 8
            dpP0.Y = SlvLength
            dpP1.X = (FBicep / 2) + (FBicep / 4)
            dpP1.Y = UArmLength
            Distance = (Bicep) / 8
            Locate(dpP0, dpP1, Distance, Cap5)

            'sleeve heads
            Cap0.X = 0
            Cap0.Y = SlvLength

            'points
            BUArmPt.X = -BBicep
            BUArmPt.Y = UArmLength

            BElbowPt.X = -BElbow
            BElbowPt.Y = ShldElbow

            'front
            FUarmPt.X = FBicep
            FUarmPt.Y = UArmLength

            FElbowPt.X = FElbow
            FElbowPt.Y = ShldElbow

            ' With CenterBicep -0.626 and dHalfWrist 2.5, FWristPt.X is -0.626 + 7.5 = 6.874.
            FWristPt.X = CenterBicep + (dHalfWrist * 3)
            FWristPt.Y = BUArmPt.Y - udtSetting.SleeveLength

            Dim dBackArmLength As Double = LINELENGTH(BUArmPt, BElbowPt)
            ' FUarmPt is re-placed along the FElbowPt–FUarmPt line at the back underarm-to-elbow
            ' length, so both seams match.
            Locate(FElbowPt, FUarmPt, dBackArmLength, FUarmPt)

            dpP0.X = 0
            dpP0.Y = SlvLength
            dpP1.X = 0
            dpP1.Y = 0
            ' DartAngle is derived from 8 along the vertical from the cap top down to the origin.
            DartAngle = INCHtoRAD(dpP0, dpP1, 8)

            ' The pivots sit 3 along each underarm-to-elbow seam, so only the cap swings outward.
            Locate(BUArmPt, BElbowPt, 3, dpBackPivot)
            Locate(FUarmPt, FElbowPt, 3, dpFrontPivot)

            LegLength = LINELENGTH(dpBackPivot, BUArmPt)
            LinePt(dpBackPivot, BUArmPt, LegLength, DartAngle, BUArmPt)

            dpP1.X = BUArmPt.X + 0.25
            dpP1.Y = BUArmPt.Y
            LegLength = LINELENGTH(dpBackPivot, Cap1)
            LinePt(dpBackPivot, Cap1, LegLength, DartAngle, Cap1)
            AddArcBP(BUArmPt, dpP1, Cap1)
            BCap1 = LENGTHOFARC(BUArmPt, dpP1, Cap1)

            LegLength = LINELENGTH(dpBackPivot, Cap2)
            LinePt(dpBackPivot, Cap2, LegLength, DartAngle, Cap2)

            LegLength = LINELENGTH(dpBackPivot, Cap3)
            LinePt(dpBackPivot, Cap3, LegLength, DartAngle, Cap3)
            AddLineBP(Cap1, Cap3)
            BCap2 = LINELENGTH(Cap1, Cap3)

            Locate(Cap1, Cap3, gdBArmBot - BCap1, P0)
            FilledCircleMarking(P0)

            'SLEEVE HEAD
            Cap0.Y = Cap0.Y + 3
            dpP1.X = -0.25
            dpP1.Y = SlvLength + 3
            AddArcBP(Cap0, dpP1, Cap3)
            BCap3 = LENGTHOFARC(Cap0, dpP1, Cap3)
            ' gdBCapLength sums the underarm arc, the straight middle and the head arc, all taken
            ' after the moves.
            gdBCapLength = BCap1 + BCap2 + BCap3

            dpP1.X = 0.25
            dpP1.Y = SlvLength + 3
            LegLength = LINELENGTH(dpFrontPivot, Cap5)
            LinePt(dpFrontPivot, Cap5, LegLength, -DartAngle, Cap5)
            AddArcBP(Cap0, dpP1, Cap5)
            FCap1 = LENGTHOFARC(Cap0, dpP1, Cap5)

            LegLength = LINELENGTH(dpFrontPivot, Cap4)
            LinePt(dpFrontPivot, Cap4, LegLength, -DartAngle, Cap4)
            AddLineBP(Cap4, Cap5)
            FCap2 = LINELENGTH(Cap4, Cap5)

            LegLength = LINELENGTH(dpFrontPivot, FUarmPt)
            LinePt(dpFrontPivot, FUarmPt, LegLength, -DartAngle, FUarmPt)
            dpP1.X = FUarmPt.X - 0.25
            dpP1.Y = FUarmPt.Y
            AddArcBP(Cap4, dpP1, FUarmPt)
            FCap3 = LENGTHOFARC(Cap4, dpP1, FUarmPt)
            ' The front cap length is built the same way from FCap1, FCap2 and FCap3.
            gdFCapLength = FCap1 + FCap2 + FCap3

            Locate(Cap4, Cap5, gdFArmBot - FCap3, dpP1)
            FilledRectangleMarking(dpP1)

            'elbows and wrist
            AddLineBP(FUarmPt, FElbowPt)
            AddLineBP(FElbowPt, FWristPt)

            'wrist points
            LegLength = LINELENGTH(FElbowPt, FWristPt)
            dpP0.X = 0
            dpP0.Y = 0
            dpP1.X = -(BElbow / 2)
            dpP1.Y = ShldElbow

            ' The wrist corners P1 and P2 lie dHalfWrist from the origin, on either side of the
            ' origin–P0 direction at ±gdRAngle.
            Locate(dpP0, dpP1, dHalfWrist, P0)
            LinePt(dpP0, P0, dHalfWrist, gdRAngle, P1)
            LinePt(dpP0, P0, dHalfWrist, -gdRAngle, P2)

            AddLineBP(BUArmPt, BElbowPt)
            Locate(P1, BElbowPt, LegLength, P3)
            dpP0.X = -(BElbow - (BElbow / 2))
            dpP0.Y = ShldElbow
            LegLength = LINELENGTH(dpP0, BElbowPt)
            ' P3 is pulled in to the apex's distance from BElbowPt, so both dart legs drawn from
            ' the apex at -BElbow / 2 have equal length.
            Locate(dpP0, P3, LegLength, P3)

            dpP0.X = -(BElbow - (BElbow / 2))
            dpP0.Y = ShldElbow
            DrawDartLeg(dpP0, BElbowPt)
            DrawDartLeg(dpP0, P3)

            AddLineBP(P1, P3)
            dpP1.X = P2.X + dHalfWrist
            dpP1.Y = P2.Y
            AddArcBP(P1, P2, dpP1)

            dpP1.X = P2.X + dHalfWrist
            dpP1.Y = P2.Y
            AddLineBP(FWristPt, dpP1)

            ' P0 and P1 are reused here. P0 becomes the midpoint of the dart legs, and P1 a point
            ' off P3 at pi minus the leg angle.
            LocateMid(BElbowPt, P3, P0)
            dpP0.X = -(BElbow - (BElbow / 2))
            dpP0.Y = ShldElbow
            dAngle = CalcAngle(dpP0, P3, P1)

            LegLength = LINELENGTH(dpP0, P3)
            LinePt(P3, dpP0, LegLength, 3.14159265358979 - dAngle, P1)

            ' Int1 is where the apex–midpoint line meets the P3–P1 line. Both legs close to it,
            ' and the dart centre runs from the apex to it.
            FindInt(dpP0, P0, P3, P1, Int1)
            AddLineBP(P3, Int1)
            AddLineBP(BElbowPt, Int1)

            dpP0.X = -(BElbow - (BElbow / 2))
            dpP0.Y = ShldElbow

            DrawDartCenter(dpP0, Int1)

            dpP0.X = 0
            dpP0.Y = P2.Y + 1
            dpP1.X = 0
            dpP1.Y = SlvLength - 2
            ' The grainline runs from 1 above P2 to 2 below SlvLength.
            DrawGrainline(dpP0, dpP1)

            dpP0.X = 0
            dpP0.Y = SlvLength + 3
            dpP1.X = 0
            dpP1.Y = SlvLength + 3 - 0.25
            DrawNotch(dpP0, dpP1)

            ' gdBicepWidth is taken after the underarm points were turned about their pivots.
            gdCapDiff = 0
            gdSleeveSloperYOffset = SlvLength
            gdBicepWidth = LINELENGTH(BUArmPt, FUarmPt)

            dpP0.X = -1
            dpP0.Y = SlvLength - 3

            gsPieceName = udtStyleText.SleeveStyle & " Sleeve"
            DrawText(dpP0, 119)

            If udtSetting.SeamAll > 0 Then
                AddSeams(119, colSleeve, True)
            End If

        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sProcName, ex)
        End Try

    End Sub

End Module
