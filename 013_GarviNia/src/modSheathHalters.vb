' Draws the front, side and back pieces of a sheath garment pattern, plus a separate tie piece.
' Each front routine reads measurement and style settings, computes bodice points, and draws the
' front with its darts, skirt, seam allowances and label. It then picks a back routine from the
' style. All routines share the module-level point and length fields, so Depth, FArmDepth or the
' dpP0/dpP1 scratch points hold whatever the last routine wrote. Three front routines store the
' front side seam length in gdFSideseamLength, and the back routines read it to place their
' armhole depth, so a back is meant to be drawn after its front.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Module modSheathHalters
	''' <summary>
	''' Receives the result of gActiveCAD.Last in HalterTie; the copy count is attached to the last
	''' entity only when this is True.
	''' </summary>
	Private bReturnVal As Boolean
	Private FLDartPoint As modStructures.Point2d
	Dim SideFrontFinLength As Double
	Dim SideBackFinLength As Double
	Dim BackFinLength As Double
	Private BArmDepth As modStructures.Point2d
	Private BUDartPoint As modStructures.Point2d
	Dim FExtension As Double
	Dim BExtension As Double
	Dim lReturnVal As Long
	Private FSideHem As modStructures.Point2d
	Private BSideHem As modStructures.Point2d
	Private ArmscyeTop As modStructures.Point2d
	Private DartPt As modStructures.Point2d
	Private ArmscyeBottom As modStructures.Point2d
	Private ShoulderLeft As modStructures.Point2d
	Private ShoulderRight As modStructures.Point2d
	Private NeckPt As modStructures.Point2d
	Private ShoulderPt As modStructures.Point2d
	Private LArmMid As modStructures.Point2d
	Private UarmMid As modStructures.Point2d
	Private CbNeckPt As modStructures.Point2d
	Private SideDartAngle As Double
	Private SideDartCenter As modStructures.Point2d
	Private SideDartPt As modStructures.Point2d
	Private SideTop As modStructures.Point2d
	Private SideBottom As modStructures.Point2d
	Private WaistLeftDart As modStructures.Point2d
	Private WaistRightDart As modStructures.Point2d
	''' <summary>
	''' dpP0 and dpP1 are scratch points reused by every routine for arc middle points, notch ends,
	''' label positions and piece offsets, so any step may overwrite what an earlier step left in
	''' them.
	''' </summary>
	Private dpP0 As modStructures.Point2d
	Private dpP1 As modStructures.Point2d
	Private FChest As Double
	Private BChest As Double
	Private BWDart As Double
	''' <summary>
	''' Two thirds of udtMeas.Cf (Cf 24 gives 16), recomputed by most routines; the back routines
	''' build their armhole depth Y from it.
	''' </summary>
	Private Depth As Double
	Private FWaist As Double
	Private FSideWaist As modStructures.Point2d
	Private BSideWaist As modStructures.Point2d
	Private FUDartPoint As modStructures.Point2d
	Private BLDartPoint As modStructures.Point2d
	Private LegLength As Double
	Private P0 As modStructures.Point2d
	Private P1 As modStructures.Point2d
	Private P2 As modStructures.Point2d
	Private FrontFinLength As Double
	Private FWDart As Double
	Private FHip As Double
	Private BHip As Double
	Private dAngle As Double
	Private FArmDepth As modStructures.Point2d
	Private BWaist As Double
	Private BustAdj As Double
	Dim iLayerNum As Integer
	''' <summary>
	''' GetLayer fills iLayerNum and colLayerColor for a layer index (1 in the front routines, 2 in
	''' the back routines, 7 and 8 for the side pieces), and the pair is handed to the skirt
	''' routines.
	''' </summary>
	Dim colLayerColor As System.Drawing.Color
	''' <summary>
	''' Draws the front piece for the FDarts styles that place the bust dart through the side, then
	''' dispatches to one of the back routines.
	''' </summary>
	Friend Sub HalterSheathFront()
		Try

			GetLayer(iLayerNum, colLayerColor, 1)

			modCalcSkirtLengths.GetSkirtFinLength(FrontFinLength, BackFinLength, SideFrontFinLength, SideBackFinLength)
			modDartCalculations.BustCupAdjustment(BustAdj)
			' GetFrontDartPoint must run before CalcAngle below, because the angle is measured
			' about FUDartPoint.
			modDartCalculations.GetFrontDartPoint(FUDartPoint, FLDartPoint)
			modDartCalculations.GetChest(FChest, BChest)
			modDartCalculations.GetWaist(FWaist, BWaist)
			modDartCalculations.GetHip(FHip, BHip)

			modDartCalculations.CalcSheathSideBustDart(SideTop, SideBottom, FSideWaist, FArmDepth, SideDartCenter, SideDartPt)
			' SideDartAngle is the opening at the dart apex between SideTop and SideBottom; it is
			' passed on to DrawNecklineFront.
			SideDartAngle = CalcAngle(FUDartPoint, SideTop, SideBottom)
			' Lowers or raises the armhole depth by twice the bust adjustment less the arm drop
			' setting; for example, BustAdj 0.5 with Armdrop 1 gives +1 - 1, leaving Y unchanged.
			FArmDepth.Y = FArmDepth.Y + (BustAdj * 2) - modStructures.udtSetting.Armdrop

			Depth = (modStructures.udtMeas.Cf / 3) * 2

			' With WaistFit 2 the side waist takes the X of the lower side dart point, so the seam
			' below that point runs straight down.
			If modStructures.udtStyle.WaistFit = 2 Then
				FSideWaist.X = SideBottom.X
			End If

			modNecklines.DrawNecklineFront(SideDartAngle, FrontFinLength, BustAdj, 100, modLayerConstants.colUFront)

			' The neck and shoulder points are copied from the globals only after
			' DrawNecklineFront, so they reflect whatever that call leaves there.
			NeckPt.X = modLIBGlobals.gdpFNeckPt.X
			NeckPt.Y = modLIBGlobals.gdpFNeckPt.Y
			ShoulderPt.X = modLIBGlobals.gdpFShldPt.X
			ShoulderPt.Y = modLIBGlobals.gdpFShldPt.Y

			modDartCalculations.DrawBustPt()
			' ShoulderPt is both target and result here: the point found at 1.5 from NeckPt toward
			' the old shoulder replaces it, so the shoulder line drawn next has that length.
			Locate(NeckPt, ShoulderPt, 1.5, ShoulderPt)
			AddLineBP(NeckPt, ShoulderPt)
			' Armhole depth is moved 0.5 toward the side waist and then 0.5 further in X before
			' the armhole arc is drawn from it.
			Locate(FArmDepth, FSideWaist, 0.5, FArmDepth)
			FArmDepth.X = FArmDepth.X + 0.5

			' FDarts 1 or 2 draws the armhole arc from the moved armhole depth, and FDarts 3 draws
			' it from SideTop; any other value draws no armhole arc in this routine.
			Select Case modStructures.udtStyle.FDarts
				Case 1, 2
					dpP1.X = FArmDepth.X + 0.25
					dpP1.Y = FArmDepth.Y + 0.1
					AddArcBP(FArmDepth, dpP1, ShoulderPt)
				Case 3
					dpP1.X = SideTop.X + 0.25
					dpP1.Y = SideTop.Y + 0.1
					AddArcBP(SideTop, dpP1, ShoulderPt)
			End Select

			modSheathSideseams.DrawSheathFrontSideseam(FArmDepth, SideTop, SideBottom, FSideWaist)

			' The upper front darts get every computed point, so this call has to follow the side
			' seam and armhole adjustments above.
			modDrawBodiceDarts.DrawFrontUpperDarts(NeckPt, FUDartPoint, SideTop, SideBottom, _
											  ShoulderLeft, ShoulderRight, ArmscyeTop, ArmscyeBottom, _
											   SideDartCenter, SideDartPt, FArmDepth, FSideWaist)

			If modStructures.udtStyle.NumFTorsoDarts > 0 Then
				modSheathWaistDarts.SheathFrontWaistDarts()
			End If

			' The skirt is drawn only when giGarmentType is not 5.
			If giGarmentType <> 5 Then
				modSheathSkirts.DrawSheathFrontSkirt(FSideWaist, FHip, iLayerNum, colLayerColor)
			End If

			' VB's And evaluates both tests; allowances are added only when giGarmentType is not 5
			' and SeamAll is positive.
			If giGarmentType <> 5 And modStructures.udtSetting.SeamAll > 0 Then
				AddSeams(100, modLayerConstants.colUFront, True)
			End If
			' The piece label sits 2 to the right of the shoulder point and 2 above the armhole
			' depth.
			dpP0.X = ShoulderPt.X + 2
			dpP0.Y = FArmDepth.Y + 2
			gsPieceName = "Front"
			DrawStyleText(dpP0, 100)

			' BDarts 5 takes the shoulder princess back; otherwise BNeckline 2 takes the scoop
			' back, and every other value takes the plain back.
			Select Case modStructures.udtStyle.BDarts
				Case 5
					HalterSheathShoulderPrincessBack()
				Case Else

					Select Case modStructures.udtStyle.BNeckline
						Case 2
							HalterSheathScoopBack()
						Case Else
							HalterSheathBack()
					End Select
			End Select

			Exit Sub

		Catch excError As Exception
			' The name reported is this routine's, also for errors raised inside the back routines
			' it calls, since those have no handler of their own.
			Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod.Name
			GeneralError(sProcName, excError)
			Exit Sub
		End Try
	End Sub
	''' <summary>
	''' Draws the front for the dart styles that swing armhole points about the bust apex, then
	''' draws the back and finally labels the front.
	''' </summary>
	Friend Sub HalterSheathFrontDarts()
		Try

			GetLayer(iLayerNum, colLayerColor, 1)

			modCalcSkirtLengths.GetSkirtFinLength(FrontFinLength, BackFinLength, SideFrontFinLength, SideBackFinLength)
			modDartCalculations.BustCupAdjustment(BustAdj)

			modDartCalculations.GetFrontDartPoint(FUDartPoint, FLDartPoint)
			modDartCalculations.GetChest(FChest, BChest)
			modDartCalculations.GetWaist(FWaist, BWaist)
			modDartCalculations.GetHip(FHip, BHip)

			modDartCalculations.CalcSheathSideBustDart(SideTop, SideBottom, FSideWaist, FArmDepth, SideDartCenter, SideDartPt)
			SideDartAngle = CalcAngle(FUDartPoint, SideTop, SideBottom)

			FArmDepth.Y = FArmDepth.Y + (BustAdj * 2) - modStructures.udtSetting.Armdrop

			' Unlike HalterSheathFront, the neck, shoulder and armhole points are computed here
			' directly, not read from the neckline globals.
			modArmholeCalculations.CalcFrontShoulderPt(NeckPt, ShoulderPt)
			modArmholeCalculations.CalcFrontArmhole(FArmDepth, UarmMid, ArmscyeTop, LArmMid, ArmscyeBottom)

			' Each point is passed with its own distance from FUDartPoint and SideDartAngle, so it
			' is swung about the apex and keeps its distance; the first call writes its result
			' into ArmscyeBottom and leaves ArmscyeTop as the other dart leg.
			LegLength = LINELENGTH(FUDartPoint, ArmscyeTop)
			LinePt(FUDartPoint, ArmscyeTop, LegLength, SideDartAngle, ArmscyeBottom)
			LegLength = LINELENGTH(FUDartPoint, LArmMid)
			LinePt(FUDartPoint, LArmMid, LegLength, SideDartAngle, LArmMid)
			LegLength = LINELENGTH(FUDartPoint, FArmDepth)
			LinePt(FUDartPoint, FArmDepth, LegLength, SideDartAngle, FArmDepth)

			' For FDarts 6 and 7 both armhole dart legs become the swung point, and the shoulder,
			' upper armhole and (unless FNeckline is 4) neck points are swung as well.
			Select Case modStructures.udtStyle.FDarts
				Case 6, 7
					ArmscyeTop.X = ArmscyeBottom.X
					ArmscyeTop.Y = ArmscyeBottom.Y

					LegLength = LINELENGTH(FUDartPoint, UarmMid)
					LinePt(FUDartPoint, UarmMid, LegLength, SideDartAngle, UarmMid)
					LegLength = LINELENGTH(FUDartPoint, ShoulderPt)
					LinePt(FUDartPoint, ShoulderPt, LegLength, SideDartAngle, ShoulderPt)

					If modStructures.udtStyle.FNeckline <> 4 Then
						LegLength = LINELENGTH(FUDartPoint, NeckPt)
						LinePt(FUDartPoint, NeckPt, LegLength, SideDartAngle, NeckPt)
					End If
			End Select

			modNecklines.DrawNecklineFront(SideDartAngle, FrontFinLength, BustAdj, _
									   100, modLayerConstants.colUFront)

			modDartCalculations.DrawBustPt()
			Locate(NeckPt, ShoulderPt, 1.5, ShoulderPt)
			AddLineBP(NeckPt, ShoulderPt)
			Locate(FArmDepth, FSideWaist, 0.5, FArmDepth)
			FArmDepth.X = FArmDepth.X + 0.5

			' FDarts 5 places a dart into the armhole: its upper leg is where the
			' apex-to-ArmscyeTop line meets the armhole arc, and the lower leg is set to the same
			' distance from the apex.
			Select Case modStructures.udtStyle.FDarts
				Case 5
					dpP1.X = FArmDepth.X + 0.25
					dpP1.Y = FArmDepth.Y + 0.15

					FindArcInt(FUDartPoint, ArmscyeTop, _
								 FArmDepth, dpP1, ShoulderPt, _
								 ArmscyeTop, P0, lReturnVal)
					' The found intersection is moved along the dart line using a distance of -1
					' before the leg length is taken from it.
					Locate(ArmscyeTop, FUDartPoint, -1, ArmscyeTop)

					' Measuring ArmscyeBottom off at the same length as ArmscyeTop makes both dart
					' legs equal before TrueDartEnd adjusts the dart end point.
					LegLength = LINELENGTH(FUDartPoint, ArmscyeTop)
					Locate(FUDartPoint, ArmscyeBottom, LegLength, ArmscyeBottom)

					modDartCalculations.TrueDartEnd(ArmscyeTop, ArmscyeBottom, FArmDepth, FUDartPoint, DartPt)
					DrawDartLeg(ArmscyeTop, DartPt)
					DrawDartLeg(ArmscyeBottom, DartPt)
					' The upper armhole arc runs from the shoulder to the dart's upper leg through
					' a point 0.125 left of and 0.75 below the shoulder.
					dpP1.X = ShoulderPt.X - 0.125
					dpP1.Y = ShoulderPt.Y - 0.75
					AddArcBP(ShoulderPt, dpP1, ArmscyeTop)

					dpP1.X = FArmDepth.X + 0.25
					dpP1.Y = FArmDepth.Y + 0.2
					AddArcBP(FArmDepth, dpP1, ArmscyeBottom)

				Case Else
					dpP1.X = FArmDepth.X + 0.25
					dpP1.Y = FArmDepth.Y + 0.1
					AddArcBP(FArmDepth, dpP1, ShoulderPt)

			End Select

			' WaistFit 2 sets the side waist straight below the armhole depth, giving a vertical
			' side seam.
			If modStructures.udtStyle.WaistFit = 2 Then
				FSideWaist.X = FArmDepth.X
			End If
			AddLineBP(FArmDepth, FSideWaist)
			' Stored for the back routines, which use this length to place their armhole depth
			' from the back side waist.
			gdFSideseamLength = LINELENGTH(FArmDepth, FSideWaist)

			If modStructures.udtStyle.NumFTorsoDarts > 0 Then
				modSheathWaistDarts.SheathFrontWaistDarts()
			End If

			If giGarmentType <> 5 Then
				modSheathSkirts.DrawSheathFrontSkirt(FSideWaist, FHip, iLayerNum, colLayerColor)
			End If
			If giGarmentType <> 5 And modStructures.udtSetting.SeamAll > 0 Then
				AddSeams(100, modLayerConstants.colUFront, True)
			End If


			' The back is drawn before the front label here; the back routines never write
			' ShoulderPt or FArmDepth, so the label position below is the same either way.
			Select Case modStructures.udtStyle.BDarts
				Case 5
					HalterSheathShoulderPrincessBack()
				Case Else

					Select Case modStructures.udtStyle.BNeckline
						Case 2
							HalterSheathScoopBack()
						Case Else
							HalterSheathBack()
					End Select
			End Select
			dpP0.X = ShoulderPt.X + 2
			dpP0.Y = FArmDepth.Y - 2
			gsPieceName = "Front"
			DrawStyleText(dpP0, 100)
			Exit Sub

		Catch excError As Exception
			Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod.Name
			GeneralError(sProcName, excError)
			Exit Sub
		End Try
	End Sub

	''' <summary>
	''' Draws the front for styles whose side waist and skirt are set by swinging about the bust
	''' apex by the negative side dart angle, then draws the back and the front label.
	''' </summary>
	Friend Sub HalterSheathWaistFront()
		Try

			GetLayer(iLayerNum, colLayerColor, 1)

			modCalcSkirtLengths.GetSkirtFinLength(FrontFinLength, BackFinLength, SideFrontFinLength, SideBackFinLength)
			modDartCalculations.BustCupAdjustment(BustAdj)
			modDartCalculations.GetFrontDartPoint(FUDartPoint, FLDartPoint)
			modDartCalculations.GetChest(FChest, BChest)

			modDartCalculations.GetWaist(FWaist, BWaist)
			modDartCalculations.GetHip(FHip, BHip)

			modDartCalculations.CalcSheathSideBustDart(SideTop, SideBottom, FSideWaist, FArmDepth, SideDartCenter, SideDartPt)
			SideDartAngle = CalcAngle(FUDartPoint, SideTop, SideBottom)

			' Depth is used only for the label height at the end of this routine.
			Depth = (modStructures.udtMeas.Cf / 3) * 2
			modNecklines.DrawNecklineFront(SideDartAngle, FrontFinLength, BustAdj, 100, modLayerConstants.colUFront)

			NeckPt.X = modLIBGlobals.gdpFNeckPt.X
			NeckPt.Y = modLIBGlobals.gdpFNeckPt.Y
			ShoulderPt.X = modLIBGlobals.gdpFShldPt.X
			ShoulderPt.Y = modLIBGlobals.gdpFShldPt.Y

			modDartCalculations.DrawBustPt()
			Locate(NeckPt, ShoulderPt, 1.5, ShoulderPt)
			AddLineBP(NeckPt, ShoulderPt)
			Locate(FArmDepth, FSideWaist, 0.5, FArmDepth)
			FArmDepth.X = FArmDepth.X + 0.5
			dpP1.X = FArmDepth.X + 0.25
			dpP1.Y = FArmDepth.Y + 0.1
			AddArcBP(FArmDepth, dpP1, ShoulderPt)

			' WaistFit 1 aims the side waist at X = -(FHip - 0.75), e.g. FHip 10 gives -9.25;
			' WaistFit 2 aims it below the armhole depth. Any other value leaves dpP1 as the
			' armhole arc point set just above.
			Select Case modStructures.udtStyle.WaistFit
				Case 1
					dpP1.X = -(FHip - 0.75)
					dpP1.Y = 0
				Case 2
					dpP1.X = FArmDepth.X
					dpP1.Y = 0
			End Select

			LegLength = LINELENGTH(dpP1, FUDartPoint)
			' The target is swung about FUDartPoint by -SideDartAngle at its own distance from the
			' apex, and the result becomes FSideWaist.
			LinePt(FUDartPoint, dpP1, LegLength, -SideDartAngle, FSideWaist)
			AddLineBP(FArmDepth, FSideWaist)
			DrawDiamondMarking(FSideWaist)
			' Front side seam length saved for the back routines.
			gdFSideseamLength = LINELENGTH(FArmDepth, FSideWaist)

			' HemlineSweep 2 uses the flared skirt routine, which is called without the
			' giGarmentType test that guards the straight skirt.
			If modStructures.udtStyle.HemlineSweep = 2 Then
				If modStructures.udtStyle.NumFTorsoDarts > 0 Then
					modSheathWaistDarts.SheathFrontDartsForWaist(SideDartAngle)
				End If
				modSheathSkirts.SheathFlaredSkirtForWaist(FUDartPoint, SideDartAngle, _
													  FSideWaist, FHip)
			Else
				If modStructures.udtStyle.NumFTorsoDarts > 0 Then
					modSheathWaistDarts.SheathFrontDartsForWaist(SideDartAngle)
				End If

				If giGarmentType <> 5 Then
					modSheathSkirts.SheathStraightSkirtForWaist(FUDartPoint, SideDartAngle, _
															FSideWaist)
				End If

			End If

			If giGarmentType <> 5 And modStructures.udtSetting.SeamAll > 0 Then
				AddSeams(100, modLayerConstants.colUFront, True)
			End If

			Select Case modStructures.udtStyle.BDarts
				Case 5
					HalterSheathShoulderPrincessBack()

				Case Else
					Select Case modStructures.udtStyle.BNeckline
						Case 2
							HalterSheathScoopBack()

						Case Else
							HalterSheathBack()

					End Select

			End Select

			' Label Y is Depth + 2, e.g. Cf 24 puts it at 18.
			dpP0.X = ShoulderPt.X + 2
			dpP0.Y = Depth + 2
			gsPieceName = "Front"
			DrawStyleText(dpP0, 100)

			Exit Sub

		Catch excError As Exception
			Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod.Name
			GeneralError(sProcName, excError)
			Exit Sub
		End Try
	End Sub
	''' <summary>
	''' Draws the plain back with center back at X = -gdBodyWidth and waist at Y = 0, then moves the
	''' piece aside and records the offset. It has no error handler, so exceptions reach the front
	''' routine that called it.
	''' </summary>
	Friend Sub HalterSheathBack()
		modCalcSkirtLengths.GetSkirtFinLength(FrontFinLength, BackFinLength, SideFrontFinLength, SideBackFinLength)
		GetExtensions(FExtension, BExtension)
		modDartCalculations.GetChest(FChest, BChest)
		modDartCalculations.GetWaist(FWaist, BWaist)
		modDartCalculations.GetHip(FHip, BHip)

		Depth = (udtMeas.Cf / 3) * 2
		' Armhole depth X is BChest - 0.5 in from center back; e.g. gdBodyWidth 20 and BChest 9
		' give -(20 - 8.5) = -11.5.
		BArmDepth.X = -(gdBodyWidth - (BChest - 0.5))
		BArmDepth.Y = Depth + 1 - modStructures.udtSetting.Armdrop

		' Side waist X is BHip - 0.75 in from center back, mirroring the front's FHip - 0.75.
		BSideWaist.X = -(gdBodyWidth - (BHip - 0.75))
		BSideWaist.Y = 0

		' BArmDepth is recomputed from the side waist using the front side seam length as the
		' distance, so the front must have stored gdFSideseamLength first.
		Locate(BSideWaist, BArmDepth, gdFSideseamLength, BArmDepth)

		' The center back top point uses the armhole depth Y found by Locate above, so it cannot
		' be set before that call.
		CbNeckPt.X = -gdBodyWidth
		CbNeckPt.Y = BArmDepth.Y

		GetLayer(iLayerNum, colLayerColor, 2)
		modNecklineClosuresBack.DrawAlternateCenterBack(CbNeckPt, BackFinLength, BExtension, _
													104, modLayerConstants.colUBack)

		' The top edge runs level from the armhole depth to center back.
		dpP1.X = -gdBodyWidth
		dpP1.Y = BArmDepth.Y
		AddLineBP(BArmDepth, dpP1)
		' The armhole depth is also published in gdpBArmDepth for use outside this module.
		gdpBArmDepth.X = BArmDepth.X
		gdpBArmDepth.Y = BArmDepth.Y

		modSheathSideseams.DrawSheathBackSideseam(BArmDepth, BSideWaist)

		If modStructures.udtStyle.NumBTorsoDarts > 0 Then
			modSheathWaistDarts.SheathBackWaistDarts()
		End If


		If giGarmentType <> 5 Then
			modSheathSkirts.DrawSheathBackSkirt(BSideWaist, BHip, iLayerNum, colLayerColor)
		End If

		dpP0.X = -(gdBodyWidth - 1)
		dpP0.Y = BArmDepth.Y - 1
		gsPieceName = "Back"
		DrawText(dpP0, 104)

		If giGarmentType <> 5 And modStructures.udtSetting.SeamAll > 0 Then
			AddSeams(104, modLayerConstants.colUBack, True)
		End If

		' SeparatePieces moves layer 104 by the offset from GetSeparatePiecesBackOffset, and the X
		' shift is kept in gdBackXOffset.
		GetSeparatePiecesBackOffset(dpP0)
		SeparatePieces(104, dpP0)
		gdBackXOffset = dpP0.X

	End Sub
	''' <summary>
	''' Same as HalterSheathBack except the top edge is a curve from a low center back point up to
	''' the armhole depth.
	''' </summary>
	Friend Sub HalterSheathScoopBack()
		modCalcSkirtLengths.GetSkirtFinLength(FrontFinLength, BackFinLength, SideFrontFinLength, SideBackFinLength)
		GetExtensions(FExtension, BExtension)
		modDartCalculations.GetChest(FChest, BChest)
		modDartCalculations.GetWaist(FWaist, BWaist)
		modDartCalculations.GetHip(FHip, BHip)

		Depth = (udtMeas.Cf / 3) * 2
		BArmDepth.X = -(gdBodyWidth - (BChest - 0.5))
		BArmDepth.Y = Depth + 1 - modStructures.udtSetting.Armdrop

		BSideWaist.X = -(gdBodyWidth - (BHip - 0.75))
		BSideWaist.Y = 0

		Locate(BSideWaist, BArmDepth, gdFSideseamLength, BArmDepth)

		CbNeckPt.X = -gdBodyWidth
		' Center back starts only 2 above the waist, and the arc through a point 0.25 right of it
		' rises to the armhole depth.
		CbNeckPt.Y = 2

		GetLayer(iLayerNum, colLayerColor, 2)
		modNecklineClosuresBack.DrawAlternateCenterBack(CbNeckPt, BackFinLength, BExtension, _
													104, modLayerConstants.colUBack)
		dpP1.X = CbNeckPt.X + 0.25
		dpP1.Y = CbNeckPt.Y
		AddArcBP(CbNeckPt, dpP1, BArmDepth)

		modSheathSideseams.DrawSheathBackSideseam(BArmDepth, BSideWaist)

		If modStructures.udtStyle.NumBTorsoDarts > 0 Then
			modSheathWaistDarts.SheathBackWaistDarts()
		End If

		If giGarmentType <> 5 Then
			modSheathSkirts.DrawSheathBackSkirt(BSideWaist, BHip, iLayerNum, colLayerColor)
		End If

		dpP0.X = -(gdBodyWidth - 1)
		' Label goes 1 below the center back point, i.e. at Y = 1.
		dpP0.Y = CbNeckPt.Y - 1
		gsPieceName = "Back"
		DrawText(dpP0, 104)

		If giGarmentType <> 5 And modStructures.udtSetting.SeamAll > 0 Then
			AddSeams(104, modLayerConstants.colUBack, True)
		End If

		GetSeparatePiecesBackOffset(dpP0)
		SeparatePieces(104, dpP0)
		gdBackXOffset = dpP0.X
	End Sub

	''' <summary>
	''' Draws the tie as a tall triangle on layer 140: a base 1.5 wide at Y = 0 and two sides
	''' meeting at (0.75, 20).
	''' </summary>
	Friend Sub HalterTie()
		gActiveCAD.SetLayer(-1, 140)
		gActiveCAD.SetColor(-1, modLayerConstants.colStraps2)
		dpP0.X = 0
		dpP0.Y = 0
		dpP1.X = 1.5
		dpP1.Y = 0
		AddLineBP(dpP0, dpP1)
		' Last fetches the handle of the base line just added; only that entity is marked with 3
		' copies.
		bReturnVal = gActiveCAD.Last(glEHandle0)
		If bReturnVal Then
			SetNumCopiesXData(glEHandle0, 3)
		End If

		dpP0.X = 0
		dpP0.Y = 0
		dpP1.X = 0.75
		dpP1.Y = 20
		AddLineBP(dpP0, dpP1)
		dpP0.X = 0.75
		dpP0.Y = 20
		dpP1.X = 1.5
		dpP1.Y = 0
		AddLineBP(dpP0, dpP1)

		If modStructures.udtSetting.SeamAll > 0 Then
			AddSeams(140, modLayerConstants.colStraps2, True)
		End If
		dpP0.X = 0.25
		dpP0.Y = 7
		gsPieceName = "Tie"
		DrawText(dpP0, 140)
		' The tie is shifted 7 in X from where it was drawn.
		dpP0.X = 7
		dpP0.Y = 0
		SeparatePieces(140, dpP0)
	End Sub

	''' <summary>
	''' Draws the gathered front: no bust dart is drawn, the side seam is angled by dAngle, and the
	''' hem reaches down to the finished length. It then draws the gathered back and the front
	''' label.
	''' </summary>
	Friend Sub HalterSheathGathersFront()
		Try

			GetLayer(iLayerNum, colLayerColor, 1)

			modCalcSkirtLengths.GetSkirtFinLength(FrontFinLength, BackFinLength, SideFrontFinLength, SideBackFinLength)
			modDartCalculations.BustCupAdjustment(BustAdj)
			modDartCalculations.GetFrontDartPoint(FUDartPoint, FLDartPoint)
			modDartCalculations.GetChest(FChest, BChest)
			modDartCalculations.GetWaist(FWaist, BWaist)
			modDartCalculations.GetHip(FHip, BHip)

			modDartCalculations.CalcSheathSideBustDart(SideTop, SideBottom, FSideWaist, FArmDepth, SideDartCenter, SideDartPt)
			SideDartAngle = CalcAngle(FUDartPoint, SideTop, SideBottom)
			' The neckline is drawn with a zero dart angle instead of SideDartAngle.
			modNecklines.DrawNecklineFront(0, FrontFinLength, BustAdj, 100, modLayerConstants.colUFront)

			NeckPt.X = modLIBGlobals.gdpFNeckPt.X
			NeckPt.Y = modLIBGlobals.gdpFNeckPt.Y
			ShoulderPt.X = modLIBGlobals.gdpFShldPt.X
			ShoulderPt.Y = modLIBGlobals.gdpFShldPt.Y

			modDartCalculations.DrawBustPt()
			Locate(NeckPt, ShoulderPt, 1.5, ShoulderPt)
			AddLineBP(NeckPt, ShoulderPt)
			Locate(FArmDepth, FSideWaist, 0.5, FArmDepth)
			FArmDepth.X = FArmDepth.X + 0.5


			dpP1.X = FArmDepth.X + 0.25
			dpP1.Y = FArmDepth.Y + 0.1
			AddArcBP(FArmDepth, dpP1, ShoulderPt)


			' Garment type 3 flares the side by the bust dart angle; other types convert the
			' HemFlare setting, spread over a line the length of Cf, into an angle.
			Select Case giGarmentType
				Case 3
					dAngle = SideDartAngle
				Case Else
					dpP0.X = 0
					dpP0.Y = 0
					dpP1.X = 0
					dpP1.Y = udtMeas.Cf
					dAngle = INCHtoRAD(dpP0, dpP1, udtSetting.HemFlare)
			End Select


			dpP1.X = FArmDepth.X
			dpP1.Y = 0
			LegLength = LINELENGTH(dpP1, FUDartPoint)
			' P0 is the side waist as it would sit with the dart swung out; the side seam length
			' is measured to it, not to the drawn side waist.
			LinePt(FUDartPoint, dpP1, LegLength, -SideDartAngle, P0)
			gdFSideseamLength = LINELENGTH(FArmDepth, P0)

			' The drawn side waist is swung by -dAngle instead, so the flare differs from the dart
			' angle unless giGarmentType is 3.
			LinePt(FUDartPoint, dpP1, LegLength, -dAngle, FSideWaist)
			' The hem point is measured along the side line; for example, a seam length of 8 and
			' FrontFinLength -22 (the hem at Y = -22, below the Y = 0 waist) put it 30 from the
			' armhole depth.
			Locate(FArmDepth, FSideWaist, gdFSideseamLength - FrontFinLength, FSideHem)
			AddLineBP(FArmDepth, FSideHem)

			' Types 3 and 5 close the hem with a simple arc from center front; other types use
			' DrawHemlineCurve and record its length.
			Select Case giGarmentType
				Case 3, 5
					dpP0.X = 0
					dpP0.Y = FrontFinLength
					dpP1.X = -0.25
					dpP1.Y = FrontFinLength

					AddArcBP(dpP0, dpP1, FSideHem)

				Case Else

					dpP0.X = 0

					dpP0.Y = FrontFinLength
					dpP1.X = -0.25
					dpP1.Y = FrontFinLength
					DrawHemlineCurve(dpP0, dpP1, FSideHem)

					' The front hem length is the arc length plus gdFHemlineExt.
					gdFHemline = LENGTHOFARC(dpP0, dpP1, FSideHem) + gdFHemlineExt

					If modStructures.udtSetting.SeamAll > 0 Then
						modDrawHemAllowances.DrawSheathFlaredFrontHemline(FArmDepth, FSideHem, FrontFinLength)
					End If
			End Select

			If giGarmentType <> 5 And modStructures.udtSetting.SeamAll > 0 Then
				AddSeams(100, modLayerConstants.colUFront, True)
			End If
			' The back is drawn first because it sets Depth, which the label position below uses.
			HalterSheathGathersBack()
			dpP0.X = ShoulderPt.X + 2
			dpP0.Y = Depth + 2
			gsPieceName = "Front"
			DrawStyleText(dpP0, 100)

		Catch excError As Exception
			Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod.Name
			GeneralError(sProcName, excError)
			Exit Sub
		End Try
	End Sub
	''' <summary>
	''' Draws the gathered back with center back at X = -gdBodyWidth and the armhole depth kept in
	''' gdpBArmDepth, mirroring the gathered front.
	''' </summary>
	Friend Sub HalterSheathGathersBack()
		GetLayer(iLayerNum, colLayerColor, 2)

		modCalcSkirtLengths.GetSkirtFinLength(FrontFinLength, BackFinLength, SideFrontFinLength, SideBackFinLength)
		modDartCalculations.GetChest(FChest, BChest)
		modDartCalculations.GetWaist(FWaist, BWaist)
		modDartCalculations.GetHip(FHip, BHip)
		BWDart = modSheathWaistDarts.GetBackDartWidth(BWaist, BHip)

		Depth = (udtMeas.Cf / 3) * 2
		' Unlike the other backs, the armhole depth here is a full BChest from center back at Y =
		' Depth, with no arm drop.
		gdpBArmDepth.X = -(gdBodyWidth - BChest)
		gdpBArmDepth.Y = Depth

		BSideWaist.X = -(gdBodyWidth - (BHip - 0.75))
		BSideWaist.Y = 0

		dpP0.X = 0
		dpP0.Y = 0
		dpP1.X = 0
		dpP1.Y = udtMeas.Cf
		' Type 3 uses a fixed 6 in place of HemFlare, while the front uses the dart angle for that
		' type.
		Select Case giGarmentType
			Case 3
				dAngle = INCHtoRAD(dpP0, dpP1, 6)
			Case Else
				dAngle = INCHtoRAD(dpP0, dpP1, udtSetting.HemFlare)
		End Select

		CbNeckPt.X = -gdBodyWidth
		CbNeckPt.Y = gdpBArmDepth.Y
		GetExtensions(FExtension, BExtension)
		modNecklineClosuresBack.DrawAlternateCenterBack(CbNeckPt, BackFinLength, BExtension, _
													104, modLayerConstants.colUBack)
		dpP0.X = -gdBodyWidth
		dpP0.Y = gdpBArmDepth.Y
		AddLineBP(dpP0, gdpBArmDepth)

		' This replaces the hip-based side waist set above with a point straight below the armhole
		' depth, which is then swung by +dAngle, opposite to the front's -dAngle.
		BSideWaist.X = gdpBArmDepth.X
		BSideWaist.Y = 0
		LegLength = LINELENGTH(gdpBArmDepth, BSideWaist)
		LinePt(gdpBArmDepth, BSideWaist, LegLength, dAngle, BSideWaist)
		' The back hem point uses the front values gdFSideseamLength and FrontFinLength, so it
		' lands at the same distance as the front side hem.
		Locate(gdpBArmDepth, BSideWaist, gdFSideseamLength - FrontFinLength, BSideHem)
		AddLineBP(gdpBArmDepth, BSideHem)

		' The back hem also sits at Y = FrontFinLength; types 3 and 5 close it with a simple arc,
		' other types record its length in gdBHemline.
		Select Case giGarmentType
			Case 3, 5
				dpP0.X = -gdBodyWidth
				dpP0.Y = FrontFinLength
				dpP1.X = -gdBodyWidth + 0.25
				dpP1.Y = FrontFinLength

				AddArcBP(dpP0, dpP1, BSideHem)

			Case Else
				dpP0.X = -gdBodyWidth
				dpP0.Y = FrontFinLength
				dpP1.X = -gdBodyWidth + 0.25
				dpP1.Y = FrontFinLength
				DrawHemlineCurve(dpP0, dpP1, BSideHem)

				gdBHemline = LENGTHOFARC(dpP0, dpP1, BSideHem) + gdBHemlineExt

				If modStructures.udtSetting.SeamAll > 0 Then
					modDrawHemAllowances.DrawSheathFlaredBackHemline(gdpBArmDepth, BSideHem, BackFinLength)
				End If
		End Select
		If giGarmentType <> 5 And modStructures.udtSetting.SeamAll > 0 Then
			AddSeams(104, modLayerConstants.colUBack, True)
		End If

		' The label sits 3 in from center back and 2 below the armhole depth.
		dpP0.X = -(gdBodyWidth - 3)
		dpP0.Y = gdpBArmDepth.Y - 2
		gsPieceName = "Back"
		DrawText(dpP0, 104)

		GetSeparatePiecesBackOffset(dpP0)
		SeparatePieces(104, dpP0)
	End Sub

	''' <summary>
	''' Draws a front split by a seam from the armhole through the bust apex to the waist: the
	''' center front piece, then a side front piece on a second layer, then the back.
	''' </summary>
	Friend Sub HalterSheathArmscyePrincessFront()
		Try

			GetLayer(iLayerNum, colLayerColor, 1)

			modCalcSkirtLengths.GetSkirtFinLength(FrontFinLength, BackFinLength, SideFrontFinLength, SideBackFinLength)
			modDartCalculations.BustCupAdjustment(BustAdj)
			modDartCalculations.GetFrontDartPoint(FUDartPoint, FLDartPoint)
			modDartCalculations.GetChest(FChest, BChest)
			modDartCalculations.GetWaist(FWaist, BWaist)
			modDartCalculations.GetHip(FHip, BHip)

			Depth = (udtMeas.Cf / 3) * 2
			' This spreads the front waist excess over the darts; with no torso darts the width is
			' 0, as in GetFrontDartWidth. Example: FHip 10, FWaist 7.25 and 2 darts give (10 - 0.75 - 7.25) / 2 = 1.0,
			' placed 0.5 either side of FUDartPoint below.
			If udtStyle.NumFTorsoDarts > 0 Then
				FWDart = (FHip - 0.75 - FWaist) / udtStyle.NumFTorsoDarts
			Else
				FWDart = 0
			End If

			modDartCalculations.CalcSheathSideBustDart(SideTop, SideBottom, FSideWaist, FArmDepth, SideDartCenter, SideDartPt)
			SideDartAngle = CalcAngle(FUDartPoint, SideTop, SideBottom)

			' Here the armhole depth takes the bust adjustment without the arm drop subtraction
			' used in the other front routines.
			FArmDepth.Y = FArmDepth.Y + (BustAdj * 2)

			Depth = (udtMeas.Cf / 3) * 2
			modArmholeCalculations.CalcFrontShoulderPt(NeckPt, ShoulderPt)
			modArmholeCalculations.CalcFrontArmhole(FArmDepth, UarmMid, ArmscyeTop, LArmMid, ArmscyeBottom)

			LegLength = LINELENGTH(FUDartPoint, ArmscyeTop)
			LinePt(FUDartPoint, ArmscyeTop, LegLength, SideDartAngle, ArmscyeBottom)
			LegLength = LINELENGTH(FUDartPoint, LArmMid)
			LinePt(FUDartPoint, LArmMid, LegLength, SideDartAngle, LArmMid)
			LegLength = LINELENGTH(FUDartPoint, FArmDepth)
			LinePt(FUDartPoint, FArmDepth, LegLength, SideDartAngle, FArmDepth)

			' The waist dart legs lie half the dart width either side of the apex at Y = 0; with
			' FWDart 1.0 that is ±0.5.
			WaistRightDart.X = FUDartPoint.X + (FWDart / 2)
			WaistRightDart.Y = 0
			WaistLeftDart.X = FUDartPoint.X - (FWDart / 2)
			WaistLeftDart.Y = 0
			If modStructures.udtStyle.WaistFit = 2 Then
				FSideWaist.X = FArmDepth.X
			End If
			modNecklines.DrawNecklineFront(SideDartAngle, FrontFinLength, BustAdj, 100, modLayerConstants.colUFront)

			Locate(NeckPt, ShoulderPt, 1.5, ShoulderPt)
			AddLineBP(NeckPt, ShoulderPt)
			Locate(FArmDepth, FSideWaist, 0.5, FArmDepth)
			FArmDepth.X = FArmDepth.X + 0.5
			dpP1.X = FArmDepth.X + 0.25
			dpP1.Y = FArmDepth.Y + 0.15

			' The princess seam meets the armhole where the apex-to-ArmscyeTop line crosses the
			' armhole arc; ArmscyeBottom is then measured off at the same distance from the apex.
			FindArcInt(FUDartPoint, ArmscyeTop, _
						 FArmDepth, dpP1, ShoulderPt, _
						 ArmscyeTop, P0, lReturnVal)
			Locate(ArmscyeTop, FUDartPoint, -1, ArmscyeTop)

			LegLength = LINELENGTH(FUDartPoint, ArmscyeTop)
			Locate(FUDartPoint, ArmscyeBottom, LegLength, ArmscyeBottom)

			' Center front piece edges: the seam from the armhole to the apex, the upper armhole
			' arc, and the seam from the apex down to the right waist dart leg, which gets a
			' notch.
			AddLineBP(ArmscyeTop, FUDartPoint)
			dpP1.X = ShoulderPt.X - 0.125
			dpP1.Y = ShoulderPt.Y - 0.75
			AddArcBP(ShoulderPt, dpP1, ArmscyeTop)

			AddLineBP(WaistRightDart, FUDartPoint)
			dpP1.X = WaistRightDart.X + 0.25
			dpP1.Y = WaistRightDart.Y
			DrawNotch(WaistRightDart, dpP1)


			' Match markers go 2 from the apex along both center front seam lines.
			Locate(FUDartPoint, ArmscyeTop, 2, P0)
			Locate(FUDartPoint, WaistRightDart, 2, P1)
			FilledRectangleMarking(P0)
			FilledRectangleMarking(P1)

			' A waist line to center front is drawn only for type 3 when ULength is not 4, or type
			' 5 when ULength is 1.
			Select Case giGarmentType
				Case 3
					If modStructures.udtStyle.ULength <> 4 Then
						dpP0.X = 0
						dpP0.Y = WaistRightDart.Y
						AddLineBP(WaistRightDart, dpP0)
					End If
				Case 5
					If modStructures.udtStyle.ULength = 1 Then
						dpP0.X = 0
						dpP0.Y = WaistRightDart.Y
						AddLineBP(WaistRightDart, dpP0)
					End If
			End Select
			' The rest is drawn under layer index 7 for the side front piece.
			GetLayer(iLayerNum, colLayerColor, 7)

			dpP1.X = FArmDepth.X + 0.25
			dpP1.Y = FArmDepth.Y + 0.15

			AddArcBP(FArmDepth, dpP1, ArmscyeBottom)

			' On the side front, the seam lines stop 2 short of the apex, and an arc through a
			' point 1.75 along the waist leg joins them, so the piece has a rounded curve instead
			' of a point at the apex.
			Locate(FUDartPoint, ArmscyeBottom, 2, P0)
			Locate(FUDartPoint, WaistLeftDart, 2, P1)
			Locate(FUDartPoint, WaistLeftDart, 1.75, P2)

			FilledRectangleMarking(P0)
			FilledRectangleMarking(P1)

			AddLineBP(ArmscyeBottom, P0)
			AddLineBP(WaistLeftDart, P1)


			dpP1.X = WaistLeftDart.X - 0.25
			dpP1.Y = WaistLeftDart.Y
			DrawNotch(WaistLeftDart, dpP1)

			AddArcBP(P0, P2, P1)

			FilledRectangleMarking(P0)
			FilledRectangleMarking(P1)

			modSheathSideseams.DrawSheathFrontSideseam(FArmDepth, SideTop, SideBottom, FSideWaist)

			' Grainline runs down from the armhole depth to 3 above the finished length, 3 to the
			' right of the armhole depth.
			dpP0.X = FArmDepth.X + 3
			dpP0.Y = FArmDepth.Y
			dpP1.X = FArmDepth.X + 3
			dpP1.Y = FrontFinLength + 3
			DrawGrainline(dpP0, dpP1)

			If modStructures.udtStyle.NumFTorsoDarts > 0 Then
				modSheathWaistDarts.SheathFrontWaistDarts()
			End If

			If giGarmentType <> 5 Then
				' The princess skirt continues both waist dart legs and the side waist below Y =
				' 0.
				modSheathSkirts.DrawSheathPrincessFrontSkirt(FUDartPoint, WaistRightDart, WaistLeftDart, FSideWaist, FHip)
			End If

			dpP0.X = -3
			dpP0.Y = FArmDepth.Y + 2
			gsPieceName = "Front"
			DrawStyleText(dpP0, 100)

			' The Side Front label and its allowances use layer 102, which is then moved by the
			' front offset so it no longer overlaps the front.
			dpP0.X = FArmDepth.X + 4
			dpP0.Y = FArmDepth.Y - 1
			gsPieceName = "Side Front"
			DrawText(dpP0, 102)

			If giGarmentType <> 5 And modStructures.udtSetting.SeamAll > 0 Then
				AddSeams(100, modLayerConstants.colUFront, True)
			End If
			If giGarmentType <> 5 And modStructures.udtSetting.SeamAll > 0 Then
				AddSeams(102, modLayerConstants.colUSFront, True)
			End If

			GetSeparatePiecesFrontOffset(dpP0)
			SeparatePieces(102, dpP0)


			Select Case modStructures.udtStyle.BDarts
				Case 5
					HalterSheathShoulderPrincessBack()
				Case Else

					Select Case modStructures.udtStyle.BNeckline
						Case 2
							HalterSheathScoopBack()
						Case Else
							HalterSheathBack()
					End Select
			End Select
			Exit Sub

		Catch excError As Exception
			Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod.Name
			GeneralError(sProcName, excError)
			Exit Sub
		End Try
	End Sub

	''' <summary>
	''' Draws a back split by a seam from the top edge through the back dart point to the waist, as
	''' a center back piece on layer 104 and a side back on layer 105, and moves both apart.
	''' </summary>
	Friend Sub HalterSheathShoulderPrincessBack()
		GetLayer(iLayerNum, colLayerColor, 2)

		modCalcSkirtLengths.GetSkirtFinLength(FrontFinLength, BackFinLength, SideFrontFinLength, SideBackFinLength)
		modDartCalculations.GetChest(FChest, BChest)
		modDartCalculations.GetWaist(FWaist, BWaist)
		modDartCalculations.GetHip(FHip, BHip)
		GetExtensions(FExtension, BExtension)
		modDartCalculations.GetBackDartPoint(BUDartPoint, BLDartPoint)
		BWDart = modSheathWaistDarts.GetBackDartWidth(BWaist, BHip)
		Depth = (udtMeas.Cf / 3) * 2

		' The armhole depth starts a full BChest from center back at Depth, then Locate places it
		' from the side waist using the front side seam length.
		BArmDepth.X = -(gdBodyWidth - BChest)
		BArmDepth.Y = Depth
		BSideWaist.X = -(gdBodyWidth - (BHip - 0.75))
		BSideWaist.Y = 0

		Locate(BSideWaist, BArmDepth, gdFSideseamLength, BArmDepth)

		' Dart legs are set from the apex X before the apex is lifted, and they use only that X,
		' so lifting it below does not move them.
		WaistLeftDart.X = BUDartPoint.X - (BWDart / 2)
		WaistLeftDart.Y = 0
		WaistRightDart.X = BUDartPoint.X + (BWDart / 2)
		WaistRightDart.Y = 0
		' The apex is raised to the armhole depth level, so the princess seam runs from the top
		' edge straight to the waist dart.
		BUDartPoint.Y = BArmDepth.Y

		CbNeckPt.X = -gdBodyWidth
		CbNeckPt.Y = BArmDepth.Y


		modNecklineClosuresBack.DrawAlternateCenterBack(CbNeckPt, BackFinLength, BExtension, _
													104, modLayerConstants.colUBack)

		dpP1.X = -gdBodyWidth
		dpP1.Y = BArmDepth.Y
		' Center back piece edges: the top edge from center back to the apex, the seam to the left
		' dart leg, and its notch.
		AddLineBP(dpP1, BUDartPoint)

		AddLineBP(BUDartPoint, WaistLeftDart)
		dpP0.X = WaistLeftDart.X - 0.25
		dpP0.Y = WaistLeftDart.Y
		DrawNotch(WaistLeftDart, dpP0)


		' The waist line to center back follows the same type 3 and type 5 ULength rules as the
		' princess front.
		Select Case giGarmentType
			Case 3
				If modStructures.udtStyle.ULength <> 4 Then
					dpP0.X = -gdBodyWidth
					dpP0.Y = WaistRightDart.Y
					AddLineBP(WaistLeftDart, dpP0)
				End If
			Case 5
				If modStructures.udtStyle.ULength = 1 Then
					dpP0.X = -gdBodyWidth
					dpP0.Y = WaistLeftDart.Y
					AddLineBP(WaistLeftDart, dpP0)
				End If

		End Select


		' Layer index 8 holds the side back: top edge, seam to the right dart leg, notch, and side
		' seam (vertical when WaistFit is 2).
		GetLayer(iLayerNum, colLayerColor, 8)
		AddLineBP(BArmDepth, BUDartPoint)
		AddLineBP(BUDartPoint, WaistRightDart)
		dpP0.X = WaistRightDart.X + 0.25
		dpP0.Y = WaistRightDart.Y

		DrawNotch(WaistRightDart, dpP0)
		If modStructures.udtStyle.WaistFit = 2 Then
			BSideWaist.X = BArmDepth.X
		End If
		AddLineBP(BArmDepth, BSideWaist)
		' Only the Y of gdpBArmDepth is updated here; its X keeps whatever an earlier routine
		' stored.
		gdpBArmDepth.Y = BArmDepth.Y

		dpP0.X = BArmDepth.X - 3
		dpP0.Y = BArmDepth.Y - 2
		dpP1.X = BArmDepth.X - 3
		dpP1.Y = FrontFinLength + 3
		DrawGrainline(dpP0, dpP1)


		If modStructures.udtStyle.NumBTorsoDarts > 0 Then
			modSheathWaistDarts.SheathBackWaistDarts()
		End If

		If giGarmentType <> 5 Then
			modSheathSkirts.DrawSheathPrincessBackSkirt(BUDartPoint, WaistRightDart, WaistLeftDart, _
													BSideWaist, BHip)
		End If

		dpP0.X = -(gdBodyWidth - 1)
		dpP0.Y = BArmDepth.Y - 2
		gsPieceName = "Back"
		DrawText(dpP0, 104)

		dpP0.X = BUDartPoint.X + 2
		dpP0.Y = BUDartPoint.Y - 2
		gsPieceName = "Side Back"
		DrawText(dpP0, 105)

		If giGarmentType <> 5 And modStructures.udtSetting.SeamAll > 0 Then
			AddSeams(104, modLayerConstants.colUBack, True)
		End If

		If giGarmentType <> 5 And modStructures.udtSetting.SeamAll > 0 Then
			AddSeams(105, modLayerConstants.colUSBack, True)
		End If

		' The side back is moved by the back offset and that X is saved in gdSideBackXOffset; the
		' back is then moved 5 less in X, and that X is saved in gdBackXOffset.
		GetSeparatePiecesBackOffset(dpP0)
		SeparatePieces(105, dpP0)
		gdSideBackXOffset = dpP0.X

		dpP0.X = dpP0.X - 5
		SeparatePieces(104, dpP0)

		gdBackXOffset = dpP0.X
	End Sub
End Module
