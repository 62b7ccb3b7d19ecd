' Drafts vest pattern pieces on the active CAD drawing: a classic front and back, a pinafore back,
' the classic lining and facing pieces, and a bolero front. Each front sub ends by calling its
' matching back sub. ClassicVestFront and BoleroVestFront store the front shoulder length in
' gdFShLth, and the back and lining-back drafts read it, so a front must run before them. All subs
' share the module's private fields as scratch space and recompute chest, hip, waist and dart
' points from the global measurements on entry. The waist lies at Y=0 and length below it is
' negative Y; the front edge lies near X=0 and the centre-back line at X=-gdBodyWidth.
Imports System.Reflection

Module modVests
    ''' <summary>
    ''' Scratch fields shared by every sub in the module. Each sub overwrites what it uses, so a
    ''' value carries from one sub to the next only through the globals noted below.
    ''' </summary>
    Private bReturnVal As Boolean, CbNeckPt As Point2d, dpP0 As Point2d, dpP1 As Point2d, dpP2 As Point2d, lReturnVal As Long _
        , FrontFinLength As Double, BackFinLength As Double, BArmDepth As Point2d,
        ArmscyeTop As Point2d, NeckPt As Point2d,
        BNeckPt As Point2d, ShoulderPt As Point2d, UarmMid As Point2d, LArmMid As Point2d, WaistLeftDart As Point2d, WaistRightDart As Point2d,
        BSideWaist As Point2d, FChest As Double, BChest As Double, Depth As Double, FWaist As Double, FSideWaist As Point2d, FUDartPoint As Point2d, BUDartPoint As Point2d, LegLength As Double,
        Int1 As Point2d, Int2 As Point2d, P0 As Point2d, P1 As Point2d, FinLength As Integer, FWDart As Double, FHip As Double, BHip As Double, dAngle As Double, FArmDepth As Point2d,
        BWaist As Double, WDartLength As Double, HemAllowance As Double, BWDart As Double


    ''' <summary>
    ''' Draws the classic front: neckline, shoulder and a two-arc armhole, a waist dart split at the
    ''' waist line, a curved hem rising from the front point to the side, and the side seam. It then
    ''' adds seams and hands off to the back draft chosen by style.
    ''' </summary>
    Friend Sub ClassicVestFront()
        Try
            gActiveCAD.SetLayer(-1, LayerConstants.cUFront)
            gActiveCAD.SetColor(-1, colUFront)

            ' The value is negated because everything below the waist is drawn at negative Y; a
            ' finished length of 4 puts the side hem at Y=-4.
            FrontFinLength = -udtSetting.FinLength
            BackFinLength = FrontFinLength
            HemAllowance = udtSetting.SeamAll
            ' With a finished length of 4 this is -4.9. The dart probes below subtract a further 2
            ' (the left one also 0.25), giving -6.9 and -7.15, so both reach past the hem arc's
            ' lowest end at the front point, Y=-6.
            WDartLength = FrontFinLength - 1 + 0.1

            GetChest(FChest, BChest)
            GetHip(FHip, BHip)
            GetWaist(FWaist, BWaist)
            GetFrontDartPoint(FUDartPoint, dpP0)
            Depth = udtMeas.Cb * 0.44
            ' Half of FWDart goes on each side of the dart point at the waist, so the total waist
            ' intake is FWDart. FHip 10 and FWaist 8 give 0.625, with legs at plus and minus
            ' 0.3125.
            FWDart = (FHip - 0.75 - FWaist) / 2

            FArmDepth.X = -FChest
            FArmDepth.Y = udtMeas.Cf - Depth - udtSetting.Armdrop

            ' neckline
            DrawNecklineFront(FrontFinLength, HemAllowance, LayerConstants.cUFront, colUFront)
            NeckPt.X = gdpFNeckPt.X
            NeckPt.Y = gdpFNeckPt.Y
            ShoulderPt.X = gdpFShldPt.X
            ShoulderPt.Y = gdpFShldPt.Y

            ' A positive shoulder-length setting first lifts the shoulder 0.25. Locate is then
            ' called with the negated setting whatever its value, and its result replaces
            ' ShoulderPt.
            If udtSetting.ShoulderLength > 0 Then
                ShoulderPt.Y = gdpFShldPt.Y + 0.25
            End If
            Locate(ShoulderPt, NeckPt, -udtSetting.ShoulderLength, ShoulderPt)

            ' ClassicVestBack and PinaforeBack place the back shoulder this distance from the back
            ' neck so that both shoulder seams match. ClassicVestLiningBack uses the same value to
            ' cap its facing width.
            gdFShLth = LINELENGTH(NeckPt, ShoulderPt)
            UarmMid.X = ShoulderPt.X + 0.125
            UarmMid.Y = ShoulderPt.Y - 0.75
            ArmscyeTop.X = UarmMid.X + 0.25 - udtSetting.FChestWidth
            ' The armhole top sits halfway between shoulder and arm-depth heights, then moves by
            ' FChestLevel and drops by Armdrop again; a shoulder at Y 16 and arm depth at Y 8 give
            ' 12 before those settings.
            ArmscyeTop.Y = ShoulderPt.Y - (ShoulderPt.Y - FArmDepth.Y) / 2 + udtSetting.FChestLevel - udtSetting.Armdrop
            LArmMid.X = FArmDepth.X + 0.25
            LArmMid.Y = FArmDepth.Y
            AddLineBP(NeckPt, ShoulderPt)
            AddArcBP(ShoulderPt, UarmMid, ArmscyeTop)
            AddArcBP(ArmscyeTop, LArmMid, FArmDepth)
            ' Upper dart: both legs run from the waist line up to the dart point, FWDart/2 either
            ' side of it.
            dpP0.X = FUDartPoint.X + FWDart / 2
            dpP0.Y = 0
            DrawDartLeg(dpP0, FUDartPoint)
            dpP0.X = FUDartPoint.X - FWDart / 2
            dpP0.Y = 0
            DrawDartLeg(dpP0, FUDartPoint)
            ' Hem curve from the front point, 0.5 in from centre front and 2 below the finished
            ' length, to the side corner at the finished length. Its middle control point is
            ' derived from the start by Locate toward the side corner and then lifted 0.05.
            dpP0.X = -0.5
            dpP0.Y = FrontFinLength - 2
            dpP1.X = -0.5
            dpP1.Y = FrontFinLength - 2
            dpP2.X = -FChest
            dpP2.Y = FrontFinLength
            Locate(dpP1, dpP2, 0.25, dpP1)
            dpP1.Y = dpP1.Y + 0.05
            AddArcBP(dpP0, dpP1, dpP2)
            ' Lower dart: each leg is a vertical probe from the waist down past the hem, and
            ' FindArcInt meets it with the hem arc to give the leg's end in Int1. dpP0 to dpP2
            ' must keep the hem arc until both probes are done.
            P0.X = FUDartPoint.X - FWDart / 2
            P0.Y = 0
            P1.X = FUDartPoint.X - FWDart / 2
            P1.Y = WDartLength - 0.25 - 2
            FindArcInt(P0, P1, dpP0, dpP1, dpP2, Int1, Int2, lReturnVal)
            DrawDartLeg(P0, Int1)
            P0.X = FUDartPoint.X + FWDart / 2
            P0.Y = 0
            P1.X = FUDartPoint.X + FWDart / 2
            P1.Y = WDartLength - 2
            FindArcInt(P0, P1, dpP0, dpP1, dpP2, Int1, Int2, lReturnVal)
            DrawDartLeg(P0, Int1)
            ' The centre dart line drops from the dart point to the height of the last
            ' intersection found, which is the right leg's.
            dpP1.X = FUDartPoint.X
            dpP1.Y = Int1.Y
            DrawDartLeg(FUDartPoint, dpP1)
            'armscye
            dpP1.X = FArmDepth.X + 0.15
            dpP1.Y = 0.5
            dpP2.X = FArmDepth.X
            dpP2.Y = FrontFinLength
            AddArcBP(FArmDepth, dpP1, dpP2)
            ' The front edge below centre front runs from the finished length at X=0 to the front
            ' point, forming the vest point.
            dpP0.X = 0
            dpP0.Y = FrontFinLength
            dpP1.X = -0.5
            dpP1.Y = FrontFinLength - 2
            AddLineBP(dpP0, dpP1)
            dpP0.X = ArmscyeTop.X + 1
            dpP0.Y = ArmscyeTop.Y
            gsPieceName = "Front"
            DrawStyleText(dpP0, LayerConstants.cUFront)
            ' Seam allowances are drawn only for a positive SeamAll.
            If udtSetting.SeamAll > 0 Then AddSeams(LayerConstants.cUFront, colUFront, True)
            ' Only the exact style name "Pinafore Vest" selects the pinafore back; any other style
            ' gets the classic back. Neither back sub has a Try block, so its exceptions are
            ' reported by this sub's handler.
            Select Case udtStyleText.UStyle
                Case "Pinafore Vest"
                    PinaforeBack()
                Case Else
                    ClassicVestBack()
            End Select


        Catch ex As Exception
            ' Reports the failure under this method's name, read by reflection.
            Dim st As String = MethodBase.GetCurrentMethod().Name
            GeneralError(st, ex)
        End Try
    End Sub
    ''' <summary>
    ''' Draws the classic back out from the centre-back line: a shoulder sized from gdFShLth, the
    ''' armhole, a side seam ending at X=-FChest where the front hem meets its side, a straight hem
    ''' to centre back, and three dart lines. Run it after ClassicVestFront, which sets gdFShLth.
    ''' </summary>
    Friend Sub ClassicVestBack()
        gActiveCAD.SetLayer(-1, LayerConstants.cUBack)
        gActiveCAD.SetColor(-1, colUBack)

        GetChest(FChest, BChest)
        GetHip(FHip, BHip)
        GetWaist(FWaist, BWaist)
        GetBackDartPoint(BUDartPoint, dpP0)
        BackFinLength = -udtSetting.FinLength
        WDartLength = BackFinLength + 0.1


        Depth = udtMeas.Cb * 0.44
        ' BHip 10 and BWaist 8 give 0.625. The outer legs end BWDart either side of the dart
        ' point, a spread of 1.25 at the hem.
        BWDart = (BHip - 0.75 - BWaist) / 2
        HemAllowance = udtSetting.SeamAll
        ' neckline
        DrawNecklineBack(BackFinLength, HemAllowance, LayerConstants.cUBack, colUBack)
        ' The layer and colour are set again after the neckline call, which is given its own layer
        ' and colour, so the outline lines that follow land on the back layer.
        gActiveCAD.SetLayer(-1, LayerConstants.cUBack)
        gActiveCAD.SetColor(-1, colUBack)
        BNeckPt.X = gdpBNeckPt.X
        BNeckPt.Y = gdpBNeckPt.Y
        ShoulderPt.X = gdpBShldPt.X
        ShoulderPt.Y = gdpBShldPt.Y
        ' The back arm depth sits BChest in from centre back, at the same height formula as the
        ' front, so both side seams start level.
        BArmDepth.X = -(gdBodyWidth - BChest)
        BArmDepth.Y = udtMeas.Cf - Depth - udtSetting.Armdrop
        ' The back shoulder is placed gdFShLth from the back neck along the drafted shoulder line,
        ' which makes the front and back shoulder seams equal.
        Locate(BNeckPt, ShoulderPt, gdFShLth, ShoulderPt)
        AddLineBP(BNeckPt, ShoulderPt)
        UarmMid.X = ShoulderPt.X - 0.125
        UarmMid.Y = ShoulderPt.Y - 0.75
        ArmscyeTop.X = UarmMid.X - 0.25 + udtSetting.BChestWidth
        ArmscyeTop.Y = ShoulderPt.Y - (ShoulderPt.Y - BArmDepth.Y) / 2 + udtSetting.BChestLevel - udtSetting.Armdrop
        AddArcBP(ShoulderPt, UarmMid, ArmscyeTop)
        LArmMid.X = ArmscyeTop.X
        LArmMid.Y = ArmscyeTop.Y - 0.25
        AddArcBP(ArmscyeTop, LArmMid, BArmDepth)
        dpP1.X = -(FChest + 0.15)
        dpP1.Y = 0.5
        dpP2.X = -FChest
        dpP2.Y = BackFinLength
        AddArcBP(BArmDepth, dpP1, dpP2)
        'add bottom
        dpP0.X = -FChest
        dpP0.Y = BackFinLength
        dpP1.X = -gdBodyWidth
        dpP1.Y = BackFinLength
        AddLineBP(dpP0, dpP1)
        ' Unlike the front, the back darts run straight from the dart point to the hem, with no
        ' split at the waist.
        dpP1.X = BUDartPoint.X + BWDart
        dpP1.Y = BackFinLength
        DrawDartLeg(BUDartPoint, dpP1)
        dpP1.X = BUDartPoint.X
        dpP1.Y = BackFinLength
        DrawDartLeg(BUDartPoint, dpP1)
        dpP1.X = BUDartPoint.X - BWDart
        dpP1.Y = BackFinLength
        DrawDartLeg(BUDartPoint, dpP1)
        dpP0.X = -(gdBodyWidth - 2)
        dpP0.Y = Depth
        gsPieceName = "Back"
        DrawText(dpP0, LayerConstants.cUBack)
        If udtSetting.SeamAll > 0 Then AddSeams(LayerConstants.cUBack, colUBack, True)
        ' The back layer is passed to SeparatePieces with the offset returned for back pieces.
        GetSeparatePiecesBackOffset(dpP0)
        SeparatePieces(LayerConstants.cUBack, dpP0)

    End Sub
    ''' <summary>
    ''' Splits the front into a neck facing on the facing-front layer and a side-front lining on the
    ''' side-front layer. The facing lies toward centre front of the right dart leg, and its inner
    ''' edge runs from the shoulder midpoint to the dart point. The sub finishes by drawing the
    ''' lining back.
    ''' </summary>
    Friend Sub ClassicVestLiningFront()

        Try
            gActiveCAD.SetLayer(-1, LayerConstants.cFacingFront)
            gActiveCAD.SetColor(-1, colFacingFront)

            ' FinLength is an Integer, so the setting is rounded on assignment: 4.5 becomes -4
            ' under VB's round-half-to-even. Every hem height in both lining subs is therefore
            ' whole.
            FinLength = -udtSetting.FinLength
            HemAllowance = udtSetting.SeamAll
            WDartLength = FinLength - 1 + 0.1

            GetChest(FChest, BChest)
            GetHip(FHip, BHip)
            GetWaist(FWaist, BWaist)
            GetFrontDartPoint(FUDartPoint, dpP0)
            Depth = udtMeas.Cb * 0.44
            FWDart = (FHip - 0.75 - FWaist) / 2

            FArmDepth.X = -FChest
            FArmDepth.Y = udtMeas.Cf - Depth - udtSetting.Armdrop

            ' neckline
            LiningNoDartNecklines(FinLength, FinLength, HemAllowance)

            NeckPt.X = gdpFNeckPt.X
            NeckPt.Y = gdpFNeckPt.Y
            ShoulderPt.X = gdpFShldPt.X
            ShoulderPt.Y = gdpFShldPt.Y
            Dim MidPt As Point2d
            If udtSetting.ShoulderLength > 0 Then
                ShoulderPt.Y = gdpFShldPt.Y + 0.25
            End If
            Locate(ShoulderPt, NeckPt, -udtSetting.ShoulderLength, ShoulderPt)
            ' The midpoint splits the shoulder: the neck half belongs to the facing and the outer
            ' half to the side front. Both pieces draw the dart-point-to-midpoint edge, so each
            ' owns that shared seam.
            LocateMid(NeckPt, ShoulderPt, MidPt) 'prevents nk facing dart from inheriting styles
            AddLineBP(NeckPt, MidPt)
            AddLineBP(FUDartPoint, MidPt) 'nk facing
            WaistRightDart.X = FUDartPoint.X + FWDart / 2
            WaistRightDart.Y = 0
            AddLineBP(WaistRightDart, FUDartPoint)
            dpP0.X = -0.5
            dpP0.Y = FinLength - 2
            dpP1.X = -0.5
            dpP1.Y = FinLength - 2
            dpP2.X = -FChest
            dpP2.Y = FinLength
            Locate(dpP1, dpP2, 0.25, dpP1)
            dpP1.Y = dpP1.Y + 0.05
            ' Facing boundary: the right dart leg runs down to the hem arc, then a straight line
            ' goes from that intersection to the front point, so the facing hem is straight rather
            ' than curved.
            P0.X = FUDartPoint.X + FWDart / 2
            P0.Y = 0
            P1.X = FUDartPoint.X + FWDart / 2
            P1.Y = WDartLength - 0.25 - 2
            FindArcInt(P0, P1, dpP0, dpP1, dpP2, Int1, Int2, lReturnVal)

            AddLineBP(P0, Int1)
            dpP0.X = -0.5
            dpP0.Y = FinLength - 2
            AddLineBP(dpP0, Int1)
            dpP0.X = 0
            dpP0.Y = FinLength
            dpP1.X = -0.5
            dpP1.Y = FinLength - 2
            AddLineBP(dpP0, dpP1) 'nk facing

            ' SIDEFRONT PIECE
            gActiveCAD.SetLayer(-1, LayerConstants.cFacingSideFront)
            gActiveCAD.SetColor(-1, colFacingSideFront)

            ''DRAWING LINES
            UarmMid.X = ShoulderPt.X + 0.125
            UarmMid.Y = ShoulderPt.Y - 0.75
            ArmscyeTop.X = UarmMid.X + 0.25 - udtSetting.FChestWidth
            ArmscyeTop.Y = ShoulderPt.Y - (ShoulderPt.Y - FArmDepth.Y) / 2 + udtSetting.FChestLevel - udtSetting.Armdrop
            LArmMid.X = FArmDepth.X + 0.25
            LArmMid.Y = FArmDepth.Y
            AddLineBP(MidPt, ShoulderPt)
            AddLineBP(FUDartPoint, MidPt)
            AddArcBP(ShoulderPt, UarmMid, ArmscyeTop)
            AddArcBP(ArmscyeTop, LArmMid, FArmDepth)
            WaistLeftDart.X = FUDartPoint.X - FWDart / 2
            WaistLeftDart.Y = 0
            AddLineBP(WaistLeftDart, FUDartPoint)
            dpP0.X = -0.5
            dpP0.Y = FinLength - 2
            dpP1.X = -0.5
            dpP1.Y = FinLength - 2
            FSideWaist.X = -FChest
            FSideWaist.Y = FinLength

            ' dpP2 still holds (-FChest, FinLength) from the facing section, which equals
            ' FSideWaist, so the FindArcInt below tests the same hem arc.
            Locate(dpP1, FSideWaist, 0.25, dpP1)
            dpP1.Y = dpP1.Y + 0.05
            P0.X = FUDartPoint.X - FWDart / 2
            P0.Y = 0
            P1.X = FUDartPoint.X - FWDart / 2
            P1.Y = WDartLength - 2
            FindArcInt(P0, P1, dpP0, dpP1, dpP2, Int1, Int2, lReturnVal)
            AddLineBP(P0, Int1) 'to cb

            ' The side-front hem is an arc from the left leg's hem intersection to the side
            ' corner, bowed 0.25 toward centre.
            dpP1.X = FSideWaist.X + 0.25
            dpP1.Y = FSideWaist.Y
            AddArcBP(Int1, dpP1, FSideWaist) 'to Bottom hem
            'armscye
            dpP1.X = FArmDepth.X + 0.15
            dpP1.Y = 0.5
            dpP2.X = FArmDepth.X
            dpP2.Y = FinLength
            AddArcBP(FArmDepth, dpP1, dpP2)
            ' The grainline sits 2 in from arm depth and runs from arm-depth height to 1 above the
            ' hem.
            dpP0.X = FArmDepth.X + 2
            dpP0.Y = FArmDepth.Y
            dpP1.X = FArmDepth.X + 2
            dpP1.Y = FSideWaist.Y + 1
            DrawGrainline(dpP0, dpP1)

            dpP0.X = -3
            dpP0.Y = Depth
            gsPieceName = "Facing Front"
            DrawText(dpP0, LayerConstants.cFacingFront)

            dpP0.X = ArmscyeTop.X + 0.25
            dpP0.Y = Depth
            gsPieceName = "Lining Front"
            DrawText(dpP0, LayerConstants.cFacingSideFront)
            If udtSetting.SeamAll > 0 Then AddSeams(LayerConstants.cFacingFront, colFacingFront, True)
            If udtSetting.SeamAll > 0 Then AddSeams(LayerConstants.cFacingSideFront, colFacingSideFront, True)
            ' Only the side-front layer is passed to SeparatePieces; the facing front is left
            ' where it was drafted.
            GetSeparatePiecesFrontOffset(dpP0)
            SeparatePieces(LayerConstants.cFacingSideFront, dpP0)

            ClassicVestLiningBack()

        Catch ex As Exception
            Dim st As String = MethodBase.GetCurrentMethod().Name
            GeneralError(st, ex)
        End Try
    End Sub
    ''' <summary>
    ''' Draws the back neck facing on the side-back layer and the back lining on the back layer.
    ''' Here the shoulder point is the global one as given, not relocated by gdFShLth.
    ''' </summary>
    Friend Sub ClassicVestLiningBack()
        gActiveCAD.SetLayer(-1, LayerConstants.cFacingBack)
        gActiveCAD.SetColor(-1, colFacingBack)

        GetChest(FChest, BChest)
        GetHip(FHip, BHip)
        GetWaist(FWaist, BWaist)
        GetBackDartPoint(BUDartPoint, dpP0)
        FinLength = -udtSetting.FinLength
        Depth = udtMeas.Cb * 0.44
        BWDart = (BHip - 0.75 - BWaist) / 2

        BNeckPt.X = gdpBNeckPt.X
        BNeckPt.Y = gdpBNeckPt.Y
        ShoulderPt.X = gdpBShldPt.X
        ShoulderPt.Y = gdpBShldPt.Y
        BArmDepth.X = -(gdBodyWidth - BChest)
        BArmDepth.Y = udtMeas.Cf - Depth - udtSetting.Armdrop
        gActiveCAD.SetLayer(-1, LayerConstants.cFacingSideBack)
        gActiveCAD.SetColor(-1, colFacingSideBack)
        Dim MidPt As Point2d, PtBC As Point2d, PtCd As Point2d, dWidth As Double
        ' The facing's reach along the shoulder is capped at 0.25 under half the front shoulder
        ' length. gdFShLth 5 with FacingWidth 3 gives 2.25, while gdFShLth 8 keeps 3.
        If gdFShLth / 2 - 0.25 < udtSetting.FacingWidth Then
            dWidth = gdFShLth / 2 - 0.25
        Else
            dWidth = udtSetting.FacingWidth
        End If
        Locate(gdpBNeckPt, ShoulderPt, dWidth, MidPt) 'nk facing
        AddLineBP(gdpBNeckPt, MidPt) 'nk facing
        PtBC.X = -gdBodyWidth
        ' The facing's lower end at centre back sits FacingWidth below the back neck depth,
        ' measured down from the Cb height.
        PtBC.Y = udtMeas.Cb - udtSetting.BNeckDepth - udtSetting.FacingWidth
        PtCd.X = PtBC.X + 0.25
        PtCd.Y = PtBC.Y
        AddArcBP(MidPt, PtCd, PtBC)
        'seam
        gActiveCAD.SetLayer(-1, LayerConstants.cFacingBack)
        gActiveCAD.SetColor(-1, colFacingBack)
        AddLineBP(MidPt, ShoulderPt) 'nk facing
        ' The facing curve is drawn again on the back layer, so the lining and the facing each
        ' carry the shared edge.
        AddArcBP(MidPt, PtCd, PtBC)
        UarmMid.X = ShoulderPt.X - 0.125
        UarmMid.Y = ShoulderPt.Y - 0.75
        ArmscyeTop.X = UarmMid.X - 0.25 + udtSetting.BChestWidth
        ArmscyeTop.Y = ShoulderPt.Y - (ShoulderPt.Y - BArmDepth.Y) / 2 + udtSetting.BChestLevel - udtSetting.Armdrop
        AddArcBP(ShoulderPt, UarmMid, ArmscyeTop)
        LArmMid.X = ArmscyeTop.X
        LArmMid.Y = ArmscyeTop.Y - 0.25
        ' The armhole and side seam run from the back arm depth set above in this sub.
        AddArcBP(ArmscyeTop, LArmMid, BArmDepth)
        dpP1.X = -(FChest + 0.15)
        dpP1.Y = 0.5
        dpP2.X = -FChest
        dpP2.Y = FinLength
        AddArcBP(BArmDepth, dpP1, dpP2)
        'add bottom
        dpP0.X = -FChest
        dpP0.Y = FinLength
        dpP1.X = -gdBodyWidth
        dpP1.Y = FinLength
        AddLineBP(dpP0, dpP1)
        ' The outer dart legs here end at the waist line and only the centre line reaches the hem,
        ' unlike ClassicVestBack.
        dpP1.X = BUDartPoint.X + BWDart
        dpP1.Y = 0
        DrawDartLeg(BUDartPoint, dpP1)
        dpP1.X = BUDartPoint.X
        dpP1.Y = FinLength
        DrawDartLeg(BUDartPoint, dpP1)
        dpP1.X = BUDartPoint.X - BWDart
        dpP1.Y = 0
        DrawDartLeg(BUDartPoint, dpP1)
        ' seam metrics              '2-5-9
        ''''''''''''''''''''''''''''
        If udtSetting.SeamAll > 0 Then AddSeams(LayerConstants.cFacingBack, colFacingBack, True)
        If udtSetting.SeamAll > 0 Then AddSeams(LayerConstants.cFacingSideBack, colFacingSideBack, True)
        ''''''''''''''''''''''''''''
        dpP0.X = -(gdBodyWidth - 1)
        dpP0.Y = PtBC.Y + 2
        gsPieceName = "Facing Back"
        DrawText(dpP0, LayerConstants.cFacingSideBack)
        dpP0.X = -(gdBodyWidth - 3)
        dpP0.Y = Depth + 2
        gsPieceName = "Lining Back"
        DrawText(dpP0, LayerConstants.cFacingBack)
        GetSeparatePiecesBackOffset(dpP0)
        SeparatePieces(LayerConstants.cFacingBack, dpP0)
        ' The side-back facing keeps the back offset's X but uses a fixed Y of 3.
        dpP0.Y = 3
        SeparatePieces(LayerConstants.cFacingSideBack, dpP0)

    End Sub
    ''' <summary>
    ''' Waist-length front with no darts: a FinLength of 0 puts the hem on the waist. The neck curve
    ''' ends at the front edge at dart-point height, and from there a hem arc sweeps up to the side
    ''' waist. Stores gdFShLth and gdFSideseamLength, then draws the bolero back.
    ''' </summary>
    Friend Sub BoleroVestFront()

        Try

            gActiveCAD.SetLayer(-1, LayerConstants.cUFront)
            gActiveCAD.SetColor(-1, colUFront)

            GetChest(FChest, BChest)
            GetHip(FHip, BHip)
            GetWaist(FWaist, BWaist)
            GetFrontDartPoint(FUDartPoint, dpP0)
            FinLength = 0 'denotes waist line
            HemAllowance = udtSetting.SeamAll
            Depth = udtMeas.Cb * 0.44

            FArmDepth.X = -FChest
            FArmDepth.Y = udtMeas.Cf - Depth - udtSetting.Armdrop

            ' neckline
            CalcNeckShoulderPoints()
            NeckPt.X = gdpFNeckPt.X
            NeckPt.Y = gdpFNeckPt.Y
            ShoulderPt.X = gdpFShldPt.X
            ShoulderPt.Y = gdpFShldPt.Y
            If udtSetting.ShoulderLength > 0 Then
                ShoulderPt.Y = gdpFShldPt.Y + 0.25
            End If
            Locate(ShoulderPt, NeckPt, -udtSetting.ShoulderLength, ShoulderPt)

            UarmMid.X = ShoulderPt.X + 0.125
            UarmMid.Y = ShoulderPt.Y - 0.75
            ArmscyeTop.X = UarmMid.X + 0.25 - udtSetting.FChestWidth
            ' Unlike the classic front, Armdrop is not subtracted again here, and the lower
            ' armhole control point sits 0.25 below the armhole top rather than at arm depth.
            ArmscyeTop.Y = ShoulderPt.Y - (ShoulderPt.Y - FArmDepth.Y) / 2 + udtSetting.FChestLevel
            LArmMid.X = ArmscyeTop.X
            LArmMid.Y = ArmscyeTop.Y - 0.25

            ' The front neck curve runs from the neck point to (-0.5, dart-point height). Its
            ' control point lies 1 from that end toward the neck and is pushed 0.25 toward centre
            ' front.
            dpP0.X = -0.5
            dpP0.Y = FUDartPoint.Y
            Locate(dpP0, gdpFNeckPt, 1, dpP1)
            dpP1.X = dpP1.X + 0.25
            AddArcBP(gdpFNeckPt, dpP1, dpP0)     '20-2-22
            AddLineBP(NeckPt, ShoulderPt)
            gdFShLth = LINELENGTH(NeckPt, ShoulderPt)

            AddArcBP(ShoulderPt, UarmMid, ArmscyeTop)
            AddArcBP(ArmscyeTop, LArmMid, FArmDepth)
            ' The side seam is straight, slanting 1 toward centre between arm depth and the waist.
            FSideWaist.X = FArmDepth.X + 1
            FSideWaist.Y = 0
            AddLineBP(FArmDepth, FSideWaist)    '8
            dpP0.X = -0.5
            dpP0.Y = FUDartPoint.Y
            dpP1.X = FSideWaist.X + 0.25
            dpP1.Y = FSideWaist.Y
            AddArcBP(dpP0, dpP1, FSideWaist)
            ' The side seam length is kept in a global; nothing in this module reads it.
            gdFSideseamLength = LINELENGTH(FArmDepth, FSideWaist)
            dpP0.X = -3
            dpP0.Y = FArmDepth.Y
            gsPieceName = "Front"
            DrawStyleText(dpP0, LayerConstants.cUFront)

            If udtSetting.SeamAll > 0 Then AddSeams(LayerConstants.cUFront, colUFront, True)
            BoleroVestBack()


        Catch ex As Exception
            Dim st As String = MethodBase.GetCurrentMethod().Name
            GeneralError(st, ex)
        End Try
    End Sub
    ''' <summary>
    ''' Draws a pinafore back whose neck and shoulder points are reflected across the centre-back
    ''' line. It reads gdFShLth, which ClassicVestFront sets before calling it.
    ''' </summary>
    Friend Sub PinaforeBack()

        gActiveCAD.SetLayer(-1, LayerConstants.cUBack)
        gActiveCAD.SetColor(-1, colUBack)
        GetChest(FChest, BChest)
        GetHip(FHip, BHip)
        CalcNeckline()
        CalcNeckShoulderPoints()

        Depth = udtMeas.Cb * 0.44
        Dim BArmDepthPt2 As Point2d
        Dim distance As Double
        BArmDepthPt2.X = -(gdBodyWidth - BChest)
        ' The arm depth is a fixed 1 below Cf minus Depth, not lowered by the Armdrop setting.
        BArmDepthPt2.Y = udtMeas.Cf - Depth - 1 '4-19-07

        FinLength = -udtSetting.FinLength
        BNeckPt.X = gdpBNeckPt.X
        BNeckPt.Y = gdpBNeckPt.Y
        ShoulderPt.X = gdpBShldPt.X
        ShoulderPt.Y = gdpBShldPt.Y
        Locate(BNeckPt, ShoulderPt, gdFShLth, ShoulderPt)
        ' This reflects the point across X=-gdBodyWidth: with a body width of 10, X -8 gives a
        ' distance of 2 and a new X of -12. The shoulder point is reflected the same way.
        distance = Math.Abs(-gdBodyWidth - BNeckPt.X)
        BNeckPt.X = BNeckPt.X - (distance * 2)
        distance = Math.Abs(-gdBodyWidth - ShoulderPt.X)
        ShoulderPt.X = ShoulderPt.X - (distance * 2)
        AddLineBP(BNeckPt, ShoulderPt) 'Front Shoulderline
        ' A curve from the reflected neck point down to the arm depth, with its control point 1
        ' further from centre front at arm-depth height.
        dpP0.X = -(gdBodyWidth - BChest)
        dpP0.Y = udtMeas.Cf - Depth - 1
        dpP1.X = -(gdBodyWidth - BChest + 1)
        dpP1.Y = udtMeas.Cf - Depth - 1
        AddArcBP(BNeckPt, dpP1, dpP0)
        dpP1.X = BArmDepthPt2.X - 0.15
        dpP1.Y = 0.5
        dpP2.X = BArmDepthPt2.X
        dpP2.Y = FinLength
        AddArcBP(BArmDepthPt2, dpP1, dpP2)
        dpP1.X = ShoulderPt.X
        dpP1.Y = ShoulderPt.Y - 1
        dpP2.X = BArmDepthPt2.X
        dpP2.Y = FinLength
        ' The outer edge is an arc from the reflected shoulder to the hem below arm depth, with
        ' its control point 1 below the shoulder.
        AddArcBP(ShoulderPt, dpP1, dpP2)

        dpP0.X = BArmDepthPt2.X - 4
        dpP0.Y = BArmDepthPt2.Y - 3
        dpP1.X = BArmDepthPt2.X - 4
        dpP1.Y = BArmDepthPt2.Y - 1
        DrawGrainline(dpP0, dpP1)

        dpP0.X = BArmDepthPt2.X - 6
        dpP0.Y = BArmDepthPt2.Y - 1
        gsPieceName = "Back"
        DrawText(dpP0, LayerConstants.cUBack)

        If udtSetting.SeamAll > 0 Then AddSeams(LayerConstants.cUBack, colUBack, True)
        GetSeparatePiecesBackOffset(dpP0)
        SeparatePieces(LayerConstants.cUBack, dpP0)

    End Sub

End Module
