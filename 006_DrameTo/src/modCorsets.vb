' Drafts a straight-front corset pattern on the active CAD drawing. CorsetStraightFront draws the
' front as three pieces on three layers, then calls CorsetStraightBack, which draws the back the
' same way. Both subs read measurements through helper calls and compute points into module-level
' fields they share. They draw with AddLineBP and AddArcBP on whichever layer was last set, add
' seams, and move the pieces apart with SeparatePieces. The front must run first, because the back
' sizes its side seam from gdFSideseamLength, and only the front sets that value.
Option Strict Off
Option Explicit On
Module modCorsets
    
    ''' <summary>
    ''' These module-level fields are shared by both subs. Names such as ShoulderPt, UArmMid,
    ''' WaistLeftDart and WaistRightDart are filled by the front and then overwritten by the back,
    ''' so neither sub can rely on a value the other left behind.
    ''' </summary>
    Dim NeckPt, ShoulderPt, UArmMid, LArmMid, FLDartPoint, BUDartPoint, BLDartPoint As Point2d
    Dim BackFinLength As Double
    Dim SideFUDartPoint, SideBUDartPoint, SideWaistRightDart, SideWaistLeftDart, SideFLDartPoint, SideBLDartPoint, BArmDepth, FSideWaist, FSideHip, BSideHip, FArmDepth As Point2d
    Dim SideDartAngle As Double
    Dim SideDartCenter, SideDartPt, SideTop, SideBottom, BSideWaist As Point2d

    Dim FWDart, FHip, BHip As Double
    Dim ArmscyeBottom, ArmscyeTop, ShoulderLeft, ShoulderRight As Point2d
    ''' <summary>
    ''' dpP0 and dpP1 are scratch endpoints, reassigned before nearly every AddLineBP,
    ''' DrawGrainline, DrawText and SeparatePieces call.
    ''' </summary>
    Dim dpP0, dpP1 As Point2d
    Dim FChest, Depth, BChest, FWaist As Double
    Dim FUDartPoint As Point2d
    Dim LegLength As Double
    Dim P1, P2 As Point2d
    Dim Cb, FrontFinLength As Double
    Dim BWDart, BustAdj, BWaist As Double
    Dim WaistRightDart, WaistLeftDart As Point2d
    ''' <summary>
    ''' Draws the front on three layers: LayerUFront holds the center front, LayerUSFront the center
    ''' panel and LayerUSSFront the side front. It then calls CorsetStraightBack inside the same
    ''' Try, so an exception from the back is also reported here through GeneralError.
    ''' </summary>
    Friend Sub CorsetStraightFront()
        Try
            gActiveCAD.SetLayer(-1, LayerUFront)
            gActiveCAD.SetColor(-1, colUFront)
            BustCupAdjustment(BustAdj)
            GetFrontDartPoint(FUDartPoint, FLDartPoint)
            GetChest(FChest, BChest)
            GetWaist(FWaist, BWaist)
            GetHip(FHip, BHip)
            CalcNeckline(Cb)
            CalcNeckShoulderPoints((BustAdj))

            ' This replaces the lower dart Y from GetFrontDartPoint with half the hip depth below
            ' the waist line Y = 0. For example, HipDepth 8 gives -4. FrontFinLength keeps that
            ' level for the grainlines.
            FLDartPoint.Y = -(udtSetting.HipDepth / 2)
            FrontFinLength = FLDartPoint.Y
            udtStyle.NumFTorsoDarts = 1

            Depth = udtMeas.Cb / 2
            ' The dart width is halved here and halved again when placing the legs. A width of 4
            ' gives FWDart 2, so the dart legs sit at FUDartPoint.X ± 1, and the side panel's legs
            ' sit at FUDartPoint.X - 3 ± 1.
            FWDart = GetFrontDartWidth(FWaist, FHip)
            FWDart = FWDart / 2
            Dim ItalianCenterDart As Double = 3.0#

            CalcSheathSideBustDart(FUDartPoint, SideTop, SideBottom, FSideWaist, FArmDepth, SideDartCenter, SideDartPt)
            SideDartAngle = CalcAngle(FUDartPoint, SideTop, SideBottom)
            ' This overrides the side waist X from CalcSheathSideBustDart so the waist sits 1.5
            ' inside the hip line. With FHip 10, FSideWaist.X is -8.5 while FSideHip.X is -10.
            FSideWaist.X = -(FHip - 1.5)
            FArmDepth.Y = FArmDepth.Y + BustAdj * 2

            Depth = udtMeas.Cb / 2

            WaistRightDart.X = FUDartPoint.X + (FWDart / 2)
            WaistRightDart.Y = 0
            WaistLeftDart.X = FUDartPoint.X - (FWDart / 2)
            WaistLeftDart.Y = 0
            SideWaistLeftDart.X = FUDartPoint.X - 3 - (FWDart / 2)
            SideWaistLeftDart.Y = 0
            SideWaistRightDart.X = FUDartPoint.X - 3 + (FWDart / 2)
            SideWaistRightDart.Y = 0
            SideFUDartPoint.X = FUDartPoint.X - 3
            SideFUDartPoint.Y = FUDartPoint.Y - udtSetting.UFDartLength - 1
            SideFLDartPoint.X = SideFUDartPoint.X
            SideFLDartPoint.Y = FLDartPoint.Y
            FSideHip.X = -FHip
            FSideHip.Y = FLDartPoint.Y

            NeckPt.X = gdpFNeckPt.X
            NeckPt.Y = gdpFNeckPt.Y
            ShoulderPt.X = gdpFShldPt.X
            ShoulderPt.Y = gdpFShldPt.Y

            'find usefull points
            UArmMid.X = ShoulderPt.X + 0.125
            UArmMid.Y = ShoulderPt.Y - 0.75
            ArmscyeTop.X = UArmMid.X + 0.25 - udtSetting.FChestWidth

            ' The armhole top is placed midway between shoulder and arm depth, then shifted by
            ' FChestLevel. With ShoulderPt.Y 16 and FArmDepth.Y 8, this gives 12 + FChestLevel.
            ArmscyeTop.Y = ShoulderPt.Y - (ShoulderPt.Y - FArmDepth.Y) / 2 + udtSetting.FChestLevel
            LArmMid.X = ArmscyeTop.X
            LArmMid.Y = ArmscyeTop.Y - 0.25
            ' ShoulderRight comes from Locate along NeckPt to ShoulderPt, using half the shoulder
            ' length plus ShoulderDartPos.
            LegLength = LINELENGTH(NeckPt, ShoulderPt)
            LegLength = (LegLength / 2) + udtSetting.ShoulderDartPos
            Locate(NeckPt, ShoulderPt, LegLength, ShoulderRight)
            ' Each armhole and shoulder point is passed to LinePt with its own distance from
            ' FUDartPoint and SideDartAngle, so distances from the dart point are kept.
            ' ArmscyeTop's result goes to ArmscyeBottom and ShoulderRight's to ShoulderLeft,
            ' keeping both copies, while the other points are overwritten in place.
            LegLength = LINELENGTH(FUDartPoint, ArmscyeTop)
            LinePt(FUDartPoint, ArmscyeTop, LegLength, SideDartAngle, ArmscyeBottom)
            LegLength = LINELENGTH(FUDartPoint, LArmMid)
            LinePt(FUDartPoint, LArmMid, LegLength, SideDartAngle, LArmMid)
            LegLength = LINELENGTH(FUDartPoint, FArmDepth)
            LinePt(FUDartPoint, FArmDepth, LegLength, SideDartAngle, FArmDepth)
            ArmscyeTop.X = ArmscyeBottom.X
            ArmscyeTop.Y = ArmscyeBottom.Y
            LegLength = LINELENGTH(FUDartPoint, UArmMid)
            LinePt(FUDartPoint, UArmMid, LegLength, SideDartAngle, UArmMid)
            LegLength = LINELENGTH(FUDartPoint, ShoulderPt)
            LinePt(FUDartPoint, ShoulderPt, LegLength, SideDartAngle, ShoulderPt)
            LegLength = LINELENGTH(FUDartPoint, ShoulderRight)
            LinePt(FUDartPoint, ShoulderRight, LegLength, SideDartAngle, ShoulderLeft)
            Locate(FUDartPoint, ShoulderRight, ItalianCenterDart, ShoulderRight)

            ' For "Vee Front", the center front rises only to the bust dart level and then runs
            ' diagonally to ShoulderRight. Every other Styleline string rises to ShoulderRight's
            ' level and then runs straight across.
            Select Case udtStyleText.Styleline
                Case "Vee Front"
                    dpP0.X = 0
                    dpP0.Y = FLDartPoint.Y
                    dpP1.X = 0
                    dpP1.Y = FUDartPoint.Y
                    AddLineBP(dpP0, dpP1)
                    dpP0.X = 0
                    dpP0.Y = FUDartPoint.Y
                    AddLineBP(dpP0, ShoulderRight)
                Case Else
                    dpP0.X = 0
                    dpP0.Y = FLDartPoint.Y
                    dpP1.X = 0
                    dpP1.Y = ShoulderRight.Y
                    AddLineBP(dpP0, dpP1)
                    dpP0.X = 0
                    dpP0.Y = ShoulderRight.Y
                    AddLineBP(dpP0, ShoulderRight)
            End Select

            AddLineBP(ShoulderRight, FUDartPoint)
            AddLineBP(FUDartPoint, WaistRightDart)
            AddLineBP(WaistRightDart, FLDartPoint)
            ' The center front finishes 3 below the hip level. The side panels drop only 1.5, so
            ' the bottom edges slope between the two.
            dpP1.X = FLDartPoint.X
            dpP1.Y = FLDartPoint.Y - 3
            AddLineBP(FLDartPoint, dpP1)
            dpP0.X = 0
            dpP0.Y = FLDartPoint.Y
            dpP1.X = FLDartPoint.X
            dpP1.Y = FLDartPoint.Y - 3
            AddLineBP(dpP0, dpP1)

            gActiveCAD.SetLayer(-1, LayerUSFront)
            gActiveCAD.SetColor(-1, colUSFront)

            ' ShoulderLeft is pulled to the same distance from the dart point as ShoulderRight,
            ' then leveled with it so both panel tops meet at one height.
            Locate(FUDartPoint, ShoulderLeft, ItalianCenterDart, ShoulderLeft)
            ShoulderLeft.Y = ShoulderRight.Y

            ' P1 lies at ItalianCenterDart and P2 lies 0.25 closer to the dart point. The arc
            ' through them shapes the center panel's upper dart edge.
            Locate(FUDartPoint, WaistLeftDart, ItalianCenterDart, P1)
            Locate(FUDartPoint, WaistLeftDart, ItalianCenterDart - 0.25, P2)
            AddLineBP(WaistLeftDart, P1)
            AddArcBP(ShoulderLeft, P2, P1)

            dpP0.X = WaistLeftDart.X - 0.5
            dpP0.Y = FArmDepth.Y
            dpP1.X = WaistLeftDart.X - 0.5
            dpP1.Y = FrontFinLength + 3
            DrawGrainline(dpP0, dpP1)

            'shoulder
            dpP0.X = 0
            dpP0.Y = ShoulderLeft.Y
            dpP1.X = ShoulderLeft.X - 15
            dpP1.Y = ShoulderLeft.Y
            ' The armhole edge from ArmscyeBottom to SideFUDartPoint is intersected with a
            ' horizontal line at ShoulderLeft.Y, reaching 15 past ShoulderLeft. The result
            ' replaces ArmscyeBottom, so the panel top meets the armhole at the shoulder level.
            FindInt(dpP0, dpP1, ArmscyeBottom, SideFUDartPoint, ArmscyeBottom)

            AddLineBP(ArmscyeBottom, SideFUDartPoint)
            AddLineBP(SideFUDartPoint, SideWaistRightDart)
            AddLineBP(ShoulderLeft, ArmscyeBottom)

            AddLineBP(WaistLeftDart, FLDartPoint)
            dpP1.X = FLDartPoint.X
            dpP1.Y = FLDartPoint.Y - 3
            AddLineBP(FLDartPoint, dpP1)
            dpP0.X = SideFUDartPoint.X
            dpP0.Y = FLDartPoint.Y
            AddLineBP(SideWaistRightDart, SideFLDartPoint)
            dpP1.X = SideFLDartPoint.X
            dpP1.Y = SideFLDartPoint.Y - 1.5
            AddLineBP(SideFLDartPoint, dpP1)
            dpP0.X = FLDartPoint.X
            dpP0.Y = FLDartPoint.Y - 3
            dpP1.X = SideFLDartPoint.X
            dpP1.Y = SideFLDartPoint.Y - 1.5
            AddLineBP(dpP0, dpP1)

            ' The side front layer reuses the moved ArmscyeBottom, so its top edge joins the
            ' center panel exactly.
            gActiveCAD.SetLayer(-1, LayerUSSFront)
            gActiveCAD.SetColor(-1, colUSSFront)
            AddLineBP(ArmscyeBottom, SideFUDartPoint)
            AddLineBP(SideFUDartPoint, SideWaistLeftDart)
            AddLineBP(SideWaistLeftDart, SideFLDartPoint)
            dpP1.X = SideFLDartPoint.X
            dpP1.Y = SideFLDartPoint.Y - 1.5
            AddLineBP(SideFLDartPoint, dpP1)
            dpP1.X = ArmscyeBottom.X
            dpP1.Y = ArmscyeBottom.Y - 0.25
            AddArcBP(ArmscyeBottom, dpP1, FArmDepth)
            AddLineBP(FArmDepth, FSideWaist)
            ' The side seam length is stored for CorsetStraightBack, which makes the back side
            ' seam the same length.
            gdFSideseamLength = LINELENGTH(FArmDepth, FSideWaist)

            dpP0.X = FSideHip.X
            dpP0.Y = FSideHip.Y + 0.25
            AddArcBP(FSideWaist, dpP0, FSideHip)
            dpP1.X = SideFLDartPoint.X
            dpP1.Y = SideFLDartPoint.Y - 1.5
            AddLineBP(FSideHip, dpP1)
            dpP0.X = SideWaistLeftDart.X - 1
            dpP0.Y = FArmDepth.Y
            dpP1.X = SideWaistLeftDart.X - 1
            dpP1.Y = FrontFinLength + 3

            DrawGrainline(dpP0, dpP1)
            dpP0.X = ShoulderRight.X + 2
            dpP0.Y = FArmDepth.Y - 1
            gsPieceName = "Front"
            DrawStyleText(dpP0, LayerUFront)
            dpP0.X = SideWaistRightDart.X + 0.5
            dpP0.Y = FArmDepth.Y - 1
            gsPieceName = "Front Center Panel"
            DrawText(dpP0, LayerUFront + 2)
            dpP0.X = FArmDepth.X + 1
            dpP0.Y = FArmDepth.Y - 1
            gsPieceName = "Side Front"
            DrawText(dpP0, LayerUSSFront)

            ' Seams are added only when SeamAll is positive; zero or less leaves every piece
            ' unseamed.
            If udtSetting.SeamAll > 0 Then AddSeams((LayerUFront), colUFront, True)

            If udtSetting.SeamAll > 0 Then AddSeams((LayerUSFront), colUSFront, True)
            If udtSetting.SeamAll > 0 Then AddSeams((LayerUSSFront), colUSSFront, True)

            ' Only FLARED, RIBBON and CURVATED set the separation start. Any other HemlineSweep
            ' value leaves dpP0 at the Side Front label position set above.
            Select Case udtStyle.HemlineSweep
                Case FLARED, RIBBON
                    'set up point above page corner(0,0)
                    dpP0.X = -4
                    dpP0.Y = 0

                Case CURVATED
                    dpP0.X = -(5 + udtSetting.HemFlare)
                    dpP0.Y = 0
            End Select
            SeparatePieces(LayerUSFront, dpP0)

            ' Each further piece is moved 5 units farther left than the previous one.
            dpP0.X = dpP0.X - 5
            SeparatePieces(LayerUSSFront, dpP0)

            CorsetStraightBack()
            Exit Sub

        Catch ex As Exception
            ' GetCurrentMethod names CorsetStraightFront, including when the failure happened
            ' inside CorsetStraightBack.
            Dim methodName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(methodName, ex)
            Exit Sub
        End Try

    End Sub
    ''' <summary>
    ''' Draws the back on LayerUBack, LayerUSBack and LayerUSSBack, mirroring the front with center
    ''' back at X = -gdBodyWidth. It has no error handler of its own, and it needs gdFSideseamLength
    ''' already set by CorsetStraightFront.
    ''' </summary>
    Friend Sub CorsetStraightBack()
        gActiveCAD.SetLayer(-1, LayerUBack)
        gActiveCAD.SetColor(-1, colUBack)

        GetBackDartPoint(BUDartPoint, BLDartPoint)
        GetChest(FChest, BChest)
        GetWaist(FWaist, BWaist)
        GetHip(FHip, BHip)
        BLDartPoint.Y = -(udtSetting.HipDepth / 2)
        BackFinLength = BLDartPoint.Y

        udtStyle.NumBTorsoDarts = 1

        Depth = udtMeas.Cb / 2

        ' Back X values are measured inward from center back at -gdBodyWidth. With gdBodyWidth 20
        ' and BChest 9, arm depth lies at X = -11.
        BArmDepth.X = -(gdBodyWidth - BChest)
        BArmDepth.Y = Depth

        ' As on the front, the side waist sits 1.5 inside the hip. With gdBodyWidth 20 and BHip
        ' 10, this gives -11.5 at the waist and -10 at the hip.
        BSideWaist.X = -(gdBodyWidth - (BHip - 1.5))
        BSideWaist.Y = 0

        BSideHip.X = -(gdBodyWidth - BHip)
        BSideHip.Y = BLDartPoint.Y

        BWDart = GetBackDartWidth(BWaist, BHip)
        BWDart = BWDart / 2
        WaistLeftDart.X = BUDartPoint.X - (BWDart / 2)
        WaistLeftDart.Y = 0
        WaistRightDart.X = BUDartPoint.X + (BWDart / 2)
        WaistLeftDart.Y = 0
        ' The back side panel's dart is centered 3 to the right of the back dart, mirroring the
        ' front's offset of 3 to the left.
        SideWaistLeftDart.X = BUDartPoint.X + 3 - (BWDart / 2)
        SideWaistLeftDart.Y = 0
        SideWaistRightDart.X = BUDartPoint.X + 3 + (BWDart / 2)
        SideWaistRightDart.Y = 0
        ' BArmDepth is relocated from BSideWaist along the seam line using the front's stored side
        ' seam length, so the front and back side seams match. The dart tops are then raised or
        ' lowered to this new level.
        Locate(BSideWaist, BArmDepth, gdFSideseamLength, BArmDepth)
        BUDartPoint.Y = BArmDepth.Y
        SideBUDartPoint.X = BUDartPoint.X + 3
        SideBUDartPoint.Y = BUDartPoint.Y
        SideBLDartPoint.X = SideBUDartPoint.X
        SideBLDartPoint.Y = BLDartPoint.Y

        ' CalcBackShoulderDarts runs before gdpBShldPt is read.
        CalcBackShoulderDarts()

        ShoulderPt.X = gdpBShldPt.X
        ShoulderPt.Y = gdpBShldPt.Y

        'find usefull points
        UArmMid.X = ShoulderPt.X - 0.125
        UArmMid.Y = ShoulderPt.Y - 0.75
        ArmscyeTop.X = UArmMid.X - 0.25 + udtSetting.BChestWidth
        ArmscyeTop.Y = ShoulderPt.Y - (ShoulderPt.Y - BArmDepth.Y) / 2 + udtSetting.BChestLevel - udtSetting.Armdrop
        LArmMid.X = ArmscyeTop.X
        LArmMid.Y = ArmscyeTop.Y - 0.25
        ' The center back runs from arm depth to hip level. The top edge is straight across at
        ' BArmDepth.Y to the dart point, with no shoulder.
        dpP0.X = -gdBodyWidth
        dpP0.Y = BArmDepth.Y
        dpP1.X = -gdBodyWidth
        dpP1.Y = BackFinLength
        AddLineBP(dpP0, dpP1)
        dpP0.X = -gdBodyWidth
        dpP0.Y = BArmDepth.Y
        dpP1.X = BUDartPoint.X
        dpP1.Y = BArmDepth.Y
        AddLineBP(dpP0, dpP1)
        AddLineBP(BUDartPoint, WaistLeftDart)
        AddLineBP(WaistLeftDart, BLDartPoint)
        dpP1.X = BLDartPoint.X
        dpP1.Y = BLDartPoint.Y - 3
        AddLineBP(BLDartPoint, dpP1)
        dpP0.X = -gdBodyWidth
        dpP0.Y = BackFinLength
        dpP1.X = BLDartPoint.X
        dpP1.Y = BLDartPoint.Y - 3
        AddLineBP(dpP0, dpP1)
        gActiveCAD.SetLayer(-1, LayerUSBack)
        gActiveCAD.SetColor(-1, colUSBack)
        ' The center back panel's top edge spans from the back dart to the side panel's dart at
        ' the same arm depth level.
        AddLineBP(BUDartPoint, SideBUDartPoint)
        AddLineBP(BUDartPoint, WaistRightDart)
        AddLineBP(WaistRightDart, BLDartPoint)
        dpP1.X = BLDartPoint.X
        dpP1.Y = BLDartPoint.Y - 3
        AddLineBP(BLDartPoint, dpP1)
        dpP0.X = WaistRightDart.X + 1
        dpP0.Y = BArmDepth.Y - 2
        dpP1.X = WaistRightDart.X + 1
        dpP1.Y = BackFinLength + 3

        DrawGrainline(dpP0, dpP1)

        AddLineBP(SideBUDartPoint, SideWaistLeftDart)
        AddLineBP(SideWaistLeftDart, SideBLDartPoint)
        dpP1.X = SideBLDartPoint.X
        dpP1.Y = SideBLDartPoint.Y - 1.5
        AddLineBP(SideBLDartPoint, dpP1)
        dpP0.X = BLDartPoint.X
        dpP0.Y = BLDartPoint.Y - 3
        dpP1.X = SideBLDartPoint.X
        dpP1.Y = SideBLDartPoint.Y - 1.5
        AddLineBP(dpP0, dpP1)

        gActiveCAD.SetLayer(-1, LayerUSSBack)
        gActiveCAD.SetColor(-1, colUSSBack)
        ' The side back top starts at the relocated BArmDepth, so it ends where the matched side
        ' seam begins.
        AddLineBP(BArmDepth, SideBUDartPoint)
        AddLineBP(SideBUDartPoint, SideWaistRightDart)
        AddLineBP(SideWaistRightDart, SideBLDartPoint)
        dpP1.X = SideBLDartPoint.X
        dpP1.Y = SideBLDartPoint.Y - 1.5
        AddLineBP(SideBLDartPoint, dpP1)

        AddLineBP(BArmDepth, BSideWaist)
        dpP0.X = BSideHip.X
        dpP0.Y = BSideHip.Y + 0.25
        AddArcBP(BSideWaist, dpP0, BSideHip)
        dpP1.X = SideBLDartPoint.X
        dpP1.Y = SideBLDartPoint.Y - 1.5
        AddLineBP(BSideHip, dpP1)
        dpP0.X = BArmDepth.X - 2
        dpP0.Y = BArmDepth.Y - 2
        dpP1.X = BArmDepth.X - 2
        dpP1.Y = BackFinLength + 3

        DrawGrainline(dpP0, dpP1)

        dpP0.X = -(gdBodyWidth - 1)
        dpP0.Y = BArmDepth.Y - 1
        gsPieceName = "Back"
        DrawText(dpP0, LayerUBack)
        dpP0.X = BUDartPoint.X + 1
        dpP0.Y = BArmDepth.Y - 1
        gsPieceName = "Back Center Panel"
        DrawText(dpP0, LayerUSBack)
        dpP0.X = BArmDepth.X - 3
        dpP0.Y = BArmDepth.Y - 1
        gsPieceName = "Side Back"
        DrawText(dpP0, LayerUSSBack)

        ' These use the same SeamAll rule as the front: no seams at zero or less.
        If udtSetting.SeamAll > 0 Then AddSeams(LayerUBack, colUBack, True)
        If udtSetting.SeamAll > 0 Then AddSeams(LayerUSBack, colUSBack, True)
        If udtSetting.SeamAll > 0 Then AddSeams(LayerUSSBack, colUSSBack, True)

        ' Back pieces start 2 beyond the front hip width and step 5 further left each time. The X
        ' positions used for the side back and the back are kept in gdSideBackXOffset and
        ' gdBackXOffset.
        dpP0.X = -(FHip + 2)
        dpP0.Y = 0
        SeparatePieces(LayerUSSBack, dpP0)
        gdSideBackXOffset = dpP0.X
        dpP0.X = dpP0.X - 5
        SeparatePieces(LayerUSBack, dpP0)
        dpP0.X = dpP0.X - 5
        SeparatePieces(LayerUBack, dpP0)
        gdBackXOffset = dpP0.X
        Exit Sub

    End Sub

End Module
