''' <summary>
''' Builds the skirt waist outline and places the front and back waist darts, working from body
''' measurements (udtMeas), settings (udtSetting) and style counts (udtStyle). Each drawing and
''' point routine first calls HistoricGetSkirtDimensions, which fills the module fields with hip and
''' waist quarters, the center and side points, the dart offsets and the width of one dart. The dart
''' routines then place each dart's two waist points and its tip, add the waist lines and dart legs,
''' store the drawn waist total in gdFWaistLength or gdBWaistLength, and pass each dart to a truing
''' routine. Center front sits at X = 0 and center back at X = -gdBodyWidth, with the waist at Y =
''' SkirtFinLength and the hip HipDepth below it. The module fields are shared scratch state:
''' parameters and locals with the same names hide them, so in those routines the results go to the
''' caller's variables. HistoricTrueFrontBackWaistlines and HistoricCalcSkirtDartUptake only
''' recompute dart widths and draw nothing.
''' </summary>
Module modHistoricCalcSkirtDarts
#Region "       PRIVATE VARIABLE DECLARATIONS    ---------------------------------------------------------------"
   ''' <summary>
   ''' Quarter hip with ease, shifted by SSMove. HistoricGetSkirtDimensions sets it directly rather
   ''' than through a parameter, so it always holds the most recent call's value.
   ''' </summary>
   Private FHip As Double
   Private BHip As Double
   Private FWaist As Double
   Private BWaist As Double
   Private WaistLen1 As Double
   Private WaistLen2 As Double

   ''' <summary>
   ''' Side waist and side hip points. A draw routine passes these fields into
   ''' HistoricGetSkirtDimensions by reference to refresh them.
   ''' </summary>
   Private FSideWaist As Point2d
   Private BSideWaist As Point2d
   Private FSideHip As Point2d
   Private BSideHip As Point2d

   Private CfWaistPt As Point2d
   Private CbWaistPt As Point2d

   Private FCwd As Double          'FRONT WAIST DART DISTANCE
   Private BCwd As Double          'BACK WAIST DART DISTANCE

   ''' <summary>
   ''' Sideseam, CFront and CBack are all set to SkirtFinLength. They are the Y of the waist before
   ''' any drop is subtracted.
   ''' </summary>
   Private Sideseam As Double
   Private CFront As Double        'CENTER FRONT AT WAIST LINE
   Private CBack As Double         'CENTER BACK AT WAIST LINE

   ''' <summary>
   ''' Width of a single dart, not the total intake for that side. The draw routines place every
   ''' dart on that side with this same width.
   ''' </summary>
   Private BDart As Double
   Private FDart As Double

   'FOR DRAWING FRONT DARTS
   Private dpP0 As Point2d
   ''' <summary>
   ''' Scratch points shared by several routines. Each routine assigns them just before use, so no
   ''' value is meant to carry over between calls.
   ''' </summary>
   Private dpP1 As Point2d

   ''' <summary>
   ''' After the two leg lengths are measured, RDartLen is reused to hold their difference, which is
   ''' then used to equalize the back dart legs.
   ''' </summary>
   Private RDartLen As Double
   Private LDartLen As Double
   Private RDart1 As Point2d
   Private LDart1 As Point2d
   Private DartPt1 As Point2d
   Private RDart2 As Point2d
   Private LDart2 As Point2d
   Private DartPt2 As Point2d
   Private RDart3 As Point2d
   Private LDart3 As Point2d
   Private DartPt3 As Point2d
   Private MidDart1 As Point2d
   Private MidDart2 As Point2d
   Private MidDart3 As Point2d

   ''' <summary>
   ''' Lengths of the waist segments between neighboring darts. They are added into the drawn waist
   ''' total.
   ''' </summary>
   Private Waist1 As Double
   Private Waist2 As Double

   ''' <summary>
   ''' Waist lengths measured along the drafted line with the dart intake taken out. They are
   ''' compared with FWaist and BWaist to correct dart widths.
   ''' </summary>
   Private FWaistLen As Double
   Private BWaistLen As Double

   Private CenterWaist As Point2d    'ENDPOINT OF ONLY DART LEG
   ''' <summary>
   ''' Holds either the full distance to the side waist or a third of it, depending on the routine.
   ''' Read it in context before reusing it.
   ''' </summary>
   Private LegLength As Double

#End Region

#Region "       GENERAL SURROUNDING PROCEDURES   ----------------------------------------------------------------- "
   ''' <summary>
   ''' Fills the caller's ByRef points and widths for the current garment. Each argument hides the
   ''' module field of the same name, so the fields change only when a caller passes them in, as
   ''' every routine here does. Garment type 3 is handed off completely. Other types compute
   ''' everything here and then adjust FDart and BDart so the drafted waist matches the target
   ''' quarter waist.
   ''' </summary>
   Friend Sub HistoricGetSkirtDimensions(ByRef CfWaistPt As Point2d, ByRef CbWaistPt As Point2d, ByRef FSideWaist As Point2d, ByRef BSideWaist As Point2d, ByRef FSideHip As Point2d, ByRef BSideHip As Point2d, ByRef FCwd As Double, ByRef BCwd As Double, ByRef FWaist As Double, ByRef BWaist As Double, ByRef FDart As Double, ByRef BDart As Double)
      Dim tmpDart As Double

      ' For garment type 3, none of the steps below run, including the side seam moves, drops and
      ' dart correction.
      Select Case giGarmentType
         Case 3
            Call GetDressSkirtDimensions(CfWaistPt, CbWaistPt, FSideWaist,
                                         BSideWaist, FSideHip,
                                         BSideHip, FCwd, BCwd,
                                         FWaist, BWaist, FDart, BDart)

         Case Else

            Sideseam = udtSetting.SkirtFinLength
            'THE FRONT AND BACK Waist IS 1/4 Waist/2 WITH EASES INCLUDED
            FWaist = (udtMeas.WaistCir + udtSetting.WaistEase) / 4
            BWaist = (udtMeas.WaistCir + udtSetting.WaistEase) / 4

            'MOVES SIDE SEAM FORWARD OR BACK IF SSMove CONTAINS SOMETHING
            If udtSetting.SSMove = 0 Then
               'DO NOTHING, STAYS ON CENTER LINE
            ElseIf udtSetting.SSMove > 0 Then

               ' A positive SSMove moves width from back to front. With SSMove 0.5, front becomes
               ' 7.75 and back 6.75, so their sum stays the same.
               FWaist = FWaist + udtSetting.SSMove
               BWaist = BWaist - udtSetting.SSMove

            ElseIf udtSetting.SSMove < 0 Then

               ' For a negative SSMove this is the same arithmetic as the positive branch:
               ' Math.Abs(SSMove) equals -SSMove. With SSMove -0.5, front becomes 6.75 and back
               ' 7.75.
               FWaist = FWaist + udtSetting.SSMove
               BWaist = BWaist + Math.Abs(udtSetting.SSMove)

            End If

            ' Example: HipCir 38 plus HipEase 2 gives 40 / 4 = 10 each. The same SSMove shift is
            ' then applied, so hip and waist move together.
            FHip = (udtMeas.HipCir + udtSetting.HipEase) / 4
            BHip = (udtMeas.HipCir + udtSetting.HipEase) / 4

            'MOVES SIDE SEAM FORWARD OR BACK IF SSMove CONTAINS SOMETHING
            If udtSetting.SSMove = 0 Then
               'DO NOTHING, STAYS ON CENTER LINE
            ElseIf udtSetting.SSMove > 0 Then

               FHip = FHip + udtSetting.SSMove
               BHip = BHip - udtSetting.SSMove

            ElseIf udtSetting.SSMove < 0 Then

               FHip = FHip + udtSetting.SSMove
               BHip = BHip + Math.Abs(udtSetting.SSMove)

            End If

            CFront = udtSetting.SkirtFinLength
            CBack = udtSetting.SkirtFinLength
            Sideseam = udtSetting.SkirtFinLength
            ' Publishes the shifted hip quarters in globals for use outside this module.
            gdFrontHip = FHip
            gdBackHip = BHip
            ' Fills one front dart width, one back dart width and the side intake for each side
            ' (tmpDart) from the hip-to-waist difference.
            Call CalcSkirtDartUptake(FDart, BDart, tmpDart)

            ' FCwd and BCwd are the distances from center front and from center back to the first
            ' dart's near leg.
            FCwd = udtSetting.FDartPosition
            BCwd = udtSetting.BDartPosition

            CfWaistPt.X = 0.0#
            CfWaistPt.Y = CFront

            ' The back is drawn to the left of the front, so its center line sits gdBodyWidth to
            ' the left of center front.
            CbWaistPt.X = -gdBodyWidth
            CbWaistPt.Y = CBack

            ' The side waist sits in from the side hip by the side intake. Example: FHip 10 with
            ' tmpDart 1.1 gives X = -8.9.
            FSideWaist.X = -(FHip - tmpDart)
            FSideWaist.Y = Sideseam

            ' Mirror of the front: measured from center back (X = -gdBodyWidth) toward the side,
            ' BHip - tmpDart to the right.
            BSideWaist.X = -(gdBodyWidth - (BHip - tmpDart))
            BSideWaist.Y = Sideseam

            ' Hip points keep the full quarter hip and sit HipDepth below the side waist Y.
            FSideHip.X = -FHip
            FSideHip.Y = FSideWaist.Y - udtSetting.HipDepth

            BSideHip.X = -(gdBodyWidth - BHip)
            BSideHip.Y = BSideWaist.Y - udtSetting.HipDepth

            ' A center-front drop lowers only the center point's Y. X is reset to the same 0, so
            ' the drop never moves the point sideways.
            If udtSetting.CfDrop <> 0 Then
               CfWaistPt.X = 0.0#
               CfWaistPt.Y = CFront - udtSetting.CfDrop
            End If

            If udtSetting.CbDrop <> 0 Then
               CbWaistPt.X = -(gdBodyWidth)
               CbWaistPt.Y = CBack - udtSetting.CbDrop
            End If

            ' A side seam drop recomputes both side waist points. FSideWaist and BSideWaist are
            ' passed as both the first and last argument, so the located point replaces the
            ' original.
            If udtSetting.SsDrop <> 0 Then
               dpP0.X = FSideHip.X
               ' Reference point a quarter unit straight above the hip point, so LocatePtArc gets
               ' a direction along the side seam.
               dpP0.Y = FSideHip.Y + 1 / 4
               LocatePtArc(FSideWaist, dpP0, FSideHip, udtSetting.SsDrop, FSideWaist)

               dpP0.X = BSideHip.X
               dpP0.Y = BSideHip.Y + 1 / 4
               LocatePtArc(BSideWaist, dpP0, BSideHip, udtSetting.SsDrop, BSideWaist)
            End If

            ' Drafted waist lengths with the darts taken out. They are needed because the drops
            ' and side intake make the drawn waist differ from the quarter targets.
            FWaistLen = HistoricCalcFrontWaistLength(CfWaistPt, FSideWaist, FDart)
            BWaistLen = HistoricCalcBackWaistLength(CbWaistPt, BSideWaist, BDart)

            ' Any difference is spread evenly over the darts on that side. Example: front measured
            ' 7.5 against a 7.25 target with 2 darts gives FDart + 0.125. A side with no darts is
            ' left unchanged.
            If FWaistLen <> FWaist Or BWaistLen <> BWaist Then
               If udtStyle.NumFWaistDarts > 0 Then FDart += (FWaistLen - FWaist) / udtStyle.NumFWaistDarts
               If udtStyle.NumBWaistDarts > 0 Then BDart += (BWaistLen - BWaist) / udtStyle.NumBWaistDarts
            End If

      End Select

   End Sub

   ''' <summary>
   ''' Dress variant: takes hip and waist quarters and single-dart widths from other routines
   ''' instead of computing them here, and applies no drops or SSMove.
   ''' </summary>
   Friend Sub HistoricGetDressSkirtDimensions(ByRef CfWaistPt As Point2d, ByRef CbWaistPt As Point2d, ByRef FSideWaist As Point2d, ByRef BSideWaist As Point2d,
                                ByRef FSideHip As Point2d, ByRef BSideHip As Point2d, ByRef FCwd As Double, ByRef BCwd As Double, ByRef FWaist As Double,
                                ByRef BWaist As Double, ByRef FDart As Double, ByRef BDart As Double)

      Call GetHip(FHip, BHip)
      Call GetWaist(FWaist, BWaist)

      FDart = GetFrontWaistDartWidth(FWaist, FHip)
      BDart = GetBackWaistDartWidth(BWaist, BHip)

      'FRONT COUNTER WAIST DART
      FCwd = udtSetting.DartPtHorz - FDart / 2

      BCwd = udtSetting.BTorsoDartPosition

      Sideseam = udtSetting.SkirtFinLength
      CfWaistPt.X = 0.0#
      CfWaistPt.Y = udtSetting.SkirtFinLength

      CbWaistPt.X = -gdBodyWidth
      CbWaistPt.Y = udtSetting.SkirtFinLength

      ' With ULength 1, a side that has no darts keeps the plain waist width at the side seam.
      ' Otherwise the side waist is taken in 3/4 from the hip quarter.
      Select Case udtStyle.ULength
         Case 1
            Select Case udtStyle.NumFWaistDarts
               Case 0
                  FSideWaist.X = -FWaist
               Case Else
                  FSideWaist.X = -(FHip - 3 / 4)
            End Select

            Select Case udtStyle.NumBWaistDarts
               Case 0
                  BSideWaist.X = -(gdBodyWidth - BWaist)
               Case Else
                  BSideWaist.X = -(gdBodyWidth - (BHip - 3 / 4))
            End Select

         Case Else
            ' For any other ULength, both sides are taken in 3/4 from the hip regardless of dart
            ' counts.
            FSideWaist.X = -(FHip - 3 / 4)
            BSideWaist.X = -(gdBodyWidth - (BHip - 3 / 4))
      End Select

      FSideWaist.Y = udtSetting.SkirtFinLength
      BSideWaist.Y = udtSetting.SkirtFinLength

      FSideHip.X = -FHip
      FSideHip.Y = FSideWaist.Y - udtSetting.HipDepth

      BSideHip.X = -(gdBodyWidth - BHip)
      BSideHip.Y = FSideWaist.Y - udtSetting.HipDepth

   End Sub

   ''' <summary>
   ''' Knit variant of the dimension calculation. There are no darts, so each side waist point sits
   ''' directly at the quarter waist width, and the drops are applied exactly as in
   ''' HistoricGetSkirtDimensions.
   ''' </summary>
   Friend Sub HistoricGetKnitSkirtDimensions(ByRef CfWaistPt As Point2d, ByRef CbWaistPt As Point2d, ByRef FSideWaist As Point2d,
                                      ByRef BSideWaist As Point2d, ByRef FSideHip As Point2d, ByRef BSideHip As Point2d,
                                      ByRef FWaist As Double, ByRef BWaist As Double)

      Sideseam = udtSetting.SkirtFinLength

      FWaist = (udtMeas.WaistCir + udtSetting.WaistEase) / 4
      BWaist = (udtMeas.WaistCir + udtSetting.WaistEase) / 4

      'MOVES SIDE SEAM FORWARD OR BACK IF SSMove CONTAINS SOMETHING
      If udtSetting.SSMove = 0 Then
         'DO NOTHING, STAYS ON CENTER LINE
      ElseIf udtSetting.SSMove > 0 Then

         ' Same SSMove rule as the woven version: front gains what the back loses.
         FWaist = FWaist + udtSetting.SSMove
         BWaist = BWaist - udtSetting.SSMove

      ElseIf udtSetting.SSMove < 0 Then

         FWaist = FWaist + udtSetting.SSMove
         BWaist = BWaist + Math.Abs(udtSetting.SSMove)

      End If

      FHip = (udtMeas.HipCir + udtSetting.HipEase) / 4
      BHip = (udtMeas.HipCir + udtSetting.HipEase) / 4

      'MOVES SIDE SEAM FORWARD OR BACK IF SSMove CONTAINS SOMETHING
      If udtSetting.SSMove = 0 Then
         'DO NOTHING, STAYS ON CENTER LINE
      ElseIf udtSetting.SSMove > 0 Then

         FHip = FHip + udtSetting.SSMove
         BHip = BHip - udtSetting.SSMove

      ElseIf udtSetting.SSMove < 0 Then

         FHip = FHip + udtSetting.SSMove
         BHip = BHip + Math.Abs(udtSetting.SSMove)

      End If

      CFront = udtSetting.SkirtFinLength
      CBack = udtSetting.SkirtFinLength
      Sideseam = udtSetting.SkirtFinLength

      gdFrontHip = FHip
      gdBackHip = BHip

      CfWaistPt.X = 0.0#
      CfWaistPt.Y = CFront

      CbWaistPt.X = -gdBodyWidth
      CbWaistPt.Y = CBack

      ' With no darts, the side waist X equals the full shifted quarter waist. Example: 7.25 gives
      ' X = -7.25.
      FSideWaist.X = -FWaist
      FSideWaist.Y = Sideseam

      BSideWaist.X = -(gdBodyWidth - BWaist)
      BSideWaist.Y = Sideseam

      FSideHip.X = -FHip
      FSideHip.Y = FSideWaist.Y - udtSetting.HipDepth

      BSideHip.X = -(gdBodyWidth - BHip)
      BSideHip.Y = BSideWaist.Y - udtSetting.HipDepth

      If udtSetting.CfDrop <> 0 Then
         CfWaistPt.X = 0.0#
         CfWaistPt.Y = CFront - udtSetting.CfDrop
      End If

      If udtSetting.CbDrop <> 0 Then
         CbWaistPt.X = -(gdBodyWidth)
         CbWaistPt.Y = CBack - udtSetting.CbDrop
      End If

      ' Side seam drop uses the same reference point a quarter above each hip point.
      If udtSetting.SsDrop <> 0 Then
         dpP0.X = FSideHip.X
         dpP0.Y = FSideHip.Y + 1 / 4
         LocatePtArc(FSideWaist, dpP0, FSideHip, udtSetting.SsDrop, FSideWaist)

         dpP0.X = BSideHip.X
         dpP0.Y = BSideHip.Y + 1 / 4
         LocatePtArc(BSideWaist, dpP0, BSideHip, udtSetting.SsDrop, BSideWaist)
      End If

   End Sub

   ''' <summary>
   ''' Remeasures each waistline along the arc that is actually drawn and corrects the dart widths
   ''' so the drafted waist, minus the darts, equals FWaist and BWaist. All arguments are ByRef and
   ''' hide the module fields. dpP0 and dpP1 are not parameters, so this writes the shared scratch
   ''' fields.
   ''' </summary>
   Friend Sub HistoricTrueFrontBackWaistlines(ByRef FWaist As Double, ByRef BWaist As Double, ByRef CfWaistPt As Point2d, ByRef CbWaistPt As Point2d, ByRef FSideWaist As Point2d, ByRef BSideWaist As Point2d, ByRef FDart As Double, ByRef BDart As Double, ByRef FCwd As Double, ByRef BCwd As Double)
      Dim TrueWaistLen As Double

      'FOR NUMERIC INACCURACIES WHAT IS DRAWN IS NOT WHAT HAS BEEN CALCULATED
      'CALCULATES THE FRONT WAISTLINE AGAIN BUT THIS TiME TAKES THE ACTUAL DRAWN FRONT WAIST DART INTO ACCOUNT
      dpP0.X = -FCwd
      ' Start of the first front dart and a point a quarter beyond it on the same waist Y. They
      ' set the arc's starting direction toward FSideWaist.
      dpP0.Y = CfWaistPt.Y

      dpP1.X = -(FCwd + 1 / 4)
      dpP1.Y = CfWaistPt.Y

      ' The arc covers only the part from the first dart to the side. FCwd is added back below,
      ' and the dart intake is subtracted.
      TrueWaistLen = LENGTHOFARC(dpP0, dpP1, FSideWaist)

      If udtStyle.NumFWaistDarts = 3 Then
         TrueWaistLen = TrueWaistLen + FCwd - (FDart * 3)
      ElseIf udtStyle.NumFWaistDarts = 2 Then
         TrueWaistLen = TrueWaistLen + FCwd - (FDart * 2)
      Else
         ' Any front dart count other than 2 or 3 is handled as a single dart here and in the
         ' width correction below.
         TrueWaistLen = TrueWaistLen + FCwd - FDart
      End If

      'CALCULATE THE RADIUS TO CREATE THE NEW ARC
      TrueWaistLen = Math.Round(TrueWaistLen, 3)

      'DART WIDTH IS CALCULATED AGAIN FROM THE NEW WAIST LINE
      If udtStyle.NumFWaistDarts = 3 Then
         ' Example: arc 9.0, FCwd 3, FDart 0.8 with 2 darts gives 12 - 1.6 = 10.4. Against FWaist
         ' 10.25, that adds 0.075 to FDart.
         FDart += (TrueWaistLen - FWaist) / 3
      ElseIf udtStyle.NumFWaistDarts = 2 Then
         FDart += (TrueWaistLen - FWaist) / 2
      Else
         FDart += (TrueWaistLen - FWaist)
      End If

      'FOR NUMERIC INACCURACIES WHAT IS DRAWN IS NOT WHAT HAS BEEN CALCULATED
      'CALCULATES THE BACK WAISTLINE AGAIN BUT THIS TiME TAKES THE ACTUAL DRAWN BACK WAIST DART INTO ACCOUNT
      dpP0.X = CbWaistPt.X + BCwd
      dpP0.Y = CbWaistPt.Y

      dpP1.X = CbWaistPt.X + (BCwd + 1 / 4)
      dpP1.Y = CbWaistPt.Y

      TrueWaistLen = LENGTHOFARC(dpP0, dpP1, BSideWaist)

      If udtStyle.NumBWaistDarts = 1 Then
         TrueWaistLen = TrueWaistLen + BCwd - BDart
      ElseIf udtStyle.NumBWaistDarts = 2 Then
         TrueWaistLen = TrueWaistLen + BCwd - (BDart * 2)
      Else
         ' Any back dart count other than 1 or 2 is handled as three darts here and in the width
         ' correction below.
         TrueWaistLen = TrueWaistLen + BCwd - (BDart * 3)
      End If

      'CALCULATE THE RADIUS TO CREATE THE NEW ARC
      TrueWaistLen = Math.Round(TrueWaistLen, 3)
      'DART WIDTH IS CALCULATED AGAIN FROM THE NEW WAIST LINE
      If udtStyle.NumBWaistDarts = 1 Then
         BDart += (TrueWaistLen - BWaist)
      ElseIf udtStyle.NumBWaistDarts = 2 Then
         BDart += (TrueWaistLen - BWaist) / 2
      Else
         BDart += (TrueWaistLen - BWaist) / 3
      End If

   End Sub

#End Region

#Region "       FRONT SKIRT DART PROCEDURES ------------------------------------------------------------"
   ''' <summary>
   ''' Draws one front dart. The sequence is: center-front waist segment, the two dart legs, then
   ''' the segment from the dart to the side waist. The dart is then passed to truing.
   ''' </summary>
   Friend Sub HistoricDrawOneFrontSkirtDart()
      HistoricGetSkirtDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FSideHip, BSideHip, FCwd, BCwd, FWaist, BWaist, FDart, BDart)

      ' Example: FCwd 3 and FDart 1 put the right leg at X = -3, the tip at X = -3.5 and the left
      ' leg at X = -4. The tip is LFDartLength below the center-front waist.
      RDart1.X = -FCwd
      RDart1.Y = CfWaistPt.Y

      DartPt1.X = -(FCwd + FDart / 2)
      DartPt1.Y = CfWaistPt.Y - udtSetting.LFDartLength

      LDart1.X = -(FCwd + FDart)
      LDart1.Y = CfWaistPt.Y

      Call LocateMid(RDart1, LDart1, MidDart1)

      dpP0.X = 0.0#
      dpP0.Y = CfWaistPt.Y

      dpP1.X = -FCwd
      dpP1.Y = CfWaistPt.Y

      Call AddLineBP(dpP0, dpP1)
      Call DrawDartLeg(RDart1, DartPt1)
      Call DrawDartLeg(DartPt1, LDart1)

      Call AddLineBP(LDart1, FSideWaist)

      ' Drawn front waist without the dart: the center-front segment (FCwd) plus the straight
      ' segment from the dart to the side.
      gdFWaistLength = FCwd + LINELENGTH(LDart1, FSideWaist)

      Call TrueFirstFrontDart(RDart1, LDart1, MidDart1, DartPt1)
   End Sub

   ''' <summary>
   ''' Two front darts. The first sits at FCwd. The second is centered halfway between the first
   ''' dart's center and the side waist, and its axis is turned by gdRAngle.
   ''' </summary>
   Friend Sub HistoricDrawTwoFrontSkirtDarts()
      HistoricGetSkirtDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FSideHip, BSideHip, FCwd, BCwd, FWaist, BWaist, FDart, BDart)
      'DART 1
      DartPt1.X = -(FCwd + FDart / 2)
      DartPt1.Y = CfWaistPt.Y - udtSetting.LFDartLength

      RDart1.X = -FCwd
      RDart1.Y = CfWaistPt.Y

      LDart1.X = -(FCwd + FDart)
      LDart1.Y = CfWaistPt.Y

      'MIDPT OF DART 1
      MidDart1.X = DartPt1.X
      MidDart1.Y = LDart1.Y

      'AND A LINE LENGTH TO CREATE A POINT AT THE MIDDART ANGLE
      Call LocateMid(MidDart1, FSideWaist, MidDart2)

      'DART 2; ONLY DART LEG IS FROM THE SIDE WAIST
      Call Locate(MidDart2, LDart1, FDart / 2, RDart2)
      Call Locate(MidDart2, LDart1, -(FDart / 2), LDart2)
      ' The tip is first located toward LDart1 and then recomputed by LinePt from MidDart2 at
      ' -gdRAngle. Its length is a quarter unit shorter than LFDartLength.
      Call Locate(MidDart2, LDart1, udtSetting.LFDartLength - 1 / 4, DartPt2)
      Call LinePt(MidDart2, DartPt2, udtSetting.LFDartLength - 1 / 4, -gdRAngle, DartPt2)

      dpP0.X = 0.0#
      dpP0.Y = CfWaistPt.Y

      dpP1.X = -FCwd
      dpP1.Y = CfWaistPt.Y

      Call AddLineBP(dpP0, dpP1)

      Call DrawDartLeg(RDart1, DartPt1)
      Call DrawDartLeg(DartPt1, LDart1)
      Call AddLineBP(LDart1, RDart2)

      ' Waist segment between the two darts. It is counted in the drawn waist total.
      Waist1 = LINELENGTH(LDart1, RDart2)

      Call DrawDartLeg(RDart2, DartPt2)
      Call DrawDartLeg(LDart2, DartPt2)

      dpP1.X = FSideWaist.X + 1 / 4
      dpP1.Y = FSideWaist.Y - 1 / 20
      Call AddLineBP(LDart2, FSideWaist)

      ' Example: FCwd 3, Waist1 2.5 and a final segment of 2 give gdFWaistLength 7.5.
      gdFWaistLength = FCwd + Waist1 + LINELENGTH(LDart2, FSideWaist)

      ' Both truing calls take MidDart2 as the middle reference.
      Call TrueFirstFrontDart(RDart1, LDart1, MidDart2, DartPt1)
      Call TrueSecondFrontDart(RDart2, LDart2, MidDart2, DartPt2)
   End Sub

   ''' <summary>
   ''' Three front darts. Darts 2 and 3 are centered one and two thirds of the way from dart 1's
   ''' center toward the side waist, and each tip is shorter than the one before.
   ''' </summary>
   Friend Sub HistoricDrawThreeFrontSkirtDarts()
      HistoricGetSkirtDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FSideHip, BSideHip, FCwd, BCwd, FWaist, BWaist, FDart, BDart)
      'DART 1
      DartPt1.X = -(FCwd + FDart / 2)
      DartPt1.Y = CfWaistPt.Y - udtSetting.LFDartLength

      RDart1.X = -FCwd
      RDart1.Y = CfWaistPt.Y

      LDart1.X = -(FCwd + FDart)
      LDart1.Y = CfWaistPt.Y

      'MIDPT OF DART 1
      MidDart1.X = DartPt1.X
      MidDart1.Y = LDart1.Y

      'AND A LINE LENGTH TO CREATE A POINT AT THE MIDDART ANGLE
      LegLength = LINELENGTH(MidDart1, FSideWaist)

      Call Locate(MidDart1, FSideWaist, LegLength / 3, MidDart2)

      'DART 2; ONLY DART LEG IS FROM THE SIDE WAIST
      Call Locate(MidDart2, LDart1, FDart / 2, RDart2)
      Call Locate(MidDart2, LDart1, -(FDart / 2), LDart2)
      Call Locate(MidDart2, LDart1, udtSetting.LFDartLength - 1 / 4, DartPt2)
      ' Dart 2's tip is a quarter unit shorter than LFDartLength. Example: 4.5 gives 4.25.
      Call LinePt(MidDart2, DartPt2, udtSetting.LFDartLength - 1 / 4, -gdRAngle, DartPt2)

      'DART 3; ONLY DART LEG IS FROM THE SIDE WAIST
      Call Locate(MidDart2, FSideWaist, LegLength / 3, MidDart3)
      Call Locate(MidDart3, LDart2, FDart / 2, RDart3)
      Call Locate(MidDart3, LDart2, -(FDart / 2), LDart3)
      Call Locate(MidDart3, LDart2, udtSetting.LFDartLength - 1 / 2, DartPt3)
      ' Dart 3's tip is a half unit shorter. Example: 4.5 gives 4.0.
      Call LinePt(MidDart3, DartPt3, udtSetting.LFDartLength - 1 / 2, -gdRAngle, DartPt3)

      dpP0.X = 0.0#
      dpP0.Y = CfWaistPt.Y

      dpP1.X = -FCwd
      dpP1.Y = CfWaistPt.Y

      Call AddLineBP(dpP0, dpP1)

      Call DrawDartLeg(RDart1, DartPt1)
      Call DrawDartLeg(DartPt1, LDart1)
      Call AddLineBP(LDart1, RDart2)

      Waist1 = LINELENGTH(LDart1, RDart2)

      Call DrawDartLeg(RDart2, DartPt2)
      Call DrawDartLeg(LDart2, DartPt2)
      Call AddLineBP(LDart2, RDart3)

      Waist2 = LINELENGTH(LDart2, RDart3)

      Call DrawDartLeg(RDart3, DartPt3)
      Call DrawDartLeg(LDart3, DartPt3)

      Call AddLineBP(LDart3, FSideWaist)

      ' Drawn front waist is the sum of the four segments between center front, the darts and the
      ' side.
      gdFWaistLength = FCwd + Waist1 + Waist2 + LINELENGTH(LDart3, FSideWaist)

      Call TrueFirstFrontDart(RDart1, LDart1, MidDart2, DartPt1)
      Call TrueSecondFrontDart(RDart2, LDart2, MidDart2, DartPt2)
      Call TrueSecondFrontDart(RDart3, LDart3, MidDart3, DartPt3)
   End Sub

   ''' <summary>
   ''' Places and draws the front darts using the same thirds layout as the three-dart routine.
   ''' </summary>
   Friend Sub HistoricDrawFourFrontSkirtDarts()
      HistoricGetSkirtDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FSideHip, BSideHip, FCwd, BCwd, FWaist, BWaist, FDart, BDart)

      'DART 1
      DartPt1.X = -(FCwd + FDart / 2)
      DartPt1.Y = CfWaistPt.Y - udtSetting.LFDartLength

      RDart1.X = -FCwd
      RDart1.Y = CfWaistPt.Y

      LDart1.X = -(FCwd + FDart)
      LDart1.Y = CfWaistPt.Y

      'MIDPT OF DART 1
      MidDart1.X = DartPt1.X
      MidDart1.Y = LDart1.Y

      'AND A LINE LENGTH TO CREATE A POINT AT THE MIDDART ANGLE
      LegLength = LINELENGTH(MidDart1, FSideWaist)

      Call Locate(MidDart1, FSideWaist, LegLength / 3, MidDart2)

      'DART 2; ONLY DART LEG IS FROM THE SIDE WAIST
      Call Locate(MidDart2, LDart1, FDart / 2, RDart2)
      Call Locate(MidDart2, LDart1, -(FDart / 2), LDart2)
      Call Locate(MidDart2, LDart1, udtSetting.LFDartLength - 1 / 4, DartPt2)
      Call LinePt(MidDart2, DartPt2, udtSetting.LFDartLength - 1 / 4, -gdRAngle, DartPt2)

      'DART 3; ONLY DART LEG IS FROM THE SIDE WAIST
      Call Locate(MidDart2, FSideWaist, LegLength / 3, MidDart3)
      Call Locate(MidDart3, LDart2, FDart / 2, RDart3)
      Call Locate(MidDart3, LDart2, -(FDart / 2), LDart3)
      Call Locate(MidDart3, LDart2, udtSetting.LFDartLength - 1 / 2, DartPt3)
      Call LinePt(MidDart3, DartPt3, udtSetting.LFDartLength - 1 / 2, -gdRAngle, DartPt3)

      dpP0.X = 0.0#
      dpP0.Y = CfWaistPt.Y

      dpP1.X = -FCwd
      dpP1.Y = CfWaistPt.Y

      Call AddLineBP(dpP0, dpP1)

      Call DrawDartLeg(RDart1, DartPt1)
      Call DrawDartLeg(DartPt1, LDart1)
      Call AddLineBP(LDart1, RDart2)

      Waist1 = LINELENGTH(LDart1, RDart2)

      Call DrawDartLeg(RDart2, DartPt2)
      Call DrawDartLeg(LDart2, DartPt2)
      Call AddLineBP(LDart2, RDart3)

      Waist2 = LINELENGTH(LDart2, RDart3)

      Call DrawDartLeg(RDart3, DartPt3)
      Call DrawDartLeg(LDart3, DartPt3)

      Call AddLineBP(LDart3, FSideWaist)

      ' Front waist total uses the same four segments as the three-dart layout.
      gdFWaistLength = FCwd + Waist1 + Waist2 + LINELENGTH(LDart3, FSideWaist)

      Call TrueFirstFrontDart(RDart1, LDart1, MidDart2, DartPt1)
      Call TrueSecondFrontDart(RDart2, LDart2, MidDart2, DartPt2)
      Call TrueSecondFrontDart(RDart3, LDart3, MidDart3, DartPt3)

   End Sub

   ''' <summary>
   ''' Computes one front dart's points without drawing. RDart1, LDart1 and DartPt1 are parameters
   ''' that hide the fields, so the points go to the caller. The same X rule as
   ''' HistoricDrawOneFrontSkirtDart applies.
   ''' </summary>
   Friend Sub HistoricCalcOneFrontSkirtDartPoint(ByRef RDart1 As Point2d, ByRef LDart1 As Point2d, ByRef DartPt1 As Point2d)
      HistoricGetSkirtDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FSideHip, BSideHip, FCwd, BCwd, FWaist, BWaist, FDart, BDart)

      CenterWaist.X = -(FCwd + FDart)
      CenterWaist.Y = CfWaistPt.Y

      ' Sets only the module fields CenterWaist and LegLength. Nothing returned to the caller
      ' depends on them.
      LegLength = LINELENGTH(CenterWaist, FSideWaist) / 3

      RDart1.X = -FCwd
      RDart1.Y = CfWaistPt.Y

      DartPt1.X = -(FCwd + FDart / 2)
      DartPt1.Y = CfWaistPt.Y - udtSetting.LFDartLength

      LDart1.X = -(FCwd + FDart)
      LDart1.Y = CfWaistPt.Y
   End Sub

   ''' <summary>
   ''' Computes two front darts without drawing. Dart 2 is centered a third of the way from dart 1's
   ''' far leg (CenterWaist) toward the side waist, and its tip uses the full LFDartLength.
   ''' </summary>
   Friend Sub HistoricCalcTwoFrontSkirtDartPoints(ByRef RDart1 As Point2d, ByRef LDart1 As Point2d, ByRef DartPt1 As Point2d,
                                              ByRef RDart2 As Point2d, ByRef LDart2 As Point2d, ByRef DartPt2 As Point2d)
      HistoricGetSkirtDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FSideHip, BSideHip, FCwd, BCwd, FWaist, BWaist, FDart, BDart)
      'CREATES A POINT ONLY ON THE DART LEG USING FSideWaist
      CenterWaist.X = -(FCwd + FDart)
      CenterWaist.Y = CfWaistPt.Y

      LegLength = LINELENGTH(CenterWaist, FSideWaist) / 3

      ' MidDart2 is the module field, because this routine has no parameter of that name.
      Call Locate(CenterWaist, FSideWaist, LegLength, MidDart2)

      'DART 2
      Call Locate(MidDart2, CenterWaist, FDart / 2, RDart2)
      Call Locate(MidDart2, CenterWaist, -(FDart / 2), LDart2)
      Call Locate(MidDart2, CenterWaist, udtSetting.LFDartLength, DartPt2)
      ' The tip is recomputed at -gdRAngle from MidDart2, as in the draw routines, but without
      ' shortening.
      Call LinePt(MidDart2, DartPt2, udtSetting.LFDartLength, -gdRAngle, DartPt2)

      'DART 1
      DartPt1.X = -(FCwd + FDart / 2)
      DartPt1.Y = CfWaistPt.Y - udtSetting.LFDartLength

      RDart1.X = -FCwd
      RDart1.Y = CfWaistPt.Y

      LDart1.X = -(FCwd + FDart)
      LDart1.Y = CfWaistPt.Y

   End Sub
#End Region

#Region "       BACK SKIRT DART PROCEDURES -----------------------------------------------------------"

   ''' <summary>
   ''' Draws one back dart. The back runs from center back toward the side with X increasing, so
   ''' LDart1 is the near leg and RDart1 the far one.
   ''' </summary>
   Friend Sub HistoricDrawOneBackSkirtDart()
      HistoricGetSkirtDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FSideHip, BSideHip, FCwd, BCwd, FWaist, BWaist, FDart, BDart)

      CenterWaist.X = -(gdBodyWidth - (BCwd + BDart))
      CenterWaist.Y = CbWaistPt.Y

      ' Example: gdBodyWidth 20, BCwd 3.5 and BDart 1 give LDart1.X = -16.5, tip X = -16.0 and
      ' RDart1.X = -15.5.
      LDart1.X = CbWaistPt.X + BCwd
      LDart1.Y = CbWaistPt.Y

      DartPt1.X = -(gdBodyWidth - (BCwd + BDart / 2))
      ' The tip depth is measured from the side waist Y, not the center-back Y, so a center-back
      ' drop does not move the tip.
      DartPt1.Y = BSideWaist.Y - udtSetting.LBDartLength

      RDart1.X = -(gdBodyWidth - (BCwd + BDart))
      RDart1.Y = CbWaistPt.Y

      Call LocateMid(RDart1, LDart1, MidDart1)

      dpP0.X = -gdBodyWidth
      dpP0.Y = CbWaistPt.Y
      dpP1.X = CbWaistPt.X + BCwd
      dpP1.Y = CbWaistPt.Y

      Call AddLineBP(dpP0, dpP1)
      Call DrawDartLeg(LDart1, DartPt1)
      Call DrawDartLeg(RDart1, DartPt1)
      Call AddLineBP(RDart1, BSideWaist)

      ' Drawn back waist without the dart: BCwd plus the segment from the dart to the side waist.
      gdBWaistLength = BCwd + LINELENGTH(RDart1, BSideWaist)

      Call TrueFirstBackDart(RDart1, LDart1, MidDart1, DartPt1)
   End Sub

   ''' <summary>
   ''' Point-only version of the one back dart. The ByRef parameters hide the fields, so the caller
   ''' receives the points.
   ''' </summary>
   Friend Sub HistoricCalcOneBackSkirtDartPoint(ByRef LDart1 As Point2d, ByRef RDart1 As Point2d, ByRef DartPt1 As Point2d)
      HistoricGetSkirtDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FSideHip, BSideHip, FCwd, BCwd, FWaist, BWaist, FDart, BDart)

      CenterWaist.X = -(gdBodyWidth - (BCwd + BDart))
      CenterWaist.Y = CbWaistPt.Y

      LDart1.X = CbWaistPt.X + BCwd
      LDart1.Y = CbWaistPt.Y

      DartPt1.X = -(gdBodyWidth - (BCwd + BDart / 2))
      DartPt1.Y = BSideWaist.Y - udtSetting.LBDartLength

      RDart1.X = -(gdBodyWidth - (BCwd + BDart))
      RDart1.Y = CbWaistPt.Y
   End Sub

   ''' <summary>
   ''' Two back darts. Dart 2 is centered halfway between dart 1's center and the back side waist,
   ''' with its axis at +gdRAngle, the opposite sign to the front, because the back waist runs the
   ''' other way from its center line.
   ''' </summary>
   Friend Sub HistoricDrawTwoBackSkirtDarts()
      HistoricGetSkirtDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FSideHip, BSideHip, FCwd, BCwd, FWaist, BWaist, FDart, BDart)
      'DART 1
      LDart1.X = CbWaistPt.X + BCwd
      LDart1.Y = CbWaistPt.Y

      DartPt1.X = -(gdBodyWidth - (BCwd + BDart / 2))
      DartPt1.Y = BSideWaist.Y - udtSetting.LBDartLength

      RDart1.X = -(gdBodyWidth - (BCwd + BDart))
      RDart1.Y = CbWaistPt.Y

      'MIDPT OF DART 1
      MidDart1.X = DartPt1.X
      MidDart1.Y = LDart1.Y

      'DART 2
      Call LocateMid(MidDart1, BSideWaist, MidDart2)

      ' Leg names are swapped relative to the front: LDart2 is placed at +BDart/2 toward LDart1,
      ' and RDart2 on the other side.
      Call Locate(MidDart2, LDart1, BDart / 2, LDart2)
      Call Locate(MidDart2, LDart1, -(BDart / 2), RDart2)

      Call Locate(MidDart2, LDart1, udtSetting.LBDartLength - 1 / 4, DartPt2)

      Call LinePt(MidDart2, DartPt2, udtSetting.LBDartLength - 1 / 4, gdRAngle, DartPt2)

      RDartLen = LINELENGTH(RDart2, DartPt2)
      LDartLen = LINELENGTH(LDart2, DartPt2)

      ' RDartLen becomes the leg-length difference. Example: left 4.30 and right 4.25 give 0.05.
      ' Passing it negated moves RDart2 along its leg toward or away from the tip so both legs end
      ' up the same length.
      RDartLen = LDartLen - RDartLen
      Call Locate(RDart2, DartPt2, -RDartLen, RDart2)

      dpP1.X = CbWaistPt.X + BCwd
      dpP1.Y = CbWaistPt.Y
      Call AddLineBP(CbWaistPt, dpP1)
      Call DrawDartLeg(LDart1, DartPt1)
      Call DrawDartLeg(RDart1, DartPt1)
      Call AddLineBP(RDart1, LDart2)

      Waist1 = LINELENGTH(RDart1, LDart2)

      Call DrawDartLeg(LDart2, DartPt2)
      Call DrawDartLeg(RDart2, DartPt2)

      Call AddLineBP(RDart2, BSideWaist)

      ' Back waist total, built from the segments between center back, the darts and the side.
      gdBWaistLength = BCwd + Waist1 + LINELENGTH(RDart2, BSideWaist)

      Call TrueFirstBackDart(RDart1, LDart1, MidDart2, DartPt1)
      Call TrueSecondBackDart(RDart2, LDart2, MidDart2, DartPt2)

   End Sub

   ''' <summary>
   ''' Three back darts. They use the same thirds layout as the front, mirrored with +gdRAngle, and
   ''' the tips are shortened by a quarter and a half unit.
   ''' </summary>
   Friend Sub HistoricDrawThreeBackSkirtDarts()
      HistoricGetSkirtDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FSideHip, BSideHip, FCwd, BCwd, FWaist, BWaist, FDart, BDart)
      'DART 1
      LDart1.X = CbWaistPt.X + BCwd
      LDart1.Y = CbWaistPt.Y

      DartPt1.X = -(gdBodyWidth - (BCwd + BDart / 2))
      DartPt1.Y = BSideWaist.Y - udtSetting.LBDartLength

      RDart1.X = -(gdBodyWidth - (BCwd + BDart))
      RDart1.Y = CbWaistPt.Y

      'MIDPT OF DART 1
      MidDart1.X = DartPt1.X
      MidDart1.Y = LDart1.Y

      'AND A LINE LENGTH TO CREATE A POINT AT THE MIDDART ANGLE
      LegLength = LINELENGTH(MidDart1, BSideWaist)

      Call Locate(MidDart1, BSideWaist, LegLength / 3, MidDart2)

      'DART 2; ONLY DART LEG IS FROM THE SIDE WAIST
      Call Locate(MidDart2, LDart1, BDart / 2, LDart2)
      Call Locate(MidDart2, LDart1, -(BDart / 2), RDart2)
      Call Locate(MidDart2, LDart1, udtSetting.LBDartLength - 1 / 4, DartPt2)
      Call LinePt(MidDart2, DartPt2, udtSetting.LBDartLength - 1 / 4, gdRAngle, DartPt2)

      'DART 3; ONLY DART LEG IS FROM THE SIDE WAIST
      Call Locate(MidDart2, BSideWaist, LegLength / 3, MidDart3)
      Call Locate(MidDart3, LDart2, BDart / 2, LDart3)
      Call Locate(MidDart3, LDart2, -(BDart / 2), RDart3)
      Call Locate(MidDart3, LDart2, udtSetting.LBDartLength - 1 / 2, DartPt3)
      Call LinePt(MidDart3, DartPt3, udtSetting.LBDartLength - 1 / 2, gdRAngle, DartPt3)

      RDartLen = LINELENGTH(RDart2, DartPt2)
      LDartLen = LINELENGTH(LDart2, DartPt2)

      ' Only dart 2's legs are equalized. Dart 3's legs are used as located.
      RDartLen = LDartLen - RDartLen
      Call Locate(RDart2, DartPt2, -RDartLen, RDart2)

      dpP1.X = CbWaistPt.X + BCwd
      dpP1.Y = CbWaistPt.Y
      Call AddLineBP(CbWaistPt, dpP1)
      Call DrawDartLeg(LDart1, DartPt1)
      Call DrawDartLeg(RDart1, DartPt1)
      Call AddLineBP(RDart1, LDart2)

      Waist1 = LINELENGTH(RDart1, LDart2)

      Call DrawDartLeg(LDart2, DartPt2)
      Call DrawDartLeg(RDart2, DartPt2)
      Call AddLineBP(RDart2, LDart3)

      ' Segment between darts 2 and 3. It is counted in the back waist total.
      Waist2 = LINELENGTH(RDart2, LDart3)

      Call DrawDartLeg(LDart3, DartPt3)
      Call DrawDartLeg(RDart3, DartPt3)
      Call AddLineBP(RDart3, BSideWaist)

      gdBWaistLength = BCwd + Waist1 + Waist2 + LINELENGTH(RDart3, BSideWaist)

      Call TrueFirstBackDart(RDart1, LDart1, MidDart2, DartPt1)
      Call TrueSecondBackDart(RDart2, LDart2, MidDart2, DartPt2)
      Call TrueThirdBackDart(RDart3, LDart3, MidDart3, DartPt3)
   End Sub

   ''' <summary>
   ''' Point-only two back darts. Dart 2 is centered a third of the way from dart 1's far leg toward
   ''' the side, and its tip sits directly below MidDart2 at the full LBDartLength.
   ''' </summary>
   Friend Sub HistoricCalcTwoBackSkirtDartPoints(ByRef RDart1 As Point2d, ByRef LDart1 As Point2d, ByRef DartPt1 As Point2d, ByRef RDart2 As Point2d, ByRef LDart2 As Point2d, ByRef DartPt2 As Point2d)
      HistoricGetSkirtDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FSideHip, BSideHip, FCwd, BCwd, FWaist, BWaist, FDart, BDart)
      'CREATES A POINT ONLY ON THE DART LEG USING BSideWaist
      CenterWaist.X = -(gdBodyWidth - (BCwd + BDart))
      CenterWaist.Y = CbWaistPt.Y

      LegLength = LINELENGTH(CenterWaist, BSideWaist) / 3

      'DART 2
      Call Locate(CenterWaist, BSideWaist, LegLength, MidDart2)
      ' The minus sign places RDart2 on the side away from CenterWaist, matching the back leg
      ' naming.
      Call Locate(MidDart2, CenterWaist, -(BDart / 2), RDart2)
      Call Locate(MidDart2, CenterWaist, BDart / 2, LDart2)

      DartPt2.X = MidDart2.X
      DartPt2.Y = BSideWaist.Y - udtSetting.LBDartLength

      'DART 1
      LDart1.X = CbWaistPt.X + BCwd
      LDart1.Y = CbWaistPt.Y

      DartPt1.X = -(gdBodyWidth - (BCwd + BDart / 2))
      DartPt1.Y = BSideWaist.Y - udtSetting.LBDartLength

      RDart1.X = -(gdBodyWidth - (BCwd + BDart))
      RDart1.Y = CbWaistPt.Y

      RDartLen = LINELENGTH(RDart2, DartPt2)
      LDartLen = LINELENGTH(LDart2, DartPt2)

      RDartLen = LDartLen - RDartLen
      Call Locate(RDart2, DartPt2, -RDartLen, RDart2)
   End Sub
   ''' <summary>
   ''' Point-only three back darts. MidDart3 is a third of the way in from the side waist and
   ''' MidDart2 a third of the way out from dart 1's far leg, so the three thirds of the span are
   ''' measured from both ends.
   ''' </summary>
   Friend Sub HistoricCalcThreeBackSkirtDartPoints(ByRef RDart1 As Point2d, ByRef LDart1 As Point2d, ByRef DartPt1 As Point2d, ByRef RDart2 As Point2d, ByRef LDart2 As Point2d, ByRef DartPt2 As Point2d, ByRef RDart3 As Point2d, ByRef LDart3 As Point2d, ByRef DartPt3 As Point2d)

      HistoricGetSkirtDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FSideHip, BSideHip, FCwd, BCwd, FWaist, BWaist, FDart, BDart)

      'CREATES POINTS ONLY ON THE DART LEG USING BSideWaist
      CenterWaist.X = -(gdBodyWidth - (BCwd + BDart))
      CenterWaist.Y = CbWaistPt.Y

      LegLength = LINELENGTH(CenterWaist, BSideWaist) / 3

      Call Locate(BSideWaist, CenterWaist, LegLength, MidDart3)

      Call Locate(CenterWaist, BSideWaist, LegLength, MidDart2)


      'DART 2
      Call Locate(MidDart2, CenterWaist, -(BDart / 2), RDart2)
      Call Locate(MidDart2, CenterWaist, BDart / 2, LDart2)

      'DART 3
      Call Locate(MidDart3, BSideWaist, -(BDart / 2), LDart3)
      Call Locate(MidDart3, BSideWaist, BDart / 2, RDart3)

      'DART 1
      LDart1.X = CbWaistPt.X + BCwd
      LDart1.Y = CbWaistPt.Y

      DartPt1.X = -(gdBodyWidth - (BCwd + BDart / 2))
      DartPt1.Y = BSideWaist.Y - udtSetting.LBDartLength

      RDart1.X = -(gdBodyWidth - (BCwd + BDart))
      RDart1.Y = CbWaistPt.Y

      DartPt2.X = MidDart2.X
      ' Dart 2's tip is one unit shorter than LBDartLength, and dart 3's (below) is 1.5 shorter.
      ' Both tips hang straight below their centers.
      DartPt2.Y = BSideWaist.Y - (udtSetting.LBDartLength - 1)

      DartPt3.X = MidDart3.X
      DartPt3.Y = BSideWaist.Y - (udtSetting.LBDartLength - 1.5)

      RDartLen = LINELENGTH(RDart2, DartPt2)
      LDartLen = LINELENGTH(LDart2, DartPt2)

      ' As in the draw routines, only dart 2's right leg is moved to match its left leg length.
      RDartLen = LDartLen - RDartLen
      Call Locate(RDart2, DartPt2, -RDartLen, RDart2)
   End Sub
#End Region

#Region "       ELASTICS SKIRT DART PROCEDURES -----------------------------------------------------------------"
   ''' <summary>
   ''' Elastic-waist front. The front dart width is halved. Dart 2's points are computed for the
   ''' caller, but only dart 1 and the waist lines are drawn. FSideWaist and all dart points are
   ''' ByRef parameters, so the call at 895 fills the caller's FSideWaist rather than the field.
   ''' </summary>
   Friend Sub HistoricDrawElasticFrontSkirtDarts(ByRef FSideWaist As Point2d, ByRef RDart1 As Point2d, ByRef LDart1 As Point2d, ByRef DartPt1 As Point2d, ByRef RDart2 As Point2d, ByRef LDart2 As Point2d, ByRef DartPt2 As Point2d)
      HistoricGetSkirtDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FSideHip, BSideHip, FCwd, BCwd, FWaist, BWaist, FDart, BDart)
      ' Halves the module field FDart. It keeps the halved value until the next dimension call
      ' writes it again.
      FDart = FDart / 2

      'WHERE BEGIN TO CREATE WaistLen1 AND WaistLen2
      Dim CenterWaist As Point2d
      ' This local hides the module field. It marks dart 1's far leg, measured from the
      ' FDartPosition setting rather than FCwd.
      CenterWaist.X = -(udtSetting.FDartPosition + FDart)
      CenterWaist.Y = CfWaistPt.Y

      Dim LegLength As Double = LINELENGTH(CenterWaist, FSideWaist) / 3

      Dim MidDart2 As Point2d
      Call Locate(CenterWaist, FSideWaist, LegLength, MidDart2)

      'DART 2
      Call Locate(MidDart2, CenterWaist, FDart / 2, RDart2)
      Call Locate(MidDart2, CenterWaist, -(FDart / 2), LDart2)
      Call Locate(MidDart2, CenterWaist, udtSetting.LFDartLength, DartPt2)
      Call LinePt(MidDart2, DartPt2, udtSetting.LFDartLength, -gdRAngle, DartPt2)

      'DART 1
      RDart1.X = CfWaistPt.X - (udtSetting.FDartPosition)
      RDart1.Y = CfWaistPt.Y

      DartPt1.X = RDart1.X - FDart / 2
      DartPt1.Y = CfWaistPt.Y - udtSetting.LFDartLength

      LDart1.X = RDart1.X - FDart
      LDart1.Y = CfWaistPt.Y

      Call AddLineBP(CfWaistPt, RDart1)

      WaistLen1 = LINELENGTH(CfWaistPt, RDart1)

      Call DrawDartLeg(RDart1, DartPt1)
      Call DrawDartLeg(DartPt1, LDart1)

      Call AddLineBP(FSideWaist, LDart1)

      WaistLen2 = LINELENGTH(FSideWaist, LDart1)

      ' Drawn front waist for the elastic version: center front to dart 1, plus side waist to dart
      ' 1's far leg.
      gdFWaistLength = WaistLen1 + WaistLen2

      Call TrueFirstFrontDart(RDart1, LDart1, MidDart2, DartPt1)
   End Sub

   ''' <summary>
   ''' Elastic-waist back. The back dart width is halved. Dart 2's points and the leg equalization
   ''' are computed in locals and then discarded, and only dart 1 and the waist lines are drawn.
   ''' </summary>
   Friend Sub HistoricDrawElasticBackSkirtDarts(ByRef BSideWaist As Point2d)
      HistoricGetSkirtDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FSideHip, BSideHip, FCwd, BCwd, FWaist, BWaist, FDart, BDart)
      BDart = BDart / 2

      'WHERE BEGIN TO CREATE WaistLen1 AND WaistLen2
      Dim CenterWaist As Point2d
      CenterWaist.X = CbWaistPt.X + (udtSetting.BDartPosition + BDart)
      CenterWaist.Y = CbWaistPt.Y

      Dim LegLength As Double = LINELENGTH(CenterWaist, BSideWaist) / 3

      Dim MidDart2 As Point2d
      Call Locate(CenterWaist, BSideWaist, LegLength, MidDart2)

      'DART 2
      Dim LDart2 As Point2d
      Dim RDart2 As Point2d
      Dim RDartLen As Double
      Dim LDartLen As Double
      Dim DartPt2 As Point2d

      ' The locals declared above hide the module fields, so none of dart 2's results leave this
      ' routine.
      Call Locate(MidDart2, CenterWaist, -(BDart / 2), RDart2)
      Call Locate(MidDart2, CenterWaist, BDart / 2, LDart2)

      DartPt2.X = MidDart2.X
      DartPt2.Y = CbWaistPt.Y - udtSetting.LBDartLength

      'DART 1
      Dim LDart1 As Point2d
      Dim RDart1 As Point2d
      Dim DartPt1 As Point2d

      LDart1.X = CbWaistPt.X + udtSetting.BDartPosition
      LDart1.Y = CbWaistPt.Y

      DartPt1.X = CbWaistPt.X + (udtSetting.BDartPosition + BDart / 2)
      DartPt1.Y = CbWaistPt.Y - udtSetting.LBDartLength

      RDart1.X = CbWaistPt.X + (udtSetting.BDartPosition + BDart)
      RDart1.Y = CbWaistPt.Y

      RDartLen = LINELENGTH(RDart2, DartPt2)
      LDartLen = LINELENGTH(LDart2, DartPt2)

      RDartLen = LDartLen - RDartLen
      Call Locate(RDart2, DartPt2, -RDartLen, RDart2)

      Dim FLDartPt As Point2d
      ' Same point as LDart1. It is the end of the center-back waist segment.
      FLDartPt.X = CbWaistPt.X + udtSetting.BDartPosition
      FLDartPt.Y = CbWaistPt.Y

      Call AddLineBP(CbWaistPt, FLDartPt)

      WaistLen1 = LINELENGTH(CbWaistPt, FLDartPt)

      Call DrawDartLeg(LDart1, DartPt1)
      Call DrawDartLeg(RDart1, DartPt1)
      Call AddLineBP(RDart1, BSideWaist)

      WaistLen2 = LINELENGTH(RDart1, BSideWaist)

      ' Back waist total is the center-back segment (BDartPosition) plus the segment from the
      ' dart's far leg to the side.
      gdBWaistLength = WaistLen1 + WaistLen2

      Call TrueFirstBackDart(RDart1, LDart1, MidDart2, DartPt1)
   End Sub

#End Region

#Region "       SHEATH SKIRT WAIST DART CALCULATIONS   -------------------------------------------------"
   ''' <summary>
   ''' Splits the total hip-to-waist difference into the width of one front dart, one back dart and
   ''' the side intake for each side. A side with no darts keeps whatever width the caller passed
   ''' in.
   ''' </summary>
   Friend Sub HistoricCalcSkirtDartUptake(ByRef FDart As Double, ByRef BDart As Double, ByRef SDart As Double)
      Dim TotalDart As Double

      Select Case giGarmentType
         Case 5
            ' Both garment-type branches use the same formula. Example: (38 + 2) / 2 - (28 + 1) /
            ' 2 = 20 - 14.5 = 5.5.
            TotalDart = (udtMeas.HipCir + udtSetting.HipEase) / 2 - (udtMeas.WaistCir + udtSetting.WaistEase) / 2
         Case Else
            TotalDart = (udtMeas.HipCir + udtSetting.HipEase) / 2 - (udtMeas.WaistCir + udtSetting.WaistEase) / 2
      End Select

      Dim FPct As Double
      Dim BPct As Double
      Dim SPct As Double

      ' Each branch's shares add up to 1. A positive SSMove gives the back the larger share (0.4
      ' against 0.2), and a negative one gives the front the larger share.
      If udtSetting.SSMove = 0 Then
         FPct = 0.3
         BPct = 0.3
         SPct = 0.4
      ElseIf udtSetting.SSMove < 0 Then
         FPct = 0.4
         BPct = 0.2
         SPct = 0.4
      ElseIf udtSetting.SSMove > 0 Then
         FPct = 0.2
         BPct = 0.4
         SPct = 0.4
      End If

      'FDart AND BDart ARE THE WIDTHS OF ONE FRONT AND BACK DART RESPECTIVELY
      'TotalDart PERENTAGES TO FDart AND BDart WITH EASES INCLUDED
      If udtStyle.NumFWaistDarts > 0 Then
         ' Example: 5.5 * 0.3 with 2 darts gives 0.825 per dart, rounded to 3 decimals.
         FDart = Math.Round(TotalDart * FPct / udtStyle.NumFWaistDarts, 3)
      End If

      If udtStyle.NumBWaistDarts > 0 Then
         BDart = Math.Round(TotalDart * BPct / udtStyle.NumBWaistDarts, 3)
      End If

      ' The side share is halved because there are two side seams. Example: 5.5 * 0.4 / 2 = 1.1.
      SDart = Math.Round(TotalDart * SPct / 2, 3)

   End Sub

#End Region


End Module
