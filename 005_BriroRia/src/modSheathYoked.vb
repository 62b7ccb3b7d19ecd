' Drafts the front and back bodice pieces of a sheath pattern into the active CAD drawing, one
' routine per yoke style: shoulder, armhole, chest, neckline, decorative and tuxedo. Each routine
' first loads measurements into the module fields through the Get* helpers. It then builds neck,
' shoulder, armhole and side-waist points and passes the yoke-defining points to the matching yoke
' routine. Finally it draws the body outline below the yoke, mainly on layer 100 (front) or 104
' (back). Front routines store the shoulder and armhole lengths in shared globals (gdFShLth,
' gdFArmTop, gdFArmBot), and every back routine reuses gdFShLth, so a front routine must run
' before its back counterpart. Gathers widen the lower piece either by a sideways shift or by
' turning points about the side waist, after which darts, skirt, casing, labels and seam
' allowances are added.
Option Strict Off
Option Explicit On
Imports System.Math
Module modSheathYoked
	''' <summary>
	''' Holds the result of gActiveCAD.Last in SheathDecoFront; mirror-line data is attached to the
	''' center-front line only when it is True.
	''' </summary>
	Private bReturnVal As Boolean
	''' <summary>
	''' Every point and measure below is module-level, so each drafting routine overwrites them, and
	''' a value left by one call stays visible to the next until it is reassigned; YokeDepth, for
	''' instance, keeps its last computed value.
	''' </summary>
	Private YokeCfPt, YokeCbPt, FLDartPoint As modStructures.Point2d
	Private FrontFinLength, YokeDepth As Double
	Private FArmDepth, BArmDepth, FUDartPoint, ShoulderPt, NeckPt As modStructures.Point2d
	Private BNeckPt, UArmMid, LArmMid As modStructures.Point2d
	Private CbWaist As Double
	''' <summary>
	''' WaistRightDart and WaistLeftDart are the waist ends of the front dart in SheathDecoFront,
	''' placed half the dart width either side of FUDartPoint at Y = 0.
	''' </summary>
	Private FSideWaist, BSideWaist, WaistRightDart, WaistLeftDart, ArmscyeTop, MidShlth As modStructures.Point2d
	Private BChest As Double
	Private dpP0, dpP1, dpP2 As modStructures.Point2d
       Private FChest, Depth, FWaist As Double
       Private LegLength As Double
	Private P0 As modStructures.Point2d
	Private BackFinLength, FWDart, FHip, BHip As Double
	''' <summary>
	''' Gather angle from INCHtoRAD. Front routines turn points by +dAngle about FSideWaist and back
	''' routines by -dAngle about BSideWaist, because the back's center line lies at X =
	''' -gdBodyWidth, on the opposite side of its side seam from the front's center at X = 0.
	''' </summary>
	Private dAngle As Double
	Private BWaist, HemAllowance, FExtension, BExtension As Double
       '-----------------------------------
       Friend Sub SheathShoulderYokeFront()
           ' Front body below a shoulder yoke, whose seam runs from center front at YokeDepth to
           ' the shoulder point; the body is drawn on layer 100 in colUFront. Any exception is
           ' caught and passed with the method name to GeneralError, so the caller never sees it.
           Try
               Dim CfTopPt, CfYokePt, CfHemPt As modStructures.Point2d
               ' These calls fill the module fields (finished lengths, extensions, neck and
               ' shoulder globals, chest/waist/hip widths) that all later geometry reads, so they
               ' must come first; GetFrontSideWaist follows GetChest, GetWaist and GetHip because
               ' it takes their results.
               Call GetSkirtFinLength(FrontFinLength, BackFinLength, 0, 0, HemAllowance)
               Call GetExtensions(FExtension, BExtension)
               Call CalcNeckline()
               Call CalcNeckShoulderPoints()
               Call GetChest(FChest, BChest)
               Call GetWaist(FWaist, BWaist)
               Call GetHip(FHip, BHip)
               Call GetFrontSideWaist(FChest, FWaist, FHip, FSideWaist)
               Call GetFrontDartPoint(FUDartPoint, FLDartPoint)
               ' Armhole depth is 44 percent of udtMeas.Cb. With Cb = 16, Depth = 7.04; with Cf =
               ' 15 and Armdrop = 0.5, the underarm lands at Y = 15 - 7.04 - 0.5 = 7.46, FChest to
               ' the side of center front (X = 0).
               Depth = udtMeas.Cb * 0.44
               FArmDepth.X = -FChest
               FArmDepth.Y = udtMeas.Cf - Depth - udtSetting.Armdrop
               ' Local copies of the neck and shoulder globals are taken field by field, so
               ' adjusting ShoulderPt below does not alter gdpFShldPt.
               NeckPt.X = gdpFNeckPt.X : NeckPt.Y = gdpFNeckPt.Y
               ShoulderPt.X = gdpFShldPt.X : ShoulderPt.Y = gdpFShldPt.Y
               ' A positive ShoulderLength first raises the shoulder point by 0.25. Locate is then
               ' run from ShoulderPt toward NeckPt with the negated setting, and its result
               ' replaces ShoulderPt; gdFShLth is measured afresh so the back routines can match
               ' this length.
               If udtSetting.ShoulderLength > 0 Then ShoulderPt.Y = gdpFShldPt.Y + 0.25
               Call Locate(ShoulderPt, NeckPt, -(udtSetting.ShoulderLength), ShoulderPt)
               gdFShLth = LINELENGTH(NeckPt, ShoulderPt)
               ' UArmMid sits 0.125 toward center front and 0.75 below the shoulder point.
               ' ArmscyeTop is set in by FChestWidth and placed halfway in height between shoulder
               ' and underarm, shifted by FChestLevel and lowered by Armdrop. With ShoulderPt.Y =
               ' 16, FArmDepth.Y = 8 and both settings 0, ArmscyeTop.Y = 16 - 4 = 12.
               UArmMid.X = ShoulderPt.X + 0.125 : UArmMid.Y = ShoulderPt.Y - 0.75
               ArmscyeTop.X = UArmMid.X + 0.25 - udtSetting.FChestWidth
               ArmscyeTop.Y = ShoulderPt.Y - (ShoulderPt.Y - FArmDepth.Y) / 2 + udtSetting.FChestLevel - udtSetting.Armdrop
               LArmMid.X = ArmscyeTop.X : LArmMid.Y = ArmscyeTop.Y - 0.25
               ' Yoke seam height at center front, e.g. Cf = 15, FNeckDepth = 3, FYokeDepth = 4
               ' gives YokeDepth = 8. The yoke is drawn here from the ungathered ShoulderPt,
               ' because the gather step below moves the shoulder only for the lower piece.
               YokeDepth = udtMeas.Cf - udtSetting.FNeckDepth - udtSetting.FYokeDepth
               Call modYokes.ShoulderYokeFront(NeckPt, ShoulderPt, YokeDepth)
               CfTopPt.X = 0
               CfTopPt.Y = udtMeas.Cf - udtSetting.FNeckDepth
               CfHemPt.X = 0
               CfHemPt.Y = FrontFinLength - udtSetting.CfExtension
               CfYokePt.X = 0
               CfYokePt.Y = YokeDepth
               ' Everything drawn from here on goes to layer 100 in the front color until another
               ' layer is chosen.
               gActiveCAD.SetLayer(-1, 100)
               gActiveCAD.SetColor(-1, colUFront)
               Call DrawAlternateCenterFront(CfYokePt, FrontFinLength, FExtension, HemAllowance, 100, colUFront)
               ' Gathers widen the body under the yoke. WaistFit 3 slides shoulder, armhole points
               ' and underarm by YokeGathers toward more negative X, away from center front. Any
               ' other fit re-places each point with LinePt, using its current distance from
               ' FSideWaist and the angle dAngle, so that distance is kept. Both branches do
               ' nothing when YokeGathers is 0.
               Select Case udtStyle.WaistFit
                   Case 3
                       If udtSetting.YokeGathers <> 0 Then
                           ShoulderPt.X -= udtSetting.YokeGathers
                           UArmMid.X -= udtSetting.YokeGathers
                           ArmscyeTop.X -= udtSetting.YokeGathers
                           FArmDepth.X -= udtSetting.YokeGathers
                       End If
                   Case Else
                       If udtSetting.YokeGathers <> 0 Then
                           dAngle = INCHtoRAD(FSideWaist, FArmDepth, udtSetting.YokeGathers)
                           LegLength = LINELENGTH(ShoulderPt, FSideWaist)
                           Call LinePt(FSideWaist, ShoulderPt, LegLength, dAngle, ShoulderPt)
                           LegLength = LINELENGTH(UArmMid, FSideWaist)
                           Call LinePt(FSideWaist, UArmMid, LegLength, dAngle, UArmMid)
                           LegLength = LINELENGTH(ArmscyeTop, FSideWaist)
                           Call LinePt(FSideWaist, ArmscyeTop, LegLength, dAngle, ArmscyeTop)
                           ' ArmscyeTop's height is recomputed from the turned ShoulderPt and the
                           ' not-yet-turned FArmDepth, so it stays at the planned level between
                           ' them rather than following the rotation.
                           ArmscyeTop.Y = ShoulderPt.Y - (ShoulderPt.Y - FArmDepth.Y) / 2 + udtSetting.FChestLevel - udtSetting.Armdrop
                           LegLength = LINELENGTH(FArmDepth, FSideWaist)
                           Call LinePt(FSideWaist, FArmDepth, LegLength, dAngle, FArmDepth)
                       End If
               End Select
               ' YokeStyle 2 curves the yoke seam through a point 0.25 in from center front at
               ' yoke height; every other style draws it straight from center front to the
               ' shoulder.
               Select Case udtStyle.YokeStyle
                   Case 2
                       dpP1.X = -0.25
                       dpP1.Y = CfYokePt.Y
                       Call AddArcBP(ShoulderPt, dpP1, CfYokePt)
                   Case Else
                       Call AddLineBP(CfYokePt, ShoulderPt)
               End Select
               ' The upper and lower armhole arcs meet at ArmscyeTop. Their lengths go to
               ' gdFArmTop and gdFArmBot, and their sum goes to gdFArmLength, which are globals
               ' read outside this routine.
               Call AddArcBP(ShoulderPt, UArmMid, ArmscyeTop)
               gdFArmTop = LENGTHOFARC(ShoulderPt, UArmMid, ArmscyeTop)
               ' LArmMid is re-placed here because gathers may have moved ArmscyeTop since it was
               ' first set.
               LArmMid.X = ArmscyeTop.X : LArmMid.Y = ArmscyeTop.Y - 0.25
               Call AddArcBP(ArmscyeTop, LArmMid, FArmDepth)
               gdFArmBot = LENGTHOFARC(ArmscyeTop, LArmMid, FArmDepth)
               gdFArmLength = gdFArmTop + gdFArmBot
               ' Notch at ArmscyeTop: the front routines use a filled rectangle, while the back
               ' routines use a filled circle.
               Call FilledRectangleMarking(ArmscyeTop)
               ' A side seam line is drawn only for WaistFit 1 or 2 or garment type 5. Otherwise
               ' FSideWaist is collapsed onto FArmDepth, so gdFSideseamLength becomes 0 and the
               ' skirt is started from the underarm point.
               If udtStyle.WaistFit = 1 Or udtStyle.WaistFit = 2 Or giGarmentType = 5 Then
                   Call AddLineBP(FArmDepth, FSideWaist)
               Else
                   FSideWaist.X = FArmDepth.X : FSideWaist.Y = FArmDepth.Y
               End If
               gdFSideseamLength = LINELENGTH(FArmDepth, FSideWaist)
               ' Darts, skirt (skipped for garment type 5) and casing are added after the outline.
               ' Seam allowances for layer 100 come last, only when SeamAll is positive and the
               ' garment is not type 5, so they follow every entity drawn on that layer.
               If udtStyle.NumFTorsoDarts > 0 Then Call SheathFrontWaistDarts()
               If giGarmentType <> 5 Then Call DrawSheathFrontSkirt(FSideWaist, FHip)
               If udtStyle.Casing Then Call DrawFrontWaistCasing(FChest)
               ' DrawStyleText gets only a position and a layer; the piece name travels through
               ' gsPieceName, which is set just before it. The label sits at X = -4, at armhole
               ' depth.
               dpP0.X = -4 : dpP0.Y = Depth
               gsPieceName = "Front"
               Call DrawStyleText(dpP0, 100)
               If giGarmentType <> 5 And udtSetting.SeamAll > 0 Then Call AddSeams(100, colUFront, True)
               Exit Sub
           Catch ex As Exception
               Dim strProcName As String = Reflection.MethodBase.GetCurrentMethod().Name
               Call GeneralError(strProcName, ex)
           End Try
       End Sub

       Friend Sub SheathShoulderYokeBack()
           ' Back counterpart of SheathShoulderYokeFront on layer 104, mirrored so center back is
           ' at X = -gdBodyWidth and the side lies toward X = 0. There is no Try block, so errors
           ' reach the caller. It uses the gdFShLth left by a front routine.
           Dim CbTopPt, CbHemPt, CbYokePt As modStructures.Point2d
           Call GetSkirtFinLength(FrontFinLength, BackFinLength, 0, 0, HemAllowance)
           Call GetChest(FChest, BChest)
           Call GetWaist(FWaist, BWaist)
           Call GetHip(FHip, BHip)
           Call GetBackSideWaist(BChest, BWaist, BHip, BSideWaist)
           Depth = udtMeas.Cb * 0.44
           ' The back underarm sits BChest in from center back; with gdBodyWidth = 20 and BChest =
           ' 9, X = -11. Its height uses the same formula as the front underarm, so the two side
           ' seams start level.
           BArmDepth.X = -(gdBodyWidth - BChest)
           BArmDepth.Y = udtMeas.Cf - Depth - udtSetting.Armdrop
           'NeckPt & shoulder_shape
           BNeckPt.X = gdpBNeckPt.X : BNeckPt.Y = gdpBNeckPt.Y
           ShoulderPt.X = gdpBShldPt.X : ShoulderPt.Y = gdpBShldPt.Y
           ' The back shoulder point is placed gdFShLth from the back neck along the original
           ' shoulder line, which makes the back shoulder seam as long as the front one.
           Call Locate(BNeckPt, ShoulderPt, gdFShLth, ShoulderPt)
           ' These mirror the front guide points: UArmMid moves 0.125 toward center back, and
           ' ArmscyeTop is set in by BChestWidth at a height adjusted by BChestLevel and Armdrop.
           UArmMid.X = ShoulderPt.X - 0.125 : UArmMid.Y = ShoulderPt.Y - 0.75
           ArmscyeTop.X = UArmMid.X - 0.25 + udtSetting.BChestWidth
           ArmscyeTop.Y = ShoulderPt.Y - (ShoulderPt.Y - BArmDepth.Y) / 2 + udtSetting.BChestLevel - udtSetting.Armdrop
           ' The back yoke height uses udtMeas.Cb with the back neck and yoke settings. It serves
           ' both the yoke routine and the center-back start of the body outline.
           YokeDepth = udtMeas.Cb - udtSetting.BNeckDepth - udtSetting.BYokeDepth
           Call GetExtensions(FExtension, BExtension)
           ' The yoke receives the ungathered ShoulderPt; the gather step that follows changes
           ' only the body piece.
           Call modYokes.ShoulderYokeBack(BNeckPt, ShoulderPt, YokeDepth)
           CbTopPt.X = -gdBodyWidth
           CbTopPt.Y = YokeDepth
           CbHemPt.X = -gdBodyWidth
           CbHemPt.Y = BackFinLength - udtSetting.CbExtension
           CbYokePt.X = -gdBodyWidth
           CbYokePt.Y = YokeDepth
           gActiveCAD.SetLayer(-1, 104)
           gActiveCAD.SetColor(-1, colUBack)
           Call DrawAlternateCenterBack(CbYokePt, BackFinLength, HemAllowance, BExtension, 104, colUBack)
           ' Back gathers run opposite to the front ones. WaistFit 3 adds YokeGathers, moving
           ' points toward +X, away from center back; any other fit turns them by -dAngle about
           ' BSideWaist, keeping each point's distance to it.
           Select Case udtStyle.WaistFit
               Case 3
                   ShoulderPt.X = ShoulderPt.X + udtSetting.YokeGathers
                   UArmMid.X = UArmMid.X + udtSetting.YokeGathers
                   ArmscyeTop.X = ArmscyeTop.X + udtSetting.YokeGathers
                   BArmDepth.X = BArmDepth.X + udtSetting.YokeGathers
                   ' The back underarm stays at the armhole level set above, as on the front.
                   BArmDepth.Y = udtMeas.Cf - Depth - udtSetting.Armdrop
               Case Else
                   dAngle = INCHtoRAD(BSideWaist, BArmDepth, udtSetting.YokeGathers)
                   LegLength = LINELENGTH(ShoulderPt, BSideWaist)
                   Call LinePt(BSideWaist, ShoulderPt, LegLength, -dAngle, ShoulderPt)
                   LegLength = LINELENGTH(UArmMid, BSideWaist)
                   Call LinePt(BSideWaist, UArmMid, LegLength, -dAngle, UArmMid)
                   LegLength = LINELENGTH(ArmscyeTop, BSideWaist)
                   Call LinePt(BSideWaist, ArmscyeTop, LegLength, -dAngle, ArmscyeTop)
                   ArmscyeTop.Y = ShoulderPt.Y - (ShoulderPt.Y - BArmDepth.Y) / 2 + udtSetting.BChestLevel - udtSetting.Armdrop
                   LegLength = LINELENGTH(BArmDepth, BSideWaist)
                   Call LinePt(BSideWaist, BArmDepth, LegLength, -dAngle, BArmDepth)
           End Select
           ' YokeStyle 2 curves the seam through X = -(gdBodyWidth - 0.25), a quarter unit in from
           ' center back at yoke height; every other style draws it straight.
           Select Case udtStyle.YokeStyle
               Case 2
                   dpP1.X = -(gdBodyWidth - 0.25)
                   dpP1.Y = CbYokePt.Y
                   Call AddArcBP(ShoulderPt, dpP1, CbYokePt)
               Case Else
                   Call AddLineBP(CbYokePt, ShoulderPt)
           End Select
           ' dpP1 is reused as the lower-arc midpoint, 0.25 below ArmscyeTop. The arc lengths are
           ' stored in gdBArmTop, gdBArmBot and their sum, gdBArmLength.
           Call AddArcBP(ShoulderPt, UArmMid, ArmscyeTop)
           gdBArmTop = LENGTHOFARC(ShoulderPt, UArmMid, ArmscyeTop)
           dpP1.X = ArmscyeTop.X : dpP1.Y = ArmscyeTop.Y - 0.25
           Call AddArcBP(ArmscyeTop, dpP1, BArmDepth)
           gdBArmBot = LENGTHOFARC(ArmscyeTop, dpP1, BArmDepth)
           gdBArmLength = gdBArmTop + gdBArmBot
           Call FilledCircleMarking(ArmscyeTop)
           ' A side seam is drawn only for WaistFit 1 or 2 or garment type 5; otherwise BSideWaist
           ' collapses onto the underarm, and the skirt starts there.
           If udtStyle.WaistFit = 1 Or udtStyle.WaistFit = 2 Or giGarmentType = 5 Then
               Call AddLineBP(BArmDepth, BSideWaist)
           Else
               BSideWaist.X = BArmDepth.X : BSideWaist.Y = BArmDepth.Y
           End If
           If udtStyle.NumBTorsoDarts > 0 Then Call SheathBackWaistDarts()
           If giGarmentType <> 5 Then Call DrawSheathBackSkirt(BSideWaist, BHip)
           If udtStyle.Casing Then Call DrawBackWaistCasing(BChest)
           ' The label sits 2 in from center back and 2 below the yoke line.
           dpP0.X = -(gdBodyWidth - 2) : dpP0.Y = CbYokePt.Y - 2
           gsPieceName = "Back"
           Call DrawText(dpP0, 104)
           If giGarmentType <> 5 And udtSetting.SeamAll > 0 Then Call AddSeams(104, colUBack, True)
           ' GetSeparatePiecesBackOffset supplies an offset in dpP0, SeparatePieces moves layer
           ' 104 by it, and its X part is kept in gdBackXOffset.
           Call GetSeparatePiecesBackOffset(dpP0)
           Call SeparatePieces(104, dpP0)
           gdBackXOffset = dpP0.X
       End Sub

       Friend Sub SheathArmscyeYokeFront()
           ' Front body below an armhole yoke, whose seam runs from center front to ArmscyeTop.
           ' The shoulder and upper armhole belong to the yoke, so only the lower armhole arc is
           ' drawn here. Errors go to GeneralError.
           Try
               Dim CfTopPt, CfYokePt, CfHemPt As modStructures.Point2d
               Call GetSkirtFinLength(FrontFinLength, BackFinLength, 0, 0, HemAllowance)
               Call GetExtensions(FExtension, BExtension)
               Call CalcNeckline()
               Call CalcNeckShoulderPoints()
               Call GetChest(FChest, BChest)
               Call GetWaist(FWaist, BWaist)
               Call GetHip(FHip, BHip)
               Call GetFrontSideWaist(FChest, FWaist, FHip, FSideWaist)
               Call GetFrontDartPoint(FUDartPoint, FLDartPoint)
               Depth = udtMeas.Cb * 0.44
               FArmDepth.X = -FChest
               FArmDepth.Y = udtMeas.Cf - Depth - udtSetting.Armdrop
               NeckPt.X = gdpFNeckPt.X : NeckPt.Y = gdpFNeckPt.Y
               ShoulderPt.X = gdpFShldPt.X : ShoulderPt.Y = gdpFShldPt.Y
               If udtSetting.ShoulderLength > 0 Then ShoulderPt.Y = gdpFShldPt.Y + 0.25
               Call Locate(ShoulderPt, NeckPt, -(udtSetting.ShoulderLength), ShoulderPt)
               gdFShLth = LINELENGTH(NeckPt, ShoulderPt)
               UArmMid.X = ShoulderPt.X + 0.125 : UArmMid.Y = ShoulderPt.Y - 0.75
               ArmscyeTop.X = UArmMid.X + 0.25 - udtSetting.FChestWidth
               ArmscyeTop.Y = ShoulderPt.Y - (ShoulderPt.Y - FArmDepth.Y) / 2 + udtSetting.FChestLevel - udtSetting.Armdrop
               LArmMid.X = ArmscyeTop.X : LArmMid.Y = ArmscyeTop.Y - 0.25
               ' YokeStyle 1 and 4 put the seam level with ArmscyeTop; other styles lower it by
               ' FYokeDepth, e.g. ArmscyeTop.Y = 12 and FYokeDepth = 2 give YokeDepth = 10.
               Select Case udtStyle.YokeStyle
                   Case 1, 4
                       YokeDepth = ArmscyeTop.Y
                   Case Else
                       YokeDepth = ArmscyeTop.Y - udtSetting.FYokeDepth
               End Select
               ' The yoke routine gets the shoulder and armhole points before gathers move
               ' ArmscyeTop and FArmDepth.
               Call modYokes.ArmscyeYokeFront(ShoulderPt, ArmscyeTop, UArmMid, YokeDepth)
               CfTopPt.X = 0
               CfTopPt.Y = udtMeas.Cf - udtSetting.FNeckDepth
               CfHemPt.X = 0
               CfHemPt.Y = FrontFinLength - udtSetting.CfExtension
               CfYokePt.X = 0
               CfYokePt.Y = YokeDepth
               gActiveCAD.SetLayer(-1, 100)
               gActiveCAD.SetColor(-1, colUFront)
               Call DrawAlternateCenterFront(CfYokePt, FrontFinLength, FExtension, HemAllowance, 100, colUFront)
               ' Only ArmscyeTop and FArmDepth are shifted or turned, because ShoulderPt and
               ' UArmMid lie above the seam on the yoke.
               Select Case udtStyle.WaistFit
                   Case 3
                       ArmscyeTop.X -= udtSetting.YokeGathers
                       FArmDepth.X -= udtSetting.YokeGathers
                   Case Else
                       dAngle = INCHtoRAD(FSideWaist, FArmDepth, udtSetting.YokeGathers)
                       LegLength = LINELENGTH(ArmscyeTop, FSideWaist)
                       Call LinePt(FSideWaist, ArmscyeTop, LegLength, dAngle, ArmscyeTop)
                       ' Height is reset from the unmoved ShoulderPt and the not-yet-turned
                       ' FArmDepth, so the seam end keeps its planned level.
                       ArmscyeTop.Y = ShoulderPt.Y - (ShoulderPt.Y - FArmDepth.Y) / 2 + udtSetting.FChestLevel - udtSetting.Armdrop
                       LegLength = LINELENGTH(FArmDepth, FSideWaist)
                       Call LinePt(FSideWaist, FArmDepth, LegLength, dAngle, FArmDepth)
               End Select
               Select Case udtStyle.YokeStyle
                   Case 2
                       dpP1.X = -0.25
                       dpP1.Y = CfYokePt.Y
                       Call AddArcBP(ArmscyeTop, dpP1, CfYokePt)
                   Case Else
                       Call AddLineBP(CfYokePt, ArmscyeTop)
                       ' Style 4 also places a circle mark 0.5 beyond center front at yoke height.
                       If udtStyle.YokeStyle = 4 Then
                           dpP0.X = CfYokePt.X - 0.5
                           dpP0.Y = CfYokePt.Y
                           Call CircleMarking(dpP0)
                       End If
               End Select
               LArmMid.X = ArmscyeTop.X : LArmMid.Y = ArmscyeTop.Y - 0.25
               Call AddArcBP(ArmscyeTop, LArmMid, FArmDepth)
               gdFArmBot = LENGTHOFARC(ArmscyeTop, LArmMid, FArmDepth)
               ' No upper armhole arc is drawn in this routine, so the total adds gdFArmBot to
               ' whatever gdFArmTop currently holds.
               gdFArmLength = gdFArmTop + gdFArmBot
               Call FilledRectangleMarking(ArmscyeTop)
               If udtStyle.WaistFit = 1 Or udtStyle.WaistFit = 2 Or giGarmentType = 5 Then
                   Call AddLineBP(FArmDepth, FSideWaist)
               Else
                   FSideWaist.X = FArmDepth.X : FSideWaist.Y = FArmDepth.Y
               End If
               gdFSideseamLength = LINELENGTH(FArmDepth, FSideWaist)
               If udtStyle.NumFTorsoDarts > 0 Then Call SheathFrontWaistDarts()
               If giGarmentType <> 5 Then Call DrawSheathFrontSkirt(FSideWaist, FHip)
               If udtStyle.Casing Then Call DrawFrontWaistCasing(FChest)
               ' The label is placed at X = -3, level with the underarm.
               dpP0.X = -3 : dpP0.Y = FArmDepth.Y
               gsPieceName = "Front"
               Call DrawStyleText(dpP0, 100)
               If giGarmentType <> 5 And udtSetting.SeamAll > 0 Then Call AddSeams(100, colUFront, True)
               Exit Sub
           Catch ex As Exception
               Dim strProcName As String = Reflection.MethodBase.GetCurrentMethod().Name
               Call GeneralError(strProcName, ex)
           End Try
       End Sub

	Friend Sub SheathArmscyeYokeBack()
           ' Back of the armhole-yoke sheath on layer 104. It follows the front's depth rule with
           ' BYokeDepth, builds the yoke with modYokes.ArmscyeYokeBack, and takes the shoulder
           ' length from gdFShLth. There is no Try block.
           Dim CbTopPt, CbHemPt, CbYokePt As modStructures.Point2d
           Call GetSkirtFinLength(FrontFinLength, BackFinLength, 0, 0, HemAllowance)
           Call GetChest(FChest, BChest)
           Call GetWaist(FWaist, BWaist)
           Call GetHip(FHip, BHip)
           Call GetBackSideWaist(BChest, BWaist, BHip, BSideWaist)
           Depth = udtMeas.Cb * 0.44
           BArmDepth.X = -(gdBodyWidth - BChest)
           BArmDepth.Y = udtMeas.Cf - Depth - udtSetting.Armdrop
           'NeckPt & shoulder_shape
           BNeckPt.X = gdpBNeckPt.X : BNeckPt.Y = gdpBNeckPt.Y
           ShoulderPt.X = gdpBShldPt.X : ShoulderPt.Y = gdpBShldPt.Y
           Call Locate(BNeckPt, ShoulderPt, gdFShLth, ShoulderPt)
           UArmMid.X = ShoulderPt.X - 0.125 : UArmMid.Y = ShoulderPt.Y - 0.75
           ArmscyeTop.X = UArmMid.X - 0.25 + udtSetting.BChestWidth
           ArmscyeTop.Y = ShoulderPt.Y - (ShoulderPt.Y - BArmDepth.Y) / 2 + udtSetting.BChestLevel - udtSetting.Armdrop
           ' YokeStyle 1 and 4 keep the seam at ArmscyeTop height; other styles lower it by
           ' BYokeDepth.
           Select Case udtStyle.YokeStyle
               Case 1, 4
                   YokeDepth = ArmscyeTop.Y
               Case Else
                   YokeDepth = ArmscyeTop.Y - udtSetting.BYokeDepth
           End Select
           Call GetExtensions(FExtension, BExtension)
           Call modYokes.ArmscyeYokeBack(BNeckPt, ShoulderPt, UArmMid, ArmscyeTop, YokeDepth)
           CbTopPt.X = -gdBodyWidth
           CbTopPt.Y = YokeDepth
           CbHemPt.X = -gdBodyWidth
           CbHemPt.Y = BackFinLength - udtSetting.CbExtension
           CbYokePt.X = -gdBodyWidth
           CbYokePt.Y = YokeDepth
           gActiveCAD.SetLayer(-1, 104)
           gActiveCAD.SetColor(-1, colUBack)
           Call DrawAlternateCenterBack(CbYokePt, BackFinLength, HemAllowance, BExtension, 104, colUBack)
           ' Only ArmscyeTop and BArmDepth move for gathers: +YokeGathers in X for WaistFit 3,
           ' otherwise a turn of -dAngle about BSideWaist.
           Select Case udtStyle.WaistFit
               Case 3
                   ArmscyeTop.X = ArmscyeTop.X + udtSetting.YokeGathers
                   BArmDepth.X = BArmDepth.X + udtSetting.YokeGathers
                   BArmDepth.Y = udtMeas.Cf - Depth - udtSetting.Armdrop
               Case Else
                   dAngle = INCHtoRAD(BSideWaist, BArmDepth, udtSetting.YokeGathers)
                   LegLength = LINELENGTH(ArmscyeTop, BSideWaist)
                   Call LinePt(BSideWaist, ArmscyeTop, LegLength, -dAngle, ArmscyeTop)
                   ArmscyeTop.Y = ShoulderPt.Y - (ShoulderPt.Y - BArmDepth.Y) / 2 + udtSetting.BChestLevel - udtSetting.Armdrop
                   LegLength = LINELENGTH(BArmDepth, BSideWaist)
                   Call LinePt(BSideWaist, BArmDepth, LegLength, -dAngle, BArmDepth)
           End Select
           Select Case udtStyle.YokeStyle
               Case 2
                   dpP1.X = -(gdBodyWidth - 0.25)
                   dpP1.Y = CbYokePt.Y
                   Call AddArcBP(ArmscyeTop, dpP1, CbYokePt)
               Case Else
                   Call AddLineBP(CbYokePt, ArmscyeTop)
           End Select
           dpP1.X = ArmscyeTop.X : dpP1.Y = ArmscyeTop.Y - 0.25
           Call AddArcBP(ArmscyeTop, dpP1, BArmDepth)
           gdBArmBot = LENGTHOFARC(ArmscyeTop, dpP1, BArmDepth)
           ' As on the front, the total armhole adds gdBArmBot to the gdBArmTop already held,
           ' since no upper arc is drawn here.
           gdBArmLength = gdBArmTop + gdBArmBot
           Call FilledCircleMarking(ArmscyeTop)
           If udtStyle.WaistFit = 1 Or udtStyle.WaistFit = 2 Or giGarmentType = 5 Then
               Call AddLineBP(BArmDepth, BSideWaist)
           Else
               BSideWaist.X = BArmDepth.X : BSideWaist.Y = BArmDepth.Y
           End If
           If udtStyle.NumBTorsoDarts > 0 Then Call SheathBackWaistDarts()
           If giGarmentType <> 5 Then Call DrawSheathBackSkirt(BSideWaist, BHip)
           If udtStyle.Casing Then Call DrawBackWaistCasing(BChest)
           ' The label sits 1 in from center back and 2 below the yoke line, then the back layer
           ' is moved by the offset from GetSeparatePiecesBackOffset.
           dpP0.X = -(gdBodyWidth - 1) : dpP0.Y = CbYokePt.Y - 2
           gsPieceName = "Back"
           Call DrawText(dpP0, 104)
           If giGarmentType <> 5 And udtSetting.SeamAll > 0 Then Call AddSeams(104, colUBack, True)
           Call GetSeparatePiecesBackOffset(dpP0)
           Call SeparatePieces(104, dpP0)
           gdBackXOffset = dpP0.X
	End Sub
	
	Friend Sub SheathChestYokeFront()
           Dim YokePoint As modStructures.Point2d
           ' Front body below a chest yoke, whose seam crosses from center front to a point on the
           ' side seam below the underarm. The yoke routine receives the whole armhole, so this
           ' piece starts at YokePoint. Errors go to GeneralError.
           Try
               Dim CfTopPt, CfYokePt, CfHemPt As modStructures.Point2d
               Call GetSkirtFinLength(FrontFinLength, BackFinLength, 0, 0, HemAllowance)
               Call GetExtensions(FExtension, BExtension)
               Call CalcNeckline()
               Call CalcNeckShoulderPoints()
               Call GetChest(FChest, BChest)
               Call GetWaist(FWaist, BWaist)
               Call GetHip(FHip, BHip)
               Call GetFrontSideWaist(FChest, FWaist, FHip, FSideWaist)
               Call GetFrontDartPoint(FUDartPoint, FLDartPoint)
               Depth = udtMeas.Cb * 0.44
               FArmDepth.X = -FChest
               FArmDepth.Y = udtMeas.Cf - Depth - udtSetting.Armdrop
               NeckPt.X = gdpFNeckPt.X : NeckPt.Y = gdpFNeckPt.Y
               ShoulderPt.X = gdpFShldPt.X : ShoulderPt.Y = gdpFShldPt.Y
               If udtSetting.ShoulderLength > 0 Then ShoulderPt.Y = gdpFShldPt.Y + 0.25
               Call Locate(ShoulderPt, NeckPt, -(udtSetting.ShoulderLength), ShoulderPt)
               gdFShLth = LINELENGTH(NeckPt, ShoulderPt)
               UArmMid.X = ShoulderPt.X + 0.125 : UArmMid.Y = ShoulderPt.Y - 0.75
               ArmscyeTop.X = UArmMid.X + 0.25 - udtSetting.FChestWidth
               ArmscyeTop.Y = ShoulderPt.Y - (ShoulderPt.Y - FArmDepth.Y) / 2 + udtSetting.FChestLevel - udtSetting.Armdrop
               LArmMid.X = ArmscyeTop.X : LArmMid.Y = ArmscyeTop.Y - 0.25
               ' YokePoint is found by Locate at FYokeDepth along the side seam from FArmDepth
               ' toward FSideWaist, and the seam's center-front end starts at the same height.
               Call Locate(FArmDepth, FSideWaist, udtSetting.FYokeDepth, YokePoint)
               CfTopPt.X = 0
               CfTopPt.Y = udtMeas.Cf - udtSetting.FNeckDepth
               CfHemPt.X = 0
               CfHemPt.Y = FrontFinLength - udtSetting.CfExtension
               CfYokePt.X = 0
               CfYokePt.Y = YokePoint.Y
               ' ChestYokeFront receives the ungathered YokePoint. Only afterwards is YokePoint
               ' moved out by YokeGathers, for every WaistFit, which widens the lower piece alone.
               Call modYokes.ChestYokeFront(ShoulderPt, YokePoint, ArmscyeTop, UArmMid, LArmMid, FArmDepth)
               YokePoint.X -= udtSetting.YokeGathers
               ' Styles 2 and 3 drop the center-front end a further FYokeDepth, so the seam slopes
               ' from the side; e.g. YokePoint.Y = 6 and FYokeDepth = 2 give CfYokePt.Y = 4.
               Select Case udtStyle.YokeStyle
                   Case 2, 3
                       CfYokePt.X = 0
                       CfYokePt.Y = YokePoint.Y - udtSetting.FYokeDepth
                   Case Else
               End Select
               gActiveCAD.SetLayer(-1, 100)
               gActiveCAD.SetColor(-1, colUFront)
               Call DrawAlternateCenterFront(CfYokePt, FrontFinLength, FExtension, HemAllowance, 100, colUFront)
               Select Case udtStyle.YokeStyle
                   Case 2
                       dpP1.X = -0.25
                       dpP1.Y = CfYokePt.Y
                       Call AddArcBP(YokePoint, dpP1, CfYokePt)
                   Case Else
                       Call AddLineBP(CfYokePt, YokePoint)
               End Select
               ' With WaistFit 1 or 2 or garment type 5, the side seam runs from YokePoint down to
               ' the waist; otherwise FSideWaist takes YokePoint's position.
               If udtStyle.WaistFit = 1 Or udtStyle.WaistFit = 2 Or giGarmentType = 5 Then
                   Call AddLineBP(YokePoint, FSideWaist)
               Else
                   FSideWaist.X = YokePoint.X : FSideWaist.Y = YokePoint.Y
               End If
               ' This is measured from FArmDepth, not YokePoint. After the collapse above, it
               ' equals the distance from the underarm to the gathered YokePoint.
               gdFSideseamLength = LINELENGTH(FArmDepth, FSideWaist)
               If udtStyle.NumFTorsoDarts > 0 Then Call SheathFrontWaistDarts()
               If giGarmentType <> 5 Then Call DrawSheathFrontSkirt(FSideWaist, FHip)
               If udtStyle.Casing Then Call DrawFrontWaistCasing(FChest)
               ' The label sits 4 in from center front and 1 below the yoke seam end.
               dpP0.X = -4 : dpP0.Y = CfYokePt.Y - 1
               gsPieceName = "Front"
               Call DrawStyleText(dpP0, 100)
               If giGarmentType <> 5 And udtSetting.SeamAll > 0 Then Call AddSeams(100, colUFront, True)
               Exit Sub
           Catch ex As Exception
               Dim strProcName As String = Reflection.MethodBase.GetCurrentMethod().Name
               Call GeneralError(strProcName, ex)
           End Try
       End Sub

	Friend Sub SheathChestYokeBack()
           ' Back body below a chest yoke on layer 104, mirroring SheathChestYokeFront with
           ' BYokeDepth. It depends on gdFShLth from a front routine and has no Try block.
           Dim CbTopPt, CbHemPt, CbYokePt, YokePoint As modStructures.Point2d
           Call GetSkirtFinLength(FrontFinLength, BackFinLength, 0, 0, HemAllowance)
           Call GetChest(FChest, BChest)
           Call GetWaist(FWaist, BWaist)
           Call GetHip(FHip, BHip)
           Call GetBackSideWaist(BChest, BWaist, BHip, BSideWaist)
           Depth = udtMeas.Cb * 0.44
           BArmDepth.X = -(gdBodyWidth - BChest)
           BArmDepth.Y = udtMeas.Cf - Depth - udtSetting.Armdrop
           'NeckPt & shoulder_shape
           BNeckPt.X = gdpBNeckPt.X : BNeckPt.Y = gdpBNeckPt.Y
           ShoulderPt.X = gdpBShldPt.X : ShoulderPt.Y = gdpBShldPt.Y
           Call Locate(BNeckPt, ShoulderPt, gdFShLth, ShoulderPt)
           UArmMid.X = ShoulderPt.X - 0.125 : UArmMid.Y = ShoulderPt.Y - 0.75
           ArmscyeTop.X = UArmMid.X - 0.25 + udtSetting.BChestWidth
           ArmscyeTop.Y = ShoulderPt.Y - (ShoulderPt.Y - BArmDepth.Y) / 2 + udtSetting.BChestLevel - udtSetting.Armdrop
           Call GetExtensions(FExtension, BExtension)
           ' YokePoint is found by Locate at BYokeDepth along the back side seam, from the
           ' underarm toward the side waist.
           Call Locate(BArmDepth, BSideWaist, udtSetting.BYokeDepth, YokePoint)
           CbTopPt.X = -gdBodyWidth
           CbTopPt.Y = YokeDepth
           CbHemPt.X = -gdBodyWidth
           CbHemPt.Y = BackFinLength - udtSetting.CbExtension
           CbYokePt.X = -gdBodyWidth
           CbYokePt.Y = YokePoint.Y
           ' The yoke routine receives the ungathered YokePoint; gathers then push YokePoint
           ' toward +X, away from center back, for the lower piece.
           Call modYokes.ChestYokeBack(BNeckPt, ShoulderPt, YokePoint, UArmMid, ArmscyeTop, BArmDepth)
           YokePoint.X += udtSetting.YokeGathers
           ' Styles 2 and 3 lower the center-back end by BYokeDepth, giving a sloping seam.
           Select Case udtStyle.YokeStyle
               Case 2, 3
                   CbYokePt.X = -gdBodyWidth
                   CbYokePt.Y = YokePoint.Y - udtSetting.BYokeDepth
               Case Else
           End Select
           gActiveCAD.SetLayer(-1, 104)
           gActiveCAD.SetColor(-1, colUBack)
           Call DrawAlternateCenterBack(CbYokePt, BackFinLength, HemAllowance, BExtension, 104, colUBack)
           ' Style 2 arcs from center back through a point 0.25 toward the side at the same
           ' height; style 3 and all others draw a straight seam.
           Select Case udtStyle.YokeStyle
               Case 3
                   Call AddLineBP(CbYokePt, YokePoint)
               Case 2
                   dpP1.X = CbYokePt.X + 0.25
                   dpP1.Y = CbYokePt.Y
                   Call AddArcBP(CbYokePt, dpP1, YokePoint)
               Case Else
                   dpP0.X = -gdBodyWidth
                   dpP0.Y = YokePoint.Y
                   Call AddLineBP(CbYokePt, YokePoint)
           End Select
           ' For WaistFit 1 or 2 or garment type 5, the side seam runs from YokePoint to
           ' BSideWaist; otherwise BSideWaist collapses onto YokePoint.
           If udtStyle.WaistFit = 1 Or udtStyle.WaistFit = 2 Or giGarmentType = 5 Then
               Call AddLineBP(YokePoint, BSideWaist)
           Else
               BSideWaist.X = YokePoint.X : BSideWaist.Y = YokePoint.Y
           End If
           If udtStyle.NumBTorsoDarts > 0 Then Call SheathBackWaistDarts()
           If giGarmentType <> 5 Then Call DrawSheathBackSkirt(BSideWaist, BHip)
           If udtStyle.Casing Then Call DrawBackWaistCasing(BChest)
           ' The label sits 2 in from center back and 1 below the yoke end, then the back layer is
           ' moved by the shared back offset.
           dpP0.X = -(gdBodyWidth - 2) : dpP0.Y = CbYokePt.Y - 1
           gsPieceName = "Back"
           Call DrawText(dpP0, 104)
           If giGarmentType <> 5 And udtSetting.SeamAll > 0 Then Call AddSeams(104, colUBack, True)
           Call GetSeparatePiecesBackOffset(dpP0)
           Call SeparatePieces(104, dpP0)
           gdBackXOffset = dpP0.X
	End Sub
	
	Friend Sub SheathDecoFront()
           Dim CfTopPt, CfYokePt, CfHemPt, SidePt, DartPt As modStructures.Point2d
           ' Splits the front into three pieces. The upper front (layer 101) lies above a style
           ' line running from MidYoke to SidePt at mid side seam. The center front (layer 100)
           ' runs from center front to the right dart leg. The side front (layer 102) lies between
           ' the left dart leg and the side seam. DartPt, where the style line meets the dart leg,
           ' is a corner of all three. Errors go to GeneralError.
           Try
               Dim MidYoke As modStructures.Point2d
               Call GetSkirtFinLength(FrontFinLength, BackFinLength, 0, 0, HemAllowance)
               Call GetExtensions(FExtension, BExtension)
               Call GetChest(FChest, BChest)
               Call GetWaist(FWaist, BWaist)
               Call GetHip(FHip, BHip)
               Call GetFrontSideWaist(FChest, FWaist, FHip, FSideWaist)
               Call GetFrontDartPoint(FUDartPoint, FLDartPoint)
               Call CalcNeckline()
               Call CalcNeckShoulderPoints()
               Depth = udtMeas.Cb * 0.44
               FArmDepth.X = -FChest
               FArmDepth.Y = udtMeas.Cf - Depth - udtSetting.Armdrop
               ' When no seams are wanted, the hem allowance is zeroed, so the center-front line
               ' ends at FrontFinLength - CfExtension.
               If udtSetting.SeamAll = 0 Then HemAllowance = 0
               ' The dart ends lie half the dart width either side of FUDartPoint at Y = 0; e.g.
               ' FUDartPoint.X = -3.5 and FWDart = 1 give -3 and -4.
               FWDart = GetFrontDartWidth(FWaist, FHip)
               WaistRightDart.X = FUDartPoint.X + FWDart / 2 : WaistRightDart.Y = 0
               WaistLeftDart.X = FUDartPoint.X - FWDart / 2 : WaistLeftDart.Y = 0
               NeckPt.X = gdpFNeckPt.X : NeckPt.Y = gdpFNeckPt.Y
               ShoulderPt.X = gdpFShldPt.X : ShoulderPt.Y = gdpFShldPt.Y
               If udtSetting.ShoulderLength > 0 Then ShoulderPt.Y = gdpFShldPt.Y + 0.25
               Call Locate(ShoulderPt, NeckPt, -(udtSetting.ShoulderLength), ShoulderPt)
               gdFShLth = LINELENGTH(NeckPt, ShoulderPt)
               UArmMid.X = ShoulderPt.X + 0.125 : UArmMid.Y = ShoulderPt.Y - 0.75
               ArmscyeTop.X = UArmMid.X + 0.25 - udtSetting.FChestWidth
               ArmscyeTop.Y = ShoulderPt.Y - (ShoulderPt.Y - FArmDepth.Y) / 2 + udtSetting.FChestLevel - udtSetting.Armdrop
               LArmMid.X = ArmscyeTop.X : LArmMid.Y = ArmscyeTop.Y - 0.25
               Call modYokes.DecoYokeFront(NeckPt, ShoulderPt)
               ' The style line starts 5 below the center-front neck: Cf = 15 and FNeckDepth = 3
               ' give YokeDepth = 7, and MidYoke then sits 2 in from center front and 2 higher, at
               ' (-2, 9).
               YokeDepth = udtMeas.Cf - udtSetting.FNeckDepth - 5
               CfTopPt.X = 0
               CfTopPt.Y = udtMeas.Cf - udtSetting.FNeckDepth
               CfHemPt.X = 0
               CfHemPt.Y = FrontFinLength - udtSetting.CfExtension - HemAllowance
               CfYokePt.X = 0
               CfYokePt.Y = YokeDepth
               MidYoke.X = -2
               MidYoke.Y = YokeDepth + 2
               gActiveCAD.SetLayer(-1, 101)
               gActiveCAD.SetColor(-1, colUCFront)
               ' Upper front outline on layer 101: from MidYoke up to the shoulder midpoint, along
               ' the outer half of the shoulder, then around both armhole arcs.
               Call LocateMid(NeckPt, ShoulderPt, MidShlth)
               Call AddLineBP(MidYoke, MidShlth)
               Call AddLineBP(MidShlth, ShoulderPt)
               Call AddArcBP(ShoulderPt, UArmMid, ArmscyeTop)
               gdFArmTop = LENGTHOFARC(ShoulderPt, UArmMid, ArmscyeTop)
               LArmMid.X = ArmscyeTop.X : LArmMid.Y = ArmscyeTop.Y - 0.25
               Call AddArcBP(ArmscyeTop, LArmMid, FArmDepth)
               gdFArmBot = LENGTHOFARC(ArmscyeTop, LArmMid, FArmDepth)
               gdFArmLength = gdFArmTop + gdFArmBot
               Call FilledRectangleMarking(ArmscyeTop)
               gdFSideseamLength = LINELENGTH(FSideWaist, FArmDepth)
               ' For StretchType above 2, DrawDOGS receives two points 3 above ArmscyeTop, running
               ' from one unit toward center front of it to X = -2; they are drawn on layer 101
               ' with the upper front.
               If udtSetting.StretchType > 2 Then
                   dpP0.X = ArmscyeTop.X + 1 : dpP0.Y = ArmscyeTop.Y + 3
                   dpP1.X = -2 : dpP1.Y = ArmscyeTop.Y + 3
                   Call DrawDOGS(dpP0, dpP1)
               End If
               ' SidePt is placed half the side-seam length below the underarm. The upper front
               ' closes with the line MidYoke–SidePt and the side segment from FArmDepth to
               ' SidePt.
               Call Locate(FArmDepth, FSideWaist, gdFSideseamLength / 2, SidePt)
               Call AddLineBP(MidYoke, SidePt)
               Call AddLineBP(FArmDepth, SidePt)
               gActiveCAD.SetLayer(-1, 100)
               gActiveCAD.SetColor(-1, colUFront)
               ' FindInt is given the dart leg WaistRightDart–FUDartPoint and the style line
               ' MidYoke–SidePt, and returns DartPt.
               Call FindInt(WaistRightDart, FUDartPoint, MidYoke, SidePt, DartPt)
               ' The center-front line is drawn first so gActiveCAD.Last can fetch its handle into
               ' glEHandle0; it is tagged as a mirror line only when that call succeeds.
               Call DrawCF(CfYokePt, CfHemPt)
               bReturnVal = gActiveCAD.Last(glEHandle0)
               If bReturnVal Then Call SetMirrorLineXData(glEHandle0)
               ' Center-front piece on layer 100: from the center-front yoke point to MidYoke,
               ' along the style line to DartPt, then down the right dart leg to the waist.
               Call AddLineBP(CfYokePt, MidYoke)
               Call AddLineBP(MidYoke, DartPt)
               Call AddLineBP(DartPt, FUDartPoint)
               Call AddLineBP(WaistRightDart, FUDartPoint)
               ' Side front on layer 102. DartPt–FUDartPoint is drawn again here so that each
               ' layer holds its own copy of the shared edge, then the left dart leg, the style
               ' line to SidePt and the lower side seam complete it.
               gActiveCAD.SetLayer(-1, 102)
               gActiveCAD.SetColor(-1, colUSFront)
               Call AddLineBP(DartPt, FUDartPoint)
               Call AddLineBP(WaistLeftDart, FUDartPoint)
               Call AddLineBP(SidePt, DartPt)
               Call AddLineBP(FSideWaist, SidePt)
               If giGarmentType <> 5 Then Call DrawSheathPrincessFrontSkirt(FUDartPoint, WaistRightDart, WaistLeftDart, FSideWaist, FHip)
               ' Each label is placed on its own layer, with gsPieceName set just before the call
               ' that uses it.
               dpP0.X = DartPt.X + 1 : dpP0.Y = Depth
               gsPieceName = "Front"
               Call DrawStyleText(dpP0, 100)
               dpP0.X = FArmDepth.X + 3 : dpP0.Y = DartPt.Y + 1
               gsPieceName = "Upper Front"
               Call DrawText(dpP0, 101)
               dpP0.X = FArmDepth.X + 2 : dpP0.Y = SidePt.Y - 1
               gsPieceName = "Side Front"
               Call DrawText(dpP0, 102)
               ' Seam allowances are added layer by layer, under the same SeamAll and garment-type
               ' test, before any piece is moved.
               If giGarmentType <> 5 And udtSetting.SeamAll > 0 Then Call AddSeams(100, colUFront, True)
               If giGarmentType <> 5 And udtSetting.SeamAll > 0 Then Call AddSeams(101, colUCFront, True)
               If giGarmentType <> 5 And udtSetting.SeamAll > 0 Then Call AddSeams(102, colUSFront, True)
               ' The upper front is moved by (-4, 4) and the side front by (-3, 0); the
               ' center-front piece on layer 100 stays in place.
               dpP0.X = -4 : dpP0.Y = 4
               Call SeparatePieces(101, dpP0)
               dpP0.X = -3 : dpP0.Y = 0
               Call SeparatePieces(102, dpP0)
               Exit Sub
           Catch ex As Exception
               Dim strProcName As String = Reflection.MethodBase.GetCurrentMethod().Name
               Call GeneralError(strProcName, ex)
           End Try
       End Sub

	Friend Sub SheathNecklineYokeFront()
           ' Front body below a neckline yoke: the seam runs straight from the center-front neck
           ' depth (CfTopPt) to ArmscyeTop, and the yoke keeps the shoulder and upper armhole.
           ' Errors go to GeneralError.
           Try
               Dim CfTopPt, CfYokePt, CfHemPt As modStructures.Point2d
               Call GetSkirtFinLength(FrontFinLength, BackFinLength, 0, 0, HemAllowance)
               Call GetExtensions(FExtension, BExtension)
               Call CalcNeckline()
               Call CalcNeckShoulderPoints()
               Call GetChest(FChest, BChest)
               Call GetWaist(FWaist, BWaist)
               Call GetHip(FHip, BHip)
               Call GetFrontSideWaist(FChest, FWaist, FHip, FSideWaist)
               Call GetFrontDartPoint(FUDartPoint, FLDartPoint)
               Depth = udtMeas.Cb * 0.44
               FArmDepth.X = -FChest
               FArmDepth.Y = udtMeas.Cf - Depth - udtSetting.Armdrop
               NeckPt.X = gdpFNeckPt.X : NeckPt.Y = gdpFNeckPt.Y
               ShoulderPt.X = gdpFShldPt.X : ShoulderPt.Y = gdpFShldPt.Y
               If udtSetting.ShoulderLength > 0 Then ShoulderPt.Y = gdpFShldPt.Y + 0.25
               Call Locate(ShoulderPt, NeckPt, -(udtSetting.ShoulderLength), ShoulderPt)
               gdFShLth = LINELENGTH(NeckPt, ShoulderPt)
               UArmMid.X = ShoulderPt.X + 0.125 : UArmMid.Y = ShoulderPt.Y - 0.75
               ArmscyeTop.X = UArmMid.X + 0.25 - udtSetting.FChestWidth
               ArmscyeTop.Y = ShoulderPt.Y - (ShoulderPt.Y - FArmDepth.Y) / 2 + udtSetting.FChestLevel - udtSetting.Armdrop
               LArmMid.X = ArmscyeTop.X : LArmMid.Y = ArmscyeTop.Y - 0.25
               CfTopPt.X = 0
               CfTopPt.Y = udtMeas.Cf - udtSetting.FNeckDepth
               CfHemPt.X = 0
               CfHemPt.Y = FrontFinLength - udtSetting.CfExtension
               CfYokePt.X = 0
               ' The yoke seam starts at the neckline itself, so the center-front yoke point
               ' shares CfTopPt's height.
               CfYokePt.Y = CfTopPt.Y
               ' The yoke is built from the ungathered shoulder and armhole points and the
               ' center-front neck height.
               Call modYokes.NecklineYokeFront(ShoulderPt, ArmscyeTop, UArmMid, CfTopPt.Y)
               gActiveCAD.SetLayer(-1, 100)
               gActiveCAD.SetColor(-1, colUFront)
               Call DrawAlternateCenterFront(CfYokePt, FrontFinLength, FExtension, HemAllowance, 100, colUFront)
               ' Gathers move only ArmscyeTop and FArmDepth: a shift for WaistFit 3, otherwise a
               ' turn about FSideWaist with ArmscyeTop's height then restored.
               Select Case udtStyle.WaistFit
                   Case 3
                       ArmscyeTop.X -= udtSetting.YokeGathers
                       FArmDepth.X -= udtSetting.YokeGathers
                   Case Else
                       dAngle = INCHtoRAD(FSideWaist, FArmDepth, udtSetting.YokeGathers)
                       LegLength = LINELENGTH(ArmscyeTop, FSideWaist)
                       Call LinePt(FSideWaist, ArmscyeTop, LegLength, dAngle, ArmscyeTop)
                       ArmscyeTop.Y = ShoulderPt.Y - (ShoulderPt.Y - FArmDepth.Y) / 2 + udtSetting.FChestLevel - udtSetting.Armdrop
                       LegLength = LINELENGTH(FArmDepth, FSideWaist)
                       Call LinePt(FSideWaist, FArmDepth, LegLength, dAngle, FArmDepth)
               End Select
               ' Unlike the other front yokes, this seam is always straight and does not depend on
               ' YokeStyle.
               Call AddLineBP(CfYokePt, ArmscyeTop)
               LArmMid.X = ArmscyeTop.X : LArmMid.Y = ArmscyeTop.Y - 0.25
               Call AddArcBP(ArmscyeTop, LArmMid, FArmDepth)
               gdFArmBot = LENGTHOFARC(ArmscyeTop, LArmMid, FArmDepth)
               ' Only the lower arc is drawn here, so the total adds gdFArmBot to the gdFArmTop
               ' already held.
               gdFArmLength = gdFArmTop + gdFArmBot
               Call FilledRectangleMarking(ArmscyeTop)
               If udtStyle.WaistFit = 1 Or udtStyle.WaistFit = 2 Or giGarmentType = 5 Then
                   Call AddLineBP(FArmDepth, FSideWaist)
               Else
                   FSideWaist.X = FArmDepth.X : FSideWaist.Y = FArmDepth.Y
               End If
               gdFSideseamLength = LINELENGTH(FArmDepth, FSideWaist)
               If udtStyle.NumFTorsoDarts > 0 Then Call SheathFrontWaistDarts()
               If giGarmentType <> 5 Then Call DrawSheathFrontSkirt(FSideWaist, FHip)
               If udtStyle.Casing Then Call DrawFrontWaistCasing(FChest)
               dpP0.X = -4 : dpP0.Y = Depth
               gsPieceName = "Front"
               Call DrawStyleText(dpP0, 100)
               If giGarmentType <> 5 And udtSetting.SeamAll > 0 Then Call AddSeams(100, colUFront, True)
               Exit Sub
           Catch ex As Exception
               Dim strProcName As String = Reflection.MethodBase.GetCurrentMethod().Name
               Call GeneralError(strProcName, ex)
           End Try
       End Sub

       Friend Sub SheathNecklineYokeBack()
           ' Back body below a neckline yoke on layer 104. The seam runs from the center-back neck
           ' depth to ArmscyeTop, and the shoulder length comes from gdFShLth. There is no Try
           ' block.
           Dim CbTopPt, CbHemPt As modStructures.Point2d
           Call GetSkirtFinLength(FrontFinLength, BackFinLength, 0, 0, HemAllowance)
           Call GetChest(FChest, BChest)
           Call GetWaist(FWaist, BWaist)
           Call GetHip(FHip, BHip)
           Call GetBackSideWaist(BChest, BWaist, BHip, BSideWaist)
           Depth = udtMeas.Cb * 0.44
           BArmDepth.X = -(gdBodyWidth - BChest)
           BArmDepth.Y = udtMeas.Cf - Depth - udtSetting.Armdrop
           'NeckPt & shoulder_shape
           BNeckPt.X = gdpBNeckPt.X : BNeckPt.Y = gdpBNeckPt.Y
           ShoulderPt.X = gdpBShldPt.X : ShoulderPt.Y = gdpBShldPt.Y
           Call Locate(BNeckPt, ShoulderPt, gdFShLth, ShoulderPt)
           UArmMid.X = ShoulderPt.X - 0.125 : UArmMid.Y = ShoulderPt.Y - 0.75
           ArmscyeTop.X = UArmMid.X - 0.25 + udtSetting.BChestWidth
           ArmscyeTop.Y = ShoulderPt.Y - (ShoulderPt.Y - BArmDepth.Y) / 2 + udtSetting.BChestLevel - udtSetting.Armdrop
           CbTopPt.X = -gdBodyWidth
           ' The center-back neck height comes from Cb and BNeckDepth; the yoke seam starts there,
           ' at the module field YokeCbPt.
           CbTopPt.Y = udtMeas.Cb - udtSetting.BNeckDepth
           CbHemPt.X = -gdBodyWidth
           CbHemPt.Y = BackFinLength - udtSetting.CbExtension
           YokeCbPt.X = -gdBodyWidth : YokeCbPt.Y = CbTopPt.Y
           Call GetExtensions(FExtension, BExtension)
           Call modYokes.NecklineYokeBack(BNeckPt, ShoulderPt, UArmMid, ArmscyeTop, CbTopPt.Y)
           gActiveCAD.SetLayer(-1, 104)
           gActiveCAD.SetColor(-1, colUBack)
           Call DrawAlternateCenterBack(YokeCbPt, BackFinLength, HemAllowance, BExtension, 104, colUBack)
           ' Only ArmscyeTop and BArmDepth move for gathers: +YokeGathers for WaistFit 3,
           ' otherwise a turn of -dAngle about BSideWaist.
           Select Case udtStyle.WaistFit
               Case 3
                   ArmscyeTop.X = ArmscyeTop.X + udtSetting.YokeGathers
                   BArmDepth.X = BArmDepth.X + udtSetting.YokeGathers
                   BArmDepth.Y = udtMeas.Cf - Depth - udtSetting.Armdrop
               Case Else
                   dAngle = INCHtoRAD(BSideWaist, BArmDepth, udtSetting.YokeGathers)
                   LegLength = LINELENGTH(ArmscyeTop, BSideWaist)
                   Call LinePt(BSideWaist, ArmscyeTop, LegLength, -dAngle, ArmscyeTop)
                   ArmscyeTop.Y = ShoulderPt.Y - (ShoulderPt.Y - BArmDepth.Y) / 2 + udtSetting.BChestLevel - udtSetting.Armdrop
                   LegLength = LINELENGTH(BArmDepth, BSideWaist)
                   Call LinePt(BSideWaist, BArmDepth, LegLength, -dAngle, BArmDepth)
           End Select
           ' YokeStyle 2 curves the seam through a point 0.25 in from center back; all others draw
           ' it straight.
           Select Case udtStyle.YokeStyle
               Case 2
                   dpP1.X = -(gdBodyWidth - 0.25)
                   dpP1.Y = YokeCbPt.Y
                   Call AddArcBP(ArmscyeTop, dpP1, YokeCbPt)
               Case Else
                   Call AddLineBP(YokeCbPt, ArmscyeTop)
           End Select
           dpP1.X = ArmscyeTop.X : dpP1.Y = ArmscyeTop.Y - 0.25
           Call AddArcBP(ArmscyeTop, dpP1, BArmDepth)
           gdBArmBot = LENGTHOFARC(ArmscyeTop, dpP1, BArmDepth)
           ' The total back armhole adds gdBArmBot to the gdBArmTop already held, since this
           ' routine draws no upper arc.
           gdBArmLength = gdBArmTop + gdBArmBot
           Call FilledCircleMarking(ArmscyeTop)
           If udtStyle.WaistFit = 1 Or udtStyle.WaistFit = 2 Or giGarmentType = 5 Then
               Call AddLineBP(BArmDepth, BSideWaist)
           Else
               BSideWaist.X = BArmDepth.X : BSideWaist.Y = BArmDepth.Y
           End If
           If udtStyle.NumBTorsoDarts > 0 Then Call SheathBackWaistDarts()
           If giGarmentType <> 5 Then Call DrawSheathBackSkirt(BSideWaist, BHip)
           If udtStyle.Casing Then Call DrawBackWaistCasing(BChest)
           dpP0.X = -(gdBodyWidth - 2) : dpP0.Y = YokeCbPt.Y - 2
           gsPieceName = "Back"
           Call DrawText(dpP0, 104)
           If giGarmentType <> 5 And udtSetting.SeamAll > 0 Then Call AddSeams(104, colUBack, True)
           Call GetSeparatePiecesBackOffset(dpP0)
           Call SeparatePieces(104, dpP0)
           gdBackXOffset = dpP0.X
       End Sub

	Friend Sub SheathTuxedoYoke()
           Dim YokeShoulderPt As modStructures.Point2d
           ' Front body for a tuxedo yoke. The yoke covers the neck end of the shoulder up to
           ' YokeShoulderPt and drops to YokeDepth at center front, while the body keeps the outer
           ' shoulder and the whole armhole. Armhole depth follows its own rule, and errors go to
           ' GeneralError.
           Try
               ' The fin-length variables are passed in both argument pairs, so whatever the
               ' helper writes to either pair lands in the same two fields.
               Call GetSkirtFinLength(FrontFinLength, BackFinLength, FrontFinLength, BackFinLength, HemAllowance)
               Call GetChest(FChest, BChest)
               Call GetWaist(FWaist, BWaist)
               Call GetHip(FHip, BHip)
               Call GetExtensions(FExtension, BExtension)
               Call CalcNeckline()
               Call CalcNeckShoulderPoints()
               Call GetFrontSideWaist(FChest, FWaist, FHip, FSideWaist)
               ' Armhole depth here depends only on Cb: Depth = Cf*2/3, CbWaist = Depth + 1 -
               ' Cb/2, then Depth - (CbWaist - 0.375) reduces to Cb/2 - 0.625. E.g. Cf = 15 and Cb
               ' = 16 give 10, 3 and finally 7.375.
               Depth = udtMeas.Cf / 3 * 2
               CbWaist = Depth + 1 - udtMeas.Cb / 2
               Depth = Depth - (CbWaist - 0.375)
               dpP0.X = -FChest : dpP0.Y = Depth
               dpP1.X = -FHip : dpP1.Y = FrontFinLength
               ' The underarm is found by Locate at Armdrop along the line from (-FChest, Depth)
               ' toward (-FHip, FrontFinLength), then raised 0.5.
               Call Locate(dpP0, dpP1, udtSetting.Armdrop, FArmDepth)
               FArmDepth.Y += 0.5
               gdFSideseamLength = LINELENGTH(FArmDepth, FSideWaist)
               NeckPt.X = gdpFNeckPt.X : NeckPt.Y = gdpFNeckPt.Y
               ShoulderPt.X = gdpFShldPt.X : ShoulderPt.Y = gdpFShldPt.Y
               If udtSetting.ShoulderLength > 0 Then ShoulderPt.Y = gdpFShldPt.Y + 0.25
               Call Locate(ShoulderPt, NeckPt, -(udtSetting.ShoulderLength), ShoulderPt)
               gdFShLth = LINELENGTH(NeckPt, ShoulderPt)
               ' The yoke's shoulder end lies past the shoulder midpoint by ShoulderDartPos, e.g.
               ' a 5-unit shoulder and ShoulderDartPos = 0.5 put it 3 from the neck.
               LegLength = gdFShLth / 2 + udtSetting.ShoulderDartPos
               Call Locate(NeckPt, ShoulderPt, LegLength, YokeShoulderPt)
               UArmMid.X = ShoulderPt.X + 0.125 : UArmMid.Y = ShoulderPt.Y - 0.75
               ArmscyeTop.X = UArmMid.X + 0.25 - udtSetting.FChestWidth
               ' Armdrop is left out here because it was already applied when FArmDepth was
               ' located.
               ArmscyeTop.Y = ShoulderPt.Y - (ShoulderPt.Y - FArmDepth.Y) / 2 + udtSetting.FChestLevel
               LArmMid.X = ArmscyeTop.X : LArmMid.Y = ArmscyeTop.Y - 0.25
               YokeDepth = udtMeas.Cf - udtSetting.FNeckDepth - udtSetting.FYokeDepth
               ' TuxedoYokeFront receives the ungathered neck point and yoke shoulder point.
               Call TuxedoYokeFront(NeckPt, YokeShoulderPt, YokeDepth)
               YokeCfPt.X = 0
               YokeCfPt.Y = YokeDepth
               gActiveCAD.SetLayer(-1, 100)
               gActiveCAD.SetColor(-1, colUFront)
               Call DrawAlternateCenterFront(YokeCfPt, FrontFinLength, FExtension, HemAllowance, 100, colUFront)
               ' Gathers move the shoulder, armhole points and underarm, but not YokeShoulderPt;
               ' both branches do nothing when YokeGathers is 0.
               Select Case udtStyle.WaistFit
                   Case 3
                       If udtSetting.YokeGathers <> 0 Then
                           ShoulderPt.X -= udtSetting.YokeGathers
                           UArmMid.X -= udtSetting.YokeGathers
                           ArmscyeTop.X -= udtSetting.YokeGathers
                           FArmDepth.X -= udtSetting.YokeGathers
                       End If
                   Case Else
                       If udtSetting.YokeGathers <> 0 Then
                           dAngle = INCHtoRAD(FSideWaist, FArmDepth, udtSetting.YokeGathers)
                           LegLength = LINELENGTH(ShoulderPt, FSideWaist)
                           Call LinePt(FSideWaist, ShoulderPt, LegLength, dAngle, ShoulderPt)
                           LegLength = LINELENGTH(UArmMid, FSideWaist)
                           Call LinePt(FSideWaist, UArmMid, LegLength, dAngle, UArmMid)
                           LegLength = LINELENGTH(ArmscyeTop, FSideWaist)
                           Call LinePt(FSideWaist, ArmscyeTop, LegLength, dAngle, ArmscyeTop)
                           ArmscyeTop.Y = ShoulderPt.Y - (ShoulderPt.Y - FArmDepth.Y) / 2 + udtSetting.FChestLevel
                           LegLength = LINELENGTH(FArmDepth, FSideWaist)
                           Call LinePt(FSideWaist, FArmDepth, LegLength, dAngle, FArmDepth)
                       End If
               End Select
               ' The body's shoulder edge runs from the (possibly gathered) ShoulderPt back to
               ' YokeShoulderPt, where it meets the yoke.
               Call AddLineBP(ShoulderPt, YokeShoulderPt)
               ' Style 2 places P0 on the line from (YokeShoulderPt.X + 1, YokeDepth) toward
               ' YokeShoulderPt, at the distance from that start to center front. It then draws P0
               ' up to YokeShoulderPt and an arc from center front through (-0.25, YokeDepth) to
               ' P0. Style 3 runs straight from center front to YokeShoulderPt. All other styles
               ' draw a horizontal step from center front to one unit beyond YokeShoulderPt's X,
               ' then a line up to YokeShoulderPt.
               Select Case udtStyle.YokeStyle
                   Case 2
                       dpP0.X = YokeShoulderPt.X + 1
                       dpP0.Y = YokeDepth
                       dpP1.X = 0 : dpP1.Y = YokeDepth
                       LegLength = LINELENGTH(dpP0, dpP1)
                       Call Locate(dpP0, YokeShoulderPt, LegLength, P0)
                       Call AddLineBP(P0, YokeShoulderPt)
                       dpP2.X = -0.25 : dpP2.Y = YokeDepth
                       Call AddArcBP(dpP1, dpP2, P0)
                   Case 3
                       dpP0.X = 0 : dpP0.Y = YokeDepth
                       Call AddLineBP(dpP0, YokeShoulderPt)
                   Case Else
                       dpP0.X = YokeShoulderPt.X + 1
                       dpP0.Y = YokeDepth
                       dpP1.X = 0 : dpP1.Y = YokeDepth
                       Call AddLineBP(dpP0, YokeShoulderPt)
                       Call AddLineBP(dpP0, dpP1)
               End Select
               Call AddArcBP(ShoulderPt, UArmMid, ArmscyeTop)
               gdFArmTop = LENGTHOFARC(ShoulderPt, UArmMid, ArmscyeTop)
               LArmMid.X = ArmscyeTop.X : LArmMid.Y = ArmscyeTop.Y - 0.25
               Call AddArcBP(ArmscyeTop, LArmMid, FArmDepth)
               gdFArmBot = LENGTHOFARC(ArmscyeTop, LArmMid, FArmDepth)
               gdFArmLength = gdFArmTop + gdFArmBot
               Call FilledRectangleMarking(ArmscyeTop)
               gdFSideseamLength = LINELENGTH(FSideWaist, FArmDepth)
               If udtStyle.WaistFit = 1 Or udtStyle.WaistFit = 2 Or giGarmentType = 5 Then
                   Call AddLineBP(FArmDepth, FSideWaist)
               Else
                   FSideWaist.X = FArmDepth.X : FSideWaist.Y = FArmDepth.Y
               End If
               ' The side-seam length is taken again after the collapse test, so it is 0 when
               ' FSideWaist was moved onto FArmDepth.
               gdFSideseamLength = LINELENGTH(FArmDepth, FSideWaist)
               If udtStyle.NumFTorsoDarts > 0 Then Call SheathFrontWaistDarts()
               If giGarmentType <> 5 Then Call DrawSheathFrontSkirt(FSideWaist, FHip)
               ' The label sits 3 in from the underarm at armhole depth, and no casing is drawn
               ' for this style.
               dpP0.X = FArmDepth.X + 3 : dpP0.Y = Depth
               gsPieceName = "Front"
               Call DrawStyleText(dpP0, 100)
               If giGarmentType <> 5 And udtSetting.SeamAll > 0 Then Call AddSeams(100, colUFront, True)
           Catch ex As Exception
               Dim strProcName As String = Reflection.MethodBase.GetCurrentMethod().Name
               Call GeneralError(strProcName, ex)
           End Try
       End Sub
   End Module
