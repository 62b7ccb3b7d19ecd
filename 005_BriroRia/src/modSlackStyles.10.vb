' Builds the front and back pattern pieces of a boyfriend-style pant on the active CAD drawing,
' front on layer 108 and back on layer 112. Each routine first fills the module's shared points
' through GetPantDimensions, then works out leg length and the knee line. It then picks a waist
' treatment by waist style and dart count and draws the side seam, grainline, crotch curve, leg
' seams and hem. Measured lengths such as waist, crotch and knee width go into globals for labels
' and checks.
Option Strict Off
Option Explicit On

Imports CADEngineCameo.NET
Imports DevExpress.XtraRichEdit
Partial Module modSlackStyles
	
	
	''' <summary>
	''' Front piece; each drawing call goes to layer 108 in the front color, and any exception is
	''' reported through GeneralError.
	''' </summary>
	Friend Sub BoyfriendSlacks()
		Dim ZeroPt As modStructures.Point2d
		Try
			gActiveCAD.SetLayer(-1, 108)
			gActiveCAD.SetColor(-1, colLFront)
			' Every later step reads the points this call fills by reference, so it must run
			' first.
			GetPantDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FMidHip, BMidHip, FSideHip, BSideHip, FCrotchPt, BCrotchPt, FMidCrotch, BMidCrotch, FWaist, BWaist, FGrain, BGrain, FHem, BHem, FCrotchExt, BCrotchExt, FDart, BDart, SDart)
			BoyfriendFrontPantLength(Ss, Inseam, FSideHip, FHem, FCrotchExt, FCrotchPt)
			' The knee line depends on the Ss and Inseam points set by the leg length step just
			' above.
			GetFrontKneeLine(FSideWaist, FSideHip, FCrotchPt, FGrain, FHem, Ss, Inseam, SsAtKnee, InseamAtKnee)
			
			' Waist style 8 takes elastic-back front darts, and 3 or 10 take a casing. Any other
			' style falls through to the front dart count.
			Select Case udtStyle.LWaist
				Case 8 'Elastic at back only waist
					DrawElasticFrontPantDarts(FSideWaist, RDart1, LDart1, DartPt1, RDart2, LDart2, DartPt2)
				Case 3, 10
					DrawPantsFrontCasing(CfWaistPt, FSideWaist, FSideHip)
				Case Else
					Select Case udtStyle.NumFWaistDarts
						Case 0
							' A seated figure with a positive front drop gets a curved waist of
							' two arcs meeting at the waist midpoint dpP0. Each arc's middle point
							' sits 0.25 horizontally in from its end, and the two arc lengths add
							' up to gdFWaistLength.
							If udtMeas.SeatedFigure = True And udtSetting.CfDrop > 0 Then
								LocateMid(CfWaistPt, FSideWaist, dpP0)
								dpP1.X = FSideWaist.X + 0.25
								dpP1.Y = FSideWaist.Y
								AddArcBP(FSideWaist, dpP1, dpP0)
								gdFWaistLength = LENGTHOFARC(FSideWaist, dpP1, dpP0)
								dpP1.X = CfWaistPt.X - 0.25
								dpP1.Y = CfWaistPt.Y
								AddArcBP(CfWaistPt, dpP1, dpP0)
								gdFWaistLength = gdFWaistLength + LENGTHOFARC(CfWaistPt, dpP1, dpP0)
							Else
								AddLineBP(CfWaistPt, FSideWaist)
								gdFWaistLength = LINELENGTH(CfWaistPt, FSideWaist)
							End If
							Select Case udtStyle.LWaist
								Case 11
									' Faced waist: the facing's lower corners sit one waistband
									' width down from the side waist, along the hip curve, and
									' from the front waist point.
									LocatePtArc(FSideWaist, FMidSideHip, FSideHip, udtSetting.WaistbandWidth, LeftBot)
									Locate(CfWaistPt, ZeroPt, udtSetting.WaistbandWidth, RightBot)
									DrawPantsFrontFacedWaist(RDart1, LDart1, RDart2, LDart2, RDart3, LDart3, CfWaistPt, RightBot, FSideWaist, LeftBot)
							End Select
						Case 1
							DrawOneFrontPantDart(FSideWaist, RDart1, LDart1, DartPt1)
						Case 2
							DrawTwoFrontPantDarts(FSideWaist, RDart1, LDart1, DartPt1, RDart2, LDart2, DartPt2)
						Case 3
							DrawThreeFrontPantDarts(FSideWaist, RDart1, LDart1, DartPt1, RDart2, LDart2, DartPt2, RDart3, LDart3, DartPt3)
					End Select
			End Select
			' Style 15 (button closure) marks the side opening instead of drawing a plain side
			' seam line.
			Select Case udtStyle.LClosure
				Case 15 'button closure
					DrawMarkings(FSideWaist, FSideHip)
				Case Else
					AddLineBP(FSideWaist, FSideHip)
			End Select
			FilledRectangleMarking(FSideHip)
			' The knee line is drawn only when the leg reaches the knee. For example, with knee
			' depth 22 and crotch depth 10, a finished length of 12 skips it and 14 draws it.
			If udtSetting.PantsFinLength > (udtSetting.KneeDepth - gdCrotchDepth) Then
				DrawKneeline(InseamAtKnee, SsAtKnee)
				'save for labels and checking
				gdFKneeWidth = LINELENGTH(InseamAtKnee, SsAtKnee)
			End If
			' The grainline sits half the front hem width in from the side hip and runs from hip
			' level to 2 past the Ss point's Y.
			dpP0.X = FSideHip.X + (FHem / 2)
			dpP0.Y = FSideHip.Y
			dpP1.X = FSideHip.X + (FHem / 2)
			dpP1.Y = Ss.Y + 2
			DrawGrainline(dpP0, dpP1)
			AddArcBP(FMidHip, FMidCrotch, FCrotchPt)
			' The crotch curve length plus the straight front segment below gives gdFCrotchLength.
			LegLength = LENGTHOFARC(FMidHip, FMidCrotch, FCrotchPt)
			Select Case udtStyle.LClosure
				Case 9 'drop waist closure
					DrawMarkings(CfWaistPt, FMidHip)
				Case Else
					AddLineBP(CfWaistPt, FMidHip)
			End Select
			gdFCrotchLength = LINELENGTH(CfWaistPt, FMidHip) + LegLength
			'draw waist seat line
			If udtMeas.SeatedFigure = True Then
				DrawFrontHipDart(FSideWaist, FSideHip)
			End If
			If udtStyleText.LStyle = "Side Placket" Then
				FrontSideseamPlacket(FSideWaist, Ss)
			End If
			If udtStyle.LClosure = 15 Then 'button closure
				FrontSideButtonClosure(CfWaistPt, FSideWaist, FSideHip)
			End If

			DrawBoyfriendPantsFrontSSInseam(FSideHip, FSideWaist, FCrotchExt, FCrotchPt, FHem, Ss, Inseam)
			' Hemline style 5 gets a rolled cuff whose start is set at knee depth, adjusted by the
			' side seam drop.
			If udtStyle.PantsHemline = 5 Then
				dpP0.X = FSideHip.X
				dpP0.Y = FSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop
				dpP1.X = FSideHip.X + FHem
				dpP1.Y = FSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop
				StraightLegRolledCuff(dpP0, Ss, Inseam)
			Else
				DrawPantsFrontHemline(Ss, FSideHip, FSideWaist, Inseam)
			End If
			'draw seat
			If udtMeas.SeatedFigure Then
				DrawPantsCrotchTuck(FMidHip, FSideHip)
			End If
			If udtStyle.LClosure = 9 Then 'crotch seam with drop waist
				CutOnFlyFront(CfWaistPt, FMidHip)
			End If
			' Seam allowance is added to this layer only when SeamAll is positive.
			If (udtSetting.SeamAll > 0) Then AddSeams(108, colLFront, True)
			' The label goes at half the side hip X, one unit below the front dart length from the
			' waist.
			dpP0.X = FSideHip.X / 2
			dpP0.Y = CfWaistPt.Y - (udtSetting.LFDartLength + 1)
			gsPieceName = "Front"
			DrawStyleText(dpP0, 108)
			
		Catch ex As Exception
			GeneralError(System.Reflection.MethodBase.GetCurrentMethod().Name, ex)
		End Try
	End Sub
	
	''' <summary>
	''' Back piece on layer 112, mirrored from the front so that horizontal offsets are subtracted.
	''' </summary>
	Friend Sub BoyfriendSlacksBack()
		gActiveCAD.SetLayer(-1, 112)
		gActiveCAD.SetColor(-1, colLBack)
		GetPantDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FMidHip, BMidHip, FSideHip, BSideHip, FCrotchPt, BCrotchPt, FMidCrotch, BMidCrotch, FWaist, BWaist, FGrain, BGrain, FHem, BHem, FCrotchExt, BCrotchExt, FDart, BDart, SDart)
		BoyfriendBackPantLength(Ss, Inseam, BSideHip, BHem, BSideWaist)
		'  find side leg point at knee for pants back
		GetBackKneeLine(BSideWaist, BSideHip, BCrotchPt, BGrain, BHem, Ss, Inseam, SsAtKnee, InseamAtKnee)
		' Under style 8 and under the dart counts, WildCut chooses the wild-cut dart variants.
		Select Case udtStyle.LWaist
			Case 8 'Elastic at back only waist
				If udtStyle.WildCut = True Then
					DrawWildCutElasticPantBackDarts(FSideWaist, CbWaistPt)
				Else
					DrawElasticPantBackDarts(FSideWaist)
				End If
			Case 3, 10
				DrawPantsBackCasing(CbWaistPt, BSideWaist, BSideHip)
			Case Else
				Select Case udtStyle.NumBWaistDarts
					Case 1
						If udtStyle.WildCut = True Then
							DrawWildCutOneBackPantDart(BSideWaist, CbWaistPt)
						Else
							DrawOneBackPantDart()
						End If
					Case 2
						If udtStyle.WildCut = True Then
							DrawWildCutTwoBackPantDarts(BSideWaist, CbWaistPt)
						Else
							DrawTwoBackPantDarts()
						End If
					Case 3
						If udtStyle.WildCut = True Then
							DrawWildCutThreeBackPantDarts(BSideWaist, CbWaistPt)
						Else
							DrawThreeBackPantDarts(BSideWaist)
						End If
				End Select
		End Select
		Select Case udtStyle.LClosure
			Case 15 'button closure
				DrawMarkings(BSideWaist, BSideHip)
			Case Else
				AddLineBP(BSideWaist, BSideHip)
		End Select
		FilledRectangleMarking(BSideHip)
		If udtStyleText.LStyle = "Side Placket" Then
			BackSideseamPlacket(BSideWaist, Ss)
		End If
		If udtStyle.LClosure = 15 Then 'button closure
			BackSideButtonClosure(CbWaistPt, BSideWaist, BSideHip)
		End If
		If udtMeas.SeatedFigure Then
			DrawBackHipDart(BSideWaist, BSideHip)
		End If
		FilledRectangleMarking(BSideHip)
		' The back grainline sits half the back hem width left of the side hip.
		dpP0.X = BSideHip.X - (BHem / 2)
		dpP0.Y = BSideHip.Y
		dpP1.X = BSideHip.X - (BHem / 2)
		dpP1.Y = Ss.Y + 2
		DrawGrainline(dpP0, dpP1)
		' This uses the same knee-reach test as the front piece and stores the back knee width.
		If udtSetting.PantsFinLength > (udtSetting.KneeDepth - gdCrotchDepth) Then
			DrawBackKneeline(InseamAtKnee, SsAtKnee)
			'save for labeling and checking
			gdBKneeWidth = LINELENGTH(InseamAtKnee, SsAtKnee)
		End If
		AddArcBP(BMidHip, BMidCrotch, BCrotchPt)
		LegLength = LENGTHOFARC(BMidHip, BMidCrotch, BCrotchPt)
		AddLineBP(BMidHip, CbWaistPt)
		gdBCrotchLength = LINELENGTH(CbWaistPt, BMidHip) + LegLength
		DrawBoyfriendPantsBackSSInseam(BSideHip, BCrotchPt, BHem, Ss, Inseam)
		If udtStyle.PantsHemline = 5 Then
			dpP0.X = BSideHip.X
			dpP0.Y = BSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop
			dpP1.X = BSideHip.X - BHem
			dpP1.Y = BSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop
			StraightLegRolledCuff(dpP0, Ss, Inseam)
		End If
		If udtStyle.PantsHemline <> 5 Then
			DrawPantsBackHemline(Ss, Inseam, BSideHip, BSideWaist)
		End If
		If (udtSetting.SeamAll > 0) Then AddSeams(112, colLBack, True)
		' The label is placed 2 inside the negative body width, 4 below the back waist.
		dpP0.X = -(gdBodyWidth - 2)
		dpP0.Y = CbWaistPt.Y - 4
		gsPieceName = "Back"
		DrawText(dpP0, 112)
		' The back layer is separated using a reference point at the front side hip X and Y 0.
		dpP0.X = FSideHip.X
		dpP0.Y = 0
		SeparatePieces(112, dpP0)
	End Sub
	
End Module
