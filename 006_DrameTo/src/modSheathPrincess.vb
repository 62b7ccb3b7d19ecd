' Drafts a shoulder-princess sheath pattern on the CAD surface: the front routine draws the front
' on layer 0 and the side front on layer 2, and the back routine draws the back on layer 1 and the
' side back on layer 3. Each routine then adds seams and moves its pieces apart. Measurements come
' from shared helpers into module-level fields that both routines overwrite. The front must run
' first, because it sets gdFSideseamLength, which the back uses to place its arm depth. Front
' errors go to GeneralError, but the back has no handler, so its exceptions reach the caller.
Option Explicit On

Module modSheathPrincess

    ''' <summary>
    ''' These points and measures hold working geometry between helper calls and are reused, not
    ''' reset, by the other routine.
    ''' </summary>
    Private ArmShelf As Double
    Private BLDartPoint, FUDartPoint, BArmDepth As Point2d
    Private BackFinLength As Double
    Private BUDartPoint, UarmMid, ArmscyeTop, BNeckPt As Point2d
    Private SideDartAngle As Double
    Private FArmDepth As Point2d
    Private ArmscyeBottom, ShoulderLeft, ShoulderRight As Point2d
    Private NeckPt, ShoulderPt, WaistRightDart As Point2d
    Private WaistLeftDart, LArmMid As Point2d
    Private SideTop, SideBottom, BSideWaist, SideDartCenter, SideDartPt As Point2d
    Private FWDart, FHip, BHip As Double
    Private dpP0, dpP1 As Point2d
    Private FChest, Depth, Chest, BChest As Double
    Private FWaist As Double
    Private FSideWaist As Point2d
    Private LegLength As Double
    Private P0, P1, P2 As Point2d
    Private FrontFinLength, BWDart, BustAdj, BWaist As Double

    Friend Sub SheathShoulderPrincessFront()

        Dim dRotation As Double
        Dim iArmType As Integer

        Try
            gActiveCAD.SetLayer(-1, 0)
            gActiveCAD.SetColor(-1, colUFront)

            GetSkirtFinLength(FrontFinLength, BackFinLength)
            BustCupAdjustment(BustAdj)
            GetChest(FChest, BChest)
            GetWaist(FWaist, BWaist)
            GetHip(FHip, BHip)
            FWDart = GetFrontDartWidth(FWaist, FHip)

            ' Two thirds of Cf, e.g. Cf 15 gives 10; the back uses it as its starting arm depth
            ' height.
            Depth = udtMeas.Cf / 3 * 2
            Chest = udtMeas.FWidth / 2 + gdDesignEase - 0.25 + udtSetting.FChestWidth
            ' The arm shelf is 15% of the gap between FChest and the width-based Chest, with a
            ' floor of 0.25: 12 and 8 give 0.6, while 10 and 9 give 0.15, raised to 0.25.
            ArmShelf = Math.Abs((FChest - Chest) * 0.15)
            If ArmShelf < 0.25 Then
                ArmShelf = 0.25
            End If

            'side dart center on front (bust)
            CalcSheathSideBustDart(FUDartPoint, SideTop, SideBottom, FSideWaist, FArmDepth, SideDartCenter, SideDartPt)
            ' The angle at FUDartPoint between the side dart legs; LinePt uses it below to produce
            ' the side front copies of points.
            SideDartAngle = CalcAngle(FUDartPoint, SideTop, SideBottom)

            'adjust the armdepth
            FArmDepth.y = FArmDepth.y + BustAdj * 2

            'side waist dart(front)
            WaistRightDart.x = FUDartPoint.x + (FWDart / 2)
            WaistRightDart.y = 0
            ' The dart legs sit half the dart width either side of the apex x on the waist line y
            ' = 0: apex x 4 with a 1-unit dart gives 4.5 and 3.5.
            WaistLeftDart.x = FUDartPoint.x - (FWDart / 2)
            WaistLeftDart.y = 0

            ' With WaistFit 3, the side waist is pulled under the arm depth point; after the side
            ' seam length is measured, it is set equal to that point.
            If udtStyle.WaistFit = 3 Then
                FSideWaist.x = FArmDepth.x
            End If

            SheathNecklines(FrontFinLength, BackFinLength, BustAdj, dRotation)

            NeckPt.x = gdpFNeckPt.x
            NeckPt.y = gdpFNeckPt.y

            'calculate front shoulder line 
            ShoulderPt.x = gdpFShldPt.x
            ShoulderPt.y = gdpFShldPt.y
            ' A positive shoulder length setting first drops the shoulder point 0.25. Locate then
            ' gets the negated setting and writes back into ShoulderPt, and gdFShLth records the
            ' resulting length.
            If udtSetting.ShoulderLength > 0 Then
                ShoulderPt.y = gdpFShldPt.y + 0.25
            End If

            Locate(ShoulderPt, NeckPt, -udtSetting.ShoulderLength, ShoulderPt)
            gdFShLth = LINELENGTH(NeckPt, ShoulderPt)

            'shoulder tip
            UarmMid.x = ShoulderPt.x + 0.125
            UarmMid.y = ShoulderPt.y - 0.75

            'front armsceye
            ArmscyeTop.x = UarmMid.x + 0.25 - udtSetting.FChestWidth
            ' Midway between the shoulder and arm depth heights, plus the chest level setting: y
            ' 16 and 8 give 12 before the setting is added.
            ArmscyeTop.y = ShoulderPt.y - ((ShoulderPt.y - FArmDepth.y) / 2) + udtSetting.FChestLevel

            'calculate the left arm depth
            LArmMid.x = FArmDepth.x + ArmShelf
            LArmMid.y = FArmDepth.y

            ' The shoulder dart sits at half the neck-to-shoulder length plus ShoulderDartPos,
            ' e.g. 5 with 0.5 gives 3 from the neck point.
            LegLength = LINELENGTH(NeckPt, ShoulderPt)
            LegLength = ((LegLength / 2) + udtSetting.ShoulderDartPos)
            Locate(NeckPt, ShoulderPt, LegLength, ShoulderRight)

            ' Each LinePt call below passes a point's distance from FUDartPoint with
            ' SideDartAngle, and the results feed the side front. The front on layer 0 uses
            ' NeckPt, ShoulderRight and FUDartPoint, none of which pass through LinePt.
            LegLength = LINELENGTH(FUDartPoint, ArmscyeTop)
            LinePt(FUDartPoint, ArmscyeTop, LegLength, SideDartAngle, ArmscyeBottom)

            'locate left side depth points
            LegLength = LINELENGTH(FUDartPoint, LArmMid)
            LinePt(FUDartPoint, LArmMid, LegLength, SideDartAngle, LArmMid)

            LegLength = LINELENGTH(FUDartPoint, FArmDepth)
            LinePt(FUDartPoint, FArmDepth, LegLength, SideDartAngle, FArmDepth)

            ' ArmscyeTop takes the turned position, so both armhole branches below use the side
            ' front location.
            ArmscyeTop.x = ArmscyeBottom.x
            ArmscyeTop.y = ArmscyeBottom.y

            'locate shoulder tip point
            LegLength = LINELENGTH(FUDartPoint, UarmMid)
            LinePt(FUDartPoint, UarmMid, LegLength, SideDartAngle, UarmMid)

            'locate front shoulder point
            LegLength = LINELENGTH(FUDartPoint, ShoulderPt)
            LinePt(FUDartPoint, ShoulderPt, LegLength, SideDartAngle, ShoulderPt)

            'locate left shoulderdart point
            LegLength = LINELENGTH(FUDartPoint, ShoulderRight)
            LinePt(FUDartPoint, ShoulderRight, LegLength, SideDartAngle, ShoulderLeft)

            ' Front outline on layer 0: neck to the shoulder dart leg, down to the apex, then to
            ' the right waist dart leg.
            AddLineBP(NeckPt, ShoulderRight)
            AddLineBP(ShoulderRight, FUDartPoint)
            AddLineBP(FUDartPoint, WaistRightDart)

            'WAIST NOTCH
            dpP1.x = WaistRightDart.x + 0.25
            dpP1.y = WaistRightDart.y
            DrawNotch(WaistRightDart, dpP1)

            'front shoulder dart markings
            Locate(FUDartPoint, ShoulderRight, 2, P0)
            Locate(FUDartPoint, WaistRightDart, 2, P1)
            FilledRectangleMarking(P0)
            FilledRectangleMarking(P1)

            ' Lines from here on go to layer 2, the side front piece.
            gActiveCAD.SetLayer(-1, 2)
            gActiveCAD.SetColor(-1, colUSFront)

            AddLineBP(ShoulderLeft, ShoulderPt)

            'draw armscye 
            iArmType = udtStyle.ArmholeType

            ' ArmholeType 3 draws the armhole in one call; other types draw an upper and a lower
            ' part that meet where ArmscyeTop and ArmscyeBottom now coincide.
            If iArmType = 3 Then
                DrawFrontArmhole(NeckPt, ShoulderPt, FChest, FArmDepth, UarmMid, ArmscyeTop, ArmscyeBottom)
            Else
                DrawUpperFrontArmhole(NeckPt, ShoulderPt, UarmMid, ArmscyeTop)
                DrawLowerFrontArmhole(ArmscyeBottom, FArmDepth)
            End If

            'left shoulder dart
            'locate left side shoulder dart center
            Locate(FUDartPoint, ShoulderLeft, 2, P0)
            Locate(FUDartPoint, WaistLeftDart, 2, P1)
            ' P2 lies 1.75 along the waist leg, so the arc through P0, P2 and P1 curves the side
            ' front dart edge between its markers.
            Locate(FUDartPoint, WaistLeftDart, 1.75, P2)
            FilledRectangleMarking(P0)
            FilledRectangleMarking(P1)
            AddLineBP(ShoulderLeft, P0)
            AddLineBP(WaistLeftDart, P1)

            'WAIST NOTCH
            dpP1.x = WaistLeftDart.x - 0.25
            dpP1.y = WaistLeftDart.y
            DrawNotch(WaistLeftDart, dpP1)

            AddArcBP(P0, P2, P1)

            FilledRectangleMarking(P0)
            FilledRectangleMarking(P1)

            ' Measured before the WaistFit 3 reset below; the back routine reads this value.
            gdFSideseamLength = LINELENGTH(FArmDepth, FSideWaist)

            ' Only WaistFit 1 draws a side seam here; WaistFit 3 puts the side waist on the arm
            ' depth point, so the skirt starts from there.
            If udtStyle.WaistFit = 1 Then
                AddLineBP(FArmDepth, FSideWaist)
            ElseIf udtStyle.WaistFit = 3 Then
                FSideWaist.x = FArmDepth.x
                FSideWaist.y = FArmDepth.y
            End If

            'horizontal grain line
            dpP0.x = FArmDepth.x + 3
            dpP0.y = FArmDepth.y
            dpP1.x = FArmDepth.x + 3
            dpP1.y = FrontFinLength + 3

            DrawGrainline(dpP0, dpP1)

            'waist darts
            If udtStyle.NumFTorsoDarts > 1 Then
                SheathFrontWaistDarts()
            End If

            DrawSheathPrincessFrontSkirt(FUDartPoint, WaistRightDart, WaistLeftDart, FSideWaist, FHip)

            dpP0.x = ShoulderRight.x + 2
            dpP0.y = FArmDepth.y - 1
            gsPieceName = "Front"
            DrawStyleText(dpP0, 0)

            dpP0.x = FArmDepth.x + 4
            dpP0.y = FArmDepth.y - 1
            gsPieceName = "Side Front"
            DrawText(dpP0, 2)

            'seams
            If udtSetting.SeamAll > 0 Then
                AddSeams(0, colUFront, True)
            End If

            If udtSetting.SeamAll > 0 Then
                AddSeams(2, colUSFront, True)
            End If

            ' Passes offset (-4, 0) for layer 2, the side front.
            dpP0.x = -4
            dpP0.y = 0
            SeparatePieces(2, dpP0)

        Catch ex As Exception
            GeneralError(System.Reflection.MethodBase.GetCurrentMethod.Name, ex)
        End Try
    End Sub

    Friend Sub SheathShoulderPrincessBack()

        Dim iArmType As Integer

        gActiveCAD.SetLayer(-1, 1)
        gActiveCAD.SetColor(-1, colUBack)

        GetSkirtFinLength(FrontFinLength, BackFinLength)

        GetBackDartPoint(BUDartPoint, BLDartPoint)
        GetChest(FChest, BChest)
        GetWaist(FWaist, BWaist)
        GetHip(FHip, BHip)

        BWDart = GetBackDartWidth(BWaist, BHip)
        Depth = udtMeas.Cf / 3 * 2
        ' Back points lie on negative x: arm depth is set BChest in from -gdBodyWidth and side
        ' waist BHip - 0.75 in, e.g. body width 10 and BHip 9 give side waist x -1.75.
        BArmDepth.x = -(gdBodyWidth - BChest)
        BArmDepth.y = Depth
        BSideWaist.x = -(gdBodyWidth - (BHip - 0.75))

        BSideWaist.y = 0
        WaistLeftDart.x = BUDartPoint.x - (BWDart / 2)
        WaistLeftDart.y = 0
        WaistRightDart.x = BUDartPoint.x + (BWDart / 2)
        WaistRightDart.y = 0

        'calculate the armdepth
        CalcBackArmDepth(gdFSideseamLength, BSideWaist, BArmDepth)
        ' Resets x after CalcBackArmDepth, so only the height derived from the front's side seam
        ' length is kept.
        BArmDepth.x = -(gdBodyWidth - BChest)

        'calculate shoulder darts
        CalcBackShoulderDarts()

        ShoulderPt.x = gdpBShldPt.x
        ShoulderPt.y = gdpBShldPt.y
        BNeckPt.x = gdpBNeckPt.x
        BNeckPt.y = gdpBNeckPt.y
        ' The offsets mirror the front's with the x signs flipped.
        UarmMid.x = ShoulderPt.x - 0.125
        UarmMid.y = ShoulderPt.y - 0.75
        ArmscyeTop.x = UarmMid.x - 0.25 + udtSetting.BChestWidth
        ArmscyeTop.y = ShoulderPt.y - ((ShoulderPt.y - BArmDepth.y) / 2) + udtSetting.BChestLevel
        LArmMid.x = ArmscyeTop.x
        LArmMid.y = ArmscyeTop.y - 0.25

        ' Back piece on layer 1: neck to the left shoulder dart leg, the dart leg, then apex to
        ' the left waist leg. The dart curve passes through a point 0.25 above the apex.
        AddLineBP(BNeckPt, gdpLeftBackDt)
        AddLineBP(gdpBShoulderDtPt, gdpLeftBackDt)
        AddLineBP(BUDartPoint, WaistLeftDart)
        dpP1.x = BUDartPoint.x
        dpP1.y = BUDartPoint.y + 0.25
        AddArcBP(gdpBShoulderDtPt, dpP1, BUDartPoint)

        'shoulder dart(back)
        FilledCircleMarking(BUDartPoint)

        'WAIST NOTCH
        dpP0.x = WaistLeftDart.x - 0.25
        dpP0.y = WaistLeftDart.y
        DrawNotch(WaistLeftDart, dpP0)

        gActiveCAD.SetLayer(-1, 3)
        gActiveCAD.SetColor(-1, colUSBack)

        AddLineBP(gdpBShoulderDtPt, gdpRightBackDt)
        AddLineBP(ShoulderPt, gdpRightBackDt)

        iArmType = udtStyle.ArmholeType

        If iArmType = 3 Then
            DrawBackArmhole(BNeckPt, ShoulderPt, BArmDepth)
        Else
            DrawUpperBackArmhole(ShoulderPt, UarmMid, ArmscyeTop)
            DrawLowerBackArmhole(ArmscyeTop, BArmDepth)
        End If

        ' The same dart curve is drawn again on layer 3, giving the side back its own copy
        ' alongside the right waist leg.
        AddLineBP(BUDartPoint, WaistRightDart)
        dpP1.x = BUDartPoint.x
        dpP1.y = BUDartPoint.y + 0.25
        AddArcBP(gdpBShoulderDtPt, dpP1, BUDartPoint)

        'shoulder dart(back)
        FilledCircleMarking(BUDartPoint)

        'WAIST NOTCH
        dpP0.x = WaistRightDart.x + 0.25
        dpP0.y = WaistRightDart.y
        DrawNotch(WaistRightDart, dpP0)

        'short waist dart
        If udtStyle.WaistFit = 3 Then
            BSideWaist.x = BArmDepth.x
        End If

        AddLineBP(BArmDepth, BSideWaist)

        'horizontal grain line
        dpP0.x = BArmDepth.x - 3
        dpP0.y = BArmDepth.y
        dpP1.x = BArmDepth.x - 3
        dpP1.y = BackFinLength + 3

        DrawGrainline(dpP0, dpP1)

        If udtStyle.NumBTorsoDarts > 1 Then
            SheathBackWaistDarts()
        End If

        DrawSheathPrincessBackSkirt(BUDartPoint, WaistRightDart, WaistLeftDart, BSideWaist, BHip)

        dpP0.x = -(gdBodyWidth - 1)
        dpP0.y = BArmDepth.y
        gsPieceName = "Back"
        DrawText(dpP0, 1)

        dpP0.x = BUDartPoint.x + 2
        dpP0.y = BArmDepth.y
        gsPieceName = "Side Back"
        DrawText(dpP0, 3)

        'seams
        If udtSetting.SeamAll > 0 Then
            AddSeams(1, colUBack, True)
        End If

        If udtSetting.SeamAll > 0 Then
            AddSeams(3, colUSBack, True)
        End If

        ' The side back is offset FHip + 3 to the left and the back a further 10, e.g. FHip 10
        ' gives -13 and -23; each offset is stored in a global after its call.
        dpP0.x = -(FHip + 3)
        dpP0.y = 0
        SeparatePieces(3, dpP0)
        gdSideBackXOffset = dpP0.x

        dpP0.x = dpP0.x - 10
        SeparatePieces(1, dpP0)
        gdBackXOffset = dpP0.x

    End Sub

End Module
