''' <summary>
''' Draws flat pattern pieces for kimono-sleeve garments: one-piece sheath and dress fronts and
''' backs, shoulder-princess variants split into centre and side panels, a peasant style with a
''' separate sleeve, a wrap robe with collar and sleeve, and a diamond underarm gusset. Points are
''' built in a frame where Y = 0 is the waist, Y rises toward the neck, the front centre sits at X =
''' 0 and the back centre at X = -gdBodyWidth. Pieces are drawn on numbered layers (100 front, 102
''' side front, 104 back, 105 side back, 116 collar, 119/120 sleeve, 129 gusset), then get seams and
''' are shifted apart with SeparatePieces. Every routine shares the module-level point fields, so
''' values left by one call are read by the next. The front routines set gdFShLth and the neck and
''' shoulder globals that the backs reuse, and the peasant and robe fronts call their own backs.
''' </summary>
Module modSheathKimonoStyles
	'************************************************************************************************************
	'   Module:    modSheathKimonoStyles - V6.5.00
	'
	' Description:   This source module contains the procedures necessary to draw all princess style sheath kimonos
	'
	' Created:   October, 2016
	'*************************************************************************************************************
	Dim iLayerNum As Integer
	''' <summary>
	''' Colour paired with iLayerNum by GetLayer; both are handed to the sheath skirt routines so
	''' the skirt receives the current piece's layer and colour.
	''' </summary>
	Dim colLayerColor As System.Drawing.Color
	''' <summary>
	''' Result of gActiveCAD.Last; mirror-line extended data is attached only when it is True.
	''' </summary>
	Private bReturnVal As Boolean


	''' <summary>
	''' Working points shared by every routine. FTopWrist is set only by SheathPeasantFront and read
	''' by SheathPeasantBack, so that back must run after the front.
	''' </summary>
	Private FTopWrist, BLDartPoint, FLDartPoint, BUDartPoint, BArmDepth As Point2d
	''' <summary>
	''' Peasant-style neck height at centre front: centre-front length less front neck depth plus
	''' twice the bust adjustment.
	''' </summary>
	Private CfAtNeck As Double
	Private FArmDepth, BMidNeck As Point2d
	''' <summary>
	''' SideDartAngle is computed only by the shoulder-princess routines; the other fronts pass its
	''' current value to DrawNecklineFront.
	''' </summary>
	Private BustAdj, SideDartAngle As Double

	Private ShoulderLeft, ShoulderRight, NeckPt, ShoulderPt, BSideWaist As Point2d
	Private SideDartCenter, SideDartPt, SideTop, SideBottom As Point2d
	Private WaistLeftDart, WaistRightDart, TopWristPt, BottomWristPt As Point2d
	''' <summary>
	''' Hem allowance for the dress and peasant routines; the peasant styles use HemWidth only when
	''' SeamAll is positive, otherwise zero.
	''' </summary>
	Private BHip, BWDart, BChest, HemAllowance, FrontFinLength, BackFinLength, SideFrontFinLength, SideBackFinLength As Double

	Private dpP0, dpP1, dpP2 As Point2d
	''' <summary>
	''' Depth is the reference height for the armhole, two thirds of the centre-front measurement;
	''' Cb is the centre-back neck height.
	''' </summary>
	Private dAngle, FChest, FWDart, Depth, FHip, Cb, FWaist, BWaist As Double
	Private FSideWaist As Point2d
	Private P0, P1, P2, P3, P4 As Point2d
	''' <summary>
	''' Scratch length reused for shoulder-dart placement, armhole construction and the robe's
	''' underarm edge.
	''' </summary>
	Private LegLength As Double
	''' <summary>
	''' MidSidePt is never assigned in this module; it is passed from the Dolman underarm seam calls
	''' on to DrawKimonoSleeveHemAllowance.
	''' </summary>
	Private FUDartPoint, MidSidePt As Point2d


	''' <summary>
	''' Draws the one-piece kimono sheath front: neckline, a sleeve carried straight on from the
	''' shoulder, underarm seam to the side waist, optional waist darts and skirt, label, seams and
	''' gusset. Any exception is reported through GeneralError with this routine's name.
	''' </summary>
	Friend Sub SheathKimonoFront()

		Try
			' Selector 1 fills iLayerNum and colLayerColor, which are later passed to the front
			' skirt routine.
			Call GetLayer(iLayerNum, colLayerColor, 1)
			Call GetSkirtFinLength(FrontFinLength, BackFinLength, SideFrontFinLength, SideBackFinLength)
			Call BustCupAdjustment(BustAdj)
			Call GetFrontDartPoint(FUDartPoint, FLDartPoint)

			Call GetChest(FChest, BChest)
			Call GetWaist(FWaist, BWaist)
			Call GetHip(FHip, BHip)
			' The side waist is derived from chest, waist and hip, and the underarm seam below
			' ends at it.
			Call GetFrontSideWaist(FChest, FWaist, FHip, FSideWaist)

			'Draw Front
			Depth = udtMeas.Cf / 3 * 2               'Front Waist Length 
			' Armhole depth point: X at -FChest, Y two below Depth less the armdrop; e.g. Cf 15
			' gives Depth 10, and with Armdrop 1 the Y is 7.
			FArmDepth.X = -FChest
			FArmDepth.Y = Depth - 2 - udtSetting.Armdrop	   'Front Armdepth on front

			' The neck and shoulder points are read from gdpFNeckPt and gdpFShldPt right after
			' this call, so the neckline must be drawn first.
			Call DrawNecklineFront(SideDartAngle, FrontFinLength, BustAdj, 100, colUFront)
			NeckPt.X = gdpFNeckPt.X							   'Point on Neckline
			NeckPt.Y = gdpFNeckPt.Y
			ShoulderPt.X = gdpFShldPt.X						   'Point at Shoulder
			ShoulderPt.Y = gdpFShldPt.Y
			' Front shoulder length kept globally; the back routines reuse it for their sleeve
			' reach so front and back sleeves end equally far out.
			gdFShLth = LINELENGTH(NeckPt, ShoulderPt)

			' Top wrist reach from the neck point is sleeve length plus 6 plus shoulder length,
			' e.g. 22 + 6 + 5 = 33, so the sleeve length is counted from the shoulder end.
			Call Locate(NeckPt, ShoulderPt, udtSetting.SleeveLength + 6 + gdFShLth, TopWristPt)
			' The sleeve edge is turned 4 degrees off the shoulder line; the front passes the
			' negative angle to LinePt, the back routines pass +3 degrees.
			dAngle = DEG2RAD(4)
			Call LinePt(NeckPt, TopWristPt, udtSetting.SleeveLength + 6 + gdFShLth, -dAngle, TopWristPt)
			' The bottom wrist is half the sleeve hem circumference from the top wrist, turned by
			' -gdRAngle from the wrist-to-neck direction; e.g. SleeveHemCir 12 gives a 6-unit
			' wrist line.
			Call Locate(TopWristPt, NeckPt, udtSetting.SleeveHemCir / 2, BottomWristPt)
			Call LinePt(TopWristPt, BottomWristPt, udtSetting.SleeveHemCir / 2, -gdRAngle, BottomWristPt)

			Call DrawBustPt()
			Call AddLineBP(NeckPt, TopWristPt)
			' ShoulderPt is re-placed at the shoulder length along the tilted sleeve edge, so the
			' shoulder marker lies on the line actually drawn.
			Call Locate(NeckPt, TopWristPt, gdFShLth, ShoulderPt)
			Call FilledRectangleMarking(ShoulderPt)

			' Underarm curve from armhole depth to side waist and wrist, drawn on the front layer
			' 100.
			Call DolmanUnderarmSeamFront(FArmDepth, FSideWaist, BottomWristPt, MidSidePt, 100, colUFront)

			' SleeveCuff 0 gets a hemline and a folded hem allowance at the wrist; any cuff gets a
			' plain wrist line instead.
			If udtStyle.SleeveCuff = 0 Then
				Call DrawHemline(TopWristPt, BottomWristPt)
				Call DrawKimonoSleeveHemAllowance(ShoulderPt, TopWristPt, BottomWristPt, MidSidePt)
			Else
				Call AddLineBP(TopWristPt, BottomWristPt)
			End If

			' Doubling the half wrist gives the full sleeve circumference, e.g. a 6-unit wrist
			' line gives 12.
			gdFinWrist = LINELENGTH(TopWristPt, BottomWristPt) * 2
			gdFArmLength = LINELENGTH(ShoulderPt, FArmDepth)

			' Waist darts are drawn only when darts are requested, and giGarmentType 5 skips the
			' skirt here and the seam allowances below.
			If udtStyle.NumFTorsoDarts > 0 Then Call SheathFrontWaistDarts()
			If giGarmentType <> 5 Then Call DrawSheathFrontSkirt(FSideWaist, FHip, iLayerNum, colLayerColor)

			'Text the Front
			dpP0.X = gdpFShldPt.X + 2
			' Label sits 2 inside the shoulder point and 2 above Depth.
			dpP0.Y = Depth + 2
			gsPieceName = "Front"
			Call DrawStyleText(dpP0, 100)

			'Call settings in Toolbox to determine what to draw

			If giGarmentType <> 5 And udtSetting.SeamAll > 0.0# Then Call AddSeams(100, colUFront, True)

			'GUSSETS
			If udtStyle.KimonoStyle = 2 Then Call DrawGusset()

		Catch ex As Exception
			Call GeneralError(System.Reflection.MethodBase.GetCurrentMethod().Name, ex)
		End Try

	End Sub

	''' <summary>
	''' Back counterpart of SheathKimonoFront on layer 104. gdFShLth is not set here, so the sleeve
	''' reach uses the front shoulder length the front routine left. There is no Try block, so
	''' exceptions reach the caller.
	''' </summary>
	Friend Sub SheathKimonoBack()

		Call GetSkirtFinLength(FrontFinLength, BackFinLength, SideFrontFinLength, SideBackFinLength)
		Call GetChest(FChest, BChest)
		Call GetWaist(FWaist, BWaist)
		Call GetHip(FHip, BHip)
		Call GetBackSideWaist(BChest, BWaist, BHip, BSideWaist)

		'Draw Back
		Depth = udtMeas.Cf / 3 * 2                     'Back Waist Length 
		' Back X values are measured from centre back at -gdBodyWidth, so the armhole depth sits
		' BChest inside it.
		BArmDepth.X = -(gdBodyWidth - BChest)
		BArmDepth.Y = Depth - 2 - udtSetting.Armdrop	   'Back Armdepth on back

		Call DrawNecklineBack(BackFinLength, 104, colUBack)
		' Selector 2 is requested after the neckline is drawn; the resulting layer and colour go
		' to the back skirt routine.
		Call GetLayer(iLayerNum, colLayerColor, 2)
		NeckPt.X = gdpBNeckPt.X							   'Point on Neckline
		NeckPt.Y = gdpBNeckPt.Y
		ShoulderPt.X = gdpBShldPt.X						   'Point at Shoulder
		ShoulderPt.Y = gdpBShldPt.Y
		Call Locate(NeckPt, ShoulderPt, udtSetting.SleeveLength + 6 + gdFShLth, TopWristPt)
		dAngle = DEG2RAD(3)
		' The back turns the sleeve edge by +3 degrees, against -4 on the front.
		Call LinePt(NeckPt, TopWristPt, udtSetting.SleeveLength + 6 + gdFShLth, dAngle, TopWristPt)
		Call Locate(NeckPt, ShoulderPt, gdFShLth, ShoulderPt)

		Call AddLineBP(NeckPt, TopWristPt)
		Call Locate(NeckPt, TopWristPt, gdFShLth, ShoulderPt)
		Call FilledRectangleMarking(ShoulderPt)

		' The back wrist is found from the top wrist toward the shoulder and turned by +gdRAngle,
		' the opposite turn to the front.
		Call Locate(TopWristPt, ShoulderPt, udtSetting.SleeveHemCir / 2, BottomWristPt)
		Call LinePt(TopWristPt, BottomWristPt, udtSetting.SleeveHemCir / 2, gdRAngle, BottomWristPt)

		Call DolmanUnderarmSeamBack(BArmDepth, BSideWaist, BottomWristPt, MidSidePt, 104, colUBack)

		If udtStyle.SleeveCuff = 0 Then
			Call DrawHemline(TopWristPt, BottomWristPt)
			Call DrawKimonoSleeveHemAllowance(ShoulderPt, TopWristPt, BottomWristPt, MidSidePt)
		Else
			Call AddLineBP(TopWristPt, BottomWristPt)
		End If

		gdFinWrist = LINELENGTH(TopWristPt, BottomWristPt) * 2
		gdBArmLength = LINELENGTH(ShoulderPt, BArmDepth)

		' A cuffed sleeve also gets a placket, drawn only from the back routines.
		If udtStyle.SleeveCuff > 0 Then Call DolmanSleevePlacket(TopWristPt, BottomWristPt, 104, colUBack)
		If udtStyle.NumBTorsoDarts > 0 Then Call SheathBackWaistDarts()
		If giGarmentType <> 5 Then Call DrawSheathBackSkirt(BSideWaist, BHip, iLayerNum, colLayerColor)

		'Text the Back
		dpP0.X = -(gdBodyWidth - 3)
		dpP0.Y = Depth + 2

		gsPieceName = "Back"
		Call DrawText(dpP0, 104)

		'Call settings in Toolbox to determine what to draw
		If giGarmentType <> 5 And udtSetting.SeamAll > 0.0# Then Call AddSeams(104, colUBack, True)

		' The back is shifted left by twice (SleeveLength + 6), e.g. SleeveLength 22 gives -56;
		' the X after the call is kept in gdBackXOffset.
		dpP0.X = -(udtSetting.SleeveLength + 6) * 2
		dpP0.Y = 0
		Call SeparatePieces(104, dpP0)
		gdBackXOffset = dpP0.X
	End Sub

	''' <summary>
	''' Shoulder-princess sheath front: a seam from a point on the shoulder through the upper dart
	''' point to the waist dart splits the front into a Front (100) and a Side Front (102) piece,
	''' the sleeve staying with the side piece. Errors go to GeneralError.
	''' </summary>
	Friend Sub SheathKimonoShoulderPrincessFront()

		Try
			Call GetLayer(iLayerNum, colLayerColor, 1)
			Call GetSkirtFinLength(FrontFinLength, BackFinLength, SideFrontFinLength, SideBackFinLength)
			Call BustCupAdjustment(BustAdj)
			Call GetFrontDartPoint(FUDartPoint, FLDartPoint)

			Call GetChest(FChest, BChest)
			Call GetWaist(FWaist, BWaist)
			Call GetHip(FHip, BHip)
			Call GetFrontSideWaist(FChest, FWaist, FHip, FSideWaist)

			'Draw Front
			Depth = udtMeas.Cf / 3 * 2               'Front Waist Length 
			' The side bust dart is computed here only to get SideDartAngle from the upper dart
			' point and the dart's top and bottom ends, which DrawNecklineFront then receives.
			Call CalcSheathSideBustDart(SideTop, SideBottom, FSideWaist, FArmDepth, SideDartCenter, SideDartPt)
			SideDartAngle = CalcAngle(FUDartPoint, SideTop, SideBottom)
			FArmDepth.X = -FChest
			FArmDepth.Y = Depth - 2 - udtSetting.Armdrop	   'Front Armdepth on front

			' The waist dart straddles the upper dart point's X at Y 0: e.g. dart X -4 and width
			' 1.5 put the right leg at -3.25 and the left at -4.75.
			FWDart = GetFrontDartWidth(FWaist, FHip)
			WaistRightDart.X = FUDartPoint.X + FWDart / 2
			WaistRightDart.Y = 0
			WaistLeftDart.X = FUDartPoint.X - FWDart / 2
			WaistLeftDart.Y = 0

			Call DrawNecklineFront(SideDartAngle, FrontFinLength, BustAdj, 100, colUFront)
			NeckPt.X = gdpFNeckPt.X							   'Point on Neckline
			NeckPt.Y = gdpFNeckPt.Y
			ShoulderPt.X = gdpFShldPt.X						   'Point at Shoulder
			ShoulderPt.Y = gdpFShldPt.Y
			gdFShLth = LINELENGTH(NeckPt, ShoulderPt)

			Call Locate(NeckPt, ShoulderPt, udtSetting.SleeveLength + 6 + gdFShLth, TopWristPt)
			dAngle = DEG2RAD(4)
			Call LinePt(NeckPt, TopWristPt, udtSetting.SleeveLength + 6 + gdFShLth, -dAngle, TopWristPt)
			Call Locate(TopWristPt, NeckPt, udtSetting.SleeveHemCir / 2, BottomWristPt)
			Call LinePt(TopWristPt, BottomWristPt, udtSetting.SleeveHemCir / 2, -gdRAngle, BottomWristPt)

			' The panel seam leaves the shoulder at half its length plus ShoulderDartPos from the
			' neck, e.g. length 5 and position 0.5 give 3.
			LegLength = LINELENGTH(NeckPt, ShoulderPt)
			LegLength = LegLength / 2 + udtSetting.ShoulderDartPos
			Call Locate(NeckPt, ShoulderPt, LegLength, ShoulderRight)
			' ShoulderLeft is a copy of ShoulderRight so both panels start their seam at the same
			' shoulder point.
			ShoulderLeft.X = ShoulderRight.X
			ShoulderLeft.Y = ShoulderRight.Y
			Call AddLineBP(NeckPt, ShoulderRight)

			' Centre-front panel edge: shoulder split to dart point to right waist leg, with match
			' markers 2 from the dart point on each leg.
			Call AddLineBP(ShoulderRight, FUDartPoint)
			Call AddLineBP(FUDartPoint, WaistRightDart)
			Call Locate(FUDartPoint, ShoulderRight, 2, P0)
			Call Locate(FUDartPoint, WaistRightDart, 2, P1)
			Call FilledRectangleMarking(P0)
			Call FilledRectangleMarking(P1)

			' Side-panel edge: shoulder split to 2 short of the dart point, a three-point arc
			' through a point 1.75 along the waist leg to round the tip, then on to the left waist
			' leg.
			Call GetLayer(iLayerNum, colLayerColor, 7)
			Call Locate(FUDartPoint, ShoulderLeft, 2, P0)
			Call Locate(FUDartPoint, WaistLeftDart, 2, P1)
			Call Locate(FUDartPoint, WaistLeftDart, 1.75, P2)
			Call AddLineBP(ShoulderLeft, P0)
			Call AddLineBP(WaistLeftDart, P1)
			Call AddArcBP(P0, P2, P1)
			Call FilledRectangleMarking(P0)
			Call FilledRectangleMarking(P1)

			Call AddLineBP(ShoulderLeft, ShoulderPt)
			Call AddLineBP(ShoulderPt, TopWristPt)
			Call FilledRectangleMarking(ShoulderPt)

			' The underarm seam goes on the side-front layer 102, the piece that carries the
			' sleeve.
			Call DolmanUnderarmSeamFront(FArmDepth, FSideWaist, BottomWristPt, MidSidePt, 102, colUSFront)

			If udtStyle.SleeveCuff = 0 Then
				Call DrawHemline(TopWristPt, BottomWristPt)
				Call DrawKimonoSleeveHemAllowance(ShoulderPt, TopWristPt, BottomWristPt, MidSidePt)
			Else
				Call AddLineBP(TopWristPt, BottomWristPt)
			End If

			gdFinWrist = LINELENGTH(TopWristPt, BottomWristPt) * 2

			'DRAW GRAINLINE
			gdFArmLength = LINELENGTH(ShoulderPt, FArmDepth)
			' gdFSideseamLength is later read by DressKimonoShoulderPrincessBack through
			' CalcBackArmDepth.
			gdFSideseamLength = LINELENGTH(FArmDepth, FSideWaist)
			' Vertical grainline 3 in from the armhole depth, running from armhole height to
			' FrontFinLength + 2.
			dpP0.X = FArmDepth.X + 3
			dpP0.Y = FArmDepth.Y
			dpP1.X = FArmDepth.X + 3
			dpP1.Y = FrontFinLength + 2
			Call DrawGrainline(dpP0, dpP1)
			'*********************************************************************************************************
			If udtStyle.NumFTorsoDarts > 0 Then Call SheathFrontWaistDarts()
			' The princess skirt continues the panel seam from the dart point and both waist dart
			' legs.
			If giGarmentType <> 5 Then Call DrawSheathPrincessFrontSkirt(FUDartPoint, WaistRightDart, WaistLeftDart, FSideWaist, FHip)

			'Text the Front
			dpP0.X = ShoulderRight.X + 2
			dpP0.Y = Depth + 2
			gsPieceName = "Front"
			Call DrawStyleText(dpP0, 100)

			'Text the Side Front
			dpP0.X = FArmDepth.X + 2
			dpP0.Y = FArmDepth.Y + 2
			gsPieceName = "Side Front"
			Call DrawText(dpP0, 102)

			'Call settings in Toolbox to determine what markings to draw
			If giGarmentType <> 5 And udtSetting.SeamAll > 0.0# Then Call AddSeams(100, colUFront, True)
			If giGarmentType <> 5 And udtSetting.SeamAll > 0.0# Then Call AddSeams(102, colUSFront, True)

			'SEPARATE PIECES
			dpP0.X = -4
			dpP0.Y = 0
			Call SeparatePieces(102, dpP0)

			'GUSSETS
			If udtStyle.KimonoStyle = 2 Then Call DrawGusset()

		Catch ex As Exception
			Call GeneralError(System.Reflection.MethodBase.GetCurrentMethod().Name, ex)
		End Try

	End Sub

	''' <summary>
	''' Shoulder-princess sheath back: Back (104) and Side Back (105) panels split by a seam from
	''' the shoulder through the back dart point to the waist dart. There is no Try block here.
	''' </summary>
	Friend Sub SheathKimonoShoulderPrincessBack()

		Call GetLayer(iLayerNum, colLayerColor, 2)
		Call GetSkirtFinLength(FrontFinLength, BackFinLength, SideFrontFinLength, SideBackFinLength)
		Call GetBackDartPoint(BUDartPoint, BLDartPoint)
		Call GetChest(FChest, BChest)
		Call GetWaist(FWaist, BWaist)
		Call GetHip(FHip, BHip)
		Call GetBackSideWaist(BChest, BWaist, BHip, BSideWaist)

		'Draw Back
		Depth = udtMeas.Cf / 3 * 2                     'Back Waist Length 
		BArmDepth.X = -(gdBodyWidth - BChest)
		BArmDepth.Y = Depth - 2 - udtSetting.Armdrop	   'Back Armdepth on back

		' Back waist dart legs sit half the dart width either side of the dart point's X, as on
		' the front.
		BWDart = GetBackDartWidth(BWaist, BHip)
		WaistLeftDart.X = BUDartPoint.X - BWDart / 2
		WaistLeftDart.Y = 0
		WaistRightDart.X = BUDartPoint.X + BWDart / 2
		WaistRightDart.Y = 0

		' The dart point is raised to armhole-depth height after the dart legs are placed, so only
		' its Y changes.
		BUDartPoint.Y = BArmDepth.Y

		Call DrawNecklineBack(BackFinLength, 104, colUBack)
		Call GetLayer(iLayerNum, colLayerColor, 2)
		NeckPt.X = gdpBNeckPt.X							   'Point on Neckline
		NeckPt.Y = gdpBNeckPt.Y
		ShoulderPt.X = gdpBShldPt.X						   'Point at Shoulder
		ShoulderPt.Y = gdpBShldPt.Y
		Call Locate(NeckPt, ShoulderPt, udtSetting.SleeveLength + 6 + gdFShLth, TopWristPt)
		dAngle = DEG2RAD(3)
		Call LinePt(NeckPt, TopWristPt, udtSetting.SleeveLength + 6 + gdFShLth, dAngle, TopWristPt)
		Call Locate(NeckPt, ShoulderPt, gdFShLth, ShoulderPt)
		LegLength = LINELENGTH(NeckPt, ShoulderPt)
		LegLength = LegLength / 2 + udtSetting.ShoulderDartPos
		Call Locate(NeckPt, ShoulderPt, LegLength, ShoulderRight)
		ShoulderLeft.X = ShoulderRight.X
		ShoulderLeft.Y = ShoulderRight.Y

		Call AddLineBP(NeckPt, ShoulderLeft)
		Call AddLineBP(BUDartPoint, WaistLeftDart)

		' A point 1/4 above the dart point is the middle of the three-point arc that curves the
		' seam from the dart point up to the shoulder split.
		dpP0.X = BUDartPoint.X
		dpP0.Y = BUDartPoint.Y + 1 / 4
		Call AddArcBP(BUDartPoint, dpP0, ShoulderLeft)

		' Side-back lines follow using layer selector 8.
		Call GetLayer(iLayerNum, colLayerColor, 8)
		Call AddLineBP(ShoulderRight, TopWristPt)
		Call FilledRectangleMarking(ShoulderPt)

		Call Locate(TopWristPt, ShoulderPt, udtSetting.SleeveHemCir / 2, BottomWristPt)
		Call LinePt(TopWristPt, BottomWristPt, udtSetting.SleeveHemCir / 2, gdRAngle, BottomWristPt)
		' The underarm seam goes on the side-back layer 105.
		Call DolmanUnderarmSeamBack(BArmDepth, BSideWaist, BottomWristPt, MidSidePt, 105, colUSBack)

		If udtStyle.SleeveCuff = 0 Then
			Call DrawHemline(TopWristPt, BottomWristPt)
			Call DrawKimonoSleeveHemAllowance(ShoulderPt, TopWristPt, BottomWristPt, MidSidePt)
		Else
			Call AddLineBP(TopWristPt, BottomWristPt)
		End If

		gdFinWrist = LINELENGTH(TopWristPt, BottomWristPt) * 2
		gdBArmLength = LINELENGTH(ShoulderPt, BArmDepth)

		If udtStyle.SleeveCuff > 0 Then Call DolmanSleevePlacket(TopWristPt, BottomWristPt, 104, colUBack)

		' The side-back edge mirrors the back's: right waist leg to dart point, then the same
		' 1/4-raised arc up to ShoulderRight, which equals ShoulderLeft.
		Call AddLineBP(WaistRightDart, BUDartPoint)

		dpP0.X = BUDartPoint.X
		dpP0.Y = BUDartPoint.Y + 1 / 4
		Call AddArcBP(BUDartPoint, dpP0, ShoulderRight)

		' Grainline 2 outside the armhole depth, from 2 above it to BackFinLength + 2.
		dpP0.X = BArmDepth.X - 2
		dpP0.Y = BArmDepth.Y + 2
		dpP1.X = dpP0.X
		dpP1.Y = BackFinLength + 2
		Call DrawGrainline(dpP0, dpP1)

		If udtStyle.NumBTorsoDarts > 0 Then Call SheathBackWaistDarts()
		If giGarmentType <> 5 Then Call DrawSheathPrincessBackSkirt(BUDartPoint, WaistRightDart, WaistLeftDart, BSideWaist, BHip)

		'Text the Back
		dpP0.X = -(gdBodyWidth - 1)
		dpP0.Y = Depth + 2

		gsPieceName = "Back"
		Call DrawText(dpP0, 104)

		'Text the Side Back
		dpP0.X = BUDartPoint.X + 1
		dpP0.Y = Depth + 2

		gsPieceName = "Side Back"
		Call DrawText(dpP0, 105)

		'Call settings in Toolbox to determine what markings to draw
		If giGarmentType <> 5 And udtSetting.SeamAll > 0.0# Then Call AddSeams(104, colUBack, True)
		If giGarmentType <> 5 And udtSetting.SeamAll > 0.0# Then Call AddSeams(105, colUSBack, True)

		' The back moves 3 further left than the side back so the two panels separate; each offset
		' is kept in its own global.
		dpP0.X = -(3 + (udtSetting.SleeveLength + 6) * 2)
		dpP0.Y = 0
		Call SeparatePieces(104, dpP0)
		gdBackXOffset = dpP0.X

		dpP0.X = -(udtSetting.SleeveLength + 6) * 2
		dpP0.Y = 0
		Call SeparatePieces(105, dpP0)
		gdSideBackXOffset = dpP0.X
	End Sub

	''' <summary>
	''' Dress version of the one-piece kimono front: the empire darts replace the sheath darts,
	''' EmpireFrontWaistline replaces the skirt, and ULength 2 adds a front belt. Errors go to
	''' GeneralError.
	''' </summary>
	Friend Sub DressKimonoFront()

		Try
			gActiveCAD.SetLayer(-1&, 100)
			gActiveCAD.SetColor(-1&, colUFront)

			Call GetDressWaistLength(FrontFinLength, BackFinLength)
			Call GetFrontDartPoint(FUDartPoint, FLDartPoint)
			Call BustCupAdjustment(BustAdj)

			' Quarter of chest circumference plus ease, e.g. (36 + 4) / 4 = 10.
			FChest = (udtMeas.ChestCir + udtSetting.ChestEase) / 4
			Call GetWaist(FWaist, BWaist)
			Call GetHip(FHip, BHip)

			HemAllowance = udtSetting.SeamAll

			'Draw Front
			Depth = udtMeas.Cf / 3 * 2               'Front Waist Length 
			FArmDepth.X = -FChest
			FArmDepth.Y = Depth - 2 - udtSetting.Armdrop	   'Front Armdepth on front

			' The side waist sits 3/4 inside the hip quarter, e.g. FHip 10 gives X -9.25.
			FSideWaist.X = -(FHip - 3 / 4)
			FSideWaist.Y = 0

			Call CalcEmpireFrontDarts(FArmDepth, FUDartPoint, FrontFinLength, FWaist, FHip, FSideWaist)
			' The finished length is re-derived after the empire darts are computed, and that
			' value is the one DrawNecklineFront receives.
			Call GetEmpireFinLength(FrontFinLength, BackFinLength)

			' Blousing lowers both waist dart ends by the blousing amount.
			WaistLeftDart.Y = WaistLeftDart.Y - udtSetting.Blousing
			WaistRightDart.Y = WaistRightDart.Y - udtSetting.Blousing

			Call DrawNecklineFront(SideDartAngle, FrontFinLength, BustAdj, 100, colUFront)
			NeckPt.X = gdpFNeckPt.X							   'Point on Neckline
			NeckPt.Y = gdpFNeckPt.Y
			ShoulderPt.X = gdpFShldPt.X						   'Point at Shoulder
			ShoulderPt.Y = gdpFShldPt.Y
			gdFShLth = LINELENGTH(NeckPt, ShoulderPt)
			Call Locate(NeckPt, ShoulderPt, udtSetting.SleeveLength + 6 + gdFShLth, TopWristPt)
			dAngle = DEG2RAD(4)
			Call LinePt(NeckPt, TopWristPt, udtSetting.SleeveLength + 6 + gdFShLth, -dAngle, TopWristPt)
			Call Locate(TopWristPt, NeckPt, udtSetting.SleeveHemCir / 2, BottomWristPt)
			Call LinePt(TopWristPt, BottomWristPt, udtSetting.SleeveHemCir / 2, -gdRAngle, BottomWristPt)

			Call DrawBustPt()

			Call AddLineBP(NeckPt, TopWristPt)
			Call Locate(NeckPt, TopWristPt, gdFShLth, ShoulderPt)
			Call FilledRectangleMarking(ShoulderPt)

			gdFinWrist = LINELENGTH(TopWristPt, BottomWristPt) * 2

			Call DolmanUnderarmSeamFront(FArmDepth, FSideWaist, BottomWristPt, MidSidePt, 100, colUFront)

			If udtStyle.SleeveCuff = 0 Then
				Call DrawHemline(TopWristPt, BottomWristPt)
				Call DrawKimonoSleeveHemAllowance(ShoulderPt, TopWristPt, BottomWristPt, MidSidePt)
			Else
				Call AddLineBP(TopWristPt, BottomWristPt)
			End If

			gdFArmLength = LINELENGTH(ShoulderPt, FArmDepth)

			Call EmpireFrontWaistline()

			' Belted or robe styles set gdFWaistLength to FWaist after the empire waistline is
			' drawn.
			If udtStyle.BeltedFront Or udtStyle.ULength = 2 Then gdFWaistLength = FWaist

			dpP0.X = gdpFShldPt.X + 2
			dpP0.Y = Depth + 2

			gsPieceName = "Front"
			Call DrawStyleText(dpP0, 100)
			' In the dress routines seams depend only on SeamAll; giGarmentType is not checked.
			If udtSetting.SeamAll > 0.0# Then Call AddSeams(100, colUFront, True)

			'18th CENTURY ROBE
			If udtStyle.ULength = 2 Then Call BeltFront()

			'GUSSETS
			If udtStyle.KimonoStyle = 2 Then Call DrawGusset()

		Catch ex As Exception
			Call GeneralError(System.Reflection.MethodBase.GetCurrentMethod().Name, ex)
		End Try

	End Sub	'end of Front

	''' <summary>
	''' Dress back mirroring DressKimonoFront on layer 104, with a back belt for ULength 2. There is
	''' no Try block here.
	''' </summary>
	Friend Sub DressKimonoBack()

		gActiveCAD.SetLayer(-1&, 104)
		gActiveCAD.SetColor(-1&, colUBack)

		Call GetDressWaistLength(FrontFinLength, BackFinLength)
		Call GetBackDartPoint(BUDartPoint, BLDartPoint)

		BChest = (udtMeas.ChestCir + udtSetting.ChestEase) / 4
		Call GetWaist(FWaist, BWaist)
		Call GetHip(FHip, BHip)

		'draw back
		Depth = udtMeas.Cf / 3 * 2                     'Back Waist Length 
		' The back side waist is measured from centre back: 3/4 inside the hip quarter.
		BSideWaist.X = -(gdBodyWidth - (BHip - 3 / 4))
		BSideWaist.Y = 0
		BArmDepth.X = -(gdBodyWidth - BChest)
		BArmDepth.Y = Depth - 2 - udtSetting.Armdrop	   'Back Armdepth on back
		' The back empire darts use the armhole depth and side waist set just above.
		Call CalcEmpireBackDarts(BArmDepth, BUDartPoint, BackFinLength, BWaist, BHip, BSideWaist)
		Call GetEmpireFinLength(FrontFinLength, BackFinLength)

		Call DrawNecklineBack(BackFinLength, 104, colUBack)

		' Layer 104 and the back colour are selected again after the neckline call so the lines
		' that follow go on the back piece.
		gActiveCAD.SetLayer(-1&, 104)
		gActiveCAD.SetColor(-1&, colUBack)

		NeckPt.X = gdpBNeckPt.X							   'Point on Neckline
		NeckPt.Y = gdpBNeckPt.Y
		ShoulderPt.X = gdpBShldPt.X						   'Point at Shoulder
		ShoulderPt.Y = gdpBShldPt.Y

		WaistLeftDart.Y = WaistLeftDart.Y - udtSetting.Blousing
		WaistRightDart.Y = WaistRightDart.Y - udtSetting.Blousing

		Call Locate(NeckPt, ShoulderPt, udtSetting.SleeveLength + 6 + gdFShLth, TopWristPt)
		dAngle = DEG2RAD(3)
		Call LinePt(NeckPt, TopWristPt, udtSetting.SleeveLength + 6 + gdFShLth, dAngle, TopWristPt)
		Call Locate(NeckPt, ShoulderPt, gdFShLth, ShoulderPt)

		Call AddLineBP(NeckPt, TopWristPt)
		Call Locate(NeckPt, TopWristPt, gdFShLth, ShoulderPt)
		Call FilledRectangleMarking(ShoulderPt)

		Call Locate(TopWristPt, ShoulderPt, udtSetting.SleeveHemCir / 2, BottomWristPt)
		Call LinePt(TopWristPt, BottomWristPt, udtSetting.SleeveHemCir / 2, gdRAngle, BottomWristPt)

		Call DolmanUnderarmSeamBack(BArmDepth, BSideWaist, BottomWristPt, MidSidePt, 104, colUBack)

		If udtStyle.SleeveCuff = 0 Then
			Call DrawHemline(TopWristPt, BottomWristPt)
			Call DrawKimonoSleeveHemAllowance(ShoulderPt, TopWristPt, BottomWristPt, MidSidePt)
		Else
			Call AddLineBP(TopWristPt, BottomWristPt)
		End If

		gdBArmLength = LINELENGTH(ShoulderPt, BArmDepth)

		If udtStyle.SleeveCuff > 0 Then Call DolmanSleevePlacket(TopWristPt, BottomWristPt, 104, colUBack)

		Call EmpireBackWaistline()

		' Belted or robe styles set gdBWaistLength to BWaist after the empire waistline is drawn.
		If udtStyle.BeltedBack Or udtStyle.ULength = 2 Then gdBWaistLength = BWaist

		dpP0.X = -(gdBodyWidth - 3)
		dpP0.Y = Depth + 2

		gsPieceName = "Back"
		Call DrawText(dpP0, 104)
		If udtSetting.SeamAll > 0.0# Then Call AddSeams(104, colUBack, True)

		'18th CENTURY ROBE
		If udtStyle.ULength = 2 Then Call BeltBack()

		'SEPARATE PIECES
		dpP0.X = -(udtSetting.SleeveLength + 6) * 2
		dpP0.Y = 0
		Call SeparatePieces(104, dpP0)
		gdBackXOffset = dpP0.X

	End Sub	'end of Back

	''' <summary>
	''' Dress shoulder-princess front: side bust dart angle, empire darts, a panel seam from the
	''' shoulder through the dart point, and an empire waistline built from the left dart end;
	''' pieces are Front (100) and Side Front (102).
	''' </summary>
	Friend Sub DressKimonoShoulderPrincessFront()

		' Point 2 from the dart point on the left waist leg; passed with the dart point to
		' EmpirePrincessFrontWaistline.
		Dim LeftDartPt As Point2d

		Try
			gActiveCAD.SetLayer(-1&, 100)
			gActiveCAD.SetColor(-1&, colUFront)

			Call GetDressWaistLength(FrontFinLength, BackFinLength)
			Call BustCupAdjustment(BustAdj)
			Call GetFrontDartPoint(FUDartPoint, FLDartPoint)

			FChest = (udtMeas.ChestCir + udtSetting.ChestEase) / 4
			Call GetWaist(FWaist, BWaist)
			Call GetHip(FHip, BHip)

			HemAllowance = udtSetting.SeamAll

			'Draw Front
			Depth = udtMeas.Cf / 3 * 2               'Front Waist Length 
			FArmDepth.X = -FChest
			FArmDepth.Y = Depth - 2 - udtSetting.Armdrop	   'Front Armdepth on front
			FSideWaist.X = -(FHip - 3 / 4)
			FSideWaist.Y = 0

			Call CalcSheathSideBustDart(SideTop, SideBottom, FSideWaist, FArmDepth, SideDartCenter, SideDartPt)
			SideDartAngle = CalcAngle(FUDartPoint, SideTop, SideBottom)

			' Here the empire darts start from the side dart's bottom point rather than the
			' armhole depth.
			Call CalcEmpireFrontDarts(SideBottom, FUDartPoint, FrontFinLength, FWaist, FHip, FSideWaist)
			' Dart ends are copied from gdpEmpireFRDart and gdpEmpireFLDart after the empire
			' calculation.
			WaistRightDart.X = gdpEmpireFRDart.X
			WaistRightDart.Y = gdpEmpireFRDart.Y
			WaistLeftDart.X = gdpEmpireFLDart.X
			WaistLeftDart.Y = gdpEmpireFLDart.Y

			Call GetEmpireFinLength(FrontFinLength, BackFinLength)

			Call DrawNecklineFront(SideDartAngle, FrontFinLength, BustAdj, 100, colUFront)
			NeckPt.X = gdpFNeckPt.X							   'Point on Neckline
			NeckPt.Y = gdpFNeckPt.Y
			ShoulderPt.X = gdpFShldPt.X						   'Point at Shoulder
			ShoulderPt.Y = gdpFShldPt.Y
			gdFShLth = LINELENGTH(NeckPt, ShoulderPt)

			Call Locate(NeckPt, ShoulderPt, udtSetting.SleeveLength + 6 + gdFShLth, TopWristPt)
			dAngle = DEG2RAD(4)
			Call LinePt(NeckPt, TopWristPt, udtSetting.SleeveLength + 6 + gdFShLth, -dAngle, TopWristPt)
			Call Locate(TopWristPt, NeckPt, udtSetting.SleeveHemCir / 2, BottomWristPt)
			Call LinePt(TopWristPt, BottomWristPt, udtSetting.SleeveHemCir / 2, -gdRAngle, BottomWristPt)

			LegLength = LINELENGTH(NeckPt, ShoulderPt)
			LegLength = LegLength / 2 + udtSetting.ShoulderDartPos
			Call Locate(NeckPt, ShoulderPt, LegLength, ShoulderRight)
			ShoulderLeft.X = ShoulderRight.X
			ShoulderLeft.Y = ShoulderRight.Y

			' Blousing is applied after the shoulder split is found, lowering only the waist dart
			' ends.
			WaistLeftDart.Y = WaistLeftDart.Y - udtSetting.Blousing
			WaistRightDart.Y = WaistRightDart.Y - udtSetting.Blousing

			Call AddLineBP(NeckPt, ShoulderRight)
			Call AddLineBP(ShoulderRight, FUDartPoint)
			Call Locate(FUDartPoint, ShoulderRight, 2, P0)
			Call Locate(FUDartPoint, WaistRightDart, 2, P1)
			Call FilledRectangleMarking(P0)
			Call FilledRectangleMarking(P1)

			' Side-front lines go directly on layer 102.
			gActiveCAD.SetLayer(-1&, 102)
			gActiveCAD.SetColor(-1&, colUSFront)

			Call Locate(FUDartPoint, ShoulderLeft, 2, P0)
			Call Locate(FUDartPoint, WaistLeftDart, 2, LeftDartPt)
			Call Locate(FUDartPoint, WaistLeftDart, 1.75, P2)
			Call AddLineBP(ShoulderLeft, P0)
			' The side-front edge ends at the arc's end, LeftDartPt, with no line to the waist
			' leg; the empire waistline starts from that point.
			Call AddArcBP(P0, P2, LeftDartPt)
			Call FilledRectangleMarking(P0)
			Call FilledRectangleMarking(LeftDartPt)

			Call AddLineBP(ShoulderLeft, ShoulderPt)
			Call AddLineBP(ShoulderPt, TopWristPt)
			Call FilledRectangleMarking(ShoulderPt)

			gdFinWrist = LINELENGTH(TopWristPt, BottomWristPt) * 2

			Call DolmanUnderarmSeamFront(FArmDepth, FSideWaist, BottomWristPt, MidSidePt, 102, colUSFront)

			If udtStyle.SleeveCuff = 0 Then
				Call DrawHemline(TopWristPt, BottomWristPt)
				Call DrawKimonoSleeveHemAllowance(ShoulderPt, TopWristPt, BottomWristPt, MidSidePt)
			Else
				Call AddLineBP(TopWristPt, BottomWristPt)
			End If

			'DRAW GRAINLINE
			dpP0.X = FArmDepth.X + 3
			dpP0.Y = FArmDepth.Y
			dpP1.X = FArmDepth.X + 3
			dpP1.Y = FrontFinLength + 2
			Call DrawGrainline(dpP0, dpP1)

			gdFArmLength = LINELENGTH(ShoulderPt, FArmDepth)
			gdFSideseamLength = LINELENGTH(FArmDepth, FSideWaist)

			Call EmpirePrincessFrontWaistline(LeftDartPt, FUDartPoint)

			If udtStyle.BeltedFront Or udtStyle.ULength = 2 Then gdFWaistLength = FWaist

			dpP0.X = ShoulderRight.X + 2
			dpP0.Y = Depth + 2

			gsPieceName = "Front"
			Call DrawStyleText(dpP0, 100)

			dpP0.X = FArmDepth.X + 2
			dpP0.Y = FArmDepth.Y + 2

			gsPieceName = "Side Front"
			Call DrawText(dpP0, 102)

			If udtSetting.SeamAll > 0.0# Then Call AddSeams(100, colUFront, True)
			If udtSetting.SeamAll > 0.0# Then Call AddSeams(102, colUSFront, True)

			'18th CENTURY ROBE
			If udtStyle.ULength = 2 Then Call BeltFront()

			'SEPARATE PIECES
			dpP0.X = -3
			dpP0.Y = 0
			Call SeparatePieces(102, dpP0)

			'GUSSETS
			If udtStyle.KimonoStyle = 2 Then Call DrawGusset()

		Catch ex As Exception
			Call GeneralError(System.Reflection.MethodBase.GetCurrentMethod().Name, ex)
		End Try

	End Sub	'end of Front

	''' <summary>
	''' Dress shoulder-princess back: Back (104) and Side Back (105). Its armhole depth is
	''' recalculated from gdFSideseamLength, which DressKimonoShoulderPrincessFront sets, so that
	''' front must run first. There is no Try block here.
	''' </summary>
	Friend Sub DressKimonoShoulderPrincessBack()

		gActiveCAD.SetLayer(-1&, 104)
		gActiveCAD.SetColor(-1&, colUBack)

		Call GetDressWaistLength(FrontFinLength, BackFinLength)
		Call GetBackDartPoint(BUDartPoint, BLDartPoint)

		BChest = (udtMeas.ChestCir + udtSetting.ChestEase) / 4
		Call GetWaist(FWaist, BWaist)
		Call GetHip(FHip, BHip)

		'draw back
		Depth = udtMeas.Cf / 3 * 2                     'Back Waist Length 
		BSideWaist.X = -(gdBodyWidth - (BHip - 3 / 4))
		BSideWaist.Y = 0
		BArmDepth.X = -(gdBodyWidth - BChest)
		BArmDepth.Y = Depth - 2 - udtSetting.Armdrop	   'Back Armdepth on back
		Call DrawNecklineBack(BackFinLength, 104, colUBack)

		gActiveCAD.SetLayer(-1&, 104)
		gActiveCAD.SetColor(-1&, colUBack)

		Call CalcEmpireBackDarts(BArmDepth, BUDartPoint, BackFinLength, BWaist, BHip, BSideWaist)

		Call GetEmpireFinLength(FrontFinLength, BackFinLength)
		' CalcBackArmDepth is given the front side-seam length and the back side waist to update
		' BArmDepth.
		Call CalcBackArmDepth(gdFSideseamLength, BSideWaist, BArmDepth)

		NeckPt.X = gdpBNeckPt.X							   'Point on Neckline
		NeckPt.Y = gdpBNeckPt.Y
		ShoulderPt.X = gdpBShldPt.X						   'Point at Shoulder
		ShoulderPt.Y = gdpBShldPt.Y

		WaistLeftDart.Y = WaistLeftDart.Y - udtSetting.Blousing
		WaistRightDart.Y = WaistRightDart.Y - udtSetting.Blousing

		Call Locate(NeckPt, ShoulderPt, udtSetting.SleeveLength + 6 + gdFShLth, TopWristPt)
		dAngle = DEG2RAD(3)
		Call LinePt(NeckPt, TopWristPt, udtSetting.SleeveLength + 6 + gdFShLth, dAngle, TopWristPt)
		Call Locate(NeckPt, ShoulderPt, gdFShLth, ShoulderPt)
		LegLength = LINELENGTH(NeckPt, ShoulderPt)
		LegLength = LegLength / 2 + udtSetting.ShoulderDartPos
		Call Locate(NeckPt, ShoulderPt, LegLength, ShoulderRight)
		ShoulderLeft.X = ShoulderRight.X
		ShoulderLeft.Y = ShoulderRight.Y

		Call AddLineBP(NeckPt, ShoulderLeft)

		dpP0.X = BUDartPoint.X
		dpP0.Y = BUDartPoint.Y + 1 / 4
		Call AddArcBP(BUDartPoint, dpP0, ShoulderLeft)

		' Side-back lines go on layer 105.
		gActiveCAD.SetLayer(-1&, 105)
		gActiveCAD.SetColor(-1&, colUSBack)

		' The side-back shoulder runs from the split point straight to the top wrist.
		Call AddLineBP(ShoulderLeft, TopWristPt)
		Call FilledRectangleMarking(ShoulderPt)

		Call Locate(TopWristPt, ShoulderPt, udtSetting.SleeveHemCir / 2, BottomWristPt)
		Call LinePt(TopWristPt, BottomWristPt, udtSetting.SleeveHemCir / 2, gdRAngle, BottomWristPt)
		Call DolmanUnderarmSeamBack(BArmDepth, BSideWaist, BottomWristPt, MidSidePt, 105, colUSBack)

		If udtStyle.SleeveCuff = 0 Then
			Call DrawHemline(TopWristPt, BottomWristPt)
			Call DrawKimonoSleeveHemAllowance(ShoulderPt, TopWristPt, BottomWristPt, MidSidePt)
		Else
			Call AddLineBP(TopWristPt, BottomWristPt)
		End If

		gdBArmLength = LINELENGTH(ShoulderPt, BArmDepth)

		If udtStyle.SleeveCuff > 0 Then Call DolmanSleevePlacket(TopWristPt, BottomWristPt, 104, colUBack)

		dpP0.X = BUDartPoint.X
		dpP0.Y = BUDartPoint.Y + 1 / 4
		' Side-back seam arc to ShoulderRight, which equals ShoulderLeft, using the same
		' 1/4-raised middle point as the back.
		Call AddArcBP(BUDartPoint, dpP0, ShoulderRight)

		dpP0.X = BArmDepth.X - 4
		dpP0.Y = BArmDepth.Y + 2
		dpP1.X = BArmDepth.X - 4
		dpP1.Y = BackFinLength + 2
		Call DrawGrainline(dpP0, dpP1)

		Call EmpirePrincessBackWaistline()

		If udtStyle.BeltedBack Or udtStyle.ULength = 2 Then gdBWaistLength = BWaist

		dpP0.X = -(gdBodyWidth - 1)
		dpP0.Y = Depth + 2

		gsPieceName = "Back"
		Call DrawText(dpP0, 104)

		dpP0.X = BUDartPoint.X + 1
		dpP0.Y = Depth + 2

		gsPieceName = "Side Back"
		Call DrawText(dpP0, 105)

		If udtSetting.SeamAll > 0.0# Then Call AddSeams(104, colUBack, True)
		If udtSetting.SeamAll > 0.0# Then Call AddSeams(105, colUSBack, True)

		'18th CENTURY ROBE
		If udtStyle.ULength = 2 Then Call BeltBack()

		'SEPARATE PIECES
		dpP0.X = -(3 + (udtSetting.SleeveLength + 6) * 2)
		dpP0.Y = 0
		Call SeparatePieces(104, dpP0)
		gdBackXOffset = dpP0.X

		dpP0.X = -(udtSetting.SleeveLength + 6) * 2
		dpP0.Y = 0
		Call SeparatePieces(105, dpP0)
		gdSideBackXOffset = dpP0.X

	End Sub	'end of Back

	''' <summary>
	''' Draws the gusset, a diamond 3 wide and 5 tall centred on the origin (half sizes 1.5 and
	''' 2.5). It has a diamond marking at the top, circles at both side corners and a rectangle at
	''' the bottom. Seams go on layer 129 and the piece is shifted by (5, 1).
	''' </summary>
	Friend Sub DrawGusset()

		Call GetLayer(iLayerNum, colLayerColor, 13)

		Dim dpCenter As Point2d
		Dim dWidth As Double = 1 + 1 / 2
		Dim dDepth As Double = 2 + 1 / 2

		dpCenter.X = 0
		dpCenter.Y = 0

		dpP0.X = dpCenter.X
		dpP0.Y = dpCenter.Y + dDepth
		dpP1.X = dpCenter.X - dWidth
		dpP1.Y = dpCenter.Y
		Call AddLineBP(dpP0, dpP1)
		Call DrawDiamondMarking(dpP0)
		Call CircleMarking(dpP1)

		dpP0.X = dpCenter.X
		dpP0.Y = dpCenter.Y + dDepth
		dpP1.X = dpCenter.X + dWidth
		dpP1.Y = dpCenter.Y
		Call AddLineBP(dpP0, dpP1)
		Call CircleMarking(dpP1)

		dpP0.X = dpCenter.X
		dpP0.Y = dpCenter.Y - dDepth
		dpP1.X = dpCenter.X - dWidth
		dpP1.Y = dpCenter.Y
		Call AddLineBP(dpP0, dpP1)

		dpP0.X = dpCenter.X
		dpP0.Y = dpCenter.Y - dDepth
		dpP1.X = dpCenter.X + dWidth
		dpP1.Y = dpCenter.Y
		Call AddLineBP(dpP0, dpP1)
		Call RectangleMarking(dpP0)

		'If FreeForm Add Corresponding Seams
		If giGarmentType <> 5 And udtSetting.SeamAll > 0.0# Then
			Call AddSeams(129, colFacingFront, False)
		End If

		'Call SeparatePieces for template#129
		dpP0.X = 5
		dpP0.Y = 1

		Call SeparatePieces(129, dpP0)

	End Sub

	''' <summary>
	''' Peasant front: a wide round neck, a sleeve half drawn on layer 120 and then aligned, a
	''' centre-front extension dCfAtChest wide placed on the fold, and an armhole built between side
	''' seam and wrist. It adds the sheath skirt, then calls SheathPeasantBack.
	''' </summary>
	Friend Sub SheathPeasantFront()

		Try
			Call GetLayer(iLayerNum, colLayerColor, 1)
			Call GetSkirtFinLength(FrontFinLength, BackFinLength, SideFrontFinLength, SideBackFinLength)
			Call BustCupAdjustment(BustAdj)
			Call GetFrontDartPoint(FUDartPoint, FLDartPoint)

			FChest = (udtMeas.ChestCir + udtSetting.ChestEase) / 4
			Call GetWaist(FWaist, BWaist)
			Call GetHip(FHip, BHip)

			'Draw Front
			Depth = udtMeas.Cf / 3 * 2
			FArmDepth.X = -FChest
			FArmDepth.Y = Depth - 2 - udtSetting.Armdrop

			FSideWaist.X = -(FHip - 3 / 4)
			FSideWaist.Y = 0

			Dim FNeckCenter, NeckCenter, NeckWide As Point2d
			' Width added beyond centre front, one and a half times the chest ease, e.g. ease 4
			' gives 6.
			Dim dCfAtChest As Double = udtSetting.ChestEase * 1.5

			If udtSetting.SeamAll > 0.0# Then HemAllowance = udtSetting.HemWidth Else HemAllowance = 0

			'CUT A ROUND NECK
			Call CalcNeckline()

			'CREATE A VARIABLE NAMED NECKPT FOR THE NECK POINT AND ShoulderPT TO HOLD THE SHOULDER NECK POINT
			Call CalcNeckShoulderPoints(0)
			NeckPt.X = gdpFNeckPt.X							   'Point on Neckline
			NeckPt.Y = gdpFNeckPt.Y
			ShoulderPt.X = gdpFShldPt.X						   'Point at Shoulder
			ShoulderPt.Y = gdpFShldPt.Y
			gdFShLth = LINELENGTH(NeckPt, ShoulderPt)

			' e.g. Cf 15, neck depth 3 and BustAdj 0.25 give a neck height of 12.5.
			CfAtNeck = udtMeas.Cf - udtSetting.FNeckDepth + BustAdj * 2

			'Create a WIDE NECK
			NeckWide.X = gdpFNeckPt.X + 11 / 16 + udtSetting.FNeckWidth
			NeckWide.Y = CfAtNeck + 13 / 16 + udtSetting.FNeckHeight
			' The neck arc and sleeve lines go on the sleeve layer 120, which AlignPieces moves
			' later.
			gActiveCAD.SetLayer(-1&, 120)
			gActiveCAD.SetColor(-1&, colUSleeve)
			dpP1.X = gdpFNeckPt.X + 1 / 4
			dpP1.Y = CfAtNeck + 1.75
			Call AddArcBP(gdpFNeckPt, dpP1, NeckWide)

			Call Locate(NeckPt, ShoulderPt, udtSetting.SleeveLength + 6 + gdFShLth, TopWristPt)
			' FTopWrist keeps the top wrist for aligning the sleeve here and in SheathPeasantBack.
			FTopWrist.X = TopWristPt.X
			FTopWrist.Y = TopWristPt.Y

			'DRAW A STRAIGHT SLEEVE HEM
			Select Case udtStyleText.SleeveSeam
				Case "Tapered"
					Call Locate(TopWristPt, NeckPt, udtSetting.SleeveHemCir / 2, BottomWristPt)
				Case "Straight"
					Call Locate(TopWristPt, NeckPt, Depth, BottomWristPt)
			End Select

			' Either way, LinePt is given half the hem circumference as the wrist length.
			Call LinePt(TopWristPt, BottomWristPt, udtSetting.SleeveHemCir / 2, -gdRAngle, BottomWristPt)
			Call LINELENGTH(NeckPt, TopWristPt)

			Call AddLineBP(TopWristPt, BottomWristPt)
			' Only the front wrist is stored here; SheathPeasantBack adds its own wrist and
			' dCfAtChest.
			gdFinWrist = LINELENGTH(TopWristPt, BottomWristPt)
			' The sleeve top edge starts at half the hem circumference plus dCfAtChest from the
			' bottom wrist, e.g. 6 + 6 = 12, and runs to the top wrist.
			Call Locate(BottomWristPt, TopWristPt, udtSetting.SleeveHemCir / 2 + dCfAtChest, P0)
			Call AddLineBP(P0, TopWristPt)

			'DRAW THE ARMHOLE
			LegLength = LINELENGTH(FArmDepth, FSideWaist)
			Call Locate(FArmDepth, FSideWaist, LegLength / 2, P0)
			Call Locate(FArmDepth, BottomWristPt, LegLength / 2, P1)
			P2 = LocateMid1(P0, P1)
			LegLength = LINELENGTH(FArmDepth, P2)
			Call Locate(P2, FArmDepth, LegLength / 2, P2)

			' LocatePtArc is given 1/4 to make the middle point of the sleeve-side armhole arc
			' from P1 to P2.
			Call LocatePtArc(P1, P2, P0, 1 / 4, P3)
			Call AddArcBP(P1, P3, P2)
			Call AddLineBP(NeckWide, P2)
			Call FilledRectangleMarking(P2)

			Call AddLineBP(BottomWristPt, P1)
			Call FilledCircleMarking(P1)

			'DRAW AN INDICATOR LINE AT CENTER FRONT
			Call GetLayer(iLayerNum, colLayerColor, 1)
			NeckCenter.X = 0
			NeckCenter.Y = CfAtNeck
			FNeckCenter.X = 0
			FNeckCenter.Y = FrontFinLength

			' A horizontal line at neck height from centre front to dCfAtChest closes the top of
			' the extension.
			dpP0.X = NeckCenter.X + dCfAtChest
			dpP0.Y = CfAtNeck
			Call AddLineBP(NeckCenter, dpP0)

			dpP0.X = NeckCenter.X + dCfAtChest
			' The centre-front line starts SeamAll above the neck and stops HemAllowance short of
			' the finished length.
			dpP0.Y = CfAtNeck + udtSetting.SeamAll
			dpP1.X = dpP0.X
			dpP1.Y = FNeckCenter.Y - HemAllowance
			Call DrawCF(dpP0, dpP1)

			' The last CAD entity, the centre-front line just drawn, is tagged as a mirror line
			' when Last succeeds.
			bReturnVal = gActiveCAD.Last(glEHandle0)
			If bReturnVal = True Then Call SetMirrorLineXData(glEHandle0)

			dpP0.X = NeckCenter.X + dCfAtChest
			' Place-on-fold text goes at half the neck height on the extension edge.
			dpP0.Y = CfAtNeck / 2
			Call DrawPlaceOnFoldText(dpP0, gdRAngle)

			dpP1.X = FNeckCenter.X + dCfAtChest
			dpP1.Y = FNeckCenter.Y
			Call DrawHemline(FNeckCenter, dpP1)

			' With seam allowances on, seam lines cross the extension at the neck and at the hem
			' allowance.
			If udtSetting.SeamAll > 0.0# Then
				dpP0.X = NeckCenter.X
				dpP0.Y = NeckCenter.Y + udtSetting.SeamAll
				dpP1.X = NeckCenter.X + dCfAtChest
				dpP1.Y = NeckCenter.Y + udtSetting.SeamAll
				Call DrawHemlineSeam(dpP0, dpP1)

				dpP0.X = FNeckCenter.X
				dpP0.Y = FNeckCenter.Y - HemAllowance
				dpP1.X = NeckCenter.X + dCfAtChest
				dpP1.Y = FNeckCenter.Y - HemAllowance
				Call DrawHemlineSeam(dpP0, dpP1)

			End If
			' Front neck arc from centre front to the wide-neck point, its middle point 1/4 left
			' of centre at neck height.
			dpP1.X = -1 / 4
			dpP1.Y = CfAtNeck
			Call AddArcBP(NeckCenter, dpP1, NeckWide)

			Call DrawBustPt()

			' Bodice-side armhole arc on the same P0, P1, P2 as the sleeve arc, with P0 and P1
			' swapped, so the bodice curve runs from the side seam.
			Call LocatePtArc(P0, P2, P1, 1 / 4, P4)
			Call AddArcBP(P0, P4, P2)
			Call AddLineBP(NeckWide, P2)
			Call FilledRectangleMarking(P2)

			' The side seam runs from the side waist up to P0, marked with a filled circle.
			Call AddLineBP(FSideWaist, P0)
			Call FilledCircleMarking(P0)

			If giGarmentType <> 5 Then Call DrawSheathFrontSkirt(FSideWaist, FHip, iLayerNum, colLayerColor)

			dpP0.X = gdpFShldPt.X + 2
			' This label sits 2 below Depth, unlike the kimono fronts.
			dpP0.Y = Depth - 2

			gsPieceName = "Front"
			Call DrawStyleText(dpP0, 100)
			If giGarmentType <> 5 And udtSetting.SeamAll > 0.0# Then Call AddSeams(100, colUFront, True)

			' AlignPieces gets the neck point and FTopWrist as the sleeve's reference points and
			' two targets on X = dCfAtChest, at FTopWrist's height and at 0.
			dpP0.X = dCfAtChest
			dpP0.Y = FTopWrist.Y
			dpP1.X = dCfAtChest
			dpP1.Y = 0

			Call AlignPieces(120, gdpFNeckPt, FTopWrist, dpP0, dpP1)

			' Line across the sleeve top from X 0 to dCfAtChest at FTopWrist height, with a seam
			' line SeamAll above it when allowances are on.
			dpP0.X = 0
			dpP0.Y = FTopWrist.Y
			dpP1.X = dCfAtChest
			dpP1.Y = FTopWrist.Y

			Call AddLineBP(dpP0, dpP1)

			If udtSetting.SeamAll > 0.0# Then
				dpP0.X = 0
				dpP0.Y = FTopWrist.Y + udtSetting.SeamAll
				dpP1.X = dCfAtChest
				dpP1.Y = FTopWrist.Y + udtSetting.SeamAll
				Call DrawHemlineSeam(dpP0, dpP1)
			End If

			' Sleeve grainline on X 0 from 3 below FTopWrist down to Y -5.
			dpP0.X = 0
			dpP0.Y = FTopWrist.Y - 3
			dpP1.X = 0
			dpP1.Y = -5

			Call DrawGrainline(dpP0, dpP1)

			' The front hemline grows by the extension width.
			gdFHemline += dCfAtChest

			'NOW WE NEED TO SHEATH THE BACK
			Call SheathPeasantBack()

		Catch ex As Exception
			Call GeneralError(System.Reflection.MethodBase.GetCurrentMethod().Name, ex)
		End Try

	End Sub

	''' <summary>
	''' Peasant back, called from SheathPeasantFront: centre-back extension on the fold, back neck,
	''' a sleeve half on layer 119 with an optional placket slit, armhole, skirt and labels. The
	''' sleeve is then aligned, moved to layer 120 and shifted with the back.
	''' </summary>
	Friend Sub SheathPeasantBack()

		Dim BSideCenter, CbAtNeck, WristCenter, PlacketEdge As Point2d
		Dim MidNeckTop, MidNeckBack, MidNeckFront As Point2d
		Dim dCfAtChest As Double
		Dim WristLength As Double

		'Now we need to sheath the back
		Call GetSkirtFinLength(FrontFinLength, BackFinLength, SideFrontFinLength, SideBackFinLength)
		BChest = (udtMeas.ChestCir + udtSetting.ChestEase) / 4
		Call GetWaist(FWaist, BWaist)
		Call GetHip(FHip, BHip)
		Depth = udtMeas.Cf / 3 * 2                     'Back Waist Length 
		' Centre-back neck height: back length less back neck depth.
		Cb = udtMeas.Cb - udtSetting.BNeckDepth
		BSideWaist.X = -(gdBodyWidth - (BHip - 3 / 4))
		BSideWaist.Y = 0
		BArmDepth.X = -(gdBodyWidth - BChest)
		BArmDepth.Y = Depth - 2 - udtSetting.Armdrop

		'SET UP A VARIABLE TO HOLD THE NECK AND SHOULDER POINTS
		'CREATE A VARIABLE NAMED NECKPT FOR THE NECK POINT AND ShoulderPT TO HOLD THE SHOULDER NECK POINT
		NeckPt.X = gdpBNeckPt.X							   'Point on Neckline
		NeckPt.Y = gdpBNeckPt.Y
		ShoulderPt.X = gdpBShldPt.X						   'Point at Shoulder
		ShoulderPt.Y = gdpBShldPt.Y

		' Same extension width as the front, one and a half times the chest ease.
		dCfAtChest = udtSetting.ChestEase * 1.5
		If udtSetting.SeamAll > 0.0# Then HemAllowance = udtSetting.HemWidth Else HemAllowance = 0

		'SET UP A CENTER BACK INDICATOR LINE
		Call GetLayer(iLayerNum, colLayerColor, 2)
		' BSideCenter holds the centre back at neck height and CbAtNeck the centre back at
		' BackFinLength.
		BSideCenter.X = -gdBodyWidth
		BSideCenter.Y = Cb + udtSetting.BNeckHeight
		CbAtNeck.X = -gdBodyWidth
		CbAtNeck.Y = BackFinLength

		' The extension runs left of centre back, X decreasing by dCfAtChest.
		dpP1.X = BSideCenter.X - dCfAtChest
		dpP1.Y = BSideCenter.Y
		Call AddLineBP(BSideCenter, dpP1)

		dpP0.X = BSideCenter.X - dCfAtChest
		dpP0.Y = BSideCenter.Y + udtSetting.SeamAll
		dpP1.X = dpP0.X
		dpP1.Y = CbAtNeck.Y - HemAllowance
		Call DrawCB(dpP0, dpP1)

		bReturnVal = gActiveCAD.Last(glEHandle0)
		If bReturnVal = True Then Call SetMirrorLineXData(glEHandle0)

		' The hemline starts 1/8 inside the extension's outer edge.
		dpP1.X = BSideCenter.X - (dCfAtChest - 0.125)
		dpP1.Y = CbAtNeck.Y
		Call DrawHemline(dpP1, CbAtNeck)

		If udtSetting.SeamAll > 0.0# Then
			dpP0.X = BSideCenter.X
			dpP0.Y = BSideCenter.Y + udtSetting.SeamAll
			dpP1.X = BSideCenter.X - dCfAtChest
			dpP1.Y = BSideCenter.Y + udtSetting.SeamAll
			Call DrawHemlineSeam(dpP0, dpP1)

			dpP0.X = CbAtNeck.X
			dpP0.Y = CbAtNeck.Y - HemAllowance
			dpP1.X = BSideCenter.X - dCfAtChest
			dpP1.Y = CbAtNeck.Y - HemAllowance
			Call DrawHemlineSeam(dpP0, dpP1)
		End If

		dpP0.X = BSideCenter.X - (dCfAtChest - 1 / 4)
		dpP0.Y = BSideCenter.Y / 2
		Call DrawPlaceOnFoldText(dpP0, gdRAngle)

		' A straight back neck runs from centre back to 1/2 in plus BNeckWidth; its length is kept
		' for the neck length.
		dpP1.X = -(gdBodyWidth - 0.5) + udtSetting.BNeckWidth
		dpP1.Y = Cb + udtSetting.BNeckHeight
		Call AddLineBP(BSideCenter, dpP1)
		LegLength = LINELENGTH(BSideCenter, dpP1)

		dpP0.X = -(gdBodyWidth - 0.5) + udtSetting.BNeckWidth
		dpP0.Y = Cb + udtSetting.BNeckHeight
		dpP1.X = -(gdBodyWidth - 3 / 4) + udtSetting.BNeckWidth
		dpP1.Y = Cb + udtSetting.BNeckHeight
		' Back neck length is the arc through NeckPt plus the straight part, e.g. 1.5 + 2 = 3.5.
		gdBNeckLength = LENGTHOFARC(dpP0, dpP1, NeckPt) + LegLength

		' BMidNeck splits this arc: the bodice gets the part from the straight end to BMidNeck,
		' and the sleeve layer 119 gets BMidNeck to NeckPt.
		Call LocateMidArc(dpP0, dpP1, NeckPt, BMidNeck)
		Call LocatePtArc(dpP0, dpP1, NeckPt, 1 / 4, P0)
		Call AddArcBP(dpP0, P0, BMidNeck)

		'SET UP A SIDE NECK
		gActiveCAD.SetLayer(-1&, 119)
		gActiveCAD.SetColor(-1&, colSleeve)
		dpP0.X = -(gdBodyWidth - 1 / 2) + udtSetting.BNeckWidth
		dpP0.Y = Cb + udtSetting.BNeckHeight
		dpP1.X = -(gdBodyWidth - 3 / 4) + udtSetting.BNeckWidth
		dpP1.Y = Cb + udtSetting.BNeckHeight

		Call LocatePtArc(NeckPt, dpP1, dpP0, 1 / 4, MidNeckTop)
		Call AddArcBP(BMidNeck, MidNeckTop, NeckPt)

		' Unlike the kimono backs, no tilt angle is applied; the top wrist stays on the
		' neck-shoulder line.
		Call Locate(NeckPt, ShoulderPt, udtSetting.SleeveLength + 6 + gdFShLth, TopWristPt)
		Call Locate(NeckPt, ShoulderPt, gdFShLth, ShoulderPt)

		'DRAW A STRAIGHT SLEEVE HEM
		Select Case udtStyleText.SleeveSeam
			Case "Tapered"
				Call Locate(TopWristPt, NeckPt, udtSetting.SleeveHemCir / 2, BottomWristPt)
			Case "Straight"
				Call Locate(TopWristPt, NeckPt, Depth, BottomWristPt)
		End Select

		' The back wrist is turned by +gdRAngle, opposite to the front.
		Call LinePt(TopWristPt, BottomWristPt, udtSetting.SleeveHemCir / 2, gdRAngle, BottomWristPt)
		Call AddLineBP(TopWristPt, BottomWristPt)
		' The finished wrist adds the back wrist and the extension to the front value, e.g. 6 + 6
		' + 6 = 18.
		gdFinWrist += LINELENGTH(TopWristPt, BottomWristPt) + dCfAtChest

		'DRAW THE BACK ARMHOLE
		LegLength = LINELENGTH(BArmDepth, BSideWaist)
		Call Locate(BArmDepth, BSideWaist, LegLength / 2, P0)
		Call Locate(BArmDepth, BottomWristPt, LegLength / 2, P1)
		P2 = LocateMid1(P0, P1)
		LegLength = LINELENGTH(BArmDepth, P2)
		Call Locate(P2, BArmDepth, LegLength / 2, P2)
		Call LocatePtArc(P1, P2, P0, 1 / 4, P3)
		Call AddArcBP(P1, P3, P2)
		Call AddLineBP(BottomWristPt, P1)
		Call FilledCircleMarking(P1)

		' The sleeve edge runs from BMidNeck to the armhole point P2.
		Call AddLineBP(BMidNeck, P2)
		Call FilledCircleMarking(P2)

		'CUT THE SHOULDER DART
		WristLength = LINELENGTH(TopWristPt, BottomWristPt)
		Call Locate(BottomWristPt, TopWristPt, WristLength / 4, WristCenter)
		Call Locate(BottomWristPt, TopWristPt, WristLength / 4 - 1 / 2, PlacketEdge)
		Call Locate(WristCenter, TopWristPt, 1, MidNeckBack)
		Call Locate(WristCenter, TopWristPt, 1 + 1 / 2, MidNeckFront)

		'DRAW A PLACKET BASED ON THE EXPLODED VIEW
		Select Case udtStyleText.SleevePlacket
			Case "Tailored"
				' Tailored: a single slit 4 1/2 long, turned by gdRAngle from the wrist line.
				Dim Plackettotal As Double = 4 + 1 / 2
				Call Locate(WristCenter, TopWristPt, Plackettotal, MidNeckBack)
				Call LinePt(WristCenter, MidNeckBack, Plackettotal, gdRAngle, MidNeckBack)
				Call DrawDartLeg(WristCenter, MidNeckBack)

			Case "Bias Bound"
				'CUT PLACKET USING EASE BREAKDOWN PER THE EXPLODED VIEW
				Call Locate(WristCenter, TopWristPt, 3, MidNeckBack)
				Call LinePt(WristCenter, MidNeckBack, 3, gdRAngle, MidNeckBack)
				Call Locate(WristCenter, BottomWristPt, 1 / 8, PlacketEdge)
				Call DrawDartLeg(MidNeckBack, PlacketEdge)
				Call FilledEaseCircleMarking(PlacketEdge)

				Call Locate(WristCenter, BottomWristPt, -1 / 8, PlacketEdge)
				Call DrawDartLeg(MidNeckBack, PlacketEdge)

				Call DrawDartLeg(WristCenter, MidNeckBack)

			Case Else
				' With no named placket the cuff code decides: the listed codes draw nothing, 2
				' draws the same slit as Bias Bound, any other positive code places button and
				' buttonhole markings, and 0 draws nothing.
				If udtStyle.SleeveCuff > 0 Then
					Select Case udtStyle.SleeveCuff
						Case 3, 5, 6, 7, 8, 10, 11, 15, 16, 18
							'REQUIRES NO HOLE

						Case 2		'GUSSET--translates to no placket
							Call Locate(WristCenter, TopWristPt, 3, MidNeckBack)
							Call LinePt(WristCenter, MidNeckBack, 3, gdRAngle, MidNeckBack)
							Call Locate(WristCenter, BottomWristPt, 1 / 8, PlacketEdge)
							Call DrawDartLeg(MidNeckBack, PlacketEdge)
							Call FilledEaseCircleMarking(PlacketEdge)

							Call Locate(WristCenter, BottomWristPt, -1 / 8, PlacketEdge)
							Call DrawDartLeg(MidNeckBack, PlacketEdge)

							Call DrawDartLeg(WristCenter, MidNeckBack)

						Case Else	  'BUTTONHOLE, BUTTON, OR SNAPS
							Call FilledEaseCircleMarking(WristCenter)
							Call EaseCircleMarking(MidNeckBack)
							Call EaseRectangleMarking(PlacketEdge)
							Call EaseRectangleMarking(MidNeckFront)

					End Select
				End If
		End Select

		'DRAW THE SLEEVE SLOPER
		Call GetLayer(iLayerNum, colLayerColor, 2)

		' Bodice-side armhole arc and sleeve edge on the back layer, mirroring the front's.
		Call LocatePtArc(P0, P2, P1, 1 / 4, P4)
		Call AddArcBP(P0, P4, P2)
		Call AddLineBP(BMidNeck, P2)
		Call FilledCircleMarking(P2)

		Call AddLineBP(BSideWaist, P0)
		Call FilledCircleMarking(P0)

		If giGarmentType <> 5 Then Call DrawSheathBackSkirt(BSideWaist, BHip, iLayerNum, colLayerColor)

		' The targets use the front's FTopWrist height at X 0, down to Y 0.
		dpP0.X = 0
		dpP0.Y = FTopWrist.Y
		dpP1.X = 0
		dpP1.Y = 0

		Call AlignPieces(119, gdpBNeckPt, TopWristPt, dpP0, dpP1)

		dpP0.X = -2
		dpP0.Y = 2
		gsPieceName = "Sleeve"
		Call DrawText(dpP0, 119)

		' ChangeLayers is given 119 and 120, so the back sleeve half ends on the front sleeve's
		' layer.
		Call ChangeLayers(119, 120, colUSleeve)

		'Text the Back
		dpP0.X = -(gdBodyWidth - 2)
		dpP0.Y = Cb / 2
		gsPieceName = "Back"
		Call DrawText(dpP0, 104)

		'Call settings in Toolbox to determine what markings to draw
		If giGarmentType <> 5 And udtSetting.SeamAll > 0.0# Then Call AddSeams(104, colUBack, True)
		If giGarmentType <> 5 And udtSetting.SeamAll > 0.0# Then Call AddSeams(120, colUSleeve, True)

		' The back moves left by FHip, and the sleeve moves right by 2·FHip and up 10; e.g. FHip
		' 10 gives -10 and 20.
		dpP0.X = -FHip
		dpP0.Y = 0
		Call SeparatePieces(104, dpP0)
		gdBackXOffset = dpP0.X

		dpP0.X = FHip * 2
		dpP0.Y = 10
		Call SeparatePieces(120, dpP0)
		gdSleeveSloperXOffset = dpP0.X
		' The back hemline grows by the extension width.
		gdBHemline += dCfAtChest

	End Sub

	''' <summary>
	''' Wrap-robe front: a rectangular body from centre front out to the shoulder width, a collar
	''' band along the neck-to-(5, -12) line on layer 116, and a rectangular sleeve on layer 119
	''' with a curved lower edge. It sets the neck and shoulder globals, then calls KimonoRobeBack.
	''' </summary>
	Friend Sub KimonoRobeFront()

		Dim dpCenter, dpStart, dpCorner As Point2d
		Dim ShldX, FocalDepth As Double

		'Kimono Robe Front Pattern
		If udtSetting.FinLength < 18 Then
			FrontFinLength = -18
		Else
			FrontFinLength = -udtSetting.FinLength
		End If

		' Neck height, e.g. Cf 15 gives 17.75.
		Dim FNeckCenter As Double = udtMeas.Cf + 2.75							   'A1 on Front Worksheet
		' e.g. NeckCir 14: ((15 / 2) - 1) / 2 + 3/8 = 3.625.
		Dim FNeckDepth As Double = ((udtMeas.NeckCir + 1) / 2 - 1) / 2 + 3 / 8   'A2 on Front worksheet
		' Distance below the shoulder line where the sleeve and side edges are notched, e.g. 17.75
		' gives about 11.89.
		Dim FNeckLock As Double = FNeckCenter * 0.67							   'A3 on Front Worksheet
		' Quarter hip plus ease plus 3; it also becomes the shoulder width ShldX.
		FHip = (udtMeas.HipCir + udtSetting.HipEase) / 4 + 3

		FChest = (udtMeas.ChestCir + udtSetting.ChestEase) / 4 + 3
		' SleeveLength is overwritten in udtSetting, so later readers of that setting see it: e.g.
		' gdShWrist 25 gives 15.
		udtSetting.SleeveLength = (gdShWrist - 5) / 2 + 5						   'DRAPE DETAIL OF J4

		ShldX = FHip
		FocalDepth = udtMeas.Cf / 3 * 2 + 1 - udtMeas.Cb / 2 '(A10)here-low point is mid focal point.

		'GET A POINT ON THE NECK LINE AND THE SHOULDERS
		gdpFNeckPt.X = -FNeckDepth
		gdpFNeckPt.Y = FNeckCenter

		gdpFShldPt.X = gdpFNeckPt.X - ShldX
		gdpFShldPt.Y = gdpFNeckPt.Y

		'DRAW THE BACK NECK
		gdpBNeckPt.X = -(gdBodyWidth - FNeckDepth)
		gdpBNeckPt.Y = gdpFNeckPt.Y

		' The centre-back neck sits 1 5/8 below the neck-point height.
		Cb = gdpBNeckPt.Y - 1 - 5 / 8

		dpP0.X = -gdBodyWidth
		dpP0.Y = Cb
		dpP1.X = dpP0.X + 1 / 2
		dpP1.Y = dpP0.Y
		' The back neck arc length sets how far the collar extends past the neck point.
		gdBNeckLength = LENGTHOFARC(dpP0, dpP1, gdpBNeckPt)

		gActiveCAD.SetLayer(-1&, 116)
		gActiveCAD.SetColor(-1&, colUCollar)

		dpP0.X = gdpFNeckPt.X + 1
		dpP0.Y = gdpFNeckPt.Y
		dpP1.X = 6
		dpP1.Y = -12
		Call Locate(dpP1, dpP0, 3, dpP1)
		Call DrawGrainline(dpP0, dpP1)

		'DRAW THE VERTICAL
		dpP0.X = 5
		dpP0.Y = -12
		' The collar edge runs from the neck point to (5, -12). A negative distance puts P0 the
		' back neck length beyond the neck point, where a 2 1/2 end is squared off, and (5, -12)
		' gets a 3 1/2 end.
		Call AddLineBP(gdpFNeckPt, dpP0)
		Call Locate(gdpFNeckPt, dpP0, -gdBNeckLength, P0)
		Call Locate(P0, gdpFNeckPt, 2 + 1 / 2, P1)
		Call LinePt(P0, P1, 2 + 1 / 2, gdRAngle, P1)

		Call AddLineBP(P0, gdpFNeckPt)
		Call AddLineBP(P0, P1)

		dpP0.X = 5
		dpP0.Y = -12
		Call Locate(dpP0, gdpFNeckPt, 3 + 1 / 2, P2)
		Call LinePt(dpP0, P2, 3 + 1 / 2, -gdRAngle, P2)
		Call AddLineBP(dpP0, P2)
		Call AddLineBP(P1, P2)

		'SET UP AN INDICATOR LINE VERTICAL AT THE FOLD
		dpP0.X = 5
		dpP0.Y = -12
		' Arc markings start at (5, -12), with points 1/4 toward P2 and 2 1/2 along the collar
		' end.
		Call Locate(dpP0, P2, 1 / 4, dpP1)
		Call Locate(P2, P1, 2 + 1 / 2, dpP2)

		Call DrawArcMarkings(dpP0, dpP1, dpP2)

		Call CircleMarking(gdpFNeckPt)

		' dpCorner is where the horizontal waist line crosses the neck-to-(5, -12) line, and
		' dpCenter is 3 from it toward P0; both get circle markings.
		dpP0.X = 0
		dpP0.Y = 0
		dpP1.X = -1
		dpP1.Y = 0
		P1.X = 5
		P1.Y = -12
		Call FindInt(dpP0, dpP1, gdpFNeckPt, P1, dpCorner)
		Call CircleMarking(dpCorner)

		Call Locate(dpCorner, P0, 3, dpCenter)
		Call CircleMarking(dpCenter)

		gActiveCAD.SetLayer(-1&, 119)
		gActiveCAD.SetColor(-1&, colSleeve)

		' Sleeve outline: a vertical from the shoulder down FNeckLock and a horizontal
		' SleeveLength long; the horizontal is tagged for 3 copies.
		dpP0.X = gdpFShldPt.X
		dpP0.Y = gdpFNeckPt.Y - FNeckLock
		Call AddLineBP(dpP0, gdpFShldPt)
		dpP0.X = gdpFShldPt.X - udtSetting.SleeveLength
		dpP0.Y = gdpFShldPt.Y
		Call AddLineBP(dpP0, gdpFShldPt)
		bReturnVal = gActiveCAD.Last(glEHandle0)
		If bReturnVal = True Then Call SetNumCopiesXData(glEHandle0, 3)

		dpP0.X = gdpFShldPt.X
		dpP0.Y = gdpFNeckPt.Y - FNeckLock
		dpP1.X = gdpFShldPt.X - 1
		dpP1.Y = FrontFinLength * 0.8
		' Half of 0.8 of the finished length, e.g. -40 gives 16, places P0 on the slanted underarm
		' edge, and its height ends the sleeve's outer edge.
		LegLength = Math.Abs(FrontFinLength * 0.8 / 2)
		Call Locate(dpP0, dpP1, LegLength, P0)

		dpP0.X = gdpFShldPt.X - udtSetting.SleeveLength
		dpP0.Y = gdpFShldPt.Y
		dpP1.X = gdpFShldPt.X - udtSetting.SleeveLength
		dpP1.Y = gdpFNeckPt.Y - FNeckLock
		' A notch 8 down the sleeve's outer edge, and another at the FNeckLock level on the
		' shoulder side.
		Call Locate(dpP0, dpP1, 8, dpStart)

		dpP0.X = dpStart.X + 1 / 4
		dpP0.Y = dpStart.Y
		Call DrawNotch(dpStart, dpP0)

		dpP0.X = gdpFNeckPt.X - ShldX - 1 / 4
		dpP0.Y = gdpFNeckPt.Y - FNeckLock
		dpP1.X = gdpFNeckPt.X - ShldX
		dpP1.Y = gdpFNeckPt.Y - FNeckLock
		Call DrawNotch(dpP0, dpP1)

		'DRAW THE SLEEVE
		dpP0.X = gdpFShldPt.X - udtSetting.SleeveLength
		dpP0.Y = gdpFShldPt.Y
		dpP1.X = gdpFShldPt.X - udtSetting.SleeveLength
		dpP1.Y = P0.Y
		Call AddLineBP(dpP0, dpP1)

		' The underarm edge slants from the FNeckLock level down to 0.8 of the finished length, 1
		' further out, and an arc with its middle 1/4 below P0 curves back to the outer edge.
		dpP0.X = gdpFShldPt.X
		dpP0.Y = gdpFNeckPt.Y - FNeckLock

		dpP1.X = gdpFShldPt.X - 1
		dpP1.Y = FrontFinLength * 0.8
		Call AddLineBP(dpP0, dpP1)

		dpP0.X = gdpFShldPt.X - 1
		dpP0.Y = FrontFinLength * 0.8
		dpP1.X = gdpFShldPt.X - udtSetting.SleeveLength
		dpP1.Y = P0.Y - 1 / 4
		dpP2.X = gdpFShldPt.X - udtSetting.SleeveLength
		dpP2.Y = P0.Y
		Call AddArcBP(dpP0, dpP1, dpP2)

		'MARKINGS
		Call GetLayer(iLayerNum, colLayerColor, 1)
		' The collar markings are repeated on the front layer.
		Call CircleMarking(gdpFNeckPt)
		Call CircleMarking(dpCorner)
		Call CircleMarking(dpCenter)

		' Front body outline: centre front at X 0, the collar's outer edge at X 5 below Y -12, the
		' hem, neck to shoulder, and the side at the shoulder width down to the hem.
		dpP0.X = 0
		dpP0.Y = 0
		dpP1.X = 0
		dpP1.Y = FrontFinLength
		Call DrawCF(dpP0, dpP1)

		dpP0.X = 5
		dpP0.Y = -12
		dpP1.X = 5
		dpP1.Y = FrontFinLength
		Call AddLineBP(dpP0, dpP1)

		dpP0.X = 0
		dpP0.Y = FrontFinLength
		dpP1.X = 5
		dpP1.Y = FrontFinLength
		Call AddLineBP(dpP0, dpP1)

		dpP0.X = 5
		dpP0.Y = -12
		Call AddLineBP(gdpFNeckPt, dpP0)

		Call AddLineBP(gdpFNeckPt, gdpFShldPt)

		dpP0.X = gdpFNeckPt.X - ShldX
		dpP0.Y = gdpFNeckPt.Y
		dpP1.X = gdpFNeckPt.X - ShldX
		dpP1.Y = gdpFNeckPt.Y - FNeckLock
		Call AddLineBP(dpP0, dpP1)

		dpP0.X = gdpFNeckPt.X - ShldX
		dpP0.Y = gdpFNeckPt.Y - FNeckLock
		dpP1.X = gdpFNeckPt.X - ShldX
		dpP1.Y = FrontFinLength
		Call AddLineBP(dpP0, dpP1)

		dpP0.X = gdpFNeckPt.X - ShldX
		dpP0.Y = FrontFinLength
		dpP1.X = 0
		dpP1.Y = FrontFinLength
		Call AddLineBP(dpP0, dpP1)
		dpP0.X = -5
		dpP0.Y = FrontFinLength
		dpP1.X = -5 + 1 / 4
		dpP1.Y = FrontFinLength
		dpP2.X = 5
		dpP2.Y = FrontFinLength + 5
		Call DrawArcMarkings(dpP0, dpP1, dpP2)

		' Side notches at the FNeckLock level and at the waist.
		dpP0.X = gdpFNeckPt.X - ShldX + 1 / 4
		dpP0.Y = gdpFNeckPt.Y - FNeckLock
		dpP1.X = gdpFNeckPt.X - ShldX
		dpP1.Y = gdpFNeckPt.Y - FNeckLock
		Call DrawNotch(dpP0, dpP1)

		dpP0.X = gdpFNeckPt.X - ShldX
		dpP0.Y = 0
		dpP1.X = dpP0.X + 1 / 4
		dpP1.Y = 0
		Call DrawNotch(dpP0, dpP1)

		'ADD TEXT TO THE PATTERN
		dpP0.X = -8
		dpP0.Y = FNeckLock
		gsPieceName = "Front"
		Call DrawStyleText(dpP0, 100)

		dpP0.X = gdpFNeckPt.X + 2 + 1 / 2
		dpP0.Y = FNeckLock
		gsPieceName = "Kimono Collar"
		Call DrawText(dpP0, 116)

		dpP0.X = gdpFNeckPt.X - ShldX - 5
		dpP0.Y = FNeckLock
		gsPieceName = "Kimono Sleeve"
		Call DrawText(dpP0, 119)

		'***********************************************************************************************************
		'Call settings in Toolbox to determine what markings to draw
		If giGarmentType <> 5 And udtSetting.SeamAll > 0.0# Then Call AddSeams(100, colUFront, True)
		If giGarmentType <> 5 And udtSetting.SeamAll > 0.0# Then Call AddSeams(116, colUCollar, True)
		If giGarmentType <> 5 And udtSetting.SeamAll > 0.0# Then Call AddSeams(119, colSleeve, True)

		' The collar moves 5 right and the sleeve 7 left; the front body stays put.
		dpP0.X = 5
		dpP0.Y = 0
		Call SeparatePieces(116, dpP0)

		dpP0.X = -7
		dpP0.Y = 0
		Call SeparatePieces(119, dpP0)

		'Call kimono Back to Sheath the Back
		Call KimonoRobeBack()

	End Sub

	''' <summary>
	''' Wrap-robe back, called from KimonoRobeFront. It reads gdpFNeckPt and gdpBNeckPt set there,
	''' so it depends on that routine running first.
	''' </summary>
	Friend Sub KimonoRobeBack()

		'Front and Back FinLength need to start off as negative values
		If udtSetting.FinLength < 18 Then
			BackFinLength = -18
		Else
			BackFinLength = -udtSetting.FinLength
		End If
		Depth = udtMeas.Cf / 3 * 2
		BHip = (udtMeas.HipCir + udtSetting.HipEase) / 4 + 3

		FChest = (udtMeas.ChestCir + udtSetting.ChestEase) / 4 + 3
		' Uses the front neck height, so it equals the front's FNeckLock, e.g. 17.75 × 0.67 ≈
		' 11.89.
		Dim NeckLock As Double = gdpFNeckPt.Y * 0.67									 'A3 on Back Worksheet
		' Back width from neck point to side is the hip quarter plus ease plus 3, the same rule as
		' the front.
		Dim ShldX As Double = BHip

		Cb = gdpBNeckPt.Y - 1 - 5 / 8		   'Center back neck, as used for the collar
		gdpBShldPt.X = gdpBNeckPt.X + ShldX
		gdpBShldPt.Y = gdpBNeckPt.Y

		'MARKINGS
		Call GetLayer(iLayerNum, colLayerColor, 2)
		' The centre-back line is inset by SeamAll at both ends and tagged as a mirror line when
		' Last succeeds.
		dpP0.X = -gdBodyWidth
		dpP0.Y = Cb + udtSetting.SeamAll
		dpP1.X = -gdBodyWidth
		dpP1.Y = BackFinLength - udtSetting.SeamAll
		Call DrawCB(dpP0, dpP1)

		bReturnVal = gActiveCAD.Last(glEHandle0)
		If bReturnVal = True Then Call SetMirrorLineXData(glEHandle0)

		dpP0.X = -(gdBodyWidth - 1 / 4)
		dpP0.Y = Cb / 2
		Call DrawFoldlineText(dpP0)
		'DRAW THE BACK NECK
		dpP0.X = -gdBodyWidth
		dpP0.Y = Cb
		dpP1.X = dpP0.X + 1 / 2
		dpP1.Y = dpP0.Y
		Call AddArcBP(dpP0, dpP1, gdpBNeckPt)
		'DRAW THE SHOULDERS
		Call AddLineBP(gdpBNeckPt, gdpBShldPt)

		' The side edge drops NeckLock below the shoulder, is notched there and at the waist, and
		' continues to the hem.
		dpP1.X = gdpBNeckPt.X + ShldX
		dpP1.Y = gdpBNeckPt.Y - NeckLock
		Call AddLineBP(gdpBShldPt, dpP1)

		'DRAW THE CENTER BACK
		dpP0.X = -gdBodyWidth
		dpP0.Y = BackFinLength
		dpP1.X = gdpBNeckPt.X + ShldX
		dpP1.Y = BackFinLength
		Call AddLineBP(dpP0, dpP1)

		dpP0.X = gdpBNeckPt.X + ShldX
		dpP0.Y = gdpBNeckPt.Y - NeckLock
		dpP1.X = gdpBNeckPt.X + ShldX
		dpP1.Y = BackFinLength
		Call AddLineBP(dpP0, dpP1)

		dpP0.X = gdpBNeckPt.X + ShldX - 1 / 4
		dpP0.Y = gdpBNeckPt.Y - NeckLock
		dpP1.X = gdpBNeckPt.X + ShldX
		dpP1.Y = gdpBNeckPt.Y - NeckLock
		Call DrawNotch(dpP0, dpP1)

		dpP0.X = gdpBNeckPt.X + ShldX - 1 / 4
		dpP0.Y = 0
		dpP1.X = gdpBNeckPt.X + ShldX
		dpP1.Y = 0
		Call DrawNotch(dpP0, dpP1)

		'ADD TEXT TO THE PATTERN
		dpP0.X = -(gdBodyWidth - 2)
		dpP0.Y = NeckLock
		gsPieceName = "Kimono Back"
		Call DrawText(dpP0, 104)
		If giGarmentType <> 5 And udtSetting.SeamAll > 0.0# Then Call AddSeams(104, colUBack, True)

		' The back moves left by 20 plus |FChest - FHip + gdShWrist|, e.g. 13 - 13 + 25 gives an X
		' of -45.
		dpP0.X = -(20 + Math.Abs(FChest - FHip + gdShWrist))
		dpP0.Y = 0
		Call SeparatePieces(104, dpP0)

	End Sub

	''' <summary>
	''' Draws the folded sleeve-hem allowance at the wrist. P0 starts SleeveHemWidth from the bottom
	''' wrist toward MidSidePt, and dHemAngle is its angle to the wrist line. LinePt turns P0 by
	''' minus twice that angle before it is reset to SleeveHemWidth. P1 extends the top edge past
	''' the top wrist, and three lines close the allowance.
	''' </summary>
	Friend Sub DrawKimonoSleeveHemAllowance(ShoulderPt As Point2d, TopWristPt As Point2d, BottomWristPt As Point2d, MidSidePt As Point2d)

		Call Locate(BottomWristPt, MidSidePt, udtSetting.SleeveHemWidth, P0)
		Call Locate(BottomWristPt, TopWristPt, udtSetting.SleeveHemWidth, dpP1)
		Dim dHemAngle As Double = CalcAngle(BottomWristPt, dpP1, P0)
		Call LinePt(BottomWristPt, P0, udtSetting.SleeveHemWidth, -dHemAngle * 2, P0)
		Call Locate(BottomWristPt, P0, udtSetting.SleeveHemWidth, P0)
		' The negative distance puts P1 SleeveHemWidth beyond the top wrist, away from the
		' shoulder.
		Call Locate(TopWristPt, ShoulderPt, -udtSetting.SleeveHemWidth, P1)
		Call AddLineBP(TopWristPt, P1)
		Call AddLineBP(BottomWristPt, P0)
		Call AddLineBP(P0, P1)

	End Sub
End Module
