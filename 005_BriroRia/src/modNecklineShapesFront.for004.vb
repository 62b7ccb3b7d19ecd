' modNecklineShapesFront routines of modNecklineShapesFront.vb that 004 also compile (linked).

Partial Module modNecklineShapesFront

   ''' <summary>
   ''' Builds the centre front edge first, then adds the neck curve for only three FNeckline values:
   ''' jewel (1, 21), jeweled vee (28) and scoop (2). Any other value leaves only the centre front
   ''' edge from this routine.
   ''' </summary>
   Friend Sub DrawShirtYokeFrontNeckline(ByVal FNeckPt As modStructures.Point2d, ByVal FinLength As Double)
      Dim dpCFnt0 As modStructures.Point2d
      dpCFnt0.X = 0#
      ' The starting point sits on the centre line (X = 0), FNeckDepth below the Cf measure,
      ' before it goes to GetCfNeckPoint.
      dpCFnt0.Y = modStructures.udtMeas.Cf - modStructures.udtSetting.FNeckDepth
      Call modNecklineCalculations.GetCfNeckPoint(dpCFnt0)
      ' This call fills the module-level FExtension and BExtension, and DrawAlternateCenterFront
      ' needs FExtension on the next line.
      Call modNecklineCalculations.GetExtensions(FExtension, BExtension)
      Call modNecklineClosuresFront.DrawAlternateCenterFront(dpCFnt0, FinLength, FExtension, modStructures.udtSetting.SeamAll, 100, colUFront)
      Select Case modStructures.udtStyle.FNeckline
         Case 1, 21 'Jewel Neckline
            Call DrawJewelNeckline(FNeckPt)
            Exit Select

         Case 28
            Call DrawJeweledVeeNeckline(FNeckPt)
            Exit Select

         Case 2 'Scoop Neckline
            Call DrawScoopNeckline(FNeckPt)
            Exit Select
      End Select
   End Sub

   Friend Sub DrawFrontTunicNeckline(FNeckPt As modStructures.Point2d)
      Const ConstYPivotAdj As Double = (0.5)

      Dim dpFrontLinePt As modStructures.Point2d                  'Point for selvage cut.
      Dim dpShoulderEdge As modStructures.Point2d                 'Distance from side seam extension.

      Call modNecklineCalculations.GetCfNeckPoint(CfNeckPt)

      ' The corner of the tunic opening is the CF neck X shifted by FNeckWidth less 0.5, at half a
      ' unit below Cf raised by FNeckHeight.
      dpFrontLinePt.X = CfNeckPt.X - ConstYPivotAdj + udtSetting.FNeckWidth
      dpFrontLinePt.Y = udtMeas.Cf - 0.5F + udtSetting.FNeckHeight

      dpShoulderEdge.X = dpFrontLinePt.X
      ' The shoulder edge point shares the corner's X and sits 0.5 past the CF neck Y, so its
      ' marking runs straight in Y from the corner.
      dpShoulderEdge.Y = CfNeckPt.Y + ConstYPivotAdj

      ' Both branches leave dpP1 at 0.25 left of the corner, at the corner's height, before the
      ' arc is drawn.
      Select Case udtStyleText.UStyle
         Case "Raglan"
            dpP1.X = (dpFrontLinePt.X) - 0.25F
            dpP1.Y = (dpFrontLinePt.Y)

         Case Else
            dpP1.X = FNeckPt.X
            dpP1.Y = FNeckPt.Y - 0.25F
            dpP1.X = (dpFrontLinePt.X) - 0.25F
            dpP1.Y = (dpFrontLinePt.Y)
      End Select

      Call modFunctionCalls.AddArcBP(dpFrontLinePt, dpP1, FNeckPt)
      ' The arc length goes into the shared gdFNeckLength, as the other neckline routines also do.
      modLIBGlobals.gdFNeckLength = modCalculations.LENGTHOFARC(dpFrontLinePt, dpP1, FNeckPt)
      Call modMarkings.DrawMarkings(dpFrontLinePt, dpShoulderEdge)
      Call modMarkings.DrawMarkings(dpShoulderEdge, CfNeckPt)
      ' dpP0 is the corner's height carried over to the CF neck X, so the cut line from the corner
      ' runs straight across.
      dpP0.x = CfNeckPt.x
      dpP0.y = dpFrontLinePt.Y
      Call modFunctionCalls.AddLineBP(dpFrontLinePt, dpP0)
      Call modMarkings.DrawMarkings(CfNeckPt, dpP0)
      ' The extra shoulder seam marking, SeamAll past dpP0, appears only when the seam allowance
      ' is positive.
      If (modStructures.udtSetting.SeamAll > 0) Then
         'Draw in the Shoulder Seam Allowance for the Front.
         dpP1.x = CfNeckPt.X
         dpP1.y = dpFrontLinePt.Y + udtSetting.SeamAll
         Call modMarkings.DrawMarkings(dpP0, dpP1)
      End If
   End Sub

End Module
