' modNecklineShapesFront routines of modNecklineShapesFront.vb that 004, 013 also compile each (linked).

Partial Module modNecklineShapesFront

   ''' <summary>
   ''' Dispatches on udtStyle.FNeckline to the routine for that front neckline. It copies the shared
   ''' neck and shoulder points into locals and sets the CAD layer and colour before any branch
   ''' draws. An FNeckline value with no Case draws nothing. Case 14 also rewrites the shared
   ''' UClosure, so code that reads UClosure afterwards sees 14.
   ''' </summary>
   Friend Sub DrawFrontNeckline(ByVal FinLength As Double, ByVal iLayerNum As Integer, LayerColor As Color)
      Dim dpCfNeckPt As modStructures.Point2d
      Dim dpFNeckPt As modStructures.Point2d
      Dim dpFShldPt As modStructures.Point2d

      modNecklineCalculations.GetCfNeckPoint(dpCfNeckPt)
      ' The upper dart point mirrors BustPoint to negative X. Its Y is Cf + 2.75 + FNeckPoint -
      ' BustDepth; for example Cf 16, FNeckPoint 0 and BustDepth 10 give 8.75. Several of the
      ' routines below repeat this same formula.
      FUDartPoint.X = -modStructures.udtMeas.BustPoint
      FUDartPoint.Y = modStructures.udtMeas.Cf + 2.75 + modStructures.udtSetting.FNeckPoint - modStructures.udtMeas.BustDepth
      ' The points are copied field by field into locals declared without New, so the branches
      ' work on copies. DrawPleatedNeckline is the routine here that writes a moved neck point
      ' back to gdpFNeckPt itself.
      dpFNeckPt.X = modLIBGlobals.gdpFNeckPt.X
      dpFNeckPt.Y = modLIBGlobals.gdpFNeckPt.Y
      dpFShldPt.X = modLIBGlobals.gdpFShldPt.X
      dpFShldPt.Y = modLIBGlobals.gdpFShldPt.Y

      ' Layer and colour are set before the Select, so the entities each branch adds go onto the
      ' caller's layer and colour unless a branch sets its own.
      gActiveCAD.SetLayer((-1), iLayerNum)
      gActiveCAD.SetColor((-1), LayerColor)
      Select Case modStructures.udtStyle.FNeckline
         Case 40
            Call modNecklineFrontStyles.DrawFrontBellNeckline(dpFNeckPt, iLayerNum, LayerColor)
            Exit Select

         Case 41
            Call modNecklineFrontStyles.DrawFrontDoublePointedNeckline(dpFNeckPt, iLayerNum, LayerColor)
            Exit Select

         Case 43
            Call modNecklineFrontStyles.DrawFrontHeartNeckline(dpFNeckPt, iLayerNum, LayerColor)
            Exit Select

         Case 42
            Call modNecklineFrontStyles.DrawFrontInvertedTriangleNeckline(dpFNeckPt, iLayerNum, LayerColor)
            Exit Select

         Case 45
            Call modNecklineFrontStyles.DrawFrontNotchedVeeNeckline(dpFNeckPt, iLayerNum, LayerColor)
            Exit Select

         Case 46
            Call modNecklineFrontStyles.DrawFrontOvalNeckline(dpFNeckPt, iLayerNum, LayerColor)
            Exit Select

         Case 47
            Call modNecklineFrontStyles.DrawFrontOpenSquareNeckline(dpFNeckPt, iLayerNum, LayerColor)
            Exit Select

         Case 48
            Call modNecklineFrontStyles.DrawFrontPetalNeckline(dpFNeckPt, FinLength, iLayerNum, LayerColor)
            Exit Select

         Case 49
            Call modNecklineFrontStyles.DrawFrontPointedNeckline(dpFNeckPt, iLayerNum, LayerColor)
            Exit Select

         Case 51
            Call modNecklineFrontStyles.DrawFrontPointedUpNeckline(dpFNeckPt, iLayerNum, LayerColor)
            Exit Select

         Case 44
            Call modNecklineFrontStyles.DrawFrontNotchedSquareNeckline(dpFNeckPt, iLayerNum, LayerColor)
            Exit Select

         Case 50
            Call modNecklineFrontStyles.DrawFrontPointedSweetheartNeckline(dpFNeckPt, iLayerNum, LayerColor)
            Exit Select

         Case 52
            Call modNecklineFrontStyles.DrawFrontRoundedSquareNeckline(dpFNeckPt, iLayerNum, LayerColor)
            Exit Select

         Case 53
            Call modNecklineFrontStyles.DrawFrontScallopedNeckline(dpFNeckPt, iLayerNum, LayerColor)
            Exit Select

         Case 54
            Call modNecklineFrontStyles.DrawFrontStarNeckline(dpFNeckPt, iLayerNum, LayerColor)
            Exit Select

         Case 55
            Call modNecklineFrontStyles.DrawFrontTeardropNeckline(dpFNeckPt, iLayerNum, LayerColor)
            Exit Select

         Case 37
            Call DrawFrontTunicNeckline(dpFNeckPt)
            Exit Select

         Case 7
            Call DrawFunnelNeck(dpFNeckPt)
            Exit Select

         Case 15
            Call DrawBuiltUpNeck(dpFNeckPt)
            Exit Select

         Case 8
            Call DrawDrapedNeckline(dpFShldPt, FinLength, dpFNeckPt)
            Exit Select

         Case 24
            Call DrawPleatedNeckline(dpFNeckPt)
            Exit Select

         Case 26
            Call DrawSteppedNeckline(dpFNeckPt)
            Exit Select

         Case 9
            Call DrawTriangleNeckline(FinLength, dpFNeckPt)
            Exit Select

         Case 10
            Call DrawKeyholeNeckline(FinLength, dpFNeckPt)
            Exit Select

         Case 18
            Call DrawDiamondNeckline(FinLength, dpFNeckPt)
            Exit Select

         Case 2
            Call DrawScoopNeckline(dpFNeckPt)
            Exit Select

         Case 28
            Call DrawJeweledVeeNeckline(dpFNeckPt)
            Exit Select

         Case 17
            Call DrawVeeBoatNeckline()
            Exit Select

         Case 3
            Call DrawVeeNeckline(dpFNeckPt)
            Exit Select

         Case 16
            Call DrawCurvedVeeNeckline(dpFNeckPt)
            Exit Select

         Case 27
            Call DrawTajNeckline(dpFNeckPt)
            Exit Select

         Case 5
            Call DrawSweetHeartNeckline(dpFNeckPt)
            Exit Select

         Case 6
            Call DrawSquareNeckline(dpFNeckPt)
            Exit Select

         Case 1, 21, 30
            Call DrawJewelNeckline(dpFNeckPt)
            Exit Select

         Case 25
            ' Case 25 passes the full dart-to-neck distance and gdRAngle to LinePt, and the result
            ' replaces dpFNeckPt. The arc then runs from the CF neck, through a point 0.25 off
            ' centre front at CF neck height, to that new neck point.
            LegLength = modCalculations.LINELENGTH(FUDartPoint, dpFNeckPt)
            Call modCalculations.LinePt(FUDartPoint, dpFNeckPt, LegLength, gdRAngle, dpFNeckPt)
            dpP1.X = -0.25
            dpP1.Y = dpCfNeckPt.Y
            Call modFunctionCalls.AddArcBP(dpCfNeckPt, dpP1, dpFNeckPt)
            gdFNeckLength = modCalculations.LENGTHOFARC(dpCfNeckPt, dpP1, dpFNeckPt)
            ' The circle marks the arc's midpoint. For example, an arc length of 7 puts the marker
            ' 3.5 along the arc.
            Call modFunctionCalls.LocatePtArc(dpCfNeckPt, dpP1, dpFNeckPt, gdFNeckLength / 2, dpP0)
            Call modMarkings.CircleMarking(dpP0)
            Exit Select

         Case 20
            ' Case 20 only stores the shoulder-to-neck distance in the shared LegLength and adds
            ' no geometry.
            LegLength = modCalculations.LINELENGTH(dpFShldPt, dpFNeckPt)
            Exit Select

         Case 23
            ' The middle point of the Case 23 arc sits at CF neck height, FNeckWidth - 0.25 in X.
            ' The arc ends at the shoulder point, not the neck point.
            dpP1.X = -0.25 + modStructures.udtSetting.FNeckWidth
            dpP1.Y = dpCfNeckPt.Y
            Call modFunctionCalls.AddArcBP(dpCfNeckPt, dpP1, dpFShldPt)
            Exit Select

         Case 19
            ' The two Case 19 arcs share the start (FNeckWidth - 2, Cf + 0.5 + FNeckHeight). The
            ' first reaches the shared neck point through a point 0.25 further left. The second
            ' reaches the CF neck through a point 0.25 off centre at CF neck height.
            dpP0.X = -2 + modStructures.udtSetting.FNeckWidth
            dpP0.Y = modStructures.udtMeas.Cf + 0.5 + modStructures.udtSetting.FNeckHeight
            dpP1.X = -2.25 + modStructures.udtSetting.FNeckWidth
            dpP1.Y = modStructures.udtMeas.Cf + 0.5 + modStructures.udtSetting.FNeckHeight
            Call modFunctionCalls.AddArcBP(dpP0, dpP1, modLIBGlobals.gdpFNeckPt)
            dpP0.X = -2 + modStructures.udtSetting.FNeckWidth
            dpP0.Y = modStructures.udtMeas.Cf + 0.5 + modStructures.udtSetting.FNeckHeight
            dpP1.X = -0.25
            dpP1.Y = dpCfNeckPt.Y
            Call modFunctionCalls.AddArcBP(dpP0, dpP1, dpCfNeckPt)
            Exit Select

         Case 22
            ' The armscye intersection is worked out for the CF neck Y, and its Y is then set to
            ' that height, so the Case 22 cut line runs straight across from the CF neck.
            Call modNecklineCalculations.CalcFrontUpperArmscyeInt(dpCfNeckPt.Y)
            modLIBGlobals.gdpFArmscyeInt.Y = dpCfNeckPt.Y
            Call modFunctionCalls.AddLineBP(dpCfNeckPt, modLIBGlobals.gdpFArmscyeInt)
            Exit Select

         Case 4
            Call DrawBoatNeckline(dpCfNeckPt)
            Exit Select

         Case 11
            ' For Case 11, CollarStyle 28 selects the revere pair and every other value selects
            ' the lapel pair. An exact "Formal Vest" UStyle text picks the vest variant, which
            ' takes no layer or colour arguments.
            Select Case modStructures.udtStyle.CollarStyle
               Case 28
                  If modStructures.udtStyleText.UStyle = "Formal Vest" Then
                     Call modNotchedCollars.RevereVestNeckline()
                  Else
                     Call modNotchedCollars.RevereNeckline(iLayerNum, LayerColor)
                  End If
               Case Else
                  If modStructures.udtStyleText.UStyle = "Formal Vest" Then
                     Call modNotchedCollars.LapelVestNeckline()
                  Else
                     Call modNotchedCollars.LapelNeckline(iLayerNum, LayerColor)
                  End If
            End Select
            Exit Select

         Case 12
            ' For Case 12, only ShawlType values 1 to 4 draw a collar. Any other value leaves this
            ' case empty.
            Select Case modStructures.udtStyle.ShawlType
               Case 1
                  If modStructures.udtStyleText.UStyle = "Formal Vest" Then
                     Call modShawlCollars.ShawlVestCollar()
                  Else
                     Call modShawlCollars.ShawlCollar(iLayerNum, LayerColor)
                  End If
                  Exit Select

               Case 2
                  Call modShawlCollars.WingShawlCollar(iLayerNum, LayerColor)
                  Exit Select

               Case 3
                  Call modShawlCollars.NotchedShawlCollar(iLayerNum, LayerColor)
                  Exit Select

               Case 4
                  Call modShawlCollars.ScallopedShawlCollar(iLayerNum, LayerColor)
                  Exit Select
            End Select
            Exit Select

         Case 34
            Call modShawlCollars.ShelleyNeckline(iLayerNum, LayerColor)
            Exit Select

         Case 14
            ' UClosure is set to 14 before BandNeckline runs, so the band routine and any later
            ' closure code see closure 14 whatever the style held before.
            modStructures.udtStyle.UClosure = 14
            Call modShawlCollars.BandNeckline(FinLength)
            Exit Select

         Case 35
            Call modShawlCollars.SallyNeckline(iLayerNum, LayerColor)
            Exit Select
      End Select
   End Sub

   ''' <summary>
   ''' Draws the jewel curve as an arc from the neck point to the CF neck, through a point 0.25 left
   ''' of centre front at CF neck height. For garment type 1 the curve becomes markings instead of a
   ''' cut line. The arc length is stored in gdFNeckLength in both cases.
   ''' </summary>
   Friend Sub DrawJewelNeckline(FNeckPt As modStructures.Point2d)
      modNecklineCalculations.GetCfNeckPoint(CfNeckPt)
      dpP1.X = -0.25
      dpP1.Y = CfNeckPt.Y
      If giGarmentType = 1 Then
         Call modMarkings.DrawArcMarkings(FNeckPt, dpP1, CfNeckPt)
      Else
         Call modFunctionCalls.AddArcBP(FNeckPt, dpP1, CfNeckPt)
      End If
      gdFNeckLength = modCalculations.LENGTHOFARC(FNeckPt, dpP1, CfNeckPt)
   End Sub

   Friend Sub DrawSquareNeckline(FNeckPt As modStructures.Point2d)
      ' The side line starts at the FNeckPt argument, while the corner comes from the shared
      ' gdpFNeckPt. For example, gdpFNeckPt.X of -3 with FNeckWidth 0 puts the corner at X = -2.
      modNecklineCalculations.GetCfNeckPoint(CfNeckPt)

      ' Corner is 1 to the right of the neck point, moved by FNeckWidth, at CF neck height plus
      ' FNeckHeight. gdFNeckLength covers the side from the neck point to this corner and the
      ' line from the corner to centre front.
      dpP1.X = modLIBGlobals.gdpFNeckPt.X + 1 + modStructures.udtSetting.FNeckWidth
      dpP1.Y = CfNeckPt.Y + modStructures.udtSetting.FNeckHeight
      Call modFunctionCalls.AddLineBP(FNeckPt, dpP1)
      gdFNeckLength = modCalculations.LINELENGTH(FNeckPt, dpP1)

      ' The second line runs from the centre line (X = 0) at CF neck height to the same corner.
      ' Its length is added, so gdFNeckLength holds the sum of both sides.
      dpP0.X = 0
      dpP0.Y = CfNeckPt.Y
      dpP1.x = modLIBGlobals.gdpFNeckPt.X + 1 + modStructures.udtSetting.FNeckWidth
      dpP1.y = CfNeckPt.Y + modStructures.udtSetting.FNeckHeight
      Call modFunctionCalls.AddLineBP(dpP0, dpP1)
      gdFNeckLength = gdFNeckLength + modCalculations.LINELENGTH(dpP0, dpP1)
   End Sub

   ''' <summary>
   ''' The neck curve is an arc from (FNeckWidth - 1, Cf + 0.5 + FNeckHeight), through a point 0.25
   ''' further left, to the shared neck point. The straight vee edge from that start point to the CF
   ''' neck is then drawn as a cut line, or as a CF marking with seam construction, depending on
   ''' closure, garment type, darts and gbFlareCf.
   ''' </summary>
   Friend Sub DrawVeeBoatNeckline()
      Call modNecklineCalculations.GetExtensions(FExtension, BExtension)
      modNecklineCalculations.GetCfNeckPoint(CfNeckPt)
      FUDartPoint.X = -modStructures.udtMeas.BustPoint
      FUDartPoint.Y = modStructures.udtMeas.Cf + 2.75 + modStructures.udtSetting.FNeckPoint - modStructures.udtMeas.BustDepth
      dpP0.X = 0 - 1 + modStructures.udtSetting.FNeckWidth
      dpP0.Y = modStructures.udtMeas.Cf + 0.5F + modStructures.udtSetting.FNeckHeight
      dpP1.X = 0 - 1.25F + modStructures.udtSetting.FNeckWidth
      dpP1.Y = modStructures.udtMeas.Cf + 0.5F + modStructures.udtSetting.FNeckHeight
      Call modFunctionCalls.AddArcBP(dpP0, dpP1, modLIBGlobals.gdpFNeckPt)
      Select Case modStructures.udtStyle.UClosure
         Case 0, 5
            ' For closures 0 and 5, garment type 5 or front dart style 4 turns the vee edge into a
            ' plain cut line.
            If (giGarmentType = 5 Or udtStyle.FDarts = 4) Then
               dpP0.X = 0 - 1 + modStructures.udtSetting.FNeckWidth
               dpP0.Y = modStructures.udtMeas.Cf + 0.5F + modStructures.udtSetting.FNeckHeight
               Call modFunctionCalls.AddLineBP(dpP0, CfNeckPt)
            Else
               dpP0.X = 0 - 1 + modStructures.udtSetting.FNeckWidth
               dpP0.Y = modStructures.udtMeas.Cf + 0.5F + modStructures.udtSetting.FNeckHeight
               ' A flared centre front keeps the vee edge as a cut line. Otherwise it becomes a CF
               ' marking, and the seam allowance lines are built only when SeamAll is positive.
               If gbFlareCf = True Then
                  Call modFunctionCalls.AddLineBP(dpP0, CfNeckPt)
               Else
                  Call modMarkings.DrawCF(dpP0, CfNeckPt)
                  If udtSetting.SeamAll > 0 Then
                     ' Locate steps SeamAll in from each end of the vee edge. LinePt then applies
                     ' +gdRAngle from one end and -gdRAngle from the other, which gives P0 and P1
                     ' for the seam allowance line.
                     Call modCalculations.Locate(dpP0, CfNeckPt, udtSetting.SeamAll, P0)
                     Call modCalculations.LinePt(dpP0, P0, udtSetting.SeamAll, gdRAngle, P0)
                     Call modCalculations.Locate(CfNeckPt, dpP0, udtSetting.SeamAll, P1)
                     Call modCalculations.LinePt(CfNeckPt, P1, udtSetting.SeamAll, -gdRAngle, P1)
                     ' A vertical line at X = FExtension, from CF neck height to Y = 0, is crossed
                     ' with the P0-P1 line. The crossing Int1 is where the first hemline seam
                     ' marking stops and where the extension's CF marking ends.
                     dpP0.x = FExtension
                     dpP0.y = CfNeckPt.y
                     dpP1.x = FExtension
                     dpP1.y = 0
                     Call modCalculations.FindInt(P0, P1, dpP0, dpP1, Int1)
                     Call modMarkings.DrawHemlineSeam(P0, Int1)
                     dpP0.x = FExtension
                     dpP0.y = CfNeckPt.y
                     Call modMarkings.DrawCF(dpP0, Int1)
                     ' Locate is given -SeamAll from P0 toward P1, and the result replaces P1. The
                     ' last two seam markings are drawn from that point and from a P0 rebuilt with
                     ' -gdRAngle.
                     Call modCalculations.Locate(P0, P1, 0 - udtSetting.SeamAll, P1)
                     Call modMarkings.DrawHemlineSeam(P1, P0)
                     Call modCalculations.LinePt(P1, P0, udtSetting.SeamAll, -gdRAngle, P0)
                     Call modMarkings.DrawHemlineSeam(P0, P1)
                  End If
               End If
            End If
         Case Else
            ' Any closure other than 0 or 5 draws the vee edge as a plain cut line to the CF neck.
            dpP0.X = 0 - 1 + modStructures.udtSetting.FNeckWidth
            dpP0.Y = modStructures.udtMeas.Cf + 0.5F + modStructures.udtSetting.FNeckHeight
            Call modFunctionCalls.AddLineBP(dpP0, CfNeckPt)
            Exit Select
      End Select
   End Sub

   Friend Sub DrawBoatNeckline(CfNeckPt As modStructures.Point2d)
      ' The CfNeckPt parameter takes the place of the module-level point here. The middle point
      ' sits at FNeckWidth - 0.25 and FNeckHeight past the CF neck Y. This routine does not update
      ' gdFNeckLength.
      dpP1.x = -0.25D + modStructures.udtSetting.FNeckWidth
      dpP1.y = CfNeckPt.y + modStructures.udtSetting.FNeckHeight
      Call modFunctionCalls.AddArcBP(CfNeckPt, dpP1, modLIBGlobals.gdpFNeckPt)
   End Sub

   Friend Sub DrawTriangleNeckline(FrontFinLength As Double, FNeckPt As modStructures.Point2d)
      'Front Triangle Neckline is similar to Keyhole Neckline
      'but the top of the triangle closure is not rounded

      Call modNecklineCalculations.GetCfNeckPoint(CfNeckPt)

      ' Resets the CF neck depth in two cases. If Cf - FNeckDepth falls below the finished length,
      ' the CF neck moves to 1 past that length. Otherwise a depth under 3 is replaced by 3. For
      ' example, Cf 16, depth 2 and finished length 10 give 14, which is not below 10, so the CF
      ' neck becomes 13.
      If modStructures.udtMeas.Cf - modStructures.udtSetting.FNeckDepth < FrontFinLength Then
         CfNeckPt.y = FrontFinLength + 1
      ElseIf modStructures.udtSetting.FNeckDepth < 3 Then
         CfNeckPt.y = modStructures.udtMeas.Cf - 3
      End If

      ' The neck arc starts on centre front 0.5 below Cf, not at CfNeckPt, and bends through a
      ' point 0.25 left at the same height.
      dpP0.x = 0
      dpP0.y = modStructures.udtMeas.Cf - 0.5F
      dpP1.x = -0.25D
      dpP1.y = modStructures.udtMeas.Cf - 0.5F
      Call modFunctionCalls.AddArcBP(dpP0, dpP1, FNeckPt)
      modLIBGlobals.gdFNeckLength = LENGTHOFARC(dpP0, dpP1, FNeckPt)

      ' The top slit segment runs from Cf - 0.5 to Cf - (ButtonWidth + 1); ButtonWidth 0.5 ends it
      ' at Cf - 1.5. Closures 1 and 3 draw it as a CF marking and all other closures as a cut
      ' line.
      dpP0.x = 0
      dpP0.y = modStructures.udtMeas.Cf - 0.5F
      dpP1.x = 0
      dpP1.y = modStructures.udtMeas.Cf - (modStructures.udtSetting.ButtonWidth + 1)
      Select Case modStructures.udtStyle.UClosure
         Case 1, 3
            Call modMarkings.DrawCF(dpP0, dpP1)
            Exit Select
         Case Else
            Call modFunctionCalls.AddLineBP(dpP0, dpP1)
            Exit Select
      End Select

      ' Both sides of the triangle meet at (-3, CF neck Y). One side comes from the bottom of the
      ' slit segment and the other from the CF neck point.
      dpP0.x = 0
      dpP0.y = modStructures.udtMeas.Cf - (modStructures.udtSetting.ButtonWidth + 1)
      dpP1.x = -3
      dpP1.y = CfNeckPt.Y
      Call modFunctionCalls.AddLineBP(dpP0, dpP1)

      dpP1.x = -3
      dpP1.y = CfNeckPt.Y
      Call modFunctionCalls.AddLineBP(CfNeckPt, dpP1)

      ' The button extension is drawn only for closures 1 and 3; the routine itself checks
      ' UClosure.
      Call DrawTriangleNeckButtonExtension(CfNeckPt)
   End Sub

   Friend Sub DrawKeyholeNeckline(FrontFinLength As Double, FNeckPt As modStructures.Point2d)
      'Locate the first CF Neck point if Neckline Depth is small reset it
      Call modNecklineCalculations.GetCfNeckPoint(CfNeckPt)

      ' Uses the same depth reset as the triangle opening: 1 past the finished length when Cf -
      ' FNeckDepth is shorter, otherwise at least 3 below Cf.
      If modStructures.udtMeas.Cf - modStructures.udtSetting.FNeckDepth < FrontFinLength Then
         CfNeckPt.y = FrontFinLength + 1
      ElseIf modStructures.udtSetting.FNeckDepth < 3 Then
         CfNeckPt.y = modStructures.udtMeas.Cf - 3
      End If

      dpP0.x = 0
      dpP0.y = modStructures.udtMeas.Cf - 0.5F
      dpP1.x = -0.25D
      dpP1.y = modStructures.udtMeas.Cf - 0.5F
      Call modFunctionCalls.AddArcBP(dpP0, dpP1, FNeckPt)
      modLIBGlobals.gdFNeckLength = LENGTHOFARC(dpP0, dpP1, FNeckPt)

      dpP0.x = 0
      dpP0.y = modStructures.udtMeas.Cf - 0.5F
      dpP1.x = 0
      dpP1.y = modStructures.udtMeas.Cf - (modStructures.udtSetting.ButtonWidth + 1)
      Select Case modStructures.udtStyle.UClosure
         Case 1, 3
            Call modMarkings.DrawCF(dpP0, dpP1)
            Exit Select
         Case Else
            Call modFunctionCalls.AddLineBP(dpP0, dpP1)
            Exit Select
      End Select

      dpP0.x = 0
      dpP0.y = modStructures.udtMeas.Cf - (modStructures.udtSetting.ButtonWidth + 1)
      dpP1.x = -0.25D
      dpP1.y = CfNeckPt.Y + 0.25F
      ' The lower keyhole is an arc from the bottom of the slit segment to the CF neck, bowed
      ' through a point 0.25 left and 0.25 past the CF neck Y.
      Call modFunctionCalls.AddArcBP(dpP0, dpP1, CfNeckPt)

      Call DrawTriangleNeckButtonExtension(CfNeckPt)
   End Sub

   Friend Sub DrawDiamondNeckline(FrontFinLength As Double, FNeckPt As modStructures.Point2d)
      'Locate the first CF Neck point if Neckline Depth is small reset it
      Call modNecklineCalculations.GetCfNeckPoint(CfNeckPt)

      ' Uses the same depth reset as the triangle and keyhole routines, so the diamond's lower
      ' point never lies past the finished length.
      If modStructures.udtMeas.Cf - modStructures.udtSetting.FNeckDepth < FrontFinLength Then
         CfNeckPt.y = FrontFinLength + 1
      ElseIf modStructures.udtSetting.FNeckDepth < 3 Then
         CfNeckPt.y = modStructures.udtMeas.Cf - 3
      End If

      dpP0.x = 0
      dpP0.y = modStructures.udtMeas.Cf - 0.5F
      dpP1.x = -0.25D
      dpP1.y = modStructures.udtMeas.Cf - 0.5F
      Call modFunctionCalls.AddArcBP(dpP0, dpP1, FNeckPt)
      modLIBGlobals.gdFNeckLength = LENGTHOFARC(dpP0, dpP1, FNeckPt)

      dpP0.x = 0
      dpP0.y = modStructures.udtMeas.Cf - 0.5F
      dpP1.x = 0
      dpP1.y = modStructures.udtMeas.Cf - (modStructures.udtSetting.ButtonWidth + 1)
      Select Case modStructures.udtStyle.UClosure
         Case 1, 3
            Call modMarkings.DrawCF(dpP0, dpP1)
            Exit Select
         Case Else
            Call modFunctionCalls.AddLineBP(dpP0, dpP1)
            Exit Select
      End Select

      ' The side point sits halfway in Y between the slit bottom and the CF neck. For example, Cf
      ' 16 and ButtonWidth 0.5 give a slit bottom of 14.5; with the CF neck at 12 the half-span is
      ' 1.25, so the side point is at 13.25 plus FNeckHeight, at X = FNeckWidth - 3.
      Dim YPosChange As Double = ((modStructures.udtMeas.Cf - (modStructures.udtSetting.ButtonWidth + 1)) - CfNeckPt.Y) / 2

      dpP0.x = 0
      dpP0.y = (modStructures.udtMeas.Cf - (modStructures.udtSetting.ButtonWidth + 1))
      dpP1.x = -3 + modStructures.udtSetting.FNeckWidth
      dpP1.y = CfNeckPt.Y + YPosChange + modStructures.udtSetting.FNeckHeight
      Call modFunctionCalls.AddLineBP(dpP0, dpP1)

      dpP1.x = -3 + modStructures.udtSetting.FNeckWidth
      dpP1.y = CfNeckPt.Y + YPosChange + modStructures.udtSetting.FNeckHeight
      Call modFunctionCalls.AddLineBP(CfNeckPt, dpP1)

      Call DrawTriangleNeckButtonExtension(CfNeckPt)
   End Sub

   ''' <summary>
   ''' Draws the button extension box beside the slit for closures 1 and 3 only. The flap offset is
   ''' 0.25 for ButtonWidth under 0.75 and 0.5 otherwise. GridPos is ButtonWidth / 2 plus that
   ''' offset; ButtonWidth 1 gives GridPos 1.
   ''' </summary>
   Friend Sub DrawTriangleNeckButtonExtension(CfNeckPt As modStructures.Point2d)
      Dim ButtonFlapOffset As Double
      Dim GridPos As Double

      If modStructures.udtSetting.ButtonWidth < 0.75F Then
         ButtonFlapOffset = 0.25F
      End If
      If modStructures.udtSetting.ButtonWidth >= 0.75F Then
         ButtonFlapOffset = 0.5F
      End If
      If modStructures.udtStyle.UClosure = 1 Then
         'Triangle Closure
         GridPos = (modStructures.udtSetting.ButtonWidth / 2) + ButtonFlapOffset
      End If

      Select Case modStructures.udtStyle.UClosure
         Case 1, 3
            dpP1.X = GridPos
            dpP1.Y = CfNeckPt.Y
            Call modFunctionCalls.AddLineBP(CfNeckPt, dpP1)

            If modStructures.udtStyle.UClosure = 3 Then
               'Keyhole Closure
               GridPos = modStructures.udtSetting.ButtonWidth / 2 + ButtonFlapOffset
            End If

            ' The box's outer edge is a line at X = GridPos between Cf - 0.5 and Cf - (ButtonWidth
            ' + 1). The next two lines close it back to the centre line at both ends.
            dpP0.X = GridPos
            dpP0.Y = modStructures.udtMeas.Cf - 0.5F
            dpP1.X = GridPos
            dpP1.Y = modStructures.udtMeas.Cf - (modStructures.udtSetting.ButtonWidth + 1)
            Call modFunctionCalls.AddLineBP(dpP0, dpP1)

            dpP0.X = 0
            dpP0.Y = modStructures.udtMeas.Cf - 0.5F
            dpP1.X = GridPos
            dpP1.Y = modStructures.udtMeas.Cf - 0.5F
            Call modFunctionCalls.AddLineBP(dpP0, dpP1)

            dpP0.X = 0
            dpP0.Y = modStructures.udtMeas.Cf - (modStructures.udtSetting.ButtonWidth + 1)
            dpP1.X = GridPos
            dpP1.Y = modStructures.udtMeas.Cf - (modStructures.udtSetting.ButtonWidth + 1)
            Call modFunctionCalls.AddLineBP(dpP0, dpP1)

            'notches for buttons or snaps
            dpP0.X = 0.125
            ' The notch line sits at Cf - (ButtonWidth + 1.5) / 2, exactly midway between the
            ' box's top and bottom. ButtonWidth 0.5 gives Cf - 1, between Cf - 0.5 and Cf - 1.5.
            ' It runs from X 0.125 back past centre front by ButtonWidth + 0.125.
            dpP0.Y = modStructures.udtMeas.Cf - ((modStructures.udtSetting.ButtonWidth + 1.5F) / 2)
            dpP1.X = dpP0.X - (modStructures.udtSetting.ButtonWidth + 0.125)
            dpP1.Y = dpP0.Y
            Call modMarkings.DrawMarkings(dpP0, dpP1)
            ' The second mark is a 0.25 tick at X 0.125, from 0.125 on one side of the notch line
            ' to 0.125 on the other, so it is centred on the notch.
            dpP0.Y = dpP0.Y + 0.125
            dpP1.X = dpP0.X
            dpP1.Y = dpP0.Y - 0.25
            Call modMarkings.DrawMarkings(dpP0, dpP1)
            Exit Select
      End Select
   End Sub

   ''' <summary>
   ''' Builds a staircase of straight lines from the neck point to centre front. The steps sit at
   ''' 30% and 67% of the vertical drop from the shared neck point to the CF neck, and of the neck
   ''' point's distance from X = 0.
   ''' </summary>
   Friend Sub DrawSteppedNeckline(FNeckPt As modStructures.Point2d)
      Dim YPosChange As Double
      Dim XPosChange As Double

      Call modNecklineCalculations.GetCfNeckPoint(CfNeckPt)
      FUDartPoint.X = -modStructures.udtMeas.BustPoint
      FUDartPoint.Y = modStructures.udtMeas.Cf + 2.75 + modStructures.udtSetting.FNeckPoint - modStructures.udtMeas.BustDepth
      ' Example: a neck point at (-3, 15) and a CF neck Y of 12 give a drop of 3. The step heights
      ' are then 14.1 and 12.99, and the step X positions are -2.1 and -0.99.
      YPosChange = modLIBGlobals.gdpFNeckPt.Y - CfNeckPt.Y
      XPosChange = Math.Abs(modLIBGlobals.gdpFNeckPt.X)

      ' The first horizontal step ends at the neck X shifted by FNeckWidth, not at the 30% X. The
      ' following riser starts from the 30% X.
      dpP1.X = modLIBGlobals.gdpFNeckPt.X + modStructures.udtSetting.FNeckWidth
      dpP1.Y = modLIBGlobals.gdpFNeckPt.Y - (YPosChange * 0.3)
      Call modFunctionCalls.AddLineBP(FNeckPt, dpP1)
      dpP0.X = modLIBGlobals.gdpFNeckPt.X + modStructures.udtSetting.FNeckWidth
      dpP0.Y = modLIBGlobals.gdpFNeckPt.Y - (YPosChange * 0.3)
      dpP1.X = modLIBGlobals.gdpFNeckPt.X + (XPosChange * 0.3)
      dpP1.Y = modLIBGlobals.gdpFNeckPt.Y - (YPosChange * 0.3)
      Call modFunctionCalls.AddLineBP(dpP0, dpP1)

      dpP0.X = modLIBGlobals.gdpFNeckPt.X + (XPosChange * 0.3)
      dpP0.Y = modLIBGlobals.gdpFNeckPt.Y - (YPosChange * 0.3)
      dpP1.X = modLIBGlobals.gdpFNeckPt.X + (XPosChange * 0.3)
      dpP1.Y = modLIBGlobals.gdpFNeckPt.Y - (YPosChange * 0.67)
      Call modFunctionCalls.AddLineBP(dpP0, dpP1)

      dpP0.X = modLIBGlobals.gdpFNeckPt.X + (XPosChange * 0.3)
      dpP0.Y = modLIBGlobals.gdpFNeckPt.Y - (YPosChange * 0.67)
      dpP1.X = modLIBGlobals.gdpFNeckPt.X + (XPosChange * 0.67)
      dpP1.Y = modLIBGlobals.gdpFNeckPt.Y - (YPosChange * 0.67)
      Call modFunctionCalls.AddLineBP(dpP0, dpP1)

      dpP0.X = modLIBGlobals.gdpFNeckPt.X + (XPosChange * 0.67)
      dpP0.Y = modLIBGlobals.gdpFNeckPt.Y - (YPosChange * 0.67)
      dpP1.X = modLIBGlobals.gdpFNeckPt.X + (XPosChange * 0.67)
      ' The last riser stops at CF neck height plus FNeckHeight, and the final line joins that
      ' point to the centre line at the CF neck Y.
      dpP1.Y = CfNeckPt.Y + modStructures.udtSetting.FNeckHeight
      Call modFunctionCalls.AddLineBP(dpP0, dpP1)

      dpP0.X = 0
      dpP0.Y = CfNeckPt.Y
      dpP1.X = modLIBGlobals.gdpFNeckPt.X + (XPosChange * 0.67)
      dpP1.Y = CfNeckPt.Y + modStructures.udtSetting.FNeckHeight
      Call modFunctionCalls.AddLineBP(dpP0, dpP1)
   End Sub

   ''' <summary>
   ''' Builds a pleated neckline as a zigzag of straight segments. The neck point is first moved
   ''' with LinePt from the dart point. Three pleats are then placed at 10%, 30% and 50% of the
   ''' resulting arc length, and the moved neck point is written back to the shared gdpFNeckPt.
   ''' </summary>
   Friend Sub DrawPleatedNeckline(FNeckPt As modStructures.Point2d)
      Dim PleatsWidth As Double

      Call modNecklineCalculations.GetCfNeckPoint(CfNeckPt)
      FUDartPoint.X = -modStructures.udtMeas.BustPoint
      FUDartPoint.Y = modStructures.udtMeas.Cf + 2.75 + modStructures.udtSetting.FNeckPoint - modStructures.udtMeas.BustDepth
      ' NeckBottom is offset 0.6875 in X from the shared neck point and 0.8125 in Y from the CF
      ' neck. Its distance to NeckTop, less 0.25, is the total width shared by the three pleats.
      NeckBottom.X = modLIBGlobals.gdpFNeckPt.X + 0.6875
      NeckBottom.Y = CfNeckPt.Y + 0.8125
      LegLength = modCalculations.LINELENGTH(FUDartPoint, NeckBottom)
      Call modCalculations.LinePt(FUDartPoint, NeckBottom, LegLength, modLIBGlobals.gdRAngle, NeckTop)
      PleatsWidth = modCalculations.LINELENGTH(NeckTop, NeckBottom) - 0.25D
      LegLength = modCalculations.LINELENGTH(FUDartPoint, FNeckPt)
      ' The neck point passed in is replaced by its LinePt result, and every arc measure below
      ' uses this moved point.
      Call modCalculations.LinePt(FUDartPoint, FNeckPt, LegLength, modLIBGlobals.gdRAngle, FNeckPt)

      dpP0.X = 0
      dpP0.Y = CfNeckPt.Y
      dpP1.X = -0.25D
      dpP1.Y = CfNeckPt.Y
      modLIBGlobals.gdFNeckLength = modCalculations.LENGTHOFARC(dpP0, dpP1, FNeckPt)

      modFunctionCalls.LocatePtArc(dpP0, dpP1, FNeckPt, modLIBGlobals.gdFNeckLength * 0.1, P0)
      ' Each pleat's edges sit PleatsWidth / 6 either side of its centre. For example, PleatsWidth
      ' 1.5 puts them 0.25 before and after the centre along the arc.
      modFunctionCalls.LocatePtArc(dpP0, dpP1, FNeckPt, modLIBGlobals.gdFNeckLength * 0.1 - PleatsWidth / 3 / 2, P1)
      modFunctionCalls.LocatePtArc(dpP0, dpP1, FNeckPt, modLIBGlobals.gdFNeckLength * 0.1 + PleatsWidth / 3 / 2, P2)
      modCalculations.LinePt(P1, P0, 0.25D, gdRAngle, P3)
      modCalculations.Locate(P1, P3, 2, P3)
      modMarkings.DrawMarkings(P1, P3)
      modCalculations.LinePt(P2, P0, 0.25D, -gdRAngle, P3)
      modCalculations.Locate(P2, P3, 2, P3)
      modMarkings.DrawMarkings(P2, P3)
      modCalculations.LinePt(P0, P1, 0.25D, -gdRAngle, P3)
      modCalculations.Locate(P0, P3, 2, P3)
      ' The pleat centre point is shifted by -0.125 with Locate relative to P3 before the pleat
      ' centre marking is drawn.
      modCalculations.Locate(P0, P3, -0.125D, P0)
      modMarkings.DrawPleatCenter(P0, P3)
      modFunctionCalls.AddLineBP(dpP0, P1)
      modFunctionCalls.AddLineBP(P1, P0)
      modFunctionCalls.AddLineBP(P0, P2)

      modFunctionCalls.LocatePtArc(dpP0, dpP1, FNeckPt, modLIBGlobals.gdFNeckLength * 0.3, P0)
      modFunctionCalls.LocatePtArc(dpP0, dpP1, FNeckPt, modLIBGlobals.gdFNeckLength * 0.3 - PleatsWidth / 3 / 2, P1)
      ' P2 still holds the previous pleat's far edge at this point, so the connecting segment must
      ' be drawn before P2 is reassigned on the next line.
      modFunctionCalls.AddLineBP(P2, P1)
      modFunctionCalls.LocatePtArc(dpP0, dpP1, FNeckPt, modLIBGlobals.gdFNeckLength * 0.3 + PleatsWidth / 3 / 2, P2)
      modCalculations.LinePt(P1, P0, 0.25D, gdRAngle, P3)
      modCalculations.Locate(P1, P3, 2, P3)
      modMarkings.DrawMarkings(P1, P3)
      modCalculations.LinePt(P2, P0, 0.25D, -gdRAngle, P3)
      modCalculations.Locate(P2, P3, 2, P3)
      modMarkings.DrawMarkings(P2, P3)
      modCalculations.LinePt(P0, P1, 0.25D, -gdRAngle, P3)
      modCalculations.Locate(P0, P3, 2, P3)
      modCalculations.Locate(P0, P3, -0.125D, P0)
      modMarkings.DrawPleatCenter(P0, P3)
      modFunctionCalls.AddLineBP(P1, P0)
      modFunctionCalls.AddLineBP(P0, P2)

      modFunctionCalls.LocatePtArc(dpP0, dpP1, FNeckPt, modLIBGlobals.gdFNeckLength * 0.5, P0)
      modFunctionCalls.LocatePtArc(dpP0, dpP1, FNeckPt, modLIBGlobals.gdFNeckLength * 0.5 - PleatsWidth / 3 / 2, P1)
      modFunctionCalls.AddLineBP(P2, P1)
      modFunctionCalls.LocatePtArc(dpP0, dpP1, FNeckPt, modLIBGlobals.gdFNeckLength * 0.5 + PleatsWidth / 3 / 2, P2)
      modCalculations.LinePt(P1, P0, 0.25D, gdRAngle, P3)
      modCalculations.Locate(P1, P3, 2, P3)
      modMarkings.DrawMarkings(P1, P3)
      modCalculations.LinePt(P2, P0, 0.25D, -gdRAngle, P3)
      modCalculations.Locate(P2, P3, 2, P3)
      modMarkings.DrawMarkings(P2, P3)
      modCalculations.LinePt(P0, P1, 0.25D, -gdRAngle, P3)
      modCalculations.Locate(P0, P3, 2, P3)
      modCalculations.Locate(P0, P3, -0.125D, P0)
      modMarkings.DrawPleatCenter(P0, P3)
      modFunctionCalls.AddLineBP(P1, P0)
      modFunctionCalls.AddLineBP(P0, P2)
      ' The last pleat's far edge joins the moved neck point, which closes the zigzag.
      modFunctionCalls.AddLineBP(P2, FNeckPt)

      ' Later routines read gdpFNeckPt, so they see the moved neck point, not the one passed in.
      modLIBGlobals.gdpFNeckPt.X = FNeckPt.X
      modLIBGlobals.gdpFNeckPt.Y = FNeckPt.Y
   End Sub

   Friend Sub DrawDrapedNeckline(ByVal ShoulderPt As modStructures.Point2d, ByVal FinLength As Double, ByVal FNeckPt As modStructures.Point2d)
      Call GetCfNeckPoint(CfNeckPt)
      FUDartPoint.X = -udtMeas.BustPoint
      FUDartPoint.Y = udtMeas.Cf + 2.75 + udtSetting.FNeckPoint - udtMeas.BustDepth
      ' The neck point moves 0.5 toward the shoulder and P1 is set 1.5 along the same line. P2 and
      ' P3 are centre line points at and 1 past the CF neck height.
      Call modCALCULATIONS.Locate(FNeckPt, ShoulderPt, 0.5, FNeckPt)
      Call modCALCULATIONS.Locate(FNeckPt, ShoulderPt, 1.5, P1)
      P2.X = 0
      P2.Y = CfNeckPt.Y
      P3.X = 0
      P3.Y = CfNeckPt.Y - 1
      dpP2.X = ShoulderPt.X + 1#
      dpP2.Y = ShoulderPt.Y
      ' dAngle is measured at the shoulder between P3 and a point 1 unit along +X. The same
      ' distance-and-angle step from ShoulderPt is then applied to P3, P2, P1 and FNeckPt.
      dAngle = modCALCULATIONS.CalcAngle(ShoulderPt, P3, dpP2)
      LegLength = modCalculations.LINELENGTH(ShoulderPt, P3)
      Call modCalculations.LinePt(ShoulderPt, P3, LegLength, dAngle, P3)
      LegLength = modCALCULATIONS.LINELENGTH(ShoulderPt, P2)
      Call modCalculations.LinePt(ShoulderPt, P2, LegLength, dAngle, P2)
      LegLength = modCALCULATIONS.LINELENGTH(ShoulderPt, P1)
      Call modCalculations.LinePt(ShoulderPt, P1, LegLength, dAngle, P1)
      LegLength = modCALCULATIONS.LINELENGTH(ShoulderPt, FNeckPt)
      Call modCalculations.LinePt(ShoulderPt, FNeckPt, LegLength, dAngle, FNeckPt)
      dpP2.X = P1.X + 1#
      dpP2.Y = P1.Y
      ' A second step, with the angle measured at P1, is applied to P2 and to the neck point. The
      ' result for the neck point is stored in the shared gdpDrapedFNeckPt.
      dAngle = modCalculations.CalcAngle(P1, P2, dpP2)
      LegLength = modCalculations.LINELENGTH(P1, P2)
      Call modCalculations.LinePt(P1, P2, LegLength, dAngle, P2)
      LegLength = modCalculations.LINELENGTH(P1, FNeckPt)
      Call modCalculations.LinePt(P1, FNeckPt, LegLength, dAngle, gdpDrapedFNeckPt)
      dpP0.x = gdpDrapedFNeckPt.X + 10#
      dpP0.y = gdpDrapedFNeckPt.Y
      dpP1.x = 0#
      dpP1.y = FinLength
      ' Int1 is where a line drawn in +X from the draped neck point meets the line from (0,
      ' FinLength) to P2. The CF marking up to it is tagged with mirror-line XData when
      ' gActiveCAD.Last returns an entity handle.
      Call modCalculations.FindInt(gdpDrapedFNeckPt, dpP0, dpP1, P2, Int1)
      Call modMarkings.DrawCF(dpP1, Int1)
      bReturnVal = gActiveCAD.Last(glEHandle0)
      If (bReturnVal = True) Then
         Call modConvertXData.SetMirrorLineXData(glEHandle0)
      End If
      Call modMarkings.DrawMarkings(gdpDrapedFNeckPt, Int1)
      ' P0 lies FacingWidth along the arc from the draped neck point, through P1, to the shoulder.
      ' LinePt then uses twice the angle measured at the draped neck point from -X to P0 to place
      ' the facing edge.
      Call modFunctionCalls.LocatePtArc(gdpDrapedFNeckPt, P1, ShoulderPt, udtSetting.FacingWidth, P0)
      dpP0.x = gdpDrapedFNeckPt.X - 1#
      dpP0.y = gdpDrapedFNeckPt.Y
      dAngle = modCalculations.CalcAngle(gdpDrapedFNeckPt, dpP0, P0)
      Call modCalculations.LinePt(gdpDrapedFNeckPt, P0, udtSetting.FacingWidth, dAngle * 2, P0)
      Call modFunctionCalls.AddLineBP(gdpDrapedFNeckPt, P0)
      dpP1.X = 0#
      dpP1.Y = FinLength
      ' The facing's lower end is FacingWidth from Int1, with the negative distance passed to
      ' Locate relative to (0, FinLength).
      Call modCalculations.Locate(Int1, dpP1, -udtSetting.FacingWidth, P1)
      Call modFunctionCalls.AddLineBP(P0, P1)
      ' The seam and hem width markings are drawn only when SeamAll is positive.
      If udtSetting.SeamAll > 0# Then
         dpP0.x = P1.X
         dpP0.y = P1.Y + udtSetting.SeamAll
         Call modMarkings.DrawMarkings(dpP0, P1)
         dpP0.X = 0#
         dpP0.Y = FinLength
         dpP1.X = 0#
         dpP1.Y = FinLength - udtSetting.HemWidth
         Call modMarkings.DrawMarkings(dpP0, dpP1)
      End If
      Call modMarkings.DrawCF(Int1, P1)
      dpP0.x = 0#
      dpP0.y = 3#
      modLIBGlobals.gsPieceName = "Place on Bias Foldline"
      ' The label is drawn rotated by gdRAngle, and the text angle is then set back to 0 so later
      ' text is not rotated.
      Call gActiveCAD.SetTextAngle(-1, gdRAngle)
      Call modText.DrawTextToAngle(dpP0, gdRAngle)
      Call gActiveCAD.SetTextAngle(-1, 0)
   End Sub

   Friend Sub DrawFunnelNeck(FNeckPt As modStructures.Point2d)
      Dim Wx As Double
      Dim Wy As Double
      Dim dpPt0 As modStructures.Point2d

      Call modNecklineCalculations.GetCfNeckPoint(CfNeckPt)

      FUDartPoint.X = -modStructures.udtMeas.BustPoint
      FUDartPoint.Y = modStructures.udtMeas.Cf + 2.75 + modStructures.udtSetting.FNeckPoint - modStructures.udtMeas.BustDepth

      ' The shoulder point comes from a right triangle with hypotenuse gdFSlope and one leg Wx,
      ' half the front width. For example, gdFSlope 10 and FWidth 12 give Wx 6 and Wy 8 +
      ' FShoulderPoint. Math.Sqrt returns NaN if Wx exceeds gdFSlope, and that NaN then spreads
      ' into every point built from it.
      Wx = modStructures.udtMeas.FWidth / 2
      Wy = (Math.Sqrt(gdFSlope ^ 2 - Wx ^ 2)) + modStructures.udtSetting.FShoulderPoint
      dpPt0.X = 0 - Wx
      dpPt0.Y = Wy
      ' P0 is placed ShLth / 2 + 1.5 from the shoulder point toward the neck point, then passed
      ' through LinePt with the angle INCHtoRAD gives for the back shoulder point and P0.
      Call modCalculations.Locate(dpPt0, FNeckPt, (udtMeas.ShLth / 2) + 1.5, P0)
      dAngle = modCalculations.INCHtoRAD(gdpBShldPt, P0, 1)
      LegLength = modCalculations.LINELENGTH(dpPt0, P0)
      Call modCalculations.LinePt(dpPt0, P0, LegLength, dAngle, P0)

      ' The arc's middle point is 0.25 from the neck point toward P0 and moved 0.1 lower. The arc
      ' length is kept in gdTempLength, not gdFNeckLength.
      Call modCalculations.Locate(FNeckPt, P0, 0.25F, dpP1)
      dpP1.y = dpP1.y - 0.1
      Call modFunctionCalls.AddArcBP(FNeckPt, dpP1, P0)
      gdTempLength = modCalculations.LENGTHOFARC(FNeckPt, dpP1, P0)

      dpP1.x = -0.25D
      dpP1.y = CfNeckPt.y
      ' A second arc joins P0 to the CF neck through a point 0.25 off centre front at CF neck
      ' height.
      Call modFunctionCalls.AddArcBP(P0, dpP1, CfNeckPt)
   End Sub

   Friend Sub DrawBuiltUpNeck(FNeckPt As modStructures.Point2d)
      Dim Wx As Double
      Dim Wy As Double
      Dim dpPt0 As modStructures.Point2d

      Call modNecklineCalculations.GetCfNeckPoint(CfNeckPt)

      FUDartPoint.X = -modStructures.udtMeas.BustPoint
      FUDartPoint.Y = modStructures.udtMeas.Cf + 2.75 + modStructures.udtSetting.FNeckPoint - modStructures.udtMeas.BustDepth

      ' Uses the same shoulder triangle and P0 construction as DrawFunnelNeck; gdFSlope must be at
      ' least half of FWidth for the square root to be real.
      Wx = modStructures.udtMeas.FWidth / 2
      Wy = (Math.Sqrt(gdFSlope ^ 2 - Wx ^ 2)) + modStructures.udtSetting.FShoulderPoint
      dpPt0.X = 0 - Wx
      dpPt0.Y = Wy
      Call modCalculations.Locate(dpPt0, FNeckPt, (udtMeas.ShLth / 2) + 1.5, P0)
      dAngle = modCalculations.INCHtoRAD(gdpBShldPt, P0, 1)
      LegLength = modCalculations.LINELENGTH(dpPt0, P0)
      Call modCalculations.LinePt(dpPt0, P0, LegLength, dAngle, P0)

      Call modCalculations.Locate(FNeckPt, P0, 0.25F, dpP1)
      dpP1.y = dpP1.y - 0.1
      Call modFunctionCalls.AddArcBP(FNeckPt, dpP1, P0)
      ' Unlike the funnel neck, the CF arc starts at the CF neck, bends through (0, CF neck Y +
      ' 0.25) and ends at P0. Neither arc length is stored.
      dpP1.x = 0
      dpP1.y = CfNeckPt.y + 0.25F
      Call modFunctionCalls.AddArcBP(CfNeckPt, dpP1, P0)
   End Sub

   ''' <summary>
   ''' Draws the yoke's front neckline and centre front on fixed layer 131 in colYFront. A yoke
   ''' deeper than the CF neck pushes the local CF neck to YokeDepth + 0.5. Yoke style 4 draws its
   ''' own arc and extension box. Other yoke styles pick a neckline by FNeckline and then, unless
   ''' YokeSeam is 4, a closure by UClosure.
   ''' </summary>
   Friend Sub DrawYokeFrontNeckline(YokeDepth As Double)
      Dim HemPt As modStructures.Point2d
      Dim dpFShldPt As modStructures.Point2d
      Dim dpCfNeckPt As modStructures.Point2d

      gActiveCAD.SetLayer(-1, 131)
      gActiveCAD.SetColor(-1, colYFront)
      modNecklineCalculations.GetCfNeckPoint(dpCfNeckPt)
      GetExtensions(FExtension, BExtension)
      modDartCalculations.GetFrontDartPoint(FUDartPoint, FLDartPoint)
      ' This adjustment changes only the local dpCfNeckPt. The neckline routines called below
      ' fetch their own CF neck point, so only the closures and the style 4 drawing use the
      ' adjusted one.
      If (YokeDepth > dpCfNeckPt.Y) Then
         dpCfNeckPt.Y = YokeDepth + 0.5
      End If
      dpFShldPt.X = gdpFNeckPt.X
      dpFShldPt.Y = gdpFNeckPt.Y
      HemPt.x = 0#
      HemPt.y = YokeDepth
      ' gdFinCFLength is the centre front span from the adjusted CF neck down to the yoke depth on
      ' X = 0.
      gdFinCFLength = modCalculations.LINELENGTH(dpCfNeckPt, HemPt)
      Select Case udtStyle.YokeStyle
         Case 4
            If udtStyle.YokeStyle = 4 Then
               ' Yoke style 4 always sets FExtension to 8, so the box it draws reaches X = 8
               ' between the CF neck height and the yoke depth.
               FExtension = 8
            End If
            dpP1.x = -0.25D 'A small amount moved off the center front
            dpP1.y = dpCfNeckPt.y
            Call modFunctionCalls.AddArcBP(dpFShldPt, dpP1, dpCfNeckPt)
            gdFNeckLength = modCalculations.LENGTHOFARC(dpFShldPt, dpP1, dpCfNeckPt)
            Call modMarkings.DrawCF(HemPt, dpCfNeckPt)
            dpP1.x = FExtension
            dpP1.y = dpCfNeckPt.y
            Call modFunctionCalls.AddLineBP(dpCfNeckPt, dpP1)
            dpP0.X = FExtension
            dpP0.Y = YokeDepth
            Call modFunctionCalls.AddLineBP(dpP0, HemPt)
            dpP0.x = FExtension
            dpP0.y = dpCfNeckPt.y
            dpP1.x = FExtension
            dpP1.y = YokeDepth
            Call modFunctionCalls.AddLineBP(dpP0, dpP1)

         Case Else
            ' Only nine FNeckline values have a branch here. Any other value draws no neck curve,
            ' although the closure below is still drawn.
            Select Case udtStyle.FNeckline
               Case 1, 21 'Jewel Neckline
                  Call DrawJewelNeckline(dpFShldPt)
                  Exit Select

               Case 28
                  Call DrawJeweledVeeNeckline(dpFShldPt)
                  Exit Select

               Case 16 'Curved Vee neckline
                  Call DrawCurvedVeeNeckline(dpFShldPt)
                  Exit Select

               Case 3 'Vee neckline
                  Call DrawVeeNeckline(dpFShldPt)
                  Exit Select

               Case 17
                  Call DrawVeeBoatNeckline()
                  Exit Select

               Case 5 'Sweetheart neckline
                  Call DrawSweetHeartNeckline(dpFShldPt)
                  Exit Select

               Case 2 'Scoop neckline
                  Call DrawScoopNeckline(dpFShldPt)
                  Exit Select

               Case 4 'Boat neckline
                  Call DrawBoatNeckline(dpCfNeckPt)
                  Exit Select

               Case 6 'Square neckline
                  Call DrawSquareNeckline(dpFShldPt)
                  Exit Select
            End Select
            Select Case udtStyle.YokeSeam
               ' YokeSeam 4 draws no closure at all.
               Case 4
               Case Else
                  Select Case udtStyle.UClosure
                     Case 8
                        Call modNecklineClosuresFront.DrawButtonPlacketClosure(FExtension, dpCfNeckPt, HemPt, modStructures.udtSetting.SeamAll, 131, colYFront)
                        Exit Select

                     Case 1, 2, 7, 11, 12
                        Call modNecklineClosuresFront.DrawSingleBreastedClosure(FExtension, dpCfNeckPt, HemPt, modStructures.udtSetting.SeamAll, 131, colYFront)
                        Exit Select

                     Case 3, 17
                        Call modNecklineClosuresFront.DrawFrontZipperClosure(FExtension, dpCfNeckPt, HemPt, modStructures.udtSetting.SeamAll, 131, colYFront)
                        Exit Select

                     Case Else
                        Call modNecklineClosuresFront.DrawFrontNoClosure(FExtension, dpCfNeckPt, HemPt, modStructures.udtSetting.SeamAll, 131, colYFront)
                        ' Only the no-closure case adds hemline seam marks, each SeamAll long, at
                        ' both ends of the centre front edge, and only when SeamAll is positive.
                        If (modStructures.udtSetting.SeamAll > 0) Then
                           'Draw in the Hemline Seam Lines
                           dpP1.X = dpCfNeckPt.X
                           dpP1.Y = (dpCfNeckPt.Y + modStructures.udtSetting.SeamAll)
                           Call modMarkings.DrawHemlineSeam(dpCfNeckPt, dpP1)
                           dpP1.X = HemPt.X
                           dpP1.Y = (HemPt.Y - modStructures.udtSetting.SeamAll)
                           Call modMarkings.DrawHemlineSeam(HemPt, dpP1)
                        End If
                        Exit Select
                  End Select
                  Exit Select
            End Select
            Exit Select
      End Select
   End Sub

End Module
