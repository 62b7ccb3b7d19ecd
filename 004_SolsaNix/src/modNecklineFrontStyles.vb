' Draws the front neckline outline of a bodice pattern, with one Friend Sub per neckline style,
' all through the shared gActiveCAD object. Each Sub sets the layer and colour first, then reads
' the centre-front neck point with GetCfNeckPoint. It builds its construction points from fixed
' offsets plus the udtSetting adjustments and draws them with AddLineBP and AddArcBP. Many styles
' then store results in gdFNeckLength, gdpFNeckPt or gdpCfWaistPt for later drafting steps, and
' several negate X coordinates when giFBodySide is 1. The module-level points are scratch storage
' shared by all styles, and each Sub sets the ones it draws with before using them.
#Region " Option Statements "

Option Explicit On
Option Strict On

#End Region

Friend Module modNecklineFrontStyles
#Region " Local Variables "

    ''' <summary>
    ''' Scratch points reused by every style Sub, so a value left here by one call has no meaning to
    ''' the next.
    ''' </summary>
    Dim dpP0, dpP1, dpP2 As Point2d
    Dim P0, P1, P2, P3 As Point2d
    Dim CenterTop, CenterBottom As Point2d
    Dim FExtension, BExtension As Double
    ''' <summary>
    ''' Scratch length that holds whatever distance the current style needs, an arc length in one
    ''' place and a straight distance in another.
    ''' </summary>
    Dim LegLength As Double
    ''' <summary>
    ''' CfNeckPt is refilled by GetCfNeckPoint at the start of each Sub. CfWaistPt is the lowest
    ''' centre-front point of styles that open downward, and it is copied into gdpCfWaistPt.
    ''' </summary>
    Dim CfNeckPt, CfWaistPt As Point2d
#End Region

    ''' <summary>
    ''' Builds a bell shape from three arcs: shoulder neck point to the peak P0, then P0 down to
    ''' dpP0, then dpP0 to the centre-front neck. The horizontal anchor comes from the global
    ''' gdpFNeckPt, not the FNeckPt argument. No neck length or globals are updated.
    ''' </summary>
    Friend Sub DrawFrontBellNeckline(ByVal FNeckPt As Point2d,
                ByVal iLayerNum As Integer,
                    ByVal LayerColor As Color)

        gActiveCAD.SetLayer(-1, iLayerNum)
        gActiveCAD.SetColor(-1, LayerColor)

        GetCfNeckPoint(CfNeckPt)

        ' The peak sits 2 above the centre-front neck plus FNeckHeight. For example, with
        ' CfNeckPt.Y 20 and FNeckHeight 0, P0.Y is 22 and the first arc's guide point is at 23.
        P0.X = gdpFNeckPt.X + 0.5 - udtSetting.FNeckWidth
        P0.Y = CfNeckPt.Y + 2 + udtSetting.FNeckHeight

        dpP1.X = gdpFNeckPt.X + 0.625 - udtSetting.FNeckWidth
        dpP1.Y = P0.Y + 1

        AddArcBP(FNeckPt, dpP1, P0)

        ' Shoulder point of the bell, 0.5 from centre front and 1 above the neck point.
        dpP0.X = CfNeckPt.X - 0.5
        dpP0.Y = CfNeckPt.Y + 1

        dpP1.X = CfNeckPt.X - 1.0
        dpP1.Y = dpP0.Y
        AddArcBP(dpP0, dpP1, P0)

        dpP1.X = CfNeckPt.X - 0.25
        dpP1.Y = CfNeckPt.Y
        AddArcBP(CfNeckPt, dpP1, dpP0)

    End Sub

    ''' <summary>
    ''' Draws a zig-zag of four straight lines: shoulder to CenterTop, a point 0.5 from centre front
    ''' to CenterTop, the same point to CenterBottom, and the centre-front waist point to
    ''' CenterBottom.
    ''' </summary>
    Friend Sub DrawFrontDoublePointedNeckline(ByVal FNeckPt As Point2d,
                ByVal iLayerNum As Integer,
                    ByVal LayerColor As Color)

        gActiveCAD.SetLayer(-1, iLayerNum)
        gActiveCAD.SetColor(-1, LayerColor)

        GetCfNeckPoint(CfNeckPt)

        GetExtensions(FExtension, BExtension)

        ' CenterTop is placed from gdpFNeckPt, and CenterBottom is 1 further along X and half the
        ' depth lower. With CfNeckPt.Y 20, FNeckHeight 0 and FNeckDepth 4, CenterTop.Y is 20 and
        ' CenterBottom.Y is 18.
        CenterTop.X = gdpFNeckPt.X - 1.0 - udtSetting.FNeckWidth
        CenterTop.Y = CfNeckPt.Y + udtSetting.FNeckHeight

        dpP1.X = CfNeckPt.X - 0.5
        dpP1.Y = CenterTop.Y

        CenterBottom.X = CenterTop.X + 1.0
        CenterBottom.Y = CenterTop.Y - (udtSetting.FNeckDepth / 2.0)

        ' The centre-front end drops to CenterBottom's height, and that point is published as
        ' gdpCfWaistPt.
        CfWaistPt.X = CfNeckPt.X
        CfWaistPt.Y = CenterBottom.Y

        gdpCfWaistPt.X = CfWaistPt.X
        gdpCfWaistPt.Y = CfWaistPt.Y

        AddLineBP(FNeckPt, CenterTop)
        AddLineBP(dpP1, CenterTop)
        AddLineBP(dpP1, CenterBottom)
        AddLineBP(CfWaistPt, CenterBottom)
    End Sub

    ''' <summary>
    ''' Draws a heart opening hung below a curved neck: the arc from centre front to shoulder, a
    ''' drop of 3 down centre front, then an arc and a line forming one lobe 3 in from centre front.
    ''' </summary>
    Friend Sub DrawFrontHeartNeckline(ByVal FNeckPt As Point2d,
                ByVal iLayerNum As Integer,
                    ByVal LayerColor As Color)

        Const Cf As Double = 3.0
        Const Cf2 As Double = 6.0

        Dim PtMid As Point2d
        Dim BustAdj As Double

        gActiveCAD.SetLayer(-1, iLayerNum)
        gActiveCAD.SetColor(-1, LayerColor)

        BustCupAdjustment(BustAdj)

        GetCfNeckPoint(CfNeckPt)

        ' With CfNeckPt.Y 20, CenterTop.Y is 17 and CfWaistPt.Y is 11; P2 takes PtMid's height
        ' from LocateMid between them.
        CenterTop.X = CfNeckPt.X
        CenterTop.Y = CfNeckPt.Y - Cf
        CfWaistPt.X = CfNeckPt.X
        CfWaistPt.Y = CenterTop.Y - Cf2
        LocateMid(CenterTop, CfWaistPt, PtMid)
        gdpCfWaistPt.X = CfWaistPt.X
        gdpCfWaistPt.Y = CfWaistPt.Y
        dpP1.X = CfNeckPt.X - 0.5
        dpP1.Y = CfNeckPt.Y

        AddArcBP(CfNeckPt, dpP1, FNeckPt)
        ' Neck length is the length of the same arc just drawn, so the two must stay in step if
        ' the arc changes.
        gdFNeckLength = LENGTHOFARC(CfNeckPt, dpP1, FNeckPt)

        ' Closure codes 0 and 4 get a plain centre-front line; every other code gets DrawCF plus a
        ' button extension, and the second test is the exact complement of this one.
        If udtStyle.UClosure = 0 Or udtStyle.UClosure = 4 Then
            AddLineBP(CfNeckPt, CenterTop)
        Else
            DrawCF(CfNeckPt, CenterTop)
        End If

        P1.X = CfNeckPt.X - 0.25
        P1.Y = CenterTop.Y + 0.25
        P2.X = CfNeckPt.X - Cf
        P2.Y = PtMid.Y

        AddArcBP(CenterTop, P1, P2)
        AddLineBP(CfWaistPt, P2)

        If Not udtStyle.UClosure = 0 And Not udtStyle.UClosure = 4 Then
            DrawTriangleNeckButtonExtension(BustAdj)
        End If
    End Sub

    ''' <summary>
    ''' Draws a triangular opening below the curved neck: a horizontal edge 3 in from CenterTop and
    ''' a slanted edge back to the centre-front waist point.
    ''' </summary>
    Friend Sub DrawFrontInvertedTriangleNeckline(ByVal FNeckPt As Point2d,
                ByVal iLayerNum As Integer,
                    ByVal LayerColor As Color)

        Const Cf As Double = 3.0


        Dim BustAdj As Double

        gActiveCAD.SetLayer(-1, iLayerNum)
        gActiveCAD.SetColor(-1, LayerColor)

        BustCupAdjustment(BustAdj)

        GetCfNeckPoint(CfNeckPt)

        GetExtensions(FExtension, BExtension)

        CenterTop.X = CfNeckPt.X
        ' Unlike the other styles, this height is taken from udtMeas.Cf rather than from CfNeckPt.
        ' For example, Cf 15, BustAdj 0.25 and ButtonWidth 1 give 15 - 0.5 + 0.5 - 2 = 13.
        CenterTop.Y = udtMeas.Cf - 0.5 + (BustAdj * 2) - (udtSetting.ButtonWidth + 1)
        CfWaistPt.X = CfNeckPt.X
        CfWaistPt.Y = CenterTop.Y - udtSetting.FNeckDepth
        gdpCfWaistPt.X = CfWaistPt.X
        gdpCfWaistPt.Y = CfWaistPt.Y
        dpP1.X = CfNeckPt.X - 0.5
        dpP1.Y = CfNeckPt.Y

        AddArcBP(CfNeckPt, dpP1, FNeckPt)
        gdFNeckLength = LENGTHOFARC(CfNeckPt, dpP1, FNeckPt)

        If udtStyle.UClosure = 0 Or udtStyle.UClosure = 4 Then
            AddLineBP(CfNeckPt, CenterTop)
        Else
            DrawCF(CfNeckPt, CenterTop)
        End If

        P1.X = CfNeckPt.X - Cf
        P1.Y = CenterTop.Y
        AddLineBP(CenterTop, P1)
        AddLineBP(CfWaistPt, P1)

        If Not udtStyle.UClosure = 0 And Not udtStyle.UClosure = 4 Then
            DrawTriangleNeckButtonExtension(BustAdj)
        End If

    End Sub

    ''' <summary>
    ''' Draws a notched V. A point PtC is offset from the midpoint of the straight
    ''' shoulder-to-centre line by Wd, and two legs Ht/2 either side of that midpoint meet it.
    ''' </summary>
    Friend Sub DrawFrontNotchedVeeNeckline(ByVal FNeckPt As Point2d,
                ByVal iLayerNum As Integer,
                    ByVal LayerColor As Color)

        Dim Ht As Double = 1.0 + udtSetting.FNeckHeight
        Dim Wd As Double = 2.0 + udtSetting.FNeckWidth
        Dim PtP, PtN, PtC As Point2d
        Dim PtNeck As Point2d

        gActiveCAD.SetLayer(-1, iLayerNum)
        gActiveCAD.SetColor(-1, LayerColor)

        GetExtensions(FExtension, BExtension)
        GetCfNeckPoint(CfNeckPt)

        ' P0 is LocateMid's point between the two neck points. LinePt turns the Wd step by
        ' -gdRAngle so PtC is set off from the neck line instead of along it.
        LocateMid(FNeckPt, CfNeckPt, P0)
        Locate(P0, CfNeckPt, Wd, PtC)
        LinePt(P0, PtC, Wd, -gdRAngle, PtC)
        Locate(P0, FNeckPt, Ht / 2, PtP)
        Locate(P0, CfNeckPt, Ht / 2, PtN)
        PtNeck.X = CfNeckPt.X - 0.5
        PtNeck.Y = CfNeckPt.Y

        ' For side 1 every X except CfNeckPt's is negated, so the shape mirrors across the
        ' centre-front line while still ending at the unmirrored centre-front point.
        If giFBodySide = 1 Then
            FNeckPt.X = -FNeckPt.X
            PtP.X = -PtP.X
            PtN.X = -PtN.X
            PtC.X = -PtC.X
            PtNeck.X = -PtNeck.X
        End If

        AddLineBP(FNeckPt, PtP)
        AddLineBP(PtP, PtC)
        AddLineBP(PtN, PtC)
        AddLineBP(PtN, PtNeck)
        AddLineBP(PtNeck, CfNeckPt)
        ' Neck length here is the straight chord between the neck points, and gdpFNeckPt takes the
        ' possibly mirrored shoulder point.
        gdFNeckLength = LINELENGTH(CfNeckPt, FNeckPt)
        gdpFNeckPt.X = FNeckPt.X
        gdpFNeckPt.Y = FNeckPt.Y


    End Sub

    ''' <summary>
    ''' Draws an oval opening below the curved neck, made of two arcs that meet at PtClp_3, one
    ''' OvDepth in from centre front.
    ''' </summary>
    Friend Sub DrawFrontOvalNeckline(ByVal FNeckPt As Point2d,
                ByVal iLayerNum As Integer,
                    ByVal LayerColor As Color)

        Dim BustAdj As Double
        Dim PtTop, PtBottom As Point2d
        Dim PtClp_3 As Point2d
        Dim OvDepth As Double

        OvDepth = udtSetting.FNeckDepth

        gActiveCAD.SetLayer(-1, iLayerNum)
        gActiveCAD.SetColor(-1, LayerColor)

        GetExtensions(FExtension, BExtension)
        GetCfNeckPoint(CfNeckPt)

        BustCupAdjustment(BustAdj)
        PtTop.X = CfNeckPt.X
        ' With CfNeckPt.Y 20, ButtonWidth 1 and depth 4, PtTop.Y is 18, PtBottom.Y and CfWaistPt.Y
        ' are 14, and PtClp_3 sits 4 in at Y 16.
        PtTop.Y = CfNeckPt.Y - (udtSetting.ButtonWidth + 1.0)
        PtBottom.X = CfNeckPt.X
        PtBottom.Y = PtTop.Y - OvDepth
        PtClp_3.X = CfNeckPt.X - OvDepth
        PtClp_3.Y = PtTop.Y - (OvDepth / 2.0)

        CfWaistPt.X = CfNeckPt.X
        CfWaistPt.Y = PtBottom.Y
        gdpCfWaistPt.X = CfWaistPt.X
        gdpCfWaistPt.Y = CfWaistPt.Y

        dpP1.X = CfNeckPt.X - 0.5
        dpP1.Y = CfNeckPt.Y

        AddArcBP(CfNeckPt, dpP1, FNeckPt)
        gdFNeckLength = LENGTHOFARC(CfNeckPt, dpP1, FNeckPt)

        If udtStyle.UClosure = 0 Or udtStyle.UClosure = 4 Then
            AddLineBP(CfNeckPt, PtTop)
        Else
            DrawCF(CfNeckPt, PtTop)
        End If

        ' dpP1 is reused as the guide point for each arc, 0.5 in from the arc's centre-front end.
        dpP1.X = CfNeckPt.X - 0.5
        dpP1.Y = PtTop.Y

        AddArcBP(PtTop, dpP1, PtClp_3)

        dpP1.X = PtBottom.X - 0.5
        dpP1.Y = PtBottom.Y

        AddArcBP(PtBottom, dpP1, PtClp_3)

        If Not udtStyle.UClosure = 0 And Not udtStyle.UClosure = 4 Then
            DrawTriangleNeckButtonExtension(BustAdj)
        End If

    End Sub

    ''' <summary>
    ''' Draws a rectangular opening: a top edge from CenterTop, a vertical side Wd/2 from centre
    ''' front, and a bottom edge back to the waist point.
    ''' </summary>
    Friend Sub DrawFrontOpenSquareNeckline(ByVal FNeckPt As Point2d,
            ByVal iLayerNum As Integer,
                ByVal LayerColor As Color)

        Dim Wd As Double = 4.0 + udtSetting.FNeckWidth
        Dim PtMid As Point2d
        Dim BustAdj As Double

        gActiveCAD.SetLayer(-1, iLayerNum)
        gActiveCAD.SetColor(-1, LayerColor)

        BustCupAdjustment(BustAdj)
        GetCfNeckPoint(CfNeckPt)

        GetExtensions(FExtension, BExtension)

        CenterTop.X = CfNeckPt.X
        ' Twice the bust adjustment raises the top, and the button width plus 1 lowers it. With
        ' BustAdj 0 and ButtonWidth 1, the top is 2 below the neck point.
        CenterTop.Y = CfNeckPt.Y + (BustAdj * 2) - (udtSetting.ButtonWidth + 1)
        CfWaistPt.X = CfNeckPt.X
        CfWaistPt.Y = CenterTop.Y - udtSetting.FNeckDepth
        gdpCfWaistPt.X = CfWaistPt.X
        gdpCfWaistPt.Y = CfWaistPt.Y
        LocateMid(CenterTop, CfWaistPt, PtMid)
        ' With FNeckWidth 0, Wd is 4, so both side corners sit 2 in from centre front.
        P1.X = CfNeckPt.X - (Wd / 2)
        P1.Y = CenterTop.Y
        P2.X = CfNeckPt.X - (Wd / 2)
        P2.Y = CfWaistPt.Y
        dpP1.X = CfNeckPt.X - 0.5
        dpP1.Y = CfNeckPt.Y

        AddArcBP(CfNeckPt, dpP1, FNeckPt)
        gdFNeckLength = LENGTHOFARC(CfNeckPt, dpP1, FNeckPt)

        If udtStyle.UClosure = 0 Or udtStyle.UClosure = 4 Then
            AddLineBP(CfNeckPt, CenterTop)
        Else
            DrawCF(CfNeckPt, CenterTop)
        End If

        AddLineBP(CenterTop, P1)
        AddLineBP(P1, P2)
        AddLineBP(CfWaistPt, P2)

        If Not udtStyle.UClosure = 0 And Not udtStyle.UClosure = 4 Then
            DrawTriangleNeckButtonExtension(BustAdj)
        End If

    End Sub

    ''' <summary>
    ''' Draws a petal opening whose depth comes from FrontFinLength. An arc from PtArc runs to the
    ''' shoulder, and two arcs meet at P2 to form the petal between PtArc and LocW.
    ''' </summary>
    Friend Sub DrawFrontPetalNeckline(ByVal FNeckPt As Point2d,
            ByVal FrontFinLength As Double,
                ByVal iLayerNum As Integer,
                    ByVal LayerColor As Color)

        Const Cf As Double = 3.0

        Dim PtQtr, PtArc As Point2d
        Dim LocW As Point2d

        gActiveCAD.SetLayer(-1, iLayerNum)
        gActiveCAD.SetColor(-1, LayerColor)

        ' Lengths 0, 1 and 3 zero the fin length, so CfWaistPt starts at Y 0 before LocateMid
        ' reassigns it; lengths 2 and 4 keep the passed value.
        Select Case udtStyle.ULength
            Case 0, 1, 3
                FrontFinLength = 0
            Case 2, 4
        End Select

        GetExtensions(FExtension, BExtension)
        GetCfNeckPoint(CfNeckPt)
        dpP1.X = CfNeckPt.X - 0.5
        dpP1.Y = CfNeckPt.Y
        LegLength = LENGTHOFARC(CfNeckPt, dpP1, FNeckPt)

        ' PtArc and P1 are taken along the neck arc at 1.0 and 1.25 by LocatePtArc. The recorded
        ' neck length covers only the part from PtArc to the shoulder.
        LocatePtArc(CfNeckPt, dpP1, FNeckPt, 1.0, PtArc)
        LocatePtArc(CfNeckPt, dpP1, FNeckPt, 1.25, P1)
        gdFNeckLength = LENGTHOFARC(PtArc, P1, FNeckPt)

        CfWaistPt.X = CfNeckPt.X
        CfWaistPt.Y = FrontFinLength
        LocateMid(CfNeckPt, CfWaistPt, CfWaistPt)
        gdpCfWaistPt.X = CfWaistPt.X
        gdpCfWaistPt.Y = CfWaistPt.Y
        LegLength = LINELENGTH(CfNeckPt, CfWaistPt)
        ' PtQtr comes from Locate with a quarter of the centre-front leg length. LocW is 0.25 in
        ' from centre front at that height, where the petal's lower edge starts.
        Locate(CfNeckPt, CfWaistPt, LegLength / 4.0, PtQtr)
        LocW.X = CfNeckPt.X - 0.25
        LocW.Y = PtQtr.Y
        LocateMid(PtArc, LocW, P0)
        ' P2 is derived from P0 with a step of 3 turned by gdRAngle; it is the tip shared by both
        ' petal arcs.
        Locate(P0, PtArc, Cf, P2)
        LinePt(P0, P2, Cf, gdRAngle, P2)

        AddArcBP(PtArc, P1, FNeckPt)
        dpP1.X = CfWaistPt.X - 0.25
        dpP1.Y = CfWaistPt.Y + 0.25
        AddArcBP(CfWaistPt, dpP1, LocW)
        dpP1.X = PtArc.X - 1.0
        dpP1.Y = PtArc.Y - 0.25
        AddArcBP(PtArc, dpP1, P2)
        dpP1.X = LocW.X - 1.0
        dpP1.Y = LocW.Y - 0.25
        AddArcBP(LocW, dpP1, P2)
    End Sub

    ''' <summary>
    ''' Draws a single point joined by straight lines to both neck points. Its position comes from
    ''' gdpFNeckPt, so it depends on that global having been set earlier.
    ''' </summary>
    Friend Sub DrawFrontPointedNeckline(ByVal FNeckPt As Point2d,
            ByVal iLayerNum As Integer,
                    ByVal LayerColor As Color)

        gActiveCAD.SetLayer(-1, iLayerNum)
        gActiveCAD.SetColor(-1, LayerColor)

        GetCfNeckPoint(CfNeckPt)
        GetExtensions(FExtension, BExtension)

        dpP1.X = gdpFNeckPt.X - 0.5 + udtSetting.FNeckWidth
        dpP1.Y = CfNeckPt.Y + 1.0 + udtSetting.FNeckHeight

        AddLineBP(FNeckPt, dpP1)
        AddLineBP(CfNeckPt, dpP1)

    End Sub

    ''' <summary>
    ''' Draws a point Ht below the centre-front neck and Wd along X from the shoulder. With
    ''' FNeckHeight 0 and FNeckWidth 0, that is 2 down and 1 across.
    ''' </summary>
    Friend Sub DrawFrontPointedUpNeckline(ByVal FNeckPt As Point2d,
                ByVal iLayerNum As Integer,
                    ByVal LayerColor As Color)

        Dim PtP As Point2d
        Dim Ht As Double = 2.0 + udtSetting.FNeckHeight
        Dim Wd As Double = 1.0 + udtSetting.FNeckWidth


        gActiveCAD.SetLayer(-1, iLayerNum)
        gActiveCAD.SetColor(-1, LayerColor)

        GetCfNeckPoint(CfNeckPt)

        PtP.X = FNeckPt.X + Wd
        PtP.Y = CfNeckPt.Y - Ht

        ' The mirrored branch draws from a negated copy of the shoulder point and leaves
        ' gdFNeckLength and gdpFNeckPt untouched. Only the unmirrored branch updates them.
        If giFBodySide = 1 Then
            dpP0.X = -FNeckPt.X
            dpP0.Y = FNeckPt.Y
            PtP.X = -PtP.X
            AddLineBP(dpP0, PtP)
            AddLineBP(PtP, CfNeckPt)
        Else
            AddLineBP(FNeckPt, PtP)
            AddLineBP(PtP, CfNeckPt)
            gdFNeckLength = LINELENGTH(CfNeckPt, FNeckPt)
            gdpFNeckPt.X = FNeckPt.X
            gdpFNeckPt.Y = FNeckPt.Y
        End If

    End Sub

    ''' <summary>
    ''' Draws a step-shaped notch: a line from the shoulder to PtP, a horizontal line to PtN, and a
    ''' line to the centre-front neck.
    ''' </summary>
    Friend Sub DrawFrontNotchedSquareNeckline(ByVal FNeckPt As Point2d,
            ByVal iLayerNum As Integer,
                ByVal LayerColor As Color)

        Dim PtP, PtN As Point2d
        Dim Ht As Double, Wd As Double

        Wd = 2.0 + udtSetting.FNeckWidth
        Ht = 3.0 + udtSetting.FNeckHeight

        gActiveCAD.SetLayer(-1, iLayerNum)
        gActiveCAD.SetColor(-1, LayerColor)

        GetCfNeckPoint(CfNeckPt)

        PtP.X = gdpFNeckPt.X + 1.0 + udtSetting.FNeckWidth
        PtP.Y = CfNeckPt.Y + udtSetting.FNeckHeight
        ' Locate is given PtP both as start and as output, so the start point is relocated toward
        ' the shoulder by Ht.
        Locate(PtP, FNeckPt, Ht, PtP)

        dpP0.X = CfNeckPt.X
        dpP0.Y = PtP.Y

        ' dpP0 is on centre front at PtP's height, so LegLength is the horizontal run. A run of 3
        ' puts PtN 1.5 from centre front.
        LegLength = LINELENGTH(dpP0, PtP)
        PtN.X = CfNeckPt.X - (LegLength / 2.0)
        PtN.Y = PtP.Y

        ' The mirrored branch rebuilds PtP from the negated shoulder X and draws only two lines
        ' without PtN or any global updates.
        If giFBodySide = 1 Then
            dpP0.X = -FNeckPt.X
            dpP0.Y = FNeckPt.Y
            PtP.X = -FNeckPt.X - 1.0 - udtSetting.FNeckWidth
            PtP.Y = CfNeckPt.Y + udtSetting.FNeckHeight
            AddLineBP(dpP0, PtP)
            AddLineBP(CfNeckPt, PtP)
        Else
            AddLineBP(FNeckPt, PtP)
            gdFNeckLength = LINELENGTH(FNeckPt, PtP)
            AddLineBP(PtP, PtN)
            AddLineBP(CfNeckPt, PtN)
            gdpFNeckPt.X = FNeckPt.X
            gdpFNeckPt.Y = FNeckPt.Y
        End If

    End Sub

    ''' <summary>
    ''' Draws a pointed sweetheart: lines from the shoulder through PtN and a bumped-out PtS to PtP,
    ''' then an arc from PtP to centre front.
    ''' </summary>
    Friend Sub DrawFrontPointedSweetheartNeckline(ByVal FNeckPt As Point2d,
            ByVal iLayerNum As Integer,
                ByVal LayerColor As Color)

        Const Cf As Double = 1.5

        ' This local CfNeckPt hides the module field, so this style leaves the shared point
        ' unchanged.
        Dim CfNeckPt, PtP, PtN, PtS As Point2d

        gActiveCAD.SetLayer(-1, iLayerNum)
        gActiveCAD.SetColor(-1, LayerColor)

        GetCfNeckPoint(CfNeckPt)

        PtP.X = gdpFNeckPt.X + 0.5 + udtSetting.FNeckWidth
        ' PtP's height comes from udtMeas.Cf less the neck depth, plus 2 and FNeckHeight,
        ' independent of the CfNeckPt just read.
        PtP.Y = udtMeas.Cf - udtSetting.FNeckDepth + 2 + udtSetting.FNeckHeight

        LocateMid(PtP, FNeckPt, PtN)
        LocateMid(PtN, PtP, PtS)
        ' PtS is pushed 1.5 along X and 0.5 up from the point LocateMid gives, which creates the
        ' sweetheart bump.
        PtS.X = PtS.X + Cf
        PtS.Y = PtS.Y + 0.5
        P1.X = PtP.X + 0.25
        P1.Y = PtP.Y

        If giFBodySide = 1 Then
            FNeckPt.X = -FNeckPt.X
            PtP.X = -PtP.X
            PtN.X = -PtN.X
            PtS.X = -PtS.X
            ' After PtP is negated, subtracting 0.25 puts P1 at the mirror image of its unmirrored
            ' position.
            P1.X = PtP.X - 0.25
        End If

        AddLineBP(FNeckPt, PtN)
        AddLineBP(PtN, PtS)
        AddLineBP(PtS, PtP)
        AddArcBP(PtP, P1, CfNeckPt)
        gdpFNeckPt.X = FNeckPt.X
        gdpFNeckPt.Y = FNeckPt.Y
    End Sub

    ''' <summary>
    ''' Draws the open-square opening with both outer corners replaced by arcs whose legs are 1
    ''' long.
    ''' </summary>
    Friend Sub DrawFrontRoundedSquareNeckline(ByVal FNeckPt As Point2d,
            ByVal iLayerNum As Integer,
                ByVal LayerColor As Color)

        Dim BustAdj As Double
        Dim PtMid As Point2d
        Dim Wd As Double = 4.0 + udtSetting.FNeckWidth

        gActiveCAD.SetLayer(-1, iLayerNum)
        gActiveCAD.SetColor(-1, LayerColor)

        GetCfNeckPoint(CfNeckPt)
        GetExtensions(FExtension, BExtension)
        BustCupAdjustment(BustAdj)

        CenterTop.X = CfNeckPt.X
        CenterTop.Y = CfNeckPt.Y + (BustAdj * 2) - (udtSetting.ButtonWidth + 1)
        CfWaistPt.X = CfNeckPt.X
        CfWaistPt.Y = CenterTop.Y - udtSetting.FNeckDepth
        gdpCfWaistPt.X = CfWaistPt.X
        gdpCfWaistPt.Y = CfWaistPt.Y
        LocateMid(CenterTop, CfWaistPt, PtMid)
        P1.X = CfNeckPt.X - (Wd / 2)
        P1.Y = CenterTop.Y
        P2.X = CfNeckPt.X - (Wd / 2)
        P2.Y = CfWaistPt.Y
        dpP1.X = CfNeckPt.X - 0.5
        dpP1.Y = CfNeckPt.Y
        AddArcBP(CfNeckPt, dpP1, FNeckPt)
        gdFNeckLength = LENGTHOFARC(CfNeckPt, dpP1, FNeckPt)

        If udtStyle.UClosure = 0 Or udtStyle.UClosure = 4 Then
            AddLineBP(CfNeckPt, CenterTop)
        Else
            DrawCF(CfNeckPt, CenterTop)
        End If

        ' The top corner is cut from dpP0, 1 toward centre front from P1, to P3, 1 below P1. The
        ' bottom corner runs from 1 toward centre front to 1 above P2, so a straight side remains
        ' only when FNeckDepth exceeds 2.
        dpP0.X = P1.X + 1
        dpP0.Y = P1.Y
        P3.X = P1.X
        P3.Y = P1.Y - 1

        AddLineBP(CenterTop, dpP0)
        dpP1.X = P3.X
        dpP1.Y = P3.Y + 0.25
        AddArcBP(dpP0, dpP1, P3)
        dpP0.X = P2.X + 1
        dpP0.Y = P2.Y
        dpP2.X = P2.X
        dpP2.Y = P2.Y + 1
        dpP1.X = dpP0.X - 0.25
        dpP1.Y = dpP0.Y
        AddArcBP(dpP0, dpP1, dpP2)
        AddLineBP(P3, dpP2)
        AddLineBP(CfWaistPt, dpP0)

        If Not udtStyle.UClosure = 0 And Not udtStyle.UClosure = 4 Then
            DrawTriangleNeckButtonExtension(BustAdj)
        End If

    End Sub

    ''' <summary>
    ''' Splits the straight neck line into thirds at PtB and PtA and draws three arcs. Each arc's
    ''' guide point is 0.25 along its span, then turned off the line by -gdRAngle.
    ''' </summary>
    Friend Sub DrawFrontScallopedNeckline(ByVal FNeckPt As Point2d,
            ByVal iLayerNum As Integer,
                ByVal LayerColor As Color)

        Const Cf As Double = 0.25

        Dim PtA, PtB As Point2d

        gActiveCAD.SetLayer(-1, iLayerNum)
        gActiveCAD.SetColor(-1, LayerColor)

        GetCfNeckPoint(CfNeckPt)

        LegLength = LINELENGTH(CfNeckPt, FNeckPt)
        Locate(CfNeckPt, FNeckPt, LegLength / 3.0, PtB)
        Locate(FNeckPt, CfNeckPt, LegLength / 3.0, PtA)
        Locate(CfNeckPt, PtB, Cf, P0)
        Locate(PtB, PtA, Cf, P1)
        Locate(PtA, FNeckPt, Cf, P2)
        LinePt(P0, CfNeckPt, Cf, -gdRAngle, P0)
        LinePt(P1, PtB, Cf, -gdRAngle, P1)
        LinePt(P2, PtA, Cf, -gdRAngle, P2)

        ' CfNeckPt is not negated, so all three scallops stay joined to the same centre-front
        ' point on either side.
        If giFBodySide = 1 Then
            FNeckPt.X = -FNeckPt.X
            PtA.X = -PtA.X
            PtB.X = -PtB.X
            P0.X = -P0.X
            P1.X = -P1.X
            P2.X = -P2.X
        End If

        AddArcBP(CfNeckPt, P0, PtB)
        AddArcBP(PtB, P1, PtA)
        AddArcBP(FNeckPt, P2, PtA)

    End Sub

    ''' <summary>
    ''' Draws the same V point as the notched vee with four straight lines, but without mirroring,
    ''' neck length or global updates.
    ''' </summary>
    Friend Sub DrawFrontStarNeckline(ByVal FNeckPt As Point2d,
            ByVal iLayerNum As Integer,
                ByVal LayerColor As Color)

        Dim PtP, PtN, PtC As Point2d
        Dim Ht As Double = 2.0 + udtSetting.FNeckHeight
        Dim Wd As Double = 2.0 + udtSetting.FNeckWidth

        gActiveCAD.SetLayer(-1, iLayerNum)
        gActiveCAD.SetColor(-1, LayerColor)

        GetExtensions(FExtension, BExtension)
        GetCfNeckPoint(CfNeckPt)

        LocateMid(FNeckPt, CfNeckPt, P0)
        Locate(P0, CfNeckPt, Wd, PtC)
        LinePt(P0, PtC, Wd, -gdRAngle, PtC)
        Locate(P0, FNeckPt, Ht / 2, PtP)
        Locate(P0, CfNeckPt, Ht / 2, PtN)

        AddLineBP(PtP, PtC)
        AddLineBP(PtC, PtN)
        AddLineBP(FNeckPt, PtP)
        AddLineBP(CfNeckPt, PtN)
    End Sub

    ''' <summary>
    ''' Draws a teardrop below the curved neck: a straight line from CenterTop out to P2, 2 in from
    ''' centre front at PtMid's height, and an arc back to the waist point.
    ''' </summary>
    Friend Sub DrawFrontTeardropNeckline(ByVal FNeckPt As Point2d,
            ByVal iLayerNum As Integer,
                ByVal LayerColor As Color)

        Dim BustAdj As Double
        Dim PtMid As Point2d
        Dim Cf As Double = 2.0

        gActiveCAD.SetLayer(-1, iLayerNum)
        gActiveCAD.SetColor(-1, LayerColor)

        GetCfNeckPoint(CfNeckPt)

        GetExtensions(FExtension, BExtension)
        BustCupAdjustment(BustAdj)

        CenterTop.X = CfNeckPt.X
        CenterTop.Y = CfNeckPt.Y + (BustAdj * 2) - (udtSetting.ButtonWidth + 1)
        CfWaistPt.X = CfNeckPt.X
        CfWaistPt.Y = CenterTop.Y - udtSetting.FNeckDepth
        gdpCfWaistPt.X = CfWaistPt.X
        gdpCfWaistPt.Y = CfWaistPt.Y
        LocateMid(CenterTop, CfWaistPt, PtMid)
        dpP1.X = CfNeckPt.X - 0.5
        dpP1.Y = CfNeckPt.Y

        AddArcBP(CfNeckPt, dpP1, FNeckPt)
        gdFNeckLength = LENGTHOFARC(CfNeckPt, dpP1, FNeckPt)

        If udtStyle.UClosure = 0 Or udtStyle.UClosure = 4 Then
            AddLineBP(CfNeckPt, CenterTop)
        Else
            DrawCF(CfNeckPt, CenterTop)
        End If

        P2.X = CfNeckPt.X - Cf
        P2.Y = PtMid.Y

        AddLineBP(CenterTop, P2)
        P1.X = CfWaistPt.X - 0.25
        P1.Y = CfWaistPt.Y
        AddArcBP(CfWaistPt, P1, P2)

        If Not udtStyle.UClosure = 0 And Not udtStyle.UClosure = 4 Then
            DrawTriangleNeckButtonExtension(BustAdj)
        End If

    End Sub

    ''' <summary>
    ''' Draws a tunic neck: an arc from a break point to the shoulder, markings down to centre
    ''' front, and a horizontal line across at break-point height.
    ''' </summary>
    Friend Sub DrawFrontTunicNeckline(ByVal FNeckPt As Point2d,
            ByVal iLayerNum As Integer,
                ByVal LayerColor As Color)

        Const Cf As Double = 0.5

        Dim PtBreakLine, PtNotch As Point2d

        gActiveCAD.SetLayer(-1, iLayerNum)
        gActiveCAD.SetColor(-1, LayerColor)

        GetCfNeckPoint(CfNeckPt)

        ' With width and height adjustments 0, the break point is 0.5 from centre front and 0.5
        ' below udtMeas.Cf. The notch is directly below it, 0.5 above the neck point.
        PtBreakLine.X = CfNeckPt.X - Cf + udtSetting.FNeckWidth
        PtBreakLine.Y = udtMeas.Cf - Cf + udtSetting.FNeckHeight

        PtNotch.X = PtBreakLine.X
        PtNotch.Y = CfNeckPt.Y + Cf

        If giFBodySide = 1 Then
            FNeckPt.X = -FNeckPt.X
            PtBreakLine.X = -PtBreakLine.X
            PtNotch.X = -PtNotch.X
            ' For "Raglan" the arc guide point sits 0.25 beside the break point, with its side
            ' flipped when mirrored. Other bodices put it 0.25 below the shoulder point.
            Select Case udtStyleText.BodiceStyle
                Case "Raglan"
                    dpP1.X = PtBreakLine.X + 0.25
                    dpP1.Y = PtBreakLine.Y
                Case Else
                    dpP1.X = FNeckPt.X
                    dpP1.Y = FNeckPt.Y - 0.25
            End Select
        Else
            Select Case udtStyleText.BodiceStyle
                Case "Raglan"
                    dpP1.X = PtBreakLine.X - 0.25
                    dpP1.Y = PtBreakLine.Y
                Case Else
                    dpP1.X = FNeckPt.X
                    dpP1.Y = FNeckPt.Y - 0.25
            End Select
        End If

        AddArcBP(PtBreakLine, dpP1, FNeckPt)
        gdFNeckLength = LENGTHOFARC(PtBreakLine, dpP1, FNeckPt)

        DrawMarkings(PtBreakLine, PtNotch)


        DrawMarkings(PtNotch, CfNeckPt)


        dpP0.X = CfNeckPt.X
        dpP0.Y = PtBreakLine.Y

        AddLineBP(PtBreakLine, dpP0)

        DrawMarkings(CfNeckPt, dpP0)
        ' A positive SeamAll adds one more marking that rises by the seam allowance from the
        ' centre-front end of the horizontal line.
        If udtSetting.SeamAll > 0 Then
            dpP1.X = CfNeckPt.X
            dpP1.Y = PtBreakLine.Y + udtSetting.SeamAll
            DrawMarkings(dpP0, dpP1)
        End If

    End Sub

    ''' <summary>
    ''' Draws a keyhole tunic neck: an arc from the break point to the shoulder and a second arc
    ''' from the break point through the notch to centre front.
    ''' </summary>
    Friend Sub DrawFrontTunicKeyholeNeckline(ByVal FNeckPt As Point2d,
            ByVal iLayerNum As Integer,
                ByVal LayerColor As Color)

        Dim PtBreakLine As Point2d
        Dim PtNotch As Point2d

        gActiveCAD.SetLayer(-1, iLayerNum)
        gActiveCAD.SetColor(-1, LayerColor)

        GetCfNeckPoint(CfNeckPt)

        PtBreakLine.X = CfNeckPt.X - 0.25 + udtSetting.FNeckWidth
        PtBreakLine.Y = udtMeas.Cf - 0.5 + udtSetting.FNeckHeight

        PtNotch.X = PtBreakLine.X
        PtNotch.Y = CfNeckPt.Y + 0.25

        If giFBodySide = 1 Then
            FNeckPt.X = -FNeckPt.X
            dpP1.X = FNeckPt.X
            dpP1.Y = FNeckPt.Y - 0.25
            PtBreakLine.X = -PtBreakLine.X
            PtNotch.X = -PtNotch.X
        End If

        ' The guide point is set after any mirroring, so it follows the negated shoulder X on side
        ' 1.
        dpP1.X = FNeckPt.X
        dpP1.Y = FNeckPt.Y - 0.25

        AddArcBP(PtBreakLine, dpP1, FNeckPt)
        gdFNeckLength = LENGTHOFARC(PtBreakLine, dpP1, FNeckPt)
        AddArcBP(PtBreakLine, PtNotch, CfNeckPt)

    End Sub


End Module
