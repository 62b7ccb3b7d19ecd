''' <summary>
''' Works out bodice and torso drafting geometry from udtMeas, udtSetting and udtStyle: quarter-body
''' chest, waist and hip widths, waist and shoulder dart widths, dart apex and leg points, side bust
''' darts made by pivoting points about the bust apex, and side-waist points for several garment
''' types. Results leave through ByRef parameters or by being copied into modLIBGlobals points and
''' widths. The module-level fields are shared scratch state that many methods rewrite as a side
''' effect, so a later call can read what an earlier one left; for example, CalcCorsetSideBustDart
''' reads the BWDart left by the last GetBackDartWidth. For body side 0, front points lie at
''' negative X with centre front on X = 0, back points are placed relative to -gdBodyWidth, and
''' giFBodySide or giBBodySide selects a mirrored side.
''' </summary>
Module modDartCalculations
  ''' <summary>
  ''' Module-wide back dart width; GetBackDartWidth stores its result here, and
  ''' CalcCorsetSideBustDart later reads whatever value the last call left.
  ''' </summary>
  Dim BWDart As Double
  Dim Distance As Double
  Dim WaistLeftDart As modStructures.Point2d
  Dim WaistRightDart As modStructures.Point2d
  Dim BShHt, BladeLevel2, Blade, Neck, Bsw As Double
  Dim FArmDepth, BArmDepth As modStructures.Point2d
  Dim BChest As Double
  ''' <summary>
  ''' Scratch points reused by most methods for temporary line ends and helper points; any call into
  ''' this module may overwrite them, so read them only right after setting them in the same method.
  ''' </summary>
  Dim dpP0, dpP1 As modStructures.Point2d
  ''' <summary>
  ''' Shared working values: CalcWaistDartAngle rewrites Depth, FChest, Cwd, FWaist and DartLength,
  ''' and the side bust dart methods read Cwd and DartLength after calling it, so the order of those
  ''' calls matters.
  ''' </summary>
  Dim FChest, Chest, Cwd, FSw, Depth, FWaist, BWaist, DartLength As Double
  Dim FSideWaist As modStructures.Point2d
  ''' <summary>
  ''' BWaistDart is set only by CalcWaistDartAngle and read by CalcSheathBackSideseam, which
  ''' therefore depends on an earlier CalcWaistDartAngle call.
  ''' </summary>
  Dim FWaistToSide, BWaistDart As Double
  Dim ChestDiff, BodyWidth As Double
  Dim dAngle As Double
  Dim MidShlth As modStructures.Point2d
  Dim LegLength As Double
  Dim BShLth As Double
  Dim Cb, Fb As Double
  Dim NewBShldArm As modStructures.Point2d
  Dim BShldArm As modStructures.Point2d
  Dim BShldNeck As modStructures.Point2d
  Dim Int1 As modStructures.Point2d
  Dim P0 As modStructures.Point2d
  Dim P1 As modStructures.Point2d
  Dim P4 As modStructures.Point2d
  ''' <summary>
  ''' Passed to GetDressWaistLength in GetFrontSideWaist and GetBackSideWaist, then used as the
  ''' distance and the Y for the Empire side-waist points.
  ''' </summary>
  Dim FinLength As Double
  ''' <summary>
  ''' Module FHip and BHip are written by GetChest, whose parameters are only the chest values, and
  ''' by CalcSheathBackSideseam; CalcBodiceSideBustDart reads FHip straight after GetChest.
  ''' </summary>
  Dim FHip, BHip As Double
  Dim SideBottomLength As Double
  ''' <summary>
  ''' Module copy of the bust cup adjustment, filled by the side bust dart methods through
  ''' BustCupAdjustment; GetFrontDartPoint and GetFrontBraDartPoint use their own local instead.
  ''' </summary>
  Dim BustAdj As Double
  ''' <summary>
  ''' Places the two front Empire waist dart legs around the dart apex X and publishes them, with
  ''' the front side waist, to modLIBGlobals. FWDart comes from GetFrontDartWidth, and a width of
  ''' zero or less collapses both legs onto the apex X. FUDartPoint, FSideWaist and the widths are
  ''' by-value copies, so the caller's variables are not changed; results go to the module
  ''' WaistLeftDart and WaistRightDart and the gdp globals.
  ''' </summary>
  Friend Sub CalcEmpireFrontDarts(FUDartPoint As modStructures.Point2d, FrontFinLength As Double, FWaist As Double, FHip As Double, FSideWaist As modStructures.Point2d)
    FWDart = GetFrontDartWidth(FWaist, FHip)
    If FWDart > 0.0# Then
      ' Legs sit half the width either side of the apex: apex X -4.5 with FWDart 1.0 gives -5.0
      ' and -4.0.
      WaistLeftDart.X = FUDartPoint.X - FWDart / 2.0#
      WaistLeftDart.Y = 0.0#
      WaistRightDart.X = FUDartPoint.X + FWDart / 2.0#
      WaistRightDart.Y = 0.0#
      ' For ULength 2 or 4 both legs are passed through Locate with the apex and FrontFinLength,
      ' and each call writes its result back over the leg it was given.
      If modStructures.udtStyle.ULength = 2 Or modStructures.udtStyle.ULength = 4 Then
        modCalculations.Locate(WaistRightDart, FUDartPoint, FrontFinLength, WaistRightDart)
        modCalculations.Locate(WaistLeftDart, FUDartPoint, FrontFinLength, WaistLeftDart)
      End If
    Else
      ' With no dart width both legs take the apex X; their Y is set just below with the other
      ' points.
      WaistLeftDart.X = FUDartPoint.X
      WaistRightDart.X = FUDartPoint.X
    End If
    ' Every Y ends at FrontFinLength, replacing any Y set above, so only X survives from the
    ' Locate calls. FSideWaist is a by-value copy, so this affects only what is published.
    FSideWaist.Y = FrontFinLength
    WaistRightDart.Y = FrontFinLength
    WaistLeftDart.Y = FrontFinLength
    ' Body side 0 publishes the points as drafted; side 1 negates every X to mirror across X = 0.
    ' Any other value publishes nothing.
    Select Case modLIBGlobals.giFBodySide
      Case 0
        modLIBGlobals.gdpFSideWaist.X = FSideWaist.X
        modLIBGlobals.gdpFSideWaist.Y = FSideWaist.Y
        modLIBGlobals.gdpEmpireFRDart.X = WaistRightDart.X
        modLIBGlobals.gdpEmpireFRDart.Y = WaistRightDart.Y
        modLIBGlobals.gdpEmpireFLDart.X = WaistLeftDart.X
        modLIBGlobals.gdpEmpireFLDart.Y = WaistLeftDart.Y
      Case 1
        modLIBGlobals.gdpFSideWaist.X = -FSideWaist.X
        modLIBGlobals.gdpFSideWaist.Y = FSideWaist.Y
        modLIBGlobals.gdpEmpireFRDart.X = -WaistRightDart.X
        modLIBGlobals.gdpEmpireFRDart.Y = WaistRightDart.Y
        modLIBGlobals.gdpEmpireFLDart.X = -WaistLeftDart.X
        modLIBGlobals.gdpEmpireFLDart.Y = WaistLeftDart.Y
    End Select
  End Sub
  ''' <summary>
  ''' Back counterpart of CalcEmpireFrontDarts, using GetBackDartWidth and BUDartPoint; it publishes
  ''' to the back globals with no mirroring by body side. The local BWDart hides the module field
  ''' here, though GetBackDartWidth still updates the module field as it runs.
  ''' </summary>
  Friend Sub CalcEmpireBackDarts(BUDartPoint As modStructures.Point2d, BackFinLength As Double, BWaist As Double, BHip As Double, BSideWaist As modStructures.Point2d)
    Dim BWDart As Double
    Dim UnderBustElastic As Double

    BWDart = GetBackDartWidth(BWaist, BHip)
    ' Width 0.8 around apex X -14 gives legs at -14.4 and -13.6; a zero or negative width puts
    ' both legs at the apex X.
    If BWDart > 0.0# Then
      WaistLeftDart.X = BUDartPoint.X - BWDart / 2.0#
      WaistLeftDart.Y = 0.0#
      WaistRightDart.X = BUDartPoint.X + BWDart / 2.0#
      WaistRightDart.Y = 0.0#
      If modStructures.udtStyle.ULength = 2 Or modStructures.udtStyle.ULength = 4 Then
        modCalculations.Locate(WaistRightDart, BUDartPoint, BackFinLength, WaistRightDart)
        modCalculations.Locate(WaistLeftDart, BUDartPoint, BackFinLength, WaistLeftDart)
      End If
    Else
      WaistLeftDart.X = BUDartPoint.X
      WaistRightDart.X = BUDartPoint.X
    End If
    ' As on the front, every Y ends at BackFinLength, overriding the Y that Locate gave the legs.
    BSideWaist.Y = BackFinLength
    WaistRightDart.Y = BackFinLength
    WaistLeftDart.Y = BackFinLength
    modLIBGlobals.gdpBSideWaist.X = BSideWaist.X
    modLIBGlobals.gdpBSideWaist.Y = BSideWaist.Y
    modLIBGlobals.gdpEmpireBRDart.X = WaistRightDart.X
    modLIBGlobals.gdpEmpireBRDart.Y = WaistRightDart.Y
    modLIBGlobals.gdpEmpireBLDart.X = WaistLeftDart.X
    modLIBGlobals.gdpEmpireBLDart.Y = WaistLeftDart.Y
  End Sub
  ''' <summary>
  ''' Turns the gap between ChestCir and UnderBust + 4 into a bust cup adjustment. CInt rounds the
  ''' gap to a whole number, and halves go to the even neighbour.
  ''' </summary>
  Friend Sub BustCupAdjustment(ByRef BustAdj As Double)
    Dim TestFrontChestCir As Integer
    Dim UnderBustElastic As Double

    UnderBustElastic = modStructures.udtMeas.UnderBust + 4.0#
    ' Example: ChestCir 38 and UnderBust 30 give 38 - 34 = 4.
    TestFrontChestCir = CInt(modStructures.udtMeas.ChestCir - UnderBustElastic)
    ' Gaps from -1 to 2 give no adjustment; any other gap gives (gap - 2) x 0.1875, so 4 gives
    ' 0.375 and 6 gives 0.75. Gaps below -1 also reach Case Else and give a negative value: -3
    ' gives -0.9375.
    Select Case TestFrontChestCir
      Case -1
        BustAdj = 0.0#
      Case 0
        BustAdj = 0.0#
      Case 1
        BustAdj = 0.0#
      Case 2
        BustAdj = 0.0#
      Case Else
        BustAdj = (TestFrontChestCir - 2) * 0.375 / 2.0#
    End Select
    ' Above 0.375 with FDarts 0 the adjustment is halved, so a gap of 6 yields 0.375 instead of
    ' 0.75; exactly 0.375 is kept.
    If BustAdj > 0.375 Then
      If modStructures.udtStyle.FDarts = 0 Then
        BustAdj = BustAdj / 2.0#
      End If
    End If
  End Sub
  ''' <summary>
  ''' Marks the front bust apex: a circle is added through a point 0.125 below the apex, then the
  ''' last CAD entity is given the marking colour.
  ''' </summary>
  Friend Sub DrawBustPt()
    Dim PointBP As modStructures.Point2d
    Dim FUDartPoint As modStructures.Point2d, FLDartPoint As modStructures.Point2d
    Dim lLast As Long
    Dim bSuccess As Boolean

    ' lLast is filled by gActiveCAD.Last, and the colour is applied only when that call reports
    ' success.
    lLast = -1
    modDartCalculations.GetFrontDartPoint(FUDartPoint, FLDartPoint)
    PointBP.X = FUDartPoint.X
    PointBP.Y = FUDartPoint.Y - 0.125
    modBodyPointPoly.AddCircleBP(FUDartPoint, PointBP)
    bSuccess = modLIBGlobals.gActiveCAD.Last(lLast)
    If bSuccess = True Then
      modLIBGlobals.gActiveCAD.SetCurrentEntity(lLast)
      modLIBGlobals.gActiveCAD.SetColor(lLast, modLayerConstants.colMarking)
    End If
  End Sub
  ''' <summary>
  ''' Same rounded chest-minus-under-bust rule as BustCupAdjustment but without the halving for
  ''' FDarts 0, so a gap of 6 stays at 0.75.
  ''' </summary>
  Friend Sub SloperBustCupAdjustment(ByRef BustAdj As Double)
    Dim TestFrontChestCir As Integer
    Dim UnderBustElastic As Double

    UnderBustElastic = modStructures.udtMeas.UnderBust + 4.0#
    TestFrontChestCir = CInt(modStructures.udtMeas.ChestCir - UnderBustElastic)
    Select Case TestFrontChestCir
      Case -1
        BustAdj = 0.0#
      Case 0
        BustAdj = 0.0#
      Case 1
        BustAdj = 0.0#
      Case 2
        BustAdj = 0.0#
      Case Else
        BustAdj = (TestFrontChestCir - 2) * 0.375 / 2.0#
    End Select
  End Sub
  ''' <summary>
  ''' Computes the front waist dart legs under the bust point and the angle between them. It fills
  ''' WaistLeftDart, WaistRightDart and WaistDartAngle. As side effects it rewrites the module
  ''' fields Depth, BodyWidth, BChest, ChestDiff, FChest, BWaist, FWaist, Cwd, FSideWaist,
  ''' FWaistToSide, DartLength and P0, which callers such as CalcBodiceSideBustDart read afterwards.
  ''' </summary>
  Friend Sub CalcWaistDartAngle(ByRef WaistLeftDart As modStructures.Point2d, ByRef WaistRightDart As modStructures.Point2d, ByRef WaistDartAngle As Double)
    Dim ChestTotal, WaistTotal, Fcf As Double

    ChestTotal = modStructures.udtMeas.ChestCir + modStructures.udtSetting.ChestEase
    WaistTotal = modStructures.udtMeas.WaistCir + modStructures.udtSetting.WaistEase
    ' The waist total is capped at chest total minus 6: chest 38 and waist 34 give a waist total
    ' of 32, so each quarter of waist is at least 1.5 below the quarter chest.
    If WaistTotal > ChestTotal - 6.0# Then
      WaistTotal = ChestTotal - 6.0#
    End If
    Depth = modStructures.udtMeas.Cb / 2.0#
    BodyWidth = modStructures.udtMeas.ChestCir / 2.0#
    ' BChest here is based on the under-bust: UnderBust 30 gives (30 + 4) / 4 = 8.5. ChestDiff is
    ' the rest of the quarter chest and is added to the front, so a quarter chest of 9.5 gives
    ' FChest 10.5.
    BChest = (modStructures.udtMeas.UnderBust + 4.0#) / 4.0#
    ChestDiff = ChestTotal / 4.0# - BChest
    FChest = (ChestTotal / 4.0#) + ChestDiff
    ' The back quarter waist gives 0.375 to the front: a quarter of 8 becomes BWaist 7.625 and
    ' FWaist 8.375.
    BWaist = WaistTotal / 4.0# - 0.375
    FWaist = (WaistTotal / 4.0#) + 0.375
    Cwd = modStructures.udtMeas.BraBustPt
    ' Depth is Cb / 2 just above, so Fcf works out to 1 and FSideWaist.Y below is 0.625.
    Fcf = Depth + 1.0# - modStructures.udtMeas.Cb / 2.0#
    Dim BustCur As modStructures.Point2d
    ' BustCur is the body-side-0 bust apex with no cup adjustment, half the BustPoint span left of
    ' centre front.
    BustCur.X = -(modStructures.udtMeas.BustPoint / 2.0#)
    BustCur.Y = modStructures.udtMeas.Cf + 2.75 - modStructures.udtMeas.BustDepth
    ' When BraBustPt reaches BustPoint, Cwd is taken from the bust point's distance from centre
    ' front less 0.125 instead.
    If Cwd >= modStructures.udtMeas.BustPoint Then
      ' BustPoint 8 with BraBustPt 8 or more gives Cwd = 4 - 0.125 = 3.875.
      Cwd = -BustCur.X - 0.125
    End If
    ' BHip is read from the module field, so the back dart width depends on whichever method last
    ' set it.
    BWaistDart = modDartCalculations.GetBackDartWidth(BWaist, BHip)
    ' The side waist X sits BWaist plus the back dart width in from -BodyWidth: BodyWidth 19,
    ' BWaist 7.625 and a dart of 0.5 give -10.875.
    FSideWaist.X = -(BodyWidth - BWaist - BWaistDart)
    FSideWaist.Y = Fcf - 0.375
    ' Front waist left after the span from centre front to the right leg: FWaist 8.375 and Cwd
    ' 3.875 leave 4.5.
    FWaistToSide = FWaist - Cwd
    WaistRightDart.X = -Cwd
    WaistRightDart.Y = 0.0#
    ' Both legs use DartLength, the apex-to-right-leg distance. The right leg sits on the
    ' waistline at X = -Cwd, P0 is set from the side waist toward it at FWaistToSide, and the left
    ' leg is placed from BustCur toward P0 at that same length.
    DartLength = modCalculations.LINELENGTH(BustCur, WaistRightDart)
    modCalculations.Locate(FSideWaist, WaistRightDart, FWaistToSide, P0)
    modCalculations.Locate(BustCur, P0, DartLength, WaistLeftDart)
    ' WaistDartAngle is measured at BustCur between the two legs; the side bust dart methods then
    ' halve it or use it whole.
    WaistDartAngle = modCalculations.CalcAngle(BustCur, WaistLeftDart, WaistRightDart)
  End Sub
  ''' <summary>
  ''' Builds the back shoulder dart between gdpBNeckPt and gdpBShldPt, which must already be set
  ''' along with gdFShLth and gdBodyWidth. It writes gdBShldDiff (the intake), gdpBShoulderDtPt (the
  ''' apex), and gdpLeftBackDt and gdpRightBackDt (the legs).
  ''' </summary>
  Friend Sub CalcBackShoulderDarts()
    LegLength = modCalculations.LINELENGTH(modLIBGlobals.gdpBNeckPt, modLIBGlobals.gdpBShldPt)
    ' The dart centre sits ShoulderDartPos beyond half the shoulder, counted from the neck point:
    ' a shoulder of 5.5 and an offset of 0.25 give 3.0.
    LegLength = LegLength / 2.0# + modStructures.udtSetting.ShoulderDartPos
    modCalculations.Locate(modLIBGlobals.gdpBNeckPt, modLIBGlobals.gdpBShldPt, LegLength, MidShlth)
    BShLth = modCalculations.LINELENGTH(modLIBGlobals.gdpBNeckPt, modLIBGlobals.gdpBShldPt)
    ' The intake is the back shoulder minus the front shoulder: 5.5 against 5.0 gives 0.5.
    modLIBGlobals.gdBShldDiff = BShLth - modLIBGlobals.gdFShLth
    ' BDarts 1 or 4 with a nonzero ShoulderLength setting turn the intake off. Otherwise the
    ' intake is floored at 0.25, so 5.1 against 5.0 becomes 0.25.
    Select Case modStructures.udtStyle.BDarts
      Case 1, 4
        If modStructures.udtSetting.ShoulderLength = 0.0# Then
          If modLIBGlobals.gdBShldDiff < 0.25 Then modLIBGlobals.gdBShldDiff = 0.25
        Else
          modLIBGlobals.gdBShldDiff = 0.0#
        End If
      Case Else
        If modLIBGlobals.gdBShldDiff < 0.25 Then modLIBGlobals.gdBShldDiff = 0.25
    End Select
    ' The apex lies BShoulderDartLength from MidShlth in the direction of the point (-gdBodyWidth,
    ' 0).
    dpP0.X = -modLIBGlobals.gdBodyWidth
    dpP0.Y = 0.0#
    modCalculations.Locate(MidShlth, dpP0, modStructures.udtSetting.BShoulderDartLength, modLIBGlobals.gdpBShoulderDtPt)
    ' Each leg starts half the intake from MidShlth, one toward the neck and one toward the
    ' shoulder point. The right leg is then reset to the left leg's distance from the apex so both
    ' legs match.
    modCalculations.Locate(MidShlth, modLIBGlobals.gdpBNeckPt, modLIBGlobals.gdBShldDiff / 2.0#, modLIBGlobals.gdpLeftBackDt)
    LegLength = modCalculations.LINELENGTH(modLIBGlobals.gdpLeftBackDt, modLIBGlobals.gdpBShoulderDtPt)
    modCalculations.Locate(MidShlth, modLIBGlobals.gdpBShldPt, modLIBGlobals.gdBShldDiff / 2.0#, modLIBGlobals.gdpRightBackDt)
    modCalculations.Locate(modLIBGlobals.gdpBShoulderDtPt, modLIBGlobals.gdpRightBackDt, LegLength, modLIBGlobals.gdpRightBackDt)
    ' dAngle, the angle at the apex between the legs, is applied with LinePt to the shoulder point
    ' to give NewBShldArm. The left leg then moves to where the neck-to-NewBShldArm line meets the
    ' line through the leg and the apex, and the right leg is reset to that new leg length.
    dAngle = modCalculations.CalcAngle(modLIBGlobals.gdpBShoulderDtPt, modLIBGlobals.gdpRightBackDt, modLIBGlobals.gdpLeftBackDt)
    LegLength = modCalculations.LINELENGTH(modLIBGlobals.gdpBShoulderDtPt, modLIBGlobals.gdpBShldPt)
    modCalculations.LinePt(modLIBGlobals.gdpBShoulderDtPt, modLIBGlobals.gdpBShldPt, LegLength, dAngle, NewBShldArm)
    modCalculations.FindInt(modLIBGlobals.gdpBNeckPt, NewBShldArm, modLIBGlobals.gdpLeftBackDt, modLIBGlobals.gdpBShoulderDtPt, modLIBGlobals.gdpLeftBackDt)
    LegLength = modCalculations.LINELENGTH(modLIBGlobals.gdpBShoulderDtPt, modLIBGlobals.gdpLeftBackDt)
    modCalculations.Locate(modLIBGlobals.gdpBShoulderDtPt, modLIBGlobals.gdpRightBackDt, LegLength, modLIBGlobals.gdpRightBackDt)
  End Sub
  ''' <summary>
  ''' Moves the back shoulder dart into the neckline. Cb is passed by value, so subtracting
  ''' BNeckDepth stays local and only sets the neckline height used below. It writes BShoulderNeck,
  ''' gdBShldDiff, gbBackShoulderDart and the back dart globals, and needs gdpBNeckPt, gdpBShldPt,
  ''' gdFShLth and gdBodyWidth set first.
  ''' </summary>
  Friend Sub CalcBackNecklineDarts(ByRef DartPoint As modStructures.Point2d, ByVal Cb As Double, ByRef BShoulderNeck As modStructures.Point2d)
    Dim Sbust As Double


    Cb = Cb - modStructures.udtSetting.BNeckDepth
    ' Unlike CalcBackShoulderDarts, the dart centre is the plain shoulder midpoint with no
    ' ShoulderDartPos offset.
    modCalculations.LocateMid(modLIBGlobals.gdpBNeckPt, modLIBGlobals.gdpBShldPt, MidShlth)
    BShLth = modCalculations.LINELENGTH(modLIBGlobals.gdpBNeckPt, modLIBGlobals.gdpBShldPt)
    modLIBGlobals.gdBShldDiff = BShLth - modLIBGlobals.gdFShLth
    ' An intake of 0.25 or less is set to 0.25, as in CalcBackShoulderDarts.
    If modLIBGlobals.gdBShldDiff > 0.25 Then
      modLIBGlobals.gbBackShoulderDart = True
    Else
      modLIBGlobals.gdBShldDiff = 0.25
      modLIBGlobals.gbBackShoulderDart = True
    End If
    If modLIBGlobals.gbBackShoulderDart = False Then
      BShoulderNeck.X = modLIBGlobals.gdpBNeckPt.X
      BShoulderNeck.Y = modLIBGlobals.gdpBNeckPt.Y
    Else
      dpP0.X = -modLIBGlobals.gdBodyWidth
      dpP0.Y = 0.0#
      ' The apex and legs are first built on the shoulder exactly as in CalcBackShoulderDarts, to
      ' get the dart angle dAngle.
      modCalculations.Locate(MidShlth, dpP0, modStructures.udtSetting.BShoulderDartLength, modLIBGlobals.gdpBShoulderDtPt)
      modCalculations.Locate(MidShlth, modLIBGlobals.gdpBNeckPt, modLIBGlobals.gdBShldDiff / 2.0#, modLIBGlobals.gdpLeftBackDt)
      LegLength = modCalculations.LINELENGTH(modLIBGlobals.gdpLeftBackDt, modLIBGlobals.gdpBShoulderDtPt)
      modCalculations.Locate(MidShlth, modLIBGlobals.gdpBShldPt, modLIBGlobals.gdBShldDiff / 2.0#, modLIBGlobals.gdpRightBackDt)
      modCalculations.Locate(modLIBGlobals.gdpBShoulderDtPt, modLIBGlobals.gdpRightBackDt, LegLength, modLIBGlobals.gdpRightBackDt)
      dAngle = modCalculations.CalcAngle(modLIBGlobals.gdpBShoulderDtPt, modLIBGlobals.gdpRightBackDt, modLIBGlobals.gdpLeftBackDt)
      ' The neck point is turned by -dAngle about the apex to give the new neck end of the
      ' shoulder, BShoulderNeck.
      LegLength = modCalculations.LINELENGTH(modLIBGlobals.gdpBShoulderDtPt, modLIBGlobals.gdpBNeckPt)
      modCalculations.LinePt(modLIBGlobals.gdpBShoulderDtPt, modLIBGlobals.gdpBNeckPt, LegLength, -dAngle, BShoulderNeck)
      ' Two points on the neckline level Cb + BNeckHeight, 0.5 and 0.75 in from the body width and
      ' moved by BNeckWidth: gdBodyWidth 19 and BNeckWidth 3 give X -15.5 and -15.25.
      dpP0.X = -(modLIBGlobals.gdBodyWidth - 0.5) + modStructures.udtSetting.BNeckWidth
      dpP0.Y = Cb + modStructures.udtSetting.BNeckHeight
      dpP1.X = -(modLIBGlobals.gdBodyWidth - 0.75) + modStructures.udtSetting.BNeckWidth
      dpP1.Y = Cb + modStructures.udtSetting.BNeckHeight
      ' LocateMidArc, given these two points and gdpBNeckPt, sets the left leg on the neckline.
      ' The right leg is the left leg turned by -dAngle about the shoulder apex, keeping the dart
      ' angle.
      modCalculations.LocateMidArc(dpP0, dpP1, modLIBGlobals.gdpBNeckPt, modLIBGlobals.gdpLeftBackDt)
      LegLength = modCalculations.LINELENGTH(modLIBGlobals.gdpBShoulderDtPt, modLIBGlobals.gdpLeftBackDt)
      modCalculations.LinePt(modLIBGlobals.gdpBShoulderDtPt, modLIBGlobals.gdpLeftBackDt, LegLength, -dAngle, modLIBGlobals.gdpRightBackDt)
      ' The final apex lies BShoulderDartLength from the midpoint between the legs toward
      ' DartPoint.
      modCalculations.LocateMid(modLIBGlobals.gdpLeftBackDt, modLIBGlobals.gdpRightBackDt, P0)
      modCalculations.Locate(P0, DartPoint, modStructures.udtSetting.BShoulderDartLength, modLIBGlobals.gdpBShoulderDtPt)
    End If
  End Sub

  ''' <summary>
  ''' Quarter chest and hip widths for front and back, scaled by StretchReduction, then adjusted by
  ''' WaistFit, the front/back split and the side arm and hip offsets, and copied to gdFrontChest,
  ''' gdBackChest, gdFrontHip and gdBackHip. Only the chest values are parameters; FHip and BHip are
  ''' the module fields, so calling this also changes them.
  ''' </summary>
  Friend Sub GetChest(ByRef FChest As Double, ByRef BChest As Double)
    Dim ChestDiff As Double

    FChest = (modStructures.udtMeas.ChestCir + modStructures.udtSetting.ChestEase) / 4.0# * modStructures.udtSetting.StretchReduction
    BChest = (modStructures.udtMeas.ChestCir + modStructures.udtSetting.ChestEase) / 4.0# * modStructures.udtSetting.StretchReduction
    FHip = (modStructures.udtMeas.HipCir + modStructures.udtSetting.HipEase) / 4.0# * modStructures.udtSetting.StretchReduction
    BHip = (modStructures.udtMeas.HipCir + modStructures.udtSetting.HipEase) / 4.0# * modStructures.udtSetting.StretchReduction
    ' WaistFit 3 makes chest and hip equal by raising the smaller to the larger: a front chest of
    ' 9.5 and a hip of 10 both become 10.
    If modStructures.udtStyle.WaistFit = 3 Then
      If FHip > FChest Then
        FChest = FHip
        BChest = BHip
      ElseIf FChest > FHip Then
        FHip = FChest
        BHip = BChest
      Else
        FChest = FHip
        BChest = BHip
      End If
    Else
      ' With gbFBSplit the back chest uses the under-bust figure and the front takes the
      ' difference, with no StretchReduction on either: ChestCir 38, ease 2 and UnderBust 30 give
      ' BChest 9 and ChestDiff 1, so with StretchReduction 1 FChest is 11. A negative difference
      ' is clamped to 0.
      If modLIBGlobals.gbFBSplit = True Then
        BChest = (modStructures.udtMeas.UnderBust + 4.0# + modStructures.udtSetting.ChestEase) / 4.0#
        ChestDiff = (modStructures.udtMeas.ChestCir + modStructures.udtSetting.ChestEase) / 4.0# - BChest
        If ChestDiff < 0.0# Then ChestDiff = 0.0#
        FChest = FChest + ChestDiff
      End If
    End If
    ' Both signs reduce to front + SideArmPoint and back - SideArmPoint, so front plus back is
    ' unchanged: 0.25 turns 11 and 9 into 11.25 and 8.75, and -0.25 gives 10.75 and 9.25.
    If modStructures.udtSetting.SideArmPoint > 0.0# Then
      FChest = FChest + modStructures.udtSetting.SideArmPoint
      BChest = BChest - modStructures.udtSetting.SideArmPoint
    ElseIf modStructures.udtSetting.SideArmPoint < 0.0# Then
      FChest = FChest + modStructures.udtSetting.SideArmPoint
      BChest = BChest + Math.Abs(modStructures.udtSetting.SideArmPoint)
    End If
    ' The side hip offset moves width between front and back hip in the same way.
    If modStructures.udtSetting.SideHipPoint > 0.0# Then
      FHip = FHip + modStructures.udtSetting.SideHipPoint
      BHip = BHip - modStructures.udtSetting.SideHipPoint
    ElseIf modStructures.udtSetting.SideHipPoint < 0.0# Then
      FHip = FHip + modStructures.udtSetting.SideHipPoint
      BHip = BHip + Math.Abs(modStructures.udtSetting.SideHipPoint)
    End If
    modLIBGlobals.gdFrontChest = FChest
    modLIBGlobals.gdBackChest = BChest
    modLIBGlobals.gdFrontHip = FHip
    modLIBGlobals.gdBackHip = BHip
  End Sub
  ''' <summary>
  ''' Quarter waist widths scaled by StretchReduction, with half of SideWaistPoint moved from back
  ''' to front; the results are copied to gdFrontWaist and gdBackWaist.
  ''' </summary>
  Friend Sub GetWaist(ByRef FWaist As Double, ByRef BWaist As Double)
    FWaist = (modStructures.udtMeas.WaistCir + modStructures.udtSetting.WaistEase) / 4.0# * modStructures.udtSetting.StretchReduction
    BWaist = (modStructures.udtMeas.WaistCir + modStructures.udtSetting.WaistEase) / 4.0# * modStructures.udtSetting.StretchReduction
    ' Example: WaistCir 28, ease 1 and StretchReduction 1 give 7.25 each; SideWaistPoint 0.5 makes
    ' the front 7.5 and the back 7.0. A negative offset moves width the other way.
    If modStructures.udtSetting.SideWaistPoint > 0.0# Then
      FWaist = FWaist + (modStructures.udtSetting.SideWaistPoint / 2.0#)
      BWaist = BWaist - (modStructures.udtSetting.SideWaistPoint / 2.0#)
    ElseIf modStructures.udtSetting.SideWaistPoint < 0.0# Then
      FWaist = FWaist + (modStructures.udtSetting.SideWaistPoint / 2.0#)
      BWaist = BWaist + Math.Abs(modStructures.udtSetting.SideWaistPoint / 2.0#)
    End If
    modLIBGlobals.gdFrontWaist = FWaist
    modLIBGlobals.gdBackWaist = BWaist
  End Sub
  ''' <summary>
  ''' Same computation as GetChest, but here the hips are the parameters and the module FChest and
  ''' BChest are overwritten; the four globals are published in the same way.
  ''' </summary>
  Friend Sub GetHip(ByRef FHip As Double, ByRef BHip As Double)
    Dim ChestDiff As Double

    FChest = (modStructures.udtMeas.ChestCir + modStructures.udtSetting.ChestEase) / 4.0# * modStructures.udtSetting.StretchReduction
    BChest = (modStructures.udtMeas.ChestCir + modStructures.udtSetting.ChestEase) / 4.0# * modStructures.udtSetting.StretchReduction
    FHip = (modStructures.udtMeas.HipCir + modStructures.udtSetting.HipEase) / 4.0# * modStructures.udtSetting.StretchReduction
    BHip = (modStructures.udtMeas.HipCir + modStructures.udtSetting.HipEase) / 4.0# * modStructures.udtSetting.StretchReduction
    ' WaistFit 3 equalises chest and hip to the larger of the two, exactly as in GetChest.
    If modStructures.udtStyle.WaistFit = 3 Then
      If FHip > FChest Then
        FChest = FHip
        BChest = BHip
      ElseIf FChest > FHip Then
        FHip = FChest
        BHip = BChest
      Else
        FChest = FHip
        BChest = BHip
      End If
    Else
      If modLIBGlobals.gbFBSplit = True Then
        BChest = (modStructures.udtMeas.UnderBust + 4.0# + modStructures.udtSetting.ChestEase) / 4.0#
        ChestDiff = (modStructures.udtMeas.ChestCir + modStructures.udtSetting.ChestEase) / 4.0# - BChest
        If ChestDiff < 0.0# Then ChestDiff = 0.0#
        FChest = FChest + ChestDiff
      End If
    End If
    If modStructures.udtSetting.SideArmPoint > 0.0# Then
      FChest = FChest + modStructures.udtSetting.SideArmPoint
      BChest = BChest - modStructures.udtSetting.SideArmPoint
    ElseIf modStructures.udtSetting.SideArmPoint < 0.0# Then
      FChest = FChest + modStructures.udtSetting.SideArmPoint
      BChest = BChest + Math.Abs(modStructures.udtSetting.SideArmPoint)
    End If
    If modStructures.udtSetting.SideHipPoint > 0.0# Then
      FHip = FHip + modStructures.udtSetting.SideHipPoint
      BHip = BHip - modStructures.udtSetting.SideHipPoint
    ElseIf modStructures.udtSetting.SideHipPoint < 0.0# Then
      FHip = FHip + modStructures.udtSetting.SideHipPoint
      BHip = BHip + Math.Abs(modStructures.udtSetting.SideHipPoint)
    End If
    modLIBGlobals.gdFrontChest = FChest
    modLIBGlobals.gdBackChest = BChest
    modLIBGlobals.gdFrontHip = FHip
    modLIBGlobals.gdBackHip = BHip
  End Sub
  ''' <summary>
  ''' T-shirt quarter widths: no StretchReduction, side arm and hip offsets applied, then chest and
  ''' hip forced equal. Only the front values are compared, and the back values follow the same
  ''' side: if the front chest wins, both hips are copied from the chests, otherwise both chests are
  ''' copied from the hips.
  ''' </summary>
  Friend Sub GetTShirtChest(ByRef FChest As Double, ByRef BChest As Double, ByRef FHip As Double, ByRef BHip As Double)
    FChest = (modStructures.udtMeas.ChestCir + modStructures.udtSetting.ChestEase) / 4.0#
    FHip = (modStructures.udtMeas.HipCir + modStructures.udtSetting.HipEase) / 4.0#
    BChest = (modStructures.udtMeas.ChestCir + modStructures.udtSetting.ChestEase) / 4.0#
    BHip = (modStructures.udtMeas.HipCir + modStructures.udtSetting.HipEase) / 4.0#

    ' A zero offset falls into the empty first branch and changes nothing.
    If modStructures.udtSetting.SideArmPoint = 0.0# Then
    ElseIf modStructures.udtSetting.SideArmPoint > 0.0# Then
      FChest = FChest + modStructures.udtSetting.SideArmPoint
      BChest = BChest - modStructures.udtSetting.SideArmPoint
    ElseIf modStructures.udtSetting.SideArmPoint < 0.0# Then
      FChest = FChest + modStructures.udtSetting.SideArmPoint
      BChest = BChest + Math.Abs(modStructures.udtSetting.SideArmPoint)
    End If
    If modStructures.udtSetting.SideHipPoint = 0.0# Then
    ElseIf modStructures.udtSetting.SideHipPoint > 0.0# Then
      FHip = FHip + modStructures.udtSetting.SideHipPoint
      BHip = BHip - modStructures.udtSetting.SideHipPoint
    ElseIf modStructures.udtSetting.SideHipPoint < 0.0# Then
      FHip = FHip + modStructures.udtSetting.SideHipPoint
      BHip = BHip + Math.Abs(modStructures.udtSetting.SideHipPoint)
    End If
    ' Example: front chest 10, front hip 10.5, back chest 9 and back hip 9.5 take every value from
    ' the hips, giving 10.5 and 9.5. Equal front values copy chest into hip.
    If FChest > FHip Then
      FHip = FChest
      BHip = BChest
    ElseIf FHip > FChest Then
      FChest = FHip
      BChest = BHip
    Else
      FHip = FChest
      BHip = BChest
    End If
    modLIBGlobals.gdFrontChest = FChest
    modLIBGlobals.gdBackChest = BChest
    modLIBGlobals.gdFrontHip = FHip
    modLIBGlobals.gdBackHip = BHip
  End Sub
  ''' <summary>
  ''' Returns the back side seam length from the arm depth point to the hip-side point on Y = 0,
  ''' after turning the arm depth about the blade point when the hip side lies further out. It reads
  ''' gdBSlope, gdRAngle and the BWaistDart left by CalcWaistDartAngle. It rewrites the module
  ''' Depth, BChest, FChest, FWaist, BWaist, FHip, BHip, Cb, Fb, Bsw, Blade, Neck, BShHt,
  ''' BladeLevel2, BShldNeck, BShldArm, FSideWaist, FArmDepth, P0, P1 and dAngle, and sets
  ''' gdpBShldPt.
  ''' </summary>
  Friend Function CalcSheathBackSideseam() As Double
    Dim Chest, UnderBust As Double, BustCirConst As Double, WaistConst As Double, HipConst As Double, BodyWidth As Double, ChestDiff As Double

    Depth = modStructures.udtMeas.Cb / 2.0#
    Dim FHt, BHt, BSwidth As Double
    UnderBust = modStructures.udtMeas.UnderBust + 4.0#
    BChest = (UnderBust + BustCirConst) / 4.0#
    ChestDiff = (modStructures.udtMeas.ChestCir + BustCirConst) / 4.0# - BChest
    If ChestDiff < 0.0# Then ChestDiff = 0.0#
    FChest = (modStructures.udtMeas.ChestCir + BustCirConst) / 4.0# + ChestDiff
    FWaist = (modStructures.udtMeas.WaistCir + WaistConst) / 4.0# + 0.375
    BWaist = (modStructures.udtMeas.WaistCir + WaistConst) / 4.0# - 0.375
    FHip = (modStructures.udtMeas.HipCir + HipConst) / 4.0# + 0.5
    BHip = (modStructures.udtMeas.HipCir + HipConst) / 4.0# - 0.5
    BodyWidth = (modStructures.udtMeas.ChestCir + BustCirConst) / 2.0#
    ' Depth equals Cb / 2, so Cb here works out to the measured Cb + 0.375, and Fb to the measured
    ' Cb + 1.375.
    Cb = Depth + 1.0# - modStructures.udtMeas.Cb / 2.0# + modStructures.udtMeas.Cb - 0.625
    Fb = Cb + 1.0#
    Bsw = modStructures.udtMeas.BWidth / 2.0#
    Blade = Bsw - 0.5
    ' Neck width: NeckCir 14 gives (15 / 2 - 1) / 2 = 3.25.
    Neck = ((modStructures.udtMeas.NeckCir + 1.0#) / 2.0# - 1.0#) / 2.0#
    ' Vertical leg of a right triangle with hypotenuse gdBSlope and half the back width as its
    ' base: slope 17 and BWidth 16 give Sqrt(289 - 64) = 15. A slope shorter than half the width
    ' makes Math.Sqrt return NaN.
    BShHt = Math.Sqrt(modLIBGlobals.gdBSlope ^ 2.0# - (modStructures.udtMeas.BWidth / 2.0#) ^ 2.0#)
    ' The blade level is 30% of the way from Depth up to BShHt: BShHt 15 and Depth 8 give 10.1.
    BladeLevel2 = BShHt - ((BShHt - Depth) * 0.7)
    BShldNeck.X = BodyWidth - (Neck - 0.25)
    BShldNeck.Y = Fb
    BShldArm.X = BodyWidth - Bsw
    BShldArm.Y = BShHt
    FSideWaist.X = -(BodyWidth - BWaistDart - BWaist)
    ' Since Depth is Cb / 2, this Y works out to 1.
    FSideWaist.Y = Depth + 1.0# - modStructures.udtMeas.Cb / 2.0#
    FArmDepth.X = -(BodyWidth - BChest)
    FArmDepth.Y = Depth
    modLIBGlobals.gdpBShldPt.X = -(BodyWidth - Bsw)
    modLIBGlobals.gdpBShldPt.Y = BShHt
    LegLength = modCalculations.LINELENGTH(FArmDepth, FSideWaist)
    ' P1 comes from LinePt on the arm-depth-to-side-waist line using gdRAngle. P0 is where the
    ' line from the side waist through P1 meets Y = 0, taken through the hip-side point and
    ' -BodyWidth.
    modCalculations.LinePt(FSideWaist, FArmDepth, LegLength, modLIBGlobals.gdRAngle, P1)
    dpP0.X = -(BodyWidth - (BHip - 1.5))
    dpP0.Y = 0.0#
    dpP1.X = -BodyWidth
    dpP1.Y = 0.0#
    modCalculations.FindInt(dpP0, dpP1, P1, FSideWaist, P0)
    ' If that crossing falls past -BodyWidth, P1 is raised by 0.1 and the crossing is recomputed
    ' once.
    If P0.X < dpP1.X Then
      P1.Y = P1.Y + 0.1
      modCalculations.FindInt(dpP0, dpP1, P1, FSideWaist, P0)
    End If
    dpP0.X = -(BodyWidth - Blade)
    dpP0.Y = BladeLevel2 - modStructures.udtSetting.Armdrop
    ' dAngle is half the angle at the blade point between the side waist and P0. The arm depth is
    ' turned by -dAngle about the blade point only when the hip-side X is more negative than the
    ' arm depth X.
    dAngle = modCalculations.CalcAngle(dpP0, FSideWaist, P0)
    dAngle = dAngle / 2.0#
    dpP0.X = -(BodyWidth - Blade)
    dpP0.Y = BladeLevel2 - modStructures.udtSetting.Armdrop
    LegLength = modCalculations.LINELENGTH(dpP0, FArmDepth)
    If -(BodyWidth - (BHip - 1.5)) < FArmDepth.X Then
      modCalculations.LinePt(dpP0, FArmDepth, LegLength, -dAngle, FArmDepth)
    End If
    dpP0.X = -(BodyWidth - (BHip - 1.5))
    dpP0.Y = 0.0#
    ' The result is the straight distance from the arm depth, moved or not, to the hip side on Y =
    ' 0.
    CalcSheathBackSideseam = modCalculations.LINELENGTH(FArmDepth, dpP0)
  End Function
  ''' <summary>
  ''' Drafts the front bodice side bust dart by closing part of the front waist dart: from the bust
  ''' apex it pivots the side seam below the apex level by the waist dart angle, then settles the
  ''' legs, dart centres and sewing points. It sets its own module state through BustCupAdjustment,
  ''' GetFrontDartPoint, GetChest, GetWaist and CalcWaistDartAngle in that order. Every ByRef point
  ''' is an output; FSideWaist and FArmDepth are recomputed here rather than read.
  ''' </summary>
  Friend Sub CalcBodiceSideBustDart(ByRef WaistLeftDart As modStructures.Point2d, ByRef WaistRightDart As modStructures.Point2d, ByRef SideTop As modStructures.Point2d, ByRef SideBottom As modStructures.Point2d, ByRef FSideWaist As modStructures.Point2d, ByRef FArmDepth As modStructures.Point2d, ByRef SideDartCenter As modStructures.Point2d, ByRef SideDartPt As modStructures.Point2d, ByRef WaistDartCenter As modStructures.Point2d, ByRef WaistDartPt As modStructures.Point2d)
    Dim WaistDartAngle As Double, FWaist As Double
    Dim FUDartPoint As modStructures.Point2d, FLDartPoint As modStructures.Point2d, FrenchTop As modStructures.Point2d, ChestC As modStructures.Point2d
    Dim x, SideDartAngle As Double, xDartLength As Double, TempSideWaist, SideAngle As Double, Vertl As modStructures.Point2d
    Dim SideDartLength
    Dim WaistAngle As Double, Diff As Double
    Dim WaistInt As modStructures.Point2d
    Dim SideBustPoint As modStructures.Point2d
    Dim SideBustOverride As Double
    Dim SideDartOverride As Double


    ' Fills the module BustAdj. It raises BustCur, SideTop and the arm depth point by twice its
    ' value and lengthens the dart legs by half of it.
    BustCupAdjustment(BustAdj)
    ' dpP0 only receives the lower dart point here and is reused as scratch further down.
    GetFrontDartPoint(FUDartPoint, dpP0)
    FSw = modStructures.udtMeas.FWidth / 2.0#
    Chest = FSw - 0.25 + modStructures.udtSetting.FChestWidth
    Depth = modStructures.udtMeas.Cb / 2.0#
    ' GetChest also sets the module FHip used for the side waist below; GetWaist writes the local
    ' FWaist and the module BWaist.
    GetChest(FChest, BChest)
    GetWaist(FWaist, BWaist)
    Cwd = modStructures.udtMeas.BraBustPt
    ' The side waist starts at the hip quarter less 1.5, with Y = 1 because Depth is Cb / 2; X is
    ' negated a few lines down, so FHip 10 gives -8.5.
    FSideWaist.X = FHip - 1.5
    FSideWaist.Y = Depth + 1.0# - modStructures.udtMeas.Cb / 2.0#
    Dim BustCur As modStructures.Point2d
    BustCur.X = -Chest
    ' The bust level is midway between Depth and Cf, moved by FChestLevel, Armdrop and twice
    ' BustAdj: Cf 14, Depth 8, FChestLevel 0, Armdrop 0.5 and BustAdj 0.375 give 11 + 0.75 - 0.5 =
    ' 11.25.
    BustCur.Y = (modStructures.udtMeas.Cf - Depth) / 2.0# + Depth + modStructures.udtSetting.FChestLevel - modStructures.udtSetting.Armdrop + (BustAdj * 2.0#)
    FArmDepth.X = -FChest
    FArmDepth.Y = Depth
    FSideWaist.X = -FSideWaist.X
    FSideWaist.Y = FSideWaist.Y
    ' This rewrites the module Cwd, DartLength, FChest, Depth and others. FArmDepth has already
    ' taken the earlier FChest, while the LocatePtArc call below uses the new Cwd.
    CalcWaistDartAngle(WaistLeftDart, WaistRightDart, WaistDartAngle)
    ' Only part of the waist dart moves to the side: half for FDarts 1 to 3, and half for any
    ' other FDarts unless WaistFit is 1, in which case the whole angle is used.
    Select Case modStructures.udtStyle.FDarts
      Case 1, 2, 3
        WaistDartAngle = WaistDartAngle / 2.0#
      Case Else
        If modStructures.udtStyle.WaistFit <> 1 Then WaistDartAngle = WaistDartAngle / 2.0#
    End Select
    ' When the left leg lands right of the right leg, it is moved to 0.125 left of it.
    If WaistLeftDart.X > WaistRightDart.X Then WaistLeftDart.X = WaistRightDart.X - 0.125
    dpP1.X = FSideWaist.X + 0.25
    dpP1.Y = FSideWaist.Y
    ' The side waist is refitted with LocatePtArc from WaistLeftDart, a helper point 0.25 to its
    ' right, and FWaist - Cwd, the front waist left after the centre-front span: 7.5 - 3.875 =
    ' 3.625.
    modFunctionCalls.LocatePtArc(WaistLeftDart, dpP1, FSideWaist, FWaist - Cwd, FSideWaist)
    dpP1.X = FUDartPoint.X - 1.0#
    dpP1.Y = FUDartPoint.Y
    ' SideTop is where the side seam from FArmDepth to FSideWaist crosses the horizontal through
    ' the apex; dpP1 is 1 unit left of the apex at the same Y.
    modCalculations.FindInt(FArmDepth, FSideWaist, FUDartPoint, dpP1, SideTop)
    DartLength = modCalculations.LINELENGTH(FUDartPoint, SideTop)
    ' SideBottom, WaistLeftDart and FSideWaist are all turned by WaistDartAngle about the apex, so
    ' the waist dart partly closes and the same angle opens between SideTop and SideBottom.
    modCalculations.LinePt(FUDartPoint, SideTop, DartLength, WaistDartAngle, SideBottom)
    LegLength = modCalculations.LINELENGTH(WaistLeftDart, FUDartPoint)
    modCalculations.LinePt(FUDartPoint, WaistLeftDart, LegLength, WaistDartAngle, WaistLeftDart)
    LegLength = modCalculations.LINELENGTH(FSideWaist, FUDartPoint)
    modCalculations.LinePt(FUDartPoint, FSideWaist, LegLength, WaistDartAngle, FSideWaist)
    ' The bust cup adjustment raises the top leg by 2 x BustAdj and lengthens both legs by BustAdj
    ' / 2; BustAdj 0.375 gives 0.75 and 0.1875.
    SideTop.Y = SideTop.Y + (BustAdj * 2.0#)
    modCalculations.Locate(FUDartPoint, SideTop, DartLength + (BustAdj / 2.0#), SideTop)
    modCalculations.Locate(FUDartPoint, SideBottom, DartLength + (BustAdj / 2.0#), SideBottom)
    ' The arm depth, raised by 2 x BustAdj, is turned by the full dart angle to give P0.
    ' SideBottom then moves to where the apex-to-SideBottom leg meets the new lower side seam from
    ' P0 to FSideWaist.
    dAngle = modCalculations.CalcAngle(FUDartPoint, SideTop, SideBottom)
    dpP0.X = FArmDepth.X
    dpP0.Y = FArmDepth.Y + BustAdj * 2.0#
    LegLength = modCalculations.LINELENGTH(dpP0, FUDartPoint)
    modCalculations.LinePt(FUDartPoint, dpP0, LegLength, dAngle, P0)
    modCalculations.FindInt(FUDartPoint, SideBottom, P0, FSideWaist, SideBottom)
    ' With a nonzero DartOverride, INCHtoRAD turns twice the override, measured with FUDartPoint
    ' and BustCur, into an angle, and SideTop is turned by minus that angle.
    If modStructures.udtSetting.DartOverride <> 0.0# Then
      SideDartOverride = modCalculations.INCHtoRAD(FUDartPoint, BustCur, modStructures.udtSetting.DartOverride * 2.0#)
      LegLength = modCalculations.LINELENGTH(FUDartPoint, SideTop)
      modCalculations.LinePt(FUDartPoint, SideTop, LegLength, -SideDartOverride, SideTop)
    End If
    ' The top leg is set to the bottom leg's length, so both legs have equal length.
    LegLength = modCalculations.LINELENGTH(FUDartPoint, SideBottom)
    modCalculations.Locate(FUDartPoint, SideTop, LegLength, SideTop)
    ' FDarts 7 keeps the dart angle but moves SideBottom to 2 from the side waist, or half the
    ' span when the span is under 2, then rebuilds SideTop from it by the same angle. A span of 3
    ' puts it 2 away; a span of 1.5 puts it 0.75 away.
    If modStructures.udtStyle.FDarts = 7 Then
      SideBottomLength = modCalculations.LINELENGTH(SideBottom, FSideWaist)
      If SideBottomLength < 2.0# Then
        Distance = SideBottomLength / 2.0#
      Else
        Distance = 2.0#
      End If
      SideAngle = modCalculations.CalcAngle(FUDartPoint, SideTop, SideBottom)
      modCalculations.Locate(FSideWaist, SideBottom, Distance, SideBottom)
      LegLength = modCalculations.LINELENGTH(SideBottom, FUDartPoint)
      modCalculations.LinePt(FUDartPoint, SideBottom, LegLength, -SideAngle, SideTop)
    End If
    ' SideTop must stay above SideBottom; if it is lower, it is set 0.125 above.
    If SideTop.Y < SideBottom.Y Then SideTop.Y = SideBottom.Y + 0.125
    ' WaistFit 3 straightens the side below the dart by giving the side waist the X of SideBottom.
    If modStructures.udtStyle.WaistFit = 3 Then FSideWaist.X = SideBottom.X
    SideBottomLength = modCalculations.LINELENGTH(SideBottom, FSideWaist)
    ' For FDarts 4 with less than 2.5 between SideBottom and the side waist, both legs turn by
    ' minus half the dart angle, which moves the dart without changing its width.
    If modStructures.udtStyle.FDarts = 4 Then
      If SideBottomLength < 2.5# Then
        SideAngle = modCalculations.CalcAngle(FUDartPoint, SideTop, SideBottom)
        LegLength = modCalculations.LINELENGTH(FUDartPoint, SideTop)
        modCalculations.LinePt(FUDartPoint, SideTop, LegLength, -(SideAngle / 2.0#), SideTop)
        LegLength = modCalculations.LINELENGTH(FUDartPoint, SideBottom)
        modCalculations.LinePt(FUDartPoint, SideBottom, LegLength, -(SideAngle / 2.0#), SideBottom)
      End If
    End If
    ' The dart centre starts at the midpoint of the legs. It then moves to where the
    ' apex-to-midpoint line meets SideBottom's line turned by pi minus the angle at SideBottom
    ' between the apex and the side waist. The sewing point is UFDartLength along that centre line
    ' from the apex.
    modCalculations.LocateMid(SideTop, SideBottom, SideDartCenter)
    dAngle = modCalculations.CalcAngle(SideBottom, FUDartPoint, FSideWaist)
    LegLength = modCalculations.LINELENGTH(FUDartPoint, SideBottom)
    modCalculations.LinePt(SideBottom, FUDartPoint, LegLength, 3.14159265358979 - dAngle, P4)
    modCalculations.FindInt(FUDartPoint, SideDartCenter, SideBottom, P4, SideDartCenter)
    modCalculations.Locate(FUDartPoint, SideDartCenter, modStructures.udtSetting.UFDartLength, SideDartPt)
    ' The waist dart centre is built the same way, using the centre-front waist (0, 0) as the
    ' reference at WaistRightDart.
    modCalculations.LocateMid(WaistRightDart, WaistLeftDart, WaistDartCenter)
    dpP0.X = 0.0#
    dpP0.Y = 0.0#
    dAngle = modCalculations.CalcAngle(WaistRightDart, FUDartPoint, dpP0)
    LegLength = modCalculations.LINELENGTH(FUDartPoint, WaistRightDart)
    modCalculations.LinePt(WaistRightDart, FUDartPoint, LegLength, 3.14159265358979 - dAngle, P1)
    modCalculations.FindInt(FUDartPoint, WaistDartCenter, WaistRightDart, P1, WaistDartCenter)
    modCalculations.Locate(FUDartPoint, WaistDartCenter, modStructures.udtSetting.UFDartLength, WaistDartPt)
    ' The arm depth, raised by 2 x BustAdj, is moved by Armdrop toward SideTop; with a
    ' DartOverride it is also turned by the same override angle as SideTop.
    dpP0.X = FArmDepth.X
    dpP0.Y = FArmDepth.Y + BustAdj * 2.0#
    modCalculations.Locate(dpP0, SideTop, modStructures.udtSetting.Armdrop, FArmDepth)
    If modStructures.udtSetting.DartOverride <> 0.0# Then
      LegLength = modCalculations.LINELENGTH(FUDartPoint, FArmDepth)
      modCalculations.LinePt(FUDartPoint, FArmDepth, LegLength, -SideDartOverride, FArmDepth)
    End If
  End Sub
  ''' <summary>
  ''' Sheath variant of the side bust dart. The side waist comes from GetFrontSideWaist, BustCur is
  ''' taken from the front shoulder point, and the waist dart angle is always halved. It reads
  ''' gdpFShldPt and publishes side-waist globals through GetFrontSideWaist.
  ''' </summary>
  Friend Sub CalcSheathSideBustDart(ByRef SideTop As modStructures.Point2d, ByRef SideBottom As modStructures.Point2d, ByRef FSideWaist As modStructures.Point2d, ByRef FArmDepth As modStructures.Point2d, ByRef SideDartCenter As modStructures.Point2d, ByRef SideDartPt As modStructures.Point2d)
    Dim WaistDartAngle As Double, FWaist As Double, Cwd As Double, Fcf As Double
    Dim FrenchTop As modStructures.Point2d, ChestC As modStructures.Point2d, FUDartPoint As modStructures.Point2d, FLDartPoint As modStructures.Point2d
    Dim x, SideDartAngle As Double, xDartLength As Double, TempSideWaist, SideAngle As Double
    Dim SideDartLength As Double
    Dim SideBustPoint As modStructures.Point2d
    Dim SideBustOverride As Double
    Dim SideDartOverride As Double
    Dim WaistAngle As Double, Diff As Double
    Dim WaistInt As modStructures.Point2d

    BustCupAdjustment(BustAdj)
    GetFrontDartPoint(FUDartPoint, dpP1)
    GetChest(FChest, BChest)
    GetWaist(FWaist, BWaist)
    GetHip(FHip, BHip)
    ' GetFrontSideWaist also writes gdpFSideWaist, gdFrontWaist and gdpEmpireFSideWaist. It is
    ' called again below to undo the pivoting, so the last call publishes the unpivoted side
    ' waist.
    GetFrontSideWaist(FChest, FWaist, FSideWaist)
    Depth = modStructures.udtMeas.Cb / 2.0#
    FArmDepth.X = -FChest
    FArmDepth.Y = Depth
    Dim BustCur As modStructures.Point2d
    ' BustCur is 0.375 in from the front shoulder X, moved by FChestWidth, and halfway between the
    ' shoulder and arm depth levels plus FChestLevel: a shoulder Y of 16 with Depth 8 gives 12.
    BustCur.X = modLIBGlobals.gdpFShldPt.X + 0.375 - modStructures.udtSetting.FChestWidth
    BustCur.Y = modLIBGlobals.gdpFShldPt.Y - (modLIBGlobals.gdpFShldPt.Y - FArmDepth.Y) / 2.0# + modStructures.udtSetting.FChestLevel
    CalcWaistDartAngle(WaistLeftDart, WaistRightDart, WaistDartAngle)
    WaistDartAngle = WaistDartAngle / 2.0#
    dpP1.X = FUDartPoint.X - 1.0#
    dpP1.Y = FUDartPoint.Y
    ' As in CalcBodiceSideBustDart, SideTop is where the side seam crosses the apex level, and
    ' SideBottom, the waist leg and the side waist are turned by the halved waist dart angle.
    modCalculations.FindInt(FArmDepth, FSideWaist, FUDartPoint, dpP1, SideTop)
    DartLength = modCalculations.LINELENGTH(FUDartPoint, SideTop)
    modCalculations.LinePt(FUDartPoint, SideTop, DartLength, WaistDartAngle, SideBottom)
    LegLength = modCalculations.LINELENGTH(WaistLeftDart, FUDartPoint)
    modCalculations.LinePt(FUDartPoint, WaistLeftDart, LegLength, WaistDartAngle, WaistLeftDart)
    LegLength = modCalculations.LINELENGTH(FSideWaist, FUDartPoint)
    modCalculations.LinePt(FUDartPoint, FSideWaist, LegLength, WaistDartAngle, FSideWaist)
    SideTop.Y = SideTop.Y + (BustAdj * 2.0#)
    modCalculations.Locate(FUDartPoint, SideTop, DartLength + (BustAdj / 2.0#), SideTop)
    modCalculations.Locate(FUDartPoint, SideBottom, DartLength + (BustAdj / 2.0#), SideBottom)
    ' FDarts 7 resets the side waist, places SideBottom halfway between it and the current
    ' SideBottom, and rebuilds SideTop at minus half the previous dart angle.
    If modStructures.udtStyle.FDarts = 7 Then
      GetFrontSideWaist(FChest, FWaist, FSideWaist)
      SideAngle = modCalculations.CalcAngle(FUDartPoint, SideTop, SideBottom)
      modCalculations.LocateMid(FSideWaist, SideBottom, SideBottom)
      LegLength = modCalculations.LINELENGTH(SideBottom, FUDartPoint)
      modCalculations.LinePt(FUDartPoint, SideBottom, LegLength, -(SideAngle / 2.0#), SideTop)
    End If
    ' SideBottom is lowered by the pivoted side waist's Y before GetFrontSideWaist resets the side
    ' waist to its unpivoted point on Y = 0, or to the Empire point for some styles.
    SideBottom.Y = SideBottom.Y - FSideWaist.Y
    GetFrontSideWaist(FChest, FWaist, FSideWaist)
    ' Same lower-seam step as the bodice variant: the raised arm depth turned by the dart angle
    ' gives P0, and SideBottom moves to the leg's crossing with the line from P0 to the side
    ' waist.
    dAngle = modCalculations.CalcAngle(FUDartPoint, SideTop, SideBottom)
    dpP0.X = FArmDepth.X
    dpP0.Y = FArmDepth.Y + BustAdj * 2.0#
    LegLength = modCalculations.LINELENGTH(dpP0, FUDartPoint)
    modCalculations.LinePt(FUDartPoint, dpP0, LegLength, dAngle, P0)
    modCalculations.FindInt(FUDartPoint, SideBottom, P0, FSideWaist, SideBottom)
    If modStructures.udtStyle.WaistFit = 3 Then FSideWaist.X = SideBottom.X
    If modStructures.udtSetting.DartOverride <> 0.0# Then
      SideDartOverride = modCalculations.INCHtoRAD(FUDartPoint, BustCur, modStructures.udtSetting.DartOverride * 2.0#)
      LegLength = modCalculations.LINELENGTH(FUDartPoint, SideTop)
      modCalculations.LinePt(FUDartPoint, SideTop, LegLength, -SideDartOverride, SideTop)
    End If
    LegLength = modCalculations.LINELENGTH(FUDartPoint, SideBottom)
    modCalculations.Locate(FUDartPoint, SideTop, LegLength, SideTop)
    SideDartLength = modCalculations.LINELENGTH(FArmDepth, SideTop)
    SideBottomLength = modCalculations.LINELENGTH(SideBottom, FSideWaist)
    ' When less than 2.5 remains below the dart, both legs turn by minus a quarter of the dart
    ' angle; the bodice variant uses a half, and only for FDarts 4.
    If SideBottomLength < 2.5# Then
      SideAngle = modCalculations.CalcAngle(FUDartPoint, SideTop, SideBottom)
      LegLength = modCalculations.LINELENGTH(FUDartPoint, SideTop)
      modCalculations.LinePt(FUDartPoint, SideTop, LegLength, -(SideAngle / 4.0#), SideTop)
      LegLength = modCalculations.LINELENGTH(FUDartPoint, SideBottom)
      modCalculations.LinePt(FUDartPoint, SideBottom, LegLength, -(SideAngle / 4.0#), SideBottom)
    End If
    ' The dart centre and sewing point use the same fold construction as in
    ' CalcBodiceSideBustDart.
    modCalculations.LocateMid(SideTop, SideBottom, SideDartCenter)
    dAngle = modCalculations.CalcAngle(SideBottom, FUDartPoint, FSideWaist)
    LegLength = modCalculations.LINELENGTH(FUDartPoint, SideBottom)
    modCalculations.LinePt(SideBottom, FUDartPoint, LegLength, 3.14159265358979 - dAngle, P4)
    modCalculations.FindInt(FUDartPoint, SideDartCenter, SideBottom, P4, SideDartCenter)
    modCalculations.Locate(FUDartPoint, SideDartCenter, modStructures.udtSetting.UFDartLength, SideDartPt)
    ' Armdrop moves the arm depth toward SideTop only when it is nonzero; the DartOverride turn is
    ' applied after it.
    If modStructures.udtSetting.Armdrop <> 0.0# Then
      modCalculations.Locate(FArmDepth, SideTop, modStructures.udtSetting.Armdrop, FArmDepth)
    End If

    If modStructures.udtSetting.DartOverride <> 0.0# Then
      LegLength = modCalculations.LINELENGTH(FUDartPoint, FArmDepth)
      modCalculations.LinePt(FUDartPoint, FArmDepth, LegLength, -SideDartOverride, FArmDepth)
    End If
  End Sub
  ''' <summary>
  ''' Corset variant of the side bust dart. Depth is two thirds of Cf, and after the dart is
  ''' pivoted, the side waist is replaced by a point on Y = 0 that is 0.75 in from the front hip,
  ''' which the lower side seam then aims at. It reads the module BWDart from the last
  ''' GetBackDartWidth call and the Cwd left by CalcWaistDartAngle.
  ''' </summary>
  Friend Sub CalcCorsetSideBustDart(ByRef SideTop As modStructures.Point2d, ByRef SideBottom As modStructures.Point2d, ByRef FSideWaist As modStructures.Point2d, ByRef FArmDepth As modStructures.Point2d, ByRef SideDartCenter As modStructures.Point2d, ByRef SideDartPt As modStructures.Point2d)
    Dim WaistDartAngle As Double, FWaist As Double, Fcf As Double
    Dim FUDartPoint As modStructures.Point2d, FLDartPoint As modStructures.Point2d, FrenchTop As modStructures.Point2d, ChestC As modStructures.Point2d
    Dim x, SideDartAngle As Double, xDartLength As Double, TempSideWaist, SideAngle As Double, Vertl As modStructures.Point2d
    Dim SideDartLength As Double
    Dim SideBustPoint As modStructures.Point2d
    Dim SideBustOverride As Double
    Dim SideDartOverride As Double
    Dim WaistAngle As Double, Diff As Double
    Dim Fb As Double, FHt As Double
    Dim WaistInt As modStructures.Point2d
    Dim Chest As Double

    BustCupAdjustment(BustAdj)
    GetFrontDartPoint(FUDartPoint, dpP1)
    GetChest(FChest, BChest)
    GetWaist(FWaist, BWaist)
    GetHip(FHip, BHip)
    ' Cf 15 gives Depth 10. FHt is Depth + 1 - Cb / 2, which is not 1 here because Depth is not Cb
    ' / 2.
    Depth = modStructures.udtMeas.Cf / 3.0# * 2.0#
    FHt = Depth + 1.0# - modStructures.udtMeas.Cb / 2.0#
    ' The side waist X is the body width less the back waist and the module BWDart from the last
    ' GetBackDartWidth call: 19 - 7 - 0.5 = 11.5, negated below.
    FSideWaist.X = modLIBGlobals.gdBodyWidth - BWaist - BWDart
    FSideWaist.Y = FHt - 0.375
    Dim BustCur As modStructures.Point2d
    BustCur.X = -(modStructures.udtMeas.FWidth / 2.0# - 0.25) + modStructures.udtSetting.FChestWidth
    BustCur.Y = (modStructures.udtMeas.Cf - Depth) / 2.0# + Depth + modStructures.udtSetting.FChestLevel + BustAdj * 2.0#
    FArmDepth.X = -FChest
    FArmDepth.Y = Depth
    FSideWaist.X = -FSideWaist.X
    FSideWaist.Y = FSideWaist.Y
    ' CalcWaistDartAngle resets the module Depth to Cb / 2, but FArmDepth.Y already holds the
    ' corset Depth.
    CalcWaistDartAngle(WaistLeftDart, WaistRightDart, WaistDartAngle)
    WaistDartAngle = WaistDartAngle / 2.0#
    dpP1.X = FSideWaist.X + 0.25
    dpP1.Y = FSideWaist.Y
    ' FWaist is the local value from GetWaist, and Cwd is the one left by CalcWaistDartAngle.
    modFunctionCalls.LocatePtArc(WaistLeftDart, dpP1, FSideWaist, FWaist - Cwd, FSideWaist)
    dpP1.X = FUDartPoint.X - 1.0#
    dpP1.Y = FUDartPoint.Y
    modCalculations.FindInt(FArmDepth, FSideWaist, FUDartPoint, dpP1, SideTop)
    DartLength = modCalculations.LINELENGTH(FUDartPoint, SideTop)
    modCalculations.LinePt(FUDartPoint, SideTop, DartLength, WaistDartAngle, SideBottom)
    LegLength = modCalculations.LINELENGTH(WaistLeftDart, FUDartPoint)
    modCalculations.LinePt(FUDartPoint, WaistLeftDart, LegLength, WaistDartAngle, WaistLeftDart)
    LegLength = modCalculations.LINELENGTH(FSideWaist, FUDartPoint)
    modCalculations.LinePt(FUDartPoint, FSideWaist, LegLength, WaistDartAngle, FSideWaist)
    SideTop.Y = SideTop.Y + (BustAdj * 2.0#)
    modCalculations.Locate(FUDartPoint, SideTop, DartLength + (BustAdj / 2.0#), SideTop)
    modCalculations.Locate(FUDartPoint, SideBottom, DartLength + (BustAdj / 2.0#), SideBottom)
    ' SideBottom is lowered by the pivoted side waist's Y, as in the sheath variant.
    SideBottom.Y = SideBottom.Y - FSideWaist.Y
    'Corset
    FSideWaist.X = -(FHip - 0.75)
    ' Together with the line above, the corset side point is (-(FHip - 0.75), 0): FHip 10 gives X
    ' -9.25.
    FSideWaist.Y = 0.0#
    dAngle = modCalculations.CalcAngle(FUDartPoint, SideTop, SideBottom)
    dpP0.X = FArmDepth.X
    dpP0.Y = FArmDepth.Y + BustAdj * 2.0#
    LegLength = modCalculations.LINELENGTH(dpP0, FUDartPoint)
    modCalculations.LinePt(FUDartPoint, dpP0, LegLength, dAngle, P0)
    modCalculations.FindInt(FUDartPoint, SideBottom, P0, FSideWaist, SideBottom)
    If modStructures.udtStyle.WaistFit = 3 Then FSideWaist.X = SideBottom.X
    ' FDarts 4 turns only SideTop, by half of the already halved waist dart angle, which changes
    ' the dart angle by that amount.
    If modStructures.udtStyle.FDarts = 4 Then
      dAngle = WaistDartAngle / 2.0#
      LegLength = modCalculations.LINELENGTH(FUDartPoint, SideTop)
      modCalculations.LinePt(FUDartPoint, SideTop, LegLength, dAngle, SideTop)
    End If
    ' FDarts 7 moves SideBottom halfway toward the side point and rebuilds SideTop at minus the
    ' full previous dart angle.
    If modStructures.udtStyle.FDarts = 7 Then
      SideAngle = modCalculations.CalcAngle(FUDartPoint, SideTop, SideBottom)
      modCalculations.LocateMid(FSideWaist, SideBottom, SideBottom)
      LegLength = modCalculations.LINELENGTH(SideBottom, FUDartPoint)
      modCalculations.LinePt(FUDartPoint, SideBottom, LegLength, -SideAngle, SideTop)
    End If

    If modStructures.udtSetting.DartOverride <> 0.0# Then
      SideDartOverride = modCalculations.INCHtoRAD(FUDartPoint, BustCur, modStructures.udtSetting.DartOverride * 2.0#)
      LegLength = modCalculations.LINELENGTH(FUDartPoint, SideTop)
      modCalculations.LinePt(FUDartPoint, SideTop, LegLength, -SideDartOverride, SideTop)
    End If
    LegLength = modCalculations.LINELENGTH(FUDartPoint, SideBottom)
    modCalculations.Locate(FUDartPoint, SideTop, LegLength, SideTop)
    SideBottomLength = modCalculations.LINELENGTH(SideBottom, FSideWaist)
    ' The quarter-angle shift for a short lower seam matches the sheath variant.
    If SideBottomLength < 2.5# Then
      SideAngle = modCalculations.CalcAngle(FUDartPoint, SideTop, SideBottom)
      LegLength = modCalculations.LINELENGTH(FUDartPoint, SideTop)
      modCalculations.LinePt(FUDartPoint, SideTop, LegLength, -(SideAngle / 4.0#), SideTop)
      LegLength = modCalculations.LINELENGTH(FUDartPoint, SideBottom)
      modCalculations.LinePt(FUDartPoint, SideBottom, LegLength, -(SideAngle / 4.0#), SideBottom)
    End If
    ' From LocateMid1 of the legs onward, the centre and sewing point follow the same fold
    ' construction as the other side bust dart methods.
    SideDartCenter = modCalculations.LocateMid1(SideTop, SideBottom)
    dAngle = modCalculations.CalcAngle(SideBottom, FUDartPoint, FSideWaist)
    LegLength = modCalculations.LINELENGTH(FUDartPoint, SideBottom)
    modCalculations.LinePt(SideBottom, FUDartPoint, LegLength, 3.14159265358979 - dAngle, P4)
    modCalculations.FindInt(FUDartPoint, SideDartCenter, SideBottom, P4, SideDartCenter)
    modCalculations.Locate(FUDartPoint, SideDartCenter, modStructures.udtSetting.UFDartLength, SideDartPt)
    If modStructures.udtSetting.Armdrop <> 0.0# Then
      modCalculations.Locate(FArmDepth, SideTop, modStructures.udtSetting.Armdrop, FArmDepth)
    End If

    If modStructures.udtSetting.DartOverride <> 0.0# Then
      LegLength = modCalculations.LINELENGTH(FUDartPoint, FArmDepth)
      modCalculations.LinePt(FUDartPoint, FArmDepth, LegLength, -SideDartOverride, FArmDepth)
    End If
  End Sub
  ''' <summary>
  ''' Builds the mirrored other half of an asymmetric sheath front and a French dart on it. The
  ''' input points are mirrored across X = 0. The mirrored armscye bottom, arm middle, arm depth,
  ''' side waist and apex are then turned by -SideDartAngle about the original apex FUDartPoint.
  ''' FrenchTop is SideTop turned by SideDartAngle about the moved mirrored apex, and FrenchBottom
  ''' is FrenchTop turned by that angle again, so the two lie SideDartAngle apart at that apex.
  ''' </summary>
  Friend Sub CalcSheathAsymmetricDarts(SideTop As modStructures.Point2d, SideBottom As modStructures.Point2d, FUDartPoint As modStructures.Point2d, SideDartAngle As Double, FArmDepth As modStructures.Point2d, FSideWaist As modStructures.Point2d, ArmscyeBottom As modStructures.Point2d, LArmMid As modStructures.Point2d, ByRef FrenchTop As modStructures.Point2d, ByRef FrenchBottom As modStructures.Point2d, ByRef RArmscyeBottom As modStructures.Point2d, ByRef RLArmMid As modStructures.Point2d, ByRef RFArmDepth As modStructures.Point2d, ByRef RFSideWaist As modStructures.Point2d, ByRef RFUDartpoint As modStructures.Point2d)
    Dim RSideTop As modStructures.Point2d, RSideBottom As modStructures.Point2d

    RFUDartpoint.X = -FUDartPoint.X
    RFUDartpoint.Y = FUDartPoint.Y
    RSideTop.X = -SideTop.X
    RSideTop.Y = SideTop.Y
    RSideBottom.X = -SideBottom.X
    RSideBottom.Y = SideBottom.Y
    RArmscyeBottom.X = -ArmscyeBottom.X
    RArmscyeBottom.Y = ArmscyeBottom.Y
    RLArmMid.X = -LArmMid.X
    RLArmMid.Y = LArmMid.Y
    RFArmDepth.X = -FArmDepth.X
    RFArmDepth.Y = FArmDepth.Y
    RFSideWaist.X = -FSideWaist.X
    RFSideWaist.Y = FSideWaist.Y
    ' Each LegLength is the point's distance from FUDartPoint before the turn, and it is passed
    ' with the angle so the point keeps that distance.
    LegLength = modCalculations.LINELENGTH(RArmscyeBottom, FUDartPoint)
    modCalculations.LinePt(FUDartPoint, RArmscyeBottom, LegLength, -SideDartAngle, RArmscyeBottom)
    LegLength = modCalculations.LINELENGTH(RLArmMid, FUDartPoint)
    modCalculations.LinePt(FUDartPoint, RLArmMid, LegLength, -SideDartAngle, RLArmMid)
    LegLength = modCalculations.LINELENGTH(RFArmDepth, FUDartPoint)
    modCalculations.LinePt(FUDartPoint, RFArmDepth, LegLength, -SideDartAngle, RFArmDepth)
    LegLength = modCalculations.LINELENGTH(RFSideWaist, FUDartPoint)
    modCalculations.LinePt(FUDartPoint, RFSideWaist, LegLength, -SideDartAngle, RFSideWaist)
    LegLength = modCalculations.LINELENGTH(RFUDartpoint, FUDartPoint)
    modCalculations.LinePt(FUDartPoint, RFUDartpoint, LegLength, -SideDartAngle, RFUDartpoint)
    LegLength = modCalculations.LINELENGTH(SideTop, RFUDartpoint)
    modCalculations.LinePt(RFUDartpoint, SideTop, LegLength, SideDartAngle, FrenchTop)
    LegLength = modCalculations.LINELENGTH(FrenchTop, RFUDartpoint)
    modCalculations.LinePt(RFUDartpoint, FrenchTop, LegLength, SideDartAngle, FrenchBottom)
  End Sub
  ''' <summary>
  ''' Makes two darts that meet at centre front, one from the left apex and one from its mirror.
  ''' CfInt is where the centre-front line X = 0, from (0, Cf) to (0, 0), meets the line from the
  ''' mirrored apex to FSideWaist. About the left apex, CfInt and FSideWaist are turned by
  ''' -SideDartAngle to give LeftDartLeg and FrenchTop. About the mirrored apex, RFSideWaist, CfInt
  ''' and FSideWaist are turned by +SideDartAngle to give RFSideWaist, RightDartLeg and
  ''' FrenchBottom.
  ''' </summary>
  Friend Sub CalcIntersectingFrontDarts(SideTop As modStructures.Point2d, SideBottom As modStructures.Point2d, FUDartPoint As modStructures.Point2d, SideDartAngle As Double, FSideWaist As modStructures.Point2d, ByRef FrenchTop As modStructures.Point2d, ByRef FrenchBottom As modStructures.Point2d, ByRef RFSideWaist As modStructures.Point2d, ByRef LeftDartLeg As modStructures.Point2d, ByRef RightDartLeg As modStructures.Point2d, ByRef CfInt As modStructures.Point2d)
    Dim RSideTop As modStructures.Point2d, RSideBottom As modStructures.Point2d, RFUDartPoint As modStructures.Point2d
    Dim Cf4 As modStructures.Point2d, Cf5 As modStructures.Point2d

    Cf4.X = 0.0#
    Cf4.Y = modStructures.udtMeas.Cf
    Cf5.X = 0.0#
    Cf5.Y = 0.0#
    RFUDartPoint.X = -FUDartPoint.X
    RFUDartPoint.Y = FUDartPoint.Y
    RSideTop.X = -SideTop.X
    RSideTop.Y = SideTop.Y
    RSideBottom.X = -SideBottom.X
    RSideBottom.Y = SideBottom.Y
    RFSideWaist.X = -FSideWaist.X
    RFSideWaist.Y = FSideWaist.Y
    modCalculations.FindInt(Cf4, Cf5, RFUDartPoint, FSideWaist, CfInt)
    LegLength = modCalculations.LINELENGTH(CfInt, FUDartPoint)
    modCalculations.LinePt(FUDartPoint, CfInt, LegLength, -SideDartAngle, LeftDartLeg)
    LegLength = modCalculations.LINELENGTH(FSideWaist, FUDartPoint)
    modCalculations.LinePt(FUDartPoint, FSideWaist, LegLength, -SideDartAngle, FrenchTop)
    LegLength = modCalculations.LINELENGTH(RFSideWaist, RFUDartPoint)
    modCalculations.LinePt(RFUDartPoint, RFSideWaist, LegLength, SideDartAngle, RFSideWaist)
    LegLength = modCalculations.LINELENGTH(CfInt, RFUDartPoint)
    modCalculations.LinePt(RFUDartPoint, CfInt, LegLength, SideDartAngle, RightDartLeg)
    LegLength = modCalculations.LINELENGTH(FSideWaist, RFUDartPoint)
    modCalculations.LinePt(RFUDartPoint, FSideWaist, LegLength, SideDartAngle, FrenchBottom)
  End Sub
  ''' <summary>
  ''' The back arm depth is placed gdFSideseamLength from BSideWaist in the direction of its current
  ''' position, giving the back side seam the front seam's length, and is then published to
  ''' gdpBArmDepth. BSideWaist is a by-value copy; BArmDepth is both input and output.
  ''' </summary>
  Friend Sub CalcBackArmDepth(gdFSideseamLength As Double, BSideWaist As modStructures.Point2d, ByRef BArmDepth As modStructures.Point2d)
    modCalculations.Locate(BSideWaist, BArmDepth, gdFSideseamLength, BArmDepth)
    modLIBGlobals.gdpBArmDepth.X = BArmDepth.X
    modLIBGlobals.gdpBArmDepth.Y = BArmDepth.Y
  End Sub

  ''' <summary>
  ''' Finds the horizontal width at P0, the point CfNeck.Y from the neck toward the hem; neck (0,
  ''' 16) and hem (0, -10) give (0, 0). A horizontal line through P0 meets the side seam from
  ''' FArmDepth to SideHem at Int1, and the P0-to-Int1 length goes to gdFWaistLength.
  ''' </summary>
  Friend Sub MeasureFrontWaistline(ByRef CfNeck As modStructures.Point2d, ByRef CfHem As modStructures.Point2d, ByRef FArmDepth As modStructures.Point2d, ByRef SideHem As modStructures.Point2d)
    modCalculations.Locate(CfNeck, CfHem, CfNeck.Y, P0)
    dpP0.X = P0.X - 1.0#
    dpP0.Y = P0.Y
    modCalculations.FindInt(dpP0, P0, FArmDepth, SideHem, Int1)
    modLIBGlobals.gdFWaistLength = modCalculations.LINELENGTH(P0, Int1)
  End Sub

  ''' <summary>
  ''' Back counterpart: the helper point lies 1 unit to the right, and the width goes to
  ''' gdBWaistLength. P0, dpP0 and Int1 are module scratch fields shared with other methods.
  ''' </summary>
  Friend Sub MeasureBackWaistline(ByRef CbNeck As modStructures.Point2d, ByRef CbHem As modStructures.Point2d, ByRef gdpBArmDepth As modStructures.Point2d, ByRef BSideHem As modStructures.Point2d)
    modCalculations.Locate(CbNeck, CbHem, CbNeck.Y, P0)
    dpP0.X = P0.X + 1.0#
    dpP0.Y = P0.Y
    modCalculations.FindInt(dpP0, P0, gdpBArmDepth, BSideHem, Int1)
    modLIBGlobals.gdBWaistLength = modCalculations.LINELENGTH(P0, Int1)
  End Sub

  ''' <summary>
  ''' Front bust dart apex and lower dart end. Body side 0 puts the apex at -BustPoint / 2 and side
  ''' 1 at +BustPoint / 2; any other side leaves both points unchanged. The lower end lies straight
  ''' below the apex at -LFDartLength.
  ''' </summary>
  Friend Sub GetFrontDartPoint(ByRef FUDartPoint As modStructures.Point2d, ByRef FLDartPoint As modStructures.Point2d)
    Dim BustAdj As Double

    BustCupAdjustment(BustAdj)
    Select Case modLIBGlobals.giFBodySide
      Case 0
        FUDartPoint.X = -(modStructures.udtMeas.BustPoint / 2.0#)
        ' Apex height: Cf 14, BustDepth 9 and BustAdj 0.375 give 14 + 2.75 - 9 + 0.375 = 8.125.
        ' BustAdj is a local, so the module field is not touched.
        FUDartPoint.Y = modStructures.udtMeas.Cf + 2.75 - modStructures.udtMeas.BustDepth + BustAdj
        FLDartPoint.X = FUDartPoint.X
        FLDartPoint.Y = -(modStructures.udtSetting.LFDartLength)
      Case 1
        FUDartPoint.X = modStructures.udtMeas.BustPoint / 2.0#
        FUDartPoint.Y = modStructures.udtMeas.Cf + 2.75 - modStructures.udtMeas.BustDepth + BustAdj
        FLDartPoint.X = FUDartPoint.X
        FLDartPoint.Y = -(modStructures.udtSetting.LFDartLength)
    End Select
  End Sub
  ''' <summary>
  ''' Bra variant of the apex: X is the full BraBustPt left of centre front, with no halving or side
  ''' mirroring; Y uses the same formula as GetFrontDartPoint.
  ''' </summary>
  Friend Sub GetFrontBraDartPoint(ByRef FUDartPoint As modStructures.Point2d)
    Dim BustAdj As Double

    BustCupAdjustment(BustAdj)
    FUDartPoint.X = -modStructures.udtMeas.BraBustPt
    FUDartPoint.Y = modStructures.udtMeas.Cf + 2.75 - modStructures.udtMeas.BustDepth + BustAdj
  End Sub
  ''' <summary>
  ''' Back torso dart apex and lower end, with X set by body side and dart spacing. GetWaist and
  ''' GetHip are called for BWaist and BHip. The local FChest receives their front values and is
  ''' discarded, but those calls still publish waist, chest and hip globals, and GetHip overwrites
  ''' the module FChest and BChest.
  ''' </summary>
  Friend Sub GetBackDartPoint(ByRef BUDartPoint As modStructures.Point2d, ByRef BLDartPoint As modStructures.Point2d)
    Dim FChest, FWaist, BWaist, FHip, BHip, Cb, Fcf, DartDistance, Sbust As Double
    FChest = 0.0#

    GetWaist(FChest, BWaist)
    FChest = 0.0#
    GetHip(FChest, BHip)
    ' Cb is half the measured Cb and Fcf works out to 1, so the apex Y is Cb / 2 - 1 -
    ' UBDartLength: Cb 16 and UBDartLength 2 give 5.
    Cb = modStructures.udtMeas.Cb / 2.0#
    Fcf = Cb + 1.0# - modStructures.udtMeas.Cb / 2.0#
    ' DartDistance shares out the difference between BHip less 1.5 and BWaist. For ULength 2 it is
    ' halved when there are darts; other lengths divide by the dart count. BHip 10, BWaist 7 and
    ' two darts give 0.75. With no darts outside ULength 2 the division is by zero, but
    ' DartDistance is then not used.
    If modStructures.udtStyle.ULength = 2 Then
      If modStructures.udtStyle.NumBTorsoDarts > 0 Then
        DartDistance = (BHip - 1.5 - BWaist) / 2.0#
      Else
        DartDistance = 0.0#
      End If
    Else
      DartDistance = (BHip - 1.5 - BWaist) / modStructures.udtStyle.NumBTorsoDarts
    End If
    ' With darts, the apex also moves by half a DartDistance: side 0 gives -(gdBodyWidth -
    ' BTorsoDartPosition - 0.375) for the example, and side 1 adds the offsets instead.
    If modStructures.udtStyle.NumBTorsoDarts > 0 Then
      Select Case modLIBGlobals.giBBodySide
        Case 0
          BUDartPoint.X = -(modLIBGlobals.gdBodyWidth - modStructures.udtSetting.BTorsoDartPosition - DartDistance / 2.0#)
          BUDartPoint.Y = Cb - Fcf - modStructures.udtSetting.UBDartLength
          BLDartPoint.X = BUDartPoint.X
          BLDartPoint.Y = -(modStructures.udtSetting.LBDartLength)
        Case 1
          BUDartPoint.X = -(modLIBGlobals.gdBodyWidth + modStructures.udtSetting.BTorsoDartPosition + DartDistance / 2.0#)
          BUDartPoint.Y = Cb - Fcf - modStructures.udtSetting.UBDartLength
          BLDartPoint.X = BUDartPoint.X
          BLDartPoint.Y = -(modStructures.udtSetting.LBDartLength)
      End Select
    Else
      Select Case modLIBGlobals.giBBodySide
        Case 0
          BUDartPoint.X = -(modLIBGlobals.gdBodyWidth - modStructures.udtSetting.BTorsoDartPosition)
          BUDartPoint.Y = Cb - Fcf - modStructures.udtSetting.UBDartLength
          BLDartPoint.X = BUDartPoint.X
          BLDartPoint.Y = -(modStructures.udtSetting.LBDartLength)
        Case 1
          BUDartPoint.X = -(modLIBGlobals.gdBodyWidth + modStructures.udtSetting.BTorsoDartPosition)
          BUDartPoint.Y = Cb - Fcf - modStructures.udtSetting.UBDartLength
          BLDartPoint.X = BUDartPoint.X
          BLDartPoint.Y = -(modStructures.udtSetting.LBDartLength)
      End Select
    End If
    modLIBGlobals.gdBWaistLength = modLIBGlobals.gdBWaistLength
  End Sub
  ''' <summary>
  ''' Sets the front side waist X from WaistFit (1 uses the waist, 2 the waist + 0.5, 3 the chest;
  ''' other values keep the caller's X), puts it on Y = 0 and records the matching gdFrontWaist. It
  ''' also sets the module FArmDepth, derives the front Empire side waist and publishes
  ''' gdpFSideWaist.
  ''' </summary>
  Friend Sub GetFrontSideWaist(FChest As Double, FWaist As Double, ByRef FSideWaist As modStructures.Point2d)
    FArmDepth.X = -FChest
    FArmDepth.Y = modStructures.udtMeas.Cb / 2.0#
    Select Case modStructures.udtStyle.WaistFit
      Case 1
        FSideWaist.X = -FWaist
        modLIBGlobals.gdFrontWaist = FWaist
      Case 2
        FSideWaist.X = -(FWaist + 0.5)
        modLIBGlobals.gdFrontWaist = FWaist + 0.5
      Case 3
        FSideWaist.X = -FChest
        modLIBGlobals.gdFrontWaist = FChest
    End Select
    FSideWaist.Y = 0.0#
    ' FinLength is passed to GetDressWaistLength, then used as the distance from the side waist
    ' toward the arm depth and as the Empire point's Y, which is forced to FinLength afterwards.
    modSheathHemlineShapes.GetDressWaistLength(FinLength, FinLength, 0.0#)
    modCalculations.Locate(FSideWaist, FArmDepth, FinLength, modLIBGlobals.gdpEmpireFSideWaist)
    modLIBGlobals.gdpEmpireFSideWaist.Y = FinLength
    ' Leotards and bodysuits (type 11) and bikinis (type 12) take the Empire point as the side
    ' waist; other type 12 styles copy the side waist X into the Empire point instead. Other cases
    ' leave both as computed.
    Select Case modLIBGlobals.giGarmentType
      Case 11 'Leotard
        Select Case modStructures.udtStyleText.UStyle
          Case "Leotard", "Bodysuit"
            FSideWaist.X = modLIBGlobals.gdpEmpireFSideWaist.X
            FSideWaist.Y = modLIBGlobals.gdpEmpireFSideWaist.Y
        End Select
      Case 12 'Swimwear
        If modStructures.udtStyleText.UStyle = "Bikini" Then
          FSideWaist.X = modLIBGlobals.gdpEmpireFSideWaist.X
          FSideWaist.Y = modLIBGlobals.gdpEmpireFSideWaist.Y
        Else
          modLIBGlobals.gdpEmpireFSideWaist.X = FSideWaist.X
        End If
    End Select
    modLIBGlobals.gdpFSideWaist.X = FSideWaist.X
    modLIBGlobals.gdpFSideWaist.Y = FSideWaist.Y
  End Sub
  ''' <summary>
  ''' Back counterpart of GetFrontSideWaist, with X measured in from -gdBodyWidth: gdBodyWidth 19
  ''' and BWaist 7 give -12 for WaistFit 1 and -11.5 for WaistFit 2. It publishes gdBackWaist,
  ''' gdpEmpireBSideWaist and gdpBSideWaist and sets the module BArmDepth.
  ''' </summary>
  Friend Sub GetBackSideWaist(BChest As Double, BWaist As Double, ByRef BSideWaist As modStructures.Point2d)
    BArmDepth.X = -(modLIBGlobals.gdBodyWidth - BChest)
    BArmDepth.Y = modStructures.udtMeas.Cb / 2.0#
    Select Case modStructures.udtStyle.WaistFit
      Case 1
        BSideWaist.X = -(modLIBGlobals.gdBodyWidth - BWaist)
        modLIBGlobals.gdBackWaist = BWaist
      Case 2
        BSideWaist.X = -(modLIBGlobals.gdBodyWidth - (BWaist + 0.5))
        modLIBGlobals.gdBackWaist = BWaist + 0.5
      Case 3
        BSideWaist.X = -(modLIBGlobals.gdBodyWidth - BChest)
        modLIBGlobals.gdBackWaist = BChest
    End Select
    BSideWaist.Y = 0.0#
    modSheathHemlineShapes.GetDressWaistLength(FinLength, FinLength, 0.0#)
    modCalculations.Locate(BSideWaist, BArmDepth, FinLength, modLIBGlobals.gdpEmpireBSideWaist)
    modLIBGlobals.gdpEmpireBSideWaist.Y = FinLength
    Select Case modLIBGlobals.giGarmentType
      Case 11 'Leotard
        Select Case modStructures.udtStyleText.UStyle
          Case "Leotard", "Bodysuit"
            BSideWaist.X = modLIBGlobals.gdpEmpireBSideWaist.X
            BSideWaist.Y = modLIBGlobals.gdpEmpireBSideWaist.Y
        End Select
      Case 12 'Swimwear
        If modStructures.udtStyleText.UStyle = "Bikini" Then
          BSideWaist.X = modLIBGlobals.gdpEmpireBSideWaist.X
          BSideWaist.Y = modLIBGlobals.gdpEmpireBSideWaist.Y
        Else
          modLIBGlobals.gdpEmpireBSideWaist.X = BSideWaist.X
        End If
    End Select
    modLIBGlobals.gdpBSideWaist.X = BSideWaist.X
    modLIBGlobals.gdpBSideWaist.Y = BSideWaist.Y
  End Sub

  ''' <summary>
  ''' Skirt front side waist on Y = 0. WaistFit 1 uses the waist for ULength 2 or when there are no
  ''' front darts, and otherwise the hip less 1.5; WaistFit 2 uses the waist and WaistFit 3 the
  ''' chest, and other values keep X. Nothing is published, but the module FArmDepth is set.
  ''' </summary>
  Friend Sub GetSkirtFrontSideWaist(FChest As Double, FWaist As Double, FHip As Double, ByRef FSideWaist As modStructures.Point2d)
    FArmDepth.X = -FChest
    FArmDepth.Y = modStructures.udtMeas.Cb / 2.0#
    Select Case modStructures.udtStyle.WaistFit
      Case 1
        If modStructures.udtStyle.ULength = 2 Then
          FSideWaist.X = -(FWaist)
        Else
          If modStructures.udtStyle.FDarts > 0 Then
            FSideWaist.X = -(FHip - 1.5)
          Else
            FSideWaist.X = -(FWaist)
          End If
        End If
      Case 2
        FSideWaist.X = -(FWaist)
      Case 3
        FSideWaist.X = -(FChest)
    End Select
    FSideWaist.Y = 0.0#
  End Sub
  ''' <summary>
  ''' Back skirt counterpart, measured in from -gdBodyWidth and keyed on BDarts: gdBodyWidth 19 and
  ''' BHip 10 with back darts give -(19 - 8.5) = -10.5.
  ''' </summary>
  Friend Sub GetSkirtBackSideWaist(BChest As Double, BWaist As Double, BHip As Double, ByRef BSideWaist As modStructures.Point2d)
    BArmDepth.X = -(modLIBGlobals.gdBodyWidth - BChest)
    BArmDepth.Y = modStructures.udtMeas.Cb / 2.0#
    Select Case modStructures.udtStyle.WaistFit
      Case 1
        If modStructures.udtStyle.ULength = 2 Then
          BSideWaist.X = -(modLIBGlobals.gdBodyWidth - BWaist)
        Else
          If modStructures.udtStyle.BDarts > 0 Then
            BSideWaist.X = -(modLIBGlobals.gdBodyWidth - (BHip - 1.5))
          Else
            BSideWaist.X = -(modLIBGlobals.gdBodyWidth - BWaist)
          End If
        End If
      Case 2
        BSideWaist.X = -(modLIBGlobals.gdBodyWidth - BWaist)
      Case 3
        BSideWaist.X = -(modLIBGlobals.gdBodyWidth - BChest)
    End Select
    BSideWaist.Y = 0.0#
  End Sub
  ''' <summary>
  ''' Front waist and hip quarters for leg styles, chosen by garment type. Type 10 uses GetWaist and
  ''' GetHip, with side offsets and published globals, and also writes the module BWaist, BHip,
  ''' FChest and BChest. Type 6 uses the bare measurements with PantyStretchReduction: WaistCir 28
  ''' and a factor of 0.9 give 6.3. Type 12 bikinis and tankinis add ease with
  ''' PantyStretchReduction; other swim styles and all other types add ease with StretchReduction.
  ''' </summary>
  Friend Sub GetLeotardLegStylesFrontWaistHip(ByRef FWaist As Double, ByRef FHip As Double)
    Select Case modLIBGlobals.giGarmentType
      Case 10 'Biking Shorts
        GetWaist(FWaist, BWaist)
        GetHip(FHip, BHip)
      Case 6 'Panty
        FWaist = (modStructures.udtMeas.WaistCir / 4.0#) * modStructures.udtSetting.PantyStretchReduction
        FHip = (modStructures.udtMeas.HipCir / 4.0#) * modStructures.udtSetting.PantyStretchReduction
      Case 12 'Women Swimming Suit
        Select Case modStructures.udtStyleText.UStyle
          Case "Bikini", "Tankini"
            FWaist = ((modStructures.udtMeas.WaistCir + modStructures.udtSetting.WaistEase) / 4.0#) * modStructures.udtSetting.PantyStretchReduction
            FHip = ((modStructures.udtMeas.HipCir + modStructures.udtSetting.HipEase) / 4.0#) * modStructures.udtSetting.PantyStretchReduction
          Case Else
            FWaist = ((modStructures.udtMeas.WaistCir + modStructures.udtSetting.WaistEase) / 4.0#) * modStructures.udtSetting.StretchReduction
            FHip = ((modStructures.udtMeas.HipCir + modStructures.udtSetting.HipEase) / 4.0#) * modStructures.udtSetting.StretchReduction
        End Select
      Case Else
        FWaist = ((modStructures.udtMeas.WaistCir + modStructures.udtSetting.WaistEase) / 4.0#) * modStructures.udtSetting.StretchReduction
        FHip = ((modStructures.udtMeas.HipCir + modStructures.udtSetting.HipEase) / 4.0#) * modStructures.udtSetting.StretchReduction
    End Select
  End Sub
  ''' <summary>
  ''' Back counterpart of GetLeotardLegStylesFrontWaistHip with the same cases; for type 10 the
  ''' front values go to the module FWaist and FHip.
  ''' </summary>
  Friend Sub GetLeotardLegStylesBackWaistHip(ByRef BWaist As Double, ByRef BHip As Double)
    Select Case modLIBGlobals.giGarmentType
      Case 10 'Biking Shorts
        GetWaist(FWaist, BWaist)
        GetHip(FHip, BHip)
      Case 6 'Panty
        BWaist = (modStructures.udtMeas.WaistCir / 4.0#) * modStructures.udtSetting.PantyStretchReduction
        BHip = (modStructures.udtMeas.HipCir / 4.0#) * modStructures.udtSetting.PantyStretchReduction
      Case 12 'Women Swimming Suit
        Select Case modStructures.udtStyleText.UStyle
          Case "Bikini", "Tankini"
            BWaist = ((modStructures.udtMeas.WaistCir + modStructures.udtSetting.WaistEase) / 4.0#) * modStructures.udtSetting.PantyStretchReduction
            BHip = ((modStructures.udtMeas.HipCir + modStructures.udtSetting.HipEase) / 4.0#) * modStructures.udtSetting.PantyStretchReduction
          Case Else
            BWaist = ((modStructures.udtMeas.WaistCir + modStructures.udtSetting.WaistEase) / 4.0#) * modStructures.udtSetting.StretchReduction
            BHip = ((modStructures.udtMeas.HipCir + modStructures.udtSetting.HipEase) / 4.0#) * modStructures.udtSetting.StretchReduction
        End Select
      Case Else
        BWaist = ((modStructures.udtMeas.WaistCir + modStructures.udtSetting.WaistEase) / 4.0#) * modStructures.udtSetting.StretchReduction
        BHip = ((modStructures.udtMeas.HipCir + modStructures.udtSetting.HipEase) / 4.0#) * modStructures.udtSetting.StretchReduction
    End Select
  End Sub
  ''' <summary>
  ''' Module holder for the last front dart width: GetFrontDartWidth writes and returns it, and
  ''' CalcEmpireFrontDarts assigns it and then reads it.
  ''' </summary>
  Dim FWDart As Double
  ''' <summary>
  ''' Splits the front hip-to-waist difference over NumFTorsoDarts darts; WaistFit 2 keeps 1.0 of
  ''' the hip at the side and other fits keep 1.5. FHip 10, FWaist 7.5 and two darts give 0.5, or
  ''' 0.75 for WaistFit 2. Zero darts give 0, and counts outside 0 to 4 leave FWDart as it was, so
  ''' the previous width is returned. A waist wider than the hip less that allowance gives a
  ''' negative width.
  ''' </summary>
  Friend Function GetFrontDartWidth(FWaist As Double, FHip As Double) As Double
    Select Case modStructures.udtStyle.WaistFit
      Case 2
        Select Case modStructures.udtStyle.NumFTorsoDarts
          Case 0
            FWDart = 0.0#
          Case 1
            FWDart = FHip - 1.0# - FWaist
          Case 2
            FWDart = (FHip - 1.0# - FWaist) / 2.0#
          Case 3
            FWDart = (FHip - 1.0# - FWaist) / 3.0#
          Case 4
            FWDart = (FHip - 1.0# - FWaist) / 4.0#
        End Select
      Case Else
        Select Case modStructures.udtStyle.NumFTorsoDarts
          Case 0
            FWDart = 0.0#
          Case 1
            FWDart = (FHip - 1.5) - FWaist
          Case 2
            FWDart = (FHip - 1.5 - FWaist) / 2.0#
          Case 3
            FWDart = (FHip - 1.5 - FWaist) / 3.0#
          Case 4
            FWDart = (FHip - 1.5 - FWaist) / 4.0#
        End Select
    End Select
    GetFrontDartWidth = FWDart
  End Function
  ''' <summary>
  ''' Back counterpart that writes the module BWDart, which CalcCorsetSideBustDart reads later. The
  ''' same 1.0 or 1.5 allowance and division by dart count apply, and counts outside 0 to 4 return
  ''' the previous BWDart.
  ''' </summary>
  Friend Function GetBackDartWidth(BWaist As Double, BHip As Double) As Double
    Select Case modStructures.udtStyle.WaistFit
      Case 2
        Select Case modStructures.udtStyle.NumBTorsoDarts
          Case 0
            BWDart = 0.0#
          Case 1
            BWDart = BHip - 1.0# - BWaist
          Case 2
            BWDart = (BHip - 1.0# - BWaist) / 2.0#
          Case 3
            BWDart = (BHip - 1.0# - BWaist) / 3.0#
          Case 4
            BWDart = (BHip - 1.0# - BWaist) / 4.0#
        End Select
      Case Else
        Select Case modStructures.udtStyle.NumBTorsoDarts
          Case 0
            BWDart = 0.0#
          Case 1
            BWDart = (BHip - 1.5) - BWaist
          Case 2
            BWDart = (BHip - 1.5 - BWaist) / 2.0#
          Case 3
            BWDart = (BHip - 1.5 - BWaist) / 3.0#
          Case 4
            BWDart = (BHip - 1.5 - BWaist) / 4.0#
        End Select
    End Select
    GetBackDartWidth = BWDart
  End Function

  ''' <summary>
  ''' Returns 1 or 0. For swimwear (type 12), bikinis and tankinis return 0; maillots return 0 for
  ''' ULength 1 or 2 or for One Shoulder and Ballerina bodices, and otherwise return 1 only when
  ''' BNeckDepth is at most Cb - 4. Other garment types apply the same cascade to bodysuits and
  ''' leotards after the listed back necklines return 0. Any case that assigns nothing returns the
  ''' Integer default 0.
  ''' </summary>
  Friend Function GetCbIndent() As Integer
    Select Case modLIBGlobals.giGarmentType
      Case 12 'Women Swimming
        Select Case modStructures.udtStyleText.UStyle
          Case "Bikini", "Tankini"
            GetCbIndent = 0
          Case "Maillot"
            Select Case modStructures.udtStyle.ULength
              Case 1, 2
                GetCbIndent = 0
              Case Else
                Select Case modStructures.udtStyleText.BodiceStyle
                  Case "One Shoulder", "Ballerina"
                    GetCbIndent = 0
                  Case Else
                    ' Example: Cb 16 gives a limit of 12, so BNeckDepth 13 returns 0 and
                    ' BNeckDepth 10 returns 1.
                    If modStructures.udtSetting.BNeckDepth > (modStructures.udtMeas.Cb - 4.0#) Then
                      GetCbIndent = 0
                    Else
                      GetCbIndent = 1
                    End If
                End Select
            End Select
        End Select
      Case Else
        Select Case modStructures.udtStyleText.UStyle
          Case "Bodysuit", "Leotard", "Fitting Leotard"
            Select Case modStructures.udtStyle.BNeckline
              Case modStructures.enumBNeckline.BackCollar, modStructures.enumBNeckline.BackScoopCollar, modStructures.enumBNeckline.BackShoulderCollar, modStructures.enumBNeckline.BackSlitNeck, modStructures.enumBNeckline.BackVNeck, modStructures.enumBNeckline.NeckFacing, modStructures.enumBNeckline.NeckBand, modStructures.enumBNeckline.NeckBand2L, modStructures.enumBNeckline.NeckFacing2L, modStructures.enumBNeckline.SquareBack, modStructures.enumBNeckline.SquareBack2
                GetCbIndent = 0
              Case Else
                Select Case modStructures.udtStyle.ULength
                  Case 1, 2
                    GetCbIndent = 0
                  Case Else
                    Select Case modStructures.udtStyleText.BodiceStyle
                      Case "One Shoulder", "Ballerina"
                        GetCbIndent = 0
                      Case Else
                        If modStructures.udtSetting.BNeckDepth > (modStructures.udtMeas.Cb - 4.0#) Then
                          GetCbIndent = 0
                        Else
                          GetCbIndent = 1
                        End If
                    End Select
                End Select
            End Select
        End Select
    End Select
  End Function
End Module
