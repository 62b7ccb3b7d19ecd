' Drafts flat collar pattern pieces into the active CAD drawing, with one Sub for each collar
' style. Each Sub first sets the layer and the colUCollar colour on gActiveCAD, so every entity it
' adds lands there. It then builds outline points in shared module-level variables (dpP0, dpP1,
' P0–P5) and in the neck points and lengths that the calling code must already have filled. Lines,
' arcs, notches, grainlines and labels are emitted through helper routines. Near the end each Sub
' sets gsPieceName before calling DrawText, and it calls AddSeams only when udtSetting.SeamAll is
' positive.
Partial Module modCollars
    ''' <summary>
    ''' Builds a curved collar whose neck edge is an arc from the centre-back neck point through the
    ''' shoulder-neck point. The back-neck side is rotated about the shoulder-neck point by dAngle,
    ''' so the front and back bodice necklines join into one curve.
    ''' </summary>
    Friend Sub PeterPanCollar()
        gActiveCAD.SetLayer(-1, LYATTNLINE)
        gActiveCAD.SetColor(-1, colUCollar)

        Ff = udtMeas.Cf + 2.75
        Depth = (udtMeas.Cf / 3) * 2
        ' Cb and Fb here are module variables, distinct from udtMeas.Cb. Fb - Cb is always 1 +
        ' BNeckDepth, and Ff - Cf is always 2.75.
        Cb = Depth + 1 - (udtMeas.Cb / 2) + udtMeas.Cb - 0.625
        Fb = Cb + 1 + udtSetting.BNeckDepth
        ' Because of those two fixed differences, YOffset is 1.75 - BNeckDepth whatever the body
        ' measurements are. For example, BNeckDepth 0.5 gives YOffset 1.25.
        YOffset = Ff - udtMeas.Cf - (Fb - Cb)

        ' Horizontal span of the back neck, measured from the back neck point to the body width.
        ' Math.Abs makes the result independent of the sign of that point's X.
        BackNeck = gdBodyWidth - Math.Abs(gdpBNeckPt.X)

        ' STARTING POINT FOR COLLAR 
        ShldNeckPt.X = gdpFNeckPt.X
        ' For example, CollarWidth 3 puts the shoulder-neck point at Y 5.75, because Ff - Cf adds
        ' 2.75.
        ShldNeckPt.Y = udtSetting.CollarWidth + (Ff - udtMeas.Cf)
        '***************************************************************
        ' GET ANGLES TO ADJUST FOR CURVING 
        dpP0.X = gdpFNeckPt.X - 2
        dpP0.Y = gdpFNeckPt.Y
        FAngle = CalcAngle(gdpFNeckPt, dpP0, gdpFShldPt)
        ' Mirror of the front case: a reference 2 units to the right of the back neck point, with
        ' a copy of that neck point as the vertex.
        dpP0.X = gdpBNeckPt.X + 2
        dpP0.Y = gdpBNeckPt.Y
        dpP1.X = gdpBNeckPt.X
        dpP1.Y = gdpBNeckPt.Y
        BAngle = CalcAngle(dpP1, gdpBShldPt, dpP0)
        ' Math.Abs makes the two shoulder slopes add regardless of the sign CalcAngle returns. The
        ' same dAngle rotates every back-side point about ShldNeckPt, so the pieces stay
        ' consistent.
        dAngle = DEG2RAD(180) + Math.Abs(FAngle) + Math.Abs(BAngle) + OverlapAngle

        '****************************************************************
        ' CALCULATE CURVE 
        '--------------CB neck point to shoulder point ---------------------
        Dim dpCollarPt As Point2d
        ' Only a starting point; LocatePtArc overwrites it so the neck arc gets the required
        ' length.
        dpCollarPt.X = 0
        dpCollarPt.Y = udtSetting.CollarWidth - udtSetting.FNeckDepth
        ' Unrotated centre-back position. The LinePt call keeps its distance from ShldNeckPt and
        ' turns it by dAngle to give CbNeckPt.
        dpP0.X = gdpFNeckPt.X - BackNeck
        dpP0.Y = udtSetting.CollarWidth + YOffset
        LegLength = LINELENGTH(ShldNeckPt, dpP0)
        LinePt(ShldNeckPt, dpP0, LegLength, dAngle, CbNeckPt)
        ' Target arc length is the full front plus back neck length, so the collar neck edge
        ' matches the bodice neckline it is sewn to.
        LocatePtArc(CbNeckPt, ShldNeckPt, dpCollarPt, gdFNeckLength + gdBNeckLength, dpCollarPt)
        AddArcBP(CbNeckPt, ShldNeckPt, dpCollarPt)

        ' Last fetches the handle of the entity just added (the neck arc). The copies XData is
        ' attached only when that lookup succeeded.
        bReturnVal = gActiveCAD.Last(glEHandle0)

        If bReturnVal = True Then SetNumCopiesXData(glEHandle0, 3)

        DrawDiamondMarking(dpCollarPt)
        '*****************************************************************
        ' ADD POINT NOTCH 
        dpP0.X = gdpFNeckPt.X + 0.6875
        dpP0.Y = udtSetting.CollarWidth + 0.8125 - udtSetting.FNeckDepth
        dpP1.X = gdpFNeckPt.X + 0.25 - 0.1
        dpP1.Y = udtSetting.CollarWidth + 1.75 - udtSetting.FNeckDepth
        LocatePtArc(dpP0, dpP1, ShldNeckPt, 0.25, P0)
        LinePt(P0, dpP0, 0.25, -gdRAngle, P3)
        Locate(P0, P3, udtSetting.CollarWidth, P3)

        FilledRectangleMarking(ShldNeckPt)
        '****************************************************************
        ' ADD POINT LINE TO CB SEAM 
        dpP1.X = gdpFNeckPt.X - BackNeck + 0.5
        dpP1.Y = udtSetting.CollarWidth + YOffset
        LegLength = LINELENGTH(ShldNeckPt, dpP1)
        LinePt(ShldNeckPt, dpP1, LegLength, dAngle, dpP1)
        '-------------- CB SEAM --------------------------------
        'calculate bottom line
        LocatePtArc(CbNeckPt, dpP1, ShldNeckPt, 0.25, P0)
        LinePt(P0, CbNeckPt, 0.25, gdRAngle, P2)
        Locate(P0, P2, udtSetting.CollarWidth, P2)
        LocatePtArc(ShldNeckPt, dpP1, CbNeckPt, 0.25, P0)
        ' P0 is used as both input and output here, so the value from the previous LocatePtArc is
        ' replaced.
        LinePt(ShldNeckPt, P0, 0.25, gdRAngle, P0)
        Locate(ShldNeckPt, P0, udtSetting.CollarWidth, P0)
        ' top line
        dpP1.X = gdpFNeckPt.X - BackNeck
        dpP1.Y = YOffset
        LegLength = LINELENGTH(ShldNeckPt, dpP1)
        LinePt(ShldNeckPt, dpP1, LegLength, dAngle, CbStylePt)
        AddLineBP(CbNeckPt, CbStylePt)
        ' The outer edge is two arcs: from centre back through the shoulder offset to the front
        ' notch point, then to the front neck end. This closes the piece.
        AddArcBP(CbStylePt, P0, P3)
        LocatePtArc(P3, P0, CbStylePt, -0.25, P2)
        AddArcBP(P3, P2, dpCollarPt)
        '***************************************************************
        ' DRAW GRAINLINE 
        'calculte the centroid of the collar
        'find endpt of first leg
        Locate(CbNeckPt, CbStylePt, 0.5, P4)
        'Find endpt of second leg
        Locate(CbStylePt, CbNeckPt, 0.5, P5)
        'Find first point
        LinePt(CbNeckPt, P4, 0.5, gdRAngle, P4)
        'find second point
        LinePt(CbStylePt, P5, 0.5, -gdRAngle, P5)
        Locate(P4, P5, 0.25, P4)
        Locate(P5, P4, 0.25, P5)
        DrawGrainline(P4, P5)
        '******************************************************************
        ' DRAW NAME 
        dpP0.X = P0.X + 1.5
        dpP0.Y = udtSetting.CollarWidth
        gsPieceName = udtStyleText.CollarStyle & " Collar"
        DrawText(dpP0, LYATTNLINE)
        'add seams
        If udtSetting.SeamAll > 0.0# Then
            Call AddSeams(LYATTNLINE, colUCollar, True)
        End If
    End Sub
    ''' <summary>
    ''' A straight band dLength long and CollarWidth wide, whose front edge slants outward by
    ''' CollarSpread. Four darts sit at 20, 40, 60 and 80 percent of the length.
    ''' </summary>
    Friend Sub DartedCollar()
        gActiveCAD.SetLayer(-1, LYATTNLINE)
        gActiveCAD.SetColor(-1, colUCollar)
        Dim dLength As Double
        ' Neckline codes 3, 16 and 29 use only half the front neck length. For example, back 3 and
        ' front 5 give 7.5 instead of 10.
        Select Case udtStyle.FNeckline
            Case 3, 16, 29
                dLength = gdBNeckLength + (gdFNeckLength / 2) + 2
            Case Else
                dLength = gdBNeckLength + gdFNeckLength + 2
        End Select

        DrawCollarCB(udtSetting.CollarWidth)
        '----------------------------------------------------------------------
        'DRAW TOP
        dpP0.X = 0.0#
        dpP0.Y = 0.0#
        dpP1.X = dLength
        dpP1.Y = 0.0#
        AddLineBP(dpP0, dpP1)
        dpP0.X = dLength
        dpP0.Y = 0.0#
        ' The front edge leans out by CollarSpread from the top line to the far edge, so the far
        ' edge is longer than the top.
        dpP1.X = dLength + udtSetting.CollarSpread
        dpP1.Y = udtSetting.CollarWidth
        AddLineBP(dpP0, dpP1)
        DrawDiamondMarking(dpP0)
        dpP1.X = dLength + udtSetting.CollarSpread
        dpP1.Y = udtSetting.CollarWidth
        dpP0.X = 0.0#
        dpP0.Y = udtSetting.CollarWidth
        AddLineBP(dpP0, dpP1)
        'DRAW DARTS
        dpP0.X = 0.0#
        dpP0.Y = 0.0#
        dpP1.X = dLength
        dpP1.Y = 0.0#
        ' Each dart has legs from 0.25 either side of the division point on the top line. They
        ' meet 0.5 short of the far edge, giving a 0.5-wide dart. With dLength 10 the darts fall
        ' at X 2, 4, 6 and 8.
        Locate(dpP0, dpP1, dLength * 0.2, P0)
        Dim dpP4a As Point2d
        dpP4a.X = P0.X
        dpP4a.Y = udtSetting.CollarWidth - 0.5
        dpP0.X = P0.X - 0.25
        dpP0.Y = P0.Y
        dpP1.X = P0.X + 0.25
        dpP1.Y = P0.Y
        DrawDartLeg(dpP0, dpP4a)
        DrawDartLeg(dpP1, dpP4a)
        dpP0.X = 0.0#
        dpP0.Y = 0.0#
        dpP1.X = dLength
        dpP1.Y = 0.0#
        Locate(dpP0, dpP1, dLength * 0.4, P0)
        dpP4a.X = P0.X
        dpP4a.Y = udtSetting.CollarWidth - 0.5
        dpP0.X = P0.X - 0.25
        dpP0.Y = P0.Y
        dpP1.X = P0.X + 0.25
        dpP1.Y = P0.Y
        DrawDartLeg(dpP0, dpP4a)
        DrawDartLeg(dpP1, dpP4a)
        dpP0.X = 0.0#
        dpP0.Y = 0.0#
        dpP1.X = dLength
        dpP1.Y = 0.0#
        Locate(dpP0, dpP1, dLength * 0.6, P0)
        dpP4a.X = P0.X
        dpP4a.Y = udtSetting.CollarWidth - 0.5
        dpP0.X = P0.X - 0.25
        dpP0.Y = P0.Y
        dpP1.X = P0.X + 0.25
        dpP1.Y = P0.Y
        DrawDartLeg(dpP0, dpP4a)
        DrawDartLeg(dpP1, dpP4a)
        dpP0.X = 0.0#
        dpP0.Y = 0.0#
        dpP1.X = dLength
        dpP1.Y = 0.0#
        Locate(dpP0, dpP1, dLength * 0.8, P0)
        dpP4a.X = P0.X
        dpP4a.Y = udtSetting.CollarWidth - 0.5
        dpP0.X = P0.X - 0.25
        dpP0.Y = P0.Y
        dpP1.X = P0.X + 0.25
        dpP1.Y = P0.Y
        DrawDartLeg(dpP0, dpP4a)
        DrawDartLeg(dpP1, dpP4a)
        ' The square notch sits 0.5 past the back neck length along the top line.
        dpP0.X = gdBNeckLength + 0.5
        dpP0.Y = 0.0#
        FilledRectangleMarking(dpP0)
        'DRAW NAME
        dpP0.X = 2.0#
        dpP0.Y = udtSetting.CollarWidth / 2.0#
        gsPieceName = udtStyleText.CollarStyle & " Collar"
        If udtStyle.BClosure = 0 Then giBodySideXData = 209 'mirror upward
        DrawText(dpP0, LYATTNLINE)
        'add seams
        If udtSetting.SeamAll > 0.0# Then
            Call AddSeams(LYATTNLINE, colUCollar, True)
        End If
    End Sub
    ''' <summary>
    ''' Same outline and division points as DartedCollar. Here each pair of legs runs straight down
    ''' to half the collar width instead of converging, so they mark pleat folds 0.5 apart.
    ''' </summary>
    Friend Sub PleatedCollar()

        gActiveCAD.SetLayer(-1, LYATTNLINE)
        gActiveCAD.SetColor(-1, colUCollar)
        Dim dLength As Double
        Select Case udtStyle.FNeckline
            Case 3, 16, 29
                dLength = gdBNeckLength + (gdFNeckLength / 2) + 2
            Case Else
                dLength = gdBNeckLength + gdFNeckLength + 2
        End Select
        '----------------------------------------------------------------------
        'DRAW CB NAME WITH GRAINLINE
        DrawCollarCB(udtSetting.CollarWidth)
        '----------------------------------------------------------------------
        'DRAW TOP
        dpP0.X = 0.0#
        dpP0.Y = 0.0#
        dpP1.X = dLength
        dpP1.Y = 0.0#
        AddLineBP(dpP0, dpP1)
        dpP0.X = dLength
        dpP0.Y = 0.0#
        dpP1.X = dLength + udtSetting.CollarSpread
        dpP1.Y = udtSetting.CollarWidth
        AddLineBP(dpP0, dpP1)
        DrawDiamondMarking(dpP0)
        dpP1.X = dLength + udtSetting.CollarSpread
        dpP1.Y = udtSetting.CollarWidth
        dpP0.X = 0.0#
        dpP0.Y = udtSetting.CollarWidth
        AddLineBP(dpP0, dpP1)
        'DRAW DARTS
        dpP0.X = 0.0#
        dpP0.Y = 0.0#
        dpP1.X = dLength
        dpP1.Y = 0.0#
        Locate(dpP0, dpP1, dLength * 0.2, P0)
        Dim dpP4a As Point2d
        dpP4a.X = P0.X - 0.25
        dpP4a.Y = udtSetting.CollarWidth / 2.0#
        dpP0.X = P0.X - 0.25
        dpP0.Y = P0.Y
        DrawDartLeg(dpP0, dpP4a)
        dpP4a.X = P0.X + 0.25
        dpP4a.Y = udtSetting.CollarWidth / 2.0#
        dpP1.X = P0.X + 0.25
        dpP1.Y = P0.Y
        DrawDartLeg(dpP1, dpP4a)
        dpP0.X = 0.0#
        dpP0.Y = 0.0#
        dpP1.X = dLength
        dpP1.Y = 0.0#
        Locate(dpP0, dpP1, dLength * 0.4, P0)
        dpP4a.X = P0.X - 0.25
        dpP4a.Y = udtSetting.CollarWidth / 2.0#
        dpP0.X = P0.X - 0.25
        dpP0.Y = P0.Y
        DrawDartLeg(dpP0, dpP4a)
        dpP4a.X = P0.X + 0.25
        dpP4a.Y = udtSetting.CollarWidth / 2.0#
        dpP1.X = P0.X + 0.25
        dpP1.Y = P0.Y
        DrawDartLeg(dpP1, dpP4a)
        dpP0.X = 0.0#
        dpP0.Y = 0.0#
        dpP1.X = dLength
        dpP1.Y = 0.0#
        Locate(dpP0, dpP1, dLength * 0.6, P0)
        dpP4a.X = P0.X - 0.25
        dpP4a.Y = udtSetting.CollarWidth / 2.0#
        dpP0.X = P0.X - 0.25
        dpP0.Y = P0.Y
        DrawDartLeg(dpP0, dpP4a)
        dpP4a.X = P0.X + 0.25
        dpP4a.Y = udtSetting.CollarWidth / 2.0#
        dpP1.X = P0.X + 0.25
        dpP1.Y = P0.Y
        DrawDartLeg(dpP1, dpP4a)
        dpP0.X = 0.0#
        dpP0.Y = 0.0#
        dpP1.X = dLength
        dpP1.Y = 0.0#
        Locate(dpP0, dpP1, dLength * 0.8, P0)
        dpP4a.X = P0.X - 0.25
        dpP4a.Y = udtSetting.CollarWidth / 2.0#
        dpP0.X = P0.X - 0.25
        dpP0.Y = P0.Y
        DrawDartLeg(dpP0, dpP4a)
        dpP4a.X = P0.X + 0.25
        dpP4a.Y = udtSetting.CollarWidth / 2.0#
        dpP1.X = P0.X + 0.25
        dpP1.Y = P0.Y
        DrawDartLeg(dpP1, dpP4a)
        dpP0.X = gdBNeckLength + 0.5
        dpP0.Y = 0.0#
        FilledRectangleMarking(dpP0)
        'DRAW NAME
        dpP0.X = 2.0#
        dpP0.Y = udtSetting.CollarWidth / 2.0#
        gsPieceName = udtStyleText.CollarStyle & " Collar"
        If udtStyle.BClosure = 0 Then giBodySideXData = 209 'mirror upward
        DrawText(dpP0, LYATTNLINE)
        'add seams
        If udtSetting.SeamAll > 0.0# Then
            Call AddSeams(LYATTNLINE, colUCollar, True)
        End If
    End Sub
    ''' <summary>
    ''' A band folded along its length (total width twice CollarWidth) runs from X 0 to the fold at
    ''' X dLength. A fixed 18-unit tie extends into negative X.
    ''' </summary>
    Friend Sub WrappedTieCollar()
        gActiveCAD.SetLayer(-1, LYATTNLINE)
        gActiveCAD.SetColor(-1, colUCollar)
        Dim dLength As Double = gdBNeckLength + gdFNeckLength
        Dim bWidth As Double = 18.0#
        '----------------------------------------------------------------------
        'DRAW TOP
        dpP0.X = 0.0#
        dpP0.Y = udtSetting.CollarWidth * 2
        dpP1.X = -bWidth
        dpP1.Y = udtSetting.CollarWidth * 2
        AddLineBP(dpP0, dpP1)
        dpP0.X = -bWidth
        dpP0.Y = 0.0#
        dpP1.X = -bWidth
        dpP1.Y = udtSetting.CollarWidth * 2
        AddLineBP(dpP0, dpP1)
        dpP0.X = 0.0#
        dpP0.Y = 0.0#
        dpP1.X = -bWidth
        dpP1.Y = 0.0#
        AddLineBP(dpP0, dpP1)
        dpP0.X = 0.0#
        dpP0.Y = 0.0#
        ' Only the two diamond notches mark the X 0 edge; no line is added between these points.
        dpP1.X = 0.0#
        dpP1.Y = udtSetting.CollarWidth * 2

        DrawDiamondMarking(dpP0)
        DrawDiamondMarking(dpP1)

        ' Closure codes 0, 1, 2, 3, 5, 7 and 8 put the square notches at the front neck length, CF
        ' text near X 0 and CB text at the fold end. Every other code swaps these and uses the
        ' back neck length.
        Select Case udtStyle.UClosure
            Case 0, 1, 2, 3, 5, 7, 8
                dpP0.X = gdFNeckLength
                dpP0.Y = 0.0#
                dpP1.X = gdFNeckLength
                dpP1.Y = udtSetting.CollarWidth * 2
                FilledRectangleMarking(dpP0)
                FilledRectangleMarking(dpP1)

                dpP0.X = 0.125
                dpP0.Y = udtSetting.CollarWidth - 0.25
                DrawCFText(dpP0)

                dpP0.X = dLength - 0.125
                dpP0.Y = 1
                DrawCBText(dpP0)
            Case Else
                dpP0.X = gdBNeckLength
                dpP0.Y = 0.0#
                dpP1.X = gdBNeckLength
                dpP1.Y = udtSetting.CollarWidth * 2
                FilledRectangleMarking(dpP0)
                FilledRectangleMarking(dpP1)

                dpP0.X = 0.125
                dpP0.Y = udtSetting.CollarWidth - 0.25
                DrawCBText(dpP0)

                dpP0.X = dLength - 0.125
                dpP0.Y = 1
                DrawCFText(dpP0)


        End Select

        'DRAW MIRROR
        dpP0.X = 0.0#
        dpP0.Y = 0.0#
        dpP1.X = dLength
        dpP1.Y = 0.0#
        AddLineBP(dpP0, dpP1)
        'CF
        dpP0.X = dLength
        ' The fold line runs SeamAll beyond both long edges, so it still spans the piece once seam
        ' allowances are added. It is then tagged as a mirror line.
        dpP0.Y = -udtSetting.SeamAll
        dpP1.X = dLength
        dpP1.Y = udtSetting.CollarWidth * 2 + udtSetting.SeamAll

        DrawCF(dpP0, dpP1)

        bReturnVal = gActiveCAD.Last(glEHandle0)
        If bReturnVal = True Then SetMirrorLineXData(glEHandle0)

        DrawPlaceOnFoldText(New Point2d With {.X = dLength, .Y = udtSetting.CollarWidth}, gdRAngle)

        dpP1.X = dLength
        dpP1.Y = udtSetting.CollarWidth * 2
        dpP0.X = 0.0#
        dpP0.Y = udtSetting.CollarWidth * 2
        AddLineBP(dpP0, dpP1)
        dpP1.X = dLength
        dpP1.Y = udtSetting.CollarWidth
        ' Marking line along the mid-width, from the tie end to the fold.
        dpP0.X = -bWidth
        dpP0.Y = udtSetting.CollarWidth
        DrawMarkings(dpP0, dpP1)
        dpP0.X = gdBNeckLength
        dpP0.Y = 0.5
        dpP1.X = gdBNeckLength
        dpP1.Y = udtSetting.CollarWidth * 2 - 0.5
        DrawGrainline(dpP0, dpP1)
        'DRAW NAME
        dpP0.X = 0.5
        dpP0.Y = udtSetting.CollarWidth
        gsPieceName = udtStyleText.CollarStyle & " Collar"
        DrawText(dpP0, LYATTNLINE)
        'add seams
        If udtSetting.SeamAll > 0.0# Then
            Call AddSeams(LYATTNLINE, colUCollar, False)
        End If

    End Sub
    ''' <summary>
    ''' Triangular piece whose short edge runs from the front neck point toward (0, dWidth). Its
    ''' other two edges meet at a fixed point at X 25, level with the neck point.
    ''' </summary>
    Friend Sub TriangleDrapeCollar()

        gActiveCAD.SetLayer(-1, LYATTNLINE)
        gActiveCAD.SetColor(-1, colUCollar)
        Dim dWidth As Double
        Dim dCupAdjust As Double = 0.0#
        BustCupAdjustment(dCupAdjust)
        ' dCupAdjust starts at 0, so the width stays Cf - FNeckDepth if BustCupAdjustment leaves
        ' it unchanged. Any adjustment is counted twice.
        dWidth = udtMeas.Cf - udtSetting.FNeckDepth + (dCupAdjust * 2)

        Dim fLength As Double = -udtSetting.FinLength

        dpP0.X = 0.0#
        dpP0.Y = dWidth
        ' P0 lies neck length plus fin length along the short edge. P1, at neck length alone, gets
        ' the square notch.
        Locate(gdpFNeckPt, dpP0, gdFNeckLength + gdFinCFLength, P0)
        AddLineBP(P0, gdpFNeckPt)
        Locate(gdpFNeckPt, dpP0, gdFNeckLength, P1)
        FilledRectangleMarking(P1)
        '----------------------------------------------------------------------
        'DRAW CF
        dpP0.X = 25.0#
        dpP0.Y = gdpFNeckPt.Y
        AddLineBP(gdpFNeckPt, dpP0)
        dpP0.X = 25.0#
        dpP0.Y = gdpFNeckPt.Y
        AddLineBP(P0, dpP0)
        'GRAINLINE
        dpP0.X = 5.0#
        dpP0.Y = gdpFNeckPt.Y - 3
        dpP1.X = 20.0#
        dpP1.Y = gdpFNeckPt.Y - 3
        DrawGrainline(dpP0, dpP1)
        dpP0.X = 2.0#
        dpP0.Y = dWidth
        gsPieceName = udtStyleText.CollarStyle & " Collar"

        DrawText(dpP0, LYATTNLINE)
        'add seams
        If udtSetting.SeamAll > 0.0# Then
            Call AddSeams(LYATTNLINE, colUCollar, False)
        End If

    End Sub
    ''' <summary>
    ''' The front neck is copied from the bodice: a throat arc to the front neck point and a
    ''' shoulder line ending 0.5 short of the shoulder point. A slanted centre front and a curved
    ''' outer edge close the shape.
    ''' </summary>
    Friend Sub MockFlatCollar()

        gActiveCAD.SetLayer(-1, LYATTNLINE)
        gActiveCAD.SetColor(-1, colUCollar)
        'calculate point to point length
        Dim dWidth As Double
        Dim dCupAdjust As Double = 0.0#
        BustCupAdjustment(dCupAdjust)
        ' Adds 0.5 plus twice the cup adjustment to the front length. With Cf 14 and no
        ' adjustment, the throat sits at Y 14.5.
        dWidth = udtMeas.Cf + 0.5 + (dCupAdjust * 2)
        'CENTERLINE THROAT
        dpP0.X = 0.0#
        dpP0.Y = dWidth
        dpP1.X = -0.25
        dpP1.Y = dWidth
        AddArcBP(dpP0, dpP1, gdpFNeckPt)
        bReturnVal = gActiveCAD.Last(glEHandle0)
        If bReturnVal = True Then SetNumCopiesXData(glEHandle0, 3)

        Locate(gdpFShldPt, gdpFNeckPt, 0.5, P0)
        AddLineBP(gdpFNeckPt, P0)


        'CF
        dpP0.X = 0.0#
        dpP0.Y = dWidth
        dpP1.X = -0.5
        ' The centre front slants 0.5 left as it drops CollarPoint from the throat. The arc below
        ' joins its end to the shoulder stop point P0.
        dpP1.Y = dWidth - udtSetting.CollarPoint
        AddLineBP(dpP0, dpP1)
        dpP1.X = -0.75
        dpP1.Y = dWidth - udtSetting.CollarPoint
        dpP0.X = -0.5
        dpP0.Y = dWidth - udtSetting.CollarPoint
        AddArcBP(P0, dpP1, dpP0)
        'GRAINLINE
        dpP0.X = -1.0#
        dpP0.Y = dWidth - 0.25
        dpP1.X = -1.0#
        dpP1.Y = dWidth - (udtSetting.CollarPoint - 0.25)
        DrawGrainline(dpP0, dpP1)

        '--------------------------------------------------------------------------
        'PIECE NAME
        dpP0.X = -3.0#
        dpP0.Y = dWidth - 0.5
        gsPieceName = udtStyleText.CollarStyle & " Collar"
        DrawText(dpP0, LYATTNLINE)
        'add seams
        If udtSetting.SeamAll > 0.0# Then
            Call AddSeams(LYATTNLINE, colUCollar, False)
        End If

    End Sub
    ''' <summary>
    ''' A folded gathered band. Its length is 2.5 times the neck length, with no 2-unit allowance,
    ''' and its full width is twice CollarWidth. For example, back 3 and front 5 give 20, or 13.75
    ''' for neckline codes 3, 16 and 29.
    ''' </summary>
    Friend Sub GatheredCollar()
        gActiveCAD.SetLayer(-1, LYATTNLINE)
        gActiveCAD.SetColor(-1, colUCollar)
        Dim dLength As Double
        Select Case udtStyle.FNeckline
            Case 3, 16, 29
                dLength = gdBNeckLength + (gdFNeckLength / 2)
            Case Else
                dLength = gdBNeckLength + gdFNeckLength
        End Select
        dLength = dLength * 2.5
        DrawCollarCB(udtSetting.CollarWidth * 2)

        '----------------------------------------------------------------------
        'DRAW TOP
        dpP0.X = 0.0#
        dpP0.Y = 0.0#
        dpP1.X = dLength
        dpP1.Y = 0.0#
        AddLineBP(dpP0, dpP1)
        dpP0.X = dLength
        dpP0.Y = 0.0#
        dpP1.X = dLength
        dpP1.Y = udtSetting.CollarWidth * 2
        AddLineBP(dpP0, dpP1)
        DrawDiamondMarking(dpP0)
        dpP0.X = dLength
        dpP0.Y = 0.75
        DrawCFText(dpP0)
        dpP1.X = dLength
        dpP1.Y = udtSetting.CollarWidth * 2
        dpP0.X = 0.0#
        dpP0.Y = udtSetting.CollarWidth * 2
        AddLineBP(dpP0, dpP1)
        dpP0.X = gdBNeckLength
        dpP0.Y = 0.5
        dpP1.X = gdBNeckLength
        dpP1.Y = udtSetting.CollarWidth * 2 - 0.5
        ' A straight grainline and a bias grainline at -45 degrees are both drawn on the same
        ' segment at the back neck length.
        DrawGrainline(dpP0, dpP1)
        dpP0.X = gdBNeckLength
        dpP0.Y = 0.5
        dpP1.X = gdBNeckLength
        dpP1.Y = udtSetting.CollarWidth * 2 - 0.5
        DrawBiasGrainline(dpP0, dpP1, -gd45Angle)
        'DRAW NAME
        dpP0.X = gdBNeckLength + 3
        dpP0.Y = udtSetting.CollarWidth - 1
        gsPieceName = udtStyleText.CollarStyle & " Collar"
        If udtStyle.BClosure = 0 Then giBodySideXData = 209 'mirror upward
        DrawText(dpP0, LYATTNLines)
        'add seams
        If udtSetting.SeamAll > 0.0# Then
            Call AddSeams(LYATTNLINE, colUCollar, True)
        End If
    End Sub
    ''' <summary>
    ''' A stand band from Y -StandWidth to 0 and a fall band from 0 to CollarWidth share one base
    ''' line. At the front, the base line stops 0.5 short of dLength.
    ''' </summary>
    Friend Sub StandFallCollar()
        Dim BtToBand As Double
        ' The two tests together cover every ordinary width: widths below 0.75 give 0.25 and the
        ' rest give 0.5.
        If udtSetting.ButtonWidth < 0.75 Then
            BtToBand = 0.25
        End If
        If udtSetting.ButtonWidth >= 0.75 Then
            BtToBand = 0.5
        End If

        gActiveCAD.SetLayer(-1, LYATTNLINE)
        gActiveCAD.SetColor(-1, colUCollar)
        ' Closure codes 1, 7 and 8 extend the front by half the button width plus BtToBand. Code 2
        ' also adds DartPtHorz - 1. For example, button width 0.5 with code 1 gives an extension
        ' of 0.5.
        Select Case udtStyle.UClosure
            Case 1, 7, 8
                FExtension = udtSetting.ButtonWidth / 2 + BtToBand
            Case 2  'Button-Loop
                FExtension = udtSetting.DartPtHorz - 1 + (udtSetting.ButtonWidth / 2 + BtToBand)
            Case Else
                FExtension = 0#
        End Select
        Dim dLength As Double
        Select Case udtStyle.FNeckline
            Case 3, 16, 29
                dLength = gdBNeckLength + (gdFNeckLength / 2)
            Case Else
                ' The front extension is only added outside neckline codes 3, 16 and 29.
                dLength = gdBNeckLength + gdFNeckLength + FExtension
        End Select

        StandWidth = udtSetting.CollarWidth

        DrawCollarCB(udtSetting.CollarWidth)
        'DRAW Stand
        dpP0.X = 0.0#
        dpP0.Y = 0.0#
        dpP1.X = dLength - 0.5
        dpP1.Y = 0.0#
        DrawMarkings(dpP0, dpP1)
        dpP0.X = dLength - 0.5
        dpP0.Y = 0.0#
        dpP1.X = dLength + udtSetting.CollarSpread
        dpP1.Y = udtSetting.CollarWidth
        AddLineBP(dpP0, dpP1)
        dpP1.X = dLength + udtSetting.CollarSpread
        dpP1.Y = udtSetting.CollarWidth
        dpP0.X = 0.0#
        dpP0.Y = udtSetting.CollarWidth
        AddLineBP(dpP0, dpP1)
        'Draw stand/Fall
        dpP0.X = 0.0#
        dpP0.Y = -StandWidth
        dpP1.X = dLength
        dpP1.Y = -StandWidth
        AddLineBP(dpP0, dpP1)
        ' The stand front edge leans back 0.5 to meet the fall at the end of the shared base line.
        dpP0.X = dLength
        dpP0.Y = -StandWidth
        dpP1.X = dLength - 0.5
        dpP1.Y = 0.0#
        AddLineBP(dpP0, dpP1)

        ' The diamond marks where the button extension begins on the stand edge, and the square
        ' marks the back neck length.
        dpP0.X = dLength - FExtension
        dpP0.Y = -StandWidth
        DrawDiamondMarking(dpP0)
        dpP0.X = gdBNeckLength
        dpP0.Y = -StandWidth
        FilledRectangleMarking(dpP0)

        'add seams
        If udtSetting.SeamAll > 0.0# Then
            Call AddSeams(LYATTNLINE, colUCollar, True)
        End If

        'DRAW NAME
        dpP0.X = 1.0#
        dpP0.Y = -1.0#
        gsPieceName = udtStyleText.CollarStyle & " Collar"
        If udtStyle.BClosure = 0 Then giBodySideXData = 209 'mirror upward
        DrawText(dpP0, LYATTNLINE)
    End Sub
End Module
