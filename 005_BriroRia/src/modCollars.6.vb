' Draws each collar style as a flat pattern piece on CAD layer 116 in the collar colour, built
' from the neck lengths, neck points and measurements already held in shared module state. Each
' routine works out the collar length, lays out edges with AddLineBP/AddArcBP, then adds notches,
' grainlines and the piece name, and adds seams only when SeamAll is above zero. The point
' variables dpP0, dpP1 and P0–P5 are shared and reused, so each value must be read before the next
' step overwrites it. gsPieceName, and sometimes giBodySideXData, are set just before DrawText,
' and gActiveCAD.Last must follow the shape that should receive extra data.
Imports System.Math
Imports CADEngineCameo.NET
Partial Module modCollars
    Friend Sub PeterPanCollar()
        'Last Update:  10/8/2014
        '*************************************************************************
        '*                         PETER PAN STYLE COLLAR                        *
        '*************************************************************************
        gActiveCAD.SetLayer(-1, 116) : gActiveCAD.SetColor(-1, colUCollar)
        Ff = udtMeas.Cf + 2.75
        Depth = udtMeas.Cf / 3 * 2
        ' Simplifies to Depth + udtMeas.Cb/2 + 0.375, e.g. Cf=12 and Cb=16 give Depth=8 and a
        ' local Cb of 16.375; this local Cb is not udtMeas.Cb.
        Cb = Depth + 1 - udtMeas.Cb / 2 + udtMeas.Cb - 0.625
        Fb = Cb + 1 + udtSetting.BNeckDepth
        ' Works out to 1.75 - BNeckDepth whatever the measurements, since Ff - Cf is 2.75 and Fb -
        ' Cb is 1 + BNeckDepth.
        YOffset = Ff - udtMeas.Cf - (Fb - Cb)
        BackNeck = gdBodyWidth - Math.Abs(gdpBNeckPt.X)
        ' Ff - udtMeas.Cf is always 2.75, so the shoulder-neck anchor sits 2.75 above CollarWidth,
        ' directly over the front neck point.
        ShldNeckPt.X = gdpFNeckPt.X : ShldNeckPt.Y = udtSetting.CollarWidth + (Ff - udtMeas.Cf)
        dpP0.X = gdpFNeckPt.X - 2 : dpP0.Y = gdpFNeckPt.Y
        FAngle = CalcAngle(gdpFNeckPt, dpP0, gdpFShldPt)
        dpP0.X = gdpBNeckPt.X + 2 : dpP0.Y = gdpBNeckPt.Y
        dpP1.X = gdpBNeckPt.X : dpP1.Y = gdpBNeckPt.Y
        BAngle = CalcAngle(dpP1, gdpBShldPt, dpP0)
        ' The back and front shoulder slopes are added to a half turn plus OverlapAngle, giving
        ' the swing that turns the straight back-neck layout around the shoulder-neck anchor.
        dAngle = DEG2RAD(180) + Math.Abs(FAngle) + Math.Abs(BAngle) + OverlapAngle
        Dim P As Point2d
        P.X = 0 : P.Y = udtSetting.CollarWidth - udtSetting.FNeckDepth

        dpP0.X = gdpFNeckPt.X - BackNeck : dpP0.Y = udtSetting.CollarWidth + YOffset
        LegLength = LINELENGTH(ShldNeckPt, dpP0)
        ' LegLength keeps dpP0's distance from ShldNeckPt, so LinePt swings that point around the
        ' anchor by dAngle to give the centre-back neck point.
        LinePt(ShldNeckPt, dpP0, LegLength, dAngle, CbNeckPt)
        ' Sets P so that the arc through CbNeckPt and ShldNeckPt matches the combined front and
        ' back neck lengths.
        LocatePtArc(CbNeckPt, ShldNeckPt, P, gdFNeckLength + gdBNeckLength, P)
        AddArcBP(CbNeckPt, ShldNeckPt, P)
        ' Last must come right after the neck arc is added so that the copy-count data lands on
        ' that arc; it is skipped if no handle comes back.
        bReturnVal = gActiveCAD.Last(glEHandle0)
        If bReturnVal Then SetNumCopiesXData(glEHandle0, 3)
        DrawDiamondMarking(P)
        dpP0.X = gdpFNeckPt.X + 0.6875 : dpP0.Y = udtSetting.CollarWidth + 0.8125 - udtSetting.FNeckDepth
        dpP1.X = gdpFNeckPt.X + 0.25 - 0.1 : dpP1.Y = udtSetting.CollarWidth + 1.75 - udtSetting.FNeckDepth

        ' Builds P3, a point a quarter unit along the arc near the front, then turned square off
        ' it and pushed out to CollarWidth, which gives a point on the outer edge.
        LocatePtArc(dpP0, dpP1, ShldNeckPt, 0.25, P0) : LinePt(P0, dpP0, 0.25, -gdRAngle, P3) : Locate(P0, P3, udtSetting.CollarWidth, P3)
        FilledRectangleMarking(ShldNeckPt)
        dpP1.X = gdpFNeckPt.X - BackNeck + 0.5 : dpP1.Y = udtSetting.CollarWidth + YOffset
        LegLength = LINELENGTH(ShldNeckPt, dpP1)
        LinePt(ShldNeckPt, dpP1, LegLength, dAngle, dpP1)
        LocatePtArc(CbNeckPt, dpP1, ShldNeckPt, 0.25, P0) : LinePt(P0, CbNeckPt, 0.25, gdRAngle, P2) : Locate(P0, P2, udtSetting.CollarWidth, P2)
        LocatePtArc(ShldNeckPt, dpP1, CbNeckPt, 0.25, P0) : LinePt(ShldNeckPt, P0, 0.25, gdRAngle, P0) : Locate(ShldNeckPt, P0, udtSetting.CollarWidth, P0)
        ' No CollarWidth is added here, so after the swing this point lies CollarWidth below the
        ' centre-back neck point and marks the outer corner at centre back.
        dpP1.X = gdpFNeckPt.X - BackNeck : dpP1.Y = YOffset
        LegLength = LINELENGTH(ShldNeckPt, dpP1)
        LinePt(ShldNeckPt, dpP1, LegLength, dAngle, CbStylePt)

        AddLineBP(CbNeckPt, CbStylePt)
        AddArcBP(CbStylePt, P0, P3)
        ' The negative 0.25 places P2 on the other side of the P3–P0 arc so the curve rounds back
        ' to the front neck end P.
        LocatePtArc(P3, P0, CbStylePt, -0.25, P2)
        AddArcBP(P3, P2, P)

        Locate(CbNeckPt, CbStylePt, 0.5, P4) : Locate(CbStylePt, CbNeckPt, 0.5, P5)
        LinePt(CbNeckPt, P4, 0.5, gdRAngle, P4) : LinePt(CbStylePt, P5, 0.5, -gdRAngle, P5)
        Locate(P4, P5, 0.25, P4) : Locate(P5, P4, 0.25, P5)
        DrawGrainline(P4, P5)
        '
        'Piece Name
        dpP0.X = P0.X + 1.5 : dpP0.Y = udtSetting.CollarWidth
        gsPieceName = udtStyleText.CollarStyle + " Collar"
        DrawText(dpP0, 116)
        '
        'Seems
        If udtSetting.SeamAll > 0 Then AddSeams(116, colUCollar, True)
    End Sub
    Friend Sub DartedCollar()
        'Last Update:  3/20/2018  2:24PM
        '*************************************************************************
        '*                         DARTED STYLE COLLAR                           *
        '*************************************************************************
        Dim dColLength As Double
        gActiveCAD.SetLayer(-1, 116) : gActiveCAD.SetColor(-1, colUCollar)
        ' Necklines 3, 16 and 29 take only half the front neck, e.g. back 3 and front 4 give
        ' 3+2+2=7 against 9; the extra 2 is length beyond the neck seam.
        Select Case udtStyle.FNeckline
            Case 3, 16, 29
                dColLength = gdBNeckLength + (gdFNeckLength / 2) + 2
            Case Else
                dColLength = gdBNeckLength + gdFNeckLength + 2
        End Select
        '
        'Draw Collar
        DrawCollarCB(udtSetting.CollarWidth)
        '
        'Draw Collar Spread
        dpP0.X = 0 : dpP0.Y = 0
        ' The neck edge runs along y=0 from centre back. The end edge slants out by CollarSpread
        ' to the top edge at CollarWidth, so the outer edge is longer than the neck edge.
        dpP1.X = dColLength : dpP1.Y = 0
        AddLineBP(dpP0, dpP1)
        dpP0.X = dColLength : dpP0.Y = 0
        dpP1.X = dColLength + udtSetting.CollarSpread : dpP1.Y = udtSetting.CollarWidth
        AddLineBP(dpP0, dpP1)
        ' dpP0 still holds the front end of the neck edge here, so the diamond marks that corner.
        DrawDiamondMarking(dpP0)
        dpP1.X = dColLength + udtSetting.CollarSpread : dpP1.Y = udtSetting.CollarWidth
        dpP0.X = 0 : dpP0.Y = udtSetting.CollarWidth
        AddLineBP(dpP0, dpP1)
        '
        '
        '#1
        dpP0.X = 0 : dpP0.Y = 0
        dpP1.X = dColLength : dpP1.Y = 0
        ' Places the first dart 20% along the neck edge; darts 2–4 repeat this at 40%, 60% and
        ' 80%.
        Locate(dpP0, dpP1, dColLength * 0.2, P0)
        Dim dpEnd As Point2d
        ' Each dart is 0.5 wide at the neck edge, and both legs meet at an apex 0.5 below the
        ' outer edge, e.g. length 10 gives legs at 1.75 and 2.25 meeting over x=2.
        dpEnd.X = P0.X : dpEnd.Y = udtSetting.CollarWidth - 0.5
        dpP0.X = P0.X - 0.25 : dpP0.Y = P0.Y
        dpP1.X = P0.X + 0.25 : dpP1.Y = P0.Y
        DrawDartLeg(dpP0, dpEnd)
        DrawDartLeg(dpP1, dpEnd)
        '
        '#2
        dpP0.X = 0 : dpP0.Y = 0
        dpP1.X = dColLength : dpP1.Y = 0
        Locate(dpP0, dpP1, dColLength * 0.4, P0)
        dpEnd.X = P0.X : dpEnd.Y = udtSetting.CollarWidth - 0.5
        dpP0.X = P0.X - 0.25 : dpP0.Y = P0.Y
        dpP1.X = P0.X + 0.25 : dpP1.Y = P0.Y
        DrawDartLeg(dpP0, dpEnd)
        DrawDartLeg(dpP1, dpEnd)
        '
        '#3
        dpP0.X = 0 : dpP0.Y = 0
        dpP1.X = dColLength : dpP1.Y = 0
        Locate(dpP0, dpP1, dColLength * 0.6, P0)
        dpEnd.X = P0.X : dpEnd.Y = udtSetting.CollarWidth - 0.5
        dpP0.X = P0.X - 0.25 : dpP0.Y = P0.Y
        dpP1.X = P0.X + 0.25 : dpP1.Y = P0.Y
        DrawDartLeg(dpP0, dpEnd)
        DrawDartLeg(dpP1, dpEnd)
        '
        '#4
        dpP0.X = 0 : dpP0.Y = 0
        dpP1.X = dColLength : dpP1.Y = 0
        Locate(dpP0, dpP1, dColLength * 0.8, P0)
        dpEnd.X = P0.X : dpEnd.Y = udtSetting.CollarWidth - 0.5
        dpP0.X = P0.X - 0.25 : dpP0.Y = P0.Y
        dpP1.X = P0.X + 0.25 : dpP1.Y = P0.Y
        DrawDartLeg(dpP0, dpEnd)
        DrawDartLeg(dpP1, dpEnd)
        '
        'Draw Notches
        dpP0.X = gdBNeckLength + 0.5
        dpP0.Y = 0
        FilledRectangleMarking(dpP0)
        dpP0.X = 2 : dpP0.Y = udtSetting.CollarWidth / 2
        gsPieceName = udtStyleText.CollarStyle + " Collar"
        ' Set before DrawText; when BClosure is not 0 this routine leaves the existing value
        ' unchanged.
        If udtStyle.BClosure = 0 Then giBodySideXData = 209
        DrawText(dpP0, 116)
        '
        'Seems
        If udtSetting.SeamAll > 0 Then AddSeams(116, colUCollar, True)
    End Sub
    Friend Sub PleatedCollar()
        'Last Update:  1/31/2018  12:37PM
        '*************************************************************************
        '*                         PLEATED STYLE COLLAR                          *
        '*************************************************************************
        Dim dColLength As Double
        gActiveCAD.SetLayer(-1, 116) : gActiveCAD.SetColor(-1, colUCollar)
        ' Same length rule as the darted collar, including the extra 2.
        Select Case udtStyle.FNeckline
            Case 3, 16, 29
                dColLength = gdBNeckLength + (gdFNeckLength / 2) + 2
            Case Else
                dColLength = gdBNeckLength + gdFNeckLength + 2
        End Select
        '
        'Draw Collar
        DrawCollarCB(udtSetting.CollarWidth)
        '
        'Draw Collar Spread
        dpP0.X = 0 : dpP0.Y = 0
        dpP1.X = dColLength : dpP1.Y = 0
        AddLineBP(dpP0, dpP1)
        dpP0.X = dColLength : dpP0.Y = 0
        dpP1.X = dColLength + udtSetting.CollarSpread : dpP1.Y = udtSetting.CollarWidth
        AddLineBP(dpP0, dpP1)
        DrawDiamondMarking(dpP0)
        dpP1.X = dColLength + udtSetting.CollarSpread : dpP1.Y = udtSetting.CollarWidth
        dpP0.X = 0 : dpP0.Y = udtSetting.CollarWidth
        AddLineBP(dpP0, dpP1)
        '
        'Draw Pleats
        '
        '
        '#1
        dpP0.X = 0 : dpP0.Y = 0
        dpP1.X = dColLength : dpP1.Y = 0
        Locate(dpP0, dpP1, dColLength * 0.2, P0)
        Dim dpEnd As Point2d
        ' Unlike darts, each pleat is two parallel legs 0.5 apart. They run from the neck edge to
        ' half the collar width and do not meet, e.g. length 10 puts pleat 1 at x=1.75 and 2.25.
        dpEnd.X = P0.X - 0.25 : dpEnd.Y = udtSetting.CollarWidth / 2
        dpP0.X = P0.X - 0.25 : dpP0.Y = P0.Y
        DrawDartLeg(dpP0, dpEnd)
        dpEnd.X = P0.X + 0.25 : dpEnd.Y = udtSetting.CollarWidth / 2
        dpP1.X = P0.X + 0.25 : dpP1.Y = P0.Y
        DrawDartLeg(dpP1, dpEnd)
        '
        '#2
        dpP0.X = 0 : dpP0.Y = 0
        dpP1.X = dColLength : dpP1.Y = 0
        Locate(dpP0, dpP1, dColLength * 0.4, P0)
        dpEnd.X = P0.X - 0.25 : dpEnd.Y = udtSetting.CollarWidth / 2
        dpP0.X = P0.X - 0.25 : dpP0.Y = P0.Y
        DrawDartLeg(dpP0, dpEnd)
        dpEnd.X = P0.X + 0.25 : dpEnd.Y = udtSetting.CollarWidth / 2
        dpP1.X = P0.X + 0.25 : dpP1.Y = P0.Y
        DrawDartLeg(dpP1, dpEnd)
        '
        '#3
        dpP0.X = 0 : dpP0.Y = 0
        dpP1.X = dColLength : dpP1.Y = 0
        Locate(dpP0, dpP1, dColLength * 0.6, P0)
        dpEnd.X = P0.X - 0.25 : dpEnd.Y = udtSetting.CollarWidth / 2
        dpP0.X = P0.X - 0.25 : dpP0.Y = P0.Y
        DrawDartLeg(dpP0, dpEnd)
        dpEnd.X = P0.X + 0.25 : dpEnd.Y = udtSetting.CollarWidth / 2
        dpP1.X = P0.X + 0.25 : dpP1.Y = P0.Y
        DrawDartLeg(dpP1, dpEnd)
        '
        '#4
        dpP0.X = 0 : dpP0.Y = 0
        dpP1.X = dColLength : dpP1.Y = 0
        Locate(dpP0, dpP1, dColLength * 0.8, P0)
        dpEnd.X = P0.X - 0.25 : dpEnd.Y = udtSetting.CollarWidth / 2
        dpP0.X = P0.X - 0.25 : dpP0.Y = P0.Y
        DrawDartLeg(dpP0, dpEnd)
        dpEnd.X = P0.X + 0.25 : dpEnd.Y = udtSetting.CollarWidth / 2
        dpP1.X = P0.X + 0.25 : dpP1.Y = P0.Y
        DrawDartLeg(dpP1, dpEnd)
        '
        'Draw Notches
        dpP0.X = gdBNeckLength + 0.5
        dpP0.Y = 0
        FilledRectangleMarking(dpP0)
        dpP0.X = 2 : dpP0.Y = udtSetting.CollarWidth / 2
        gsPieceName = udtStyleText.CollarStyle + " Collar"
        If udtStyle.BClosure = 0 Then giBodySideXData = 209
        DrawText(dpP0, 116)
        '
        'Seems
        If udtSetting.SeamAll > 0 Then AddSeams(116, colUCollar, True)
    End Sub
    Friend Sub WrappedTieCollar()
        'Last Update:  1/29/2018  12:01PM
        '*************************************************************************
        '*                         WRAPPED TIE STYLE COLLAR                      *
        '*************************************************************************
        Dim dColLength As Double, dTieLength As Double
        gActiveCAD.SetLayer(-1, 116) : gActiveCAD.SetColor(-1, colUCollar)
        ' Neither a half-front case nor an extra 2 applies here. The fixed 18-unit tie extends
        ' into negative x beyond the neck seam end.
        dColLength = gdBNeckLength + gdFNeckLength : dTieLength = 18
        '
        'First Seam
        dpP0.X = 0 : dpP0.Y = udtSetting.CollarWidth * 2
        dpP1.X = -dTieLength : dpP1.Y = udtSetting.CollarWidth * 2
        AddLineBP(dpP0, dpP1)
        dpP0.X = -dTieLength : dpP0.Y = 0
        dpP1.X = -dTieLength : dpP1.Y = udtSetting.CollarWidth * 2
        AddLineBP(dpP0, dpP1)
        dpP0.X = 0 : dpP0.Y = 0
        dpP1.X = -dTieLength : dpP1.Y = 0
        AddLineBP(dpP0, dpP1)
        '
        dpP0.X = 0 : dpP0.Y = 0
        dpP1.X = 0 : dpP1.Y = udtSetting.CollarWidth * 2
        DrawDiamondMarking(dpP0)
        DrawDiamondMarking(dpP1)
        ' These closures put the notches at the front neck length and label x=0 as centre front.
        ' Any other closure puts them at the back neck length and swaps the CF and CB labels.
        Select Case udtStyle.UClosure
            Case 0, 1, 2, 3, 5, 7, 8
                '
                'Back Markings
                dpP0.X = gdFNeckLength : dpP0.Y = 0
                dpP1.X = gdFNeckLength : dpP1.Y = udtSetting.CollarWidth * 2
                FilledRectangleMarking(dpP0)
                FilledRectangleMarking(dpP1)
                dpP0.X = 0.125 : dpP0.Y = udtSetting.CollarWidth - 0.25
                DrawCFText(dpP0)
                dpP0.X = dColLength - 0.125 : dpP0.Y = 1
                DrawCBText(dpP0)
            Case Else
                '
                'Back Markings
                dpP0.X = gdBNeckLength : dpP0.Y = 0
                dpP1.X = gdBNeckLength : dpP1.Y = udtSetting.CollarWidth * 2
                FilledRectangleMarking(dpP0)
                FilledRectangleMarking(dpP1)
                dpP0.X = 0.125 : dpP0.Y = udtSetting.CollarWidth - 0.25
                DrawCBText(dpP0)
                dpP0.X = dColLength - 0.125 : dpP0.Y = 1
                DrawCFText(dpP0)
        End Select
        '
        dpP0.X = 0 : dpP0.Y = 0
        dpP1.X = dColLength : dpP1.Y = 0
        AddLineBP(dpP0, dpP1)
        '
        dpP0.X = dColLength : dpP0.Y = -udtSetting.SeamAll
        ' The centre-front line runs SeamAll past both long edges so it still crosses the edges
        ' once seams are added.
        dpP1.X = dColLength : dpP1.Y = udtSetting.CollarWidth * 2 + udtSetting.SeamAll
        DrawCF(dpP0, dpP1)
        gActiveCAD.Last(glEHandle0)
        ' Mirror-line data goes on the CF line just drawn, so nothing may be drawn between DrawCF
        ' and this call.
        bReturnVal = gActiveCAD.Last(glEHandle0)
        If bReturnVal Then SetMirrorLineXData(glEHandle0)
        dpP0.X = dColLength : dpP0.Y = udtSetting.CollarWidth
        DrawPlaceOnFoldText(dpP0, gdRAngle)
        '
        'Back Markings
        dpP1.X = dColLength : dpP1.Y = udtSetting.CollarWidth * 2
        dpP0.X = 0 : dpP0.Y = udtSetting.CollarWidth * 2
        AddLineBP(dpP0, dpP1)
        dpP1.X = dColLength : dpP1.Y = udtSetting.CollarWidth
        ' The fold marking runs along the middle at CollarWidth, from the tie end to the fold,
        ' over the full length.
        dpP0.X = -dTieLength : dpP0.Y = udtSetting.CollarWidth
        DrawMarkings(dpP0, dpP1)
        '
        'Draw Grainline
        dpP0.X = gdBNeckLength : dpP0.Y = 0.5
        dpP1.X = gdBNeckLength : dpP1.Y = udtSetting.CollarWidth * 2 - 0.5
        DrawGrainline(dpP0, dpP1)
        '
        'Piece Name
        dpP0.X = 0.5 : dpP0.Y = udtSetting.CollarWidth
        gsPieceName = udtStyleText.CollarStyle + " Collar"
        DrawText(dpP0, 116)
        '
        'Seems
        If udtSetting.SeamAll > 0 Then AddSeams(116, colUCollar, False)
    End Sub
    Friend Sub TriangleDrapeCollar()
        'Last Update:  5/25/2016
        '*************************************************************************
        '*                         TRIANGLE DRAPE STYLE COLLAR                   *
        '*************************************************************************
        Dim CFLength As Double, YOffset As Double, YPoint As Double, dwkLength As Double, XOffset As Double, wkAngle As Double
        gActiveCAD.SetLayer(-1, 116) : gActiveCAD.SetColor(-1, colUCollar)
        ' The centre-front target is the CF measurement less the front neck depth.
        CFLength = udtMeas.Cf - udtSetting.FNeckDepth : YPoint = -udtSetting.FinLength
        dpP0.X = 0 : dpP0.Y = CFLength
        Locate(gdpFNeckPt, dpP0, gdFNeckLength + gdFinCFLength, P0)
        AddLineBP(P0, gdpFNeckPt)
        Locate(gdpFNeckPt, dpP0, gdFNeckLength, P1)
        FilledRectangleMarking(P1)
        ' Both neck lines run to x=25 at the height of the front neck point, so the piece closes
        ' as a triangle.
        dpP0.X = 25 : dpP0.Y = gdpFNeckPt.Y
        AddLineBP(gdpFNeckPt, dpP0)
        dpP0.X = 25 : dpP0.Y = gdpFNeckPt.Y
        AddLineBP(P0, dpP0)
        dpP0.X = 5 : dpP0.Y = gdpFNeckPt.Y - 3
        dpP1.X = 20 : dpP1.Y = gdpFNeckPt.Y - 3
        DrawGrainline(dpP0, dpP1)
        dpP0.X = 2 : dpP0.Y = CFLength
        gsPieceName = udtStyleText.CollarStyle + " Collar"
        DrawText(dpP0, 116)
        '
        'Seems
        If udtSetting.SeamAll > 0 Then AddSeams(116, colUCollar, False)
    End Sub
    Friend Sub MockFlatCollar()
        'Last Update:  5/25/2016
        '*************************************************************************
        '*                         MOCK FLAT STYLE COLLAR                        *
        '*************************************************************************
        Dim CFLength As Double, CPoint As Double, dwkAngle As Double, dAngle As Double
        gActiveCAD.SetLayer(-1, 116) : gActiveCAD.SetColor(-1, colUCollar)
        ' Half a unit past the CF measurement sets the centre-front height of the collar.
        CFLength = udtMeas.Cf + 0.5
        CPoint = udtSetting.CollarPoint
        dpP0.X = 0 : dpP0.Y = CFLength
        dpP1.X = -0.25 : dpP1.Y = CFLength
        AddArcBP(dpP0, dpP1, gdpFNeckPt)
        gActiveCAD.Last(glEHandle0)
        bReturnVal = gActiveCAD.Last(glEHandle0)
        ' Tags the neckline arc just drawn with a copy count of 3, the same as the Peter Pan neck
        ' arc.
        If bReturnVal Then SetNumCopiesXData(glEHandle0, 3)
        '
        Locate(gdpFShldPt, gdpFNeckPt, 0.5, P0)
        AddLineBP(gdpFNeckPt, P0)
        dpP0.X = 0 : dpP0.Y = CFLength
        ' The collar point drops CollarPoint below centre front and sits 0.5 outside it.
        dpP1.X = -0.5 : dpP1.Y = CFLength - CPoint
        AddLineBP(dpP0, dpP1)
        dpP1.X = -0.75 : dpP1.Y = CFLength - CPoint
        dpP0.X = -0.5 : dpP0.Y = CFLength - CPoint
        ' Closes the outer edge from the shoulder end P0 to the collar-point tip, curving through
        ' a point 0.25 further out.
        AddArcBP(P0, dpP1, dpP0)
        '
        'Draw Grainline
        dpP0.X = -1 : dpP0.Y = CFLength - 0.25
        ' Starts 0.25 below centre front and ends 0.25 short of the point depth.
        dpP1.X = -1 : dpP1.Y = CFLength - (CPoint - 0.25)
        DrawGrainline(dpP0, dpP1)
        '
        'Draw Text
        dpP0.X = -3 : dpP0.Y = CFLength - 0.5
        gsPieceName = udtStyleText.CollarStyle + " Collar"
        DrawText(dpP0, 116)
        '
        'Seems
        If udtSetting.SeamAll > 0 Then AddSeams(116, colUCollar, False)
    End Sub
    Friend Sub GatheredCollar()
        'Last Update:  7/9/2013
        '*************************************************************************
        '*                         GATHERED STYLE COLLAR                         *
        '*************************************************************************
        Dim ColLength As Double
        gActiveCAD.SetLayer(-1, 116) : gActiveCAD.SetColor(-1, colUCollar)
        Select Case udtStyle.FNeckline
            Case 3, 16, 29
                ColLength = gdBNeckLength + (gdFNeckLength / 2)
            Case Else
                ColLength = gdBNeckLength + gdFNeckLength
        End Select
        ' The length is multiplied by 2.5 to allow for gathers, e.g. back 3 and front 4 give 7 ×
        ' 2.5 = 17.5.
        ColLength *= 2.5
        '
        'Draw Collar
        DrawCollarCB(udtSetting.CollarWidth * 2)
        '
        'Draw Collar Spread
        dpP0.X = 0 : dpP0.Y = 0
        dpP1.X = ColLength : dpP1.Y = 0
        AddLineBP(dpP0, dpP1)
        dpP0.X = ColLength : dpP0.Y = 0
        dpP1.X = ColLength : dpP1.Y = udtSetting.CollarWidth * 2
        AddLineBP(dpP0, dpP1)
        DrawDiamondMarking(dpP0)
        dpP0.X = ColLength : dpP0.Y = 0.75
        DrawCFText(dpP0)
        dpP1.X = ColLength : dpP1.Y = udtSetting.CollarWidth * 2
        dpP0.X = 0 : dpP0.Y = udtSetting.CollarWidth * 2
        AddLineBP(dpP0, dpP1)
        '
        'Draw Grainline
        dpP0.X = gdBNeckLength : dpP0.Y = 0.5
        dpP1.X = gdBNeckLength : dpP1.Y = udtSetting.CollarWidth * 2 - 0.5
        DrawGrainline(dpP0, dpP1)
        '
        'Draw Bias Grainline
        dpP0.X = gdBNeckLength : dpP0.Y = 0.5
        dpP1.X = gdBNeckLength : dpP1.Y = udtSetting.CollarWidth * 2 - 0.5
        ' The bias grainline shares the straight grainline's points and is turned by -45 degrees.
        DrawBiasGrainline(dpP0, dpP1, -gd45Angle)
        '
        'Piece Name
        dpP0.X = gdBNeckLength + 3 : dpP0.Y = udtSetting.CollarWidth - 1
        gsPieceName = udtStyleText.CollarStyle + " Collar"
        If udtStyle.BClosure = 0 Then giBodySideXData = 209
        DrawText(dpP0, 116)
        '
        'Seems
        If udtSetting.SeamAll > 0 Then AddSeams(116, colUCollar, True)
    End Sub
    Friend Sub StandFallCollar()
        'Last Update:  5/25/2016
        '*************************************************************************
        '*                         STAND AND FALL STYLE COLLAR                   *
        '*************************************************************************
        Dim ColLength As Double, bExt As Double
        ' The two tests cover every width, so the extension is 0.25 below 0.75 and 0.5 from 0.75
        ' up.
        If udtSetting.ButtonWidth < 0.75 Then bExt = 0.25
        If udtSetting.ButtonWidth >= 0.75 Then bExt = 0.5
        gActiveCAD.SetLayer(-1, 116) : gActiveCAD.SetColor(-1, colUCollar)
        Select Case udtStyle.UClosure
            Case 1
                FExtension = udtSetting.ButtonWidth / 2 + bExt
            Case 2
                ' For closure 2 the extension also adds BustPoint minus 1, e.g. BustPoint 4 and
                ' ButtonWidth 1 give 3 + 1 = 4.
                FExtension = udtMeas.BustPoint - 1 + (udtSetting.ButtonWidth / 2 + bExt)
            Case 7, 8
                FExtension = udtSetting.ButtonWidth / 2 + bExt
            Case Else
                FExtension = 0
        End Select
        Select Case udtStyle.FNeckline
            Case 3, 16, 29
                ' The half-front necklines drop FExtension entirely, so no button extension is
                ' added to them.
                ColLength = gdBNeckLength + (gdFNeckLength / 2)
            Case Else
                ColLength = gdBNeckLength + gdFNeckLength + FExtension
        End Select
        ' StandWidth is shared state. The stand is drawn below y=0 to -StandWidth, and the fall
        ' above y=0 to CollarWidth.
        StandWidth = udtSetting.CollarWidth
        '
        'Draw Collar
        DrawCollarCB(udtSetting.CollarWidth)
        '
        'CL Fold
        dpP0.X = 0 : dpP0.Y = 0
        ' The fold marking stops 0.5 short of the collar length, where the spread edge starts.
        dpP1.X = ColLength - 0.5 : dpP1.Y = 0
        DrawMarkings(dpP0, dpP1)
        '
        'Draw Collar Spread
        dpP0.X = ColLength - 0.5 : dpP0.Y = 0
        dpP1.X = ColLength + udtSetting.CollarSpread : dpP1.Y = udtSetting.CollarWidth
        AddLineBP(dpP0, dpP1)
        dpP1.X = ColLength + udtSetting.CollarSpread : dpP1.Y = udtSetting.CollarWidth
        dpP0.X = 0 : dpP0.Y = udtSetting.CollarWidth
        AddLineBP(dpP0, dpP1)
        '
        'Draw Fold Line
        dpP0.X = 0 : dpP0.Y = -StandWidth
        dpP1.X = ColLength : dpP1.Y = -StandWidth
        AddLineBP(dpP0, dpP1)
        dpP0.X = ColLength : dpP0.Y = -StandWidth
        dpP1.X = ColLength - 0.5 : dpP1.Y = 0
        AddLineBP(dpP0, dpP1)
        ' The diamond marks where the button extension starts on the stand edge; with FExtension 0
        ' it falls at the end corner.
        dpP0.X = ColLength - FExtension : dpP0.Y = -StandWidth
        DrawDiamondMarking(dpP0)
        '
        'Draw Notches
        dpP0.X = gdBNeckLength : dpP0.Y = -StandWidth
        FilledRectangleMarking(dpP0)
        '
        'Seems
        If udtSetting.SeamAll > 0 Then AddSeams(116, colUCollar, True)
        '
        'Piece Name
        dpP0.X = 1 : dpP0.Y = -1
        gsPieceName = udtStyleText.CollarStyle + " Collar"
        If udtStyle.BClosure = 0 Then giBodySideXData = 209
        DrawText(dpP0, 116)
    End Sub
End Module
