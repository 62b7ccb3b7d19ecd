''' <summary>
''' Draws the front neckline for each supported style, one Friend routine per style, each called
''' with the shoulder-side front neck point, a layer number and a colour. Every routine first sets
''' the active CAD layer and colour and fetches the centre-front neck point. It then builds
''' construction points from fixed offsets plus the udtSetting neck width, height and depth, and
''' emits the outline through AddLineBP and AddArcBP. The module-level points are scratch storage
''' that each routine overwrites, and the oval routine's use of BustAdj is the one place a value
''' from an earlier call carries over. Several routines publish results to the globals gdpCfWaistPt,
''' gdFNeckLength and gdpFNeckPt, and the pointed, notched square and pointed sweetheart routines
''' read gdpFNeckPt back, so they depend on it having been set before they run.
''' </summary>
Friend Module modNecklineFrontStyles
    ''' <summary>
    ''' Scratch construction points shared by the routines; each routine assigns the ones it uses
    ''' before reading them, and some routines declare locals with the same names, which hide these
    ''' fields for that call.
    ''' </summary>
    Private dpP0 As Point2d
    Private dpP1 As Point2d
    Private dpP2 As Point2d

    ''' <summary>
    ''' Working points for arcs and corners; the values left here after one routine are not relied
    ''' on by the next, because every routine reassigns them before use.
    ''' </summary>
    Private P0 As Point2d, P1 As Point2d, P2 As Point2d, P3 As Point2d
    ''' <summary>
    ''' CenterTop and CenterBottom sit on or near the centre-front line and mark where the neck
    ''' opening turns from the neck edge into its lower shape.
    ''' </summary>
    Private CenterTop As Point2d
    Private CenterBottom As Point2d
    ''' <summary>
    ''' Filled by GetExtensions in most routines, but no routine here reads either extension
    ''' afterwards.
    ''' </summary>
    Private FExtension As Double
    Private BExtension As Double
    ''' <summary>
    ''' Reused for different distances: an arc length, a centre-front drop, a horizontal span or a
    ''' neckline length, depending on the routine.
    ''' </summary>
    Private LegLength As Double
    ''' <summary>
    ''' Refreshed by GetCfNeckPoint at the start of every routine except the pointed sweetheart,
    ''' which reads into a local instead. It is never mirrored for giFBodySide, so it stays fixed
    ''' while the side points flip.
    ''' </summary>
    Private CfNeckPt As Point2d
    Private CfWaistPt As Point2d
    ''' <summary>
    ''' BustAdj is filled by BustCupAdjustment in the heart, inverted triangle, open square,
    ''' rounded square and teardrop routines. The oval routine passes on the value last stored.
    ''' </summary>
    Private BustAdj As Double

    '******************************************************************************************************************************
    '* Draw the neck shapes for the Front Bell
    '******************************************************************************************************************************
    Friend Sub DrawFrontBellNeckline(ByVal FNeckPt As Point2d, ByVal iLayerNum As Integer, ByVal LayerColor As Color)

        ' The layer and colour are set before any geometry is added, so every line and arc below
        ' lands on the requested layer.
        gActiveCAD.SetLayer(-1, iLayerNum)
        gActiveCAD.SetColor(-1, LayerColor)

        GetCfNeckPoint(CfNeckPt)

        ' The bell's lowest point moves half a unit right of the neck point and narrows as
        ' FNeckWidth grows; with FNeckPt.X = -3 and FNeckWidth = 0, P0.X = -2.5.
        P0.X = FNeckPt.X + 0.5 - udtSetting.FNeckWidth
        ' P0 sits 2 above the centre-front neck, plus any extra FNeckHeight, so the bell rises
        ' above the neck line.
        P0.Y = CfNeckPt.Y + 2 + udtSetting.FNeckHeight

        dpP1.X = FNeckPt.X + 0.625 - udtSetting.FNeckWidth
        dpP1.Y = P0.Y + 1

        ' First arc runs from the shoulder neck point up to P0, with dpP1 one unit above P0 and
        ' slightly right of it shaping the curve.
        AddArcBP(FNeckPt, dpP1, P0)

        ' dpP0 is a point half a unit off centre front and one unit up; the next two arcs meet
        ' there to close the bell toward centre front.
        dpP0.X = CfNeckPt.X - 0.5
        dpP0.Y = CfNeckPt.Y + 1

        dpP1.X = CfNeckPt.X - 1
        dpP1.Y = dpP0.Y

        AddArcBP(dpP0, dpP1, P0)

        dpP1.X = CfNeckPt.X - 0.25
        dpP1.Y = CfNeckPt.Y

        ' Final short arc ties the centre-front neck point to dpP0; this routine neither mirrors
        ' for giFBodySide nor updates gdFNeckLength.
        AddArcBP(CfNeckPt, dpP1, dpP0)

    End Sub

    '******************************************************************************************************************************
    '* Draw the neck shapes for the Front Diagonal Keyhole
    '******************************************************************************************************************************
    Friend Sub DrawFrontDiagonalKeyholeNeckline(ByVal FNeckPt As Point2d, ByVal iLayerNum As Integer, ByVal LayerColor As Color)

        gActiveCAD.SetLayer(-1, iLayerNum)
        gActiveCAD.SetColor(-1, LayerColor)

        GetCfNeckPoint(CfNeckPt)

        ' Keyhole construction uses absolute coordinates: X = 0 and half a unit below the
        ' udtMeas.Cf height, rather than offsets from CfNeckPt.
        dpP0.X = 0
        dpP0.Y = udtMeas.Cf - 0.5

        dpP1.X = dpP0.X - 0.5
        dpP1.Y = dpP0.Y

        ' Two points are taken along the same arc, at 0.5 and 0.75, so P0 and P1 lie on one curve
        ' and the following arc keeps that curvature.
        LocatePtArc(dpP0, dpP1, FNeckPt, 0.5, P0)
        LocatePtArc(dpP0, dpP1, FNeckPt, 0.75, P1)

        AddArcBP(FNeckPt, P1, P0)

        ' The control point sits a quarter unit left of and below P0, which bends the centre-front
        ' arc into the diagonal slit.
        dpP1.X = P0.X - 0.25
        dpP1.Y = P0.Y - 0.25

        AddArcBP(CfNeckPt, dpP1, P0)

    End Sub

    '******************************************************************************************************************************
    '* Draw the neck shapes for the Front Double Point Neckline
    '******************************************************************************************************************************
    Friend Sub DrawFrontDoublePointedNeckline(ByVal FNeckPt As Point2d, ByVal iLayerNum As Integer, ByVal LayerColor As Color)

        gActiveCAD.SetLayer(-1, iLayerNum)
        gActiveCAD.SetColor(-1, LayerColor)

        GetCfNeckPoint(CfNeckPt)
        ' Neither extension value is used further in this routine.
        GetExtensions(FExtension, BExtension)

        ' CenterTop is one unit beyond the shoulder neck point in X, pulled in further by
        ' FNeckWidth, and raised by FNeckHeight above the centre-front neck.
        CenterTop.X = FNeckPt.X - 1 - udtSetting.FNeckWidth
        CenterTop.Y = CfNeckPt.Y + udtSetting.FNeckHeight

        dpP1.X = CfNeckPt.X - 0.5
        dpP1.Y = CenterTop.Y

        ' The lower point is one unit back toward centre front and drops by half the neck depth;
        ' with FNeckDepth = 4 it is 2 below CenterTop.
        CenterBottom.X = CenterTop.X + 1
        CenterBottom.Y = CenterTop.Y - udtSetting.FNeckDepth / 2

        ' The centre-front end of the opening shares CenterBottom's height but stays on the
        ' centre-front line.
        CfWaistPt.X = CfNeckPt.X
        CfWaistPt.Y = CenterBottom.Y

        ' Save the TRUE CfWaist point. Otherwise the Front Waist will be Incorrect!!!
        gdpCfWaistPt.X = CfWaistPt.X
        gdpCfWaistPt.Y = CfWaistPt.Y

        ' Four straight segments form the two points: neck to CenterTop, across to dpP1, down to
        ' CenterBottom, and back to centre front.
        AddLineBP(FNeckPt, CenterTop)
        AddLineBP(dpP1, CenterTop)
        AddLineBP(dpP1, CenterBottom)
        AddLineBP(CfWaistPt, CenterBottom)

    End Sub

    '******************************************************************************************************************************
    '* Draw the neck shapes for the Front Heart
    '******************************************************************************************************************************
    Friend Sub DrawFrontHeartNeckline(ByVal FNeckPt As Point2d, ByVal iLayerNum As Integer, ByVal LayerColor As Color)

        ' Fixed horizontal reach of the heart's lobe from centre front.
        Dim dLength As Double = 3

        Dim Mid As Point2d

        gActiveCAD.SetLayer(-1, iLayerNum)
        gActiveCAD.SetColor(-1, LayerColor)

        ' Fetched here only so DrawTriangleNeckButtonExtension gets the current bust adjustment;
        ' the heart geometry itself does not use it.
        BustCupAdjustment(BustAdj)

        GetCfNeckPoint(CfNeckPt)

        ' The heart opening starts 3 below the centre-front neck, and its bottom is 6 below that,
        ' so the whole opening is 9 below the neck point.
        CenterTop.X = CfNeckPt.X
        CenterTop.Y = CfNeckPt.Y - 3
        CfWaistPt.X = CfNeckPt.X
        CfWaistPt.Y = CenterTop.Y - 6

        ' Mid supplies the height of the lobe's widest point; with the example above it lies 6
        ' below the neck point.
        LocateMid(CenterTop, CfWaistPt, Mid)

        ' Save the TRUE CfWaist point. Otherwise the Front Waist will be Incorrect!!!
        gdpCfWaistPt.X = CfWaistPt.X
        gdpCfWaistPt.Y = CfWaistPt.Y

        dpP1.X = CfNeckPt.X - 0.5
        dpP1.Y = CfNeckPt.Y
        AddArcBP(CfNeckPt, dpP1, FNeckPt)
        ' gdFNeckLength records the arc just drawn, from centre front to the shoulder neck point,
        ' not the whole opening.
        gdFNeckLength = LENGTHOFARC(CfNeckPt, dpP1, FNeckPt)
        ' Closures 0 and 5 get a plain centre-front line; every other closure value gets DrawCF
        ' and, further down, a button extension.
        If udtStyle.UClosure = 0 Or udtStyle.UClosure = 5 Then
            AddLineBP(CfNeckPt, CenterTop)
        Else
            DrawCF(CfNeckPt, CenterTop)
        End If

        ' The arc control point sits a quarter unit left of and above CenterTop, rounding the top
        ' of the lobe before it reaches P2.
        P1.X = CfNeckPt.X - 0.25
        P1.Y = CenterTop.Y + 0.25
        P2.X = CfNeckPt.X - dLength
        P2.Y = Mid.Y
        AddArcBP(CenterTop, P1, P2)
        AddLineBP(CfWaistPt, P2)

        ' Marks the three centre-front reference points: neck, opening top and opening bottom.
        CircleMarking(CenterTop)
        CircleMarking(CfWaistPt)
        CircleMarking(CfNeckPt)

        ' Must mirror the condition above: the button extension is drawn only when DrawCF was used
        ' instead of the plain line.
        If udtStyle.UClosure <> 0 And udtStyle.UClosure <> 5 Then
            DrawTriangleNeckButtonExtension(CfNeckPt, BustAdj, iLayerNum, LayerColor)
        End If

    End Sub

    '******************************************************************************************************************************
    '* Draw the neck shapes for the Front Inverted Triangle
    '******************************************************************************************************************************
    Friend Sub DrawFrontInvertedTriangleNeckline(ByVal FNeckPt As Point2d, ByVal iLayerNum As Integer, ByVal LayerColor As Color)

        Dim dLength As Double = 3
        ' This local P2 hides the module field, so the module's P2 keeps whatever an earlier
        ' routine left there.
        Dim P2 As Point2d

        gActiveCAD.SetLayer(-1, iLayerNum)
        gActiveCAD.SetColor(-1, LayerColor)

        GetCfNeckPoint(CfNeckPt)
        GetExtensions(FExtension, BExtension)
        BustCupAdjustment(BustAdj)

        CenterTop.X = CfNeckPt.X
        ' The top of the triangle is measured from udtMeas.Cf, not CfNeckPt.Y: half a unit down,
        ' twice BustAdj up, and ButtonWidth + 1 down. For example, Cf = 15, BustAdj = 0.25 and
        ' ButtonWidth = 1 give 13.
        CenterTop.Y = udtMeas.Cf - 0.5 + BustAdj * 2 - (udtSetting.ButtonWidth + 1)
        CfWaistPt.X = CfNeckPt.X
        ' The opening point drops by the full neck depth below CenterTop.
        CfWaistPt.Y = CenterTop.Y - udtSetting.FNeckDepth

        ' P1 is the triangle's side corner, 3 units off centre front at CenterTop's height.
        P1.X = CfNeckPt.X - dLength
        P1.Y = CenterTop.Y

        P2.X = CfNeckPt.X - 0.5
        P2.Y = CfNeckPt.Y

        ' Save the TRUE CfWaist point. Otherwise the Front Waist will be Incorrect!!!
        gdpCfWaistPt.X = CfWaistPt.X
        gdpCfWaistPt.Y = CfWaistPt.Y

        ' Side 1 mirrors every off-centre point by negating X. The centre-front points keep their
        ' X because they lie on CfNeckPt.X.
        Select Case giFBodySide
            Case 1
                FNeckPt.X = -FNeckPt.X
                P1.X = -P1.X
                P2.X = -P2.X
            Case Else
        End Select

        ' The neck arc is drawn after mirroring so that it ends at the mirrored shoulder point.
        AddArcBP(CfNeckPt, P2, FNeckPt)
        gdFNeckLength = LENGTHOFARC(CfNeckPt, P2, FNeckPt)
        If udtStyle.UClosure = 0 Or udtStyle.UClosure = 5 Then
            AddLineBP(CfNeckPt, CenterTop)
        Else
            DrawCF(CfNeckPt, CenterTop)
        End If
        AddLineBP(CenterTop, P1)
        AddLineBP(CfWaistPt, P1)

        CircleMarking(CenterTop)
        CircleMarking(CfNeckPt)
        CircleMarking(CfWaistPt)

        ' Same closure rule as the centre-front line above; the two conditions must stay in step.
        If udtStyle.UClosure <> 0 And udtStyle.UClosure <> 5 Then DrawTriangleNeckButtonExtension(CfNeckPt, BustAdj, iLayerNum, LayerColor)

    End Sub

    '******************************************************************************************************************************
    '* Draw the neck shape for the Front Notch Veneck
    '******************************************************************************************************************************
    Friend Sub DrawFrontNotchedVeeNeckline(ByVal FNeckPt As Point2d, ByVal iLayerNum As Integer, ByVal LayerColor As Color)

        ' Height and width of the notch start at 1 and 2 and grow with the FNeckHeight and
        ' FNeckWidth settings.
        Dim dNeckHeight As Double = 1 + udtSetting.FNeckHeight
        Dim dNeckWidth As Double = 2 + udtSetting.FNeckWidth

        ' These locals hide the module fields of the same names for this routine.
        Dim P1 As Point2d
        Dim P2 As Point2d
        Dim P3 As Point2d
        Dim dpP1 As Point2d

        gActiveCAD.SetLayer(-1, iLayerNum)
        gActiveCAD.SetColor(-1, LayerColor)

        GetExtensions(FExtension, BExtension)
        GetCfNeckPoint(CfNeckPt)

        ' P0 is the base of the vee on the neck line; the notch tip is found from it.
        LocateMid(FNeckPt, CfNeckPt, P0)

        ' P3 is first placed dNeckWidth along the neck line toward centre front. LinePt then moves
        ' it by the same distance at a negative right angle, giving a tip off the neck line.
        Locate(P0, CfNeckPt, dNeckWidth, P3)
        LinePt(P0, P3, dNeckWidth, -gdRAngle, P3)

        ' P1 and P2 are half the notch height either side of P0 along the neck line, so the notch
        ' mouth spans dNeckHeight in total; with dNeckHeight = 2 each is 1 from P0.
        Locate(P0, FNeckPt, dNeckHeight / 2, P1)
        Locate(P0, CfNeckPt, dNeckHeight / 2, P2)

        dpP1.X = CfNeckPt.X - 0.5
        dpP1.Y = CfNeckPt.Y

        ' Mirroring comes after all Locate and LinePt calls, so the geometry is solved on one side
        ' and then flipped.
        Select Case giFBodySide
            Case 1
                FNeckPt.X = -FNeckPt.X
                P1.X = -P1.X
                P2.X = -P2.X
                P3.X = -P3.X
                dpP1.X = -dpP1.X
            Case Else
        End Select

        AddLineBP(FNeckPt, P1)
        AddLineBP(P1, P3)
        AddLineBP(P2, P3)
        AddLineBP(P2, dpP1)
        AddLineBP(dpP1, CfNeckPt)

        ' The recorded neck length is the straight distance from centre front to the shoulder
        ' point, not the path around the notch.
        gdFNeckLength = LINELENGTH(CfNeckPt, FNeckPt)

        ' Stores the possibly mirrored shoulder point for later routines that read gdpFNeckPt.
        gdpFNeckPt.X = FNeckPt.X
        gdpFNeckPt.Y = FNeckPt.Y

    End Sub

    '******************************************************************************************************************************
    '* Draw the neck shapes for the Front Oval
    '******************************************************************************************************************************
    Friend Sub DrawFrontOvalNeckline(ByVal FNeckPt As Point2d, ByVal iLayerNum As Integer, ByVal LayerColor As Color)

        Dim dDepth As Double = udtSetting.FNeckDepth

        gActiveCAD.SetLayer(-1, iLayerNum)
        gActiveCAD.SetColor(-1, LayerColor)

        ' No BustCupAdjustment call here; see the BustAdj note on the field.
        GetExtensions(FExtension, BExtension)
        GetCfNeckPoint(CfNeckPt)

        ' A local CenterTop hides the module field, so the module's CenterTop is not updated by
        ' this routine.
        Dim CenterTop As New Point2d

        CenterTop.X = CfNeckPt.X
        ' The oval starts ButtonWidth + 1 below the centre-front neck; with ButtonWidth = 1 that
        ' is 2 below.
        CenterTop.Y = CfNeckPt.Y - (udtSetting.ButtonWidth + 1)

        Dim MiddleTop As New Point2d

        MiddleTop.X = CfNeckPt.X
        MiddleTop.Y = CenterTop.Y - dDepth

        Dim MiddleSide As New Point2d

        ' MiddleSide is the widest point of the oval, one full depth off centre front and half a
        ' depth down; with depth 3 it is 3 across and 1.5 below CenterTop.
        MiddleSide.X = CfNeckPt.X - dDepth
        MiddleSide.Y = CenterTop.Y - dDepth / 2
        ' The bottom of the oval is the centre-front waist point saved below.
        CfWaistPt.X = CfNeckPt.X
        CfWaistPt.Y = MiddleTop.Y

        ' Save the TRUE CfWaist point. Otherwise the Front Waist will be Incorrect!!!
        gdpCfWaistPt.X = CfWaistPt.X
        gdpCfWaistPt.Y = CfWaistPt.Y

        Dim dpCPArc1 As New Point2d

        dpCPArc1.X = CfNeckPt.X - 0.5
        dpCPArc1.Y = CfNeckPt.Y

        Dim dpTop As New Point2d

        ' Both arc control points sit half a unit off centre front, so each half of the oval
        ' leaves centre front at a tangent.
        dpTop.X = CenterTop.X - 0.5
        dpTop.Y = CenterTop.Y

        Dim dpMTop As New Point2d

        dpMTop.X = MiddleTop.X - 0.5
        dpMTop.Y = MiddleTop.Y

        Select Case giFBodySide
            Case 1
                FNeckPt.X = -FNeckPt.X
                dpCPArc1.X = -dpCPArc1.X
                dpTop.X = -dpTop.X
                dpMTop.X = -dpMTop.X
                MiddleSide.X = -MiddleSide.X
            Case Else
        End Select

        AddArcBP(CfNeckPt, dpCPArc1, FNeckPt)
        gdFNeckLength = LENGTHOFARC(CfNeckPt, dpCPArc1, FNeckPt)
        If udtStyle.UClosure = 0 Or udtStyle.UClosure = 5 Then
            AddLineBP(CfNeckPt, CenterTop)
        Else
            DrawCF(CfNeckPt, CenterTop)
        End If
        ' The upper and lower halves of the oval meet at MiddleSide.
        AddArcBP(CenterTop, dpTop, MiddleSide)
        AddArcBP(MiddleTop, dpMTop, MiddleSide)

        CircleMarking(CenterTop)
        CircleMarking(CfNeckPt)
        CircleMarking(CfWaistPt)

        If udtStyle.UClosure <> 0 And udtStyle.UClosure <> 5 Then
            DrawTriangleNeckButtonExtension(CfNeckPt, BustAdj, iLayerNum, LayerColor)
        End If

    End Sub

    '***************************************************************************************************************************
    '* Draw the neck shapes for the Front Open Square Neckline
    '***************************************************************************************************************************
    Friend Sub DrawFrontOpenSquareNeckline(ByVal FNeckPt As Point2d, ByVal iLayerNum As Integer, ByVal LayerColor As Color)

        ' Mid is computed but takes no part in the drawn shape.
        Dim Mid As Point2d
        ' Total width of the square is 4 plus FNeckWidth, and each side corner sits half of it
        ' from centre front; with FNeckWidth = 0 that is 2.
        Dim dWidth As Double = 4 + udtSetting.FNeckWidth

        gActiveCAD.SetLayer(-1, iLayerNum)
        gActiveCAD.SetColor(-1, LayerColor)

        GetCfNeckPoint(CfNeckPt)

        'Calculate Extensions
        GetExtensions(FExtension, BExtension)

        BustCupAdjustment(BustAdj)
        CenterTop.X = CfNeckPt.X
        ' Same top height as the other bust-adjusted styles, but measured from CfNeckPt.Y rather
        ' than udtMeas.Cf.
        CenterTop.Y = CfNeckPt.Y + BustAdj * 2 - (udtSetting.ButtonWidth + 1)
        CfWaistPt.X = CfNeckPt.X
        CfWaistPt.Y = CenterTop.Y - udtSetting.FNeckDepth

        ' Save the TRUE CfWaist point. Otherwise the Front Waist will be Incorrect!!!
        gdpCfWaistPt.X = CfWaistPt.X
        gdpCfWaistPt.Y = CfWaistPt.Y

        LocateMid(CenterTop, CfWaistPt, Mid)

        ' P1 and P2 are the square's outer corners at the top and bottom heights, one directly
        ' above the other.
        P1.X = CfNeckPt.X - dWidth / 2
        P1.Y = CenterTop.Y
        P2.X = CfNeckPt.X - dWidth / 2
        P2.Y = CfWaistPt.Y

        Dim X2 As New Point2d

        X2.X = CfNeckPt.X - 0.5
        X2.Y = CfNeckPt.Y

        Select Case giFBodySide
            Case 1
                FNeckPt.X = -FNeckPt.X
                X2.X = -X2.X
                P1.X = -P1.X
                P2.X = -P2.X
            Case Else
        End Select

        AddArcBP(CfNeckPt, X2, FNeckPt)
        gdFNeckLength = LENGTHOFARC(CfNeckPt, X2, FNeckPt)
        If udtStyle.UClosure = 0 Or udtStyle.UClosure = 5 Then
            AddLineBP(CfNeckPt, CenterTop)
        Else
            DrawCF(CfNeckPt, CenterTop)
        End If
        ' Three lines form the open square: across the top, down the side and back to centre front
        ' along the bottom.
        AddLineBP(CenterTop, P1)
        AddLineBP(P1, P2)
        AddLineBP(CfWaistPt, P2)

        CircleMarking(CenterTop)
        CircleMarking(CfNeckPt)
        CircleMarking(CfWaistPt)

        If udtStyle.UClosure <> 0 And udtStyle.UClosure <> 5 Then
            DrawTriangleNeckButtonExtension(CfNeckPt, BustAdj, iLayerNum, LayerColor)
        End If

    End Sub


    '***************************************************************************************************************************
    '* Draw the neck shapes for the Front Petal Neck Line
    '***************************************************************************************************************************
    Friend Sub DrawFrontPetalNeckline(ByVal FNeckPt As Point2d, ByVal FrontFinLength As Double, ByVal iLayerNum As Integer, ByVal LayerColor As Color)

        Dim dLength As Double = 3

        Dim CPArc As Point2d
        Dim CtrArc1 As Point2d
        Dim CtrArc2 As Point2d

        gActiveCAD.SetLayer(-1, iLayerNum)
        gActiveCAD.SetColor(-1, LayerColor)

        ' For style lengths 0, 1 and 4 the fin length is forced to 0, which moves the centre-front
        ' waist point to Y = 0 before the midpoint step below.
        Select Case udtStyle.ULength
            Case 0, 1, 4
                FrontFinLength = 0
            Case Else
        End Select

        GetExtensions(FExtension, BExtension)
        GetCfNeckPoint(CfNeckPt)

        dpP1.X = CfNeckPt.X - 0.5
        dpP1.Y = CfNeckPt.Y

        ' This arc length is replaced further down before anything reads it.
        LegLength = LENGTHOFARC(CfNeckPt, dpP1, FNeckPt)

        ' Two points along the neck arc, at 1 and 1.25, start and shape the petal's upper edge;
        ' CtrArc1 is the start.
        LocatePtArc(CfNeckPt, dpP1, FNeckPt, 1, CtrArc1)
        LocatePtArc(CfNeckPt, dpP1, FNeckPt, 1.25, P1)
        ' gdFNeckLength covers only the part of the neck arc from CtrArc1 to the shoulder point.
        gdFNeckLength = LENGTHOFARC(CtrArc1, P1, FNeckPt)

        CfWaistPt.X = CfNeckPt.X
        CfWaistPt.Y = FrontFinLength

        ' CfWaistPt is replaced by the midpoint between the centre-front neck and the fin-length
        ' point. With CfNeckPt.Y = 14 and FrontFinLength = 0 it lands at Y = 7.
        LocateMid(CfNeckPt, CfWaistPt, CfWaistPt)

        ' Save the TRUE CfWaist point. Otherwise the Front Waist will be Incorrect!!!
        gdpCfWaistPt.X = CfWaistPt.X
        gdpCfWaistPt.Y = CfWaistPt.Y

        LegLength = LINELENGTH(CfNeckPt, CfWaistPt)
        ' CPArc is a quarter of the centre-front drop below the neck point; only its height is
        ' used, for CtrArc2.
        Locate(CfNeckPt, CfWaistPt, LegLength / 4, CPArc)

        ' CtrArc2 is the lower petal anchor, a quarter unit off centre front.
        CtrArc2.X = CfNeckPt.X - 0.25
        CtrArc2.Y = CPArc.Y

        ' P2, the petal tip, starts midway between the two anchors and is pushed 3 units out at a
        ' right angle to the anchor line.
        LocateMid(CtrArc1, CtrArc2, P0)
        Locate(P0, CtrArc1, dLength, P2)
        LinePt(P0, P2, dLength, gdRAngle, P2)

        AddArcBP(CtrArc1, P1, FNeckPt)

        dpP1.X = CfWaistPt.X - 0.25
        dpP1.Y = CfWaistPt.Y + 0.25
        ' Closes the lower part of the opening back to the centre-front waist point.
        AddArcBP(CfWaistPt, dpP1, CtrArc2)

        dpP1.X = CtrArc1.X - 1
        dpP1.Y = CtrArc1.Y - 0.25
        ' The two petal edges both end at P2, each with a control point one unit across and a
        ' quarter unit below its anchor.
        AddArcBP(CtrArc1, dpP1, P2)

        dpP1.X = CtrArc2.X - 1
        dpP1.Y = CtrArc2.Y - 0.25

        AddArcBP(CtrArc2, dpP1, P2)

    End Sub

    '***************************************************************************************************************************
    '* Draw the neck shapes for the Front Pointed Neck Line
    '***************************************************************************************************************************
    Friend Sub DrawFrontPointedNeckline(ByVal FNeckPt As Point2d, ByVal iLayerNum As Integer, ByVal LayerColor As Color)

        ' This local dpP1 hides the module field.
        Dim dpP1 As New Point2d

        gActiveCAD.SetLayer(-1, iLayerNum)
        gActiveCAD.SetColor(-1, LayerColor)

        GetCfNeckPoint(CfNeckPt)

        GetExtensions(FExtension, BExtension)

        ' Built from the global gdpFNeckPt rather than the FNeckPt argument, so it depends on
        ' gdpFNeckPt being set before this routine runs. The point moves away as FNeckWidth grows.
        dpP1.X = gdpFNeckPt.X - 0.5 + udtSetting.FNeckWidth
        dpP1.Y = CfNeckPt.Y + 1 + udtSetting.FNeckHeight

        Select Case giFBodySide
            Case 1
                FNeckPt.X = -FNeckPt.X
                dpP1.X = -dpP1.X
            Case Else
        End Select

        ' Two straight lines meet at the raised point: from the shoulder neck and from centre
        ' front.
        AddLineBP(FNeckPt, dpP1)
        AddLineBP(CfNeckPt, dpP1)

    End Sub

    '***************************************************************************************************************************
    '* Draw the neck shapes for the Front Pointed Up Neck Line
    '***************************************************************************************************************************
    Friend Sub DrawFrontPointedUpNeckline(ByVal FNeckPt As Point2d, ByVal iLayerNum As Integer, ByVal LayerColor As Color)

        Dim dpP1 As New Point2d
        ' Point depth starts at 2 and width at 1, each widened by the matching setting.
        Dim dHeight As Double = 2 + udtSetting.FNeckHeight
        Dim dWidth As Double = 1 + udtSetting.FNeckWidth

        gActiveCAD.SetLayer(-1, iLayerNum)
        gActiveCAD.SetColor(-1, LayerColor)

        GetCfNeckPoint(CfNeckPt)

        ' The point lies dWidth beyond the shoulder neck X and dHeight below the centre-front
        ' neck, so it points down.
        dpP1.X = FNeckPt.X + dWidth
        dpP1.Y = CfNeckPt.Y - dHeight

        Select Case giFBodySide
            Case 1
                FNeckPt.X = -FNeckPt.X
                dpP1.X = -dpP1.X
            Case Else
        End Select

        AddLineBP(FNeckPt, dpP1)
        AddLineBP(dpP1, CfNeckPt)

        ' Again the straight neck-to-centre-front distance, not the length of the two drawn lines.
        gdFNeckLength = LINELENGTH(CfNeckPt, FNeckPt)

        gdpFNeckPt.X = FNeckPt.X
        gdpFNeckPt.Y = FNeckPt.Y

    End Sub

    '***************************************************************************************************************************
    '* Draw the neck shapes for the Front Notched Square Neck Line
    '***************************************************************************************************************************
    Friend Sub DrawFrontNotchedSquareNeckline(ByVal FNeckPt As Point2d, ByVal iLayerNum As Integer, ByVal LayerColor As Color)

        ' Local points hide the module dpP1 and dpP2; dpP0 below is still the module field.
        Dim dpP1 As Point2d, dpP2 As Point2d

        Dim dWidth As Double = 2 + udtSetting.FNeckWidth
        Dim dHeight As Double = 3 + udtSetting.FNeckHeight

        gActiveCAD.SetLayer(-1, iLayerNum)
        gActiveCAD.SetColor(-1, LayerColor)

        GetCfNeckPoint(CfNeckPt)

        ' Starts from the global gdpFNeckPt, then Locate replaces it with a point dHeight along
        ' the line toward FNeckPt.
        dpP1.X = gdpFNeckPt.X + 1 + udtSetting.FNeckWidth
        dpP1.Y = CfNeckPt.Y + udtSetting.FNeckHeight

        Locate(dpP1, FNeckPt, dHeight, dpP1)

        dpP0.X = CfNeckPt.X
        ' dpP0 projects dpP1 horizontally onto centre front, so LegLength is the horizontal span
        ' of the square.
        dpP0.Y = dpP1.Y

        LegLength = LINELENGTH(dpP0, dpP1)

        ' The notch point sits halfway along that span; with a span of 4 it is 2 from centre
        ' front.
        dpP2.X = CfNeckPt.X - LegLength / 2
        dpP2.Y = dpP1.Y

        Select Case giFBodySide
            Case 1
                FNeckPt.X = -FNeckPt.X
                dpP1.X = -dpP1.X
                dpP2.X = -dpP2.X
            Case Else
        End Select

        AddLineBP(FNeckPt, dpP1)
        ' Here gdFNeckLength is only the first segment, from the shoulder neck point to the
        ' square's corner.
        gdFNeckLength = LINELENGTH(FNeckPt, dpP1)
        AddLineBP(dpP1, dpP2)
        AddLineBP(CfNeckPt, dpP2)

        gdpFNeckPt.X = FNeckPt.X
        gdpFNeckPt.Y = FNeckPt.Y

    End Sub

    '***************************************************************************************************************************
    '* Draw the neck shapes for the Front Pointed Sweetheart Neck Line
    '***************************************************************************************************************************
    Friend Sub DrawFrontPointedSweetheartNeckline(ByVal FNeckPt As Point2d, ByVal iLayerNum As Integer, ByVal LayerColor As Color)

        Dim X1 As New Point2d
        Dim dpP1 As Point2d
        Dim Mid As Point2d
        Dim TopMid As New Point2d
        Dim dDepth As Double = 1.5

        gActiveCAD.SetLayer(-1, iLayerNum)
        gActiveCAD.SetColor(-1, LayerColor)

        ' The centre-front neck point goes into the local X1, leaving the module CfNeckPt
        ' unchanged.
        GetCfNeckPoint(X1)

        dpP1.X = gdpFNeckPt.X + 0.5 + udtSetting.FNeckWidth
        ' Height comes from the udtMeas.Cf measurement less the neck depth, raised 2 plus
        ' FNeckHeight.
        dpP1.Y = udtMeas.Cf - udtSetting.FNeckDepth + 2 + udtSetting.FNeckHeight

        ' Mid lies between dpP1 and the shoulder point, and TopMid between Mid and dpP1. TopMid is
        ' then shifted 1.5 across and 0.5 up to form the sweetheart's peak.
        LocateMid(dpP1, FNeckPt, Mid)
        LocateMid(Mid, dpP1, TopMid)

        TopMid.X = TopMid.X + dDepth
        TopMid.Y = TopMid.Y + 0.5

        ' P1, a quarter unit past dpP1, is the control point for the final arc to centre front.
        P1.X = dpP1.X + 0.25
        P1.Y = dpP1.Y

        Select Case giFBodySide
            Case 1
                FNeckPt.X = -FNeckPt.X
                dpP1.X = -dpP1.X
                Mid.X = -Mid.X
                TopMid.X = -TopMid.X
                ' On the mirrored side P1 is rebuilt from the already negated dpP1, which matches
                ' negating P1. For example, dpP1.X = -4 gives -3.75 unmirrored and 3.75 mirrored.
                P1.X = dpP1.X - 0.25
            Case Else
        End Select

        ' Outline order: shoulder to Mid, up to the peak, down to dpP1, then an arc to centre
        ' front.
        AddLineBP(FNeckPt, Mid)
        AddLineBP(Mid, TopMid)
        AddLineBP(TopMid, dpP1)
        AddArcBP(dpP1, P1, X1)

        gdpFNeckPt.X = FNeckPt.X
        gdpFNeckPt.Y = FNeckPt.Y

    End Sub

    ''' <summary>
    ''' Draws a square front neckline with rounded outer corners, using the same centre-front
    ''' layout, closure handling and button extension as the open square. It does not mirror for
    ''' giFBodySide.
    ''' </summary>
    Friend Sub DrawFrontRoundedSquareNeckline(ByVal FNeckPt As Point2d, ByVal iLayerNum As Integer, ByVal LayerColor As Color)
        Dim Mid As Point2d
        Dim dWidth As Double = 4 + udtSetting.FNeckWidth

        gActiveCAD.SetLayer(-1, iLayerNum)
        gActiveCAD.SetColor(-1, LayerColor)

        GetCfNeckPoint(CfNeckPt)

        GetExtensions(FExtension, BExtension)

        BustCupAdjustment(BustAdj)
        CenterTop.X = CfNeckPt.X
        ' Same bust-adjusted top height as the open square and teardrop styles.
        CenterTop.Y = CfNeckPt.Y + BustAdj * 2 - (udtSetting.ButtonWidth + 1)
        CfWaistPt.X = CfNeckPt.X
        CfWaistPt.Y = CenterTop.Y - udtSetting.FNeckDepth

        ' Save the TRUE CfWaist point. Otherwise the Front Waist will be Incorrect!!!
        gdpCfWaistPt.X = CfWaistPt.X
        gdpCfWaistPt.Y = CfWaistPt.Y

        LocateMid(CenterTop, CfWaistPt, Mid)

        P1.X = CfNeckPt.X - dWidth / 2
        P1.Y = CenterTop.Y
        P2.X = CfNeckPt.X - dWidth / 2
        P2.Y = CfWaistPt.Y

        dpP1.X = CfNeckPt.X - 0.5
        dpP1.Y = CfNeckPt.Y
        AddArcBP(CfNeckPt, dpP1, FNeckPt)
        gdFNeckLength = LENGTHOFARC(CfNeckPt, dpP1, FNeckPt)
        If udtStyle.UClosure = 0 Or udtStyle.UClosure = 5 Then
            AddLineBP(CfNeckPt, CenterTop)
        Else
            DrawCF(CfNeckPt, CenterTop)
        End If

        ' The top corner is rounded by cutting one unit off each edge: dpP0 is one unit in from P1
        ' along the top, and P3 one unit down the side.
        dpP0.X = P1.X + 1
        dpP0.Y = P1.Y

        P3.X = P1.X
        P3.Y = P1.Y - 1

        AddLineBP(CenterTop, dpP0)

        ' The arc control point sits a quarter unit above P3, just inside the corner.
        dpP1.X = P3.X
        dpP1.Y = P3.Y + 0.25

        AddArcBP(dpP0, dpP1, P3)

        ' The bottom corner is rounded the same way: one unit in along the bottom and one unit up
        ' the side.
        dpP0.X = P2.X + 1
        dpP0.Y = P2.Y
        dpP2.X = P2.X
        dpP2.Y = P2.Y + 1
        dpP1.X = dpP0.X - 0.25
        dpP1.Y = dpP0.Y

        AddArcBP(dpP0, dpP1, dpP2)

        ' The straight side joins the two rounded corners, and the bottom line returns to centre
        ' front.
        AddLineBP(P3, dpP2)
        AddLineBP(CfWaistPt, dpP0)

        CircleMarking(CenterTop)
        CircleMarking(CfNeckPt)
        CircleMarking(CfWaistPt)

        If udtStyle.UClosure <> 0 And udtStyle.UClosure <> 5 Then
            DrawTriangleNeckButtonExtension(CfNeckPt, BustAdj, iLayerNum, LayerColor)
        End If

    End Sub

    '***************************************************************************************************************************
    '* Draw the neck shapes for the Front Scalloped Neck Line
    '***************************************************************************************************************************
    Friend Sub DrawFrontScallopedNeckline(ByVal FNeckPt As Point2d, ByVal iLayerNum As Integer, ByVal LayerColor As Color)

        Dim Locate1 As Point2d, Locate2 As Point2d
        ' Depth of each scallop's bulge.
        Dim dDepth As Double = 0.25

        gActiveCAD.SetLayer(-1, iLayerNum)
        gActiveCAD.SetColor(-1, LayerColor)

        GetCfNeckPoint(CfNeckPt)

        ' The neck line is split into thirds; with LegLength = 6, Locate2 is 2 from centre front
        ' and Locate1 is 2 from the shoulder.
        LegLength = LINELENGTH(CfNeckPt, FNeckPt)

        Locate(CfNeckPt, FNeckPt, LegLength / 3, Locate2)
        Locate(FNeckPt, CfNeckPt, LegLength / 3, Locate1)

        ' Each scallop control point is first placed a quarter unit into its segment. LinePt then
        ' turns it by a negative right angle, giving a bulge off the straight neck line.
        Locate(CfNeckPt, Locate2, dDepth, P0)
        Locate(Locate2, Locate1, dDepth, P1)
        Locate(Locate1, FNeckPt, dDepth, P2)

        LinePt(P0, CfNeckPt, dDepth, -gdRAngle, P0)
        LinePt(P1, Locate2, dDepth, -gdRAngle, P1)
        LinePt(P2, Locate1, dDepth, -gdRAngle, P2)
        Select Case giFBodySide
            Case 1
                FNeckPt.X = -FNeckPt.X
                Locate1.X = -Locate1.X
                Locate2.X = -Locate2.X
                P0.X = -P0.X
                P1.X = -P1.X
                P2.X = -P2.X
            Case Else
        End Select

        ' Three arcs, one per third; the last is built from the shoulder end so it meets Locate1.
        AddArcBP(CfNeckPt, P0, Locate2)
        AddArcBP(Locate2, P1, Locate1)
        AddArcBP(FNeckPt, P2, Locate1)

    End Sub

    '***************************************************************************************************************************
    '* Draw the neck shapes for the Front Star Neck Line
    '***************************************************************************************************************************
    Friend Sub DrawFrontStarNeckline(ByVal FNeckPt As Point2d, ByVal iLayerNum As Integer, ByVal LayerColor As Color)

        ' Star notch height and width start at 2 and grow with the neck settings.
        Dim dHeight As Double = 2 + udtSetting.FNeckHeight
        Dim dWidth As Double = 2 + udtSetting.FNeckWidth
        Dim dpP1A As Point2d
        Dim dpP1B As Point2d
        Dim CtrArc1 As Point2d

        gActiveCAD.SetLayer(-1, iLayerNum)
        gActiveCAD.SetColor(-1, LayerColor)

        GetExtensions(FExtension, BExtension)
        GetCfNeckPoint(CfNeckPt)

        LocateMid(FNeckPt, CfNeckPt, P0)

        ' CtrArc1, the star point, is placed dWidth along the neck line from its midpoint and then
        ' rotated a negative right angle off it.
        Locate(P0, CfNeckPt, dWidth, CtrArc1)
        LinePt(P0, CtrArc1, dWidth, -gdRAngle, CtrArc1)

        ' The notch mouth spans dHeight, half on each side of the midpoint.
        Locate(P0, FNeckPt, dHeight / 2, dpP1A)
        Locate(P0, CfNeckPt, dHeight / 2, dpP1B)

        Select Case giFBodySide
            Case 1
                FNeckPt.X = -FNeckPt.X
                dpP1A.X = -dpP1A.X
                dpP1B.X = -dpP1B.X
                CtrArc1.X = -CtrArc1.X
            Case Else
        End Select

        ' Four lines: two into the star point and two along the neck line from each end to the
        ' notch mouth.
        AddLineBP(dpP1A, CtrArc1)
        AddLineBP(CtrArc1, dpP1B)
        AddLineBP(FNeckPt, dpP1A)
        AddLineBP(CfNeckPt, dpP1B)

    End Sub

    '***************************************************************************************************************************
    '* Draw the neck shapes for the Front Teardrop Neckline
    '***************************************************************************************************************************
    Friend Sub DrawFrontTeardropNeckline(ByVal FNeckPt As Point2d, ByVal iLayerNum As Integer, ByVal LayerColor As Color)

        Dim MidPoint As New Point2d
        ' Horizontal reach of the teardrop's widest point from centre front.
        Dim dWidth As Double = 2

        gActiveCAD.SetLayer(-1, iLayerNum)
        gActiveCAD.SetColor(-1, LayerColor)

        GetCfNeckPoint(CfNeckPt)

        'Calculate Extensions
        GetExtensions(FExtension, BExtension)

        BustCupAdjustment(BustAdj)
        CenterTop.X = CfNeckPt.X
        CenterTop.Y = CfNeckPt.Y + BustAdj * 2 - (udtSetting.ButtonWidth + 1)
        CfWaistPt.X = CfNeckPt.X
        CfWaistPt.Y = CenterTop.Y - udtSetting.FNeckDepth

        ' Save the TRUE CfWaist point. Otherwise the Front Waist will be Incorrect!!!
        gdpCfWaistPt.X = CfWaistPt.X
        gdpCfWaistPt.Y = CfWaistPt.Y

        Dim dpP1 As New Point2d

        dpP1.X = CfNeckPt.X - 0.5
        dpP1.Y = CfNeckPt.Y

        LocateMid(CenterTop, CfWaistPt, MidPoint)

        ' P2 is the widest point at the opening's mid-height; P1, a quarter unit off the bottom
        ' point, shapes the lower arc.
        P2.X = CfNeckPt.X - dWidth
        P2.Y = MidPoint.Y
        P1.X = CfWaistPt.X - 0.25
        P1.Y = CfWaistPt.Y

        Select Case giFBodySide
            Case 1
                FNeckPt.X = -FNeckPt.X
                dpP1.X = -dpP1.X
                P1.X = -P1.X
                P2.X = -P2.X
            Case Else
        End Select

        AddArcBP(CfNeckPt, dpP1, FNeckPt)
        gdFNeckLength = LENGTHOFARC(CfNeckPt, dpP1, FNeckPt)
        If udtStyle.UClosure = 0 Or udtStyle.UClosure = 5 Then
            AddLineBP(CfNeckPt, CenterTop)
        Else
            DrawCF(CfNeckPt, CenterTop)
        End If

        ' Upper side straight, lower side curved, meeting at P2.
        AddLineBP(CenterTop, P2)
        AddArcBP(CfWaistPt, P1, P2)

        CircleMarking(CenterTop)
        CircleMarking(CfNeckPt)
        CircleMarking(CfWaistPt)

        If udtStyle.UClosure <> 0 And udtStyle.UClosure <> 5 Then
            DrawTriangleNeckButtonExtension(CfNeckPt, BustAdj, iLayerNum, LayerColor)
        End If

    End Sub

    '***************************************************************************************************************************
    '* Draw the neck shapes for the Front Tunic
    '***************************************************************************************************************************
    Friend Sub DrawFrontTunicNeckline(ByVal FNeckPt As Point2d, ByVal iLayerNum As Integer, ByVal LayerColor As Color)

        Dim dWidth As Double = 0.5
        Dim dpTop As New Point2d
        Dim dpP2 As New Point2d

        gActiveCAD.SetLayer(-1, iLayerNum)
        gActiveCAD.SetColor(-1, LayerColor)

        GetCfNeckPoint(CfNeckPt)

        ' The tunic's top point starts half a unit off centre front, moved by FNeckWidth, at half
        ' a unit below udtMeas.Cf plus FNeckHeight.
        dpTop.X = CfNeckPt.X - dWidth + udtSetting.FNeckWidth
        dpTop.Y = udtMeas.Cf - 0.5 + udtSetting.FNeckHeight

        ' dpP2 stays at dpTop's X, half a unit above the centre-front neck, and splits the slit
        ' marking into two parts.
        dpP2.X = dpTop.X
        dpP2.Y = CfNeckPt.Y + dWidth

        Select Case giFBodySide
            Case 1
                FNeckPt.X = -FNeckPt.X
                dpTop.X = -dpTop.X
                dpP2.X = -dpP2.X
                ' For the "Raglan" style the arc control point lies a quarter unit along the top
                ' edge. Otherwise it lies a quarter unit below the shoulder neck point. The sign
                ' of the 0.25 flips with the side so both sides curve alike.
                Select Case udtStyleText.UStyle
                    Case "Raglan"
                        dpP1.X = dpTop.X + 0.25
                        dpP1.Y = dpTop.Y
                    Case Else
                        dpP1.X = FNeckPt.X
                        dpP1.Y = FNeckPt.Y - 0.25
                End Select
            Case Else
                Select Case udtStyleText.UStyle
                    Case "Raglan"
                        dpP1.X = dpTop.X - 0.25
                        dpP1.Y = dpTop.Y
                    Case Else
                        dpP1.X = FNeckPt.X
                        dpP1.Y = FNeckPt.Y - 0.25
                End Select
        End Select

        AddArcBP(dpTop, dpP1, FNeckPt)

        ' The neck length is taken on the mirrored points, since mirroring happened above.
        gdFNeckLength = LENGTHOFARC(dpTop, dpP1, FNeckPt)

        DrawMarkings(dpTop, dpP2)
        DrawMarkings(dpP2, CfNeckPt)

        ' dpP0 is the centre-front point at the top height; the line to it closes the top edge.
        dpP0.X = CfNeckPt.X
        dpP0.Y = dpTop.Y
        AddLineBP(dpTop, dpP0)
        DrawMarkings(CfNeckPt, dpP0)

        ' A positive SeamAll adds one more marking that runs up from dpP0 by the seam allowance;
        ' zero or less draws nothing extra.
        If udtSetting.SeamAll > 0 Then
            dpP1.X = CfNeckPt.X
            dpP1.Y = dpTop.Y + udtSetting.SeamAll
            DrawMarkings(dpP0, dpP1)
        End If

    End Sub

End Module
