''' <summary>
''' Draws the pattern pieces for a set of historic headwear styles: several coifs, a hennin with its
''' crown, veil and frontlet, two snoods, a tailed cap, a liripipe hood and two templer variants.
''' Each Friend sub reads measurements from udtAccess and udtSetting, selects a CAD layer and
''' colour, then builds outlines from lines, three-point arcs and circles, adding markings,
''' grainlines and a piece name. All subs use the module-level points and lengths as scratch space,
''' so a length measured on one piece (such as an arc or edge length) is read by a later piece in
''' the same sub and must be measured first. Seam allowances are added per layer only when SeamAll
''' is positive. Subs that draw more than one piece end by calling SeparatePieces with a layer and
''' an offset point.
''' </summary>
Module modHistoricHats
    ''' <summary>
    ''' Scratch lengths shared by every sub and overwritten by whichever one runs. A value such as
    ''' dArcLength only holds what the current sub last measured, and no sub relies on a value left
    ''' by another sub.
    ''' </summary>
    Private CRadius, dLength, dCircum, dLineLength, dArcLength, LegLength As Double
    ''' <summary>
    ''' Named outline points reused by every sub. Each sub assigns all the coordinates it reads
    ''' before reading them, so no geometry carries over between calls.
    ''' </summary>
    Private CbPt1, CfPt1, CfPt2, CbPt2, P0, P1, P2, P3, P4, P5, P6, P0a, P1a, P2a As modStructures.Point2d
    ''' <summary>
    ''' Throwaway helper points, reassigned before almost every call. They serve as arc middle
    ''' points, direction targets, text anchors and seam-mark ends.
    ''' </summary>
    Private dpP0, dpP1, dpP2 As modStructures.Point2d
    ''' <summary>
    ''' Coif with a quarter-circle style front edge on layer 100, plus a round crown on layer 102
    ''' whose circumference matches the head measurement.
    ''' </summary>
    Friend Sub Coif1()
        '*****  Coif1
        '*****  Front Upper Layer

        GACTIVECAD.SetLayer(-1, 100)
        GACTIVECAD.SetColor(-1, COLUFRONT)

        'Front
        CfPt1.X = 0
        CfPt1.Y = 0
        CfPt2.X = 0
        ' The front edge runs straight down from the origin by Height, so the fold line
        ' CfPt1–CfPt2 is exactly Height long.
        CfPt2.Y = -udtAccess.Height
        'Back
        CbPt1.X = -(udtAccess.Circum / 2)
        CbPt1.Y = udtAccess.Length + udtAccess.Height
        dpP0.X = -0.25
        dpP0.Y = 0
        LocatePtArc(CfPt1, dpP0, CbPt1, (udtAccess.Circum / 2), CbPt1)
        AddArcBP(CbPt1, dpP0, CfPt1)
        FilledRectangleMarking(CfPt1)
        ' P0 is located a quarter unit along the arc, then turned a right angle with LinePt.
        ' Locate then extends from CbPt1 through that turned point by Height, so the back edge
        ' leaves the arc square and is exactly Height long.
        LocatePtArc(CbPt1, dpP0, CfPt1, 0.25, P0)
        LinePt(CbPt1, P0, 0.25, -gdRAngle, P0)
        Locate(CbPt1, P0, udtAccess.Height, CbPt2)
        AddLineBP(CbPt1, CbPt2)
        FilledCircleMarking(CbPt1)
        dpP0.X = -0.25
        ' The lower arc reuses the upper arc's 0.25 offset at CfPt2's height, so both curved edges
        ' bow the same way.
        dpP0.Y = CfPt2.Y
        AddArcBP(CfPt2, dpP0, CbPt2)
        DrawMarkings(CfPt1, CfPt2)
        dpP0.X = -4
        dpP0.Y = CfPt1.Y - 1
        gsPieceName = "Coif"
        DrawText(dpP0, 100)
        ' With a seam allowance, marks extend the fold line past both ends by SeamAll, and the
        ' fold text sits halfway down CollarWidth.
        If udtSetting.SeamAll > 0 Then
            dpP0.X = CfPt1.X
            dpP0.Y = CfPt1.Y + udtSetting.SeamAll
            DrawMarkings(CfPt1, dpP0)
            dpP0.X = CfPt2.X
            dpP0.Y = CfPt2.Y - udtSetting.SeamAll
            DrawMarkings(CfPt2, dpP0)
            dpP0.X = -0.25
            dpP0.Y = CfPt1.Y - (udtSetting.CollarWidth / 2)
            DrawPlaceOnFoldText(dpP0, gdRAngle)
            AddSeams(100, COLUFRONT, True)
        End If

        '*****  Crown
        '*****  Front Upper Shell
        GACTIVECAD.SetLayer(-1, 102)
        GACTIVECAD.SetColor(-1, COLUSFRONT)
        ' Dividing the circumference by 2π gives the crown radius. For example, Circum 22 gives a
        ' radius of about 3.50, so the crown's edge length equals the head circumference.
        CRadius = udtAccess.Circum / 6.28318530717958
        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = 0
        dpP1.Y = CRadius
        AddCircleBP(dpP0, dpP1)
        dpP0.X = 0
        dpP0.Y = -CRadius
        FilledCircleMarking(dpP1)
        FilledRectangleMarking(dpP0)
        If udtSetting.SeamAll > 0 Then
            dpP0.X = 0
            dpP0.Y = 0
            dpP1.X = 0
            ' The seam line is a second concentric circle SeamAll further out. Only it is added,
            ' with no AddSeams call for layer 102.
            dpP1.Y = CRadius + udtSetting.SeamAll
            AddCircleBP(dpP0, dpP1)
        End If
        dpP0.X = -1
        dpP0.Y = 0
        gsPieceName = "Crown"
        DrawText(dpP0, 102)
        dpP0.X = 0
        dpP0.Y = -10
        SeparatePieces(102, dpP0)

    End Sub

    ''' <summary>
    ''' Coif whose side piece on layer 100 gives an arc length that sizes the tapered centre strip
    ''' on layer 102.
    ''' </summary>
    Friend Sub Coif2()
        '*****  Coif2
        '*****  Front Upper Layer

        GACTIVECAD.SetLayer(-1, 100)
        GACTIVECAD.SetColor(-1, COLUFRONT)

        Dim dDepth As Double = udtAccess.Depth

        CbPt1.X = 0
        CbPt1.Y = 0
        dpP1.X = 0.25
        dpP1.Y = 0
        dpP2.X = dDepth
        dpP2.Y = -3
        ' LocatePtArc gets the origin, a middle point 0.25 to the right and a target down at
        ' (Depth, -3), with Depth as the distance. CfPt1 then ends Depth along that arc, below the
        ' x axis.
        LocatePtArc(CbPt1, dpP1, dpP2, dDepth, CfPt1)
        AddArcBP(CbPt1, dpP1, CfPt1)
        RectangleMarking(CbPt1)

        CfPt2.X = CfPt1.X
        ' The straight edge goes up from CfPt1 so the top lands at Height - 2 less the depth CfPt1
        ' dropped. For example, Height 12 and CfPt1.Y = -3 give CfPt2.Y = 7.
        CfPt2.Y = udtAccess.Height - 2 - Math.Abs(CfPt1.Y)
        AddLineBP(CfPt1, CfPt2)
        DrawDiamondMarking(CfPt2)
        ' The top edge runs Depth/3 to the left of CfPt2. Its left end then starts the long arc
        ' back to the origin, with the middle point 0.25 further left.
        dpP0.X = CfPt2.X - (udtAccess.Depth / 3)
        dpP0.Y = CfPt2.Y
        AddLineBP(dpP0, CfPt2)
        dpP0.X = CfPt2.X - (udtAccess.Depth / 3)
        dpP0.Y = CfPt2.Y
        dpP1.X = CfPt2.X - ((udtAccess.Depth / 3) + 0.25)
        dpP1.Y = CfPt2.Y
        AddArcBP(dpP0, dpP1, CbPt1)
        ' The centre strip's height is the back arc plus the Depth/3 top edge. For example, an arc
        ' of 9 and Depth 6 give dTotHeight 11, so the strip matches the side piece's edge.
        dArcLength = LENGTHOFARC(dpP0, dpP1, CbPt1)
        Dim dTotHeight As Double = dArcLength + (udtAccess.Depth / 3)
        dpP0.X = CfPt1.X - 1
        dpP0.Y = CfPt1.Y + 1
        dpP1.X = dpP0.X
        dpP1.Y = CfPt2.Y - 1
        DrawGrainline(dpP0, dpP1)

        '*****  Coif Center
        '*****  Front Upper Shell
        GACTIVECAD.SetLayer(-1, 102)
        GACTIVECAD.SetColor(-1, COLUSFRONT)

        '**** Outside shape
        dpP0.X = -2
        dpP0.Y = 0
        dpP1.X = -1
        dpP1.Y = dTotHeight
        ' The centre strip is a trapezoid, 4 wide at y = 0 and 2 wide at the top. Diamond marks on
        ' the base corners pair with the diamond at CfPt2 on the side piece.
        AddLineBP(dpP0, dpP1)
        dpP0.X = -1
        dpP0.Y = dTotHeight
        dpP1.X = 1
        dpP1.Y = dTotHeight
        AddLineBP(dpP0, dpP1)
        RectangleMarking(dpP0)
        RectangleMarking(dpP1)
        dpP0.X = 1
        dpP0.Y = dTotHeight
        dpP1.X = 2
        dpP1.Y = 0
        AddLineBP(dpP0, dpP1)
        dpP0.X = -2
        dpP0.Y = 0
        dpP1.X = 2
        dpP1.Y = 0
        AddLineBP(dpP0, dpP1)
        DrawDiamondMarking(dpP0)
        DrawDiamondMarking(dpP1)

        '**** Biasgrainline
        dpP0.X = 0
        ' The bias grainline is centred on the strip's mid-height and spans 2 units, drawn at
        ' gd45Angle.
        dpP0.Y = (dTotHeight / 2) - 1
        dpP1.X = 0
        dpP1.Y = (dTotHeight / 2) + 1
        DrawBiasGrainline(dpP0, dpP1, gd45Angle)
        dpP0.X = CfPt1.X - 4
        dpP0.Y = CfPt1.Y + 5
        gsPieceName = "Coif"
        DrawText(dpP0, 100)
        dpP0.X = -1
        dpP0.Y = 3
        gsPieceName = "Coif Center"
        DrawText(dpP0, 102)
        ' Seams are added per layer after both pieces are complete. Each layer keeps its own
        ' colour constant.
        If udtSetting.SeamAll > 0 Then AddSeams(100, COLUFRONT, True)
        If udtSetting.SeamAll > 0 Then AddSeams(102, COLUSFRONT, True)
        dpP0.X = 15
        dpP0.Y = 0
        SeparatePieces(102, dpP0)

    End Sub

    ''' <summary>
    ''' Single-piece coif: a straight base of twice Height with two symmetric arcs rising from each
    ''' end to meet at a centre peak.
    ''' </summary>
    Friend Sub Coif3()
        '*****  Coif3
        '*****  Front Upper Layer

        GACTIVECAD.SetLayer(-1, 100)
        GACTIVECAD.SetColor(-1, COLUFRONT)
        CfPt1.X = 0
        CfPt1.Y = 0
        ' CfPt2 at twice Height makes Height the midpoint. For example, Height 10 puts the peak P2
        ' at x = 10.
        CfPt2.X = udtAccess.Height * 2
        CfPt2.Y = 0
        AddLineBP(CfPt1, CfPt2)
        ' P0 starts as a target 2 in from the left end at height Depth. It is then relocated Depth
        ' along an arc that bulges from a middle point just below it.
        P0.X = CfPt1.X + 2
        P0.Y = udtAccess.Depth
        dpP1.X = P0.X
        dpP1.Y = P0.Y - 0.25
        LocatePtArc(CfPt1, dpP1, P0, udtAccess.Depth, P0)
        dpP1.X = P0.X
        dpP1.Y = P0.Y - 0.25
        AddArcBP(CfPt1, dpP1, P0)
        CircleMarking(P0)
        ' The peak sits halfway up at Depth/2 on the centre line. Both upper arcs end here,
        ' leaving no gap in the outline.
        P2.X = udtAccess.Height
        P2.Y = udtAccess.Depth / 2
        dpP1.X = P0.X + 0.25
        dpP1.Y = P0.Y + 0.125
        AddArcBP(P0, dpP1, P2)
        CircleMarking(P2)
        P1.X = CfPt2.X - 2
        P1.Y = udtAccess.Depth
        dpP1.X = P1.X
        dpP1.Y = P1.Y - 0.25
        LocatePtArc(CfPt2, dpP1, P1, udtAccess.Depth, P1)
        dpP1.X = P1.X
        dpP1.Y = P1.Y - 0.25
        AddArcBP(CfPt2, dpP1, P1)
        CircleMarking(P1)
        dpP1.X = P1.X - 0.25
        dpP1.Y = P1.Y + 0.125
        AddArcBP(P1, dpP1, P2)
        dpP0.X = CfPt1.X + 1
        dpP0.Y = 1
        dpP1.X = CfPt2.X - 1
        dpP1.Y = 1
        DrawGrainline(dpP0, dpP1)
        dpP0.X = P2.X - 1
        dpP0.Y = P2.Y - 1
        gsPieceName = "Coif"
        DrawText(dpP0, 100)
        If udtSetting.SeamAll > 0 Then AddSeams(100, COLUFRONT, True)

    End Sub

    ''' <summary>
    ''' Coif like Coif3 but with a flat-topped centre tab instead of a peak. The tab is built from
    ''' straight segments between the two side arcs.
    ''' </summary>
    Friend Sub Coif4()
        '*****  Coif4
        '*****  Front Upper Layer

        GACTIVECAD.SetLayer(-1, 100)
        GACTIVECAD.SetColor(-1, COLUFRONT)

        CfPt1.X = 0
        CfPt1.Y = 0
        CfPt2.X = udtAccess.Height * 2
        CfPt2.Y = 0
        AddLineBP(CfPt1, CfPt2)
        P0.X = CfPt1.X + 2
        P0.Y = udtAccess.Depth
        dpP1.X = P0.X
        dpP1.Y = P0.Y - 0.25
        LocatePtArc(CfPt1, dpP1, P0, udtAccess.Depth, P0)
        dpP1.X = P0.X
        dpP1.Y = P0.Y - 0.25
        AddArcBP(CfPt1, dpP1, P0)
        RectangleMarking(P0)
        LocatePtArc(P0, dpP1, CfPt1, (udtAccess.Depth / 3), P0a)

        P1.X = CfPt2.X - 2
        P1.Y = udtAccess.Depth
        dpP1.X = P1.X
        dpP1.Y = P1.Y - 0.25
        LocatePtArc(CfPt2, dpP1, P1, udtAccess.Depth, P1)
        dpP1.X = P1.X
        dpP1.Y = P1.Y - 0.25
        AddArcBP(CfPt2, dpP1, P1)
        FilledRectangleMarking(P1)
        LocatePtArc(P1, dpP1, CfPt2, (udtAccess.Depth / 3), P1a)

        ' The tab's base opens 6 wide, from Height - 3 to Height + 3, centred on the base midpoint
        ' at x = Height.
        P2.X = udtAccess.Height - 3
        P2.Y = P0.Y
        P3.X = udtAccess.Height + 3
        P3.Y = P0.Y
        AddLineBP(P0, P2)
        AddLineBP(P1, P3)
        ' Both tab sides are given the length of the P0–P2 segment. P4 and P5 start 1 unit either
        ' side of centre and are pushed out along that direction by Locate.
        dLineLength = LINELENGTH(P0, P2)
        P4.X = udtAccess.Height - 1
        P4.Y = P0.Y + dLineLength
        Locate(P2, P4, dLineLength, P4)
        P5.X = udtAccess.Height + 1
        P5.Y = P0.Y + dLineLength
        Locate(P3, P5, dLineLength, P5)
        ' Copying P4.Y to P5 forces the tab top horizontal, even if the two Locate results came
        ' out at slightly different heights.
        P5.Y = P4.Y
        AddLineBP(P2, P4)
        AddLineBP(P3, P5)
        AddLineBP(P4, P5)
        RectangleMarking(P4)
        FilledRectangleMarking(P5)

        dpP0.X = CfPt1.X + 1
        dpP0.Y = 1
        dpP1.X = CfPt2.X - 1
        dpP1.Y = 1
        DrawGrainline(dpP0, dpP1)

        dpP0.X = P2.X
        dpP0.Y = P2.Y - 2
        gsPieceName = "Coif"
        DrawText(dpP0, 100)
        If udtSetting.SeamAll > 0 Then AddSeams(100, COLUFRONT, True)

    End Sub

    ''' <summary>
    ''' Hennin: a tapered lower band, a round crown, a wider veil, and a rectangular frontlet sized
    ''' from the veil's edges. The veil must be measured before the frontlet is drawn.
    ''' </summary>
    Friend Sub Hennin()
        '*****  Pointed Hennin hat
        '*****  Front Lower Layer

        GACTIVECAD.SetLayer(-1, 100)
        GACTIVECAD.SetColor(-1, COLUFRONT)
        dCircum = udtAccess.Circum

        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = -0.25
        dpP1.Y = 0
        dpP2.X = -(udtAccess.Circum / 2)
        dpP2.Y = 2
        ' The bottom corners are found half the circumference along an arc through the origin,
        ' then pushed 1 unit further out each side. The band's base is therefore slightly wider
        ' than the circumference.
        LocatePtArc(dpP0, dpP1, dpP2, (udtAccess.Circum / 2), CbPt1)
        CbPt1.X = CbPt1.X - 1
        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = 0.25
        dpP1.Y = 0
        dpP2.X = (udtAccess.Circum / 2)
        dpP2.Y = 2
        LocatePtArc(dpP0, dpP1, dpP2, (udtAccess.Circum / 2), CbPt2)
        CbPt2.X = CbPt2.X + 1
        ' dpP0 is the origin here, so the base arc passes through (0,0) between the widened
        ' corners.
        AddArcBP(CbPt1, dpP0, CbPt2)
        dpP0.X = 0
        dpP0.Y = udtAccess.Height
        dpP1.X = -0.25
        dpP1.Y = udtAccess.Height
        dpP2.X = -(dCircum / 2)
        dpP2.Y = udtAccess.Height + 2
        ' The upper arc is built the same way at height Height but without the 1-unit push, so the
        ' band tapers inward toward the top.
        LocatePtArc(dpP0, dpP1, dpP2, (dCircum / 2), CfPt1)
        dpP0.X = 0
        dpP0.Y = udtAccess.Height
        dpP1.X = 0.25
        dpP1.Y = udtAccess.Height
        dpP2.X = (dCircum / 2)
        dpP2.Y = udtAccess.Height + 2
        LocatePtArc(dpP0, dpP1, dpP2, (dCircum / 2), CfPt2)
        AddArcBP(CfPt1, dpP0, CfPt2)
        AddLineBP(CbPt1, CfPt1)
        AddLineBP(CbPt2, CfPt2)
        dpP1.X = -0.25
        dpP1.Y = udtAccess.Height
        FilledRectangleMarking(dpP1)
        RectangleMarking(CfPt1)
        RectangleMarking(CfPt2)
        dpP0.X = -1
        dpP0.Y = udtAccess.Height / 2
        gsPieceName = "Hennin"
        DrawText(dpP0, 100)

        '*****  Crown
        '*****  Front Upper Shell
        GACTIVECAD.SetLayer(-1, 102)
        GACTIVECAD.SetColor(-1, COLUSFRONT)
        CRadius = udtAccess.Circum / 6.28318530717958
        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = 0
        dpP1.Y = CRadius
        AddCircleBP(dpP0, dpP1)
        dpP0.X = 0
        dpP0.Y = -CRadius
        RectangleMarking(dpP1)
        FilledRectangleMarking(dpP0)
        If udtSetting.SeamAll > 0 Then
            dpP0.X = 0
            dpP0.Y = 0
            dpP1.X = 0
            dpP1.Y = -(CRadius + udtSetting.SeamAll)
            AddCircleBP(dpP0, dpP1)
        End If
        dpP0.X = -1
        dpP0.Y = 0
        gsPieceName = "Crown"
        DrawText(dpP0, 102)

        '*****  Hennin end veil
        '*****  Front Upper Layer
        GACTIVECAD.SetLayer(-1, 101)
        GACTIVECAD.SetColor(-1, COLUCFRONT)
        ' The veil's arc distance uses Circum + 2, and its base corners are then moved a further 8
        ' out each side, flaring the veil well past the band.
        dCircum = udtAccess.Circum + 2

        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = -0.25
        dpP1.Y = 0
        dpP2.X = -(udtAccess.Circum / 2)
        dpP2.Y = 2
        LocatePtArc(dpP0, dpP1, dpP2, (dCircum / 2), CbPt1)
        CbPt1.X = CbPt1.X - 8
        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = 0.25
        dpP1.Y = 0
        dpP2.X = (udtAccess.Circum / 2)
        dpP2.Y = 2
        LocatePtArc(dpP0, dpP1, dpP2, (dCircum / 2), CbPt2)
        CbPt2.X = CbPt2.X + 8
        AddArcBP(CbPt1, dpP0, CbPt2)
        dpP0.X = 0
        dpP0.Y = udtAccess.Length
        dpP1.X = -0.25
        dpP1.Y = udtAccess.Length
        dpP2.X = -(dCircum / 2)
        dpP2.Y = udtAccess.Length + 2
        LocatePtArc(dpP0, dpP1, dpP2, (dCircum / 2), CfPt1)
        dpP0.X = 0
        dpP0.Y = udtAccess.Length
        dpP1.X = 0.25
        dpP1.Y = udtAccess.Length
        dpP2.X = (dCircum / 2)
        dpP2.Y = udtAccess.Length + 2
        LocatePtArc(dpP0, dpP1, dpP2, (dCircum / 2), CfPt2)
        AddArcBP(CfPt1, dpP0, CfPt2)
        ' These two measurements are the inputs the frontlet needs: the veil's top arc length and
        ' one side length.
        dArcLength = LENGTHOFARC(CfPt1, dpP0, CfPt2)
        AddLineBP(CbPt1, CfPt1)
        AddLineBP(CbPt2, CfPt2)
        dLineLength = LINELENGTH(CbPt2, CfPt2)
        DrawDiamondMarking(CbPt1)
        DrawDiamondMarking(CbPt2)
        dpP1.X = -0.25
        dpP1.Y = udtAccess.Length
        CircleMarking(dpP1)
        FilledCircleMarking(CfPt1)
        FilledCircleMarking(CfPt2)
        dpP0.X = -1
        dpP0.Y = udtAccess.Height / 2
        gsPieceName = "Hennin Veil"
        DrawText(dpP0, 101)

        '*****  Hennin Frontlet
        '*****  Front Upper Layer
        GACTIVECAD.SetLayer(-1, 103)
        GACTIVECAD.SetColor(-1, COLUSSFRONT)
        ' Frontlet length is the top arc plus both sides. For example, an arc of 12 and sides of
        ' 10 give 32. The width comes straight from Width.
        dLength = dArcLength + (dLineLength * 2)

        P0.X = 0
        P0.Y = 0
        P1.X = dLength
        P1.Y = 0
        P2.X = 0
        P2.Y = udtAccess.Width
        P3.X = P1.X
        P3.Y = udtAccess.Width
        AddLineBP(P0, P1)
        AddLineBP(P0, P2)
        AddLineBP(P2, P3)
        DrawDiamondMarking(P2)
        DrawDiamondMarking(P3)
        ' A circle mark at the long edge's midpoint, plus filled marks half the arc length either
        ' way, show where the veil's arc sits. The rest of the edge matches the veil's sides.
        dpP0.X = dLength / 2
        dpP0.Y = P2.Y
        CircleMarking(dpP0)
        Locate(dpP0, P2, (dArcLength / 2), dpP1)
        FilledCircleMarking(dpP1)
        Locate(dpP0, P3, (dArcLength / 2), dpP1)
        FilledCircleMarking(dpP1)
        AddLineBP(P1, P3)

        dpP0.X = 2
        dpP0.Y = udtAccess.Width - 0.5
        gsPieceName = "Frontlet"
        DrawText(dpP0, 103)

        ' Seams go on layers 100, 101 and 103 but not the crown layer 102. The crown already drew
        ' its own seam circle.
        If udtSetting.SeamAll > 0 Then AddSeams(100, COLUFRONT, True)
        If udtSetting.SeamAll > 0 Then AddSeams(101, COLUCFRONT, True)
        If udtSetting.SeamAll > 0 Then AddSeams(103, COLUSSFRONT, True)

        dpP0.X = 0
        dpP0.Y = -10
        SeparatePieces(102, dpP0)
        ' The veil offset is twice the circumference and the frontlet offset equals it, so the
        ' offsets grow with head size.
        dpP0.X = udtAccess.Circum * 2
        dpP0.Y = 0
        SeparatePieces(101, dpP0)
        dpP0.X = udtAccess.Circum
        dpP0.Y = -12
        SeparatePieces(103, dpP0)

    End Sub

    ''' <summary>
    ''' Snood with a curved top edge and rounded lower sides meeting at a bottom point. The outside
    ''' binding's length comes from the snood's own left edge, and a fixed-size top binding is
    ''' added.
    ''' </summary>
    Friend Sub Snood1()
        '*****  Snood 1 - snood with outside and top binding
        '*****  Snood Front - 100
        GACTIVECAD.SetLayer(-1, 100)
        GACTIVECAD.SetColor(-1, COLUFRONT)
        P0.X = 0
        P0.Y = 0
        P1.X = udtAccess.Width
        P1.Y = 0
        ' P2 is the bottom point, centred across Width at Length down the y axis.
        P2.X = P1.X / 2
        P2.Y = udtAccess.Length
        dpP0.X = P2.X
        dpP0.Y = -2
        AddArcBP(P0, dpP0, P1)
        CircleMarking(P0)
        CircleMarking(P1)

        P3.X = -3
        P3.Y = udtAccess.Length
        ' The lower corner is rounded by points Width/2 from a centre 3 units left of the piece.
        ' P2a, 0.25 closer, is the arc's middle point so it bows inward.
        Dim dRadius As Double = udtAccess.Width / 2
        Locate(P3, P0, dRadius, P0a)
        Locate(P3, P2, dRadius, P1a)
        Locate(P3, P2, dRadius - 0.25, P2a)
        AddArcBP(P0a, P2a, P1a)
        AddLineBP(P1a, P2)
        dpP0.X = P0.X
        dpP0.Y = P0.Y + 0.25
        AddArcBP(P0, dpP0, P0a)
        ' The binding length doubles the left edge (arc plus both straight pieces), relying on the
        ' right side mirroring it. For example, an arc of 5 and lines of 4 give 18.
        dArcLength = LENGTHOFARC(P0a, P2a, P1a)
        dLineLength = LINELENGTH(P1a, P2)
        dLineLength = dLineLength + LINELENGTH(P0, P0a)
        Dim dOSBindLength As Double = (dArcLength + dLineLength) * 2
        ' The right side repeats the left with the centre 3 units past P1, using the same radius
        ' for symmetry.
        P3.X = P1.X + 3
        P3.Y = udtAccess.Length
        Locate(P3, P1, dRadius, P0a)
        Locate(P3, P2, dRadius, P1a)
        Locate(P3, P2, dRadius - 0.25, P2a)
        AddArcBP(P0a, P2a, P1a)
        AddLineBP(P1a, P2)
        dpP0.X = P1.X
        dpP0.Y = P1.Y + 0.25
        AddArcBP(P1, dpP0, P0a)
        dpP0.X = P2.X
        dpP0.Y = P2.Y - 1
        dpP1.X = P2.X
        dpP1.Y = 1
        DrawGrainline(dpP0, dpP1)
        dpP0.X = P2.X - 3
        dpP0.Y = udtAccess.Width / 2
        gsPieceName = "Snood"
        DrawStyleText(dpP0, 100)
        If udtSetting.SeamAll > 0 Then AddSeams(100, COLUFRONT, True)

        '*****  Outside Binding
        '*****  Front Upper Shell 2 - 102
        gsPieceName = "Outside Binding"
        ' BindingTemplate gets the computed outside length, width 1, and a layer and colour of its
        ' own.
        BindingTemplate(dOSBindLength, 1, 102, COLUSFRONT)

        '*****  Top Binding
        '*****  Crown - 101
        gsPieceName = "Top Binding"
        BindingTemplate(10, 1, 101, COLUCFRONT)

        '*****  Separate pieces
        dpP0.X = udtAccess.Width * 1.25
        dpP0.Y = 0
        SeparatePieces(102, dpP0)
        dpP0.X = udtAccess.Width * 1.5
        dpP0.Y = 0
        SeparatePieces(101, dpP0)

    End Sub

    ''' <summary>
    ''' Snood with a pointed lower tip, scalloped top edge and separate narrow insets. The insets
    ''' are a smaller copy of the Snood1 outline on layer 101.
    ''' </summary>
    Friend Sub Snood2()
        '*****  Snood Front - 100
        GACTIVECAD.SetLayer(-1, 100)
        GACTIVECAD.SetColor(-1, COLUFRONT)
        P0.X = 0
        P0.Y = 0
        P1.X = udtAccess.Width
        P1.Y = 0
        P2.X = P1.X / 2
        P2.Y = -udtAccess.Length
        P3.X = P2.X
        P3.Y = udtAccess.Length / 3
        ' The lower corners here use a radius of Width/3, tighter than the Width/2 used by Snood1.
        Dim dRadius As Double = udtAccess.Width / 3
        ' P3 sits on the centre line a third of Length above the top edge. The midpoints toward
        ' each top corner split the top into two arcs per side, meeting at P3.
        LocateMid(P3, P0, P0a)
        dpP0.X = P0.X + 0.25
        dpP0.Y = P0.Y
        AddArcBP(P0, dpP0, P0a)
        ' The filled circle mark goes at the midpoint of each outer top arc, one per side.
        LocateMidArc(P0, dpP0, P0a, P5)
        FilledCircleMarking(P5)
        dpP0.X = P3.X - 0.25
        dpP0.Y = P3.Y
        AddArcBP(P3, dpP0, P0a)
        LocateMid(P3, P1, P1a)
        dpP0.X = P1.X - 0.25
        dpP0.Y = P1.Y
        AddArcBP(P1, dpP0, P1a)
        LocateMidArc(P1, dpP0, P1a, P5)
        FilledCircleMarking(P5)
        dpP0.X = P3.X + 0.25
        dpP0.Y = P3.Y
        AddArcBP(P3, dpP0, P1a)
        ' P3 is reused as the left rounding centre, 3 units left at the tip's height, after its
        ' role as the top peak is finished.
        P3.X = -3
        P3.Y = P2.Y
        Locate(P3, P0, dRadius, P0a)
        Locate(P3, P2, dRadius, P1a)
        Locate(P3, P2, dRadius - 0.25, P2a)
        AddArcBP(P0, P2a, P1a)
        AddLineBP(P1a, P2)
        dArcLength = LENGTHOFARC(P0a, P2a, P1a)
        dLineLength = LINELENGTH(P1a, P2)
        dLineLength = dLineLength + LINELENGTH(P0, P0a)
        ' As in Snood1, the left edge doubled gives an outside binding length. It is not passed to
        ' any binding here, and only the top binding is drawn.
        Dim dOSBindLength As Double = (dArcLength + dLineLength) * 2
        P3.X = P1.X + 3
        P3.Y = P2.Y
        Locate(P3, P1, dRadius, P0a)
        Locate(P3, P2, dRadius, P1a)
        Locate(P3, P2, dRadius - 0.25, P2a)
        AddArcBP(P1, P2a, P1a)
        AddLineBP(P1a, P2)
        CircleMarking(P0)
        CircleMarking(P1)
        RectangleMarking(P2)
        dpP0.X = P2.X
        dpP0.Y = P2.Y + 1
        dpP1.X = P2.X
        dpP1.Y = 0
        DrawGrainline(dpP0, dpP1)

        dpP0.X = P2.X - 4
        dpP0.Y = -3
        gsPieceName = "Snood"
        DrawStyleText(dpP0, 100)

        '*****  Snood front insets
        '*****  Crown - 101
        GACTIVECAD.SetLayer(-1, 101)
        GACTIVECAD.SetColor(-1, COLUCFRONT)
        ' The insets use a fixed rounding radius of 2 and are an eighth of Width wide and a third
        ' of Length deep. For example, Width 16 gives a 2-wide inset.
        dRadius = 2
        P0.X = 0
        P0.Y = 0
        P1.X = udtAccess.Width / 8
        P1.Y = 0
        P2.X = P1.X / 2
        P2.Y = -(udtAccess.Length / 3)
        P3.X = -1
        P3.Y = P2.Y
        P4.X = P1.X + 1
        P4.Y = P2.Y
        dpP0.X = P2.X
        dpP0.Y = -0.5
        AddArcBP(P0, dpP0, P1)
        CircleMarking(P0)
        CircleMarking(P1)
        RectangleMarking(P2)
        Locate(P3, P0, dRadius, P0a)
        Locate(P3, P2, dRadius, P1a)
        Locate(P3, P2, dRadius - 0.25, P2a)
        AddArcBP(P0a, P2a, P1a)
        AddLineBP(P1a, P2)
        AddLineBP(P0, P0a)
        Locate(P4, P1, dRadius, P0a)
        Locate(P4, P2, dRadius, P1a)
        Locate(P4, P2, dRadius - 0.25, P2a)
        AddArcBP(P0a, P2a, P1a)
        AddLineBP(P1a, P2)
        AddLineBP(P1, P0a)
        dpP0.X = P2.X
        dpP0.Y = P2.Y + 1
        dpP1.X = P2.X
        dpP1.Y = -1
        DrawGrainline(dpP0, dpP1)
        dpP0.X = P1.X - 3
        dpP0.Y = -1
        gsPieceName = "Inset"
        DrawText(dpP0, 101)

        If udtSetting.SeamAll > 0 Then AddSeams(100, COLUFRONT, True)
        If udtSetting.SeamAll > 0 Then AddSeams(101, COLUCFRONT, True)

        '*****  Top Binding
        '*****  Front Upper Shell - 102
        dpP0.X = udtAccess.Width + 5
        dpP0.Y = 0
        SeparatePieces(101, dpP0)
        gsPieceName = "Top Binding"
        BindingTemplate(10, 1, 102, COLUSFRONT)
        dpP0.X = udtAccess.Width + 15
        dpP0.Y = -8
        SeparatePieces(102, dpP0)

    End Sub

    ''' <summary>
    ''' Tailed cap: a straight-edged crown with a tail running off at 45 degrees from the lower
    ''' corner, ending in a squared-off tip 2 units wide.
    ''' </summary>
    Friend Sub TailedCap()
        '*****  Tailedcap
        '*****  Front - 100
        GACTIVECAD.SetLayer(-1, 100)
        GACTIVECAD.SetColor(-1, COLUFRONT)
        P0.X = 0
        P0.Y = 0
        P1.X = 0
        P1.Y = udtAccess.Height
        P2.X = -udtAccess.Depth
        P2.Y = udtAccess.Height
        P3.X = -udtAccess.Depth
        ' The back edge stops a third of the way up Height, and the bottom edge runs two thirds of
        ' Depth. For example, Depth 9 puts P4 at x ≈ -6.03.
        P3.Y = udtAccess.Height * 0.33
        P4.X = -(udtAccess.Depth * 0.67)
        P4.Y = 0
        AddLineBP(P0, P1)
        DrawMarkings(P1, P2)
        AddLineBP(P2, P3)
        dpP0.X = P2.X + 0.125
        dpP0.Y = P2.Y - 2
        DrawCBText(dpP0)

        AddLineBP(P0, P4)
        ' LinePt turns the direction toward P5 by 45 degrees. Locate then trims P5 to exactly
        ' Length from P4, so the tail's length does not depend on Depth.
        P5.X = -(udtAccess.Depth + udtAccess.Length)
        P5.Y = 0
        LinePt(P4, P5, (udtAccess.Depth + udtAccess.Length), DEG2RAD(45), P5)

        Locate(P4, P5, udtAccess.Length, P5)
        AddLineBP(P4, P5)
        ' P6 is 2 back toward P4 and then turned a right angle about P5. The tail end becomes a
        ' 2-unit square edge, joined back to P3.
        Locate(P5, P4, 2, P6)
        LinePt(P5, P6, 2, gdRAngle, P6)

        AddLineBP(P5, P6)

        AddLineBP(P3, P6)

        RectangleMarking(P4)
        RectangleMarking(P3)

        dpP0.X = P2.X / 2
        dpP0.Y = P1.Y / 2
        gsPieceName = "Tailed Cap"
        DrawStyleText(dpP0, 100)

        ' The seam allowance extends the top fold mark SeamAll past each end before seams are
        ' added.
        If udtSetting.SeamAll > 0 Then
            dpP0.X = P1.X + udtSetting.SeamAll
            dpP0.Y = P1.Y
            DrawMarkings(P1, dpP0)
            dpP0.X = P2.X - udtSetting.SeamAll
            dpP0.Y = P2.Y
            DrawMarkings(P2, dpP0)
            AddSeams(100, COLUFRONT, True)
        End If

    End Sub

    ''' <summary>
    ''' Liripipe hood: a face opening curve, a rectangular extension Width to the right, and a long
    ''' tail Length beyond Depth along the top. The tail returns to the neck curve through a rounded
    ''' tip.
    ''' </summary>
    Friend Sub TailedHood()
        '*****  Tailed hood - Liripipe
        '*****  Front - 100
        GACTIVECAD.SetLayer(-1, 100)
        GACTIVECAD.SetColor(-1, COLUFRONT)
        ' The face curve runs from a quarter of Height on the front edge to a quarter of Depth
        ' along the bottom, then on to P3 at Depth, 1 unit up.
        P0.X = 0
        P0.Y = udtAccess.Height * 0.25
        P1.X = -(udtAccess.Depth * 0.25)
        P1.Y = 0
        P2.X = 0
        P2.Y = udtAccess.Height
        P3.X = -udtAccess.Depth
        P3.Y = 1
        P4.X = -(udtAccess.Depth + udtAccess.Length)
        P4.Y = P2.Y
        P5.X = -(udtAccess.Depth * 0.75)
        P5.Y = udtAccess.Height + 2
        P6.X = -udtAccess.Depth
        P6.Y = P5.Y - 1
        LegLength = LINELENGTH(P5, P6)

        dpP0.X = P0.X - 0.25
        dpP0.Y = P0.Y
        AddArcBP(P0, dpP0, P1)
        dpP0.X = P1.X - 0.25
        dpP0.Y = P1.Y
        AddArcBP(P1, dpP0, P3)
        ' The extension is a rectangle from P0's height to Height at x = Width. Its top and the
        ' front line are drawn as markings rather than cut lines.
        dpP0.X = udtAccess.Width
        dpP0.Y = P0.Y
        dpP1.X = udtAccess.Width
        dpP1.Y = udtAccess.Height
        AddLineBP(dpP0, dpP1)
        AddLineBP(P0, dpP0)
        DrawMarkings(P2, dpP1)
        DrawMarkings(P0, P2)
        DrawMarkings(P2, P4)
        ' The tail tip rounds down 2 units from P4 and runs back along y = Height - 2 to 4 units
        ' beyond P3. It then curves down to P3, closing the outline.
        dpP2.X = P4.X
        dpP2.Y = P4.Y - 1
        dpP0.X = P4.X + 1
        dpP0.Y = P4.Y - 2
        AddArcBP(P4, dpP2, dpP0)
        dpP1.X = P3.X - 4
        dpP1.Y = P4.Y - 2
        AddLineBP(dpP0, dpP1)
        P5.X = dpP1.X + 0.25
        P5.Y = P4.Y - 2
        AddArcBP(dpP1, P5, P3)

        dpP0.X = P3.X / 2
        dpP0.Y = udtAccess.Height / 2
        gsPieceName = "Liripipe Hood"
        DrawText(dpP0, 100)

        ' With a seam allowance, markings extend past the tail tip and the extension's top corner
        ' by SeamAll.
        If udtSetting.SeamAll > 0 Then
            dpP0.X = P4.X - udtSetting.SeamAll
            dpP0.Y = P4.Y
            DrawMarkings(P4, dpP0)
            dpP0.X = udtAccess.Width
            dpP0.Y = udtAccess.Height
            dpP1.X = udtAccess.Width + udtSetting.SeamAll
            dpP1.Y = udtAccess.Height
            DrawMarkings(dpP1, dpP0)
            AddSeams(100, COLUFRONT, True)
        End If

    End Sub

    ''' <summary>
    ''' Templer: a side piece with two rounded lower corners, whose edge length sizes a base facing
    ''' created through GeneralFacing on layer 129.
    ''' </summary>
    Friend Sub Templers()
        '*****  Frame 1: Templer
        '*****  Templer Side Pieces x2

        GACTIVECAD.SetLayer(-1, 100)
        GACTIVECAD.SetColor(-1, COLUFRONT)

        ' Both lower corners are rounded with a radius of half Width, centred at the bottom
        ' corners P3 and P4. P2a, 0.25 shorter toward P2, sets the arc's bulge.
        Dim dRadius As Double = udtAccess.Width / 2
        P0.X = 0
        P0.Y = 0
        P1.X = udtAccess.Width
        P1.Y = 1
        P2.X = P1.X / 2
        P2.Y = -udtAccess.Height
        P3.X = 0
        P3.Y = P2.Y
        P4.X = P1.X
        P4.Y = P2.Y
        Locate(P3, P0, dRadius, P0a)
        Locate(P3, P2, dRadius, P1a)
        Locate(P3, P2, dRadius - 0.25, P2a)
        AddArcBP(P0a, P2a, P1a)
        AddLineBP(P0, P0a)
        ' Only the left corner and left side are measured. The facing length assumes the right
        ' side is the same.
        dArcLength = LENGTHOFARC(P0a, P2a, P1a)
        dLineLength = LINELENGTH(P0, P0a)

        Locate(P4, P1, dRadius, P0a)
        Locate(P4, P2, dRadius, P1a)
        Locate(P4, P2, dRadius - 0.25, P2a)
        AddArcBP(P0a, P2a, P1a)
        AddLineBP(P1, P0a)
        AddLineBP(P0, P1)
        RectangleMarking(P0)
        RectangleMarking(P1)
        dpP0.X = P1.X / 2
        dpP0.Y = P2.Y + 0.5
        dpP1.X = P1.X / 2
        dpP1.Y = -0.5
        DrawGrainline(dpP0, dpP1)
        dpP0.X = 1
        dpP0.Y = -1
        gsPieceName = "Templer Side"
        DrawStyleText(dpP0, 100)

        If udtSetting.SeamAll > 0 Then AddSeams(100, COLUFRONT, False)

        '*****  Frame 2: Templer
        '*****  Templer Base Layer - 129
        gdFacingWidth = (dArcLength + dLineLength) * 2 + 1
        gdFacingLength = udtAccess.Depth
        gsPieceName = "Templer Base"
        GeneralFacing(True, False)

        dpP0.X = 0
        dpP0.Y = 5
        SeparatePieces(129, dpP0)
    End Sub

    ''' <summary>
    ''' Variant of Templers that draws the same side piece but builds the base by hand on layer 102,
    ''' sized from the side piece's measured edge.
    ''' </summary>
    Friend Sub BucketTemplers()
        '*****  Frame 1: Temples
        '******************************************
        '*****  Temple Side Pieces x2

        GACTIVECAD.SetLayer(-1, 100)
        GACTIVECAD.SetColor(-1, COLUFRONT)

        Dim dRadius As Double = udtAccess.Width / 2
        P0.X = 0
        P0.Y = 0
        P1.X = udtAccess.Width
        P1.Y = 1
        P2.X = P1.X / 2
        P2.Y = -udtAccess.Height
        P3.X = 0
        P3.Y = P2.Y
        P4.X = P1.X
        P4.Y = P2.Y
        Locate(P3, P0, dRadius, P0a)
        Locate(P3, P2, dRadius, P1a)
        Locate(P3, P2, dRadius - 0.25, P2a)
        AddArcBP(P0a, P2a, P1a)
        AddLineBP(P0, P0a)
        dArcLength = LENGTHOFARC(P0a, P2a, P1a)
        dLineLength = LINELENGTH(P0, P0a)

        Locate(P4, P1, dRadius, P0a)
        Locate(P4, P2, dRadius, P1a)
        Locate(P4, P2, dRadius - 0.25, P2a)
        AddArcBP(P0a, P2a, P1a)
        AddLineBP(P1, P0a)
        AddLineBP(P0, P1)
        RectangleMarking(P0)
        RectangleMarking(P1)
        dpP0.X = P1.X / 2
        dpP0.Y = P2.Y + 0.5
        dpP1.X = P1.X / 2
        dpP1.Y = -0.5
        DrawGrainline(dpP0, dpP1)
        dpP0.X = 1
        dpP0.Y = -1
        gsPieceName = "Templer Side"
        DrawStyleText(dpP0, 100)

        '*****  Frame 2:  The base of the temple
        '******************************************
        GACTIVECAD.SetLayer(-1, 102)
        GACTIVECAD.SetColor(-1, COLUSFRONT)
        ' The base length is both sides plus 1, as in Templers. Half of it becomes the straight
        ' back edge at x = 0.
        LegLength = (dArcLength + dLineLength) * 2 + 1

        '*****  Back Piece
        '*************************
        '*****  Front Lower Layer
        P0.X = 0
        P0.Y = 0
        P1.X = udtAccess.Depth
        P1.Y = 0
        P2.X = 0
        P2.Y = -(LegLength / 2)
        P3.X = udtAccess.Depth
        P3.Y = P2.Y
        AddLineBP(P0, P1)
        AddLineBP(P0, P2)
        dpP0.X = -2
        dpP0.Y = -LegLength
        dpP1.X = P2.X
        dpP1.Y = P2.Y - 0.25
        ' The base curves from P2 for a further half length toward a point 2 left and a full
        ' length down. At P4 the end edge is turned a right angle and trimmed to Depth, giving a
        ' bent, constant-width strip.
        LocatePtArc(P2, dpP1, dpP0, LegLength / 2, P4)
        AddArcBP(P2, dpP1, P4)
        LocatePtArc(P4, dpP1, P2, udtAccess.Depth, P5)
        LinePt(P4, P5, udtAccess.Depth, -gdRAngle, P5)
        Locate(P4, P5, udtAccess.Depth, P5)
        AddLineBP(P4, P5)
        AddLineBP(P1, P3)
        dpP0.X = P3.X
        dpP0.Y = P3.Y - 0.25
        AddArcBP(P3, dpP0, P5)
        dpP0.X = 1
        dpP0.Y = -1
        gsPieceName = "Templer Base"
        DrawStyleText(dpP0, 102)
        ' Both layers get seams here with False as the last argument, the same as Templers.
        If udtSetting.SeamAll > 0 Then AddSeams(100, COLUFRONT, False)
        If udtSetting.SeamAll > 0 Then AddSeams(102, COLUSFRONT, False)

        dpP0.X = udtAccess.Width * 2
        dpP0.Y = 5
        SeparatePieces(102, dpP0)

    End Sub

End Module
