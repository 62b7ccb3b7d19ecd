' Drafts collar pattern pieces as CAD entities: a jabot, a square-neck collar, a sailor collar,
' and a sailor collar drawn together with its lower inset and a tie ring. Each routine selects a
' layer and color on gActiveCAD, builds points in module-level variables (dpP0, dpP1, P0 to P5 and
' the named neck points) and emits geometry through AddLineBP, AddArcBP and the marking helpers.
' These point variables are shared and overwritten step by step, so each call reads values set
' just before it, and reordering steps changes the shape. The three collars other than the jabot
' share one draft: Ff, Depth, Cb, Fb, YOffset, BackNeck and a turning angle dAngle come from the
' body measurements and the front and back neck and shoulder points. Each piece sets gsPieceName
' before DrawText and adds seams only when SeamAll is above zero.
Option Strict Off
Option Explicit On

Partial Module modCollars

    ''' <summary>
    ''' Draws the jabot as two mirrored halves around x = 0 with gdFNeckLength as L. For example,
    ''' with L = 8 and CollarWidth = 3, the left arc runs from (0,-4) to (-4,0). A line then runs
    ''' out to (-7,0), and a diagonal joins (-7,0) to (0,-12). The right half repeats this with X
    ''' negated.
    ''' </summary>
    Friend Sub JabotCollar()

        '------- Upper Collar -------
        gActiveCAD.SetLayer(-1, 116)
        gActiveCAD.SetColor(-1, colUCollar)

        'Jabot
        dpP0.X = 0
        dpP0.Y = -gdFNeckLength / 2
        dpP1.X = -0.25
        dpP1.Y = -gdFNeckLength / 2
        dpP2.X = -gdFNeckLength / 2
        dpP2.Y = 0
        ' The middle arc point sits only 0.25 off centre at the same Y as the start. This keeps
        ' the neck curve flat where it meets the centre front.
        AddArcBP(dpP0, dpP1, dpP2)

        dpP0.X = -gdFNeckLength / 2
        dpP0.Y = 0
        dpP1.X = -(udtSetting.CollarWidth + gdFNeckLength / 2)
        dpP1.Y = 0
        AddLineBP(dpP0, dpP1)

        dpP0.X = 0
        dpP0.Y = -gdFNeckLength / 2
        dpP1.X = 0
        dpP1.Y = -(gdFNeckLength + gdFNeckLength / 2)

        ' The centre-front line runs from the neck curve down to -1.5·L, the same point the outer
        ' diagonals end at.
        DrawCF(dpP0, dpP1)

        dpP0.X = -(udtSetting.CollarWidth + gdFNeckLength / 2)
        dpP0.Y = 0
        dpP1.X = 0
        dpP1.Y = -(gdFNeckLength + gdFNeckLength / 2)
        AddLineBP(dpP0, dpP1)

        dpP0.X = 0
        dpP0.Y = -gdFNeckLength / 2
        dpP1.X = 0.25
        dpP1.Y = -gdFNeckLength / 2
        dpP2.X = gdFNeckLength / 2
        dpP2.Y = 0
        AddArcBP(dpP0, dpP1, dpP2)

        dpP0.X = gdFNeckLength / 2
        dpP0.Y = 0
        dpP1.X = udtSetting.CollarWidth + gdFNeckLength / 2
        dpP1.Y = 0
        AddLineBP(dpP0, dpP1)

        dpP0.X = udtSetting.CollarWidth + gdFNeckLength / 2
        dpP0.Y = 0
        dpP1.X = 0
        dpP1.Y = -(gdFNeckLength + gdFNeckLength / 2)
        AddLineBP(dpP0, dpP1)

        'Add Seams if selected
        If udtSetting.SeamAll > 0 Then
            AddSeams(116, colUCollar, False)
        End If

        'Draw Text
        dpP0.X = 0.5
        ' Places the label just inside the neck curve, one unit below its lowest point.
        dpP0.Y = -(gdFNeckLength / 2) - 1

        gsPieceName = udtStyleText.CollarStyle & " Collar"
        DrawText(dpP0, 116)

    End Sub

    ''' <summary>
    ''' Drafts a square-neck upper collar. The back neck is swung around the shoulder neck point by
    ''' dAngle, so the back edge opens relative to the front. After the outline, it adds a grainline
    ''' between the centre-back neck and style points.
    ''' </summary>
    Friend Sub SquareNeckCollar()

        '------- Upper Collar -------
        gActiveCAD.SetLayer(-1, 116)
        gActiveCAD.SetColor(-1, colUCollar)

        'Get seam extensions if used
        GetExtensions(FExtension, BExtension)

        Ff = udtMeas.Cf + 2.75
        Depth = (udtMeas.Cf / 3) * 2
        ' Cb here is the module variable and is separate from udtMeas.Cb. With Cf = 6, Cb = 4 and
        ' BNeckDepth = 0.5, this gives Depth = 4, Cb = 6.375 and Fb = 7.875.
        Cb = Depth + 1 - (udtMeas.Cb / 2) + udtMeas.Cb - 0.625
        Fb = Cb + 1 + udtSetting.BNeckDepth
        ' Expanding the terms gives YOffset = 1.75 - BNeckDepth, independent of Cf and Cb. With
        ' BNeckDepth = 0.5, YOffset is 1.25.
        YOffset = Ff - udtMeas.Cf - (Fb - Cb)
        ' BackNeck is the horizontal distance used to place the flat (unturned) back points to the
        ' left of the front neck point.
        BackNeck = gdBodyWidth - System.Math.Abs(gdpBNeckPt.X)

        'Shoulder/neckpoint

        'Start with a "draft"
        ShldNeckPt.X = gdpFNeckPt.X
        ' Ff - Cf is always 2.75, so the shoulder neck point sits 2.75 above CollarWidth.
        ShldNeckPt.Y = udtSetting.CollarWidth + (Ff - udtMeas.Cf)

        'Find front neckline point
        dpP0.X = FExtension
        dpP0.Y = udtMeas.Cf - udtSetting.FNeckDepth
        P0.X = 0
        P0.Y = 0
        P1.X = 0
        P1.Y = 1
        ' Intersects the line through dpP0 and gdpFNeckPt with the vertical line x = 0 to get a
        ' first centre-front neck point.
        FindInt(dpP0, gdpFNeckPt, P0, P1, CfNeckPt)
        LegLength = LINELENGTH(CfNeckPt, dpP0)      'get neckline length

        dpP1.X = 0
        dpP1.Y = udtSetting.CollarWidth - udtSetting.FNeckDepth
        Locate(ShldNeckPt, dpP1, gdFNeckLength, CfNeckPt)
        ' Forces the centre-front neck point one unit to the right of the shoulder neck point,
        ' overriding the X from Locate.
        CfNeckPt.X = ShldNeckPt.X + 1

        'Make an extension line beyond neckpoint
        dpP0.X = gdpFNeckPt.X - 2
        dpP0.Y = gdpFNeckPt.Y
        'Find the angle between line NeckPtF-ShldPtF and NeckPtF-Xpt
        FAngle = CalcAngle(gdpFNeckPt, dpP0, gdpFShldPt)
        Dim Overlap As Double
        Overlap = INCHtoRAD(gdpFNeckPt, dpP0, 0.25)

        dpP0.X = gdpBNeckPt.X + 2
        dpP0.Y = gdpBNeckPt.Y
        dpP1.X = gdpBNeckPt.X
        dpP1.Y = gdpBNeckPt.Y
        BAngle = CalcAngle(dpP1, gdpBShldPt, dpP0)

        ' The total turn is 180 degrees plus the magnitudes of the front and back shoulder slopes
        ' plus the angle for a 0.25 overlap. Abs is applied because CalcAngle's sign depends on
        ' the point order, and the two slopes must add to the turn, not cancel.
        dAngle = DEG2RAD(180) + System.Math.Abs(FAngle) + System.Math.Abs(BAngle) + Overlap

        dpP0.X = gdpFNeckPt.X
        dpP0.Y = udtSetting.CollarWidth + (Ff - udtMeas.Cf)
        AddLineBP(dpP0, CfNeckPt)
        bReturnVal = gActiveCAD.Last(glEHandle0)
        ' Copy-count XData is attached only when Last reports the entity just added. A failed
        ' lookup leaves the line untagged.
        If bReturnVal Then SetNumCopiesXData(glEHandle0, 3)

        LocatePtArc(dpP0, dpP1, dpP2, 0.25, P0) 'P0 = midpoint on arc
        LinePt(P0, dpP0, 0.25, -gdRAngle, P3)
        Locate(P0, P3, udtSetting.CollarWidth, P3)

        dpP0.X = gdpFNeckPt.X
        dpP0.Y = udtSetting.CollarWidth + (Ff - udtMeas.Cf)
        ' Marks the shoulder neck point as the match point with the bodice.
        FilledRectangleMarking(dpP0)

        'Draw the line down from NeckI
        dpP0.X = gdpFNeckPt.X
        dpP0.Y = udtSetting.CollarWidth + (Ff - udtMeas.Cf)
        Locate(CfNeckPt, dpP0, udtSetting.CollarWidth, P0)
        LinePt(CfNeckPt, P0, udtSetting.CollarWidth, gdRAngle, CfStylePt)
        AddLineBP(CfNeckPt, CfStylePt)

        'SHOULDER/CB EDGE
        dpP0.X = gdpFNeckPt.X - BackNeck
        dpP0.Y = udtSetting.CollarWidth + YOffset
        LegLength = LINELENGTH(ShldNeckPt, dpP0)        'get neckline length
        ' Each back point is first placed flat at its own distance from ShldNeckPt, then moved by
        ' LinePt with dAngle. The neck, midpoint and style points therefore all turn by the same
        ' angle.
        LinePt(ShldNeckPt, dpP0, LegLength, dAngle, CbNeckPt)

        'Mark midpoint
        dpP1.X = gdpFNeckPt.X - BackNeck + 0.5
        ' The midpoint is 0.5 in from the back neck end. It supplies the middle point for the back
        ' neck arc.
        dpP1.Y = udtSetting.CollarWidth + YOffset
        LegLength = LINELENGTH(ShldNeckPt, dpP1)        'get neckline length
        LinePt(ShldNeckPt, dpP1, LegLength, dAngle, dpP1)
        AddArcBP(CbNeckPt, dpP1, ShldNeckPt)

        'Draw Front Style Line
        LocatePtArc(CbNeckPt, dpP1, ShldNeckPt, 0.25, P0)
        LocatePtArc(ShldNeckPt, dpP1, CbNeckPt, 0.25, P0)
        LinePt(ShldNeckPt, P0, 0.25, gdRAngle, P0)
        Locate(ShldNeckPt, P0, udtSetting.CollarWidth, P0)
        P2.X = P0.X
        ' P2 lies 0.25 above P0 and serves as the middle point of the curved corner into the
        ' centre-back style point.
        P2.Y = P0.Y + 0.25

        dpP1.X = gdpFNeckPt.X - BackNeck
        dpP1.Y = 0 + YOffset
        LegLength = LINELENGTH(ShldNeckPt, dpP1)        'get neckline length
        LinePt(ShldNeckPt, dpP1, LegLength, dAngle, CbStylePt)

        AddLineBP(CbNeckPt, CbStylePt)
        AddArcBP(P0, P2, CbStylePt)
        AddLineBP(P0, CfStylePt)

        'Add Grainline
        Locate(CbNeckPt, CbStylePt, 0.5, P4)        'Construction line
        Locate(CbStylePt, CbNeckPt, 0.5, P5)
        LinePt(CbNeckPt, P4, 0.5, gdRAngle, P4)
        LinePt(CbStylePt, P5, 0.5, -gdRAngle, P5)
        Locate(P4, P5, 0.25, P4)
        Locate(P5, P4, 0.25, P5)
        DrawGrainline(P4, P5)

        'Draw Text
        dpP0.X = P0.X + 1.5
        dpP0.Y = udtSetting.CollarWidth

        gsPieceName = udtStyleText.CollarStyle & " Collar"
        DrawText(dpP0, 116)

        ' Seams are added after the text here, whereas the other collars add them before
        ' labelling.
        If udtSetting.SeamAll > 0 Then
            AddSeams(116, colUCollar, True)
        End If

    End Sub

    ''' <summary>
    ''' Drafts the sailor upper collar. It uses the same shoulder neck point and dAngle turn as the
    ''' square-neck collar, but with a centre-back fold line and a straight bottom edge. The piece
    ''' is then aligned so that bottom edge lies horizontal.
    ''' </summary>
    Friend Sub SailorCollar()

        '------- SAILOR Upper Collar -------
        gActiveCAD.SetLayer(-1, 116)
        gActiveCAD.SetColor(-1, colUCollar)

        'Get seam extensions if used
        GetExtensions(FExtension, BExtension)

        Ff = udtMeas.Cf + 2.75
        Depth = (udtMeas.Cf / 3) * 2
        Cb = Depth + 1 - (udtMeas.Cb / 2) + udtMeas.Cb - 0.625
        Fb = Cb + 1 + udtSetting.BNeckDepth
        YOffset = Ff - udtMeas.Cf - (Fb - Cb)
        BackNeck = gdBodyWidth - System.Math.Abs(gdpBNeckPt.X)

        'SHOULDER/NECK
        ShldNeckPt.X = gdpFNeckPt.X
        ShldNeckPt.Y = udtSetting.CollarWidth + (Ff - udtMeas.Cf)

        dpP1.X = 0
        dpP1.Y = udtSetting.CollarWidth - udtSetting.FNeckDepth
        ' The centre-front neck point is placed gdFNeckLength from the shoulder neck point toward
        ' dpP1. Unlike the square-neck collar, its X is kept as computed.
        Locate(ShldNeckPt, dpP1, gdFNeckLength, CfNeckPt)

        'Make an extension line beyond neckpoint
        dpP0.X = gdpFNeckPt.X - 2
        dpP0.Y = gdpFNeckPt.Y
        'Find the angle between line NeckPtF-ShldPtF and NeckPtF-Xpt
        FAngle = CalcAngle(gdpFNeckPt, dpP0, gdpFShldPt)
        Dim Overlap As Double
        Overlap = INCHtoRAD(gdpFNeckPt, dpP0, 0.25)

        dpP0.X = gdpBNeckPt.X + 2
        dpP0.Y = gdpBNeckPt.Y
        dpP1.X = gdpBNeckPt.X
        dpP1.Y = gdpBNeckPt.Y
        BAngle = CalcAngle(dpP1, gdpBShldPt, dpP0)

        dAngle = DEG2RAD(180) + System.Math.Abs(FAngle) + System.Math.Abs(BAngle) + Overlap

        AddLineBP(ShldNeckPt, CfNeckPt)
        FilledRectangleMarking(ShldNeckPt)

        'SHOULDER/CB EDGE
        dpP0.X = gdpFNeckPt.X - BackNeck
        dpP0.Y = udtSetting.CollarWidth + YOffset
        LegLength = LINELENGTH(ShldNeckPt, dpP0)        'get neckline length
        LinePt(ShldNeckPt, dpP0, LegLength, dAngle, CbNeckPt)

        'Mark midpoint as halfNECK
        dpP1.X = gdpFNeckPt.X - BackNeck + 0.5
        dpP1.Y = udtSetting.CollarWidth + YOffset
        LegLength = LINELENGTH(ShldNeckPt, dpP1)        'get neckline length
        LinePt(ShldNeckPt, dpP1, LegLength, dAngle, dpP1)
        AddArcBP(CbNeckPt, dpP1, ShldNeckPt)

        'Find CB Edge 
        dpP1.X = gdpFNeckPt.X - BackNeck
        dpP1.Y = 0 + YOffset
        LegLength = LINELENGTH(ShldNeckPt, dpP1)        'get neckline length
        LinePt(ShldNeckPt, dpP1, LegLength, dAngle, CbStylePt)
        ' The style point is moved so the centre-back edge is exactly CollarWidth long, measured
        ' from the turned neck point.
        Locate(CbNeckPt, CbStylePt, udtSetting.CollarWidth, CbStylePt)

        DrawCB(CbNeckPt, CbStylePt)
        bReturnVal = gActiveCAD.Last(glEHandle0)
        ' The centre-back line is tagged as a mirror line, so the piece is treated as cut on the
        ' fold.
        If bReturnVal Then SetMirrorLineXData(glEHandle0)

        ' The bottom edge runs BWidth/2 - 1 at a right angle off the centre back. For example,
        ' BWidth = 14 gives a bottom edge of 6.
        Locate(CbStylePt, CbNeckPt, (udtMeas.BWidth / 2) - 1, P0)
        LinePt(CbStylePt, P0, (udtMeas.BWidth / 2) - 1, -gdRAngle, P0)
        AddLineBP(CbStylePt, P0)
        bReturnVal = gActiveCAD.Last(glEHandle0)
        If bReturnVal Then SetNumCopiesXData(glEHandle0, 1)

        'CURVE BETWEEN BACK NECK AND CENTER BACK
        'Mark midpoint of back Neck to Style Line
        Locate(P0, CbStylePt, 0.25, P1)         'midpoint
        LinePt(P0, P1, 0.25, -gdRAngle, P1)
        ' An arc from the bottom corner to the centre-front neck point closes the outline. Its
        ' middle point is offset 0.25 from the bottom edge.
        AddArcBP(P0, P1, CfNeckPt)

        'Add Overlap if selected
        If udtSetting.SeamAll > 0 Then
            ' For the listed upper-closure codes, markings extend SeamAll beyond both ends of the
            ' centre back. Any other code gets seams but no markings.
            Select Case udtStyle.UClosure
                Case 0, 1, 2, 3, 5, 7, 8
                    Locate(CbNeckPt, CbStylePt, -udtSetting.SeamAll, P4)
                    Locate(CbStylePt, CbNeckPt, -udtSetting.SeamAll, P5)
                    DrawMarkings(CbNeckPt, P4)
                    DrawMarkings(CbStylePt, P5)
            End Select
            AddSeams(116, colUCollar, True)
        End If

        'Align to CB
        dpP0.X = CbStylePt.X + 10
        dpP0.Y = CbStylePt.Y
        AlignPieces(116, CbStylePt, P0, CbStylePt, dpP0)

        'Draw Text
        dpP0.X = CbStylePt.X + 3
        dpP0.Y = CbStylePt.Y + 3

        gsPieceName = udtStyleText.CollarStyle & " Collar"

        ' giBodySideXData is set to 209 before DrawText only for back closure 0. It is not reset
        ' here, so any other value stays as previously set.
        If udtStyle.BClosure = 0 Then giBodySideXData = 209
        DrawText(dpP0, 116)

        'Label Place on Fold
        dpP0.X = CbStylePt.X + 0.125
        dpP0.Y = CbStylePt.Y + 2
        DrawPlaceOnFoldText(dpP0, gdRAngle)

    End Sub

    ''' <summary>
    ''' Drafts a sailor collar and two extra pieces. The collar is drawn on layer 116 with a collar
    ''' band and a 12-unit centre back, the inset on layer 117, and a 4.5-unit square tie ring on
    ''' layer 118. SeparatePieces moves the inset and the tie ring to their own positions.
    ''' </summary>
    Friend Sub SailorInsetCollar()

        '------- SAILOR Upper Collar -------

        Dim P6 As Point2d

        'Get seam extensions if used
        GetExtensions(FExtension, BExtension)
        Ff = udtMeas.Cf + 2.75
        Depth = (udtMeas.Cf / 3) * 2
        Cb = Depth + 1 - (udtMeas.Cb / 2) + udtMeas.Cb - 0.625
        Fb = Cb + 1 + udtSetting.BNeckDepth

        'SHOULDER/NECK
        ShldNeckPt.X = gdpFNeckPt.X
        ShldNeckPt.Y = udtSetting.CollarWidth + (Ff - udtMeas.Cf)

        dpP1.X = 0
        dpP1.Y = udtSetting.CollarWidth - udtSetting.FNeckDepth
        Locate(ShldNeckPt, dpP1, udtMeas.Cf, CfNeckPt)
        ' Pins the centre-front neck point onto the centre line x = 0.
        CfNeckPt.X = 0

        'Make an extension line beyond neckpoint
        dpP0.X = gdpFNeckPt.X - 2
        dpP0.Y = gdpFNeckPt.Y
        'Find the angle between line NeckPtF-ShldPtF and NeckPtF-Xpt
        FAngle = CalcAngle(gdpFNeckPt, dpP0, gdpFShldPt)
        OverlapAngle = INCHtoRAD(gdpFNeckPt, dpP0, 0.25)
        dpP0.X = gdpBNeckPt.X + 2
        dpP0.Y = gdpBNeckPt.Y
        dpP1.X = gdpBNeckPt.X
        dpP1.Y = gdpBNeckPt.Y
        BAngle = CalcAngle(dpP1, gdpBShldPt, dpP0)
        dAngle = DEG2RAD(180) + System.Math.Abs(FAngle) + System.Math.Abs(BAngle) + OverlapAngle
        YOffset = Ff - udtMeas.Cf - (Fb - Cb)
        BackNeck = gdBodyWidth - System.Math.Abs(gdpBNeckPt.X)

        ' The layer and color are set only now because the steps above compute geometry without
        ' drawing.
        gActiveCAD.SetLayer(-1, 116)
        gActiveCAD.SetColor(-1, colUCollar)

        'Draw Neckline
        AddLineBP(ShldNeckPt, CfNeckPt)

        Locate(ShldNeckPt, CfNeckPt, gdFNeckLength, dpP0)
        ' A circle marking is placed gdFNeckLength along the neckline from the shoulder neck
        ' point.
        FilledCircleMarking(dpP0)

        'SHOULDER/CB EDGE
        dpP0.X = gdpFNeckPt.X - BackNeck
        dpP0.Y = udtSetting.CollarWidth + YOffset
        LegLength = LINELENGTH(ShldNeckPt, dpP0)        'get neckline length
        LinePt(ShldNeckPt, dpP0, LegLength, dAngle, CbNeckPt)

        'Mark midpoint as halfNECK
        dpP1.X = gdpFNeckPt.X - BackNeck + 0.5
        dpP1.Y = udtSetting.CollarWidth + YOffset
        LegLength = LINELENGTH(ShldNeckPt, dpP1)        'get neckline length
        LinePt(ShldNeckPt, dpP1, LegLength, dAngle, dpP1)
        AddArcBP(CbNeckPt, dpP1, ShldNeckPt)

        'CB Edge 
        FilledRectangleMarking(ShldNeckPt)

        dpP1.X = gdpFNeckPt.X - BackNeck
        dpP1.Y = 0 + YOffset
        LegLength = LINELENGTH(ShldNeckPt, dpP1)        'get neckline length
        LinePt(ShldNeckPt, dpP1, LegLength, dAngle, CbStylePt)
        Locate(CbNeckPt, CbStylePt, 12, CbStylePt)

        ' Back closure 0 makes the centre back a fold with mirror XData. Codes 1 to 3 draw a plain
        ' edge tagged for three copies. Any other code draws no centre-back edge.
        Select Case udtStyle.BClosure
            Case 0
                DrawCB(CbNeckPt, CbStylePt)
                bReturnVal = gActiveCAD.Last(glEHandle0)
                If bReturnVal Then SetMirrorLineXData(glEHandle0)
            Case 1, 2, 3
                AddLineBP(CbNeckPt, CbStylePt)
                bReturnVal = gActiveCAD.Last(glEHandle0)
                If bReturnVal Then SetNumCopiesXData(glEHandle0, 3)
        End Select

        'Bottom Edge  Point P0)
        Locate(CbStylePt, CbNeckPt, (udtMeas.BWidth / 2) + 0, P0)
        ' P6 is the far corner of the bottom edge, BWidth/2 from the style point. It is kept in P6
        ' because P0 is reused below.
        LinePt(CbStylePt, P0, (udtMeas.BWidth / 2) + 0, -gdRAngle, P6)
        AddLineBP(CbStylePt, P6)

        'Draw Collar Band
        Locate(P6, CbStylePt, 8, P1)         'midpoint
        LinePt(P6, P1, 8, -gdRAngle, P1)
        'Draw vertical
        Locate(P1, P6, 3, P4)         'midpoint
        AddLineBP(P6, P4)

        'Center Front
        Locate(CfNeckPt, ShldNeckPt, -1, P3)
        AddLineBP(CfNeckPt, P3)
        'Middle
        Locate(P3, CfNeckPt, 2, P2)
        LinePt(P3, P2, 2, gdRAngle, P2)
        ' P5 is set five units from the midpoint of P3 and P2, in the direction of a perpendicular
        ' off that span. It is the shared end of both front arcs.
        P0 = LocateMid1(P3, P2)
        LinePt(P0, P3, 1, -gdRAngle, P5)
        Locate(P0, P5, 5, P5)

        'Neck Line
        Locate(P3, CfNeckPt, -0.25, P0)
        AddArcBP(P3, P0, P5)

        'Place on Fold   Point P3)
        Locate(P1, P2, 3, P3)         'midpoint
        P2.X = P2.X - 0.5
        AddLineBP(P3, P2)
        Locate(P2, P3, -0.25, P0)
        AddArcBP(P2, P0, P5)

        'right point  P1 from point P1)
        P1.X = P1.X + 0.25
        AddLineBP(P4, P3)

        'Add Overlap if selected
        If udtSetting.SeamAll > 0 Then
            Select Case udtStyle.UClosure
                ' Overlap markings are drawn only for upper-closure codes 0 and 5.
                Case 0, 5
                    Locate(CbNeckPt, CbStylePt, -udtSetting.SeamAll, P4)
                    Locate(CbStylePt, CbNeckPt, -udtSetting.SeamAll, P5)
                    DrawMarkings(CbNeckPt, P4)
                    DrawMarkings(CbStylePt, P5)
            End Select
            AddSeams(116, colUCollar, True)
        End If

        'Align pieces
        dpP0.X = CbStylePt.X + 10
        dpP0.Y = CbStylePt.Y
        ' Aligns the bottom edge from CbStylePt to P6 horizontally, as in SailorCollar.
        AlignPieces(116, CbStylePt, P6, CbStylePt, dpP0)

        'Draw Text
        dpP0.X = CbStylePt.X + 3
        dpP0.Y = CbStylePt.Y + 3

        gsPieceName = udtStyleText.CollarStyle & " Collar"

        If udtStyle.BClosure = 0 Then giBodySideXData = 209
        DrawText(dpP0, 116)

        'Label Place on Fold
        dpP0.X = CbStylePt.X + 0.125
        dpP0.Y = CbStylePt.Y + 2
        DrawPlaceOnFoldText(dpP0, gdRAngle)

        '------- LOWER COLLAR INSET -------
        gActiveCAD.SetLayer(-1, 117)
        gActiveCAD.SetColor(-1, colLCollar)

        'Draw Centerline
        Locate(ShldNeckPt, CfNeckPt, udtSetting.FNeckDepth, P0)
        dpP0.X = P0.X - udtSetting.SeamAll
        dpP0.Y = P0.Y
        ' Adding |2·X| to X mirrors a negative X across x = 0. With P0.X = -3 and SeamAll = 0.5,
        ' the fold line runs from -3.5 to 3.5.
        dpP1.X = P0.X + System.Math.Abs(P0.X * 2) + udtSetting.SeamAll
        dpP1.Y = P0.Y
        DrawCB(dpP0, dpP1)
        bReturnVal = gActiveCAD.Last(glEHandle0)
        ' The inset's top line is also a mirror line, so the inset is cut on the fold.
        If bReturnVal Then SetMirrorLineXData(glEHandle0)

        'Draw vertical lines
        dpP1.X = dpP0.X
        dpP1.Y = CfNeckPt.Y
        AddLineBP(dpP0, dpP1)

        dpP0.X = P0.X + System.Math.Abs(P0.X * 2) + udtSetting.SeamAll
        dpP0.Y = P0.Y
        dpP1.X = P0.X + System.Math.Abs(P0.X * 2)
        dpP1.Y = CfNeckPt.Y
        AddLineBP(dpP0, dpP1)

        'Draw HorizontaL line
        dpP0.X = P0.X - udtSetting.SeamAll
        dpP0.Y = CfNeckPt.Y
        dpP1.X = P0.X + System.Math.Abs(P0.X * 2)
        dpP1.Y = CfNeckPt.Y
        AddLineBP(dpP0, dpP1)

        'Add Overlap if selected
        If udtSetting.SeamAll > 0 Then
            AddSeams(117, colLCollar, False)
        End If

        'Add TEXT
        dpP0.X = P0.X + 0.5
        dpP0.Y = P0.Y - 0.5

        gsPieceName = "Sailor Collar Inset"
        DrawText(dpP0, 117)

        dpP0.X = 8
        dpP0.Y = 30
        ' Moves every entity on layer 117 to (8, 30) so the inset is not drawn on top of the
        ' collar.
        SeparatePieces(117, dpP0)

        '------- SAILOR TIE RING -------

        gActiveCAD.SetLayer(-1, 118)
        gActiveCAD.SetColor(-1, colCollarPlacket)

        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = 0
        dpP1.Y = 4.5
        AddLineBP(dpP0, dpP1)
        bReturnVal = gActiveCAD.Last(glEHandle0)
        ' Only the ring's first side is marked not to be copied. The other three sides carry no
        ' XData.
        If bReturnVal Then SetDoNotCopyXData(glEHandle0)

        dpP0.X = 0
        dpP0.Y = 4.5
        dpP1.X = 4.5
        dpP1.Y = 4.5
        AddLineBP(dpP0, dpP1)

        dpP0.X = 4.5
        dpP0.Y = 4.5
        dpP1.X = 4.5
        dpP1.Y = 0
        AddLineBP(dpP0, dpP1)

        dpP0.X = 4.5
        dpP0.Y = 0
        dpP1.X = 0
        dpP1.Y = 0
        AddLineBP(dpP0, dpP1)

        'Draw Text
        dpP0.X = 1
        dpP0.Y = 2

        gsPieceName = "Sailor Tie Ring"
        DrawText(dpP0, 118)

        'Add Overlap if selected
        If udtSetting.SeamAll > 0 Then
            AddSeams(118, colCollarPlacket, True)
        End If

        dpP0.X = 14
        dpP0.Y = 30
        ' Moves the tie ring to (14, 30), next to the inset.
        SeparatePieces(118, dpP0)

    End Sub

End Module
