' modNecklineClosuresFront routines of modNecklineClosuresFront.vb that 004, 013 also compile each (linked).
Option Strict Off
Option Explicit On

Partial Module modNecklineClosuresFront

	' Draws a Surplice Closure
	'==================================================================================================
	' Parameters: FExtension - wrap extension;  FNeckPt, CfHem - points at F Neck, Hem
	' Returns: none
	'==================================================================================================
	Friend Sub DrawSurpliceClosure(ByVal FExtension As Double, ByVal FNeckPt As modStructures.Point2d, ByVal CfHem As modStructures.Point2d, ByVal HemAllowance As Double, ByVal iLayerNum As Integer, ByVal LayerColor As System.Drawing.Color)

		' The layer and color are set before any drawing, so every line this routine adds goes to
		' the caller's layer and color.
		gActiveCAD.SetLayer(-1, iLayerNum)
		gActiveCAD.SetColor(-1, LayerColor)

		' tmp is fixed at the origin, the lower end of the center front; the wrap extension lines
		' below start or end at this height, Y = 0.
		Dim tmp As modStructures.Point2d
		tmp.X = 0 : tmp.Y = 0 'lower center front

		' Garment types 3 and 5 (jumpsuits and playsuits, per the case label) take their own
		' branch; every other garment type goes to Case Else.
		Select Case giGarmentType
			Case 3, 5 ' jumpsuits & playsuits
				Select Case udtStyle.ULength
					' With ULength 4, the wrap edge runs full height at X = FExtension, from Y = 0
					' down to hem level, and a hem line joins CfHem to that corner; component flag
					' 2 draws the center front as a plain line instead of through DrawCF.
					Case 4
						Select Case giComponentFlag
							Case 2
								AddLineBP(CfHem, tmp)
							Case Else
								Call DrawCF(CfHem, tmp)
						End Select

						' The neck line ends at (FExtension, 0), the same point where the vertical
						' wrap edge starts, so the two segments meet.
						dpP1.X = FExtension : dpP1.Y = 0
						AddLineBP(FNeckPt, dpP1)

						dpP0.X = FExtension : dpP0.Y = 0
						dpP1.X = FExtension : dpP1.Y = CfHem.Y
						AddLineBP(dpP0, dpP1)

						dpP1.X = FExtension : dpP1.Y = CfHem.Y
						AddLineBP(CfHem, dpP1)
					Case Else
						Select Case giComponentFlag
							Case 2
								dpP1.X = tmp.X : dpP1.Y = tmp.Y
								AddLineBP(CfHem, dpP1)

								dpP1.X = FExtension * 1 : dpP1.Y = tmp.Y  'wrap extension
								AddLineBP(gdpFNeckPt, dpP1)

								' CF
								If CfHem.Y < 0 Then
									' The vertical wrap edge is drawn only when the hem lies below
									' the origin; with CfHem.Y = 0 it would have no length.
									dpP0.X = FExtension : dpP0.Y = 0
									dpP1.X = FExtension : dpP1.Y = CfHem.Y
									AddLineBP(dpP0, dpP1)
								End If
							Case Else
								' In the non-facing case the center front runs from the hem up to
								' Y = 8 rather than to the origin, and the neck line goes to the
								' wrap corner at hem level rather than to Y = 0.
								dpP1.X = tmp.X : dpP1.Y = 8
								Call DrawCF(CfHem, dpP1)

								dpP1.X = FExtension * 1 : dpP1.Y = CfHem.Y  'wrap extension
								AddLineBP(FNeckPt, dpP1)
						End Select
						' Both component variants close the piece with the same hem line, from
						' CfHem to (FExtension, CfHem.Y).
						dpP1.X = FExtension : dpP1.Y = CfHem.Y  'wrap extension
						AddLineBP(CfHem, dpP1)
				End Select
			Case Else
				' The center front is drawn only when the hem is below the origin; component flag
				' 2 uses a plain line and other flags use DrawCF.
				If giComponentFlag = 2 Then
					If CfHem.Y < 0 Then AddLineBP(CfHem, tmp)
				Else
					If CfHem.Y < 0 Then DrawCF(CfHem, tmp)
				End If

				dpP1.X = FExtension
				' When the front is belted, the neck line ends at KickPleatHeight instead of the
				' origin; the vertical wrap edge below still starts at Y = 0.
				If udtStyle.BeltedFront = True Then
					dpP1.Y = udtSetting.KickPleatHeight
				Else
					dpP1.Y = tmp.Y  'wrap extension
				End If
				AddLineBP(gdpFNeckPt, dpP1)

				' CF
				If CfHem.Y < 0 Then
					dpP0.X = FExtension : dpP0.Y = tmp.Y
					dpP1.X = FExtension : dpP1.Y = CfHem.Y
					AddLineBP(dpP0, dpP1)
				End If

				dpP1.X = FExtension : dpP1.Y = CfHem.Y  'wrap extension
				' A plain hem line is used when there is a hemline treatment, when HemShape is
				' above 1, or for the facing flag; DrawHemline is used only when there is no
				' treatment, HemShape is 1 or less, and the piece is not a facing.
				If udtStyle.HemlineTreatment > 0 Then
					AddLineBP(CfHem, dpP1)
				Else
					If udtStyle.HemShape > 1 Then
						AddLineBP(CfHem, dpP1)
					Else
						If giComponentFlag = 2 Then 'facing case
							AddLineBP(CfHem, dpP1)
						Else
							DrawHemline(CfHem, dpP1)
						End If
					End If
				End If

		End Select
		Dim scratchtext As String
		' seam lines, draw it only for non alt jumpsuit/playsuit rendering
		If udtSetting.SeamAll > 0 Then
			' Hem seam markings are drawn only with a positive seam allowance, for garment types
			' other than 3 and 5, with HemShape exactly 1, and with the treatment text "None".
			If Not giGarmentType = 3 Then

				If Not giGarmentType = 5 Then
					If udtStyle.HemShape = 1 Then
						scratchtext = udtStyleText.HemlineTreatment
						Select Case scratchtext
							Case "None"
								' draw HL markings & seam line
								dpP0.X = FExtension + udtSetting.SeamAll : dpP0.Y = CfHem.Y
								dpP1.X = FExtension + udtSetting.SeamAll : dpP1.Y = CfHem.Y - HemAllowance
								DrawHemlineSeam(dpP0, dpP1)

								dpP0.X = 0 : dpP0.Y = CfHem.Y - HemAllowance
								dpP1.X = FExtension : dpP1.Y = CfHem.Y - HemAllowance
								DrawHemlineSeam(dpP0, dpP1)

								dpP0.X = FExtension : dpP0.Y = CfHem.Y - HemAllowance
								dpP1.X = FExtension + udtSetting.SeamAll : dpP1.Y = CfHem.Y - HemAllowance
								DrawHemlineSeam(dpP0, dpP1)
						End Select
					End If
				End If
			End If
		End If
	End Sub

	' Draws a Diagonal Closure
	'==================================================================================================
	' Parameters: FExtension - wrap extension;  CfNeckPt, CfHem - points at CF Neck, Hem
	' Returns: none
	'==================================================================================================
	Friend Sub DrawDiagonalClosure(ByVal FExtension As Double, ByVal CfNeckPt As modStructures.Point2d, ByVal CfHem As modStructures.Point2d, ByVal HemAllowance As Double, ByVal iLayerNum As Integer, ByVal LayerColor As System.Drawing.Color)

		gActiveCAD.SetLayer(-1, iLayerNum)
		gActiveCAD.SetColor(-1, LayerColor)

		DrawCF(CfNeckPt, CfHem)

		' The extension top sits 0.25 below the neck point, so the top edge slopes slightly down
		' from CfNeckPt to X = FExtension.
		dpP1.X = FExtension : dpP1.Y = CfNeckPt.Y - 0.25
		AddLineBP(CfNeckPt, dpP1)

		dpP0.X = FExtension : dpP0.Y = CfNeckPt.Y - 0.25
		' The outer edge runs from that top corner directly to CfHem, so the extension narrows to
		' nothing at the hem and forms the diagonal.
		AddLineBP(dpP0, CfHem)

		If udtSetting.SeamAll > 0 Then
			' The seam markings stay within X 0 to SeamAll. Example: SeamAll 0.5, CfHem.Y -10 and
			' HemAllowance 1 give a horizontal at Y = -11 from X 0 to 0.5, and a vertical at X =
			' 0.5 from -10 to -11.
			dpP0.X = 0 : dpP0.Y = CfHem.Y - HemAllowance
			dpP1.X = udtSetting.SeamAll : dpP1.Y = CfHem.Y - HemAllowance
			DrawHemlineSeam(dpP0, dpP1)

			dpP0.X = udtSetting.SeamAll : dpP0.Y = CfHem.Y
			dpP1.X = udtSetting.SeamAll : dpP1.Y = CfHem.Y - HemAllowance
			DrawHemlineSeam(dpP0, dpP1)
		End If
	End Sub

End Module
