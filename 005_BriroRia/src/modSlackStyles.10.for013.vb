' modSlackStyles routines of modSlackStyles.10.vb that 013 also compile (linked).
Option Strict Off
Option Explicit On
Imports CADEngineCameo.NET
Imports DevExpress.XtraRichEdit

Partial Module modSlackStyles

	''' <summary>
	''' Drafts the tiered slack front. It first fills all the base pant points, then draws waist,
	''' side, crotch and grainline on layer 108. DrawTieredPantsFrontSSInseam adds the tier pieces,
	''' whose layers 109 to 111 get seamed and separated at the end.
	''' </summary>
	Friend Sub TieredSlacksFront()

		Try
			gActiveCAD.SetLayer(-1, 108)
			gActiveCAD.SetColor(-1, colLFront)
			GetPantDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FMidHip, BMidHip, FSideHip, BSideHip, FCrotchPt, BCrotchPt, FMidCrotch, BMidCrotch, FWaist, BWaist, FGrain, BGrain, FHem, BHem, FCrotchExt, BCrotchExt, FDart, BDart, SDart)
			SlackFrontPantLength(Ss, Inseam)

			'  find side leg point at knee for pants front
			GetFrontKneeLine(FSideWaist, FSideHip, FCrotchPt, FGrain, FHem, Ss, Inseam, SsAtKnee, InseamAtKnee)

			' This is the middle point for the side waist-to-hip arc, 0.25 above the hip at the
			' same X.
			FMidSideHip.X = FSideHip.X
			FMidSideHip.Y = FSideHip.Y + 0.25
			' Knee height is reset from the waist. For side waist Y 40, KneeDepth 22 and SsDrop
			' 0.5, it is 40 - 22 + 0.5 = 18.5.
			SsAtKnee.Y = FSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop

			Select Case udtStyle.LWaist
				Case 8 'Elastic at back only waist
					DrawElasticFrontPantDarts(FSideWaist, RDart1, LDart1, DartPt1, RDart2, LDart2, DartPt2)
				Case 10, 3
					DrawPantsFrontCasing(CfWaistPt, FSideWaist, FSideHip)
				Case Else
					' Darted waists get their waist edge from the dart routines. With no darts, a
					' plain line is drawn and measured, and only that path can add the style 11
					' faced waist. Counts above 3 draw no waist here.
					Select Case udtStyle.NumFWaistDarts
						Case 0

							AddLineBP(CfWaistPt, FSideWaist)
							gdFWaistLength = LINELENGTH(CfWaistPt, FSideWaist)

							Select Case udtStyle.LWaist
								Case 11
									LocatePtArc(FSideWaist, FMidSideHip, FSideHip, udtSetting.WaistbandWidth, LeftBot)
									Locate(CfWaistPt, FMidHip, udtSetting.WaistbandWidth, RightBot)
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
			' WaistFit 3 gives a straight side from waist to hip, only marked under button closure
			' 15. Other fits curve the side through FMidSideHip.
			Select Case udtStyle.WaistFit
				Case 3
					Select Case udtStyle.LClosure
						Case 15 'button closure
							DrawMarkings(FSideWaist, FSideHip)
						Case Else
							AddLineBP(FSideWaist, FSideHip)
					End Select
				Case Else
					AddArcBP(FSideWaist, FMidSideHip, FSideHip)
			End Select
			FilledRectangleMarking(FSideHip)
			' A short side line continues 1 + HipShape below the hip: 3 when HipShape is 2.
			dpP1.X = FSideHip.X
			dpP1.Y = FSideHip.Y - (1 + udtSetting.HipShape)
			AddLineBP(FSideHip, dpP1)
			dpP0.X = FSideHip.X + FGrain
			dpP0.Y = CfWaistPt.Y - 2
			dpP1.X = FSideHip.X + FGrain
			dpP1.Y = FSideHip.Y - 4
			DrawGrainline(dpP0, dpP1)
			AddArcBP(FMidHip, FMidCrotch, FCrotchPt)
			' The crotch curve length is kept so that, added to the straight centre front, it
			' gives gdFCrotchLength.
			LegLength = LENGTHOFARC(FMidHip, FMidCrotch, FCrotchPt)

			Select Case udtStyle.LClosure
				Case 9 'crotch seam with drop waist
					DrawMarkings(CfWaistPt, FMidHip)
				Case Else
					AddLineBP(CfWaistPt, FMidHip)
			End Select
			gdFCrotchLength = LINELENGTH(CfWaistPt, FMidHip) + LegLength
			'draw waist seat line
			If (udtMeas.SeatedFigure = True) Then
				' For a seated figure, a dart centre runs along hip level from FMidHip.X to the
				' side, bounded by arcs bulging 0.5 above and below.
				dpP0.X = FMidHip.X
				dpP0.Y = FSideHip.Y
				DrawDartCenter(dpP0, FSideHip)
				LegLength = LINELENGTH(dpP0, FSideHip)
				dpP1.X = -(LegLength / 2)
				dpP1.Y = FSideHip.Y - 0.5
				DrawArcMarkings(dpP0, dpP1, FSideHip)
				dpP1.X = -(LegLength / 2)
				dpP1.Y = FSideHip.Y + 0.5
				DrawArcMarkings(dpP0, dpP1, FSideHip)
			End If
			If (udtMeas.SeatedFigure = True) Then
				DrawFrontHipDart(FSideWaist, FSideHip)
			End If
			If udtStyle.LClosure = 15 Then 'button closure
				FrontSideButtonClosure(CfWaistPt, FSideWaist, FSideHip)
			End If
			DrawTieredPantsFrontSSInseam(FSideHip, FCrotchPt, FGrain, FHem, Ss, Inseam)
			If udtStyle.LClosure = 9 Then 'crotch seam with drop waist
				CutOnFlyFront(CfWaistPt, FMidHip)
			End If
			' Seam allowances go on the front and on the three tier layers.
			If udtSetting.SeamAll > 0 Then
				AddSeams(108, colLFront, True)
				AddSeams(109, colLSFront, True)
				AddSeams(110, colLSSFront, True)
				AddSeams(111, colLCFront, True)
			End If
			dpP0.X = FSideHip.X / 2
			dpP0.Y = CfWaistPt.Y - (udtSetting.LFDartLength + 1)
			gsPieceName = "Front"
			DrawStyleText(dpP0, 108)

			' Jumpsuit (type 5): the front moves down by the waist height, plus 3 for upper length
			' 1 or 3, or 7 for length 2. Its layer is renumbered and gdSloperYOffset keeps the
			' waist Y. Otherwise Y starts at 0 and X stays at the label's X.
			Select Case giGarmentType
				Case 5
					Select Case udtStyle.ULength
						Case 1, 3
							dpP0.Y = -(CfWaistPt.Y + 3)
						Case 2
							dpP0.Y = -(CfWaistPt.Y + 7)
						Case Else
							dpP0.Y = -(CfWaistPt.Y)
					End Select
					dpP0.X = 0
					SeparatePieces(108, dpP0)
					ChangeJumpsuitLayers(108, 100)
					gdSloperYOffset = CfWaistPt.Y
				Case Else
					'separate the pieces
					dpP0.Y = 0
			End Select
			' Each tier layer sits 4 lower than the previous one, at -4, -8 and -12 from the base
			' offset.
			dpP0.Y = dpP0.Y - 4
			SeparatePieces(109, dpP0)
			dpP0.Y = dpP0.Y - 4
			SeparatePieces(110, dpP0)
			dpP0.Y = dpP0.Y - 4
			SeparatePieces(111, dpP0)

		Catch ex As Exception
			GeneralError(System.Reflection.MethodBase.GetCurrentMethod().Name, ex)
		End Try
	End Sub

	''' <summary>
	''' Back counterpart on layers 112 to 115. It has wild-cut variants of each waist dart style and
	''' places the grainline BGrain inside the side hip.
	''' </summary>
	Friend Sub TieredSlacksBack()

		gActiveCAD.SetLayer(-1, 112)
		gActiveCAD.SetColor(-1, colLBack)
		GetPantDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FMidHip, BMidHip, FSideHip, BSideHip, FCrotchPt, BCrotchPt, FMidCrotch, BMidCrotch, FWaist, BWaist, FGrain, BGrain, FHem, BHem, FCrotchExt, BCrotchExt, FDart, BDart, SDart)
		SlackBackPantLength(Ss, Inseam)
		GetBackKneeLine(BSideWaist, BSideHip, BCrotchPt, BGrain, BHem, Ss, Inseam, SsAtKnee, InseamAtKnee)
		BMidSideHip.X = BSideHip.X
		BMidSideHip.Y = BSideHip.Y + 0.25
		SsAtKnee.Y = BSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop
		Select Case udtStyle.LWaist
			Case 8 'Elastic at back only waist
				' Wild cut picks its own dart routines. Further down it also forces a straight
				' side, whatever WaistFit is.
				If udtStyle.WildCut = True Then
					DrawWildCutElasticPantBackDarts(FSideWaist, CbWaistPt)
				Else
					DrawElasticPantBackDarts(FSideWaist)
				End If
			Case 10, 3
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
		If udtStyle.WildCut Then
			Select Case udtStyle.LClosure
				Case 15 'button closure
					DrawMarkings(BSideWaist, BSideHip)
				Case Else
					AddLineBP(BSideWaist, BSideHip)
			End Select
		Else
			Select Case udtStyle.WaistFit
				Case 3
					Select Case udtStyle.LClosure
						Case 15 'button closure
							DrawMarkings(BSideWaist, BSideHip)
						Case Else
							AddLineBP(BSideWaist, BSideHip)
					End Select
				Case Else
					AddArcBP(BSideWaist, BMidSideHip, BSideHip)
			End Select
		End If
		FilledRectangleMarking(BSideHip)
		dpP1.X = BSideHip.X
		dpP1.Y = BSideHip.Y - (1 + udtSetting.HipShape)
		AddLineBP(BSideHip, dpP1)
		dpP0.X = BSideHip.X - BGrain
		dpP0.Y = CbWaistPt.Y - 2
		dpP1.X = BSideHip.X - BGrain
		dpP1.Y = BSideHip.Y - 4
		DrawGrainline(dpP0, dpP1)
		AddArcBP(BMidHip, BMidCrotch, BCrotchPt)
		' Same crotch rule as the front: curve length plus the straight centre back.
		LegLength = LENGTHOFARC(BMidHip, BMidCrotch, BCrotchPt)
		AddLineBP(BMidHip, CbWaistPt)
		gdBCrotchLength = LINELENGTH(CbWaistPt, BMidHip) + LegLength
		If (udtMeas.SeatedFigure = True) Then
			DrawBackHipDart(BSideWaist, BSideHip)
		End If
		If udtStyle.LClosure = 15 Then 'button closure
			BackSideButtonClosure(CbWaistPt, BSideWaist, BSideHip)
		End If
		DrawTieredPantsBackSSInseam(BSideHip, BCrotchPt, BGrain, BHem, Ss, Inseam)
		If udtSetting.SeamAll > 0 Then
			AddSeams(112, colLBack, True)
			AddSeams(113, colLSBack, True)
			AddSeams(114, colLSSBack, True)
			AddSeams(115, colLCBack, True)
		End If
		dpP0.X = -(gdBodyWidth - 2)
		dpP0.Y = CbWaistPt.Y - 4
		gsPieceName = "Back"
		DrawText(dpP0, 112)

		' A jumpsuit back takes its drop from the front waist Y and its X from gdBackXOffset.
		' Other garments offset it by the front side hip X at Y 0. Both then stack the tier layers
		' 4 apart.
		Select Case giGarmentType
			Case 5
				Select Case udtStyle.ULength
					Case 1, 3
						dpP0.Y = -(CfWaistPt.Y + 3)
					Case 2
						dpP0.Y = -(CfWaistPt.Y + 7)
					Case Else
						dpP0.Y = -(CfWaistPt.Y)
				End Select
				dpP0.X = gdBackXOffset
				SeparatePieces(112, dpP0)
				dpP0.Y = dpP0.Y - 4
				SeparatePieces(113, dpP0)
				dpP0.Y = dpP0.Y - 4
				SeparatePieces(114, dpP0)
				dpP0.Y = dpP0.Y - 4
				SeparatePieces(115, dpP0)
				ChangeJumpsuitLayers(112, 104)
			Case Else

				dpP0.X = FSideHip.X
				dpP0.Y = 0
				SeparatePieces(112, dpP0)
				dpP0.Y = dpP0.Y - 4
				SeparatePieces(113, dpP0)
				dpP0.Y = dpP0.Y - 4
				SeparatePieces(114, dpP0)
				dpP0.Y = dpP0.Y - 4
				SeparatePieces(115, dpP0)
		End Select
	End Sub

End Module
