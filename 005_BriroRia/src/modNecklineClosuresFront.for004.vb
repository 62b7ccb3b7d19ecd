' modNecklineClosuresFront routines of modNecklineClosuresFront.vb that 004 also compile (linked).
Option Strict Off
Option Explicit On

Partial Module modNecklineClosuresFront

	' Draws a vertical line
	'==================================================================================================
	' Parameters: FExtension - wrap extension;  CfNeckPt, CfHem - points at CF Neck, Hem
	' Returns: none
	'==================================================================================================
	Friend Sub DrawFrontNoClosure(ByVal FExtension As Double, ByVal CfNeckPt As modStructures.Point2d, ByVal CfHem As modStructures.Point2d, ByVal HemAllowance As Double, ByVal iLayerNum As Integer, ByVal LayerColor As System.Drawing.Color)

		' Layer and colour are set before any branch, so even the early exit for neckline 8 leaves
		' iLayerNum active.
		gActiveCAD.SetLayer(-1, iLayerNum)
		gActiveCAD.SetColor(-1, LayerColor)

		' A component draws a CF spanning SeamAll past both ends, with its label 0.125 left of the
		' CF and 1 below the neck.
		If giComponentFlag = 2 Then
			dpP0.X = CfHem.X : dpP0.Y = CfHem.Y - udtSetting.SeamAll
			dpP1.X = CfNeckPt.X : dpP1.Y = CfNeckPt.Y + udtSetting.SeamAll
			DrawCF(dpP0, dpP1)

			dpP0.X = -0.125 : dpP0.Y = CfNeckPt.Y - 1
			DrawCFText(dpP0)
		Else
			' Leotards with leg style 5 get a plain line drawn upward. Other leotards get a CF
			' marking extended SeamAll above the neck, plus a hem extension only at ULength 3.
			Select Case udtStyleText.UStyle
				Case "Leotard", "Skirted Leotard"
					If udtStyle.LeotardLegStyle = 5 Then
						Call AddLineBP(CfHem, CfNeckPt)

					Else

						DrawCF(CfNeckPt, CfHem)
						dpP1.X = CfNeckPt.X : dpP1.Y = CfNeckPt.Y + udtSetting.SeamAll
						DrawCF(CfNeckPt, dpP1)

						' hemline markings, if length is shortened
						If udtStyle.ULength = 3 Then
							dpP1.X = CfHem.X : dpP1.Y = CfHem.Y - udtSetting.SeamAll
							DrawCF(CfHem, dpP1)
						End If
					End If


				Case Else
					' Type 5 and "Overalls": neckline 14 draws only the CF marking. ULength 1 to 3
					' add extensions (SeamAll above the neck, HemAllowance below the hem), and
					' other lengths get a plain line. The label is placed at half the neck height.
					If giGarmentType = 5 Or udtStyleText.UStyle = "Overalls" Then
						Select Case udtStyle.FNeckline
							Case 14
								DrawCF(CfHem, CfNeckPt)
							Case Else
								Select Case udtStyle.ULength
									Case 1, 2, 3
										DrawCF(CfHem, CfNeckPt)
										If udtSetting.SeamAll > 0 Then
											dpP1.X = CfNeckPt.X : dpP1.Y = CfNeckPt.Y + udtSetting.SeamAll
											DrawCF(CfNeckPt, dpP1)

											dpP1.X = CfHem.X : dpP1.Y = CfHem.Y - HemAllowance
											DrawCF(CfHem, dpP1)
										End If
									Case Else
										Call AddLineBP(CfHem, CfNeckPt)
								End Select
						End Select

						' draw CF text
						dpP0.X = -0.125 : dpP0.Y = CfNeckPt.Y / 2
						DrawCFText(dpP0)
					ElseIf gbFlareCf = True Then
						dpP0.X = 0 : dpP0.Y = 0
						dpP1.X = 0 : dpP1.Y = udtMeas.Cf
						dAngle = INCHtoRAD(dpP0, dpP1, udtSetting.HemFlare)
						dAngle = dAngle / 2

						LegLength = LINELENGTH(CfNeckPt, CfHem)
						LinePt(CfNeckPt, CfHem, LegLength, dAngle, CfHem)
						Call AddLineBP(CfHem, CfNeckPt)
						dpP0.X = 0 : dpP0.Y = CfHem.Y
						dpP1.X = 0.25 : dpP1.Y = CfHem.Y
						' The hem curve starts at the origin, passes 0.25 across, and ends at the
						' moved hem.
						DrawHemlineCurve(dpP0, dpP1, CfHem)

						dpP0.X = -0.125 : dpP0.Y = CfNeckPt.Y / 2
						DrawCFText(dpP0)

						'seamline
						If udtSetting.SeamAll > 0.0# Then
							' The seam offsets P0 and P1 lie SeamAll in from each end and SeamAll
							' off the line at opposite gdRAngle signs. P1 is then re-placed by
							' Locate at -HemWidth from P0 before the hem seam and its curve are
							' drawn.
							Locate(CfHem, CfNeckPt, udtSetting.SeamAll, P0)
							Call LinePt(CfHem, P0, udtSetting.SeamAll, -gdRAngle, P0)

							Locate(CfNeckPt, CfHem, udtSetting.SeamAll, P1)
							Call LinePt(CfNeckPt, P1, udtSetting.SeamAll, gdRAngle, P1)
							Locate(P0, P1, -udtSetting.HemWidth, P1)

							DrawHemlineSeam(P0, P1)

							dpP0.X = 0 : dpP0.Y = CfHem.Y - HemAllowance
							dpP1.X = 0.25 : dpP1.Y = CfHem.Y - HemAllowance
							DrawHemlineSeamCurve(dpP0, dpP1, P1)
						End If
					ElseIf udtStyleText.UStyle = "Scarf Wrap" Then
						' "Scarf Wrap" ignores the passed extension and uses 12. The outline is
						' the CF marking plus a box out to X = 12, with a shaped hem and seam
						' marks at 12 + SeamAll.
						FExtension = 12
						DrawMarkings(CfNeckPt, CfHem)

						dpP0.X = FExtension : dpP0.Y = CfNeckPt.Y
						AddLineBP(dpP0, CfNeckPt)
						dpP0.X = FExtension : dpP0.Y = CfNeckPt.Y
						dpP1.X = FExtension : dpP1.Y = CfHem.Y
						AddLineBP(dpP0, dpP1)

						DrawHemline(CfHem, dpP1)

						' seam allowances
						If udtSetting.SeamAll > 0 Then
							dpP0.X = FExtension + udtSetting.SeamAll : dpP0.Y = CfHem.Y
							dpP1.X = FExtension + udtSetting.SeamAll : dpP1.Y = CfHem.Y - HemAllowance
							DrawHemlineSeam(dpP0, dpP1)

							dpP0.X = 0 : dpP0.Y = CfHem.Y - HemAllowance
							dpP1.X = FExtension + udtSetting.SeamAll : dpP1.Y = CfHem.Y - HemAllowance
							DrawHemlineSeam(dpP0, dpP1)
						End If
					Else
						' Neckline 8 exits here with nothing drawn and gdpCfPleatAtNeck unchanged.
						' Necklines 9, 10, 15 and 18 get a plain outline.
						Select Case udtStyle.FNeckline
							Case 8
								Exit Sub
							Case 9, 10, 15, 18
								Call AddLineBP(CfHem, CfNeckPt)
							Case Else
								Select Case udtStyleText.UStyle
									Case "Jumpsuit", "Playsuit", "Sleeper"
										Call AddLineBP(CfHem, CfNeckPt)
									Case Else
										' draw CF
										DrawCF(CfHem, CfNeckPt)

										' mark CF
										If udtStyle.CFBoxPleat = False And udtStyle.FNeckline <> 14 Then
											' As on the back, a folded CF is tagged as a mirror
											' line only when there is no box pleat and the
											' neckline is not 14.
											bReturnVal = gActiveCAD.Last(glEHandle0)
											If bReturnVal = True Then
												Call SetMirrorLineXData(glEHandle0)
											End If
										End If
								End Select

								' Both labels require a CF longer than 3, so a 2.5 CF gets
								' neither. The fold label also excludes neckline 14 and box
								' pleats.
								LegLength = LINELENGTH(CfNeckPt, CfHem)
								If LegLength > 3.0# Then
									' CF text
									dpP0.X = -0.125 : dpP0.Y = CfNeckPt.Y - 1
									DrawCFText(dpP0)
								End If

								If (udtStyle.FNeckline <> 14) And (LegLength > 3.0#) Then
									If udtStyle.CFBoxPleat = False Then
										' draw place on fold text
										dpP0.X = -0.125 : dpP0.Y = CfNeckPt.Y - 2
										DrawPlaceOnFoldText(dpP0, gdRAngle)
									End If
								End If
						End Select

						' seam lines
						If udtSetting.SeamAll > 0 Then
							' For necklines 9, 10, 15 and 18, styles outside the listed set get
							' hem marks at FExtension + SeamAll. Other necklines extend the CF
							' past the neck and hem, except for type 1 and the one-piece styles.
							If udtStyle.CFBoxPleat = False Then
								Select Case udtStyle.FNeckline
									Case 9, 10, 15, 18
										Select Case udtStyleText.UStyle
											Case "Formal Vest", "Classic Vest", "Pinafore", "Pinafore Vest", "Crop Top", "Cropped", "Jumpsuit", "Playsuit", _
												 "Sleeper"

											Case Else
												' draw hemline markings & seam allowance
												dpP0.X = FExtension + udtSetting.SeamAll : dpP0.Y = CfHem.Y
												dpP1.X = FExtension + udtSetting.SeamAll : dpP1.Y = CfHem.Y - HemAllowance
												DrawHemlineSeam(dpP0, dpP1)

												dpP0.X = FExtension : dpP0.Y = CfHem.Y - HemAllowance
												dpP1.X = FExtension + udtSetting.SeamAll : dpP1.Y = CfHem.Y - HemAllowance
												DrawHemlineSeam(dpP0, dpP1)
										End Select
									Case Else
										If giGarmentType <> 1 Then
											Select Case udtStyleText.UStyle
												Case "Jumpsuit", "Playsuit", "Sleeper"
												Case Else
													' CF
													dpP1.X = CfNeckPt.X : dpP1.Y = CfNeckPt.Y + udtSetting.SeamAll
													DrawCF(CfNeckPt, dpP1)

													' draw hemline markings & seam allowance
													dpP1.X = CfHem.X : dpP1.Y = CfHem.Y - HemAllowance
													DrawCF(CfHem, dpP1)
											End Select
										End If
								End Select
							End If
						End If

						' text for pleat at neck to figure final dimension
						gdpCfPleatAtNeck.X = udtSetting.PleatWidth / 2
						gdpCfPleatAtNeck.Y = CfNeckPt.Y

						' With no closure and collar style 11, a placket guide is marked at X =
						' -(ButtonWidth + 0.5)/2 from SeamAll above the neck to 6 below, closed by
						' a line at 6 below. A ButtonWidth of 1 gives X = -0.75.
						If udtStyle.UClosure = 0 Then
							If udtStyle.CollarStyle = 11 Then
								dpP0.X = -(udtSetting.ButtonWidth + 0.5) / 2
								dpP0.Y = CfNeckPt.Y + udtSetting.SeamAll
								dpP1.X = -(udtSetting.ButtonWidth + 0.5) / 2
								dpP1.Y = CfNeckPt.Y - 6
								DrawMarkings(dpP0, dpP1)

								dpP0.X = 0 : dpP0.Y = CfNeckPt.Y - 6
								dpP1.X = -(udtSetting.ButtonWidth + 0.5) / 2
								dpP1.Y = CfNeckPt.Y - 6
								DrawMarkings(dpP0, dpP1)
							End If
						End If

					End If
			End Select
		End If

	End Sub

	' Draws a Vee Closure
	'==================================================================================================
	' Parameters: FExtension - wrap extension;  CfNeckPt, CfHem - points at CF Neck, Hem
	' Returns: none
	'==================================================================================================
	Friend Sub DrawVeeFrontClosure(ByVal FExtension As Double, ByVal CfNeckPt As modStructures.Point2d, ByVal CfHem As modStructures.Point2d, ByVal iLayerNum As Integer, ByVal LayerColor As System.Drawing.Color)

		' Only types 2, 4, 7, 3 and 5 draw anything; other types just leave the layer and colour
		' set.
		gActiveCAD.SetLayer(-1, iLayerNum)
		gActiveCAD.SetColor(-1, LayerColor)

		' For types 2, 4 and 7, cropped styles draw the CF from 0.5 above the hem to 4 below the
		' neck, with neck and hem lines meeting at FExtension, half the neck height. "Box" and the
		' other styles draw a short CF and a neck line meeting at FExtension, Y = 0; "Raglan"
		' starts that line from gdpFMidNeck instead of gdpFNeckPt.
		Select Case giGarmentType
			Case 2, 4, 7 'bolero & vest
				Select Case udtStyleText.UStyle
					Case "Peplum", "Crop Top", "Cropped"
						dpP0.X = 0 : dpP0.Y = CfHem.Y + 0.5
						dpP1.X = 0 : dpP1.Y = CfNeckPt.Y - 4
						DrawCF(dpP0, dpP1)

						dpP1.X = FExtension : dpP1.Y = CfNeckPt.Y / 2
						AddLineBP(gdpFNeckPt, dpP1)

						dpP1.X = FExtension : dpP1.Y = CfNeckPt.Y / 2
						AddLineBP(CfHem, dpP1)
					Case "Box"
						dpP0.X = 0 : dpP0.Y = 0
						dpP1.X = 0 : dpP1.Y = 5
						DrawCF(dpP0, dpP1)

						dpP1.X = FExtension : dpP1.Y = 0
						If udtStyleText.UStyle = "Raglan" Then
							AddLineBP(gdpFMidNeck, dpP1) ' .y = 38 / 4.2 (2/3 of back neck)
						Else
							AddLineBP(gdpFNeckPt, dpP1) ' .y = 38 / 4.2 (2/3 of back neck)
						End If
					Case Else
						dpP0.X = 0 : dpP0.Y = -3 ' start above the CB
						dpP1.X = 0 : dpP1.Y = 5
						DrawCF(dpP0, dpP1)

						dpP1.X = FExtension : dpP1.Y = 0
						If udtStyleText.UStyle = "Raglan" Then
							AddLineBP(gdpFMidNeck, dpP1) ' .y = 38 / 4.2 (2/3 of back neck)
						Else
							AddLineBP(gdpFNeckPt, dpP1) ' .y = 38 / 4.2 (2/3 of back neck)
						End If
				End Select
			' For types 3 and 5, ULength 4 joins the neck and hem lines at FExtension, Y = 0.
			' Other lengths meet at the neck height minus FNeckDepth: a neck at 16 with depth 5
			' gives Y = 11.
			Case 3, 5 ' overalls & jumpsuits
				Select Case udtStyle.ULength
					Case 4
						dpP0.X = 0 : dpP0.Y = -3 ' start above the CB
						dpP1.X = 0 : dpP1.Y = 5
						DrawCF(dpP0, dpP1)

						dpP1.X = FExtension : dpP1.Y = 0
						If udtStyleText.UStyle = "Raglan" Then
							AddLineBP(gdpFMidNeck, dpP1) ' .y = 38 / 4.2 (2/3 of back neck)
						Else
							AddLineBP(gdpFNeckPt, dpP1) ' .y = 38 / 4.2 (2/3 of back neck)
						End If

						dpP1.X = FExtension : dpP1.Y = 0
						AddLineBP(CfHem, dpP1)
					Case Else
						dpP0.X = 0 : dpP0.Y = CfHem.Y + 0.5
						dpP1.X = 0 : dpP1.Y = CfNeckPt.Y - 4
						DrawCF(dpP0, dpP1)

						dpP1.X = FExtension : dpP1.Y = CfNeckPt.Y - udtSetting.FNeckDepth
						If udtStyleText.UStyle = "Raglan" Then
							AddLineBP(gdpFMidNeck, dpP1) ' .y = 38 / 4.2 (2/3 of back neck)
						Else
							AddLineBP(gdpFNeckPt, dpP1) ' .y = 38 / 4.2 (2/3 of back neck)
						End If

						dpP1.X = FExtension : dpP1.Y = CfNeckPt.Y - udtSetting.FNeckDepth
						AddLineBP(CfHem, dpP1)
				End Select
		End Select

	End Sub

End Module
