' Drafts a two-piece raglan sleeve, back on layer 119 and front on layer 120. Cap geometry comes
' from the armhole lengths and settings. Bodice neck, shoulder and chest points are then moved and
' turned onto each sleeve cap so the raglan seam follows the bodice. A shared vertical line, held
' in FElbowTemp, divides the pieces and carries the overarm seam, hems and grainlines. The front
' is drawn first because the back reuses its wrist height, elbow height and flare angle.
Option Strict Off
Option Explicit On

Imports DevExpress.XtraEditors

Partial Module modSleeves

#Region "Slopers"

#End Region
#Region "Sloper Points"
#End Region

#Region "Sleeve Slopers"

#End Region


    ''' <summary>
    ''' Works almost entirely on module and global fields, both reading bodice points (gdpB*, gdpF*)
    ''' and writing results such as gdFNeckLength, gdBNeckLength, gdBicepWidth and
    ''' gdSleeveSloperYOffset, so it must run after the bodice points and armhole lengths are set.
    ''' </summary>
    Friend Sub RaglanTwoPieceSleeve()
        Dim FShldMid As Point2d
        Dim BShldMid As Point2d

        Try
            ' Each capline is the armhole length plus 0.15 and the cap ease, e.g. an arm length of
            ' 8 with 0.25 ease gives 8.4.
            FCapline = gdFArmLength + 0.15 + udtSetting.SleeveCapEase
            BCapline = gdBArmLength + 0.15 + udtSetting.SleeveCapEase
            CapHeight = 0.7 - gdCapIncrement
            ' Cap height is a fraction of the average capline, e.g. with gdCapIncrement 0.1 the
            ' fraction is 0.6, so an average capline of 8.4 gives 5.04 plus SleeveCapHeight.
            Cap = ((BCapline + FCapline) / 2) * CapHeight + udtSetting.SleeveCapHeight

            ' Each half bicep is the horizontal leg of a right triangle with the capline as
            ' hypotenuse and Cap as height, e.g. sqrt(8.4^2 - 5.04^2) = 6.72; if Cap exceeds the
            ' capline, Math.Sqrt returns NaN and every later point inherits it.
            BBicep = System.Math.Sqrt((BCapline ^ 2) - (Cap ^ 2))
            FBicep = System.Math.Sqrt((FCapline ^ 2) - (Cap ^ 2))
            Bicep = BBicep + FBicep
            ' The elbow width is kept below both the drafted bicep and the measured bicep.
            If Bicep > udtMeas.Bicep Then
                Elbow = udtMeas.Bicep - 0.125
            Else
                Elbow = Bicep - 0.25
            End If
            FElbow = udtSetting.SleeveElbowCir / 2
            BElbow = udtSetting.SleeveElbowCir / 2
            SlvLength = Cap + udtSetting.SleeveLength + udtSetting.ShoulderHeight
            UArmLength = udtSetting.SleeveLength
            ' Equals (FBicep - BBicep) / 2, the offset between the bicep midpoint and x = 0, e.g.
            ' back 6.72 and front 7 give 0.14. It is added to the neck and shoulder points later
            ' to centre the raglan seam.
            CenterBicep = -(BBicep - (Bicep / 2))
            ShldElbow = UArmLength - udtSetting.SleeveElbowDepth
            dHalfWrist = udtSetting.SleeveHemCir / 4

            ' The cap apex sits at y = SlvLength, and points on the back cap start from the
            ' underarm line at y = UArmLength.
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

            ' Cap2 found here is replaced further down, where it is placed along Cap1 to Cap3 from
            ' the back lower armhole length.
            FindInt(PtA, PtB, PtC, PtD, Cap2)
            Locate(Cap2, PtA, -0.25, Cap2)

            dpP0.X = -(Bicep / 8)
            dpP0.Y = SlvLength
            dpP1.X = -(BBicep - (BBicep / 8))
            dpP1.Y = UArmLength

            Distance = Bicep / 8
            Locate(dpP0, dpP1, Distance, Cap3)

            dpP0.X = (FBicep / 2) + (FBicep / 4)
            dpP0.Y = UArmLength
            dpP1.X = Bicep / 8
            dpP1.Y = SlvLength

            Distance = FBicep / 4
            Locate(dpP0, dpP1, Distance, Cap4)
            dpP0.X = Bicep / 8
            dpP0.Y = SlvLength
            dpP1.X = (FBicep / 2) + (FBicep / 4)
            dpP1.Y = UArmLength

            Distance = Bicep / 8
            Locate(dpP0, dpP1, Distance, Cap5)

            ' Underarm points sit at the bicep half widths each side of x = 0, and elbow points at
            ' half the elbow setting each side.
            BUArmPt.X = -BBicep
            BUArmPt.Y = UArmLength
            BElbowPt.X = -BElbow
            BElbowPt.Y = ShldElbow
            FUarmPt.X = FBicep
            FUarmPt.Y = UArmLength
            FElbowPt.X = FElbow
            FElbowPt.Y = ShldElbow

            'Set the layer and color for all pieces
            gActiveCAD.SetLayer(-1, 119)
            gActiveCAD.SetColor(-1, colSleeve)

            ' The point 0.25 inside the back underarm serves as the middle point of the arc to
            ' Cap1, and its length BCap1 is taken from gdBLowerArmLength so Cap1 to Cap2 supplies
            ' the rest.
            dpP1.X = BUArmPt.X + 0.25
            dpP1.Y = BUArmPt.Y
            'Find Cap1
            BCap1 = LENGTHOFARC(BUArmPt, dpP1, Cap1)
            'Find Cap2
            Locate(Cap1, Cap3, gdBLowerArmLength - BCap1, Cap2)
            ' The dart point is the cap apex; the back underarm, Cap1 and Cap2 are each passed
            ' with their own distance to it, so each keeps its radius while turned by -10 degrees.
            DartPoint.X = 0
            DartPoint.Y = SlvLength
            dAngle = DEG2RAD(10)
            'adjust upper arm
            LegLength = LINELENGTH(BUArmPt, DartPoint)
            LinePt(DartPoint, BUArmPt, LegLength, -dAngle, BUArmPt)
            'adjust cap1
            LegLength = LINELENGTH(Cap1, DartPoint)
            LinePt(DartPoint, Cap1, LegLength, -dAngle, Cap1)
            'adjust cap2
            LegLength = LINELENGTH(Cap2, DartPoint)
            LinePt(DartPoint, Cap2, LegLength, -dAngle, Cap2)
            'relocate arc
            LocatePtArc(BUArmPt, Cap1, Cap2, gdBLowerArmLength, Cap2)

            'Find the corresponding back sleeve points   
            Dim Shift As Double = Cap2.X - gdpBMidArm.X
            Dim DropDown As Double = Cap2.Y - gdpBMidArm.Y

            'Locate back shoulder point
            DartPoint.X = Cap2.X
            DartPoint.Y = Cap2.Y
            dpP1.X = gdpBShldPt.X + Shift
            dpP1.Y = gdpBShldPt.Y + DropDown

            dpP2.X = 0                                   'location of the dart
            dpP2.Y = SlvLength + 0.25

            'find the angle to the ref line
            dAngle = CalcAngle(Cap2, dpP1, dpP2)
            Dim BShldPt As Point2d
            BShldPt.X = gdpBShldPt.X + Shift
            BShldPt.Y = gdpBShldPt.Y + DropDown
            LegLength = LINELENGTH(DartPoint, BShldPt)
            LinePt(DartPoint, BShldPt, LegLength, dAngle, BShldPt)

            Dim BNeckPt As Point2d
            BNeckPt.X = gdpBNeckPt.X + Shift
            BNeckPt.Y = gdpBNeckPt.Y + DropDown
            LegLength = LINELENGTH(DartPoint, BNeckPt)
            LinePt(DartPoint, BNeckPt, LegLength, dAngle, BNeckPt)

            Dim BTemp As Point2d
            BTemp.X = gdpRaglanBMidNeck.X + Shift
            BTemp.Y = gdpRaglanBMidNeck.Y + DropDown
            LegLength = LINELENGTH(DartPoint, BTemp)
            LinePt(DartPoint, BTemp, LegLength, dAngle, BTemp)

            Dim BChest As Point2d
            BChest.X = gdpBMidChest.X + Shift
            BChest.Y = gdpBMidChest.Y + DropDown
            LegLength = LINELENGTH(DartPoint, BChest)
            LinePt(DartPoint, BChest, LegLength, dAngle, BChest)

            ' Neck points take the full centring offset but the chest point only half, since the
            ' chest point is the middle of an arc that ends at the unshifted Cap2.
            BNeckPt.X = BNeckPt.X + CenterBicep
            BTemp.X = BTemp.X + CenterBicep
            BChest.X = BChest.X + CenterBicep / 2
            ' Everything drawn from here until the layer is switched back belongs to the front
            ' piece.
            gActiveCAD.SetLayer(-1, 120)
            gActiveCAD.SetColor(-1, colUSleeve)

            ' Mirrors the back: 0.25 inside the front underarm is the arc middle point, and Cap6
            ' takes the remainder of gdFLowerArmLength along Cap4 to Cap5.
            dpP1.X = FUarmPt.X - 0.25
            dpP1.Y = FUarmPt.Y
            FCap3 = LENGTHOFARC(Cap4, dpP1, FUarmPt)
            Locate(Cap4, Cap5, gdFLowerArmLength - FCap3, Cap6)

            DartPoint.X = 0
            DartPoint.Y = SlvLength
            ' The front turns by +13 degrees, the opposite way from the back's -10 degrees, so
            ' both underarms move away from the centre.
            dAngle = DEG2RAD(13)
            'adjust upper arm
            LegLength = LINELENGTH(FUarmPt, DartPoint)
            LinePt(DartPoint, FUarmPt, LegLength, dAngle, FUarmPt)
            'adjust cap4
            LegLength = LINELENGTH(Cap4, DartPoint)
            LinePt(DartPoint, Cap4, LegLength, dAngle, Cap4)
            'adjust cap6
            LegLength = LINELENGTH(Cap6, DartPoint)
            LinePt(DartPoint, Cap6, LegLength, dAngle, Cap6)

            LocatePtArc(FUarmPt, Cap4, Cap6, gdFLowerArmLength, Cap6)
            ' The front notch at Cap6 is a filled rectangle, while the back notch at Cap2 is a
            ' filled circle.
            FilledRectangleMarking(Cap6)
            AddArcBP(FUarmPt, Cap4, Cap6)

            'Find the corresponding front sleeve points   
            Shift = Cap6.X - gdpFMidArm.X
            DropDown = Cap6.Y - gdpFMidArm.Y

            'Locate front shoulder point
            DartPoint.X = Cap6.X
            DartPoint.Y = Cap6.Y
            dpP1.X = gdpFShldPt.X + Shift
            dpP1.Y = gdpFShldPt.Y + DropDown

            dpP2.X = 0                                   'location of the dart
            ' The front reference point is 1.25 above the apex, against 0.25 on the back, so the
            ' two bodice pieces are turned by different angles.
            dpP2.Y = SlvLength + 1.25

            'find the angle to the ref line
            dAngle = CalcAngle(Cap6, dpP1, dpP2)

            Dim FShldPt As Point2d
            FShldPt.X = gdpFShldPt.X + Shift
            FShldPt.Y = gdpFShldPt.Y + DropDown
            LegLength = LINELENGTH(DartPoint, FShldPt)
            LinePt(DartPoint, FShldPt, LegLength, dAngle, FShldPt)

            Dim FNeckPt As Point2d
            FNeckPt.X = gdpFNeckPt.X + Shift
            FNeckPt.Y = gdpFNeckPt.Y + DropDown
            LegLength = LINELENGTH(DartPoint, FNeckPt)
            LinePt(DartPoint, FNeckPt, LegLength, dAngle, FNeckPt)

            Dim FTemp As Point2d
            FTemp.X = gdpRaglanFMidNeck.X + Shift
            FTemp.Y = gdpRaglanFMidNeck.Y + DropDown
            LegLength = LINELENGTH(DartPoint, FTemp)
            LinePt(DartPoint, FTemp, LegLength, dAngle, FTemp)

            Dim FChest As Point2d
            FChest.X = gdpFMidChest.X + Shift
            FChest.Y = gdpFMidChest.Y + DropDown
            LegLength = LINELENGTH(DartPoint, FChest)
            LinePt(DartPoint, FChest, LegLength, dAngle, FChest)

            FNeckPt.X = FNeckPt.X + CenterBicep
            FTemp.X = FTemp.X + CenterBicep
            FChest.X = FChest.X + CenterBicep / 2

            AddLineBP(FNeckPt, FTemp)
            ' The raglan neck segment is added to the running front neck length, so repeated calls
            ' keep adding to it unless it is reset elsewhere.
            gdFNeckLength = gdFNeckLength + LINELENGTH(FNeckPt, FTemp)

            AddArcBP(FTemp, FChest, Cap6)
            FShldPt.X = FShldPt.X + CenterBicep
            BShldPt.X = BShldPt.X + CenterBicep

            ' Half the horizontal gap between the centred front and back shoulder points gives the
            ' shared centre line FElbowTemp, which both pieces use from here on.
            LegLength = System.Math.Abs(FShldPt.X - BShldPt.X) / 2

            Dim FElbowTemp As Point2d
            FElbowTemp.X = FShldPt.X - LegLength
            FElbowTemp.Y = FShldPt.Y

            LocateMid(FNeckPt, FElbowTemp, FShldMid)
            LegLength = LINELENGTH(FElbowTemp, FNeckPt)
            ' Back neck point is moved along its line from the centre point to the same distance
            ' as the front neck point, so both neck-to-shoulder edges match.
            Locate(FElbowTemp, BNeckPt, LegLength, BNeckPt)
            LocateMid(BNeckPt, FElbowTemp, BShldMid)
            AddLineBP(FNeckPt, FShldMid)
            'set the height of the shoulder arc

            FElbowTemp.Y = FShldPt.Y - 2

            dpP1.X = FElbowTemp.X
            dpP1.Y = FElbowTemp.Y + 0.25
            AddArcBP(FShldMid, dpP1, FElbowTemp)

            FElbowPt.X = FElbowPt.X + CenterBicep
            BElbowPt.X = BElbowPt.X + CenterBicep

            ' Chooses the front underarm seam shape from the style text; every branch sets
            ' FWristPt, whose height the back later copies.
            Select Case udtStyleText.SleeveSeam
                Case "Straight"
                    FWristPt.X = FUarmPt.X
                    FWristPt.Y = FUarmPt.Y - udtSetting.SleeveLength
                    AddLineBP(FUarmPt, FWristPt)
                    dpP0.X = FElbowTemp.X
                    dpP0.Y = FWristPt.Y
                    DrawMarkings(FWristPt, dpP0)
                Case "Curved"
                    FWristPt.X = FElbowTemp.X + udtSetting.SleeveHemCir / 2
                    FWristPt.Y = FUarmPt.Y - udtSetting.SleeveLength
                    dpP1.X = FWristPt.X
                    dpP1.Y = FWristPt.Y + 0.25
                    AddArcBP(FUarmPt, dpP1, FWristPt)
                    dpP0.X = FElbowTemp.X
                    dpP0.Y = FWristPt.Y
                    DrawMarkings(FWristPt, dpP0)
                Case "Flared"
                    ' Elbow height and the flare angle are set only in this branch, and the back
                    ' "Flared" branch reads both FElbowPt.Y and dAngle, so the front must run
                    ' first.
                    FElbowPt.Y = FUarmPt.Y - udtSetting.SleeveElbowDepth
                    AddLineBP(FUarmPt, FElbowPt)
                    dpP0.X = 0
                    dpP0.Y = 2
                    dpP1.X = 0
                    dpP1.Y = SlvLength
                    ' The flare in inches is turned into an angle over the span from y = 2 to the
                    ' apex, then the seam below the elbow is turned by that angle from vertical.
                    dAngle = INCHtoRAD(dpP0, dpP1, udtSetting.SleeveFlare)
                    dpP1.X = FElbowPt.X
                    dpP1.Y = 0
                    Dim FlareLength As Double = LINELENGTH(FElbowPt, dpP1)
                    LinePt(FElbowPt, dpP1, FlareLength, dAngle, FWristPt)
                    AddLineBP(FElbowPt, FWristPt)
                    dpP2.X = FElbowTemp.X
                    dpP2.Y = FWristPt.Y - 0.25
                    dpP1.X = FElbowTemp.X + 0.25
                    dpP1.Y = FWristPt.Y - 0.25
                    ' The flared hem gets a small arc and a 0.25 drop at the centre line instead
                    ' of DrawMarkings.
                    AddArcBP(FWristPt, dpP1, dpP2)
                    dpP0.X = FElbowTemp.X
                    dpP0.Y = FWristPt.Y
                    dpP1.X = FElbowTemp.X
                    dpP1.Y = FWristPt.Y - 0.25
                    AddLineBP(dpP0, dpP1)
                Case Else
                    FWristPt.X = FElbowTemp.X + udtSetting.SleeveHemCir / 2
                    FWristPt.Y = FUarmPt.Y - udtSetting.SleeveLength
                    ' Wrist is pulled back along the seam to exactly SleeveLength from the
                    ' underarm, so the sloped seam is not longer than the setting.
                    Locate(FUarmPt, FWristPt, udtSetting.SleeveLength, FWristPt)
                    AddLineBP(FUarmPt, FWristPt)

                    dpP0.X = FElbowTemp.X
                    dpP0.Y = FWristPt.Y
                    DrawMarkings(FWristPt, dpP0)
            End Select

            dpP0.X = FElbowTemp.X
            dpP0.Y = FWristPt.Y
            AddLineBP(FElbowTemp, dpP0)

            ' The bias grainline sits 4 right of the centre line, between 6 and 10 below the apex,
            ' at +45 degrees; the back uses -4 and -45 degrees.
            dpP0.X = FElbowTemp.X + 4
            dpP0.Y = SlvLength - 6

            dpP1.X = FElbowTemp.X + 4
            dpP1.Y = SlvLength - 10

            DrawBiasGrainline(dpP0, dpP1, gd45Angle)

            ' Seam allowance and hem are drawn only for the numeric seam styles 1 to 3 and only
            ' when SeamAll is positive.
            Dim C As Integer = udtStyle.SleeveSeam
            Select Case C
                Case 1, 2, 3

                    If udtSetting.SeamAll > 0 Then
                        'Seam Allowance of Sleeve
                        Locate(FUarmPt, FWristPt, udtSetting.SeamAll, P3)     'find p3 - seam allow of Sleeve
                        Locate(FWristPt, FUarmPt, udtSetting.SeamAll, P4)     'find p4 - seam allow of Sleeve

                        ' P3 and P4 start SeamAll inside each end of the seam and are turned by a
                        ' right angle, putting them SeamAll outside the seam line.
                        LinePt(FUarmPt, P3, udtSetting.SeamAll, gdRAngle, P3)
                        LinePt(FWristPt, P4, udtSetting.SeamAll, -gdRAngle, P4)

                        Locate(P4, P3, udtSetting.SleeveHemWidth, P5)

                        dpP1.X = P4.X + udtSetting.SleeveHemWidth
                        dpP1.Y = P4.Y
                        DartAngle = CalcAngle(P4, dpP1, P5)

                        ' P5 is turned by twice its angle from the horizontal through P4,
                        ' mirroring the hem turn-up across the hemline, then fixed at
                        ' SleeveHemWidth from P4.
                        LinePt(P4, P5, udtSetting.SleeveHemWidth, -(DartAngle * 2), P5)

                        Locate(P4, P5, udtSetting.SleeveHemWidth, P5)

                        DrawHemline(P4, P5)

                        ' The hem is carried across to SeamAll beyond the centre line, giving the
                        ' outline of the folded hem on the front piece.
                        P2.X = FElbowTemp.X - udtSetting.SeamAll
                        P2.Y = P5.Y

                        DrawHemline(P2, P5)
                        dpP0.X = FElbowTemp.X - udtSetting.SeamAll
                        dpP0.Y = FWristPt.Y

                        DrawHemline(P2, dpP0)
                    End If
            End Select

            ' Switches back to layer 119 so all remaining seam and arc drawing lands on the back
            ' piece.
            gActiveCAD.SetLayer(-1, 119)
            gActiveCAD.SetColor(-1, colSleeve)

            ' The back underarm takes the front's height, since the two turns of 10 and 13 degrees
            ' leave them at different heights, and the back wrist copies the front wrist height.
            BUArmPt.Y = FUarmPt.Y
            BWristPt.Y = FWristPt.Y

            FilledCircleMarking(Cap2)
            AddArcBP(BUArmPt, Cap1, Cap2)

            dpP1.X = FElbowTemp.X
            dpP1.Y = FElbowTemp.Y + 0.25

            'draw the elbow
            AddLineBP(BNeckPt, BShldMid)
            AddArcBP(BShldMid, dpP1, FElbowTemp)

            AddLineBP(BNeckPt, BTemp)
            ' Adds the back raglan neck segment to the running back neck length, like the front.
            gdBNeckLength = gdBNeckLength + LINELENGTH(BNeckPt, BTemp)

            AddArcBP(BTemp, BChest, Cap2)

            ' Same style text as the front, so the branches pair up; the back "Straight" and "Case
            ' Else" branches keep BWristPt.Y from the front.
            Select Case udtStyleText.SleeveSeam
                Case "Straight"
                    BWristPt.X = BUArmPt.X
                    AddLineBP(BUArmPt, BWristPt)
                    dpP0.X = FElbowTemp.X
                    dpP0.Y = BWristPt.Y
                    DrawMarkings(BWristPt, dpP0)
                Case "Curved"
                    BWristPt.X = FElbowTemp.X - udtSetting.SleeveHemCir / 2

                    dpP1.X = BWristPt.X
                    dpP1.Y = BWristPt.Y + 0.25

                    AddArcBP(BUArmPt, dpP1, BWristPt)
                    dpP0.X = FElbowTemp.X
                    dpP0.Y = BWristPt.Y

                    DrawMarkings(BWristPt, dpP0)
                Case "Flared"
                    BWristPt.X = FElbowTemp.X - udtSetting.SleeveHemCir / 2
                    BElbowPt.Y = FElbowPt.Y
                    AddLineBP(BUArmPt, BElbowPt)
                    dpP1.X = BElbowPt.X
                    dpP1.Y = 0
                    LegLength = LINELENGTH(BElbowPt, dpP1)

                    ' Uses -dAngle, the front flare angle, so the back flares by the same amount
                    ' in the mirrored direction.
                    LinePt(BElbowPt, dpP1, LegLength, -dAngle, BWristPt)
                    AddLineBP(BElbowPt, BWristPt)

                    dpP2.X = FElbowTemp.X
                    dpP2.Y = BWristPt.Y - 0.25

                    dpP1.X = FElbowTemp.X - 0.25
                    dpP1.Y = BWristPt.Y - 0.25
                    AddArcBP(BWristPt, dpP1, dpP2)

                    dpP0.X = FElbowTemp.X
                    dpP0.Y = BWristPt.Y
                    dpP1.X = FElbowTemp.X
                    dpP1.Y = BWristPt.Y - 0.25
                    AddLineBP(dpP0, dpP1)
                Case Else
                    BWristPt.X = FElbowTemp.X - udtSetting.SleeveHemCir / 2
                    AddLineBP(BUArmPt, BWristPt)
                    dpP0.X = FElbowTemp.X
                    dpP0.Y = BWristPt.Y
                    DrawMarkings(BWristPt, dpP0)
            End Select

            dpP0.X = FElbowTemp.X
            dpP0.Y = BWristPt.Y
            AddLineBP(FElbowTemp, dpP0)

            dpP0.X = FElbowTemp.X - 4
            dpP0.Y = SlvLength - 6

            dpP1.X = FElbowTemp.X - 4
            dpP1.Y = SlvLength - 10
            DrawBiasGrainline(dpP0, dpP1, -gd45Angle)

            Dim d As Integer = udtStyle.SleeveSeam
            Select Case d
                Case 1, 2, 3

                    If udtSetting.SeamAll > 0 Then

                        'Seam Allowance of Sleeve
                        Locate(BUArmPt, BWristPt, udtSetting.SeamAll, P0)     'find p0 - seam allow of Sleeve
                        Locate(BWristPt, BUArmPt, udtSetting.SeamAll, P1)     'find p1 - seam allow of Sleeve

                        ' Signs of the right angle are reversed from the front so the allowance
                        ' falls outside the back seam.
                        LinePt(BUArmPt, P0, udtSetting.SeamAll, -gdRAngle, P0)
                        LinePt(BWristPt, P1, udtSetting.SeamAll, gdRAngle, P1)
                        Locate(P1, P0, udtSetting.SleeveHemWidth, P2)

                        dpP1.X = P1.X - udtSetting.SleeveHemWidth
                        dpP1.Y = P1.Y
                        DartAngle = CalcAngle(P1, dpP1, P2)

                        LinePt(P1, P2, udtSetting.SleeveHemWidth, -(DartAngle * 2), P2)

                        Locate(P1, P2, udtSetting.SleeveHemWidth, P2)

                        DrawHemline(P1, P2)

                        ' The back hem seam is drawn to SeamAll right of the centre line, meeting
                        ' the front hem drawn SeamAll left of it.
                        P3.X = FElbowTemp.X + udtSetting.SeamAll
                        P3.Y = P2.Y

                        DrawHemlineSeam(P2, P3)

                        dpP0.X = FElbowTemp.X + udtSetting.SeamAll
                        dpP0.Y = FWristPt.Y

                        DrawHemlineSeam(P3, dpP0)

                    End If
            End Select

            gActiveCAD.SetLayer(-1, 119)
            gActiveCAD.SetColor(-1, colSleeve)

            ' The bicep width is measured between the final underarm points after the back one was
            ' levelled with the front.
            gdBicepWidth = LINELENGTH(BUArmPt, FUarmPt)

            dpP0.X = BShldPt.X - 3
            dpP0.Y = BShldPt.Y - 5
            ' DrawText reads the label from gsPieceName, so the name is assigned just before each
            ' call; labels sit 5 below each shoulder point.
            gsPieceName = udtStyleText.SleeveStyle + " Back Sleeve"
            DrawText(dpP0, 119)

            dpP0.X = FShldPt.X + 1
            dpP0.Y = FShldPt.Y - 5
            gsPieceName = udtStyleText.SleeveStyle + " Front Sleeve"
            DrawText(dpP0, 120)

            ' Seams are added for each layer separately with that piece's colour.
            If udtSetting.SeamAll > 0 Then AddSeams(119, colSleeve, True)
            If udtSetting.SeamAll > 0 Then AddSeams(120, colUSleeve, True)

            dpP0.X = 5
            dpP0.Y = 0
            ' Moves layer 120, the front piece, by an offset of (5, 0), so the two pieces no
            ' longer share the centre line.
            SeparatePieces(120, dpP0)

            ' Cap difference fields are cleared after each run, and the Y offset records the apex
            ' height for later slopers.
            gdCapDiff = 0
            gdBCapDiff = 0

            gdSleeveSloperYOffset = SlvLength

        Catch ex As Exception
            ' Any exception ends the remaining steps; the method name from reflection is passed to
            ' GeneralError with the exception.
            Dim strProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(strProcName, ex)

        End Try

    End Sub

End Module
