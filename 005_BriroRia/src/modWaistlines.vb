' Draws waistband, yoke, fly and belt-loop pattern pieces into the active CAD drawing, one routine
' per piece. Each routine builds its outline from straight lines and three-point arcs laid out
' from the origin, mostly extending in negative X with the band height in positive Y. It then adds
' markings, seam allowance when SeamAll is positive, and a label whose text is taken from
' gsPieceName, and finally passes a point chosen from the garment type to SeparatePieces. All
' routines share the module-level scratch points and the two extension values; WaistbandExtensions
' fills the extensions from the garment type, the closure and the button width before most
' outlines are drawn. PantWaistband and ContouredWaistband end by calling BeltLoops when that
' style flag is set, and ElasticWaistband can call ElasticBackWaistband.
Option Strict Off
Option Explicit On
Module modWaistlines
	' Point2d variables
	Private dpP0, dpP1, dpP2 As modStructures.Point2d
	' Double variables
	Private FExtension, BExtension As Double
	''' <summary>
	''' Points used only by ContouredWaistband: the far ends of the end edges, where the top arc
	''' starts and finishes.
	''' </summary>
	Private P0, P1, P2 As modStructures.Point2d
	' Boolean variables
	Private bReturnVal As Boolean

	''' <summary>
	''' Draws a closed rectangle for a ribbing band from four separate lines, then adds seams, a
	''' label and a placement. Only the first line, the left edge, is tagged with SetDoNotCopyXData.
	''' No extensions are used, so the band runs exactly from -dLength to 0.
	''' </summary>
	Friend Sub RibbingWaistband()

		' Every entity below goes onto the waistband layer and colour, and AddSeams and
		' SeparatePieces later address the piece by that layer.
		gActiveCAD.SetLayer(-1, modLayerConstants.layWaistband)
		gActiveCAD.SetColor(-1, modLayerConstants.colWaistband)
		Dim dLength As Double

		' The back part is shortened to 80 percent before the total is doubled. With front 7 and
		' back 8 this gives (7 + 6.4) × 2 = 26.8, so the rectangle spans X from -26.8 to 0 and Y
		' from 0 to twice the waistband width.
		dLength = (gdFWaistLength + gdBWaistLength * 0.8) * 2
		dpP0.X = -dLength
		dpP0.Y = 0
		dpP1.X = -dLength
		dpP1.Y = modStructures.udtSetting.WaistbandWidth * 2
		AddLineBP(dpP0, dpP1)
		' Last fills glEHandle0 with the most recently added entity, which is the left edge just
		' drawn. The tag must follow that AddLineBP directly, or a later line would be tagged
		' instead.
		bReturnVal = gActiveCAD.Last(glEHandle0)
		If bReturnVal = True Then Call SetDoNotCopyXData(glEHandle0)

		dpP0.X = 0
		dpP0.Y = modStructures.udtSetting.WaistbandWidth * 2
		dpP1.X = 0
		dpP1.Y = 0
		AddLineBP(dpP0, dpP1)
		dpP0.X = 0
		dpP0.Y = 0
		dpP1.X = -dLength
		dpP1.Y = 0
		AddLineBP(dpP0, dpP1)
		dpP0.X = -dLength
		dpP0.Y = modStructures.udtSetting.WaistbandWidth * 2
		dpP1.X = 0
		dpP1.Y = modStructures.udtSetting.WaistbandWidth * 2
		AddLineBP(dpP0, dpP1)

		' AddSeams runs only after all four edges exist. With SeamAll at zero or below no seam
		' call is made at all.
		If modStructures.udtSetting.SeamAll > 0 Then AddSeams(modLayerConstants.layWaistband, modLayerConstants.colWaistband, False)

		' The label sits 4 units in from the left end and half a unit below the top edge. DrawText
		' receives no text argument, so the piece name is set in gsPieceName just before the call.
		dpP0.X = -(dLength - 4)
		dpP0.Y = modStructures.udtSetting.WaistbandWidth * 2 - 0.5
		modLIBGlobals.gsPieceName = "Ribbing Waistband"
		modText.DrawText(dpP0, modLayerConstants.layWaistband)

		' The placement point depends on garment type and style text; for example, garment 14 with
		' "Jeans" and a waistband width of 1.25 gives Y = gdSideseam + 7.5. For a garment type not
		' listed, dpP0 still holds the label point when SeparatePieces is called.
		Select Case modLIBGlobals.giGarmentType
			Case 14
				Select Case modStructures.udtStyleText.LStyle
					Case "Yoked", "Tiered"
						dpP0.X = 0
						dpP0.Y = modStructures.udtSetting.SkirtFinLength + 7
					Case "Skirt", "Straight", "Gathered", "Gored"
						dpP0.X = 0
						dpP0.Y = modStructures.udtSetting.SkirtFinLength + (modStructures.udtSetting.WaistbandWidth * 4)
					Case "Jeans"
						dpP0.X = 0
						dpP0.Y = modLIBGlobals.gdSideseam + (modStructures.udtSetting.WaistbandWidth * 6)
					Case Else
						dpP0.X = 0
						dpP0.Y = modLIBGlobals.gdSideseam + (modStructures.udtSetting.WaistbandWidth * 2)
				End Select
			Case 5, 6
				Select Case modStructures.udtStyleText.LStyle
					Case "Jeans"
						dpP0.X = 0
						dpP0.Y = modLIBGlobals.gdSideseam + (modStructures.udtSetting.WaistbandWidth * 6)
					Case Else
						dpP0.X = 0
						dpP0.Y = modLIBGlobals.gdSideseam + (modStructures.udtSetting.WaistbandWidth * 2)
				End Select
			Case 8
				dpP0.X = 0
				dpP0.Y = modStructures.udtSetting.SkirtFinLength + (modStructures.udtSetting.WaistbandWidth * 4)
		End Select
		Call SeparatePieces(modLayerConstants.layWaistband, dpP0)

	End Sub


	''' <summary>
	''' Draws a straight full-circumference waistband. The finished waist (front + back) × 2 runs
	''' left from X = 0, FExtension lengthens the right end and BExtension the left end. Notches,
	''' belt-loop diamonds and CF or CB lines then depend on garment type and closure. With front 7,
	''' back 8 and BExtension 2, the bottom edge runs from 0 to -32.
	''' </summary>
	Friend Sub PantWaistband()

		gActiveCAD.SetLayer(-1, modLayerConstants.layWaistband)
		gActiveCAD.SetColor(-1, modLayerConstants.colWaistband)

		' This call must come before any drawing, since every edge below uses FExtension and
		' BExtension.
		WaistbandExtensions(FExtension, BExtension)

		dpP0.X = FExtension
		dpP0.Y = 0
		dpP1.X = -(BExtension + ((gdFWaistLength + gdBWaistLength) * 2))
		dpP1.Y = 0
		AddLineBP(dpP0, dpP1)
		' Tags the bottom edge, the first entity of this piece.
		bReturnVal = gActiveCAD.Last(glEHandle0)
		If bReturnVal = True Then Call SetDoNotCopyXData(glEHandle0)

		dpP0.X = -(BExtension + ((gdFWaistLength + gdBWaistLength) * 2))
		dpP0.Y = modStructures.udtSetting.WaistbandWidth * 2
		dpP1.X = FExtension
		dpP1.Y = modStructures.udtSetting.WaistbandWidth * 2
		AddLineBP(dpP0, dpP1)

		' The fold marking runs halfway up the doubled height, at Y = WaistbandWidth, across the
		' full extended length.
		dpP0.X = -(BExtension + ((gdFWaistLength + gdBWaistLength) * 2))
		dpP0.Y = modStructures.udtSetting.WaistbandWidth
		dpP1.X = FExtension
		dpP1.Y = modStructures.udtSetting.WaistbandWidth
		DrawMarkings(dpP0, dpP1)

		Select Case modLIBGlobals.giGarmentType
			Case 1
				' SKIRTS
				' Pattern is cut on the fold - no CF being drawn
				' Draw uniform waistband for now

				FExtension = 0

				' Draw waistband
				dpP0.X = -gdBWaistLength
				dpP0.Y = 0
				dpP1.X = -gdBWaistLength
				dpP1.Y = 0.25
				DrawNotch(dpP0, dpP1)
				' The second short notch mirrors the first about the midpoint -(front + back).
				' With front 7 and back 8 the notches fall at -8 and -22, symmetric about -15.
				dpP0.X = -(((gdFWaistLength + gdBWaistLength) * 2) - gdBWaistLength)
				dpP0.Y = 0
				dpP1.X = -(((gdFWaistLength + gdBWaistLength) * 2) - gdBWaistLength)
				dpP1.Y = 0.25
				DrawNotch(dpP0, dpP1)
				' This notch spans the full band height at the midpoint of the finished length.
				dpP0.X = -(gdFWaistLength + gdBWaistLength)
				dpP0.Y = 0
				dpP1.X = -(gdFWaistLength + gdBWaistLength)
				dpP1.Y = modStructures.udtSetting.WaistbandWidth * 2
				DrawNotch(dpP0, dpP1)
				' In this branch the right end closes at X = 0 with no extension, and the CB text
				' is placed just inside it on the upper half.
				dpP0.X = 0
				dpP0.Y = modStructures.udtSetting.WaistbandWidth * 2
				dpP1.X = 0
				dpP1.Y = 0
				AddLineBP(dpP0, dpP1)

				dpP0.X = -0.125
				dpP0.Y = modStructures.udtSetting.WaistbandWidth + 0.25
				DrawCBText(dpP0)

				' The CB line marks the end of the finished length at -(front + back) × 2, while
				' the outline edge is drawn BExtension further left.
				dpP0.X = -((gdFWaistLength + gdBWaistLength) * 2)
				dpP0.Y = 0
				dpP1.X = -((gdFWaistLength + gdBWaistLength) * 2)
				dpP1.Y = modStructures.udtSetting.WaistbandWidth * 2
				DrawCB(dpP0, dpP1)

				dpP0.X = -(BExtension + ((gdFWaistLength + gdBWaistLength) * 2))
				dpP0.Y = 0
				dpP1.X = -(BExtension + ((gdFWaistLength + gdBWaistLength) * 2))
				dpP1.Y = modStructures.udtSetting.WaistbandWidth * 2
				AddLineBP(dpP0, dpP1)

			Case Else '################################ PANTS ##################################################################
				' The closure code decides where the short notches go. The wrap-front and
				' back-zipper cases measure them from the back waist length, and the fly cases
				' measure them from the front waist length.
				Select Case modStructures.udtStyle.LClosure
					Case 0 ' wrap front
						dpP0.X = -gdBWaistLength
						dpP0.Y = 0
						dpP1.X = -gdBWaistLength
						dpP1.Y = 0.25
						DrawNotch(dpP0, dpP1)
						' Belt-loop diamonds sit on the fold line at Y = WaistbandWidth. The first
						' reuses the notch X; the next lies halfway to X = 0 and the last half a
						' back length beyond the notch. With back 8 the diamonds land at -8, -4
						' and -12.
						If udtStyle.BeltLoops = True Then
							dpP0.Y = modStructures.udtSetting.WaistbandWidth
							DrawDiamondMarking(dpP0)
							dpP0.X = -gdBWaistLength / 2
							dpP0.Y = modStructures.udtSetting.WaistbandWidth
							DrawDiamondMarking(dpP0)
							dpP0.X = -(gdBWaistLength + gdBWaistLength / 2)
							dpP0.Y = modStructures.udtSetting.WaistbandWidth
							DrawDiamondMarking(dpP0)
						End If
						' This notch and its diamonds mirror the first group about the midpoint.
						' With front 7 and back 8 the notch is at -22 and the diamonds at -22, -26
						' and -18.
						dpP0.X = -(((gdFWaistLength + gdBWaistLength) * 2) - gdBWaistLength)
						dpP0.Y = 0
						dpP1.X = -(((gdFWaistLength + gdBWaistLength) * 2) - gdBWaistLength)
						dpP1.Y = 0.25
						DrawNotch(dpP0, dpP1)
						If udtStyle.BeltLoops = True Then
							dpP0.Y = modStructures.udtSetting.WaistbandWidth
							DrawDiamondMarking(dpP0)
							dpP0.X = -(((gdFWaistLength + gdBWaistLength) * 2) - gdBWaistLength / 2)
							dpP0.Y = modStructures.udtSetting.WaistbandWidth
							DrawDiamondMarking(dpP0)
							dpP0.X = -(((gdFWaistLength + gdBWaistLength) * 2) - (gdBWaistLength + gdBWaistLength / 2))
							dpP0.Y = modStructures.udtSetting.WaistbandWidth
							DrawDiamondMarking(dpP0)
						End If
						dpP0.X = -(gdFWaistLength + gdBWaistLength)
						dpP0.Y = 0
						dpP1.X = -(gdFWaistLength + gdBWaistLength)
						dpP1.Y = modStructures.udtSetting.WaistbandWidth * 2
						DrawNotch(dpP0, dpP1)
						' One diamond on the midpoint notch. Together with the two groups of three
						' this gives seven, and BeltLoops divides its strip into seven loops.
						If udtStyle.BeltLoops = True Then
							dpP0.X = -(gdFWaistLength + gdBWaistLength)
							dpP0.Y = modStructures.udtSetting.WaistbandWidth
							DrawDiamondMarking(dpP0)
						End If
						' Both ends close the outline with plain edges, at X = 0 and at the full
						' finished length.
						dpP0.X = 0
						dpP0.Y = modStructures.udtSetting.WaistbandWidth * 2
						dpP1.X = 0
						dpP1.Y = 0
						AddLineBP(dpP0, dpP1)

						dpP0.X = -(((gdFWaistLength + gdBWaistLength) * 2))
						dpP0.Y = 0
						dpP1.X = -(((gdFWaistLength + gdBWaistLength) * 2))
						dpP1.Y = modStructures.udtSetting.WaistbandWidth * 2
						AddLineBP(dpP0, dpP1)

					' Fly closures: the right end closes at FExtension, while CF lines mark X = 0
					' and the far end of the finished length, each with its own label.
					Case 1, 2  ' zipper, button fly
						dpP0.X = -gdFWaistLength
						dpP0.Y = 0
						dpP1.X = -gdFWaistLength
						dpP1.Y = 0.25
						DrawNotch(dpP0, dpP1)
						If udtStyle.BeltLoops = True Then
							dpP0.Y = modStructures.udtSetting.WaistbandWidth
							DrawDiamondMarking(dpP0)
							dpP0.X = -gdFWaistLength / 2
							dpP0.Y = modStructures.udtSetting.WaistbandWidth
							DrawDiamondMarking(dpP0)
							dpP0.X = -(gdFWaistLength + gdFWaistLength / 2)
							dpP0.Y = modStructures.udtSetting.WaistbandWidth
							DrawDiamondMarking(dpP0)
						End If
						dpP0.X = -(((gdFWaistLength + gdBWaistLength) * 2) - gdFWaistLength)
						dpP0.Y = 0
						dpP1.X = -(((gdFWaistLength + gdBWaistLength) * 2) - gdFWaistLength)
						dpP1.Y = 0.25
						DrawNotch(dpP0, dpP1)
						If udtStyle.BeltLoops = True Then
							dpP0.Y = modStructures.udtSetting.WaistbandWidth
							DrawDiamondMarking(dpP0)
							dpP0.X = -(((gdFWaistLength + gdBWaistLength) * 2) - gdFWaistLength / 2)
							dpP0.Y = modStructures.udtSetting.WaistbandWidth
							DrawDiamondMarking(dpP0)
							dpP0.X = -(((gdFWaistLength + gdBWaistLength) * 2) - (gdFWaistLength + gdFWaistLength / 2))
							dpP0.Y = modStructures.udtSetting.WaistbandWidth
							DrawDiamondMarking(dpP0)
						End If
						dpP0.X = -(gdFWaistLength + gdBWaistLength)
						dpP0.Y = 0
						dpP1.X = -(gdFWaistLength + gdBWaistLength)
						dpP1.Y = modStructures.udtSetting.WaistbandWidth * 2
						DrawNotch(dpP0, dpP1)
						If udtStyle.BeltLoops = True Then
							dpP0.X = -(gdFWaistLength + gdBWaistLength)
							dpP0.Y = modStructures.udtSetting.WaistbandWidth
							DrawDiamondMarking(dpP0)
						End If
						' The outline's right edge sits at FExtension, and the CF line drawn next
						' stays at X = 0 inside it.
						dpP0.X = FExtension
						dpP0.Y = modStructures.udtSetting.WaistbandWidth * 2
						dpP1.X = FExtension
						dpP1.Y = 0
						AddLineBP(dpP0, dpP1)

						dpP0.X = 0
						dpP0.Y = modStructures.udtSetting.WaistbandWidth * 2
						dpP1.X = 0
						dpP1.Y = 0
						DrawCF(dpP0, dpP1)

						' The CF text is offset 0.125 to the inside of the CF line at X = 0.
						dpP0.X = -0.125
						dpP0.Y = 0.125
						DrawCFText(dpP0)

						dpP0.X = -(((gdFWaistLength + gdBWaistLength) * 2) + BExtension)
						dpP0.Y = 0
						dpP1.X = -(((gdFWaistLength + gdBWaistLength) * 2) + BExtension)
						dpP1.Y = modStructures.udtSetting.WaistbandWidth * 2
						AddLineBP(dpP0, dpP1)

						dpP0.X = -(((gdFWaistLength + gdBWaistLength) * 2))
						dpP0.Y = 0
						dpP1.X = -(((gdFWaistLength + gdBWaistLength) * 2))
						dpP1.Y = modStructures.udtSetting.WaistbandWidth * 2
						DrawCF(dpP0, dpP1)

						' dpP0.X still holds the far CF position, so adding 0.125 puts the text
						' just inside that line.
						dpP0.X = dpP0.X + 0.125
						dpP0.Y = 0.125
						DrawCFText(dpP0)

					' This case closes the far end with a plain edge at the finished length, with
					' no BExtension and no CF line there.
					Case 3
						dpP0.X = -gdFWaistLength
						dpP0.Y = 0
						dpP1.X = -gdFWaistLength
						dpP1.Y = 0.25
						DrawNotch(dpP0, dpP1)
						If udtStyle.BeltLoops = True Then
							dpP0.Y = modStructures.udtSetting.WaistbandWidth
							DrawDiamondMarking(dpP0)
							dpP0.X = -gdFWaistLength / 2
							dpP0.Y = modStructures.udtSetting.WaistbandWidth
							DrawDiamondMarking(dpP0)
							dpP0.X = -(gdFWaistLength + gdFWaistLength / 2)
							dpP0.Y = modStructures.udtSetting.WaistbandWidth
							DrawDiamondMarking(dpP0)
						End If
						dpP0.X = -(((gdFWaistLength + gdBWaistLength) * 2) - gdFWaistLength)
						dpP0.Y = 0
						dpP1.X = -(((gdFWaistLength + gdBWaistLength) * 2) - gdFWaistLength)
						dpP1.Y = 0.25
						DrawNotch(dpP0, dpP1)
						If udtStyle.BeltLoops = True Then
							dpP0.Y = modStructures.udtSetting.WaistbandWidth
							DrawDiamondMarking(dpP0)
							dpP0.X = -(((gdFWaistLength + gdBWaistLength) * 2) - gdFWaistLength / 2)
							dpP0.Y = modStructures.udtSetting.WaistbandWidth
							DrawDiamondMarking(dpP0)
							dpP0.X = -(((gdFWaistLength + gdBWaistLength) * 2) - (gdFWaistLength + gdFWaistLength / 2))
							dpP0.Y = modStructures.udtSetting.WaistbandWidth
							DrawDiamondMarking(dpP0)
						End If
						dpP0.X = -(gdFWaistLength + gdBWaistLength)
						dpP0.Y = 0
						dpP1.X = -(gdFWaistLength + gdBWaistLength)
						dpP1.Y = modStructures.udtSetting.WaistbandWidth * 2
						DrawNotch(dpP0, dpP1)
						If udtStyle.BeltLoops = True Then
							dpP0.X = -(gdFWaistLength + gdBWaistLength)
							dpP0.Y = modStructures.udtSetting.WaistbandWidth
							DrawDiamondMarking(dpP0)
						End If
						dpP0.X = FExtension
						dpP0.Y = modStructures.udtSetting.WaistbandWidth * 2
						dpP1.X = FExtension
						dpP1.Y = 0
						AddLineBP(dpP0, dpP1)

						dpP0.X = 0
						dpP0.Y = modStructures.udtSetting.WaistbandWidth * 2
						dpP1.X = 0
						dpP1.Y = 0
						DrawCF(dpP0, dpP1)

						dpP0.X = -0.125
						dpP0.Y = 0.125
						DrawCFText(dpP0)

						dpP0.X = -(((gdFWaistLength + gdBWaistLength) * 2))
						dpP0.Y = 0
						dpP1.X = -(((gdFWaistLength + gdBWaistLength) * 2))
						dpP1.Y = modStructures.udtSetting.WaistbandWidth * 2
						AddLineBP(dpP0, dpP1)

					' Back opening: the notches are measured from the back length, the right end
					' is plain at 0, and the left edge sits BExtension beyond the CB line.
					Case 4	' back zipper, buttons
						dpP0.X = -gdBWaistLength
						dpP0.Y = 0
						dpP1.X = -gdBWaistLength
						dpP1.Y = 0.25
						DrawNotch(dpP0, dpP1)
						If udtStyle.BeltLoops = True Then
							dpP0.Y = modStructures.udtSetting.WaistbandWidth
							DrawDiamondMarking(dpP0)
							dpP0.X = -gdBWaistLength / 2
							dpP0.Y = modStructures.udtSetting.WaistbandWidth
							DrawDiamondMarking(dpP0)
							dpP0.X = -(gdBWaistLength + gdBWaistLength / 2)
							dpP0.Y = modStructures.udtSetting.WaistbandWidth
							DrawDiamondMarking(dpP0)
						End If
						dpP0.X = -(((gdFWaistLength + gdBWaistLength) * 2) - gdBWaistLength)
						dpP0.Y = 0
						dpP1.X = -(((gdFWaistLength + gdBWaistLength) * 2) - gdBWaistLength)
						dpP1.Y = 0.25
						DrawNotch(dpP0, dpP1)
						If udtStyle.BeltLoops = True Then
							dpP0.Y = modStructures.udtSetting.WaistbandWidth
							DrawDiamondMarking(dpP0)
							dpP0.X = -(((gdFWaistLength + gdBWaistLength) * 2) - gdBWaistLength / 2)
							dpP0.Y = modStructures.udtSetting.WaistbandWidth
							DrawDiamondMarking(dpP0)
							dpP0.X = -(((gdFWaistLength + gdBWaistLength) * 2) - (gdBWaistLength + gdBWaistLength / 2))
							dpP0.Y = modStructures.udtSetting.WaistbandWidth
							DrawDiamondMarking(dpP0)
						End If
						dpP0.X = -(gdFWaistLength + gdBWaistLength)
						dpP0.Y = 0
						dpP1.X = -(gdFWaistLength + gdBWaistLength)
						dpP1.Y = modStructures.udtSetting.WaistbandWidth * 2
						DrawNotch(dpP0, dpP1)
						If udtStyle.BeltLoops = True Then
							dpP0.X = -(gdFWaistLength + gdBWaistLength)
							dpP0.Y = modStructures.udtSetting.WaistbandWidth
							DrawDiamondMarking(dpP0)
						End If
						dpP0.X = 0
						dpP0.Y = modStructures.udtSetting.WaistbandWidth * 2
						dpP1.X = 0
						dpP1.Y = 0
						AddLineBP(dpP0, dpP1)

						dpP0.X = -(BExtension + ((gdFWaistLength + gdBWaistLength) * 2))
						dpP0.Y = 0
						dpP1.X = -(BExtension + ((gdFWaistLength + gdBWaistLength) * 2))
						dpP1.Y = modStructures.udtSetting.WaistbandWidth * 2
						AddLineBP(dpP0, dpP1)

						dpP0.X = -(((gdFWaistLength + gdBWaistLength) * 2))
						dpP0.Y = 0
						dpP1.X = -(((gdFWaistLength + gdBWaistLength) * 2))
						dpP1.Y = modStructures.udtSetting.WaistbandWidth * 2
						DrawCB(dpP0, dpP1)

						dpP0.X = -0.125
						dpP0.Y = modStructures.udtSetting.WaistbandWidth + 0.25
						DrawCBText(dpP0)

					' This closure draws its CF line SeamAll beyond both long edges, from -SeamAll
					' up to twice the width plus SeamAll.
					Case Else ' straight zipper
						dpP0.X = -gdFWaistLength
						dpP0.Y = 0
						dpP1.X = -gdFWaistLength
						dpP1.Y = 0.25
						DrawNotch(dpP0, dpP1)
						If udtStyle.BeltLoops = True Then
							dpP0.Y = modStructures.udtSetting.WaistbandWidth
							DrawDiamondMarking(dpP0)
							dpP0.X = -gdFWaistLength / 2
							dpP0.Y = modStructures.udtSetting.WaistbandWidth
							DrawDiamondMarking(dpP0)
							dpP0.X = -(gdFWaistLength + gdFWaistLength / 2)
							dpP0.Y = modStructures.udtSetting.WaistbandWidth
							DrawDiamondMarking(dpP0)
						End If
						dpP0.X = -(((gdFWaistLength + gdBWaistLength) * 2) - gdBWaistLength)
						dpP0.Y = 0
						dpP1.X = -(((gdFWaistLength + gdBWaistLength) * 2) - gdBWaistLength)
						dpP1.Y = 0.25
						DrawNotch(dpP0, dpP1)
						If udtStyle.BeltLoops = True Then
							dpP0.Y = modStructures.udtSetting.WaistbandWidth
							DrawDiamondMarking(dpP0)
							dpP0.X = -(((gdFWaistLength + gdBWaistLength) * 2) - gdFWaistLength / 2)
							dpP0.Y = modStructures.udtSetting.WaistbandWidth
							DrawDiamondMarking(dpP0)
							dpP0.X = -(((gdFWaistLength + gdBWaistLength) * 2) - (gdFWaistLength + gdFWaistLength / 2))
							dpP0.Y = modStructures.udtSetting.WaistbandWidth
							DrawDiamondMarking(dpP0)
						End If
						dpP0.X = -(gdFWaistLength + gdBWaistLength)
						dpP0.Y = 0
						dpP1.X = -(gdFWaistLength + gdBWaistLength)
						dpP1.Y = modStructures.udtSetting.WaistbandWidth * 2
						DrawNotch(dpP0, dpP1)
						If udtStyle.BeltLoops = True Then
							dpP0.X = -(gdFWaistLength + gdBWaistLength)
							dpP0.Y = modStructures.udtSetting.WaistbandWidth
							DrawDiamondMarking(dpP0)
						End If
						dpP0.X = FExtension
						dpP0.Y = modStructures.udtSetting.WaistbandWidth * 2
						dpP1.X = FExtension
						dpP1.Y = 0
						AddLineBP(dpP0, dpP1)

						' The CF line runs through the seam allowance on both sides, so its length
						' is twice the waistband width plus 2 × SeamAll.
						dpP0.X = 0
						dpP0.Y = modStructures.udtSetting.WaistbandWidth * 2 + modStructures.udtSetting.SeamAll
						dpP1.X = 0
						dpP1.Y = (-modStructures.udtSetting.SeamAll)
						DrawCF(dpP0, dpP1)

						dpP0.X = -0.125
						dpP0.Y = 0.125
						DrawCFText(dpP0)

						dpP0.X = -(((gdFWaistLength + gdBWaistLength) * 2))
						dpP0.Y = 0
						dpP1.X = -(((gdFWaistLength + gdBWaistLength) * 2))
						dpP1.Y = modStructures.udtSetting.WaistbandWidth * 2
						AddLineBP(dpP0, dpP1)

				End Select

				'############################  End Of Pants ################################################################################
		End Select

		' Seams are added once, after whichever branch finished the outline.
		If modStructures.udtSetting.SeamAll > 0 Then AddSeams(modLayerConstants.layWaistband, modLayerConstants.colWaistband, False)

		' The label goes 4 units left of the origin, on the fold line.
		dpP0.X = -4
		dpP0.Y = modStructures.udtSetting.WaistbandWidth
		modLIBGlobals.gsPieceName = "Waistband"
		modText.DrawText(dpP0, modLayerConstants.layWaistband)

		' The placement depends on garment type and style; for example, garment 8 "Circle" with
		' CircleType 3 and FinLength 30 gives (40, 37). Garment types 5 and 7 are empty cases, and
		' any unlisted type also leaves dpP0 at the label point (-4, WaistbandWidth).
		Select Case modLIBGlobals.giGarmentType
			Case 1
				Select Case modStructures.udtStyleText.UStyle
					Case "Fitting Skirt"
						dpP0.X = 0
						dpP0.Y = modStructures.udtSetting.SkirtFinLength + 7
					Case "Fitting Pants"
						dpP0.X = 0
						dpP0.Y = modLIBGlobals.gdSideseam + 7
				End Select
			Case 6
				Select Case modStructures.udtStyleText.LStyle
					Case "Tap Shorts"
						dpP0.X = 0
						dpP0.Y = 15
					Case Else
						dpP0.X = 0
						dpP0.Y = modLIBGlobals.gdSideseam + 7
				End Select

			' The upper style text is tested first; the lower style decides only when the upper
			' style matches none of the pants names.
			Case 14
				Select Case modStructures.udtStyleText.UStyle
					Case "Jeans"
						dpP0.X = 0
						dpP0.Y = modLIBGlobals.gdSideseam + 5
					Case "Classic Pants", "Skort", "Culottes"
						dpP0.X = 0
						dpP0.Y = modLIBGlobals.gdSideseam + 3
					Case Else
						Select Case modStructures.udtStyleText.LStyle
							Case "Yoked", "Tiered"
								dpP0.X = 0
								dpP0.Y = modStructures.udtSetting.SkirtFinLength + 7
							Case "Circle"
								dpP0.X = 5
								dpP0.Y = modStructures.udtSetting.SkirtFinLength
							Case "Handkerchief"
								dpP0.X = 5
								dpP0.Y = 3
							Case Else
								dpP0.X = 0
								dpP0.Y = modStructures.udtSetting.SkirtFinLength + 3
						End Select
				End Select
			Case 8
				Select Case modStructures.udtStyleText.LStyle
					Case "Puzzle"
						dpP0.X = 0
						dpP0.Y = modStructures.udtSetting.SkirtFinLength + 15
					Case "Handkerchief"
						dpP0.X = modStructures.udtSetting.SkirtFinLength
						dpP0.Y = 5
					Case "Tiered", "Chevron", "Asymmetrical"
						dpP0.X = 0
						dpP0.Y = modStructures.udtSetting.SkirtFinLength + 12
					Case "Yoked"
						dpP0.X = 0
						dpP0.Y = modStructures.udtSetting.SkirtFinLength + 8
					Case "Knife Pleats"
						' The X here is front plus three backs; with front 7 and back 8 that is 7
						' + 24 = 31.
						dpP0.X = (gdFWaistLength + (gdBWaistLength * 3))
						dpP0.Y = modStructures.udtSetting.SkirtFinLength + 7
					Case "Circle"
						Select Case modStructures.udtStyle.CircleType
							Case 3
								dpP0.X = modStructures.udtSetting.FinLength + 10
								dpP0.Y = modStructures.udtSetting.FinLength + 7
							Case 4
								dpP0.X = modStructures.udtSetting.FinLength + 20
								dpP0.Y = modStructures.udtSetting.FinLength + 7
							Case Else
								dpP0.X = modStructures.udtSetting.FinLength + 5
								dpP0.Y = modStructures.udtSetting.FinLength + 7
						End Select
					Case Else
						dpP0.X = 0
						dpP0.Y = modStructures.udtSetting.SkirtFinLength + 7
				End Select
			Case 4
				dpP0.X = 0
				dpP0.Y = -(modStructures.udtSetting.FinLength + 6)
			Case 5
			Case 7
		End Select
		Call SeparatePieces(modLayerConstants.layWaistband, dpP0)

		' Belt loops are drawn on their own layer after the waistband has been passed to
		' SeparatePieces.
		If modStructures.udtStyle.BeltLoops = True Then Call BeltLoops()

	End Sub


	''' <summary>
	''' Draws a band of front + back length, not doubled, with a square left end and a rounded right
	''' end. With front 7, back 8, BExtension 0 and FExtension 1.5, the bottom edge runs from 1.5 to
	''' -15.
	''' </summary>
	Friend Sub CurvedWaistband()

		gActiveCAD.SetLayer(-1, modLayerConstants.layWaistband)
		gActiveCAD.SetColor(-1, modLayerConstants.colWaistband)

		WaistbandExtensions(FExtension, BExtension)

		' The bottom edge is drawn first and is the one tagged below.
		dpP0.X = FExtension
		dpP0.Y = 0
		dpP1.X = -(BExtension + (gdFWaistLength + gdBWaistLength))
		dpP1.Y = 0
		AddLineBP(dpP0, dpP1)
		bReturnVal = gActiveCAD.Last(glEHandle0)
		If bReturnVal = True Then Call SetDoNotCopyXData(glEHandle0)

		dpP0.X = -(BExtension + (gdFWaistLength + gdBWaistLength))
		dpP0.Y = 0
		dpP1.X = -(BExtension + (gdFWaistLength + gdBWaistLength))
		dpP1.Y = modStructures.udtSetting.WaistbandWidth * 2
		AddLineBP(dpP0, dpP1)

		dpP0.X = -(BExtension + (gdFWaistLength + gdBWaistLength))
		dpP0.Y = modStructures.udtSetting.WaistbandWidth * 2
		' The top edge stops one unit short of FExtension so that it meets the end of the arc
		' drawn next.
		dpP1.X = FExtension - 1
		dpP1.Y = modStructures.udtSetting.WaistbandWidth * 2
		AddLineBP(dpP0, dpP1)

		' This three-point arc takes the place of a straight right edge. It runs from the
		' bottom-right corner through (FExtension, WaistbandWidth) to the top edge's end; with
		' width 1.25 and FExtension 1.5 it runs (1.5, 0) → (1.5, 1.25) → (0.5, 2.5).
		dpP0.X = FExtension
		dpP0.Y = 0
		dpP1.X = FExtension
		dpP1.Y = modStructures.udtSetting.WaistbandWidth
		dpP2.X = FExtension - 1
		dpP2.Y = modStructures.udtSetting.WaistbandWidth * 2
		AddArcBP(dpP0, dpP1, dpP2)

		If modStructures.udtSetting.SeamAll > 0 Then AddSeams(modLayerConstants.layWaistband, modLayerConstants.colWaistband, False)

		dpP0.X = -4
		dpP0.Y = modStructures.udtSetting.WaistbandWidth
		modLIBGlobals.gsPieceName = "Waistband"
		modText.DrawText(dpP0, modLayerConstants.layWaistband)

		' Garment types 5 and 7, and any unlisted type, leave dpP0 at the label point (-4,
		' WaistbandWidth) when SeparatePieces is called.
		Select Case modLIBGlobals.giGarmentType
			Case 6
				dpP0.X = 0
				dpP0.Y = modLIBGlobals.gdSideseam + 5
			Case 14
				Select Case modStructures.udtStyleText.UStyle
					Case "Classic Pants", "Jeans", "Skort"
						dpP0.X = 0
						dpP0.Y = modLIBGlobals.gdSideseam + 7
					Case Else
						dpP0.X = 0
						dpP0.Y = modStructures.udtSetting.SkirtFinLength + 7
				End Select
			Case 8
				Select Case modStructures.udtStyleText.LStyle
					Case "Handkerchief"
						dpP0.X = modStructures.udtSetting.SkirtFinLength
						dpP0.Y = 5
					Case "Tiered", "Chevron"
						dpP0.X = 0
						dpP0.Y = modStructures.udtSetting.SkirtFinLength + 12
					Case "Yoked"
						dpP0.X = 0
						dpP0.Y = modStructures.udtSetting.SkirtFinLength + 8
					Case "Knife Pleats"
						dpP0.X = 27
						dpP0.Y = modStructures.udtSetting.SkirtFinLength + 5
					Case Else
						dpP0.X = 0
						dpP0.Y = modStructures.udtSetting.SkirtFinLength + 5
				End Select
			Case 4
				dpP0.X = 0
				dpP0.Y = -(modStructures.udtSetting.FinLength + 6)
			Case 5
			Case 7
		End Select
		Call SeparatePieces(modLayerConstants.layWaistband, dpP0)

	End Sub


	''' <summary>
	''' Draws a shaped band whose bottom edge is a three-point arc from Pa at the FExtension end,
	''' through Pc at -(front + back), to Pb at the far end including BExtension. The top edge is a
	''' second arc through (Pc.X, WaistbandWidth) joining the end points P0 and P1. Notches and CF
	''' or CB marks are then located along the bottom arc according to the closure text.
	''' </summary>
	Friend Sub ContouredWaistband()

		gActiveCAD.SetLayer(-1, modLayerConstants.layWaistband)
		gActiveCAD.SetColor(-1, modLayerConstants.colWaistband)

		WaistbandExtensions(FExtension, BExtension)

		' Waistband in contoured fronts with shaped front yoke - create baseline
		Dim Pa, Pb, Pc As modStructures.Point2d
		' When all three drops are positive, the arc ends rise to Y = 1 and the bottom edge dips
		' to Pc at Y = 0. Otherwise they sit at Y = -1 and the edge bows upward. Both branches
		' build the end edges the same way.
		If modStructures.udtSetting.CfDrop > 0 And modStructures.udtSetting.CbDrop > 0 And modStructures.udtSetting.SsDrop > 0 Then
			Pa.X = FExtension
			Pa.Y = 1
			Pc.X = -(gdFWaistLength + gdBWaistLength)
			Pc.Y = 0
			Pb.X = -(BExtension + ((gdFWaistLength + gdBWaistLength) * 2))
			Pb.Y = 1

			AddArcBP(Pa, Pc, Pb)

			' P0 starts as the LocatePtArc result for one waistband width from Pa and is then
			' replaced by LinePt from Pa with -gdRAngle. The left end repeats this from Pb with
			' +gdRAngle, so the two end edges mirror each other.
			LocatePtArc(Pa, Pc, Pb, modStructures.udtSetting.WaistbandWidth, P0)
			LinePt(Pa, P0, modStructures.udtSetting.WaistbandWidth, -gdRAngle, P0)
			AddLineBP(Pa, P0)

			LocatePtArc(Pb, Pc, Pa, modStructures.udtSetting.WaistbandWidth, P1)
			LinePt(Pb, P1, modStructures.udtSetting.WaistbandWidth, gdRAngle, P1)
			AddLineBP(Pb, P1)
		Else
			Pa.X = FExtension
			Pa.Y = -1
			Pc.X = -(gdFWaistLength + gdBWaistLength)
			Pc.Y = 0
			Pb.X = -(BExtension + ((gdFWaistLength + gdBWaistLength) * 2))
			Pb.Y = -1

			AddArcBP(Pa, Pc, Pb)

			LocatePtArc(Pa, Pc, Pb, modStructures.udtSetting.WaistbandWidth, P0)
			LinePt(Pa, P0, modStructures.udtSetting.WaistbandWidth, -gdRAngle, P0)
			AddLineBP(Pa, P0)

			LocatePtArc(Pb, Pc, Pa, modStructures.udtSetting.WaistbandWidth, P1)
			LinePt(Pb, P1, modStructures.udtSetting.WaistbandWidth, gdRAngle, P1)
			AddLineBP(Pb, P1)
		End If

		' The top arc passes over the middle of the bottom arc at height WaistbandWidth and ends
		' at P0 and P1, closing the outline.
		P2.X = Pc.X
		P2.Y = modStructures.udtSetting.WaistbandWidth
		AddArcBP(P0, P2, P1)

		' The handle taken here belongs to the top arc, the entity added last.
		bReturnVal = gActiveCAD.Last(glEHandle0)
		If bReturnVal = True Then Call SetDoNotCopyXData(glEHandle0)

		' The notch distances depend on the closure text. The distance from Pa includes FExtension
		' where the front is extended, and the distance from Pb includes BExtension in the cases
		' that extend the back. Closure text not listed draws no notches and no CF or CB marks.
		Select Case modStructures.udtStyleText.LClosure
			Case "No Closure"
				LocatePtArc(Pa, Pc, Pb, gdFWaistLength + FExtension, dpP0)
				dpP1.X = dpP0.X
				dpP1.Y = dpP0.Y + 0.25
				DrawNotch(dpP0, dpP1)
				LocatePtArc(Pb, Pc, Pa, gdBWaistLength, dpP0)
				dpP1.X = dpP0.X
				dpP1.Y = dpP0.Y + 0.25
				DrawNotch(dpP0, dpP1)
				' This is a full-height notch. At Pc the band is only WaistbandWidth tall, because
				' the top arc passes through (Pc.X, WaistbandWidth).
				dpP0.X = -(gdFWaistLength + gdBWaistLength)
				dpP0.Y = 0
				dpP1.X = -(gdFWaistLength + gdBWaistLength)
				dpP1.Y = modStructures.udtSetting.WaistbandWidth
				DrawNotch(dpP0, dpP1)

			Case "Button Front", "Wrap Front"
				LocatePtArc(Pa, Pc, Pb, gdFWaistLength + FExtension, dpP0)
				dpP1.X = dpP0.X
				dpP1.Y = dpP0.Y + 0.25
				DrawNotch(dpP0, dpP1)
				LocatePtArc(Pb, Pc, Pa, gdBWaistLength + BExtension, dpP0)
				dpP1.X = dpP0.X
				dpP1.Y = dpP0.Y + 0.25
				DrawNotch(dpP0, dpP1)
				dpP0.X = -(gdFWaistLength + gdBWaistLength)
				dpP0.Y = 0
				dpP1.X = -(gdFWaistLength + gdBWaistLength)
				dpP1.Y = modStructures.udtSetting.WaistbandWidth
				DrawNotch(dpP0, dpP1)

				' LocatePtArc writes its result back into Pa, so Pa becomes the CF point on the
				' arc. Every later use of Pa in this case sees the new point.
				LocatePtArc(Pa, Pc, Pb, FExtension, Pa)
				dpP1.X = Pa.X
				dpP1.Y = Pa.Y + 1
				' The CF line rises one unit from the arc point, with its label halfway up.
				DrawCF(Pa, dpP1)
				dpP0.X = Pa.X
				dpP0.Y = Pa.Y + 0.5
				DrawCFText(dpP0)

				' Pb is overwritten the same way and becomes the CB point. The label drawn after
				' it is the CB text.
				LocatePtArc(Pb, Pc, Pa, BExtension, Pb)
				dpP1.X = Pb.X
				dpP1.Y = Pb.Y + 1
				DrawCB(Pb, dpP1)
				dpP0.X = Pb.X
				dpP0.Y = Pb.Y + 0.5
				DrawCBText(dpP0)

			Case "Front Zipper", "Zipper Fly", "Button Fly"
				LocatePtArc(Pa, Pc, Pb, gdFWaistLength + FExtension, dpP0)
				dpP1.X = dpP0.X
				dpP1.Y = dpP0.Y + 0.25
				DrawNotch(dpP0, dpP1)
				LocatePtArc(Pb, Pc, Pa, gdBWaistLength, dpP0)
				dpP1.X = dpP0.X
				dpP1.Y = dpP0.Y + 0.25
				DrawNotch(dpP0, dpP1)
				dpP0.X = -(gdFWaistLength + gdBWaistLength)
				dpP0.Y = 0
				dpP1.X = -(gdFWaistLength + gdBWaistLength)
				dpP1.Y = modStructures.udtSetting.WaistbandWidth
				DrawNotch(dpP0, dpP1)

				LocatePtArc(Pa, Pc, Pb, FExtension, Pa)
				dpP1.X = Pa.X
				dpP1.Y = Pa.Y + 1
				DrawCF(Pa, dpP1)
				dpP0.X = Pa.X
				dpP0.Y = Pa.Y + 0.5
				DrawCFText(dpP0)

			Case "Back Zipper"
				LocatePtArc(Pa, Pc, Pb, gdFWaistLength, dpP0)
				dpP1.X = dpP0.X
				dpP1.Y = dpP0.Y + 0.25
				DrawNotch(dpP0, dpP1)
				LocatePtArc(Pb, Pc, Pa, gdBWaistLength + BExtension, dpP0)
				dpP1.X = dpP0.X
				dpP1.Y = dpP0.Y + 0.25
				DrawNotch(dpP0, dpP1)
				dpP0.X = -(gdFWaistLength + gdBWaistLength)
				dpP0.Y = 0
				dpP1.X = -(gdFWaistLength + gdBWaistLength)
				dpP1.Y = modStructures.udtSetting.WaistbandWidth
				DrawNotch(dpP0, dpP1)

				LocatePtArc(Pb, Pc, Pa, BExtension, Pb)
				dpP1.X = Pb.X
				dpP1.Y = Pb.Y + 1
				DrawCB(Pb, dpP1)
				dpP0.X = Pb.X
				dpP0.Y = Pb.Y + 0.5
				DrawCBText(dpP0)

			' This case swaps the distances: the back length is measured from the Pa end and the
			' front length from the Pb end. The opening is labelled "Sideseam", with the text
			' rotated by gdRAngle in place of CF text.
			Case "Side Zipper"
				LocatePtArc(Pa, Pc, Pb, gdBWaistLength + FExtension, dpP0)
				dpP1.X = dpP0.X
				dpP1.Y = dpP0.Y + 0.25
				DrawNotch(dpP0, dpP1)
				LocatePtArc(Pb, Pc, Pa, gdFWaistLength, dpP0)
				dpP1.X = dpP0.X
				dpP1.Y = dpP0.Y + 0.25
				DrawNotch(dpP0, dpP1)
				' Pc itself is the base of the middle notch here, which is the same point (-(front
				' + back), 0) used in the other cases.
				dpP1.X = Pc.X
				dpP1.Y = modStructures.udtSetting.WaistbandWidth
				DrawNotch(Pc, dpP1)

				LocatePtArc(Pa, Pc, Pb, FExtension, Pa)
				dpP1.X = Pa.X
				dpP1.Y = Pa.Y + 1
				DrawCF(Pa, dpP1)
				dpP0.X = Pa.X
				dpP0.Y = Pa.Y + 0.5
				modLIBGlobals.gsPieceName = "Sideseam"
				DrawTextToAngle(dpP0, gdRAngle)
		End Select
		If modStructures.udtSetting.SeamAll > 0 Then AddSeams(modLayerConstants.layWaistband, modLayerConstants.colWaistband, False)

		' The label sits just right of the middle, a quarter unit below the top arc's peak height.
		dpP0.X = Pc.X + 0.5
		dpP0.Y = modStructures.udtSetting.WaistbandWidth - 0.25
		modLIBGlobals.gsPieceName = "Waistband"
		modText.DrawText(dpP0, modLayerConstants.layWaistband)

		' Garment types 5 and 7, and any unlisted type, leave dpP0 at the label point near the
		' middle of the band.
		Select Case modLIBGlobals.giGarmentType
			Case 6
				dpP0.X = 0
				dpP0.Y = modLIBGlobals.gdSideseam + 5

			Case 14
				Select Case modStructures.udtStyleText.UStyle
					Case "Classic Pants", "Jeans", "Skort"
						dpP0.X = 0
						dpP0.Y = modLIBGlobals.gdSideseam + 7
					Case Else
						dpP0.X = 0
						dpP0.Y = modStructures.udtSetting.SkirtFinLength + 7
				End Select

			Case 8
				Select Case modStructures.udtStyleText.LStyle
					Case "Handkerchief"
						dpP0.X = modStructures.udtSetting.SkirtFinLength
						dpP0.Y = 5
					Case "Tiered", "Chevron"
						dpP0.X = 0
						dpP0.Y = modStructures.udtSetting.SkirtFinLength + 12
					Case "Yoked"
						dpP0.X = 0
						dpP0.Y = modStructures.udtSetting.SkirtFinLength + 8
					Case "Knife Pleats"
						dpP0.X = 27
						dpP0.Y = modStructures.udtSetting.SkirtFinLength + 5
					Case "Puzzle"
						dpP0.X = 0
						dpP0.Y = modStructures.udtSetting.SkirtFinLength + 15
					Case Else
						dpP0.X = 0
						dpP0.Y = modStructures.udtSetting.SkirtFinLength + 5
				End Select
			Case 4
				dpP0.X = 0
				dpP0.Y = -(modStructures.udtSetting.FinLength + 6)
			Case 5
			Case 7
		End Select
		Call SeparatePieces(modLayerConstants.layWaistband, dpP0)

		If modStructures.udtStyle.BeltLoops = True Then Call BeltLoops()

	End Sub


	''' <summary>
	''' Draws a fly extension on the fly-front layer, starting at the given CF waist point. With
	''' CfWaistPt at (0,0) it runs (0,0) → (1.5,0), down to (1.5,-6), then curves through (0.25,-7)
	''' to (0,-7), where a circle marking is placed. CfWaistPt is a structure passed ByVal, so the
	''' caller's point is unchanged. No seams, label or SeparatePieces call are added here.
	''' </summary>
	Friend Sub SkirtCutOnFlyFront(ByVal CfWaistPt As modStructures.Point2d)

		Dim dOverlap, dLen As Double

		dOverlap = 1.5

		gActiveCAD.SetLayer(-1, modLayerConstants.layFlyFront)
		gActiveCAD.SetColor(-1, modLayerConstants.colLFront)

		' The straight outer edge stops one unit above dLen so the arc can turn back to the CF
		' line.
		dLen = 7
		dpP1.X = CfWaistPt.X + dOverlap
		dpP1.Y = CfWaistPt.Y
		AddLineBP(CfWaistPt, dpP1)
		dpP0.X = CfWaistPt.X + dOverlap
		dpP0.Y = CfWaistPt.Y
		dpP1.X = CfWaistPt.X + dOverlap
		dpP1.Y = CfWaistPt.Y - (dLen - 1)
		AddLineBP(dpP0, dpP1)

		dpP0.X = CfWaistPt.X + dOverlap
		dpP0.Y = CfWaistPt.Y - (dLen - 1)
		dpP1.X = CfWaistPt.X + 0.25
		dpP1.Y = CfWaistPt.Y - dLen
		dpP2.X = CfWaistPt.X
		dpP2.Y = CfWaistPt.Y - dLen
		AddArcBP(dpP0, dpP1, dpP2)

		' dpP2 still holds the arc's end point, so the circle marks the bottom of the fly outline.
		CircleMarking(dpP2)

	End Sub


	''' <summary>
	''' Draws a fly piece left of the origin on the upper fly layer, with a depth chosen from the
	''' lower style. It then adds seams with the True flag, flips the layer vertically, labels the
	''' piece and passes it to SeparatePieces.
	''' </summary>
	Friend Sub FlyFront()

		Dim dOverlap, dLen As Double

		dOverlap = 1.5

		gActiveCAD.SetLayer(-1, modLayerConstants.layFlyFrontU)
		gActiveCAD.SetColor(-1, modLayerConstants.colUSFront)

		' The depth depends on the style: "Jeans" uses crotch depth less one, so a crotch depth of
		' 10 gives 9. The other named styles use 7 or 6, and all other styles use 8.
		Select Case modStructures.udtStyleText.LStyle
			Case "Jeans"
				dLen = modLIBGlobals.gdCrotchDepth - 1
			Case "Classic Jeans"
				dLen = 7
			Case "Hip Huggers"
				dLen = 6
			Case Else
				dLen = 8
		End Select
		dpP0.X = 0
		dpP0.Y = 0
		dpP1.X = -dOverlap
		dpP1.Y = 0
		AddLineBP(dpP0, dpP1)
		' The outer edge stops 2 units above the bottom so the curve can sweep in; with dLen 8 it
		' ends at (-1.5, -6).
		dpP0.X = -dOverlap
		dpP0.Y = -(dLen - 2)
		dpP1.X = -dOverlap
		dpP1.Y = 0
		AddLineBP(dpP0, dpP1)
		dpP0.X = 0
		dpP0.Y = -dLen
		dpP1.X = 0
		dpP1.Y = 0
		AddLineBP(dpP0, dpP1)
		' dpP0 is (0, -dLen) here, so the circle marks the bottom of the straight CF edge.
		CircleMarking(dpP0)
		' The curve runs from the outer edge's end through (-0.25, -(dLen - 0.1)) to (0, -dLen),
		' closing the outline. With dLen 8 that is (-1.5, -6) → (-0.25, -7.9) → (0, -8).
		dpP0.X = -dOverlap
		dpP0.Y = -(dLen - 2)
		dpP1.X = -0.25
		dpP1.Y = -(dLen - 0.1)
		dpP2.X = 0
		dpP2.Y = -dLen
		AddArcBP(dpP0, dpP1, dpP2)
		dpP0.X = -dOverlap
		dpP0.Y = 0
		dpP1.X = -dOverlap
		dpP1.Y = 0
		AddLineBP(dpP0, dpP1)
		dpP0.X = 0
		dpP0.Y = -dLen
		dpP1.X = 0
		dpP1.Y = -dLen
		AddLineBP(dpP0, dpP1)

		' The flip follows the seams, and the label is drawn only after the flip.
		If modStructures.udtSetting.SeamAll > 0 Then AddSeams(modLayerConstants.layFlyFrontU, modLayerConstants.colUSFront, True)

		FlipSelectedVertical(modLayerConstants.layFlyFrontU)
		dpP0.X = -1
		dpP0.Y = -1
		modLIBGlobals.gsPieceName = "Fly"
		modText.DrawText(dpP0, modLayerConstants.layFlyFrontU)

		' "Boxers" uses the fly depth as its Y. Garment types not listed leave dpP0 at the label
		' point (-1, -1).
		Select Case modLIBGlobals.giGarmentType
			Case 5, 6
				Select Case modStructures.udtStyleText.LStyle
					Case "Boxers"
						dpP0.X = 8
						dpP0.Y = dLen
					Case Else
						dpP0.X = 4
						dpP0.Y = modLIBGlobals.gdSideseam
				End Select
			Case 14
				dpP0.X = 6
				dpP0.Y = modLIBGlobals.gdSideseam
			Case 8
				dpP0.X = 4
				dpP0.Y = modStructures.udtSetting.SkirtFinLength
		End Select
		SeparatePieces(modLayerConstants.layFlyFrontU, dpP0)

	End Sub



	''' <summary>
	''' Draws the front elastic waistband. Its length comes from the garment type and LWaist, and
	''' its outline from the closure code. The routine then, for some garment types and styles,
	''' draws a separate back band through ElasticBackWaistband.
	''' </summary>
	Friend Sub ElasticWaistband()

		Dim dLen, dWidth As Double

		gActiveCAD.SetLayer(-1, modLayerConstants.layWaistband)
		gActiveCAD.SetColor(-1, modLayerConstants.colWaistband)

		' When LWaist is 7, WaistbandExtensions is skipped and only BExtension is set, to 0.
		If modStructures.udtStyle.LWaist <> 7 Then
			WaistbandExtensions(FExtension, BExtension)
		Else
			BExtension = 0
		End If

		' dLen is the front length for type 5, and for types 6, 8 and 14 when LWaist is 4 or 7;
		' otherwise it is (front + back) × 2. With front 7 and back 8 that is 7 or 30. Type 7
		' leaves dLen at its default of 0.
		Select Case modLIBGlobals.giGarmentType
			Case 5
				dLen = gdFWaistLength
				dWidth = 2
			Case 6, 8, 14
				Select Case modStructures.udtStyle.LWaist
					Case 4, 7	' Centre Back, normal waist
						dLen = gdFWaistLength
					Case Else	' Both sides
						dLen = (gdFWaistLength + gdBWaistLength) * 2
				End Select
			Case 7
		End Select

		Select Case modLIBGlobals.giGarmentType
			Case 5
				' Type 5 uses a fixed height of 2 rather than twice the waistband width.
				dpP0.X = -dLen
				dpP0.Y = 0
				dpP1.X = -dLen
				dpP1.Y = dWidth
				AddLineBP(dpP0, dpP1)
				' This CF line runs through the seam allowance at X = 0, while the long edges
				' continue to FExtension.
				dpP0.X = 0
				dpP0.Y = dWidth + modStructures.udtSetting.SeamAll
				dpP1.X = 0
				dpP1.Y = (-modStructures.udtSetting.SeamAll)
				DrawCF(dpP0, dpP1)
				dpP0.X = FExtension
				dpP0.Y = 0
				dpP1.X = -dLen
				dpP1.Y = 0
				AddLineBP(dpP0, dpP1)
				dpP0.X = -dLen
				dpP0.Y = dWidth
				dpP1.X = FExtension
				dpP1.Y = dWidth
				AddLineBP(dpP0, dpP1)

			' Types 6 and 14 share their outlines by closure code. Closure codes not listed draw
			' no outline for these types.
			Case 6, 14
				Select Case modStructures.udtStyle.LClosure
					Case 0 ' Wrap Front
						dpP0.X = -dLen
						dpP0.Y = 0
						dpP1.X = -dLen
						dpP1.Y = modStructures.udtSetting.WaistbandWidth * 2
						AddLineBP(dpP0, dpP1)
						dpP0.X = 0
						dpP0.Y = modStructures.udtSetting.WaistbandWidth * 2
						dpP1.X = 0
						dpP1.Y = 0
						AddLineBP(dpP0, dpP1)
						dpP0.X = FExtension
						dpP0.Y = 0
						dpP1.X = -dLen
						dpP1.Y = 0
						AddLineBP(dpP0, dpP1)
						dpP0.X = -dLen
						dpP0.Y = modStructures.udtSetting.WaistbandWidth * 2
						dpP1.X = FExtension
						dpP1.Y = modStructures.udtSetting.WaistbandWidth * 2
						AddLineBP(dpP0, dpP1)

					' Back zipper: the CB line is at -dLen, the outline extends to -(dLen +
					' BExtension), and the right end is plain at 0.
					Case 4 ' back zipper, buttons

						dpP0.X = -dLen
						dpP0.Y = 0
						dpP1.X = -dLen
						dpP1.Y = modStructures.udtSetting.WaistbandWidth * 2
						DrawCB(dpP0, dpP1)

						dpP0.X = -(dLen + BExtension)
						dpP0.Y = 0
						dpP1.X = -(dLen + BExtension)
						dpP1.Y = modStructures.udtSetting.WaistbandWidth * 2
						AddLineBP(dpP0, dpP1)

						dpP0.X = 0
						dpP0.Y = modStructures.udtSetting.WaistbandWidth * 2
						dpP1.X = 0
						dpP1.Y = 0
						AddLineBP(dpP0, dpP1)

						dpP0.X = 0
						dpP0.Y = 0
						dpP1.X = -(dLen + BExtension)
						dpP1.Y = 0
						AddLineBP(dpP0, dpP1)
						dpP0.X = -(dLen + BExtension)
						dpP0.Y = modStructures.udtSetting.WaistbandWidth * 2
						dpP1.X = 0
						dpP1.Y = modStructures.udtSetting.WaistbandWidth * 2
						AddLineBP(dpP0, dpP1)

					' Side zipper: the left end is extended by FExtension, not BExtension, with
					' the CB line at -dLen inside the outline.
					Case 5 ' side zipper
						dpP0.X = -dLen
						dpP0.Y = 0
						dpP1.X = -dLen
						dpP1.Y = modStructures.udtSetting.WaistbandWidth * 2
						DrawCB(dpP0, dpP1)

						dpP0.X = 0
						dpP0.Y = modStructures.udtSetting.WaistbandWidth * 2
						dpP1.X = 0
						dpP1.Y = 0
						AddLineBP(dpP0, dpP1)
						dpP0.X = 0
						dpP0.Y = 0
						dpP1.X = -(dLen + FExtension)
						dpP1.Y = 0
						AddLineBP(dpP0, dpP1)
						dpP0.X = -(dLen + FExtension)
						dpP0.Y = modStructures.udtSetting.WaistbandWidth * 2
						dpP1.X = 0
						dpP1.Y = modStructures.udtSetting.WaistbandWidth * 2
						AddLineBP(dpP0, dpP1)
						dpP0.X = -(dLen + FExtension)
						dpP0.Y = 0
						dpP1.X = -(dLen + FExtension)
						dpP1.Y = modStructures.udtSetting.WaistbandWidth * 2
						AddLineBP(dpP0, dpP1)

					' Centre-back closures: the outline runs from -dLen to FExtension, with a CF
					' line at X = 0 inside the right end.
					Case 3, 9, 10 ' center back

						dpP0.X = -dLen
						dpP0.Y = 0
						dpP1.X = -dLen
						dpP1.Y = modStructures.udtSetting.WaistbandWidth * 2
						AddLineBP(dpP0, dpP1)
						dpP0.X = 0
						dpP0.Y = modStructures.udtSetting.WaistbandWidth * 2
						dpP1.X = 0
						dpP1.Y = 0
						DrawCF(dpP0, dpP1)
						dpP0.X = FExtension
						dpP0.Y = 0
						dpP1.X = -dLen
						dpP1.Y = 0
						AddLineBP(dpP0, dpP1)
						dpP0.X = -dLen
						dpP0.Y = modStructures.udtSetting.WaistbandWidth * 2
						dpP1.X = FExtension
						dpP1.Y = modStructures.udtSetting.WaistbandWidth * 2
						AddLineBP(dpP0, dpP1)
						dpP0.X = FExtension
						dpP0.Y = modStructures.udtSetting.WaistbandWidth * 2
						dpP1.X = FExtension
						dpP1.Y = 0
						AddLineBP(dpP0, dpP1)
				End Select

			' For type 8, the wrap-front and back-zipper cases draw their CF line through the seam
			' allowance and tag it with SetMirrorLineXData.
			Case 8
				Select Case modStructures.udtStyle.LClosure
					Case 0 ' wrap front
						dpP0.X = -dLen
						dpP0.Y = 0
						dpP1.X = -dLen
						dpP1.Y = modStructures.udtSetting.WaistbandWidth * 2
						AddLineBP(dpP0, dpP1)

						dpP0.X = 0
						dpP0.Y = modStructures.udtSetting.WaistbandWidth * 2 + modStructures.udtSetting.SeamAll
						dpP1.X = 0
						dpP1.Y = (-modStructures.udtSetting.SeamAll)
						DrawCF(dpP0, dpP1)

						' Last picks up the CF entity that DrawCF has just added.
						bReturnVal = gActiveCAD.Last(glEHandle0)
						If bReturnVal = True Then Call SetMirrorLineXData(glEHandle0)

						dpP0.X = FExtension
						dpP0.Y = 0
						dpP1.X = -dLen
						dpP1.Y = 0
						AddLineBP(dpP0, dpP1)
						dpP0.X = -dLen
						dpP0.Y = modStructures.udtSetting.WaistbandWidth * 2
						dpP1.X = FExtension
						dpP1.Y = modStructures.udtSetting.WaistbandWidth * 2
						AddLineBP(dpP0, dpP1)

					Case 4 ' back zipper, buttons
						dpP0.X = -(dLen + BExtension)
						dpP0.Y = 0
						dpP1.X = -(dLen + BExtension)
						dpP1.Y = modStructures.udtSetting.WaistbandWidth * 2
						AddLineBP(dpP0, dpP1)

						dpP0.X = 0
						dpP0.Y = modStructures.udtSetting.WaistbandWidth * 2 + modStructures.udtSetting.SeamAll
						dpP1.X = 0
						dpP1.Y = (-modStructures.udtSetting.SeamAll)
						DrawCF(dpP0, dpP1)

						bReturnVal = gActiveCAD.Last(glEHandle0)
						If bReturnVal = True Then Call SetMirrorLineXData(glEHandle0)

						dpP0.X = 0
						dpP0.Y = 0
						dpP1.X = -(dLen + BExtension)
						dpP1.Y = 0
						AddLineBP(dpP0, dpP1)
						dpP0.X = -(dLen + BExtension)
						dpP0.Y = modStructures.udtSetting.WaistbandWidth * 2
						dpP1.X = 0
						dpP1.Y = modStructures.udtSetting.WaistbandWidth * 2
						AddLineBP(dpP0, dpP1)

					Case 5 ' side zipper
						dpP0.X = 0
						dpP0.Y = modStructures.udtSetting.WaistbandWidth * 2
						dpP1.X = 0
						dpP1.Y = 0
						AddLineBP(dpP0, dpP1)
						dpP0.X = 0
						dpP0.Y = 0
						dpP1.X = -(dLen + FExtension)
						dpP1.Y = 0
						AddLineBP(dpP0, dpP1)
						dpP0.X = -(dLen + FExtension)
						dpP0.Y = modStructures.udtSetting.WaistbandWidth * 2
						dpP1.X = 0
						dpP1.Y = modStructures.udtSetting.WaistbandWidth * 2
						AddLineBP(dpP0, dpP1)
						dpP0.X = -(dLen + FExtension)
						dpP0.Y = 0
						dpP1.X = -(dLen + FExtension)
						dpP1.Y = modStructures.udtSetting.WaistbandWidth * 2
						AddLineBP(dpP0, dpP1)

					' Any other closure draws the same outline as the centre-back case above, with
					' the CF line at X = 0 and the right edge at FExtension.
					Case Else
						dpP0.X = -dLen
						dpP0.Y = 0
						dpP1.X = -dLen
						dpP1.Y = modStructures.udtSetting.WaistbandWidth * 2
						AddLineBP(dpP0, dpP1)
						dpP0.X = 0
						dpP0.Y = modStructures.udtSetting.WaistbandWidth * 2
						dpP1.X = 0
						dpP1.Y = 0
						DrawCF(dpP0, dpP1)
						dpP0.X = FExtension
						dpP0.Y = 0
						dpP1.X = -dLen
						dpP1.Y = 0
						AddLineBP(dpP0, dpP1)
						dpP0.X = -dLen
						dpP0.Y = modStructures.udtSetting.WaistbandWidth * 2
						dpP1.X = FExtension
						dpP1.Y = modStructures.udtSetting.WaistbandWidth * 2
						AddLineBP(dpP0, dpP1)
						dpP0.X = FExtension
						dpP0.Y = modStructures.udtSetting.WaistbandWidth * 2
						dpP1.X = FExtension
						dpP1.Y = 0
						AddLineBP(dpP0, dpP1)
				End Select

			Case 7
		End Select

		If modStructures.udtSetting.SeamAll > 0 Then AddSeams(modLayerConstants.layWaistband, modLayerConstants.colWaistband, False)

		' The label starts one unit in from the left end of dLen and a quarter below the top; with
		' dLen 30 and width 1.25 it sits at (-29, 2.25).
		dpP0.X = -(dLen - 1)
		dpP0.Y = (modStructures.udtSetting.WaistbandWidth * 2) - 0.25
		modLIBGlobals.gsPieceName = "Waistband"
		modText.DrawText(dpP0, modLayerConstants.layWaistband)

		' For type 6 the back-band decision comes first. ElasticBackWaistband rewrites dpP0 and
		' the active layer, so the front placement point is set after it returns and
		' SeparatePieces names the front layer explicitly. The "Culottes" test reads the
		' SleeveCuff text.
		Select Case modLIBGlobals.giGarmentType
			Case 6
				Select Case modStructures.udtStyleText.SleeveCuff
					Case "Culottes"
						If modStructures.udtStyle.LWaist = 4 Or modStructures.udtStyle.LWaist = 7 Then Call ElasticBackWaistband()
					Case Else
						If modStructures.udtStyleText.LDarts <> "Princess" Then Call ElasticBackWaistband()
				End Select
				dpP0.X = 0
				dpP0.Y = modLIBGlobals.gdSideseam + 5
				Call SeparatePieces(modLayerConstants.layWaistband, dpP0)

			' For type 14 the front is placed first, and the back band follows unless LWaist is 3.
			Case 14
				Select Case modStructures.udtStyleText.UStyle
					Case "Classic Pants", "Jeans", "Skort", "Culottes"
						dpP0.X = 0
						dpP0.Y = modLIBGlobals.gdSideseam + 3
					Case Else
						dpP0.X = 0
						dpP0.Y = modStructures.udtSetting.SkirtFinLength + 5
				End Select
				Call SeparatePieces(modLayerConstants.layWaistband, dpP0)
				If modStructures.udtStyle.LWaist <> 3 Then Call ElasticBackWaistband()

			' Type 8 chooses its placement from the lower style alone.
			Case 8
				Select Case modStructures.udtStyleText.LStyle
					Case "Yoked"
						dpP0.X = 0
						dpP0.Y = modStructures.udtSetting.SkirtFinLength + 8
					Case "Tiered"
						dpP0.X = 0
						dpP0.Y = modStructures.udtSetting.SkirtFinLength + 12
					Case Else
						dpP0.X = 0
						dpP0.Y = modStructures.udtSetting.SkirtFinLength + 5
				End Select
				Call SeparatePieces(modLayerConstants.layWaistband, dpP0)
				' For type 8 a back band is drawn only for the listed styles, and only when LWaist
				' is not 3. Types 5 and 7 get neither a placement nor a back band here.
				Select Case modStructures.udtStyleText.LStyle
					Case "Classic", "Pleated", "Yoked", "A-Line", "Inset Panel", "Gored"
						If modStructures.udtStyle.LWaist <> 3 Then Call ElasticBackWaistband()
				End Select

		End Select

	End Sub

	' used for the sailor suit pattern...
	Friend Sub SailorWaistband(ByVal dFWaistLen As Double, ByVal dFSideWaistLen As Double)

		' Draws two separate pieces, both 2 × WaistbandWidth high and both from X = 0 leftwards on
		' separate layers: a front band 2 × dFWaistLen long and a side band dFSideWaistLen long.
		' With dFWaistLen 4 the front band spans -8 to 0.
		Dim dWidth As Double

		gActiveCAD.SetLayer(-1, modLayerConstants.layWaistband)
		gActiveCAD.SetColor(-1, modLayerConstants.colWaistband)
		dWidth = modStructures.udtSetting.WaistbandWidth * 2

		dpP0.X = -(dFWaistLen * 2)
		dpP0.Y = 0
		dpP1.X = -(dFWaistLen * 2)
		dpP1.Y = dWidth
		AddLineBP(dpP0, dpP1)
		' Tags the left edge of the front piece; the side piece gets no tag.
		bReturnVal = gActiveCAD.Last(glEHandle0)
		If bReturnVal = True Then Call SetDoNotCopyXData(glEHandle0)

		dpP0.X = 0
		dpP0.Y = dWidth
		dpP1.X = 0
		dpP1.Y = 0
		AddLineBP(dpP0, dpP1)
		dpP0.X = 0
		dpP0.Y = 0
		dpP1.X = -(dFWaistLen * 2)
		dpP1.Y = 0
		AddLineBP(dpP0, dpP1)
		dpP0.X = -(dFWaistLen * 2)
		dpP0.Y = dWidth
		dpP1.X = 0
		dpP1.Y = dWidth
		AddLineBP(dpP0, dpP1)

		If modStructures.udtSetting.SeamAll > 0 Then AddSeams(modLayerConstants.layWaistband, modLayerConstants.colWaistband, False)

		' The front label sits at 1.5 × dFWaistLen from the origin, -6 for dFWaistLen 4, one unit
		' below the top edge.
		dpP0.X = -(dFWaistLen * 1.5)
		dpP0.Y = dWidth - 1
		modLIBGlobals.gsPieceName = "Front Waistband"
		modText.DrawText(dpP0, modLayerConstants.layWaistband)

		' The layer is switched before the side piece, so its lines, seams and placement apply to
		' layFrontU and not to the front band.
		gActiveCAD.SetLayer(-1, modLayerConstants.layFrontU)
		gActiveCAD.SetColor(-1, modLayerConstants.colUCFront)

		dpP0.X = -dFSideWaistLen
		dpP0.Y = 0
		dpP1.X = -dFSideWaistLen
		dpP1.Y = dWidth
		AddLineBP(dpP0, dpP1)
		dpP0.X = 0
		dpP0.Y = dWidth
		dpP1.X = 0
		dpP1.Y = 0
		AddLineBP(dpP0, dpP1)

		dpP0.X = 0
		dpP0.Y = 0
		dpP1.X = -dFSideWaistLen
		dpP1.Y = 0
		AddLineBP(dpP0, dpP1)
		dpP0.X = -dFSideWaistLen
		dpP0.Y = dWidth
		dpP1.X = 0
		dpP1.Y = dWidth
		AddLineBP(dpP0, dpP1)

		If modStructures.udtSetting.SeamAll > 0 Then AddSeams(modLayerConstants.layFrontU, modLayerConstants.colUCFront, False)

		dpP0.X = -(dFSideWaistLen - 3)
		dpP0.Y = dWidth - 1
		modLIBGlobals.gsPieceName = "Side Waistband"
		modText.DrawText(dpP0, modLayerConstants.layFrontU)

		' Both pieces start at the origin and overlap until each layer is passed to SeparatePieces
		' with a different X, 2 and -10.
		dpP0.X = 2
		dpP0.Y = modLIBGlobals.gdSideseam + 5
		Call SeparatePieces(modLayerConstants.layWaistband, dpP0)
		dpP0.X = -10
		dpP0.Y = modLIBGlobals.gdSideseam + 5
		Call SeparatePieces(modLayerConstants.layFrontU, dpP0)

	End Sub


	''' <summary>
	''' Draws the back band on the back waistband layer. With closure 4 it covers back + BExtension,
	''' with a CB line at -back; otherwise it is a plain band twice the back length. With back 8 and
	''' BExtension 2 the first spans -10 to 0 with CB at -8, and the second spans -16 to 0.
	''' </summary>
	Friend Sub SailorBackWaistband()

		Dim dWidth As Double

		gActiveCAD.SetLayer(-1, modLayerConstants.layBWaistband)
		gActiveCAD.SetColor(-1, modLayerConstants.colBWaistband)

		' Calculate back extensions
		WaistbandExtensions(FExtension, BExtension)

		' The band height is twice the waistband width, matching the other straight bands.
		dWidth = modStructures.udtSetting.WaistbandWidth * 2

		Select Case modStructures.udtStyle.LClosure
			Case 4 ' back zipper

				dpP0.X = -(gdBWaistLength + BExtension)
				dpP0.Y = 0
				dpP1.X = -(gdBWaistLength + BExtension)
				dpP1.Y = dWidth
				AddLineBP(dpP0, dpP1)
				' Tags the left edge, the first entity of the piece.
				bReturnVal = gActiveCAD.Last(glEHandle0)
				If bReturnVal = True Then Call SetDoNotCopyXData(glEHandle0)

				dpP0.X = -gdBWaistLength
				dpP0.Y = 0
				dpP1.X = -gdBWaistLength
				dpP1.Y = dWidth
				DrawCB(dpP0, dpP1)

				dpP0.X = -(gdBWaistLength + BExtension)
				dpP0.Y = dWidth
				dpP1.X = 0
				dpP1.Y = dWidth
				AddLineBP(dpP0, dpP1)
				dpP0.X = 0
				dpP0.Y = 0
				dpP1.X = -(gdBWaistLength + BExtension)
				dpP1.Y = 0
				AddLineBP(dpP0, dpP1)
				dpP0.X = 0
				dpP0.Y = dWidth
				dpP1.X = 0
				dpP1.Y = 0
				AddLineBP(dpP0, dpP1)

			Case Else

				dpP0.X = -(gdBWaistLength * 2)
				dpP0.Y = 0
				dpP1.X = -(gdBWaistLength * 2)
				dpP1.Y = dWidth
				AddLineBP(dpP0, dpP1)
				bReturnVal = gActiveCAD.Last(glEHandle0)
				If bReturnVal = True Then Call SetDoNotCopyXData(glEHandle0)

				dpP0.X = -(gdBWaistLength * 2)
				dpP0.Y = dWidth
				dpP1.X = 0
				dpP1.Y = dWidth
				AddLineBP(dpP0, dpP1)
				dpP0.X = 0
				dpP0.Y = 0
				dpP1.X = -(gdBWaistLength * 2)
				dpP1.Y = 0
				AddLineBP(dpP0, dpP1)
				dpP0.X = 0
				dpP0.Y = dWidth
				dpP1.X = 0
				dpP1.Y = 0
				AddLineBP(dpP0, dpP1)

		End Select

		' Here the label is drawn before the seams, at -(back - 4), one unit below the top edge.
		dpP0.X = -(gdBWaistLength - 4)
		dpP0.Y = dWidth - 1
		modLIBGlobals.gsPieceName = "Back Waistband"
		modText.DrawText(dpP0, modLayerConstants.layBWaistband)

		If modStructures.udtSetting.SeamAll > 0 Then AddSeams(modLayerConstants.layBWaistband, modLayerConstants.colBWaistband, False)

		' The piece is placed gdBodyWidth + 2 to the left, at the same Y offset from gdSideseam
		' that the sailor front pieces use.
		dpP0.X = -(gdBodyWidth + 2)
		dpP0.Y = modLIBGlobals.gdSideseam + 5
		Call SeparatePieces(modLayerConstants.layBWaistband, dpP0)

	End Sub


	''' <summary>
	''' Draws a back elastic band of back-waist length on the back waistband layer; ElasticWaistband
	''' calls it. When LWaist is 4, BExtension is zeroed instead of being computed.
	''' </summary>
	Friend Sub ElasticBackWaistband()

		gActiveCAD.SetLayer(-1, modLayerConstants.layBWaistband)
		gActiveCAD.SetColor(-1, modLayerConstants.colBWaistband)

		' WaistbandExtensions also rewrites the module's FExtension, which later routines may
		' read.
		If modStructures.udtStyle.LWaist <> 4 Then
			WaistbandExtensions(FExtension, BExtension)
		Else ' center back without zipper
			BExtension = 0
		End If

		Select Case modStructures.udtStyle.LClosure
			Case 4 ' back zipper

				' CB
				dpP0.X = -(gdBWaistLength + BExtension)
				dpP0.Y = 0
				dpP1.X = -(gdBWaistLength + BExtension)
				dpP1.Y = modStructures.udtSetting.WaistbandWidth * 2
				AddLineBP(dpP0, dpP1)
				' The CB line at -back runs through the seam allowance, while the outline edge
				' sits BExtension further left.
				dpP0.X = -gdBWaistLength
				dpP0.Y = -modStructures.udtSetting.SeamAll
				dpP1.X = -gdBWaistLength
				dpP1.Y = (modStructures.udtSetting.WaistbandWidth * 2) + modStructures.udtSetting.SeamAll
				DrawCB(dpP0, dpP1)

				dpP0.X = -(gdBWaistLength + BExtension)
				dpP0.Y = modStructures.udtSetting.WaistbandWidth * 2
				dpP1.X = 0
				dpP1.Y = modStructures.udtSetting.WaistbandWidth * 2
				AddLineBP(dpP0, dpP1)
				dpP0.X = 0
				dpP0.Y = 0
				dpP1.X = -(gdBWaistLength + BExtension)
				dpP1.Y = 0
				AddLineBP(dpP0, dpP1)
				dpP0.X = 0
				dpP0.Y = modStructures.udtSetting.WaistbandWidth * 2
				dpP1.X = 0
				dpP1.Y = 0
				AddLineBP(dpP0, dpP1)

			Case Else

				' Without a back zipper the left end is a plain edge for types 6 and 14, and a CB
				' line through the seam allowance, tagged as a mirror line, for type 8.
				Select Case modLIBGlobals.giGarmentType
					Case 6, 14
						dpP0.X = -gdBWaistLength
						dpP0.Y = 0
						dpP1.X = -gdBWaistLength
						dpP1.Y = modStructures.udtSetting.WaistbandWidth * 2
						AddLineBP(dpP0, dpP1)
					Case 8
						dpP0.X = -gdBWaistLength
						dpP0.Y = -modStructures.udtSetting.SeamAll
						dpP1.X = -gdBWaistLength
						dpP1.Y = (modStructures.udtSetting.WaistbandWidth * 2) + modStructures.udtSetting.SeamAll
						DrawCB(dpP0, dpP1)
						bReturnVal = gActiveCAD.Last(glEHandle0)
						If bReturnVal = True Then Call SetMirrorLineXData(glEHandle0)
				End Select

				dpP0.X = -gdBWaistLength
				dpP0.Y = modStructures.udtSetting.WaistbandWidth * 2
				dpP1.X = 0
				dpP1.Y = modStructures.udtSetting.WaistbandWidth * 2
				AddLineBP(dpP0, dpP1)
				dpP0.X = 0
				dpP0.Y = 0
				dpP1.X = -gdBWaistLength
				dpP1.Y = 0
				AddLineBP(dpP0, dpP1)
				dpP0.X = 0
				dpP0.Y = modStructures.udtSetting.WaistbandWidth * 2
				dpP1.X = 0
				dpP1.Y = 0
				AddLineBP(dpP0, dpP1)

		End Select

		' The label sits two units in from the left end and half a unit below the top edge.
		dpP0.X = -(gdBWaistLength - 2)
		dpP0.Y = (modStructures.udtSetting.WaistbandWidth * 2) - 0.5
		modLIBGlobals.gsPieceName = "Waistband"
		modText.DrawText(dpP0, modLayerConstants.layBWaistband)

		If modStructures.udtSetting.SeamAll > 0 Then AddSeams(modLayerConstants.layBWaistband, modLayerConstants.colBWaistband, False)

		' Garment types not listed leave dpP0 at the label point when SeparatePieces is called.
		Select Case modLIBGlobals.giGarmentType
			Case 6
				dpP0.X = -(gdBodyWidth - 3)
				dpP0.Y = modLIBGlobals.gdSideseam + 5
			Case 14
				Select Case modStructures.udtStyleText.UStyle
					Case "Classic Pants", "Jeans", "Skort", "Culottes"
						dpP0.X = -gdBodyWidth
						dpP0.Y = modLIBGlobals.gdSideseam + 3
					Case Else
						dpP0.X = -(gdBodyWidth - 3)
						dpP0.Y = modStructures.udtSetting.SkirtFinLength + 5
				End Select
			Case 8
				Select Case modStructures.udtStyleText.LStyle
					Case "Yoked"
						dpP0.X = -(gdBodyWidth - 3)
						dpP0.Y = modStructures.udtSetting.SkirtFinLength + 8
					Case "Tiered"
						dpP0.X = -(gdBodyWidth - 3)
						dpP0.Y = modStructures.udtSetting.SkirtFinLength + 12
					Case Else
						dpP0.X = -(gdBodyWidth - 3)
						dpP0.Y = modStructures.udtSetting.SkirtFinLength + 5
				End Select
		End Select
		Call SeparatePieces(modLayerConstants.layBWaistband, dpP0)
	End Sub


	''' <summary>
	''' Sets the front and back extensions from the garment type and the closure text, writing them
	''' through the ByRef parameters, which callers fill with the module fields of the same names. A
	''' garment type or closure text that matches no case leaves both values as they were. Types 5
	''' and 7 are empty cases and also change nothing.
	''' </summary>
	Friend Sub WaistbandExtensions(ByRef FExtension As Double, ByRef BExtension As Double)

		' Calculate waistband extensions for various Closures

		Dim dAdd As Double

		' dAdd is 0.25 below a button width of 0.75 and 0.5 at or above it. A "Button Front" with
		' button width 1 gets extensions of 0.5 + 0.5 = 1.0; with width 0.5 it gets 0.25 + 0.25 =
		' 0.5.
		If modStructures.udtSetting.ButtonWidth < 0.75 Then
			dAdd = 0.25
		End If
		If modStructures.udtSetting.ButtonWidth >= 0.75 Then
			dAdd = 0.5
		End If

		' Type 1 uses fixed values, with no front extension and 2 at the back, whatever the
		' closure.
		Select Case modLIBGlobals.giGarmentType
			Case 1
				FExtension = 0
				BExtension = 2
			Case 8
				Select Case modStructures.udtStyleText.LClosure
					Case "No Closure"
						FExtension = 0
						BExtension = 0
					Case "Button Front"
						Select Case modStructures.udtStyle.LWaist
							Case 9
								FExtension = (modStructures.udtSetting.ButtonWidth / 2) + dAdd
								BExtension = (modStructures.udtSetting.ButtonWidth / 2) + dAdd
							Case Else
								FExtension = (modStructures.udtSetting.ButtonWidth / 2) + dAdd
								BExtension = (modStructures.udtSetting.ButtonWidth / 2) + dAdd
						End Select
					Case "Wrap Front"
						' For a wrap front each extension is twice the matching dart position; a
						' front dart position of 3 gives FExtension 6.
						Select Case modStructures.udtStyleText.SkirtWrapShape
							Case "Petal"
								FExtension = modStructures.udtSetting.FDartPosition * 2
								BExtension = modStructures.udtSetting.BDartPosition * 2
							Case Else
								FExtension = modStructures.udtSetting.FDartPosition * 2
								BExtension = modStructures.udtSetting.BDartPosition * 2
						End Select
					Case "Front Zipper", "Side Zipper", "Side Gusset", "Side Button"
						FExtension = 2
						BExtension = 0
					Case "Back Zipper"
						FExtension = 0
						BExtension = 2
					Case "Zipper Fly", "Button Fly"
						FExtension = 1.5
						BExtension = 0
				End Select
			Case 14
				Select Case modStructures.udtStyleText.LClosure
					Case "No Closure"
						FExtension = 0
						BExtension = 0
					Case "Front Zipper", "Front Button"
						FExtension = 1
						BExtension = 0
					Case "Back Zipper", "Back Button"
						FExtension = 0
						BExtension = 1
				End Select
			Case 6
				Select Case modStructures.udtStyleText.LClosure
					Case "No Closure"
						FExtension = 0
						BExtension = 0
					Case "Front Zipper", "Side Zipper", "Side Gusset", "Side Button"
						FExtension = 2
						BExtension = 0
					Case "Back Zipper"
						FExtension = 0
						BExtension = 2
					Case "Zipper Fly", "Button Fly"
						FExtension = 1.5
						BExtension = 0
				End Select

				' This style check runs after the closure check, so "Running Shorts" ends with
				' both extensions at zero whatever the closure.
				Select Case modStructures.udtStyleText.LStyle
					Case "Running Shorts"
						FExtension = 0
						BExtension = 0
				End Select
			' Type 4 extends only the front, by the button-based amount.
			Case 4
				FExtension = (modStructures.udtSetting.ButtonWidth / 2) + dAdd
				BExtension = 0
			Case 5
			Case 7
		End Select

	End Sub


	''' <summary>
	''' Draws a stretch yoke front+back wide and 2 × LYokeDepth tall, with a fold line as its left
	''' edge. It also resets the module's FExtension to 0.
	''' </summary>
	Friend Sub StretchYokeFront()

		Dim dWidth As Double

		gActiveCAD.SetLayer(-1, modLayerConstants.layWaistband)
		gActiveCAD.SetColor(-1, modLayerConstants.colWaistband)

		' The yoke width is front plus back, not doubled, because the yoke is cut on the fold.
		dWidth = gdFWaistLength + gdBWaistLength
		FExtension = 0

		dpP0.X = 0
		dpP0.Y = 0
		dpP1.X = -dWidth
		dpP1.Y = 0
		AddLineBP(dpP0, dpP1)
		dpP0.X = -dWidth
		dpP0.Y = (-modStructures.udtSetting.SeamAll)
		dpP1.X = -dWidth
		dpP1.Y = (modStructures.udtSetting.LYokeDepth * 2) + modStructures.udtSetting.SeamAll
		' The fold line at the left end extends SeamAll beyond the top and bottom edges and is
		' tagged as a mirror line. No separate plain edge is drawn there.
		DrawCF(dpP0, dpP1)
		bReturnVal = gActiveCAD.Last(glEHandle0)
		If bReturnVal = True Then Call SetMirrorLineXData(glEHandle0)

		dpP0.X = -(dWidth - 0.25)
		dpP0.Y = modStructures.udtSetting.LYokeDepth
		' The place-on-fold text sits just inside the fold at half the yoke height, rotated by
		' gdRAngle.
		DrawPlaceOnFoldText(dpP0, gdRAngle)

		dpP0.X = -dWidth
		dpP0.Y = modStructures.udtSetting.LYokeDepth * 2
		dpP1.X = 0
		dpP1.Y = modStructures.udtSetting.LYokeDepth * 2
		AddLineBP(dpP0, dpP1)
		dpP0.X = 0
		dpP0.Y = modStructures.udtSetting.LYokeDepth * 2
		dpP1.X = 0
		dpP1.Y = 0
		AddLineBP(dpP0, dpP1)

		dpP0.X = -(dWidth - 4)
		dpP0.Y = (modStructures.udtSetting.LYokeDepth * 2) - 1
		modLIBGlobals.gsPieceName = "Stretch Yoke"
		modText.DrawText(dpP0, modLayerConstants.layWaistband)

		If modStructures.udtSetting.SeamAll > 0 Then AddSeams(modLayerConstants.layWaistband, modLayerConstants.colWaistband, False)

		' Only types 6 and 8 call SeparatePieces; for any other type the routine ends without it.
		Select Case modLIBGlobals.giGarmentType
			Case 6
				dpP0.X = 0
				dpP0.Y = modLIBGlobals.gdSideseam + 5
				Call SeparatePieces(modLayerConstants.layWaistband, dpP0)
			Case 8
				dpP0.X = 0
				dpP0.Y = modStructures.udtSetting.SkirtFinLength + 5
				Call SeparatePieces(modLayerConstants.layWaistband, dpP0)
		End Select

	End Sub


	''' <summary>
	''' Draws a plain back yoke rectangle, back length by 2 × LYokeDepth, on the back waistband
	''' layer, with label, seams and placement.
	''' </summary>
	Friend Sub StretchYokeBack()

		gActiveCAD.SetLayer(-1, modLayerConstants.layBWaistband)
		gActiveCAD.SetColor(-1, modLayerConstants.colBWaistband)

		dpP0.X = 0
		dpP0.Y = 0
		dpP1.X = -gdBWaistLength
		dpP1.Y = 0
		AddLineBP(dpP0, dpP1)
		dpP0.X = -gdBWaistLength
		dpP0.Y = 0
		dpP1.X = -gdBWaistLength
		dpP1.Y = modStructures.udtSetting.LYokeDepth * 2
		AddLineBP(dpP0, dpP1)
		dpP0.X = -gdBWaistLength
		dpP0.Y = modStructures.udtSetting.LYokeDepth * 2
		dpP1.X = 0
		dpP1.Y = modStructures.udtSetting.LYokeDepth * 2
		AddLineBP(dpP0, dpP1)
		dpP0.X = 0
		dpP0.Y = modStructures.udtSetting.LYokeDepth * 2
		dpP1.X = 0
		dpP1.Y = 0
		AddLineBP(dpP0, dpP1)

		dpP0.X = -(gdBWaistLength - 4)
		dpP0.Y = (modStructures.udtSetting.LYokeDepth * 2) - 1
		modLIBGlobals.gsPieceName = "Yoke Back"
		modText.DrawText(dpP0, modLayerConstants.layBWaistband)

		If modStructures.udtSetting.SeamAll > 0 Then AddSeams(modLayerConstants.layBWaistband, modLayerConstants.colBWaistband, False)

		' For type 6 the X comes from the hip; with HipCir 40 and LYokeDepth 3 it is -(10 + 6) =
		' -16. Types not listed leave dpP0 at the label point.
		Select Case modLIBGlobals.giGarmentType
			Case 6
				dpP0.X = -((modStructures.udtMeas.HipCir / 4) + (modStructures.udtSetting.LYokeDepth * 2))
				dpP0.Y = modLIBGlobals.gdSideseam + 5
			Case 8
				dpP0.X = -(gdBodyWidth - 3)
				dpP0.Y = modStructures.udtSetting.SkirtFinLength + 5
		End Select
		Call SeparatePieces(modLayerConstants.layBWaistband, dpP0)

	End Sub


	''' <summary>
	''' Draws a single strip for all belt loops on the straps layer, then divides it into seven
	''' equal loops with markings.
	''' </summary>
	Friend Sub BeltLoops()

		Dim dLoopX As Double
		Dim dLoopY As Double

		gActiveCAD.SetLayer(-1, modLayerConstants.layStraps)
		gActiveCAD.SetColor(-1, modLayerConstants.colStraps)

		' Each loop is as long as the waistband width plus 0.5 plus two seam allowances. With
		' width 1.25 and SeamAll 0.625 the strip is 2.25 high, each loop is 3 long, and the strip
		' is 21 long.
		dLoopY = 1 + modStructures.udtSetting.SeamAll * 2
		dLoopX = ((modStructures.udtSetting.WaistbandWidth + 0.5 + modStructures.udtSetting.SeamAll * 2) * 7)
		dpP0.X = 0
		dpP0.Y = 0
		dpP1.X = 0
		dpP1.Y = dLoopY
		AddLineBP(dpP0, dpP1)
		bReturnVal = gActiveCAD.Last(glEHandle0)
		If bReturnVal = True Then Call SetDoNotCopyXData(glEHandle0)

		dpP0.X = dLoopX
		dpP0.Y = 0
		dpP1.X = dLoopX
		dpP1.Y = dLoopY
		AddLineBP(dpP0, dpP1)
		dpP0.X = 0
		dpP0.Y = 0
		dpP1.X = dLoopX
		dpP1.Y = 0
		AddLineBP(dpP0, dpP1)
		dpP0.X = 0
		dpP0.Y = (dLoopY)
		dpP1.X = dLoopX
		dpP1.Y = (dLoopY)
		AddLineBP(dpP0, dpP1)

		Dim i As Integer
		Dim dXPos, dWidth As Double

		' Do...Loop While runs the body before testing, so i goes 0 to 5. That gives six markings
		' at 1 to 6 times dWidth, splitting the strip into seven loops; with a length of 21 they
		' fall at 3, 6, ..., 18.
		i = 0
		dWidth = dLoopX / 7
		dXPos = dWidth
		Do
			dpP0.X = dXPos
			dpP0.Y = (dLoopY)
			dpP1.X = dXPos
			dpP1.Y = 0
			DrawMarkings(dpP0, dpP1)
			dXPos = dXPos + dWidth
			i = i + 1
		Loop While (i <= 5)

		' The label starts one unit in, at 60 percent of the strip height.
		dpP0.X = 1
		dpP0.Y = dLoopY * 0.6
		modLIBGlobals.gsPieceName = "Belt Loops"
		modText.DrawText(dpP0, modLayerConstants.layStraps)

		' Types not listed leave dpP0 at the label point when SeparatePieces is called.
		Select Case modLIBGlobals.giGarmentType
			Case 5, 6
				Select Case modStructures.udtStyleText.LStyle
					Case "Dojo Pants"
						dpP0.X = -(gdFWaistLength + gdBWaistLength)
						dpP0.Y = modLIBGlobals.gdSideseam + 8
					Case Else
						dpP0.X = -(gdFWaistLength + gdBWaistLength)
						dpP0.Y = modLIBGlobals.gdSideseam + (modStructures.udtSetting.WaistbandWidth * 5)
				End Select
			Case 8
				dpP0.X = -((gdFWaistLength + gdBWaistLength) * 2)
				dpP0.Y = modStructures.udtSetting.SkirtFinLength + (modStructures.udtSetting.WaistbandWidth * 5)
		End Select
		Call SeparatePieces(modLayerConstants.layStraps, dpP0)

	End Sub


	''' <summary>
	''' Draws a long tie band, waist plus 20 long and 2 units high (dW is 1). It carries a centre
	''' marking, circle markings a quarter waist either side of the centre on both long edges, and a
	''' marking along the middle.
	''' </summary>
	Friend Sub TieWaistband()

		Dim dLen, dW As Double
		Dim dHalfCir As Double

		dW = 1

		gActiveCAD.SetLayer(-1, modLayerConstants.layBWaistband)
		gActiveCAD.SetColor(-1, modLayerConstants.colBWaistband)

		' The extra 20 beyond the waist circumference is split equally, so it adds 10 to each end
		' beyond the waist span.
		dLen = modStructures.udtMeas.WaistCir + 20

		' The centre is half the tie length: a 49 tie gives 24.5, the true middle.
		dHalfCir = dLen / 2
		dpP0.X = 0
		dpP0.Y = 0
		dpP1.X = dLen
		dpP1.Y = 0
		AddLineBP(dpP0, dpP1)
		bReturnVal = gActiveCAD.Last(glEHandle0)
		If bReturnVal = True Then Call SetDoNotCopyXData(glEHandle0)

		dpP0.X = dHalfCir
		dpP0.Y = 0
		dpP1.X = dHalfCir
		dpP1.Y = dW * 2
		DrawMarkings(dpP0, dpP1)

		' The circles sit a quarter waist either side of the centre, so together they span half
		' the waist. With WaistCir 29 they fall at 17.25 and 31.75.
		dpP0.X = dHalfCir + modStructures.udtMeas.WaistCir / 4
		dpP0.Y = 0
		CircleMarking(dpP0)
		dpP0.X = dHalfCir - modStructures.udtMeas.WaistCir / 4
		dpP0.Y = 0
		CircleMarking(dpP0)

		dpP0.X = dLen
		dpP0.Y = dW * 2
		dpP1.X = 0
		dpP1.Y = dW * 2
		AddLineBP(dpP0, dpP1)

		dpP0.X = dHalfCir + modStructures.udtMeas.WaistCir / 4
		dpP0.Y = dW * 2
		CircleMarking(dpP0)
		dpP0.X = dHalfCir - modStructures.udtMeas.WaistCir / 4
		dpP0.Y = dW * 2
		CircleMarking(dpP0)

		' This marking runs at Y = dW along the whole length, halfway up the band.
		dpP0.X = dLen
		dpP0.Y = dW
		dpP1.X = 0
		dpP1.Y = dW
		DrawMarkings(dpP0, dpP1)

		dpP0.X = 0
		dpP0.Y = dW * 2
		dpP1.X = 0
		dpP1.Y = 0
		AddLineBP(dpP0, dpP1)
		dpP0.X = dLen
		dpP0.Y = 0
		dpP1.X = dpP0.X
		dpP1.Y = dW * 2
		AddLineBP(dpP0, dpP1)

		If modStructures.udtSetting.SeamAll > 0 Then AddSeams(modLayerConstants.layBWaistband, modLayerConstants.colBWaistband, False)

		' The label uses the "Front Waistband" text only for the "Crinoline" style.
		dpP0.X = 4
		dpP0.Y = dW
		Select Case modStructures.udtStyleText.LStyle
			Case "Crinoline"
				modLIBGlobals.gsPieceName = "Front Waistband"
			Case Else
				modLIBGlobals.gsPieceName = "Waistband"
		End Select
		modText.DrawText(dpP0, modLayerConstants.layBWaistband)

		' For "Crinoline" the X equals -dLen written out again as -(WaistCir + 20). Styles not
		' listed are placed at (0, -10).
		Select Case modStructures.udtStyleText.LStyle
			Case "Crinoline"
				dpP0.X = -(modStructures.udtMeas.WaistCir + 20)
				dpP0.Y = 10
			Case "17EarlyGown2"
				dpP0.X = -dLen
				dpP0.Y = -(7 + modStructures.udtSetting.SkirtFinLength)
			Case "17EarlyGown1"
				dpP0.X = -dLen
				dpP0.Y = -15
			Case Else
				dpP0.X = 0
				dpP0.Y = -10
		End Select
		Call SeparatePieces(modLayerConstants.layBWaistband, dpP0)

	End Sub


End Module
