' Drafts skirt pattern pieces into the active CAD drawing. These are two knife-pleated rectangles
' (one with slanted dart legs that take in the waist, one with straight full-height pleat lines),
' a hip-hugger front and back, and a front and back whose side hip is cut away for an inset panel.
' Each routine picks a layer and colour, sizes the piece from the shared measurement, setting and
' style records, then draws the outline, hemline, markings, optional seam allowances and label.
' Points and lengths pass through shared variables declared outside these routines, such as dpP0,
' dpP1, the waist and hip points and the hemline lengths. InsetPleatsSkirtSideBack reads
' dPanelHeight and FInsetLength, which InsetPleatsSkirtSideFront leaves behind.
Option Strict Off
Option Explicit On

Imports CADEngineNET

Partial Module modSkirtStyles
	
	''' <summary>
	''' Builds one knife-pleated rectangle a quarter hip wide plus one pleat depth per section, then
	''' shapes the waist with slanted dart legs whose combined slope removes exactly the
	''' hip-to-waist difference.
	''' </summary>
	Friend Sub KnifePleatedSkirt()
		
		Dim dMidPoint As New modStructures.Point2d
		Dim i, iNumPleats As Integer
		Dim dCompleteHalfPleat As Double
		Dim dPleatWidth, dPanelWidth, dHelpLine As Double
		Dim dPleatLength, dAdjPleatLength, dHipWidth, dAdjHipWidth As Double
		
		' Layer 108 in the front colour receives every entity drawn below; DrawStyleText at the
		' end is given the same layer number.
		modLIBGlobals.gActiveCAD.SetLayer(-1, 108)
		modLIBGlobals.gActiveCAD.SetColor(-1, modLayerConstants.colLFront)
		
		'calculate the skirt length
		Select Case modLIBGlobals.giGarmentType
			
			Case 2, 4
				FWaist = (modStructures.udtMeas.WaistCir + modStructures.udtSetting.WaistEase) / 4
				dPleatLength = modStructures.udtSetting.SkirtFinLength
				
			Case 3
				' Full-length empire averages the empire front and back waist lengths and adds
				' RaiseWaist to the length; other empire lengths fall back to the quarter-waist
				' rule.
				If modStructures.udtStyle.ULength = 3 Then
					FWaist = (gdEmpireFWaistLength + gdEmpireBWaistLength) / 2
					dPleatLength = modStructures.udtSetting.SkirtFinLength + modStructures.udtSetting.RaiseWaist
				Else
					FWaist = (modStructures.udtMeas.WaistCir + modStructures.udtSetting.WaistEase) / 4
					dPleatLength = modStructures.udtSetting.SkirtFinLength
				End If
				
			' A garment type not listed here leaves dPleatLength at 0 and FWaist at whatever
			' shared value it held before.
			Case 8
				FWaist = (modStructures.udtMeas.WaistCir + modStructures.udtSetting.WaistEase) / 4
				dPleatLength = modStructures.udtSetting.SkirtFinLength
				
		End Select
		
		'knife pleated skirt
		FHip = (udtMeas.HipCir + modStructures.udtSetting.HipEase) / 4
		' dHipWidth is the quarter hip minus the quarter waist, the amount the dart legs must take
		' out. Hip 40 + ease 2 gives FHip 10.5 and waist 30 + ease 1 gives FWaist 7.75, so
		' dHipWidth = 2.75.
		dHipWidth = FHip - FWaist
		' The Double result is converted to Integer under Option Strict Off, so a fractional
		' quotient is rounded half to even (NumPleats 18 gives 3.5, stored as 4). NumPleats 16
		' gives 16/4 - 1 = 3 pleats and iNumPleats + 1 = 4 sections.
		iNumPleats = (modStructures.udtStyle.NumPleats / 4) - 1 'always even # of pleats
		dPleatWidth = modStructures.udtSetting.PleatWidth
		dPanelWidth = FHip / iNumPleats
		' Dart legs run straight from the hem up to 4.5 below the waist; only the top 4.5 slants.
		dHelpLine = 4.5 'adjust to keep out of apex of dart since center line falls on the one inch
		' There are 2 * (iNumPleats + 1) slanted legs (first, last and two per pleat), each
		' pulling in by dAdjPleatLength, so together they remove dHipWidth. With 3 pleats: 2.75 /
		' 8 = 0.34375 per leg, and 8 legs give back 2.75.
		dAdjPleatLength = dHipWidth / ((iNumPleats + 1) * 2) 'used to determine amount of slope in line, not width of pleat
		' Width adds one pleat depth per section: 10.5 + 4 * 2 = 18.5 with PleatWidth 2.
		dAdjHipWidth = FHip + ((iNumPleats + 1) * dPleatWidth)
		
		' Both shared waist lengths get the same quarter value, since this one piece is labelled
		' as front and back.
		modLIBGlobals.gdFWaistLength = FWaist ' skirt waistline length
		modLIBGlobals.gdBWaistLength = FWaist ' skirt waistline length
		
		'draw left and bottom hemline with extension
		dpP0.X = 0 : dpP0.Y = dPleatLength : dpP1.X = 0 : dpP1.Y = 0
		' The left edge runs from the waist at y = dPleatLength down to the hem, which lies on y =
		' 0 for the whole piece.
		AddLineBP((dpP0), (dpP1))
		' Last puts the handle of the line just added into glEHandle0; the copies count of 3 is
		' attached only when Last returns True.
		bReturnVal = modLIBGlobals.gActiveCAD.Last(modLIBGlobals.glEHandle0)
		If bReturnVal Then Call SetNumCopiesXData((modLIBGlobals.glEHandle0), 3)
		
		' The side-hip marker goes HipDepth below the waist on the left edge.
		FSideHip.X = 0 : FSideHip.Y = dPleatLength - modStructures.udtSetting.HipDepth
		Call RectangleMarking((FSideHip))
		
		dpP0.X = 0 : dpP0.Y = dPleatLength : dpP1.X = dAdjHipWidth : dpP1.Y = dPleatLength
		AddLineBP((dpP0), (dpP1))
		
		dpP0.X = dAdjHipWidth : dpP0.Y = dPleatLength : dpP1.X = dAdjHipWidth : dpP1.Y = 0
		AddLineBP((dpP0), (dpP1))
		
		dpP0.X = dAdjHipWidth : dpP0.Y = 0 : dpP1.X = 0 : dpP1.Y = 0
		' The hemline runs right to left along y = 0 and closes the rectangle.
		DrawHemline((dpP0), (dpP1)) 'draw hemline
		
		'draw first front dart
		dpP0.X = modStructures.udtSetting.PleatWidth / 2 : dpP0.Y = 0 : dpP1.X = modStructures.udtSetting.PleatWidth / 2 : dpP1.Y = dPleatLength - dHelpLine
		' The first dart sits half a pleat in from the left edge: vertical from the hem to the 4.5
		' line, circled there, then slanting toward higher X by dAdjPleatLength up to the waist.
		Call DrawDartLeg((dpP0), (dpP1)) 'draw inside fbl dart line 
		Call CircleMarking((dpP1))
		dpP0.X = modStructures.udtSetting.PleatWidth / 2 : dpP0.Y = dPleatLength - dHelpLine : dpP1.X = (modStructures.udtSetting.PleatWidth / 2) + dAdjPleatLength : dpP1.Y = dPleatLength
		Call DrawDartLeg((dpP0), (dpP1))
		
		'draw last front dart
		dpP0.X = dAdjHipWidth - (modStructures.udtSetting.PleatWidth / 2) : dpP0.Y = dPleatLength - dHelpLine : dpP1.X = dAdjHipWidth - (modStructures.udtSetting.PleatWidth / 2) : dpP1.Y = 0
		' This mirrors the first dart at the right edge, slanting toward lower X, so both outer
		' darts lean toward the middle.
		Call DrawDartLeg((dpP0), (dpP1))
		dpP0.X = dAdjHipWidth - (modStructures.udtSetting.PleatWidth / 2) - dAdjPleatLength : dpP0.Y = dPleatLength : dpP1.X = dAdjHipWidth - (modStructures.udtSetting.PleatWidth / 2) : dpP1.Y = dPleatLength - dHelpLine
		Call DrawDartLeg((dpP0), (dpP1))
		Call CircleMarking((dpP1))
		
		' Section width is dAdjHipWidth / (iNumPleats + 1), and the first pleat centre sits one
		' section in: 18.5 / 4 = 4.625 in the example.
		dMidPoint.X = dAdjHipWidth / (iNumPleats + 1) : dMidPoint.Y = dPleatLength ' mark the middle of the front dart
		
		' dCompleteHalfPleat starts at 0 and grows by one section each pass, putting pleat centres
		' at 4.625, 9.25 and 13.875 in the example. The leg at centre - PleatWidth/2 slants toward
		' lower X and the one at centre + PleatWidth/2 toward higher X, each circled at its turn
		' point.
		For i = 1 To iNumPleats
			
			'draw pleat lines and right pleat dart
			dpP0.X = dMidPoint.X + dCompleteHalfPleat : dpP0.Y = dPleatLength : dpP1.X = dMidPoint.X + dCompleteHalfPleat : dpP1.Y = 0
			Call DrawPleatCenter((dpP0), (dpP1))
			dpP0.X = dMidPoint.X - (modStructures.udtSetting.PleatWidth / 2) + dCompleteHalfPleat : dpP0.Y = dPleatLength - dHelpLine : dpP1.X = dMidPoint.X - (modStructures.udtSetting.PleatWidth / 2) + dCompleteHalfPleat : dpP1.Y = 0
			Call DrawDartLeg((dpP0), (dpP1))
			Call CircleMarking((dpP0))
			dpP0.X = dMidPoint.X - (modStructures.udtSetting.PleatWidth / 2) + dCompleteHalfPleat : dpP0.Y = dPleatLength - dHelpLine : dpP1.X = dMidPoint.X - (modStructures.udtSetting.PleatWidth / 2) + dCompleteHalfPleat - dAdjPleatLength : dpP1.Y = dPleatLength
			Call DrawDartLeg((dpP0), (dpP1))
			
			'draw left pleat dart
			dpP0.X = dMidPoint.X + (modStructures.udtSetting.PleatWidth / 2) + dCompleteHalfPleat : dpP0.Y = dPleatLength - dHelpLine : dpP1.X = dMidPoint.X + (modStructures.udtSetting.PleatWidth / 2) + dCompleteHalfPleat : dpP1.Y = 0
			Call DrawDartLeg((dpP0), (dpP1))
			Call CircleMarking((dpP0))
			dpP0.X = dMidPoint.X + (modStructures.udtSetting.PleatWidth / 2) + dCompleteHalfPleat : dpP0.Y = dPleatLength - dHelpLine : dpP1.X = dMidPoint.X + (modStructures.udtSetting.PleatWidth / 2) + dCompleteHalfPleat + dAdjPleatLength : dpP1.Y = dPleatLength
			Call DrawDartLeg((dpP0), (dpP1))
			
			dCompleteHalfPleat = dCompleteHalfPleat + ((dAdjHipWidth / (iNumPleats + 1)))
		Next i
		
		' The allowance rectangle sits SeamAll outside the sides and waist but HemWidth below the
		' hem, so the hem gets its own depth.
		If modStructures.udtSetting.SeamAll > 0 Then
			dpP0.X = -modStructures.udtSetting.SeamAll : dpP0.Y = dPleatLength + modStructures.udtSetting.SeamAll : dpP1.X = -modStructures.udtSetting.SeamAll : dpP1.Y = -modStructures.udtSetting.HemWidth
			Call DrawHemlineSeam((dpP0), (dpP1)) 'draw left side seam
			dpP0.X = -modStructures.udtSetting.SeamAll : dpP0.Y = dPleatLength + modStructures.udtSetting.SeamAll : dpP1.X = dAdjHipWidth + modStructures.udtSetting.SeamAll : dpP1.Y = dPleatLength + modStructures.udtSetting.SeamAll
			Call DrawHemlineSeam((dpP0), (dpP1)) 'draw top seamline
			dpP0.X = dAdjHipWidth + modStructures.udtSetting.SeamAll : dpP0.Y = dPleatLength + modStructures.udtSetting.SeamAll : dpP1.X = dAdjHipWidth + modStructures.udtSetting.SeamAll : dpP1.Y = -modStructures.udtSetting.HemWidth
			Call DrawHemlineSeam((dpP0), (dpP1)) 'draw right side seam
			dpP0.X = dAdjHipWidth + modStructures.udtSetting.SeamAll : dpP0.Y = -modStructures.udtSetting.HemWidth : dpP1.X = -modStructures.udtSetting.SeamAll : dpP1.Y = -modStructures.udtSetting.HemWidth
			Call DrawHemlineSeam((dpP0), (dpP1)) 'draw bottom seamline
		End If
		
		' The label is centred across the width, 2 below the waist.
		dpP0.X = dAdjHipWidth / 2 : dpP0.Y = dPleatLength - 2 : gsPieceName = "Skirt Front/Back"
		Call DrawStyleText(dpP0, 108)
		
	End Sub
	
	''' <summary>
	''' Variant without waist shaping: a half-hip-wide rectangle with full-height pleat lines,
	''' labelled Cut 2 and then moved clear of other pieces by SeparatePieces.
	''' </summary>
	Friend Sub NoDartKnifePleatedSkirt()
		
		Dim iNumPleats As Integer
		Dim dSkirtLength As Double
		
		modLIBGlobals.gActiveCAD.SetLayer(-1, 108)
		modLIBGlobals.gActiveCAD.SetColor(-1, modLayerConstants.colLFront)
		'calculate the skirt length

        Dim midpoint As New modStructures.Point2d

        Dim i As Integer
		Dim dCompleteHalfPleat As Double
		Dim dPleatWidth, dPanelWidth, dSkirtWidth, dHipWidth As Double
		
		Select Case modLIBGlobals.giGarmentType
			
			Case 2, 4 ' dress, jumper
				' Peplum width uses half the eased waist instead of the hip, and the piece is
				' lengthened by RaiseWaist.
				If modStructures.udtStyleText.UStyle = "Peplum" Then
					dHipWidth = (udtMeas.WaistCir + modStructures.udtSetting.WaistEase) / 2
					dSkirtLength = modStructures.udtSetting.SkirtFinLength + modStructures.udtSetting.RaiseWaist
				Else
					dHipWidth = (udtMeas.HipCir + modStructures.udtSetting.HipEase) / 2
					dSkirtLength = modStructures.udtSetting.SkirtFinLength
				End If
				
			Case 3 ' empire
				Select Case modStructures.udtStyle.ULength
					
					' Full-length empire takes its width directly from gdEmpireFWaistLength
					' without halving; a yoked lower style subtracts HipDepth from the length
					' instead of adding RaiseWaist.
					Case 3 ' full length
						dHipWidth = modLIBGlobals.gdEmpireFWaistLength
						dSkirtLength = modStructures.udtSetting.SkirtFinLength + modStructures.udtSetting.RaiseWaist
						If modStructures.udtStyleText.LStyle = "Yoked" Then
							dSkirtLength = modStructures.udtSetting.SkirtFinLength - modStructures.udtSetting.HipDepth
						End If
						
					' For hip length, a fitted waist (WaistFit 2) takes its width from the front
					' plus back straight waist lengths.
					Case 4 ' hip length
						Select Case modStructures.udtStyle.WaistFit
							
							Case 2 ' fitted waist
								dHipWidth = modLIBGlobals.gdFStWaistLen + modLIBGlobals.gdBStWaistLen
							Case Else
								dHipWidth = (udtMeas.HipCir + modStructures.udtSetting.HipEase) / 2
						End Select
						' Length drops HipDepth less RaiseWaist: 20 - (8 - 2) = 14.
						dSkirtLength = modStructures.udtSetting.SkirtFinLength - (modStructures.udtSetting.HipDepth - modStructures.udtSetting.RaiseWaist)
						
					Case 1 ' knee length
						dHipWidth = (udtMeas.HipCir + modStructures.udtSetting.HipEase) / 2
						dSkirtLength = modStructures.udtSetting.SkirtFinLength
						
					' For other empire lengths, a yoked style subtracts LYokeDepth from the
					' length; the width is half the eased hip either way.
					Case Else
						If modStructures.udtStyleText.LStyle = "Yoked" Then
							dHipWidth = (udtMeas.HipCir + modStructures.udtSetting.HipEase) / 2
							dSkirtLength = modStructures.udtSetting.SkirtFinLength - modStructures.udtSetting.LYokeDepth
						Else
							dHipWidth = (udtMeas.HipCir + modStructures.udtSetting.HipEase) / 2
							dSkirtLength = modStructures.udtSetting.SkirtFinLength
						End If
						
				End Select
				
			' Hipster always subtracts LYokeDepth. A garment type not listed leaves width and
			' length at 0.
			Case 8 '  hipster
				
				dHipWidth = (udtMeas.HipCir + modStructures.udtSetting.HipEase) / 2
				dSkirtLength = modStructures.udtSetting.SkirtFinLength - modStructures.udtSetting.LYokeDepth
				
		End Select
		
		'knife pleated skirt
		iNumPleats = (modStructures.udtStyle.NumPleats / 2) - 1 'always even # of pleats
		dPleatWidth = modStructures.udtSetting.PleatWidth
		dPanelWidth = dHipWidth / iNumPleats
		
		' Example: hip 40 + ease 2 halved is 21, plus 4 * 2 = 29 with PleatWidth 2.
		dSkirtWidth = dHipWidth + ((iNumPleats + 1) * dPleatWidth)
		
		'draw left and bottom hemline with extension
		dpP0.X = 0 : dpP0.Y = dSkirtLength : dpP1.X = 0 : dpP1.Y = 0
		AddLineBP((dpP0), (dpP1)) ' draw hemline on left side
		dpP0.X = 0 : dpP0.Y = dSkirtLength : dpP1.X = dSkirtWidth : dpP1.Y = dSkirtLength
		AddLineBP((dpP0), (dpP1)) ' draw 90 degree line on top
		dpP0.X = dSkirtWidth : dpP0.Y = dSkirtLength : dpP1.X = dSkirtWidth : dpP1.Y = 0
		AddLineBP((dpP0), (dpP1)) ' draw 90 degree line on right side
		dpP0.X = dSkirtWidth : dpP0.Y = 0 : dpP1.X = 0 : dpP1.Y = 0
		Call DrawHemline((dpP0), (dpP1)) 'draw hemline right to left
		
		'draw first front dart
		dpP0.X = modStructures.udtSetting.PleatWidth / 2 : dpP0.Y = 0 : dpP1.X = modStructures.udtSetting.PleatWidth / 2 : dpP1.Y = dSkirtLength
		' Outer fold lines run the full height, half a pleat inside each edge; with no waist
		' shaping every leg is vertical.
		Call DrawDartLeg((dpP0), (dpP1)) 'draw inside fbl line
		'draw last front dart
		dpP0.X = dSkirtWidth - (modStructures.udtSetting.PleatWidth / 2) : dpP0.Y = dSkirtLength : dpP1.X = dSkirtWidth - (modStructures.udtSetting.PleatWidth / 2) : dpP1.Y = 0
		Call DrawDartLeg((dpP0), (dpP1))
		
		' Section width is 29 / 4 = 7.25 in the example, so pleat centres fall at 7.25, 14.5 and
		' 21.75.
		midpoint.X = dSkirtWidth / (iNumPleats + 1) : midpoint.Y = dSkirtLength ' mark the middle of the front dart
		
		' Each pass draws a centre line flanked by vertical legs at plus and minus PleatWidth/2,
		' then advances one section.
		For i = 1 To iNumPleats
			
			'draw pleat lines and pleat darts
			dpP0.X = midpoint.X + dCompleteHalfPleat : dpP0.Y = dSkirtLength : dpP1.X = midpoint.X + dCompleteHalfPleat : dpP1.Y = 0
			Call DrawPleatCenter((dpP0), (dpP1))
			dpP0.X = midpoint.X - (modStructures.udtSetting.PleatWidth / 2) + dCompleteHalfPleat : dpP0.Y = dSkirtLength : dpP1.X = midpoint.X - (modStructures.udtSetting.PleatWidth / 2) + dCompleteHalfPleat : dpP1.Y = 0
			Call DrawDartLeg((dpP0), (dpP1))
			dpP0.X = midpoint.X + (modStructures.udtSetting.PleatWidth / 2) + dCompleteHalfPleat : dpP0.Y = dSkirtLength : dpP1.X = midpoint.X + (modStructures.udtSetting.PleatWidth / 2) + dCompleteHalfPleat : dpP1.Y = 0
			Call DrawDartLeg((dpP0), (dpP1))
			dCompleteHalfPleat = dCompleteHalfPleat + ((dSkirtWidth / (iNumPleats + 1)))
		Next i
		
		If modStructures.udtSetting.SeamAll > 0 Then
			'draw seamlines, allowance for inside and bottom fbl of dress
			dpP0.X = -modStructures.udtSetting.SeamAll : dpP0.Y = dSkirtLength + modStructures.udtSetting.SeamAll : dpP1.X = -modStructures.udtSetting.SeamAll : dpP1.Y = -modStructures.udtSetting.HemWidth
			Call DrawHemlineSeam((dpP0), (dpP1)) 'draw left side seam from zero to outer zero
			dpP0.X = -modStructures.udtSetting.SeamAll : dpP0.Y = dSkirtLength + modStructures.udtSetting.SeamAll : dpP1.X = dSkirtWidth + modStructures.udtSetting.SeamAll : dpP1.Y = dSkirtLength + modStructures.udtSetting.SeamAll
			Call DrawHemlineSeam((dpP0), (dpP1)) 'draw top seamline for dress 
			dpP0.X = dSkirtWidth + modStructures.udtSetting.SeamAll : dpP0.Y = dSkirtLength + modStructures.udtSetting.SeamAll : dpP1.X = dSkirtWidth + modStructures.udtSetting.SeamAll : dpP1.Y = -modStructures.udtSetting.HemWidth
			Call DrawHemlineSeam((dpP0), (dpP1)) 'draw right side seam from zero to outer zero
			dpP0.X = dSkirtWidth + modStructures.udtSetting.SeamAll : dpP0.Y = -modStructures.udtSetting.HemWidth : dpP1.X = -modStructures.udtSetting.SeamAll : dpP1.Y = -modStructures.udtSetting.HemWidth
			Call DrawHemlineSeam((dpP0), (dpP1)) 'draw bottom seamline for dress
		End If
		
		' The label starts at a fixed X of 10, and Cut 2 is written 3 below it at angle 0.
		dpP0.X = 10 : dpP0.Y = dSkirtLength - 2 : gsPieceName = "Skirt Front/Back"
		Call DrawStyleText(dpP0, 108)
		
		dpP0.Y = dpP0.Y - 3
		gsPieceName = "Cut 2"
		Call DrawTextToAngle((dpP0), (0))
		
		' The shift given to layer 108 depends on garment type, and other types stay in place.
		' Empire and hipster move left by the width plus 2, and yoked styles also move down by
		' FinLength. Dress and jumper move left by the width and down by the length plus 5.
		Select Case modLIBGlobals.giGarmentType
			
			Case 3, 8  'empire tie and hipster
				If modStructures.udtStyleText.LStyle = "Yoked" Then ' offset for yoke white space. shape to be drawn on top or bottom as required
					dpP0.X = -(dSkirtWidth + 2) : dpP0.Y = -modStructures.udtSetting.FinLength
				Else
					dpP0.X = -(dSkirtWidth + 2) : dpP0.Y = 0
				End If
				
				Call SeparatePieces(108, dpP0)
				
			Case 2, 4 ' dress and jumper
				
				dpP0.X = -dSkirtWidth : dpP0.Y = -(dSkirtLength + 5)
				Call SeparatePieces(108, dpP0) ' separate front and back knife pleated skirt
				
		End Select
		
	End Sub
	
	''' <summary>
	''' Draws the hip-hugger front on layer 108 inside a Try, so any exception goes to GeneralError
	''' with this routine's name instead of reaching the caller.
	''' </summary>
	Friend Sub HipHuggerSkirtFront()
		
		Try
			modLIBGlobals.gActiveCAD.SetLayer(-1, 108)
			modLIBGlobals.gActiveCAD.SetColor(-1, modLayerConstants.colLFront)
			
			' Fills the shared waist, side and hip points, widths and dart sizes that both
			' hip-hugger routines read.
			Call GetSkirtDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FSideHip, BSideHip, FCwd, BCwd, FWaist, BWaist, FDart, BDart)
			
			' CalcFrontSkirtHemline sets CfHem and FSideHem, and SkirtFrontSeams then needs CfHem.
			Call CalcFrontSkirtHemline(CfHem, FSideHip, FSideHem)
			
			Call SkirtFrontSeams(CfWaistPt, CfHem)
			
			' The side curve is an arc from FSideWaist to FSideHip, with a helper point 0.25 above
			' the side hip as its middle argument.
			dpP1.X = FSideHip.X : dpP1.Y = FSideHip.Y + 0.25
			Call AddArcBP(FSideWaist, dpP1, FSideHip)
			
			AddLineBP((CfWaistPt), (FSideWaist))
			gdFWaistLength = LINELENGTH(CfWaistPt, FSideWaist) ' skirt waistline length
			Call FilledRectangleMarking((FSideHip))
			
			' Hemline sweep 3 moves the side hem 1 in X past the side hip; the FSideHem from
			' CalcFrontSkirtHemline is overwritten and its Y forced to 0.
			If udtStyle.HemlineSweep = 3 Then
				FSideHem.X = FSideHip.X + 1
			Else
				FSideHem.X = FSideHip.X
			End If
			
			FSideHem.Y = 0
			
			' A side box pleat replaces the plain side seam line.
			If udtStyle.SsBoxPleat Then
				Call DrawSkirtFrontSsBoxPleat(FSideHip, FSideHem)
			Else
				AddLineBP((FSideHip), (FSideHem))
			End If
			
			DrawHemline((FSideHem), (CfHem))
			gdFHemline = LINELENGTH(FSideHem, CfHem) + gdFHemlineExt 'hemline length and text location
			
			' The crotch tuck for seated figures and the optional kick pleat both work from the
			' shared points set above.
			If udtMeas.SeatedFigure = True Then
				Call DrawSkirtCrotchTuck(CfWaistPt, FSideHip)
			End If
			
			If udtStyle.FKickPleat = True Then
				Call DrawFrontKickPleat(0)
			End If
			
			' Both blocks test the same condition: the straight hem allowance is drawn first, then
			' AddSeams builds the seams for layer 108.
			If udtSetting.SeamAll > 0 Then
				Call DrawStraightFrontHemline((FSideHem))
			End If
			
			If udtSetting.SeamAll > 0 Then
				Call AddSeams(108, modLayerConstants.colLFront, True)
			End If
			
			dpP0.X = -4 : dpP0.Y = CfWaistPt.Y - 4 : gsPieceName = "Skirt Front"
			Call DrawStyleText(dpP0, 108)
			
		Catch excep As Exception
			
			Call GeneralError(System.Reflection.MethodBase.GetCurrentMethod.Name, excep)
			
		End Try
		
	End Sub
	
	''' <summary>
	''' Back counterpart on layer 112, with no Try, so errors reach the caller. It recomputes the
	''' shared dimensions, moves the side hem 1 the other way in X for sweep 3, and draws a plain
	''' hem line instead of DrawHemline when a hemline treatment is chosen.
	''' </summary>
	Friend Sub HipHuggerSkirtBack()
		
		modLIBGlobals.gActiveCAD.SetLayer(-1, 112)
		modLIBGlobals.gActiveCAD.SetColor(-1, modLayerConstants.colLBack)
		
		Call GetSkirtDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FSideHip, BSideHip, FCwd, BCwd, FWaist, BWaist, FDart, BDart)
		
		Call CalcBackSkirtHemline(CbHem, BSideHip, BSideHem)
		
		Call SkirtBackSeams(CbWaistPt, CbHem)
		
		dpP1.X = BSideHip.X : dpP1.Y = BSideHip.Y + 0.25
		Call AddArcBP(BSideWaist, dpP1, BSideHip)
		
		AddLineBP((CbWaistPt), (BSideWaist))
		gdBWaistLength = LINELENGTH(CbWaistPt, BSideWaist) ' skirt waistline length
		If udtStyle.HemlineSweep = 3 Then
			BSideHem.X = BSideHip.X - 1
		Else
			BSideHem.X = BSideHip.X
		End If
		
		BSideHem.Y = 0
		
		If udtStyle.SsBoxPleat Then
			DrawSkirtBackSsBoxPleat((BSideHip), (BSideHem))
		Else
			AddLineBP((BSideHip), (BSideHem))
		End If
		
		Call FilledRectangleMarking((BSideHip))
		If udtStyle.HemlineTreatment > 0 Then
			AddLineBP((BSideHem), (CbHem))
		Else
			DrawHemline((BSideHem), (CbHem))
		End If
		gdBHemline = LINELENGTH(BSideHem, CbHem) + gdBHemlineExt 'hemline length and text location
		
		If udtSetting.SeamAll > 0 Then
			' The hem allowance line is drawn only when the treatment text is None, while AddSeams
			' runs whenever SeamAll > 0.
			If udtStyleText.HemlineTreatment = "None" Then ' no hem allowance is needed at a hemline treatment
				DrawStraightBackHemline((BSideHem))
			End If
			Call AddSeams(112, colLBack, True)
		End If
		
		' The back kick pleat is drawn only for LClosure 4.
		Select Case udtStyle.LClosure
			Case 4
				If modStructures.udtStyle.BKickPleat = True Then
					Call DrawBackKickPleat(0)
				End If
		End Select
		
		' The label is placed relative to gdBodyWidth, then layer 112 is separated using the front
		' side hip X with Y 0.
		dpP0.X = -(gdBodyWidth - 2) : dpP0.Y = CbWaistPt.Y - 4 : gsPieceName = "Skirt Back"
        Call DrawText(dpP0, 112)
        dpP0.X = FSideHip.X : dpP0.Y = 0
		Call SeparatePieces(112, dpP0)
		
	End Sub
	
	''' <summary>
	''' Front with a rectangular inset cut out below the side hip. Garment type 3 takes dimensions
	''' from GetDressSkirtDimensions, whose argument order differs, and type 8 from
	''' GetSkirtDimensions. Any other type leaves the shared points as they were.
	''' </summary>
	Friend Sub InsetPleatsSkirtSideFront()
		
		Try
			modLIBGlobals.gActiveCAD.SetLayer(-1, 108)
			modLIBGlobals.gActiveCAD.SetColor(-1, modLayerConstants.colLFront)
			
			' this style has front waist darts
			Select Case modLIBGlobals.giGarmentType
				
				Case 3
					Call GetDressSkirtDimensions(FSideWaist, BSideWaist, CfWaistPt, CbWaistPt, FSideHip, BSideHip, FWaist, BWaist, FCwd, BCwd, FDart, BDart)
					
				Case 8
					Call GetSkirtDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FSideHip, BSideHip, FCwd, BCwd, FWaist, BWaist, FDart, BDart)
					
			End Select
			
			Call CalcFrontSkirtHemline(CfHem, FSideHip, FSideHem)
			
			Call SkirtFrontSeams(CfWaistPt, CfHem)
			
			' LWaist 8 draws elastic-waist darts; otherwise NumFWaistDarts picks 1 to 3 darts, and
			' any other count draws none.
			Select Case udtStyle.LWaist
				
				Case 8
					Call DrawElasticFrontSkirtDarts(FSideWaist, RDart1, LDart1, DartPt1, RDart2, LDart2, DartPt2)
					
				Case Else
					' Same amount of darts as back
					If udtStyle.NumFWaistDarts = 1 Then
						Call DrawOneFrontSkirtDart()
					ElseIf udtStyle.NumFWaistDarts = 2 Then 
						Call DrawTwoFrontSkirtDarts()
					ElseIf udtStyle.NumFWaistDarts = 3 Then 
						Call DrawThreeFrontSkirtDarts()
					End If
					
			End Select
			
			' Panel height is capped at the side hip height: KickPleatHeight 10 with FSideHip.Y 8
			' gives 8, so the panel top never rises above the hip. The back routine reuses this
			' shared value.
			dPanelHeight = udtSetting.KickPleatHeight
			If dPanelHeight > FSideHip.Y Then dPanelHeight = FSideHip.Y
			
			' After the darts are drawn, DartPt1.X is reset to the panel's inner edge, FCwd +
			' FDart on the negative side of the origin.
			DartPt1.X = -(FCwd + FDart)
			
			dpP1.X = FSideHip.X : dpP1.Y = FSideHip.Y + 0.25
			Call AddArcBP(FSideWaist, dpP1, FSideHip)
			
			'draw inset panel at bottom side hip
			dpP0.X = FSideHip.X : dpP0.Y = dPanelHeight
			' The outline runs down the side from the hip to the panel top, across to DartPt1.X,
			' then down to the hem; the length across is stored in FInsetLength.
			AddLineBP((FSideHip), (dpP0))
			dpP0.X = FSideHip.X : dpP0.Y = dPanelHeight : dpP1.X = DartPt1.X : dpP1.Y = dPanelHeight
			AddLineBP((dpP0), (dpP1))
			FInsetLength = LINELENGTH(dpP0, dpP1)
			dpP0.X = DartPt1.X : dpP0.Y = dPanelHeight : dpP1.X = DartPt1.X : dpP1.Y = 0
			AddLineBP((dpP0), (dpP1))
			
			' The hem runs only from the panel edge to centre front, and its length goes to
			' gdHemLength, not gdFHemline.
			FSideHem.X = DartPt1.X : FSideHem.Y = 0
			DrawHemline((FSideHem), (CfHem))
			
			gdHemLength = LINELENGTH(FSideHem, CfHem)
			
			If udtMeas.SeatedFigure = True Then
				Call DrawSkirtCrotchTuck(CfWaistPt, FSideHip)
			End If
			
			If udtSetting.SeamAll > 0 Then
				Call DrawStraightFrontHemline((FSideHem))
			End If
			
			If udtSetting.SeamAll > 0 Then
				Call AddSeams(108, modLayerConstants.colLFront, True)
			End If
			
			If udtStyle.FKickPleat = True Then
				Call DrawFrontKickPleat(0)
			End If
			
			dpP0.X = -4 : dpP0.Y = CfWaistPt.Y - 4 : gsPieceName = "Skirt Front"
			Call DrawStyleText(dpP0, 108)
			
		Catch excep As Exception
			Call GeneralError(System.Reflection.MethodBase.GetCurrentMethod.Name, excep)
			
		End Try
		
	End Sub
	
	''' <summary>
	''' Back inset piece on layer 112. It reads dPanelHeight without setting it, so
	''' InsetPleatsSkirtSideFront must run first for the two panel heights to match.
	''' </summary>
	Friend Sub InsetPleatsSkirtSideBack()
		
		modLIBGlobals.gActiveCAD.SetLayer(-1, 112)
		modLIBGlobals.gActiveCAD.SetColor(-1, modLayerConstants.colLBack)
		
		Select Case modLIBGlobals.giGarmentType
			
			Case 3
				Call GetDressSkirtDimensions(FSideWaist, BSideWaist, CfWaistPt, CbWaistPt, FSideHip, BSideHip, FWaist, BWaist, FCwd, BCwd, FDart, BDart)
				
			Case 8
				Call GetSkirtDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FSideHip, BSideHip, FCwd, BCwd, FWaist, BWaist, FDart, BDart)
				
		End Select
		
		Call CalcBackSkirtHemline(CbHem, BSideHip, BSideHem)
		
		Call SkirtBackSeams(CbWaistPt, CbHem)
		
		Select Case udtStyle.LWaist
			
			Case 8
				Call DrawElasticBackSkirtDarts(BSideWaist)
				
			Case Else
				Select Case udtStyle.NumBWaistDarts
					
					Case 1
						Call DrawOneBackSkirtDart()
					Case 2
						Call DrawTwoBackSkirtDarts()
					Case 3
						Call DrawThreeBackSkirtDarts()
				End Select
				
		End Select
		
		' Inner panel edge: gdBodyWidth 10, BCwd 3 and BDart 1 give -(10 - 3.5) = -6.5.
		BDartPt1.X = -(gdBodyWidth - (BCwd + (BDart / 2)))
		
		'draw inset panel at bottom side hip
		
		dpP1.X = BSideHip.X : dpP1.Y = BSideHip.Y + 0.25
		Call AddArcBP(BSideWaist, dpP1, BSideHip)
		
		dpP0.X = BSideHip.X : dpP0.Y = dPanelHeight
		AddLineBP((BSideHip), (dpP0))
		dpP0.X = BSideHip.X : dpP0.Y = dPanelHeight : dpP1.X = BDartPt1.X : dpP1.Y = dPanelHeight
		AddLineBP((dpP0), (dpP1))
		' The length across is stored in BInsetLength, alongside the front's FInsetLength.
		BInsetLength = LINELENGTH(dpP0, dpP1)
		dpP0.X = BDartPt1.X : dpP0.Y = dPanelHeight : dpP1.X = BDartPt1.X : dpP1.Y = 0
		AddLineBP((dpP0), (dpP1))
		
		BSideHem.X = BDartPt1.X : BSideHem.Y = 0
		' The hem runs from centre back to the panel edge, and gdBHemline adds gdBHemlineExt.
		DrawHemline(CbHem, (BSideHem))
		gdBHemline = LINELENGTH(CbHem, BSideHem) + gdBHemlineExt
		
		If udtSetting.SeamAll > 0 Then
			DrawStraightBackHemline((BSideHem))
			AddSeams(112, modLayerConstants.colLBack, True)
		End If
		
		Select Case udtStyle.LClosure
			Case 4
				If modStructures.udtStyle.BKickPleat = True Then
					Call DrawBackKickPleat(0)
				End If
		End Select
		
		dpP0.X = -(gdBodyWidth - 2) : dpP0.Y = CbWaistPt.Y - 4 : gsPieceName = "Skirt Back"
        Call DrawText(dpP0, 112)
        ' The shift uses the front's FInsetLength plus 7 pleat widths, so the front routine must
        ' already have run.
        dpP0.X = -(FInsetLength + (7 * modStructures.udtSetting.PleatWidth)) : dpP0.Y = 0
		Call SeparatePieces(112, dpP0)
		
		' Runs last, once both FInsetLength and BInsetLength have been stored.
		Call SideseamInsetPanel()
		
	End Sub
	
End Module
