''' <summary>
''' Draws the lining and facing pattern pieces for a princess-seamed jacket whose dolman or kimono
''' sleeve is cut in one with the bodice. The lines, arcs, notches, labels and seams go to
''' gActiveCAD on numbered layers. Each front routine draws the front facing on layer 129 and the
''' lining front on layer 177, then calls its matching back routine. That back routine draws the
''' back facing on layer 178 and the lining back on layer 139. The back routines size their shoulder
''' and sleeve with gdFShLth, which the front routines set, so they are reached through the front.
''' The module-level points are shared by every routine, so each one overwrites what the previous
''' one left.
''' </summary>
Module modJacketDolmanLinings
	''' <summary>
	''' Extra length added to the overarm beyond the sleeve and shoulder lengths: 2 for garment
	''' types 13 and 14, otherwise 4.
	''' </summary>
	Private dSleeveCapHeight As Double
	''' <summary>
	''' Half of the front shoulder length; the back facing's shoulder edge stops this far from the
	''' neck.
	''' </summary>
	Private dFacingWidth As Double
	''' <summary>
	''' Lower edge of the back facing: the top point lies on the shoulder, the bottom point on the
	''' center back line at X = -gdBodyWidth, and the mid point 0.25 in from the bottom point at the
	''' same height.
	''' </summary>
	Private FacingTopPt As modStructures.Point2d
	Private FacingMidPt As modStructures.Point2d
	Private FacingBotPt As modStructures.Point2d

	''' <summary>
	''' Filled by GetSkirtFinLength; FrontFinLength also sets where the front grainline ends.
	''' </summary>
	Private FrontFinLength As Double
	Private BackFinLength As Double
	Private SideFrontFinLength As Double
	Private SideBackFinLength As Double

	Private BArmDepth As modStructures.Point2d
	Private FLDartPoint As modStructures.Point2d

	Private ShoulderLeft As modStructures.Point2d
	Private ShoulderRight As modStructures.Point2d
	Private NeckPt As modStructures.Point2d
	Private ShoulderPt As modStructures.Point2d

	''' <summary>
	''' Waist points; every routine lowers them by udtSetting.Blousing, so the waist sits below Y =
	''' 0 when blousing is positive.
	''' </summary>
	Private BSideWaist As modStructures.Point2d
	Private WaistDartCenter As modStructures.Point2d
	Private WaistLeftDart As modStructures.Point2d
	Private WaistRightDart As modStructures.Point2d

	''' <summary>
	''' Wrist corners. TopWristPt ends the overarm line, and BottomWristPt lies half the sleeve hem
	''' circumference away from it, turned off that line.
	''' </summary>
	Private TopWristPt As modStructures.Point2d
	Private BottomWristPt As modStructures.Point2d
	Private BHip As Double

	Private FArmDepth As modStructures.Point2d
	Private BChest As Double
	Private HemAllowance As Double

	''' <summary>
	''' Scratch points reused for grainline ends, label positions and SeparatePieces offsets.
	''' </summary>
	Private dpP0 As modStructures.Point2d
	Private dpP1 As modStructures.Point2d
	Private dAngle As Double
	Private FChest As Double
	Private FWDart As Double

	Private Depth As Double

	Private FHip As Double
	Private FWaist As Double
	Private BWaist As Double
	Private FSideWaist As modStructures.Point2d

	''' <summary>
	''' Scratch points for notches and underarm construction, overwritten in each branch.
	''' </summary>
	Private P0 As modStructures.Point2d
	Private P1 As modStructures.Point2d
	Private P2 As modStructures.Point2d
	Private LegLength As Double

	Private FUDartPoint As modStructures.Point2d


	''' <summary>
	''' This subroutine draws princess dolman sleeve front lining facing
	''' </summary>
	''' <remarks></remarks>
	Friend Sub LiningDolmanShoulderPrincessFront()
		' Builds the front facing and lining front, then draws the back through LiningDolmanBack
		' inside this same Try, so an exception in the back is reported under this method's name.
		Try

			' Everything up to the side-front switch below is drawn on layer 129, the facing
			' front.
			gActiveCAD.SetLayer(-1, 129)
			gActiveCAD.SetColor(-1, colFacingFront)

			GetSkirtFinLength(FrontFinLength, BackFinLength, SideFrontFinLength, SideBackFinLength, HemAllowance)

			GetFrontDartPoint(FUDartPoint, FLDartPoint)

			' The front chest is a quarter of chest circumference plus ease; with chest 36 and
			' ease 4 it is 10, and it becomes the underarm point's distance from center front.
			FChest = (udtMeas.ChestCir + udtSetting.ChestEase) / 4

			GetWaist(FWaist, BWaist)

			GetHip(FHip, BHip)

			Select Case giGarmentType
				Case 13, 14
					dSleeveCapHeight = 2

				Case Else
					dSleeveCapHeight = 4
			End Select

			' Armhole depth is 44% of udtMeas.Cb, and the underarm point sits 2 plus Armdrop
			' lower: Cb 16 with Armdrop 1 gives Y = 7.04 - 2 - 1 = 4.04.
			Depth = udtMeas.Cb * 0.44
			FArmDepth.X = -FChest
			FArmDepth.Y = Depth - 2 - udtSetting.Armdrop

			' The side waist sits 0.75 inside the front hip width, and the waist dart takes half
			' of what is left over the waist: FHip 10 and FWaist 7 give FWDart = (10 - 0.75 - 7) /
			' 2 = 1.125.
			FSideWaist.X = -(FHip - 0.75)
			FSideWaist.Y = 0
			FWDart = (FHip - 0.75 - FWaist) / 2

			' The dart legs straddle the apex X by half the dart width each, which is 0.5625
			' either side in the example above.
			WaistRightDart.X = FUDartPoint.X + (FWDart / 2)
			WaistRightDart.Y = 0
			WaistLeftDart.X = FUDartPoint.X - (FWDart / 2)
			WaistLeftDart.Y = 0

			' Blousing lowers each waist point by the same amount, so the dart legs and the side
			' waist stay level with one another.
			FSideWaist.Y = FSideWaist.Y - udtSetting.Blousing
			WaistLeftDart.Y = WaistLeftDart.Y - udtSetting.Blousing
			WaistRightDart.Y = WaistRightDart.Y - udtSetting.Blousing
			WaistDartCenter.Y = WaistDartCenter.Y - udtSetting.Blousing

			' NeckPt and ShoulderPt are copied from the global front points only after
			' LiningNecklines has run.
			LiningNecklines(FrontFinLength, BackFinLength, HemAllowance)

			NeckPt.X = gdpFNeckPt.X
			NeckPt.Y = gdpFNeckPt.Y

			ShoulderPt.X = gdpFShldPt.X
			ShoulderPt.Y = gdpFShldPt.Y

			' The front shoulder length is kept globally; the back routine measures its shoulder
			' and sleeve with this value, so the front and back overarm seams match.
			gdFShLth = LINELENGTH(NeckPt, ShoulderPt)

			' TopWristPt extends the neck-to-shoulder line past the shoulder by the sleeve length
			' plus the cap height; a shoulder of 5, a sleeve of 24 and a cap of 4 put it 33 from
			' the neck.
			Locate(NeckPt, ShoulderPt, udtSetting.SleeveLength + dSleeveCapHeight + gdFShLth, TopWristPt)
			' BottomWristPt first takes a direction back toward the neck. LinePt then turns it by
			' -gdRAngle at half the hem circumference, so the wrist edge has that length.
			Locate(TopWristPt, NeckPt, udtSetting.SleeveHemCir / 2, BottomWristPt)
			LinePt(TopWristPt, BottomWristPt, udtSetting.SleeveHemCir / 2, -gdRAngle, BottomWristPt)

			' The princess seam meets the shoulder at half the shoulder length plus
			' ShoulderDartPos from the neck. ShoulderLeft copies this point because both pieces
			' share it.
			LegLength = LINELENGTH(NeckPt, ShoulderPt)
			LegLength = (LegLength / 2) + udtSetting.ShoulderDartPos
			Locate(NeckPt, ShoulderPt, LegLength, ShoulderRight)

			ShoulderLeft.X = ShoulderRight.X
			ShoulderLeft.Y = ShoulderRight.Y

			' Facing front outline: from the neck to the seam point on the shoulder, down to the
			' dart apex, then to the right dart leg at the waist.
			AddLineBP(NeckPt, ShoulderRight)
			AddLineBP(ShoulderRight, FUDartPoint)
			AddLineBP(FUDartPoint, WaistRightDart)

			' Matching notches sit 2 from the apex along each edge of the facing.
			Locate(FUDartPoint, ShoulderRight, 2, P0)
			Locate(FUDartPoint, WaistRightDart, 2, P1)

			FilledRectangleMarking(P0)
			FilledRectangleMarking(P1)

			' Type 3 with any ULength but 4, and type 5 with ULength 1, stop at the waist, so the
			' facing is closed with a line to center front at X = 0.
			Select Case giGarmentType
				Case 3
					Select Case udtStyle.ULength
						Case 4
						Case Else
							dpP0.X = 0 : dpP0.Y = WaistRightDart.Y
							AddLineBP(WaistRightDart, dpP0)
					End Select

				Case 5
					Select Case udtStyle.ULength
						Case 1
							dpP0.X = 0 : dpP0.Y = WaistRightDart.Y
							AddLineBP(WaistRightDart, dpP0)
					End Select
			End Select

			' From here the side-front edges go on layer 177, the lining front.
			gActiveCAD.SetLayer(-1, 177)
			gActiveCAD.SetColor(-1, colFacingSideFront)

			' The side-front does not reach the apex. Its edges stop 2 short, at the same notch
			' distance as the facing, and an arc through a point 1.75 along the waist leg joins
			' them.
			Locate(FUDartPoint, ShoulderLeft, 2, P0)
			Locate(FUDartPoint, WaistLeftDart, 2, P1)
			Locate(FUDartPoint, WaistLeftDart, 1.75, P2)

			AddLineBP(ShoulderLeft, P0)
			AddLineBP(WaistLeftDart, P1)
			AddArcBP(P0, P2, P1)

			FilledRectangleMarking(P0)
			FilledRectangleMarking(P1)

			' The shoulder, overarm and wrist edges belong to the lining front, and the shoulder
			' point gets a notch.
			AddLineBP(ShoulderLeft, ShoulderPt)
			AddLineBP(ShoulderPt, TopWristPt)
			FilledRectangleMarking(ShoulderPt)
			AddLineBP(TopWristPt, BottomWristPt)

			' KimonoStyle 1 curves the underarm, KimonoStyle 2 keeps a sharp corner and marks it,
			' and any other value draws no underarm edge.
			Select Case udtStyle.KimonoStyle
				Case 1
					' Both arc ends lie half the side seam length from the underarm point, one
					' along the side seam and one toward the wrist; a side seam of 8 puts each 4
					' away. The arc's middle point is the midpoint of those ends, pulled halfway
					' back toward the underarm point.
					LegLength = LINELENGTH(FArmDepth, FSideWaist)
					Locate(FArmDepth, FSideWaist, LegLength / 2, P0)
					Locate(FArmDepth, BottomWristPt, LegLength / 2, P1)
					LocateMid(P0, P1, P2)

					LegLength = LINELENGTH(FArmDepth, P2)
					Locate(P2, FArmDepth, (LegLength / 2), P2)
					AddArcBP(P0, P2, P1)
					AddLineBP(BottomWristPt, P1)

					' WaistFit 3 makes the side seam vertical by giving the waist the underarm X.
					' P0 was already placed on the original seam, so the new line joins the moved
					' waist to that point.
					If udtStyle.WaistFit = 3 Then FSideWaist.X = FArmDepth.X

					AddLineBP(FSideWaist, P0)
					FilledCircleMarking(P0)
					FilledCircleMarking(P1)

				Case 2
					AddLineBP(BottomWristPt, FArmDepth)

					If udtStyle.WaistFit = 3 Then FSideWaist.X = FArmDepth.X

					AddLineBP(FSideWaist, FArmDepth)
					' Points 3 along each edge give a midpoint, and the marking runs from the
					' corner to a point 3 beyond it on the line from that midpoint.
					Locate(FArmDepth, FSideWaist, 3, P0)
					Locate(FArmDepth, BottomWristPt, 3, P1)
					LocateMid(P0, P1, P2)
					LegLength = LINELENGTH(FArmDepth, P2)
					Locate(P2, FArmDepth, LegLength + 3, P0)
					DrawMarkings(FArmDepth, P0)
					CircleMarking(P0)
			End Select

			' The grainline runs 3 inside the underarm X, from underarm height to 2 past
			' FrontFinLength.
			dpP0.X = FArmDepth.X + 3
			dpP0.Y = FArmDepth.Y
			dpP1.X = FArmDepth.X + 3
			dpP1.Y = FrontFinLength + 2
			DrawGrainline(dpP0, dpP1)

			' The side seam length is stored after any WaistFit change, so it measures the line
			' that is actually drawn.
			gdFSideseamLength = LINELENGTH(FArmDepth, FSideWaist)
			' Type 3 with ULength 4, and every type other than 3 and 5, continue into a skirt
			' through DrawLiningPrincessFrontSkirt. The other type 3 lengths and type 5 with
			' ULength 1 close the lining front at the waist, and type 5 with any other ULength
			' draws no waist edge.
			Select Case giGarmentType
				Case 3
					Select Case udtStyle.ULength
						Case 4
							DrawLiningPrincessFrontSkirt(FUDartPoint, WaistRightDart, WaistLeftDart, FSideWaist, FHip)
						Case Else
							AddLineBP(WaistLeftDart, FSideWaist)
					End Select

				Case 5
					Select Case udtStyle.ULength
						Case 1
							AddLineBP(WaistLeftDart, FSideWaist)
					End Select

				Case Else
					DrawLiningPrincessFrontSkirt(FUDartPoint, WaistRightDart, WaistLeftDart, FSideWaist, FHip)
			End Select

			' Each label goes on its own layer: the facing front style text on 129, and "Lining
			' Front" 2 inside the underarm point on 177.
			dpP0.X = ShoulderRight.X + 2
			dpP0.Y = Depth + 2
			gsPieceName = "Facing Front"
			DrawStyleText(dpP0, 129)

			dpP0.X = FArmDepth.X + 2
			dpP0.Y = FArmDepth.Y + 2
			gsPieceName = "Lining Front"
			DrawText(dpP0, 177)

			' Seam allowances are added per layer only when SeamAll is positive.
			If udtSetting.SeamAll > 0 Then AddSeams(129, colFacingFront, True)
			If udtSetting.SeamAll > 0 Then AddSeams(177, colFacingSideFront, True)

			' The lining front layer is shifted 3 to the left so it comes apart from the facing,
			' and only then is the back drawn.
			dpP0.X = -3
			dpP0.Y = 0
			SeparatePieces(177, dpP0)
			LiningDolmanBack()

		Catch ex As Exception
			' The failure is reported with this method's name.
			Dim ProcName As String = System.Reflection.MethodBase.GetCurrentMethod.Name
			GeneralError(ProcName, ex)
		End Try
	End Sub


	''' <summary>
	''' This subroutine draws princess dolman sleeve back lining facing
	''' </summary>
	''' <remarks></remarks>
	Friend Sub LiningDolmanBack()
		' BackWaist here holds the slit length of a Tailored placket.
		Dim BackWaist As Double
		Dim DP0 As modStructures.Point2d
		Dim DP1 As modStructures.Point2d
		Dim DP2 As modStructures.Point2d
		Dim DP3 As modStructures.Point2d
		Dim dWristLength As Double

		' The measurements are recomputed here, so the back reuses only gdFShLth from the front.
		GetSkirtFinLength(FrontFinLength, BackFinLength, SideFrontFinLength, SideBackFinLength, HemAllowance)

		BChest = (udtMeas.ChestCir + udtSetting.ChestEase) / 4

		GetWaist(FWaist, BWaist)

		GetHip(FHip, BHip)

		Select Case giGarmentType
			Case 13, 14
				dSleeveCapHeight = 2

			Case Else
				dSleeveCapHeight = 4
		End Select

		Depth = udtMeas.Cb * 0.44

		' The back is laid out from center back at X = -gdBodyWidth: with gdBodyWidth 20 and BHip
		' 10 the side waist lands at -(20 - 9.25) = -10.75.
		BSideWaist.X = -(gdBodyWidth - (BHip - 0.75))
		BSideWaist.Y = 0
		BArmDepth.X = -(gdBodyWidth - BChest)
		BArmDepth.Y = Depth - 2 - udtSetting.Armdrop

		NeckPt.X = gdpBNeckPt.X
		NeckPt.Y = gdpBNeckPt.Y

		ShoulderPt.X = gdpBShldPt.X
		ShoulderPt.Y = gdpBShldPt.Y


		BSideWaist.Y = BSideWaist.Y - udtSetting.Blousing
		WaistLeftDart.Y = WaistLeftDart.Y - udtSetting.Blousing
		WaistRightDart.Y = WaistRightDart.Y - udtSetting.Blousing
		WaistDartCenter.Y = WaistDartCenter.Y - udtSetting.Blousing


		' The sleeve uses the front shoulder length, and ShoulderPt moves to that distance along
		' the back shoulder line, so the back shoulder equals the front one.
		Locate(NeckPt, ShoulderPt, udtSetting.SleeveLength + dSleeveCapHeight + gdFShLth, TopWristPt)
		Locate(NeckPt, ShoulderPt, gdFShLth, ShoulderPt)
		' The facing runs from the neck to halfway along the shoulder, then arcs down to center
		' back, FacingWidth below the back neck depth.
		dFacingWidth = gdFShLth / 2

		gActiveCAD.SetLayer(-1, 178)
		gActiveCAD.SetColor(-1, colFacingSideBack)
		Locate(NeckPt, ShoulderPt, dFacingWidth, FacingTopPt)
		AddLineBP(NeckPt, FacingTopPt)
		FacingBotPt.X = -gdBodyWidth
		FacingBotPt.Y = udtMeas.Cb - udtSetting.BNeckDepth - udtSetting.FacingWidth
		FacingMidPt.X = FacingBotPt.X + 0.25
		FacingMidPt.Y = FacingBotPt.Y
		AddArcBP(FacingTopPt, FacingMidPt, FacingBotPt)

		' The same arc is drawn again on layer 139, so the facing and the lining back both carry
		' the edge they share.
		gActiveCAD.SetLayer(-1, 139)
		gActiveCAD.SetColor(-1, colFacingBack)
		AddArcBP(FacingTopPt, FacingMidPt, FacingBotPt)

		' The overarm line starts at the facing edge, so the lining back omits the part of the
		' shoulder that the facing covers.
		AddLineBP(FacingTopPt, TopWristPt)
		Locate(NeckPt, TopWristPt, gdFShLth, ShoulderPt)
		FilledRectangleMarking(ShoulderPt)
		' The wrist is turned by +gdRAngle here, the opposite sign to the front routine.
		Locate(TopWristPt, ShoulderPt, udtSetting.SleeveHemCir / 2, BottomWristPt)
		LinePt(TopWristPt, BottomWristPt, udtSetting.SleeveHemCir / 2, gdRAngle, BottomWristPt)
		AddLineBP(TopWristPt, BottomWristPt)

		' The underarm choices match the front but are built from BArmDepth and BSideWaist.
		Select Case udtStyle.KimonoStyle
			Case 1
				LegLength = LINELENGTH(BArmDepth, BSideWaist)
				Locate(BArmDepth, BSideWaist, LegLength / 2, P0)
				Locate(BArmDepth, BottomWristPt, LegLength / 2, P1)
				LocateMid(P0, P1, P2)

				LegLength = LINELENGTH(BArmDepth, P2)
				Locate(P2, BArmDepth, (LegLength / 2), P2)
				AddArcBP(P0, P2, P1)
				AddLineBP(BottomWristPt, P1)

				If udtStyle.WaistFit = 3 Then BSideWaist.X = BArmDepth.X

				AddLineBP(BSideWaist, P0)
				FilledCircleMarking(P0)
				FilledCircleMarking(P1)

			Case 2
				AddLineBP(BottomWristPt, BArmDepth)

				If udtStyle.WaistFit = 3 Then BSideWaist.X = BArmDepth.X

				AddLineBP(BSideWaist, BArmDepth)
				Locate(BArmDepth, BSideWaist, 3, P0)
				Locate(BArmDepth, BottomWristPt, 3, P1)
				LocateMid(P0, P1, P2)
				LegLength = LINELENGTH(BArmDepth, P2)
				Locate(P2, BArmDepth, LegLength + 3, P0)
				DrawMarkings(BArmDepth, P0)
				CircleMarking(P0)
		End Select

		' Placket points are measured from the bottom wrist corner along the wrist line; a wrist
		' line of 6 puts DP3 at 1.0, DP1 at 1.5, DP2 at 2.5 and DP0 at 3.0.
		dWristLength = LINELENGTH(TopWristPt, BottomWristPt)
		Locate(BottomWristPt, TopWristPt, dWristLength / 4, DP1)
		Locate(BottomWristPt, TopWristPt, dWristLength / 4 - 0.5, DP3)
		Locate(DP1, TopWristPt, 1, DP2)
		Locate(DP1, TopWristPt, 1.5, DP0)

		' A Tailored placket is a single slit from DP1 into the sleeve, turned by gdRAngle off the
		' wrist line, 6.5 long when ProgramFlag is 1 and 4.5 otherwise.
		Select Case udtStyleText.SleevePlacket
			Case "Tailored"

				Select Case udtGlobal.ProgramFlag
					Case 1
						BackWaist = 6.5
					Case Else
						BackWaist = 4.5
				End Select

				Locate(DP1, TopWristPt, BackWaist, DP2)
				LinePt(DP1, DP2, BackWaist, gdRAngle, DP2)
				DrawDartLeg(DP1, DP2)


			' A Bias Bound placket is a 3-long slit plus two legs from its tip to points 0.125
			' either side of DP1, forming a wedge 0.25 wide at the wrist.
			Case "Bias Bound"
				Locate(DP1, TopWristPt, 3, DP2)
				LinePt(DP1, DP2, 3, gdRAngle, DP2)
				Locate(DP1, BottomWristPt, 0.125, DP3)
				DrawDartLeg(DP2, DP3)
				FilledEaseCircleMarking(DP3)
				Locate(DP1, BottomWristPt, -0.125, DP3)
				DrawDartLeg(DP2, DP3)
				DrawDartLeg(DP1, DP2)

			Case Else
				' Without a named placket, cuff 2 repeats the Bias Bound wedge, and the cuffs in
				' the empty case draw nothing. Any other positive cuff gets ease marks at the four
				' wrist points, while zero or a negative cuff draws nothing.
				If udtStyle.SleeveCuff > 0 Then
					Select Case udtStyle.SleeveCuff
						Case 3, 5, 6, 7, 8, 10, 11, 15, 16, 18

						Case 2
							Locate(DP1, TopWristPt, 3, DP2)
							LinePt(DP1, DP2, 3, gdRAngle, DP2)
							Locate(DP1, BottomWristPt, 0.125, DP3)
							DrawDartLeg(DP2, DP3)
							FilledEaseCircleMarking(DP3)
							Locate(DP1, BottomWristPt, -0.125, DP3)
							DrawDartLeg(DP2, DP3)
							DrawDartLeg(DP1, DP2)

						Case Else
							FilledEaseCircleMarking(DP1)
							EaseCircleMarking(DP2)
							EaseRectangleMarking(DP3)
							EaseRectangleMarking(DP0)
					End Select
				End If
		End Select


		' The skirt choice mirrors the front; the waist-length cases close the lining back with a
		' line from center back to the side waist.
		Select Case giGarmentType
			Case 3
				Select Case udtStyle.ULength
					Case 4
						DrawLiningBackSkirt(BSideWaist, BHip)
					Case Else
						dpP0.X = -gdBodyWidth : dpP0.Y = BSideWaist.Y
						AddLineBP(dpP0, BSideWaist)
				End Select

			Case 5
				Select Case udtStyle.ULength
					Case 1
						dpP0.X = -gdBodyWidth : dpP0.Y = BSideWaist.Y
						AddLineBP(dpP0, BSideWaist)
				End Select

			Case Else
				DrawLiningBackSkirt(BSideWaist, BHip)
		End Select


		' Seam allowances for both back layers are added only when SeamAll is positive.
		If udtSetting.SeamAll > 0 Then AddSeams(139, colFacingBack, True)
		If udtSetting.SeamAll > 0 Then AddSeams(178, colFacingSideBack, True)

		' "Facing Back" sits 1 inside center back and 2 above the facing's lower point, and
		' "Lining Back" sits 3 inside center back.
		dpP0.X = -(gdBodyWidth - 1) : dpP0.Y = FacingBotPt.Y + 2
		gsPieceName = "Facing Back"
		DrawText(dpP0, 178)

		dpP0.X = -(gdBodyWidth - 3) : dpP0.Y = Depth + 2
		gsPieceName = "Lining Back"
		DrawText(dpP0, 139)

		' Both back pieces shift left by twice the sleeve length plus 6, so a sleeve of 24 gives
		' -60. The facing also moves 5 up to clear the lining.
		dpP0.X = -((udtSetting.SleeveLength + 6) * 2) : dpP0.Y = 0
		SeparatePieces(139, dpP0)

		dpP0.X = -((udtSetting.SleeveLength + 6) * 2) : dpP0.Y = 5
		SeparatePieces(178, dpP0)

	End Sub

	''' <summary>
	''' This subroutine draws princess kimono sleeve front lining facing
	''' </summary>
	''' <remarks></remarks>
	Friend Sub LiningKimonoShoulderPrincessFront()
		' Matches the dolman front except that helper routines supply the side waist and the dart
		' width and the sleeve is tilted 4°. It ends by calling LiningKimonoBack inside this Try.
		Try

			gActiveCAD.SetLayer(-1, 129)
			gActiveCAD.SetColor(-1, colFacingFront)

			GetSkirtFinLength(FrontFinLength, BackFinLength, SideFrontFinLength, SideBackFinLength, HemAllowance)

			GetFrontDartPoint(FUDartPoint, FLDartPoint)

			FChest = (udtMeas.ChestCir + udtSetting.ChestEase) / 4

			GetWaist(FWaist, BWaist)

			GetHip(FHip, BHip)

			' GetFrontSideWaist and GetFrontDartWidth replace the inline side waist and dart
			' formulas of the dolman front.
			GetFrontSideWaist(FChest, FWaist, FHip, FSideWaist)

			FWDart = GetFrontDartWidth(FWaist, FHip)

			Select Case giGarmentType
				Case 13, 14
					dSleeveCapHeight = 2

				Case Else
					dSleeveCapHeight = 4
			End Select

			Depth = udtMeas.Cb * 0.44
			FArmDepth.X = -FChest
			FArmDepth.Y = Depth - 2 - udtSetting.Armdrop

			WaistRightDart.X = FUDartPoint.X + (FWDart / 2)
			WaistRightDart.Y = 0
			WaistLeftDart.X = FUDartPoint.X - (FWDart / 2)
			WaistLeftDart.Y = 0

			' Blousing lowers the waist points together, as in the dolman front.
			FSideWaist.Y = FSideWaist.Y - udtSetting.Blousing
			WaistLeftDart.Y = WaistLeftDart.Y - udtSetting.Blousing
			WaistRightDart.Y = WaistRightDart.Y - udtSetting.Blousing
			WaistDartCenter.Y = WaistDartCenter.Y - udtSetting.Blousing

			LiningNecklines(FrontFinLength, BackFinLength, HemAllowance)

			NeckPt.X = gdpFNeckPt.X
			NeckPt.Y = gdpFNeckPt.Y

			ShoulderPt.X = gdpFShldPt.X
			ShoulderPt.Y = gdpFShldPt.Y

			gdFShLth = LINELENGTH(NeckPt, ShoulderPt)
			' This Locate only fixes a direction along the shoulder line. LinePt then puts
			' TopWristPt SleeveLength + 6 + the shoulder length from the neck, turned by -4°, so
			' dSleeveCapHeight does not move it; a sleeve of 24 and a shoulder of 5 give 35.
			Locate(NeckPt, ShoulderPt, udtSetting.SleeveLength + dSleeveCapHeight + gdFShLth, TopWristPt)
			dAngle = DEG2RAD(4)
			'Locate the top wrist point
			LinePt(NeckPt, TopWristPt, udtSetting.SleeveLength + 6 + gdFShLth, -dAngle, TopWristPt)
			'Locate the bottom wrist point
			Locate(TopWristPt, NeckPt, udtSetting.SleeveHemCir / 2, BottomWristPt)
			LinePt(TopWristPt, BottomWristPt, udtSetting.SleeveHemCir / 2, -gdRAngle, BottomWristPt)

			' The seam point on the shoulder, the facing outline and its notches follow the dolman
			' front.
			LegLength = LINELENGTH(NeckPt, ShoulderPt)
			LegLength = (LegLength / 2) + udtSetting.ShoulderDartPos
			Locate(NeckPt, ShoulderPt, LegLength, ShoulderRight)

			ShoulderLeft.X = ShoulderRight.X
			ShoulderLeft.Y = ShoulderRight.Y

			AddLineBP(NeckPt, ShoulderRight)
			AddLineBP(ShoulderRight, FUDartPoint)
			AddLineBP(FUDartPoint, WaistRightDart)

			Locate(FUDartPoint, ShoulderRight, 2, P0)
			Locate(FUDartPoint, WaistRightDart, 2, P1)

			FilledRectangleMarking(P0)
			FilledRectangleMarking(P1)

			' The waist-length cases close the facing at center front, as in the dolman front.
			Select Case giGarmentType
				Case 3
					Select Case udtStyle.ULength
						Case 4
						Case Else
							dpP0.X = 0 : dpP0.Y = WaistRightDart.Y
							AddLineBP(WaistRightDart, dpP0)
					End Select

				Case 5
					Select Case udtStyle.ULength
						Case 1
							dpP0.X = 0 : dpP0.Y = WaistRightDart.Y
							AddLineBP(WaistRightDart, dpP0)
					End Select
			End Select

			' The side-front goes on layer 177 with a rounded apex and the tilted overarm edge.
			gActiveCAD.SetLayer(-1, 177)
			gActiveCAD.SetColor(-1, colFacingSideFront)

			Locate(FUDartPoint, ShoulderLeft, 2, P0)
			Locate(FUDartPoint, WaistLeftDart, 2, P1)
			Locate(FUDartPoint, WaistLeftDart, 1.75, P2)

			AddLineBP(ShoulderLeft, P0)
			AddLineBP(WaistLeftDart, P1)
			AddArcBP(P0, P2, P1)

			FilledRectangleMarking(P0)
			FilledRectangleMarking(P1)

			AddLineBP(ShoulderLeft, ShoulderPt)
			AddLineBP(ShoulderPt, TopWristPt)
			FilledRectangleMarking(ShoulderPt)
			AddLineBP(TopWristPt, BottomWristPt)

			' The underarm is built from FArmDepth exactly as in the dolman front.
			Select Case udtStyle.KimonoStyle
				Case 1
					LegLength = LINELENGTH(FArmDepth, FSideWaist)
					Locate(FArmDepth, FSideWaist, LegLength / 2, P0)
					Locate(FArmDepth, BottomWristPt, LegLength / 2, P1)
					LocateMid(P0, P1, P2)

					LegLength = LINELENGTH(FArmDepth, P2)
					Locate(P2, FArmDepth, (LegLength / 2), P2)
					AddArcBP(P0, P2, P1)
					AddLineBP(BottomWristPt, P1)

					If udtStyle.WaistFit = 3 Then FSideWaist.X = FArmDepth.X

					AddLineBP(FSideWaist, P0)
					FilledCircleMarking(P0)
					FilledCircleMarking(P1)

				Case 2
					AddLineBP(BottomWristPt, FArmDepth)

					If udtStyle.WaistFit = 3 Then FSideWaist.X = FArmDepth.X

					AddLineBP(FSideWaist, FArmDepth)
					Locate(FArmDepth, FSideWaist, 3, P0)
					Locate(FArmDepth, BottomWristPt, 3, P1)
					LocateMid(P0, P1, P2)
					LegLength = LINELENGTH(FArmDepth, P2)
					Locate(P2, FArmDepth, LegLength + 3, P0)
					DrawMarkings(FArmDepth, P0)
					CircleMarking(P0)
			End Select

			' The grainline, side seam length and skirt choice repeat the dolman front.
			dpP0.X = FArmDepth.X + 3
			dpP0.Y = FArmDepth.Y
			dpP1.X = FArmDepth.X + 3
			dpP1.Y = FrontFinLength + 2
			DrawGrainline(dpP0, dpP1)

			gdFSideseamLength = LINELENGTH(FArmDepth, FSideWaist)

			Select Case giGarmentType
				Case 3
					Select Case udtStyle.ULength
						Case 4
							DrawLiningPrincessFrontSkirt(FUDartPoint, WaistRightDart, WaistLeftDart, FSideWaist, FHip)
						Case Else
							AddLineBP(WaistLeftDart, FSideWaist)
					End Select


				Case 5
					Select Case udtStyle.ULength
						Case 1
							AddLineBP(WaistLeftDart, FSideWaist)
					End Select

				Case Else
					DrawLiningPrincessFrontSkirt(FUDartPoint, WaistRightDart, WaistLeftDart, FSideWaist, FHip)
			End Select

			dpP0.X = ShoulderRight.X + 2
			dpP0.Y = Depth + 2
			gsPieceName = "Facing Front"
			DrawStyleText(dpP0, 129)

			dpP0.X = FArmDepth.X + 2
			dpP0.Y = FArmDepth.Y + 2
			gsPieceName = "Lining Front"
			DrawText(dpP0, 177)

			' Seams are added only when SeamAll is positive. The lining front then shifts 3 left
			' before the back is drawn.
			If udtSetting.SeamAll > 0 Then AddSeams(129, colFacingFront, True)
			If udtSetting.SeamAll > 0 Then AddSeams(177, colFacingSideFront, True)

			dpP0.X = -3
			dpP0.Y = 0
			SeparatePieces(177, dpP0)
			LiningKimonoBack()

		Catch ex As Exception
			Dim ProcName As String = System.Reflection.MethodBase.GetCurrentMethod.Name
			GeneralError(ProcName, ex)
		End Try
	End Sub


	''' <summary>
	''' This subroutine draws princess kimono sleeve back lining facing
	''' </summary>
	''' <remarks></remarks>
	Friend Sub LiningKimonoBack()
		' BackWaist again holds the Tailored slit length.
		Dim BackWaist As Double
		Dim DP0 As modStructures.Point2d
		Dim DP1 As modStructures.Point2d
		Dim DP2 As modStructures.Point2d
		Dim DP3 As modStructures.Point2d
		Dim dWristLength As Double

		GetSkirtFinLength(FrontFinLength, BackFinLength, SideFrontFinLength, SideBackFinLength, HemAllowance)

		BChest = (udtMeas.ChestCir + udtSetting.ChestEase) / 4

		GetWaist(FWaist, BWaist)

		GetHip(FHip, BHip)

		' GetBackSideWaist replaces the inline back side waist of the dolman back.
		GetBackSideWaist(BChest, BWaist, BHip, BSideWaist)
		Select Case giGarmentType
			Case 13, 14
				dSleeveCapHeight = 2
			Case Else
				dSleeveCapHeight = 4
		End Select

		Depth = udtMeas.Cb * 0.44

		BArmDepth.X = -(gdBodyWidth - BChest)
		BArmDepth.Y = Depth - 2 - udtSetting.Armdrop

		NeckPt.X = gdpBNeckPt.X
		NeckPt.Y = gdpBNeckPt.Y

		ShoulderPt.X = gdpBShldPt.X
		ShoulderPt.Y = gdpBShldPt.Y

		BSideWaist.Y = BSideWaist.Y - udtSetting.Blousing
		WaistLeftDart.Y = WaistLeftDart.Y - udtSetting.Blousing
		WaistRightDart.Y = WaistRightDart.Y - udtSetting.Blousing
		WaistDartCenter.Y = WaistDartCenter.Y - udtSetting.Blousing

		Locate(NeckPt, ShoulderPt, udtSetting.SleeveLength + dSleeveCapHeight + gdFShLth, TopWristPt)
		' The back overarm is tilted +3°, against the front's -4°, at the same distance of
		' SleeveLength + 6 + the front shoulder length.
		dAngle = DEG2RAD(3)
		LinePt(NeckPt, TopWristPt, udtSetting.SleeveLength + 6 + gdFShLth, dAngle, TopWristPt)
		' ShoulderPt stays on the untilted shoulder line, which fixes where the facing edge meets
		' the shoulder.
		Locate(NeckPt, ShoulderPt, gdFShLth, ShoulderPt)
		dFacingWidth = gdFShLth / 2

		gActiveCAD.SetLayer(-1, 178)
		gActiveCAD.SetColor(-1, colFacingSideBack)
		Locate(NeckPt, ShoulderPt, dFacingWidth, FacingTopPt)
		AddLineBP(NeckPt, FacingTopPt)
		FacingBotPt.X = -gdBodyWidth
		FacingBotPt.Y = udtMeas.Cb - udtSetting.BNeckDepth - udtSetting.FacingWidth
		FacingMidPt.X = FacingBotPt.X + 0.25
		FacingMidPt.Y = FacingBotPt.Y
		AddArcBP(FacingTopPt, FacingMidPt, FacingBotPt)

		gActiveCAD.SetLayer(-1, 139)
		gActiveCAD.SetColor(-1, colFacingBack)
		AddArcBP(FacingTopPt, FacingMidPt, FacingBotPt)

		AddLineBP(FacingTopPt, TopWristPt)
		' The notch moves onto the tilted overarm line at the front shoulder length from the neck.
		Locate(NeckPt, TopWristPt, gdFShLth, ShoulderPt)
		FilledRectangleMarking(ShoulderPt)
		Locate(TopWristPt, ShoulderPt, udtSetting.SleeveHemCir / 2, BottomWristPt)
		LinePt(TopWristPt, BottomWristPt, udtSetting.SleeveHemCir / 2, gdRAngle, BottomWristPt)
		AddLineBP(TopWristPt, BottomWristPt)

		' The underarm choices match the dolman back.
		Select Case udtStyle.KimonoStyle
			Case 1
				LegLength = LINELENGTH(BArmDepth, BSideWaist)
				Locate(BArmDepth, BSideWaist, LegLength / 2, P0)
				Locate(BArmDepth, BottomWristPt, LegLength / 2, P1)
				LocateMid(P0, P1, P2)

				LegLength = LINELENGTH(BArmDepth, P2)
				Locate(P2, BArmDepth, (LegLength / 2), P2)
				AddArcBP(P0, P2, P1)
				AddLineBP(BottomWristPt, P1)

				If udtStyle.WaistFit = 3 Then BSideWaist.X = BArmDepth.X

				AddLineBP(BSideWaist, P0)
				FilledCircleMarking(P0)
				FilledCircleMarking(P1)

			Case 2
				AddLineBP(BottomWristPt, BArmDepth)
				If udtStyle.WaistFit = 3 Then BSideWaist.X = BArmDepth.X
				AddLineBP(BSideWaist, BArmDepth)
				Locate(BArmDepth, BSideWaist, 3, P0)
				Locate(BArmDepth, BottomWristPt, 3, P1)
				LocateMid(P0, P1, P2)
				LegLength = LINELENGTH(BArmDepth, P2)
				Locate(P2, BArmDepth, LegLength + 3, P0)
				DrawMarkings(BArmDepth, P0)
				CircleMarking(P0)
		End Select

		' The placket markings match the dolman back, measured from the bottom wrist corner.
		dWristLength = LINELENGTH(TopWristPt, BottomWristPt)
		Locate(BottomWristPt, TopWristPt, dWristLength / 4, DP1)
		Locate(BottomWristPt, TopWristPt, dWristLength / 4 - 0.5, DP3)
		Locate(DP1, TopWristPt, 1, DP2)
		Locate(DP1, TopWristPt, 1.5, DP0)

		Select Case udtStyleText.SleevePlacket
			Case "Tailored"

				Select Case udtGlobal.ProgramFlag
					Case 1
						BackWaist = 6.5
					Case Else
						BackWaist = 4.5
				End Select

				Locate(DP1, TopWristPt, BackWaist, DP2)
				LinePt(DP1, DP2, BackWaist, gdRAngle, DP2)
				DrawDartLeg(DP1, DP2)


			Case "Bias Bound"
				Locate(DP1, TopWristPt, 3, DP2)
				LinePt(DP1, DP2, 3, gdRAngle, DP2)
				Locate(DP1, BottomWristPt, 0.125, DP3)
				DrawDartLeg(DP2, DP3)
				FilledEaseCircleMarking(DP3)
				Locate(DP1, BottomWristPt, -0.125, DP3)
				DrawDartLeg(DP2, DP3)
				DrawDartLeg(DP1, DP2)

			Case Else
				If udtStyle.SleeveCuff > 0 Then
					Select Case udtStyle.SleeveCuff
						Case 3, 5, 6, 7, 8, 10, 11, 15, 16, 18

						Case 2
							Locate(DP1, TopWristPt, 3, DP2)
							LinePt(DP1, DP2, 3, gdRAngle, DP2)
							Locate(DP1, BottomWristPt, 0.125, DP3)
							DrawDartLeg(DP2, DP3)
							FilledEaseCircleMarking(DP3)
							Locate(DP1, BottomWristPt, -0.125, DP3)
							DrawDartLeg(DP2, DP3)
							DrawDartLeg(DP1, DP2)

						Case Else
							FilledEaseCircleMarking(DP1)
							EaseCircleMarking(DP2)
							EaseRectangleMarking(DP3)
							EaseRectangleMarking(DP0)
					End Select
				End If
		End Select


		' The skirt choice and the waist closing line match the dolman back.
		Select Case giGarmentType
			Case 3
				Select Case udtStyle.ULength
					Case 4
						DrawLiningBackSkirt(BSideWaist, BHip)
					Case Else
						dpP0.X = -gdBodyWidth : dpP0.Y = BSideWaist.Y
						AddLineBP(dpP0, BSideWaist)
				End Select

			Case 5
				Select Case udtStyle.ULength
					Case 1
						dpP0.X = -gdBodyWidth : dpP0.Y = BSideWaist.Y
						AddLineBP(dpP0, BSideWaist)
				End Select

			Case Else
				DrawLiningBackSkirt(BSideWaist, BHip)
		End Select


		If udtSetting.SeamAll > 0 Then AddSeams(139, colFacingBack, True)
		If udtSetting.SeamAll > 0 Then AddSeams(178, colFacingSideBack, True)

		dpP0.X = -(gdBodyWidth - 1) : dpP0.Y = FacingBotPt.Y + 2
		gsPieceName = "Facing Back"
		DrawText(dpP0, 178)

		dpP0.X = -(gdBodyWidth - 3) : dpP0.Y = Depth + 2
		gsPieceName = "Lining Back"
		DrawText(dpP0, 139)

		' The two back pieces move left by twice the sleeve length plus 6, and the facing also
		' moves 5 up.
		dpP0.X = -((udtSetting.SleeveLength + 6) * 2) : dpP0.Y = 0
		SeparatePieces(139, dpP0)

		dpP0.X = -((udtSetting.SleeveLength + 6) * 2) : dpP0.Y = 5
		SeparatePieces(178, dpP0)

	End Sub

End Module
