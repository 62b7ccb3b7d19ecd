' Drafts the jumper front and back pattern pieces, in a sheath version and in a dress version with
' an empire waist. Each front routine finishes by calling its matching back routine, so one call
' draws both pieces, and any error in the back is caught and reported by the front's handler. The
' module-level points and lengths are shared scratch state. Each routine reloads the measurements
' into them and then draws in a fixed order: neckline, shoulder, armhole, sideseam, darts, skirt
' or waistline, seams, label.
Option Strict Off
Option Explicit On
Module modJumperStyles

	Dim SideFrontFinLength, SideBackFinLength As Double
	Dim FUDartPoint, FLDartPoint, BLDartPoint, BArmDepth, ArmscyeTop, ArmscyeBottom, NeckPt, ShoulderPt, BUDartPoint, LArmMid, UArmMid As Point2d
	Dim FrontFinLength, BackFinLength As Double
	Dim dpP0, dpP1 As Point2d
	Dim BSideWaist As Point2d
	Dim FChest, BChest, Depth, BWaist, FWaist As Double
	Dim FSideWaist As Point2d
	Dim FHip As Double
	Dim FArmDepth As Point2d
	Dim BHip As Double
	Dim iLayerNum As Integer
	Dim colLayerColor As System.Drawing.Color

	Friend Sub JumperSheathFront()
		Try

			GetSkirtFinLength(FrontFinLength, BackFinLength, SideFrontFinLength, SideBackFinLength)
			GetChest(FChest, BChest)
			GetWaist(FWaist, BWaist)
			GetHip(FHip, BHip)
			GetFrontSideWaist(FChest, FWaist, FHip, FSideWaist)
			' Depth is two thirds of udtMeas.Cf, and the armhole depth sits Armdrop + 2 below it.
			' For example, with Cf = 15 and Armdrop = 1, Depth = 10 and the Y value is 7.
			Depth = udtMeas.Cf / 3 * 2

			'Get the point for the front armscye
			FArmDepth.X = -FChest
			FArmDepth.Y = Depth - (udtSetting.Armdrop + 2)

			'get the necklines
			DrawNecklineFront(0.0, FrontFinLength, 0.0, 100, colUFront)
			'And Calculate the position of the dart points
			GetLayer(iLayerNum, colLayerColor, 1)

			DrawBustPt()

			CalcFrontShoulderPt(NeckPt, ShoulderPt)
			CalcFrontArmhole(FArmDepth, UArmMid, ArmscyeTop, LArmMid, ArmscyeBottom)
			DrawFrontShoulderLine(NeckPt, ShoulderPt, ShoulderPt, ShoulderPt)
			DrawFrontArmhole(NeckPt, ShoulderPt, FChest, FArmDepth, UArmMid, ArmscyeTop, ArmscyeTop, LArmMid)

			' dpP0 and dpP1 are handed to the sideseam call here, and dpP0 is reused afterwards as
			' the label position.
			DrawSheathFrontSideseam(FArmDepth, dpP0, dpP1, FSideWaist)

			If udtStyle.NumFTorsoDarts > 0 Then SheathFrontWaistDarts()


			' When giGarmentType is 5, the skirt and the seam allowances are both skipped.
			If giGarmentType <> 5 Then
				DrawSheathFrontSkirt(FSideWaist, FHip, iLayerNum, colLayerColor)
			End If

			If giGarmentType <> 5 And udtSetting.SeamAll > 0 Then
				AddSeams(100, colUFront, True)
			End If


			' This must be set after the seam and skirt calls, since dpP0 has been reused by then.
			dpP0.X = -3
			dpP0.Y = FArmDepth.Y
			gsPieceName = "Front"

			DrawStyleText(dpP0, 100)


			' The back is drawn inside this Try, so its exceptions are reported under this
			' method's name.
			JumperSheathBack()

		Catch ex As Exception
			Dim ps As String = Reflection.MethodBase.GetCurrentMethod().Name
			GeneralError(ps, ex)
		End Try

	End Sub

	''' <summary>
	''' This routine has no handler of its own, so errors thrown here reach whoever called it.
	''' </summary>
	Friend Sub JumperSheathBack()

		GetSkirtFinLength(FrontFinLength, BackFinLength, SideFrontFinLength, SideBackFinLength)
		GetChest(FChest, BChest)
		GetWaist(FWaist, BWaist)
		GetHip(FHip, BHip)
		Depth = udtMeas.Cf / 3 * 2

		' Back X values are measured inward from -gdBodyWidth, not from zero as on the front.
		BArmDepth.X = -(gdBodyWidth - BChest)
		BArmDepth.Y = Depth - (udtSetting.Armdrop + 2)
		' The waist sits 0.75 inside the hip. For example, with gdBodyWidth = 20 and BHip = 10, X
		' = -(20 - 9.25) = -10.75.
		BSideWaist.X = -(gdBodyWidth - (BHip - 0.75))
		BSideWaist.Y = 0.0
		'get the necklines
		DrawNecklineBack(BackFinLength, 104, colUBack)
		'Calculate the position of the dart points

		GetLayer(iLayerNum, colLayerColor, 2)

		NeckPt.X = gdpBNeckPt.X
		NeckPt.Y = gdpBNeckPt.Y
		ShoulderPt.X = gdpBShldPt.X
		ShoulderPt.Y = gdpBShldPt.Y
		DrawBackShoulderLine(NeckPt, ShoulderPt)
		CalcBackArmhole(ShoulderPt, BArmDepth, UArmMid, ArmscyeTop, LArmMid, ArmscyeBottom)
		DrawBackArmhole(NeckPt, ShoulderPt, BArmDepth, UArmMid, ArmscyeTop, LArmMid)

		DrawSheathBackSideseam(BArmDepth, BSideWaist)

		If udtStyle.NumBTorsoDarts > 0 Then SheathBackWaistDarts()

		If giGarmentType <> 5 Then
			DrawSheathBackSkirt(BSideWaist, BHip, iLayerNum, colLayerColor)
		End If

		dpP0.X = -(gdBodyWidth - 1)
		dpP0.Y = BArmDepth.Y
		gsPieceName = "Back"
		DrawText(dpP0, 104)
		If giGarmentType <> 5 And udtSetting.SeamAll > 0 Then
			AddSeams(104, colUBack, True)
		End If
		'****Separate FB code*******************************
		GetSeparatePiecesBackOffset(dpP0)
		' dpP0 no longer holds the label position here; it carries the offset used to move the
		' back piece apart from the front.
		SeparatePieces(104, dpP0)
		'**************************************************
	End Sub

	Friend Sub DressJumperFront()
		Try

			'*****************************************************************
			'      NOTE: Make sure the empires have a sideseam           *
			'*****************************************************************
			GetLayer(iLayerNum, colLayerColor, 1)

			GetDressWaistLength(FrontFinLength, BackFinLength)
			GetFrontDartPoint(FUDartPoint, FLDartPoint)
			GetChest(FChest, BChest)
			GetWaist(FWaist, BWaist)
			GetHip(FHip, BHip)
			Depth = udtMeas.Cf / 3 * 2
			'Get the point for the front armscye
			FArmDepth.X = -FChest
			FArmDepth.Y = Depth - (udtSetting.Armdrop + 2)
			' The side waist starts 0.75 inside the hip line. For example, with FHip = 10, X =
			' -9.25. The WaistFit check below may still replace this value.
			FSideWaist.X = (-FHip + 0.75)
			FSideWaist.Y = 0
			' The darts receive the length from GetDressWaistLength, and only afterwards is
			' FrontFinLength replaced by the empire length that the neckline uses. Swapping these
			' two calls would change the dart lengths.
			CalcEmpireFrontDarts(FArmDepth, FUDartPoint, FrontFinLength, FWaist, FHip, FSideWaist)
			GetEmpireFinLength(FrontFinLength, BackFinLength)
			'get the necklines
			DrawNecklineFront(0.0, FrontFinLength, 0.0, 100, colUFront)
			'Calculate the position of the dart points
			DrawBustPt()
			CalcFrontShoulderPt(NeckPt, ShoulderPt)
			CalcFrontArmhole(FArmDepth, UArmMid, ArmscyeTop, LArmMid, ArmscyeBottom)
			DrawFrontShoulderLine(NeckPt, ShoulderPt, ShoulderPt, ShoulderPt)
			DrawFrontArmhole(NeckPt, ShoulderPt, FChest, FArmDepth, UArmMid, ArmscyeTop, ArmscyeTop, LArmMid)

			' With WaistFit 2, the sideseam drops straight down from the armhole depth, and the
			' global side waist is kept in step with it.
			If udtStyle.WaistFit = 2 Then
				FSideWaist.X = FArmDepth.X
				gdpFSideWaist.X = FSideWaist.X
			End If
			AddLineBP(FArmDepth, FSideWaist)
			' The front sideseam length is stored globally, but the back routine stores no
			' matching value.
			gdFSideseamLength = LINELENGTH(FArmDepth, FSideWaist)

			EmpireFrontWaistline()
			'Find out if we are beltd
			If udtStyle.BeltedFront = True Or udtStyle.ULength = 2 Then
				gdFWaistLength = FWaist
			End If

			If udtSetting.SeamAll > 0 Then
				AddSeams(100, colUFront, True)
			End If
			'Always run the belt after necklines have been processed
			If udtStyle.ULength = 2 Then
				BeltFront()
			End If
			dpP0.X = ShoulderPt.X + 2
			dpP0.Y = Depth
			gsPieceName = "Front"

			DrawStyleText(dpP0, 100)
			DressJumperBack()

		Catch ex As Exception
			Dim ps As String = Reflection.MethodBase.GetCurrentMethod().Name
			GeneralError(ps, ex)
		End Try

	End Sub

	Friend Sub DressJumperBack()

		'*****************************************************************
		'            NOTE: Make sure the empires have a sideseam           *
		'*****************************************************************

		GetDressWaistLength(FrontFinLength, BackFinLength)
		GetBackDartPoint(BUDartPoint, BLDartPoint)
		GetChest(FChest, BChest)
		GetWaist(FWaist, BWaist)
		GetHip(FHip, BHip)
		Depth = udtMeas.Cf / 3 * 2

		BArmDepth.X = -(gdBodyWidth - BChest)
		BArmDepth.Y = Depth - (udtSetting.Armdrop + 2)

		' BSideWaist is passed in here before this routine assigns it.
		CalcEmpireBackDarts(BArmDepth, BUDartPoint, BackFinLength, BWaist, BHip, BSideWaist)
		GetEmpireFinLength(FrontFinLength, BackFinLength)
		'get the necklines
		DrawNecklineBack(BackFinLength, 104, colUBack)
		'Calculate the position of the dart points

		GetLayer(iLayerNum, colLayerColor, 2)

		NeckPt.X = gdpBNeckPt.X
		NeckPt.Y = gdpBNeckPt.Y
		ShoulderPt.X = gdpBShldPt.X
		ShoulderPt.Y = gdpBShldPt.Y
		DrawBackShoulderLine(NeckPt, ShoulderPt)
		CalcBackArmhole(ShoulderPt, BArmDepth, UArmMid, ArmscyeTop, LArmMid, ArmscyeBottom)
		DrawBackArmhole(NeckPt, ShoulderPt, BArmDepth, UArmMid, ArmscyeTop, LArmMid)
		' This mirrors the front's WaistFit 2 rule, giving a vertical back sideseam.
		If udtStyle.WaistFit = 2 Then
			BSideWaist.X = BArmDepth.X
			gdpBSideWaist.X = BSideWaist.X
		End If
		AddLineBP(BArmDepth, BSideWaist)

		EmpireBackWaistline()
		'Find out if we are belted
		If udtStyle.BeltedBack = True Or udtStyle.ULength = 2 Then
			gdBWaistLength = BWaist
		End If
		dpP0.X = -(gdBodyWidth - 2)
		dpP0.Y = BArmDepth.Y
		gsPieceName = "Back"

		DrawText(dpP0, 104)
		If udtSetting.SeamAll > 0 Then
			AddSeams(104, colUBack, True)
		End If
		'****Separate FB code*******************************
		GetSeparatePiecesBackOffset(dpP0)
		SeparatePieces(104, dpP0)
		'****Separate FB code*******************************
		gdBackXOffset = dpP0.X
		If udtStyle.ULength = 2 Then
			'Always run the belt after necklines and seaedallowance have been processed
			BeltBack()
		End If
	End Sub
End Module
