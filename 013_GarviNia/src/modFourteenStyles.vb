''' <summary>
''' Drafts gown pattern pieces for several styles (side-lace gown front, back and facing, sideless
''' and late sideless gown front and back, and cotehardie front and back) by computing points from
''' the udtMeas and udtSetting records and emitting lines, arcs, markings, text and seams through
''' shared drawing helpers. Coordinates put the waist at Y 0, the hem at negative Y and the armhole
''' depth above it; the front has centre front at X 0 with the side toward negative X, and the back
''' has centre back at X -gdBodyWidth. Every point and length here is module-level scratch reused by
''' all routines, so a value one routine leaves behind can feed the next. For the side-lace and
''' sideless styles the front must run before its back, since the front stores gdFShLth and, for
''' sideless styles, gdFSideseamLength, which the back uses to match shoulder and side seam lengths.
''' Each back routine ends by shifting piece 104 with SeparatePieces and saving the shift in
''' gdBackXOffset.
''' </summary>
Module modFourteenStyles
   Dim BArmDepth, CfNeckPt, CfHem, CbHem, FSideHem, BSideHem As Point2d
   Dim FExtension, BExtension, CfAtNeck As Double
   Dim BNeckPt, FArmDepth As Point2d
   Dim BustAdj As Double
   Dim ArmscyeTop, ArmscyeBottom, ShoulderLeft, ShoulderRight, NeckPt, ShoulderPt, LArmMid, UarmMid, BSideWaist, SideDartCenter, SideDartPt, SideTop, SideBottom As Point2d
   Dim BHip, BChest, FrontFinLength, BackFinLength, SideFrontFinLength, SideBackFinLength As Double
   Dim dpP0, dpP1 As Point2d
   Dim dAngle As Double
   Dim FChest, Depth, FHip, FWaist, BWaist As Double
   Dim FSideWaist As Point2d
   Dim P0, P1, P2, P3, P4 As Point2d
   Dim LegLength As Double
   Dim FUDartPoint As Point2d

   Dim iLayerNum As Integer
   Dim colLayerColor As System.Drawing.Color

   ''' <summary>
   ''' Side-lace gown front as piece 100: neckline, shoulder, a flared side seam with four notch
   ''' pairs, a sleeve armhole, a curved hem and the label; errors go to GeneralError with the
   ''' method name.
   ''' </summary>
   Friend Sub FourteenSideLaceGownFront()
      Try
         ' The hem lies below the waist line, so the finished length is negated; for example
         ' FinLength 40 puts CfHem and FSideHem at Y -40.
         FrontFinLength = -udtSetting.FinLength
         GetLayer(iLayerNum, colLayerColor, 1)
         GetFrontChestHipStraight(FChest, FHip)
         ' NeckPt and ShoulderPt are copied from gdpFNeckPt and gdpFShldPt only after this call,
         ' so it must come first.
         DrawNecklineFront(0, FrontFinLength, BustAdj, 100, colUFront)
         NeckPt.X = gdpFNeckPt.X
         NeckPt.Y = gdpFNeckPt.Y
         ShoulderPt.X = gdpFShldPt.X
         ShoulderPt.Y = gdpFShldPt.Y
         ' Armhole depth is two thirds of the Cf measurement lowered by Armdrop; for example Cf 15
         ' and Armdrop 1 give Depth 10 and FArmDepth.Y 9.
         Depth = udtMeas.Cf / 3 * 2
         ' Before flaring, the side seam is a vertical line at X -FChest through armhole depth,
         ' waist and hem.
         FArmDepth.X = -FChest
         FArmDepth.Y = Depth - udtSetting.Armdrop
         FSideWaist.X = FArmDepth.X
         FSideWaist.Y = 0
         FSideHem.X = FArmDepth.X
         FSideHem.Y = FrontFinLength
         CfHem.X = 0
         CfHem.Y = FrontFinLength

         '  Draw front shoulderline 
         If udtSetting.ShoulderLength > 0.0 Then ShoulderPt.Y = gdpFShldPt.Y + 0.25
         ' When a shoulder length is set, the shoulder point is first raised 0.25; Locate then
         ' resets ShoulderPt from the neck line using the negated ShoulderLength, and the
         ' resulting neck-to-shoulder length is kept in gdFShLth for the back.
         Locate(ShoulderPt, NeckPt, -udtSetting.ShoulderLength, ShoulderPt)
         gdFShLth = LINELENGTH(NeckPt, ShoulderPt)
         AddLineBP(NeckPt, ShoulderPt)

         ' The flare turns the side seam about FArmDepth without changing its length: LegLength is
         ' measured first, INCHtoRAD turns HemFlare into an angle, and LinePt rebuilds FSideHem at
         ' that length turned by -dAngle.
         LegLength = LINELENGTH(FArmDepth, FSideHem)
         dAngle = INCHtoRAD(FArmDepth, FSideHem, udtSetting.HemFlare)
         LinePt(FArmDepth, FSideHem, LegLength, -dAngle, FSideHem)
         AddLineBP(FArmDepth, FSideHem)
         'Draw armhole for sleeve
         P1.X = ShoulderPt.X - 0.5
         ' P1 is 0.5 in from the shoulder X and 1 above armhole depth, and P2 is 0.25 toward
         ' centre and 0.1 below FArmDepth; the armhole is a straight line from the shoulder to P1
         ' and an arc built from FArmDepth, P2 and P1.
         P1.Y = FArmDepth.Y + 1
         P2.X = FArmDepth.X + 0.25
         P2.Y = FArmDepth.Y - 0.1
         AddLineBP(ShoulderPt, P1)
         AddArcBP(FArmDepth, P2, P1)
         'Draw notches for hem flare
         Locate(FArmDepth, FSideHem, 2, P0)
         ' Notch pairs sit at 2–4, 6–8, 10–12 and 14–16 along the flared seam from FArmDepth, each
         ' drawn with a helper point 0.25 to the right of its first point.
         Locate(FArmDepth, FSideHem, 4, P1)

         P2.X = P0.X + 0.25
         P2.Y = P0.Y
         DrawArcMarkings(P0, P2, P1)

         Locate(FArmDepth, FSideHem, 6, P0)
         Locate(FArmDepth, FSideHem, 8, P1)
         P2.X = P0.X + 0.25
         P2.Y = P0.Y
         DrawArcMarkings(P0, P2, P1)

         Locate(FArmDepth, FSideHem, 10, P0)
         Locate(FArmDepth, FSideHem, 12, P1)
         P2.X = P0.X + 0.25
         P2.Y = P0.Y
         DrawArcMarkings(P0, P2, P1)

         Locate(FArmDepth, FSideHem, 14, P0)
         Locate(FArmDepth, FSideHem, 16, P1)
         P2.X = P0.X + 0.25
         P2.Y = P0.Y
         DrawArcMarkings(P0, P2, P1)

         dpP1.X = CfHem.X - 0.25
         dpP1.Y = CfHem.Y
         ' The hem is an arc from CfHem to the flared FSideHem, with dpP1 set 0.25 beyond centre
         ' front at hem height.
         AddArcBP(CfHem, dpP1, FSideHem)

         ' The label goes 5 toward centre front and 4 below armhole depth.
         dpP0.X = FArmDepth.X + 5
         dpP0.Y = FArmDepth.Y - 4
         gsPieceName = "Front"
         DrawStyleText(dpP0, 100)
         ' Seam allowances are added only when SeamAll is positive.
         If udtSetting.SeamAll > 0 Then AddSeams(100, colUFront, True)
      Catch ex As Exception
         Dim ProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
         GeneralError(ProcName, ex)
      End Try
   End Sub

   ''' <summary>
   ''' Back counterpart as piece 104, with no error handler, so exceptions reach the caller; it
   ''' reads gdFShLth from the front routine, and its flare angle and notch offsets have the
   ''' opposite sign to the front's, mirroring the piece.
   ''' </summary>
   Friend Sub FourteenSideLaceGownBack()
      BackFinLength = -(udtSetting.FinLength + udtSetting.TrainLength)
      GetLayer(iLayerNum, colLayerColor, 2)

      GetBackChestHipStraight(BChest, BHip)

      DrawNecklineBack(BackFinLength, 104, colUBack)
      ' The neckline is drawn with the train included, then BackFinLength drops back to FinLength
      ' so only centre back carries the train; for example FinLength 40 and TrainLength 10 give
      ' BSideHem.Y -40 and CbHem.Y -50.
      BackFinLength = -udtSetting.FinLength
      NeckPt.X = gdpBNeckPt.X
      NeckPt.Y = gdpBNeckPt.Y
      ShoulderPt.X = gdpBShldPt.X
      ShoulderPt.Y = gdpBShldPt.Y
      Depth = udtMeas.Cf / 3 * 2
      ' The back side seam sits BChest in from centre back at -gdBodyWidth.
      BArmDepth.X = -(gdBodyWidth - BChest)
      BArmDepth.Y = Depth - udtSetting.Armdrop
      BSideWaist.X = BArmDepth.X
      BSideWaist.Y = 0.0
      BSideHem.X = BArmDepth.X
      BSideHem.Y = BackFinLength
      CbHem.X = -gdBodyWidth
      CbHem.Y = BackFinLength - udtSetting.TrainLength
      '  Draw back shoulderline 
      Locate(NeckPt, ShoulderPt, gdFShLth, ShoulderPt)
      ' ShoulderPt has just been located from NeckPt with the front shoulder length gdFShLth, so
      ' both shoulder lines match.
      AddLineBP(NeckPt, ShoulderPt)
      LegLength = LINELENGTH(BArmDepth, BSideHem)
      dAngle = INCHtoRAD(BArmDepth, BSideHem, udtSetting.HemFlare)
      LinePt(BArmDepth, BSideHem, LegLength, dAngle, BSideHem)
      AddLineBP(BArmDepth, BSideHem)

      'draw armhole for the sleeve
      P1.X = ShoulderPt.X + 0.5
      P1.Y = BArmDepth.Y + 1
      P2.X = BArmDepth.X - 0.25
      P2.Y = BArmDepth.Y - 0.1
      AddLineBP(ShoulderPt, P1)
      AddArcBP(BArmDepth, P2, P1)

      'Draw notches for hem flare
      Locate(BArmDepth, BSideHem, 2, P0)
      Locate(BArmDepth, BSideHem, 4, P1)

      P2.X = P0.X - 0.25
      P2.Y = P0.Y
      DrawArcMarkings(P0, P2, P1)
      Locate(BArmDepth, BSideHem, 6, P0)
      Locate(BArmDepth, BSideHem, 8, P1)

      P2.X = P0.X - 0.25
      P2.Y = P0.Y
      DrawArcMarkings(P0, P2, P1)
      Locate(BArmDepth, BSideHem, 10, P0)
      Locate(BArmDepth, BSideHem, 12, P1)

      P2.X = P0.X - 0.25
      P2.Y = P0.Y
      DrawArcMarkings(P0, P2, P1)

      Locate(BArmDepth, BSideHem, 14, P0)
      Locate(BArmDepth, BSideHem, 16, P1)

      P2.X = P0.X - 0.25
      P2.Y = P0.Y
      DrawArcMarkings(P0, P2, P1)

      dpP1.X = CbHem.X + 0.25
      dpP1.Y = CbHem.Y
      AddArcBP(CbHem, dpP1, BSideHem)

      dpP0.X = -(gdBodyWidth - 3)
      dpP0.Y = Depth + 2
      gsPieceName = "Back"
      DrawText(dpP0, 104)
      If udtSetting.SeamAll > 0 Then AddSeams(104, colUBack, True)
      ' The back is shifted left by twice the span between centre back and the flared side hem;
      ' for example gdBodyWidth 20 and BSideHem.X -12 give -((20 - 12) * 2) = -16, kept in
      ' gdBackXOffset.
      dpP0.X = -((gdBodyWidth + BSideHem.X) * 2)
      dpP0.Y = 0
      SeparatePieces(104, dpP0)
      gdBackXOffset = dpP0.X
   End Sub
   ''' <summary>
   ''' Side facing piece 129: a 3 by 17 rectangle drawn as four lines from the origin, its label
   ''' rotated 90 degrees near the lower-left corner, then shifted 10 right and 10 down.
   ''' </summary>
   Friend Sub SideLaceGownFacing()
      GetLayer(iLayerNum, colLayerColor, 13)
      Depth = 17
      dpP0.X = 0
      dpP0.Y = 0
      dpP1.X = 0
      dpP1.Y = Depth
      AddLineBP(dpP0, dpP1)
      dpP0.X = 0
      dpP0.Y = Depth
      dpP1.X = 3
      dpP1.Y = Depth
      AddLineBP(dpP0, dpP1)
      dpP0.X = 3
      dpP0.Y = Depth
      dpP1.X = 3
      dpP1.Y = 0
      AddLineBP(dpP0, dpP1)
      dpP0.X = 0
      dpP0.Y = 0
      dpP1.X = 3
      dpP1.Y = 0
      AddLineBP(dpP0, dpP1)
      dpP0.X = 0.5
      dpP0.Y = 0.5
      gsPieceName = "Side Facing"
      DrawTextToAngle(dpP0, DEG2RAD(90))
      If udtSetting.SeamAll > 0 Then AddSeams(129, colFacingFront, False)
      dpP0.X = 10
      dpP0.Y = -10
      SeparatePieces(129, dpP0)
   End Sub

   ''' <summary>
   ''' Sideless front: after flaring, the side seam's top is moved down so only its lower part is
   ''' drawn, and that length is saved in gdFSideseamLength; the wide opening runs from the shoulder
   ''' through an arc to X -3, drops straight to a quarter of Depth, and arcs into the moved seam
   ''' top.
   ''' </summary>
   Friend Sub FourteenSidelessGownFront()

      Try
         GetLayer(iLayerNum, colLayerColor, 1)
         ' Fills all four skirt lengths; FrontFinLength from here sets both hem points.
         GetSkirtFinLength(FrontFinLength, BackFinLength, SideFrontFinLength, SideBackFinLength)

         GetFrontChestHipStraight(FChest, FHip)
         Depth = udtMeas.Cf / 3 * 2
         FArmDepth.X = -FChest
         FArmDepth.Y = Depth - udtSetting.Armdrop
         FSideWaist.X = FArmDepth.X
         FSideWaist.Y = 0
         FSideHem.X = FArmDepth.X
         FSideHem.Y = FrontFinLength
         CfHem.X = 0
         CfHem.Y = FrontFinLength
         DrawNecklineFront(0, FrontFinLength, BustAdj, 100, colUFront)
         NeckPt.X = gdpFNeckPt.X
         NeckPt.Y = gdpFNeckPt.Y
         ShoulderPt.X = gdpFShldPt.X
         ShoulderPt.Y = gdpFShldPt.Y
         '  Draw front shoulderline 
         Locate(NeckPt, ShoulderPt, 3, ShoulderPt)
         ' The shoulder point is placed with a fixed distance of 3 instead of the shoulder-length
         ' setting, and the resulting length is stored for the back.
         gdFShLth = LINELENGTH(NeckPt, ShoulderPt)
         AddLineBP(NeckPt, ShoulderPt)
         LegLength = LINELENGTH(FArmDepth, FSideHem)

         dAngle = INCHtoRAD(FArmDepth, FSideHem, udtSetting.HemFlare)
         LinePt(FArmDepth, FSideHem, LegLength, -dAngle, FSideHem)

         ' FArmDepth moves along the flared seam by Depth plus HipDepth; for example Depth 10 and
         ' HipDepth 8 put the new seam top 18 from the old armhole depth.
         Locate(FArmDepth, FSideHem, Depth + udtSetting.HipDepth, FArmDepth)
         AddLineBP(FArmDepth, FSideHem)
         gdFSideseamLength = LINELENGTH(FArmDepth, FSideHem)
         RectangleMarking(FArmDepth)
         'Draw armhole for sleeve
         P2.X = -3
         ' P2 lies 3 below the front neck depth level Cf - FNeckDepth, so the opening stays below
         ' the neckline.
         P2.Y = udtMeas.Cf - udtSetting.FNeckDepth - 3
         P1.X = ShoulderPt.X
         P1.Y = ShoulderPt.Y - 0.25
         AddArcBP(ShoulderPt, P1, P2)
         P3.X = P2.X
         ' P3 sits at a quarter of Depth above the waist, for example 2.5 when Depth is 10.
         P3.Y = Depth / 4
         AddLineBP(P2, P3)
         P4.X = P3.X
         P4.Y = P3.Y - 0.25
         AddArcBP(P3, P4, FArmDepth)
         dpP1.X = CfHem.X - 0.25
         dpP1.Y = CfHem.Y
         AddArcBP(CfHem, dpP1, FSideHem)

         dpP0.X = -5
         dpP0.Y = FArmDepth.Y - 4
         gsPieceName = "Front"
         DrawStyleText(dpP0, 100)

         If udtSetting.SeamAll > 0 Then AddSeams(100, colUFront, True)
      Catch ex As Exception
         Dim ProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
         GeneralError(ProcName, ex)
      End Try
   End Sub

   ''' <summary>
   ''' Sideless back: BackFinLength is overridden to include the train, so here both side hem and
   ''' centre back hem take it; the side seam is flared from BSideWaist, then BSideWaist is moved
   ''' gdFSideseamLength from the hem to match the front seam, and an arc to the shoulder closes the
   ''' opening.
   ''' </summary>
   Friend Sub FourteenSidelessGownBack()
      GetLayer(iLayerNum, colLayerColor, 2)
      ' Get skirt fin lengths
      GetSkirtFinLength(FrontFinLength, BackFinLength, SideFrontFinLength, SideBackFinLength)
      GetBackChestHipStraight(BChest, BHip)
      BackFinLength = -(udtSetting.FinLength + udtSetting.TrainLength)
      DrawNecklineBack(BackFinLength, 104, colUBack)
      Depth = udtMeas.Cf / 3 * 2
      BArmDepth.X = -(gdBodyWidth - BChest)
      BArmDepth.Y = Depth - udtSetting.Armdrop
      BSideWaist.X = BArmDepth.X
      BSideWaist.Y = 0
      BSideHem.X = BArmDepth.X
      BSideHem.Y = BackFinLength

      CbHem.X = -gdBodyWidth
      CbHem.Y = BackFinLength

      NeckPt.X = gdpBNeckPt.X
      NeckPt.Y = gdpBNeckPt.Y
      ShoulderPt.X = gdpBShldPt.X
      ShoulderPt.Y = gdpBShldPt.Y

      Locate(NeckPt, ShoulderPt, gdFShLth, ShoulderPt)
      AddLineBP(NeckPt, ShoulderPt)
      LegLength = LINELENGTH(BSideWaist, BSideHem)
      dAngle = INCHtoRAD(BSideWaist, BSideHem, udtSetting.HemFlare)
      LinePt(BSideWaist, BSideHem, LegLength, dAngle, BSideHem)
      ' Measured from the hem, so the back seam top lands where the front seam length ends.
      Locate(BSideHem, BSideWaist, gdFSideseamLength, BSideWaist)
      AddLineBP(BSideWaist, BSideHem)
      dpP0.X = ShoulderPt.X
      dpP0.Y = ShoulderPt.Y - 0.25
      AddArcBP(BSideWaist, dpP0, ShoulderPt)
      RectangleMarking(BSideWaist)
      dpP1.X = CbHem.X + 0.25
      dpP1.Y = CbHem.Y
      AddArcBP(CbHem, dpP1, BSideHem)

      dpP0.X = -(gdBodyWidth - 3)
      dpP0.Y = Depth + 2
      gsPieceName = "Back"
      DrawText(dpP0, 104)

      If udtSetting.SeamAll > 0 Then AddSeams(104, colUBack, True)
      dpP0.X = -((gdBodyWidth + BSideHem.X) * 2)
      dpP0.Y = 0
      SeparatePieces(104, dpP0)
      gdBackXOffset = dpP0.X

   End Sub
   ''' <summary>
   ''' Late sideless front: builds neck and shoulder points with CalcNeckline and
   ''' CalcNeckShoulderPoints instead of DrawNecklineFront, moves NeckPt 3 from the shoulder, draws
   ''' centre front with FExtension, and closes the neck with a step 2 wide at CfNeckPt joined to
   ''' NeckPt.
   ''' </summary>
   Friend Sub FourteenLateSidelessGownFront()

      Try
         GetLayer(iLayerNum, colLayerColor, 1)

         GetSkirtFinLength(FrontFinLength, BackFinLength, SideFrontFinLength, SideBackFinLength)
         GetFrontChestHipStraight(FChest, FHip)
         GetExtensions(FExtension, BExtension)

         Depth = udtMeas.Cf / 3 * 2
         FArmDepth.X = -FChest
         FArmDepth.Y = Depth - udtSetting.Armdrop
         FSideWaist.X = FArmDepth.X
         FSideWaist.Y = 0
         FSideHem.X = FArmDepth.X
         FSideHem.Y = FrontFinLength
         CfHem.X = 0
         CfHem.Y = FrontFinLength
         ' The centre-front neck sits FNeckDepth below the Cf measurement; for example Cf 15 and
         ' FNeckDepth 3 give Y 12.
         CfAtNeck = udtMeas.Cf - udtSetting.FNeckDepth
         CfNeckPt.X = 0
         CfNeckPt.Y = CfAtNeck
         CalcNeckline()
         CalcNeckShoulderPoints(0)
         NeckPt.X = gdpFNeckPt.X
         NeckPt.Y = gdpFNeckPt.Y
         ShoulderPt.X = gdpFShldPt.X
         ShoulderPt.Y = gdpFShldPt.Y

         ' Here NeckPt, not ShoulderPt, is moved, and the stored length comes from that.
         Locate(ShoulderPt, NeckPt, 3, NeckPt)
         gdFShLth = LINELENGTH(NeckPt, ShoulderPt)
         DrawCenterFront(0, FrontFinLength, FExtension, 100, colUFront)

         dpP0.X = CfNeckPt.X - 2
         dpP0.Y = CfNeckPt.Y
         AddLineBP(CfNeckPt, dpP0)
         AddLineBP(NeckPt, dpP0)
         AddLineBP(NeckPt, ShoulderPt)

         LegLength = LINELENGTH(FArmDepth, FSideHem)
         dAngle = INCHtoRAD(FArmDepth, FSideHem, udtSetting.HemFlare)
         LinePt(FArmDepth, FSideHem, LegLength, -dAngle, FSideHem)
         Locate(FArmDepth, FSideHem, Depth + udtSetting.HipDepth, FArmDepth)
         AddLineBP(FArmDepth, FSideHem)
         gdFSideseamLength = LINELENGTH(FArmDepth, FSideHem)
         RectangleMarking(FArmDepth)
         'Draw armhole for sleeve
         P2.X = CfNeckPt.X - 4
         ' P2 is 4 in from centre front and 3 below the neck level; the armhole arc runs from the
         ' shoulder by way of P2 down to P3.
         P2.Y = udtMeas.Cf - udtSetting.FNeckDepth - 3
         P3.X = P2.X
         P3.Y = Depth / 4
         AddArcBP(ShoulderPt, P2, P3)
         P4.X = P3.X
         P4.Y = P3.Y - 0.25
         AddArcBP(P3, P4, FArmDepth)
         dpP1.X = CfHem.X - 0.25
         dpP1.Y = CfHem.Y
         AddArcBP(CfHem, dpP1, FSideHem)

         dpP0.X = -5
         dpP0.Y = FArmDepth.Y - 4
         gsPieceName = "Front"
         DrawStyleText(dpP0, 100)

         If udtSetting.SeamAll > 0 Then AddSeams(100, colUFront, True)
      Catch ex As Exception
         Dim ProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
         GeneralError(ProcName, ex)
      End Try
   End Sub
   ''' <summary>
   ''' Late sideless back: BSideHem and CbHem read BackFinLength before it is reassigned, so they
   ''' take the value left by an earlier call, such as GetSkirtFinLength in the front routine; the
   ''' reassignment feeds only DrawNecklineBack.
   ''' </summary>
   Friend Sub FourteenLateSidelessGownBack()
      GetLayer(iLayerNum, colLayerColor, 2)
      GetBackChestHipStraight(BChest, BHip)
      Depth = udtMeas.Cf / 3 * 2
      BArmDepth.X = -(gdBodyWidth - BChest)
      BArmDepth.Y = Depth - udtSetting.Armdrop
      BSideWaist.X = BArmDepth.X
      BSideWaist.Y = 0
      BSideHem.X = BArmDepth.X
      BSideHem.Y = BackFinLength
      CbHem.X = -gdBodyWidth
      CbHem.Y = BackFinLength - udtSetting.TrainLength

      ' Moves the shared gdpBNeckPt itself, so later readers of that point see the shortened
      ' shoulder.
      Locate(gdpBShldPt, gdpBNeckPt, gdFShLth, gdpBNeckPt)
      NeckPt.X = gdpBNeckPt.X
      NeckPt.Y = gdpBNeckPt.Y
      ShoulderPt.X = gdpBShldPt.X
      ShoulderPt.Y = gdpBShldPt.Y
      'Draw neckline back
      BackFinLength = -(udtSetting.FinLength + udtSetting.TrainLength)
      DrawNecklineBack(BackFinLength, 104, colUBack)
      AddLineBP(NeckPt, ShoulderPt)
      dpP0.X = ShoulderPt.X
      dpP0.Y = ShoulderPt.Y - 0.25
      AddArcBP(BArmDepth, dpP0, ShoulderPt)
      RectangleMarking(BArmDepth)
      LegLength = LINELENGTH(BArmDepth, BSideHem)
      dAngle = INCHtoRAD(BArmDepth, BSideHem, udtSetting.HemFlare)
      LinePt(BArmDepth, BSideHem, LegLength, dAngle, BSideHem)

      AddLineBP(BArmDepth, BSideHem)

      ' Mark the sideseam at length of front sideseam

      Locate(BSideHem, BArmDepth, gdFSideseamLength, dpP0)
      ' dpP0 is the point gdFSideseamLength up from the hem, marking where the front seam ends.
      RectangleMarking(dpP0)

      dpP1.X = CbHem.X + 0.25
      dpP1.Y = CbHem.Y
      AddArcBP(CbHem, dpP1, BSideHem)
      dpP0.X = -(gdBodyWidth - 3)
      dpP0.Y = Depth + 2
      gsPieceName = "Back"
      DrawText(dpP0, 104)
      If udtSetting.SeamAll > 0 Then AddSeams(104, colUBack, True)
      dpP0.X = -((gdBodyWidth + BSideHem.X) * 2)
      dpP0.Y = 0
      SeparatePieces(104, dpP0)
      gdBackXOffset = dpP0.X

   End Sub
   ' *************************************************************************************************
   ' 14th Cotehardie (front)
   ' *************************************************************************************************
   Friend Sub CotehardieFront()
      ' Fitted front as piece 100: chest, waist, hip, side waist and side bust dart come first,
      ' then neckline, shoulder, armhole, upper darts, side seam and skirt are drawn through
      ' shared helpers in that order, with seams and the label last.
      Try
         giFBodySide = 0 ' front

         GetLayer(iLayerNum, colLayerColor, 1)
         GetSkirtFinLength(FrontFinLength, BackFinLength, SideFrontFinLength, SideBackFinLength)
         BustCupAdjustment(BustAdj)
         GetChest(FChest, BChest)
         GetWaist(FWaist, BWaist)
         GetHip(FHip, BHip)
         GetFrontSideWaist(FChest, FWaist, FHip, FSideWaist)
         CalcSheathSideBustDart(SideTop, SideBottom, FSideWaist, FArmDepth, SideDartCenter, SideDartPt)
         ' Depth here is half the Cb measurement, unlike two thirds of Cf in the gown styles.
         Depth = udtMeas.Cb / 2
         ' FArmDepth.Y is raised by twice BustAdj only after the dart calculation has used it; for
         ' example BustAdj 0.5 adds 1.
         FArmDepth.Y = FArmDepth.Y + (BustAdj * 2)
         DrawNecklineFront(0, FrontFinLength, BustAdj, 100, colUFront)

         ' Get the shoulder length with average backslope
         CalcFrontShoulderPt(NeckPt, ShoulderPt)

         CalcFrontArmhole(FArmDepth, UarmMid, ArmscyeTop, LArmMid, ArmscyeBottom)
         DrawFrontShoulderLine(NeckPt, ShoulderPt, ShoulderRight, ShoulderLeft)
         DrawFrontArmhole(NeckPt, ShoulderPt, FChest, FArmDepth, UarmMid, ArmscyeTop, ArmscyeBottom, LArmMid)

         DrawFrontUpperDarts(NeckPt, FUDartPoint, SideTop, SideBottom, ShoulderLeft, ShoulderRight, ArmscyeTop, ArmscyeBottom, SideDartCenter, SideDartPt, FArmDepth, FSideWaist)
         DrawSheathFrontSideseam(FArmDepth, SideTop, SideBottom, FSideWaist)
         ' Only for the style text "14th Cotehardie" is a vertical marking added from (-4, -2) to
         ' (-4, -7).
         If udtStyleText.UStyle = "14th Cotehardie" Then
            dpP0.X = -4 : dpP0.Y = -2
            dpP1.X = dpP0.X : dpP1.Y = -7
            DrawMarkings(dpP0, dpP1)
         End If
         DrawSheathFrontSkirt(FSideWaist, FHip, iLayerNum, colLayerColor)

         If udtSetting.SeamAll > 0 Then AddSeams(100, colUFront, True)
         dpP0.X = FArmDepth.X + 4
         dpP0.Y = FArmDepth.Y

         gsPieceName = "Front"
         DrawStyleText(dpP0, 100)

      Catch ex As Exception
         Dim ProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
         GeneralError(ProcName, ex)
      End Try
   End Sub


   ' ******************************************************************************************************
   ' *   14th Cotehardie (back)
   ' ******************************************************************************************************
   Friend Sub CotehardieBack()
      ' Fitted back as piece 104, built from the back chest, waist and hip and the back side
      ' waist.
      giBBodySide = 0 ' back side 
      GetLayer(iLayerNum, colLayerColor, 2)
      GetSkirtFinLength(FrontFinLength, BackFinLength, SideFrontFinLength, SideBackFinLength)
      GetChest(FChest, BChest)

      GetWaist(FWaist, BWaist)
      GetHip(FHip, BHip)
      GetBackSideWaist(BChest, BWaist, BHip, BSideWaist)
      '  Draw the back neckline
      DrawNecklineBack(BackFinLength, 104, colUBack)
      Depth = udtMeas.Cb / 2

      BArmDepth.X = -(gdBodyWidth - BChest)
      BArmDepth.Y = Depth
      ' BArmDepth starts at Depth and CalcBackArmDepth receives gdFSideseamLength and BSideWaist,
      ' so the shared front side seam length feeds the back armhole depth.
      CalcBackArmDepth(gdFSideseamLength, BSideWaist, BArmDepth)
      GetLayer(iLayerNum, colLayerColor, 2)

      ShoulderPt.X = gdpBShldPt.X
      ShoulderPt.Y = gdpBShldPt.Y
      BNeckPt.X = gdpBNeckPt.X
      BNeckPt.Y = gdpBNeckPt.Y

      DrawBackShoulderLine(BNeckPt, ShoulderPt)
      CalcBackArmhole(ShoulderPt, BArmDepth, UarmMid, ArmscyeTop, LArmMid, ArmscyeBottom)
      DrawBackArmhole(BNeckPt, ShoulderPt, BArmDepth, UarmMid, ArmscyeTop, LArmMid)
      AddLineBP(BArmDepth, BSideWaist)
      DrawSheathBackSkirt(BSideWaist, BHip, iLayerNum, colLayerColor)

      If udtSetting.SeamAll > 0 Then AddSeams(104, colUBack, True)
      dpP0.X = -(gdBodyWidth - 3)
      dpP0.Y = Depth + 2
      gsPieceName = "Back"
      DrawText(dpP0, 104)
      ' The shift depends on the hemline sweep: sweep 2 uses twice the hem flare, for example
      ' HemFlare 6 gives X -12, and any other value uses -FHip.
      Select Case udtStyle.HemlineSweep
         Case 2
            dpP0.X = (-udtSetting.HemFlare) * 2
            dpP0.Y = 0.0
         Case Else
            dpP0.X = -FHip
            dpP0.Y = 0
      End Select

      SeparatePieces(104, dpP0)
      gdBackXOffset = dpP0.X
   End Sub
End Module
