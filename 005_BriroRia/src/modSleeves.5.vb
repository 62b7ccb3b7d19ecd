' Drafts three fashion sleeves (shirred, cowl and petal) as CAD geometry on layer 119, with layer
' 120 also used for the petal front. Each routine follows the same outline. It derives the cap
' height and the back and front bicep half-widths from the two cap lines, places the cap guide
' points Cap1–Cap5 at the same fractions, draws the cap arcs and lines, and places the markings.
' Every routine ends with a grainline, notch, label and optional seam allowance. The working
' values are module-level variables shared by all sleeve patterns, so each routine overwrites
' them, and the routines set gdSleeveSloperYOffset and gdBicepWidth for later code. Layer and
' color are set before any Add call, and gsPieceName is set before each DrawText.
Partial Module modSleeves

    '   All Sleeve variable must be declared here so the are all available for all the sleeve patterns

    Friend Sub ShirredSleeve()
        ' Builds a one-piece sleeve with a standard cap, then reshapes the back below the elbow by
        ' swinging the wrist edge around the elbow midpoint. Both lower legs are extended by 6
        ' past the wrist. Any exception goes to GeneralError under this method's name, and the
        ' routine then exits, leaving whatever was already drawn.
        Try


            gbShirtSleeve = False

            ' GetSleeveCapline supplies the front cap line, the back cap line and the height
            ' factor here, while the other two patterns compute them inline from gdFArmLength and
            ' gdBArmLength.
            Call GetSleeveCapline(FCapline, BCapline, CapHeight)

            Cap = ((BCapline + FCapline) / 2 * CapHeight) + udtSetting.SleeveCapHeight
            BBicep = Math.Sqrt(Bcapline ^ 2 - (Cap ^ 2))
            FBicep = Math.Sqrt(Fcapline ^ 2 - (Cap ^ 2))
            Bicep = BBicep + FBicep

            ' Elbow stays just under the smaller of the measured and drafted bicep. With Bicep
            ' 12.49 and a measured 12, Elbow is 11.875; with a measured 13 it is about 12.24.
            If Bicep > udtMeas.Bicep Then
                Elbow = udtMeas.Bicep - 1 / 8
            Else
                Elbow = Bicep - 1 / 4
            End If

            FElbow = udtSetting.SleeveElbowCir / 2
            BElbow = udtSetting.SleeveElbowCir / 2
            ' Y grows upward. The hem sits at y = 0, the underarm line at SleeveLength and the cap
            ' top at SleeveLength + Cap. Back points have negative X and front points positive X,
            ' about the center line x = 0.
            SlvLength = Cap + udtSetting.SleeveLength
            UArmLength = udtSetting.SleeveLength

            ' CenterBicep reduces to (FBicep − BBicep)/2, the bicep midpoint relative to x = 0;
            ' with the numbers above it is about −0.35.
            CenterBicep = -(BBicep - (Bicep / 2))
            ShldElbow = UArmLength - udtSetting.SleeveElbowDepth
            Wrist = udtSetting.SleeveHemCir / 4

            ' Layer and color must be set before the Add calls so the outline lands on layer 119
            ' in the sleeve color.
            gActiveCAD.SetLayer(-1, 119)
            gActiveCAD.SetColor(-1, colSleeve)

            ' Cap1 lies BBicep/8 along the guide that runs from seven-eighths of the back bicep on
            ' the underarm line up to the point at −Bicep/8 on the cap top.
            dpP0.X = -(BBicep - (BBicep / 8))
            dpP0.Y = UArmLength
            dpP1.X = -(Bicep / 8)
            dpP1.Y = SlvLength
            Distance = BBicep / 8
            Call Locate(dpP0, dpP1, Distance, Cap1)

            ' Cap2 is where the line from the back bicep midpoint to −Elbow/4 at elbow height
            ' crosses the Cap1 guide. It is then shifted a quarter along its line to PtA, using a
            ' negative distance.
            PtA.X = -(BBicep - (Bbicep / 2))
            PtA.Y = UArmLength
            PtB.X = -(Elbow / 4)
            PtB.Y = ShldElbow
            PtC.X = -(Bicep / 8)
            PtC.Y = SlvLength
            PtD.X = -(BBicep - (BBicep / 8))
            PtD.Y = UArmLength
            Call FindInt(PtA, PtB, PtC, PtD, Cap2)
            Call Locate(Cap2, PtA, -1 / 4, Cap2)

            ' Cap3 walks the same guide from the cap-top end, Bicep/8 down, so the straight back
            ' cap run lies between Cap1 and Cap3.
            dpP0.X = -(Bicep / 8)
            dpP0.Y = SlvLength
            dpP1.X = -(BBicep - (BBicep / 8))
            dpP1.Y = UArmLength
            Distance = Bicep / 8
            Call Locate(dpP0, dpP1, Distance, Cap3)

            ' The front guides mirror the back ones but start at three-quarters of FBicep, and
            ' Cap4 sits FBicep/4 along its guide.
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

            BUArmPt.X = -BBicep
            BUArmPt.Y = UArmLength
            BElbowPt.X = -BElbow
            BElbowPt.Y = ShldElbow
            FUarmPt.X = FBicep
            FUarmPt.Y = UArmLength
            FElbowPt.X = FElbow
            FElbowPt.Y = ShldElbow

            ' The front wrist corner sits three wrist quarters right of the bicep midpoint, at hem
            ' level. With hem 10 and CenterBicep −0.35, that is x = 7.15.
            FWristPt.X = CenterBicep + (Wrist * 3)
            FWristPt.Y = BUArmPt.Y - udtSetting.SleeveLength

            ' The back cap is an arc from the underarm corner, through a helper a quarter inward,
            ' to Cap1. It continues with the straight Cap1–Cap3 run and a top arc to the cap
            ' center. The three measured lengths add up to gdBCapLength.
            dpP1.X = -(BBicep - 0.25)
            dpP1.Y = BUArmPt.Y
            Call AddArcBP(BUArmPt, dpP1, Cap1)
            BCap1 = LENGTHOFARC(BUArmPt, dpP1, Cap1)
            Call AddLineBP(Cap1, Cap3)
            BCap2 = LINELENGTH(cap1, cap3)

            ' An ease mark goes 1.5 along the straight run. A filled circle goes where the cap
            ' length measured from the underarm reaches gdBArmBot: with gdBArmBot 3 and BCap1 1.2,
            ' it sits 1.8 past Cap1.
            Call Locate(Cap1, Cap3, 1.5, dpEasePt)
            Call EaseCircleMarking(dpEasePt)
            Call Locate(cap1, cap3, gdBArmBot - BCap1, P0)
            Call FilledCircleMarking(P0)

            dpP0.X = 0 : dpP0.Y = SlvLength
            dpP1.X = -0.25 : dpP1.Y = SlvLength
            Call AddArcBP(dpP0, dpP1, Cap3)
            BCap3 = LENGTHOFARC(dpP0, dpP1, Cap3)

            gdBCapLength = BCap1 + BCap2 + BCap3

            ' The front cap is built top arc first, so FCap3 is the underarm arc, and the front
            ' mark is placed gdFArmBot − FCap3 from Cap4.
            dpP0.X = 0
            dpP0.Y = SlvLength
            dpP1.X = 0.25
            dpP1.Y = SlvLength
            Call AddArcBP(dpP0, dpP1, Cap5)
            FCap1 = LENGTHOFARC(dpP0, dpP1, Cap5)

            Call AddLineBP(Cap4, Cap5)
            FCap2 = LINELENGTH(Cap4, Cap5)

            dpP1.X = FBicep - 0.25
            dpP1.Y = UArmLength
            Call AddArcBP(cap4, dpP1, FUarmPt)
            FCap3 = LENGTHOFARC(Cap4, dpP1, FUarmPt)

            gdFCapLength = FCap1 + FCap2 + FCap3

            Call EaseCircleMarking(Cap4)
            Call Locate(Cap4, Cap5, gdFArmBot - FCap3, dpP1)
            Call FilledRectangleMarking(dpP1)

            ' Only the upper legs are drawn here. LegLength keeps the front elbow-to-wrist length
            ' so the back wrist edge can be matched to it.
            Call AddLineBP(FUarmPt, FElbowPt)
            Call AddLineBP(BUArmPt, BElbowPt)
            LegLength = LINELENGTH(FElbowPt, FWristPt)

            ' P0 is one wrist quarter from the hem center toward the back elbow midpoint. LinePt
            ' at ±gdRAngle then gives two points one Wrist from the hem center, which become
            ' BWristPt and P2.
            dpP0.X = 0 : dpP0.Y = BUArmPt.Y - udtSetting.SleeveLength
            dpP1.X = -(BElbow / 2) : dpP1.Y = ShldElbow

            Call Locate(dpP0, dpP1, Wrist, P0)
            Call LinePt(dpP0, P0, Wrist, gdRAngle, BWristPt)
            Call LinePt(dpP0, P0, Wrist, -gdRAngle, P2)

            ' P3 is LegLength up from BWristPt toward BElbowPt. It is then pulled onto the circle
            ' of radius BElbow/2 around the back elbow midpoint dpP0, so dAngle measures how far
            ' P3 sits from BElbowPt around that pivot.
            Call Locate(BWristPt, BElbowPt, LegLength, P3)
            dpP0.X = -(BElbow - (BElbow / 2)) : dpP0.Y = ShldElbow
            LegLength = LINELENGTH(dpP0, BElbowPt)
            Call Locate(dpP0, P3, LegLength, P3)

            dAngle = CalcAngle(dpP0, BElbowPt, P3)
            dpP1.X = P2.X + Wrist : dpP1.Y = P2.Y
            Call LocatePtArc(BWristPt, P2, dpP1, 2, P1)

            ' LegLength equals each point's distance from dpP0, so LinePt keeps that radius and
            ' swings P1 (result into P2) and BWristPt around the elbow midpoint by −dAngle. The
            ' back leg drawn next uses these swung positions.
            LegLength = LINELENGTH(dpP0, P1)
            Call LinePt(dpP0, P1, LegLength, -dAngle, P2)

            LegLength = LINELENGTH(dpP0, BWristPt)
            Call LinePt(dpP0, BWristPt, LegLength, -dAngle, BWristPt)

            Call AddLineBP(BWristPt, BElbowPt)
            Call FilledCircleMarking(belbowpt)
            Call FilledCircleMarking(felbowpt)

            Call AddLineBP(BWristPt, P2)
            Call RectangleMarking(BWristPt)
            Call AddLineBP(dpP0, P2)

            Call FilledRectangleMarking(P2)

            ' LegLength captures the arc length from P1, through a raised helper, to FWristPt
            ' before either end moves.
            dpP1.X = P1.X + Wrist : dpP1.Y = P1.Y + 0.25
            LegLength = LENGTHOFARC(P1, dpP1, FWristPt)

            ' P1 and FWristPt are each pushed 6 using negative distances. P1 is then re-placed by
            ' LocatePtArc from FWristPt using the arc length just captured.
            Call Locate(P1, dpP0, -6, P1)
            Call Locate(FWristPt, FElbowPt, -6, FWristPt)
            Call AddLineBP(FElbowPt, FWristPt)

            dpP1.X = P1.X + Wrist : dpP1.Y = P1.Y
            Call LocatePtArc(fwristpt, dpP1, P1, LegLength, P1)
            Call AddLineBP(P1, fwristpt)
            Call RectangleMarking(fwristpt)

            Call AddLineBP(dpP0, P1)
            Call FilledRectangleMarking(P1)

            ' CapDiff sets the X of the grainline and of the quarter-deep cap notch.
            Call CalcSleeveCapDiff(FUarmPt, BUArmPt, SlvLength, CapDiff)
            ' Later code reads these globals: the sloper offset equals the cap-top height, and the
            ' bicep width is the straight distance between the underarm corners.
            gdSleeveSloperYOffset = SlvLength
            gdBicepWidth = LINELENGTH(BUarmPt, FUarmPt)

            dpP0.X = -CapDiff : dpP0.Y = BWristPt.Y + 1
            dpP1.X = -CapDiff : dpP1.Y = SlvLength - 2
            Call DrawGrainline(dpP0, dpP1)

            dpP0.X = -CapDiff : dpP0.Y = SlvLength
            dpP1.X = -CapDiff : dpP1.Y = SlvLength - 1 / 4
            Call DrawNotch(dpP0, dpP1)

            dpP0.X = -1
            dpP0.Y = SlvLength - 3
            ' DrawText labels the piece with gsPieceName, so the name must be assigned first; the
            ' label sits 3 below the cap top.
            gsPieceName = udtStyleText.SleeveStyle + " Sleeve"
            Call DrawText(dpP0, 119)

            ' Seam allowance is added to the whole layer only when SeamAll is positive.
            If udtSetting.SeamAll > 0 Then
                Call AddSeams(119, colSleeve, True)
            End If
            Exit Sub

        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name

            Call GeneralError(sProcName, ex)
            Exit Sub

        End Try
    End Sub

    Friend Sub CowlSleeve()
        ' Builds a one-piece sleeve whose top is split open. Points above the elbow are rotated
        ' about (0, ShldElbow), back points by +DartAngle and front points by −DartAngle. The cap
        ' center therefore splits into two points joined by a straight edge. The hem runs straight
        ' between ±Wrist.
        Try

            Dim newDpP0 As Point2d
            Dim newDpP1 As Point2d
            gbShirtSleeve = False

            ' Each cap line is its armhole length plus 0.15 plus the style ease. The height factor
            ' is 0.7 less gdCapIncrement, so a larger increment lowers the cap and widens the
            ' bicep.
            FCapline = gdFArmLength + 0.15 + udtSetting.SleeveCapEase
            BCapline = gdBArmLength + 0.15 + udtSetting.SleeveCapEase
            CapHeight = 0.7 - gdCapIncrement
            Cap = ((BCapline + FCapline) / 2 * CapHeight) + udtSetting.SleeveCapHeight
            BBicep = Math.Sqrt(BCapline ^ 2 - (Cap ^ 2))
            FBicep = Math.Sqrt(FCapline ^ 2 - (Cap ^ 2))
            Bicep = BBicep + FBicep

            If Bicep > udtMeas.Bicep Then
                Elbow = udtMeas.Bicep - 1 / 8
            Else
                Elbow = Bicep - 1 / 4
            End If

            FElbow = udtSetting.SleeveElbowCir / 2
            BElbow = udtSetting.SleeveElbowCir / 2
            SlvLength = Cap + udtSetting.SleeveLength
            UArmLength = udtSetting.SleeveLength

            CenterBicep = -(BBicep - (Bicep / 2))
            ShldElbow = UArmLength - udtSetting.SleeveElbowDepth
            Wrist = udtSetting.SleeveHemCir / 4

            ' This If overrides the quarter-hem value above: the wrist half-width is half the hem
            ' circumference, but never more than half the drafted bicep. Hem 10 with Bicep 12.49
            ' gives 5; hem 14 gives about 6.24.
            If Bicep > udtSetting.SleeveHemCir Then
                Wrist = udtSetting.SleeveHemCir / 2
            Else
                Wrist = Bicep / 2
            End If

            gActiveCAD.SetLayer(-1, 119)
            gActiveCAD.SetColor(-1, colSleeve)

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
            Call Locate(Cap2, PtA, -1 / 4, Cap2)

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

            ' Cap0 holds the unrotated cap center so both split top points can be rotated from it.
            Cap0.X = 0
            cap0.Y = SlvLength

            BUArmPt.X = -BBicep
            BUArmPt.Y = UArmLength
            BElbowPt.X = -BElbow
            BElbowPt.Y = ShldElbow
            FUarmPt.X = FBicep
            FUarmPt.Y = UArmLength
            FElbowPt.X = FElbow
            FElbowPt.Y = ShldElbow

            FWristPt.X = Wrist
            FWristPt.Y = BUArmPt.Y - udtSetting.SleeveLength
            BWristPt.X = -Wrist
            BWristPt.Y = BUArmPt.Y - udtSetting.SleeveLength

            'Begin Darting the sleeve top so it fits the sleeve cap so no ease is needed
            dpP0.X = 0 : dpP0.Y = SlvLength
            dpP1.X = 0 : dpP1.Y = 0
            ' INCHtoRAD turns 8 units, with the center line from cap top to hem, into the dart
            ' angle.
            DartAngle = INCHtoRAD(dpP0, dpP1, 8)
            'Dart from center top

            Pivot1.X = 0 : Pivot1.Y = ShldElbow
            ' Each rotation follows one pattern. LegLength is the point's distance from Pivot1, so
            ' LinePt returns a point on the same circle turned by the angle, and that result
            ' overwrites the shared point. BUArmPt is turned before its quarter-inward helper is
            ' taken, so the arc starts at the rotated corner.
            LegLength = LINELENGTH(Pivot1, BUArmPt)
            Call LinePt(Pivot1, BUArmPt, LegLength, DartAngle, BUArmPt)

            dpP1.X = BUArmPt.X + 0.25
            dpP1.Y = BUArmPt.Y

            ' Cap1 must be rotated before the back arc is added. Cap2 and Cap3 are turned too, so
            ' the straight run and its marks follow the dart.
            LegLength = LINELENGTH(Pivot1, Cap1)
            Call LinePt(Pivot1, Cap1, LegLength, DartAngle, Cap1)
            Call AddArcBP(BUArmPt, dpP1, Cap1)
            BCap1 = LENGTHOFARC(BUArmPt, dpP1, Cap1)

            LegLength = LINELENGTH(Pivot1, Cap2)
            Call LinePt(Pivot1, Cap2, LegLength, DartAngle, Cap2)
            LegLength = LINELENGTH(Pivot1, Cap3)
            Call LinePt(Pivot1, Cap3, LegLength, DartAngle, Cap3)
            Call AddLineBP(Cap1, Cap3)
            BCap2 = LINELENGTH(Cap1, Cap3)

            Call Locate(Cap1, Cap3, 1.5, dpEasePt)
            Call EaseCircleMarking(dpEasePt)
            Call Locate(Cap1, Cap3, gdBArmBot - BCap1, P0)
            Call FilledCircleMarking(P0)

            ' The cap center is rotated both ways: newDpP0 on the back and newDpP1 on the front.
            ' Each starts a short top arc through a helper 0.25 across and 0.1 lower.
            LegLength = LINELENGTH(Pivot1, Cap0)
            Call LinePt(Pivot1, Cap0, LegLength, DartAngle, newDpP0)
            dpP1.X = newDpP0.X - 0.25
            dpP1.Y = newDpP0.Y - 0.1
            Call AddArcBP(newDpP0, dpP1, Cap3)

            Call LinePt(Pivot1, Cap0, LegLength, -DartAngle, newDpP1)
            dpP1.X = newDpP1.X + 0.25
            dpP1.Y = newDpP1.Y - 0.1

            ' Front points take −DartAngle. Cap5 must be rotated before its arc from newDpP1 is
            ' drawn.
            LegLength = LINELENGTH(Pivot1, Cap5)
            Call LinePt(Pivot1, Cap5, LegLength, -DartAngle, Cap5)
            Call AddArcBP(newDpP1, dpP1, Cap5)

            LegLength = LINELENGTH(Pivot1, Cap4)
            Call LinePt(Pivot1, Cap4, LegLength, -DartAngle, Cap4)
            Call AddLineBP(Cap4, Cap5)

            LegLength = LINELENGTH(Pivot1, FUarmPt)
            Call LinePt(Pivot1, FUarmPt, LegLength, -DartAngle, FUarmPt)
            dpP1.X = FUarmPt.X - 0.25
            dpP1.Y = FUarmPt.Y
            Call AddArcBP(Cap4, dpP1, FUarmPt)
            FCap3 = LENGTHOFARC(Cap4, dpP1, FUarmPt)

            Call EaseCircleMarking(Cap4)
            Call Locate(Cap4, Cap5, gdFArmBot - FCap3, dpP1)
            Call FilledRectangleMarking(dpP1)

            ' A straight edge closes the opening between the two rotated top points.
            Call AddLineBP(newDpP1, newDpP0)

            ' This call comes after the underarm corners are rotated and the wrist corners are
            ' set, so any use it makes of these shared points sees the darted positions.
            Call DrawSleeveUnderarmSeam(SlvLength, 0)

            dpP0.X = 0 : dpP0.Y = BWristPt.Y + 2
            dpP1.X = 0 : dpP1.Y = SlvLength - 2
            Call DrawGrainline(dpP0, dpP1)

            ' Each split top point gets its own quarter-deep notch pointing straight down.
            dpP1.X = newDpP1.X : dpP1.Y = newDpP1.Y - 0.25
            Call DrawNotch(newDpP1, dpP1)
            dpP1.X = newDpP0.X : dpP1.Y = newDpP0.Y - 0.25
            Call DrawNotch(newDpP0, dpP1)

            gdCapDiff = 0
            gdSleeveSloperYOffset = SlvLength
            ' Bicep width is measured between the rotated underarm corners, not taken from Bicep.
            gdBicepWidth = LINELENGTH(BUarmPt, FUarmPt)

            dpP0.X = -1
            dpP0.Y = SlvLength - 3
            gsPieceName = udtStyleText.SleeveStyle + " Sleeve"
            Call DrawText(dpP0, 119)

            If udtSetting.SeamAll > 0 Then
                Call AddSeams(119, colSleeve, True)
            End If

            Exit Sub

        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name

            Call GeneralError(sProcName, ex)
            Exit Sub
        End Try
    End Sub


    Friend Sub PetalSleeve()
        ' Builds two overlapping pieces. The back piece on layer 119 holds the back cap plus the
        ' front cap top down to SeamPt2. The front piece on layer 120 holds the front cap plus the
        ' back cap top down to SeamPt1. Each piece is closed by a curve through a point 5 below
        ' the cap top.
        Try

            Dim SeamPt1 As Point2d
            Dim SeamPt2 As Point2d

            gbShirtSleeve = False

            FCapline = gdFArmLength + udtSetting.SleeveCapEase + 0.15
            BCapline = gdBArmLength + udtSetting.SleeveCapEase + 0.15
            CapHeight = 0.7 - gdCapIncrement
            Cap = ((BCapline + FCapline) / 2 * CapHeight) + udtSetting.SleeveCapHeight
            BBicep = Math.Sqrt(BCapline ^ 2 - (Cap ^ 2))
            FBicep = Math.Sqrt(FCapline ^ 2 - (Cap ^ 2))
            Bicep = BBicep + FBicep

            If Bicep > udtMeas.Bicep Then
                Elbow = udtMeas.Bicep - 1 / 8
            Else
                Elbow = Bicep - 1 / 4
            End If

            FElbow = udtSetting.SleeveElbowCir / 2
            BElbow = udtSetting.SleeveElbowCir / 2
            SlvLength = Cap + udtSetting.SleeveLength
            UArmLength = udtSetting.SleeveLength

            CenterBicep = -(BBicep - (Bicep / 2))
            ShldElbow = UArmLength - udtSetting.SleeveElbowDepth

            ' The wrist rule matches CowlSleeve. Here the wrist corners sit at y = 0 and serve
            ' only as directions for the seam start points.
            If Bicep > udtSetting.SleeveHemCir Then
                Wrist = udtSetting.SleeveHemCir / 2
            Else
                Wrist = Bicep / 2
            End If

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
            Call Locate(Cap2, PtA, -1 / 4, Cap2)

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

            BUArmPt.X = -BBicep
            BUArmPt.Y = UArmLength
            BElbowPt.X = -BElbow
            BElbowPt.Y = ShldElbow
            BWristPt.X = -Wrist
            BWristPt.Y = 0
            FUarmPt.X = FBicep
            FUarmPt.Y = UArmLength
            FElbowPt.X = FElbow
            FElbowPt.Y = ShldElbow
            FWristPt.X = Wrist
            FWristPt.Y = 0

            'Find the point 1.5" away from BUArmPt toward BWristPt and flatten the seam
            gActiveCAD.SetLayer(-1, 119)
            gActiveCAD.SetColor(-1, colSleeve)

            ' SeamPt1 starts 1.5 from the back underarm toward the back wrist and is then moved
            ' 0.5 toward the center.
            Call Locate(BUArmPt, BWristPt, 1.5, SeamPt1)
            SeamPt1.X = SeamPt1.X + 0.5
            dpP0.X = 0 : dpP0.Y = SlvLength
            dpP1.X = 0.25 : dpP1.Y = SlvLength
            ' FCap1 is measured before the front is drawn, to find where the back piece's overlap
            ' ends 3.5 along the front cap from the top. If the top arc is shorter, the remainder
            ' runs from Cap5 toward Cap4: an arc of 1.2 leaves 2.3 along the line. Otherwise the
            ' point lies 3.5 along the arc.
            FCap1 = LENGTHOFARC(dpP0, dpP1, Cap5)
            FCap2 = LINELENGTH(Cap4, Cap5)

            If FCap1 < 3.5 Then
                Call Locate(cap5, cap4, 3.5 - FCap1, SeamPt2)
            Else
                dpP0.X = 0 : dpP0.Y = SlvLength
                dpP1.X = 0.25 : dpP1.Y = SlvLength
                Call LocatePtArc(dpP0, dpP1, Cap5, 3.5, SeamPt2)
            End If

            Dim cp2 As Point2d

            cp2.X = 0 : cp2.Y = SlvLength - 5
            'Begin Making the back sleeve first
            dpP1.X = -(BBicep - 0.25)
            dpP1.Y = bUArmPt.Y
            Call AddArcBP(BUArmPt, dpP1, Cap1)
            BCap1 = LENGTHOFARC(BUArmPt, dpP1, Cap1)
            Call AddLineBP(cap1, cap3)
            BCap2 = LINELENGTH(Cap1, Cap3)

            Call Locate(cap1, cap3, 1.5, dpEasePt)
            Call EaseCircleMarking(dpeasePt)
            Call Locate(cap1, cap3, gdBArmBot - BCap1, P0)
            Call FilledCircleMarking(P0)

            dpP0.X = 0 : dpP0.Y = SlvLength
            dpP1.X = -0.25 : dpP1.Y = SlvLength
            Call AddArcBP(dpP0, dpP1, cap3)
            BCap3 = LENGTHOFARC(dpP0, dpP1, cap3)

            gdBCapLength = BCap1 + BCap2 + BCap3

            ' The overlap curve and the short underarm line close the back piece's lower edge.
            Call AddArcBP(SeamPt1, cp2, SeamPt2)
            Call AddLineBP(bUArmPt, SeamPt1)

            ' The overlap edge follows the case chosen above. When the arc is under 3.5, it is an
            ' arc plus a line to SeamPt2; otherwise it is a single arc ending at SeamPt2.
            If FCap1 < 3.5 Then
                dpP0.X = 0 : dpP0.Y = SlvLength
                dpP1.X = 0.25 : dpP1.Y = SlvLength
                Call AddArcBP(dpP0, dpP1, Cap5)

                Call AddLineBP(cap5, SeamPt2)
            Else
                dpP0.X = 0 : dpP0.Y = SlvLength
                dpP1.X = 0.25 : dpP1.Y = SlvLength
                Call AddArcBP(dpP0, dpP1, SeamPt2)
            End If

            dpP0.X = 0 : dpP0.Y = SlvLength - 1
            dpP1.X = 0 : dpP1.Y = SlvLength - 4.5
            Call DrawGrainline(dpP0, dpP1)

            dpP0.X = 0 : dpP0.Y = SlvLength
            dpP1.X = 0 : dpP1.Y = SlvLength - 1 / 4
            Call DrawNotch(dpP0, dpP1)

            dpP0.X = -1
            dpP0.Y = SlvLength - 3
            gsPieceName = udtStyleText.SleeveStyle + " Back Sleeve"
            Call DrawText(dpP0, 119)

            ' The front piece gets its own layer and color so SeparatePieces can move it alone.
            gActiveCAD.SetLayer(-1, 120)
            gActiveCAD.SetColor(-1, colUSleeve)

            ' The front mirrors the back: SeamPt2 moves 0.5 toward the center, and BCap3 decides
            ' where on the back cap the overlap ends.
            Call Locate(FUarmPt, FWristPt, 1.5, SeamPt2)
            SeamPt2.X = SeamPt2.X - 0.5

            If BCap3 < 3.5 Then
                Call Locate(cap3, cap1, 3.5 - BCap3, SeamPt1)
            Else
                dpP0.X = 0 : dpP0.Y = SlvLength
                dpP1.X = -0.25 : dpP1.Y = SlvLength
                Call LocatePtArc(dpP0, dpP1, Cap3, 3.5, SeamPt1)
            End If

            CP2.X = 0 : cp2.Y = SlvLength - 5
            'Begin making the Front sleeve
            dpP0.X = 0 : dpP0.Y = SlvLength
            dpP1.X = 0.25 : dpP1.Y = SlvLength
            Call AddArcBP(dpP0, dpP1, Cap5)
            FCap1 = LENGTHOFARC(dpP0, dpP1, Cap5)
            Call AddLineBP(Cap4, Cap5)
            FCap2 = LINELENGTH(Cap4, Cap5)

            dpP1.X = FUarmPt.X - 0.25 : dpP1.Y = FUarmPt.Y
            Call AddArcBP(Cap4, dpP1, FUarmPt)
            FCap3 = LENGTHOFARC(Cap4, dpP1, FUarmPt)
            gdFCapLength = FCap1 + FCap2 + FCap3

            Call EaseCircleMarking(Cap4)
            Call Locate(Cap4, Cap5, gdFArmBot - FCap3, dpP1)
            Call FilledRectangleMarking(dpP1)

            Call AddArcBP(SeamPt2, cp2, SeamPt1)
            dpP0.X = FBicep : dpP0.Y = SlvLength - Cap
            Call AddLineBP(FUarmPt, SeamPt2)

            ' The same two-case rule is applied to the back cap top, ending the front piece's
            ' overlap at SeamPt1.
            If BCap3 < 3.5 Then
                dpP0.X = 0 : dpP0.Y = SlvLength
                dpP1.X = -0.25 : dpP1.Y = SlvLength
                Call AddArcBP(dpP0, dpP1, Cap3)

                Call AddLineBP(Cap3, SeamPt1)
            Else
                dpP0.X = 0 : dpP0.Y = SlvLength
                dpP1.X = -0.25 : dpP1.Y = SlvLength
                Call AddArcBP(dpP0, dpP1, SeamPt1)
            End If

            Call CalcSleeveCapDiff(FUarmPt, BUArmPt, SlvLength, CapDiff)
            dpP0.X = 0 : dpP0.Y = SlvLength - 1
            dpP1.X = 0 : dpP1.Y = SlvLength - 4.5
            Call DrawGrainline(dpP0, dpP1)

            dpP0.X = 0 : dpP0.Y = SlvLength
            dpP1.X = 0 : dpP1.Y = SlvLength - 1 / 4
            Call DrawNotch(dpP0, dpP1)

            dpP0.X = -1
            dpP0.Y = SlvLength - 3
            gsPieceName = udtStyleText.SleeveStyle + " Front Sleeve"
            Call DrawText(dpP0, 120)

            ' Seam allowances are added per layer, both before the front layer is moved.
            If udtSetting.SeamAll > 0 Then
                Call AddSeams(119, colSleeve, True)
            End If

            If udtSetting.SeamAll > 0 Then
                Call AddSeams(120, colUSleeve, True)
            End If

            ' gdBicepWidth is set to zero for this two-piece sleeve.
            gdSleeveSloperYOffset = SlvLength
            gdBicepWidth = 0
            dpP0.X = 10
            dpP0.Y = 0

            ' SeparatePieces receives layer 120 and the point (10, 0) only after both pieces,
            ' labels and seams are complete.
            Call SeparatePieces(120, dpP0)

            Exit Sub

        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name

            Call GeneralError(sProcName, ex)
            Exit Sub

        End Try
    End Sub


End Module
