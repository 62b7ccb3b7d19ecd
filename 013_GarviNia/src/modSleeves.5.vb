' Drafts two sleeve patterns onto the active CAD drawing from measurements and settings held in
' shared globals and records. Both routines take front and back cap lines from the armhole lengths
' and set the cap height as a fraction of their average. Each half-bicep is then solved as the
' remaining leg of a right triangle. They place cap points, turn them about pivots on the underarm
' side by DartAngle, and draw arcs and lines. Results such as bicep width and a Y offset are
' written back into globals. JulietSleeve splits the sleeve into an upper piece (layer 120) and a
' lower piece (layer 119) with an elbow dart, while DartedCapSleeve draws one piece on layer 119
' with three cap darts; both pass any exception to GeneralError.
Partial Module modSleeves

    ''' <summary>
    ''' Coordinates put the wrist at Y = 0, the underarm at Y = SleeveLength and the cap crown at
    ''' SlvLength; back points take negative X and front points positive X about the centre line X =
    ''' 0.
    ''' </summary>
    Friend Sub JulietSleeve()
        Dim a, b, c As Point2d
        Try
            gbShirtSleeve = False

            ' Both cap lines get an extra 0.15 besides the ease. Example: armhole lengths 8 front
            ' and 8.5 back with ease 0.5 give FCapline 8.65 and BCapline 9.15.
            FCapline = gdFArmLength + 0.15 + udtSetting.SleeveCapEase
            BCapline = gdBArmLength + 0.15 + udtSetting.SleeveCapEase

            ' With gdCapIncrement 0.1 the cap is 0.6 of the average cap line, so the example gives
            ' Cap = 8.9 × 0.6 = 5.34 plus any SleeveCapHeight.
            CapHeight = 0.7 - gdCapIncrement

            Cap = (BCapline + FCapline) / 2 * CapHeight + udtSetting.SleeveCapHeight

            ' The cap line is the hypotenuse and Cap the height: sqrt(9.15² − 5.34²) ≈ 7.43 back,
            ' ≈ 6.81 front, Bicep ≈ 14.24. If Cap exceeds a cap line, Math.Sqrt returns NaN
            ' without throwing, so the Catch block is not reached and NaN flows into the points.
            BBicep = Math.Sqrt(BCapline ^ 2 - Cap ^ 2)
            FBicep = Math.Sqrt(FCapline ^ 2 - Cap ^ 2)
            Bicep = BBicep + FBicep
            ' Elbow is kept just under the measured bicep: a 13 measurement against a drafted
            ' 14.24 gives 12.875; otherwise it is a quarter under the drafted bicep.
            If Bicep > udtMeas.Bicep Then
                Elbow = udtMeas.Bicep - 0.125
            Else
                Elbow = Bicep - 0.25
            End If

            FElbow = Elbow / 2
            BElbow = Elbow / 2
            ' UArmLength equals SleeveLength, so the wrist line (FWristPt.Y) lands at Y = 0.
            SlvLength = (Cap + udtSetting.SleeveLength + udtSetting.ShoulderHeight)
            UArmLength = udtSetting.SleeveLength

            ' Equals (FBicep − BBicep) / 2, the X of the bicep midpoint, about −0.31 in the
            ' example.
            CenterBicep = -(BBicep - Bicep / 2)
            ' Elbow level is one above half the underarm height, e.g. 9.5 for a sleeve length of
            ' 17.
            ShldElbow = UArmLength / 2 + 1
            ' A quarter of the hem circumference; the front wrist sits three of these right of
            ' CenterBicep.
            dHalfWrist = udtSetting.SleeveHemCir / 4

            ' Cap1, Cap3, Cap4 and Cap5 are each found along a guide running between the underarm
            ' level and the crown at ±Bicep/8, using an eighth or a quarter of a bicep measure as
            ' the distance.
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

            ' Cap2 comes from crossing line PtA–PtB (back bicep midpoint toward the elbow guide)
            ' with PtC–PtD. It is then moved by −0.25 relative to PtA, with the same variable as
            ' both input and output.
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

            Cap0.X = 0
            Cap0.Y = SlvLength

            BUArmPt.X = -BBicep
            BUArmPt.Y = UArmLength
            BElbowPt.X = -BElbow
            BElbowPt.Y = ShldElbow
            FUarmPt.X = FBicep
            FUarmPt.Y = UArmLength
            FElbowPt.X = FElbow
            FElbowPt.Y = ShldElbow
            FWristPt.X = CenterBicep + (dHalfWrist * 3)
            FWristPt.Y = BUArmPt.Y - udtSetting.SleeveLength

            dpP0.X = 0
            dpP0.Y = SlvLength
            dpP1.X = 0
            dpP1.Y = 0
            ' DartAngle comes from the vertical centre line and the value 8; it is used as is
            ' about pivot a on the back and negated about pivot b on the front.
            DartAngle = INCHtoRAD(dpP0, dpP1, 8)

            ' Pivots a and b lie 3 along the underarm-to-elbow lines and become the lower corners
            ' of the upper sleeve.
            Locate(BUArmPt, BElbowPt, 3, a)
            Locate(FUarmPt, FElbowPt, 3, b)

            gActiveCAD.SetLayer(-1, 120)
            gActiveCAD.SetColor(-1, colUSleeve)

            ' Each back point is re-placed by LinePt from a, using its current distance from a, so
            ' the turn must come before any arc or length uses the point. BUArmPt is overwritten
            ' here and stays turned for the bicep width at the end.
            LegLength = LINELENGTH(a, BUArmPt)
            LinePt(a, BUArmPt, LegLength, DartAngle, BUArmPt)
            dpP1.X = BUArmPt.X + 0.25
            dpP1.Y = BUArmPt.Y
            LegLength = LINELENGTH(a, Cap1)
            LinePt(a, Cap1, LegLength, DartAngle, Cap1)

            AddArcBP(BUArmPt, dpP1, Cap1)
            BCap1 = LENGTHOFARC(BUArmPt, dpP1, Cap1)
            LegLength = LINELENGTH(a, Cap2)
            LinePt(a, Cap2, LegLength, DartAngle, Cap2)
            LegLength = LINELENGTH(a, Cap3)
            LinePt(a, Cap3, LegLength, DartAngle, Cap3)
            AddLineBP(Cap1, Cap3)
            BCap2 = LINELENGTH(Cap1, Cap3)

            ' The back notch falls gdBArmBot − BCap1 along Cap1→Cap3, e.g. 3 − 1.2 = 1.8 past
            ' Cap1.
            Locate(Cap1, Cap3, gdBArmBot - BCap1, P0)

            FilledCircleMarking(P0)
            ' The crown is raised 3 before the top arcs, matching the notch at SlvLength + 3; back
            ' and front arcs meet there through helper points at ±0.25.
            Cap0.Y = Cap0.Y + 3
            dpP1.X = -0.25
            dpP1.Y = SlvLength + 3
            AddArcBP(Cap0, dpP1, Cap3)
            BCap3 = LENGTHOFARC(Cap0, dpP1, Cap3)

            ' Back and front cap totals are each the sum of three measured segments, stored in
            ' globals.
            gdBCapLength = BCap1 + BCap2 + BCap3

            dpP1.X = 0.25
            dpP1.Y = SlvLength + 3
            LegLength = LINELENGTH(b, Cap5)
            LinePt(b, Cap5, LegLength, -DartAngle, Cap5)
            AddArcBP(Cap0, dpP1, Cap5)
            FCap1 = LENGTHOFARC(Cap0, dpP1, Cap5)
            LegLength = LINELENGTH(b, Cap4)
            LinePt(b, Cap4, LegLength, -DartAngle, Cap4)
            AddLineBP(Cap4, Cap5)
            FCap2 = LINELENGTH(Cap4, Cap5)
            LegLength = LINELENGTH(b, FUarmPt)
            LinePt(b, FUarmPt, LegLength, -DartAngle, FUarmPt)
            dpP1.X = FUarmPt.X - 0.25
            dpP1.Y = FUarmPt.Y
            AddArcBP(Cap4, dpP1, FUarmPt)
            FCap3 = LENGTHOFARC(Cap4, dpP1, FUarmPt)
            gdFCapLength = FCap1 + FCap2 + FCap3

            ' Same rule as the back notch: gdFArmBot minus the lower arc FCap3, measured along
            ' Cap4→Cap5.
            Locate(Cap4, Cap5, gdFArmBot - FCap3, dpP1)
            FilledRectangleMarking(dpP1)


            AddLineBP(FUarmPt, b)
            AddLineBP(BUArmPt, a)

            ' Style 35 closes the bottom with a V whose point is 4 below the midpoint of a and b;
            ' other styles use an arc rising 1 through X = 0. The same edge is drawn again on
            ' layer 119 so both pieces share it.
            Select Case udtStyle.SleeveStyle
                Case 35
                    LocateMid(a, b, c)
                    c.Y = c.Y - 4
                    AddLineBP(a, c)
                    AddLineBP(b, c)
                Case Else
                    dpP1.X = 0
                    dpP1.Y = a.Y + 1
                    AddArcBP(a, dpP1, b)
            End Select

            dpP0.X = 0
            dpP0.Y = SlvLength - 1
            dpP1.X = 0
            dpP1.Y = a.Y + 2
            DrawGrainline(dpP0, dpP1)
            dpP0.X = 0
            dpP0.Y = SlvLength + 3
            dpP1.X = 0
            dpP1.Y = SlvLength + 3 - 0.25
            DrawNotch(dpP0, dpP1)

            dpP0.X = -1
            dpP0.Y = SlvLength - 3
            gsPieceName = udtStyleText.SleeveStyle & " Upper Sleeve"
            DrawText(dpP0, 120)

            ' Lower sleeve: shared bottom edge, front seam from b through the front elbow to the
            ' wrist, back seam with an elbow dart.
            gActiveCAD.SetLayer(-1, 119)
            gActiveCAD.SetColor(-1, colSleeve)

            Select Case udtStyle.SleeveStyle
                Case 35
                    LocateMid(a, b, c)
                    c.Y = c.Y - 4
                    AddLineBP(a, c)
                    AddLineBP(b, c)
                Case Else
                    dpP1.X = 0
                    dpP1.Y = a.Y + 1
                    AddArcBP(a, dpP1, b)
            End Select

            AddLineBP(b, FElbowPt)
            AddLineBP(FElbowPt, FWristPt)
            ' The front elbow-to-wrist length is kept so the back seam below is given the same
            ' length from P1.
            LegLength = LINELENGTH(FElbowPt, FWristPt)
            dpP0.X = 0
            dpP0.Y = 0
            dpP1.X = -(BElbow / 2)
            dpP1.Y = ShldElbow
            ' Hem corners P1 and P2 lie dHalfWrist from the origin, turned by ±gdRAngle from the
            ' direction toward the back elbow guide.
            Locate(dpP0, dpP1, dHalfWrist, P0)

            LinePt(dpP0, P0, dHalfWrist, gdRAngle, P1)
            LinePt(dpP0, P0, dHalfWrist, -gdRAngle, P2)

            AddLineBP(a, BElbowPt)
            Locate(P1, BElbowPt, LegLength, P3)
            ' -(BElbow − BElbow/2) is −BElbow/2, the dart apex. P3 is moved to BElbowPt's distance
            ' from the apex, so both legs are BElbow/2 long, e.g. 3.22 for Elbow 12.875.
            dpP0.X = -(BElbow - BElbow / 2)
            dpP0.Y = ShldElbow
            LegLength = LINELENGTH(dpP0, BElbowPt)
            Locate(dpP0, P3, LegLength, P3)
            dpP0.X = -(BElbow - BElbow / 2)
            dpP0.Y = ShldElbow
            DrawDartLeg(dpP0, BElbowPt)
            DrawDartLeg(dpP0, P3)
            AddLineBP(P1, P3)
            ' The hem arc runs from P1 through P2 to a point dHalfWrist right of P2, and the front
            ' wrist joins that same point.
            dpP1.X = P2.X + dHalfWrist
            dpP1.Y = P2.Y
            AddArcBP(P1, P2, dpP1)
            dpP1.X = P2.X + dHalfWrist
            dpP1.Y = P2.Y
            AddLineBP(FWristPt, dpP1)

            ' P1 is reused once the hem is drawn: it is placed from P3 at the leg length with
            ' angle π − dAngle. Int1, where the apex-to-midpoint line meets P3→P1, is the peak of
            ' the dart's closing lines.
            LocateMid(BElbowPt, P3, P0)
            dpP0.X = -(BElbow - BElbow / 2)
            dpP0.Y = ShldElbow
            dAngle = CalcAngle(dpP0, P3, P1)
            LegLength = LINELENGTH(dpP0, P3)
            LinePt(P3, dpP0, LegLength, 3.14159265358979 - dAngle, P1)
            FindInt(dpP0, P0, P3, P1, Int1)
            AddLineBP(P3, Int1)
            AddLineBP(BElbowPt, Int1)
            dpP0.X = -(BElbow - BElbow / 2)
            dpP0.Y = ShldElbow
            DrawDartCenter(dpP0, Int1)

            ' For style 35 the grainline starts 1 below the V point (c is set only in that
            ' branch); otherwise it starts at a's level. Either way it ends at Y = 2.
            Select Case udtStyle.SleeveStyle
                Case 35
                    dpP0.X = 0
                    dpP0.Y = c.Y - 1
                Case Else
                    dpP0.X = 0
                    dpP0.Y = a.Y
            End Select


            dpP1.X = 0
            dpP1.Y = 2
            DrawGrainline(dpP0, dpP1)

            dpP0.X = -1
            dpP0.Y = ShldElbow - 3
            gsPieceName = udtStyleText.SleeveStyle & " Lower Sleeve"
            DrawText(dpP0, 119)

            ' gdBicepWidth is measured between the turned underarm points, so it can differ from
            ' Bicep.
            gdCapDiff = 0
            gdSleeveSloperYOffset = SlvLength
            gdBicepWidth = LINELENGTH(BUArmPt, FUarmPt)

            ' SeparatePieces is called on layer 120 with offset (0, 3) only after both seam
            ' passes.
            If udtSetting.SeamAll > 0 Then AddSeams(119, colSleeve, True)
            If udtSetting.SeamAll > 0 Then AddSeams(120, colUSleeve, True)

            dpP0.X = 0
            dpP0.Y = 3
            SeparatePieces(120, dpP0)

        Catch ex As Exception
            ' The error is reported with the method name and not rethrown, so anything already
            ' drawn remains.
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sProcName, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Single-piece sleeve with a dart in each side of the cap and one at the crown; the cap lines
    ''' carry only the cap ease.
    ''' </summary>
    Friend Sub DartedCapSleeve()
        Try
            gbShirtSleeve = False

            FCapline = gdFArmLength + udtSetting.SleeveCapEase
            BCapline = gdBArmLength + udtSetting.SleeveCapEase

            CapHeight = 0.7 - gdCapIncrement

            Cap = (BCapline + FCapline) / 2 * CapHeight + udtSetting.SleeveCapHeight

            BBicep = Math.Sqrt(BCapline ^ 2 - Cap ^ 2)
            FBicep = Math.Sqrt(FCapline ^ 2 - Cap ^ 2)
            Bicep = BBicep + FBicep
            If Bicep > udtMeas.Bicep Then
                Elbow = udtMeas.Bicep - 0.125
            Else
                Elbow = Bicep - 0.25
            End If

            ' Each elbow half is half of SleeveElbowCir; Elbow still steers the Cap2 guide.
            FElbow = udtSetting.SleeveElbowCir / 2
            BElbow = udtSetting.SleeveElbowCir / 2
            SlvLength = (Cap + udtSetting.SleeveLength + udtSetting.ShoulderHeight)
            UArmLength = udtSetting.SleeveLength

            CenterBicep = -(BBicep - Bicep / 2)
            ' Elbow level is SleeveElbowDepth below the underarm.
            ShldElbow = UArmLength - udtSetting.SleeveElbowDepth

            ' dHalfWrist is half the smaller of hem circumference and drafted bicep: Bicep 14.24
            ' with hem 10 gives 5; hem 16 gives 7.12.
            If Bicep > udtSetting.SleeveHemCir Then
                dHalfWrist = udtSetting.SleeveHemCir / 2
            Else
                dHalfWrist = Bicep / 2
            End If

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

            Cap0.X = 0
            ' The crown is raised 1.25, the depth of the crown dart drawn later.
            Cap0.Y = SlvLength + 1.25

            BUArmPt.X = -BBicep
            BUArmPt.Y = UArmLength
            BElbowPt.X = -BElbow
            BElbowPt.Y = ShldElbow
            BWristPt.X = -dHalfWrist
            BWristPt.Y = BUArmPt.Y - udtSetting.SleeveLength
            FUarmPt.X = FBicep
            FUarmPt.Y = UArmLength
            FElbowPt.X = FElbow
            FElbowPt.Y = ShldElbow
            FWristPt.X = dHalfWrist
            FWristPt.Y = BUArmPt.Y - udtSetting.SleeveLength

            gActiveCAD.SetLayer(-1, 119)
            gActiveCAD.SetColor(-1, colSleeve)

            dpP1.X = 0.0#
            dpP1.Y = BUArmPt.Y
            ' DartAngle comes from the underarm line and the value 2, and the pivots are copies of
            ' the underarm points, which are not turned here.
            DartAngle = INCHtoRAD(BUArmPt, dpP1, 2)

            Dim Pivot As Point2d
            Pivot.X = BUArmPt.X
            Pivot.Y = BUArmPt.Y
            Pivot2.X = FUarmPt.X
            Pivot2.Y = FUarmPt.Y

            Dim Top As Point2d
            Top.X = 0
            Top.Y = UArmLength + 1.25

            dpP1.X = BUArmPt.X + 0.25
            dpP1.Y = BUArmPt.Y
            LegLength = LINELENGTH(Pivot, Cap1)
            LinePt(Pivot, Cap1, LegLength, DartAngle, Cap1)
            AddArcBP(BUArmPt, dpP1, Cap1)
            BCap1 = LENGTHOFARC(BUArmPt, dpP1, Cap1)

            LegLength = LINELENGTH(Pivot, Cap2)
            LinePt(Pivot, Cap2, LegLength, DartAngle, Cap2)

            LegLength = LINELENGTH(Pivot, Cap3)
            LinePt(Pivot, Cap3, LegLength, DartAngle, Cap3)

            ' Here Cap1–Cap2–Cap3 is an arc, and the back notch is found along it.
            AddArcBP(Cap1, Cap2, Cap3)
            LocatePtArc(Cap1, Cap2, Cap3, gdBArmBot - BCap1, P0)

            FilledCircleMarking(P0)

            dpP1.X = -0.25
            dpP1.Y = Cap0.Y
            LegLength = LENGTHOFARC(Cap0, dpP1, Cap3)

            ' With an arc length of 6, P0 and P1 sit at 2.375 and 3.625 (a 1.25 opening about the
            ' middle). P2 and P3, at 2.125 and 3.875, are through-points for the arc pieces on
            ' either side.
            LocatePtArc(Cap0, dpP1, Cap3, LegLength / 2 - 0.625, P0)
            LocatePtArc(Cap0, dpP1, Cap3, LegLength / 2 + 0.625, P1)
            LocatePtArc(Cap0, dpP1, Cap3, LegLength / 2 - 0.875, P2)
            LocatePtArc(Cap0, dpP1, Cap3, LegLength / 2 + 0.875, P3)

            ' dpP1 becomes the arc midpoint; Top is 1.25 from it toward (0, UArmLength + 1.25),
            ' and P4 uses −0.125, the opposite sign.
            LocateMidArc(Cap0, dpP1, Cap3, dpP1)

            dpP0.X = 0
            dpP0.Y = UArmLength + 1.25
            Locate(dpP1, dpP0, 1.25, Top)

            DrawDartLeg(P0, Top)
            DrawDartLeg(P1, Top)

            Locate(dpP1, dpP0, -0.125, P4)
            AddLineBP(P0, P4)
            AddLineBP(P1, P4)

            AddArcBP(Cap3, P3, P1)

            ' The back cap stops at X = −0.625 and the front at 0.625, leaving the crown dart 1.25
            ' wide; its legs meet 1.25 below Cap0 and its closing lines peak 0.125 above.
            dpP0.X = -0.625
            dpP0.Y = Cap0.Y
            AddArcBP(P0, P2, dpP0)

            dpP0.X = -0.625
            dpP0.Y = Cap0.Y
            dpP1.X = 0
            dpP1.Y = Cap0.Y - 1.25
            dpP2.X = 0.625
            dpP2.Y = Cap0.Y
            DrawDartLeg(dpP0, dpP1)
            DrawDartLeg(dpP2, dpP1)
            dpP1.X = 0
            dpP1.Y = Cap0.Y + 0.125
            AddLineBP(dpP0, dpP1)
            AddLineBP(dpP2, dpP1)

            dpP1.X = 0.625
            dpP1.Y = Cap0.Y

            ' The front dart repeats the back steps with Pivot2 and −DartAngle; Cap5 must be
            ' turned before its arc length is taken.
            LegLength = LINELENGTH(Pivot2, Cap5)
            LinePt(Pivot2, Cap5, LegLength, -DartAngle, Cap5)
            dpP1.X = 0.25
            dpP1.Y = Cap0.Y
            LegLength = LENGTHOFARC(Cap0, dpP1, Cap5)

            LocatePtArc(Cap0, dpP1, Cap5, LegLength / 2 - 0.625, P0)
            LocatePtArc(Cap0, dpP1, Cap5, LegLength / 2 + 0.625, P1)
            LocatePtArc(Cap0, dpP1, Cap5, LegLength / 2 - 0.875, P2)
            LocatePtArc(Cap0, dpP1, Cap5, LegLength / 2 + 0.875, P3)
            LocateMidArc(Cap0, dpP1, Cap5, dpP1)

            dpP0.X = 0
            dpP0.Y = UArmLength + 1.25
            Locate(dpP1, dpP0, 1.25, Top)
            DrawDartLeg(P0, Top)
            DrawDartLeg(P1, Top)
            Locate(dpP1, dpP0, -0.125, P4)

            AddLineBP(P0, P4)
            AddLineBP(P1, P4)

            AddArcBP(Cap5, P3, P1)
            dpP0.X = 0.625
            dpP0.Y = Cap0.Y

            AddArcBP(P0, P2, dpP0)

            ' Cap4 is turned only now, before the Cap4–Cap5 line and lower arc use it.
            LegLength = LINELENGTH(Pivot2, Cap4)
            LinePt(Pivot2, Cap4, LegLength, -DartAngle, Cap4)

            AddLineBP(Cap4, Cap5)
            dpP1.X = FUarmPt.X - 0.25
            dpP1.Y = FUarmPt.Y

            AddArcBP(Cap4, dpP1, FUarmPt)
            FCap3 = LENGTHOFARC(Cap4, dpP1, FUarmPt)

            Locate(Cap4, Cap5, gdFArmBot - FCap3, dpP1)
            FilledRectangleMarking(dpP1)

            XOffset = 0
            ' XOffset is reset to 0 before DrawSleeveTreatment gets the unturned underarm points.
            DrawSleeveTreatment(SlvLength, FUarmPt, BUArmPt, XOffset)

            gdCapDiff = 0

            gdSleeveSloperYOffset = SlvLength
            gdBicepWidth = LINELENGTH(BUArmPt, FUarmPt)

            dpP0.X = -1
            dpP0.Y = SlvLength - 3
            gsPieceName = udtStyleText.SleeveStyle & " Sleeve"
            DrawText(dpP0, 119)

            ' All drawing here went to layer 119, the only layer seamed.
            If udtSetting.SeamAll > 0 Then AddSeams(119, colSleeve, True)

        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sProcName, ex)
        End Try
    End Sub
End Module
