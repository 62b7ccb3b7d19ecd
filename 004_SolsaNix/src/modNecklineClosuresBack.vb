' Draws the center-back line of a back pattern piece in the active CAD drawing, with its seam,
' hemline and label annotations, choosing the geometry from garment type, back neckline code,
' closure code and style text. DrawCenterBack and DrawAlternateCenterBack set the layer and color,
' work out the neck and hem endpoints, and then either draw directly or hand off to
' DrawBackNoClosure or DrawBackZipperClosure. The module-level points dpP0 and dpP1 are shared
' scratch endpoints that every routine overwrites before each drawing call.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Module modNecklineClosuresBack
	
	''' <summary>
	''' Scratch endpoint shared by all routines here, so no routine can rely on it keeping a value
	''' between calls.
	''' </summary>
	Dim dpP0 As Point2d
	Dim dpP1 As Point2d
	
	''' <summary>
	''' Holds the result of gActiveCAD.Last; the handle in glEHandle0 is tagged as a mirror line
	''' only when this is True.
	''' </summary>
	Dim bReturnVal As Boolean
	
	Friend Sub DrawCenterBack(ByVal BackFinLength As Double, ByVal HemAllowance As Double, ByVal iLayerNum As Integer, ByVal LayerColor As Color)
		
		'grainline is at a 90 degree angle to back neckline at 9.58 inches from back waist
		
		Dim CbNeckPt As Point2d
		Dim CbHem As Point2d
		
		gActiveCAD.SetLayer(- 1, iLayerNum)
		
		gActiveCAD.SetColor(- 1, LayerColor)
		
		' The neck point from GetCbNeckPoint is kept unless the back neckline code matches one of
		' the cases below.
		Call GetCbNeckPoint(CbNeckPt)
		
		Select Case udtStyle.BNeckline
			Case 40 'hidden
				' A hidden neckline moves the neck point to y 0 on the center-back x, so the line
				' runs from 0 down to the hem.
				CbNeckPt.X = - gdBodyWidth
				CbNeckPt.Y = 0
			Case 17, 18, 19, 20, 21, 22, 23, 24, 25, 27, 30, 31, 32, 33, 34, 35, 38, 39, 41 'on-set, Formal, Scoop, V, Sweetheart, off-shoulder, one-shoulder, strapless, Sleeveless, Heart shape, square neck,trapezoid
				CbNeckPt.X = gdpCbWaistPt.X
				CbNeckPt.Y = gdpCbWaistPt.Y
				
		End Select
		
		CbHem.X = - gdBodyWidth
		CbHem.Y = BackFinLength
		
		' gdCBLength is stored from the final neck and hem points before any branch draws, so it
		' reflects the overrides above.
		gdCBLength = LINELENGTH(CbNeckPt, CbHem)
		
		Select Case giGarmentType
			Case 10 'SAFETY GARMENTS
				If udtStyle.BraClosure = 5 Then 'skirt
					dpP0.X = - gdBodyWidth 'C/B closure
					dpP0.Y = BackFinLength
					'-------------------------------------------
					Call AddLineBP(dpP0, CbNeckPt)
					
				Else 'pants and skirts
					dpP0.X = - gdBodyWidth 'C/B closure
					' Both ends are pulled in by the seam allowance: with BackFinLength 30,
					' SeamAll 0.5 and neck y 0, the line runs from y 29.5 to y 0.5.
					dpP0.Y = BackFinLength - udtSetting.SeamAll
					dpP1.X = - gdBodyWidth
					dpP1.Y = CbNeckPt.Y + udtSetting.SeamAll
					Call DrawCB(dpP0, dpP1)
					bReturnVal = gActiveCAD.Last(glEHandle0)
					
					If bReturnVal Then
						Call SetMirrorLineXData(glEHandle0) 'back center line mirror
					End If
				End If
				
			Case Else 'GENERAL GARMENTS
				'BACK HEMLINE AND NECK POINT CONTROL
				If udtStyle.CbBackStyle = 2 Then 'polo
					
					' For a polo back, the neck and hem lines both meet a point 0.5 inboard of
					' center back at y 0, so the back line is bent rather than straight.
					dpP1.X = - (gdBodyWidth - 0.5)
					dpP1.Y = 0
					Call AddLineBP(CbNeckPt, dpP1)
					Call AddLineBP(CbHem, dpP1)
					
					dpP0.X = CbNeckPt.X + 0.125
					dpP0.Y = CbNeckPt.Y - 1
					Call DrawCBText(dpP0)
					
					'draw the rear hem lines
					dpP0.X = CbHem.X - udtSetting.SeamAll
					dpP0.Y = CbHem.Y
					dpP1.X = CbHem.X - udtSetting.SeamAll
					dpP1.Y = CbHem.Y - HemAllowance
					Call DrawHemlineSeam(dpP0, dpP1)
					
					dpP0.X = CbHem.X
					dpP0.Y = CbHem.Y - HemAllowance
					dpP1.X = CbHem.X - udtSetting.SeamAll
					dpP1.Y = CbHem.Y - HemAllowance
					Call DrawHemlineSeam(dpP0, dpP1)
					
					' Leaves layer 100 and colUFront as the current settings after the polo lines
					' are drawn.
					gActiveCAD.SetLayer(- 1, 100)
					gActiveCAD.SetColor(- 1, colUFront)
					
				Else
					Select Case udtStyle.BNeckline
						' These necklines always take the zipper path, whatever BClosure holds;
						' for other necklines, a BClosure of 0 means no closure.
						Case 9, 14, 15, 20, 21, 22, 24, 25, 27, 30, 31, 35, 40, 41, 44
							Call DrawBackZipperClosure(CbNeckPt, CbHem, HemAllowance)
						Case Else
							Select Case udtStyle.BClosure
								Case 0
									Call DrawBackNoClosure(CbNeckPt, CbHem, HemAllowance)
								Case Else
									Call DrawBackZipperClosure(CbNeckPt, CbHem, HemAllowance)
							End Select
					End Select
				End If
		End Select
		
	End Sub
	
	''' <summary>
	''' Splits on giComponentFlag into component layout (2 or 4) and every other case; the points
	''' arrive ByVal, so the adjustments below never reach the caller.
	''' </summary>
	Friend Sub DrawBackNoClosure(ByVal CbNeckPt As Point2d, ByVal CbHem As Point2d, ByVal HemAllowance As Double)
		
		Select Case giComponentFlag
			Case 2, 4 'COMPONENT LAYOUT STARTS HERE
				
				Select Case udtStyle.BNeckline
					
					Case 14, 15, 22, 30, 31, 35, 44
						Call AddLineBP(CbHem, CbNeckPt) 'BACK C/B Line
						
					Case 17, 18, 19, 20, 21, 23, 24, 25, 27, 32, 33, 39, 40, 41 'Formal, scoop, V, sweetheart, off-shoulder, strapless, one-shoulder, sleeveless, Heart shape, square neck, Trapezoid
						Call AddLineBP(CbHem, CbNeckPt) 'BACK C/B Line
						
					Case Else
						'back hemline seam
						dpP0.X = CbHem.X
						' Default layout line starts HemAllowance above the hem and ends SeamAll
						' below the neck.
						dpP0.Y = CbHem.Y - HemAllowance
						dpP1.X = CbNeckPt.X
						dpP1.Y = CbNeckPt.Y + udtSetting.SeamAll
						Call DrawCB(dpP0, dpP1)
						
				End Select
				
				dpP0.X = CbNeckPt.X + 0.125
				dpP0.Y = CbNeckPt.Y - 1
				Call DrawCBText(dpP0)
				
				
			Case Else 'VT -177 this is for TB Flattening's
				
				Select Case udtStyle.BNeckline
					Case 14, 15, 17, 18, 19, 20, 21, 22, 23, 24, 25, 27, 30, 31, 35, 41, 44 'Formal, scoop, V, sweetheart, off-shoulder,
						' If Cb minus neck depth falls above the hem (for example, 16 − 8 = 8
						' against hem y 10), the neck is placed at hem y + 1 = 11; otherwise a
						' neck depth under 3 puts the neck at Cb − 3.
						If udtMeas.Cb - udtSetting.BNeckDepth < CbHem.Y Then
							CbNeckPt.Y = CbHem.Y + 1
						ElseIf udtSetting.BNeckDepth < 3 Then
							CbNeckPt.Y = udtMeas.Cb - 3
						End If
						
						If gdCbIndent > 0 Or udtStyleText.UStyle = "Bodysuit" Then
							' An indent or a Bodysuit shifts the hem end sideways by gdCbIndent,
							' slanting the line.
							CbHem.X = CbNeckPt.X + gdCbIndent
						End If
						
						'Alternate rear C/B line
						Call AddLineBP(CbNeckPt, CbHem)
						
						If udtSetting.SeamAll > 0 And gdCbIndent = 0 Then 'add C/B seam line
							If udtStyleText.UStyle <> "Bodysuit" And udtStyleText.UStyle <> "Leotard" Then
								If udtStyleText.HemlineTreatment = "None" Then
									' Only a rounded hem (1) draws extra seam lines here; any
									' other shape draws nothing in this block.
									Select Case udtStyle.HemShape
										Case 1 'rounded
											dpP0.X = CbHem.X - udtSetting.SeamAll
											dpP0.Y = CbHem.Y - HemAllowance
											dpP1.X = CbHem.X - udtSetting.SeamAll
											dpP1.Y = CbHem.Y
											Call DrawCB(dpP0, dpP1)
											
											dpP0.X = CbHem.X
											dpP0.Y = CbHem.Y - HemAllowance
											dpP1.X = CbHem.X - udtSetting.SeamAll
											dpP1.Y = CbHem.Y - HemAllowance
											Call DrawHemlineSeam(dpP0, dpP1)
									End Select
								End If
								
							End If
						End If
						
					Case Else 'EXCEPTION STYLES FOR THE BACK C/B DESIGN LINE
						If gdCbIndent > 0 Or udtStyleText.UStyle = "Bodysuit" Then 'TURTLENECK
							dpP0.X = CbNeckPt.X + gdCbIndent
							dpP0.Y = CbHem.Y
							Call AddLineBP(dpP0, CbNeckPt)
						Else
							dpP0.X = CbNeckPt.X + gdCbIndent
							dpP0.Y = CbHem.Y - udtSetting.SeamAll
							dpP1.X = CbNeckPt.X
							dpP1.Y = CbNeckPt.Y + udtSetting.SeamAll
							Call DrawCB(dpP0, dpP1)
							
							bReturnVal = gActiveCAD.Last(glEHandle0)
							
							If bReturnVal Then
								Call SetMirrorLineXData(glEHandle0) 'back center line mirror
							End If
							
							'C/B Design line call out
							dpP0.X = - (gdBodyWidth - 0.125)
							dpP0.Y = CbNeckPt.Y - 1
							Call DrawCBText(dpP0)
							
							dpP0.X = - (gdBodyWidth - 0.25)
							dpP0.Y = CbHem.Y + 1
							Call DrawPlaceOnFoldText(dpP0, gdRAngle)
						End If
				End Select
				
				' Runs after either neckline branch, so these seam lines are added on top of any
				' drawn above.
				If udtSetting.SeamAll > 0 And gdCbIndent = 0 Then 'add C/B seam line
					If udtStyleText.UStyle <> "Bodysuit" Then 'TURTLENECK
						If udtStyle.HemShape <> 2 Then 'center back hemline offset dimension
							dpP1.X = CbHem.X
							dpP1.Y = CbNeckPt.Y + udtSetting.SeamAll
							Call DrawCB(CbNeckPt, dpP1)
						End If
					End If
					
					If udtStyleText.HemlineTreatment = "None" Then
						Select Case udtStyle.HemShape
							Case 1 'rounded
								If udtStyleText.UStyle <> "Bodysuit" Then 'TURTLENECK
									dpP1.X = CbHem.X
									dpP1.Y = CbHem.Y - HemAllowance
									Call DrawCB(CbHem, dpP1)
								End If
							Case Else
								dpP1.X = CbHem.X
								dpP1.Y = CbHem.Y - udtSetting.SeamAll
								Call DrawCB(CbHem, dpP1)
						End Select
					Else
						dpP1.X = CbHem.X
						dpP1.Y = CbHem.Y - udtSetting.SeamAll
						Call DrawHemlineSeam(CbHem, dpP1)
					End If
				End If
		End Select
		
	End Sub
	
	Friend Sub DrawBackZipperClosure(ByVal CbNeckPt As Point2d, ByVal CbHem As Point2d, ByVal HemAllowance As Double)
		
		' For core fitting garments, only the two listed style texts draw anything; any other
		' style leaves the back undrawn.
		If giGarmentType = 1 Then 'Core Fitting Garments
			
			If udtStyleText.UStyle = "Fitting Top" Then 'FTOP-FTOP
				
				Call AddLineBP(CbNeckPt, CbHem)
				
				If udtSetting.SeamAll > 0 Then
					' The seam is drawn outward from the hem by SeamAll: up to neck height, across
					' to the neck, and back along the hem.
					dpP0.X = CbHem.X - udtSetting.SeamAll
					dpP0.Y = CbHem.Y
					
					dpP1.X = dpP0.X
					dpP1.Y = CbNeckPt.Y
					
					Call DrawCB(dpP0, dpP1)
					Call DrawCB(dpP1, CbNeckPt)
					
					Call DrawCB(CbHem, dpP0)
				End If
			ElseIf udtStyleText.UStyle = "Fitting Leotard" Then 'Fitting Bodys - ONLY
				' The leotard line runs from the indented hem point to the neck, with no seam
				' lines.
				dpP0.X = CbNeckPt.X + gdCbIndent
				dpP0.Y = CbHem.Y
				
				Call AddLineBP(dpP0, CbNeckPt)
			End If
		Else
			
			If gdCbIndent > 0 Then
				dpP0.X = CbNeckPt.X + gdCbIndent
				dpP0.Y = CbHem.Y
				Call AddLineBP(dpP0, CbNeckPt)
			Else
				Call AddLineBP(CbNeckPt, CbHem) 'Back CB Zipper
				
				Select Case udtStyle.BNeckline
					' These necklines place the center-back label 0.1 below the neck point instead
					' of 1.
					Case 17, 18, 19, 20, 22, 24, 27, 29, 30, 31, 32, 33, 41
						dpP0.X = - (gdBodyWidth - 0.25)
						dpP0.Y = CbNeckPt.Y - 0.1
						Call DrawCBText(dpP0)
					Case Else
						dpP0.X = - (gdBodyWidth - 0.25)
						dpP0.Y = CbNeckPt.Y - 1
						Call DrawCBText(dpP0)
				End Select
				
			End If
			
			If udtSetting.SeamAll > 0 Then
				If giGarmentType <> 1 Then
					If gdCbIndent = 0 Then
						
						' A hem shape of 2 swaps the hem allowance for the seam allowance; the
						' parameter is ByVal, so this change stays local.
						If udtStyle.HemShape = 2 Then
							HemAllowance = udtSetting.SeamAll
						End If
						
						If udtStyleText.UStyle <> "Bodysuit" Then 'TURTLENECK
							' Draws the outer seam edge and then the allowance line across the
							' hem, both offset by SeamAll.
							dpP0.X = CbNeckPt.X - udtSetting.SeamAll
							dpP0.Y = CbHem.Y
							
							dpP1.X = CbHem.X - udtSetting.SeamAll
							dpP1.Y = CbHem.Y - HemAllowance
							Call DrawHemlineSeam(dpP0, dpP1)
							
							dpP0.X = CbNeckPt.X
							dpP0.Y = CbHem.Y - HemAllowance
							dpP1.X = CbHem.X - udtSetting.SeamAll
							dpP1.Y = CbHem.Y - HemAllowance
							Call DrawHemlineSeam(dpP0, dpP1)
						End If
					End If
				End If
			End If
		End If
	End Sub
	
	''' <summary>
	''' Takes the neck point from the caller and raises the hem by CbExtension (for example, 30 − 2
	''' = 28) before drawing.
	''' </summary>
	Friend Sub DrawAlternateCenterBack(ByVal CbNeckPt As Point2d, ByVal BackFinLength As Double, ByVal HemAllowance As Double, ByVal iLayerNum As Integer, ByVal LayerColor As Color) 'DRAW ALTERNATE C/B FOR EXTENSION LINE
		
		'grainline is at a 90 degree angle to back neckline at 9.58 inches from back waist
		
		Dim CbHem As Point2d
		
		'C/B Closure
		CbHem.X = - gdBodyWidth
		CbHem.Y = BackFinLength - udtSetting.CbExtension
		
		gActiveCAD.SetLayer(- 1, iLayerNum)
		
		gActiveCAD.SetColor(- 1, LayerColor)
		
		' With a cut-on train, only the neck-to-y-0 segment is drawn, and the layer is then left
		' at 100 with colUFront; closure drawing is skipped.
		If udtStyleText.TrainStyle = "Cut On" Then
			'hides the back center on the bodice when trains are cut-on
			dpP1.X = - gdBodyWidth
			dpP1.Y = 0
			Call AddLineBP(CbNeckPt, dpP1)
			
			gActiveCAD.SetLayer(- 1, 100)
			gActiveCAD.SetColor(- 1, colUFront)
			
		Else
			
			Select Case udtStyle.BClosure
				Case 0
					Call DrawBackNoClosure(CbNeckPt, CbHem, HemAllowance)
				Case Else
					Call DrawBackZipperClosure(CbNeckPt, CbHem, HemAllowance)
			End Select
			
		End If
		
	End Sub
End Module
