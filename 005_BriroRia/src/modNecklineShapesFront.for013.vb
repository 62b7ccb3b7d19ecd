' modNecklineShapesFront routines of modNecklineShapesFront.vb that 013 also compile (linked).

Partial Module modNecklineShapesFront

   ''' <summary>
   ''' Draws a jeweled vee neckline. It places two points 1 and 1.25 along an arc built from dpP0,
   ''' dpP1 and FNeckPt, then draws an arc through them and FNeckPt. The centre-front edge then
   ''' depends on UClosure, GiGarmentType, FDarts and gbFlareCf: it is either a plain line to
   ''' CfNeckPt or centre-front markings with a seam allowance.
   ''' </summary>
   Friend Sub DrawJeweledVeeNeckline(FNeckPt As modStructures.Point2d)
      Dim dpFArcNeckPt As modStructures.Point2d
      Dim dpFArcNeck As modStructures.Point2d

      ' Fills the shared FExtension, BExtension and CfNeckPt fields. All later steps read them, so
      ' these two calls must come first.
      GetExtensions(FExtension, BExtension)
      GetCfNeckPoint(CfNeckPt)
      ' Example with FNeckWidth 0, FNeckHeight 0 and Cf 10: dpP0 = (0, 9.75) and dpP1 = (-0.25,
      ' 9.75). FNeckHeight reaches dpP1.Y twice, once through dpP0.Y, so a height of 0.5 gives
      ' dpP0.Y 10.25 and dpP1.Y 10.75.
      dpP0.X = modStructures.udtSetting.FNeckWidth
      dpP0.Y = modStructures.udtMeas.Cf - 0.25F + modStructures.udtSetting.FNeckHeight
      dpP1.X = -0.25 + modStructures.udtSetting.FNeckWidth
      dpP1.Y = dpP0.Y + modStructures.udtSetting.FNeckHeight
      Call modFunctionCalls.LocatePtArc(dpP0, dpP1, FNeckPt, 1, dpFArcNeckPt)
      Call modFunctionCalls.LocatePtArc(dpP0, dpP1, FNeckPt, 1.25, dpFArcNeck)
      ' Copies the Y of the first point so that the arc's middle point sits level with its start
      ' point.
      dpFArcNeck.Y = dpFArcNeckPt.Y
      Call modFunctionCalls.AddArcBP(dpFArcNeckPt, dpFArcNeck, FNeckPt)
      ' Overwrites gdFNeckLength with the arc length only. No branch below adds the length of the
      ' centre-front line.
      modLIBGlobals.gdFNeckLength = modCalculations.LENGTHOFARC(dpFArcNeckPt, dpFArcNeck, FNeckPt)
      Select Case modStructures.udtStyle.UClosure
         Case 0, 5
            ' Garment type 5 or FDarts 4 gets a bare line, with no centre-front markings and no
            ' seam allowance.
            If giGarmentType = 5 Or udtStyle.FDarts = 4 Then
               Call modFunctionCalls.AddLineBP(dpFArcNeckPt, CfNeckPt)
            Else
               ' With a flared centre front, the edge is also a bare line.
               If gbFlareCf = True Then
                  Call modFunctionCalls.AddLineBP(dpFArcNeckPt, CfNeckPt)
               Else
                  Call modMarkings.DrawCF(dpFArcNeckPt, CfNeckPt)
                  If udtSetting.SeamAll > 0 Then
                     ' Builds the seam line. P0 is SeamAll along from dpFArcNeckPt toward CfNeckPt
                     ' and then turned off by SeamAll at gdRAngle. P1 is built the same way from
                     ' the other end with the angle negated, so both offsets fall on the same
                     ' side.
                     Call modCALCULATIONS.Locate(dpFArcNeckPt, CfNeckPt, udtSetting.SeamAll, P0)
                     Call modCALCULATIONS.LinePt(dpFArcNeckPt, P0, udtSetting.SeamAll, gdRAngle, P0)
                     Call modCALCULATIONS.Locate(CfNeckPt, dpFArcNeckPt, udtSetting.SeamAll, P1)
                     Call modCALCULATIONS.LinePt(CfNeckPt, P1, udtSetting.SeamAll, -gdRAngle, P1)
                     ' These points set up a vertical line at x = FExtension, from the neck level
                     ' down to y = 0. FindInt intersects it with the P0-P1 seam line, and the
                     ' crossing lands in Int1.
                     dpP0.x = FExtension
                     dpP0.y = CfNeckPt.y
                     dpP1.x = FExtension
                     dpP1.y = 0
                     Call modCALCULATIONS.FindInt(P0, P1, dpP0, dpP1, Int1)
                     Call modMarkings.DrawHemlineSeam(P0, Int1)
                     ' Draws the centre-front marking down the extension line, from neck level to
                     ' the seam crossing Int1.
                     dpP0.x = FExtension
                     dpP0.y = CfNeckPt.y
                     Call modMarkings.DrawCF(dpP0, Int1)
                     ' The negated distance measures from P0 in the opposite sense. The result
                     ' replaces P1, and the last two seam segments are built from it.
                     Call modCALCULATIONS.Locate(P0, P1, 0 - udtSetting.SeamAll, P1)
                     Call modMarkings.DrawHemlineSeam(P1, P0)
                     Call modCALCULATIONS.LinePt(P1, P0, udtSetting.SeamAll, -gdRAngle, P0)
                     Call modMarkings.DrawHemlineSeam(P0, P1)
                  End If
               End If
            End If
         Case Else
            ' Garment type 14 is the only type for which closures 4 and 6 get the marked centre
            ' front and seam allowance. Every other case falls back to a plain line.
            Select Case modLIBGlobals.giGarmentType
               Case Is = 14
                  Select Case modStructures.udtStyle.UClosure
                     Case 4, 6
                        ' Repeats the marking and seam-allowance sequence of the closure 0/5
                        ' branch, step for step.
                        Call modMarkings.DrawCF(dpFArcNeckPt, CfNeckPt)
                        If udtSetting.SeamAll > 0 Then
                           Call modCALCULATIONS.Locate(dpFArcNeckPt, CfNeckPt, udtSetting.SeamAll, P0)
                           Call modCALCULATIONS.LinePt(dpFArcNeckPt, P0, udtSetting.SeamAll, gdRAngle, P0)
                           Call modCALCULATIONS.Locate(CfNeckPt, dpFArcNeckPt, udtSetting.SeamAll, P1)
                           Call modCALCULATIONS.LinePt(CfNeckPt, P1, udtSetting.SeamAll, -gdRAngle, P1)
                           dpP0.x = FExtension
                           dpP0.y = CfNeckPt.y
                           dpP1.x = FExtension
                           dpP1.y = 0
                           Call modCALCULATIONS.FindInt(P0, P1, dpP0, dpP1, Int1)
                           Call modMarkings.DrawHemlineSeam(P0, Int1)
                           dpP0.x = FExtension
                           dpP0.y = CfNeckPt.y
                           Call modMarkings.DrawCF(dpP0, Int1)
                           Call modCALCULATIONS.Locate(P0, P1, 0 - udtSetting.SeamAll, P1)
                           Call modMarkings.DrawHemlineSeam(P1, P0)
                           Call modCALCULATIONS.LinePt(P1, P0, udtSetting.SeamAll, -gdRAngle, P0)
                           Call modMarkings.DrawHemlineSeam(P0, P1)
                        End If
                        ' Exit Select leaves only the innermost Select Case, which is ending here
                        ' anyway, so it changes no flow.
                        Exit Select
                     Case Else
                        Call modFunctionCalls.AddLineBP(dpFArcNeckPt, CfNeckPt)
                        Exit Select
                  End Select
                  Exit Select
               Case Else
                  Call modFunctionCalls.AddLineBP(dpFArcNeckPt, CfNeckPt)
                  Exit Select
            End Select
            Exit Select
      End Select
   End Sub

   ''' <summary>
   ''' Draws a scoop neckline. It builds an arc from CfNeckPt through dpP1 to dpNecklinePt, then a
   ''' straight line from FNeckPt to dpNecklinePt. gdFNeckLength becomes the arc length plus the
   ''' line length.
   ''' </summary>
   Friend Sub DrawScoopNeckline(FNeckPt As modStructures.Point2d)
      Dim dpNecklinePt As modStructures.Point2d

      GetCfNeckPoint(CfNeckPt)
      ' dpP1.X is a fixed -0.25 that does not depend on CfNeckPt.X, so the arc always leaves the
      ' centre front on the same horizontal as CfNeckPt.
      dpP1.X = -0.25
      dpP1.Y = CfNeckPt.Y
      ' The X offset is measured from FNeckPt but the Y offset from CfNeckPt. Example: FNeckPt.X
      ' 3, CfNeckPt.Y 8 and zero settings give dpNecklinePt = (3.6875, 9.8125).
      dpNecklinePt.X = FNeckPt.X + 0.6875F + modStructures.udtSetting.FNeckWidth
      dpNecklinePt.Y = CfNeckPt.Y + 1.8125F + modStructures.udtSetting.FNeckHeight
      Call modFunctionCalls.AddArcBP(CfNeckPt, dpP1, dpNecklinePt)
      modLIBGlobals.gdFNeckLength = modCalculations.LENGTHOFARC(CfNeckPt, dpP1, dpNecklinePt)
      Call modFunctionCalls.AddLineBP(FNeckPt, dpNecklinePt)
      modLIBGlobals.gdFNeckLength = modLIBGlobals.gdFNeckLength + modCalculations.LINELENGTH(FNeckPt, dpNecklinePt)
   End Sub

   ''' <summary>
   ''' Draws a straight vee neckline. For closures 0 and 5 the line runs from the extension point
   ''' (FExtension, CfNeckPt.Y) to FNeckPt, with markings and seam allowance where allowed. Every
   ''' other closure gets a plain line from CfNeckPt.
   ''' </summary>
   Friend Sub DrawVeeNeckline(FNeckPt As modStructures.Point2d)
      Call modNecklineCalculations.GetExtensions(FExtension, BExtension)
      modNecklineCalculations.GetCfNeckPoint(CfNeckPt)
      Select Case modStructures.udtStyle.UClosure
         Case 0, 5
            dpP0.X = FExtension
            dpP0.Y = CfNeckPt.Y
            ' The flared branch and the "Twist" style do not set gdFNeckLength, so it keeps
            ' whatever value it held before. "Twist" draws nothing at all here.
            If gbFlareCf = True Then
               Call modFunctionCalls.AddLineBP(dpP0, FNeckPt)
            Else
               Select Case udtStyleText.UStyle
                  Case "Twist"
                  Case Else
                     If udtStyle.FDarts <> 4 And giGarmentType <> 5 Then
                        Call modMarkings.DrawMarkings(dpP0, FNeckPt)
                     Else
                        Call modFunctionCalls.AddLineBP(dpP0, FNeckPt)
                     End If
                     modLIBGlobals.gdFNeckLength = modCalculations.LINELENGTH(dpP0, FNeckPt)
                     ' The seam allowance is added only when SeamAll is positive and the piece is
                     ' neither FDarts 4 nor garment type 5. This is the same test that chose
                     ' markings over a bare line above.
                     If udtSetting.SeamAll > 0 And udtStyle.FDarts <> 4 And giGarmentType <> 5 Then
                        ' Here the line runs from the extension toward FNeckPt, which is the
                        ' reverse of the jeweled vee. The angle signs are swapped (-gdRAngle at
                        ' dpP0, +gdRAngle at FNeckPt) so the offsets still land on the same side.
                        Call modCalculations.Locate(dpP0, FNeckPt, modStructures.udtSetting.SeamAll, P0)
                        Call modCalculations.LinePt(dpP0, P0, modStructures.udtSetting.SeamAll, -gdRAngle, P0)
                        Call modCalculations.Locate(FNeckPt, dpP0, udtSetting.SeamAll, P1)
                        Call modCalculations.LinePt(FNeckPt, P1, udtSetting.SeamAll, gdRAngle, P1)
                        ' Re-aims dpP0 and dpP1 at the vertical line x = FExtension from neck
                        ' level down to y = 0. FindInt finds where the P0-P1 seam line crosses it.
                        dpP0.x = FExtension
                        dpP0.y = CfNeckPt.y
                        dpP1.x = FExtension
                        dpP1.y = 0
                        Call modCalculations.FindInt(P0, P1, dpP0, dpP1, Int1)
                        Call modMarkings.DrawHemlineSeam(P1, Int1)
                        dpP0.x = FExtension
                        dpP0.y = CfNeckPt.y
                        Call modMarkings.DrawCF(dpP0, Int1)
                        ' The negated distance from P1 replaces P0. The remaining two seam
                        ' segments are built from that new point.
                        Call modCalculations.Locate(P1, P0, 0 - udtSetting.SeamAll, P0)
                        Call modMarkings.DrawHemlineSeam(P1, P0)
                        Call modCalculations.LinePt(P0, P1, udtSetting.SeamAll, -gdRAngle, P1)
                        Call modMarkings.DrawHemlineSeam(P0, P1)
                     End If
               End Select
            End If
            Exit Select
         Case Else
            Call modFunctionCalls.AddLineBP(CfNeckPt, FNeckPt)
            modLIBGlobals.gdFNeckLength = modCalculations.LINELENGTH(CfNeckPt, FNeckPt)
            Exit Select
      End Select
   End Sub

   ''' <summary>
   ''' Draws a curved vee neckline as an arc that ends at FNeckPt. For closures 0 and 5 the arc
   ''' starts at the extension point (FExtension, CfNeckPt.Y). Other closures start the arc at
   ''' CfNeckPt, and closures 1 and 2 also draw a line out to the extension.
   ''' </summary>
   Friend Sub DrawCurvedVeeNeckline(FNeckPt As modStructures.Point2d)
      Call modNecklineCalculations.GetExtensions(FExtension, BExtension)
      modNecklineCalculations.GetCfNeckPoint(CfNeckPt)
      Select Case modStructures.udtStyle.UClosure
         Case 0, 5
            dpP0.X = FExtension
            dpP0.Y = CfNeckPt.Y
            If gbFlareCf = True Then
               ' Example: FExtension 0.5, CfNeckPt.Y 8 and zero settings give dpP0 = (0.5, 8) and
               ' a middle point dpP1 = (0.25, 8.25).
               dpP1.X = dpP0.X - 0.25F + modStructures.udtSetting.FNeckWidth
               dpP1.Y = dpP0.Y + 0.25F + modStructures.udtSetting.FNeckHeight
               Call modFunctionCalls.AddArcBP(dpP0, dpP1, FNeckPt)
            Else
               dpP1.X = dpP0.X - 0.25F + modStructures.udtSetting.FNeckWidth
               dpP1.Y = dpP0.Y + 0.25F + modStructures.udtSetting.FNeckHeight
               ' The length is taken before anything is drawn. The flared branch above draws the
               ' arc but leaves gdFNeckLength unchanged.
               modLIBGlobals.gdFNeckLength = modCalculations.LENGTHOFARC(dpP0, dpP1, FNeckPt)
               If udtStyle.FDarts = 4 Or giGarmentType = 5 Then
                  Call modFunctionCalls.AddArcBP(dpP0, dpP1, FNeckPt)
               Else
                  Call modMarkings.DrawArcMarkings(dpP0, dpP1, FNeckPt)
                  If udtSetting.SeamAll > 0 And udtStyle.FDarts <> 4 And giGarmentType <> 5 Then
                     dpP1.X = dpP0.X - 0.25F + modStructures.udtSetting.FNeckWidth
                     dpP1.Y = dpP0.Y + 0.25F + modStructures.udtSetting.FNeckHeight
                     ' Picks points 3.0 and 3.0 - SeamAll along the arc from dpP0. P2 is then
                     ' moved SeamAll off the arc at gdRAngle and becomes the middle point of the
                     ' seam curve.
                     Call modFunctionCalls.LocatePtArc(dpP0, dpP1, FNeckPt, 3.0F, P2)
                     Call modFunctionCalls.LocatePtArc(dpP0, dpP1, FNeckPt, 3.0F - udtSetting.SeamAll, P3)
                     Call modCalculations.LinePt(P2, P3, udtSetting.SeamAll, gdRAngle, P2)
                     Call modCalculations.Locate(dpP0, FNeckPt, udtSetting.SeamAll, P0)
                     Call modCalculations.LinePt(dpP0, P0, udtSetting.SeamAll, -gdRAngle, P0)
                     Call modCalculations.Locate(FNeckPt, dpP0, udtSetting.SeamAll, P1)
                     Call modCalculations.LinePt(FNeckPt, P1, udtSetting.SeamAll, gdRAngle, P1)
                     ' Unlike the straight vee, the seam end at the extension is not found by
                     ' FindInt. It is placed directly at x = FExtension, SeamAll beyond the neck
                     ' level in Y.
                     Int1.X = FExtension
                     Int1.Y = CfNeckPt.Y + udtSetting.SeamAll
                     Call modMarkings.DrawHemlineSeamCurve(P1, P2, Int1)
                     dpP0.X = FExtension
                     dpP0.Y = CfNeckPt.Y
                     Call modMarkings.DrawCF(dpP0, Int1)
                     Call modCalculations.Locate(P1, P0, 0 - udtSetting.SeamAll, P0)
                     Call modMarkings.DrawHemlineSeam(P1, P0)
                     Call modCalculations.LinePt(P0, P1, udtSetting.SeamAll, -gdRAngle, P1)
                     Call modMarkings.DrawHemlineSeam(P0, P1)
                  End If
               End If
            End If
            Exit Select
         Case Else
            ' The arc now starts at CfNeckPt. Its middle point uses the same 0.25 and setting
            ' offsets as in the closure 0/5 branch.
            dpP1.X = CfNeckPt.X - 0.25F + modStructures.udtSetting.FNeckWidth
            dpP1.Y = CfNeckPt.Y + 0.25F + modStructures.udtSetting.FNeckHeight
            Call modFunctionCalls.AddArcBP(CfNeckPt, dpP1, FNeckPt)
            modLIBGlobals.gdFNeckLength = modCalculations.LENGTHOFARC(CfNeckPt, dpP1, FNeckPt)
            Select Case modStructures.udtStyle.UClosure
               Case 1, 2
                  dpP1.X = FExtension
                  dpP1.Y = CfNeckPt.Y
                  Call modFunctionCalls.AddLineBP(CfNeckPt, dpP1)
                  Exit Select
            End Select
            Exit Select
      End Select
   End Sub

   ''' <summary>
   ''' Draws a sweetheart neckline. A straight line runs from FNeckPt to dpFNeckInt, and an arc runs
   ''' from dpFNeckInt back to the point returned by GetCfNeckPoint. For closures 0 and 5 with a
   ''' seam allowance, it also draws the seam line along both edges and the centre-front marking.
   ''' This routine does not set gdFNeckLength.
   ''' </summary>
   Friend Sub DrawSweetHeartNeckline(FNeckPt As modStructures.Point2d)
      Dim dpFShldPt As modStructures.Point2d
      Dim dpFNeckInt As modStructures.Point2d
      Dim dpArcNeck As modStructures.Point2d
      Dim dpNecklinePt As modStructures.Point2d
      Dim CenterPt As modStructures.Point2d
      ' iNum is passed to FindArcInt together with the fixed CenterPt (0, 20).
      Dim iNum As Long = (-1)

      Call modNecklineCalculations.GetCfNeckPoint(dpFShldPt)
      ' Example: gdpFNeckPt.X 3, Cf 10, FNeckDepth 4 and zero width and height give dpFNeckInt =
      ' (3.5, 7).
      dpFNeckInt.X = modLIBGlobals.gdpFNeckPt.X + 0.5F
      dpFNeckInt.Y = modStructures.udtMeas.Cf - modStructures.udtSetting.FNeckDepth + 1 'top edge of facing.
      dpFNeckInt.X = dpFNeckInt.X + modStructures.udtSetting.FNeckWidth
      dpFNeckInt.Y = dpFNeckInt.Y + modStructures.udtSetting.FNeckHeight
      ' Closures 0 and 5 draw hemline-style edges unless the piece is FDarts 4 or garment type 5.
      ' All other closures get plain geometry.
      If modStructures.udtStyle.UClosure = 0 Or modStructures.udtStyle.UClosure = 5 Then
         If udtStyle.FDarts = 4 Or giGarmentType = 5 Then
            Call modFunctionCalls.AddLineBP(FNeckPt, dpFNeckInt)
         Else
            Call modMarkings.DrawHemline(FNeckPt, dpFNeckInt)
         End If
      Else
         Call modFunctionCalls.AddLineBP(FNeckPt, dpFNeckInt)
      End If
      CenterPt.X = 0
      CenterPt.Y = 20

      'arc between facing and front corner
      P1.X = dpFNeckInt.X + 0.25F
      ' The arc's middle point sits 0.25 to the side of dpFNeckInt at the same height.
      P1.Y = dpFNeckInt.Y
      If modStructures.udtStyle.UClosure = 0 Or modStructures.udtStyle.UClosure = 5 Then
         If udtStyle.FDarts = 4 Or giGarmentType = 5 Then
            Call modFunctionCalls.AddArcBP(dpFNeckInt, P1, dpFShldPt)
         Else
            Call modMarkings.DrawHemlineCurve(dpFNeckInt, P1, dpFShldPt)
         End If
      Else
         Call modFunctionCalls.AddArcBP(dpFNeckInt, P1, dpFShldPt)
      End If

      If modStructures.udtStyle.UClosure = 0 Or modStructures.udtStyle.UClosure = 5 Then
         If modStructures.udtSetting.SeamAll > 0 And giGarmentType <> 5 Then
            'find seamline between facing and front
            'curve seamline
            Call modFunctionCalls.LocatePtArc(dpFShldPt, P1, dpFNeckInt, modStructures.udtSetting.SeamAll, P0)
            ' dpArcNeck is the point SeamAll along the curve from the centre front, turned SeamAll
            ' off the curve at -gdRAngle.
            Call LinePt(dpFShldPt, P0, modStructures.udtSetting.SeamAll, (-gdRAngle), dpArcNeck)
            Call modCALCULATIONS.Locate(dpFNeckInt, FNeckPt, udtSetting.SeamAll, P0)
            ' dpFNeckInt is overwritten with its seam-allowance offset, so its original position
            ' is lost from here on. That is why P1 is recomputed from the moved point below.
            Call LinePt(P0, dpFNeckInt, udtSetting.SeamAll, gdRAngle, dpFNeckInt)
            Call modCALCULATIONS.Locate(FNeckPt, dpFNeckInt, udtSetting.SeamAll, P1)
            Call LinePt(FNeckPt, P1, udtSetting.SeamAll, gdRAngle, dpNecklinePt)

            P1.X = dpFNeckInt.X + 0.25F
            P1.Y = dpFNeckInt.Y

            ' dpArcNeck is both an input and an output. After this call it and Int1 hold the
            ' intersection results, and those feed the seam curve and the centre-front marking.
            Call modFunctionCalls.FindArcInt(CenterPt, dpFShldPt, dpArcNeck, P1, dpFNeckInt, Int1, dpArcNeck, iNum)

            'seamline between facing and front
            Call modMarkings.DrawHemlineSeam(dpNecklinePt, dpFNeckInt) 'line across from two new points
            Call modMarkings.DrawHemlineSeamCurve(dpFNeckInt, P1, dpArcNeck)
            'neck seam
            Call modMarkings.DrawCF(dpFShldPt, dpArcNeck)
            'hem seams
            Call modCalculations.Locate(FNeckPt, dpFNeckInt, 0 - udtSetting.SeamAll, P0)
            Call modMarkings.DrawHemlineSeam(dpNecklinePt, P0)
         End If
      End If
   End Sub

   ''' <summary>
   ''' Draws a Taj neckline as two arcs: one from dpFNeck through dpP1 to FNeckPt, and one from the
   ''' centre-front point through P1 to dpFNeck. gdFNeckLength is the sum of both arc lengths. For
   ''' closures 0 and 5 with a seam allowance, it adds the seam curve and the centre-front marking.
   ''' </summary>
   Friend Sub DrawTajNeckline(FNeckPt As modStructures.Point2d)
      Dim dpFShldPt As modStructures.Point2d
      Dim dpFNeck As modStructures.Point2d
      Dim dpArcNeck As modStructures.Point2d
      Dim dpFArcNeck As modStructures.Point2d
      Dim CenterPt As modStructures.Point2d
      Dim iNum As Long = (-1)

      Call modNecklineCalculations.GetCfNeckPoint(dpFShldPt)
      CenterPt.X = 0
      CenterPt.Y = 20
      dpFNeck.X = modLIBGlobals.gdpFNeckPt.X + 0.75F + modStructures.udtSetting.FNeckWidth
      ' dpFNeck sits halfway in Y between FNeckPt and the centre-front point. Example: FNeckPt.Y
      ' 12 and dpFShldPt.Y 8 give 12 - (4 / 2) = 10, before FNeckHeight is added.
      dpFNeck.Y = FNeckPt.Y - ((FNeckPt.Y - dpFShldPt.Y) / 2) + modStructures.udtSetting.FNeckHeight
      dpP1.X = modLIBGlobals.gdpFNeckPt.X + 0.5F
      dpP1.Y = dpFNeck.Y + 0.25F
      Call modFunctionCalls.AddArcBP(dpFNeck, dpP1, FNeckPt)
      modLIBGlobals.gdFNeckLength = modCalculations.LENGTHOFARC(dpFNeck, dpP1, FNeckPt)
      P1.X = 0
      P1.Y = dpFShldPt.Y + 0.25F
      If modStructures.udtStyle.UClosure = 0 Or modStructures.udtStyle.UClosure = 5 Then
         ' Only garment type 5 suppresses the hemline curve here. FDarts is not tested, unlike the
         ' sweetheart routine.
         If giGarmentType = 5 Then
            Call modFunctionCalls.AddArcBP(dpFShldPt, P1, dpFNeck)
         Else
            Call modMarkings.DrawHemlineCurve(dpFShldPt, P1, dpFNeck)
         End If
      Else
         Call modFunctionCalls.AddArcBP(dpFShldPt, P1, dpFNeck)
      End If
      ' Adds the second arc's length to the first, so gdFNeckLength covers the whole curve.
      gdFNeckLength = gdFNeckLength + modCalculations.LENGTHOFARC(dpFShldPt, P1, dpFNeck)

      If modStructures.udtStyle.UClosure = 0 Or modStructures.udtStyle.UClosure = 5 Then
         If modStructures.udtSetting.SeamAll > 0 And giGarmentType <> 5 Then
            'find seamline between facing and front
            'curve seamline
            Call modFunctionCalls.LocatePtArc(dpFShldPt, P1, dpFNeck, modStructures.udtSetting.SeamAll, P0)
            Call modCalculations.LinePt(dpFShldPt, P0, udtSetting.SeamAll, (-gdRAngle), dpArcNeck)
            Call modFunctionCalls.LocatePtArc(dpFNeck, P1, dpFShldPt, modStructures.udtSetting.SeamAll, P0)
            Call LinePt(dpFNeck, P0, modStructures.udtSetting.SeamAll, gdRAngle, dpFArcNeck)
            Call modFunctionCalls.LocatePtArc(dpFShldPt, P1, dpFNeck, modStructures.udtSetting.SeamAll, P0)
            ' P1 is overwritten here, so FindArcInt receives the new offset point, not the arc
            ' middle used for drawing.
            Call modCalculations.LinePt(P0, dpFShldPt, modStructures.udtSetting.SeamAll, gdRAngle, P1)
            Call modFunctionCalls.FindArcInt(CenterPt, dpFShldPt, dpArcNeck, P1, dpFNeck, Int1, dpArcNeck, iNum)
            'seamline between facing and front
            Call modFunctionCalls.LocatePtArc(dpFArcNeck, dpArcNeck, P1, modStructures.udtSetting.SeamAll, Int1)
            Call modMarkings.DrawHemlineSeamCurve(dpFArcNeck, Int1, dpArcNeck)
            'neck seam
            Call modMarkings.DrawCF(dpFShldPt, dpArcNeck)
         End If
      End If
   End Sub

   ''' <summary>
   ''' Marks a centre-front box pleat. Its fold sits at half the pleat width, from the neck to the
   ''' hem. It also adds a neck placement marker, seam allowances at the neck and the hem allowance.
   ''' Inside this Sub, CfNeckPt is the ByVal parameter, which hides the shared field set by
   ''' GetCfNeckPoint.
   ''' </summary>
   Friend Sub DrawCenterFrontBoxPleat(ByVal CfNeckPt As modStructures.Point2d, ByVal CfHem As modStructures.Point2d, ByVal HemAllowance As Double)

      'Center Front Pleat Width divided in half.
      Select Case udtStyle.FNeckline
         ' Necklines 1 and 21 without a yoke move the pleat point 0.25 off the neck in Y. Example:
         ' PleatWidth 2 and CfNeckPt.Y 8 give gdpCfPleatAtNeck = (1, 8.25). With a yoke the point
         ' stays at Y 8.
         Case 1, 21 'Jewel neckline and Shelly neckline are the same pattern.
            gdpCfPleatAtNeck.X = udtSetting.PleatWidth / 2
            If udtStyle.FYoke Then
               gdpCfPleatAtNeck.Y = CfNeckPt.Y
            Else
               gdpCfPleatAtNeck.Y = CfNeckPt.Y + 0.25F
            End If

         Case Else
            gdpCfPleatAtNeck.X = udtSetting.PleatWidth / 2
            gdpCfPleatAtNeck.Y = CfNeckPt.Y
      End Select
      ' With a yoke no neck placement marker is drawn. Necklines 1 and 21 get a curved marker
      ' through (0.25, CfNeckPt.Y); all others get a straight one.
      If Not udtStyle.FYoke Then
         Select Case udtStyle.FNeckline
            Case 1, 21
               'Draw Placement marker for second Pleat.
               dpP1.X = 0.25F
               dpP1.Y = CfNeckPt.Y
               Call modMarkings.DrawArcMarkings(CfNeckPt, dpP1, gdpCfPleatAtNeck)

            Case Else
               'Draw Placement marker for second Pleat.
               Call modMarkings.DrawMarkings(CfNeckPt, gdpCfPleatAtNeck)
         End Select
      End If
      'Draw fold line of second Pleat from Neckline point to Hemline.
      dpP1.X = gdpCfPleatAtNeck.X
      dpP1.Y = CfHem.Y
      Call modMarkings.DrawHemline(gdpCfPleatAtNeck, dpP1)

      ' With no seam allowance, the hem edge of the pleat is drawn from CfHem across to the fold's
      ' X. A negative SeamAll matches neither this test nor the one below, so neither block runs.
      If udtSetting.SeamAll = 0 Then
         'The hem allowance for the Box Pleat.
         dpP1.X = gdpCfPleatAtNeck.X
         dpP1.Y = CfHem.Y
         Call modMarkings.DrawHemline(CfHem, dpP1)
      End If
      If udtSetting.SeamAll > 0 Then

         ' With a yoke, the neck seam allowance is a horizontal step SeamAll from the pleat point,
         ' followed by a vertical drop back to the pleat point.
         If udtStyle.FYoke = True Then

            'Draw in the Seam Allowances for the Box Pleat.
            dpP0.X = CfNeckPt.X
            dpP0.Y = gdpCfPleatAtNeck.Y + udtSetting.SeamAll
            dpP1.X = gdpCfPleatAtNeck.X
            dpP1.Y = gdpCfPleatAtNeck.Y + udtSetting.SeamAll
            Call modMarkings.DrawMarkings(dpP0, dpP1)
            dpP0.X = gdpCfPleatAtNeck.X
            dpP0.Y = gdpCfPleatAtNeck.Y + udtSetting.SeamAll
            Call modMarkings.DrawMarkings(dpP0, gdpCfPleatAtNeck)
         Else
            Select Case udtStyle.FNeckline
               ' For necklines 1 and 21 without a yoke, the neck seam allowance is curved. It
               ' follows the raised pleat point through a point 0.25 in from the centre front.
               Case 1, 21
                  'Seam allowance at Neck point of the box pleat
                  dpP0.X = CfNeckPt.X
                  dpP0.Y = CfNeckPt.Y + udtSetting.SeamAll
                  dpP1.X = CfNeckPt.X + 0.25F
                  dpP1.Y = CfNeckPt.Y + udtSetting.SeamAll
                  Call modMarkings.DrawArcMarkings(gdpCfPleatAtNeck, dpP1, dpP0)
                  Exit Select

               Case Else
                  'Draw in the neckpoint seam allowance for the Box Pleat.
                  dpP0.X = CfNeckPt.X
                  dpP0.Y = CfNeckPt.Y + udtSetting.SeamAll
                  dpP1.X = gdpCfPleatAtNeck.X
                  dpP1.Y = CfNeckPt.Y + udtSetting.SeamAll
                  Call modMarkings.DrawMarkings(dpP0, dpP1)
                  dpP0.X = gdpCfPleatAtNeck.X
                  dpP0.Y = CfNeckPt.Y + udtSetting.SeamAll
                  Call modMarkings.DrawMarkings(dpP0, gdpCfPleatAtNeck)
                  Exit Select
            End Select

         End If

         ' HemShape 1 uses the caller's HemAllowance and every other shape uses SeamAll. Example:
         ' CfHem.Y 30 and HemAllowance 1.5 draw the line at Y 28.5 from X 0 to the fold, plus the
         ' short vertical at the fold.
         Select Case udtStyle.HemShape

            Case 1
               'Draw in the Hem Allowance for the Center Front Box Pleat.
               dpP0.X = 0
               dpP0.Y = CfHem.Y - HemAllowance
               dpP1.X = gdpCfPleatAtNeck.X
               dpP1.Y = CfHem.Y - HemAllowance
               Call modMarkings.DrawHemlineSeam(dpP0, dpP1)
               dpP0.X = gdpCfPleatAtNeck.X
               dpP0.Y = CfHem.Y
               dpP1.X = gdpCfPleatAtNeck.X
               dpP1.Y = CfHem.Y - HemAllowance
               Call modMarkings.DrawHemlineSeam(dpP0, dpP1)

            Case Else
               'Draw in the Hem Allowance for the Box Pleat.
               dpP0.X = 0
               dpP0.Y = CfHem.Y - udtSetting.SeamAll
               dpP1.X = gdpCfPleatAtNeck.X
               dpP1.Y = CfHem.Y - udtSetting.SeamAll
               Call modMarkings.DrawHemlineSeam(dpP0, dpP1)
               dpP0.X = gdpCfPleatAtNeck.X
               dpP0.Y = CfHem.Y
               dpP1.X = gdpCfPleatAtNeck.X
               dpP1.Y = CfHem.Y - udtSetting.SeamAll
               Call modMarkings.DrawHemlineSeam(dpP0, dpP1)
         End Select

      End If
   End Sub

End Module
