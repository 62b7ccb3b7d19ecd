' Builds the sheath-dress pattern pieces from the body measurements in udtMeas and the style and
' setting choices in udtStyle and udtSetting, then draws them through the CAD helpers onto
' numbered layers (100 for the front, 104 for the back, 101 and 105 to 107 for extra pieces). Each
' public routine follows the same pattern. It reads chest, waist, hip and fin lengths into the
' module fields, derives points for the armhole, side seam, darts and hem, draws them, and then
' adds seams and labels. The coordinates put the waist at Y 0 and the centre front at X 0, and
' back pieces measure from a centre back at X = -gdBodyWidth. Front routines leave the side-seam
' length in gdFSideseamLength, and the matching back routines read it, so the front must be
' drafted before its back.
Option Strict Off
Option Explicit On

Imports System.Math

Module modSheathStyles

    ''' <summary>
    ''' These module fields are working state shared by every routine below. A routine fills the
    ''' points and lengths it uses, and any field it does not set keeps whatever an earlier routine
    ''' left there. bReturnVal receives the result of gActiveCAD.Last before an entity is tagged.
    ''' </summary>
    Private Dim bReturnVal As Boolean
    Private Dim SideFrontFinLength, SideBackFinLength As Double

    Private Dim BArmDepth As Point2d
    Private Dim BNeckPt As Point2d
    Private Dim FSideHem, BSideHem As Point2d
    Private Dim FArmDepth As Point2d, ArmscyeTop As Point2d, ArmscyeBottom As Point2d
    Private Dim ShoulderLeft, ShoulderRight As Point2d, NeckPt As Point2d, ShoulderPt As Point2d, LArmMid As Point2d
    Private Dim UarmMid As Point2d, SideDartAngle As Double
    Private Dim SideDartCenter As Point2d, SideDartPt As Point2d, WaistDartPt As Point2d
    Private Dim WaistDartCenter As Point2d, CfWaistPt As Point2d, WaistDartAngle As Double
    Private Dim FWDart As Double, SideTop As Point2d, SideBottom As Point2d, WaistLeftDart As Point2d, WaistRightDart As Point2d
    Private Dim BChest As Double, BSideWaist As Point2d, dpP0 As Point2d, dpP1 As Point2d, dpP2 As Point2d
    Private Dim FChest As Double

    Private Dim Depth As Double, FWaist As Double, FSideWaist As Point2d
    Private Dim FUDartPoint As Point2d, LegLength As Double, P0 As Point2d, P1 As Point2d, CbWaist As Double
    Private Dim FrontFinLength As Double, BackFinLength As Double, FHip As Double, BHip As Double, dAngle As Double
    ''' <summary>
    ''' iLayerNum starts at -1 and is passed with colLayerColor to GetLayer. SheathCowlFront and
    ''' SheathXDartFront later hand the pair to AddSeams, where the other front routines pass the
    ''' fixed layer 100 instead.
    ''' </summary>
    Private Dim BustAdj As Double, BWaist As Double, iLayerNum As Integer = -1
    Private Dim colLayerColor As System.Drawing.Color
    Private Dim FLDartPoint As Point2d

    ''' <summary>
    ''' Drafts the darted sheath front. Measurements come first, then the side bust dart and its
    ''' angle, and then the neckline, shoulder, armhole, side seam, darts and skirt are drawn, with
    ''' seams and the label last.
    ''' </summary>
    Friend Sub SheathFront()

        Try

            ' giFBodySide is reset to 0 here. SheathCowlFront switches it to 1 before drawing its
            ' mirrored second half.
            giFBodySide = 0
            GetLayer(iLayerNum, colLayerColor, 1)
            GetSkirtFinLength(FrontFinLength, BackFinLength, SideFrontFinLength, SideBackFinLength)
            GetFrontDartPoint(FUDartPoint, FLDartPoint)
            BustCupAdjustment(BustAdj)
            GetChest(FChest, BChest)
            GetWaist(FWaist, BWaist)
            GetHip(FHip, BHip)
            ' GetFrontSideWaist needs the chest, waist and hip values just read, so it must come
            ' after the three Get calls.
            GetFrontSideWaist(FChest, FWaist, FHip, FSideWaist)
            CalcSheathSideBustDart(SideTop, SideBottom, FSideWaist, FArmDepth, SideDartCenter, SideDartPt)
            ' The dart angle uses FUDartPoint and the two side-dart legs, which
            ' CalcSheathSideBustDart has just produced. DrawNecklineFront and CalcUpperFrontDarts
            ' both use it.
            SideDartAngle = CalcAngle(FUDartPoint, SideTop, SideBottom)
            ' The underarm point is raised by twice the cup adjustment, for example BustAdj 0.375
            ' raises it by 0.75. This happens after the side dart is placed, so the dart uses the
            ' unraised depth while the armhole and side seam use the raised one.
            FArmDepth.Y = FArmDepth.Y + BustAdj * 2
            DrawNecklineFront(SideDartAngle, FrontFinLength, BustAdj, 100, colUFront)


            GetLayer(iLayerNum, colLayerColor, 1)
            CalcFrontShoulderPt(NeckPt, ShoulderPt)
            CalcFrontArmhole(FArmDepth, UarmMid, ArmscyeTop, LArmMid, ArmscyeBottom)

            ' Only FDarts values 4 to 7 compute ShoulderRight and ShoulderLeft here. For any other
            ' value those fields keep what an earlier call left, and DrawFrontShoulderLine still
            ' receives them.
            Select Case udtStyle.FDarts
                Case 4 To 7
                    CalcUpperFrontDarts(NeckPt, ShoulderPt, FUDartPoint, UarmMid, LArmMid, FArmDepth,
                                        SideDartAngle, ShoulderRight, ShoulderLeft, ArmscyeTop, ArmscyeBottom)
            End Select

            DrawBustPt()

            ' For garment type 1 a chest line runs from the centre front (0, FArmDepth.Y) across
            ' to FArmDepth, with its marking set 2 units further left. Its length is stored in
            ' gdFrontChest.
            If giGarmentType = 1 Then
                dpP0.X = 0.0#
                dpP0.Y = FArmDepth.Y
                gsPieceName = "Chest Line"
                DrawSloperMarkings(dpP0, FArmDepth, dpP0.X - 2.0#)
                gdFrontChest = LINELENGTH(dpP0, FArmDepth)
            End If

            DrawFrontShoulderLine(NeckPt, ShoulderPt, ShoulderRight, ShoulderLeft)
            DrawFrontArmhole(NeckPt, ShoulderPt, FChest, FArmDepth, UarmMid, ArmscyeTop, ArmscyeBottom, LArmMid)

            DrawSheathFrontSideseam(FArmDepth, SideTop, SideBottom, FSideWaist)
            DrawFrontUpperDarts(NeckPt, FUDartPoint, SideTop, SideBottom, ShoulderLeft, ShoulderRight,
                                ArmscyeTop, ArmscyeBottom, SideDartCenter, SideDartPt, FArmDepth, FSideWaist)
            ' Waist darts are drawn only when the style asks for at least one front torso dart.
            If udtStyle.NumFTorsoDarts > 0 Then SheathFrontWaistDarts()

            ' Garment type 5 gets no skirt and no seam allowances in any of these routines.
            ' SheathCowlFront marks type 5 as a tube top.
            If giGarmentType <> 5 Then DrawSheathFrontSkirt(FSideWaist, FHip, iLayerNum, colLayerColor)

            If giGarmentType <> 5 And udtSetting.SeamAll > 0 Then
                AddSeams(100, colUFront, True)
            End If

            ' The piece label sits 4 units to the right of the underarm point, at the same height.
            dpP0.X = FArmDepth.X + 4
            dpP0.Y = FArmDepth.Y
            gsPieceName = "Front"
            DrawStyleText(dpP0, 100)

        Catch ex As Exception
            ' Errors are passed to GeneralError with this method's name, found by reflection. The
            ' routine then returns without rethrowing, so the remaining drawing steps are skipped.
            Dim sMethName As String = System.Reflection.MethodInfo.GetCurrentMethod.Name
            GeneralError(sMethName, ex)
        End Try

    End Sub

    ''' <summary>
    ''' Drafts a sheath front with waist shaping from a half-size side dart. The side waist is
    ''' rebuilt by turning a start point around FUDartPoint, and the waist darts and a straight or
    ''' flared skirt are then drawn with the same angle.
    ''' </summary>
    Friend Sub SheathSideWaistFront()

        Try

            giFBodySide = 0

            GetLayer(iLayerNum, colLayerColor, 1)
            GetSkirtFinLength(FrontFinLength, BackFinLength, SideFrontFinLength, SideBackFinLength)
            BustCupAdjustment(BustAdj)
            GetFrontDartPoint(FUDartPoint, FLDartPoint)

            GetChest(FChest, BChest)
            GetWaist(FWaist, BWaist)
            GetHip(FHip, BHip)
            GetFrontSideWaist(FChest, FWaist, FHip, FSideWaist)

            CalcSheathSideBustDart(SideTop, SideBottom, FSideWaist, FArmDepth,
                                   SideDartCenter, SideDartPt)

            SideDartAngle = CalcAngle(FUDartPoint, SideTop, SideBottom)
            ' Only half the measured side-dart angle is carried forward, so 0.2 radians becomes
            ' 0.1. Everything after this, including the neckline, the side-waist turn and the
            ' skirt, uses the halved value.
            SideDartAngle = SideDartAngle / 2.0#
            FArmDepth.Y = FArmDepth.Y + BustAdj * 2.0#
            DrawNecklineFront(SideDartAngle, FrontFinLength, BustAdj, 100, colUFront)

            GetLayer(iLayerNum, colLayerColor, 1)
            CalcFrontShoulderPt(NeckPt, ShoulderPt)

            CalcFrontArmhole(FArmDepth, UarmMid, ArmscyeTop, LArmMid, ArmscyeBottom)
            DrawBustPt()

            DrawFrontShoulderLine(NeckPt, ShoulderPt, ShoulderRight, ShoulderLeft)
            DrawFrontArmhole(NeckPt, ShoulderPt, FChest, FArmDepth, UarmMid, ArmscyeTop, ArmscyeBottom, LArmMid)

            ' WaistFit 1 or 3 starts the side-waist turn from the computed FSideWaist. WaistFit 2
            ' starts from the point at Y 0 straight below the underarm, which gives a straight
            ' side with no waist shaping.
            Select Case udtStyle.WaistFit
                Case 1, 3 'Shaped or Regular waist 1 inch
                    dpP1.X = FSideWaist.X
                    dpP1.Y = FSideWaist.Y
                Case 2 'no waist shaping, curl at top
                    dpP1.X = FArmDepth.X
                    dpP1.Y = 0.0#
            End Select

            ' The leg length is measured from FUDartPoint to the start point and passed with the
            ' negated dart angle. LinePt writes its result over FSideWaist, so the side seam drawn
            ' next uses the recomputed waist point.
            LegLength = LINELENGTH(dpP1, FUDartPoint)
            LinePt(FUDartPoint, dpP1, LegLength, -SideDartAngle, FSideWaist)

            DrawSheathFrontSideseam(FArmDepth, SideTop, SideBottom, FSideWaist)
            DrawFrontUpperDarts(NeckPt, FUDartPoint, SideTop, SideBottom, ShoulderLeft, ShoulderRight,
                                ArmscyeTop, ArmscyeBottom, SideDartCenter, SideDartPt, FArmDepth, FSideWaist)

            SheathFrontDartsForWaist(SideDartAngle)

            ' HemlineSweep 2 draws the flared skirt. Any other value gives the straight skirt,
            ' which garment type 5 skips.
            If udtStyle.HemlineSweep = 2 Then
                SheathFlaredSkirtForWaist(FUDartPoint, SideDartAngle, FSideWaist, FHip)
            Else
                If giGarmentType <> 5 Then SheathStraightSkirtForWaist(FUDartPoint, SideDartAngle, FSideWaist)
            End If

            If giGarmentType <> 5 And udtSetting.SeamAll > 0 Then
                AddSeams(100, colUFront, True)
            End If

            dpP0.X = FArmDepth.X + 4
            dpP0.Y = FArmDepth.Y
            gsPieceName = "Front"
            DrawStyleText(dpP0, 100)

        Catch ex As Exception
            Dim sMethName As String = System.Reflection.MethodInfo.GetCurrentMethod.Name
            GeneralError(sMethName, ex)
        End Try

    End Sub

    ''' <summary>
    ''' Drafts the plain sheath back. It has no Try block, so any exception here reaches the caller.
    ''' </summary>
    Friend Sub SheathBack()

        giBBodySide = 0
        GetSkirtFinLength(FrontFinLength, BackFinLength, SideFrontFinLength, SideBackFinLength)

        GetChest(FChest, BChest)
        GetWaist(FWaist, BWaist)
        GetHip(FHip, BHip)
        ' GetBackSideWaist fills BSideWaist, but both of its coordinates are replaced a few lines
        ' below.
        GetBackSideWaist(BChest, BWaist, BHip, BSideWaist)

        ' Depth is two thirds of the centre-front length, so a Cf of 15 gives 10. The back
        ' underarm starts at that height.
        Depth = udtMeas.Cf / 3 * 2
        ' Back X values are measured from the centre back at -gdBodyWidth. With gdBodyWidth 20 and
        ' BChest 9, BArmDepth.X is -11, which is 9 in from the centre back. With BHip 10, the side
        ' waist sits at -10.75, which is the hip less 0.75 from the centre back.
        BArmDepth.X = -(gdBodyWidth - BChest)
        BArmDepth.Y = Depth
        BSideWaist.X = -(gdBodyWidth - (BHip - 0.75))
        BSideWaist.Y = 0

        DrawNecklineBack(BackFinLength, 104, colUBack)
        GetLayer(iLayerNum, colLayerColor, 2)
        ' The back underarm is adjusted using gdFSideseamLength, which front routines here such as
        ' SheathNoDartsFront and SheathCowlFront set. Drafting the front first is what lets the
        ' two side seams correspond.
        CalcBackArmDepth(gdFSideseamLength, BSideWaist, BArmDepth)

        ' The neck and shoulder points are copied from the globals after DrawNecklineBack has run,
        ' so the shoulder line uses gdpBNeckPt and gdpBShldPt as they stand after that call.
        NeckPt.X = gdpBNeckPt.X
        NeckPt.Y = gdpBNeckPt.Y
        ShoulderPt.X = gdpBShldPt.X
        ShoulderPt.Y = gdpBShldPt.Y
        DrawBackShoulderLine(NeckPt, ShoulderPt)

        CalcBackArmhole(ShoulderPt, BArmDepth, UarmMid, ArmscyeTop, LArmMid, ArmscyeBottom)
        DrawBackArmhole(NeckPt, ShoulderPt, BArmDepth, UarmMid, ArmscyeTop, LArmMid)
        DrawSheathBackSideseam(BArmDepth, BSideWaist)

        If udtStyle.NumBTorsoDarts > 0 Then SheathBackWaistDarts()
        If giGarmentType <> 5 Then DrawSheathBackSkirt(BSideWaist, BHip, iLayerNum, colLayerColor)

        If giGarmentType <> 5 And udtSetting.SeamAll > 0 Then
            AddSeams(104, colUBack, True)
        End If

        ' For garment type 1 the back chest line runs from the centre back to BArmDepth, with its
        ' marking 2 units inside the centre back, mirroring the front.
        If giGarmentType = 1 Then
            dpP0.X = -gdBodyWidth
            dpP0.Y = BArmDepth.Y
            gsPieceName = "Chest Line"
            DrawSloperMarkings(dpP0, BArmDepth, dpP0.X + 2.0#)
        End If

        ' The label goes 3 units in from the centre back. The layer 104 piece is then moved by the
        ' offset that GetSeparatePiecesBackOffset supplies.
        dpP0.X = -(gdBodyWidth - 3.0#)
        dpP0.Y = BArmDepth.Y
        gsPieceName = "Back"
        DrawText(dpP0, 104)
        GetSeparatePiecesBackOffset(dpP0)
        SeparatePieces(104, dpP0)
    End Sub

    ''' <summary>
    ''' Drafts a front with no bust darts. SideDartAngle is zero, and the underarm is found by
    ''' walking down a line from the chest point toward the hip at hem length.
    ''' </summary>
    Friend Sub SheathNoDartsFront()

        Try

            GetSkirtFinLength(FrontFinLength, BackFinLength, SideFrontFinLength, SideBackFinLength)
            BustCupAdjustment(BustAdj)
            GetChest(FChest, BChest)
            GetHip(FHip, BHip)
            GetWaist(FWaist, BWaist)

            Depth = udtMeas.Cf / 3 * 2
            ' This is the centre-back waist depth, for example Cf 15 and Cb 16 give 10 + 1 - 8 =
            ' 3.
            CbWaist = Depth + 1 - udtMeas.Cb / 2
            ' Continuing the example, Depth becomes 10 - (3 - 0.375) = 7.375. This lowered depth
            ' is used both for the chest point and for the label height.
            Depth = Depth - (CbWaist - 0.375)
            SideDartAngle = 0.0#

            dpP0.X = -FChest
            dpP0.Y = Depth
            dpP1.X = -FHip
            dpP1.Y = FrontFinLength
            ' FArmDepth is located Armdrop along the line from the chest point (-FChest, Depth)
            ' toward the hip point (-FHip, FrontFinLength).
            Locate(dpP0, dpP1, udtSetting.Armdrop, FArmDepth)
            ' WaistFit 2 keeps the side vertical by reusing the underarm X. Other values set the
            ' side waist at the hip less 0.75, for example -(10 - 0.75) = -9.25.
            If udtStyle.WaistFit = 2 Then
                'no waist shaping, curl at top
                FSideWaist.X = FArmDepth.X
            Else
                FSideWaist.X = -(FHip - 0.75)
            End If

            ' The extra 0.5 is applied after the side-waist X is taken, so it changes only the
            ' underarm height.
            FArmDepth.Y = FArmDepth.Y + 0.5

            FSideWaist.Y = 0.0#
            ' The side-seam length is recorded before anything is drawn, so the back routines can
            ' read it from gdFSideseamLength.
            gdFSideseamLength = LINELENGTH(FArmDepth, FSideWaist)

            DrawNecklineFront(SideDartAngle, FrontFinLength, BustAdj, 100, colUFront)
            GetLayer(iLayerNum, colLayerColor, 1)
            CalcFrontShoulderPt(NeckPt, ShoulderPt)
            CalcFrontArmhole(FArmDepth, UarmMid, ArmscyeTop, LArmMid, ArmscyeBottom)
            DrawBustPt()
            DrawFrontShoulderLine(NeckPt, ShoulderPt, ShoulderRight, ShoulderLeft)
            DrawFrontArmhole(NeckPt, ShoulderPt, FChest, FArmDepth, UarmMid, ArmscyeTop, ArmscyeBottom, LArmMid)
            DrawSheathFrontSideseam(FArmDepth, SideTop, SideBottom, FSideWaist)
            If udtStyle.NumFTorsoDarts > 0 Then SheathFrontWaistDarts()
            If giGarmentType <> 5 Then DrawSheathFrontSkirt(FSideWaist, FHip, iLayerNum, colLayerColor)

            If giGarmentType <> 5 And udtSetting.SeamAll > 0 Then
                AddSeams(100, colUFront, True)
            End If

            ' The label goes 2 units right of the shoulder point and 4 above the lowered Depth.
            dpP0.X = ShoulderPt.X + 2
            dpP0.Y = Depth + 4
            gsPieceName = "Front"
            DrawStyleText(dpP0, 100)

        Catch ex As Exception
            Dim sMethName As String = System.Reflection.MethodInfo.GetCurrentMethod.Name
            GeneralError(sMethName, ex)
        End Try

    End Sub

    ''' <summary>
    ''' Drafts a sheath front whose side waist comes from turning a hip-width waist point around
    ''' FUDartPoint by the full side-dart angle. Waist darts are always drawn, and a straight or
    ''' flared skirt follows. Unlike SheathFront, FArmDepth.Y is not raised by BustAdj here.
    ''' </summary>
    Friend Sub SheathWaistFront()

        Try

            GetSkirtFinLength(FrontFinLength, BackFinLength, SideFrontFinLength, SideBackFinLength)
            BustCupAdjustment(BustAdj)
            GetFrontDartPoint(FUDartPoint, FLDartPoint)

            GetChest(FChest, BChest)
            GetWaist(FWaist, BWaist)
            GetHip(FHip, BHip)
            GetFrontSideWaist(FChest, FWaist, FHip, FSideWaist)

            ' Depth is used here only to place the label.
            Depth = udtMeas.Cf / 3 * 2
            CalcSheathSideBustDart(SideTop, SideBottom, FSideWaist, FArmDepth,
                                   SideDartCenter, SideDartPt)

            SideDartAngle = CalcAngle(FUDartPoint, SideTop, SideBottom)

            DrawNecklineFront(SideDartAngle, FrontFinLength, BustAdj, 100, colUFront)

            GetLayer(iLayerNum, colLayerColor, 1)
            CalcFrontShoulderPt(NeckPt, ShoulderPt)

            CalcFrontArmhole(FArmDepth, UarmMid, ArmscyeTop, LArmMid, ArmscyeBottom)
            DrawBustPt()

            DrawFrontShoulderLine(NeckPt, ShoulderPt, ShoulderRight, ShoulderLeft)
            DrawFrontArmhole(NeckPt, ShoulderPt, FChest, FArmDepth, UarmMid, ArmscyeTop, ArmscyeBottom, LArmMid)

            ' WaistFit 1 or 3 starts from the hip less 0.75 on the waist line. WaistFit 2 starts
            ' directly below the underarm, which keeps the side straight.
            Select Case udtStyle.WaistFit
                Case 1, 3 'Shaped or Regular waist 1 inch
                    dpP1.X = -(FHip - 0.75)
                    dpP1.Y = 0.0#
                Case 2 'no waist shaping, curl at top
                    dpP1.X = FArmDepth.X
                    dpP1.Y = 0.0#
            End Select

            LegLength = LINELENGTH(dpP1, FUDartPoint)
            ' FSideWaist is overwritten by the turned point, so the side seam drawn next ends at
            ' the dart-adjusted waist.
            LinePt(FUDartPoint, dpP1, LegLength, -SideDartAngle, FSideWaist)

            AddLineBP(FArmDepth, FSideWaist)

            ' Every branch draws the waist darts, and only the skirt differs. Garment type 3 with
            ' ULength 4 takes the straight skirt even when HemlineSweep asks for flare.
            If giGarmentType = 3 And udtStyle.ULength = 4 Then
                SheathFrontDartsForWaist(SideDartAngle)
                If giGarmentType <> 5 Then SheathStraightSkirtForWaist(FUDartPoint, SideDartAngle, FSideWaist)
            Else
                If udtStyle.HemlineSweep = 2 Then
                    SheathFrontDartsForWaist(SideDartAngle)
                    SheathFlaredSkirtForWaist(FUDartPoint, SideDartAngle, FSideWaist, FHip)
                Else
                    SheathFrontDartsForWaist(SideDartAngle)
                    If giGarmentType <> 5 Then SheathStraightSkirtForWaist(FUDartPoint, SideDartAngle, FSideWaist)
                End If
            End If

            If giGarmentType <> 5 And udtSetting.SeamAll > 0 Then
                AddSeams(100, colUFront, True)
            End If

            ' The side-seam length is stored here, after the skirt calls, using the turned
            ' FSideWaist.
            gdFSideseamLength = LINELENGTH(FArmDepth, FSideWaist)

            dpP0.X = ShoulderPt.X + 2
            dpP0.Y = Depth + 2
            gsPieceName = "Front"
            DrawStyleText(dpP0, 100)

        Catch ex As Exception
            Dim sMethName As String = System.Reflection.MethodInfo.GetCurrentMethod.Name
            GeneralError(sMethName, ex)
        End Try

    End Sub

    ''' <summary>
    ''' Drafts a gathered front with a single flared side running from the underarm to the hem,
    ''' turned around FUDartPoint. It records the side-seam and hemline lengths for
    ''' SheathGathersBack to match.
    ''' </summary>
    Friend Sub SheathGathersFront()

        Try

            GetSkirtFinLength(FrontFinLength, BackFinLength, SideFrontFinLength, SideBackFinLength)
            BustCupAdjustment(BustAdj)
            GetFrontDartPoint(FUDartPoint, FLDartPoint)

            GetChest(FChest, BChest)
            GetWaist(FWaist, BWaist)
            GetHip(FHip, BHip)

            Depth = udtMeas.Cf / 3 * 2
            CbWaist = Depth + 1 - udtMeas.Cb / 2
            CalcSheathSideBustDart(SideTop, SideBottom, FSideWaist, FArmDepth, SideDartCenter, SideDartPt)
            SideDartAngle = CalcAngle(FUDartPoint, SideTop, SideBottom)
            Depth = udtMeas.Cf / 3 * 2
            FArmDepth.Y = FArmDepth.Y + BustAdj * 2.0#
            DrawNecklineFront(SideDartAngle, FrontFinLength, BustAdj, 100, colUFront)

            GetLayer(iLayerNum, colLayerColor, 1)
            CalcFrontShoulderPt(NeckPt, ShoulderPt)

            CalcFrontArmhole(FArmDepth, UarmMid, ArmscyeTop, LArmMid, ArmscyeBottom)
            DrawBustPt()

            DrawFrontShoulderLine(NeckPt, ShoulderPt, ShoulderRight, ShoulderLeft)

            DrawFrontArmhole(NeckPt, ShoulderPt, FChest, FArmDepth, UarmMid, ArmscyeTop, ArmscyeBottom, LArmMid)

            ' Garment type 3 turns the side by the bust-dart angle. Other types use the hem flare
            ' plus 30 percent, for example 2 becomes 2.6, converted to an angle against a vertical
            ' reference that is Cf long.
            Select Case giGarmentType
                Case 3 'Half Circle
                    '!!!!!!! DIRECTION OF FULLNESS
                    dAngle = SideDartAngle
                Case Else
                    dpP0.X = 0.0#
                    dpP0.Y = 0.0#
                    dpP1.X = 0.0#
                    dpP1.Y = udtMeas.Cf

                    dAngle = INCHtoRAD(dpP0, dpP1, udtSetting.HemFlare * 1.3)
            End Select

            ' The turn starts from the waist point directly below the underarm. P0 is turned by
            ' the dart angle and is used only to measure a provisional side-seam length.
            dpP1.X = FArmDepth.X
            dpP1.Y = 0.0#
            LegLength = LINELENGTH(dpP1, FUDartPoint)
            LinePt(FUDartPoint, dpP1, LegLength, -SideDartAngle, P0)

            gdFSideseamLength = LINELENGTH(FArmDepth, P0)

            ' The real side direction is found by turning the same start point by dAngle instead.
            ' FSideWaist then marks where the flared side line passes.
            LinePt(FUDartPoint, dpP1, LegLength, -dAngle, FSideWaist)

            ' The hem corner is placed along the flared line at the provisional length less
            ' FrontFinLength. gdFSideseamLength is then replaced by the length of the line
            ' actually drawn.
            Locate(FArmDepth, FSideWaist, gdFSideseamLength - FrontFinLength, FSideHem)
            AddLineBP(FArmDepth, FSideHem)
            gdFSideseamLength = LINELENGTH(FArmDepth, FSideHem)

            ' The hem curve starts at the centre front, lowered by CfExtension, and passes a point
            ' 0.25 to its left so that it leaves the centre front almost square. Its arc length
            ' plus gdFHemlineExt becomes gdFHemline.
            dpP0.X = 0.0#
            dpP0.Y = FrontFinLength - udtSetting.CfExtension
            dpP1.X = -0.25
            dpP1.Y = FrontFinLength - udtSetting.CfExtension
            DrawHemlineCurve(dpP0, dpP1, FSideHem)
            gdFHemline = LENGTHOFARC(dpP0, dpP1, FSideHem) + gdFHemlineExt

            ' The flared hemline routine runs only when a seam allowance is set.
            If udtSetting.SeamAll > 0 Then DrawSheathFlaredFrontHemline(FArmDepth, FSideHem, FrontFinLength)

            If giGarmentType <> 5 And udtSetting.SeamAll > 0 Then
                AddSeams(100, colUFront, True)
            End If

            dpP0.X = ShoulderPt.X + 2
            dpP0.Y = Depth + 2
            gsPieceName = "Front"
            DrawStyleText(dpP0, 100)

        Catch ex As Exception
            Dim sMethName As String = System.Reflection.MethodInfo.GetCurrentMethod.Name
            GeneralError(sMethName, ex)
        End Try

    End Sub

    ''' <summary>
    ''' Drafts the back that matches SheathGathersFront. It flares the side by the same angle and
    ''' trims the side seam to the front's gdFSideseamLength, so the front must run first.
    ''' </summary>
    Friend Sub SheathGathersBack()

        GetSkirtFinLength(FrontFinLength, BackFinLength, SideFrontFinLength, SideBackFinLength)
        GetChest(FChest, BChest)
        GetWaist(FWaist, BWaist)
        GetHip(FHip, BHip)

        Depth = udtMeas.Cf / 3 * 2
        BArmDepth.X = -(gdBodyWidth - BChest)
        ' The back underarm is lowered by Armdrop from two thirds of Cf.
        BArmDepth.Y = Depth - udtSetting.Armdrop
        BSideWaist.X = -(gdBodyWidth - (BHip - 0.75))
        BSideWaist.Y = 0.0#

        ' The hem corner starts straight below the underarm at BackFinLength. It is then turned by
        ' a positive angle, where the front used a negative one, because the back is drawn facing
        ' the other way.
        BSideHem.X = BArmDepth.X
        BSideHem.Y = BackFinLength

        dAngle = INCHtoRAD(BArmDepth, BSideHem, udtSetting.HemFlare * 1.3)
        LegLength = LINELENGTH(BArmDepth, BSideHem)
        LinePt(BArmDepth, BSideHem, LegLength, dAngle, BSideHem)
        'Move side seam over to match front length
        Locate(BArmDepth, BSideHem, 1.5, BArmDepth)
        Locate(BArmDepth, BSideHem, gdFSideseamLength, BSideHem)

        BNeckPt.X = gdpBNeckPt.X
        BNeckPt.Y = gdpBNeckPt.Y
        ShoulderPt.X = gdpBShldPt.X
        ShoulderPt.Y = gdpBShldPt.Y

        DrawNecklineBack(BackFinLength, 104, colUBack)
        GetLayer(iLayerNum, colLayerColor, 2)
        ' The neck point is read again after DrawNecklineBack, so the shoulder line uses the value
        ' that call leaves in gdpBNeckPt.
        BNeckPt.X = gdpBNeckPt.X
        BNeckPt.Y = gdpBNeckPt.Y

        DrawBackShoulderLine(BNeckPt, ShoulderPt)

        CalcBackArmhole(ShoulderPt, BArmDepth, UarmMid, ArmscyeTop, LArmMid, ArmscyeBottom)
        DrawBackArmhole(BNeckPt, ShoulderPt, BArmDepth, UarmMid, ArmscyeTop, LArmMid)

        AddLineBP(BArmDepth, BSideHem)

        ' This is the back counterpart of the front hem curve. It starts at the centre back
        ' lowered by CbExtension, with its guide point 0.25 inside, and its length plus
        ' gdBHemlineExt goes to gdBHemline.
        dpP0.X = -gdBodyWidth
        dpP0.Y = BackFinLength - udtSetting.CbExtension
        dpP1.X = -gdBodyWidth + 0.25
        dpP1.Y = BackFinLength - udtSetting.CbExtension
        DrawHemlineCurve(dpP0, dpP1, BSideHem)
        gdBHemline = LENGTHOFARC(dpP0, dpP1, BSideHem) + gdBHemlineExt

        dpP0.X = -(gdBodyWidth - 3.0#)
        dpP0.Y = Depth + 2.0#
        gsPieceName = "Back"
        DrawText(dpP0, 104)

        If udtSetting.SeamAll > 0 Then DrawSheathFlaredBackHemline(BArmDepth, BSideHem, BackFinLength)

        If giGarmentType <> 5 And udtSetting.SeamAll > 0 Then
            AddSeams(104, colUBack, True)
        End If

        GetSeparatePiecesBackOffset(dpP0)
        SeparatePieces(104, dpP0)
        ' The X offset used for separating layer 104 is kept in gdBackXOffset for later use.
        gdBackXOffset = dpP0.X

    End Sub

    ''' <summary>
    ''' Drafts a full-width cowl front. One half is drawn as usual, and its points are then mirrored
    ''' across the centre front by negating X to draw the other half. Neck facings and a bias
    ''' grainline spanning both halves follow.
    ''' </summary>
    Friend Sub SheathCowlFront()

        Dim dpP3 As Point2d

        Try

            giFBodySide = 0

            GetFrontDartPoint(FUDartPoint, FLDartPoint)
            GetSkirtFinLength(FrontFinLength, BackFinLength, SideFrontFinLength, SideBackFinLength)
            BustCupAdjustment(BustAdj)
            GetFrontDartPoint(FUDartPoint, FLDartPoint)
            GetChest(FChest, BChest)
            GetWaist(FWaist, BWaist)
            GetHip(FHip, BHip)
            Depth = udtMeas.Cf / 3 * 2
            CalcSheathSideBustDart(SideTop, SideBottom, FSideWaist, FArmDepth, SideDartCenter, SideDartPt)
            SideDartAngle = CalcAngle(FUDartPoint, SideTop, SideBottom)

            ' WaistFit 2 moves the side waist under the lower side-dart leg, so the side stays
            ' straight.
            If udtStyle.WaistFit = 2 Then
                'no waist shaping, curl at top
                FSideWaist.X = SideBottom.X
            End If
            DrawNecklineFront(SideDartAngle, FrontFinLength, BustAdj, 100, colUFront)

            GetLayer(iLayerNum, colLayerColor, 1)
            CalcFrontShoulderPt(NeckPt, ShoulderPt)

            CalcFrontArmhole(FArmDepth, UarmMid, ArmscyeTop, LArmMid, ArmscyeBottom)

            CalcCowlUpperFrontDarts(NeckPt, ShoulderPt, FUDartPoint, UarmMid, LArmMid, FArmDepth,
                                    SideDartAngle, ArmscyeTop, ArmscyeBottom)
            DrawBustPt()

            DrawFrontShoulderLine(NeckPt, ShoulderPt, ShoulderRight, ShoulderLeft)
            DrawUpperFrontArmhole(NeckPt, ShoulderPt, UarmMid, ArmscyeBottom)
            DrawLowerFrontArmhole(ArmscyeBottom, FArmDepth, LArmMid)

            AddLineBP(FArmDepth, FSideWaist)
            ' When the CAD reports a last entity, which is the side line just added, it is tagged
            ' with SetDoNotCopyXData.
            bReturnVal = gActiveCAD.Last(glEHandle0)
            If bReturnVal Then SetDoNotCopyXData(glEHandle0)
            gdFSideseamLength = LINELENGTH(FArmDepth, FSideWaist)

            dpP0.X = FArmDepth.X + 6
            dpP0.Y = ArmscyeTop.Y
            gsPieceName = "Front"
            DrawStyleText(dpP0, 100)
            If udtStyle.NumFTorsoDarts > 0 Then SheathFrontWaistDarts()

            ' Half-circle garments with ULength 4 get the sheath skirt, and other lengths end with
            ' a waist line from the centre front. Type 5 adds a waist line only for the short
            ' length. All other types get the skirt.
            Select Case giGarmentType
                Case 3 'Half Circle
                    Select Case udtStyle.ULength
                        Case 4
                            DrawSheathFrontSkirt(FSideWaist, FHip, iLayerNum, colLayerColor)
                        Case Else
                            dpP0.X = 0.0#
                            dpP0.Y = FSideWaist.Y
                            AddLineBP(dpP0, FSideWaist)
                    End Select

                Case 5 'Tube Top make short
                    If udtStyle.ULength = 1 Then 'short
                        dpP0.X = 0.0#
                        dpP0.Y = FSideWaist.Y
                        AddLineBP(dpP0, FSideWaist)
                    End If
                Case Else
                    DrawSheathFrontSkirt(FSideWaist, FHip, iLayerNum, colLayerColor)
            End Select

            ' From here on the second half is drawn with giFBodySide set to 1.
            giFBodySide = 1
            ' FNeckline 20 mirrors the neck point as it is. FNeckline 21 also drops it by 3.
            Select Case udtStyle.FNeckline '20 CowlDrape, 21 Drapecowl
                Case 20
                    dpP3.X = -NeckPt.X
                    dpP3.Y = NeckPt.Y
                Case 21
                    dpP3.X = -NeckPt.X
                    dpP3.Y = NeckPt.Y - 3
            End Select
            Dim dpP4 As Point2d
            dpP4.X = -ShoulderPt.X
            dpP4.Y = ShoulderPt.Y

            ' Negating X reflects each point across the centre front at X 0. For example, an
            ' underarm at -9 becomes 9, and the waist-dart points are flipped so
            ' SheathFrontWaistDarts draws on this side.
            ArmscyeBottom.X = -ArmscyeBottom.X
            FArmDepth.X = -FArmDepth.X
            FSideWaist.X = -FSideWaist.X
            WaistRightDart.X = -WaistRightDart.X
            WaistLeftDart.X = -WaistLeftDart.X
            WaistDartPt.X = -WaistDartPt.X
            WaistDartCenter.X = -WaistDartCenter.X
            FUDartPoint.X = -FUDartPoint.X
            UarmMid.X = -UarmMid.X
            LArmMid.X = -LArmMid.X

            DrawBustPt()
            DrawFrontShoulderLine(dpP3, dpP4, ShoulderRight, ShoulderLeft)
            ' The mirrored armhole is drawn as two arcs, shoulder to notch and notch to underarm,
            ' instead of going through DrawFrontArmhole.
            AddArcBP(dpP4, UarmMid, ArmscyeBottom)
            AddArcBP(ArmscyeBottom, LArmMid, FArmDepth)
            FilledRectangleMarking(ArmscyeBottom)
            AddLineBP(FArmDepth, FSideWaist)

            If udtStyle.NumFTorsoDarts > 0 Then SheathFrontWaistDarts()

            Select Case giGarmentType
                Case 3 'Half Circle
                    Select Case udtStyle.ULength
                        Case 4
                            DrawSheathFrontSkirt(FSideWaist, FHip, iLayerNum, colLayerColor)
                        Case Else
                            dpP0.X = 0.0#
                            dpP0.Y = FSideWaist.Y
                            AddLineBP(dpP0, FSideWaist)
                    End Select
                Case 5 'Tube Top make short
                    If udtStyle.ULength = 1 Then 'short
                        dpP0.X = 0.0#
                        dpP0.Y = FSideWaist.Y
                        AddLineBP(dpP0, FSideWaist)
                    End If
                Case Else
                    DrawSheathFrontSkirt(FSideWaist, FHip, iLayerNum, colLayerColor)
            End Select


            DrawMarkings(NeckPt, dpP3)
            ' The facing edge for the first half uses the front shoulder length. A horizontal
            ' reference point that far left of the neck is turned by the angle CalcAngle gives for
            ' the neck, reference and shoulder points, and a line is drawn back to the neck.
            LegLength = gdFShLth
            dpP1.X = NeckPt.X - LegLength
            dpP1.Y = NeckPt.Y
            dAngle = CalcAngle(NeckPt, dpP1, ShoulderPt)
            LinePt(NeckPt, dpP1, LegLength, -dAngle, P0)
            AddLineBP(P0, NeckPt)
            ' The facing curve runs from that end point to the centre front, at twice FacingWidth
            ' above the neck (3 units for a FacingWidth of 1.5). Its middle point sits 0.25 off
            ' the centre front.
            dpP0.X = -0.25
            dpP0.Y = NeckPt.Y + udtSetting.FacingWidth * 2
            dpP1.X = 0.0#
            dpP1.Y = NeckPt.Y + udtSetting.FacingWidth * 2
            AddArcBP(P0, dpP0, dpP1)

            ' The same facing construction is repeated from the mirrored neck point dpP3, with the
            ' reference point to the right and the guide point at +0.25.
            dpP1.X = dpP3.X + LegLength
            dpP1.Y = dpP3.Y
            dAngle = CalcAngle(dpP3, dpP1, dpP4)
            LinePt(dpP3, dpP1, LegLength, -dAngle, P0)
            AddLineBP(P0, dpP3)
            dpP0.X = 0.25
            dpP0.Y = dpP3.Y + udtSetting.FacingWidth * 2.0#
            dpP1.X = 0.0#
            dpP1.Y = dpP3.Y + udtSetting.FacingWidth * 2.0#
            AddArcBP(P0, dpP0, dpP1)

            'Next to Last step add grainline
            dpP0.X = -FChest
            ' The bias grainline spans from -FChest to +FChest at Y 1, so it crosses both halves
            ' of the piece.
            dpP0.Y = 1.0#
            dpP1.X = FChest
            dpP1.Y = 1.0#
            DrawBiasGrainline(dpP0, dpP1, gd45Angle)

            If giGarmentType <> 5 And udtSetting.SeamAll > 0 Then
                ' Seams here go to the layer that GetLayer returned, not the fixed layer 100.
                AddSeams(iLayerNum, colLayerColor, True)
            End If

        Catch ex As Exception
            Dim sMethName As String = System.Reflection.MethodInfo.GetCurrentMethod.Name
            GeneralError(sMethName, ex)
        End Try

    End Sub

    ''' <summary>
    ''' Drafts a full-width cowl back. One half is drawn around a centre back at -gdBodyWidth, and
    ''' its points are then reflected across that line to draw the second half. It sets neither
    ''' Depth nor BackFinLength itself and uses the values earlier routines such as SheathCowlFront
    ''' left in those fields.
    ''' </summary>
    Friend Sub SheathCowlBack()

        Dim dpP3, dpP4 As Point2d

        giBBodySide = 0
        GetChest(FChest, BChest)
        GetWaist(FWaist, BWaist)
        GetHip(FHip, BHip)
        BSideWaist.X = -(gdBodyWidth - (BHip - 0.75))
        BSideWaist.Y = 0.0#
        BArmDepth.X = -(gdBodyWidth - BChest)
        BArmDepth.Y = Depth

        NeckPt.X = gdpBNeckPt.X : NeckPt.Y = gdpBNeckPt.Y
        ShoulderPt.X = gdpBShldPt.X : ShoulderPt.Y = gdpBShldPt.Y

        ' The underarm is adjusted against gdFSideseamLength, which SheathCowlFront has just set.
        CalcBackArmDepth(gdFSideseamLength, BSideWaist, BArmDepth)

        DrawNecklineBack(BackFinLength, 104, colUBack)
        GetLayer(iLayerNum, colLayerColor, 2)
        CalcBackArmhole(ShoulderPt, BArmDepth, UarmMid, ArmscyeTop, LArmMid, ArmscyeBottom)

        If udtStyle.WaistFit = 2 Then
            'no waist shaping, curl at top
            BSideWaist.X = BArmDepth.X
            BSideWaist.Y = 0.0#
        Else
            BSideWaist.X = -(gdBodyWidth - (BHip - 0.75))
            BSideWaist.Y = 0.0#
        End If

        ' The reference runs down the centre back from half the Cb length to the waist. Half of
        ' the angle CalcAngle gives for this pair and the neck point is used to tilt the armhole.
        dpP0.X = -gdBodyWidth
        dpP0.Y = udtMeas.Cb / 2
        dpP1.X = -gdBodyWidth
        dpP1.Y = 0.0#

        dAngle = CalcAngle(dpP0, dpP1, NeckPt)
        dAngle = dAngle / 2
        DrawBackShoulderLine(NeckPt, ShoulderPt)
        ' The upper armhole guide point is fixed at 0.25 left of and 0.75 below the shoulder
        ' point, replacing the one CalcBackArmhole produced.
        UarmMid.X = ShoulderPt.X - 0.25
        UarmMid.Y = ShoulderPt.Y - 0.75

        LegLength = LINELENGTH(BSideWaist, ArmscyeTop)
        ' Both the armhole notch and the underarm are turned around the side waist by the halved
        ' angle, keeping their distances from the side waist.
        LinePt(BSideWaist, ArmscyeTop, LegLength, dAngle, ArmscyeTop)

        DrawUpperBackArmhole(ShoulderPt, UarmMid, ArmscyeTop)

        LegLength = LINELENGTH(BSideWaist, BArmDepth)
        LinePt(BSideWaist, BArmDepth, LegLength, dAngle, BArmDepth)

        DrawLowerBackArmhole(ArmscyeTop, BArmDepth, LArmMid)

        DrawSheathBackSideseam(BArmDepth, BSideWaist)
        ' When the CAD reports a last entity, which is the side seam, it is tagged with
        ' SetDoNotCopyXData.
        bReturnVal = gActiveCAD.Last(glEHandle0)
        If bReturnVal Then
            SetDoNotCopyXData(glEHandle0)
        End If

        If udtStyle.NumBTorsoDarts > 0 Then
            SheathBackWaistDarts()
        End If

        Select Case giGarmentType
            Case 3 'Half Circle
                Select Case udtStyle.ULength
                    Case 4
                        DrawSheathBackSkirt(BSideWaist, BHip, iLayerNum, colLayerColor)
                    Case Else
                        dpP0.X = -gdBodyWidth
                        dpP0.Y = BSideWaist.Y
                        AddLineBP(dpP0, BSideWaist)
                End Select
            Case 5 'Tube Top make short
                If udtStyle.ULength = 1 Then 'short
                    dpP0.X = -gdBodyWidth
                    dpP0.Y = BSideWaist.Y
                    AddLineBP(dpP0, BSideWaist)
                End If
            Case Else
                DrawSheathBackSkirt(BSideWaist, BHip, iLayerNum, colLayerColor)
        End Select

        giBBodySide = 1

        ' BNeckline 8 mirrors the neck point as it is. BNeckline 9 also drops it by 3.
        Select Case udtStyle.BNeckline 'Drape, Drape Cowl
            Case 8
                ' -(2W - |X|) reflects a point across X = -W. With gdBodyWidth 20, a neck point at
                ' -15 lies 5 inside the centre back and maps to -25, which is 5 outside it.
                dpP4.X = -(gdBodyWidth - Abs(NeckPt.X) + gdBodyWidth)
                dpP4.Y = NeckPt.Y
            Case 9
                dpP4.X = -(gdBodyWidth - Abs(NeckPt.X) + gdBodyWidth)
                dpP4.Y = NeckPt.Y - 3
        End Select

        dpP3.X = -(gdBodyWidth - Abs(ShoulderPt.X) + gdBodyWidth)
        dpP3.Y = ShoulderPt.Y

        ' The side waist, underarm, upper guide and notch are reflected with the same formula
        ' before the second half is drawn.
        BSideWaist.X = -(gdBodyWidth - Abs(BSideWaist.X) + gdBodyWidth)
        BArmDepth.X = -(gdBodyWidth - Abs(BArmDepth.X) + gdBodyWidth)
        UarmMid.X = -(gdBodyWidth - Abs(UarmMid.X) + gdBodyWidth)
        ArmscyeTop.X = -(gdBodyWidth - Abs(ArmscyeTop.X) + gdBodyWidth)

        DrawBackShoulderLine(dpP4, dpP3)

        DrawUpperBackArmhole(dpP3, UarmMid, ArmscyeTop)

        DrawLowerBackArmhole(ArmscyeTop, BArmDepth, LArmMid)
        DrawSheathBackSideseam(BArmDepth, BSideWaist)

        If udtStyle.NumBTorsoDarts > 0 Then
            SheathBackWaistDarts()
        End If

        Select Case giGarmentType
            Case 3 'Half Circle
                Select Case udtStyle.ULength
                    Case 4
                        DrawSheathBackSkirt(BSideWaist, BHip, iLayerNum, colLayerColor)
                    Case Else
                        dpP0.X = -gdBodyWidth
                        dpP0.Y = BSideWaist.Y
                        AddLineBP(dpP0, BSideWaist)
                End Select
            Case 5 'Short are tube Top 
                If udtStyle.ULength = 1 Then 'short 
                    dpP0.X = -gdBodyWidth
                    dpP0.Y = BSideWaist.Y
                    AddLineBP(dpP0, BSideWaist)
                End If
            Case Else
                DrawSheathBackSkirt(BSideWaist, BHip, iLayerNum, colLayerColor)
        End Select

        DrawHemline(NeckPt, dpP4)

        ' The back facing repeats the front facing construction with the shoulder length gdFShLth,
        ' this time turning a reference point to the right of the neck.
        LegLength = gdFShLth
        dpP1.X = NeckPt.X + LegLength
        dpP1.Y = NeckPt.Y
        dAngle = CalcAngle(NeckPt, dpP1, ShoulderPt)

        LinePt(NeckPt, dpP1, LegLength, -dAngle, P0)
        AddLineBP(P0, NeckPt)

        dpP0.X = -gdBodyWidth
        dpP0.Y = NeckPt.Y
        DrawMarkings(NeckPt, dpP0)

        ' The facing curve ends on the centre back at twice FacingWidth above the neck, with its
        ' guide 0.25 inside the centre back.
        dpP0.X = -(gdBodyWidth - 0.25)
        dpP0.Y = NeckPt.Y + udtSetting.FacingWidth * 2
        dpP1.X = -gdBodyWidth
        dpP1.Y = NeckPt.Y + udtSetting.FacingWidth * 2
        AddArcBP(P0, dpP0, dpP1)

        ' The mirrored facing mirrors that direction, with the reference point to the left and the
        ' guide 0.25 outside the centre back.
        dpP1.X = dpP4.X - LegLength
        dpP1.Y = dpP4.Y
        dAngle = CalcAngle(dpP4, dpP1, dpP3)

        LinePt(dpP4, dpP1, LegLength, -dAngle, P0)
        AddLineBP(P0, dpP4)

        dpP0.X = -gdBodyWidth
        dpP0.Y = dpP4.Y
        DrawMarkings(NeckPt, dpP0)

        dpP0.X = -(gdBodyWidth + 0.25)
        dpP0.Y = dpP4.Y + udtSetting.FacingWidth * 2.0#
        dpP1.X = -gdBodyWidth
        dpP1.Y = dpP4.Y + udtSetting.FacingWidth * 2.0#
        AddArcBP(P0, dpP0, dpP1)

        'Next to Last step add grainline
        dpP0.X = NeckPt.X
        ' The grainline runs between the two neck points at Y 3, at the opposite 45-degree angle
        ' to the front.
        dpP0.Y = 3.0#
        dpP1.X = dpP4.X
        dpP1.Y = 3.0#
        DrawBiasGrainline(dpP0, dpP1, -gd45Angle)

        dpP0.X = -(gdBodyWidth - 3.0#)
        dpP0.Y = Depth + 2.0#
        gsPieceName = "Back"
        DrawText(dpP0, 104)

        If giGarmentType <> 5 And udtSetting.SeamAll > 0 Then
            AddSeams(104, colUBack, True)
        End If

        GetSeparatePiecesBackOffset(dpP0)
        SeparatePieces(104, dpP0)
        ' The offset used to separate layer 104 is kept in gdBackXOffset.
        gdBackXOffset = dpP0.X

    End Sub

    '(<) 2024.10.10 New style

    Friend Sub ChemiseReine()

        ' Drafts a one-piece chemise front/back on layer 100 with a longer back hem, a curved
        ' shoulder strap on layer 101 and a back binding. It then calls ChemiseSleeve and moves
        ' the separate pieces apart.
        Dim dpP3, dpP4, dpP6, dpP7 As Point2d
        Dim InnerLth, WaistLth As Double

        InnerLth = udtMeas.Cb
        WaistLth = 6.0#

        GetLayer(iLayerNum, colLayerColor, 1)
        GetChest(FChest, BChest)
        Depth = udtMeas.Cf / 3 * 2
        ' The fin length is negated, so the hem lies below the waist at negative Y.
        FrontFinLength = -udtSetting.FinLength

        FArmDepth.X = -FChest
        FArmDepth.Y = Depth - udtSetting.Armdrop

        ' The front edge lies a quarter of gdBodyWidth times WaistLth out from the centre. With
        ' gdBodyWidth 20 that is 20 * 0.25 * 6 = 30, and the back edge dpP6 lies the same 30
        ' beyond the underarm X on the other side.
        dpP3.X = gdBodyWidth * 0.25 * WaistLth
        dpP3.Y = udtMeas.Cf - udtSetting.FNeckDepth

        dpP4.X = dpP3.X
        dpP4.Y = FrontFinLength

        dpP6.X = FArmDepth.X - gdBodyWidth * 0.25 * WaistLth
        dpP6.Y = udtMeas.Cb - udtSetting.BNeckDepth

        dpP7.X = dpP6.X
        ' The back hem drops further than the front by TrainLength.
        dpP7.Y = FrontFinLength - udtSetting.TrainLength

        FSideHem.X = FArmDepth.X
        FSideHem.Y = dpP4.Y

        CalcNeckline()
        CalcNeckShoulderPoints(BustAdj)

        CalcFrontArmhole(FArmDepth, UarmMid, ArmscyeTop, LArmMid, ArmscyeBottom)

        CalcBackArmhole(gdpBShldPt, FArmDepth, UarmMid, P0, LArmMid, P0)
        P0.Y = ArmscyeTop.Y

        ' The back edge starts at the armhole-notch height, and the front edge starts 3 below it.
        dpP6.Y = ArmscyeTop.Y
        dpP3.Y = ArmscyeTop.Y - 3

        AddLineBP(dpP3, dpP4)
        ' When the CAD reports a last entity, which is the back edge drawn by DrawCB, it is tagged
        ' as a mirror line.
        DrawCB(dpP6, dpP7)
        bReturnVal = gActiveCAD.Last(glEHandle0)
        If bReturnVal Then SetMirrorLineXData(glEHandle0)

        ' With seams on, markings extend SeamAll beyond each end of the back edge.
        If giGarmentType <> 5 And udtSetting.SeamAll > 0 Then
            dpP0.X = dpP6.X
            dpP0.Y = dpP6.Y + udtSetting.SeamAll

            DrawMarkings(dpP6, dpP0)
            dpP0.X = dpP7.X
            dpP0.Y = dpP7.Y - udtSetting.SeamAll
            DrawMarkings(dpP7, dpP0)
        End If

        dpP0.X = dpP3.X - 0.25
        dpP0.Y = dpP3.Y

        ' The front top curves up to the armhole notch. A filled rectangle marks the point
        ' StrapWidth along that curve, and a filled circle marks StrapWidth in from the back-top
        ' point, which gives the strap positions.
        AddArcBP(dpP3, dpP0, ArmscyeTop)
        LocatePtArc(ArmscyeTop, dpP0, dpP3, udtSetting.StrapWidth, dpP0)
        FilledRectangleMarking(dpP0)

        AddLineBP(dpP6, P0)
        dpP0.X = P0.X - udtSetting.StrapWidth
        dpP0.Y = P0.Y
        FilledCircleMarking(dpP0)

        LArmMid.X = ArmscyeTop.X
        LArmMid.Y = ArmscyeTop.Y - 0.25
        AddArcBP(ArmscyeTop, LArmMid, FArmDepth)
        RectangleMarking(ArmscyeTop)

        LArmMid.X = P0.X
        LArmMid.Y = P0.Y - 0.25
        AddArcBP(P0, LArmMid, FArmDepth)
        CircleMarking(P0)

        ' The hem is drawn as two arcs that meet midway between the front side-hem corner and the
        ' lower back-hem corner. Each arc leaves its corner through a guide point 0.25 inward.
        AddLineBP(dpP4, FSideHem)
        LocateMid(FSideHem, dpP7, P0)
        dpP0.X = dpP7.X + 0.25
        dpP0.Y = dpP7.Y
        AddArcBP(dpP7, dpP0, P0)
        dpP0.X = FSideHem.X - 0.25
        dpP0.Y = FSideHem.Y
        AddArcBP(FSideHem, dpP0, P0)


        ' Guide lines mark the natural waist at Y 0 and the raised waist at RaiseWaist across the
        ' full width of the piece.
        dpP3.X = dpP3.X
        dpP3.Y = 0.0#
        dpP4.X = dpP6.X
        dpP4.Y = 0.0#
        DrawMarkings(dpP3, dpP4)

        dpP3.X = dpP3.X
        dpP3.Y = udtSetting.RaiseWaist
        dpP4.X = dpP6.X
        dpP4.Y = udtSetting.RaiseWaist
        DrawMarkings(dpP3, dpP4)

        dpP0.X = dpP3.X
        dpP0.Y = -2
        RectangleMarking(dpP0)

        dpP0.X = FArmDepth.X + 2
        dpP0.Y = FArmDepth.Y
        gsPieceName = "Front/Back"
        DrawStyleText(dpP0, 100)

        ' The shoulder strap is drawn on layer 101 in its own colour.
        gActiveCAD.SetLayer(-1, 101)
        gActiveCAD.SetColor(-1, colUCFront)

        dpP0.X = 0
        dpP0.Y = 0
        ' The strap length is the front and back armhole tops plus 3. For example, 4 + 4.5 + 3
        ' gives 11.5, with the lower edge dipping 0.375 at its midpoint 5.75.
        dpP1.X = gdFArmTop + gdBArmTop + 3
        dpP1.Y = dpP0.Y
        AddLineBP(dpP0, dpP1)

        FilledCircleMarking(dpP0)
        FilledRectangleMarking(dpP1)

        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = 0
        dpP1.Y = udtSetting.StrapWidth
        AddLineBP(dpP0, dpP1)

        dpP0.X = gdFArmTop + gdBArmTop + 3
        dpP0.Y = 0
        dpP1.X = gdFArmTop + gdBArmTop + 3
        dpP1.Y = udtSetting.StrapWidth
        AddLineBP(dpP0, dpP1)

        dpP0.X = 0
        dpP0.Y = udtSetting.StrapWidth
        dpP1.X = (gdFArmTop + gdBArmTop + 3) / 2
        dpP1.Y = udtSetting.StrapWidth - 0.375
        dpP2.X = gdFArmTop + gdBArmTop + 3
        dpP2.Y = udtSetting.StrapWidth

        AddArcBP(dpP0, dpP1, dpP2)

        FilledRectangleMarking(dpP1)
        CircleMarking(dpP0)
        RectangleMarking(dpP2)

        dpP0.X = dpP1.X
        dpP0.Y = udtSetting.StrapWidth / 2
        gsPieceName = "Shoulder Strap"
        DrawText(dpP0, 101)

        If giGarmentType <> 5 And udtSetting.SeamAll > 0 Then
            AddSeams(100, colUFront, True)
        End If

        If giGarmentType <> 5 And udtSetting.SeamAll > 0 Then
            AddSeams(101, colUCFront, True)
        End If

        ' The back binding is given a width of twice BChest and a length of 1 before GeneralFacing
        ' draws it.
        gdFacingWidth = BChest * 2
        gdFacingLength = 1
        gsPieceName = "Back Binding"
        GeneralFacing(True, False)

        Call ChemiseSleeve()

        ' Layers 129 and 119 are not drawn in this routine. They are moved here after
        ' GeneralFacing and ChemiseSleeve have run.
        dpP0.X = 0.0#
        dpP0.Y = 20.0#
        SeparatePieces(101, dpP0)

        dpP0.X = -(BChest * 2.5)
        dpP0.Y = 20.0#
        SeparatePieces(129, dpP0)

        dpP0.X = dpP3.X + 10.0#
        dpP0.Y = 0.0#
        SeparatePieces(119, dpP0)
    End Sub

    ''' <summary>
    ''' Drafts a back split into four layers: the centre back on 104, the lower side on 105, the
    ''' upper side on 106 and the pleat facing on 107. The pieces come from shoulder points and a
    ''' waist point dpP5 joined by curved seams, and each layer is then seamed and moved apart.
    ''' </summary>
    Friend Sub SheathActionPleatBack()

        Dim ShldrlIn As Point2d, dpP3, dpP4 As Point2d
        Dim dpP5, ShoulderDart, dpP6, dpP7 As Point2d

        giBBodySide = 0
        GetSkirtFinLength(FrontFinLength, BackFinLength, SideFrontFinLength, SideBackFinLength)
        GetChest(FChest, BChest)
        GetWaist(FWaist, BWaist)
        GetHip(FHip, BHip)

        GetBackSideWaist(BChest, BWaist, BHip, BSideWaist)
        Depth = udtMeas.Cf / 3 * 2
        BArmDepth.X = -(gdBodyWidth - BChest)
        BArmDepth.Y = Depth
        ' The side waist from GetBackSideWaist is replaced by the hip less 0.75, measured from the
        ' centre back.
        BSideWaist.X = -(gdBodyWidth - (BHip - 0.75))
        BSideWaist.Y = 0.0#

        DrawNecklineBack(BackFinLength, 104, colUBack)
        GetLayer(iLayerNum, colLayerColor, 2)
        CalcBackArmDepth(gdFSideseamLength, BSideWaist, BArmDepth)

        If udtStyle.WaistFit = 2 Then
            'no waist shaping, curl at top
            BSideWaist.X = BArmDepth.X
            BSideWaist.Y = 0.0#
        End If

        ShldrlIn.X = gdpBNeckPt.X : ShldrlIn.Y = gdpBNeckPt.Y
        ShoulderPt.X = gdpBShldPt.X : ShoulderPt.Y = gdpBShldPt.Y

        ' The back shoulder is cut to the front shoulder length. With gdFShLth 5, ShoulderLeft
        ' sits 3.75 from the neck and ShoulderRight sits 1.875 from it.
        Locate(ShldrlIn, ShoulderPt, gdFShLth, ShoulderPt)

        Locate(ShoulderPt, ShldrlIn, gdFShLth / 4, ShoulderLeft)
        LocateMid(ShoulderLeft, ShldrlIn, ShoulderRight)


        dpP0.X = -gdBodyWidth
        dpP0.Y = BSideWaist.Y

        LegLength = LINELENGTH(dpP0, BSideWaist)
        ' dpP5 lies a third of the way from the side waist toward the centre back. For a 9-unit
        ' waist it sits 3 in from the side.
        Locate(BSideWaist, dpP0, LegLength / 3, dpP5)

        CalcBackArmhole(ShoulderPt, BArmDepth, UarmMid, ArmscyeTop, LArmMid, ArmscyeBottom)

        ' The shortened shoulder point is written back to gdpBShldPt, so later users of that
        ' global see the new length.
        gdpBShldPt.X = ShoulderPt.X : gdpBShldPt.Y = ShoulderPt.Y

        GetBackLowerArmholePoint(ArmscyeTop, BArmDepth, LArmMid)
        ' The lower armhole arc length is stored, and the full back armhole length becomes top
        ' plus bottom.
        gdBArmBot = LENGTHOFARC(ArmscyeTop, LArmMid, BArmDepth)
        gdBArmLength = gdBArmTop + gdBArmBot

        LocateMidArc(BArmDepth, LArmMid, ArmscyeTop, dpP3)
        ' Two armhole points are placed 0.25 either side of the arc middle. The upper side piece
        ' uses the higher one and the lower side piece uses the lower one.
        LocatePtArc(BArmDepth, LArmMid, ArmscyeTop, gdBArmBot / 2 + 0.25, dpP6)
        LocatePtArc(BArmDepth, LArmMid, ArmscyeTop, gdBArmBot / 2 - 0.25, dpP7)

        AddLineBP(ShldrlIn, ShoulderLeft)
        CircleMarking(ShoulderLeft)

        dpP0.X = dpP5.X
        dpP0.Y = dpP5.Y + 0.25
        LegLength = LENGTHOFARC(dpP5, dpP0, dpP3)
        ' ShoulderDart is a third of the way along the gently curved line from dpP5 to the armhole
        ' middle.
        LocatePtArc(dpP5, dpP0, dpP3, LegLength / 3, ShoulderDart)

        ' P0 is a curve guide found 0.25 from ShoulderLeft toward the neck and then turned by
        ' gdRAngle. P1 below is built the same way from ShoulderRight.
        Locate(ShoulderLeft, ShldrlIn, 0.25, P0)
        LinePt(ShoulderLeft, P0, 0.25, gdRAngle, P0)

        AddArcBP(ShoulderLeft, P0, ShoulderDart)
        AddArcBP(dpP5, dpP0, ShoulderDart)
        dpP4.X = dpP5.X
        dpP4.Y = BackFinLength
        RectangleMarking(dpP5)

        dpP0.X = -gdBodyWidth
        dpP0.Y = BSideWaist.Y
        If udtStyle.ULength = 1 Then
            AddLineBP(dpP5, dpP0)
        End If
        ' The waist length starts with the centre-back-to-dpP5 span, and the lower side adds its
        ' own span later. For a 9-unit waist that is 6 + 3 = 9, stored in both gdBWaistLength and
        ' gdBStWaistLen.
        gdBWaistLength = LINELENGTH(dpP0, dpP5)

        dpP0.X = -(gdBodyWidth - 1.0#)
        dpP0.Y = BArmDepth.Y
        gsPieceName = "Back"
        DrawText(dpP0, 104)

        ' The following lines draw the upper side piece on layer 106.
        gActiveCAD.SetLayer(-1, 106)      'target layer
        gActiveCAD.SetColor(-1, colUSSBack)      'change color to layer layer colour

        AddLineBP(ShoulderPt, ShoulderRight)
        CircleMarking(ShoulderLeft)

        DrawUpperBackArmhole(ShoulderPt, UarmMid, ArmscyeTop)

        AddArcBP(ArmscyeTop, dpP6, dpP3)
        FilledCircleMarking(ArmscyeTop)

        dpP0.X = dpP5.X
        dpP0.Y = dpP5.Y + 0.25
        AddArcBP(dpP5, dpP0, dpP3)

        Locate(ShoulderRight, ShldrlIn, 0.25, P1)
        LinePt(ShoulderRight, P1, 0.25, gdRAngle, P1)
        AddArcBP(ShoulderRight, P1, dpP5)

        RectangleMarking(dpP5)

        dpP0.X = ShoulderRight.X - 0.5
        dpP0.Y = BArmDepth.Y
        gsPieceName = "Upper Side"
        DrawText(dpP0, 106)

        dpP0.X = ShoulderRight.X + 1
        dpP0.Y = ShoulderRight.Y - 1
        dpP1.X = dpP0.X
        dpP1.Y = dpP5.Y + 3
        DrawGrainline(dpP0, dpP1)


        ' The following lines draw the lower side piece on layer 105, from the armhole middle down
        ' to the side seam.
        gActiveCAD.SetLayer(-1, 105)      'target layer
        gActiveCAD.SetColor(-1, colUSBack)      'change color to layer layer colour

        AddArcBP(dpP3, dpP7, BArmDepth)

        dpP0.X = dpP5.X
        dpP0.Y = dpP5.Y + 0.25
        AddArcBP(dpP5, dpP0, dpP3)

        RectangleMarking(dpP5)
        DrawSheathBackSideseam(BArmDepth, BSideWaist)

        If udtStyle.ULength = 1 Then
            AddLineBP(dpP5, BSideWaist)
        End If
        gdBWaistLength = gdBWaistLength + LINELENGTH(dpP5, BSideWaist)
        gdBStWaistLen = gdBWaistLength

        dpP0.X = ShoulderDart.X + 1.0#
        dpP0.Y = BArmDepth.Y - 2.0#
        gsPieceName = "Lower Side"
        DrawText(dpP0, 105)

        dpP0.X = ShoulderDart.X + 2.0#
        dpP0.Y = BArmDepth.Y - 3.0#
        dpP1.X = dpP0.X
        dpP1.Y = BackFinLength + 1
        DrawGrainline(dpP0, dpP1)

        ' The following lines draw the pleat facing on layer 107, between the two shoulder points,
        ' dpP5 and ShoulderDart.
        gActiveCAD.SetLayer(-1, 107)      'target layer
        gActiveCAD.SetColor(-1, colUCBack)      'change color to layer layer colour

        AddLineBP(ShoulderLeft, ShoulderRight)
        AddArcBP(ShoulderRight, P1, dpP5)
        AddArcBP(ShoulderLeft, P0, ShoulderDart)

        dpP0.X = dpP5.X
        dpP0.Y = dpP5.Y + 0.25
        AddArcBP(dpP5, dpP0, ShoulderDart)

        dpP0.X = ShoulderRight.X - 0.5
        dpP0.Y = BArmDepth.Y
        gsPieceName = "Pleat Facing"
        DrawText(dpP0, 107)

        dpP0.X = ShoulderRight.X
        dpP0.Y = ShoulderRight.Y - 2
        dpP1.X = dpP0.X
        dpP1.Y = dpP5.Y + 5.0#
        DrawGrainline(dpP0, dpP1)

        gActiveCAD.SetLayer(-1, 104)
        gActiveCAD.SetColor(-1, colUBack)

        ' With WaistFit 2, the side waist is moved onto the underarm point, height included,
        ' before the waist darts are drawn.
        If udtStyle.WaistFit = 2 Then
            BSideWaist.X = BArmDepth.X
            BSideWaist.Y = BArmDepth.Y
        End If
        If udtStyle.NumBTorsoDarts > 0 Then SheathBackWaistDarts()

        ' A skirt is added unless ULength is 1, which ends the pieces at the waist line drawn
        ' above.
        If udtStyle.ULength <> 1 Then
            DrawSheathActionPleatBackSkirt(dpP5, BSideWaist, BHip)
        End If

        If giGarmentType <> 5 And udtSetting.SeamAll > 0 Then
            AddSeams(104, colUBack, True)
        End If

        If giGarmentType <> 5 And udtSetting.SeamAll > 0 Then
            AddSeams(107, colUCBack, True)
        End If
        If giGarmentType <> 5 And udtSetting.SeamAll > 0 Then
            AddSeams(105, colUSBack, True)
        End If
        If giGarmentType <> 5 And udtSetting.SeamAll > 0 Then
            AddSeams(106, colUSSBack, True)
        End If

        ' Each layer is moved a fixed distance left of the hip width. For FHip 10, layer 104 goes
        ' to -24, 107 to -18, 106 to -13 and 105 to -10.
        dpP0.X = -(FHip + 14.0#)
        dpP0.Y = 0.0#
        SeparatePieces(104, dpP0)

        dpP0.X = -(FHip + 8.0#)
        dpP0.Y = 0.0#

        SeparatePieces(107, dpP0)

        dpP0.X = -(FHip + 3.0#)
        dpP0.Y = 0.0#
        SeparatePieces(106, dpP0)

        Select Case udtStyle.HemlineSweep
            Case 1, 3 'No sweep, Regular sweep 
                dpP0.X = -FHip
                dpP0.Y = 0.0#
            Case 2 'Flared Sweep
                dpP0.X = -udtSetting.HemFlare * 5
                dpP0.Y = 0.0#
        End Select

        dpP0.X = -FHip
        dpP0.Y = 0.0#
        SeparatePieces(105, dpP0)
        gdBackXOffset = dpP0.X

    End Sub

    ''' <summary>
    ''' Drafts a front whose waist is set by an empire-style lower dart. The side seam, waist and
    ''' centre-front waist are all turned around FUDartPoint before the X-dart skirt is drawn.
    ''' </summary>
    Friend Sub SheathXDartFront()

        Try

            GetLayer(iLayerNum, colLayerColor, 1)
            ' CalcEmpireFrontDarts uses FrontFinLength from GetDressWaistLength.
            ' GetEmpireFinLength then replaces it before the neckline is drawn.
            GetDressWaistLength(FrontFinLength, BackFinLength)
            BustCupAdjustment(BustAdj)

            GetFrontDartPoint(FUDartPoint, FLDartPoint)
            GetChest(FChest, BChest)
            GetWaist(FWaist, BWaist)
            GetHip(FHip, BHip)
            Depth = udtMeas.Cf / 3 * 2
            CalcSheathSideBustDart(SideTop, SideBottom, FSideWaist, FArmDepth, SideDartCenter, SideDartPt)
            CalcEmpireFrontDarts(SideBottom, FUDartPoint, FrontFinLength, FWaist, FHip, FSideWaist)

            SideDartAngle = CalcAngle(FUDartPoint, SideTop, SideBottom)
            FArmDepth.Y = FArmDepth.Y + BustAdj * 2
            GetEmpireFinLength(FrontFinLength, BackFinLength)

            DrawNecklineFront(SideDartAngle, FrontFinLength, BustAdj, iLayerNum, colLayerColor)

            CalcFrontShoulderPt(NeckPt, ShoulderPt)
            CalcFrontArmhole(FArmDepth, UarmMid, ArmscyeTop, LArmMid, ArmscyeBottom)
            DrawBustPt()

            DrawFrontShoulderLine(NeckPt, ShoulderPt, ShoulderRight, ShoulderLeft)
            DrawFrontArmhole(NeckPt, ShoulderPt, FChest, FArmDepth, UarmMid, ArmscyeTop, ArmscyeBottom, LArmMid)


            ' gdpFSideWaist stores the side waist before it is turned below.
            gdpFSideWaist.X = FSideWaist.X
            gdpFSideWaist.Y = FSideWaist.Y

            ' The waist dart takes up the hip less 0.75 minus the waist. For example, FHip 10 and
            ' FWaist 7 give 2.25, so its legs sit 1.125 each side of the dart point on the waist
            ' line.
            FWDart = FHip - 0.75 - FWaist
            WaistLeftDart.X = FUDartPoint.X - FWDart / 2
            WaistLeftDart.Y = 0.0#
            WaistRightDart.X = FUDartPoint.X + FWDart / 2
            WaistRightDart.Y = 0.0#
            WaistDartAngle = CalcAngle(FUDartPoint, WaistLeftDart, WaistRightDart)

            LegLength = LINELENGTH(gdpEmpireFLDart, FUDartPoint)
            ' The left dart leg is then replaced by the empire lower-dart point, turned by the
            ' side-dart angle.
            LinePt(FUDartPoint, gdpEmpireFLDart, LegLength, -SideDartAngle, WaistLeftDart)

            LegLength = LINELENGTH(FSideWaist, FUDartPoint)
            LinePt(FUDartPoint, FSideWaist, LegLength, -SideDartAngle, FSideWaist)

            CfWaistPt.X = 0.0#
            ' The centre-front waist starts Blousing below Y 0 and is turned by the side and waist
            ' dart angles together.
            CfWaistPt.Y = -udtSetting.Blousing
            LegLength = LINELENGTH(CfWaistPt, FUDartPoint)
            LinePt(FUDartPoint, CfWaistPt, LegLength, -(SideDartAngle + WaistDartAngle), CfWaistPt)

            ' FSideWaist is relocated FWaist along the curve from the centre-front waist through
            ' the dart leg, so the finished waist edge measures FWaist.
            LocatePtArc(CfWaistPt, WaistLeftDart, FSideWaist, FWaist, FSideWaist)

            AddLineBP(FArmDepth, FSideWaist)
            gdFSideseamLength = LINELENGTH(FArmDepth, FSideWaist)

            dpP0.X = 0.0#
            dpP0.Y = 0.0#

            ' Both dart lines, from the centre-front waist and from the origin, meet at
            ' FUDartPoint before the X-dart skirt is added.
            AddLineBP(CfWaistPt, FUDartPoint)
            AddLineBP(dpP0, FUDartPoint)
            SheathXDartSkirtFront(FHip)

            dpP0.X = ShoulderPt.X + 2
            dpP0.Y = Depth + 2
            gsPieceName = "Front"
            DrawStyleText(dpP0, 100)

            If giGarmentType <> 5 And udtSetting.SeamAll > 0 Then
                AddSeams(iLayerNum, colLayerColor, True)
            End If


        Catch ex As Exception
            Dim sMethName As String = System.Reflection.MethodInfo.GetCurrentMethod.Name
            GeneralError(sMethName, ex)
        End Try

    End Sub

End Module
