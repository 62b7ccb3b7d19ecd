''' <summary>
''' Draws the back neckline or back opening for each selectable style, with one Friend Sub per
''' style. Each sub first switches the active CAD layer and color to the caller's values. It then
''' derives construction points from CbNeckPt (set up by GetCbNeckPoint), from udtSetting, udtStyle
''' and udtMeas, and from fixed offsets, and emits the outline through AddLineBP and AddArcBP. The
''' module-level points are shared scratch that every sub reassigns as it goes. Most styles also
''' write the globals gdpCbWaistPt and gdBNeckLength, so those globals reflect whichever style ran
''' last.
''' </summary>
Module modNecklineBackStyles
    ''' <summary>
    ''' Scratch points shared by every sub in this module; each call reassigns the ones it uses, so
    ''' whatever they hold between calls belongs to the previous style drawn.
    ''' </summary>
    Dim dpP0 As Point2d, dpP1 As Point2d, dpP2 As Point2d
    Dim P0 As Point2d, P1 As Point2d, P2 As Point2d, P3 As Point2d
    Dim CenterTop As Point2d, CenterBottom As Point2d
    Dim FExtension As Double, BExtension As Double
    ''' <summary>
    ''' Reused scratch length: a fixed 12 in the cowl style, and a third or a quarter of a measured
    ''' line in the scalloped and petal styles.
    ''' </summary>
    Dim LegLength As Double
    ''' <summary>
    ''' CbNeckPt is the centre-back neck point each style starts from; CbWaistPt is the bottom of
    ''' the opening and is copied into the global gdpCbWaistPt.
    ''' </summary>
    Dim CbNeckPt As Point2d, CbWaistPt As Point2d

    Friend Sub DrawBackBellNeckline(BNeckPt As Point2d, iLayerNum As Integer, LayerColor As System.Drawing.Color)

        ' Every sub starts this way, so all entities added afterwards land on the caller's layer
        ' in the caller's color.
        gActiveCAD.SetLayer(-1, iLayerNum)
        gActiveCAD.SetColor(-1, LayerColor)

        'point along cb of bodice width
        GetCbNeckPoint(CbNeckPt)
        GetExtensions(FExtension, BExtension)

        ' P0 is taken from the global gdpBNeckPt rather than the BNeckPt argument; with BNeckWidth
        ' and BNeckHeight both 0 it lies 0.5 below gdpBNeckPt.X in X and 2 above CbNeckPt.Y.
        P0.X = gdpBNeckPt.X - 0.5 + udtSetting.BNeckWidth
        P0.Y = CbNeckPt.Y + 2 + udtSetting.BNeckHeight

        ' The middle argument sits 0.125 further toward -X and 1 higher than P0, while the arc
        ' itself starts at the passed BNeckPt.
        dpP1.X = gdpBNeckPt.X - 0.625 + udtSetting.BNeckWidth
        dpP1.Y = P0.Y + 1
        AddArcBP(BNeckPt, dpP1, P0)

        ' The second and third arcs share dpP0 (0.5 right and 1 above CbNeckPt), so the curve that
        ' ends at P0 and the short curve from CbNeckPt meet at the same point.
        dpP0.X = CbNeckPt.X + 0.5
        dpP0.Y = CbNeckPt.Y + 1
        dpP1.X = CbNeckPt.X + 1
        dpP1.Y = dpP0.Y
        AddArcBP(dpP0, dpP1, P0)

        ' dpP1 was consumed by the previous arc, so it must be set again before the closing arc
        ' from CbNeckPt to dpP0.
        dpP1.X = CbNeckPt.X + 0.25
        dpP1.Y = CbNeckPt.Y
        AddArcBP(CbNeckPt, dpP1, dpP0)
    End Sub

    Friend Sub DrawBackCowlNeckline(iLayerNum As Integer, LayerColor As System.Drawing.Color)

        gActiveCAD.SetLayer(-1, iLayerNum)
        gActiveCAD.SetColor(-1, LayerColor)

        ' Fixed 12-unit leg used by every Locate and LinePt step below, independent of any
        ' measurement.
        LegLength = 12

        GetCbNeckPoint(CbNeckPt)

        ' dpP0 only supplies a direction for Locate: the same X as CbNeckPt with Y at udtMeas.Cb.
        dpP0.X = CbNeckPt.X
        dpP0.Y = udtMeas.Cb
        ' CenterBottom is built in three chained steps that each reuse the previous result: Locate
        ' from CbNeckPt toward dpP0, then LinePt with 45 degrees, then Locate from gdpBNeckPt
        ' toward that point, each using LegLength.
        Locate(CbNeckPt, dpP0, LegLength, CenterBottom)
        LinePt(CbNeckPt, CenterBottom, LegLength, DEG2RAD(45), CenterBottom)
        Locate(gdpBNeckPt, CenterBottom, LegLength, CenterBottom)
        ' The facing edge: P0 is located FacingWidth from gdpBNeckPt toward gdpBShldPt and then
        ' passed to LinePt with gdRAngle; P1 is located from CenterBottom toward CbNeckPt with a
        ' negative FacingWidth.
        Locate(gdpBNeckPt, gdpBShldPt, udtSetting.FacingWidth, P0)
        LinePt(gdpBNeckPt, P0, udtSetting.FacingWidth, gdRAngle, P0)
        Locate(CenterBottom, CbNeckPt, -udtSetting.FacingWidth, P1)

        DrawMarkings(gdpBNeckPt, CenterBottom)
        AddLineBP(CenterBottom, CbNeckPt)

        AddLineBP(gdpBNeckPt, P0)
        AddLineBP(P0, P1)
        AddLineBP(CenterBottom, P1)
    End Sub

    Friend Sub DrawBackDoubleDiamondNeckline(BNeckPt As Point2d, BackFinLength As Double, iLayerNum As Integer, LayerColor As System.Drawing.Color)

        Dim MidPt As Point2d, P1End As Point2d

        ' PtWidth sets how far the diamond points reach in X: 2 plus BNeckWidth, e.g. 2.5 for a
        ' BNeckWidth of 0.5.
        Dim PtWidth = 2.0 + udtSetting.BNeckWidth
        gActiveCAD.SetLayer(-1, iLayerNum)
        gActiveCAD.SetColor(-1, LayerColor)

        ' BackFinLength is passed ByVal (the VB default), so zeroing it for ULength 0, 1 or 4
        ' changes only this call's copy; any other ULength keeps the caller's value. The same
        ' Select appears in the other fin-length styles.
        Select Case udtStyle.ULength
            Case 0, 1, 4
                BackFinLength = 0

        End Select

        GetCbNeckPoint(CbNeckPt)
        ' CenterTop sits ButtonWidth + 1 below CbNeckPt in Y; with ButtonWidth 0.5 that is 1.5
        ' lower.
        CenterTop.X = CbNeckPt.X
        CenterTop.Y = CbNeckPt.Y - (udtSetting.ButtonWidth + 1)

        ' P1End is an absolute point at Y = BackFinLength, so with BackFinLength 0 MidPt is
        ' halfway between CbNeckPt.Y and 0.
        P1End.X = CbNeckPt.X
        P1End.Y = BackFinLength
        LocateMid(CbNeckPt, P1End, MidPt)

        ' The bottom point is raised ButtonWidth + 1 above P1End, matching CenterTop's offset at
        ' the top, and is then copied to the global gdpCbWaistPt.
        CbWaistPt.X = CbNeckPt.X
        CbWaistPt.Y = P1End.Y + (udtSetting.ButtonWidth + 1)

        gdpCbWaistPt.X = CbWaistPt.X
        gdpCbWaistPt.Y = CbWaistPt.Y

        ' dpP1, 0.5 right of CbNeckPt, is the neck arc's middle argument; the same three points go
        ' to LENGTHOFARC, so gdBNeckLength is computed from exactly the arc that was drawn.
        dpP1.X = CbNeckPt.X + 0.5
        dpP1.Y = CbNeckPt.Y
        AddArcBP(CbNeckPt, dpP1, BNeckPt)
        gdBNeckLength = LENGTHOFARC(CbNeckPt, dpP1, BNeckPt)
        AddLineBP(CbNeckPt, CenterTop)

        ' Upper diamond: P2 is 0.5 above MidPt, and dpP0 is the LocateMid of CenterTop and P2
        ' pushed PtWidth in +X, giving the path CenterTop→dpP0→P2.
        P2.X = CbNeckPt.X
        P2.Y = MidPt.Y + 0.5
        LocateMid(CenterTop, P2, dpP0)
        dpP0.X = dpP0.X + PtWidth
        AddLineBP(CenterTop, dpP0)
        AddLineBP(dpP0, P2)

        ' P1, 0.5 below MidPt, leaves a 1-unit straight stretch P2→P1 between the diamonds; the
        ' lower diamond repeats the construction from P1 to CbWaistPt.
        P1.X = MidPt.X
        P1.Y = MidPt.Y - 0.5
        AddLineBP(P2, P1)
        LocateMid(P1, CbWaistPt, dpP0)
        dpP0.X = dpP0.X + PtWidth
        AddLineBP(P1, dpP0)
        AddLineBP(dpP0, CbWaistPt)

        ' Circle marks go on the five centre-back points used above.
        CircleMarking(P1)
        CircleMarking(P2)
        CircleMarking(CenterTop)
        CircleMarking(CbNeckPt)
        CircleMarking(CbWaistPt)
    End Sub

    Friend Sub DrawBackDoubleKeyholeNeckline(BNeckPt As Point2d, BackFinLength As Double, iLayerNum As Integer, LayerColor As System.Drawing.Color)

        Dim MidPt As Point2d, P1End As Point2d


        ' PtWidth here depends on body width: gdBodyWidth 10 and BNeckWidth 1 give 8.75.
        Dim PtWidth = gdBodyWidth - 0.25 - udtSetting.BNeckWidth
        gActiveCAD.SetLayer(-1, iLayerNum)
        gActiveCAD.SetColor(-1, LayerColor)

        Select Case udtStyle.ULength
            Case 0, 1, 4
                BackFinLength = 0

        End Select

        GetCbNeckPoint(CbNeckPt)
        CenterTop.X = CbNeckPt.X
        CenterTop.Y = CbNeckPt.Y - (udtSetting.ButtonWidth + 1)

        P1End.X = CbNeckPt.X
        P1End.Y = BackFinLength
        LocateMid(CbNeckPt, P1End, MidPt)

        CbWaistPt.X = CbNeckPt.X
        CbWaistPt.Y = P1End.Y + (udtSetting.ButtonWidth + 1)

        gdpCbWaistPt.X = CbWaistPt.X
        gdpCbWaistPt.Y = CbWaistPt.Y

        dpP1.X = CbNeckPt.X + 0.5
        dpP1.Y = CbNeckPt.Y
        AddArcBP(CbNeckPt, dpP1, BNeckPt)
        gdBNeckLength = LENGTHOFARC(CbNeckPt, dpP1, BNeckPt)
        AddLineBP(CbNeckPt, CenterTop)

        ' dpP1.X is absolute (-PtWidth), not an offset from CbNeckPt, so each arc's middle point
        ' is placed by body width alone; its Y is 0.75 above MidPt, 0.25 beyond P2.
        dpP1.X = -PtWidth
        dpP1.Y = MidPt.Y + 0.75

        P2.X = CbNeckPt.X
        P2.Y = MidPt.Y + 0.5

        AddArcBP(CenterTop, dpP1, P2)

        P1.X = MidPt.X
        P1.Y = MidPt.Y - 0.5
        AddLineBP(P2, P1)

        ' The lower arc mirrors the upper one about MidPt: its middle point is 0.75 below MidPt,
        ' 0.25 beyond P1.
        dpP1.X = -PtWidth
        dpP1.Y = MidPt.Y - 0.75
        AddArcBP(P1, dpP1, CbWaistPt)

        CircleMarking(P1)
        CircleMarking(P2)
        CircleMarking(CenterTop)
        CircleMarking(CbNeckPt)
        CircleMarking(CbWaistPt)
    End Sub

    Friend Sub DrawBackDoublePointedNeckline(BNeckPt As Point2d, iLayerNum As Integer, LayerColor As System.Drawing.Color)

        Dim TopMidPt As Point2d

        gActiveCAD.SetLayer(-1, iLayerNum)
        gActiveCAD.SetColor(-1, LayerColor)

        GetCbNeckPoint(CbNeckPt)
        GetExtensions(FExtension, BExtension)

        ' CenterTop is measured from the global gdpBNeckPt: 1 + BNeckWidth beyond it in X, and
        ' BNeckHeight above CbNeckPt in Y.
        CenterTop.X = gdpBNeckPt.X + 1 + udtSetting.BNeckWidth
        CenterTop.Y = CbNeckPt.Y + udtSetting.BNeckHeight
        dpP1.X = CbNeckPt.X + 0.5
        dpP1.Y = CenterTop.Y
        ' CenterBottom is 1 back in X and half of BNeckDepth lower than CenterTop; BNeckDepth 4
        ' puts it 2 lower.
        CenterBottom.X = CenterTop.X - 1
        CenterBottom.Y = CenterTop.Y - udtSetting.BNeckDepth / 2

        ' CbWaistPt shares CenterBottom's Y on the centre-back X.
        CbWaistPt.X = CbNeckPt.X
        CbWaistPt.Y = CenterBottom.Y
        gdpCbWaistPt.X = CbWaistPt.X
        gdpCbWaistPt.Y = CbWaistPt.Y

        ' Two V shapes: BNeckPt and dpP1 both run to CenterTop, then dpP1 and CbWaistPt both run
        ' to CenterBottom, so dpP1 is the shared inner point.
        AddLineBP(BNeckPt, CenterTop)
        AddLineBP(dpP1, CenterTop)

        AddLineBP(dpP1, CenterBottom)
        AddLineBP(CbWaistPt, CenterBottom)
    End Sub

    Friend Sub DrawBackDoubleTriangleNeckline(BNeckPt As Point2d, BackFinLength As Double, iLayerNum As Integer, LayerColor As System.Drawing.Color)

        Dim P1End As Point2d, MidPt As Point2d

        Dim PtWidth = 2.0 + udtSetting.BNeckWidth
        gActiveCAD.SetLayer(-1, iLayerNum)
        gActiveCAD.SetColor(-1, LayerColor)

        Select Case udtStyle.ULength
            Case 0, 1, 4
                BackFinLength = 0

        End Select

        GetCbNeckPoint(CbNeckPt)
        CenterTop.X = CbNeckPt.X
        CenterTop.Y = CbNeckPt.Y - (udtSetting.ButtonWidth + 1)

        P1End.X = CbNeckPt.X
        P1End.Y = BackFinLength
        LocateMid(CbNeckPt, P1End, MidPt)

        CbWaistPt.X = CbNeckPt.X
        CbWaistPt.Y = P1End.Y + (udtSetting.ButtonWidth + 1)

        gdpCbWaistPt.X = CbWaistPt.X
        gdpCbWaistPt.Y = CbWaistPt.Y

        dpP1.X = CbNeckPt.X + 0.5
        dpP1.Y = CbNeckPt.Y
        AddArcBP(CbNeckPt, dpP1, BNeckPt)
        gdBNeckLength = LENGTHOFARC(CbNeckPt, dpP1, BNeckPt)
        AddLineBP(CbNeckPt, CenterTop)

        'cf point
        dpP0.X = CenterTop.X + PtWidth
        dpP0.Y = CenterTop.Y
        ' Top triangle: a flat edge from CenterTop out PtWidth in X, then a slant to P1, which is
        ' 0.5 above MidPt.
        AddLineBP(CenterTop, dpP0)

        'p1 point
        P1.X = MidPt.X
        P1.Y = MidPt.Y + 0.5
        AddLineBP(dpP0, P1)

        'p2 point
        P2.X = MidPt.X
        P2.Y = MidPt.Y - 0.5
        ' P2 lies 0.5 below MidPt, so the two triangles are joined by a 1-unit centre-back
        ' segment.
        AddLineBP(P2, P1)

        ' The bottom triangle mirrors the top one: a flat edge at CbWaistPt.Y, slanting up to P2.
        dpP0.X = CbWaistPt.X + PtWidth
        dpP0.Y = CbWaistPt.Y
        AddLineBP(P2, dpP0)
        AddLineBP(dpP0, CbWaistPt)

        CircleMarking(P1)
        CircleMarking(P2)
        CircleMarking(CenterTop)
        CircleMarking(CbNeckPt)
        CircleMarking(CbWaistPt)
    End Sub

    Friend Sub DrawBackInvertedTriangleNeckline(BNeckPt As Point2d, BackFinLength As Double, iLayerNum As Integer, LayerColor As System.Drawing.Color)

        ' PtWidth is 4 + BNeckWidth; a BNeckWidth of 0.5 puts the tip 4.5 beyond CbNeckPt.X.
        Dim PtWidth = 4.0 + udtSetting.BNeckWidth

        gActiveCAD.SetLayer(-1, iLayerNum)
        gActiveCAD.SetColor(-1, LayerColor)

        GetCbNeckPoint(CbNeckPt)
        GetExtensions(FExtension, BExtension)

        Select Case udtStyle.ULength
            Case 0, 1, 4
                BackFinLength = 0

        End Select

        CenterTop.X = CbNeckPt.X
        CenterTop.Y = CbNeckPt.Y - (udtSetting.ButtonWidth + 1)

        CbWaistPt.X = CbNeckPt.X
        ' For ULength 0 or 4 the bottom is a fixed BNeckDepth below CenterTop; otherwise it is
        ' ButtonWidth + 1 above BackFinLength, which is already zero for ULength 1. Example:
        ' BackFinLength 6 and ButtonWidth 0.5 give 7.5.
        If udtStyle.ULength = 0 Or udtStyle.ULength = 4 Then
            CbWaistPt.Y = CenterTop.Y - udtSetting.BNeckDepth
        Else
            CbWaistPt.Y = BackFinLength + (udtSetting.ButtonWidth + 1)
        End If

        gdpCbWaistPt.X = CbWaistPt.X
        gdpCbWaistPt.Y = CbWaistPt.Y

        dpP1.X = CbNeckPt.X + 0.5
        dpP1.Y = CbNeckPt.Y
        AddArcBP(CbNeckPt, dpP1, BNeckPt)
        gdBNeckLength = LENGTHOFARC(CbNeckPt, dpP1, BNeckPt)

        ' BClosure 0 draws the centre-back segment as a plain line; any other value hands the
        ' segment to DrawCB instead.
        If udtStyle.BClosure = 0 Then
            AddLineBP(CbNeckPt, CenterTop)
        Else
            DrawCB(CbNeckPt, CenterTop)
        End If

        ' P1 is at CenterTop's height, so the wide edge is at the top and the triangle narrows
        ' down to CbWaistPt.
        P1.X = CbNeckPt.X + PtWidth
        P1.Y = CenterTop.Y
        AddLineBP(CenterTop, P1)
        AddLineBP(CbWaistPt, P1)

        CircleMarking(CenterTop)
        CircleMarking(CbNeckPt)
        CircleMarking(CbWaistPt)

        ' Only BClosure 1 and 3 add the button extension at CbNeckPt; a BClosure of 2 still goes
        ' through DrawCB above but gets no extension.
        Select Case udtStyle.BClosure
            Case 1, 3
                DrawBackDiamondNeckButtonExtension(CbNeckPt)
        End Select
    End Sub

    Friend Sub DrawBackHeartNeckline(BNeckPt As Point2d, iLayerNum As Integer, LayerColor As System.Drawing.Color)

        Dim CurveEndPt As Point2d

        ' This style uses fixed sizes rather than settings: a width of 3, CenterTop 3 below
        ' CbNeckPt, and CbWaistPt a further 6 below.
        Dim PtWidth = 3.0

        gActiveCAD.SetLayer(-1, iLayerNum)
        gActiveCAD.SetColor(-1, LayerColor)

        GetCbNeckPoint(CbNeckPt)

        CenterTop.X = CbNeckPt.X
        CenterTop.Y = CbNeckPt.Y - 3

        CbWaistPt.X = CbNeckPt.X
        CbWaistPt.Y = CenterTop.Y - 6

        ' CurveEndPt is the LocateMid of the 6-unit drop, 3 below CenterTop, and it sets P2's
        ' height.
        LocateMid(CenterTop, CbWaistPt, CurveEndPt)

        gdpCbWaistPt.X = CbWaistPt.X
        gdpCbWaistPt.Y = CbWaistPt.Y
        dpP1.X = CbNeckPt.X + 0.5
        dpP1.Y = CbNeckPt.Y

        AddArcBP(CbNeckPt, dpP1, BNeckPt)
        gdBNeckLength = LENGTHOFARC(CbNeckPt, dpP1, BNeckPt)

        If udtStyle.BClosure = 0 Then
            AddLineBP(CbNeckPt, CenterTop)
        Else
            DrawCB(CbNeckPt, CenterTop)
        End If

        ' P1, 0.25 right of and 0.25 above CenterTop, is the arc's middle argument; the arc ends
        ' at P2, 3 across at CurveEndPt's height, and a straight line then closes to CbWaistPt.
        P1.X = CbNeckPt.X + 0.25
        P1.Y = CenterTop.Y + 0.25

        P2.X = CbNeckPt.X + PtWidth
        P2.Y = CurveEndPt.Y

        AddArcBP(CenterTop, P1, P2)
        AddLineBP(CbWaistPt, P2)

        CircleMarking(CenterTop)
        CircleMarking(CbNeckPt)
        CircleMarking(CbWaistPt)

        Select Case udtStyle.BClosure
            Case 1, 3
                DrawBackDiamondNeckButtonExtension(CbNeckPt)
        End Select
    End Sub

    Friend Sub DrawBackHexagonNeckline(BNeckPt As Point2d, BackFinLength As Double, iLayerNum As Integer, LayerColor As System.Drawing.Color)

        Dim MidPt As Point2d

        Dim PtWidth = 4.0 + udtSetting.BNeckWidth
        gActiveCAD.SetLayer(-1, iLayerNum)
        gActiveCAD.SetColor(-1, LayerColor)

        GetCbNeckPoint(CbNeckPt)

        Select Case udtStyle.ULength
            Case 0, 1, 4
                BackFinLength = 0

        End Select

        CenterTop.X = CbNeckPt.X
        CenterTop.Y = CbNeckPt.Y - (udtSetting.ButtonWidth + 1)

        CbWaistPt.X = CbNeckPt.X
        If udtStyle.ULength = 0 Or udtStyle.ULength = 4 Then
            CbWaistPt.Y = CenterTop.Y - udtSetting.BNeckDepth
        Else
            CbWaistPt.Y = BackFinLength + (udtSetting.ButtonWidth + 1)
        End If

        gdpCbWaistPt.X = CbWaistPt.X
        gdpCbWaistPt.Y = CbWaistPt.Y

        ' MidPt, the LocateMid of CenterTop and CbWaistPt, gives the height of the side point P2.
        LocateMid(CenterTop, CbWaistPt, MidPt)

        dpP1.X = CbNeckPt.X + 0.5
        dpP1.Y = CbNeckPt.Y
        AddArcBP(CbNeckPt, dpP1, BNeckPt)
        gdBNeckLength = LENGTHOFARC(CbNeckPt, dpP1, BNeckPt)

        If udtStyle.BClosure = 0 Then
            AddLineBP(CbNeckPt, CenterTop)
        Else
            DrawCB(CbNeckPt, CenterTop)
        End If

        ' The top edge ends at half PtWidth, P2 sits at full PtWidth at MidPt's height, and P1 is
        ' reused for the bottom corner at half PtWidth. PtWidth 4.5 gives corners at 2.25 and the
        ' side point at 4.5.
        P0.X = CbNeckPt.X + PtWidth / 2
        P0.Y = CenterTop.Y
        P1.X = CbNeckPt.X + PtWidth / 2
        P1.Y = P0.Y
        AddLineBP(CenterTop, P1)
        P2.X = CbNeckPt.X + PtWidth
        P2.Y = MidPt.Y
        AddLineBP(P1, P2)

        P1.X = CbNeckPt.X + PtWidth / 2
        P1.Y = CbWaistPt.Y
        AddLineBP(P2, P1)
        AddLineBP(CbWaistPt, P1)

        CircleMarking(CenterTop)
        CircleMarking(CbNeckPt)
        CircleMarking(CbWaistPt)

        Select Case udtStyle.BClosure
            Case 1, 3
                DrawBackDiamondNeckButtonExtension(CbNeckPt)
        End Select

    End Sub

    Friend Sub DrawBackHorseshoeNeckline(BNeckPt As Point2d, BackFinLength As Double, iLayerNum As Integer, LayerColor As System.Drawing.Color)

        Dim MidPt As Point2d
        Dim PtWidth = udtSetting.ButtonWidth + 0.5
        ' Extension fixes how far out in X the curve's turning point P2 lies: 5 beyond
        ' CenterTop.X.
        Dim Extension = 5.0
        gActiveCAD.SetLayer(-1, iLayerNum)
        gActiveCAD.SetColor(-1, LayerColor)

        Select Case udtStyle.ULength
            Case 0, 1, 4
                BackFinLength = 0

        End Select

        GetCbNeckPoint(CbNeckPt)

        CenterTop.X = CbNeckPt.X
        CenterTop.Y = CbNeckPt.Y - (udtSetting.ButtonWidth + 1)

        ' MidPt takes BNeckPt's X and a Y of ButtonWidth + 1 above BackFinLength; CbWaistPt copies
        ' that Y on the centre-back X.
        MidPt.X = BNeckPt.X
        MidPt.Y = BackFinLength + (udtSetting.ButtonWidth + 1)

        ' Only P2's Y is kept from this Locate of BNeckDepth from CbNeckPt toward MidPt; its X is
        ' replaced below.
        Locate(CbNeckPt, MidPt, udtSetting.BNeckDepth, P2)

        CbWaistPt.X = CbNeckPt.X
        CbWaistPt.Y = MidPt.Y
        gdpCbWaistPt.X = CbWaistPt.X
        gdpCbWaistPt.Y = CbWaistPt.Y

        dpP1.X = CbNeckPt.X + 0.5
        dpP1.Y = CbNeckPt.Y
        AddArcBP(CbNeckPt, dpP1, BNeckPt)
        gdBNeckLength = LENGTHOFARC(CbNeckPt, dpP1, BNeckPt)

        If udtStyle.BClosure = 0 Then
            AddLineBP(CbNeckPt, CenterTop)
        Else
            DrawCB(CbNeckPt, CenterTop)
        End If

        dpP0.X = CenterTop.X + 0.25
        dpP0.Y = CenterTop.Y
        P2.X = CenterTop.X + Extension
        P2.Y = P2.Y

        AddArcBP(CenterTop, dpP0, P2)
        ' dpP1 comes from LocatePtArc on the first arc's three points with -0.25, and serves as
        ' the middle argument of the second arc, from P2 to MidPt.
        LocatePtArc(P2, dpP0, CenterTop, -0.25, dpP1)
        AddArcBP(P2, dpP1, MidPt)

        ' A straight segment closes the shape from CbWaistPt to MidPt, which lies at the same Y.
        AddLineBP(CbWaistPt, MidPt)

        CircleMarking(CenterTop)
        CircleMarking(CbNeckPt)
        CircleMarking(CbWaistPt)

        Select Case udtStyle.BClosure
            Case 1, 3
                DrawBackDiamondNeckButtonExtension(CbNeckPt)
        End Select
    End Sub

    Friend Sub DrawBackKnottedNeckline(BNeckPt As Point2d, BackFinLength As Double, iLayerNum As Integer, LayerColor As System.Drawing.Color)

        Dim PtWidth = 4.0 + udtSetting.BNeckWidth
        gActiveCAD.SetLayer(-1, iLayerNum)
        gActiveCAD.SetColor(-1, LayerColor)

        GetCbNeckPoint(CbNeckPt)

        Select Case udtStyle.ULength
            Case 0, 1, 4
                BackFinLength = 0

        End Select

        CenterTop.X = CbNeckPt.X
        ' CenterTop here is a fixed 2 below CbNeckPt and does not depend on ButtonWidth.
        CenterTop.Y = CbNeckPt.Y - 2

        CbWaistPt.X = CbNeckPt.X
        ' ULength 0 or 4 puts the bottom at BackFinLength, which the Select has already set to
        ' zero; other values add ButtonWidth + 1.
        If udtStyle.ULength = 0 Or udtStyle.ULength = 4 Then
            CbWaistPt.Y = BackFinLength
        Else
            CbWaistPt.Y = BackFinLength + (udtSetting.ButtonWidth + 1)
        End If

        gdpCbWaistPt.X = CbWaistPt.X
        gdpCbWaistPt.Y = CbWaistPt.Y

        ' The shift comes after CbWaistPt and gdpCbWaistPt are set, so the neck and top points
        ' move 1 toward -X while the bottom keeps the original X.
        CbNeckPt.X -= 1
        CenterTop.X = CbNeckPt.X

        ' The neck edge is a straight line in this style, so gdBNeckLength uses LINELENGTH instead
        ' of an arc length.
        AddLineBP(CbNeckPt, BNeckPt)
        gdBNeckLength = LINELENGTH(CbNeckPt, BNeckPt)

        AddLineBP(CbNeckPt, CenterTop)

        P1.X = CbNeckPt.X + PtWidth
        P1.Y = CenterTop.Y
        AddLineBP(CenterTop, P1)
        AddLineBP(CbWaistPt, P1)

        CircleMarking(CenterTop)
        CircleMarking(CbNeckPt)
        CircleMarking(CbWaistPt)

        ' The knot rectangle is skipped when giComponentFlag is 2.
        If giComponentFlag <> 2 Then
            RectangleTemplate(2, 2, "Knot", 131, colYFront)

        End If


    End Sub

    Friend Sub DrawBackLacedNeckline(BNeckPt As Point2d, BackFinLength As Double, iLayerNum As Integer, LayerColor As System.Drawing.Color)

        gActiveCAD.SetLayer(-1, iLayerNum)
        gActiveCAD.SetColor(-1, LayerColor)

        GetCbNeckPoint(CbNeckPt)
        Dim P1End As Point2d
        Select Case udtStyle.ULength
            Case 0, 1, 4
                BackFinLength = 0

        End Select
        P1End.X = BNeckPt.X
        P1End.Y = BackFinLength

        ' The final P1End has BNeckPt's X and a Y of ButtonWidth + 1 above BackFinLength;
        ' CbWaistPt shares that Y on the centre-back X.
        P1End.Y = BackFinLength + (udtSetting.ButtonWidth + 1)

        CbWaistPt.X = CbNeckPt.X
        CbWaistPt.Y = P1End.Y

        gdpCbWaistPt.X = CbWaistPt.X
        gdpCbWaistPt.Y = CbWaistPt.Y

        ' Only two straight lines are drawn: down from BNeckPt to P1End, and across to P1End from
        ' the centre-back point at that height. No neck arc is drawn and gdBNeckLength is not
        ' written.
        AddLineBP(BNeckPt, P1End)

        dpP0.X = CbNeckPt.X
        dpP0.Y = P1End.Y
        AddLineBP(dpP0, P1End)
    End Sub

    Friend Sub DrawBackOpenCowlNeckline(BNeckPt As Point2d, BackFinLength As Double, iLayerNum As Integer, LayerColor As System.Drawing.Color)

        Dim PtWidth = 4.0 + udtSetting.BNeckWidth

        gActiveCAD.SetLayer(-1, iLayerNum)
        gActiveCAD.SetColor(-1, LayerColor)

        GetExtensions(FExtension, BExtension)
        GetCbNeckPoint(CbNeckPt)
        Dim P1End As Point2d
        Select Case udtStyle.ULength
            Case 0, 1, 4
                BackFinLength = 0

        End Select
        CenterTop.X = CbNeckPt.X
        CenterTop.Y = CbNeckPt.Y - (udtSetting.ButtonWidth + 1)

        P1End.X = CbNeckPt.X
        P1End.Y = BackFinLength

        ' The bottom point is PtWidth toward -X and half of udtMeas.Cb below CbNeckPt; Cb 16 and
        ' BNeckWidth 0.5 put it 4.5 to the left and 8 down.
        CbWaistPt.X = CbNeckPt.X - PtWidth
        CbWaistPt.Y = CbNeckPt.Y - udtMeas.Cb / 2

        gdpCbWaistPt.X = CbWaistPt.X
        gdpCbWaistPt.Y = CbWaistPt.Y

        dpP1.X = CbNeckPt.X + 0.5
        dpP1.Y = CbNeckPt.Y

        AddArcBP(CbNeckPt, dpP1, BNeckPt)
        gdBNeckLength = LENGTHOFARC(CbNeckPt, dpP1, BNeckPt)

        If udtStyle.BClosure = 0 Then
            AddLineBP(CbNeckPt, CenterTop)
        Else
            DrawCB(CbNeckPt, CenterTop)
        End If

        ' P1 mirrors CbWaistPt at +PtWidth on the same Y; the lines CenterTop→P1 and CbWaistPt→P1
        ' form the opening, and a further line runs to P1End at CbNeckPt.X and Y = BackFinLength.
        P1.X = CbNeckPt.X + PtWidth
        P1.Y = CbWaistPt.Y
        AddLineBP(CenterTop, P1)
        AddLineBP(CbWaistPt, P1)

        AddLineBP(CbWaistPt, P1End)

        CircleMarking(CenterTop)
        CircleMarking(CbNeckPt)
        CircleMarking(CbWaistPt)

        Select Case udtStyle.BClosure
            Case 1, 3
                DrawBackDiamondNeckButtonExtension(CbNeckPt)
        End Select
    End Sub

    Friend Sub DrawBackOpenScallopedNeckline(BNeckPt As Point2d, iLayerNum As Integer, LayerColor As System.Drawing.Color)

        ' ZigLength fixes the X reach of the scallop end P1: 5 beyond CbNeckPt.X.
        Dim ZigLength = 5.0
        Dim RaisedWaist As Double

        gActiveCAD.SetLayer(-1, iLayerNum)
        gActiveCAD.SetColor(-1, LayerColor)

        ' RaisedWaist is 0 for ULength 0, 1 or 4 and udtSetting.RaiseWaist otherwise; together
        ' with ButtonWidth + 1 it sets CbWaistPt.Y.
        Select Case udtStyle.ULength
            Case 0, 1, 4
                RaisedWaist = 0
            Case Else
                RaisedWaist = udtSetting.RaiseWaist
        End Select

        GetCbNeckPoint(CbNeckPt)
        GetExtensions(FExtension, BExtension)
        CenterTop.X = CbNeckPt.X
        CenterTop.Y = CbNeckPt.Y - (udtSetting.ButtonWidth + 1)

        CbWaistPt.X = CbNeckPt.X
        CbWaistPt.Y = RaisedWaist + (udtSetting.ButtonWidth + 1)

        gdpCbWaistPt.X = CbWaistPt.X
        gdpCbWaistPt.Y = CbWaistPt.Y

        dpP1.X = CbNeckPt.X + 0.5
        dpP1.Y = CbNeckPt.Y
        AddArcBP(CbNeckPt, dpP1, BNeckPt)
        gdBNeckLength = LENGTHOFARC(CbNeckPt, dpP1, BNeckPt)

        If udtStyle.BClosure = 0 Then
            AddLineBP(CbNeckPt, CenterTop)
        Else
            DrawCB(CbNeckPt, CenterTop)
        End If

        P1.X = CbNeckPt.X + ZigLength
        P1.Y = CbWaistPt.Y
        ' The slanted line CenterTop→P1 is cut into thirds at P2 and P3; for a length of 9, P2
        ' lies 3 along it and P3 lies 6 along it.
        LegLength = LINELENGTH(CenterTop, P1) / 3
        Locate(CenterTop, P1, LegLength, P2)
        ' Each scallop's middle argument is the LocateMid of its chord pushed +1 in X, so all
        ' three scallops bulge in the same direction.
        LocateMid(CenterTop, P2, dpP0)
        dpP0.X = dpP0.X + 1
        AddArcBP(CenterTop, dpP0, P2)

        Locate(CenterTop, P1, LegLength * 2, P3)
        LocateMid(P2, P3, dpP0)
        dpP0.X = dpP0.X + 1
        AddArcBP(P2, dpP0, P3)

        LocateMid(P3, P1, dpP0)
        dpP0.X = dpP0.X + 1
        AddArcBP(P3, dpP0, P1)

        AddLineBP(CbWaistPt, P1)

        CircleMarking(CenterTop)
        CircleMarking(CbNeckPt)
        CircleMarking(CbWaistPt)


        Select Case udtStyle.BClosure
            Case 1, 3
                DrawBackDiamondNeckButtonExtension(CbNeckPt)
        End Select
    End Sub

    Friend Sub DrawBackOpenSquareNeckline(BNeckPt As Point2d, BackFinLength As Double, iLayerNum As Integer, LayerColor As System.Drawing.Color)

        Dim PtWidth = 4.0 + udtSetting.BNeckWidth
        gActiveCAD.SetLayer(-1, iLayerNum)
        gActiveCAD.SetColor(-1, LayerColor)

        Select Case udtStyle.ULength
            Case 0, 1, 4
                BackFinLength = 0

        End Select

        GetCbNeckPoint(CbNeckPt)
        GetExtensions(FExtension, BExtension)
        CenterTop.X = CbNeckPt.X
        CenterTop.Y = CbNeckPt.Y - (udtSetting.ButtonWidth + 1)

        CbWaistPt.X = CbNeckPt.X
        If udtStyle.ULength = 0 Or udtStyle.ULength = 4 Then
            CbWaistPt.Y = CenterTop.Y - udtSetting.BNeckDepth
        Else
            CbWaistPt.Y = BackFinLength + (udtSetting.ButtonWidth + 1)
        End If
        gdpCbWaistPt.X = CbWaistPt.X
        gdpCbWaistPt.Y = CbWaistPt.Y

        LocateMid(CenterTop, CbWaistPt, P0)
        ' The corners P1 and P2 sit half PtWidth beyond CbNeckPt.X at the top and bottom heights;
        ' PtWidth 4.5 puts them 2.25 out.
        P1.X = CbNeckPt.X + PtWidth / 2
        P1.Y = CenterTop.Y
        P2.X = CbNeckPt.X + PtWidth / 2
        P2.Y = CbWaistPt.Y

        dpP1.X = CbNeckPt.X + 0.5
        dpP1.Y = CbNeckPt.Y
        AddArcBP(CbNeckPt, dpP1, BNeckPt)
        gdBNeckLength = LENGTHOFARC(CbNeckPt, dpP1, BNeckPt)

        If udtStyle.BClosure = 0 Then
            AddLineBP(CbNeckPt, CenterTop)
        Else
            DrawCB(CbNeckPt, CenterTop)
        End If

        ' Three lines trace the top, side and bottom of the open square.
        AddLineBP(CenterTop, P1)
        AddLineBP(P1, P2)
        AddLineBP(CbWaistPt, P2)

        CircleMarking(CenterTop)
        CircleMarking(CbNeckPt)
        CircleMarking(CbWaistPt)


        Select Case udtStyle.BClosure
            Case 1, 3
                DrawBackDiamondNeckButtonExtension(CbNeckPt)
        End Select
    End Sub

    Friend Sub DrawBackOvalNeckline(BNeckPt As Point2d, iLayerNum As Integer, LayerColor As System.Drawing.Color)

        Dim ArcSt1Pt As Point2d
        Dim EndPt As Point2d

        gActiveCAD.SetLayer(-1, iLayerNum)
        gActiveCAD.SetColor(-1, LayerColor)

        GetExtensions(FExtension, BExtension)
        GetCbNeckPoint(CbNeckPt)

        ' CbNeckPt.Y is replaced by udtMeas.Cb - 0.5, so this style sets its own neck height
        ' regardless of the Y present after GetCbNeckPoint; X is kept.
        CbNeckPt.Y = udtMeas.Cb - 0.5

        ArcSt1Pt.X = CbNeckPt.X
        ArcSt1Pt.Y = CbNeckPt.Y - (udtSetting.ButtonWidth + 1)

        EndPt.X = CbNeckPt.X
        ' EndPt and CbWaistPt sit BNeckDepth below ArcSt1Pt, which is itself ButtonWidth + 1 below
        ' the neck point.
        EndPt.Y = ArcSt1Pt.Y - udtSetting.BNeckDepth

        CbWaistPt.X = CbNeckPt.X
        CbWaistPt.Y = EndPt.Y

        gdpCbWaistPt.X = CbWaistPt.X
        gdpCbWaistPt.Y = CbWaistPt.Y

        dpP1.X = CbNeckPt.X + 0.5
        dpP1.Y = CbNeckPt.Y
        AddArcBP(CbNeckPt, dpP1, BNeckPt)
        gdBNeckLength = LENGTHOFARC(CbNeckPt, dpP1, BNeckPt)

        dpP1.X = CbNeckPt.X
        dpP1.Y = CbNeckPt.Y - (udtSetting.ButtonWidth + 1)

        If udtStyle.BClosure = 0 Then
            AddLineBP(CbNeckPt, ArcSt1Pt)
        Else
            DrawCB(CbNeckPt, ArcSt1Pt)
        End If

        dpP1.X = CbNeckPt.X + 0.5
        dpP1.Y = ArcSt1Pt.Y
        ' dpP2, the shared end of both arcs, is BNeckDepth + 1 out in X and halfway down the
        ' opening in Y; BNeckDepth 4 gives 5 out and 2 down.
        dpP2.X = CbNeckPt.X + (udtSetting.BNeckDepth + 1)
        dpP2.Y = ArcSt1Pt.Y - udtSetting.BNeckDepth / 2

        AddArcBP(ArcSt1Pt, dpP1, dpP2)
        ' The second arc starts at the bottom, with its middle argument 0.5 right of EndPt, and
        ' meets the first arc at dpP2.
        dpP1.X = EndPt.X + 0.5
        dpP1.Y = EndPt.Y
        AddArcBP(EndPt, dpP1, dpP2)


        CircleMarking(ArcSt1Pt)
        CircleMarking(CbNeckPt)
        CircleMarking(CbWaistPt)

        Select Case udtStyle.BClosure
            Case 1, 3
                DrawBackDiamondNeckButtonExtension(CbNeckPt)
        End Select
    End Sub

    Friend Sub DrawBackPetalNeckline(BNeckPt As Point2d, BackFinLength As Double, iLayerNum As Integer, LayerColor As System.Drawing.Color)

        Dim ArcMidPt As Point2d
        Dim MidPt As Point2d, EndPt As Point2d

        Dim PtWidth = 3.0
        gActiveCAD.SetLayer(-1, iLayerNum)
        gActiveCAD.SetColor(-1, LayerColor)

        GetExtensions(FExtension, BExtension)
        GetCbNeckPoint(CbNeckPt)

        Select Case udtStyle.ULength
            Case 0, 1, 4
                BackFinLength = 0

        End Select

        dpP1.X = CbNeckPt.X + 0.5
        dpP1.Y = CbNeckPt.Y
        ' ArcMidPt and P1 are found with LocatePtArc at 1 and 1.25 on the neck arc; gdBNeckLength
        ' is measured only from ArcMidPt onward, matching the partial arc drawn below.
        LegLength = LENGTHOFARC(CbNeckPt, dpP1, BNeckPt)
        LocatePtArc(CbNeckPt, dpP1, BNeckPt, 1, ArcMidPt)
        LocatePtArc(CbNeckPt, dpP1, BNeckPt, 1.25, P1)
        gdBNeckLength = LENGTHOFARC(ArcMidPt, P1, BNeckPt)

        CbWaistPt.X = CbNeckPt.X
        CbWaistPt.Y = BackFinLength
        ' LocateMid writes into one of its own inputs, so CbWaistPt ends halfway between CbNeckPt
        ' and Y = BackFinLength; with CbNeckPt.Y 16 and BackFinLength 0 it lands at 8.
        LocateMid(CbNeckPt, CbWaistPt, CbWaistPt)
        gdpCbWaistPt.X = CbWaistPt.X
        gdpCbWaistPt.Y = CbWaistPt.Y

        ' MidPt is located a quarter of that drop from CbNeckPt (2 in the example) and sets the
        ' height of EndPt, which is 0.25 right of centre back.
        LegLength = LINELENGTH(CbNeckPt, CbWaistPt)

        Locate(CbNeckPt, CbWaistPt, LegLength / 4, MidPt)
        EndPt.X = CbNeckPt.X + 0.25
        EndPt.Y = MidPt.Y
        LocateMid(ArcMidPt, EndPt, P0)
        ' The petal tip P2 is first located PtWidth (3) from P0 toward ArcMidPt and then passed to
        ' LinePt with -gdRAngle.
        Locate(P0, ArcMidPt, PtWidth, P2)
        LinePt(P0, P2, PtWidth, -gdRAngle, P2)

        AddArcBP(ArcMidPt, P1, BNeckPt)

        dpP1.X = CbWaistPt.X + 0.25
        dpP1.Y = CbWaistPt.Y + 0.25

        ' One arc joins CbWaistPt to EndPt; the petal itself is two arcs from ArcMidPt and EndPt
        ' meeting at P2, each with a middle argument 1 across and 0.25 below its start.
        AddArcBP(CbWaistPt, dpP1, EndPt)

        dpP1.X = ArcMidPt.X + 1
        dpP1.Y = ArcMidPt.Y - 0.25
        AddArcBP(ArcMidPt, dpP1, P2)
        dpP1.X = EndPt.X + 1
        dpP1.Y = EndPt.Y - 0.25
        AddArcBP(EndPt, dpP1, P2)

    End Sub

    Friend Sub DrawBackPointedNeckline(BNeckPt As Point2d, iLayerNum As Integer, LayerColor As System.Drawing.Color)

        gActiveCAD.SetLayer(-1, iLayerNum)
        gActiveCAD.SetColor(-1, LayerColor)

        GetCbNeckPoint(CbNeckPt)
        GetExtensions(FExtension, BExtension)

        ' A single apex, at gdpBNeckPt.X - 0.5 + BNeckWidth and 1 + BNeckHeight above CbNeckPt, is
        ' the end of both straight lines.
        dpP1.X = gdpBNeckPt.X - 0.5 + udtSetting.BNeckWidth
        dpP1.Y = CbNeckPt.Y + 1 + udtSetting.BNeckHeight


        AddLineBP(BNeckPt, dpP1)
        AddLineBP(CbNeckPt, dpP1)

    End Sub

    Friend Sub DrawBackRoundedSquareNeckline(BNeckPt As Point2d, BackFinLength As Double, iLayerNum As Integer, LayerColor As System.Drawing.Color)

        Dim CurveEndPt As Point2d

        Dim PtWidth = 4.0 + udtSetting.BNeckWidth
        gActiveCAD.SetLayer(-1, iLayerNum)
        gActiveCAD.SetColor(-1, LayerColor)

        Select Case udtStyle.ULength
            Case 0, 1, 4
                BackFinLength = 0

        End Select

        GetCbNeckPoint(CbNeckPt)
        GetExtensions(FExtension, BExtension)

        CenterTop.X = CbNeckPt.X
        CenterTop.Y = CbNeckPt.Y - (udtSetting.ButtonWidth + 1)

        CbWaistPt.X = CbNeckPt.X
        If udtStyle.ULength = 0 Or udtStyle.ULength = 4 Then
            CbWaistPt.Y = CenterTop.Y - udtSetting.BNeckDepth
        Else
            CbWaistPt.Y = BackFinLength + (udtSetting.ButtonWidth + 1)
        End If

        gdpCbWaistPt.X = CbWaistPt.X
        gdpCbWaistPt.Y = CbWaistPt.Y
        LocateMid(CenterTop, CbWaistPt, CurveEndPt)
        ' P1 and P2 sit half PtWidth out; with PtWidth 4.5 they are 2.25 out, leaving 1.25 of
        ' straight edge before each 1-unit rounding.
        P1.X = CbNeckPt.X + PtWidth / 2
        P1.Y = CenterTop.Y
        P2.X = CbNeckPt.X + PtWidth / 2
        P2.Y = CbWaistPt.Y

        dpP1.X = CbNeckPt.X + 0.5
        dpP1.Y = CbNeckPt.Y
        AddArcBP(CbNeckPt, dpP1, BNeckPt)
        gdBNeckLength = LENGTHOFARC(CbNeckPt, dpP1, BNeckPt)

        If udtStyle.BClosure = 0 Then
            AddLineBP(CbNeckPt, CenterTop)
        Else
            DrawCB(CbNeckPt, CenterTop)
        End If

        ' Top corner: the straight edge stops 1 short of P1 at dpP0, and an arc to P3, 1 below P1,
        ' rounds the corner.
        dpP0.X = P1.X - 1
        dpP0.Y = P1.Y
        P3.X = P1.X
        P3.Y = P1.Y - 1

        AddLineBP(CenterTop, dpP0)
        dpP1.X = P3.X
        dpP1.Y = P3.Y + 0.25
        AddArcBP(dpP0, dpP1, P3)

        ' The bottom corner mirrors the top one: dpP0 is 1 short of P2 and dpP2 is 1 above P2,
        ' joined by an arc; the side line P3→dpP2 connects the two roundings.
        dpP0.X = P2.X - 1
        dpP0.Y = P2.Y
        dpP2.X = P2.X
        dpP2.Y = P2.Y + 1
        dpP1.X = dpP0.X + 0.25
        dpP1.Y = dpP0.Y
        AddArcBP(dpP0, dpP1, dpP2)
        AddLineBP(P3, dpP2)
        AddLineBP(CbWaistPt, dpP0)
        CircleMarking(CenterTop)
        CircleMarking(CbNeckPt)
        CircleMarking(CbWaistPt)


        Select Case udtStyle.BClosure
            Case 1, 3
                DrawBackDiamondNeckButtonExtension(CbNeckPt)
        End Select
    End Sub

    Friend Sub DrawBackScallopedNeckline(BNeckPt As Point2d, iLayerNum As Integer, LayerColor As System.Drawing.Color)

        Dim P4 As Point2d, P3 As Point2d

        Dim PtWidth = 0.25
        gActiveCAD.SetLayer(-1, iLayerNum)
        gActiveCAD.SetColor(-1, LayerColor)

        GetCbNeckPoint(CbNeckPt)

        ' The straight CbNeckPt→BNeckPt line is split in thirds: P3 a third from CbNeckPt and P4 a
        ' third from BNeckPt, so a length of 6 puts each 2 in from its end.
        LegLength = LINELENGTH(CbNeckPt, BNeckPt)
        Locate(CbNeckPt, BNeckPt, LegLength / 3, P3)
        Locate(BNeckPt, CbNeckPt, LegLength / 3, P4)
        ' Each scallop's middle argument starts 0.25 along its chord and is then passed to LinePt
        ' with gdRAngle.
        Locate(CbNeckPt, P3, PtWidth, P0)
        Locate(P3, P4, PtWidth, P1)
        Locate(P4, BNeckPt, PtWidth, P2)

        LinePt(P0, CbNeckPt, PtWidth, gdRAngle, P0)

        LinePt(P1, P3, PtWidth, gdRAngle, P1)
        LinePt(P2, P4, PtWidth, gdRAngle, P2)

        AddArcBP(CbNeckPt, P0, P3)

        AddArcBP(P3, P1, P4)

        ' The last arc is given from BNeckPt back to P4, the reverse direction of the other two.
        AddArcBP(BNeckPt, P2, P4)
    End Sub

    Friend Sub DrawBackStarNeckline(BNeckPt As Point2d, iLayerNum As Integer, LayerColor As System.Drawing.Color)

        Dim OnBNECK As Point2d, OnCBNECK As Point2d

        ' PtWidth is half of BNeckDepth; BNeckDepth 4 places OnBNECK and OnCBNECK 2 in from each
        ' end of the neck line.
        Dim PtWidth = udtSetting.BNeckDepth / 2
        gActiveCAD.SetLayer(-1, iLayerNum)
        gActiveCAD.SetColor(-1, LayerColor)

        GetExtensions(FExtension, BExtension)
        GetCbNeckPoint(CbNeckPt)

        Locate(BNeckPt, CbNeckPt, PtWidth, OnBNECK)
        Locate(CbNeckPt, BNeckPt, PtWidth, OnCBNECK)

        ' The star point P1 starts PtWidth from the segment's LocateMid toward OnBNECK and is then
        ' passed to LinePt with -gdRAngle.
        LocateMid(OnBNECK, OnCBNECK, P0)
        Locate(P0, OnBNECK, PtWidth, P1)
        LinePt(P0, P1, PtWidth, -gdRAngle, P1)

        ' The outline is the point's two sides plus the straight end pieces that run back to
        ' BNeckPt and CbNeckPt.
        AddLineBP(OnBNECK, P1)
        AddLineBP(P1, OnCBNECK)

        AddLineBP(BNeckPt, OnBNECK)
        AddLineBP(CbNeckPt, OnCBNECK)
    End Sub

    Friend Sub DrawBackSweetheartNeckline(BNeckPt As Point2d, iLayerNum As Integer, LayerColor As System.Drawing.Color)

        gActiveCAD.SetLayer(-1, iLayerNum)
        gActiveCAD.SetColor(-1, LayerColor)

        GetCbNeckPoint(CbNeckPt)

        ' This uses the passed BNeckPt's X rather than gdpBNeckPt: 0.5 less plus BNeckWidth in X,
        ' and 1 + BNeckHeight above CbNeckPt in Y.
        dpP1.X = BNeckPt.X - 0.5 + udtSetting.BNeckWidth
        dpP1.Y = CbNeckPt.Y + 1 + udtSetting.BNeckHeight


        AddLineBP(BNeckPt, dpP1)

        ' The arc runs from CbNeckPt, with a middle argument 0.25 right and 0.25 up, to the same
        ' apex as the straight side.
        dpP0.X = CbNeckPt.X + 0.25
        dpP0.Y = CbNeckPt.Y + 0.25
        AddArcBP(CbNeckPt, dpP0, dpP1)
    End Sub

    Friend Sub DrawBackTeardropNeckline(BNeckPt As Point2d, BackFinLength As Double, iLayerNum As Integer, LayerColor As System.Drawing.Color)

        Dim CurveEndPt As Point2d

        Dim PtWidth = 3.0

        gActiveCAD.SetLayer(-1, iLayerNum)
        gActiveCAD.SetColor(-1, LayerColor)

        Select Case udtStyle.ULength
            Case 0, 1, 4
                BackFinLength = 0

        End Select

        GetCbNeckPoint(CbNeckPt)
        GetExtensions(FExtension, BExtension)

        CenterTop.X = CbNeckPt.X
        CenterTop.Y = CbNeckPt.Y - (udtSetting.ButtonWidth + 1)

        CbWaistPt.X = CbNeckPt.X
        ' The bottom starts BNeckDepth below CenterTop; for ULength 1, 2 or 3 it is raised to at
        ' least BackFinLength + ButtonWidth + 1. Example: CenterTop.Y 14, BNeckDepth 10,
        ' BackFinLength 6 and ButtonWidth 0.5 turn 4 into 7.5; ULength 0 and 4 keep the depth.
        CbWaistPt.Y = CenterTop.Y - udtSetting.BNeckDepth
        Select Case udtStyle.ULength
            Case 1, 2, 3
                If CbWaistPt.Y < BackFinLength + (udtSetting.ButtonWidth + 1) Then
                    CbWaistPt.Y = BackFinLength + (udtSetting.ButtonWidth + 1)
                End If
        End Select

        gdpCbWaistPt.X = CbWaistPt.X
        gdpCbWaistPt.Y = CbWaistPt.Y


        LocateMid(CenterTop, CbWaistPt, CurveEndPt)

        dpP1.X = CbNeckPt.X + 0.5
        dpP1.Y = CbNeckPt.Y
        AddArcBP(CbNeckPt, dpP1, BNeckPt)
        gdBNeckLength = LENGTHOFARC(CbNeckPt, dpP1, BNeckPt)

        If udtStyle.BClosure = 0 Then
            AddLineBP(CbNeckPt, CenterTop)
        Else
            DrawCB(CbNeckPt, CenterTop)
        End If

        ' P2, 3 out at the LocateMid height, joins a straight upper side to an arc down to
        ' CbWaistPt.
        P2.X = CbNeckPt.X + PtWidth
        P2.Y = CurveEndPt.Y
        AddLineBP(CenterTop, P2)

        P1.X = CbWaistPt.X + 0.25
        P1.Y = CbWaistPt.Y
        AddArcBP(CbWaistPt, P1, P2)

        CircleMarking(CenterTop)
        CircleMarking(CbNeckPt)
        CircleMarking(CbWaistPt)


        Select Case udtStyle.BClosure
            Case 1, 3
                DrawBackDiamondNeckButtonExtension(CbNeckPt)
        End Select
    End Sub

    Friend Sub DrawBackTriangleNeckline(BNeckPt As Point2d, BackFinLength As Double, iLayerNum As Integer, LayerColor As System.Drawing.Color)

        Dim PtWidth = 4.0 + udtSetting.BNeckWidth

        gActiveCAD.SetLayer(-1, iLayerNum)
        gActiveCAD.SetColor(-1, LayerColor)

        GetExtensions(FExtension, BExtension)
        GetCbNeckPoint(CbNeckPt)
        Select Case udtStyle.ULength
            Case 0, 1, 4
                BackFinLength = 0

        End Select
        CenterTop.X = CbNeckPt.X
        CenterTop.Y = CbNeckPt.Y - (udtSetting.ButtonWidth + 1)

        CbWaistPt.X = CbNeckPt.X
        If udtStyle.ULength = 0 Or udtStyle.ULength = 4 Then
            CbWaistPt.Y = CenterTop.Y - udtSetting.BNeckDepth
        Else
            CbWaistPt.Y = BackFinLength + (udtSetting.ButtonWidth + 1)
        End If

        gdpCbWaistPt.X = CbWaistPt.X
        gdpCbWaistPt.Y = CbWaistPt.Y

        dpP1.X = CbNeckPt.X + 0.5
        dpP1.Y = CbNeckPt.Y
        AddArcBP(CbNeckPt, dpP1, BNeckPt)
        gdBNeckLength = LENGTHOFARC(CbNeckPt, dpP1, BNeckPt)

        If udtStyle.BClosure = 0 Then
            AddLineBP(CbNeckPt, CenterTop)
        Else
            DrawCB(CbNeckPt, CenterTop)
        End If

        ' Unlike the inverted triangle, P1 is at CbWaistPt's height, so the wide edge is at the
        ' bottom.
        P1.X = CbNeckPt.X + PtWidth
        P1.Y = CbWaistPt.Y
        AddLineBP(CenterTop, P1)
        AddLineBP(CbWaistPt, P1)

        CircleMarking(CenterTop)
        CircleMarking(CbNeckPt)
        CircleMarking(CbWaistPt)

        Select Case udtStyle.BClosure
            Case 1, 3
                DrawBackDiamondNeckButtonExtension(CbNeckPt)
        End Select
    End Sub

    Friend Sub DrawBackWideDiamondNeckline(BNeckPt As Point2d, BackFinLength As Double, iLayerNum As Integer, LayerColor As System.Drawing.Color)

        Dim MidPt As Point2d
        Dim PtWidth = 4.0 + udtSetting.BNeckWidth
        gActiveCAD.SetLayer(-1, iLayerNum)
        gActiveCAD.SetColor(-1, LayerColor)

        Select Case udtStyle.ULength
            Case 0, 1, 4
                BackFinLength = 0

        End Select

        GetCbNeckPoint(CbNeckPt)

        CbWaistPt.X = CbNeckPt.X
        CbWaistPt.Y = BackFinLength + (udtSetting.ButtonWidth + 1)
        ' CenterBottom.X is absolute rather than relative to CbNeckPt: gdBodyWidth 10 and
        ' NeckWidth 3 give -6.5.
        CenterBottom.X = -(gdBodyWidth - udtSetting.NeckWidth - 0.5)
        CenterBottom.Y = CbWaistPt.Y
        ' The side point is the LocateMid of CbNeckPt and CenterBottom pushed PtWidth in +X.
        LocateMid(CbNeckPt, CenterBottom, MidPt)
        MidPt.X = MidPt.X + PtWidth

        gdpCbWaistPt.X = CbWaistPt.X
        gdpCbWaistPt.Y = CbWaistPt.Y

        AddLineBP(BNeckPt, MidPt)
        AddLineBP(MidPt, CenterBottom)
        AddLineBP(CenterBottom, CbWaistPt)
    End Sub

    Friend Sub DrawWideVeeBackStyle(BNeckPt As Point2d, BackFinLength As Double, iLayerNum As Integer, LayerColor As System.Drawing.Color)

        gActiveCAD.SetLayer(-1, iLayerNum)
        gActiveCAD.SetColor(-1, LayerColor)

        GetCbNeckPoint(CbNeckPt)
        Select Case udtStyle.ULength
            Case 0, 1, 4
                BackFinLength = 0

        End Select

        CbWaistPt.X = CbNeckPt.X
        CbWaistPt.Y = BackFinLength + (udtSetting.ButtonWidth + 1)
        ' CenterBottom is placed the same way as in the wide diamond, but here BNeckPt joins it
        ' directly with no side point.
        CenterBottom.X = -(gdBodyWidth - udtSetting.NeckWidth - 0.5)
        CenterBottom.Y = CbWaistPt.Y

        gdpCbWaistPt.X = CbWaistPt.X
        gdpCbWaistPt.Y = CbWaistPt.Y

        AddLineBP(BNeckPt, CenterBottom)
        AddLineBP(CenterBottom, CbWaistPt)
    End Sub

End Module
