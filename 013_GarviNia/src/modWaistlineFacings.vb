''' <summary>
''' Draws front and back waistline facings for pants and skirts. All routines share these
''' module-level points and lengths. Each routine reloads its dimensions, then reassigns fields in
''' place, so a field holds only what the running routine last wrote.
''' </summary>
Module modWaistlineFacings

#Region "Declarations"
    Dim iLayerNum As Integer = -1
    Dim colLayerColor As Drawing.Color
    Dim FExtension As Double                        'Front waistband extension adds to waistband length of skirt
    Dim BExtension As Double                        'Back waistband extension adds to waistband length of skirt
    Dim FMidHip As Point2d                          'For pants
    Dim BMidHip As Point2d                          'For pants
    Dim FMidCrotch As Point2d                       'For pants
    Dim BMidCrotch As Point2d                       'For pants
    Dim CrotchInt As Point2d                        'For pants
    Dim MidCrotch As Point2d                        'For pants
    Dim CrotchPt As Point2d                         'For pants
    Dim FWaist As Double                            'For pants
    Dim BWaist As Double                            'For pants
    Dim SDart As Double                             'For pants
    Dim dAngle As Double
    Dim FCwd As Double
    Dim BCwd As Double
    Dim FGrain As Double
    Dim BGrain As Double
    Dim FHem As Double
    Dim BHem As Double
    Dim FDart As Double                             'For pants and skirt
    Dim BDart As Double                             'For pants and skirt
    Dim FCrotchExt As Double                        'For pants
    Dim BCrotchExt As Double                        'For pants
    Dim CbWaistPt As Point2d
    Dim FSideWaist As Point2d
    Dim LDart1 As Point2d
    Dim DartPt1 As Point2d
    Dim RDart1 As Point2d
    Dim RDart2 As Point2d
    Dim LDart2 As Point2d
    Dim DartPt2 As Point2d
    Dim dpP0 As Point2d
    Dim dpP1 As Point2d
    Dim dpP2 As Point2d
    Dim DartAngle As Double
    Dim LegLength As Double
    Dim bReturnVal As Boolean
    Dim P0 As Point2d
    Dim P1 As Point2d
    Dim P2 As Point2d
    Dim P3 As Point2d
    Dim CfHem As Point2d
    Dim FSideHem As Point2d
    Dim CbHem As Point2d
    Dim BSideHem As Point2d
    Dim CfWaistPt As Point2d
    Dim BSideWaist As Point2d
    Dim FSideHip As Point2d
    Dim BSideHip As Point2d
    Dim BCrotchPt As Point2d
#End Region

    ''' <summary>
    ''' Pants without a side dart: the front side is an unrotated arc and the front lower edge is a
    ''' straight line from the CF corner. Layer 129 holds the front and layer 139 the back.
    ''' </summary>
    Friend Sub PantNoDartFacing()

        'DESCRIPTION: Determine pant facing pattern including CF, CB, and bulge facing.
        '   Called by PantsPattern.
        '   PantWaistLength calculates waistband length but pants has no waistline.

        GetPantDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FMidHip, BMidHip, FSideHip, BSideHip, CrotchPt, BCrotchPt,
            FMidCrotch, BMidCrotch, FWaist, BWaist, FGrain, BGrain, FHem, BHem, FCrotchExt, BCrotchExt, FDart, BDart, SDart)

        CalcTwoFrontPantDartPoints(RDart1, LDart1, DartPt1, RDart2, LDart2, DartPt2)

        GetLayer(iLayerNum, colLayerColor, 13)

        ' The front centre-width X is the side hip plus the grain offset, and the back is the side
        ' hip minus it. Both serve as the X of an arc's middle point.
        FCwd = FSideHip.X + FGrain
        BCwd = BSideHip.X - BGrain

        'FRONT, dpP0=outer hip corner to crotch:
        FMidHip.X = 0.0 + udtSetting.FCrotchWidth
        ' The mid-hip level is CrotchPt.Y plus a third of the crotch depth with its ease, plus the
        ' user's height adjustment. Example: depth 10, ease 0.5 and no adjustment give CrotchPt.Y
        ' + 3.5.
        FMidHip.Y = CrotchPt.Y + (gdCrotchDepth + udtSetting.CrotchEase) / 3.0 + udtSetting.FCrotchHeight

        'Add bottom of facing first.
        AddLineBP(CfWaistPt, FSideWaist)
        ' Holds the straight CF-to-side waist length, before any waist arc is drawn.
        gdFWaistLength = LINELENGTH(CfWaistPt, FSideWaist)
        dpP1.X = FSideHip.X
        dpP1.Y = FSideHip.Y + 0.25
        ' P0, at the facing width less 0.25, is the middle point of the side arc, and P1, at the
        ' full facing width, is its end. dpP1, 0.25 above the side hip, is the curve's middle
        ' point for both lookups.
        LocatePtArc(FSideWaist, dpP1, FSideHip, udtSetting.FacingWidth - 0.25, P0)
        LocatePtArc(FSideWaist, dpP1, FSideHip, udtSetting.FacingWidth, P1)
        AddArcBP(FSideWaist, P0, P1)

        'Add midhip line to crotch.
        FMidHip.X = udtSetting.FCrotchWidth
        ' This gives the same value as the lines above; FMidHip only supplies the direction of the
        ' CF line, and P0 sits FacingWidth along it.
        FMidHip.Y = CrotchPt.Y + (gdCrotchDepth + udtSetting.CrotchEase) / 3.0 + udtSetting.FCrotchHeight
        Locate(CfWaistPt, FMidHip, udtSetting.FacingWidth, P0)
        AddLineBP(CfWaistPt, P0)
        AddLineBP(P0, P1)

        ' A zero allowance draws no seams. Seams come after the outline and before SeparatePieces,
        ' the order every routine here follows.
        If udtSetting.SeamAll > 0.0 Then AddSeams(129, colFacingFront, True)

        dpP0.X = FCwd - 0.5
        dpP0.Y = CfWaistPt.Y - 1.0
        gsPieceName = "Front Facing"
        Call DrawText(dpP0, 129)

        'Separate pieces from front pattern.
        dpP0.X = 0.0
        dpP0.Y = 8.0
        ' The front facing moves by (0, 8) and the back by (-4, 8).
        SeparatePieces(129, dpP0)

        'BACK, dpP0=outer hip corner to crotch:
        GetLayer(iLayerNum, colLayerColor, 15)
        CalcTwoBackPantDartPoints(RDart1, LDart1, DartPt1, RDart2, LDart2, DartPt2)
        dpP1.X = BCrotchPt.X + 0.25
        dpP1.Y = BCrotchPt.Y
        dpP2.X = -gdBodyWidth
        dpP2.Y = BSideHip.Y
        P0.X = -gdBodyWidth
        P0.Y = BSideHip.Y - 0.25
        ' dpP1 lies 0.25 right of BCrotchPt at the same height, giving a horizontal line through
        ' the crotch. dpP2 and P0 lie 0.25 apart on X = -gdBodyWidth, giving a vertical line.
        ' CrotchInt is where those two lines cross. The 0.25 offsets only give each line a
        ' direction.
        FindInt(BCrotchPt, dpP1, dpP2, P0, CrotchInt)
        LocateMid(BCrotchPt, CrotchInt, MidCrotch)
        ' BMidHip starts halfway between the side-hip level and the crotch level on X =
        ' -gdBodyWidth. It is then lowered by a twentieth of the crotch depth: a crotch depth of
        ' 10 lowers it 0.5.
        LocateMid(dpP2, CrotchInt, BMidHip)
        BMidHip.Y = BMidHip.Y - gdCrotchDepth / 20.0
        BMidHip.X = BMidHip.X + udtSetting.BCrotchWidth
        BMidHip.Y = BMidHip.Y + udtSetting.BCrotchHeight
        ' BMidHip is replaced by the point FacingWidth from CbWaistPt toward it. From here on it
        ' is the lower CB corner of the facing, not the mid hip.
        Locate(CbWaistPt, BMidHip, udtSetting.FacingWidth, BMidHip)
        AddLineBP(BMidHip, CbWaistPt)

        'Show side dart.
        DartAngle = CalcAngle(DartPt1, RDart1, LDart1)
        If udtStyle.NumBTorsoDarts = 1 Then DartAngle = DartAngle / 2.0
        LegLength = LINELENGTH(BSideWaist, DartPt1)
        ' Each of the three side points keeps its distance from DartPt1 (LegLength) and is turned
        ' by DartAngle about it. P0 and P1 are only references; P2 lies on the drawn curve.
        LinePt(DartPt1, BSideWaist, LegLength, DartAngle, P0)     '<-- Ref. line for arc
        dpP0.X = BSideHip.X
        dpP0.Y = BSideHip.Y + 0.25
        LegLength = LINELENGTH(dpP0, DartPt1)
        LinePt(DartPt1, dpP0, LegLength, DartAngle, P1)           '<-- Ref. line for arc
        LegLength = LINELENGTH(BSideHip, DartPt1)
        LinePt(DartPt1, BSideHip, LegLength, DartAngle, P2)       '<-- Used in arc

        'Add waistband.
        dpP1.X = BCwd
        dpP1.Y = CbWaistPt.Y
        ' P0 is replaced by the point FWaist or BWaist along the waist curve, so the drawn
        ' waistline keeps the pattern's waist length whatever the rotation did to the side point.
        LocatePtArc(CbWaistPt, dpP1, P0, BWaist, P0)
        AddArcBP(CbWaistPt, dpP1, P0)

        'Add bottom of facing.
        LocatePtArc(P0, P1, P2, udtSetting.FacingWidth, P3)
        AddLineBP(P3, P0)

        'Add back yoke.
        dpP1.X = BCwd
        ' The lower edge runs at facing depth below the CB waist, from the CB corner through the
        ' centre-width X to the side corner.
        dpP1.Y = CbWaistPt.Y - udtSetting.FacingWidth
        AddArcBP(BMidHip, dpP1, P3)

        'Add text.
        dpP0.X = -(gdBodyWidth - 1.5)
        dpP0.Y = CbWaistPt.Y - 1
        gsPieceName = "Back Facing"
        Call DrawText(dpP0, 139)

        If udtSetting.SeamAll > 0 Then AddSeams(139, colFacingBack, True)

        'Separate pieces.
        dpP0.X = -4
        dpP0.Y = 8
        SeparatePieces(139, dpP0)

    End Sub

    ''' <summary>
    ''' Pants with the front side rotated by the dart. It draws CF, waist, side, lower edge, seams
    ''' and label, then moves the front and repeats for the back.
    ''' </summary>
    Friend Sub PantFacing()

        'DESCRIPTION:   Determine pant facing pattern including CF, CB, and bulge facing.
        '               Called by PantsPattern.
        GetPantDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FMidHip, BMidHip, FSideHip, BSideHip, CrotchPt, BCrotchPt,
            FMidCrotch, BMidCrotch, FWaist, BWaist, FGrain, BGrain, FHem, BHem, FCrotchExt, BCrotchExt, FDart, BDart, SDart)

        CalcTwoFrontPantDartPoints(RDart1, LDart1, DartPt1, RDart2, LDart2, DartPt2)

        GetLayer(iLayerNum, colLayerColor, 13)

        FCwd = FSideHip.X + FGrain
        BCwd = BSideHip.X - BGrain

        'FRONT, dpP0=outer hip corner to crotch:
        FMidHip.X = 0.0 + udtSetting.FCrotchWidth
        FMidHip.Y = CrotchPt.Y + (gdCrotchDepth + udtSetting.CrotchEase) / 3.0 + udtSetting.FCrotchHeight

        'Add CF line.
        dpP0.X = 0
        dpP0.Y = CfWaistPt.Y - udtSetting.FacingWidth
        ' FMidHip is overwritten with the point FacingWidth down the CF line toward the old
        ' FMidHip. That point is the lower CF corner where the yoke arc ends.
        Locate(CfWaistPt, FMidHip, udtSetting.FacingWidth, FMidHip)
        AddLineBP(FMidHip, CfWaistPt)

        'Show side dart.
        DartAngle = CalcAngle(DartPt1, LDart1, RDart1)
        If udtStyle.NumFTorsoDarts = 1 Then DartAngle = DartAngle / 2.0
        LegLength = LINELENGTH(FSideWaist, DartPt1)
        LinePt(DartPt1, FSideWaist, LegLength, DartAngle, P0)     '<-- Ref. line for arc
        dpP0.X = FSideHip.X
        dpP0.Y = FSideHip.Y + 0.25
        LegLength = LINELENGTH(dpP0, DartPt1)
        LinePt(DartPt1, dpP0, LegLength, DartAngle, P1)           '<-- Ref. line for arc
        LegLength = LINELENGTH(FSideHip, DartPt1)
        LinePt(DartPt1, FSideHip, LegLength, DartAngle, P2)       '<-- Used in arc

        'Add waistband.
        dpP1.X = FCwd
        dpP1.Y = CfWaistPt.Y
        LocatePtArc(CfWaistPt, dpP1, P0, FWaist, P0)
        AddArcBP(P0, dpP1, CfWaistPt)

        'Add bottom of facing.
        LocatePtArc(P0, P1, P2, udtSetting.FacingWidth, P3)

        'Add side hip facing.
        LocatePtArc(P0, P1, P2, udtSetting.FacingWidth - 0.125, P1)
        ' P3 must be found before P1 is replaced, because both lookups use the old P1 as the
        ' middle of the side curve. The replaced P1, at FacingWidth less 0.125, becomes the middle
        ' point of the side arc that ends at P3.
        AddArcBP(P0, P1, P3)

        'Add yoke.
        dpP1.X = FCwd
        dpP1.Y = CfWaistPt.Y - udtSetting.FacingWidth
        AddArcBP(P3, dpP1, FMidHip)

        If udtSetting.SeamAll > 0.0 Then AddSeams(129, colFacingFront, True)

        dpP0.X = CfWaistPt.X - 2.0
        dpP0.Y = CfWaistPt.Y - 1.0
        gsPieceName = "Front Facing"
        Call DrawText(dpP0, 129)

        'Separate pieces.
        dpP0.X = 0.0
        dpP0.Y = 8.0
        SeparatePieces(129, dpP0)

        'BACK, dpP0=outer hip corner to crotch:
        GetLayer(iLayerNum, colLayerColor, 15)

        CalcTwoBackPantDartPoints(RDart1, LDart1, DartPt1, RDart2, LDart2, DartPt2)
        dpP1.X = BCrotchPt.X + 0.25
        dpP1.Y = BCrotchPt.Y
        dpP2.X = -gdBodyWidth
        dpP2.Y = BSideHip.Y
        P0.X = -gdBodyWidth
        P0.Y = BSideHip.Y - 0.25
        FindInt(BCrotchPt, dpP1, dpP2, P0, CrotchInt)
        LocateMid(BCrotchPt, CrotchInt, MidCrotch)
        LocateMid(dpP2, CrotchInt, BMidHip)
        BMidHip.Y = BMidHip.Y - gdCrotchDepth / 20.0
        BMidHip.X = BMidHip.X + udtSetting.BCrotchWidth
        BMidHip.Y = BMidHip.Y + udtSetting.BCrotchHeight
        Locate(CbWaistPt, BMidHip, udtSetting.FacingWidth, BMidHip)
        AddLineBP(BMidHip, CbWaistPt)

        'Show side dart.
        DartAngle = CalcAngle(DartPt1, RDart1, LDart1)
        If udtStyle.NumBTorsoDarts = 1 Then DartAngle = DartAngle / 2.0
        LegLength = LINELENGTH(BSideWaist, DartPt1)
        LinePt(DartPt1, BSideWaist, LegLength, DartAngle, P0)     '<-- Ref. line for arc
        dpP0.X = BSideHip.X
        dpP0.Y = BSideHip.Y + 0.25
        LegLength = LINELENGTH(dpP0, DartPt1)
        LinePt(DartPt1, dpP0, LegLength, DartAngle, P1)           '<-- Ref. line for arc
        LegLength = LINELENGTH(BSideHip, DartPt1)
        LinePt(DartPt1, BSideHip, LegLength, DartAngle, P2)       '<-- Used in arc

        'Add waistband.
        dpP1.X = BCwd
        dpP1.Y = CbWaistPt.Y
        LocatePtArc(CbWaistPt, dpP1, P0, BWaist, P0)
        AddArcBP(CbWaistPt, dpP1, P0)

        'Add bottom of facing.
        LocatePtArc(P0, P1, P2, udtSetting.FacingWidth, P3)
        AddLineBP(P3, P0)

        'Add yoke.
        dpP1.X = BCwd
        dpP1.Y = CbWaistPt.Y - udtSetting.FacingWidth
        AddArcBP(BMidHip, dpP1, P3)

        'Add text.
        dpP0.X = -(gdBodyWidth - 1.5)
        dpP0.Y = CbWaistPt.Y - 1
        gsPieceName = "Back Facing"
        Call DrawText(dpP0, 139)

        If udtSetting.SeamAll > 0 Then AddSeams(139, colFacingBack, True)

        'Separate pieces.
        dpP0.X = -4
        dpP0.Y = 8
        SeparatePieces(139, dpP0)

    End Sub

    ''' <summary>
    ''' Hip hugger front: no darts are rotated. The CF edge runs FacingWidth down toward crotch
    ''' level, and the back follows.
    ''' </summary>
    Friend Sub HipHuggerFacing()

        '13.  HIP HUGGER  (AUTOUPDATED)
        GetLayer(iLayerNum, colLayerColor, 13)

        GetPantDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FMidHip, BMidHip, FSideHip, BSideHip, CrotchPt, BCrotchPt,
            FMidCrotch, BMidCrotch, FWaist, BWaist, FGrain, BGrain, FHem, BHem, FCrotchExt, BCrotchExt, FDart, BDart, SDart)

        'CF
        dpP0.X = 0
        dpP0.Y = CrotchPt.Y
        Locate(CfWaistPt, dpP0, udtSetting.FacingWidth, P0)
        AddLineBP(CfWaistPt, P0)

        'SS
        dpP1.X = FSideHip.X
        dpP1.Y = FSideHip.Y + 0.25
        LocatePtArc(FSideWaist, dpP1, FSideHip, udtSetting.FacingWidth, P1)
        ' The side arc's middle point sits 0.25 above its lower end.
        P2.X = P1.X
        P2.Y = P1.Y + 0.25
        AddArcBP(FSideWaist, P2, P1)

        AddLineBP(FSideWaist, CfWaistPt)

        AddLineBP(P0, P1)

        dpP0.X = P0.X - 4.0
        dpP0.Y = P0.Y + 0.5
        gsPieceName = "Facing Front"
        Call DrawText(dpP0, 129)

        If udtSetting.SeamAll > 0.0 Then AddSeams(129, colFacingFront, True)

        ' Garment types 6, 8 and 18 move the front by (0, 8).
        Select Case giGarmentType

            Case 6
                dpP0.X = 0
                dpP0.Y = 8

            Case 8, 18
                dpP0.X = 0
                dpP0.Y = 8

        End Select
        SeparatePieces(129, dpP0)

        ' The back routine reloads the pant dimensions itself.
        HipHuggerFacingBack()

    End Sub

    ''' <summary>
    ''' Hip hugger back: the CB corner is found like the pant backs, with an unrotated side arc.
    ''' </summary>
    Friend Sub HipHuggerFacingBack()

        '13B.  HIP HUGGER BACK  (AUTOUPDATED)
        GetLayer(iLayerNum, colLayerColor, 15)

        GetPantDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FMidHip, BMidHip, FSideHip, BSideHip, CrotchPt, BCrotchPt,
            FMidCrotch, BMidCrotch, FWaist, BWaist, FGrain, BGrain, FHem, BHem, FCrotchExt, BCrotchExt, FDart, BDart, SDart)

        dpP1.X = BCrotchPt.X + 0.25
        dpP1.Y = BCrotchPt.Y
        dpP2.X = -gdBodyWidth
        dpP2.Y = BSideHip.Y
        P0.X = -gdBodyWidth
        P0.Y = BSideHip.Y - 0.25
        FindInt(BCrotchPt, dpP1, dpP2, P0, CrotchInt)
        LocateMid(BCrotchPt, CrotchInt, MidCrotch)
        LocateMid(dpP2, CrotchInt, BMidHip)
        BMidHip.Y = BMidHip.Y - gdCrotchDepth / 20.0
        BMidHip.X = BMidHip.X + udtSetting.BCrotchWidth
        BMidHip.Y = BMidHip.Y + udtSetting.BCrotchHeight
        Locate(CbWaistPt, BMidHip, udtSetting.FacingWidth, BMidHip)
        AddLineBP(BMidHip, CbWaistPt)

        'SS of pattern to facing line
        dpP1.X = BSideHip.X
        dpP1.Y = BSideHip.Y + 0.25
        LocatePtArc(BSideWaist, dpP1, BSideHip, udtSetting.FacingWidth, P1)
        dpP1.X = P1.X
        dpP1.Y = P1.Y + 0.25
        AddArcBP(BSideWaist, dpP1, P1)

        AddLineBP(CbWaistPt, BSideWaist)

        AddLineBP(BMidHip, P1)

        ' P0 still holds (-gdBodyWidth, side hip less 0.25), so the label sits 3 right of the body
        ' width, halfway down the facing.
        dpP0.X = P0.X + 3.0
        dpP0.Y = P1.Y + (udtSetting.FacingWidth / 2.0)
        gsPieceName = "Facing Back"
        Call DrawText(dpP0, 139)

        If udtSetting.SeamAll > 0 Then AddSeams(139, colFacingBack, True)
        Select Case giGarmentType
            Case 6
                dpP0.X = -3
                dpP0.Y = 8
            Case 8, 18
                dpP0.X = -3
                dpP0.Y = 8

        End Select
        SeparatePieces(139, dpP0)

    End Sub

    ''' <summary>
    ''' Skirt facing: the CF edge depends on the closure text, the side is rotated by the dart, and
    ''' the lower edge depends on the closure. The back is drawn the same way on layer 139.
    ''' </summary>
    Friend Sub SkirtFacing()

        'DESCRIPTION: Determine skirt facing pattern including CF, CB, and Tiered bulge facing.
        '   Lines are for reference in bulge, have tried arcs, too fussy.
        'DATA RETURNED:  FCwd, BCwd for subroutine calls.
        GetLayer(iLayerNum, colLayerColor, 13)

        GetSkirtDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FSideHip, BSideHip, FCwd, BCwd, FWaist, BWaist, FDart, BDart)
        CalcOneFrontSkirtDartPoint(RDart1, LDart1, DartPt1)

        WaistbandExtensions(FExtension, BExtension)

        ' The front side waist moves 0.25 one way and the back side waist 0.5 the other way.
        FSideWaist.X = FSideWaist.X + 0.25      '<-- This will serve for both darts and gathers.

        Dim L As String
        L = udtStyleText.LStyle

        ' Yoked style recomputes FCwd from the waist circumference plus ease. It also sets CF
        ' 0.125 and CB 0.25 below the finished length, so FinLength 24 gives 23.875 and 23.75.
        If L = "Yoked" Then
            'Cosmetic:  Adjust waistline for YOKED style.
            'No increase at CF in yoked style - the elastic loosens the CF waist.
            'Back waistline lowered 1/4  "--back is longer.
            FCwd = CWDart(udtMeas.WaistCir + udtSetting.WaistEase)
            CfWaistPt.Y = udtSetting.FinLength - 0.125
            CbWaistPt.Y = udtSetting.FinLength - 0.25
        End If

        Dim C As String
        C = udtStyleText.LClosure
        '#############ALL WAISTLINE CLOSINGS###############
        If C = "Button Front" Then
            ' This reduces to FExtension + 2 - SeamAll. Example: extension 1 and allowance 0.625
            ' give 2.375. That amount is taken off FWaist, and CF is moved to X = -2.375.
            FExtension = (FExtension * 2) + 2 - FExtension - udtSetting.SeamAll
            FWaist = FWaist - FExtension
            CfWaistPt.X = -FExtension
            dpP1.X = CfWaistPt.X
            dpP1.Y = CfWaistPt.Y - udtSetting.FacingWidth
            AddLineBP(CfWaistPt, dpP1)
        ElseIf C = "Wrap Front" Then
            ' A wrap front uses twice the seam allowance as its extension. Example: 0.625 gives
            ' 1.25, taken off FWaist and used as the negative CF offset.
            FExtension = udtSetting.SeamAll * 2
            FWaist = FWaist - FExtension
            CfWaistPt.X = -FExtension
            dpP0.X = CfWaistPt.X
            dpP0.Y = CfWaistPt.Y - udtSetting.FacingWidth
            AddLineBP(dpP0, CfWaistPt)
        ElseIf C = "Front Zipper" Then
            dpP0.X = CfWaistPt.X
            dpP0.Y = CfWaistPt.Y - udtSetting.FacingWidth
            AddLineBP(dpP0, CfWaistPt)
        Else
            '#####JUST PULL: SNAP!!!!
            dpP0.X = CfWaistPt.X
            dpP0.Y = CfWaistPt.Y - udtSetting.FacingWidth
            DrawCF(dpP0, CfWaistPt)
            ' The CF just drawn is tagged as a mirror line only when Last returns a handle; if it
            ' doesn't, no tag is set and drawing carries on.
            bReturnVal = gActiveCAD.Last(glEHandle0)
            If bReturnVal Then Call SetMirrorLineXData(glEHandle0)

            'Add seam allowance line at CF.
            If udtSetting.SeamAll > 0 Then
                dpP0.X = 0
                dpP0.Y = CfWaistPt.Y
                dpP1.X = 0
                dpP1.Y = CfWaistPt.Y + udtSetting.SeamAll
                DrawCF(dpP0, dpP1)              'Draw seam allowance.
                dpP0.X = 0
                dpP0.Y = CfWaistPt.Y - udtSetting.FacingWidth
                dpP1.X = 0
                dpP1.Y = CfWaistPt.Y - udtSetting.FacingWidth - udtSetting.SeamAll
                DrawCF(dpP0, dpP1)              'Draw seam allowance.
            End If
        End If

        'FRONT DART LEG -- Use dart template points.
        DartAngle = CalcAngle(DartPt1, LDart1, RDart1)
        If udtStyle.NumFTorsoDarts = 1 Then DartAngle = DartAngle / 2.0
        LegLength = LINELENGTH(FSideWaist, DartPt1)
        LinePt(DartPt1, FSideWaist, LegLength, DartAngle, P0)     '<-- Ref. line for arc
        dpP0.X = FSideHip.X
        dpP0.Y = FSideHip.Y + 0.25
        LegLength = LINELENGTH(dpP0, DartPt1)
        LinePt(DartPt1, dpP0, LegLength, DartAngle, P1)           '<-- Ref. line for arc
        LegLength = LINELENGTH(FSideHip, DartPt1)
        LinePt(DartPt1, FSideHip, LegLength, DartAngle, P2)       '<-- Used in arc

        '#############FRONT WAISTLINE #########################
        'LINE from YOKE description
        dpP1.X = -FCwd
        dpP1.Y = CfWaistPt.Y
        LocatePtArc(CfWaistPt, dpP1, P0, FWaist, P0)
        AddArcBP(P0, dpP1, CfWaistPt)

        'Facing line was 0.125, FacingWidth was .75
        LocatePtArc(P0, P1, P2, udtSetting.FacingWidth, P3)
        ' P3 must be found before P1 is replaced, because both lookups use the old P1 as the
        ' middle point. The new P1 sits 0.125 short of P3 and is the middle point of the arc that
        ' follows.
        LocatePtArc(P0, P1, P2, udtSetting.FacingWidth - 0.125, P1)     '<-- Adjusts arc at HipPoint.
        AddArcBP(P0, P1, P3)

        C = udtStyleText.LClosure
        ' Button and wrap fronts end the lower edge at the moved CF, with a middle point 0.5
        ' beyond it. Other closures end it at X = 0.
        If C = "Button Front" Then
            dpP1.X = CfWaistPt.X - 0.5
            dpP1.Y = CfWaistPt.Y - udtSetting.FacingWidth
            dpP0.X = CfWaistPt.X
            dpP0.Y = CfWaistPt.Y - udtSetting.FacingWidth
            AddArcBP(P3, dpP1, dpP0)
        ElseIf C = "Wrap Front" Then
            dpP1.X = CfWaistPt.X - 0.5
            dpP1.Y = CfWaistPt.Y - udtSetting.FacingWidth
            dpP0.X = CfWaistPt.X
            dpP0.Y = CfWaistPt.Y - udtSetting.FacingWidth
            AddArcBP(P3, dpP1, dpP0)
        Else
            'LINE from YOKE description
            dpP1.X = -FCwd
            dpP1.Y = CfWaistPt.Y - udtSetting.FacingWidth
            dpP0.X = 0
            dpP0.Y = CfWaistPt.Y - udtSetting.FacingWidth
            AddArcBP(P3, dpP1, dpP0)
        End If

        If udtSetting.SeamAll > 0.0 Then AddSeams(129, colFacingFront, True)

        dpP0.X = -(FCwd + 0.5)
        dpP0.Y = CfWaistPt.Y - 1.0
        gsPieceName = "Facing Front"
        Call DrawText(dpP0, 129)

        Dim S As String
        S = udtStyleText.LStyle
        ' These are the distances SeparatePieces moves layer 129. Yoke styles use half the
        ' finished length, so 24 moves the piece 12.
        If S = "Flared Hip Yoke" Then
            dpP0.X = 0
            dpP0.Y = 14
        ElseIf S = "Yoked" Then
            dpP0.X = 0
            dpP0.Y = udtSetting.FinLength / 2
        ElseIf S = "Zig Zag Yoke" Then
            dpP0.X = 0
            dpP0.Y = udtSetting.FinLength / 2
        ElseIf S = "Tiered" Then
            dpP0.X = 0
            dpP0.Y = 12
        ElseIf S = "Stained Glass One" Then
            dpP0.X = 6
            dpP0.Y = 14
        ElseIf S = "Yoked with Side Pleats" Then
            dpP0.X = 6
            dpP0.Y = 14
        Else
            'Separate pieces.
            dpP0.X = 0
            dpP0.Y = 8
        End If
        SeparatePieces(129, dpP0)

        GetLayer(iLayerNum, colLayerColor, 15)

        CalcOneBackSkirtDartPoint(RDart1, LDart1, DartPt1)      '<-- New.

        'BACK DART LEG -- Use dart template points.
        BSideWaist.X = BSideWaist.X - 0.5

        'FACING
        dpP0.X = CbWaistPt.X
        dpP0.Y = CbWaistPt.Y - udtSetting.FacingWidth
        ' The back tests the numeric udtStyle.LClosure, while the front tests the text
        ' udtStyleText.LClosure; the two are separate fields. Codes 1, 2, 3 and 5 get a CB line
        ' with seam-allowance extensions, and every other code gets a plain line.
        Select Case udtStyle.LClosure
            Case 1, 2, 3, 5                'Button is a reference line.
                DrawCB(dpP0, CbWaistPt)
                'Add seam allowance line at CB.
                If udtSetting.SeamAll > 0 Then
                    dpP1.X = CbWaistPt.X
                    dpP1.Y = CbWaistPt.Y + udtSetting.SeamAll
                    DrawCB(CbWaistPt, dpP1)              'Draw seam allowance.
                    dpP0.X = CbWaistPt.X
                    dpP0.Y = CbWaistPt.Y - udtSetting.FacingWidth
                    dpP1.X = CbWaistPt.X
                    dpP1.Y = CbWaistPt.Y - udtSetting.FacingWidth - udtSetting.SeamAll
                    DrawCB(dpP0, dpP1)              'Draw seam allowance.
                End If
            Case Else
                dpP1.X = CbWaistPt.X
                dpP1.Y = CbWaistPt.Y
                AddLineBP(dpP0, dpP1)
        End Select

        'BACK DART LEG -- Use dart template points.
        DartAngle = CalcAngle(DartPt1, RDart1, LDart1)
        If udtStyle.NumBTorsoDarts = 1 Then DartAngle = DartAngle / 2.0
        LegLength = LINELENGTH(BSideWaist, DartPt1)
        ' The back turns by -DartAngle while the front turns by +DartAngle, so the two side edges
        ' pivot in opposite directions.
        LinePt(DartPt1, BSideWaist, LegLength, -DartAngle, P0)     '<-- Ref. line for arc
        dpP0.X = BSideHip.X
        dpP0.Y = BSideHip.Y + 0.25
        LegLength = LINELENGTH(dpP0, DartPt1)
        LinePt(DartPt1, dpP0, LegLength, -DartAngle, P1)           '<-- Ref. line for arc
        LegLength = LINELENGTH(BSideHip, DartPt1)
        LinePt(DartPt1, BSideHip, LegLength, -DartAngle, P2)       '<-- Used in arc

        'Add back waistband.
        dpP1.X = CbWaistPt.X + BCwd
        dpP1.Y = CbWaistPt.Y
        LocatePtArc(CbWaistPt, dpP1, P0, BWaist, P0)
        AddArcBP(CbWaistPt, dpP1, P0)

        'Add bottom of facing.
        LocatePtArc(P0, P1, P2, udtSetting.FacingWidth, P3)
        AddLineBP(P3, P0)

        'Add bottom of side hip facing -- hip point not adjusted for skirts, so this section changed:
        dpP0.X = CbWaistPt.X
        dpP0.Y = CbWaistPt.Y - udtSetting.FacingWidth
        dpP1.X = CbWaistPt.X + BCwd
        dpP1.Y = CbWaistPt.Y - udtSetting.FacingWidth
        AddLineBP(dpP0, dpP1)

        'Add back (bulge) facing.
        '   If sweep is to be added, then 3-point arc (saved elsewhere).
        dpP0.X = CbWaistPt.X + BCwd
        dpP0.Y = CbWaistPt.Y - udtSetting.FacingWidth
        dpP1.X = CbWaistPt.X + BCwd + 0.25
        dpP1.Y = CbWaistPt.Y - udtSetting.FacingWidth
        AddArcBP(dpP0, dpP1, P3)


        'Add text.
        dpP0.X = CbWaistPt.X + 2.0
        dpP0.Y = CbWaistPt.Y - 1
        gsPieceName = "Back Facing"
        Call DrawText(dpP0, 139)

        If udtSetting.SeamAll > 0.0 Then AddSeams(139, colFacingBack, True)

        S = udtStyleText.LStyle
        If S = "Flared Hip Yoke" Then
            dpP0.X = FSideHip.X
            dpP0.Y = 14
        ElseIf S = "Yoked" Then
            ' Yoked and zig-zag yokes move the back left by 1.5 times BCwd; 4 gives -6.
            dpP0.X = -(BCwd * 1.5)
            dpP0.Y = udtSetting.FinLength / 2
        ElseIf S = "Zig Zag Yoke" Then
            dpP0.X = -(BCwd * 1.5)
            dpP0.Y = udtSetting.FinLength / 2
        ElseIf S = "Tiered" Then
            dpP0.X = -3
            dpP0.Y = 12
        ElseIf S = "Stained Glass One" Then
            dpP0.X = 3
            dpP0.Y = 14
        ElseIf S = "Yoked with Side Pleats" Then
            dpP0.X = 3
            dpP0.Y = 14
        Else
            'Separate pieces.
            dpP0.X = -3
            dpP0.Y = 8
        End If
        SeparatePieces(139, dpP0)

    End Sub

    ''' <summary>
    ''' Tiered skirt: like SkirtFacing, but the dart point is moved to the hem line before the angle
    ''' is taken. The CF edge is chosen by numeric closure code.
    ''' </summary>
    Friend Sub TieredSkirtFacing()

        'DESCRIPTION: Determine skirt facing pattern including CF, CB, and Tiered bulge facing.
        '   Lines are for reference in bulge, have tried arcs, too fussy.
        'DATA RETURNED:  FCwd, BCwd for subroutine calls.
        GetLayer(iLayerNum, colLayerColor, 13)

        GetSkirtDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FSideHip, BSideHip, FCwd, BCwd, FWaist, BWaist, FDart, BDart)

        CalcOneFrontSkirtDartPoint(RDart1, LDart1, DartPt1)

        WaistbandExtensions(FExtension, BExtension)

        GetSkirtYokeFrontHemline(CfWaistPt, FSideHip, CfHem, FSideHem)

        ' The dart point is moved to hem level before the angle is taken, so this angle differs
        ' from the one at the dart's own point. Unlike SkirtFacing, it is not halved for a single
        ' dart.
        DartPt1.Y = CfHem.Y

        DartAngle = CalcAngle(DartPt1, LDart1, RDart1)

        FSideWaist.X = FSideWaist.X + 0.25      '<-- This will serve for both darts and gathers.
        If udtStyleText.LStyle = "Yoked" Then
            'Cosmetic:  Adjust waistline for YOKED style.
            'No increase at CF in yoked style - the elastic loosens the CF waist.
            'Back waistline lowered 1/4  "--back is longer.
            FCwd = CWDart(udtMeas.WaistCir + udtSetting.WaistEase)
            CfWaistPt.Y = udtSetting.FinLength - 0.125
            CbWaistPt.Y = udtSetting.FinLength - 0.25
        End If

        Select Case udtStyle.LClosure
            ' Codes 1 and 2 add a tab FExtension wide: CF at X = 0, a top and bottom edge out to X
            ' = FExtension, and a closing edge there.
            Case 1, 2          '###NEW SKIRT CASES ADDED: Pull, snap.  #############################
                dpP0.X = 0
                dpP0.Y = CfWaistPt.Y - udtSetting.FacingWidth
                dpP1.X = 0
                dpP1.Y = CfWaistPt.Y
                DrawCF(dpP0, dpP1)
                dpP0.X = 0
                dpP0.Y = CfWaistPt.Y
                dpP1.X = FExtension
                dpP1.Y = CfWaistPt.Y
                AddLineBP(dpP0, dpP1)
                dpP0.X = FExtension
                dpP0.Y = CfWaistPt.Y
                dpP1.X = FExtension
                dpP1.Y = CfWaistPt.Y - udtSetting.FacingWidth
                AddLineBP(dpP0, dpP1)
                dpP0.X = 0
                dpP0.Y = CfWaistPt.Y - udtSetting.FacingWidth
                dpP1.X = FExtension
                dpP1.Y = CfWaistPt.Y - udtSetting.FacingWidth
                AddLineBP(dpP0, dpP1)
            Case 3          '###NEW SKIRT CASES ADDED: Pull, snap.  #############################
                dpP0.X = 0
                dpP0.Y = CfWaistPt.Y - udtSetting.FacingWidth
                dpP1.X = 0
                dpP1.Y = CfWaistPt.Y
                AddLineBP(dpP0, dpP1)
            Case Else               '<<<<<<<<<<<< ALL OTHER STYLES FROM HERE DOWN.
                'Add CF line.
                dpP0.X = 0
                dpP0.Y = CfWaistPt.Y - udtSetting.FacingWidth
                dpP1.X = 0
                dpP1.Y = CfWaistPt.Y
                DrawCF(dpP0, dpP1)
                bReturnVal = gActiveCAD.Last(glEHandle0)
                If bReturnVal Then Call SetMirrorLineXData(glEHandle0)
                'Add seam allowance line at CF.
                If udtSetting.SeamAll > 0 Then
                    dpP0.X = 0
                    dpP0.Y = CfWaistPt.Y
                    dpP1.X = 0
                    dpP1.Y = CfWaistPt.Y + udtSetting.SeamAll
                    DrawCF(dpP0, dpP1)              'Draw seam allowance.
                    dpP0.X = 0
                    dpP0.Y = CfWaistPt.Y - udtSetting.FacingWidth
                    dpP1.X = 0
                    dpP1.Y = CfWaistPt.Y - udtSetting.FacingWidth - udtSetting.SeamAll
                    DrawCF(dpP0, dpP1)              'Draw seam allowance.
                End If
        End Select

        'FRONT DART LEG -- Use dart template points.
        'DRAW FRONT DART LEG****************************************************************************

        LegLength = LINELENGTH(FSideWaist, DartPt1)
        LinePt(DartPt1, FSideWaist, LegLength, DartAngle, P0)     '<-- Ref. line for arc
        dpP0.X = FSideHip.X
        dpP0.Y = FSideHip.Y + 0.25
        LegLength = LINELENGTH(dpP0, DartPt1)
        LinePt(DartPt1, dpP0, LegLength, DartAngle, P1)           '<-- Ref. line for arc
        LegLength = LINELENGTH(FSideHip, DartPt1)
        LinePt(DartPt1, FSideHip, LegLength, DartAngle, P2)       '<-- Used in arc

        'Add front waistband.
        dpP1.X = -FCwd
        dpP1.Y = CfWaistPt.Y
        LocatePtArc(CfWaistPt, dpP1, P0, FWaist, P0)
        AddArcBP(P0, dpP1, CfWaistPt)

        'Add bottom of facing.
        LocatePtArc(P0, P1, P2, udtSetting.FacingWidth, P3)

        'Add bottom of side hip facing -- hip point not adjusted for skirts, so this section changed:
        LocatePtArc(P0, P1, P2, udtSetting.FacingWidth - 0.125, P1)
        ' Same order as above: P3 is taken from the old P1, then P1 is replaced 0.125 short of the
        ' facing width and used as the arc's middle point.
        AddArcBP(P0, P1, P3)

        'Add yoke.
        dpP1.X = -FCwd
        dpP1.Y = CfWaistPt.Y - udtSetting.FacingWidth
        dpP0.X = 0
        dpP0.Y = CfWaistPt.Y - udtSetting.FacingWidth
        AddArcBP(P3, dpP1, dpP0)

        If udtSetting.SeamAll > 0.0 Then AddSeams(129, colFacingFront, True)

        dpP0.X = -(FCwd + 0.5)
        dpP0.Y = CfWaistPt.Y - 1.0
        gsPieceName = "Facing Front"
        Call DrawText(dpP0, 129)

        Select Case udtStyleText.LStyle
            Case "Yoked"
                dpP0.X = 0
                ' Yoked moves the piece by -(FinLength - 15); a finished length of 24 gives -9,
                ' the opposite direction from the other styles.
                dpP0.Y = -(udtSetting.FinLength - 15)
            Case "Tiered"
                dpP0.X = 0
                dpP0.Y = 12
            Case Else
                'Separate pieces.
                dpP0.X = 0
                dpP0.Y = 8
        End Select

        SeparatePieces(129, dpP0)

        GetLayer(iLayerNum, colLayerColor, 15)
        CalcOneBackSkirtDartPoint(RDart1, LDart1, DartPt1)      '<-- New.

        ' The back dart point is moved to the back hem level before its angle is taken.
        GetSkirtYokeBackHemline(CbWaistPt, BSideHip, CbHem, BSideHem)
        DartPt1.Y = CbHem.Y
        DartAngle = CalcAngle(DartPt1, RDart1, LDart1)

        'BACK DART LEG -- Use dart template points.
        BSideWaist.X = BSideWaist.X - 0.5

        dpP0.X = CbWaistPt.X
        dpP0.Y = CbWaistPt.Y - udtSetting.FacingWidth

        Select Case udtStyle.LClosure
            Case 1, 2, 3, 5                'Button is a reference line.
                DrawCB(dpP0, CbWaistPt)
                'Add seam allowance line at CB.
                If udtSetting.SeamAll > 0 Then
                    dpP1.X = CbWaistPt.X
                    dpP1.Y = CbWaistPt.Y + udtSetting.SeamAll
                    DrawCB(CbWaistPt, dpP1)              'Draw seam allowance.
                    dpP0.X = CbWaistPt.X
                    dpP0.Y = CbWaistPt.Y - udtSetting.FacingWidth
                    dpP1.X = CbWaistPt.X
                    dpP1.Y = CbWaistPt.Y - udtSetting.FacingWidth - udtSetting.SeamAll
                    DrawCB(dpP0, dpP1)              'Draw seam allowance.
                End If
            Case Else
                dpP1.X = CbWaistPt.X
                dpP1.Y = CbWaistPt.Y
                AddLineBP(dpP0, dpP1)
        End Select

        'BACK DART LEG DRAW (FROM FRONT DART LEG)*******************************

        LegLength = LINELENGTH(BSideWaist, DartPt1)
        LinePt(DartPt1, BSideWaist, LegLength, -DartAngle, P0)     '<-- Ref. line for arc
        dpP0.X = BSideHip.X
        dpP0.Y = BSideHip.Y + 0.25
        LegLength = LINELENGTH(dpP0, DartPt1)
        LinePt(DartPt1, dpP0, LegLength, -DartAngle, P1)           '<-- Ref. line for arc
        LegLength = LINELENGTH(BSideHip, DartPt1)
        LinePt(DartPt1, BSideHip, LegLength, -DartAngle, P2)       '<-- Used in arc

        'Add back waistband.
        dpP1.X = CbWaistPt.X + BCwd
        dpP1.Y = CbWaistPt.Y
        LocatePtArc(CbWaistPt, dpP1, P0, BWaist, P0)
        AddArcBP(CbWaistPt, dpP1, P0)

        'Add bottom of facing.
        LocatePtArc(P0, P1, P2, udtSetting.FacingWidth, P3)
        AddLineBP(P3, P0)

        'Add bottom of side hip facing -- hip point not adjusted for skirts, so this section changed:
        dpP0.X = CbWaistPt.X
        dpP0.Y = CbWaistPt.Y - udtSetting.FacingWidth
        dpP1.X = CbWaistPt.X + BCwd
        dpP1.Y = CbWaistPt.Y - udtSetting.FacingWidth
        AddLineBP(dpP0, dpP1)

        'Add back (bulge) facing.
        '   If sweep is to be added, then 3-point arc (saved elsewhere).
        dpP0.X = CbWaistPt.X + BCwd
        dpP0.Y = CbWaistPt.Y - udtSetting.FacingWidth
        dpP1.X = CbWaistPt.X + BCwd + 0.25
        dpP1.Y = CbWaistPt.Y - udtSetting.FacingWidth
        AddArcBP(dpP0, dpP1, P3)

        'Add text.
        dpP0.X = CbWaistPt.X + 2.0
        dpP0.Y = CbWaistPt.Y - 1
        gsPieceName = "Back Facing"
        Call DrawText(dpP0, 139)

        If udtSetting.SeamAll > 0.0 Then AddSeams(139, colFacingBack, True)

        Select Case udtStyleText.LStyle
            Case "Yoked"
                dpP0.X = -3
                dpP0.Y = -(udtSetting.FinLength - 15)
            Case "Tiered"
                dpP0.X = -3
                dpP0.Y = 12
            Case Else
                'Separate pieces.
                dpP0.X = -3
                dpP0.Y = 8
        End Select

        SeparatePieces(139, dpP0)

    End Sub

    ''' <summary>
    ''' Draws only the back pant facing, with the rotated side and the yoke-style lower edge.
    ''' </summary>
    Friend Sub PantFacingBack()
        '********************************************************************************
        'DESCRIPTION: Determine pant facing pattern including CF, CB, and bulge facing.
        '   Called by PantsPattern.
        GetPantDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FMidHip, BMidHip, FSideHip, BSideHip, CrotchPt, BCrotchPt,
            FMidCrotch, BMidCrotch, FWaist, BWaist, FGrain, BGrain, FHem, BHem, FCrotchExt, BCrotchExt, FDart, BDart, SDart)
        CalcTwoFrontPantDartPoints(RDart1, LDart1, DartPt1, RDart2, LDart2, DartPt2)

        FCwd = FSideHip.X + FGrain
        BCwd = BSideHip.X - BGrain

        GetLayer(iLayerNum, colLayerColor, 15)

        CalcTwoBackPantDartPoints(RDart1, LDart1, DartPt1, RDart2, LDart2, DartPt2)
        dpP1.X = BCrotchPt.X + 0.25
        dpP1.Y = BCrotchPt.Y
        dpP2.X = -gdBodyWidth
        dpP2.Y = BSideHip.Y
        P0.X = -gdBodyWidth
        P0.Y = BSideHip.Y - 0.25
        FindInt(BCrotchPt, dpP1, dpP2, P0, CrotchInt)
        LocateMid(BCrotchPt, CrotchInt, MidCrotch)
        LocateMid(dpP2, CrotchInt, BMidHip)
        BMidHip.Y = BMidHip.Y - gdCrotchDepth / 20.0
        BMidHip.X = BMidHip.X + udtSetting.BCrotchWidth
        BMidHip.Y = BMidHip.Y + udtSetting.BCrotchHeight
        Locate(CbWaistPt, BMidHip, udtSetting.FacingWidth, BMidHip)
        AddLineBP(BMidHip, CbWaistPt)

        'Show side dart.
        DartAngle = CalcAngle(DartPt1, RDart1, LDart1)
        If udtStyle.NumBTorsoDarts = 1 Then DartAngle = DartAngle / 2.0
        LegLength = LINELENGTH(BSideWaist, DartPt1)
        LinePt(DartPt1, BSideWaist, LegLength, DartAngle, P0)     '<-- Ref. line for arc
        dpP0.X = BSideHip.X
        dpP0.Y = BSideHip.Y + 0.25
        LegLength = LINELENGTH(dpP0, DartPt1)
        LinePt(DartPt1, dpP0, LegLength, DartAngle, P1)           '<-- Ref. line for arc
        LegLength = LINELENGTH(BSideHip, DartPt1)
        LinePt(DartPt1, BSideHip, LegLength, DartAngle, P2)       '<-- Used in arc

        'Add waistband.
        dpP1.X = BCwd
        dpP1.Y = CbWaistPt.Y
        LocatePtArc(CbWaistPt, dpP1, P0, BWaist, P0)
        AddArcBP(CbWaistPt, dpP1, P0)

        'Add bottom of facing.
        LocatePtArc(P0, P1, P2, udtSetting.FacingWidth, P3)
        AddLineBP(P3, P0)

        'Add back sideseam line.
        dpP1.X = BCwd
        dpP1.Y = CbWaistPt.Y - udtSetting.FacingWidth
        AddArcBP(BMidHip, dpP1, P3)

        'Add text.
        dpP0.X = -(gdBodyWidth - 1.5)
        dpP0.Y = CbWaistPt.Y - 1
        gsPieceName = "Back Facing"
        Call DrawText(dpP0, 139)

        If udtSetting.SeamAll > 0 Then AddSeams(139, colFacingBack, True)

        Select Case udtStyleText.LStyle
            ' Sailor style moves the back by -8 instead of -4.
            Case "Sailor"
                dpP0.X = -8
                dpP0.Y = 8
            Case Else
                'Separate pieces.
                dpP0.X = -4
                dpP0.Y = 8
        End Select
        SeparatePieces(139, dpP0)

    End Sub

    ''' <summary>
    ''' An asymmetrical yoke facing in one piece: two waist sides meet at a centre line. Each side's
    ''' hip corner is set by its own yoke length, and dFacingWidth replaces the facing-width
    ''' setting.
    ''' </summary>
    Friend Sub AsymmetricalYokeWaistlineFacing(dFacingWidth As Double, LYokeLength As Double, RYokeLength As Double)

        Dim RevSWP As Point2d

        GetLayer(iLayerNum, colLayerColor, 13)

        GetSkirtDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FSideHip, BSideHip, FCwd, BCwd, FWaist, BWaist, FDart, BDart)

        CalcOneFrontSkirtDartPoint(RDart1, LDart1, DartPt1)

        Dim dYokeLevelLength As Double
        ' Half of hip depth less CF drop. Example: hip depth 8 and drop 0 give 4, so the centre
        ' line runs 8 below the waist (4 plus the fixed 4).
        dYokeLevelLength = (udtSetting.HipDepth - udtSetting.CfDrop) / 2

        FSideWaist.X = FSideWaist.X + 0.25      '<-- This will serve for both darts and gathers.

        'Center line where the two yoke sides meet.
        P0.X = CfWaistPt.X + FWaist / 2.0
        P0.Y = CfWaistPt.Y - dYokeLevelLength - 4.0
        P2.X = P0.X
        P2.Y = CfWaistPt.Y
        dpP0.X = P0.X
        dpP0.Y = CfWaistPt.Y
        DrawCF(dpP0, P0)
        bReturnVal = gActiveCAD.Last(glEHandle0)
        If bReturnVal Then Call SetDoNotCopyXData(glEHandle0)

        'FRONT DART LEG -- Use dart template points.
        DartAngle = CalcAngle(DartPt1, LDart1, RDart1)
        If udtStyle.NumFTorsoDarts = 1 Then DartAngle = DartAngle / 2.0
        LegLength = LINELENGTH(FSideWaist, DartPt1)
        ' Here the rotated points overwrite FSideWaist and FSideHip themselves, so after these
        ' lines they no longer hold the pattern's side points.
        LinePt(DartPt1, FSideWaist, LegLength, DartAngle, FSideWaist)     '<-- Ref. line for arc
        dpP0.X = FSideHip.X
        dpP0.Y = FSideHip.Y + 0.25
        LegLength = LINELENGTH(dpP0, DartPt1)
        LinePt(DartPt1, dpP0, LegLength, DartAngle, P1)           '<-- Ref. line for arc
        LegLength = LINELENGTH(FSideHip, DartPt1)
        LinePt(DartPt1, FSideHip, LegLength, DartAngle, FSideHip)       '<-- Used in arc

        'YOKE FRONT AND FACING
        dpP1.X = -FCwd
        dpP1.Y = CfWaistPt.Y
        ' FSideWaist is replaced by the point FWaist along the waist curve; the waist arc then
        ' runs from there through CF to P2 on the centre line.
        LocatePtArc(CfWaistPt, dpP1, FSideWaist, FWaist, FSideWaist)
        AddArcBP(FSideWaist, CfWaistPt, P2)

        'FACING LINE
        LocatePtArc(FSideWaist, P1, FSideHip, dFacingWidth - 0.25, P1)
        LocatePtArc(FSideWaist, P1, FSideHip, dFacingWidth, FSideHip)

        ' The hip corner is moved to LYokeLength from P0 on the centre line, measured toward the
        ' facing-depth point; RYokeLength does the same for the other side.
        Locate(P0, FSideHip, LYokeLength, FSideHip)
        P1.X = FSideHip.X
        P1.Y = FSideHip.Y + 0.25
        AddArcBP(FSideWaist, P1, FSideHip)

        'Add facing bottom and centerfront lines.
        RevSWP.X = -FSideWaist.X
        RevSWP.Y = FSideWaist.Y
        Dim RevSHP As Point2d
        RevSHP.X = -FSideHip.X
        RevSHP.Y = FSideHip.Y
        Dim RevLSI As Point2d
        RevLSI.X = -P1.X
        RevLSI.Y = P1.Y

        AddLineBP(FSideHip, P0)

        'YOKE BACK AND FACING
        dpP1.X = P2.X + 0.25
        ' The opposite waist arc's middle point sits 0.25 right of P2 at waist level.
        dpP1.Y = CfWaistPt.Y
        AddArcBP(RevSWP, dpP1, P2)
        Locate(P0, RevSHP, RYokeLength, RevSHP)

        ' The arc middle point is set again from the moved RevSHP, 0.25 above it, before use.
        RevLSI.X = RevSHP.X
        RevLSI.Y = RevSHP.Y + 0.25
        AddArcBP(RevSWP, RevLSI, RevSHP)
        AddLineBP(RevSHP, P0)

        If udtSetting.SeamAll > 0.0 Then AddSeams(129, colFacingFront, True)

        dpP0.X = -(FCwd + 0.5)
        dpP0.Y = CfWaistPt.Y - 1.0
        gsPieceName = "Facing Front"
        Call DrawText(dpP0, 129)

        'Separate pieces.
        dpP0.X = 0
        dpP0.Y = 8
        SeparatePieces(129, dpP0)

        'Back pattern for back facing.
        GetLayer(iLayerNum, colLayerColor, 15)

        CalcOneBackSkirtDartPoint(RDart1, LDart1, DartPt1)          '<-- New.

        'BACK DART LEG -- Use dart template points.
        BSideWaist.X = BSideWaist.X - 0.5

        'BACK FACING
        dpP0.X = CbWaistPt.X
        dpP0.Y = CbWaistPt.Y - dFacingWidth

        dpP1.X = CbWaistPt.X
        dpP1.Y = CbWaistPt.Y
        AddLineBP(dpP0, dpP1)

        'BACK DART LEG -- Use dart template points.
        DartAngle = CalcAngle(DartPt1, RDart1, LDart1)
        If udtStyle.NumBTorsoDarts = 1 Then DartAngle = DartAngle / 2.0
        LegLength = LINELENGTH(BSideWaist, DartPt1)
        LinePt(DartPt1, BSideWaist, LegLength, -DartAngle, P0)     '<-- Ref. line for arc
        dpP0.X = BSideHip.X
        dpP0.Y = BSideHip.Y + 0.25
        LegLength = LINELENGTH(dpP0, DartPt1)
        LinePt(DartPt1, dpP0, LegLength, -DartAngle, P1)           '<-- Ref. line for arc
        LegLength = LINELENGTH(BSideHip, DartPt1)
        LinePt(DartPt1, BSideHip, LegLength, -DartAngle, P2)       '<-- Used in arc

        'Add back waistband.
        dpP1.X = CbWaistPt.X + BCwd
        dpP1.Y = CbWaistPt.Y
        LocatePtArc(CbWaistPt, dpP1, P0, BWaist, P0)
        AddArcBP(CbWaistPt, dpP1, P0)

        'Add bottom of facing.
        LocatePtArc(P0, P1, P2, dFacingWidth, P3)
        AddLineBP(P3, P0)

        'Add bottom of side hip facing -- hip point not adjusted for skirts, so this section changed:
        dpP0.X = CbWaistPt.X
        dpP0.Y = CbWaistPt.Y - dFacingWidth
        dpP1.X = CbWaistPt.X + BCwd
        dpP1.Y = CbWaistPt.Y - dFacingWidth
        ' The back lower edge is one arc from CB, through the back centre width, to the side
        ' corner.
        AddArcBP(dpP0, dpP1, P3)

        'Add text.
        dpP0.X = CbWaistPt.X + 2.0
        dpP0.Y = CbWaistPt.Y - 1
        gsPieceName = "Back Facing"
        Call DrawText(dpP0, 139)

        If udtSetting.SeamAll > 0.0 Then AddSeams(139, colFacingBack, True)

        'Separate pieces.
        dpP0.X = -3
        dpP0.Y = 8
        SeparatePieces(139, dpP0)

    End Sub

    ''' <summary>
    ''' The yoked-skirt waist facing is drawn on layers 131 and 132. The yoke seams are drawn first
    ''' from the CF and CB waist points down to dFacingWidth.
    ''' </summary>
    Friend Sub SkirtYokedWaistline(dFacingWidth As Double)

        '********************************************************************************
        'DESCRIPTION:  Draw waistline and facing if style is not "Original".
        '       Called by Skirt.
        'ALGORITHM:
        ' Substitute THIS waistline and facing for the existing 'Original' style waistline.
        '********************************************************************************

        GetLayer(iLayerNum, colLayerColor, 9)
        GetSkirtDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FSideHip, BSideHip, FCwd, BCwd, FWaist, BWaist, FDart, BDart)
        CalcOneFrontSkirtDartPoint(RDart1, LDart1, DartPt1)     '<-- calculated new dart point.

        WaistbandExtensions(FExtension, BExtension)

        'FRONT DART LEG -- Use dart template points.
        FSideWaist.X = FSideWaist.X + 0.25      '<-- This adds to facing width.

        Dim udtPoint As Point2d

        udtPoint.X = 0
        udtPoint.Y = CfWaistPt.Y - dFacingWidth
        SkirtYokeFrontSeams(CfWaistPt, udtPoint, iLayerNum, colLayerColor)


        'FRONT DART LEG -- Use dart template points.
        DartAngle = CalcAngle(DartPt1, LDart1, RDart1)
        If udtStyle.NumFTorsoDarts = 1 Then DartAngle = DartAngle / 2.0
        LegLength = LINELENGTH(FSideWaist, DartPt1)
        LinePt(DartPt1, FSideWaist, LegLength, DartAngle, P0)     '<-- Ref. line for arc
        dpP0.X = FSideHip.X
        dpP0.Y = FSideHip.Y + 0.25
        LegLength = LINELENGTH(dpP0, DartPt1)
        LinePt(DartPt1, dpP0, LegLength, DartAngle, P1)           '<-- Ref. line for arc
        LegLength = LINELENGTH(FSideHip, DartPt1)
        LinePt(DartPt1, FSideHip, LegLength, DartAngle, P2)       '<-- Used in arc

        'Add front waistband.
        dpP1.X = -FCwd
        dpP1.Y = CfWaistPt.Y
        LocatePtArc(CfWaistPt, dpP1, P0, FWaist, P0)
        AddArcBP(P0, dpP1, CfWaistPt)

        'Add bottom of facing.
        LocatePtArc(P0, P1, P2, dFacingWidth, P3)

        'Add side hip facing.
        dpP0.X = 0
        dpP0.Y = CfWaistPt.Y - dFacingWidth
        ' P3 is moved to gdFYokeLength from the facing-depth point on CF, measured toward the old
        ' P3; the back uses gdBYokeLength.
        Locate(dpP0, P3, gdFYokeLength, P3)
        ' The arc's middle point sits 0.01 to one side of P3 and 0.25 above it; the back uses
        ' -0.01.
        P1.X = P3.X + 0.01
        P1.Y = P3.Y + 0.25

        'Show arc only if not flared.
        Select Case udtStyleText.LStyle
            ' Flared Hip Yoke gets a straight side edge and the name Yoke Front; every other style
            ' gets an arc and the name Facing Front.
            Case "Flared Hip Yoke"
                AddLineBP(P0, P3)
            Case Else
                AddArcBP(P0, P1, P3)
        End Select

        'Add yoke.
        dpP1.X = -FCwd
        dpP1.Y = udtPoint.Y
        AddArcBP(P3, dpP1, udtPoint)

        If udtSetting.SeamAll > 0.0 Then AddSeams(131, colYFront, True)

        dpP0.X = -(FCwd + 0.5)
        dpP0.Y = CfWaistPt.Y - 1.0
        Select Case udtStyleText.LStyle
            Case "Flared Hip Yoke"
                gsPieceName = "Yoke Front"
            Case Else
                gsPieceName = "Facing Front"
        End Select

        Call DrawText(dpP0, 131)

        'Separate pieces.
        dpP0.X = 0
        dpP0.Y = 8
        SeparatePieces(131, dpP0)

        'BACK DART LEG -- Use dart template points.
        GetLayer(iLayerNum, colLayerColor, 10)
        CalcOneBackSkirtDartPoint(RDart1, LDart1, DartPt1)      '<-- New.

        ' The back side waist moves 0.5, the opposite way to the front's 0.25.
        BSideWaist.X = BSideWaist.X - 0.5
        udtPoint.X = CbWaistPt.X
        udtPoint.Y = CbWaistPt.Y - dFacingWidth
        SkirtYokeBackSeams(CbWaistPt, udtPoint, iLayerNum, colLayerColor)

        'Angle of back dart is half that of front, so use diff. arc.
        DartAngle = CalcAngle(DartPt1, RDart1, LDart1)
        If udtStyle.NumBTorsoDarts = 1 Then DartAngle = DartAngle / 2.0
        LegLength = LINELENGTH(BSideWaist, DartPt1)
        LinePt(DartPt1, BSideWaist, LegLength, -DartAngle, P0)     '<-- Ref. line for arc
        dpP0.X = BSideHip.X
        dpP0.Y = BSideHip.Y + 0.25
        LegLength = LINELENGTH(dpP0, DartPt1)
        LinePt(DartPt1, dpP0, LegLength, -DartAngle, P1)           '<-- Ref. line for arc
        LegLength = LINELENGTH(BSideHip, DartPt1)
        LinePt(DartPt1, BSideHip, LegLength, -DartAngle, P2)       '<-- Used in arc

        'Add back waistband.
        dpP1.X = CbWaistPt.X + BCwd
        dpP1.Y = CbWaistPt.Y
        LocatePtArc(CbWaistPt, dpP1, P0, BWaist, P0)
        AddArcBP(CbWaistPt, dpP1, P0)

        'Add bottom of facing.
        LocatePtArc(P0, P1, P2, dFacingWidth, P3)

        'Go from HipPoint relative to CB to find yoke seam.
        dpP0.X = CbWaistPt.X
        dpP0.Y = CbWaistPt.Y - dFacingWidth
        Locate(dpP0, P3, gdBYokeLength, P3)
        P1.X = P3.X - 0.01
        P1.Y = P3.Y + 0.25

        'Show arc only if not flared.
        Select Case udtStyleText.LStyle
            Case "Flared Hip Yoke"
                AddLineBP(P0, P3)
            Case Else
                AddArcBP(P0, P1, P3)
        End Select

        'Add back yoke.
        dpP0.X = CbWaistPt.X
        dpP0.Y = CbWaistPt.Y - dFacingWidth
        dpP1.X = CbWaistPt.X + BCwd
        dpP1.Y = CbWaistPt.Y - dFacingWidth
        AddArcBP(dpP0, dpP1, P3)

        'Add text.
        dpP0.X = CbWaistPt.X + 2.0
        dpP0.Y = CbWaistPt.Y - 1
        Select Case udtStyleText.LStyle
            Case "Flared Hip Yoke"
                gsPieceName = "Yoke Back"
            Case Else
                gsPieceName = "Facing Back"
        End Select
        Call DrawText(dpP0, 132)

        If udtSetting.SeamAll > 0.0 Then AddSeams(132, colYBack, True)

        'Separate pieces.
        dpP0.X = FSideHip.X
        dpP0.Y = 8
        SeparatePieces(132, dpP0)

    End Sub

    ''' <summary>
    ''' Pant yoke and facing in one piece. The yoke depth sets the facing edges, and the yoke
    ''' lengths set the side corners.
    ''' </summary>
    Friend Sub PantYokedWaistline()

        'DESCRIPTION: Find the yoke only if the pant has one or more yokes in the style.
        '   Then call functions to mark the darts in the yoke and facing at the hip
        '   and the other dart in the darted flap in the waist area between the yoke and
        '   the waistline.

        GetLayer(iLayerNum, colLayerColor, 9)
        GetPantDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FMidHip, BMidHip, FSideHip, BSideHip, CrotchPt, BCrotchPt,
            FMidCrotch, BMidCrotch, FWaist, BWaist, FGrain, BGrain, FHem, BHem, FCrotchExt, BCrotchExt, FDart, BDart, SDart)
        CalcOneFrontPantDartPoint(RDart1, LDart1, DartPt1)
        WaistbandExtensions(FExtension, BExtension)

        'Waist dart.
        FCwd = -udtSetting.FDartPosition                  '<-- Opp. direction for waist dart.
        BCwd = udtSetting.BDartPosition

        'Adjustment for side hip darted area.
        Dim dy As Double
        ' The yoke depth serves as the facing width throughout this routine, both for the CF and
        ' CB edges and for the lower corner on the side curve.
        dy = udtSetting.LYokeDepth

        'CF to waistline corner for this style.
        dpP0.X = 0
        dpP0.Y = CfWaistPt.Y - dy
        AddLineBP(dpP0, CfWaistPt)

        'FRONT (UPPER) DART LEG -- Use dart template points.
        DartAngle = CalcAngle(DartPt1, LDart1, RDart1)
        If udtStyle.NumFTorsoDarts = 1 Then DartAngle = DartAngle / 2.0
        LegLength = LINELENGTH(FSideWaist, DartPt1)
        LinePt(DartPt1, FSideWaist, LegLength, DartAngle, P0)     '<-- Ref. line for arc
        dpP0.X = FSideHip.X
        dpP0.Y = FSideHip.Y + 0.25
        LegLength = LINELENGTH(dpP0, DartPt1)
        LinePt(DartPt1, dpP0, LegLength, DartAngle, P1)           '<-- Ref. line for arc
        LegLength = LINELENGTH(FSideHip, DartPt1)
        LinePt(DartPt1, FSideHip, LegLength, DartAngle, P2)       '<-- Used in arc

        'Add front waistband.
        dpP1.X = FCwd
        dpP1.Y = CfWaistPt.Y
        LocatePtArc(CfWaistPt, dpP1, P0, FWaist, P0)
        AddArcBP(P0, dpP1, CfWaistPt)

        'Add bottom of facing.
        LocatePtArc(P0, P1, P2, dy, P3)

        'Add side hip facing.
        dpP0.X = 0
        dpP0.Y = CfWaistPt.Y - dy
        ' P3 is moved to gdFYokeLength from the yoke-depth point on CF, toward the old P3.
        Locate(dpP0, P3, gdFYokeLength, P3)
        P1.X = P3.X
        P1.Y = P3.Y + 0.25
        AddArcBP(P0, P1, P3)

        'Add yoke.
        dpP0.X = 0
        dpP0.Y = CfWaistPt.Y - dy
        AddLineBP(P3, dpP0)

        If udtSetting.SeamAll > 0.0 Then AddSeams(131, colYFront, True)

        dpP0.X = FCwd + 0.5
        dpP0.Y = CfWaistPt.Y - 1.0
        gsPieceName = "Yoke and Front Facing"
        Call DrawText(dpP0, 131)

        'Separate pieces.
        dpP0.X = 0
        dpP0.Y = 8
        SeparatePieces(131, dpP0)

        'BACK DART LEG -- Use dart template points.
        GetLayer(iLayerNum, colLayerColor, 10)
        CalcOneBackPantDartPoint(LDart1, RDart1, DartPt1)           '<--New. RDart1 is the CB leg, as in the skirt back.

        'PANT FRONT AND WAISTLINE CORNER
        BSideWaist.X = BSideWaist.X - 0.5
        dpP0.X = CbWaistPt.X
        dpP0.Y = CbWaistPt.Y - dy
        AddLineBP(dpP0, CbWaistPt)

        'Angle of back dart is half that of front, so use diff. arc.
        DartAngle = CalcAngle(DartPt1, RDart1, LDart1)
        If udtStyle.NumBTorsoDarts = 1 Then DartAngle = DartAngle / 2.0
        LegLength = LINELENGTH(BSideWaist, DartPt1)
        LinePt(DartPt1, BSideWaist, LegLength, -DartAngle, P0)     '<-- Ref. line for arc
        dpP0.X = BSideHip.X
        dpP0.Y = BSideHip.Y + 0.25
        LegLength = LINELENGTH(dpP0, DartPt1)
        LinePt(DartPt1, dpP0, LegLength, -DartAngle, P1)           '<-- Ref. line for arc
        LegLength = LINELENGTH(BSideHip, DartPt1)
        LinePt(DartPt1, BSideHip, LegLength, -DartAngle, P2)       '<-- Used in arc

        'Add back waistband.
        dpP1.X = CbWaistPt.X + BCwd
        dpP1.Y = CbWaistPt.Y
        LocatePtArc(CbWaistPt, dpP1, P0, BWaist, P0)
        AddArcBP(CbWaistPt, dpP1, P0)

        'Add bottom of facing.
        LocatePtArc(P0, P1, P2, dy, P3)

        'Add side hip facing.
        dpP0.X = CbWaistPt.X
        dpP0.Y = CbWaistPt.Y - dy
        Locate(dpP0, P3, gdBYokeLength, P3)
        P1.X = P3.X
        P1.Y = P3.Y + 0.25
        ' The back arc is drawn from P3 to P0, the reverse of the front's P0 to P3.
        AddArcBP(P3, P1, P0)

        'Add yoke.
        dpP0.X = CbWaistPt.X
        dpP0.Y = CbWaistPt.Y - dy
        AddLineBP(dpP0, P3)                 '<-- P3 here is the front point.

        'Add text.
        dpP0.X = CbWaistPt.X + 2.0
        dpP0.Y = CbWaistPt.Y - 1
        gsPieceName = "Yoke and Back Facing"
        Call DrawText(dpP0, 132)

        If udtSetting.SeamAll > 0.0 Then AddSeams(132, colYBack, True)

        'Separate pieces.
        dpP0.X = FSideHip.X
        dpP0.Y = 8
        SeparatePieces(132, dpP0)

    End Sub

    ''' <summary>
    ''' High-waist front: draws the raised top edge, side line and dart legs, then the facing.
    ''' </summary>
    Friend Sub DrawSkirtFrontHighWaist(RDart1 As Point2d, LDart1 As Point2d, CfWaistPt As Point2d,
        FSideWaist As Point2d, LeftBot As Point2d)
        '#######################################################################0
        'DESCRIPTION: Draws the one side dart with the nap line below, no facing.
        '            CF fold is "Pull" style always, so just a perpendicular line for facing.

        Dim UpperPoint As Point2d

        Dim FacingWidth As Double
        ' This fixed width of 2.5 is used instead of udtSetting.FacingWidth, so the high-waist top
        ' edge does not follow the facing-width setting.
        FacingWidth = 2.5     '#######OPTION 2.5 for waistline to LOOK GOOD, 1.9 for tops high-waist.

        'GET FACING LINE ENDPOINTS.
        UpperPoint.X = 0
        ' The upper edge lies 2.5 above the CF waist at X = 0.
        UpperPoint.Y = CfWaistPt.Y + 2.5          '####MAY BE ADJUSTED WITH LCD CODING. FORMERLY = FacingWidth

        'GET LOWER LEFT HEM PT. AND EXTEND 2.5" INCHES, THEN GET THE DART DEPTH.
        Locate(FSideWaist, LeftBot, FacingWidth, P0)

        dpP1.X = FSideWaist.X - FacingWidth
        dpP1.Y = FSideWaist.Y

        dAngle = CalcAngle(FSideWaist, P0, dpP1)                   'dAngle=90-ArcSin(5.6013/11.3)   'Use inverse trig.

        ' P1 is P0 turned about the side waist by twice dAngle, still 2.5 from it.
        LinePt(FSideWaist, P0, FacingWidth, dAngle * 2.0, P1)      '<-- Used in arc

        dpP1.X = LDart1.X            'Arc to the rotated point, the rotated point is arc start.
        dpP1.Y = UpperPoint.Y
        ' P1 is replaced by the point 0.25 along the curve from the turned point toward
        ' UpperPoint. The curve's middle point lies at the left dart leg's X on the upper edge.
        LocatePtArc(P1, dpP1, UpperPoint, 0.25, P1)           'Left facing line end is vertical at dart depth.
        AddArcBP(UpperPoint, dpP1, P1)
        AddLineBP(FSideWaist, P1)

        'DART NAPS.
        P0 = LocateMid1(RDart1, LDart1)
        dpP0.X = P0.X                 '<---- IF PARALLEL LINES WERE REQUESTED, DEFINE POINT IN PARAM. AND USE HERE.
        dpP0.Y = UpperPoint.Y

        'Draw dart line down to facing lines, angle doesn't matter, used arc earlier.
        DrawDartLeg(RDart1, dpP0)
        dpP0.X = P0.X                 '<---- IF PARALLEL LINES WERE REQUESTED, DEFINE POINT IN PARAM. AND USE HERE.
        dpP0.Y = UpperPoint.Y
        DrawDartLeg(LDart1, dpP0)

        dpP0.X = P0.X
        dpP0.Y = CfWaistPt.Y - udtSetting.LFDartLength
        dpP1.X = P0.X
        dpP1.Y = UpperPoint.Y
        DrawDartLeg(dpP0, dpP1)

        ' The facing piece is drawn from the same dart points and side points after the waist
        ' part.
        SkirtFrontHighWaistFacing(RDart1, LDart1, CfWaistPt, FSideWaist, LeftBot)


    End Sub

    Friend Sub DrawSkirtBackHighWaist(RDart1 As Point2d, LDart1 As Point2d, CbWaistPt As Point2d,
        BSideWaist As Point2d, LeftBot As Point2d)
        '#######################################################################0
        'DESCRIPTION: Draws the one side dart with the nap line below, no facing.
        '            CB fold is "Pull" style always, so just a perpendicular line for facing.

        Dim UpperPoint As Point2d

        Dim FacingWidth As Double
        FacingWidth = 2.5     '#######OPTION 2.5 for waistline to LOOK GOOD, 1.9 for tops high-waist.

        'GET FACING LINE ENDPOINTS.
        UpperPoint.X = CbWaistPt.X
        UpperPoint.Y = CbWaistPt.Y + FacingWidth

        'GET LOWER LEFT HEM PT. AND EXTEND 2.5" INCHES, THEN GET THE DART DEPTH.
        Locate(BSideWaist, LeftBot, FacingWidth, P0)

        dpP1.X = BSideWaist.X - FacingWidth
        dpP1.Y = BSideWaist.Y

        dAngle = CalcAngle(BSideWaist, P0, dpP1)                   'dAngle=90-ArcSin(5.6013/11.3)   'Use inverse trig.

        LinePt(BSideWaist, P0, FacingWidth, dAngle * 2.0, P1)      '<-- Used in arc

        dpP1.X = LDart1.X            'Arc to the rotated point, the rotated point is arc start.
        dpP1.Y = UpperPoint.Y
        LocatePtArc(P1, dpP1, UpperPoint, 0.25, P1)           'Left facing line end is vertical at dart depth.
        AddArcBP(UpperPoint, dpP1, P1)
        AddLineBP(BSideWaist, P1)

        'DART NAPS.
        P0 = LocateMid1(RDart1, LDart1)
        dpP0.X = P0.X                 '<---- IF PARALLEL LINES WERE REQUESTED, DEFINE POINT IN PARAM. AND USE HERE.
        dpP0.Y = UpperPoint.Y

        'Draw dart line down to facing lines, angle doesn't matter, used arc earlier.
        DrawDartLeg(RDart1, dpP0)
        dpP0.X = P0.X                 '<---- IF PARALLEL LINES WERE REQUESTED, DEFINE POINT IN PARAM. AND USE HERE.
        dpP0.Y = UpperPoint.Y
        DrawDartLeg(LDart1, dpP0)
        dpP0.X = P0.X                 '<---- IF PARALLEL LINES WERE REQUESTED, DEFINE POINT IN PARAM. AND USE HERE.
        dpP0.Y = UpperPoint.Y
        dpP1.X = P0.X
        dpP1.Y = CbWaistPt.Y - udtSetting.LBDartLength             '<-- LBDartLength is for BACK of skirt.
        DrawDartLeg(dpP0, dpP1)         '<-- Draw line at dart depth from facing line to waistline.

        SkirtBackHighWaistFacing(RDart1, LDart1, CbWaistPt, BSideWaist, LeftBot)

    End Sub

    ''' <summary>
    ''' High-waist front facing: the CF runs from the raised edge to the hip corner, and the dart
    ''' legs stop FacingWidth short of the dart centre line.
    ''' </summary>
    Friend Sub SkirtFrontHighWaistFacing(RDart1 As Point2d, LDart1 As Point2d,
        CfWaistPt As Point2d, FSideWaist As Point2d, LeftBot As Point2d)
        '#######################################################################0
        'DESCRIPTION: Draws the front high-waist skirt facing with the dart legs.

        Dim HipPt As Point2d
        Dim HipArcPt As Point2d
        Dim dOppositeShouldr As Double
        Dim dSideShouldr As Double

        Dim FacingWidth As Double
        FacingWidth = 2.5     '#######OPTION 2.5 for waistline to LOOK GOOD, 1.9 for tops high-waist.

        'Get the top corner of facing at hips.

        GetHip(dOppositeShouldr, dSideShouldr)

        'Raise bulge facing line to hip point or CF line bottom.
        HipPt.X = -dOppositeShouldr
        HipPt.Y = udtSetting.HipDepth
        HipArcPt.X = HipPt.X
        HipArcPt.Y = HipPt.Y + 0.25
        'Get bulge facing pt. on system line.
        LocatePtArc(FSideWaist, HipArcPt, HipPt, udtSetting.FacingWidth, HipPt)       '<-- Get top corner at hip.
        HipArcPt.X = HipPt.X
        HipArcPt.Y = HipPt.Y + 0.25                  '<-- Just under HipPt is the arc edge of the facing.

        'Raise CF line facing to yoke seam.
        Dim PtToHemF As Point2d
        PtToHemF.X = CfWaistPt.X
        PtToHemF.Y = HipPt.Y
        Dim PtFromWaistF As Point2d
        PtFromWaistF.X = CfWaistPt.X
        PtFromWaistF.Y = CfWaistPt.Y + FacingWidth         '4/20/10
        ' The CF runs from the raised waist edge, 2.5 above the waist, down to the hip corner's
        ' height.
        DrawAlternateSkirtCenterFront(PtFromWaistF, PtToHemF, 129, colFacingFront)

        ' Later Add calls in this routine go to layer 129 in the front facing colour.
        gActiveCAD.SetLayer(-1, 129)
        gActiveCAD.SetColor(-1, colFacingFront)
        '#############################################################

        'GET LOWER LEFT HEM PT. AND EXTEND 2.5" INCHES, THEN GET THE DART DEPTH.
        Locate(FSideWaist, LeftBot, FacingWidth, P0)
        dpP1.X = FSideWaist.X - FacingWidth
        dpP1.Y = FSideWaist.Y
        dAngle = CalcAngle(FSideWaist, P0, dpP1)

        LinePt(FSideWaist, P0, FacingWidth, dAngle * 2.0, P1)      '<-- Used in arc

        dpP1.X = LDart1.X            'Arc to the rotated point, the rotated point is arc start.
        dpP1.Y = PtFromWaistF.Y
        LocatePtArc(P1, dpP1, PtFromWaistF, 0.25, P1)           'Left facing line end is vertical at dart depth.
        AddArcBP(PtFromWaistF, dpP1, P1)
        AddLineBP(FSideWaist, P1)

        'DART NAPS.
        P0 = LocateMid1(RDart1, LDart1)
        dpP0.X = P0.X                 '<---- IF PARALLEL LINES WERE REQUESTED, DEFINE POINT IN PARAM. AND USE HERE.
        dpP0.Y = PtFromWaistF.Y

        'Draw dart line down to facing lines, angle doesn't matter, used arc earlier.
        DrawDartLeg(RDart1, dpP0)
        dpP0.X = P0.X                 '<---- IF PARALLEL LINES WERE REQUESTED, DEFINE POINT IN PARAM. AND USE HERE.
        dpP0.Y = PtFromWaistF.Y
        DrawDartLeg(LDart1, dpP0)
        dpP0.X = P0.X                 '<---- IF PARALLEL LINES WERE REQUESTED, DEFINE POINT IN PARAM. AND USE HERE.
        dpP0.Y = PtFromWaistF.Y
        dpP1.X = P0.X
        dpP1.Y = PtToHemF.Y
        DrawDartLeg(dpP0, dpP1)         '<-- Draw line at dart center from waistline to facing line.

        'Facing dart legs are Back darts only, because facing is unfolded.
        'This section can be altered for back fold in skirt facing, if any.
        dpP1.X = P0.X
        dpP1.Y = CfWaistPt.Y - udtSetting.LFDartLength
        ' The facing dart legs run udtSetting.FacingWidth from each dart end toward the dart-depth
        ' point on the centre line.
        Locate(RDart1, dpP1, udtSetting.FacingWidth, dpP0)
        DrawDartLeg(RDart1, dpP0)               'Right dart facing leg (skirt or pants, side).
        Locate(LDart1, dpP1, udtSetting.FacingWidth, dpP0)
        DrawDartLeg(LDart1, dpP0)

        AddArcBP(FSideWaist, HipArcPt, HipPt)        '<--Draw facing arc from side waist to hip corner.
        AddLineBP(PtToHemF, HipPt)     'Front facing line.

        dpP0.X = -2
        dpP0.Y = PtFromWaistF.Y - 2
        gsPieceName = "Skirt Facing"
        DrawText(dpP0, 129)

        If udtSetting.SeamAll > 0.0 Then AddSeams(129, colFacingFront, True)

        dpP0.X = 0.0
        dpP0.Y = 10.0
        SeparatePieces(129, dpP0)

        'LAYER IS LBEND for waistline.
        gActiveCAD.SetLayer(-1, 108)
        gActiveCAD.SetColor(-1, colLFront)
        '#############################################################

    End Sub

    ''' <summary>
    ''' High-waist back facing: the CB edge is drawn by closure code, and the hip corner uses a
    ''' fixed 2.0 along the side curve.
    ''' </summary>
    Friend Sub SkirtBackHighWaistFacing(RDart1 As Point2d, LDart1 As Point2d,
        CbWaistPt As Point2d, BSideWaist As Point2d, LeftBot As Point2d)
        '#######################################################################0
        'DESCRIPTION: Draws the back high-waist skirt facing with the dart legs.

        Dim HipPt As Point2d
        Dim HipArcPt As Point2d
        Dim dSideShouldr As Double
        Dim dOppositeShouldr As Double

        Dim FacingWidth As Double
        FacingWidth = 2.5     '#######OPTION 2.5 for waistline to LOOK GOOD, 1.9 for tops high-waist.

        'Get the top corner of facing at hips.

        GetHip(dOppositeShouldr, dSideShouldr)

        'Raise bulge facing line to hip point or CB line bottom.
        HipPt.X = -(gdBodyWidth - dSideShouldr)
        HipPt.Y = udtSetting.HipDepth
        HipArcPt.X = HipPt.X
        HipArcPt.Y = HipPt.Y + 0.25
        'Get bulge facing pt. on system line for the length of 2 inches.
        LocatePtArc(BSideWaist, HipArcPt, HipPt, 2.0, HipPt)       '<-- Get bulge facing to side hip seam.
        HipArcPt.X = HipPt.X
        HipArcPt.Y = HipPt.Y + 0.25                  '<-- Just under HipPt is the arc edge of the facing.

        'Raise CB line facing to yoke seam.
        Dim PtToHemB As Point2d
        PtToHemB.X = CbWaistPt.X
        PtToHemB.Y = HipPt.Y
        Dim PtFromWaistB As Point2d
        PtFromWaistB.X = CbWaistPt.X
        PtFromWaistB.Y = CbWaistPt.Y + FacingWidth

        ' Later Add calls in this routine go to layer 139 in the back facing colour.
        gActiveCAD.SetLayer(-1, 139)
        gActiveCAD.SetColor(-1, colFacingBack)
        '#############################################################

        'GET LOWER LEFT HEM PT. AND EXTEND 2.5" INCHES, THEN GET THE DART DEPTH.
        Locate(BSideWaist, LeftBot, FacingWidth, P0)
        dpP1.X = BSideWaist.X - FacingWidth
        dpP1.Y = BSideWaist.Y
        dAngle = CalcAngle(BSideWaist, P0, dpP1)

        LinePt(BSideWaist, P0, FacingWidth, dAngle * 2.0, P1)      '<-- Used in arc

        dpP1.X = LDart1.X            'Arc to the rotated point, the rotated point is arc start.
        dpP1.Y = PtFromWaistB.Y
        LocatePtArc(P1, dpP1, PtFromWaistB, 0.25, P1)           'Left facing line end is vertical at dart depth.
        AddArcBP(PtFromWaistB, dpP1, P1)
        AddLineBP(BSideWaist, P1)

        'CB line of facing.
        Select Case udtStyle.LClosure
            ' Closure code 4 gets a plain CB line; every other code gets a CB line with allowance
            ' extensions at both ends.
            Case 4
                AddLineBP(PtFromWaistB, PtToHemB)
            Case Else
                DrawCB(PtFromWaistB, PtToHemB)
                If udtSetting.SeamAll > 0.0 Then
                    dpP1.X = PtFromWaistB.X
                    dpP1.Y = PtFromWaistB.Y + udtSetting.SeamAll
                    DrawCB(PtFromWaistB, dpP1)              'Draw seam allowance.
                    dpP1.X = PtToHemB.X
                    dpP1.Y = PtToHemB.Y - udtSetting.SeamAll
                    DrawCB(PtToHemB, dpP1)              'Draw seam allowance.
                End If
        End Select

        'DART NAPS.
        P0 = LocateMid1(RDart1, LDart1)
        dpP0.X = P0.X                 '<---- IF PARALLEL LINES WERE REQUESTED, DEFINE POINT IN PARAM. AND USE HERE.
        dpP0.Y = PtFromWaistB.Y

        DrawDartLeg(RDart1, dpP0)
        dpP0.X = P0.X                 '<---- IF PARALLEL LINES WERE REQUESTED, DEFINE POINT IN PARAM. AND USE HERE.
        dpP0.Y = PtFromWaistB.Y
        DrawDartLeg(LDart1, dpP0)
        dpP0.X = P0.X                 '<---- IF PARALLEL LINES WERE REQUESTED, DEFINE POINT IN PARAM. AND USE HERE.
        dpP0.Y = PtToHemB.Y
        dpP1.X = P0.X
        dpP1.Y = PtFromWaistB.Y
        DrawDartLeg(dpP0, dpP1)         '<-- Draw line at dart center from facing line to waistline.

        'Facing dart legs are Back darts only, because facing is unfolded.
        'This section can be altered for back fold in skirt facing, if any.
        dpP1.X = P0.X
        dpP1.Y = CbWaistPt.Y - udtSetting.LBDartLength
        Locate(RDart1, dpP1, udtSetting.FacingWidth, dpP0)
        DrawDartLeg(RDart1, dpP0)               'Right dart facing leg (skirt or pants, side).
        Locate(LDart1, dpP1, udtSetting.FacingWidth, dpP0)
        DrawDartLeg(LDart1, dpP0)

        AddArcBP(BSideWaist, HipArcPt, HipPt)        '<--Draw facing arc from side waist to hip corner.
        AddLineBP(PtToHemB, HipPt)     'Back facing line.

        If udtSetting.SeamAll > 0.0 Then AddSeams(139, colFacingBack, True)
        dpP0.X = -(gdBodyWidth - 2)  'Text is upper left of CF facing.
        dpP0.Y = PtFromWaistB.Y - 2   'Text is upper left of CB facing.
        gsPieceName = "Skirt Facing"
        DrawText(dpP0, 139)

        'Separate pieces from front pattern.
        dpP0.X = -dSideShouldr
        ' The back piece moves left by the GetHip side value.
        dpP0.Y = 10.0
        SeparatePieces(139, dpP0)

        'LAYER IS LBEND for waistline.
        gActiveCAD.SetLayer(-1, 112)
        gActiveCAD.SetColor(-1, colLBack)
        '#############################################################

    End Sub

    ''' <summary>
    ''' Faced waist: a top edge one waistband width above the waist, plus dart legs and centre lines
    ''' for up to three darts. Seams and separation are left to the caller.
    ''' </summary>
    Friend Sub DrawSkirtFrontFacedWaist(RDart1 As Point2d, LDart1 As Point2d,
        RDart2 As Point2d, LDart2 As Point2d, RDart3 As Point2d, LDart3 As Point2d,
        CfWaistPt As Point2d, FSideWaist As Point2d, LeftBot As Point2d)
        '#######################################################################0
        'DESCRIPTION: Draws the one side dart with the nap line below, no facing.
        '            CF fold is "Pull" style always, so just a perpendicular line for facing.

        Dim FacingWidth As Double
        ' The faced waist uses the waistband width as its depth above the waist.
        FacingWidth = udtSetting.WaistbandWidth

        'GET LOWER LEFT HEM PT. AND EXTEND, THEN GET THE DART DEPTH.
        Locate(FSideWaist, LeftBot, FacingWidth, P0)
        dpP1.X = FSideWaist.X - FacingWidth
        dpP1.Y = FSideWaist.Y
        dAngle = CalcAngle(FSideWaist, P0, dpP1)

        LinePt(FSideWaist, P0, FacingWidth, dAngle * 2.0, P1)      '<-- Used in arc

        ' P1 keeps its X but is set to the top edge's height, so the top edge is horizontal from
        ' CF.
        P1.Y = CfWaistPt.Y + FacingWidth
        dpP0.X = 0
        dpP0.Y = CfWaistPt.Y + FacingWidth
        AddLineBP(dpP0, P1) '<-----FolderForCf fold facing in back is not do. for excessive length for X-Data line.

        AddLineBP(FSideWaist, P1)

        ' Sweep code 2 skips the first dart's legs and centre line.
        If udtStyle.HemlineSweep <> 2 Then

            '2B.  FIRST TIER (THE SIDE WAIST DART) (AUTOUPDATED)
            'DART NAPS.
            P0 = LocateMid1(RDart1, LDart1)
            dpP0.X = P0.X                 '<---- IF PARALLEL LINES WERE REQUESTED, DEFINE POINT IN PARAM. AND USE HERE.
            dpP0.Y = CfWaistPt.Y + FacingWidth

            'Draw dart line down to facing lines, angle doesn't matter, used arc earlier.
            DrawDartLeg(RDart1, dpP0)
            dpP0.X = P0.X                 '<---- IF PARALLEL LINES WERE REQUESTED, DEFINE POINT IN PARAM. AND USE HERE.
            dpP0.Y = CfWaistPt.Y + FacingWidth
            DrawDartLeg(LDart1, dpP0)
            dpP0.X = P0.X                 '<---- IF PARALLEL LINES WERE REQUESTED, DEFINE POINT IN PARAM. AND USE HERE.
            dpP0.Y = CfWaistPt.Y - udtSetting.LFDartLength
            dpP1.X = P0.X
            dpP1.Y = CfWaistPt.Y + FacingWidth
            DrawDartLeg(dpP0, dpP1)         '<-- Draw line at dart depth from waistline to facing line.
        End If

        Select Case udtStyleText.LStyle
            ' A-Line draws no second dart here.
            Case "A-Line"
            Case Else
                If udtStyle.NumFWaistDarts = 2 Then
                    '2C.  SECOND TIER  (AUTOUPDATED)
                    'DART NAPS.
                    LocateMid(RDart2, LDart2, P0)
                    dpP0.X = P0.X                 '<---- IF PARALLEL LINES WERE REQUESTED, DEFINE POINT IN PARAM. AND USE HERE.
                    dpP0.Y = CfWaistPt.Y + FacingWidth

                    'Draw dart line down to facing lines, angle doesn't matter, used arc earlier.
                    DrawDartLeg(RDart2, dpP0)
                    dpP0.X = P0.X                 '<---- IF PARALLEL LINES WERE REQUESTED, DEFINE POINT IN PARAM. AND USE HERE.
                    dpP0.Y = CfWaistPt.Y + FacingWidth
                    DrawDartLeg(LDart2, dpP0)
                    dpP0.X = P0.X                 '<---- IF PARALLEL LINES WERE REQUESTED, DEFINE POINT IN PARAM. AND USE HERE.
                    dpP0.Y = CfWaistPt.Y - udtSetting.LFDartLength
                    dpP1.X = P0.X
                    dpP1.Y = CfWaistPt.Y + FacingWidth
                    DrawDartLeg(dpP0, dpP1)         '<-- Draw line at dart depth from waistline to facing line.
                End If
        End Select

        ' With three darts the block above is skipped, because it tests for exactly two, so this
        ' block draws both dart 2 and dart 3.
        If udtStyle.NumFWaistDarts = 3 Then
            '2D.  THIRD TIER  (AUTOUPDATED)
            'DART NAPS.
            LocateMid(RDart2, LDart2, P0)
            dpP0.X = P0.X                 '<---- IF PARALLEL LINES WERE REQUESTED, DEFINE POINT IN PARAM. AND USE HERE.
            dpP0.Y = CfWaistPt.Y + FacingWidth

            'Draw dart line down to facing lines, angle doesn't matter, used arc earlier.
            DrawDartLeg(RDart2, dpP0)
            dpP0.X = P0.X                 '<---- IF PARALLEL LINES WERE REQUESTED, DEFINE POINT IN PARAM. AND USE HERE.
            dpP0.Y = CfWaistPt.Y + FacingWidth
            DrawDartLeg(LDart2, dpP0)
            dpP0.X = P0.X                 '<---- IF PARALLEL LINES WERE REQUESTED, DEFINE POINT IN PARAM. AND USE HERE.
            dpP0.Y = CfWaistPt.Y - udtSetting.LFDartLength
            dpP1.X = P0.X
            dpP1.Y = CfWaistPt.Y + FacingWidth
            DrawDartLeg(dpP0, dpP1)         '<-- Draw line at dart depth from waistline to facing line.


            '2D.  TOP TIER  (AUTOUPDATED)
            'DART NAPS.
            LocateMid(RDart3, LDart3, P0)
            dpP0.X = P0.X                 '<---- IF PARALLEL LINES WERE REQUESTED, DEFINE POINT IN PARAM. AND USE HERE.
            dpP0.Y = CfWaistPt.Y + FacingWidth

            'Draw dart line down to facing lines, angle doesn't matter, used arc earlier.
            DrawDartLeg(RDart3, dpP0)
            dpP0.X = P0.X                 '<---- IF PARALLEL LINES WERE REQUESTED, DEFINE POINT IN PARAM. AND USE HERE.
            dpP0.Y = CfWaistPt.Y + FacingWidth
            DrawDartLeg(LDart3, dpP0)
            dpP0.X = P0.X                 '<---- IF PARALLEL LINES WERE REQUESTED, DEFINE POINT IN PARAM. AND USE HERE.
            dpP0.Y = CfWaistPt.Y - udtSetting.LFDartLength
            dpP1.X = P0.X
            dpP1.Y = CfWaistPt.Y + FacingWidth
            DrawDartLeg(dpP0, dpP1)         '<-- Draw line at dart depth from waistline to facing line.
        End If

    End Sub

    ''' <summary>
    ''' Back faced waist: as the front, with back dart lengths and the CB point as the top edge's
    ''' start.
    ''' </summary>
    Friend Sub DrawSkirtBackFacedWaist(RDart1 As Point2d, LDart1 As Point2d,
        RDart2 As Point2d, LDart2 As Point2d, RDart3 As Point2d, LDart3 As Point2d,
        CbWaistPt As Point2d, BSideWaist As Point2d, LeftBot As Point2d)
        '#######################################################################0
        'DESCRIPTION: Draws the one side dart with the nap line below, no facing.
        '            CB fold is "Pull" style always, so just a perpendicular line for facing.

        Dim FacingWidth As Double
        FacingWidth = udtSetting.WaistbandWidth

        'GET LOWER LEFT HEM PT. AND EXTEND, THEN GET THE DART DEPTH.
        Locate(BSideWaist, LeftBot, FacingWidth, P0)
        dpP1.X = BSideWaist.X - FacingWidth
        dpP1.Y = BSideWaist.Y
        dAngle = CalcAngle(BSideWaist, P0, dpP1)

        LinePt(BSideWaist, P0, FacingWidth, dAngle * 2.0, P1)      '<-- Used in arc

        P1.Y = CbWaistPt.Y + FacingWidth
        dpP0.Y = CbWaistPt.Y + FacingWidth
        ' The top edge starts at the CB X, not at 0.
        dpP0.X = CbWaistPt.X    'NEEDED 7/12/19
        AddLineBP(dpP0, P1) '<-----FolderForCf fold facing in back is not do. for excessive length for X-Data line.

        AddLineBP(BSideWaist, P1)

        If udtStyle.HemlineSweep <> 2 Then

            '2B.  FIRST TIER (THE SIDE WAIST DART) (AUTOUPDATED)
            'DART NAPS.
            P0 = LocateMid1(RDart1, LDart1)
            dpP0.X = P0.X                 '<---- IF PARALLEL LINES WERE REQUESTED, DEFINE POINT IN PARAM. AND USE HERE.
            dpP0.Y = CbWaistPt.Y + FacingWidth

            'Draw dart line down to facing lines, angle doesn't matter, used arc earlier.
            DrawDartLeg(RDart1, dpP0)
            dpP0.X = P0.X                 '<---- IF PARALLEL LINES WERE REQUESTED, DEFINE POINT IN PARAM. AND USE HERE.
            dpP0.Y = CbWaistPt.Y + FacingWidth
            DrawDartLeg(LDart1, dpP0)
            dpP0.X = P0.X                 '<---- IF PARALLEL LINES WERE REQUESTED, DEFINE POINT IN PARAM. AND USE HERE.
            dpP0.Y = CbWaistPt.Y - udtSetting.LBDartLength
            dpP1.X = P0.X
            dpP1.Y = CbWaistPt.Y + FacingWidth
            DrawDartLeg(dpP0, dpP1)         '<-- Draw line at dart depth from waistline to facing line.
        End If

        ' The back tests numeric udtStyle.LStyle code 9, while the front tests the text LStyle;
        ' the two are separate fields.
        Select Case udtStyle.LStyle
            Case 9
            Case Else
                If udtStyle.NumBWaistDarts = 2 Then
                    '2C.  SECOND TIER  (AUTOUPDATED)
                    'DART NAPS.
                    LocateMid(RDart2, LDart2, P0)
                    dpP0.X = P0.X                 '<---- IF PARALLEL LINES WERE REQUESTED, DEFINE POINT IN PARAM. AND USE HERE.
                    dpP0.Y = CbWaistPt.Y + FacingWidth

                    'Draw dart line down to facing lines, angle doesn't matter, used arc earlier.
                    DrawDartLeg(RDart2, dpP0)
                    dpP0.X = P0.X                 '<---- IF PARALLEL LINES WERE REQUESTED, DEFINE POINT IN PARAM. AND USE HERE.
                    dpP0.Y = CbWaistPt.Y + FacingWidth
                    DrawDartLeg(LDart2, dpP0)
                    dpP0.X = P0.X                 '<---- IF PARALLEL LINES WERE REQUESTED, DEFINE POINT IN PARAM. AND USE HERE.
                    dpP0.Y = CbWaistPt.Y - udtSetting.LBDartLength
                    dpP1.X = P0.X
                    dpP1.Y = CbWaistPt.Y + FacingWidth
                    DrawDartLeg(dpP0, dpP1)         '<-- Draw line at dart depth from waistline to facing line.
                End If
        End Select

        ' With three darts the two-dart block above is skipped, so this block draws both dart 2
        ' and dart 3.
        If udtStyle.NumBWaistDarts = 3 Then
            '2D.  THIRD TIER  (AUTOUPDATED)
            'DART NAPS.
            LocateMid(RDart2, LDart2, P0)
            dpP0.X = P0.X                 '<---- IF PARALLEL LINES WERE REQUESTED, DEFINE POINT IN PARAM. AND USE HERE.
            dpP0.Y = CbWaistPt.Y + FacingWidth

            'Draw dart line down to facing lines, angle doesn't matter, used arc earlier.
            DrawDartLeg(RDart2, dpP0)
            dpP0.X = P0.X                 '<---- IF PARALLEL LINES WERE REQUESTED, DEFINE POINT IN PARAM. AND USE HERE.
            dpP0.Y = CbWaistPt.Y + FacingWidth
            DrawDartLeg(LDart2, dpP0)
            dpP0.X = P0.X                 '<---- IF PARALLEL LINES WERE REQUESTED, DEFINE POINT IN PARAM. AND USE HERE.
            dpP0.Y = CbWaistPt.Y - udtSetting.LBDartLength
            dpP1.X = P0.X
            dpP1.Y = CbWaistPt.Y + FacingWidth
            DrawDartLeg(dpP0, dpP1)         '<-- Draw line at dart depth from waistline to facing line.


            '2D.  TOP TIER  (AUTOUPDATED)
            'DART NAPS.
            LocateMid(RDart3, LDart3, P0)
            dpP0.X = P0.X                 '<---- IF PARALLEL LINES WERE REQUESTED, DEFINE POINT IN PARAM. AND USE HERE.
            dpP0.Y = CbWaistPt.Y + FacingWidth

            'Draw dart line down to facing lines, angle doesn't matter, used arc earlier.
            DrawDartLeg(RDart3, dpP0)
            dpP0.X = P0.X                 '<---- IF PARALLEL LINES WERE REQUESTED, DEFINE POINT IN PARAM. AND USE HERE.
            dpP0.Y = CbWaistPt.Y + FacingWidth
            DrawDartLeg(LDart3, dpP0)
            dpP0.X = P0.X                 '<---- IF PARALLEL LINES WERE REQUESTED, DEFINE POINT IN PARAM. AND USE HERE.
            dpP0.Y = CbWaistPt.Y - udtSetting.LBDartLength
            dpP1.X = P0.X
            dpP1.Y = CbWaistPt.Y + FacingWidth
            DrawDartLeg(dpP0, dpP1)         '<-- Draw line at dart depth from waistline to facing line.
        End If

    End Sub

End Module
