''' <summary>
''' Drafts the front and back body pieces of a yoked shirt for four yoke placements (shoulder,
''' armhole, chest and neckline), plus a tuxedo-style front, with one Friend routine per piece. Each
''' routine loads measurements into the module's private fields and builds the neck, shoulder,
''' armhole and side points from udtMeas and udtSetting. It then hands those points to a yoke helper
''' before any gathering is applied. Last, it adds the yoke seam, armhole arcs, markings, darts,
''' text and seams on layer 100 for the front or layer 104 for the back. The fields are shared by
''' every routine. The shoulder, armhole and neckline back routines read gdFShLth, which the front
''' routines store, so the matching front must run first. Front routines catch errors and report
''' them through GeneralError, while back routines let exceptions reach their caller.
''' </summary>
Module modShirtsYoked
   ''' <summary>
   ''' Working points for the piece being drafted: F-prefixed ones serve the front routines and
   ''' B-prefixed ones the back, while ShoulderPt, NeckPt, UArmMid, ArmscyeTop and LArmMid are
   ''' reused by both sides and reassigned at the start of each routine.
   ''' </summary>
   Private FrontFinLength As Double, YokeDepth As Double, FArmDepth As Point2d, BArmDepth As Point2d,
      ShoulderPt As Point2d, NeckPt As Point2d, BNeckPt As Point2d, UArmMid As Point2d, LArmMid As Point2d,
      FSideWaist As Point2d, BSideWaist As Point2d, FSideHem As Point2d, BSideHem As Point2d, ArmscyeTop As Point2d, MidShlth As Point2d
   ''' <summary>
   ''' dpP0, dpP1, dpP2 and P0 are reused as construction points for text placement, yoke seam
   ''' corners and arc middles; dAngle and LegLength carry the gathering rotation and point
   ''' distances between LinePt calls.
   ''' </summary>
   Private BChest As Double, dpP0 As Point2d, dpP1 As Point2d, dpP2 As Point2d, FChest As Double, Depth As Double, FWaist As Double,
      LegLength As Double, P0 As Point2d, BackFinLength As Double, FHip As Double, BHip As Double, dAngle As Double, BWaist As Double
   ''' <summary>
   ''' Filled by GetShirtFinLength and GetExtensions at the start of a routine and then passed
   ''' unchanged to the center front or center back drawing call.
   ''' </summary>
   Private HemAllowance As Double, FExtension As Double, BExtension As Double
   ''' <summary>
   ''' Shoulder yoke front: the yoke seam runs from center front to the shoulder point. Besides
   ''' drawing, it stores gdFShLth, gdFArmTop, gdFArmBot, gdFArmLength and gdFSideseamLength, and
   ''' the back routines reuse gdFShLth.
   ''' </summary>
   Friend Sub ShirtShoulderYokeFront()
      Try
         GetShirtFinLength(FrontFinLength, HemAllowance)
         GetChest(FChest, BChest)
         GetWaist(FWaist, BWaist)
         GetHip(FHip, BHip)
         GetExtensions(FExtension, BExtension)
         CalcNeckline()
         CalcNeckShoulderPoints()
         ' VB divides before subtracting, so this is Cf - (Cb / 3) - 1; e.g. Cf 17 and Cb 18 give
         ' 17 - 6 - 1 = 10.
         Depth = udtMeas.Cf - udtMeas.Cb / 3 - 1
         ' The front side seam sits at X = -FChest with center front at X = 0, so the front piece
         ' lies in negative X; the armhole depth is Depth lowered by Armdrop, e.g. 10 - 1 = 9.
         FArmDepth.X = -FChest
         FArmDepth.Y = Depth - udtSetting.Armdrop
         FSideWaist.X = -FChest
         FSideWaist.Y = 0
         NeckPt.X = gdpFNeckPt.X
         NeckPt.Y = gdpFNeckPt.Y
         ShoulderPt.X = gdpFShldPt.X
         ShoulderPt.Y = gdpFShldPt.Y
         ' A positive ShoulderLength lifts the shoulder point by 0.25 before Locate repositions it
         ' using the negated setting.
         If udtSetting.ShoulderLength > 0 Then
            ShoulderPt.Y = gdpFShldPt.Y + 0.25
         End If
         Locate(ShoulderPt, NeckPt, -udtSetting.ShoulderLength, ShoulderPt)
         ' The resulting neck-to-shoulder length is kept globally so the back routines can place
         ' their shoulder point at the same distance from the back neck.
         gdFShLth = LINELENGTH(NeckPt, ShoulderPt)
         ' Upper armhole control point, 0.125 in X and 0.75 below the shoulder point; the back
         ' routines use -0.125 instead.
         UArmMid.X = ShoulderPt.X + 0.125
         UArmMid.Y = ShoulderPt.Y - 0.75
         ArmscyeTop.X = UArmMid.X + 0.25 - udtSetting.FChestWidth
         ' Halfway between the shoulder height and armhole-depth height, then moved by
         ' FChestLevel; e.g. shoulder 16 and arm depth 9 give 16 - 3.5 = 12.5 plus the level.
         ArmscyeTop.Y = ShoulderPt.Y - (ShoulderPt.Y - FArmDepth.Y) / 2 + udtSetting.FChestLevel
         LArmMid.X = ArmscyeTop.X
         LArmMid.Y = ArmscyeTop.Y - 0.25
         ' Yoke seam height at center front, e.g. Cf 17, FNeckDepth 3 and FYokeDepth 2 give 12.
         YokeDepth = udtMeas.Cf - udtSetting.FNeckDepth - udtSetting.FYokeDepth
         ' The yoke piece gets the ungathered neck and shoulder points, because the gathering step
         ' below moves ShoulderPt afterwards.
         ShoulderYokeFront(NeckPt, ShoulderPt, YokeDepth)
         Dim FNeckPt As Point2d
         FNeckPt.X = 0
         FNeckPt.Y = udtMeas.Cf - udtSetting.FNeckDepth
         Dim FrontCFPt1 As Point2d, FrontCFPt2 As Point2d
         FrontCFPt2.X = 0
         FrontCFPt2.Y = FrontFinLength - udtSetting.CfExtension
         FrontCFPt1.X = 0
         FrontCFPt1.Y = YokeDepth
         ' The body's center front starts at FrontCFPt1, at yoke-seam height, rather than at the
         ' neck.
         DrawAlternateCenterFront(FrontCFPt1, FrontFinLength, FExtension, HemAllowance, 100, colUFront)
         ' Layer 100 and colUFront are set again after the center-front call, so the yoke seam,
         ' armhole and marking below are added to the front piece.
         gActiveCAD.SetLayer(-1, 100)
         gActiveCAD.SetColor(-1, colUFront)
         ' Adds YokeGathers of width to the body below the yoke. WaistFit 3 shifts the upper
         ' points in X by the full amount; any other value pivots them about FSideWaist.
         Select Case udtStyle.WaistFit
            Case 3
               ' A zero YokeGathers leaves every point where it is.
               If udtSetting.YokeGathers <> 0 Then
                  ShoulderPt.X = ShoulderPt.X - udtSetting.YokeGathers
                  UArmMid.X = UArmMid.X - udtSetting.YokeGathers
                  ArmscyeTop.X = ArmscyeTop.X - udtSetting.YokeGathers
                  FArmDepth.X = FArmDepth.X - udtSetting.YokeGathers
               End If
            Case Else
               If udtSetting.YokeGathers <> 0 Then
                  ' The gathering amount is converted to an angle from FSideWaist and FArmDepth.
                  ' Each point is then rebuilt by LinePt at its own measured distance from
                  ' FSideWaist, so only its direction from that pivot changes.
                  dAngle = INCHtoRAD(FSideWaist, FArmDepth, udtSetting.YokeGathers)
                  LegLength = LINELENGTH(ShoulderPt, FSideWaist)
                  LinePt(FSideWaist, ShoulderPt, LegLength, dAngle, ShoulderPt)
                  LegLength = LINELENGTH(UArmMid, FSideWaist)
                  LinePt(FSideWaist, UArmMid, LegLength, dAngle, UArmMid)
                  LegLength = LINELENGTH(ArmscyeTop, FSideWaist)
                  LinePt(FSideWaist, ArmscyeTop, LegLength, dAngle, ArmscyeTop)
                  ' After the pivot, ArmscyeTop's height is recomputed from the moved shoulder and
                  ' armhole points, so it stays halfway between them plus FChestLevel.
                  ArmscyeTop.Y = ShoulderPt.Y - (ShoulderPt.Y - FArmDepth.Y) / 2 + udtSetting.FChestLevel
                  LegLength = LINELENGTH(FArmDepth, FSideWaist)
                  LinePt(FSideWaist, FArmDepth, LegLength, dAngle, FArmDepth)
               End If
         End Select
         ' Yoke seam shape. Style 4 is two lines meeting at a point 2 below yoke depth, halfway to
         ' the shoulder in X; e.g. ShoulderPt.X -7 and YokeDepth 12 give a corner at (-3.5, 10).
         Select Case udtStyle.YokeStyle
            Case 4
               dpP0.X = 0 : dpP0.Y = YokeDepth
               dpP1.X = ShoulderPt.X / 2 : dpP1.Y = YokeDepth - 2
               AddLineBP(dpP0, dpP1)
               AddLineBP(dpP1, ShoulderPt)
            Case 2
               ' Style 2 curves the seam through a point 0.25 to the side of center front at yoke
               ' height.
               dpP1.X = -0.25 : dpP1.Y = FrontCFPt1.Y
               AddArcBP(ShoulderPt, dpP1, FrontCFPt1)
            Case Else
               ' Any other style draws a straight seam from center front to the shoulder point.
               AddLineBP(FrontCFPt1, ShoulderPt)
         End Select
         ' The armhole is two arcs, shoulder to ArmscyeTop and ArmscyeTop to FArmDepth; their
         ' measured lengths add up to gdFArmLength.
         AddArcBP(ShoulderPt, UArmMid, ArmscyeTop)
         gdFArmTop = LENGTHOFARC(ShoulderPt, UArmMid, ArmscyeTop)
         ' LArmMid is set again because gathering may have moved ArmscyeTop since LArmMid was
         ' first derived.
         LArmMid.X = ArmscyeTop.X
         LArmMid.Y = ArmscyeTop.Y - 0.25
         AddArcBP(ArmscyeTop, LArmMid, FArmDepth)
         gdFArmBot = LENGTHOFARC(ArmscyeTop, LArmMid, FArmDepth)
         gdFArmLength = gdFArmTop + gdFArmBot
         ' The front is marked at ArmscyeTop with a filled rectangle, while the back routines use
         ' a filled circle at the matching point.
         FilledRectangleMarking(ArmscyeTop)
         FSideHem.X = -FHip
         FSideHem.Y = FrontFinLength
         ' Measured from the gathered armhole depth to the hem point at hip width and front
         ' finished length.
         gdFSideseamLength = LINELENGTH(FArmDepth, FSideHem)
         If udtStyle.NumFTorsoDarts > 0 Then
            DrawFrontWaistDarts()
         End If
         ' Not binds tighter than And here, so side darts need WaistFit other than 3 and TummyAdj
         ' equal to zero.
         If Not udtStyle.WaistFit = 3 And udtSetting.TummyAdj = 0 Then
            DrawFrontSideDarts(FArmDepth, FSideHem)
         End If
         ' Garment type 5 gets no torso outline and no seam allowances.
         If giGarmentType <> 5 Then
            DrawTorsoFront(FArmDepth, ArmscyeTop)
         End If
         ' Piece name and style text are placed at (-4, 0) on layer 100.
         dpP0.X = -4
         dpP0.Y = 0
         gsPieceName = "Front"
         DrawStyleText(dpP0, 100)
         If udtStyle.Casing Then
            DrawFrontWaistCasing(BChest)
         End If
         If giGarmentType <> 5 And udtSetting.SeamAll > 0 Then
            AddSeams(100, colUFront, True)
         End If
      Catch ex As Exception
         ' The error is reported under this routine's name and not rethrown, so the caller carries
         ' on.
         GeneralError(System.Reflection.MethodBase.GetCurrentMethod().Name, ex)
      End Try
   End Sub
   ''' <summary>
   ''' Back counterpart of ShirtShoulderYokeFront, with no Try block. It reads gdFShLth, so a front
   ''' routine must have set it first.
   ''' </summary>
   Friend Sub ShirtShoulderYokeBack()

      GetShirtFinLength(BackFinLength, HemAllowance)
      GetChest(FChest, BChest)
      GetHip(FHip, BHip)
      Depth = udtMeas.Cf - udtMeas.Cb / 3 - 1
      ' Center back is at X = -gdBodyWidth and the side at -(gdBodyWidth - BChest); e.g.
      ' gdBodyWidth 22 and BChest 10 put the side at -12, 10 from center back.
      BSideWaist.X = -(gdBodyWidth - BChest)
      BSideWaist.Y = 0
      BArmDepth.X = -(gdBodyWidth - BChest)
      BArmDepth.Y = Depth - udtSetting.Armdrop
      ' The hem side point uses the back hip width at the back finished length.
      BSideHem.X = -(gdBodyWidth - BHip)
      BSideHem.Y = BackFinLength
      BNeckPt.X = gdpBNeckPt.X
      BNeckPt.Y = gdpBNeckPt.Y
      ShoulderPt.X = gdpBShldPt.X
      ShoulderPt.Y = gdpBShldPt.Y
      ' Re-places the shoulder point at the front's stored shoulder length from the back neck, so
      ' the two shoulder seams have equal length.
      Locate(BNeckPt, ShoulderPt, gdFShLth, ShoulderPt)
      UArmMid.X = ShoulderPt.X - 0.125
      UArmMid.Y = ShoulderPt.Y - 0.75
      ' Mirror of the front: the 0.25 offset is subtracted and the chest width added.
      ArmscyeTop.X = UArmMid.X - 0.25 + udtSetting.BChestWidth
      ArmscyeTop.Y = ShoulderPt.Y - (ShoulderPt.Y - BArmDepth.Y) / 2 + udtSetting.BChestLevel
      ' Yoke height at center back, from the back measurement and back settings, e.g. Cb 18,
      ' BNeckDepth 1 and BYokeDepth 4 give 13.
      YokeDepth = udtMeas.Cb - udtSetting.BNeckDepth - udtSetting.BYokeDepth
      GetExtensions(FExtension, BExtension)
      ' The yoke piece again gets the points before gathering.
      ShoulderYokeBack(BNeckPt, ShoulderPt, YokeDepth)
      Dim CBNeckPt As Point2d
      CBNeckPt.X = -gdBodyWidth
      CBNeckPt.Y = YokeDepth
      Dim BackCFPt1 As Point2d, BackCFPt2 As Point2d
      BackCFPt1.X = -gdBodyWidth
      BackCFPt1.Y = BackFinLength - udtSetting.CbExtension
      BackCFPt2.X = -gdBodyWidth
      BackCFPt2.Y = YokeDepth
      DrawAlternateCenterBack(BackCFPt2, BackFinLength, HemAllowance, BExtension, 104, colUBack)
      gActiveCAD.SetLayer(-1, 104)
      gActiveCAD.SetColor(-1, colUBack)
      ' There is no zero check here. WaistFit 3 shifts the points by +YokeGathers, the mirror of
      ' the front's subtraction, and BArmDepth.Y is reset to its original height.
      Select Case udtStyle.WaistFit
         Case 3
            ShoulderPt.X = ShoulderPt.X + udtSetting.YokeGathers
            UArmMid.X = UArmMid.X + udtSetting.YokeGathers
            ArmscyeTop.X = ArmscyeTop.X + udtSetting.YokeGathers
            BArmDepth.X = BArmDepth.X + udtSetting.YokeGathers
            BArmDepth.Y = Depth - udtSetting.Armdrop
         Case Else
            ' The pivot uses -dAngle, so the back points turn the opposite way to the front's.
            dAngle = INCHtoRAD(BSideWaist, BArmDepth, udtSetting.YokeGathers)
            LegLength = LINELENGTH(ShoulderPt, BSideWaist)
            LinePt(BSideWaist, ShoulderPt, LegLength, -dAngle, ShoulderPt)
            LegLength = LINELENGTH(UArmMid, BSideWaist)
            LinePt(BSideWaist, UArmMid, LegLength, -dAngle, UArmMid)
            LegLength = LINELENGTH(ArmscyeTop, BSideWaist)
            LinePt(BSideWaist, ArmscyeTop, LegLength, -dAngle, ArmscyeTop)
            ArmscyeTop.Y = ShoulderPt.Y - (ShoulderPt.Y - BArmDepth.Y) / 2 + udtSetting.BChestLevel
            LegLength = LINELENGTH(BArmDepth, BSideWaist)
            LinePt(BSideWaist, BArmDepth, LegLength, -dAngle, BArmDepth)
      End Select
      Select Case udtStyle.YokeStyle
         Case 2
            ' Style 2 curves the seam through a point 0.25 in from center back at yoke height; the
            ' back has no style 4 branch.
            dpP1.X = -(gdBodyWidth - 0.25) : dpP1.Y = BackCFPt2.Y
            AddArcBP(ShoulderPt, dpP1, BackCFPt2)
         Case Else
            AddLineBP(BackCFPt2, ShoulderPt)
      End Select
      AddArcBP(ShoulderPt, UArmMid, ArmscyeTop)
      gdBArmTop = LENGTHOFARC(ShoulderPt, UArmMid, ArmscyeTop)
      dpP1.X = ArmscyeTop.X
      dpP1.Y = ArmscyeTop.Y - 0.25
      AddArcBP(ArmscyeTop, dpP1, BArmDepth)
      gdBArmBot = LENGTHOFARC(ArmscyeTop, dpP1, BArmDepth)
      ' The upper and lower arc lengths add up to the back armhole length kept in gdBArmLength.
      gdBArmLength = gdBArmTop + gdBArmBot
      FilledCircleMarking(ArmscyeTop)
      If udtStyle.NumBTorsoDarts > 0 Then
         DrawBackWaistDarts()
      End If
      If Not udtStyle.WaistFit = 3 And udtSetting.TummyAdj = 0 Then
         DrawBackSideDarts(BArmDepth, BSideHem)
      End If
      If giGarmentType <> 5 Then
         DrawTorsoBack(BArmDepth)
      End If
      ' Text sits 2 in from center back.
      dpP0.X = -(gdBodyWidth - 2)
      dpP0.Y = 0
      gsPieceName = "Back"
      DrawText(dpP0, 104)
      If udtStyle.Casing Then
         DrawBackWaistCasing(BChest)
      End If
      If giGarmentType <> 5 And udtSetting.SeamAll > 0 Then
         AddSeams(104, colUBack, True)
      End If
      ' dpP0, last used for the text position, is passed to GetSeparatePiecesBackOffset; its X
      ' then drives SeparatePieces for layer 104 and is saved as gdBackXOffset.
      GetSeparatePiecesBackOffset(dpP0)
      SeparatePieces(104, dpP0)
      gdBackXOffset = dpP0.X
   End Sub
   ''' <summary>
   ''' Armhole yoke front: the yoke seam ends at ArmscyeTop on the armhole instead of the shoulder,
   ''' and the yoke piece takes the upper armhole. No upper armhole arc is drawn here, so
   ''' gdFArmLength adds gdFArmBot to whatever gdFArmTop already holds.
   ''' </summary>
   Friend Sub ShirtArmscyeYokeFront()
      Try
         GetShirtFinLength(FrontFinLength, HemAllowance)
         GetChest(FChest, BChest)
         GetHip(FHip, BHip)
         GetExtensions(FExtension, BExtension)
         CalcNeckline()
         CalcNeckShoulderPoints()
         Depth = udtMeas.Cf - udtMeas.Cb / 3 - 1
         FArmDepth.X = -FChest
         FArmDepth.Y = Depth - udtSetting.Armdrop
         FSideWaist.X = -FChest
         FSideWaist.Y = 0
         NeckPt.X = gdpFNeckPt.X
         NeckPt.Y = gdpFNeckPt.Y
         ShoulderPt.X = gdpFShldPt.X
         ShoulderPt.Y = gdpFShldPt.Y
         If udtSetting.ShoulderLength > 0 Then
            ShoulderPt.Y = gdpFShldPt.Y + 0.25
         End If
         Locate(ShoulderPt, NeckPt, -udtSetting.ShoulderLength, ShoulderPt)
         gdFShLth = LINELENGTH(NeckPt, ShoulderPt)
         UArmMid.X = ShoulderPt.X + 0.125
         UArmMid.Y = ShoulderPt.Y - 0.75
         ArmscyeTop.X = UArmMid.X + 0.25 - udtSetting.FChestWidth
         ArmscyeTop.Y = ShoulderPt.Y - (ShoulderPt.Y - FArmDepth.Y) / 2 + udtSetting.FChestLevel
         LArmMid.X = ArmscyeTop.X
         LArmMid.Y = ArmscyeTop.Y - 0.25
         ' Styles 1 and 4 set the seam height from the neck settings and keep it above the armhole
         ' depth; e.g. Cf 17, FNeckDepth 3 and FYokeDepth 6 give 8, below an arm depth of 9, so
         ' 9.25 is used. ArmscyeTop is moved to that height.
         Select Case udtStyle.YokeStyle
            Case 1, 4
               YokeDepth = udtMeas.Cf - udtSetting.FNeckDepth - udtSetting.FYokeDepth
               If YokeDepth < FArmDepth.Y Then
                  YokeDepth = FArmDepth.Y + 0.25
               End If
               ArmscyeTop.Y = YokeDepth
            Case Else
               ' Other styles place the seam FYokeDepth below ArmscyeTop.
               YokeDepth = ArmscyeTop.Y - udtSetting.FYokeDepth
         End Select
         ' The yoke helper receives ShoulderPt, ArmscyeTop and UArmMid before gathering.
         ArmscyeYokeFront(ShoulderPt, ArmscyeTop, UArmMid, YokeDepth)
         Dim FNeckPt As Point2d
         FNeckPt.X = 0
         FNeckPt.Y = udtMeas.Cf - udtSetting.FNeckDepth
         Dim FrontCFPt1 As Point2d, FrontCFPt2 As Point2d
         FrontCFPt2.X = 0
         FrontCFPt2.Y = FrontFinLength - udtSetting.CfExtension
         FrontCFPt1.X = 0
         FrontCFPt1.Y = YokeDepth
         ' Here the layer and colour are set before the center front is drawn, the reverse of the
         ' shoulder yoke order.
         gActiveCAD.SetLayer(-1, 100)
         gActiveCAD.SetColor(-1, colUFront)
         DrawAlternateCenterFront(FrontCFPt1, FrontFinLength, FExtension, HemAllowance, 100, colUFront)
         ' WaistFit 3 shifts only ArmscyeTop and FArmDepth, and there is no zero check on
         ' YokeGathers.
         Select Case udtStyle.WaistFit
            Case 3
               ArmscyeTop.X = ArmscyeTop.X - udtSetting.YokeGathers
               FArmDepth.X = FArmDepth.X - udtSetting.YokeGathers
            Case Else
               dAngle = INCHtoRAD(FSideWaist, FArmDepth, udtSetting.YokeGathers)
               LegLength = LINELENGTH(ArmscyeTop, FSideWaist)
               LinePt(FSideWaist, ArmscyeTop, LegLength, dAngle, ArmscyeTop)
               ' This height is overwritten again for styles 1 and 4 below, which set ArmscyeTop.Y
               ' back to YokeDepth.
               ArmscyeTop.Y = ShoulderPt.Y - (ShoulderPt.Y - FArmDepth.Y) / 2 + udtSetting.FChestLevel
               LegLength = LINELENGTH(FArmDepth, FSideWaist)
               LinePt(FSideWaist, FArmDepth, LegLength, dAngle, FArmDepth)
         End Select
         ' Styles 1 and 4 pin the seam end to yoke height; style 4 uses a corner 2 below it at
         ' half of ArmscyeTop.X, e.g. -6 gives (-3, YokeDepth - 2).
         Select Case udtStyle.YokeStyle
            Case 1
               ArmscyeTop.Y = YokeDepth
               AddLineBP(FrontCFPt1, ArmscyeTop)
            Case 4
               ArmscyeTop.Y = YokeDepth
               dpP0.X = 0 : dpP0.Y = YokeDepth
               dpP1.X = ArmscyeTop.X / 2 : dpP1.Y = YokeDepth - 2
               AddLineBP(dpP0, dpP1)
               AddLineBP(dpP1, ArmscyeTop)
            Case 2
               dpP1.X = -0.25 : dpP1.Y = FrontCFPt1.Y
               ' Style 2 curves from ArmscyeTop to center front through a point 0.25 from center.
               AddArcBP(ArmscyeTop, dpP1, FrontCFPt1)
            Case Else
               AddLineBP(FrontCFPt1, ArmscyeTop)
         End Select
         ' Recomputed from the final ArmscyeTop so the lower armhole arc starts where the yoke
         ' seam ends.
         LArmMid.X = ArmscyeTop.X
         LArmMid.Y = ArmscyeTop.Y - 0.25
         AddArcBP(ArmscyeTop, LArmMid, FArmDepth)
         gdFArmBot = LENGTHOFARC(ArmscyeTop, LArmMid, FArmDepth)
         gdFArmLength = gdFArmTop + gdFArmBot
         FilledRectangleMarking(ArmscyeTop)
         FSideHem.X = -FHip
         FSideHem.Y = FrontFinLength
         gdFSideseamLength = LINELENGTH(FArmDepth, FSideHem)
         If udtStyle.NumFTorsoDarts > 0 Then
            DrawFrontWaistDarts()
         End If
         If Not udtStyle.WaistFit = 3 And udtSetting.TummyAdj = 0 Then
            DrawFrontSideDarts(FArmDepth, FSideHem)
         End If
         If giGarmentType <> 5 Then
            DrawTorsoFront(FArmDepth, ArmscyeTop)
         End If
         dpP0.X = -4
         dpP0.Y = 0
         gsPieceName = "Front"
         DrawStyleText(dpP0, 100)
         If udtStyle.Casing Then
            DrawFrontWaistCasing(BChest)
         End If
         If giGarmentType <> 5 And udtSetting.SeamAll > 0 Then
            AddSeams(100, colUFront, True)
         End If
      Catch ex As Exception
         GeneralError(System.Reflection.MethodBase.GetCurrentMethod().Name, ex)
      End Try
   End Sub
   ''' <summary>
   ''' Back counterpart of ShirtArmscyeYokeFront, with no Try block. It places the shoulder at
   ''' gdFShLth and passes BNeckPt, ShoulderPt, UArmMid and ArmscyeTop to the yoke helper.
   ''' </summary>
   Friend Sub ShirtArmscyeYokeBack()
      GetShirtFinLength(BackFinLength, HemAllowance)
      GetChest(FChest, BChest)
      GetHip(FHip, BHip)
      Depth = udtMeas.Cf - udtMeas.Cb / 3 - 1
      BSideWaist.X = -(gdBodyWidth - BChest)
      BSideWaist.Y = 0
      BArmDepth.X = -(gdBodyWidth - BChest)
      BArmDepth.Y = Depth - udtSetting.Armdrop
      BSideHem.X = -(gdBodyWidth - BHip)
      BSideHem.Y = BackFinLength
      BNeckPt.X = gdpBNeckPt.X
      BNeckPt.Y = gdpBNeckPt.Y
      ShoulderPt.X = gdpBShldPt.X
      ShoulderPt.Y = gdpBShldPt.Y
      Locate(BNeckPt, ShoulderPt, gdFShLth, ShoulderPt)
      UArmMid.X = ShoulderPt.X - 0.125
      UArmMid.Y = ShoulderPt.Y - 0.75
      ArmscyeTop.X = UArmMid.X - 0.25 + udtSetting.BChestWidth
      ArmscyeTop.Y = ShoulderPt.Y - (ShoulderPt.Y - BArmDepth.Y) / 2 + udtSetting.BChestLevel
      Select Case udtStyle.YokeStyle
         Case 1, 4
            YokeDepth = udtMeas.Cb - udtSetting.BNeckDepth - udtSetting.BYokeDepth
            ' Same rule as the front: a seam height below the back armhole depth is raised to 0.25
            ' above it.
            If YokeDepth < BArmDepth.Y Then
               YokeDepth = BArmDepth.Y + 0.25
            End If
            ArmscyeTop.Y = YokeDepth
         Case Else
            YokeDepth = ArmscyeTop.Y - udtSetting.BYokeDepth
      End Select
      GetExtensions(FExtension, BExtension)
      ArmscyeYokeBack(BNeckPt, ShoulderPt, UArmMid, ArmscyeTop, YokeDepth)
      Dim CBNeckPt As Point2d
      CBNeckPt.X = -gdBodyWidth
      CBNeckPt.Y = YokeDepth
      Dim BackCFPt1 As Point2d, BackCFPt2 As Point2d
      BackCFPt1.X = -gdBodyWidth
      BackCFPt1.Y = BackFinLength - udtSetting.CbExtension
      BackCFPt2.X = -gdBodyWidth
      BackCFPt2.Y = YokeDepth
      DrawAlternateCenterBack(BackCFPt2, BackFinLength, HemAllowance, BExtension, 104, colUBack)
      gActiveCAD.SetLayer(-1, 104)
      gActiveCAD.SetColor(-1, colUBack)
      ' WaistFit 3 shifts the points by +YokeGathers and resets BArmDepth.Y; the other case pivots
      ' the points with -dAngle about BSideWaist.
      Select Case udtStyle.WaistFit
         Case 3
            ArmscyeTop.X = ArmscyeTop.X + udtSetting.YokeGathers
            BArmDepth.X = BArmDepth.X + udtSetting.YokeGathers
            BArmDepth.Y = Depth - udtSetting.Armdrop
         Case Else
            dAngle = INCHtoRAD(BSideWaist, BArmDepth, udtSetting.YokeGathers)
            LegLength = LINELENGTH(ArmscyeTop, BSideWaist)
            LinePt(BSideWaist, ArmscyeTop, LegLength, -dAngle, ArmscyeTop)
            ArmscyeTop.Y = ShoulderPt.Y - (ShoulderPt.Y - BArmDepth.Y) / 2 + udtSetting.BChestLevel
            LegLength = LINELENGTH(BArmDepth, BSideWaist)
            LinePt(BSideWaist, BArmDepth, LegLength, -dAngle, BArmDepth)
      End Select
      Select Case udtStyle.YokeStyle
         Case 1
            ArmscyeTop.Y = YokeDepth
            AddLineBP(BackCFPt2, ArmscyeTop)
         Case 4
            ArmscyeTop.Y = YokeDepth
            ' Style 4's corner X comes from LocateMid of center back and ArmscyeTop, because
            ' center back is at -gdBodyWidth and not 0; e.g. -22 and -14 give -18, with the corner
            ' 2 below the yoke height.
            LocateMid(BackCFPt2, ArmscyeTop, P0)
            dpP0.X = BackCFPt2.X : dpP0.Y = YokeDepth
            dpP1.X = P0.X : dpP1.Y = YokeDepth - 2
            AddLineBP(dpP0, dpP1)
            AddLineBP(dpP1, ArmscyeTop)
         Case 2
            dpP1.X = -(gdBodyWidth - 0.25) : dpP1.Y = BackCFPt2.Y
            AddArcBP(ArmscyeTop, dpP1, BackCFPt2)
         Case Else
            AddLineBP(BackCFPt2, ArmscyeTop)
      End Select
      dpP1.X = ArmscyeTop.X : dpP1.Y = ArmscyeTop.Y - 0.25
      AddArcBP(ArmscyeTop, dpP1, BArmDepth)
      gdBArmBot = LENGTHOFARC(ArmscyeTop, dpP1, BArmDepth)
      ' As on the front, no upper arc is drawn, and gdBArmTop is used as it already stands.
      gdBArmLength = gdBArmTop + gdBArmBot
      FilledCircleMarking(ArmscyeTop)
      If udtStyle.NumBTorsoDarts > 0 Then
         DrawBackWaistDarts()
      End If
      If Not udtStyle.WaistFit = 3 And udtSetting.TummyAdj = 0 Then
         DrawBackSideDarts(BArmDepth, BSideHem)
      End If
      If giGarmentType <> 5 Then
         DrawTorsoBack(BArmDepth)
      End If
      dpP0.X = -(gdBodyWidth - 2)
      dpP0.Y = 0
      gsPieceName = "Back"
      DrawText(dpP0, 104)
      If udtStyle.Casing Then
         DrawBackWaistCasing(BChest)
      End If
      If giGarmentType <> 5 And udtSetting.SeamAll > 0 Then
         AddSeams(104, colUBack, True)
      End If
      GetSeparatePiecesBackOffset(dpP0)
      SeparatePieces(104, dpP0)
      gdBackXOffset = dpP0.X
   End Sub
   ''' <summary>
   ''' Chest yoke front: the seam crosses to ChestPt on the side seam, so the whole armhole goes to
   ''' the yoke piece through ChestYokeFront. This routine draws no armhole arcs and no side darts.
   ''' </summary>
   Friend Sub ShirtChestYokeFront()

      Dim ChestPt As Point2d

      Try
         GetShirtFinLength(FrontFinLength, HemAllowance)
         GetChest(FChest, BChest)
         GetHip(FHip, BHip)
         GetExtensions(FExtension, BExtension)
         CalcNeckline()
         CalcNeckShoulderPoints()
         Depth = udtMeas.Cf - udtMeas.Cb / 3 - 1
         FArmDepth.X = -FChest
         FArmDepth.Y = Depth - udtSetting.Armdrop
         FSideWaist.X = -FChest
         FSideWaist.Y = 0
         NeckPt.X = gdpFNeckPt.X
         NeckPt.Y = gdpFNeckPt.Y
         ShoulderPt.X = gdpFShldPt.X
         ShoulderPt.Y = gdpFShldPt.Y
         If udtSetting.ShoulderLength > 0 Then
            ShoulderPt.Y = gdpFShldPt.Y + 0.25
         End If
         Locate(ShoulderPt, NeckPt, -udtSetting.ShoulderLength, ShoulderPt)
         gdFShLth = LINELENGTH(NeckPt, ShoulderPt)
         UArmMid.X = ShoulderPt.X + 0.125
         UArmMid.Y = ShoulderPt.Y - 0.75
         ArmscyeTop.X = UArmMid.X + 0.25 - udtSetting.FChestWidth
         ArmscyeTop.Y = ShoulderPt.Y - (ShoulderPt.Y - FArmDepth.Y) / 2 + udtSetting.FChestLevel
         LArmMid.X = ArmscyeTop.X
         LArmMid.Y = ArmscyeTop.Y - 0.25
         ' ChestPt is found by Locate from FArmDepth toward FSideWaist using FYokeDepth, so the
         ' seam meets the side below the armhole.
         Locate(FArmDepth, FSideWaist, udtSetting.FYokeDepth, ChestPt)
         Dim FNeckPt As Point2d
         FNeckPt.X = 0
         FNeckPt.Y = udtMeas.Cf - udtSetting.FNeckDepth
         Dim FrontCFPt1 As Point2d, FrontCFPt2 As Point2d
         FrontCFPt2.X = 0
         FrontCFPt2.Y = FrontFinLength - udtSetting.CfExtension
         FrontCFPt1.X = 0
         ' Center front starts level with ChestPt unless styles 2 and 3 move it below.
         FrontCFPt1.Y = ChestPt.Y
         ChestYokeFront(ShoulderPt, ChestPt, ArmscyeTop, UArmMid, LArmMid, FArmDepth)
         ' Gathers are applied only after ChestYokeFront has used ChestPt, as a plain X shift
         ' whatever the WaistFit.
         ChestPt.X = ChestPt.X - udtSetting.YokeGathers
         ' Styles 2 and 3 move the center front end FYokeDepth from the chest height, e.g. 8 - 2 =
         ' 6, so the seam slopes between side and center.
         Select Case udtStyle.YokeStyle
            Case 2, 3
               FrontCFPt1.Y = ChestPt.Y - udtSetting.FYokeDepth
         End Select
         gActiveCAD.SetLayer(-1, 100)
         gActiveCAD.SetColor(-1, colUFront)
         DrawAlternateCenterFront(FrontCFPt1, FrontFinLength, FExtension, HemAllowance, 100, colUFront)
         Select Case udtStyle.YokeStyle
            Case 2
               dpP1.X = -0.25 : dpP1.Y = FrontCFPt1.Y
               AddArcBP(ChestPt, dpP1, FrontCFPt1)
            Case Else
               AddLineBP(FrontCFPt1, ChestPt)
         End Select
         FSideHem.X = -FHip
         FSideHem.Y = FrontFinLength
         ' FYokeDepth, the distance given to Locate above, is subtracted to leave out the stretch
         ' of side seam between FArmDepth and ChestPt.
         gdFSideseamLength = LINELENGTH(FArmDepth, FSideHem) - udtSetting.FYokeDepth
         If udtStyle.NumFTorsoDarts > 0 Then
            DrawFrontWaistDarts()
         End If
         If giGarmentType <> 5 Then
            ' The torso outline starts at ChestPt instead of the armhole depth.
            DrawTorsoFront(ChestPt, ArmscyeTop)
         End If
         dpP0.X = -4
         dpP0.Y = 0
         gsPieceName = "Front"
         DrawStyleText(dpP0, 100)
         If udtStyle.Casing Then
            DrawFrontWaistCasing(BChest)
         End If
         If giGarmentType <> 5 And udtSetting.SeamAll > 0 Then
            AddSeams(100, colUFront, True)
         End If
      Catch ex As Exception
         GeneralError(System.Reflection.MethodBase.GetCurrentMethod().Name, ex)
      End Try
   End Sub
   ''' <summary>
   ''' Back chest yoke, with no Try block. It does not use gdFShLth and draws no armhole arcs or
   ''' back side darts.
   ''' </summary>
   Friend Sub ShirtChestYokeBack()

      Dim ChestPt As Point2d

      GetShirtFinLength(BackFinLength, HemAllowance)
      GetChest(FChest, BChest)
      GetHip(FHip, BHip)
      GetWaist(FWaist, BWaist)
      Depth = udtMeas.Cf - udtMeas.Cb / 3 - 1
      BSideWaist.X = -(gdBodyWidth - BChest)
      BSideWaist.Y = 0
      BArmDepth.X = -(gdBodyWidth - BChest)
      BArmDepth.Y = Depth - udtSetting.Armdrop
      BNeckPt.X = gdpBNeckPt.X
      BNeckPt.Y = gdpBNeckPt.Y
      ShoulderPt.X = gdpBShldPt.X
      ShoulderPt.Y = gdpBShldPt.Y
      GetExtensions(FExtension, BExtension)
      Dim BackCFPt1 As Point2d, BackCFPt2 As Point2d, BackCFPt3 As Point2d
      ' ChestPt comes from BArmDepth toward BSideWaist at BYokeDepth, mirroring the front.
      Locate(BArmDepth, BSideWaist, udtSetting.BYokeDepth, ChestPt)
      BackCFPt1.X = -gdBodyWidth
      BackCFPt1.Y = YokeDepth
      BackCFPt2.X = -gdBodyWidth
      BackCFPt2.Y = BackFinLength - udtSetting.CbExtension
      BackCFPt3.X = -gdBodyWidth
      BackCFPt3.Y = ChestPt.Y
      ' BNeckPt and ShoulderPt are reloaded from the globals after ChestYokeBack, so later code
      ' sees the original points whatever that call did with its arguments.
      ChestYokeBack(BNeckPt, ShoulderPt, ChestPt, BArmDepth)
      BNeckPt.X = gdpBNeckPt.X
      BNeckPt.Y = gdpBNeckPt.Y
      ShoulderPt.X = gdpBShldPt.X
      ShoulderPt.Y = gdpBShldPt.Y
      ' The back gathers move ChestPt by +YokeGathers, the mirror of the front.
      ChestPt.X = ChestPt.X + udtSetting.YokeGathers
      Select Case udtStyle.YokeStyle
         ' Styles 2 and 3 move the center back end BYokeDepth from the chest height.
         Case 2, 3
            BackCFPt3.Y = ChestPt.Y - udtSetting.BYokeDepth
      End Select
      DrawAlternateCenterBack(BackCFPt3, BackFinLength, HemAllowance, BExtension, 104, colUBack)
      gActiveCAD.SetLayer(-1, 104)
      gActiveCAD.SetColor(-1, colUBack)
      ' Only style 2 curves, through a point 0.25 in from center back; every other style is a
      ' straight seam from BackCFPt3 to ChestPt.
      Select Case udtStyle.YokeStyle
         Case 3
            AddLineBP(BackCFPt3, ChestPt)
         Case 2
            dpP1.X = -(gdBodyWidth - 0.25) : dpP1.Y = BackCFPt3.Y
            AddArcBP(BackCFPt3, dpP1, ChestPt)
         Case Else
            dpP0.X = -gdBodyWidth : dpP0.Y = ChestPt.Y
            AddLineBP(BackCFPt3, ChestPt)
      End Select
      If udtStyle.NumBTorsoDarts > 0 Then
         DrawBackWaistDarts()
      End If
      If giGarmentType <> 5 Then
         DrawTorsoBack(ChestPt)
      End If
      dpP0.X = -(gdBodyWidth - 2)
      dpP0.Y = 0
      gsPieceName = "Back"
      DrawText(dpP0, 104)
      If udtStyle.Casing Then
         DrawBackWaistCasing(BChest)
      End If
      If giGarmentType <> 5 And udtSetting.SeamAll > 0 Then
         AddSeams(104, colUBack, True)
      End If
      GetSeparatePiecesBackOffset(dpP0)
      SeparatePieces(104, dpP0)
      gdBackXOffset = dpP0.X
   End Sub
   ''' <summary>
   ''' Neckline yoke front: the yoke seam runs from center front at neck depth to ArmscyeTop. The
   ''' center front is drawn with DrawCenterFront, which takes no start point, unlike the other
   ''' routines.
   ''' </summary>
   Friend Sub ShirtNecklineYokeFront()
      Try
         GetShirtFinLength(FrontFinLength, HemAllowance)
         GetChest(FChest, BChest)
         GetHip(FHip, BHip)
         GetExtensions(FExtension, BExtension)
         CalcNeckline()
         CalcNeckShoulderPoints()
         Depth = udtMeas.Cf - udtMeas.Cb / 3 - 1
         FArmDepth.X = -FChest
         FArmDepth.Y = Depth - udtSetting.Armdrop
         FSideWaist.X = -FChest
         FSideWaist.Y = 0
         NeckPt.X = gdpFNeckPt.X
         NeckPt.Y = gdpFNeckPt.Y
         ShoulderPt.X = gdpFShldPt.X
         ShoulderPt.Y = gdpFShldPt.Y
         If udtSetting.ShoulderLength > 0 Then
            ShoulderPt.Y = gdpFShldPt.Y + 0.25
         End If
         Locate(ShoulderPt, NeckPt, -udtSetting.ShoulderLength, ShoulderPt)
         gdFShLth = LINELENGTH(NeckPt, ShoulderPt)
         UArmMid.X = ShoulderPt.X + 0.125
         UArmMid.Y = ShoulderPt.Y - 0.75
         ArmscyeTop.X = UArmMid.X + 0.25 - udtSetting.FChestWidth
         ArmscyeTop.Y = ShoulderPt.Y - (ShoulderPt.Y - FArmDepth.Y) / 2 + udtSetting.FChestLevel
         LArmMid.X = ArmscyeTop.X
         LArmMid.Y = ArmscyeTop.Y - 0.25
         Dim FNeckPt As Point2d
         FNeckPt.X = 0
         FNeckPt.Y = udtMeas.Cf - udtSetting.FNeckDepth
         Dim FrontCFPt1 As Point2d, FrontCFPt2 As Point2d
         FrontCFPt2.X = 0
         FrontCFPt2.Y = FrontFinLength - udtSetting.CfExtension
         FrontCFPt1.X = 0
         ' Seam height equals the front neck height, e.g. Cf 17 and FNeckDepth 3 give 14.
         FrontCFPt1.Y = FNeckPt.Y
         ' The yoke helper gets the pre-gathering shoulder and armhole points and the neck height.
         NecklineYokeFront(ShoulderPt, ArmscyeTop, UArmMid, FNeckPt.Y)
         gActiveCAD.SetLayer(-1, 100)
         gActiveCAD.SetColor(-1, colUFront)
         DrawCenterFront(FrontFinLength, FExtension, HemAllowance, 100, colUFront)
         Select Case udtStyle.WaistFit
            Case 3
               ArmscyeTop.X = ArmscyeTop.X - udtSetting.YokeGathers
               FArmDepth.X = FArmDepth.X - udtSetting.YokeGathers
            Case Else
               dAngle = INCHtoRAD(FSideWaist, FArmDepth, udtSetting.YokeGathers)
               LegLength = LINELENGTH(ArmscyeTop, FSideWaist)
               LinePt(FSideWaist, ArmscyeTop, LegLength, dAngle, ArmscyeTop)
               ArmscyeTop.Y = ShoulderPt.Y - (ShoulderPt.Y - FArmDepth.Y) / 2 + udtSetting.FChestLevel
               LegLength = LINELENGTH(FArmDepth, FSideWaist)
               LinePt(FSideWaist, FArmDepth, LegLength, dAngle, FArmDepth)
         End Select
         ' A straight seam is drawn regardless of YokeStyle.
         AddLineBP(FrontCFPt1, ArmscyeTop)
         LArmMid.X = ArmscyeTop.X
         LArmMid.Y = ArmscyeTop.Y - 0.25
         AddArcBP(ArmscyeTop, LArmMid, FArmDepth)
         gdFArmBot = LENGTHOFARC(ArmscyeTop, LArmMid, FArmDepth)
         ' gdFArmTop is not assigned here, so the sum uses its existing value.
         gdFArmLength = gdFArmTop + gdFArmBot
         FilledRectangleMarking(ArmscyeTop)
         FSideHem.X = -FHip
         FSideHem.Y = FrontFinLength
         gdFSideseamLength = LINELENGTH(FArmDepth, FSideHem)
         If udtStyle.NumFTorsoDarts > 0 Then
            DrawFrontWaistDarts()
         End If
         If Not udtStyle.WaistFit = 3 And udtSetting.TummyAdj = 0 Then
            DrawFrontSideDarts(FArmDepth, FSideHem)
         End If
         If giGarmentType <> 5 Then
            DrawTorsoFront(FArmDepth, ArmscyeTop)
         End If
         dpP0.X = -4
         dpP0.Y = 0
         gsPieceName = "Front"
         DrawStyleText(dpP0, 100)
         If udtStyle.Casing Then
            DrawFrontWaistCasing(BChest)
         End If
         If giGarmentType <> 5 And udtSetting.SeamAll > 0 Then
            AddSeams(100, colUFront, True)
         End If
      Catch ex As Exception
         GeneralError(System.Reflection.MethodBase.GetCurrentMethod().Name, ex)
      End Try
   End Sub
   ''' <summary>
   ''' Back neckline yoke, with no Try block, using gdFShLth for the shoulder like the other back
   ''' routines.
   ''' </summary>
   Friend Sub ShirtNecklineYokeBack()

      GetShirtFinLength(BackFinLength, HemAllowance)
      GetChest(FChest, BChest)
      GetHip(FHip, BHip)
      Depth = udtMeas.Cf - udtMeas.Cb / 3 - 1
      BSideWaist.X = -(gdBodyWidth - BChest)
      BSideWaist.Y = 0
      BArmDepth.X = -(gdBodyWidth - BChest)
      BArmDepth.Y = Depth - udtSetting.Armdrop
      BSideHem.X = -(gdBodyWidth - BHip)
      BSideHem.Y = BackFinLength
      BNeckPt.X = gdpBNeckPt.X
      BNeckPt.Y = gdpBNeckPt.Y
      ShoulderPt.X = gdpBShldPt.X
      ShoulderPt.Y = gdpBShldPt.Y
      Locate(BNeckPt, ShoulderPt, gdFShLth, ShoulderPt)
      UArmMid.X = ShoulderPt.X - 0.125
      UArmMid.Y = ShoulderPt.Y - 0.75
      ArmscyeTop.X = UArmMid.X - 0.25 + udtSetting.BChestWidth
      ArmscyeTop.Y = ShoulderPt.Y - (ShoulderPt.Y - BArmDepth.Y) / 2 + udtSetting.BChestLevel
      Dim CBNeckPt As Point2d
      CBNeckPt.X = -gdBodyWidth
      ' Center back neck height, e.g. Cb 18 and BNeckDepth 1 give 17; it is also the seam start on
      ' the center back line.
      CBNeckPt.Y = udtMeas.Cb - udtSetting.BNeckDepth
      Dim BackCFPt1 As Point2d, BackCFPt2 As Point2d
      BackCFPt1.X = -gdBodyWidth
      BackCFPt1.Y = BackFinLength - udtSetting.CbExtension
      BackCFPt2.X = -gdBodyWidth
      BackCFPt2.Y = CBNeckPt.Y
      GetExtensions(FExtension, BExtension)
      NecklineYokeBack(BNeckPt, ShoulderPt, UArmMid, ArmscyeTop, CBNeckPt.Y)
      DrawAlternateCenterBack(BackCFPt2, BackFinLength, HemAllowance, BExtension, 104, colUBack)
      gActiveCAD.SetLayer(-1, 104)
      gActiveCAD.SetColor(-1, colUBack)
      Select Case udtStyle.WaistFit
         Case 3
            ArmscyeTop.X = ArmscyeTop.X + udtSetting.YokeGathers
            BArmDepth.X = BArmDepth.X + udtSetting.YokeGathers
            BArmDepth.Y = Depth - udtSetting.Armdrop
         Case Else
            dAngle = INCHtoRAD(BSideWaist, BArmDepth, udtSetting.YokeGathers)
            LegLength = LINELENGTH(ArmscyeTop, BSideWaist)
            LinePt(BSideWaist, ArmscyeTop, LegLength, -dAngle, ArmscyeTop)
            ArmscyeTop.Y = ShoulderPt.Y - (ShoulderPt.Y - BArmDepth.Y) / 2 + udtSetting.BChestLevel
            LegLength = LINELENGTH(BArmDepth, BSideWaist)
            LinePt(BSideWaist, BArmDepth, LegLength, -dAngle, BArmDepth)
      End Select
      ' A straight seam from center back to ArmscyeTop is drawn whatever the YokeStyle.
      AddLineBP(BackCFPt2, ArmscyeTop)
      dpP1.X = ArmscyeTop.X : dpP1.Y = ArmscyeTop.Y - 0.25
      AddArcBP(ArmscyeTop, dpP1, BArmDepth)
      gdBArmBot = LENGTHOFARC(ArmscyeTop, dpP1, BArmDepth)
      gdBArmLength = gdBArmTop + gdBArmBot
      FilledCircleMarking(ArmscyeTop)
      If udtStyle.NumBTorsoDarts > 0 Then
         DrawBackWaistDarts()
      End If
      If Not udtStyle.WaistFit = 3 And udtSetting.TummyAdj = 0 Then
         DrawBackSideDarts(BArmDepth, BSideHem)
      End If
      If giGarmentType <> 5 Then
         DrawTorsoBack(BArmDepth)
      End If
      dpP0.X = -(gdBodyWidth - 2)
      dpP0.Y = 0
      gsPieceName = "Back"
      DrawText(dpP0, 104)
      If udtStyle.Casing Then
         DrawBackWaistCasing(BChest)
      End If
      If giGarmentType <> 5 And udtSetting.SeamAll > 0 Then
         AddSeams(104, colUBack, True)
      End If
      GetSeparatePiecesBackOffset(dpP0)
      SeparatePieces(104, dpP0)
      gdBackXOffset = dpP0.X
   End Sub
   ''' <summary>
   ''' Tuxedo yoke front: the yoke runs from the neck to MidShlth, partway along the shoulder, so
   ''' the outer shoulder stays on the body. The body piece draws the segment ShoulderPt to MidShlth
   ''' and a seam down from MidShlth.
   ''' </summary>
   Friend Sub ShirtTuxedoYokeFront()
      Try
         GetShirtFinLength(FrontFinLength, HemAllowance)
         GetChest(FChest, BChest)
         GetWaist(FWaist, BWaist)
         GetHip(FHip, BHip)
         GetExtensions(FExtension, BExtension)
         CalcNeckline()
         CalcNeckShoulderPoints()
         Depth = udtMeas.Cf - udtMeas.Cb / 3 - 1
         FArmDepth.X = -FChest
         FArmDepth.Y = Depth - udtSetting.Armdrop
         FSideWaist.X = -FChest
         FSideWaist.Y = 0
         NeckPt.X = gdpFNeckPt.X
         NeckPt.Y = gdpFNeckPt.Y
         ShoulderPt.X = gdpFShldPt.X
         ShoulderPt.Y = gdpFShldPt.Y
         If udtSetting.ShoulderLength > 0 Then
            ShoulderPt.Y = gdpFShldPt.Y + 0.25
         End If
         Locate(ShoulderPt, NeckPt, -udtSetting.ShoulderLength, ShoulderPt)
         gdFShLth = LINELENGTH(NeckPt, ShoulderPt)
         ' MidShlth sits half the shoulder length plus ShoulderDartPos from the neck, e.g. 6 / 2 +
         ' 0.5 = 3.5.
         LegLength = gdFShLth / 2 + udtSetting.ShoulderDartPos
         Locate(NeckPt, ShoulderPt, LegLength, MidShlth)
         UArmMid.X = ShoulderPt.X + 0.125
         UArmMid.Y = ShoulderPt.Y - 0.75
         ArmscyeTop.X = UArmMid.X + 0.25 - udtSetting.FChestWidth
         ArmscyeTop.Y = ShoulderPt.Y - (ShoulderPt.Y - FArmDepth.Y) / 2 + udtSetting.FChestLevel
         LArmMid.X = ArmscyeTop.X
         LArmMid.Y = ArmscyeTop.Y - 0.25
         YokeDepth = udtMeas.Cf - udtSetting.FNeckDepth - udtSetting.FYokeDepth
         ' The yoke helper receives NeckPt and MidShlth; gathering later moves ShoulderPt but
         ' never MidShlth.
         TuxedoYokeFront(NeckPt, MidShlth, YokeDepth)
         Dim FNeckPt As Point2d
         FNeckPt.X = 0
         FNeckPt.Y = udtMeas.Cf - udtSetting.FNeckDepth
         Dim FrontCFPt1 As Point2d, FrontCFPt2 As Point2d
         FrontCFPt2.X = 0
         FrontCFPt2.Y = FrontFinLength - udtSetting.CfExtension
         FrontCFPt1.X = 0
         FrontCFPt1.Y = YokeDepth
         gActiveCAD.SetLayer(-1, 100)
         gActiveCAD.SetColor(-1, colUFront)
         DrawAlternateCenterFront(FrontCFPt1, FrontFinLength, FExtension, HemAllowance, 100, colUFront)
         Select Case udtStyle.WaistFit
            Case 3
               If udtSetting.YokeGathers <> 0 Then
                  ShoulderPt.X = ShoulderPt.X - udtSetting.YokeGathers
                  UArmMid.X = UArmMid.X - udtSetting.YokeGathers
                  ArmscyeTop.X = ArmscyeTop.X - udtSetting.YokeGathers
                  FArmDepth.X = FArmDepth.X - udtSetting.YokeGathers
               End If
            Case Else
               If udtSetting.YokeGathers <> 0 Then
                  dAngle = INCHtoRAD(FSideWaist, FArmDepth, udtSetting.YokeGathers)
                  LegLength = LINELENGTH(ShoulderPt, FSideWaist)
                  LinePt(FSideWaist, ShoulderPt, LegLength, dAngle, ShoulderPt)
                  LegLength = LINELENGTH(UArmMid, FSideWaist)
                  LinePt(FSideWaist, UArmMid, LegLength, dAngle, UArmMid)
                  LegLength = LINELENGTH(ArmscyeTop, FSideWaist)
                  LinePt(FSideWaist, ArmscyeTop, LegLength, dAngle, ArmscyeTop)
                  ArmscyeTop.Y = ShoulderPt.Y - (ShoulderPt.Y - FArmDepth.Y) / 2 + udtSetting.FChestLevel
                  LegLength = LINELENGTH(FArmDepth, FSideWaist)
                  LinePt(FSideWaist, FArmDepth, LegLength, dAngle, FArmDepth)
               End If
         End Select
         ' Joins the possibly gathered ShoulderPt to the fixed MidShlth.
         AddLineBP(ShoulderPt, MidShlth)
         Select Case udtStyle.YokeStyle
            Case 2
               ' Style 2 starts 1 to the center-front side of MidShlth at yoke height; e.g.
               ' MidShlth.X -3.5 gives dpP0 at -2.5, so LegLength to center front is 2.5.
               dpP0.X = MidShlth.X + 1
               dpP0.Y = YokeDepth
               dpP1.X = 0
               dpP1.Y = YokeDepth
               LegLength = LINELENGTH(dpP0, dpP1)
               ' P0 is found by Locate from dpP0, MidShlth and that length, and the straight part
               ' of the seam runs from P0 to MidShlth.
               Locate(dpP0, MidShlth, LegLength, P0)
               AddLineBP(P0, MidShlth)
               dpP2.X = -0.25
               dpP2.Y = YokeDepth
               ' The seam then curves from center front through a point 0.25 off center to P0.
               AddArcBP(dpP1, dpP2, P0)
            Case 3
               ' Style 3 is one diagonal from center front at yoke height to MidShlth.
               dpP0.X = 0 : dpP0.Y = YokeDepth
               AddLineBP(dpP0, MidShlth)
            Case Else
               ' Other styles make a corner 1 toward center front from MidShlth at yoke height,
               ' then run level from it to center front.
               dpP0.X = MidShlth.X + 1
               dpP0.Y = YokeDepth
               dpP1.X = 0
               dpP1.Y = YokeDepth
               AddLineBP(dpP0, MidShlth)
               AddLineBP(dpP0, dpP1)
         End Select
         ' Unlike the armhole and neckline routines, the full armhole is drawn here, so gdFArmTop
         ' is freshly measured.
         AddArcBP(ShoulderPt, UArmMid, ArmscyeTop)
         gdFArmTop = LENGTHOFARC(ShoulderPt, UArmMid, ArmscyeTop)
         LArmMid.X = ArmscyeTop.X
         LArmMid.Y = ArmscyeTop.Y - 0.25
         AddArcBP(ArmscyeTop, LArmMid, FArmDepth)
         gdFArmBot = LENGTHOFARC(ArmscyeTop, LArmMid, FArmDepth)
         gdFArmLength = gdFArmTop + gdFArmBot
         FilledRectangleMarking(ArmscyeTop)
         FSideHem.X = -FHip
         FSideHem.Y = FrontFinLength
         gdFSideseamLength = LINELENGTH(FArmDepth, FSideHem)
         If udtStyle.NumFTorsoDarts > 0 Then
            DrawFrontWaistDarts()
         End If
         If Not udtStyle.WaistFit = 3 And udtSetting.TummyAdj = 0 Then
            DrawFrontSideDarts(FArmDepth, FSideHem)
         End If
         If giGarmentType <> 5 Then
            DrawTorsoFront(FArmDepth, ArmscyeTop)
         End If
         dpP0.X = -4
         dpP0.Y = 0
         gsPieceName = "Front"
         DrawStyleText(dpP0, 100)
         If udtStyle.Casing Then
            DrawFrontWaistCasing(BChest)
         End If
         If giGarmentType <> 5 And udtSetting.SeamAll > 0 Then
            AddSeams(100, colUFront, True)
         End If
      Catch ex As Exception
         GeneralError(System.Reflection.MethodBase.GetCurrentMethod().Name, ex)
      End Try
   End Sub
End Module
