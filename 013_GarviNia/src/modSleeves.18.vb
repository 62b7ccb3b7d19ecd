' Drafts sleeve pattern pieces on CAD layers 119 (back or only sleeve) and 120 (front or under
' sleeve), in a frame where the wrist sits at Y = 0 and the back is on negative X. The cap height
' comes from the capline lengths given by GetSleeveCapline, and each half-bicep is the remaining
' side of a right triangle whose long side is the capline. ColorBlockSleeve and CalcBicep share
' that calculation and both set gbShirtSleeve. ColorBlockSleeve writes its points, widths and cap
' lengths into shared variables, so other code can read them after it runs. Each SetLayer and
' SetColor pair must come before the drawing calls meant for that piece.
Partial Module modSleeves

    ''' <summary>
    ''' Builds a two-piece sleeve: the cap points first, then the wrist and centre-seam geometry,
    ''' then the back outline, then the front outline, then labels and seams.
    ''' </summary>
    Friend Sub ColorBlockSleeve()
        Try
            Call GetSleeveCapline(FCapline, BCapline, CapHeight)
            ' Example: BCapline 9, FCapline 8.6 and CapHeight 0.6 give 8.8 × 0.6 = 5.28, plus the
            ' cap height setting.
            Cap = ((BCapline + FCapline) / 2) * CapHeight + udtSetting.SleeveCapHeight
            ' A cap of 4 or less marks the sleeve as a shirt sleeve for later code.
            If Cap <= 4 Then
                gbShirtSleeve = True
            Else
                gbShirtSleeve = False
            End If

            ' Each capline must be at least as long as Cap for a real root; with the example
            ' numbers BBicep = √(81 − 27.88) ≈ 7.29 and FBicep ≈ 6.79, so Bicep ≈ 14.08.
            BBicep = Math.Sqrt((BCapline ^ 2) - (Cap ^ 2))
            FBicep = Math.Sqrt((FCapline ^ 2) - (Cap ^ 2))
            Bicep = BBicep + FBicep
            ' Elbow is kept below both the drafted bicep and the measured bicep, and it is used
            ' only to place PtB.
            If Bicep > udtMeas.Bicep Then
                Elbow = udtMeas.Bicep - 0.125
            Else
                Elbow = Bicep - 0.25
            End If
            FElbow = udtSetting.SleeveElbowCir / 2
            BElbow = udtSetting.SleeveElbowCir / 2
            ' Y values run upward: the wrist is at 0, the underarm line is at SleeveLength, and
            ' the cap top is Cap higher.
            SlvLength = Cap + udtSetting.SleeveLength
            UArmLength = udtSetting.SleeveLength
            CenterBicep = -(BBicep - (Bicep / 2))
            ShldElbow = UArmLength - udtSetting.SleeveElbowDepth
            ' The half wrist never exceeds half the bicep, so the sleeve cannot flare below the
            ' underarm.
            If Bicep > udtSetting.SleeveHemCir Then
                dHalfWrist = udtSetting.SleeveHemCir / 2
            Else
                dHalfWrist = Bicep / 2
            End If

            ' Cap1 lies on the line from a point 7/8 of the way out on the back bicep toward a
            ' point near the cap top; Cap3 and Cap5 start from the top end instead.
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
            '-- intersect
            Call FindInt(PtA, PtB, PtC, PtD, Cap2)
            Locate(Cap2, PtA, -0.25, Cap2)

            '-- intersect to the back cap point
            dpP0.X = -(Bicep / 8)
            dpP0.Y = SlvLength
            dpP1.X = -(BBicep - (BBicep / 8))
            dpP1.Y = UArmLength
            Distance = Bicep / 8
            Call Locate(dpP0, dpP1, Distance, Cap3)

            ' The front guide points use 3/4 of FBicep, while the back ones use 7/8 of BBicep, so
            ' the two cap halves differ in shape.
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
            BWristPt.X = -dHalfWrist
            BWristPt.Y = BUArmPt.Y - udtSetting.SleeveLength
            FUarmPt.X = FBicep
            FUarmPt.Y = UArmLength
            FElbowPt.X = FElbow
            FElbowPt.Y = ShldElbow
            FWristPt.X = dHalfWrist
            FWristPt.Y = BWristPt.Y
            '--- keep Sleeve butted to grain line
            TopCap.X = 0
            TopCap.Y = SlvLength

            Dim TempPt1, TempPt2, TempPt3 As modStructures.Point2d
            TempPt3.X = 0
            TempPt3.Y = ShldElbow
            ' TempPt1 and TempPt2 at X = ±4 on the wrist line only set the direction of the
            ' slanted centre seams; each is then moved ShldElbow along that direction from the
            ' centre elbow point TempPt3.
            TempPt1.X = 4
            TempPt1.Y = BWristPt.Y
            Call Locate(TempPt3, TempPt1, ShldElbow, TempPt1)

            Call Locate(TempPt1, TempPt3, udtSetting.SleeveHemCir / 2, P0)

            Call LinePt(TempPt1, P0, udtSetting.SleeveHemCir / 2, -gdRAngle, FWristPt)

            ' If the front underarm seam through the elbow is shorter than SleeveLength, the
            ' negative distances push the centre seam and wrist ends outward by the shortfall.
            LegLength = LINELENGTH(FUarmPt, FElbowPt)
            LegLength = LegLength + LINELENGTH(FElbowPt, FWristPt)
            Locate(TempPt1, TempPt3, -(udtSetting.SleeveLength - LegLength), TempPt1)

            Call Locate(FWristPt, FElbowPt, -(udtSetting.SleeveLength - LegLength), FWristPt)

            TempPt2.X = -4
            TempPt2.Y = BWristPt.Y
            Call Locate(TempPt3, TempPt2, ShldElbow, TempPt2)
            Call Locate(TempPt2, TempPt3, (udtSetting.SleeveHemCir / 2), P0)

            Call LinePt(TempPt2, P0, (udtSetting.SleeveHemCir / 2), gdRAngle, BWristPt)
            ' The back seams are extended by the shortfall measured on the front, not by a
            ' back-side measurement.
            Call Locate(TempPt2, TempPt3, -(udtSetting.SleeveLength - LegLength), TempPt2)
            Call Locate(BWristPt, BElbowPt, -(udtSetting.SleeveLength - LegLength), BWristPt)


            '--- Resume with Back Sleeve
            gActiveCAD.SetLayer(-1, 119)   '--- Set Layer
            gActiveCAD.SetColor(-1, colSleeve) '--- set color

            ' The first back cap arc starts at the underarm and passes 0.25 inward; its length
            ' BCap1 is the first part of gdBCapLength.
            dpP1.X = BUArmPt.X + 0.25
            dpP1.Y = BUArmPt.Y
            Call AddArcBP(BUArmPt, dpP1, Cap1)
            BCap1 = LENGTHOFARC(BUArmPt, dpP1, Cap1)

            Call AddLineBP(Cap1, Cap3)
            BCap2 = LINELENGTH(Cap1, Cap3)

            Call Locate(Cap1, Cap3, 1.5, dpEasePt)
            Call EaseCircleMarking(dpEasePt)


            ' The notch falls gdBArmBot along the whole cap from the underarm, so the length
            ' already used by the arc is subtracted; for example, 3 − 1.2 places it 1.8 along
            ' Cap1→Cap3.
            Call Locate(Cap1, Cap3, gdBArmBot - BCap1, P0)
            Call FilledCircleMarking(P0)

            dpP0.X = 0
            dpP0.Y = SlvLength
            dpP1.X = -0.25
            dpP1.Y = SlvLength
            Call AddArcBP(dpP0, dpP1, Cap3)
            BCap3 = LENGTHOFARC(dpP0, dpP1, Cap3)
            ' gdBCapLength adds the three back cap segments so it can be matched against the
            ' armhole.
            gdBCapLength = BCap1 + BCap2 + BCap3

            ' Both the outer seam and the centre seam replace the sharp elbow corner with an arc
            ' joining points 1 unit on either side, guided by a point 0.75 up.
            Call Locate(BElbowPt, BUArmPt, 1, P0)
            Call Locate(BElbowPt, BUArmPt, 0.75, P2)
            Call AddLineBP(BUArmPt, P0)
            Call Locate(BElbowPt, BWristPt, 1, P1)
            Call AddLineBP(P1, BWristPt)
            Call AddArcBP(P0, P2, P1)

            Call Locate(TempPt3, TopCap, 1, P0)
            Call Locate(TempPt3, TopCap, 0.75, P2)
            Call AddLineBP(TopCap, P0)
            Call Locate(TempPt3, TempPt2, 1, P1)
            Call AddLineBP(P1, TempPt2)
            Call AddArcBP(P0, P2, P1)

            ' The hem joins the extended centre-seam end to the back wrist corner.
            Call AddLineBP(TempPt2, BWristPt)

            dpP0.X = -1
            dpP0.Y = BElbowPt.Y + 1
            dpP1.X = -1
            dpP1.Y = SlvLength - 2
            Call DrawGrainline(dpP0, dpP1)

            '--- Front or Under Sleeve
            gActiveCAD.SetLayer(-1, 120)   '--- Set Layer
            gActiveCAD.SetColor(-1, colUSleeve) '--- set color
            ' Add Cap 5, 4 and 3 to pattern
            dpP0.X = 0
            dpP0.Y = SlvLength
            dpP1.X = 0.25
            dpP1.Y = SlvLength
            ' The front cap mirrors the back in the order top, Cap5, Cap4, underarm, so FCap1 to
            ' FCap3 run downward.
            Call AddArcBP(dpP0, dpP1, Cap5)
            FCap1 = LENGTHOFARC(dpP0, dpP1, Cap5)

            Call AddLineBP(Cap4, Cap5)
            FCap2 = LINELENGTH(Cap4, Cap5)

            dpP1.X = FBicep - 0.25
            dpP1.Y = UArmLength
            Call AddArcBP(Cap4, dpP1, FUarmPt)
            FCap3 = LENGTHOFARC(Cap4, dpP1, FUarmPt)
            gdFCapLength = FCap1 + FCap2 + FCap3

            Call EaseCircleMarking(Cap4)
            Call Locate(FElbowPt, FUarmPt, 1, P0)
            Call Locate(FElbowPt, FUarmPt, 0.75, P2)
            Call AddLineBP(FUarmPt, P0)
            Call Locate(FElbowPt, FWristPt, 1, P1)
            Call AddLineBP(P1, FWristPt)
            Call AddArcBP(P0, P2, P1)

            Call Locate(TempPt3, TopCap, 1, P0)
            Call Locate(TempPt3, TopCap, 0.75, P2)
            Call AddLineBP(TopCap, P0)
            Call Locate(TempPt3, TempPt1, 1, P1)
            Call AddLineBP(P1, TempPt1)
            Call AddArcBP(P0, P2, P1)
            Call AddLineBP(TempPt1, FWristPt)

            '--- Label Grainline Front Sleeve
            dpP0.X = 1
            dpP0.Y = BElbowPt.Y + 1
            dpP1.X = 1
            dpP1.Y = SlvLength - 2
            Call DrawGrainline(dpP0, dpP1)

            dpP0.X = 1
            dpP0.Y = SlvLength - 3
            ' gsPieceName is set just before each DrawText call, and the layer number chooses the
            ' piece that gets the label.
            gsPieceName = "Sleeve Front"
            Call DrawText(dpP0, 120)
            dpP0.X = -3
            dpP0.Y = SlvLength - 3
            gsPieceName = "Sleeve Back"
            Call DrawText(dpP0, 119)

            '--- Add seams, draw clips and generate labels
            If udtSetting.SeamAll > 0 Then
                ' Seams are added to each layer separately and only when SeamAll is positive.
                Call AddSeams(119, colSleeve, True)
            End If
            If udtSetting.SeamAll > 0 Then
                Call AddSeams(120, colUSleeve, True)
            End If

            dpP0.X = -3
            dpP0.Y = 0
            Call SeparatePieces(119, dpP0)
            ' The overarm length is measured vertically from the cap top to the back wrist corner
            ' after the wrist has been moved.
            gdSleeveOverarmLength = SlvLength - BWristPt.Y

        Catch ex As Exception
            ' Any failure is reported with this method's name, and the rest of the drafting is
            ' skipped.
            GeneralError(Reflection.MethodBase.GetCurrentMethod.Name, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Drafts a one-piece capelet on layer 119 whose straight edge equals the combined front and
    ''' back armhole lengths.
    ''' </summary>
    Friend Sub CapeletSleeve()

        Dim TotalArm As Double

        TotalArm = gdFArmLength + gdBArmLength
        gActiveCAD.SetLayer(-1, 119)   '--- Set Layer
        gActiveCAD.SetColor(-1, colSleeve) '--- set color
        dpP0.X = TotalArm
        dpP0.Y = 0
        dpP1.X = 0
        dpP1.Y = 0
        Call AddLineBP(dpP0, dpP1)
        ' The notch sits gdBArmLength from the right end, and it splits the edge into its back and
        ' front shares.
        Call Locate(dpP0, dpP1, gdBArmLength, P0)
        P1.X = P0.X
        P1.Y = P0.Y + 0.25
        Call DrawNotch(P0, P1)

        dpP0.X = TotalArm
        dpP0.Y = 0
        dpP1.X = TotalArm / 2
        dpP1.Y = TotalArm / 2
        dpP2.X = 0
        dpP2.Y = 0
        ' The arc runs from (TotalArm, 0) to the origin through a point TotalArm/2 above the
        ' centre; for example, a 17-unit edge gets a middle point 8.5 high.
        Call AddArcBP(dpP0, dpP1, dpP2)
        Call FilledCircleMarking(dpP2)
        Call FilledRectangleMarking(dpP0)

        '--- Place text
        dpP0.X = TotalArm / 2
        dpP0.Y = 1
        ' The label combines the chosen sleeve style text with " Sleeve".
        gsPieceName = udtStyleText.SleeveStyle + " Sleeve"
        Call DrawText(dpP0, 119)

        '--- Add seams, draw clips and generate labels
        If udtSetting.SeamAll > 0 Then
            Call AddSeams(119, colSleeve, True)
        End If

    End Sub

    ''' <summary>
    ''' Repeats the cap and bicep calculation of ColorBlockSleeve with local values, returns the
    ''' three bicep widths through ByRef, and also sets gbShirtSleeve.
    ''' </summary>
    Friend Sub CalcBicep(ByRef Bicep As Double, ByRef BBicep As Double, ByRef FBicep As Double)
        Dim Cap As Double
        Dim FCapline As Double
        Dim BCapline As Double
        Dim CapHeight As Double

        Call GetSleeveCapline(FCapline, BCapline, CapHeight)
        Cap = ((BCapline + FCapline) / 2) * CapHeight + udtSetting.SleeveCapHeight

        If Cap <= 4 Then
            gbShirtSleeve = True
        Else
            gbShirtSleeve = False
        End If

        '--- Sleeve Cap side length
        FBicep = Math.Sqrt((FCapline ^ 2) - (Cap ^ 2))
        BBicep = Math.Sqrt((BCapline ^ 2) - (Cap ^ 2))
        Bicep = BBicep + FBicep

    End Sub

End Module
