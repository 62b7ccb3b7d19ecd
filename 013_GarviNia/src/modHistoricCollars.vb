''' <summary>
''' Builds flat pattern pieces for historic collars, hoods, a ruff and a ruff band as 2D geometry.
''' Each Friend Sub works from measurements (udtMeas), settings (udtSetting, udtAccess) and the neck
''' lengths gdFNeckLength and gdBNeckLength. It selects a layer and colour on gActiveCAD, computes
''' points, and hands them to line, arc, marking and text routines. Seam allowance is added only
''' when udtSetting.SeamAll is above zero. The module-level points are shared scratch that each
''' routine reassigns in sequence, so within a routine the order of assignments decides which
''' segment a variable describes.
''' </summary>
Module modHistoricCollars
    ''' <summary>
    ''' Scratch points shared by every routine and reassigned between drawing calls; their values
    ''' only mean something right after they are set.
    ''' </summary>
    Private dpP0, dpP1, dpP2 As Point2d
    Private dExtension As Double
    ''' <summary>
    ''' Neck landmarks used by PointedCollar and SurcoteCollar, and CfNeckPt also by Plastron; each
    ''' routine sets them before using them.
    ''' </summary>
    Private CbNeckPt, CfNeckPt, ShldNeckPt As Point2d
    Private LegLength, dAngle As Double
    Private P0, P1, P2, P3 As modStructures.Point2d


    Friend Sub FifteenGownCollar()

        Dim pOrigin, pv, pTop As Point2d

        gActiveCAD.SetLayer(-1, 116)
        gActiveCAD.SetColor(-1, colUCollar)

        pOrigin.X = 0
        pOrigin.Y = 0

        ' The centre-front line runs up the Y axis, with the front neck length below the back neck
        ' length. For example, front 4 and back 3 give pv (0,4) and pTop (0,7).
        pv.X = 0
        pv.Y = gdFNeckLength

        pTop.X = 0
        pTop.Y = gdFNeckLength + gdBNeckLength

        AddLineBP(pv, pOrigin)
        ' P1 sits one collar width left of the origin on the base line.
        P1.X = -udtSetting.CollarWidth
        P1.Y = 0
        AddLineBP(pOrigin, P1)

        AddLineBP(pv, pTop)
        RectangleMarking(pv)
        RectangleMarking(pTop)

        ' P0 is two collar widths left at pv's height, and the outer arc runs from P1 through P0
        ' to pTop. With CollarWidth 3 and the values above, P1 is (-3,0) and P0 is (-6,4).
        P0.X = pv.X - udtSetting.CollarWidth * 2
        P0.Y = pv.Y
        AddArcBP(P1, P0, pTop)

        If udtSetting.SeamAll > 0 Then
            AddSeams(116, colUCollar, True)
        End If

        ' DrawText takes only a point and a layer, so the label text is passed through
        ' gsPieceName, which is set just before the call.
        dpP0.X = P0.X + 0.5
        dpP0.Y = P0.Y
        gsPieceName = "Collar"
        DrawText(dpP0, 116)

    End Sub


    Friend Sub Plastron()

        Dim d1, Sa As Double

        gActiveCAD.SetLayer(-1, 117)
        gActiveCAD.SetColor(-1, colLCollar)

        ' d1 is read after this call and doubled into the centre-front neck height.
        BustCupAdjustment(d1)

        CfNeckPt.X = 0
        ' For example, Cf 14, FNeckDepth 3 and d1 0.5 give CfNeckPt.Y = 14 - 3 + 1 = 12.
        CfNeckPt.Y = udtMeas.Cf - udtSetting.FNeckDepth + d1 * 2

        Sa = Math.Abs(gdpFNeckPt.X)

        dpP0.X = CfNeckPt.X
        dpP0.Y = 0
        ' P0 lies CfNeckPt.Y along the line from the origin toward gdpFNeckPt.
        Locate(dpP0, gdpFNeckPt, CfNeckPt.Y, P0)
        LegLength = LINELENGTH(dpP0, P0)

        ' P0 moves 2 further left, and P1 mirrors it across X = 0, so the piece is symmetric about
        ' the centre front.
        P0.X = P0.X - 2
        P1.X = Math.Abs(P0.X)
        P1.Y = P0.Y
        DrawCF(P0, P1)

        'left
        dpP0.X = -2
        ' The lower outline joins the x = ±2 points on the base line to P0 and P1.
        dpP0.Y = 0
        AddLineBP(dpP0, P0)

        'right
        dpP1.X = 2
        dpP1.Y = 0
        AddLineBP(P1, dpP1)

        'bottom
        dpP0.X = -2
        dpP0.Y = 0
        dpP1.X = 2
        dpP1.Y = 0
        AddLineBP(dpP0, dpP1)

        'left
        dpP0.X = -2
        ' The same side and bottom lines are repeated at twice P0's height, so the outline mirrors
        ' about P0.Y. For example, P0.Y of 12 puts the top edge at 24.
        dpP0.Y = P0.Y * 2
        AddLineBP(dpP0, P0)

        'right
        dpP1.X = 2
        dpP1.Y = P0.Y * 2
        AddLineBP(P1, dpP1)

        'bottom
        dpP0.X = -2
        dpP0.Y = P0.Y * 2
        dpP1.X = 2
        dpP1.Y = P0.Y * 2
        AddLineBP(dpP0, dpP1)

        dpP0.X = -1
        dpP0.Y = CfNeckPt.Y - 1

        gsPieceName = "Plastron"
        DrawText(dpP0, 117)


        dpP0.X = 0
        ' The foldline label sits just below the centre-front neck height and is drawn at angle 0.
        dpP0.Y = CfNeckPt.Y - 0.25
        gsPieceName = "Foldline"

        DrawTextToAngle(dpP0, 0)

        If udtSetting.SeamAll > 0 Then
            AddSeams(117, colLCollar, False)
        End If

    End Sub
    Friend Sub PointedCollar()

        Dim Sa As Double
        Dim pCfTop, pCbTop As Point2d


        gActiveCAD.SetLayer(-1, 116)
        gActiveCAD.SetColor(-1, colUCollar)

        'locate point where foldline intersects with cf
        Select Case udtStyle.FNeckline
            ' With an octagon button neckline, only half the front neck length adds to the back
            ' neck. Other necklines add the full front neck length.
            Case neckline.octagon_button
                Sa = gdBNeckLength + gdFNeckLength / 2
            Case Else
                Sa = gdBNeckLength + gdFNeckLength
        End Select

        ' Every point starts on the X axis at its running length from the centre back, before the
        ' front point is rotated into place.
        CfNeckPt.X = Sa
        CfNeckPt.Y = 0

        CbNeckPt.X = 0
        CbNeckPt.Y = 0

        ShldNeckPt.X = gdBNeckLength
        ShldNeckPt.Y = 0

        pCfTop.X = Sa
        pCfTop.Y = udtSetting.CollarWidth

        pCbTop.X = 0
        pCbTop.Y = udtSetting.CollarWidth

        ' The angle comes from the Cf measurement. LinePt then replaces CfNeckPt with a point one
        ' front neck length from the shoulder point, turned by -dAngle.
        dAngle = INCHtoRAD(ShldNeckPt, CfNeckPt, udtMeas.Cf)
        LinePt(ShldNeckPt, CfNeckPt, gdFNeckLength, -dAngle, CfNeckPt)
        'draw center back line
        dpP1.X = CbNeckPt.X + 0.25
        ' The helper point 0.25 right of the centre back shapes the arc along which CfNeckPt is
        ' placed, at distance Sa.
        dpP1.Y = CbNeckPt.Y
        LocatePtArc(CbNeckPt, dpP1, CfNeckPt, Sa, CfNeckPt)
        'draw shoulder line
        dpP1.X = ShldNeckPt.X + 0.25
        dpP1.Y = ShldNeckPt.Y
        ' P0 is found 0.375 along the arc from CfNeckPt and then turned by -gdRAngle around it.
        ' The collar point P1 is built the same way, one CollarPoint length out.
        LocatePtArc(CfNeckPt, dpP1, ShldNeckPt, 0.375, P0)
        LinePt(CfNeckPt, P0, 0.375, -gdRAngle, P0)

        'draw collar tip with ruffle
        LocatePtArc(P0, dpP1, dpP0, udtSetting.CollarPoint, P1)
        LinePt(P0, P1, udtSetting.CollarPoint, -gdRAngle, P1)
        Locate(CfNeckPt, P1, udtSetting.CollarWidth, pCfTop)

        dpP0.X = 0
        ' The centre-back line runs SeamAll past both edges. For example, SeamAll 0.625 and
        ' CollarWidth 3 give a line from -0.625 to 3.625.
        dpP0.Y = -udtSetting.SeamAll

        dpP1.X = pCbTop.X
        dpP1.Y = pCbTop.Y + udtSetting.SeamAll

        DrawCB(dpP0, dpP1)

        dpP0.X = 0.125
        dpP0.Y = udtSetting.CollarWidth / 2
        DrawPlaceOnFoldText(dpP0, gdRAngle)

        'center back
        dpP1.X = pCbTop.X + 0.25
        dpP1.Y = pCbTop.Y
        AddArcBP(pCbTop, dpP1, CfNeckPt)
        'shoulder line
        dpP1.X = CbNeckPt.X + 0.25
        dpP1.Y = CbNeckPt.Y
        AddArcBP(CbNeckPt, dpP1, CfNeckPt)

        ' ShldNeckPt is placed back-neck-length along the neck arc, where the filled notch marks
        ' the shoulder.
        LocatePtArc(CbNeckPt, dpP1, CfNeckPt, gdBNeckLength, ShldNeckPt)
        FilledRectangleMarking(ShldNeckPt)
        DrawDiamondMarking(CfNeckPt)

        If udtSetting.SeamAll > 0 Then
            AddSeams(116, colUCollar, True)
        End If

        dpP0.X = 1
        dpP0.Y = udtSetting.CollarWidth - 0.5
        gsPieceName = "Collar"
        DrawText(dpP0, 116)

    End Sub


    Friend Sub RedRidingHood()

        Dim PA As Double


        gActiveCAD.SetLayer(-1, 116)
        gActiveCAD.SetColor(-1, colUCollar)

        ' The hood height is three quarters of Cb. For example, Cb 16 gives PA 12.
        PA = udtMeas.Cb * 0.75


        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = gdBNeckLength
        dpP1.Y = 0
        AddLineBP(dpP0, dpP1)
        FilledRectangleMarking(dpP1)

        dpP0.X = gdBNeckLength
        dpP0.Y = 0
        dpP1.X = gdBNeckLength + 0.25
        dpP1.Y = 0
        ' dpP2 only steers the arc. pN4 is the point one front neck length along the curve from
        ' the shoulder notch.
        dpP2.X = gdFNeckLength + gdBNeckLength + 3
        dpP2.Y = -1.25

        Dim pN4 As Point2d

        LocatePtArc(dpP0, dpP1, dpP2, gdFNeckLength, pN4)
        AddArcBP(dpP0, dpP1, pN4)
        dpP1.X = pN4.X
        dpP1.Y = PA
        ' The front edge rises straight from pN4 to the hood height.
        AddLineBP(pN4, dpP1)
        DrawDiamondMarking(pN4)


        dpP0.X = pN4.X
        dpP0.Y = PA
        dpP1.X = -PA
        dpP1.Y = PA
        AddLineBP(dpP0, dpP1)

        ' The back curve leaves the origin bending left through the helper point and ends at (-PA,
        ' PA), where the top edge also stops.
        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = -0.125
        dpP1.Y = 0.25
        dpP2.X = -PA
        dpP2.Y = PA
        AddArcBP(dpP0, dpP1, dpP2)

        dpP0.X = 4
        dpP0.Y = PA / 2
        gsPieceName = "Hood"
        DrawText(dpP0, 116)

        If udtSetting.SeamAll > 0 Then
            AddSeams(116, colUCollar, True)
        End If


    End Sub

    Friend Sub PelerineCollar()

        Dim LL As Double
        Dim pv, pCfTop, pCfBottom As Point2d
        Dim pw As Point2d


        gActiveCAD.SetLayer(-1, 117)
        gActiveCAD.SetColor(-1, colLCollar)

        ' The front extension is half the button width plus 0.5. For example, ButtonWidth 1 gives
        ' 1.0.
        dExtension = udtSetting.ButtonWidth / 2 + 0.5

        pCfTop.X = 0
        pCfTop.Y = 0

        pCfBottom.X = udtSetting.CollarWidth / 1
        pCfBottom.Y = -(udtSetting.CollarWidth * 2)

        pv.X = -(gdBNeckLength / 1)
        pv.Y = gdFNeckLength + udtSetting.CollarWidth

        DrawCF(pCfTop, pCfBottom)

        LL = LINELENGTH(pCfTop, pCfBottom)

        ' Each end of the centre front gets a point dExtension along the edge, turned square to
        ' it. The two points are joined to form the extension tab.
        Locate(pCfTop, pCfBottom, dExtension, dpP0)
        LinePt(pCfTop, dpP0, dExtension, gdRAngle, dpP0)
        Locate(pCfBottom, pCfTop, dExtension, dpP1)
        LinePt(pCfBottom, dpP1, dExtension, -gdRAngle, dpP1)

        'cf
        AddLineBP(pCfTop, dpP0)
        AddLineBP(pCfBottom, dpP1)
        'bottom
        AddLineBP(dpP0, dpP1)

        'draw collar tip with ruffle
        dpP0.X = -0.25
        ' pv is moved along the arc from pCfTop to the full neck length, back plus front.
        dpP0.Y = 0
        LocatePtArc(pCfTop, dpP0, pv, gdFNeckLength + gdBNeckLength, pv)
        AddArcBP(pv, dpP0, pCfTop)
        ' pw sits two collar widths left of pv and sets the collar's outer end.
        pw.X = pv.X - udtSetting.CollarWidth * 2
        pw.Y = pv.Y
        AddLineBP(pv, pw)
        ' The lower edge from pCfBottom to pw is cut into thirds at P1 and P2, while P0 starts at
        ' the midpoint.
        LegLength = LINELENGTH(pCfBottom, pw)
        LocateMid(pCfBottom, pw, P0)
        Locate(pCfBottom, pw, LegLength / 3, P1)
        'left
        Locate(pw, pCfBottom, LegLength / 3, P2)
        dpP0.X = P2.X - 0.25
        dpP0.Y = P2.Y + 0.1
        AddArcBP(pw, dpP0, P2)
        ' LegLength is now one third of the edge, and P0 is pushed half of that out from the
        ' midpoint. For example, an edge of 9 gives a 1.5 offset. The four arcs that follow then
        ' pass through P0.
        LegLength = LINELENGTH(P1, P2)
        LinePt(P0, P1, LegLength / 2, -gdRAngle, P0)
        dpP0.X = P2.X
        dpP0.Y = P2.Y - 0.25
        AddArcBP(P2, dpP0, P0)
        dpP0.X = P1.X - 0.375
        dpP0.Y = P1.Y - 0.125
        AddArcBP(P1, dpP0, P0)
        dpP0.X = pCfBottom.X - 0.25
        dpP0.Y = pCfBottom.Y + 0.1
        AddArcBP(pCfBottom, dpP0, P1)


        dpP0.X = -3
        dpP0.Y = -3

        gsPieceName = "Collar"
        DrawText(dpP0, 117)

        If udtSetting.SeamAll > 0 Then
            AddSeams(117, colLCollar, True)
        End If

    End Sub

    Friend Sub SurcoteCollar()

        Dim pCollarEnd, pCbTop As Point2d
        Dim dTopCollarLength As Double


        gActiveCAD.SetLayer(-1, 116)
        gActiveCAD.SetColor(-1, colUCollar)


        ' The collar's neck edge is the whole neck length, back plus front.
        dTopCollarLength = gdBNeckLength + gdFNeckLength

        'locate point where foldline intersects with cf
        CfNeckPt.X = dTopCollarLength
        ' CfNeckPt is later turned by an angle from a fixed 3 and re-placed along the neck arc at
        ' dTopCollarLength.
        CfNeckPt.Y = 0

        CbNeckPt.X = 0
        CbNeckPt.Y = 0

        ShldNeckPt.X = gdBNeckLength
        ShldNeckPt.Y = 0

        pCollarEnd.X = dTopCollarLength - 2
        ' The collar end is 2 short of the neck length and 1 below the collar width. The line from
        ' CfNeckPt to it closes the front.
        pCollarEnd.Y = udtSetting.CollarWidth - 1

        pCbTop.X = 0
        pCbTop.Y = udtSetting.CollarWidth

        dAngle = INCHtoRAD(ShldNeckPt, CfNeckPt, 3)
        LinePt(ShldNeckPt, CfNeckPt, gdFNeckLength, -dAngle, CfNeckPt)
        'draw center back line
        dpP1.X = CbNeckPt.X + 0.25
        dpP1.Y = CbNeckPt.Y
        LocatePtArc(CbNeckPt, dpP1, CfNeckPt, dTopCollarLength, CfNeckPt)

        dpP0.X = 0
        dpP0.Y = -udtSetting.SeamAll

        dpP1.X = pCbTop.X
        dpP1.Y = pCbTop.Y + udtSetting.SeamAll

        DrawCB(dpP0, dpP1)

        dpP0.X = 0.125
        dpP0.Y = udtSetting.CollarWidth / 2
        DrawPlaceOnFoldText(dpP0, 0)

        'center back
        dpP1.X = pCbTop.X + 0.25
        dpP1.Y = pCbTop.Y
        AddArcBP(pCbTop, dpP1, pCollarEnd)


        dpP1.X = CbNeckPt.X + 0.25
        dpP1.Y = CbNeckPt.Y
        AddArcBP(CbNeckPt, dpP1, CfNeckPt)

        LocatePtArc(CbNeckPt, dpP1, CfNeckPt, gdBNeckLength, ShldNeckPt)
        FilledRectangleMarking(ShldNeckPt)
        DrawDiamondMarking(CfNeckPt)

        AddLineBP(CfNeckPt, pCollarEnd)

        If udtSetting.SeamAll > 0 Then
            AddSeams(116, colUCollar, True)
        End If

        dpP0.X = 2
        dpP0.Y = udtSetting.CollarWidth - 1
        gsPieceName = "Collar"
        DrawText(dpP0, 116)


    End Sub

    Friend Sub FittedHoodWithCasing()

        Dim PA As Double

        gActiveCAD.SetLayer(-1, 116)
        gActiveCAD.SetColor(-1, colUCollar)

        PA = udtMeas.Cb * 0.75
        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = gdBNeckLength
        dpP1.Y = 0
        AddLineBP(dpP0, dpP1)
        FilledRectangleMarking(dpP1)


        dpP0.X = gdBNeckLength
        dpP0.Y = 0
        dpP1.X = gdBNeckLength + 0.25
        dpP1.Y = 0
        ' The arc target has no extra 3 here, unlike RedRidingHood, so the arc that places pN4 is
        ' steered differently.
        dpP2.X = gdFNeckLength + gdBNeckLength
        dpP2.Y = -1.25

        Dim pN4 As Point2d

        LocatePtArc(dpP0, dpP1, dpP2, gdFNeckLength, pN4)
        AddArcBP(dpP0, dpP1, pN4)
        dpP1.X = pN4.X
        dpP1.Y = PA
        AddLineBP(pN4, dpP1)
        DrawDiamondMarking(pN4)

        ' The circle mark sits 0.5 left of and 2 above the front neck point.
        dpP0.X = pN4.X - 0.5
        dpP0.Y = pN4.Y + 2
        CircleMarking(dpP0)

        dpP0.X = pN4.X
        dpP0.Y = PA
        ' The top edge stops at half of pN4.X. Two arcs, one from that end and one from the
        ' origin, meet at (-0.5, PA/2) and form the back curve.
        dpP1.X = pN4.X / 2
        dpP1.Y = PA
        AddLineBP(dpP0, dpP1)
        dpP0.X = pN4.X / 2
        dpP0.Y = PA
        dpP1.X = pN4.X / 2 - 0.25
        dpP1.Y = PA
        dpP2.X = -0.5
        dpP2.Y = PA / 2
        AddArcBP(dpP0, dpP1, dpP2)
        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = 0
        dpP1.Y = 0.25
        dpP2.X = -0.5
        dpP2.Y = PA / 2
        AddArcBP(dpP0, dpP1, dpP2)

        dpP0.X = pN4.X
        dpP0.Y = PA
        dpP1.X = pN4.X + 1
        dpP1.Y = PA
        dpP0.X = pN4.X + 1
        dpP0.Y = PA
        dpP1.X = pN4.X + 1
        dpP1.Y = pN4.Y
        dpP0.X = pN4.X + 1
        dpP0.Y = pN4.Y


        dpP0.X = 4
        dpP0.Y = PA / 2
        gsPieceName = "Fitted Hood"
        DrawText(dpP0, 116)

        If udtSetting.SeamAll > 0 Then
            AddSeams(116, colUCollar, True)
        End If


    End Sub


    Friend Sub PointedHood()

        Dim pv As Point2d
        Dim PA, PB As Double

        gActiveCAD.SetLayer(-1, 116)
        gActiveCAD.SetColor(-1, colUCollar)

        ' PA is the hood height and PB its depth. The neck base line and the arc beyond it are
        ' each PB/2 long; for example, depth 10 gives 5 each.
        PA = udtAccess.Height
        PB = udtAccess.Depth

        dpP0.X = 0
        dpP0.Y = 0

        dpP1.X = PB / 2
        dpP1.Y = 0
        AddLineBP(dpP0, dpP1)
        dpP0.X = PB / 2
        dpP0.Y = 0
        dpP1.X = PB / 2 + 0.25
        dpP1.Y = 0
        dpP2.X = PB + 3
        dpP2.Y = -1.25


        LocatePtArc(dpP0, dpP1, dpP2, PB / 2, pv)

        AddArcBP(dpP0, dpP1, pv)
        dpP1.X = pv.X
        dpP1.Y = PA
        AddLineBP(pv, dpP1)

        dpP0.X = pv.X
        dpP0.Y = PA
        dpP1.X = -PA
        dpP1.Y = PA
        AddLineBP(dpP0, dpP1)

        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = -0.125
        dpP1.Y = 0.25
        dpP2.X = -PA
        dpP2.Y = PA
        AddArcBP(dpP0, dpP1, dpP2)

        dpP0.X = 4
        dpP0.Y = PA / 2
        gsPieceName = "Hood"
        DrawText(dpP0, 116)

        If udtSetting.SeamAll > 0 Then
            AddSeams(116, colUCollar, True)
        End If

    End Sub

    Friend Sub SixteenLateGownRuff()

        Dim dOS, ri, dW, r As Double

        gActiveCAD.SetLayer(-1, 116)
        gActiveCAD.SetColor(-1, colUCollar)

        dOS = udtSetting.CollarWidth
        dW = udtSetting.CollarWidth
        ' The ruff's inner edge is six neck circumferences gathered into a half circle. For
        ' example, NeckCir 14 gives 84 and r about 13.37, centred at (dOS, dOS).
        ri = udtMeas.NeckCir * 6
        r = ri / (2 * Math.PI)

        dpP0.X = dOS - r
        dpP0.Y = dOS
        dpP1.X = dOS
        dpP1.Y = dOS - r
        dpP2.X = dOS + r
        dpP2.Y = dOS
        ' The inner arc passes below the centre, and the outer arc is one collar width further
        ' out. The two horizontal lines join their ends into a half ring.
        AddArcBP(dpP0, dpP1, dpP2)
        dpP0.X = dOS - r
        dpP0.Y = dOS
        dpP1.X = dOS - r - dW

        dpP1.Y = dOS
        AddLineBP(dpP0, dpP1)
        dpP0.X = dOS + r
        dpP0.Y = dOS
        dpP1.X = dOS + r + dW
        dpP1.Y = dOS
        AddLineBP(dpP0, dpP1)
        dpP0.X = dOS - r - dW
        dpP0.Y = dOS
        dpP1.X = dOS
        dpP1.Y = dOS - r - dW
        dpP2.X = dOS + r + dW
        dpP2.Y = dOS
        AddArcBP(dpP0, dpP1, dpP2)
        dpP0.X = dOS - r - dW + 0.5
        dpP0.Y = dOS - 1
        gsPieceName = "Ruff"
        DrawText(dpP0, 116)

        If udtSetting.SeamAll > 0 Then
            AddSeams(116, colUCollar, True)
        End If

    End Sub

    Friend Sub RuffCollarBand()

        Dim NW, NL As Double

        gActiveCAD.SetLayer(-1, 117)
        gActiveCAD.SetColor(-1, colLCollar)

        NW = 0.5
        ' The band is half a unit wide and one unit longer than the neck circumference. For
        ' example, 14 gives 15.
        NL = udtMeas.NeckCir + 1

        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = 0
        dpP1.Y = NW
        AddLineBP(dpP0, dpP1)
        dpP0.X = NL
        dpP0.Y = 0
        dpP1.X = NL
        dpP1.Y = NW
        AddLineBP(dpP0, dpP1)
        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = NL
        dpP1.Y = 0
        AddLineBP(dpP0, dpP1)
        dpP1.X = NL
        dpP1.Y = NW
        dpP0.X = 0
        dpP0.Y = NW
        AddLineBP(dpP0, dpP1)

        dpP1.X = NL
        dpP1.Y = NW
        dpP0.X = 0
        dpP0.Y = NW
        ' The markings follow the top edge of the band.
        DrawMarkings(dpP0, dpP1)

        dpP0.X = gdBNeckLength + 3
        dpP0.Y = NW / 2
        gsPieceName = "Collar Band"
        AddTextBP(dpP0, gsPieceName)

        If udtSetting.SeamAll > 0 Then
            AddSeams(117, colLCollar, False)
        End If

        dpP0.X = 0
        dpP0.Y = 0
        ' Rotating the band 90 degrees about the origin happens after the seams are added, so any
        ' seam allowance turns with it.
        RotatePieces(117, dpP0, 90)

    End Sub
    Friend Sub ScallopedCollar()

        Dim pv, pCfTop, pCfBottom, p4 As modStructures.Point2d
        Dim dDivideLength As Double
        ' This distance sets how far each scallop bulges out from its chord.
        Dim dicecream_conecorner As Double = 1.0

        gActiveCAD.SetLayer(-1, 117)
        gActiveCAD.SetColor(-1, colLCollar)

        dExtension = udtSetting.ButtonWidth / 2 + 0.5

        pCfTop.X = 0
        pCfTop.Y = 0

        pCfBottom.X = 0
        pCfBottom.Y = -udtSetting.CollarWidth

        pv.X = -(gdBNeckLength / 1)
        pv.Y = gdFNeckLength + udtSetting.CollarWidth


        'draw collar tip with ruffle
        dpP0.X = -0.25
        dpP0.Y = 0

        LocatePtArc(pCfTop, dpP0, pv, gdFNeckLength + gdBNeckLength, pv)
        AddArcBP(pv, dpP0, pCfTop)
        ' P0 is 0.25 along the neck arc from pv and then turned square. It gives the direction in
        ' which p4 lies one collar width from pv.
        LocatePtArc(pv, dpP0, pCfTop, 0.25, P0)
        LinePt(pv, P0, 0.25, -gdRAngle, P0)

        Locate(pv, P0, udtSetting.CollarWidth, p4)
        AddLineBP(pv, p4)

        dpP0.X = -0.25
        dpP0.Y = pCfBottom.Y
        ' The lower edge runs as an arc from pCfBottom to p4 and is split into six equal lengths.
        ' For example, a length of 18 gives a spacing of 3.
        LegLength = LENGTHOFARC(pCfBottom, dpP0, p4)
        dDivideLength = LegLength / 6

        LocatePtArc(pCfBottom, dpP0, p4, dDivideLength, P0)
        ' Each scallop's chord midpoint is pushed out by the corner distance and used as the arc's
        ' middle point. P0 and P1 alternately hold the later division point.
        LocateMid(pCfBottom, P0, P1)
        Locate(P1, P0, dicecream_conecorner, P2)
        LinePt(P1, P2, dicecream_conecorner, gdRAngle, P2)
        AddArcBP(pCfBottom, P2, P0)

        LocatePtArc(pCfBottom, dpP0, p4, dDivideLength * 2, P1)
        LocateMid(P0, P1, P2)
        Locate(P2, P1, dicecream_conecorner, P3)
        LinePt(P2, P3, dicecream_conecorner, gdRAngle, P2)
        AddArcBP(P0, P2, P1)

        LocatePtArc(pCfBottom, dpP0, p4, dDivideLength * 3, P0)
        ' Here the offset is taken toward the earlier point, so the angle sign flips and the bulge
        ' stays on the same side as the others.
        LocateMid(P0, P1, P2)
        Locate(P2, P1, dicecream_conecorner, P3)
        LinePt(P2, P3, dicecream_conecorner, -gdRAngle, P2)
        AddArcBP(P0, P2, P1)

        LocatePtArc(pCfBottom, dpP0, p4, dDivideLength * 4, P1)
        LocateMid(P0, P1, P2)
        Locate(P2, P1, dicecream_conecorner, P3)
        LinePt(P2, P3, dicecream_conecorner, gdRAngle, P2)
        AddArcBP(P0, P2, P1)

        LocatePtArc(pCfBottom, dpP0, p4, dDivideLength * 5, P0)
        LocateMid(P0, P1, P2)
        Locate(P2, P1, dicecream_conecorner, P3)
        LinePt(P2, P3, dicecream_conecorner, -gdRAngle, P2)
        AddArcBP(P0, P2, P1)

        ' The last scallop closes the edge from the fifth division point to p4.
        LocateMid(P0, p4, P2)
        Locate(P2, p4, dicecream_conecorner, P3)
        LinePt(P2, P3, dicecream_conecorner, gdRAngle, P2)
        AddArcBP(P0, P2, p4)

        DrawMarkings(pCfTop, pCfBottom)

        'cf
        dpP0.X = pCfTop.X + dExtension
        ' The centre front gets a tab dExtension wide, closed top and bottom.
        dpP0.Y = pCfTop.Y

        dpP1.X = pCfBottom.X + dExtension
        dpP1.Y = pCfBottom.Y

        AddLineBP(dpP0, dpP1)
        AddLineBP(pCfTop, dpP0)
        AddLineBP(pCfBottom, dpP1)

        dpP0.X = -2
        dpP0.Y = -1

        gsPieceName = "Collar"
        DrawText(dpP0, 117)

        If udtSetting.SeamAll > 0 Then
            AddSeams(117, colLCollar, True)
        End If

        dpP0.X = 15
        ' SeparatePieces receives an offset of 15 by 10 for the piece on this layer.
        dpP0.Y = 10
        SeparatePieces(117, dpP0)

    End Sub

End Module
