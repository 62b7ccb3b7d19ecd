' Draws the back neckline of a garment pattern into the active CAD drawing. DrawBackNeckline takes
' the back neck point from gdpBNeckPt and uses udtStyle.BNeckline to pick a routine. Most routines
' find their own centre-back neck point with GetCbNeckPoint, add arcs and lines, and store the
' traced neckline length in gdBNeckLength. The module-level points and numbers are scratch state
' that each routine overwrites, so they hold meaningful values only during one call. Where a
' routine sets a layer and colour, DrawBackNeckline and DrawRaglanBackNeckline reset them to layer
' 100 and colUFront when they finish.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Module modNecklineShapesBack
	''' <summary>
	''' Holds the result of gActiveCAD.Last in DrawYokeBackNeckline, which decides whether the
	''' mirror-line data is attached.
	''' </summary>
	Dim bReturnVal As Boolean
	
	''' <summary>
	''' dpP0, dpP1, dpP2, P0 to P3 and Int1 are scratch points shared by every routine here and
	''' overwritten freely. Routines that declare a local with the same name shadow them.
	''' </summary>
	Dim dpP0 As Point2d
	
	Dim dpP1 As Point2d
	
	Dim dpP2 As Point2d
	
	Dim P0 As Point2d
	
	Dim P1 As Point2d
	
	Dim P2 As Point2d
	
	Dim P3 As Point2d
	
	Dim Int1 As Point2d
	
	''' <summary>
	''' Module back neck point, written by DrawBackNeckline and DrawRaglanBackNeckline. Routines
	''' that take a BNeckPt parameter see their own copy instead.
	''' </summary>
	Dim BNeckPt As Point2d
	
	''' <summary>
	''' Set only by OffShoulderBackNeckline, just before it is passed to DrawAlternateCenterBack.
	''' </summary>
	Dim HemAllowance As Double
	
	''' <summary>
	''' Both extensions are filled by GetExtensions. DrawYokeBackNeckline reads BExtension without
	''' calling GetExtensions, so it depends on an earlier routine having done so.
	''' </summary>
	Dim FExtension As Double
	
	Dim BExtension As Double
	
	Dim LegLength As Double
	
	Dim dAngle As Double
	
	''' <summary>
	''' Shared centre-back neck point filled by GetCbNeckPoint in the per-style routines.
	''' DrawBackNeckline, DrawRaglanBackNeckline, DrawYokeBackNeckline and OffShoulderBackNeckline
	''' use local copies instead.
	''' </summary>
	Dim CBNeckPt As Point2d
	
	''' <summary>
	''' Sets the requested layer and colour, then dispatches on the back neckline style. The
	''' specialised back styles and the basic shapes are handed to their own routines. The draped,
	''' boat, low-boat, horizontal-jewel and round cases are built inline from the local centre-back
	''' point.
	''' </summary>
	Friend Sub DrawBackNeckline(ByVal BackFinLength As Double, ByVal iLayerNum As Integer, ByVal LayerColor As System.Drawing.Color)
		
		Dim P0 As Point2d
		
		Dim CBNeckPt As Point2d
		
		Dim dBackShldHeight As Double
		
		Dim p3 As Point2d
		
		gActiveCAD.SetLayer(-1, iLayerNum)
		gActiveCAD.SetColor(-1, LayerColor)
		
		GetExtensions(FExtension, BExtension)
		
		' This local point is used only by the cases drawn inline below; delegated routines fetch
		' their own.
		GetCbNeckPoint(CBNeckPt)
		
		BNeckPt.X = gdpBNeckPt.X
		BNeckPt.Y = gdpBNeckPt.Y
		
		p3.X = gdpBShldPt.X
		p3.Y = gdpBShldPt.Y
		
		' Example: shoulder Y 20 and arm depth Y 12 give 20 - 4 = 16, then BChestLevel is added
		' and Armdrop taken away. Only the low boat case uses this, as its lowest allowed
		' centre-back neck height.
		dBackShldHeight = gdpBShldPt.Y - (gdpBShldPt.Y - gdpBArmDepth.Y) / 2 + udtSetting.BChestLevel - udtSetting.Armdrop
		
		'Draw Back Neckline (Bust Line) - BNeckPt is the Middle of the Back Neckline
		
		If udtStyle.BNeckline = 0 Then udtStyle.BNeckline = 1
		
		' A style of 0 is written back into udtStyle as 1, so this draw and any later reader treat
		' it as the jewel neckline.
		Select Case udtStyle.BNeckline
			
			Case 36 ' Bell Back Style
				
				DrawBackBellNeckline(BNeckPt, iLayerNum, LayerColor)
				
			Case 17 ' Double Diamond Back Style
				
				DrawBackDoubleDiamondNeckline(BNeckPt, BackFinLength, iLayerNum, LayerColor)
				
			Case 18 ' Double Keyhole Back
				
				DrawBackDoubleKeyholeNeckline(BNeckPt, BackFinLength, iLayerNum, LayerColor)
				
			Case 38 ' Double Pointed Back
				
				DrawBackDoublePointedNeckline(BNeckPt, iLayerNum, LayerColor)
				
			Case 19 ' Double Triangle Back Style
				
				DrawBackDoubleTriangleNeckline(BNeckPt, BackFinLength, iLayerNum, LayerColor)
				
			Case 25 ' Heart Neckline Back
				
				DrawBackHeartNeckline(BNeckPt, iLayerNum, LayerColor)
				
			Case 20 ' Hexagon Back Style
				
				DrawBackHexagonNeckline(BNeckPt, BackFinLength, iLayerNum, LayerColor)
				
			Case 21 ' Horseshoe Back Style
				
				DrawBackHorseshoeNeckline(BNeckPt, BackFinLength, iLayerNum, LayerColor)
				
			Case 22 ' Inverted Triangle Back Style
				
				DrawBackInvertedTriangleNeckline(BNeckPt, BackFinLength, iLayerNum, LayerColor)
				
			Case 39 ' Knotted Back
				
				DrawBackKnottedNeckline(BNeckPt, BackFinLength, iLayerNum, LayerColor)
				
			Case 23 ' Laced Back Style
				
				DrawBackLacedNeckline(BNeckPt, BackFinLength, iLayerNum, LayerColor)
				
			Case 35 ' Oval Back
				
				DrawBackOvalNeckline(BNeckPt, iLayerNum, LayerColor)
				
			Case 40 ' Open Cowl Back
				
				DrawBackOpenCowlNeckline(BNeckPt, BackFinLength, iLayerNum, LayerColor)
				
			Case 41 ' Open Scallop Back
				
				DrawBackOpenScallopedNeckline(BNeckPt, iLayerNum, LayerColor)
				
			Case 24 ' Open Square Back Style
				
				DrawBackOpenSquareNeckline(BNeckPt, BackFinLength, iLayerNum, LayerColor)
				
			Case 34 ' Petal Back
				
				DrawBackPetalNeckline(BNeckPt, BackFinLength, iLayerNum, LayerColor)
				
			Case 26 ' Pointed Back Style
				
				DrawBackPointedNeckline(BNeckPt, iLayerNum, LayerColor)
				
			Case 27 ' Rounded Square Back Style
				
				DrawBackRoundedSquareNeckline(BNeckPt, BackFinLength, iLayerNum, LayerColor)
				
			Case 28 ' Scalloped Back Style
				
				DrawBackScallopedNeckline(BNeckPt, iLayerNum, LayerColor)
				
			Case 37 ' Star Back
				
				DrawBackStarNeckline(BNeckPt, iLayerNum, LayerColor)
				
			Case 29 ' Sweetheart Back Style
				
				DrawBackSweetheartNeckline(BNeckPt, iLayerNum, LayerColor)
				
			Case 30 ' Tear Drop Back Style
				
				DrawBackTeardropNeckline(BNeckPt, BackFinLength, iLayerNum, LayerColor)
				
			Case 31 ' Triangle Back Style
				
				DrawBackTriangleNeckline(BNeckPt, BackFinLength, iLayerNum, LayerColor)
				
			Case 32 ' Wide Diamond Back Style
				
				DrawBackWideDiamondNeckline(BackFinLength, iLayerNum, LayerColor)
				
			Case 33 ' Wide Vee Back Style
				
				DrawWideVeeBackStyle(BackFinLength, iLayerNum, LayerColor)
				
			' Four style numbers share the jewel routine.
			Case 1, 7, 8, 42 ' Jewel Neckline (Basic, Rounded, Shallow Round, One Step Up, Two Step Up)
				
				DrawBackJewelNeckline(BNeckPt)
				
				
			Case 2 ' Scoop Neckline
				
				DrawBackScoopNeckline(BNeckPt)
				
			Case 6 ' Square Neckline
				
				DrawBackSquareNeckline(BNeckPt)
				
			Case 3 ' Front V Neckline
				
				DrawBackVNeckline(BNeckPt)
				
			Case 5 ' Curved Vee Neckline
				
				DrawBackCurvedVeeNeckline(BNeckPt)
				
			Case 15 ' Diamond Neckline
				
				DrawBackDiamondNeckline(BNeckPt, BackFinLength)
				
			Case 14 ' Keyhole Neckline
				
				DrawBackKeyholeNeckline(BNeckPt, BackFinLength)
				
			Case 12 ' V - Draped Neckline
				
				' The clamp is written back into udtSetting, so later readers of BNeckDepth also
				' see at most 6.
				If udtSetting.BNeckDepth > 6 Then udtSetting.BNeckDepth = 6
				CBNeckPt.Y = CBNeckPt.Y - udtSetting.BNeckDepth
				
			Case 44 ' Rounded Draped Neckline
				
				' The arc's middle point sits 0.25 directly above the centre-back point, so the
				' curve rises slightly before reaching the neck point.
				dpP1.X = CBNeckPt.X
				dpP1.Y = CBNeckPt.Y + 0.25
				
				AddArcBP(CBNeckPt, dpP1, BNeckPt)
				
			Case 13 ' Boat Neckline (Shape Whole Neckline)
				
				' Keeps the centre-back point below the shoulder: if it sits above the shoulder Y,
				' it is put 1 unit below it.
				If CBNeckPt.Y > p3.Y Then
					
					CBNeckPt.Y = p3.Y - 1
					
				End If
				
				Select Case giBBodySide
					
					Case 1 'Print Left Pattern
						
						' Reflects the shoulder point across the centre line at -gdBodyWidth.
						' Example: width 10 and p3.X = -7 (3 to the right of centre) give -(10 +
						' 3) = -13, 3 to the left.
						p3.X = -(gdBodyWidth + (gdBodyWidth - Math.Abs(p3.X)))
						
						dpP1.X = CBNeckPt.X - 0.5
						dpP1.Y = CBNeckPt.Y
						
						' A 1-unit flat shoulder segment runs inward from the mirrored shoulder
						' point. The arc from centre back then ends where that segment stops.
						dpP0.X = p3.X + 1
						dpP0.Y = p3.Y
						
						AddLineBP(p3, dpP0)
						
						AddArcBP(CBNeckPt, dpP1, dpP0)
						
					Case Else
						
						dpP1.X = CBNeckPt.X + 0.5
						dpP1.Y = CBNeckPt.Y
						
						' On the normal side, the flat segment runs from the shoulder 1 unit back
						' toward the centre line.
						dpP0.X = p3.X - 1
						dpP0.Y = p3.Y
						
						AddLineBP(p3, dpP0)
						
						AddArcBP(CBNeckPt, dpP1, dpP0)
						
				End Select
				
			Case 16 ' Low Boat Neckline
				
				' Lowers centre back by BNeckDepth unless that would drop it below
				' dBackShldHeight. In that case it is set 1 above that height instead.
				If CBNeckPt.Y - udtSetting.BNeckDepth < dBackShldHeight Then
					
					CBNeckPt.Y = dBackShldHeight + 1
					
				Else
					
					CBNeckPt.Y = CBNeckPt.Y - udtSetting.BNeckDepth
					
				End If
				
				' The armhole intersection is worked out for this height and then forced to the
				' same Y, so the low boat neckline is a horizontal line.
				CalcBackUpperArmscyeInt(CBNeckPt.Y)
				
				gdpBArmscyeInt.Y = CBNeckPt.Y
				
				AddLineBP(CBNeckPt, gdpBArmscyeInt)
				
			Case 11, 43 ' Horizontal Jewel Back Neckline (Non-robed or Robed)
				
				' P0 is placed from the shoulder point toward BNeckPt, at half the shoulder length
				' plus 1.5. It is then re-placed at the same distance from p3, turned by the
				' negated angle from INCHtoRAD.
				Locate(p3, BNeckPt, udtMeas.ShLth / 2 + 1.5, P0)
				
				dAngle = INCHtoRAD(p3, P0, 1)
				
				LegLength = LINELENGTH(p3, P0)
				
				LinePt(p3, P0, LegLength, -dAngle, P0)
				
				Locate(BNeckPt, P0, 0.25, dpP1)
				
				' The arc's middle point sits 0.25 from BNeckPt toward P0 and is dropped by 0.1,
				' so the curve between them bows downward.
				dpP1.Y = dpP1.Y - 0.1
				
				AddArcBP(BNeckPt, dpP1, P0)
				
				' The second arc runs from P0 down to centre back through a point 0.5 in from the
				' centre line. Only this arc is counted in gdBNeckLength.
				dpP1.X = -(gdBodyWidth - 0.5)
				dpP1.Y = CBNeckPt.Y
				
				AddArcBP(P0, dpP1, CBNeckPt)
				
				' Secondary Neckline - Measured along Neckline.
				
				gdBNeckLength = LENGTHOFARC(P0, dpP1, CBNeckPt)
				
			Case 4 ' Round Neckline
				
				dpP1.X = CBNeckPt.X + 0.5
				dpP1.Y = CBNeckPt.Y
				
				AddArcBP(CBNeckPt, dpP1, BNeckPt)
				
		End Select
		
		' Resets layer and colour after every style, including those that set their own.
		gActiveCAD.SetLayer(-1, 100)
		gActiveCAD.SetColor(-1, colUFront)
		
	End Sub
	
	''' <summary>
	''' Draws the jewel neckline. When BDarts is 3, the neckline is split by an inverted neck dart;
	''' otherwise it is one arc from centre back to the neck point, optionally with a box-pleat
	''' curve.
	''' </summary>
	Friend Sub DrawBackJewelNeckline(ByVal BNeckPt As Point2d)
		
		GetCbNeckPoint(CBNeckPt)
		
		If udtStyle.BDarts = 3 Then ' Remove Back Neck Pleats - Replace with Inverted Neck Darts.
			
			' Only the main component (flag 1) works out the dart legs. Other flags other than 2
			' reuse whatever gdpLeftBackDt and gdpRightBackDt already hold.
			If giComponentFlag = 1 Then
				
				dpP0.X = -(gdBodyWidth - udtSetting.BTorsoDartPosition)
				dpP0.Y = 0
				
				CalcBackNecklineDarts(dpP0, CBNeckPt.Y, BNeckPt)
				
				' The right dart leg is re-placed along its own direction at the left leg's
				' length, so both legs are equal.
				LegLength = LINELENGTH(dpP0, gdpLeftBackDt)
				
				Locate(dpP0, gdpRightBackDt, LegLength, gdpRightBackDt)
				
				gdpBNeckPt.X = BNeckPt.X
				gdpBNeckPt.Y = BNeckPt.Y
				
			End If
			
			Select Case giComponentFlag
				
				' Lining and interlining get one arc with no dart gap.
				Case 2 'Lining or Interlining
					
					dpP0.X = -gdBodyWidth
					dpP0.Y = CBNeckPt.Y
					
					dpP1.X = -(gdBodyWidth - 0.5)
					dpP1.Y = CBNeckPt.Y
					
					AddArcBP(CBNeckPt, dpP1, BNeckPt)
					
				Case Else
					
					dpP0.X = -gdBodyWidth
					dpP0.Y = CBNeckPt.Y
					
					dpP1.X = -(gdBodyWidth - 0.5)
					dpP1.Y = CBNeckPt.Y
					
					' Neckline is drawn in two parts: centre back to the left dart leg, then the
					' right dart leg to the neck point on layer 105. The layer is switched back to
					' 104 afterwards.
					AddArcBP(dpP0, dpP1, gdpLeftBackDt)
					
					LegLength = LENGTHOFARC(dpP0, dpP1, gdpLeftBackDt)
					
					Locate(gdpRightBackDt, BNeckPt, 0.25, P0)
					
					P0.Y = P0.Y - 0.1
					
					gActiveCAD.SetLayer(-1, 105)
					gActiveCAD.SetColor(-1, colUSBack)
					
					AddArcBP(gdpRightBackDt, P0, BNeckPt)
					
					gActiveCAD.SetLayer(-1, 104)
					gActiveCAD.SetColor(-1, colUBack)
					
					gdpBNeckPt.X = BNeckPt.X
					gdpBNeckPt.Y = BNeckPt.Y
					
					' The recorded length adds both arcs and leaves out the opening between the
					' dart legs.
					gdBNeckLength = LENGTHOFARC(gdpRightBackDt, P0, BNeckPt) + LegLength
					
			End Select
		Else 
			
			'*** GET Secondary Neckline Point ***
			
			dpP1.X = -(gdBodyWidth - 0.5) + udtSetting.BNeckWidth
			dpP1.Y = CBNeckPt.Y + udtSetting.BNeckHeight
			
			' Garment type 1 shows this arc as markings rather than outline. Its length is still
			' recorded below.
			Select Case giGarmentType
				
				Case 1
					
					DrawArcMarkings(CBNeckPt, dpP1, BNeckPt)
					
				Case Else
					
					AddArcBP(CBNeckPt, dpP1, BNeckPt)
					
			End Select
			
			gdBNeckLength = LENGTHOFARC(CBNeckPt, dpP1, BNeckPt)
			
			gdpBNeckPt.X = BNeckPt.X
			gdpBNeckPt.Y = BNeckPt.Y
			
			' The box pleat curve is skipped for lining. It ends half the pleat width outward and
			' 0.75 up; for example, pleat width 2 puts it 1 to the left of centre back.
			If udtStyle.CbBoxPleat Then
				
				If giComponentFlag <> 2 Then
					
					dpP1.X = CBNeckPt.X - 0.25
					dpP1.Y = CBNeckPt.Y
					
					gdpCbPleatAtNeck.X = CBNeckPt.X - udtSetting.PleatWidth / 2
					gdpCbPleatAtNeck.Y = CBNeckPt.Y + 0.75
					
					AddArcBP(CBNeckPt, dpP1, gdpCbPleatAtNeck)
					
				End If
				
			End If
			
		End If
		
	End Sub
	
	''' <summary>
	''' Scoop is an arc from centre back to a corner point 0.6875 in and 1.8125 up from the neck
	''' point, adjusted by the width and height settings, then a straight line to BNeckPt.
	''' </summary>
	Friend Sub DrawBackScoopNeckline(ByVal BNeckPt As Point2d)
		
		GetCbNeckPoint(CBNeckPt)
		
		dpP1.X = CBNeckPt.X + 0.25
		dpP1.Y = CBNeckPt.Y
		
		dpP2.X = gdpBNeckPt.X - 0.6875 + udtSetting.BNeckWidth
		dpP2.Y = CBNeckPt.Y + 1.8125 + udtSetting.BNeckHeight
		
		AddArcBP(CBNeckPt, dpP1, dpP2)
		
		LegLength = LENGTHOFARC(CBNeckPt, dpP1, dpP2)
		
		' Recomputes the same corner point as dpP2, so the straight segment starts exactly where
		' the arc ended.
		dpP0.X = gdpBNeckPt.X - 0.6875 + udtSetting.BNeckWidth
		dpP0.Y = CBNeckPt.Y + 1.8125 + udtSetting.BNeckHeight
		
		AddLineBP(dpP0, BNeckPt)
		
		gdBNeckLength = LegLength + LINELENGTH(dpP0, BNeckPt)
		
		If udtStyle.CbBoxPleat Then
			
			If giComponentFlag <> 2 Then
				
				dpP1.X = CBNeckPt.X - 0.25
				dpP1.Y = CBNeckPt.Y
				
				gdpCbPleatAtNeck.X = CBNeckPt.X - udtSetting.PleatWidth / 2
				' The scoop pleat curve rises 1.5, deeper than the jewel's 0.75.
				gdpCbPleatAtNeck.Y = CBNeckPt.Y + 1.5
				
				AddArcBP(CBNeckPt, dpP1, gdpCbPleatAtNeck)
				
			End If
			
		End If
		
	End Sub
	
	''' <summary>
	''' Square neckline has two straight lines meeting at a corner 1 in from the neck point's X at
	''' centre-back height, both shifted by the width and height settings. Its length is the sum of
	''' both lines.
	''' </summary>
	Friend Sub DrawBackSquareNeckline(ByVal BNeckPt As Point2d)
		
		GetCbNeckPoint(CBNeckPt)
		
		dpP0.X = BNeckPt.X - 1 + udtSetting.BNeckWidth
		dpP0.Y = CBNeckPt.Y + udtSetting.BNeckHeight
		
		AddLineBP(dpP0, BNeckPt)
		
		dpP0.X = BNeckPt.X - 1 + udtSetting.BNeckWidth
		dpP0.Y = CBNeckPt.Y + udtSetting.BNeckHeight
		
		AddLineBP(dpP0, CBNeckPt)
		
		gdBNeckLength = LINELENGTH(dpP0, BNeckPt) + LINELENGTH(dpP0, CBNeckPt)
		
		If udtStyle.CbBoxPleat Then
			
			If giComponentFlag <> 2 Then
				
				gdpCbPleatAtNeck.X = CBNeckPt.X - udtSetting.PleatWidth / 2
				' The square's pleat line stays level at centre-back height.
				gdpCbPleatAtNeck.Y = CBNeckPt.Y
				
				AddLineBP(CBNeckPt, gdpCbPleatAtNeck)
				
			End If
			
		End If
		
		
	End Sub
	
	''' <summary>
	''' Draws a straight V from centre back to the neck point. With no closure (BClosure 0) it may
	''' also build seam allowance marks at the centre-back corner.
	''' </summary>
	Friend Sub DrawBackVNeckline(ByVal BNeckPt As Point2d)
		
		GetCbNeckPoint(CBNeckPt)
		
		
		Select Case udtStyle.BClosure
			
			Case 0
				
				'Straight Seamline (Back)
				
				If udtStyleText.UStyle = "Leotard" Or udtStyleText.UStyle = "Bodysuit" Or giGarmentType = 12 Or udtStyle.CbBoxPleat Then
					
					AddLineBP(CBNeckPt, BNeckPt)
					
				Else
					
					DrawMarkings(CBNeckPt, BNeckPt)
					
				End If
				
				gdBNeckLength = LINELENGTH(CBNeckPt, BNeckPt)
				
				If udtStyleText.UStyle <> "Bodysuit" And udtStyleText.UStyle <> "Leotard" And giGarmentType <> 12 Then
					
					' Offset points P0 and P1 are built off each end of the V by the seam
					' allowance. Int1 is where the line through them meets the centre-back
					' vertical through dpP1.
					If udtSetting.SeamAll > 0 And udtStyle.CbBoxPleat = False Then
						
						Locate(CBNeckPt, BNeckPt, udtSetting.SeamAll, P0)
						LinePt(CBNeckPt, P0, udtSetting.SeamAll, gdRAngle, P0)
						
						Locate(BNeckPt, CBNeckPt, udtSetting.SeamAll, P1)
						LinePt(BNeckPt, P1, udtSetting.SeamAll, -gdRAngle, P1)
						
						dpP1.X = CBNeckPt.X
						dpP1.Y = 0
						
						FindInt(P0, P1, CBNeckPt, dpP1, Int1)
						
						DrawHemlineSeam(P1, Int1)
						
						DrawCB(CBNeckPt, Int1)
						
						Locate(P1, P0, -udtSetting.SeamAll, P0)
						
						DrawHemlineSeam(P1, P0)
						
						LinePt(P0, P1, udtSetting.SeamAll, gdRAngle, P1)
						
						DrawHemlineSeam(P0, P1)
						
					End If
					
				End If
				
			Case Else
				
				AddLineBP(CBNeckPt, BNeckPt)
				
				gdBNeckLength = LINELENGTH(CBNeckPt, BNeckPt)
				
		End Select
		
		If udtStyle.CbBoxPleat Then
			
			If giComponentFlag <> 2 Then
				
				gdpCbPleatAtNeck.X = CBNeckPt.X - udtSetting.PleatWidth / 2
				' The pleat point sits half the neckline length above centre back. gdBNeckLength
				' is set in both closure branches before this, so a 4-unit neckline gives 2.
				gdpCbPleatAtNeck.Y = CBNeckPt.Y + gdBNeckLength / 2
				
				AddLineBP(CBNeckPt, gdpCbPleatAtNeck)
				
			End If
			
		End If
		
	End Sub
	
	''' <summary>
	''' Curved vee: an arc from centre back to the neck point. With no closure it follows the same
	''' solid-or-markings rule as the V, plus a curved seam allowance.
	''' </summary>
	Friend Sub DrawBackCurvedVeeNeckline(ByVal BNeckPt As Point2d)
		
		GetCbNeckPoint(CBNeckPt)
		
		Select Case udtStyle.BClosure
			
			Case 0
				
				dpP1.X = -(gdBodyWidth - 0.25) + udtSetting.BNeckWidth
				dpP1.Y = CBNeckPt.Y + 0.25 + udtSetting.BNeckHeight
				
				If udtStyleText.UStyle = "Bodysuit" Or udtStyleText.UStyle = "Leotard" Or giGarmentType = 12 Or udtStyle.CbBoxPleat Then
					
					AddArcBP(CBNeckPt, dpP1, BNeckPt)
					
				Else
					
					DrawArcMarkings(CBNeckPt, dpP1, BNeckPt)
					
				End If
				
				gdBNeckLength = LENGTHOFARC(CBNeckPt, dpP1, BNeckPt)
				
				If udtStyleText.UStyle <> "Bodysuit" And udtStyleText.UStyle <> "Leotard" And giGarmentType <> 12 Then
					
					If udtSetting.SeamAll > 0 And udtStyle.CbBoxPleat = False Then
						
						dpP1.X = CBNeckPt.X + 0.25 + udtSetting.BNeckWidth
						dpP1.Y = CBNeckPt.Y + 0.25 + udtSetting.BNeckHeight
						
						' P2 and P3 lie 3 and 3 minus SeamAll along the arc. P2 is then pushed off
						' the curve by SeamAll to guide the curved allowance.
						LocatePtArc(CBNeckPt, dpP1, BNeckPt, 3, P2)
						
						LocatePtArc(CBNeckPt, dpP1, BNeckPt, 3 - udtSetting.SeamAll, P3)
						
						LinePt(P2, P3, udtSetting.SeamAll, -gdRAngle, P2)
						
						Locate(CBNeckPt, BNeckPt, udtSetting.SeamAll, P0)
						LinePt(CBNeckPt, P0, udtSetting.SeamAll, gdRAngle, P0)
						
						Locate(BNeckPt, CBNeckPt, udtSetting.SeamAll, P1)
						LinePt(BNeckPt, P1, udtSetting.SeamAll, -gdRAngle, P1)
						
						Int1.X = CBNeckPt.X
						' The curved allowance ends SeamAll directly above the centre-back point.
						Int1.Y = CBNeckPt.Y + udtSetting.SeamAll
						
						dpP1.X = CBNeckPt.X + 0.25 + udtSetting.BNeckWidth
						dpP1.Y = Int1.Y + 0.25 + udtSetting.BNeckHeight
						
						DrawHemlineSeamCurve(P1, P2, Int1)
						
						DrawCB(CBNeckPt, Int1)
						
						Locate(P1, P0, -udtSetting.SeamAll, P0)
						
						DrawHemlineSeam(P1, P0)
						
						LinePt(P0, P1, udtSetting.SeamAll, gdRAngle, P1)
						
						DrawHemlineSeam(P0, P1)
						
					End If
					
				End If
				
			Case Else
				
				dpP1.X = CBNeckPt.X + 0.25 + udtSetting.BNeckWidth
				dpP1.Y = CBNeckPt.Y + 0.25 + udtSetting.BNeckHeight
				
				AddArcBP(CBNeckPt, dpP1, BNeckPt)
				
				gdBNeckLength = LENGTHOFARC(CBNeckPt, dpP1, BNeckPt)
				
		End Select
		
	End Sub
	
	''' <summary>
	''' Diamond back: a short arc and slit at the top of centre back, then a diamond opening that
	''' runs down to a lowered centre-back point.
	''' </summary>
	Friend Sub DrawBackDiamondNeckline(ByVal BNeckPt As Point2d, ByVal BackFinLength As Double)
		
		GetExtensions(FExtension, BExtension)
		
		GetCbNeckPoint(CBNeckPt)
		
		' Depth rule. If Cb minus BNeckDepth falls below BackFinLength, centre back goes 1 above
		' it; otherwise a depth under 3 sets it at Cb - 3. Example: Cb 16, depth 2, fin 10 gives
		' 14, not below 10, so centre back becomes 13.
		If udtMeas.Cb - udtSetting.BNeckDepth < BackFinLength Then
			
			CBNeckPt.Y = BackFinLength + 1
			
		ElseIf udtSetting.BNeckDepth < 3 Then 
			
			CBNeckPt.Y = udtMeas.Cb - 3
			
		End If
		
		dpP0.X = CBNeckPt.X
		' The top arc starts 0.5 below Cb on the centre line.
		dpP0.Y = udtMeas.Cb - 0.5
		
		dpP1.X = CBNeckPt.X + 0.5
		dpP1.Y = udtMeas.Cb - 0.5
		
		AddArcBP(dpP0, dpP1, BNeckPt)
		
		gdBNeckLength = LENGTHOFARC(dpP0, dpP1, BNeckPt)
		
		dpP0.X = CBNeckPt.X
		dpP0.Y = udtMeas.Cb - 0.5
		
		dpP1.X = CBNeckPt.X
		' The slit below the arc is ButtonWidth + 1 long. It is a plain line with no closure,
		' otherwise a centre-back line.
		dpP1.Y = udtMeas.Cb - 0.5 - (udtSetting.ButtonWidth + 1)
		
		If udtStyle.BClosure = 0 Then
			
			AddLineBP(dpP0, dpP1)
			
		Else
			
			DrawCB(dpP0, dpP1)
			
		End If
		
		' Half the drop from the slit bottom to the lowered centre back. Example: Cb 16 and
		' ButtonWidth 0.5 put the slit bottom at 14; centre back 10 gives 2.
		Dim TmpLegLength As Double = (udtMeas.Cb - 0.5 - (udtSetting.ButtonWidth + 1) - CBNeckPt.Y) / 2
		
		dpP0.X = -gdBodyWidth
		dpP0.Y = udtMeas.Cb - 0.5 - (udtSetting.ButtonWidth + 1)
		
		' The diamond's side point sits BTorsoDartPosition across from centre back, halfway down.
		' The two lines join it to the slit bottom and the lowered centre back.
		dpP1.X = CBNeckPt.X + udtSetting.BTorsoDartPosition
		dpP1.Y = CBNeckPt.Y + TmpLegLength
		
		AddLineBP(dpP0, dpP1)
		
		dpP1.X = CBNeckPt.X + udtSetting.BTorsoDartPosition
		dpP1.Y = CBNeckPt.Y + TmpLegLength
		
		AddLineBP(CBNeckPt, dpP1)
		
		Select Case udtStyle.BClosure
			
			Case 1, 3
				
				DrawBackDiamondNeckButtonExtension(CBNeckPt)
				
		End Select
		
	End Sub
	
	''' <summary>
	''' Keyhole back uses the same depth rule, top arc and slit as the diamond. The opening below is
	''' one arc from the slit bottom back down to the lowered centre back.
	''' </summary>
	Friend Sub DrawBackKeyholeNeckline(ByVal BNeckPt As Point2d, ByVal BackFinLength As Double)
		
		
		GetExtensions(FExtension, BExtension)
		
		GetCbNeckPoint(CBNeckPt)
		
		If udtMeas.Cb - udtSetting.BNeckDepth < BackFinLength Then
			
			CBNeckPt.Y = BackFinLength + 1
			
		ElseIf udtSetting.BNeckDepth < 3 Then 
			
			CBNeckPt.Y = udtMeas.Cb - 3
			
		End If
		
		dpP0.X = CBNeckPt.X
		dpP0.Y = udtMeas.Cb - 0.5
		
		dpP1.X = CBNeckPt.X + 0.5
		dpP1.Y = udtMeas.Cb - 0.5
		
		AddArcBP(dpP0, dpP1, BNeckPt)
		
		gdBNeckLength = LENGTHOFARC(dpP0, dpP1, BNeckPt)
		
		dpP0.X = CBNeckPt.X
		dpP0.Y = udtMeas.Cb - 0.5
		
		dpP1.X = CBNeckPt.X
		dpP1.Y = udtMeas.Cb - 0.5 - (udtSetting.ButtonWidth + 1)
		
		If udtStyle.BClosure = 0 Then
			
			AddLineBP(dpP0, dpP1)
			
		Else
			
			DrawCB(dpP0, dpP1)
			
		End If
		
		dpP0.X = CBNeckPt.X
		dpP0.Y = udtMeas.Cb - 0.5 - (udtSetting.ButtonWidth + 1)
		
		' The arc's middle point sits just right of the centre line, shifted by the width and
		' height settings.
		dpP1.X = -(gdBodyWidth - 0.25) + udtSetting.BNeckWidth
		dpP1.Y = CBNeckPt.Y + 0.25 + udtSetting.BNeckHeight
		
		AddArcBP(dpP0, dpP1, CBNeckPt)
		
		Select Case udtStyle.BClosure
			
			Case 1, 3
				
				DrawBackDiamondNeckButtonExtension(CBNeckPt)
				
		End Select
		
	End Sub
	
	''' <summary>
	''' Draws a button extension beside the top slit of the diamond or keyhole back, for closures 1
	''' and 3, with a buttonhole marking.
	''' </summary>
	Friend Sub DrawBackDiamondNeckButtonExtension(ByVal CbNeckPt As Point2d)
		
		Dim dButtonExt As Double
		
		Dim dOffset As Double
		
		' Buttons under 0.75 get a 0.25 extension; larger ones get 0.5. Both closures use offset =
		' half the button width plus that extension, so button width 1 gives 1.
		If udtSetting.ButtonWidth < 0.75 Then dButtonExt = 0.25
		
		If udtSetting.ButtonWidth >= 0.75 Then dButtonExt = 0.5
		
		If udtStyle.BClosure = 3 Then dOffset = udtSetting.ButtonWidth / 2 + dButtonExt
		
		Select Case udtStyle.BClosure
			
			Case 1, 3
				
				If udtStyle.BClosure = 1 Then dOffset = udtSetting.ButtonWidth / 2 + dButtonExt
				
				' The extension is a rectangle to the left of centre back, covering the slit from
				' Cb - 0.5 down ButtonWidth + 1.
				dpP0.X = CbNeckPt.X - dOffset
				dpP0.Y = udtMeas.Cb - 0.5
				
				dpP1.X = CbNeckPt.X - dOffset
				dpP1.Y = udtMeas.Cb - 0.5 - (udtSetting.ButtonWidth + 1)
				
				AddLineBP(dpP0, dpP1)
				
				dpP0.X = CbNeckPt.X
				dpP0.Y = udtMeas.Cb - 0.5
				
				dpP1.X = CbNeckPt.X - dOffset
				dpP1.Y = udtMeas.Cb - 0.5
				
				AddLineBP(dpP0, dpP1)
				
				dpP0.X = CbNeckPt.X
				dpP0.Y = udtMeas.Cb - 0.5 - (udtSetting.ButtonWidth + 1)
				
				dpP1.X = CbNeckPt.X - dOffset
				dpP1.Y = udtMeas.Cb - 0.5 - (udtSetting.ButtonWidth + 1)
				
				AddLineBP(dpP0, dpP1)
				
				dpP0.X = CbNeckPt.X - 0.125
				' The buttonhole mark starts 0.125 left of centre back and runs ButtonWidth +
				' 0.125 further. It sits (ButtonWidth + 1.5) / 2 below Cb - 0.5; button width 1
				' puts it 1.25 lower.
				dpP0.Y = udtMeas.Cb - 0.5 - (udtSetting.ButtonWidth + 1.5) / 2
				
				dpP1.X = dpP0.X - (udtSetting.ButtonWidth + 0.125)
				dpP1.Y = dpP0.Y
				
				DrawMarkings(dpP0, dpP1)
				
				' A 0.25 vertical tick is centred on the buttonhole's starting point.
				dpP0.Y = dpP0.Y + 0.125
				
				dpP1.X = dpP0.X
				dpP1.Y = dpP0.Y - 0.25
				
				DrawMarkings(dpP0, dpP1)
				
		End Select
		
	End Sub
	
	''' <summary>
	''' Raglan back: the neck point is moved 1.25 along the neckline arc toward centre back.
	''' gdpBMidNeck stores that point, which is then drawn with the jewel, scoop, square or V
	''' routine. Other styles draw nothing here.
	''' </summary>
	Friend Sub DrawRaglanBackNeckline()
		
		Dim CBNeckPt As Point2d
		
		GetCbNeckPoint(CBNeckPt)
		
		gActiveCAD.SetLayer(-1, 104)
		gActiveCAD.SetColor(-1, colUBack)
		
		dpP1.X = -(gdBodyWidth - 0.5)
		dpP1.Y = CBNeckPt.Y
		
		LocatePtArc(gdpBNeckPt, dpP1, CBNeckPt, 1.25, gdpBMidNeck)
		
		BNeckPt.X = gdpBMidNeck.X
		BNeckPt.Y = gdpBMidNeck.Y
		
		Select Case udtStyle.BNeckline
			
			Case 1, 8
				
				DrawBackJewelNeckline(BNeckPt)
				
			Case 2
				
				DrawBackScoopNeckline(BNeckPt)
				
			Case 6
				
				DrawBackSquareNeckline(BNeckPt)
				
			Case 3
				
				DrawBackVNeckline(BNeckPt)
				
		End Select
		
		gActiveCAD.SetLayer(-1, 100)
		gActiveCAD.SetColor(-1, colUFront)
		
	End Sub
	
	''' <summary>
	''' Yoke back: draws the neckline arc, the centre-back edge or placket down to YokeDepth, and
	''' seam marks, all on layer 132.
	''' </summary>
	Friend Sub DrawYokeBackNeckline(ByVal YokeDepth As Double)
		
		Dim NeckPt As Point2d
		
		Dim CBNeckPt As Point2d
		
		gActiveCAD.SetLayer(-1, 132) ' Move to Back Neckline layer.
		gActiveCAD.SetColor(-1, colYBack)
		
		GetCbNeckPoint(CBNeckPt)
		
		Dim YokeCBHem As Point2d
		
		YokeCBHem.X = -gdBodyWidth
		YokeCBHem.Y = YokeDepth
		
		' Dart styles 0, 1, 5 and 7 use the stored neck point. Style 6 works it out from a dart 3
		' in from centre back. Only the first group gets the arc drawn below.
		Select Case udtStyle.BDarts
			
			Case 0, 1, 5, 7
				
				NeckPt.X = gdpBNeckPt.X
				NeckPt.Y = gdpBNeckPt.Y
				
			Case 6
				
				dpP0.X = -(gdBodyWidth - 3)
				dpP0.Y = 0
				
				CalcBackNecklineDarts(dpP0, CBNeckPt.Y, NeckPt)
				
		End Select
		
		Select Case udtStyle.BDarts
			
			Case 0, 1, 5, 7
				
				dpP1.X = -(gdBodyWidth - 0.5) + udtSetting.BNeckWidth
				dpP1.Y = CBNeckPt.Y + udtSetting.BNeckHeight
				
				AddArcBP(CBNeckPt, dpP1, NeckPt)
				
				gdBNeckLength = LENGTHOFARC(CBNeckPt, dpP1, NeckPt)
				
		End Select
		
		Select Case udtStyle.BClosure
			
			Case 1, 2 ' Inseam and Hidden Placket.
				
				AddLineBP(YokeCBHem, CBNeckPt)
				
				dpP0.X = -(gdBodyWidth - 0.25)
				dpP0.Y = CBNeckPt.Y - 1
				
			' External plackets record the centre-back length and first button height. They draw a
			' rectangle out by BExtension from the neck down to the yoke depth and label the
			' centre back.
			Case 3, 4 ' External Placket (Vertical and Diagonal).
				
				DrawCB(YokeCBHem, CBNeckPt)
				
				gdFinCBLength = LINELENGTH(YokeCBHem, CBNeckPt)
				gdBStartButton = CBNeckPt.Y
				
				dpP0.X = -(gdBodyWidth + BExtension)
				dpP0.Y = CBNeckPt.Y
				
				dpP1.X = -(gdBodyWidth + BExtension)
				dpP1.Y = YokeCBHem.Y
				
				AddLineBP(dpP0, dpP1)
				
				dpP1.X = -(gdBodyWidth + BExtension)
				dpP1.Y = CBNeckPt.Y
				
				AddLineBP(CBNeckPt, dpP1)
				
				dpP1.X = -(gdBodyWidth + BExtension)
				dpP1.Y = YokeDepth
				
				AddLineBP(YokeCBHem, dpP1)
				
				dpP0.X = -(gdBodyWidth - 0.25)
				dpP0.Y = CBNeckPt.Y - 1
				
				DrawCBText(dpP0)
				
			Case 0 ' No Closure.
				
				' Yoke seam 4 gets no centre-back line at all.
				If udtStyle.YokeSeam <> 4 Then ' Do not draw mirror line for yoke (shirt - normally worn open in front).
					
					DrawCB(YokeCBHem, CBNeckPt)
					
					If Not udtStyle.CbBoxPleat Then
						
						' The line just drawn is fetched as the last entity and tagged as a mirror
						' line, except on box-pleated backs.
						bReturnVal = gActiveCAD.Last(glEHandle0)
						
						If bReturnVal Then SetMirrorLineXData(glEHandle0)
						
					End If
					
				End If
				
		End Select
		
		' Seam marks are added only with no closure: SeamAll above the centre-back neck and
		' SeamAll below the yoke edge.
		If udtSetting.SeamAll > 0 Then
			
			Select Case udtStyle.BClosure
				
				Case 0
					
					dpP1.X = -gdBodyWidth
					dpP1.Y = CBNeckPt.Y + udtSetting.SeamAll
					
					DrawHemlineSeam(CBNeckPt, dpP1)
					
					dpP1.X = -gdBodyWidth
					dpP1.Y = YokeCBHem.Y - udtSetting.SeamAll
					
					DrawHemlineSeam(YokeCBHem, dpP1)
					
			End Select
			
		End If
		
	End Sub
	
	''' <summary>
	''' Strap back: the incoming centre-back point is replaced by Cb minus BNeckDepth, under the
	''' same depth rule as the diamond. The neckline then ends StrapWidth in from a recomputed
	''' armhole point.
	''' </summary>
	Friend Sub DrawStrappedBackNeckline(ByVal CbNeckPt As Point2d, ByVal BackFinLength As Double, ByVal iLayerNum As Integer, ByVal LayerColor As System.Drawing.Color)
		
		gActiveCAD.SetLayer(-1, iLayerNum)
		gActiveCAD.SetColor(-1, LayerColor)
		
		GetExtensions(FExtension, BExtension)
		
		CbNeckPt.X = -gdBodyWidth
		CbNeckPt.Y = udtMeas.Cb - udtSetting.BNeckDepth
		
		If CbNeckPt.Y < BackFinLength Then
			
			CbNeckPt.Y = BackFinLength + 1
			
		ElseIf udtSetting.BNeckDepth < 3 Then 
			
			CbNeckPt.Y = udtMeas.Cb - 3
			
		End If
		
		' Overwrites the shared armhole intersection, so later readers of gdpBArmscyeInt see this
		' value.
		gdpBArmscyeInt.X = gdpBShldPt.X - 0.5 + udtSetting.BChestWidth
		gdpBArmscyeInt.Y = gdpBShldPt.Y - 3 + udtSetting.BChestLevel - udtSetting.Armdrop
		
		Dim ArmscyeStrapPt As Point2d
		
		ArmscyeStrapPt.X = gdpBArmscyeInt.X - udtSetting.StrapWidth
		ArmscyeStrapPt.Y = gdpBArmscyeInt.Y
		
		Select Case udtStyle.BNeckline
			
			Case 2
				
				dpP1.X = -(gdBodyWidth - 0.25)
				dpP1.Y = CbNeckPt.Y
				
				AddArcBP(CbNeckPt, dpP1, ArmscyeStrapPt)
				
				gdBNeckLength = LENGTHOFARC(CbNeckPt, dpP1, ArmscyeStrapPt)
				
			Case 6
				
				' The square strap neckline's corner is 1 in from the strap point. The recorded
				' length covers only the line to the strap point.
				dpP0.X = ArmscyeStrapPt.X - 1 + udtSetting.BNeckWidth
				dpP0.Y = CbNeckPt.Y + udtSetting.BNeckHeight
				
				AddLineBP(dpP0, ArmscyeStrapPt)
				
				gdBNeckLength = LINELENGTH(dpP0, ArmscyeStrapPt)
				
				dpP0.X = ArmscyeStrapPt.X - 1 + udtSetting.BNeckWidth
				dpP0.Y = CbNeckPt.Y + udtSetting.BNeckHeight
				
				AddLineBP(dpP0, CbNeckPt)
				
		End Select
		
	End Sub
	
	''' <summary>
	''' Off-shoulder back: picks the hem allowance, draws the alternate centre back, then a curved
	''' (style 3) or V (style 4) neckline to NeckPt.
	''' </summary>
	Friend Sub OffShoulderBackNeckline(ByVal NeckPt As Point2d, ByVal BackFinLength As Double, ByVal iLayerNum As Integer, ByVal LayerColor As System.Drawing.Color)
		
		gActiveCAD.SetLayer(-1, iLayerNum)
		gActiveCAD.SetColor(-1, LayerColor)
		
		Dim CBNeckPt As Point2d
		
		CBNeckPt.X = -gdBodyWidth
		CBNeckPt.Y = udtMeas.Cb - udtSetting.BNeckDepth
		
		'Define Hem Top Seam Depth
		
		If giComponentFlag = 2 Or giComponentFlag = 3 Then
			
			HemAllowance = udtSetting.SeamAll
			
		Else
			
			Select Case udtStyleText.HemShape
				
				Case "Straight"
					
					HemAllowance = udtSetting.HemWidth
					
				Case Else
					
					HemAllowance = udtSetting.SeamAll
			End Select
			
		End If
		
		GetExtensions(FExtension, BExtension)
		
		' The fin length passed on has the centre-back extension taken off.
		DrawAlternateCenterBack(CBNeckPt, BackFinLength - udtSetting.CbExtension, HemAllowance, iLayerNum, LayerColor)
		
		Select Case udtStyle.BNeckline
			
			Case 3
				
				dpP1.X = -(gdBodyWidth - 0.25) + udtSetting.BNeckWidth
				dpP1.Y = CBNeckPt.Y + udtSetting.BNeckHeight
				
				AddArcBP(CBNeckPt, dpP1, NeckPt)
				
				gdBNeckLength = LENGTHOFARC(CBNeckPt, dpP1, NeckPt)
				
			Case 4
				
				' DrawBackVNeckline fetches its own centre-back point, so the depth worked out
				' here does not carry into it.
				DrawBackVNeckline(NeckPt)
				
		End Select
		
	End Sub
	
End Module
