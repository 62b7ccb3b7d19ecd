' Drafts sleeve pattern pieces into the active CAD drawing: a one-piece pleated sleeve, and a
' two-piece jacket sleeve made of an upper and an under piece. Each routine takes the cap height
' from the averaged front and back caplines, gets each bicep half-width by Pythagoras, and places
' cap, elbow and wrist points in a frame with x = 0 at the cap centre and the hem near y = 0.
' JacketUpperSleeve must run first because it calls JacketUnderSleeve itself. The under sleeve
' gets the upper's key points by value, and also reads module-level results the upper leaves
' behind: BUarmLength1/2, FCap1, FCap2, BCap1, BCap2 and SlvLength.
Option Strict Off
Option Explicit On
Partial Module modSleeves

    ''' <summary>
    ''' Builds one sleeve whose front half is moved right by SleevePleatWidth, so a pleat strip of
    ''' that width sits between the back and front cap halves; any exception goes to GeneralError.
    ''' </summary>
    Friend Sub PleatedSleeve()
        Try

            ' Everything below depends on FCapline, BCapline and CapHeight as they stand after
            ' this call.
            GetSleeveCapline(FCapline, BCapline, CapHeight)

            ' The average capline times the CapHeight ratio, plus a fixed extra; e.g. BCapline 10,
            ' FCapline 9, CapHeight 0.5 and SleeveCapHeight 0.25 give 9.5 * 0.5 + 0.25 = 5.0.
            Cap = ((BCapline + FCapline) / 2) * CapHeight + udtSetting.SleeveCapHeight

            ' The global flag is set from the cap height alone, so a cap of exactly 4 still counts
            ' as a shirt sleeve; the 5.0 example gives False.
            If Cap <= 4 Then
                gbShirtSleeve = True
            Else
                gbShirtSleeve = False
            End If

            ' Each capline is the hypotenuse, with Cap as the vertical leg; 10 and 5 give sqrt(75)
            ' ≈ 8.66 at the back and 9 gives sqrt(56) ≈ 7.48 at the front. If Cap exceeds a
            ' capline, Math.Sqrt returns NaN, and every point built from it is NaN too.
            BBicep = Math.Sqrt(BCapline ^ 2 - Cap ^ 2)

            FBicep = Math.Sqrt(FCapline ^ 2 - Cap ^ 2)

            Bicep = BBicep + FBicep

            ' The elbow width is capped by the measured bicep; it is only used to place PtB a
            ' quarter of its width left of centre.
            If Bicep > udtMeas.Bicep Then
                Elbow = udtMeas.Bicep - 0.125
            Else
                Elbow = Bicep - 0.25
            End If

            FElbow = udtSetting.SleeveElbowCir / 2

            BElbow = udtSetting.SleeveElbowCir / 2

            ' SlvLength is the y of the cap top; the underarm sits at y = SleeveLength, so the hem
            ' line falls at y = 0.
            SlvLength = Cap + udtSetting.SleeveLength + udtSetting.ShoulderHeight

            UArmLength = udtSetting.SleeveLength

            CenterBicep = -(BBicep - Bicep / 2)

            ShldElbow = UArmLength - udtSetting.SleeveElbowDepth

            dHalfWrist = udtSetting.SleeveHemCir / 4

            gActiveCAD.SetLayer(-1, 119)
            gActiveCAD.SetColor(-1, colSleeve)

            ' Cap1 lies BBicep/8 along the back guide line, which runs from a point 1/8 of BBicep
            ' inside the back underarm toward a point Bicep/8 left of the cap top.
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

            ' Intersects the line from the back bicep midpoint to the elbow guide with the back
            ' cap guide line; a negative distance then moves Cap2 a quarter unit away from PtA.
            FindInt(PtA, PtB, PtC, PtD, Cap2)

            Locate(Cap2, PtA, -0.25, Cap2)

            dpP0.X = -(Bicep / 8)
            dpP0.Y = SlvLength

            dpP1.X = -(BBicep - BBicep / 8)
            dpP1.Y = UArmLength
            Distance = Bicep / 8

            ' Cap3 is the upper back cap point, Bicep/8 down from the top end of the same guide
            ' line.
            Locate(dpP0, dpP1, Distance, Cap3)

            ' Front cap points are the mirror of the back ones, but the front guide starts three
            ' quarters of FBicep out from centre.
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

            ' Every front point, including Cap4 and Cap5, is shifted right by the pleat width, so
            ' back geometry stays at x ≤ 0 and front geometry starts at x = XOffset; e.g. width 2
            ' puts FUarmPt at 7.48 + 2 = 9.48.
            XOffset = udtSetting.SleevePleatWidth

            FUarmPt.X = FBicep + XOffset
            FUarmPt.Y = UArmLength

            FElbowPt.X = FElbow + XOffset
            FElbowPt.Y = ShldElbow

            Cap4.X = Cap4.X + XOffset
            Cap5.X = Cap5.X + XOffset

            ' Top of the front half, where the front cap begins.
            Dim tdp As Point2d
            tdp.X = XOffset
            tdp.Y = SlvLength

            ' Armhole type 3 draws the whole cap as one arc from back to front underarm through
            ' (0, SlvLength). It then books the full length as front cap length and zero as back.
            Select Case udtStyle.ArmholeType
                Case 3

                    dpP0.X = 0
                    dpP0.Y = SlvLength
                    AddArcBP(BUArmPt, dpP0, FUarmPt)
                    gdFCapLength = LENGTHOFARC(BUArmPt, dpP0, FUarmPt)
                    gdBCapLength = 0

                Case Else

                    ' The back cap is an arc from the underarm to Cap1, with a helper point 1/4
                    ' inside the underarm, then a line Cap1–Cap3, then an arc to the top. The
                    ' three lengths sum to gdBCapLength.
                    dpP1.X = BUArmPt.X + 1 / 4
                    dpP1.Y = BUArmPt.Y

                    AddArcBP(BUArmPt, dpP1, Cap1)

                    BCap1 = LENGTHOFARC(BUArmPt, dpP1, Cap1)

                    AddLineBP(Cap1, Cap3)

                    BCap2 = LINELENGTH(Cap1, Cap3)

                    Locate(Cap1, Cap3, 1.5, dpEasePt)

                    EaseCircleMarking(dpEasePt)

                    ' The back notch sits gdBArmBot from the underarm, measured along the cap. The
                    ' first arc already covers BCap1 of that, so the rest is measured along
                    ' Cap1–Cap3; e.g. gdBArmBot 3 and BCap1 1.2 put it 1.8 past Cap1.
                    Locate(Cap1, Cap3, gdBArmBot - BCap1, P0)

                    FilledCircleMarking(P0)

                    dpP0.X = 0
                    dpP0.Y = SlvLength
                    dpP1.X = -1 / 4
                    dpP1.Y = SlvLength

                    AddArcBP(dpP0, dpP1, Cap3)

                    BCap3 = LENGTHOFARC(dpP0, dpP1, Cap3)

                    gdBCapLength = BCap1 + BCap2 + BCap3

                    ' The front cap is drawn from the top down (top arc, line Cap4–Cap5, underarm
                    ' arc), the reverse of the back.
                    dpP1.X = XOffset + 1 / 4
                    dpP1.Y = SlvLength

                    AddArcBP(tdp, dpP1, Cap5)

                    FCap1 = LENGTHOFARC(tdp, dpP1, Cap5)

                    AddLineBP(Cap4, Cap5)

                    FCap2 = LINELENGTH(Cap4, Cap5)

                    dpP1.X = FUarmPt.X - 1 / 4
                    dpP1.Y = FUarmPt.Y

                    AddArcBP(Cap4, dpP1, FUarmPt)

                    FCap3 = LENGTHOFARC(Cap4, dpP1, FUarmPt)

                    gdFCapLength = FCap1 + FCap2 + FCap3

                    EaseCircleMarking(Cap4)

                    ' FCap3 is the underarm arc, so the front notch is placed gdFArmBot - FCap3
                    ' from Cap4 along the straight segment.
                    Locate(Cap4, Cap5, gdFArmBot - FCap3, dpP1)

                    FilledRectangleMarking(dpP1)

            End Select


            ' Vertical markings run from the cap top to the hem at the two pleat edges, x =
            ' XOffset and x = 0, plus the pleat centre below.
            P0.X = XOffset
            P0.Y = SlvLength
            dpP1.X = XOffset
            dpP1.Y = BUArmPt.Y - udtSetting.SleeveLength
            DrawMarkings(P0, dpP1)

            P1.X = 0
            P1.Y = SlvLength
            dpP1.X = 0
            dpP1.Y = BUArmPt.Y - udtSetting.SleeveLength
            DrawMarkings(P1, dpP1)
            ' Closes the cap across the pleat strip; type 3 skips it because its single arc
            ' already spans the top.
            If udtStyle.ArmholeType <> 3 Then AddLineBP(P0, P1)

            dpP0.X = udtSetting.SleevePleatWidth / 2
            dpP0.Y = SlvLength
            dpP1.X = udtSetting.SleevePleatWidth / 2
            dpP1.Y = BUArmPt.Y - udtSetting.SleeveLength
            DrawMarkings(dpP0, dpP1)

            ' These receive the shifted front underarm point, so the pleat width is part of the
            ' widths they work from.
            DrawSleeveTreatment(SlvLength, FUarmPt, BUArmPt, XOffset)

            CalcSleeveCapDiff(FUarmPt, BUArmPt, SlvLength, CapDiff)

            dpP0.X = -1
            dpP0.Y = SlvLength - 3
            gsPieceName = udtStyleText.SleeveStyle & " Sleeve"
            DrawText(dpP0, 119)

            ' Seam allowances are added only for a positive SeamAll, so zero or negative values
            ' leave the net outline alone.
            If udtSetting.SeamAll > 0 Then
                AddSeams(119, colSleeve, True)
            End If


        Catch ex As System.Exception

            ' The running method's name labels the error report.
            Dim PROC As String = System.Reflection.MethodBase.GetCurrentMethod().Name

            GeneralError(PROC, ex)

        End Try
    End Sub

    ''' <summary>
    ''' Drafts the upper jacket sleeve on layer 120, then calls JacketUnderSleeve, which switches to
    ''' layer 119. Afterwards it restores layer 120 for the final cap-top notch.
    ''' </summary>
    Friend Sub JacketUpperSleeve()
        Try

            gActiveCAD.SetLayer(-1, 120)
            gActiveCAD.SetColor(-1, colUSleeve)

            ' Capline is armhole length plus 0.15 plus ease; e.g. gdFArmLength 9 and ease 0.5 give
            ' 9.65. CapHeight is fixed at 0.5 here instead of coming from a call.
            FCapline = (gdFArmLength + 0.15) + udtSetting.SleeveCapEase

            BCapline = (gdBArmLength + 0.15) + udtSetting.SleeveCapEase

            CapHeight = 0.5

            Cap = ((BCapline + FCapline) / 2) * CapHeight + udtSetting.SleeveCapHeight

            BBicep = Math.Sqrt(BCapline ^ 2 - Cap ^ 2)
            FBicep = Math.Sqrt(FCapline ^ 2 - Cap ^ 2)

            Bicep = BBicep + FBicep

            FElbow = udtSetting.SleeveElbowCir / 2

            BElbow = udtSetting.SleeveElbowCir / 2

            ' Unlike the pleated sleeve, no ShoulderHeight is added to the cap top.
            SlvLength = Cap + udtSetting.SleeveLength

            UArmLength = udtSetting.SleeveLength

            CenterBicep = -(BBicep - Bicep / 2)

            ShldElbow = UArmLength - udtSetting.SleeveElbowDepth

            dHalfWrist = (udtSetting.SleeveHemCir - 1) / 4

            BUArmPt.X = -BBicep
            BUArmPt.Y = UArmLength

            BElbowPt.X = -BElbow
            BElbowPt.Y = ShldElbow

            FUarmPt.X = FBicep
            FUarmPt.Y = UArmLength

            FElbowPt.X = FElbow
            FElbowPt.Y = ShldElbow

            ' Both underarm points share a y, so this equals Bicep.
            gdBicepWidth = LINELENGTH(BUArmPt, FUarmPt)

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

            dpP1.X = BUArmPt.X + 1 / 4
            dpP1.Y = BUArmPt.Y

            ' This arc is measured but never drawn; it only sets where BCapUnderInt, the back seam
            ' top, falls. The point lands gdBArmBot along the cap from the underarm, just like the
            ' pleated back notch.
            BCap1 = LENGTHOFARC(BUArmPt, dpP1, Cap1)

            Locate(Cap1, Cap3, gdBArmBot - BCap1, BCapUnderInt)

            dpP1.X = BUArmPt.X + 1 / 4
            dpP1.Y = BUArmPt.Y

            ' The back elbow seam point sits 1 right of the seam top, at elbow depth.
            BElbowUnderInt.X = BCapUnderInt.X + 1
            BElbowUnderInt.Y = ShldElbow

            dpP0.X = Bicep / 8
            dpP0.Y = SlvLength

            dpP1.X = FBicep / 2 + FBicep / 4
            dpP1.Y = UArmLength
            Distance = Bicep / 8

            ' Here Cap4 is the upper front point near the top, and FCapUnderInt, the front seam
            ' top, is the lower one.
            Locate(dpP0, dpP1, Distance, Cap4)

            dpP0.X = FBicep / 2 + FBicep / 4
            dpP0.Y = UArmLength

            dpP1.X = Bicep / 8
            dpP1.Y = SlvLength
            Distance = FBicep / 4

            Locate(dpP0, dpP1, Distance, FCapUnderInt)

            dpP1.X = FUarmPt.X - 1 / 4
            dpP1.Y = FUarmPt.Y

            ' FCap3 is the undrawn front underarm arc; it is counted in the front cap length and
            ' offsets the front notch at 391.
            FCap3 = LENGTHOFARC(FCapUnderInt, dpP1, FUarmPt)

            FElbowUnderInt.X = FCapUnderInt.X - 1 / 8
            FElbowUnderInt.Y = ShldElbow

            ' Only the distance LegLength is kept from these starting wrist points; e.g. hem 12
            ' puts the front at 5.7 and gives LegLength = sqrt(7.2² + 0.375²) ≈ 7.21.
            ' FWristUnderInt is then placed toward the back elbow and turned by -gdRAngle about
            ' the back wrist.
            BWristUnderInt.X = -1.5
            BWristUnderInt.Y = -3 / 8

            FWristUnderInt.X = udtSetting.SleeveHemCir * 0.6 - 1.5
            FWristUnderInt.Y = 0

            LegLength = LINELENGTH(BWristUnderInt, FWristUnderInt)

            Locate(BWristUnderInt, BElbowUnderInt, LegLength, FWristUnderInt)

            LinePt(BWristUnderInt, FWristUnderInt, LegLength, -gdRAngle, FWristUnderInt)

            AddLineBP(Cap3, BCapUnderInt)

            FilledCircleMarking(BCapUnderInt)

            ' BCap1 is overwritten with the straight Cap3–seam-top length. This drawn segment, not
            ' the arc from 317, is what JacketUnderSleeve adds into gdBCapLength.
            BCap1 = LINELENGTH(Cap3, BCapUnderInt)

            dpP0.X = 0
            dpP0.Y = SlvLength
            dpP1.X = -1 / 4
            dpP1.Y = SlvLength

            AddArcBP(dpP0, dpP1, Cap3)

            BCap2 = LENGTHOFARC(dpP0, dpP1, Cap3)

            dpP0.X = 0
            dpP0.Y = SlvLength
            dpP1.X = 1 / 4
            dpP1.Y = SlvLength

            AddArcBP(dpP0, dpP1, Cap4)

            FCap1 = LENGTHOFARC(dpP0, dpP1, Cap4)

            AddLineBP(Cap4, FCapUnderInt)

            Locate(FCapUnderInt, Cap4, gdFArmBot - FCap3, dpP1)

            FilledRectangleMarking(dpP1)

            FCap2 = LINELENGTH(FCapUnderInt, Cap4)

            ' The front seam control point starts midway between seam top and wrist, then moves
            ' 1/2 left so the front seam arc bows inward.
            LocateMid(FCapUnderInt, FWristUnderInt, FElbowUnderInt)

            FElbowUnderInt.X = FElbowUnderInt.X - 1 / 2

            AddArcBP(FCapUnderInt, FElbowUnderInt, FWristUnderInt)

            ' The hem curve passes 1/4 inside the front wrist.
            MidWrist.X = FWristUnderInt.X - 1 / 4
            MidWrist.Y = FWristUnderInt.Y

            DrawHemlineCurve(BWristUnderInt, MidWrist, FWristUnderInt)

            RectangleMarking(FElbowUnderInt)

            ' Two notches sit LegLength/2 - 3 from each end of the back seam arc, e.g. 6 from each
            ' end of an 18 arc. Their straight distances are saved for the under sleeve to match.
            LegLength = LENGTHOFARC(BCapUnderInt, BElbowUnderInt, BWristUnderInt)

            LocatePtArc(BCapUnderInt, BElbowUnderInt, BWristUnderInt, LegLength / 2 - 3, P0)

            CircleMarking(P0)

            BUarmLength1 = LINELENGTH(BCapUnderInt, P0)

            LocatePtArc(BWristUnderInt, BElbowUnderInt, BCapUnderInt, LegLength / 2 - 3, P0)

            CircleMarking(P0)

            BUarmLength2 = LINELENGTH(P0, BWristUnderInt)

            ' Vent: P0 lies 4 up the back seam from the wrist. P1 and P2 are 2 along the seam from
            ' P0 and from the wrist, each turned through a right-angle step of 2, outlining a
            ' strip 2 wide.
            LocatePtArc(BWristUnderInt, BElbowUnderInt, BCapUnderInt, 4, P0)

            Locate(P0, BWristUnderInt, 2, P1)

            LinePt(P0, P1, 2, -gdRAngle, P1)

            Locate(BWristUnderInt, P0, 2, P2)

            LinePt(BWristUnderInt, P2, 2, gdRAngle, P2)

            DrawHemlineSeam(P0, P1)
            DrawHemlineSeam(P1, P2)
            DrawMarkings(P0, BWristUnderInt)

            ' Without seam allowance the hem edge closes the vent directly. With one, a turn-up
            ' SleeveHemWidth deep is drawn below the wrist, using front corners offset SeamAll
            ' from the front seam.
            If udtSetting.SeamAll = 0 Then
                DrawHemline(P2, BWristUnderInt)
            End If

            If udtSetting.SeamAll > 0 Then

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

                DrawHemlineSeam(Ph1, Ph0)

                DrawHemlineSeam(Ph0, Ph4)

                dpP0.X = Ph1.X - 1 / 4
                dpP0.Y = Ph1.Y
                DrawHemlineSeamCurve(Ph2, dpP0, Ph1)

            End If

            ' P0 now holds the vent top, so the back seam arc stops where the vent outline begins.
            AddArcBP(BCapUnderInt, BElbowUnderInt, P0)

            dpP0.X = 0
            dpP0.Y = BWristPt.Y + 1
            dpP1.X = 0
            dpP1.Y = SlvLength - 2

            DrawGrainline(dpP0, dpP1)

            dpP0.X = -1
            dpP0.Y = gdShWrist - 3
            gsPieceName = "Upper Sleeve"
            DrawText(dpP0, 120)

            ' gdFCapLength is set again inside JacketUnderSleeve with its own FCap3, so the value
            ' here is replaced after the call.
            gdFCapLength = FCap1 + FCap2 + FCap3
            gdSleeveSloperYOffset = SlvLength

            If udtSetting.SeamAll > 0 Then
                AddSeams(120, colUSleeve, True)
            End If

            ' The points pass by value, so the under sleeve's shifts do not touch them here;
            ' MidWrist arrives as MidBWrist and only its y is used there.
            JacketUnderSleeve(Cap1, FUarmPt, BUArmPt, FCapUnderInt, BCapUnderInt, FElbowUnderInt, BElbowUnderInt, FWristUnderInt, BWristUnderInt, MidWrist)

            ' Restored because the under sleeve left layer 119 and its colour active.
            gActiveCAD.SetLayer(-1, 120)
            gActiveCAD.SetColor(-1, colUSleeve)

            dpP0.X = 0
            dpP0.Y = SlvLength
            dpP1.X = 0
            dpP1.Y = SlvLength - 1 / 4
            DrawNotch(dpP0, dpP1)


        Catch ex As System.Exception

            Dim PROC As String = System.Reflection.MethodBase.GetCurrentMethod().Name

            GeneralError(PROC, ex)

        End Try
    End Sub


    ''' <summary>
    ''' Has no Try of its own, so an exception here reaches the Catch in JacketUpperSleeve when
    ''' called from there.
    ''' </summary>
    Friend Sub JacketUnderSleeve(ByVal Cap1 As Point2d, ByVal FUArmPt As Point2d, ByVal BUArmPt As Point2d, ByVal FCapUnderInt As Point2d, ByVal BCapUnderInt As Point2d, ByVal FElbowUnderInt As Point2d, ByVal BElbowUnderInt As Point2d, ByVal FWristUnderInt As Point2d, ByVal BWristUnderInt As Point2d, ByVal MidBWrist As Point2d)

        Dim dXOffset As Double
        Dim dBOffset As Double
        Dim FElbowtoWrist As Double

        ' The front seam length of the upper sleeve, taken before any point moves, so the reshaped
        ' under-sleeve front seam keeps the same length at 563.
        FElbowtoWrist = LENGTHOFARC(FCapUnderInt, FElbowUnderInt, FWristUnderInt)

        gActiveCAD.SetLayer(-1, 119)
        gActiveCAD.SetColor(-1, colSleeve)

        FCapline = (gdFArmLength + 0.15) + udtSetting.SleeveCapEase

        BCapline = (gdBArmLength + 0.15) + udtSetting.SleeveCapEase

        CapHeight = 0.5

        Cap = ((BCapline + FCapline) / 2) * CapHeight + udtSetting.SleeveCapHeight

        UArmLength = udtSetting.SleeveLength

        ' Under-sleeve elbow points move inward, the front by 1.5 and the back by 1/2.
        FElbowUnderInt.X = FElbowUnderInt.X - 1.5

        BElbowUnderInt.X = BElbowUnderInt.X + 1 / 2

        BWristUnderInt.X = -1.5
        BWristUnderInt.Y = -3 / 8

        ' The under wrist starts from 40% of the hem circumference, against 60% for the upper.
        FWristUnderInt.X = udtSetting.SleeveHemCir * 0.4 - 1.5
        FWristUnderInt.Y = 0

        LegLength = LINELENGTH(BWristUnderInt, FWristUnderInt)

        Locate(BWristUnderInt, BElbowUnderInt, LegLength, FWristUnderInt)

        LinePt(BWristUnderInt, FWristUnderInt, LegLength, -gdRAngle, FWristUnderInt)


        dpP0.X = 0
        dpP0.Y = UArmLength
        dpP1.X = 1 / 4
        dpP1.Y = UArmLength

        ' The three steps reduce to FCapUnderInt.X = FUArmPt.X - FCapUnderInt.X, the seam top's
        ' inset from the front underarm; e.g. 7.48 and 5.5 give 1.98. The point is then placed
        ' FElbowtoWrist along the arc from the wrist.
        dXOffset = FUArmPt.X - FCapUnderInt.X
        dXOffset = (FCapUnderInt.X - (dXOffset))
        FCapUnderInt.X = (FCapUnderInt.X - dXOffset)

        LocatePtArc(FWristUnderInt, FElbowUnderInt, FCapUnderInt, FElbowtoWrist, FCapUnderInt)

        ' The under sleeve's top runs along the underarm level, starting at (0, UArmLength).
        AddArcBP(dpP0, dpP1, FCapUnderInt)

        FCap3 = LENGTHOFARC(dpP0, dpP1, FCapUnderInt)

        AddArcBP(FCapUnderInt, FElbowUnderInt, FWristUnderInt)

        LocateMidArc(FCapUnderInt, FElbowUnderInt, FWristUnderInt, dpP2)

        RectangleMarking(dpP2)

        dpP0.X = 0
        dpP0.Y = UArmLength
        dpP1.X = -1 / 4
        dpP1.Y = UArmLength

        ' These also reduce to |X| - |BUArmPt.X|; e.g. BUArmPt.X -8.66 and BCapUnderInt.X -7.9
        ' give -0.76. The same is done for Cap1 below.
        dBOffset = Math.Abs(BCapUnderInt.X) - Math.Abs(BUArmPt.X)
        dBOffset = (BCapUnderInt.X - (dBOffset))
        BCapUnderInt.X = (BCapUnderInt.X - dBOffset)

        dXOffset = Math.Abs(Cap1.X) - Math.Abs(BUArmPt.X)
        dXOffset = (Cap1.X - (dXOffset))
        Cap1.X = (Cap1.X - dXOffset)

        AddArcBP(dpP0, dpP1, Cap1)

        AddLineBP(Cap1, BCapUnderInt)

        LegLength = LINELENGTH(Cap1, BCapUnderInt)

        ' The back underarm length here is arc plus straight line.
        BCap3 = LENGTHOFARC(dpP0, dpP1, Cap1) + LegLength

        MidWrist.X = FWristUnderInt.X - 1 / 4
        MidWrist.Y = FWristUnderInt.Y

        DrawHemlineCurve(BWristUnderInt, MidWrist, FWristUnderInt)

        LegLength = LENGTHOFARC(BCapUnderInt, BElbowUnderInt, BWristUnderInt)

        ' The back notches use the upper sleeve's straight distances, but are measured along this
        ' piece's arc.
        LocatePtArc(BCapUnderInt, BElbowUnderInt, BWristUnderInt, BUarmLength1, P0)

        CircleMarking(P0)

        LocatePtArc(BWristUnderInt, BElbowUnderInt, BCapUnderInt, BUarmLength2, P0)

        CircleMarking(P0)

        ' Same vent construction as the upper sleeve.
        LocatePtArc(BWristUnderInt, BElbowUnderInt, BCapUnderInt, 4, P0)

        Locate(P0, BWristUnderInt, 2, P1)

        LinePt(P0, P1, 2, -gdRAngle, P1)

        Locate(BWristUnderInt, P0, 2, P2)

        LinePt(BWristUnderInt, P2, 2, gdRAngle, P2)

        DrawHemlineSeam(P0, P1)
        DrawHemlineSeam(P1, P2)
        DrawMarkings(P0, BWristUnderInt)

        If udtSetting.SeamAll = 0 Then

            DrawHemlineSeam(P2, BWristUnderInt)

        End If

        If udtSetting.SeamAll > 0 Then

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

            DrawHemlineSeam(Ph1, Ph0)

            DrawHemlineSeam(Ph0, Ph4)

            dpP0.X = Ph1.X - 1 / 4
            dpP0.Y = Ph1.Y
            DrawHemlineSeamCurve(Ph2, dpP0, Ph1)

        End If

        AddArcBP(BCapUnderInt, BElbowUnderInt, P0)

        dpP0.X = 0
        dpP0.Y = UArmLength

        ' Marks the under sleeve's top centre.
        CircleMarking(dpP0)

        dpP0.X = 0
        dpP0.Y = UArmLength - 2
        dpP1.X = 0
        dpP1.Y = MidBWrist.Y + 2

        DrawGrainline(dpP0, dpP1)

        ' FCap1, FCap2, BCap1 and BCap2 still hold the upper sleeve's values; only FCap3 and BCap3
        ' come from this piece.
        gdFCapLength = FCap1 + FCap2 + FCap3
        gdBCapLength = BCap1 + BCap2 + BCap3

        ' SlvLength is the upper sleeve's value; this routine never sets it.
        CalcSleeveCapDiff(FUArmPt, BUArmPt, SlvLength, CapDiff)

        If udtSetting.SeamAll > 0 Then
            AddSeams(119, colSleeve, True)
        End If

        ' The flip comes after the seams, so the allowances are mirrored with the outline; the
        ' label is added afterwards, so it is not flipped.
        FlipSelectedVertical(119)

        dpP0.X = -1
        dpP0.Y = gdShWrist - 8
        gsPieceName = "Under Sleeve"
        DrawText(dpP0, 119)

        ' Passes the offset (15, 0) so the under sleeve, drafted at the same origin, is set apart
        ' from the upper.
        dpP0.X = 15
        dpP0.Y = 0
        SeparatePieces(119, dpP0)

    End Sub


End Module
