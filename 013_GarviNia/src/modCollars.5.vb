' Drafts five collar pattern pieces (V-neck, square, flat, round and bell) for the CAD drawing.
' Each routine sets the layer and colour, derives the same neck offsets from udtMeas and
' udtSetting, and places a shoulder corner above the front neck point. It then swings the
' centre-back points about that corner by the combined front and back neck angle and draws the
' neck edge, style edge and centre-back edge, followed by markings, grainline, label and optional
' seams. The routines work through shared module-level variables (Ff, Cb, YOffset, ShldNeckPt,
' CbNeckPt, P0 to P5 and others) and read the bodice points gdpFNeckPt, gdpBNeckPt, gdpFShldPt and
' gdpBShldPt, so those points are expected to hold the bodice draft before any routine runs.
Option Explicit On
Partial Module modCollars
    ''' <summary>
    ''' The front neck edge here is a straight line from the shoulder corner, and its centre-front
    ''' end comes from the bodice neckline via GetExtensions and FindInt rather than from the neck
    ''' lengths.
    ''' </summary>
    Friend Sub VNeckCollar()
        '****************************************************************************************************
        '   Subroutine: VNeckCollar
        'Description: Constructs the VNeck Collar.
        '****************************************************************************************************
        gActiveCAD.SetLayer(-1, 116)
        ' Layer and colour are set before anything is added, so every entity drawn below lands on
        ' layer 116 in the collar colour; DrawText and AddSeams are given the same 116.
        gActiveCAD.SetColor(-1, colUCollar)
        ' get f & b neck extensions
        GetExtensions(FExtension, BExtension)
        ' Neckline style 29 cancels the front extension, so the reference point built next starts
        ' on x = 0.
        If (udtStyle.FNeckline = 29) Then
            FExtension = 0#
        End If

        Ff = udtMeas.Cf + 2.75
        Depth = udtMeas.Cf / 3 * 2
        Cb = Depth + 1 - udtMeas.Cb / 2 + udtMeas.Cb - 0.625
        Fb = Cb + 1 + udtSetting.BNeckDepth
        ' Ff - Cf is fixed at 2.75 and Fb - Cb is 1 + BNeckDepth, so YOffset reduces to 1.75 -
        ' BNeckDepth and Depth and Cb cancel out. Example: Cf 3, Cb 2, BNeckDepth 0.5 gives Ff
        ' 5.75, Depth 2, Cb 3.375, Fb 4.875, YOffset 1.25.
        YOffset = Ff - udtMeas.Cf - (Fb - Cb)

        ' Horizontal back neck span: body width minus the back neck point's distance from x = 0,
        ' e.g. width 8 and back neck X of -3 give 5.
        BackNeck = gdBodyWidth - Math.Abs(gdpBNeckPt.X)

        'Locate collar shoulder corner points
        ShldNeckPt.X = gdpFNeckPt.X
        ' Since Ff - Cf is always 2.75, the shoulder corner sits 2.75 above CollarWidth, straight
        ' above the front neck point.
        ShldNeckPt.Y = udtSetting.CollarWidth + (Ff - udtMeas.Cf)

        dpP0.X = FExtension
        dpP0.Y = udtMeas.Cf - udtSetting.FNeckDepth

        P0.X = 0
        P0.Y = 0
        P1.X = 0
        P1.Y = 1

        ' P0 and P1 define the vertical x = 0, passed to FindInt together with the line from dpP0
        ' to the front neck point; CfNeckPt receives the result.
        FindInt(dpP0, gdpFNeckPt, P0, P1, CfNeckPt)
        ' The distance measured on the bodice is kept in LegLength so Locate can reuse it from
        ' dpP1 towards ShldNeckPt when it sets CfNeckPt in collar coordinates.
        LegLength = LINELENGTH(CfNeckPt, dpP0)

        dpP1.X = 0
        dpP1.Y = udtSetting.CollarWidth - udtSetting.FNeckDepth

        Locate(dpP1, ShldNeckPt, LegLength, CfNeckPt)

        'Locate front and back neck angles
        dpP0.X = gdpFNeckPt.X - 2
        dpP0.Y = gdpFNeckPt.Y
        ' FAngle is taken at the front neck point between a point 2 to its left and the front
        ' shoulder; BAngle is taken at the back neck point, copied into dpP1, between the back
        ' shoulder and a point 2 to its right.
        FAngle = CalcAngle(gdpFNeckPt, dpP0, gdpFShldPt)
        dpP0.X = gdpBNeckPt.X + 2
        dpP0.Y = gdpBNeckPt.Y
        dpP1.X = gdpBNeckPt.X
        dpP1.Y = gdpBNeckPt.Y
        BAngle = CalcAngle(dpP1, gdpBShldPt, dpP0)
        Dim dFacing As Double
        ' dFacing is left at its default 0, so dAngle is 180 degrees plus both angle magnitudes;
        ' e.g. FAngle -0.3 and BAngle 0.2 radians give about 3.642.
        dAngle = DEG2RAD(180) + Math.Abs(FAngle) + Math.Abs(BAngle) + dFacing

        AddLineBP(ShldNeckPt, CfNeckPt)

        ' Last is read straight after the line is added so the handle refers to that neck line;
        ' the copy-count data of 3 is attached only when Last succeeds.
        bReturnVal = gActiveCAD.Last(glEHandle0)
        If bReturnVal Then
            SetNumCopiesXData(glEHandle0, 3)
        End If

        FilledRectangleMarking(ShldNeckPt)

        ' CfStylePt is placed CollarWidth from CfNeckPt, turned by gdRAngle, giving the
        ' centre-front edge of the collar.
        Locate(CfNeckPt, ShldNeckPt, udtSetting.CollarWidth, P0)
        LinePt(CfNeckPt, P0, udtSetting.CollarWidth, gdRAngle, CfStylePt)
        AddLineBP(CfNeckPt, CfStylePt)

        dpP0.X = gdpFNeckPt.X - BackNeck
        dpP0.Y = udtSetting.CollarWidth + YOffset
        LegLength = LINELENGTH(ShldNeckPt, dpP0)
        ' The back neck end starts BackNeck left of the front neck X at CollarWidth + YOffset,
        ' then goes to LinePt with its own distance from ShldNeckPt and dAngle, which fixes
        ' CbNeckPt.
        LinePt(ShldNeckPt, dpP0, LegLength, dAngle, CbNeckPt)

        dpP1.X = gdpFNeckPt.X - BackNeck + 0.5
        dpP1.Y = udtSetting.CollarWidth + YOffset
        LegLength = LINELENGTH(ShldNeckPt, dpP1)
        ' A second point 0.5 further right gets the same treatment and becomes the middle point of
        ' the back neck arc.
        LinePt(ShldNeckPt, dpP1, LegLength, dAngle, dpP1)

        AddArcBP(CbNeckPt, dpP1, ShldNeckPt)
        LocatePtArc(CbNeckPt, dpP1, ShldNeckPt, 0.25, P0)
        LinePt(P0, CbNeckPt, 0.25, gdRAngle, P2)
        Locate(P0, P2, udtSetting.CollarWidth, P2)
        LocatePtArc(ShldNeckPt, dpP1, CbNeckPt, 0.25, P0)
        ' P2 is shifted 0.1 left before it serves as the middle point of the outer arc ending at
        ' CbStylePt.
        P2.X = P2.X - 0.1

        dpP1.X = gdpFNeckPt.X - BackNeck
        dpP1.Y = 0 + YOffset
        LegLength = LINELENGTH(ShldNeckPt, dpP1)
        ' Same treatment at height YOffset alone, so CbStylePt lies CollarWidth below the
        ' centre-back neck end before rotation.
        LinePt(ShldNeckPt, dpP1, LegLength, dAngle, CbStylePt)

        AddLineBP(CbNeckPt, CbStylePt)

        ' P3 is the outer shoulder corner, CollarWidth from ShldNeckPt and turned the opposite way
        ' to CfStylePt; the outer arc and the front line both start from it.
        Locate(ShldNeckPt, CfNeckPt, udtSetting.CollarWidth, P3)
        LinePt(ShldNeckPt, P3, udtSetting.CollarWidth, -gdRAngle, P3)
        AddArcBP(P3, P2, CbStylePt)
        AddLineBP(P3, CfStylePt)

        ' Each grainline end is stepped 0.5 from its centre-back end, offset by gdRAngle with
        ' opposite signs, then pulled 0.25 towards the other, so the grainline stays shorter than
        ' the centre-back edge.
        Locate(CbNeckPt, CbStylePt, 0.5, P4)
        Locate(CbStylePt, CbNeckPt, 0.5, P5)
        LinePt(CbNeckPt, P4, 0.5, gdRAngle, P4)
        LinePt(CbStylePt, P5, 0.5, -gdRAngle, P5)
        Locate(P4, P5, 0.25, P4)
        Locate(P5, P4, 0.25, P5)
        DrawGrainline(P4, P5)

        dpP0.X = P3.X + 1.5
        dpP0.Y = udtSetting.CollarWidth

        ' DrawText is given only a position and layer, so the piece name must be set in
        ' gsPieceName before the call.
        gsPieceName = udtStyleText.CollarStyle & " Collar"
        DrawText(dpP0, 116)

        ' Seams are added only for a positive SeamAll; zero or negative leaves the piece without
        ' seams.
        If udtSetting.SeamAll > 0 Then
            AddSeams(116, colUCollar, True)
        End If

    End Sub
    ''' <summary>
    ''' The square collar does not read the extensions: its centre-front neck point lies on the neck
    ''' arc, and its front is closed by a right-angled outline.
    ''' </summary>
    Friend Sub SquareCollar()
        '****************************************************************************************************
        '   Subroutine: SquareCollar
        'Description: Constructs the Square Collar.
        '****************************************************************************************************
        gActiveCAD.SetLayer(-1, 116)
        gActiveCAD.SetColor(-1, colUCollar)

        Ff = udtMeas.Cf + 2.75
        Depth = udtMeas.Cf / 3 * 2
        Cb = Depth + 1 - udtMeas.Cb / 2 + udtMeas.Cb - 0.625
        Fb = Cb + 1 + udtSetting.BNeckDepth
        YOffset = Ff - udtMeas.Cf - (Fb - Cb)

        BackNeck = gdBodyWidth - Math.Abs(gdpBNeckPt.X)

        'Locate collar shoulder corner points
        ShldNeckPt.X = gdpFNeckPt.X
        ShldNeckPt.Y = udtSetting.CollarWidth + (Ff - udtMeas.Cf)

        'Locate front and back neck angles
        dpP0.X = gdpFNeckPt.X - 2
        dpP0.Y = gdpFNeckPt.Y
        FAngle = CalcAngle(gdpFNeckPt, dpP0, gdpFShldPt)
        dpP0.X = gdpBNeckPt.X + 2
        dpP0.Y = gdpBNeckPt.Y
        dpP1.X = gdpBNeckPt.X
        dpP1.Y = gdpBNeckPt.Y
        BAngle = CalcAngle(dpP1, gdpBShldPt, dpP0)
        Dim dFacing As Double
        dAngle = DEG2RAD(180) + Math.Abs(FAngle) + Math.Abs(BAngle) + dFacing

        CfNeckPt.X = 0
        CfNeckPt.Y = udtSetting.CollarWidth - udtSetting.FNeckDepth

        dpP0.X = gdpFNeckPt.X - BackNeck
        dpP0.Y = udtSetting.CollarWidth + YOffset
        LegLength = LINELENGTH(ShldNeckPt, dpP0)
        LinePt(ShldNeckPt, dpP0, LegLength, dAngle, CbNeckPt)
        ' CfNeckPt is both the arc's third point and the output, placed at the combined front plus
        ' back neck length from CbNeckPt along the arc through ShldNeckPt.
        LocatePtArc(CbNeckPt, ShldNeckPt, CfNeckPt, gdFNeckLength + gdBNeckLength, CfNeckPt)

        AddArcBP(CbNeckPt, ShldNeckPt, CfNeckPt)
        ' Only the neck arc gets the copy-count data of 3, and only when Last succeeds.
        bReturnVal = gActiveCAD.Last(glEHandle0)
        If bReturnVal Then
            SetNumCopiesXData(glEHandle0, 3)
        End If
        DrawDiamondMarking(CfNeckPt)

        LocatePtArc(dpP0, dpP1, ShldNeckPt, 0.25, P0)
        LinePt(P0, dpP0, 0.25, -gdRAngle, P3)
        Locate(P0, P3, udtSetting.CollarWidth, P3)

        FilledRectangleMarking(ShldNeckPt)

        dpP1.X = CfNeckPt.X
        dpP1.Y = CfNeckPt.Y - udtSetting.CollarWidth
        AddLineBP(CfNeckPt, dpP1)

        dpP1.X = gdpFNeckPt.X - BackNeck + 0.5
        dpP1.Y = udtSetting.CollarWidth + YOffset
        LegLength = LINELENGTH(ShldNeckPt, dpP1)
        LinePt(ShldNeckPt, dpP1, LegLength, dAngle, dpP1)

        LocatePtArc(CbNeckPt, dpP1, ShldNeckPt, 0.25, P0)
        LinePt(P0, CbNeckPt, 0.25, gdRAngle, P2)
        Locate(P0, P2, udtSetting.CollarWidth, P2)

        LocatePtArc(ShldNeckPt, dpP1, CbNeckPt, 0.25, P0)
        LinePt(ShldNeckPt, P0, 0.25, gdRAngle, P0)
        ' P0 becomes the outer shoulder corner, CollarWidth out from ShldNeckPt at gdRAngle to the
        ' neck arc.
        Locate(ShldNeckPt, P0, udtSetting.CollarWidth, P0)

        dpP1.X = gdpFNeckPt.X - BackNeck
        dpP1.Y = 0 + YOffset
        LegLength = LINELENGTH(ShldNeckPt, dpP1)
        LinePt(ShldNeckPt, dpP1, LegLength, dAngle, CbStylePt)

        AddLineBP(CbNeckPt, CbStylePt)
        AddArcBP(P0, P2, CbStylePt)
        ' The front is squared off: a vertical drop from P0 to CollarWidth below CfNeckPt, then a
        ' horizontal line back to the foot of the centre-front edge.
        dpP0.X = P0.X
        dpP0.Y = CfNeckPt.Y - udtSetting.CollarWidth
        AddLineBP(P0, dpP0)
        dpP1.X = CfNeckPt.X
        dpP1.Y = CfNeckPt.Y - udtSetting.CollarWidth
        AddLineBP(dpP0, dpP1)

        Locate(CbNeckPt, CbStylePt, 0.5, P4)
        Locate(CbStylePt, CbNeckPt, 0.5, P5)
        LinePt(CbNeckPt, P4, 0.5, gdRAngle, P4)
        LinePt(CbStylePt, P5, 0.5, -gdRAngle, P5)
        Locate(P4, P5, 0.25, P4)
        Locate(P5, P4, 0.25, P5)
        DrawGrainline(P4, P5)

        ' The label sits 0.5 right of the outer shoulder corner at CollarWidth height.
        dpP0.X = P0.X + 0.5
        dpP0.Y = udtSetting.CollarWidth

        gsPieceName = udtStyleText.CollarStyle & " Collar"
        DrawText(dpP0, 116)

        If udtSetting.SeamAll > 0 Then
            AddSeams(116, colUCollar, True)
        End If

    End Sub
    ''' <summary>
    ''' The flat collar builds its neck edge like the square collar, but its front is a slanted line
    ''' from the neck point to a point 1 left and CollarWidth below, which the outer arc then
    ''' continues.
    ''' </summary>
    Friend Sub FlatCollar()
        '****************************************************************************************************
        '   Subroutine: FlatCollar
        'Description: Constructs the Flat Collar.
        '****************************************************************************************************
        gActiveCAD.SetLayer(-1, 116)
        gActiveCAD.SetColor(-1, colUCollar)

        Ff = udtMeas.Cf + 2.75
        Depth = udtMeas.Cf / 3 * 2
        Cb = Depth + 1 - udtMeas.Cb / 2 + udtMeas.Cb - 0.625
        Fb = Cb + 1 + udtSetting.BNeckDepth
        YOffset = Ff - udtMeas.Cf - (Fb - Cb)

        BackNeck = gdBodyWidth - Math.Abs(gdpBNeckPt.X)

        'Locate collar shoulder corner points
        ShldNeckPt.X = gdpFNeckPt.X
        ShldNeckPt.Y = udtSetting.CollarWidth + (Ff - udtMeas.Cf)

        'Locate front and back neck angles
        dpP0.X = gdpFNeckPt.X - 2
        dpP0.Y = gdpFNeckPt.Y
        FAngle = CalcAngle(gdpFNeckPt, dpP0, gdpFShldPt)
        dpP0.X = gdpBNeckPt.X + 2
        dpP0.Y = gdpBNeckPt.Y
        dpP1.X = gdpBNeckPt.X
        dpP1.Y = gdpBNeckPt.Y
        BAngle = CalcAngle(dpP1, gdpBShldPt, dpP0)
        Dim dFacing As Double
        dAngle = DEG2RAD(180) + Math.Abs(FAngle) + Math.Abs(BAngle) + dFacing

        Dim P01 As Point2d
        P01.X = 0
        P01.Y = udtSetting.CollarWidth - udtSetting.FNeckDepth

        dpP0.X = gdpFNeckPt.X - BackNeck
        dpP0.Y = udtSetting.CollarWidth + YOffset
        LegLength = LINELENGTH(ShldNeckPt, dpP0)
        LinePt(ShldNeckPt, dpP0, LegLength, dAngle, CbNeckPt)
        ' P01 starts at (0, CollarWidth - FNeckDepth) and is placed on the neck arc at the
        ' combined neck length, the same way as the square collar's front point.
        LocatePtArc(CbNeckPt, ShldNeckPt, P01, gdFNeckLength + gdBNeckLength, P01)

        AddArcBP(CbNeckPt, ShldNeckPt, P01)
        bReturnVal = gActiveCAD.Last(glEHandle0)
        If bReturnVal Then
            SetNumCopiesXData(glEHandle0, 3)
        End If

        FilledRectangleMarking(ShldNeckPt)

        dpP1.X = P01.X - 1
        ' CollarWidth cancels, so this Y is simply -FNeckDepth; e.g. FNeckDepth 0.75 gives -0.75,
        ' one width below the neck point.
        dpP1.Y = udtSetting.CollarWidth - udtSetting.FNeckDepth - udtSetting.CollarWidth
        AddLineBP(P01, dpP1)

        DrawDiamondMarking(P01)

        dpP1.X = gdpFNeckPt.X - BackNeck + 0.5
        dpP1.Y = udtSetting.CollarWidth + YOffset
        LegLength = LINELENGTH(ShldNeckPt, dpP1)
        LinePt(ShldNeckPt, dpP1, LegLength, dAngle, dpP1)

        LocatePtArc(ShldNeckPt, dpP1, CbNeckPt, 0.25, P0)
        LinePt(ShldNeckPt, P0, 0.25, gdRAngle, P0)
        Locate(ShldNeckPt, P0, udtSetting.CollarWidth, P0)

        dpP1.X = gdpFNeckPt.X - BackNeck
        dpP1.Y = YOffset
        LegLength = LINELENGTH(ShldNeckPt, dpP1)
        LinePt(ShldNeckPt, dpP1, LegLength, dAngle, CbStylePt)

        AddLineBP(CbNeckPt, CbStylePt)

        dpP1.X = P01.X - 1
        ' The same lower front point is rebuilt because dpP1 was reused in between; the outer arc
        ' runs from it through P0 to CbStylePt.
        dpP1.Y = udtSetting.CollarWidth - udtSetting.FNeckDepth - udtSetting.CollarWidth

        AddArcBP(dpP1, P0, CbStylePt)

        Locate(CbNeckPt, CbStylePt, 0.5, P4)
        Locate(CbStylePt, CbNeckPt, 0.5, P5)
        LinePt(CbNeckPt, P4, 0.5, gdRAngle, P4)
        LinePt(CbStylePt, P5, 0.5, -gdRAngle, P5)
        Locate(P4, P5, 0.25, P4)
        Locate(P5, P4, 0.25, P5)
        DrawGrainline(P4, P5)

        dpP0.X = P0.X + 1.5
        dpP0.Y = udtSetting.CollarWidth

        gsPieceName = udtStyleText.CollarStyle & " Collar"
        DrawText(dpP0, 116)

        If udtSetting.SeamAll > 0 Then
            AddSeams(116, colUCollar, True)
        End If

    End Sub
    ''' <summary>
    ''' The round collar adds a 1-wide extension beyond centre back, draws the neck as two arcs
    ''' meeting at the shoulder, and always uses the plain name Collar.
    ''' </summary>
    Friend Sub RoundCollar()
        '****************************************************************************************************
        '   Subroutine: RoundCollar
        'Description: Constructs the Round Collar.
        '****************************************************************************************************
        gActiveCAD.SetLayer(-1, 116)
        gActiveCAD.SetColor(-1, colUCollar)

        ' BExtension is fixed at 1 here and sets the width of the rectangle drawn beyond the
        ' centre-back edge.
        BExtension = 1
        Ff = udtMeas.Cf + 2.75
        Depth = udtMeas.Cf / 3 * 2
        ' The parentheses do not change the value, so Cb and YOffset match the other routines.
        Cb = Depth + 1 - udtMeas.Cb / 2 + (udtMeas.Cb - 0.625)
        Fb = Cb + 1 + udtSetting.BNeckDepth
        YOffset = Ff - udtMeas.Cf - (Fb - Cb)

        BackNeck = gdBodyWidth - Math.Abs(gdpBNeckPt.X)

        'Locate collar shoulder corner points
        ShldNeckPt.X = gdpFNeckPt.X
        ShldNeckPt.Y = udtSetting.CollarWidth + (Ff - udtMeas.Cf)

        'Locate front and back neck angles
        dpP0.X = gdpFNeckPt.X - 2
        dpP0.Y = gdpFNeckPt.Y
        FAngle = CalcAngle(gdpFNeckPt, dpP0, gdpFShldPt)
        dpP0.X = gdpBNeckPt.X + 2
        dpP0.Y = gdpBNeckPt.Y
        BAngle = CalcAngle(gdpBNeckPt, gdpBShldPt, dpP0)

        Dim dFacing As Double
        dAngle = DEG2RAD(180) + Math.Abs(FAngle) + Math.Abs(BAngle) + dFacing

        dpP0.X = gdpFNeckPt.X - BackNeck
        dpP0.Y = udtSetting.CollarWidth + YOffset
        LegLength = LINELENGTH(ShldNeckPt, dpP0)
        LinePt(ShldNeckPt, dpP0, LegLength, dAngle, CbNeckPt)

        Dim P01 As Point2d
        P01.X = 0
        P01.Y = udtSetting.CollarWidth - udtSetting.FNeckDepth

        LocatePtArc(CbNeckPt, ShldNeckPt, P01, gdFNeckLength + gdBNeckLength, P01)

        CfStylePt.X = P01.X
        ' CfStylePt.Y reduces to -FNeckDepth because CollarWidth cancels.
        CfStylePt.Y = udtSetting.CollarWidth - udtSetting.FNeckDepth - udtSetting.CollarWidth

        dpP0.X = P01.X - 0.25
        dpP0.Y = P01.Y
        ' Each neck arc takes as its middle point a spot 0.25 left of its start, so the front and
        ' back halves meet at ShldNeckPt; neither arc gets copy-count data.
        AddArcBP(P01, dpP0, ShldNeckPt)

        dpP0.X = CbNeckPt.X - 0.25
        dpP0.Y = CbNeckPt.Y
        AddArcBP(CbNeckPt, dpP0, ShldNeckPt)

        FilledRectangleMarking(ShldNeckPt)

        AddLineBP(P01, CfStylePt)

        DrawDiamondMarking(P01)

        dpP1.X = gdpFNeckPt.X - BackNeck + 0.5
        dpP1.Y = udtSetting.CollarWidth + YOffset
        LegLength = LINELENGTH(ShldNeckPt, dpP1)
        LinePt(ShldNeckPt, dpP1, LegLength, dAngle, dpP1)

        LocatePtArc(ShldNeckPt, dpP1, CbNeckPt, 0.25, P0)
        LinePt(ShldNeckPt, P0, 0.25, gdRAngle, P0)
        Locate(ShldNeckPt, P0, udtSetting.CollarWidth, P0)

        dpP1.X = gdpFNeckPt.X - BackNeck
        dpP1.Y = YOffset
        LegLength = LINELENGTH(ShldNeckPt, dpP1)
        LinePt(ShldNeckPt, dpP1, LegLength, dAngle, CbStylePt)

        ' The centre-back edge goes through DrawCB instead of AddLineBP.
        DrawCB(CbNeckPt, CbStylePt)

        ' Both centre-back points are shifted right by BExtension and joined to the originals,
        ' closing a rectangle 1 wide beyond the centre back.
        dpP0.X = CbNeckPt.X + BExtension
        dpP0.Y = CbNeckPt.Y
        dpP1.X = CbStylePt.X + BExtension
        dpP1.Y = CbStylePt.Y

        AddLineBP(CbNeckPt, dpP0)
        AddLineBP(CbStylePt, dpP1)
        AddLineBP(dpP0, dpP1)
        AddArcBP(CfStylePt, P0, CbStylePt)

        Locate(CbNeckPt, CbStylePt, 0.5, P4)
        Locate(CbStylePt, CbNeckPt, 0.5, P5)
        LinePt(CbNeckPt, P4, 0.5, gdRAngle, P4)
        LinePt(CbStylePt, P5, 0.5, -gdRAngle, P5)
        Locate(P4, P5, 0.25, P4)
        Locate(P5, P4, 0.25, P5)
        DrawGrainline(P4, P5)

        dpP0.X = P0.X + 1.5
        dpP0.Y = udtSetting.CollarWidth

        ' The label text is fixed and ignores udtStyleText.CollarStyle.
        gsPieceName = "Collar"
        DrawText(dpP0, 116)

        If udtSetting.SeamAll > 0 Then
            AddSeams(116, colUCollar, True)
        End If

    End Sub
    ''' <summary>
    ''' The bell collar's front is built from fixed offsets rather than the neck lengths, and its
    ''' outer edge is a chain of three arcs back to the centre-front neck start.
    ''' </summary>
    Friend Sub BellCollar()
        '****************************************************************************************************
        '   Subroutine: BellCollar
        'Description: Constructs the Bell Collar.
        '****************************************************************************************************
        gActiveCAD.SetLayer(-1, 116)
        gActiveCAD.SetColor(-1, colUCollar)

        Ff = udtMeas.Cf + 2.75
        Depth = udtMeas.Cf / 3 * 2
        Cb = Depth + 1 - udtMeas.Cb / 2 + udtMeas.Cb - 0.625
        Fb = Cb + 1 + udtSetting.BNeckDepth
        YOffset = Ff - udtMeas.Cf - (Fb - Cb)

        BackNeck = gdBodyWidth - Math.Abs(gdpBNeckPt.X)

        'Locate collar shoulder corner points
        ShldNeckPt.X = gdpFNeckPt.X
        ShldNeckPt.Y = udtSetting.CollarWidth + (Ff - udtMeas.Cf)

        'Locate front and back neck angles
        dpP0.X = gdpFNeckPt.X - 2
        dpP0.Y = gdpFNeckPt.Y
        FAngle = CalcAngle(gdpFNeckPt, dpP0, gdpFShldPt)
        dpP0.X = gdpBNeckPt.X + 2
        dpP0.Y = gdpBNeckPt.Y
        dpP1.X = gdpBNeckPt.X
        dpP1.Y = gdpBNeckPt.Y
        BAngle = CalcAngle(dpP1, gdpBShldPt, dpP0)
        Dim dFacing As Double
        dAngle = DEG2RAD(180) + Math.Abs(FAngle) + Math.Abs(BAngle) + dFacing

        dpP0.X = 0
        dpP0.Y = udtSetting.CollarWidth - udtSetting.FNeckDepth
        dpP1.X = -0.25
        dpP1.Y = udtSetting.CollarWidth - udtSetting.FNeckDepth
        dpP2.X = gdpFNeckPt.X + 0.6875
        dpP2.Y = udtSetting.CollarWidth + 0.8125 - udtSetting.FNeckDepth
        ' The first front neck arc starts at (0, CollarWidth - FNeckDepth), with a middle point
        ' 0.25 to its left; only this arc gets the copy-count data of 3.
        AddArcBP(dpP0, dpP1, dpP2)
        bReturnVal = gActiveCAD.Last(glEHandle0)
        If bReturnVal Then
            SetNumCopiesXData(glEHandle0, 3)
        End If

        dpP0.X = gdpFNeckPt.X + 0.6875
        dpP0.Y = udtSetting.CollarWidth + 0.8125 - udtSetting.FNeckDepth
        dpP1.X = gdpFNeckPt.X + 0.25 - 0.1
        dpP1.Y = udtSetting.CollarWidth + 1.75 - udtSetting.FNeckDepth
        ' The second arc continues from the first arc's end point to the shoulder corner,
        ' completing the front neck edge.
        AddArcBP(dpP0, dpP1, ShldNeckPt)

        FilledRectangleMarking(ShldNeckPt)

        dpP0.X = gdpFNeckPt.X - BackNeck
        dpP0.Y = udtSetting.CollarWidth + YOffset
        LegLength = LINELENGTH(ShldNeckPt, dpP0)
        LinePt(ShldNeckPt, dpP0, LegLength, dAngle, CbNeckPt)

        dpP1.X = gdpFNeckPt.X - BackNeck + 0.5
        dpP1.Y = udtSetting.CollarWidth + YOffset
        LegLength = LINELENGTH(ShldNeckPt, dpP1)
        LinePt(ShldNeckPt, dpP1, LegLength, dAngle, dpP1)

        AddArcBP(CbNeckPt, dpP1, ShldNeckPt)
        LocatePtArc(CbNeckPt, dpP1, ShldNeckPt, 0.25, P0)
        LinePt(P0, CbNeckPt, 0.25, gdRAngle, P2)
        Locate(P0, P2, udtSetting.CollarWidth, P2)

        dpP1.X = gdpFNeckPt.X - BackNeck
        dpP1.Y = YOffset
        LegLength = LINELENGTH(ShldNeckPt, dpP1)
        LinePt(ShldNeckPt, dpP1, LegLength, dAngle, CbStylePt)

        AddLineBP(CbNeckPt, CbStylePt)

        ' P1 lies CollarWidth left of the shoulder corner at the same height; the outer arc from
        ' CbStylePt through P2 ends there.
        P1.X = ShldNeckPt.X - udtSetting.CollarWidth
        P1.Y = ShldNeckPt.Y
        AddArcBP(CbStylePt, P2, P1)

        dpP0.X = P1.X - 2
        dpP0.Y = udtSetting.CollarWidth - 3
        dpP1.X = P1.X - 0.5
        dpP1.Y = P1.Y - 0.25
        ' This arc drops from P1 to a point 2 further left and 3 below CollarWidth; the next arc
        ' links that point back to the centre-front neck start, closing the outline.
        AddArcBP(dpP0, dpP1, P1)

        dpP0.X = 0
        dpP0.Y = udtSetting.CollarWidth - udtSetting.FNeckDepth
        dpP1.X = -0.25
        dpP1.Y = udtSetting.CollarWidth - 0.5
        dpP2.X = P1.X - 2
        dpP2.Y = udtSetting.CollarWidth - 3
        AddArcBP(dpP0, dpP1, dpP2)

        Locate(CbNeckPt, CbStylePt, 0.5, P4)
        Locate(CbStylePt, CbNeckPt, 0.5, P5)
        LinePt(CbNeckPt, P4, 0.5, gdRAngle, P4)
        LinePt(CbStylePt, P5, 0.5, -gdRAngle, P5)
        Locate(P4, P5, 0.25, P4)
        Locate(P5, P4, 0.25, P5)
        DrawGrainline(P4, P5)

        ' The label is placed 1.5 right of P1, at CollarWidth height.
        dpP0.X = P1.X + 1.5
        dpP0.Y = udtSetting.CollarWidth

        gsPieceName = udtStyleText.CollarStyle & " Collar"
        DrawText(dpP0, 116)

        If udtSetting.SeamAll > 0 Then
            AddSeams(116, colUCollar, True)
        End If

    End Sub

End Module
