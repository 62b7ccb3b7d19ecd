' Drafts yoked dress bodice fronts and backs (shoulder, armscye, chest, neckline, tuxedo, princess
' and plain armscye yokes) as CAD lines and arcs on layers 100 front, 102 side front, 104 back and
' 105 side back. Each method gathers measurements through Get… and Calc… helpers, places points,
' draws the center line, yoke, armhole and side seam, then finishes the waist as a belted length
' when ULength is 2 and through the empire waistline helpers otherwise. All methods share this
' module's private fields, so values one draft leaves, such as BustAdj or BWaist, are read by
' later drafts that never set them. Fronts keep center front at X = 0 with the side at negative X,
' while backs keep center back at X = -gdBodyWidth.
Imports System.Math

Module modDressBodicesYoked


   ''' <summary>
   ''' ShoulderRight and ShoulderLeft are used only by the princess drafts. In the front,
   ''' ShoulderRight sits on the yoke line straight above the dart point and ShoulderLeft is its
   ''' copy after LinePt is applied with the side dart angle. In the back, ShoulderLeft is the yoke
   ''' point above the back dart point.
   ''' </summary>
   Private ShoulderRight As Point2d
   Private ShoulderLeft As Point2d

   ''' <summary>
   ''' Full back waist-dart width. Its two legs are placed half of it on each side of the dart
   ''' point's X, so 1.5 gives legs 0.75 either side.
   ''' </summary>
   Private BWDart As Double
   Private FLDartPoint As Point2d
   Private BLDartPoint As Point2d '* Back ll
   Private BUDartPoint As Point2d
   ''' <summary>
   ''' Finished waist lengths from GetDressWaistLength. Where GetEmpireFinLength runs later, it
   ''' receives these fields again, so any code after that call works with whatever that helper
   ''' leaves in them.
   ''' </summary>
   Private FrontFinLength As Double
   ''' <summary>
   ''' Y of the yoke seam. Each draft sets it, from the Cf or Cb measure or from the armhole top,
   ''' before the center line and yoke routine use it.
   ''' </summary>
   Private YokeDepth As Double
   Private FArmDepth As Point2d
   Private BArmDepth As Point2d
   Private FUDartPoint As Point2d
   Private SideDartAngle As Double '* angle of the slash/shoulder line
   Private ShoulderPt As Point2d
   Private NeckPt As Point2d '* front pts for pieces
   Private BNeckPt As Point2d
   Private UArmMid As Point2d
   Private LArmMid As Point2d
   ''' <summary>
   ''' Difference between the side rise and the center-back rise, (Depth + 1) - Cb / 2. It is used
   ''' to pull Depth up in the no-dart fronts and to place the back armhole points.
   ''' </summary>
   Private CbWaist As Double
   ''' <summary>
   ''' Distance between the two waist-dart legs after they are moved to the waist. The belted waist
   ''' length subtracts it once for every torso dart.
   ''' </summary>
   Private dDartWidth As Double
   Private FSideWaist As Point2d
   Private BSideWaist As Point2d
   Private WaistRightDart As Point2d : Private WaistLeftDart As Point2d
   Private CfNeckPt As Point2d
   Private SideDartCenter As Point2d
   Private ArmscyeBottom As Point2d
   Private ArmscyeTop As Point2d
   Private BChest As Double
   ''' <summary>
   ''' Scratch points for line ends, arc middles, text and offsets. Each step sets the coordinates
   ''' it needs just before the call that uses them.
   ''' </summary>
   Private dpP0 As Point2d, dpP1 As Point2d, dpP2 As Point2d
   Private FChest As Double
   ''' <summary>
   ''' Arm-depth level. Most fronts start it at two thirds of Cf, and most backs at half of Cb.
   ''' </summary>
   Private Depth As Double
   Private FWaist As Double
   ''' <summary>
   ''' Distance from a pivot to a point, measured just before each LinePt call and passed to it with
   ''' the angle.
   ''' </summary>
   Private LegLength As Double
   ''' <summary>
   ''' Scratch points for notches and armhole ends, reused by several drafts.
   ''' </summary>
   Private P0 As Point2d, P1 As Point2d, P2 As Point2d
   Private BackFinLength As Double
   Private FWDart As Double '- Front waist darts
   Private FHip As Double
   Private BHip As Double
   ''' <summary>
   ''' Yoke-gather angle from INCHtoRAD. Fronts pass it to LinePt unchanged, and backs pass its
   ''' negative, so the back mirrors the front.
   ''' </summary>
   Private dAngle As Double
   Private SideTop As Point2d, SideBottom As Point2d
   Private SideDartPt As Point2d
   ''' <summary>
   ''' BustAdj comes from BustCupAdjustment in the fronts only. The backs pass the same field on
   ''' without setting it.
   ''' </summary>
   Private BustAdj As Double, BWaist As Double
   ''' <summary>
   ''' Center-front and center-back extensions from GetExtensions, handed to
   ''' DrawAlternateCenterFront and DrawAlternateCenterBack.
   ''' </summary>
   Private FExtension As Double, BExtension As Double


   ''' <summary>
   ''' Front with an armscye yoke and a side bust dart. The armhole is drawn after its points are
   ''' moved about the dart point by SideDartAngle.
   ''' </summary>
   Friend Sub DressYokedFront()
      '* Draw a dress non tailored armhole front. Assume that length, width, fit and trimstyle are
      '*   already selected/drawn.

      Try
         GetExtensions(FExtension, BExtension)
         GetDressWaistLength(FrontFinLength, BackFinLength)
         BustCupAdjustment(BustAdj)
         ' FUDartPoint is the pivot for the side dart angle, the armhole moves and the belted
         ' waist darts below, so it must be set before them.
         GetFrontDartPoint(FUDartPoint, FLDartPoint)
         GetChest(FChest, BChest)
         GetWaist(FWaist, BWaist)
         GetHip(FHip, BHip)

         CalcNeckline()
         CalcNeckShoulderPoints(BustAdj)

         ' With Cf 18, Depth is 18 / 3 * 2 = 12.
         Depth = (udtMeas.Cf / 3) * 2

         YokeDepth = udtMeas.Cf - udtSetting.FNeckDepth - udtSetting.FYokeDepth

         ' This call fills the side seam top and bottom, side waist, arm depth, dart center and
         ' dart point. SideDartAngle is then taken at FUDartPoint between SideTop and SideBottom.
         CalcSheathSideBustDart(SideTop, SideBottom, FSideWaist, FArmDepth, SideDartCenter, SideDartPt)
         SideDartAngle = CalcAngle(FUDartPoint, SideTop, SideBottom)

         CalcFrontShoulderPt(NeckPt, ShoulderPt)
         ' CalcFrontArmhole builds the upper-mid, top, lower-mid and bottom armhole points from
         ' FArmDepth. Later steps move or draw from these.
         CalcFrontArmhole(FArmDepth, UArmMid, ArmscyeTop, LArmMid, ArmscyeBottom)
         ' In this draft the yoke seam runs at the armhole top's Y, and that level is what
         ' ArmscyeYokeFront and the yoke line below receive.
         YokeDepth = ArmscyeTop.Y

         ArmscyeYokeFront(ShoulderPt, ArmscyeTop, UArmMid, BustAdj, YokeDepth)

         Select Case udtStyle.ULength
            Case 2
               udtStyle.BeltedFront = True

               ' In the belted length, the side waist starts 0.75 inside the hip. With FHip 10, X
               ' is -9.25, at Y 0 until it is placed on the waist.
               FSideWaist.X = -(FHip - 0.75) : FSideWaist.Y = 0
               FWDart = GetFrontDartWidth(FWaist, FHip)
               ' With FUDartPoint.X -4 and FWDart 1.5, the legs start at X -4.75 and -3.25. Both
               ' are then passed through Locate with the dart point and FrontFinLength.
               WaistLeftDart.X = FUDartPoint.X - (FWDart / 2) : WaistLeftDart.Y = 0
               WaistRightDart.X = FUDartPoint.X + (FWDart / 2) : WaistRightDart.Y = 0
               '*  rotate to finlength and then to angle
               Locate(WaistRightDart, FUDartPoint, FrontFinLength, WaistRightDart)
               Locate(WaistLeftDart, FUDartPoint, FrontFinLength, WaistLeftDart)
               ' The dart width is measured between the located legs, before their Y is forced to
               ' the waist. The waist length later subtracts it per dart.
               dDartWidth = LINELENGTH(WaistRightDart, WaistLeftDart)

               Locate(FSideWaist, FArmDepth, FrontFinLength, FSideWaist)
               ' The side waist and both dart legs are set to Y = FrontFinLength, so the waist
               ' line is level whatever Y Locate produced.
               FSideWaist.Y = FrontFinLength
               WaistRightDart.Y = FrontFinLength
               WaistLeftDart.Y = FrontFinLength

            Case Else
               '*  Long/Full Dress
               udtStyle.BeltedFront = False

               ' For the long length, CalcEmpireFrontDarts sets FSideWaist and the darts, and
               ' GetEmpireFinLength then rewrites both fin lengths. The center line and side seam
               ' below use the rewritten values.
               CalcEmpireFrontDarts(SideBottom, FUDartPoint, FrontFinLength, FWaist, FHip, FSideWaist)

               GetEmpireFinLength(FrontFinLength, BackFinLength)

         End Select

         '*  Draw center lines front
         CfNeckPt.X = 0
         ' The center front line starts at the yoke level (the armhole top), so it meets the yoke
         ' seam drawn below.
         CfNeckPt.Y = ArmscyeTop.Y
         DrawAlternateCenterFront(CfNeckPt, FrontFinLength, FExtension, 100, colUFront)

         ' Selects layer 100 and the front color before the piece's own lines and arcs are added.
         gActiveCAD.SetLayer(-1, 100)
         gActiveCAD.SetColor(-1, colUFront)

         '*  Draw the armhole (5/8 circle) Line gets drawn in here too
         LegLength = LINELENGTH(FUDartPoint, ArmscyeTop)
         ' The armhole top, lower mid and arm depth are each passed to LinePt with FUDartPoint as
         ' the pivot, their own distance from it and SideDartAngle. P0 takes the moved top, while
         ' LArmMid and FArmDepth are overwritten in place, so the side seam and text below use the
         ' moved positions.
         LinePt(FUDartPoint, ArmscyeTop, LegLength, SideDartAngle, P0)
         LegLength = LINELENGTH(FUDartPoint, LArmMid)
         LinePt(FUDartPoint, LArmMid, LegLength, SideDartAngle, LArmMid)
         LegLength = LINELENGTH(FUDartPoint, FArmDepth)
         LinePt(FUDartPoint, FArmDepth, LegLength, SideDartAngle, FArmDepth)
         AddArcBP(P0, LArmMid, FArmDepth)
         FilledRectangleMarking(P0)
         ' gdFArmTop is not assigned in this method, so the total adds whatever value that global
         ' holds at this point to the new lower arc.
         gdFArmBot = LENGTHOFARC(P0, LArmMid, FArmDepth)
         gdFArmLength = gdFArmTop + gdFArmBot
         '*  Front Line for no dart from top of armhole to arm depth line
         dpP0.X = FUDartPoint.X + 1.5 : dpP0.Y = YokeDepth
         dpP1.X = 0 : dpP1.Y = YokeDepth
         AddLineBP(dpP0, dpP1)
         dpP0.X = FUDartPoint.X + 1.5 : dpP0.Y = YokeDepth
         dpP1.X = FUDartPoint.X + 1.25 : dpP1.Y = YokeDepth
         AddArcBP(dpP0, dpP1, P0)
         '*  If its a straight sideseam then draw the straight line
         If (udtStyle.WaistFit = 2) Then
            ' WaistFit 2 gives a straight side seam. The side waist takes the arm depth's X, and
            ' the global gdpFSideWaist is updated to match.
            FSideWaist.X = FArmDepth.X : gdpFSideWaist.X = FSideWaist.X
         End If
         AddLineBP(FSideWaist, FArmDepth)
         ' The front side seam length is stored here, and the back drafts pass gdFSideseamLength
         ' to CalcBackArmDepth.
         gdFSideseamLength = LINELENGTH(FSideWaist, FArmDepth)

         Select Case udtStyle.ULength
            Case 2
               ' The waist line runs from center front (X 0) to the side waist at the same Y.
               dpP0.X = 0 : dpP0.Y = FSideWaist.Y
               '* draw sideseam line
               AddLineBP(dpP0, FSideWaist)

               If udtStyle.NumFTorsoDarts > 0 Then
                  PeplumFrontWaistDarts(FUDartPoint, WaistRightDart, WaistLeftDart)
                  ' Example: a side waist at X -9.25 gives a line of 9.25, and two darts of 1.5
                  ' bring the empire waist length to 6.25.
                  gdEmpireFWaistLength = LINELENGTH(dpP0, FSideWaist) - (dDartWidth * udtStyle.NumFTorsoDarts)
               Else
                  gdEmpireFWaistLength = LINELENGTH(dpP0, FSideWaist)
               End If
               ' For the belted length, the stored waist length is the measured FWaist, not the
               ' drawn line.
               gdFWaistLength = FWaist
               gdFStWaistLen = gdFWaistLength

            Case Else
               EmpireFrontWaistline()

         End Select

         '* Put text in piece
         dpP0.X = -3 : dpP0.Y = FArmDepth.Y
         gsPieceName = "Front"
         DrawStyleText(dpP0, 100)
         ' Seam allowances are added only when SeamAll is above zero.
         If (udtSetting.SeamAll > 0) Then AddSeams(100, colUFront, True)

         If udtStyle.ULength = 2 Then BeltFront()

      Catch ex As Exception
         ' The handler reports the method's own name through reflection, so a rename changes the
         ' text GeneralError shows. The Catch does not rethrow, so the caller continues after a
         ' failure.
         Dim sProcName As String = (System.Reflection.MethodBase.GetCurrentMethod().Name)
         GeneralError(sProcName, ex)
      End Try

   End Sub
   ''' <summary>
   ''' Back for the armscye yoke. It has no Try block, so an exception goes to the caller. It reads
   ''' BustAdj and BWaist without setting them, so it uses whatever an earlier draft left in those
   ''' fields, or zero.
   ''' </summary>
   Friend Sub DressYokedBack()
      ' Both arguments are BackFinLength, so FrontFinLength is not touched by this call.
      GetDressWaistLength(BackFinLength, BackFinLength)
      '* Make these points next to line ll point one NOT lldart pt one
      GetBackDartPoint(BUDartPoint, BLDartPoint)
      GetChest(FChest, BChest)
      GetHip(FHip, BHip)
      CalcNeckline()
      CalcNeckShoulderPoints(BustAdj)

      Depth = (udtMeas.Cf / 3) * 2
      ' This local CbWaist hides the module field, which this method therefore leaves unchanged.
      ' With Depth 12 and Cb 16, it is 13 - 8 = 5.
      Dim CbWaist As Double = (Depth + 1) - (udtMeas.Cb / 2)
      YokeDepth = udtMeas.Cb - udtSetting.BNeckDepth - udtSetting.BYokeDepth

      Dim dpTopPt As New Point2d
      Select Case udtStyle.ULength
         Case 2
            udtStyle.BeltedBack = True
            ' The back side waist is measured from center back at -gdBodyWidth. With gdBodyWidth
            ' 20 and BHip 10, X is -(20 - 9.25) = -10.75.
            BSideWaist.X = -(gdBodyWidth - (BHip - 0.750))
            BSideWaist.Y = BackFinLength

            BWDart = GetBackDartWidth(BWaist, BHip)
            WaistLeftDart.X = BUDartPoint.X - (BWDart / 2) : WaistLeftDart.Y = 0
            WaistRightDart.X = BUDartPoint.X + (BWDart / 2) : WaistRightDart.Y = 0

            If (udtStyle.BeltedBack = True) Or (udtStyle.ULength = 2) Or (udtStyle.ULength = 3) Then
               '*  rotate to finlength and then to angle
               Locate(WaistRightDart, BUDartPoint, BackFinLength, WaistRightDart)
               Locate(WaistLeftDart, BUDartPoint, BackFinLength, WaistLeftDart)
            End If
            dDartWidth = LINELENGTH(WaistRightDart, WaistLeftDart)

            ' With gdBodyWidth 20 and BChest 9, the back arm depth starts at X -11.
            ' CalcBackArmDepth then receives it together with the front side seam length and
            ' BSideWaist.
            BArmDepth.X = -(gdBodyWidth - BChest)
            BArmDepth.Y = Depth
            CalcBackArmDepth(gdFSideseamLength, BSideWaist, BArmDepth)

         Case Else
            '*  Long/Full Dress
            udtStyle.BeltedBack = False

            ' The long length takes its darts and side waist from CalcEmpireBackDarts, then resets
            ' the arm depth to the chest width and Depth before CalcBackArmDepth.
            CalcEmpireBackDarts(BArmDepth, BUDartPoint, BackFinLength, BWaist, BHip, BSideWaist)
            GetEmpireFinLength(FrontFinLength, BackFinLength)
            BArmDepth.X = -(gdBodyWidth - BChest)
            BArmDepth.Y = Depth
            '*  If its a straight sideseam then draw the straight line
            If (udtStyle.WaistFit = 2) Then
               BSideWaist.X = BArmDepth.X : gdpBSideWaist.X = BSideWaist.X
            End If
            CalcBackArmDepth(gdFSideseamLength, BSideWaist, BArmDepth)

      End Select

      ' Keeps YokeDepth at least 0.25 beyond the arm depth level. Example: Cb 16, BNeckDepth 1 and
      ' BYokeDepth 8 give 7; with BArmDepth.Y at 12 it becomes 12.25. BArmDepth is assigned
      ' above, so this test sees this draft's value.
      If YokeDepth < BArmDepth.Y Then YokeDepth = BArmDepth.Y + 0.25

      '*  Now add the back darts at the top
      Select Case udtStyle.BDarts
         ' BDarts selects where the back dart goes: 1 at the shoulder, 2 at the neckline (started
         ' 3 in from center back at Depth), and 3 at the armscye. Any other value adds no dart.
         Case 1
            CalcBackShoulderDarts()
         Case 2
            dpP0.X = -(gdBodyWidth - 3) : dpP0.Y = Depth
            CalcBackNecklineDarts(dpP0, 0, BNeckPt)
         Case 3
            CalcBackArmscyeDarts()
      End Select
      ' The upper armhole point is shifted from the global shoulder point by 0.5 and BChestWidth
      ' across, and by 0.75, BChestLevel, Armdrop and the local CbWaist down the piece.
      UArmMid.X = gdpBShldPt.X - 0.5 + udtSetting.BChestWidth
      UArmMid.Y = gdpBShldPt.Y - 0.75 + udtSetting.BChestLevel - udtSetting.Armdrop - CbWaist

      ArmscyeTop.X = UArmMid.X - 0.01
      ' ArmscyeTop sits 0.01 off UArmMid and 40% of the way from the shoulder toward Depth. With
      ' shoulder Y 2 and Depth 12, that is 2 + 4 = 6 before the level adjustments.
      ArmscyeTop.Y = gdpBShldPt.Y - ((gdpBShldPt.Y - Depth) * 0.4) + udtSetting.BChestLevel - udtSetting.Armdrop - CbWaist

      '*  Get back extensions from new drawback
      GetExtensions(FExtension, BExtension)

      GetEmpireFinLength(FrontFinLength, BackFinLength)

      '*  Do the armscyeyoke
      ArmscyeDartedYokeBack(gdpBNeckPt, gdpBShldPt, UArmMid, ArmscyeTop, BArmDepth)

      '*  Draw centerback/bellowseam details
      dpTopPt.X = -gdBodyWidth : dpTopPt.Y = YokeDepth
      DrawAlternateCenterBack(dpTopPt, BackFinLength, BExtension, 104, colUBack)

      gActiveCAD.SetLayer(-1, 104)
      gActiveCAD.SetColor(-1, colUBack)
      '*  Now need to add the yoke/top of armsyce
      dpP0.X = UArmMid.X : dpP0.Y = YokeDepth
      ' The yoke line runs from center back to below UArmMid, and a short line then continues up
      ' to the armhole top. That short length is kept as gdBArmLine and counted in the armhole
      ' total.
      AddLineBP(dpP0, dpTopPt)

      dpP0.X = UArmMid.X : dpP0.Y = YokeDepth
      AddLineBP(dpP0, ArmscyeTop)

      '*  Add the lower arm line
      gdBArmLine = LINELENGTH(dpP0, ArmscyeTop)

      dpP1.X = BArmDepth.X - 0.25 : dpP1.Y = BArmDepth.Y
      dpP1.X = ArmscyeTop.X : dpP1.Y = ArmscyeTop.Y - 0.25
      ' The lower armhole arc runs from ArmscyeTop, through a point 0.25 less in Y, to the arm
      ' depth.
      AddArcBP(ArmscyeTop, dpP1, BArmDepth)

      gdBArmBot = LENGTHOFARC(ArmscyeTop, dpP1, BArmDepth)

      ' The back armhole total includes the yoke-to-armhole line as well as the top and bottom
      ' arcs.
      gdBArmLength = gdBArmTop + gdBArmBot + gdBArmLine

      FilledCircleMarking(ArmscyeTop)
      ' For a straight side seam, the side waist takes the arm depth's X before the side line is
      ' drawn.
      If udtStyle.WaistFit = 2 Then BSideWaist.X = BArmDepth.X : gdpBSideWaist.X = BSideWaist.X
      AddLineBP(BArmDepth, BSideWaist)

      Select Case udtStyle.ULength
         Case 2
            dpP0.X = -gdBodyWidth : dpP0.Y = BSideWaist.Y
            '* draw sideseam line
            AddLineBP(dpP0, BSideWaist)

            If udtStyle.NumBTorsoDarts > 0 Then
               PeplumBackWaistDarts(WaistRightDart, WaistLeftDart)
               ' Example: a waist line of 10.75 with two darts of 1 each gives an empire back
               ' waist length of 8.75.
               gdEmpireBWaistLength = LINELENGTH(dpP0, BSideWaist) - (dDartWidth * udtStyle.NumBTorsoDarts)
            Else
               gdEmpireBWaistLength = LINELENGTH(dpP0, BSideWaist)
            End If
            gdBWaistLength = BWaist : gdBStWaistLen = gdBWaistLength
         Case Else
            EmpireBackWaistline()
      End Select

      '*  Put text in piece
      dpP0.X = -(gdBodyWidth - 2) : dpP0.Y = Depth
      gsPieceName = "Back"
      DrawText(dpP0, 104)
      If (udtSetting.SeamAll > 0) Then AddSeams(104, colUBack, True)
      If udtStyle.ULength = 2 Then BeltBack()
      ' The offset from GetSeparatePiecesBackOffset is passed with layer 104 to SeparatePieces,
      ' and its X is kept in gdBackXOffset.
      GetSeparatePiecesBackOffset(dpP0)
      SeparatePieces(104, dpP0)
      gdBackXOffset = dpP0.X

   End Sub

   ''' <summary>
   ''' Front with a shoulder yoke and no bust dart. The body width comes from chest and hip rather
   ''' than from a side dart.
   ''' </summary>
   Friend Sub DressNoDartShoulderYokeFront()
      '* Draws A front that fits without cups or tucks

      Try
         GetDressWaistLength(FrontFinLength, BackFinLength)
         BustCupAdjustment(BustAdj)
         GetChest(FChest, BChest)
         GetWaist(FWaist, BWaist)
         GetHip(FHip, BHip)
         GetExtensions(FExtension, BExtension)

         CalcNeckline()
         CalcNeckShoulderPoints(BustAdj)

         Depth = (udtMeas.Cf / 3) * 2
         '*  Set up Calcback to include the difference between side waist and
         '* center back bodyrise
         CbWaist = (Depth + 1) - (udtMeas.Cb / 2)
         ' Example: Cf 18 and Cb 16 give Depth 12 and CbWaist 13 - 8 = 5, so Depth becomes 12 -
         ' 4.625 = 7.375.
         Depth -= (CbWaist - 0.375)
         '*  Draw the basic rectangle ABCD
         dpP0.X = -FChest : dpP0.Y = Depth
         '* Point ("FrontSide") depth is the basic depth + the sideseam finlength + the armdrop
         dpP1.X = -FHip : dpP1.Y = FrontFinLength
         ' dpP0 is the chest corner at Depth and dpP1 is the hip at the waist. Locate receives
         ' both with Armdrop, and its result becomes FArmDepth.
         Locate(dpP0, dpP1, udtSetting.Armdrop, FArmDepth)

         Select Case udtStyle.ULength
            Case 2
               udtStyle.BeltedFront = True
               FSideWaist.X = -(FHip - 0.750) : FSideWaist.Y = 0
               FWDart = GetFrontDartWidth(FWaist, FHip)
               ' This method never sets FUDartPoint, so the belted darts use the value left in
               ' that field by an earlier draft.
               WaistLeftDart.X = FUDartPoint.X - (FWDart / 2) : WaistLeftDart.Y = 0
               WaistRightDart.X = FUDartPoint.X + (FWDart / 2) : WaistRightDart.Y = 0
               '*  rotate to finlength and then to angle
               Locate(WaistRightDart, FUDartPoint, FrontFinLength, WaistRightDart)
               Locate(WaistLeftDart, FUDartPoint, FrontFinLength, WaistLeftDart)
               dDartWidth = LINELENGTH(WaistRightDart, WaistLeftDart)

               Locate(FSideWaist, FArmDepth, FrontFinLength, FSideWaist)
               FSideWaist.Y = FrontFinLength
               WaistRightDart.Y = FrontFinLength
               WaistLeftDart.Y = FrontFinLength

            Case Else
               '*  Long/Full Dress
               udtStyle.BeltedFront = False

               CalcEmpireFrontDarts(SideBottom, FUDartPoint, FrontFinLength, FWaist, FHip, FSideWaist)
               GetEmpireFinLength(FrontFinLength, BackFinLength)

         End Select

         CalcFrontShoulderPt(NeckPt, ShoulderPt)
         CalcFrontArmhole(FArmDepth, UArmMid, ArmscyeTop, LArmMid, ArmscyeBottom)

         '*  Do the armscyeyoke
         YokeDepth = udtMeas.Cf - udtSetting.FNeckDepth - udtSetting.FYokeDepth
         ShoulderYokeFront(NeckPt, ShoulderPt, BustAdj, YokeDepth)

         '*  Draw centerback/bellowseam details
         Dim a As New Point2d, b As New Point2d, c As New Point2d
         a.X = 0 : a.Y = udtMeas.Cf - udtSetting.FNeckDepth
         c.X = 0 : c.Y = FrontFinLength - udtSetting.CfExtension
         ' b is the center-front end of the yoke seam, and the center line is drawn down from it.
         b.X = 0 : b.Y = YokeDepth

         DrawAlternateCenterFront(b, FrontFinLength, FExtension, 100, colUFront)

         gActiveCAD.SetLayer(-1, 100)
         gActiveCAD.SetColor(-1, colUFront)

         Select Case udtStyle.WaistFit
            Case 2

               If Not udtSetting.YokeGathers = 0 Then
                  ' With a straight side seam, the gathers widen the piece by moving the shoulder,
                  ' armhole and arm depth further from center. For example, ShoulderPt.X -6 with
                  ' YokeGathers 1 becomes -7.
                  ShoulderPt.X -= udtSetting.YokeGathers
                  UArmMid.X -= udtSetting.YokeGathers
                  ArmscyeTop.X -= udtSetting.YokeGathers
                  FArmDepth.X -= udtSetting.YokeGathers
               End If
            Case Else
               If Not udtSetting.YokeGathers = 0 Then
                  ' Otherwise, each point is passed to LinePt with FSideWaist as pivot and dAngle.
                  ' ArmscyeTop.Y is then reset to halfway between shoulder and arm depth plus
                  ' FChestLevel, so shoulder Y 2, arm depth Y 10 and level 0.5 give 6.5.
                  dAngle = INCHtoRAD(FSideWaist, FArmDepth, udtSetting.YokeGathers)
                  LegLength = LINELENGTH(ShoulderPt, FSideWaist)
                  LinePt(FSideWaist, ShoulderPt, LegLength, dAngle, ShoulderPt)
                  LegLength = LINELENGTH(UArmMid, FSideWaist)
                  LinePt(FSideWaist, UArmMid, LegLength, dAngle, UArmMid)
                  LegLength = LINELENGTH(ArmscyeTop, FSideWaist)
                  LinePt(FSideWaist, ArmscyeTop, LegLength, dAngle, ArmscyeTop)
                  ArmscyeTop.Y = ShoulderPt.Y - ((ShoulderPt.Y - FArmDepth.Y) / 2) + udtSetting.FChestLevel

                  LegLength = LINELENGTH(FArmDepth, FSideWaist)
                  LinePt(FSideWaist, FArmDepth, LegLength, dAngle, FArmDepth)
               End If
         End Select

         Select Case udtStyle.YokeStyle
            ' YokeStyle 2 curves the yoke through a point 0.25 off center at b's level. Every
            ' other style draws a straight line.
            Case 2
               dpP1.X = -0.25 : dpP1.Y = b.Y
               AddArcBP(ShoulderPt, dpP1, b)
            Case Else
               AddLineBP(b, ShoulderPt)
         End Select

         '*  Now piece across the top!  Shoulder to center, and tangent to arm depth line
         AddArcBP(ShoulderPt, UArmMid, ArmscyeTop)
         ' The top armhole arc, from shoulder through UArmMid to the armhole top, sets gdFArmTop
         ' here.
         gdFArmTop = LENGTHOFARC(ShoulderPt, UArmMid, ArmscyeTop)

         ' The lower arc's middle point sits 0.25 less in Y than the armhole top.
         LArmMid.X = ArmscyeTop.X : LArmMid.Y = ArmscyeTop.Y - 0.25
         AddArcBP(ArmscyeTop, LArmMid, FArmDepth)
         gdFArmBot = LENGTHOFARC(ArmscyeTop, LArmMid, FArmDepth)
         gdFArmLength = gdFArmTop + gdFArmBot

         FilledRectangleMarking(ArmscyeTop)

         ' The side seam length is measured before WaistFit 2 moves FSideWaist, so it is the
         ' length of the seam as placed above.
         gdFSideseamLength = LINELENGTH(FSideWaist, FArmDepth)

         If udtStyle.WaistFit = 2 Then FSideWaist.X = FArmDepth.X
         ' Both coordinates of the side waist are published in gdpFSideWaist after any
         ' straightening.
         gdpFSideWaist.X = FSideWaist.X : gdpFSideWaist.Y = FSideWaist.Y
         AddLineBP(FSideWaist, FArmDepth)

         Select Case udtStyle.ULength
            Case 2
               dpP0.X = 0 : dpP0.Y = FSideWaist.Y
               '* draw sideseam line
               AddLineBP(dpP0, FSideWaist)

               If udtStyle.NumFTorsoDarts > 0 Then
                  PeplumFrontWaistDarts(FUDartPoint, WaistRightDart, WaistLeftDart)
                  If udtStyle.BeltedFront = True Then
                     gdEmpireFWaistLength = LINELENGTH(dpP0, FSideWaist) - (dDartWidth * udtStyle.NumFTorsoDarts)
                  End If
                  gdFWaistLength = FWaist
               Else
                  gdEmpireFWaistLength = LINELENGTH(dpP0, FSideWaist)
                  If udtStyle.BeltedFront = True Then
                     '* If belted, set WaistLength to Actual Waist Measurement
                     gdFWaistLength = FWaist

                  Else   ' * If Empire Waist set WaistLength to EmpireWaistLength
                     gdFWaistLength = LINELENGTH(dpP0, FSideWaist)
                  End If
               End If
               gdFStWaistLen = gdFWaistLength

            Case Else
               EmpireFrontWaistline()

         End Select

         '* Put text in piece
         dpP0.X = -4 : dpP0.Y = Depth
         gsPieceName = "Front"
         DrawStyleText(dpP0, 100)
         If (udtSetting.SeamAll > 0) Then AddSeams(100, colUFront, True)
         ' The belted flag and waist lengths are set again after seams are added, just before
         ' BeltFront. Long lengths end with BeltedFront False.
         If udtStyle.ULength = 2 Then
            udtStyle.BeltedFront = True
            gdFWaistLength = FWaist
            gdFStWaistLen = gdFWaistLength
            BeltFront()
         Else
            udtStyle.BeltedFront = False

         End If

      Catch ex As Exception
         Dim sProcName As String = (System.Reflection.MethodBase.GetCurrentMethod().Name)
         GeneralError(sProcName, ex)
      End Try

   End Sub
   ''' <summary>
   ''' Back with a shoulder yoke and no darts. Depth is half of Cb, so Cb 16 gives 8.
   ''' </summary>
   Friend Sub DressNoDartShoulderYokeBack()
      GetDressWaistLength(FrontFinLength, BackFinLength)
      GetChest(FChest, BChest)
      GetHip(FHip, BHip)
      GetWaist(FWaist, BWaist)
      GetBackDartPoint(BUDartPoint, BLDartPoint)
      ' GetBackSideWaist sets the side waist first, and the belted branch below replaces it.
      GetBackSideWaist(BChest, BWaist, BHip, BSideWaist)
      CalcNeckline()
      CalcNeckShoulderPoints(BustAdj)
      Depth = udtMeas.Cb / 2

      BArmDepth.X = -(gdBodyWidth - BChest)
      BArmDepth.Y = Depth

      Select Case udtStyle.ULength
         Case 2
            udtStyle.BeltedBack = True
            BSideWaist.X = -(gdBodyWidth - (BHip - 0.750))
            BSideWaist.Y = BackFinLength

            BWDart = GetBackDartWidth(BWaist, BHip)
            WaistLeftDart.X = BUDartPoint.X - (BWDart / 2) : WaistLeftDart.Y = 0
            WaistRightDart.X = BUDartPoint.X + (BWDart / 2) : WaistRightDart.Y = 0

            If (udtStyle.BeltedBack = True) Or (udtStyle.ULength = 2) Or (udtStyle.ULength = 3) Then
               '*  rotate to finlength and then to angle
               Locate(WaistRightDart, BUDartPoint, BackFinLength, WaistRightDart)
               Locate(WaistLeftDart, BUDartPoint, BackFinLength, WaistLeftDart)
            End If
            dDartWidth = LINELENGTH(WaistRightDart, WaistLeftDart)
            BArmDepth.X = -(gdBodyWidth - BChest)
            BArmDepth.Y = Depth
            CalcBackArmDepth(gdFSideseamLength, BSideWaist, BArmDepth)

         Case Else
            '*  Long/Full Dress
            udtStyle.BeltedBack = False
            CalcEmpireBackDarts(BArmDepth, BUDartPoint, BackFinLength, BWaist, BHip, BSideWaist)
            GetEmpireFinLength(FrontFinLength, BackFinLength)
            BArmDepth.X = -(gdBodyWidth - BChest)
            BArmDepth.Y = Depth
            If udtStyle.WaistFit = 2 Then
               BSideWaist.X = BArmDepth.X : gdpBSideWaist.X = BSideWaist.X
            End If
            CalcBackArmDepth(gdFSideseamLength, BSideWaist, BArmDepth)

      End Select
      BNeckPt.X = gdpBNeckPt.X : BNeckPt.Y = gdpBNeckPt.Y
      ShoulderPt.X = gdpBShldPt.X : ShoulderPt.Y = gdpBShldPt.Y
      ' BNeckPt and ShoulderPt copy the global back neck and shoulder points. Locate then receives
      ' them with the front shoulder length gdFShLth, and its result replaces ShoulderPt.
      Locate(BNeckPt, ShoulderPt, gdFShLth, ShoulderPt)
      '* Set these points to be the pts on the back of the arm
      '*  Make it so that the Left point becomes the Waist point on the Back Sideseam
      UArmMid.X = ShoulderPt.X - 0.125 : UArmMid.Y = ShoulderPt.Y - 0.75
      ArmscyeTop.X = UArmMid.X - 0.25 + udtSetting.BChestWidth
      ArmscyeTop.Y = ShoulderPt.Y - ((ShoulderPt.Y - BArmDepth.Y) / 2) + udtSetting.BChestLevel

      ' With Cb 16, BNeckDepth 1 and BYokeDepth 4, the back yoke sits at Y 11.
      YokeDepth = udtMeas.Cb - udtSetting.BNeckDepth - udtSetting.BYokeDepth
      GetExtensions(FExtension, BExtension)

      '*  Do the armscyeyoke
      ShoulderYokeBack(BNeckPt, ShoulderPt, YokeDepth)

      '*  Draw centerback/bellowseam details
      Dim a As New Point2d, b As New Point2d, c As New Point2d
      a.X = -gdBodyWidth : a.Y = YokeDepth
      b.X = -gdBodyWidth : b.Y = BackFinLength - udtSetting.CbExtension
      ' c is the center-back end of the yoke, and the center back is drawn down from it.
      c.X = -gdBodyWidth : c.Y = YokeDepth

      DrawAlternateCenterBack(c, BackFinLength, BExtension, 104, colUBack)
      gActiveCAD.SetLayer(-1, 104)
      gActiveCAD.SetColor(-1, colUBack)
      '*  Now need to add the yoke/top of armsyce
      Select Case udtStyle.WaistFit
         Case 2

            ' Back gathers move the points toward larger X, away from center back. With no zero
            ' guard, a YokeGathers of 0 leaves them where they are.
            ShoulderPt.X += udtSetting.YokeGathers
            UArmMid.X += udtSetting.YokeGathers
            ArmscyeTop.X += udtSetting.YokeGathers
            BArmDepth.X += udtSetting.YokeGathers
            BArmDepth.Y = Depth
         Case Else
            '* Else put in Sink at the Yoke Gather distance value
            dAngle = INCHtoRAD(BSideWaist, BArmDepth, udtSetting.YokeGathers)
            LegLength = LINELENGTH(ShoulderPt, BSideWaist)
            LinePt(BSideWaist, ShoulderPt, LegLength, -dAngle, ShoulderPt)
            LegLength = LINELENGTH(UArmMid, BSideWaist)
            LinePt(BSideWaist, UArmMid, LegLength, -dAngle, UArmMid)
            LegLength = LINELENGTH(ArmscyeTop, BSideWaist)
            LinePt(BSideWaist, ArmscyeTop, LegLength, -dAngle, ArmscyeTop)
            ArmscyeTop.Y = ShoulderPt.Y - ((ShoulderPt.Y - BArmDepth.Y) / 2) + udtSetting.BChestLevel

            LegLength = LINELENGTH(BArmDepth, BSideWaist)
            LinePt(BSideWaist, BArmDepth, LegLength, -dAngle, BArmDepth)

      End Select

      Select Case udtStyle.YokeStyle
         Case 2
            ' YokeStyle 2 curves the yoke through a point 0.25 from center back.
            dpP1.X = -(gdBodyWidth - 0.25) : dpP1.Y = c.Y
            AddArcBP(ShoulderPt, dpP1, c)
         Case Else
            AddLineBP(c, ShoulderPt)
      End Select

      AddArcBP(ShoulderPt, UArmMid, ArmscyeTop)
      ' The back top armhole arc sets gdBArmTop, which is then added to the lower arc.
      gdBArmTop = LENGTHOFARC(ShoulderPt, UArmMid, ArmscyeTop)

      dpP1.X = ArmscyeTop.X : dpP1.Y = ArmscyeTop.Y - 0.25
      AddArcBP(ArmscyeTop, dpP1, BArmDepth)
      gdBArmBot = LENGTHOFARC(ArmscyeTop, dpP1, BArmDepth)

      gdBArmLength = gdBArmTop + gdBArmBot

      FilledCircleMarking(ArmscyeTop)

      If udtStyle.WaistFit = 2 Then BSideWaist.X = BArmDepth.X
      ' The back side waist is published after any straightening.
      gdpBSideWaist.X = BSideWaist.X : gdpBSideWaist.Y = BSideWaist.Y
      AddLineBP(BSideWaist, BArmDepth)

      Select Case udtStyle.ULength
         Case 2
            dpP0.X = -gdBodyWidth : dpP0.Y = BSideWaist.Y
            '* draw sideseam line
            AddLineBP(dpP0, BSideWaist)

            If udtStyle.NumBTorsoDarts > 0 Then
               PeplumBackWaistDarts(WaistRightDart, WaistLeftDart)
               gdEmpireBWaistLength = LINELENGTH(dpP0, BSideWaist) - (dDartWidth * udtStyle.NumBTorsoDarts)
            Else
               gdEmpireBWaistLength = LINELENGTH(dpP0, BSideWaist)
            End If
            gdBWaistLength = BWaist : gdBStWaistLen = gdBWaistLength

         Case Else
            EmpireBackWaistline()

      End Select

      '*  Put text in piece
      dpP0.X = -(gdBodyWidth - 2) : dpP0.Y = Depth
      gsPieceName = "Back"
      DrawText(dpP0, 104)
      If (udtSetting.SeamAll > 0) Then AddSeams(104, colUBack, True)
      If udtStyle.ULength = 2 Then BeltBack()

      ' The back layer is offset as in the other backs, and the offset's X is kept in
      ' gdBackXOffset.
      GetSeparatePiecesBackOffset(dpP0)
      SeparatePieces(104, dpP0)
      gdBackXOffset = dpP0.X
   End Sub

   ''' <summary>
   ''' Front with an armscye yoke and no bust dart. The yoke runs from center front to the armhole
   ''' top.
   ''' </summary>
   Friend Sub DressNoDartArmscyeYokeFront()
      '* Draws A front that fits without cups or tucks

      Try
         GetDressWaistLength(FrontFinLength, BackFinLength)
         BustCupAdjustment(BustAdj)
         GetChest(FChest, BChest)
         GetWaist(FWaist, BWaist)
         GetHip(FHip, BHip)
         GetExtensions(FExtension, BExtension)
         CalcNeckline()
         CalcNeckShoulderPoints(BustAdj)

         ' FUDartPoint is fetched here because the belted branch places its darts from it.
         GetFrontDartPoint(FUDartPoint, FLDartPoint)
         Depth = (udtMeas.Cf / 3) * 2
         '*  Set up Calcback to include the difference between side waist and
         '* center back bodyrise
         CbWaist = (Depth + 1) - (udtMeas.Cb / 2)
         '*  Draw the basic rectangle ABCD
         Depth -= (CbWaist - 0.375)

         ' FArmDepth filled by this call is replaced by the Locate below.
         CalcSheathSideBustDart(SideTop, SideBottom, FSideWaist, FArmDepth, SideDartCenter, SideDartPt)
         SideDartAngle = CalcAngle(FUDartPoint, SideTop, SideBottom)

         dpP0.X = -FChest : dpP0.Y = Depth
         '* Point ("FrontSide") depth is the basic depth + the sideseam finlength + the armdrop
         dpP1.X = -FHip : dpP1.Y = FrontFinLength
         Locate(dpP0, dpP1, udtSetting.Armdrop, FArmDepth)

         Select Case udtStyle.ULength
            Case 2
               udtStyle.BeltedFront = True

               FSideWaist.X = -(FHip - 0.750) : FSideWaist.Y = 0
               FWDart = GetFrontDartWidth(FWaist, FHip)
               WaistLeftDart.X = FUDartPoint.X - (FWDart / 2) : WaistLeftDart.Y = 0
               WaistRightDart.X = FUDartPoint.X + (FWDart / 2) : WaistRightDart.Y = 0
               '*  rotate to finlength and then to angle
               Locate(WaistRightDart, FUDartPoint, FrontFinLength, WaistRightDart)
               Locate(WaistLeftDart, FUDartPoint, FrontFinLength, WaistLeftDart)
               dDartWidth = LINELENGTH(WaistRightDart, WaistLeftDart)

               Locate(FSideWaist, FArmDepth, FrontFinLength, FSideWaist)
               FSideWaist.Y = FrontFinLength
               WaistRightDart.Y = FrontFinLength
               WaistLeftDart.Y = FrontFinLength

            Case Else
               '*  Long/Full Dress
               udtStyle.BeltedFront = False
               ' The dart width is computed only when there are torso darts. The side waist then
               ' starts at the waist plus every dart: FWaist 7 with two darts of 1 gives X -9,
               ' before CalcEmpireFrontDarts receives it.
               If udtStyle.NumFTorsoDarts > 0 Then FWDart = GetFrontDartWidth(FWaist, FHip)

               If udtStyle.NumFTorsoDarts = 0 Then
                  FSideWaist.X = -FWaist '* Height of waist
               Else
                  FSideWaist.X = -(FWaist + (FWDart * udtStyle.NumFTorsoDarts))
               End If

               CalcEmpireFrontDarts(SideBottom, FUDartPoint, FrontFinLength, FWaist, FHip, FSideWaist)

               GetEmpireFinLength(FrontFinLength, BackFinLength)
               ' After the empire fin length is read, the side waist is put on that waist level.
               FSideWaist.Y = FrontFinLength
         End Select

         CalcFrontShoulderPt(NeckPt, ShoulderPt)
         CalcFrontArmhole(FArmDepth, UArmMid, ArmscyeTop, LArmMid, ArmscyeBottom)

         '*  Do the armscyeyoke
         Select Case udtStyle.YokeStyle
            Case 1
               ' YokeStyle 1 puts the yoke at the armhole top, and other styles raise it by
               ' FYokeDepth. For example, 6.5 with a depth of 2 gives 4.5.
               YokeDepth = ArmscyeTop.Y
            Case Else
               YokeDepth = ArmscyeTop.Y - udtSetting.FYokeDepth
         End Select

         ArmscyeYokeFront(ShoulderPt, ArmscyeTop, UArmMid, BustAdj, YokeDepth)

         '*  Draw centerback/bellowseam details
         Dim a As New Point2d, b As New Point2d, c As New Point2d
         a.X = 0 : a.Y = udtMeas.Cf - udtSetting.FNeckDepth
         c.X = 0 : c.Y = FrontFinLength - udtSetting.CfExtension
         b.X = 0 : b.Y = YokeDepth

         DrawAlternateCenterFront(b, FrontFinLength, FExtension, 100, colUFront)

         gActiveCAD.SetLayer(-1, 100)
         gActiveCAD.SetColor(-1, colUFront)

         Select Case udtStyle.WaistFit
            Case 2
               ' Only the armhole top and arm depth move for gathers here, and the shoulder stays
               ' put.
               ArmscyeTop.X -= udtSetting.YokeGathers
               FArmDepth.X -= udtSetting.YokeGathers

            Case Else
               ' Each point is passed to LinePt about FSideWaist with dAngle, and ArmscyeTop.Y is
               ' then reset to the shoulder-to-arm-depth midpoint plus FChestLevel.
               dAngle = INCHtoRAD(FSideWaist, FArmDepth, udtSetting.YokeGathers)
               LegLength = LINELENGTH(ArmscyeTop, FSideWaist)
               LinePt(FSideWaist, ArmscyeTop, LegLength, dAngle, ArmscyeTop)
               ArmscyeTop.Y = ShoulderPt.Y - ((ShoulderPt.Y - FArmDepth.Y) / 2) + udtSetting.FChestLevel

               LegLength = LINELENGTH(FArmDepth, FSideWaist)
               LinePt(FSideWaist, FArmDepth, LegLength, dAngle, FArmDepth)
         End Select

         Select Case udtStyle.YokeStyle
            ' YokeStyle 2 curves from the armhole top through a point 0.25 off center to b. Other
            ' styles draw a straight line.
            Case 2
               dpP1.X = -0.25 : dpP1.Y = b.Y
               AddArcBP(ArmscyeTop, dpP1, b)
            Case Else
               AddLineBP(b, ArmscyeTop)
         End Select
         '*  Now piece across the top!  Shoulder to center, and tangent to arm depth line
         LArmMid.X = ArmscyeTop.X : LArmMid.Y = ArmscyeTop.Y - 0.25

         AddArcBP(ArmscyeTop, LArmMid, FArmDepth)
         gdFArmBot = LENGTHOFARC(ArmscyeTop, LArmMid, FArmDepth)
         ' gdFArmTop is not assigned in this method, so the total uses the value that global holds
         ' here.
         gdFArmLength = gdFArmTop + gdFArmBot

         FilledRectangleMarking(ArmscyeTop)

         ' The side seam length is measured before straightening.
         gdFSideseamLength = LINELENGTH(FSideWaist, FArmDepth)

         If udtStyle.WaistFit = 2 Then FSideWaist.X = FArmDepth.X
         gdpFSideWaist.X = FSideWaist.X : gdpFSideWaist.Y = FSideWaist.Y
         AddLineBP(FSideWaist, FArmDepth)

         Select Case udtStyle.ULength
            Case 2
               dpP0.X = 0 : dpP0.Y = FSideWaist.Y
               '* draw sideseam line
               AddLineBP(dpP0, FSideWaist)

               If udtStyle.NumFTorsoDarts > 0 Then
                  PeplumFrontWaistDarts(FUDartPoint, WaistRightDart, WaistLeftDart)
                  gdEmpireFWaistLength = LINELENGTH(dpP0, FSideWaist) - (dDartWidth * udtStyle.NumFTorsoDarts)
               Else
                  gdEmpireFWaistLength = LINELENGTH(dpP0, FSideWaist)
               End If
               gdFWaistLength = FWaist
               gdFStWaistLen = gdFWaistLength

            Case Else
               EmpireFrontWaistline()

         End Select

         '* Put text in piece
         dpP0.X = -4 : dpP0.Y = Depth
         gsPieceName = "Front"
         DrawStyleText(dpP0, 100)
         If (udtSetting.SeamAll > 0) Then AddSeams(100, colUFront, True)
         If udtStyle.ULength = 2 Then
            udtStyle.BeltedFront = True
            gdFWaistLength = FWaist
            gdFStWaistLen = gdFWaistLength
            BeltFront()
         Else
            udtStyle.BeltedFront = False
         End If

      Catch ex As Exception
         Dim sProcName As String = (System.Reflection.MethodBase.GetCurrentMethod().Name)
         GeneralError(sProcName, ex)

      End Try
   End Sub
   ''' <summary>
   ''' Back with an armscye yoke and no darts. It uses the same shoulder and armhole setup as the
   ''' shoulder-yoke back.
   ''' </summary>
   Friend Sub DressNoDartArmscyeYokeBack()
      GetDressWaistLength(FrontFinLength, BackFinLength)
      GetChest(FChest, BChest)
      GetHip(FHip, BHip)
      GetWaist(FWaist, BWaist)
      GetBackDartPoint(BUDartPoint, BLDartPoint)
      GetBackSideWaist(BChest, BWaist, BHip, BSideWaist)
      CalcNeckline()
      CalcNeckShoulderPoints(BustAdj)
      Depth = udtMeas.Cb / 2

      BArmDepth.X = -(gdBodyWidth - BChest)
      BArmDepth.Y = Depth

      Select Case udtStyle.ULength
         Case 2
            udtStyle.BeltedBack = True
            BSideWaist.X = -(gdBodyWidth - (BHip - 0.750))
            BSideWaist.Y = BackFinLength

            BWDart = GetBackDartWidth(BWaist, BHip)
            WaistLeftDart.X = BUDartPoint.X - (BWDart / 2) : WaistLeftDart.Y = 0
            WaistRightDart.X = BUDartPoint.X + (BWDart / 2) : WaistRightDart.Y = 0

            If (udtStyle.BeltedBack = True) Or (udtStyle.ULength = 2) Or (udtStyle.ULength = 3) Then
               '*  rotate to finlength and then to angle
               Locate(WaistRightDart, BUDartPoint, BackFinLength, WaistRightDart)
               Locate(WaistLeftDart, BUDartPoint, BackFinLength, WaistLeftDart)
            End If
            dDartWidth = LINELENGTH(WaistRightDart, WaistLeftDart)
            BArmDepth.X = -(gdBodyWidth - BChest)
            BArmDepth.Y = Depth
            CalcBackArmDepth(gdFSideseamLength, BSideWaist, BArmDepth)

         Case Else
            '*  Long/Full Dress
            udtStyle.BeltedBack = False
            CalcEmpireBackDarts(BArmDepth, BUDartPoint, BackFinLength, BWaist, BHip, BSideWaist)
            GetEmpireFinLength(FrontFinLength, BackFinLength)
            BArmDepth.X = -(gdBodyWidth - BChest)
            BArmDepth.Y = Depth
            If udtStyle.WaistFit = 2 Then
               BSideWaist.X = BArmDepth.X : gdpBSideWaist.X = BSideWaist.X
            End If
            CalcBackArmDepth(gdFSideseamLength, BSideWaist, BArmDepth)

      End Select
      BNeckPt.X = gdpBNeckPt.X : BNeckPt.Y = gdpBNeckPt.Y
      ShoulderPt.X = gdpBShldPt.X : ShoulderPt.Y = gdpBShldPt.Y
      ' Locate receives the back neck point, the shoulder point and the front shoulder length, and
      ' the result replaces ShoulderPt.
      Locate(BNeckPt, ShoulderPt, gdFShLth, ShoulderPt)
      '* Set these points to be the pts on the back of the arm
      '*  Make it so that the Left point becomes the Waist point on the Back Sideseam
      UArmMid.X = ShoulderPt.X - 0.125 : UArmMid.Y = ShoulderPt.Y - 0.75
      ArmscyeTop.X = UArmMid.X - 0.25 + udtSetting.BChestWidth
      ArmscyeTop.Y = ShoulderPt.Y - ((ShoulderPt.Y - BArmDepth.Y) / 2) + udtSetting.BChestLevel

      Select Case udtStyle.YokeStyle
         Case 1
            ' YokeStyle 1 puts the yoke at the armhole top, and other styles raise it by
            ' BYokeDepth.
            YokeDepth = ArmscyeTop.Y
         Case Else
            YokeDepth = ArmscyeTop.Y - udtSetting.BYokeDepth
      End Select

      GetExtensions(FExtension, BExtension)
      '*  Do the armscyeyoke
      ArmscyeYokeBack(BNeckPt, ShoulderPt, UArmMid, ArmscyeTop, YokeDepth)

      '*  Draw centerback/bellowseam details
      Dim a As New Point2d, b As New Point2d, c As New Point2d
      a.X = -gdBodyWidth : a.Y = YokeDepth
      b.X = -gdBodyWidth : b.Y = BackFinLength - udtSetting.CbExtension
      c.X = -gdBodyWidth : c.Y = YokeDepth

      DrawAlternateCenterBack(c, BackFinLength, BExtension, 104, colUBack)

      gActiveCAD.SetLayer(-1, 104)
      gActiveCAD.SetColor(-1, colUBack)

      Select Case udtStyle.WaistFit
         Case 2
            ' The straight-seam gathers move only the armhole top and arm depth, toward larger X.
            ArmscyeTop.X += udtSetting.YokeGathers
            BArmDepth.X += udtSetting.YokeGathers
            BArmDepth.Y = Depth
         Case Else
            '* Else put in Sink at the Yoke Gather distance value
            dAngle = INCHtoRAD(BSideWaist, BArmDepth, udtSetting.YokeGathers)
            LegLength = LINELENGTH(ArmscyeTop, BSideWaist)
            LinePt(BSideWaist, ArmscyeTop, LegLength, -dAngle, ArmscyeTop)
            ArmscyeTop.Y = ShoulderPt.Y - ((ShoulderPt.Y - BArmDepth.Y) / 2) + udtSetting.BChestLevel

            LegLength = LINELENGTH(BArmDepth, BSideWaist)
            LinePt(BSideWaist, BArmDepth, LegLength, -dAngle, BArmDepth)

      End Select

      Select Case udtStyle.YokeStyle
         Case 2
            dpP1.X = -(gdBodyWidth - 0.25) : dpP1.Y = c.Y
            AddArcBP(ArmscyeTop, dpP1, c)
         Case Else
            AddLineBP(c, ArmscyeTop)
      End Select

      dpP1.X = ArmscyeTop.X : dpP1.Y = ArmscyeTop.Y - 0.25
      AddArcBP(ArmscyeTop, dpP1, BArmDepth)
      gdBArmBot = LENGTHOFARC(ArmscyeTop, dpP1, BArmDepth)

      ' gdBArmTop is not assigned in this method, so the total uses whatever value it holds.
      gdBArmLength = gdBArmTop + gdBArmBot

      FilledCircleMarking(ArmscyeTop)

      If udtStyle.WaistFit = 2 Then BSideWaist.X = BArmDepth.X
      gdpBSideWaist.X = BSideWaist.X : gdpBSideWaist.Y = BSideWaist.Y
      AddLineBP(BSideWaist, BArmDepth)

      Select Case udtStyle.ULength
         Case 2
            dpP0.X = -gdBodyWidth : dpP0.Y = BSideWaist.Y
            '* draw sideseam line
            AddLineBP(dpP0, BSideWaist)

            If udtStyle.NumBTorsoDarts > 0 Then
               PeplumBackWaistDarts(WaistRightDart, WaistLeftDart)
               gdEmpireBWaistLength = LINELENGTH(dpP0, BSideWaist) - (dDartWidth * udtStyle.NumBTorsoDarts)
            Else
               gdEmpireBWaistLength = LINELENGTH(dpP0, BSideWaist)
            End If
            gdBWaistLength = BWaist : gdBStWaistLen = gdBWaistLength
         Case Else
            EmpireBackWaistline()

      End Select

      '*  Put text in piece
      dpP0.X = -(gdBodyWidth - 2) : dpP0.Y = Depth
      gsPieceName = "Back"
      DrawText(dpP0, 104)
      If (udtSetting.SeamAll > 0) Then AddSeams(104, colUBack, True)
      If udtStyle.ULength = 2 Then BeltBack()
      GetSeparatePiecesBackOffset(dpP0)
      SeparatePieces(104, dpP0)
      gdBackXOffset = dpP0.X
   End Sub

   ''' <summary>
   ''' Front with a chest yoke and no bust dart. It has no ULength branch, so it always takes empire
   ''' darts and the empire waistline and never calls BeltFront.
   ''' </summary>
   Friend Sub DressNoDartChestYokeFront()
      '* Draws A front that fits without cups or tucks

      Dim dFrontSide As Point2d
      Try
         GetDressWaistLength(FrontFinLength, BackFinLength)
         BustCupAdjustment(BustAdj)
         GetChest(FChest, BChest)
         GetWaist(FWaist, BWaist)
         GetHip(FHip, BHip)
         GetExtensions(FExtension, BExtension)
         CalcNeckline()
         CalcNeckShoulderPoints(BustAdj)
         Depth = (udtMeas.Cf / 3) * 2
         '*  Set up Calcback to include the difference between side waist and
         '* center back bodyrise
         CbWaist = (Depth + 1) - (udtMeas.Cb / 2)
         '*  Draw the basic rectangle ABCD
         Depth -= (CbWaist - 0.375)
         dpP0.X = -FChest : dpP0.Y = Depth
         '* Point ("FrontSide") depth is the basic depth + the sideseam finlength + the armdrop
         dpP1.X = -FHip : dpP1.Y = FrontFinLength
         Locate(dpP0, dpP1, udtSetting.Armdrop, FArmDepth)
         ' FUDartPoint is not set in this method, so CalcEmpireFrontDarts receives the value left
         ' in that field.
         CalcEmpireFrontDarts(SideBottom, FUDartPoint, FrontFinLength, FWaist, FHip, FSideWaist)
         GetEmpireFinLength(FrontFinLength, BackFinLength)
         '*  Set the new points from the front top of the armsyce
         GetEmpireFinLength(FrontFinLength, BackFinLength)
         CalcFrontShoulderPt(NeckPt, ShoulderPt)
         CalcFrontArmhole(FArmDepth, UArmMid, ArmscyeTop, LArmMid, ArmscyeBottom)
         '*   Calculate Notch P1) to be the length of the sideseam current
         Locate(FArmDepth, FSideWaist, udtSetting.FYokeDepth, dFrontSide)

         '*  Do the armscyeyoke
         Dim a As New Point2d, b As New Point2d, c As New Point2d
         a.X = 0 : a.Y = udtMeas.Cf - udtSetting.FNeckDepth
         c.X = 0 : c.Y = FrontFinLength - udtSetting.CfExtension
         b.X = 0 : b.Y = dFrontSide.Y

         '*  Make the Trapezound for the front
         ChestYokeFront(ShoulderPt, dFrontSide, ArmscyeTop, UArmMid, LArmMid, FArmDepth, BustAdj)


         '*  Push the sidebottom point out to the width of the yoke gathers
         dFrontSide.X = dFrontSide.X - udtSetting.YokeGathers

         '*  Draw centerback/bellowseam details

         Select Case udtStyle.YokeStyle
            Case 2, 3
               ' YokeStyles 2 and 3 raise the center end by FYokeDepth. For example, a side point
               ' at Y 10 with a depth of 2 puts b at 8.
               b.Y = dFrontSide.Y - udtSetting.FYokeDepth
            Case Else
         End Select

         DrawAlternateCenterFront(b, FrontFinLength, FExtension, 100, colUFront)

         gActiveCAD.SetLayer(-1, 100)
         gActiveCAD.SetColor(-1, colUFront)


         Select Case udtStyle.YokeStyle
            Case 2
               ' Style 2 curves from the side point through a point 0.25 off center to b. Other
               ' styles draw a straight line.
               dpP1.X = -0.25 : dpP1.Y = b.Y
               AddArcBP(dFrontSide, dpP1, b)
            Case Else
               AddLineBP(b, dFrontSide)
         End Select

         '*  Set sidewaist to sideshoulderpoint
         gdFSideseamLength = LINELENGTH(FSideWaist, FArmDepth)
         If udtStyle.WaistFit = 2 Then FSideWaist.X = dFrontSide.X
         gdpFSideWaist.X = FSideWaist.X : gdpFSideWaist.Y = FSideWaist.Y
         ' The lower piece's side line runs from the waist up to the yoke side point.
         AddLineBP(FSideWaist, dFrontSide)
         EmpireFrontWaistline()
         ' The piece name is placed 5 in from center front, at the yoke's center level.
         dpP0.X = -5 : dpP0.Y = b.Y
         gsPieceName = "Front"
         DrawStyleText(dpP0, 100)
         If udtSetting.SeamAll > 0 Then AddSeams(100, colUFront, True)

      Catch ex As Exception
         Dim sProcName As String = (System.Reflection.MethodBase.GetCurrentMethod().Name)
         GeneralError(sProcName, ex)

      End Try
   End Sub
   ''' <summary>
   ''' Back with a chest yoke. It calls neither CalcNeckline, CalcNeckShoulderPoints nor
   ''' GetBackDartPoint, so the global neck and shoulder points and BUDartPoint come from earlier
   ''' calls. Like the front, it always ends with the empire waistline.
   ''' </summary>
   Friend Sub DressNoDartChestYokeBack()
      GetDressWaistLength(FrontFinLength, BackFinLength)
      GetChest(FChest, BChest)
      GetHip(FHip, BHip)
      GetWaist(FWaist, BWaist)
      GetBackSideWaist(BChest, BWaist, BHip, BSideWaist)

      Depth = udtMeas.Cb / 2
      BArmDepth.X = -(gdBodyWidth - BChest)
      BArmDepth.Y = Depth

      BNeckPt.X = gdpBNeckPt.X : BNeckPt.Y = gdpBNeckPt.Y
      ShoulderPt.X = gdpBShldPt.X : ShoulderPt.Y = gdpBShldPt.Y
      Locate(BNeckPt, ShoulderPt, gdFShLth, ShoulderPt)
      '* Set these points to be the pts on the back of the arm
      '*  Make it so that the Left point becomes the Waist point on the Back Sideseam
      UArmMid.X = ShoulderPt.X - 0.125 : UArmMid.Y = ShoulderPt.Y - 0.75
      ArmscyeTop.X = UArmMid.X - 0.25 + udtSetting.BChestWidth
      ' ArmscyeTop is halfway from shoulder to arm depth plus BChestLevel. With Cb 16, the arm
      ' depth is at 8.
      ArmscyeTop.Y = ShoulderPt.Y - ((ShoulderPt.Y - BArmDepth.Y) / 2) + udtSetting.BChestLevel

      CalcEmpireBackDarts(BArmDepth, BUDartPoint, BackFinLength, BWaist, BHip, BSideWaist)
      GetEmpireFinLength(FrontFinLength, BackFinLength)
      CalcBackArmDepth(gdFSideseamLength, BSideWaist, BArmDepth)

      '*  Now that we have the arm, and We can locate YokeSideWaist point
      Dim dBSideWaist As New Point2d

      GetExtensions(FExtension, BExtension)
      '*  Do the armscyeyoke
      Dim a As New Point2d, b As New Point2d, c As New Point2d
      ' Locate gives the back yoke side point, BYokeDepth along from the arm depth toward the side
      ' waist.
      Locate(BArmDepth, BSideWaist, udtSetting.BYokeDepth, dBSideWaist)

      a.X = -gdBodyWidth : a.Y = YokeDepth
      b.X = -gdBodyWidth : b.Y = BackFinLength - udtSetting.CbExtension
      ' The center-back end starts at the yoke side point's level.
      c.X = -gdBodyWidth : c.Y = dBSideWaist.Y
      ' ChestYokeBack receives the side point before the gathers move it.
      ChestYokeBack(BNeckPt, ShoulderPt, dBSideWaist, UArmMid, ArmscyeTop, BArmDepth)
      '*  Push the sidebottom point out to the width of the yoke gathers
      dBSideWaist.X += udtSetting.YokeGathers

      Select Case udtStyle.YokeStyle
         Case 2, 3
            ' YokeStyles 2 and 3 raise the center-back end by BYokeDepth.
            c.Y = dBSideWaist.Y - udtSetting.BYokeDepth
         Case Else
      End Select

      '*  Draw centerback/bellowseam details
      DrawAlternateCenterBack(c, BackFinLength, BExtension, 104, colUBack)
      gActiveCAD.SetLayer(-1, 104)
      gActiveCAD.SetColor(-1, colUBack)

      Select Case udtStyle.YokeStyle
         ' Style 2 curves through a point 0.25 from center back. Styles 3 and the rest draw a
         ' straight line.
         Case 3
            AddLineBP(c, dBSideWaist)
         Case 2
            dpP1.X = -(gdBodyWidth - 0.25) : dpP1.Y = c.Y
            AddArcBP(c, dpP1, dBSideWaist)
         Case Else
            dpP0.X = -gdBodyWidth : dpP0.Y = dBSideWaist.Y
            AddLineBP(c, dBSideWaist)
      End Select

      '*  straighten:  proper sidewaist point set in CalcBackArmDepth
      If udtStyle.WaistFit = 2 Then BSideWaist.X = BArmDepth.X
      gdpBSideWaist.X = BSideWaist.X : gdpBSideWaist.Y = BSideWaist.Y
      AddLineBP(BSideWaist, dBSideWaist)

      EmpireBackWaistline()
      '*  Put text in piece
      dpP0.X = -(gdBodyWidth - 2) : dpP0.Y = c.Y - 1
      gsPieceName = "Back"
      DrawText(dpP0, 104)
      If udtSetting.SeamAll > 0 Then AddSeams(104, colUBack, True)
      GetSeparatePiecesBackOffset(dpP0)
      SeparatePieces(104, dpP0)
      gdBackXOffset = dpP0.X
   End Sub


   ''' <summary>
   ''' Front princess with an armscye yoke. A center front piece on layer 100 and a side front on
   ''' layer 102 meet at a seam from the yoke down through FUDartPoint.
   ''' </summary>
   Friend Sub DressArmscyePrincessYokedFront()
      '* Draw a dress non tailored armhole front. Assume that length, width, fit and trimstyle are
      '*   already selected/drawn.

      Try
         GetExtensions(FExtension, BExtension)

         GetFrontDartPoint(FUDartPoint, FLDartPoint)
         GetDressWaistLength(FrontFinLength, BackFinLength)
         BustCupAdjustment(BustAdj)
         GetChest(FChest, BChest)
         GetWaist(FWaist, BWaist)
         GetHip(FHip, BHip)

         CalcNeckline()
         CalcNeckShoulderPoints(BustAdj)

         FWDart = GetFrontDartWidth(FWaist, FHip)
         ' With Cf 18, Depth is 12. Here it only places the piece name.
         Depth = (udtMeas.Cf / 3) * 2

         CalcSheathSideBustDart(SideTop, SideBottom, FSideWaist, FArmDepth, SideDartCenter, SideDartPt)
         SideDartAngle = CalcAngle(FUDartPoint, SideTop, SideBottom)

         CalcFrontShoulderPt(NeckPt, ShoulderPt)
         CalcFrontArmhole(FArmDepth, UArmMid, ArmscyeTop, LArmMid, ArmscyeBottom)

         ' The yoke runs at the armhole top, and ShoulderRight puts the princess seam's top on it
         ' directly above the dart point.
         YokeDepth = ArmscyeTop.Y

         ShoulderRight.X = FUDartPoint.X : ShoulderRight.Y = YokeDepth

         '*  Setting the pts for the patten
         Select Case udtStyle.ULength
            Case 2
               udtStyle.BeltedFront = True

               FSideWaist.X = -(FHip - 0.750) : FSideWaist.Y = 0
               FWDart = GetFrontDartWidth(FWaist, FHip)
               WaistLeftDart.X = FUDartPoint.X - (FWDart / 2) : WaistLeftDart.Y = 0
               WaistRightDart.X = FUDartPoint.X + (FWDart / 2) : WaistRightDart.Y = 0
               '*  rotate to finlength and then to angle
               Locate(WaistRightDart, FUDartPoint, FrontFinLength, WaistRightDart)
               Locate(WaistLeftDart, FUDartPoint, FrontFinLength, WaistLeftDart)
               dDartWidth = LINELENGTH(WaistRightDart, WaistLeftDart)

               Locate(FSideWaist, FArmDepth, FrontFinLength, FSideWaist)
               FSideWaist.Y = FrontFinLength
               WaistRightDart.Y = FrontFinLength
               WaistLeftDart.Y = FrontFinLength
            Case Else
               '*  Long/Full Dress
               udtStyle.BeltedFront = False

               ' For long lengths, the darts copy the empire dart globals before
               ' CalcEmpireFrontDarts runs below, so they hold whatever those globals contained at
               ' this moment.
               WaistRightDart.X = gdpEmpireFRDart.X : WaistRightDart.Y = gdpEmpireFRDart.Y
               WaistLeftDart.X = gdpEmpireFLDart.X : WaistLeftDart.Y = gdpEmpireFLDart.Y
         End Select

         LegLength = LINELENGTH(FUDartPoint, ShoulderRight)
         ' ShoulderRight, the armhole top, lower mid and arm depth are each passed to LinePt about
         ' FUDartPoint with SideDartAngle. The results go to ShoulderLeft and ArmscyeBottom, and
         ' in place for the others, so ArmscyeTop stays unmoved for the yoke while the side front
         ' uses the moved points.
         LinePt(FUDartPoint, ShoulderRight, LegLength, SideDartAngle, ShoulderLeft)
         LegLength = LINELENGTH(FUDartPoint, ArmscyeTop)
         LinePt(FUDartPoint, ArmscyeTop, LegLength, SideDartAngle, ArmscyeBottom)
         LegLength = LINELENGTH(FUDartPoint, LArmMid)
         LinePt(FUDartPoint, LArmMid, LegLength, SideDartAngle, LArmMid)
         LegLength = LINELENGTH(FUDartPoint, FArmDepth)
         LinePt(FUDartPoint, FArmDepth, LegLength, SideDartAngle, FArmDepth)

         ' The yoke receives the unmoved ArmscyeTop and YokeDepth.
         ArmscyeYokeFront(ShoulderPt, ArmscyeTop, UArmMid, BustAdj, YokeDepth)

         ' The empire darts and side waist are computed after the armhole points move, and the fin
         ' lengths are re-read.
         CalcEmpireFrontDarts(SideBottom, FUDartPoint, FrontFinLength, FWaist, FHip, FSideWaist)
         GetEmpireFinLength(FrontFinLength, BackFinLength)

         '*  Draw centerfront/bellowseam details
         CfNeckPt.X = 0 : CfNeckPt.Y = ArmscyeTop.Y

         DrawAlternateCenterFront(CfNeckPt, FrontFinLength, FExtension, 100, colUFront)

         gActiveCAD.SetLayer(-1, 100)
         gActiveCAD.SetColor(-1, colUFront)

         '*  Draw center lines front
         '*  Now need to add the yoke/top of armsyce

         dpP1.X = 0 : dpP1.Y = YokeDepth
         ' The center front piece gets the yoke line from center front to ShoulderRight, then the
         ' princess seam down to the dart point.
         AddLineBP(ShoulderRight, dpP1)
         AddLineBP(ShoulderRight, FUDartPoint)

         ' Notches are placed 2 from the dart point, toward ShoulderRight and toward the right
         ' waist-dart leg.
         Locate(FUDartPoint, ShoulderRight, 2, P0)
         Locate(FUDartPoint, WaistRightDart, 2, P1)
         FilledRectangleMarking(P0)
         FilledRectangleMarking(P1)
         Select Case udtStyle.ULength
            Case 2
               '*  Left Side is curved
               AddLineBP(WaistRightDart, FUDartPoint)

               '*  Draw Lines from the Point of Dart to the 2 points of the Hemline
               Locate(FUDartPoint, ShoulderRight, 2, P0)
               Locate(FUDartPoint, WaistRightDart, 2, P1)
               FilledRectangleMarking(P0)
               FilledRectangleMarking(P1)

               dpP0.X = 0 : dpP0.Y = FrontFinLength
               AddLineBP(dpP0, WaistRightDart)
         End Select

         '*  Side Front Pattern
         gActiveCAD.SetLayer(-1, 102)
         gActiveCAD.SetColor(-1, colUSFront)

         ' The side front's yoke edge runs from the moved seam top to the moved armhole top.
         AddLineBP(ShoulderLeft, ArmscyeBottom)

         gdFSideseamLength = LINELENGTH(FSideWaist, FArmDepth)

         AddArcBP(ArmscyeBottom, LArmMid, FArmDepth)
         gdFArmBot = LENGTHOFARC(ArmscyeBottom, LArmMid, FArmDepth)
         gdFArmLength = gdFArmTop + gdFArmBot

         ' P0 and P1 are notches 2 from the dart point, and P2 sits 1.75 toward the left dart leg.
         ' The arc from P0 through P2 to P1 curves the side front's seam past the dart point.
         Locate(FUDartPoint, ShoulderLeft, 2, P0)
         Locate(FUDartPoint, WaistLeftDart, 2, P1)
         Locate(FUDartPoint, WaistLeftDart, 1.75, P2)

         FilledRectangleMarking(P0)
         FilledRectangleMarking(P1)

         AddLineBP(ShoulderLeft, P0)
         AddArcBP(P0, P2, P1)

         AddLineBP(FSideWaist, FArmDepth)
         Select Case udtStyle.ULength
            Case 2
               '*  Left Side is curved
               AddLineBP(WaistLeftDart, P1)
               AddLineBP(FSideWaist, WaistLeftDart)
         End Select
         '*  Special Grainline for this (Waistfit) doesn't move...
         dpP0.X = FArmDepth.X + 4 : dpP0.Y = FArmDepth.Y
         dpP1.X = dpP0.X : dpP1.Y = FrontFinLength + 3
         DrawGrainline(dpP0, dpP1)
         Select Case udtStyle.ULength
            Case 2
               dpP0.X = 0 : dpP0.Y = FSideWaist.Y
               If udtStyle.NumFTorsoDarts > 0 Then
                  gdEmpireFWaistLength = LINELENGTH(dpP0, FSideWaist) - (dDartWidth * udtStyle.NumFTorsoDarts)
               Else
                  gdEmpireFWaistLength = LINELENGTH(dpP0, FSideWaist)
               End If
               gdFWaistLength = FWaist
               gdFStWaistLen = gdFWaistLength
            Case Else
               ' For long lengths, the empire princess waistline receives the lower notch and the
               ' dart point.
               EmpirePrincessFrontWaistline(P1, FUDartPoint)

         End Select

         '* Put text in piece
         dpP0.X = FUDartPoint.X + 0.5 : dpP0.Y = Depth
         gsPieceName = "Front"
         DrawStyleText(dpP0, 100)

         ' The side front name is placed 4.25 from the arm depth and 1 less in Y.
         dpP0.X = FArmDepth.X + 4.25 : dpP0.Y = FArmDepth.Y - 1
         '*  NEED to set Unseamed Front to UFront; has a different layer color than UnseamedNew
         '*  so that we can set individual colors to each part.
         gsPieceName = "Side Front"
         DrawText(dpP0, 102)
         '*  put in seamline
         If udtSetting.SeamAll > 0 Then AddSeams(100, colUFront, True)
         ' Each piece gets seams on its own layer and color.
         If udtSetting.SeamAll > 0 Then AddSeams(102, colUSFront, True)

         If udtStyle.ULength = 2 Then BeltFront()
         ' Only the side front layer 102 is separated here, with the offset from
         ' GetSeparatePiecesFrontOffset.
         GetSeparatePiecesFrontOffset(dpP0)
         SeparatePieces(102, dpP0)
      Catch ex As Exception
         Dim sProcName As String = (System.Reflection.MethodBase.GetCurrentMethod().Name)
         GeneralError(sProcName, ex)

      End Try
   End Sub
   ''' <summary>
   ''' Back princess with a shoulder yoke, a center back on layer 104 and a side back on layer 105.
   ''' Unlike the other backs, Depth here is two thirds of Cf, and shoulder darts are placed
   ''' unconditionally.
   ''' </summary>
   Friend Sub DressShoulderPrincessYokedBack()
      GetDressWaistLength(FrontFinLength, BackFinLength)


      GetBackDartPoint(BUDartPoint, BLDartPoint)
      GetChest(FChest, BChest)
      GetWaist(FWaist, BWaist)
      GetHip(FHip, BHip)
      CalcNeckline()
      CalcNeckShoulderPoints(BustAdj)

      BWDart = GetBackDartWidth(BWaist, BHip)
      Depth = (udtMeas.Cf / 3) * 2
      BArmDepth.X = -(gdBodyWidth - BChest)
      BArmDepth.Y = Depth
      ' The side waist starts 0.75 inside the hip at Y 0, then CalcEmpireBackDarts receives it.
      BSideWaist.X = -(gdBodyWidth - (BHip - 0.750))
      BSideWaist.Y = 0

      ' This sets the module field CbWaist, which the armhole points below subtract.
      CbWaist = (Depth + 1) - (udtMeas.Cb / 2)
      YokeDepth = udtMeas.Cb - udtSetting.BNeckDepth - udtSetting.BYokeDepth

      ' Keeps the yoke at least 0.25 past the arm depth. For example, a yoke at 7 with arm depth
      ' 12 moves to 12.25.
      If YokeDepth < BArmDepth.Y Then YokeDepth = BArmDepth.Y + 0.25

      Dim dpTopPt As New Point2d
      dpTopPt.X = -gdBodyWidth : dpTopPt.Y = YokeDepth

      CalcEmpireBackDarts(BArmDepth, BUDartPoint, BackFinLength, BWaist, BHip, BSideWaist)
      GetEmpireFinLength(FrontFinLength, BackFinLength)

      CalcBackShoulderDarts()
      UArmMid.X = gdpBShldPt.X - 0.5 + udtSetting.BChestWidth
      UArmMid.Y = gdpBShldPt.Y - 0.75 + udtSetting.BChestLevel - udtSetting.Armdrop - CbWaist

      ArmscyeTop.X = UArmMid.X - 0.01
      ArmscyeTop.Y = gdpBShldPt.Y - ((gdpBShldPt.Y - Depth) * 0.4) + udtSetting.BChestLevel - udtSetting.Armdrop - CbWaist

      '*  Make up the ArmscyeShoulder Point
      ShoulderLeft.X = BUDartPoint.X : ShoulderLeft.Y = YokeDepth

      ' The dart legs are placed half the back dart width each side of BUDartPoint, at Y 0.
      WaistLeftDart.X = BUDartPoint.X - (BWDart / 2) : WaistLeftDart.Y = 0
      WaistRightDart.X = BUDartPoint.X + (BWDart / 2) : WaistRightDart.Y = 0

      CalcBackArmDepth(gdFSideseamLength, BSideWaist, BArmDepth)

      '*  Get back extensions from new drawback
      GetExtensions(FExtension, BExtension)

      GetEmpireFinLength(FrontFinLength, BackFinLength)

      '*  Do the armscyeyoke
      ArmscyeDartedYokeBack(gdpBNeckPt, gdpBShldPt, UArmMid, ArmscyeTop, BArmDepth)

      '*  Draw centerback/bellowsdeam details
      DrawAlternateCenterBack(dpTopPt, BackFinLength, BExtension, 104, colUBack)
      gActiveCAD.SetLayer(-1, 104)
      gActiveCAD.SetColor(-1, colUBack)
      ' The center back piece gets the yoke from center back to ShoulderLeft, the seam down to
      ' BUDartPoint and a circle mark there.
      dpP0.X = -gdBodyWidth : dpP0.Y = ShoulderLeft.Y
      AddLineBP(dpP0, ShoulderLeft)
      AddLineBP(ShoulderLeft, BUDartPoint)

      '*  Then Add dart marking for BUDartPoint
      FilledCircleMarking(BUDartPoint)
      '*  Backside Pattern
      '*  Change layer; add jiggled back pieces
      gActiveCAD.SetLayer(-1, 105)
      ' The side back layer gets its own copy of the yoke edge and the seam to the dart point, so
      ' each piece has a closed outline on its own layer.
      gActiveCAD.SetColor(-1, colUSBack)
      dpP0.X = UArmMid.X : dpP0.Y = YokeDepth
      AddLineBP(dpP0, ShoulderLeft)
      '*  Now need to add the yoke/top of armsyce

      dpP0.X = UArmMid.X : dpP0.Y = YokeDepth
      ' The short line from the yoke to the armhole top is stored as gdBArmLine and counted in the
      ' armhole total.
      AddLineBP(dpP0, ArmscyeTop)
      '*  Add the lower arm line
      gdBArmLine = LINELENGTH(dpP0, ArmscyeTop)

      dpP1.X = BArmDepth.X - 0.25 : dpP1.Y = BArmDepth.Y
      dpP1.X = ArmscyeTop.X : dpP1.Y = ArmscyeTop.Y - 0.25
      AddArcBP(ArmscyeTop, dpP1, BArmDepth)

      gdBArmBot = LENGTHOFARC(ArmscyeTop, dpP1, BArmDepth)

      gdBArmLength = gdBArmTop + gdBArmBot + gdBArmLine

      FilledCircleMarking(ArmscyeTop)

      AddLineBP(BArmDepth, BSideWaist)

      AddLineBP(ShoulderLeft, BUDartPoint)

      FilledCircleMarking(BUDartPoint)

      '*  AddLines to WaistDart and side seamline

      If udtStyle.WaistFit = 2 Then BSideWaist.X = BArmDepth.X : gdpBSideWaist.X = BSideWaist.X
      AddLineBP(BArmDepth, BSideWaist)

      '*  Add grainline
      dpP0.X = BArmDepth.X - 3 : dpP0.Y = BArmDepth.Y
      ' The side back grainline runs 3 toward center back from the arm depth, down to 3 beyond the
      ' back waist.
      dpP1.X = BArmDepth.X - 3 : dpP1.Y = BackFinLength + 3

      DrawGrainline(dpP0, dpP1)
      ' The empire princess waistline is drawn for every length, and the belted length adds
      ' BeltBack after it.
      EmpirePrincessBackWaistline()

      '*  Put text in piece
      dpP0.X = -(gdBodyWidth - 1) : dpP0.Y = BUDartPoint.Y + 1
      gsPieceName = "Back"
      DrawText(dpP0, 104)
      dpP0.X = BUDartPoint.X + 2 : dpP0.Y = BUDartPoint.Y + 1
      gsPieceName = "Side Back"
      DrawText(dpP0, 105)
      '*  put in seamlines
      If udtSetting.SeamAll > 0 Then AddSeams(104, colUBack, True)
      If udtSetting.SeamAll > 0 Then AddSeams(105, colUSBack, True)
      If udtStyle.ULength = 2 Then
         udtStyle.BeltedBack = True
         gdBWaistLength = BWaist
         gdBStWaistLen = gdBWaistLength
         BeltBack()
      Else
         udtStyle.BeltedBack = False
      End If
      ' The side back is separated first and its X kept in gdSideBackXOffset. The center back is
      ' then separated with an X 5 less.
      GetSeparatePiecesBackOffset(dpP0)
      SeparatePieces(105, dpP0)
      gdSideBackXOffset = dpP0.X

      dpP0.X = dpP0.X - 5
      SeparatePieces(104, dpP0)
      gdBackXOffset = dpP0.X

   End Sub

   ''' <summary>
   ''' Front with a neckline yoke and no bust dart. The yoke seam starts at the neckline level on
   ''' center front.
   ''' </summary>
   Friend Sub DressNoDartNeckYokeFront()
      '* Draws A front that fits without cups or tucks

      Try
         GetDressWaistLength(FrontFinLength, BackFinLength)
         BustCupAdjustment(BustAdj)
         GetChest(FChest, BChest)
         GetWaist(FWaist, BWaist)
         GetHip(FHip, BHip)
         GetExtensions(FExtension, BExtension)
         CalcNeckline()
         CalcNeckShoulderPoints(BustAdj)
         '*  Draw the basic rectangle ABCD
         Depth = (udtMeas.Cf / 3) * 2
         '*  Set up Calcback to include the difference between side waist and
         '* center back bodyrise
         CbWaist = (Depth + 1) - (udtMeas.Cb / 2)
         Depth -= (CbWaist - 0.375)
         dpP0.X = -FChest : dpP0.Y = Depth
         '* Point ("FrontSide") depth is the basic depth + the sideseam finlength + the armdrop
         dpP1.X = -FHip : dpP1.Y = FrontFinLength
         ' Locate receives the chest corner, the hip at the waist and Armdrop, and the result
         ' becomes FArmDepth.
         Locate(dpP0, dpP1, udtSetting.Armdrop, FArmDepth)

         Select Case udtStyle.ULength
            Case 2
               udtStyle.BeltedFront = True

               FSideWaist.X = -(FHip - 0.750) : FSideWaist.Y = 0
               FWDart = GetFrontDartWidth(FWaist, FHip)
               WaistLeftDart.X = FUDartPoint.X - (FWDart / 2) : WaistLeftDart.Y = 0
               WaistRightDart.X = FUDartPoint.X + (FWDart / 2) : WaistRightDart.Y = 0
               '*  rotate to finlength and then to angle
               Locate(WaistRightDart, FUDartPoint, FrontFinLength, WaistRightDart)
               Locate(WaistLeftDart, FUDartPoint, FrontFinLength, WaistLeftDart)
               dDartWidth = LINELENGTH(WaistRightDart, WaistLeftDart)

               Locate(FSideWaist, FArmDepth, FrontFinLength, FSideWaist)
               FSideWaist.Y = FrontFinLength
               WaistRightDart.Y = FrontFinLength
               WaistLeftDart.Y = FrontFinLength
            Case Else
               '*  Long/Full Dress
               udtStyle.BeltedFront = False

               CalcEmpireFrontDarts(SideBottom, FUDartPoint, FrontFinLength, FWaist, FHip, FSideWaist)
               GetEmpireFinLength(FrontFinLength, BackFinLength)
         End Select

         CalcFrontShoulderPt(NeckPt, ShoulderPt)
         CalcFrontArmhole(FArmDepth, UArmMid, ArmscyeTop, LArmMid, ArmscyeBottom)

         '*  Draw centerback/bellowseam details
         Dim a As New Point2d, b As New Point2d, c As New Point2d
         ' With Cf 18, FNeckDepth 3 and BustAdj 0.5, the neckline yoke point is at Y 16.
         a.X = 0 : a.Y = udtMeas.Cf - udtSetting.FNeckDepth + (BustAdj * 2)
         c.X = 0 : c.Y = FrontFinLength - udtSetting.CfExtension
         b.X = 0 : b.Y = a.Y

         '*  Do the armscyeyoke
         NecklineYokeFront(ShoulderPt, ArmscyeTop, UArmMid, BustAdj, a.Y)

         DrawAlternateCenterFront(b, FrontFinLength, FExtension, 100, colUFront)

         gActiveCAD.SetLayer(-1, 100)
         gActiveCAD.SetColor(-1, colUFront)

         Select Case udtStyle.WaistFit
            Case 2
               ' With a straight side seam, gathers move only the armhole top and arm depth
               ' further from center.
               ArmscyeTop.X -= udtSetting.YokeGathers
               FArmDepth.X -= udtSetting.YokeGathers
            Case Else
               ' Otherwise, the armhole top and arm depth are passed to LinePt about FSideWaist
               ' with dAngle, and ArmscyeTop.Y is reset to the midpoint plus FChestLevel.
               dAngle = INCHtoRAD(FSideWaist, FArmDepth, udtSetting.YokeGathers)
               LegLength = LINELENGTH(ArmscyeTop, FSideWaist)
               LinePt(FSideWaist, ArmscyeTop, LegLength, dAngle, ArmscyeTop)
               ArmscyeTop.Y = ShoulderPt.Y - ((ShoulderPt.Y - FArmDepth.Y) / 2) + udtSetting.FChestLevel

               LegLength = LINELENGTH(FArmDepth, FSideWaist)
               LinePt(FSideWaist, FArmDepth, LegLength, dAngle, FArmDepth)
         End Select

         ' The lower piece's top runs straight from the center neckline point to the armhole top.
         AddLineBP(b, ArmscyeTop)
         '*  Now piece across the top!  Shoulder to center, and tangent to arm depth line
         LArmMid.X = ArmscyeTop.X : LArmMid.Y = ArmscyeTop.Y - 0.25

         AddArcBP(ArmscyeTop, LArmMid, FArmDepth)
         gdFArmBot = LENGTHOFARC(ArmscyeTop, LArmMid, FArmDepth)
         gdFArmLength = gdFArmTop + gdFArmBot
         FilledRectangleMarking(ArmscyeTop)

         ' The side seam length is measured before straightening.
         gdFSideseamLength = LINELENGTH(FSideWaist, FArmDepth)

         If udtStyle.WaistFit = 2 Then FSideWaist.X = FArmDepth.X
         gdpFSideWaist.X = FSideWaist.X : gdpFSideWaist.Y = FSideWaist.Y
         AddLineBP(FSideWaist, FArmDepth)

         Select Case udtStyle.ULength
            Case 2
               dpP0.X = 0 : dpP0.Y = FSideWaist.Y
               '* draw sideseam line
               AddLineBP(dpP0, FSideWaist)

               If udtStyle.NumFTorsoDarts > 0 Then
                  PeplumFrontWaistDarts(FUDartPoint, WaistRightDart, WaistLeftDart)
                  gdEmpireFWaistLength = LINELENGTH(dpP0, FSideWaist) - (dDartWidth * udtStyle.NumFTorsoDarts)
               Else
                  gdEmpireFWaistLength = LINELENGTH(dpP0, FSideWaist)
               End If
               gdFWaistLength = FWaist
               gdFStWaistLen = gdFWaistLength

            Case Else
               EmpireFrontWaistline()

         End Select

         '* Put text in piece
         dpP0.X = -4 : dpP0.Y = Depth
         gsPieceName = "Front"
         DrawStyleText(dpP0, 100)
         If (udtSetting.SeamAll > 0) Then AddSeams(100, colUFront, True)
         If udtStyle.ULength = 2 Then
            udtStyle.BeltedFront = True
            gdFWaistLength = FWaist
            gdFStWaistLen = gdFWaistLength
            BeltFront()
         Else
            udtStyle.BeltedFront = False
         End If

      Catch ex As Exception
         Dim sProcName As String = (System.Reflection.MethodBase.GetCurrentMethod().Name)
         GeneralError(sProcName, ex)

      End Try
   End Sub
   ''' <summary>
   ''' Back with a neckline yoke and no darts. It reuses the shoulder-yoke back's shoulder and
   ''' armhole setup.
   ''' </summary>
   Friend Sub DressNoDartNeckYokeBack()
      GetDressWaistLength(FrontFinLength, BackFinLength)
      GetChest(FChest, BChest)
      GetHip(FHip, BHip)
      GetWaist(FWaist, BWaist)
      GetBackSideWaist(BChest, BWaist, BHip, BSideWaist)
      CalcNeckline()
      CalcNeckShoulderPoints(BustAdj)
      GetBackDartPoint(BUDartPoint, BLDartPoint)
      Depth = udtMeas.Cb / 2
      BArmDepth.X = -(gdBodyWidth - BChest)
      BArmDepth.Y = Depth

      Select Case udtStyle.ULength
         Case 2
            udtStyle.BeltedBack = True
            BSideWaist.X = -(gdBodyWidth - (BHip - 0.750))
            BSideWaist.Y = BackFinLength

            BWDart = GetBackDartWidth(BWaist, BHip)
            WaistLeftDart.X = BUDartPoint.X - (BWDart / 2) : WaistLeftDart.Y = 0
            WaistRightDart.X = BUDartPoint.X + (BWDart / 2) : WaistRightDart.Y = 0
            If (udtStyle.BeltedBack = True) Or (udtStyle.ULength = 2) Or (udtStyle.ULength = 3) Then
               '*  rotate to finlength and then to angle
               Locate(WaistRightDart, BUDartPoint, BackFinLength, WaistRightDart)
               Locate(WaistLeftDart, BUDartPoint, BackFinLength, WaistLeftDart)
            End If
            dDartWidth = LINELENGTH(WaistRightDart, WaistLeftDart)

            BArmDepth.X = -(gdBodyWidth - BChest)
            BArmDepth.Y = Depth
            CalcBackArmDepth(gdFSideseamLength, BSideWaist, BArmDepth)

         Case Else
            '*  Long/Full Dress
            udtStyle.BeltedBack = False
            CalcEmpireBackDarts(BArmDepth, BUDartPoint, BackFinLength, BWaist, BHip, BSideWaist)
            GetEmpireFinLength(FrontFinLength, BackFinLength)
            BArmDepth.X = -(gdBodyWidth - BChest)
            BArmDepth.Y = Depth
            If udtStyle.WaistFit = 2 Then
               BSideWaist.X = BArmDepth.X : gdpBSideWaist.X = BSideWaist.X
            End If
            CalcBackArmDepth(gdFSideseamLength, BSideWaist, BArmDepth)
      End Select

      BNeckPt.X = gdpBNeckPt.X : BNeckPt.Y = gdpBNeckPt.Y
      ShoulderPt.X = gdpBShldPt.X : ShoulderPt.Y = gdpBShldPt.Y
      Locate(BNeckPt, ShoulderPt, gdFShLth, ShoulderPt)
      '* Set these points to be the pts on the back of the arm
      '*  Make it so that the Left point becomes the Waist point on the Back Sideseam
      UArmMid.X = ShoulderPt.X - 0.125 : UArmMid.Y = ShoulderPt.Y - 0.75
      ArmscyeTop.X = UArmMid.X - 0.25 + udtSetting.BChestWidth
      ArmscyeTop.Y = ShoulderPt.Y - ((ShoulderPt.Y - BArmDepth.Y) / 2) + udtSetting.BChestLevel

      Select Case udtStyle.YokeStyle
         Case 1
            YokeDepth = ArmscyeTop.Y
         Case Else
            YokeDepth = ArmscyeTop.Y - udtSetting.BYokeDepth
      End Select

      Dim a As New Point2d, b As New Point2d, c As New Point2d
      ' The back yoke starts on center back at Cb - BNeckDepth. For example, Cb 16 and BNeckDepth
      ' 1 give 15.
      a.X = -gdBodyWidth : a.Y = udtMeas.Cb - udtSetting.BNeckDepth
      b.X = -gdBodyWidth : b.Y = BackFinLength - udtSetting.CbExtension
      c.X = -gdBodyWidth : c.Y = a.Y

      GetExtensions(FExtension, BExtension)
      '*  Do the armscyeyoke
      NecklineYokeBack(BNeckPt, ShoulderPt, UArmMid, ArmscyeTop, a.Y)

      '*  Draw centerback/bellowseam details
      DrawAlternateCenterBack(c, BackFinLength, BExtension, 104, colUBack)
      gActiveCAD.SetLayer(-1, 104)
      gActiveCAD.SetColor(-1, colUBack)

      Select Case udtStyle.WaistFit
         Case 2
            ' Straight-seam gathers move the armhole top and arm depth toward larger X.
            ArmscyeTop.X += udtSetting.YokeGathers
            BArmDepth.X += udtSetting.YokeGathers
            BArmDepth.Y = Depth
         Case Else
            '* Else put in Sink at the Yoke Gather distance value
            dAngle = INCHtoRAD(BSideWaist, BArmDepth, udtSetting.YokeGathers)
            LegLength = LINELENGTH(ArmscyeTop, BSideWaist)
            LinePt(BSideWaist, ArmscyeTop, LegLength, -dAngle, ArmscyeTop)
            ArmscyeTop.Y = ShoulderPt.Y - ((ShoulderPt.Y - BArmDepth.Y) / 2) + udtSetting.BChestLevel

            LegLength = LINELENGTH(BArmDepth, BSideWaist)
            LinePt(BSideWaist, BArmDepth, LegLength, -dAngle, BArmDepth)

      End Select

      ' The lower piece's top runs straight from center back to the armhole top.
      AddLineBP(c, ArmscyeTop)
      dpP1.X = ArmscyeTop.X : dpP1.Y = ArmscyeTop.Y - 0.25
      AddArcBP(ArmscyeTop, dpP1, BArmDepth)
      gdBArmBot = LENGTHOFARC(ArmscyeTop, dpP1, BArmDepth)

      gdBArmLength = gdBArmTop + gdBArmBot

      FilledCircleMarking(ArmscyeTop)

      If udtStyle.WaistFit = 2 Then BSideWaist.X = BArmDepth.X
      gdpBSideWaist.X = BSideWaist.X : gdpBSideWaist.Y = BSideWaist.Y
      AddLineBP(BSideWaist, BArmDepth)

      Select Case udtStyle.ULength
         Case 2
            dpP0.X = -gdBodyWidth : dpP0.Y = BSideWaist.Y
            '* draw sideseam line
            AddLineBP(dpP0, BSideWaist)

            If udtStyle.NumBTorsoDarts > 0 Then
               PeplumBackWaistDarts(WaistRightDart, WaistLeftDart)
               gdEmpireBWaistLength = LINELENGTH(dpP0, BSideWaist) - (dDartWidth * udtStyle.NumBTorsoDarts)
            Else
               gdEmpireBWaistLength = LINELENGTH(dpP0, BSideWaist)
            End If
            gdBWaistLength = BWaist : gdBStWaistLen = gdBWaistLength

         Case Else
            EmpireBackWaistline()

      End Select

      '*  Put text in piece
      dpP0.X = -(gdBodyWidth - 2) : dpP0.Y = Depth
      gsPieceName = "Back"
      DrawText(dpP0, 104)
      If (udtSetting.SeamAll > 0) Then AddSeams(104, colUBack, True)
      If udtStyle.ULength = 2 Then BeltBack()
      GetSeparatePiecesBackOffset(dpP0)
      SeparatePieces(104, dpP0)
      gdBackXOffset = dpP0.X

   End Sub

   ''' <summary>
   ''' Front with a tuxedo yoke. There is no matching back in this module, and dTuxedoPt is filled
   ''' by TuxedoYokeFront.
   ''' </summary>
   Friend Sub DressTuxedoYoke()
      '* Draw a dress non tailored armhole front. Assume that length, width, fit and trimstyle are
      '*   already selected/drawn.

      Dim dTuxedoPt As Point2d
      Try
         GetDressWaistLength(FrontFinLength, BackFinLength)
         BustCupAdjustment(BustAdj)

         GetFrontDartPoint(FUDartPoint, FLDartPoint)
         GetChest(FChest, BChest)
         GetWaist(FWaist, BWaist)
         GetHip(FHip, BHip)
         GetExtensions(FExtension, BExtension)

         CalcNeckline()
         CalcNeckShoulderPoints(BustAdj)

         Depth = (udtMeas.Cf / 3) * 2
         CbWaist = (Depth + 1) - (udtMeas.Cb / 2)
         '*  Draw the basic rectangle ABCD
         Depth -= (CbWaist - 0.375)
         CalcSheathSideBustDart(SideTop, SideBottom, FSideWaist, FArmDepth, SideDartCenter, SideDartPt)
         SideDartAngle = CalcAngle(FUDartPoint, SideTop, SideBottom)

         dpP0.X = -FChest : dpP0.Y = Depth
         '* Point ("FrontSide") depth is the basic depth + the sideseam finlength + the armdrop
         dpP1.X = -FHip : dpP1.Y = FrontFinLength
         ' The FArmDepth from CalcSheathSideBustDart is replaced by this Locate on chest, hip and
         ' Armdrop.
         Locate(dpP0, dpP1, udtSetting.Armdrop, FArmDepth)

         Select Case udtStyle.ULength
            Case 2
               udtStyle.BeltedFront = True

               FSideWaist.X = -(FHip - 0.750) : FSideWaist.Y = 0
               FWDart = GetFrontDartWidth(FWaist, FHip)

               WaistLeftDart.X = FUDartPoint.X - (FWDart / 2) : WaistLeftDart.Y = 0
               WaistRightDart.X = FUDartPoint.X + (FWDart / 2) : WaistRightDart.Y = 0
               '*  rotate to finlength and then to angle
               Locate(WaistRightDart, FUDartPoint, FrontFinLength, WaistRightDart)
               Locate(WaistLeftDart, FUDartPoint, FrontFinLength, WaistLeftDart)
               dDartWidth = LINELENGTH(WaistRightDart, WaistLeftDart)


               Locate(FSideWaist, FArmDepth, FrontFinLength, FSideWaist)
               FSideWaist.Y = FrontFinLength
               WaistRightDart.Y = FrontFinLength
               WaistLeftDart.Y = FrontFinLength

            Case Else
               '*  Long/Full Dress
               udtStyle.BeltedFront = False

               CalcEmpireFrontDarts(SideBottom, FUDartPoint, FrontFinLength, FWaist, FHip, FSideWaist)
               GetEmpireFinLength(FrontFinLength, BackFinLength)

         End Select


         CalcFrontShoulderPt(NeckPt, ShoulderPt)
         CalcFrontArmhole(FArmDepth, UArmMid, ArmscyeTop, LArmMid, ArmscyeBottom)

         '*  Do the armscyeyoke
         YokeDepth = udtSetting.FYokeDepth
         TuxedoYokeFront(NeckPt, dTuxedoPt, BustAdj, YokeDepth)

         '*  Draw centerback/bellowseam details
         Dim a As New Point2d, b As New Point2d, c As New Point2d
         a.X = 0 : a.Y = udtMeas.Cf - udtSetting.FNeckDepth
         c.X = 0 : c.Y = FrontFinLength - udtSetting.CfExtension
         b.X = 0 : b.Y = YokeDepth

         DrawAlternateCenterFront(b, FrontFinLength, FExtension, 100, colUFront)

         gActiveCAD.SetLayer(-1, 100)
         gActiveCAD.SetColor(-1, colUFront)

         Select Case udtStyle.WaistFit
            Case 2
               ' With a straight side seam, non-zero gathers move the shoulder, upper mid, armhole
               ' top and arm depth further from center.
               If Not udtSetting.YokeGathers = 0 Then
                  ShoulderPt.X -= udtSetting.YokeGathers
                  UArmMid.X -= udtSetting.YokeGathers

                  ArmscyeTop.X -= udtSetting.YokeGathers
                  FArmDepth.X -= udtSetting.YokeGathers
               End If
            Case Else
               If Not udtSetting.YokeGathers = 0 Then
                  ' Otherwise, the points are passed to LinePt about FSideWaist with dAngle, and
                  ' ArmscyeTop.Y is reset to the midpoint plus FChestLevel.
                  dAngle = INCHtoRAD(FSideWaist, FArmDepth, udtSetting.YokeGathers)
                  LegLength = LINELENGTH(ShoulderPt, FSideWaist)
                  LinePt(FSideWaist, ShoulderPt, LegLength, dAngle, ShoulderPt)
                  LegLength = LINELENGTH(UArmMid, FSideWaist)
                  LinePt(FSideWaist, UArmMid, LegLength, dAngle, UArmMid)
                  LegLength = LINELENGTH(ArmscyeTop, FSideWaist)
                  LinePt(FSideWaist, ArmscyeTop, LegLength, dAngle, ArmscyeTop)
                  ArmscyeTop.Y = ShoulderPt.Y - ((ShoulderPt.Y - FArmDepth.Y) / 2) + udtSetting.FChestLevel

                  LegLength = LINELENGTH(FArmDepth, FSideWaist)
                  LinePt(FSideWaist, FArmDepth, LegLength, dAngle, FArmDepth)
               End If
         End Select

         ' The tuxedo edge runs from the shoulder to the tuxedo point.
         AddLineBP(ShoulderPt, dTuxedoPt)
         Select Case udtStyle.YokeStyle
            Case 2
               ' Style 2: with the tuxedo point at X -5, dpP0 is at -4 and the distance to center
               ' is 4. P0 is placed 4 along from dpP0 toward the tuxedo point, and the arc from
               ' center through -0.25 to P0 rounds the corner.
               dpP0.X = dTuxedoPt.X + 1 : dpP0.Y = YokeDepth
               dpP1.X = 0 : dpP1.Y = YokeDepth

               LegLength = LINELENGTH(dpP0, dpP1)
               Locate(dpP0, dTuxedoPt, LegLength, P0)
               AddLineBP(P0, dTuxedoPt)

               dpP2.X = -0.25 : dpP2.Y = YokeDepth
               AddArcBP(dpP1, dpP2, P0)

            Case 3
               ' Style 3 runs one straight line from center front at the yoke level to the tuxedo
               ' point.
               dpP0.X = 0 : dpP0.Y = YokeDepth

               AddLineBP(dpP0, dTuxedoPt)

            Case Else
               ' Other styles make a corner, with a line to the tuxedo point from 1 past it and a
               ' level line from there to center front.
               dpP0.X = dTuxedoPt.X + 1 : dpP0.Y = YokeDepth
               dpP1.X = 0 : dpP1.Y = YokeDepth

               AddLineBP(dpP0, dTuxedoPt)
               AddLineBP(dpP0, dpP1)

         End Select

         '*  Now piece across the top!  Shoulder to center, and tangent to arm depth line
         AddArcBP(ShoulderPt, UArmMid, ArmscyeTop)
         ' The top armhole arc sets gdFArmTop here.
         gdFArmTop = LENGTHOFARC(ShoulderPt, UArmMid, ArmscyeTop)


         LArmMid.X = ArmscyeTop.X : LArmMid.Y = ArmscyeTop.Y - 0.25

         AddArcBP(ArmscyeTop, LArmMid, FArmDepth)
         gdFArmBot = LENGTHOFARC(ArmscyeTop, LArmMid, FArmDepth)
         gdFArmLength = gdFArmTop + gdFArmBot

         FilledRectangleMarking(ArmscyeTop)

         ' The side seam length is measured before straightening.
         gdFSideseamLength = LINELENGTH(FSideWaist, FArmDepth)

         If udtStyle.WaistFit = 2 Then FSideWaist.X = FArmDepth.X
         gdpFSideWaist.X = FSideWaist.X : gdpFSideWaist.Y = FSideWaist.Y
         AddLineBP(FSideWaist, FArmDepth)

         Select Case udtStyle.ULength
            Case 2
               dpP0.X = 0 : dpP0.Y = FSideWaist.Y
               '* draw sideseam line
               AddLineBP(dpP0, FSideWaist)

               If udtStyle.NumFTorsoDarts > 0 Then
                  PeplumFrontWaistDarts(FUDartPoint, WaistRightDart, WaistLeftDart)
                  If udtStyle.BeltedFront = True Then
                     gdEmpireFWaistLength = LINELENGTH(dpP0, FSideWaist) - (dDartWidth * udtStyle.NumFTorsoDarts)
                  End If
                  gdFWaistLength = FWaist
               Else
                  gdEmpireFWaistLength = LINELENGTH(dpP0, FSideWaist)
                  If udtStyle.BeltedFront = True Then
                     gdFWaistLength = FWaist
                  Else
                     gdFWaistLength = LINELENGTH(dpP0, FSideWaist)
                  End If
               End If
               gdFStWaistLen = gdFWaistLength

            Case Else
               EmpireFrontWaistline()

         End Select

         '* Put text in piece
         dpP0.X = FArmDepth.X + 3 : dpP0.Y = Depth
         gsPieceName = "Front"
         DrawStyleText(dpP0, 100)

         If (udtSetting.SeamAll > 0) Then AddSeams(100, colUFront, True)

         If udtStyle.ULength = 2 Then
            udtStyle.BeltedFront = True
            gdFWaistLength = FWaist
            gdFStWaistLen = gdFWaistLength
            BeltFront()
         Else
            udtStyle.BeltedFront = False
         End If

      Catch ex As Exception
         Dim sProcName As String = (System.Reflection.MethodBase.GetCurrentMethod().Name)
         GeneralError(sProcName, ex)

      End Try
   End Sub


End Module
