' Drafts the front and back pattern pieces for several fifteenth-century garments: a mid bodice, a
' princess-seamed kirtle, a houppelande and a late gown. Each Friend Sub reads measurements and
' settings, sets module-level points, calls shared calc and draw helpers in a fixed order, then
' labels, seams and separates its pieces. The front routines record globals such as
' gdFSideseamLength, and the matching back routines read them. For that reason a front should be
' drafted before its back. Center front sits at X = 0 and center back at X = -gdBodyWidth, so the
' back is drafted to the left of the front.
Option Strict Off
Option Explicit On

Module modFifteenStyles

    ''' <summary>
    ''' Module-level points and lengths are shared scratch state for all the routines below. A
    ''' routine that reads a field without assigning it first gets whatever the last routine left
    ''' there.
    ''' </summary>
    Dim CfHem As Point2d
    Dim CbHem As Point2d
    Dim CfWaistPt As Point2d
    Dim CfNeckPt As Point2d
    Dim SideFrontFinLength As Double
    Dim SideBackFinLength As Double
    Dim BLDartPoint As Point2d
    Dim BArmDepth As Point2d
    Dim BNeckPt As Point2d
    Dim FSideHem As Point2d
    Dim BSideHem As Point2d
    Dim BUDartPoint As Point2d
    Dim FArmDepth As Point2d

    Dim ArmscyeTop As Point2d
    Dim ArmscyeBottom As Point2d
    Dim ShoulderLeft As Point2d
    Dim ShoulderRight As Point2d

    Dim NeckPt As Point2d
    Dim ShoulderPt As Point2d
    Dim LArmMid As Point2d
    Dim UarmMid As Point2d

    Dim SideDartAngle As Double
    Dim SideDartCenter As Point2d
    Dim SideDartPt As Point2d
    Dim SideTop As Point2d
    Dim SideBottom As Point2d

    Dim WaistLeftDart As Point2d
    Dim WaistRightDart As Point2d

    Dim CbWaistPt As Point2d
    Dim BChest As Double
    Dim BSideWaist As Point2d

    Dim dpP0 As Point2d
    Dim dpP1 As Point2d

    Dim FChest As Double
    Dim Depth As Double

    Dim FWaist As Double
    Dim FSideWaist As Point2d
    Dim FUDartPoint As Point2d
    Dim LegLength As Double

    Dim CbNeckPt As Point2d
    Dim P0 As Point2d
    Dim P1 As Point2d
    Dim P2 As Point2d

    Dim FrontFinLength As Double
    Dim BackFinLength As Double
    Dim FWDart As Double
    Dim FHip As Double
    Dim BHip As Double
    Dim dAngle As Double
    Dim BustAdj As Double
    Dim BWaist As Double
    Dim FExtension As Double
    Dim BExtension As Double
    Dim BWDart As Double
    Dim FLDartPoint As Point2d

    ''' <summary>
    ''' The layer number and colour are passed to GetLayer with a layer index and later handed to
    ''' the sheath skirt routines.
    ''' </summary>
    Dim iLayerNum As Integer
    Dim colLayerColor As Color


    Friend Sub FifteenMidBodiceFront()
        'DESCRIPTION:   Draw a Fifteenth Century Mid Bodice Front

        Try

            ' Layer index 1 is used for front pieces and 2 for back pieces throughout this module.
            GetLayer(iLayerNum, colLayerColor, 1)

            GetChest(FChest, BChest)

            CalcNeckline()

            CalcNeckShoulderPoints(0)


            GetFrontDartPoint(FUDartPoint, FLDartPoint)

            ' CInt rounds RaiseWaist to a whole number using VB's round-half-to-even rule, so 2.5
            ' becomes 2 and 3.5 becomes 4.
            FrontFinLength = CInt(udtSetting.RaiseWaist)
            BackFinLength = CInt(udtSetting.RaiseWaist)

            Depth = udtMeas.Cf / 3 * 2
            Depth = udtMeas.Cb / 2 * 1


            ' The underarm point lies FChest to the left of center front and is dropped by
            ' Armdrop; for example, FChest 9 gives X = -9.
            FArmDepth.X = -FChest
            FArmDepth.Y = Depth - udtSetting.Armdrop

            ' The side waist is moved 1 unit back toward center front from the underarm X, so -9
            ' becomes -8. This slightly narrows the bodice at the waist.
            FSideWaist.X = FArmDepth.X + 1
            FSideWaist.Y = FrontFinLength

            CfWaistPt.X = 0
            CfWaistPt.Y = FrontFinLength


            CalcFrontShoulderPt(NeckPt, ShoulderPt)

            CalcFrontArmhole(FArmDepth, UarmMid, ArmscyeTop, LArmMid, ArmscyeBottom)

            AddLineBP(CfWaistPt, NeckPt)

            ' The front neck length is measured from the waist point, because this bodice runs its
            ' center-front line straight from the waist to NeckPt.
            gdFNeckLength = LINELENGTH(CfWaistPt, NeckPt)

            DrawFrontShoulderLine(NeckPt, ShoulderPt, ShoulderRight, ShoulderLeft)

            DrawFrontArmhole(NeckPt, ShoulderPt, FChest, FArmDepth, UarmMid, ArmscyeTop, ArmscyeBottom, LArmMid)

            AddLineBP(FArmDepth, FSideWaist)

            AddLineBP(CfWaistPt, FSideWaist)

            ' The empire waist length is stored only when the waist is raised; otherwise the
            ' global keeps its previous value.
            If udtSetting.RaiseWaist > 0 Then
                gdEmpireFWaistLength = LINELENGTH(CfWaistPt, FSideWaist)
            End If

            ' The side waist point is copied into the global gdpFSideWaist so it stays available
            ' after this routine returns.
            gdpFSideWaist.X = FSideWaist.X
            gdpFSideWaist.Y = FSideWaist.Y

            gdFSideseamLength = LINELENGTH(FArmDepth, FSideWaist)


            ' The label anchor sits 4 units left of center front and 3 units beyond the waist
            ' along Y.
            dpP0.X = -4
            dpP0.Y = CfWaistPt.Y + 3

            gsPieceName = "Bodice Front"
            DrawStyleText(dpP0, 100)

            If udtSetting.SeamAll > 0 Then
                AddSeams(100, colUFront, True)
            End If

        Catch ex As Exception
            ' Any error reports the name of the current method, obtained by reflection, to
            ' GeneralError, and the draft stops at the failing step.
            Dim strMethod As String = System.Reflection.MethodBase.GetCurrentMethod.Name
            Call GeneralError(strMethod, ex)
        End Try

    End Sub
    Friend Sub FifteenMidBodiceBack()
        'DESCRIPTION:   Draw a Fifteenth Century Mid Bodice Back

        GetLayer(iLayerNum, colLayerColor, 2)

        ' The back takes its waist height from RaiseWaist, rounded in the same way as the front's.
        BackFinLength = CInt(udtSetting.RaiseWaist)

        GetChest(FChest, BChest)

        GetWaist(FWaist, BWaist)

        CalcNeckShoulderPoints(0)

        Depth = udtMeas.Cb / 2 * 1

        ' The back underarm is measured from center back. With gdBodyWidth 20 and BChest 8, it
        ' lands at X = -12.
        BArmDepth.X = -(gdBodyWidth - BChest)
        BArmDepth.Y = Depth - udtSetting.Armdrop

        BSideWaist.X = -(gdBodyWidth - BWaist)
        BSideWaist.Y = BackFinLength

        CbNeckPt.X = -gdBodyWidth
        ' The center-back neck is fixed 3 units along Y rather than derived from a measurement.
        CbNeckPt.Y = 3

        CbWaistPt.X = -gdBodyWidth
        CbWaistPt.Y = BackFinLength

        BNeckPt.X = gdpBNeckPt.X
        BNeckPt.Y = gdpBNeckPt.Y

        ShoulderPt.X = gdpBShldPt.X
        ShoulderPt.Y = gdpBShldPt.Y

        ' Only the X coordinate of the global back side waist is updated here.
        gdpBSideWaist.X = BSideWaist.X
        AddLineBP(CbNeckPt, CbWaistPt)
        RectangleMarking(CbNeckPt)
        gdCBLength = LINELENGTH(CbNeckPt, CbWaistPt)

        AddLineBP(CbNeckPt, BNeckPt)
        gdBNeckLength = LINELENGTH(CbNeckPt, BNeckPt)

        DrawBackShoulderLine(BNeckPt, ShoulderPt)

        CalcBackArmhole(ShoulderPt, BArmDepth, UarmMid, ArmscyeTop, LArmMid, ArmscyeBottom)
        DrawBackArmhole(BNeckPt, ShoulderPt, BArmDepth, UarmMid, ArmscyeTop, LArmMid)

        AddLineBP(BArmDepth, BSideWaist)

        AddLineBP(CbWaistPt, BSideWaist)

        If udtSetting.RaiseWaist > 0 Then
            gdEmpireBWaistLength = LINELENGTH(CbWaistPt, BSideWaist)
        End If


        dpP0.X = -(gdBodyWidth - 4)
        ' CfWaistPt is not assigned in this routine, so the label height comes from whatever value
        ' the field holds, which FifteenMidBodiceFront sets.
        dpP0.Y = CfWaistPt.Y + 3


        gsPieceName = "Bodice Back"
        DrawText(dpP0, 104)


        If udtSetting.SeamAll > 0 Then
            AddSeams(104, colUBack, True)
        End If
        ' The whole back piece is shifted 5 units left. Whatever dpP0.X holds after SeparatePieces
        ' is then recorded as both the sloper and the back offset.
        dpP0.X = -5
        dpP0.Y = 0
        SeparatePieces(104, dpP0)
        gdSloperXOffset = dpP0.X
        gdBackXOffset = dpP0.X

    End Sub

    Friend Sub FifteenKirtlePrincessFront()
        'DESCRIPTION:   Draw a Fifteenth Century Princess Kirtle Front

        Try

            GetLayer(iLayerNum, colLayerColor, 1)

            ' GetSkirtFinLength fills four hem lengths at once; this routine uses FrontFinLength.
            GetSkirtFinLength(FrontFinLength, BackFinLength, SideFrontFinLength, SideBackFinLength)

            BustCupAdjustment(BustAdj)

            GetChest(FChest, BChest)

            GetWaist(FWaist, BWaist)

            GetHip(FHip, BHip)

            GetExtensions(FExtension, BExtension)

            GetFrontDartPoint(FUDartPoint, FLDartPoint)

            FWDart = GetFrontDartWidth(FWaist, FHip)

            Depth = udtMeas.Cf / 3 * 2

            ' The side bust dart geometry fills SideTop, SideBottom, FSideWaist and the dart
            ' center and point. The angle between the dart legs, taken at FUDartPoint, is then
            ' measured for the pivot steps below.
            CalcSheathSideBustDart(SideTop, SideBottom, FSideWaist, FArmDepth, SideDartCenter, SideDartPt)

            SideDartAngle = CalcAngle(FUDartPoint, SideTop, SideBottom)

            ' The underarm is moved along Y by twice the bust cup adjustment, the same amount
            ' added to the neck depth below.
            FArmDepth.Y = FArmDepth.Y + (BustAdj * 2)

            ' The waist dart is split evenly about the dart point. For example, FUDartPoint.X = -4
            ' and FWDart = 2 put the legs at X = -3 and -5 on the waist line Y = 0.
            WaistRightDart.X = FUDartPoint.X + FWDart / 2
            WaistRightDart.Y = 0

            WaistLeftDart.X = FUDartPoint.X - FWDart / 2
            WaistLeftDart.Y = 0


            CfNeckPt.X = 0
            ' Neck height is the center-front length minus the neck depth plus twice BustAdj. For
            ' example, 15 - 6 + 2*0.5 gives 10.
            CfNeckPt.Y = udtMeas.Cf - udtSetting.FNeckDepth + (BustAdj * 2)
            ' If the neck would fall below the dart point, it is placed 2 units above it. A dart
            ' point at Y 11 therefore moves the neck to 13.
            If CfNeckPt.Y < FUDartPoint.Y Then CfNeckPt.Y = FUDartPoint.Y + 2

            CalcNeckline()

            CalcNeckShoulderPoints(BustAdj)

            DrawCenterFront(SideDartAngle, FrontFinLength, FExtension, 100, colUFront)

            CalcFrontShoulderPt(NeckPt, ShoulderPt)

            CalcFrontArmhole(FArmDepth, UarmMid, ArmscyeTop, LArmMid, ArmscyeBottom)

            ' The shoulder dart leg is placed past the middle of the shoulder line by
            ' ShoulderDartPos. A shoulder of length 5 with a position of 0.5 puts it 3 units from
            ' the neck.
            LegLength = LINELENGTH(NeckPt, ShoulderPt)
            LegLength = (LegLength / 2) + udtSetting.ShoulderDartPos
            Locate(NeckPt, ShoulderPt, LegLength, ShoulderRight)

            ' Each armhole and shoulder point is measured for its distance from FUDartPoint and
            ' passed with SideDartAngle to LinePt. That moves it about the dart point by the
            ' side-dart angle. Some results are written back into the same variable.
            LegLength = LINELENGTH(FUDartPoint, ArmscyeTop)
            LinePt(FUDartPoint, ArmscyeTop, LegLength, SideDartAngle, ArmscyeBottom)

            LegLength = LINELENGTH(FUDartPoint, LArmMid)
            LinePt(FUDartPoint, LArmMid, LegLength, SideDartAngle, LArmMid)

            LegLength = LINELENGTH(FUDartPoint, FArmDepth)
            LinePt(FUDartPoint, FArmDepth, LegLength, SideDartAngle, FArmDepth)

            ' The moved top armhole point was stored in ArmscyeBottom, so both names now hold the
            ' same moved point.
            ArmscyeTop.X = ArmscyeBottom.X
            ArmscyeTop.Y = ArmscyeBottom.Y

            LegLength = LINELENGTH(FUDartPoint, UarmMid)
            LinePt(FUDartPoint, UarmMid, LegLength, SideDartAngle, UarmMid)

            LegLength = LINELENGTH(FUDartPoint, ShoulderPt)
            LinePt(FUDartPoint, ShoulderPt, LegLength, SideDartAngle, ShoulderPt)

            LegLength = LINELENGTH(FUDartPoint, ShoulderRight)
            ' The moved shoulder dart leg goes into ShoulderLeft while ShoulderRight stays on the
            ' unmoved line. The two together form the dart's legs at the shoulder.
            LinePt(FUDartPoint, ShoulderRight, LegLength, SideDartAngle, ShoulderLeft)

            ' ShoulderRight is pulled in to 2 units from the dart point and then set 1 unit short
            ' of the neck height. The princess seam therefore meets the neckline just below the
            ' neck point.
            Locate(FUDartPoint, ShoulderRight, 2, ShoulderRight)

            ShoulderRight.Y = CfNeckPt.Y - 1

            dpP1.X = CfNeckPt.X - 0.25
            dpP1.Y = CfNeckPt.Y


            ' The neck-to-seam curve starts at center front, with its control point offset 0.25 in
            ' X to give the curve its starting direction.
            AddArcBP(CfNeckPt, dpP1, ShoulderRight)
            AddLineBP(ShoulderRight, FUDartPoint)
            AddLineBP(FUDartPoint, WaistRightDart)

            dpP1.X = WaistRightDart.X + 0.25
            dpP1.Y = WaistRightDart.Y

            DrawNotch(WaistRightDart, dpP1)

            'draw right dart and answer point
            Locate(FUDartPoint, ShoulderRight, 2, P0)
            ' Match points 2 units from the dart point mark where the front panel's seam joins the
            ' side panel.
            Locate(FUDartPoint, WaistRightDart, 2, P1)
            FilledRectangleMarking(P0)
            FilledRectangleMarking(P1)

            ' Layer 7 holds the side front piece, which carries the moved shoulder, armhole and
            ' lower dart leg.
            GetLayer(iLayerNum, colLayerColor, 7)

            AddLineBP(ShoulderLeft, ShoulderPt)

            DrawUpperFrontArmhole(NeckPt, ShoulderPt, UarmMid, ArmscyeTop)

            DrawLowerFrontArmhole(ArmscyeBottom, FArmDepth, LArmMid)

            ' On the side front, P0 and P1 lie 2 units out on each dart leg and P2 lies 1.75 out
            ' on the waist leg. The arc through them replaces the sharp dart tip.
            Locate(FUDartPoint, ShoulderLeft, 2, P0)
            Locate(FUDartPoint, WaistLeftDart, 2, P1)
            Locate(FUDartPoint, WaistLeftDart, 1.75, P2)
            FilledRectangleMarking(P0)
            FilledRectangleMarking(P1)

            AddLineBP(ShoulderLeft, P0)
            AddLineBP(WaistLeftDart, P1)


            dpP1.X = WaistLeftDart.X - 0.25
            dpP1.Y = WaistLeftDart.Y

            DrawNotch(WaistLeftDart, dpP1)


            AddArcBP(P0, P2, P1)

            FilledRectangleMarking(P0)
            FilledRectangleMarking(P1)

            ' The side seam length is stored before the line is drawn; the back routine matches
            ' its own side seam to this value.
            gdFSideseamLength = LINELENGTH(FArmDepth, FSideWaist)
            AddLineBP(FArmDepth, FSideWaist)

            ' The grainline runs parallel to the side seam, 3 units in from the underarm, down to
            ' 3 units past the hem length.
            dpP0.X = FArmDepth.X + 3
            dpP0.Y = FArmDepth.Y

            dpP1.X = FArmDepth.X + 3
            dpP1.Y = FrontFinLength + 3

            DrawGrainline(dpP0, dpP1)

            HistoricDrawSheathPrincessFrontSkirt(FUDartPoint, WaistRightDart, WaistLeftDart, FSideWaist, FHip)

            dpP0.X = ShoulderRight.X + 2
            dpP0.Y = FArmDepth.Y - 1
            gsPieceName = "Front"
            DrawStyleText(dpP0, 100)

            dpP0.X = FArmDepth.X + 4
            dpP0.Y = FArmDepth.Y - 1
            gsPieceName = "Side Front"
            DrawText(dpP0, 102)

            If udtSetting.SeamAll > 0 Then
                AddSeams(100, colUFront, True)
                AddSeams(102, colUSFront, True)
            End If

            ' The side front is shifted left by HemFlare so its flared skirt does not overlap the
            ' front piece.
            dpP0.X = -udtSetting.HemFlare
            dpP0.Y = 0

            SeparatePieces(102, dpP0)

        Catch ex As Exception
            Dim strMethod As String = System.Reflection.MethodBase.GetCurrentMethod.Name
            Call GeneralError(strMethod, ex)
        End Try

    End Sub

    Friend Sub FifteenKirtlePrincessBack()
        'DESCRIPTION:   Draw a Fifteenth Century Princess Kirtle Back

        GetLayer(iLayerNum, colLayerColor, 2)


        GetSkirtFinLength(FrontFinLength, BackFinLength, SideFrontFinLength, SideBackFinLength)

        GetBackDartPoint(BUDartPoint, BLDartPoint)


        GetChest(FChest, BChest)

        GetWaist(FWaist, BWaist)

        GetHip(FHip, BHip)

        ' The back waist dart width is derived from waist and hip and split evenly about
        ' BUDartPoint below, in the same way as on the front.
        BWDart = GetBackDartWidth(BWaist, BHip)

        Depth = udtMeas.Cf / 3 * 2

        BArmDepth.X = -(gdBodyWidth - BChest)
        BArmDepth.Y = Depth

        ' The back side point uses the hip less 0.75. With gdBodyWidth 20 and BHip 10, it sits at
        ' X = -10.75 on the waist line.
        BSideWaist.X = -(gdBodyWidth - (BHip - 0.75))
        BSideWaist.Y = 0

        WaistLeftDart.X = BUDartPoint.X - BWDart / 2
        WaistLeftDart.Y = 0

        WaistRightDart.X = BUDartPoint.X + BWDart / 2
        WaistRightDart.Y = 0

        CbNeckPt.X = -gdBodyWidth
        CbNeckPt.Y = udtMeas.Cb - udtSetting.BNeckDepth

        CalcNeckline()

        CalcNeckShoulderPoints(BustAdj)

        DrawCenterBack(BackFinLength, BExtension, 104, colUBack)

        ' This clamp runs after CalcNeckline and DrawCenterBack, so those calls see the unclamped
        ' neck height. Only the arc and the shoulder point below use the clamped one.
        If CbNeckPt.Y < BUDartPoint.Y Then CbNeckPt.Y = BUDartPoint.Y + 2

        ' The back underarm is recalculated from the front side seam length recorded by the front
        ' routine, so the two side seams can match.
        CalcBackArmDepth(gdFSideseamLength, BSideWaist, BArmDepth)

        ' CalcBackShoulderDarts supplies the global shoulder, neck and dart points read in the
        ' next lines and again when the dart stitch lines are drawn.
        CalcBackShoulderDarts()


        ShoulderPt.X = gdpBShldPt.X
        ShoulderPt.Y = gdpBShldPt.Y

        BNeckPt.X = gdpBNeckPt.X
        BNeckPt.Y = gdpBNeckPt.Y


        CalcBackArmhole(ShoulderPt, BArmDepth, UarmMid, ArmscyeTop, LArmMid, ArmscyeBottom)

        dpP1.X = BUDartPoint.X
        dpP1.Y = BUDartPoint.Y + 0.25

        ' ShoulderLeft is placed 2 units along the curve running from the shoulder dart point to
        ' BUDartPoint, then set 1 unit past the center-back neck height.
        LocatePtArc(gdpBShoulderDtPt, dpP1, BUDartPoint, 2, ShoulderLeft)

        ShoulderLeft.Y = CbNeckPt.Y + 1

        dpP1.X = CbNeckPt.X + 0.25
        dpP1.Y = CbNeckPt.Y


        AddArcBP(CbNeckPt, dpP1, ShoulderLeft)

        AddLineBP(BUDartPoint, ShoulderLeft)

        AddLineBP(BUDartPoint, WaistLeftDart)
        FilledCircleMarking(BUDartPoint)
        dpP0.X = WaistLeftDart.X - 0.25
        dpP0.Y = WaistLeftDart.Y
        DrawNotch(WaistLeftDart, dpP0)

        ' Layer 8 holds the side back piece with the right dart stitch lines and the armhole.
        GetLayer(iLayerNum, colLayerColor, 8)

        'Stitch lines right dart
        AddLineBP(gdpBShoulderDtPt, gdpRightBackDt)
        AddLineBP(ShoulderPt, gdpRightBackDt)

        DrawBackArmhole(BNeckPt, ShoulderPt, BArmDepth, UarmMid, ArmscyeTop, LArmMid)

        AddLineBP(BUDartPoint, WaistRightDart)

        dpP1.X = BUDartPoint.X
        dpP1.Y = BUDartPoint.Y + 0.25

        AddArcBP(gdpBShoulderDtPt, dpP1, BUDartPoint)

        FilledCircleMarking(BUDartPoint)


        dpP0.X = WaistRightDart.X + 0.25
        dpP0.Y = WaistRightDart.Y
        DrawNotch(WaistRightDart, dpP0)

        AddLineBP(BArmDepth, BSideWaist)

        dpP0.X = BArmDepth.X - 3
        dpP0.Y = BArmDepth.Y

        dpP1.X = BArmDepth.X - 3
        dpP1.Y = BackFinLength + udtSetting.TrainLength

        DrawGrainline(dpP0, dpP1)

        HistoricDrawSheathPrincessBackSkirt(BUDartPoint, WaistRightDart, WaistLeftDart, BSideWaist, BHip)

        dpP0.X = -(gdBodyWidth - 1)
        dpP0.Y = Depth
        gsPieceName = "Back"
        DrawText(dpP0, 104)


        dpP0.X = BUDartPoint.X + 2
        dpP0.Y = BUDartPoint.Y + 1
        gsPieceName = "Side Back"
        DrawText(dpP0, 105)

        If udtSetting.SeamAll > 0 Then
            AddSeams(104, colUBack, True)
            AddSeams(105, colUSBack, True)
        End If

        ' The side back is shifted by twice HemFlare and the back by a further 20. With HemFlare 3
        ' and dpP0 unchanged by SeparatePieces, the offsets are -6 and -26.
        dpP0.X = -udtSetting.HemFlare * 2
        dpP0.Y = 0

        SeparatePieces(105, dpP0)

        gdSideBackXOffset = dpP0.X

        dpP0.X = dpP0.X - 20

        SeparatePieces(104, dpP0)

        gdBackXOffset = dpP0.X
    End Sub
    Friend Sub HouppelandeFront()
        'DESCRIPTION:   Draw a Fifteenth Century Houppelande Front

        Try

            ' The body-side flag is reset to 0 before this style draws.
            giFBodySide = 0

            GetLayer(iLayerNum, colLayerColor, 1)

            GetSkirtFinLength(FrontFinLength, BackFinLength, SideFrontFinLength, SideBackFinLength)
            GetChest(FChest, BChest)

            GetFrontDartPoint(FUDartPoint, FLDartPoint)

            Depth = udtMeas.Cf / 3 * 2

            BackFinLength = BackFinLength - udtSetting.TrainLength


            ' The side seam starts straight below the underarm at the hem length, before the flare
            ' is applied.
            FArmDepth.X = -FChest
            FArmDepth.Y = Depth - udtSetting.Armdrop

            FSideHem.X = FArmDepth.X
            FSideHem.Y = FrontFinLength

            CfHem.X = 0
            CfHem.Y = FrontFinLength

            DrawNecklineFront(0, FrontFinLength, BustAdj, 100, colUFront)

            CalcFrontShoulderPt(NeckPt, ShoulderPt)

            CalcFrontArmhole(FArmDepth, UarmMid, ArmscyeTop, LArmMid, ArmscyeBottom)

            DrawFrontShoulderLine(NeckPt, ShoulderPt, ShoulderRight, ShoulderLeft)

            DrawFrontArmhole(NeckPt, ShoulderPt, FChest, FArmDepth, UarmMid, ArmscyeTop, ArmscyeBottom, LArmMid)

            LegLength = LINELENGTH(FArmDepth, FSideHem)
            ' HemFlare is converted to an angle for this seam, and the hem end is turned by it
            ' while keeping the seam's length. The sign is opposite to the one used in
            ' HouppelandeBack.
            dAngle = INCHtoRAD(FArmDepth, FSideHem, udtSetting.HemFlare)
            LinePt(FArmDepth, FSideHem, LegLength, -dAngle, FSideHem)
            AddLineBP(FArmDepth, FSideHem)

            ' The length is measured after flaring, so the back hem can be matched to the final
            ' front seam.
            gdFSideseamLength = LINELENGTH(FArmDepth, FSideHem)

            ' The hem curve leaves center front with a control point 0.25 toward the side and ends
            ' at the flared side hem.
            dpP1.X = CfHem.X - 0.25
            dpP1.Y = CfHem.Y
            AddArcBP(CfHem, dpP1, FSideHem)

            If udtSetting.SeamAll > 0 Then
                AddSeams(100, colUFront, True)
            End If

            dpP0.X = FArmDepth.X + 4
            dpP0.Y = FArmDepth.Y

            gsPieceName = "Front"
            DrawStyleText(dpP0, 100)

        Catch ex As Exception
            Dim strMethod As String = System.Reflection.MethodBase.GetCurrentMethod.Name
            Call GeneralError(strMethod, ex)
        End Try

    End Sub

    Friend Sub HouppelandeBack()
        'DESCRIPTION:   Draw a Fifteenth Century Houppelande Back


        giBBodySide = 0

        GetLayer(iLayerNum, colLayerColor, 2)

        GetSkirtFinLength(FrontFinLength, BackFinLength, SideFrontFinLength, SideBackFinLength)
        GetChest(FChest, BChest)

        ' The back hem length is replaced by the negated sum of FinLength and TrainLength. For
        ' example, 40 and 10 give -50.
        BackFinLength = -(udtSetting.FinLength + udtSetting.TrainLength)

        DrawNecklineBack(BackFinLength, 104, colUBack)

        Depth = udtMeas.Cf / 3 * 2

        BArmDepth.X = -(gdBodyWidth - BChest)
        BArmDepth.Y = Depth - udtSetting.Armdrop

        BSideHem.X = BArmDepth.X
        BSideHem.Y = BackFinLength

        CbHem.X = -gdBodyWidth
        CbHem.Y = BackFinLength


        ShoulderPt.X = gdpBShldPt.X
        ShoulderPt.Y = gdpBShldPt.Y

        BNeckPt.X = gdpBNeckPt.X
        BNeckPt.Y = gdpBNeckPt.Y

        DrawBackShoulderLine(BNeckPt, ShoulderPt)

        CalcBackArmhole(ShoulderPt, BArmDepth, UarmMid, ArmscyeTop, LArmMid, ArmscyeBottom)

        DrawBackArmhole(BNeckPt, ShoulderPt, BArmDepth, UarmMid, ArmscyeTop, LArmMid)

        LegLength = LINELENGTH(BArmDepth, BSideHem)
        dAngle = INCHtoRAD(BArmDepth, BSideHem, udtSetting.HemFlare)
        LinePt(BArmDepth, BSideHem, LegLength, dAngle, BSideHem)

        ' After flaring, the back side hem is set to the front side seam length measured from the
        ' underarm, so both side seams sew to equal length.
        Locate(BArmDepth, BSideHem, gdFSideseamLength, BSideHem)


        AddLineBP(BArmDepth, BSideHem)

        dpP1.X = CbHem.X + 0.25
        dpP1.Y = CbHem.Y

        AddArcBP(CbHem, dpP1, BSideHem)

        If udtSetting.SeamAll > 0 Then
            AddSeams(104, colUBack, True)
        End If

        dpP0.X = -(gdBodyWidth - 3)
        dpP0.Y = Depth + 2

        gsPieceName = "Back"
        DrawText(dpP0, 104)

        dpP0.X = -udtSetting.HemFlare * 2
        dpP0.Y = 0

        SeparatePieces(104, dpP0)

        gdBackXOffset = dpP0.X

    End Sub
    Friend Sub FifteenLateGownFront()
        'DESCRIPTION:   Draw a Fifteenth Century Late Gown Front

        Try

            giFBodySide = 0

            GetLayer(iLayerNum, colLayerColor, 1)

            GetSkirtFinLength(FrontFinLength, BackFinLength, SideFrontFinLength, SideBackFinLength)

            BustCupAdjustment(BustAdj)

            GetChest(FChest, BChest)

            GetWaist(FWaist, BWaist)

            GetHip(FHip, BHip)

            ' The side waist is derived from chest, waist and hip before the side bust dart is
            ' calculated, because the dart calculation takes FSideWaist as an input.
            GetFrontSideWaist(FChest, FWaist, FHip, FSideWaist)

            GetFrontDartPoint(FUDartPoint, FLDartPoint)

            CalcSheathSideBustDart(SideTop, SideBottom, FSideWaist, FArmDepth, SideDartCenter, SideDartPt)

            SideDartAngle = CalcAngle(FUDartPoint, SideTop, SideBottom)

            DrawNecklineFront(SideDartAngle, FrontFinLength, BustAdj, 100, colUFront)

            CalcFrontShoulderPt(NeckPt, ShoulderPt)

            CalcFrontArmhole(FArmDepth, UarmMid, ArmscyeTop, LArmMid, ArmscyeBottom)

            DrawFrontShoulderLine(NeckPt, ShoulderPt, ShoulderRight, ShoulderLeft)

            DrawFrontArmhole(NeckPt, ShoulderPt, FChest, FArmDepth, UarmMid, ArmscyeTop, ArmscyeBottom, LArmMid)

            ' The upper darts are drawn after the armhole because they use the shoulder and
            ' armhole points that the armhole routine sets.
            DrawFrontUpperDarts(NeckPt, FUDartPoint, SideTop, SideBottom, ShoulderLeft, ShoulderRight, ArmscyeTop, ArmscyeBottom, SideDartCenter, SideDartPt, FArmDepth, FSideWaist)

            DrawSheathFrontSideseam(FArmDepth, SideTop, SideBottom, FSideWaist)

            DrawSheathFrontSkirt(FSideWaist, FHip, iLayerNum, colLayerColor)

            If udtSetting.SeamAll > 0 Then
                AddSeams(100, colUFront, True)
            End If

            dpP0.X = FArmDepth.X + 4
            dpP0.Y = FArmDepth.Y
            gsPieceName = "Front"
            DrawStyleText(dpP0, 100)

        Catch ex As Exception
            Dim strMethod As String = System.Reflection.MethodBase.GetCurrentMethod.Name
            Call GeneralError(strMethod, ex)
        End Try

    End Sub
    Friend Sub FifteenLateGownBack()
        'DESCRIPTION:   Draw a Fifteenth Century Late Gown Back

        giBBodySide = 0

        GetLayer(iLayerNum, colLayerColor, 2)

        GetSkirtFinLength(FrontFinLength, BackFinLength, SideFrontFinLength, SideBackFinLength)

        GetChest(FChest, BChest)

        GetWaist(FWaist, BWaist)

        GetHip(FHip, BHip)

        GetBackSideWaist(BChest, BWaist, BHip, BSideWaist)

        DrawNecklineBack(BackFinLength, 104, colUBack)

        ' This back takes its armhole depth as half the center-back length rather than from Cf.
        Depth = udtMeas.Cb / 2

        BArmDepth.X = -(gdBodyWidth - BChest)
        BArmDepth.Y = Depth

        ' As on the kirtle back, the underarm is refitted to the stored front side seam length.
        CalcBackArmDepth(gdFSideseamLength, BSideWaist, BArmDepth)

        ShoulderPt.X = gdpBShldPt.X
        ShoulderPt.Y = gdpBShldPt.Y

        BNeckPt.X = gdpBNeckPt.X
        BNeckPt.Y = gdpBNeckPt.Y

        DrawBackShoulderLine(BNeckPt, ShoulderPt)

        CalcBackArmhole(ShoulderPt, BArmDepth, UarmMid, ArmscyeTop, LArmMid, ArmscyeBottom)

        DrawBackArmhole(BNeckPt, ShoulderPt, BArmDepth, UarmMid, ArmscyeTop, LArmMid)

        AddLineBP(BArmDepth, BSideWaist)

        DrawSheathBackSkirt(BSideWaist, BHip, iLayerNum, colLayerColor)

        If udtSetting.SeamAll > 0 Then
            AddSeams(104, colUBack, True)
        End If

        dpP0.X = -(gdBodyWidth - 3)
        dpP0.Y = Depth + 2

        gsPieceName = "Back"
        DrawText(dpP0, 104)

        ' A HemlineSweep of 2 shifts the back by twice HemFlare; any other value shifts it by the
        ' front hip width. For example, HemFlare 4 gives -8, and FHip 11 gives -11.
        Select Case udtStyle.HemlineSweep
            Case 2
                dpP0.X = -udtSetting.HemFlare * 2
                dpP0.Y = 0
            Case Else
                dpP0.X = -FHip
                dpP0.Y = 0
        End Select

        SeparatePieces(104, dpP0)

        gdBackXOffset = dpP0.X
    End Sub

End Module
