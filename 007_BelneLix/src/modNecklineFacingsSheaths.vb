' Drafts front and back facing pieces as CAD geometry, labelled "Facing Front" and "Facing Back".
' Each Friend routine reads body measures (udtMeas), settings (udtSetting) and style choices
' (udtStyle) and derives neck, shoulder, armhole-depth and side-waist points into the module's
' shared fields. It then adds lines and arcs on layer 129 (front) or 139 (back), names the piece,
' and adds seams when udtSetting.SeamAll is positive. Many front routines end by calling a
' matching back routine or BackNecklineFacings, and the back routines reuse fields such as FChest,
' BChest and FHip and the global gdFSideseamLength. Center front is X = 0 with the front drafted
' toward negative X, and center back is X = -gdBodyWidth.
Option Explicit On

Module modNecklineFacingsSheaths
	''' <summary>
	''' Working points and lengths shared by every routine in the module; each routine overwrites
	''' the ones it uses, so a field not assigned during the current call keeps whatever the
	''' previous routine stored in it.
	''' </summary>
	Private RFSideWaist As Point2d
	Private CfHem As Point2d
	Private SideFrontFinLength As Double
	Private SideBackFinLength As Double
	Private CfNeckPt As Point2d
	Private FLDartPoint As Point2d
	Private BArmDepth As Point2d
	Private ArmscyeTop As Point2d
	Private ArmscyeBottom As Point2d
	Private ShoulderLeft As Point2d
	Private ShoulderRight As Point2d
	Private NeckPt As Point2d
	Private ShoulderPt As Point2d
	Private UArmMid As Point2d
	Private LArmMid As Point2d
	Private SideDartCenter As Point2d
	Private SideDartPt As Point2d
	Private SideDartAngle As Double
	Private BackFinLength As Double
	Private FSideWaist As Point2d
	Private BSideWaist As Point2d
	Private dpP0 As Point2d
	Private dpP1 As Point2d
	Private dpP2 As Point2d
	Private FChest As Double
	Private BChest As Double
	Private Depth As Double
	Private FWaist As Double
	Private FUDartPoint As Point2d
	Private LegLength As Double
	Private P0 As Point2d
	Private P1 As Point2d
	Private P2 As Point2d

	Private FrontFinLength As Double
	Private FHip As Double
	Private BHip As Double
	Private FArmDepth As Point2d
	Private BustAdj As Double
	Private BWaist As Double
	Private HemAllowance As Double
	Private FExtension As Double
	Private BExtension As Double
	Private SideTop As Point2d
	Private SideBottom As Point2d
	''' <summary>
	''' Draws a wrap front facing: a shoulder edge, a neckline arc that sweeps to a mirrored
	''' side-waist point right of center front, an inner edge offset by FacingWidth, and a straight
	''' or curved hem. It also sets gdFSideseamLength and gdFShLth as globals.
	''' </summary>
	Friend Sub SheathWrapDressFacingFront()
		Try

			gActiveCAD.SetLayer(-1, 129)
			gActiveCAD.SetColor(-1, colFacingFront)

			Call BustCupAdjustment(BustAdj)

			Call GetChest(FChest, BChest)
			Call GetHip(FHip, BHip)
			Call GetWaist(FWaist, BWaist)

			'Plot the Neckline and Shoulder Line
			Call CalcNeckline()
			Call CalcNeckShoulderPoints(BustAdj)
			' The waist line is Y = 0 and the hem lies below it, so the finish length is negated.
			FrontFinLength = -(udtSetting.FinLength)

			' The next three steps reduce Depth to udtMeas.Cb / 2 - 0.625, so udtMeas.Cf cancels
			' out. For example, Cf = 15 and Cb = 16 give Depth = 10 and ArmDepthAdj = 10 + 1 - 8 =
			' 3, and Depth then becomes 10 - 2.625 = 7.375.
			Depth = (udtMeas.Cf / 3) * 2

			Dim ArmDepthAdj As Double = Depth + 1 - (udtMeas.Cb / 2)

			Depth = Depth - (ArmDepthAdj - 0.375)

			' SideDartAngle is zeroed, so the shared field reads 0 until another routine sets it.
			SideDartAngle = 0

			'Locate Front Armhole and Waist Points
			dpP0.X = -FChest : dpP0.Y = Depth
			dpP1.X = -FHip : dpP1.Y = FrontFinLength
			Call Locate(dpP0, dpP1, udtSetting.Armdrop, FArmDepth)
			FArmDepth.Y = FArmDepth.Y + 0.5

			' The side waist sits 0.75 in from the hip width on the waist line; for example, FHip
			' = 10 gives X = -9.25.
			FSideWaist.X = -(FHip - 0.75) : FSideWaist.Y = 0

			' Stored globally so the back routines can size their side seam to this front side
			' seam.
			gdFSideseamLength = LINELENGTH(FArmDepth, FSideWaist)

			NeckPt.X = gdpFNeckPt.X
			NeckPt.Y = gdpFNeckPt.Y
			ShoulderPt.X = gdpFShldPt.X
			ShoulderPt.Y = gdpFShldPt.Y
			' A positive ShoulderLength also raises the shoulder end by 0.25. Locate then moves
			' ShoulderPt along the neck-shoulder line by the negated ShoulderLength.
			If udtSetting.ShoulderLength > 0 Then
				ShoulderPt.Y = gdpFShldPt.Y + 0.25
			End If
			Locate(ShoulderPt, NeckPt, udtSetting.ShoulderLength * -1, ShoulderPt)
			gdFShLth = LINELENGTH(NeckPt, ShoulderPt)

			UArmMid.X = ShoulderPt.X + 0.125
			UArmMid.Y = ShoulderPt.Y - 0.75
			ArmscyeTop.X = UArmMid.X + 0.25 - udtSetting.FChestWidth
			ArmscyeTop.Y = ShoulderPt.Y - ((ShoulderPt.Y - FArmDepth.Y) / 2) + udtSetting.FChestLevel

			ArmscyeBottom.X = ArmscyeTop.X
			ArmscyeBottom.Y = ArmscyeTop.Y

			' NeckPt moves NeckWidth toward the shoulder first. ShoulderPt is then placed
			' FacingWidth from the new NeckPt, so the facing's shoulder edge is FacingWidth long
			' whatever the shoulder length.
			Call Locate(NeckPt, ShoulderPt, udtSetting.NeckWidth, NeckPt)
			Call Locate(NeckPt, ShoulderPt, udtSetting.FacingWidth, ShoulderPt)
			Call DrawFrontShoulderLine(NeckPt, ShoulderPt, ShoulderRight, ShoulderLeft)

			'Draw the Waistline and Tie Facing
			RFSideWaist.X = -FSideWaist.X - 1 : RFSideWaist.Y = FSideWaist.Y

			CfHem.X = 0 : CfHem.Y = FrontFinLength

			' Control point for the neckline arc: 1 + FNeckWidth right of center and half of
			' udtMeas.Cf plus FNeckHeight up.
			dpP0.X = 1 + udtSetting.FNeckWidth
			dpP0.Y = udtMeas.Cf / 2 + udtSetting.FNeckHeight
			Call AddArcBP(NeckPt, dpP0, RFSideWaist)
			' P0 is found on the neckline arc FacingWidth from RFSideWaist and then offset
			' FacingWidth at -gdRAngle onto the inner edge. P1 is the same offset taken from the
			' shoulder end, and the arc P0-P1-ShoulderPt forms the inner edge.
			Call LocatePtArc(RFSideWaist, dpP0, NeckPt, udtSetting.FacingWidth, P0)
			Call LinePt(P0, RFSideWaist, udtSetting.FacingWidth, -gdRAngle, P0)
			Call LinePt(ShoulderPt, NeckPt, udtSetting.FacingWidth, -gdRAngle, P1)
			Call AddArcBP(P0, P1, ShoulderPt)

			' A vertical line drops from P0 to the hem level and closes the inner side of the
			' facing.
			dpP0.X = P0.X : dpP0.Y = CfHem.Y
			Call AddLineBP(P0, dpP0)

			' CfHem moves under RFSideWaist so the hem branch below starts from the mirrored side.
			CfHem.X = RFSideWaist.X : CfHem.Y = FrontFinLength

			' HemShape 11 curves the hem from RFSideWaist to (-3, hem). When the finish is shorter
			' than half of KneeDepth the control point is (-2.75, hem); otherwise it sits 0.25
			' below RFSideWaist. Other shapes use a straight drop and a hem line.
			Select Case udtStyle.HemShape
				Case 11
					If Math.Abs(FrontFinLength) < udtSetting.KneeDepth / 2 Then
						P0.X = -2.75 : P0.Y = FrontFinLength
					Else
						P0.X = RFSideWaist.X : P0.Y = RFSideWaist.Y - 0.25
					End If

					P1.X = -3.0 : P1.Y = FrontFinLength
					Call AddArcBP(RFSideWaist, P0, P1)

				Case Else
					Call AddLineBP(RFSideWaist, CfHem)
					' The hem line runs from under P0 across to CfHem.
					dpP0.X = P0.X : dpP0.Y = CfHem.Y
					Call AddLineBP(dpP0, CfHem)

			End Select

			If udtSetting.SeamAll > 0 Then
				Call AddSeams(129, colFacingFront, True)
			End If

			' The label sits 0.5 right of and 1 below P0, which by now holds whatever the hem
			' branch left in it.
			dpP0.X = P0.X + 0.5 : dpP0.Y = P0.Y - 1
			gsPieceName = "Facing Front"
			Call DrawText(dpP0, 129)


		Catch ex As Exception
			GeneralError(CStr(Reflection.MethodInfo.GetCurrentMethod.Name), ex)
		End Try
	End Sub

	''' <summary>
	''' Draws a crisscross front facing. Right-side neck, shoulder and arm-depth points are rotated
	''' about FUDartPoint by SideDartAngle. The side points are then mirrored to negative-X-flipped
	''' positions and rotated by twice that angle to give the far armhole and waist ends.
	''' </summary>
	Friend Sub SheathCrissCrossFacingFront()
		Try

			gActiveCAD.SetLayer(-1, 129)
			gActiveCAD.SetColor(-1, colFacingFront)

			' giFBodySide is 0 while the right-hand points are set up and is switched to 1 before
			' the mirrored half is drawn.
			giFBodySide = 0

			Call GetFrontDartPoint(FUDartPoint, FLDartPoint)

			Call BustCupAdjustment(BustAdj)

			Call GetChest(FChest, BChest)
			Call GetWaist(FWaist, BWaist)
			Call GetHip(FHip, BHip)

			Depth = (udtMeas.Cf / 3) * 2

			Call CalcSheathSideBustDart(SideTop, SideBottom, FSideWaist, FArmDepth, SideDartCenter, SideDartPt)
			' This angle at FUDartPoint between SideTop and SideBottom drives every rotation
			' below, either as is or doubled.
			SideDartAngle = CalcAngle(FUDartPoint, SideTop, SideBottom)

			FArmDepth.Y = FArmDepth.Y + (BustAdj * 2)
			' With WaistFit 3 the side waist lines up with SideBottom's X.
			If udtStyle.WaistFit = 3 Then FSideWaist.X = SideBottom.X

			Call GetExtensions(FExtension, BExtension)

			Call CalcNeckline()
			Call CalcNeckShoulderPoints(BustAdj)

			NeckPt.X = gdpFNeckPt.X
			NeckPt.Y = gdpFNeckPt.Y
			ShoulderPt.X = gdpFShldPt.X
			ShoulderPt.Y = gdpFShldPt.Y
			If udtSetting.ShoulderLength > 0 Then
				ShoulderPt.Y = gdpFShldPt.Y + 0.25
			End If
			Locate(ShoulderPt, NeckPt, udtSetting.ShoulderLength * -1, ShoulderPt)
			gdFShLth = LINELENGTH(NeckPt, ShoulderPt)

			'Rotate Arm depth for Crisscross
			LegLength = LINELENGTH(FUDartPoint, FArmDepth)
			LinePt(FUDartPoint, FArmDepth, LegLength, SideDartAngle, FArmDepth)

			'Rotate shoulder line
			LegLength = LINELENGTH(FUDartPoint, ShoulderPt)
			LinePt(FUDartPoint, ShoulderPt, LegLength, SideDartAngle, ShoulderPt)

			'Rotate neckline
			LegLength = LINELENGTH(FUDartPoint, NeckPt)
			LinePt(FUDartPoint, NeckPt, LegLength, SideDartAngle, NeckPt)

			' The shoulder edge of the facing is FacingWidth along the rotated neck-to-shoulder
			' line.
			Call Locate(NeckPt, ShoulderPt, udtSetting.FacingWidth, ShoulderRight)
			Call AddLineBP(NeckPt, ShoulderRight)

			giFBodySide = 1

			'Flip the front facing to the left
			FArmDepth.X = -FArmDepth.X : FSideWaist.X = -FSideWaist.X
			FUDartPoint.X = -FUDartPoint.X

			' P0 is the midpoint of the mirrored side seam. Rotating it and FArmDepth by twice
			' SideDartAngle gives the mirrored side points.
			LocateMid(FArmDepth, FSideWaist, P0)

			LegLength = LINELENGTH(FUDartPoint, FArmDepth)
			LinePt(FUDartPoint, FArmDepth, LegLength, SideDartAngle * 2, FArmDepth)

			LegLength = LINELENGTH(FUDartPoint, P0)
			LinePt(FUDartPoint, P0, LegLength, SideDartAngle * 2, P1)

			'Locate armhole point
			Call Locate(P1, FArmDepth, 1.0, FArmDepth)

			dpP0.X = FArmDepth.X - 0.25 : dpP0.Y = FArmDepth.Y
			' The neckline arc runs from NeckPt to the armhole point, through a control point 0.25
			' left of that end.
			Call AddArcBP(NeckPt, dpP0, FArmDepth)

			'Locate waist point
			Call Locate(FArmDepth, P1, udtSetting.FacingWidth, P1)
			Call AddLineBP(FArmDepth, P1)

			dpP0.X = P1.X - 0.25 : dpP0.Y = P1.Y
			Call AddArcBP(ShoulderRight, dpP0, P1)

			dpP0.X = ShoulderRight.X + 1 : dpP0.Y = ShoulderRight.Y

			gsPieceName = "Facing Front"
			Call DrawText(dpP0, 129)

			' Seams are skipped for garment type 5 even when SeamAll is positive.
			If giGarmentType <> 5 And udtSetting.SeamAll > 0 Then
				Call AddSeams(129, colFacingFront, True)
			End If

		Catch ex As Exception
			GeneralError(CStr(Reflection.MethodInfo.GetCurrentMethod.Name), ex)
		End Try
	End Sub

	''' <summary>
	''' Follows SheathCrissCrossFacingFront but leaves out the ShoulderLength and WaistFit 3
	''' adjustments and the 1-unit pull toward P1, so the armhole end is the point rotated by the
	''' doubled angle.
	''' </summary>
	Friend Sub DressCrissCrossFacingFront()
		Try

			gActiveCAD.SetLayer(-1, 129)
			gActiveCAD.SetColor(-1, colFacingFront)

			giFBodySide = 0

			Call GetFrontDartPoint(FUDartPoint, FLDartPoint)

			Call BustCupAdjustment(BustAdj)

			Call GetChest(FChest, BChest)
			Call GetWaist(FWaist, BWaist)
			Call GetHip(FHip, BHip)

			Depth = (udtMeas.Cf / 3) * 2

			Call CalcSheathSideBustDart(SideTop, SideBottom, FSideWaist, FArmDepth, SideDartCenter, SideDartPt)
			SideDartAngle = CalcAngle(FUDartPoint, SideTop, SideBottom)

			FArmDepth.Y = FArmDepth.Y + (BustAdj * 2)

			Call GetExtensions(FExtension, BExtension)

			Call CalcNeckline()
			Call CalcNeckShoulderPoints(BustAdj)

			NeckPt.X = gdpFNeckPt.X
			NeckPt.Y = gdpFNeckPt.Y
			ShoulderPt.X = gdpFShldPt.X
			ShoulderPt.Y = gdpFShldPt.Y

			'Rotate Arm depth for Crisscross
			LegLength = LINELENGTH(FUDartPoint, FArmDepth)
			LinePt(FUDartPoint, FArmDepth, LegLength, SideDartAngle, FArmDepth)

			'Rotate shoulder line
			LegLength = LINELENGTH(FUDartPoint, ShoulderPt)
			LinePt(FUDartPoint, ShoulderPt, LegLength, SideDartAngle, ShoulderPt)

			'Rotate neckline
			LegLength = LINELENGTH(FUDartPoint, NeckPt)
			LinePt(FUDartPoint, NeckPt, LegLength, SideDartAngle, NeckPt)

			Call Locate(NeckPt, ShoulderPt, udtSetting.FacingWidth, ShoulderRight)
			Call AddLineBP(NeckPt, ShoulderRight)

			giFBodySide = 1

			'Flip the front facing to the left
			FArmDepth.X = -FArmDepth.X : FSideWaist.X = -FSideWaist.X
			FUDartPoint.X = -FUDartPoint.X

			LocateMid(FArmDepth, FSideWaist, P0)

			LegLength = LINELENGTH(FUDartPoint, FArmDepth)
			LinePt(FUDartPoint, FArmDepth, LegLength, SideDartAngle * 2, FArmDepth)

			LegLength = LINELENGTH(FUDartPoint, P0)
			LinePt(FUDartPoint, P0, LegLength, SideDartAngle * 2, P1)

			dpP0.X = FArmDepth.X - 0.25 : dpP0.Y = FArmDepth.Y
			Call AddArcBP(NeckPt, dpP0, FArmDepth)

			'Locate waist point
			Call Locate(FArmDepth, P1, udtSetting.FacingWidth, P1)
			Call AddLineBP(FArmDepth, P1)

			dpP0.X = P1.X - 0.25 : dpP0.Y = P1.Y
			Call AddArcBP(ShoulderRight, dpP0, P1)

			dpP0.X = ShoulderRight.X + 1 : dpP0.Y = ShoulderRight.Y

			gsPieceName = "Facing Front"
			Call DrawText(dpP0, 129)

			If giGarmentType <> 5 And udtSetting.SeamAll > 0 Then
				Call AddSeams(129, colFacingFront, True)
			End If

		Catch ex As Exception
			GeneralError(CStr(Reflection.MethodInfo.GetCurrentMethod.Name), ex)
		End Try
	End Sub

	''' <summary>
	''' Dartless crisscross facing: CalcUpperFrontDarts supplies the shoulder and armhole points.
	''' The mirrored armhole end is placed by side-seam length instead of by rotation.
	''' </summary>
	Friend Sub SheathCrissCrossNoDartsFacingFront()
		Try

			gActiveCAD.SetLayer(-1, 129)
			gActiveCAD.SetColor(-1, colFacingFront)

			giFBodySide = 0

			Call GetFrontDartPoint(FUDartPoint, FLDartPoint)

			Call BustCupAdjustment(BustAdj)

			Call GetChest(FChest, BChest)
			Call GetWaist(FWaist, BWaist)
			Call GetHip(FHip, BHip)

			Depth = (udtMeas.Cf / 3) * 2

			Call CalcSheathSideBustDart(SideTop, SideBottom, FSideWaist, FArmDepth, SideDartCenter, SideDartPt)
			SideDartAngle = CalcAngle(FUDartPoint, SideTop, SideBottom)

			FArmDepth.Y = FArmDepth.Y + (BustAdj * 2)
			If udtStyle.WaistFit = 3 Then FSideWaist.X = FArmDepth.X

			Call GetExtensions(FExtension, BExtension)

			Call CalcNeckline()

			NeckPt.X = gdpFNeckPt.X
			NeckPt.Y = gdpFNeckPt.Y
			ShoulderPt.X = gdpFShldPt.X
			ShoulderPt.Y = gdpFShldPt.Y

			UArmMid.X = ShoulderPt.X + 0.125
			UArmMid.Y = ShoulderPt.Y - 0.75
			ArmscyeTop.X = UArmMid.X + 0.25 - udtSetting.FChestWidth
			' (Cf - Depth) / 2 + Depth with Depth equal to two thirds of Cf is 5/6 of udtMeas.Cf;
			' Cf = 15 gives 12.5. FChestLevel is then added, Armdrop subtracted and twice BustAdj
			' added.
			ArmscyeTop.Y = ((udtMeas.Cf - Depth) / 2) + Depth + udtSetting.FChestLevel - udtSetting.Armdrop + (BustAdj * 2)

			Call CalcUpperFrontDarts(NeckPt, ShoulderPt, FUDartPoint, UArmMid, LArmMid, FArmDepth, SideDartAngle, ShoulderRight, ShoulderLeft, ArmscyeTop, ArmscyeBottom)

			Call Locate(NeckPt, ShoulderPt, udtSetting.FacingWidth, ShoulderRight)
			Call AddLineBP(NeckPt, ShoulderRight)

			' Applied again after CalcUpperFrontDarts, which receives FArmDepth, so FSideWaist.X
			' matches FArmDepth.X as that call leaves it.
			If udtStyle.WaistFit = 3 Then FSideWaist.X = FArmDepth.X

			giFBodySide = 1

			'Flip the front facing to the left
			FArmDepth.X = -FArmDepth.X : FSideWaist.X = -FSideWaist.X
			FUDartPoint.X = -FUDartPoint.X

			' The armhole end is half of gdFSideseamLength from the mirrored side waist toward the
			' arm depth, so the result depends on the value a previous routine stored in that
			' global.
			Call Locate(FSideWaist, FArmDepth, gdFSideseamLength / 2, FArmDepth)

			' The arc control point lies 0.25 left of and 0.05 above the armhole end.
			dpP0.X = FArmDepth.X - 0.25 : dpP0.Y = FArmDepth.Y + 0.05
			Call AddArcBP(NeckPt, dpP0, FArmDepth)

			'Locate waist point
			Call Locate(FArmDepth, FSideWaist, udtSetting.FacingWidth, P1)
			Call AddLineBP(FArmDepth, P1)

			dpP0.X = P1.X - 0.25 : dpP0.Y = P1.Y
			Call AddArcBP(ShoulderRight, dpP0, P1)

			dpP0.X = ShoulderRight.X + 1 : dpP0.Y = ShoulderRight.Y - 1

			gsPieceName = "Facing Front"
			Call DrawText(dpP0, 129)


			If giGarmentType <> 5 And udtSetting.SeamAll > 0 Then
				Call AddSeams(129, colFacingFront, True)
			End If

		Catch ex As Exception
			GeneralError(CStr(Reflection.MethodInfo.GetCurrentMethod.Name), ex)
		End Try
	End Sub

	''' <summary>
	''' Same construction as SheathCrissCrossNoDartsFacingFront, except the mirror step also negates
	''' ArmscyeTop, SideTop, SideBottom, SideDartPt, SideDartCenter, UArmMid and LArmMid.
	''' </summary>
	Friend Sub DressCrissCrossNoDartsFacingFront()
		Try

			gActiveCAD.SetLayer(-1, 129)
			gActiveCAD.SetColor(-1, colFacingFront)

			giFBodySide = 0

			Call GetFrontDartPoint(FUDartPoint, FLDartPoint)

			Call BustCupAdjustment(BustAdj)
			Call GetChest(FChest, BChest)
			Call GetWaist(FWaist, BWaist)
			Call GetHip(FHip, BHip)

			Depth = (udtMeas.Cf / 3) * 2

			Call CalcSheathSideBustDart(SideTop, SideBottom, FSideWaist, FArmDepth, SideDartCenter, SideDartPt)
			SideDartAngle = CalcAngle(FUDartPoint, SideTop, SideBottom)

			FArmDepth.Y = FArmDepth.Y + (BustAdj * 2)
			If udtStyle.WaistFit = 3 Then FSideWaist.X = FArmDepth.X

			Call GetExtensions(FExtension, BExtension)

			Call CalcNeckline()

			NeckPt.X = gdpFNeckPt.X
			NeckPt.Y = gdpFNeckPt.Y
			ShoulderPt.X = gdpFShldPt.X
			ShoulderPt.Y = gdpFShldPt.Y

			UArmMid.X = ShoulderPt.X + 0.125
			UArmMid.Y = ShoulderPt.Y - 0.75
			ArmscyeTop.X = UArmMid.X + 0.25 - udtSetting.FChestWidth
			ArmscyeTop.Y = ((udtMeas.Cf - Depth) / 2) + Depth + udtSetting.FChestLevel - udtSetting.Armdrop + (BustAdj * 2)

			Call CalcUpperFrontDarts(NeckPt, ShoulderPt, FUDartPoint, UArmMid, LArmMid, FArmDepth, SideDartAngle, ShoulderRight, ShoulderLeft, ArmscyeTop, ArmscyeBottom)

			Call Locate(NeckPt, ShoulderPt, udtSetting.FacingWidth, ShoulderRight)
			Call AddLineBP(NeckPt, ShoulderRight)

			If udtStyle.WaistFit = 3 Then FSideWaist.X = FArmDepth.X

			giFBodySide = 1

			'Flip the front facing to the left
			ArmscyeTop.X = -ArmscyeTop.X
			FArmDepth.X = -FArmDepth.X
			SideTop.X = -SideTop.X
			SideBottom.X = -SideBottom.X
			SideDartPt.X = -SideDartPt.X
			SideDartCenter.X = -SideDartCenter.X
			FSideWaist.X = -FSideWaist.X
			FUDartPoint.X = -FUDartPoint.X
			UArmMid.X = -UArmMid.X
			LArmMid.X = -LArmMid.X

			Call Locate(FSideWaist, FArmDepth, gdFSideseamLength / 2, FArmDepth)

			dpP0.X = FArmDepth.X - 0.25 : dpP0.Y = FArmDepth.Y + 0.05
			Call AddArcBP(NeckPt, dpP0, FArmDepth)

			'Locate waist point
			Call Locate(FArmDepth, FSideWaist, udtSetting.FacingWidth, P1)
			Call AddLineBP(FArmDepth, P1)

			dpP0.X = P1.X - 0.25 : dpP0.Y = P1.Y
			Call AddArcBP(ShoulderRight, dpP0, P1)

			dpP0.X = ShoulderRight.X + 1 : dpP0.Y = ShoulderRight.Y - 1

			gsPieceName = "Facing Front"
			Call DrawText(dpP0, 129)

			If giGarmentType <> 5 And udtSetting.SeamAll > 0 Then
				Call AddSeams(129, colFacingFront, True)
			End If

		Catch ex As Exception
			GeneralError(CStr(Reflection.MethodInfo.GetCurrentMethod.Name), ex)
		End Try
	End Sub

	''' <summary>
	''' Sundress front facing: a neckline from a center-front point at Depth + 1 to the arm depth, a
	''' side edge FacingWidth deep, and a bottom edge or a center-front strip. It then draws the
	''' back facing. There is no Try here, so errors reach the caller.
	''' </summary>
	Friend Sub SundressSheathFacingFront()
		Call BustCupAdjustment(BustAdj)

		Call GetFrontDartPoint(FUDartPoint, FLDartPoint)
		Call GetChest(FChest, BChest)
		Call GetWaist(FWaist, BWaist)
		Call GetHip(FHip, BHip)

		Depth = (udtMeas.Cf / 3) * 2

		' The front chest is narrowed by 0.5 before it fixes the arm-depth X.
		FChest = FChest - 0.5
		FArmDepth.X = -FChest : FArmDepth.Y = Depth

		CfNeckPt.X = 0
		CfNeckPt.Y = Depth + 1

		Call CalcSheathSideBustDart(SideTop, SideBottom, FSideWaist, FArmDepth, SideDartCenter, SideDartPt)

		' Only necklines 3 and 22 are drawn here. Any other value is overwritten with 3 in
		' udtStyle and stays that way after this call.
		If udtStyle.FNeckline <> 3 And udtStyle.FNeckline <> 22 Then
			udtStyle.FNeckline = 3
		End If

		' Closures 0 and 6 end the facing FacingWidth below the arm depth; other closures run it
		' to Y = -FinLength.
		Select Case udtStyle.UClosure
			Case 0, 6
				FrontFinLength = FArmDepth.Y - udtSetting.FacingWidth
			Case Else
				FrontFinLength = -(udtSetting.FinLength)
		End Select

		Call GetExtensions(FExtension, BExtension)
		Call DrawAlternateCenterFront(CfNeckPt, FrontFinLength, FExtension, 129, colFacingFront)

		gActiveCAD.SetLayer(-1, 129)
		gActiveCAD.SetColor(-1, colFacingFront)

		Select Case udtStyle.FNeckline
			Case 22
				' Neckline 22 is a single arc from center front to the arm depth, leaving center
				' front level through a control point 0.25 left.
				dpP1.X = -0.25 : dpP1.Y = CfNeckPt.Y
				Call AddArcBP(CfNeckPt, dpP1, FArmDepth)

			Case 3
				' Neckline 3 is two straight lines meeting 1 left of the dart point X and 3 above
				' Depth. FArmDepth is re-set to (-FChest, Depth) before the second line, the value
				' it had before CalcSheathSideBustDart.
				dpP1.X = FUDartPoint.X - 1 : dpP1.Y = Depth + 3
				Call AddLineBP(CfNeckPt, dpP1)
				dpP1.X = FUDartPoint.X - 1 : dpP1.Y = Depth + 3
				FArmDepth.X = -FChest : FArmDepth.Y = Depth
				Call AddLineBP(dpP1, FArmDepth)

		End Select

		' The side edge drops FacingWidth straight down; an arm depth at Y = 10 with FacingWidth
		' 2.5 ends it at 7.5.
		FSideWaist.X = FArmDepth.X
		FSideWaist.Y = FArmDepth.Y - udtSetting.FacingWidth

		Call AddLineBP(FArmDepth, FSideWaist)

		' For closures other than 0 and 6, the bottom edge stops at X = -FacingWidth. A strip
		' FacingWidth wide then runs down center front to FrontFinLength and closes at the hem.
		Select Case udtStyle.UClosure
			Case 0, 6
				dpP1.X = 0
				dpP1.Y = FSideWaist.Y
				Call AddLineBP(FSideWaist, dpP1)
			Case Else
				dpP0.X = udtSetting.FacingWidth * -1 : dpP0.Y = FArmDepth.Y - udtSetting.FacingWidth
				dpP1.X = udtSetting.FacingWidth * -1 : dpP1.Y = FrontFinLength
				Call AddLineBP(dpP0, dpP1)

				dpP1.X = udtSetting.FacingWidth * -1 : dpP1.Y = FSideWaist.Y
				Call AddLineBP(FSideWaist, dpP1)

				dpP0.X = 0 : dpP0.Y = FrontFinLength
				dpP1.X = udtSetting.FacingWidth * -1 : dpP1.Y = FrontFinLength
				Call AddLineBP(dpP0, dpP1)
		End Select

		If udtSetting.SeamAll > 0 Then
			Call AddSeams(129, colFacingFront, True)
		End If

		' The back facing is drawn before the front label is placed.
		Call SundressSheathFacingBack()

		dpP0.X = -4 : dpP0.Y = Depth - 1
		gsPieceName = "Facing Front"
		Call DrawText(dpP0, 129)

	End Sub

	''' <summary>
	''' Back facing for the sundress and halter fronts: a band FacingWidth deep from the back arm
	''' depth to center back, extended to the finish length for closure 3. The piece is then moved
	''' by SeparatePieces and the offset is recorded.
	''' </summary>
	Friend Sub SundressSheathFacingBack()
		Call GetChest(FChest, BChest)
		Call GetHip(FHip, BHip)
		Call GetWaist(FWaist, BWaist)

		Depth = (udtMeas.Cf / 3) * 2
		' The back chest point at Depth and the back hip point at the waist are measured in from
		' center back at -gdBodyWidth. BArmDepth is placed gdFSideseamLength from the hip point
		' toward the chest point, so the back side seam length follows the front's.
		dpP0.X = -(gdBodyWidth - (BChest - 0.5)) : dpP0.Y = Depth
		dpP1.X = -(gdBodyWidth - (BHip - 0.75)) : dpP1.Y = 0
		Call Locate(dpP1, dpP0, gdFSideseamLength, BArmDepth)

		Dim BDepth As Point2d
		BDepth.X = -gdBodyWidth : BDepth.Y = BArmDepth.Y

		Select Case udtStyle.BClosure
			Case 3
				BackFinLength = -(udtSetting.FinLength)
			Case Else
				' Without closure 3 the back facing stops FacingWidth below the back arm depth.
				BackFinLength = BDepth.Y - udtSetting.FacingWidth
		End Select

		HemAllowance = udtSetting.SeamAll
		Call GetExtensions(FExtension, BExtension)

		Call DrawAlternateCenterBack(BDepth, BackFinLength, BExtension, 139, colFacingBack)

		gActiveCAD.SetLayer(-1, 139)
		gActiveCAD.SetColor(-1, colFacingBack)

		BSideWaist.X = BArmDepth.X : BSideWaist.Y = BArmDepth.Y - udtSetting.FacingWidth
		Call AddLineBP(BArmDepth, BSideWaist)

		Select Case udtStyle.BClosure
			Case 3
				dpP1.X = -gdBodyWidth : dpP1.Y = BArmDepth.Y
				Call AddLineBP(BArmDepth, dpP1)

				' Closure 3 turns the bottom edge into a strip FacingWidth wide beside center
				' back, running down to BackFinLength.
				dpP1.X = -(gdBodyWidth - udtSetting.FacingWidth) : dpP1.Y = BSideWaist.Y
				Call AddLineBP(BSideWaist, dpP1)

				dpP0.X = -(gdBodyWidth - udtSetting.FacingWidth) : dpP0.Y = BackFinLength
				dpP1.X = -(gdBodyWidth - udtSetting.FacingWidth) : dpP1.Y = BSideWaist.Y
				Call AddLineBP(dpP0, dpP1)

				dpP0.X = -gdBodyWidth : dpP0.Y = BackFinLength
				dpP1.X = -(gdBodyWidth - udtSetting.FacingWidth) : dpP1.Y = BackFinLength
				Call AddLineBP(dpP0, dpP1)

			Case Else
				dpP1.X = -gdBodyWidth : dpP1.Y = BArmDepth.Y
				Call AddLineBP(BArmDepth, dpP1)

				dpP0.X = -gdBodyWidth : dpP0.Y = BDepth.Y - udtSetting.FacingWidth
				dpP1.X = BSideWaist.X : dpP1.Y = BDepth.Y - udtSetting.FacingWidth
				Call AddLineBP(dpP0, dpP1)
		End Select

		If udtSetting.SeamAll > 0 Then
			Call AddSeams(139, colFacingBack, True)
		End If

		' SeparatePieces is called for layer 139 with (-FHip, 0), and gdBackXOffset keeps dpP0.X
		' as it stands after that call.
		dpP0.X = -FHip : dpP0.Y = 0
		Call SeparatePieces(139, dpP0)
		gdBackXOffset = dpP0.X

	End Sub

	''' <summary>
	''' Halter front facing: DrawNecklineFront draws the neckline, and this routine adds a short
	''' strap edge, an armhole arc up to it, and the bottom edge or center-front strip. It finishes
	''' with the sundress back facing.
	''' </summary>
	Friend Sub HalterSheathFacingFront()
		Try

			Call BustCupAdjustment(BustAdj)

			Call GetFrontDartPoint(FUDartPoint, FLDartPoint)
			Call GetChest(FChest, BChest)
			Call GetWaist(FWaist, BWaist)
			Call GetHip(FHip, BHip)

			Depth = (udtMeas.Cf / 3) * 2
			Call CalcSheathSideBustDart(SideTop, SideBottom, FSideWaist, FArmDepth, SideDartCenter, SideDartPt)

			FArmDepth.Y = FArmDepth.Y + (BustAdj * 2)
			Depth = (udtMeas.Cf / 3) * 2

			' The arm depth moves 0.5 toward the side waist and then 0.5 toward center front.
			Locate(FArmDepth, FSideWaist, 0.5, FArmDepth)
			FArmDepth.X = FArmDepth.X + 0.5

			Select Case udtStyle.UClosure
				Case 0, 6
					FrontFinLength = FArmDepth.Y - udtSetting.FacingWidth
				Case Else
					FrontFinLength = -(udtSetting.FinLength)
			End Select

			Call DrawNecklineFront(0, FrontFinLength, BustAdj, 129, colFacingFront)

			gActiveCAD.SetLayer(-1, 129)
			gActiveCAD.SetColor(-1, colFacingFront)

			NeckPt.X = gdpFNeckPt.X : NeckPt.Y = gdpFNeckPt.Y
			ShoulderPt.X = gdpFShldPt.X : ShoulderPt.Y = gdpFShldPt.Y

			' The strap's neck edge is a fixed 1.5 along from NeckPt toward the shoulder point.
			Call Locate(NeckPt, ShoulderPt, 1.5, ShoulderPt)
			Call AddLineBP(NeckPt, ShoulderPt)
			dpP1.X = FArmDepth.X + 0.25 : dpP1.Y = FArmDepth.Y + 0.1
			Call AddArcBP(FArmDepth, dpP1, ShoulderPt)

			Dim dpWaistLineEnd As Point2d
			dpWaistLineEnd.X = FArmDepth.X : dpWaistLineEnd.Y = FArmDepth.Y - udtSetting.FacingWidth

			' When the neck depth reaches below the facing bottom, the bottom drops a further half
			' of FNeckDepth. For example, arm depth 9, FacingWidth 2.5, Cf 15 and FNeckDepth 9
			' give 6 < 6.5, so the end moves to 6.5 - 4.5 = 2.
			If (udtMeas.Cf - udtSetting.FNeckDepth) < dpWaistLineEnd.Y Then
				dpWaistLineEnd.Y = FArmDepth.Y - udtSetting.FacingWidth - (udtSetting.FNeckDepth / 2)
			End If

			Select Case udtStyle.UClosure
				Case 0, 6
					Call AddLineBP(FArmDepth, dpWaistLineEnd)
					dpP1.X = 0
					dpP1.Y = dpWaistLineEnd.Y
					Call AddLineBP(dpWaistLineEnd, dpP1)
				Case Else
					dpP0.X = udtSetting.FacingWidth * -1 : dpP0.Y = dpWaistLineEnd.Y
					dpP1.X = udtSetting.FacingWidth * -1 : dpP1.Y = FrontFinLength
					Call AddLineBP(dpP0, dpP1)
					dpP1.X = udtSetting.FacingWidth * -1 : dpP1.Y = dpWaistLineEnd.Y
					Call AddLineBP(dpWaistLineEnd, dpP1)
					Call AddLineBP(FArmDepth, dpWaistLineEnd)
					dpP0.X = 0 : dpP0.Y = FrontFinLength
					dpP1.X = udtSetting.FacingWidth * -1 : dpP1.Y = FrontFinLength
					Call AddLineBP(dpP0, dpP1)
			End Select

			If udtSetting.SeamAll > 0 Then
				Call AddSeams(129, colFacingFront, True)
			End If

			dpP0.X = ShoulderPt.X + 2 : dpP0.Y = Depth + 2

			gsPieceName = "Facing Front"
			Call DrawText(dpP0, 129)

			Call SundressSheathFacingBack()

		Catch ex As Exception
			GeneralError(CStr(Reflection.MethodInfo.GetCurrentMethod.Name), ex)
		End Try
	End Sub

	''' <summary>
	''' Tie-top front facing: a center-front neckline arc to the inner side of a tie rectangle 2
	''' wide and 10 tall above ArmscyeTop, a lower armhole arc, a side edge, and the bottom or
	''' center-front strip. It then draws the matching back.
	''' </summary>
	Friend Sub TieTopFacingFront()
		Try

			gActiveCAD.SetLayer(-1, 129)
			gActiveCAD.SetColor(-1, colFacingFront)

			' GetSkirtFinLength also fills the side lengths and HemAllowance; the FrontFinLength
			' it returns is replaced by the closure choice below.
			Call GetSkirtFinLength(FrontFinLength, BackFinLength, SideFrontFinLength, SideBackFinLength, HemAllowance)
			Call GetChest(FChest, BChest)
			Call GetHip(FHip, BHip)
			Call GetWaist(FWaist, BWaist)

			'Plot the Neckline and Shoulder Line
			Call CalcNeckline()
			Call CalcNeckShoulderPoints(BustAdj)

			Depth = (udtMeas.Cf / 3) * 2

			' As in SheathWrapDressFacingFront, Depth becomes udtMeas.Cb / 2 - 0.625.
			Dim ArmDepthAdj As Double = Depth + 1 - (udtMeas.Cb / 2)
			Depth = Depth - (ArmDepthAdj - 0.375)

			'Locate Front Armhole and Waist Points
			dpP0.X = -FChest : dpP0.Y = Depth
			dpP1.X = -FHip : dpP1.Y = 0
			Call Locate(dpP0, dpP1, udtSetting.Armdrop, FArmDepth)

			If udtStyle.WaistFit = 3 Then
				FSideWaist.X = FArmDepth.X
			Else
				FSideWaist.X = -(FHip - 0.75)
			End If
			FSideWaist.Y = 0

			FArmDepth.Y = FArmDepth.Y + 0.5

			NeckPt.X = gdpFNeckPt.X
			NeckPt.Y = gdpFNeckPt.Y
			' This local ShoulderPt shadows the module field, so the shoulder copied here leaves
			' the shared ShoulderPt unchanged.
			Dim ShoulderPt As Point2d
			ShoulderPt.X = gdpFShldPt.X
			ShoulderPt.Y = gdpFShldPt.Y

			ArmscyeTop.X = ShoulderPt.X + 0.375 - udtSetting.FChestWidth
			' The midpoint of shoulder height and arm depth, plus FChestLevel, lowered by Armdrop.
			ArmscyeTop.Y = ShoulderPt.Y - ((ShoulderPt.Y - FArmDepth.Y) / 2) + udtSetting.FChestLevel - udtSetting.Armdrop

			LArmMid.X = ArmscyeTop.X : LArmMid.Y = ArmscyeTop.Y - 0.25

			CfNeckPt.X = 0
			' The center-front neck point sits 2 below the armhole top.
			CfNeckPt.Y = ArmscyeTop.Y - 2

			Select Case udtStyle.UClosure
				Case 0, 6
					FrontFinLength = FArmDepth.Y - udtSetting.FacingWidth
				Case Else
					FrontFinLength = -(udtSetting.FinLength)
			End Select

			Call GetExtensions(FExtension, BExtension)

			Call DrawAlternateCenterFront(CfNeckPt, FrontFinLength, FExtension, 129, colFacingFront)

			' The neckline leaves center front level, through a point 0.25 left, and ends at the
			' tie's inner corner 2 right of ArmscyeTop.
			dpP1.X = -0.25 : dpP1.Y = CfNeckPt.Y
			dpP2.X = ArmscyeTop.X + 2 : dpP2.Y = ArmscyeTop.Y
			Call AddArcBP(CfNeckPt, dpP1, dpP2)

			Call AddArcBP(ArmscyeTop, LArmMid, FArmDepth)

			' These three lines outline the tie: verticals at ArmscyeTop.X + 2 and ArmscyeTop.X,
			' each 10 tall, joined across the top. The neckline and armhole arcs meet their lower
			' ends.
			dpP0.X = ArmscyeTop.X + 2 : dpP0.Y = ArmscyeTop.Y : dpP1.X = ArmscyeTop.X + 2 : dpP1.Y = ArmscyeTop.Y + 10
			Call AddLineBP(dpP0, dpP1)

			dpP1.X = ArmscyeTop.X : dpP1.Y = ArmscyeTop.Y + 10
			Call AddLineBP(ArmscyeTop, dpP1)

			dpP0.X = ArmscyeTop.X + 2 : dpP0.Y = ArmscyeTop.Y + 10 : dpP1.X = ArmscyeTop.X : dpP1.Y = ArmscyeTop.Y + 10
			Call AddLineBP(dpP0, dpP1)

			' HemlineSweep 2 with WaistFit 3 drops the side edge vertically FacingWidth; every
			' other case places it FacingWidth along the line toward the side waist.
			Select Case udtStyle.HemlineSweep
				Case 2
					If udtStyle.WaistFit = 3 Then
						FSideWaist.X = FArmDepth.X
						FSideWaist.Y = FArmDepth.Y - udtSetting.FacingWidth
					Else
						Call Locate(FArmDepth, FSideWaist, udtSetting.FacingWidth, FSideWaist)
					End If

				Case Else
					Call Locate(FArmDepth, FSideWaist, udtSetting.FacingWidth, FSideWaist)

			End Select

			Call AddLineBP(FArmDepth, FSideWaist)

			Select Case udtStyle.UClosure
				Case 0, 6
					dpP1.X = 0
					dpP1.Y = FSideWaist.Y
					Call AddLineBP(FSideWaist, dpP1)
				Case Else
					dpP0.X = -udtSetting.FacingWidth : dpP0.Y = FSideWaist.Y
					dpP1.X = -udtSetting.FacingWidth : dpP1.Y = FrontFinLength
					Call AddLineBP(dpP0, dpP1)
					dpP1.X = -udtSetting.FacingWidth : dpP1.Y = FSideWaist.Y
					Call AddLineBP(FSideWaist, dpP1)
					dpP0.X = 0 : dpP0.Y = FrontFinLength
					dpP1.X = -udtSetting.FacingWidth : dpP1.Y = FrontFinLength
					Call AddLineBP(dpP0, dpP1)

			End Select

			dpP0.X = ShoulderPt.X + 2 : dpP0.Y = Depth
			gsPieceName = "Facing Front"
			Call DrawText(dpP0, 129)

			If udtSetting.SeamAll > 0 Then
				Call AddSeams(129, colFacingFront, True)
			End If

			Call TieTopFacingBack()

		Catch ex As Exception
			GeneralError(CStr(Reflection.MethodInfo.GetCurrentMethod.Name), ex)
		End Try
	End Sub

	''' <summary>
	''' Tie-top back facing mirroring the front, with center back at X = -gdBodyWidth and the tie
	''' rectangle left of ArmscyeTop. There is no Try here, so errors reach the caller.
	''' </summary>
	Friend Sub TieTopFacingBack()
		gActiveCAD.SetLayer(-1, 139)
		gActiveCAD.SetColor(-1, colFacingBack)

		giBBodySide = 0

		Call GetSkirtFinLength(FrontFinLength, BackFinLength, SideFrontFinLength, SideBackFinLength, HemAllowance)
		Call GetChest(FChest, BChest)
		Call GetWaist(FWaist, BWaist)
		Call GetHip(FHip, BHip)

		Depth = (udtMeas.Cf / 3) * 2
		BArmDepth.X = -(gdBodyWidth - BChest) : BArmDepth.Y = Depth
		BSideWaist.X = -(gdBodyWidth - (BHip - 0.75)) : BSideWaist.Y = 0

		' With WaistFit 3 and no front darts the back arm depth takes gdpFArmDepth.Y; otherwise
		' CalcBackArmDepth sets it from gdFSideseamLength.
		If udtStyle.WaistFit = 3 And udtStyle.FDarts = 0 Then
			BArmDepth.Y = gdpFArmDepth.Y
		Else
			Call CalcBackArmDepth(gdFSideseamLength, BSideWaist, BArmDepth)
		End If

		' The X positions are set again after the arm-depth step.
		BArmDepth.X = -(gdBodyWidth - BChest)
		If udtStyle.WaistFit = 3 Then
			BSideWaist.X = BArmDepth.X
		Else
			BSideWaist.X = -(gdBodyWidth - (BHip - 0.75))
		End If
		BSideWaist.Y = 0

		Dim ShoulderPt As Point2d
		ShoulderPt.X = gdpBShldPt.X
		ShoulderPt.Y = gdpBShldPt.Y
		ArmscyeTop.X = ShoulderPt.X - 0.375 + udtSetting.BChestWidth
		ArmscyeTop.Y = ShoulderPt.Y - ((ShoulderPt.Y - BArmDepth.Y) / 2) + udtSetting.BChestLevel

		LArmMid.X = ArmscyeTop.X : LArmMid.Y = ArmscyeTop.Y - 0.25

		Dim CBNeckPt As Point2d
		CBNeckPt.X = -gdBodyWidth : CBNeckPt.Y = ArmscyeTop.Y - 2

		Dim CenterBackLength As Double
		Select Case udtStyle.BClosure
			Case 3
				BackFinLength = -(udtSetting.FinLength)
				CenterBackLength = BackFinLength
			Case Else
				' The Y difference from the neck point to the facing bottom; CenterBackLength is
				' then the bottom's Y. With CBNeckPt.Y = 12, BArmDepth.Y = 8 and FacingWidth 2.5,
				' BackFinLength = 6.5 and CenterBackLength = 5.5.
				BackFinLength = CBNeckPt.Y - (BArmDepth.Y - udtSetting.FacingWidth)
				CenterBackLength = CBNeckPt.Y - BackFinLength
		End Select

		HemAllowance = udtSetting.SeamAll

		Call GetExtensions(FExtension, BExtension)

		Call DrawAlternateCenterBack(CBNeckPt, CenterBackLength, BExtension, 139, colFacingBack)

		gActiveCAD.SetLayer(-1, 139)
		gActiveCAD.SetColor(-1, colFacingBack)

		dpP1.X = -(gdBodyWidth - 0.25) : dpP1.Y = CBNeckPt.Y
		dpP2.X = ArmscyeTop.X - 2 : dpP2.Y = ArmscyeTop.Y
		Call AddArcBP(CBNeckPt, dpP1, dpP2)

		Call AddArcBP(ArmscyeTop, LArmMid, BArmDepth)
		dpP0.X = ArmscyeTop.X - 2 : dpP0.Y = ArmscyeTop.Y : dpP1.X = ArmscyeTop.X - 2 : dpP1.Y = ArmscyeTop.Y + 10
		Call AddLineBP(dpP0, dpP1)
		dpP1.X = ArmscyeTop.X : dpP1.Y = ArmscyeTop.Y + 10
		Call AddLineBP(ArmscyeTop, dpP1)
		dpP0.X = ArmscyeTop.X - 2 : dpP0.Y = ArmscyeTop.Y + 10 : dpP1.X = ArmscyeTop.X : dpP1.Y = ArmscyeTop.Y + 10
		Call AddLineBP(dpP0, dpP1)

		' Only WaistFit 1 and 3 move BSideWaist. For closures 0 and 1 its Y is then set to
		' CBNeckPt.Y - BackFinLength, which equals BArmDepth.Y - FacingWidth. Other fits leave it
		' on the waist line.
		Select Case udtStyle.WaistFit
			Case 1
				Call Locate(BArmDepth, BSideWaist, udtSetting.FacingWidth, BSideWaist)
				If udtStyle.BClosure = 0 Or udtStyle.BClosure = 1 Then
					BSideWaist.Y = CBNeckPt.Y - BackFinLength
				End If
			Case 3
				BSideWaist.X = BArmDepth.X
				BSideWaist.Y = BArmDepth.Y - udtSetting.FacingWidth
				If udtStyle.BClosure = 0 Or udtStyle.BClosure = 1 Then
					BSideWaist.Y = CBNeckPt.Y - BackFinLength
				End If
		End Select

		Call AddLineBP(BArmDepth, BSideWaist)

		Select Case udtStyle.BClosure
			Case 3
				dpP1.X = -(gdBodyWidth - udtSetting.FacingWidth) : dpP1.Y = BSideWaist.Y
				Call AddLineBP(BSideWaist, dpP1)
				dpP0.X = -(gdBodyWidth - udtSetting.FacingWidth) : dpP0.Y = BackFinLength
				dpP1.X = -(gdBodyWidth - udtSetting.FacingWidth) : dpP1.Y = BSideWaist.Y
				Call AddLineBP(dpP0, dpP1)
				dpP0.X = -gdBodyWidth : dpP0.Y = BackFinLength
				dpP1.X = -(gdBodyWidth - udtSetting.FacingWidth) : dpP1.Y = BackFinLength
				Call AddLineBP(dpP0, dpP1)
			Case Else
				dpP0.X = -gdBodyWidth : dpP0.Y = BSideWaist.Y
				Call AddLineBP(dpP0, BSideWaist)
		End Select

		dpP0.X = -(gdBodyWidth - 3) : dpP0.Y = BArmDepth.Y
		gsPieceName = "Facing Back"
		Call DrawText(dpP0, 139)

		If udtSetting.SeamAll > 0 Then
			Call AddSeams(139, colFacingBack, True)
		End If

		' This back piece is separated with the fixed point (-4, 0), and gdBackXOffset is not
		' updated here.
		dpP0.X = -4 : dpP0.Y = 0
		Call SeparatePieces(139, dpP0)

	End Sub

	''' <summary>
	''' Off-shoulder front facing: OffShoulderFrontNeckline and DrawLowerFrontArmhole draw the upper
	''' edges from ArmscyeTop, and this routine adds the side edge and the bottom or center-front
	''' strip. It then draws the back.
	''' </summary>
	Friend Sub SheathOffShoulderFacingFront()
		Try

			gActiveCAD.SetLayer(-1, 129)
			gActiveCAD.SetColor(-1, colFacingFront)

			giFBodySide = 0

			Call BustCupAdjustment(BustAdj)
			Call GetFrontDartPoint(FUDartPoint, FLDartPoint)
			Call GetChest(FChest, BChest)
			Call GetWaist(FWaist, BWaist)
			Call GetHip(FHip, BHip)

			Call CalcSheathSideBustDart(SideTop, SideBottom, FSideWaist, FArmDepth, SideDartCenter, SideDartPt)
			FArmDepth.Y = FArmDepth.Y + (BustAdj * 2)

			Select Case udtStyle.UClosure
				Case 0, 6
					FrontFinLength = FArmDepth.Y - udtSetting.FacingWidth
					BackFinLength = FArmDepth.Y - udtSetting.FacingWidth
				Case Else
					' Zeros are passed for the side lengths; in both branches BackFinLength ends
					' FacingWidth below the front arm depth.
					Call GetSkirtFinLength(FrontFinLength, BackFinLength, 0, 0, HemAllowance)
					BackFinLength = FArmDepth.Y - udtSetting.FacingWidth
			End Select

			Call CalcNeckline()
			Call CalcNeckShoulderPoints(BustAdj)

			ArmscyeTop.X = gdpFShldPt.X + 0.375 - udtSetting.FChestWidth
			' The midpoint of shoulder height and the adjusted arm depth, plus FChestLevel and
			' twice BustAdj.
			ArmscyeTop.Y = gdpFShldPt.Y - ((gdpFShldPt.Y - FArmDepth.Y) / 2) + udtSetting.FChestLevel + (BustAdj * 2)
			LArmMid.X = ArmscyeTop.X : LArmMid.Y = ArmscyeTop.Y - 0.25

			Call OffShoulderFrontNeckline(ArmscyeTop, FrontFinLength, 129, colFacingFront)

			gActiveCAD.SetLayer(-1, 129)
			gActiveCAD.SetColor(-1, colFacingFront)

			Call DrawLowerFrontArmhole(ArmscyeTop, FArmDepth)

			Call Locate(FArmDepth, FSideWaist, udtSetting.FacingWidth, FSideWaist)
			Call AddLineBP(FArmDepth, FSideWaist)

			Select Case udtStyle.UClosure
				Case 0, 6
					dpP1.X = 0
					dpP1.Y = FSideWaist.Y
					Call AddLineBP(FSideWaist, dpP1)

				Case Else
					dpP0.X = -udtSetting.FacingWidth : dpP0.Y = FSideWaist.Y
					dpP1.X = -udtSetting.FacingWidth : dpP1.Y = FrontFinLength
					Call AddLineBP(dpP0, dpP1)

					dpP1.X = -udtSetting.FacingWidth : dpP1.Y = FSideWaist.Y
					Call AddLineBP(FSideWaist, dpP1)

					dpP0.X = 0 : dpP0.Y = FrontFinLength
					dpP1.X = -udtSetting.FacingWidth : dpP1.Y = FrontFinLength
					Call AddLineBP(dpP0, dpP1)
			End Select

			dpP0.X = FArmDepth.X + 3 : dpP0.Y = FSideWaist.Y + 2
			gsPieceName = "Facing Front"
			Call DrawText(dpP0, 129)

			If udtSetting.SeamAll > 0 Then
				Call AddSeams(129, colFacingFront, True)
			End If

			Call SheathOffShoulderFacingBack()

		Catch ex As Exception
			GeneralError(CStr(Reflection.MethodInfo.GetCurrentMethod.Name), ex)
		End Try
	End Sub

	''' <summary>
	''' Off-shoulder back facing. Depth here is half of udtMeas.Cb, and the facing bottom is
	''' FacingWidth below the back arm depth.
	''' </summary>
	Friend Sub SheathOffShoulderFacingBack()
		gActiveCAD.SetLayer(-1, 139)
		gActiveCAD.SetColor(-1, colFacingBack)

		giBBodySide = 0

		Call GetChest(FChest, BChest)
		Call GetWaist(FWaist, BWaist)
		Call GetHip(FHip, BHip)

		Depth = udtMeas.Cb / 2
		BArmDepth.X = -(gdBodyWidth - BChest) : BArmDepth.Y = Depth
		' With back torso darts the side waist uses the hip less 0.75; without them it uses the
		' back waist.
		If udtStyle.NumBTorsoDarts > 0 Then
			BSideWaist.X = -(gdBodyWidth - (BHip - 0.75))
		Else
			BSideWaist.X = -(gdBodyWidth - BWaist)
		End If

		BSideWaist.Y = 0

		Call CalcBackArmDepth(gdFSideseamLength, BSideWaist, BArmDepth)

		BackFinLength = BArmDepth.Y - udtSetting.FacingWidth
		HemAllowance = udtSetting.SeamAll
		ArmscyeTop.X = gdpBShldPt.X - 0.375 + udtSetting.BChestWidth
		ArmscyeTop.Y = gdpBShldPt.Y - ((gdpBShldPt.Y - BArmDepth.Y) / 2)
		LArmMid.X = ArmscyeTop.X : LArmMid.Y = ArmscyeTop.Y - 0.25

		Call OffShoulderBackNeckline(ArmscyeTop, BackFinLength, 139, colFacingBack)

		gActiveCAD.SetLayer(-1, 139)
		gActiveCAD.SetColor(-1, colFacingBack)

		Call DrawLowerBackArmhole(ArmscyeTop, BArmDepth)

		Call Locate(BArmDepth, BSideWaist, udtSetting.FacingWidth, BSideWaist)

		' BWaistStyle 1 puts the side end level with the facing bottom instead of FacingWidth
		' along the side seam.
		If udtStyle.BWaistStyle = 1 Then
			BSideWaist.Y = BackFinLength
		End If

		Call AddLineBP(BArmDepth, BSideWaist)
		dpP0.X = -gdBodyWidth : dpP0.Y = BackFinLength
		Call AddLineBP(dpP0, BSideWaist)

		dpP0.X = -(gdBodyWidth - 3) : dpP0.Y = BSideWaist.Y + 2
		gsPieceName = "Facing Back"
		Call DrawText(dpP0, 139)

		If udtSetting.SeamAll > 0 Then
			Call AddSeams(139, colFacingBack, True)
		End If

		dpP0.X = -FHip : dpP0.Y = 0
		Call SeparatePieces(139, dpP0)
		gdBackXOffset = dpP0.X

	End Sub

	''' <summary>
	''' Strapped front facing: StrappedFrontNecklines draws the neckline, and this routine adds the
	''' strap-end lines, the lower armhole, the side edge and the bottom or center-front strip. It
	''' records front armhole lengths and then draws the back.
	''' </summary>
	Friend Sub StrappedSheathFacingFront()
		Try
			Call BustCupAdjustment(BustAdj)

			Call GetFrontDartPoint(FUDartPoint, FLDartPoint)
			Call GetChest(FChest, BChest)
			Call GetWaist(FWaist, BWaist)
			Call GetHip(FHip, BHip)

			Call CalcSheathSideBustDart(SideTop, SideBottom, FSideWaist, FArmDepth, SideDartCenter, SideDartPt)

			FArmDepth.Y = FArmDepth.Y + (BustAdj * 2)

			Depth = udtMeas.Cb / 2

			Select Case udtStyle.UClosure
				Case 0, 6
					FrontFinLength = FArmDepth.Y - udtSetting.FacingWidth
				Case Else
					Call GetSkirtFinLength(FrontFinLength, BackFinLength, 0, 0, HemAllowance)
			End Select

			Call StrappedFrontNecklines(SideDartAngle, FrontFinLength, BustAdj, 129, colFacingFront)

			gActiveCAD.SetLayer(-1, 129)
			gActiveCAD.SetColor(-1, colFacingFront)

			NeckPt.X = gdpFNeckPt.X : NeckPt.Y = gdpFNeckPt.Y
			ShoulderPt.X = gdpFShldPt.X : ShoulderPt.Y = gdpFShldPt.Y

			UArmMid.X = ShoulderPt.X + 0.125
			UArmMid.Y = ShoulderPt.Y - 0.75
			ArmscyeTop.X = UArmMid.X + 0.25 - udtSetting.FChestWidth
			ArmscyeTop.Y = ShoulderPt.Y - ((ShoulderPt.Y - FArmDepth.Y) / 2) + udtSetting.FChestLevel
			LArmMid.X = ArmscyeTop.X : LArmMid.Y = ArmscyeTop.Y - 0.25

			UArmMid.X = gdpFShldPt.X + 0.125
			UArmMid.Y = gdpFShldPt.Y - 0.75

			Call AddLineBP(ArmscyeTop, gdpFArmscyeInt)

			' gdFArmTop is measured on the arc through the shoulder, UArmMid and ArmscyeTop, which
			' is not drawn. Together with the drawn lower arc it gives gdFArmLength.
			gdFArmTop = LENGTHOFARC(gdpFShldPt, UArmMid, ArmscyeTop)

			' A StrapWidth line runs toward positive X from the strap's armscye point.
			dpP0.X = gdpFArmscyeInt.X + udtSetting.StrapWidth : dpP0.Y = gdpFArmscyeInt.Y
			Call AddLineBP(gdpFArmscyeInt, dpP0)

			Call AddArcBP(ArmscyeTop, LArmMid, FArmDepth)
			gdFArmBot = LENGTHOFARC(ArmscyeTop, LArmMid, FArmDepth)

			gdFArmLength = gdFArmTop + gdFArmBot

			' The front uses a filled rectangle at ArmscyeTop; the back routine uses a filled
			' circle at its own ArmscyeTop.
			Call FilledRectangleMarking(ArmscyeTop)

			FSideWaist.X = FArmDepth.X
			FSideWaist.Y = FArmDepth.Y - udtSetting.FacingWidth
			Call AddLineBP(FArmDepth, FSideWaist)

			Select Case udtStyle.UClosure
				Case 0, 6
					dpP1.X = 0
					dpP1.Y = FSideWaist.Y
					Call AddLineBP(FSideWaist, dpP1)
				Case Else
					dpP0.X = udtSetting.FacingWidth * -1 : dpP0.Y = FArmDepth.Y - udtSetting.FacingWidth
					dpP1.X = udtSetting.FacingWidth * -1 : dpP1.Y = FrontFinLength
					Call AddLineBP(dpP0, dpP1)
					dpP1.X = udtSetting.FacingWidth * -1 : dpP1.Y = FSideWaist.Y
					Call AddLineBP(FSideWaist, dpP1)
					dpP0.X = 0 : dpP0.Y = FrontFinLength
					dpP1.X = udtSetting.FacingWidth * -1 : dpP1.Y = FrontFinLength
					Call AddLineBP(dpP0, dpP1)
			End Select

			If udtSetting.SeamAll > 0 Then
				Call AddSeams(129, colFacingFront, True)
			End If

			dpP0.X = FArmDepth.X + 3 : dpP0.Y = FArmDepth.Y
			gsPieceName = "Facing Front"

			Call DrawText(dpP0, 129)

			Call StrappedSheathFacingBack()

		Catch ex As Exception
			GeneralError(CStr(Reflection.MethodInfo.GetCurrentMethod.Name), ex)
		End Try
	End Sub

	''' <summary>
	''' Strapped back facing, mirroring the front with the strap line toward negative X. It records
	''' back armhole lengths in gdBArmTop, gdBArmBot and gdBArmLength.
	''' </summary>
	Friend Sub StrappedSheathFacingBack()
		Call GetChest(FChest, BChest)
		Call GetWaist(FWaist, BWaist)
		Call GetHip(FHip, BHip)
		Call GetBackSideWaist(BChest, BWaist, BHip, BSideWaist)

		Depth = udtMeas.Cb / 2

		BArmDepth.X = -(gdBodyWidth - BChest) : BArmDepth.Y = Depth
		' This runs before BackFinLength is taken from BArmDepth.Y, so the closure 0/1 finish line
		' uses the adjusted arm depth.
		Call CalcBackArmDepth(gdFSideseamLength, BSideWaist, BArmDepth)

		' The other closures take the skirt finish length. That call also rewrites the shared
		' FrontFinLength and HemAllowance, and HemAllowance is reset to SeamAll next.
		Select Case udtStyle.BClosure
			Case 0, 1
				BackFinLength = BArmDepth.Y - udtSetting.FacingWidth
			Case Else
				GetSkirtFinLength(FrontFinLength, BackFinLength, 0, 0, HemAllowance)
		End Select

		HemAllowance = udtSetting.SeamAll

		Call StrappedBackNecklines(BackFinLength, 139, colFacingBack)

		gActiveCAD.SetLayer(-1, 139)
		gActiveCAD.SetColor(-1, colFacingBack)

		ShoulderPt.X = gdpBShldPt.X : ShoulderPt.Y = gdpBShldPt.Y

		UArmMid.X = ShoulderPt.X - 0.125 : UArmMid.Y = ShoulderPt.Y - 0.75
		ArmscyeTop.X = UArmMid.X - 0.25 + udtSetting.BChestWidth
		ArmscyeTop.Y = ShoulderPt.Y - ((ShoulderPt.Y - BArmDepth.Y) / 2) + udtSetting.BChestLevel

		Call AddLineBP(gdpBArmscyeInt, ArmscyeTop)
		gdBArmTop = LENGTHOFARC(gdpBShldPt, UArmMid, ArmscyeTop)

		dpP0.X = gdpBArmscyeInt.X - udtSetting.StrapWidth : dpP0.Y = gdpBArmscyeInt.Y
		Call AddLineBP(gdpBArmscyeInt, dpP0)

		' BArmDepth.X is set again before the lower armhole arc.
		BArmDepth.X = -(gdBodyWidth - BChest)
		dpP1.X = ArmscyeTop.X : dpP1.Y = ArmscyeTop.Y - 0.25
		Call AddArcBP(ArmscyeTop, dpP1, BArmDepth)

		gdBArmBot = LENGTHOFARC(ArmscyeTop, dpP1, BArmDepth)

		gdBArmLength = gdBArmTop + gdBArmBot

		Call FilledCircleMarking(ArmscyeTop)

		BSideWaist.X = BArmDepth.X
		BSideWaist.Y = BArmDepth.Y - udtSetting.FacingWidth
		Call AddLineBP(BArmDepth, BSideWaist)

		Select Case udtStyle.BClosure
			Case 0, 1
				dpP0.X = -gdBodyWidth : dpP0.Y = BSideWaist.Y
				Call AddLineBP(dpP0, BSideWaist)

			Case Else
				dpP0.X = -(gdBodyWidth - udtSetting.FacingWidth) : dpP0.Y = BArmDepth.Y - udtSetting.FacingWidth
				dpP1.X = dpP0.X : dpP1.Y = BackFinLength
				Call AddLineBP(dpP0, dpP1)
				dpP1.X = -(gdBodyWidth - udtSetting.FacingWidth) : dpP1.Y = BSideWaist.Y
				Call AddLineBP(BSideWaist, dpP1)
				dpP0.X = -gdBodyWidth : dpP0.Y = BackFinLength
				dpP1.X = -(gdBodyWidth - udtSetting.FacingWidth) : dpP1.Y = BackFinLength
				Call AddLineBP(dpP0, dpP1)
		End Select

		dpP0.X = -(gdBodyWidth - 3) : dpP0.Y = Depth + 2
		gsPieceName = "Facing Back"
		Call DrawText(dpP0, 139)

		If udtSetting.SeamAll > 0 Then
			Call AddSeams(139, colFacingBack, True)
		End If

		dpP0.X = -BHip : dpP0.Y = 0
		Call SeparatePieces(139, dpP0)
		gdBackXOffset = dpP0.X
	End Sub

	''' <summary>
	''' Cross-panel front facing: a shoulder edge FacingWidth long, then a line from NeckPt to the
	''' mirrored dart point, down FacingWidth, across FacingWidth and back to the shoulder end.
	''' BackNecklineFacings then draws the back.
	''' </summary>
	Friend Sub SheathCrossPanelFrontFacing()
		Try
			Call BustCupAdjustment(BustAdj)
			Call GetFrontDartPoint(FUDartPoint, FLDartPoint)

			Call CalcNeckline()
			Call CalcNeckShoulderPoints(BustAdj)

			gActiveCAD.SetLayer(-1, 129)
			gActiveCAD.SetColor(-1, colFacingFront)

			NeckPt.X = gdpFNeckPt.X : NeckPt.Y = gdpFNeckPt.Y
			ShoulderPt.X = gdpFShldPt.X : ShoulderPt.Y = gdpFShldPt.Y

			Locate(NeckPt, ShoulderPt, udtSetting.FacingWidth, ShoulderPt)

			Call AddLineBP(NeckPt, ShoulderPt)

			' The grainline is vertical, from 1 to 3 below NeckPt.
			dpP0.X = NeckPt.X : dpP0.Y = NeckPt.Y - 1
			dpP1.X = dpP0.X : dpP1.Y = NeckPt.Y - 3
			Call DrawGrainline(dpP0, dpP1)

			giFBodySide = 1

			' Only the dart point is mirrored, so the facing crosses from the right neck to the
			' opposite side.
			FUDartPoint.X = -FUDartPoint.X

			Call AddLineBP(NeckPt, FUDartPoint)

			CfHem.X = FUDartPoint.X : CfHem.Y = FUDartPoint.Y - udtSetting.FacingWidth
			Call AddLineBP(FUDartPoint, CfHem)

			dpP0.X = CfHem.X - udtSetting.FacingWidth : dpP0.Y = CfHem.Y
			Call AddLineBP(CfHem, dpP0)
			Call AddLineBP(dpP0, ShoulderPt)
			dpP0.X = FUDartPoint.X - 2 : dpP0.Y = FUDartPoint.Y - 0.5
			gsPieceName = "Facing Front"
			Call DrawText(dpP0, 129)

			If udtSetting.SeamAll > 0 Then
				Call AddSeams(129, colFacingFront, True)
			End If

			Call BackNecklineFacings()

		Catch ex As Exception
			GeneralError(CStr(Reflection.MethodInfo.GetCurrentMethod.Name), ex)
		End Try
	End Sub

	Friend Sub SheathRuchedInsetFrontFacing()
		Try
			gActiveCAD.SetLayer(-1, 129)
			gActiveCAD.SetColor(-1, colFacingFront)

			Call BustCupAdjustment(BustAdj)
			' dpP0 receives the second dart point as scratch space.
			Call GetFrontDartPoint(FUDartPoint, dpP0)
			Call CalcNeckline()
			Call CalcNeckShoulderPoints(BustAdj)

			Depth = udtMeas.Cb / 2

			Call CalcSheathSideBustDart(SideTop, SideBottom, FSideWaist, FArmDepth, SideDartCenter, SideDartPt)

			SideDartAngle = CalcAngle(FUDartPoint, SideTop, SideBottom)

			FArmDepth.Y = FArmDepth.Y + (BustAdj * 2)

			ArmscyeTop.Y = gdpFShldPt.Y - ((gdpFShldPt.Y - FArmDepth.Y) / 2) + udtSetting.FChestLevel

			Dim CfNeckPt As Point2d
			CfNeckPt.X = 0

			' Without ruching the neck point is FNeckDepth below the armhole top; with ruching it
			' is FNeckDepth below udtMeas.Cf.
			If Not udtStyle.Ruching Then
				CfNeckPt.Y = ArmscyeTop.Y - udtSetting.FNeckDepth
			Else
				CfNeckPt.Y = udtMeas.Cf - udtSetting.FNeckDepth
			End If

			Dim FrontHem As Point2d
			FrontHem.X = 0
			FrontHem.Y = FUDartPoint.Y - udtSetting.FacingWidth

			NeckPt.X = gdpFNeckPt.X : NeckPt.Y = gdpFNeckPt.Y
			ShoulderPt.X = gdpFShldPt.X : ShoulderPt.Y = gdpFShldPt.Y

			If udtSetting.ShoulderLength > 0 Then
				ShoulderPt.Y = gdpFShldPt.Y + 0.25
			End If
			Locate(ShoulderPt, NeckPt, udtSetting.ShoulderLength * -1, ShoulderPt)

			' ShoulderRight is half the shoulder length from NeckPt plus ShoulderDartPos; a 5
			' shoulder with ShoulderDartPos 0.25 puts it 2.75 along.
			LegLength = LINELENGTH(NeckPt, ShoulderPt) / 2
			LegLength = LegLength + udtSetting.ShoulderDartPos
			Locate(NeckPt, ShoulderPt, LegLength, ShoulderRight)
			LegLength = LINELENGTH(FUDartPoint, ShoulderPt)
			' ShoulderPt is rotated about the dart point by SideDartAngle, and ShoulderLeft is
			' ShoulderRight rotated the same way, so two legs meet at FUDartPoint.
			LinePt(FUDartPoint, ShoulderPt, LegLength, SideDartAngle, ShoulderPt)

			LegLength = LINELENGTH(FUDartPoint, ShoulderRight)
			LinePt(FUDartPoint, ShoulderRight, LegLength, SideDartAngle, ShoulderLeft)

			Call DrawCF(CfNeckPt, FrontHem)

			dpP1.X = -20 : dpP1.Y = CfNeckPt.Y
			' FindInt replaces ShoulderRight with the point where the horizontal line from
			' CfNeckPt toward X = -20 crosses the ShoulderRight-to-dart line, so the neck edge is
			' level.
			Call FindInt(CfNeckPt, dpP1, ShoulderRight, FUDartPoint, ShoulderRight)
			Call AddLineBP(CfNeckPt, ShoulderRight)

			Call AddLineBP(ShoulderRight, FUDartPoint)
			Call AddLineBP(ShoulderLeft, ShoulderPt)
			Call AddLineBP(ShoulderLeft, FUDartPoint)
			dpP0.X = FUDartPoint.X - udtSetting.FacingWidth : dpP0.Y = FrontHem.Y
			Call AddLineBP(FrontHem, dpP0)
			Call AddLineBP(ShoulderPt, dpP0)

			dpP0.X = FUDartPoint.X + 0.5 : dpP0.Y = FUDartPoint.Y
			gsPieceName = "Facing Front"
			Call DrawText(dpP0, 129)

			If udtSetting.SeamAll > 0 Then
				Call AddSeams(129, colFacingFront, True)
				' With seams on, the center-front marks are extended SeamAll above the neck and
				' below the bottom edge.
				dpP0.X = CfNeckPt.X : dpP0.Y = CfNeckPt.Y + udtSetting.SeamAll
				Call DrawCF(CfNeckPt, dpP0)
				dpP0.X = FrontHem.X : dpP0.Y = FrontHem.Y - udtSetting.SeamAll
				Call DrawCF(FrontHem, dpP0)
			End If

			Call BackNecklineFacings()

		Catch ex As Exception
			GeneralError(CStr(Reflection.MethodInfo.GetCurrentMethod.Name), ex)
		End Try
	End Sub

	''' <summary>
	''' Mock-wrap front facing: two mirrored neckline arcs ending at gdpInt1, and two outer arcs
	''' meeting FacingWidth below it. BackNecklineFacings then draws the back.
	''' </summary>
	Friend Sub SheathMockWrapFrontFacing()
		Try

			gActiveCAD.SetLayer(-1, 129)
			gActiveCAD.SetColor(-1, colFacingFront)

			giFBodySide = 0

			Call CalcNeckline()
			Call CalcNeckShoulderPoints(BustAdj)

			NeckPt.X = gdpFNeckPt.X : NeckPt.Y = gdpFNeckPt.Y
			ShoulderPt.X = gdpFShldPt.X : ShoulderPt.Y = gdpFShldPt.Y

			' CfNeckPt is a control point 0.25 along the neck-shoulder line and then 0.25 at
			' gdRAngle; the neckline arc runs from NeckPt through it to gdpInt1.
			Call Locate(NeckPt, ShoulderPt, 0.25, CfNeckPt)
			Call LinePt(NeckPt, CfNeckPt, 0.25, gdRAngle, CfNeckPt)
			Call Locate(NeckPt, ShoulderPt, udtSetting.FacingWidth, P0)
			Call AddLineBP(NeckPt, P0)
			Call AddArcBP(NeckPt, CfNeckPt, gdpInt1)

			' The other half negates X for NeckPt, the control point and the shoulder end; gdpInt1
			' is not mirrored, so both neckline arcs end at the same point.
			CfNeckPt.X = -CfNeckPt.X : NeckPt.X = -NeckPt.X
			P1.X = -P0.X : P1.Y = P0.Y
			Call AddLineBP(NeckPt, P1)
			Call AddArcBP(NeckPt, CfNeckPt, gdpInt1)

			' The facing's lowest point is FacingWidth straight below gdpInt1. Both outer edges
			' arc to it from the shoulder ends through control points shifted 0.1 in X in opposite
			' directions and 0.25 down.
			P2.X = gdpInt1.X : P2.Y = gdpInt1.Y - udtSetting.FacingWidth

			dpP0.X = P0.X + 0.1 : dpP0.Y = P0.Y - 0.25
			Call AddArcBP(P0, dpP0, P2)
			dpP0.X = P1.X - 0.1 : dpP0.Y = P1.Y - 0.25
			Call AddArcBP(P1, dpP0, P2)

			dpP0.X = gdpInt1.X - 0.5 : dpP0.Y = gdpInt1.Y + 0.25
			gsPieceName = "Facing Front"
			Call DrawText(dpP0, 129)

			If udtSetting.SeamAll > 0 Then
				Call AddSeams(129, colFacingFront, True)
			End If

			Call BackNecklineFacings()

		Catch ex As Exception
			GeneralError(CStr(Reflection.MethodInfo.GetCurrentMethod.Name), ex)
		End Try
	End Sub

End Module
