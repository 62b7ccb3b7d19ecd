''' <summary>
''' Drafts sundress front and back pattern pieces on CAD layers 100 and 104 from the measurement,
''' setting and style records. The module fields hold shared points and lengths that each drafting
''' routine fills through the Get and Calc helpers and then draws from. Each front routine finishes
''' by calling its matching back routine: DressSundressFront and DressSundressWaistFront call
''' DressSundressBack, and DressSundressGathersFront calls DressSundressGathersBack. The back
''' routines then rely on front results left in globals, chiefly gdFSideseamLength, so a back
''' routine should not be called before a front routine has set that value. Every routine catches
''' exceptions and reports them through GeneralError with its own method name.
''' </summary>
Module modDressSundresses
  Private FrontFinLength As Double
  Private BackFinLength As Double
  Private SideFrontFinLength As Double
  Private SideBackFinLength As Double
  Private BLDartPoint As Point2d
  Private BArmDepth As Point2d
  Private BUDartPoint As Point2d
  Private ArmscyeTop As Point2d
  Private ArmscyeBottom As Point2d
  Private ShoulderLeft As Point2d
  Private ShoulderRight As Point2d
  Private NeckPt As Point2d
  Private CfNeckPt As Point2d
  Private CbNeckPt As Point2d
  Private FLDartPoint As Point2d
  Private SideDartAngle As Double
  Private SideDartCenter As Point2d
  Private SideDartPt As Point2d
  Private SideTop As Point2d
  Private SideBottom As Point2d
  Private WaistLeftDart As Point2d
  Private WaistRightDart As Point2d
  Private dpP0 As Point2d
  Private dpP1 As Point2d
  Private FChest As Double
  Private BChest As Double
  Private Depth As Double
  Private FWaist As Double
  Private FSideWaist As Point2d
  Private BSideWaist As Point2d
  Private FUDartPoint As Point2d
  Private LegLength As Double
  Private P0 As Point2d
  Private FHip As Double
  Private BHip As Double
  Private dAngle As Double
  Private FArmDepth As Point2d
  Private BustAdj As Double
  Private BWaist As Double
  Private FExtension As Double
  Private BExtension As Double

  '************************************************************************************
  Friend Sub DressSundressFront()
    '************************************************************************************
    Try
      'THIS PROCEDURE DRAWS THE FRONT OF THE WAISTLESS DRESS

      GetDressWaistLength(FrontFinLength, BackFinLength)
      BustCupAdjustment(BustAdj)
      GetFrontDartPoint(FUDartPoint, FLDartPoint)
      GetChest(FChest, BChest)
      GetWaist(FWaist, BWaist)
      GetHip(FHip, BHip)
      CalcSheathSideBustDart(SideTop, SideBottom, FSideWaist, FArmDepth, SideDartCenter, SideDartPt)
      CalcEmpireFrontDarts(SideBottom, FUDartPoint, FrontFinLength, FWaist, FHip, FSideWaist)
      SideDartAngle = CalcAngle(FUDartPoint, SideTop, SideBottom)
      FArmDepth.y = FArmDepth.y + (BustAdj * 2)
      GetEmpireFinLength(FrontFinLength, BackFinLength)
      ' Any neckline other than 3 or 22 is rewritten to 3 in udtStyle itself, so the Select below
      ' only ever sees those two values and later code reads the changed style.
      If udtStyle.FNeckline <> 3 And udtStyle.FNeckline <> 22 Then udtStyle.FNeckline = 3
      CfNeckPt.x = 0
      ' The neck sits half an inch plus FNeckDepth above two thirds of Cf, and the armhole sits
      ' Armdrop below it; with Cf 15 the neck is at 10.5 + FNeckDepth.
      CfNeckPt.y = (udtMeas.Cf / 3 * 2) + 0.5 + udtSetting.FNeckDepth
      ' Only y is set here, so FArmDepth keeps whatever x it already holds.
      FArmDepth.y = (udtMeas.Cf / 3 * 2) - udtSetting.Armdrop
      GetExtensions(FExtension, BExtension)
      DrawAlternateCenterFront(CfNeckPt, FrontFinLength, FExtension, 100, colUFront)
      gActiveCAD.setLayer(-1, 100)
      gActiveCAD.setColor(-1, colUFront)
      DrawBustPt()
      Select Case udtStyle.FNeckline
        Case 3
          ' The strap is centred one inch outward from the dart point x; with StrapWidth 1 and
          ' FUDartPoint.x -3.5, dpP0.x is -4 and dpP1.x is -5, both two inches above the neck
          ' point.
          dpP0.x = (FUDartPoint.x - 1) + (udtSetting.StrapWidth / 2)
          dpP0.y = CfNeckPt.y + 2
          dpP1.x = (FUDartPoint.x - 1) - (udtSetting.StrapWidth / 2)
          dpP1.y = CfNeckPt.y + 2
          ' The strap top is drawn first, then the neck edge up to it, then the strap's outer edge
          ' down to the armhole.
          AddLineBP(dpP0, dpP1)
          AddLineBP(CfNeckPt, dpP0)
          AddLineBP(dpP1, FArmDepth)
        Case Else
          dpP1.x = CfNeckPt.x - 0.25
          dpP1.y = CfNeckPt.y
          ' Builds the neckline as an arc from CfNeckPt, a point a quarter inch left of it at the
          ' same height, and FArmDepth.
          AddArcBP(CfNeckPt, dpP1, FArmDepth)
      End Select
      Select Case udtStyle.UClosure
        ' Closure types 1 and 2 get a horizontal extension line at neck height running from centre
        ' front (x 0) out to FExtension.
        Case 1, 2
          'DRAW EXTENSION
          dpP0.x = 0
          dpP0.y = CfNeckPt.y
          dpP1.x = FExtension
          dpP1.y = CfNeckPt.y
          AddLineBP(dpP0, dpP1)
      End Select
      DrawDressFrontSideseam(FArmDepth, SideTop, SideBottom, FSideWaist)
      DrawFrontUpperDarts(NeckPt, FUDartPoint, SideTop, SideBottom, ShoulderLeft, ShoulderRight, ArmscyeTop, ArmscyeBottom, SideDartCenter, SideDartPt, FArmDepth, FSideWaist)
      EmpireFrontWaistline()
      ' Publishes the front waist measure for use outside this module.
      gdFWaistLength = FWaist
      If udtSetting.SeamAll > 0 Then AddSeams(100, colUFront, True)
      If udtStyle.ULength = 2 Then BeltFront()
      ' The back is drafted after the front seam and darts are drawn, so it can use the side-seam
      ' values the front left behind.
      DressSundressBack()
      dpP0.x = -4
      dpP0.y = FArmDepth.y
      gsPieceName = "Front"
      DrawStyleText(dpP0, 100)
    Catch ex As Exception
      GeneralError(Reflection.MethodInfo.GetCurrentMethod.Name, ex)
    End Try
  End Sub
  '************************************************************************************
  Friend Sub DressSundressBack()
    '************************************************************************************
    Try
      'THIS PROCEDURE DRAWS THE BACK OF THE WAIST LESS DRESS

      'GET THE FINISHED LENGTH OF THE GARMENT
      GetDressWaistLength(FrontFinLength, BackFinLength)
      GetBackDartPoint(BUDartPoint, BLDartPoint)
      GetChest(FChest, BChest)
      GetHip(FHip, BHip)
      GetWaist(FWaist, BWaist)
      Depth = (udtMeas.Cf / 3) * 2
      'DRAW THE BACK ENDPOINT OF THE ARMDEPTH
      BArmDepth.x = -(gdBodyWidth - (BChest - 0.5))
      BArmDepth.y = Depth
      'DETERMINE POINT NECK POINT BACK AT BODYWIDTH
      CbNeckPt.x = -gdBodyWidth
      CbNeckPt.y = BArmDepth.y
      CalcEmpireBackDarts(BArmDepth, BUDartPoint, BackFinLength, BWaist, BHip, BSideWaist)
      ' CalcBackArmDepth receives the front side-seam length, so the back side seam is sized to
      ' match the front.
      CalcBackArmDepth(gdFSideseamLength, BSideWaist, BArmDepth)
      'DETERMINE POINT NECK POINT BACK AT BODYWIDTH
      CbNeckPt.x = -gdBodyWidth
      CbNeckPt.y = BArmDepth.y
      GetEmpireFinLength(FrontFinLength, BackFinLength)
      'GET NECKLINE EXTENSIONS
      GetExtensions(FExtension, BExtension)
      'DRAW CENTER BACK
      DrawAlternateCenterBack(CbNeckPt, BackFinLength, BExtension, 104, colUBack)
      gActiveCAD.setLayer(-1, 104)
      gActiveCAD.setColor(-1, colUBack)
      dpP1.x = -gdBodyWidth
      dpP1.y = BArmDepth.y
      AddLineBP(BArmDepth, dpP1)
      ' With WaistFit 2 the back side seam drops straight down from the armhole, and the global
      ' gdpBSideWaist is updated to match.
      If udtStyle.WaistFit = 2 Then
        BSideWaist.x = BArmDepth.x
        gdpBSideWaist.x = BSideWaist.x
      End If
      AddLineBP(BArmDepth, BSideWaist)
      EmpireBackWaistline()
      gdBWaistLength = BWaist
      If udtSetting.SeamAll > 0 Then AddSeams(104, colUBack, True)
      dpP0.x = -(gdBodyWidth - 1)
      dpP0.y = BArmDepth.y - 2
      gsPieceName = "Back"
      DrawText(dpP0, 104)
      ' The offset is computed, all of layer 104 is shifted by it, and its x is kept in
      ' gdBackXOffset. BeltBack is called only after this shift.
      GetSeparatePiecesBackOffset(dpP0)
      SeparatePieces(104, dpP0)
      'Label the Back Layer pieces
      gdBackXOffset = dpP0.x
      If udtStyle.ULength = 2 Then BeltBack()
    Catch ex As Exception
      GeneralError(Reflection.MethodInfo.GetCurrentMethod.Name, ex)
    End Try
  End Sub
  '************************************************************************************
  Friend Sub DressSundressWaistFront()
    '************************************************************************************
    Try
      'THIS PROCEDURE DRAWS THE FRONT OF THE DRESS WITH DARTS

      BustCupAdjustment(BustAdj)
      GetFrontDartPoint(FUDartPoint, FLDartPoint)
      GetDressWaistLength(FrontFinLength, BackFinLength)
      GetChest(FChest, BChest)
      GetWaist(FWaist, BWaist)
      GetHip(FHip, BHip)
      ' Depth is set here but is not read again in this routine.
      Depth = (udtMeas.Cf / 3) * 2
      'CALCULATE THE SIDEBUST DART
      CalcSheathSideBustDart(SideTop, SideBottom, FSideWaist, FArmDepth, SideDartCenter, SideDartPt)
      'CALCULATE THE DART ANGLES SO WE CAN SPREAD THE DARTS
      SideDartAngle = CalcAngle(FUDartPoint, SideTop, SideBottom)
      ' Unlike the plain front, the side dart angle is taken before CalcEmpireFrontDarts runs.
      CalcEmpireFrontDarts(SideBottom, FUDartPoint, FrontFinLength, FWaist, FHip, FSideWaist)
      'DETERMINE FINISHED LENGTH OF GARMENT
      GetEmpireFinLength(FrontFinLength, BackFinLength)
      If udtStyle.FNeckline <> 3 And udtStyle.FNeckline <> 22 Then udtStyle.FNeckline = 3
      'DRAW THE FRONT BODICE PORTION OF THE GARMENT
      CfNeckPt.x = 0
      CfNeckPt.y = (udtMeas.Cf / 3 * 2) + 0.5 + udtSetting.FNeckDepth
      FArmDepth.y = (udtMeas.Cf / 3 * 2) - udtSetting.Armdrop
      GetExtensions(FExtension, BExtension)
      DrawAlternateCenterFront(CfNeckPt, FrontFinLength, FExtension, 100, colUFront)
      gActiveCAD.setLayer(-1, 100)
      gActiveCAD.setColor(-1, colUFront)
      DrawBustPt()
      ' The side waist is found by pivoting a point 0.75 inside the hip width (FHip 10 gives x
      ' -9.25) about the bust dart point by minus the side dart angle.
      dpP1.x = -(FHip - 0.75)
      dpP1.y = 0
      LegLength = LINELENGTH(dpP1, FUDartPoint)
      LinePt(FUDartPoint, dpP1, LegLength, -SideDartAngle, FSideWaist)
      Select Case udtStyle.FNeckline
        Case 3
          dpP0.x = (FUDartPoint.x - 1) + (udtSetting.StrapWidth / 2)
          dpP0.y = CfNeckPt.y + 2
          dpP1.x = (FUDartPoint.x - 1) - (udtSetting.StrapWidth / 2)
          dpP1.y = CfNeckPt.y + 2
          AddLineBP(dpP0, dpP1)
          AddLineBP(CfNeckPt, dpP0)
          AddLineBP(dpP1, FArmDepth)
        Case Else
          dpP1.x = CfNeckPt.x - 0.25
          dpP1.y = CfNeckPt.y
          AddArcBP(CfNeckPt, dpP1, FArmDepth)
      End Select
      Select Case udtStyle.UClosure
        Case 1, 2
          'DRAW EXTENSION
          dpP0.x = 0
          dpP0.y = CfNeckPt.y
          dpP1.x = FExtension
          dpP1.y = CfNeckPt.y
          AddLineBP(dpP0, dpP1)
      End Select
      ' This is the same pivot with the point at hem height (FrontFinLength), and it replaces the
      ' FSideWaist found above.
      dpP1.x = -(FHip - 0.75)
      dpP1.y = FrontFinLength
      LegLength = LINELENGTH(dpP1, FUDartPoint)
      LinePt(FUDartPoint, dpP1, LegLength, -SideDartAngle, FSideWaist)
      'DRAW THE FRONT SIDESEAM
      AddLineBP(FArmDepth, FSideWaist)
      ' Torso darts are only drawn when NumFTorsoDarts is positive; they receive the side dart
      ' angle and the final side waist point.
      If udtStyle.NumFTorsoDarts > 0 Then SheathFrontDartsForWaistDresses(SideDartAngle, FSideWaist)
      ' This must be set before DressSundressBack runs, because the back sizes its side seam from
      ' it.
      gdFSideseamLength = LINELENGTH(FArmDepth, FSideWaist)
      If udtSetting.SeamAll > 0 Then AddSeams(100, colUFront, True)
      dpP0.x = -4
      dpP0.y = FArmDepth.y
      gsPieceName = "Front"
      DrawStyleText(dpP0, 100)
      DressSundressBack()
    Catch ex As Exception
      GeneralError(Reflection.MethodInfo.GetCurrentMethod.Name, ex)
    End Try
  End Sub
  '************************************************************************************
  Friend Sub DressSundressGathersFront()
    '************************************************************************************
    Try
      'THIS PROCEDURE DRAWS THE FRONT OF THE DRESS WITH GATHERS
      Dim G2Point As New Point2d

      GetSkirtFinLength(FrontFinLength, BackFinLength, SideFrontFinLength, SideBackFinLength)
      BustCupAdjustment(BustAdj)
      GetFrontDartPoint(FUDartPoint, FLDartPoint)
      GetChest(FChest, BChest)
      GetWaist(FWaist, BWaist)
      GetHip(FHip, BHip)
      ' The settings override the dart point from GetFrontDartPoint: with Cf 15, DartPtVert 1 and
      ' BustAdj 0.25, y becomes 15 + 2.75 - 1 + 0.25 = 17.
      FUDartPoint.x = -udtSetting.DartPtHorz
      FUDartPoint.y = udtMeas.Cf + 2.75 - udtSetting.DartPtVert + BustAdj
      'CALCULATE THE SIDEBUST DART
      CalcSheathSideBustDart(SideTop, SideBottom, FSideWaist, FArmDepth, SideDartCenter, SideDartPt)
      'CALCULATE THE DART ANGLES SO WE CAN SPREAD THE DARTS
      SideDartAngle = CalcAngle(FUDartPoint, SideTop, SideBottom)
      FArmDepth.y = FArmDepth.y + (BustAdj * 2)
      'CALCULATE THE FRONT DARTS AND THE SIDE WAIST POSITION
      CalcEmpireFrontDarts(SideBottom, FUDartPoint, FrontFinLength, FWaist, FHip, FSideWaist)
      WaistLeftDart.y = WaistLeftDart.y - udtSetting.Blousing
      WaistRightDart.y = WaistRightDart.y - udtSetting.Blousing
      ' The front waist is the run from the left empire dart to the side plus the right dart's
      ' horizontal distance from centre front at x 0; for example, 4 plus |-3| gives 7.
      gdFWaistLength = LINELENGTH(gdpEmpireFLDart, FSideWaist) + Math.Abs(gdpEmpireFRDart.x)
      'DRAW THE FRONT BODICE PORTION OF THE GARMENT
      CfNeckPt.x = 0
      CfNeckPt.y = (udtMeas.Cf / 3 * 2) + 0.5 + udtSetting.FNeckDepth
      FArmDepth.y = (udtMeas.Cf / 3 * 2) - udtSetting.Armdrop
      GetExtensions(FExtension, BExtension)
      DrawAlternateCenterFront(CfNeckPt, FrontFinLength, FExtension, 100, colUFront)
      gActiveCAD.setLayer(-1, 100)
      gActiveCAD.setColor(-1, colUFront)
      Select Case udtStyle.FNeckline
        Case 3
          dpP0.x = (FUDartPoint.x - 1) + (udtSetting.StrapWidth / 2)
          dpP0.y = CfNeckPt.y + 2
          dpP1.x = (FUDartPoint.x - 1) - (udtSetting.StrapWidth / 2)
          dpP1.y = CfNeckPt.y + 2
          AddLineBP(dpP0, dpP1)
          AddLineBP(CfNeckPt, dpP0)
          AddLineBP(dpP1, FArmDepth)
        Case Else
          dpP1.x = CfNeckPt.x - 0.25
          dpP1.y = CfNeckPt.y
          AddArcBP(CfNeckPt, dpP1, FArmDepth)
      End Select
      Select Case udtStyle.UClosure
        Case 1, 2
          'DRAW EXTENSION
          dpP0.x = 0
          dpP0.y = CfNeckPt.y
          dpP1.x = FExtension
          dpP1.y = CfNeckPt.y
          AddLineBP(dpP0, dpP1)
      End Select
      DrawBustPt()
      ' Garment type 3 swings the side seam by the side dart angle. Other types use an angle that
      ' INCHtoRAD derives from a vertical reference of length Cf and HemFlare scaled by 1.3.
      Select Case giGarmentType
        Case 3
          dAngle = SideDartAngle
        Case Else
          dpP0.x = 0
          dpP0.y = 0
          dpP1.x = 0
          dpP1.y = udtMeas.Cf
          dAngle = INCHtoRAD(dpP0, dpP1, udtSetting.HemFlare * 1.3)
      End Select
      'CALCULATE THE LEGLENGTH
      dpP1.x = FArmDepth.x
      dpP1.y = FrontFinLength
      LegLength = LINELENGTH(dpP1, FUDartPoint)
      ' P0 is the hem-level point under the armhole pivoted by the side dart angle alone, so the
      ' recorded side-seam length ignores any extra hem flare.
      LinePt(FUDartPoint, dpP1, LegLength, -SideDartAngle, P0)
      'DETERMINE THE FSIDESEAMLENGTH FOR THE BACK
      gdFSideseamLength = LINELENGTH(FArmDepth, P0)
      'LOCATE THE POINT ON THE LEG LENGTH
      LinePt(FUDartPoint, dpP1, LegLength, -dAngle, FSideWaist)
      'LOCATE THE FSIDESEAM
      Locate(FArmDepth, FSideWaist, gdFSideseamLength, G2Point)
      'DRAW THE PIECE SEAM
      AddLineBP(FArmDepth, G2Point)
      dpP0.x = 0
      dpP0.y = FrontFinLength
      dpP1.x = -0.25
      dpP1.y = FrontFinLength
      ' The hem is an arc from centre front at FrontFinLength, using a point a quarter inch to its
      ' left, to the side seam end G2Point.
      AddArcBP(dpP0, dpP1, G2Point)
      dpP0.x = FArmDepth.x + 2
      dpP0.y = FUDartPoint.y
      gsPieceName = "Front"
      DrawStyleText(dpP0, 100)
      If udtSetting.SeamAll > 0 Then AddSeams(100, colUFront, True)
      'ADD THE FRONT BELT PIECE
      If udtStyle.ULength = 2 Then BeltFront()
      ' The gathered back reads gdFSideseamLength, which was set above.
      DressSundressGathersBack()
    Catch ex As Exception
      GeneralError(Reflection.MethodInfo.GetCurrentMethod.Name, ex)
    End Try
  End Sub
  '************************************************************************************
  Friend Sub DressSundressGathersBack()
    '************************************************************************************
    Try
      'THIS PROCEDURE DRAWS THE BACK OF A DRESS WITH GATHERS
      gActiveCAD.setLayer(-1, 104)
      gActiveCAD.setColor(-1, colUBack)
      GetSkirtFinLength(FrontFinLength, BackFinLength, SideFrontFinLength, SideBackFinLength)
      GetChest(FChest, BChest)
      GetWaist(FWaist, BWaist)
      GetBackDartPoint(BUDartPoint, BLDartPoint)
      Depth = (udtMeas.Cf / 3) * 2
      GetHip(FHip, BHip)
      ' The back side waist sits 0.75 inside BHip from centre back; with gdBodyWidth 20 and BHip
      ' 10 it lands at x -10.75 and y 0.
      BSideWaist.x = -(gdBodyWidth - (BHip - 0.75))
      BSideWaist.y = 0
      BArmDepth.x = -(gdBodyWidth - BChest)
      BArmDepth.y = Depth
      ' Moves the armhole point by Armdrop along the line toward the side waist instead of
      ' straight down.
      Locate(BArmDepth, BSideWaist, udtSetting.Armdrop, BArmDepth)
      CbNeckPt.x = -gdBodyWidth
      CbNeckPt.y = BArmDepth.y
      ' The dart markers sit one inch either side of the back dart point at hem height
      ' (BackFinLength).
      WaistLeftDart.x = BUDartPoint.x - 1
      WaistLeftDart.y = BackFinLength
      WaistRightDart.x = BUDartPoint.x + 1
      WaistRightDart.y = BackFinLength
      ' The back waist is the dart position setting plus the run from the right dart marker to the
      ' side.
      gdBWaistLength = udtSetting.BTorsoDartPosition + LINELENGTH(WaistRightDart, BSideWaist)
      'DRAW THE BACK SHOULDER AND ARMDEPTH
      GetExtensions(FExtension, BExtension)
      DrawAlternateCenterBack(CbNeckPt, BackFinLength, BExtension, 104, colUBack)
      gActiveCAD.setLayer(-1, 104)
      gActiveCAD.setColor(-1, colUBack)
      dpP0.x = -gdBodyWidth
      dpP0.y = BArmDepth.y
      AddLineBP(dpP0, BArmDepth)
      'CALCULATE THE BSIDESEAM LENGTH AND WAIST POINT
      dpP0.x = 0
      dpP0.y = 0
      dpP1.x = 0
      dpP1.y = udtMeas.Cf
      ' A fixed five-inch flare is turned into an angle by INCHtoRAD over a vertical reference of
      ' length Cf.
      dAngle = INCHtoRAD(dpP0, dpP1, 5)
      LegLength = LINELENGTH(BArmDepth, BSideWaist)
      LinePt(BArmDepth, BSideWaist, LegLength, dAngle, BSideWaist)
      ' After the flare pivot, the side seam is cut to the front side-seam length, so this depends
      ' on a gathered front having set gdFSideseamLength.
      Locate(BArmDepth, BSideWaist, gdFSideseamLength, BSideWaist)
      AddLineBP(BArmDepth, BSideWaist)
      'DRAW THE BACK RIGHT DART
      dpP1.x = WaistLeftDart.x + 0.25
      dpP1.y = WaistLeftDart.y
      AddArcBP(BSideWaist, dpP1, WaistLeftDart)
      dpP1.x = -gdBodyWidth
      dpP1.y = WaistLeftDart.y
      AddLineBP(WaistLeftDart, dpP1)
      dpP0.x = -(gdBodyWidth - 3)
      dpP0.y = BArmDepth.y
      gsPieceName = "Back"
      DrawText(dpP0, 104)
      If udtSetting.SeamAll > 0 Then AddSeams(104, colUBack, True)
      'RELOCATE PIECES SO THEY DON'T OVERLAP
      GetSeparatePiecesBackOffset(dpP0)
      SeparatePieces(104, dpP0)

      If udtStyle.ULength = 2 Then BeltBack()
    Catch ex As Exception
      GeneralError(Reflection.MethodInfo.GetCurrentMethod.Name, ex)
    End Try
  End Sub
End Module
