' Draws flat pattern pieces for two skirt styles, a tiered flounced skirt and a wrap (sarong)
' skirt, as lines, arcs and markings in the active CAD drawing. GetSkirtDimensions fills shared
' waist and hip points for each piece, and the drawing code then places extra points in shared
' scratch variables (dpP0, dpP1, P0–P4) that later steps overwrite, so the order of assignments
' matters. FlouncedSkirtFront draws the front, calls FlouncedSkirtBack, then draws the flounce
' pieces from the band height it computed. SarongSkirtFront draws and flips the right front, then
' calls SarongLeftSkirtFront and SarongSkirtBack. Pieces are identified by numbers (108, 109, 112,
' 113) that seams, text and SeparatePieces use.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Imports CADEngineCameoNET
Partial Module modSkirtStyles
	
	''' <summary>
	''' Draws the flounced front: the waist treatment, a straight front cut off at the top of the
	''' lowest flounce, side seam and hem, then the back and the flounces; an exception here or in
	''' FlouncedSkirtBack goes to GeneralError.
	''' </summary>
	Friend Sub FlouncedSkirtFront()
		
		' Height of one band below the hip; it is reused after the back is drawn to size the
		' flounce pieces, and stays 0 when NumTiers is not 1, 2 or 3.
		Dim dL As Double
		
		Try
			
			Call GetLayer(iLayerNum, colLayerColor, 1)
			
			Call GetSkirtDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FSideHip, BSideHip, FCwd, BCwd, FWaist, BWaist, FDart, BDart)

			' Waist style 3 draws a casing and 8 draws elastic darts; any other style draws 1 to 3
			' darts from NumFWaistDarts, or a plain waist line for any other count, including 0.
			Select Case udtStyle.LWaist
				Case 3 'gcWAISTBAND
					Call DrawSkirtFrontCasing(CfWaistPt, FSideWaist, FSideHip)
				Case 8 ' gcELASTICWAIST
					Call DrawElasticFrontSkirtDarts(FSideWaist, RDart1, LDart1, DartPt1, RDart2, LDart2, DartPt2)
				Case Else
					If udtStyle.NumFWaistDarts = 1 Then
						Call DrawOneFrontSkirtDart()
					ElseIf udtStyle.NumFWaistDarts = 2 Then
						Call DrawTwoFrontSkirtDarts()
					ElseIf udtStyle.NumFWaistDarts = 3 Then
						Call DrawThreeFrontSkirtDarts()
					Else
						Call AddLineBP(CfWaistPt, FSideWaist) 'center front waist to side waist
					End If
			End Select
			
			'STRAIGHT SKIRT FRONT
			Call GetLayer(iLayerNum, colLayerColor, 1)
			
			' The side hem first sits at Y = 0 directly under the hip, so LegLength is the
			' vertical distance from the centre front waist down to Y = 0.
			FSideHem.X = FSideHip.X
			FSideHem.Y = 0
			dpP0.X = 0
			dpP0.Y = CfWaistPt.Y
			dpP1.X = 0
			dpP1.Y = FSideHem.Y
			LegLength = LINELENGTH(dpP0, dpP1)

			' The length below the hip is split into NumTiers + 2 equal bands, and NumTiers + 1
			' points are located from hip level at the centre front, the last being where the
			' front is cut. Example with 1 tier: LegLength 24 and HipDepth 9 give dL = 15 / 3 = 5,
			' P0 at 5 and P1 at 10 below the hip, leaving 5 below P1 for the flounce.
			Select Case udtStyle.NumTiers 'SKIRTS
				Case 1
					dL = (LegLength - udtSetting.HipDepth) / 3
					dpP0.X = 0
					dpP0.Y = CfWaistPt.Y - udtSetting.HipDepth
					dpP1.X = 0
					dpP1.Y = FSideHem.Y
					Call Locate(dpP0, dpP1, dL, P0) 'getting points at top of flounces
					Call Locate(dpP0, dpP1, dL * 2, P1)
					dpP0.X = 0
					dpP0.Y = FSideHip.Y
					' Cross markings go at hip level and at each intermediate point, but not at
					' the last point, which becomes the hem of this piece.
					Call DrawMarkings(dpP0, FSideHip)
					dpP0.X = FSideHip.X
					dpP0.Y = P0.Y
					Call DrawMarkings(P0, dpP0)
					' The side hem is raised to the last located point so the side seam and
					' hemline end there instead of at Y = 0.
					FSideHem.X = FSideHip.X
					FSideHem.Y = P1.Y
					Call DrawCF(CfWaistPt, P1)
					
					' Only the entity DrawCF just created is tagged as a mirror line, and only
					' when gActiveCAD.Last reports success.
					bReturnVal = gActiveCAD.Last(glEHandle0)
					If bReturnVal = True Then
						Call SetMirrorLineXData(glEHandle0)
					End If
					
					' Centre-front extensions of length SeamAll go above the waist and below the
					' cut point, so the fold line reaches past the seam allowance at both ends.
					dpP0.X = CfWaistPt.X
					dpP0.Y = CfWaistPt.Y + udtSetting.SeamAll
					Call DrawCF(CfWaistPt, dpP0)
					dpP0.X = CfWaistPt.X
					dpP0.Y = P1.Y - udtSetting.SeamAll
					Call DrawCF(P1, dpP0)
				Case 2
					dL = (LegLength - udtSetting.HipDepth) / 4
					dpP0.X = 0
					dpP0.Y = CfWaistPt.Y - udtSetting.HipDepth
					dpP1.X = 0
					dpP1.Y = FSideHem.Y
					Call Locate(dpP0, dpP1, dL, P0) 'getting points at top of flounces
					Call Locate(dpP0, dpP1, dL * 2, P1)
					Call Locate(dpP0, dpP1, dL * 3, P2)
					dpP0.X = 0
					dpP0.Y = FSideHip.Y
					Call DrawMarkings(dpP0, FSideHip)
					dpP0.X = FSideHip.X
					dpP0.Y = P0.Y
					Call DrawMarkings(P0, dpP0)
					dpP0.X = FSideHip.X
					dpP0.Y = P1.Y
					Call DrawMarkings(P1, dpP0)
					FSideHem.X = FSideHip.X
					FSideHem.Y = P2.Y
					Call DrawCF(CfWaistPt, P2)
					
					bReturnVal = gActiveCAD.Last(glEHandle0)
					If bReturnVal = True Then
						Call SetMirrorLineXData(glEHandle0)
					End If
					
					dpP0.X = CfWaistPt.X
					dpP0.Y = CfWaistPt.Y + udtSetting.SeamAll
					Call DrawCF(CfWaistPt, dpP0)
					dpP0.X = CfWaistPt.X
					dpP0.Y = P2.Y - udtSetting.SeamAll
					Call DrawCF(P2, dpP0)
				Case 3
					dL = (LegLength - udtSetting.HipDepth) / 5
					dpP0.X = 0
					dpP0.Y = CfWaistPt.Y - udtSetting.HipDepth
					dpP1.X = 0
					dpP1.Y = FSideHem.Y
					Call Locate(dpP0, dpP1, dL, P0) 'getting points at top of flounces
					Call Locate(dpP0, dpP1, dL * 2, P1)
					Call Locate(dpP0, dpP1, dL * 3, P2)
					Call Locate(dpP0, dpP1, dL * 4, P3)
					dpP0.X = 0
					dpP0.Y = FSideHip.Y
					Call DrawMarkings(dpP0, FSideHip)
					dpP0.X = FSideHip.X
					dpP0.Y = P0.Y
					Call DrawMarkings(P0, dpP0)
					dpP0.X = FSideHip.X
					dpP0.Y = P1.Y
					Call DrawMarkings(P1, dpP0)
					dpP0.X = FSideHip.X
					dpP0.Y = P2.Y
					Call DrawMarkings(P2, dpP0)
					FSideHem.X = FSideHip.X
					FSideHem.Y = P3.Y
					Call DrawCF(CfWaistPt, P3)
					
					bReturnVal = gActiveCAD.Last(glEHandle0)
					If bReturnVal = True Then
						Call SetMirrorLineXData(glEHandle0)
					End If
					
					dpP0.X = CfWaistPt.X
					dpP0.Y = CfWaistPt.Y + udtSetting.SeamAll
					Call DrawCF(CfWaistPt, dpP0)
					dpP0.X = CfWaistPt.X
					dpP0.Y = P3.Y - udtSetting.SeamAll
					Call DrawCF(P3, dpP0)
			End Select
			
			' WaistFit 2 gives one straight side line from waist to hem; otherwise the side curves
			' from waist to hip through a point 0.25 above the hip, then runs straight down.
			Select Case udtStyle.WaistFit
				Case 2 'has bias cut
					Call AddLineBP(FSideWaist, FSideHem)
				Case Else
					dpP1.X = FSideHip.X
					dpP1.Y = FSideHip.Y + 0.25
					Call AddArcBP(FSideWaist, dpP1, FSideHip)
					Call AddLineBP(FSideHip, FSideHem)
			End Select

			Call FilledRectangleMarking(FSideHip)

			dpP1.X = 0
			dpP1.Y = FSideHem.Y
			Call AddLineBP(FSideHem, dpP1)
			' Stores the front hem width, from side hem to X = 0.
			gdFHemline = LINELENGTH(FSideHem, dpP1)
			
			If udtSetting.SeamAll > 0 Then
				dpP0.X = CfWaistPt.X
				dpP0.Y = CfWaistPt.Y + udtSetting.SeamAll
				Call DrawCF(CfWaistPt, dpP0)
				Call AddSeams(108, colLFront, True)
			End If
			
			dpP0.X = -6
			dpP0.Y = CfWaistPt.Y - 4
			gsPieceName = "Skirt Front"
			Call DrawStyleText(dpP0, 108)

			' FlouncedSkirtBack keeps its own local dL, so the band height computed above survives
			' this call.
			Call FlouncedSkirtBack()
			
			' Each flounce is cut 0.5 deeper than one band, e.g. a band of 5 gives 5.5; flounce
			' text other than the five listed values draws no flounce.
			dL = dL + 0.5
			Select Case udtStyleText.SkirtFlounce
				Case "Flounce"
					Call CircularRuffles(dL)
				Case "Gathered"
					Call StraightRuffles(dL)
				Case "Pleated"
					Call KnifePleatedHem(dL)
				Case "Handkerchief"
					Call HandkerchiefFlounce(dL)
				Case "Petal"
					' Widths passed are the front side hip's distance from X = 0 and the back side
					' hip's distance from the centre back at -gdBodyWidth; e.g. body width 20 and
					' BSideHip.X = -12 give 8.
					Call PetalHemline(dL, System.Math.Abs(FSideHip.X), CDbl(gdBodyWidth) - System.Math.Abs(BSideHip.X))
			End Select
			
		Catch ex As Exception
			Call GeneralError(System.Reflection.MethodBase.GetCurrentMethod.Name, ex)
		End Try
		
	End Sub
	
	''' <summary>
	''' Draws the back with centre back on X = -gdBodyWidth, using the same band split as the front;
	''' it has no Try, so errors go to its caller.
	''' </summary>
	Friend Sub FlouncedSkirtBack()
		
		Dim dL As Double
		
		Call GetLayer(iLayerNum, colLayerColor, 2)
		
		Call GetSkirtDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, BSideHip, BSideHip, FCwd, BCwd, FWaist, BWaist, FDart, BDart)
		Select Case udtStyle.LWaist
			Case 3 'gcWAISTBAND
				Call DrawSkirtBackCasing(CbWaistPt, BSideWaist, BSideHip)
			Case 8 ' gcELASTICWAIST
				Call DrawElasticBackSkirtDarts(BSideWaist)
			Case Else
				Select Case udtStyle.NumBWaistDarts
					Case 1
						Call DrawOneBackSkirtDart()
					Case 2
						Call DrawTwoBackSkirtDarts()
					Case 3
						Call DrawThreeBackSkirtDarts()
					Case Else
						Call AddLineBP(CbWaistPt, BSideWaist) 'center back to side waist
				End Select
		End Select
		
		BSideHem.X = BSideHip.X
		BSideHem.Y = 0
		' LegLength is measured on the centre back line from the back waist down to Y = 0.
		dpP0.X = -gdBodyWidth
		dpP0.Y = CbWaistPt.Y
		dpP1.X = -gdBodyWidth
		dpP1.Y = BSideHem.Y
		LegLength = LINELENGTH(dpP0, dpP1)
		Select Case udtStyle.NumTiers
			Case 1
				dL = (LegLength - udtSetting.HipDepth) / 3
				dpP0.X = -gdBodyWidth
				dpP0.Y = CbWaistPt.Y - udtSetting.HipDepth
				dpP1.X = -gdBodyWidth
				dpP1.Y = BSideHem.Y
				Call Locate(dpP0, dpP1, dL, P0) 'getting points at top of flounces
				Call Locate(dpP0, dpP1, dL * 2, P1)
				dpP0.X = -gdBodyWidth
				dpP0.Y = BSideHip.Y
				Call DrawMarkings(dpP0, BSideHip)
				dpP0.X = BSideHip.X
				dpP0.Y = P0.Y
				Call DrawMarkings(P0, dpP0)
				dpP0.X = -gdBodyWidth
				dpP0.Y = P1.Y
				Call AddLineBP(dpP0, P1)
				BSideHem.X = BSideHip.X
				BSideHem.Y = P1.Y
				' Garment types 3 and 16 read the closure from BClosure, where 1 is open; other
				' types read LClosure, where 4 is open. An open back gets a plain line; any other
				' closure gets a centre-back line tagged as a mirror line.
				Select Case giGarmentType
					Case 3, 16
						Select Case udtStyle.BClosure
							Case 1 'open
								Call AddLineBP(CbWaistPt, P1)
							Case Else 'zipper/waistband/faced
								Call DrawCB(CbWaistPt, P1)
								
								bReturnVal = gActiveCAD.Last(glEHandle0)
								If bReturnVal = True Then
									Call SetMirrorLineXData(glEHandle0)
								End If
								
						End Select
					Case Else
						Select Case udtStyle.LClosure
							Case 4 'open
								Call AddLineBP(CbWaistPt, P1)
							Case Else 'zipper/waistband/faced
								Call DrawCB(CbWaistPt, P1)
								
								bReturnVal = gActiveCAD.Last(glEHandle0)
								If bReturnVal = True Then
									Call SetMirrorLineXData(glEHandle0)
								End If
								
						End Select
				End Select
			Case 2
				dL = (LegLength - udtSetting.HipDepth) / 4
				dpP0.X = -gdBodyWidth
				dpP0.Y = CbWaistPt.Y - udtSetting.HipDepth
				dpP1.X = -gdBodyWidth
				dpP1.Y = BSideHem.Y
				Call Locate(dpP0, dpP1, dL, P0) 'getting points at top of flounces
				Call Locate(dpP0, dpP1, dL * 2, P1)
				Call Locate(dpP0, dpP1, dL * 3, P2)
				dpP0.X = -gdBodyWidth
				dpP0.Y = BSideHip.Y
				Call DrawMarkings(dpP0, BSideHip)
				dpP0.X = BSideHip.X
				dpP0.Y = P0.Y
				Call DrawMarkings(P0, dpP0)
				dpP0.X = BSideHip.X
				dpP0.Y = P1.Y
				Call DrawMarkings(P1, dpP0)
				dpP0.X = -gdBodyWidth
				dpP0.Y = P2.Y
				Call AddLineBP(dpP0, P2)
				BSideHem.X = BSideHip.X
				BSideHem.Y = P2.Y
				Select Case giGarmentType
					Case 3, 16
						Select Case udtStyle.BClosure
							Case 1 'open
								Call AddLineBP(CbWaistPt, P2)
							Case Else 'zipper/waistband/faced
								Call DrawCB(CbWaistPt, P2)
								
								bReturnVal = gActiveCAD.Last(glEHandle0)
								If bReturnVal = True Then
									Call SetMirrorLineXData(glEHandle0)
								End If
								
						End Select
					Case Else
						Select Case udtStyle.LClosure
							Case 4 'open
								Call AddLineBP(CbWaistPt, P2)
							Case Else 'zipper/waistband/faced
								Call DrawCB(CbWaistPt, P2)
								
								bReturnVal = gActiveCAD.Last(glEHandle0)
								If bReturnVal = True Then
									Call SetMirrorLineXData(glEHandle0)
								End If
								
						End Select
				End Select
			Case 3
				dL = (LegLength - udtSetting.HipDepth) / 5
				dpP0.X = -gdBodyWidth
				dpP0.Y = CbWaistPt.Y - udtSetting.HipDepth
				dpP1.X = -gdBodyWidth
				dpP1.Y = BSideHem.Y
				Call Locate(dpP0, dpP1, dL, P0) 'getting points at top of flounces
				Call Locate(dpP0, dpP1, dL * 2, P1)
				Call Locate(dpP0, dpP1, dL * 3, P2)
				Call Locate(dpP0, dpP1, dL * 4, P3)
				dpP0.X = -gdBodyWidth
				dpP0.Y = BSideHip.Y
				Call DrawMarkings(dpP0, BSideHip)
				dpP0.X = BSideHip.X
				dpP0.Y = P0.Y
				Call DrawMarkings(P0, dpP0)
				dpP0.X = BSideHip.X
				dpP0.Y = P1.Y
				Call DrawMarkings(P1, dpP0)
				dpP0.X = BSideHip.X
				dpP0.Y = P2.Y
				Call DrawMarkings(P2, dpP0)
				dpP0.X = -gdBodyWidth
				dpP0.Y = P3.Y
				Call AddLineBP(dpP0, P3)
				BSideHem.X = BSideHip.X
				BSideHem.Y = P3.Y
				
				Select Case giGarmentType
					Case 3, 16
						Select Case udtStyle.BClosure
							Case 1 'open
								Call AddLineBP(CbWaistPt, P3)
							Case Else 'zipper/waistband/faced
								Call DrawCB(CbWaistPt, P3)
								
								bReturnVal = gActiveCAD.Last(glEHandle0)
								If bReturnVal = True Then
									Call SetMirrorLineXData(glEHandle0)
								End If
								
						End Select
					Case Else
						Select Case udtStyle.LClosure
							Case 4 'open
								Call AddLineBP(CbWaistPt, P3)
							Case Else 'zipper/waistband/faced
								Call DrawCB(CbWaistPt, P3)
								
								bReturnVal = gActiveCAD.Last(glEHandle0)
								If bReturnVal = True Then
									Call SetMirrorLineXData(glEHandle0)
								End If
								
						End Select
				End Select
		End Select
		
		' Same side seam rule as the front: straight for WaistFit 2, otherwise curved to the hip
		' then straight.
		Select Case udtStyle.WaistFit
			Case 2 'has bias
				Call AddLineBP(BSideWaist, BSideHem) ' side waist marking to new side hem point
			Case Else
				dpP1.X = BSideHip.X
				dpP1.Y = BSideHip.Y + 0.25
				Call AddArcBP(BSideWaist, dpP1, BSideHip)
				Call AddLineBP(BSideHip, BSideHem)
		End Select

		Call FilledRectangleMarking(BSideHip)

		dpP1.X = -gdBodyWidth
		dpP1.Y = BSideHem.Y
		Call AddLineBP(BSideHem, dpP1)
		' The back hem width adds gdBHemlineExt to the measured width from side hem to centre
		' back.
		gdBHemline = LINELENGTH(BSideHem, dpP1) + gdBHemlineExt
		
		If udtSetting.SeamAll > 0 Then
			Call AddSeams(112, colLBack, True)
		End If

		' Label sits 2 in from the centre back and 4 below its waist.
		dpP0.X = -(CDbl(gdBodyWidth) - 2)
		dpP0.Y = CbWaistPt.Y - 4
		gsPieceName = "Skirt Back"
		Call DrawText(dpP0, 112)
		
		' dpP0 is overwritten with the back offset, then piece 112 is moved by it.
		Call GetSeparatePiecesBackOffset(dpP0)
		Call SeparatePieces(112, dpP0)
	End Sub
	
	''' <summary>
	''' Draws the right wrap front: one dart, a centre front from waist to Y = 5 tagged do-not-copy,
	''' and a rectangular extension past it, then flips piece 108 before the left front and back are
	''' drawn.
	''' </summary>
	Friend Sub SarongSkirtFront()
		
		Try
			
			Call GetLayer(iLayerNum, colLayerColor, 1)
			
			Call GetSkirtDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FSideHip, BSideHip, FCwd, BCwd, FWaist, BWaist, FDart, BDart)
			Call DrawOneFrontSkirtDart()
			
			' The extension edge sits at X = FWaist − 2; e.g. FWaist 8 puts it at X = 6.
			FExtension = FWaist - 2
			
			' Waist lengths are copied to the globals that other code reads.
			gdFWaistLength = FWaist
			gdBWaistLength = BWaist
			
			dpP0.X = 0
			dpP0.Y = CfWaistPt.Y
			dpP1.X = 0
			dpP1.Y = 5
			Call DrawCF(dpP0, dpP1)
			
			bReturnVal = gActiveCAD.Last(glEHandle0)
			If bReturnVal = True Then
				Call SetDoNotCopyXData(glEHandle0)
			End If
			
			dpP0.X = 0
			dpP0.Y = CfWaistPt.Y
			dpP1.X = FExtension
			dpP1.Y = CfWaistPt.Y
			Call AddLineBP(dpP0, dpP1)
			' The extension edge runs from Y = 5 to the waist, and its bottom is later joined to
			' the side hem at Y = 0, giving a slanted hem.
			dpP0.X = FExtension
			dpP0.Y = 5
			dpP1.X = FExtension
			dpP1.Y = CfWaistPt.Y
			Call AddLineBP(dpP0, dpP1)
			
			dpP1.X = FSideHip.X
			dpP1.Y = FSideHip.Y + 0.25
			Call AddArcBP(FSideWaist, dpP1, FSideHip)
			Call CircleMarking(FSideWaist)
			dpP1.X = FSideHip.X
			dpP1.Y = 0
			Call AddLineBP(FSideHip, dpP1)
			Call FilledRectangleMarking(FSideHip)
			dpP0.X = FSideHip.X
			dpP0.Y = 0
			dpP1.X = FExtension
			dpP1.Y = 5
			Call AddLineBP(dpP0, dpP1)

			dpP0.X = -4
			dpP0.Y = CfWaistPt.Y - 4
			gsPieceName = "Right Front"
			Call DrawStyleText(dpP0, 108)
			
			If udtSetting.SeamAll > 0 Then
				Call AddSeams(108, colLFront, True)
			End If
			
			Call FlipSelectedVertical(108)
			
			Call SarongLeftSkirtFront()
			Call SarongSkirtBack()
			
		Catch ex As Exception
			Call GeneralError(System.Reflection.MethodBase.GetCurrentMethod.Name, ex)
		End Try
		
	End Sub
	
	''' <summary>
	''' Draws the left front on layer 7 with the same body, dart and side as the right front, but
	''' the top of the extension is shaped into a tie, and a tie end is drawn as separate piece 113.
	''' </summary>
	Friend Sub SarongLeftSkirtFront()
		
		Call GetLayer(iLayerNum, colLayerColor, 7)
		Call GetSkirtDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FSideHip, BSideHip, FCwd, BCwd, FWaist, BWaist, FDart, BDart)
		Call DrawOneFrontSkirtDart()
		
		FExtension = FWaist - 2
		
		gdFWaistLength = FWaist
		gdBWaistLength = BWaist
		
		dpP0.X = 0
		dpP0.Y = CfWaistPt.Y
		dpP1.X = 0
		dpP1.Y = 5
		Call DrawCF(dpP0, dpP1)
		
		bReturnVal = gActiveCAD.Last(glEHandle0)
		If bReturnVal = True Then
			Call SetDoNotCopyXData(glEHandle0)
		End If

		' P0, P2 and P1 come from LinePt with lengths 10, 6 and 6 and angles of 20°, 30° and
		' gd45Angle; each pair is joined by a shallow arc whose middle point is 0.1 to 0.25 off
		' the start point.
		dpP0.X = 0
		dpP0.Y = CfWaistPt.Y
		dpP1.X = 10
		dpP1.Y = CfWaistPt.Y
		Call LinePt(dpP0, dpP1, 10, DEG2RAD(20), P0)
		dpP1.X = 0.25
		dpP1.Y = CfWaistPt.Y
		Call AddArcBP(dpP0, dpP1, P0)
		
		dpP0.X = P0.X + 6
		dpP0.Y = P0.Y
		Call LinePt(P0, dpP0, 6, DEG2RAD(30), P2)
		dpP1.X = P0.X + 0.25
		dpP1.Y = P0.Y + 0.25
		Call AddArcBP(P0, dpP1, P2)
		
		dpP0.X = FExtension
		dpP0.Y = CfWaistPt.Y - 3
		dpP1.X = FExtension + 6
		dpP1.Y = CfWaistPt.Y - 3
		Call LinePt(dpP0, dpP1, 6, gd45Angle, P1)
		dpP1.X = FExtension + 0.1
		dpP1.Y = CfWaistPt.Y - 2.75
		Call AddArcBP(dpP0, dpP1, P1)
		dpP1.X = P1.X + 0.25
		dpP1.Y = P1.Y + 0.1
		Call AddArcBP(P1, dpP1, P2)
		
		
		' This edge stops 3 below the waist, where the 45° tie curve begins.
		dpP0.X = FExtension
		dpP0.Y = 5
		dpP1.X = FExtension
		dpP1.Y = CfWaistPt.Y - 3
		Call AddLineBP(dpP0, dpP1)
		
		dpP1.X = FSideHip.X
		dpP1.Y = FSideHip.Y + 0.25
		Call AddArcBP(FSideWaist, dpP1, FSideHip)
		dpP1.X = FSideHip.X
		dpP1.Y = 0
		Call AddLineBP(FSideHip, dpP1)
		Call FilledRectangleMarking(FSideHip)
		dpP0.X = FSideHip.X
		dpP0.Y = 0
		dpP1.X = FExtension
		dpP1.Y = 5
		Call AddLineBP(dpP0, dpP1)

		'cut-out dot marking
		Call GetLayer(iLayerNum, colLayerColor, 8)
		' On layer 8 the same P0, P2 and P1 are computed again so the tie end gets its own copy of
		' the upper curves; P3 on the waist arc is where the tie end meets the cut line drawn to
		' the extension corner.
		dpP0.X = 0
		dpP0.Y = CfWaistPt.Y
		dpP1.X = 10
		dpP1.Y = CfWaistPt.Y
		Call LinePt(dpP0, dpP1, 10, DEG2RAD(20), P0)
		dpP1.X = 0.25
		dpP1.Y = CfWaistPt.Y
		Call LocatePtArc(P0, dpP1, dpP0, 6, P3) 'inner radius
		Call LocatePtArc(P0, dpP1, dpP0, 5.75, P4) 'outer radius
		Call AddArcBP(P3, P4, P0)
		bReturnVal = gActiveCAD.Last(glEHandle0)
		If bReturnVal = True Then
			Call SetDoNotCopyXData(glEHandle0)
		End If
		Call CircleMarking(P3)
		
		dpP0.X = P0.X + 6
		dpP0.Y = P0.Y
		Call LinePt(P0, dpP0, 6, DEG2RAD(30), P2)
		dpP1.X = P0.X + 0.25
		dpP1.Y = P0.Y + 0.25
		Call AddArcBP(P0, dpP1, P2)
		
		
		dpP0.X = FExtension
		dpP0.Y = CfWaistPt.Y - 3
		dpP1.X = FExtension + 6
		dpP1.Y = CfWaistPt.Y - 3
		Call LinePt(dpP0, dpP1, 6, gd45Angle, P1)
		dpP1.X = FExtension + 0.1
		dpP1.Y = CfWaistPt.Y - 2.75
		Call AddArcBP(dpP0, dpP1, P1)
		dpP1.X = P1.X + 0.25
		dpP1.Y = P1.Y + 0.1
		Call AddArcBP(P1, dpP1, P2)
		
		
		dpP0.X = FExtension
		dpP0.Y = CfWaistPt.Y - 3
		Call AddLineBP(P3, dpP0)
		
		' Grainline runs from 0.5 to 2 below P0.
		dpP0.X = P0.X
		dpP0.Y = P0.Y - 0.5
		dpP1.X = P0.X
		dpP1.Y = P0.Y - 2
		Call DrawGrainline(dpP0, dpP1)
		
		dpP0.X = -4
		dpP0.Y = CfWaistPt.Y - 6
		gsPieceName = "Left Front"
		Call DrawText(dpP0, 109)
		
		dpP0.X = P3.X + 1
		dpP0.Y = P3.Y - 1
		gsPieceName = "Right Tie End"
		Call DrawText(dpP0, 113)
		
		' Seams are added to the left front and the tie end as separate pieces, each only when
		' SeamAll is positive.
		If udtSetting.SeamAll > 0 Then
			Call AddSeams(109, colLSFront, True)
		End If
		
		If udtSetting.SeamAll > 0 Then
			Call AddSeams(113, colLSBack, True)
		End If
		
		' Both pieces move right by the front side hip width plus 12 or 16, and the tie end also
		' moves down 5, so wider fronts are moved further.
		dpP0.X = System.Math.Abs(FSideHip.X) + 12
		dpP0.Y = 0
		Call SeparatePieces(109, dpP0)
		
		dpP0.X = System.Math.Abs(FSideHip.X) + 16
		dpP0.Y = -5
		Call SeparatePieces(113, dpP0)
		
	End Sub
End Module
