' Drafts the bodice pattern pieces for several dress styles: a cowl front and back, an
' off-shoulder front and back, and two fronts that add a separate upper-front yoke. Each drawing
' procedure follows the same path. It first fills the module-level points and lengths through
' shared measurement and dart helpers, then draws one half with the body side flag at 0. It then
' mirrors those points and draws the other half with the flag at 1. The front half is mirrored by
' negating X about center front at X = 0, and the back half is mirrored about center back at X =
' -gdBodyWidth. The fields are shared and are not reset between calls, so later procedures depend
' on what earlier ones left behind. For example, DressCowlBack reads BackFinLength, LArmMid and
' the front side seam length without setting them, so it has to run after a front procedure.
#Region "Imports"

Imports System.Drawing
#End Region
Module modDressFormal

    ''' <summary>
    ''' Center-front Y at the neckline, always computed as Cf - FNeckDepth + BustAdj * 2, so a bust
    ''' adjustment of 0.5 raises it by 1.
    ''' </summary>
    Private CfAtNeck As Double
    Private SideFrontFinLength As Double
    Private SideBackFinLength As Double
    Private BLDartPoint As Point2d
    Private FLDartPoint As Point2d
    Private BArmDepth As Point2d
    Private BUDartPoint As Point2d
    Private FArmDepth As Point2d
    Private ArmscyeTop As Point2d
    Private ArmscyeBottom As Point2d
    Private ShoulderLeft As Point2d
    Private ShoulderRight As Point2d
    Private NeckPt As Point2d
    Private ShoulderPt As Point2d
    Private LArmMid As Point2d
    Private UarmMid As Point2d
    Private SideDartAngle As Double
    Private SideDartCenter As Point2d
    Private SideDartPt As Point2d
    Private WaistDartPt As Point2d
    Private WaistDartCenter As Point2d
    Private SideTop As Point2d
    Private SideBottom As Point2d
    Private WaistLeftDart As Point2d
    Private WaistRightDart As Point2d
    Private BChest As Double
    Private BSideWaist As Point2d
    Private dpP0 As Point2d
    Private dpP1 As Point2d
    Private dpP2 As Point2d
    Private FChest As Double
    Private Depth As Double
    Private FWaist As Double
    Private FSideWaist As Point2d
    Private FUDartPoint As Point2d
    Private LegLength As Double
    Private P0 As Point2d
    Private P2 As Point2d
    Private FrontFinLength As Double
    Private BackFinLength As Double
    Private FHip As Double
    Private BHip As Double
    Private dAngle As Double
    Private BustAdj As Double
    Private BWaist As Double
    ''' <summary>
    ''' Starts at -1 and is only handed to GetLayer in DressOffShoulderBack, which returns the layer
    ''' and colour through it and colLayerColor.
    ''' </summary>
    Private iLayerNum As Integer = -1
    Private colLayerColor As Color
    ''' <summary>
    ''' Builds a symmetric cowl or V front on layer 100. It draws the left half first, then negates
    ''' the X of every shared point it needs and draws the right half, neck facings and a bias
    ''' grainline. Any exception is passed to GeneralError together with the method name.
    ''' </summary>
    Friend Sub DressCowlFront()

        Try

            gActiveCAD.SetLayer(-1, 100)
            gActiveCAD.SetColor(-1, colUFront)
            giFBodySide = 0
            ' GetEmpireFinLength overwrites these lengths later on, so the dart calculation runs
            ' with the dress waist length and the neckline runs with the empire length.
            GetDressWaistLength(FrontFinLength, BackFinLength)
            BustCupAdjustment(BustAdj)
            GetFrontDartPoint(FUDartPoint, FLDartPoint)
            GetChest(FChest, BChest)
            GetWaist(FWaist, BWaist)
            GetHip(FHip, BHip)
            CalcSheathSideBustDart(SideTop, SideBottom, FSideWaist, FArmDepth, SideDartCenter, SideDartPt)
            ' The side dart angle is computed from the dart apex and the two side dart legs, and
            ' it is kept for the neckline drawing.
            SideDartAngle = CalcAngle(FUDartPoint, SideTop, SideBottom)
            CalcEmpireFrontDarts(SideBottom, FUDartPoint, FrontFinLength, FWaist, FHip, FSideWaist)
            GetEmpireFinLength(FrontFinLength, BackFinLength)
            DrawNecklineFront(SideDartAngle, FrontFinLength, BustAdj, 100, colUFront)
            CalcFrontShoulderPt(NeckPt, ShoulderPt)
            CalcFrontArmhole(FArmDepth, UarmMid, ArmscyeTop, LArmMid, ArmscyeBottom)
            CalcCowlUpperFrontDarts(NeckPt, ShoulderPt, FUDartPoint, UarmMid, LArmMid, FArmDepth, SideDartAngle, ArmscyeTop, ArmscyeBottom)
            DrawBustPt()
            DrawFrontShoulderLine(NeckPt, ShoulderPt, ShoulderRight, ShoulderLeft)
            DrawUpperFrontArmhole(NeckPt, ShoulderPt, UarmMid, ArmscyeBottom)
            DrawLowerFrontArmhole(ArmscyeBottom, FArmDepth, LArmMid)
            AddLineBP(FArmDepth, FSideWaist)
            ' The front side seam length is stored globally so DressCowlBack can pass it to
            ' CalcBackArmDepth and match the back seam to it.
            gdFSideseamLength = LINELENGTH(FArmDepth, FSideWaist)
            EmpireFrontWaistline()
            ' The label sits 6 units past the front arm depth, at the height of the armhole top.
            dpP0.X = FArmDepth.X + 6
            dpP0.Y = ArmscyeTop.Y
            gsPieceName = "Front"
            DrawStyleText(dpP0, 100)

            gActiveCAD.SetLayer(-1, 100)
            gActiveCAD.SetColor(-1, colUFront)
            giFBodySide = 1
            Dim WorkingNeckPt As Point2d

            DrawBustPt()
            ' Only the V and cowl front necklines set the mirrored neck point, and the cowl drops
            ' it 3 units below the left neck point. Any other neckline value leaves WorkingNeckPt
            ' at its default.
            Select Case udtStyle.FNeckline
                Case eNeckline.VneckC
                    WorkingNeckPt.X = -NeckPt.X
                    WorkingNeckPt.Y = NeckPt.Y
                Case eNeckline.CowlC
                    WorkingNeckPt.X = -NeckPt.X
                    WorkingNeckPt.Y = NeckPt.Y - 3
            End Select
            Dim WorkingShoulderPt As Point2d
            WorkingShoulderPt.X = -ShoulderPt.X
            WorkingShoulderPt.Y = ShoulderPt.Y

            ' The shared fields are mirrored in place, so once this procedure returns they hold
            ' right-half coordinates. Any later reader sees negated X values.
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

            ' The right armhole is drawn directly with arcs rather than with the armhole helpers.
            ' This follows the mirrored shoulder, mid and arm-depth points.
            DrawFrontShoulderLine(WorkingNeckPt, WorkingShoulderPt, ShoulderRight, ShoulderLeft)
            AddArcBP(WorkingShoulderPt, UarmMid, ArmscyeBottom)
            AddArcBP(ArmscyeBottom, LArmMid, FArmDepth)
            FilledRectangleMarking(ArmscyeBottom)


            AddLineBP(FArmDepth, FSideWaist)
            EmpireFrontWaistline()

            ' Places the neck markings between the left neck point and its mirrored partner.
            DrawMarkings(NeckPt, WorkingNeckPt)


            ' Neck facing, left half. A point one front shoulder length to the left of the neck
            ' point is rotated by minus the angle at the neck point between that horizontal and
            ' the shoulder point. This gives the facing's outer end P0.
            LegLength = gdFShLth
            dpP1.X = NeckPt.X - LegLength
            dpP1.Y = NeckPt.Y
            dAngle = CalcAngle(NeckPt, dpP1, ShoulderPt)
            LinePt(NeckPt, dpP1, LegLength, -dAngle, P0)
            AddLineBP(P0, NeckPt)
            ' The facing arc runs from P0 through a point 0.25 left of center to center front, at
            ' twice the facing width from the neck. For example, a facing width of 1.5 puts both
            ' points at NeckPt.Y + 3.
            dpP0.X = -0.25
            dpP0.Y = NeckPt.Y + (udtSetting.FacingWidth * 2)
            dpP1.X = 0
            dpP1.Y = NeckPt.Y + (udtSetting.FacingWidth * 2)
            AddArcBP(P0, dpP0, dpP1)

            ' The same facing is built on the right half, with the horizontal offset and the arc's
            ' bend point reversed to the positive side.
            dpP1.X = WorkingNeckPt.X + LegLength
            dpP1.Y = WorkingNeckPt.Y
            dAngle = CalcAngle(WorkingNeckPt, dpP1, WorkingShoulderPt)
            LinePt(WorkingNeckPt, dpP1, LegLength, -dAngle, P0)
            AddLineBP(P0, WorkingNeckPt)
            dpP0.X = 0.25
            dpP0.Y = WorkingNeckPt.Y + (udtSetting.FacingWidth * 2)
            dpP1.X = 0
            dpP1.Y = WorkingNeckPt.Y + (udtSetting.FacingWidth * 2)
            AddArcBP(P0, dpP0, dpP1)


            ' The bias grainline spans the full front chest width, from +FChest/2 to -FChest/2, 6
            ' units above the side waist.
            dpP0.X = FChest / 2
            dpP0.Y = FSideWaist.Y + 6
            dpP1.X = -FChest / 2
            dpP1.Y = FSideWaist.Y + 6
            DrawBiasGrainline(dpP0, dpP1, gd45Angle)

            If udtSetting.SeamAll > 0 Then AddSeams(100, colUFront, True)
            ' The global empire dart points have their X sign flipped once, after both halves are
            ' drawn, so later code sees them negated.
            gdpEmpireFRDart.X = -gdpEmpireFRDart.X
            gdpEmpireFLDart.X = -gdpEmpireFLDart.X

        Catch ex As Exception
            Dim FunctionName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(FunctionName, ex)               'send the error to the error routine to record
        End Try

    End Sub
    ''' <summary>
    ''' Builds the cowl back on layer 104 with center back at X = -gdBodyWidth. This procedure has
    ''' no error handler, so exceptions propagate to its caller.
    ''' </summary>
    Friend Sub DressCowlBack()

        gActiveCAD.SetLayer(-1, 104)
        gActiveCAD.SetColor(-1, colUBack)
        giBBodySide = 0


        GetChest(FChest, BChest)
        GetWaist(FWaist, BWaist)
        GetHip(FHip, BHip)

        ' Arm depth sits at two-thirds of the center-front length. For example, Cf = 15 gives a
        ' Depth of 10.
        Depth = udtMeas.Cf / 3 * 2

        ' The side waist sits BHip - 0.75 in from center back. For example, gdBodyWidth 20 and
        ' BHip 9.75 give X = -(20 - 9) = -11.
        BSideWaist.X = -(gdBodyWidth - (BHip - 0.75))
        BSideWaist.Y = 0

        BArmDepth.X = -(gdBodyWidth - BChest)
        BArmDepth.Y = Depth

        Depth = udtMeas.Cf / 3 * 2
        NeckPt.X = gdpBNeckPt.X
        NeckPt.Y = gdpBNeckPt.Y
        ShoulderPt.X = gdpBShldPt.X
        ShoulderPt.Y = gdpBShldPt.Y

        ' Passes the front side seam length stored by the front procedure, so this call depends on
        ' a front procedure having run first.
        CalcBackArmDepth(gdFSideseamLength, BSideWaist, BArmDepth)

        UarmMid.X = ShoulderPt.X - 0.125
        UarmMid.Y = ShoulderPt.Y - 0.75

        ' The armhole top sits halfway between the shoulder height and the arm depth height,
        ' shifted by the back chest width and level settings.
        ArmscyeTop.X = UarmMid.X - 0.25 + udtSetting.BChestWidth
        ArmscyeTop.Y = ShoulderPt.Y - ((ShoulderPt.Y - BArmDepth.Y) / 2) + udtSetting.BChestLevel

        BSideWaist.X = -(gdBodyWidth - (BHip - 0.75))
        BSideWaist.Y = 0

        ' A vertical center-back reference line runs from Cb/2 down to the waist. Half the angle
        ' it forms with the back neck point becomes the rotation applied to the side seam points
        ' below.
        dpP0.X = -gdBodyWidth
        dpP0.Y = udtMeas.Cb / 2
        dpP1.X = -gdBodyWidth
        dpP1.Y = 0

        dAngle = CalcAngle(dpP0, dpP1, NeckPt)
        dAngle = dAngle / 2

        DrawBackShoulderLine(NeckPt, ShoulderPt)

        UarmMid.X = ShoulderPt.X - 0.25
        UarmMid.Y = ShoulderPt.Y - 0.75
        BSideWaist.X = -(gdBodyWidth - (BHip - 0.75))
        ' BackFinLength is not set in this procedure, so the waist height comes from whichever
        ' earlier procedure last filled it.
        BSideWaist.Y = BackFinLength

        ' ArmscyeTop is passed as both the source point and the output, so it is rotated about the
        ' side waist by dAngle while keeping its distance.
        LegLength = LINELENGTH(BSideWaist, ArmscyeTop)
        LinePt(BSideWaist, ArmscyeTop, LegLength, dAngle, ArmscyeTop)

        DrawUpperBackArmhole(ShoulderPt, UarmMid, ArmscyeTop)


        LegLength = LINELENGTH(BSideWaist, BArmDepth)
        ' The arm depth is rotated the same way, then matched again to the front side seam length.
        LinePt(BSideWaist, BArmDepth, LegLength, dAngle, BArmDepth)
        CalcBackArmDepth(gdFSideseamLength, BSideWaist, BArmDepth)

        ' LArmMid is not computed here, so the lower armhole uses the value left in the shared
        ' field.
        DrawLowerBackArmhole(ArmscyeTop, BArmDepth, LArmMid)
        AddLineBP(BArmDepth, BSideWaist)

        dpP0.X = -gdBodyWidth
        dpP0.Y = BSideWaist.Y
        AddLineBP(dpP0, BSideWaist)
        ' Stores the back waistline length from center back to the side waist for other code.
        gdBStWaistLen = LINELENGTH(dpP0, BSideWaist)
        If udtStyle.NumBTorsoDarts > 0 Then SheathBackWaistDarts()

        ' Second half. The mirroring formula X' = -(2 * gdBodyWidth - |X|) reflects points about
        ' center back. For example, with gdBodyWidth 20, X = -11 (9 inside center back) becomes
        ' -29 (9 beyond it).
        giBBodySide = 1

        Dim WorkingNeckPt As Point2d

        ' As on the front, only the V and cowl back necklines set the mirrored neck point, and the
        ' cowl drops it by 3.
        Select Case udtStyle.BNeckline
            Case eNeckline.VneckB
                WorkingNeckPt.X = -(gdBodyWidth - Math.Abs(NeckPt.X) + gdBodyWidth)
                WorkingNeckPt.Y = NeckPt.Y
            Case eNeckline.CowlB
                WorkingNeckPt.X = -(gdBodyWidth - Math.Abs(NeckPt.X) + gdBodyWidth)
                WorkingNeckPt.Y = NeckPt.Y - 3
        End Select
        Dim WorkingShoulderPt As Point2d
        WorkingShoulderPt.X = -(gdBodyWidth - Math.Abs(ShoulderPt.X) + gdBodyWidth)
        WorkingShoulderPt.Y = ShoulderPt.Y

        BSideWaist.X = -(gdBodyWidth - Math.Abs(BSideWaist.X) + gdBodyWidth)
        BArmDepth.X = -(gdBodyWidth - Math.Abs(BArmDepth.X) + gdBodyWidth)

        ' Both waist dart legs on the mirrored half are placed BTorsoDartPosition beyond center
        ' back.
        WaistLeftDart.X = -(gdBodyWidth + udtSetting.BTorsoDartPosition)
        WaistRightDart.X = -(gdBodyWidth + udtSetting.BTorsoDartPosition)
        UarmMid.X = -(gdBodyWidth - Math.Abs(UarmMid.X) + gdBodyWidth)
        ArmscyeTop.X = -(gdBodyWidth - Math.Abs(ArmscyeTop.X) + gdBodyWidth)

        DrawBackShoulderLine(WorkingNeckPt, WorkingShoulderPt)
        DrawUpperBackArmhole(WorkingShoulderPt, UarmMid, ArmscyeTop)

        DrawLowerBackArmhole(ArmscyeTop, BArmDepth, LArmMid)
        AddLineBP(BArmDepth, BSideWaist)
        dpP0.X = -gdBodyWidth
        dpP0.Y = BSideWaist.Y
        AddLineBP(dpP0, BSideWaist)
        If udtStyle.NumBTorsoDarts > 0 Then SheathBackWaistDarts()
        DrawHemline(NeckPt, WorkingNeckPt)
        ' The back facing reuses the front shoulder length, with the horizontal reference on the
        ' opposite side to the front's left half.
        LegLength = gdFShLth
        dpP1.X = NeckPt.X + LegLength
        dpP1.Y = NeckPt.Y
        dAngle = CalcAngle(NeckPt, dpP1, ShoulderPt)

        LinePt(NeckPt, dpP1, LegLength, -dAngle, P0)
        AddLineBP(P0, NeckPt)


        ' The facing marks run from each neck point to center back at the same height, and each
        ' facing arc bends 0.25 toward its own half.
        dpP0.X = -gdBodyWidth
        dpP0.Y = NeckPt.Y
        DrawMarkings(NeckPt, dpP0)
        dpP0.X = -(gdBodyWidth - 0.25)
        dpP0.Y = NeckPt.Y + (udtSetting.FacingWidth * 2)
        dpP1.X = -gdBodyWidth
        dpP1.Y = NeckPt.Y + (udtSetting.FacingWidth * 2)
        AddArcBP(P0, dpP0, dpP1)

        dpP1.X = WorkingNeckPt.X - LegLength
        dpP1.Y = WorkingNeckPt.Y
        dAngle = CalcAngle(WorkingNeckPt, dpP1, WorkingShoulderPt)
        LinePt(WorkingNeckPt, dpP1, LegLength, -dAngle, P0)
        AddLineBP(P0, WorkingNeckPt)

        dpP0.X = -gdBodyWidth
        dpP0.Y = WorkingNeckPt.Y
        DrawMarkings(WorkingNeckPt, dpP0)
        dpP0.X = -(gdBodyWidth + 0.25)
        dpP0.Y = WorkingNeckPt.Y + (udtSetting.FacingWidth * 2)
        dpP1.X = -gdBodyWidth
        dpP1.Y = WorkingNeckPt.Y + (udtSetting.FacingWidth * 2)
        AddArcBP(P0, dpP0, dpP1)

        ' The back grainline is drawn at height 3 between the two neck X values, at the negated
        ' 45-degree angle.
        dpP0.X = NeckPt.X
        dpP0.Y = 3
        dpP1.X = WorkingNeckPt.X
        dpP1.Y = 3
        DrawBiasGrainline(dpP0, dpP1, -gd45Angle)

        dpP0.X = -(gdBodyWidth - 3)
        dpP0.Y = Depth + 2
        gsPieceName = "Back"
        DrawText(dpP0, 104)

        If udtSetting.SeamAll > 0 Then AddSeams(104, colUBack, True)
        ' GetSeparatePiecesBackOffset fills dpP0, and SeparatePieces moves layer 104 by that
        ' offset. The resulting X is kept in gdBackXOffset for other code.
        GetSeparatePiecesBackOffset(dpP0)
        SeparatePieces(104, dpP0)
        gdBackXOffset = dpP0.X

    End Sub
    ''' <summary>
    ''' Draws the off-shoulder front half on layer 100 and then chooses and draws the matching back
    ''' itself, so callers do not draw the back separately. Exceptions go to GeneralError.
    ''' </summary>
    Friend Sub DressOffShoulderFront()
        Try
            gActiveCAD.SetLayer(-1, 100)
            gActiveCAD.SetColor(-1, colUFront)
            giFBodySide = 0
            GetSkirtFinLength(FrontFinLength, BackFinLength, SideFrontFinLength, SideBackFinLength)
            BustCupAdjustment(BustAdj)
            GetFrontDartPoint(FUDartPoint, FLDartPoint)
            GetChest(FChest, BChest)
            GetWaist(FWaist, BWaist)
            GetHip(FHip, BHip)
            Depth = udtMeas.Cf / 3 * 2
            CalcSheathSideBustDart(SideTop, SideBottom, FSideWaist, FArmDepth, SideDartCenter, SideDartPt)
            ' The empire front darts are computed, the arm depth is raised, and the darts are
            ' computed again, so the second call sees the state after the raise.
            CalcEmpireFrontDarts(SideBottom, FUDartPoint, FrontFinLength, FWaist, FHip, FSideWaist)
            SideDartAngle = CalcAngle(FUDartPoint, SideTop, SideBottom)
            ' The front arm depth is raised by twice the bust adjustment. For example, BustAdj 0.5
            ' raises it by 1.
            FArmDepth.Y = FArmDepth.Y + (BustAdj * 2)
            CalcEmpireFrontDarts(SideBottom, FUDartPoint, FrontFinLength, FWaist, FHip, FSideWaist)
            GetEmpireFinLength(FrontFinLength, BackFinLength)
            CalcNeckline()
            CalcNeckShoulderPoints(BustAdj)
            ' The neckline routine receives NeckPt and ShoulderPt, and the shoulder length
            ' measured right after comes from the points it leaves there.
            FrontOffShoulderNeckline(NeckPt, ShoulderPt, FrontFinLength, 100, colUFront)
            ' The armhole top is 3/8 right of the global shoulder point less the chest width
            ' setting. Its height is midway between Depth and Cf, plus the level and bust raise.
            ' For example, Cf 15 and Depth 10 give (15 - 10)/2 + 10 = 12.5 before the settings.
            ArmscyeTop.X = gdpFShldPt.X + (3 / 8) - udtSetting.FChestWidth
            ArmscyeTop.Y = ((udtMeas.Cf - Depth) / 2) + Depth + udtSetting.FChestLevel + (BustAdj * 2)
            ' The arc's middle point is a quarter of the way from the shoulder toward the armhole
            ' top, lowered by 1/20 so the upper armhole bows.
            Locate(ShoulderPt, ArmscyeTop, 1 / 4, UarmMid)
            UarmMid.Y = UarmMid.Y - 1 / 20
            LArmMid.X = FArmDepth.X + 1 / 4
            LArmMid.Y = FArmDepth.Y

            gdFShLth = LINELENGTH(NeckPt, ShoulderPt)
            DrawBustPt()
            ' The off-shoulder top edge is an arc from the neck to the shoulder, through a point a
            ' quarter of the way toward the global shoulder point raised by 1/20.
            Locate(ShoulderPt, gdpFShldPt, 1 / 4, P2)
            P2.Y = P2.Y + 1 / 20
            AddArcBP(NeckPt, P2, ShoulderPt)
            DrawUpperFrontArmhole(NeckPt, ShoulderPt, UarmMid, ArmscyeTop)
            DrawLowerFrontArmhole(ArmscyeTop, FArmDepth, LArmMid)
            ' The side seam is drawn down to the front finished length.
            FSideWaist.Y = FrontFinLength
            DrawDressFrontSideseam(FArmDepth, SideTop, SideBottom, FSideWaist)
            DrawFrontUpperDarts(NeckPt, FUDartPoint, SideTop, SideBottom, ShoulderLeft, ShoulderRight, ArmscyeTop, ArmscyeBottom, SideDartCenter, SideDartPt, FArmDepth, FSideWaist)
            EmpireFrontWaistline()
            gdFWaistLength = FWaist
            If udtSetting.SeamAll > 0 Then AddSeams(100, colUFront, True)
            ' The belt front is added only for the peplum length.
            If udtStyle.ULength = eULength.Peplum Then BeltFront()


            ' The back is chosen from the back dart style: one of the two princess variants or the
            ' plain off-shoulder back.
            Select Case udtStyle.BDarts
                Case eStyleType.Princess
                    DressOffShoulderArmscyePrincessBack()
                Case eStyleType.PrincessOffshoulder
                    DressOffShoulderPrincessBack()
                Case Else
                    DressOffShoulderBack()
            End Select

            ' The front label sits 3 units right of the arm depth.
            dpP0.X = FArmDepth.X + 3
            dpP0.Y = FArmDepth.Y
            gsPieceName = "Front"
            DrawStyleText(dpP0, 100)

        Catch ex As Exception
            Dim FunctionName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(FunctionName, ex)
        End Try

    End Sub
    ''' <summary>
    ''' Draws the plain off-shoulder back on layer 104. The back darts are computed with the dress
    ''' waist length before GetEmpireFinLength replaces BackFinLength.
    ''' </summary>
    Friend Sub DressOffShoulderBack()

        giBBodySide = 0
        GetDressWaistLength(FrontFinLength, BackFinLength)
        GetBackDartPoint(BUDartPoint, BLDartPoint)
        GetChest(FChest, BChest)
        GetWaist(FWaist, BWaist)
        GetHip(FHip, BHip)
        Depth = udtMeas.Cf / 3 * 2
        BArmDepth.X = -(gdBodyWidth - BChest)
        BArmDepth.Y = Depth
        CalcEmpireBackDarts(BArmDepth, BUDartPoint, BackFinLength, BWaist, BHip, BSideWaist)
        GetEmpireFinLength(FrontFinLength, BackFinLength)
        ' Without back torso darts, the side waist is pulled in to the full back waist measured
        ' from center back.
        If udtStyle.NumBTorsoDarts = 0 Then BSideWaist.X = -(gdBodyWidth - BWaist)

        CalcBackArmDepth(gdFSideseamLength, BSideWaist, BArmDepth)
        BackOffShoulderNeckline(NeckPt, ShoulderPt, BackFinLength, 104, colUBack)
        GetLayer(iLayerNum, colLayerColor, eColorList.Red)
        ' This UarmMid value only serves to place ArmscyeTop 0.01 to its left. It is replaced at
        ' the Locate call below.
        UarmMid.X = gdpBShldPt.X - 0.5 + udtSetting.BChestWidth
        UarmMid.Y = gdpBShldPt.Y - (3 / 4) + udtSetting.BChestLevel - udtSetting.Armdrop

        ArmscyeTop.X = UarmMid.X - 0.01
        ' The armhole top height is halfway between the global back shoulder height and the arm
        ' depth, plus the chest level setting.
        ArmscyeTop.Y = gdpBShldPt.Y - ((gdpBShldPt.Y - BArmDepth.Y) / 2) + udtSetting.BChestLevel

        Locate(ShoulderPt, gdpBShldPt, 1 / 4, P2)
        P2.Y = P2.Y + 1 / 20
        AddArcBP(NeckPt, P2, ShoulderPt)

        ' The upper armhole's middle point is a quarter of the way from the shoulder toward the
        ' armhole top, lowered by 1/20.
        Locate(ShoulderPt, ArmscyeTop, 1 / 4, UarmMid)
        UarmMid.Y = UarmMid.Y - 1 / 20

        DrawUpperBackArmhole(ShoulderPt, UarmMid, ArmscyeTop)

        ' The lower armhole's middle point sits a quarter below the armhole top at the same X.
        LArmMid.X = ArmscyeTop.X
        LArmMid.Y = ArmscyeTop.Y - 1 / 4
        DrawLowerBackArmhole(ArmscyeTop, BArmDepth, LArmMid)
        AddLineBP(BArmDepth, BSideWaist)

        EmpireBackWaistline()
        ' Stores the back waist width for other code.
        gdBWaistLength = BWaist

        If udtSetting.SeamAll > 0 Then AddSeams(104, colUBack, True)
        ' The belt back is added only for the peplum length.
        If udtStyle.ULength = eULength.Peplum Then BeltBack()

        dpP0.X = -(gdBodyWidth - 2)
        dpP0.Y = Depth
        gsPieceName = "Back"
        DrawText(dpP0, 104)
        GetSeparatePiecesBackOffset(dpP0)
        SeparatePieces(104, dpP0)
        gdBackXOffset = dpP0.X
    End Sub
    ''' <summary>
    ''' Draws a front whose left half has a full shoulder and armhole. The right half is cut off by
    ''' a straight line from center front at the neck to the armhole top, and the part above that
    ''' line is drawn as a separate upper-front piece on layer 131. Exceptions go to GeneralError.
    ''' </summary>
    Friend Sub DressAsianFront()
        Try
            giFBodySide = 0
            GetSkirtFinLength(FrontFinLength, BackFinLength, SideFrontFinLength, SideBackFinLength)
            BustCupAdjustment(BustAdj)
            GetFrontDartPoint(FUDartPoint, FLDartPoint)
            GetChest(FChest, BChest)
            GetWaist(FWaist, BWaist)
            GetHip(FHip, BHip)
            Depth = udtMeas.Cf / 3 * 2
            CalcSheathSideBustDart(SideTop, SideBottom, FSideWaist, FArmDepth, SideDartCenter, SideDartPt)
            CalcEmpireFrontDarts(SideBottom, FUDartPoint, FrontFinLength, FWaist, FHip, FSideWaist)
            SideDartAngle = CalcAngle(FUDartPoint, SideTop, SideBottom)
            FArmDepth.Y = FArmDepth.Y + (BustAdj * 2)
            CalcEmpireFrontDarts(SideBottom, FUDartPoint, FrontFinLength, FWaist, FHip, FSideWaist)
            GetEmpireFinLength(FrontFinLength, BackFinLength)
            ' Layer 100 is selected only after this call, so the neckline routine runs under
            ' whatever layer was active before.
            AsianSheathNecklines(SideDartAngle, FrontFinLength, BackFinLength, BustAdj)
            gActiveCAD.SetLayer(-1, 100)
            gActiveCAD.SetColor(-1, colUFront)
            CalcFrontShoulderPt(NeckPt, ShoulderPt)
            CalcFrontArmhole(FArmDepth, UarmMid, ArmscyeTop, LArmMid, ArmscyeBottom)
            DrawBustPt()
            DrawFrontShoulderLine(NeckPt, ShoulderPt, ShoulderRight, ShoulderLeft)
            DrawUpperFrontArmhole(NeckPt, ShoulderPt, UarmMid, ArmscyeTop)
            DrawLowerFrontArmhole(ArmscyeTop, FArmDepth, LArmMid)
            DrawFrontUpperDarts(NeckPt, FUDartPoint, SideTop, SideBottom, ShoulderLeft, ShoulderRight, ArmscyeTop, ArmscyeBottom, SideDartCenter, SideDartPt, FArmDepth, FSideWaist)
            DrawDressFrontSideseam(FArmDepth, SideTop, SideBottom, FSideWaist)
            EmpireFrontWaistline()
            dpP0.X = -3
            dpP0.Y = FArmDepth.Y
            gsPieceName = "Front"
            DrawStyleText(dpP0, 100)
            gActiveCAD.SetLayer(-1, 100)
            gActiveCAD.SetColor(-1, colUFront)
            giFBodySide = 1
            DrawBustPt()
            ' The lower armhole point is refreshed before the mirroring that follows.
            GetFrontLowerArmholePoint(ArmscyeTop, FArmDepth, LArmMid)
            ' Only the armhole, side and dart points are negated. NeckPt and ShoulderPt are left
            ' unmirrored because the right half's upper part is drawn as the yoke.
            ArmscyeTop.X = -ArmscyeTop.X
            FArmDepth.X = -FArmDepth.X
            SideTop.X = -SideTop.X
            SideBottom.X = -SideBottom.X
            SideDartPt.X = -SideDartPt.X
            SideDartCenter.X = -SideDartCenter.X
            FSideWaist.X = -FSideWaist.X
            FUDartPoint.X = -FUDartPoint.X
            UarmMid.X = -UarmMid.X
            LArmMid.X = -LArmMid.X
            CfAtNeck = udtMeas.Cf - udtSetting.FNeckDepth + BustAdj * 2

            ' This straight line from center front at the neck to the mirrored armhole top forms
            ' the upper edge of the right half of the front.
            dpP0.X = 0
            dpP0.Y = CfAtNeck
            AddLineBP(dpP0, ArmscyeTop)
            AddArcBP(ArmscyeTop, LArmMid, FArmDepth)
            FilledRectangleMarking(ArmscyeTop)

            DrawDressFrontSideseam(FArmDepth, SideTop, SideBottom, FSideWaist)
            ' The dart helper receives the global front neck point rather than the local NeckPt.
            DrawFrontUpperDarts(gdpFNeckPt, FUDartPoint, SideTop, SideBottom, ShoulderLeft, ShoulderRight, ArmscyeTop, ArmscyeBottom, SideDartCenter, SideDartPt, FArmDepth, FSideWaist)
            EmpireFrontWaistline()
            gdFWaistLength = FWaist

            'Draw Yoke
            gActiveCAD.SetLayer(-1, 131)
            gActiveCAD.SetColor(-1, colYFront)

            ' The yoke's neck and shoulder points are the global front ones mirrored to the right
            ' half.
            NeckPt.X = -gdpFNeckPt.X
            NeckPt.Y = gdpFNeckPt.Y
            ShoulderPt.X = -gdpFShldPt.X
            ShoulderPt.Y = gdpFShldPt.Y
            ' The neck edge is two arcs joined at a point 11/16 beyond the neck point and 13/16
            ' above center front, both adjusted by the neck width and height settings. The first
            ' arc runs from that point to the neck point.
            dpP0.X = NeckPt.X - (11 / 16) - udtSetting.FNeckWidth
            dpP0.Y = CfAtNeck + (13 / 16) + udtSetting.FNeckHeight
            dpP1.X = NeckPt.X - 1 / 4
            dpP1.Y = CfAtNeck + (1 + 3 / 4)
            AddArcBP(dpP0, dpP1, NeckPt)
            LegLength = LENGTHOFARC(dpP0, dpP1, NeckPt)

            ' The second arc runs from center front through a point 1/4 along the same height to
            ' the join. The recorded front neck length is the sum of both arc lengths.
            dpP0.X = 0
            dpP0.Y = CfAtNeck
            dpP1.X = 1 / 4
            dpP1.Y = CfAtNeck
            dpP2.X = NeckPt.X - (11 / 16) - udtSetting.FNeckWidth
            dpP2.Y = CfAtNeck + (13 / 16) + udtSetting.FNeckHeight
            AddArcBP(dpP0, dpP1, dpP2)
            gdFNeckLength = LENGTHOFARC(dpP0, dpP1, dpP2) + LegLength

            ' This assigns the same value CfAtNeck already holds.
            CfAtNeck = udtMeas.Cf - udtSetting.FNeckDepth + BustAdj * 2

            dpP0.X = 0
            dpP0.Y = CfAtNeck
            ' The yoke's lower edge repeats the line used for the body's right-half top, so the
            ' two pieces share that seam.
            AddLineBP(dpP0, ArmscyeTop)
            NeckPt.X = -gdpFNeckPt.X
            NeckPt.Y = gdpFNeckPt.Y
            ShoulderPt.X = -gdpFShldPt.X
            ShoulderPt.Y = gdpFShldPt.Y
            AddLineBP(NeckPt, ShoulderPt)
            AddArcBP(ShoulderPt, UarmMid, ArmscyeTop)
            dpP0.X = 3
            dpP0.Y = CfAtNeck + 2
            gsPieceName = "Upper Front"
            DrawText(dpP0, 131)


            ' Seam allowances are added to both the body layer and the yoke layer.
            If udtSetting.SeamAll > 0 Then AddSeams(100, colUFront, True)
            If udtSetting.SeamAll > 0 Then AddSeams(131, colYFront, True)
            If udtStyle.ULength = eULength.Peplum Then BeltFront()

            ' Only the yoke layer is moved, by 4 units vertically, to separate it from the body.
            dpP0.X = 0
            dpP0.Y = 4
            SeparatePieces(131, dpP0)

        Catch ex As Exception
            Dim FunctionName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(FunctionName, ex)
        End Try
    End Sub
    ''' <summary>
    ''' Builds the same yoked front as DressAsianFront, but derives the side seam from the waist fit
    ''' setting and has no peplum belt. Exceptions go to GeneralError.
    ''' </summary>
    Friend Sub DressAsianWaistFront()

        Try
            giFBodySide = 0
            GetSkirtFinLength(FrontFinLength, BackFinLength, SideFrontFinLength, SideBackFinLength)
            BustCupAdjustment(BustAdj)
            GetFrontDartPoint(FUDartPoint, FLDartPoint)
            GetChest(FChest, BChest)
            GetWaist(FWaist, BWaist)
            GetHip(FHip, BHip)
            Depth = udtMeas.Cf / 3 * 2

            CalcSheathSideBustDart(SideTop, SideBottom, FSideWaist, FArmDepth, SideDartCenter, SideDartPt)
            CalcEmpireFrontDarts(SideBottom, FUDartPoint, FrontFinLength, FWaist, FHip, FSideWaist)
            SideDartAngle = CalcAngle(FUDartPoint, SideTop, SideBottom)
            FArmDepth.Y = FArmDepth.Y + (BustAdj * 2)
            CalcEmpireFrontDarts(SideBottom, FUDartPoint, FrontFinLength, FWaist, FHip, FSideWaist)

            GetEmpireFinLength(FrontFinLength, BackFinLength)
            AsianSheathNecklines(SideDartAngle, FrontFinLength, BackFinLength, BustAdj)
            gActiveCAD.SetLayer(-1, 100)
            gActiveCAD.SetColor(-1, colUFront)
            ' This assigns the same two-thirds value Depth already holds.
            Depth = udtMeas.Cf / 3 * 2

            CalcFrontShoulderPt(NeckPt, ShoulderPt)

            CalcFrontArmhole(FArmDepth, UarmMid, ArmscyeTop, LArmMid, ArmscyeBottom)

            DrawBustPt()

            DrawFrontShoulderLine(NeckPt, ShoulderPt, ShoulderRight, ShoulderLeft)

            DrawUpperFrontArmhole(NeckPt, ShoulderPt, UarmMid, ArmscyeTop)

            DrawLowerFrontArmhole(ArmscyeTop, FArmDepth, LArmMid)
            'set sideseam
            Select Case udtStyle.WaistFit
                ' With negative or perfect waist ease, the side seam aims at the waistline 0.75
                ' inside the front hip. With ease, it drops straight down from the arm depth X.
                ' Any other waist fit value leaves dpP1 with its previous contents.
                Case eWaistFit.NegEaseWaist, eWaistFit.PerfectFitWaist
                    dpP1.X = -(FHip - 0.75)
                    dpP1.Y = 0
                Case eWaistFit.WithEaseWaist
                    dpP1.X = FArmDepth.X
                    dpP1.Y = 0
            End Select
            ' The target is rotated about the dart apex by minus the side dart angle, keeping its
            ' distance from the apex, and the result becomes the side waist point.
            LegLength = LINELENGTH(dpP1, FUDartPoint)
            LinePt(FUDartPoint, dpP1, LegLength, -SideDartAngle, FSideWaist)
            AddLineBP(FArmDepth, FSideWaist)
            ' The front side seam length is stored globally for the back to match.
            gdFSideseamLength = LINELENGTH(FArmDepth, FSideWaist)
            EmpireFrontWaistline()

            dpP0.X = -3
            dpP0.Y = FArmDepth.Y
            gsPieceName = "Front"
            DrawStyleText(dpP0, 100)
            giFBodySide = 1

            DrawBustPt()

            ' The right half is mirrored by negating X, as in DressAsianFront.
            ArmscyeTop.X = -ArmscyeTop.X
            FArmDepth.X = -FArmDepth.X
            SideTop.X = -SideTop.X
            SideBottom.X = -SideBottom.X
            SideDartPt.X = -SideDartPt.X
            SideDartCenter.X = -SideDartCenter.X
            FSideWaist.X = -FSideWaist.X
            FUDartPoint.X = -FUDartPoint.X
            UarmMid.X = -UarmMid.X
            LArmMid.X = -LArmMid.X
            CfAtNeck = (udtMeas.Cf - udtSetting.FNeckDepth) + (BustAdj * 2)

            dpP0.X = 0
            dpP0.Y = CfAtNeck
            AddLineBP(dpP0, ArmscyeTop)
            AddArcBP(ArmscyeTop, LArmMid, FArmDepth)
            FilledRectangleMarking(ArmscyeTop)
            ' The mirrored side seam uses the positive hip offset and rotates by the positive side
            ' dart angle.
            Select Case udtStyle.WaistFit
                Case eWaistFit.NegEaseWaist, eWaistFit.PerfectFitWaist
                    dpP1.X = FHip - 0.75
                    dpP1.Y = 0
                Case eWaistFit.WithEaseWaist
                    dpP1.X = FArmDepth.X
                    dpP1.Y = 0
            End Select

            LegLength = LINELENGTH(dpP1, FUDartPoint)

            LinePt(FUDartPoint, dpP1, LegLength, SideDartAngle, FSideWaist)
            AddLineBP(FArmDepth, FSideWaist)

            EmpireFrontWaistline()

            'Draw Yoke
            gActiveCAD.SetLayer(-1, 131)
            gActiveCAD.SetColor(-1, colYFront)

            NeckPt.X = -gdpFNeckPt.X
            NeckPt.Y = gdpFNeckPt.Y
            ShoulderPt.X = -gdpFShldPt.X
            ShoulderPt.Y = gdpFShldPt.Y

            dpP0.X = NeckPt.X - (11 / 16) - udtSetting.FNeckWidth
            dpP0.Y = CfAtNeck + (13 / 16) + udtSetting.FNeckHeight
            dpP1.X = NeckPt.X - 1 / 4
            dpP1.Y = CfAtNeck + (1 + 3 / 4)
            AddArcBP(dpP0, dpP1, NeckPt)
            LegLength = LENGTHOFARC(dpP0, dpP1, NeckPt)

            dpP0.X = 0
            dpP0.Y = CfAtNeck
            dpP1.X = 1 / 4
            dpP1.Y = CfAtNeck
            dpP2.X = NeckPt.X - (11 / 16) - udtSetting.FNeckWidth
            dpP2.Y = CfAtNeck + (13 / 16) + udtSetting.FNeckHeight
            AddArcBP(dpP0, dpP1, dpP2)
            gdFNeckLength = LENGTHOFARC(dpP0, dpP1, dpP2) + LegLength

            CfAtNeck = udtMeas.Cf - udtSetting.FNeckDepth + BustAdj * 2

            dpP0.X = 0
            dpP0.Y = CfAtNeck
            AddLineBP(dpP0, ArmscyeTop)

            NeckPt.X = -gdpFNeckPt.X
            NeckPt.Y = gdpFNeckPt.Y
            ShoulderPt.X = -gdpFShldPt.X
            ShoulderPt.Y = gdpFShldPt.Y
            AddLineBP(NeckPt, ShoulderPt)
            AddArcBP(ShoulderPt, UarmMid, ArmscyeTop)

            dpP0.X = 3
            dpP0.Y = CfAtNeck + 2
            gsPieceName = "Upper Front"
            DrawText(dpP0, 131)

            If udtSetting.SeamAll > 0 Then AddSeams(100, colUFront, True)
            If udtSetting.SeamAll > 0 Then AddSeams(131, colYFront, True)

            ' Only the yoke layer is moved, 4 units vertically, away from the body piece.
            dpP0.X = 0
            dpP0.Y = 4
            SeparatePieces(131, dpP0)

        Catch ex As Exception
            Dim FunctionName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(FunctionName, ex)
        End Try

    End Sub

End Module
