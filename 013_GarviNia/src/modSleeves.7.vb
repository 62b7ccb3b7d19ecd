Imports System.Math
Imports DevExpress.XtraBars.Ribbon
Imports DevExpress.XtraEditors
Imports DevExpress.XtraBars.Alerter
Imports CADEngineCameo.NET_COM
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraEditors.Repository

Partial Module modSleeves

    '
    '

    '=========================================================================

    '
    Friend Sub OversizedSleeve()
        '
        Try
            '---------------------------------------------------
            'sleeve
            '---------------------------------------------------
            gActiveCAD.SetLayer(-1, 119)             'put into correct layer for marking
            gActiveCAD.SetColor(-1, colSleeve)
            gbShirtSleeve = False
            ' This local hides the module-level SlvLength, so the module field keeps its last
            ' value and everything below uses the setting directly.
            Dim SlvLength As Double
            SlvLength = udtSetting.SleeveLength
            BUArmPt.X = -gdBArmLength                    'b armpit is to the left of b center line
            BUArmPt.Y = SlvLength              'bottom of armpit is at full SleeveLength
            FUarmPt.X = gdFArmLength
            FUarmPt.Y = SlvLength
            ' Both underarm points sit on Y = SlvLength, so half their distance gives each side.
            ' For example, back arm 8 and front arm 9 give width 17, so BBicep = FBicep = 8.5.
            BBicep = LINELENGTH(BUArmPt, FUarmPt) / 2     'bicep is from b center line to center of b bicep
            FBicep = BBicep
            Bicep = BBicep + FBicep
            AddLineBP(BUArmPt, FUarmPt)        'from underarm to underarm-bottom
            FilledRectangleMarking(FUarmPt)
            FilledCircleMarking(BUArmPt)

            XOffset = 0
            DrawSleeveTreatment(SlvLength, FUarmPt, BUArmPt, XOffset)
            gdBicepWidth = LINELENGTH(BUArmPt, FUarmPt)

            'on detachable sleeve at sleeve center 0.5" to 0.5" above the elbow
            If udtStyle.SleeveDetachable Then
                dpP0.X = 0
                dpP0.Y = SlvLength - 0.5
                dpP1.X = 0
                dpP1.Y = SlvLength - (udtDefault.SleeveShortLen - 0.5)
                DrawGrainline(dpP0, dpP1)
            Else
                dpP0.X = 0
                dpP0.Y = SlvLength - 2          '2" below top Of Sleeve
                dpP1.X = 0
                dpP1.Y = BWristPt.Y + 1
                DrawGrainline(dpP0, dpP1)
            End If
            'put a notch
            dpP0.X = 0
            dpP0.Y = SlvLength
            dpP1.X = 0
            dpP1.Y = SlvLength - 0.25         '1/4" long
            DrawNotch(dpP0, dpP1)
            'put a text of the sleeve type
            dpP0.X = -1
            dpP0.Y = SlvLength - 2
            gsPieceName = udtStyleText.SleeveStyle & " Sleeve"
            DrawText(dpP0, 119)
            ' Reset to zero because this piece computes no cap difference of its own.
            gdCapDiff = 0
            gdBCapDiff = 0
            gdSleeveSloperYOffset = SlvLength
            If udtSetting.SeamAll > 0 Then
                AddSeams(119, colSleeve, True)
            End If
            'put line on bottom of sleeve if detachable for marking a line to separate
            If udtStyle.SleeveDetachable Then
                dpP0.X = -1
                dpP0.Y = FWristPt.Y + 4
                gsPieceName = udtStyleText.SleeveStyle & " Lower Sleeve"
                DrawText(dpP0, 126)
                If udtSetting.SeamAll > 0 Then
                    AddSeams(126, colSleeveShort, True)
                End If
                dpP0.X = 0
                dpP0.Y = -5
                ' Seams for layer 126 are added before it is separated, so the lower piece is
                ' moved by (0, -5) together with its allowance.
                SeparatePieces(126, dpP0)
            End If
            ' This is an exact, case-sensitive text match. Only that style shifts the whole sleeve
            ' 12 to the side.
            If udtStyleText.UStyle = "Hoodie" Then
                dpP0.X = 12
                dpP0.Y = 0
                SeparatePieces(119, dpP0)

            End If

        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodInfo.GetCurrentMethod().Name
            GeneralError(sProcName, ex)
        End Try
    End Sub

    Friend Sub RaglanNoDartSleeve()
        Try
            Dim dXDiff As Double
            Dim dYDiff As Double

            FCapline = gdFArmLength + 0.15 + udtSetting.SleeveCapEase
            BCapline = gdBArmLength + 0.15 + udtSetting.SleeveCapEase
            CapHeight = 0.7 - gdCapIncrement
            ' For example, BCapline 8, FCapline 9 and gdCapIncrement 0 give CapHeight 0.7, so Cap
            ' = 8.5 * 0.7 = 5.95 plus SleeveCapHeight.
            Cap = (BCapline + FCapline) / 2 * (CapHeight) + udtSetting.SleeveCapHeight
            ' The cap line is the hypotenuse and the cap height one leg. If Cap exceeds a cap
            ' line, Sqrt returns NaN and every point built from it is NaN. For example, sqrt(64 -
            ' 35.4) = 5.35.
            BBicep = Sqrt((BCapline ^ 2) - (Cap ^ 2))
            FBicep = Sqrt((FCapline ^ 2) - (Cap ^ 2))
            Bicep = BBicep + FBicep
            ' Elbow only feeds PtB. It is capped at the measured bicep less 1/8 when the drafted
            ' bicep comes out wider.
            If Bicep > udtMeas.Bicep Then
                Elbow = udtMeas.Bicep - 0.125       'original was  bicep+0.25
            Else
                Elbow = Bicep - 0.25         'original was bicep -1"
            End If
            FElbow = udtSetting.SleeveElbowCir / 2     'original was elbow/4+0.4
            BElbow = udtSetting.SleeveElbowCir / 2
            ' Y grows toward the sleeve top. The underarm line lies at Y = UArmLength, and the cap
            ' peak sits Cap + ShoulderHeight above it.
            SlvLength = (Cap + udtSetting.SleeveLength + udtSetting.ShoulderHeight)
            UArmLength = udtSetting.SleeveLength
            ' Offset of the bicep midpoint from X = 0. For example, BBicep 5.35 and FBicep 6.0
            ' give -(5.35 - 5.675) = 0.325, which is positive when the front is wider.
            CenterBicep = -(BBicep - (Bicep / 2))
            ' The elbow line is measured down from the underarm line, not from the cap.
            ShldElbow = UArmLength - udtSetting.SleeveElbowDepth
            dHalfWrist = udtSetting.SleeveHemCir / 4
            'to back side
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
            Locate(Cap2, PtA, -0.25, Cap2)      'offset 1/4" so that hemline still touches underarm
            'to sleeve. front broken line is 1/4 of the back, and front bicep
            dpP0.X = -(Bicep / 8)
            dpP0.Y = SlvLength
            dpP1.X = -(BBicep - (BBicep / 8))
            dpP1.Y = UArmLength
            Distance = Bicep / 8
            Locate(dpP0, dpP1, Distance, Cap3)
            dpP0.X = (FBicep / 2) + (FBicep / 4)
            dpP0.Y = UArmLength
            dpP1.X = (Bicep / 8)
            dpP1.Y = SlvLength
            Distance = FBicep / 4
            Locate(dpP0, dpP1, Distance, Cap4)
            dpP0.X = Bicep / 8
            dpP0.Y = SlvLength
            dpP1.X = (FBicep / 2) + (FBicep / 4)
            dpP1.Y = UArmLength
            Distance = Bicep / 8
            Locate(dpP0, dpP1, Distance, Cap5)
            'set some lower & upper arm coordinates
            BUArmPt.X = -BBicep            'back underarm corner
            BUArmPt.Y = UArmLength
            BElbowPt.X = -BElbow
            BElbowPt.Y = ShldElbow      'back elbow tip
            FUarmPt.X = FBicep
            FUarmPt.Y = UArmLength
            FElbowPt.X = FElbow
            FElbowPt.Y = ShldElbow       'front elbow tip
            '
            Dim PtE As Point2d
            Dim PtF As Point2d
            Dim FMidArm As Point2d
            Dim BMidArm As Point2d
            Dim BMidChest As Point2d
            Dim FMidChest As Point2d
            Dim BNeckPt As Point2d
            Dim FNeckPt As Point2d
            '----------------------------------------------------------------------------------------------------
            PtE.X = 0
            PtE.Y = FUarmPt.Y + Cap + gdFShLth
            PtF.X = CenterBicep
            PtF.Y = FUarmPt.Y + Cap
            gActiveCAD.SetLayer(-1, 119)
            gActiveCAD.SetColor(-1, colSleeve)
            dpP1.X = BUArmPt.X + 0.25
            dpP1.Y = BUArmPt.Y
            BCap1 = LENGTHOFARC(BUArmPt, dpP1, Cap1)
            ' Takes what remains of the back lower arm length after the arc up to Cap1. The
            ' underarm-to-Cap2 edge then totals gdBLowerArmLength.
            Locate(Cap1, Cap3, gdBLowerArmLength - BCap1, Cap2)
            'now locate by arc
            LocatePtArc(BUArmPt, Cap1, Cap2, gdBLowerArmLength, Cap2)
            'For b sleeve b shoulderline
            dXDiff = Cap2.X - gdpBMidArm.X
            dYDiff = Cap2.Y - gdpBMidArm.Y
            dpP1.X = gdpBShldPt.X + dXDiff
            dpP1.Y = gdpBShldPt.Y + dYDiff
            dpP2.X = 0
            ' The back reference sits 0.25 above the sleeve top and the front one 1.25 above it,
            ' so the two rotation angles differ.
            dpP2.Y = SlvLength + 0.25
            dAngle = CalcAngle(Cap2, dpP1, dpP2)
            BMidArm.X = gdpRaglanBMidNeck.X + dXDiff
            BMidArm.Y = gdpRaglanBMidNeck.Y + dYDiff
            LegLength = LINELENGTH(Cap2, BMidArm)
            LinePt(Cap2, BMidArm, LegLength, dAngle, BMidArm)
            BMidChest.X = gdpBMidChest.X + dXDiff
            BMidChest.Y = gdpBMidChest.Y + dYDiff
            LegLength = LINELENGTH(Cap2, BMidChest)
            LinePt(Cap2, BMidChest, LegLength, dAngle, BMidChest)
            ' The mid-arm point moves by the full bicep offset, but mid-chest moves by only half
            ' of it.
            BMidArm.X = BMidArm.X + CenterBicep
            BMidChest.X = BMidChest.X + CenterBicep / 2
            '
            'now locate by arc
            dpP1.X = FUarmPt.X - 0.25
            dpP1.Y = FUarmPt.Y
            FCap3 = LENGTHOFARC(Cap4, dpP1, FUarmPt)
            Locate(Cap4, Cap5, gdFLowerArmLength - FCap3, Cap6)
            LocatePtArc(FUarmPt, dpP1, Cap6, gdFLowerArmLength, Cap6)
            'For f sleeve f shoulderline
            dXDiff = Cap6.X - gdpFMidArm.X
            dYDiff = Cap6.Y - gdpFMidArm.Y
            dpP1.X = gdpFShldPt.X + dXDiff
            dpP1.Y = gdpFShldPt.Y + dYDiff
            dpP2.X = 0
            dpP2.Y = SlvLength + 1.25
            dAngle = CalcAngle(Cap6, dpP1, dpP2)
            FMidArm.X = gdpRaglanFMidNeck.X + dXDiff
            FMidArm.Y = gdpRaglanFMidNeck.Y + dYDiff
            LegLength = LINELENGTH(Cap6, FMidArm)
            LinePt(Cap6, FMidArm, LegLength, dAngle, FMidArm)
            FMidChest.X = gdpFMidChest.X + dXDiff
            FMidChest.Y = gdpFMidChest.Y + dYDiff
            LegLength = LINELENGTH(Cap6, FMidChest)
            LinePt(Cap6, FMidChest, LegLength, dAngle, FMidChest)
            FMidArm.X = FMidArm.X + CenterBicep
            FMidChest.X = FMidChest.X + CenterBicep / 2
            'Now lets get ready to approximate the neckline of the sleeve
            '------------------------------------------------------------
            LocateMid(FMidArm, BMidArm, PtE)
            Locate(BMidArm, PtE, 2, BNeckPt)
            Locate(FMidArm, PtE, 2, FNeckPt)
            LegLength = LINELENGTH(BNeckPt, PtF)
            Locate(PtF, FNeckPt, LegLength, FNeckPt)
            ' Front and back neck points collapse onto their midpoint so both neck edges start
            ' from one shared point.
            LocateMid(FNeckPt, BNeckPt, P0)
            FNeckPt.X = P0.X
            FNeckPt.Y = P0.Y
            BNeckPt.X = P0.X
            BNeckPt.Y = P0.Y
            '
            Locate(FNeckPt, FMidArm, 1, FMidArm)
            Locate(BNeckPt, BMidArm, 1, BMidArm)
            Locate(Cap6, FMidArm, gdFUpperArmLength, FMidArm)
            Locate(Cap2, BMidArm, gdBUpperArmLength, BMidArm)
            'above are the outside curve for  front and b back arm and b Shoulder cap

            FilledCircleMarking(Cap2)
            AddArcBP(BUArmPt, Cap1, Cap2)      'we join bicep and Upper Sleeve at cap2(arm corner)
            '
            LocateMid(FMidArm, BMidArm, P0)
            ' Lowering the midpoint by 0.1 keeps the three arc points from being collinear.
            P0.Y = P0.Y - 0.1
            AddArcBP(BMidArm, P0, FMidArm)
            ' The neck lengths are running totals. Each side gains half of this arc on every call.
            LegLength = LENGTHOFARC(BMidArm, P0, FMidArm)
            gdFNeckLength = gdFNeckLength + (LegLength / 2)      'updates Neck Length length
            gdBNeckLength = gdBNeckLength + (LegLength / 2)
            AddLineBP(BMidArm, Cap2)
            '
            'draw little arc for front armpit corner rounding to smooth sleeve out around Cap #6
            FilledRectangleMarking(Cap6)       'represent the front shoulder cap corner
            ' This uses the same 0.25 inset as the FCap3 measurement, so the drawn rounding arc
            ' matches the arc fitted to the front lower arm length earlier.
            dpP1.X = FUarmPt.X - 0.25
            dpP1.Y = FUarmPt.Y
            AddArcBP(FUarmPt, dpP1, Cap6)
            AddLineBP(FMidArm, Cap6)
            '
            DrawSleeveTreatment(SlvLength, FUarmPt, BUArmPt, XOffset)
            dpP0.X = 0
            dpP0.Y = SlvLength - 3
            dpP1.X = dpP0.X
            dpP1.Y = SlvLength - 8
            DrawBiasGrainline(dpP0, dpP1, gd45Angle)
            '******************end header & footer
            dpP0.X = CenterBicep
            dpP0.Y = 5
            gsPieceName = udtStyleText.SleeveStyle & " Sleeve"
            DrawText(dpP0, 119)
            If udtSetting.SeamAll > 0 Then
                AddSeams(119, colSleeve, True)
            End If
            'put line on bottom of sleeve if detachable for marking a line to separate
            If udtStyle.SleeveDetachable Then
                dpP0.X = -1
                dpP0.Y = FWristPt.Y + 4
                gsPieceName = udtStyleText.SleeveStyle & " Lower Sleeve"
                DrawText(dpP0, 126)
                If udtSetting.SeamAll > 0 Then
                    AddSeams(126, colSleeveShort, True)
                End If
                dpP0.X = 0
                dpP0.Y = -5
                SeparatePieces(126, dpP0)
            End If
            '------------
            gdCapDiff = 0
            gdBCapDiff = 0
            gdSleeveSloperYOffset = SlvLength
            ' Both underarm points lie on Y = UArmLength, so this equals BBicep + FBicep.
            gdBicepWidth = LINELENGTH(BUArmPt, FUarmPt)
            '-----------------------------------------------------------

        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodInfo.GetCurrentMethod().Name
            GeneralError(sProcName, ex)
        End Try
    End Sub

End Module
