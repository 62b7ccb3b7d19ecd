Option Strict Off
Option Explicit On

Imports System.Math
Imports GarviNia.modStructures

Module modSaris

    ''' <summary>
    ''' Scratch points reused for arc control points, label anchors and temporary line ends; each
    ''' use sets or receives both coordinates just before the call that reads them, so nothing in
    ''' them is relied on between steps.
    ''' </summary>
    Private dpP0 As Point2d
    Private dpP1 As Point2d
    ''' <summary>
    ''' Extension widths passed to DrawAlternateCenterFront and DrawAlternateCenterBack; the
    ''' sundress front also uses FExtension directly as the X of its closure line.
    ''' </summary>
    Private FExtension As Double
    Private BExtension As Double
    ''' <summary>
    ''' Always set to 0.25 immediately before each DrawSariFrontDarts call in this module.
    ''' </summary>
    Private dDartWidth As Double
    ''' <summary>
    ''' Named bodice points shared by every routine; because they are module fields, a routine that
    ''' never reassigns one (CfNeckPt in the two double katori fronts, for example) draws with
    ''' whatever the last routine left in it.
    ''' </summary>
    Private BArmDepth As Point2d
    Private CfNeckPt As Point2d
    Private BNeckPt As Point2d
    Private FSideHem As Point2d
    Private BUDartPoint As Point2d
    Private BLDartPoint As Point2d
    Private FArmDepth, ArmscyeTop, ArmscyeBottom As Point2d
    Private ShoulderLeft, ShoulderRight As Point2d
    Private NeckPt, ShoulderPt, LArmMid, UarmMid As Point2d
    ''' <summary>
    ''' Angle returned by CalcAngle at FUDartPoint between SideTop and SideBottom; the katori fronts
    ''' pass its negative to LinePt to swing waist points about the bust point.
    ''' </summary>
    Private SideDartAngle As Double
    Private SideDartCenter, SideDartPt As Point2d
    Private CfWaistPt As Point2d
    Private SideTop, SideBottom As Point2d
    Private WaistLeftDart, WaistRightDart As Point2d
    Private BChest As Double
    Private BSideWaist As Point2d
    Private CbNeckPt As Point2d
    Private CbHem As Point2d
    ''' <summary>
    ''' Scratch distance, remeasured with LINELENGTH right before each LinePt or Locate that needs
    ''' it, so a swung point keeps its distance from the pivot.
    ''' </summary>
    Private LegLength As Double
    Private FChest As Double
    ''' <summary>
    ''' Two thirds of udtMeas.Cf, evaluated left to right as (Cf / 3) * 2; for example Cf = 15 gives
    ''' 5 * 2 = 10.
    ''' </summary>
    Private Depth As Double
    Private FWaist As Double
    Private BWaist As Double
    Private FSideWaist As Point2d
    Private FUDartPoint As Point2d
    ''' <summary>
    ''' Scratch construction points for raglan seams, pinafore strips and shoulder curves, rebuilt
    ''' in each routine that uses them.
    ''' </summary>
    Private P0 As Point2d
    Private P1 As Point2d
    Private P2 As Point2d
    Private FrontFinLength As Double
    Private BackFinLength As Double
    Private FHip As Double
    Private BHip As Double
    ''' <summary>
    ''' Bust cup adjustment; every front that uses it adds twice its value to FArmDepth.Y, so 0.25
    ''' lowers the arm depth by 0.5.
    ''' </summary>
    Private BustAdj As Double
    Private FLDartPoint As Point2d
    ''' <summary>
    ''' Mirrored copies of the one-side points, filled only by CalculateFrontRightSidePoints or
    ''' CalculateBackLeftSidePoints and then drawn as the second side of the piece.
    ''' </summary>
    Private RNeckPt As Point2d
    Private RShoulderPt As Point2d
    Private RArmscyeTop As Point2d
    Private RArmscyeBottom As Point2d
    Private RShoulderLeft As Point2d
    Private RShoulderRight As Point2d
    Private RFSideWaist As Point2d
    Private RFArmDepth As Point2d
    Private RBSideWaist As Point2d
    Private RBArmDepth As Point2d
    Private RFUDartPoint As Point2d
    Private RUarmMid As Point2d
    Private RLArmMid As Point2d
    Private RSideTop As Point2d
    Private RSideBottom As Point2d
    Private RSideDartCenter As Point2d
    Private RSideDartPt As Point2d
    Private RFSideHem As Point2d
    ''' <summary>
    ''' Layer colour and number handed to GetLayer; iLayerNum starts at -1 and is not assigned
    ''' directly anywhere in this module.
    ''' </summary>
    Private colLayerColor As System.Drawing.Color
    Private iLayerNum As Integer = -1

    ''' <summary>
    ''' Drafts the basic empire-line sari front on layer 100: dart and side points first, then the
    ''' neckline, shoulder, armhole and side seam, optional sari darts, waistline, label, seams and
    ''' belt, in that order.
    ''' </summary>
    Friend Sub SariFront()

        Try

            ' Writes into the shared style record, so ULength stays 3 for any code that reads
            ' udtStyle after this draft.
            udtStyle.ULength = 3

            ' FrontFinLength is the Y of the front waistline in every later step
            ' (EmpireSariFrontWaistline, SariBeltFront), so it is taken before any point is
            ' computed.
            GetDressWaistLength(FrontFinLength, BackFinLength)

            GetFrontDartPoint(FUDartPoint, FLDartPoint)
            BustCupAdjustment(BustAdj)

            GetChest(FChest, BChest)
            GetWaist(FWaist, BWaist)
            GetHip(FHip, BHip)


            GetCfNeckPoint(CfNeckPt)

            'Set the depth of the sari
            'Nov 2020
            Depth = udtMeas.Cf / 3 * 2

            'Front draft
            'Jan 2017
            CalcSheathSideBustDart(SideTop, SideBottom, FSideWaist, FArmDepth, SideDartCenter, SideDartPt)
            'Jan 2017
            CalcEmpireFrontDarts(SideBottom, FUDartPoint, FrontFinLength, FWaist, FHip, FSideWaist)

            ' The angle is measured before FArmDepth.Y is lowered below, so it uses the arm depth
            ' given by CalcSheathSideBustDart.
            SideDartAngle = CalcAngle(FUDartPoint, SideTop, SideBottom)
            ' Lowers the arm depth by twice the cup adjustment; with BustAdj = 0.5 the arm depth
            ' moves 1 unit toward the waist. SideTop and SideBottom are not moved with it.
            FArmDepth.Y = FArmDepth.Y + (BustAdj * 2)

            ' Waist style 2 drops the waistline by 1 before the neckline, waistline and belt are
            ' drawn, so all three use the lengthened value.
            If udtStyle.FWaistStyle = 2 Then FrontFinLength = FrontFinLength + 1
            ' Receives the already lowered arm depth, the side dart angle and the possibly
            ' lengthened waist, so it must stay after the three preceding adjustments.
            DrawNecklineFront(SideDartAngle, FrontFinLength, BustAdj, 100, colUFront)

            'Layer 1
            GetLayer(iLayerNum, colLayerColor, 1)
            ' The shoulder and armhole points are computed before any drawing because
            ' DrawFrontShoulderLine, DrawFrontArmhole and DrawFrontUpperDarts all receive them.
            CalcFrontShoulderPt(NeckPt, ShoulderPt)
            CalcFrontArmhole(FArmDepth, UarmMid, ArmscyeTop, LArmMid, ArmscyeBottom)
            ' Only dart styles 4 to 7 pass the shoulder and armhole points through
            ' CalcUpperFrontDarts; every other style draws with the points from
            ' CalcFrontShoulderPt and CalcFrontArmhole.
            Select Case udtStyle.FDarts
                Case 4 To 7
                    CalcUpperFrontDarts(NeckPt, ShoulderPt, FUDartPoint, UarmMid, LArmMid, FArmDepth, SideDartAngle, ShoulderRight, ShoulderLeft, ArmscyeTop, ArmscyeBottom)
            End Select

            ' With waist fit 2 the side waist is moved straight below SideBottom, and the global
            ' copy is updated too so code reading gdpFSideWaist sees the same X as the drawn side
            ' seam.
            If udtStyle.WaistFit = 2 Then
                FSideWaist.X = SideBottom.X
                gdpFSideWaist.X = FSideWaist.X
            End If

            DrawBustPt()

            DrawFrontShoulderLine(NeckPt, ShoulderPt, ShoulderRight, ShoulderLeft)
            DrawFrontArmhole(NeckPt, ShoulderPt, FChest, FArmDepth, UarmMid, ArmscyeTop, ArmscyeBottom, LArmMid)
            DrawDressFrontSideseam(FArmDepth, SideTop, SideBottom, FSideWaist)
            DrawFrontUpperDarts(NeckPt, FUDartPoint, SideTop, SideBottom, ShoulderLeft, ShoulderRight, ArmscyeTop, ArmscyeBottom, SideDartCenter, SideDartPt, FArmDepth, FSideWaist)

            ' Styles 19 and 20 add sari darts of width 0.25. Both armhole globals lose two dart
            ' widths (0.5), e.g. gdFArmLength 9 becomes 8.5. This runs after DrawFrontArmhole, so
            ' only the stored lengths change, not the curve already drawn.
            Select Case udtStyle.FDarts
                Case 19, 20
                    Const CsDARTWIDTH As Double = 0.25
                    dDartWidth = CsDARTWIDTH
                    gdFArmBot = gdFArmBot - (CsDARTWIDTH * 2)
                    gdFArmLength = gdFArmLength - (CsDARTWIDTH * 2)
                    DrawSariFrontDarts(FUDartPoint, ArmscyeTop, LArmMid, FArmDepth, dDartWidth)
            End Select

            'Jan 2017
            EmpireSariFrontWaistline(FrontFinLength)

            'Construction Text
            dpP0.X = -3
            ' The label sits 3 units to the left of centre front at arm depth level; gsPieceName
            ' is set first because DrawStyleText takes only a position and a layer.
            dpP0.Y = FArmDepth.Y
            gsPieceName = "Front"
            DrawStyleText(dpP0, 100)

            ' Seams are added only when SeamAll is positive and only after every outline of layer
            ' 100 has been added in this routine.
            If udtSetting.SeamAll > 0 Then AddSeams(100, colUFront, True)

            If udtStyle.BeltedFront = True Then SariBeltFront(FrontFinLength)

        Catch ex As Exception
            ' Any failure is reported with this routine's name, and the remaining drafting steps
            ' are skipped.
            Dim sProcName As String = Reflection.MethodInfo.GetCurrentMethod.Name
            GeneralError(sProcName, ex)
        End Try

    End Sub

    ''' <summary>
    ''' Drafts the basic sari back on layer 104. It has no error handler, so an exception reaches
    ''' the caller. giBBodySide is reset to 0 first because SariOverlappedBack and SariPinaforeBack
    ''' leave it at 1.
    ''' </summary>
    Friend Sub SariBack()

        ' Rev: March 2017
        giBBodySide = 0

        GetDressWaistLength(FrontFinLength, BackFinLength)

        GetBackDartPoint(BUDartPoint, BLDartPoint)
        GetChest(FChest, BChest)
        GetWaist(FWaist, BWaist)
        GetHip(FHip, BHip)

        GetCbNeckPoint(CbNeckPt)

        'Set the depth of the sari
        'Nov 2020
        Depth = udtMeas.Cf / 3 * 2

        ' Back arm depth sits BChest in from centre back at Y = Depth; e.g. gdBodyWidth 20 and
        ' BChest 9 give X = -11, 9 units from the centre back line at X = -20.
        BArmDepth.X = -(gdBodyWidth - BChest)
        BArmDepth.Y = Depth

        'Jan 17
        CalcEmpireBackDarts(BArmDepth, BUDartPoint, BackFinLength, BWaist, BHip, BSideWaist)

        ' Without torso darts the side waist is placed BWaist plus the empire dart width from
        ' centre back; e.g. width 20, BWaist 7 and dart width 1 give X = -12.
        If udtStyle.NumBTorsoDarts = 0 Then BSideWaist.X = -(gdBodyWidth - (BWaist + gdEmpireBDartWidth))

        If udtStyle.BWaistStyle = 2 Then BackFinLength = BackFinLength + 1

        ' gdFSideseamLength is written in this module by CalculateFrontRightSidePoints and the
        ' katori fronts, so drafting one of those fronts first changes what this call receives.
        CalcBackArmDepth(gdFSideseamLength, BSideWaist, BArmDepth)

        If udtStyle.WaistFit = 2 Then
            BSideWaist.X = BArmDepth.X
            gdpBSideWaist.X = BSideWaist.X
        End If
        ' Copied unconditionally, not just for waist fit 2, so gdpBSideWaist always matches the
        ' drawn side waist; CalculateBackLeftSidePoints mirrors from this global rather than from
        ' BSideWaist.
        gdpBSideWaist.X = BSideWaist.X
        gdpBSideWaist.Y = BSideWaist.Y
        DrawNecklineBack(BackFinLength, 104, colUBack)

        'Layer 2
        GetLayer(iLayerNum, colLayerColor, 2)

        ' Neck and shoulder points are read from the globals after DrawNecklineBack has run, so
        ' the shoulder line starts where that call's globals place the neck.
        BNeckPt.X = gdpBNeckPt.X
        BNeckPt.Y = gdpBNeckPt.Y
        ShoulderPt.X = gdpBShldPt.X
        ShoulderPt.Y = gdpBShldPt.Y
        DrawBackShoulderLine(BNeckPt, ShoulderPt)
        CalcBackArmhole(ShoulderPt, BArmDepth, UarmMid, ArmscyeTop, LArmMid, ArmscyeBottom)
        DrawBackArmhole(BNeckPt, ShoulderPt, BArmDepth, UarmMid, ArmscyeTop, LArmMid)

        ' The back side seam is one straight line from arm depth to side waist; the sari has no
        ' back side dart.
        AddLineBP(BArmDepth, BSideWaist)

        'Dec 2016
        EmpireSariBackWaistline(BackFinLength)

        ' Label goes 1 unit left of the armhole top at arm depth level.
        dpP0.X = ArmscyeTop.X - 1
        dpP0.Y = BArmDepth.Y
        gsPieceName = "Back"
        DrawText(dpP0, 104)

        If udtSetting.SeamAll > 0 Then AddSeams(104, colUBack, True)

        ' The offset returned in dpP0 moves layer 104 away from the front and is then stored in
        ' both offset globals for later code to read.
        GetSeparatePiecesBackOffset(dpP0)
        SeparatePieces(104, dpP0)
        gdSloperXOffset = dpP0.X
        gdBackXOffset = dpP0.X

        ' The back belt is controlled by the same BeltedFront flag as the front belt, so front and
        ' back belts are drawn together.
        If udtStyle.BeltedFront = True Then SariBeltBack(BackFinLength)

    End Sub

    ''' <summary>
    ''' Same sequence as SariFront but without GetCfNeckPoint, the upper dart pass for styles 4 to 7
    ''' and the waist-fit 2 side waist, so those values stay as the preceding calls leave them.
    ''' </summary>
    Friend Sub SariMultipleDartsFront()
        'This routine was implemeted to draw the front of the sari block modeled by pieces 
        'in an HMW 1950 book with SC-2 as the table of contents.
        Try

            udtStyle.ULength = 3
            GetDressWaistLength(FrontFinLength, BackFinLength)

            GetFrontDartPoint(FUDartPoint, FLDartPoint)
            BustCupAdjustment(BustAdj)

            GetChest(FChest, BChest)
            GetWaist(FWaist, BWaist)
            GetHip(FHip, BHip)

            'Set the depth of the sari
            'Nov 2020
            Depth = udtMeas.Cf / 3 * 2

            'Us style front
            CalcSheathSideBustDart(SideTop, SideBottom, FSideWaist, FArmDepth, SideDartCenter, SideDartPt)
            'Jan 2017
            CalcEmpireFrontDarts(SideBottom, FUDartPoint, FrontFinLength, FWaist, FHip, FSideWaist)

            SideDartAngle = CalcAngle(FUDartPoint, SideTop, SideBottom)
            ' Lowered after the angle and side dart are fixed, exactly as in SariFront, so the two
            ' drafts share the same arm depth.
            FArmDepth.Y = FArmDepth.Y + (BustAdj * 2)

            If udtStyle.FWaistStyle = 2 Then FrontFinLength = FrontFinLength + 1

            DrawNecklineFront(SideDartAngle, FrontFinLength, BustAdj, 100, colUFront)

            'Layer 1
            GetLayer(iLayerNum, colLayerColor, 1)
            CalcFrontShoulderPt(NeckPt, ShoulderPt)
            CalcFrontArmhole(FArmDepth, UarmMid, ArmscyeTop, LArmMid, ArmscyeBottom)

            DrawBustPt()

            DrawFrontShoulderLine(NeckPt, ShoulderPt, ShoulderRight, ShoulderLeft)
            DrawFrontArmhole(NeckPt, ShoulderPt, FChest, FArmDepth, UarmMid, ArmscyeTop, ArmscyeBottom, LArmMid)
            DrawDressFrontSideseam(FArmDepth, SideTop, SideBottom, FSideWaist)

            DrawFrontUpperDarts(NeckPt, FUDartPoint, SideTop, SideBottom, ShoulderLeft, ShoulderRight, ArmscyeTop, ArmscyeBottom, SideDartCenter, SideDartPt, FArmDepth, FSideWaist)

            ' As in SariFront, the armhole globals lose 0.5 when 0.25 sari darts are added.
            Select Case udtStyle.FDarts
                Case 19, 20
                    Const CsDARTWIDTH As Double = 0.25
                    dDartWidth = CsDARTWIDTH
                    gdFArmBot = gdFArmBot - (CsDARTWIDTH * 2)
                    gdFArmLength = gdFArmLength - (CsDARTWIDTH * 2)
                    DrawSariFrontDarts(FUDartPoint, ArmscyeTop, LArmMid, FArmDepth, dDartWidth)
            End Select

            EmpireSariFrontWaistline(FrontFinLength)

            'Construction Text
            dpP0.X = ShoulderPt.X + 2
            ' Label placed 2 units right of the shoulder point and 2 units below Depth; e.g. Depth
            ' 10 puts it at Y = 12.
            dpP0.Y = Depth + 2
            gsPieceName = "Front"
            DrawStyleText(dpP0, 100)

            If udtSetting.SeamAll > 0 Then AddSeams(100, colUFront, True)
            If udtStyle.BeltedFront = True Then SariBeltFront(FrontFinLength)

        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodInfo.GetCurrentMethod().Name
            GeneralError(sProcName, ex)
        End Try

    End Sub

    ''' <summary>
    ''' Back with waist darts only. It has no error handler, does not reset giBBodySide and does not
    ''' compute CbNeckPt, so those keep their last values.
    ''' </summary>
    Friend Sub SariWaistDartsBack()

        GetDressWaistLength(FrontFinLength, BackFinLength)

        GetBackDartPoint(BUDartPoint, BLDartPoint)
        GetChest(FChest, BChest)
        GetWaist(FWaist, BWaist)
        GetHip(FHip, BHip)

        'Set the depth of the sari
        Depth = udtMeas.Cf / 3 * 2

        BArmDepth.X = -(gdBodyWidth - BChest)
        BArmDepth.Y = Depth

        'Waist darts
        CalcEmpireBackDarts(BArmDepth, BUDartPoint, BackFinLength, BWaist, BHip, BSideWaist)
        ' Unlike SariBack, the dartless side waist here adds no empire dart width: width 20 and
        ' BWaist 7 give X = -13.
        If udtStyle.NumBTorsoDarts = 0 Then BSideWaist.X = -(gdBodyWidth - BWaist)
        'Waist darts Jan 2017
        CalcBackArmDepth(gdFSideseamLength, BSideWaist, BArmDepth)

        DrawNecklineBack(BackFinLength, 104, colUBack)

        'Layer 2
        GetLayer(iLayerNum, colLayerColor, 2)
        ' NeckPt is shared with the front routines, so after this back draft it holds the back
        ' neck point until a front routine recomputes it.
        NeckPt.X = gdpBNeckPt.X
        NeckPt.Y = gdpBNeckPt.Y
        ShoulderPt.X = gdpBShldPt.X
        ShoulderPt.Y = gdpBShldPt.Y
        DrawBackShoulderLine(NeckPt, ShoulderPt)
        CalcBackArmhole(ShoulderPt, BArmDepth, UarmMid, ArmscyeTop, LArmMid, ArmscyeBottom)
        DrawBackArmhole(NeckPt, ShoulderPt, BArmDepth, UarmMid, ArmscyeTop, LArmMid)

        AddLineBP(BArmDepth, BSideWaist)

        'Jan 2017
        EmpireSariBackWaistline(BackFinLength)
        ' Records the back waist measure in a global after the waistline is drawn.
        gdBWaistLength = BWaist
        ' Label 3 units in from centre back, 2 below Depth.
        dpP0.X = -(gdBodyWidth - 3)
        dpP0.Y = Depth + 2
        gsPieceName = "Back"
        DrawText(dpP0, 104)

        If udtSetting.SeamAll > 0 Then AddSeams(104, colUBack, True)

        GetSeparatePiecesBackOffset(dpP0)
        SeparatePieces(104, dpP0)
        gdSloperXOffset = dpP0.X
        gdBackXOffset = dpP0.X

        If udtStyle.BeltedFront = True Then SariBeltBack(BackFinLength)

    End Sub

    ''' <summary>
    ''' Waist-dart front. Compared with SariFront, it never lengthens the waist for style 2, draws
    ''' no sari darts for styles 19 or 20 and adds no belt.
    ''' </summary>
    Friend Sub SariWaistDartsFront()
        'This routine was implemeted to draw the front of the sari block modeled by pieces 
        'in an HMW 1950 book with SC-2 as the table of contents.
        Try

            udtStyle.ULength = 3
            GetDressWaistLength(FrontFinLength, BackFinLength)

            GetFrontDartPoint(FUDartPoint, FLDartPoint)
            BustCupAdjustment(BustAdj)

            GetChest(FChest, BChest)
            GetWaist(FWaist, BWaist)
            GetHip(FHip, BHip)

            'Set the depth of the sari
            Depth = udtMeas.Cf / 3 * 2

            'Us style front
            CalcSheathSideBustDart(SideTop, SideBottom, FSideWaist, FArmDepth, SideDartCenter, SideDartPt)
            CalcEmpireFrontDarts(SideBottom, FUDartPoint, FrontFinLength, FWaist, FHip, FSideWaist)

            ' Angle taken before the arm depth adjustment, as in the other fronts.
            SideDartAngle = CalcAngle(FUDartPoint, SideTop, SideBottom)

            FArmDepth.Y = FArmDepth.Y + (BustAdj * 2)

            ' FrontFinLength is passed unchanged here because this draft has no waist style 2
            ' lengthening step.
            DrawNecklineFront(SideDartAngle, FrontFinLength, BustAdj, 100, colUFront)

            'Layer 1
            GetLayer(iLayerNum, colLayerColor, 1)
            CalcFrontShoulderPt(NeckPt, ShoulderPt)
            CalcFrontArmhole(FArmDepth, UarmMid, ArmscyeTop, LArmMid, ArmscyeBottom)

            Select Case udtStyle.FDarts
                Case 4 To 7
                    CalcUpperFrontDarts(NeckPt, ShoulderPt, FUDartPoint, UarmMid, LArmMid, FArmDepth, SideDartAngle, ShoulderRight, ShoulderLeft, ArmscyeTop, ArmscyeBottom)
            End Select

            DrawBustPt()

            DrawFrontShoulderLine(NeckPt, ShoulderPt, ShoulderRight, ShoulderLeft)
            DrawFrontArmhole(NeckPt, ShoulderPt, FChest, FArmDepth, UarmMid, ArmscyeTop, ArmscyeBottom, LArmMid)
            DrawDressFrontSideseam(FArmDepth, SideTop, SideBottom, FSideWaist)

            DrawFrontUpperDarts(NeckPt, FUDartPoint, SideTop, SideBottom, ShoulderLeft, ShoulderRight, ArmscyeTop, ArmscyeBottom, SideDartCenter, SideDartPt, FArmDepth, FSideWaist)

            EmpireSariFrontWaistline(FrontFinLength)

            'Construction Text
            dpP0.X = ShoulderPt.X + 2
            dpP0.Y = Depth + 2
            gsPieceName = "Front"
            DrawStyleText(dpP0, 100)

            If udtSetting.SeamAll > 0 Then AddSeams(100, colUFront, True)


        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodInfo.GetCurrentMethod().Name
            GeneralError(sProcName, ex)
        End Try

    End Sub

    ''' <summary>
    ''' Overlapped front that draws one side, mirrors its points and adds the other side's neckline
    ''' and a crossing curve. ULength is not forced here and giFBodySide is not set before the first
    ''' neckline.
    ''' </summary>
    Friend Sub SariOverlappedFront()


        Try

            GetDressWaistLength(FrontFinLength, BackFinLength)

            GetFrontDartPoint(FUDartPoint, FLDartPoint)
            BustCupAdjustment(BustAdj)

            GetChest(FChest, BChest)
            GetWaist(FWaist, BWaist)
            GetHip(FHip, BHip)

            GetCfNeckPoint(CfNeckPt)

            'Set the depth of the sari
            Depth = udtMeas.Cf / 3 * 2

            CalcSheathSideBustDart(SideTop, SideBottom, FSideWaist, FArmDepth, SideDartCenter, SideDartPt)
            ' The side waist comes from CalcSariFrontSideWaist instead of CalcEmpireFrontDarts, so
            ' no empire waist darts are computed in this draft.
            CalcSariFrontSideWaist(FArmDepth, FrontFinLength, FWaist, FSideWaist)

            ' FUDartPoint here is the value from GetFrontDartPoint alone, since no empire dart
            ' call runs before the angle.
            SideDartAngle = CalcAngle(FUDartPoint, SideTop, SideBottom)
            FArmDepth.Y = FArmDepth.Y + (BustAdj * 2)

            DrawNecklineFront(SideDartAngle, FrontFinLength, BustAdj, 100, colUFront)

            'Layer 1
            GetLayer(iLayerNum, colLayerColor, 1)
            CalcFrontShoulderPt(NeckPt, ShoulderPt)
            CalcFrontArmhole(FArmDepth, UarmMid, ArmscyeTop, LArmMid, ArmscyeBottom)
            Select Case udtStyle.FDarts
                Case 4 To 7
                    CalcUpperFrontDarts(NeckPt, ShoulderPt, FUDartPoint, UarmMid, LArmMid, FArmDepth, SideDartAngle, ShoulderRight, ShoulderLeft, ArmscyeTop, ArmscyeBottom)
            End Select

            ' Waist fit 2 puts the side waist under the arm depth when there are no front darts
            ' and under SideBottom otherwise. CalculateFrontRightSidePoints, called next,
            ' reassigns FSideWaist.X by its own dart-style rule, while gdpFSideWaist keeps the X
            ' set in this block.
            If udtStyle.WaistFit = 2 Then
                If udtStyle.FDarts = 0 Then
                    FSideWaist.X = FArmDepth.X
                Else
                    FSideWaist.X = SideBottom.X
                End If
                gdpFSideWaist.X = FSideWaist.X
            End If

            'Determine the points on the right side
            CalculateFrontRightSidePoints()

            DrawBustPt()

            DrawFrontShoulderLine(NeckPt, ShoulderPt, ShoulderRight, ShoulderLeft)
            DrawFrontArmhole(NeckPt, ShoulderPt, FChest, FArmDepth, UarmMid, ArmscyeTop, ArmscyeBottom, LArmMid)
            DrawDressFrontSideseam(FArmDepth, SideTop, SideBottom, FSideWaist)
            DrawFrontUpperDarts(NeckPt, FUDartPoint, SideTop, SideBottom, ShoulderLeft, ShoulderRight, ArmscyeTop, ArmscyeBottom, SideDartCenter, SideDartPt, FArmDepth, FSideWaist)

            'Finish up the right side with neckline and shoulder lines
            'Set the body side
            giFBodySide = 1

            ' Second neckline pass with giFBodySide = 1, drawn after the first side is complete so
            ' it uses the same dart angle, waist and cup adjustment.
            DrawNecklineFront(SideDartAngle, FrontFinLength, BustAdj, 100, colUFront)
            ' RShoulderPt is passed as the result slot, so the mirrored shoulder point is replaced
            ' by the point LocateMid gives between the mirrored neck and shoulder.
            LocateMid(RNeckPt, RShoulderPt, RShoulderPt)
            AddLineBP(RNeckPt, RShoulderPt)
            dpP0.X = RShoulderPt.X
            dpP0.Y = RShoulderPt.Y - 0.25
            ' The crossing curve runs from this side's waist to the other side's shortened
            ' shoulder, with a control point 0.25 smaller in Y than the shoulder end.
            AddArcBP(FSideWaist, dpP0, RShoulderPt)

            'Construction Text
            dpP0.X = -3
            dpP0.Y = FArmDepth.Y
            gsPieceName = "Front"
            DrawStyleText(dpP0, 100)

            If udtSetting.SeamAll > 0 Then AddSeams(100, colUFront, True)


        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodInfo.GetCurrentMethod().Name
            GeneralError(sProcName, ex)
        End Try

    End Sub
    ''' <summary>
    ''' Overlapped back: the usual back on one side, then the mirrored neck and shoulder and a curve
    ''' from the side waist across to the far shoulder. It ends with giBBodySide = 1.
    ''' </summary>
    Friend Sub SariOverlappedBack()

        ' Rev: March 2017
        giBBodySide = 0

        GetDressWaistLength(FrontFinLength, BackFinLength)

        GetBackDartPoint(BUDartPoint, BLDartPoint)
        GetChest(FChest, BChest)
        GetWaist(FWaist, BWaist)
        GetHip(FHip, BHip)

        GetCbNeckPoint(CbNeckPt)

        'Set the depth of the sari
        Depth = udtMeas.Cf / 3 * 2

        BArmDepth.X = -(gdBodyWidth - BChest)
        BArmDepth.Y = Depth

        'Jan 17
        CalcEmpireBackDarts(BArmDepth, BUDartPoint, BackFinLength, BWaist, BHip, BSideWaist)

        ' The back arm depth is recalculated from the front side seam length; BSideWaist.X is not
        ' changed for the dartless case in this draft.
        CalcBackArmDepth(gdFSideseamLength, BSideWaist, BArmDepth)

        If udtStyle.WaistFit = 2 Then
            BSideWaist.X = BArmDepth.X
            gdpBSideWaist.X = BSideWaist.X
        End If

        DrawNecklineBack(BackFinLength, 104, colUBack)

        'Layer 2
        GetLayer(iLayerNum, colLayerColor, 2)
        BNeckPt.X = gdpBNeckPt.X
        BNeckPt.Y = gdpBNeckPt.Y
        ShoulderPt.X = gdpBShldPt.X
        ShoulderPt.Y = gdpBShldPt.Y
        DrawBackShoulderLine(BNeckPt, ShoulderPt)
        CalcBackArmhole(ShoulderPt, BArmDepth, UarmMid, ArmscyeTop, LArmMid, ArmscyeBottom)
        DrawBackArmhole(BNeckPt, ShoulderPt, BArmDepth, UarmMid, ArmscyeTop, LArmMid)

        AddLineBP(BArmDepth, BSideWaist)

        ' gdBWaistLength is set before the mirror step, which reads the back points but not this
        ' value.
        gdBWaistLength = BWaist

        'Finish up the other side of the back with neckline and shoulder lines
        'Set the body side
        giBBodySide = 1

        'Determine the points on the other side
        CalculateBackLeftSidePoints()

        'To build the other side neckline and shoulder
        dpP0.X = CbNeckPt.X - 0.5
        ' Arc from centre back neck to the mirrored neck point, bent by a control point 0.5
        ' further left, so the neckline continues past centre back.
        dpP0.Y = CbNeckPt.Y
        AddArcBP(CbNeckPt, dpP0, RNeckPt)
        ' RShoulderRight is not set by CalculateBackLeftSidePoints; it is produced here between
        ' the mirrored neck and shoulder points.
        LocateMid(RNeckPt, RShoulderPt, RShoulderRight)
        AddLineBP(RNeckPt, RShoulderRight)

        dpP0.X = RShoulderRight.X
        dpP0.Y = RShoulderRight.Y - 0.25
        ' Crossing curve from the back side waist to the far shoulder, control point 0.25 smaller
        ' in Y.
        AddArcBP(BSideWaist, dpP0, RShoulderRight)

        'Jan 2017
        dpP0.X = -(gdBodyWidth - 3)
        dpP0.Y = Depth + 2
        gsPieceName = "Back"
        DrawText(dpP0, 104)

        If udtSetting.SeamAll > 0 Then AddSeams(104, colUBack, True)

        GetSeparatePiecesBackOffset(dpP0)
        SeparatePieces(104, dpP0)
        gdSloperXOffset = dpP0.X
        gdBackXOffset = dpP0.X

    End Sub

    ''' <summary>
    ''' Pinafore front: side seam and darts are drawn on one side, but the neckline, shoulder and
    ''' armhole are only computed. A pinafore strip is then built from the arm depth across the
    ''' mirrored neck and shoulder.
    ''' </summary>
    Friend Sub SariPinaforeFront()
        'This routine was implemeted to draw the front of the sari block modeled by pieces 
        'in an HMW 1950 book with SC-2 as the table of contents.
        Try

            GetDressWaistLength(FrontFinLength, BackFinLength)

            GetFrontDartPoint(FUDartPoint, FLDartPoint)
            BustCupAdjustment(BustAdj)

            GetChest(FChest, BChest)
            GetWaist(FWaist, BWaist)
            GetHip(FHip, BHip)

            'Neckline and shoulder points
            CalcNeckline()
            ' Neckline and shoulder points are computed from the cup adjustment here because this
            ' draft never calls DrawNecklineFront.
            CalcNeckShoulderPoints(BustAdj)

            GetCfNeckPoint(CfNeckPt)

            'Set the depth of the sari
            Depth = udtMeas.Cf / 3 * 2

            CalcSheathSideBustDart(SideTop, SideBottom, FSideWaist, FArmDepth, SideDartCenter, SideDartPt)
            CalcSariFrontSideWaist(FArmDepth, FrontFinLength, FWaist, FSideWaist)

            SideDartAngle = CalcAngle(FUDartPoint, SideTop, SideBottom)
            ' Lowered after the angle, as in the other fronts; the pinafore arc below starts from
            ' this lowered arm depth.
            FArmDepth.Y = FArmDepth.Y + (BustAdj * 2)


            'Layer 1
            GetLayer(iLayerNum, colLayerColor, 1)
            CalcFrontShoulderPt(NeckPt, ShoulderPt)
            CalcFrontArmhole(FArmDepth, UarmMid, ArmscyeTop, LArmMid, ArmscyeBottom)

            If udtStyle.WaistFit = 2 Then
                If udtStyle.FDarts = 0 Then
                    FSideWaist.X = FArmDepth.X
                Else
                    FSideWaist.X = SideBottom.X
                End If
                gdpFSideWaist.X = FSideWaist.X
            End If

            'Draw right side of sari
            CalculateFrontRightSidePoints()

            DrawBustPt()

            DrawDressFrontSideseam(FArmDepth, SideTop, SideBottom, FSideWaist)
            DrawFrontUpperDarts(NeckPt, FUDartPoint, SideTop, SideBottom, ShoulderLeft, ShoulderRight, ArmscyeTop, ArmscyeBottom, SideDartCenter, SideDartPt, FArmDepth, FSideWaist)

            'Draw the pinafore part
            'Set the body side
            giFBodySide = 1

            ' Arc from the arm depth to the mirrored neck point, with a control point 0.25 to the
            ' right of the arm depth at the same Y.
            dpP1.X = FArmDepth.X + 0.25
            dpP1.Y = FArmDepth.Y
            AddArcBP(FArmDepth, dpP1, RNeckPt)

            ' RShoulderPt is passed as the result slot and so is replaced by the point between the
            ' mirrored neck and shoulder before it is marked.
            LocateMid(RNeckPt, RShoulderPt, RShoulderPt)
            DrawMarkings(RNeckPt, RShoulderPt)
            dpP0.X = RShoulderPt.X
            dpP0.Y = RShoulderPt.Y - 0.25
            AddArcBP(FSideWaist, dpP0, RShoulderPt)

            dpP1.X = CfNeckPt.X + 0.25
            dpP1.Y = CfNeckPt.Y
            ' P0 and P1 are found along the two arcs at -(ButtonWidth * 2); ButtonWidth 0.5 gives
            ' -1. The three lines below close the strip between RNeckPt, RShoulderPt, P0 and P1.
            LocatePtArc(RNeckPt, dpP1, CfNeckPt, -(udtSetting.ButtonWidth * 2), P0)

            LocatePtArc(RShoulderPt, dpP0, FSideWaist, -(udtSetting.ButtonWidth * 2), P1)
            AddLineBP(RNeckPt, P0)
            AddLineBP(RShoulderPt, P1)
            AddLineBP(P0, P1)

            'Construction Text
            dpP0.X = -3
            dpP0.Y = FArmDepth.Y
            gsPieceName = "Front"
            DrawStyleText(dpP0, 100)
            If udtSetting.SeamAll > 0 Then AddSeams(100, colUFront, True)

        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodInfo.GetCurrentMethod().Name
            GeneralError(sProcName, ex)
        End Try

    End Sub

    ''' <summary>
    ''' Pinafore back: no back neckline, shoulder or armhole is drawn, only the side seam, the
    ''' mirrored neck and the crossing curve. It ends with giBBodySide = 1.
    ''' </summary>
    Friend Sub SariPinaforeBack()

        ' Rev: March 2017
        giBBodySide = 0

        GetDressWaistLength(FrontFinLength, BackFinLength)

        GetBackDartPoint(BUDartPoint, BLDartPoint)
        GetChest(FChest, BChest)
        GetWaist(FWaist, BWaist)
        GetHip(FHip, BHip)

        GetCbNeckPoint(CbNeckPt)

        'Set the depth of the sari
        Depth = udtMeas.Cf / 3 * 2

        BArmDepth.X = -(gdBodyWidth - BChest)
        BArmDepth.Y = Depth

        'Jan 17
        CalcEmpireBackDarts(BArmDepth, BUDartPoint, BackFinLength, BWaist, BHip, BSideWaist)

        CalcBackArmDepth(gdFSideseamLength, BSideWaist, BArmDepth)

        If udtStyle.WaistFit = 2 Then
            BSideWaist.X = BArmDepth.X
            gdpBSideWaist.X = BSideWaist.X
        End If

        'Layer 2
        GetLayer(iLayerNum, colLayerColor, 2)
        BNeckPt.X = gdpBNeckPt.X
        BNeckPt.Y = gdpBNeckPt.Y
        ShoulderPt.X = gdpBShldPt.X
        ShoulderPt.Y = gdpBShldPt.Y
        ' The armhole points are computed without being drawn, because CalculateBackLeftSidePoints
        ' mirrors ArmscyeTop, UarmMid and LArmMid from them.
        CalcBackArmhole(ShoulderPt, BArmDepth, UarmMid, ArmscyeTop, LArmMid, ArmscyeBottom)


        AddLineBP(BArmDepth, BSideWaist)

        gdBWaistLength = BWaist

        giBBodySide = 1

        CalculateBackLeftSidePoints()

        dpP0.X = BArmDepth.X - 0.5
        dpP0.Y = BArmDepth.Y
        ' Arc from the back arm depth to the mirrored neck, control point 0.5 further left at arm
        ' depth level.
        AddArcBP(BArmDepth, dpP0, RNeckPt)

        LocateMid(RNeckPt, RShoulderPt, RShoulderRight)
        AddLineBP(RNeckPt, RShoulderRight)

        dpP0.X = RShoulderRight.X
        dpP0.Y = RShoulderRight.Y - 0.25
        AddArcBP(BSideWaist, dpP0, RShoulderRight)

        'Jan 2017
        dpP0.X = -(gdBodyWidth - 3)
        ' Label 2 units above arm depth, 3 units in from centre back.
        dpP0.Y = BArmDepth.Y - 2
        gsPieceName = "Back"
        DrawText(dpP0, 104)

        If udtSetting.SeamAll > 0 Then AddSeams(104, colUBack, True)

        GetSeparatePiecesBackOffset(dpP0)
        SeparatePieces(104, dpP0)
        gdSloperXOffset = dpP0.X
        gdBackXOffset = dpP0.X


    End Sub

    ''' <summary>
    ''' Off-shoulder front. The layer and colour are set directly rather than through GetLayer, and
    ''' the shoulder is replaced by a curve from the neck point with an armhole built from the
    ''' shoulder globals.
    ''' </summary>
    Friend Sub SariOffShoulderFront()
        'This routine was implemeted to draw the front of the sari block modeled by pieces 
        'in an HMW 1950 book with SC-2 as the table of contents.
        Try

            udtStyle.ULength = 3

            gActiveCAD.SetLayer(-1, 100)
            gActiveCAD.SetColor(-1, colUFront)

            ' Reset so the first-side drawing calls run for side 0 even after an overlapped or
            ' one-shoulder front left it at 1.
            giFBodySide = 0

            GetDressWaistLength(FrontFinLength, BackFinLength)

            BustCupAdjustment(BustAdj)
            GetFrontDartPoint(FUDartPoint, FLDartPoint)

            GetChest(FChest, BChest)
            GetWaist(FWaist, BWaist)
            GetHip(FHip, BHip)

            'Set the depth of the sari
            Depth = udtMeas.Cf / 3 * 2

            'Front design
            CalcSheathSideBustDart(SideTop, SideBottom, FSideWaist, FArmDepth, SideDartCenter, SideDartPt)
            'Jan 2017
            CalcEmpireFrontDarts(SideBottom, FUDartPoint, FrontFinLength, FWaist, FHip, FSideWaist)

            SideDartAngle = CalcAngle(FUDartPoint, SideTop, SideBottom)

            FArmDepth.Y = FArmDepth.Y + (BustAdj * 2)

            ' When waist style 2 lengthens the waist, CalcEmpireFrontDarts is run a second time
            ' just after this, so the empire darts reach the new waistline.
            If udtStyle.FWaistStyle = 2 Then FrontFinLength = FrontFinLength + 1

            'Jan 2017
            CalcEmpireFrontDarts(SideBottom, FUDartPoint, FrontFinLength, FWaist, FHip, FSideWaist)

            'Neckline and shoulder points
            CalcNeckline()
            CalcNeckShoulderPoints(BustAdj)

            ' Draws the off-shoulder neckline; NeckPt and ShoulderPt are then used as the start
            ' and end of the shoulder curve and armhole.
            FrontOffShoulderNeckline(NeckPt, ShoulderPt, FrontFinLength, 100, colUFront)

            ' Armhole top: X is 0.375 in from the front shoulder global less FChestWidth. Y is
            ' midway between Depth and Cf, plus FChestLevel and twice BustAdj; e.g. Cf 15, Depth
            ' 10, level 0, BustAdj 0 gives 5 / 2 + 10 = 12.5.
            ArmscyeTop.X = gdpFShldPt.X + 0.375 - udtSetting.FChestWidth
            ArmscyeTop.Y = (udtMeas.Cf - Depth) / 2 + Depth + udtSetting.FChestLevel + (BustAdj * 2)
            ' The upper armhole control point is taken 0.25 along from ShoulderPt toward
            ' ArmscyeTop, then raised by 0.05.
            Locate(ShoulderPt, ArmscyeTop, 0.25, UarmMid)
            UarmMid.Y = UarmMid.Y - 0.05
            ' Lower armhole control point 0.25 to the right of the arm depth at the same level.
            LArmMid.X = FArmDepth.X + 0.25
            LArmMid.Y = FArmDepth.Y
            ' Stores the neck-to-shoulder distance as the front shoulder length for later code.
            gdFShLth = LINELENGTH(NeckPt, ShoulderPt)

            DrawBustPt()

            ' The shoulder curve bends through a point 0.25 along toward the shoulder global,
            ' nudged 0.05 down.
            Locate(ShoulderPt, gdpFShldPt, 0.25, P2)
            P2.Y = P2.Y + 0.05
            AddArcBP(NeckPt, P2, ShoulderPt)

            DrawUpperFrontArmhole(NeckPt, ShoulderPt, UarmMid, ArmscyeTop)
            DrawLowerFrontArmhole(ArmscyeTop, FArmDepth, LArmMid)

            ' The side waist Y is forced to the final waist length, so the side seam ends on the
            ' waistline even after the lengthening above.
            FSideWaist.Y = FrontFinLength

            DrawDressFrontSideseam(FArmDepth, SideTop, SideBottom, FSideWaist)
            DrawFrontUpperDarts(NeckPt, FUDartPoint, SideTop, SideBottom, ShoulderLeft, ShoulderRight, ArmscyeTop, ArmscyeBottom, SideDartCenter, SideDartPt, FArmDepth, FSideWaist)

            Select Case udtStyle.FDarts
                Case 19, 20
                    Const CsDARTWIDTH As Double = 0.25
                    dDartWidth = CsDARTWIDTH
                    ' The armhole globals lose twice the 0.25 dart width, as in SariFront.
                    gdFArmBot = gdFArmBot - (CsDARTWIDTH * 2)
                    gdFArmLength = gdFArmLength - (CsDARTWIDTH * 2)
                    DrawSariFrontDarts(FUDartPoint, ArmscyeTop, LArmMid, FArmDepth, dDartWidth)
            End Select

            EmpireSariFrontWaistline(FrontFinLength)

            'Construction Text
            dpP0.X = FArmDepth.X + 3
            dpP0.Y = FArmDepth.Y
            gsPieceName = "Front"
            DrawStyleText(dpP0, 100)

            If udtSetting.SeamAll > 0 Then AddSeams(100, colUFront, True)

            If udtStyle.BeltedFront = True Then SariBeltFront(FrontFinLength)

        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodInfo.GetCurrentMethod().Name
            GeneralError(sProcName, ex)
        End Try

    End Sub

    ''' <summary>
    ''' Off-shoulder back on layer 104 with no error handler. Unlike SariBack it stores only
    ''' gdBackXOffset after separating, not gdSloperXOffset.
    ''' </summary>
    Friend Sub SariOffShoulderBack()

        ' Rev: March 2017
        giBBodySide = 0

        GetDressWaistLength(FrontFinLength, BackFinLength)

        GetBackDartPoint(BUDartPoint, BLDartPoint)
        GetChest(FChest, BChest)
        GetWaist(FWaist, BWaist)
        GetHip(FHip, BHip)

        'Set the depth of the sari
        Depth = udtMeas.Cf / 3 * 2

        BArmDepth.X = -(gdBodyWidth - BChest)
        BArmDepth.Y = Depth

        'Jan 17
        CalcEmpireBackDarts(BArmDepth, BUDartPoint, BackFinLength, BWaist, BHip, BSideWaist)
        ' Dartless side waist placed BWaist from centre back with no dart width added.
        If udtStyle.NumBTorsoDarts = 0 Then BSideWaist.X = -(gdBodyWidth - BWaist)

        If udtStyle.BWaistStyle = 2 Then BackFinLength = BackFinLength + 1

        'Both 2016
        CalcBackArmDepth(gdFSideseamLength, BSideWaist, BArmDepth)

        BackOffShoulderNeckline(NeckPt, ShoulderPt, BackFinLength, 104, colUBack)

        'Layer 2
        GetLayer(iLayerNum, colLayerColor, 2)
        ' UarmMid first serves only to give ArmscyeTop.X 0.01 to its left; it is recomputed from
        ' the shoulder below.
        UarmMid.X = gdpBShldPt.X - 0.5 + udtSetting.BChestWidth
        UarmMid.Y = gdpBShldPt.Y - 0.75 + udtSetting.BChestLevel - udtSetting.Armdrop
        ArmscyeTop.X = UarmMid.X - 0.01
        ' ArmscyeTop.Y is halfway between shoulder and arm depth plus BChestLevel; shoulder Y 2
        ' and arm depth 10 give 2 - (2 - 10) / 2 = 6.
        ArmscyeTop.Y = gdpBShldPt.Y - ((gdpBShldPt.Y - BArmDepth.Y) / 2) + udtSetting.BChestLevel

        Locate(ShoulderPt, gdpBShldPt, 0.25, P2)
        P2.Y = P2.Y + 0.05
        AddArcBP(NeckPt, P2, ShoulderPt)

        ' Upper armhole control point 0.25 from the shoulder toward the armhole top, raised by
        ' 0.05.
        Locate(ShoulderPt, ArmscyeTop, 0.25, UarmMid)
        UarmMid.Y = UarmMid.Y - 0.05

        DrawUpperBackArmhole(ShoulderPt, UarmMid, ArmscyeTop)

        ' Lower control point directly above ArmscyeTop by 0.25.
        LArmMid.X = ArmscyeTop.X
        LArmMid.Y = ArmscyeTop.Y - 0.25
        DrawLowerBackArmhole(ArmscyeTop, BArmDepth, LArmMid)

        AddLineBP(BArmDepth, BSideWaist)
        'Dec 2016
        EmpireSariBackWaistline(BackFinLength)
        dpP0.X = -(gdBodyWidth - 2)
        dpP0.Y = Depth
        gsPieceName = "Back"
        DrawText(dpP0, 104)

        If udtSetting.SeamAll > 0 Then AddSeams(104, colUBack, True)

        GetSeparatePiecesBackOffset(dpP0)
        SeparatePieces(104, dpP0)
        gdBackXOffset = dpP0.X

        If udtStyle.BeltedFront = True Then SariBeltBack(BackFinLength)

    End Sub

    ''' <summary>
    ''' Strapless or strap sundress front built on an alternate centre front. The shoulder and
    ''' armhole calculations are skipped; the neck and arm depth are set from Cf.
    ''' </summary>
    Friend Sub SariSundressFront()
        'This routine was implemeted to draw the front of the sari block modeled by pieces 
        'in an HMW 1950 book with SC-2 as the table of contents.
        'May 2016
        Try

            udtStyle.ULength = 3

            GetDressWaistLength(FrontFinLength, BackFinLength)

            BustCupAdjustment(BustAdj)
            GetFrontDartPoint(FUDartPoint, FLDartPoint)

            GetChest(FChest, BChest)
            GetWaist(FWaist, BWaist)
            GetHip(FHip, BHip)

            'Front design

            CalcSheathSideBustDart(SideTop, SideBottom, FSideWaist, FArmDepth, SideDartCenter, SideDartPt)
            'Jan 2017
            CalcEmpireFrontDarts(SideBottom, FUDartPoint, FrontFinLength, FWaist, FHip, FSideWaist)

            SideDartAngle = CalcAngle(FUDartPoint, SideTop, SideBottom)

            If udtStyle.FWaistStyle = 2 Then FrontFinLength = FrontFinLength + 1

            ' Any neckline other than 3 or 22 is changed to 3 in the shared style record, so the
            ' choice below only ever sees those two values.
            If udtStyle.FNeckline <> 3 And udtStyle.FNeckline <> 22 Then udtStyle.FNeckline = 3
            'New Nov 2019
            CfNeckPt.X = 0
            'New March 2020
            CfNeckPt.Y = (udtMeas.Cf / 3 * 2) + 0.5 + udtSetting.FNeckDepth

            'New March 2020
            FArmDepth.Y = (udtMeas.Cf / 3 * 2) - udtSetting.Armdrop

            'Jan 2018
            GetExtensions(FExtension, BExtension)
            ' CfNeckPt sits at centre front with Y = two thirds of Cf plus 0.5 plus FNeckDepth.
            ' FArmDepth.Y is replaced by two thirds of Cf less Armdrop, so no cup adjustment is
            ' added in this draft.
            DrawAlternateCenterFront(CfNeckPt, FrontFinLength, FExtension, 100, colUFront)

            ' The layer is reset after DrawAlternateCenterFront so the following lines land on
            ' layer 100.
            gActiveCAD.SetLayer(-1, 100)
            gActiveCAD.SetColor(-1, colUFront)

            DrawBustPt()

            Select Case udtStyle.FNeckline
                Case 3
                    ' Neckline 3 draws a strap stub StrapWidth wide, centred 1 unit left of the
                    ' bust point and 2 below the neck; bust X -4 and width 1 give ends at -4.5 and
                    ' -5.5.
                    dpP0.X = FUDartPoint.X - 1 + (udtSetting.StrapWidth / 2)
                    dpP0.Y = CfNeckPt.Y + 2
                    dpP1.X = FUDartPoint.X - 1 - (udtSetting.StrapWidth / 2)
                    dpP1.Y = CfNeckPt.Y + 2
                    AddLineBP(dpP0, dpP1)
                    AddLineBP(CfNeckPt, dpP0)
                    AddLineBP(dpP1, FArmDepth)
                Case Else
                    ' Any other neckline is a single arc from centre front neck to arm depth,
                    ' control point 0.25 left of the neck.
                    dpP1.X = CfNeckPt.X - 0.25
                    dpP1.Y = CfNeckPt.Y

                    AddArcBP(CfNeckPt, dpP1, FArmDepth)

            End Select

            Select Case udtStyle.UClosure
                Case 1, 2
                    ' Closures 1 and 2 extend the top edge from centre front to X = FExtension.
                    dpP1.X = FExtension
                    dpP1.Y = CfNeckPt.Y
                    AddLineBP(CfNeckPt, dpP1)
            End Select

            DrawDressFrontSideseam(FArmDepth, SideTop, SideBottom, FSideWaist)
            DrawFrontUpperDarts(NeckPt, FUDartPoint, SideTop, SideBottom, ShoulderLeft, ShoulderRight, ArmscyeTop, ArmscyeBottom, SideDartCenter, SideDartPt, FArmDepth, FSideWaist)
            Select Case udtStyle.FDarts
                Case 19, 20
                    Const CsDARTWIDTH As Double = 0.25
                    dDartWidth = CsDARTWIDTH
                    ' The armhole globals are not reduced here, unlike the other fronts with these
                    ' dart styles.
                    DrawSariFrontDarts(FUDartPoint, ArmscyeTop, LArmMid, FArmDepth, dDartWidth)
            End Select

            EmpireSariFrontWaistline(FrontFinLength)

            If udtSetting.SeamAll > 0 Then AddSeams(100, colUFront, True)

            ' Label 4 units left of centre front at arm depth level.
            dpP0.X = -4
            dpP0.Y = FArmDepth.Y
            gsPieceName = "Front"
            DrawStyleText(dpP0, 100)
            If udtStyle.BeltedFront = True Then SariBeltFront(FrontFinLength)

        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodInfo.GetCurrentMethod().Name
            GeneralError(sProcName, ex)
        End Try

    End Sub

    ''' <summary>
    ''' Sundress back with an error handler; centre back is built from DrawAlternateCenterBack and a
    ''' straight top edge at arm depth level.
    ''' </summary>
    Friend Sub SariSundressBack()

        Try
            GetDressWaistLength(FrontFinLength, BackFinLength)

            GetBackDartPoint(BUDartPoint, BLDartPoint)

            GetChest(FChest, BChest)
            GetHip(FHip, BHip)
            GetWaist(FWaist, BWaist)

            'Set the depth of the sari
            Depth = udtMeas.Cf / 3 * 2

            ' The arm depth is 0.5 nearer centre back than in SariBack; width 20 and BChest 9 give
            ' X = -11.5.
            BArmDepth.X = -(gdBodyWidth - (BChest - 0.5))
            BArmDepth.Y = Depth

            CbNeckPt.X = -gdBodyWidth
            CbNeckPt.Y = BArmDepth.Y
            'Jan 17
            CalcEmpireBackDarts(BArmDepth, BUDartPoint, BackFinLength, BWaist, BHip, BSideWaist)

            CalcBackArmDepth(gdFSideseamLength, BSideWaist, BArmDepth)

            ' Lengthened after the darts and arm depth are computed, so only the centre back,
            ' waistline and belt see the extra 1.
            If udtStyle.BWaistStyle = 2 Then BackFinLength = BackFinLength + 1

            ' CbNeckPt is set again after CalcBackArmDepth so its Y follows any change that call
            ' made to BArmDepth.
            CbNeckPt.X = -gdBodyWidth
            CbNeckPt.Y = BArmDepth.Y

            'Jan 2018
            GetExtensions(FExtension, BExtension)
            DrawAlternateCenterBack(CbNeckPt, BackFinLength, BExtension, 104, colUBack)


            gActiveCAD.SetLayer(-1, 104)
            gActiveCAD.SetColor(-1, colUBack)
            ' Straight top edge from arm depth across to centre back at the same Y.
            dpP1.X = -gdBodyWidth
            dpP1.Y = BArmDepth.Y
            AddLineBP(BArmDepth, dpP1)

            If udtStyle.WaistFit = 2 Then
                BSideWaist.X = BArmDepth.X
                gdpBSideWaist.X = BSideWaist.X
            End If
            AddLineBP(BArmDepth, BSideWaist)

            EmpireSariBackWaistline(BackFinLength)


            If udtSetting.SeamAll > 0 Then AddSeams(104, colUBack, True)
            dpP0.X = -(gdBodyWidth - 1)
            dpP0.Y = BArmDepth.Y
            gsPieceName = "Back"
            DrawText(dpP0, 104)

            GetSeparatePiecesBackOffset(dpP0)
            SeparatePieces(104, dpP0)
            gdBackXOffset = dpP0.X
            If udtStyle.BeltedFront = True Then SariBeltBack(BackFinLength)

        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodInfo.GetCurrentMethod().Name
            GeneralError(sProcName, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Halter front: the shoulder is cut 1.5 from the neck point, and a single arc runs from a
    ''' lowered arm depth up to that point in place of the armhole.
    ''' </summary>
    Friend Sub SariHalterFront()
        Try

            udtStyle.ULength = 3

            GetDressWaistLength(FrontFinLength, BackFinLength)

            BustCupAdjustment(BustAdj)
            GetFrontDartPoint(FUDartPoint, FLDartPoint)
            GetChest(FChest, BChest)
            GetWaist(FWaist, BWaist)
            GetHip(FHip, BHip)
            CalcSheathSideBustDart(SideTop, SideBottom, FSideWaist, FArmDepth, SideDartCenter, SideDartPt)
            ' Unlike the other fronts, the arm depth is lowered before CalcEmpireFrontDarts and
            ' the angle, so both use the lowered value.
            FArmDepth.Y = FArmDepth.Y + (BustAdj * 2)
            CalcEmpireFrontDarts(SideBottom, FUDartPoint, FrontFinLength, FWaist, FHip, FSideWaist)
            SideDartAngle = CalcAngle(FUDartPoint, SideTop, SideBottom)

            If udtStyle.FWaistStyle = 2 Then FrontFinLength = FrontFinLength + 1
            DrawNecklineFront(SideDartAngle, FrontFinLength, BustAdj, 100, colUFront)

            ' NeckPt and ShoulderPt are first copied from the globals, then passed to
            ' CalcFrontShoulderPt.
            NeckPt.X = gdpFNeckPt.X
            NeckPt.Y = gdpFNeckPt.Y
            ShoulderPt.X = gdpFShldPt.X
            ShoulderPt.Y = gdpFShldPt.Y

            DrawBustPt()

            CalcFrontShoulderPt(NeckPt, ShoulderPt)
            CalcFrontArmhole(FArmDepth, UarmMid, ArmscyeTop, LArmMid, ArmscyeBottom)

            ' ShoulderPt is both the direction point and the result slot, so the shoulder is
            ' replaced by the point 1.5 along from the neck.
            Locate(NeckPt, ShoulderPt, 1.5, ShoulderPt)
            AddLineBP(NeckPt, ShoulderPt)

            ' The arm depth is moved 0.5 along toward the side waist and then 0.5 to the right, so
            ' the halter arc starts below and inside the original arm depth.
            Locate(FArmDepth, FSideWaist, 0.5, FArmDepth)
            FArmDepth.X = FArmDepth.X + 0.5

            ' Arc control point 0.25 right of and 0.1 below the moved arm depth.
            LArmMid.X = FArmDepth.X + 0.25
            LArmMid.Y = FArmDepth.Y + 0.1
            AddArcBP(FArmDepth, LArmMid, ShoulderPt)

            DrawFrontUpperDarts(NeckPt, FUDartPoint, SideTop, SideBottom, ShoulderLeft, ShoulderRight, ArmscyeTop, ArmscyeBottom, SideDartCenter, SideDartPt, FArmDepth, FSideWaist)
            DrawDressFrontSideseam(FArmDepth, SideTop, SideBottom, FSideWaist)

            Select Case udtStyle.FDarts
                Case 19, 20
                    Const CsDARTWIDTH As Double = 0.25
                    dDartWidth = CsDARTWIDTH
                    gdFArmBot = gdFArmBot - (CsDARTWIDTH * 2)
                    gdFArmLength = gdFArmLength - (CsDARTWIDTH * 2)
                    ' ShoulderPt stands in for ArmscyeTop here because this draft has no armhole
                    ' top.
                    DrawSariFrontDarts(FUDartPoint, ShoulderPt, LArmMid, FArmDepth, dDartWidth)
            End Select

            EmpireSariFrontWaistline(FrontFinLength)

            ' Label 3 below the bust point.
            dpP0.X = FUDartPoint.X
            dpP0.Y = FUDartPoint.Y + 3
            gsPieceName = "Front"
            DrawStyleText(dpP0, 100)

            If udtSetting.SeamAll > 0 Then AddSeams(100, colUFront, True)
            If udtStyle.BeltedFront = True Then SariBeltFront(FrontFinLength)

        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodInfo.GetCurrentMethod().Name
            GeneralError(sProcName, ex)
        End Try

    End Sub

    ''' <summary>
    ''' Halter back with no error handler; the centre back and top edge are drawn as in the sundress
    ''' back.
    ''' </summary>
    Friend Sub SariHalterBack()

        GetDressWaistLength(FrontFinLength, BackFinLength)

        GetBackDartPoint(BUDartPoint, BLDartPoint)
        GetExtensions(FExtension, BExtension)

        GetChest(FChest, BChest)
        GetWaist(FWaist, BWaist)
        GetHip(FHip, BHip)

        'Set the depth of the sari
        Depth = udtMeas.Cf / 3 * 2

        'Waist darts
        'New March 2020
        BArmDepth.X = -(gdBodyWidth - (BChest - 0.5))
        BArmDepth.Y = Depth

        CalcEmpireBackDarts(BArmDepth, BUDartPoint, BackFinLength, BWaist, BHip, BSideWaist)

        ' Called after CalcEmpireBackDarts, so the darts are computed with the lengths from
        ' GetDressWaistLength while the waistline and belt use the ones from this call.
        GetEmpireFinLength(FrontFinLength, BackFinLength)

        CalcBackArmDepth(gdFSideseamLength, BSideWaist, BArmDepth)

        If udtStyle.BWaistStyle = 2 Then BackFinLength = BackFinLength + 1
        'New Nov 2019
        CbNeckPt.X = -gdBodyWidth
        CbNeckPt.Y = BArmDepth.Y

        'Draw back neckline
        gActiveCAD.SetLayer(-1, 104)
        gActiveCAD.SetColor(-1, colUBack)
        ' Layer and colour are set before DrawAlternateCenterBack here, the reverse of the
        ' sundress back.
        DrawAlternateCenterBack(CbNeckPt, BackFinLength, BExtension, 104, colUBack)
        dpP1.X = -gdBodyWidth
        dpP1.Y = BArmDepth.Y
        AddLineBP(BArmDepth, dpP1)

        If udtStyle.WaistFit = 2 Then
            BSideWaist.X = BArmDepth.X
            gdpBSideWaist.X = BSideWaist.X
        End If
        AddLineBP(BArmDepth, BSideWaist)

        EmpireSariBackWaistline(BackFinLength)

        gdBWaistLength = BWaist
        dpP0.X = -(gdBodyWidth - 2)
        dpP0.Y = BArmDepth.Y - 1
        gsPieceName = "Back"
        DrawText(dpP0, 104)

        If udtSetting.SeamAll > 0 Then AddSeams(104, colUBack, True)
        GetSeparatePiecesBackOffset(dpP0)
        SeparatePieces(104, dpP0)
        gdBackXOffset = dpP0.X
        If udtStyle.BeltedFront = True Then SariBeltBack(BackFinLength)

    End Sub

    ''' <summary>
    ''' One-shoulder front: a full first side with shoulder and armhole, then a mirrored second side
    ''' with only a neck-to-arm-depth arc, side seam, darts and waistline.
    ''' </summary>
    Friend Sub SariOneShoulderFront()
        'This routine was implemeted to draw the front of the sari block modeled by pieces 
        'in an HMW 1950 book with SC-2 as the table of contents.
        Try

            udtStyle.ULength = 3

            ' Reset so the first side is drawn for side 0 even if an earlier draft left 1.
            giFBodySide = 0

            GetDressWaistLength(FrontFinLength, BackFinLength)

            GetFrontDartPoint(FUDartPoint, FLDartPoint)
            BustCupAdjustment(BustAdj)
            GetChest(FChest, BChest)
            GetWaist(FWaist, BWaist)
            GetHip(FHip, BHip)

            GetCfNeckPoint(CfNeckPt)

            'Set the depth of the sari
            Depth = udtMeas.Cf / 3 * 2

            'Front draft
            CalcSheathSideBustDart(SideTop, SideBottom, FSideWaist, FArmDepth, SideDartCenter, SideDartPt)
            CalcEmpireFrontDarts(SideBottom, FUDartPoint, FrontFinLength, FWaist, FHip, FSideWaist)

            SideDartAngle = CalcAngle(FUDartPoint, SideTop, SideBottom)
            FArmDepth.Y = FArmDepth.Y + (BustAdj * 2)

            If udtStyle.FWaistStyle = 2 Then FrontFinLength = FrontFinLength + 1

            'Neckline and shoulder points
            CalcNeckline()
            CalcNeckShoulderPoints(BustAdj)

            'Layer 1
            GetLayer(iLayerNum, colLayerColor, 1)
            CalcFrontShoulderPt(NeckPt, ShoulderPt)
            CalcFrontArmhole(FArmDepth, UarmMid, ArmscyeTop, LArmMid, ArmscyeBottom)
            Select Case udtStyle.FDarts
                Case 4 To 7
                    CalcUpperFrontDarts(NeckPt, ShoulderPt, FUDartPoint, UarmMid, LArmMid, FArmDepth, SideDartAngle, ShoulderRight, ShoulderLeft, ArmscyeTop, ArmscyeBottom)
            End Select

            If udtStyle.WaistFit = 2 Then
                FSideWaist.X = SideBottom.X
                gdpFSideWaist.X = FSideWaist.X
            End If

            'Draw right side of sari
            CalculateFrontRightSidePoints()

            DrawBustPt()

            DrawFrontShoulderLine(NeckPt, ShoulderPt, ShoulderRight, ShoulderLeft)
            DrawFrontArmhole(NeckPt, ShoulderPt, FChest, FArmDepth, UarmMid, ArmscyeTop, ArmscyeBottom, LArmMid)
            DrawDressFrontSideseam(FArmDepth, SideTop, SideBottom, FSideWaist)
            DrawFrontUpperDarts(NeckPt, FUDartPoint, SideTop, SideBottom, ShoulderLeft, ShoulderRight, ArmscyeTop, ArmscyeBottom, SideDartCenter, SideDartPt, FArmDepth, FSideWaist)

            ' The first waistline is drawn with side 0; after giFBodySide becomes 1 it is drawn
            ' again for the mirrored side.
            EmpireSariFrontWaistline(FrontFinLength)

            Select Case udtStyle.FDarts
                Case 19, 20
                    Const CsDARTWIDTH As Double = 0.25
                    dDartWidth = CsDARTWIDTH
                    gdFArmBot = gdFArmBot - (CsDARTWIDTH * 2)
                    gdFArmLength = gdFArmLength - (CsDARTWIDTH * 2)
                    DrawSariFrontDarts(FUDartPoint, ArmscyeTop, LArmMid, FArmDepth, dDartWidth)
            End Select

            giFBodySide = 1

            ' The bare side is an arc from this side's neck to the mirrored arm depth; control
            ' point 0.25 left of and 0.05 below it. Its length is stored as the front neck length.
            dpP0.X = RFArmDepth.X - 0.25
            dpP0.Y = RFArmDepth.Y + 0.05
            AddArcBP(NeckPt, dpP0, RFArmDepth)
            gdFNeckLength = LENGTHOFARC(NeckPt, dpP0, RFArmDepth)

            DrawBustPt()

            DrawDressFrontSideseam(RFArmDepth, RSideTop, RSideBottom, RFSideWaist)

            ' Dart styles 1, 19 and 20 also get upper darts on the mirrored side, using the
            ' mirrored points.
            Select Case udtStyle.FDarts
                Case 1, 19, 20
                    DrawFrontUpperDarts(RNeckPt, RFUDartPoint, RSideTop, RSideBottom, RShoulderLeft, RShoulderRight, RArmscyeTop, RArmscyeBottom, RSideDartCenter, RSideDartPt, RFArmDepth, RFSideWaist)
            End Select
            Select Case udtStyle.FDarts
                Case 19, 20
                    Const CsDARTWIDTH As Double = 0.25
                    dDartWidth = CsDARTWIDTH
                    ' These sari darts are drawn with the first-side points and without reducing
                    ' the armhole globals again.
                    DrawSariFrontDarts(FUDartPoint, ArmscyeTop, LArmMid, FArmDepth, dDartWidth)
            End Select

            'Jan 2017
            EmpireSariFrontWaistline(FrontFinLength)

            'Construction Text
            dpP0.X = -3
            dpP0.Y = FArmDepth.Y
            gsPieceName = "Front"
            DrawStyleText(dpP0, 100)

            If udtSetting.SeamAll > 0 Then AddSeams(100, colUFront, True)

            ' The side flag goes back to 0, and the right empire dart X is negated, mirroring it
            ' across centre front before the belt reads it.
            giFBodySide = 0
            gdpEmpireFRDart.X = -gdpEmpireFRDart.X
            If udtStyle.BeltedFront = True Then SariBeltFront(FrontFinLength)

        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodInfo.GetCurrentMethod().Name
            GeneralError(sProcName, ex)
        End Try

    End Sub

    ''' <summary>
    ''' One-shoulder back: a full first side, then a neck-to-arm-depth arc and side seam on the
    ''' mirrored side, each side with its own waistline. It resets giBBodySide to 0 at the end.
    ''' </summary>
    Friend Sub SariOneShoulderBack()

        ' Rev: March 2017
        giBBodySide = 0

        GetDressWaistLength(FrontFinLength, BackFinLength)

        GetBackDartPoint(BUDartPoint, BLDartPoint)
        GetChest(FChest, BChest)
        GetWaist(FWaist, BWaist)
        GetHip(FHip, BHip)

        GetCbNeckPoint(CbNeckPt)

        'Set the depth of the sari
        Depth = udtMeas.Cf / 3 * 2

        BArmDepth.X = -(gdBodyWidth - BChest)
        BArmDepth.Y = Depth

        'Jan 17
        CalcEmpireBackDarts(BArmDepth, BUDartPoint, BackFinLength, BWaist, BHip, BSideWaist)

        If udtStyle.BWaistStyle = 2 Then BackFinLength = BackFinLength + 1

        CalcBackArmDepth(gdFSideseamLength, BSideWaist, BArmDepth)

        'Oct 19
        If udtStyle.WaistFit = 2 Then
            BSideWaist.X = BArmDepth.X
            gdpBSideWaist.X = BSideWaist.X
        End If

        'Layer 2
        GetLayer(iLayerNum, colLayerColor, 2)
        BNeckPt.X = gdpBNeckPt.X
        BNeckPt.Y = gdpBNeckPt.Y
        ShoulderPt.X = gdpBShldPt.X
        ShoulderPt.Y = gdpBShldPt.Y
        ' The back neck is raised 0.25 before the shoulder, armhole and mirror step, so the
        ' mirrored neck point is also 0.25 higher.
        BNeckPt.Y = BNeckPt.Y - 0.25
        DrawBackShoulderLine(BNeckPt, ShoulderPt)
        CalcBackArmhole(ShoulderPt, BArmDepth, UarmMid, ArmscyeTop, LArmMid, ArmscyeBottom)
        DrawBackArmhole(BNeckPt, ShoulderPt, BArmDepth, UarmMid, ArmscyeTop, LArmMid)

        AddLineBP(BArmDepth, BSideWaist)

        'Jan 2017
        EmpireSariBackWaistline(BackFinLength)
        gdBWaistLength = BWaist

        giBBodySide = 1
        CalculateBackLeftSidePoints()

        ' Arc from the back neck to the mirrored arm depth; control point 0.25 right of and 0.05
        ' below it. Its length is stored as the back neck length.
        dpP0.X = RBArmDepth.X + 0.25
        dpP0.Y = RBArmDepth.Y + 0.05
        AddArcBP(BNeckPt, dpP0, RBArmDepth)
        gdBNeckLength = LENGTHOFARC(BNeckPt, dpP0, RBArmDepth)
        AddLineBP(RBArmDepth, RBSideWaist)

        'Jan 2017
        EmpireSariBackWaistline(BackFinLength)

        dpP0.X = -(gdBodyWidth - 3)
        ' FArmDepth is not set in this routine, so the label's Y is what the last front draft
        ' left, or 0 if none ran.
        dpP0.Y = FArmDepth.Y
        gsPieceName = "Back"
        DrawText(dpP0, 104)

        If udtSetting.SeamAll > 0 Then AddSeams(104, colUBack, True)

        GetSeparatePiecesBackOffset(dpP0)
        SeparatePieces(104, dpP0)
        gdSloperXOffset = dpP0.X
        gdBackXOffset = dpP0.X

        'Oct 18
        giBBodySide = 0
        ' Mirrors the left empire dart across centre back: X becomes -(2W - |X|); width 20 and X
        ' -12 give -28.
        gdpEmpireBLDart.X = -(gdBodyWidth - System.Math.Abs(gdpEmpireBLDart.X) + gdBodyWidth)

        If udtStyle.BeltedFront = True Then SariBeltBack(BackFinLength)

    End Sub

    ''' <summary>
    ''' Katori front with one raglan seam. The side dart is closed by swinging the dart leg and side
    ''' waist about the bust point, and a side front piece on layer 102 is split off along a squared
    ''' raglan line.
    ''' </summary>
    Friend Sub KatoriSingleFront()
        'This routine was implemeted to draw the front of the sari block modeled by pieces 
        'in an HMW 1950 book with SC-2 as the table of contents.
        Try

            udtStyle.ULength = 3

            GetDressWaistLength(FrontFinLength, BackFinLength)

            GetFrontDartPoint(FUDartPoint, FLDartPoint)
            BustCupAdjustment(BustAdj)
            GetChest(FChest, BChest)
            GetWaist(FWaist, BWaist)
            GetHip(FHip, BHip)

            'Set the depth of the sari
            Depth = udtMeas.Cf / 3 * 2

            CalcSheathSideBustDart(SideTop, SideBottom, FSideWaist, FArmDepth, SideDartCenter, SideDartPt)
            CalcEmpireFrontDarts(SideBottom, FUDartPoint, FrontFinLength, FWaist, FHip, FSideWaist)

            SideDartAngle = CalcAngle(FUDartPoint, SideTop, SideBottom)
            FArmDepth.Y = FArmDepth.Y + (BustAdj * 2)

            If udtStyle.FWaistStyle = 2 Then FrontFinLength = FrontFinLength + 1
            DrawNecklineFront(SideDartAngle, FrontFinLength, BustAdj, 100, colUFront)


            CalcFrontShoulderPt(NeckPt, ShoulderPt)
            CalcFrontArmhole(FArmDepth, UarmMid, ArmscyeTop, LArmMid, ArmscyeBottom)

            ' The global side waist is saved before FSideWaist is swung below, so it keeps the
            ' unrotated point.
            gdpFSideWaist.X = FSideWaist.X
            gdpFSideWaist.Y = FSideWaist.Y

            'and the leg of the dart is....
            LegLength = LINELENGTH(gdpEmpireFLDart, FUDartPoint)

            ' The leg length is measured first so the swung left dart point stays the same
            ' distance from FUDartPoint.
            LinePt(FUDartPoint, gdpEmpireFLDart, LegLength, -SideDartAngle, WaistLeftDart)

            'Trim the waistline
            'Where does the waist intersect the sideseam
            LegLength = LINELENGTH(FSideWaist, FUDartPoint)

            ' Swings the side waist about the bust point by the negative side dart angle, keeping
            ' its distance, and overwrites FSideWaist with the result.
            LinePt(FUDartPoint, FSideWaist, LegLength, -SideDartAngle, FSideWaist)

            Dim tempPt As Point2d
            ' tempPt is the midpoint of the new waist between dart and side. P0 is 3 along from it
            ' toward the side, then squared off by -gdRAngle. P1 lies 0.25 beyond P0 away from
            ' tempPt.
            LocateMid(WaistLeftDart, FSideWaist, tempPt)
            Locate(tempPt, FSideWaist, 3.0#, P0)

            LinePt(tempPt, P0, 3.0#, -gdRAngle, P0)
            Locate(P0, tempPt, -0.25, P1)

            DrawBustPt()

            'Construct the diagonal front raglan seam
            AddArcBP(gdpRaglanFMidNeck, P1, P0)
            ' The raglan arc and its line are added once on the layer left current by the
            ' preceding calls and again after switching to layer 102, so both pieces carry the
            ' seam.
            AddLineBP(tempPt, P0)

            gActiveCAD.SetLayer(-1, 102)
            gActiveCAD.SetColor(-1, colUSFront)

            'Construct the diagonal front raglan seam
            AddArcBP(gdpRaglanFMidNeck, P1, P0)
            AddLineBP(tempPt, P0)

            DrawFrontShoulderLine(NeckPt, ShoulderPt, ShoulderRight, ShoulderLeft)
            DrawFrontArmhole(NeckPt, ShoulderPt, FChest, FArmDepth, UarmMid, ArmscyeTop, ArmscyeBottom, LArmMid)

            ' The side front gets a straight side seam from arm depth to the swung side waist.
            AddLineBP(FArmDepth, FSideWaist)

            gActiveCAD.SetLayer(-1, 100)
            gActiveCAD.SetColor(-1, colUFront)

            ' The front waistline runs through the midpoint, the swung side waist and the swung
            ' dart point.
            EmpireSariKatoriFrontWaistline(FrontFinLength, tempPt, FSideWaist, WaistLeftDart)

            'Construction Text
            dpP0.X = FUDartPoint.X
            dpP0.Y = FArmDepth.Y
            gsPieceName = "Front"
            DrawStyleText(dpP0, 100)

            'Jan 2017
            dpP0.X = FArmDepth.X + 1
            dpP0.Y = FArmDepth.Y - 1
            gsPieceName = "Side Front"
            DrawText(dpP0, 102)

            ' Stores the rotated side seam length for CalcBackArmDepth in the back routines.
            gdFSideseamLength = LINELENGTH(FArmDepth, FSideWaist)

            If udtSetting.SeamAll > 0 Then AddSeams(100, colUFront, True)
            If udtSetting.SeamAll > 0 Then AddSeams(102, colUSFront, True)

            dpP0.X = -4
            dpP0.Y = 0
            ' Moves the side front piece 4 units left so it no longer overlaps the front.
            SeparatePieces(102, dpP0)
            If udtStyle.BeltedFront = True Then SariBeltFront(FrontFinLength)

        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodInfo.GetCurrentMethod().Name
            GeneralError(sProcName, ex)
        End Try

    End Sub

    ''' <summary>
    ''' Katori front in four pieces: right front (100), upper front (101), side front (102) and left
    ''' front (103). The side dart is closed by swinging about the bust point, as in the single
    ''' katori.
    ''' </summary>
    Friend Sub KatoriDoubleFront()
        'This routine was implemeted to draw the front of the sari block modeled by pieces 
        'in an HMW 1950 book with SC-2 as the table of contents.
        'Feb 2017, April 2016
        Try

            udtStyle.ULength = 3

            GetDressWaistLength(FrontFinLength, BackFinLength)

            GetFrontDartPoint(FUDartPoint, FLDartPoint)
            BustCupAdjustment(BustAdj)
            GetChest(FChest, BChest)
            GetWaist(FWaist, BWaist)
            GetHip(FHip, BHip)

            GetExtensions(FExtension, BExtension)
            'Set the depth of the sari
            Depth = udtMeas.Cf / 3 * 2

            CalcSheathSideBustDart(SideTop, SideBottom, FSideWaist, FArmDepth, SideDartCenter, SideDartPt)
            CalcEmpireFrontDarts(SideBottom, FUDartPoint, FrontFinLength, FWaist, FHip, FSideWaist)

            SideDartAngle = CalcAngle(FUDartPoint, SideTop, SideBottom)
            FArmDepth.Y = FArmDepth.Y + (BustAdj * 2)

            If udtStyle.FWaistStyle = 2 Then FrontFinLength = FrontFinLength + 1
            DrawNecklineFront(SideDartAngle, FrontFinLength, BustAdj, 100, colUFront)

            CalcFrontShoulderPt(NeckPt, ShoulderPt)
            CalcFrontArmhole(FArmDepth, UarmMid, ArmscyeTop, LArmMid, ArmscyeBottom)

            gdpFSideWaist.X = FSideWaist.X
            gdpFSideWaist.Y = FSideWaist.Y

            'and the leg of the dart is....
            LegLength = LINELENGTH(gdpEmpireFLDart, FUDartPoint)

            LinePt(FUDartPoint, gdpEmpireFLDart, LegLength, -SideDartAngle, WaistLeftDart)

            'Trim the waistline
            'Where does the waist intersect the sideseam
            LegLength = LINELENGTH(FSideWaist, FUDartPoint)

            LinePt(FUDartPoint, FSideWaist, LegLength, -SideDartAngle, FSideWaist)

            ' The right dart point comes unchanged from the global empire dart, so only the left
            ' leg and side waist are swung.
            WaistRightDart.X = gdpEmpireFRDart.X
            WaistRightDart.Y = gdpEmpireFRDart.Y

            Dim tempPt, C1 As Point2d
            ' The square-off length is the swung dart leg length rather than the fixed 3 used in
            ' the single katori, so P0 lands as far from tempPt as the dart leg is long.
            LocateMid(WaistLeftDart, FSideWaist, tempPt)
            LegLength = LINELENGTH(WaistLeftDart, FUDartPoint)

            Locate(tempPt, FSideWaist, LegLength, P0)

            LinePt(tempPt, P0, LegLength, -gdRAngle, P0)

            Locate(P0, tempPt, -0.25, P1)

            ' SideTop is reused as a point 0.5 beyond P0 away from tempPt; after this it no longer
            ' holds the side dart top.
            Locate(P0, tempPt, -0.5, SideTop)

            'Draws center front arc to first length and set P1
            LocatePtArc(P0, P1, gdpRaglanFMidNeck, 0.75, P2)

            C1.X = CfNeckPt.X
            C1.Y = FUDartPoint.Y + 0.25
            Dim C2 As Point2d
            C2.X = CfNeckPt.X
            C2.Y = FUDartPoint.Y - 0.25

            'Float this by 2 inches and also make the Cf waistline - straight point
            CfWaistPt.X = 0
            ' The centre front waist point is at X = 0 on the final waistline.
            CfWaistPt.Y = FrontFinLength


            gActiveCAD.SetLayer(-1, 101)
            gActiveCAD.SetColor(-1, colUCFront)

            DrawBustPt()

            ' The upper front is bounded by the arc from the raglan mid-neck to SideTop and by
            ' lines from the bust point to C1 and SideTop.
            AddArcBP(gdpRaglanFMidNeck, P2, SideTop)
            AddLineBP(FUDartPoint, C1)
            AddLineBP(FUDartPoint, SideTop)

            gActiveCAD.SetLayer(-1, 100)
            gActiveCAD.SetColor(-1, colUFront)

            DrawAlternateCenterFront(C2, FrontFinLength, FExtension, 100, colUFront)

            DrawBustPt()

            AddLineBP(FUDartPoint, C2)
            AddLineBP(FUDartPoint, WaistRightDart)

            ' Waist style 2 curves the right front waist from the right dart to centre front with
            ' a control point 0.25 right of the dart. Any other style uses a straight line.
            Select Case udtStyle.FWaistStyle
                Case 2
                    dpP0.X = WaistRightDart.X + 0.25
                    dpP0.Y = WaistRightDart.Y
                    AddArcBP(WaistRightDart, dpP0, CfWaistPt)
                Case Else
                    AddLineBP(CfWaistPt, WaistRightDart)
            End Select

            gActiveCAD.SetLayer(-1, 102)
            gActiveCAD.SetColor(-1, colUSFront)

            'Construct the diagonal front raglan seam
            AddArcBP(gdpRaglanFMidNeck, P1, P0)
            AddLineBP(tempPt, P0)

            DrawFrontShoulderLine(NeckPt, ShoulderPt, ShoulderRight, ShoulderLeft)
            DrawFrontArmhole(NeckPt, ShoulderPt, FChest, FArmDepth, UarmMid, ArmscyeTop, ArmscyeBottom, LArmMid)
            'other side
            AddLineBP(FArmDepth, FSideWaist)
            AddLineBP(FSideWaist, tempPt)

            gActiveCAD.SetLayer(-1, 103)
            gActiveCAD.SetColor(-1, colUSSFront)

            ' The left front is the triangle-like area between the bust point, the left dart
            ' point, the waist midpoint and P0, with a circle marking the bust point.
            CircleMarking(FUDartPoint)
            AddLineBP(FUDartPoint, WaistLeftDart)
            AddLineBP(tempPt, WaistLeftDart)
            AddLineBP(FUDartPoint, P0)
            AddLineBP(tempPt, P0)

            gActiveCAD.SetLayer(-1, 100)
            gActiveCAD.SetColor(-1, colUFront)
            dpP0.X = FUDartPoint.X + 1
            dpP0.Y = C2.Y - 1
            gsPieceName = "Right Front"
            DrawStyleText(dpP0, 100)
            dpP0.X = P0.X
            dpP0.Y = P0.Y - 2
            gsPieceName = "Left Front"
            DrawText(dpP0, 103)
            dpP0.X = FUDartPoint.X
            dpP0.Y = FArmDepth.Y
            gsPieceName = "Upper Front"
            DrawText(dpP0, 101)
            dpP0.X = FArmDepth.X + 1
            dpP0.Y = FArmDepth.Y - 1
            gsPieceName = "Side Front"
            DrawText(dpP0, 102)

            gdFSideseamLength = LINELENGTH(FArmDepth, FSideWaist)

            If udtSetting.SeamAll > 0 Then AddSeams(100, colUFront, True)
            If udtSetting.SeamAll > 0 Then AddSeams(102, colUSFront, True)
            If udtSetting.SeamAll > 0 Then AddSeams(103, colUSSFront, True)
            If udtSetting.SeamAll > 0 Then AddSeams(101, colUCFront, True)

            ' Each extra layer is moved by its own offset: side front 4 left, left front 2 left,
            ' upper front 2 right and 4 down.
            dpP0.X = -4
            dpP0.Y = 0
            SeparatePieces(102, dpP0)
            dpP0.X = -2
            dpP0.Y = 0
            SeparatePieces(103, dpP0)
            dpP0.X = 2
            dpP0.Y = 4
            SeparatePieces(101, dpP0)
            If udtStyle.BeltedFront = True Then SariBeltFront(FrontFinLength)

        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodInfo.GetCurrentMethod().Name
            GeneralError(sProcName, ex)
        End Try


    End Sub

    ''' <summary>
    ''' Variant of the double katori without a left front piece. The area between the dart legs is
    ''' swung by the waist dart angle, so the right front reaches P2 and P3.
    ''' </summary>
    Friend Sub KatoriDoubleCenterPrincessFront()
        'This routine was implemeted to draw the front of the sari block modeled by pieces 
        'in an HMW 1950 book with SC-2 as the table of contents.
        Try

            udtStyle.ULength = 3

            GetDressWaistLength(FrontFinLength, BackFinLength)

            GetFrontDartPoint(FUDartPoint, FLDartPoint)
            BustCupAdjustment(BustAdj)
            GetChest(FChest, BChest)
            GetWaist(FWaist, BWaist)
            GetHip(FHip, BHip)

            GetExtensions(FExtension, BExtension)

            'Set the depth of the sari
            Depth = udtMeas.Cf / 3 * 2

            CalcSheathSideBustDart(SideTop, SideBottom, FSideWaist, FArmDepth, SideDartCenter, SideDartPt)
            'Jan 2017
            CalcEmpireFrontDarts(SideBottom, FUDartPoint, FrontFinLength, FWaist, FHip, FSideWaist)

            SideDartAngle = CalcAngle(FUDartPoint, SideTop, SideBottom)
            FArmDepth.Y = FArmDepth.Y + (BustAdj * 2)

            If udtStyle.FWaistStyle = 2 Then FrontFinLength = FrontFinLength + 1
            DrawNecklineFront(SideDartAngle, FrontFinLength, BustAdj, 100, colUFront)

            CalcFrontShoulderPt(NeckPt, ShoulderPt)
            CalcFrontArmhole(FArmDepth, UarmMid, ArmscyeTop, LArmMid, ArmscyeBottom)

            gdpFSideWaist.X = FSideWaist.X
            gdpFSideWaist.Y = FSideWaist.Y

            'Jan 2017
            WaistRightDart.X = gdpEmpireFRDart.X
            WaistRightDart.Y = gdpEmpireFRDart.Y
            'Jan 2017
            'and the leg of the dart is....

            LegLength = LINELENGTH(gdpEmpireFLDart, FUDartPoint)

            LinePt(FUDartPoint, gdpEmpireFLDart, LegLength, -SideDartAngle, WaistLeftDart)
            'Trim the waistline
            'Where does the waist intersect the sideseam
            LegLength = LINELENGTH(FSideWaist, FUDartPoint)

            LinePt(FUDartPoint, FSideWaist, LegLength, -SideDartAngle, FSideWaist)

            Dim tempPt As Point2d
            LocateMid(WaistLeftDart, FSideWaist, tempPt)

            LegLength = LINELENGTH(WaistLeftDart, FUDartPoint)

            Locate(tempPt, FSideWaist, LegLength, P0)
            LinePt(tempPt, P0, LegLength, -gdRAngle, P0)


            Locate(P0, tempPt, -0.25, P1)

            Locate(P0, tempPt, -0.5, SideTop)

            'Draws center front arc to first length and set P1
            LocatePtArc(P0, P1, gdpRaglanFMidNeck, 0.75, P2)

            'C-C line
            Dim C1 As Point2d
            C1.X = CfNeckPt.X
            C1.Y = FUDartPoint.Y + 0.25
            Dim C2 As Point2d
            C2.X = CfNeckPt.X
            C2.Y = FUDartPoint.Y - 0.25

            'Float this by 2 inches and also make the Cf waistline - straight point
            CfWaistPt.X = 0
            CfWaistPt.Y = FrontFinLength

            gActiveCAD.SetLayer(-1, 101)
            gActiveCAD.SetColor(-1, colUCFront)

            DrawBustPt()

            AddArcBP(gdpRaglanFMidNeck, P2, SideTop)
            AddLineBP(FUDartPoint, C1)
            AddLineBP(FUDartPoint, SideTop)

            gActiveCAD.SetLayer(-1, 100)
            gActiveCAD.SetColor(-1, colUFront)

            DrawAlternateCenterFront(C2, FrontFinLength, FExtension, 100, colUFront)
            'end of C-C line

            Dim dGAngle As Double
            ' dGAngle is the angle at the bust point between the two waist dart points; P0 and
            ' tempPt are swung by it into P2 and P3, keeping their distances.
            dGAngle = CalcAngle(FUDartPoint, WaistLeftDart, WaistRightDart)
            LegLength = LINELENGTH(P0, FUDartPoint)

            LinePt(FUDartPoint, P0, LegLength, dGAngle, P2)

            LegLength = LINELENGTH(tempPt, FUDartPoint)

            Dim P3 As Point2d
            LinePt(FUDartPoint, tempPt, LegLength, dGAngle, P3)

            DrawBustPt()

            AddLineBP(FUDartPoint, P2)
            AddLineBP(P3, P2)
            AddLineBP(FUDartPoint, C2)

            ' Waist style 2 runs straight from P3 to the right dart and then curves to centre
            ' front. Any other style goes straight from centre front to P3.
            Select Case udtStyle.FWaistStyle
                Case 2
                    AddLineBP(P3, WaistRightDart)
                    dpP0.X = WaistRightDart.X + 0.25
                    dpP0.Y = WaistRightDart.Y
                    AddArcBP(WaistRightDart, dpP0, CfWaistPt)
                Case Else
                    AddLineBP(CfWaistPt, P3)
            End Select

            gActiveCAD.SetLayer(-1, 102)
            gActiveCAD.SetColor(-1, colUSFront)

            'Construct the diagonal front raglan seam
            AddArcBP(gdpRaglanFMidNeck, P1, P0)
            AddLineBP(tempPt, P0)

            DrawFrontShoulderLine(NeckPt, ShoulderPt, ShoulderRight, ShoulderLeft)
            DrawFrontArmhole(NeckPt, ShoulderPt, FChest, FArmDepth, UarmMid, ArmscyeTop, ArmscyeBottom, LArmMid)

            AddLineBP(FArmDepth, FSideWaist)

            AddLineBP(FSideWaist, tempPt)

            gActiveCAD.SetLayer(-1, 100)
            gActiveCAD.SetColor(-1, colUFront)
            dpP0.X = FUDartPoint.X + 1
            dpP0.Y = C2.Y - 1
            gsPieceName = "Front"
            DrawStyleText(dpP0, 100)
            dpP0.X = FUDartPoint.X
            dpP0.Y = FArmDepth.Y
            gsPieceName = "Upper Front"
            DrawText(dpP0, 101)
            dpP0.X = FArmDepth.X + 1
            dpP0.Y = FArmDepth.Y - 1
            gsPieceName = "Side Front"
            DrawText(dpP0, 102)

            gdFSideseamLength = LINELENGTH(FArmDepth, FSideWaist)

            If udtSetting.SeamAll > 0 Then AddSeams(100, colUFront, True)
            If udtSetting.SeamAll > 0 Then AddSeams(102, colUSFront, True)
            If udtSetting.SeamAll > 0 Then AddSeams(101, colUCFront, True)

            dpP0.X = -4
            dpP0.Y = 0
            SeparatePieces(102, dpP0)
            dpP0.X = 2
            dpP0.Y = 4
            ' Only the side front and upper front are moved; the front stays in place.
            SeparatePieces(101, dpP0)
            If udtStyle.BeltedFront = True Then SariBeltFront(FrontFinLength)

        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodInfo.GetCurrentMethod().Name
            GeneralError(sProcName, ex)
        End Try


    End Sub

    ''' <summary>
    ''' Katori front split by a curve from the centre front (midway between neck and bust level) to
    ''' the middle of the swung waist. The neckline, shoulder, armhole and side seam go to the side
    ''' front layer.
    ''' </summary>
    Friend Sub KatoriCenterFront()
        'This routine was implemeted to draw the front of the sari block modeled by pieces 
        'in an HMW 1950 book with SC-2 as the table of contents.
        Try

            udtStyle.ULength = 3

            GetDressWaistLength(FrontFinLength, BackFinLength)

            GetFrontDartPoint(FUDartPoint, FLDartPoint)
            BustCupAdjustment(BustAdj)
            GetChest(FChest, BChest)
            GetWaist(FWaist, BWaist)
            GetHip(FHip, BHip)

            GetCfNeckPoint(CfNeckPt)

            'Set the depth of the sari
            Depth = udtMeas.Cf / 3 * 2

            CalcSheathSideBustDart(SideTop, SideBottom, FSideWaist, FArmDepth, SideDartCenter, SideDartPt)
            CalcEmpireFrontDarts(SideBottom, FUDartPoint, FrontFinLength, FWaist, FHip, FSideWaist)

            SideDartAngle = CalcAngle(FUDartPoint, SideTop, SideBottom)

            FArmDepth.Y = FArmDepth.Y + (BustAdj * 2)

            ' Fin lengths are taken again from GetEmpireFinLength, replacing the dress lengths;
            ' there is no waist style 2 lengthening in this draft.
            GetEmpireFinLength(FrontFinLength, BackFinLength)
            ' The neckline is drawn on layer 102 with the side front colour rather than on the
            ' front.
            DrawNecklineFront(SideDartAngle, FrontFinLength, BustAdj, 102, colUSFront)

            GetLayer(iLayerNum, colLayerColor, 7)
            dpP0.X = CfNeckPt.X
            dpP0.Y = FUDartPoint.Y

            'Gives the center point for C line
            Dim ptC As Point2d
            ' ptC is halfway down the centre front from the neck point to bust level.
            LocateMid(CfNeckPt, dpP0, ptC)

            CalcFrontShoulderPt(NeckPt, ShoulderPt)
            CalcFrontArmhole(FArmDepth, UarmMid, ArmscyeTop, LArmMid, ArmscyeBottom)

            gdpFSideWaist.X = FSideWaist.X
            gdpFSideWaist.Y = FSideWaist.Y

            LegLength = LINELENGTH(gdpEmpireFLDart, FUDartPoint)

            LinePt(FUDartPoint, gdpEmpireFLDart, LegLength, -SideDartAngle, WaistLeftDart)

            'Trim the waistline
            'Where does the waist intersect the sideseam
            LegLength = LINELENGTH(FSideWaist, FUDartPoint)

            LinePt(FUDartPoint, FSideWaist, LegLength, -SideDartAngle, FSideWaist)

            Dim PtD As Point2d
            ' PtD is the midpoint between the swung side waist and the swung left dart point; the
            ' dividing curve ends there.
            LocateMid(FSideWaist, WaistLeftDart, PtD)

            DrawFrontShoulderLine(NeckPt, ShoulderPt, ShoulderRight, ShoulderLeft)
            DrawFrontArmhole(NeckPt, ShoulderPt, FChest, FArmDepth, UarmMid, ArmscyeTop, ArmscyeBottom, LArmMid)
            'Jan 17
            AddLineBP(FArmDepth, FSideWaist)
            gdFSideseamLength = LINELENGTH(FArmDepth, FSideWaist)


            'Construction lines
            dpP0.X = ptC.X - 0.25
            dpP0.Y = ptC.Y
            ' The dividing arc is added before and after switching to layer 100, control point
            ' 0.25 left of ptC, so both pieces share the edge.
            AddArcBP(ptC, dpP0, PtD)

            gActiveCAD.SetLayer(-1, 100)
            gActiveCAD.SetColor(-1, colUFront)

            DrawBustPt()

            dpP0.X = ptC.X - 0.25
            dpP0.Y = ptC.Y
            AddArcBP(ptC, dpP0, PtD)

            EmpireSariKatoriFrontWaistline(FrontFinLength, PtD, FSideWaist, WaistLeftDart)

            dpP0.X = ShoulderPt.X + 1
            dpP0.Y = FArmDepth.Y + 3
            gsPieceName = "Side Front"
            DrawText(dpP0, 102)

            dpP0.X = CfNeckPt.X - 3
            dpP0.Y = FArmDepth.Y
            gsPieceName = "Front"
            DrawStyleText(dpP0, 100)

            If udtSetting.SeamAll > 0 Then AddSeams(100, colUFront, True)
            If udtSetting.SeamAll > 0 Then AddSeams(102, colUSFront, True)
            If udtStyle.BeltedFront = True Then SariBeltFront(FrontFinLength)

            ' The side front is moved 2 left and 2 down after its seams are added.
            dpP0.X = -2
            dpP0.Y = 2
            SeparatePieces(102, dpP0)

        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodInfo.GetCurrentMethod().Name
            GeneralError(sProcName, ex)
        End Try


    End Sub

    ''' <summary>
    ''' Mirrors the front points across centre front (X = 0) into the R fields, after setting the
    ''' waist-fit 2 side waist and the front side seam length.
    ''' </summary>
    Private Sub CalculateFrontRightSidePoints()
        'Determine the points on the right side
        'Nov 2020
        Select Case udtStyle.WaistFit
            ' When WaistFit is 2 the side waist is squared below the side dart bottom for dart
            ' styles 1 and 2, and below the arm depth for all others. RFSideWaist mirrors that
            ' choice, so the left and right side waists match.
            Case 2
                Select Case udtStyle.FDarts
                    Case 1, 2
                        FSideWaist.X = SideBottom.X
                    Case Else
                        FSideWaist.X = FArmDepth.X
                End Select
        End Select

        ' The side seam length leaves out the side dart gap: arm depth to SideTop plus SideBottom
        ' to side waist, e.g. 3 + 4 = 7.
        gdFSideseamLength = LINELENGTH(FArmDepth, SideTop) + LINELENGTH(SideBottom, FSideWaist)

        ' Each mirrored point keeps Y and negates X; a neck point at X -3 becomes X 3.
        RNeckPt.X = -NeckPt.X
        RNeckPt.Y = NeckPt.Y

        RShoulderPt.X = -ShoulderPt.X
        RShoulderPt.Y = ShoulderPt.Y

        RArmscyeTop.X = -ArmscyeTop.X
        RArmscyeTop.Y = ArmscyeTop.Y

        RArmscyeBottom.X = -ArmscyeBottom.X
        RArmscyeBottom.Y = ArmscyeBottom.Y

        RFArmDepth.X = -FArmDepth.X
        RFArmDepth.Y = FArmDepth.Y

        RFSideWaist.X = -FSideWaist.X
        RFSideWaist.Y = FSideWaist.Y

        RFUDartPoint.X = -FUDartPoint.X
        RFUDartPoint.Y = FUDartPoint.Y

        RUarmMid.X = -UarmMid.X
        RUarmMid.Y = UarmMid.Y
        RLArmMid.X = -LArmMid.X
        RLArmMid.Y = LArmMid.Y

        RSideTop.X = -SideTop.X
        RSideTop.Y = SideTop.Y

        RSideBottom.X = -SideBottom.X
        RSideBottom.Y = SideBottom.Y

        RSideDartCenter.X = -SideDartCenter.X
        RSideDartCenter.Y = SideDartCenter.Y

        RSideDartPt.X = -SideDartPt.X
        RSideDartPt.Y = SideDartPt.Y

        RShoulderLeft.X = -ShoulderLeft.X
        RShoulderLeft.Y = ShoulderLeft.Y

        RShoulderRight.X = -ShoulderRight.X
        RShoulderRight.Y = ShoulderRight.Y

        ' The hem takes the absolute X, so it is non-negative whatever the sign of FSideHem.X, and
        ' its Y is the final front length rather than FSideHem.Y.
        RFSideHem.X = System.Math.Abs(FSideHem.X)
        RFSideHem.Y = FrontFinLength
    End Sub

    ''' <summary>
    ''' Mirrors the back points across centre back (X = -gdBodyWidth): each dX is the point's
    ''' distance from centre back, and the mirror lies that far beyond it. Width 20 and a neck at
    ''' -18 give dX 2 and X -22.
    ''' </summary>
    Private Sub CalculateBackLeftSidePoints()

        ' March 2017

        CbHem.X = CbNeckPt.X
        ' CbHem is centre back at the finished back length.
        CbHem.Y = BackFinLength

        Dim dX As Double
        dX = gdBodyWidth - System.Math.Abs(BNeckPt.X)

        Dim dX2 As Double
        dX2 = gdBodyWidth - System.Math.Abs(ShoulderPt.X)

        Dim dX3 As Double
        dX3 = gdBodyWidth - System.Math.Abs(ArmscyeTop.X)

        Dim dX4 As Double
        dX4 = gdBodyWidth - System.Math.Abs(UarmMid.X)

        Dim dX5 As Double
        dX5 = gdBodyWidth - System.Math.Abs(LArmMid.X)

        Dim dX6 As Double
        dX6 = gdBodyWidth - System.Math.Abs(BSideWaist.X)

        RNeckPt.X = -(gdBodyWidth + dX)
        RNeckPt.Y = BNeckPt.Y

        RShoulderPt.X = -(gdBodyWidth + dX2)
        RShoulderPt.Y = ShoulderPt.Y
        ' The mirrored arm depth uses BChest directly, since BArmDepth was placed BChest from
        ' centre back; BChest 9 and width 20 give -29.
        RBArmDepth.X = -(gdBodyWidth + BChest)
        RBArmDepth.Y = BArmDepth.Y
        ' The side waist is mirrored from the global gdpBSideWaist, not BSideWaist, so callers
        ' must update the global first; a global X of -11 with width 20 gives -29.
        RBSideWaist.X = -(gdBodyWidth - System.Math.Abs(gdpBSideWaist.X) + gdBodyWidth)
        RBSideWaist.Y = BSideWaist.Y

        RArmscyeTop.X = -(gdBodyWidth + dX3)
        RArmscyeTop.Y = ArmscyeTop.Y

        RUarmMid.X = -(gdBodyWidth + dX4)
        RUarmMid.Y = UarmMid.Y
        RLArmMid.X = -(gdBodyWidth + dX5)
        RLArmMid.Y = LArmMid.Y

    End Sub

End Module
