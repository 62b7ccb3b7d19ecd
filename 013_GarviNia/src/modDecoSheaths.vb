''' <summary>
''' Drafts the front and back pattern pieces for a family of sheath, camisole, cape, kimono and
''' nightdress styles. Each draft computes Point2d positions from udtMeas, udtStyle and udtSetting
''' and draws lines, arcs and markings through the shared drawing helpers. Most drafting subs follow
''' one path: fetch finished lengths and widths, place the arm depth, neck and shoulder points, draw
''' each piece on its layer, add seam allowances when udtSetting.SeamAll exceeds GRAIN, label the
''' pieces and move extra panels aside with SeparatePieces. All working points and widths are
''' module-level fields, so each sub overwrites what the previous one left and some subs read values
''' set by others. Several back drafts pass gdFSideseamLength, which the front drafts store, into
''' CalcBackArmDepth or Locate, so the matching front has to be drafted before its back.
''' </summary>
Module modDecoSheaths

    ''' <summary>
    ''' Layer number that GetLayer fills at the start of each piece; the drawing, AddSeams,
    ''' DrawText, SeparatePieces and FlipSelectedVertical calls that follow reuse it. The -1 initial
    ''' value is replaced by the first GetLayer call.
    ''' </summary>
    Private iLayerNum As Integer = -1
    ''' <summary>
    ''' Colour that GetLayer returns alongside iLayerNum, passed with it wherever a helper takes a
    ''' layer and colour pair.
    ''' </summary>
    Private colLayerColor As Color

    ''' <summary>
    ''' The bodice length (udtStyle.ULength, the length buttons' Tag) whose front and back end at the
    ''' dress waist seam, as modDecoPrincess's same lines read it: 4 Drop Waist, over the dress skirt
    ''' drafted apart. The other lengths (0 No Waistline) run to the finished skirt length.
    ''' </summary>
    Friend Const DRESSLENGTH As Integer = 4

    ''' <summary>
    ''' Side front and side back finished lengths, filled alongside FrontFinLength and BackFinLength
    ''' whenever a sub calls GetSkirtFinLength.
    ''' </summary>
    Private SideFrontFinLength, SideBackFinLength As Double

    ''' <summary>
    ''' Working points shared by every sub in the module. A sub assigns the points it needs before
    ''' drawing, and any field it does not assign keeps whatever the last sub left in it, so the
    ''' order in which drafts run matters.
    ''' </summary>
    Private BArmDepth, BNeckPt, FSideHem, BSideHem, FSideHip, BSideHip, BUDartPoint As Point2d
    Private FArmDepth, ArmscyeTop, ArmscyeBottom As Point2d
    Private ShoulderLeft, ShoulderRight, CfNeckPt, CbNeckPt As Point2d
    Private CfWaistPt, NeckPt, ShoulderPt, LArmMid, UarmMid As Point2d
    ''' <summary>
    ''' In the darted drafts SideDartAngle is the value CalcAngle returns for FUDartPoint and the
    ''' two side dart legs; the dartless drafts set it to 0 before handing it to DrawNecklineFront.
    ''' </summary>
    Private SideDartAngle As Double
    Private SideDartCenter, SideDartPt, SideTop, SideBottom As Point2d
    Private ShoulderLeftDart, ShoulderRightDart, WaistLeftDart As Point2d
    Private WaistRightDart As Point2d
    Private BChest As Double
    Private BSideWaist As Point2d
    Private FCenterHem, BCenterHem, CbHem As Point2d
    Private dpBackOffset As Point2d
    Private dpP0 As Point2d
    Private dpP1 As Point2d
    ''' <summary>
    ''' Depth starts most drafts as two thirds of udtMeas.Cf, so a Cf of 15 gives 10; the dartless
    ''' drafts then lower it, as described at CbWaist.
    ''' </summary>
    Private FChest, Depth, FWaist As Double
    Private FSideWaist, FUDartPoint As Point2d
    Private LegLength As Double
    Private CfHem As Point2d
    Private P0, P1, P2, P0Center, P1Center, P2Center, P0CenterHem, P1CenterHem, P2CenterHem As Point2d
    Private P0L, P1L, P2L, P0R, P1R, P2R As Point2d
    ''' <summary>
    ''' CbWaist is only a step in the dartless drafts. Depth - (CbWaist - 3/8) cancels the first
    ''' Depth and leaves udtMeas.Cb / 2 + 3/8 - BACKLEVELADJUSTMENT, so with a Cb of 16 the new
    ''' Depth is 8.375 less that constant, whatever Cf is. FExtension and BExtension come from
    ''' GetExtensions and go to the alternate centre front and back calls.
    ''' </summary>
    Private CbWaist, FExtension, BExtension As Double
    Private dAngle As Double
    ''' <summary>
    ''' Finished front and back lengths, used as the hem's Y coordinate. Hip points sit at
    ''' -udtSetting.HipDepth, and some subs set FrontFinLength directly to -HipDepth or -HipDepth/2;
    ''' DrawVestee overwrites it for any code that reads it later.
    ''' </summary>
    Private FrontFinLength, BackFinLength As Double
    ''' <summary>
    ''' Hip and waist widths come from GetHip and GetWaist, and the bust value from
    ''' BustCupAdjustment; the bust value is doubled wherever it raises an arm depth.
    ''' </summary>
    Private FHip, BHip, BustAdj, BWaist As Double
    Private FLDartPoint As Point2d
    ''' <summary>
    ''' CfYokePt and SsYokePt are the centre and side ends of the seam a style cuts across the body;
    ''' in the chemise drafts CfYokePt is instead the diamond's lower centre tip.
    ''' </summary>
    Private CfYokePt, SsYokePt As Point2d

    ''' <summary>
    ''' Drafts the darted flapper front. It fetches measurements and places the side bust dart
    ''' first, then applies the bust raise and draws the neckline, shoulder and armhole, adds upper
    ''' darts for the listed dart styles, and finally draws the side seam, the darts and the skirt
    ''' through DrawCollectionsSheathFrontSkirt before seams and the label. giFBodySide is set to 0
    ''' here; the right-front crossover drafts set it to RIGHTSIDE instead.
    ''' </summary>
    Friend Sub SheathFlapperFront()

        Try

            giFBodySide = 0

            ' Piece 1's layer and colour are fetched here and carried into the neckline, skirt and
            ' AddSeams calls.
            Call GetLayer(iLayerNum, colLayerColor, 1)

            ' Finished lengths follow the style through GetFinLengthByStyle; FUDartPoint from
            ' GetFrontDartPoint feeds the angle and dart calls below.
            Call GetFinLengthByStyle(FrontFinLength, BackFinLength)
            Call GetFrontDartPoint(FUDartPoint, FLDartPoint)

            Call BustCupAdjustment(BustAdj)
            Call GetChest(FChest, BChest)
            Call GetWaist(FWaist, BWaist)
            Call GetHip(FHip, BHip)
            Call GetFrontSideWaist(FChest, FWaist, FHip, FSideWaist)
            ' FArmDepth goes through CalcSheathSideBustDart before the bust raise below, so the
            ' dart and side seam points are placed first and the raise is added to the arm depth
            ' only afterwards.
            Call CalcSheathSideBustDart(SideTop, SideBottom, FSideWaist, FArmDepth, SideDartCenter, SideDartPt)

            Depth = udtMeas.Cf / 3 * 2

            ' One angle from FUDartPoint and the two side dart legs goes to both DrawNecklineFront
            ' and CalcUpperFrontDarts, so the two calls use the same dart opening.
            SideDartAngle = CalcAngle(FUDartPoint, SideTop, SideBottom)

            ' Lifts the arm depth by twice the bust cup adjustment, so an adjustment of 0.25
            ' raises it by 0.5; CalcFrontArmhole below builds the armhole from the raised point.
            FArmDepth.Y += BustAdj * 2

            Call DrawNecklineFront(SideDartAngle, FrontFinLength, BustAdj, iLayerNum, colLayerColor)
            Call CalcFrontShoulderPt(NeckPt, ShoulderPt)
            Call CalcFrontArmhole(FArmDepth, UarmMid, ArmscyeTop, LArmMid, ArmscyeBottom)

            ' Only LEVEL, MEDIUM, NOTCHED and MATCHED get CalcUpperFrontDarts; for any other dart
            ' style the draw calls receive ArmscyeTop and ArmscyeBottom exactly as
            ' CalcFrontArmhole set them.
            Select Case udtStyle.FDarts

                Case LEVEL, MEDIUM, NOTCHED, MATCHED

                    Call CalcUpperFrontDarts(NeckPt, ShoulderPt, FUDartPoint, UarmMid, LArmMid, FArmDepth, SideDartAngle, ShoulderRight, ShoulderLeft, ArmscyeTop, ArmscyeBottom)

            End Select

            Call DrawBustPt()
            Call DrawFrontShoulderLine(NeckPt, ShoulderPt, ShoulderRight, ShoulderLeft)
            Call DrawFrontArmhole(NeckPt, ShoulderPt, FChest, FArmDepth, UarmMid, ArmscyeTop, ArmscyeBottom, LArmMid)
            Call DrawSheathFrontSideseam(FArmDepth, SideTop, SideBottom, FSideWaist)
            Call DrawFrontUpperDarts(NeckPt, FUDartPoint, SideTop, SideBottom, ShoulderLeft, ShoulderRight, ArmscyeTop, ArmscyeBottom, SideDartCenter, SideDartPt, FArmDepth, FSideWaist)
            Call DrawCollectionsSheathFrontSkirt(FSideWaist, FHip, iLayerNum, colLayerColor)

            ' Allowances are added only when udtSetting.SeamAll is greater than GRAIN, the same
            ' test that guards every AddSeams, centre-seam and hem-allowance call in this module.
            If udtSetting.SeamAll > GRAIN Then Call AddSeams(iLayerNum, colLayerColor, US)

            ' The piece name goes into gsPieceName before DrawStyleText, which receives only a
            ' position and layer 100; the label sits at X -3 at the arm depth's height.
            dpP0.X = -3 : dpP0.Y = FArmDepth.Y : gsPieceName = "Front" : Call DrawStyleText(dpP0, 100)


        Catch ex As Exception

            'Code - GarviNia.933.12.1

            Dim sMethodName As String = System.Reflection.MethodBase.GetCurrentMethod.Name
            ' Reflection supplies the name of the running sub so GeneralError can report which
            ' draft failed; any exception from the helpers above skips the rest of the draft,
            ' including its seams and labels.
            Call GeneralError(sMethodName, ex)

        End Try

    End Sub

    ''' <summary>
    ''' Draws the flapper back. CalcBackArmDepth receives gdFSideseamLength, so the arm depth
    ''' depends on the value the last front draft stored there. After the armhole, the drawn
    ''' shoulder point is written back to gdpBShldPt, and the separation offset's X is kept in
    ''' gdBackXOffset. There is no Try block here, so an exception reaches the caller.
    ''' </summary>
    Friend Sub SheathFlapperBack()

        ' Sets the back side value to 0, as the fronts do with giFBodySide.
        giBBodySide = 0

        Call GetLayer(iLayerNum, colLayerColor, 2)

        Call GetFinLengthByStyle(FrontFinLength, BackFinLength)

        Call GetChest(FChest, BChest)
        Call GetWaist(FWaist, BWaist)
        Call GetHip(FHip, BHip)
        ' GetBackSideWaist fills BSideWaist from the back chest, waist and hip widths;
        ' CalcBackArmDepth and DrawSheathBackSideseam use it below.
        Call GetBackSideWaist(BChest, BWaist, BHip, BSideWaist)

        Depth = udtMeas.Cf / 3 * 2

        BArmDepth.X = -(gdBodyWidth - BChest) : BArmDepth.Y = Depth  'needed for locating back shoulder point

        ' The neckline is drawn with layer 104 and colUBack passed in directly, and GetLayer is
        ' then called again to refresh iLayerNum and colLayerColor for piece 2.
        Call DrawNecklineBack(BackFinLength, 104, colUBack)
        Call GetLayer(iLayerNum, colLayerColor, 2)

        ' Copies the global back neck and shoulder points into the working points; the shoulder
        ' line and armhole are built from these copies.
        NeckPt.X = gdpBNeckPt.X : NeckPt.Y = gdpBNeckPt.Y
        ShoulderPt.X = gdpBShldPt.X : ShoulderPt.Y = gdpBShldPt.Y

        ' CalcBackArmDepth receives the stored front side seam length and the back side waist, and
        ' may move BArmDepth; the armhole and back side seam below are built from its result
        ' rather than from the Y set just above.
        Call CalcBackArmDepth(gdFSideseamLength, BSideWaist, BArmDepth)
        Call DrawBackShoulderLine(NeckPt, ShoulderPt)
        Call CalcBackArmhole(ShoulderPt, BArmDepth, UarmMid, ArmscyeTop, LArmMid, ArmscyeBottom)
        Call DrawBackArmhole(NeckPt, ShoulderPt, BArmDepth, UarmMid, ArmscyeTop, LArmMid)

        'use drawn back shoulder point in case shoulder length adjustment was made
        gdpBShldPt.X = ShoulderPt.X
        gdpBShldPt.Y = ShoulderPt.Y

        Call DrawSheathBackSideseam(BArmDepth, BSideWaist)

        ' The offset is fetched before the skirt is drawn but applied only by SeparatePieces at
        ' the end; its X is also stored in gdBackXOffset.
        Call GetSeparatePiecesBackOffset(dpBackOffset)
        gdBackXOffset = dpBackOffset.X

        Call DrawCollectionsSheathBackSkirt(BSideWaist, BHip, iLayerNum, colLayerColor)

        If udtSetting.SeamAll > GRAIN Then Call AddSeams(iLayerNum, colLayerColor, US)

        ' The label goes half the back chest width past the arm depth point and 2 below it; an arm
        ' depth at X -11 with a BChest of 9 puts it at X -15.5.
        dpP0.X = BArmDepth.X - BChest / 2 : dpP0.Y = BArmDepth.Y - 2
        gsPieceName = "Back" : Call DrawText(dpP0, iLayerNum)
        Call SeparatePieces(iLayerNum, dpBackOffset)

    End Sub

    ''' <summary>
    ''' Dartless flapper front. The arm depth is placed udtSetting.Armdrop along the line from the
    ''' chest corner (-FChest, Depth) toward the hip width at the hem (-FHip, FrontFinLength) and
    ''' then raised 0.5, and the side waist is pinned to the waist line. gdpFArmDepth and
    ''' gdFSideseamLength are stored for the back drafts, and the neckline is drawn on layer 100
    ''' with colUFront before piece 1's layer is fetched again.
    ''' </summary>
    Friend Sub SheathFlapperNoDartsFront()

        Try

            Call GetLayer(iLayerNum, colLayerColor, 1)

            Call GetFinLengthByStyle(FrontFinLength, BackFinLength)

            Call BustCupAdjustment(BustAdj)
            Call GetChest(FChest, BChest)
            Call GetHip(FHip, BHip)
            Call GetWaist(FWaist, BWaist)
            Call GetFrontSideWaist(FChest, FWaist, FHip, FSideWaist)

            Depth = udtMeas.Cf / 3 * 2

            CbWaist = Depth + BACKLEVELADJUSTMENT - udtMeas.Cb / 2
            ' With a Cf of 15 and a Cb of 16, the first Depth is 10 and CbWaist is 2 plus
            ' BACKLEVELADJUSTMENT, so Depth becomes 8.375 minus that constant; the Cf term cancels
            ' out.
            Depth = Depth - (CbWaist - 3 / 8)

            ' This front has no side dart, so a zero angle goes to DrawNecklineFront.
            SideDartAngle = 0
            dpP0.X = -FChest : dpP0.Y = Depth
            dpP1.X = -FHip : dpP1.Y = FrontFinLength
            ' Locate walks Armdrop from dpP0 toward dpP1, so the arm depth lies on the slant from
            ' the chest corner to the hem-side hip point rather than straight below the chest.
            Call Locate(dpP0, dpP1, udtSetting.Armdrop, FArmDepth)

            FArmDepth.Y = FArmDepth.Y + 0.5
            ' Only the side waist's Y is forced onto the waist line; its X stays as
            ' GetFrontSideWaist set it.
            FSideWaist.Y = GRAIN

            ' Stored after the 0.5 raise, so other code sees the final arm depth; the side seam
            ' length is measured from the same point.
            gdpFArmDepth.X = FArmDepth.X : gdpFArmDepth.Y = FArmDepth.Y
            gdFSideseamLength = LINELENGTH(FArmDepth, FSideWaist)

            Call DrawNecklineFront(SideDartAngle, FrontFinLength, BustAdj, 100, colUFront)
            ' Piece 1's layer is fetched again after the neckline was drawn on layer 100 with
            ' colUFront.
            Call GetLayer(iLayerNum, colLayerColor, 1)
            Call CalcFrontShoulderPt(NeckPt, ShoulderPt)
            Call CalcFrontArmhole(FArmDepth, UarmMid, ArmscyeTop, LArmMid, ArmscyeBottom)
            Call DrawBustPt()
            Call DrawFrontShoulderLine(NeckPt, ShoulderPt, ShoulderRight, ShoulderLeft)
            Call DrawFrontArmhole(NeckPt, ShoulderPt, FChest, FArmDepth, UarmMid, ArmscyeTop, ArmscyeBottom, LArmMid)
            ' Stored again after the armhole calls, so gdpFArmDepth matches FArmDepth as it stands
            ' when the side seam is drawn.
            gdpFArmDepth.X = FArmDepth.X : gdpFArmDepth.Y = FArmDepth.Y
            Call DrawSheathFrontSideseam(FArmDepth, SideTop, SideBottom, FSideWaist)
            Call DrawCollectionsSheathFrontSkirt(FSideWaist, FHip, iLayerNum, colLayerColor)

            If udtSetting.SeamAll > GRAIN Then Call AddSeams(100, colUFront, US)

            ' The label sits 2 past the shoulder point's X and 4 above the lowered Depth.
            dpP0.X = ShoulderPt.X + 2 : dpP0.Y = Depth + 4
            gsPieceName = "Front" : Call DrawStyleText(dpP0, 100)


        Catch ex As Exception

            'Code - GarviNia.10.1.3.1

            Dim sMethodName As String = System.Reflection.MethodBase.GetCurrentMethod.Name
            Call GeneralError(sMethodName, ex)

        End Try

    End Sub

    ''' <summary>
    ''' Dartless deep-vee front cut into three pieces: a bodice above the vee, a side front between
    ''' the armhole and the vee, and a skirt below the yoke line at -udtSetting.LYokeDepth with a
    ''' pleat extension at the centre. The vee runs from the armscye top to a dart point moved 1
    ''' toward the side and then down to the centre yoke point, and a notch P0R on it is marked on
    ''' all three pieces. The side front and skirt are moved away with SeparatePieces after seams
    ''' and labels.
    ''' </summary>
    Friend Sub SheathDeepVeeNoDartsFront()

        ' Control point for the hip curve, set only in the shaped-waist case; for STRAIGHT the hip
        ' segment is a straight line and this point is not used.
        Dim SideHipCurvePt As Point2d

        Try

            Call GetLayer(iLayerNum, colLayerColor, 1)

            Call GetFinLengthByStyle(FrontFinLength, BackFinLength)
            Call BustCupAdjustment(BustAdj)

            Call GetFrontDartPoint(FUDartPoint, FLDartPoint)
            Call GetChest(FChest, BChest)
            Call GetHip(FHip, BHip)
            Call GetWaist(FWaist, BWaist)
            Call GetFrontSideWaist(FChest, FWaist, FHip, FSideWaist)

            ' Same Depth reduction as the other dartless fronts: after the next two statements
            ' Depth is udtMeas.Cb / 2 + 3/8 - BACKLEVELADJUSTMENT.
            Depth = udtMeas.Cf / 3 * 2

            CbWaist = Depth + BACKLEVELADJUSTMENT - udtMeas.Cb / 2
            Depth = Depth - (CbWaist - 3 / 8)

            SideDartAngle = 0

            dpP0.X = -FChest : dpP0.Y = Depth
            dpP1.X = -FHip : dpP1.Y = FrontFinLength
            ' The arm depth lies Armdrop along the slant from the chest corner to the hem-side hip
            ' point, and is raised 0.5 below.
            Call Locate(dpP0, dpP1, udtSetting.Armdrop, FArmDepth)

            FArmDepth.Y = FArmDepth.Y + 0.5
            FSideWaist.Y = GRAIN

            gdpFArmDepth.X = FArmDepth.X : gdpFArmDepth.Y = FArmDepth.Y
            gdFSideseamLength = LINELENGTH(FArmDepth, FSideWaist)

            ' The neckline goes on layer 100 with colUFront and no side dart; piece 1's layer is
            ' re-read right after.
            Call DrawNecklineFront(SideDartAngle, FrontFinLength, BustAdj, 100, colUFront)
            Call GetLayer(iLayerNum, colLayerColor, 1)
            Call CalcFrontShoulderPt(NeckPt, ShoulderPt)
            Call CalcFrontArmhole(FArmDepth, UarmMid, ArmscyeTop, LArmMid, ArmscyeBottom)

            ' Moves the vee's inner point 1 along negative X, toward the side where -FChest lies;
            ' the yoke notch and every vee line below use the moved point.
            FUDartPoint.X = FUDartPoint.X - 1

            ' The yoke seam meets the centre line at -LYokeDepth, so a yoke depth of 3 gives
            ' CfYokePt.Y = -3; CfHem is the centre point at the finished length.
            CfYokePt.X = GRAIN : CfYokePt.Y = -udtSetting.LYokeDepth
            CfHem.X = GRAIN : CfHem.Y = FrontFinLength

            ' P0R is the notch LYokeDepth along the line from CfYokePt toward the moved dart
            ' point. The bodice, side front and skirt all mark it, so the pieces can be matched
            ' along the vee.
            Call Locate(CfYokePt, FUDartPoint, udtSetting.LYokeDepth, P0R)

            ' STRAIGHT puts the yoke side, side waist, hip and hem all under the arm depth, giving
            ' a vertical side. Any other fit moves the yoke side, hip and hem out to -FHip and
            ' gives the hip segment a curve control point.
            Select Case udtStyle.WaistFit

                Case STRAIGHT
                    SsYokePt.X = FArmDepth.X
                    FSideWaist.X = FArmDepth.X
                    FSideHip.X = FArmDepth.X
                    FSideHem.X = FArmDepth.X

                Case Else
                    SsYokePt.X = -FHip
                    FSideHem.X = SsYokePt.X
                    FSideHip.X = -FHip
                    SideHipCurvePt.X = FSideHip.X

            End Select

            ' These heights apply to both fits: the yoke side is level with CfYokePt, the hip sits
            ' at -HipDepth with its curve control 1/4 above, and the hem sits at FrontFinLength.
            SsYokePt.Y = -udtSetting.LYokeDepth
            FSideHip.Y = -udtSetting.HipDepth
            SideHipCurvePt.Y = FSideHip.Y + 1 / 4
            FSideHem.Y = FrontFinLength

            ' Bodice outline: the centre line from neck to yoke, the shoulder, the upper armhole,
            ' and the vee from the armscye top through the dart point to the centre yoke point.
            Call DrawBustPt()
            Call DrawCF(CfNeckPt, CfYokePt)
            Call DrawFrontShoulderLine(NeckPt, ShoulderPt, ShoulderRight, ShoulderLeft)
            Call AddArcBP(ShoulderPt, UarmMid, ArmscyeTop)
            Call AddLineBP(ArmscyeTop, FUDartPoint)
            Call AddLineBP(FUDartPoint, CfYokePt)
            Call CircleMarking(P0R)
            If udtSetting.SeamAll > GRAIN Then Call DrawDiagonalCenterSeams(CfYokePt, udtSetting.SeamAll, False, 45, HALFSM)

            ' Side front, drawn after GetLayer 7: the lower armhole, the vee from the armscye
            ' bottom to the dart point and on to the notch, the yoke line from the side, and the
            ' side seam with a diamond marking at the waist and a filled rectangle at the hip.
            Call GetLayer(iLayerNum, colLayerColor, 7)
            Call AddArcBP(ArmscyeBottom, LArmMid, FArmDepth)
            Call AddLineBP(ArmscyeBottom, FUDartPoint)
            Call AddLineBP(FUDartPoint, P0R)
            Call AddLineBP(SsYokePt, P0R)
            Call CircleMarking(P0R)
            Call AddLineBP(FArmDepth, FSideWaist)
            Call DrawDiamondMarking(FSideWaist)

            ' The hip segment follows the same fit choice as the points: a straight line for
            ' STRAIGHT, otherwise an arc through SideHipCurvePt.
            Select Case udtStyle.WaistFit

                Case STRAIGHT
                    Call AddLineBP(FSideWaist, FSideHip)

                Case Else
                    Call AddArcBP(FSideWaist, SideHipCurvePt, FSideHip)

            End Select

            Call FilledRectangleMarking(FSideHip)

            ' Skirt below the yoke, drawn after GetLayer 3: the centre line to the hem, the yoke
            ' edge through the notch, and the side from the yoke down to FSideHem.
            Call GetLayer(iLayerNum, colLayerColor, 3)
            Call DrawCF(CfYokePt, CfHem)
            Call AddLineBP(P0R, CfYokePt)
            Call AddLineBP(SsYokePt, P0R)
            Call CircleMarking(P0R)
            Call AddLineBP(SsYokePt, FSideHem)
            Call FilledRectangleMarking(FSideHip)

            ' Pleat extension: a line PleatWidth out from the centre at yoke level, then down to
            ' the hem, so a PleatWidth of 2 puts its edge at X 2. gdpCfHem is set to the foot of
            ' that line before SkirtFrontHemShapes runs, so the hem is drawn from the extension's
            ' edge instead of from CfHem.
            dpP0.X = udtSetting.PleatWidth : dpP0.Y = CfYokePt.Y
            Call AddLineBP(CfYokePt, dpP0)
            gdpCfHem.X = dpP0.X : gdpCfHem.Y = CfHem.Y
            Call AddLineBP(dpP0, gdpCfHem)

            Call SkirtFrontHemShapes(gdpCfHem, FSideHem)

            ' Runs only after gdpCfHem has been set to the extension's foot.
            If udtSetting.SeamAll > GRAIN Then Call FinishCfHemAllowance(True)

            ' Seams go on the three layers the pieces are labelled on: 100 for the bodice, 102 for
            ' the side front and 101 for the skirt.
            If udtSetting.SeamAll > GRAIN Then Call AddSeams(100, colUFront, US)
            If udtSetting.SeamAll > GRAIN Then Call AddSeams(102, colUSFront, US)
            If udtSetting.SeamAll > GRAIN Then Call AddSeams(101, colUCFront, US)

            dpP0.X = -3 : dpP0.Y = FArmDepth.Y
            gsPieceName = "Front" : Call DrawStyleText(dpP0, 100)
            dpP0.X = FArmDepth.X + 2 : dpP0.Y = FArmDepth.Y - 1
            gsPieceName = "Side Front" : Call DrawText(dpP0, 102)
            dpP0.X = SsYokePt.X + 3 : dpP0.Y = SsYokePt.Y - 2
            gsPieceName = "Skirt Front" : Call DrawText(dpP0, 101)
            ' The side front moves 3 along negative X and the skirt moves by (-2, -5); the bodice
            ' stays in place.
            dpP0.X = -3 : dpP0.Y = GRAIN
            Call SeparatePieces(102, dpP0)
            dpP0.X = -2 : dpP0.Y = -5
            Call SeparatePieces(101, dpP0)

        Catch ex As Exception

            'Code - GarviNia.10.3.5.4

            Dim sMethodName As String = System.Reflection.MethodBase.GetCurrentMethod.Name
            Call GeneralError(sMethodName, ex)

        End Try

    End Sub

    ''' <summary>
    ''' Darted deep-vee front with the same three-piece layout as the dartless version, plus the
    ''' side bust dart, bust raise and upper darts of the darted fronts. The upper darts are
    ''' calculated after the dart point has moved 1 toward the side, so they use the moved point.
    ''' Lengths come from GetSkirtFinLength and the centre neck from GetCfNeckPoint, and
    ''' gdFSideseamLength is stored after the fit case has placed the side waist.
    ''' </summary>
    Friend Sub SheathDeepVeeFront()

        Dim SideHipCurvePt As Point2d

        Try

            giFBodySide = 0

            Call GetLayer(iLayerNum, colLayerColor, 1)

            ' Lengths come from GetSkirtFinLength here, not from GetFinLengthByStyle as in the
            ' dartless deep vee.
            Call GetSkirtFinLength(FrontFinLength, BackFinLength, SideFrontFinLength, SideBackFinLength)

            Call GetFrontDartPoint(FUDartPoint, FLDartPoint)
            Call GetCfNeckPoint(CfNeckPt)
            Call BustCupAdjustment(BustAdj)

            Call GetChest(FChest, BChest)
            Call GetWaist(FWaist, BWaist)
            Call GetHip(FHip, BHip)
            Call GetFrontSideWaist(FChest, FWaist, FHip, FSideWaist)
            ' The side dart is placed before the bust raise, as in the other darted fronts.
            Call CalcSheathSideBustDart(SideTop, SideBottom, FSideWaist, FArmDepth, SideDartCenter, SideDartPt)

            Depth = udtMeas.Cf / 3 * 2

            SideDartAngle = CalcAngle(FUDartPoint, SideTop, SideBottom)

            FArmDepth.Y += BustAdj * 2

            Call DrawNecklineFront(SideDartAngle, FrontFinLength, BustAdj, iLayerNum, colLayerColor)
            Call CalcFrontShoulderPt(NeckPt, ShoulderPt)
            Call CalcFrontArmhole(FArmDepth, UarmMid, ArmscyeTop, LArmMid, ArmscyeBottom)

            ' The point moves after CalcFrontArmhole but before CalcUpperFrontDarts, so the upper
            ' darts start from the shifted point while the armhole does not.
            FUDartPoint.X = FUDartPoint.X - 1

            CfYokePt.X = GRAIN : CfYokePt.Y = -udtSetting.LYokeDepth
            CfHem.X = GRAIN : CfHem.Y = FrontFinLength

            Call Locate(CfYokePt, FUDartPoint, udtSetting.LYokeDepth, P0R)
            ' Upper darts are calculated for every dart style here; unlike the flapper front,
            ' there is no FDarts check.
            Call CalcUpperFrontDarts(NeckPt, ShoulderPt, FUDartPoint, UarmMid, LArmMid, FArmDepth, SideDartAngle, ShoulderRight, ShoulderLeft, ArmscyeTop, ArmscyeBottom)


            Select Case udtStyle.WaistFit

                Case STRAIGHT

                    SsYokePt.X = FArmDepth.X
                    FSideWaist.X = FArmDepth.X
                    FSideHip.X = FArmDepth.X
                    FSideHem.X = FArmDepth.X

                Case Else

                    SsYokePt.X = -FHip
                    FSideHem.X = SsYokePt.X
                    FSideHip.X = -FHip
                    SideHipCurvePt.X = FSideHip.X

            End Select

            SsYokePt.Y = -udtSetting.LYokeDepth
            FSideHip.Y = -udtSetting.HipDepth
            SideHipCurvePt.Y = FSideHip.Y + 1 / 4
            FSideHem.Y = FrontFinLength

            ' Measured after the fit case, so for STRAIGHT, where FSideWaist.X equals FArmDepth.X,
            ' the length is the plain vertical drop from arm depth to waist.
            gdFSideseamLength = LINELENGTH(FArmDepth, FSideWaist)

            Call DrawBustPt()
            Call DrawCF(CfNeckPt, CfYokePt)
            Call DrawFrontShoulderLine(NeckPt, ShoulderPt, ShoulderRight, ShoulderLeft)
            Call AddArcBP(ShoulderPt, UarmMid, ArmscyeTop)
            Call AddLineBP(ArmscyeTop, FUDartPoint)
            Call AddLineBP(FUDartPoint, CfYokePt)
            Call CircleMarking(P0R)
            If udtSetting.SeamAll > GRAIN Then Call DrawDiagonalCenterSeams(CfYokePt, udtSetting.SeamAll, False, 45, HALFSM)

            Call GetLayer(iLayerNum, colLayerColor, 7)
            Call AddArcBP(ArmscyeBottom, LArmMid, FArmDepth)
            Call AddLineBP(ArmscyeBottom, FUDartPoint)
            Call AddLineBP(FUDartPoint, P0R)
            Call AddLineBP(SsYokePt, P0R)
            Call CircleMarking(P0R)
            Call AddLineBP(FArmDepth, FSideWaist)
            Call DrawDiamondMarking(FSideWaist)

            Select Case udtStyle.WaistFit

                Case STRAIGHT
                    Call AddLineBP(FSideWaist, FSideHip)

                Case Else
                    Call AddArcBP(FSideWaist, SideHipCurvePt, FSideHip)

            End Select

            Call FilledRectangleMarking(FSideHip)

            Call GetLayer(iLayerNum, colLayerColor, 3)
            Call DrawCF(CfYokePt, CfHem)
            Call AddLineBP(P0R, CfYokePt)
            Call AddLineBP(SsYokePt, P0R)
            Call CircleMarking(P0R)
            Call AddLineBP(SsYokePt, FSideHem)
            Call FilledRectangleMarking(FSideHip)

            dpP0.X = udtSetting.PleatWidth : dpP0.Y = CfYokePt.Y
            Call AddLineBP(CfYokePt, dpP0)
            gdpCfHem.X = dpP0.X : gdpCfHem.Y = CfHem.Y
            Call AddLineBP(dpP0, gdpCfHem)

            ' The hem is drawn from the pleat extension's foot, stored in gdpCfHem above, to the
            ' side hem.
            Call SkirtFrontHemShapes(gdpCfHem, FSideHem)

            If udtSetting.SeamAll > GRAIN Then Call FinishCfHemAllowance(True)

            If udtSetting.SeamAll > GRAIN Then Call AddSeams(100, colUFront, US)
            If udtSetting.SeamAll > GRAIN Then Call AddSeams(102, colUSFront, US)
            If udtSetting.SeamAll > GRAIN Then Call AddSeams(101, colUCFront, US)

            dpP0.X = -3 : dpP0.Y = FArmDepth.Y
            gsPieceName = "Front" : Call DrawStyleText(dpP0, 100)
            dpP0.X = FArmDepth.X + 2 : dpP0.Y = FArmDepth.Y - 1
            gsPieceName = "Side Front" : Call DrawText(dpP0, 102)
            dpP0.X = SsYokePt.X + 3 : dpP0.Y = SsYokePt.Y - 2
            gsPieceName = "Skirt Front" : Call DrawText(dpP0, 101)
            dpP0.X = -3 : dpP0.Y = GRAIN
            Call SeparatePieces(102, dpP0)
            dpP0.X = -2 : dpP0.Y = -5
            Call SeparatePieces(101, dpP0)

        Catch ex As Exception

            'Code - GarviNia.10.3.5.4

            Dim sMethodName As String = System.Reflection.MethodBase.GetCurrentMethod.Name
            Call GeneralError(sMethodName, ex)

        End Try

    End Sub

    ''' <summary>
    ''' Dartless front with a pie-wedge insert. Three centre points lie 4 above, level with and 4
    ''' below the dart point. Each joins FUDartPoint by a straight line and a shallow arc, giving an
    ''' upper wedge, a lower wedge and a skirt front below. For the DRESSLENGTH length the finished
    ''' length comes from GetDressWaistLength and the bodice is moved too; for any other length
    ''' GetSkirtFinLength is used and only the wedges and skirt move.
    ''' </summary>
    Friend Sub SheathDecoPieWedgeFront()

        Try

            Dim d As Double

            ' DRESSLENGTH takes its length from GetDressWaistLength; every other bodice length
            ' uses the finished skirt length.
            Select Case udtStyle.ULength

                Case DRESSLENGTH
                    Call GetDressWaistLength(FrontFinLength, BackFinLength)

                Case Else
                    Call GetSkirtFinLength(FrontFinLength, BackFinLength, SideFrontFinLength, SideBackFinLength)

            End Select

            Call GetLayer(iLayerNum, colLayerColor, 1)

            Call GetFrontDartPoint(FUDartPoint, FLDartPoint)
            Call BustCupAdjustment(BustAdj)

            Call GetChest(FChest, BChest)
            Call GetHip(FHip, BHip)
            Call GetWaist(FWaist, BWaist)

            Call GetCfNeckPoint(CfNeckPt)

            Depth = udtMeas.Cf / 3 * 2

            CbWaist = Depth + BACKLEVELADJUSTMENT - udtMeas.Cb / 2
            ' Depth is reduced as in the other dartless fronts, to udtMeas.Cb / 2 + 3/8 -
            ' BACKLEVELADJUSTMENT.
            Depth = Depth - (CbWaist - 3 / 8)

            SideDartAngle = 0
            dpP0.X = -FChest : dpP0.Y = Depth
            dpP1.X = -FHip : dpP1.Y = FrontFinLength
            Call Locate(dpP0, dpP1, udtSetting.Armdrop, FArmDepth)
            ' STRAIGHT keeps the side waist under the arm depth; other fits put it 0.75 inside the
            ' hip width, so an FHip of 10 gives X -9.25.
            Select Case udtStyle.WaistFit
                Case STRAIGHT
                    FSideWaist.X = FArmDepth.X
                Case Else
                    FSideWaist.X = -(FHip - 0.75)
            End Select
            FArmDepth.Y = FArmDepth.Y + 0.5
            FSideWaist.Y = GRAIN

            ' Measured after both the 0.5 raise and the waist placement.
            gdFSideseamLength = LINELENGTH(FArmDepth, FSideWaist)

            Call DrawNecklineFront(SideDartAngle, FrontFinLength, BustAdj, 100, colUFront)
            Call GetLayer(iLayerNum, colLayerColor, 1)
            Call CalcFrontShoulderPt(NeckPt, ShoulderPt)
            Call CalcFrontArmhole(FArmDepth, UarmMid, ArmscyeTop, LArmMid, ArmscyeBottom)

            ' Wedge half-height: the centre points sit 4 above, level with and 4 below the dart
            ' point, so a dart point at Y 5 gives 9, 5 and 1.
            d = 4

            P0R.X = GRAIN : P0R.Y = FUDartPoint.Y + d
            P1R.X = GRAIN : P1R.Y = FUDartPoint.Y
            P2R.X = GRAIN : P2R.Y = FUDartPoint.Y - d
            CfHem.X = GRAIN : CfHem.Y = FrontFinLength

            Call DrawFrontShoulderLine(NeckPt, ShoulderPt, ShoulderRight, ShoulderLeft)
            Call DrawFrontArmhole(NeckPt, ShoulderPt, FChest, FArmDepth, UarmMid, ArmscyeTop, ArmscyeBottom, LArmMid)
            ' The bodice centre runs from the neck down to the top wedge point, and an arc carries
            ' its lower edge from there to the dart point through a control 0.25 toward the side
            ' at P0R's height.
            Call AddLineBP(CfNeckPt, P0R)
            dpP0.X = -0.25 : dpP0.Y = P0R.Y
            Call AddArcBP(P0R, dpP0, FUDartPoint)
            ' SsYokePt is the side point level with the dart point; the bodice's lower edge
            ' continues from the dart point to it, and the side seam comes down from the arm depth
            ' to meet it.
            SsYokePt.X = FArmDepth.X : SsYokePt.Y = FUDartPoint.Y
            Call AddLineBP(FUDartPoint, SsYokePt)
            Call AddLineBP(FArmDepth, SsYokePt)

            ' Upper wedge, drawn after GetLayer 7: the centre from P0R to P1R, the same upper arc
            ' as the bodice, and a straight line from P1R back to the dart point.
            Call GetLayer(iLayerNum, colLayerColor, 7)
            Call AddLineBP(P0R, P1R)
            dpP0.X = -0.25 : dpP0.Y = P0R.Y
            Call AddArcBP(P0R, dpP0, FUDartPoint)
            Call AddLineBP(P1R, FUDartPoint)

            ' Lower wedge, drawn after GetLayer 5: the centre from P1R to P2R, the straight line
            ' it shares with the upper wedge, and a lower arc from P2R to the dart point.
            Call GetLayer(iLayerNum, colLayerColor, 5)
            Call AddLineBP(P1R, P2R)
            dpP0.X = -0.25 : dpP0.Y = P2R.Y
            Call AddArcBP(P2R, dpP0, FUDartPoint)
            Call AddLineBP(P1R, FUDartPoint)

            ' Skirt front, drawn after GetLayer 3: an alternate centre front from P2R to the
            ' finished length on layer 101, the lower arc, the line from the dart point to
            ' SsYokePt, and the side from there to the side waist. DrawCollectionsSheathFrontSkirt
            ' then adds the skirt.
            Call GetLayer(iLayerNum, colLayerColor, 3)
            Call DrawAlternateCenterFront(P2R, FrontFinLength, GRAIN, 101, colUCFront)
            dpP0.X = -0.25 : dpP0.Y = P2R.Y
            Call AddArcBP(P2R, dpP0, FUDartPoint)
            Call AddLineBP(FUDartPoint, SsYokePt)
            Call AddLineBP(SsYokePt, FSideWaist)

            Call DrawCollectionsSheathFrontSkirt(FSideWaist, FHip, iLayerNum, colLayerColor)

            If udtSetting.SeamAll > GRAIN Then Call AddSeams(100, colUFront, US)
            If udtSetting.SeamAll > GRAIN Then Call AddSeams(102, colUSFront, US)
            If udtSetting.SeamAll > GRAIN Then Call AddSeams(103, colUSSFront, US)
            If udtSetting.SeamAll > GRAIN Then Call AddSeams(101, colUCFront, US)

            dpP0.X = -4 : dpP0.Y = P0R.Y + 2
            gsPieceName = "Front" : Call DrawStyleText(dpP0, 100)
            dpP0.X = -2 : dpP0.Y = P0R.Y - 1
            gsPieceName = "Upper Wedge" : Call DrawText(dpP0, 102)
            dpP0.X = -2 : dpP0.Y = P1R.Y - 1
            gsPieceName = "Lower Wedge" : Call DrawText(dpP0, 103)
            dpP0.X = -2 : dpP0.Y = P2R.Y - 4
            gsPieceName = "Skirt Front" : Call DrawText(dpP0, 101)

            ' For DRESSLENGTH the bodice on layer 100 moves up 6, the wedges move by (4, 4) and
            ' (4, 2), and the skirt stays. For other lengths the bodice stays, and the wedges and
            ' skirt move down to Y -2, -4 and -6.
            Select Case udtStyle.ULength

                Case DRESSLENGTH

                    dpP0.X = GRAIN : dpP0.Y = 6
                    Call SeparatePieces(100, dpP0)

                    dpP0.X = 4 : dpP0.Y = 4
                    Call SeparatePieces(102, dpP0)

                    dpP0.X = 4 : dpP0.Y = 2
                    Call SeparatePieces(103, dpP0)

                    dpP0.X = GRAIN : dpP0.Y = GRAIN
                    Call SeparatePieces(101, dpP0)

                Case Else

                    dpP0.X = 4 : dpP0.Y = -2
                    Call SeparatePieces(102, dpP0)

                    dpP0.X = 4 : dpP0.Y = -4
                    Call SeparatePieces(103, dpP0)

                    dpP0.X = GRAIN : dpP0.Y = -6
                    Call SeparatePieces(101, dpP0)

            End Select

        Catch ex As Exception

            'Code - GarviNia.10.3.5.4

            Dim sMethodName As String = System.Reflection.MethodBase.GetCurrentMethod.Name
            Call GeneralError(sMethodName, ex)

        End Try

    End Sub

    ''' <summary>
    ''' Darted front cut into a bodice and six slanted bands. Centre points step down from the
    ''' centre neck, and side points step down from the waist line by the same amounts, so every
    ''' band seam drops equally from centre to side and the seams run parallel. Bands 1, 3 and 5 use
    ''' layers 108, 109 and 110 set directly on gActiveCAD, while bands 2, 4 and 6 use GetLayer 7, 5
    ''' and 3. Each band gets its own centre seam calls, label and SeparatePieces offset.
    ''' </summary>
    Friend Sub SheathChevronFront()

        ' fWidth is each band's height, and fSpacing multiplies it into the gap before the next
        ' band; 2 and 2.5 give a gap of 5.
        Dim fWidth, fSpacing As Double

        fWidth = 2
        fSpacing = 2.5

        Try

            giFBodySide = 0

            Call GetLayer(iLayerNum, colLayerColor, 1)

            Call GetSkirtFinLength(FrontFinLength, BackFinLength, SideFrontFinLength, SideBackFinLength)
            ' Fills CfHem, FSideHip and FSideHem; FSideHip is reset and FSideHem's X replaced
            ' further down, so only CfHem and FSideHem's Y keep this call's values.
            Call CalcFrontSkirtHemline(CfHem, FSideHip, FSideHem)
            Call GetFrontDartPoint(FUDartPoint, FLDartPoint)
            Call GetCfNeckPoint(CfNeckPt)

            Call BustCupAdjustment(BustAdj)
            Call GetChest(FChest, BChest)
            Call GetWaist(FWaist, BWaist)
            Call GetHip(FHip, BHip)
            Call GetFrontSideWaist(FChest, FWaist, FHip, FSideWaist)
            Call CalcSheathSideBustDart(SideTop, SideBottom, FSideWaist, FArmDepth, SideDartCenter, SideDartPt)
            SideDartAngle = CalcAngle(FUDartPoint, SideTop, SideBottom)
            FArmDepth.Y += BustAdj * 2

            ' The hip sits at the hip width and -HipDepth; CfWaistPt takes the centre neck's X on
            ' the waist line.
            FSideHip.X = -FHip : FSideHip.Y = -udtSetting.HipDepth
            CfWaistPt.X = CfNeckPt.X : CfWaistPt.Y = GRAIN

            Call DrawNecklineFront(SideDartAngle, FrontFinLength, BustAdj, iLayerNum, colLayerColor)
            Call CalcFrontShoulderPt(NeckPt, ShoulderPt)
            Call CalcFrontArmhole(FArmDepth, UarmMid, ArmscyeTop, LArmMid, ArmscyeBottom)

            ' Upper darts are calculated for every dart style here.
            Call CalcUpperFrontDarts(NeckPt, ShoulderPt, FUDartPoint, UarmMid, LArmMid, FArmDepth, SideDartAngle, ShoulderRight, ShoulderLeft, ArmscyeTop, ArmscyeBottom)

            ' The side waist and hem move under the arm depth, so every band's side edge is
            ' vertical.
            FSideWaist.X = FArmDepth.X : FSideHem.X = FArmDepth.X

            ' Stores the global arm depth after the bust raise.
            gdpFArmDepth.X = FArmDepth.X : gdpFArmDepth.Y = FArmDepth.Y

            ' For a centre neck at Y c, the centre points fall at c-2, c-7, c-9, c-14 and c-16.
            ' The side points start at GRAIN and step to 2, 7, 9, 14 and 16 below it. Each seam
            ' therefore drops from centre to side by the same amount, the centre neck's height
            ' above GRAIN.
            P0L.X = FArmDepth.X : P0L.Y = GRAIN
            P0Center.X = GRAIN : P0Center.Y = CfNeckPt.Y - fWidth
            P0.X = FArmDepth.X : P0.Y = P0L.Y - fWidth
            P1R.X = GRAIN : P1R.Y = P0Center.Y - fWidth * fSpacing
            P1Center.X = GRAIN : P1Center.Y = P1R.Y - fWidth
            P2R.X = GRAIN : P2R.Y = P1Center.Y - fWidth * fSpacing
            P2Center.X = GRAIN : P2Center.Y = P2R.Y - fWidth
            P1L.X = FArmDepth.X : P1L.Y = P0.Y - fWidth * fSpacing
            P1.X = FArmDepth.X : P1.Y = P1L.Y - fWidth
            P2L.X = FArmDepth.X : P2L.Y = P1.Y - fWidth * fSpacing
            P2.X = FArmDepth.X : P2.Y = P2L.Y - fWidth

            Call GetLayer(iLayerNum, colLayerColor, 1)
            Call DrawFrontShoulderLine(NeckPt, ShoulderPt, ShoulderRight, ShoulderLeft)
            Call DrawFrontArmhole(NeckPt, ShoulderPt, FChest, FArmDepth, UarmMid, ArmscyeTop, ArmscyeBottom, LArmMid)
            Call DrawFrontUpperDarts(NeckPt, FUDartPoint, SideTop, SideBottom, ShoulderLeft, ShoulderRight, ArmscyeTop, ArmscyeBottom, SideDartCenter, SideDartPt, FArmDepth, FSideWaist)
            ' The bodice's side runs from the arm depth down to P0L on the waist line, and its
            ' lower edge runs from P0L back up to the centre neck; that edge is also the top seam
            ' of band 1.
            Call AddLineBP(FArmDepth, P0L)
            Call AddLineBP(CfNeckPt, P0L)

            ' Band 1 uses layer 108 with colLFront, set straight through gActiveCAD instead of
            ' through GetLayer; bands 3 and 5 do the same with 109 and 110.
            gActiveCAD.SetLayer(NULLVALUE, 108)
            gActiveCAD.SetColor(NULLVALUE, colLFront)
            Call DrawCF(CfNeckPt, P0Center)
            Call AddLineBP(CfNeckPt, P0L)
            Call AddLineBP(P0Center, P0)
            Call AddLineBP(P0, P0L)

            ' Every band repeats this pair of centre seam calls at its upper and lower centre
            ' points, flagged True and False for the two ends; all use 1.5 as the last argument
            ' except the hem end of the last band.
            If udtSetting.SeamAll > GRAIN Then Call DrawVerticalCenterSeams(CfNeckPt, udtSetting.SeamAll, True, 1.5)
            If udtSetting.SeamAll > GRAIN Then Call DrawVerticalCenterSeams(P0Center, udtSetting.SeamAll, False, 1.5)

            Call GetLayer(iLayerNum, colLayerColor, 7)
            Call DrawCF(P0Center, P1R)
            Call AddLineBP(P0Center, P0)
            Call AddLineBP(P1R, P1L)
            Call AddLineBP(P0, P1L)
            If udtSetting.SeamAll > GRAIN Then Call DrawVerticalCenterSeams(P1R, udtSetting.SeamAll, False, 1.5)
            If udtSetting.SeamAll > GRAIN Then Call DrawVerticalCenterSeams(P0Center, udtSetting.SeamAll, True, 1.5)

            gActiveCAD.SetLayer(NULLVALUE, 109)
            gActiveCAD.SetColor(NULLVALUE, colLSFront)
            Call DrawCF(P1R, P1Center)
            Call AddLineBP(P1R, P1L)
            Call AddLineBP(P1Center, P1)
            Call AddLineBP(P1L, P1)
            If udtSetting.SeamAll > GRAIN Then Call DrawVerticalCenterSeams(P1R, udtSetting.SeamAll, True, 1.5)
            If udtSetting.SeamAll > GRAIN Then Call DrawVerticalCenterSeams(P1Center, udtSetting.SeamAll, False, 1.5)

            Call GetLayer(iLayerNum, colLayerColor, 5)
            Call DrawCF(P1Center, P2R)
            Call AddLineBP(P1Center, P1)
            Call AddLineBP(P2R, P2L)
            Call AddLineBP(P1, P2L)
            If udtSetting.SeamAll > GRAIN Then Call DrawVerticalCenterSeams(P2R, udtSetting.SeamAll, False, 1.5)
            If udtSetting.SeamAll > GRAIN Then Call DrawVerticalCenterSeams(P1Center, udtSetting.SeamAll, True, 1.5)

            gActiveCAD.SetLayer(NULLVALUE, 110)
            gActiveCAD.SetColor(NULLVALUE, colLSSFront)
            Call DrawCF(P2R, P2Center)
            Call AddLineBP(P2R, P2L)
            Call AddLineBP(P2Center, P2)
            Call AddLineBP(P2L, P2)
            If udtSetting.SeamAll > GRAIN Then Call DrawVerticalCenterSeams(P2R, udtSetting.SeamAll, True, 1.5)
            If udtSetting.SeamAll > GRAIN Then Call DrawVerticalCenterSeams(P2Center, udtSetting.SeamAll, False, 1.5)

            Call GetLayer(iLayerNum, colLayerColor, 3)
            ' Band 6 runs to CfHem, and its hem-end centre seam call uses udtSetting.HemWidth and
            ' NOHEMALLOWANCE in place of SeamAll and 1.5.
            Call DrawCF(P2Center, CfHem)
            Call AddLineBP(P2Center, P2)
            Call AddLineBP(P2, FSideHem)
            Call SkirtFrontHemShapes(CfHem, FSideHem)
            If udtSetting.SeamAll > GRAIN Then Call DrawVerticalCenterSeams(P2Center, udtSetting.SeamAll, True, 1.5)
            If udtSetting.SeamAll > GRAIN Then Call DrawVerticalCenterSeams(CfHem, udtSetting.HemWidth, False, NOHEMALLOWANCE)

            ' Measured from the arm depth to the side waist moved under it, so the length is the
            ' vertical drop from arm depth to the waist line.
            gdFSideseamLength = LINELENGTH(FArmDepth, FSideWaist)

            ' Seams cover all seven layers that the bodice and the six bands are labelled on.
            If udtSetting.SeamAll > GRAIN Then Call AddSeams(100, colUFront, US)
            If udtSetting.SeamAll > GRAIN Then Call AddSeams(102, colUSFront, US)
            If udtSetting.SeamAll > GRAIN Then Call AddSeams(103, colUSSFront, US)
            If udtSetting.SeamAll > GRAIN Then Call AddSeams(101, colUCFront, US)

            If udtSetting.SeamAll > GRAIN Then Call AddSeams(109, colLSFront, US)
            If udtSetting.SeamAll > GRAIN Then Call AddSeams(110, colLSSFront, US)
            If udtSetting.SeamAll > GRAIN Then Call AddSeams(108, colLFront, US)


            ' Section names go on the band layers in top-to-bottom order: 108, 102, 109, 103, 110,
            ' 101.
            dpP0.X = -4 : dpP0.Y = FArmDepth.Y + 2
            gsPieceName = "Front" : Call DrawStyleText(dpP0, 100)
            dpP0.X = -2 : dpP0.Y = CfNeckPt.Y - 1.5
            gsPieceName = "Section 1" : Call DrawText(dpP0, 108)
            dpP0.X = -2 : dpP0.Y = P0Center.Y - 2
            gsPieceName = "Section 2" : Call DrawText(dpP0, 102)
            dpP0.X = -2 : dpP0.Y = P1R.Y - 1.5
            gsPieceName = "Section 3" : Call DrawText(dpP0, 109)
            dpP0.X = -2 : dpP0.Y = P1Center.Y - 2
            gsPieceName = "Section 4" : Call DrawText(dpP0, 103)
            dpP0.X = -2 : dpP0.Y = P2R.Y - 1.5
            gsPieceName = "Section 5" : Call DrawText(dpP0, 110)
            dpP0.X = -2 : dpP0.Y = P2L.Y - 1
            gsPieceName = "Section 6" : Call DrawText(dpP0, 101)

            ' Each band moves straight down, 5 further than the band above, from -5 for Section 1
            ' to -30 for Section 6.
            dpP0.X = GRAIN : dpP0.Y = -5
            Call SeparatePieces(108, dpP0)
            dpP0.X = GRAIN : dpP0.Y = -10
            Call SeparatePieces(102, dpP0)
            dpP0.X = GRAIN : dpP0.Y = -15
            Call SeparatePieces(109, dpP0)
            dpP0.X = GRAIN : dpP0.Y = -20
            Call SeparatePieces(103, dpP0)
            dpP0.X = GRAIN : dpP0.Y = -25
            Call SeparatePieces(110, dpP0)
            dpP0.X = GRAIN : dpP0.Y = -30
            Call SeparatePieces(101, dpP0)

        Catch ex As Exception

            'Code - GarviNia.10.3.1.5

            Dim sMethodName As String = System.Reflection.MethodBase.GetCurrentMethod.Name
            Call GeneralError(sMethodName, ex)

        End Try

    End Sub

    ''' <summary>
    ''' Small strap front for the deep plunge. The neck and shoulder ends sit 1/2 either side of the
    ''' midpoint of the global shoulder line from gdpFShldPt to gdpFNeckPt, making a strap 1 long,
    ''' and gdFShLth is set to that 1. The piece runs from a centre neck at (GRAIN, GRAIN) down to
    ''' -LYokeDepth, with an arm depth at the chest width and Y 2, and gdFStWaistLen records its
    ''' bottom edge.
    ''' </summary>
    Friend Sub SheathDeepPlungeFront()

        Try

            Call GetLayer(iLayerNum, colLayerColor, 1)

            Call GetChest(FChest, BChest)
            ' The neckline and the neck and shoulder globals are computed before the strap is
            ' placed on them.
            Call CalcNeckline()
            Call CalcNeckShoulderPoints(GRAIN)

            FArmDepth.X = -FChest
            FArmDepth.Y = 2

            CfNeckPt.X = GRAIN
            CfNeckPt.Y = GRAIN

            CfHem.X = GRAIN
            CfHem.Y = -udtSetting.LYokeDepth

            FSideHem.X = FArmDepth.X
            FSideHem.Y = CfHem.Y

            ' Stores the hem's centre point in the global gdpCfHem.
            gdpCfHem.X = CfHem.X
            gdpCfHem.Y = CfHem.Y

            ' LocateMid gives the shoulder line's midpoint, and the two Locate calls step 1/2 from
            ' it toward each end, so the strap is centred on the shoulder.
            Call LocateMid(gdpFShldPt, gdpFNeckPt, P0)
            Call Locate(P0, gdpFNeckPt, 1 / 2, NeckPt)
            Call Locate(P0, gdpFShldPt, 1 / 2, ShoulderPt)

            gdFShLth = 1

            gdFSideseamLength = LINELENGTH(FArmDepth, FSideWaist)

            Call DrawBustPt()
            Call Locate(NeckPt, ShoulderPt, 1 / 4, P0)
            Call LinePt(NeckPt, P0, 1 / 4, gdRAngle, P0)
            ' The neck arc's control at (GRAIN, 1/4) carries the neckline from the strap's neck
            ' end into CfNeckPt.
            dpP0.X = GRAIN
            dpP0.Y = 1 / 4

            Call AddArcBP(NeckPt, dpP0, CfNeckPt)
            Call DrawDiamondMarking(CfNeckPt)
            Call AddLineBP(CfNeckPt, CfHem)
            Call AddLineBP(NeckPt, ShoulderPt)
            ' The armhole arc's control sits 1/8 toward the centre and 1 below the strap's
            ' shoulder end.
            dpP0.X = ShoulderPt.X + 1 / 8
            dpP0.Y = ShoulderPt.Y - 1
            Call AddArcBP(ShoulderPt, dpP0, FArmDepth)
            Call AddLineBP(FArmDepth, FSideHem)
            Call AddLineBP(CfHem, FSideHem)

            ' Records the bottom edge, from side hem to centre hem, as gdFStWaistLen; the back
            ' stores its own edge as gdBStWaistLen.
            gdFStWaistLen = LINELENGTH(FSideHem, CfHem)

            If udtSetting.SeamAll > GRAIN Then Call AddSeams(100, colUFront, US)

            dpP0.X = FArmDepth.X + 3 : dpP0.Y = FArmDepth.Y - 2
            gsPieceName = "Front" : Call DrawStyleText(dpP0, 100)


        Catch ex As Exception

            'Code - GarviNia.10.3.1.3

            Dim sMethodName As String = System.Reflection.MethodBase.GetCurrentMethod.Name
            Call GeneralError(sMethodName, ex)

        End Try

    End Sub

    ''' <summary>
    ''' Strap back for the deep plunge, mirrored about the centre back at X -gdBodyWidth. The arm
    ''' depth sits BChest in from the centre back (a gdBodyWidth of 20 and a BChest of 9 put it at X
    ''' -11) at Y 2, and the piece ends at -LYokeDepth like the front. The strap is again 1/2 either
    ''' side of the midpoint of the global back shoulder line; the bottom edge goes into
    ''' gdBStWaistLen and the offset's X into gdBackXOffset.
    ''' </summary>
    Friend Sub SheathDeepPlungeBack()

        giBBodySide = 0

        Call GetLayer(iLayerNum, colLayerColor, 2)

        Call GetChest(FChest, BChest)

        BArmDepth.X = -(gdBodyWidth - BChest)
        BArmDepth.Y = 2

        CbNeckPt.X = -gdBodyWidth
        CbNeckPt.Y = GRAIN

        CbHem.X = -gdBodyWidth
        CbHem.Y = -udtSetting.LYokeDepth

        BSideHem.X = BArmDepth.X
        BSideHem.Y = CbHem.Y

        Call LocateMid(gdpBShldPt, gdpBNeckPt, P0)
        Call Locate(P0, gdpBNeckPt, 1 / 2, NeckPt)
        Call Locate(P0, gdpBShldPt, 1 / 2, ShoulderPt)

        ' The neck arc's control sits 1/4 above Y GRAIN at the centre back's X.
        dpP0.X = CbNeckPt.X : dpP0.Y = 1 / 4
        Call AddArcBP(NeckPt, dpP0, CbNeckPt)
        Call DrawDiamondMarking(CbNeckPt)
        Call DrawBackShoulderLine(NeckPt, ShoulderPt)
        ' The armhole control sits 1/8 toward the centre back, mirroring the front's +1/8.
        dpP0.X = ShoulderPt.X - 1 / 8
        dpP0.Y = ShoulderPt.Y - 1
        Call AddArcBP(ShoulderPt, dpP0, BArmDepth)
        Call AddLineBP(CbNeckPt, CbHem)
        Call AddLineBP(BArmDepth, BSideHem)
        Call AddLineBP(CbHem, BSideHem)

        gdBStWaistLen = LINELENGTH(BSideHem, CbHem)

        If udtSetting.SeamAll > GRAIN Then Call AddSeams(iLayerNum, colLayerColor, US)

        dpP0.X = -(gdBodyWidth - 3)
        dpP0.X = BArmDepth.X - BChest / 2
        dpP0.Y = BArmDepth.Y

        gsPieceName = "Back" : Call DrawText(dpP0, iLayerNum)
        ' The back offset is applied to this layer, and its X is stored in gdBackXOffset
        ' afterwards.
        Call GetSeparatePiecesBackOffset(dpP0)
        Call SeparatePieces(iLayerNum, dpP0)
        gdBackXOffset = dpP0.X

    End Sub

    ''' <summary>
    ''' Dartless front drawn like SheathDecoNoDartsFront but always with GetSkirtFinLength for its
    ''' length. The reduced Depth, the arm depth on the chest-to-hem slant, the side waist by fit
    ''' and gdFSideseamLength are all found the same way.
    ''' </summary>
    Friend Sub SheathTeardropInsetsFront()

        Try

            Call GetLayer(iLayerNum, colLayerColor, 1)

            Call GetSkirtFinLength(FrontFinLength, BackFinLength, SideFrontFinLength, SideBackFinLength)

            Call BustCupAdjustment(BustAdj)
            Call GetChest(FChest, BChest)
            Call GetHip(FHip, BHip)
            Call GetWaist(FWaist, BWaist)

            Depth = udtMeas.Cf / 3 * 2

            CbWaist = Depth + BACKLEVELADJUSTMENT - udtMeas.Cb / 2
            ' Depth becomes udtMeas.Cb / 2 + 3/8 - BACKLEVELADJUSTMENT.
            Depth = Depth - (CbWaist - 3 / 8)

            SideDartAngle = 0
            dpP0.X = -FChest : dpP0.Y = Depth
            dpP1.X = -FHip : dpP1.Y = FrontFinLength

            Call Locate(dpP0, dpP1, udtSetting.Armdrop, FArmDepth)
            ' STRAIGHT keeps the side waist under the arm depth; any other fit puts it 0.75 inside
            ' the hip width.
            Select Case udtStyle.WaistFit
                Case STRAIGHT
                    FSideWaist.X = FArmDepth.X
                Case Else
                    FSideWaist.X = -(FHip - 0.75)
            End Select
            FArmDepth.Y = FArmDepth.Y + 0.5
            FSideWaist.Y = GRAIN

            gdFSideseamLength = LINELENGTH(FArmDepth, FSideWaist)

            Call DrawNecklineFront(SideDartAngle, FrontFinLength, BustAdj, 100, colUFront)
            Call GetLayer(iLayerNum, colLayerColor, 1)
            Call CalcFrontShoulderPt(NeckPt, ShoulderPt)
            Call CalcFrontArmhole(FArmDepth, UarmMid, ArmscyeTop, LArmMid, ArmscyeBottom)

            Call DrawBustPt()
            Call DrawFrontShoulderLine(NeckPt, ShoulderPt, ShoulderRight, ShoulderLeft)
            Call DrawFrontArmhole(NeckPt, ShoulderPt, FChest, FArmDepth, UarmMid, ArmscyeTop, ArmscyeBottom, LArmMid)
            Call DrawSheathFrontSideseam(FArmDepth, SideTop, SideBottom, FSideWaist)
            Call DrawCollectionsSheathFrontSkirt(FSideWaist, FHip, iLayerNum, colLayerColor)

            If udtSetting.SeamAll > GRAIN Then Call AddSeams(100, colUFront, US)

            dpP0.X = ShoulderPt.X + 2 : dpP0.Y = Depth + 4
            gsPieceName = "Front" : Call DrawStyleText(dpP0, 100)

        Catch ex As Exception

            'Code - GarviNia.1037.12

            Dim sMethodName As String = System.Reflection.MethodBase.GetCurrentMethod.Name
            Call GeneralError(sMethodName, ex)

        End Try

    End Sub

    ''' <summary>
    ''' Back for the teardrop insets. BSideWaist is replaced by a point 0.75 inside the back hip
    ''' width on the waist line, and then CalcBackArmDepth adjusts the arm depth using the stored
    ''' front side seam length. The shoulder, armhole, side seam and skirt follow, and the drawn
    ''' shoulder point is written back to gdpBShldPt.
    ''' </summary>
    Friend Sub SheathTeardropInsetsBack()

        giBBodySide = 0

        Call GetLayer(iLayerNum, colLayerColor, 2)

        Call GetSkirtFinLength(FrontFinLength, BackFinLength, SideFrontFinLength, SideBackFinLength)

        Call GetChest(FChest, BChest)
        Call GetWaist(FWaist, BWaist)
        Call GetHip(FHip, BHip)
        Call GetBackSideWaist(BChest, BWaist, BHip, BSideWaist)

        Depth = udtMeas.Cf / 3 * 2

        BArmDepth.X = -(gdBodyWidth - BChest)
        BArmDepth.Y = Depth

        ' Overrides GetBackSideWaist's point: a gdBodyWidth of 20 and a BHip of 10 give X -10.75,
        ' measured from the centre back at -20.
        BSideWaist.X = -(gdBodyWidth - (BHip - 3 / 4))
        BSideWaist.Y = GRAIN

        Call DrawNecklineBack(BackFinLength, 104, colUBack)
        Call GetLayer(iLayerNum, colLayerColor, 2)

        ' Takes working neck and shoulder points from the globals.
        BNeckPt.X = gdpBNeckPt.X : BNeckPt.Y = gdpBNeckPt.Y
        ShoulderPt.X = gdpBShldPt.X : ShoulderPt.Y = gdpBShldPt.Y
        Call CalcBackArmDepth(gdFSideseamLength, BSideWaist, BArmDepth)

        Call DrawBackShoulderLine(BNeckPt, ShoulderPt)
        Call CalcBackArmhole(ShoulderPt, BArmDepth, UarmMid, ArmscyeTop, LArmMid, ArmscyeBottom)

        Call DrawBackArmhole(BNeckPt, ShoulderPt, BArmDepth, UarmMid, ArmscyeTop, LArmMid)

        'use drawn back shoulder point in case shoulder length adjustment was made
        gdpBShldPt.X = ShoulderPt.X
        gdpBShldPt.Y = ShoulderPt.Y

        Call DrawSheathBackSideseam(BArmDepth, BSideWaist)

        Call DrawCollectionsSheathBackSkirt(BSideWaist, BHip, iLayerNum, colLayerColor)

        If udtSetting.SeamAll > GRAIN Then Call AddSeams(iLayerNum, colLayerColor, US)

        dpP0.X = -(gdBodyWidth - 3)
        dpP0.X = BArmDepth.X - BChest / 2
        dpP0.Y = BArmDepth.Y

        gsPieceName = "Back" : Call DrawText(dpP0, iLayerNum)

        ' The back offset is applied to iLayerNum, and its X is stored in gdBackXOffset.
        Call GetSeparatePiecesBackOffset(dpP0)
        Call SeparatePieces(iLayerNum, dpP0)
        gdBackXOffset = dpP0.X

    End Sub

    ''' <summary>
    ''' Camisole front with a straight-across top: one arc runs from the centre neck to the arm
    ''' depth, and there is no shoulder or armhole. The sub writes 22 into udtStyle.FNeckline, so
    ''' the style record holds that value for whatever reads it afterwards. It has no Try block.
    ''' </summary>
    Friend Sub SheathDecoCamisoleFront()

        Call GetFinLengthByStyle(FrontFinLength, BackFinLength)
        Call BustCupAdjustment(BustAdj)

        Call GetFrontDartPoint(FUDartPoint, FLDartPoint)
        Call GetChest(FChest, BChest)
        Call GetWaist(FWaist, BWaist)
        Call GetHip(FHip, BHip)

        udtStyle.FNeckline = 22

        Depth = udtMeas.Cf / 3 * 2

        ' Narrows the chest by 0.5 before the arm depth's X is taken from it, so an FChest of 9
        ' gives X -8.5.
        FChest = FChest - 0.5

        ' With a Cf of 15 (Depth 10), an FNeckDepth of 1 and an Armdrop of 1, CfNeckPt.Y is 11 and
        ' FArmDepth.Y is 8; the arm depth sits 2 plus Armdrop below the centre neck.
        CfNeckPt.X = GRAIN
        CfNeckPt.Y = Depth + udtSetting.FNeckDepth
        FArmDepth.X = -FChest
        FArmDepth.Y = CfNeckPt.Y - 2 - udtSetting.Armdrop
        ' The side waist sits 3/4 inside the hip width on the waist line.
        FSideWaist.X = -(FHip - 3 / 4) : FSideWaist.Y = GRAIN
        gdpFArmDepth.X = FArmDepth.X : gdpFArmDepth.Y = FArmDepth.Y

        Call GetExtensions(FExtension, BExtension)
        ' The alternate centre front runs from CfNeckPt to FrontFinLength with the front
        ' extension, on layer 100 with colUFront.
        Call DrawAlternateCenterFront(CfNeckPt, FrontFinLength, FExtension, 100, colUFront)
        Call GetLayer(iLayerNum, colLayerColor, 1)
        Call DrawBustPt()

        ' The top edge's arc control sits 1/4 toward the side at the centre neck's height.
        dpP1.X = -1 / 4 : dpP1.Y = CfNeckPt.Y
        Call AddArcBP(CfNeckPt, dpP1, FArmDepth)

        Call DrawSheathFrontSideseam(FArmDepth, SideTop, SideBottom, FSideWaist)
        Call DrawCollectionsSheathFrontSkirt(FSideWaist, FHip, iLayerNum, colLayerColor)

        If udtSetting.SeamAll > GRAIN Then Call AddSeams(100, colUFront, US)

        dpP0.X = -4 : dpP0.Y = Depth - 1
        gsPieceName = "Front" : Call DrawStyleText(dpP0, 100)

    End Sub

    ''' <summary>
    ''' Camisole back. The arm depth sits 0.5 inside the back chest measured from the centre back,
    ''' BSideWaist sits 3/4 inside the back hip, and CalcBackArmDepth adjusts the arm depth with
    ''' gdFSideseamLength as it stands. The centre back top depends on udtStyle.BNeckline. The
    ''' alternate centre back, side seam and skirt follow, and seams are added on 104 before the
    ''' piece is moved by the back offset.
    ''' </summary>
    Friend Sub SheathDecoCamisoleBack()

        Call GetFinLengthByStyle(FrontFinLength, BackFinLength)

        Call GetChest(FChest, BChest)
        Call GetHip(FHip, BHip)
        Call GetWaist(FWaist, BWaist)

        Depth = udtMeas.Cf / 3 * 2

        ' With a gdBodyWidth of 20 and a BChest of 9 the arm depth X is -11.5, and a BHip of 10
        ' puts the side waist at -10.75.
        BArmDepth.X = -(gdBodyWidth - (BChest - .5))
        BArmDepth.Y = Depth
        BSideWaist.X = -(gdBodyWidth - (BHip - 3 / 4))
        BSideWaist.Y = GRAIN

        Call CalcBackArmDepth(gdFSideseamLength, BSideWaist, BArmDepth)

        ' When BNeckline is 16 the centre back top sits level with the arm depth and a straight
        ' line joins them; any other value drops the top 3 and joins them with an arc.
        Select Case udtStyle.BNeckline
            Case 16
                CbNeckPt.X = -gdBodyWidth
                CbNeckPt.Y = BArmDepth.Y
            Case Else
                CbNeckPt.X = -gdBodyWidth
                CbNeckPt.Y = BArmDepth.Y - 3
        End Select
        Call GetExtensions(FExtension, BExtension)
        Call DrawAlternateCenterBack(CbNeckPt, BackFinLength, BExtension, 104, colUBack)
        Call GetLayer(iLayerNum, colLayerColor, 2)

        Select Case udtStyle.BNeckline
            Case 16
                Call AddLineBP(CbNeckPt, BArmDepth)
            Case Else
                ' The arc control sits 1/4 toward the side from the centre back at the same
                ' height.
                dpP1.X = CbNeckPt.X + 1 / 4 : dpP1.Y = CbNeckPt.Y
                Call AddArcBP(CbNeckPt, dpP1, BArmDepth)
        End Select

        Call DrawSheathBackSideseam(BArmDepth, BSideWaist)
        Call DrawCollectionsSheathBackSkirt(BSideWaist, BHip, iLayerNum, colLayerColor)

        If udtSetting.SeamAll > GRAIN Then Call AddSeams(104, colUBack, US)

        dpP0.X = CbNeckPt.X + 2 : dpP0.Y = CbNeckPt.Y - 2
        gsPieceName = "Back" : Call DrawText(dpP0, 104)
        Call GetSeparatePiecesBackOffset(dpP0)
        Call SeparatePieces(104, dpP0)
        gdBackXOffset = dpP0.X

    End Sub

    ''' <summary>
    ''' Front with a yoke over a gathered body. The yoke is drawn first after GetLayer 9, between
    ''' the shoulder, a side corner fYokeWidth from the centre at the armscye top's height, and a
    ''' centre point at Y fHemHt. The shoulder, armscye and arm depth points then move fYokeDepth
    ''' along negative X, and the body is drawn from the moved points down to the hem. The yoke edge
    ''' and its notches are repeated on the body using the edge length measured on the yoke.
    ''' </summary>
    Friend Sub SheathShirredNightDressFront()

        ' fYokeDepth is udtSetting.BodiceGathers, the amount by which the body is widened under
        ' the yoke; fYokeWidth is GATHERSAREA; fHemHt puts the yoke's centre point at Y 1.
        Dim fYokeDepth, fYokeWidth, fHemHt As Double

        fYokeDepth = udtSetting.BodiceGathers
        fYokeWidth = GATHERSAREA
        fHemHt = 1

        Try

            Call GetLayer(iLayerNum, colLayerColor, 1)

            Call GetSkirtFinLength(FrontFinLength, BackFinLength, SideFrontFinLength, SideBackFinLength)

            Call GetCfNeckPoint(CfNeckPt)
            Call GetFrontDartPoint(FUDartPoint, FLDartPoint)
            Call BustCupAdjustment(BustAdj)
            Call CalcNeckline()
            Call CalcNeckShoulderPoints(GRAIN)

            Call GetChest(FChest, BChest)
            Call GetWaist(FWaist, BWaist)
            Call GetHip(FHip, BHip)

            Depth = udtMeas.Cf / 3 * 2

            CbWaist = Depth + BACKLEVELADJUSTMENT - udtMeas.Cb / 2
            ' Depth is reduced as in the other dartless fronts.
            Depth = Depth - (CbWaist - 3 / 8)

            SideDartAngle = 0
            dpP0.X = -FChest : dpP0.Y = Depth
            dpP1.X = -FHip : dpP1.Y = FrontFinLength
            ' The arm depth lies on the chest-to-hem slant and is raised 0.5; the side waist sits
            ' under it on the waist line.
            Call Locate(dpP0, dpP1, udtSetting.Armdrop, FArmDepth)
            FArmDepth.Y = FArmDepth.Y + 0.5
            FSideWaist.X = FArmDepth.X : FSideWaist.Y = GRAIN

            CfHem.X = GRAIN : CfHem.Y = FrontFinLength
            CfYokePt.X = GRAIN : CfYokePt.Y = fHemHt

            gdFSideseamLength = LINELENGTH(FArmDepth, FSideWaist)

            ' The yoke neckline is drawn from the height fHemHt.
            Call DrawYokeFrontNeckline(fHemHt, GRAIN)
            Call CalcFrontShoulderPt(NeckPt, ShoulderPt)
            Call CalcFrontArmhole(FArmDepth, UarmMid, ArmscyeTop, LArmMid, ArmscyeBottom)

            ' The yoke's side corner sits fYokeWidth from the centre at the armscye top's height.
            SsYokePt.X = -fYokeWidth : SsYokePt.Y = ArmscyeTop.Y

            Call GetLayer(iLayerNum, colLayerColor, 9)
            Call DrawFrontShoulderLine(NeckPt, ShoulderPt, ShoulderRight, ShoulderLeft)

            ' SQUAREYOKE joins the shoulder and side corner with a straight line; any other yoke
            ' style bows that edge as an arc through P1L, set 1/4 off the shoulder-to-neck line.
            ' Notches go a quarter of the edge length in from each end, and the length stays in
            ' LegLength for the body pass below.
            Select Case udtStyle.YokeStyle

                Case SQUAREYOKE
                    Call AddLineBP(ShoulderPt, SsYokePt)
                    LegLength = LINELENGTH(ShoulderPt, SsYokePt)
                    Call Locate(ShoulderPt, SsYokePt, LegLength / 4, P0L)
                    Call Locate(SsYokePt, ShoulderPt, LegLength / 4, P0R)
                    Call CircleMarking(P0R)
                    Call CircleMarking(P0L)
                    dpP0.X = -1 / 4 : dpP0.Y = CfYokePt.Y
                    ' The lower yoke corner sits at (-fYokeWidth, fYokeWidth + fHemHt), which is
                    ' (-4, 5) for a GATHERSAREA of 4. The yoke's lower edge runs from there to
                    ' CfYokePt, straight for the square yoke and curved otherwise.
                    dpP1.X = -fYokeWidth : dpP1.Y = fYokeWidth + fHemHt
                    Call AddLineBP(SsYokePt, dpP1)
                    Call AddLineBP(dpP1, CfYokePt)

                Case Else

                    Call Locate(ShoulderPt, NeckPt, 1 / 4, P1L)
                    Call LinePt(ShoulderPt, P1L, 1 / 4, -gdRAngle, P1L)
                    Call AddArcBP(ShoulderPt, P1L, SsYokePt)

                    LegLength = LENGTHOFARC(ShoulderPt, P1L, SsYokePt)

                    Call LocatePtArc(ShoulderPt, P1L, SsYokePt, LegLength / 4, P0L)
                    Call LocatePtArc(SsYokePt, P1L, ShoulderPt, LegLength / 4, P0R)

                    Call CircleMarking(P0R)
                    Call CircleMarking(P0L)
                    dpP0.X = -1 / 4 : dpP0.Y = CfYokePt.Y
                    dpP1.X = -fYokeWidth : dpP1.Y = fYokeWidth + fHemHt
                    Call AddLineBP(SsYokePt, dpP1)
                    Call AddArcBP(CfYokePt, dpP0, dpP1)

            End Select

            ' Body pass: piece 1's layer again, and the shoulder, armscye top, upper armhole
            ' middle and arm depth all move fYokeDepth along negative X. A BodiceGathers of 2
            ' moves an arm depth at X -9 to -11, and the body's armhole and side sit that much
            ' wider than the yoke's.
            Call GetLayer(iLayerNum, colLayerColor, 1)
            ShoulderPt.X = ShoulderPt.X - fYokeDepth
            ArmscyeTop.X = ArmscyeTop.X - fYokeDepth
            UarmMid.X = UarmMid.X - fYokeDepth
            ' ArmscyeBottom is set onto the moved armscye top, so the lower armhole starts where
            ' the upper one ends.
            ArmscyeBottom.X = ArmscyeTop.X : ArmscyeBottom.Y = ArmscyeTop.Y
            FArmDepth.X = FArmDepth.X - fYokeDepth
            ' The lower armhole control sits 1/4 toward the centre from the moved arm depth, and
            ' the side runs straight down to FSideHem at the finished length.
            LArmMid.X = FArmDepth.X + 1 / 4 : LArmMid.Y = FArmDepth.Y
            FSideHem.X = FArmDepth.X : FSideHem.Y = FrontFinLength

            Call DrawCF(CfYokePt, CfHem)
            Call DrawUpperFrontArmhole(NeckPt, ShoulderPt, UarmMid, ArmscyeTop)
            Call DrawLowerFrontArmhole(ArmscyeBottom, FArmDepth, LArmMid)
            Call AddLineBP(FArmDepth, FSideHem)

            ' The body repeats the yoke edge from its moved shoulder point, using the LegLength
            ' measured on the yoke, so the notches fall the same distance from each end on both
            ' pieces.
            Select Case udtStyle.YokeStyle

                Case SQUAREYOKE

                    Call AddLineBP(ShoulderPt, SsYokePt)
                    Call Locate(ShoulderPt, SsYokePt, LegLength / 4, P0L)
                    Call Locate(SsYokePt, ShoulderPt, LegLength / 4, P0R)
                    Call CircleMarking(P0R)
                    Call CircleMarking(P0L)
                    dpP0.X = -1 / 4 : dpP0.Y = CfYokePt.Y
                    dpP1.X = -fYokeWidth : dpP1.Y = fYokeWidth + fHemHt
                    Call AddLineBP(SsYokePt, dpP1)
                    Call AddLineBP(dpP1, CfYokePt)

                Case Else

                    Call Locate(ShoulderPt, NeckPt, 1 / 4, P1L)
                    Call LinePt(ShoulderPt, P1L, 1 / 4, -gdRAngle, P1L)
                    ' The curved body edge uses a control 1/4 beyond the side corner at its
                    ' height, replacing the point found by the two calls above.
                    P1L.X = SsYokePt.X - 1 / 4
                    P1L.Y = SsYokePt.Y
                    Call AddArcBP(ShoulderPt, P1L, SsYokePt)
                    Call LocatePtArc(ShoulderPt, P1L, SsYokePt, LegLength / 4, P0L)
                    Call LocatePtArc(SsYokePt, P1L, ShoulderPt, LegLength / 4, P0R)
                    Call CircleMarking(P0R)
                    Call CircleMarking(P0L)
                    dpP0.X = -1 / 4 : dpP0.Y = CfYokePt.Y
                    dpP1.X = -fYokeWidth : dpP1.Y = fYokeWidth + fHemHt
                    Call AddLineBP(SsYokePt, dpP1)
                    Call AddArcBP(CfYokePt, dpP0, dpP1)

            End Select

            ' The hem runs straight from CfHem to FSideHem, followed by the straight hem allowance
            ' and the centre seam when seams are on.
            Call DrawHemline(CfHem, FSideHem)

            If udtSetting.SeamAll > GRAIN Then Call DrawStraightFrontHemAllowance(False, CfHem, FSideHem)
            If udtSetting.SeamAll > GRAIN Then Call DrawVerticalCenterSeams(CfYokePt, udtSetting.SeamAll, True, FULLSMALL)

            If udtSetting.SeamAll > GRAIN Then Call AddSeams(100, colUFront, US)
            If udtSetting.SeamAll > GRAIN Then Call AddSeams(131, colYFront, US)

            dpP0.X = SsYokePt.X - 4 : dpP0.Y = FArmDepth.Y
            gsPieceName = "Front" : Call DrawStyleText(dpP0, 100)
            dpP0.X = -2 : dpP0.Y = SsYokePt.Y - 1
            gsPieceName = "Yoke Front" : Call DrawText(dpP0, 131)
            ' Only the yoke on layer 131 is moved, by (3, 4).
            dpP0.X = 3 : dpP0.Y = 4
            Call SeparatePieces(131, dpP0)

        Catch ex As Exception

            'Code - GarviNia.1041.11

            Dim sMethodName As String = System.Reflection.MethodBase.GetCurrentMethod.Name
            Call GeneralError(sMethodName, ex)

        End Try

    End Sub

    ''' <summary>
    ''' Front and back cape pieces, both ending at half the hip depth below the waist line. The
    ''' width comes from the full chest circumference, and neck shaping points are built from
    ''' FrontNvxDepthAdj. The front is drawn and seamed on layer 100; the back is drawn on 104 as a
    ''' mirror image about the centre back at -gdBodyWidth, turning by +gdRAngle where the front
    ''' turns by -gdRAngle, and is moved by the back offset.
    ''' </summary>
    Friend Sub BelissimaCape()

        ' FrontCapeLength is the cape's width from the centre; FrontNvxDepthAdj, 8, sets the size
        ' of the neck shaping points.
        Dim FrontCapeLength, FrontNvxDepthAdj As Double

        FrontNvxDepthAdj = 8

        Try

            Call GetLayer(iLayerNum, colLayerColor, 1)

            Call GetHip(FHip, BHip)

            ' Both cape pieces end at half the hip depth below the waist line, and the back uses
            ' FrontFinLength as well.
            FrontFinLength = -(udtSetting.HipDepth / 2)

            Depth = udtMeas.Cf / 3 * 2

            ' The width comes from the full chest: a ChestCir of 36 and a ChestEase of 4 give
            ' FChest 10.5 and FrontCapeLength 10.5 + 2.625 + 0.5 = 13.625.
            FChest = (udtMeas.ChestCir + udtSetting.ChestEase) / 4 + 1 / 2
            FrontCapeLength = FChest + FChest / 4 + 1 / 2

            SideDartAngle = 0

            FArmDepth.X = -FrontCapeLength
            FArmDepth.Y = Depth
            Call DrawNecklineFront(SideDartAngle, FrontFinLength, BustAdj, 100, colUFront)

            ' P0 is placed -8 from gdpCfNeckPt on the line toward gdpFNeckPt; P1 and P2 come from
            ' LinePt turns by gdRAngle at distance 8, and LocateMid then replaces P2 with the
            ' midpoint of P0 and P1.
            Call Locate(gdpCfNeckPt, gdpFNeckPt, -FrontNvxDepthAdj, P0)
            Call LinePt(P0, gdpCfNeckPt, FrontNvxDepthAdj, gdRAngle, P1)
            Call LinePt(P1, P0, FrontNvxDepthAdj, gdRAngle, P2)
            Call LocateMid(P0, P1, P2)

            ' The arc control dpP0 sits 2, a quarter of 8, off P2 at gdRAngle; the neck edge is
            ' the line from the centre neck to P0 plus the arc from P0 to P1.
            Call LinePt(P2, P1, FrontNvxDepthAdj / 4, gdRAngle, dpP0)
            Call AddLineBP(gdpCfNeckPt, P0)
            Call AddArcBP(P0, dpP0, P1)
            ' The shoulder edge is one arc from the neck point through the shoulder point to the
            ' arm depth at the cape's full width.
            Call AddArcBP(gdpFNeckPt, gdpFShldPt, FArmDepth)

            ' The side hem is placed 1 from (-(FrontCapeLength + 3), FrontFinLength) toward the
            ' arm depth, so with a width of 13.625 the reference point is at X -16.625.
            dpP1.X = -(FrontCapeLength + 3) : dpP1.Y = FrontFinLength
            Call Locate(dpP1, FArmDepth, 1, FSideHem)
            Call AddLineBP(FArmDepth, FSideHem)

            ' Hem: P0 lies FHip/2 from the side hem toward the arm depth, turned by -gdRAngle, and
            ' P2 sits 1/4 beyond P0 on the far side from the side hem. The hem runs from the side
            ' hem to P0 and then arcs through P2 to P1 at the neck.
            Call Locate(FSideHem, FArmDepth, FHip / 2, P0)
            Call LinePt(FSideHem, P0, FHip / 2, -gdRAngle, P0)
            Call Locate(P0, FSideHem, -1 / 4, P2)
            Call AddLineBP(FSideHem, P0)
            Call AddArcBP(P0, P2, P1)

            If udtSetting.SeamAll > GRAIN Then Call AddSeams(100, colUFront, US)

            dpP0.X = -(FrontCapeLength - 2) : dpP0.Y = Depth
            gsPieceName = "Cape Front" : Call DrawStyleText(dpP0, 100)

            ' The back neckline goes on layer 104 with the front's finished length, and piece 2's
            ' layer is fetched after it.
            Call DrawNecklineBack(FrontFinLength, 104, colUBack)
            Call GetLayer(iLayerNum, colLayerColor, 2)
            ' The back's arm depth sits FrontCapeLength in from the centre back, and its side
            ' reference point 3 further out.
            BArmDepth.X = -(gdBodyWidth - FrontCapeLength) : BArmDepth.Y = Depth
            Call AddArcBP(gdpBNeckPt, gdpBShldPt, BArmDepth)
            dpP1.X = -(gdBodyWidth - (FrontCapeLength + 3)) : dpP1.Y = FrontFinLength
            Call Locate(dpP1, BArmDepth, 1, BSideHem)
            Call AddLineBP(BArmDepth, BSideHem)

            CbHem.X = -gdBodyWidth : CbHem.Y = FrontFinLength
            Call Locate(BSideHem, BArmDepth, FHip / 2, P0)
            ' The back turns by +gdRAngle where the front used -gdRAngle, and its hem arc ends at
            ' CbHem on the centre back instead of at the neck.
            Call LinePt(BSideHem, P0, FHip / 2, gdRAngle, P0)
            Call Locate(P0, BSideHem, -1 / 4, P2)
            Call AddLineBP(BSideHem, P0)
            Call AddArcBP(CbHem, P2, P0)

            If udtSetting.SeamAll > GRAIN Then Call AddSeams(104, colUBack, US)

            dpP0.X = -(gdBodyWidth - 2) : dpP0.Y = Depth
            gsPieceName = "Cape Back" : Call DrawText(dpP0, 104)
            Call GetSeparatePiecesBackOffset(dpP0)
            Call SeparatePieces(104, dpP0)

        Catch ex As Exception

            'Code - GarviNia.233.12.9

            Dim sMethodName As String = System.Reflection.MethodBase.GetCurrentMethod.Name
            Call GeneralError(sMethodName, ex)

        End Try

    End Sub

    ''' <summary>
    ''' One piece labelled for front and back: a yoke with a kimono sleeve that continues the
    ''' shoulder line, and a pleated skirt below the yoke line. The skirt is widened at the side by
    ''' three pleat widths, and three pleats sit at the quarter points of the widened yoke seam. Its
    ''' centre seam and hem allowance are added while giComponentFlag holds SKIRT, and gdBeltLength
    ''' is set from the hip width at the end.
    ''' </summary>
    Friend Sub SheathKimonoYokeFront()

        Try

            giFBodySide = 0

            Call GetSkirtFinLength(FrontFinLength, BackFinLength, SideFrontFinLength, SideBackFinLength)
            Call GetCollectionsCfNeckPoint(CfNeckPt)
            ' GetTShirtChest fills the chest and hip widths in one call here.
            Call GetTShirtChest(FChest, BChest, FHip, BHip)
            Call CalcNeckline()
            Call CalcNeckShoulderPoints(GRAIN)

            Depth = udtMeas.Cf / 3 * 2

            FArmDepth.X = -FChest
            FArmDepth.Y = Depth
            ' The yoke seam lies FYokeDepth below the arm depth's height and runs from the centre
            ' to the side at the chest width.
            CfYokePt.X = GRAIN : CfYokePt.Y = FArmDepth.Y - udtSetting.FYokeDepth

            SsYokePt.X = FArmDepth.X : SsYokePt.Y = CfYokePt.Y

            Call DrawYokeFrontNeckline(CfYokePt.Y, GRAIN)

            NeckPt.X = gdpFNeckPt.X : NeckPt.Y = gdpFNeckPt.Y
            ShoulderPt.X = gdpFShldPt.X : ShoulderPt.Y = gdpFShldPt.Y
            ' ArmscyeTop continues the shoulder line past the shoulder by SleeveLength, so a
            ' shoulder of 5 and a sleeve of 10 put it 15 from the neck point. The next two calls
            ' put ArmscyeBottom half of SleeveHemCir from ArmscyeTop, turned by -gdRAngle, and the
            ' underarm runs from there to the arm depth.
            gdFShLth = LINELENGTH(NeckPt, ShoulderPt)
            Call Locate(NeckPt, ShoulderPt, gdFShLth + udtSetting.SleeveLength, ArmscyeTop)
            Call Locate(ArmscyeTop, NeckPt, udtSetting.SleeveHemCir / 2, ArmscyeBottom)
            Call LinePt(ArmscyeTop, ArmscyeBottom, udtSetting.SleeveHemCir / 2, -gdRAngle, ArmscyeBottom)

            ' The yoke outline is drawn after GetLayer 9 and labelled on layer 131; the skirt
            ' redraws the same yoke line.
            Call GetLayer(iLayerNum, colLayerColor, 9)

            Call AddLineBP(NeckPt, ArmscyeTop)
            Call AddLineBP(ArmscyeTop, ArmscyeBottom)
            Call AddLineBP(ArmscyeBottom, FArmDepth)

            Call AddLineBP(CfYokePt, SsYokePt)
            Call RectangleMarking(SsYokePt)
            Call AddLineBP(FArmDepth, SsYokePt)

            Call GetLayer(iLayerNum, colLayerColor, 1)

            CfHem.X = GRAIN
            CfHem.Y = -udtSetting.FinLength

            ' The skirt side moves out three pleat widths, so a PleatWidth of 1.5 adds 4.5 at the
            ' yoke line and at the hem.
            SsYokePt.X = SsYokePt.X - udtSetting.PleatWidth * 3

            FSideHem.X = SsYokePt.X : FSideHem.Y = CfHem.Y

            ' LegLength is the widened yoke seam; the pleat centres sit a quarter, a half and
            ' three quarters of the way along it from the centre, each dropped to the hem.
            LegLength = LINELENGTH(CfYokePt, SsYokePt)
            Call Locate(CfYokePt, SsYokePt, LegLength * 1 / 4, P0Center)
            Call LocateMid(CfYokePt, SsYokePt, P1Center)
            Call Locate(SsYokePt, CfYokePt, LegLength * 1 / 4, P2Center)

            P0.X = P0Center.X : P0.Y = CfHem.Y
            P1.X = P1Center.X : P1.Y = CfHem.Y
            P2.X = P2Center.X : P2.Y = CfHem.Y

            Call DrawPleatCenter(P0Center, P0)
            ' Each pleat's fold lines sit half a pleat width either side of its centre and are
            ' marked from the yoke line to the hem; the same pattern repeats for P1 and P2.
            P0R.X = P0Center.X + udtSetting.PleatWidth / 2 : P0R.Y = P0Center.Y
            P0L.X = P0Center.X - udtSetting.PleatWidth / 2 : P0L.Y = P0Center.Y
            P0CenterHem.X = P0R.X : P0CenterHem.Y = P0.Y
            Call DrawMarkings(P0R, P0CenterHem)
            P0CenterHem.X = P0L.X
            Call DrawMarkings(P0L, P0CenterHem)

            Call DrawPleatCenter(P1Center, P1)
            P1R.X = P1Center.X + udtSetting.PleatWidth / 2 : P1R.Y = P1Center.Y
            P1L.X = P1Center.X - udtSetting.PleatWidth / 2 : P1L.Y = P1Center.Y
            P1CenterHem.X = P1R.X : P1CenterHem.Y = P1.Y
            Call DrawMarkings(P1R, P1CenterHem)
            P1CenterHem.X = P1L.X
            Call DrawMarkings(P1L, P1CenterHem)

            Call DrawPleatCenter(P2Center, P2)
            P2R.X = P2Center.X + udtSetting.PleatWidth / 2 : P2R.Y = P2Center.Y
            P2L.X = P2Center.X - udtSetting.PleatWidth / 2 : P2L.Y = P2Center.Y
            P2CenterHem.X = P2R.X : P2CenterHem.Y = P2.Y
            Call DrawMarkings(P2R, P2CenterHem)
            P2CenterHem.X = P2L.X
            Call DrawMarkings(P2L, P2CenterHem)

            Call DrawCF(CfYokePt, CfHem)
            Call AddLineBP(CfYokePt, SsYokePt)
            Call RectangleMarking(SsYokePt)
            Call AddLineBP(SsYokePt, FSideHem)
            Call DrawHemline(CfHem, FSideHem)

            ' giComponentFlag holds SKIRT only around the centre seam and hem allowance calls, and
            ' is set to BRA straight after.
            giComponentFlag = SKIRT
            If udtSetting.SeamAll > GRAIN Then Call DrawVerticalCenterSeams(CfYokePt, udtSetting.SeamAll, True, FULLSMALL)
            If udtSetting.SeamAll > GRAIN Then Call DrawStraightFrontHemAllowance(False, CfHem, FSideHem)
            giComponentFlag = BRA

            If udtSetting.SeamAll > GRAIN Then Call AddSeams(100, colUFront, US)
            If udtSetting.SeamAll > GRAIN Then Call AddSeams(131, colYFront, US)

            dpP0.X = FArmDepth.X + 3 : dpP0.Y = SsYokePt.Y + 3
            gsPieceName = "Front and Back" : Call DrawStyleText(dpP0, 131)

            dpP0.X = -3 : dpP0.Y = SsYokePt.Y - 3
            gsPieceName = "Skirt Front and Back" : Call DrawText(dpP0, 100)
            dpP0.X = GRAIN : dpP0.Y = -5
            ' Only the skirt on layer 100 moves, 5 down.
            Call SeparatePieces(100, dpP0)

            ' The belt length is the hip width plus 20, e.g. 30 for an FHip of 10.
            gdBeltLength = FHip + 20

        Catch ex As Exception

            'Code - GarviNia.2312.5.1

            Dim sMethodName As String = System.Reflection.MethodBase.GetCurrentMethod.Name
            Call GeneralError(sMethodName, ex)

        End Try

    End Sub

    ''' <summary>
    ''' One piece labelled for front and back, with a block body. The shoulder line extends by the
    ''' sleeve length to ArmscyeTop, the sleeve side drops straight to -HipDepth, and a horizontal
    ''' line at that level closes the body back to the centre. Below it a skirt runs down to
    ''' -udtSetting.FinLength with a vertical side at -FHip. As in the kimono yoke, the skirt's
    ''' centre seam and hem allowance are added while giComponentFlag holds SKIRT, and the belt
    ''' length is FHip + 20.
    ''' </summary>
    Friend Sub SheathOversizedKimonoFront()

        Try

            giFBodySide = 0

            Call GetLayer(iLayerNum, colLayerColor, 1)
            Call GetTShirtChest(FChest, BChest, FHip, BHip)

            FrontFinLength = -(udtSetting.HipDepth)
            Call DrawNecklineFront(SideDartAngle, FrontFinLength, BustAdj, iLayerNum, colLayerColor)
            Call GetCollectionsCfNeckPoint(CfNeckPt) 'needed for center front seam 
            NeckPt.X = gdpFNeckPt.X : NeckPt.Y = gdpFNeckPt.Y
            ShoulderPt.X = gdpFShldPt.X : ShoulderPt.Y = gdpFShldPt.Y
            gdFShLth = LINELENGTH(NeckPt, ShoulderPt)

            Call Locate(NeckPt, ShoulderPt, gdFShLth + udtSetting.SleeveLength, ArmscyeTop)

            ' ArmscyeBottom sits directly under ArmscyeTop at FrontFinLength, with CfWaistPt at
            ' the centre on the same height.
            ArmscyeBottom.X = ArmscyeTop.X : ArmscyeBottom.Y = FrontFinLength
            FSideHip.X = -FHip : FSideHip.Y = FrontFinLength
            CfWaistPt.X = GRAIN : CfWaistPt.Y = ArmscyeBottom.Y
            ' P0 and P1 mark a horizontal line at the centre neck's height, from the centre to the
            ' sleeve end.
            P0.X = GRAIN : P0.Y = CfNeckPt.Y
            P1.X = ArmscyeTop.X : P1.Y = P0.Y
            CfHem.X = GRAIN : CfHem.Y = -udtSetting.FinLength
            FSideHem.X = FSideHip.X : FSideHem.Y = CfHem.Y

            Call AddLineBP(NeckPt, ArmscyeTop)
            Call AddLineBP(ArmscyeTop, ArmscyeBottom)
            Call AddLineBP(CfWaistPt, ArmscyeBottom)

            Call RectangleMarking(FSideHip)
            Call DrawMarkings(P0, P1)

            ' The skirt is drawn after GetLayer 7 and labelled on layer 102.
            Call GetLayer(iLayerNum, colLayerColor, 7)
            Call DrawCF(CfWaistPt, CfHem)
            Call AddLineBP(CfWaistPt, FSideHip)
            Call RectangleMarking(FSideHip)
            Call AddLineBP(FSideHip, FSideHem)
            Call DrawHemline(CfHem, FSideHem)

            giComponentFlag = SKIRT
            If udtSetting.SeamAll > GRAIN Then Call DrawVerticalCenterSeams(CfWaistPt, udtSetting.SeamAll, True, FULLSMALL)
            If udtSetting.SeamAll > GRAIN Then Call DrawStraightFrontHemAllowance(False, CfHem, FSideHem)
            giComponentFlag = BRA
            If udtSetting.SeamAll > GRAIN Then Call AddSeams(100, colUFront, US)
            If udtSetting.SeamAll > GRAIN Then Call AddSeams(102, colUSFront, US)

            dpP0.X = CfWaistPt.X - 3 : dpP0.Y = CfWaistPt.Y + 3
            gsPieceName = "Front and Back" : Call DrawStyleText(dpP0, 100)
            dpP0.X = CfWaistPt.X - 3 : dpP0.Y = CfWaistPt.Y - 3
            gsPieceName = "Skirt Front and Back" : Call DrawText(dpP0, 102)
            dpP0.X = GRAIN : dpP0.Y = -5
            Call SeparatePieces(102, dpP0)

            gdBeltLength = FHip + 20

        Catch ex As Exception

            'Code - GarviNia.233.1.2

            Dim sMethodName As String = System.Reflection.MethodBase.GetCurrentMethod.Name
            Call GeneralError(sMethodName, ex)

        End Try

    End Sub

    ''' <summary>
    ''' A flat piece labelled for front and back, with a sleeve, a side that flares out below the
    ''' waist, and a rectangle from the centre to half the hip width that drops to the centre hem.
    ''' The length comes from GetDressWaistLength. The sleeve extends the shoulder line by
    ''' SleeveLength and drops straight by half of SleeveHemCir, and the hem arcs from the centre
    ''' hem up to the side hem.
    ''' </summary>
    Friend Sub SheathSquaredHemlineFront()

        Try

            giFBodySide = 0

            Call GetLayer(iLayerNum, colLayerColor, 1)
            Call GetDressWaistLength(FrontFinLength, BackFinLength)
            Call GetHip(FHip, BHip)

            Call DrawNecklineFront(SideDartAngle, FrontFinLength, BustAdj, iLayerNum, colLayerColor)
            NeckPt.X = gdpFNeckPt.X : NeckPt.Y = gdpFNeckPt.Y
            ShoulderPt.X = gdpFShldPt.X : ShoulderPt.Y = gdpFShldPt.Y
            gdFShLth = LINELENGTH(NeckPt, ShoulderPt)
            Call Locate(NeckPt, ShoulderPt, gdFShLth + udtSetting.SleeveLength, ArmscyeTop)
            ArmscyeBottom.X = ArmscyeTop.X : ArmscyeBottom.Y = ArmscyeTop.Y - (udtSetting.SleeveHemCir / 2)
            P0R.X = GRAIN : P0R.Y = GRAIN
            ' With an FHip of 10, P0L sits at X -5, the side waist at -11 and the side hem at -12;
            ' the side hem is 1 higher than the centre hem, which lies HipDepth below P0L.
            P0L.X = -(FHip / 2) : P0L.Y = GRAIN
            FCenterHem.X = P0L.X : FCenterHem.Y = P0L.Y - udtSetting.HipDepth
            FSideWaist.X = -(FHip + 1) : FSideWaist.Y = GRAIN
            FSideHem.X = -(FHip + 2) : FSideHem.Y = FCenterHem.Y + 1

            Call Locate(FSideWaist, FSideHem, -1 / 4, P0)
            ' The underarm arc's control sits 1/4 toward the centre from the sleeve's lower end,
            ' at the same height, and the arc runs from there to the side waist.
            P0.X = ArmscyeBottom.X + 1 / 4
            P0.Y = ArmscyeBottom.Y

            Call AddLineBP(NeckPt, ArmscyeTop)
            Call AddLineBP(ArmscyeTop, ArmscyeBottom)
            Call AddLineBP(FSideWaist, FSideHem)
            Call AddArcBP(ArmscyeBottom, P0, FSideWaist)

            Call AddLineBP(P0R, P0L)
            Call AddLineBP(P0L, FCenterHem)
            ' The hem arc's control sits 1/4 toward the side from the centre hem.
            dpP0.X = FCenterHem.X - 1 / 4 : dpP0.Y = FCenterHem.Y
            Call AddArcBP(FCenterHem, dpP0, FSideHem)

            If udtSetting.SeamAll > GRAIN Then Call AddSeams(iLayerNum, colLayerColor, US)

            dpP0.X = FArmDepth.X + 4 : dpP0.Y = FArmDepth.Y
            gsPieceName = "Front and Back" : Call DrawStyleText(dpP0, 100)

        Catch ex As Exception

            'Code - GarviNia.3110.5.11

            Dim sMethodName As String = System.Reflection.MethodBase.GetCurrentMethod.Name
            Call GeneralError(sMethodName, ex)

        End Try

    End Sub

    ''' <summary>
    ''' Left front for the pleated crossover: the darted sheath front, with upper darts only for the
    ''' listed dart styles and lengths from GetSkirtFinLength, labelled and left in place.
    ''' </summary>
    Friend Sub SheathPleatedCrossoverFront()

        Try

            giFBodySide = 0

            Call GetLayer(iLayerNum, colLayerColor, 1)
            Call GetSkirtFinLength(FrontFinLength, BackFinLength, SideFrontFinLength, SideBackFinLength)

            Call GetFrontDartPoint(FUDartPoint, FLDartPoint)
            Call BustCupAdjustment(BustAdj)
            Call GetChest(FChest, BChest)
            Call GetWaist(FWaist, BWaist)
            Call GetHip(FHip, BHip)
            Call GetFrontSideWaist(FChest, FWaist, FHip, FSideWaist)
            Call CalcSheathSideBustDart(SideTop, SideBottom, FSideWaist, FArmDepth, SideDartCenter, SideDartPt)
            Depth = udtMeas.Cf / 3 * 2

            SideDartAngle = CalcAngle(FUDartPoint, SideTop, SideBottom)
            FArmDepth.Y = FArmDepth.Y + BustAdj * 2

            Call DrawNecklineFront(SideDartAngle, FrontFinLength, BustAdj, iLayerNum, colLayerColor)
            Call CalcFrontShoulderPt(NeckPt, ShoulderPt)
            Call CalcFrontArmhole(FArmDepth, UarmMid, ArmscyeTop, LArmMid, ArmscyeBottom)
            Select Case udtStyle.FDarts
                Case LEVEL, MEDIUM, NOTCHED, MATCHED
                    Call CalcUpperFrontDarts(NeckPt, ShoulderPt, FUDartPoint, UarmMid, LArmMid, FArmDepth, SideDartAngle, ShoulderRight, ShoulderLeft, ArmscyeTop, ArmscyeBottom)
            End Select
            Call DrawBustPt()
            Call DrawFrontShoulderLine(NeckPt, ShoulderPt, ShoulderRight, ShoulderLeft)
            Call DrawFrontArmhole(NeckPt, ShoulderPt, FChest, FArmDepth, UarmMid, ArmscyeTop, ArmscyeBottom, LArmMid)
            Call DrawSheathFrontSideseam(FArmDepth, SideTop, SideBottom, FSideWaist)
            Call DrawFrontUpperDarts(NeckPt, FUDartPoint, SideTop, SideBottom, ShoulderLeft, ShoulderRight, ArmscyeTop, ArmscyeBottom, SideDartCenter, SideDartPt, FArmDepth, FSideWaist)
            Call DrawCollectionsSheathFrontSkirt(FSideWaist, FHip, iLayerNum, colLayerColor)

            If udtSetting.SeamAll > GRAIN Then Call AddSeams(iLayerNum, colLayerColor, US)

            dpP0.X = FArmDepth.X + 4 : dpP0.Y = FArmDepth.Y
            gsPieceName = "Left Front" : Call DrawStyleText(dpP0, 100)


        Catch ex As Exception

            'Code - GarviNia.4.12.19

            Dim sMethodName As String = System.Reflection.MethodBase.GetCurrentMethod.Name
            Call GeneralError(sMethodName, ex)

        End Try

    End Sub

    ''' <summary>
    ''' Right front for the pleated crossover: the same darted draft with giFBodySide set to
    ''' RIGHTSIDE and piece 3's layer. It places a circle marking at the dart point instead of the
    ''' bust point, puts the label on layer 101, moves that layer 30 along X and flips it
    ''' vertically. It then drafts the pleated inset panel and the vestee.
    ''' </summary>
    Friend Sub SheathPleatedCrossoverRightFront()

        Try

            giFBodySide = RIGHTSIDE

            Call GetLayer(iLayerNum, colLayerColor, 3)
            Call GetSkirtFinLength(FrontFinLength, BackFinLength, SideFrontFinLength, SideBackFinLength)

            Call GetFrontDartPoint(FUDartPoint, FLDartPoint)
            Call BustCupAdjustment(BustAdj)
            Call GetChest(FChest, BChest)
            Call GetWaist(FWaist, BWaist)
            Call GetHip(FHip, BHip)
            Call GetFrontSideWaist(FChest, FWaist, FHip, FSideWaist)
            Call CalcSheathSideBustDart(SideTop, SideBottom, FSideWaist, FArmDepth, SideDartCenter, SideDartPt)
            Depth = udtMeas.Cf / 3 * 2

            SideDartAngle = CalcAngle(FUDartPoint, SideTop, SideBottom)
            FArmDepth.Y = FArmDepth.Y + BustAdj * 2

            Call DrawNecklineFront(SideDartAngle, FrontFinLength, BustAdj, iLayerNum, colLayerColor)
            Call CalcFrontShoulderPt(NeckPt, ShoulderPt)
            Call CalcFrontArmhole(FArmDepth, UarmMid, ArmscyeTop, LArmMid, ArmscyeBottom)
            Select Case udtStyle.FDarts
                Case LEVEL, MEDIUM, NOTCHED, MATCHED
                    Call CalcUpperFrontDarts(NeckPt, ShoulderPt, FUDartPoint, UarmMid, LArmMid, FArmDepth, SideDartAngle, ShoulderRight, ShoulderLeft, ArmscyeTop, ArmscyeBottom)
            End Select

            Call CircleMarking(FUDartPoint)
            Call DrawFrontShoulderLine(NeckPt, ShoulderPt, ShoulderRight, ShoulderLeft)
            Call DrawFrontArmhole(NeckPt, ShoulderPt, FChest, FArmDepth, UarmMid, ArmscyeTop, ArmscyeBottom, LArmMid)
            Call DrawSheathFrontSideseam(FArmDepth, SideTop, SideBottom, FSideWaist)
            Call DrawFrontUpperDarts(NeckPt, FUDartPoint, SideTop, SideBottom, ShoulderLeft, ShoulderRight, ArmscyeTop, ArmscyeBottom, SideDartCenter, SideDartPt, FArmDepth, FSideWaist)
            Call DrawCollectionsSheathFrontSkirt(FSideWaist, FHip, iLayerNum, colLayerColor)

            If udtSetting.SeamAll > GRAIN Then Call AddSeams(iLayerNum, colLayerColor, US)

            dpP0.X = FArmDepth.X + 4 : dpP0.Y = FArmDepth.Y
            gsPieceName = "Right Front" : Call DrawText(dpP0, 101)
            dpP0.X = 30 : dpP0.Y = GRAIN
            ' Moves the layer 101 pieces 30 along X; FlipSelectedVertical then acts on iLayerNum.
            Call SeparatePieces(101, dpP0)
            Call FlipSelectedVertical(iLayerNum)

            ' The panel reads gdpCfNeckPt and gdpCfHem and the vestee fetches the dart point
            ' again, so both run after the front is drawn; DrawVestee also leaves FrontFinLength
            ' at -HipDepth.
            Call CrossoverInsetPanel()
            Call DrawVestee()

        Catch ex As Exception

            'Code - GarviNia.4.12.20

            Dim sMethodName As String = System.Reflection.MethodBase.GetCurrentMethod.Name
            Call GeneralError(sMethodName, ex)

        End Try


    End Sub

    ''' <summary>
    ''' Dartless left front for the pleated crossover. Depth is reduced, the arm depth is placed on
    ''' the chest-to-hem slant and raised 0.5, and the side waist goes on the waist line.
    ''' gdpFArmDepth and gdFSideseamLength are stored, and the front is then drawn and labelled like
    ''' the darted left front.
    ''' </summary>
    Friend Sub SheathPleatedCrossoverNoDartsFront()

        Try

            giFBodySide = 0

            Call GetLayer(iLayerNum, colLayerColor, 1)

            Call GetSkirtFinLength(FrontFinLength, BackFinLength, SideFrontFinLength, SideBackFinLength)
            Call GetFrontDartPoint(FUDartPoint, FLDartPoint)
            Call BustCupAdjustment(BustAdj)
            Call GetChest(FChest, BChest)
            Call GetWaist(FWaist, BWaist)
            Call GetHip(FHip, BHip)
            Call GetFrontSideWaist(FChest, FWaist, FHip, FSideWaist)

            Depth = udtMeas.Cf / 3 * 2

            CbWaist = Depth + BACKLEVELADJUSTMENT - udtMeas.Cb / 2
            Depth = Depth - (CbWaist - 3 / 8)

            SideDartAngle = 0
            dpP0.X = -FChest : dpP0.Y = Depth
            dpP1.X = -FHip : dpP1.Y = FrontFinLength

            Call Locate(dpP0, dpP1, udtSetting.Armdrop, FArmDepth)

            FArmDepth.Y = FArmDepth.Y + 0.5
            FSideWaist.Y = GRAIN

            gdpFArmDepth.X = FArmDepth.X : gdpFArmDepth.Y = FArmDepth.Y
            gdFSideseamLength = LINELENGTH(FArmDepth, FSideWaist)

            Call DrawNecklineFront(SideDartAngle, FrontFinLength, BustAdj, iLayerNum, colLayerColor)
            Call CalcFrontShoulderPt(NeckPt, ShoulderPt)
            Call CalcFrontArmhole(FArmDepth, UarmMid, ArmscyeTop, LArmMid, ArmscyeBottom)
            Call DrawBustPt()
            Call DrawFrontShoulderLine(NeckPt, ShoulderPt, ShoulderRight, ShoulderLeft)
            Call DrawFrontArmhole(NeckPt, ShoulderPt, FChest, FArmDepth, UarmMid, ArmscyeTop, ArmscyeBottom, LArmMid)
            Call DrawSheathFrontSideseam(FArmDepth, SideTop, SideBottom, FSideWaist)
            Call DrawCollectionsSheathFrontSkirt(FSideWaist, FHip, iLayerNum, colLayerColor)

            If udtSetting.SeamAll > GRAIN Then Call AddSeams(iLayerNum, colLayerColor, US)

            dpP0.X = FArmDepth.X + 4 : dpP0.Y = FArmDepth.Y
            gsPieceName = "Left Front" : Call DrawStyleText(dpP0, 100)


        Catch ex As Exception

            'Code - GarviNia.10.1.5

            Dim sMethodName As String = System.Reflection.MethodBase.GetCurrentMethod.Name
            Call GeneralError(sMethodName, ex)

        End Try


    End Sub

    ''' <summary>
    ''' Dartless right front: the same placement as the dartless left front, on piece 3's layer with
    ''' giFBodySide set to RIGHTSIDE. As in the darted right front, it is then moved 30, flipped,
    ''' and followed by the inset panel and the vestee.
    ''' </summary>
    Friend Sub SheathPleatedCrossoverNoDartsRightFront()

        Try

            giFBodySide = RIGHTSIDE

            Call GetLayer(iLayerNum, colLayerColor, 3)

            Call GetSkirtFinLength(FrontFinLength, BackFinLength, SideFrontFinLength, SideBackFinLength)
            Call GetFrontDartPoint(FUDartPoint, FLDartPoint)

            Call BustCupAdjustment(BustAdj)
            Call GetChest(FChest, BChest)
            Call GetWaist(FWaist, BWaist)
            Call GetHip(FHip, BHip)
            Call GetFrontSideWaist(FChest, FWaist, FHip, FSideWaist)
            Depth = udtMeas.Cf / 3 * 2

            CbWaist = Depth + BACKLEVELADJUSTMENT - udtMeas.Cb / 2
            Depth = Depth - (CbWaist - 3 / 8)

            SideDartAngle = 0
            dpP0.X = -FChest : dpP0.Y = Depth
            dpP1.X = -FHip : dpP1.Y = FrontFinLength

            Call Locate(dpP0, dpP1, udtSetting.Armdrop, FArmDepth)
            FArmDepth.Y = FArmDepth.Y + 0.5
            FSideWaist.Y = GRAIN

            gdpFArmDepth.X = FArmDepth.X : gdpFArmDepth.Y = FArmDepth.Y
            gdFSideseamLength = LINELENGTH(FArmDepth, FSideWaist)

            Call DrawNecklineFront(SideDartAngle, FrontFinLength, BustAdj, iLayerNum, colLayerColor)
            Call CalcFrontShoulderPt(NeckPt, ShoulderPt)
            Call CalcFrontArmhole(FArmDepth, UarmMid, ArmscyeTop, LArmMid, ArmscyeBottom)
            Call CircleMarking(FUDartPoint)
            Call DrawFrontShoulderLine(NeckPt, ShoulderPt, ShoulderRight, ShoulderLeft)
            Call DrawFrontArmhole(NeckPt, ShoulderPt, FChest, FArmDepth, UarmMid, ArmscyeTop, ArmscyeBottom, LArmMid)
            Call DrawSheathFrontSideseam(FArmDepth, SideTop, SideBottom, FSideWaist)
            Call DrawCollectionsSheathFrontSkirt(FSideWaist, FHip, iLayerNum, colLayerColor)

            If udtSetting.SeamAll > GRAIN Then Call AddSeams(iLayerNum, colLayerColor, US)

            dpP0.X = FArmDepth.X + 4 : dpP0.Y = FArmDepth.Y
            gsPieceName = "Right Front" : Call DrawText(dpP0, 101)
            dpP0.X = 30 : dpP0.Y = GRAIN
            Call SeparatePieces(101, dpP0)
            Call FlipSelectedVertical(iLayerNum)

            Call CrossoverInsetPanel()
            Call DrawVestee()

        Catch ex As Exception

            'Code - GarviNia.10.1.6

            Dim sMethodName As String = System.Reflection.MethodBase.GetCurrentMethod.Name
            Call GeneralError(sMethodName, ex)

        End Try


    End Sub

    ''' <summary>
    ''' Vestee: a rectangle drawn after GetLayer 7, from the centre line to the dart point's X and
    ''' from the dart point's height down to -HipDepth. Setting FrontFinLength here changes the
    ''' module field, so any draft that later skips fetching its length sees -HipDepth. The piece is
    ''' labelled and moved by (15, 10).
    ''' </summary>
    Friend Sub DrawVestee()

        Call GetLayer(iLayerNum, colLayerColor, 7)
        Call GetFrontDartPoint(FUDartPoint, FLDartPoint)

        FrontFinLength = -(udtSetting.HipDepth)
        dpP0.X = GRAIN : dpP0.Y = FUDartPoint.Y
        dpP1.X = GRAIN : dpP1.Y = FrontFinLength

        Call DrawCF(dpP0, dpP1)
        If udtSetting.SeamAll > GRAIN Then Call DrawVerticalCenterSeams(dpP0, udtSetting.SeamAll, True, FULLSMALL)
        If udtSetting.SeamAll > GRAIN Then Call DrawVerticalCenterSeams(dpP1, udtSetting.SeamAll, False, FULLSMALL)

        ' The top edge runs along the dart point's height, the side drops straight at the dart
        ' point's X, and the bottom runs back to the centre.
        Call AddLineBP(dpP0, FUDartPoint)
        dpP0.X = FUDartPoint.X : dpP0.Y = FrontFinLength
        Call AddLineBP(FUDartPoint, dpP0)
        Call AddLineBP(dpP0, dpP1)

        If udtSetting.SeamAll > GRAIN Then Call AddSeams(iLayerNum, colLayerColor, US)

        dpP0.X = FUDartPoint.X + 2 : dpP0.Y = FUDartPoint.Y - 2
        gsPieceName = "Vestee" : Call DrawText(dpP0, iLayerNum)
        dpP0.X = 15 : dpP0.Y = 10
        Call SeparatePieces(iLayerNum, dpP0)

    End Sub

    ''' <summary>
    ''' Pleated panel for the crossover: a rectangle from half the hip width on the side to 1.5
    ''' pleat widths past the global centre neck, running from gdpCfNeckPt's height to gdpCfHem's.
    ''' Those globals therefore have to hold the current front's values. One marked line, one pleat
    ''' centre and its two folds are drawn, and the piece is moved by (15, -5) and flipped.
    ''' </summary>
    Friend Sub CrossoverInsetPanel()

        Call GetLayer(iLayerNum, colLayerColor, 10)
        Call GetHip(FHip, BHip)

        ' With an FHip of 10, a PleatWidth of 2 and the centre neck at X 0, P0L sits at -5 and P0R
        ' at 3.
        P0L.X = -(FHip / 2) : P0L.Y = gdpCfNeckPt.Y
        LegLength = LINELENGTH(P0L, gdpCfNeckPt)
        P0R.X = gdpCfNeckPt.X + udtSetting.PleatWidth * 1.5 : P0R.Y = gdpCfNeckPt.Y
        P1L.X = P0L.X : P1L.Y = gdpCfHem.Y
        P1R.X = P0R.X : P1R.Y = gdpCfHem.Y

        Call AddLineBP(P0L, P0R)
        Call AddLineBP(P0L, P1L)
        Call AddLineBP(P0R, P1R)
        Call DrawHemline(P1L, P1R)

        ' The first marking lies half a pleat width in from P0L, at X -4 in that example, with a
        ' circle at its top.
        Call Locate(P0L, P0R, udtSetting.PleatWidth / 2, P1Center)
        P1CenterHem.X = P1Center.X : P1CenterHem.Y = gdpCfHem.Y
        Call DrawMarkings(P1Center, P1CenterHem)
        Call CircleMarking(P1Center)

        ' The pleat centre lies midway between that marking and P0R, at X -0.5 in the example,
        ' with fold lines half a pleat width either side at -1.5 and 0.5, each marked to the hem
        ' and given a rectangle marking at the top.
        Call LocateMid(P1Center, P0R, P0Center)
        Call Locate(P0Center, P0L, udtSetting.PleatWidth / 2, P2L)
        Call Locate(P0Center, P0R, udtSetting.PleatWidth / 2, P2R)
        P0CenterHem.X = P0Center.X : P0CenterHem.Y = gdpCfHem.Y
        Call DrawPleatCenter(P0Center, P0CenterHem)
        P2CenterHem.X = P2L.X : P2CenterHem.Y = gdpCfHem.Y
        Call DrawMarkings(P2L, P2CenterHem)
        P2CenterHem.X = P2R.X : P2CenterHem.Y = gdpCfHem.Y
        Call DrawMarkings(P2R, P2CenterHem)
        Call RectangleMarking(P2L)
        Call RectangleMarking(P2R)

        ' The label sits 4 in and 4 down from the panel's top side corner.
        dpP0.X = P0L.X + 4 : dpP0.Y = P0L.Y - 4
        gsPieceName = "Pleated Panel" : Call DrawText(dpP0, 132)

        If udtSetting.SeamAll > GRAIN Then Call AddSeams(iLayerNum, colLayerColor, US)
        If udtSetting.SeamAll > GRAIN Then Call DrawStraightFrontHemAllowance(True, P1R, P1L)

        dpP0.X = 15 : dpP0.Y = -5
        Call SeparatePieces(iLayerNum, dpP0)

        Call FlipSelectedVertical(iLayerNum)

    End Sub

    ''' <summary>
    ''' Front with a centre diamond. The bodice ends on lines from the centre neck and from the arm
    ''' depth to a side point at half the hip depth. A diamond piece runs from the centre neck to
    ''' that side point and back to a lower centre tip, and a lower front fills the space below with
    ''' a flared side and a curved hem. The lower tip lies as far below the side point's height as
    ''' the centre neck lies above it, measured to the centre line.
    ''' </summary>
    Friend Sub SheathDiamondChemiseFront()

        Try

            giFBodySide = 0

            Call GetLayer(iLayerNum, colLayerColor, 1)

            Call GetSkirtFinLength(FrontFinLength, BackFinLength, SideFrontFinLength, SideBackFinLength)
            Call GetCfNeckPoint(CfNeckPt)
            Call GetFrontDartPoint(FUDartPoint, FLDartPoint)
            Call BustCupAdjustment(BustAdj)

            Call GetChest(FChest, BChest)
            Call GetWaist(FWaist, BWaist)
            Call GetHip(FHip, BHip)
            Call GetFrontSideWaist(FChest, FWaist, FHip, FSideWaist)

            Depth = udtMeas.Cf / 3 * 2

            FArmDepth.X = -FChest
            ' The arm depth is Depth less Armdrop plus twice the bust adjustment, so 10, 1 and
            ' 0.25 give 9.5.
            FArmDepth.Y = Depth - udtSetting.Armdrop + BustAdj * 2

            Call DrawNecklineFront(SideDartAngle, FrontFinLength, BustAdj, iLayerNum, colLayerColor)
            Call GetLayer(iLayerNum, colLayerColor, 1)
            Call CalcFrontShoulderPt(NeckPt, ShoulderPt)
            Call CalcFrontArmhole(FArmDepth, UarmMid, ArmscyeTop, LArmMid, ArmscyeBottom)

            ' A HipDepth of 8 puts the side point at Y -4; a centre neck at Y 6 on the centre line
            ' then gives a LegLength of 10 and a lower tip at Y -14.
            SsYokePt.X = FArmDepth.X : SsYokePt.Y = -(udtSetting.HipDepth / 2)
            dpP0.X = GRAIN : dpP0.Y = SsYokePt.Y
            LegLength = LINELENGTH(CfNeckPt, dpP0)
            CfYokePt.X = GRAIN : CfYokePt.Y = SsYokePt.Y - LegLength
            CfHem.X = GRAIN : CfHem.Y = FrontFinLength
            FSideHem.X = SsYokePt.X : FSideHem.Y = FrontFinLength
            ' For the hem flare, FSideHem turns about SsYokePt by -dAngle, the angle INCHtoRAD
            ' gives for HemFlare over that edge, and the edge keeps its length; the back turns by
            ' +dAngle instead.
            dAngle = INCHtoRAD(SsYokePt, FSideHem, udtSetting.HemFlare)
            LegLength = LINELENGTH(SsYokePt, FSideHem)
            Call LinePt(SsYokePt, FSideHem, LegLength, -dAngle, FSideHem)

            ' The side seam is measured from the side point up to the arm depth, because the
            ' bodice's side ends at SsYokePt.
            gdFSideseamLength = LINELENGTH(SsYokePt, FArmDepth)

            Call DrawBustPt()
            Call DrawFrontShoulderLine(NeckPt, ShoulderPt, ShoulderRight, ShoulderLeft)
            Call DrawFrontArmhole(NeckPt, ShoulderPt, FChest, FArmDepth, UarmMid, ArmscyeTop, ArmscyeBottom, LArmMid)
            Call AddLineBP(CfNeckPt, SsYokePt)
            Call AddLineBP(FArmDepth, SsYokePt)

            ' The diamond is drawn after GetLayer 7 and labelled Center Front on layer 102: a
            ' centre line from the neck to the lower tip, and both edges through the side point.
            Call GetLayer(iLayerNum, colLayerColor, 7)
            Call DrawCF(CfNeckPt, CfYokePt)
            Call AddLineBP(CfNeckPt, SsYokePt)
            Call AddLineBP(SsYokePt, CfYokePt)
            If udtSetting.SeamAll > GRAIN Then Call DrawDiagonalCenterSeams(CfNeckPt, udtSetting.SeamAll, True, 45, 1)
            If udtSetting.SeamAll > GRAIN Then Call DrawDiagonalCenterSeams(CfYokePt, udtSetting.SeamAll, False, 45, 1)

            ' The lower front is drawn after GetLayer 3: the centre from the tip to the hem, the
            ' diamond's lower edge, the flared side, and a hem arc whose control sits 3 in from
            ' the centre hem.
            Call GetLayer(iLayerNum, colLayerColor, 3)
            Call DrawCF(CfYokePt, CfHem)
            Call AddLineBP(SsYokePt, CfYokePt)
            Call AddLineBP(SsYokePt, FSideHem)
            dpP0.X = -3 : dpP0.Y = CfHem.Y
            Call AddArcBP(CfHem, dpP0, FSideHem)
            If udtSetting.SeamAll > GRAIN Then Call DrawVerticalCenterSeams(CfYokePt, udtSetting.SeamAll, True, 2)
            If udtSetting.SeamAll > GRAIN Then Call DrawVerticalCenterSeams(CfHem, udtSetting.SeamAll, False, NOHEMALLOWANCE)

            If udtSetting.SeamAll > GRAIN Then Call AddSeams(100, colUFront, US)
            If udtSetting.SeamAll > GRAIN Then Call AddSeams(102, colUSFront, US)
            If udtSetting.SeamAll > GRAIN Then Call AddSeams(101, colUCFront, US)

            dpP0.X = FArmDepth.X + 4 : dpP0.Y = FArmDepth.Y
            gsPieceName = "Front" : Call DrawStyleText(dpP0, 100)
            dpP0.X = CfNeckPt.X - 2 : dpP0.Y = CfNeckPt.Y - 6
            gsPieceName = "Center Front" : Call DrawText(dpP0, 102)
            dpP0.X = CfYokePt.X - 2 : dpP0.Y = CfYokePt.Y - 2
            gsPieceName = "Lower Front" : Call DrawText(dpP0, 101)
            ' The diamond moves down 5 and the lower front down 10; the bodice stays.
            dpP0.X = GRAIN : dpP0.Y = -5
            Call SeparatePieces(102, dpP0)
            dpP0.X = GRAIN : dpP0.Y = -10
            Call SeparatePieces(101, dpP0)

        Catch ex As Exception

            'Code - GarviNia.1036.3.3

            Dim sMethodName As String = System.Reflection.MethodBase.GetCurrentMethod.Name
            Call GeneralError(sMethodName, ex)

        End Try


    End Sub

    ''' <summary>
    ''' Back with a centre-back diamond that mirrors the chemise front about -gdBodyWidth. The arm
    ''' depth is placed gdFSideseamLength from the side point toward its starting position, so the
    ''' back side seam takes the front's stored length, and the armhole is built from that point.
    ''' The pieces are labelled on 104, 105 and 107 and moved with the collections back offset.
    ''' </summary>
    Friend Sub SheathDiamondChemiseBack()

        giBBodySide = 0

        Call GetLayer(iLayerNum, colLayerColor, 2)

        Call GetSkirtFinLength(FrontFinLength, BackFinLength, SideFrontFinLength, SideBackFinLength)
        Call GetExtensions(FExtension, BExtension)
        Call GetCbNeckPoint(CbNeckPt)
        Call GetChest(FChest, BChest)
        Call GetWaist(FWaist, BWaist)
        Call GetHip(FHip, BHip)
        Call GetBackSideWaist(BChest, BWaist, BHip, BSideWaist)

        Depth = udtMeas.Cf / 3 * 2

        BArmDepth.X = -(gdBodyWidth - BChest)
        BArmDepth.Y = Depth
        BSideWaist.X = -(gdBodyWidth - (BHip - 3 / 4))
        BSideWaist.Y = GRAIN

        Call DrawNecklineBack(BackFinLength, 104, colUBack)
        Call GetLayer(iLayerNum, colLayerColor, 2)

        SsYokePt.X = BArmDepth.X : SsYokePt.Y = -(udtSetting.HipDepth / 2)
        dpP0.X = -gdBodyWidth : dpP0.Y = SsYokePt.Y
        LegLength = LINELENGTH(CbNeckPt, dpP0)
        Dim CbYokePt As Point2d
        ' The lower centre back tip mirrors the centre back neck across the side point's height,
        ' as on the front.
        CbYokePt.X = -gdBodyWidth : CbYokePt.Y = SsYokePt.Y - LegLength
        CbHem.X = -gdBodyWidth : CbHem.Y = BackFinLength
        BSideHem.X = SsYokePt.X : BSideHem.Y = BackFinLength
        dAngle = INCHtoRAD(SsYokePt, BSideHem, udtSetting.HemFlare)
        LegLength = LINELENGTH(SsYokePt, BSideHem)
        ' The back flare turns by +dAngle where the front used -dAngle.
        Call LinePt(SsYokePt, BSideHem, LegLength, dAngle, BSideHem)

        ' Moves the arm depth to gdFSideseamLength from SsYokePt along the line toward its first
        ' position; gdpBArmDepth is stored from the result both before and after the armhole
        ' calls.
        Call Locate(SsYokePt, BArmDepth, gdFSideseamLength, BArmDepth)
        gdpBArmDepth.X = BArmDepth.X : gdpBArmDepth.Y = BArmDepth.Y

        BNeckPt.X = gdpBNeckPt.X : BNeckPt.Y = gdpBNeckPt.Y
        ShoulderPt.X = gdpBShldPt.X : ShoulderPt.Y = gdpBShldPt.Y
        Call DrawBackShoulderLine(BNeckPt, ShoulderPt)
        Call CalcBackArmhole(ShoulderPt, BArmDepth, UarmMid, ArmscyeTop, LArmMid, ArmscyeBottom)

        Call DrawBackArmhole(BNeckPt, ShoulderPt, BArmDepth, UarmMid, ArmscyeTop, LArmMid)

        'use drawn back shoulder point in case shoulder length adjustment was made
        gdpBShldPt.X = ShoulderPt.X
        gdpBShldPt.Y = ShoulderPt.Y

        gdpBArmDepth.X = BArmDepth.X : gdpBArmDepth.Y = BArmDepth.Y

        Call AddLineBP(CbNeckPt, SsYokePt)
        Call AddLineBP(BArmDepth, SsYokePt)

        ' The centre back diamond is drawn after GetLayer 8, with the alternate centre back
        ' running from the neck down to the tip's height.
        Call GetLayer(iLayerNum, colLayerColor, 8)
        Call DrawAlternateCenterBack(CbNeckPt, CbYokePt.Y, BExtension, iLayerNum, colLayerColor)
        Call AddLineBP(CbNeckPt, SsYokePt)
        Call AddLineBP(SsYokePt, CbYokePt)

        ' The lower back is drawn after GetLayer 4, with the alternate centre back from the tip to
        ' the hem; the hem arc's control sits 3 from the centre back.
        Call GetLayer(iLayerNum, colLayerColor, 4)
        Call DrawAlternateCenterBack(CbYokePt, CbHem.Y, BExtension, iLayerNum, colLayerColor)
        Call AddLineBP(SsYokePt, CbYokePt)

        Call AddLineBP(SsYokePt, BSideHem)
        dpP0.X = -(gdBodyWidth - 3) : dpP0.Y = CbHem.Y
        Call AddArcBP(CbHem, dpP0, BSideHem)

        If udtSetting.SeamAll > GRAIN Then Call AddSeams(104, colUBack, US)
        If udtSetting.SeamAll > GRAIN Then Call AddSeams(105, colUSBack, US)
        If udtSetting.SeamAll > GRAIN Then Call AddSeams(107, colUCBack, US)

        dpP0.X = CbNeckPt.X + 4 : dpP0.Y = CbNeckPt.Y - 2
        gsPieceName = "Back" : Call DrawText(dpP0, 104)
        dpP0.X = CbNeckPt.X + 1 : dpP0.Y = CbNeckPt.Y - 6
        gsPieceName = "Center Back" : Call DrawText(dpP0, 105)
        dpP0.X = CbYokePt.X + 2 : dpP0.Y = CbYokePt.Y - 2
        gsPieceName = "Lower Back" : Call DrawText(dpP0, 107)
        ' All three pieces take the collections back offset's X; the diamond then goes to Y -5 and
        ' the lower back to -10.
        Call GetCollectionsSeparatePiecesBackOffset(dpP0)
        Call SeparatePieces(104, dpP0)
        dpP0.Y = -5
        Call SeparatePieces(105, dpP0)
        dpP0.Y = -10
        Call SeparatePieces(107, dpP0)

    End Sub

    ''' <summary>
    ''' Straight front with two vertical fold lines fPleatWidth apart. They run from the
    ''' shoulder-level top down to a kick pleat height above the hem, with the pleat centre between
    ''' them. The chest, waist and hip widths each gain fPleatWidth to make room for the pleat. The
    ''' sub has no Try block and ends by calling SheathPrincessPleatsBack, so one call drafts both
    ''' pieces.
    ''' </summary>
    Friend Sub SheathPrincessPleatsFront()

        Dim fPleatWidth As Double

        'Get Front Values
        Call GetSkirtFinLength(FrontFinLength, BackFinLength, SideFrontFinLength, SideBackFinLength)
        Call BustCupAdjustment(BustAdj)
        Call GetFrontDartPoint(FUDartPoint, FLDartPoint)
        Call GetChest(FChest, BChest)
        Call GetWaist(FWaist, BWaist)
        Call GetHip(FHip, BHip)

        ' Each pleat takes two pleat widths of fabric: a PleatWidth of 1.5 gives an fPleatWidth of
        ' 3.
        fPleatWidth = udtSetting.PleatWidth * 2

        Depth = udtMeas.Cf / 3 * 2

        CfNeckPt.X = GRAIN
        ' The centre top sits Armdrop below Depth, level with the arm depth and both top fold
        ' points, so the top edge is straight.
        CfNeckPt.Y = Depth - udtSetting.Armdrop

        ' The right fold line sits at the dart point's X, and the left one fPleatWidth further
        ' toward the side.
        ShoulderRightDart.X = FUDartPoint.X
        ShoulderRightDart.Y = CfNeckPt.Y

        ShoulderLeftDart.X = FUDartPoint.X - fPleatWidth
        ShoulderLeftDart.Y = CfNeckPt.Y

        FArmDepth.X = -(FChest + fPleatWidth)
        FArmDepth.Y = CfNeckPt.Y


        ' STRAIGHT puts the side waist at the hip width plus the pleat; other fits take 3/4 off
        ' the hip width first, so an FHip of 10 and an fPleatWidth of 3 give -13 or -12.25.
        Select Case udtStyle.WaistFit
            Case STRAIGHT
                FSideWaist.X = -(FHip + fPleatWidth)
            Case Else
                FSideWaist.X = -(FHip - 3 / 4 + fPleatWidth)
        End Select
        FSideWaist.Y = GRAIN

        FSideHip.X = -(FHip + fPleatWidth)
        FSideHip.Y = -udtSetting.HipDepth

        WaistRightDart.X = FUDartPoint.X
        ' The folds stop KickPleatHeight above the hem, so a finished length of -20 and a
        ' KickPleatHeight of 6 end them at -14.
        WaistRightDart.Y = FrontFinLength + udtSetting.KickPleatHeight
        WaistLeftDart.X = FUDartPoint.X - fPleatWidth
        WaistLeftDart.Y = FrontFinLength + udtSetting.KickPleatHeight

        CfHem.X = GRAIN : CfHem.Y = FrontFinLength
        FSideHem.X = FSideHip.X : FSideHem.Y = CfHem.Y

        Call GetExtensions(FExtension, BExtension)
        Call DrawAlternateCenterFront(CfNeckPt, FrontFinLength, FExtension, 100, colUFront)

        Call GetLayer(iLayerNum, colLayerColor, 1)
        Call DrawBustPt()
        Call AddLineBP(CfNeckPt, ShoulderRightDart)
        Call AddLineBP(ShoulderLeftDart, FArmDepth)

        Call AddLineBP(ShoulderRightDart, WaistRightDart)
        Call AddLineBP(ShoulderLeftDart, WaistLeftDart)

        Call AddLineBP(WaistRightDart, WaistLeftDart)
        ' The pleat centre sits PleatWidth toward the side from the right fold, halfway to the
        ' left fold, and is marked from the kick height to the hem; the folds are also marked down
        ' to the hem.
        dpP0.X = WaistRightDart.X - udtSetting.PleatWidth : dpP0.Y = WaistRightDart.Y
        dpP1.X = dpP0.X : dpP1.Y = CfHem.Y
        Call DrawPleatCenter(dpP0, dpP1)
        dpP0.X = WaistRightDart.X : dpP0.Y = CfHem.Y
        Call DrawMarkings(WaistRightDart, dpP0)
        dpP0.X = WaistLeftDart.X : dpP0.Y = CfHem.Y
        Call DrawMarkings(WaistLeftDart, dpP0)
        Call AddLineBP(CfHem, FSideHem)

        ' gdFSideseamLength is set only in the shaped case; for STRAIGHT it keeps its earlier
        ' value.
        Select Case udtStyle.WaistFit

            Case STRAIGHT
                Call AddLineBP(FArmDepth, FSideHem)

            Case Else
                dpP0.X = FSideHip.X : dpP0.Y = FSideHip.Y + 1 / 4
                Call AddLineBP(FArmDepth, FSideWaist)
                Call AddArcBP(FSideWaist, dpP0, FSideHip)
                Call AddLineBP(FSideHip, FSideHem)
                gdFSideseamLength = LINELENGTH(FArmDepth, FSideWaist)

        End Select

        dpP0.X = ShoulderRightDart.X + 1 / 2 : dpP0.Y = ShoulderRightDart.Y - 1
        gsPieceName = "Front" : Call DrawStyleText(dpP0, 100)

        If udtSetting.SeamAll > GRAIN Then Call AddSeams(100, colUFront, US)

        ' Drafts the back as part of the front call.
        SheathPrincessPleatsBack()

    End Sub

    ''' <summary>
    ''' Back mirror of the princess pleats front. The centre back sits at -gdBodyWidth, the fold
    ''' lines at the back dart point's X and fPleatWidth toward the side, and the arm depth, waist
    ''' and hip are each widened by fPleatWidth. The back is labelled, seamed on 104 and moved by
    ''' the back offset, and gdBackXOffset is stored.
    ''' </summary>
    Friend Sub SheathPrincessPleatsBack()

        Dim fPleatWidth As Double

        Call GetSkirtFinLength(FrontFinLength, BackFinLength, SideFrontFinLength, SideBackFinLength)
        ' Only the upper back dart point is used; the second output lands in dpP0, which is reused
        ' below.
        Call GetBackDartPoint(BUDartPoint, dpP0)
        Call GetChest(FChest, BChest)
        Call GetHip(FHip, BHip)
        Call GetWaist(FWaist, BWaist)

        fPleatWidth = udtSetting.PleatWidth * 2

        Depth = udtMeas.Cf / 3 * 2

        CbNeckPt.X = -gdBodyWidth
        CbNeckPt.Y = Depth - udtSetting.Armdrop

        ShoulderLeftDart.X = BUDartPoint.X : ShoulderLeftDart.Y = CbNeckPt.Y
        ShoulderRightDart.X = BUDartPoint.X + fPleatWidth : ShoulderRightDart.Y = CbNeckPt.Y
        ' With a gdBodyWidth of 20, a BChest of 9 and an fPleatWidth of 3, the arm depth X is -8.
        BArmDepth.X = -(gdBodyWidth - BChest - fPleatWidth) : BArmDepth.Y = CbNeckPt.Y

        Select Case udtStyle.WaistFit
            Case STRAIGHT
                BSideWaist.X = -(gdBodyWidth - BHip - fPleatWidth)
            Case Else
                BSideWaist.X = -(gdBodyWidth - (BHip - 3 / 4) - fPleatWidth)
        End Select
        BSideWaist.Y = GRAIN

        BSideHip.X = -(gdBodyWidth - BHip - fPleatWidth) : BSideHip.Y = -udtSetting.HipDepth

        WaistRightDart.X = BUDartPoint.X + fPleatWidth : WaistRightDart.Y = BackFinLength + udtSetting.KickPleatHeight
        WaistLeftDart.X = BUDartPoint.X : WaistLeftDart.Y = BackFinLength + udtSetting.KickPleatHeight
        CbHem.X = -gdBodyWidth : CbHem.Y = BackFinLength
        BSideHem.X = BSideHip.X : BSideHem.Y = CbHem.Y

        Call GetExtensions(FExtension, BExtension)
        Call DrawAlternateCenterBack(CbNeckPt, BackFinLength, BExtension, 104, colUBack)

        Call GetLayer(iLayerNum, colLayerColor, 2)
        Call AddLineBP(CbNeckPt, ShoulderLeftDart)
        Call AddLineBP(ShoulderRightDart, BArmDepth)
        Call AddLineBP(ShoulderLeftDart, WaistLeftDart)
        Call AddLineBP(ShoulderRightDart, WaistRightDart)

        Select Case udtStyle.WaistFit

            Case STRAIGHT
                Call AddLineBP(BArmDepth, BSideHem)

            Case Else
                dpP0.X = BSideHip.X : dpP0.Y = BSideHip.Y + 1 / 4
                Call AddLineBP(BArmDepth, BSideWaist)
                Call AddArcBP(BSideWaist, dpP0, BSideHip)
                Call AddLineBP(BSideHip, BSideHem)

        End Select

        Call AddLineBP(WaistRightDart, WaistLeftDart)
        ' The back pleat centre sits PleatWidth toward positive X from the left fold, midway to
        ' the right fold.
        dpP0.X = WaistLeftDart.X + udtSetting.PleatWidth : dpP0.Y = WaistLeftDart.Y
        dpP1.X = dpP0.X : dpP1.Y = CbHem.Y
        Call DrawPleatCenter(dpP0, dpP1)
        dpP0.X = WaistLeftDart.X : dpP0.Y = CbHem.Y
        Call DrawMarkings(WaistLeftDart, dpP0)
        dpP0.X = WaistRightDart.X : dpP0.Y = CbHem.Y
        Call DrawMarkings(WaistRightDart, dpP0)
        Call AddLineBP(CbHem, BSideHem)

        dpP0.X = CbNeckPt.X + 1 : dpP0.Y = CbNeckPt.Y - 1
        gsPieceName = "Back" : Call DrawText(dpP0, 104)
        If udtSetting.SeamAll > GRAIN Then Call AddSeams(104, colUBack, US)
        Call GetSeparatePiecesBackOffset(dpP0)
        Call SeparatePieces(104, dpP0)
        gdBackXOffset = dpP0.X

    End Sub

    ''' <summary>
    ''' Darted front cut by two curved seams into a bodice, a middle yoke, a lower yoke and a flared
    ''' skirt. Each seam is an arc from a centre point to a side point with a control 1/4 in from
    ''' the side, and the two pieces that share a seam draw the same arc. The side waist and hem sit
    ''' under the arm depth, the skirt side flares by udtSetting.HemFlare, and the three lower
    ''' pieces move down in steps of 5.
    ''' </summary>
    Friend Sub SheathCurvedYokesFront()

        Try

            giFBodySide = 0

            Call GetLayer(iLayerNum, colLayerColor, 1)

            Call GetSkirtFinLength(FrontFinLength, BackFinLength, SideFrontFinLength, SideBackFinLength)
            Call CalcFrontSkirtHemline(CfHem, FSideHip, FSideHem)
            Call GetFrontDartPoint(FUDartPoint, FLDartPoint)
            Call GetCfNeckPoint(CfNeckPt)

            Call BustCupAdjustment(BustAdj)
            Call GetChest(FChest, BChest)
            Call GetWaist(FWaist, BWaist)
            Call GetHip(FHip, BHip)
            Call GetFrontSideWaist(FChest, FWaist, FHip, FSideWaist)
            Call CalcSheathSideBustDart(SideTop, SideBottom, FSideWaist, FArmDepth, SideDartCenter, SideDartPt)
            SideDartAngle = CalcAngle(FUDartPoint, SideTop, SideBottom)
            FArmDepth.Y += BustAdj * 2

            FSideHip.X = -FHip : FSideHip.Y = -udtSetting.HipDepth
            ' CfWaistPt sits at the centre neck's X on the waist line; its midpoint with the neck
            ' gives the middle yoke's lower centre point.
            CfWaistPt.X = CfNeckPt.X : CfWaistPt.Y = GRAIN

            Call DrawNecklineFront(SideDartAngle, FrontFinLength, BustAdj, iLayerNum, colLayerColor)
            Call CalcFrontShoulderPt(NeckPt, ShoulderPt)
            Call CalcFrontArmhole(FArmDepth, UarmMid, ArmscyeTop, LArmMid, ArmscyeBottom)

            Call CalcUpperFrontDarts(NeckPt, ShoulderPt, FUDartPoint, UarmMid, LArmMid, FArmDepth, SideDartAngle, ShoulderRight, ShoulderLeft, ArmscyeTop, ArmscyeBottom)

            ' The side waist and hem sit under the arm depth, so P0L below lies halfway down a
            ' vertical side.
            FSideWaist.X = FArmDepth.X : FSideHem.X = FArmDepth.X

            gdpFArmDepth.X = FArmDepth.X : gdpFArmDepth.Y = FArmDepth.Y

            ' The bodice seam ends at the side halfway between the arm depth and the waist, and
            ' its arc control sits 1/4 toward the centre from there.
            Call LocateMid(FArmDepth, FSideWaist, P0L)
            P0Center.X = P0L.X + 1 / 4
            P0Center.Y = P0L.Y

            ' The lower seams: the first runs from the centre midpoint to the side at Y -2, the
            ' second from the centre at Y -2 to the side at -10, so each slopes down toward the
            ' side.
            Call LocateMid(CfNeckPt, CfWaistPt, P1R)
            P1L.X = FArmDepth.X : P1L.Y = -2
            P1Center.X = P1L.X + 1 / 4 : P1Center.Y = -2
            P2R.X = GRAIN : P2R.Y = -2
            P2L.X = FArmDepth.X : P2L.Y = -10
            P2Center.X = P2L.X + 1 / 4 : P2Center.Y = P2L.Y

            Call GetLayer(iLayerNum, colLayerColor, 1)
            Call DrawFrontShoulderLine(NeckPt, ShoulderPt, ShoulderRight, ShoulderLeft)
            Call DrawFrontArmhole(NeckPt, ShoulderPt, FChest, FArmDepth, UarmMid, ArmscyeTop, ArmscyeBottom, LArmMid)

            Call AddArcBP(CfNeckPt, P0Center, P0L)
            Call AddLineBP(FArmDepth, P0L)
            Call DrawFrontUpperDarts(NeckPt, FUDartPoint, SideTop, SideBottom, ShoulderLeft, ShoulderRight, ArmscyeTop, ArmscyeBottom, SideDartCenter, SideDartPt, FArmDepth, FSideWaist)

            Call GetLayer(iLayerNum, colLayerColor, 7)
            Call DrawCF(CfNeckPt, P1R)
            Call AddArcBP(CfNeckPt, P0Center, P0L)
            Call AddArcBP(P1R, P1Center, P1L)
            Call AddLineBP(P0L, P1L)
            ' Centre seam calls: a horizontal one at the neck end of this yoke and a vertical one
            ' at its lower centre point; the next yoke and the skirt repeat the pairing.
            If udtSetting.SeamAll > GRAIN Then Call DrawHorzCenterSeams(CfNeckPt, udtSetting.SeamAll, False, 1)
            If udtSetting.SeamAll > GRAIN Then Call DrawVerticalCenterSeams(P1R, udtSetting.SeamAll, False, 2)

            Call GetLayer(iLayerNum, colLayerColor, 5)
            Call DrawCF(P1R, P2R)
            Call AddArcBP(P1R, P1Center, P1L)
            Call AddArcBP(P2R, P2Center, P2L)
            Call AddLineBP(P1L, P2L)
            If udtSetting.SeamAll > GRAIN Then Call DrawHorzCenterSeams(P1R, udtSetting.SeamAll, False, 1)
            If udtSetting.SeamAll > GRAIN Then Call DrawVerticalCenterSeams(P2R, udtSetting.SeamAll, False, 2)

            Call GetLayer(iLayerNum, colLayerColor, 3)
            Call DrawCF(P2R, CfHem)
            Call AddArcBP(P2R, P2Center, P2L)
            ' The skirt side turns about P2L by -dAngle for the hem flare and keeps its length;
            ' the hem arc's control sits 1/4 toward the side from the centre hem.
            dAngle = INCHtoRAD(P2L, FSideHem, udtSetting.HemFlare)
            LegLength = LINELENGTH(P2L, FSideHem)
            Call LinePt(P2L, FSideHem, LegLength, -dAngle, FSideHem)
            Call AddLineBP(P2L, FSideHem)

            ' Measured from the arm depth to the side waist moved under it.
            gdFSideseamLength = LINELENGTH(FArmDepth, FSideWaist)

            dpP0.X = CfHem.X - 1 / 4 : dpP0.Y = CfHem.Y
            Call AddArcBP(CfHem, dpP0, FSideHem)
            If udtSetting.SeamAll > GRAIN Then Call DrawHorzCenterSeams(P2R, udtSetting.SeamAll, False, 1)
            If udtSetting.SeamAll > GRAIN Then Call DrawVerticalCenterSeams(CfHem, udtSetting.SeamAll, False, NOHEMALLOWANCE)

            If udtSetting.SeamAll > GRAIN Then Call AddSeams(100, colUFront, US)
            If udtSetting.SeamAll > GRAIN Then Call AddSeams(102, colUSFront, US)
            If udtSetting.SeamAll > GRAIN Then Call AddSeams(103, colUSSFront, US)
            If udtSetting.SeamAll > GRAIN Then Call AddSeams(101, colUCFront, US)

            dpP0.X = FArmDepth.X + 4 : dpP0.Y = FArmDepth.Y + 2
            gsPieceName = "Front" : Call DrawStyleText(dpP0, 100)
            dpP0.X = FArmDepth.X + 4 : dpP0.Y = P0L.Y - 1
            gsPieceName = "Middle Yoke Front" : Call DrawText(dpP0, 102)
            dpP0.X = FArmDepth.X + 4 : dpP0.Y = P1L.Y - 1
            gsPieceName = "Lower Yoke Front" : Call DrawText(dpP0, 103)
            dpP0.X = FArmDepth.X + 4 : dpP0.Y = P2L.Y - 1
            gsPieceName = "Skirt Front" : Call DrawText(dpP0, 101)

            ' The middle yoke, lower yoke and skirt move down to -5, -10 and -15; the bodice
            ' stays.
            dpP0.X = GRAIN : dpP0.Y = -5
            Call SeparatePieces(102, dpP0)
            dpP0.X = GRAIN : dpP0.Y = -10
            Call SeparatePieces(103, dpP0)
            dpP0.X = GRAIN : dpP0.Y = -15
            Call SeparatePieces(101, dpP0)

        Catch ex As Exception

            'Code - GarviNia.91.1

            Dim sMethodName As String = System.Reflection.MethodBase.GetCurrentMethod.Name
            Call GeneralError(sMethodName, ex)

        End Try


    End Sub

    ''' <summary>
    ''' Back for the curved yokes, with only a bodice and a lower back. CalcBackArmDepth adjusts the
    ''' arm depth with the stored front side seam length, and the side waist and hem X are then
    ''' taken from the result, so the back side is vertical. The bodice runs down to the side at Y
    ''' -10 and closes with one curved seam to the centre back at -2, and the lower back below it
    ''' flares at the side and has a curved hem.
    ''' </summary>
    Friend Sub SheathCurvedYokesBack()

        giBBodySide = 0

        Call GetSkirtFinLength(FrontFinLength, BackFinLength, SideFrontFinLength, SideBackFinLength)
        Call CalcBackSkirtHemline(CbHem, BSideHip, BSideHem)

        Call GetChest(FChest, BChest)
        Call GetWaist(FWaist, BWaist)
        Call GetHip(FHip, BHip)
        Call GetBackSideWaist(BChest, BWaist, BHip, BSideWaist)

        Depth = udtMeas.Cf / 3 * 2

        BArmDepth.X = -(gdBodyWidth - BChest)
        BArmDepth.Y = Depth
        BSideWaist.X = -(gdBodyWidth - (BHip - 3 / 4))
        BSideWaist.Y = GRAIN

        Call DrawNecklineBack(BackFinLength, 104, colUBack)
        Call GetLayer(iLayerNum, colLayerColor, 2)
        Call CalcBackArmDepth(gdFSideseamLength, BSideWaist, BArmDepth)
        ' BSideWaist is replaced by the adjusted arm depth.
        BSideWaist.X = BArmDepth.X : BSideWaist.Y = BArmDepth.Y
        BSideHem.X = BArmDepth.X
        BNeckPt.X = gdpBNeckPt.X : BNeckPt.Y = gdpBNeckPt.Y
        ShoulderPt.X = gdpBShldPt.X : ShoulderPt.Y = gdpBShldPt.Y
        P2R.X = -gdBodyWidth : P2R.Y = -2
        P2L.X = BArmDepth.X : P2L.Y = -10
        ' The seam arc's control sits 1/4 toward the centre back from the side end.
        P2Center.X = P2L.X - 1 / 4 : P2Center.Y = P2L.Y

        Call DrawBackShoulderLine(BNeckPt, ShoulderPt)
        Call CalcBackArmhole(ShoulderPt, BArmDepth, UarmMid, ArmscyeTop, LArmMid, ArmscyeBottom)
        Call DrawBackArmhole(BNeckPt, ShoulderPt, BArmDepth, UarmMid, ArmscyeTop, LArmMid)
        Call AddLineBP(BArmDepth, P2L)
        Call AddArcBP(P2R, P2Center, P2L)
        If udtSetting.SeamAll > GRAIN Then Call DrawVerticalCenterSeams(P2R, udtSetting.SeamAll, False, 1.5)

        Call GetLayer(iLayerNum, colLayerColor, 4)
        Call AddArcBP(P2R, P2Center, P2L)
        dAngle = INCHtoRAD(P2L, BSideHem, udtSetting.HemFlare)
        LegLength = LINELENGTH(P2L, BSideHem)
        ' The back flare turns by +dAngle where the front used -dAngle; the hem arc's control sits
        ' 1/4 from the centre back.
        Call LinePt(P2L, BSideHem, LegLength, dAngle, BSideHem)
        Call AddLineBP(P2L, BSideHem)
        dpP0.X = CbHem.X + 1 / 4 : dpP0.Y = CbHem.Y
        Call AddArcBP(CbHem, dpP0, BSideHem)
        If udtSetting.SeamAll > GRAIN Then Call DrawHorzCenterSeams(P2R, udtSetting.SeamAll, True, 1)

        Call GetLayer(iLayerNum, colLayerColor, 2)
        If udtSetting.SeamAll > GRAIN Then Call AddSeams(104, colUBack, US)
        If udtSetting.SeamAll > GRAIN Then Call AddSeams(107, colUCBack, US)

        dpP0.X = -(gdBodyWidth - 3) : dpP0.Y = Depth + 2
        gsPieceName = "Back" : Call DrawText(dpP0, 104)
        dpP0.X = -(gdBodyWidth - 3) : dpP0.Y = P2L.Y - 3
        gsPieceName = "Lower Back" : Call DrawText(dpP0, 107)
        ' The bodice moves by the back offset, and the lower back goes to Y -5 with the same X.
        Call GetSeparatePiecesBackOffset(dpP0)
        Call SeparatePieces(104, dpP0)
        dpP0.Y = -5
        Call SeparatePieces(107, dpP0)

    End Sub

    ''' <summary>
    ''' Darted front with an X-shaped yoke. From the armscye top a line runs to a point P0, found
    ''' between the armscye top and the centre, and on to gdpCenterTop, separating the yoke above
    ''' from the side and centre pieces below. The sub writes 7 into udtStyle.FDarts before anything
    ''' else, which changes the style record's dart setting for everything that runs after it. The
    ''' skirt is drawn by SheathXYokeFlaredSkirtFront, and the centre and side pieces are moved
    ''' apart.
    ''' </summary>
    Friend Sub SheathXYokeFront()

        Try

            giFBodySide = 0

            udtStyle.FDarts = 7

            Call GetLayer(iLayerNum, colLayerColor, 1)

            Call GetSkirtFinLength(FrontFinLength, BackFinLength, SideFrontFinLength, SideBackFinLength)
            Call BustCupAdjustment(BustAdj)

            Call GetFrontDartPoint(FUDartPoint, FLDartPoint)
            Call GetChest(FChest, BChest)
            Call GetWaist(FWaist, BWaist)
            Call GetHip(FHip, BHip)
            Call GetFrontSideWaist(FChest, FWaist, FHip, FSideWaist)

            Call CalcSheathSideBustDart(SideTop, SideBottom, FSideWaist, FArmDepth, SideDartCenter, SideDartPt)

            SideDartAngle = CalcAngle(FUDartPoint, SideTop, SideBottom)

            Call DrawNecklineFront(SideDartAngle, FrontFinLength, BustAdj, iLayerNum, colLayerColor)
            Call CalcFrontShoulderPt(NeckPt, ShoulderPt)
            Call CalcFrontArmhole(FArmDepth, UarmMid, ArmscyeTop, LArmMid, ArmscyeBottom)

            ' P0 starts midway between the centre and the armscye top at that height; LinePt then
            ' turns it about the dart point by SideDartAngle while keeping its distance from the
            ' dart point.
            dpP0.X = GRAIN : dpP0.Y = ArmscyeTop.Y
            Call LocateMid(dpP0, ArmscyeTop, P0)
            LegLength = LINELENGTH(P0, FUDartPoint)
            Call LinePt(FUDartPoint, P0, LegLength, SideDartAngle, P0)
            Call CalcUpperFrontDarts(NeckPt, ShoulderPt, FUDartPoint, UarmMid, LArmMid, FArmDepth, SideDartAngle, ShoulderRight, ShoulderLeft, ArmscyeTop, ArmscyeBottom)

            Call GetLayer(iLayerNum, colLayerColor, 1)
            Call DrawFrontShoulderLine(NeckPt, ShoulderPt, ShoulderRight, ShoulderLeft)

            Call DrawUpperFrontArmhole(NeckPt, ShoulderPt, UarmMid, ArmscyeTop)
            ' A filled rectangle at the armscye top marks where the yoke line leaves the armhole.
            Call FilledRectangleMarking(ArmscyeTop)
            Call AddLineBP(ArmscyeTop, P0)
            Call AddLineBP(P0, gdpCenterTop)

            Call GetLayer(iLayerNum, colLayerColor, 7)
            Call AddLineBP(ArmscyeTop, P0)
            Call AddLineBP(P0, gdpCenterTop)
            Call DrawLowerFrontArmhole(ArmscyeBottom, FArmDepth, LArmMid)

            ' The side seam from arm depth to waist is drawn only for WaistFit 1 or 3. The length
            ' is recorded for every fit, and for STRAIGHT the side waist then moves onto the arm
            ' depth before the skirt call receives it.
            If udtStyle.WaistFit = 1 Or udtStyle.WaistFit = 3 Then Call AddLineBP(FArmDepth, FSideWaist)
            gdFSideseamLength = LINELENGTH(FArmDepth, FSideWaist)
            If udtStyle.WaistFit = STRAIGHT Then FSideWaist.X = FArmDepth.X : FSideWaist.Y = FArmDepth.Y
            Call SheathXYokeFlaredSkirtFront(FUDartPoint, FSideWaist, FHip)

            If udtSetting.SeamAll > GRAIN Then Call AddSeams(100, colUFront, US)
            If udtSetting.SeamAll > GRAIN Then Call AddSeams(102, colUSFront, US)
            If udtSetting.SeamAll > GRAIN Then Call AddSeams(101, colUCFront, US)

            dpP0.X = ArmscyeTop.X + 1 : dpP0.Y = ArmscyeTop.Y + 3
            gsPieceName = "Yoke Front" : Call DrawStyleText(dpP0, 100)
            dpP0.X = FArmDepth.X + 3 : dpP0.Y = FArmDepth.Y - 1
            gsPieceName = "Side Front" : Call DrawText(dpP0, 102)
            dpP0.X = -2 : dpP0.Y = FArmDepth.Y - 1
            gsPieceName = "Center Front" : Call DrawText(dpP0, 101)
            ' The centre front moves by (10, -3) and the side front by (GRAIN, -3).
            dpP0.X = 10 : dpP0.Y = -3
            Call SeparatePieces(101, dpP0)
            dpP0.X = GRAIN
            Call SeparatePieces(102, dpP0)

        Catch ex As Exception

            'Code - GarviNia.97.3.3

            Dim sMethodName As String = System.Reflection.MethodBase.GetCurrentMethod.Name
            Call GeneralError(sMethodName, ex)

        End Try


    End Sub

    ''' <summary>
    ''' Front with an inset panel. A curve from the armhole down to a point at hip level, a third of
    ''' the hip width in from the side, splits the front from an upper side front. The lower side
    ''' front below that point is pleated, gathered or flared according to udtStyle.InsetPleats. The
    ''' shoulder is adjusted by udtSetting.ShoulderLength and the armhole drawn from fixed offsets,
    ''' with no CalcFrontArmhole call. Three layers get seams and labels, and the two side pieces
    ''' move along negative X.
    ''' </summary>
    Friend Sub SheathInsetPanelFront()

        Dim FrontWaistHipAdjustment As Double

        Try

            giFBodySide = 0

            Call GetLayer(iLayerNum, colLayerColor, 1)

            Call GetSkirtFinLength(FrontFinLength, BackFinLength, SideFrontFinLength, SideBackFinLength)
            Call GetFrontDartPoint(FUDartPoint, FLDartPoint)
            Call BustCupAdjustment(BustAdj)

            Call GetChest(FChest, BChest)
            Call GetWaist(FWaist, BWaist)
            Call GetHip(FHip, BHip)
            Call GetFrontSideWaist(FChest, FWaist, FHip, FSideWaist)

            Depth = udtMeas.Cf / 3 * 2

            FArmDepth.X = -FChest
            ' With a Depth of 10, an Armdrop of 1 and a BustAdj of 0.25 the arm depth sits at Y
            ' 9.5 and X -FChest, and the side waist is put on the same point.
            FArmDepth.Y = Depth - udtSetting.Armdrop + BustAdj * 2
            FSideWaist.X = FArmDepth.X : FSideWaist.Y = FArmDepth.Y
            FSideHip.X = -FHip : FSideHip.Y = -udtSetting.HipDepth

            CfHem.X = GRAIN : CfHem.Y = FrontFinLength
            ' With an FHip of 10 the side hip and hem sit at X -10 and the panel's hem point at
            ' about -6.67, a third of the hip width in from the side.
            FCenterHem.X = FSideHip.X + FHip / 3 : FCenterHem.Y = FrontFinLength
            FSideHem.X = FSideHip.X : FSideHem.Y = FrontFinLength

            WaistRightDart.X = FCenterHem.X : WaistRightDart.Y = FSideHip.Y

            gdpFArmDepth.X = FArmDepth.X : gdpFArmDepth.Y = FArmDepth.Y
            Call DrawNecklineFront(SideDartAngle, FrontFinLength, BustAdj, iLayerNum, colLayerColor)
            NeckPt.X = gdpFNeckPt.X : NeckPt.Y = gdpFNeckPt.Y
            ShoulderPt.X = gdpFShldPt.X : ShoulderPt.Y = gdpFShldPt.Y
            ' A positive ShoulderLength first raises the shoulder 1/4, then Locate with its
            ' negative moves the shoulder point along the neck-to-shoulder line; gdFShLth is
            ' measured afterwards.
            If udtSetting.ShoulderLength > GRAIN Then ShoulderPt.Y = gdpFShldPt.Y + 1 / 4

            Call Locate(ShoulderPt, NeckPt, -udtSetting.ShoulderLength, ShoulderPt)

            gdFShLth = LINELENGTH(NeckPt, ShoulderPt)
            ' The armhole uses fixed offsets: a control 3/4 below the shoulder, and a lower point
            ' 1 toward the side at arm-depth height. The curve then continues to the panel point
            ' with a control 1/4 above it.
            UarmMid.X = ShoulderPt.X : UarmMid.Y = ShoulderPt.Y - 3 / 4
            LArmMid.X = ShoulderPt.X - 1 : LArmMid.Y = FArmDepth.Y

            Call DrawBustPt()
            Call DrawFrontShoulderLine(NeckPt, ShoulderPt, ShoulderRight, ShoulderLeft)
            Call AddArcBP(ShoulderPt, UarmMid, LArmMid)
            dpP0.X = WaistRightDart.X : dpP0.Y = WaistRightDart.Y + 1 / 4
            Call AddArcBP(LArmMid, dpP0, WaistRightDart)
            Call AddLineBP(WaistRightDart, FCenterHem)
            Call AddLineBP(CfHem, FCenterHem)

            ' The upper side front is drawn after GetLayer 7: the arm depth to the armhole's lower
            ' point, the same curve to the panel point, the side to the hip, and the hip line back
            ' to the panel point.
            Call GetLayer(iLayerNum, colLayerColor, 7)
            Call AddLineBP(FArmDepth, LArmMid)
            Call AddArcBP(LArmMid, dpP0, WaistRightDart)

            Call AddLineBP(FArmDepth, FSideHip)
            ' The side seam length here runs from the arm depth to the side hem, not to the waist.
            gdFSideseamLength = LINELENGTH(FArmDepth, FSideHem)
            Call AddLineBP(WaistRightDart, FSideHip)

            Call GetLayer(iLayerNum, colLayerColor, 5)

            ' FOURPLEATS adds four pleat widths to the side hip and hem, so a PleatWidth of 1
            ' moves them out by 4. Two pleats are marked, one starting 1 from the panel point and
            ' one 1 from the moved side, each as fold, centre and fold a pleat width apart.
            Select Case udtStyle.InsetPleats

                Case FOURPLEATS
                    FrontWaistHipAdjustment = udtSetting.PleatWidth * 4
                    FSideHip.X = FSideHip.X - FrontWaistHipAdjustment
                    FSideHem.X = FSideHip.X
                    P0R.X = WaistRightDart.X - 1 : P0R.Y = WaistRightDart.Y
                    P0.X = P0R.X : P0.Y = FSideHem.Y
                    Call DrawMarkings(P0R, P0)
                    P0R.X = WaistRightDart.X - 1 - udtSetting.PleatWidth : P0R.Y = WaistRightDart.Y
                    P0.X = P0R.X : P0.Y = FSideHem.Y
                    Call DrawPleatCenter(P0R, P0)
                    P0R.X = WaistRightDart.X - 1 - udtSetting.PleatWidth * 2 : P0R.Y = WaistRightDart.Y
                    P0.X = P0R.X : P0.Y = FSideHem.Y
                    Call DrawMarkings(P0R, P0)
                    P0R.X = FSideHip.X + 1 : P0R.Y = WaistRightDart.Y
                    P0.X = P0R.X : P0.Y = FSideHem.Y
                    Call DrawMarkings(P0R, P0)
                    P0R.X = FSideHip.X + 1 + udtSetting.PleatWidth : P0R.Y = WaistRightDart.Y
                    P0.X = P0R.X : P0.Y = FSideHem.Y
                    Call DrawPleatCenter(P0R, P0)
                    P0R.X = FSideHip.X + 1 + udtSetting.PleatWidth * 2 : P0R.Y = WaistRightDart.Y
                    P0.X = P0R.X : P0.Y = FSideHem.Y
                    Call DrawMarkings(P0R, P0)

                    Call AddLineBP(FCenterHem, FSideHem)

                ' GATHEREDINSET widens by the hip edge's length times SkirtGathers, so an edge of
                ' 4 with a SkirtGathers of 0.5 adds 2 at both hip and hem.
                Case GATHEREDINSET
                    LegLength = LINELENGTH(WaistRightDart, FSideHip)
                    FrontWaistHipAdjustment = LegLength * udtSetting.SkirtGathers
                    FSideHip.X = FSideHip.X - FrontWaistHipAdjustment
                    FSideHem.X = FSideHem.X - FrontWaistHipAdjustment
                    Call AddLineBP(FCenterHem, FSideHem)

                ' Any other choice turns the side hem about the hip by -dAngle for the flare and
                ' draws a curved hem whose control sits 1/4 toward the side from the panel's hem
                ' point.
                Case Else
                    dAngle = INCHtoRAD(FSideHip, FSideHem, udtSetting.HemFlare)
                    LegLength = LINELENGTH(FSideHip, FSideHem)
                    Call LinePt(FSideHip, FSideHem, LegLength, -dAngle, FSideHem)
                    dpP0.X = FCenterHem.X - 1 / 4 : dpP0.Y = FCenterHem.Y
                    Call AddArcBP(FCenterHem, dpP0, FSideHem)

            End Select

            ' The lower side front's outer lines are drawn after the case, so they use the widened
            ' or flared points.
            Call AddLineBP(FSideHip, FSideHem)
            Call AddLineBP(WaistRightDart, FSideHip)
            Call AddLineBP(WaistRightDart, FCenterHem)

            If udtSetting.SeamAll > GRAIN Then Call AddSeams(100, colUFront, US)
            If udtSetting.SeamAll > GRAIN Then Call AddSeams(102, colUSFront, US)
            If udtSetting.SeamAll > GRAIN Then Call AddSeams(103, colUSSFront, US)

            dpP0.X = FUDartPoint.X : dpP0.Y = FArmDepth.Y - 1
            gsPieceName = "Front" : Call DrawStyleText(dpP0, 100)
            dpP0.X = FArmDepth.X + 1 / 2 : dpP0.Y = FArmDepth.Y - 1
            gsPieceName = "Upper Side Front" : Call DrawText(dpP0, 102)
            dpP0.X = WaistRightDart.X - 2 : dpP0.Y = WaistRightDart.Y - 1
            gsPieceName = "Lower Side Front" : Call DrawText(dpP0, 103)
            ' The upper side front moves 3 along negative X, and the lower side front by (-3, -3).
            dpP0.X = -3 : dpP0.Y = GRAIN
            Call SeparatePieces(102, dpP0)
            dpP0.X = -3 : dpP0.Y = -3
            Call SeparatePieces(103, dpP0)

        Catch ex As Exception

            'Code - GarviNia.97.3.1

            Dim sMethodName As String = System.Reflection.MethodBase.GetCurrentMethod.Name
            Call GeneralError(sMethodName, ex)

        End Try


    End Sub

    ''' <summary>
    ''' Back for the inset panel, mirroring the front about the centre back at -gdBodyWidth. The
    ''' panel point lies a third of the back hip width from the side toward the centre back, and the
    ''' lower side back widens toward positive X. The shoulder length is not adjusted here.
    ''' gdpBShldPt and gdpBArmDepth are stored, and the side pieces' separation offset is moved
    ''' along negative X by BackWaistHipAdjustment.
    ''' </summary>
    Friend Sub SheathInsetPanelBack()

        giBBodySide = 0

        Call GetSkirtFinLength(FrontFinLength, BackFinLength, SideFrontFinLength, SideBackFinLength)

        Call GetChest(FChest, BChest)
        Call GetWaist(FWaist, BWaist)
        Call GetHip(FHip, BHip)
        Call GetBackSideWaist(BChest, BWaist, BHip, BSideWaist)

        Depth = udtMeas.Cf / 3 * 2

        BArmDepth.X = -(gdBodyWidth - BChest)
        BArmDepth.Y = Depth - udtSetting.Armdrop

        BSideHip.X = -(gdBodyWidth - BHip) : BSideHip.Y = -udtSetting.HipDepth
        CbHem.X = -gdBodyWidth : CbHem.Y = BackFinLength
        ' With a gdBodyWidth of 20 and a BHip of 9 the side hip sits at X -11 and the panel point
        ' at -14.
        BCenterHem.X = BSideHip.X - BHip / 3 : BCenterHem.Y = BackFinLength
        BSideHem.X = BSideHip.X : BSideHem.Y = BackFinLength
        WaistRightDart.X = BCenterHem.X : WaistRightDart.Y = BSideHip.Y

        Call DrawNecklineBack(BackFinLength, 104, colUBack)
        Call GetLayer(iLayerNum, colLayerColor, 2)

        BNeckPt.X = gdpBNeckPt.X : BNeckPt.Y = gdpBNeckPt.Y
        ShoulderPt.X = gdpBShldPt.X : ShoulderPt.Y = gdpBShldPt.Y
        Call DrawBackShoulderLine(BNeckPt, ShoulderPt)
        gdpBShldPt.X = ShoulderPt.X : gdpBShldPt.Y = ShoulderPt.Y
        gdpBArmDepth.X = BArmDepth.X : gdpBArmDepth.Y = BArmDepth.Y
        ' The armhole uses fixed offsets as on the front, with the lower point 1 toward the side,
        ' which lies toward positive X on the back.
        UarmMid.X = ShoulderPt.X : UarmMid.Y = ShoulderPt.Y - 3 / 4
        LArmMid.X = ShoulderPt.X + 1 : LArmMid.Y = BArmDepth.Y
        Call AddArcBP(ShoulderPt, UarmMid, LArmMid)
        dpP0.X = WaistRightDart.X : dpP0.Y = WaistRightDart.Y + 1 / 4
        Call AddArcBP(LArmMid, dpP0, WaistRightDart)
        Call AddLineBP(WaistRightDart, BCenterHem)
        Call AddLineBP(CbHem, BCenterHem)

        Call GetLayer(iLayerNum, colLayerColor, 8)
        Call AddLineBP(BArmDepth, LArmMid)
        Call AddArcBP(LArmMid, dpP0, WaistRightDart)
        Call AddLineBP(BArmDepth, BSideHip)
        Call AddLineBP(WaistRightDart, BSideHip)

        Call GetLayer(iLayerNum, colLayerColor, 6)

        ' BackWaistHipAdjustment is declared here and starts at 0, so the flared case leaves the
        ' separation offset unchanged.
        Dim BackWaistHipAdjustment As Double

        Select Case udtStyle.InsetPleats

            ' FOURPLEATS adds four pleat widths toward positive X; the markings mirror the
            ' front's, stepping +1, +1 + PleatWidth and +1 + 2 × PleatWidth from the panel point
            ' and the same distances back from the moved side.
            Case FOURPLEATS

                BackWaistHipAdjustment = udtSetting.PleatWidth * 4
                BSideHip.X = BSideHip.X + BackWaistHipAdjustment
                BSideHem.X = BSideHem.X + BackWaistHipAdjustment
                P0R.X = WaistRightDart.X + 1 : P0R.Y = WaistRightDart.Y
                P0.X = P0R.X : P0.Y = BSideHem.Y
                Call DrawMarkings(P0R, P0)
                P0R.X = WaistRightDart.X + 1 + udtSetting.PleatWidth : P0R.Y = WaistRightDart.Y
                P0.X = P0R.X : P0.Y = BSideHem.Y
                Call DrawPleatCenter(P0R, P0)
                P0R.X = WaistRightDart.X + 1 + udtSetting.PleatWidth * 2 : P0R.Y = WaistRightDart.Y
                P0.X = P0R.X : P0.Y = BSideHem.Y
                Call DrawMarkings(P0R, P0)
                P0R.X = BSideHip.X - 1 : P0R.Y = WaistRightDart.Y
                P0.X = P0R.X : P0.Y = BSideHem.Y
                Call DrawMarkings(P0R, P0)
                P0R.X = BSideHip.X - 1 - udtSetting.PleatWidth : P0R.Y = WaistRightDart.Y
                P0.X = P0R.X : P0.Y = BSideHem.Y
                Call DrawPleatCenter(P0R, P0)
                P0R.X = BSideHip.X - 1 - udtSetting.PleatWidth * 2 : P0R.Y = WaistRightDart.Y
                P0.X = P0R.X : P0.Y = BSideHem.Y
                Call DrawMarkings(P0R, P0)
                Call AddLineBP(BCenterHem, BSideHem)

            Case GATHEREDINSET
                LegLength = LINELENGTH(WaistRightDart, BSideHip)
                BackWaistHipAdjustment = LegLength * udtSetting.SkirtGathers
                BSideHip.X = BSideHip.X + BackWaistHipAdjustment
                BSideHem.X = BSideHem.X + BackWaistHipAdjustment
                Call AddLineBP(BCenterHem, BSideHem)
                ' In the gathered case the adjustment is doubled after the widening is applied, so
                ' the separation offset shifts by twice the widening: an edge of 4 with a
                ' SkirtGathers of 0.5 widens by 2 and shifts the pieces by 4.
                BackWaistHipAdjustment *= 2

            Case Else
                dAngle = INCHtoRAD(BSideHip, BSideHem, udtSetting.HemFlare)
                LegLength = LINELENGTH(BSideHip, BSideHem)
                Call LinePt(BSideHip, BSideHem, LegLength, dAngle, BSideHem)
                dpP0.X = BCenterHem.X + 1 / 4 : dpP0.Y = BCenterHem.Y
                Call AddArcBP(BCenterHem, dpP0, BSideHem)

        End Select

        Call AddLineBP(BSideHip, BSideHem)
        Call AddLineBP(WaistRightDart, BSideHip)
        Call AddLineBP(WaistRightDart, BCenterHem)

        If udtSetting.SeamAll > GRAIN Then Call AddSeams(104, colUBack, US)
        If udtSetting.SeamAll > GRAIN Then Call AddSeams(105, colUSBack, US)
        If udtSetting.SeamAll > GRAIN Then Call AddSeams(106, colUSSBack, US)

        dpP0.X = -(gdBodyWidth - 2) : dpP0.Y = BArmDepth.Y : gsPieceName = "Back" : Call DrawText(dpP0, 104)
        dpP0.X = WaistRightDart.X + 1 : dpP0.Y = BArmDepth.Y - 1
        gsPieceName = "Upper Side Back" : Call DrawText(dpP0, 105)
        dpP0.X = WaistRightDart.X + 1 / 2 : dpP0.Y = WaistRightDart.Y - 1
        gsPieceName = "Lower Side Back" : Call DrawText(dpP0, 106)
        ' The side pieces take the back offset less the adjustment, with the lower side back at Y
        ' -3; the main back then moves 3 further along negative X at Y GRAIN.
        Call GetSeparatePiecesBackOffset(dpP0)
        dpP0.X = dpP0.X - BackWaistHipAdjustment
        Call SeparatePieces(105, dpP0)
        dpP0.Y = -3
        Call SeparatePieces(106, dpP0)
        dpP0.X = dpP0.X - 3 : dpP0.Y = GRAIN
        Call SeparatePieces(104, dpP0)

    End Sub


    ''' <summary>
    ''' Darted sheath front drafted like the flapper front, except that the finished length depends
    ''' on udtStyle.ULength: DRESSLENGTH uses GetDressWaistLength, and any other length uses
    ''' GetSkirtFinLength.
    ''' </summary>
    Friend Sub SheathDecoFront()

        Try

            giFBodySide = 0

            Select Case udtStyle.ULength
                Case DRESSLENGTH
                    Call GetDressWaistLength(FrontFinLength, BackFinLength)
                Case Else
                    Call GetSkirtFinLength(FrontFinLength, BackFinLength, SideFrontFinLength, SideBackFinLength)
            End Select

            Call GetLayer(iLayerNum, colLayerColor, 1)

            Call GetFrontDartPoint(FUDartPoint, FLDartPoint)
            Call BustCupAdjustment(BustAdj)

            Call GetChest(FChest, BChest)
            Call GetWaist(FWaist, BWaist)
            Call GetHip(FHip, BHip)

            Call GetFrontSideWaist(FChest, FWaist, FHip, FSideWaist)

            Call CalcSheathSideBustDart(SideTop, SideBottom, FSideWaist, FArmDepth, SideDartCenter, SideDartPt)

            Depth = udtMeas.Cf / 3 * 2

            SideDartAngle = CalcAngle(FUDartPoint, SideTop, SideBottom)

            ' The bust raise follows the side dart placement, as in the other darted fronts.
            FArmDepth.Y += BustAdj * 2

            Call DrawNecklineFront(SideDartAngle, FrontFinLength, BustAdj, iLayerNum, colLayerColor)
            Call CalcFrontShoulderPt(NeckPt, ShoulderPt)
            Call CalcFrontArmhole(FArmDepth, UarmMid, ArmscyeTop, LArmMid, ArmscyeBottom)

            Select Case udtStyle.FDarts

                Case LEVEL, MEDIUM, NOTCHED, MATCHED

                    Call CalcUpperFrontDarts(NeckPt, ShoulderPt, FUDartPoint, UarmMid, LArmMid, FArmDepth, SideDartAngle, ShoulderRight, ShoulderLeft, ArmscyeTop, ArmscyeBottom)

            End Select

            Call DrawBustPt()
            Call DrawFrontShoulderLine(NeckPt, ShoulderPt, ShoulderRight, ShoulderLeft)
            Call DrawFrontArmhole(NeckPt, ShoulderPt, FChest, FArmDepth, UarmMid, ArmscyeTop, ArmscyeBottom, LArmMid)
            Call DrawSheathFrontSideseam(FArmDepth, SideTop, SideBottom, FSideWaist)
            Call DrawFrontUpperDarts(NeckPt, FUDartPoint, SideTop, SideBottom, ShoulderLeft, ShoulderRight, ArmscyeTop, ArmscyeBottom, SideDartCenter, SideDartPt, FArmDepth, FSideWaist)
            Call DrawCollectionsSheathFrontSkirt(FSideWaist, FHip, iLayerNum, colLayerColor)

            If udtSetting.SeamAll > GRAIN Then Call AddSeams(iLayerNum, colLayerColor, US)

            dpP0.X = FArmDepth.X + 4 : dpP0.Y = FArmDepth.Y
            gsPieceName = "Front" : Call DrawStyleText(dpP0, 100)


        Catch ex As Exception

            'Code - GarviNia.91.4

            Dim sMethodName As String = System.Reflection.MethodBase.GetCurrentMethod.Name
            Call GeneralError(sMethodName, ex)

        End Try

    End Sub

    ''' <summary>
    ''' Back for the deco sheath, choosing its length as the front does and otherwise drafted like
    ''' the flapper back. The arm depth is adjusted by CalcBackArmDepth with the stored front side
    ''' seam length, and the side waist sits 3/4 inside the back hip. The drawn shoulder point is
    ''' written back to gdpBShldPt, and the offset's X is kept in gdBackXOffset.
    ''' </summary>
    Friend Sub SheathDecoBack()

        giBBodySide = 0

        Select Case udtStyle.ULength
            Case DRESSLENGTH
                Call GetDressWaistLength(FrontFinLength, BackFinLength)
            Case Else
                Call GetSkirtFinLength(FrontFinLength, BackFinLength, SideFrontFinLength, SideBackFinLength)
        End Select

        Call GetLayer(iLayerNum, colLayerColor, 2)

        Call GetChest(FChest, BChest)
        Call GetWaist(FWaist, BWaist)
        Call GetHip(FHip, BHip)
        Call GetBackSideWaist(BChest, BWaist, BHip, BSideWaist)

        Depth = udtMeas.Cf / 3 * 2

        BArmDepth.X = -(gdBodyWidth - BChest) : BArmDepth.Y = Depth
        ' Overrides GetBackSideWaist's point: a gdBodyWidth of 20 and a BHip of 10 give X -10.75
        ' on the waist line.
        BSideWaist.X = -(gdBodyWidth - (BHip - 3 / 4)) : BSideWaist.Y = GRAIN

        Call DrawNecklineBack(BackFinLength, 104, colUBack)
        Call GetLayer(iLayerNum, colLayerColor, 2)

        BNeckPt.X = gdpBNeckPt.X : BNeckPt.Y = gdpBNeckPt.Y
        ShoulderPt.X = gdpBShldPt.X : ShoulderPt.Y = gdpBShldPt.Y

        Call CalcBackArmDepth(gdFSideseamLength, BSideWaist, BArmDepth)
        Call DrawBackShoulderLine(BNeckPt, ShoulderPt)
        Call CalcBackArmhole(ShoulderPt, BArmDepth, UarmMid, ArmscyeTop, LArmMid, ArmscyeBottom)
        Call DrawBackArmhole(BNeckPt, ShoulderPt, BArmDepth, UarmMid, ArmscyeTop, LArmMid)

        'use drawn back shoulder point in case shoulder length adjustment was made
        gdpBShldPt.X = ShoulderPt.X
        gdpBShldPt.Y = ShoulderPt.Y
        Call DrawSheathBackSideseam(BArmDepth, BSideWaist)
        Call DrawCollectionsSheathBackSkirt(BSideWaist, BHip, iLayerNum, colLayerColor)

        If udtSetting.SeamAll > GRAIN Then Call AddSeams(iLayerNum, colLayerColor, US)

        dpP0.X = -(gdBodyWidth - 3) : dpP0.X = BArmDepth.X - BChest / 2
        dpP0.Y = BArmDepth.Y
        gsPieceName = "Back" : Call DrawText(dpP0, iLayerNum)

        Call GetSeparatePiecesBackOffset(dpP0)
        Call SeparatePieces(iLayerNum, dpP0)
        gdBackXOffset = dpP0.X

    End Sub

    ''' <summary>
    ''' Dartless deco front. Its length is chosen by ULength as in SheathDecoFront, and Depth is
    ''' reduced to udtMeas.Cb / 2 + 3/8 - BACKLEVELADJUSTMENT. The arm depth lies Armdrop along the
    ''' chest-to-hem slant and is raised 0.5, the side waist is placed by fit, and gdFSideseamLength
    ''' is stored before the neckline is drawn on layer 100.
    ''' </summary>
    Friend Sub SheathDecoNoDartsFront()

        Try

            Select Case udtStyle.ULength
                Case DRESSLENGTH
                    Call GetDressWaistLength(FrontFinLength, BackFinLength)
                Case Else
                    Call GetSkirtFinLength(FrontFinLength, BackFinLength, SideFrontFinLength, SideBackFinLength)
            End Select

            Call GetLayer(iLayerNum, colLayerColor, 1)

            Call BustCupAdjustment(BustAdj)
            Call GetChest(FChest, BChest)
            Call GetHip(FHip, BHip)
            Call GetWaist(FWaist, BWaist)

            Depth = udtMeas.Cf / 3 * 2

            CbWaist = Depth + BACKLEVELADJUSTMENT - udtMeas.Cb / 2
            Depth = Depth - (CbWaist - 3 / 8)

            SideDartAngle = 0
            dpP0.X = -FChest : dpP0.Y = Depth
            dpP1.X = -FHip : dpP1.Y = FrontFinLength
            Call Locate(dpP0, dpP1, udtSetting.Armdrop, FArmDepth)

            Select Case udtStyle.WaistFit
                Case STRAIGHT
                    FSideWaist.X = FArmDepth.X
                Case Else
                    ' Non-straight fits put the side waist 0.75 inside the hip width, so an FHip
                    ' of 10 gives -9.25.
                    FSideWaist.X = -(FHip - 0.75)
            End Select

            FArmDepth.Y = FArmDepth.Y + 0.5
            FSideWaist.Y = GRAIN

            ' Stored before drawing; the back drafts pass this value to CalcBackArmDepth.
            gdFSideseamLength = LINELENGTH(FArmDepth, FSideWaist)

            Call DrawNecklineFront(SideDartAngle, FrontFinLength, BustAdj, 100, colUFront)
            Call GetLayer(iLayerNum, colLayerColor, 1)
            Call CalcFrontShoulderPt(NeckPt, ShoulderPt)
            Call CalcFrontArmhole(FArmDepth, UarmMid, ArmscyeTop, LArmMid, ArmscyeBottom)

            Call DrawBustPt()
            Call DrawFrontShoulderLine(NeckPt, ShoulderPt, ShoulderRight, ShoulderLeft)
            Call DrawFrontArmhole(NeckPt, ShoulderPt, FChest, FArmDepth, UarmMid, ArmscyeTop, ArmscyeBottom, LArmMid)
            Call DrawSheathFrontSideseam(FArmDepth, SideTop, SideBottom, FSideWaist)
            Call DrawCollectionsSheathFrontSkirt(FSideWaist, FHip, iLayerNum, colLayerColor)

            If udtSetting.SeamAll > GRAIN Then Call AddSeams(100, colUFront, US)

            dpP0.X = ShoulderPt.X + 2 : dpP0.Y = Depth + 4
            gsPieceName = "Front" : Call DrawStyleText(dpP0, 100)


        Catch ex As Exception

            'Code - GarviNia.10.1.3

            Dim sMethodName As String = System.Reflection.MethodBase.GetCurrentMethod.Name
            Call GeneralError(sMethodName, ex)

        End Try

    End Sub

End Module
