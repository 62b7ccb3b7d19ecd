''' <summary>
''' Drafts yoked sheath and shift pattern pieces onto the active CAD drawing, with one routine per
''' front or back piece. Each routine passes the module fields to shared measurement helpers,
''' derives points in a frame whose waist line is Y = 0 and whose centre front is X = 0, with back
''' pieces placed leftward from -gdBodyWidth. It then adds lines, arcs, markings, labels and seams
''' on numbered layers. The fields are shared and overwritten between routines. The back routines
''' size their side seam from gdFSideseamLength, which the front routines and YokedShift set, so a
''' front must be drafted before its matching back.
''' </summary>
Module modSheathYoked

	Dim FrontFinLength As Double
	''' <summary>
	''' Height of the yoke seam. Each routine first derives it from measurements, then replaces it
	''' with the armhole top (front) or raises it to clear the underarm (back).
	''' </summary>
	Dim YokeDepth As Double

	'global variables
	Dim FArmDepth As Point2d
	Dim FUDartPoint As Point2d
	Dim FLDartPoint As Point2d
	Dim BUDartPoint As Point2d
	Dim BLDartPoint As Point2d
	Dim SideDartAngle As Double
	Dim ShoulderPt As Point2d
	Dim NeckPt As Point2d
	Dim BNeckPt As Point2d
	Dim UArmMid As Point2d
	Dim LArmMid As Point2d
	Dim CbWaist As Double
	Dim BWDart As Double
	Dim CfNeckPt As Point2d
	Dim FSideWaist As Point2d
	Dim BSideWaist As Point2d
	Dim FSideHem As Point2d
	Dim BArmDepth As Point2d
	Dim WaistRightDart As Point2d
	Dim WaistLeftDart As Point2d
	Dim SideDartCenter As Point2d
	Dim ArmscyeBottom As Point2d
	Dim ArmscyeTop As Point2d
	Dim ShoulderLeft As Point2d
	Dim ShoulderRight As Point2d
	Dim BChest As Double
	''' <summary>
	''' Scratch points for temporary endpoints, label anchors and offsets; they are rewritten before
	''' each new use.
	''' </summary>
	Dim dpP0 As Point2d, dpP1 As Point2d
	Dim FChest As Double
	Dim Depth As Double
	Dim FWaist As Double
	Dim LegLength As Double
	Dim P0 As Point2d
	Dim P1 As Point2d
	Dim P2 As Point2d
	Dim BackFinLength As Double
	Dim SideFrontFinLength As Double
	Dim SideBackFinLength As Double
	Dim FWDart As Double
	Dim FHip As Double
	Dim BHip As Double
	Dim dAngle As Double
	Dim SideTop As Point2d
	Dim SideBottom As Point2d
	Dim SideDartPt As Point2d
	Dim BustAdj As Double
	Dim BWaist As Double
	Dim CfHem As Point2d
	Dim FExtension As Double
	Dim BExtension As Double
	Dim iLayerNum As Integer
	Dim colLayerColor As Color

	'Yoked gathers 
	Friend Sub SheathGathersYokedFront()

		Try

			'get neckline extensions
			GetExtensions(FExtension, BExtension)

			GetSkirtFinLength(FrontFinLength, BackFinLength, SideFrontFinLength, SideBackFinLength)

			BustCupAdjustment(BustAdj)

			GetFrontDartPoint(FUDartPoint, FLDartPoint)

			GetChest(FChest, BChest)

			GetWaist(FWaist, BWaist)

			GetHip(FHip, BHip)

			CalcNeckline()

			CalcNeckShoulderPoints(BustAdj)

			' Underarm level taken as two thirds of the centre-front length, e.g. Cf = 15 gives
			' Depth = 10.
			Depth = (udtMeas.Cf / 3) * 2
			YokeDepth = udtMeas.Cf - udtSetting.FNeckDepth - udtSetting.FYokeDepth

			CalcSheathSideBustDart(SideTop, SideBottom, FSideWaist, FArmDepth, SideDartCenter, SideDartPt)
			' Opening angle of the side bust dart, measured at the bust point between the dart's
			' two legs; later steps swing armhole points by this angle.
			SideDartAngle = CalcAngle(FUDartPoint, SideTop, SideBottom)


			CalcFrontShoulderPt(NeckPt, ShoulderPt)

			CalcFrontArmhole(FArmDepth, UArmMid, ArmscyeTop, LArmMid, ArmscyeBottom)

			' The yoke seam sits at the height of the armhole's top point, so the yoke meets the
			' armscye where the upper armhole ends.
			YokeDepth = ArmscyeTop.Y

			ArmscyeYokeFront(ShoulderPt, ArmscyeTop, UArmMid, BustAdj, YokeDepth)


			GetLayer(iLayerNum, colLayerColor, 1)

			CfNeckPt.X = 0
			CfNeckPt.Y = ArmscyeTop.Y
			GetExtensions(FExtension, BExtension)
			DrawAlternateCenterFront(CfNeckPt, FrontFinLength, FExtension, 100, colUFront)

			' Each LinePt call keeps the point's own distance from FUDartPoint and applies
			' SideDartAngle, swinging it about the bust point. P0 receives the moved ArmscyeTop,
			' while LArmMid and FArmDepth are replaced in place. The unmoved ArmscyeTop is still
			' used for CfNeckPt above.
			LegLength = LINELENGTH(FUDartPoint, ArmscyeTop)
			LinePt(FUDartPoint, ArmscyeTop, LegLength, SideDartAngle, P0)

			LegLength = LINELENGTH(FUDartPoint, LArmMid)
			LinePt(FUDartPoint, LArmMid, LegLength, SideDartAngle, LArmMid)

			LegLength = LINELENGTH(FUDartPoint, FArmDepth)
			LinePt(FUDartPoint, FArmDepth, LegLength, SideDartAngle, FArmDepth)

			' The lower armhole runs through the swung points. The full front armhole adds this
			' arc to gdFArmTop, which this module reads but does not set.
			AddArcBP(P0, LArmMid, FArmDepth)
			gdFArmBot = LENGTHOFARC(P0, LArmMid, FArmDepth)
			gdFArmLength = gdFArmTop + gdFArmBot


			' Yoke seam from the centre front to 1.5 past the bust point, with its outer end
			' marked.
			dpP0.X = FUDartPoint.X + 1.5
			dpP0.Y = YokeDepth
			dpP1.X = 0
			dpP1.Y = YokeDepth
			AddLineBP(dpP0, dpP1)

			RectangleMarking(dpP0)

			' A short arc joins the yoke line's end to the swung armhole top. LocatePtArc then
			' overwrites dpP0 with a point 1 along that arc for a second marking.
			dpP0.X = FUDartPoint.X + 1.5
			dpP0.Y = YokeDepth
			dpP1.X = FUDartPoint.X + 1.25
			dpP1.Y = YokeDepth

			AddArcBP(dpP0, dpP1, P0)

			LocatePtArc(P0, dpP1, dpP0, 1, dpP0)

			RectangleMarking(dpP0)

			' Saved so the back routines can give their side seam the same length.
			gdFSideseamLength = LINELENGTH(FSideWaist, FArmDepth)

			DrawSheathFrontSideseam(FArmDepth, SideTop, SideBottom, FSideWaist)

			If udtStyle.NumFTorsoDarts > 0 Then

				SheathFrontWaistDarts()

			End If

			' When giGarmentType is 5, the skirt and the seam allowances are left out.
			If giGarmentType <> 5 Then

				DrawSheathFrontSkirt(FSideWaist, FHip, iLayerNum, colLayerColor)

			End If

			dpP0.X = -4
			dpP0.Y = Depth
			gsPieceName = "Front"
			DrawStyleText(dpP0, 100)

			If giGarmentType <> 5 And udtSetting.SeamAll > 0 Then

				AddSeams(100, colUFront, True)

			End If

		Catch ex As Exception

			Dim message = CStr(System.Reflection.MethodBase.GetCurrentMethod().Name)
			GeneralError(message, ex)

		End Try

	End Sub

	''' <summary>
	''' Builds the yoked back. It depends on gdFSideseamLength from a front routine, and BustAdj
	''' keeps whatever value a front routine last left in it.
	''' </summary>
	Friend Sub SheathYokedBack()


		GetSkirtFinLength(FrontFinLength, BackFinLength, SideFrontFinLength, SideBackFinLength)

		GetChest(FChest, BChest)

		GetWaist(FWaist, BWaist)

		GetHip(FHip, BHip)

		CalcNeckline()

		CalcNeckShoulderPoints(BustAdj)

		Depth = udtMeas.Cf / 3 * 2

		' Offset subtracted from back shoulder-based heights, e.g. Cf = 15 and Cb = 16 give Depth
		' 10 and CbWaist = 10 + 1 - 8 = 3.
		CbWaist = Depth + 1 - (udtMeas.Cb / 2)

		YokeDepth = udtMeas.Cb - udtSetting.BNeckDepth - udtSetting.BYokeDepth

		Dim centerBackNeckCenter As Point2d
		' The centre back edge lies at X = -gdBodyWidth; its Y is set once the yoke height is
		' final.
		centerBackNeckCenter.X = -gdBodyWidth

		BArmDepth.X = -(gdBodyWidth - BChest)
		BArmDepth.Y = Depth

		' Side waist placed at the back hip width less 0.75 from centre back, e.g. gdBodyWidth 20
		' and BHip 9 give X = -11.75.
		BSideWaist.X = -(gdBodyWidth - (BHip - 0.75))
		BSideWaist.Y = 0

		' BDarts 1, 2 and 3 choose shoulder, neckline or armscye darts; any other value adds no
		' back dart. The neckline dart is referenced 3 in from centre back at underarm level.
		Select Case udtStyle.BDarts
			Case 1
				CalcBackShoulderDarts()
			Case 2
				dpP0.X = -(gdBodyWidth - 3)
				dpP0.Y = Depth

				CalcBackNecklineDarts(dpP0, 0, BNeckPt)
			Case 3
				CalcBackArmscyeDarts()
		End Select

		' The back armhole points are measured from the back shoulder point. ArmscyeTop sits 0.01
		' left of UArmMid, and its height is taken 40% of the way from the shoulder down to Depth,
		' e.g. shoulder Y 16 and Depth 10 give 13.6 before the chest-level, arm-drop and CbWaist
		' adjustments.
		UArmMid.X = gdpBShldPt.X - 0.5 + udtSetting.BChestWidth
		UArmMid.Y = gdpBShldPt.Y - 0.75 + udtSetting.BChestLevel - udtSetting.Armdrop - CbWaist

		ArmscyeTop.X = UArmMid.X - 0.01
		ArmscyeTop.Y = gdpBShldPt.Y - ((gdpBShldPt.Y - Depth) * 0.4) + udtSetting.BChestLevel - udtSetting.Armdrop - CbWaist


		' Locate places BArmDepth at the front side-seam length along the line from the side
		' waist, matching front and back seams. The next line restores the chest X, so only the
		' new Y is kept.
		Locate(BSideWaist, BArmDepth, gdFSideseamLength, BArmDepth)

		BArmDepth.X = -(gdBodyWidth - BChest)

		' A yoke below the underarm height is lifted to 0.25 above it.
		If YokeDepth < BArmDepth.Y Then YokeDepth = BArmDepth.Y + 0.25
		centerBackNeckCenter.Y = YokeDepth

		GetExtensions(FExtension, BExtension)

		ArmscyeDartedYokeBack(gdpBNeckPt, gdpBShldPt, UArmMid, ArmscyeTop, BArmDepth)

		GetLayer(iLayerNum, colLayerColor, 2)

		DrawAlternateCenterBack(centerBackNeckCenter, BackFinLength, BExtension, 104, colUBack)

		' Back yoke seam from the armhole column across to the centre back.
		dpP0.X = UArmMid.X
		dpP0.Y = YokeDepth
		dpP1.X = -gdBodyWidth
		dpP1.Y = YokeDepth
		AddLineBP(dpP0, dpP1)

		' The short drop from the yoke seam to ArmscyeTop is part of the armhole, so its length is
		' kept in gdBArmLine.
		dpP0.X = UArmMid.X
		dpP0.Y = YokeDepth
		AddLineBP(dpP0, ArmscyeTop)

		gdBArmLine = LINELENGTH(dpP0, ArmscyeTop)

		dpP1.X = BArmDepth.X - 0.25
		dpP1.Y = BArmDepth.Y

		' The arc's middle point is 0.25 straight below ArmscyeTop.
		dpP1.X = ArmscyeTop.X
		dpP1.Y = ArmscyeTop.Y - 0.25

		AddArcBP(ArmscyeTop, dpP1, BArmDepth)

		gdBArmBot = LENGTHOFARC(ArmscyeTop, dpP1, BArmDepth)

		' The back armhole total is the externally set top part plus this arc and the short line.
		gdBArmLength = gdBArmTop + gdBArmBot + gdBArmLine

		FilledCircleMarking(ArmscyeTop)

		DrawSheathBackSideseam(BArmDepth, BSideWaist)

		If udtStyle.NumBTorsoDarts > 0 Then

			SheathBackWaistDarts()

		End If

		If giGarmentType <> 5 Then

			DrawSheathBackSkirt(BSideWaist, BHip, iLayerNum, colLayerColor)

		End If

		dpP0.X = -(gdBodyWidth - 2)

		dpP0.Y = Depth
		gsPieceName = "Back"
		DrawText(dpP0, 104)

		If giGarmentType <> 5 And udtSetting.SeamAll > 0 Then

			AddSeams(104, colUBack, True)

		End If

		' The back piece (layer 104) is handed to SeparatePieces with the back offset, and the
		' resulting X is stored in gdBackXOffset.
		GetSeparatePiecesBackOffset(dpP0)
		SeparatePieces(104, dpP0)
		gdBackXOffset = dpP0.X

	End Sub

	'princess seams

	Friend Sub SheathShoulderPrincessYokedFront()
		Try


			GetExtensions(FExtension, BExtension)

			GetFrontDartPoint(FUDartPoint, FLDartPoint)

			GetSkirtFinLength(FrontFinLength, BackFinLength, SideFrontFinLength, SideBackFinLength)

			BustCupAdjustment(BustAdj)

			GetFrontDartPoint(FUDartPoint, FLDartPoint)

			GetChest(FChest, BChest)

			GetWaist(FWaist, BWaist)

			GetHip(FHip, BHip)

			CalcNeckline()

			CalcNeckShoulderPoints(BustAdj)

			FWDart = GetFrontDartWidth(FWaist, FHip)

			Depth = (udtMeas.Cf / 3) * 2

			CalcSheathSideBustDart(SideTop, SideBottom, FSideWaist, FArmDepth, SideDartCenter, SideDartPt)
			SideDartAngle = CalcAngle(FUDartPoint, SideTop, SideBottom)


			CalcFrontShoulderPt(NeckPt, ShoulderPt)

			CalcFrontArmhole(FArmDepth, UArmMid, ArmscyeTop, LArmMid, ArmscyeBottom)

			YokeDepth = ArmscyeTop.Y

			' The top of the princess seam is directly above the bust point on the yoke line. The
			' waist dart legs sit half the dart width either side, e.g. bust X -4 with FWDart 2
			' gives -3 and -5.
			ShoulderRight.X = FUDartPoint.X
			ShoulderRight.Y = YokeDepth

			WaistRightDart.X = FUDartPoint.X + (FWDart / 2)
			WaistRightDart.Y = 0

			WaistLeftDart.X = FUDartPoint.X - (FWDart / 2)
			WaistLeftDart.Y = 0

			' ShoulderLeft is the seam top swung by the side-dart angle. ArmscyeBottom is replaced
			' by the swung armhole top, which the side front piece uses instead of the value from
			' CalcFrontArmhole.
			LegLength = LINELENGTH(FUDartPoint, ShoulderRight)
			LinePt(FUDartPoint, ShoulderRight, LegLength, SideDartAngle, ShoulderLeft)

			LegLength = LINELENGTH(FUDartPoint, ArmscyeTop)
			LinePt(FUDartPoint, ArmscyeTop, LegLength, SideDartAngle, ArmscyeBottom)

			LegLength = LINELENGTH(FUDartPoint, LArmMid)
			LinePt(FUDartPoint, LArmMid, LegLength, SideDartAngle, LArmMid)

			LegLength = LINELENGTH(FUDartPoint, FArmDepth)
			LinePt(FUDartPoint, FArmDepth, LegLength, SideDartAngle, FArmDepth)

			ArmscyeYokeFront(ShoulderPt, ArmscyeTop, UArmMid, BustAdj, YokeDepth)

			CfNeckPt.X = 0
			CfNeckPt.Y = ArmscyeTop.Y

			DrawAlternateCenterFront(CfNeckPt, FrontFinLength, FExtension, 100, colUFront)

			' The centre front panel (layer 1) gets the yoke line, a straight princess seam to the
			' dart leg nearer centre front, a notch 0.25 toward centre front and marks 2 along
			' each seam from the bust point.
			GetLayer(iLayerNum, colLayerColor, 1)

			dpP1.X = 0
			dpP1.Y = YokeDepth
			AddLineBP(ShoulderRight, dpP1)

			AddLineBP(ShoulderRight, FUDartPoint)
			AddLineBP(FUDartPoint, WaistRightDart)

			dpP1.X = WaistRightDart.X + 0.25
			dpP1.Y = WaistRightDart.Y
			DrawNotch(WaistRightDart, dpP1)


			Locate(FUDartPoint, ShoulderRight, 2, P0)
			Locate(FUDartPoint, WaistRightDart, 2, P1)
			FilledRectangleMarking(P0)
			FilledRectangleMarking(P1)

			' The side front panel (layer 7) starts with its yoke segment from the swung seam top
			' to the swung armhole top.
			GetLayer(iLayerNum, colLayerColor, 7)

			AddLineBP(ShoulderLeft, ArmscyeBottom)

			gdFSideseamLength = LINELENGTH(FSideWaist, FArmDepth)

			AddArcBP(ArmscyeBottom, LArmMid, FArmDepth)

			gdFArmBot = LENGTHOFARC(ArmscyeBottom, LArmMid, FArmDepth)

			gdFArmLength = gdFArmTop + gdFArmBot

			' The side front princess seam runs straight from the top to P0, then curves through
			' P2 (1.75 from the bust point) to P1 (2 from it), then runs straight to the outer
			' dart leg at the waist.
			Locate(FUDartPoint, ShoulderLeft, 2, P0)
			Locate(FUDartPoint, WaistLeftDart, 2, P1)
			Locate(FUDartPoint, WaistLeftDart, 1.75, P2)
			FilledRectangleMarking(P0)
			FilledRectangleMarking(P1)

			AddLineBP(ShoulderLeft, P0)
			AddLineBP(WaistLeftDart, P1)

			dpP1.X = WaistLeftDart.X - 0.25
			dpP1.Y = WaistLeftDart.Y
			DrawNotch(WaistLeftDart, dpP1)

			AddArcBP(P0, P2, P1)
			FilledRectangleMarking(P0)
			FilledRectangleMarking(P1)

			DrawSheathFrontSideseam(FArmDepth, SideTop, SideBottom, FSideWaist)

			' Grainline 4 in from the underarm point, running from underarm level to 3 above
			' FrontFinLength.
			dpP0.X = FArmDepth.X + 4
			dpP0.Y = FArmDepth.Y

			dpP1.X = dpP0.X
			dpP1.Y = FrontFinLength + 3
			DrawGrainline(dpP0, dpP1)

			If udtStyle.NumFTorsoDarts > 0 Then

				SheathFrontWaistDarts()

			End If

			If giGarmentType <> 5 Then

				DrawSheathPrincessFrontSkirt(FUDartPoint, WaistRightDart, WaistLeftDart, FSideWaist, FHip)

			End If

			dpP0.X = FUDartPoint.X + 0.5
			dpP0.Y = Depth

			gsPieceName = "Front"
			DrawStyleText(dpP0, 100)

			dpP0.X = FArmDepth.X + 4.25
			dpP0.Y = FArmDepth.Y - 1
			gsPieceName = "Side Front"
			DrawText(dpP0, 102)

			If giGarmentType <> 5 And udtSetting.SeamAll > 0 Then

				AddSeams(100, colUFront, True)

			End If

			If giGarmentType <> 5 And udtSetting.SeamAll > 0 Then

				AddSeams(102, colUSFront, True)

			End If

			' Only the side front (layer 102) is separated here; the front panel stays in place.
			GetSeparatePiecesFrontOffset(dpP0)
			SeparatePieces(102, dpP0)

		Catch ex As Exception

			Dim message = CStr(System.Reflection.MethodBase.GetCurrentMethod().Name)
			GeneralError(message, ex)
		End Try
	End Sub

	Friend Sub SheathShoulderPrincessYokedBack()

		GetSkirtFinLength(FrontFinLength, BackFinLength, SideFrontFinLength, SideBackFinLength)

		GetBackDartPoint(BUDartPoint, BLDartPoint)

		GetChest(FChest, BChest)

		GetWaist(FWaist, BWaist)

		GetHip(FHip, BHip)

		CalcNeckline()

		CalcNeckShoulderPoints(BustAdj)

		BWDart = GetBackDartWidth(BWaist, BHip)

		Depth = (udtMeas.Cf / 3) * 2

		CbWaist = Depth + 1 - (udtMeas.Cb / 2)

		YokeDepth = udtMeas.Cb - udtSetting.BNeckDepth - udtSetting.BYokeDepth

		Dim centerBackNeckCenter As Point2d
		centerBackNeckCenter.X = -gdBodyWidth

		BArmDepth.X = -(gdBodyWidth - BChest)
		BArmDepth.Y = Depth

		BSideWaist.X = -(gdBodyWidth - (BHip - 0.75))
		BSideWaist.Y = 0

		CalcBackShoulderDarts()

		UArmMid.X = gdpBShldPt.X - 0.5 + udtSetting.BChestWidth
		UArmMid.Y = gdpBShldPt.Y - 0.75 + udtSetting.BChestLevel - udtSetting.Armdrop - CbWaist

		ArmscyeTop.X = UArmMid.X - 0.01
		ArmscyeTop.Y = gdpBShldPt.Y - ((gdpBShldPt.Y - Depth) * 0.4) + udtSetting.BChestLevel - udtSetting.Armdrop - CbWaist


		' The back princess seam is vertical above the back dart point. Its top Y is set only
		' after YokeDepth is raised past the underarm.
		ShoulderLeft.X = BUDartPoint.X

		WaistLeftDart.X = BUDartPoint.X - (BWDart / 2)
		WaistLeftDart.Y = 0

		WaistRightDart.X = BUDartPoint.X + (BWDart / 2)
		WaistRightDart.Y = 0

		Locate(BSideWaist, BArmDepth, gdFSideseamLength, BArmDepth)

		BArmDepth.X = -(gdBodyWidth - BChest)

		If YokeDepth < BArmDepth.Y Then YokeDepth = BArmDepth.Y + 0.25
		centerBackNeckCenter.Y = YokeDepth
		ShoulderLeft.Y = YokeDepth

		GetExtensions(FExtension, BExtension)

		ArmscyeDartedYokeBack(gdpBNeckPt, gdpBShldPt, UArmMid, ArmscyeTop, BArmDepth)

		GetLayer(iLayerNum, colLayerColor, 2)

		DrawAlternateCenterBack(centerBackNeckCenter, BackFinLength, BExtension, 104, colUBack)

		' The centre back panel gets the yoke line, a seam from the dart point to the leg nearer
		' centre back, and a notch 0.25 toward centre back.
		dpP0.X = -gdBodyWidth
		dpP0.Y = ShoulderLeft.Y
		AddLineBP(dpP0, ShoulderLeft)

		AddLineBP(BUDartPoint, WaistLeftDart)

		AddLineBP(ShoulderLeft, BUDartPoint)

		FilledCircleMarking(BUDartPoint)

		dpP0.X = WaistLeftDart.X - 0.25
		dpP0.Y = WaistLeftDart.Y
		DrawNotch(WaistLeftDart, dpP0)

		' The side back panel (layer 8) spans from the princess seam to the armhole, reusing the
		' same yoke, drop-line and arc construction as the plain yoked back.
		GetLayer(iLayerNum, colLayerColor, 8)

		dpP0.X = UArmMid.X
		dpP0.Y = YokeDepth
		AddLineBP(dpP0, ShoulderLeft)

		dpP0.X = UArmMid.X
		dpP0.Y = YokeDepth
		AddLineBP(dpP0, ArmscyeTop)

		gdBArmLine = LINELENGTH(dpP0, ArmscyeTop)

		dpP1.X = BArmDepth.X - 0.25
		dpP1.Y = BArmDepth.Y

		dpP1.X = ArmscyeTop.X
		dpP1.Y = ArmscyeTop.Y - 0.25

		AddArcBP(ArmscyeTop, dpP1, BArmDepth)

		gdBArmBot = LENGTHOFARC(ArmscyeTop, dpP1, BArmDepth)

		gdBArmLength = gdBArmTop + gdBArmBot + gdBArmLine

		FilledCircleMarking(ArmscyeTop)

		DrawSheathBackSideseam(BArmDepth, BSideWaist)

		AddLineBP(BUDartPoint, WaistRightDart)
		AddLineBP(ShoulderLeft, BUDartPoint)
		FilledCircleMarking(BUDartPoint)
		dpP0.X = WaistRightDart.X + 0.25
		dpP0.Y = WaistRightDart.Y
		DrawNotch(WaistRightDart, dpP0)

		' With WaistFit 2, the side waist moves directly under the underarm, so the side seam
		' drawn next and the skirt both start from a straight side.
		If udtStyle.WaistFit = 2 Then
			BSideWaist.X = BArmDepth.X
		End If

		AddLineBP(BArmDepth, BSideWaist)

		' Grainline 3 toward centre back from the underarm, down to 3 above BackFinLength.
		dpP0.X = BArmDepth.X - 3
		dpP0.Y = BArmDepth.Y

		dpP1.X = BArmDepth.X - 3
		dpP1.Y = BackFinLength + 3
		DrawGrainline(dpP0, dpP1)

		If udtStyle.NumBTorsoDarts > 0 Then

			SheathBackWaistDarts()

		End If

		If giGarmentType <> 5 Then

			DrawSheathPrincessBackSkirt(BLDartPoint, WaistRightDart, WaistLeftDart, BSideWaist, BHip)

		End If

		dpP0.X = -(gdBodyWidth - 1)
		dpP0.Y = BUDartPoint.Y + 1
		gsPieceName = "Back"
		DrawText(dpP0, 104)

		dpP0.X = BUDartPoint.X + 2
		dpP0.Y = BUDartPoint.Y + 1
		gsPieceName = "Side Back"
		DrawText(dpP0, 105)

		If giGarmentType <> 5 And udtSetting.SeamAll > 0 Then

			AddSeams(104, colUBack, True)

		End If

		If giGarmentType <> 5 And udtSetting.SeamAll > 0 Then

			AddSeams(105, colUSBack, True)

		End If


		' The side back is placed first and its X is saved. The centre back panel then goes 5
		' further left, and that X becomes gdBackXOffset.
		GetSeparatePiecesBackOffset(dpP0)
		SeparatePieces(105, dpP0)
		gdSideBackXOffset = dpP0.X

		dpP0.X = dpP0.X - 5
		SeparatePieces(104, dpP0)

		gdBackXOffset = dpP0.X

	End Sub
	Friend Sub YokedShift()

		Dim c As Point2d

		Try
			GetLayer(iLayerNum, colLayerColor, 1)


			'get chest and hip
			GetFrontChestHipStraight(FChest, FHip)

			' The hem lies FinLength below the waist line, hence the negative value.
			FrontFinLength = 0 - udtSetting.FinLength

			'shift front pattern
			Depth = udtMeas.Cb / 2

			' The body extends out to 1.5 times the front chest, e.g. FChest 10 gives X = -15. The
			' side seam then drops vertically from there to the waist and hem.
			FArmDepth.X = -(FChest * 1.5)
			FArmDepth.Y = Depth - udtSetting.Armdrop

			FSideWaist.X = FArmDepth.X
			FSideWaist.Y = 0

			FSideHem.X = FArmDepth.X
			FSideHem.Y = FrontFinLength

			CfHem.X = 0
			CfHem.Y = FrontFinLength

			Dim centerFrontNeckCenter As Point2d
			centerFrontNeckCenter.X = 0
			centerFrontNeckCenter.Y = udtMeas.Cf - udtSetting.FNeckDepth


			CalcNeckline()
			' The neck and shoulder points are computed with no bust adjustment. They are read
			' only to store the shoulder length in gdFShLth.
			CalcNeckShoulderPoints(0.0#)

			NeckPt.X = gdpFNeckPt.X
			NeckPt.Y = gdpFNeckPt.Y

			ShoulderPt.X = gdpFShldPt.X
			ShoulderPt.Y = gdpFShldPt.Y

			gdFShLth = LINELENGTH(NeckPt, ShoulderPt)

			'sleeve notch
			dpP0.X = FArmDepth.X - 1
			dpP0.Y = FArmDepth.Y
			Locate(FArmDepth, dpP0, udtSetting.SleeveLength, c)

			Dim sleeveNotch As Point2d
			sleeveNotch.X = c.X
			c.Y = FArmDepth.Y
			sleeveNotch.Y = c.Y + 16.0#

			'Set Layer and color
			gActiveCAD.SetLayer(-1, 119)
			gActiveCAD.SetColor(-1, colSleeve)
			' NeckPt is reused as the sleeve's inner top corner, at the front chest X and notch
			' height.
			NeckPt.X = -FChest
			NeckPt.Y = sleeveNotch.Y

			dpP0.X = -FChest
			dpP0.Y = centerFrontNeckCenter.Y
			AddLineBP(dpP0, NeckPt)
			AddLineBP(FArmDepth, dpP0)

			DrawMarkings(NeckPt, sleeveNotch)

			' Seam allowance marks extend SeamAll from each end of the fold edge, inward at the
			' corner and outward at the notch.
			If udtSetting.SeamAll > 0 Then

				dpP0.X = NeckPt.X + udtSetting.SeamAll
				dpP0.Y = NeckPt.Y
				DrawMarkings(NeckPt, dpP0)
				dpP0.X = sleeveNotch.X - udtSetting.SeamAll
				dpP0.Y = sleeveNotch.Y
				DrawMarkings(sleeveNotch, dpP0)
			End If

			dpP0.X = c.X + 3
			dpP0.Y = sleeveNotch.Y - 0.5

			DrawPlaceOnFoldText(dpP0, 0)


			AddLineBP(sleeveNotch, c)
			' The wrist width is twice the sleeve-end length because the sleeve is placed on the
			' fold.
			gdFinWrist = LINELENGTH(sleeveNotch, c) * 2
			AddLineBP(c, FArmDepth)
			dpP0.X = c.X + 3
			dpP0.Y = sleeveNotch.Y - 3
			gsPieceName = "Sleeve"
			DrawText(dpP0, 119)

			GetLayer(iLayerNum, colLayerColor, 1)

			' UClosure 0 draws the centre front with DrawCF and, when seams are on, SeamAll marks
			' above the neck and below the hem. Any other value draws a plain line.
			Select Case udtStyle.UClosure

				Case 0 'open

					DrawCF(centerFrontNeckCenter, CfHem)

					If udtSetting.SeamAll > 0 Then
						dpP0.X = centerFrontNeckCenter.X
						dpP0.Y = centerFrontNeckCenter.Y + udtSetting.SeamAll

						DrawMarkings(centerFrontNeckCenter, dpP0)
						dpP0.X = CfHem.X
						dpP0.Y = CfHem.Y - udtSetting.SeamAll

						DrawMarkings(CfHem, dpP0)
					End If
				Case Else

					AddLineBP(centerFrontNeckCenter, CfHem)

			End Select

			dpP0.X = -FChest
			dpP0.Y = centerFrontNeckCenter.Y

			AddLineBP(dpP0, centerFrontNeckCenter)
			AddLineBP(FArmDepth, dpP0)

			' With HemlineSweep 2, the side hem point swings outward about the underarm by the
			' HemFlare amount converted to an angle. The hem then becomes an arc through a point
			' 0.25 past the centre front hem.
			If udtStyle.HemlineSweep = 2 Then
				LegLength = LINELENGTH(FArmDepth, FSideHem)
				dAngle = INCHtoRAD(FArmDepth, FSideHem, udtSetting.HemFlare)
				LinePt(FArmDepth, FSideHem, LegLength, -dAngle, FSideHem)
			End If

			AddLineBP(FArmDepth, FSideHem)

			' Measured after any flare, so the back side seam matches the flared front length.
			gdFSideseamLength = LINELENGTH(FArmDepth, FSideHem)

			dpP1.X = CfHem.X - 0.25
			dpP1.Y = CfHem.Y

			If udtStyle.HemlineSweep = 2 Then
				AddArcBP(CfHem, dpP1, FSideHem)
			Else

				AddLineBP(CfHem, FSideHem)
			End If

			dpP0.X = FArmDepth.X + 4.0#
			dpP0.Y = FArmDepth.Y
			gsPieceName = "Front"
			DrawStyleText(dpP0, 100)

			GetLayer(iLayerNum, colLayerColor, 1)


			If giGarmentType <> 5 And udtSetting.SeamAll > 0 Then

				AddSeams(100, colUFront, True)

			End If

			If giGarmentType <> 5 And udtSetting.SeamAll > 0 Then

				AddSeams(119, colSleeve, True)

			End If


			' The sleeve (layer 119) is given a fixed offset of -10 in X.
			dpP0.X = -10
			dpP0.Y = 0

			SeparatePieces(119, dpP0)


		Catch ex As Exception

			Dim message = CStr(System.Reflection.MethodBase.GetCurrentMethod().Name)
			GeneralError(message, ex)
		End Try
	End Sub

End Module
