' Two routines draft sleeve patterns into the active CAD drawing from the armhole lengths,
' settings and measurements held in shared module state. One draws a two-piece sleeve: an upper
' piece on layer 120 above the pivot line, and a lower piece on layer 119 with a back elbow dart.
' The other draws a single sleeve on layer 119 with darts shaped into its cap. Both use Pythagoras
' to get the cap height and the back and front bicep half-widths, place cap guide points with
' Locate and FindInt, then turn the back points by DartAngle about Pivot1 and the front points by
' −DartAngle about Pivot2. Scratch points such as dpP0, dpP1 and P0 to P4 are shared and
' overwritten again and again, so the order of the steps decides which value each call sees.
Option Strict Off
Option Explicit On
Partial Module modSleeves

    ''' <summary>
    ''' Builds the upper and lower sleeve pieces and stores the cap lengths and bicep width in
    ''' globals; any exception is passed to GeneralError and is not rethrown.
    ''' </summary>
    Friend Sub JulietSleeve()
        Try
            gbShirtSleeve = False

            '** Determine Sleeve elements from front armscoop and back
            FCapline = gdFArmLength + 15 / 100 + udtSetting.SleeveCapEase
            BCapline = gdBArmLength + 15 / 100 + udtSetting.SleeveCapEase
            CapHeight = (7 / 10 - gdCapIncrement)
            ' Example: BCapline 9, FCapline 8.5 and gdCapIncrement 0 give CapHeight 0.7, so Cap =
            ' 8.75 × 0.7 = 6.125 before the cap height setting is added.
            Cap = ((BCapline + FCapline) / 2) * CapHeight + udtSetting.SleeveCapHeight
            ' Each half-width is the remaining leg of a right triangle with the cap line as
            ' hypotenuse and Cap as height; with 9 and 6.125, BBicep = √(81 − 37.52) ≈ 6.59. If
            ' Cap is larger than a cap line, Math.Sqrt returns NaN, and every point derived from
            ' it becomes NaN.
            BBicep = Math.Sqrt(BCapline ^ 2 - Cap ^ 2)
            FBicep = Math.Sqrt(FCapline ^ 2 - Cap ^ 2)
            Bicep = (BBicep + FBicep)
            ' Elbow is tied to the measured bicep when the drafted bicep is wider than that
            ' measurement; otherwise it is the drafted bicep less a quarter.
            If Bicep > udtMeas.Bicep Then
                Elbow = (udtMeas.Bicep - 1 / 8)
            Else
                Elbow = Bicep - 1 / 4
            End If
            FElbow = Elbow / 2
            BElbow = Elbow / 2


            ''''''LOCATE ELBOW AND WRIST POINTS
            SlvLength = (Cap + udtSetting.SleeveLength)
            UArmLength = udtSetting.SleeveLength
            ' This equals (FBicep − BBicep) / 2, the x of the bicep midpoint measured from the cap
            ' centre line at x = 0.
            CenterBicep = -(BBicep - Bicep / 2)
            ' The elbow line sits one unit above halfway between the hem and the underarm.
            ShldElbow = (UArmLength / 2) + 1
            Wrist = (udtSetting.SleeveHemCir / 4)

            '*** Calc Diagonals
            'FRONT and BACK
            dpP0.X = -(BBicep - BBicep / 8)
            dpP0.Y = UArmLength
            dpP1.X = -(Bicep / 8)
            dpP1.Y = SlvLength
            Distance = BBicep / 8
            Locate(dpP0, dpP1, Distance, Cap1)

            'FRONT
            PtA.X = -(BBicep - BBicep / 2)
            PtA.Y = UArmLength
            PtB.X = -(Elbow / 4)
            PtB.Y = ShldElbow
            PtC.X = -(Bicep / 8)
            PtC.Y = SlvLength
            PtD.X = -(BBicep - BBicep / 8)
            PtD.Y = UArmLength
            ' Cap2 is where the line PtA–PtB crosses the back diagonal PtC–PtD; Cap2 is then
            ' shifted a quarter along its line to PtA.
            FindInt(PtA, PtB, PtC, PtD, Cap2)
            Locate(Cap2, PtA, -1 / 4, Cap2)

            'BACK
            dpP0.X = -(Bicep / 8)
            dpP0.Y = SlvLength
            dpP1.X = -(BBicep - BBicep / 8)
            dpP1.Y = UArmLength
            Distance = Bicep / 8
            Locate(dpP0, dpP1, Distance, Cap3)

            'FRONT
            dpP0.X = (FBicep / 2) + FBicep / 4
            dpP0.Y = UArmLength
            dpP1.X = (Bicep / 8)
            dpP1.Y = SlvLength
            Distance = FBicep / 4
            Locate(dpP0, dpP1, Distance, Cap4)

            'BACK
            dpP0.X = (Bicep / 8)
            dpP0.Y = SlvLength
            dpP1.X = (FBicep / 2) + FBicep / 4
            dpP1.Y = UArmLength
            Distance = Bicep / 8
            Locate(dpP0, dpP1, Distance, Cap5)

            '*** Calc Sleeve Cap
            Cap0.X = 0
            Cap0.Y = 0 + (SlvLength)

            '*** For drawing purposes, change diff. location
            BUArmPt.X = -BBicep
            BUArmPt.Y = UArmLength
            BElbowPt.X = -BElbow
            BElbowPt.Y = ShldElbow
            FUarmPt.X = FBicep
            FUarmPt.Y = UArmLength
            FElbowPt.X = FElbow
            FElbowPt.Y = ShldElbow
            FWristPt.X = (CenterBicep + Wrist * 3)
            FWristPt.Y = (BUArmPt.Y) - udtSetting.SleeveLength

            '*** Calc Shoulder Pivot Points for proper sleeve sloper
            'shoulder header is the same for both.
            '*** First, Calculate Dart
            dpP0.X = 0
            dpP0.Y = SlvLength
            dpP1.X = 0
            dpP1.Y = 0
            DartAngle = INCHtoRAD(dpP0, dpP1, 8)
            'BACK
            Locate(BUArmPt, BElbowPt, 3, Pivot1)
            'Front
            Locate(FUarmPt, FElbowPt, 3, Pivot2)

            gActiveCAD.SetLayer(-1, 120)
            gActiveCAD.SetColor(-1, modLayerConstants.colUSleeve)

            'rotate back pt up for easy reading
            'backunderarmpoint
            LegLength = LINELENGTH(Pivot1, BUArmPt)
            LinePt(Pivot1, BUArmPt, LegLength, DartAngle, BUArmPt)
            dpP1.X = BUArmPt.X + 1 / 4
            dpP1.Y = BUArmPt.Y
            LegLength = LINELENGTH(Pivot1, Cap1)
            LinePt(Pivot1, Cap1, LegLength, DartAngle, Cap1)

            AddArcBP(BUArmPt, dpP1, Cap1)
            ' BCap1, BCap2 and BCap3 are the three back cap segments, and their sum becomes
            ' gdBCapLength.
            BCap1 = LENGTHOFARC(BUArmPt, dpP1, Cap1)

            LegLength = LINELENGTH(Pivot1, Cap2)
            LinePt(Pivot1, Cap2, LegLength, DartAngle, Cap2)
            LegLength = LINELENGTH(Pivot1, Cap3)
            LinePt(Pivot1, Cap3, LegLength, DartAngle, Cap3)
            AddLineBP(Cap1, Cap3)
            BCap2 = LINELENGTH(Cap1, Cap3)

            ' The back notch goes gdBArmBot − BCap1 along Cap1–Cap3, so it lands gdBArmBot along
            ' the cap from the underarm when the arc is shorter than gdBArmBot.
            Locate(Cap1, Cap3, gdBArmBot - BCap1, P0)
            FilledCircleMarking(P0)

            ' Cap0 is raised by 3 here and stays raised, so the crown arc and the notch below both
            ' peak at SlvLength + 3.
            Cap0.Y = Cap0.Y + 3
            dpP1.X = -1 / 4
            dpP1.Y = SlvLength + 3
            AddArcBP(Cap0, dpP1, Cap3)
            BCap3 = LENGTHOFARC(Cap0, dpP1, Cap3)
            gdBCapLength = BCap1 + BCap2 + BCap3
            'Cap3
            dpP1.X = 1 / 4
            dpP1.Y = SlvLength + 3
            LegLength = LINELENGTH(Pivot2, Cap5)
            ' The front points are mirrored about Pivot2 with −DartAngle; FCap1 to FCap3 then add
            ' up to gdFCapLength.
            LinePt(Pivot2, Cap5, LegLength, -DartAngle, Cap5) ' NEW ANGLE OF CAP3
            AddArcBP(Cap0, dpP1, Cap5)
            FCap1 = LENGTHOFARC(Cap0, dpP1, Cap5)


            LegLength = LINELENGTH(Pivot2, Cap4)
            LinePt(Pivot2, Cap4, LegLength, -DartAngle, Cap4)
            AddLineBP(Cap4, Cap5)
            FCap2 = LINELENGTH(Cap4, Cap5)
            LegLength = LINELENGTH(Pivot2, FUarmPt)
            LinePt(Pivot2, FUarmPt, LegLength, -DartAngle, FUarmPt)
            dpP1.X = FUarmPt.X - 1 / 4
            dpP1.Y = FUarmPt.Y
            AddArcBP(Cap4, dpP1, FUarmPt)
            FCap3 = LENGTHOFARC(Cap4, dpP1, FUarmPt)
            gdFCapLength = FCap1 + FCap2 + FCap3

            ' The front notch is placed on Cap4–Cap5 at gdFArmBot − FCap3 and marked with a
            ' rectangle, where the back uses a circle.
            Locate(Cap4, Cap5, gdFArmBot - FCap3, dpP1)
            FilledRectangleMarking(dpP1)

            AddLineBP(FUarmPt, Pivot2)
            AddLineBP(BUArmPt, Pivot1)
            ' Only styles 14 and 44 add a centre marking: an arc through the pivots for 14, and
            ' for 44 a V to MidHem, 4 below the pivots' midpoint. Other styles draw nothing here.
            Select Case udtStyle.SleeveStyle 'add center marking depending on style
                Case 14
                    dpP1.X = 0
                    dpP1.Y = Pivot1.Y + 1

                    AddArcBP(Pivot1, dpP1, Pivot2)
                Case 44
                    'Short Sleeve
                    LocateMid(Pivot1, Pivot2, MidHem)
                    MidHem.Y = MidHem.Y - 4
                    AddLineBP(Pivot1, MidHem)
                    AddLineBP(Pivot2, MidHem)
            End Select

            'grainline
            dpP0.X = 0
            dpP0.Y = SlvLength - 1
            dpP1.X = 0
            dpP1.Y = Pivot1.Y + 2
            DrawGrainline(dpP0, dpP1)
            'notches
            dpP0.X = 0
            dpP0.Y = SlvLength + 3
            dpP1.X = 0
            dpP1.Y = SlvLength + 3 - 1 / 4
            DrawNotch(dpP0, dpP1)

            dpP0.X = -1
            dpP0.Y = SlvLength - 3
            gsPieceName = udtStyleText.SleeveStyle & " Upper Sleeve"
            DrawText(dpP0, 120)

            ' From here the drawing goes to layer 119, and the same style marking is repeated so
            ' the lower piece carries it too.
            gActiveCAD.SetLayer(-1, 119)
            gActiveCAD.SetColor(-1, modLayerConstants.colSleeve)

            Select Case udtStyle.SleeveStyle 'add center marking depending on style
                Case 14
                    dpP1.X = 0
                    dpP1.Y = Pivot1.Y + 1

                    AddArcBP(Pivot1, dpP1, Pivot2)
                Case 44
                    'Short Sleeve
                    LocateMid(Pivot1, Pivot2, MidHem)
                    MidHem.Y = MidHem.Y - 4
                    AddLineBP(Pivot1, MidHem)
                    AddLineBP(Pivot2, MidHem)
            End Select

            '*** NOW CALCULATE ELBOW AND WRIST POINT
            'draw lowersleeve
            'FRONT lowersleeve

            AddLineBP(Pivot2, FElbowPt)


            ' LegLength holds the front elbow-to-wrist length; the back seam is matched to it
            ' below.
            AddLineBP(FElbowPt, FWristPt)
            LegLength = LINELENGTH(FElbowPt, FWristPt)

            'angle amount to drop
            dpP0.X = 0
            dpP0.Y = 0
            dpP1.X = -(BElbow / 2)
            dpP1.Y = ShldElbow
            Locate(dpP0, dpP1, Wrist, P0)
            LinePt(dpP0, P0, Wrist, gdRAngle, P1)
            LinePt(dpP0, P0, Wrist, -(gdRAngle), P2)
            'draw back lowersleeve as guide
            AddLineBP(Pivot1, BElbowPt)
            ' P3 lies LegLength from P1 toward BElbowPt, so the back lower seam is as long as the
            ' front one.
            Locate(P1, BElbowPt, LegLength, P3)

            'draw dart for viewing
            'BACK
            dpP0.X = -(BElbow - BElbow / 2)
            dpP0.Y = ShldElbow
            LegLength = LINELENGTH(dpP0, BElbowPt)
            Locate(dpP0, P3, LegLength, P3)
            dpP0.X = -(BElbow - BElbow / 2)
            dpP0.Y = ShldElbow
            DrawDartLeg(dpP0, BElbowPt)
            DrawDartLeg(dpP0, P3)
            AddLineBP(P1, P3)
            ' The hem arc runs from P1 through P2 to a point Wrist to the right of P2, and a line
            ' from there closes the hem to FWristPt.
            dpP1.X = P2.X + Wrist
            dpP1.Y = P2.Y
            AddArcBP(P1, P2, dpP1)
            dpP1.X = P2.X + Wrist
            dpP1.Y = P2.Y
            AddLineBP(FWristPt, dpP1)
            'BACK
            LocateMid(BElbowPt, P3, P0)
            dpP0.X = -(BElbow - BElbow / 2)
            dpP0.Y = ShldElbow
            dAngle = CalcAngle(dpP0, P3, P1)
            LegLength = LINELENGTH(dpP0, P3)
            LinePt(P3, dpP0, LegLength, Math.PI - dAngle, P1)
            FindInt(dpP0, P0, P3, P1, Int1)
            AddLineBP(P3, Int1)
            AddLineBP(BElbowPt, Int1)
            dpP0.X = -(BElbow - BElbow / 2)
            dpP0.Y = ShldElbow
            DrawDartCenter(dpP0, Int1)


            'grainline
            Select Case udtStyle.SleeveStyle
                Case 14
                    dpP0.X = 0
                    dpP0.Y = Pivot1.Y
                Case 44
                    dpP0.X = 0
                    dpP0.Y = MidHem.Y - 1
            End Select

            dpP1.X = 0
            dpP1.Y = 2
            DrawGrainline(dpP0, dpP1)
            dpP0.X = -1
            dpP0.Y = ShldElbow - 3
            gsPieceName = udtStyleText.SleeveStyle & " Lower Sleeve"
            DrawText(dpP0, 119)

            'just to keep track
            gdCapDiff = (0)
            gdSleeveSloperYOffset = SlvLength
            'LEAVE THIS LINE - USE TO MATCH BICEP UP TO SLEEVE SLOPER
            gdBicepWidth = LINELENGTH(BUArmPt, FUarmPt)

            ' Seam allowances are added to each piece only when SeamAll is positive.
            If udtSetting.SeamAll > 0 Then
                AddSeams(119, modLayerConstants.colSleeve, True)
            End If

            If udtSetting.SeamAll > 0 Then
                AddSeams(120, modLayerConstants.colUSleeve, True)
            End If

            'Now seperate with an 2" space.
            dpP0.X = 0
            dpP0.Y = 3
            SeparatePieces(120, dpP0)

        Catch ex As Exception
            Dim Source = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(Source, ex)
        End Try
    End Sub
    ''' <summary>
    ''' Builds a one-piece sleeve on layer 119 with a dart on each side of the cap crown and a crown
    ''' dart at the top; errors are handled the same way as in the first routine.
    ''' </summary>
    Friend Sub DartedCapSleeve()
        Try
            gbShirtSleeve = False

            '** Determine Sleeve elements from front armscoop and back
            FCapline = gdFArmLength + 15 / 100 + udtSetting.SleeveCapEase
            BCapline = gdBArmLength + 15 / 100 + udtSetting.SleeveCapEase
            CapHeight = (7 / 10 - gdCapIncrement)
            Cap = ((BCapline + FCapline) / 2) * CapHeight + udtSetting.SleeveCapHeight
            BBicep = Math.Sqrt(BCapline ^ 2 - Cap ^ 2)
            FBicep = Math.Sqrt(FCapline ^ 2 - Cap ^ 2)
            Bicep = (BBicep + FBicep)
            If Bicep > udtMeas.Bicep Then
                Elbow = (udtMeas.Bicep - 1 / 8)
            Else
                Elbow = Bicep - 1 / 4
            End If
            ' The elbow width comes from the elbow circumference setting here; Elbow is still
            ' computed, but it only positions PtB.
            FElbow = udtSetting.SleeveElbowCir / 2
            BElbow = udtSetting.SleeveElbowCir / 2


            ''''''LOCATE ELBOW AND WRIST POINTS
            SlvLength = (Cap + udtSetting.SleeveLength)
            UArmLength = udtSetting.SleeveLength
            '** strip sloper should have so it is consistant throughout
            CenterBicep = -(BBicep - Bicep / 2)
            ' The elbow line sits SleeveElbowDepth below the underarm line.
            ShldElbow = (UArmLength - udtSetting.SleeveElbowDepth)
            ' The hem half-width is half the hem setting when the bicep is wider than it, and
            ' otherwise half the bicep.
            If Bicep > udtSetting.SleeveHemCir Then
                Wrist = (udtSetting.SleeveHemCir / 2)
            Else
                Wrist = Bicep / 2
            End If

            '*** Calc Diagonals
            'FRONT and BACK
            dpP0.X = -(BBicep - BBicep / 8)
            dpP0.Y = UArmLength
            dpP1.X = -(Bicep / 8)
            dpP1.Y = SlvLength
            Distance = BBicep / 8
            Locate(dpP0, dpP1, Distance, Cap1)

            'FRONT
            PtA.X = -(BBicep - BBicep / 2)
            PtA.Y = UArmLength
            PtB.X = -(Elbow / 4)
            PtB.Y = ShldElbow
            PtC.X = -(Bicep / 8)
            PtC.Y = SlvLength
            PtD.X = -(BBicep - BBicep / 8)
            PtD.Y = UArmLength
            FindInt(PtA, PtB, PtC, PtD, Cap2)
            Locate(Cap2, PtA, -1 / 4, Cap2)

            'BACK
            dpP0.X = -(Bicep / 8)
            dpP0.Y = SlvLength
            dpP1.X = -(BBicep - BBicep / 8)
            dpP1.Y = UArmLength
            Distance = Bicep / 8
            Locate(dpP0, dpP1, Distance, Cap3)

            'FRONT
            dpP0.X = (FBicep / 2) + FBicep / 4
            dpP0.Y = UArmLength
            dpP1.X = (Bicep / 8)
            dpP1.Y = SlvLength
            Distance = FBicep / 4
            Locate(dpP0, dpP1, Distance, Cap4)

            'BACK
            dpP0.X = (Bicep / 8)
            dpP0.Y = SlvLength
            dpP1.X = (FBicep / 2) + FBicep / 4
            dpP1.Y = UArmLength
            Distance = Bicep / 8
            Locate(dpP0, dpP1, Distance, Cap5)

            '*** Calc Sleeve Cap
            Cap0.X = 0
            ' Cap0 is 1.25 above SlvLength, which leaves room for the crown dart whose apex lies
            ' 1.25 below the top.
            Cap0.Y = 0 + (SlvLength) + 1.25

            '*** For drawing purposes, change diff. location
            BUArmPt.X = -BBicep
            BUArmPt.Y = UArmLength
            BElbowPt.X = -BElbow
            BElbowPt.Y = ShldElbow
            BWristPt.X = -Wrist
            BWristPt.Y = (BUArmPt.Y) - udtSetting.SleeveLength
            FUarmPt.X = FBicep
            FUarmPt.Y = UArmLength
            FElbowPt.X = FElbow
            FElbowPt.Y = ShldElbow
            FWristPt.X = Wrist
            FWristPt.Y = (BUArmPt.Y) - udtSetting.SleeveLength

            '*** Calc Shoulder Pivot Points for proper sleeve sloper
            'shoulder header is the same for both.
            '*** First, Calculate Dart
            gActiveCAD.SetLayer(-1, 119)
            gActiveCAD.SetColor(-1, modLayerConstants.colSleeve)

            ' The pivots are the underarm points themselves, so the cap points turn about the
            ' underarm corners by an angle INCHtoRAD derives with 2 across the underarm line.
            dpP1.X = 0
            dpP1.Y = BUArmPt.Y
            DartAngle = INCHtoRAD(BUArmPt, dpP1, 2)
            'BACK
            Pivot1.X = BUArmPt.X
            Pivot1.Y = BUArmPt.Y
            'Front
            Pivot2.X = FUarmPt.X
            Pivot2.Y = FUarmPt.Y
            DartPoint.X = 0
            DartPoint.Y = UArmLength + 1.25

            'rotate back pt up for easy reading
            'backunderarmpoint
            dpP1.X = (BUArmPt.X + 1 / 4)
            dpP1.Y = (BUArmPt.Y)
            LegLength = LINELENGTH(Pivot1, Cap1)
            LinePt(Pivot1, Cap1, LegLength, DartAngle, Cap1)
            AddArcBP(BUArmPt, dpP1, Cap1)
            BCap1 = LENGTHOFARC(BUArmPt, dpP1, Cap1)

            LegLength = LINELENGTH(Pivot1, Cap2)
            LinePt(Pivot1, Cap2, LegLength, DartAngle, Cap2)
            LegLength = LINELENGTH(Pivot1, Cap3)
            LinePt(Pivot1, Cap3, LegLength, DartAngle, Cap3)
            AddArcBP(Cap1, Cap2, Cap3)
            ' The back notch is placed on the arc Cap1–Cap2–Cap3 at gdBArmBot − BCap1 along it.
            LocatePtArc(Cap1, Cap2, Cap3, gdBArmBot - BCap1, P0)
            FilledCircleMarking(P0)

            'CAP3
            dpP1.X = -(1 / 4)
            dpP1.Y = Cap0.Y
            LegLength = LENGTHOFARC(Cap0, dpP1, Cap3)
            LocatePtArc(Cap0, dpP1, Cap3, LegLength / 2 - 5 / 8, P0)
            LocatePtArc(Cap0, dpP1, Cap3, LegLength / 2 + 5 / 8, P1)
            LocatePtArc(Cap0, dpP1, Cap3, LegLength / 2 - 7 / 8, P2)
            LocatePtArc(Cap0, dpP1, Cap3, LegLength / 2 + 7 / 8, P3)
            LocateMidArc(Cap0, dpP1, Cap3, dpP1)
            dpP0.X = 0
            dpP0.Y = UArmLength + 1.25
            ' The dart apex lies 1.25 from the arc midpoint toward (0, UArmLength + 1.25). P4, 1/8
            ' on the other side of the midpoint, gives the dart a point at the seam line.
            Locate(dpP1, dpP0, 1.25, DartPoint)
            DrawDartLeg(P0, DartPoint)
            DrawDartLeg(P1, DartPoint)

            Locate(dpP1, dpP0, -1 / 8, P4)
            AddLineBP(P0, P4)
            AddLineBP(P1, P4)
            'draw msingle dart at top for style
            AddArcBP(Cap3, P3, P1)
            dpP0.X = -5 / 8
            dpP0.Y = Cap0.Y
            AddArcBP(P0, P2, dpP0)

            ' The crown dart has legs from ±5/8 at the top to an apex 1.25 below, and lines to a
            ' point 1/8 above that close its peak.
            dpP0.X = -5 / 8
            dpP0.Y = Cap0.Y
            dpP1.X = 0
            dpP1.Y = (Cap0.Y - 1.25)
            dpP2.X = 5 / 8
            dpP2.Y = Cap0.Y
            DrawDartLeg(dpP0, dpP1)
            DrawDartLeg(dpP2, dpP1)
            dpP1.X = 0
            dpP1.Y = (Cap0.Y + 1 / 8)
            AddLineBP(dpP0, dpP1)
            AddLineBP(dpP2, dpP1)

            'Cap3
            dpP1.X = 5 / 8
            dpP1.Y = Cap0.Y
            LegLength = LINELENGTH(Pivot2, Cap5)
            ' The front side repeats the back dart construction, mirrored with −DartAngle about
            ' Pivot2 and arcs that end at +5/8.
            LinePt(Pivot2, Cap5, LegLength, -DartAngle, Cap5) ' NEW ANGLE OF CAP3
            dpP1.X = 1 / 4
            dpP1.Y = Cap0.Y
            LegLength = LENGTHOFARC(Cap0, dpP1, Cap5)
            LocatePtArc(Cap0, dpP1, Cap5, LegLength / 2 - 5 / 8, P0)
            LocatePtArc(Cap0, dpP1, Cap5, LegLength / 2 + 5 / 8, P1)
            LocatePtArc(Cap0, dpP1, Cap5, LegLength / 2 - 7 / 8, P2)
            LocatePtArc(Cap0, dpP1, Cap5, LegLength / 2 + 7 / 8, P3)
            LocateMidArc(Cap0, dpP1, Cap5, dpP1)
            dpP0.X = 0
            dpP0.Y = UArmLength + 1.25
            Locate(dpP1, dpP0, 1.25, DartPoint)
            DrawDartLeg(P0, DartPoint)
            DrawDartLeg(P1, DartPoint)

            Locate(dpP1, dpP0, -1 / 8, P4)
            AddLineBP(P0, P4)
            AddLineBP(P1, P4)
            'draw msingle dart at top for style
            AddArcBP(Cap5, P3, P1)
            dpP0.X = 5 / 8
            dpP0.Y = Cap0.Y
            AddArcBP(P0, P2, dpP0)

            LegLength = LINELENGTH(Pivot2, Cap4)
            LinePt(Pivot2, Cap4, LegLength, -DartAngle, Cap4)
            AddLineBP(Cap4, Cap5)
            dpP1.X = FUarmPt.X - 1 / 4
            dpP1.Y = FUarmPt.Y
            AddArcBP(Cap4, dpP1, FUarmPt)
            FCap3 = LENGTHOFARC(Cap4, dpP1, FUarmPt)

            ' The front notch goes gdFArmBot − FCap3 along the straight Cap4–Cap5 line, not along
            ' an arc.
            Locate(Cap4, Cap5, gdFArmBot - FCap3, dpP1)
            FilledRectangleMarking(dpP1)

            'add Underarm Corner
            DrawSleeveUnderarmSeam(SlvLength, 0)

            'grainline
            dpP0.X = 0
            dpP0.Y = SlvLength - 2
            dpP1.X = 0
            dpP1.Y = BWristPt.Y + 1
            DrawGrainline(dpP0, dpP1)

            'just to keep track
            gdCapDiff = (0)
            gdSleeveSloperYOffset = SlvLength
            'LEAVE THIS LINE - USE TO MATCH BICEP UP TO SLEEVE SLOPER
            gdBicepWidth = LINELENGTH(BUArmPt, FUarmPt)

            dpP0.X = -1
            dpP0.Y = SlvLength - 3
            gsPieceName = udtStyleText.SleeveStyle & " Sleeve"
            DrawText(dpP0, 119)

            If udtSetting.SeamAll > 0 Then
                AddSeams(119, modLayerConstants.colSleeve, True)
            End If

        Catch ex As Exception
            Dim Source = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(Source, ex)
        End Try
    End Sub
End Module
