' Drafts the front and back pattern pieces for four garment styles: it builds 2D points from the
' measurement record udtMeas and the setting record udtSetting, then adds lines, arcs, notches,
' markings and text to numbered layers. Every sub shares the module-level point and length fields
' below, so values left by one sub can be read by the next. Each front sub stores values that the
' matching back sub reads, such as gdFSideseamLength, gdFShLth, FArmDepth and FSideWaist, so a
' style's front must be drafted before its back. Each back sub, except SixteenMidBodiceBack, ends
' by shifting the drawn back pieces with SeparatePieces and recording the resulting X offset.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic

Friend Module modSixteenStyles

    ''' <summary>
    ''' Skirt fin lengths for the side panels, filled together with the front and back fin lengths
    ''' by GetSkirtFinLength.
    ''' </summary>
    Dim SideFrontFinLength As Double
    Dim SideBackFinLength As Double

    ''' <summary>
    ''' Working points and measurements are module fields rather than locals, so a back sub can
    ''' reuse front points (FArmDepth, FSideWaist) for alignment; each sub overwrites the ones it
    ''' needs.
    ''' </summary>
    Dim BArmDepth As modStructures.Point2d
    Dim BNeckPt As modStructures.Point2d
    Dim BUDartPoint As modStructures.Point2d
    Dim FArmDepth As modStructures.Point2d
    Dim ArmscyeTop As modStructures.Point2d
    Dim ArmscyeBottom As modStructures.Point2d
    Dim ShoulderLeft As modStructures.Point2d
    Dim ShoulderRight As modStructures.Point2d
    Dim NeckPt As modStructures.Point2d
    Dim ShoulderPt As modStructures.Point2d
    Dim LArmMid As modStructures.Point2d
    Dim UarmMid As modStructures.Point2d
    Dim SideDartAngle As Double
    Dim SideDartCenter As modStructures.Point2d
    Dim SideDartPt As modStructures.Point2d
    Dim SideTop As modStructures.Point2d
    Dim SideBottom As modStructures.Point2d
    Dim WaistLeftDart As modStructures.Point2d
    Dim WaistRightDart As modStructures.Point2d
    Dim BChest As Double
    Dim BSideWaist As modStructures.Point2d
    Dim dpP0 As modStructures.Point2d
    Dim dpP1 As modStructures.Point2d
    Dim FChest As Double
    Dim Depth As Double
    Dim FWaist As Double
    Dim FSideWaist As modStructures.Point2d
    Dim FUDartPoint As modStructures.Point2d
    Dim LegLength As Double
    Dim P0 As modStructures.Point2d
    Dim P1 As modStructures.Point2d
    Dim P2 As modStructures.Point2d
    Dim FrontFinLength As Double
    Dim BackFinLength As Double
    Dim FHip As Double
    Dim BHip As Double
    Dim BustAdj As Double
    Dim BWaist As Double
    Dim FExtension As Double
    Dim BExtension As Double
    Dim FLDartPoint As modStructures.Point2d
    Dim CfNeckPt As modStructures.Point2d
    Dim CfWaistPt As modStructures.Point2d
    Dim BLDartPoint As modStructures.Point2d
    Dim CbNeckPt As modStructures.Point2d
    Dim CbWaistPt As modStructures.Point2d
    ''' <summary>
    ''' Layer number and colour returned by GetLayer, passed on to the skirt drawing calls so the
    ''' skirt lands on that layer.
    ''' </summary>
    Dim iLayerNum As Integer
    Dim colLayerColor As Color

    Friend Sub SixteenEarlyGownFront()

        Try

            giFBodySide = 0

            ' Layer selector 1 is used by every front sub and 2 by every back sub.
            GetLayer(iLayerNum, colLayerColor, 1)

            GetSkirtFinLength(FrontFinLength, BackFinLength, SideFrontFinLength, SideBackFinLength)

            BustCupAdjustment(BustAdj)

            GetChest(FChest, BChest)
            GetWaist(FWaist, BWaist)
            GetHip(FHip, BHip)
            ' Needs the chest, waist and hip values just read, so it must follow GetChest,
            ' GetWaist and GetHip.
            GetFrontSideWaist(FChest, FWaist, FHip, FSideWaist)
            GetFrontDartPoint(FUDartPoint, FLDartPoint)

            CalcSheathSideBustDart(SideTop, SideBottom, FSideWaist, FArmDepth, SideDartCenter, SideDartPt)

            ' The side bust dart's opening angle at the upper dart point; it is passed to
            ' DrawNecklineFront.
            SideDartAngle = CalcAngle(FUDartPoint, SideTop, SideBottom)

            DrawNecklineFront(SideDartAngle, FrontFinLength, BustAdj, 100, colUFRONT)
            CalcFrontShoulderPt(NeckPt, ShoulderPt)
            CalcFrontArmhole(FArmDepth, UarmMid, ArmscyeTop, LArmMid, ArmscyeBottom)

            DrawFrontShoulderLine(NeckPt, ShoulderPt, ShoulderRight, ShoulderLeft)
            DrawFrontArmhole(NeckPt, ShoulderPt, FChest, FArmDepth, UarmMid, ArmscyeTop, ArmscyeBottom, LArmMid)

            DrawFrontUpperDarts(NeckPt, FUDartPoint, SideTop, SideBottom, ShoulderLeft, ShoulderRight, ArmscyeTop, ArmscyeBottom, SideDartCenter, SideDartPt, FArmDepth, FSideWaist)

            DrawSheathFrontSideseam(FArmDepth, SideTop, SideBottom, FSideWaist)
            DrawSheathFrontSkirt(FSideWaist, FHip, iLayerNum, colLayerColor)

            ' Seam allowances are added only when SeamAll is positive; a SeamAll of 0 skips them.
            If udtSetting.SeamAll > 0 Then AddSeams(100, colUFRONT, True)

            ' The label is placed 4 units right of the front arm depth point, level with it.
            dpP0.X = FArmDepth.X + 4
            dpP0.Y = FArmDepth.Y
            gsPieceName = "Front"
            DrawStyleText(dpP0, 100)

            Exit Sub
        Catch ex As Exception
            GeneralError(System.Reflection.MethodBase.GetCurrentMethod.Name, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Has no Try block, so any exception raised here propagates to the caller.
    ''' </summary>
    Friend Sub SixteenEarlyGownBack()

        giBBodySide = 0

        GetLayer(iLayerNum, colLayerColor, 2)

        GetSkirtFinLength(FrontFinLength, BackFinLength, SideFrontFinLength, SideBackFinLength)

        GetChest(FChest, BChest)
        GetWaist(FWaist, BWaist)
        GetHip(FHip, BHip)

        GetBackSideWaist(BChest, BWaist, BHip, BSideWaist)

        DrawNecklineBack(BackFinLength, 104, colUBACK)

        ' Arm depth is taken as half the Cb measurement, for example Cb 16 gives a Depth of 8.
        Depth = udtMeas.Cb / 2

        ' The back is drafted at negative X; for example gdBodyWidth 10 and BChest 9 put the arm
        ' depth at X = -1.
        BArmDepth.X = -(gdBodyWidth - BChest)
        BArmDepth.Y = Depth

        ' Receives gdFSideseamLength, which a front sub stores, so the back side seam depends on
        ' the front having been drafted first.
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

        If udtSetting.SeamAll > 0 Then AddSeams(104, colUBACK, True)

        dpP0.X = -(gdBodyWidth - 3)
        dpP0.Y = Depth + 2
        gsPieceName = "Back"
        DrawText(dpP0, 104)

        ' HemlineSweep 2 shifts the back by twice the hem flare (HemFlare 3 gives X = -6); any
        ' other value shifts it by the front hip width.
        Select Case udtStyle.HemlineSweep
            Case 2
                dpP0.X = (-udtSetting.HemFlare * 2)
                dpP0.Y = 0
            Case Else
                dpP0.X = (-FHip)
                dpP0.Y = 0
        End Select

        SeparatePieces(104, dpP0)
        ' The X value left in dpP0 after separation is kept in gdBackXOffset.
        gdBackXOffset = dpP0.X
    End Sub

    Friend Sub SixteenKirtlePrincessBodiceFront()
        Try
            ' Both fin lengths start at 0, so CalcEmpireFrontDarts receives zero; the values used
            ' later for drawing come from GetEmpireFinLength.
            FrontFinLength = 0
            BackFinLength = 0

            GetLayer(iLayerNum, colLayerColor, 1)

            BustCupAdjustment(BustAdj)

            GetChest(FChest, BChest)
            GetWaist(FWaist, BWaist)
            GetHip(FHip, BHip)

            GetExtensions(FExtension, BExtension)

            GetFrontDartPoint(FUDartPoint, FLDartPoint)
            CalcSheathSideBustDart(SideTop, SideBottom, FSideWaist, FArmDepth, SideDartCenter, SideDartPt)
            SideDartAngle = CalcAngle(FUDartPoint, SideTop, SideBottom)

            Depth = udtMeas.Cb / 2
            ' Overrides the arm depth height with half of Cb plus twice the bust adjustment, for
            ' example Cb 16 and BustAdj 0.5 give 9.
            FArmDepth.Y = Depth + (BustAdj * 2)

            CalcEmpireFrontDarts(SideBottom, FUDartPoint, FrontFinLength, FWaist, FHip, FSideWaist)

            ' Blousing is taken off the side waist after the empire darts are computed, so the
            ' darts use the unadjusted waist.
            FSideWaist.Y -= udtSetting.Blousing

            WaistRightDart.X = gdpEmpireFRDart.X
            WaistRightDart.Y = gdpEmpireFRDart.Y

            WaistLeftDart.X = gdpEmpireFLDart.X
            WaistLeftDart.Y = gdpEmpireFLDart.Y

            CfNeckPt.X = 0
            ' Front neck height is Cf minus neck depth plus twice the bust adjustment; it is
            ' clamped to at least FUDartPoint.Y + 2. For example Cf 16, FNeckDepth 3 and BustAdj
            ' 0.5 give 14; with a dart point Y of 13 it becomes 15.
            CfNeckPt.Y = udtMeas.Cf - udtSetting.FNeckDepth + (BustAdj * 2)
            If (CfNeckPt.Y < FUDartPoint.Y + 2) Then
                CfNeckPt.Y = FUDartPoint.Y + 2
            End If
            CalcNeckline()
            CalcNeckShoulderPoints(BustAdj)

            GetEmpireFinLength(FrontFinLength, BackFinLength)

            DrawCenterFront(SideDartAngle, FrontFinLength, FExtension, 100, colUFRONT)

            CalcFrontShoulderPt(NeckPt, ShoulderPt)
            CalcFrontArmhole(FArmDepth, UarmMid, ArmscyeTop, LArmMid, ArmscyeBottom)

            'Move neckpt, shoulderRight, shoulderleft, UarmMid
            LegLength = LINELENGTH(NeckPt, ShoulderPt)
            ' The shoulder dart sits at half the neck-to-shoulder length plus ShoulderDartPos; for
            ' example a length of 5 and ShoulderDartPos 0.5 place it 3 from the neck point.
            LegLength = LegLength / 2 + udtSetting.ShoulderDartPos
            Locate(NeckPt, ShoulderPt, LegLength, ShoulderRight)

            LegLength = LINELENGTH(FUDartPoint, ArmscyeTop)
            ' Each LinePt call keeps a point's distance from FUDartPoint and applies
            ' SideDartAngle. ArmscyeTop's result goes into ArmscyeBottom, while LArmMid and
            ' FArmDepth are overwritten in place, so their earlier positions are lost.
            LinePt(FUDartPoint, ArmscyeTop, LegLength, SideDartAngle, ArmscyeBottom)
            LegLength = LINELENGTH(FUDartPoint, LArmMid)
            LinePt(FUDartPoint, LArmMid, LegLength, SideDartAngle, LArmMid)
            LegLength = LINELENGTH(FUDartPoint, FArmDepth)
            LinePt(FUDartPoint, FArmDepth, LegLength, SideDartAngle, FArmDepth)

            ' In this style the armscye top takes the moved position too, so both armscye points
            ' coincide.
            ArmscyeTop.X = ArmscyeBottom.X
            ArmscyeTop.Y = ArmscyeBottom.Y

            LegLength = LINELENGTH(FUDartPoint, UarmMid)
            LinePt(FUDartPoint, UarmMid, LegLength, SideDartAngle, UarmMid)
            LegLength = LINELENGTH(FUDartPoint, ShoulderPt)
            LinePt(FUDartPoint, ShoulderPt, LegLength, SideDartAngle, ShoulderPt)
            LegLength = LINELENGTH(FUDartPoint, ShoulderRight)
            ' ShoulderLeft is built from ShoulderRight before ShoulderRight is moved. Reordering
            ' these lines would rotate the wrong point.
            LinePt(FUDartPoint, ShoulderRight, LegLength, SideDartAngle, ShoulderLeft)
            ' ShoulderRight is then pulled to 2 units from the dart point and its height set 1
            ' below the centre front neck.
            Locate(FUDartPoint, ShoulderRight, 2, ShoulderRight)
            ShoulderRight.Y = CfNeckPt.Y - 1

            ' A control point 0.25 left of the centre front neck shapes the neckline arc.
            dpP1.X = CfNeckPt.X - 0.25
            dpP1.Y = CfNeckPt.Y

            'The drawing.
            AddArcBP(CfNeckPt, dpP1, ShoulderRight)
            AddLineBP(ShoulderRight, FUDartPoint)

            ' The right waist dart notch points +0.25 in X; the left one further down points
            ' -0.25.
            dpP1.X = WaistRightDart.X + 0.25
            dpP1.Y = WaistRightDart.Y
            DrawNotch(WaistRightDart, dpP1)

            ' Match markings are placed 2 units from the dart point along each dart leg.
            Locate(FUDartPoint, ShoulderRight, 2, P0)
            Locate(FUDartPoint, WaistRightDart, 2, P1)
            FilledRectangleMarking(P0)
            FilledRectangleMarking(P1)

            ' Layer selector 7 starts the side piece: every line, arc and marking after this
            ' belongs to it.
            GetLayer(iLayerNum, colLayerColor, 7)

            AddLineBP(ShoulderLeft, ShoulderPt)
            ' The front shoulder length is stored so SixteenKirtlePrincessBodiceBack can cut the
            ' back shoulder to the same length.
            gdFShLth = LINELENGTH(ShoulderLeft, ShoulderPt)

            DrawFrontArmhole(NeckPt, ShoulderPt, FChest, FArmDepth, UarmMid, ArmscyeTop, ArmscyeBottom, LArmMid)

            Locate(FUDartPoint, ShoulderLeft, 2, P0)
            Locate(FUDartPoint, WaistLeftDart, 2, P1)
            ' P2 lies 1.75 from the dart point, just short of P1 at 2, and is the middle point of
            ' the arc from P0 to P1.
            Locate(FUDartPoint, WaistLeftDart, 1.75, P2)

            FilledRectangleMarking(P0)
            FilledRectangleMarking(P1)

            AddLineBP(ShoulderLeft, P0)

            dpP1.X = WaistLeftDart.X - 0.25
            dpP1.Y = WaistLeftDart.Y
            DrawNotch(WaistLeftDart, dpP1)
            AddArcBP(P0, P2, P1)

            FilledRectangleMarking(P0)
            FilledRectangleMarking(P1)

            ' The front side seam length is stored for the back sub, which uses it to place the
            ' back arm depth.
            gdFSideseamLength = LINELENGTH(FArmDepth, FSideWaist)

            dpP0.X = FArmDepth.X + 3
            dpP0.Y = FArmDepth.Y

            dpP1.X = FArmDepth.X + 3
            ' The grainline runs from arm depth height to 4 below the front fin length, offset 3
            ' right of the arm depth point.
            dpP1.Y = FrontFinLength + 4

            DrawGrainline(dpP0, dpP1)
            EmpirePrincessFrontWaistline(P1, FUDartPoint)

            gsPieceName = "Front"
            dpP0.X = ShoulderRight.X + 2
            dpP0.Y = FArmDepth.Y - 1
            DrawStyleText(dpP0, 100)

            gsPieceName = "Side Front"
            dpP0.X = FArmDepth.X + 4
            dpP0.Y = FArmDepth.Y - 1
            DrawText(dpP0, 102)

            ' Seams are added after every line and marking exists, so they cover the whole piece.
            If udtSetting.SeamAll > 0 Then AddSeams(100, colUFRONT, True)

            Exit Sub
        Catch ex As Exception
            GeneralError(System.Reflection.MethodBase.GetCurrentMethod.Name, ex)
        End Try
    End Sub

    Friend Sub SixteenKirtlePrincessBodiceBack()

        BackFinLength = 0

        GetLayer(iLayerNum, colLayerColor, 2)

        GetBackDartPoint(BUDartPoint, BLDartPoint)
        GetChest(FChest, BChest)
        GetWaist(FWaist, BWaist)
        GetHip(FHip, BHip)

        GetExtensions(FExtension, BExtension)

        ' This style takes two thirds of the Cf measurement as arm depth, for example Cf 15 gives
        ' 10.
        Depth = udtMeas.Cf / 3 * 2

        BArmDepth.X = -(gdBodyWidth - BChest)
        BArmDepth.Y = Depth

        ' The side waist starts 0.75 in from the back hip width, measured from the body width.
        BSideWaist.X = -(gdBodyWidth - (BHip - 0.75))
        BSideWaist.Y = 0

        DrawNecklineBack(BackFinLength, 104, colUBACK)
        DrawCenterBack(BackFinLength, BExtension, 104, colUBACK)

        GetLayer(iLayerNum, colLayerColor, 2)

        CalcEmpireBackDarts(BArmDepth, BUDartPoint, BackFinLength, BWaist, BHip, BSideWaist)

        'Move underarm
        BSideWaist.Y -= udtSetting.Blousing
        ' Blousing lowers the side waist first; Locate is then given the front side seam length as
        ' the distance from the side waist toward the arm depth, so both side seams match.
        Locate(BSideWaist, BArmDepth, gdFSideseamLength, BArmDepth)

        ShoulderPt.X = gdpBShldPt.X
        ShoulderPt.Y = gdpBShldPt.Y
        NeckPt.X = gdpBNeckPt.X
        NeckPt.Y = gdpBNeckPt.Y
        ' The back shoulder is cut to the front shoulder length stored by
        ' SixteenKirtlePrincessBodiceFront.
        Locate(NeckPt, ShoulderPt, gdFShLth, ShoulderPt)

        DrawBackShoulderLine(NeckPt, ShoulderPt)
        CalcBackArmhole(ShoulderPt, BArmDepth, UarmMid, ArmscyeTop, LArmMid, ArmscyeBottom)

        CalcBackArmscyePrincessDarts(ArmscyeTop)

        ' The arc middle point sits 0.1 and 0.25 off the back dart point.
        dpP1.X = BUDartPoint.X + 0.1
        dpP1.Y = BUDartPoint.Y + 0.25
        LegLength = LENGTHOFARC(ArmscyeTop, dpP1, BUDartPoint)
        Dim dLen2 As Double
        dLen2 = LENGTHOFARC(ArmscyeBottom, dpP1, BUDartPoint)
        Dim dLen As Double
        ' dLen is the average of the two arc lengths; for example 6 and 4 give 6 - (6 - 4) / 2 =
        ' 5. Both armscye points are then placed at that same arc distance, so the two dart legs
        ' end up equal.
        dLen = LegLength - ((LegLength - dLen2) / 2)
        LocatePtArc(BUDartPoint, dpP1, ArmscyeTop, dLen, ArmscyeTop)
        LocatePtArc(BUDartPoint, dpP1, ArmscyeBottom, dLen, ArmscyeBottom)

        DrawUpperBackArmhole(ShoulderPt, UarmMid, ArmscyeTop)
        AddArcBP(ArmscyeTop, dpP1, BUDartPoint)
        FilledCircleMarking(BUDartPoint)

        ' Layer selector 8 collects the lower armhole and lower dart arc for the second back
        ' piece.
        GetLayer(iLayerNum, colLayerColor, 8)

        DrawLowerBackArmhole(ArmscyeBottom, BArmDepth, LArmMid)

        ' Reset to the same offsets so the lower arc uses the same middle point as the upper one.
        dpP1.X = BUDartPoint.X + 0.1
        dpP1.Y = BUDartPoint.Y + 0.25
        AddArcBP(ArmscyeBottom, dpP1, BUDartPoint)
        FilledCircleMarking(BUDartPoint)

        EmpirePrincessBackWaistline()

        dpP0.X = -(gdBodyWidth - 1)
        dpP0.Y = Depth
        gsPieceName = "Back"
        DrawText(dpP0, 104)

        ' Aligns the pieces on layer 105 using the back arm depth and side waist and the front
        ' points still held from the front sub.
        AlignPieces(105, BArmDepth, BSideWaist, FArmDepth, FSideWaist)

        ChangeLayers(105, 102, colUSFRONT)

        If udtSetting.SeamAll > 0 Then AddSeams(104, colUBACK, True)
        If udtSetting.SeamAll > 0 Then AddSeams(102, colUSFRONT, True)

        ' Layer 102 is shifted by dpP0; the back layer 104 is then shifted by 5 less than whatever
        ' X dpP0 holds after the first call.
        dpP0.X = -5
        dpP0.Y = 0

        SeparatePieces(102, dpP0)

        dpP0.X = dpP0.X - 5

        'Separate back pieces.
        SeparatePieces(104, dpP0)
        gdBackXOffset = dpP0.X
    End Sub

    Friend Sub SixteenMidBodiceFront()

        Try

            ' Fin lengths start at 0 for CalcEmpireFrontDarts; GetEmpireFinLength supplies the
            ' values used for drawing.
            FrontFinLength = 0
            BackFinLength = 0

            GetLayer(iLayerNum, colLayerColor, 1)

            BustCupAdjustment(BustAdj)

            GetChest(FChest, BChest)
            GetWaist(FWaist, BWaist)
            GetHip(FHip, BHip)

            GetFrontDartPoint(FUDartPoint, FLDartPoint)
            CalcSheathSideBustDart(SideTop, SideBottom, FSideWaist, FArmDepth, SideDartCenter, SideDartPt)
            SideDartAngle = CalcAngle(FUDartPoint, SideTop, SideBottom)

            CalcEmpireFrontDarts(SideBottom, FUDartPoint, FrontFinLength, FWaist, FHip, FSideWaist)

            FSideWaist.Y -= udtSetting.Blousing

            WaistRightDart.X = gdpEmpireFRDart.X
            WaistRightDart.Y = gdpEmpireFRDart.Y

            WaistLeftDart.X = gdpEmpireFLDart.X
            WaistLeftDart.Y = gdpEmpireFLDart.Y

            GetEmpireFinLength(FrontFinLength, BackFinLength)

            DrawNecklineFront(SideDartAngle, FrontFinLength, BustAdj, 100, colUFRONT)
            CalcFrontShoulderPt(NeckPt, ShoulderPt)
            CalcFrontArmhole(FArmDepth, UarmMid, ArmscyeTop, LArmMid, ArmscyeBottom)

            'Move neckpt, shoulderRight, shoulderleft, UarmMid
            LegLength = LINELENGTH(NeckPt, ShoulderPt)
            LegLength = LegLength / 2 + udtSetting.ShoulderDartPos
            Locate(NeckPt, ShoulderPt, LegLength, ShoulderRight)

            LegLength = LINELENGTH(FUDartPoint, ArmscyeTop)
            ' ArmscyeTop keeps its position for the front piece, while its moved copy
            ' ArmscyeBottom, LArmMid and FArmDepth move by SideDartAngle for the side piece.
            LinePt(FUDartPoint, ArmscyeTop, LegLength, SideDartAngle, ArmscyeBottom)
            LegLength = LINELENGTH(FUDartPoint, LArmMid)
            LinePt(FUDartPoint, LArmMid, LegLength, SideDartAngle, LArmMid)
            LegLength = LINELENGTH(FUDartPoint, FArmDepth)
            LinePt(FUDartPoint, FArmDepth, LegLength, SideDartAngle, FArmDepth)

            DrawFrontShoulderLine(NeckPt, ShoulderPt, ShoulderRight, ShoulderLeft)

            'Draw only ArmScyeTop.
            DrawUpperFrontArmhole(NeckPt, ShoulderPt, UarmMid, ArmscyeTop)
            ' The front piece's armhole ends at ArmscyeTop and runs straight to the dart point.
            AddLineBP(ArmscyeTop, FUDartPoint)

            Locate(FUDartPoint, ArmscyeTop, 2, P0)
            Locate(FUDartPoint, WaistRightDart, 2, P1)
            FilledRectangleMarking(P0)
            FilledRectangleMarking(P1)

            ' Everything after layer selector 7 forms the side front piece.
            GetLayer(iLayerNum, colLayerColor, 7)

            DrawLowerFrontArmhole(ArmscyeBottom, FArmDepth, LArmMid)

            Locate(FUDartPoint, ArmscyeBottom, 2, P0)
            Locate(FUDartPoint, WaistLeftDart, 2, P1)
            Locate(FUDartPoint, WaistLeftDart, 1.75, P2)
            AddLineBP(ArmscyeBottom, P0)
            AddArcBP(P0, P2, P1)

            ' Stored for SixteenMidBodiceBack, which passes it to CalcBackArmDepth.
            gdFSideseamLength = LINELENGTH(FArmDepth, FSideWaist)

            EmpirePrincessFrontWaistline(P1, FUDartPoint)

            dpP0.X = FUDartPoint.X + 0.5
            dpP0.Y = FArmDepth.Y - 1
            gsPieceName = "Front"
            DrawStyleText(dpP0, 100)

            If udtSetting.SeamAll > 0 Then AddSeams(100, colUFRONT, True)

            Exit Sub
        Catch ex As Exception
            GeneralError(System.Reflection.MethodBase.GetCurrentMethod.Name, ex)
        End Try
    End Sub

    Friend Sub SixteenMidBodiceBack()

        BackFinLength = 0

        GetLayer(iLayerNum, colLayerColor, 2)

        GetChest(FChest, BChest)
        GetWaist(FWaist, BWaist)

        DrawNecklineBack(BackFinLength, 104, colUBACK)

        Depth = udtMeas.Cb / 2

        BArmDepth.X = -(gdBodyWidth - BChest)
        ' Armdrop lowers the back arm depth below half of Cb.
        BArmDepth.Y = Depth - udtSetting.Armdrop

        BSideWaist.X = -(gdBodyWidth - BWaist)
        BSideWaist.Y = BackFinLength

        CbNeckPt.X = -(gdBodyWidth)
        CbNeckPt.Y = 3

        CbWaistPt.X = -(gdBodyWidth)
        CbWaistPt.Y = BackFinLength

        BNeckPt.X = gdpBNeckPt.X
        BNeckPt.Y = gdpBNeckPt.Y

        ShoulderPt.X = gdpBShldPt.X
        ShoulderPt.Y = gdpBShldPt.Y
        ' Only the X of the side waist is published in gdpBSideWaist.
        gdpBSideWaist.X = BSideWaist.X

        CalcBackArmDepth(gdFSideseamLength, BSideWaist, BArmDepth)

        DrawBackShoulderLine(BNeckPt, ShoulderPt)
        CalcBackArmhole(ShoulderPt, BArmDepth, UarmMid, ArmscyeTop, LArmMid, ArmscyeBottom)
        DrawBackArmhole(BNeckPt, ShoulderPt, BArmDepth, UarmMid, ArmscyeTop, LArmMid)

        DrawMarkings(BArmDepth, BSideWaist)
        AddLineBP(CbWaistPt, BSideWaist)

        ' Unlike the kirtle back, the front points are passed first here and layer 102 is the one
        ' aligned; its pieces then move to the back layer.
        AlignPieces(102, FArmDepth, FSideWaist, BArmDepth, BSideWaist)
        'changes back pieces to back layer
        ChangeLayers(102, 104, colUBACK)

        dpP0.X = -(gdBodyWidth - 4)
        dpP0.Y = 4
        gsPieceName = "Bodice Back"
        DrawText(dpP0, 104)

        If udtSetting.SeamAll > 0 Then AddSeams(104, colUBACK, True)

        'Separate back pieces.
        dpP0.X = -8
        dpP0.Y = 0

        SeparatePieces(104, dpP0)

        gdSloperXOffset = dpP0.X
        gdBackXOffset = dpP0.X
    End Sub

    Friend Sub SixteenEmpireBodiceFront()

        Try

            ' CInt rounds half to even, so RaiseWaist 2.5 gives 2 and 3.5 gives 4; CfNeckPt below
            ' uses the unrounded value.
            FrontFinLength = CInt(udtSetting.RaiseWaist)
            BackFinLength = CInt(udtSetting.RaiseWaist)

            GetLayer(iLayerNum, colLayerColor, 1)

            GetChest(FChest, BChest)
            CalcNeckline()
            ' BustAdj is not computed in this sub, so it carries whatever an earlier sub in this
            ' module left, or 0 if none ran.
            CalcNeckShoulderPoints(BustAdj)

            GetFrontDartPoint(FUDartPoint, FLDartPoint)

            ' Multiplying by 1 leaves half of Cb, for example Cb 16 gives 8.
            Depth = udtMeas.Cb / 2 * 1

            ' The front is drafted at negative X; FChest 9 puts the arm depth at -9 and the side
            ' waist at -8.5.
            FArmDepth.X = -FChest
            FArmDepth.Y = Depth - udtSetting.Armdrop

            FSideWaist.X = FArmDepth.X + 0.5
            FSideWaist.Y = FrontFinLength

            CfNeckPt.X = 0
            CfNeckPt.Y = udtSetting.RaiseWaist + 2

            CfWaistPt.X = 0
            CfWaistPt.Y = FrontFinLength

            CalcFrontShoulderPt(NeckPt, ShoulderPt)
            CalcFrontArmhole(FArmDepth, UarmMid, ArmscyeTop, LArmMid, ArmscyeBottom)

            ' The centre front line is trimmed by SeamAll at both ends, so with SeamAll 0 it spans
            ' neck to waist.
            dpP0.X = 0
            dpP0.Y = CfNeckPt.Y + udtSetting.SeamAll

            dpP1.X = 0
            dpP1.Y = CfWaistPt.Y - udtSetting.SeamAll
            DrawCF(dpP0, dpP1)

            dpP0.X = NeckPt.X
            ' The neck arc's middle point sits 0.25 below the neck point; its length is kept in
            ' gdFNeckLength.
            dpP0.Y = NeckPt.Y - 0.25
            AddArcBP(CfNeckPt, dpP0, NeckPt)
            gdFNeckLength = LENGTHOFARC(CfNeckPt, dpP0, NeckPt)

            DrawFrontShoulderLine(NeckPt, ShoulderPt, ShoulderRight, ShoulderLeft)
            DrawFrontArmhole(NeckPt, ShoulderPt, FChest, FArmDepth, UarmMid, ArmscyeTop, ArmscyeBottom, LArmMid)
            AddLineBP(FArmDepth, FSideWaist)

            AddLineBP(CfWaistPt, FSideWaist)
            ' The front side waist is published for use outside this module.
            gdpFSideWaist.X = FSideWaist.X
            gdpFSideWaist.Y = FSideWaist.Y

            ' Read by SixteenEmpireBodiceBack to fix its side waist position.
            gdFSideseamLength = LINELENGTH(FArmDepth, FSideWaist)

            dpP0.X = -4
            dpP0.Y = CfWaistPt.Y + 3
            gsPieceName = "Bodice Front"
            DrawStyleText(dpP0, 100)

            If udtSetting.SeamAll > 0 Then AddSeams(100, colUFRONT, True)

            Exit Sub
        Catch ex As Exception
            GeneralError(System.Reflection.MethodBase.GetCurrentMethod.Name, ex)
        End Try
    End Sub

    Friend Sub SixteenEmpireBodiceBack()

        BackFinLength = CInt(udtSetting.RaiseWaist)

        GetLayer(iLayerNum, colLayerColor, 2)

        GetChest(FChest, BChest)
        GetWaist(FWaist, BWaist)
        ' The back passes 0 where the front passes BustAdj, so no bust adjustment reaches the back
        ' neck and shoulder points.
        CalcNeckShoulderPoints(0)

        Depth = udtMeas.Cb / 2 * 1

        BArmDepth.X = -(gdBodyWidth - BChest)
        BArmDepth.Y = Depth - udtSetting.Armdrop

        BSideWaist.X = -(gdBodyWidth - BWaist)
        BSideWaist.Y = 0

        CbWaistPt.X = -(gdBodyWidth)
        CbWaistPt.Y = BackFinLength

        BNeckPt.X = gdpBNeckPt.X
        BNeckPt.Y = gdpBNeckPt.Y
        ShoulderPt.X = gdpBShldPt.X
        ShoulderPt.Y = gdpBShldPt.Y
        ' The side waist is placed at the front side seam length from the arm depth before its
        ' height is forced.
        Locate(BArmDepth, BSideWaist, gdFSideseamLength, BSideWaist)
        'Move sidewaist back to waistline
        BSideWaist.Y = CbWaistPt.Y
        gdpBSideWaist.X = BSideWaist.X
        AddLineBP(CbWaistPt, BNeckPt)
        gdBNeckLength = LINELENGTH(CbWaistPt, BNeckPt)
        DrawBackShoulderLine(BNeckPt, ShoulderPt)
        CalcBackArmhole(ShoulderPt, BArmDepth, UarmMid, ArmscyeTop, LArmMid, ArmscyeBottom)
        DrawBackArmhole(BNeckPt, ShoulderPt, BArmDepth, UarmMid, ArmscyeTop, LArmMid)

        AddLineBP(BArmDepth, BSideWaist)
        AddLineBP(CbWaistPt, BSideWaist)
        ' The front waist length is set equal to the back, so both empire waistlines measure the
        ' same.
        gdEmpireBWaistLength = LINELENGTH(CbWaistPt, BSideWaist)
        gdEmpireFWaistLength = gdEmpireBWaistLength

        dpP0.X = -(gdBodyWidth - 4)
        dpP0.Y = CbWaistPt.Y + 4
        gsPieceName = "Bodice Back"
        DrawText(dpP0, 104)

        If udtSetting.SeamAll > 0 Then AddSeams(104, colUBACK, True)

        ' The back layer is shifted 5 left, and the resulting X is kept as both the sloper and
        ' back offsets.
        dpP0.X = -5
        dpP0.Y = 0

        SeparatePieces(104, dpP0)

        gdSloperXOffset = dpP0.X
        gdBackXOffset = dpP0.X
    End Sub

End Module
