' modNecklineClosuresFront routines of modNecklineClosuresFront.vb that 013 also compile (linked).
Option Strict Off
Option Explicit On

Partial Module modNecklineClosuresFront

	' Draws a Single-breasted Closure
	'==================================================================================================
	' Parameters: FExtension - wrap extension;  CfNeckPt, CfHem - points at CF Neck, Hem
	' Returns: none
	'==================================================================================================
	Friend Sub DrawSingleBreastedClosure(ByVal FExtension As Double, ByVal CfNeckPt As modStructures.Point2d, ByVal CfHem As modStructures.Point2d, ByVal HemAllowance As Double, ByVal iLayerNum As Integer, ByVal LayerColor As System.Drawing.Color)

		' Layer and color are set first so that all the following geometry, text and markings use
		' them.
		gActiveCAD.SetLayer(-1, iLayerNum)
		gActiveCAD.SetColor(-1, LayerColor)

		' HemShape 6 stops the center front and the extension edge 3 units above the hem and
		' replaces the square lower corner with an arc; this branch draws no separate hem line.
		Select Case udtStyle.HemShape
			Case 6
				dpP0.X = CfHem.X : dpP0.Y = CfHem.Y + 3
				DrawCF(dpP0, CfNeckPt)

				dpP1.X = FExtension : dpP1.Y = CfNeckPt.Y
				AddLineBP(CfNeckPt, dpP1)

				dpP0.X = FExtension : dpP0.Y = CfHem.Y + 3
				dpP1.X = FExtension : dpP1.Y = CfNeckPt.Y
				AddLineBP(dpP0, dpP1)

				dpP0.X = FExtension : dpP0.Y = CfHem.Y + 3
				' The arc gets three points: the bottom of the extension edge at 3 above the hem,
				' then two points at hem level with X values of -2.75 and -3.
				dpP1.X = -2.75 : dpP1.Y = CfHem.Y
				dpP2.X = -3 : dpP2.Y = CfHem.Y
				AddArcBP(dpP0, dpP1, dpP2)
			Case Else
				' For every other hem shape, the center front and the extension edge both run the
				' full height from hem to neck.
				DrawCF(CfHem, CfNeckPt)

				dpP0.X = FExtension : dpP0.Y = CfHem.Y
				dpP1.X = FExtension : dpP1.Y = CfNeckPt.Y
				AddLineBP(dpP0, dpP1)

				dpP1.X = FExtension : dpP1.Y = CfNeckPt.Y
				' With FNeckline 11 or 12, the top edge across the extension is drawn with
				' DrawMarkings instead of a solid line.
				Select Case udtStyle.FNeckline
					Case 11, 12
						DrawMarkings(CfNeckPt, dpP1)
					Case Else
						AddLineBP(CfNeckPt, dpP1)
				End Select

				' dpP0 is reset to the bottom of the extension edge; each hem case below draws
				' from this point back to CfHem.
				dpP0.X = FExtension : dpP0.Y = CfHem.Y

				' DrawHemline is chosen only for a pointed hem (1) with no treatment, a style
				' outside the listed names, a garment type other than 5 and a component flag other
				' than 2; every other combination gets a plain line.
				Select Case udtStyle.HemShape
					Case 1 'Pointed
						If udtStyle.HemlineTreatment = 0 Then
							Select Case udtStyleText.UStyle
								Case "Playsuit", "Jumpsuit", "Sleeper", "Vest", "Formal Vest", "Classic Vest", "Pinafore", "Pinafore Vest", "Crop Top", "Cropped", "Oversized", "Oversized Shirt"
									Call AddLineBP(dpP0, CfHem)
								Case Else
									If giGarmentType = 5 Then
										Call AddLineBP(dpP0, CfHem)
									ElseIf giComponentFlag = 2 Then 'facing case
										Call AddLineBP(dpP0, CfHem)
									Else
										DrawHemline(dpP0, CfHem)
									End If
							End Select
						Else
							Call AddLineBP(dpP0, CfHem)
						End If
					Case Else
						Call AddLineBP(dpP0, CfHem)
				End Select
		End Select

		' These globals are set after the drawing in every HemShape branch: gdFinCFLength gets the
		' LINELENGTH result for hem to neck, and gdStartButton gets the neck Y.
		gdFinCFLength = LINELENGTH(CfHem, CfNeckPt)
		gdStartButton = CfNeckPt.Y

		' The CF label is placed just left of the center front, 0.5 below the neck.
		dpP0.X = -0.125 : dpP0.Y = CfNeckPt.Y - 0.5
		DrawCFText(dpP0)


		' Seam markings are skipped for the listed styles and for garment type 5; among the rest,
		' only a pointed hem with no treatment gets them. Example: FExtension 1, SeamAll 0.5,
		' CfHem.Y 0 and HemAllowance 1.5 give a horizontal at Y = -1.5 from X 0 to 1.5, and a
		' vertical at X = 1.5 from 0 to -1.5.
		If udtSetting.SeamAll > 0 Then
			Select Case udtStyleText.UStyle
				Case "Playsuit", "Jumpsuit", "Sleeper", "Vest", "Formal Vest", "Classic Vest", "Pinafore", "Pinafore Vest", "Crop Top", "Cropped", "Oversized", "Oversized Shirt"
				Case Else
					If giGarmentType <> 5 Then
						' seam lines
						If udtStyle.HemlineTreatment = 0 Then
							Select Case udtStyle.HemShape
								Case 1 'Pointed
									' draw HL markings & seam line
									dpP0.X = 0 : dpP0.Y = CfHem.Y - HemAllowance
									dpP1.X = FExtension + udtSetting.SeamAll : dpP1.Y = CfHem.Y - HemAllowance
									DrawHemlineSeam(dpP0, dpP1)

									dpP0.X = FExtension + udtSetting.SeamAll : dpP0.Y = CfHem.Y
									dpP1.X = FExtension + udtSetting.SeamAll : dpP1.Y = CfHem.Y - HemAllowance
									DrawHemlineSeam(dpP0, dpP1)
							End Select
						End If
					End If
			End Select
		End If

	End Sub

	' Draws a Button Placket Closure
	'==================================================================================================
	' Parameters: FExtension - wrap extension;  CfNeckPt, CfHem - points at CF Neck, Hem
	' Returns: none
	'==================================================================================================
	Friend Sub DrawButtonPlacketClosure(ByVal FExtension As Double, ByVal CfNeckPt As modStructures.Point2d, ByVal CfHem As modStructures.Point2d, ByVal HemAllowance As Double, ByVal iLayerNum As Integer, ByVal LayerColor As System.Drawing.Color)

		gActiveCAD.SetLayer(-1, iLayerNum)
		gActiveCAD.SetColor(-1, LayerColor)


		' The center front line and the two globals are set before the placket, with the same
		' hem-to-neck length and neck Y as the single-breasted closure.
		DrawCF(CfNeckPt, CfHem)
		gdFinCFLength = LINELENGTH(CfHem, CfNeckPt)
		gdStartButton = CfNeckPt.Y

		dpP0.X = 0 : dpP0.Y = CfNeckPt.Y - 2
		DrawCFText(dpP0)

		' The line at X = FExtension is a marking, labeled as a foldline 2 below the neck. The cut
		' edge sits at three times FExtension, so FExtension 0.75 puts the fold at 0.75 and the
		' edge at 2.25.
		dpP0.X = FExtension : dpP0.Y = CfHem.Y
		dpP1.X = FExtension : dpP1.Y = CfNeckPt.Y

		DrawMarkings(dpP0, dpP1)

		dpP0.X = FExtension : dpP0.Y = CfNeckPt.Y - 2
		DrawFoldlineText(dpP0)

		dpP0.X = FExtension * 3 : dpP0.Y = CfHem.Y
		dpP1.X = FExtension * 3 : dpP1.Y = CfNeckPt.Y
		AddLineBP(dpP0, dpP1)

		' The neck line spans the full width from the center front to the cut edge at 3 ×
		' FExtension.
		dpP1.X = FExtension * 3 : dpP1.Y = CfNeckPt.Y
		AddLineBP(CfNeckPt, dpP1)

		dpP0.X = FExtension * 3 : dpP0.Y = CfHem.Y

		' DrawHemline is used only for a pointed hem with no treatment, a style other than the
		' four crop or oversized names, and a garment type other than 5.
		Select Case udtStyle.HemShape
			Case 1 'Pointed
				If udtStyle.HemlineTreatment = 0 Then
					Select Case udtStyleText.UStyle
						Case "Crop Top", "Cropped", "Oversized", "Oversized Shirt"
							AddLineBP(dpP0, CfHem)
						Case Else
							If giGarmentType = 5 Then
								AddLineBP(dpP0, CfHem)
							Else
								DrawHemline(dpP0, CfHem)
							End If
					End Select
				Else
					AddLineBP(dpP0, CfHem)
				End If
			Case Else
				AddLineBP(dpP0, CfHem)
		End Select

		If udtSetting.SeamAll > 0 Then
			If Not giGarmentType = 5 Then
				If udtStyle.HemlineTreatment = 0 Then
					' For hem shapes above 1, the hem depth becomes SeamAll. HemAllowance is
					' ByVal, so only this call sees the change. Example: SeamAll 0.625 with
					' HemShape 2 moves the seam line to CfHem.Y - 0.625.
					If udtStyle.HemShape > 1 Then HemAllowance = udtSetting.SeamAll
					dpP0.X = CfHem.X : dpP0.Y = CfHem.Y - HemAllowance
					' The hem seam runs from the center front to a point one seam allowance beyond
					' the cut edge, at 3 × FExtension + SeamAll.
					dpP1.X = FExtension * 3 + udtSetting.SeamAll : dpP1.Y = CfHem.Y - HemAllowance
					DrawHemlineSeam(dpP0, dpP1)
					dpP0.X = FExtension * 3 + udtSetting.SeamAll : dpP0.Y = CfHem.Y
					dpP1.X = FExtension * 3 + udtSetting.SeamAll : dpP1.Y = CfHem.Y - HemAllowance
					DrawHemlineSeam(dpP0, dpP1)
				End If
			End If
		End If
	End Sub

	' Draws a Hidden Placket Closure
	'==================================================================================================
	' Parameters: FExtension - wrap extension;  CfNeckPt, CfHem - points at CF Neck, Hem
	' Returns: none
	'==================================================================================================
	Friend Sub DrawHiddenPlacketClosure(ByVal FExtension As Double, ByVal CfNeckPt As modStructures.Point2d, ByVal CfHem As modStructures.Point2d, ByVal HemAllowance As Double, ByVal iLayerNum As Integer, ByVal LayerColor As System.Drawing.Color)
		' tmp is the spacing added to half the button width: 0.25 for buttons under 0.75, and 0.5
		' from 0.75 up.
		Dim tmp As Double
		gActiveCAD.SetLayer(-1, iLayerNum)
		gActiveCAD.SetColor(-1, LayerColor)

		If udtSetting.ButtonWidth < 0.75 Then
			tmp = 0.25
		End If

		If udtSetting.ButtonWidth >= 0.75 Then
			tmp = 0.5
		End If

		DrawCF(CfHem, CfNeckPt)
		gdFinCFLength = LINELENGTH(CfHem, CfNeckPt)
		gdStartButton = CfNeckPt.Y

		' The CF label is placed at half the neck Y, just left of the center front.
		dpP0.X = -0.125 : dpP0.Y = CfNeckPt.Y / 2
		DrawCFText(dpP0)

		dpP0.X = FExtension : dpP0.Y = CfHem.Y
		Select Case udtStyle.HemShape
			Case 1
				If giGarmentType = 5 Then
					AddLineBP(dpP0, CfHem)
				Else

					' This branch tests the text HemlineTreatment for "None", where the other
					' closures test the numeric field for 0.
					If udtStyleText.HemlineTreatment = "None" Then
						DrawHemline(dpP0, CfHem)
					Else
						AddLineBP(dpP0, CfHem)
					End If
				End If
			Case Else
				AddLineBP(dpP0, CfHem)
		End Select

		' The three marking lines sit at multiples of w = ButtonWidth / 2 + tmp: w, 3w and 5w -
		' 0.125. Example: ButtonWidth 1 gives tmp 0.5 and w 1, so the lines are at X 1, 3 and
		' 4.875; ButtonWidth 0.5 gives w 0.5, so they are at 0.5, 1.5 and 2.375.
		dpP0.X = udtSetting.ButtonWidth / 2 + tmp : dpP0.Y = CfHem.Y
		dpP1.X = udtSetting.ButtonWidth / 2 + tmp : dpP1.Y = CfNeckPt.Y
		DrawMarkings(dpP0, dpP1)


		dpP0.X = ((udtSetting.ButtonWidth / 2) + tmp) * 3 : dpP0.Y = CfHem.Y
		' The middle marking and the outer edge rise 0.125 above the neck, so the top edge built
		' below zigzags between neck height and 0.125 above it.
		dpP1.X = ((udtSetting.ButtonWidth / 2) + tmp) * 3 : dpP1.Y = CfNeckPt.Y + 0.125
		DrawMarkings(dpP0, dpP1)

		dpP0.X = ((udtSetting.ButtonWidth / 2) + tmp) * 5 - 0.125 : dpP0.Y = CfHem.Y
		dpP1.X = ((udtSetting.ButtonWidth / 2) + tmp) * 5 - 0.125 : dpP1.Y = CfNeckPt.Y
		DrawMarkings(dpP0, dpP1)

		' The outer edge is placed at FExtension whatever the button width, while the markings
		' depend only on w.
		dpP0.X = FExtension : dpP0.Y = CfHem.Y
		dpP1.X = FExtension : dpP1.Y = CfNeckPt.Y + 0.125
		Call AddLineBP(dpP0, dpP1)

		dpP1.X = udtSetting.ButtonWidth / 2 + tmp : dpP1.Y = CfNeckPt.Y
		' The top edge is four segments joined end to end: the neck point, then (w, neck), (3w,
		' neck + 0.125), (5w - 0.125, neck), and finally (FExtension, neck + 0.125).
		Call AddLineBP(CfNeckPt, dpP1)

		dpP0.X = udtSetting.ButtonWidth / 2 + tmp : dpP0.Y = CfNeckPt.Y
		dpP1.X = ((udtSetting.ButtonWidth / 2) + tmp) * 3 : dpP1.Y = CfNeckPt.Y + 0.125
		Call AddLineBP(dpP0, dpP1)

		dpP0.X = ((udtSetting.ButtonWidth / 2) + tmp) * 3 : dpP0.Y = CfNeckPt.Y + 0.125
		dpP1.X = ((udtSetting.ButtonWidth / 2) + tmp) * 5 - 0.125 : dpP1.Y = CfNeckPt.Y
		Call AddLineBP(dpP0, dpP1)

		dpP0.X = ((udtSetting.ButtonWidth / 2) + tmp) * 5 - 0.125 : dpP0.Y = CfNeckPt.Y
		dpP1.X = FExtension : dpP1.Y = CfNeckPt.Y + 0.125
		Call AddLineBP(dpP0, dpP1)

		' seam lines
		If udtSetting.SeamAll > 0 Then
			If Not giGarmentType = 5 Then
				If udtStyle.HemlineTreatment = 0 Then
					Select Case udtStyle.HemShape
						Case 1
							dpP0.X = CfHem.X : dpP0.Y = CfHem.Y - HemAllowance
							dpP1.X = FExtension + udtSetting.SeamAll : dpP1.Y = CfHem.Y - HemAllowance
							DrawHemlineSeam(dpP0, dpP1)

							dpP0.X = FExtension + udtSetting.SeamAll : dpP0.Y = CfHem.Y
							dpP1.X = FExtension + udtSetting.SeamAll : dpP1.Y = CfHem.Y - HemAllowance
							DrawHemlineSeam(dpP0, dpP1)
					End Select
				End If
			End If
		End If
	End Sub

	'Draw alternate Center Front Closure
	'==================================================================================================
	' Parameters: FinLength - finished length of garment, fExtension: CF - SF length
	' Returns: none
	'==================================================================================================
	Friend Sub DrawAlternateCenterFront(ByVal CfNeckPt As modStructures.Point2d, ByVal FinLength As Double, ByVal FExtension As Double, ByVal HemAllowance As Double, ByVal iLayerNum As Integer, ByVal LayerColor As System.Drawing.Color)

		Dim CfHem As modStructures.Point2d

		gActiveCAD.SetLayer(-1, iLayerNum)
		gActiveCAD.SetColor(-1, LayerColor)

		' The hem point is derived from the neck X and the finished length less CfExtension.
		' Example: FinLength 2 and CfExtension 12 put CfHem at Y -10.
		CfHem.X = CfNeckPt.X
		CfHem.Y = FinLength - udtSetting.CfExtension

		' For ULength 1, 3 and 4, the hem allowance is replaced by SeamAll before dispatch, so the
		' chosen closure and the box pleat both receive it.
		Select Case udtStyle.ULength
			Case 1, 3, 4
				HemAllowance = udtSetting.SeamAll
		End Select

		' Dispatch is on UClosure; values not listed draw no closure here, but the box pleat check
		' below still runs.
		Select Case udtStyle.UClosure
			Case 0, 4, 5, 6, 14
				DrawFrontNoClosure(FExtension, CfNeckPt, CfHem, HemAllowance, iLayerNum, LayerColor)

			' With one or two buttons, playsuit and sundress styles get the placket closure, and
			' every other style gets the single-breasted one.
			Case 1, 2 '1 or 2 buttons
				Select Case udtStyleText.UStyle
					Case "Playsuit", "Sundress"
						' button placket closure using single breasted position
						DrawButtonPlacketClosure(FExtension, CfNeckPt, CfHem, HemAllowance, iLayerNum, LayerColor)
					Case Else
						DrawSingleBreastedClosure(FExtension, CfNeckPt, CfHem, HemAllowance, iLayerNum, LayerColor)
				End Select

			Case 3, 17
				DrawFrontZipperClosure(FExtension, CfNeckPt, CfHem, HemAllowance, iLayerNum, LayerColor)

			' The surplice closure is passed the global gdpFNeckPt, not CfNeckPt.
			Case 13
				DrawSurpliceClosure(FExtension, gdpFNeckPt, CfHem, HemAllowance, iLayerNum, LayerColor)

			Case 8
				DrawButtonPlacketClosure(FExtension, CfNeckPt, CfHem, HemAllowance, iLayerNum, LayerColor)

			Case 7
				DrawHiddenPlacketClosure(FExtension, CfNeckPt, CfHem, HemAllowance, iLayerNum, LayerColor)

			Case 11
				' The vee front call is the only one that receives no hem allowance.
				DrawVeeFrontClosure(FExtension, CfNeckPt, CfHem, iLayerNum, LayerColor)

			Case 12
				DrawDiagonalClosure(FExtension, CfNeckPt, CfHem, HemAllowance, iLayerNum, LayerColor)

		End Select

		' The box pleat is drawn after the closure, whichever closure was chosen.
		If udtStyle.CFBoxPleat Then
			DrawCenterFrontBoxPleat(CfNeckPt, CfHem, HemAllowance)
		End If
	End Sub

End Module
