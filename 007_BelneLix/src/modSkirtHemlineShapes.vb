''' <summary>
''' Computes the front and back skirt hem corner points, then draws the hem outline for each
''' hem-shape code on plain and princess-seamed pieces, including the side box pleats. The two Calc
''' methods pick center and side hem points from garment type, length, hem shape, sweep and body
''' side. The Hem Shapes methods take those points, pass segments, arcs and markings to the drawing
''' helpers, and update the global hemline lengths. The private dpP0, dpP1 and dpP2 points are
''' scratch storage shared by all routines. The princess front Yoke branch reads FrontFinLength,
''' which only the Calc methods refresh, so a Calc call must come first.
''' </summary>
Module modSkirtHemlineShapes
	''' <summary>
	''' Scratch points shared by every routine in the module. Each branch overwrites the coordinates
	''' it needs just before handing them to a drawing helper, so nothing here is carried from one
	''' routine to the next as input.
	''' </summary>
	Private dpP0 As Point2d
	Private dpP1 As Point2d
	Private dpP2 As Point2d
	''' <summary>
	''' These fin-length fields are only handed to GetSkirtFinLength at the top of the two Calc
	''' methods. Nothing else in the module assigns them, so the readers below see zero or a stale
	''' value until a Calc method has run.
	''' </summary>
	Private BackFinLength As Double
	Private HemAllowance As Double
	Private FrontFinLength As Double
	Private SideFrontFinLength As Double
	Private SideBackFinLength As Double

	''' <summary>
	''' Sets the center-front hem point and the front side hem point through ByRef, so the caller's
	''' points change. FSideHip is only read, for its X. Any combination with no matching branch
	''' leaves both outputs as they came in. An example is an unknown garment type, style text,
	''' length, component or body side.
	''' </summary>
	Friend Sub CalcFrontSkirtHemline(ByRef CfHem As Point2d, ByRef FSideHip As Point2d, ByRef FSideHem As Point2d)
		' Refreshes the fin lengths on every call, because all branches below read them.
		GetSkirtFinLength(FrontFinLength, BackFinLength, SideFrontFinLength, SideBackFinLength, HemAllowance)
		' The outer branch is garment type. Inside it, style text, skirt length, pattern piece,
		' hem shape, sweep and body side pick the final numbers.
		Select Case giGarmentType
			Case eGarmentType.BasicBlock
				Select Case udtStyleText.UStyle
					Case "Fitting Skirt"
						' The fitting skirt puts both hem points on Y = 0, and the side hem is
						' straight below the side hip.
						CfHem.X = 0
						CfHem.Y = 0
						FSideHem.X = FSideHip.X
						FSideHem.Y = 0
					Case "Fitting Top"
						CfHem.X = 0
						' The center hem is raised by the placket extension. Example:
						' FrontFinLength 24 and CfExtension 1 give CfHem.Y = 23, while the side
						' keeps its full SideFrontFinLength.
						CfHem.Y = FrontFinLength - udtSetting.CfExtension
						FSideHem.X = FSideHip.X
						FSideHem.Y = SideFrontFinLength
				End Select
			Case eGarmentType.HipBlock2
				Select Case udtStyle.ULength
					Case eUSkirtLength.UMicro
						Select Case udtStyle.HemShape
							' Shape code 9 ignores the fin length. The center sits at minus the
							' hem depth and the side at Y = 0. Example: FrontHemDepth 1.5 gives
							' CfHem (0, -1.5).
							Case 9 'Curve
								CfHem.X = 0
								CfHem.Y = -udtSetting.FrontHemDepth
								FSideHem.X = FSideHip.X
								FSideHem.Y = 0
							Case Else
								CfHem.X = 0
								CfHem.Y = FrontFinLength - udtSetting.CfExtension
								' A swept hem pushes the side hem 1 unit past the side hip. The
								' direction depends on body side: 0 adds 1 and 1 subtracts 1.
								' Example: FSideHip.X = -10 gives -9 for side 0 and -11 for side
								' 1. Other body-side values leave FSideHem unchanged.
								If udtStyle.HemlineSweep = eHemlineSweep.Swept Then
									Select Case giFBodySide
										Case 0 'Left
											FSideHem.X = FSideHip.X + 1
											FSideHem.Y = SideFrontFinLength
										Case 1 'Right
											FSideHem.X = FSideHip.X - 1
											FSideHem.Y = SideFrontFinLength
									End Select
								Else
									FSideHem.X = FSideHip.X
									FSideHem.Y = SideFrontFinLength
								End If
						End Select
					Case eUSkirtLength.UMini
						Select Case giComponentFlag
							' Short pieces use the full FrontFinLength at the center with no
							' CfExtension deduction.
							Case ePatternPiece.ShortSkirt, ePatternPiece.ShortPettiSkirt, ePatternPiece.ExtraShortPettiSkirt
								CfHem.X = 0
								CfHem.Y = FrontFinLength
								FSideHem.X = FSideHip.X
								FSideHem.Y = SideFrontFinLength
							Case ePatternPiece.LongSkirt
								Select Case udtStyle.HemShape
									Case 9 'Curve
										CfHem.X = 0
										' On the long skirt the curve case keeps the fin length
										' and lifts the center by the hem depth. Example: 30 - 1.5
										' gives 28.5. The side is still set to Y = 0.
										CfHem.Y = FrontFinLength - udtSetting.FrontHemDepth
										FSideHem.X = FSideHip.X
										FSideHem.Y = 0
									Case Else
										CfHem.X = 0
										CfHem.Y = FrontFinLength - udtSetting.CfExtension
										If udtStyle.HemlineSweep = eHemlineSweep.Swept Then
											Select Case giFBodySide
												Case 0 'Left
													FSideHem.X = FSideHip.X + 1
													FSideHem.Y = SideFrontFinLength
												Case 1 'Right
													FSideHem.X = FSideHip.X - 1
													FSideHem.Y = SideFrontFinLength
											End Select
										Else
											FSideHem.X = FSideHip.X
											FSideHem.Y = SideFrontFinLength
										End If
								End Select
						End Select
					' For these lengths the side hem uses FrontFinLength instead of
					' SideFrontFinLength. Center and side therefore differ only by CfExtension.
					Case eUSkirtLength.UShort, eUSkirtLength.UMidCalf
						Select Case udtStyle.HemShape
							Case 9 'Curve
								CfHem.X = 0
								CfHem.Y = -udtSetting.FrontHemDepth
								FSideHem.X = FSideHip.X
								FSideHem.Y = 0
							Case Else
								CfHem.X = 0
								CfHem.Y = FrontFinLength - udtSetting.CfExtension
								If udtStyle.HemlineSweep = eHemlineSweep.Swept Then
									Select Case giFBodySide
										Case 0 'Left
											FSideHem.X = FSideHip.X + 1
											FSideHem.Y = FrontFinLength
										Case 1 'Right
											FSideHem.X = FSideHip.X - 1
											FSideHem.Y = FrontFinLength
									End Select
								Else
									FSideHem.X = FSideHip.X
									FSideHem.Y = FrontFinLength
								End If
						End Select
				End Select
			' Plain skirt blocks take the same rules as the non-curve hip-block branches, with no
			' hem-shape test.
			Case eGarmentType.HipBlock1, eGarmentType.Skirt, eGarmentType.TrumpetSkirt
				CfHem.X = 0
				CfHem.Y = FrontFinLength - udtSetting.CfExtension
				If udtStyle.HemlineSweep = eHemlineSweep.Swept Then
					Select Case giFBodySide
						Case 0 'Left
							FSideHem.X = FSideHip.X + 1
							FSideHem.Y = SideFrontFinLength
						Case 1 'Right
							FSideHem.X = FSideHip.X - 1
							FSideHem.Y = SideFrontFinLength
					End Select
				Else
					FSideHem.X = FSideHip.X
					FSideHem.Y = SideFrontFinLength
				End If
			' Tops mirror the short and mid-calf hip-block rules, including the side hem at
			' FrontFinLength.
			Case eGarmentType.Top
				Select Case udtStyle.HemShape
					Case 9 'Curve
						CfHem.X = 0
						CfHem.Y = -udtSetting.FrontHemDepth
						FSideHem.X = FSideHip.X
						FSideHem.Y = 0
					Case Else
						CfHem.X = 0
						CfHem.Y = FrontFinLength - udtSetting.CfExtension
						If udtStyle.HemlineSweep = eHemlineSweep.Swept Then
							Select Case giFBodySide
								Case 0 'Left
									FSideHem.X = FSideHip.X + 1
									FSideHem.Y = FrontFinLength
								Case 1 'Right
									FSideHem.X = FSideHip.X - 1
									FSideHem.Y = FrontFinLength
							End Select
						Else
							FSideHem.X = FSideHip.X
							FSideHem.Y = FrontFinLength
						End If
				End Select
		End Select
	End Sub

	''' <summary>
	''' Back counterpart of CalcFrontSkirtHemline. The center-back hem sits at X = -gdBodyWidth, and
	''' the swept side offset has the opposite sign from the front for the same body side.
	''' </summary>
	Friend Sub CalcBackSkirtHemline(ByRef CbHem As Point2d, ByRef BSideHip As Point2d, ByRef BSideHem As Point2d)
		' ** Hemlines, though calculated for the back, are placed just beyond the right side of the
		' ** back pattern to accommodate a possible style change or use of the pattern for the front.
		' ** On startup, the BSideHip is set to zero.
		GetSkirtFinLength(FrontFinLength, BackFinLength, SideFrontFinLength, SideBackFinLength, HemAllowance)
		Select Case giGarmentType
			Case eGarmentType.BasicBlock
				Select Case udtStyleText.UStyle
					Case "Fitting Skirt"
						' Example: gdBodyWidth 18 puts CbHem at (-18, 0). The side hem keeps
						' BSideHip.X.
						CbHem.X = -gdBodyWidth
						CbHem.Y = 0
						BSideHem.X = BSideHip.X
						BSideHem.Y = 0
					Case "Fitting Top"
						CbHem.X = -gdBodyWidth
						CbHem.Y = BackFinLength - udtSetting.CbExtension
						BSideHem.X = BSideHip.X
						BSideHem.Y = SideBackFinLength
				End Select
			Case eGarmentType.HipBlock2
				Select Case udtStyle.ULength
					' The micro length has no hem-shape split here, unlike the front, so a curve
					' shape still takes the fin-length position.
					Case eUSkirtLength.UMicro
						CbHem.X = -gdBodyWidth
						CbHem.Y = BackFinLength - udtSetting.CbExtension
						If udtStyle.HemlineSweep = eHemlineSweep.Swept Then
							Select Case giBBodySide
								Case 0 'Left
									' Side 0 moves the back side hem 1 unit toward negative X and
									' side 1 toward positive X. This is the reverse of the front
									' rule.
									BSideHem.X = BSideHip.X - 1
									BSideHem.Y = SideBackFinLength
								Case 1 'Right
									BSideHem.X = BSideHip.X + 1
									BSideHem.Y = SideBackFinLength
							End Select
						Else
							BSideHem.X = BSideHip.X
							BSideHem.Y = SideBackFinLength
						End If
					Case eUSkirtLength.UMini
						Select Case giComponentFlag
							' Short back pieces take the full BackFinLength with no CbExtension
							' deduction.
							Case ePatternPiece.ShortSkirt, ePatternPiece.ShortPettiSkirt, ePatternPiece.ExtraShortPettiSkirt
								CbHem.X = -gdBodyWidth
								CbHem.Y = BackFinLength
								BSideHem.X = BSideHip.X
								BSideHem.Y = SideBackFinLength
							Case ePatternPiece.LongSkirt
								CbHem.X = -gdBodyWidth
								CbHem.Y = BackFinLength - udtSetting.CbExtension
								If udtStyle.HemlineSweep = eHemlineSweep.Swept Then
									Select Case giBBodySide
										Case 0 'Left
											BSideHem.X = BSideHip.X - 1
											BSideHem.Y = SideBackFinLength
										Case 1 'Right
											BSideHem.X = BSideHip.X + 1
											BSideHem.Y = SideBackFinLength
									End Select
								Else
									BSideHem.X = BSideHip.X
									BSideHem.Y = SideBackFinLength
								End If
						End Select
					Case eUSkirtLength.UShort, eUSkirtLength.UMidCalf
						Select Case udtStyle.HemShape
							' Pegged, shaped and curve all lift the center back by FrontHemDepth,
							' the same setting the front uses, and put the side at Y = 0.
							Case 6, 7, 9 'Pegged, Shaped, Curve
								CbHem.X = -gdBodyWidth
								CbHem.Y = -udtSetting.FrontHemDepth
								BSideHem.X = BSideHip.X
								BSideHem.Y = 0
							Case Else
								CbHem.X = -gdBodyWidth
								' Example: BackFinLength 25 and CbExtension 0.5 give CbHem.Y =
								' 24.5. The side then uses BackFinLength (25), not
								' SideBackFinLength.
								CbHem.Y = BackFinLength - udtSetting.CbExtension
								If udtStyle.HemlineSweep = eHemlineSweep.Swept Then
									Select Case giBBodySide
										Case 0 'Left
											BSideHem.X = BSideHip.X - 1
											BSideHem.Y = BackFinLength
										Case 1 'Right
											BSideHem.X = BSideHip.X + 1
											BSideHem.Y = BackFinLength
									End Select
								Else
									BSideHem.X = BSideHip.X
									BSideHem.Y = BackFinLength
								End If
						End Select
				End Select
			Case eGarmentType.HipBlock1, eGarmentType.Skirt, eGarmentType.TrumpetSkirt
				' Skirt blocks use SideBackFinLength at the side, whatever the hem shape.
				CbHem.X = -gdBodyWidth
				CbHem.Y = BackFinLength - udtSetting.CbExtension
				If udtStyle.HemlineSweep = eHemlineSweep.Swept Then
					Select Case giBBodySide
						Case 0 'Left
							BSideHem.X = BSideHip.X - 1
							BSideHem.Y = SideBackFinLength
						Case 1 'Right
							BSideHem.X = BSideHip.X + 1
							BSideHem.Y = SideBackFinLength
					End Select
				Else
					BSideHem.X = BSideHip.X
					BSideHem.Y = SideBackFinLength
				End If
			Case eGarmentType.Top
				Select Case udtStyle.HemShape
					' Tops group the same three shape codes as the short and mid-calf hip-block
					' branch.
					Case 6, 7, 9 'Pegged, Shaped, Curve
						CbHem.X = -gdBodyWidth
						CbHem.Y = -udtSetting.FrontHemDepth
						BSideHem.X = BSideHip.X
						BSideHem.Y = 0
					Case Else
						CbHem.X = -gdBodyWidth
						CbHem.Y = BackFinLength - udtSetting.CbExtension
						If udtStyle.HemlineSweep = eHemlineSweep.Swept Then
							Select Case giBBodySide
								Case 0 'Left
									BSideHem.X = BSideHip.X - 1
									BSideHem.Y = BackFinLength
								Case 1 'Right
									BSideHem.X = BSideHip.X + 1
									BSideHem.Y = BackFinLength
							End Select
						Else
							BSideHem.X = BSideHip.X
							BSideHem.Y = BackFinLength
						End If
				End Select
		End Select
	End Sub

	''' <summary>
	''' Draws the front hem for a non-princess piece from the CfHem and FSideHem set by
	''' CalcFrontSkirtHemline. It stores the result length in gdFHemline, or in gdFStWaistLen for
	''' short hip-block pieces. Some branches move CfHem or FSideHem through ByRef, and the caller
	''' sees the new positions.
	''' </summary>
	Friend Sub SkirtFrontHemShapes(ByRef CfHem As Point2d, ByRef FSideHem As Point2d)
		' ** Create each of the front hemline/placket bottom treatments.
		' ** If placketed, the CfExtension (placket extension) will already have been applied.
		Dim dHLEx As Double 'Hemline Extension to allow for extension due to neckline seam allowance.
		' Receives the second GetExtensions value, which this routine does not read.
		Dim dmyHEx As Double 'Dummy variable
		Dim TempPt As Point2d

		' ** Calculate skirt hem.
		Select Case udtStyle.UClosure
			' Only these closures copy the GetExtensions result into gdFHemlineExt. Every hemline
			' length below adds that value, so other closures add whatever gdFHemlineExt already
			' held.
			Case eUClosure.LapBack, eUClosure.CenterBackZipperWaistbandButton 'Adjust for neckline detail extension.
				GetExtensions(dHLEx, dmyHEx)
				gdFHemlineExt = dHLEx
			Case Else
				' Example: DartPtHorz 1.5 gives dHLEx = -1.5. The yoke branch then uses X = -1.5
				' for body side 0 and X = 1.5 for side 1.
				dHLEx = -udtSetting.DartPtHorz
		End Select
		Select Case udtStyle.HemShape
			Case 1 'Straight
				' A rounded style starts the hem 3 units off the center line. Otherwise it starts
				' on X = 0. Either way it starts at the center hem's Y.
				If udtStyleText.HemShape = "Rounded" Then
					dpP0.X = -3
					dpP0.Y = (CfHem.Y)
				Else
					dpP0.X = 0
					dpP0.Y = (CfHem.Y)
				End If
				Select Case giGarmentType
					Case eGarmentType.HipBlock2
						Select Case giComponentFlag
							Case ePatternPiece.ShortSkirt, ePatternPiece.ShortPettiSkirt, ePatternPiece.ExtraShortPettiSkirt
								' Short hip-block pieces record their edge length in gdFStWaistLen
								' and leave gdFHemline untouched.
								AddLineBP(FSideHem, CfHem)
								gdFStWaistLen = LINELENGTH(CfHem, FSideHem)
							Case ePatternPiece.LongSkirt
								If udtStyleText.HemlineTreatment = "None" Then
									If udtSetting.CfExtension <> 0 Then 'Allow for the placket extension.
										' With a placket extension the hem is an arc from CfHem
										' through a point 0.25 toward negative X, ending at
										' FSideHem.
										dpP0.X = CfHem.X - 0.25
										dpP0.Y = CfHem.Y
										AddArcBP(CfHem, dpP0, FSideHem)
									Else
										' A petal wrap shape draws nothing here.
										Select Case udtStyleText.SkirtWrapShape
											Case "Straight"
												DrawHemline(FSideHem, CfHem)
											Case "Petal"
											Case Else
												AddLineBP(FSideHem, CfHem)
										End Select
									End If
								Else
									AddLineBP(FSideHem, CfHem)
								End If
						End Select
					Case Else
						' The arc's middle point sits 0.25 off the center on the body side's
						' outward direction: +0.25 for side 1 and -0.25 otherwise. The hemline
						' length is then measured along the arc.
						If udtSetting.CfExtension <> 0 Then 'Allow for the placket extension.
							If giFBodySide = 1 Then
								dpP1.X = 0.25
								dpP1.Y = CfHem.Y
							Else
								dpP1.X = -0.25
								dpP1.Y = CfHem.Y
							End If
							AddArcBP(dpP0, dpP1, FSideHem)
							gdFHemline = LENGTHOFARC(FSideHem, dpP1, CfHem) + gdFHemlineExt
						Else
							If udtStyleText.HemlineTreatment = "None" Then
								If udtStyleText.UStyle = "Sweatshirt" Then
									AddLineBP(dpP0, FSideHem)
								Else
									Select udtStyle.UClosure
										' Lap back moves CfHem itself to X = -dHLEx and lifts it
										' by the hem depth, and the caller sees this. Example:
										' dHLEx 2, CfHem.Y 23 and depth 1.5 give CfHem (-2, 21.5).
										' Two lines then run from (2, 0) to that point and from it
										' to FSideHem.
										Case eUClosure.LapBack
											dpP0.X = dHLEx
											dpP0.Y = 0
											CfHem.X = -dHLEx
											CfHem.Y = (CfHem.Y - udtSetting.FrontHemDepth)
											AddLineBP(dpP0, CfHem)
											dpP0.X = -dHLEx
											dpP0.Y = (CfHem.Y - udtSetting.FrontHemDepth)
											AddLineBP(CfHem, FSideHem)
										Case Else
											Select Case udtStyleText.SkirtWrapShape
												Case "Diagonal", "Rounded", "Curved", "Scalloped"
													AddLineBP(dpP0, FSideHem)
												Case "Petal"
												Case Else
													DrawHemline(dpP0, FSideHem)
											End Select
									End Select
								End If
							Else
								AddLineBP(dpP0, FSideHem)
							End If
							' This is measured after any lap-back move, so it uses the lifted
							' CfHem.
							gdFHemline = LINELENGTH(FSideHem, CfHem) + gdFHemlineExt
						End If
				End Select
				' The separate straight hemline with allowance is drawn only when every test
				' passes. The closure is not lap back, the garment is not a basic block, SeamAll
				' is positive, there is no treatment and no extension, and the wrap shape is
				' Straight. Hip blocks also need the long skirt, and other garments must not be a
				' sweatshirt.
				If udtStyle.UClosure <> eUClosure.LapBack Then
					If giGarmentType <> eGarmentType.BasicBlock Then
						If udtSetting.SeamAll > 0 Then
							If udtStyleText.HemlineTreatment = "None" Then
								If udtSetting.CfExtension = 0 Then
									Select Case giGarmentType
										Case eGarmentType.HipBlock2
											If giComponentFlag = ePatternPiece.LongSkirt Then
												If udtStyleText.SkirtWrapShape = "Straight" Then DrawStraightFrontHemline(FSideHem)
											End If
										Case Else
											If udtStyleText.UStyle <> "Sweatshirt" Then
												If udtStyleText.SkirtWrapShape = "Straight" Then DrawStraightFrontHemline(FSideHem)
											End If
									End Select
								End If
							End If
						End If
					End If
				End If
			' Tapered and curve hems are a single straight line from side to center. The side and
			' center heights come from the Calc method.
			Case 3, 9 'Tapered, Curve
				AddLineBP(FSideHem, CfHem)
				gdFHemline = LINELENGTH(FSideHem, CfHem) + gdFHemlineExt
			' Lap back first adds the extension line from (dHLEx, 0) down to the center hem height
			' on X = 0.
			Case 4 'Yoke
				Select Case udtStyle.UClosure
					Case eUClosure.LapBack
						dpP0.X = dHLEx
						dpP0.Y = 0
						dpP1.X = 0
						dpP1.Y = CfHem.Y
						AddLineBP(dpP0, dpP1) 'Extension
				End Select
				' Both hem corners are joined to one point lifted by the hem depth above CfHem.
				' Body side 0 places it at X = dHLEx and side 1 at -dHLEx. This branch does not
				' update gdFHemline.
				Select Case giFBodySide
					Case 0 'Left
						dpP0.X = dHLEx
						dpP0.Y = (CfHem.Y - udtSetting.FrontHemDepth)
						AddLineBP(dpP0, CfHem)
						dpP0.X = dHLEx
						dpP0.Y = (CfHem.Y - udtSetting.FrontHemDepth)
						AddLineBP(dpP0, FSideHem)
					Case 1 'Right
						dpP0.X = -dHLEx
						dpP0.Y = (CfHem.Y - udtSetting.FrontHemDepth)
						AddLineBP(dpP0, CfHem)
						dpP0.X = -dHLEx
						dpP0.Y = (CfHem.Y - udtSetting.FrontHemDepth)
						AddLineBP(dpP0, FSideHem)
				End Select
			Case 5 'Paneled
				' ** First, add the hemline marking (width of hemline) to the nearest point on the placket/pocket marking.
				dpP0.X = FSideHem.X
				' Keeps the original side hem as the lower end of the hem-width marking.
				dpP0.Y = FSideHem.Y
				' FSideHem is lifted by the hem depth through ByRef, so the caller now sees the
				' raised point. Example: 22 with depth 1.5 becomes 20.5. The hemline length is
				' measured from the raised point.
				FSideHem.Y = (FSideHem.Y - udtSetting.FrontHemDepth)
				Select Case udtStyleText.UStyle
					Case "Side Placket"
						DrawMarkings(dpP0, FSideHem)
					Case Else
						AddLineBP(dpP0, FSideHem)
				End Select
				AddLineBP(FSideHem, CfHem)
				gdFHemline = LINELENGTH(FSideHem, CfHem) + gdFHemlineExt
			' The shaped hem is one line, and this branch leaves gdFHemline unchanged.
			Case 7 'Shaped
				AddLineBP(CfHem, FSideHem)
			Case 8 'Box Pleat
				AddLineBP(CfHem, FSideHem)
				gdFHemline = LINELENGTH(FSideHem, CfHem) + gdFHemlineExt
			Case 6 'Pegged
				' ** FSideHem here has already been moved FrontHemDepth away and is on the marking line.
				TempPt.X = FSideHem.X
				' The arc passes through a point halfway up the hem depth on the side line.
				' Example: FSideHem.Y 20 and depth 2 give TempPt (FSideHem.X, 19).
				TempPt.Y = FSideHem.Y - (udtSetting.FrontHemDepth / 2) 'Center point of arc.
				' The arc's end control point sits 0.25 beyond CfHem, toward negative X for side 0
				' and positive X for side 1.
				Select Case giFBodySide
					Case 0 'Left
						dpP0.X = CfHem.X - 0.25
					Case 1 'Right
						dpP0.X = CfHem.X + 0.25
				End Select
				dpP0.Y = CfHem.Y
				AddArcBP(TempPt, dpP0, CfHem)
				' Closes the gap from the side hem up to the arc point, as a marking for
				' side-placket styles.
				Select Case udtStyleText.UStyle
					Case "Side Placket"
						DrawMarkings(FSideHem, TempPt)
					Case Else
						AddLineBP(FSideHem, TempPt)
				End Select
		End Select
	End Sub

	''' <summary>
	''' Back counterpart of SkirtFrontHemShapes. It never calls GetExtensions, so gdBHemlineExt is
	''' added exactly as it was set elsewhere. Straight, tapered and yoke share one branch here,
	''' unlike the front.
	''' </summary>
	Friend Sub SkirtBackHemShapes(ByRef CbHem As Point2d, ByRef BSideHem As Point2d)
		Select Case udtStyle.HemShape
			Case 1, 3, 4 ' Straight, Tapered, Yoke
				' This start point at the center-back X is read only by the extension arc further
				' down.
				dpP0.X = (-gdBodyWidth)
				dpP0.Y = CbHem.Y
				Select Case giGarmentType
					Case eGarmentType.HipBlock2
						Select Case giComponentFlag
							Case ePatternPiece.ShortSkirt, ePatternPiece.ShortPettiSkirt, ePatternPiece.ExtraShortPettiSkirt
								AddLineBP(CbHem, BSideHem)
								' Short back pieces store their edge length in gdBStWaistLen. The
								' gdBHemline assignment after the branch still runs for them.
								gdBStWaistLen = LINELENGTH(CbHem, BSideHem)
							Case ePatternPiece.LongSkirt
								If udtStyleText.HemlineTreatment = "None" Then
									If udtSetting.CbExtension <> 0 Then
										' The placket arc bends through a point 0.25 toward
										' positive X from the center back, which is the mirror of
										' the front.
										dpP0.X = CbHem.X + 0.25
										dpP0.Y = CbHem.Y
										AddArcBP(CbHem, dpP0, BSideHem)
									Else
										' Non-wrap long skirts always get the hemline treatment.
										' Wrap skirts get it only with a Straight wrap shape.
										Select Case udtStyleText.LStyle
											Case "Wrap"
												Select Case udtStyleText.SkirtWrapShape
													Case "Straight"
														DrawHemline(CbHem, BSideHem)
													Case Else
														AddLineBP(CbHem, BSideHem)
												End Select
											Case Else
												DrawHemline(CbHem, BSideHem)
										End Select
									End If
								Else
									AddLineBP(CbHem, BSideHem)
								End If
						End Select
					Case Else
						If udtSetting.CbExtension <> 0 Then
							' Body side 1 bends the arc toward negative X and any other side
							' toward positive X.
							If giBBodySide = 1 Then
								dpP1.X = CbHem.X - 0.25
								dpP1.Y = CbHem.Y
							Else
								dpP1.X = CbHem.X + 0.25 'Left side.
								dpP1.Y = CbHem.Y
							End If
							AddArcBP(dpP0, dpP1, BSideHem)
						Else
							If udtStyleText.HemlineTreatment = "None" Then
								If udtStyleText.UStyle = "Sweatshirt" Then
									AddLineBP(CbHem, BSideHem)
								Else
									DrawHemline(CbHem, BSideHem)
								End If
							Else
								AddLineBP(CbHem, BSideHem)
							End If
						End If
				End Select
				' Always measured as a straight line, even when an arc was drawn above.
				gdBHemline = LINELENGTH(CbHem, BSideHem) + gdBHemlineExt
				If giGarmentType <> eGarmentType.BasicBlock Then
					If udtSetting.SeamAll > 0 Then
						If udtStyleText.HemlineTreatment = "None" Then
							If udtSetting.CbExtension = 0 Then
								Select Case giGarmentType
									Case eGarmentType.HipBlock2
										If giComponentFlag = ePatternPiece.LongSkirt Then
											If udtStyleText.SkirtWrapShape = "Straight" Then DrawStraightBackHemline(BSideHem)
										End If
									Case Else
										' Unlike the front, non-hip-block backs draw the straight
										' hemline without checking the wrap shape.
										If udtStyleText.UStyle <> "Sweatshirt" Then DrawStraightBackHemline(BSideHem)
								End Select
							End If
						End If
					End If
				End If
			Case 5 'Paneled
				' ** First, add the hemline marking (width of hemline) to the nearest point on the placket/pocket marking.
				dpP0.X = BSideHem.X
				dpP0.Y = BSideHem.Y
				' The back side hem is lifted by FrontHemDepth through ByRef, the same as the
				' front paneled case.
				BSideHem.Y = (BSideHem.Y - udtSetting.FrontHemDepth)
				Select Case udtStyleText.UStyle
					Case "Side Placket"
						DrawMarkings(dpP0, BSideHem)
					Case Else
						AddLineBP(dpP0, BSideHem)
				End Select
				AddLineBP(BSideHem, CbHem)
				gdBHemline = LINELENGTH(BSideHem, CbHem) + gdBHemlineExt
			' Box pleat and curve need only the straight side-to-center line. Shape 9 also reaches
			' this branch, besides the shaped case below.
			Case 8, 9 'Box Pleat, Curve
				AddLineBP(BSideHem, CbHem)
				gdBHemline = LINELENGTH(BSideHem, CbHem) + gdBHemlineExt
			Case 7 'Shaped
				AddLineBP(BSideHem, CbHem)
				gdBHemline = LINELENGTH(BSideHem, CbHem) + gdBHemlineExt
			' Draws the side-to-midpoint line first and then the arc. The arc middle point is
			' +0.25 from the center back for body side 0 and -0.25 for any other value, so dpP0 is
			' always set here.
			Case 6 'Pegged
				Dim TempPt As Point2d
				' ** BSideHem here has already been moved FrontHemDepth away and is on the marking line.
				TempPt.X = BSideHem.X
				TempPt.Y = BSideHem.Y - (udtSetting.FrontHemDepth / 2) 'Center point of arc.
				Select Case udtStyleText.UStyle
					Case "Side Placket"
						DrawMarkings(BSideHem, TempPt)
					Case Else
						AddLineBP(BSideHem, TempPt)
				End Select
				Select Case giBBodySide
					Case 0 'Left
						dpP0.X = CbHem.X + 0.25
						dpP0.Y = CbHem.Y
					Case Else
						dpP0.X = CbHem.X - 0.25
						dpP0.Y = CbHem.Y
				End Select
				AddArcBP(TempPt, dpP0, CbHem)
		End Select

	End Sub

	''' <summary>
	''' Draws a princess-seamed front in two passes, each on its own layer and colour. The first
	''' pass covers the side panel: the dart leg, the princess seam from FLDartPoint to FCenterHem,
	''' and the side hem. The second pass covers the center panel: its seam and the center-front
	''' hem. FSideHem is where the princess line meets the side seam. Several branches overwrite
	''' FCenterHem or CfHem through ByRef.
	''' </summary>
	Friend Sub SkirtFrontPrincessHemShapes(ByRef CfHem As Point2d, ByRef FCenterHem As Point2d, ByRef WaistRightDart As Point2d, ByRef WaistLeftDart As Point2d, ByRef FLDartPoint As Point2d, ByRef FSideHip As Point2d, ByRef FSideHem As Point2d)
		Dim NPI As Point2d
		Dim hlExt As Double
		' Receives GetExtensions' second value, which is not read afterwards. hlExt is used only
		' by the lap-back center hem.
		Dim dmyHLex As Double = 0

		' *************************************************************************************************************************
		' ** FSideHem will be the intersection of the princess line with the sideline and the further two hem functions
		' ** need to bear that in mind when working with that point.

		GetExtensions(hlExt, dmyHLex)

		' Pegged is code 11 in this routine and joins the straight and box-pleat branch.
		Select Case udtStyle.HemShape
			Case 1, 8, 11 'Straight, Box Pleat, Pegged
				Select Case giGarmentType
					Case eGarmentType.BasicBlock, eGarmentType.HipBlock1, eGarmentType.Skirt, eGarmentType.TrumpetSkirt
						' Side-panel layer and colour. For hip blocks and tops, a component other
						' than the listed short pieces or the long skirt keeps the current layer.
						gActiveCAD.SetLayer(-1, 102)
						gActiveCAD.SetColor(-1, colUSFront)
					Case eGarmentType.HipBlock2, eGarmentType.Top
						Select Case giComponentFlag
							Case ePatternPiece.ShortSkirt, ePatternPiece.ShortPettiSkirt, ePatternPiece.ExtraShortPettiSkirt
								gActiveCAD.SetLayer(-1, 102)
								gActiveCAD.SetColor(-1, colUSFront)
							Case ePatternPiece.LongSkirt
								gActiveCAD.SetLayer(-1, 109)
								gActiveCAD.SetColor(-1, colLSFront)
						End Select
				End Select

				' Only short pieces draw the waist-dart leg and a filled rectangle at the dart
				' point. Long skirts skip both.
				Select Case giComponentFlag
					Case ePatternPiece.ShortSkirt, ePatternPiece.ShortPettiSkirt, ePatternPiece.ExtraShortPettiSkirt
						AddLineBP(WaistLeftDart, FLDartPoint)
						FilledRectangleMarking(FLDartPoint)
				End Select
				If udtStyle.SsBoxPleat = True Then
					DrawPrincessSkirtFrontSideBoxPleat(FLDartPoint, FCenterHem)
				Else
					Select Case udtStyle.FNeckline
						' Neckline code 29 lifts FCenterHem by the hem depth through ByRef. The
						' princess seam, the side hem and every later use, including the caller,
						' see the raised point.
						Case 29
							FCenterHem.Y = (FCenterHem.Y - udtSetting.FrontHemDepth)
					End Select
					AddLineBP(FCenterHem, FLDartPoint)
				End If

				' ** Create the side hemline.
				If udtSetting.CfExtension <> 0 Then 'Allow for the placket extension.
					' With a placket extension, the side hem is an arc through a point 0.25 toward
					' negative X from FCenterHem at the center hem's height.
					dpP1.X = (FCenterHem.X - 0.25)
					dpP1.Y = CfHem.Y
					AddArcBP(FCenterHem, dpP1, FSideHem)
					gdFHemline = LENGTHOFARC(FSideHem, dpP1, FCenterHem) + gdFHemlineExt
				Else
					If udtStyle.HemlineTreatment > 0 Then
						AddLineBP(FSideHem, FCenterHem)
					Else
						Select Case udtStyle.FNeckline
							Case 29
								AddLineBP(FSideHem, FCenterHem)
							Case Else
								' A Cut On train draws no side hem here.
								If udtStyleText.TrainStyle <> "Cut On" Then DrawHemline(FSideHem, FCenterHem)
						End Select
					End If
				End If

				If giGarmentType = eGarmentType.BasicBlock Then
					' Basic blocks get a hip-level marking from the dart point's X across to the
					' side hip.
					dpP0.X = FLDartPoint.X
					dpP0.Y = FSideHip.Y
					DrawMarkings(dpP0, FSideHip)
				End If

				' ** Create the Center Front Hemline construction.
				Select Case giGarmentType
					' Switches to the center-panel layer. Here hip blocks and tops fall back to
					' the short-piece layer for any component that is not the long skirt.
					Case eGarmentType.BasicBlock, eGarmentType.HipBlock1, eGarmentType.Skirt, eGarmentType.TrumpetSkirt
						gActiveCAD.SetLayer(-1, 100)
						gActiveCAD.SetColor(-1, colUFront)
					Case eGarmentType.HipBlock2, eGarmentType.Top
						Select Case giComponentFlag
							Case ePatternPiece.LongSkirt
								gActiveCAD.SetLayer(-1, 108)
								gActiveCAD.SetColor(-1, colLFront)
							Case Else
								gActiveCAD.SetLayer(-1, 100)
								gActiveCAD.SetColor(-1, colUFront)
						End Select
				End Select

				Select Case giComponentFlag
					Case ePatternPiece.ShortSkirt, ePatternPiece.ShortPettiSkirt, ePatternPiece.ExtraShortPettiSkirt
						AddLineBP(WaistRightDart, FLDartPoint)
						FilledRectangleMarking(FLDartPoint)
				End Select
				' The center panel's box pleat uses the plain side-pleat routine, which offsets
				' toward negative X. The side panel used the princess one, which offsets toward
				' positive X.
				If udtStyle.SsBoxPleat = True Then
					DrawSkirtFrontSideBoxPleat(FLDartPoint, FCenterHem)
				Else
					AddLineBP(FCenterHem, FLDartPoint)
				End If
				If udtStyle.HemShape = 11 Then 'Pegged.
					' The pegged center hem is drawn only when the princess line is more than 3
					' units off the center, and then it starts at X = -3. Example: FCenterHem.X -5
					' gives a line from (-3, CfHem.Y) to it, and -2 draws nothing.
					If Math.Abs(FCenterHem.X) > 3 Then 'Only if not on the CF.
						CfHem.X = -3
						AddLineBP(CfHem, FCenterHem)
					End If
				Else
					If udtStyle.HemlineTreatment > 0 Then
						AddLineBP(CfHem, FCenterHem)
					Else
						Select Case udtStyle.UClosure
							' Lap back moves FCenterHem to X = -DartPtHorz and to the hem depth
							' above CfHem. It then draws from (hlExt, 0) to that point, and the
							' caller sees the move.
							Case eUClosure.LapBack 'Adjust for neckline detail extension.
								dpP0.X = hlExt
								dpP0.Y = 0
								FCenterHem.X = -udtSetting.DartPtHorz
								FCenterHem.Y = (CfHem.Y - udtSetting.FrontHemDepth)
								AddLineBP(dpP0, FCenterHem)
							Case Else
								Select Case giGarmentType
									Case eGarmentType.Top
										Select Case udtStyleText.SkirtWrapShape
											Case "Diagonal", "Rounded"
												AddLineBP(CfHem, FCenterHem)
											Case Else
												DrawHemline(CfHem, FCenterHem)
										End Select
									Case eGarmentType.HipBlock2
										' On hip blocks, a non-diagonal wrap gets a plain line for
										' short pieces and the hemline treatment for long skirts.
										' Other components draw nothing.
										Select Case udtStyleText.SkirtWrapShape
											Case "Diagonal", "Rounded"
												AddLineBP(CfHem, FCenterHem)
											Case Else
												Select Case giComponentFlag
													Case ePatternPiece.ShortSkirt, ePatternPiece.ShortPettiSkirt, ePatternPiece.ExtraShortPettiSkirt
														AddLineBP(CfHem, FCenterHem)
													Case ePatternPiece.LongSkirt
														If udtStyleText.TrainStyle <> "Cut On" Then DrawHemline(CfHem, FCenterHem)
												End Select
										End Select
									Case Else
										If udtStyleText.TrainStyle <> "Cut On" Then DrawHemline(CfHem, FCenterHem)
								End Select
						End Select
					End If
				End If

				If giGarmentType = eGarmentType.BasicBlock Then
					dpP0.X = FLDartPoint.X
					dpP0.Y = FSideHip.Y
					dpP1.X = 0
					dpP1.Y = FSideHip.Y
					DrawMarkings(dpP0, dpP1)
				End If
				' The combined straight hemline is drawn only when SeamAll is positive, there is
				' no treatment, the garment is not a basic block and the train is not Cut On.
				If udtSetting.SeamAll > 0 Then
					If udtStyleText.HemlineTreatment = "None" Then
						If giGarmentType <> eGarmentType.BasicBlock Then
							If udtStyleText.TrainStyle <> "Cut On" Then
								DrawStraightPrincessFrontHemline(CfHem, FSideHem, FCenterHem)
							End If
						End If
					End If
				End If
				' Measured straight from side to center front. It replaces the arc length stored
				' in the extension branch above.
				gdFHemline = LINELENGTH(FSideHem, CfHem) + gdFHemlineExt

				Select Case udtStyle.FKickPleat
					Case True
						' The kick pleat is drawn after both panels are finished.
						DrawFrontKickPleat(0)
				End Select

			Case 3, 9 'Tapered, Curve
				Select Case giGarmentType
					Case eGarmentType.BasicBlock, eGarmentType.HipBlock1, eGarmentType.Skirt, eGarmentType.TrumpetSkirt
						gActiveCAD.SetLayer(-1, 102)
						gActiveCAD.SetColor(-1, colUSFront)
					Case eGarmentType.HipBlock2, eGarmentType.Top
						Select Case giComponentFlag
							Case ePatternPiece.ShortSkirt, ePatternPiece.ShortPettiSkirt, ePatternPiece.ExtraShortPettiSkirt
								gActiveCAD.SetLayer(-1, 102)
								gActiveCAD.SetColor(-1, colUSFront)
							Case ePatternPiece.LongSkirt
								gActiveCAD.SetLayer(-1, 109)
								gActiveCAD.SetColor(-1, colLSFront)
						End Select
				End Select

				' ** Get the princess line/ hemline intersection.
				dpP0.X = FCenterHem.X
				' A point 50 units above FCenterHem forms a vertical line through it. FindInt
				' intersects that line with the FSideHem–CfHem hem line and returns NPI. Example:
				' FCenterHem (-5, 20) and a hem from (-10, 22) to (0, 18) give NPI (-5, 20).
				dpP0.Y = FCenterHem.Y - 50 'Point to suggest the Princess line.
				FindInt(FCenterHem, dpP0, FSideHem, CfHem, NPI)

				Select Case giComponentFlag
					Case ePatternPiece.ShortSkirt, ePatternPiece.ShortPettiSkirt, ePatternPiece.ExtraShortPettiSkirt
						AddLineBP(WaistLeftDart, FLDartPoint)
						FilledRectangleMarking(FLDartPoint)
				End Select
				' Both panels get their own copy of the NPI-to-dart-point seam, one on each layer.
				' The hem is split at NPI.
				AddLineBP(NPI, FLDartPoint)
				AddLineBP(FSideHem, NPI)

				Select Case giGarmentType
					Case eGarmentType.BasicBlock, eGarmentType.HipBlock1, eGarmentType.Skirt, eGarmentType.TrumpetSkirt
						gActiveCAD.SetLayer(-1, 100)
						gActiveCAD.SetColor(-1, colUFront)
					Case eGarmentType.HipBlock2, eGarmentType.Top
						Select Case giComponentFlag
							Case ePatternPiece.ShortSkirt, ePatternPiece.ShortPettiSkirt, ePatternPiece.ExtraShortPettiSkirt
								gActiveCAD.SetLayer(-1, 100)
								gActiveCAD.SetColor(-1, colUFront)
							Case ePatternPiece.LongSkirt
								gActiveCAD.SetLayer(-1, 108)
								gActiveCAD.SetColor(-1, colLFront)
						End Select
				End Select

				Select Case giComponentFlag
					Case ePatternPiece.ShortSkirt, ePatternPiece.ShortPettiSkirt, ePatternPiece.ExtraShortPettiSkirt
						AddLineBP(WaistRightDart, FLDartPoint)
						FilledRectangleMarking(FLDartPoint)
				End Select
				AddLineBP(NPI, FLDartPoint)
				AddLineBP(NPI, CfHem)
				gdFHemline = LINELENGTH(FSideHem, CfHem) + gdFHemlineExt

			' Yoke has no hemline-length update in this routine.
			Case 4 'Yoke
				Select Case giGarmentType
					Case eGarmentType.BasicBlock, eGarmentType.HipBlock1, eGarmentType.Skirt, eGarmentType.TrumpetSkirt
						gActiveCAD.SetLayer(-1, 102)
						gActiveCAD.SetColor(-1, colUSFront)
					Case eGarmentType.HipBlock2, eGarmentType.Top
						Select Case giComponentFlag
							Case ePatternPiece.ShortSkirt, ePatternPiece.ShortPettiSkirt, ePatternPiece.ExtraShortPettiSkirt
								gActiveCAD.SetLayer(-1, 102)
								gActiveCAD.SetColor(-1, colUSFront)
							Case ePatternPiece.LongSkirt
								gActiveCAD.SetLayer(-1, 109)
								gActiveCAD.SetColor(-1, colLSFront)
						End Select
				End Select

				Select Case giComponentFlag
					Case ePatternPiece.ShortSkirt, ePatternPiece.ShortPettiSkirt, ePatternPiece.ExtraShortPettiSkirt
						AddLineBP(WaistLeftDart, FLDartPoint)
						FilledRectangleMarking(FLDartPoint)
				End Select

				' A vertical line runs from the dart point down to the center hem height.
				dpP0.X = FLDartPoint.X
				dpP0.Y = CfHem.Y
				AddLineBP(dpP0, FLDartPoint)

				dpP0.X = FCenterHem.X
				' The yoke corner sits below FCenterHem at FrontFinLength minus the hem depth.
				' FrontFinLength comes from the last Calc call. Example: 24 - 1.5 gives Y = 22.5.
				dpP0.Y = FrontFinLength - udtSetting.FrontHemDepth
				AddLineBP(dpP0, FSideHem)
				AddLineBP(dpP0, FCenterHem)

				Select Case giGarmentType
					Case eGarmentType.BasicBlock, eGarmentType.HipBlock1, eGarmentType.Skirt, eGarmentType.TrumpetSkirt
						gActiveCAD.SetLayer(-1, 100)
						gActiveCAD.SetColor(-1, colUFront)
					Case eGarmentType.HipBlock2, eGarmentType.Top
						Select Case giComponentFlag
							Case ePatternPiece.ShortSkirt, ePatternPiece.ShortPettiSkirt, ePatternPiece.ExtraShortPettiSkirt
								gActiveCAD.SetLayer(-1, 100)
								gActiveCAD.SetColor(-1, colUFront)
							Case ePatternPiece.LongSkirt
								gActiveCAD.SetLayer(-1, 108)
								gActiveCAD.SetColor(-1, colLFront)
						End Select
				End Select

				Select Case giComponentFlag
					Case ePatternPiece.ShortSkirt, ePatternPiece.ShortPettiSkirt, ePatternPiece.ExtraShortPettiSkirt
						AddLineBP(WaistRightDart, FLDartPoint)
						FilledRectangleMarking(FLDartPoint)
				End Select

				If udtStyle.SsBoxPleat = True Then
					DrawPrincessSkirtFrontSideBoxPleat(FLDartPoint, FCenterHem)
				Else
					AddLineBP(FCenterHem, FLDartPoint)
				End If
				dpP0.X = FCenterHem.X
				dpP0.Y = FrontFinLength - udtSetting.FrontHemDepth
				' The center-panel yoke line runs to the center front at the full FrontFinLength
				' (X = 0). The side panel ends at FSideHem instead.
				dpP2.X = 0
				dpP2.Y = FrontFinLength
				AddLineBP(dpP0, dpP2)
				AddLineBP(dpP0, FCenterHem)

			Case 5 'Paneled
				dpP0.X = FCenterHem.X
				' As in the tapered case, but the side end is lifted by the hem depth before
				' intersecting, so NPI lies on the raised hem line.
				dpP0.Y = FCenterHem.Y - 50 'Point to suggest the Princess line.
				dpP1.X = FSideHem.X
				dpP1.Y = FSideHem.Y - udtSetting.FrontHemDepth
				FindInt(FCenterHem, dpP0, dpP1, CfHem, NPI)

				Select Case giGarmentType
					Case eGarmentType.BasicBlock, eGarmentType.HipBlock1, eGarmentType.Skirt, eGarmentType.TrumpetSkirt
						gActiveCAD.SetLayer(-1, 102)
						gActiveCAD.SetColor(-1, colUSFront)
					Case eGarmentType.HipBlock2, eGarmentType.Top
						Select Case giComponentFlag
							Case ePatternPiece.ShortSkirt, ePatternPiece.ShortPettiSkirt, ePatternPiece.ExtraShortPettiSkirt
								gActiveCAD.SetLayer(-1, 102)
								gActiveCAD.SetColor(-1, colUSFront)
							Case ePatternPiece.LongSkirt
								gActiveCAD.SetLayer(-1, 109)
								gActiveCAD.SetColor(-1, colLSFront)
						End Select
				End Select

				Select Case giComponentFlag
					Case ePatternPiece.ShortSkirt, ePatternPiece.ShortPettiSkirt, ePatternPiece.ExtraShortPettiSkirt
						AddLineBP(WaistLeftDart, FLDartPoint)
						FilledRectangleMarking(FLDartPoint)
				End Select
				AddLineBP(NPI, FLDartPoint)
				' The short side edge from the raised point down to FSideHem marks the hem width.
				AddLineBP(dpP1, FSideHem)
				AddLineBP(dpP1, NPI)

				Select Case giGarmentType
					Case eGarmentType.BasicBlock, eGarmentType.HipBlock1, eGarmentType.Skirt, eGarmentType.TrumpetSkirt
						gActiveCAD.SetLayer(-1, 100)
						gActiveCAD.SetColor(-1, colUFront)
					Case eGarmentType.HipBlock2, eGarmentType.Top
						Select Case giComponentFlag
							Case ePatternPiece.ShortSkirt, ePatternPiece.ShortPettiSkirt, ePatternPiece.ExtraShortPettiSkirt
								gActiveCAD.SetLayer(-1, 100)
								gActiveCAD.SetColor(-1, colUFront)
							Case ePatternPiece.LongSkirt
								gActiveCAD.SetLayer(-1, 108)
								gActiveCAD.SetColor(-1, colLFront)
						End Select
				End Select

				Select Case giComponentFlag
					Case ePatternPiece.ShortSkirt, ePatternPiece.ShortPettiSkirt, ePatternPiece.ExtraShortPettiSkirt
						AddLineBP(WaistRightDart, FLDartPoint)
						FilledRectangleMarking(FLDartPoint)
				End Select

				If udtStyle.SsBoxPleat = True Then
					DrawPrincessSkirtFrontSideBoxPleat(FLDartPoint, FCenterHem)
				Else
					AddLineBP(FCenterHem, FLDartPoint)
				End If
				AddLineBP(FCenterHem, NPI)
				AddLineBP(NPI, CfHem)
				' Measured from the unraised FSideHem, although the drawn hem starts at the raised
				' point.
				gdFHemline = LINELENGTH(FSideHem, CfHem) + gdFHemlineExt

			' Shaped hems join straight to FCenterHem without an intersection, and gdFHemline is
			' not updated.
			Case 7 'Shaped
				Select Case giGarmentType
					Case eGarmentType.BasicBlock, eGarmentType.HipBlock1, eGarmentType.Skirt, eGarmentType.TrumpetSkirt
						gActiveCAD.SetLayer(-1, 102)
						gActiveCAD.SetColor(-1, colUSFront)
					Case eGarmentType.HipBlock2, eGarmentType.Top
						Select Case giComponentFlag
							Case ePatternPiece.ShortSkirt, ePatternPiece.ShortPettiSkirt, ePatternPiece.ExtraShortPettiSkirt
								gActiveCAD.SetLayer(-1, 102)
								gActiveCAD.SetColor(-1, colUSFront)
							Case ePatternPiece.LongSkirt
								gActiveCAD.SetLayer(-1, 109)
								gActiveCAD.SetColor(-1, colLSFront)
						End Select
				End Select

				Select Case giComponentFlag
					Case ePatternPiece.ShortSkirt, ePatternPiece.ShortPettiSkirt, ePatternPiece.ExtraShortPettiSkirt
						AddLineBP(WaistLeftDart, FLDartPoint)
						FilledRectangleMarking(FLDartPoint)
				End Select

				If udtStyle.SsBoxPleat = True Then
					DrawPrincessSkirtFrontSideBoxPleat(FLDartPoint, FCenterHem)
				Else
					AddLineBP(FCenterHem, FLDartPoint)
				End If
				AddLineBP(FSideHem, FCenterHem)

				Select Case giGarmentType
					Case eGarmentType.BasicBlock, eGarmentType.HipBlock1, eGarmentType.Skirt, eGarmentType.TrumpetSkirt
						gActiveCAD.SetLayer(-1, 100)
						gActiveCAD.SetColor(-1, colUFront)
					Case eGarmentType.HipBlock2, eGarmentType.Top
						Select Case giComponentFlag
							Case ePatternPiece.LongSkirt
								gActiveCAD.SetLayer(-1, 108)
								gActiveCAD.SetColor(-1, colLFront)
							Case Else
								gActiveCAD.SetLayer(-1, 100)
								gActiveCAD.SetColor(-1, colUFront)
						End Select
				End Select

				Select Case giComponentFlag
					Case ePatternPiece.ShortSkirt, ePatternPiece.ShortPettiSkirt, ePatternPiece.ExtraShortPettiSkirt
						AddLineBP(WaistRightDart, FLDartPoint)
						FilledRectangleMarking(FLDartPoint)
				End Select
				If udtStyle.SsBoxPleat = True Then
					' Unlike the straight branch, both panels here use the princess box-pleat
					' routine.
					DrawPrincessSkirtFrontSideBoxPleat(FLDartPoint, FCenterHem)
				Else
					AddLineBP(FCenterHem, FLDartPoint)
				End If
				AddLineBP(CfHem, FCenterHem)

				Select Case udtStyle.FKickPleat
					Case True
						DrawFrontKickPleat(0)
				End Select
		End Select
	End Sub

	''' <summary>
	''' Back counterpart of SkirtFrontPrincessHemShapes, with the same two-pass layer pattern. It
	''' calls neither GetExtensions nor FindInt outside the curve and paneled branches, and it never
	''' changes the points it receives.
	''' </summary>
	Friend Sub SkirtBackPrincessHemShapes(ByRef CbHem As Point2d, ByRef BCenterHem As Point2d, ByRef WaistLeftDart As Point2d, ByRef WaistRightDart As Point2d, ByRef BLDartPoint As Point2d, ByRef BSideHip As Point2d, ByRef BSideHem As Point2d)
		' ** Hemlines, though calculated for the back, are placed just beyond the right side of the
		' ** back pattern to accommodate a possible style change or use of the pattern for the front.
		' ** On startup, the BSideHip is set to zero.
		Dim NPI As Point2d

		Select Case udtStyle.HemShape
			' Shape 11 arrives here as in the front, but the back has no separate pegged
			' center-hem rule.
			Case 1, 8, 11 'straight, Box Pleat, Pegged
				Select Case giGarmentType
					Case eGarmentType.BasicBlock, eGarmentType.HipBlock1, eGarmentType.Skirt, eGarmentType.TrumpetSkirt
						gActiveCAD.SetLayer(-1, 105)
						gActiveCAD.SetColor(-1, colUSBack)
					Case eGarmentType.HipBlock2, eGarmentType.Top
						Select Case giComponentFlag
							Case ePatternPiece.ShortSkirt, ePatternPiece.ShortPettiSkirt, ePatternPiece.ExtraShortPettiSkirt
								gActiveCAD.SetLayer(-1, 105)
								gActiveCAD.SetColor(-1, colUSBack)
							Case ePatternPiece.LongSkirt
								gActiveCAD.SetLayer(-1, 113)
								gActiveCAD.SetColor(-1, colLSBack)
						End Select
				End Select

				Select Case giComponentFlag
					Case ePatternPiece.ShortSkirt, ePatternPiece.ShortPettiSkirt, ePatternPiece.ExtraShortPettiSkirt
						AddLineBP(BLDartPoint, WaistRightDart)
						FilledRectangleMarking(BLDartPoint)
				End Select
				If udtStyle.SsBoxPleat = True Then
					DrawPrincessSkirtBackSideBoxPleat(BLDartPoint, BCenterHem)
				Else
					AddLineBP(BCenterHem, BLDartPoint)
				End If

				If giGarmentType = eGarmentType.BasicBlock Then
					dpP0.X = BLDartPoint.X
					dpP0.Y = BSideHip.Y
					DrawMarkings(dpP0, BSideHip)
				End If

				' ** Create the side hemline.
				If udtSetting.CbExtension <> 0 Then
					dpP1.X = BCenterHem.X + 0.25
					dpP1.Y = BCenterHem.Y
					AddArcBP(BCenterHem, dpP1, BSideHem)
					gdBHemline = LENGTHOFARC(BCenterHem, dpP1, BSideHem) + gdHemLength + gdBHemlineExt
				Else
					If udtStyle.HemlineTreatment > 0 Then
						AddLineBP(BSideHem, BCenterHem)
					Else
						If udtStyleText.TrainStyle <> "Cut On" Then DrawHemline(BSideHem, BCenterHem)
					End If
				End If

				' ** Create the Center Back Hemline construction.
				Select Case giGarmentType
					Case eGarmentType.BasicBlock, eGarmentType.HipBlock1, eGarmentType.Skirt, eGarmentType.TrumpetSkirt
						gActiveCAD.SetLayer(-1, 104)
						gActiveCAD.SetColor(-1, colUBack)
					Case eGarmentType.HipBlock2, eGarmentType.Top
						Select Case giComponentFlag
							Case ePatternPiece.ShortSkirt, ePatternPiece.ShortPettiSkirt, ePatternPiece.ExtraShortPettiSkirt
								gActiveCAD.SetLayer(-1, 104)
								gActiveCAD.SetColor(-1, colUBack)
							Case ePatternPiece.LongSkirt
								gActiveCAD.SetLayer(-1, 112)
								gActiveCAD.SetColor(-1, colLBack)
						End Select
				End Select

				Select Case giComponentFlag
					Case ePatternPiece.ShortSkirt, ePatternPiece.ShortPettiSkirt, ePatternPiece.ExtraShortPettiSkirt
						AddLineBP(BLDartPoint, WaistLeftDart)
						FilledRectangleMarking(BLDartPoint)
				End Select
				If udtStyle.SsBoxPleat = True Then
					DrawSkirtBackSideBoxPleat(BLDartPoint, BCenterHem)
				Else
					AddLineBP(BCenterHem, BLDartPoint)
				End If

				If giGarmentType = eGarmentType.BasicBlock Then
					dpP0.X = BLDartPoint.X
					dpP0.Y = BSideHip.Y
					' The basic-block hip marking on the center panel runs to the center back's X,
					' not to 0 as on the front.
					dpP1.X = CbHem.X
					dpP1.Y = BSideHip.Y
					DrawMarkings(dpP0, dpP1)
				End If
				If udtStyle.HemlineTreatment > 0 Then
					AddLineBP(CbHem, BCenterHem)
				Else
					If udtStyleText.TrainStyle <> "Cut On" Then DrawHemline(CbHem, BCenterHem)
				End If
				If udtSetting.SeamAll > 0 Then
					If udtStyleText.HemlineTreatment = "None" Then
						If giGarmentType <> eGarmentType.BasicBlock Then
							If udtStyleText.TrainStyle <> "Cut On" Then
								DrawStraightPrincessBackHemline(CbHem, BSideHem, BCenterHem)
							End If
						End If
					End If
				End If
				' The straight side-to-center-back length replaces any arc length computed above.
				gdBHemline = LINELENGTH(BSideHem, CbHem) + gdBHemlineExt

			' Tapered and yoke are drawn the same way: straight hem pieces split at BCenterHem,
			' with no yoke depth.
			Case 3, 4 'Tapered, Yoke
				Select Case giGarmentType
					Case eGarmentType.BasicBlock, eGarmentType.HipBlock1, eGarmentType.Skirt, eGarmentType.TrumpetSkirt
						gActiveCAD.SetLayer(-1, 105)
						gActiveCAD.SetColor(-1, colUSBack)
					Case eGarmentType.HipBlock2, eGarmentType.Top
						Select Case giComponentFlag
							Case ePatternPiece.ShortSkirt, ePatternPiece.ShortPettiSkirt, ePatternPiece.ExtraShortPettiSkirt
								gActiveCAD.SetLayer(-1, 105)
								gActiveCAD.SetColor(-1, colUSBack)
							Case ePatternPiece.LongSkirt
								gActiveCAD.SetLayer(-1, 113)
								gActiveCAD.SetColor(-1, colLSBack)
						End Select
				End Select
				Select Case giComponentFlag
					Case ePatternPiece.ShortSkirt, ePatternPiece.ShortPettiSkirt, ePatternPiece.ExtraShortPettiSkirt
						AddLineBP(BLDartPoint, WaistRightDart)
						FilledRectangleMarking(BLDartPoint)
				End Select
				If udtStyle.SsBoxPleat = True Then
					DrawPrincessSkirtBackSideBoxPleat(BLDartPoint, BCenterHem)
				Else
					AddLineBP(BCenterHem, BLDartPoint)
				End If

				If udtSetting.CbExtension <> 0 Then
					dpP1.X = BCenterHem.X + 0.25
					dpP1.Y = BCenterHem.Y
					AddArcBP(BCenterHem, dpP1, BSideHem)
					' As in the straight branch, the arc length adds gdHemLength. It is then
					' replaced by the straight measure at the end of this branch.
					gdBHemline = LENGTHOFARC(BCenterHem, dpP1, BSideHem) + gdHemLength + gdBHemlineExt
				Else
					AddLineBP(BSideHem, BCenterHem)
				End If

				Select Case giGarmentType
					Case eGarmentType.BasicBlock, eGarmentType.HipBlock1, eGarmentType.Skirt, eGarmentType.TrumpetSkirt
						gActiveCAD.SetLayer(-1, 104)
						gActiveCAD.SetColor(-1, colUBack)
					Case eGarmentType.HipBlock2, eGarmentType.Top
						Select Case giComponentFlag
							Case ePatternPiece.ShortSkirt, ePatternPiece.ShortPettiSkirt, ePatternPiece.ExtraShortPettiSkirt
								gActiveCAD.SetLayer(-1, 104)
								gActiveCAD.SetColor(-1, colUBack)
							Case ePatternPiece.LongSkirt
								gActiveCAD.SetLayer(-1, 112)
								gActiveCAD.SetColor(-1, colLBack)
						End Select
				End Select
				Select Case giComponentFlag
					Case ePatternPiece.ShortSkirt, ePatternPiece.ShortPettiSkirt, ePatternPiece.ExtraShortPettiSkirt
						AddLineBP(BLDartPoint, WaistLeftDart)
						FilledRectangleMarking(BLDartPoint)
				End Select
				If udtStyle.SsBoxPleat = True Then
					DrawPrincessSkirtBackSideBoxPleat(BLDartPoint, BCenterHem)
				Else
					AddLineBP(BCenterHem, BLDartPoint)
				End If
				AddLineBP(CbHem, BCenterHem)
				gdBHemline = LINELENGTH(BSideHem, CbHem) + gdBHemlineExt

			Case 7, 9 'Shaped, Curve
				Select Case giGarmentType
					Case eGarmentType.BasicBlock, eGarmentType.HipBlock1, eGarmentType.Skirt, eGarmentType.TrumpetSkirt
						gActiveCAD.SetLayer(-1, 105)
						gActiveCAD.SetColor(-1, colUSBack)
					Case eGarmentType.HipBlock2, eGarmentType.Top
						Select Case giComponentFlag
							Case ePatternPiece.ShortSkirt, ePatternPiece.ShortPettiSkirt, ePatternPiece.ExtraShortPettiSkirt
								gActiveCAD.SetLayer(-1, 105)
								gActiveCAD.SetColor(-1, colUSBack)
							Case ePatternPiece.LongSkirt
								gActiveCAD.SetLayer(-1, 113)
								gActiveCAD.SetColor(-1, colLSBack)
						End Select
				End Select

				' ** Get the princess line/ hemline intersection.
				dpP0.X = BCenterHem.X
				' The vertical through BCenterHem is intersected with the BSideHem–CbHem hem line
				' to split the hem at NPI.
				dpP0.Y = BCenterHem.Y - 50
				FindInt(BCenterHem, dpP0, BSideHem, CbHem, NPI)
				Select Case giComponentFlag
					Case ePatternPiece.ShortSkirt, ePatternPiece.ShortPettiSkirt, ePatternPiece.ExtraShortPettiSkirt
						AddLineBP(BLDartPoint, WaistRightDart)
						FilledRectangleMarking(BLDartPoint)
				End Select
				AddLineBP(NPI, BLDartPoint)
				AddLineBP(BSideHem, NPI)

				Select Case giGarmentType
					Case eGarmentType.BasicBlock, eGarmentType.HipBlock1, eGarmentType.Skirt, eGarmentType.TrumpetSkirt
						gActiveCAD.SetLayer(-1, 104)
						gActiveCAD.SetColor(-1, colUBack)
					Case eGarmentType.HipBlock2, eGarmentType.Top
						Select Case giComponentFlag
							Case ePatternPiece.ShortSkirt, ePatternPiece.ShortPettiSkirt, ePatternPiece.ExtraShortPettiSkirt
								gActiveCAD.SetLayer(-1, 104)
								gActiveCAD.SetColor(-1, colUBack)
							Case ePatternPiece.LongSkirt
								gActiveCAD.SetLayer(-1, 112)
								gActiveCAD.SetColor(-1, colLBack)
						End Select
				End Select
				Select Case giComponentFlag
					Case ePatternPiece.ShortSkirt, ePatternPiece.ShortPettiSkirt, ePatternPiece.ExtraShortPettiSkirt
						AddLineBP(BLDartPoint, WaistLeftDart)
						FilledRectangleMarking(BLDartPoint)
				End Select
				AddLineBP(NPI, BLDartPoint)
				AddLineBP(NPI, CbHem)
				gdBHemline = LINELENGTH(BSideHem, CbHem) + gdBHemlineExt

			Case 5 'Paneled
				Select Case giGarmentType
					Case eGarmentType.BasicBlock, eGarmentType.HipBlock1, eGarmentType.Skirt, eGarmentType.TrumpetSkirt
						gActiveCAD.SetLayer(-1, 105)
						gActiveCAD.SetColor(-1, colUSBack)
					Case eGarmentType.HipBlock2, eGarmentType.Top
						Select Case giComponentFlag
							Case ePatternPiece.ShortSkirt, ePatternPiece.ShortPettiSkirt, ePatternPiece.ExtraShortPettiSkirt
								gActiveCAD.SetLayer(-1, 105)
								gActiveCAD.SetColor(-1, colUSBack)
							Case ePatternPiece.LongSkirt
								gActiveCAD.SetLayer(-1, 113)
								gActiveCAD.SetColor(-1, colLSBack)
						End Select
				End Select

				dpP0.X = BCenterHem.X
				dpP0.Y = BCenterHem.Y - 50
				dpP1.X = BSideHem.X
				' The side end is lifted by FrontHemDepth before intersecting, the same as the
				' front paneled case.
				dpP1.Y = BSideHem.Y - udtSetting.FrontHemDepth
				FindInt(BCenterHem, dpP0, dpP1, CbHem, NPI)

				Select Case giComponentFlag
					Case ePatternPiece.ShortSkirt, ePatternPiece.ShortPettiSkirt, ePatternPiece.ExtraShortPettiSkirt
						AddLineBP(BLDartPoint, WaistRightDart)
						FilledRectangleMarking(BLDartPoint)
				End Select
				AddLineBP(NPI, BLDartPoint)
				AddLineBP(dpP1, BSideHem)
				AddLineBP(dpP1, NPI)

				Select Case giGarmentType
					Case eGarmentType.BasicBlock, eGarmentType.HipBlock1, eGarmentType.Skirt, eGarmentType.TrumpetSkirt
						gActiveCAD.SetLayer(-1, 104)
						gActiveCAD.SetColor(-1, colUBack)
					Case eGarmentType.HipBlock2, eGarmentType.Top
						Select Case giComponentFlag
							Case ePatternPiece.ShortSkirt, ePatternPiece.ShortPettiSkirt, ePatternPiece.ExtraShortPettiSkirt
								gActiveCAD.SetLayer(-1, 104)
								gActiveCAD.SetColor(-1, colUBack)
							Case ePatternPiece.LongSkirt
								gActiveCAD.SetLayer(-1, 112)
								gActiveCAD.SetColor(-1, colLBack)
						End Select
				End Select

				Select Case giComponentFlag
					Case ePatternPiece.ShortSkirt, ePatternPiece.ShortPettiSkirt, ePatternPiece.ExtraShortPettiSkirt
						AddLineBP(BLDartPoint, WaistLeftDart)
						FilledRectangleMarking(BLDartPoint)
				End Select
				AddLineBP(NPI, BLDartPoint)
				AddLineBP(NPI, CbHem)
				' Unlike the front, this length is measured from the raised side point dpP1.
				gdBHemline = LINELENGTH(dpP1, CbHem) + gdBHemlineExt
		End Select

	End Sub

	''' <summary>
	''' Sets the front fishtail hem corners from GetHip's side-hip value through ByRef. The side hem
	''' is 2 units inside the side hip, and the center and side heights come from KneeDepth.
	''' GetHip's second value is not read.
	''' </summary>
	Friend Sub GetFrontFishTailHem(ByRef CfHem As Point2d, ByRef FSideHem As Point2d)
		Dim dSideHip As Double
		Dim dHemWidth As Double

		' ** FSideHem.Y is guaranteed to be valid because of the warning
		' ** for King of the Jungle (hem width must be at least 2").

		GetHip(dSideHip, dHemWidth)
		Select Case giGarmentType
			Case eGarmentType.Top
				CfHem.X = 0
				' Long lengths measure up from the finished length. Example: FinLength 30,
				' KneeDepth 6 and dSideHip 12 give CfHem (0, 27) and FSideHem (-10, 22).
				CfHem.Y = udtSetting.FinLength - (udtSetting.KneeDepth / 2)
				FSideHem.X = -(dSideHip - 2)
				FSideHem.Y = udtSetting.FinLength - (udtSetting.KneeDepth + 2)
			Case eGarmentType.HipBlock2
				Select Case udtStyle.ULength
					' A hip block with any other length leaves both points unchanged.
					Case eUSkirtLength.UShort, eUSkirtLength.UMidCalf
						CfHem.X = 0
						CfHem.Y = udtSetting.FinLength - (udtSetting.KneeDepth / 2)
						FSideHem.X = -(dSideHip - 2)
						FSideHem.Y = udtSetting.FinLength - (udtSetting.KneeDepth + 2)
					Case eUSkirtLength.UMicro, eUSkirtLength.UMini
						CfHem.X = 0
						' Short lengths place both points at negative Y near the origin. Example:
						' KneeDepth 6 gives CfHem (0, -3) and FSideHem.Y = -4.
						CfHem.Y = -(udtSetting.KneeDepth - (udtSetting.KneeDepth / 2))
						FSideHem.X = -(dSideHip - 2)
						FSideHem.Y = -(udtSetting.KneeDepth - 2)
				End Select
			' Every other garment type takes the short-length positions, without checking skirt
			' length.
			Case Else
				CfHem.X = 0
				CfHem.Y = -(udtSetting.KneeDepth - (udtSetting.KneeDepth / 2))
				FSideHem.X = -(dSideHip - 2)
				FSideHem.Y = -(udtSetting.KneeDepth - 2)
		End Select

	End Sub

	''' <summary>
	''' Draws a front side box pleat. It offsets a copy of the hip-to-hem edge by PleatWidth toward
	''' negative X, joins the tops with a line and draws the hem across the bottom. The hem seam
	''' allowance is added only when SeamAll is positive.
	''' </summary>
	Friend Sub DrawSkirtFrontSideBoxPleat(ByVal FSideHip As Point2d, ByVal FSideHem As Point2d)
		' ** This sub creates the front (left side) edge as a regular sloping hip/hem line,
		' ** a parallel line the width of the pleat, then two verticals.
		DrawMarkings(FSideHip, FSideHem)
		dpP0.X = FSideHip.X - udtSetting.PleatWidth
		dpP0.Y = FSideHip.Y
		dpP1.X = FSideHem.X - udtSetting.PleatWidth
		dpP1.Y = FSideHem.Y
		AddLineBP(dpP0, dpP1)

		dpP0.X = FSideHip.X - udtSetting.PleatWidth
		dpP0.Y = FSideHip.Y
		AddLineBP(dpP0, FSideHip)

		dpP0.X = FSideHem.X - udtSetting.PleatWidth
		dpP0.Y = FSideHem.Y
		DrawHemline(dpP0, FSideHem)

		If udtSetting.SeamAll > 0 Then
			' Example: hem at (5, 20), PleatWidth 2 and SeamAll 0.5 give a seam vertical on X =
			' 2.5. With HemWidth 1 it runs from Y 20 to 19.
			dpP0.X = FSideHem.X - udtSetting.PleatWidth + -(udtSetting.SeamAll)
			dpP0.Y = FSideHem.Y
			dpP1.X = FSideHem.X - udtSetting.PleatWidth + -(udtSetting.SeamAll)
			dpP1.Y = FSideHem.Y - udtSetting.HemWidth
			DrawHemlineSeam(dpP0, dpP1)

			' ** Find the hem line seam corner along the hemline.
			' ** Then DXF the hemline seam.
			dpP0.X = FSideHem.X
			' The horizontal seam runs at the hem width above the hem, from the original edge out
			' to the seam vertical. In the example that is (5, 19) to (2.5, 19).
			dpP0.Y = FSideHem.Y - udtSetting.HemWidth
			dpP1.X = FSideHem.X - udtSetting.PleatWidth + -(udtSetting.SeamAll)
			dpP1.Y = FSideHem.Y - udtSetting.HemWidth
			DrawHemlineSeam(dpP0, dpP1)
		End If

	End Sub

	''' <summary>
	''' Mirror of the front side box pleat. The pleat copy and the seam allowance both go toward
	''' positive X.
	''' </summary>
	Friend Sub DrawSkirtBackSideBoxPleat(ByVal BSideHip As Point2d, ByVal BSideHem As Point2d)
		' ** This sub creates the back (right side) edge as a regular sloping hip/hem line,
		' ** a parallel line the width of the pleat, then two verticals.
		DrawMarkings(BSideHip, BSideHem)
		dpP0.X = BSideHip.X + udtSetting.PleatWidth
		dpP0.Y = BSideHip.Y
		dpP1.X = BSideHem.X + udtSetting.PleatWidth
		dpP1.Y = BSideHem.Y
		AddLineBP(dpP0, dpP1)

		dpP0.X = BSideHip.X + udtSetting.PleatWidth
		dpP0.Y = BSideHip.Y
		AddLineBP(dpP0, BSideHip)

		dpP0.X = BSideHem.X + udtSetting.PleatWidth
		dpP0.Y = BSideHem.Y
		DrawHemline(dpP0, BSideHem)

		If udtSetting.SeamAll > 0 Then
			' Example: hem at (5, 20), PleatWidth 2 and SeamAll 0.5 put the seam vertical on X =
			' 7.5.
			dpP0.X = BSideHem.X + udtSetting.PleatWidth + udtSetting.SeamAll
			dpP0.Y = BSideHem.Y
			dpP1.X = BSideHem.X + udtSetting.PleatWidth + udtSetting.SeamAll
			dpP1.Y = BSideHem.Y - udtSetting.HemWidth
			DrawHemlineSeam(dpP0, dpP1)

			' ** Find the hem line seam corner along the hemline and dxf the hemline seam.
			dpP0.X = BSideHem.X
			dpP0.Y = BSideHem.Y - udtSetting.HemWidth
			dpP1.X = BSideHem.X + udtSetting.PleatWidth + udtSetting.SeamAll
			dpP1.Y = BSideHem.Y - udtSetting.HemWidth
			DrawHemlineSeam(dpP0, dpP1)
		End If

	End Sub

	''' <summary>
	''' Princess front box pleat. The offset copy of the dart-point-to-hem seam goes toward positive
	''' X, the reverse of the plain front pleat, with the same seam-allowance steps.
	''' </summary>
	Friend Sub DrawPrincessSkirtFrontSideBoxPleat(ByVal FLDartPoint As Point2d, ByVal FCenterHem As Point2d)
		' ** This sub creates the left pleat, a parallel line the width of the pleat, the
		' ** straight line and a right top edge across the bottom of the top segment.
		DrawMarkings(FLDartPoint, FCenterHem)

		dpP0.X = FLDartPoint.X + udtSetting.PleatWidth
		dpP0.Y = FLDartPoint.Y
		dpP1.X = FCenterHem.X + udtSetting.PleatWidth
		dpP1.Y = FCenterHem.Y
		AddLineBP(dpP0, dpP1)

		dpP0.X = FLDartPoint.X + udtSetting.PleatWidth
		dpP0.Y = FLDartPoint.Y
		AddLineBP(dpP0, FLDartPoint)

		dpP0.X = FCenterHem.X + udtSetting.PleatWidth
		dpP0.Y = FCenterHem.Y
		DrawHemline(dpP0, FCenterHem)

		If udtSetting.SeamAll > 0 Then
			' Example: FCenterHem (-5, 20), PleatWidth 2 and SeamAll 0.5 put the seam vertical on
			' X = -2.5.
			dpP0.X = FCenterHem.X + udtSetting.PleatWidth + udtSetting.SeamAll
			dpP0.Y = FCenterHem.Y
			dpP1.X = FCenterHem.X + udtSetting.PleatWidth + udtSetting.SeamAll
			dpP1.Y = FCenterHem.Y - udtSetting.HemWidth
			DrawHemlineSeam(dpP0, dpP1)

			' ** Find the hem line seam corner along the hemline.
			' ** Then DXF the hemline seam.
			dpP0.X = FCenterHem.X
			dpP0.Y = FCenterHem.Y - udtSetting.HemWidth
			dpP1.X = FCenterHem.X + udtSetting.PleatWidth + udtSetting.SeamAll
			dpP1.Y = FCenterHem.Y - udtSetting.HemWidth
			DrawHemlineSeam(dpP0, dpP1)
		End If

	End Sub

	''' <summary>
	''' Princess back box pleat. The offset copy and the seam allowance go toward negative X, the
	''' mirror of the princess front.
	''' </summary>
	Friend Sub DrawPrincessSkirtBackSideBoxPleat(ByVal BLDartPoint As Point2d, ByVal BCenterHem As Point2d)
		' ** This sub creates the left pleat, a parallel line the width of the pleat, the
		' ** straight line and a right top edge across the bottom of the top segment.
		DrawMarkings(BLDartPoint, BCenterHem)

		dpP0.X = BLDartPoint.X - udtSetting.PleatWidth
		dpP0.Y = BLDartPoint.Y
		dpP1.X = BCenterHem.X - udtSetting.PleatWidth
		dpP1.Y = BCenterHem.Y
		AddLineBP(dpP0, dpP1)

		dpP0.X = BLDartPoint.X - udtSetting.PleatWidth
		dpP0.Y = BLDartPoint.Y
		AddLineBP(dpP0, BLDartPoint)

		dpP0.X = BCenterHem.X - udtSetting.PleatWidth
		dpP0.Y = BCenterHem.Y
		DrawHemline(dpP0, BCenterHem)

		If udtSetting.SeamAll > 0 Then
			' Example: BCenterHem (-12, 20), PleatWidth 2 and SeamAll 0.5 put the seam vertical on
			' X = -14.5. The horizontal seam then runs to it from (-12, 20 - HemWidth).
			dpP0.X = BCenterHem.X - udtSetting.PleatWidth - udtSetting.SeamAll
			dpP0.Y = BCenterHem.Y
			dpP1.X = BCenterHem.X - udtSetting.PleatWidth - udtSetting.SeamAll
			dpP1.Y = BCenterHem.Y - udtSetting.HemWidth
			DrawHemlineSeam(dpP0, dpP1)

			' ** Find the hem line seam corner along the hemline.
			' ** Then DXF the hemline seam.
			dpP0.X = BCenterHem.X
			dpP0.Y = BCenterHem.Y - udtSetting.HemWidth
			dpP1.X = BCenterHem.X - udtSetting.PleatWidth - udtSetting.SeamAll
			dpP1.Y = BCenterHem.Y - udtSetting.HemWidth
			DrawHemlineSeam(dpP0, dpP1)
		End If

	End Sub

End Module
