Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic

''' <summary>
''' Module fields are shared by the front and back pieces, and BlouseBack overwrites ShoulderPt,
''' UArmMid, ArmscyeTop, Depth and dpP0 left by BlouseFront.
''' </summary>
Module modBlouses
	Private NeckPt As modStructures.Point2d
	Private BNeckPt As modStructures.Point2d
	Private ShoulderPt As modStructures.Point2d
	Private ArmscyeBottom As modStructures.Point2d
	Private FSideWaist As modStructures.Point2d
	Private BSideWaist As modStructures.Point2d
	Private dpP0 As modStructures.Point2d
	Private dpP1 As modStructures.Point2d
	Private Depth As Double
	Private FChest As Double
	Private BChest As Double
	Private FWaist As Double
	Private BWaist As Double
	Private FHip As Double
	Private BHip As Double
	Private FArmDepth As modStructures.Point2d
	Private BArmDepth As modStructures.Point2d
	Private ArmscyeTop As modStructures.Point2d
	Private UArmMid As modStructures.Point2d
	Private LArmMid As modStructures.Point2d
	Private FrontFinLength As Double
	Private BackFinLength As Double
	Private SideFrontFinLength As Double
	Private SideBackFinLength As Double
	Private HemAllowance As Double
	Private FUDartPoint As modStructures.Point2d
	Private FLDartPoint As modStructures.Point2d

	Friend Sub BlouseFront()
		' *******************************************************************************************
		' Subroutine: Blouse_Front
		'
		' Purpose   : Draws the front upper garment shape of a dress, vest, coat or blouse.
		'
		' *******************************************************************************************
		Try

			Call GetSkirtFinLength(FrontFinLength, BackFinLength, SideFrontFinLength, _
								   SideBackFinLength, HemAllowance)

			' Get chest value
			Call GetChest(FChest, BChest)

			' Get waist value
			Call GetWaist(FWaist, BWaist)

			' Get hip value
			Call GetHip(FHip, BHip)

			'Get front side waistline point
			Call GetFrontSideWaist(FChest, FWaist, FHip, FSideWaist)

			Call modDartCalculations.GetFrontDartPoint(FUDartPoint, FLDartPoint)

			' Armhole depth is 44% of Cb, e.g. Cb 16 gives 7.04, and with Cf 15 and Armdrop 1 the
			' underarm Y is 15 - 7.04 - 1 = 6.96.
			Depth = (udtMeas.Cb) * 0.44

			' Left Shoulder point

			FArmDepth.X = -FChest
			FArmDepth.Y = (udtMeas.Cf) - Depth - udtSetting.Armdrop

			Call DrawNecklineFront(FrontFinLength, HemAllowance, 100, colUFront)
			' Layer 100 and the front colour are set again before the shoulder, armhole and side
			' lines are drawn.
			gActiveCAD.SetLayer(-1, 100)
			gActiveCAD.SetColor(-1, colUFront)

			' Fields are copied one by one, so the shoulder adjustments below change only the
			' local points.
			NeckPt.X = gdpFNeckPt.X
			NeckPt.Y = gdpFNeckPt.Y
			ShoulderPt.X = gdpFShldPt.X
			ShoulderPt.Y = gdpFShldPt.Y

			' Keep shoulder line horiz. if drop-shoulder style
			If (udtSetting.ShoulderLength > 0) Then ShoulderPt.Y = gdpFShldPt.Y + 0.25

			' Account for shoulder length variable shoulder length
			Call Locate(ShoulderPt, NeckPt, -udtSetting.ShoulderLength, ShoulderPt)
			' Stored so that BlouseBack can give the back shoulder the same length as this front
			' shoulder.
			gdFShLth = LINELENGTH(NeckPt, ShoulderPt)

			Call DrawFrontShoulderLine(NeckPt, ShoulderPt, ShoulderPt, ShoulderPt)

			' The front armhole curve starts 1/8 out and 3/4 down from the shoulder, and the back
			' mirrors it with -1/8.
			UArmMid.X = ShoulderPt.X + 0.125
			UArmMid.Y = ShoulderPt.Y - 0.75

			'*******************************************************************************
			' Draw the front armhole shape.
			'*******************************************************************************
			ArmscyeTop.X = UArmMid.X + 0.25 - udtSetting.FChestWidth
			' Sets the chest-width point halfway between shoulder and underarm, then shifts it by
			' FChestLevel, e.g. shoulder Y 14 and underarm Y 7 give 10.5 plus the level.
			ArmscyeTop.Y = ShoulderPt.Y - (ShoulderPt.Y - FArmDepth.Y) / 2 + udtSetting.FChestLevel

			LArmMid.X = ArmscyeTop.X
			LArmMid.Y = ArmscyeTop.Y - 0.25

			Call DrawFrontArmhole(NeckPt, ShoulderPt, FChest, FArmDepth, UArmMid, _
								  ArmscyeTop, ArmscyeBottom)

			' With this fit and sweep, the side waist collapses onto the underarm point, no side
			' seam is drawn and gdFSideseamLength becomes zero.
			If udtStyle.WaistFit = 3 And udtStyle.HemlineSweep = 2 Then
				FSideWaist.X = FArmDepth.X
				FSideWaist.Y = FArmDepth.Y
			Else
				Select Case udtStyleText.UStyle
					Case "Side Placket"
						DrawSheathUpperSidePlacketFront(FArmDepth, FSideWaist, 100, colUFront)
					Case Else
						' No sideseam darts
						AddLineBP(FArmDepth, FSideWaist)
				End Select

			End If

			gdFSideseamLength = LINELENGTH(FArmDepth, FSideWaist)

			If udtStyle.NumFTorsoDarts > 0 Then Call SheathFrontWaistDarts()


			' Garment type 5 ends at the waist, so it gets no skirt here and no seam lines below.
			If giGarmentType <> 5 Then
				'******************************************************************************
				' Draw front skirt shape.
				'******************************************************************************
				Call DrawSheathFrontSkirt(FSideWaist, FHip)
			End If
			'******************************************************************************
			' Now draw a casing if there is one.
			'******************************************************************************
			If udtStyle.Casing = True Then Call DrawFrontWaistCasing(FChest)

			If giGarmentType <> 5 And udtSetting.SeamAll > 0.0# Then Call AddSeams(100, colUFront, True)

			' Add information and notations to the paper piece on the work space
			dpP0.X = -FChest / 2
			' The label is anchored at half the chest width and half of Cf.
			dpP0.Y = (udtMeas.Cf) / 2

			gsPieceName = "Front"

			DrawStyleText(dpP0, 100)

		Catch ex As Exception
			Dim str As String = Reflection.MethodBase.GetCurrentMethod().Name
			Call GeneralError(str, ex)
		End Try

	End Sub

	''' <summary>
	''' Unlike BlouseFront, this has no error handler, so an exception passes to the caller.
	''' </summary>
	Friend Sub BlouseBack()
		' *******************************************************************************************
		' Subroutine: Blouse_Back
		'
		' Purpose   : Draws the back upper garment shape of a dress, vest, coat or blouse.
		'
		' *******************************************************************************************
		Call GetSkirtFinLength(FrontFinLength, BackFinLength, SideFrontFinLength, _
								 SideBackFinLength, HemAllowance)

		' Get chest value
		Call GetChest(FChest, BChest)

		' Get waist value
		Call GetWaist(FWaist, BWaist)

		' Get hip value
		Call GetHip(FHip, BHip)

		Call GetBackSideWaist(BChest, BWaist, BHip, BSideWaist)

		Depth = (udtMeas.Cb) * 0.44

		' The back underarm X is the body width less the back chest, so front and back chest share
		' gdBodyWidth.
		BArmDepth.X = -(gdBodyWidth - BChest)
		BArmDepth.Y = (udtMeas.Cf) - Depth - udtSetting.Armdrop

		Call DrawNecklineBack(BackFinLength, HemAllowance, 104, colUBack)

		gActiveCAD.SetLayer(-1, 104)
		gActiveCAD.SetColor(-1, colUBack)

		BNeckPt.X = gdpBNeckPt.X
		BNeckPt.Y = gdpBNeckPt.Y
		ShoulderPt.X = gdpBShldPt.X
		ShoulderPt.Y = gdpBShldPt.Y

		If udtSetting.ShoulderLength > 0.0# Then ShoulderPt.Y = gdpBNeckPt.Y - 0.5

		' Uses the front shoulder length stored by BlouseFront, so BlouseFront must run first or
		' the back shoulder will not match the front.
		Call Locate(BNeckPt, ShoulderPt, gdFShLth, ShoulderPt)

		Call DrawBackShoulderLine(BNeckPt, ShoulderPt)

		UArmMid.X = ShoulderPt.X - 0.125
		UArmMid.Y = ShoulderPt.Y - 0.75

		'*******************************************************************************
		' Draw the back armhole shape.
		'*******************************************************************************
		ArmscyeTop.X = UArmMid.X - 0.25 + udtSetting.BChestWidth
		ArmscyeTop.Y = ShoulderPt.Y - (ShoulderPt.Y - BArmDepth.Y) / 2 + udtSetting.BChestLevel

		Call DrawBackArmhole(BNeckPt, ShoulderPt, BArmDepth, UArmMid, ArmscyeTop)

		If udtStyle.WaistFit = 3 And udtStyle.HemlineSweep = 2 Then
			BSideWaist.X = BArmDepth.X
			BSideWaist.Y = BArmDepth.Y
		Else
			Select Case udtStyleText.UStyle
				Case "Side Placket"
					DrawSheathUpperSidePlacketBack(BArmDepth, BSideWaist, 104, colUBack)
				Case Else
					' No sideseam darts
					AddLineBP(BArmDepth, BSideWaist)
			End Select

		End If


		If udtStyle.NumBTorsoDarts > 0 Then Call SheathBackWaistDarts()

		If giGarmentType <> 5 Then
			'******************************************************************************
			' Draw back skirt shape.
			'******************************************************************************
			Call DrawSheathBackSkirt(BSideWaist, BHip)
		End If

		'******************************************************************************
		' Now draw a casing if there is one.
		'******************************************************************************
		If udtStyle.Casing = True Then Call DrawBackWaistCasing(BChest)

		' Draw Seamlines on pattern
		If giGarmentType <> 5 And udtSetting.SeamAll > 0.0# Then Call AddSeams(104, colUBack, True)

		dpP0.X = -(gdBodyWidth - 1)
		dpP0.Y = (Depth) + 2

		gsPieceName = "Back"
		DrawText(dpP0, 104)

		dpP0.X = -(gdBodyWidth + 4)
		Call GetSeparatePiecesBackOffset(dpP0)
		Call SeparatePieces(104, dpP0)
		' Keeps the offset passed to SeparatePieces in gdBackXOffset.
		gdBackXOffset = dpP0.X

	End Sub

	Friend Sub DrawSheathUpperSidePlacketFront(ByVal FArmDepth As modStructures.Point2d, _
										ByVal FSideWaist As modStructures.Point2d, _
										ByVal iLayerNum As Integer, ByVal LayerColor As Color)
		' *******************************************************************************************
		' Subroutine: DrawSheathUpperSidePlacketFront
		'
		' Purpose   : Draws the side placket and seam markings for the sheath and jacket.
		'
		' Entry     : FArmDepth      - front underarm point
		'           : FSideWaist     - front waist point
		'
		' Exit      : Sets up the side placket and seammarking for sheath and jacket.
		' *******************************************************************************************
		' Local variable declaration.
		Dim dPlacketWidth As Double
		' Set the layer properties.
		gActiveCAD.SetLayer(-1, iLayerNum)
		gActiveCAD.SetColor(-1, LayerColor)

		' The front placket is two button widths plus 3/8 plus seam allowance, e.g. button 0.5 and
		' seam 0.625 give 1 + 0.375 + 0.625 = 2.0.
		dPlacketWidth = udtSetting.ButtonWidth * 2 + 3 / 8 + udtSetting.SeamAll

		' FSideWaist is passed ByVal, so moving it straight below the underarm here does not
		' change the caller's side waist point.
		FSideWaist.X = FArmDepth.X

		DrawMarkings(FArmDepth, FSideWaist)

		dpP0.X = FArmDepth.X - dPlacketWidth
		dpP0.Y = FArmDepth.Y

		dpP1.X = FSideWaist.X - dPlacketWidth
		dpP1.Y = FSideWaist.Y

		AddLineBP(dpP0, dpP1)
		AddLineBP(FArmDepth, dpP0)

		' The centre markings run at half the placket width from the side line.
		dpP0.X = FArmDepth.X - (dPlacketWidth / 2)
		dpP0.Y = FArmDepth.Y

		dpP1.X = FSideWaist.X - (dPlacketWidth / 2)
		dpP1.Y = FSideWaist.Y
		DrawMarkings(dpP0, dpP1)

	End Sub

	Friend Sub DrawSheathUpperSidePlacketBack(ByVal BArmDepth As modStructures.Point2d, _
											  ByVal BSideWaist As modStructures.Point2d,
											  ByVal iLayerNum As Integer, ByVal LayerColor As Color)
		' *******************************************************************************************
		' Subroutine: DrawSheathUpperSidePlacketBack
		'
		' Purpose   : Draws the upper portion of the side placket for the back of sheath and jacket. 
		'
		' Entry     : BArmDepth      - back underarm point
		'           : BSideWaist     - back waist point
		'
		' Exit      : Sets up the upper side placket for the back of the sheath and jacket. 
		' *******************************************************************************************


		Dim dPlacketWidth As Double

		' Set the layer properties.
		gActiveCAD.SetLayer(-1, iLayerNum)
		gActiveCAD.SetColor(-1, LayerColor)

		' The back placket uses one button width, e.g. 0.5 + 0.375 + 0.625 = 1.5, and extends
		' toward +X where the front extends toward -X.
		dPlacketWidth = udtSetting.ButtonWidth + 3 / 8 + udtSetting.SeamAll

		BSideWaist.X = BArmDepth.X

		DrawMarkings(BArmDepth, BSideWaist)

		dpP0.X = BArmDepth.X + dPlacketWidth
		dpP0.Y = BArmDepth.Y

		dpP1.X = BSideWaist.X + dPlacketWidth
		dpP1.Y = BSideWaist.Y

		AddLineBP(dpP0, dpP1)
		AddLineBP(BArmDepth, dpP0)

		dpP0.X = BArmDepth.X + (dPlacketWidth / 2)
		dpP0.Y = BArmDepth.Y

		dpP1.X = BSideWaist.X + (dPlacketWidth / 2)
		dpP1.Y = BSideWaist.Y

		DrawMarkings(dpP0, dpP1)

	End Sub


End Module
