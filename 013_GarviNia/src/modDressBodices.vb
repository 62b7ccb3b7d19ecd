' Drafts dress bodice front and back outlines into CAD layers: fronts on layer 100, backs on layer
' 104, and the inset yoke on layer 131. Each Dress routine first reads the finished lengths, dart
' point, chest, waist and hip into the shared module fields. It then derives the arm depth and
' side points, draws neckline, shoulder, armhole, side seam and waistline, adds seams when SeamAll
' is above zero, and places the piece label. The back routines pass gdFSideseamLength to
' CalcBackArmDepth or Locate, so they depend on the value a front draft has left in that global.
' One-shoulder and criss-cross fronts draw the left half, set giFBodySide (giBBodySide for the
' back) to 1, and negate X coordinates to mirror about center front at X = 0 before drawing the
' right half.
Option Strict Off
Option Explicit On

Imports CADEngineCameo.NET

Module modDressBodices
    ''' <summary>
    ''' Holds the result of gActiveCAD.Last, so the one-shoulder routines pass glEHandle0 on only
    ''' after Last reports success.
    ''' </summary>
    Private bReturnVal As Boolean
    Private SideFrontFinLength As Double, SideBackFinLength As Double
    Private FLDartPoint As Point2d, BLDartPoint As Point2d
    Private BArmDepth As Point2d, BNeckPt As Point2d, BUDartPoint As Point2d
    Private FArmDepth As Point2d, ArmscyeTop As Point2d, ArmscyeBottom As Point2d, ShoulderLeft As Point2d, ShoulderRight As Point2d
    Private NeckPt As Point2d, ShoulderPt As Point2d, LArmMid As Point2d, UarmMid As Point2d
    Private CfNeckPt As Point2d
    ''' <summary>
    ''' SideDartAngle is shared with DrawDressFrontSideseam, which reads it in its bias-dart case,
    ''' so callers set it before calling that routine. DressNoDartsFront sets it to 0 instead.
    ''' </summary>
    Private FWDart As Double, SideDartAngle As Double, SideDartCenter As Point2d, SideDartPt As Point2d, WaistDartAngle As Double
    Private SideTop As Point2d, SideBottom As Point2d, WaistLeftDart As Point2d, WaistRightDart As Point2d
    Private BChest As Double
    Private BSideWaist As Point2d
    ''' <summary>
    ''' Scratch points reused for label positions, guide points of arcs and offsets returned for
    ''' separating pieces; their values between steps mean nothing beyond the next call.
    ''' </summary>
    Private dpP0 As Point2d, dpP1 As Point2d
    Private FChest As Double, Depth As Double, FWaist As Double
    Private FSideWaist As Point2d, FUDartPoint As Point2d
    ''' <summary>
    ''' LegLength is scratch, reset to LINELENGTH(point, FUDartPoint) just before each LinePt that
    ''' swings that point about FUDartPoint, so the swung point keeps its distance from the pivot.
    ''' </summary>
    Private LegLength As Double, P0 As Point2d, P1 As Point2d, FrontFinLength As Double, BackFinLength As Double
    Private FHip As Double, BHip As Double, dAngle As Double
    Private SideBottomLength As Double, SideTopLength As Double, BustAdj As Double, BWaist As Double, HemAllowance As Double
    Private FExtension As Double, BExtension As Double
    ''' <summary>
    ''' Filled by GetLayer in DressFront, DressBack and DressGathersBack and not read again in this
    ''' module.
    ''' </summary>
    Private iLayerNum As Integer
    Private colLayerColor As Color

    ''' <summary>
    ''' Drafts the darted dress front. The order matters: SideDartAngle needs the side dart points
    ''' from CalcSheathSideBustDart, the neckline needs the angle and the bust-adjusted arm depth,
    ''' and the armhole needs the shoulder points.
    ''' </summary>
    Friend Sub DressFront()

        Try
            ' *** get waist length ***
            GetDressWaistLength(FrontFinLength, BackFinLength)
            ' *** get front dart point ***
            GetFrontDartPoint(FUDartPoint, FLDartPoint)
            BustCupAdjustment(BustAdj)

            GetChest(FChest, BChest)
            GetWaist(FWaist, BWaist)
            GetHip(FHip, BHip)

            ' HemAllowance simply copies SeamAll. The following Depth is two thirds of the Cf
            ' measure, so Cf 15 gives a Depth of 10; here it is used only to place the label.
            HemAllowance = udtSetting.SeamAll

            ' *** calculate depth *** 
            Depth = udtMeas.Cf / 3 * 2
            ' *** calculate side dart points ***
            CalcSheathSideBustDart(SideTop, SideBottom, FSideWaist, FArmDepth, SideDartCenter, SideDartPt)
            ' Runs after CalcSheathSideBustDart because it is handed SideBottom and FSideWaist as
            ' they stand after that call. CalcAngle on the next line measures the dart opening at
            ' FUDartPoint between SideTop and SideBottom.
            CalcEmpireFrontDarts(SideBottom, FUDartPoint, FrontFinLength, FWaist, FHip, FSideWaist)
            ' *** Calculate side dart angle ***
            SideDartAngle = CalcAngle(FUDartPoint, SideTop, SideBottom)
            ' *** adjust armdepth for bust cups ***
            FArmDepth.Y = FArmDepth.Y + (BustAdj * 2)
            ' *** calculate and draw neckline for bust cups ***
            GetEmpireFinLength(FrontFinLength, BackFinLength)
            ' By this point FArmDepth.Y already carries twice BustAdj. With BustAdj 0.25 the arm
            ' depth moves by 0.5, while the neckline takes the same BustAdj directly.
            DrawNecklineFront(SideDartAngle, FrontFinLength, BustAdj, 100, colUFront)

            ' The third argument is 1 here; DressBack and DressGathersBack use 2.
            GetLayer(iLayerNum, colLayerColor, 1)
            ' *** calculate shoulder points ***
            CalcFrontShoulderPt(NeckPt, ShoulderPt)
            ' *** calculate front 1/2 armhole ***
            CalcFrontArmhole(FArmDepth, UarmMid, ArmscyeTop, LArmMid, ArmscyeBottom)
            ' *** calculate upper darts ***
            Select Case udtStyle.FDarts
                ' Only FDarts values 4 through 7 compute the upper front dart points; other styles
                ' leave ShoulderRight, ShoulderLeft and the armscye points as they are for the
                ' drawing calls below.
                Case 4 To 7
                    CalcUpperFrontDarts(NeckPt, ShoulderPt, FUDartPoint, UarmMid, LArmMid, FArmDepth, SideDartAngle, ShoulderRight, ShoulderLeft, ArmscyeTop, ArmscyeBottom)
            End Select
            ' *** Draw Bust Point Mark ***
            DrawBustPt()
            ' *** draw front shoulderline ***
            DrawFrontShoulderLine(NeckPt, ShoulderPt, ShoulderRight, ShoulderLeft)
            ' *** draw front 1/2 armhole ***
            DrawFrontArmhole(NeckPt, ShoulderPt, FChest, FArmDepth, UarmMid, ArmscyeTop, ArmscyeBottom, LArmMid)

            ' WaistFit 2 squares the side seam. With no front darts the waist point takes the arm
            ' depth X; otherwise it takes SideBottom.X, so the lower side line below the dart runs
            ' vertically.
            If udtStyle.WaistFit = 2 Then
                If udtStyle.FDarts = 0 Then
                    FSideWaist.X = FArmDepth.X
                Else
                    FSideWaist.X = SideBottom.X
                End If

                ' Only X is copied to the global here; gdpFSideWaist.Y keeps whatever value it
                ' held before.
                gdpFSideWaist.X = FSideWaist.X
            End If

            ' *** draw front side line ***
            DrawDressFrontSideseam(FArmDepth, SideTop, SideBottom, FSideWaist)

            ' *** draw dress darts ***
            ' *** draw front darts ***
            DrawFrontUpperDarts(NeckPt, FUDartPoint, SideTop, SideBottom, ShoulderLeft, ShoulderRight, ArmscyeTop, ArmscyeBottom, SideDartCenter, SideDartPt, FArmDepth, FSideWaist)


            ' For FDarts 19 and 20, gdFArmBot and gdFArmLength are both reduced by twice dMove,
            ' which is 0.5. The same dMove is also handed to DrawSariFrontDarts.
            Select Case udtStyle.FDarts
                Case 19 To 20
                    Dim dMove As Double = 0.25
                    gdFArmBot = gdFArmBot - (dMove * 2)
                    gdFArmLength = gdFArmLength - (dMove * 2)
                    DrawSariFrontDarts(FUDartPoint, ArmscyeTop, LArmMid, FArmDepth, dMove)

            End Select

            ' *** draw waistline ***
            EmpireFrontWaistline()

            ' The label sits 2 units to the right of the shoulder point and 2 above Depth; with
            ' Depth 10 that is Y = 12.
            dpP0.X = ShoulderPt.X + 2
            dpP0.Y = Depth + 2
            gsPieceName = "Front"
            DrawStyleText(dpP0, 100)

            ' Seams are added only when a positive allowance is set; a zero or negative SeamAll
            ' leaves the outline without seams.
            If udtSetting.SeamAll > 0 Then
                Call AddSeams(100, colUFront, True)
            End If

        Catch e As Exception
            ' The error report is tagged with this method's own name through reflection, so
            ' GeneralError is told which draft failed.
            Dim session = System.Reflection.MethodBase.GetCurrentMethod().Name
            Call GeneralError(session, e)
        End Try

    End Sub

    ''' <summary>
    ''' Drafts the plain dress back to the left of the front. There is no Try block here, so an
    ''' exception propagates to the caller. Center back lies at X = -gdBodyWidth and back widths are
    ''' measured from there toward X = 0.
    ''' </summary>
    Friend Sub DressBack()
        ' *** get waist length ***
        GetDressWaistLength(FrontFinLength, BackFinLength)
        ' *** get back dart point ***
        GetBackDartPoint(BUDartPoint, BLDartPoint)
        ' *** get chest, waist and hips from file ***
        GetChest(FChest, BChest)
        GetWaist(FWaist, BWaist)
        GetHip(FHip, BHip)

        HemAllowance = udtSetting.SeamAll

        ' *** calculate depth ***
        Depth = udtMeas.Cf / 3 * 2
        ' *** calculate side dart points ***
        BArmDepth.X = -(gdBodyWidth - BChest)
        BArmDepth.Y = Depth
        CalcEmpireBackDarts(BArmDepth, BUDartPoint, BackFinLength, BWaist, BHip, BSideWaist)
        ' *** draw back waistline *** 
        GetEmpireFinLength(FrontFinLength, BackFinLength)

        ' Without back torso darts the side waist is set BWaist from center back, replacing what
        ' CalcEmpireBackDarts produced. With BWaist 7 and body width 20 it becomes -13.
        If udtStyle.NumBTorsoDarts = 0 Then BSideWaist.X = -(gdBodyWidth - BWaist)

        ' *** calculate side length ***
        CalcBackArmDepth(gdFSideseamLength, BSideWaist, BArmDepth)

        ' This runs after CalcBackArmDepth so the squared side waist takes the final arm depth X;
        ' the global is updated to match.
        If udtStyle.WaistFit = 2 Then
            BSideWaist.X = BArmDepth.X
            gdpBSideWaist.X = BSideWaist.X
        End If

        ' *** draw back 1/2 neckline ***
        DrawNecklineBack(BackFinLength, 104, colUBack)

        ' *** calculate shoulder points ***
        GetLayer(iLayerNum, colLayerColor, 2)
        ' The neck and shoulder points are copied from the gdpBNeckPt and gdpBShldPt globals as
        ' they stand after DrawNecklineBack, so the neckline has to be drawn before these copies.
        NeckPt.X = gdpBNeckPt.X
        NeckPt.Y = gdpBNeckPt.Y
        ShoulderPt.X = gdpBShldPt.X
        ShoulderPt.Y = gdpBShldPt.Y

        ' *** draw back shoulderline ***
        DrawBackShoulderLine(NeckPt, ShoulderPt)
        ' *** calculate back 1/2 armhole ***
        CalcBackArmhole(ShoulderPt, BArmDepth, UarmMid, ArmscyeTop, LArmMid, ArmscyeBottom)
        ' *** draw back 1/2 armhole ***
        DrawBackArmhole(NeckPt, ShoulderPt, BArmDepth, UarmMid, ArmscyeTop, LArmMid)
        ' *** draw sideseam ***
        AddLinebp(BArmDepth, BSideWaist)

        EmpireBackWaistline()

        ' gdBWaistLength receives the raw BWaist value, not a measured waistline length.
        gdBWaistLength = BWaist

        ' *** add text ***
        dpP0.X = -(gdBodyWidth - 3)
        dpP0.Y = Depth + 2
        gsPieceName = "Back"
        DrawText(dpP0, 104)

        ' *** add seams ***
        If udtSetting.SeamAll > 0 Then
            Call AddSeams(104, colUBack, True)
        End If

        ' *** seperate pieces ***
        GetSeparatePiecesBackOffset(dpP0)
        ' GetSeparatePiecesBackOffset fills dpP0 with the offset used to move layer 104; the same
        ' X is then stored in both gdSloperXOffset and gdBackXOffset.
        SeparatePieces(104, dpP0)
        gdSloperXOffset = dpP0.X
        gdBackXOffset = dpP0.X

    End Sub

    ''' <summary>
    ''' Drafts a dress front with no bust dart: SideDartAngle is 0, the arm depth is found along a
    ''' chest-to-hip line, and the side waist comes from FWaist plus any torso dart widths.
    ''' </summary>
    Friend Sub DressNoDartsFront()
        Dim dDartWidth As Double

        Try
            ' *** turn drafting layer back on ***
            gActiveCAD.SetLayer(-1, 100)
            gActiveCAD.SetColor(-1, colUFront)

            ' *** get center front length ***
            GetDressWaistLength(FrontFinLength, BackFinLength)
            ' *** adjust for bust cup size in ArmDepth calculation ***
            BustCupAdjustment(BustAdj)

            ' *** get chest, waist and hips from file ***
            GetChest(FChest, BChest)
            GetHip(FHip, BHip)
            GetWaist(FWaist, BWaist)

            ' *** calculate depth ***
            Depth = udtMeas.Cf / 3 * 2
            Dim dTemp As Double
            ' The two steps reduce to Depth = Cb / 2 - 0.625, so the Cf-based value above cancels
            ' out. For example, Cb 16 gives 8 - 0.625 = 7.375.
            dTemp = Depth + 1 - (udtMeas.Cb / 2)
            Depth = Depth - (dTemp - 0.375)
            SideDartAngle = 0
            ' The arm depth is placed Armdrop along the line from (-FChest, Depth) toward (-FHip,
            ' FrontFinLength), then lowered on the Y axis by 0.5 units.
            dpP0.X = -FChest
            dpP0.Y = Depth
            dpP1.X = -FHip
            dpP1.Y = FrontFinLength

            Call Locate(dpP0, dpP1, udtSetting.Armdrop, FArmDepth)
            FArmDepth.Y = FArmDepth.Y + 0.5

            ' dDartWidth is filled only when torso darts exist. For example, FWaist 7 with two
            ' darts of width 1 puts the side waist at X = -(7 + 2) = -9; with no darts it is
            ' simply -7.
            If udtStyle.NumFTorsoDarts > 0 Then dDartWidth = GetFrontDartWidth(FWaist, FHip)
            If udtStyle.NumFTorsoDarts = 0 Then
                FSideWaist.X = -FWaist
            Else
                FSideWaist.X = -(FWaist + (dDartWidth * udtStyle.NumFTorsoDarts))
            End If

            ' ULength 2 or 3 puts the side waist at RaiseWaist. Every other value puts it at
            ' negative Blousing, for example Y = -0.5 when Blousing is 0.5.
            Select Case udtStyle.ULength
                Case 2 To 3 ' High Waist
                    FSideWaist.Y = udtSetting.RaiseWaist
                Case Else
                    FSideWaist.Y = -udtSetting.Blousing
            End Select


            ' *** draw front waistline *** 
            CalcEmpireFrontDarts(SideBottom, FUDartPoint, FrontFinLength, FWaist, FHip, FSideWaist)
            ' *** draw front waistline *** 
            GetEmpireFinLength(FrontFinLength, BackFinLength)
            ' *** calculate and draw neckline for bust cups ***
            DrawNecklineFront(SideDartAngle, FrontFinLength, BustAdj, 100, colUFront)

            ' *** calculate shoulder points ***
            CalcFrontShoulderPt(NeckPt, ShoulderPt)
            ' *** calculate front 1/2 armhole ***
            CalcFrontArmhole(FArmDepth, UarmMid, ArmscyeTop, LArmMid, ArmscyeBottom)

            ' *** Draw Bust Point Mark ***
            DrawBustPt()
            ' *** draw front shoulderline ***
            DrawFrontShoulderLine(NeckPt, ShoulderPt, ShoulderRight, ShoulderLeft)
            ' *** draw front 1/2 armhole ***
            DrawFrontArmhole(NeckPt, ShoulderPt, FChest, FArmDepth, UarmMid, ArmscyeTop, ArmscyeBottom, LArmMid)

            If udtStyle.WaistFit = 2 Then
                FSideWaist.X = FArmDepth.X
            End If

            ' Both coordinates are published after the WaistFit adjustment, so later waistline and
            ' dart code sees the squared point when WaistFit is 2.
            gdpFSideWaist.X = FSideWaist.X
            gdpFSideWaist.Y = FSideWaist.Y

            ' *** draw sideseam ***
            AddLinebp(FArmDepth, FSideWaist)
            ' The front side seam length stored here is what the back routines pass on as
            ' gdFSideseamLength.
            gdFSideseamLength = LINELENGTH(FArmDepth, FSideWaist)

            EmpireFrontWaistline()

            ' *** add seams ***
            If udtSetting.SeamAll > 0 Then
                Call AddSeams(100, colUFront, True)
            End If

            dpP0.X = ShoulderPt.X + 2
            dpP0.Y = Depth + 4
            gsPieceName = "Front"
            DrawStyleText(dpP0, 100)

        Catch e As Exception
            Dim session = System.Reflection.MethodBase.GetCurrentMethod().Name
            Call GeneralError(session, e)
        End Try

    End Sub

    ''' <summary>
    ''' Drafts a front whose side bust dart is moved into the waist. After the bodice is drawn, the
    ''' left waist dart point and the side waist are swung about FUDartPoint by minus SideDartAngle.
    ''' </summary>
    Friend Sub DressWaistFront()

        Try
            ' *** turn drafting layer back on ***
            gActiveCAD.SetLayer(-1, 100)
            gActiveCAD.SetColor(-1, colUFront)

            ' *** get center front length ***
            GetDressWaistLength(FrontFinLength, BackFinLength)
            ' *** get front dart point ***
            GetFrontDartPoint(FUDartPoint, FLDartPoint)
            BustCupAdjustment(BustAdj)

            ' *** get chest, waist and hips from file ***
            GetChest(FChest, BChest)
            GetWaist(FWaist, BWaist)
            GetHip(FHip, BHip)

            HemAllowance = udtSetting.SeamAll

            ' *** calculate depth ***
            Depth = udtMeas.Cf / 3 * 2
            ' *** calculate side dart points ***
            CalcSheathSideBustDart(SideTop, SideBottom, FSideWaist, FArmDepth, SideDartCenter, SideDartPt)
            CalcEmpireFrontDarts(SideBottom, FUDartPoint, FrontFinLength, FWaist, FHip, FSideWaist)
            ' *** Calculate side dart angle ***
            SideDartAngle = CalcAngle(FUDartPoint, SideTop, SideBottom)
            ' *** adjust armdepth for bust cups ***
            FArmDepth.Y = FArmDepth.Y + (BustAdj * 2)
            ' *** draw front waistline *** 
            GetEmpireFinLength(FrontFinLength, BackFinLength)
            ' *** calculate and draw neckline for bust cups ***
            DrawNecklineFront(SideDartAngle, FrontFinLength, BustAdj, 100, colUFront)

            ' *** calculate shoulder points ***
            CalcFrontShoulderPt(NeckPt, ShoulderPt)
            ' *** calculate front 1/2 armhole ***
            CalcFrontArmhole(FArmDepth, UarmMid, ArmscyeTop, LArmMid, ArmscyeBottom)
            ' *** Draw Bust Point Mark ***
            DrawBustPt()
            ' *** draw front shoulderline ***
            DrawFrontShoulderLine(NeckPt, ShoulderPt, ShoulderRight, ShoulderLeft)
            ' *** draw front 1/2 armhole ***
            DrawFrontArmhole(NeckPt, ShoulderPt, FChest, FArmDepth, UarmMid, ArmscyeTop, ArmscyeBottom, LArmMid)

            ' The global is set before the swing below, so gdpFSideWaist keeps the side waist as
            ' it stood before the dart was moved, while FSideWaist itself is replaced.
            gdpFSideWaist.X = FSideWaist.X
            gdpFSideWaist.Y = FSideWaist.Y

            LegLength = LINELENGTH(gdpEmpireFLDart, FUDartPoint)
            ' Swings gdpEmpireFLDart about the bust point by the negative dart angle into
            ' WaistLeftDart; the global itself is left unchanged.
            LinePt(FUDartPoint, gdpEmpireFLDart, LegLength, -SideDartAngle, WaistLeftDart)

            LegLength = LINELENGTH(FSideWaist, FUDartPoint)
            ' FSideWaist is both the point swung and the result, so its distance to FUDartPoint is
            ' read into LegLength first.
            LinePt(FUDartPoint, FSideWaist, LegLength, -SideDartAngle, FSideWaist)


            ' *** draw sideseam ***
            AddLinebp(FArmDepth, FSideWaist)
            gdFSideseamLength = LINELENGTH(FArmDepth, FSideWaist)

            ' The waistline is drawn from the swung side waist to the swung dart point rather than
            ' with EmpireFrontWaistline.
            EmpireFrontWaistlineForWaistDart(FSideWaist, WaistLeftDart)

            dpP0.X = ShoulderPt.X + 2
            dpP0.Y = Depth + 2
            gsPieceName = "Front"
            DrawStyleText(dpP0, 100)

            ' *** add seams ***
            If udtSetting.SeamAll > 0 Then
                Call AddSeams(100, colUFront, True)
            End If

            ' A belt is added only for ULength 2; the high-waist value 3 used elsewhere gets no
            ' belt here.
            If udtStyle.ULength = 2 Then
                ' *** add belt ***
                Call BeltFront()
            End If

        Catch e As Exception
            Dim session = System.Reflection.MethodBase.GetCurrentMethod().Name
            Call GeneralError(session, e)
        End Try

    End Sub

    ''' <summary>
    ''' Drafts a gathered front that flares from the arm depth to the hem. The finished lengths come
    ''' from GetSkirtFinLength instead of the dress waist length, and no darts are drawn.
    ''' </summary>
    Friend Sub DressGathersFront()

        Try
            ' *** turn drafting layer back on ***
            gActiveCAD.SetLayer(-1, 100)
            gActiveCAD.SetColor(-1, colUFront)

            ' *** get center front length ***
            Call GetSkirtFinLength(FrontFinLength, BackFinLength, SideFrontFinLength, SideBackFinLength)
            ' *** adjust for bust cup size in ArmDepth calculation ***
            BustCupAdjustment(BustAdj)
            ' *** get front dart point ***
            GetFrontDartPoint(FUDartPoint, FLDartPoint)
            ' *** get chest, waist and hips from file ***
            GetChest(FChest, BChest)
            GetWaist(FWaist, BWaist)
            GetHip(FHip, BHip)
            ' *** calculate depth ***
            Depth = udtMeas.Cf / 3 * 2
            ' *** calculate side dart points ***
            CalcSheathSideBustDart(SideTop, SideBottom, FSideWaist, FArmDepth, SideDartCenter, SideDartPt)
            ' *** Calculate side dart angle ***
            SideDartAngle = CalcAngle(FUDartPoint, SideTop, SideBottom)
            ' *** adjust armdepth for bust cups ***
            FArmDepth.Y = FArmDepth.Y + (BustAdj * 2)
            ' *** calculate and draw neckline for bust cups ***
            DrawNecklineFront(SideDartAngle, FrontFinLength, BustAdj, 100, colUFront)
            ' *** Calculate shoulder points ***
            CalcFrontShoulderPt(NeckPt, ShoulderPt)
            ' *** calculate front 1/2 armhole ***
            CalcFrontArmhole(FArmDepth, UarmMid, ArmscyeTop, LArmMid, ArmscyeBottom)
            ' *** Draw Bust Point Mark ***
            DrawBustPt()
            ' *** draw front shoulderline ***
            DrawFrontShoulderLine(NeckPt, ShoulderPt, ShoulderRight, ShoulderLeft)
            ' *** draw front 1/2 armhole ***
            DrawFrontArmhole(NeckPt, ShoulderPt, FChest, FArmDepth, UarmMid, ArmscyeTop, ArmscyeTop, LArmMid)


            ' Garment type 3 flares the side by the side dart angle. Other types turn HemFlare *
            ' 1.3 along a vertical line of length Cf into dAngle; HemFlare 2 gives 2.6.
            Select Case giGarmentType
                Case 3
                    dAngle = SideDartAngle
                Case Else
                    dpP0.X = 0
                    dpP0.Y = 0
                    dpP1.X = 0
                    dpP1.Y = udtMeas.Cf
                    dAngle = modCalc.INCHtoRAD(dpP0, dpP1, (udtSetting.HemFlare * 1.3))
            End Select

            dpP1.X = FArmDepth.X
            dpP1.Y = FrontFinLength
            ' dpP1 sits straight under the arm depth at hem length. Swinging it by minus
            ' SideDartAngle into P0 gives the side point with the dart closed, and the seam length
            ' is taken from that.
            LegLength = LINELENGTH(dpP1, FUDartPoint)
            LinePt(FUDartPoint, dpP1, LegLength, -SideDartAngle, P0)

            gdFSideseamLength = LINELENGTH(FArmDepth, P0)

            LinePt(FUDartPoint, dpP1, LegLength, -dAngle, FSideWaist)
            ' FSideWaist is first swung by minus dAngle for its direction, then re-placed at
            ' gdFSideseamLength from the arm depth. The flare changes the seam's direction but not
            ' its length.
            Locate(FArmDepth, FSideWaist, gdFSideseamLength, FSideWaist)

            ' *** Draw sideseam ***
            AddLinebp(FArmDepth, FSideWaist)

            ' *** draw hem curve ***
            dpP0.X = 0
            ' The hem curve starts at center front, CfExtension short of FrontFinLength. The
            ' second point, 0.25 to the left at the same Y, leaves the curve running level from
            ' center front toward the side waist.
            dpP0.Y = FrontFinLength - udtSetting.CfExtension
            dpP1.X = -0.25
            dpP1.Y = FrontFinLength - udtSetting.CfExtension
            DrawHemlineCurve(dpP0, dpP1, FSideWaist)
            AddArcbp(dpP0, dpP1, FSideWaist)

            ' *** add seams ***
            If udtSetting.SeamAll > 0 Then
                Call AddSeams(100, colUFront, True)
            End If

            dpP0.X = ShoulderPt.X + 2
            dpP0.Y = Depth + 2
            gsPieceName = "Front"
            DrawStyleText(dpP0, 100)

        Catch e As Exception
            Dim session = System.Reflection.MethodBase.GetCurrentMethod().Name
            Call GeneralError(session, e)
        End Try

    End Sub

    ''' <summary>
    ''' Drafts the gathered back. It has no Try block, and it sets the side seam to
    ''' gdFSideseamLength, so it depends on the length left by a front draft such as
    ''' DressGathersFront.
    ''' </summary>
    Friend Sub DressGathersBack()

        ' *** get waist length ***
        Call GetSkirtFinLength(FrontFinLength, BackFinLength, SideFrontFinLength, SideBackFinLength)
        ' *** get chest, waist and hips from file ***
        GetChest(FChest, BChest)
        GetWaist(FWaist, BWaist)
        GetHip(FHip, BHip)

        ' *** calculate depth ***
        Depth = udtMeas.Cf / 3 * 2
        ' *** calculate points for back sideseam drop ***
        BArmDepth.X = -(gdBodyWidth - BChest)
        ' The back arm depth is raised by Armdrop from Depth. The side hem point sits BHip less
        ' 0.75 from center back; with BHip 10 and body width 20 that is X = -10.75.
        BArmDepth.Y = Depth - udtSetting.Armdrop
        BSideWaist.X = -(gdBodyWidth - (BHip - 0.75))
        BSideWaist.Y = BackFinLength
        ' The side point is swung about the arm depth by the angle for 4 units, positive where the
        ' gathered front uses a negative angle.
        dAngle = INCHtoRAD(BArmDepth, BSideWaist, 4)
        LegLength = LINELENGTH(BArmDepth, BSideWaist)
        LinePt(BArmDepth, BSideWaist, LegLength, dAngle, BSideWaist)
        ' First the arm depth moves 1.5 along the side line toward the hem. The hem point is then
        ' re-placed at the front side seam length from that new arm depth, so both side seams
        ' match.
        Locate(BArmDepth, BSideWaist, 1.5, BArmDepth)
        Locate(BArmDepth, BSideWaist, gdFSideseamLength, BSideWaist)

        ' *** draw back 1/2 neckline ***
        DrawNecklineBack(BackFinLength, 104, colUBack)

        ' *** calculate shoulder points ***
        GetLayer(iLayerNum, colLayerColor, 2)
        NeckPt.X = gdpBNeckPt.X
        NeckPt.Y = gdpBNeckPt.Y
        ShoulderPt.X = gdpBShldPt.X
        ShoulderPt.Y = gdpBShldPt.Y

        ' *** calculate back 1/2 armhole ***
        CalcBackArmDepth(gdFSideseamLength, BSideWaist, BArmDepth)
        ' *** draw back shoulderline ***
        DrawBackShoulderLine(NeckPt, ShoulderPt)
        ' *** calculate back 1/2 armhole ***
        CalcBackArmhole(ShoulderPt, BArmDepth, UarmMid, ArmscyeTop, LArmMid, ArmscyeBottom)
        ' *** draw back 1/2 armhole ***
        DrawBackArmhole(NeckPt, ShoulderPt, BArmDepth, UarmMid, ArmscyeTop, LArmMid)
        ' *** draw sideseam ***
        AddLinebp(BArmDepth, BSideWaist)

        ' *** draw hem curve ***
        dpP0.X = -gdBodyWidth
        dpP0.Y = BackFinLength - udtSetting.CbExtension
        dpP1.X = -gdBodyWidth + 0.25
        dpP1.Y = BackFinLength - udtSetting.CbExtension
        ' The back hem curve is the mirror of the front one: it starts at center back and its
        ' guide point is 0.25 to the right instead of the left.
        AddArcbp(dpP0, dpP1, BSideWaist)

        ' *** add text ***
        dpP0.X = -(gdBodyWidth - 3)
        dpP0.Y = Depth + 2
        gsPieceName = "Back"
        DrawText(dpP0, 104)

        ' *** add seams ***
        If udtSetting.SeamAll > 0 Then
            Call AddSeams(104, colUBack, True)
        End If

        ' *** seperate pieces ***
        GetSeparatePiecesBackOffset(dpP0)
        SeparatePieces(104, dpP0)
        gdBackXOffset = dpP0.X

    End Sub


    ''' <summary>
    ''' Drafts the one-shoulder front. The left half is drawn with giFBodySide 0, then X coordinates
    ''' are negated to draw the right half, and the back is drafted at the end through
    ''' DressOneShoulderBack. Because that call sits inside this Try, back errors are reported under
    ''' this method's name.
    ''' </summary>
    Friend Sub DressOneShoulderFront()

        Try


            ' *** turn drafting layer back on ***
            gActiveCAD.SetLayer(-1, 100)
            gActiveCAD.SetColor(-1, colUFront)
            ' giFBodySide is set to 0 before any drawing and switched to 1 before the mirrored
            ' half.
            giFBodySide = 0

            ' *** get center front length ***
            GetDressWaistLength(FrontFinLength, BackFinLength)
            ' *** adjust for bust cup size in ArmDepth calculation ***
            BustCupAdjustment(BustAdj)

            ' *** get front dart point ***
            GetFrontDartPoint(FUDartPoint, FLDartPoint)
            ' *** get chest, waist and hips from file ***
            GetChest(FChest, BChest)
            GetWaist(FWaist, BWaist)
            GetHip(FHip, BHip)
            ' *** calculate side dart points ***
            CalcSheathSideBustDart(SideTop, SideBottom, FSideWaist, FArmDepth, SideDartCenter, SideDartPt)
            ' *** Calculate side dart angle ***
            SideDartAngle = CalcAngle(FUDartPoint, SideTop, SideBottom)
            ' *** adjust armdepth for bust cups ***
            FArmDepth.Y = FArmDepth.Y + (BustAdj * 2)
            ' *** calculate depth ***
            Depth = udtMeas.Cf / 3 * 2
            ' *** draw front waistline *** 
            CalcEmpireFrontDarts(SideBottom, FUDartPoint, FrontFinLength, FWaist, FHip, FSideWaist)
            GetEmpireFinLength(FrontFinLength, BackFinLength)
            ' *** Calculate neckline and shoulder point data ***
            CalcNeckline()
            CalcNeckShoulderPoints(BustAdj)
            ' *** Calculate front shoulder point ***
            CalcFrontShoulderPt(NeckPt, ShoulderPt)
            ' *** calculate front 1/2 armhole ***
            CalcFrontArmhole(FArmDepth, UarmMid, ArmscyeTop, LArmMid, ArmscyeBottom)
            ' *** Calculate front shoulder dart position ***
            Select Case udtStyle.FDarts
                Case 4 To 7
                    CalcUpperFrontDarts(NeckPt, ShoulderPt, FUDartPoint, UarmMid, LArmMid, FArmDepth, SideDartAngle, ShoulderRight, ShoulderLeft, ArmscyeTop, ArmscyeBottom)
            End Select

            ' *** Draw Bust Point Mark ***
            DrawBustPt()
            ' *** draw front shoulderline ***
            DrawFrontShoulderLine(NeckPt, ShoulderPt, ShoulderRight, ShoulderLeft)
            ' *** draw front 1/2 armhole ***
            DrawFrontArmhole(NeckPt, ShoulderPt, FChest, FArmDepth, UarmMid, ArmscyeTop, ArmscyeBottom, LArmMid)
            ' *** draw front sideline ***
            DrawDressFrontSideseam(FArmDepth, SideTop, SideBottom, FSideWaist)

            ' *** draw front darts ***
            Select Case udtStyle.FDarts
                ' Upper front darts are drawn only for FDarts 1 and 2 in this style, although the
                ' dart points are computed for 4 through 7.
                Case 1 To 2
                    DrawFrontUpperDarts(NeckPt, FUDartPoint, SideTop, SideBottom, ShoulderLeft, ShoulderRight, ArmscyeTop, ArmscyeBottom, SideDartCenter, SideDartPt, FArmDepth, FSideWaist)
            End Select

            EmpireFrontWaistline()

            '*** Move to right half of body ***
            giFBodySide = 1

            ' *** Draw Bust Point Mark ***
            DrawBustPt()
            ' *** Mirror deign about CF ***

            ArmscyeTop.X = -ArmscyeTop.X
            ' Negating X mirrors each point about center front at X = 0; an arm depth at X = -9
            ' moves to 9. NeckPt, ShoulderPt and the shoulder dart points keep their left-side
            ' values.
            FArmDepth.X = -FArmDepth.X
            SideTop.X = -SideTop.X
            SideBottom.X = -SideBottom.X
            SideDartPt.X = -SideDartPt.X
            SideDartCenter.X = -SideDartCenter.X
            FSideWaist.X = -FSideWaist.X
            FUDartPoint.X = -FUDartPoint.X

            UarmMid.X = -UarmMid.X
            LArmMid.X = -LArmMid.X

            dpP0.X = FArmDepth.X - 0.25
            dpP0.Y = FArmDepth.Y + 0.05

            ' The diagonal neckline arc runs from the left neck point to the mirrored arm depth
            ' through a guide point 0.25 inward of it and 0.05 along the Y axis.
            AddArcbp(NeckPt, dpP0, FArmDepth)

            ' Last fills glEHandle0 with the most recent entity, the arc just drawn, and only on
            ' success is that handle passed to SetDoNotCopyXData.
            bReturnVal = gActiveCAD.Last(glEHandle0)
            If bReturnVal Then
                Call SetDoNotCopyXData(glEHandle0)
            End If

            ' *** Draw the side front darts ***
            Select Case udtStyle.FDarts
                Case 1 To 2
                    DrawFrontUpperDarts(gdpFNeckPt, FUDartPoint, SideTop, SideBottom, ShoulderLeft, ShoulderRight, ArmscyeTop, ArmscyeBottom, SideDartCenter, SideDartPt, FArmDepth, FSideWaist)
            End Select

            ' *** draw front side line ***
            DrawDressFrontSideseam(FArmDepth, SideTop, SideBottom, FSideWaist)

            ' *** draw front waistline ***
            EmpireFrontWaistline()

            gdFWaistLength = FWaist

            dpP0.X = -3
            dpP0.Y = FArmDepth.Y
            gsPieceName = "Front"
            DrawStyleText(dpP0, 100)


            ' *** add seams ***
            If udtSetting.SeamAll > 0 Then
                Call AddSeams(100, colUFront, True)
            End If

            If udtStyle.ULength = 2 Then
                Call BeltFront()
            End If

            ' The back is drafted here with the module fields still holding the front's mirrored
            ' values, then the two empire dart globals have their X negated. Calling this routine
            ' twice flips those globals back.
            DressOneShoulderBack()

            gdpEmpireFRDart.X = -gdpEmpireFRDart.X

            gdpEmpireFLDart.X = -gdpEmpireFLDart.X


        Catch e As Exception
            Dim session = System.Reflection.MethodBase.GetCurrentMethod().Name
            Call GeneralError(session, e)
        End Try

    End Sub

    ''' <summary>
    ''' Drafts the one-shoulder back: the left half from center back with giBBodySide 0, then the
    ''' right half by reflecting the arm depth and side waist about center back at X = -gdBodyWidth.
    ''' </summary>
    Friend Sub DressOneShoulderBack()

        ' *** turn drafting layer back on ***
        gActiveCAD.SetLayer(-1, 104)
        gActiveCAD.SetColor(-1, colUBack)
        giBBodySide = 0
        ' *** get center front length ***
        GetDressWaistLength(FrontFinLength, BackFinLength)

        ' *** get back dart point ***
        GetBackDartPoint(BUDartPoint, BLDartPoint)
        ' *** get chest, waist and hips from file ***
        GetChest(FChest, BChest)
        GetWaist(FWaist, BWaist)
        GetHip(FHip, BHip)

        HemAllowance = udtSetting.SeamAll

        ' *** calculate depth ***
        Depth = udtMeas.Cf / 3 * 2
        ' *** calculate side dart points ***
        BArmDepth.X = -(gdBodyWidth - BChest)
        BArmDepth.Y = Depth
        CalcEmpireBackDarts(BArmDepth, BUDartPoint, BackFinLength, BWaist, BHip, BSideWaist)

        ' *** draw back waistline *** 
        GetEmpireFinLength(FrontFinLength, BackFinLength)

        If udtStyle.NumBTorsoDarts = 0 Then BSideWaist.X = -(gdBodyWidth - BWaist)

        ' *** calculate shoulder points ***
        NeckPt.X = gdpBNeckPt.X
        NeckPt.Y = gdpBNeckPt.Y
        ShoulderPt.X = gdpBShldPt.X
        ShoulderPt.Y = gdpBShldPt.Y
        ' *** calculate side length ***
        CalcBackArmDepth(gdFSideseamLength, BSideWaist, BArmDepth)

        If udtStyle.WaistFit = 2 Then
            BSideWaist.X = BArmDepth.X
            gdpBSideWaist.X = BSideWaist.X
        End If

        ' The back neck point is lowered by 0.25 only in this local copy; gdpBNeckPt is not
        ' changed.
        NeckPt.Y = NeckPt.Y - 0.25
        ' *** draw back shoulderline ***
        DrawBackShoulderLine(NeckPt, ShoulderPt)
        ' *** calculate back 1/2 armhole ***
        CalcBackArmhole(ShoulderPt, BArmDepth, UarmMid, ArmscyeTop, LArmMid, ArmscyeBottom)
        ' *** draw back 1/2 armhole ***
        DrawBackArmhole(NeckPt, ShoulderPt, BArmDepth, UarmMid, ArmscyeTop, LArmMid)

        If udtStyle.WaistFit = 2 Then
            BSideWaist.X = BArmDepth.X
            gdpBSideWaist.X = BSideWaist.X
        End If

        ' *** draw sideseam ***
        AddLinebp(BSideWaist, BArmDepth)

        EmpireBackWaistline()


        ' Reflecting about X = -gdBodyWidth turns -(W - BChest) into -(W + BChest). With W 20 and
        ' BChest 9, -11 becomes -29.
        giBBodySide = 1

        BArmDepth.X = -(gdBodyWidth + BChest)

        If udtStyle.WaistFit = 2 Then
            BSideWaist.X = BArmDepth.X
        Else
            ' This equals -(2W - |x|) where x is the left side waist. For x = -13 and W = 20 it
            ' gives -27, the reflection of -13 about -20. It holds only while gdpBSideWaist.X is
            ' not positive.
            BSideWaist.X = -(gdBodyWidth - Math.Abs(gdpBSideWaist.X) + gdBodyWidth)

        End If

        dpP0.X = BArmDepth.X + 0.25
        dpP0.Y = BArmDepth.Y + 0.05

        AddArcbp(NeckPt, dpP0, BArmDepth)

        bReturnVal = gActiveCAD.Last(glEHandle0)
        If bReturnVal Then
            Call SetDoNotCopyXData(glEHandle0)
        End If

        ' *** draw sideseam ***
        AddLinebp(BArmDepth, BSideWaist)


        EmpireBackWaistline()

        gdBWaistLength = BWaist

        dpP0.X = -(gdBodyWidth - 3)
        dpP0.Y = Depth + 2
        gsPieceName = "Back"
        DrawText(dpP0, 104)

        ' *** add seams ***
        If udtSetting.SeamAll > 0 Then
            Call AddSeams(104, colUBack, True)
        End If

        ' *** add belt ***
        If udtStyle.ULength = 2 Then
            Call BeltBack()
        End If

        ' *** seperate pieces ***
        GetSeparatePiecesBackOffset(dpP0)
        SeparatePieces(104, dpP0)

        ' CalcEmpireBackDarts is run again after the pieces are separated, this time with the
        ' right-half BArmDepth and BSideWaist.
        CalcEmpireBackDarts(BArmDepth, BUDartPoint, BackFinLength, BWaist, BHip, BSideWaist)
        gdBackXOffset = dpP0.X


    End Sub

    ''' <summary>
    ''' Drafts the boned criss-cross front. On the left half, the neck, shoulder and armhole points
    ''' are swung about the bust point by SideDartAngle to close the side dart. On the right half,
    ''' the side is cut open by swinging its upper part a further two dart angles.
    ''' </summary>
    Friend Sub DressCrissCrossFront()
        ' *** style from drillhole patterns is boned criss cross, does not allow >C ***

        Try
            ' *** turn drafting layer back on ***
            gActiveCAD.SetLayer(-1, 100)
            gActiveCAD.SetColor(-1, colUFront)
            giFBodySide = 0
            ' *** get center front length ***
            GetDressWaistLength(FrontFinLength, BackFinLength)
            ' *** adjust for bust cup size in ArmDepth calculation ***
            BustCupAdjustment(BustAdj)

            ' *** get front dart point ***
            GetFrontDartPoint(FUDartPoint, FLDartPoint)
            ' *** get chest, waist and hips from file ***
            GetChest(FChest, BChest)
            GetWaist(FWaist, BWaist)
            GetHip(FHip, BHip)
            ' *** calculate depth ***
            Depth = udtMeas.Cf / 3 * 2
            ' *** calculate side dart points ***
            CalcSheathSideBustDart(SideTop, SideBottom, FSideWaist, FArmDepth, SideDartCenter, SideDartPt)

            ' *** Calculate side dart angle *** 
            SideDartAngle = CalcAngle(FUDartPoint, SideTop, SideBottom)

            ' *** adjust armdepth for bust cups ***
            FArmDepth.Y = FArmDepth.Y + (BustAdj * 2)

            Depth = udtMeas.Cf / 3 * 2
            ' *** draw front waistline *** 
            CalcEmpireFrontDarts(SideBottom, FUDartPoint, FrontFinLength, FWaist, FHip, FSideWaist)
            GetEmpireFinLength(FrontFinLength, BackFinLength)


            ' *** Calculate front shoulder point ***
            CalcFrontShoulderPt(NeckPt, ShoulderPt)

            ' *** calculate front 1/2 armhole ***
            CalcFrontArmhole(FArmDepth, UarmMid, ArmscyeTop, LArmMid, ArmscyeBottom)

            ' *** adjust lines for side dart ***
            FSideWaist.Y = FrontFinLength
            ' Each point is swung about FUDartPoint by SideDartAngle at its own distance.
            ' ArmscyeTop's swung position is written into ArmscyeBottom and then copied back, so
            ' both hold the same point.
            LegLength = LINELENGTH(FUDartPoint, ArmscyeTop)
            LinePt(FUDartPoint, ArmscyeTop, LegLength, SideDartAngle, ArmscyeBottom)
            LegLength = LINELENGTH(FUDartPoint, LArmMid)
            LinePt(FUDartPoint, LArmMid, LegLength, SideDartAngle, LArmMid)
            LegLength = LINELENGTH(FUDartPoint, FArmDepth)
            LinePt(FUDartPoint, FArmDepth, LegLength, SideDartAngle, FArmDepth)
            LegLength = LINELENGTH(FUDartPoint, UarmMid)
            LinePt(FUDartPoint, UarmMid, LegLength, SideDartAngle, UarmMid)
            LegLength = LINELENGTH(FUDartPoint, ShoulderPt)
            LinePt(FUDartPoint, ShoulderPt, LegLength, SideDartAngle, ShoulderPt)
            LegLength = LINELENGTH(FUDartPoint, NeckPt)
            LinePt(FUDartPoint, NeckPt, LegLength, SideDartAngle, NeckPt)
            ArmscyeTop.X = ArmscyeBottom.X
            ArmscyeTop.Y = ArmscyeBottom.Y

            ' *** Draw Bust Point Mark ***
            DrawBustPt()
            ' *** draw front shoulderline ***
            DrawFrontShoulderLine(NeckPt, ShoulderPt, ShoulderRight, ShoulderLeft)
            ' *** draw front 1/2 armhole ***
            DrawUpperFrontArmhole(NeckPt, ShoulderPt, UarmMid, ArmscyeTop)
            DrawLowerFrontArmhole(ArmscyeBottom, FArmDepth, LArmMid)
            ' *** draw sideseam ***

            AddLinebp(FArmDepth, FSideWaist)
            gdFSideseamLength = LINELENGTH(FArmDepth, FSideWaist)

            EmpireFrontWaistline()

            '*** Move to right half of body ***
            giFBodySide = 1
            ' *** Draw Bust Point Mark ***
            DrawBustPt()
            ' *** Mirror deign about CF ***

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


            ' P0 is the midpoint of the mirrored side seam, taken before FArmDepth is swung. The
            ' arm depth and P0 are then swung by twice SideDartAngle, and P0's swung copy goes
            ' into P1.
            LocateMid(FArmDepth, FSideWaist, P0)
            LegLength = LINELENGTH(FUDartPoint, FArmDepth)
            LinePt(FUDartPoint, FArmDepth, LegLength, SideDartAngle * 2, FArmDepth)
            LegLength = LINELENGTH(FUDartPoint, P0)
            LinePt(FUDartPoint, P0, LegLength, SideDartAngle * 2, P1)
            dpP0.X = FArmDepth.X - 0.25
            dpP0.Y = FArmDepth.Y

            AddArcbp(NeckPt, dpP0, FArmDepth)
            ' The side is drawn as two lines: the swung upper part from FArmDepth to P1 and the
            ' unswung lower part from FSideWaist to P0. An arc from P0 to P1, bent through a point
            ' 0.1 and 0.25 off P0, closes the gap.
            AddLinebp(FArmDepth, P1)
            AddLinebp(FSideWaist, P0)


            dpP0.X = P0.X + 0.1
            dpP0.Y = P0.Y + 0.25
            AddArcbp(P0, dpP0, P1)

            ' The extra parentheses pass copies of P0 and P1, so the marking calls cannot change
            ' these fields even if their parameters are ByRef.
            FilledCircleMarking((P0))
            FilledCircleMarking((P1))


            EmpireFrontWaistline()

            ' *** add seams ***
            If udtSetting.SeamAll > 0 Then
                Call AddSeams(100, colUFront, True)
            End If

            dpP0.X = -3
            dpP0.Y = FArmDepth.Y
            gsPieceName = "Front"
            DrawStyleText(dpP0, 100)

        Catch e As Exception
            Dim session = System.Reflection.MethodBase.GetCurrentMethod().Name
            Call GeneralError(session, e)
        End Try

    End Sub

    ''' <summary>
    ''' Drafts the criss-cross front without a closed dart. The right half keeps only the lower half
    ''' of the side seam, and waist darts are redrawn on each half when torso darts are set.
    ''' </summary>
    Friend Sub DressCrissCrossNoDarts()

        Try


            ' *** turn drafting layer back on ***
            gActiveCAD.SetLayer(-1, 100)
            gActiveCAD.SetColor(-1, colUFront)
            giFBodySide = 0

            ' *** get center front length ***
            GetDressWaistLength(FrontFinLength, BackFinLength)
            ' *** adjust for bust cup size in ArmDepth calculation ***
            BustCupAdjustment(BustAdj)

            ' *** get front dart point ***
            GetFrontDartPoint(FUDartPoint, FLDartPoint)
            ' *** get chest, waist and hips from file ***
            GetChest(FChest, BChest)
            GetWaist(FWaist, BWaist)
            GetHip(FHip, BHip)
            ' *** calculate depth ***
            Depth = udtMeas.Cf / 3 * 2
            ' *** calculate side dart points ***
            CalcSheathSideBustDart(SideTop, SideBottom, FSideWaist, FArmDepth, SideDartCenter, SideDartPt)
            ' *** Calculate side dart angle *** 
            SideDartAngle = CalcAngle(FUDartPoint, SideTop, SideBottom)
            ' *** adjust armdepth for bust cups ***
            FArmDepth.Y = FArmDepth.Y + (BustAdj * 2)


            ' *** Calculate front shoulder point ***
            CalcFrontShoulderPt(NeckPt, ShoulderPt)
            ' *** calculate front 1/2 armhole ***
            CalcUpperFrontDarts(NeckPt, ShoulderPt, FUDartPoint, UarmMid, LArmMid, FArmDepth, SideDartAngle, ShoulderRight, ShoulderLeft, ArmscyeTop, ArmscyeBottom)
            ' The upper dart points are computed before the armhole here, the reverse of the order
            ' in DressFront.
            CalcFrontArmhole(FArmDepth, UarmMid, ArmscyeTop, LArmMid, ArmscyeBottom)

            ' *** Draw Bust Point Mark ***
            DrawBustPt()
            ' *** draw front shoulderline ***
            DrawFrontShoulderLine(NeckPt, ShoulderPt, ShoulderRight, ShoulderLeft)
            ' *** draw front 1/2 armhole ***
            DrawFrontArmhole(NeckPt, ShoulderPt, FChest, FArmDepth, UarmMid, ArmscyeTop, ArmscyeTop, LArmMid)

            ' *** draw sideseam ***
            AddLinebp(FArmDepth, FSideWaist)

            gdFSideseamLength = LINELENGTH(FArmDepth, FSideWaist)
            ' For garment type 2, two circle marks are placed up the side seam from the waist: one
            ' 1 unit up and one at half the seam plus 1.25. On a 10-unit seam that is 1 and 6.25.
            If giGarmentType = 2 Then
                Locate(FSideWaist, FArmDepth, 1, P0)
                Locate(FSideWaist, FArmDepth, (gdFSideseamLength / 2) + 1.25, P1)
                CircleMarking(P0)
                CircleMarking(P1)
            End If

            dpP0.X = 0
            dpP0.Y = FSideWaist.Y
            AddLinebp(dpP0, FSideWaist)

            dpP0.X = -3
            dpP0.Y = FArmDepth.Y
            gsPieceName = "Front"
            DrawStyleText(dpP0, 100)

            ' *** re-calculate waist dart for fitted waist style ***
            If udtStyle.NumFTorsoDarts > 0 Then
                Call SheathFrontWaistDarts()
            End If


            gActiveCAD.SetLayer(-1, 100)
            gActiveCAD.SetColor(-1, colUFront)

            ' The layer and color are set again around the side switch so the right half is drawn
            ' on layer 100 in the front color after SheathFrontWaistDarts.
            giFBodySide = 1


            gActiveCAD.SetLayer(-1, 100)
            gActiveCAD.SetColor(-1, colUFront)
            ' *** Draw Bust Point Mark ***
            DrawBustPt()
            ' *** Mirror deign about CF ***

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

            ' On the right half, the arm depth is moved down to half the side seam length from the
            ' waist, so this side line is half as long as the left one.
            Locate(FSideWaist, FArmDepth, gdFSideseamLength / 2, FArmDepth)

            dpP0.X = FArmDepth.X - 0.25
            dpP0.Y = FArmDepth.Y + 0.05

            AddArcbp(NeckPt, dpP0, FArmDepth)

            AddLinebp(FArmDepth, FSideWaist)

            dpP0.X = 0
            dpP0.Y = FSideWaist.Y
            AddLinebp(dpP0, FSideWaist)

            ' Waist darts are drawn again with the mirrored points only when torso darts are set,
            ' matching the left-half call.
            If udtStyle.NumFTorsoDarts > 0 Then
                Call SheathFrontWaistDarts()
            End If

            ' *** add seams ***
            If udtSetting.SeamAll > 0 Then
                Call AddSeams(100, colUFront, True)
            End If


        Catch e As Exception
            Dim session = System.Reflection.MethodBase.GetCurrentMethod().Name
            Call GeneralError(session, e)
        End Try

    End Sub

    ''' <summary>
    ''' Drafts a front with stitched pleats. A center front extension PleatWidth * 2.5 wide is
    ''' placed on the fold, and vertical pleat lines run from the neck level to one unit short of
    ''' the bust point level.
    ''' </summary>
    Friend Sub DressStitchedPleatsFront()
        Dim dMarkedBack As Double
        dMarkedBack = udtMeas.Cb

        Try

            ' *** turn drafting layer back on ***
            gActiveCAD.SetLayer(-1, 100)
            gActiveCAD.SetColor(-1, colUFront)

            ' *** get waist length ***
            Call GetDressWaistLength(FrontFinLength, BackFinLength)
            ' *** get front dart point ***
            Call GetFrontDartPoint(FUDartPoint, dpP0)
            ' *** adjust for bust cup size in ArmDepth calculation ***
            BustCupAdjustment(BustAdj)

            ' *** get chest, waist and hips from file ***
            GetChest(FChest, BChest)
            GetWaist(FWaist, BWaist)
            GetHip(FHip, BHip)



            ' *** Calculate neckline and shoulder point data ***
            CalcNeckline()
            CalcNeckShoulderPoints(BustAdj)
            ' *** calculate side dart points ***
            CalcSheathSideBustDart(SideTop, SideBottom, FSideWaist, FArmDepth, SideDartCenter, SideDartPt)
            ' *** draw front waistline length *** 
            CalcEmpireFrontDarts(SideBottom, FUDartPoint, FrontFinLength, FWaist, FHip, FSideWaist)
            GetEmpireFinLength(FrontFinLength, BackFinLength)
            HemAllowance = udtSetting.SeamAll

            ' *** calculate depth *** 
            Depth = udtMeas.Cf / 3 * 2

            Dim dTemp As Double
            ' As in DressNoDartsFront, these two steps leave Depth = Cb / 2 - 0.625; Cb 15 gives
            ' 6.875.
            dTemp = Depth + 1 - (udtMeas.Cb / 2)
            Depth = Depth - (dTemp - 0.375)

            dpP0.X = -FChest
            dpP0.Y = Depth
            dpP1.X = -FHip
            dpP1.Y = FrontFinLength
            Call Locate(dpP0, dpP1, udtSetting.Armdrop, FArmDepth)
            CfNeckPt.X = 0
            ' The center neck level is Cf less 3 plus twice BustAdj, so Cf 15 with BustAdj 0.25
            ' gives 12.5. The arm depth gets the same 0.5 lift.
            CfNeckPt.Y = udtMeas.Cf - 3 + (BustAdj * 2)
            FArmDepth.Y = FArmDepth.Y + (BustAdj * 2)
            ' With PleatWidth 1 the extension is 2.5 units wide. The fold line is drawn at that X
            ' from FrontFinLength to the neck level.
            Dim dCfWidth As Double = (udtSetting.PleatWidth * 2.5)
            ' *** calculate front 1/2 armhole ***
            CalcFrontShoulderPt(NeckPt, ShoulderPt)
            CalcFrontArmhole(FArmDepth, UarmMid, ArmscyeTop, LArmMid, ArmscyeBottom)


            dpP1.X = NeckPt.X + 1
            dpP1.Y = CfNeckPt.Y
            AddLinebp(NeckPt, dpP1)
            gdFNeckLength = LINELENGTH(NeckPt, dpP1)

            ' The pleat band starts 1 unit right of the neck point at the center neck level, and
            ' the short neck line above ends at the same spot.
            CfNeckPt.X = NeckPt.X + 1
            CfNeckPt.Y = CfNeckPt.Y

            dpP1.X = dCfWidth
            dpP1.Y = CfNeckPt.Y
            AddLinebp(CfNeckPt, dpP1)

            dpP0.X = dCfWidth
            dpP0.Y = FrontFinLength
            dpP1.X = dpP0.X
            dpP1.Y = CfNeckPt.Y
            AddLinebp(dpP0, dpP1)
            dpP0.X = dCfWidth - 0.125
            dpP0.Y = CfNeckPt.Y / 2
            DrawPlaceOnFoldText(dpP0, gdRAngle)

            ' *** draw front waistline length *** 
            dpP0.X = 0
            dpP0.Y = FrontFinLength
            dpP1.X = dCfWidth
            dpP1.Y = FrontFinLength
            DrawHemline(dpP0, dpP1)

            dpP1.X = CfNeckPt.X
            dpP1.Y = FUDartPoint.Y - 1
            DrawMarkings(CfNeckPt, dpP1)
            CircleMarking(CfNeckPt)
            CircleMarking(dpP1)

            ' The pleat center lines fall midway into each pleat. With a band start x and
            ' PleatWidth w, the lines sit at x, x + w/2 (center), x + w, x + w + 1, x + 1.5w + 1
            ' (center), x + 2w + 1 and x + 2w + 2.
            dpP0.X = CfNeckPt.X + (udtSetting.PleatWidth / 2)
            dpP0.Y = CfNeckPt.Y
            dpP1.X = dpP0.X
            dpP1.Y = FUDartPoint.Y - 1
            DrawPleatCenter(dpP0, dpP1)
            FilledCircleMarking(dpP0)
            FilledCircleMarking(dpP1)

            dpP0.X = CfNeckPt.X + udtSetting.PleatWidth
            dpP0.Y = CfNeckPt.Y
            dpP1.X = dpP0.X
            dpP1.Y = FUDartPoint.Y - 1
            DrawMarkings(dpP0, dpP1)
            CircleMarking(dpP0)
            CircleMarking(dpP1)


            dpP0.X = CfNeckPt.X + (udtSetting.PleatWidth + 1)
            dpP0.Y = CfNeckPt.Y
            dpP1.X = dpP0.X
            dpP1.Y = FUDartPoint.Y - 1

            DrawMarkings(dpP0, dpP1)
            CircleMarking(dpP0)
            CircleMarking(dpP1)

            dpP0.X = CfNeckPt.X + (udtSetting.PleatWidth + 1) + (udtSetting.PleatWidth / 2)
            dpP0.Y = CfNeckPt.Y
            dpP1.X = dpP0.X
            dpP1.Y = FUDartPoint.Y - 1

            DrawPleatCenter(dpP0, dpP1)
            FilledCircleMarking(dpP0)
            FilledCircleMarking(dpP1)

            dpP0.X = CfNeckPt.X + (udtSetting.PleatWidth + 1) + udtSetting.PleatWidth
            dpP0.Y = CfNeckPt.Y
            dpP1.X = dpP0.X
            dpP1.Y = FUDartPoint.Y - 1

            DrawMarkings(dpP0, dpP1)
            CircleMarking(dpP0)
            CircleMarking(dpP1)

            dpP0.X = CfNeckPt.X + (udtSetting.PleatWidth + 2) + udtSetting.PleatWidth
            dpP0.Y = CfNeckPt.Y
            dpP1.X = dpP0.X
            dpP1.Y = FUDartPoint.Y - 1

            DrawMarkings(dpP0, dpP1)

            CircleMarking(dpP0)
            CircleMarking(dpP1)


            ' Filled circles mark both ends of the fold line at the extension width, pairing with
            ' the filled circles on the pleat centers.
            dpP0.X = dCfWidth
            dpP0.Y = CfNeckPt.Y
            dpP1.X = dpP0.X
            dpP1.Y = FUDartPoint.Y - 1
            FilledCircleMarking(dpP0)
            FilledCircleMarking(dpP1)

            DrawFrontShoulderLine(NeckPt, ShoulderPt, ShoulderRight, ShoulderLeft)

            ' *** draw front 1/2 armhole ***
            DrawFrontArmhole(NeckPt, ShoulderPt, FChest, FArmDepth, UarmMid, ArmscyeTop, ArmscyeBottom, LArmMid)
            ' *** draw front side line ***

            If udtStyle.WaistFit = 2 Then
                FSideWaist.X = FArmDepth.X
            End If

            gdpFSideWaist.X = FSideWaist.X
            AddLinebp(FArmDepth, FSideWaist)
            gdFSideseamLength = LINELENGTH(FArmDepth, FSideWaist)

            If udtStyle.NumFTorsoDarts > 0 Then
                Call SheathFrontWaistDarts()
            End If


            ' *** draw empire front waistline ***
            EmpireFrontWaistline()

            ' *** add seams ***
            If udtSetting.SeamAll > 0 Then

                ' Inside the seam allowance, the hem is drawn HemAllowance short of FrontFinLength
                ' and carried across the extension plus SeamAll, with a closing line at that X.
                ' HemAllowance equals SeamAll, so both offsets are the same.
                dpP0.X = 0
                dpP0.Y = FrontFinLength - HemAllowance
                dpP1.X = dCfWidth + udtSetting.SeamAll
                dpP1.Y = FrontFinLength - HemAllowance
                DrawHemline(dpP0, dpP1)

                dpP0.X = dCfWidth + udtSetting.SeamAll
                dpP0.Y = FrontFinLength
                dpP1.X = dCfWidth + udtSetting.SeamAll
                dpP1.Y = FrontFinLength - HemAllowance
                DrawHemline(dpP0, dpP1)

                AddSeams(100, colUFront, True)
            End If

            ' The label goes 1 unit left of the bust point at arm depth level, clear of the pleat
            ' band.
            dpP0.X = (FUDartPoint.X) - 1
            dpP0.Y = FArmDepth.Y
            gsPieceName = "Front"
            DrawStyleText(dpP0, 100)

        Catch e As Exception
            Dim session = System.Reflection.MethodBase.GetCurrentMethod().Name
            Call GeneralError(session, e)
        End Try

    End Sub

    ''' <summary>
    ''' Drafts a front with an inset yoke. The yoke, up to two units above the bust point, is drawn
    ''' on layer 131; the lower front, with its side dart closed by pivoting, is drawn on layer 100
    ''' and widened at center front for gathers. The first SetLayer runs outside the Try, so its
    ''' errors are not caught here.
    ''' </summary>
    Friend Sub DressInsetYokeFront()

        ' *** turn drafting layer back on ***
        gActiveCAD.SetLayer(-1, 131)
        gActiveCAD.SetColor(-1, colYFront)

        Try
            ' *** get waist length ***
            GetDressWaistLength(FrontFinLength, BackFinLength)
            ' *** get front dart point ***
            GetFrontDartPoint(FUDartPoint, dpP0)
            ' GetExtensions is called only in this routine, and only FExtension is used, in
            ' DrawAlternateCenterFront.
            GetExtensions(FExtension, BExtension)
            ' *** adjust for bust cup size in ArmDepth calculation ***
            BustCupAdjustment(BustAdj)

            ' *** get chest, waist and hips from file ***
            GetChest(FChest, BChest)
            GetWaist(FWaist, BWaist)
            GetHip(FHip, BHip)

            ' *** calculate depth *** 
            Depth = udtMeas.Cf / 3 * 2

            ' *** calculate side dart points ***
            CalcSheathSideBustDart(SideTop, SideBottom, FSideWaist, FArmDepth, SideDartCenter, SideDartPt)
            CalcEmpireFrontDarts(SideBottom, FUDartPoint, FrontFinLength, FWaist, FHip, FSideWaist)
            SideDartAngle = CalcAngle(FUDartPoint, SideTop, SideBottom)
            FArmDepth.Y = FArmDepth.Y + (BustAdj * 2)


            GetEmpireFinLength(FrontFinLength, BackFinLength)
            ' *** Calculate and draw front neckline ***
            DrawNecklineFront(0, FUDartPoint.Y - 2, BustAdj, 131, colYFront)

            gActiveCAD.SetLayer(-1, 131)
            gActiveCAD.SetColor(-1, colYFront)

            CalcFrontShoulderPt(NeckPt, ShoulderPt)
            CalcFrontArmhole(FArmDepth, UarmMid, ArmscyeTop, LArmMid, ArmscyeBottom)
            ' The front's center is moved out by twice YokeGathers to allow for gathering;
            ' YokeGathers 1.5 puts it at X = 3, level with the yoke seam two units above the bust
            ' point.
            CfNeckPt.X = (udtSetting.YokeGathers * 2)
            CfNeckPt.Y = FUDartPoint.Y - 2
            LegLength = LINELENGTH(NeckPt, ShoulderPt)
            ' The yoke meets the shoulder at half the shoulder length plus ShoulderDartPos from
            ' the neck. A 5-unit shoulder with ShoulderDartPos 0.5 gives 3.
            LegLength = (LegLength / 2) + udtSetting.ShoulderDartPos
            Locate(NeckPt, ShoulderPt, LegLength, ShoulderRight)

            LegLength = LINELENGTH(FUDartPoint, ArmscyeTop)
            LinePt(FUDartPoint, ArmscyeTop, LegLength, SideDartAngle, ArmscyeBottom)
            LegLength = LINELENGTH(FUDartPoint, LArmMid)
            LinePt(FUDartPoint, LArmMid, LegLength, SideDartAngle, LArmMid)
            LegLength = LINELENGTH(FUDartPoint, FArmDepth)
            LinePt(FUDartPoint, FArmDepth, LegLength, SideDartAngle, FArmDepth)
            ArmscyeTop.X = ArmscyeBottom.X
            ArmscyeTop.Y = ArmscyeBottom.Y
            LegLength = LINELENGTH(FUDartPoint, UarmMid)
            LinePt(FUDartPoint, UarmMid, LegLength, SideDartAngle, UarmMid)
            LegLength = LINELENGTH(FUDartPoint, ShoulderPt)
            LinePt(FUDartPoint, ShoulderPt, LegLength, SideDartAngle, ShoulderPt)
            LegLength = LINELENGTH(FUDartPoint, ShoulderRight)
            ' ShoulderRight stays unswung as the yoke's shoulder end, while its swung copy becomes
            ' ShoulderLeft, the matching end on the front piece.
            LinePt(FUDartPoint, ShoulderRight, LegLength, SideDartAngle, ShoulderLeft)
            AddLinebp(NeckPt, ShoulderRight)
            AddLinebp(ShoulderRight, FUDartPoint)
            ' The yoke's lower edge runs from center front at two units above the bust point to
            ' the bust point. A rectangle mark at center front and a circle at the bust point
            ' match the same marks drawn on the front below.
            dpP0.X = 0
            dpP0.Y = FUDartPoint.Y - 2
            AddLinebp(dpP0, FUDartPoint)

            CircleMarking(FUDartPoint)
            RectangleMarking(dpP0)

            gActiveCAD.SetLayer(-1, 100)
            gActiveCAD.SetColor(-1, colUFront)

            ' The layer is switched to 100 before the front lines, so the shoulder, armhole and
            ' side drawn next belong to the front, not the yoke.
            DrawAlternateCenterFront(CfNeckPt, FrontFinLength, FExtension, 100, colUFront)
            AddLinebp(FUDartPoint, CfNeckPt)
            CircleMarking(FUDartPoint)
            RectangleMarking(CfNeckPt)
            DrawFrontShoulderLine(ShoulderLeft, ShoulderPt, ShoulderRight, ShoulderLeft)
            DrawFrontArmhole(NeckPt, ShoulderPt, FChest, FArmDepth, UarmMid, ArmscyeTop, ArmscyeBottom, LArmMid)
            AddLinebp(ShoulderLeft, FUDartPoint)

            If udtStyle.WaistFit = 2 Then
                FSideWaist.X = FArmDepth.X
            End If

            gdpFSideWaist.X = FSideWaist.X
            AddLinebp(FArmDepth, FSideWaist)
            gdFSideseamLength = LINELENGTH(FArmDepth, FSideWaist)

            If udtStyle.NumFTorsoDarts > 0 Then
                Call SheathFrontWaistDarts()
            End If

            EmpireFrontWaistline()

            ' *** add seams ***
            If udtSetting.SeamAll > 0 Then
                AddSeams(100, colUFront, True)
            End If

            dpP0.X = CfNeckPt.X - 0.125
            dpP0.Y = CfNeckPt.Y - 1
            DrawPlaceOnFoldText(dpP0, gdRAngle)


            dpP0.X = FArmDepth.X + 4
            dpP0.Y = FrontFinLength + 4
            gsPieceName = "Front"
            DrawStyleText(dpP0, 100)

            ' *** draw yoke piece ***
            dpP0.X = FUDartPoint.X + 1
            dpP0.Y = FArmDepth.Y + 2
            gsPieceName = "Yoke"
            DrawText(dpP0, 131)

            ' The yoke gets its own seams only when SeamAll is positive, and layer 131 is then
            ' offset by (5, 3) to separate it from the front.
            If udtSetting.SeamAll > 0 Then Call AddSeams(131, colYFront, True)

            dpP0.X = 5
            dpP0.Y = 3
            SeparatePieces(131, dpP0)

        Catch e As Exception
            Dim session = System.Reflection.MethodBase.GetCurrentMethod().Name
            Call GeneralError(session, e)
        End Try

    End Sub

    ''' <summary>
    ''' Drafts a front whose side dart and a hip-based waist dart are both closed by pivoting at the
    ''' bust point. The waist is then rebuilt as an arc, with two legs from center front meeting at
    ''' the bust point.
    ''' </summary>
    Friend Sub DressXDartFront()
        Try
            ' *** turn drafting layer back on ***
            gActiveCAD.SetLayer(-1, 100)
            gActiveCAD.SetColor(-1, colUFront)
            ' *** get waist length ***
            Call GetDressWaistLength(FrontFinLength, BackFinLength)
            ' *** adjust for bust cup size in ArmDepth calculation ***
            BustCupAdjustment(BustAdj)
            ' *** get front dart point ***
            Call GetFrontDartPoint(FUDartPoint, FLDartPoint)

            ' *** get chest, waist and hips from file ***
            GetChest(FChest, BChest)
            GetWaist(FWaist, BWaist)
            GetHip(FHip, BHip)
            HemAllowance = udtSetting.SeamAll

            ' *** calculate depth *** 
            Depth = udtMeas.Cf / 3 * 2
            ' *** calculate side dart points ***
            CalcSheathSideBustDart(SideTop, SideBottom, FSideWaist, FArmDepth, SideDartCenter, SideDartPt)

            ' *** draw front waistline length *** 
            CalcEmpireFrontDarts(SideBottom, FUDartPoint, FrontFinLength, FWaist, FHip, FSideWaist)

            SideDartAngle = CalcAngle(FUDartPoint, SideTop, SideBottom)

            ' *** adjust armdepth for bust cups ***
            FArmDepth.Y = FArmDepth.Y + (BustAdj * 2)
            GetEmpireFinLength(FrontFinLength, BackFinLength)
            ' *** draw front neckline ***
            DrawNecklineFront(SideDartAngle, FrontFinLength, BustAdj, 100, colUFront)
            ' *** Calculate front shoulder point ***
            CalcFrontShoulderPt(NeckPt, ShoulderPt)
            ' *** calculate front 1/2 armhole ***
            CalcFrontArmhole(FArmDepth, UarmMid, ArmscyeTop, LArmMid, ArmscyeBottom)

            ' *** Draw Bust Point Mark ***
            DrawBustPt()
            ' *** draw front shoulderline ***
            DrawFrontShoulderLine(NeckPt, ShoulderPt, ShoulderRight, ShoulderLeft)
            ' *** draw front 1/2 armhole ***
            DrawFrontArmhole(NeckPt, ShoulderPt, FChest, FArmDepth, UarmMid, ArmscyeTop, ArmscyeBottom, LArmMid)
            ' *** draw front side line ***

            gdpFSideWaist.X = FSideWaist.X
            gdpFSideWaist.Y = FSideWaist.Y

            ' The waist dart takes up FHip less 0.75 less FWaist. With FHip 10 and FWaist 7 that
            ' is 2.25, so the temporary dart points sit 1.125 on each side of the bust point at Y
            ' = 0.
            FWDart = FHip - 0.75 - FWaist
            WaistLeftDart.X = FUDartPoint.X - (FWDart / 2)
            WaistLeftDart.Y = 0
            WaistRightDart.X = FUDartPoint.X + (FWDart / 2)
            WaistRightDart.Y = 0
            ' WaistDartAngle must be measured here, before WaistLeftDart is overwritten by the
            ' swing below.
            WaistDartAngle = CalcAngle(FUDartPoint, WaistLeftDart, WaistRightDart)

            LegLength = LINELENGTH(gdpEmpireFLDart, FUDartPoint)
            LinePt(FUDartPoint, gdpEmpireFLDart, LegLength, -SideDartAngle, WaistLeftDart)

            LegLength = LINELENGTH(FSideWaist, FUDartPoint)
            LinePt(FUDartPoint, FSideWaist, LegLength, -SideDartAngle, FSideWaist)

            Dim dpTemp As Point2d

            dpTemp.X = 0
            dpTemp.Y = -udtSetting.Blousing
            LegLength = LINELENGTH(dpTemp, FUDartPoint)
            ' The center front waist point is swung by both angles together, so it moves further
            ' than the side waist, which turns by the side dart angle alone.
            LinePt(FUDartPoint, dpTemp, LegLength, -(SideDartAngle + WaistDartAngle), dpTemp)
            ' LocatePtArc is handed the swung center front point, the swung dart point, the side
            ' waist and FWaist, and its result replaces FSideWaist before the side seam is drawn.
            Call LocatePtArc(dpTemp, WaistLeftDart, FSideWaist, FWaist, FSideWaist)
            ' *** draw sideseam ***
            AddLinebp(FArmDepth, FSideWaist)
            gdFSideseamLength = LINELENGTH(FArmDepth, FSideWaist)

            dpP0.X = 0
            dpP0.Y = -udtSetting.Blousing

            AddLinebp(dpTemp, FUDartPoint)
            AddLinebp(dpP0, FUDartPoint)

            ' The waist is drawn as an arc through the swung center front point, the dart point
            ' and the side waist. The two legs from the original and swung center front points
            ' meet at the bust point.
            AddArcbp(dpTemp, WaistLeftDart, FSideWaist)


            dpP0.X = ShoulderPt.X + 2
            dpP0.Y = Depth + 2
            gsPieceName = "Front"
            DrawStyleText(dpP0, 100)

            ' *** add seams ***
            If udtSetting.SeamAll > 0 Then
                Call AddSeams(100, colUFront, True)
            End If

            If udtStyle.ULength = 2 Then
                Call BeltFront()
            End If

        Catch e As Exception
            Dim session = System.Reflection.MethodBase.GetCurrentMethod().Name
            Call GeneralError(session, e)
        End Try

    End Sub

    ''' <summary>
    ''' Draws the front side seam for the current FDarts style and stores its length in
    ''' gdFSideseamLength. FArmDepth, SideTop and SideBottom are ByVal copies, but FSideWaist is
    ''' ByRef, so crop-top and bias-dart changes reach the caller's field.
    ''' </summary>
    Friend Sub DrawDressFrontSideseam(ByVal FArmDepth As Point2d, ByVal SideTop As Point2d, ByVal SideBottom As Point2d, ByRef FSideWaist As Point2d)

        Select Case udtStyle.FDarts
            ' These styles leave the side dart open: two lines are drawn with a gap between
            ' SideTop and SideBottom, and the stored seam length is the sum of both parts, without
            ' the dart. For example, 3 + 6 gives 9.
            Case 1, 16, 19 To 20
                AddLinebp(FArmDepth, SideTop)
                Select Case udtStyleText.UStyle
                    Case "Crop Top", "Cropped"
                        FSideWaist.X = SideBottom.X

                End Select
                AddLinebp(SideBottom, FSideWaist)

                SideTopLength = LINELENGTH(FArmDepth, SideTop)
                SideBottomLength = LINELENGTH(SideBottom, FSideWaist)
                gdFSideseamLength = SideTopLength + SideBottomLength

            Case 2
                AddLinebp(FArmDepth, SideTop)
                AddLinebp(SideBottom, FSideWaist)

                SideTopLength = LINELENGTH(FArmDepth, SideTop)
                SideBottomLength = LINELENGTH(SideBottom, FSideWaist)
                gdFSideseamLength = SideTopLength + SideBottomLength

            ' The bias dart case uses the module's FUDartPoint and SideDartAngle, which are not
            ' parameters. It swings the side waist by minus SideDartAngle, draws one straight side
            ' line, and publishes the new side waist.
            Case 3 ' *** Bias Dart ***

                LegLength = LINELENGTH(FSideWaist, FUDartPoint)
                LinePt(FUDartPoint, FSideWaist, LegLength, -SideDartAngle, FSideWaist)
                AddLinebp(FArmDepth, FSideWaist)
                gdpFSideWaist.X = FSideWaist.X
                gdpFSideWaist.Y = FSideWaist.Y
                gdFSideseamLength = LINELENGTH(FArmDepth, FSideWaist)

                LegLength = LINELENGTH(gdpEmpireFLDart, FUDartPoint)

                ' gdpEmpireFLDart is swung in place by the same angle, so calling this case twice
                ' swings it twice.
                LinePt(FUDartPoint, gdpEmpireFLDart, LegLength, -SideDartAngle, gdpEmpireFLDart)


            Case Else
                Select Case udtStyleText.UStyle
                    Case "Crop Top", "Cropped"
                        FSideWaist.X = SideBottom.X
                End Select
                ' *** draw sideseam ***

                If giComponentFlag = 2 And udtStyle.Lining = 2 Then
                    If udtStyle.FDarts > 0 Then
                        AddLinebp(FArmDepth, SideTop)
                        AddLinebp(SideBottom, FSideWaist)
                    Else
                        AddLinebp(FArmDepth, FSideWaist)
                    End If
                Else
                    AddLinebp(FArmDepth, FSideWaist)
                End If
                gdFSideseamLength = LINELENGTH(FArmDepth, FSideWaist)

        End Select

    End Sub


End Module
