' Draws the front and back pattern pieces of drop skirts into the active CAD drawing, one layer
' per piece, with layer and colour set through gActiveCAD before each group of lines. Most front
' routines run the same chain: GetHip fills FHip and BHip, GetDropFrontWaistHip places the side
' waist and hip, CalcFrontDropSkirtHemline places the hem points, and DropSkirtFrontSeams draws
' the centre-front edge and sets HemAllowance. Each front routine then draws its own seams, hem,
' labels and allowances, and most finish by calling a back routine that repeats the chain with the
' back helpers. All methods share the module fields below and the global style, setting and
' measurement records, so values one call leaves behind (HemAllowance, FExtension, LegLength,
' dAngle, the waist and hem points) are read by the next. Fronts have centre front at X = 0 with
' the body toward negative X; backs have centre back at X = -gdBodyWidth with the body toward
' larger X.
Option Strict Off
Option Explicit On

Imports CADEngineCameo

Module modDressDropSkirts

	''' <summary>
	''' Holds the result of gActiveCAD.Last; extra data (mirror or do-not-copy) is attached to the
	''' entity in glEHandle0 only when this is True, so a failed lookup just skips the tagging.
	''' </summary>
	Private bReturnVal As Boolean
	''' <summary>
	''' Hem end of the panel seam that starts at WaistLeftDart (front) or WaistRightDart (back) in
	''' the ten-gored routines; it starts at the centre hem Y and the flared versions swing it by
	''' dAngle.
	''' </summary>
	Private FPanelHem As Point2d
	Private BPanelHem As Point2d
	''' <summary>
	''' Pivot points where a flared seam starts to swing: the waist point itself when FlareDepth is
	''' 0, otherwise FlareDepth below it, with a straight line drawn from the waist down to the
	''' pivot first.
	''' </summary>
	Private FSidePivot As Point2d
	''' <summary>
	''' Pivot of the centre panel seam; the side seam pivots copy its Y, so every flared seam of one
	''' piece bends at the same depth.
	''' </summary>
	Private CenterPivot As Point2d
	Private BSidePivot As Point2d
	''' <summary>
	''' Back hem Y for the tiered back: -FinLength for upper lengths 3 and 4, or 0 where the tier
	''' heights are taken from the yoke line instead.
	''' </summary>
	Private BackFinLength As Double
	''' <summary>
	''' Y where tier one ends and the lower tiers begin, at centre front and centre back.
	''' </summary>
	Private CfMidHem As Point2d
	Private CBMidHem As Point2d
	''' <summary>
	''' Side counterparts of CfMidHem and CBMidHem; the lower tiers move only their X to widen each
	''' tier.
	''' </summary>
	Private FMidSideHem As Point2d
	Private BMidSideHem As Point2d
	''' <summary>
	''' Scratch points reused by every routine; each drawing call mostly sets the coordinates it
	''' needs just before the call, except the scallop loop, which steps dpP0.Y on purpose.
	''' </summary>
	Private dpP0 As Point2d
	Private dpP1 As Point2d
	Private dpP2 As Point2d
	''' <summary>
	''' The seam methods take same-named ByRef parameters and callers pass these fields, so waist
	''' heights set inside DropSkirtFrontSeams and DropSkirtBackSeams land here for the later
	''' waistline and label code.
	''' </summary>
	Private CfWaistPt As Point2d
	Private CbWaistPt As Point2d
	''' <summary>
	''' Hem end directly below the first panel seam point, used as the lower end of the centre
	''' panel's seam.
	''' </summary>
	Private FCenterHem As Point2d
	Private BCenterHem As Point2d
	''' <summary>
	''' Filled by CalcFrontDropSkirtHemline and CalcBackDropSkirtHemline; the seam methods read both
	''' X and Y, so those calls must come first.
	''' </summary>
	Private CfHem As Point2d
	Private CbHem As Point2d
	''' <summary>
	''' Side waist points from GetDropFrontWaistHip and GetDropBackWaistHip; the gathered and tiered
	''' routines overwrite the X to add fullness.
	''' </summary>
	Private FSideWaist As Point2d
	Private BSideWaist As Point2d
	Private FSideHip As Point2d
	Private BSideHip As Point2d
	''' <summary>
	''' Side hem points; FSideHem is also read directly by the Petal wrap curve inside
	''' DropSkirtFrontSeams.
	''' </summary>
	Private FSideHem As Point2d
	Private BSideHem As Point2d
	Private SideBackHem As Point2d
	''' <summary>
	''' Filled by GetHip and read by GetDropFrontWaistHip and GetDropBackWaistHip, which is why
	''' every routine calls GetHip before them.
	''' </summary>
	Private FHip As Double
	Private BHip As Double
	''' <summary>
	''' Hem Y of the tiered front (-FinLength, or 0 for the yoke-based cases).
	''' </summary>
	Private FrontFinLength As Double
	''' <summary>
	''' Flare angle from INCHtoRAD, reused by every seam of a piece with alternating sign so the two
	''' edges of one seam swing apart.
	''' </summary>
	Private dAngle As Double
	''' <summary>
	''' Scratch length, reused for seam lengths, dart spacing and tier depth; any case that does not
	''' set it keeps the value from the previous use.
	''' </summary>
	Private LegLength As Double
	''' <summary>
	''' Corner points of the flared seam allowance, rebuilt each time the allowance is drawn.
	''' </summary>
	Private P0 As Point2d
	Private P1 As Point2d
	Private P2 As Point2d
	''' <summary>
	''' Filled by GetExtensions; the wrap cases of DropSkirtFrontSeams and garment type 8 in the
	''' back methods overwrite them.
	''' </summary>
	Private FExtension As Double
	Private BExtension As Double
	''' <summary>
	''' Hem allowance depth set by the seam methods and read by later allowance lines; some branches
	''' set it only when SeamAll is positive, so it can carry a value over from an earlier call.
	''' </summary>
	Private HemAllowance As Double
	''' <summary>
	''' Temporary hem point below a panel seam, swung by +dAngle into SideFrontHem in the flared
	''' gored fronts.
	''' </summary>
	Private SideFrontHip As Point2d
	Private SideFrontHem As Point2d
	''' <summary>
	''' Panel seam points on the waistline; in the gored routines both hold the same point, in the
	''' ten-gored routines they are two separate seams.
	''' </summary>
	Private WaistRightDart As Point2d
	Private WaistLeftDart As Point2d

	'@DESCRIPTION:  Put the waist and hem points on the front of the drop skirt.
	'    Extend the waist and hemline for the Wrap style
	Friend Sub DropSkirtFrontSeams(ByRef CfWaistPt As Point2d, ByRef CfHem As Point2d)
		'@SUBMETHOD_OF: SkirtStraight
		Dim dHemAllow As Double

		' Extra overlap for a wrap front: widths under 0.75 add 0.25, widths of 0.75 or more add
		' 0.5, so exactly 0.75 takes 0.5.
		If udtSetting.ButtonWidth < 0.75 Then dHemAllow = 0.25
		If udtSetting.ButtonWidth >= 0.75 Then dHemAllow = 0.5

		' Must run before the wrap cases below, which overwrite FExtension; otherwise
		' GetExtensions would undo the wrap overlap.
		GetExtensions(FExtension, BExtension)

		' X of the box-pleat edge when the centre front has a box pleat; the pleat adds this width
		' past centre front.
		Dim dpFPleat As Double = udtSetting.PleatWidth

		' The waist starts at Y = 0 and moves to FinLength for upper lengths 1 to 3; the
		' garment-type block below can still replace it.
		CfWaistPt.X = 0
		CfWaistPt.Y = 0
		Select Case udtStyle.ULength
			Case 1, 2, 3
				CfWaistPt.Y = udtSetting.FinLength
		End Select
		'Get the hemline allowance
		If udtStyleText.TrainStyle = "Cut On" Then
			HemAllowance = udtSetting.SeamAll
		Else
			' Only hem shape 1 with no treatment gets the full HemWidth, and even then a scarf hem
			' with FlareDepth 0 drops back to SeamAll; every other shape and a cut-on train get
			' SeamAll. With SeamAll 0.625 and HemWidth 2, a plain straight hem gets 2 and a shaped
			' hem 0.625.
			Select Case udtStyle.HemShape
				Case 1
					If udtStyle.HemlineTreatment > 0 Then
						HemAllowance = udtSetting.SeamAll
					Else
						Select Case udtStyleText.LStyle
							Case "Scarf Hem"
								If udtSetting.FlareDepth = 0 Then
									HemAllowance = udtSetting.SeamAll
								Else
									HemAllowance = udtSetting.HemWidth
								End If
							Case Else
								HemAllowance = udtSetting.HemWidth
						End Select
					End If
				Case Else
					HemAllowance = udtSetting.SeamAll
			End Select
		End If

		' Garment type 3 copies the upper closure into the global LClosure, mapping 11 and 12 to
		' 4, so the closure Select further down follows the upper garment's choice.
		Select Case giGarmentType
			Case 3
				Select Case udtStyle.UClosure
					Case 11, 12
						udtStyle.LClosure = 4
					Case Else
						udtStyle.LClosure = udtStyle.UClosure
				End Select

				' Upper length picks the waist height: 4 and 3 drop it below 0 by HipDepth less
				' RaiseWaist, 1 and 2 keep it at FinLength, less LYokeDepth for a yoked skirt.
				Select Case udtStyle.ULength
					Case 4
						Select Case udtStyleText.LStyle
							Case Is = "Wrap"
								' Wrap overlap: BustPoint - 1 plus half the button width plus
								' dHemAllow, e.g. BustPoint 4 and ButtonWidth 1 give 4 - 1 + 0.5 +
								' 0.5 = 4. The same value goes into gdFHemlineExt, which the
								' flared routines add to the front hem length.
								FExtension = udtMeas.BustPoint - 1 + (udtSetting.ButtonWidth / 2 + dHemAllow)
								' A wrap has no back overlap, so the back extension and its
								' hem-length addition are zeroed.
								BExtension = 0
								gdFHemlineExt = udtMeas.BustPoint - 1 + (udtSetting.ButtonWidth / 2 + dHemAllow)
								gdBHemlineExt = 0
						End Select

						' Waist style 1 uses the plain drop: HipDepth 8 and RaiseWaist 2 give Y =
						' -6; style 2 with CfWaistDepth 1 gives -(8 - 2 - 1) = -5, style 3 gives
						' -7.
						Select Case udtStyle.FWaistStyle
							Case 1
								CfWaistPt.Y = -(udtSetting.HipDepth - udtSetting.RaiseWaist)
							Case 2
								CfWaistPt.Y = -(udtSetting.HipDepth - udtSetting.RaiseWaist - udtSetting.CfWaistDepth)
							Case 3
								CfWaistPt.Y = -(udtSetting.HipDepth - udtSetting.RaiseWaist + udtSetting.CfWaistDepth)
						End Select
						' Clamps a waist that lands at or above 0 to -0.5, e.g. RaiseWaist 9 with
						' HipDepth 8 would give +1 and becomes -0.5.
						If CfWaistPt.Y >= 0 Then CfWaistPt.Y = -0.5
					Case 3
						Select Case udtStyleText.LStyle
							Case Is = "Wrap"
								FExtension = udtMeas.BustPoint - 1 + (udtSetting.ButtonWidth / 2 + dHemAllow)
								BExtension = 0
								gdFHemlineExt = udtMeas.BustPoint - 1 + (udtSetting.ButtonWidth / 2 + dHemAllow)
								gdBHemlineExt = 0
						End Select
						' Same drop as waist style 1, e.g. -6; a yoked skirt instead starts at the
						' full HipDepth, e.g. -8.
						CfWaistPt.Y = -(udtSetting.HipDepth - udtSetting.RaiseWaist)
						'************** For Dress Jackets
						If udtStyleText.LStyle = "Yoked" Then CfWaistPt.Y = -udtSetting.HipDepth
					Case 1, 2
						Select Case udtStyleText.LStyle
							Case Is = "Wrap"
								FExtension = udtMeas.BustPoint - 1 + (udtSetting.ButtonWidth / 2 + dHemAllow)
								BExtension = 0
								gdFHemlineExt = udtMeas.BustPoint - 1 + (udtSetting.ButtonWidth / 2 + dHemAllow)
								gdBHemlineExt = 0
							Case Is = "Yoked"
								' A yoked skirt under upper lengths 1 and 2 starts at the yoke's
								' lower edge, e.g. FinLength 24 and LYokeDepth 4 give 20.
								CfWaistPt.Y = udtSetting.FinLength - udtSetting.LYokeDepth
							Case Else
								CfWaistPt.Y = udtSetting.FinLength
						End Select
				End Select

			Case 8
				' Garment type 8 always starts at the yoke's lower edge, whatever the upper
				' length.
				CfWaistPt.Y = udtSetting.FinLength - udtSetting.LYokeDepth
		End Select

		'Waist
		gActiveCAD.SetLayer(-1, 108)
		' The waist and closure lines below all go on layer 108 in the front colour.
		gActiveCAD.SetColor(-1, modLayerConstants.colLFront)

		Select Case udtStyleText.LStyle
			Case Is = "Wrap"
				' Wrap waist runs from centre front out to the overlap edge at X = FExtension, on
				' the positive side away from the body.
				dpP0.X = CfHem.X
				dpP0.Y = CfWaistPt.Y
				dpP1.X = FExtension
				dpP1.Y = CfWaistPt.Y
				AddLineBP(dpP0, dpP1)
				' Petal wraps skip the centre-front line because their curve runs from the waist
				' straight to FSideHem.
				If udtStyleText.SkirtWrapShape <> "Petal" Then
					dpP0.X = CfHem.X
					dpP0.Y = CfWaistPt.Y
					DrawCF(dpP0, CfHem)
				End If
				Select Case udtStyleText.SkirtWrapShape
					Case Is = "Straight"
						dpP1.X = FExtension
						dpP1.Y = CfHem.Y
						' Hem shapes 3 and 5 get a plain line across the overlap; every other
						' shape gets DrawHemline.
						If udtStyle.HemShape = 3 Or udtStyle.HemShape = 5 Then
							AddLineBP(CfHem, dpP1)
						Else
							DrawHemline(CfHem, dpP1)
						End If
						' Closes the straight overlap with a vertical edge at FExtension from hem
						' to waist.
						dpP0.X = FExtension
						dpP0.Y = CfHem.Y
						dpP1.X = FExtension
						dpP1.Y = CfWaistPt.Y
						AddLineBP(dpP0, dpP1)
					Case Is = "Diagonal"
						' Diagonal wrap: a single line from the top of the overlap edge down to
						' the centre-front hem at X = 0.
						dpP0.X = FExtension
						dpP0.Y = CfWaistPt.Y
						dpP1.X = 0
						dpP1.Y = CfHem.Y
						AddLineBP(dpP0, dpP1)
					Case Is = "Rounded"
						' Rounded wrap: the straight edge stops 3 above the hem, then an arc
						' through (FExtension, CfHem.Y + 2.75) turns into the centre-front hem.
						' With hem Y -30 the edge runs to -27 and the arc ends at (0, -30).
						dpP0.X = FExtension
						dpP0.Y = CfWaistPt.Y
						dpP1.X = FExtension
						dpP1.Y = CfHem.Y + 3
						AddLineBP(dpP0, dpP1)
						dpP0.X = FExtension
						dpP0.Y = CfHem.Y + 3
						dpP1.X = FExtension
						dpP1.Y = CfHem.Y + 2.75
						dpP2.X = 0
						dpP2.Y = CfHem.Y
						AddArcBP(dpP0, dpP1, dpP2)
					Case Is = "Curved"
						' Curved wrap: one arc from the top of the overlap, through a point 0.25
						' below it, to the centre-front hem at X = 0.
						dpP0.X = FExtension
						dpP0.Y = CfWaistPt.Y
						dpP1.X = FExtension
						dpP1.Y = CfWaistPt.Y - 0.25
						dpP2.X = 0
						dpP2.Y = CfHem.Y
						AddArcBP(dpP0, dpP1, dpP2)
					Case Is = "Petal"
						' The petal arc ends at the module field FSideHem, so
						' CalcFrontDropSkirtHemline must have filled it before this method runs.
						dpP0.X = FExtension
						dpP0.Y = CfWaistPt.Y
						dpP1.X = FExtension
						dpP1.Y = CfWaistPt.Y - 0.25
						AddArcBP(dpP0, dpP1, FSideHem)
					Case Is = "Scalloped"
						Dim dLegLen As Double
						' Ten equal scallops down the overlap edge: LegLength 25 gives dLegLen
						' 2.5; each arc bulges 0.5 past FExtension at its midpoint, and dpP0.Y
						' steps down by dLegLen so each arc starts where the previous one ended.
						LegLength = LINELENGTH(CfWaistPt, CfHem)
						dLegLen = LegLength / 10
						dpP0.X = FExtension
						dpP0.Y = CfWaistPt.Y
						For q As Integer = 1 To 10
							dpP1.X = FExtension + 0.5
							dpP1.Y = dpP0.Y - dLegLen / 2
							dpP2.X = FExtension
							dpP2.Y = dpP0.Y - dLegLen
							AddArcBP(dpP0, dpP1, dpP2)
							dpP0.Y = dpP0.Y - dLegLen
						Next q
						dpP0.X = FExtension
						dpP0.Y = CfHem.Y
						' Hem across the bottom of the scalloped overlap, from centre front to the
						' overlap edge.
						AddLineBP(CfHem, dpP0)
				End Select
				'Front closure lines
				If udtStyleText.HemShape = "Straight" Then
					' Allowance corner at the overlap edge, only for a straight hem with no
					' treatment, positive SeamAll and a straight wrap: a vertical at FExtension +
					' SeamAll from the hem down HemAllowance, then the allowance line back to
					' centre front. FExtension 4, SeamAll 0.625 and HemAllowance 2 give a line at
					' X 4.625 from Y -30 to -32.
					If udtStyle.HemlineTreatment = 0 Then
						If udtSetting.SeamAll > 0 Then
							If udtStyleText.SkirtWrapShape = "Straight" Then
								dpP0.X = FExtension + udtSetting.SeamAll
								dpP0.Y = CfHem.Y
								dpP1.X = FExtension + udtSetting.SeamAll
								dpP1.Y = CfHem.Y - HemAllowance
								DrawHemlineSeam(dpP0, dpP1)
								dpP0.X = CfHem.X
								dpP0.Y = CfHem.Y - HemAllowance
								dpP1.X = FExtension + udtSetting.SeamAll
								dpP1.Y = CfHem.Y - HemAllowance
								DrawHemlineSeam(dpP0, dpP1)
							End If
						End If
					End If
				End If
			Case Else
				' Non-wrap styles branch on LClosure: 0, 4, 5 and 6 draw a fold or box pleat at
				' centre front, 1, 2, 7, 8 and 14 add an extension, 3, 9 and 10 give a plain
				' centre line with an optional kick pleat, and 13 an extension whose hem is always
				' a hemline.
				Select Case udtStyle.LClosure
					Case 0, 4, 5, 6
						' Box pleat: the piece widens to X = PleatWidth, with the pleat edge
						' running waist to hem and its hem dropping a further CfExtension, e.g.
						' CfHem.Y -30 and CfExtension 1 end it at -31.
						If udtStyle.CFBoxPleat = True Then
							dpP0.X = CfHem.X
							dpP0.Y = CfWaistPt.Y
							DrawCF(dpP0, CfHem)
							dpP0.X = dpFPleat
							dpP0.Y = CfWaistPt.Y
							dpP1.X = dpFPleat
							dpP1.Y = CfHem.Y
							AddLineBP(dpP0, dpP1)
							dpP1.X = dpFPleat
							dpP1.Y = CfWaistPt.Y
							AddLineBP(CfWaistPt, dpP1)
							dpP1.X = dpFPleat
							dpP1.Y = CfHem.Y - udtSetting.CfExtension
							' A hemline treatment other than Godets gets a plain hem line on the
							' pleat; otherwise DrawHemline is used.
							If udtStyle.HemlineTreatment > 0 And udtStyleText.HemlineTreatment <> "Godets" Then
								AddLineBP(CfHem, dpP1)
							Else
								DrawHemline(CfHem, dpP1)
							End If
						End If
						If udtStyle.CFBoxPleat = False Then
							Select Case udtStyleText.LStyle
								Case Is = "Straight Gored", "Flared Gored"
									' With 1 or 3 gores the centre front is a fold with mirror
									' data and place-on-fold text; with 2 or 4 gores it is a plain
									' line, with no mirror tag.
									Select Case udtStyle.NumGores
										Case 1, 3
											dpP0.X = CfHem.X
											dpP0.Y = CfWaistPt.Y
											DrawCF(dpP0, CfHem)
											' Tags the centre-front line just drawn as the mirror
											' line, but only when Last found an entity.
											bReturnVal = gActiveCAD.Last(glEHandle0)
											If bReturnVal = True Then
												SetMirrorLineXData(glEHandle0)
											End If
											dpP0.X = CfHem.X
											dpP0.Y = CfHem.Y + 2
											' Place-on-fold text sits 2 above the hem at centre
											' front, rotated by gdRAngle.
											DrawPlaceOnFoldText(dpP0, gdRAngle)
											' Short mark from the waist up SeamAll along the fold,
											' e.g. waist Y -6 and SeamAll 0.625 reach -5.375.
											dpP1.X = 0
											dpP1.Y = CfWaistPt.Y + udtSetting.SeamAll
											DrawHemlineSeam(CfWaistPt, dpP1)
										Case 2, 4
											dpP0.X = CfHem.X
											dpP0.Y = CfWaistPt.Y
											AddLineBP(dpP0, CfHem)
									End Select
								Case Else
									' Every other style folds at centre front the same way as 1 or
									' 3 gores.
									dpP0.X = CfHem.X
									dpP0.Y = CfWaistPt.Y
									DrawCF(dpP0, CfHem)
									bReturnVal = gActiveCAD.Last(glEHandle0)
									If bReturnVal = True Then
										SetMirrorLineXData(glEHandle0)
									End If
									dpP0.X = CfHem.X
									dpP0.Y = CfHem.Y + 2
									DrawPlaceOnFoldText(dpP0, gdRAngle)
									dpP1.X = 0
									dpP1.Y = CfWaistPt.Y + udtSetting.SeamAll
									DrawHemlineSeam(CfWaistPt, dpP1)
							End Select
						End If
						'Now draw a seamline at fold if pattern is added or marked for cutting
						'in ConvertXData.SetMirrorLineXData
						'Group all the fold types here so the DrawHemlineSeam is
						'only called once
						If udtSetting.SeamAll > 0 Then
							If udtStyle.CFBoxPleat Then
								'Seam at fold only needed for no treatment
								If udtStyleText.HemlineTreatment = "None" Then
									' Allowance corner at the pleat edge: a vertical at PleatWidth
									' + SeamAll from the hem down CfExtension + HemAllowance, then
									' across to centre front at that depth. PleatWidth 3, SeamAll
									' 0.5, CfExtension 1 and HemAllowance 2 put the vertical at X
									' 3.5, reaching CfHem.Y - 3.
									dpP0.X = dpFPleat + udtSetting.SeamAll
									dpP0.Y = CfHem.Y
									dpP1.X = dpFPleat + udtSetting.SeamAll
									dpP1.Y = CfHem.Y - (udtSetting.CfExtension + HemAllowance)
									DrawHemlineSeam(dpP0, dpP1)
									'Need to draw hemline seam from fold to boxpleat also
									'These are "stabs," so there is no hemline
									'Only pleat from off fold to seam allowance line
									dpP0.X = CfHem.X
									dpP0.Y = CfHem.Y - (udtSetting.CfExtension + HemAllowance)
									dpP1.X = dpFPleat + udtSetting.SeamAll
									dpP1.Y = CfHem.Y - (udtSetting.CfExtension + HemAllowance)
									DrawHemlineSeam(dpP0, dpP1)
								End If
							Else
								Select Case udtStyleText.LStyle
									Case Is = "Straight Gored", "Flared Gored"
										'Center front
										Select Case udtStyle.NumGores
											Case 1, 3
												' With a hemline treatment other than Godets, the
												' mark at the fold is CfExtension + SeamAll deep;
												' otherwise it is HemAllowance deep.
												If udtStyle.HemlineTreatment > 0 And udtStyleText.HemlineTreatment <> "Godets" Then
													dpP1.X = 0
													dpP1.Y = CfHem.Y - (udtSetting.CfExtension + udtSetting.SeamAll)
													DrawHemlineSeam(CfHem, dpP1)
												Else
													dpP1.X = 0
													dpP1.Y = CfHem.Y - HemAllowance
													DrawHemlineSeam(CfHem, dpP1)
												End If
											Case 2, 4
												If udtStyle.HemlineTreatment > 0 And udtStyleText.HemlineTreatment <> "Godets" Then
													' With 2 or 4 gores the centre front is a seam, so
													' the hem mark sits SeamAll to its right; without a
													' treatment the allowance line then runs back to X =
													' 0.
													dpP0.X = udtSetting.SeamAll
													dpP0.Y = CfHem.Y
													dpP1.X = udtSetting.SeamAll
													dpP1.Y = CfHem.Y - (udtSetting.CfExtension + udtSetting.SeamAll)
													DrawHemlineSeam(dpP0, dpP1)
												Else
													dpP0.X = udtSetting.SeamAll
													dpP0.Y = CfHem.Y
													dpP1.X = udtSetting.SeamAll
													dpP1.Y = CfHem.Y - HemAllowance
													DrawHemlineSeam(dpP0, dpP1)
													dpP0.X = udtSetting.SeamAll
													dpP0.Y = CfHem.Y - HemAllowance
													dpP1.X = 0
													dpP1.Y = CfHem.Y - HemAllowance
													DrawHemlineSeam(dpP0, dpP1)
												End If
										End Select
									Case Else
										If udtStyle.HemlineTreatment > 0 And udtStyleText.HemlineTreatment <> "Godets" Then
											dpP1.X = 0
											dpP1.Y = CfHem.Y - (udtSetting.CfExtension + udtSetting.SeamAll)
											DrawHemlineSeam(CfHem, dpP1)
										Else
											dpP1.X = 0
											dpP1.Y = CfHem.Y - HemAllowance
											DrawHemlineSeam(CfHem, dpP1)
										End If
								End Select
							End If
						End If
					Case 1, 2, 7, 8, 14
						' Extension closures draw the centre-front line, then a rectangle out to
						' FExtension: waist across, hem across, and a vertical edge at FExtension.
						dpP0.X = CfHem.X
						dpP0.Y = CfWaistPt.Y
						DrawCF(dpP0, CfHem)
						dpP0.X = CfHem.X
						dpP0.Y = CfWaistPt.Y
						dpP1.X = FExtension
						dpP1.Y = CfWaistPt.Y
						AddLineBP(dpP0, dpP1)

						dpP0.X = CfHem.X
						dpP0.Y = CfHem.Y
						dpP1.X = FExtension
						dpP1.Y = CfHem.Y
						' The hem across the extension is a hemline only with no treatment and hem
						' shape 1; every other combination gets a plain line.
						If udtStyleText.HemlineTreatment = "None" Then
							Select Case udtStyle.HemShape
								Case 1
									DrawHemline(CfHem, dpP1)
								Case Else
									AddLineBP(CfHem, dpP1)
							End Select
						Else
							AddLineBP(CfHem, dpP1)
						End If

						dpP0.X = FExtension
						dpP0.Y = CfHem.Y
						dpP1.X = FExtension
						dpP1.Y = CfWaistPt.Y
						AddLineBP(dpP0, dpP1)

						'Front closure lines
						If udtStyleText.HemShape = "Straight" Then
							' Same allowance corner as the wrap case, but gated on the treatment
							' text being "None" rather than the treatment number being 0.
							If udtStyleText.HemlineTreatment = "None" Then
								If udtSetting.SeamAll > 0 Then
									dpP0.X = FExtension + udtSetting.SeamAll
									dpP0.Y = CfHem.Y
									dpP1.X = FExtension + udtSetting.SeamAll
									dpP1.Y = CfHem.Y - HemAllowance
									DrawHemlineSeam(dpP0, dpP1)
									dpP0.X = CfHem.X
									dpP0.Y = CfHem.Y - HemAllowance
									dpP1.X = FExtension + udtSetting.SeamAll
									dpP1.Y = CfHem.Y - HemAllowance
									DrawHemlineSeam(dpP0, dpP1)
								End If
							End If
						End If

					Case 3, 9, 10
						' The plain centre line is drawn with AddLineBP rather than DrawCF, so it
						' gets no fold or mirror tag.
						dpP0.X = CfHem.X
						dpP0.Y = CfWaistPt.Y
						AddLineBP(dpP0, CfHem)
						'Front closure lines
						If udtStyleText.HemShape = "Straight" Then
							If udtSetting.SeamAll > 0 Then
								' The allowance corner is placed from FExtension as GetExtensions
								' left it, since this branch draws no extension.
								dpP0.X = FExtension + udtSetting.SeamAll
								dpP0.Y = CfHem.Y
								dpP1.X = FExtension + udtSetting.SeamAll
								dpP1.Y = CfHem.Y - HemAllowance
								DrawHemlineSeam(dpP0, dpP1)
								dpP0.X = CfHem.X
								dpP0.Y = CfHem.Y - HemAllowance
								dpP1.X = FExtension + udtSetting.SeamAll
								dpP1.Y = CfHem.Y - HemAllowance
								DrawHemlineSeam(dpP0, dpP1)
							End If
						End If
						If udtStyle.FKickPleat Then
							' The kick pleat is placed from the hem Y only.
							DrawFrontKickPleat(CfHem.Y)
						End If
					Case 13
						' Closure 13 draws the same extension rectangle as 1, 2, 7, 8 and 14, but
						' its hem is always drawn with DrawHemline and its allowance corner needs
						' only a positive SeamAll.
						dpP0.X = CfHem.X
						dpP0.Y = CfWaistPt.Y
						DrawCF(dpP0, CfHem)
						'waistline
						dpP0.X = CfHem.X
						dpP0.Y = CfWaistPt.Y
						dpP1.X = FExtension
						dpP1.Y = CfWaistPt.Y
						AddLineBP(dpP0, dpP1)

						'hemline
						dpP0.X = CfHem.X
						dpP0.Y = CfHem.Y
						dpP1.X = FExtension
						dpP1.Y = CfHem.Y
						'Fold line
						DrawHemline(CfHem, dpP1)

						dpP0.X = FExtension
						dpP0.Y = CfHem.Y
						dpP1.X = FExtension
						dpP1.Y = CfWaistPt.Y
						AddLineBP(dpP0, dpP1)
						'Front closure lines
						If udtSetting.SeamAll > 0 Then
							dpP0.X = FExtension + udtSetting.SeamAll
							dpP0.Y = CfHem.Y
							dpP1.X = FExtension + udtSetting.SeamAll
							dpP1.Y = CfHem.Y - HemAllowance
							DrawHemlineSeam(dpP0, dpP1)
							dpP0.X = CfHem.X
							dpP0.Y = CfHem.Y - HemAllowance
							dpP1.X = FExtension + udtSetting.SeamAll
							dpP1.Y = CfHem.Y - HemAllowance
							DrawHemlineSeam(dpP0, dpP1)
						End If
				End Select
		End Select

		' Every wrap except the straight one gets a facing, built from the centre-front waist and
		' hem, the side hem and the overlap width.
		If udtStyleText.LStyle = "Wrap" And udtStyleText.SkirtWrapShape <> "Straight" Then SkirtFrontFacing(CfWaistPt, CfHem, FSideHem, FExtension)

		' Resets the front layer and colour before returning, so the caller's next lines land on
		' layer 108 whatever the branches above used.
		gActiveCAD.SetLayer(-1, 108)
		gActiveCAD.SetColor(-1, modLayerConstants.colLFront)
	End Sub

	''' <summary>
	''' Draws the centre-back edge of a drop skirt back and sets CbWaistPt.X, CbWaistPt.Y and
	''' HemAllowance for the caller. Callers pass the module fields, so later waistline and label
	''' code reads these values. CbHem must already hold the hem point from
	''' CalcBackDropSkirtHemline.
	''' </summary>
	Friend Sub DropSkirtBackSeams(ByRef CbWaistPt As Point2d, ByRef CbHem As Point2d)
		'@SUBMETHOD_OF: frmSkirtStraight
		'@SUBMETHOD_OF: frmSkirtFlared
		'@SUBMETHOD_OF: frmSkirtGathered
		'@SUBMETHOD_OF: frmSkirtGoredFront
		'@SUBMETHOD_OF: frmSkirtGoredBack
		'In the case of gored skirts, centerback is at the center back

		If giGarmentType = 3 Then
			' Garment type 3 is handled entirely by DressDropSkirtBackSeams, which branches on
			' BClosure instead of LClosure.
			DressDropSkirtBackSeams(CbWaistPt, CbHem)
			Exit Sub
		End If

		gActiveCAD.SetLayer(-1, 112)
		gActiveCAD.SetColor(-1, modLayerConstants.colLBack)

		GetExtensions(FExtension, BExtension)

		' Centre back lies at -gdBodyWidth, e.g. gdBodyWidth 24 puts it at X = -24.
		CbWaistPt.X = -gdBodyWidth

		'Used to draw the fold marks and set the pleat for box or inverted pleat
		'Definition of inverted pleat is pleat fold must surround the pleat fullness
		Dim dpFPleat As Double = udtSetting.PleatWidth

		' Upper lengths 1 to 3 start the back waist at FinLength, as on the front.
		Select Case udtStyle.ULength
			Case 1, 2, 3
				CbWaistPt.Y = udtSetting.FinLength
		End Select

		Select Case giGarmentType
			Case 3
				Select Case udtStyle.UClosure
					Case 11, 12
						udtStyle.LClosure = 4
					Case Else
						udtStyle.LClosure = udtStyle.UClosure
				End Select

				Select Case udtStyle.ULength
					Case 1, 2
						Select Case udtStyleText.LStyle
							Case Is = "Yoked"
								CbWaistPt.Y = udtSetting.FinLength - udtSetting.LYokeDepth
							Case Else
								CbWaistPt.Y = udtSetting.FinLength
						End Select
					Case 3
						GetEmpireFinLength(FrontFinLength, CbWaistPt.Y)
					Case 4
						Select Case udtStyle.BWaistStyle
							Case 1
								CbWaistPt.Y = -(udtSetting.HipDepth - udtSetting.RaiseWaist)
							Case 2
								CbWaistPt.Y = -(udtSetting.HipDepth - udtSetting.RaiseWaist - udtSetting.CbWaistDepth)
							Case 3
								CbWaistPt.Y = -(udtSetting.HipDepth - udtSetting.RaiseWaist + udtSetting.CbWaistDepth)
						End Select
						If CbWaistPt.Y >= 0 Then CbWaistPt.Y = -0.5
				End Select

			Case 8
				' Type 8 zeroes both extensions, so extension closure 6 below draws its edge on
				' the centre back itself.
				FExtension = 0
				BExtension = 0
				CbWaistPt.Y = udtSetting.FinLength - udtSetting.LYokeDepth
		End Select

		'Hemline allowance set in Period...First Radio Button
		'Waistline and closure lines

		Select Case udtStyleText.LStyle
			Case Is = "Wrap"
				Select Case udtStyleText.SkirtWrapShape
					Case Is = "Straight"
						' For a wrap, HemAllowance changes only when SeamAll is positive; with
						' SeamAll 0 it keeps whatever an earlier call such as DropSkirtFrontSeams
						' left in the shared field.
						If udtSetting.SeamAll > 0 Then HemAllowance = udtSetting.HemWidth
					Case Else
						If udtSetting.SeamAll > 0 Then HemAllowance = udtSetting.SeamAll
				End Select
			Case Else
				' Any hemline treatment gives SeamAll; otherwise the same chain as the front
				' decides, so only a plain hem shape 1 reaches HemWidth.
				If udtStyle.HemlineTreatment > 0 Then
					If udtSetting.SeamAll > 0 Then HemAllowance = udtSetting.SeamAll
				Else
					If udtStyleText.TrainStyle = "Cut On" Then
						HemAllowance = udtSetting.SeamAll
					Else
						Select Case udtStyle.HemShape
							Case 1
								If udtStyle.HemlineTreatment > 0 Then
									HemAllowance = udtSetting.SeamAll
								Else
									Select Case udtStyleText.LStyle
										Case Is = "Scarf Hem"
											If udtSetting.FlareDepth = 0 Then
												HemAllowance = udtSetting.SeamAll
											Else
												HemAllowance = udtSetting.HemWidth
											End If
										Case Else
											HemAllowance = udtSetting.HemWidth
									End Select
								End If
							Case Else
								HemAllowance = udtSetting.SeamAll
						End Select
					End If
				End If
		End Select
		' LClosure groups the back: the first list folds or pleats at centre back, 4 is a plain
		' seam with an optional kick pleat, 3, 9 and 10 draw the centre back with an optional
		' pleat, and 6 adds an extension.
		Select Case udtStyle.LClosure
			Case 0, 1, 2, 5, 7, 8, 13, 14
				If udtStyle.CbBoxPleat = True Then
					' The back box pleat widens outward past centre back to X = -(gdBodyWidth +
					' PleatWidth), e.g. -(24 + 3) = -27, and its hem drops a further CbExtension.
					dpP0.X = -(gdBodyWidth + dpFPleat)
					dpP0.Y = CbWaistPt.Y
					dpP1.X = -(gdBodyWidth + dpFPleat)
					dpP1.Y = CbHem.Y
					AddLineBP(dpP0, dpP1)
					dpP1.X = -(gdBodyWidth + dpFPleat)
					dpP1.Y = CbWaistPt.Y
					AddLineBP(CbWaistPt, dpP1)
					dpP1.X = -(gdBodyWidth + dpFPleat)
					dpP1.Y = CbHem.Y - udtSetting.CbExtension
					If udtStyle.HemlineTreatment > 0 Then
						AddLineBP(CbHem, dpP1)
					Else
						DrawHemline(CbHem, dpP1)
					End If
				End If
				Select Case udtStyleText.LStyle
					Case Is = "Straight Gored", "Flared Gored"
						Select Case udtStyle.NumGores
							Case 1, 3
								DrawCB(CbWaistPt, CbHem)
								bReturnVal = gActiveCAD.Last(glEHandle0)
								If bReturnVal = True Then
									SetMirrorLineXData(glEHandle0)
								End If
								' Place-on-fold text sits 0.5 inside centre back and 4 above the
								' hem.
								dpP0.X = -(gdBodyWidth - 0.5)
								dpP0.Y = CbHem.Y + 4
								DrawPlaceOnFoldText(dpP0, gdRAngle)
							Case 2, 4
								AddLineBP(CbWaistPt, CbHem)
						End Select
					Case Else
						DrawCB(CbWaistPt, CbHem)
						bReturnVal = gActiveCAD.Last(glEHandle0)
						If bReturnVal = True Then
							SetMirrorLineXData(glEHandle0)
						End If
						dpP0.X = -(gdBodyWidth - 0.5)
						dpP0.Y = CbHem.Y + 4
						DrawPlaceOnFoldText(dpP0, gdRAngle)
				End Select
				'Draw a seam line at the centerback fold
				If udtSetting.SeamAll > 0 Then
					If udtStyle.CbBoxPleat = True Then
						'Seam at fold only needed for no treatment
						If udtStyleText.HemlineTreatment = "None" Then
							' The back pleat corner is CbExtension + HemWidth deep; HemWidth is
							' used here rather than HemAllowance.
							dpP0.X = -(gdBodyWidth + dpFPleat + udtSetting.SeamAll)
							dpP0.Y = CbHem.Y
							dpP1.X = -(gdBodyWidth + dpFPleat + udtSetting.SeamAll)
							dpP1.Y = CbHem.Y - udtSetting.CbExtension - udtSetting.HemWidth
							DrawHemlineSeam(dpP0, dpP1)
							'Need to draw hemline seam from fold to boxpleat also
							'These are "stabs," so there is no hemline
							'Only pleat from off fold to seam allowance line
							dpP0.X = CbHem.X
							dpP0.Y = CbHem.Y - udtSetting.CbExtension - udtSetting.HemWidth
							dpP1.X = -(gdBodyWidth + dpFPleat + udtSetting.SeamAll)
							dpP1.Y = CbHem.Y - udtSetting.CbExtension - udtSetting.HemWidth
							DrawHemlineSeam(dpP0, dpP1)
						End If
					Else
						Select Case udtStyleText.LStyle
							Case Is = "Straight Gored", "Flared Gored"
								'Center back
								Select Case udtStyle.NumGores
									Case 1, 3
										' Short mark from the waist up SeamAll along the centre
										' back, drawn with DrawCB, then a hem mark SeamAll deep
										' with a treatment or HemWidth deep without one.
										dpP1.X = CbWaistPt.X
										dpP1.Y = CbWaistPt.Y + udtSetting.SeamAll
										DrawCB(CbWaistPt, dpP1)
										If udtStyle.HemlineTreatment > 0 Then
											dpP0.X = CbWaistPt.X
											dpP0.Y = CbHem.Y
											dpP1.X = CbWaistPt.X
											dpP1.Y = CbHem.Y - udtSetting.SeamAll
											DrawHemlineSeam(dpP0, dpP1)
										Else
											dpP0.X = CbWaistPt.X
											dpP0.Y = CbHem.Y
											dpP1.X = CbWaistPt.X
											dpP1.Y = CbHem.Y - udtSetting.HemWidth
											DrawHemlineSeam(dpP0, dpP1)
										End If
									Case 2, 4
										If udtStyle.HemlineTreatment > 0 Then
											' With 2 or 4 gores the centre back is a seam, so the
											' hem mark sits SeamAll outside it; without a
											' treatment an allowance line joins it back to centre
											' back.
											dpP0.X = CbWaistPt.X - udtSetting.SeamAll
											dpP0.Y = CbHem.Y
											dpP1.X = CbWaistPt.X - udtSetting.SeamAll
											dpP1.Y = CbHem.Y - udtSetting.SeamAll
											DrawHemlineSeam(dpP0, dpP1)
										Else
											dpP0.X = CbWaistPt.X - udtSetting.SeamAll
											dpP0.Y = CbHem.Y
											dpP1.X = CbWaistPt.X - udtSetting.SeamAll
											dpP1.Y = CbHem.Y - udtSetting.HemWidth
											DrawHemlineSeam(dpP0, dpP1)
											dpP0.X = CbWaistPt.X
											dpP0.Y = CbHem.Y - udtSetting.HemWidth
											dpP1.X = CbWaistPt.X - udtSetting.SeamAll
											dpP1.Y = CbHem.Y - udtSetting.HemWidth
											DrawHemlineSeam(dpP0, dpP1)
										End If
								End Select

							Case Else
								' A cut-on train draws no fold marks at centre back.
								If udtStyleText.TrainStyle <> "Cut On" Then
									dpP1.X = CbWaistPt.X
									dpP1.Y = CbWaistPt.Y + udtSetting.SeamAll
									DrawCB(CbWaistPt, dpP1)
									If udtStyle.HemlineTreatment > 0 Then
										dpP0.X = CbWaistPt.X
										dpP0.Y = CbHem.Y
										dpP1.X = CbWaistPt.X
										dpP1.Y = CbHem.Y - udtSetting.SeamAll
										DrawHemlineSeam(dpP0, dpP1)
									Else
										dpP0.X = CbWaistPt.X
										dpP0.Y = CbHem.Y
										dpP1.X = CbWaistPt.X
										dpP1.Y = CbHem.Y - HemAllowance
										DrawHemlineSeam(dpP0, dpP1)
									End If
								End If
						End Select
					End If

				End If
			Case 4
				' Plain centre-back seam from waist to hem; the kick pleat is placed from the hem
				' Y only.
				AddLineBP(CbWaistPt, CbHem)
				If udtStyle.BKickPleat = True Then
					DrawBackKickPleat(CbHem.Y)
				End If
				'Draw a seam line at the centerback seam
				If udtSetting.SeamAll > 0 Then
					' Allowance corner outside the seam at CbHem.X - BExtension - SeamAll, e.g.
					' -24 - 0 - 0.625 = -24.625, going down HemAllowance and back across to centre
					' back.
					dpP0.X = CbHem.X - BExtension - udtSetting.SeamAll
					dpP0.Y = CbHem.Y
					dpP1.X = CbHem.X - BExtension - udtSetting.SeamAll
					dpP1.Y = CbHem.Y - HemAllowance
					DrawHemlineSeam(dpP0, dpP1)
					dpP0.X = CbHem.X
					dpP0.Y = CbHem.Y - HemAllowance
					dpP1.X = CbHem.X - BExtension - udtSetting.SeamAll
					dpP1.Y = CbHem.Y - HemAllowance
					DrawHemlineSeam(dpP0, dpP1)
				End If
			Case 3, 9, 10
				' Closures 3, 9 and 10 keep DrawCB at centre back; a box pleat adds its edge at
				' CbWaistPt.X - PleatWidth.
				DrawCB(CbWaistPt, CbHem)
				If udtStyle.CbBoxPleat = True Then
					dpP0.X = CbWaistPt.X - dpFPleat
					dpP0.Y = CbWaistPt.Y
					dpP1.X = dpP0.X
					dpP1.Y = CbHem.Y
					AddLineBP(dpP0, dpP1)
					dpP1.X = CbWaistPt.X - dpFPleat
					dpP1.Y = CbWaistPt.Y
					AddLineBP(CbWaistPt, dpP1)
					dpP1.X = CbWaistPt.X - dpFPleat
					dpP1.Y = CbHem.Y - udtSetting.CbExtension
					If udtStyle.HemlineTreatment > 0 Then
						AddLineBP(CbHem, dpP1)
					Else
						DrawHemline(CbHem, dpP1)
					End If
				End If

				If udtSetting.SeamAll > 0 Then
					If udtStyle.CbBoxPleat = True Then
						'Seam at fold only needed for no treatment
						If udtStyleText.HemlineTreatment = "None" Then
							dpP0.X = -(gdBodyWidth + dpFPleat + udtSetting.SeamAll)
							dpP0.Y = CbHem.Y
							dpP1.X = -(gdBodyWidth + dpFPleat + udtSetting.SeamAll)
							dpP1.Y = CbHem.Y - udtSetting.CbExtension - udtSetting.HemWidth
							DrawHemlineSeam(dpP0, dpP1)
							'Need to draw hemline seam from fold to boxpleat also
							'These are "stabs," so there is no hemline
							'Only pleat from off fold to seam allowance line
							dpP0.X = CbHem.X
							dpP0.Y = CbHem.Y - udtSetting.CbExtension - udtSetting.HemWidth
							dpP1.X = -(gdBodyWidth + dpFPleat + udtSetting.SeamAll)
							dpP1.Y = CbHem.Y - udtSetting.CbExtension - udtSetting.HemWidth
							DrawHemlineSeam(dpP0, dpP1)
						End If
					Else
						' Without a pleat, two short DrawCB marks go on the centre back: one up
						' SeamAll from the waist, one down HemAllowance from the hem.
						dpP1.X = CbWaistPt.X
						dpP1.Y = CbWaistPt.Y + udtSetting.SeamAll
						DrawCB(CbWaistPt, dpP1)
						dpP1.X = CbHem.X
						dpP1.Y = CbHem.Y - HemAllowance
						DrawCB(CbHem, dpP1)
					End If

				End If
			Case 6
				' Closure 6 draws an extension rectangle: its edge at -(gdBodyWidth + BExtension),
				' the waist across to centre back, and a hemline across the bottom.
				DrawCB(CbWaistPt, CbHem)
				'waistline
				dpP0.X = -(gdBodyWidth + BExtension)
				dpP0.Y = CbWaistPt.Y
				dpP1.X = -(gdBodyWidth + BExtension)
				dpP1.Y = CbHem.Y
				AddLineBP(dpP0, dpP1)
				dpP0.X = -(gdBodyWidth + BExtension)
				dpP0.Y = CbWaistPt.Y
				dpP1.X = CbHem.X
				dpP1.Y = CbWaistPt.Y
				AddLineBP(dpP0, dpP1)

				'hemline
				dpP0.X = -(gdBodyWidth + BExtension)
				dpP0.Y = CbHem.Y
				DrawHemline(dpP0, CbHem)
				'Draw a seam line at the centerback seam
				If udtSetting.SeamAll > 0 Then
					dpP0.X = CbHem.X - BExtension - udtSetting.SeamAll
					dpP0.Y = CbHem.Y
					dpP1.X = CbHem.X - BExtension - udtSetting.SeamAll
					dpP1.Y = CbHem.Y - HemAllowance
					DrawHemlineSeam(dpP0, dpP1)
					dpP0.X = CbHem.X
					dpP0.Y = CbHem.Y - HemAllowance
					dpP1.X = CbHem.X - BExtension - udtSetting.SeamAll
					dpP1.Y = CbHem.Y - HemAllowance
					DrawHemlineSeam(dpP0, dpP1)
				End If

		End Select

		' Resets the back layer and colour so the caller keeps drawing on layer 112.
		gActiveCAD.SetLayer(-1, 112)
		gActiveCAD.SetColor(-1, modLayerConstants.colLBack)

	End Sub

	''@DESCRIPTION: Gets the back closures for dresses and jackets.
	Friend Sub DressDropSkirtBackSeams(ByRef CbWaistPt As Point2d, ByRef CbHem As Point2d)

		' Dress and jacket version of the back seams, reached from DropSkirtBackSeams for garment
		' type 3; it branches on BClosure, and BClosure values other than 0, 1, 3 and 4 draw no
		' centre-back edge.
		gActiveCAD.SetLayer(-1, 112)
		gActiveCAD.SetColor(-1, modLayerConstants.colLBack)

		GetExtensions(FExtension, BExtension)
		CbWaistPt.X = -gdBodyWidth

		'Used to draw the fold marks
		Dim dpFPleat As Double = udtSetting.PleatWidth
		' First pass at the waist height; the garment-type block below replaces it for type 3 and
		' type 8.
		Select Case udtStyle.ULength
			Case Is = 1, 2
				CbWaistPt.Y = udtSetting.FinLength
			Case Is = 3
				CbWaistPt.Y = -(udtSetting.HipDepth - udtSetting.RaiseWaist)
		End Select
		Select Case giGarmentType
			Case 3
				Select Case udtStyle.UClosure
					Case Is = 11, 12
						udtStyle.LClosure = 4
					Case Else
						udtStyle.LClosure = udtStyle.UClosure
				End Select

				Select Case udtStyle.ULength
					Case Is = 1, 2
						Select Case udtStyleText.LStyle
							Case Is = "Yoked"
								CbWaistPt.Y = udtSetting.FinLength - udtSetting.LYokeDepth
							Case Else
								CbWaistPt.Y = udtSetting.FinLength
						End Select

					Case Is = 3
						' For upper length 3, CbWaistPt.Y is set again after GetEmpireFinLength,
						' so it ends at -(HipDepth - RaiseWaist), or -HipDepth when yoked,
						' whatever the call left there.
						GetEmpireFinLength(FrontFinLength, CbWaistPt.Y)
						CbWaistPt.Y = -(udtSetting.HipDepth - udtSetting.RaiseWaist)
						If udtStyleText.LStyle = "Yoked" Then CbWaistPt.Y = -udtSetting.HipDepth
					Case Is = 4
						Select Case udtStyle.BWaistStyle
							Case Is = 1
								CbWaistPt.Y = -(udtSetting.HipDepth - udtSetting.RaiseWaist)
							Case Is = 2
								CbWaistPt.Y = -(udtSetting.HipDepth - udtSetting.RaiseWaist - udtSetting.CbWaistDepth)
							Case Is = 3
								CbWaistPt.Y = -(udtSetting.HipDepth - udtSetting.RaiseWaist + udtSetting.CbWaistDepth)
						End Select
						' Clamps a waist at or above 0 to -0.5, as on the front.
						If CbWaistPt.Y >= 0 Then CbWaistPt.Y = -0.5
				End Select

			Case 8
				FExtension = 0
				BExtension = 0
				CbWaistPt.Y = udtSetting.FinLength - udtSetting.LYokeDepth
		End Select

		'Hemline allowance set in Period...First Radio Button
		Select Case udtStyleText.LStyle
			Case Is = "Wrap"
				Select Case udtStyleText.SkirtWrapShape
					Case Is = "Straight"
						If udtSetting.SeamAll > 0 Then HemAllowance = udtSetting.HemWidth
					Case Else
						If udtSetting.SeamAll > 0 Then HemAllowance = udtSetting.SeamAll
				End Select
			Case Else
				' Any hemline treatment or any hem shape other than 1 gives SeamAll, provided
				' SeamAll is positive; the inner HemShape checks below are therefore only reached
				' for shape 1 with no treatment.
				If udtStyle.HemlineTreatment > 0 Or udtStyle.HemShape <> 1 Then
					If udtSetting.SeamAll > 0 Then HemAllowance = udtSetting.SeamAll
				Else
					If udtStyleText.TrainStyle = "Cut On" Then
						HemAllowance = udtSetting.SeamAll
					Else
						Select Case udtStyle.HemShape
							Case 1
								If udtStyle.HemlineTreatment > 0 Then
									HemAllowance = udtSetting.SeamAll
								Else
									Select Case udtStyleText.LStyle
										Case Is = "Scarf Hem"
											If udtSetting.FlareDepth = 0 Then
												HemAllowance = udtSetting.SeamAll
											Else
												HemAllowance = udtSetting.HemWidth
											End If
										Case Else
											HemAllowance = udtSetting.HemWidth
									End Select
								End If
							Case Else
								HemAllowance = udtSetting.SeamAll
						End Select
					End If
				End If
		End Select
		Select Case udtStyle.BClosure

			Case 0
				' The box pleat is drawn first so the centre-back line and its marks go on top of
				' it.
				If udtStyle.CbBoxPleat = True Then
					'waistline
					dpP0.X = -(gdBodyWidth + dpFPleat)
					dpP0.Y = CbWaistPt.Y
					dpP1.X = -(gdBodyWidth + dpFPleat)
					dpP1.Y = CbHem.Y
					AddLineBP(dpP0, dpP1)
					dpP1.X = -(gdBodyWidth + dpFPleat)
					dpP1.Y = CbWaistPt.Y
					AddLineBP(CbWaistPt, dpP1)

					'hemline
					dpP1.X = -(gdBodyWidth + dpFPleat)
					dpP1.Y = CbHem.Y - udtSetting.CbExtension
					If udtStyle.HemlineTreatment > 0 Then
						AddLineBP(CbHem, dpP1)
					Else
						DrawHemline(CbHem, dpP1)
					End If
				End If
				Select Case udtStyleText.LStyle
					Case Is = "Straight Gored", "Flared Gored"
						Select Case udtStyle.NumGores
							Case 1, 3
								DrawCB(CbWaistPt, CbHem)
								' Mirror data is attached only when there is no box pleat.
								If udtStyle.CbBoxPleat = False Then
									bReturnVal = gActiveCAD.Last(glEHandle0)
									If bReturnVal = True Then
										SetMirrorLineXData(glEHandle0)
									End If
								End If
								dpP0.X = -(gdBodyWidth - 0.5)
								dpP0.Y = CbHem.Y + 4
								DrawPlaceOnFoldText(dpP0, gdRAngle)
							Case 2, 4
								AddLineBP(CbWaistPt, CbHem)
						End Select
					Case Else
						DrawCB(CbWaistPt, CbHem)
						If udtStyle.CbBoxPleat = False Then
							bReturnVal = gActiveCAD.Last(glEHandle0)
							If bReturnVal = True Then
								SetMirrorLineXData(glEHandle0)
							End If
						End If
						dpP0.X = -(gdBodyWidth - 0.5)
						dpP0.Y = CbHem.Y + 4
						DrawPlaceOnFoldText(dpP0, gdRAngle)
				End Select

				'Draw a seam line at the centerback fold
				If udtSetting.SeamAll > 0 Then
					If udtStyle.CbBoxPleat = True Then
						'Seam at fold only needed for no treatment
						If udtStyleText.HemlineTreatment = "None" Then
							' The pleat corner here is CbExtension + HemAllowance deep, unlike
							' DropSkirtBackSeams, which uses HemWidth.
							dpP0.X = -(gdBodyWidth + dpFPleat + udtSetting.SeamAll)
							dpP0.Y = CbHem.Y
							dpP1.X = -(gdBodyWidth + dpFPleat + udtSetting.SeamAll)
							dpP1.Y = CbHem.Y - udtSetting.CbExtension - HemAllowance
							DrawHemlineSeam(dpP0, dpP1)
							'Need to draw hemline seam from fold to boxpleat also
							'These are "stabs," so there is no hemline
							'Only pleat from off fold to seam allowance line
							dpP0.X = CbHem.X
							dpP0.Y = CbHem.Y - udtSetting.CbExtension - HemAllowance
							dpP1.X = -(gdBodyWidth + dpFPleat + udtSetting.SeamAll)
							dpP1.Y = CbHem.Y - udtSetting.CbExtension - HemAllowance
							DrawHemlineSeam(dpP0, dpP1)
						End If
					Else
						Select Case udtStyleText.LStyle
							Case Is = "Straight Gored", "Flared Gored"
								'Center back
								Select Case udtStyle.NumGores
									Case 1, 3
										dpP1.X = CbWaistPt.X
										dpP1.Y = CbWaistPt.Y + udtSetting.SeamAll
										' The waist mark here is drawn with DrawHemlineSeam, not
										' DrawCB.
										DrawHemlineSeam(CbWaistPt, dpP1)
										If udtStyle.HemlineTreatment > 0 Then
											dpP0.X = CbWaistPt.X
											dpP0.Y = CbHem.Y
											dpP1.X = CbWaistPt.X
											dpP1.Y = CbHem.Y - udtSetting.SeamAll
											DrawHemlineSeam(dpP0, dpP1)
										Else
											dpP0.X = CbWaistPt.X
											dpP0.Y = CbHem.Y
											dpP1.X = CbWaistPt.X
											dpP1.Y = CbHem.Y - HemAllowance
											DrawHemlineSeam(dpP0, dpP1)
										End If
									Case 2, 4
										If udtStyle.HemlineTreatment > 0 Then
											dpP0.X = CbWaistPt.X - udtSetting.SeamAll
											dpP0.Y = CbHem.Y
											dpP1.X = CbWaistPt.X - udtSetting.SeamAll
											dpP1.Y = CbHem.Y - udtSetting.SeamAll
											DrawHemlineSeam(dpP0, dpP1)
										Else
											dpP0.X = CbWaistPt.X - udtSetting.SeamAll
											dpP0.Y = CbHem.Y
											dpP1.X = CbWaistPt.X - udtSetting.SeamAll
											dpP1.Y = CbHem.Y - HemAllowance
											DrawHemlineSeam(dpP0, dpP1)
											dpP0.X = CbWaistPt.X
											dpP0.Y = CbHem.Y - HemAllowance
											dpP1.X = CbWaistPt.X - udtSetting.SeamAll
											dpP1.Y = CbHem.Y - HemAllowance
											DrawHemlineSeam(dpP0, dpP1)
										End If
								End Select
							Case Else
								If udtStyleText.TrainStyle <> "Cut On" Then
									dpP1.X = CbWaistPt.X
									dpP1.Y = CbWaistPt.Y + udtSetting.SeamAll
									DrawHemlineSeam(CbWaistPt, dpP1)
									If udtStyle.HemlineTreatment > 0 Then
										dpP0.X = CbWaistPt.X
										dpP0.Y = CbHem.Y
										dpP1.X = CbWaistPt.X
										dpP1.Y = CbHem.Y - udtSetting.SeamAll
										DrawHemlineSeam(dpP0, dpP1)
									Else
										dpP0.X = CbWaistPt.X
										dpP0.Y = CbHem.Y
										dpP1.X = CbWaistPt.X
										dpP1.Y = CbHem.Y - HemAllowance
										DrawHemlineSeam(dpP0, dpP1)
									End If
								End If
						End Select
					End If
				End If
			Case 1
				' A train style of 1 leaves out the centre-back line and its allowance corner; the
				' kick pleat is still drawn if chosen.
				If Not (udtStyle.TrainStyle = 1) Then AddLineBP(CbWaistPt, CbHem)
				If udtStyle.BKickPleat = True Then
					DrawBackKickPleat(CbHem.Y)
				End If
				'Draw a seam line at the centerback seam
				If Not (udtStyle.TrainStyle = 1) Then
					If udtSetting.SeamAll > 0 Then
						dpP0.X = CbHem.X - BExtension - udtSetting.SeamAll
						dpP0.Y = CbHem.Y
						dpP1.X = CbHem.X - BExtension - udtSetting.SeamAll
						dpP1.Y = CbHem.Y - HemAllowance
						DrawHemlineSeam(dpP0, dpP1)
						dpP0.X = CbHem.X
						dpP0.Y = CbHem.Y - HemAllowance
						dpP1.X = CbHem.X - BExtension - udtSetting.SeamAll
						dpP1.Y = CbHem.Y - HemAllowance
						DrawHemlineSeam(dpP0, dpP1)
					End If
				End If
			Case 3, 4
				' Closures 3 and 4 draw the centre back plus an extension rectangle whose edge is
				' at -(gdBodyWidth + BExtension), with a hemline across the bottom and an
				' allowance corner outside the edge.
				DrawCB(CbWaistPt, CbHem)
				'waistline
				dpP0.X = -(gdBodyWidth + BExtension)
				dpP0.Y = CbWaistPt.Y
				dpP1.X = -(gdBodyWidth + BExtension)
				dpP1.Y = CbHem.Y
				AddLineBP(dpP0, dpP1)
				dpP0.X = -(gdBodyWidth + BExtension)
				dpP0.Y = CbWaistPt.Y
				dpP1.X = CbHem.X
				dpP1.Y = CbWaistPt.Y
				AddLineBP(dpP0, dpP1)

				'hemline
				dpP0.X = -(gdBodyWidth + BExtension)
				dpP0.Y = CbHem.Y
				DrawHemline(dpP0, CbHem)
				'Draw a seam line at the centerback seam
				If udtSetting.SeamAll > 0 Then
					dpP0.X = CbHem.X - BExtension - udtSetting.SeamAll
					dpP0.Y = CbHem.Y
					dpP1.X = CbHem.X - BExtension - udtSetting.SeamAll
					dpP1.Y = CbHem.Y - HemAllowance
					DrawHemlineSeam(dpP0, dpP1)
					dpP0.X = CbHem.X
					dpP0.Y = CbHem.Y - HemAllowance
					dpP1.X = CbHem.X - BExtension - udtSetting.SeamAll
					dpP1.Y = CbHem.Y - HemAllowance
					DrawHemlineSeam(dpP0, dpP1)
				End If

		End Select

		' Resets the back layer and colour before returning.
		gActiveCAD.SetLayer(-1, 112)
		gActiveCAD.SetColor(-1, modLayerConstants.colLBack)

	End Sub

	'Located here because TileStraightSkirts
	' can call this subroutine
	Friend Sub DropSkirtStraightFront()
		'Front drop skirt used from below Hip point
		'This is different than a tailored drop skirt that
		'uses front hip sloped to the hip to sit on the hip
		'with no rise
		GetHip(FHip, BHip)
		' Order matters: GetHip fills FHip for GetDropFrontWaistHip, which places the side waist
		' and hip; CalcFrontDropSkirtHemline then fills CfHem and FSideHem, which
		' DropSkirtFrontSeams reads for its hem and closure lines.
		GetDropFrontWaistHip(FSideWaist, FSideHip)
		CalcFrontDropSkirtHemline(CfHem, FSideHip, FSideHem)
		DropSkirtFrontSeams(CfWaistPt, CfHem)

		gActiveCAD.SetLayer(-1, 108)
		gActiveCAD.SetColor(-1, modLayerConstants.colLFront)
		' Waistline from the centre-front waist that DropSkirtFrontSeams set to the side waist,
		' with a rectangle marking at the side.
		AddLineBP(CfWaistPt, FSideWaist)
		FilledRectangleMarking(FSideWaist)
		' The side seam is either a side box pleat drawn by its helper or a single straight line
		' from side waist to side hem.
		If udtStyle.SsBoxPleat = True Then
			DrawSkirtFrontSideBoxPleat(FSideWaist, FSideHem)
		Else
			AddLineBP(FSideWaist, FSideHem)
		End If

		' Hem shape between the centre-front hem and the side hem.
		SkirtFrontHemShapes(CfHem, FSideHem)
		' Label sits 4 left of centre front and 4 below the waist.
		dpP0.X = -4
		dpP0.Y = CfWaistPt.Y - 4
		gsPieceName = "Skirt Front"
		DrawText(dpP0, 108)
		' Seam allowances are added only when SeamAll is positive.
		If udtSetting.SeamAll > 0 Then AddSeams(108, modLayerConstants.colLFront, True)

		' The back is drawn straight after the front and reuses FHip, BHip and HemAllowance.
		DropSkirtStraightBack()

	End Sub

	''' <summary>
	''' Back counterpart of DropSkirtStraightFront: same chain with the back helpers, then a
	''' waistline, a side seam, the hem shape, allowances, a label and a second piece through
	''' SeparatePieces.
	''' </summary>
	Friend Sub DropSkirtStraightBack()
		gActiveCAD.SetLayer(-1, 112)
		gActiveCAD.SetColor(-1, modLayerConstants.colLBack)

		GetHip(FHip, BHip)
		GetDropBackWaistHip(BSideWaist, BSideHip)
		CalcBackDropSkirtHemline(CbHem, BSideHip, BSideHem)
		DropSkirtBackSeams(CbWaistPt, CbHem)
		'waistline
		AddLineBP(CbWaistPt, BSideWaist)
		' A draped yoke puts the waist marking at centre back and flags it so it is not copied;
		' every other style marks the side waist.
		If udtStyleText.LStyle = "Yoked" Then
			If udtStyleText.LYoke = "Draped" Then
				FilledRectangleMarking(CbWaistPt)
				bReturnVal = gActiveCAD.Last(glEHandle0)
				If bReturnVal = True Then
					SetDoNotCopyXData(glEHandle0)
				End If
			Else
				FilledRectangleMarking(BSideWaist)
			End If
		Else
			FilledRectangleMarking(BSideWaist)
		End If

		If udtStyle.SsBoxPleat = True Then
			DrawSkirtBackSideBoxPleat(BSideWaist, BSideHem)
		Else
			AddLineBP(BSideWaist, BSideHem)
		End If

		SkirtBackHemShapes(CbHem, BSideHem)
		If udtSetting.SeamAll > 0 Then AddSeams(112, modLayerConstants.colLBack, True)
		' Both branches draw the label 2 inside centre back and 4 below the waist; only the piece
		' name differs for a draped yoke.
		If udtStyleText.LStyle = "Yoked" Then
			If udtStyleText.LYoke = "Draped" Then
				gsPieceName = "Draped Left Back"
			Else
				gsPieceName = "Skirt Back"
			End If
			dpP0.X = -(gdBodyWidth - 2)
			dpP0.Y = CbWaistPt.Y - 4
			DrawText(dpP0, 112)

			GetSeparatePiecesBackOffset(dpP0)
			SeparatePieces(112, dpP0) 'Draw second piece if needed to get fabric width
		Else
			gsPieceName = "Skirt Back"
			dpP0.X = -(gdBodyWidth - 2)
			dpP0.Y = CbWaistPt.Y - 4
			DrawText(dpP0, 112)
			GetSeparatePiecesBackOffset(dpP0)
			SeparatePieces(112, dpP0) 'Draw second piece if needed to get fabric width
		End If

	End Sub

	''' <summary>
	''' Front of a flared drop skirt: the side seam swings outward around a pivot, the hem is a
	''' three-point curve, and the allowance follows the slanted seam. It then draws the back.
	''' </summary>
	Friend Sub DropSkirtFlared()
		gActiveCAD.SetLayer(-1, 108)
		gActiveCAD.SetColor(-1, modLayerConstants.colLFront)

		GetHip(FHip, BHip)
		GetDropFrontWaistHip(FSideWaist, FSideHip)
		CalcFrontDropSkirtHemline(CfHem, FSideHip, FSideHem)
		DropSkirtFrontSeams(CfWaistPt, CfHem)
		AddLineBP(CfWaistPt, FSideWaist)
		FilledRectangleMarking(FSideWaist)
		' Flare angle derived from HemFlare over the side seam from FSideWaist to FSideHem.
		dAngle = INCHtoRAD(FSideWaist, FSideHem, udtSetting.HemFlare)
		' With no FlareDepth the side seam pivots at the waist; otherwise a straight section runs
		' FlareDepth down from the waist first, e.g. side waist Y -6 and FlareDepth 3 pivot at -9.
		If udtSetting.FlareDepth = 0 Then
			FSidePivot.X = FSideWaist.X
			FSidePivot.Y = FSideWaist.Y
			LegLength = LINELENGTH(FSidePivot, FSideHem)
			' LinePt is given the pivot, the old hem point, the leg length and -dAngle, and writes
			' the new FSideHem; the back uses +dAngle because its side seam lies on the other side
			' of its centre line.
			LinePt(FSidePivot, FSideHem, LegLength, -dAngle, FSideHem)
			AddLineBP(FSidePivot, FSideHem)
		Else
			FSidePivot.X = FSideWaist.X
			FSidePivot.Y = FSideWaist.Y - udtSetting.FlareDepth
			LegLength = LINELENGTH(FSidePivot, FSideHem)
			LinePt(FSidePivot, FSideHem, LegLength, -dAngle, FSideHem)
			AddLineBP(FSideWaist, FSidePivot)
			AddLineBP(FSidePivot, FSideHem)
		End If
		' The hem curve passes through a point 3 left of the centre-front hem, then ends at the
		' swung side hem.
		dpP1.X = CfHem.X - 3
		dpP1.Y = CfHem.Y
		DrawHemlineCurve(CfHem, dpP1, FSideHem)
		' Front hem length is the arc length plus the wrap overlap stored in gdFHemlineExt.
		gdFHemline = LENGTHOFARC(CfHem, dpP1, FSideHem) + gdFHemlineExt
		'Flared skirt seam allowance
		If udtSetting.SeamAll > 0 Then
			' Builds the allowance corner in steps: P0 is SeamAll along the seam from the pivot
			' and then turned by -gdRAngle; P1 is SeamAll up from the hem and turned by gdRAngle.
			Locate(FSidePivot, FSideHem, udtSetting.SeamAll, P0)
			LinePt(FSidePivot, P0, udtSetting.SeamAll, -gdRAngle, P0)
			Locate(FSideHem, FSidePivot, udtSetting.SeamAll, P1)
			LinePt(FSideHem, P1, udtSetting.SeamAll, gdRAngle, P1)
			' P0 is moved past P1 by HemWidth and P2 is HemWidth beyond the side hem, giving the
			' bottom of the allowance.
			Locate(P1, P0, -udtSetting.HemWidth, P0)
			Locate(FSideHem, FSidePivot, -udtSetting.HemWidth, P2)
			DrawHemlineSeam(P0, P1)
			dpP2.X = CfHem.X
			dpP2.Y = CfHem.Y - udtSetting.HemWidth
			dpP1.X = CfHem.X - 3
			dpP1.Y = CfHem.Y - udtSetting.HemWidth
			' The allowance hem curve mirrors the hem curve HemWidth lower: from P2 through a
			' point 3 left of centre front to centre front at CfHem.Y - HemWidth.
			DrawHemlineSeamCurve(P2, dpP1, dpP2)
			DrawHemlineSeam(P2, P0)
		End If

		dpP0.X = -4
		dpP0.Y = CfWaistPt.Y - 2
		gsPieceName = "Skirt Front"
		DrawText(dpP0, 108)
		If udtSetting.SeamAll > 0 Then AddSeams(108, modLayerConstants.colLFront, True)

		' The back is drawn right after the front.
		DropSkirtFlaredBack()

	End Sub

	''' <summary>
	''' Back of the flared drop skirt; it mirrors DropSkirtFlared with +dAngle for the side seam and
	''' a hem curve bending 3 to the right of centre back.
	''' </summary>
	Friend Sub DropSkirtFlaredBack()
		gActiveCAD.SetLayer(-1, 112)
		gActiveCAD.SetColor(-1, modLayerConstants.colLBack)
		GetHip(FHip, BHip)

		GetDropBackWaistHip(BSideWaist, BSideHip)
		CalcBackDropSkirtHemline(CbHem, BSideHip, BSideHem)
		DropSkirtBackSeams(CbWaistPt, CbHem)
		'waistline
		AddLineBP(CbWaistPt, BSideWaist)
		FilledRectangleMarking(BSideWaist)
		dAngle = INCHtoRAD(BSideWaist, BSideHem, udtSetting.HemFlare)
		If udtSetting.FlareDepth = 0 Then
			BSidePivot.X = BSideWaist.X
			BSidePivot.Y = BSideWaist.Y
			LegLength = LINELENGTH(BSidePivot, BSideHem)
			LinePt(BSidePivot, BSideHem, LegLength, dAngle, BSideHem)
			AddLineBP(BSidePivot, BSideHem)
		Else
			BSidePivot.X = BSideWaist.X
			BSidePivot.Y = BSideWaist.Y - udtSetting.FlareDepth
			LegLength = LINELENGTH(BSidePivot, BSideHem)
			LinePt(BSidePivot, BSideHem, LegLength, dAngle, BSideHem)
			AddLineBP(BSideWaist, BSidePivot)
			AddLineBP(BSidePivot, BSideHem)
		End If
		dpP1.X = CbHem.X + 3
		dpP1.Y = CbHem.Y
		DrawHemlineCurve(CbHem, dpP1, BSideHem)

		' Back hem length is the arc length plus gdBHemlineExt, which the wrap case sets to 0.
		gdBHemline = LENGTHOFARC(CbHem, dpP1, BSideHem) + gdBHemlineExt

		'Flared skirt seam allowance
		If udtSetting.SeamAll > 0 Then
			' Same allowance steps as the front, with the turn directions swapped to match the
			' mirrored side seam.
			Locate(BSidePivot, BSideHem, udtSetting.SeamAll, P0)
			LinePt(BSidePivot, P0, udtSetting.SeamAll, gdRAngle, P0)
			Locate(BSideHem, BSidePivot, udtSetting.SeamAll, P1)
			LinePt(BSideHem, P1, udtSetting.SeamAll, -gdRAngle, P1)
			Locate(P1, P0, -udtSetting.HemWidth, P0)
			Locate(BSideHem, BSidePivot, -udtSetting.HemWidth, P2)

			DrawHemlineSeam(P0, P1)
			dpP2.X = CbHem.X
			dpP2.Y = CbHem.Y - udtSetting.HemWidth
			dpP1.X = CbHem.X + 3
			dpP1.Y = CbHem.Y - udtSetting.HemWidth
			DrawHemlineSeamCurve(P2, dpP1, dpP2)
			DrawHemlineSeam(P2, P0)
		End If
		dpP0.X = -(gdBodyWidth - 2)
		dpP0.Y = CbWaistPt.Y - 2
		gsPieceName = "Skirt Back"
		DrawText(dpP0, 112)
		If udtSetting.SeamAll > 0 Then AddSeams(112, modLayerConstants.colLBack, True)
		' The second back piece is offset by GetSeparatePiecesBackOffset, starting from the label
		' point in dpP0.
		GetSeparatePiecesBackOffset(dpP0)
		SeparatePieces(112, dpP0)

	End Sub

	''' <summary>
	''' Front of a gathered drop skirt: the side waist and side hem move out by the gathers factor,
	''' and the piece is a rectangle from centre front to that width. It then draws the back.
	''' </summary>
	Friend Sub DropSkirtGathered()

		gActiveCAD.SetLayer(-1, 108)
		gActiveCAD.SetColor(-1, modLayerConstants.colLFront)

		GetHip(FHip, BHip)

		GetDropFrontWaistHip(FSideWaist, FSideHip)
		CalcFrontDropSkirtHemline(CfHem, FSideHip, FSideHem)
		DropSkirtFrontSeams(CfWaistPt, CfHem)
		' Gathered width is SkirtGathers times the hip, e.g. SkirtGathers 2 and FHip 10 put the
		' side at X = -20; this overrides GetDropFrontWaistHip after DropSkirtFrontSeams has
		' already drawn the centre front.
		FSideWaist.X = -(udtSetting.SkirtGathers * FHip)
		' Type 8 starts at the yoke's lower edge; every other type drops the waist by HipDepth
		' less RaiseWaist, or the full HipDepth when yoked.
		Select Case giGarmentType
			Case 8
				FSideWaist.Y = udtSetting.FinLength - udtSetting.LYokeDepth
			Case Else
				FSideWaist.Y = -(udtSetting.HipDepth - udtSetting.RaiseWaist)
				If udtStyleText.LStyle = "Yoked" Then FSideWaist.Y = -udtSetting.HipDepth
		End Select
		' Only the side hem's X moves; its Y stays as CalcFrontDropSkirtHemline set it.
		FSideHem.X = -(udtSetting.SkirtGathers * FHip)
		AddLineBP(FSideWaist, CfWaistPt)
		FilledRectangleMarking(FSideWaist)
		AddLineBP(FSideWaist, FSideHem)
		SkirtFrontHemShapes(CfHem, FSideHem)

		dpP0.X = -4
		dpP0.Y = FSideHem.Y + 2
		gsPieceName = "Skirt Front"
		DrawText(dpP0, 108)
		' Allowances here pass False as AddSeams' last argument, where the straight and flared
		' pieces pass True.
		If udtSetting.SeamAll > 0 Then AddSeams(108, modLayerConstants.colLFront, False)

		DropSkirtGatheredBack()

	End Sub

	''' <summary>
	''' Back of the gathered drop skirt: same widening measured from centre back, then a rectangle
	''' from centre back to that width.
	''' </summary>
	Friend Sub DropSkirtGatheredBack()

		gActiveCAD.SetLayer(-1, 112)
		gActiveCAD.SetColor(-1, modLayerConstants.colLBack)
		GetHip(FHip, BHip)
		GetDropBackWaistHip(BSideWaist, BSideHip)
		CalcBackDropSkirtHemline(CbHem, BSideHip, BSideHem)
		DropSkirtBackSeams(CbWaistPt, CbHem)
		' Gathered back side lies SkirtGathers times BHip inside centre back, e.g. gdBodyWidth 24,
		' SkirtGathers 2 and BHip 10 give X = -(24 - 20) = -4.
		BSideWaist.X = -(gdBodyWidth - udtSetting.SkirtGathers * BHip)
		Select Case giGarmentType
			Case 8
				BSideWaist.Y = udtSetting.FinLength - udtSetting.LYokeDepth
			Case Else
				BSideWaist.Y = -(udtSetting.HipDepth - udtSetting.RaiseWaist)
				If udtStyleText.LStyle = "Yoked" Then BSideWaist.Y = -udtSetting.HipDepth
		End Select

		' The side hem takes the centre-back hem Y, so the bottom edge is level.
		BSideHem.X = -(gdBodyWidth - udtSetting.SkirtGathers * BHip)
		BSideHem.Y = CbHem.Y

		DropSkirtBackSeams(CbWaistPt, CbHem)
		AddLineBP(BSideWaist, CbWaistPt)
		FilledRectangleMarking(BSideWaist)
		AddLineBP(BSideWaist, BSideHem)
		SkirtBackHemShapes(CbHem, BSideHem)
		dpP0.X = -(gdBodyWidth - 2)
		dpP0.Y = BSideHem.Y + 2
		gsPieceName = "Skirt Back"
		DrawText(dpP0, 112)
		If udtSetting.SeamAll > 0 Then AddSeams(112, modLayerConstants.colLBack, False)
		' The second back piece is offset by 1.5 times the gathered width, e.g. -(2 × 10 × 1.5) =
		' -30.
		dpP0.X = -(udtSetting.SkirtGathers * BHip * 1.5)
		dpP0.Y = 0
		SeparatePieces(112, dpP0)
	End Sub

	'Based upon the front skirt princess gored modifications
	Friend Sub DropSkirtGoredFront()
		' Front of a gored drop skirt in two pieces: the centre front on layer 108 and the side
		' front on 109, split by one panel seam at BustPoint from centre front. It then draws the
		' back.
		GetHip(FHip, BHip)
		GetDropFrontWaistHip(FSideWaist, FSideHip)
		CalcFrontDropSkirtHemline(CfHem, FSideHip, FSideHem)
		DropSkirtFrontSeams(CfWaistPt, CfHem)
		'Dart Lines
		If udtStyle.FWaistStyle > 1 Then
			' A shaped waist takes the seam point from Locate given CfWaistPt, FSideWaist and
			' BustPoint; a flat waist puts it at X = -BustPoint on the waist, e.g. -4. Both dart
			' points are one point, so the panels meet with no dart gap.
			Locate(CfWaistPt, FSideWaist, udtMeas.BustPoint, WaistRightDart)
			WaistLeftDart.X = WaistRightDart.X
			WaistLeftDart.Y = WaistRightDart.Y
		Else
			WaistRightDart.X = -udtMeas.BustPoint
			WaistRightDart.Y = CfWaistPt.Y
			WaistLeftDart.X = -udtMeas.BustPoint
			WaistLeftDart.Y = CfWaistPt.Y
		End If
		' The centre hem end sits straight below the seam point at the hem Y.
		FCenterHem.X = WaistRightDart.X
		FCenterHem.Y = CfHem.Y

		'Center
		gActiveCAD.SetLayer(-1, 108)
		gActiveCAD.SetColor(-1, modLayerConstants.colLFront)
		dpP0.X = 0
		dpP0.Y = CfWaistPt.Y
		' Centre piece waistline from X = 0 to the panel seam point, marked with a filled circle.
		AddLineBP(dpP0, WaistRightDart)
		FilledCircleMarking(WaistRightDart)

		'Draw Side line front
		gActiveCAD.SetLayer(-1, 109)
		' The side front piece goes on layer 109 with its own colour.
		gActiveCAD.SetColor(-1, modLayerConstants.colLSFront)

		AddLineBP(WaistLeftDart, FSideWaist)
		FilledRectangleMarking(FSideWaist)
		FilledCircleMarking(WaistLeftDart)

		If udtStyle.SsBoxPleat = True Then
			DrawSkirtFrontSideBoxPleat(FSideWaist, FSideHem)
		Else
			AddLineBP(FSideWaist, FSideHem)
		End If
		' The panel seam and hems are handed to SkirtFrontPrincessHemShapes, with WaistRightDart
		' passed twice because there is only one seam point.
		SkirtFrontPrincessHemShapes(CfHem, FCenterHem, WaistRightDart, WaistLeftDart, WaistRightDart, FSideHip, FSideHem)

		dpP0.X = -2
		dpP0.Y = FSideHem.Y + 2
		gsPieceName = "Skirt Front"
		DrawText(dpP0, 108)
		If udtSetting.SeamAll > 0 Then AddSeams(108, modLayerConstants.colLFront, False)

		' The side-front label sits 1 inside the side hip and 2 above the hem.
		dpP0.X = FSideHip.X + 1
		dpP0.Y = FSideHem.Y + 2
		gsPieceName = "Skirt Side Front"
		DrawText(dpP0, 109)
		If udtSetting.SeamAll > 0 Then AddSeams(109, modLayerConstants.colLSFront, False)

		'Pieces separated by the larger of the two sides plus equal bust point
		GetSeparatePiecesFrontOffset(dpP0)
		' Only the side front is separated, by the offset from GetSeparatePiecesFrontOffset.
		SeparatePieces(109, dpP0)

		DropSkirtGoredBack()

	End Sub

	''' <summary>
	''' Back of the gored drop skirt: a centre back on layer 112 and a side back on 113, split at
	''' BTorsoDartPosition from centre back.
	''' </summary>
	Friend Sub DropSkirtGoredBack()

		gActiveCAD.SetLayer(-1, 112)
		gActiveCAD.SetColor(-1, modLayerConstants.colLBack)

		GetHip(FHip, BHip)

		GetDropBackWaistHip(BSideWaist, BSideHip)
		CalcBackDropSkirtHemline(CbHem, BSideHip, BSideHem)

		DropSkirtBackSeams(CbWaistPt, CbHem)

		' A shaped back waist takes the seam point from Locate given CbWaistPt, BSideWaist and
		' BTorsoDartPosition; a flat one puts it at -(gdBodyWidth - BTorsoDartPosition), e.g. -(24
		' - 4) = -20.
		If udtStyle.BWaistStyle > 1 Then
			Locate(CbWaistPt, BSideWaist, udtSetting.BTorsoDartPosition, WaistRightDart)
			WaistLeftDart.X = WaistRightDart.X
			WaistLeftDart.Y = WaistRightDart.Y
		Else
			WaistLeftDart.X = -(gdBodyWidth - udtSetting.BTorsoDartPosition)
			WaistLeftDart.Y = CbWaistPt.Y
			WaistRightDart.X = -(gdBodyWidth - udtSetting.BTorsoDartPosition)
			WaistRightDart.Y = CbWaistPt.Y
		End If
		' On the back, WaistLeftDart is the centre-back piece's side, so the centre hem end sits
		' below it.
		BCenterHem.X = WaistLeftDart.X
		BCenterHem.Y = CbHem.Y

		dpP0.X = -gdBodyWidth
		dpP0.Y = CbWaistPt.Y
		AddLineBP(dpP0, WaistLeftDart)
		FilledCircleMarking(WaistLeftDart)

		'Backwaist to waist line
		gActiveCAD.SetLayer(-1, 113)
		gActiveCAD.SetColor(-1, modLayerConstants.colLSBack)

		' Side back waistline from the seam point to the side waist, on layer 113.
		AddLineBP(WaistRightDart, BSideWaist)
		FilledRectangleMarking(BSideWaist)
		FilledCircleMarking(WaistRightDart)

		If udtStyle.SsBoxPleat = True Then
			DrawSkirtBackSideBoxPleat(BSideWaist, BSideHem)
		Else
			AddLineBP(BSideWaist, BSideHem)
		End If
		' The panel seam and hems are handed to SkirtBackPrincessHemShapes, with WaistLeftDart
		' doubled as the single seam point.
		SkirtBackPrincessHemShapes(CbHem, BCenterHem, WaistLeftDart, WaistRightDart, WaistLeftDart, BSideHip, BSideHem)
		If udtSetting.SeamAll > 0 Then
			AddSeams(112, modLayerConstants.colLBack, False)
			AddSeams(113, modLayerConstants.colLSBack, False)
		End If
		dpP0.X = WaistRightDart.X + 2
		dpP0.Y = BSideHem.Y + 2
		gsPieceName = "Skirt Side Back"
		DrawText(dpP0, 113)

		dpP0.X = -(gdBodyWidth - 1)
		dpP0.Y = BSideHem.Y + 2
		gsPieceName = "Skirt Back"
		DrawText(dpP0, 112)

		' The side back is separated by the back offset; the centre back is then separated 3
		' further left, with Y reset to 0.
		GetSeparatePiecesBackOffset(dpP0)
		SeparatePieces(113, dpP0)
		dpP0.X = dpP0.X - 3
		dpP0.Y = 0
		SeparatePieces(112, dpP0)
	End Sub

	''' <summary>
	''' Front of a flared gored skirt: the centre piece and the side front each flare at the shared
	''' panel seam and at the side, with every seam bending at the same pivot depth. It then draws
	''' the back.
	''' </summary>
	Friend Sub DropSkirtFlaredGoredFront()
		' Any exception here, including one from DropSkirtFlaredGoredBack called at the end, is
		' reported through GeneralError under this method's name.
		Try

			gActiveCAD.SetLayer(-1, 108)
			gActiveCAD.SetColor(-1, modLayerConstants.colLFront)

			GetHip(FHip, BHip)
			GetDropFrontWaistHip(FSideWaist, FSideHip)
			CalcFrontDropSkirtHemline(CfHem, FSideHip, FSideHem)
			DropSkirtFrontSeams(CfWaistPt, CfHem)
			' Draw the rise line, the flare line, and a line intersection hem
			' Draw side line with two angles based upon hip size
			'Draw Center Section
			'Draw Hemline

			'Draw Side Front
			'Draw to intersection with hem
			' Draw the angles
			' Draw the center line to the angle

			If udtStyle.FWaistStyle > 1 Then
				Locate(CfWaistPt, FSideWaist, udtMeas.BustPoint, WaistRightDart)
				WaistLeftDart.X = WaistRightDart.X
				WaistLeftDart.Y = WaistRightDart.Y
			Else
				WaistRightDart.X = -udtMeas.BustPoint
				WaistRightDart.Y = CfWaistPt.Y
				WaistLeftDart.X = -udtMeas.BustPoint
				WaistLeftDart.Y = CfWaistPt.Y
			End If
			FCenterHem.X = WaistRightDart.X
			FCenterHem.Y = CfHem.Y

			'Draw Center
			dAngle = INCHtoRAD(WaistRightDart, FCenterHem, udtSetting.HemFlare / 2)

			'Center
			AddLineBP(CfWaistPt, WaistRightDart)
			FilledCircleMarking(WaistRightDart)

			' dAngle comes from half of HemFlare; the centre panel's seam edge swings by -dAngle
			' from its pivot, and the side front's edge at the same point swings by +dAngle, so
			' the two edges open apart.
			If udtSetting.FlareDepth = 0 Then
				CenterPivot.X = WaistRightDart.X
				CenterPivot.Y = WaistRightDart.Y
				LegLength = LINELENGTH(WaistRightDart, FCenterHem)
				LinePt(WaistRightDart, FCenterHem, LegLength, -dAngle, FCenterHem)
				AddLineBP(WaistRightDart, FCenterHem)
			Else
				CenterPivot.X = WaistRightDart.X
				CenterPivot.Y = WaistRightDart.Y - udtSetting.FlareDepth
				AddLineBP(WaistRightDart, CenterPivot)
				LegLength = LINELENGTH(CenterPivot, FCenterHem)
				LinePt(CenterPivot, FCenterHem, LegLength, -dAngle, FCenterHem)
				AddLineBP(CenterPivot, FCenterHem)
			End If
			DrawHemline(CfHem, FCenterHem)
			' Starts the front hem length with the straight centre-panel hem; the side hem and the
			' wrap overlap are added below.
			gdFHemline = LINELENGTH(CfHem, FCenterHem)
			'Draw Side Front
			gActiveCAD.SetLayer(-1, 109)
			gActiveCAD.SetColor(-1, modLayerConstants.colLSFront)
			'Center
			AddLineBP(WaistLeftDart, FSideWaist)
			FilledRectangleMarking(FSideWaist)
			FilledCircleMarking(WaistLeftDart)
			'Angles

			SideFrontHip.X = WaistLeftDart.X
			' SideFrontHip is a temporary point straight below the seam at the hem Y, which LinePt
			' swings by +dAngle into SideFrontHem.
			SideFrontHip.Y = CfHem.Y
			If udtSetting.FlareDepth = 0 Then
				FSidePivot.X = WaistLeftDart.X
				FSidePivot.Y = WaistLeftDart.Y
				LegLength = LINELENGTH(WaistLeftDart, SideFrontHip)
				LinePt(WaistLeftDart, SideFrontHip, LegLength, dAngle, SideFrontHem)
				AddLineBP(WaistLeftDart, SideFrontHem)
			Else
				FSidePivot.X = WaistLeftDart.X
				FSidePivot.Y = WaistLeftDart.Y - udtSetting.FlareDepth
				AddLineBP(WaistLeftDart, FSidePivot)
				LegLength = LINELENGTH(FSidePivot, SideFrontHip)
				LinePt(FSidePivot, SideFrontHip, LegLength, dAngle, SideFrontHem)
				AddLineBP(FSidePivot, SideFrontHem)
			End If

			' The side seam pivots at CenterPivot.Y, so it bends at the same depth as the panel
			' seam.
			If udtSetting.FlareDepth = 0 Then
				FSidePivot.X = FSideWaist.X
				FSidePivot.Y = FSideWaist.Y
				LegLength = LINELENGTH(FSidePivot, FSideHem)
				LinePt(FSidePivot, FSideHem, LegLength, -dAngle, FSideHem)
				AddLineBP(FSidePivot, FSideHem)
			Else
				FSidePivot.X = FSideWaist.X
				FSidePivot.Y = CenterPivot.Y
				AddLineBP(FSideWaist, FSidePivot)
				LegLength = LINELENGTH(FSidePivot, FSideHem)
				LinePt(FSidePivot, FSideHem, LegLength, -dAngle, FSideHem)
				AddLineBP(FSidePivot, FSideHem)
			End If

			DrawHemline(FSideHem, SideFrontHem)

			' Total front hem: centre-panel hem plus side-front hem plus gdFHemlineExt.
			gdFHemline = gdFHemline + LINELENGTH(FSideHem, SideFrontHem) + gdFHemlineExt

			If udtSetting.SeamAll > 0 Then
				'Add the seam lines
				DrawFlaredGoredFrontHemline(CfHem, WaistRightDart, WaistLeftDart, FSideHip, FCenterHem, SideFrontHem, FSideHem)
				AddSeams(108, modLayerConstants.colLFront, True)
				AddSeams(109, modLayerConstants.colLSFront, True)
			End If

			dpP0.X = -3
			dpP0.Y = FSideHem.Y + 2
			gsPieceName = "Skirt Front"
			DrawText(dpP0, 108)

			dpP0.X = FSideHip.X + 1
			dpP0.Y = FSideHem.Y + 2
			gsPieceName = "Skirt Side Front"
			DrawText(dpP0, 109)
			GetSeparatePiecesFrontOffset(dpP0)
			' Y is reset to 0 so the side front is separated only sideways.
			dpP0.Y = 0
			SeparatePieces(109, dpP0)

			DropSkirtFlaredGoredBack()
		Catch ex As Exception
			Dim name As String = System.Reflection.MethodBase.GetCurrentMethod.Name
			' The method name comes from reflection, so the report names this method even when the
			' back routine threw.
			GeneralError(name, ex)
		End Try
	End Sub

	''' <summary>
	''' Back of the flared gored skirt, mirroring the front: a centre back on 112 and a side back on
	''' 113, each flaring at the panel seam and the side.
	''' </summary>
	Friend Sub DropSkirtFlaredGoredBack()

		gActiveCAD.SetLayer(-1, 112)
		gActiveCAD.SetColor(-1, modLayerConstants.colLBack)

		GetHip(FHip, BHip)

		GetDropBackWaistHip(BSideWaist, BSideHip)
		CalcBackDropSkirtHemline(CbHem, BSideHip, BSideHem)
		DropSkirtBackSeams(CbWaistPt, CbHem)
		If udtStyle.BWaistStyle > 1 Then
			Locate(CbWaistPt, BSideWaist, udtSetting.BTorsoDartPosition, WaistRightDart)
			WaistLeftDart.X = WaistRightDart.X
			WaistLeftDart.Y = WaistRightDart.Y
		Else
			WaistLeftDart.X = -(gdBodyWidth - udtSetting.BTorsoDartPosition)
			WaistLeftDart.Y = CbWaistPt.Y
			WaistRightDart.X = -(gdBodyWidth - udtSetting.BTorsoDartPosition)
			WaistRightDart.Y = CbWaistPt.Y
		End If
		BCenterHem.X = WaistLeftDart.X
		BCenterHem.Y = CbHem.Y

		'Draw Center
		dAngle = INCHtoRAD(WaistLeftDart, BCenterHem, udtSetting.HemFlare / 2)
		AddLineBP(CbWaistPt, WaistLeftDart)
		FilledCircleMarking(WaistLeftDart)
		' The centre-back seam edge swings by +dAngle, the side back's edge at the same point by
		' -dAngle, and the side seam again by +dAngle.
		If udtSetting.FlareDepth = 0 Then
			CenterPivot.X = WaistLeftDart.X
			CenterPivot.Y = WaistLeftDart.Y
			LegLength = LINELENGTH(WaistLeftDart, BCenterHem)
			LinePt(WaistLeftDart, BCenterHem, LegLength, dAngle, BCenterHem)
			AddLineBP(BCenterHem, WaistLeftDart)
		Else
			CenterPivot.X = WaistLeftDart.X
			CenterPivot.Y = WaistLeftDart.Y - udtSetting.FlareDepth
			LegLength = LINELENGTH(CenterPivot, BCenterHem)
			LinePt(CenterPivot, BCenterHem, LegLength, dAngle, BCenterHem)
			AddLineBP(WaistLeftDart, CenterPivot)
			AddLineBP(BCenterHem, CenterPivot)
		End If
		DrawHemline(CbHem, BCenterHem)
		' gdHemLength holds the centre-back hem until the side-back hem is added below.
		gdHemLength = LINELENGTH(CbHem, BCenterHem)

		gActiveCAD.SetLayer(-1, 113)
		gActiveCAD.SetColor(-1, modLayerConstants.colLSBack)
		' SideBackHem starts straight below the seam point at the hem Y and is then swung by
		' -dAngle.
		SideBackHem.X = WaistRightDart.X
		SideBackHem.Y = CbHem.Y
		AddLineBP(WaistRightDart, BSideWaist)
		FilledRectangleMarking(BSideWaist)
		FilledCircleMarking(WaistRightDart)
		If udtSetting.FlareDepth = 0 Then
			BSidePivot.X = WaistRightDart.X
			BSidePivot.Y = WaistRightDart.Y
			LegLength = LINELENGTH(WaistRightDart, SideBackHem)
			LinePt(WaistRightDart, SideBackHem, LegLength, -dAngle, SideBackHem)
			AddLineBP(WaistRightDart, SideBackHem)
		Else
			BSidePivot.X = WaistRightDart.X
			BSidePivot.Y = WaistRightDart.Y - udtSetting.FlareDepth
			AddLineBP(WaistRightDart, BSidePivot)
			LegLength = LINELENGTH(BSidePivot, SideBackHem)
			LinePt(BSidePivot, SideBackHem, LegLength, -dAngle, SideBackHem)
			AddLineBP(BSidePivot, SideBackHem)
		End If

		If udtSetting.FlareDepth = 0 Then
			BSidePivot.X = BSideWaist.X
			BSidePivot.Y = BSideWaist.Y
			LegLength = LINELENGTH(BSidePivot, BSideHem)
			LinePt(BSidePivot, BSideHem, LegLength, dAngle, BSideHem)
			AddLineBP(BSidePivot, BSideHem)
		Else
			BSidePivot.X = BSideWaist.X
			BSidePivot.Y = CenterPivot.Y
			AddLineBP(BSideWaist, BSidePivot)
			LegLength = LINELENGTH(BSidePivot, BSideHem)
			LinePt(BSidePivot, BSideHem, LegLength, dAngle, BSideHem)
			AddLineBP(BSidePivot, BSideHem)
		End If
		DrawHemline(BSideHem, SideBackHem)
		' Total back hem: side-back hem plus centre-back hem plus gdBHemlineExt.
		gdBHemline = LINELENGTH(BSideHem, SideBackHem) + gdHemLength + gdBHemlineExt

		If udtSetting.SeamAll > 0 Then
			'Add the seam lines
			DrawFlaredGoredBackHemline(CbHem, WaistLeftDart, WaistRightDart, BSideHip, BCenterHem, SideBackHem, BSideHem)
			AddSeams(112, modLayerConstants.colLBack, True)
			AddSeams(113, modLayerConstants.colLSBack, True)
		End If

		' The side-back label sits at the seam point's flat-waist X, 2 above the hem.
		dpP0.X = -(gdBodyWidth - udtSetting.BTorsoDartPosition)
		dpP0.Y = BSideHem.Y + 2
		gsPieceName = "Skirt Side Back"
		DrawText(dpP0, 113)

		dpP0.X = -(gdBodyWidth - 1)
		dpP0.Y = BSideHem.Y + 2
		gsPieceName = "Skirt Back"
		DrawText(dpP0, 112)
		GetSeparatePiecesBackOffset(dpP0)
		SeparatePieces(113, dpP0)
		' The centre back is separated 5 further left than the side back.
		dpP0.X = dpP0.X - 5
		SeparatePieces(112, dpP0)

	End Sub

	''' <summary>
	''' Front of a tiered skirt: tier one runs from the waist to a mid line, and every lower tier is
	''' the band from that mid line to the hem, widened by one more multiple of the gathered hip.
	''' Each tier has its own layer and a SeparatePieces offset 15 further down.
	''' </summary>
	Friend Sub DropSkirtTieredFront()

		gActiveCAD.SetLayer(-1, 108)
		gActiveCAD.SetColor(-1, modLayerConstants.colLFront)

		GetHip(FHip, BHip)
		' Garment types other than 3 and 8, or upper lengths outside 1 to 4, leave the tier points
		' as earlier routines left them.
		CfWaistPt.X = 0
		Select Case giGarmentType
			Case 3
				Select Case udtStyle.ULength
					Case 3
						FrontFinLength = -udtSetting.FinLength
						CfWaistPt.Y = -(udtSetting.HipDepth - udtSetting.RaiseWaist)
						FSideWaist.X = -(udtSetting.SkirtGathers * FHip)
						FSideWaist.Y = -(udtSetting.HipDepth - udtSetting.RaiseWaist)
						Select Case udtStyle.NumTiers
							Case Is = 1
								' Tier-one depth: with FrontFinLength -30 and waist Y -6 the
								' difference is -24, half of its size is added back, giving |-24 +
								' 12| = 12, so the mid line sits at -6 - 12 = -18; two tiers give
								' |-24 + 16| = 8 and a mid line at -14.
								LegLength = Math.Abs(FrontFinLength - FSideWaist.Y + Math.Abs((FrontFinLength - FSideWaist.Y) / 2))
							Case Is = 2
								LegLength = Math.Abs(FrontFinLength - FSideWaist.Y + Math.Abs((FrontFinLength - FSideWaist.Y) / 1.5))
							Case Is = 3
								LegLength = Math.Abs(FrontFinLength - FSideWaist.Y + Math.Abs((FrontFinLength - FSideWaist.Y) / 1.3455))
						End Select
						CfHem.X = 0
						CfHem.Y = FrontFinLength
						CfMidHem.X = 0
						CfMidHem.Y = FSideWaist.Y - LegLength
						FSideHem.X = -(udtSetting.SkirtGathers * FHip)
						FSideHem.Y = FrontFinLength
						FMidSideHem.X = -(udtSetting.SkirtGathers * FHip)
						FMidSideHem.Y = FSideWaist.Y - LegLength
					' Upper length 4 uses the same tier layout as length 3.
					Case 4
						FrontFinLength = -udtSetting.FinLength
						CfWaistPt.Y = -(udtSetting.HipDepth - udtSetting.RaiseWaist)
						FSideWaist.X = -(udtSetting.SkirtGathers * FHip)
						FSideWaist.Y = -(udtSetting.HipDepth - udtSetting.RaiseWaist)
						Select Case udtStyle.NumTiers
							Case Is = 1
								LegLength = Math.Abs(FrontFinLength - FSideWaist.Y + Math.Abs((FrontFinLength - FSideWaist.Y) / 2))
							Case Is = 2
								LegLength = Math.Abs(FrontFinLength - FSideWaist.Y + Math.Abs((FrontFinLength - FSideWaist.Y) / 1.5))
							Case Is = 3
								LegLength = Math.Abs(FrontFinLength - FSideWaist.Y + Math.Abs((FrontFinLength - FSideWaist.Y) / 1.3455))
						End Select
						CfHem.X = 0
						CfHem.Y = FrontFinLength
						CfMidHem.X = 0
						CfMidHem.Y = FSideWaist.Y - LegLength
						FSideHem.X = -(udtSetting.SkirtGathers * FHip)
						FSideHem.Y = FrontFinLength
						FMidSideHem.X = -(udtSetting.SkirtGathers * FHip)
						FMidSideHem.Y = FSideWaist.Y - LegLength
					Case 1, 2
						' Yoke-based tiers: the hem Y equals the waist Y and the mid line is the
						' waist Y divided by 2, 1.5 or 1.343 for one to three tiers, e.g. waist Y
						' 20 gives 10, 13.33 or about 14.89.
						FrontFinLength = 0
						CfWaistPt.Y = udtSetting.FinLength - udtSetting.LYokeDepth
						FSideWaist.X = -(udtSetting.SkirtGathers * FHip)
						FSideWaist.Y = udtSetting.FinLength - udtSetting.LYokeDepth
						Select Case udtStyle.NumTiers
							Case Is = 1
								CfHem.X = 0
								CfHem.Y = FSideWaist.Y
								CfMidHem.X = 0
								CfMidHem.Y = FSideWaist.Y / 2
								FSideHem.X = -(udtSetting.SkirtGathers * FHip)
								FSideHem.Y = FSideWaist.Y
								FMidSideHem.X = -(udtSetting.SkirtGathers * FHip)
								FMidSideHem.Y = FSideWaist.Y / 2
							Case Is = 2
								CfHem.X = 0
								CfHem.Y = FSideWaist.Y
								CfMidHem.X = 0
								CfMidHem.Y = FSideWaist.Y / 1.5
								FSideHem.X = -(udtSetting.SkirtGathers * FHip)
								FSideHem.Y = FSideWaist.Y
								FMidSideHem.X = -(udtSetting.SkirtGathers * FHip)
								FMidSideHem.Y = FSideWaist.Y / 1.5
							Case Is = 3
								CfHem.X = 0
								CfHem.Y = FSideWaist.Y
								CfMidHem.X = 0
								CfMidHem.Y = FSideWaist.Y / 1.343
								FSideHem.X = -(udtSetting.SkirtGathers * FHip)
								FSideHem.Y = FSideWaist.Y
								FMidSideHem.X = -(udtSetting.SkirtGathers * FHip)
								FMidSideHem.Y = FSideWaist.Y / 1.343
						End Select
				End Select
			' Garment type 8 lays out tiers as the yoke-based case above, but with 1.346 as the
			' three-tier divisor.
			Case 8
				FrontFinLength = 0
				CfWaistPt.Y = udtSetting.FinLength - udtSetting.LYokeDepth
				FSideWaist.X = -(udtSetting.SkirtGathers * FHip)
				FSideWaist.Y = udtSetting.FinLength - udtSetting.LYokeDepth
				Select Case udtStyle.NumTiers
					Case Is = 1
						CfHem.X = 0
						CfHem.Y = FSideWaist.Y
						CfMidHem.X = 0
						CfMidHem.Y = FSideWaist.Y / 2
						FSideHem.X = -(udtSetting.SkirtGathers * FHip)
						FSideHem.Y = FSideWaist.Y
						FMidSideHem.X = -(udtSetting.SkirtGathers * FHip)
						FMidSideHem.Y = FSideWaist.Y / 2
					Case Is = 2
						CfHem.X = 0
						CfHem.Y = FSideWaist.Y
						CfMidHem.X = 0
						CfMidHem.Y = FSideWaist.Y / 1.5
						FSideHem.X = -(udtSetting.SkirtGathers * FHip)
						FSideHem.Y = FSideWaist.Y
						FMidSideHem.X = -(udtSetting.SkirtGathers * FHip)
						FMidSideHem.Y = FSideWaist.Y / 1.5
					Case Is = 3
						CfHem.X = 0
						CfHem.Y = FSideWaist.Y
						CfMidHem.X = 0
						CfMidHem.Y = FSideWaist.Y / 1.346
						FSideHem.X = -(udtSetting.SkirtGathers * FHip)
						FSideHem.Y = FSideWaist.Y
						FMidSideHem.X = -(udtSetting.SkirtGathers * FHip)
						FMidSideHem.Y = FSideWaist.Y / 1.346
				End Select
		End Select

		' Tier one is a rectangle: centre line, waist, side and mid line.
		AddLineBP(CfWaistPt, CfMidHem)
		AddLineBP(FSideWaist, CfWaistPt)
		AddLineBP(FSideWaist, FMidSideHem)
		AddLineBP(CfMidHem, FMidSideHem)

		If udtSetting.SeamAll > 0 Then AddSeams(108, modLayerConstants.colLFront, False)

		dpP0.X = -4
		dpP0.Y = CfWaistPt.Y - 2
		gsPieceName = "Tier One"
		DrawText(dpP0, 108)

		gActiveCAD.SetLayer(-1, 109)
		gActiveCAD.SetColor(-1, modLayerConstants.colLSFront)

		' Tier two uses the same band from mid line to hem at twice the gathered width, e.g.
		' SkirtGathers 2 and FHip 10 give X = -40.
		FSideHem.X = -(udtSetting.SkirtGathers * 2 * FHip)
		FMidSideHem.X = -(udtSetting.SkirtGathers * 2 * FHip)
		AddLineBP(CfMidHem, CfHem)
		AddLineBP(CfMidHem, FMidSideHem)
		AddLineBP(FMidSideHem, FSideHem)
		AddLineBP(CfHem, FSideHem)

		If udtSetting.SeamAll > 0 Then AddSeams(109, modLayerConstants.colLSFront, False)

		dpP0.X = -4
		dpP0.Y = CfHem.Y - 2
		gsPieceName = "Tier Two"
		DrawText(dpP0, 109)

		' Tier two is separated 15 down; tier three below goes 30 down.
		dpP0.X = 0
		dpP0.Y = -15
		SeparatePieces(109, dpP0)

		gActiveCAD.SetLayer(-1, 110)
		gActiveCAD.SetColor(-1, modLayerConstants.colLSSFront)
		' Tier three triples the gathered width and is drawn for every tier count.
		FSideHem.X = -(udtSetting.SkirtGathers * 3 * FHip)
		FMidSideHem.X = -(udtSetting.SkirtGathers * 3 * FHip)
		AddLineBP(CfMidHem, CfHem)
		AddLineBP(CfMidHem, FMidSideHem)
		AddLineBP(FMidSideHem, FSideHem)
		AddLineBP(CfHem, FSideHem)

		dpP0.X = -4
		dpP0.Y = CfHem.Y - 2
		gsPieceName = "Tier Three"
		DrawText(dpP0, 110)
		If udtSetting.SeamAll > 0 Then AddSeams(110, modLayerConstants.colLSSFront, False)

		dpP0.X = 0
		dpP0.Y = -30
		SeparatePieces(110, dpP0)

		' Tier four is drawn only for two or three tiers, and tier five only for three.
		If udtStyle.NumTiers = 2 Or udtStyle.NumTiers = 3 Then
			gActiveCAD.SetLayer(-1, 101)
			gActiveCAD.SetColor(-1, modLayerConstants.colUCFront)
			FSideHem.X = -(udtSetting.SkirtGathers * 4 * FHip)
			FMidSideHem.X = -(udtSetting.SkirtGathers * 4 * FHip)
			AddLineBP(CfMidHem, CfHem)
			AddLineBP(CfMidHem, FMidSideHem)
			AddLineBP(FMidSideHem, FSideHem)
			AddLineBP(CfHem, FSideHem)

			If udtSetting.SeamAll > 0 Then AddSeams(101, modLayerConstants.colUCFront, False)

			dpP0.X = -4
			dpP0.Y = CfHem.Y - 2
			gsPieceName = "Tier Four"
			DrawText(dpP0, 101)

			dpP0.X = 0
			dpP0.Y = -45
			SeparatePieces(101, dpP0)
		End If
		If udtStyle.NumTiers = 3 Then
			gActiveCAD.SetLayer(-1, 111)
			gActiveCAD.SetColor(-1, modLayerConstants.colLCFront)

			FSideHem.X = -(udtSetting.SkirtGathers * 5 * FHip)
			FMidSideHem.X = -(udtSetting.SkirtGathers * 5 * FHip)
			AddLineBP(CfMidHem, CfHem)
			AddLineBP(CfMidHem, FMidSideHem)
			AddLineBP(FMidSideHem, FSideHem)
			AddLineBP(CfHem, FSideHem)

			If udtSetting.SeamAll > 0 Then AddSeams(111, modLayerConstants.colLCFront, False)

			dpP0.X = -4
			dpP0.Y = CfHem.Y - 2
			gsPieceName = "Tier Five"
			DrawText(dpP0, 111)

			dpP0.X = 0
			dpP0.Y = -60
			SeparatePieces(111, dpP0)
		End If

		' The back tiers are drawn right after the front.
		DropSkirtTieredBack()

	End Sub

	''' <summary>
	''' Back of the tiered skirt, built like the front but measured from centre back at
	''' -gdBodyWidth, on layers 112, 113, 114, 107 and 115.
	''' </summary>
	Friend Sub DropSkirtTieredBack()

		gActiveCAD.SetLayer(-1, 112)
		gActiveCAD.SetColor(-1, modLayerConstants.colLBack)

		GetHip(FHip, BHip)
		'Line drawn through waistline to the tiers is all the same
		Select Case giGarmentType
			Case 3
				Select Case udtStyle.ULength
					Case 3
						' Same tier-one depth formula as the front, with 1.343 as the three-tier
						' divisor.
						BackFinLength = -udtSetting.FinLength
						CbWaistPt.Y = -(udtSetting.HipDepth - udtSetting.RaiseWaist)
						BSideWaist.X = -(gdBodyWidth - (udtSetting.SkirtGathers * BHip))
						BSideWaist.Y = -(udtSetting.HipDepth - udtSetting.RaiseWaist)
						Select Case udtStyle.NumTiers
							Case Is = 1
								LegLength = Math.Abs(BackFinLength - BSideWaist.Y + Math.Abs((BackFinLength - BSideWaist.Y) / 2))
							Case Is = 2
								LegLength = Math.Abs(BackFinLength - BSideWaist.Y + Math.Abs((BackFinLength - BSideWaist.Y) / 1.5))
							Case Is = 3
								LegLength = Math.Abs(BackFinLength - BSideWaist.Y + Math.Abs((BackFinLength - BSideWaist.Y) / 1.343))
						End Select
						' Centre back and all its tier points sit at X = -gdBodyWidth.
						CbWaistPt.X = -gdBodyWidth
						CbHem.X = -gdBodyWidth
						CbHem.Y = BackFinLength
						CBMidHem.X = -gdBodyWidth
						CBMidHem.Y = BSideWaist.Y - LegLength
						BSideHem.X = -(gdBodyWidth - (udtSetting.SkirtGathers * BHip))
						BSideHem.Y = BackFinLength
						BMidSideHem.X = -(gdBodyWidth - (udtSetting.SkirtGathers * BHip))
						BMidSideHem.Y = BSideWaist.Y - LegLength
					Case 4
						BackFinLength = -udtSetting.FinLength
						CbWaistPt.Y = -(udtSetting.HipDepth - udtSetting.RaiseWaist)
						BSideWaist.X = -(gdBodyWidth - (udtSetting.SkirtGathers * BHip))
						BSideWaist.Y = -(udtSetting.HipDepth - udtSetting.RaiseWaist)
						Select Case udtStyle.NumTiers
							Case Is = 1
								LegLength = Math.Abs(BackFinLength - BSideWaist.Y + Math.Abs((BackFinLength - BSideWaist.Y) / 2))
							Case Is = 2
								LegLength = Math.Abs(BackFinLength - BSideWaist.Y + Math.Abs((BackFinLength - BSideWaist.Y) / 1.5))
							Case Is = 3
								LegLength = Math.Abs(BackFinLength - BSideWaist.Y + Math.Abs((BackFinLength - BSideWaist.Y) / 1.343))
						End Select
						CbWaistPt.X = -gdBodyWidth
						CbHem.X = -gdBodyWidth
						CbHem.Y = BackFinLength
						CBMidHem.X = -gdBodyWidth
						CBMidHem.Y = BSideWaist.Y - LegLength
						BSideHem.X = -(gdBodyWidth - (udtSetting.SkirtGathers * BHip))
						BSideHem.Y = BackFinLength
						BMidSideHem.X = -(gdBodyWidth - (udtSetting.SkirtGathers * BHip))
						BMidSideHem.Y = BSideWaist.Y - LegLength
					Case 1, 2
						BackFinLength = 0
						CbWaistPt.Y = udtSetting.FinLength - udtSetting.LYokeDepth
						' The gathered back side lies SkirtGathers times BHip inside centre back.
						BSideWaist.X = -(gdBodyWidth - (udtSetting.SkirtGathers * BHip))
						BSideWaist.Y = udtSetting.FinLength - udtSetting.LYokeDepth
						Select Case udtStyle.NumTiers
							Case Is = 1
								CbWaistPt.X = -gdBodyWidth
								CbHem.X = -gdBodyWidth
								CbHem.Y = BSideWaist.Y
								CBMidHem.X = -gdBodyWidth
								CBMidHem.Y = BSideWaist.Y / 2
								BSideHem.X = -(gdBodyWidth - (udtSetting.SkirtGathers * BHip))
								BSideHem.Y = BSideWaist.Y
								BMidSideHem.X = -(gdBodyWidth - (udtSetting.SkirtGathers * BHip))
								BMidSideHem.Y = BSideWaist.Y / 2
							Case Is = 2
								CbWaistPt.X = -gdBodyWidth
								CbHem.X = -gdBodyWidth
								CbHem.Y = BSideWaist.Y
								CBMidHem.X = -gdBodyWidth
								CBMidHem.Y = BSideWaist.Y / 1.5
								BSideHem.X = -(gdBodyWidth - (udtSetting.SkirtGathers * BHip))
								BSideHem.Y = BSideWaist.Y
								BMidSideHem.X = -(gdBodyWidth - (udtSetting.SkirtGathers * BHip))
								BMidSideHem.Y = BSideWaist.Y / 1.5
							Case Is = 3
								CbWaistPt.X = -gdBodyWidth
								CbHem.X = -gdBodyWidth
								CbHem.Y = BSideWaist.Y
								CBMidHem.X = -gdBodyWidth
								CBMidHem.Y = BSideWaist.Y / 1.343
								BSideHem.X = -(gdBodyWidth - (udtSetting.SkirtGathers * BHip))
								BSideHem.Y = BSideWaist.Y
								BMidSideHem.X = -(gdBodyWidth - (udtSetting.SkirtGathers * BHip))
								BMidSideHem.Y = BSideWaist.Y / 1.343
						End Select
				End Select
			Case 8
				BackFinLength = 0
				CbWaistPt.Y = udtSetting.FinLength - udtSetting.LYokeDepth
				BSideWaist.X = -(gdBodyWidth - (udtSetting.SkirtGathers * BHip))
				BSideWaist.Y = udtSetting.FinLength - udtSetting.LYokeDepth
				Select Case udtStyle.NumTiers
					Case Is = 1
						CbWaistPt.X = -gdBodyWidth
						CbHem.X = -gdBodyWidth
						CbHem.Y = BSideWaist.Y
						CBMidHem.X = -gdBodyWidth
						CBMidHem.Y = BSideWaist.Y / 2
						BSideHem.X = -(gdBodyWidth - (udtSetting.SkirtGathers * BHip))
						BSideHem.Y = BSideWaist.Y
						BMidSideHem.X = -(gdBodyWidth - (udtSetting.SkirtGathers * BHip))
						BMidSideHem.Y = BSideWaist.Y / 2
					Case Is = 2
						CbWaistPt.X = -gdBodyWidth
						CbHem.X = -gdBodyWidth
						CbHem.Y = BSideWaist.Y
						CBMidHem.X = -gdBodyWidth
						CBMidHem.Y = BSideWaist.Y / 1.5
						BSideHem.X = -(gdBodyWidth - (udtSetting.SkirtGathers * BHip))
						BSideHem.Y = BSideWaist.Y
						BMidSideHem.X = -(gdBodyWidth - (udtSetting.SkirtGathers * BHip))
						BMidSideHem.Y = BSideWaist.Y / 1.5
					Case Is = 3
						CbWaistPt.X = -gdBodyWidth
						CbHem.X = -gdBodyWidth
						CbHem.Y = BSideWaist.Y
						CBMidHem.X = -gdBodyWidth
						CBMidHem.Y = BSideWaist.Y / 1.343
						BSideHem.X = -(gdBodyWidth - (udtSetting.SkirtGathers * BHip))
						BSideHem.Y = BSideWaist.Y
						BMidSideHem.X = -(gdBodyWidth - (udtSetting.SkirtGathers * BHip))
						BMidSideHem.Y = BSideWaist.Y / 1.343
				End Select
		End Select

		' Tier one back is a rectangle from centre back to the gathered side, waist to mid line.
		AddLineBP(CbWaistPt, CBMidHem)
		AddLineBP(BSideWaist, CbWaistPt)
		AddLineBP(BSideWaist, BMidSideHem)
		AddLineBP(CBMidHem, BMidSideHem)

		If udtSetting.SeamAll > 0 Then AddSeams(112, modLayerConstants.colLBack, False)

		dpP0.X = -(gdBodyWidth - 2)
		dpP0.Y = CfWaistPt.Y - 2
		gsPieceName = "Tier One"
		DrawText(dpP0, 112)

		' The tier-one back is separated by three times the gathered width, e.g. SkirtGathers 2
		' and BHip 10 give -(2 × 1.5 × 10 × 2) = -60.
		dpP0.X = -(udtSetting.SkirtGathers * 1.5 * BHip * 2)
		dpP0.Y = 0
		SeparatePieces(112, dpP0)

		gActiveCAD.SetLayer(-1, 113)
		gActiveCAD.SetColor(-1, modLayerConstants.colLSBack)

		' Each lower back tier moves the side out by one more multiple, measured from centre back.
		BSideHem.X = -(gdBodyWidth - (udtSetting.SkirtGathers * 2 * BHip))
		BMidSideHem.X = -(gdBodyWidth - (udtSetting.SkirtGathers * 2 * BHip))
		AddLineBP(CBMidHem, CbHem)
		AddLineBP(CBMidHem, BMidSideHem)
		AddLineBP(BMidSideHem, BSideHem)
		AddLineBP(CbHem, BSideHem)
		If udtSetting.SeamAll > 0 Then AddSeams(113, modLayerConstants.colLSBack, False)

		dpP0.X = -(gdBodyWidth - 2)
		dpP0.Y = CbHem.Y - 2
		gsPieceName = "Tier Two"
		DrawText(dpP0, 113)

		' Each lower tier's X offset grows with its width multiple, and its Y offset steps down by
		' 15.
		dpP0.X = -(udtSetting.SkirtGathers * 2 * BHip * 2)
		dpP0.Y = -15
		SeparatePieces(113, dpP0)

		gActiveCAD.SetLayer(-1, 114)
		gActiveCAD.SetColor(-1, modLayerConstants.colLSSBack)

		BSideHem.X = -(gdBodyWidth - (udtSetting.SkirtGathers * 3 * BHip))
		BMidSideHem.X = -(gdBodyWidth - (udtSetting.SkirtGathers * 3 * BHip))
		AddLineBP(CBMidHem, CbHem)
		AddLineBP(CBMidHem, BMidSideHem)
		AddLineBP(BMidSideHem, BSideHem)
		AddLineBP(CbHem, BSideHem)
		If udtSetting.SeamAll > 0 Then AddSeams(114, modLayerConstants.colLSSBack, False)

		dpP0.X = -(gdBodyWidth - 2)
		dpP0.Y = CbHem.Y - 2
		gsPieceName = "Tier Three"
		DrawText(dpP0, 114)

		dpP0.X = -(udtSetting.SkirtGathers * 3 * BHip * 2)
		dpP0.Y = -30
		SeparatePieces(114, dpP0)

		' Back tier four only for two or three tiers, tier five only for three, as on the front.
		If udtStyle.NumTiers = 2 Or udtStyle.NumTiers = 3 Then

			gActiveCAD.SetLayer(-1, 107)
			gActiveCAD.SetColor(-1, modLayerConstants.colUCBack)

			BSideHem.X = -(gdBodyWidth - (udtSetting.SkirtGathers * 4 * BHip))
			BMidSideHem.X = -(gdBodyWidth - (udtSetting.SkirtGathers * 4 * BHip))
			AddLineBP(CBMidHem, CbHem)
			AddLineBP(CBMidHem, BMidSideHem)
			AddLineBP(BMidSideHem, BSideHem)
			AddLineBP(CbHem, BSideHem)
			If udtSetting.SeamAll > 0 Then AddSeams(107, modLayerConstants.colUCBack, False)

			dpP0.X = -(gdBodyWidth - 2)
			dpP0.Y = CbHem.Y - 2
			gsPieceName = "Tier Four"
			DrawText(dpP0, 107)

			dpP0.X = -(udtSetting.SkirtGathers * 4 * BHip * 2)
			dpP0.Y = -45
			SeparatePieces(107, dpP0)
		End If
		If udtStyle.NumTiers = 3 Then

			gActiveCAD.SetLayer(-1, 115)
			gActiveCAD.SetColor(-1, modLayerConstants.colLCBack)

			BSideHem.X = -(gdBodyWidth - (udtSetting.SkirtGathers * 5 * BHip))
			BMidSideHem.X = -(gdBodyWidth - (udtSetting.SkirtGathers * 5 * BHip))
			AddLineBP(CBMidHem, CbHem)
			AddLineBP(CBMidHem, BMidSideHem)
			AddLineBP(BMidSideHem, BSideHem)
			AddLineBP(CbHem, BSideHem)
			If udtSetting.SeamAll > 0 Then AddSeams(115, modLayerConstants.colLCBack, False)

			dpP0.X = -(gdBodyWidth - 2)
			dpP0.Y = CbHem.Y - 2
			gsPieceName = "Tier Five"
			DrawText(dpP0, 115)

			dpP0.X = -(udtSetting.SkirtGathers * 5 * BHip * 2)
			dpP0.Y = -60
			SeparatePieces(115, dpP0)
		End If

	End Sub

	'Waist for the front of a jacket changes with closures
	Friend Sub GetDropFrontWaistHip(ByRef FSideWaist As Point2d, ByRef FSideHip As Point2d)
		' Fills the ByRef side waist and side hip for the front; it reads the module field FHip,
		' so GetHip must run first. Garment type 14 also sets the module CfWaistPt, and
		' combinations no case matches leave the outputs as they were.
		Select Case giGarmentType
			Case 14
				Select Case udtStyleText.UStyle
					Case "Two Piece Dress"
						' For a two-piece dress, waist and hip both sit at FinLength, one hip
						' width from centre front.
						FSideWaist.X = -FHip
						FSideWaist.Y = udtSetting.FinLength
						FSideHip.X = -FHip
						FSideHip.Y = udtSetting.FinLength
					Case "Empire Waist Dress"
						FSideWaist.X = -FHip
						FSideWaist.Y = -(udtSetting.HipDepth - udtSetting.RaiseWaist)
						FSideHip.X = -FHip
						FSideHip.Y = FSideWaist.Y
					' A drop waist dress puts the hip below the waist at -HipDepth; the empire
					' style keeps hip and waist level.
					Case "Drop Waist Dress"
						FSideWaist.X = -FHip
						FSideWaist.Y = -(udtSetting.HipDepth - udtSetting.RaiseWaist)
						FSideHip.X = FSideWaist.X
						FSideHip.Y = -udtSetting.HipDepth
				End Select
				' Writes the module CfWaistPt, since only the side points are parameters here.
				CfWaistPt.X = 0
				CfWaistPt.Y = FSideWaist.Y
			Case 3
				Select Case udtStyle.ULength
					Case 1, 2
						Select Case udtStyleText.LStyle
							Case Is = "Yoked"
								FSideWaist.X = -FHip
								' A yoked skirt starts both points at the yoke's lower edge, e.g.
								' FinLength 24 and LYokeDepth 4 give Y 20.
								FSideWaist.Y = udtSetting.FinLength - udtSetting.LYokeDepth
								FSideHip.X = -FHip
								FSideHip.Y = udtSetting.FinLength - udtSetting.LYokeDepth
							Case Else
								FSideWaist.X = -FHip
								FSideWaist.Y = udtSetting.FinLength
								FSideHip.X = -FHip
								FSideHip.Y = udtSetting.FinLength
						End Select
					Case 3
						Select Case udtStyleText.LStyle
							Case Is = "Yoked"
								FSideWaist.X = -FHip
								FSideWaist.Y = -udtSetting.HipDepth
								FSideHip.X = -FHip
								FSideHip.Y = FSideWaist.Y
							Case Else
								FSideWaist.X = -FHip
								FSideWaist.Y = -(udtSetting.HipDepth - udtSetting.RaiseWaist)
								FSideHip.X = -FHip
								FSideHip.Y = FSideWaist.Y
						End Select
					Case 4
						' Waist fit 2 takes the side X from gdFStWaistLen instead of FHip; both
						' fits drop the hip to -HipDepth.
						Select Case udtStyle.WaistFit
							Case 1
								FSideWaist.X = -FHip
								FSideWaist.Y = -(udtSetting.HipDepth - udtSetting.RaiseWaist)
								FSideHip.X = FSideWaist.X
								FSideHip.Y = -udtSetting.HipDepth
							Case 2
								FSideWaist.X = -gdFStWaistLen
								FSideWaist.Y = -(udtSetting.HipDepth - udtSetting.RaiseWaist)
								FSideHip.X = FSideWaist.X
								FSideHip.Y = -udtSetting.HipDepth
						End Select
				End Select

			Case 8
				FSideWaist.X = -FHip
				FSideWaist.Y = udtSetting.FinLength - udtSetting.LYokeDepth
				FSideHip.X = -FHip
				FSideHip.Y = udtSetting.FinLength - udtSetting.LYokeDepth
		End Select
	End Sub

	''' <summary>
	''' Back version of GetDropFrontWaistHip: it reads BHip, so GetHip must run first, and
	''' combinations no case matches leave the outputs as they were.
	''' </summary>
	Friend Sub GetDropBackWaistHip(ByRef BSideWaist As Point2d, ByRef BSideHip As Point2d)
		Select Case giGarmentType

			Case 3
				Select Case udtStyle.ULength
					Case 1, 2
						Select Case udtStyleText.LStyle
							Case Is = "Yoked"
								' The back side lies BHip inside centre back, e.g. gdBodyWidth 24
								' and BHip 10 give X = -14.
								BSideWaist.X = -(gdBodyWidth - BHip)
								BSideWaist.Y = udtSetting.FinLength - udtSetting.LYokeDepth
								BSideHip.X = -(gdBodyWidth - BHip)
								BSideHip.Y = udtSetting.FinLength - udtSetting.LYokeDepth
							Case Else
								BSideWaist.X = -(gdBodyWidth - BHip)
								BSideWaist.Y = udtSetting.FinLength
								BSideHip.X = -(gdBodyWidth - BHip)
								BSideHip.Y = udtSetting.FinLength
						End Select
					Case 3
						Select Case udtStyleText.LStyle
							Case Is = "Yoked"
								BSideWaist.X = -(gdBodyWidth - BHip)
								BSideWaist.Y = -udtSetting.HipDepth
								BSideHip.X = -(gdBodyWidth - BHip)
								BSideHip.Y = BSideWaist.Y
							Case Else
								BSideWaist.X = -(gdBodyWidth - BHip)
								BSideWaist.Y = -(udtSetting.HipDepth - udtSetting.RaiseWaist)
								BSideHip.X = -(gdBodyWidth - BHip)
								BSideHip.Y = -(udtSetting.HipDepth - udtSetting.RaiseWaist)

						End Select
					Case 4
						' Unlike the front, the back hip stays level with the waist for both fits;
						' fit 2 takes its X from gdBStWaistLen.
						Select Case udtStyle.WaistFit
							Case 1
								BSideWaist.X = -(gdBodyWidth - BHip)
								BSideWaist.Y = -(udtSetting.HipDepth - udtSetting.RaiseWaist)
								BSideHip.X = -(gdBodyWidth - BHip)
								BSideHip.Y = -(udtSetting.HipDepth - udtSetting.RaiseWaist)
							Case 2
								BSideWaist.X = -gdBStWaistLen
								BSideWaist.Y = -(udtSetting.HipDepth - udtSetting.RaiseWaist)
								BSideHip.X = BSideWaist.X
								BSideHip.Y = -(udtSetting.HipDepth - udtSetting.RaiseWaist)
						End Select
				End Select

			Case 8
				BSideWaist.X = -(gdBodyWidth - BHip)
				BSideWaist.Y = udtSetting.FinLength - udtSetting.LYokeDepth
				BSideHip.X = -(gdBodyWidth - BHip)
				BSideHip.Y = udtSetting.FinLength - udtSetting.LYokeDepth
		End Select
	End Sub

	'@DESCRIPTION: same as two tier plain skirt drape
	'Lower is drawn to suit fullness, cloth falls as it will...
	Friend Sub DropDrapedSkirt()
		' Draws a draped front on layer 108, widened past both the side and the centre, and a
		' draped right back on 113, then calls DropSkirtStraightBack for the remaining back piece.
		Dim dpPleat As Point2d

		gActiveCAD.SetLayer(-1, 108)
		gActiveCAD.SetColor(-1, modLayerConstants.colLFront)

		'hip lines
		GetHip(FHip, BHip)

		GetDropFrontWaistHip(FSideWaist, FSideHip)
		CalcFrontDropSkirtHemline(CfHem, FSideHip, FSideHem)
		' Upper lengths 1 to 3 set the front waist at FinLength; the draped front itself is drawn
		' from hip level down.
		Select Case udtStyle.ULength
			Case 1, 2, 3
				CfWaistPt.Y = udtSetting.FinLength
		End Select

		CfWaistPt.X = 0
		' The drape widens the side by half the finished length, e.g. FHip 10 and FinLength 24 put
		' the side hip at X = -22.
		FSideHip.X = -(FHip + (udtSetting.FinLength / 2))
		FSideHem.X = FSideHip.X
		' Centre-front line from hip level to the hem.
		dpPleat.X = CfWaistPt.X
		dpPleat.Y = FSideHip.Y
		dpP1.X = CfWaistPt.X
		dpP1.Y = FSideHem.Y
		DrawCF(dpPleat, dpP1)
		' The drape also extends FHip to the right of centre front: a hip-level line from X =
		' +FHip back to centre front, with a rectangle marking at +FHip.
		dpPleat.X = FHip
		dpPleat.Y = FSideHip.Y
		dpP1.X = CfWaistPt.X

		dpP1.Y = FSideHip.Y
		AddLineBP(dpPleat, dpP1)

		FilledRectangleMarking(dpPleat)

		' The right edge at X = +FHip runs from hip level to the hem and is flagged do-not-copy
		' when Last finds it.
		dpPleat.X = FHip
		dpPleat.Y = FSideHip.Y
		dpP1.X = FHip
		dpP1.Y = FSideHem.Y
		AddLineBP(dpPleat, dpP1)

		bReturnVal = gActiveCAD.Last(glEHandle0)
		If bReturnVal = True Then
			SetDoNotCopyXData(glEHandle0)
		End If

		dpP1.X = FHip
		dpP1.Y = FSideHem.Y
		' The hem runs from the widened side hem across to X = +FHip.
		DrawHemline(FSideHem, dpP1)

		dpPleat.X = CfWaistPt.X
		dpPleat.Y = FSideHip.Y

		AddLineBP(dpPleat, FSideHip)
		FilledCircleMarking(FSideHip)
		AddLineBP(FSideHip, FSideHem)
		' Front hem length is measured from the centre-front hem to the side hem, plus
		' gdFHemlineExt.
		gdFHemline = LINELENGTH(CfHem, FSideHem) + gdFHemlineExt

		' A second rectangle marks the original hip width at X = -FHip.
		dpPleat.X = -FHip
		dpPleat.Y = FSideHip.Y
		FilledRectangleMarking(dpPleat)
		If udtSetting.SeamAll > 0 Then

			' Allowance line HemWidth below the hem, from SeamAll outside the widened side to
			' SeamAll outside the right edge, with verticals at both ends.
			dpPleat.X = (FSideHip.X - udtSetting.SeamAll)
			dpPleat.Y = FSideHem.Y - udtSetting.HemWidth
			dpP1.X = FHip + udtSetting.SeamAll
			dpP1.Y = FSideHem.Y - udtSetting.HemWidth
			DrawHemlineSeam(dpPleat, dpP1)

			dpPleat.X = FSideHip.X - udtSetting.SeamAll
			dpPleat.Y = FSideHem.Y
			dpP1.X = FSideHip.X - udtSetting.SeamAll
			dpP1.Y = FSideHem.Y - udtSetting.HemWidth
			DrawHemlineSeam(dpPleat, dpP1)

			dpPleat.X = FHip + udtSetting.SeamAll
			dpPleat.Y = FSideHem.Y
			dpP1.X = FHip + udtSetting.SeamAll
			dpP1.Y = FSideHem.Y - udtSetting.HemWidth
			DrawHemlineSeam(dpPleat, dpP1)
			'AddSeams does not detect the change in the side seamlines
			'because the hem is extended
			AddSeams(108, modLayerConstants.colLFront, False)
		End If

		gsPieceName = "Draped Front"
		dpPleat.X = -4
		dpPleat.Y = FSideHip.Y - 3

		DrawText(dpPleat, 108)
		' The front piece is separated by (FHip, 0).
		dpPleat.X = FHip
		dpPleat.Y = 0
		SeparatePieces(108, dpPleat)
		' The draped right back goes on layer 113 with the side-back colour.
		gActiveCAD.SetLayer(-1, 113)
		gActiveCAD.SetColor(-1, modLayerConstants.colLSBack)

		GetDropBackWaistHip(BSideWaist, BSideHip)

		CalcBackDropSkirtHemline(CbHem, BSideHip, BSideHem)

		CbWaistPt.X = -gdBodyWidth
		' The back side widens by half the finished length, like the front, e.g. gdBodyWidth 24,
		' BHip 10 and FinLength 24 give X = -(24 - 22) = -2.
		BSideHip.X = -(gdBodyWidth - (BHip + (udtSetting.FinLength / 2)))
		BSideHem.X = BSideHip.X
		' Upper lengths 1 and 2 use the side waist Y only when yoked, otherwise FinLength; length
		' 3 always uses the side waist Y.
		Select Case udtStyle.ULength
			Case Is = 1, 2
				If udtStyleText.LStyle = "Yoked" Then
					CbWaistPt.Y = BSideWaist.Y
				Else
					CbWaistPt.Y = udtSetting.FinLength
				End If
			Case Is = 3
				CbWaistPt.Y = BSideWaist.Y
		End Select

		' Centre back, waist to side hip and side seam; the side seam is flagged do-not-copy.
		AddLineBP(CbWaistPt, CbHem)
		AddLineBP(CbWaistPt, BSideHip)
		FilledCircleMarking(BSideHip)
		AddLineBP(BSideHip, BSideHem)
		bReturnVal = gActiveCAD.Last(glEHandle0)
		If bReturnVal = True Then
			SetDoNotCopyXData(glEHandle0)
		End If

		SkirtBackHemShapes(CbHem, BSideHem)
		' Back hem length from the centre-back hem to the side hem, plus gdBHemlineExt.
		gdBHemline = LINELENGTH(CbHem, BSideHem) + gdBHemlineExt

		' Rectangle marking at the original back hip width.
		dpPleat.X = -(gdBodyWidth - BHip)
		dpPleat.Y = BSideHip.Y
		FilledRectangleMarking(dpPleat)
		If udtSetting.SeamAll > 0 Then
			' Allowance corner SeamAll outside centre back, HemWidth deep.
			dpPleat.X = CbHem.X - udtSetting.SeamAll
			dpPleat.Y = CbHem.Y
			dpP1.X = CbHem.X - udtSetting.SeamAll
			dpP1.Y = CbHem.Y - udtSetting.HemWidth
			DrawHemlineSeam(dpPleat, dpP1)

			dpPleat.X = CbHem.X
			dpPleat.Y = CbHem.Y - udtSetting.HemWidth
			dpP1.X = CbHem.X - udtSetting.SeamAll
			dpP1.Y = CbHem.Y - udtSetting.HemWidth

			DrawHemlineSeam(dpPleat, dpP1)
			'AddSeams does not detect the change in the side seamlines
			'because the hem is extended
			AddSeams(113, modLayerConstants.colLSBack, False)
		End If

		gsPieceName = "Draped Right Back"
		dpPleat.X = -(gdBodyWidth - 2)
		dpPleat.Y = FSideHip.Y - 3
		DrawText(dpPleat, 113)
		' The draped right back is separated by three hip widths, e.g. FHip 10 gives -30.
		dpPleat.X = -(FHip * 3)
		dpPleat.Y = 0
		SeparatePieces(113, dpPleat)
		' DropSkirtStraightBack then draws the remaining back piece, named "Draped Left Back" when
		' the yoke is draped.
		DropSkirtStraightBack()

	End Sub

	'@DESCRIPTION:Divided into a center front, a center panel and a side panel to relieve the fabric from
	'the main garment section at the hip.  This added fabric and shape
	'should be designed to accommodate the lower abdomen and hips
	Friend Sub DropSkirtTenGoredFront()
		' Front of a ten-gored skirt in three pieces on layers 108, 109 and 110: centre front,
		' centre panel and side panel, with two panel seams. It then draws the back.
		GetHip(FHip, BHip)
		GetDropFrontWaistHip(FSideWaist, FSideHip)
		CalcFrontDropSkirtHemline(CfHem, FSideHip, FSideHem)
		DropSkirtFrontSeams(CfWaistPt, CfHem)
		'Dart Lines
		'Panel center front
		If udtStyle.FWaistStyle > 1 Then
			' The first seam comes from Locate given CfWaistPt, FSideWaist and BustPoint; the
			' second is placed by Locate from the side waist at half of what remains, e.g. a waist
			' length of 10 and BustPoint 4 leave 3.
			Locate(CfWaistPt, FSideWaist, udtMeas.BustPoint, WaistRightDart)
			LegLength = LINELENGTH(FSideWaist, CfWaistPt)
			LegLength = (LegLength - udtMeas.BustPoint) / 2
			Locate(FSideWaist, CfWaistPt, LegLength, WaistLeftDart)
		Else
			' Flat waist: the first seam is at X = -BustPoint, and the second is halfway between
			' it and the side, e.g. side X -10, waist length 10 and BustPoint 4 give -10 + 3 = -7.
			WaistRightDart.X = -udtMeas.BustPoint
			WaistRightDart.Y = CfWaistPt.Y
			LegLength = LINELENGTH(FSideWaist, CfWaistPt)
			LegLength = LegLength - udtMeas.BustPoint

			WaistLeftDart.X = FSideWaist.X + (LegLength / 2)
			WaistLeftDart.Y = CfWaistPt.Y
		End If
		' Both hem ends start straight below their seam points at the centre-front hem Y.
		FCenterHem.X = WaistRightDart.X
		FCenterHem.Y = CfHem.Y
		FPanelHem.X = WaistLeftDart.X
		FPanelHem.Y = CfHem.Y

		'Center
		gActiveCAD.SetLayer(-1, 108)
		gActiveCAD.SetColor(-1, modLayerConstants.colLFront)
		dpP0.X = 0
		dpP0.Y = CfWaistPt.Y
		AddLineBP(dpP0, WaistRightDart)
		dpP0.X = WaistRightDart.X + 0.5
		dpP0.Y = CfWaistPt.Y - 2
		gsPieceName = "Skirt Front"
		DrawText(dpP0, 108)

		gActiveCAD.SetLayer(-1, 109)

		gActiveCAD.SetColor(-1, modLayerConstants.colLSFront)
		' The centre panel's waist runs between the two seam points on layer 109.
		AddLineBP(WaistRightDart, WaistLeftDart)

		dpP0.X = WaistLeftDart.X + 0.5
		dpP0.Y = CfWaistPt.Y - 2
		gsPieceName = "Skirt Center Front"
		DrawText(dpP0, 109)

		gActiveCAD.SetLayer(-1, 110)
		gActiveCAD.SetColor(-1, modLayerConstants.colLSSFront)
		AddLineBP(WaistLeftDart, FSideWaist)

		If udtStyle.SsBoxPleat = True Then
			DrawSkirtFrontSideBoxPleat(FSideWaist, FSideHem)
		Else
			AddLineBP(FSideWaist, FSideHem)
		End If

		dpP0.X = FSideWaist.X + 0.5
		dpP0.Y = CfWaistPt.Y - 2
		gsPieceName = "Skirt Side Front"
		DrawText(dpP0, 110)

		' The three hems and two panel seams are handed to SkirtFrontPrincessPanelHemShapes with
		' the seam points repeated in the order that helper takes them.
		SkirtFrontPrincessPanelHemShapes(CfHem, FCenterHem, _
										 FPanelHem, WaistRightDart, WaistRightDart, WaistLeftDart, _
										 WaistLeftDart, WaistRightDart, WaistLeftDart, FSideHem)

		If udtSetting.SeamAll > 0 Then AddSeams(108, modLayerConstants.colLFront, False)
		If udtSetting.SeamAll > 0 Then AddSeams(109, modLayerConstants.colLSFront, False)
		If udtSetting.SeamAll > 0 Then AddSeams(110, modLayerConstants.colLSSFront, False)

		'Pieces separated by the larger of the two sides plus equal bust point
		GetSeparatePiecesFrontOffset(dpP0)
		' The centre panel is separated by the front offset and the side panel 3 further left,
		' with Y reset to 0.
		SeparatePieces(109, dpP0)
		dpP0.X = dpP0.X - 3
		dpP0.Y = 0
		SeparatePieces(110, dpP0)

		' The back is drawn right after the front.
		DropSkirtTenGoredBack()

	End Sub

	'@DESCRIPTION:Back is drawn reflected across the same waistline centerline as the front
	'WAIST IS DIVIDED INTO FRONT AND BACK HALVES LEAVING
	'ROOM FOR DARTS ON EACH SIDE AND FOR DARTS TO BE MODIFIED
	Friend Sub DropSkirtTenGoredBack()

		' Back of the ten-gored skirt: centre back, centre panel and side panel on layers 112, 113
		' and 114, with WaistLeftDart as the seam nearer centre back.
		GetHip(FHip, BHip)
		GetDropBackWaistHip(BSideWaist, BSideHip)
		CalcBackDropSkirtHemline(CbHem, BSideHip, BSideHem)
		DropSkirtBackSeams(CbWaistPt, CbHem)

		If udtStyle.BWaistStyle > 1 Then
			' The first back seam comes from Locate at BTorsoDartPosition from centre back; the
			' second is at half of what remains toward the side.
			Locate(CbWaistPt, BSideWaist, udtSetting.BTorsoDartPosition, WaistLeftDart)
			LegLength = LINELENGTH(BSideWaist, CbWaistPt)
			LegLength = (LegLength - udtSetting.BTorsoDartPosition) / 2
			Locate(BSideWaist, CbWaistPt, LegLength, WaistRightDart)
		Else
			' Flat waist example: gdBodyWidth 24 and BTorsoDartPosition 4 give -20; with the side
			' at -14 and a waist length of 10 the remainder is 6, so the second seam is at -14 - 3
			' = -17, halfway between.
			WaistLeftDart.X = -(gdBodyWidth - udtSetting.BTorsoDartPosition)
			WaistLeftDart.Y = CbWaistPt.Y
			LegLength = LINELENGTH(BSideWaist, CbWaistPt)
			LegLength = LegLength - udtSetting.BTorsoDartPosition
			WaistRightDart.X = BSideWaist.X - (LegLength / 2)
			WaistRightDart.Y = CbWaistPt.Y
		End If
		' The centre hem end takes its Y from BSideHem, the panel hem end from CbHem.
		BCenterHem.X = WaistLeftDart.X
		BCenterHem.Y = BSideHem.Y
		BPanelHem.X = WaistRightDart.X
		BPanelHem.Y = CbHem.Y

		gActiveCAD.SetLayer(-1, 112)
		gActiveCAD.SetColor(-1, modLayerConstants.colLBack)
		dpP0.X = -gdBodyWidth
		dpP0.Y = CbWaistPt.Y
		AddLineBP(dpP0, WaistLeftDart)
		dpP0.X = -(gdBodyWidth - 0.5)
		dpP0.Y = CbWaistPt.Y - 2
		gsPieceName = "Skirt Back"
		DrawText(dpP0, 112)

		gActiveCAD.SetLayer(-1, 113)
		gActiveCAD.SetColor(-1, modLayerConstants.colLSBack)
		AddLineBP(WaistRightDart, WaistLeftDart)
		dpP0.X = WaistLeftDart.X + 0.5
		dpP0.Y = CbWaistPt.Y - 2
		gsPieceName = "Skirt Center Back"
		DrawText(dpP0, 113)

		gActiveCAD.SetLayer(-1, 114)
		gActiveCAD.SetColor(-1, modLayerConstants.colLSSBack)

		AddLineBP(WaistRightDart, BSideWaist)
		If udtStyle.SsBoxPleat = True Then
			DrawSkirtBackSideBoxPleat(BSideWaist, BSideHem)
		Else
			AddLineBP(BSideWaist, BSideHem)
		End If
		dpP0.X = WaistRightDart.X + 0.5
		dpP0.Y = CbWaistPt.Y - 2
		gsPieceName = "Skirt Side Back"
		DrawText(dpP0, 114)

		SkirtBackPrincessPanelHemShapes(CbHem, BCenterHem, _
										BPanelHem, WaistLeftDart, WaistLeftDart, WaistRightDart, _
										WaistRightDart, WaistLeftDart, WaistRightDart, BSideHem)

		If udtSetting.SeamAll > 0 Then
			AddSeams(112, modLayerConstants.colLBack, False)
			AddSeams(113, modLayerConstants.colLSBack, False)
			AddSeams(114, modLayerConstants.colLSSBack, False)
		End If

		' Pieces separate right to left: the side panel at the back offset, the centre panel 3
		' further, and the centre back 3 beyond that.
		GetSeparatePiecesBackOffset(dpP0)
		SeparatePieces(114, dpP0)
		dpP0.X = dpP0.X - 3
		dpP0.Y = 0
		SeparatePieces(113, dpP0)
		dpP0.X = dpP0.X - 3
		dpP0.Y = 0
		SeparatePieces(112, dpP0)

	End Sub

	'Skirt hip variation based on the princess panel difference
	Friend Sub DropSkirtFlaredTenGoredFront()
		' Flared version of the ten-gored front: each of the two panel seams gets two edges
		' swinging apart by dAngle, the side seam swings by -dAngle, and all seams pivot at
		' CenterPivot's depth. The hems are three-point curves whose arc lengths add up to
		' gdFHemline, and it then draws the back.
		Dim SidePanelHem As Point2d
		' Exceptions here and in DropSkirtFlaredTenGoredBack are reported through GeneralError
		' under this method's name.
		Try

			gActiveCAD.SetLayer(-1, 108)
			gActiveCAD.SetColor(-1, modLayerConstants.colLFront)

			GetHip(FHip, BHip)
			GetDropFrontWaistHip(FSideWaist, FSideHip)
			CalcFrontDropSkirtHemline(CfHem, FSideHip, FSideHem)
			DropSkirtFrontSeams(CfWaistPt, CfHem)
			' Draw the rise line, the flare line, and a line intersection hem
			' Draw side line with two angles based upon hip size
			'Draw Center Section
			'Draw Hemline

			'Draw Side Front
			'Draw to intersection with hem
			' Draw the angles
			' Draw the center line to the angle

			If udtStyle.FWaistStyle > 1 Then
				' Seam points are found as in DropSkirtTenGoredFront.
				Locate(CfWaistPt, FSideWaist, udtMeas.BustPoint, WaistRightDart)
				LegLength = LINELENGTH(FSideWaist, CfWaistPt)
				LegLength = (LegLength - udtMeas.BustPoint) / 2
				Locate(FSideWaist, CfWaistPt, LegLength, WaistLeftDart)
			Else
				WaistRightDart.X = -udtMeas.BustPoint
				WaistRightDart.Y = CfWaistPt.Y
				LegLength = LINELENGTH(FSideWaist, CfWaistPt)
				LegLength = LegLength - udtMeas.BustPoint

				WaistLeftDart.X = FSideWaist.X + (LegLength / 2)
				WaistLeftDart.Y = CfWaistPt.Y
			End If
			FCenterHem.X = WaistRightDart.X
			FCenterHem.Y = CfHem.Y

			FPanelHem.X = WaistLeftDart.X
			FPanelHem.Y = CfHem.Y

			'Draw Center
			dAngle = INCHtoRAD(WaistRightDart, FCenterHem, udtSetting.HemFlare / 2)

			'Center
			AddLineBP(CfWaistPt, WaistRightDart)

			' Centre-front piece edge at the first seam, swung by -dAngle from its pivot.
			If udtSetting.FlareDepth = 0 Then
				CenterPivot.X = WaistRightDart.X
				CenterPivot.Y = WaistRightDart.Y
				LegLength = LINELENGTH(WaistRightDart, FCenterHem)
				LinePt(WaistRightDart, FCenterHem, LegLength, -dAngle, FCenterHem)
				AddLineBP(WaistRightDart, FCenterHem)
			Else
				CenterPivot.X = WaistRightDart.X
				CenterPivot.Y = WaistRightDart.Y - udtSetting.FlareDepth
				AddLineBP(WaistRightDart, CenterPivot)
				LegLength = LINELENGTH(CenterPivot, FCenterHem)
				LinePt(CenterPivot, FCenterHem, LegLength, -dAngle, FCenterHem)
				AddLineBP(CenterPivot, FCenterHem)
			End If
			' The centre-front hem curve passes through a point 1/4 left of the centre-front hem.
			dpP0.X = CfHem.X - (1 / 4)
			dpP0.Y = CfHem.Y
			DrawHemlineCurve(CfHem, dpP0, FCenterHem)
			gdFHemline = LENGTHOFARC(CfHem, dpP0, FCenterHem)

			'Draw Side Front
			gActiveCAD.SetLayer(-1, 109)
			gActiveCAD.SetColor(-1, modLayerConstants.colLSFront)
			'Center
			AddLineBP(WaistLeftDart, WaistRightDart)
			'Angles

			SideFrontHip.X = WaistRightDart.X
			SideFrontHip.Y = CfHem.Y
			' The centre panel's inner edge starts at the same seam point and swings by +dAngle,
			' so the two edges open apart.
			If udtSetting.FlareDepth = 0 Then
				FSidePivot.X = WaistRightDart.X
				FSidePivot.Y = WaistRightDart.Y
				LegLength = LINELENGTH(WaistRightDart, SideFrontHip)
				LinePt(WaistRightDart, SideFrontHip, LegLength, dAngle, SideFrontHem)
				AddLineBP(WaistRightDart, SideFrontHem)
			Else
				FSidePivot.X = WaistRightDart.X
				FSidePivot.Y = WaistRightDart.Y - udtSetting.FlareDepth
				AddLineBP(WaistRightDart, FSidePivot)
				LegLength = LINELENGTH(FSidePivot, SideFrontHip)
				LinePt(FSidePivot, SideFrontHip, LegLength, dAngle, SideFrontHem)
				AddLineBP(FSidePivot, SideFrontHem)
			End If
			' The centre panel's outer edge at the second seam swings by -dAngle, pivoting at
			' CenterPivot.Y when FlareDepth is set.
			If udtSetting.FlareDepth = 0 Then
				FSidePivot.X = WaistLeftDart.X
				FSidePivot.Y = WaistLeftDart.Y
				LegLength = LINELENGTH(FSidePivot, FPanelHem)
				LinePt(FSidePivot, FPanelHem, LegLength, -dAngle, FPanelHem)
				AddLineBP(FSidePivot, FPanelHem)
			Else
				FSidePivot.X = WaistLeftDart.X
				FSidePivot.Y = CenterPivot.Y
				AddLineBP(WaistLeftDart, FSidePivot)
				LegLength = LINELENGTH(FSidePivot, FPanelHem)
				LinePt(FSidePivot, FPanelHem, LegLength, -dAngle, FPanelHem)
				AddLineBP(FSidePivot, FPanelHem)
			End If

			' The centre panel hem curve runs from FPanelHem through the first seam's X at the hem
			' level to SideFrontHem.
			dpP0.X = WaistRightDart.X
			dpP0.Y = CfHem.Y
			DrawHemlineCurve(FPanelHem, dpP0, SideFrontHem)
			gdFHemline = gdFHemline + LENGTHOFARC(FPanelHem, dpP0, SideFrontHem)

			gActiveCAD.SetLayer(-1, 110)
			gActiveCAD.SetColor(-1, modLayerConstants.colLSSFront)

			AddLineBP(WaistLeftDart, FSideWaist)

			' The side panel's inner edge starts below the second seam and swings by +dAngle into
			' the local SidePanelHem.
			SideFrontHip.X = WaistLeftDart.X
			SideFrontHip.Y = CfHem.Y

			If udtSetting.FlareDepth = 0 Then
				FSidePivot.X = WaistLeftDart.X
				FSidePivot.Y = WaistLeftDart.Y
				LegLength = LINELENGTH(WaistLeftDart, SideFrontHip)
				LinePt(WaistLeftDart, SideFrontHip, LegLength, dAngle, SidePanelHem)
				AddLineBP(WaistLeftDart, SidePanelHem)
			Else
				FSidePivot.X = WaistLeftDart.X
				FSidePivot.Y = WaistLeftDart.Y - udtSetting.FlareDepth
				AddLineBP(WaistLeftDart, FSidePivot)
				LegLength = LINELENGTH(FSidePivot, SideFrontHip)
				LinePt(FSidePivot, SideFrontHip, LegLength, dAngle, SidePanelHem)
				AddLineBP(FSidePivot, SidePanelHem)
			End If
			' The side seam swings by -dAngle, pivoting at CenterPivot.Y when FlareDepth is set.
			If udtSetting.FlareDepth = 0 Then
				FSidePivot.X = FSideWaist.X
				FSidePivot.Y = FSideWaist.Y
				LegLength = LINELENGTH(FSidePivot, FSideHem)
				LinePt(FSidePivot, FSideHem, LegLength, -dAngle, FSideHem)
				AddLineBP(FSidePivot, FSideHem)
			Else
				FSidePivot.X = FSideWaist.X
				FSidePivot.Y = CenterPivot.Y
				AddLineBP(FSideWaist, FSidePivot)
				LegLength = LINELENGTH(FSidePivot, FSideHem)
				LinePt(FSidePivot, FSideHem, LegLength, -dAngle, FSideHem)
				AddLineBP(FSidePivot, FSideHem)
			End If
			dpP0.X = WaistLeftDart.X
			dpP0.Y = CfHem.Y

			DrawHemlineCurve(FSideHem, dpP0, SidePanelHem)
			' Adds the side panel hem arc and gdFHemlineExt to the running front hem length.
			gdFHemline = gdFHemline + LENGTHOFARC(FSideHem, dpP0, SidePanelHem) + gdFHemlineExt

			'Add the seam lines
			If udtSetting.SeamAll > 0 Then DrawFlaredPrincessPanelFrontHemline(CfHem, WaistRightDart, _
												WaistRightDart, FSideWaist, WaistLeftDart, FCenterHem, SideFrontHem, FSideHem, FPanelHem, SidePanelHem)
			' All three front pieces get allowances after the flared hem allowances are drawn.
			If udtSetting.SeamAll > 0 Then
				AddSeams(108, modLayerConstants.colLFront, True)
				AddSeams(109, modLayerConstants.colLSFront, True)
				AddSeams(110, modLayerConstants.colLSSFront, True)
			End If

			dpP0.X = -3
			dpP0.Y = CfWaistPt.Y - 2
			gsPieceName = "Skirt Front"
			DrawText(dpP0, 108)

			dpP0.X = WaistLeftDart.X + 0.5
			dpP0.Y = CfWaistPt.Y - 2
			gsPieceName = "Skirt Center Front"
			DrawText(dpP0, 109)

			dpP0.X = FSideHip.X + 0.5
			dpP0.Y = CfWaistPt.Y - 2
			gsPieceName = "Skirt Side Front"
			DrawText(dpP0, 110)
			GetSeparatePiecesFrontOffset(dpP0)
			SeparatePieces(109, dpP0)

			' The side panel is separated 5 further left than the centre panel, with Y reset to 0.
			dpP0.X = dpP0.X - 5
			dpP0.Y = 0
			SeparatePieces(110, dpP0)

			DropSkirtFlaredTenGoredBack()
		Catch ex As Exception
			Dim name As String = System.Reflection.MethodBase.GetCurrentMethod.Name
			GeneralError(name, ex)
		End Try
	End Sub

	'@DESCRIPTION:WAIST IS DIVIDED INTO FRONT AND BACK HALVES LEAVING
	'ROOM FOR DARTS ON EACH SIDE AND FOR DARTS TO BE MODIFIED
	'It is bigger in the hips flaring to the center back which again is totally reliant on
	'hip size.
	Friend Sub DropSkirtFlaredTenGoredBack()

		' Flared version of the ten-gored back, mirroring the front with the swing directions
		' reversed.
		GetHip(FHip, BHip)
		GetDropBackWaistHip(BSideWaist, BSideHip)
		CalcBackDropSkirtHemline(CbHem, BSideHip, BSideHem)
		DropSkirtBackSeams(CbWaistPt, CbHem)
		' Seam points are found as in DropSkirtTenGoredBack.
		If udtStyle.BWaistStyle > 1 Then
			Locate(CbWaistPt, BSideWaist, udtSetting.BTorsoDartPosition, WaistLeftDart)
			LegLength = LINELENGTH(BSideWaist, CbWaistPt)
			LegLength = (LegLength - udtSetting.BTorsoDartPosition) / 2
			Locate(BSideWaist, CbWaistPt, LegLength, WaistRightDart)
		Else
			WaistLeftDart.X = -(gdBodyWidth - udtSetting.BTorsoDartPosition)
			WaistLeftDart.Y = CbWaistPt.Y
			LegLength = LINELENGTH(BSideWaist, CbWaistPt)
			LegLength = LegLength - udtSetting.BTorsoDartPosition
			WaistRightDart.X = BSideWaist.X - (LegLength / 2)
			WaistRightDart.Y = CbWaistPt.Y
		End If
		BCenterHem.X = WaistLeftDart.X
		BCenterHem.Y = BSideHem.Y
		BPanelHem.X = WaistRightDart.X
		BPanelHem.Y = CbHem.Y

		gActiveCAD.SetLayer(-1, 112)
		gActiveCAD.SetColor(-1, modLayerConstants.colLBack)
		'Waistline
		dAngle = INCHtoRAD(WaistLeftDart, BCenterHem, udtSetting.HemFlare / 2)
		AddLineBP(CbWaistPt, WaistLeftDart)
		' The centre-back edge at the first seam swings by +dAngle, which comes from half of
		' HemFlare.
		If udtSetting.FlareDepth = 0 Then
			CenterPivot.X = WaistLeftDart.X
			CenterPivot.Y = WaistLeftDart.Y
			LegLength = LINELENGTH(WaistLeftDart, BCenterHem)
			LinePt(WaistLeftDart, BCenterHem, LegLength, dAngle, BCenterHem)
			AddLineBP(BCenterHem, WaistLeftDart)
		Else
			CenterPivot.X = WaistLeftDart.X
			CenterPivot.Y = WaistLeftDart.Y - udtSetting.FlareDepth
			LegLength = LINELENGTH(CenterPivot, BCenterHem)
			LinePt(CenterPivot, BCenterHem, LegLength, dAngle, BCenterHem)
			AddLineBP(WaistLeftDart, CenterPivot)
			AddLineBP(BCenterHem, CenterPivot)
		End If
		'Hemline
		dpP1.X = CbHem.X + (1 / 4)
		' The centre-back hem curve passes through a point 1/4 right of the centre-back hem; its
		' arc length starts gdHemLength.
		dpP1.Y = CbHem.Y
		DrawHemlineCurve(CbHem, dpP1, BCenterHem)
		gdHemLength = LENGTHOFARC(CbHem, dpP1, BCenterHem)

		gActiveCAD.SetLayer(-1, 113)
		gActiveCAD.SetColor(-1, modLayerConstants.colLSBack)
		' The centre panel's inner edge starts below the first seam and swings by -dAngle.
		SideBackHem.X = WaistLeftDart.X
		SideBackHem.Y = CbHem.Y
		'Waistline
		AddLineBP(WaistRightDart, WaistLeftDart)
		If udtSetting.FlareDepth = 0 Then
			BSidePivot.X = WaistLeftDart.X
			BSidePivot.Y = WaistLeftDart.Y
			LegLength = LINELENGTH(WaistLeftDart, SideBackHem)
			LinePt(WaistLeftDart, SideBackHem, LegLength, -dAngle, SideBackHem)
			AddLineBP(WaistLeftDart, SideBackHem)
		Else
			BSidePivot.X = WaistLeftDart.X
			BSidePivot.Y = WaistLeftDart.Y - udtSetting.FlareDepth
			AddLineBP(WaistLeftDart, BSidePivot)
			LegLength = LINELENGTH(BSidePivot, SideBackHem)
			LinePt(BSidePivot, SideBackHem, LegLength, -dAngle, SideBackHem)
			AddLineBP(BSidePivot, SideBackHem)
		End If
		'Draw Side Back
		If udtSetting.FlareDepth = 0 Then
			' The centre panel's outer edge at the second seam swings by +dAngle into BPanelHem.
			BSidePivot.X = WaistRightDart.X
			BSidePivot.Y = WaistRightDart.Y
			LegLength = LINELENGTH(BSidePivot, BPanelHem)
			LinePt(BSidePivot, BPanelHem, LegLength, dAngle, BPanelHem)
			AddLineBP(BSidePivot, BPanelHem)
		Else
			BSidePivot.X = WaistRightDart.X
			BSidePivot.Y = CenterPivot.Y
			AddLineBP(WaistRightDart, BSidePivot)
			LegLength = LINELENGTH(BSidePivot, BPanelHem)
			LinePt(BSidePivot, BPanelHem, LegLength, dAngle, BPanelHem)
			AddLineBP(BSidePivot, BPanelHem)
		End If
		'hemline
		dpP1.X = BPanelHem.X - 1
		' The centre panel hem curve passes through a point 1 left of and 1/4 below BPanelHem.
		dpP1.Y = BPanelHem.Y - (1 / 4)
		DrawHemlineCurve(BPanelHem, dpP1, SideBackHem)

		' The back hem length so far is the centre panel arc plus the centre-back arc plus
		' gdBHemlineExt; the side panel arc is added below.
		gdBHemline = LENGTHOFARC(BPanelHem, dpP1, SideBackHem) + gdHemLength + gdBHemlineExt
		gActiveCAD.SetLayer(-1, 114)
		gActiveCAD.SetColor(-1, modLayerConstants.colLSSBack)

		'SIDEBACK
		Dim SidePanelHem As Point2d
		' The side panel's inner hem end starts below the second seam and swings by -dAngle.
		SidePanelHem.X = WaistRightDart.X
		SidePanelHem.Y = CbHem.Y

		AddLineBP(WaistRightDart, BSideWaist)
		If udtSetting.FlareDepth = 0 Then
			BSidePivot.X = WaistRightDart.X
			BSidePivot.Y = WaistRightDart.Y
			LegLength = LINELENGTH(WaistRightDart, SidePanelHem)
			LinePt(WaistRightDart, SidePanelHem, LegLength, -dAngle, SidePanelHem)
			AddLineBP(WaistRightDart, SidePanelHem)
		Else
			BSidePivot.X = WaistRightDart.X
			BSidePivot.Y = WaistRightDart.Y - udtSetting.FlareDepth
			AddLineBP(WaistRightDart, BSidePivot)
			LegLength = LINELENGTH(BSidePivot, SidePanelHem)
			LinePt(BSidePivot, SidePanelHem, LegLength, -dAngle, SidePanelHem)
			AddLineBP(BSidePivot, SidePanelHem)
		End If
		' The side seam swings by +dAngle, pivoting at CenterPivot.Y when FlareDepth is set.
		If udtSetting.FlareDepth = 0 Then
			BSidePivot.X = BSideWaist.X
			BSidePivot.Y = BSideWaist.Y
			LegLength = LINELENGTH(BSidePivot, BSideHem)
			LinePt(BSidePivot, BSideHem, LegLength, dAngle, BSideHem)
			AddLineBP(BSidePivot, BSideHem)
		Else
			BSidePivot.X = BSideWaist.X
			BSidePivot.Y = CenterPivot.Y
			AddLineBP(BSideWaist, BSidePivot)
			LegLength = LINELENGTH(BSidePivot, BSideHem)
			LinePt(BSidePivot, BSideHem, LegLength, dAngle, BSideHem)
			AddLineBP(BSidePivot, BSideHem)
		End If
		' The side panel hem curve passes through a point 3 left of and 1/4 below the side hem.
		dpP1.X = BSideHem.X - 3
		dpP1.Y = BSideHem.Y - (1 / 4)
		DrawHemlineCurve(BSideHem, dpP1, SidePanelHem)

		gdBHemline = gdBHemline + LENGTHOFARC(BSideHem, dpP1, SidePanelHem)

		'Add the seam lines
		If udtSetting.SeamAll > 0 Then DrawFlaredPrincessPanelBackHemline(CbHem, WaistLeftDart, WaistLeftDart, _
											   BSideWaist, WaistRightDart, BCenterHem, SideBackHem, BSideHem, BPanelHem, SidePanelHem)
		If udtSetting.SeamAll > 0 Then
			AddSeams(112, modLayerConstants.colLBack, True)
			AddSeams(113, modLayerConstants.colLSBack, True)
			AddSeams(114, modLayerConstants.colLSSBack, True)
		End If

		dpP0.X = WaistLeftDart.X + 0.5
		dpP0.Y = CbWaistPt.Y - 2
		gsPieceName = "Skirt Center Back"
		DrawText(dpP0, 113)

		dpP0.X = WaistRightDart.X + 0.5
		dpP0.Y = CbWaistPt.Y - 2
		gsPieceName = "Skirt Side Back"
		DrawText(dpP0, 114)

		dpP0.X = -(gdBodyWidth - 0.5)
		dpP0.Y = CbWaistPt.Y - 2
		gsPieceName = "Skirt Back"
		DrawText(dpP0, 112)

		' Pieces separate as in DropSkirtTenGoredBack: side panel, then centre panel 3 further,
		' then centre back 3 beyond that.
		GetSeparatePiecesBackOffset(dpP0)
		SeparatePieces(114, dpP0)
		dpP0.X = dpP0.X - 3
		dpP0.Y = 0
		SeparatePieces(113, dpP0)
		dpP0.X = dpP0.X - 3
		dpP0.Y = 0
		SeparatePieces(112, dpP0)

	End Sub

	'@DESCRIPTION:
	'   The skirt is cut across the hip on a diagonal
	'   and more width is added to maintain flow
	Friend Sub DropScarfHemFront()
		' Front of a scarf-hem skirt: the side seam slants outward from the side waist toward a
		' point placed from double the waist width, and the hem shape is used only when FlareDepth
		' is set. Unlike most fronts it does not draw the back itself.
		Dim ScarfPt, ScarfSideHem, ScarfSideHip, ScarfCfHem As Point2d

		' Draw the rise line, and a line intersection hem

		GetHip(FHip, BHip)

		GetDropFrontWaistHip(FSideWaist, ScarfSideHip)
		CalcFrontDropSkirtHemline(ScarfCfHem, ScarfSideHip, ScarfSideHem)
		DropSkirtFrontSeams(CfWaistPt, ScarfCfHem)

		gActiveCAD.SetLayer(-1, 108)
		gActiveCAD.SetColor(-1, modLayerConstants.colLFront)
		AddLineBP(CfWaistPt, FSideWaist)
		FilledRectangleMarking(FSideWaist)

		'Get two points to be used as the base of the intercept triangle for the extension
		'Put the hip line at a 1/3 the finished height
		ScarfPt.X = -Math.Abs(FSideWaist.X * 2)
		' The slant target starts at twice the side waist's distance from centre front and a third
		' of the finished length, e.g. side X -10 and FinLength 24 give (-20, 7.92).
		ScarfPt.Y = (udtSetting.FinLength * 0.33)
		' Locate, given FSideWaist, the target and FinLength less FlareDepth, rewrites ScarfPt.
		Locate(FSideWaist, ScarfPt, udtSetting.FinLength - udtSetting.FlareDepth, ScarfPt)
		' The side hem takes the slant point's X, and its Y stays as CalcFrontDropSkirtHemline set
		' it.
		ScarfSideHem.X = ScarfPt.X
		' With no FlareDepth a single line runs from the side waist to the side hem; otherwise the
		' slant stops at ScarfPt, which gets a rectangle marking and a line down to the hem.
		If udtSetting.FlareDepth = 0 Then
			AddLineBP(FSideWaist, ScarfSideHem)
		Else
			AddLineBP(FSideWaist, ScarfPt)
		End If

		If udtSetting.FlareDepth > 0 Then
			AddLineBP(ScarfPt, ScarfSideHem)
			RectangleMarking(ScarfPt)
		End If
		' The hem shape is applied only when FlareDepth is set; otherwise the hem is a straight
		' line.
		If udtSetting.FlareDepth > 0 Then
			SkirtFrontHemShapes(ScarfCfHem, ScarfSideHem)
		Else
			AddLineBP(ScarfCfHem, ScarfSideHem)
		End If

		dpP0.X = -4
		dpP0.Y = CfWaistPt.Y - 4
		gsPieceName = "Skirt Front"
		DrawText(dpP0, 108)
		If udtSetting.SeamAll > 0 Then AddSeams(108, modLayerConstants.colLFront, True)
	End Sub

	'@DESCRIPTION:
	'   The back of the skirt is cut across the hip on a diagonal
	'   and more width is added to maintain flow
	Friend Sub DropScarfHemBack()
		' Back of the scarf-hem skirt, mirroring DropScarfHemFront from centre back, then
		' separated by the back offset.
		Dim ScarfCbHem, ScarfSideHip, ScarfSideHem, ScarfPt As Point2d

		gActiveCAD.SetLayer(-1, 112)
		gActiveCAD.SetColor(-1, modLayerConstants.colLBack)

		GetHip(FHip, BHip)
		' The hip point from GetDropBackWaistHip goes into the local ScarfSideHip, which then
		' feeds CalcBackDropSkirtHemline.
		GetDropBackWaistHip(BSideWaist, ScarfSideHip)
		CalcBackDropSkirtHemline(ScarfCbHem, ScarfSideHip, ScarfSideHem)

		DropSkirtBackSeams(CbWaistPt, ScarfCbHem)

		AddLineBP(CbWaistPt, BSideWaist)
		FilledRectangleMarking(BSideWaist)
		'Get two points to be used as the base of the intercept triangle for the extension
		'Put the hip line at a 1/3 the finished height
		ScarfPt.X = -(gdBodyWidth - (Math.Abs(BSideWaist.X + gdBodyWidth) * 2))
		' The slant target lies at twice the side waist's distance from centre back, e.g.
		' gdBodyWidth 24 and side X -14 give -(24 - 20) = -4, at a third of the finished length.
		ScarfPt.Y = (udtSetting.FinLength * 0.33)
		Locate(BSideWaist, ScarfPt, udtSetting.FinLength - udtSetting.FlareDepth, ScarfPt)
		ScarfSideHem.X = ScarfPt.X
		If udtSetting.FlareDepth = 0 Then
			AddLineBP(BSideWaist, ScarfSideHem)
		Else
			AddLineBP(BSideWaist, ScarfPt)
		End If

		' As on the front, FlareDepth decides whether the slant bends at ScarfPt and whether the
		' hem shape is used.
		If udtSetting.FlareDepth > 0 Then
			AddLineBP(ScarfPt, ScarfSideHem)
			RectangleMarking(ScarfPt)
		End If
		If udtSetting.FlareDepth > 0 Then
			SkirtBackHemShapes(ScarfCbHem, ScarfSideHem)
		Else
			AddLineBP(ScarfCbHem, ScarfSideHem)
		End If

		dpP0.X = -(gdBodyWidth - 2)
		dpP0.Y = CbWaistPt.Y - 4
		gsPieceName = "Skirt Back"
		DrawText(dpP0, 112)
		If udtSetting.SeamAll > 0 Then AddSeams(112, modLayerConstants.colLBack, True)
		' The back piece is separated by the offset from GetSeparatePiecesBackOffset.
		GetSeparatePiecesBackOffset(dpP0)
		SeparatePieces(112, dpP0)
	End Sub

End Module
