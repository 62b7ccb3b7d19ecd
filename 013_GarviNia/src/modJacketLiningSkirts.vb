''' <summary>
''' Draws the jacket lining skirt (facing) pieces for the front and back onto the active CAD
''' drawing, as lines and arcs on layers chosen per piece. The DrawLining* dispatchers read
''' udtStyle.HemlineSweep and route to straight, flared or princess builders. Each builder sets the
''' side hip point, calls the hemline calculators in other modules to fill the centre and side hem
''' points through ByRef arguments, and draws the side seam according to where the hem falls
''' relative to dart length and hip depth. It then hands off to hem-shape and seam-allowance subs.
''' Module-level points are shared scratch state, so a dispatcher must set a value such as FSideHip
''' before the builder that reads it runs.
''' </summary>
Module modJacketLiningSkirts

	''' <summary>
	''' dpP0, dpP1 and dpP2 are scratch points shared by all subs; each drawing step reloads them
	''' just before use, so a value must be consumed before the next step overwrites it.
	''' </summary>
	Private dpP0 As Point2d
	Private dpP1 As Point2d
	Private dpP2 As Point2d
	''' <summary>
	''' Hem, hip and dart anchor points kept at module level so a dispatcher can set one that the
	''' builder it calls reads, and so the hemline calculators can fill them through ByRef
	''' arguments.
	''' </summary>
	Private FCenterHem As Point2d
	Private BCenterHem As Point2d
	Private FSideWaist As Point2d
	Private FLDartPoint As Point2d
	Private FMidHip As Point2d
	Private BMidHip As Point2d
	Private FSideHip As Point2d
	''' <summary>
	''' Horizontal extension amounts, filled by GetExtensions or, for the front, set from DartPtHorz
	''' in the hem-shape step.
	''' </summary>
	Private FExtension As Double
	Private BExtension As Double
	''' <summary>
	''' Depth of the hem allowance below the finished hem; every seam-allowance sub sets it equal to
	''' SeamAll before using it.
	''' </summary>
	Private HemAllowance As Double
	Private CfHem As Point2d
	Private CbHem As Point2d
	''' <summary>
	''' dAngle and LegLength carry the flare rotation angle and leg length between the INCHtoRAD,
	''' LINELENGTH and LinePt calls in the flared builders.
	''' </summary>
	Private dAngle As Double
	Private FSideHem As Point2d
	Private BSideHem As Point2d
	Private BSideHip As Point2d
	Private LegLength As Double
	''' <summary>
	''' Offset points used only by the flared front seam-allowance sub.
	''' </summary>
	Private P0 As Point2d
	Private P1 As Point2d

	' Jacket Lining Skirts (Facings)
	' *************** LINING SKIRT SUBS *****************
	Friend Sub DrawLiningFrontSkirt(ByVal FacingBotPt As Point2d, ByVal FSideWaist As Point2d, ByVal FHip As Double)

		' Y runs upward with the waist at 0, so the hip point sits HipDepth below the waist and
		' FHip left of centre front; FHip 9 and HipDepth 8 give (-9, -8). This writes the module
		' field, which the straight builder reads later.
		FSideHip.X = -FHip

		FSideHip.Y = -udtSetting.HipDepth
		' Sweeps 1 and 3 draw a straight side seam and 2 a flared one; any other value draws
		' nothing here.
		Select Case udtStyle.HemlineSweep
			Case 1, 3
				LiningStraightSkirtFront(FacingBotPt, FSideWaist)
			Case 2
				' Fills CfHem and FSideHem from the hip point before the flared builder rotates
				' FSideHem outward.
				modCalcSkirtLengths.CalcFrontSkirtHemline(CfHem, FSideHip, FSideHem)
				LiningFlaredSkirtFront(FacingBotPt, CfHem, FSideWaist, FSideHip, FSideHem)
		End Select

	End Sub

	Friend Sub DrawLiningBackSkirt(ByRef BSideWaist As Point2d, ByVal BHip As Double)

		' The back hip X is measured back from the full body width: gdBodyWidth 20 and BHip 9 put
		' the point at X -11.
		BSideHip.X = -(gdBodyWidth - BHip)

		BSideHip.Y = -udtSetting.HipDepth
		Select Case udtStyle.HemlineSweep
			Case 1, 3
				LiningStraightSkirtBack(BSideWaist)

			Case 2
				' Fills CbHem and BSideHem before the flared back builder rotates BSideHem.
				modCalcSkirtLengths.CalcBackSkirtHemline(CbHem, BSideHip, BSideHem)

				LiningFlaredSkirtBack(CbHem, BSideWaist, BSideHip, BSideHem)
		End Select

	End Sub

	Friend Sub DrawLiningPrincessFrontSkirt(ByRef FUDartPoint As Point2d, ByRef WaistRightDart As Point2d, _
					ByRef WaistLeftDart As Point2d, _
					ByRef FSideWaist As Point2d, ByVal FHip As Double)

		' Unlike the plain dispatchers, every sweep other than 1 and 3 goes to the sheath flared
		' princess builder, so no value falls through without drawing.
		Select Case udtStyle.HemlineSweep
			Case 1, 3
				LiningPrincessStraightSkirtFront(WaistRightDart, WaistLeftDart, FUDartPoint, FSideWaist, FHip)
			Case Else
				SheathPrincessFlaredSkirtFront(FUDartPoint, WaistRightDart, WaistLeftDart, FSideWaist, FHip)
		End Select

	End Sub

	Friend Sub DrawLiningPrincessBackSkirt(ByRef BUDartPoint As Point2d, ByRef WaistRightDart As Point2d, _
					ByRef WaistLeftDart As Point2d, _
					ByRef BSideWaist As Point2d, ByVal BHip As Double)

		Select Case udtStyle.HemlineSweep
			Case 1, 3
				LiningPrincessStraightSkirtBack(BUDartPoint, WaistRightDart, WaistLeftDart, BSideWaist, BHip)
			Case Else
				SheathPrincessFlaredSkirtBack(BUDartPoint, WaistLeftDart, WaistRightDart, BSideWaist, BHip)
		End Select

	End Sub

	''' <summary>
	''' Builds the straight front from the side waist and the module's FSideHip, which the
	''' dispatcher sets or the fit-2 branch below overrides.
	''' </summary>
	Friend Sub LiningStraightSkirtFront(ByVal FacingBotPt As Point2d, ByVal FSideWaist As Point2d)

		' Layer and colour are set before any entity is added, because each AddLineBP or AddArcBP
		' lands on the current layer.
		gActiveCAD.SetLayer(-1, 177)	'SHEATH_SIDE_FRONT
		gActiveCAD.SetColor(-1, colFacingSideFront)		'Orange FF8000

		' A WaistFit of 2 drops the hip point straight under the side waist, which gives a
		' vertical side seam.
		If udtStyle.WaistFit = 2 Then
			FSideHip.X = FSideWaist.X
			FSideHip.Y = -udtSetting.HipDepth
		End If

		modCalcSkirtLengths.CalcFrontSkirtHemline(CfHem, FSideHip, FSideHem)

		' Y grows upward, so this branch means the hem ends at or above the lower dart level; the
		' hip-depth tests that follow are reached only when the hem is lower.
		If FSideHem.Y >= -udtSetting.LFDartLength Then

			' For fits 1 and 3, the side hem is moved onto the curved waist-to-hip seam so a short
			' skirt follows the hip shape.
			If udtStyle.WaistFit = 1 Or udtStyle.WaistFit = 3 Then
				modCalcSheathHemlineInt.CalcFrontSideHemInt(FSideWaist, FSideHip, FSideHem)
			End If
			' giFBodySide 0 and 1 mirror the piece, which is why the X test that chooses line or
			' arc is reversed between the two cases.
			Select Case giFBodySide
				Case 0
					If udtStyle.WaistFit = 1 Or udtStyle.WaistFit = 3 Then
						' A straight line is drawn when the hem lies outward of the waist or
						' within 0.1 of it horizontally (-5.00 against -4.95 gives 0.05).
						' Otherwise an arc is drawn through a point 0.25 above the hem.
						If FSideWaist.X < FSideHem.X Then
							modFunctionCalls.AddLineBP(FSideWaist, FSideHem)
						ElseIf Math.Abs(FSideHem.X - FSideWaist.X) < 0.1 Then
							modFunctionCalls.AddLineBP(FSideWaist, FSideHem)
						Else
							dpP1.X = FSideHem.X
							dpP1.Y = FSideHem.Y + 0.25
							modFunctionCalls.AddArcBP(FSideWaist, dpP1, FSideHem)
						End If
					Else
						modFunctionCalls.AddLineBP(FSideWaist, FSideHem)
					End If
				Case 1
					If udtStyle.WaistFit = 1 Or udtStyle.WaistFit = 3 Then
						If FSideWaist.X > FSideHem.X Then
							modFunctionCalls.AddLineBP(FSideWaist, FSideHem)
						ElseIf Math.Abs(FSideHem.X - FSideWaist.X) < 0.1 Then
							modFunctionCalls.AddLineBP(FSideWaist, FSideHem)
						Else
							dpP1.X = FSideHem.X
							dpP1.Y = FSideHem.Y + 0.25
							modFunctionCalls.AddArcBP(FSideWaist, dpP1, FSideHem)
						End If
					Else
						modFunctionCalls.AddLineBP(FSideWaist, FSideHem)
					End If
			End Select

		ElseIf FSideHem.Y = -udtSetting.HipDepth Then

			' Copies the hip's Y into the hem so the side seam ends exactly at hip level.
			FSideHem.Y = FSideHip.Y

			Select Case giFBodySide
				Case 0
					If udtStyle.WaistFit = 1 Or udtStyle.WaistFit = 3 Then
						If FSideWaist.X < FSideHem.X Then
							modFunctionCalls.AddLineBP(FSideWaist, FSideHem)
						ElseIf Math.Abs(FSideHem.X - FSideWaist.X) < 0.1 Then
							modFunctionCalls.AddLineBP(FSideWaist, FSideHem)
						Else
							dpP1.X = FSideHem.X
							dpP1.Y = FSideHem.Y + 0.25
							modFunctionCalls.AddArcBP(FSideWaist, dpP1, FSideHem)
						End If
					Else
						modFunctionCalls.AddLineBP(FSideWaist, FSideHem)
					End If
				Case 1
					If udtStyle.WaistFit = 1 Or udtStyle.WaistFit = 3 Then
						If FSideWaist.X > FSideHem.X Then
							modFunctionCalls.AddLineBP(FSideWaist, FSideHem)
						ElseIf Math.Abs(FSideHem.X - FSideWaist.X) < 0.1 Then
							modFunctionCalls.AddLineBP(FSideWaist, FSideHem)
						Else
							dpP1.X = FSideHem.X
							dpP1.Y = FSideHem.Y + 0.25
							modFunctionCalls.AddArcBP(FSideWaist, dpP1, FSideHem)
						End If
					Else
						modFunctionCalls.AddLineBP(FSideWaist, FSideHem)
					End If
			End Select

		ElseIf FSideHem.Y > -udtSetting.HipDepth Then
			If udtStyle.WaistFit = 1 Or udtStyle.WaistFit = 3 Then
				modCalcSheathHemlineInt.CalcFrontSideHemInt(FSideWaist, FSideHip, FSideHem)
			End If
			Select Case giFBodySide
				Case 0
					If udtStyle.WaistFit = 1 Or udtStyle.WaistFit = 3 Then
						If FSideWaist.X < FSideHem.X Then
							modFunctionCalls.AddLineBP(FSideWaist, FSideHem)
						ElseIf Math.Abs(FSideHem.X - FSideWaist.X) < 0.1 Then
							modFunctionCalls.AddLineBP(FSideWaist, FSideHem)
						Else
							dpP1.X = FSideHem.X
							dpP1.Y = FSideHem.Y + 0.25
							modFunctionCalls.AddArcBP(FSideWaist, dpP1, FSideHem)
						End If

					Else
						modFunctionCalls.AddLineBP(FSideWaist, FSideHem)
					End If
				Case 1
					If udtStyle.WaistFit = 1 Or udtStyle.WaistFit = 3 Then
						If FSideWaist.X > FSideHem.X Then
							modFunctionCalls.AddLineBP(FSideWaist, FSideHem)
						ElseIf Math.Abs(FSideHem.X - FSideWaist.X) < 0.1 Then
							modFunctionCalls.AddLineBP(FSideWaist, FSideHem)
						Else
							dpP1.X = FSideHem.X
							dpP1.Y = FSideHem.Y + 0.25
							modFunctionCalls.AddArcBP(FSideWaist, dpP1, FSideHem)
						End If
					Else
						modFunctionCalls.AddLineBP(FSideWaist, FSideHem)
					End If
			End Select
		Else
			' The hem lies below the hip, so the side seam is drawn in two parts: waist to hip (a
			' line, or an arc through a point 0.25 above the hip), then hip to hem.
			dpP1.X = FSideHip.X
			dpP1.Y = FSideHip.Y + 0.25
			Select Case giFBodySide
				Case 0
					If udtStyle.WaistFit = 1 Or udtStyle.WaistFit = 3 Then
						If FSideWaist.X < FSideHip.X Then
							modFunctionCalls.AddLineBP(FSideWaist, FSideHip)
						ElseIf Math.Abs(FSideHem.X - FSideWaist.X) < 0.1 Then
							modFunctionCalls.AddLineBP(FSideWaist, FSideHip)
						Else
							modFunctionCalls.AddArcBP(FSideWaist, dpP1, FSideHip)
						End If
					Else
						modFunctionCalls.AddLineBP(FSideWaist, FSideHip)
					End If
				Case 1
					If udtStyle.WaistFit = 1 Or udtStyle.WaistFit = 3 Then
						If FSideWaist.X > FSideHip.X Then
							modFunctionCalls.AddLineBP(FSideWaist, FSideHip)
						ElseIf Math.Abs(FSideHem.X - FSideWaist.X) < 0.1 Then
							modFunctionCalls.AddLineBP(FSideWaist, FSideHip)
						Else
							modFunctionCalls.AddArcBP(FSideWaist, dpP1, FSideHip)
						End If
					Else
						modFunctionCalls.AddLineBP(FSideWaist, FSideHip)
					End If
			End Select
			' A box pleat replaces the straight hip-to-hem segment, drawn from the same two
			' points.
			If udtStyle.SsBoxPleat = True Then
				DrawSkirtFrontSideBoxPleat(FSideHip, FSideHem)
			Else
				modFunctionCalls.AddLineBP(FSideHip, FSideHem)
			End If
		End If

		' Every branch leaves FSideHem set, and the hem-shape step uses it to close the bottom of
		' the piece.
		LiningSkirtFrontHemShapes(FacingBotPt, CfHem, FSideHem)

	End Sub

	''' <summary>
	''' Mirrors the straight front using the back body-side flag; for the same side value, the X
	''' tests are reversed relative to the front.
	''' </summary>
	Friend Sub LiningStraightSkirtBack(ByRef BSideWaist As Point2d)

		gActiveCAD.SetLayer(-1, 139)	'FACING_BACK
		gActiveCAD.SetColor(-1, colFacingBack)		'Magenta

		If udtStyle.WaistFit = 2 Then
			BSideHip.X = BSideWaist.X
			BSideHip.Y = -udtSetting.HipDepth
		End If

		' For garment type 1, a marking is drawn across the back at hip level, from X -gdBodyWidth
		' to the side hip.
		If giGarmentType = 1 Then
			dpP0.X = -gdBodyWidth
			dpP0.Y = BSideHip.Y
			modMarkings.DrawMarkings(dpP0, BSideHip)
		End If


		modCalcSkirtLengths.CalcBackSkirtHemline(CbHem, BSideHip, BSideHem)

		' Uses the same level tests as the front, with the back dart length.
		If BSideHem.Y >= -udtSetting.LBDartLength Then
			If udtStyle.WaistFit = 1 Or udtStyle.WaistFit = 3 Then
				modCalcSheathHemlineInt.CalcBackSideHemInt(BSideWaist, BSideHip, BSideHem)
			End If
			If udtStyle.WaistFit = 1 Or udtStyle.WaistFit = 3 Then
				Select Case giBBodySide
					Case 0
						If BSideWaist.X > BSideHem.X Then
							modFunctionCalls.AddLineBP(BSideWaist, BSideHem)
						ElseIf Math.Abs(BSideHem.X - BSideWaist.X) < 0.1 Then
							modFunctionCalls.AddLineBP(BSideWaist, BSideHem)
						Else
							dpP1.X = BSideHem.X
							dpP1.Y = BSideHem.Y + 0.25
							modFunctionCalls.AddArcBP(BSideWaist, dpP1, BSideHem)
						End If
					Case 1
						If BSideWaist.X < BSideHem.X Then
							modFunctionCalls.AddLineBP(BSideWaist, BSideHem)
						ElseIf Math.Abs(BSideHem.X - BSideWaist.X) < 0.1 Then
							modFunctionCalls.AddLineBP(BSideWaist, BSideHem)
						Else
							dpP1.X = BSideHem.X
							dpP1.Y = BSideHem.Y + 0.25
							modFunctionCalls.AddArcBP(BSideWaist, dpP1, BSideHem)
						End If
				End Select
			Else
				modFunctionCalls.AddLineBP(BSideWaist, BSideHem)
			End If

		ElseIf BSideHem.Y = -udtSetting.HipDepth Then

			BSideHem.Y = BSideHip.Y

			Select Case giBBodySide
				Case 0
					If udtStyle.WaistFit = 1 Or udtStyle.WaistFit = 3 Then
						If BSideWaist.X > BSideHem.X Then
							modFunctionCalls.AddLineBP(BSideWaist, BSideHem)
						ElseIf Math.Abs(BSideHem.X - BSideWaist.X) < 0.1 Then
							modFunctionCalls.AddLineBP(BSideWaist, BSideHem)
						Else
							dpP1.X = BSideHem.X
							dpP1.Y = BSideHem.Y + 0.25
							modFunctionCalls.AddArcBP(BSideWaist, dpP1, BSideHem)
						End If
					Else
						modFunctionCalls.AddLineBP(BSideWaist, BSideHem)
					End If
				Case 1
					If udtStyle.WaistFit = 1 Or udtStyle.WaistFit = 3 Then
						If BSideWaist.X < BSideHem.X Then
							modFunctionCalls.AddLineBP(BSideWaist, BSideHem)
						ElseIf Math.Abs(BSideHem.X - BSideWaist.X) < 0.1 Then
							modFunctionCalls.AddLineBP(BSideWaist, BSideHem)
						Else
							dpP1.X = BSideHem.X
							dpP1.Y = BSideHem.Y + 0.25
							modFunctionCalls.AddArcBP(BSideWaist, dpP1, BSideHem)
						End If
					Else
						modFunctionCalls.AddLineBP(BSideWaist, BSideHem)
					End If
			End Select

		ElseIf BSideHem.Y > -udtSetting.HipDepth Then
			If udtStyle.WaistFit = 1 Or udtStyle.WaistFit = 3 Then
				modCalcSheathHemlineInt.CalcBackSideHemInt(BSideWaist, BSideHip, BSideHem)
			End If
			Select Case giBBodySide
				Case 0
					If udtStyle.WaistFit = 1 Or udtStyle.WaistFit = 3 Then
						If BSideWaist.X > BSideHem.X Then
							modFunctionCalls.AddLineBP(BSideWaist, BSideHem)
						ElseIf Math.Abs(BSideHem.X - BSideWaist.X) < 0.1 Then
							modFunctionCalls.AddLineBP(BSideWaist, BSideHem)
						Else
							dpP1.X = BSideHem.X
							dpP1.Y = BSideHem.Y + 0.25
							modFunctionCalls.AddArcBP(BSideWaist, dpP1, BSideHem)
						End If
					Else
						modFunctionCalls.AddLineBP(BSideWaist, BSideHem)
					End If
				Case 1
					If udtStyle.WaistFit = 1 Or udtStyle.WaistFit = 3 Then
						If BSideWaist.X < BSideHem.X Then
							modFunctionCalls.AddLineBP(BSideWaist, BSideHem)
						ElseIf Math.Abs(BSideHem.X - BSideWaist.X) < 0.1 Then
							modFunctionCalls.AddLineBP(BSideWaist, BSideHem)
						Else
							dpP1.X = BSideHem.X
							dpP1.Y = BSideHem.Y + 0.25
							modFunctionCalls.AddArcBP(BSideWaist, dpP1, BSideHem)
						End If
					Else
						modFunctionCalls.AddLineBP(BSideWaist, BSideHem)
					End If
			End Select

		Else

			dpP1.X = BSideHip.X
			dpP1.Y = BSideHip.Y + 0.25
			Select Case giBBodySide
				Case 0
					If udtStyle.WaistFit = 1 Or udtStyle.WaistFit = 3 Then
						' In the below-hip case, the line-or-arc choice compares against the hip's
						' X only, with no 0.1 tolerance.
						If BSideWaist.X > dpP1.X Then
							modFunctionCalls.AddLineBP(BSideWaist, BSideHip)
						Else
							modFunctionCalls.AddArcBP(BSideWaist, dpP1, BSideHip)
						End If
					Else
						modFunctionCalls.AddLineBP(BSideWaist, BSideHip)
					End If
				Case 1
					If udtStyle.WaistFit = 1 Or udtStyle.WaistFit = 3 Then
						If BSideWaist.X < dpP1.X Then
							modFunctionCalls.AddLineBP(BSideWaist, BSideHip)
						Else
							modFunctionCalls.AddArcBP(BSideWaist, dpP1, BSideHip)
						End If
					Else
						modFunctionCalls.AddLineBP(BSideWaist, BSideHip)
					End If
			End Select
			If udtStyle.SsBoxPleat = True Then
				DrawSkirtBackSideBoxPleat(BSideHip, BSideHem)
			Else
				modFunctionCalls.AddLineBP(BSideHip, BSideHem)
			End If
		End If

		' The back hem shapes close the piece from CbHem to the final BSideHem, and the kick pleat
		' is placed at the side hem's Y.
		SkirtBackHemShapes(CbHem, BSideHem)

		If (udtStyle.BKickPleat = True) Then
			DrawBackKickPleat(BSideHem.Y)
		End If


	End Sub

	''' <summary>
	''' All point parameters are ByRef, so FSideHem is rotated in place and the caller sees the
	''' flared position.
	''' </summary>
	Friend Sub LiningFlaredSkirtFront(ByRef FacingBotPt As Point2d, ByRef CfHem As Point2d, ByRef FSideWaist As Point2d, ByRef FSideHip As Point2d, ByRef FSideHem As Point2d)

		' Fills FExtension and BExtension; FExtension is needed for the neckline-29 line further
		' down.
		Call GetExtensions(FExtension, BExtension)

		gActiveCAD.SetLayer(-1, 177)	'SHEATH_SIDE_FRONT
		gActiveCAD.SetColor(-1, colFacingSideFront)	'Orange 
		' FlareDepth chooses where the flare starts: 0 starts it at the waist, less than hip depth
		' on the waist-to-hip curve, equal at the hip, and greater on the hip-to-hem line.
		If udtSetting.FlareDepth = 0 Then
			' INCHtoRAD turns the HemFlare amount into an angle for the waist-to-hem leg. LinePt
			' then rotates the hem about the side waist by that angle, keeps the leg length, and
			' writes the result back into FSideHem.
			dAngle = modCalc.INCHtoRAD(FSideWaist, FSideHem, udtSetting.HemFlare)
			LegLength = modCalc.LINELENGTH(FSideWaist, FSideHem)
			LinePt(FSideWaist, FSideHem, LegLength, If(giFBodySide = 1, dAngle, -dAngle), FSideHem)
			modFunctionCalls.AddLineBP(FSideWaist, FSideHem)
		ElseIf udtSetting.FlareDepth < udtSetting.HipDepth Then
			dpP1.X = FSideHip.X
			dpP1.Y = FSideHip.Y + 0.25
			' LocatePtArc finds FMidHip at FlareDepth along the arc through the same three points
			' that the equal-depth case draws.
			modFunctionCalls.LocatePtArc(FSideWaist, dpP1, FSideHip, udtSetting.FlareDepth, FMidHip)
			dpP1.X = FMidHip.X
			dpP1.Y = FMidHip.Y + 0.25
			modFunctionCalls.AddArcBP(FSideWaist, dpP1, FMidHip)
			' A point straight below FMidHip at hem level forms the unflared leg, which is then
			' rotated outward.
			dpP1.X = FMidHip.X
			dpP1.Y = FSideHem.Y
			dAngle = modCalc.INCHtoRAD(FMidHip, dpP1, udtSetting.HemFlare)
			' Front side 0 rotates by -dAngle and side 1 by +dAngle; the back builder uses the
			' opposite signs for the same side value.
			Select Case giFBodySide
				Case 0
					LegLength = modCalc.LINELENGTH(FMidHip, dpP1)
					LinePt(FMidHip, dpP1, LegLength, -dAngle, FSideHem)
				Case 1
					LegLength = modCalc.LINELENGTH(FMidHip, dpP1)
					LinePt(FMidHip, dpP1, LegLength, dAngle, FSideHem)
			End Select
			modFunctionCalls.AddLineBP(FMidHip, FSideHem)
		ElseIf udtSetting.FlareDepth = udtSetting.HipDepth Then
			dpP1.X = FSideHip.X
			dpP1.Y = FSideHip.Y + 0.25
			modFunctionCalls.AddArcBP(FSideWaist, dpP1, FSideHip)
			dpP1.X = FSideHip.X
			dpP1.Y = FSideHem.Y
			dAngle = modCalc.INCHtoRAD(FSideHip, dpP1, udtSetting.HemFlare)
			Select Case giFBodySide
				Case 0
					LegLength = modCalc.LINELENGTH(FSideHip, dpP1)
					LinePt(FSideHip, dpP1, LegLength, -dAngle, FSideHem)
				Case 1
					LegLength = modCalc.LINELENGTH(FSideHip, dpP1)
					LinePt(FSideHip, dpP1, LegLength, dAngle, FSideHem)
			End Select
			modFunctionCalls.AddLineBP(FSideHip, FSideHem)
		ElseIf udtSetting.FlareDepth > udtSetting.HipDepth Then
			dpP1.X = FSideHip.X
			dpP1.Y = FSideHip.Y + 0.25
			modFunctionCalls.AddArcBP(FSideWaist, dpP1, FSideHip)
			' When the flare starts below the hip, FMidHip is placed FlareDepth - HipDepth along
			' the hip-to-hem line; FlareDepth 10 and HipDepth 8 put it 2 below the hip.
			modCalc.Locate(FSideHip, FSideHem, udtSetting.FlareDepth - udtSetting.HipDepth, FMidHip)
			modFunctionCalls.AddLineBP(FSideHip, FMidHip)
			dpP1.X = FMidHip.X
			dpP1.Y = FSideHem.Y
			dAngle = modCalc.INCHtoRAD(FMidHip, dpP1, udtSetting.HemFlare)
			Select Case giFBodySide
				Case 0
					LegLength = modCalc.LINELENGTH(FMidHip, dpP1)
					LinePt(FMidHip, dpP1, LegLength, -dAngle, FSideHem)
				Case 1
					LegLength = modCalc.LINELENGTH(FMidHip, dpP1)
					LinePt(FMidHip, dpP1, LegLength, dAngle, FSideHem)
			End Select
			modFunctionCalls.AddLineBP(FMidHip, FSideHem)
		End If

		gActiveCAD.SetLayer(-1, 129)	'SHEATH_FRONT
		gActiveCAD.SetColor(-1, colFacingFront)	'Black

		' The centre-front part of the hem runs on the front layer from CfHem to the facing's
		' bottom point; the rest is drawn afterwards on the side-front layer.
		DrawHemline(CfHem, FacingBotPt)

		' Neckline 29 adds a line from the extension at waist level (FExtension, 0) down to the
		' centre-front hem.
		If udtStyle.FNeckline = 29 Then
			dpP0.X = FExtension
			dpP0.Y = 0
			modFunctionCalls.AddLineBP(dpP0, CfHem)
		End If

		gActiveCAD.SetLayer(-1, 177)	'SHEATH_SIDE_FRONT
		gActiveCAD.SetColor(-1, colFacingSideFront)	'Orange 

		' The side hem curve is defined by FacingBotPt, a point 0.25 to its left, and the rotated
		' side hem.
		dpP1.X = FacingBotPt.X - 0.25
		dpP1.Y = FacingBotPt.Y

		DrawHemlineCurve(FacingBotPt, dpP1, FSideHem)

		' Seam-allowance lines are drawn only when SeamAll is positive, with CfHem.Y passed as the
		' finished hem level.
		If udtSetting.SeamAll > 0 Then
			Call DrawLiningFlaredFrontHemline(FacingBotPt, FSideWaist, FSideHem, CfHem.Y)
		End If

	End Sub

	Friend Sub LiningFlaredSkirtBack(ByRef CbHem As Point2d, ByRef BSideWaist As Point2d, ByRef BSideHip As Point2d, ByRef BSideHem As Point2d)

		gActiveCAD.SetLayer(-1, 139)	'FACING_BACK
		gActiveCAD.SetColor(-1, colFacingBack)	'Magenta

		If udtSetting.FlareDepth = 0 Then

			' Same flare-from-waist rotation as the front, but with the signs swapped for each
			' body side.
			dAngle = modCalc.INCHtoRAD(BSideWaist, BSideHem, udtSetting.HemFlare)
			Select Case giBBodySide
				Case 0
					LegLength = modCalc.LINELENGTH(BSideWaist, BSideHem)
					LinePt(BSideWaist, BSideHem, LegLength, dAngle, BSideHem)
				Case 1
					LegLength = modCalc.LINELENGTH(BSideWaist, BSideHem)
					LinePt(BSideWaist, BSideHem, LegLength, -dAngle, BSideHem)
			End Select

			modFunctionCalls.AddLineBP(BSideWaist, BSideHem)

		ElseIf udtSetting.FlareDepth < udtSetting.HipDepth Then
			dpP1.X = BSideHip.X
			dpP1.Y = BSideHip.Y + 0.25
			modFunctionCalls.LocatePtArc(BSideWaist, dpP1, BSideHip, udtSetting.FlareDepth, BMidHip)
			dpP1.X = BMidHip.X
			dpP1.Y = BMidHip.Y + 0.25
			modFunctionCalls.AddArcBP(BSideWaist, dpP1, BMidHip)
			dpP1.X = BMidHip.X
			dpP1.Y = BSideHem.Y
			dAngle = modCalc.INCHtoRAD(BMidHip, dpP1, udtSetting.HemFlare)
			Select Case giBBodySide
				Case 0
					LegLength = modCalc.LINELENGTH(BMidHip, dpP1)
					LinePt(BMidHip, dpP1, LegLength, dAngle, BSideHem)
				Case 1
					LegLength = modCalc.LINELENGTH(BMidHip, dpP1)
					LinePt(BMidHip, dpP1, LegLength, -dAngle, BSideHem)
			End Select
			modFunctionCalls.AddLineBP(BMidHip, BSideHem)
		ElseIf udtSetting.FlareDepth = udtSetting.HipDepth Then
			dpP1.X = BSideHip.X
			dpP1.Y = BSideHip.Y + 0.25
			modFunctionCalls.AddArcBP(BSideWaist, dpP1, BSideHip)
			dpP1.X = BSideHip.X
			dpP1.Y = BSideHem.Y
			dAngle = modCalc.INCHtoRAD(BSideHip, dpP1, udtSetting.HemFlare)
			Select Case giBBodySide
				Case 0
					LegLength = modCalc.LINELENGTH(BSideHip, dpP1)
					LinePt(BSideHip, dpP1, LegLength, dAngle, BSideHem)
				Case 1
					LegLength = modCalc.LINELENGTH(BSideHip, dpP1)
					LinePt(BSideHip, dpP1, LegLength, -dAngle, BSideHem)
			End Select
			modFunctionCalls.AddLineBP(BSideHip, BSideHem)
		ElseIf udtSetting.FlareDepth > udtSetting.HipDepth Then
			dpP1.X = BSideHip.X
			dpP1.Y = BSideHip.Y + 0.25
			modFunctionCalls.AddArcBP(BSideWaist, dpP1, BSideHip)
			modCalc.Locate(BSideHip, BSideHem, udtSetting.FlareDepth - udtSetting.HipDepth, BMidHip)
			modFunctionCalls.AddLineBP(BSideHip, BMidHip)
			dpP1.X = BMidHip.X
			dpP1.Y = BSideHem.Y
			dAngle = modCalc.INCHtoRAD(BMidHip, dpP1, udtSetting.HemFlare)
			LegLength = modCalc.LINELENGTH(BMidHip, dpP1)
			LinePt(BMidHip, dpP1, LegLength, If(giBBodySide = 1, -dAngle, dAngle), BSideHem)
			modFunctionCalls.AddLineBP(BMidHip, BSideHem)
		End If

		' The back hem curve passes through a point 3 right of CbHem on its level. gdBHemline
		' stores that arc's length plus gdBHemlineExt in a global.
		dpP1.X = CbHem.X + 3
		dpP1.Y = CbHem.Y

		DrawHemlineCurve(CbHem, dpP1, BSideHem)

		gdBHemline = modCalc.LENGTHOFARC(CbHem, dpP1, BSideHem) + gdBHemlineExt


		If udtSetting.SeamAll > 0 Then
			DrawSheathFlaredBackHemline(BSideWaist, BSideHem, CbHem.Y)
		End If

		' The kick pleat here is placed at CbHem.Y, whereas the straight back uses BSideHem.Y.
		If (udtStyle.BKickPleat = True) Then
			DrawBackKickPleat(CbHem.Y)
		End If

	End Sub

	Friend Sub LiningPrincessStraightSkirtFront(ByRef WaistRightDart As Point2d, ByRef WaistLeftDart As Point2d, ByRef DartPoint As Point2d, ByRef FSideWaist As Point2d, _
					ByVal FHip As Double)


		' Fit 2 makes the side seam vertical by presetting the hip and hem at the side waist X
		' before the hemline calculator runs.
		If udtStyle.WaistFit = 2 Then
			FSideHip.X = FSideWaist.X
			FSideHip.Y = -udtSetting.HipDepth
			FSideHem.X = FSideWaist.X
			FSideHem.Y = 0
		Else
			FSideHip.X = -FHip
			FSideHip.Y = -udtSetting.HipDepth
		End If

		modCalcSkirtLengths.CalcFrontSkirtHemline(CfHem, FSideHip, FSideHem)

		' FCenterHem sits under the princess dart point at the centre-front hem level, and
		' FLDartPoint at the lower dart length; both feed the princess hem shapes.
		FCenterHem.X = DartPoint.X
		FCenterHem.Y = CfHem.Y

		FLDartPoint.X = DartPoint.X
		FLDartPoint.Y = -(udtSetting.LFDartLength)

		gActiveCAD.SetLayer(-1, 177)	'SHEATH_SIDE_FRONT
		gActiveCAD.SetColor(-1, colFacingSideFront)	'Orange


		' Same level tests as the plain straight front, but with no body-side switch, so only one
		' X direction is tested. The hem is moved onto the hip curve in the first and third
		' branches whatever the WaistFit.
		If FSideHem.Y >= -udtSetting.LFDartLength Then

			modCalcSheathHemlineInt.CalcFrontSideHemInt(FSideWaist, FSideHip, FSideHem)

			If udtStyle.WaistFit = 1 Or udtStyle.WaistFit = 3 Then
				If FSideWaist.X < FSideHem.X Then
					modFunctionCalls.AddLineBP(FSideWaist, FSideHem)
				ElseIf Math.Abs(FSideHem.X - FSideWaist.X) < 0.1 Then
					modFunctionCalls.AddLineBP(FSideWaist, FSideHem)
				Else
					dpP1.X = FSideHem.X
					dpP1.Y = FSideHem.Y + 0.25
					modFunctionCalls.AddArcBP(FSideWaist, dpP1, FSideHem)
				End If
			Else
				modFunctionCalls.AddLineBP(FSideWaist, FSideHem)
			End If

		ElseIf FSideHem.Y = -udtSetting.HipDepth Then
			If udtStyle.WaistFit = 1 Or udtStyle.WaistFit = 3 Then

				If FSideWaist.X < FSideHem.X Then
					modFunctionCalls.AddLineBP(FSideWaist, FSideHem)
				ElseIf Math.Abs(FSideHem.X - FSideWaist.X) < 0.1 Then
					modFunctionCalls.AddLineBP(FSideWaist, FSideHem)
				Else
					dpP1.X = FSideHem.X
					dpP1.Y = FSideHem.Y + 0.25
					modFunctionCalls.AddArcBP(FSideWaist, dpP1, FSideHem)
				End If
			Else
				modFunctionCalls.AddLineBP(FSideWaist, FSideHem)
			End If
		ElseIf FSideHem.Y > -udtSetting.HipDepth Then

			modCalcSheathHemlineInt.CalcFrontSideHemInt(FSideWaist, FSideHip, FSideHem)

			If udtStyle.WaistFit = 1 Or udtStyle.WaistFit = 3 Then
				If FSideWaist.X < FSideHem.X Then
					modFunctionCalls.AddLineBP(FSideWaist, FSideHem)
				ElseIf Math.Abs(FSideHem.X - FSideWaist.X) < 0.1 Then
					modFunctionCalls.AddLineBP(FSideWaist, FSideHem)
				Else
					dpP1.X = FSideHem.X
					dpP1.Y = FSideHem.Y + 0.25
					modFunctionCalls.AddArcBP(FSideWaist, dpP1, FSideHem)
				End If
			Else
				modFunctionCalls.AddLineBP(FSideWaist, FSideHem)
			End If
		Else

			dpP1.X = FSideHip.X
			dpP1.Y = FSideHip.Y + 0.25
			If udtStyle.WaistFit = 1 Or udtStyle.WaistFit = 3 Then
				If FSideWaist.X < FSideHem.X Then
					modFunctionCalls.AddLineBP(FSideWaist, FSideHip)
				ElseIf Math.Abs(FSideHem.X - FSideWaist.X) < 0.1 Then
					modFunctionCalls.AddLineBP(FSideWaist, FSideHip)
				Else
					modFunctionCalls.AddArcBP(FSideWaist, dpP1, FSideHip)
				End If
			Else
				modFunctionCalls.AddLineBP(FSideWaist, FSideHip)
			End If
			If udtStyle.SsBoxPleat = True Then
				DrawSkirtFrontSideBoxPleat(FSideHip, FSideHem)
			Else
				modFunctionCalls.AddLineBP(FSideHip, FSideHem)
			End If
		End If

		' Passes the centre, dart and side points to the princess hem-shape routine, which closes
		' the piece.
		SkirtFrontPrincessHemShapes(CfHem, FCenterHem, WaistRightDart, WaistLeftDart, FLDartPoint, FSideHip, FSideHem)

	End Sub

	Friend Sub LiningPrincessStraightSkirtBack(ByRef BLDartPoint As Point2d, ByRef WaistRightDart As Point2d, ByRef WaistLeftDart As Point2d, ByRef BSideWaist As Point2d, _
					ByVal BHip As Double)

		If udtStyle.WaistFit = 2 Then
			BSideHip.X = BSideWaist.X
			BSideHip.Y = -udtSetting.HipDepth

			BSideHem.X = BSideWaist.X
			BSideHem.Y = 0
		Else
			BSideHip.X = -(gdBodyWidth - BHip)
			BSideHip.Y = -udtSetting.HipDepth
		End If


		modCalcSkirtLengths.CalcBackSkirtHemline(CbHem, BSideHip, BSideHem)


		gActiveCAD.SetLayer(-1, 139)	'FACING_BACK
		gActiveCAD.SetColor(-1, colFacingBack)		'Magenta


		' The kick pleat is drawn on the FACING_BACK layer, at the side hem's Y, before the layer
		' switches to side-back.
		If (udtStyle.BKickPleat = True) Then
			DrawBackKickPleat(BSideHem.Y)
		End If

		BCenterHem.X = BLDartPoint.X
		BCenterHem.Y = CbHem.Y

		' BLDartPoint is ByRef, so setting its Y to the lower dart length changes the caller's
		' point; DrawLiningPrincessBackSkirt passes its BUDartPoint here.
		BLDartPoint.X = BLDartPoint.X
		BLDartPoint.Y = -(udtSetting.LBDartLength)

		gActiveCAD.SetLayer(-1, 178)	'SHEATH_SIDE_BACK
		gActiveCAD.SetColor(-1, colFacingSideBack)	'FTL = Black

		' This first branch draws its line or arc without checking WaistFit.
		If BSideHem.Y >= -udtSetting.LBDartLength Then

			modCalcSheathHemlineInt.CalcBackSideHemInt(BSideWaist, BSideHip, BSideHem)

			If BSideWaist.X > BSideHem.X Then
				modFunctionCalls.AddLineBP(BSideWaist, BSideHem)
			ElseIf Math.Abs(BSideHem.X - BSideWaist.X) < 0.1 Then
				modFunctionCalls.AddLineBP(BSideWaist, BSideHem)
			Else
				dpP1.X = BSideHem.X
				dpP1.Y = BSideHem.Y + 0.25
				modFunctionCalls.AddArcBP(BSideWaist, dpP1, BSideHem)
			End If

		ElseIf BSideHem.Y = -udtSetting.HipDepth Then
			If udtStyle.WaistFit = 1 Or udtStyle.WaistFit = 3 Then
				If BSideWaist.X > BSideHem.X Then
					modFunctionCalls.AddLineBP(BSideWaist, BSideHem)
				ElseIf Math.Abs(BSideHem.X - BSideWaist.X) < 0.1 Then
					modFunctionCalls.AddLineBP(BSideWaist, BSideHem)
				Else
					dpP1.X = BSideHem.X
					dpP1.Y = BSideHem.Y + 0.25
					modFunctionCalls.AddArcBP(BSideWaist, dpP1, BSideHem)
				End If
			Else
				modFunctionCalls.AddLineBP(BSideWaist, BSideHem)
			End If

		ElseIf BSideHem.Y > -udtSetting.HipDepth Then

			modCalcSheathHemlineInt.CalcBackSideHemInt(BSideWaist, BSideHip, BSideHem)

			If udtStyle.WaistFit = 1 Or udtStyle.WaistFit = 3 Then
				If BSideWaist.X > BSideHem.X Then
					modFunctionCalls.AddLineBP(BSideWaist, BSideHem)
				ElseIf Math.Abs(BSideHem.X - BSideWaist.X) < 0.1 Then
					modFunctionCalls.AddLineBP(BSideWaist, BSideHem)
				Else
					dpP1.X = BSideHem.X
					dpP1.Y = BSideHem.Y + 0.25
					modFunctionCalls.AddArcBP(BSideWaist, dpP1, BSideHem)
				End If
			Else
				modFunctionCalls.AddLineBP(BSideWaist, BSideHem)
			End If
		Else

			dpP1.X = BSideHip.X
			dpP1.Y = BSideHip.Y + 0.25
			If BSideWaist.X > dpP1.X Then
				modFunctionCalls.AddLineBP(BSideWaist, BSideHip)
			Else
				If udtStyle.WaistFit = 2 Then
					modFunctionCalls.AddLineBP(BSideWaist, BSideHip)
				Else
					modFunctionCalls.AddArcBP(BSideWaist, dpP1, BSideHip)
				End If
			End If
			' A notch at the side hip, oriented by a point 0.25 to its left, marks the joint
			' between the waist-to-hip part and the hip-to-hem part of the seam.
			dpP1.X = BSideHip.X - 0.25
			dpP1.Y = BSideHip.Y

			DrawNotch(BSideHip, dpP1)
			If udtStyle.SsBoxPleat = True Then
				DrawSkirtBackSideBoxPleat(BSideHip, BSideHem)
			Else
				modFunctionCalls.AddLineBP(BSideHip, BSideHem)
			End If
		End If


		SkirtBackPrincessHemShapes(CbHem, BCenterHem, WaistLeftDart, WaistRightDart, BLDartPoint, BSideHip, BSideHem)

	End Sub

	Friend Sub LiningSkirtFrontHemShapes(ByRef FacingBotPt As Point2d, ByRef CfHem As Point2d, ByRef FSideHem As Point2d)

		' Closure 11 takes the front extension from GetExtensions; otherwise FExtension is set to
		' the negated DartPtHorz.
		Select Case udtStyle.UClosure
			Case 11
				Call GetExtensions(FExtension, BExtension)
			Case Else
				FExtension = -udtSetting.DartPtHorz
		End Select
		gActiveCAD.SetLayer(-1, 129)	'SHEATH_FRONT
		gActiveCAD.SetColor(-1, colFacingFront)	'Black

		' "Rounded" hems start at the facing's bottom point; other shapes start at centre front on
		' the hem level.
		If udtStyleText.HemShape = "Rounded" Then
			dpP0.X = FacingBotPt.X
			dpP0.Y = FacingBotPt.Y
		Else
			dpP0.X = 0
			dpP0.Y = CfHem.Y
		End If

		' With a centre-front extension or tummy adjustment, the hem is a single arc through a
		' point 0.25 left of centre front, and gdFHemline holds that arc's length plus
		' gdFHemlineExt.
		If udtSetting.CfExtension <> 0 Or udtSetting.TummyAdj > 0 Then
			dpP1.X = -0.25
			dpP1.Y = CfHem.Y
			modFunctionCalls.AddArcBP(dpP0, dpP1, FSideHem)

			gdFHemline = modCalc.LENGTHOFARC(FSideHem, dpP1, CfHem) + gdFHemlineExt

		Else

			If udtStyleText.HemlineTreatment = "None" Then
				If udtStyleText.HemShape = "Rounded" Then

					gActiveCAD.SetLayer(-1, 177)	'SHEATH_SIDE_FRONT
					gActiveCAD.SetColor(-1, colFacingSideFront)	'Orange FF8000

					modFunctionCalls.AddLineBP(FacingBotPt, FSideHem)
				Else
					Select Case udtStyle.UClosure
						Case 11
							dpP0.X = FExtension
							dpP0.Y = 0
							' CfHem is ByRef and, when called from the straight builder, is the
							' module field. Moving it out to -FExtension and down by FrontHemDepth
							' (-20 becomes -21 with depth 1) changes the point later used for
							' gdFHemline.
							CfHem.X = -FExtension
							CfHem.Y = CfHem.Y - udtSetting.FrontHemDepth

							modFunctionCalls.AddLineBP(dpP0, CfHem)
							dpP0.X = -FExtension
							dpP0.Y = CfHem.Y - udtSetting.FrontHemDepth

							modFunctionCalls.AddLineBP(CfHem, FSideHem)
						Case Else
							gActiveCAD.SetLayer(-1, 129)	'SHEATH_FRONT
							gActiveCAD.SetColor(-1, colFacingFront)	'Black

							DrawHemline(dpP0, FacingBotPt)

							gActiveCAD.SetLayer(-1, 177)	'SHEATH_SIDE_FRONT
							gActiveCAD.SetColor(-1, colFacingSideFront)	'Orange FF8000

							DrawHemline(FacingBotPt, FSideHem)
					End Select
				End If
			Else

				modFunctionCalls.AddLineBP(dpP0, FSideHem)
			End If

			' gdFHemline here is the straight distance from the side hem to CfHem, measured after
			' any closure-11 move, plus gdFHemlineExt.
			gdFHemline = modCalc.LINELENGTH(FSideHem, CfHem) + gdFHemlineExt

		End If

		' Seam allowance is drawn only when the closure is not 11, SeamAll is positive, the
		' treatment is "None", there is no CF extension or tummy adjustment, and the shape is not
		' rounded.
		If udtStyle.UClosure <> 11 Then
			If udtSetting.SeamAll > 0 Then

				If udtStyleText.HemlineTreatment = "None" Then

					If udtSetting.CfExtension <> 0 Or udtSetting.TummyAdj > 0 Then
					Else
						If udtStyleText.HemShape <> "Rounded" Then
							DrawLiningStraightFrontHemline(FacingBotPt, FSideHem)
						End If
					End If
				End If
			End If

		End If

	End Sub

	Friend Sub DrawLiningStraightFrontHemline(ByRef FacingBotPt As Point2d, ByRef FSideHem As Point2d)

		gActiveCAD.SetLayer(-1, 129)	'SHEATH_FRONT
		gActiveCAD.SetColor(-1, colFacingFront)	'Black

		HemAllowance = udtSetting.SeamAll

		' Front-piece allowance: a horizontal line HemAllowance below the hem, from SeamAll left
		' of the facing bottom to centre front, plus a vertical drop at that X. SeamAll 0.625 and
		' FacingBotPt (-3, -20) give a drop at X -3.625 from -20 to -20.625.
		dpP0.X = FacingBotPt.X - udtSetting.SeamAll
		dpP0.Y = FacingBotPt.Y - HemAllowance
		dpP1.X = 0
		dpP1.Y = FSideHem.Y - HemAllowance
		modMarkings.DrawHemlineSeam(dpP0, dpP1)

		dpP0.X = FacingBotPt.X - udtSetting.SeamAll
		dpP0.Y = FacingBotPt.Y
		dpP1.X = FacingBotPt.X - udtSetting.SeamAll
		dpP1.Y = FacingBotPt.Y - HemAllowance
		modMarkings.DrawHemlineSeam(dpP0, dpP1)

		gActiveCAD.SetLayer(-1, 177)	'SHEATH_SIDE_FRONT
		gActiveCAD.SetColor(-1, colFacingSideFront)	'Orange FF8000

		' The side-piece allowance mirrors it on the other side of the facing edge, at
		' FacingBotPt.X + SeamAll, and runs to SeamAll inside the side hem.
		dpP0.X = FSideHem.X - udtSetting.SeamAll
		dpP0.Y = FSideHem.Y - HemAllowance
		dpP1.X = FacingBotPt.X + udtSetting.SeamAll
		dpP1.Y = FacingBotPt.Y - HemAllowance
		modMarkings.DrawHemlineSeam(dpP0, dpP1)

		dpP0.X = FacingBotPt.X + udtSetting.SeamAll
		dpP0.Y = FacingBotPt.Y
		dpP1.X = FacingBotPt.X + udtSetting.SeamAll
		dpP1.Y = FacingBotPt.Y - HemAllowance
		modMarkings.DrawHemlineSeam(dpP0, dpP1)
		' With a box pleat, the vertical drop at the side seam is left out.
		If udtStyle.SsBoxPleat = False Then
			dpP0.X = FSideHem.X - udtSetting.SeamAll
			dpP0.Y = FSideHem.Y
			dpP1.X = FSideHem.X - udtSetting.SeamAll
			dpP1.Y = FSideHem.Y - HemAllowance
			modMarkings.DrawHemlineSeam(dpP0, dpP1)
		End If
	End Sub

	Friend Sub DrawLiningStraightPrincessFrontHemline(ByRef CfHem As Point2d, ByRef FSideHem As Point2d, ByRef FCenterHem As Point2d)

		gActiveCAD.SetLayer(-1, 129)	'SHEATH_FRONT
		gActiveCAD.SetColor(-1, colFacingFront)	'Black

		HemAllowance = udtSetting.SeamAll

		' HemShape 6 skips the centre-front allowance, and of the wrap shapes only "Straight"
		' draws it.
		If udtStyle.HemShape <> 6 Then	'Rounded skirt
			Select Case udtStyleText.SkirtWrapShape
				Case "Straight"
					'Draw center front hemline
					If udtStyle.SsBoxPleat = False Then
						dpP0.X = FCenterHem.X - udtSetting.SeamAll
						dpP0.Y = FCenterHem.Y
						dpP1.X = FCenterHem.X - udtSetting.SeamAll
						dpP1.Y = FCenterHem.Y - HemAllowance
						modMarkings.DrawHemlineSeam(dpP0, dpP1)
					End If
					dpP0.X = CfHem.X
					dpP0.Y = CfHem.Y - HemAllowance
					dpP1.X = FCenterHem.X - udtSetting.SeamAll
					dpP1.Y = CfHem.Y - HemAllowance
					modMarkings.DrawHemlineSeam(dpP0, dpP1)

			End Select
		End If

		gActiveCAD.SetLayer(-1, 177)	'SHEATH_SIDE_FRONT
		gActiveCAD.SetColor(-1, colFacingSideFront)	'Orange FF8000
		' The side-piece allowance is drawn only when both CfExtension and TummyAdj are zero.
		If udtSetting.CfExtension = 0 And udtSetting.TummyAdj = 0 Then
			If udtStyle.SsBoxPleat = False Then

				dpP0.X = FCenterHem.X + udtSetting.SeamAll
				dpP0.Y = FCenterHem.Y
				dpP1.X = FCenterHem.X + udtSetting.SeamAll
				dpP1.Y = FCenterHem.Y - HemAllowance
				modMarkings.DrawHemlineSeam(dpP0, dpP1)
			End If

			dpP0.X = FCenterHem.X + udtSetting.SeamAll
			dpP0.Y = FSideHem.Y - HemAllowance
			dpP1.X = FSideHem.X - udtSetting.SeamAll
			dpP1.Y = FSideHem.Y - HemAllowance
			modMarkings.DrawHemlineSeam(dpP0, dpP1)
			If udtStyle.SsBoxPleat = False Then

				dpP0.X = FSideHem.X - udtSetting.SeamAll
				dpP0.Y = FSideHem.Y
				dpP1.X = FSideHem.X - udtSetting.SeamAll
				dpP1.Y = FSideHem.Y - HemAllowance
				modMarkings.DrawHemlineSeam(dpP0, dpP1)
			End If
			' A final short segment closes the allowance, from SeamAll inside the side hem out to
			' the side hem's X.
			dpP0.X = FSideHem.X - udtSetting.SeamAll
			dpP0.Y = FSideHem.Y - HemAllowance
			dpP1.X = FSideHem.X
			dpP1.Y = FSideHem.Y - HemAllowance
			modMarkings.DrawHemlineSeam(dpP0, dpP1)
		End If
	End Sub

	''' <summary>
	''' FArmDepth and SideHem are the top and bottom of the side seam as passed by the flared
	''' builder, and FinLength is the centre-front hem Y.
	''' </summary>
	Friend Sub DrawLiningFlaredFrontHemline(ByRef FacingBotPt As Point2d, ByRef FArmDepth As Point2d, ByRef SideHem As Point2d, ByRef FinLength As Double)

		gActiveCAD.SetLayer(-1, 129)	'SHEATH_FRONT
		gActiveCAD.SetColor(-1, colFacingFront)	'Black

		HemAllowance = udtSetting.SeamAll
		dpP0.X = 0
		dpP0.Y = FinLength - HemAllowance
		dpP1.X = FacingBotPt.X - udtSetting.SeamAll
		dpP1.Y = FacingBotPt.Y - HemAllowance
		modMarkings.DrawHemlineSeam(dpP0, dpP1)

		dpP0.X = FacingBotPt.X - udtSetting.SeamAll
		dpP0.Y = FinLength
		dpP1.X = FacingBotPt.X - udtSetting.SeamAll
		dpP1.Y = FacingBotPt.Y - HemAllowance
		modMarkings.DrawHemlineSeam(dpP0, dpP1)

		gActiveCAD.SetLayer(-1, 177)	'SHEATH_SIDE_FRONT
		gActiveCAD.SetColor(-1, colFacingSideFront)	'Orange FF8000

		' P0 and P1 are points SeamAll along the side seam from each end, which give the seam's
		' direction at both ends.
		modCalc.Locate(FArmDepth, SideHem, udtSetting.SeamAll, P0)

		modCalc.Locate(SideHem, FArmDepth, udtSetting.SeamAll, P1)

		' Going by LinePt's other uses here, these two calls place points SeamAll off the seam at
		' ±gdRAngle and store them back into the ByRef FArmDepth and SideHem, so the caller's side
		' waist and side hem points change.
		modCalc.LinePt(FArmDepth, P0, udtSetting.SeamAll, -gdRAngle, FArmDepth)

		modCalc.LinePt(SideHem, P1, udtSetting.SeamAll, gdRAngle, SideHem)
		' The negative distance puts P0 HemAllowance beyond the offset side hem, away from
		' FArmDepth, so this line extends the side seam past the hem by the allowance.
		modCalc.Locate(SideHem, FArmDepth, -HemAllowance, P0)
		modMarkings.DrawHemlineSeam(SideHem, P0)

		dpP0.X = FacingBotPt.X + udtSetting.SeamAll
		dpP0.Y = FinLength - HemAllowance
		dpP1.X = FacingBotPt.X
		dpP1.Y = FinLength - HemAllowance

		' The allowance hem is a curve from SeamAll right of the facing edge, through the facing's
		' X at HemAllowance below FinLength, ending at P0.
		modMarkings.DrawHemlineSeamCurve(dpP0, dpP1, P0)
		dpP0.X = FacingBotPt.X + udtSetting.SeamAll
		dpP0.Y = FinLength
		dpP1.X = FacingBotPt.X + udtSetting.SeamAll
		dpP1.Y = FacingBotPt.Y - HemAllowance
		modMarkings.DrawHemlineSeam(dpP0, dpP1)
	End Sub

	''' <summary>
	''' Draws a curved front hem without the hemline calculators; its positions are fractions of
	''' FHip measured from centre front.
	''' </summary>
	Friend Sub LiningCurvedHemShapeFront(ByRef FacingBotPt As Point2d, ByVal FHip As Double)

		gActiveCAD.SetLayer(-1, 129)	'SHEATH_FRONT
		gActiveCAD.SetColor(-1, colFacingFront)	'Black

		dpP0.X = 0
		dpP0.Y = FacingBotPt.Y

		modFunctionCalls.AddLineBP(dpP0, FacingBotPt)

		gActiveCAD.SetLayer(-1, 177)	'SHEATH_SIDE_FRONT
		gActiveCAD.SetColor(-1, colFacingSideFront)	'Orange FF8000

		dpP1.X = FacingBotPt.X - 0.25
		dpP1.Y = FacingBotPt.Y
		' With FHip 10 and FacingBotPt.Y -20, the first arc ends at (-6.7, -18.5) and the second
		' at (-10.5, -17).
		dpP2.X = -(FHip * 0.67)
		dpP2.Y = FacingBotPt.Y + 1.5

		modFunctionCalls.AddArcBP(FacingBotPt, dpP1, dpP2)

		dpP0.X = -(FHip * 0.67)
		dpP0.Y = FacingBotPt.Y + 1.5
		dpP1.X = -(FHip * 0.75)
		dpP1.Y = FacingBotPt.Y + 2
		dpP2.X = -(FHip + 0.5)
		dpP2.Y = FacingBotPt.Y + 3
		modFunctionCalls.AddArcBP(dpP0, dpP1, dpP2)

		' The side seam is a straight line from 0.75 inside the hip width at waist level down to
		' the second arc's end.
		dpP0.X = -(FHip - 0.75)
		dpP0.Y = 0
		dpP1.X = -(FHip + 0.5)
		dpP1.Y = FacingBotPt.Y + 3

		modFunctionCalls.AddLineBP(dpP0, dpP1)

	End Sub


End Module
