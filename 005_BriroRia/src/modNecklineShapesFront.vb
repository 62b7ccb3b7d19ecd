''' <summary>
''' Draws the front neckline for a garment pattern on the active CAD drawing, choosing the shape
''' from the style's front-neckline code. DrawRaglanFrontNeckline first locates the shared mid-neck
''' point, then hands it to a drawing routine for that shape. DrawRightFrontNeckline mirrors the
''' global front neck and shoulder points to positive X and adds the arcs and lines itself on layer
''' 100. Both routines use module-level scratch points and write the global front neck length only
''' for the shapes that compute it. Styles with no branch, or an empty one, add nothing in the
''' Select.
''' </summary>
Module modNecklineShapesFront

#Region "Module Level Variables"
   ''' <summary>
   ''' Scratch points shared by both routines and kept between calls. DrawRightFrontNeckline leaves
   ''' dpP2 at the scoop's end point, and the scoop length in DrawRaglanFrontNeckline reads dpP2, so
   ''' the order of calls decides what that length sees.
   ''' </summary>
   Dim dpP0 As modStructures.Point2d
   Dim dpP1 As modStructures.Point2d
   Dim dpP2 As modStructures.Point2d
   Dim P0 As modStructures.Point2d
   Dim P1 As modStructures.Point2d
   Dim P2 As modStructures.Point2d
   Dim P3 As modStructures.Point2d
   Dim Int1 As modStructures.Point2d
   ''' <summary>
   ''' Set by DrawRaglanFrontNeckline to the bust point mirrored to negative X, at Cf + 2.75 +
   ''' FNeckPoint - BustDepth.
   ''' </summary>
   Dim FUDartPoint As modStructures.Point2d
   Dim FLDartPoint As modStructures.Point2d
   Dim FExtension As Double
   Dim BExtension As Double
   ''' <summary>
   ''' Read as the first part of the scoop neck length in DrawRaglanFrontNeckline.
   ''' </summary>
   Dim LegLength As Double
   Dim dAngle As Double
   Dim CfNeckPt As modStructures.Point2d
   Dim NeckTop As modStructures.Point2d
   Dim NeckBottom As modStructures.Point2d
   Dim bReturnVal As Boolean
#End Region

#Region "Front Necklines"
#End Region

#Region "Yoke Necklines"
   ''' <summary>
   ''' Works on the left front (negative X). It computes the mid-neck point, dispatches on
   ''' udtStyle.FNeckline to the matching drawing routine and, for the jewel, triangle, keyhole,
   ''' diamond and scoop shapes, stores the neck seam length in gdFNeckLength. FrontFinLength goes
   ''' only to the triangle, keyhole and diamond routines, and the layer arguments go only to the
   ''' collar routine.
   ''' </summary>
   Friend Sub DrawRaglanFrontNeckline(FrontFinLength As Double, iLayerNum As Integer, LayerColor As Color)
      Dim dpCfNeckPt As modStructures.Point2d
      Dim dpFShldPt As modStructures.Point2d

      GetCfNeckPoint(dpCfNeckPt)
      ' Bust point mirrored to negative X, placed BustDepth below a level 2.75 plus FNeckPoint
      ' above Cf.
      FUDartPoint.X = -udtMeas.BustPoint
      FUDartPoint.Y = udtMeas.Cf + 2.75 + udtSetting.FNeckPoint - udtMeas.BustDepth
      dpFShldPt.X = gdpFNeckPt.X
      dpFShldPt.Y = gdpFNeckPt.Y
      ' Control point 0.25 left of centre front at the CF neck height. With the neck and CF points
      ' it defines the arc used, with distance 1.25, to locate gdpFMidNeck, which every drawing
      ' branch below receives.
      dpP1.x = -0.25
      dpP1.y = dpCfNeckPt.y
      Call modFunctionCalls.LocatePtArc(gdpFNeckPt, dpP1, dpCfNeckPt, 1.25, gdpFMidNeck)
      Select Case udtStyle.FNeckline
         ' The jewel styles repeat the default arc and take the whole arc from CF neck to neck
         ' point as the neck length.
         Case 1, 21, 30
            dpP1.x = -0.25
            dpP1.y = dpCfNeckPt.y
            Call modFunctionCalls.LocatePtArc(gdpFNeckPt, dpP1, dpCfNeckPt, 1.25, gdpFMidNeck)
            Call DrawJewelNeckline(gdpFMidNeck)
            gdFNeckLength = modCalculations.LENGTHOFARC(dpCfNeckPt, dpP1, gdpFNeckPt)
            Exit Select

         ' Starts the arc 0.5 below Cf at centre front instead of at the CF neck point, so the
         ' mid-neck point and the measured length both follow that lower arc. The keyhole and
         ' diamond branches use the same arc.
         Case 9 ' Triangle Neckline
            dpP0.X = 0
            dpP0.Y = modStructures.udtMeas.Cf - 0.5F
            dpP1.X = -0.25D
            dpP1.Y = modStructures.udtMeas.Cf - 0.5F
            Call modFunctionCalls.LocatePtArc(gdpFNeckPt, dpP1, dpP0, 1.25, gdpFMidNeck)
            Call DrawTriangleNeckline(FrontFinLength, gdpFMidNeck)
            gdFNeckLength = modCalculations.LENGTHOFARC(dpP0, dpP1, gdpFNeckPt)
            Exit Select

         Case 10 ' Keyhole Neckline
            dpP0.X = 0
            dpP0.Y = modStructures.udtMeas.Cf - 0.5F
            dpP1.X = -0.25D
            dpP1.Y = modStructures.udtMeas.Cf - 0.5F
            Call modFunctionCalls.LocatePtArc(gdpFNeckPt, dpP1, dpP0, 1.25, gdpFMidNeck)
            Call DrawKeyholeNeckline(FrontFinLength, gdpFMidNeck)
            gdFNeckLength = modCalculations.LENGTHOFARC(dpP0, dpP1, gdpFNeckPt)
            Exit Select

         Case 18 'Diamond Neckline
            dpP0.X = 0
            dpP0.Y = modStructures.udtMeas.Cf - 0.5F
            dpP1.X = -0.25D
            dpP1.Y = modStructures.udtMeas.Cf - 0.5F
            Call modFunctionCalls.LocatePtArc(gdpFNeckPt, dpP1, dpP0, 1.25, gdpFMidNeck)
            Call DrawDiamondNeckline(FrontFinLength, gdpFMidNeck)
            gdFNeckLength = modCalculations.LENGTHOFARC(dpP0, dpP1, gdpFNeckPt)
            Exit Select

         ' The length adds LegLength to the straight distance from dpP2 to the mid-neck point.
         ' Both are module fields, so they carry whatever was last stored in them before this line
         ' runs.
         Case 2 'Scoop Neckline
            Call DrawScoopNeckline(gdpFMidNeck)
            gdFNeckLength = LegLength + modCalculations.LINELENGTH(dpP2, gdpFMidNeck)
            Exit Select

         ' The sweetheart, square, curved vee and vee branches leave gdFNeckLength at its earlier
         ' value.
         Case 5 ' Sweetheart neckline
            Call DrawSweetHeartNeckline(gdpFMidNeck)
            Exit Select

         Case 6 ' Square neckline
            Call DrawSquareNeckline(gdpFMidNeck)
            Exit Select

         Case 16 ' Curved Vee neckline
            Call DrawCurvedVeeNeckline(gdpFMidNeck)
            Exit Select

         Case 3 ' Vee neckline
            Call DrawVeeNeckline(gdpFMidNeck)
            Exit Select

         Case 11 ' Collar
            Call modNotchedCollars.LapelNeckline(iLayerNum, LayerColor)
            Exit Select
         ' These styles, and any code not listed, add nothing here, although gdpFMidNeck has still
         ' been recomputed above. Visual Basic cases don't fall through, so each empty Case does
         ' nothing.
         Case 4
         Case 7
         Case 8
         Case 12
         Case 13
         Case 14
         Case 15
         Case 17
         Case 19
         Case 20
      End Select
   End Sub
#End Region

#Region "Right Front"
   ''' <summary>
   ''' Draws the right front (positive X) neckline directly by negating the X of the global front
   ''' neck and shoulder points into locals, leaving the globals unchanged.
   ''' </summary>
   Friend Sub DrawRightFrontNeckline()
      Dim dpCfNeckPt As modStructures.Point2d
      Dim dpFNeckPt As modStructures.Point2d
      Dim BustPt As modStructures.Point2d
      Dim dpFNeckInt As modStructures.Point2d
      Dim dpFShldPt As modStructures.Point2d

      modNecklineCalculations.GetCfNeckPoint(dpCfNeckPt)
      BustPt.X = modStructures.udtMeas.BustPoint
      BustPt.Y = modStructures.udtMeas.Cf + 2.75 + modStructures.udtSetting.FNeckPoint - modStructures.udtMeas.BustDepth
      dpFNeckPt.X = 0 - modLIBGlobals.gdpFNeckPt.X
      dpFNeckPt.Y = modLIBGlobals.gdpFNeckPt.Y
      dpFShldPt.X = 0 - modLIBGlobals.gdpFShldPt.X
      dpFShldPt.Y = modLIBGlobals.gdpFShldPt.Y
      ' Layer and colour are set before the Select, so every branch draws with them.
      gActiveCAD.SetLayer((-1), 100)
      gActiveCAD.SetColor((-1), colUFront)
      Select Case modStructures.udtStyle.FNeckline

         ' Arc from the mirrored neck point to CF neck, passing by a control point 0.25 right of
         ' centre front at the CF neck height.
         Case 1, 21
            dpP1.X = 0.25D
            dpP1.Y = dpCfNeckPt.Y
            Call modFunctionCalls.AddArcBP(dpFNeckPt, dpP1, dpCfNeckPt)
            gdFNeckLength = modCalculations.LENGTHOFARC(dpFNeckPt, dpP1, dpCfNeckPt)
            Exit Select

         ' Runs from CF neck out to the mirrored shoulder point, with the control point moved left
         ' by FNeckWidth. gdFNeckLength is not updated.
         Case 23
            dpFShldPt.X = 0 - modLIBGlobals.gdpFShldPt.X
            dpFShldPt.Y = modLIBGlobals.gdpFShldPt.Y
            dpP1.X = 0.25D - modStructures.udtSetting.FNeckWidth
            dpP1.Y = dpCfNeckPt.Y
            Call modFunctionCalls.AddArcBP(dpCfNeckPt, dpP1, dpFShldPt)
            Exit Select

         ' Arc from a point 1 - FNeckWidth across and FNeckHeight above Cf + 0.5 to the mirrored
         ' neck point, then a straight line from that start point to CF neck. Visual Basic does
         ' not fall through into Case 19.
         Case 17
            dpP0.X = 1 - modStructures.udtSetting.FNeckWidth
            dpP0.Y = modStructures.udtMeas.Cf + 0.5F + modStructures.udtSetting.FNeckHeight
            dpP1.X = 1.25F - modStructures.udtSetting.FNeckWidth
            dpP1.Y = modStructures.udtMeas.Cf + 0.5F + modStructures.udtSetting.FNeckHeight
            Call modFunctionCalls.AddArcBP(dpP0, dpP1, dpFNeckPt)
            dpP0.X = 1 - modStructures.udtSetting.FNeckWidth
            dpP0.Y = modStructures.udtMeas.Cf + 0.5F + modStructures.udtSetting.FNeckHeight
            Call modFunctionCalls.AddLineBP(dpP0, dpCfNeckPt)

         ' Same layout as Case 17 with offset 2, but the arc ends at the global neck point as
         ' stored, and a second arc joins the start point to CF neck through a control point at X
         ' -0.25.
         Case 19
            dpP0.X = 2 - modStructures.udtSetting.FNeckWidth
            dpP0.Y = modStructures.udtMeas.Cf + 0.5F + modStructures.udtSetting.FNeckHeight
            dpP1.X = 2.25F - modStructures.udtSetting.FNeckWidth
            dpP1.Y = modStructures.udtMeas.Cf + 0.5F + modStructures.udtSetting.FNeckHeight
            Call modFunctionCalls.AddArcBP(dpP0, dpP1, modLIBGlobals.gdpFNeckPt)
            dpP0.X = 2 - modStructures.udtSetting.FNeckWidth
            dpP0.Y = modStructures.udtMeas.Cf + 0.5F + modStructures.udtSetting.FNeckHeight
            dpP1.X = -0.25D
            dpP1.Y = dpCfNeckPt.Y
            Call modFunctionCalls.AddArcBP(dpP0, dpP1, dpCfNeckPt)

         Case 22
            ' gdpFArmscyeInt is read right after this call, so the call must run first, given the
            ' CF neck height.
            Call modNecklineCalculations.CalcFrontUpperArmscyeInt(dpCfNeckPt.Y)
            Call modFunctionCalls.AddLineBP(dpCfNeckPt, modLIBGlobals.gdpFArmscyeInt)

         Case 3
            Call modFunctionCalls.AddLineBP(dpCfNeckPt, dpFNeckPt)
            modLIBGlobals.gdFNeckLength = modCalculations.LINELENGTH(dpCfNeckPt, dpFNeckPt)

         ' Example with neck point X 3, CF neck Y 10, and FNeckWidth and FNeckHeight 0: dpP2 =
         ' (2.3125, 11.8125). The arc runs from CF neck to dpP2, the line from the neck point to
         ' dpP2, and gdFNeckLength is their sum. Because dpP2 is a module field, this end point
         ' remains after return.
         Case 2
            dpP1.X = 0.25F
            dpP1.Y = dpCfNeckPt.Y

            dpP2.X = dpFNeckPt.X - 0.6875F - modStructures.udtSetting.FNeckWidth
            dpP2.Y = dpCfNeckPt.Y + 1.8125F + modStructures.udtSetting.FNeckHeight
            Call modFunctionCalls.AddArcBP(dpCfNeckPt, dpP1, dpP2)
            modLIBGlobals.gdFNeckLength = modCalculations.LENGTHOFARC(dpCfNeckPt, dpP1, dpP2)
            dpP1.X = dpFNeckPt.X - 0.6875F - modStructures.udtSetting.FNeckWidth
            dpP1.Y = dpCfNeckPt.Y + 1.8125F + modStructures.udtSetting.FNeckHeight
            Call modFunctionCalls.AddLineBP(dpFNeckPt, dpP1)
            modLIBGlobals.gdFNeckLength = modLIBGlobals.gdFNeckLength + modCalculations.LINELENGTH(dpFNeckPt, dpP1)
            Exit Select

         Case 4
            dpP1.X = 0.25D
            dpP1.Y = dpCfNeckPt.Y
            Call modFunctionCalls.AddArcBP(dpCfNeckPt, dpP1, dpFNeckPt)
            Exit Select

         Case 5
            ' Facing point 0.5 in from the neck point. The line and the arc below meet at this
            ' point, shifted by FNeckWidth and FNeckHeight.
            dpFNeckInt.X = dpFNeckPt.X - 0.5F
            dpFNeckInt.Y = modStructures.udtMeas.Cf - modStructures.udtSetting.FNeckDepth + 1 'top edge of facing.
            dpP1.X = dpFNeckInt.X - modStructures.udtSetting.FNeckWidth
            dpP1.Y = dpFNeckInt.Y + modStructures.udtSetting.FNeckHeight
            Call modFunctionCalls.AddLineBP(dpFNeckPt, dpP1)
            dpP0.X = dpFNeckInt.X - modStructures.udtSetting.FNeckWidth
            dpP0.Y = dpFNeckInt.Y + modStructures.udtSetting.FNeckHeight
            dpP1.X = dpFNeckInt.X - 0.25F
            dpP1.Y = dpFNeckInt.Y
            Call modFunctionCalls.AddArcBP(dpP0, dpP1, dpCfNeckPt)

         ' Square neck whose corner is 1 plus FNeckWidth in from the neck point and FNeckHeight
         ' above CF neck. gdFNeckLength counts only the side from the neck point to the corner.
         Case 6
            dpP1.X = dpFNeckPt.X - 1 - modStructures.udtSetting.FNeckWidth
            dpP1.Y = dpCfNeckPt.Y + modStructures.udtSetting.FNeckHeight
            Call modFunctionCalls.AddLineBP(dpFNeckPt, dpP1)
            modLIBGlobals.gdFNeckLength = modCalculations.LINELENGTH(dpFNeckPt, dpP1)
            dpP0.X = dpFNeckPt.X - 1 - modStructures.udtSetting.FNeckWidth
            dpP0.Y = dpCfNeckPt.Y + modStructures.udtSetting.FNeckHeight
            Call modFunctionCalls.AddLineBP(dpP0, dpCfNeckPt)
            Exit Select

         ' Stepped outline built at 30% and 67% of the drop YPosChange and of the neck point's
         ' distance from centre front, XPosChange. Example: global neck point (-3, 14), CF neck Y
         ' 10, FNeckWidth 0 gives YPosChange 4 and XPosChange 3. The corners are then (-3, 12.8),
         ' (-2.1, 12.8), (-2.1, 11.32), (-0.99, 11.32) and (-0.99, 10 + FNeckHeight), and the last
         ' line joins that corner to (0, 10).
         Case 26
            Dim YPosChange As Double
            Dim XPosChange As Double
            YPosChange = modLIBGlobals.gdpFNeckPt.Y - dpCfNeckPt.Y
            XPosChange = Math.Abs(modLIBGlobals.gdpFNeckPt.X)
            dpP1.X = modLIBGlobals.gdpFNeckPt.X + modStructures.udtSetting.FNeckWidth
            dpP1.Y = modLIBGlobals.gdpFNeckPt.Y - (YPosChange * 0.3)
            Call modFunctionCalls.AddLineBP(dpFNeckPt, dpP1)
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
            dpP1.Y = dpCfNeckPt.Y + modStructures.udtSetting.FNeckHeight
            Call modFunctionCalls.AddLineBP(dpP0, dpP1)

            dpP0.X = 0
            dpP0.Y = dpCfNeckPt.Y
            dpP1.X = modLIBGlobals.gdpFNeckPt.X + (XPosChange * 0.67)
            dpP1.Y = dpCfNeckPt.Y + modStructures.udtSetting.FNeckHeight
            Call modFunctionCalls.AddLineBP(dpP0, dpP1)

         ' These styles add nothing to the right front.
         Case 18
         Case 20
         Case 24
         Case 25
      End Select
   End Sub
#End Region
End Module
