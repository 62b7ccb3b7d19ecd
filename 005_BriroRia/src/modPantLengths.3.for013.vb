' modPantLengths routines of modPantLengths.3.vb that 013 also compile (linked).
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic

Partial Module modPantLengths

	''' <summary>
	''' These are shared scratch values. Every branch overwrites dpP0, dpP1, dpP2, P0 and P1, so
	''' nothing should rely on them between calls.
	''' </summary>
	''' <summary>
	''' Ss and Inseam are ByRef because the bootcut and fitted legs rotate them about the knee, so
	''' the caller gets the moved hem ends. Inside this Sub the parameters hide the module fields of
	''' the same name.
	''' </summary>
	Friend Sub DrawPantsBackSSInseam(ByRef BSideHip As modStructures.Point2d, ByRef BSideWaist As modStructures.Point2d, ByRef BCrotchExt As Double, ByRef BCrotchPt As modStructures.Point2d, ByRef BGrain As Double, ByRef BHem As Double, ByRef Ss As modStructures.Point2d, ByRef Inseam As modStructures.Point2d)
		Dim ss1, dSideHipY As Double
		Select Case udtStyleText.LStyle
			Case "Side Placket"
				ss1 = udtSetting.ButtonWidth + 0.375 + udtSetting.SeamAll * 2
			Case Else
				ss1 = udtSetting.SeamAll
		End Select
		' dSideHipY is the knee-line Y where the straight, bootcut, flared and fitted legs break
		' their seams. Waist style 9 also adds FYokeDepth. Example: BSideWaist.Y 0, KneeDepth 22
		' and SsDrop 0.5 give -21.5, or -18.5 when FYokeDepth is 3.
		If udtStyle.LWaist = 9 Then
			dSideHipY = BSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop + udtSetting.FYokeDepth
		Else
			dSideHipY = BSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop
		End If
		' Only legs whose finished length reaches past the knee line get knee-based shaping.
		' Shorter legs take the Else branch: a straight side seam and one inseam arc. Example:
		' KneeDepth 22 and gdCrotchDepth 10 give a threshold of 12, so PantsFinLength 30 uses the
		' leg style and 10 does not.
		If udtSetting.PantsFinLength > udtSetting.KneeDepth - gdCrotchDepth Then
			Select Case udtStyle.PantLegStyle
				Case 2 'Tapered
					Select Case giGarmentType
						Case 6
							Select Case udtStyleText.LStyle
								Case "Wrap Pants"
									AddLineBP(BSideHip, Ss)
								Case "No Sideseam"
								Case Else
									' The side seam starts 1 + HipShape below BSideHip in Y. This
									' start point is used throughout this Sub, except that Wrap
									' Pants start at BSideHip itself.
									dpP0.X = BSideHip.X
									dpP0.Y = BSideHip.Y - (1 + udtSetting.HipShape)
									AddLineBP(dpP0, Ss)
							End Select
						Case Else
							dpP0.X = BSideHip.X
							dpP0.Y = BSideHip.Y - (1 + udtSetting.HipShape)
							AddLineBP(dpP0, Ss)
					End Select
					' For the pouf hemline, a filled mark goes GodetHeight from the hem end Ss
					' back along the side seam toward dpP0.
					If udtStyle.PantsHemline = 3 Then 'POUF
						Locate(Ss, dpP0, udtSetting.GodetHeight, dpP1)
						FilledCircleMarking(dpP1)
					End If
					AddLineBP(Inseam, BCrotchPt)
					If udtStyle.PantGusset Then
						' The gusset notch sits half of gdGussetLength from the crotch point along
						' the inseam, and the crotch point itself gets an open circle.
						Locate(BCrotchPt, Inseam, gdGussetLength / 2, P0)
						FilledCircleMarking(P0)
						CircleMarking(BCrotchPt)
					End If
					If udtStyle.PantsHemline = 3 Then
						Locate(Inseam, BCrotchPt, udtSetting.GodetHeight, dpP1)
						FilledCircleMarking(dpP1)
					End If
					' Garment type 5 with UStyle 10 adds a line SeamAll inside the side seam, and
					' only when SeamAll is positive. Each end is first stepped SeamAll along the
					' seam from its own end, then turned off it by gdRAngle. The two signs are
					' opposite because the two steps point opposite ways.
					If giGarmentType = 5 Then
						If udtStyle.UStyle = 10 Then
							If udtSetting.SeamAll > 0 Then
								dpP0.X = BSideHip.X
								dpP0.Y = BSideHip.Y - (1 + udtSetting.HipShape)
								Locate(dpP0, Ss, udtSetting.SeamAll, P0)
								Locate(Ss, dpP0, udtSetting.SeamAll, P1)
								LinePt(dpP0, P0, udtSetting.SeamAll, gdRAngle, P0)
								LinePt(Ss, P1, udtSetting.SeamAll, -gdRAngle, P1)
								AddLineBP(P0, P1)
							End If
						End If
					End If
				Case 1 'Straight
					If udtStyleText.LStyle <> "No Sideseam" Then
						dpP0.X = BSideHip.X
						dpP0.Y = BSideHip.Y - (1 + udtSetting.HipShape)
						' The straight leg breaks the side seam at the knee line, BHem/2 + KneeCir
						' from the grain X, BSideHip.X - BGrain. The inseam knee point sits the
						' same distance on the other side. Example: BSideHip.X -10, BGrain 5, BHem
						' 8 and KneeCir 0.5 give a centre of -15, a side knee of -10.5 and an
						' inseam knee of -19.5.
						dpP1.X = BSideHip.X - BGrain + BHem / 2 + udtSetting.KneeCir
						dpP1.Y = dSideHipY
						AddLineBP(dpP0, dpP1)
						dpP0.X = BSideHip.X - BGrain + BHem / 2 + udtSetting.KneeCir
						dpP0.Y = dSideHipY
						AddLineBP(dpP0, Ss)
					End If
					If udtStyle.PantsHemline = 3 Then
						Locate(Ss, dpP0, udtSetting.GodetHeight, dpP1)
						FilledCircleMarking(dpP1)
					End If
					dpP0.X = BSideHip.X - BGrain - BHem / 2 - udtSetting.KneeCir
					dpP0.Y = dSideHipY
					dpP1.X = BSideHip.X - BGrain - BHem / 2 - udtSetting.KneeCir
					dpP1.Y = dSideHipY + 0.25
					' The crotch curve runs between the inseam knee point and BCrotchPt, passing a
					' second point 0.25 higher in Y.
					AddArcBP(dpP0, dpP1, BCrotchPt)
					If udtStyle.PantGusset Then
						LocatePtArc(BCrotchPt, dpP1, dpP0, gdGussetLength / 2, P0)
						FilledCircleMarking(P0)
						CircleMarking(BCrotchPt)
					End If
					' dpP1 is reset to the knee point because the arc step left it 0.25 higher.
					' The lower inseam runs straight from the hem to the knee.
					dpP1.X = BSideHip.X - BGrain - BHem / 2 - udtSetting.KneeCir
					dpP1.Y = dSideHipY
					AddLineBP(Inseam, dpP1)
					If udtStyle.PantsHemline = 3 Then
						Locate(Inseam, dpP1, udtSetting.GodetHeight, dpP1)
						FilledCircleMarking(dpP1)
					End If
				Case 3 'Bootcut
					dpP0.X = BSideHip.X
					dpP0.Y = BSideHip.Y - (1 + udtSetting.HipShape)
					dpP1.X = BSideHip.X - BGrain + BHem / 2 + udtSetting.KneeCir
					dpP1.Y = dSideHipY
					AddLineBP(dpP0, dpP1)
					dpP0.X = BSideHip.X - BGrain + BHem / 2 + udtSetting.KneeCir
					dpP0.Y = dSideHipY
					' Bootcut turns half of PantFlare into an angle at the knee. Ss is then
					' rotated about the knee point at its original distance, so the knee-to-hem
					' length is unchanged. The inseam below uses the negative angle, so its hem
					' end turns the opposite way.
					dAngle = INCHtoRAD(dpP0, Ss, udtSetting.PantFlare / 2)
					LegLength = LINELENGTH(dpP0, Ss)
					LinePt(dpP0, Ss, LegLength, dAngle, Ss)
					AddLineBP(dpP0, Ss)
					dpP1.X = BSideHip.X - BGrain - BHem / 2 - udtSetting.KneeCir
					dpP1.Y = dSideHipY + 0.25
					dpP2.X = BSideHip.X - BGrain - BHem / 2 - udtSetting.KneeCir
					dpP2.Y = dSideHipY
					AddArcBP(BCrotchPt, dpP1, dpP2)
					If udtStyle.PantGusset Then
						LocatePtArc(BCrotchPt, dpP1, dpP2, gdGussetLength / 2, P0)
						FilledCircleMarking(P0)
						CircleMarking(BCrotchPt)
					End If
					dpP0.X = BSideHip.X - BGrain - BHem / 2 - udtSetting.KneeCir
					dpP0.Y = dSideHipY
					dAngle = INCHtoRAD(dpP0, Inseam, udtSetting.PantFlare / 2)
					LegLength = LINELENGTH(dpP0, Inseam)
					LinePt(dpP0, Inseam, LegLength, -dAngle, Inseam)
					AddLineBP(dpP0, Inseam)
				Case 4 'Flared
					Select Case giGarmentType
						Case 6
							Select Case udtStyleText.LStyle
								Case "Wrap Pants"
									AddLineBP(BSideHip, Ss)
								Case "No Sideseam"
								Case Else
									dpP0.X = BSideHip.X
									dpP0.Y = BSideHip.Y - (1 + udtSetting.HipShape)
									If udtStyleText.LStyle = "Side Placket" Then
										DrawMarkings(dpP0, Ss)
									Else
										AddLineBP(dpP0, Ss)
									End If
							End Select
						Case Else
							dpP0.X = BSideHip.X
							dpP0.Y = BSideHip.Y - (1 + udtSetting.HipShape)
							If udtStyleText.LStyle = "Side Placket" Then
								DrawMarkings(dpP0, Ss)
							Else
								AddLineBP(dpP0, Ss)
							End If
					End Select
					If udtStyle.PantsHemline = 3 Then 'POUF
						Locate(Ss, dpP0, udtSetting.GodetHeight, dpP1)
						FilledCircleMarking(dpP1)
					End If
					' The flared inseam breaks at a fixed X of -(gdBodyWidth + BCrotchExt - 1),
					' not at a grain-based knee width. For gdBodyWidth 10 and BCrotchExt 3 that is
					' -12.
					dpP1.X = -(gdBodyWidth + BCrotchExt - 1)
					dpP1.Y = dSideHipY + 0.25
					dpP2.X = -(gdBodyWidth + BCrotchExt - 1)
					dpP2.Y = dSideHipY
					AddArcBP(BCrotchPt, dpP1, dpP2)
					If udtStyle.PantGusset Then
						LocatePtArc(BCrotchPt, dpP1, dpP2, gdGussetLength / 2, P0)
						FilledCircleMarking(P0)
						CircleMarking(BCrotchPt)
					End If
					AddLineBP(Inseam, dpP2)
					If udtStyle.PantsHemline = 3 Then
						Locate(Inseam, dpP2, udtSetting.GodetHeight, dpP1)
						FilledCircleMarking(dpP1)
					End If
					If giGarmentType = 5 Then
						' The overalls allowance line starts at X -(gdBodyWidth - BHip - SeamAll),
						' level with the side seam start, and ends at Ss moved SeamAll in +X.
						' Example: gdBodyWidth 10, BHip 9 and SeamAll 0.625 give a start X of
						' -0.375.
						If udtStyleText.UStyle = "Overalls" Then
							If udtSetting.SeamAll > 0 Then
								P0.X = -(gdBodyWidth - BHip - udtSetting.SeamAll)
								P0.Y = BSideHip.Y - (1 + udtSetting.HipShape)
								P1.X = Ss.X + udtSetting.SeamAll
								P1.Y = Ss.Y
								AddLineBP(P0, P1)
							End If
						End If
					End If
				Case 5 'Fitted
					dpP0.X = BSideHip.X
					dpP0.Y = BSideHip.Y - (1 + udtSetting.HipShape)
					dpP1.X = BSideHip.X - BGrain + BHem / 2 + udtSetting.KneeCir
					dpP1.Y = dSideHipY
					AddLineBP(dpP0, dpP1)
					dpP0.X = BSideHip.X - BGrain + BHem / 2 + udtSetting.KneeCir
					dpP0.Y = dSideHipY
					dAngle = INCHtoRAD(dpP0, Ss, udtSetting.PantFlare / 2)
					LegLength = LINELENGTH(dpP0, Ss)
					LinePt(dpP0, Ss, LegLength, dAngle, Ss)
					dpP0.X = BSideHip.X - BGrain + BHem / 2 + udtSetting.KneeCir
					dpP0.Y = dSideHipY
					dpP1.X = Ss.X
					dpP1.Y = Ss.Y + 0.25
					' After the rotation, a side seam whose knee and hem X agree to one decimal is
					' drawn as a line. Otherwise it is an arc through a point 0.25 above Ss.
					' Example: 4.96 and 5.04 both round to 5.0, so a line is drawn.
					If Math.Round(dpP0.X, 1) = Math.Round(Ss.X, 1) Then
						AddLineBP(dpP0, Ss)
					Else
						AddArcBP(dpP0, dpP1, Ss)
					End If
					dpP1.X = BSideHip.X - BGrain - BHem / 2 - udtSetting.KneeCir
					dpP1.Y = dSideHipY + 0.25
					dpP2.X = BSideHip.X - BGrain - BHem / 2 - udtSetting.KneeCir
					dpP2.Y = dSideHipY
					AddArcBP(BCrotchPt, dpP1, dpP2)
					If udtStyle.PantGusset Then
						LocatePtArc(BCrotchPt, dpP1, dpP2, gdGussetLength / 2, P0)
						FilledCircleMarking(P0)
						CircleMarking(BCrotchPt)
					End If
					dpP0.X = BSideHip.X - BGrain - BHem / 2 - udtSetting.KneeCir
					dpP0.Y = dSideHipY
					dAngle = INCHtoRAD(dpP0, Inseam, udtSetting.PantFlare / 2)
					LegLength = LINELENGTH(dpP0, Inseam)
					LinePt(dpP0, Inseam, LegLength, -dAngle, Inseam)
					dpP0.X = BSideHip.X - BGrain - BHem / 2 - udtSetting.KneeCir
					dpP0.Y = dSideHipY
					dpP1.X = Inseam.X
					dpP1.Y = Inseam.Y + 0.25
					' The fitted inseam makes the same line-or-arc choice, measured against the
					' rotated Inseam.
					If Math.Round(dpP0.X, 1) = Math.Round(Inseam.X, 1) Then
						AddLineBP(dpP0, Inseam)
					Else
						AddArcBP(dpP0, dpP1, Inseam)
					End If
			End Select
		Else
			Select Case giGarmentType
				Case 6
					Select Case udtStyleText.LStyle
						Case "Wrap Pants"
							AddLineBP(BSideHip, Ss)
						Case "No Sideseam"
						Case Else
							dpP0.X = BSideHip.X
							dpP0.Y = BSideHip.Y - (1 + udtSetting.HipShape)
							AddLineBP(dpP0, Ss)
					End Select
				Case Else
					dpP0.X = BSideHip.X
					dpP0.Y = BSideHip.Y - (1 + udtSetting.HipShape)
					AddLineBP(dpP0, Ss)
			End Select
			' For short legs the whole inseam is one arc from the hem end Inseam to BCrotchPt,
			' through a point 0.25 above Inseam in Y.
			dpP1.X = Inseam.X
			dpP1.Y = Inseam.Y + 0.25
			AddArcBP(Inseam, dpP1, BCrotchPt)
			If udtStyle.PantGusset Then
				LocatePtArc(BCrotchPt, dpP1, Inseam, gdGussetLength / 2, P0)
				FilledCircleMarking(P0)
				CircleMarking(BCrotchPt)
			End If
		End If
		' The pouf hemline adds a pleat. P0 is the hem midpoint and dpP1 the point GodetHeight
		' above it. Three pleat lines meet at dpP1: one from the midpoint and one from SeamAll on
		' either side of it. dpP1 must be set before dpP0 is reused for the two side lines.
		If udtStyle.PantsHemline = 3 Then
			LocateMid(Ss, Inseam, P0)
			dpP1.X = P0.X
			dpP1.Y = P0.Y + udtSetting.GodetHeight
			DrawPleatCenter(dpP1, P0)
			dpP0.X = P0.X + udtSetting.SeamAll
			dpP0.Y = P0.Y
			DrawPleatCenter(dpP0, dpP1)
			dpP0.X = P0.X - udtSetting.SeamAll
			dpP0.Y = P0.Y
			DrawPleatCenter(dpP0, dpP1)
			FilledCircleMarking(dpP1)
		End If
	End Sub

End Module
