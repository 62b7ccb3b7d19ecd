''' <summary>
''' Drafts the lining and facing pattern pieces for peplum jackets in four variants: darted,
''' dartless, gathered and shoulder-princess. Each front routine reads measurements and style
''' settings and draws the front facing on layer 129 and the lining or side front on layer 177. It
''' then adds seams and labels, separates the pieces, and calls its back routine, which draws the
''' lining back on layer 139 and the back facing on layer 178. All routines share the module-level
''' points and sizes, so a back routine works with values its front left behind. Three fronts set
''' gdFSideseamLength just before the call, and the back reads it to size its side seam. No back
''' routine has its own error handler, so its exceptions surface in the calling front's Catch.
''' </summary>
Module modJacketPeplumLinings
    ''' <summary>
    ''' Working points and sizes shared by every routine. Front points sit at X ≤ 0 with center
    ''' front at 0, and back points are measured from center back at -gdBodyWidth. Each routine
    ''' overwrites only the fields it assigns, so any field it reads without assigning, such as
    ''' FWDart in some fronts, keeps whatever an earlier routine stored.
    ''' </summary>
    Dim MidCfWaist As Point2d, BNeckPt As Point2d, FSideHem As Point2d, BSideHem As Point2d, FUDartPoint As Point2d
    Dim FLDartPoint As Point2d, BUDartPoint As Point2d, BLDartPoint As Point2d, FArmDepth As Point2d, BArmDepth As Point2d
    Dim FrontFinLength As Double, BackFinLength As Double, ArmscyeTop As Point2d, ArmscyeBottom As Point2d, ShoulderLeft As Point2d
    Dim ShoulderRight As Point2d, NeckPt As Point2d, ShoulderPt As Point2d, LArmMid As Point2d, UarmMid As Point2d, SideDartAngle As Double
    Dim SideDartCenter As Point2d, SideDartPt As Point2d, SideTop As Point2d, SideBottom As Point2d, WaistLeftDart As Point2d
    Dim WaistRightDart As Point2d, BChest As Double, BSideWaist As Point2d, dpP0 As Point2d, dpP1 As Point2d, FChest As Double
    Dim Depth As Double, FWaist As Double, FSideWaist As Point2d, LegLength As Double, P0 As Point2d, P1 As Point2d, P2 As Point2d
    Dim FWDart As Double, FHip As Double, BHip As Double, dAngle As Double, BustAdj As Double, BWaist As Double
    Dim HemAllowance As Double, BWDart As Double, dFacingWidth As Double
    Dim FacingTopPt As Point2d, FacingMidPt As Point2d, FacingBotPt As Point2d
    

    ''' <summary>
    ''' Darted peplum lining front. It builds the side bust dart and waist darts and splits a facing
    ''' strip dFacingWidth wide off center front. It then draws the lining front around that strip
    ''' and chains to LiningPeplumBack inside the same Try.
    ''' </summary>
    Friend Sub LiningPeplumFront()
        Try
            ' Lines drawn until the next SetLayer call land on layer 129, the front facing, so the
            ' layer switch must come before the AddLineBP calls.
            gActiveCAD.SetLayer(-1, 129)
            gActiveCAD.SetColor(-1, colFacingFront)

            ' These getters fill the module fields passed to them. They must run first because
            ' every later point derives from the finished lengths, the dart point and the chest,
            ' waist and hip widths.
            Call BustCupAdjustment(BustAdj)
            Call GetDressWaistLength(FrontFinLength, BackFinLength)
            Call GetFrontDartPoint(FUDartPoint, FLDartPoint)
            Call GetChest(FChest, BChest)
            Call GetWaist(FWaist, BWaist)
            Call GetHip(FHip, BHip)
            HemAllowance = udtSetting.SeamAll

            ' Armhole depth is two thirds of the center front measurement; Cf = 15 gives 10.
            Depth = udtMeas.Cf / 3 * 2

            Call CalcSheathSideBustDart(SideTop, SideBottom, FSideWaist, FArmDepth, SideDartCenter, SideDartPt)

            ' With no front torso darts, the side waist X is set to the full front waist width
            ' (FWaist 7 gives -7) before it is moved to the finished length below.
            If udtStyle.NumFTorsoDarts = 0 Then FSideWaist.X = -FWaist
            FWDart = GetFrontDartWidth(FWaist, FHip)

            ' (0, FrontFinLength) and (-20, FrontFinLength) are two points on a horizontal line at
            ' the finished front length. FindInt receives that line together with the side seam
            ' through SideBottom and FSideWaist, and its result replaces FSideWaist.
            MidCfWaist.X = 0
            MidCfWaist.Y = FrontFinLength
            dpP0.X = -20
            dpP0.Y = FrontFinLength
            Call FindInt(SideBottom, FSideWaist, MidCfWaist, dpP0, FSideWaist)

            ' The waist dart is centered on the dart point. With FUDartPoint.X = -3.5 and FWDart =
            ' 1, the legs sit at X = -4 and -3.
            WaistLeftDart.X = FUDartPoint.X - FWDart / 2
            WaistLeftDart.Y = 0
            WaistRightDart.X = FUDartPoint.X + FWDart / 2
            WaistRightDart.Y = 0

            ' Belted fronts and ULength 2 or 3 relocate both dart legs using FUDartPoint and
            ' FrontFinLength, each result overwriting the leg it started from.
            If udtStyle.BeltedFront Or udtStyle.ULength = 2 Or udtStyle.ULength = 3 Then
                Call Locate(WaistRightDart, FUDartPoint, FrontFinLength, WaistRightDart)
                Call Locate(WaistLeftDart, FUDartPoint, FrontFinLength, WaistLeftDart)
            End If

            ' Shifts the arm depth Y by twice the bust cup adjustment (BustAdj 0.25 adds 0.5).
            ' This happens after the side dart was already calculated from the unshifted point.
            FArmDepth.Y = FArmDepth.Y + BustAdj * 2

            Depth = udtMeas.Cf / 3 * 2

            ' The neck and shoulder points are copied from the globals gdpFNeckPt and gdpFShldPt
            ' only after LiningNecklines has run.
            Call LiningNecklines(SideDartAngle, FrontFinLength, BackFinLength, BustAdj)
            NeckPt.X = gdpFNeckPt.X
            NeckPt.Y = gdpFNeckPt.Y
            ShoulderPt.X = gdpFShldPt.X
            ShoulderPt.Y = gdpFShldPt.Y

            Call CalcFrontShoulderPt(NeckPt, ShoulderPt)
            Call CalcFrontArmhole(FArmDepth, UarmMid, ArmscyeTop, LArmMid, ArmscyeBottom)

            ' Facing width is the smaller of the setting and half the front shoulder less 0.25. A
            ' shoulder of 5 with FacingWidth 3 gives 2.25, while FacingWidth 2 stays 2.
            If gdFShLth / 2 - 0.25 < udtSetting.FacingWidth Then
                dFacingWidth = gdFShLth / 2 - 0.25
            Else
                dFacingWidth = udtSetting.FacingWidth
            End If
            ' Facing outline: from the neck to a point dFacingWidth along the shoulder, straight
            ' at X = -dFacingWidth to the dart point level, on to the hem at FrontFinLength, then
            ' back to center front.
            Call Locate(NeckPt, ShoulderPt, dFacingWidth, FacingTopPt)
            Call AddLineBP(NeckPt, FacingTopPt)
            FacingMidPt.X = -dFacingWidth
            FacingMidPt.Y = FUDartPoint.Y
            Call AddLineBP(FacingTopPt, FacingMidPt)
            FacingBotPt.X = -dFacingWidth
            FacingBotPt.Y = FrontFinLength
            Call AddLineBP(FacingMidPt, FacingBotPt)
            dpP0.X = 0
            dpP0.Y = FrontFinLength
            Call AddLineBP(FacingBotPt, dpP0)

            ' Layer 177 is the lining front. The facing edge lines are drawn again here so both
            ' pieces carry the shared seam, and the lining takes the rest of the shoulder from
            ' FacingTopPt.
            gActiveCAD.SetLayer(-1, 177)
            gActiveCAD.SetColor(-1, colFacingSideFront)

            Call AddLineBP(FacingTopPt, FacingMidPt)
            Call AddLineBP(FacingMidPt, FacingBotPt)
            Call AddLineBP(FacingTopPt, ShoulderPt)
            Call DrawLiningFrontArmhole(NeckPt, ShoulderPt, FArmDepth, UarmMid, ArmscyeTop, ArmscyeBottom, LArmMid)

            ' Both dart legs are drawn from SideDartPt before TrueSideDartEnd is given the dart
            ' center and both legs.
            Call DrawDartLeg(SideDartPt, SideTop)
            Call DrawDartLeg(SideDartPt, SideBottom)
            Call TrueSideDartEnd(SideDartCenter, SideDartPt, SideTop, SideBottom)
            Call DrawDressFrontSideseam(FArmDepth, SideTop, SideBottom, FSideWaist)
            dpP0.X = 0
            dpP0.Y = FrontFinLength
            ' The lining hem runs from the facing bottom to the intersected side waist. FSideWaist
            ' is reset to hip less 0.75 at the finished length only after this line is drawn.
            Call AddLineBP(FacingBotPt, FSideWaist)
            FSideWaist.X = -(FHip - 0.75)
            FSideWaist.Y = FrontFinLength

            ' Waist darts are drawn only when the style has front torso darts.
            If udtStyle.NumFTorsoDarts > 0 Then Call PeplumLiningFrontWaistDarts(FUDartPoint, WaistRightDart, WaistLeftDart)

            ' Seam allowances are added per layer only when SeamAll is positive, before the labels
            ' and the piece separation.
            If udtSetting.SeamAll > 0 Then Call AddSeams(129, colFacingFront, True)
            If udtSetting.SeamAll > 0 Then Call AddSeams(177, colFacingSideFront, True)

            ' DrawText takes no name argument, so gsPieceName is set just before each call. Both
            ' labels sit at FArmDepth.Y - 1, and the lining one is 4 further along X.
            dpP0.X = -2
            dpP0.Y = FArmDepth.Y - 1
            gsPieceName = "Facing Front"
            Call DrawText(dpP0, 129)
            dpP0.X = FArmDepth.X + 4
            dpP0.Y = FArmDepth.Y - 1
            gsPieceName = "Lining Front"
            Call DrawText(dpP0, 177)

            ' Layer 177 is separated only after its outline, seams and label exist. The back is
            ' then drafted still inside this Try, so its exceptions are reported under this
            ' method's name.
            dpP0.X = -3
            dpP0.Y = 0
            Call SeparatePieces(177, dpP0)
            Call LiningPeplumBack()

        Catch ex As Exception
            ' GetCurrentMethod().Name yields this routine's name, which GeneralError receives
            ' along with the exception.
            Dim MethodName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(MethodName, ex)

        End Try
    End Sub

    ''' <summary>
    ''' Lining back (layer 139) and back facing (layer 178) for the darted and shoulder-princess
    ''' fronts. It has no Try of its own. It reads gdFSideseamLength and gdFShLth from the front to
    ''' place the back arm depth and to size the facing and shoulder ease.
    ''' </summary>
    Friend Sub LiningPeplumBack()
        ' Draped is always True, so the ElseIf below runs exactly when BeltedBack equals True.
        Dim Draped As Boolean = True

        gActiveCAD.SetLayer(-1, 139)
        gActiveCAD.SetColor(-1, colFacingBack)

        Call GetDressWaistLength(FrontFinLength, BackFinLength)
        Call GetBackDartPoint(BUDartPoint, BLDartPoint)
        Call GetChest(FChest, BChest)
        Call GetWaist(FWaist, BWaist)
        Call GetHip(FHip, BHip)
        HemAllowance = udtSetting.SeamAll

        BWDart = GetBackDartWidth(BWaist, BHip)
        Depth = udtMeas.Cf / 3 * 2

        ' Back X values count from center back. With gdBodyWidth 20 and BHip 9.75, the side waist
        ' sits at -(20 - 9) = -11.
        BSideWaist.X = -(gdBodyWidth - (BHip - 0.75))
        BSideWaist.Y = BackFinLength

        BWDart = GetBackDartWidth(BWaist, BHip)

        ' The back waist dart legs are centered on BUDartPoint, the same way as on the front.
        WaistLeftDart.X = BUDartPoint.X - BWDart / 2
        WaistLeftDart.Y = 0
        WaistRightDart.X = BUDartPoint.X + BWDart / 2
        WaistRightDart.Y = 0

        If udtStyle.BeltedBack Or udtStyle.ULength = 2 Or udtStyle.ULength = 3 Then
            Call Locate(WaistRightDart, BUDartPoint, BackFinLength, WaistRightDart)
            Call Locate(WaistLeftDart, BUDartPoint, BackFinLength, WaistLeftDart)
        End If

        ' This local NeckPt shadows the module field, so the front neck point stored in the module
        ' is left untouched.
        Dim NeckPt As New Point2d With {
            .X = gdpBNeckPt.X,
            .Y = gdpBNeckPt.Y
        }
        ShoulderPt.X = gdpBShldPt.X
        ShoulderPt.Y = gdpBShldPt.Y

        ' The back arm depth point lies BChest in from center back, at the two-thirds-Cf depth.
        BArmDepth.X = -(gdBodyWidth - BChest)
        BArmDepth.Y = Depth

        ' An unbelted back relocates BArmDepth from BSideWaist by the front side seam length. A
        ' belted back uses that length minus BeltWidth.
        If Not udtStyle.BeltedBack Then
            Call Locate(BSideWaist, BArmDepth, gdFSideseamLength, BArmDepth)
        ElseIf udtStyle.BeltedBack = Draped Then
            Call Locate(BSideWaist, BArmDepth, gdFSideseamLength - udtSetting.BeltWidth, BArmDepth)
        End If
        Call CalcBackArmhole(ShoulderPt, BArmDepth, UarmMid, ArmscyeTop, LArmMid, ArmscyeBottom)

        gActiveCAD.SetLayer(-1, 178)
        gActiveCAD.SetColor(-1, colFacingSideBack)

        ' Front dart styles 8, 9, 12 and 13 take exactly half the front shoulder, with no 0.25 and
        ' no FacingWidth cap. Every other value uses the front's clamp.
        Select Case udtStyle.FDarts
            Case 8, 9, 12, 13
                dFacingWidth = gdFShLth / 2
            Case Else
                If gdFShLth / 2 - 0.25 < udtSetting.FacingWidth Then
                    dFacingWidth = gdFShLth / 2 - 0.25
                Else
                    dFacingWidth = udtSetting.FacingWidth
                End If
        End Select

        ' Back facing: from the neck to dFacingWidth along the back shoulder, then an arc to
        ' center back at Cb - BNeckDepth - FacingWidth (Cb 16, depth 1, width 3 gives 12), with
        ' the middle point 0.25 in. The arc depth uses the setting FacingWidth, not the clamped
        ' dFacingWidth.
        Call Locate(gdpBNeckPt, ShoulderPt, dFacingWidth, FacingTopPt)
        Call AddLineBP(gdpBNeckPt, FacingTopPt)
        FacingBotPt.X = -gdBodyWidth
        FacingBotPt.Y = udtMeas.Cb - udtSetting.BNeckDepth - udtSetting.FacingWidth
        FacingMidPt.X = FacingBotPt.X + 0.25
        FacingMidPt.Y = FacingBotPt.Y
        Call AddArcBP(FacingTopPt, FacingMidPt, FacingBotPt)

        ' On layer 139 the lining repeats the facing arc, so both pieces share it.
        gActiveCAD.SetLayer(-1, 139)
        gActiveCAD.SetColor(-1, colFacingBack)

        ' If the back neck-to-shoulder path is longer than the front shoulder, the excess is
        ' eased. For 5.25 against 5, ease circles go at FacingTopPt and at the point Locate gives
        ' for 0.25 from FacingTopPt toward ShoulderPt.
        LegLength = LINELENGTH(NeckPt, FacingTopPt) + LINELENGTH(FacingTopPt, ShoulderPt)
        If LegLength > gdFShLth Then
            Call Locate(FacingTopPt, ShoulderPt, LegLength - gdFShLth, dpP0)
            Call EaseCircleMarking(dpP0)
            Call EaseCircleMarking(FacingTopPt)
        End If

        Call AddLineBP(FacingTopPt, ShoulderPt)
        Call AddArcBP(FacingTopPt, FacingMidPt, FacingBotPt)
        Call DrawBackArmhole(NeckPt, ShoulderPt, BArmDepth, UarmMid, ArmscyeTop, LArmMid)
        ' A nonzero BackFinLength rebuilds the side waist at hip less 0.75 with Y = 0, then Locate
        ' moves it using BArmDepth and BackFinLength. BArmDepth itself was placed earlier from the
        ' old BSideWaist at Y = BackFinLength.
        If Not BackFinLength = 0 Then
            BSideWaist.X = -(gdBodyWidth - (BHip - 0.75))
            BSideWaist.Y = 0
            Call Locate(BSideWaist, BArmDepth, BackFinLength, BSideWaist)
        End If
        ' Cropped styles get a vertical side seam by copying the arm depth X. This runs after the
        ' BackFinLength block, so it takes effect in every case.
        Select Case udtStyleText.UStyle
            Case "Crop Top", "Cropped"
                BSideWaist.X = BArmDepth.X
            Case Else

        End Select

        ' Side seam first, then the hem from center back at BackFinLength to the side waist.
        Call AddLineBP(BArmDepth, BSideWaist)
        dpP0.X = -gdBodyWidth
        dpP0.Y = BackFinLength
        Call AddLineBP(dpP0, BSideWaist)

        If udtStyle.NumBTorsoDarts > 0 Then Call PeplumLiningBackWaistDarts(WaistRightDart, WaistLeftDart)

        If udtSetting.SeamAll > 0 Then Call AddSeams(139, colFacingBack, True)
        If udtSetting.SeamAll > 0 Then Call AddSeams(178, colFacingSideBack, True)

        ' Each label is placed just after its gsPieceName is set: the facing 2 past FacingBotPt.Y,
        ' the lining at Depth + 2.
        dpP0.X = -(gdBodyWidth - 1)
        dpP0.Y = FacingBotPt.Y + 2
        gsPieceName = "Facing Back"
        Call DrawText(dpP0, 178)
        dpP0.X = -(gdBodyWidth - 3)
        dpP0.Y = Depth + 2
        gsPieceName = "Lining Back"
        Call DrawText(dpP0, 139)

        ' Both back layers are separated using X = -FHip; the facing also gets Y = 3.
        dpP0.X = -FHip
        dpP0.Y = 0
        Call SeparatePieces(139, dpP0)
        dpP0.Y = 3
        Call SeparatePieces(178, dpP0)

    End Sub

    ''' <summary>
    ''' Dartless lining front. It zeroes SideDartAngle and takes the arm depth from the line between
    ''' chest and hip. It stores the side seam length in gdFSideseamLength for
    ''' LiningPeplumNoDartsBack, which it calls at the end.
    ''' </summary>
    Friend Sub LiningPeplumNoDartsFront()
        Try
            gActiveCAD.SetLayer(-1, 129)
            gActiveCAD.SetColor(-1, colFacingFront)
            Dim SpreadDepth As Double

            Call BustCupAdjustment(BustAdj)
            Call GetDressWaistLength(FrontFinLength, BackFinLength)
            Call GetFrontDartPoint(FUDartPoint, FLDartPoint)
            Call GetChest(FChest, BChest)
            Call GetHip(FHip, BHip)
            Call GetWaist(FWaist, BWaist)

            HemAllowance = udtSetting.SeamAll

            Depth = udtMeas.Cf / 3 * 2

            ' The two lines reduce to Depth = Cb/2 - 5/8, independent of Cf. For Cf 15 and Cb 16:
            ' Depth 10, SpreadDepth 3, and the final Depth is 10 - 2.625 = 7.375.
            SpreadDepth = Depth + 1 - udtMeas.Cb / 2
            Depth = Depth - (SpreadDepth - 3 / 8)

            SideDartAngle = 0

            ' Locate is given the chest point at Depth, the hip point at the finished length and
            ' Armdrop. Its result is then shifted 0.5 in Y.
            dpP0.X = -FChest
            dpP0.Y = Depth
            dpP1.X = -FHip
            dpP1.Y = FrontFinLength

            Call Locate(dpP0, dpP1, udtSetting.Armdrop, FArmDepth)
            FArmDepth.Y = FArmDepth.Y + 1 / 2

            ' FWDart is not computed in this routine, so the width is whatever the module field
            ' already holds (zero if nothing set it). The legs stay centered on FUDartPoint.
            WaistLeftDart.X = FUDartPoint.X - FWDart / 2
            WaistLeftDart.Y = 0
            WaistRightDart.X = FUDartPoint.X + FWDart / 2
            WaistRightDart.Y = 0

            If udtStyle.BeltedFront Or udtStyle.ULength = 2 Or udtStyle.ULength = 3 Then
                Call Locate(WaistRightDart, FUDartPoint, FrontFinLength, WaistRightDart)
                Call Locate(WaistLeftDart, FUDartPoint, FrontFinLength, WaistLeftDart)
            End If

            Call LiningNoDartNecklines(FrontFinLength, BackFinLength)
            NeckPt.X = gdpFNeckPt.X
            NeckPt.Y = gdpFNeckPt.Y
            ShoulderPt.X = gdpFShldPt.X
            ShoulderPt.Y = gdpFShldPt.Y

            Call CalcFrontShoulderPt(NeckPt, ShoulderPt)
            Call CalcFrontArmhole(FArmDepth, UarmMid, ArmscyeTop, LArmMid, ArmscyeBottom)

            If gdFShLth / 2 - 0.25 < udtSetting.FacingWidth Then
                dFacingWidth = gdFShLth / 2 - 0.25
            Else
                dFacingWidth = udtSetting.FacingWidth
            End If
            Call Locate(NeckPt, ShoulderPt, dFacingWidth, FacingTopPt)
            Call AddLineBP(NeckPt, FacingTopPt)
            FacingMidPt.X = -dFacingWidth
            FacingMidPt.Y = FUDartPoint.Y
            Call AddLineBP(FacingTopPt, FacingMidPt)
            FacingBotPt.X = -dFacingWidth
            FacingBotPt.Y = FrontFinLength
            Call AddLineBP(FacingMidPt, FacingBotPt)
            dpP0.X = 0
            dpP0.Y = FrontFinLength
            Call AddLineBP(FacingBotPt, dpP0)

            gActiveCAD.SetLayer(-1, 177)
            gActiveCAD.SetColor(-1, colFacingSideFront)

            Call AddLineBP(FacingTopPt, FacingMidPt)
            Call AddLineBP(FacingMidPt, FacingBotPt)
            Call AddLineBP(FacingTopPt, ShoulderPt)

            Call DrawLiningFrontArmhole(NeckPt, ShoulderPt, FArmDepth, UarmMid, ArmscyeTop, ArmscyeBottom, LArmMid)
            ' The side waist starts at the front waist width on Y = 0 and is intersected with the
            ' horizontal at FrontFinLength along the seam from FArmDepth. Fitted and Slim keep
            ' that point, and cropped styles move its X under the arm depth.
            FSideWaist.X = -FWaist
            FSideWaist.Y = 0
            MidCfWaist.X = 0
            MidCfWaist.Y = FrontFinLength
            dpP0.X = -20
            dpP0.Y = FrontFinLength
            Call FindInt(FArmDepth, FSideWaist, MidCfWaist, dpP0, FSideWaist)
            Select Case udtStyleText.UStyle
                Case Is = "Fitted", "Slim"
                Case "Crop Top", "Cropped"
                    FSideWaist.X = FArmDepth.X
                Case Else

            End Select

            Call AddLineBP(FArmDepth, FSideWaist)
            ' The length is measured after any crop adjustment and stored for the back. Belted
            ' fronts add BeltWidth + 0.25, and the back subtracts only BeltWidth from what it
            ' reads.
            gdFSideseamLength = LINELENGTH(FArmDepth, FSideWaist)
            If udtStyle.BeltedFront Then
                gdFSideseamLength = gdFSideseamLength + udtSetting.BeltWidth + 0.25
            End If

            ' The lining hem runs from the facing bottom to the side waist.
            Call AddLineBP(FacingBotPt, FSideWaist)

            If udtSetting.SeamAll > 0 Then Call AddSeams(129, colFacingFront, True)
            If udtSetting.SeamAll > 0 Then Call AddSeams(177, colFacingSideFront, True)

            dpP0.X = -2
            dpP0.Y = FArmDepth.Y - 1
            gsPieceName = "Facing Front"
            Call DrawText(dpP0, 129)
            dpP0.X = FArmDepth.X + 4
            dpP0.Y = FArmDepth.Y - 1
            gsPieceName = "Lining Front"
            Call DrawText(dpP0, 177)

            dpP0.X = -3
            dpP0.Y = 0
            Call SeparatePieces(177, dpP0)
            ' The back is drafted inside this Try, so its errors are reported here.
            Call LiningPeplumNoDartsBack()


        Catch ex As Exception
            Dim MethodName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(MethodName, ex)

        End Try
    End Sub

    ''' <summary>
    ''' Dartless lining back. It takes the side waist from WaistFit and the arm depth from the
    ''' front's gdFSideseamLength. Unlike LiningPeplumBack, it reads no back dart point and draws no
    ''' back darts.
    ''' </summary>
    Friend Sub LiningPeplumNoDartsBack()
        Dim Draped As Boolean = True
        gActiveCAD.SetLayer(-1, 139)
        gActiveCAD.SetColor(-1, colFacingBack)

        Call GetDressWaistLength(FrontFinLength, BackFinLength)
        Call GetChest(FChest, BChest)
        Call GetWaist(FWaist, BWaist)
        Call GetHip(FHip, BHip)

        BWDart = GetBackDartWidth(BWaist, BHip)
        Depth = udtMeas.Cf / 3 * 2

        ShoulderPt.X = gdpBShldPt.X
        ShoulderPt.Y = gdpBShldPt.Y

        BArmDepth.X = -(gdBodyWidth - BChest)
        BArmDepth.Y = Depth

        ' WaistFit 1 places the side waist at the back waist width, and 2 places it directly under
        ' the arm depth. Any other value leaves BSideWaist as the module field already holds it.
        Select Case udtStyle.WaistFit
            Case Is = 1
                BSideWaist.X = -(gdBodyWidth - BWaist)
                BSideWaist.Y = BackFinLength
            Case Is = 2
                BSideWaist.X = BArmDepth.X
                BSideWaist.Y = BackFinLength
        End Select

        ' An unbelted back relocates BArmDepth by the front side seam length from BSideWaist; a
        ' belted one uses that length minus BeltWidth.
        If Not udtStyle.BeltedBack Then
            Call Locate(BSideWaist, BArmDepth, gdFSideseamLength, BArmDepth)
        ElseIf udtStyle.BeltedBack = Draped Then
            Call Locate(BSideWaist, BArmDepth, gdFSideseamLength - udtSetting.BeltWidth, BArmDepth)
        End If
        Call CalcBackArmhole(ShoulderPt, BArmDepth, UarmMid, ArmscyeTop, LArmMid, ArmscyeBottom)

        gActiveCAD.SetLayer(-1, 178)
        gActiveCAD.SetColor(-1, colFacingSideBack)

        Select Case udtStyle.FDarts
            Case 8, 9, 12, 13
                dFacingWidth = gdFShLth / 2
            Case Else
                If gdFShLth / 2 - 0.25 < udtSetting.FacingWidth Then
                    dFacingWidth = gdFShLth / 2 - 0.25
                Else
                    dFacingWidth = udtSetting.FacingWidth
                End If
        End Select

        ' Same facing construction as LiningPeplumBack, starting from the global back neck point.
        Call Locate(gdpBNeckPt, ShoulderPt, dFacingWidth, FacingTopPt)
        Call AddLineBP(gdpBNeckPt, FacingTopPt)
        FacingBotPt.X = -gdBodyWidth
        FacingBotPt.Y = udtMeas.Cb - udtSetting.BNeckDepth - udtSetting.FacingWidth
        FacingMidPt.X = FacingBotPt.X + 0.25
        FacingMidPt.Y = FacingBotPt.Y
        Call AddArcBP(FacingTopPt, FacingMidPt, FacingBotPt)

        gActiveCAD.SetLayer(-1, 139)
        gActiveCAD.SetColor(-1, colFacingBack)

        Call AddLineBP(FacingTopPt, ShoulderPt)
        Call AddArcBP(FacingTopPt, FacingMidPt, FacingBotPt)
        ' The armhole is drawn from the global back neck point, since this routine keeps no local
        ' NeckPt.
        Call DrawBackArmhole(gdpBNeckPt, ShoulderPt, BArmDepth, UarmMid, ArmscyeTop, LArmMid)
        ' This cropped override runs before the BackFinLength block. When BackFinLength is
        ' nonzero, that block resets the side waist X to the waist width afterwards.
        Select Case udtStyleText.UStyle
            Case Is = "Fitted", "Slim"

            Case "Crop Top", "Cropped"
                BSideWaist.X = BArmDepth.X
            Case Else

        End Select
        If Not BackFinLength = 0 Then
            BSideWaist.X = -(gdBodyWidth - BWaist)
            BSideWaist.Y = 0
            Call Locate(BSideWaist, BArmDepth, BackFinLength, BSideWaist)
        End If
        Call AddLineBP(BArmDepth, BSideWaist)
        dpP0.X = -gdBodyWidth
        dpP0.Y = BackFinLength
        Call AddLineBP(dpP0, BSideWaist)

        If udtSetting.SeamAll > 0 Then Call AddSeams(139, colFacingBack, True)
        If udtSetting.SeamAll > 0 Then Call AddSeams(178, colFacingSideBack, True)

        dpP0.X = -(gdBodyWidth - 1)
        dpP0.Y = FacingBotPt.Y + 2
        gsPieceName = "Facing Back"
        Call DrawText(dpP0, 178)
        dpP0.X = -(gdBodyWidth - 3)
        dpP0.Y = Depth + 2
        gsPieceName = "Lining Back"
        Call DrawText(dpP0, 139)

        ' Separated with the same points as LiningPeplumBack.
        dpP0.X = -FHip
        dpP0.Y = 0
        Call SeparatePieces(139, dpP0)
        dpP0.Y = 3
        Call SeparatePieces(178, dpP0)

    End Sub

    ''' <summary>
    ''' Gathered peplum lining front. The side seam runs from the arm depth to a flared side hem
    ''' point, and the hem curves from the facing edge to that point. Hem allowance lines are drawn
    ''' explicitly before AddSeams. It chains to LiningPeplumGathersBack.
    ''' </summary>
    Friend Sub LiningPeplumGathersFront()
        Dim Draped As Boolean = True
        Try
            gActiveCAD.SetLayer(-1, 129)
            gActiveCAD.SetColor(-1, colFacingFront)

            Call GetDressWaistLength(FrontFinLength, BackFinLength)
            Call BustCupAdjustment(BustAdj)
            Call GetFrontDartPoint(FUDartPoint, FLDartPoint)
            Call GetChest(FChest, BChest)
            Call GetWaist(FWaist, BWaist)
            Call GetHip(FHip, BHip)
            HemAllowance = udtSetting.SeamAll

            Depth = udtMeas.Cf / 3 * 2

            Call CalcSheathSideBustDart(SideTop, SideBottom, FSideWaist, FArmDepth, SideDartCenter, SideDartPt)
            ' SideDartAngle is computed from FUDartPoint and the two side dart legs. It later sets
            ' the angle at which the provisional side point is swung.
            SideDartAngle = CalcAngle(FUDartPoint, SideTop, SideBottom)

            FSideWaist.Y = 0
            MidCfWaist.X = 0
            MidCfWaist.Y = FrontFinLength
            dpP0.X = -20
            dpP0.Y = FrontFinLength
            Call FindInt(SideBottom, FSideWaist, MidCfWaist, dpP0, FSideWaist)

            ' As in the dartless front, FWDart is not computed here.
            WaistLeftDart.X = FUDartPoint.X - FWDart / 2
            WaistLeftDart.Y = 0
            WaistRightDart.X = FUDartPoint.X + FWDart / 2
            WaistRightDart.Y = 0

            If udtStyle.BeltedFront Or udtStyle.ULength = 2 Or udtStyle.ULength = 3 Then
                Call Locate(WaistRightDart, FUDartPoint, FrontFinLength, WaistRightDart)
                Call Locate(WaistLeftDart, FUDartPoint, FrontFinLength, WaistLeftDart)
            End If

            ' Same bust adjustment of the arm depth as the darted front.
            FArmDepth.Y = FArmDepth.Y + BustAdj * 2

            Depth = udtMeas.Cf / 3 * 2

            Call LiningNecklines(SideDartAngle, FrontFinLength, BackFinLength, BustAdj)
            NeckPt.X = gdpFNeckPt.X
            NeckPt.Y = gdpFNeckPt.Y
            ShoulderPt.X = gdpFShldPt.X
            ShoulderPt.Y = gdpFShldPt.Y

            Call CalcFrontShoulderPt(NeckPt, ShoulderPt)
            Call CalcFrontArmhole(FArmDepth, UarmMid, ArmscyeTop, LArmMid, ArmscyeBottom)

            If gdFShLth / 2 - 0.25 < udtSetting.FacingWidth Then
                dFacingWidth = gdFShLth / 2 - 0.25
            Else
                dFacingWidth = udtSetting.FacingWidth
            End If
            Call Locate(NeckPt, ShoulderPt, dFacingWidth, FacingTopPt)
            Call AddLineBP(NeckPt, FacingTopPt)
            FacingMidPt.X = -dFacingWidth
            FacingMidPt.Y = FUDartPoint.Y
            Call AddLineBP(FacingTopPt, FacingMidPt)
            FacingBotPt.X = -dFacingWidth
            FacingBotPt.Y = FrontFinLength
            Call AddLineBP(FacingMidPt, FacingBotPt)

            ' The facing hem is drawn with DrawHemline. With a seam allowance, two DrawHemlineSeam
            ' lines mark the hem HemAllowance away, widened by SeamAll past the facing edge.
            dpP0.X = 0
            dpP0.Y = FacingBotPt.Y
            Call DrawHemline(FacingBotPt, dpP0)
            If udtSetting.SeamAll > 0 Then
                dpP0.X = 0
                dpP0.Y = FrontFinLength - HemAllowance
                dpP1.X = FacingBotPt.X - udtSetting.SeamAll
                dpP1.Y = FacingBotPt.Y - HemAllowance
                Call DrawHemlineSeam(dpP0, dpP1)

                dpP0.X = FacingBotPt.X - udtSetting.SeamAll
                dpP0.Y = FrontFinLength
                dpP1.X = FacingBotPt.X - udtSetting.SeamAll
                dpP1.Y = FacingBotPt.Y - HemAllowance
                Call DrawHemlineSeam(dpP0, dpP1)
            End If

            ' The lining front repeats the shoulder and facing edge. FacingMidPt and FacingBotPt
            ' are reassigned the values they already hold.
            gActiveCAD.SetLayer(-1, 177)
            gActiveCAD.SetColor(-1, colFacingSideFront)

            Call AddLineBP(FacingTopPt, ShoulderPt)
            FacingMidPt.X = -dFacingWidth
            FacingMidPt.Y = FUDartPoint.Y
            Call AddLineBP(FacingTopPt, FacingMidPt)
            FacingBotPt.X = -dFacingWidth
            FacingBotPt.Y = FrontFinLength
            Call AddLineBP(FacingMidPt, FacingBotPt)

            Call DrawLiningFrontArmhole(NeckPt, ShoulderPt, FArmDepth, UarmMid, ArmscyeTop, ArmscyeBottom, LArmMid)

            ' dAngle converts 1.3 × HemFlare into an angle using the vertical from (0, 0) to (0,
            ' Cf); HemFlare 2 passes 2.6.
            dpP0.X = 0
            dpP0.Y = 0

            dpP1.X = 0
            dpP1.Y = udtMeas.Cf

            dAngle = INCHtoRAD(dpP0, dpP1, udtSetting.HemFlare * 1.3)

            ' Both LinePt calls start from FUDartPoint toward (FArmDepth.X, 0) with the same
            ' LegLength and differ only in angle. -SideDartAngle gives P0, used for a provisional
            ' side seam length, and -dAngle gives FSideHem.
            dpP1.X = FArmDepth.X
            dpP1.Y = 0
            LegLength = LINELENGTH(dpP1, FUDartPoint)

            Call LinePt(FUDartPoint, dpP1, LegLength, -SideDartAngle, P0)

            gdFSideseamLength = LINELENGTH(FArmDepth, P0)

            Call LinePt(FUDartPoint, dpP1, LegLength, -dAngle, FSideHem)

            ' FSideHem is relocated on the line from FArmDepth by the provisional length minus
            ' FrontFinLength before the seam is drawn.
            Call Locate(FArmDepth, FSideHem, gdFSideseamLength - FrontFinLength, FSideHem)

            Call AddLineBP(FArmDepth, FSideHem)

            ' The final length handed to the back is the drawn FArmDepth–FSideHem length, plus
            ' BeltWidth + 0.25 when belted.
            If Not udtStyle.BeltedFront Then
                gdFSideseamLength = LINELENGTH(FArmDepth, FSideHem)
            ElseIf udtStyle.BeltedFront = Draped Then
                gdFSideseamLength = LINELENGTH(FArmDepth, FSideHem) + udtSetting.BeltWidth + 0.25
            End If

            ' The hem starts at the facing edge, shifted by CfExtension, with a second point 0.25
            ' beyond it, and curves to FSideHem.
            dpP0.X = FacingBotPt.X
            dpP0.Y = FrontFinLength - udtSetting.CfExtension
            dpP1.X = FacingBotPt.X - 0.25
            dpP1.Y = FrontFinLength - udtSetting.CfExtension
            Call DrawHemlineCurve(dpP0, dpP1, FSideHem)

            ' FArmDepth and FSideHem are overwritten with points SeamAll off the seam at angle
            ' ±gdRAngle. The hem allowance and the Lining Front label below therefore use these
            ' offset points.
            If udtSetting.SeamAll > 0 Then
                Call Locate(FArmDepth, FSideHem, udtSetting.SeamAll, P0)
                Call Locate(FSideHem, FArmDepth, udtSetting.SeamAll, P1)
                Call LinePt(FArmDepth, P0, udtSetting.SeamAll, -gdRAngle, FArmDepth)
                Call LinePt(FSideHem, P1, udtSetting.SeamAll, gdRAngle, FSideHem)
                ' P0 is found with the negative distance -HemAllowance from FSideHem relative to
                ' FArmDepth. It ends both the side hem line and the curved hem allowance.
                Call Locate(FSideHem, FArmDepth, -HemAllowance, P0)

                Call DrawHemlineSeam(FSideHem, P0)

                dpP0.X = FacingBotPt.X + udtSetting.SeamAll
                dpP0.Y = FrontFinLength - HemAllowance - udtSetting.CfExtension
                dpP1.X = FacingBotPt.X - 0.25
                dpP1.Y = FrontFinLength - HemAllowance - udtSetting.CfExtension
                Call DrawHemlineSeamCurve(dpP0, dpP1, P0)

                dpP0.X = FacingBotPt.X + udtSetting.SeamAll
                dpP0.Y = FrontFinLength - udtSetting.CfExtension
                dpP1.X = FacingBotPt.X + udtSetting.SeamAll
                dpP1.Y = FrontFinLength - HemAllowance - udtSetting.CfExtension
                Call DrawHemlineSeam(dpP0, dpP1)
                ' Here AddSeams runs only inside the SeamAll block, after the explicit hem lines.
                Call AddSeams(129, colFacingFront, True)
                Call AddSeams(177, colFacingSideFront, True)
            End If

            ' Both labels sit at Depth; the facing label is at the facing's X.
            dpP0.X = FacingMidPt.X
            dpP0.Y = Depth
            gsPieceName = "Facing Front"
            Call DrawText(dpP0, 129)
            dpP0.X = FArmDepth.X + 4
            dpP0.Y = Depth
            gsPieceName = "Lining Front"
            Call DrawText(dpP0, 177)

            dpP0.X = -3
            dpP0.Y = 0
            Call SeparatePieces(177, dpP0)

            Call LiningPeplumGathersBack()


        Catch ex As Exception
            Dim MethodName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(MethodName, ex)

        End Try

    End Sub

    ''' <summary>
    ''' Gathered lining back. The side seam is swung out by a 4 flare, shortened 1.5 at the top and
    ''' sized to the front's gdFSideseamLength. A hem arc then joins center back to the side hem.
    ''' </summary>
    Friend Sub LiningPeplumGathersBack()
        gActiveCAD.SetLayer(-1, 139)
        gActiveCAD.SetColor(-1, colFacingBack)

        Call GetDressWaistLength(FrontFinLength, BackFinLength)
        Call GetChest(FChest, BChest)
        Call GetWaist(FWaist, BWaist)
        Call GetHip(FHip, BHip)
        HemAllowance = udtSetting.SeamAll

        Depth = udtMeas.Cf / 3 * 2

        ' The arm depth Y here is Depth less Armdrop, unlike the other backs.
        BArmDepth.X = -(gdBodyWidth - BChest)
        BArmDepth.Y = Depth - udtSetting.Armdrop

        BSideWaist.X = -(gdBodyWidth - (BHip - 0.75))
        BSideWaist.Y = 0

        ' INCHtoRAD turns a flare of 4 into an angle for the BArmDepth–BSideWaist line. LinePt
        ' keeps the same length, so BSideWaist swings by that angle about the arm depth end.
        dAngle = INCHtoRAD(BArmDepth, BSideWaist, 4)
        LegLength = LINELENGTH(BArmDepth, BSideWaist)
        Call LinePt(BArmDepth, BSideWaist, LegLength, dAngle, BSideWaist)

        ' BArmDepth moves 1.5 using the side waist as the direction. BSideHem is then placed
        ' gdFSideseamLength from it, so the back side seam takes the front's length.
        Call Locate(BArmDepth, BSideWaist, 1.5, BArmDepth)
        Call Locate(BArmDepth, BSideWaist, gdFSideseamLength, BSideHem)

        ShoulderPt.X = gdpBShldPt.X
        ShoulderPt.Y = gdpBShldPt.Y
        Call CalcBackArmhole(ShoulderPt, BArmDepth, UarmMid, ArmscyeTop, LArmMid, ArmscyeBottom)

        gActiveCAD.SetLayer(-1, 178)
        gActiveCAD.SetColor(-1, colFacingSideBack)

        ' Unlike the other backs, there is no FDarts special case for the facing width.
        If gdFShLth / 2 - 0.25 < udtSetting.FacingWidth Then
            dFacingWidth = gdFShLth / 2 - 0.25
        Else
            dFacingWidth = udtSetting.FacingWidth
        End If
        Call Locate(gdpBNeckPt, ShoulderPt, dFacingWidth, FacingTopPt)
        Call AddLineBP(gdpBNeckPt, FacingTopPt)
        FacingBotPt.X = -gdBodyWidth
        FacingBotPt.Y = udtMeas.Cb - udtSetting.BNeckDepth - udtSetting.FacingWidth
        FacingMidPt.X = FacingBotPt.X + 0.25
        FacingMidPt.Y = FacingBotPt.Y
        Call AddArcBP(FacingTopPt, FacingMidPt, FacingBotPt)

        gActiveCAD.SetLayer(-1, 139)
        gActiveCAD.SetColor(-1, colFacingBack)

        Call AddLineBP(FacingTopPt, ShoulderPt)
        Call AddArcBP(FacingTopPt, FacingMidPt, FacingBotPt)
        Call DrawBackArmhole(gdpBNeckPt, ShoulderPt, BArmDepth, UarmMid, ArmscyeTop, LArmMid)
        ' Side seam first, then the hem arc from center back at BackFinLength through a point 0.25
        ' in, ending at BSideHem.
        Call AddLineBP(BArmDepth, BSideHem)
        dpP0.X = -gdBodyWidth
        dpP0.Y = BackFinLength
        dpP1.X = -gdBodyWidth + 0.25
        dpP1.Y = BackFinLength
        Call AddArcBP(dpP0, dpP1, BSideHem)

        If udtSetting.SeamAll > 0 Then Call AddSeams(139, colFacingBack, True)
        If udtSetting.SeamAll > 0 Then Call AddSeams(178, colFacingSideBack, True)

        dpP0.X = -(gdBodyWidth - 0.5)
        dpP0.Y = FacingBotPt.Y + 2
        gsPieceName = "Facing Back"
        Call DrawText(dpP0, 178)
        dpP0.X = -(gdBodyWidth - 3)
        dpP0.Y = Depth
        gsPieceName = "Lining Back"
        Call DrawText(dpP0, 139)

        ' The lining back's separation point scales with HemFlare; a flare of 2 gives X = -4.
        dpP0.X = -(udtSetting.HemFlare * 2)
        dpP0.Y = 0
        Call SeparatePieces(139, dpP0)
        dpP0.Y = 3
        Call SeparatePieces(178, dpP0)

    End Sub

    ''' <summary>
    ''' Shoulder-princess lining front. The side bust dart is closed by turning the armhole,
    ''' shoulder and arm depth points about FUDartPoint by SideDartAngle. A seam from the shoulder
    ''' through the dart point to the waist dart then carries the shaping. Layer 129 takes the
    ''' center panel, layer 177 the side front, and LiningPeplumBack follows.
    ''' </summary>
    Friend Sub LiningPeplumShoulderPrincessFront()
        Try
            gActiveCAD.SetLayer(-1, 129)
            gActiveCAD.SetColor(-1, colFacingFront)

            Call GetDressWaistLength(FrontFinLength, BackFinLength)
            Call BustCupAdjustment(BustAdj)
            Call GetFrontDartPoint(FUDartPoint, FLDartPoint)
            Call GetChest(FChest, BChest)
            Call GetWaist(FWaist, BWaist)
            Call GetHip(FHip, BHip)

            HemAllowance = udtSetting.SeamAll

            Depth = udtMeas.Cf / 3 * 2

            Call CalcSheathSideBustDart(SideTop, SideBottom, FSideWaist, FArmDepth, SideDartCenter, SideDartPt)
            SideDartAngle = CalcAngle(FUDartPoint, SideTop, SideBottom)
            FWDart = GetFrontDartWidth(FWaist, FHip)

            FSideWaist.Y = 0
            MidCfWaist.X = 0
            MidCfWaist.Y = FrontFinLength
            dpP0.X = -20
            dpP0.Y = FrontFinLength
            Call FindInt(SideBottom, FSideWaist, MidCfWaist, dpP0, FSideWaist)

            WaistLeftDart.X = FUDartPoint.X - FWDart / 2
            WaistLeftDart.Y = 0
            WaistRightDart.X = FUDartPoint.X + FWDart / 2
            WaistRightDart.Y = 0

            If udtStyle.BeltedFront Or udtStyle.ULength = 2 Or udtStyle.ULength = 3 Then
                Call Locate(WaistRightDart, FUDartPoint, FrontFinLength, WaistRightDart)
                Call Locate(WaistLeftDart, FUDartPoint, FrontFinLength, WaistLeftDart)
            End If

            FArmDepth.Y = FArmDepth.Y + BustAdj * 2

            Depth = udtMeas.Cf / 3 * 2

            NeckPt.X = gdpFNeckPt.X
            NeckPt.Y = gdpFNeckPt.Y
            ShoulderPt.X = gdpFShldPt.X
            ShoulderPt.Y = gdpFShldPt.Y

            Call CalcFrontShoulderPt(NeckPt, ShoulderPt)
            Call CalcFrontArmhole(FArmDepth, UarmMid, ArmscyeTop, LArmMid, ArmscyeBottom)

            ' The princess line meets the shoulder half its length plus ShoulderDartPos from the
            ' neck. A shoulder of 5 with ShoulderDartPos 0.5 gives 3.
            LegLength = LINELENGTH(NeckPt, ShoulderPt)
            LegLength = LegLength / 2 + udtSetting.ShoulderDartPos
            Call Locate(NeckPt, ShoulderPt, LegLength, ShoulderRight)
            ' Each point keeps its distance from FUDartPoint and is turned by SideDartAngle.
            ' ArmscyeTop's turned copy goes to ArmscyeBottom and is copied back into ArmscyeTop,
            ' so both armhole arcs meet there. ShoulderRight's turned copy becomes ShoulderLeft,
            ' and ShoulderRight stays on the center panel.
            LegLength = LINELENGTH(FUDartPoint, ArmscyeTop)
            Call LinePt(FUDartPoint, ArmscyeTop, LegLength, SideDartAngle, ArmscyeBottom)
            LegLength = LINELENGTH(FUDartPoint, LArmMid)
            Call LinePt(FUDartPoint, LArmMid, LegLength, SideDartAngle, LArmMid)
            LegLength = LINELENGTH(FUDartPoint, FArmDepth)
            Call LinePt(FUDartPoint, FArmDepth, LegLength, SideDartAngle, FArmDepth)

            ArmscyeTop.X = ArmscyeBottom.X
            ArmscyeTop.Y = ArmscyeBottom.Y

            LegLength = LINELENGTH(FUDartPoint, UarmMid)
            Call LinePt(FUDartPoint, UarmMid, LegLength, SideDartAngle, UarmMid)
            LegLength = LINELENGTH(FUDartPoint, ShoulderPt)
            Call LinePt(FUDartPoint, ShoulderPt, LegLength, SideDartAngle, ShoulderPt)
            LegLength = LINELENGTH(FUDartPoint, ShoulderRight)
            Call LinePt(FUDartPoint, ShoulderRight, LegLength, SideDartAngle, ShoulderLeft)

            ' Here LiningNecklines runs after NeckPt and ShoulderPt have been read, unlike the
            ' other fronts.
            Call LiningNecklines(SideDartAngle, FrontFinLength, BackFinLength, BustAdj)

            ' Center panel: neck to the princess point, down through the dart point to the right
            ' waist leg, then along the waist to center front.
            Call AddLineBP(NeckPt, ShoulderRight)
            Call AddLineBP(ShoulderRight, FUDartPoint)
            Call AddLineBP(WaistRightDart, FUDartPoint)

            ' The notch marker is 0.25 past the waist leg, and the filled rectangles sit 2 along
            ' each princess leg from the dart point.
            dpP1.X = WaistRightDart.X + 0.25
            dpP1.Y = WaistRightDart.Y

            Call DrawNotch(WaistRightDart, dpP1)
            Call Locate(FUDartPoint, ShoulderRight, 2, P0)

            Call Locate(FUDartPoint, WaistRightDart, 2, P1)

            Call FilledRectangleMarking(P0)
            Call FilledRectangleMarking(P1)
            dpP0.X = 0
            dpP0.Y = FrontFinLength
            Call AddLineBP(dpP0, WaistRightDart)

            gActiveCAD.SetLayer(-1, 177)
            gActiveCAD.SetColor(-1, colFacingSideFront)

            ' The two arc lengths are stored globally in gdFArmTop and gdFArmBot, and their sum in
            ' gdFArmLength.
            Call AddLineBP(ShoulderLeft, ShoulderPt)
            Call AddArcBP(ShoulderPt, UarmMid, ArmscyeTop)
            gdFArmTop = LENGTHOFARC(ShoulderPt, UarmMid, ArmscyeTop)
            Call AddArcBP(ArmscyeBottom, LArmMid, FArmDepth)
            gdFArmBot = LENGTHOFARC(ArmscyeBottom, LArmMid, FArmDepth)
            gdFArmLength = gdFArmTop + gdFArmBot
            Call FilledRectangleMarking(ArmscyeTop)
            ' The side front's princess edge is an arc from 2 along toward ShoulderLeft, through
            ' 1.75 toward the waist leg, to 2 along it. Straight lines join the arc ends to
            ' ShoulderLeft and WaistLeftDart.
            Call Locate(FUDartPoint, ShoulderLeft, 2, P0)
            Call Locate(FUDartPoint, WaistLeftDart, 2, P1)
            Call Locate(FUDartPoint, WaistLeftDart, 1.75, P2)
            Call FilledRectangleMarking(P0)
            Call FilledRectangleMarking(P1)
            Call AddLineBP(ShoulderLeft, P0)
            Call AddLineBP(WaistLeftDart, P1)

            dpP1.X = WaistLeftDart.X - 0.25
            dpP1.Y = WaistLeftDart.Y
            Call DrawNotch(WaistLeftDart, dpP1)
            Call AddArcBP(P0, P2, P1)

            Call FilledRectangleMarking(P0)
            Call FilledRectangleMarking(P1)

            ' The side seam length is measured before the crop and WaistFit = 2 overrides below
            ' move FSideWaist.X. Belted fronts add BeltWidth only.
            If udtStyle.BeltedFront = True Then
                gdFSideseamLength = LINELENGTH(FArmDepth, FSideWaist) + udtSetting.BeltWidth
            Else

                gdFSideseamLength = LINELENGTH(FArmDepth, FSideWaist)
            End If


            Select Case udtStyleText.UStyle
                Case Is = "Fitted", "Slim", "Aline 6-Gore", "Aline 6-Gore"
                Case "Crop Top", "Cropped"
                    FSideWaist.X = FArmDepth.X

            End Select
            ' WaistFit 2 also makes the side seam vertical under the arm depth.
            If udtStyle.WaistFit = 2 Then
                FSideWaist.X = FArmDepth.X
            End If
            Call AddLineBP(FArmDepth, FSideWaist)
            Call AddLineBP(FSideWaist, WaistLeftDart)

            ' The grainline runs 3 in from the arm depth, from FArmDepth.Y to FrontFinLength + 3.
            dpP0.X = FArmDepth.X + 3
            dpP0.Y = FArmDepth.Y

            dpP1.X = FArmDepth.X + 3
            dpP1.Y = FrontFinLength + 3

            Call DrawGrainline(dpP0, dpP1)

            ' This variant calls PeplumFrontWaistDarts rather than the lining dart routine.
            If udtStyle.NumFTorsoDarts > 0 Then Call PeplumFrontWaistDarts(FUDartPoint, WaistRightDart, WaistLeftDart)

            ' Here the labels are drawn before the seams are added, the center panel's through
            ' DrawStyleText.
            dpP0.X = ShoulderRight.X + 2
            dpP0.Y = FArmDepth.Y - 1
            gsPieceName = "Front"
            Call DrawStyleText(dpP0, 129)
            dpP0.X = FArmDepth.X + 4
            dpP0.Y = FArmDepth.Y - 1
            gsPieceName = "Side Front"
            Call DrawText(dpP0, 177)

            If udtSetting.SeamAll > 0 Then Call AddSeams(129, colFacingFront, True)
            If udtSetting.SeamAll > 0 Then Call AddSeams(177, colFacingSideFront, True)

            ' The side front is separated with X = -4, then the shared darted back is drafted
            ' within this Try.
            dpP0.X = -4
            dpP0.Y = 0
            Call SeparatePieces(177, dpP0)
            Call LiningPeplumBack()
        Catch ex As Exception
            Dim MethodName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(MethodName, ex)

        End Try
    End Sub

End Module
