' Drafts sleeve patterns onto the active CAD drawing, keeping its working points and measurements
' in module-level fields such as dpP0, dpP1, Cap1 to Cap5 and the underarm and wrist points.
' CenterPlacketSleeve and MondrianSleeve share one setup: they derive cap height and the back and
' front bicep halves from the cap line lengths, then place the cap points with Locate and FindInt.
' Each then draws the back and front pieces on their own layers and stores the cap lengths in
' globals. When SeamAll is positive they add seams, and they then offset pieces with
' SeparatePieces. HistoricTaperedSleeve replaces the cap with a straight bicep line and hands the
' underarm seam to DrawSleeveUnderarmSeam. CrescentSleeve draws a flat band whose length is the
' combined armhole length.
Option Strict Off
Option Explicit On
Imports System.Math

Partial Module modSleeves

    'base 2 cap variables

    'misc globals

    'Base 2 Cap Point Variables



    Friend Sub CenterPlacketSleeve()
        ' Starts as the wrist midpoint, but its X is later forced to the top-center X so the
        ' centre line runs vertically.
        Dim dpWristMid As Point2d
        Try

            ' Supplies the front and back cap line lengths and the CapHeight factor that the next
            ' line scales by.
            GetSleeveCapline(FCapline, BCapline, CapHeight)
            ' Cap height is the average cap line times CapHeight plus the setting's extra height,
            ' e.g. back 8, front 7.5, factor 0.6, extra 0 gives 7.75 * 0.6 = 4.65.
            Cap = (((BCapline + FCapline) / 2) * CapHeight) + udtSetting.SleeveCapHeight
            ' Each bicep half is the horizontal leg of a right triangle with the cap line as
            ' hypotenuse and Cap as height: sqrt(64 - 21.6225) ≈ 6.51; if Cap exceeds the cap
            ' line, Sqrt returns NaN.
            BBicep = Sqrt((BCapline ^ 2) - (Cap ^ 2))
            FBicep = Sqrt((FCapline ^ 2) - (Cap ^ 2))
            Bicep = BBicep + FBicep

            ' The elbow width is capped just under the measured bicep, or just under the drafted
            ' bicep when that is smaller.
            If Bicep > udtMeas.Bicep Then
                Elbow = udtMeas.Bicep - 0.125
            Else
                Elbow = Bicep - 0.25
            End If

            ' The elbow circumference is split evenly, so the elbow corners are symmetric about X
            ' = 0 even when the bicep halves differ.
            FElbow = udtSetting.SleeveElbowCir / 2
            BElbow = udtSetting.SleeveElbowCir / 2

            ' Y runs up from the wrist: the underarm sits at SleeveLength and the cap top at Cap
            ' above it.
            SlvLength = (Cap + udtSetting.SleeveLength)
            UArmLength = (udtSetting.SleeveLength)

            ' Offset of the bicep midpoint from X = 0, e.g. -(6.51 - 12.39 / 2) ≈ -0.32.
            CenterBicep = -(BBicep - (Bicep / 2))
            ShldElbow = UArmLength - udtSetting.SleeveElbowDepth

            ' The half wrist is half of the hem circumference or half of the bicep, whichever is
            ' smaller.
            If Bicep > udtSetting.SleeveHemCir Then
                dHalfWrist = udtSetting.SleeveHemCir / 2
            Else
                dHalfWrist = Bicep / 2
            End If

            ' Cap1 lies BBicep/8 along the line from a point one eighth inside the back underarm
            ' toward the back top guide at -Bicep/8.
            dpP0.X = -(BBicep - (BBicep / 8))
            dpP0.Y = UArmLength
            dpP1.X = -(Bicep / 8)
            dpP1.Y = SlvLength
            Distance = BBicep / 8

            Locate(dpP0, dpP1, Distance, Cap1)


            ' Cap2 is where line A–B (half back bicep down to the elbow guide) meets line C–D (cap
            ' top guide to back underarm guide); it is then shifted by -0.25 along the direction
            ' to PtA.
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

            ' Cap3 runs the other way on the same back guide line, Bicep/8 down from the top guide
            ' point.
            dpP0.X = -(Bicep / 8)
            dpP0.Y = SlvLength
            dpP1.X = -(BBicep - (BBicep / 8))
            dpP1.Y = UArmLength
            Distance = Bicep / 8

            Locate(dpP0, dpP1, Distance, Cap3)

            ' Cap4 and Cap5 mirror the back pair on the front, starting from three quarters of
            ' FBicep.
            dpP0.X = FBicep / 2 + (FBicep / 4)
            dpP0.Y = UArmLength

            dpP1.X = Bicep / 8
            dpP1.Y = SlvLength
            Distance = FBicep / 4

            Locate(dpP0, dpP1, Distance, Cap4)

            dpP0.X = Bicep / 8
            dpP0.Y = SlvLength
            dpP1.X = FBicep / 2 + (FBicep / 4)
            dpP1.Y = UArmLength
            Distance = Bicep / 8

            Locate(dpP0, dpP1, Distance, Cap5)


            ' Corners share the underarm Y; back points take negative X and front points positive
            ' X.
            BUArmPt.X = -BBicep
            BUArmPt.Y = UArmLength

            BElbowPt.X = -BElbow
            BElbowPt.Y = ShldElbow

            FUarmPt.X = FBicep
            FUarmPt.Y = UArmLength

            FElbowPt.X = FElbow
            FElbowPt.Y = ShldElbow

            ' The cap apex sits at X = 0, the line where back and front meet.
            Dim dpTopCenter As Point2d
            dpTopCenter.X = 0
            dpTopCenter.Y = SlvLength

            Dim sleeveWidth As Double
            ' Fills BWristPt and FWristPt, which the seam lines and the wrist midpoint below
            ' depend on.
            GetWristPts(0, BWristPt, FWristPt, 0)

            gActiveCAD.SetLayer(-1, lyrSleeve)
            gActiveCAD.SetColor(-1, colSleeve)

            ' A center-placket armhole gets one arc through BUArmPt instead of a three-part cap,
            ' and its whole arc length is stored as the front cap length with the back set to 0.
            Select Case udtStyle.ArmholeType
                Case CENTERPLACKET
                    dpP0.X = 0
                    dpP0.Y = SlvLength
                    dpP1.X = -0.25
                    dpP1.Y = SlvLength
                    AddArcBP(dpP0, dpP1, BUArmPt)

                    gdFCapLength = LENGTHOFARC(BUArmPt, dpP0, FUarmPt)
                    gdBCapLength = 0

                Case Else
                    ' The middle arc point is 0.25 inside the back underarm at SlvLength - Cap,
                    ' which equals UArmLength.
                    dpP1.X = -(BBicep - 0.25)
                    dpP1.Y = SlvLength - Cap
                    AddArcBP(BUArmPt, dpP1, Cap1)
                    BCap1 = LENGTHOFARC(BUArmPt, dpP1, Cap1)

                    AddLineBP(Cap1, Cap3)
                    BCap2 = LINELENGTH(Cap1, Cap3)

                    dpP1.X = -0.25
                    dpP1.Y = SlvLength
                    AddArcBP(dpTopCenter, dpP1, Cap3)
                    BCap3 = LENGTHOFARC(dpTopCenter, dpP1, Cap3)

                    ' The back cap length is the arc, straight segment and top arc added together,
                    ' and it feeds the notch placement below.
                    gdBCapLength = BCap1 + BCap2 + BCap3

                    'get a point between the first cap line and second cap line
                    Locate(Cap1, Cap3, 1.5, dpEasePt)
                    EaseCircleMarking(dpEasePt)

                    ' The notch is gdBArmBot from the underarm along the cap, so the first arc's
                    ' length is subtracted and the remainder is measured along Cap1–Cap3, e.g. 3 -
                    ' 1.2 = 1.8.
                    Locate(Cap1, Cap3, gdBArmBot - BCap1, P0)
                    FilledCircleMarking(P0)

            End Select

            'create back
            AddLineBP(BUArmPt, BWristPt)

            LocateMid(BWristPt, FWristPt, dpWristMid)

            dpWristMid.X = dpTopCenter.X
            AddLineBP(BWristPt, dpWristMid)

            ' Grainline 2 right of the back wrist corner, from underarm height down to 1 above the
            ' wrist.
            dpP0.X = BWristPt.X + 2
            dpP0.Y = BUArmPt.Y
            dpP1.X = dpP0.X
            dpP1.Y = BWristPt.Y + 1

            DrawGrainline(dpP0, dpP1)

            ' The back extension is ButtonWidth + 0.25 wide and drawn on the +X side of the centre
            ' line, e.g. 0.75 gives 1.0.
            sleeveWidth = udtSetting.ButtonWidth + 0.25
            DrawMarkings(dpTopCenter, dpWristMid)

            dpP0.X = dpTopCenter.X + sleeveWidth
            dpP0.Y = dpTopCenter.Y
            dpP1.X = dpP0.X
            dpP1.Y = dpWristMid.Y
            AddLineBP(dpTopCenter, dpP0)
            AddLineBP(dpWristMid, dpP1)
            AddLineBP(dpP0, dpP1)

            ' Circles mark both ends of the centre line; the same marks are repeated on the front
            ' layer so each piece carries them.
            dpP0.X = 0
            dpP0.Y = SlvLength
            dpP1.X = 0
            dpP1.Y = SlvLength - 0.25
            DrawCircleMarking(dpP0, dpP1)

            dpP0.X = 0
            dpP0.Y = dpWristMid.Y
            dpP1.X = 0
            dpP1.Y = dpWristMid.Y - 0.25
            DrawCircleMarking(dpP0, dpP1)

            ' Front piece; everything from here up to the labels goes on the front layer.
            gActiveCAD.SetLayer(-1, lyrUSleeve)
            gActiveCAD.SetColor(-1, colUSleeve)

            Select Case udtStyle.ArmholeType
                Case CENTERPLACKET
                    dpP0.X = 0
                    dpP0.Y = SlvLength
                    dpP1.X = 0.25
                    dpP1.Y = SlvLength
                    AddArcBP(dpP0, dpP1, FUarmPt)

                Case Else
                    dpP1.X = 0.25
                    dpP1.Y = SlvLength
                    AddArcBP(dpTopCenter, dpP1, Cap5)
                    FCap1 = LENGTHOFARC(dpTopCenter, dpP1, Cap5)

                    AddLineBP(Cap4, Cap5)
                    FCap2 = LINELENGTH(Cap4, Cap5)

                    dpP1.X = FBicep - 0.25
                    dpP1.Y = UArmLength
                    AddArcBP(Cap4, dpP1, FUarmPt)
                    FCap3 = LENGTHOFARC(Cap4, dpP1, FUarmPt)

                    gdFCapLength = FCap1 + FCap2 + FCap3

                    EaseCircleMarking(Cap4)
                    ' As on the back, the front notch subtracts the underarm-side arc FCap3 from
                    ' gdFArmBot and measures the rest from Cap4 toward Cap5.
                    Locate(Cap4, Cap5, gdFArmBot - FCap3, dpP1)
                    FilledRectangleMarking(dpP1)


            End Select

            AddLineBP(FUarmPt, FWristPt)
            AddLineBP(dpWristMid, FWristPt)

            ' The front extension is twice ButtonWidth plus 0.375, drawn on the -X side, e.g. 0.75
            ' gives 1.875.
            sleeveWidth = (udtSetting.ButtonWidth * 2) + 0.375
            DrawMarkings(dpTopCenter, dpWristMid)

            dpP0.X = dpTopCenter.X - sleeveWidth
            dpP0.Y = dpTopCenter.Y
            dpP1.X = dpP0.X
            dpP1.Y = dpWristMid.Y
            AddLineBP(dpTopCenter, dpP0)
            AddLineBP(dpWristMid, dpP1)
            AddLineBP(dpP0, dpP1)

            'markings
            dpP0.X = dpTopCenter.X - (sleeveWidth / 2)
            dpP0.Y = dpTopCenter.Y
            dpP1.X = dpP0.X
            dpP1.Y = dpWristMid.Y
            ' An extra marking line runs halfway across the front extension.
            DrawMarkings(dpP0, dpP1)

            dpP0.X = 1
            dpP0.Y = BWristPt.Y + 1
            dpP1.X = 1
            dpP1.Y = SlvLength - 2
            DrawGrainline(dpP0, dpP1)

            dpP0.X = 0
            dpP0.Y = SlvLength
            dpP1.X = 0
            dpP1.Y = SlvLength - 0.25
            DrawCircleMarking(dpP0, dpP1)

            dpP0.X = 0
            dpP0.Y = dpWristMid.Y
            dpP1.X = 0
            dpP1.Y = dpWristMid.Y - 0.25
            DrawCircleMarking(dpP0, dpP1)

            'note it
            dpP0.X = dpTopCenter.X + 2
            ' The two labels are placed on opposite sides of X = 0, and each is drawn on its own
            ' piece's layer.
            dpP0.Y = SlvLength - 3
            gsPieceName = "Sleeve Front"
            DrawText(dpP0, lyrUSleeve)
            dpP0.X = dpTopCenter.X - 3
            dpP0.Y = SlvLength - 3
            gsPieceName = "Sleeve Back"
            DrawText(dpP0, lyrSleeve)

            ' Compares the sleeve cap with the armhole using the underarm points and cap top
            ' height, and stores the result in CapDiff.
            CalcSleeveCapDiff(FUarmPt, BUArmPt, SlvLength, CapDiff)

            ' Seams are added only when SeamAll is positive, and then to both layers.
            If udtSetting.SeamAll > 0 Then AddSeams(lyrSleeve, colSleeve, True)
            If udtSetting.SeamAll > 0 Then AddSeams(lyrUSleeve, colUSleeve, True)

            dpP0.X = -5
            dpP0.Y = 0

            ' Only the back layer is offset, by -5 in X; the front stays where it was drawn.
            SeparatePieces(lyrSleeve, dpP0)

        Catch myErr As Exception
            ' Passes the method name to GeneralError, so any failure ends drafting at that step.
            Dim sSource As String = System.Reflection.MethodBase.GetCurrentMethod.Name
            GeneralError(sSource, myErr)
        End Try
    End Sub

    Friend Sub HistoricTaperedSleeve()

        gActiveCAD.SetLayer(-1, lyrSleeve)
        gActiveCAD.SetColor(-1, colSleeve)
        ' Clears the shirt-sleeve flag because this sleeve has no cap.
        gbShirtSleeve = False

        Dim dSLeeveLength As Double = udtSetting.SleeveLength

        ' Classic Chemise uses the measured bicep plus 3, split evenly (12 gives ±7.5); other
        ' styles use the stored back and front armhole lengths as the half widths.
        Select Case udtStyleText.UStyle
            Case "Classic Chemise"
                BUArmPt.X = -((udtMeas.Bicep + 3) / 2)
                FUarmPt.X = (udtMeas.Bicep + 3) / 2

            Case Else
                BUArmPt.X = -gdBArmLength
                FUarmPt.X = gdFArmLength

        End Select
        BUArmPt.Y = dSLeeveLength
        FUarmPt.Y = dSLeeveLength
        ' Both halves are set to half the total width, so they are equal even when the armhole
        ' lengths differ, e.g. 9 and 8 give 8.5 each.
        BBicep = LINELENGTH(BUArmPt, FUarmPt) / 2
        FBicep = BBicep
        Bicep = BBicep + FBicep

        AddLineBP(BUArmPt, FUarmPt)
        ' Classic Chemise gets no notches; other styles notch gdBArmBot in from the back end and
        ' gdFArmBot in from the front end.
        Select Case udtStyleText.UStyle
            Case "Classic Chemise"
            Case Else
                Locate(BUArmPt, FUarmPt, gdBArmBot, dpP0)
                FilledCircleMarking(dpP0)

                Locate(FUarmPt, BUArmPt, gdFArmBot, dpP0)
                FilledRectangleMarking(dpP0)

        End Select


        DrawSleeveUnderarmSeam(dSLeeveLength, 0)

        gdBicepWidth = LINELENGTH(BUArmPt, FUarmPt)

        ' The flat top's centre is marked at X = 0 on the bicep line.
        dpP0.X = 0
        dpP0.Y = dSLeeveLength
        RectangleMarking(dpP0)

        dpP0.X = -1
        dpP0.Y = dSLeeveLength - 2
        gsPieceName = "Sleeve"
        DrawText(dpP0, lyrSleeve)

        ' Zeroes the shared cap ease and back cap difference, because there is no cap to ease;
        ' later readers of SleeveCapEase see 0.
        udtSetting.SleeveCapEase = 0
        gdBCapDiff = 0

        ' The sloper Y offset is the sleeve length, because the flat top sits at that height.
        gdSleeveSloperYOffset = dSLeeveLength
        If udtSetting.SeamAll > 0 Then AddSeams(lyrSleeve, colSleeve, True)

    End Sub

    Friend Sub CrescentSleeve()
        Dim Width As Double
        Dim Length As Double
        Dim CurveWidth As Double

        'lyrSleeve, colSleeve
        gActiveCAD.SetLayer(-1, lyrSleeve)
        gActiveCAD.SetColor(-1, colSleeve)

        ' A zero ruffle width is replaced by 2 in the shared settings, not just locally.
        If udtSetting.RuffleWidth = 0 Then udtSetting.RuffleWidth = 2

        ' The band length is the total armhole length, and a quarter of it is curved at each end,
        ' e.g. 9 + 8 = 17 gives CurveWidth 4.25.
        Length = gdFArmLength + gdBArmLength
        Width = udtSetting.RuffleWidth
        CurveWidth = Length / 4

        dpP0.X = 0
        dpP0.Y = 0

        dpP1.X = Length
        dpP1.Y = 0

        DrawMarkings(dpP0, dpP1)

        ' The notch is gdBArmLength from the left end, where the back armhole ends; a circle marks
        ' the left end and a rectangle the right.
        Locate(dpP0, dpP1, gdBArmLength, P0)
        P1.X = P0.X
        P1.Y = P0.Y + 0.25

        DrawNotch(P0, P1)
        FilledCircleMarking(dpP0)
        FilledRectangleMarking(dpP1)

        ' The straight edges sit at ±Width between CurveWidth and Length - CurveWidth, e.g. 4.25
        ' to 12.75.
        dpP0.X = CurveWidth
        dpP0.Y = Width
        dpP1.X = Length - CurveWidth
        dpP1.Y = Width
        AddLineBP(dpP0, dpP1)

        dpP0.X = CurveWidth
        dpP0.Y = -Width
        dpP1.X = Length - CurveWidth
        dpP1.Y = -Width
        AddLineBP(dpP0, dpP1)

        ' Four arcs join the centre-line ends to the straight edges; each uses the end point, a
        ' point 0.25 short of the edge's end, and that end.
        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = CurveWidth - 0.25
        dpP1.Y = Width
        dpP2.X = CurveWidth
        dpP2.Y = Width
        AddArcBP(dpP0, dpP1, dpP2)

        dpP0.X = Length
        dpP0.Y = 0
        dpP1.X = Length - (CurveWidth - 0.25)
        dpP1.Y = Width
        dpP2.X = Length - CurveWidth
        dpP2.Y = Width
        AddArcBP(dpP0, dpP1, dpP2)

        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = CurveWidth - 0.25
        dpP1.Y = -Width
        dpP2.X = CurveWidth
        dpP2.Y = -Width
        AddArcBP(dpP0, dpP1, dpP2)

        dpP0.X = Length
        dpP0.Y = 0
        dpP1.X = Length - (CurveWidth - 0.25)
        dpP1.Y = -Width
        dpP2.X = Length - CurveWidth
        dpP2.Y = -Width
        AddArcBP(dpP0, dpP1, dpP2)

        dpP0.X = 3
        dpP0.Y = 1
        ' The label comes from the style's sleeve name.
        gsPieceName = udtStyleText.SleeveStyle + " Sleeve"
        DrawText(dpP0, lyrSleeve)
        If udtSetting.SeamAll > 0 Then AddSeams(lyrSleeve, colSleeve, True)

    End Sub

    Friend Sub MondrianSleeve()

        Try

            GetSleeveCapline(FCapline, BCapline, CapHeight)
            Cap = (((BCapline + FCapline) / 2) * CapHeight) + udtSetting.SleeveCapHeight

            ' A cap of 4 or less marks the sleeve as a shirt sleeve, e.g. 4.65 gives False.
            If Cap <= 4 Then
                gbShirtSleeve = True
            Else
                gbShirtSleeve = False
            End If

            BBicep = Math.Sqrt((BCapline ^ 2) - (Cap ^ 2))
            FBicep = Math.Sqrt((FCapline ^ 2) - (Cap ^ 2))
            Bicep = BBicep + FBicep

            If Bicep > udtMeas.Bicep Then
                Elbow = udtMeas.Bicep - 0.125
            Else
                Elbow = Bicep - 0.25
            End If

            FElbow = udtSetting.SleeveElbowCir / 2
            BElbow = udtSetting.SleeveElbowCir / 2

            SlvLength = Cap + udtSetting.SleeveLength
            UArmLength = udtSetting.SleeveLength

            CenterBicep = -(BBicep - (Bicep / 2))
            ShldElbow = UArmLength - udtSetting.SleeveElbowDepth

            Dim BElbowHalfWrist As Double
            ' The same clamp as the center-placket half wrist; it sets both wrist corners, so the
            ' wrist is symmetric about X = 0.
            If Bicep > udtSetting.SleeveHemCir Then
                BElbowHalfWrist = udtSetting.SleeveHemCir / 2
            Else
                BElbowHalfWrist = Bicep / 2
            End If

            'cap layout points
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
            Distance = Bicep / 8

            Locate(dpP0, dpP1, Distance, Cap3)

            dpP0.X = FBicep / 2 + (FBicep / 4)
            dpP0.Y = UArmLength

            dpP1.X = Bicep / 8
            dpP1.Y = SlvLength
            Distance = FBicep / 4

            Locate(dpP0, dpP1, Distance, Cap4)

            dpP0.X = Bicep / 8
            dpP0.Y = SlvLength
            dpP1.X = FBicep / 2 + (FBicep / 4)
            dpP1.Y = UArmLength
            Distance = Bicep / 8

            Locate(dpP0, dpP1, Distance, Cap5)

            BUArmPt.X = -BBicep
            BUArmPt.Y = UArmLength
            BElbowPt.X = -BElbow
            BElbowPt.Y = ShldElbow
            ' Wrist Y is UArmLength - SleeveLength, which is 0, so the wrist lies on the X axis.
            BWristPt.X = -BElbowHalfWrist
            BWristPt.Y = BUArmPt.Y - udtSetting.SleeveLength


            FUarmPt.X = FBicep
            FUarmPt.Y = UArmLength
            FElbowPt.X = FElbow
            FElbowPt.Y = ShldElbow
            FWristPt.X = BElbowHalfWrist
            FWristPt.Y = BUArmPt.Y - udtSetting.SleeveLength


            'create back
            gActiveCAD.SetLayer(-1, lyrSleeve)
            gActiveCAD.SetColor(-1, colSleeve)

            Select Case udtStyle.ArmholeType
                Case CENTERPLACKET
                    dpP0.X = 0
                    dpP0.Y = SlvLength
                    dpP1.X = -0.25
                    dpP1.Y = SlvLength
                    AddArcBP(dpP0, dpP1, BUArmPt)

                    gdFCapLength = LENGTHOFARC(BUArmPt, dpP0, FUarmPt)
                    gdBCapLength = 0

                Case Else
                    dpP1.X = -(BBicep - 0.25)
                    ' BUArmPt.Y equals SlvLength - Cap, so this cap matches the center-placket
                    ' version, but the notches are placed before the top arc.
                    dpP1.Y = BUArmPt.Y
                    AddArcBP(BUArmPt, dpP1, Cap1)
                    BCap1 = LENGTHOFARC(BUArmPt, dpP1, Cap1)

                    AddLineBP(Cap1, Cap3)
                    BCap2 = LINELENGTH(Cap1, Cap3)

                    'get a point between the first cap line and second cap line
                    Locate(Cap1, Cap3, 1.5, dpEasePt)
                    EaseCircleMarking(dpEasePt)

                    Locate(Cap1, Cap3, gdBArmBot - BCap1, P0)
                    FilledCircleMarking(P0)

                    dpP0.X = 0
                    dpP0.Y = SlvLength
                    dpP1.X = -0.25
                    dpP1.Y = SlvLength
                    AddArcBP(dpP0, dpP1, Cap3)
                    BCap3 = LENGTHOFARC(dpP0, dpP1, Cap3)

                    gdBCapLength = BCap1 + BCap2 + BCap3

            End Select


            'create the upper and lower back
            ' Algorithm to split the back sleeve into 2 pieces
            ' 1. take a point along the wrist line from point a to b
            ' 2. take a point along line b to the back notch that is 2/3 the length of the line
            ' 3. draw a line from point b to the notch mark
            ' 4. draw a line from point a to point b
            LocateMid(BWristPt, FWristPt, P0)
            ' P0 is the wrist midpoint, (0, 0) for a symmetric wrist, and P1 lies 67% of the back
            ' seam down from the underarm, e.g. 0.67 × 17.07 ≈ 11.4, so P3 = (0, P1.Y) drops
            ' straight below the cap top.
            LegLength = LINELENGTH(BUArmPt, BWristPt)
            Locate(BUArmPt, BWristPt, LegLength * 0.67, P1)

            P3.X = P0.X
            P3.Y = P1.Y
            AddLineBP(BUArmPt, P1)
            dpP0.X = 0
            dpP0.Y = SlvLength
            AddLineBP(dpP0, P3)
            AddLineBP(P1, P3)


            dpP0.X = -1
            dpP0.Y = P1.Y + 2
            dpP1.X = -1
            dpP1.Y = SlvLength - 2
            DrawGrainline(dpP0, dpP1)


            dpP0.X = BUArmPt.X + 1
            dpP0.Y = BUArmPt.Y - 1
            gsPieceName = udtStyleText.SleeveStyle + " Upper Sleeve Back"

            DrawText(dpP0, lyrSleeve)

            ' The lower back redraws P1–P3 on its own layer so both pieces have a closed outline
            ' along the split.
            gActiveCAD.SetLayer(-1, lyrLtSleeve)
            gActiveCAD.SetColor(-1, colLtSleeve)

            AddLineBP(P1, P3)
            AddLineBP(P0, P3)
            AddLineBP(BWristPt, P1)
            AddLineBP(BWristPt, P0)

            Dim BWristLength As Double
            ' Half of the wrist, measured from the back corner to the midpoint.
            BWristLength = LINELENGTH(BWristPt, P0)

            dpP0.X = -1
            dpP0.Y = BWristPt.Y + 0.5
            dpP1.X = -1
            dpP1.Y = P1.Y - 0.5
            DrawGrainline(dpP0, dpP1)

            dpP0.X = P1.X + 1
            dpP0.Y = P1.Y - 1
            gsPieceName = udtStyleText.SleeveStyle + " Lower Sleeve Back"

            DrawText(dpP0, lyrLtSleeve)


            'create the upper and lower front
            gActiveCAD.SetLayer(-1, lyrUSleeve)
            gActiveCAD.SetColor(-1, colUSleeve)

            Select Case udtStyle.ArmholeType
                Case CENTERPLACKET
                    dpP0.X = 0
                    dpP0.Y = SlvLength
                    dpP1.X = 0.25
                    dpP1.Y = SlvLength
                    AddArcBP(dpP0, dpP1, FUarmPt)

                Case Else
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

                    EaseCircleMarking(Cap4)
                    Locate(Cap4, Cap5, gdFArmBot - FCap3, dpP1)
                    FilledRectangleMarking(dpP1)

            End Select

            'create the upper and lower front
            LegLength = LINELENGTH(FUarmPt, FWristPt)
            ' The front split point is measured from the wrist, 67% up toward the underarm, while
            ' the back one is measured 67% down from the underarm.
            Locate(FWristPt, FUarmPt, LegLength * 0.67, P2)

            ' P4 shares X with the wrist midpoint, so the front split line also drops vertically
            ' under the cap top.
            P4.X = P0.X
            P4.Y = P2.Y

            AddLineBP(P2, P4)

            AddLineBP(FUarmPt, P2)

            dpP0.X = 0
            dpP0.Y = SlvLength

            AddLineBP(dpP0, P4)

            dpP0.X = 1
            dpP0.Y = P2.Y + 1
            dpP1.X = 1
            dpP1.Y = SlvLength - 2
            DrawGrainline(dpP0, dpP1)

            dpP0.X = FUarmPt.X - 3
            dpP0.Y = FUarmPt.Y - 1
            gsPieceName = udtStyleText.SleeveStyle + " Upper Sleeve Front"
            DrawText(dpP0, lyrUSleeve)

            gActiveCAD.SetLayer(-1, lyrRtSleeve)
            gActiveCAD.SetColor(-1, colRtSleeve)

            AddLineBP(P2, P4)
            AddLineBP(P4, P0)
            AddLineBP(P2, FWristPt)
            AddLineBP(P0, FWristPt)

            Dim FWristLength As Double
            FWristLength = LINELENGTH(P0, FWristPt)
            ' Overwrites the shared hem circumference with the two wrist segments; for a symmetric
            ' wrist this equals twice BElbowHalfWrist.
            udtSetting.SleeveHemCir = FWristLength + BWristLength

            dpP0.X = 1
            dpP0.Y = FWristPt.Y + 1
            dpP1.X = 1
            dpP1.Y = P2.Y - 1
            DrawGrainline(dpP0, dpP1)

            dpP0.X = P4.X + 2
            dpP0.Y = P4.Y - 1
            gsPieceName = udtStyleText.SleeveStyle + " Lower Sleeve Front"
            DrawText(dpP0, lyrRtSleeve)

            CalcSleeveCapDiff(FUarmPt, BUArmPt, SlvLength, CapDiff)

            gdSleeveSloperYOffset = SlvLength

            gdBicepWidth = LINELENGTH(BUArmPt, FUarmPt)


            ' Seams are added to all four piece layers when SeamAll is positive.
            If udtSetting.SeamAll > 0 Then AddSeams(lyrSleeve, colSleeve, True)
            If udtSetting.SeamAll > 0 Then AddSeams(lyrUSleeve, colUSleeve, True)
            If udtSetting.SeamAll > 0 Then AddSeams(lyrRtSleeve, colRtSleeve, True)
            If udtSetting.SeamAll > 0 Then AddSeams(lyrLtSleeve, colLtSleeve, True)

            ' The back and the two lower pieces are offset by different amounts; the upper front
            ' layer is not moved.
            dpP0.X = -3
            dpP0.Y = 0
            SeparatePieces(lyrSleeve, dpP0)

            dpP0.X = -3
            dpP0.Y = -3
            SeparatePieces(lyrLtSleeve, dpP0)

            dpP0.X = 0
            dpP0.Y = -3
            SeparatePieces(lyrRtSleeve, dpP0)

            ' The overarm length runs from the cap top down to the wrist, which is SlvLength when
            ' the wrist Y is 0.
            gdSleeveOverarmLength = SlvLength - BWristPt.Y

        Catch myErr As Exception
            Dim sSource As String = System.Reflection.MethodBase.GetCurrentMethod.Name
            GeneralError(sSource, myErr)
        End Try

    End Sub


End Module
