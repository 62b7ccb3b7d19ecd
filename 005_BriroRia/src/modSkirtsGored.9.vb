' Drafts the back of a ten-gored flared skirt as three pieces, each on its own CAD layer: layer
' 114 labelled Center Back, layer 113 Skirt Side Back and layer 112 Skirt Back, drawn in that
' order. Two dart lines on the back waist divide the pieces. Each piece's seam edges are turned in
' opposite directions by an angle taken from a fifth of HemFlare. Where that turn starts is chosen
' by comparing FlareDepth with zero, the dart length and the hip depth. The angle dAngle, the
' flare-start points b and bp and dpP1 carry over from one piece to the next, so the sections must
' keep this order. The three hem arc lengths are summed into gdBHemline, seams are added when
' SeamAll is positive, and each layer is then moved apart along X.
Partial Module modSkirtsGored


    Friend Sub FlaredCasingTenGoredSkirtBack()
        Dim b As Point2d
        Dim bp As Point2d

        gActiveCAD.SetLayer(-1, 112)
        gActiveCAD.SetColor(-1, colLBack)

        GetSkirtDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FSideHip, BSideHip, FCwd, BCwd, FWaist, BWaist, FDart, BDart)
        CalcBackSkirtHemline(CbHem, BSideHip, BSideHem)

        Call SkirtBackSeams(CbWaistPt, CbHem)
        ' The first dart sits BDartPosition from the centre back waist toward the side waist, and
        ' the second sits half of the remaining back waist beyond it: with BWaist 8 and
        ' BDartPosition 3, LDart2 lies (8 - 3) / 2 = 2.5 past LDart1.
        Call Locate(CbWaistPt, BSideWaist, udtSetting.BDartPosition, LDart1)
        Call Locate(LDart1, BSideWaist, (BWaist - udtSetting.BDartPosition) / 2, LDart2)

        ' The centre-back hem and the later panel hems sit on Y = 0, while BSideHem keeps the
        ' level that CalcBackSkirtHemline gave it.
        CbHem.X = CbWaistPt.X
        CbHem.Y = 0

        ' RDart1 and RDart2 copy LDart1 and LDart2, so neighbouring pieces share the same waist
        ' points.
        RDart1.X = LDart1.X
        RDart1.Y = LDart1.Y
        RDart2.X = LDart2.X
        RDart2.Y = LDart2.Y

        DartPt1.X = LDart1.X
        ' Both dart ends sit LBDartLength below LDart1, so the two dart lines end on one level
        ' even if the waist points differ in height.
        DartPt1.Y = LDart1.Y - udtSetting.LBDartLength
        DartPt2.X = LDart2.X
        DartPt2.Y = DartPt1.Y
        BCenterHem.X = DartPt2.X
        BCenterHem.Y = 0
        SideBackHem.X = DartPt2.X
        SideBackHem.Y = 0

        Dim cp As Point2d
        Dim bColFlagLengthBFlare As New Point2d
        ' bColFlagLengthBFlare starts straight below DartPt2 at BSideHem's level and later becomes
        ' the flared hem end of this piece's dart-side edge.
        bColFlagLengthBFlare.X = DartPt2.X
        bColFlagLengthBFlare.Y = BSideHem.Y
        gActiveCAD.SetLayer(-1, 114)
        gActiveCAD.SetColor(-1, colLSSBack)

        ' For the band waist styles, this piece's waist edge is drawn here as a straight line;
        ' other styles draw no waist line for this piece at this point.
        Select Case udtStyle.LWaist
            Case Is = taFullWithCircBand, taFullWithCircBand2, taFullWithDiffBand, taFullWithinFitBand
                AddLineBP(BSideWaist, RDart2)
        End Select

        ' FlareDepth picks where the flare starts: 0 flares from the waist, a value below HipDepth
        ' from a point found that far along the hip curve, HipDepth from the hip point itself, and
        ' a larger value from a point below the hip on the side seam.
        If udtSetting.FlareDepth = 0 Then
            bp.X = DartPt2.X
            bp.Y = DartPt2.Y
            b.X = BSideWaist.X
            b.Y = BSideWaist.Y
            dpP1.X = BSideWaist.X
            dpP1.Y = bColFlagLengthBFlare.Y
            ' The side seam angle comes from a fifth of HemFlare, measured on the vertical from
            ' BSideWaist down to hem level; the dart-side edge uses -dAngle so the two edges turn
            ' opposite ways.
            dAngle = INCHtoRAD(BSideWaist, dpP1, udtSetting.HemFlare / 5)

            AddLineBP(RDart2, DartPt2)
            Call FilledCircleMarking(DartPt2)
            LegLength = LINELENGTH(BSideHem, BSideWaist)

            ' LinePt overwrites BSideHem with the flared hem end, using the seam's own length from
            ' BSideWaist.
            LinePt(BSideWaist, BSideHem, LegLength, dAngle, BSideHem)
            AddLineBP(BSideWaist, BSideHem)

            LegLength = LINELENGTH(bp, bColFlagLengthBFlare)
            LinePt(bp, bColFlagLengthBFlare, LegLength, -dAngle, bColFlagLengthBFlare)
            AddLineBP(bp, bColFlagLengthBFlare)

        ElseIf (udtSetting.FlareDepth < udtSetting.HipDepth) Then
            bp.X = DartPt2.X
            bp.Y = DartPt2.Y

            dpP1.X = BSideHip.X
            ' The extra quarter on dpP1 gives the three-point hip arc a middle point just above
            ' BSideHip.
            dpP1.Y = BSideHip.Y + 0.25
            Call LocatePtArc(BSideWaist, dpP1, BSideHip, udtSetting.FlareDepth, b)
            AddLineBP(BSideWaist, b)

            dpP1.X = b.X
            dpP1.Y = bColFlagLengthBFlare.Y

            dAngle = INCHtoRAD(b, dpP1, udtSetting.HemFlare / 5)
            LegLength = LINELENGTH(b, dpP1)
            LinePt(b, dpP1, LegLength, dAngle, BSideHem)
            AddLineBP(b, BSideHem)

            AddLineBP(RDart2, DartPt2)
            If udtSetting.FlareDepth >= udtSetting.LBDartLength Then
                ' bp stays at the dart end, so this piece's dart-side edge flares from DartPt2
                ' even though the side seam flares from b.
                bp.X = DartPt2.X
                bp.Y = DartPt2.Y
                LegLength = LINELENGTH(bp, bColFlagLengthBFlare)
                LinePt(bp, bColFlagLengthBFlare, LegLength, -dAngle, bColFlagLengthBFlare)
                AddLineBP(RDart2, DartPt2)
                AddLineBP(bp, bColFlagLengthBFlare)
                Call FilledCircleMarking(DartPt2)
            Else
                bp.X = DartPt2.X
                bp.Y = DartPt2.Y
                LegLength = LINELENGTH(bp, bColFlagLengthBFlare)
                LinePt(bp, bColFlagLengthBFlare, LegLength, -dAngle, bColFlagLengthBFlare)
                AddLineBP(RDart2, DartPt2)
                AddLineBP(bp, bColFlagLengthBFlare)
                Call FilledCircleMarking(DartPt2)
            End If

        ElseIf (udtSetting.FlareDepth = udtSetting.HipDepth) Then
            bp.X = DartPt2.X
            bp.Y = -udtSetting.LFDartLength
            b.X = BSideHip.X
            b.Y = BSideHip.Y

            ' With the taMarkings closure, the waist-to-hip side seam is drawn as markings instead
            ' of a plain line.
            Select Case udtStyle.LClosure
                Case Is = taMarkings
                    Call DrawMarkings(BSideWaist, BSideHip)
                Case Else
                    AddLineBP(BSideWaist, BSideHip)
            End Select

            dpP1.X = BSideHip.X
            dpP1.Y = bColFlagLengthBFlare.Y
            dAngle = INCHtoRAD(BSideHip, dpP1, udtSetting.HemFlare / 5)
            LegLength = LINELENGTH(BSideHip, dpP1)
            LinePt(BSideHip, dpP1, LegLength, dAngle, BSideHem)
            AddLineBP(BSideHip, BSideHem)

            ' When the dart ends no lower than the hip, the dart-side edge runs straight from
            ' DartPt2 down to hip level at bp before flaring; otherwise it flares from the dart
            ' end.
            If udtSetting.FlareDepth >= udtSetting.LBDartLength Then
                bp.X = DartPt2.X
                bp.Y = BSideHip.Y
                LegLength = LINELENGTH(bp, bColFlagLengthBFlare)
                LinePt(bp, bColFlagLengthBFlare, LegLength, -dAngle, bColFlagLengthBFlare)
                AddLineBP(RDart2, DartPt2)
                AddLineBP(DartPt2, bp)
                AddLineBP(bp, bColFlagLengthBFlare)
                Call FilledCircleMarking(DartPt2)
            Else
                bp.Y = DartPt2.Y
                LegLength = LINELENGTH(bp, bColFlagLengthBFlare)
                LinePt(bp, bColFlagLengthBFlare, LegLength, -dAngle, bColFlagLengthBFlare)
                AddLineBP(RDart2, DartPt2)
                AddLineBP(bp, bColFlagLengthBFlare)
                Call FilledCircleMarking(DartPt2)
            End If

        ElseIf (udtSetting.FlareDepth > udtSetting.HipDepth) Then
            Select Case udtStyle.LClosure
                Case Is = taMarkings
                    Call DrawMarkings(BSideWaist, BSideHip)
                Case Else
                    AddLineBP(BSideWaist, BSideHip)
            End Select

            ' Example: FlareDepth 9 and HipDepth 7 put b 2 down the side seam from BSideHip toward
            ' BSideHem.
            Call Locate(BSideHip, BSideHem, udtSetting.FlareDepth - udtSetting.HipDepth, b)

            AddLineBP(BSideHip, b)

            dpP1.X = b.X
            dpP1.Y = bColFlagLengthBFlare.Y
            dAngle = INCHtoRAD(b, dpP1, udtSetting.HemFlare / 5)
            LegLength = LINELENGTH(b, dpP1)
            LinePt(b, dpP1, LegLength, dAngle, BSideHem)
            AddLineBP(b, BSideHem)
            AddLineBP(RDart2, DartPt2)
            Call FilledCircleMarking(DartPt2)

            ' bp drops to b's height so both edges of this piece start flaring at the same level.
            bp.X = DartPt2.X
            bp.Y = b.Y
            AddLineBP(DartPt2, bp)
            LegLength = LINELENGTH(bp, bColFlagLengthBFlare)
            LinePt(bp, bColFlagLengthBFlare, LegLength, -dAngle, bColFlagLengthBFlare)
            AddLineBP(bp, bColFlagLengthBFlare)
        End If

        ' cp keeps this piece's flare start, because bp is reused for the next piece and
        ' DrawFlaredPrincessPanelBackHemline needs this value.
        cp.X = bp.X
        cp.Y = bp.Y
        DrawHemline(BSideHem, bColFlagLengthBFlare)

        ' dpP1 still holds the point set in the branch above and is passed as the arc's middle
        ' point; the result is later added into gdBHemline.
        dSideHemLength = LENGTHOFARC(BSideHem, dpP1, bColFlagLengthBFlare)
        ''Add Grainline
        dpP0.X = RDart2.X + 1
        ' The grainline is vertical, 1 unit beside a dart point, running from 2 below the waist
        ' dart point to 2 above BSideHem's level.
        dpP0.Y = RDart1.Y - 2
        dpP1.X = RDart2.X + 1
        dpP1.Y = BSideHem.Y + 2
        Call DrawGrainline(dpP0, dpP1)

        'Add piece name
        dpP0.X = RDart2.X + 0.5
        dpP0.Y = CbWaistPt.Y - 4
        gsPieceName = "Center Back"
        Call DrawText(dpP0, 114)

        gActiveCAD.SetLayer(-1, 113)
        gActiveCAD.SetColor(-1, colLSBack)


        ' SideBackHem moves under DartPt1 and BPanelHem under DartPt2, giving the second piece's
        ' two hem ends before they are flared.
        SideBackHem.X = DartPt1.X
        SideBackHem.Y = 0
        BPanelHem.X = DartPt2.X
        BPanelHem.Y = 0

        Select Case udtStyle.LWaist
            Case Is = taFullWithCircBand, taFullWithCircBand2, taFullWithDiffBand, taFullWithinFitBand
                AddLineBP(RDart2, LDart1)
        End Select

        ' Only the zero-depth case recomputes dAngle, from the vertical under DartPt2; the other
        ' cases reuse the angle left by the first piece's branch.
        If udtSetting.FlareDepth = 0 Then
            bp.X = DartPt1.X
            bp.Y = DartPt1.Y
            b.X = BSideWaist.X
            b.Y = BSideWaist.Y
            dpP1.X = DartPt2.X
            dpP1.Y = BPanelHem.Y
            dAngle = INCHtoRAD(DartPt2, dpP1, udtSetting.HemFlare / 5)

            AddLineBP(RDart1, DartPt1)
            FilledCircleMarking(DartPt1)

            AddLineBP(LDart2, DartPt2)
            FilledCircleMarking(DartPt2)

            LegLength = LINELENGTH(BPanelHem, DartPt2)
            LinePt(DartPt2, BPanelHem, LegLength, dAngle, BPanelHem)
            AddLineBP(DartPt2, BPanelHem)

            LegLength = LINELENGTH(bp, SideBackHem)
            LinePt(bp, SideBackHem, LegLength, -dAngle, SideBackHem)
            AddLineBP(bp, SideBackHem)
        ElseIf (udtSetting.FlareDepth <= udtSetting.LBDartLength) Then
            AddLineBP(RDart1, DartPt1)
            Call FilledRectangleMarking(DartPt1)

            AddLineBP(LDart2, DartPt2)
            Call FilledRectangleMarking(DartPt2)

            LegLength = LINELENGTH(DartPt1, SideBackHem)
            LinePt(DartPt1, SideBackHem, LegLength, -dAngle, SideBackHem)
            LegLength = LINELENGTH(DartPt2, BPanelHem)
            LinePt(DartPt2, BPanelHem, LegLength, dAngle, BPanelHem)

            AddLineBP(DartPt1, SideBackHem)
            AddLineBP(DartPt2, BPanelHem)
        Else
            ' bp and b keep their Y from the first piece's flare start, so only their X moves
            ' under the dart ends; each edge runs straight down from its dart end to that level
            ' before flaring.
            bp.X = DartPt1.X
            b.X = DartPt2.X
            b.Y = b.Y
            AddLineBP(RDart1, DartPt1)
            FilledRectangleMarking(DartPt1)

            AddLineBP(LDart2, DartPt2)
            FilledRectangleMarking(DartPt2)

            AddLineBP(DartPt1, bp)
            SideBackHem.X = bp.X
            SideBackHem.Y = SideBackHem.Y
            LegLength = LINELENGTH(bp, SideBackHem)
            LinePt(bp, SideBackHem, LegLength, -dAngle, SideBackHem)
            AddLineBP(bp, SideBackHem)

            AddLineBP(DartPt2, b)
            BPanelHem.X = b.X
            LegLength = LINELENGTH(b, BPanelHem)
            LinePt(b, BPanelHem, LegLength, dAngle, BPanelHem)
            AddLineBP(b, BPanelHem)
        End If

        DrawHemline(BPanelHem, SideBackHem)
        ' dCenterHemLength is measured the same way as dSideHemLength, with dpP1 as the branch
        ' above left it.
        dCenterHemLength = LENGTHOFARC(BPanelHem, dpP1, SideBackHem)
        ''Add Grainline
        dpP0.X = LDart2.X - 1
        dpP0.Y = LDart2.Y - 2
        dpP1.X = LDart2.X - 1
        dpP1.Y = BSideHem.Y + 2
        Call DrawGrainline(dpP0, dpP1)
        'Add piece name
        dpP0.X = LDart2.X - 0.5
        dpP0.Y = CbWaistPt.Y - 4
        gsPieceName = "Skirt Side Back"
        Call DrawText(dpP0, 113)

        gActiveCAD.SetLayer(-1, 112)
        gActiveCAD.SetColor(-1, colLBack)

        Select Case udtStyle.LWaist
            ' Casing and bias waists are drawn by DrawSkirtTenGoredBackCasing from the centre
            ' back, side and both dart points; band waists get a straight waist line, and
            ' gdBWaistLength is the straight centre-back-to-side distance across all three pieces.
            Case Is = taCasing, taCasingZip, taBias, taBiasZip
                Call DrawSkirtTenGoredBackCasing(CbWaistPt, BSideWaist, LDart1, LDart2, BSideHip)

            Case Is = taFullWithCircBand, taFullWithCircBand2, taFullWithDiffBand, taFullWithinFitBand
                AddLineBP(CbWaistPt, LDart1)
                gdBWaistLength = LINELENGTH(CbWaistPt, BSideWaist)
        End Select

        ' Up to the dart length, the centre edge flares from DartPt1 with dAngle; past it, the
        ' edge first runs straight down to b's level and flares from there.
        If udtSetting.FlareDepth = 0 Then
            AddLineBP(LDart1, DartPt1)
            FilledCircleMarking(DartPt1)

            BCenterHem.X = DartPt1.X
            BCenterHem.Y = BCenterHem.Y
            LegLength = LINELENGTH(DartPt1, BCenterHem)
            LinePt(DartPt1, BCenterHem, LegLength, dAngle, BCenterHem)
            AddLineBP(DartPt1, BCenterHem)

        ElseIf (udtSetting.FlareDepth <= udtSetting.LBDartLength) Then
            AddLineBP(LDart1, DartPt1)
            FilledCircleMarking(DartPt1)

            BCenterHem.X = DartPt1.X
            BCenterHem.Y = BCenterHem.Y
            LegLength = LINELENGTH(DartPt1, BCenterHem)
            LinePt(DartPt1, BCenterHem, LegLength, dAngle, BCenterHem)
            AddLineBP(DartPt1, BCenterHem)
        Else
            AddLineBP(LDart1, DartPt1)
            FilledCircleMarking(DartPt1)

            b.X = DartPt1.X
            b.Y = b.Y
            AddLineBP(DartPt1, b)

            BCenterHem.X = b.X
            BCenterHem.Y = BCenterHem.Y
            LegLength = LINELENGTH(b, BCenterHem)
            LinePt(b, BCenterHem, LegLength, dAngle, BCenterHem)
            AddLineBP(b, BCenterHem)
        End If

        DrawHemline(CbHem, BCenterHem)
        ' gdBHemline adds this piece's hem arc to the two lengths saved earlier and to
        ' gdBHemlineExt, so it covers the whole back hem.
        gdBHemline = LENGTHOFARC(CbHem, dpP1, BCenterHem) + dSideHemLength + dCenterHemLength + gdBHemlineExt

        'Add piece name
        dpP0.X = -(gdBodyWidth - 1)
        dpP0.Y = CbWaistPt.Y - 4
        gsPieceName = "Skirt Back"
        Call DrawText(dpP0, 112)

        ' The hemline seam shape is drawn before AddSeams and only when a seam allowance is set.
        If udtSetting.SeamAll > 0 Then
            Call DrawFlaredPrincessPanelBackHemline(CbHem, DartPt1, DartPt1, b, cp, _
                                                    BCenterHem, SideBackHem, BSideHem, BPanelHem, bColFlagLengthBFlare)
        End If

        If udtSetting.SeamAll > 0 Then
            Call AddSeams(112, colLBack, True)
            Call AddSeams(113, colLSBack, True)
            Call AddSeams(114, colLSSBack, True)
        End If

        ' Each layer gets its own X offset (-30, -40 and -50) so the three pieces land apart.
        dpP0.X = -30
        dpP0.Y = 0
        Call SeparatePieces(114, dpP0)

        dpP0.X = -40
        dpP0.Y = 0
        Call SeparatePieces(113, dpP0)

        dpP0.X = -50
        dpP0.Y = 0
        Call SeparatePieces(112, dpP0)
    End Sub

End Module
