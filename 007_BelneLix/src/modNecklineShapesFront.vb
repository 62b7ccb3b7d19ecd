''' <summary>
''' Draws front necklines of a garment pattern on gActiveCAD as lines and arcs built from udtMeas,
''' udtSetting and udtStyle values. DrawFrontNeckline and the raglan, yoke, shirt-yoke, right-front,
''' strapped and off-shoulder entry points pick a shape routine from udtStyle.FNeckline. Most shape
''' routines start by fetching CfNeckPt and FUDartPoint through GetCfNeckPoint and
''' GetFrontDartPoint. The routines share the module's scratch points and LegLength, so a value left
''' by one routine is overwritten by the next. Results leave through globals, chiefly gdpFNeckPt and
''' gdFNeckLength. When udtStyle.FDarts is 7, points are swung about FUDartPoint by SideDartAngle
''' before drawing.
''' </summary>
Module modNecklineShapesFront
	''' <summary>
	''' dpP0, dpP1 and dpP2 are scratch points shared by the routines below. Each routine assigns
	''' them before building a line or arc, so their values carry no meaning from one call to the
	''' next.
	''' </summary>
	Dim dpP0 As Point2d
	Dim dpP1 As Point2d
	Dim dpP2 As Point2d
	''' <summary>
	''' P0 to P3 are further shared scratch points. They are passed as the last argument to Locate,
	''' LinePt and LocatePtArc and read afterward, mainly for seam-allowance offsets and pleat
	''' positions.
	''' </summary>
	Dim P0 As Point2d
	Dim P1 As Point2d
	Dim P2 As Point2d
	Dim P3 As Point2d
	''' <summary>
	''' HemAllowance is set to udtSetting.SeamAll or udtSetting.HemWidth by the off-shoulder
	''' routines from the train and hem shape. DrawCenterFrontBoxPleat fills it through
	''' GetHemAllowance and reads it for curved-hem markings.
	''' </summary>
	Dim HemAllowance As Double
	Dim CenterTop As Point2d
	Dim Int1 As Point2d
	Dim FUDartPoint As Point2d
	Dim FLDartPoint As Point2d
	''' <summary>
	''' GetExtensions fills FExtension and BExtension. FExtension is the X of the vertical line that
	''' the vee, jeweled vee, curved vee and vee-boat seam markings intersect.
	''' DrawFrontNecklineByStyle assigns FExtension directly.
	''' </summary>
	Dim FExtension As Double
	Dim BExtension As Double
	''' <summary>
	''' LegLength holds the distance from a pivot, usually FUDartPoint, to the point that is about
	''' to go through LinePt. The point then keeps that distance while its direction is turned.
	''' </summary>
	Dim LegLength As Double
	''' <summary>
	''' lReturnVal is initialised once to 0 and is not reset between calls, because it is a module
	''' field. FrontPrincessOffShoulderNeckline passes it to FindArcInt.
	''' </summary>
	Dim lReturnVal As Long = 0
	''' <summary>
	''' dAngle receives CalcAngle or INCHtoRAD results in the draped, funnel, built-up and
	''' right-front band routines, and the LinePt calls that follow consume it.
	''' </summary>
	Dim dAngle As Double
	''' <summary>
	''' Shape routines without a local of this name fill this module-level CfNeckPt through
	''' GetCfNeckPoint. DrawFrontNeckline, DrawSweetHeartNeckline, DrawTajNeckline and the other
	''' routines that declare their own CfNeckPt never touch this field.
	''' </summary>
	Dim CfNeckPt As Point2d
	''' <summary>
	''' NeckTop and NeckBottom are the two ends of the neck dart opening in the jewel, pleated and
	''' Victorian routines. NeckTop is NeckBottom's image turned about FUDartPoint.
	''' </summary>
	Dim NeckTop As Point2d
	Dim NeckBottom As Point2d
	''' <summary>
	''' bReturnVal holds the result of gActiveCAD.Last in DrawDrapedNeckline and decides whether the
	''' mirror-line data is attached.
	''' </summary>
	Dim bReturnVal As Boolean

	' ****************************** DrawFrontNeckline ********************************
	'
	'   Description:  This routine determines the style of neckline to be drawn and calls
	'                 the neckline drawing routine. In some garment styles this procedure
	'                 determines the amount of the neckline which is on the front piece.
	'
	'   Parameters: BustAdj		- Value to compensate for the difference in Cb and Cf
	'				SideDartAngle - Rotation angle needed if the neckline is on a gusset
	'				FrontFinLength - Length of front garment
	'				iLayerNum		- Layer number for drawing
	'				LayerColor		- Color of drawing layer
	'
	' *******************************************************************************

	Friend Sub DrawFrontNeckline(ByVal BustAdj As Double, ByVal SideDartAngle As Double, ByVal FrontFinLength As Double, ByVal iLayerNum As Integer, ByVal LayerColor As Color)
		' This local CfNeckPt hides the module field of the same name, so GetCfNeckPoint below
		' fills only this routine's variable. The shape routines called later fetch their own
		' CfNeckPt.
		Dim CfNeckPt As Point2d
		Dim FNeckPt As Point2d
		Dim FShldPt As Point2d

		' Get the center front neckpoint
		GetCfNeckPoint(CfNeckPt)

		' Locate the upper and lower dart points
		GetFrontDartPoint(FUDartPoint, FLDartPoint)

		' Set front neckpoints - get the front point at the shoulder seamline
		FNeckPt.X = gdpFNeckPt.X
		FNeckPt.Y = gdpFNeckPt.Y

		' FShldPt is read only by the draped (8), Victorian (36), camisole (20, 33) and code 23
		' branches. The other branches work from FNeckPt alone.
		FShldPt.X = gdpFShldPt.X
		FShldPt.Y = gdpFShldPt.Y

		' Layer and colour are set once here. The routines for codes 41, 43 to 46 and 48 to 60
		' also receive iLayerNum and LayerColor. The others draw on this layer unless they switch
		' it themselves, as the Taj, Victorian and Katori branches do.
		gActiveCAD.SetLayer(-1, iLayerNum)
		gActiveCAD.SetColor(-1, LayerColor)

		' A code that matches no Case draws nothing. Several codes share one routine: 1, 30, 31
		' and 38 use the jewel shape, 2 and 47 the scoop, 20 and 33 the camisole, and 34 and 42
		' the Shelley neckline.
		Select Case udtStyle.FNeckline
			Case 41
				DrawFrontBellNeckline(FNeckPt, iLayerNum, LayerColor)
			Case 44
				DrawFrontDoublePointedNeckline(FNeckPt, iLayerNum, LayerColor)
			Case 46
				DrawFrontHeartNeckline(FNeckPt, iLayerNum, LayerColor)
			Case 45
				DrawFrontInvertedTriangleNeckline(FNeckPt, iLayerNum, LayerColor)
			Case 49
				DrawFrontNotchedVeeNeckline(FNeckPt, iLayerNum, LayerColor)
			Case 50
				DrawFrontOvalNeckline(FNeckPt, iLayerNum, LayerColor)
			Case 51
				DrawFrontOpenSquareNeckline(FNeckPt, iLayerNum, LayerColor)
			Case 52
				DrawFrontPetalNeckline(FNeckPt, FrontFinLength, iLayerNum, LayerColor)
			Case 53
				DrawFrontPointedNeckline(FNeckPt, iLayerNum, LayerColor)
			Case 54
				DrawFrontPointedUpNeckline(FNeckPt, iLayerNum, LayerColor)
			Case 48
				DrawFrontNotchedSquareNeckline(FNeckPt, iLayerNum, LayerColor)
			Case 55
				DrawFrontPointedSweetheartNeckline(FNeckPt, iLayerNum, LayerColor)
			Case 56
				DrawFrontRoundedSquareNeckline(FNeckPt, iLayerNum, LayerColor)
			Case 57
				DrawFrontScallopedNeckline(FNeckPt, iLayerNum, LayerColor)
			Case 58
				DrawFrontStarNeckline(FNeckPt, iLayerNum, LayerColor)
			Case 59
				DrawFrontTeardropNeckline(FNeckPt, iLayerNum, LayerColor)
			Case 60
				DrawFrontTunicNeckline(FNeckPt, iLayerNum, LayerColor)

			Case 7
				' Draw funnel neck
				DrawFunnelNeck(FNeckPt)
			Case 15
				' Draw built up collar
				DrawBuiltUpNeck(FNeckPt)
			Case 8
				' Draw draped neckline for folding on bias
				DrawDrapedNeckline(FShldPt, FrontFinLength, FNeckPt)
			Case 36
				' Draw victorian neckline
				DrawVictorianNeckline(FShldPt, FNeckPt, SideDartAngle)
			Case 24
				' Draw pleated neckline
				DrawPleatedNeckline(FNeckPt, SideDartAngle)
			Case 26
				' Draw stairstep neckline
				DrawSteppedNeckline(FNeckPt, SideDartAngle)
			Case 9
				' Draw triangle neckline
				DrawTriangleNeckline(FrontFinLength, BustAdj, FNeckPt)
			Case 10
				' Draw keyhole neckline
				DrawKeyholeNeckline(FrontFinLength, BustAdj, FNeckPt)
			Case 18
				' Draw diamond neckline
				DrawDiamondNeckline(FrontFinLength, BustAdj, FNeckPt)
			Case 2, 47
				' Draw scooped neckline
				DrawScoopNeckline(FUDartPoint, FNeckPt, SideDartAngle)
			Case 28
				' Draw jeweled neckline veed
				DrawJeweledVeeNeckline(FNeckPt)
			Case 17
				' Draw vee-boat neckline
				DrawVeeBoatNeckline(BustAdj, FNeckPt, SideDartAngle)
			Case 3
				' Draw vee neckline
				DrawVeeNeckline(FUDartPoint, FNeckPt, SideDartAngle)
			Case 16
				' Draw curved vee neckline
				DrawCurvedVeeNeckline(FUDartPoint, FNeckPt, SideDartAngle)
			Case 27
				' Draw true medieval neckline
				DrawTajNeckline(FNeckPt)
			Case 5
				' Draw sweetheart neckline
				DrawSweetHeartNeckline(BustAdj, FUDartPoint, FNeckPt, SideDartAngle)
			Case 6
				' Draw square neckline
				DrawSquareNeckline(FUDartPoint, FNeckPt, SideDartAngle)
			Case 1, 30, 31, 38
				' Draw jewel neckline
				DrawJewelNeckline(FNeckPt, SideDartAngle)
			Case 43
				DrawFrontDiagonalKeyholeNeckline(FNeckPt, iLayerNum, LayerColor)
			' For the shirt button front, a vertical line runs from CfNeckPt to Y = FNeckPt.Y -
			' 0.5 + CollarWidth and a second vertical line of length CollarWidth runs from
			' FNeckPt. An arc with a control point 0.25 to the side joins their ends. For example,
			' FNeckPt.Y = 16 and CollarWidth = 1.5 put the ends at Y = 17 and Y = 17.5.
			Case 100
				' Draw shirt front center button neck.
				dpP0.X = CfNeckPt.X
				dpP0.Y = FNeckPt.Y - 0.5 + udtSetting.CollarWidth
				AddLineBP(CfNeckPt, dpP0)

				dpP0.X = FNeckPt.X
				dpP0.Y = FNeckPt.Y + udtSetting.CollarWidth
				AddLineBP(FNeckPt, dpP0)

				' Draw corner radius
				dpP0.X = FNeckPt.X
				dpP0.Y = FNeckPt.Y + udtSetting.CollarWidth

				dpP1.X = FNeckPt.X + 0.25
				dpP1.Y = FNeckPt.Y + udtSetting.CollarWidth

				dpP2.X = CfNeckPt.X
				dpP2.Y = FNeckPt.Y - 0.5 + udtSetting.CollarWidth

				AddArcBP(dpP0, dpP1, dpP2)

			Case 40
				' On the giFBodySide = 1 side the neck point is reflected to -FNeckPt.X. Both
				' branches draw the arc from CfNeckPt through (0, CfNeckPt.Y + 0.25).
				If giFBodySide = 1 Then
					dpP0.X = -FNeckPt.X
					dpP0.Y = FNeckPt.Y
					dpP1.X = 0.0#
					dpP1.Y = CfNeckPt.Y + 0.25
					AddArcBP(CfNeckPt, dpP1, dpP0)
				Else
					dpP1.X = 0.0#
					dpP1.Y = CfNeckPt.Y + 0.25
					AddArcBP(CfNeckPt, dpP1, FNeckPt)
				End If


			Case 25
				' Draw open V neckline

				LegLength = LINELENGTH(FUDartPoint, FNeckPt)
				' The neck point is swung about FUDartPoint by SideDartAngle before the arc is
				' drawn to it. The arc's length goes to gdFNeckLength, and the moved point is
				' published to gdpFNeckPt at the end of this Case.
				LinePt(FUDartPoint, FNeckPt, LegLength, SideDartAngle, FNeckPt)
				dpP1.X = -0.25
				dpP1.Y = CfNeckPt.Y
				AddArcBP(CfNeckPt, dpP1, FNeckPt)
				gdFNeckLength = LENGTHOFARC(CfNeckPt, dpP1, FNeckPt)

				' LocatePtArc at half of gdFNeckLength finds the arc's midpoint for the circle
				' marking. For example, an arc of 7.2 puts the marking 3.6 along from CfNeckPt.
				LocatePtArc(CfNeckPt, dpP1, FNeckPt, gdFNeckLength / 2, dpP0)
				CircleMarking(dpP0)
				gdpFNeckPt.X = FNeckPt.X
				gdpFNeckPt.Y = FNeckPt.Y

			Case 20, 33
				' Draw draped camisole neckline on front
				' Calculate the length of the neckline leg
				LegLength = LINELENGTH(FShldPt, FNeckPt)
				' The camisole point is the neck point turned about FShldPt by four times
				' SideDartAngle and is stored in gdpDrapedFNeckPt. gdBLegLength takes the leg
				' length rounded to three decimals, so 3.14159 becomes 3.142.
				LinePt(FShldPt, FNeckPt, LegLength, SideDartAngle * 4, gdpDrapedFNeckPt)
				gdBLegLength = Math.Round(LegLength, 3)

			Case 23
				' dpP1 is the arc control point, 0.25 off CfNeckPt.X and shifted by FNeckWidth.
				' Under FDarts 7, CfNeckPt, dpP1 and FShldPt are swung about FUDartPoint before
				' anything is drawn.
				dpP1.X = CfNeckPt.X - 0.25 + udtSetting.FNeckWidth
				dpP1.Y = CfNeckPt.Y
				Select Case udtStyle.FDarts
					Case 7		'pattern has to be rotated
						LegLength = LINELENGTH(FUDartPoint, CfNeckPt)
						LinePt(FUDartPoint, CfNeckPt, LegLength, SideDartAngle, CfNeckPt)
						LegLength = LINELENGTH(FUDartPoint, dpP1)
						LinePt(FUDartPoint, dpP1, LegLength, SideDartAngle, dpP1)
						LegLength = LINELENGTH(FUDartPoint, FShldPt)
						LinePt(FUDartPoint, FShldPt, LegLength, SideDartAngle, FShldPt)
				End Select
				' On the giFBodySide = 1 side dpP1 is rebuilt with the signs reversed, so it does
				' not keep the FDarts 7 turn, while CfNeckPt does. In both branches a stub one
				' unit long along X leaves the shoulder point, and the arc joins CfNeckPt to the
				' stub's far end.
				If giFBodySide = 1 Then
					dpP1.X = CfNeckPt.X + 0.25 - udtSetting.FNeckWidth
					dpP1.Y = CfNeckPt.Y
					FShldPt.X = -FShldPt.X
					dpP0.X = FShldPt.X - 1
					dpP0.Y = FShldPt.Y
					AddLineBP(FShldPt, dpP0)
					AddArcBP(CfNeckPt, dpP1, dpP0)
				Else
					dpP0.X = FShldPt.X + 1
					dpP0.Y = FShldPt.Y
					AddLineBP(FShldPt, dpP0)
					AddArcBP(CfNeckPt, dpP1, dpP0)
				End If


			Case 19
				' dpP0 sits at X = FNeckWidth - 2 and Y = udtMeas.Cf + 0.5 + 2 * BustAdj +
				' FNeckHeight, with its control point dpP1 0.25 further along X. With Cf = 16,
				' BustAdj = 0.25 and FNeckHeight = 0, both lie at Y = 17. The first arc runs to
				' gdpFNeckPt, which FDarts 7 turns in place.
				dpP0.X = -2 + udtSetting.FNeckWidth
				dpP0.Y = udtMeas.Cf + 0.5 + (BustAdj * 2) + udtSetting.FNeckHeight
				dpP1.X = -2.25 + udtSetting.FNeckWidth
				dpP1.Y = udtMeas.Cf + 0.5 + (BustAdj * 2) + udtSetting.FNeckHeight
				Select Case udtStyle.FDarts
					Case 7		' pattern has to be rotated to draw pattern
						LegLength = LINELENGTH(FUDartPoint, dpP0)
						LinePt(FUDartPoint, dpP0, LegLength, SideDartAngle, dpP0)
						LegLength = LINELENGTH(FUDartPoint, dpP1)
						LinePt(FUDartPoint, dpP1, LegLength, SideDartAngle, dpP1)
						LegLength = LINELENGTH(FUDartPoint, gdpFNeckPt)
						LinePt(FUDartPoint, gdpFNeckPt, LegLength, SideDartAngle, gdpFNeckPt)
				End Select
				AddArcBP(dpP0, dpP1, gdpFNeckPt)

				' Draw a vee to the center front
				dpP0.X = -2 + udtSetting.FNeckWidth
				' dpP0 is rebuilt because the FDarts 7 branch above replaced it with its rotated
				' image. The second arc then runs from this point through (-0.25, CfNeckPt.Y) to
				' CfNeckPt.
				dpP0.Y = udtMeas.Cf + 0.5 + (BustAdj * 2) + udtSetting.FNeckHeight
				dpP1.X = -0.25
				dpP1.Y = CfNeckPt.Y
				Select Case udtStyle.FDarts
					Case 7		' pattern has to be rotated to draw pattern
						LegLength = LINELENGTH(FUDartPoint, dpP0)
						LinePt(FUDartPoint, dpP0, LegLength, SideDartAngle, dpP0)
						LegLength = LINELENGTH(FUDartPoint, dpP1)
						LinePt(FUDartPoint, dpP1, LegLength, SideDartAngle, dpP1)
						LegLength = LINELENGTH(FUDartPoint, CfNeckPt)
						LinePt(FUDartPoint, CfNeckPt, LegLength, SideDartAngle, CfNeckPt)
				End Select

				AddArcBP(dpP0, dpP1, CfNeckPt)

			Case 22
				' Find interesecction of the dart legs with the armscye
				CalcFrontUpperArmscyeInt(CfNeckPt)
				' gdpFArmscyeInt is read right after CalcFrontUpperArmscyeInt(CfNeckPt), so that
				' call has to stay ahead of the rotation and the line. Under FDarts 7, both
				' CfNeckPt and that global are turned in place.
				Select Case udtStyle.FDarts
					Case 7		'pattern has to be rotated
						LegLength = LINELENGTH(FUDartPoint, CfNeckPt)
						LinePt(FUDartPoint, CfNeckPt, LegLength, SideDartAngle, CfNeckPt)
						LegLength = LINELENGTH(FUDartPoint, gdpFArmscyeInt)
						LinePt(FUDartPoint, gdpFArmscyeInt, LegLength, SideDartAngle, gdpFArmscyeInt)
				End Select
				AddLineBP(CfNeckPt, gdpFArmscyeInt)

			Case 4
				DrawBoatNeckline(FUDartPoint, CfNeckPt, FNeckPt, SideDartAngle)
			Case 12
				' ShawlType picks the collar routine. Type 1 with the text style "Formal Vest"
				' uses ShawlVestCollar, and a ShawlType outside 1 to 4 draws nothing.
				Select Case udtStyle.ShawlType
					Case 1
						Select Case udtStyleText.UStyle
							Case "Formal Vest"
								ShawlVestCollar()
							Case Else
								ShawlCollar(BustAdj, iLayerNum, LayerColor)
						End Select

					Case 2
						WingShawlCollar(BustAdj, iLayerNum, LayerColor)
					Case 3
						NotchedShawlCollar(BustAdj, iLayerNum, LayerColor)
					Case 4
						ScallopedShawlCollar(BustAdj, iLayerNum, LayerColor)
				End Select
			Case 34, 42
				ShelleyNeckline(BustAdj, iLayerNum, LayerColor)
			Case 14				'Draw band collar
				' UClosure is set to 13 in the shared udtStyle before BandNeckline runs. Any
				' closure code that reads udtStyle afterward therefore sees 13, not the value it
				' had before.
				udtStyle.UClosure = 13
				BandNeckline(FrontFinLength, BustAdj)
			Case 35
				SallyNeckline(BustAdj, iLayerNum, LayerColor)
		End Select

	End Sub

	' ****************************** DrawFrontNecklineByStyle ********************************
	'
	'   Description:  This routine draws a specific section of the neckline used on certain
	'				  garment styles
	'
	' *******************************************************************************
	Friend Sub DrawFrontNecklineByStyle()

		' Only the "Pleated Crossover" text style draws anything here; every other style leaves
		' the pattern untouched.
		Select Case udtStyleText.UStyle
			Case "Pleated Crossover"
				' FExtension = (DartPtHorz - 1) + (ButtonWidth / 2 + 0.5), so DartPtHorz = 4 and
				' ButtonWidth = 1 give 3 + 1 = 4. That X, with Y = -(LYokeDepth / 2), replaces the
				' global gdpCfNeckPt, and a straight line joins gdpFNeckPt to it.
				FExtension = (udtSetting.DartPtHorz - 1) + ((udtSetting.ButtonWidth / 2) + 0.5)
				gdpCfNeckPt.X = FExtension
				gdpCfNeckPt.Y = -(udtSetting.LYokeDepth / 2)
				AddLineBP(gdpFNeckPt, gdpCfNeckPt)

		End Select

	End Sub


	''' <summary>
	''' Draws the jewel neckline with AddArcBP, or with DrawArcMarkings when giGarmentType is 1. The
	''' FDarts 6 and 12 paths split the curve at a neck dart opening. Except on the mirrored side,
	''' the routine ends by publishing the possibly rotated FNeckPt to gdpFNeckPt.
	''' </summary>
	Friend Sub DrawJewelNeckline(ByVal FNeckPt As Point2d, ByVal SideDartAngle As Double)

		Dim FTempPt As Point2d

		' Get some points to be used over and over
		GetCfNeckPoint(CfNeckPt)
		' GetFrontDartPoint refreshes the module FUDartPoint, which is the pivot for every
		' rotation below.
		GetFrontDartPoint(FUDartPoint, FLDartPoint)

		' Draw jewel neckline
		If giFBodySide = 1 Then

			' On the mirrored side one arc runs from the reflected neck point to CfNeckPt, with
			' its control point 0.25 past CfNeckPt.X. Exit Sub then leaves gdpFNeckPt and
			' gdFNeckLength as they were.
			dpP0.X = -FNeckPt.X
			dpP0.Y = FNeckPt.Y

			dpP1.X = CfNeckPt.X + 0.25
			dpP1.Y = CfNeckPt.Y

			AddArcBP(dpP0, dpP1, CfNeckPt)
			Exit Sub
		End If
		Select Case udtStyle.FDarts
			Case 6, 12
				'Locate the bottom of the upper dart
				NeckTop.X = gdpFNeckPt.X + 0.6875
				NeckTop.Y = CfNeckPt.Y + 0.8125

				'Locate the top of the lower dart leg
				dpP1.X = gdpFNeckPt.X + 0.25
				dpP1.Y = CfNeckPt.Y + 1.75

				' Find top point of neckline dart leg
				Select Case udtStyle.FDarts
					Case 6		' Dart sewn away from center
						' Move dart points to be used off the center front
						NeckBottom.X = gdpFNeckPt.X + 0.6875
						NeckBottom.Y = CfNeckPt.Y + 0.8125
						LegLength = LINELENGTH(FUDartPoint, NeckBottom)
						LinePt(FUDartPoint, NeckBottom, LegLength, SideDartAngle, NeckTop)

						LegLength = LINELENGTH(FUDartPoint, dpP1)
						LinePt(FUDartPoint, dpP1, LegLength, SideDartAngle, dpP1)
						LegLength = LINELENGTH(FUDartPoint, FNeckPt)
						LinePt(FUDartPoint, FNeckPt, LegLength, SideDartAngle, FNeckPt)
						' When giComponentFlag is 1, TrueDartEnd works out FTempPt from the two
						' opening ends, CfNeckPt and FUDartPoint, and both dart legs are drawn to
						' that point.
						If giComponentFlag = 1 Then
							'Calculate the dart end points 1/4in.from the facing
							If udtStyle.FDarts = 6 Then
								TrueDartEnd(NeckTop, NeckBottom, CfNeckPt, FUDartPoint, FTempPt)
								DrawDartLeg(NeckTop, FTempPt)
								DrawDartLeg(NeckBottom, FTempPt)
							End If
						End If
					Case 12		' Dart sewn up from the hem
						NeckBottom.X = gdpFNeckPt.X + 0.6875
						NeckBottom.Y = CfNeckPt.Y + 0.8125
						LegLength = LINELENGTH(FUDartPoint, NeckBottom)
						LinePt(FUDartPoint, NeckBottom, LegLength, SideDartAngle, NeckTop)

						LegLength = LINELENGTH(FUDartPoint, dpP1)
						LinePt(FUDartPoint, dpP1, LegLength, SideDartAngle, dpP1)
						LegLength = LINELENGTH(FUDartPoint, FNeckPt)
						LinePt(FUDartPoint, FNeckPt, LegLength, SideDartAngle, FNeckPt)
				End Select


				' FDarts 12 stores the opening ends in the globals gdpNeckTop and gdpNeckBottom.
				' It draws the shoulder-side arc on layer 102 unless giComponentFlag is 2, then
				' sets layer 100 no matter which layer was active before.
				If udtStyle.FDarts = 12 Then
					gdpNeckTop.X = NeckTop.X
					gdpNeckTop.Y = NeckTop.Y

					gdpNeckBottom.X = NeckBottom.X
					gdpNeckBottom.Y = NeckBottom.Y

					If giComponentFlag <> 2 Then
						gActiveCAD.SetLayer(-1, 102)
						gActiveCAD.SetColor(-1, colUSFront)
					End If
					NeckTop.X = NeckTop.X
					NeckTop.Y = NeckTop.Y

					AddArcBP(NeckTop, dpP1, FNeckPt)
					gdFNeckLength = LENGTHOFARC(NeckTop, dpP1, FNeckPt)
					gActiveCAD.SetLayer(-1, 100)
					gActiveCAD.SetColor(-1, colUFront)
				Else
					NeckTop.X = NeckTop.X
					NeckTop.Y = NeckTop.Y
					If giGarmentType = 1 Then
						DrawArcMarkings(NeckTop, dpP1, FNeckPt)
					Else
						AddArcBP(NeckTop, dpP1, FNeckPt)
					End If
					gdFNeckLength = LENGTHOFARC(NeckTop, dpP1, FNeckPt)
				End If

				'Draw a line to the center front
				If giComponentFlag = 2 Then
					gActiveCAD.SetLayer(-1, 129)
					gActiveCAD.SetColor(-1, colFacingFront)
				End If
				dpP1.X = CfNeckPt.X - 0.25
				dpP1.Y = CfNeckPt.Y
				dpP2.X = gdpFNeckPt.X + 0.6875
				dpP2.Y = CfNeckPt.Y + 0.8125
				If giGarmentType = 1 Then
					DrawArcMarkings(CfNeckPt, dpP1, dpP2)
				Else
					AddArcBP(CfNeckPt, dpP1, dpP2)
				End If
				gdFNeckLength = gdFNeckLength + LENGTHOFARC(CfNeckPt, dpP1, dpP2)


			Case 7
				' Draw the jewel neckline at the center front
				dpP1.X = -0.25
				' Under FDarts 7 the inner Select always matches, so CfNeckPt, the control point
				' and FNeckPt are all turned before the single arc from FNeckPt to CfNeckPt is
				' drawn.
				dpP1.Y = CfNeckPt.Y
				' Rotate neckpoints if the fabric is nap or asymmetric
				Select Case udtStyle.FDarts
					Case 7
						LegLength = LINELENGTH(FUDartPoint, CfNeckPt)
						LinePt(FUDartPoint, CfNeckPt, LegLength, SideDartAngle, CfNeckPt)

						LegLength = LINELENGTH(FUDartPoint, dpP1)
						LinePt(FUDartPoint, dpP1, LegLength, SideDartAngle, dpP1)

						LegLength = LINELENGTH(FUDartPoint, FNeckPt)
						LinePt(FUDartPoint, FNeckPt, LegLength, SideDartAngle, FNeckPt)

				End Select

				AddArcBP(FNeckPt, dpP1, CfNeckPt)
				gdFNeckLength = LENGTHOFARC(FNeckPt, dpP1, CfNeckPt)

			Case Else
				' Other dart styles draw one arc between FNeckPt and CfNeckPt, with its control
				' point level with CfNeckPt and 0.25 from its X, so the curve meets CfNeckPt
				' running along X.
				If giFBodySide = 1 Then
					FNeckPt.X = -FNeckPt.X
					dpP1.X = 0.25
					dpP1.Y = CfNeckPt.Y
					AddArcBP(FNeckPt, dpP1, CfNeckPt)
				Else
					dpP1.X = -0.25
					dpP1.Y = CfNeckPt.Y
					If giGarmentType = 1 Then
						DrawArcMarkings(FNeckPt, dpP1, CfNeckPt)
					Else
						AddArcBP(FNeckPt, dpP1, CfNeckPt)
					End If
					gdFNeckLength = LENGTHOFARC(FNeckPt, dpP1, CfNeckPt)
				End If
		End Select

		' gdpFNeckPt is set to the end the arc was drawn to, which is the turned FNeckPt on the
		' FDarts 6, 7 and 12 paths.
		gdpFNeckPt.X = FNeckPt.X
		gdpFNeckPt.Y = FNeckPt.Y

	End Sub

	' ****************************** DrawJeweledVeeNeckline *****************************
	'  This routine draws a "V" shaped neckline which has a decorated area lower than
	' the regular shoulder seam on the front neckline.
	' ***********************************************************************************

	Friend Sub DrawJeweledVeeNeckline(ByVal FNeckPt As Point2d)

		' Define the variables needed in this procedure
		Dim PtEye As Point2d

		'Get the center front neck point
		GetExtensions(FExtension, BExtension)
		' GetExtensions runs first because the seam branch below uses FExtension for its vertical
		' line.
		GetCfNeckPoint(CfNeckPt)

		' dpP0 and dpP1 are the start and control of a guide arc at X = FNeckWidth and FNeckWidth
		' - 0.25, Y = udtMeas.Cf - 0.25 + FNeckHeight. PtEye is 1 unit along that arc toward
		' FNeckPt. It becomes the corner where the curve meets the straight run to CfNeckPt.
		dpP0.X = udtSetting.FNeckWidth
		dpP0.Y = udtMeas.Cf - 0.25 + udtSetting.FNeckHeight

		dpP1.X = -0.25 + udtSetting.FNeckWidth
		dpP1.Y = dpP0.Y

		LocatePtArc(dpP0, dpP1, FNeckPt, 1, PtEye)

		' On the mirrored side FNeckPt and PtEye are reflected in X and the arc's control is 0.25
		' off FNeckPt.Y. Neither gdFNeckLength nor gdpFNeckPt is updated.
		If giFBodySide = 1 Then
			FNeckPt.X = -FNeckPt.X
			dpP1.X = FNeckPt.X
			dpP1.Y = FNeckPt.Y - 0.25

			PtEye.X = -PtEye.X
			AddArcBP(FNeckPt, dpP1, PtEye)
			AddLineBP(CfNeckPt, PtEye)
		Else
			' Draw neckline to the center front
			Select Case udtStyleText.UStyle
				' The listed text styles draw the same arc and straight line without any FDarts 7
				' turn. gdFNeckLength holds only the arc, not the straight run.
				Case "Asymmetry 1", "Asymmetry 2", "Chevron", "Circles 1", "Lightning", "Rectangles 1", "Rectangles 2", "Squared Away", "Triangles 1"
					' Do not rotate
					dpP1.X = FNeckPt.X
					dpP1.Y = FNeckPt.Y - 0.25
					If giFBodySide = 1 Then
						FNeckPt.X = -FNeckPt.X
						dpP1.X = FNeckPt.X
						dpP1.Y = FNeckPt.Y - 0.25

						PtEye.X = CfNeckPt.X + 1 + udtSetting.FNeckWidth
					End If

					AddArcBP(FNeckPt, dpP1, PtEye)
					gdFNeckLength = LENGTHOFARC(FNeckPt, dpP1, PtEye)

					AddLineBP(CfNeckPt, PtEye)
				Case Else
					' Rotate the points
					dpP1.X = FNeckPt.X
					dpP1.Y = FNeckPt.Y - 0.25
					' Here the arc is drawn from PtEye to FNeckPt, and gdFNeckLength again covers
					' only the arc.
					AddArcBP(PtEye, dpP1, FNeckPt)
					gdFNeckLength = LENGTHOFARC(PtEye, dpP1, FNeckPt)

					Select Case udtStyle.UClosure
						Case 0, 6
							' Asymmetric garments, garment type 5 and FDarts 7, 14 or 15 get a
							' plain line to CfNeckPt. Otherwise flared fronts get a plain line,
							' and the rest get DrawCF plus seam marks when SeamAll is positive.
							If gbAsymmetry Or giGarmentType = 5 Or udtStyle.FDarts = 7 Or udtStyle.FDarts = 14 Or udtStyle.FDarts = 15 Then
								'Draw line to center front
								AddLineBP(PtEye, CfNeckPt)
							Else
								If gbFlareCf Then		' Draw on fold
									AddLineBP(PtEye, CfNeckPt)
								Else
									DrawCF(PtEye, CfNeckPt)

									' Draw hem seamlines if needed
									If udtSetting.SeamAll > 0 Then
										' P0 and P1 are SeamAll in from each end of the PtEye to
										' CfNeckPt line and then moved SeamAll sideways, turning
										' by gdRAngle at one end and by -gdRAngle at the other.
										' Int1 is where P0 to P1 crosses the vertical at X =
										' FExtension, and the marks run along that offset line.
										Locate(PtEye, CfNeckPt, udtSetting.SeamAll, P0)
										LinePt(PtEye, P0, udtSetting.SeamAll, gdRAngle, P0)

										Locate(CfNeckPt, PtEye, udtSetting.SeamAll, P1)
										LinePt(CfNeckPt, P1, udtSetting.SeamAll, -gdRAngle, P1)

										dpP0.X = FExtension
										dpP0.Y = CfNeckPt.Y

										dpP1.X = FExtension
										dpP1.Y = 0

										FindInt(P0, P1, dpP0, dpP1, Int1)
										DrawHemlineSeam(P0, Int1)
										dpP0.X = FExtension
										dpP0.Y = CfNeckPt.Y
										DrawCF(dpP0, Int1)

										Locate(P0, P1, -udtSetting.SeamAll, P1)
										DrawHemlineSeam(P1, P0)

										LinePt(P1, P0, udtSetting.SeamAll, -gdRAngle, P0)
										DrawHemlineSeam(P0, P1)
									End If
								End If
							End If

						Case Else
							' Draw on fold
							AddLineBP(PtEye, CfNeckPt)
					End Select
			End Select
		End If
	End Sub

	' ************************************************************************************
	'  This procedure determines the correct neckline shape based on the selected style
	' type. 
	' ************************************************************************************

	Friend Sub DrawScoopNeckline(ByVal FUDartPoint As Point2d, ByVal FNeckPt As Point2d, ByVal SideDartAngle As Double)

		' DartLegPt receives NeckPoint's turned image under FDarts 6. DartMidPt and CurvePt are
		' working points for the curved dart legs and the code 47 bend.
		Dim DartLegPt As Point2d
		Dim NeckPoint As Point2d
		Dim DartMidPt As Point2d
		Dim CurvePt As Point2d

		' Only CfNeckPt is fetched here. FUDartPoint comes in as a parameter, and TrueDartEnd may
		' overwrite it further down.
		GetCfNeckPoint(CfNeckPt)

		If giFBodySide = 1 Then

			' For mirrored code 47, NeckPoint is 0.6875 + FNeckWidth inside the reflected neck
			' point and 1.8125 + FNeckHeight past CfNeckPt.Y, and CurvePt adds a bend 1 +
			' FNeckWidth back out. For example, a reflected X of 3 and CfNeckPt.Y = 12 with zero
			' settings give NeckPoint (2.3125, 13.8125) and CurvePt (3.3125, 13.8125).
			If udtStyle.FNeckline = 47 Then
				' Draw a curved scoop neckline
				dpP0.X = -FNeckPt.X
				dpP0.Y = FNeckPt.Y

				NeckPoint.X = dpP0.X - 0.6875 - udtSetting.FNeckWidth    ' First neck top point
				NeckPoint.Y = CfNeckPt.Y + 1.8125 + udtSetting.FNeckHeight

				CurvePt.X = NeckPoint.X + 1 + udtSetting.FNeckWidth         ' Second neck mid point
				CurvePt.Y = NeckPoint.Y + udtSetting.FNeckHeight

				AddLineBP(dpP0, CurvePt)

				AddLineBP(CurvePt, NeckPoint)

				dpP1.X = 0.25
				dpP1.Y = CfNeckPt.Y

				AddArcBP(CfNeckPt, dpP1, NeckPoint)
			Else
				' The plain mirrored scoop uses the same NeckPoint but a single straight line from
				' the neck point instead of the bend. gdFNeckLength is not set on this side.
				dpP0.X = -FNeckPt.X
				dpP0.Y = FNeckPt.Y
				' Draw a scoop neckline
				dpP1.X = CfNeckPt.X + 0.25
				dpP1.Y = CfNeckPt.Y
				NeckPoint.X = dpP0.X - 0.6875 - udtSetting.FNeckWidth
				NeckPoint.Y = CfNeckPt.Y + 1.8125 + udtSetting.FNeckHeight
				AddLineBP(dpP0, NeckPoint)
				AddArcBP(CfNeckPt, dpP1, NeckPoint)
			End If

		Else
			'Draw the neckline to the center front
			Select Case udtStyleText.UStyle
				' The Katori text styles split the scoop across pieces: the straight shoulder run
				' goes on layer 102, and the arc goes on layer 100 (Single) or 101 (Double).
				' NeckPoint is published as gdpRaglanFMidNeck. With FNeckPt.X = -3, FNeckWidth =
				' 0.25 and CfNeckPt.Y = 12, NeckPoint is (-2.0625, 13.8125).
				Case "Katori Blouse Single"
					dpP1.X = -0.25
					dpP1.Y = CfNeckPt.Y

					NeckPoint.X = FNeckPt.X + 0.6875 + udtSetting.FNeckWidth
					NeckPoint.Y = CfNeckPt.Y + 1.8125 + udtSetting.FNeckHeight
					gdpRaglanFMidNeck.X = NeckPoint.X
					gdpRaglanFMidNeck.Y = NeckPoint.Y
					gActiveCAD.SetLayer(-1, 102)
					gActiveCAD.SetColor(-1, colUSFront)
					AddLineBP(FNeckPt, NeckPoint)

					gActiveCAD.SetLayer(-1, 100)
					gActiveCAD.SetColor(-1, colUFront)
					AddArcBP(CfNeckPt, dpP1, NeckPoint)
					gdpFNeckPt.X = FNeckPt.X
					gdpFNeckPt.Y = FNeckPt.Y

					gdFNeckLength = LENGTHOFARC(CfNeckPt, dpP1, NeckPoint) + LINELENGTH(FNeckPt, NeckPoint)
				Case "Katori Blouse Double"
					dpP1.X = -0.25
					dpP1.Y = CfNeckPt.Y

					NeckPoint.X = FNeckPt.X + 0.6875 + udtSetting.FNeckWidth
					NeckPoint.Y = CfNeckPt.Y + 1.8125 + udtSetting.FNeckHeight
					gdpRaglanFMidNeck.X = NeckPoint.X
					gdpRaglanFMidNeck.Y = NeckPoint.Y
					gActiveCAD.SetLayer(-1, 102)
					gActiveCAD.SetColor(-1, colUSFront)
					AddLineBP(FNeckPt, NeckPoint)

					gActiveCAD.SetLayer(-1, 101)
					gActiveCAD.SetColor(-1, colUCFront)
					AddArcBP(CfNeckPt, dpP1, NeckPoint)
					gdpFNeckPt.X = FNeckPt.X
					gdpFNeckPt.Y = FNeckPt.Y
					gdFNeckLength = LENGTHOFARC(CfNeckPt, dpP1, NeckPoint) + LINELENGTH(FNeckPt, NeckPoint)
				Case Else

					dpP1.X = -0.25
					dpP1.Y = CfNeckPt.Y
					NeckPoint.X = FNeckPt.X + 0.6875 + udtSetting.FNeckWidth
					NeckPoint.Y = CfNeckPt.Y + 1.8125 + udtSetting.FNeckHeight
					' Under FDarts 7 the CfNeckPt, the control point and NeckPoint are turned
					' before the arc is drawn. FNeckPt is turned later, and only for FDarts 6 and
					' 7.
					Select Case udtStyle.FDarts
						Case 7
							LegLength = LINELENGTH(FUDartPoint, CfNeckPt)
							LinePt(FUDartPoint, CfNeckPt, LegLength, SideDartAngle, CfNeckPt)

							LegLength = LINELENGTH(FUDartPoint, dpP1)
							LinePt(FUDartPoint, dpP1, LegLength, SideDartAngle, dpP1)

							LegLength = LINELENGTH(FUDartPoint, NeckPoint)
							LinePt(FUDartPoint, NeckPoint, LegLength, SideDartAngle, NeckPoint)
					End Select

					AddArcBP(CfNeckPt, dpP1, NeckPoint)
					gdFNeckLength = LENGTHOFARC(CfNeckPt, dpP1, NeckPoint)
					Select Case udtStyle.FNeckline
						Case 47
							' Draw last line of curved line
							CurvePt.X = NeckPoint.X - 1 + udtSetting.FNeckWidth
							' The straight part bends at CurvePt, 1 - FNeckWidth back from
							' NeckPoint in X and FNeckHeight further in Y. gdFNeckLength adds both
							' straight pieces to the arc length.
							CurvePt.Y = NeckPoint.Y + udtSetting.FNeckHeight
							AddLineBP(FNeckPt, CurvePt)
							AddLineBP(CurvePt, NeckPoint)
							gdpFNeckPt.X = FNeckPt.X
							gdpFNeckPt.Y = FNeckPt.Y

							gdFNeckLength = gdFNeckLength + LINELENGTH(FNeckPt, CurvePt) + LINELENGTH(CurvePt, NeckPoint)
						Case Else
							Select Case udtStyle.FDarts
								' Under FDarts 6 FNeckPt and NeckPoint are both turned, but
								' NeckPoint's image goes to DartLegPt. NeckPoint therefore stays
								' as one side of the dart opening, and the shoulder line ends at
								' DartLegPt.
								Case 6
									LegLength = LINELENGTH(FUDartPoint, FNeckPt)
									LinePt(FUDartPoint, FNeckPt, LegLength, SideDartAngle, FNeckPt)
									LegLength = LINELENGTH(FUDartPoint, NeckPoint)
									LinePt(FUDartPoint, NeckPoint, LegLength, SideDartAngle, DartLegPt)
									' If necessary calculate the original top of the dart
									If giComponentFlag = 1 Then
										' Draw the Dart if necessary
										TrueDartEnd(DartLegPt, NeckPoint, CfNeckPt, FUDartPoint, FUDartPoint)
										' TrueDartEnd writes the dart end back into the
										' FUDartPoint parameter, so the legs below end there. For
										' FDartShape 2, each leg's middle point lies 1/4 from the
										' leg's midpoint, turned by -gdRAngle on one leg and by
										' gdRAngle on the other.
										Select Case udtStyle.FDartShape
											Case 2
												' Draw a curved Dart
												LocateMid(FUDartPoint, DartLegPt, DartMidPt)
												LegLength = LINELENGTH(FUDartPoint, DartMidPt)
												LinePt(DartMidPt, FUDartPoint, LegLength, -gdRAngle, dpP2)
												Locate(DartMidPt, dpP2, 1 / 4, dpP2)

												DrawCurvedUpperDartLeg(FUDartPoint, dpP2, DartLegPt)

												LocateMid(FUDartPoint, NeckPoint, DartMidPt)
												LegLength = LINELENGTH(FUDartPoint, DartMidPt)

												LinePt(DartMidPt, FUDartPoint, LegLength, gdRAngle, dpP2)
												Locate(DartMidPt, dpP2, 1 / 4, dpP2)

												DrawCurvedUpperDartLeg(FUDartPoint, dpP2, NeckPoint)
											Case Else
												' Draw a straight Dart
												DrawDartLeg(DartLegPt, FUDartPoint)
												DrawDartLeg(NeckPoint, FUDartPoint)
										End Select
									End If
									AddLineBP(FNeckPt, DartLegPt)
								Case 7
									LegLength = LINELENGTH(FUDartPoint, FNeckPt)
									LinePt(FUDartPoint, FNeckPt, LegLength, SideDartAngle, FNeckPt)
									AddLineBP(FNeckPt, NeckPoint)
								Case Else
									AddLineBP(FNeckPt, NeckPoint)
							End Select
							gdpFNeckPt.X = FNeckPt.X
							gdpFNeckPt.Y = FNeckPt.Y
							gdFNeckLength = gdFNeckLength + LINELENGTH(FNeckPt, NeckPoint)
					End Select
			End Select
		End If
	End Sub


	' ****************************** DrawVeeNeckline *****************************
	'  This routine draws a "V" shaped neckline.
	' ****************************************************************************
	Friend Sub DrawVeeNeckline(ByVal FUDartPoint As Point2d, ByVal FNeckPt As Point2d, ByVal SideDartAngle As Double)

		'Get the center front neck point
		GetExtensions(FExtension, BExtension)
		' Both extensions and CfNeckPt are fetched first, because the closure 0 and 6 path starts
		' the vee at (FExtension, CfNeckPt.Y).
		GetCfNeckPoint(CfNeckPt)

		' Draw vee neckline
		If giFBodySide = 1 Then
			' On the mirrored side a single line runs from the reflected neck point to CfNeckPt,
			' and no globals are updated.
			dpP0.X = -FNeckPt.X
			dpP0.Y = FNeckPt.Y
			AddLineBP(dpP0, CfNeckPt)
		Else

			Select Case udtStyleText.UStyle
				Case "Asymmetry 1", "Asymmetry 2", "Chevron", "Circles 1", "Lightning", "Rectangles 1", "Rectangles 2", "Squared Away", "Triangles 1"
					' Do not rotate
					AddLineBP(FNeckPt, CfNeckPt)
					gdFNeckLength = LINELENGTH(CfNeckPt, FNeckPt)
				Case Else
					Select Case udtStyle.FDarts
						Case 14, 15
							' Draw on fold
							AddLineBP(FNeckPt, CfNeckPt)
							gdFNeckLength = LINELENGTH(CfNeckPt, FNeckPt)
						Case Else
							Select Case udtStyle.UClosure
								Case 0, 6
									' For closures 0 and 6 the vee starts on the extension line
									' instead of at CfNeckPt. For example, FExtension = 0.75 and
									' CfNeckPt.Y = 12 start it at (0.75, 12).
									dpP0.X = FExtension
									dpP0.Y = CfNeckPt.Y
									Select Case udtStyle.FDarts
										Case 7
											' Fabric is nonconforming and/or asymmetric
											LegLength = LINELENGTH(FUDartPoint, dpP0)
											LinePt(FUDartPoint, dpP0, LegLength, SideDartAngle, dpP0)
											LegLength = LINELENGTH(FUDartPoint, FNeckPt)
											LinePt(FUDartPoint, FNeckPt, LegLength, SideDartAngle, FNeckPt)
									End Select
									' Flared fronts get a plain edge without setting
									' gdFNeckLength. The "Twist" text style draws nothing here and
									' keeps the earlier gdFNeckLength. The rest use DrawMarkings
									' unless the garment is asymmetric, FDarts 7 or garment type
									' 5.
									If gbFlareCf Then	' Flared front pattern - don't create a seamline
										AddLineBP(dpP0, FNeckPt)
										' Draw neckline to the center front

									ElseIf udtStyleText.UStyle = "Twist" Then

									Else
										' Draw seamline markings
										If Not gbAsymmetry And Not udtStyle.FDarts = 7 And Not giGarmentType = 5 Then
											DrawMarkings(dpP0, FNeckPt)
										Else
											AddLineBP(dpP0, FNeckPt)
										End If

										gdFNeckLength = LINELENGTH(dpP0, FNeckPt)

										' Hem marks are added only when SeamAll is positive and
										' none of asymmetry, CFBoxPleat, FDarts 7 or garment type
										' 5 applies. dpP0 is reset inside because it doubles as
										' the top of the vertical at X = FExtension.
										If udtSetting.SeamAll > 0 And Not gbAsymmetry And Not udtStyle.CFBoxPleat And Not udtStyle.FDarts = 7 And Not giGarmentType = 5 Then
											' Draw hem markings if needed
											Locate(dpP0, FNeckPt, udtSetting.SeamAll, P0)
											LinePt(dpP0, P0, udtSetting.SeamAll, -gdRAngle, P0)

											Locate(FNeckPt, dpP0, udtSetting.SeamAll, P1)
											LinePt(FNeckPt, P1, udtSetting.SeamAll, gdRAngle, P1)

											dpP0.X = FExtension
											dpP0.Y = CfNeckPt.Y

											dpP1.X = FExtension
											dpP1.Y = 0

											FindInt(P0, P1, dpP0, dpP1, Int1)
											DrawHemlineSeam(P1, Int1)
											dpP0.X = FExtension
											dpP0.Y = CfNeckPt.Y
											DrawCF(dpP0, Int1)

											Locate(P1, P0, -udtSetting.SeamAll, P0)
											DrawHemlineSeam(P1, P0)

											LinePt(P0, P1, udtSetting.SeamAll, -gdRAngle, P1)
											DrawHemlineSeam(P0, P1)
										End If
									End If
								' Closures other than 0 and 6 join CfNeckPt directly to FNeckPt,
								' both turned first under FDarts 7.
								Case Else
									' Draw to the center front if necking fabric doesn't have to be rotated
									Select Case udtStyle.FDarts
										Case 7
											LegLength = LINELENGTH(FUDartPoint, CfNeckPt)
											LinePt(FUDartPoint, CfNeckPt, LegLength, SideDartAngle, CfNeckPt)

											LegLength = LINELENGTH(FUDartPoint, FNeckPt)
											LinePt(FUDartPoint, FNeckPt, LegLength, SideDartAngle, FNeckPt)
									End Select
									AddLineBP(CfNeckPt, FNeckPt)
									gdFNeckLength = LINELENGTH(CfNeckPt, FNeckPt)
							End Select
							' gdpFNeckPt is written on every closure path that reaches here, after
							' any rotation.
							gdpFNeckPt.X = FNeckPt.X
							gdpFNeckPt.Y = FNeckPt.Y
					End Select
			End Select
		End If
	End Sub


	' ****************************** DrawCurvedVeeNeckline *****************************
	'  This routine draws a "V" shaped neckline.
	' ****************************************************************************
	Friend Sub DrawCurvedVeeNeckline(ByVal FUDartPoint As Point2d, ByVal FNeckPt As Point2d, ByVal SideDartAngle As Double)

		' The curve is an arc whose control point is offset (-0.25 + FNeckWidth, 0.25 +
		' FNeckHeight) from one end. For example, CfNeckPt (0, 12) with zero settings gives the
		' control point (-0.25, 12.25).
		GetExtensions(FExtension, BExtension)
		GetCfNeckPoint(CfNeckPt)

		' Draw vee neckline
		If giFBodySide = 1 Then
			' On the mirrored side the X offset changes sign and no globals are updated.
			dpP0.X = -FNeckPt.X
			dpP0.Y = FNeckPt.Y

			' Draw a curved neckline to the center front
			dpP1.X = CfNeckPt.X + 0.25 - udtSetting.FNeckWidth
			dpP1.Y = CfNeckPt.Y + 0.25 + udtSetting.FNeckHeight
			AddArcBP(dpP0, dpP1, CfNeckPt)
		Else
			Select Case udtStyleText.UStyle
				' "Chevron" is not in this list, so it reaches the inner Select further down,
				' which draws it as a straight line.
				Case "Asymmetry 1", "Asymmetry 2", "Circles 1", "Lightning", "Rectangles 1", "Rectangles 2", "Squared Away", "Triangles 1"
					' Do not rotate
					dpP1.X = CfNeckPt.X - 0.25 + udtSetting.FNeckWidth
					dpP1.Y = CfNeckPt.Y + 0.25 + udtSetting.FNeckHeight
					AddArcBP(FNeckPt, dpP1, CfNeckPt)
					gdFNeckLength = LENGTHOFARC(CfNeckPt, dpP1, FNeckPt)
				Case Else
					Select Case udtStyle.FDarts
						Case 14, 15
							' Draw on fold - use facing width for neckline facing
							dpP1.X = CfNeckPt.X - 0.25 + udtSetting.FNeckWidth
							dpP1.Y = CfNeckPt.Y + 0.25 + udtSetting.FNeckHeight
							AddArcBP(FNeckPt, dpP1, CfNeckPt)
							gdFNeckLength = LENGTHOFARC(CfNeckPt, dpP1, FNeckPt)
						Case Else
							Select Case udtStyle.UClosure
								Case 0, 6
									dpP0.X = FExtension
									dpP0.Y = CfNeckPt.Y
									Select Case udtStyle.FDarts
										Case 7
											' Fabric is nonconforming and/or asymmetric
											LegLength = LINELENGTH(FUDartPoint, dpP0)
											LinePt(FUDartPoint, dpP0, LegLength, SideDartAngle, dpP0)
											LegLength = LINELENGTH(FUDartPoint, FNeckPt)
											LinePt(FUDartPoint, FNeckPt, LegLength, SideDartAngle, FNeckPt)
									End Select
									' The arc starts at the extension point dpP0 instead of at
									' CfNeckPt, so the curve and its control point shift with
									' FExtension.
									If gbFlareCf Then
										dpP1.X = dpP0.X - 0.25 + udtSetting.FNeckWidth
										dpP1.Y = dpP0.Y + 0.25 + udtSetting.FNeckHeight

										AddArcBP(dpP0, dpP1, FNeckPt)
									Else
										dpP1.X = dpP0.X - 0.25 + udtSetting.FNeckWidth
										dpP1.Y = dpP0.Y + 0.25 + udtSetting.FNeckHeight
										If gbAsymmetry Or udtStyle.FDarts = 7 Or giGarmentType = 5 Then
											' Draw on the fold - no seamline markings
											AddArcBP(dpP0, dpP1, FNeckPt)
										Else
											Select Case udtStyleText.UStyle
												Case "Chevron"
													AddLineBP(dpP0, FNeckPt)
												Case "Curved Yokes"
													AddArcBP(dpP0, dpP1, FNeckPt)
												Case Else
													' Draw seamline markings
													DrawArcMarkings(dpP0, dpP1, FNeckPt)
													gdFNeckLength = LENGTHOFARC(dpP0, dpP1, FNeckPt)
													' P2 is 3 along the arc and P3 is 3 - SeamAll along
													' it. P2 is then moved SeamAll sideways off the P2
													' to P3 direction. Int1 is fixed at (FExtension,
													' CfNeckPt.Y + SeamAll), the curved seam mark ends
													' there, and the straight marks follow the
													' DrawVeeNeckline scheme.
													If udtSetting.SeamAll > 0 And Not udtStyle.FDarts = 7 And Not giGarmentType = 5 Then
														dpP1.X = dpP0.X - 0.25 + udtSetting.FNeckWidth
														dpP1.Y = dpP0.Y + 0.25 + udtSetting.FNeckHeight

														LocatePtArc(dpP0, dpP1, FNeckPt, 3, P2)
														LocatePtArc(dpP0, dpP1, FNeckPt, 3 - udtSetting.SeamAll, P3)

														LinePt(P2, P3, udtSetting.SeamAll, gdRAngle, P2)

														Locate(dpP0, FNeckPt, udtSetting.SeamAll, P0)
														LinePt(dpP0, P0, udtSetting.SeamAll, -gdRAngle, P0)

														Locate(FNeckPt, dpP0, udtSetting.SeamAll, P1)
														LinePt(FNeckPt, P1, udtSetting.SeamAll, gdRAngle, P1)

														Int1.X = FExtension
														Int1.Y = CfNeckPt.Y + udtSetting.SeamAll

														' Draw hemline markings if necessary
														DrawHemlineSeamCurve(P1, P2, Int1)

														dpP0.X = FExtension
														dpP0.Y = CfNeckPt.Y
														DrawCF(dpP0, Int1)

														Locate(P1, P0, -udtSetting.SeamAll, P0)
														DrawHemlineSeam(P1, P0)

														LinePt(P0, P1, udtSetting.SeamAll, -gdRAngle, P1)
														DrawHemlineSeam(P0, P1)
													End If
											End Select
										End If
									End If

								Case Else
									' Draw to the center front if necking fabric does not have to be rotated
									Select Case udtStyle.FDarts
										' Under FDarts 7 a turned (0, CfNeckPt.Y) is written into
										' dpP0. dpP1 is then rebuilt from the turned CfNeckPt, and
										' the arc starts at CfNeckPt.
										Case 7
											LegLength = LINELENGTH(FUDartPoint, CfNeckPt)
											LinePt(FUDartPoint, CfNeckPt, LegLength, SideDartAngle, CfNeckPt)

											LegLength = LINELENGTH(FUDartPoint, FNeckPt)
											LinePt(FUDartPoint, FNeckPt, LegLength, SideDartAngle, FNeckPt)

											dpP1.X = 0
											dpP1.Y = CfNeckPt.Y
											LegLength = LINELENGTH(FUDartPoint, dpP1)
											LinePt(FUDartPoint, dpP1, LegLength, SideDartAngle, dpP0)

									End Select
									dpP1.X = CfNeckPt.X - 0.25 + udtSetting.FNeckWidth
									dpP1.Y = CfNeckPt.Y + 0.25 + udtSetting.FNeckHeight
									AddArcBP(CfNeckPt, dpP1, FNeckPt)
									gdFNeckLength = LENGTHOFARC(CfNeckPt, dpP1, FNeckPt)

									' Draw to center front or extension if necessary
									Select Case udtStyle.UClosure
										' UClosure 3 and 4 add a straight run from CfNeckPt out to
										' X = FExtension.
										Case 3, 4
											dpP1.X = FExtension
											dpP1.Y = CfNeckPt.Y
											AddLineBP(CfNeckPt, dpP1)
									End Select
							End Select
							gdpFNeckPt.X = FNeckPt.X
							gdpFNeckPt.Y = FNeckPt.Y
					End Select
			End Select
		End If

	End Sub

	' ****************************** DrawSweetHeartNeckline *****************************
	'  This routine draws a "V" shaped neckline.

	'   Parameters: BustAdj	 - AMount to increase (decrease) the length of Cb and
	'						   sides, added (subtracted) to Cf.
	'				FUDartPoint - x,y coord of upper dart point
	'				FNeckPt - Front neck pt
	'				SideDartAngle - angle of dart if fabric is nonconforming

	' **********************************************************************************
	Friend Sub DrawSweetHeartNeckline(ByVal BustAdj As Double, ByVal FUDartPoint As Point2d, ByVal FNeckPt As Point2d, ByVal SideDartAngle As Double)

		Dim CfNeckPt As Point2d
		Dim NeckPoint As Point2d
		Dim dpP3 As Point2d
		Dim dpP4 As Point2d
		Dim dpP5 As Point2d
		Dim lArcNum As Long
		' lArcNum starts at -1 and is passed to FindArcInt in the seam branch.
		lArcNum = -1

		GetCfNeckPoint(CfNeckPt)
		If giFBodySide = 1 Then
			dpP0.X = -FNeckPt.X
			dpP0.Y = FNeckPt.Y

			' On the mirrored side NeckPoint is 0.5 + FNeckWidth beyond the reflected neck point,
			' at Y = udtMeas.Cf - FNeckDepth + 1 + 2 * BustAdj + FNeckHeight. Cf 16, FNeckDepth 4,
			' BustAdj 0.25 and FNeckHeight 0 give Y = 13.5. The arc to CfNeckPt has its control
			' 0.25 further along X.
			NeckPoint.X = -FNeckPt.X - 0.5 - udtSetting.FNeckWidth
			NeckPoint.Y = udtMeas.Cf - udtSetting.FNeckDepth + 1 + (BustAdj * 2) + udtSetting.FNeckHeight
			AddLineBP(dpP0, NeckPoint)
			P1.X = NeckPoint.X - 0.25
			P1.Y = NeckPoint.Y
			AddArcBP(NeckPoint, P1, CfNeckPt)
		Else
			'Draw the sweetheart neckline to the center front
			Select Case udtStyleText.UStyle
				' The Katori branches place the straight run on layer 102 and the arc on layer 100
				' or 101. They publish NeckPoint as gdpRaglanFMidNeck, and gdFNeckLength covers
				' both parts.
				Case "Katori Blouse Single"
					NeckPoint.X = FNeckPt.X + 0.5 + udtSetting.FNeckWidth
					NeckPoint.Y = udtMeas.Cf - udtSetting.FNeckDepth + 1 + (BustAdj * 2) + udtSetting.FNeckHeight
					gdpRaglanFMidNeck.X = NeckPoint.X
					gdpRaglanFMidNeck.Y = NeckPoint.Y
					gActiveCAD.SetLayer(-1, 102)
					gActiveCAD.SetColor(-1, colUSFront)
					AddLineBP(FNeckPt, NeckPoint)
					gActiveCAD.SetLayer(-1, 100)
					gActiveCAD.SetColor(-1, colUFront)

					P1.X = NeckPoint.X + 0.25
					P1.Y = NeckPoint.Y
					AddArcBP(NeckPoint, P1, CfNeckPt)
					gdpFNeckPt.X = FNeckPt.X
					gdpFNeckPt.Y = FNeckPt.Y
					gdFNeckLength = LENGTHOFARC(NeckPoint, P1, CfNeckPt) + LINELENGTH(FNeckPt, NeckPoint)
				Case "Katori Blouse Double"
					NeckPoint.X = FNeckPt.X + 0.5 + udtSetting.FNeckWidth
					NeckPoint.Y = udtMeas.Cf - udtSetting.FNeckDepth + 1 + (BustAdj * 2) + udtSetting.FNeckHeight
					gdpRaglanFMidNeck.X = NeckPoint.X
					gdpRaglanFMidNeck.Y = NeckPoint.Y
					gActiveCAD.SetLayer(-1, 102)
					gActiveCAD.SetColor(-1, colUSFront)
					AddLineBP(FNeckPt, NeckPoint)
					gActiveCAD.SetLayer(-1, 101)
					gActiveCAD.SetColor(-1, colUCFront)
					P1.X = NeckPoint.X + 0.25
					P1.Y = NeckPoint.Y
					AddArcBP(NeckPoint, P1, CfNeckPt)
					gdpFNeckPt.X = FNeckPt.X
					gdpFNeckPt.Y = FNeckPt.Y

					gdFNeckLength = LENGTHOFARC(NeckPoint, P1, CfNeckPt) + LINELENGTH(FNeckPt, NeckPoint)
				' The listed text styles draw the same line and arc without rotation and leave
				' gdFNeckLength and gdpFNeckPt unchanged.
				Case "Lightning", "Asymmetry 1", "Asymmetry 2", "Circles 1", "Rectangles 1", "Rectangles 2", "Squared Away", "Triangles 1"
					NeckPoint.X = FNeckPt.X + 0.5 + udtSetting.FNeckWidth
					NeckPoint.Y = udtMeas.Cf - udtSetting.FNeckDepth + 1 + (BustAdj * 2) + udtSetting.FNeckHeight
					AddLineBP(FNeckPt, NeckPoint)
					P1.X = NeckPoint.X + 0.25
					P1.Y = NeckPoint.Y
					AddArcBP(NeckPoint, P1, CfNeckPt)

				Case Else
					Select Case udtStyle.FDarts
						Case 14, 15
							NeckPoint.X = FNeckPt.X + 0.5 + udtSetting.FNeckWidth
							NeckPoint.Y = udtMeas.Cf - udtSetting.FNeckDepth + 1 + (BustAdj * 2) + udtSetting.FNeckHeight
							AddLineBP(FNeckPt, NeckPoint)
							P1.X = NeckPoint.X + 0.25
							P1.Y = NeckPoint.Y
							AddArcBP(NeckPoint, P1, CfNeckPt)
						Case Else
							' NeckPoint is built here from gdpFNeckPt rather than from the FNeckPt
							' argument. The two steps add the same offsets that the other branches
							' add in one.
							NeckPoint.X = gdpFNeckPt.X + 0.5
							NeckPoint.Y = udtMeas.Cf - udtSetting.FNeckDepth + 1
							NeckPoint.X = NeckPoint.X + udtSetting.FNeckWidth
							NeckPoint.Y = NeckPoint.Y + (BustAdj * 2) + udtSetting.FNeckHeight
							Select Case udtStyle.FDarts
								Case 7
									LegLength = LINELENGTH(FUDartPoint, FNeckPt)
									LinePt(FUDartPoint, FNeckPt, LegLength, SideDartAngle, FNeckPt)
									LegLength = LINELENGTH(FUDartPoint, NeckPoint)
									LinePt(FUDartPoint, NeckPoint, LegLength, SideDartAngle, NeckPoint)
							End Select
							If udtStyle.UClosure = 0 Or udtStyle.UClosure = 6 Then
								If gbAsymmetry Or udtStyle.FDarts = 7 Or giGarmentType = 5 Then
									AddLineBP(FNeckPt, NeckPoint)
								Else
									DrawMarkings(FNeckPt, NeckPoint)
								End If
							Else
								AddLineBP(FNeckPt, NeckPoint)
							End If
							' dpP3 = (0, 20) is paired with CfNeckPt as the line handed to
							' FindArcInt in the seam branch.
							dpP3.X = 0
							dpP3.Y = 20
							Select Case udtStyle.FDarts
								' Under FDarts 7 the arc control P1 is placed 1/4 from NeckPoint
								' toward FNeckPt and then turned by -gdRAngle, so it follows the
								' turned line instead of the X axis. CfNeckPt is turned as well.
								Case 7
									' Rotate neckline
									Locate(NeckPoint, FNeckPt, 1 / 4, P1)
									LinePt(NeckPoint, P1, 1 / 4, -gdRAngle, P1)
									LegLength = LINELENGTH(FUDartPoint, CfNeckPt)
									LinePt(FUDartPoint, CfNeckPt, LegLength, SideDartAngle, CfNeckPt)
								Case Else
									P1.X = NeckPoint.X + .25
									P1.Y = NeckPoint.Y
							End Select
							If udtStyle.UClosure = 0 Or udtStyle.UClosure = 6 Then
								If gbAsymmetry Or udtStyle.FDarts = 7 Or giGarmentType = 5 Then
									AddArcBP(NeckPoint, P1, CfNeckPt)
								Else
									DrawArcMarkings(NeckPoint, P1, CfNeckPt)
								End If
							Else
								AddArcBP(NeckPoint, P1, CfNeckPt)
							End If
							' Draw the seamline markings if necessary
							If udtStyle.UClosure = 0 Or udtStyle.UClosure = 6 Then
								' Inside this block NeckPoint is moved onto the seam offset, so
								' the later calls use the offset corner. dpP4 is passed to
								' FindArcInt as both an input and an output, so its value changes
								' before DrawHemlineSeamCurve and DrawCF read it.
								If udtSetting.SeamAll > 0 And Not gbAsymmetry And Not udtStyle.CFBoxPleat And Not udtStyle.FDarts = 7 And Not giGarmentType = 5 Then
									LocatePtArc(CfNeckPt, P1, NeckPoint, udtSetting.SeamAll, P0)
									LinePt(CfNeckPt, P0, udtSetting.SeamAll, -gdRAngle, dpP4)
									Locate(NeckPoint, FNeckPt, udtSetting.SeamAll, P0)
									LinePt(P0, NeckPoint, udtSetting.SeamAll, gdRAngle, NeckPoint)
									Locate(FNeckPt, NeckPoint, udtSetting.SeamAll, P1)
									LinePt(FNeckPt, P1, udtSetting.SeamAll, gdRAngle, dpP5)

									P1.X = NeckPoint.X + 0.25
									P1.Y = NeckPoint.Y
									FindArcInt(dpP3, CfNeckPt, dpP4, P1, NeckPoint, Int1, dpP4, lArcNum)

									DrawHemlineSeam(dpP5, NeckPoint)
									DrawHemlineSeamCurve(NeckPoint, P1, dpP4)
									DrawCF(CfNeckPt, dpP4)

									Locate(FNeckPt, NeckPoint, -udtSetting.SeamAll, P0)
									DrawHemlineSeam(dpP5, P0)
								End If
							End If
							gdpFNeckPt.X = FNeckPt.X
							gdpFNeckPt.Y = FNeckPt.Y
					End Select
			End Select
		End If
	End Sub

	' ****************************** DrawSquareNeckline *****************************
	'  This routine draws a square shaped neckline.
	' ****************************************************************************
	Friend Sub DrawSquareNeckline(ByVal FUDartPoint As Point2d, ByVal FNeckPt As Point2d, ByVal SideDartAngle As Double)

		Dim NeckPoint As Point2d

		GetCfNeckPoint(CfNeckPt)

		' The square corner NeckPoint sits 1 + FNeckWidth from gdpFNeckPt.X and FNeckHeight past
		' CfNeckPt.Y. For example, gdpFNeckPt.X = -3 and CfNeckPt.Y = 12 with zero settings give
		' (-2, 12). The neckline is two straight lines that meet at this corner.
		NeckPoint.X = gdpFNeckPt.X + 1 + udtSetting.FNeckWidth
		NeckPoint.Y = CfNeckPt.Y + udtSetting.FNeckHeight

		If giFBodySide = 1 Then
			dpP0.X = -FNeckPt.X
			dpP0.Y = FNeckPt.Y
			' The mirrored side rebuilds NeckPoint with the X offset subtracted from the reflected
			' neck point, and it updates no globals.
			NeckPoint.X = -FNeckPt.X - 1 - udtSetting.FNeckWidth
			NeckPoint.Y = CfNeckPt.Y + udtSetting.FNeckHeight
			AddLineBP(dpP0, NeckPoint)
			AddLineBP(CfNeckPt, NeckPoint)

		Else
			' Draw the square neckline to the center front
			Select Case udtStyleText.UStyle
				' The Katori branches put the shoulder line on layer 102 and the CfNeckPt line on
				' layer 100 or 101. They publish the corner as gdpRaglanFMidNeck and store the sum
				' of both lines in gdFNeckLength.
				Case "Katori Blouse Single"
					gdpRaglanFMidNeck.X = NeckPoint.X
					gdpRaglanFMidNeck.Y = NeckPoint.Y
					gActiveCAD.SetLayer(-1, 102)
					gActiveCAD.SetColor(-1, colUSFront)
					AddLineBP(FNeckPt, NeckPoint)
					gActiveCAD.SetLayer(-1, 100)
					gActiveCAD.SetColor(-1, colUFront)
					AddLineBP(CfNeckPt, NeckPoint)
					gdpFNeckPt.X = FNeckPt.X
					gdpFNeckPt.Y = FNeckPt.Y
					gdFNeckLength = LINELENGTH(NeckPoint, CfNeckPt) + LINELENGTH(FNeckPt, NeckPoint)
				Case "Katori Blouse Double"
					gdpRaglanFMidNeck.X = NeckPoint.X
					gdpRaglanFMidNeck.Y = NeckPoint.Y
					gActiveCAD.SetLayer(-1, 102)
					gActiveCAD.SetColor(-1, colUSFront)
					AddLineBP(FNeckPt, NeckPoint)
					gActiveCAD.SetLayer(-1, 101)
					gActiveCAD.SetColor(-1, colUCFront)
					AddLineBP(CfNeckPt, NeckPoint)
					gdpFNeckPt.X = FNeckPt.X
					gdpFNeckPt.Y = FNeckPt.Y
					gdFNeckLength = LINELENGTH(NeckPoint, CfNeckPt) + LINELENGTH(FNeckPt, NeckPoint)
				Case Else
					Select Case udtStyle.FDarts
						Case 7
							LegLength = LINELENGTH(FUDartPoint, FNeckPt)
							LinePt(FUDartPoint, FNeckPt, LegLength, SideDartAngle, FNeckPt)
							LegLength = LINELENGTH(FUDartPoint, NeckPoint)
							LinePt(FUDartPoint, NeckPoint, LegLength, SideDartAngle, NeckPoint)
					End Select
					AddLineBP(FNeckPt, NeckPoint)
					gdFNeckLength = LINELENGTH(FNeckPt, NeckPoint)
					' CfNeckPt is rotated after the shoulder-side length is taken; the center
					' front line is added to gdFNeckLength once it is drawn.
					Select Case udtStyle.FDarts
						Case 7
							LegLength = LINELENGTH(FUDartPoint, CfNeckPt)
							LinePt(FUDartPoint, CfNeckPt, LegLength, SideDartAngle, CfNeckPt)
					End Select

					AddLineBP(CfNeckPt, NeckPoint)
					gdFNeckLength = gdFNeckLength + LINELENGTH(CfNeckPt, NeckPoint)

					gdpFNeckPt.X = FNeckPt.X
					gdpFNeckPt.Y = FNeckPt.Y
			End Select

		End If

	End Sub

	' ****************************** DrawVeeBoatNeckline *****************************
	'  This routine draws a vee-boat shaped neckline.
	' ********************************************************************************

	Friend Sub DrawVeeBoatNeckline(ByVal BustAdj As Double, ByVal FNeckPt As Point2d, ByVal SideDartAngle As Double)

		GetExtensions(FExtension, BExtension)
		GetCfNeckPoint(CfNeckPt)
		' This routine takes no dart point argument, so all three reference points are refreshed
		' here.
		GetFrontDartPoint(FUDartPoint, FLDartPoint)
		If giFBodySide = 1 Then

			dpP0.X = -FNeckPt.X
			dpP0.Y = FNeckPt.Y

			' On the mirrored side the boat arc runs from the reflected neck point to dpP2, 1 -
			' FNeckWidth past CfNeckPt.X, with its control 0.25 further out. The straight line
			' from CfNeckPt to dpP2 forms the vee.
			dpP1.X = CfNeckPt.X + 1.25 - udtSetting.FNeckWidth
			dpP1.Y = udtMeas.Cf + 0.5 + (BustAdj * 2) + udtSetting.FNeckHeight

			dpP2.X = CfNeckPt.X + 1 - udtSetting.FNeckWidth
			dpP2.Y = udtMeas.Cf + 0.5 + (BustAdj * 2) + udtSetting.FNeckHeight

			AddArcBP(dpP0, dpP1, dpP2)

			AddLineBP(CfNeckPt, dpP2)

		Else
			Select Case udtStyleText.UStyle
				Case "Asymmetry 1", "Asymmetry 2", "Chevron", "Circles 1", "Lightning", "Rectangles 1", "Rectangles 2", "Squared Away", "Triangles 1"
					' Do not rotate shape
					dpP1.X = CfNeckPt.X - 1.25 + udtSetting.FNeckWidth
					dpP1.Y = udtMeas.Cf + 0.5 + (BustAdj * 2) + udtSetting.FNeckHeight
					dpP2.X = CfNeckPt.X - 1 + udtSetting.FNeckWidth
					dpP2.Y = udtMeas.Cf + 0.5 + (BustAdj * 2) + udtSetting.FNeckHeight

					AddArcBP(FNeckPt, dpP1, dpP2)
					gdFNeckLength = LENGTHOFARC(FNeckPt, dpP1, dpP2)

					AddLineBP(CfNeckPt, dpP2)
				Case Else
					Select Case udtStyle.FDarts
						Case 14, 15
							dpP1.X = CfNeckPt.X - 1.25 + udtSetting.FNeckWidth
							dpP1.Y = udtMeas.Cf + 0.5 + (BustAdj * 2) + udtSetting.FNeckHeight
							dpP2.X = CfNeckPt.X - 1 + udtSetting.FNeckWidth
							dpP2.Y = udtMeas.Cf + 0.5 + (BustAdj * 2) + udtSetting.FNeckHeight
							AddArcBP(FNeckPt, dpP1, dpP2)
							gdFNeckLength = LENGTHOFARC(FNeckPt, dpP1, dpP2)
							AddLineBP(CfNeckPt, dpP2)
						Case Else
							' On the general path the arc ends at gdpFNeckPt, which FDarts 7 turns
							' in place. gdFNeckLength is not set.
							dpP0.X = -1 + udtSetting.FNeckWidth
							dpP0.Y = udtMeas.Cf + 0.5 + (BustAdj * 2) + udtSetting.FNeckHeight

							dpP1.X = -1.25 + udtSetting.FNeckWidth
							dpP1.Y = udtMeas.Cf + 0.5 + (BustAdj * 2) + udtSetting.FNeckHeight

							Select Case udtStyle.FDarts
								Case 7
									' Rotate points
									LegLength = LINELENGTH(FUDartPoint, dpP0)
									LinePt(FUDartPoint, dpP0, LegLength, SideDartAngle, dpP0)
									LegLength = LINELENGTH(FUDartPoint, dpP1)
									LinePt(FUDartPoint, dpP1, LegLength, SideDartAngle, dpP1)
									LegLength = LINELENGTH(FUDartPoint, gdpFNeckPt)
									LinePt(FUDartPoint, gdpFNeckPt, LegLength, SideDartAngle, gdpFNeckPt)
							End Select

							AddArcBP(dpP0, dpP1, gdpFNeckPt)
							Select Case udtStyle.UClosure
								Case 0, 6
									If gbAsymmetry Or giGarmentType = 5 Or udtStyle.FDarts = 7 Then
										' Draw on fold
										dpP0.X = -1 + udtSetting.FNeckWidth
										' dpP0 is rebuilt from the settings and turned again in
										' each closure branch, so each branch works out the arc
										' end itself before drawing the vee line.
										dpP0.Y = udtMeas.Cf + 0.5 + (BustAdj * 2) + udtSetting.FNeckHeight
										Select Case udtStyle.FDarts
											Case 7
												LegLength = LINELENGTH(FUDartPoint, dpP0)
												LinePt(FUDartPoint, dpP0, LegLength, SideDartAngle, dpP0)
												LegLength = LINELENGTH(FUDartPoint, CfNeckPt)
												LinePt(FUDartPoint, CfNeckPt, LegLength, SideDartAngle, CfNeckPt)
										End Select
										AddLineBP(dpP0, CfNeckPt)
									Else
										dpP0.X = -1 + udtSetting.FNeckWidth
										dpP0.Y = udtMeas.Cf + 0.5 + (BustAdj * 2) + udtSetting.FNeckHeight
										Select Case udtStyle.FDarts
											Case 7
												LegLength = LINELENGTH(FUDartPoint, dpP0)
												LinePt(FUDartPoint, dpP0, LegLength, SideDartAngle, dpP0)
												LegLength = LINELENGTH(FUDartPoint, CfNeckPt)
												LinePt(FUDartPoint, CfNeckPt, LegLength, SideDartAngle, CfNeckPt)
										End Select
										If gbFlareCf Then
											' Draw on fold
											AddLineBP(dpP0, CfNeckPt)
										Else
											' Draw a seam allowance if needed
											DrawCF(dpP0, CfNeckPt)
											' The seam marks use the same construction as in
											' DrawJeweledVeeNeckline: offsets SeamAll in from each
											' end, an intersection with the vertical at X =
											' FExtension, and a return run.
											If udtSetting.SeamAll > 0 Then

												Locate(dpP0, CfNeckPt, udtSetting.SeamAll, P0)
												LinePt(dpP0, P0, udtSetting.SeamAll, gdRAngle, P0)
												Locate(CfNeckPt, dpP0, udtSetting.SeamAll, P1)
												LinePt(CfNeckPt, P1, udtSetting.SeamAll, -gdRAngle, P1)

												dpP0.X = FExtension
												dpP0.Y = CfNeckPt.Y
												dpP1.X = FExtension
												dpP1.Y = 0
												FindInt(P0, P1, dpP0, dpP1, Int1)
												DrawHemlineSeam(P0, Int1)
												dpP0.X = FExtension
												dpP0.Y = CfNeckPt.Y
												DrawCF(dpP0, Int1)

												Locate(P0, P1, -udtSetting.SeamAll, P1)
												DrawHemlineSeam(P1, P0)

												LinePt(P1, P0, udtSetting.SeamAll, -gdRAngle, P0)
												DrawHemlineSeam(P0, P1)

											End If
										End If
									End If
								Case Else
									dpP0.X = -1 + udtSetting.FNeckWidth
									dpP0.Y = udtMeas.Cf + 0.5 + (BustAdj * 2) + udtSetting.FNeckHeight
									Select Case udtStyle.FDarts
										Case 7
											LegLength = LINELENGTH(FUDartPoint, dpP0)
											LinePt(FUDartPoint, dpP0, LegLength, SideDartAngle, dpP0)
											LegLength = LINELENGTH(FUDartPoint, CfNeckPt)
											LinePt(FUDartPoint, CfNeckPt, LegLength, SideDartAngle, CfNeckPt)
									End Select
									AddLineBP(dpP0, CfNeckPt)

							End Select
					End Select
			End Select
		End If

	End Sub


	' ***************************** DrawTajNeckline ****************************************

	Friend Sub DrawTajNeckline(ByVal FNeckPt As Point2d)

		' True Medieval neckline..

		Dim lArcNum As Long
		Dim CfNeckPt As Point2d
		Dim NeckPoint As Point2d
		Dim P2 As Point2d
		Dim dpP3 As Point2d
		Dim dpP4 As Point2d
		' lArcNum starts at -1 and is passed to FindArcInt in the seam branch.
		lArcNum = -1

		GetCfNeckPoint(CfNeckPt)

		'Draw a true medieval neckline
		dpP3.X = 0
		' dpP3 = (0, 20) is the second end of the line from CfNeckPt used by FindArcInt.
		dpP3.Y = 20

		Select Case udtStyleText.UStyle
			' For the Katori text styles the upper arc goes on layer 102, and the layer is
			' switched after it is drawn.
			Case "Katori Blouse Single", "Katori Blouse Double"
				gActiveCAD.SetLayer(-1, 102)
				gActiveCAD.SetColor(-1, colUSFront)
		End Select

		' NeckPoint lies halfway between FNeckPt.Y and CfNeckPt.Y, plus FNeckHeight, so 16 and 12
		' give Y = 14. Its X is 0.75 + FNeckWidth past gdpFNeckPt.X. The upper arc's control is
		' 0.5 past gdpFNeckPt.X and 0.25 past NeckPoint.Y, and NeckPoint is published as
		' gdpRaglanFMidNeck.
		NeckPoint.X = gdpFNeckPt.X + 0.75 + udtSetting.FNeckWidth
		NeckPoint.Y = FNeckPt.Y - ((FNeckPt.Y - CfNeckPt.Y) / 2) + udtSetting.FNeckHeight
		dpP1.X = gdpFNeckPt.X + 0.5
		dpP1.Y = NeckPoint.Y + 0.25
		gdpRaglanFMidNeck.X = NeckPoint.X
		gdpRaglanFMidNeck.Y = NeckPoint.Y
		AddArcBP(NeckPoint, dpP1, FNeckPt)
		gdFNeckLength = LENGTHOFARC(NeckPoint, dpP1, FNeckPt)

		Select Case udtStyleText.UStyle
			Case "Katori Blouse Single"
				gActiveCAD.SetLayer(-1, 100)
				gActiveCAD.SetColor(-1, colUFront)
			Case "Katori Blouse Double"
				gActiveCAD.SetLayer(-1, 101)
				gActiveCAD.SetColor(-1, colUCFront)
		End Select
		' The lower arc is drawn with DrawHemlineCurve when the garment is asymmetric or the
		' closure is 0 or 6, except for garment type 5. Otherwise it is a plain arc.
		P1.X = 0
		P1.Y = CfNeckPt.Y + 0.25
		If gbAsymmetry Or udtStyle.UClosure = 0 Or udtStyle.UClosure = 6 Then
			If giGarmentType = 5 Then
				AddArcBP(CfNeckPt, P1, NeckPoint)
			Else
				DrawHemlineCurve(CfNeckPt, P1, NeckPoint)
			End If
		Else
			AddArcBP(CfNeckPt, P1, NeckPoint)
		End If
		' gdFNeckLength ends as the sum of the upper and lower arcs.
		gdFNeckLength = gdFNeckLength + LENGTHOFARC(CfNeckPt, P1, NeckPoint)
		If udtStyle.UClosure = 0 Or udtStyle.UClosure = 6 Then
			' P1 is replaced by an offset point before FindArcInt, so the last calls work on the
			' offset geometry and not on the lower arc's control point.
			If udtSetting.SeamAll > 0 And Not gbAsymmetry And Not udtStyle.CFBoxPleat And Not giGarmentType = 5 Then

				LocatePtArc(CfNeckPt, P1, NeckPoint, udtSetting.SeamAll, P0)
				LinePt(CfNeckPt, P0, udtSetting.SeamAll, -gdRAngle, dpP4)

				LocatePtArc(NeckPoint, P1, CfNeckPt, udtSetting.SeamAll, P0)
				LinePt(NeckPoint, P0, udtSetting.SeamAll, gdRAngle, P2)

				LocatePtArc(CfNeckPt, P1, NeckPoint, udtSetting.SeamAll, P0)
				LinePt(P0, CfNeckPt, udtSetting.SeamAll, gdRAngle, P1)

				FindArcInt(dpP3, CfNeckPt, dpP4, P1, NeckPoint, Int1, dpP4, lArcNum)
				LocatePtArc(P2, dpP4, P1, udtSetting.SeamAll, Int1)
				DrawHemlineSeamCurve(P2, Int1, dpP4)
				DrawCF(CfNeckPt, dpP4)
			End If
		End If
		gdpFNeckPt.X = FNeckPt.X
		gdpFNeckPt.Y = FNeckPt.Y
		' Layer 100 and colUFront are restored unconditionally, which replaces any layer the
		' caller had set.
		gActiveCAD.SetLayer(-1, 100)
		gActiveCAD.SetColor(-1, colUFront)
	End Sub

	' *********************************** DrawBoatNeckline *********************************
	'  Purpose - This routine draws a boat shaped neckline on pattern pieces that require
	'			 a longer shoulder length.
	' *************************************************************************************

	Friend Sub DrawBoatNeckline(ByVal FUDartPoint As Point2d, ByVal CfNeckPt As Point2d, ByVal FNeckPt As Point2d, ByVal SideDartAngle As Double)

		' The CfNeckPt argument is replaced at once, so the value a caller passes has no effect.
		GetCfNeckPoint(CfNeckPt)

		If giFBodySide = 1 Then
			dpP0.X = -FNeckPt.X
			dpP0.Y = FNeckPt.Y

			dpP1.X = CfNeckPt.X + 0.25 - udtSetting.FNeckWidth
			dpP1.Y = CfNeckPt.Y + udtSetting.FNeckHeight

			AddArcBP(dpP0, dpP1, CfNeckPt)
		Else

			'Draw the neckline to the center front
			dpP1.X = CfNeckPt.X - 0.25 + udtSetting.FNeckWidth
			' The control point is 0.25 off CfNeckPt.X, shifted by FNeckWidth, and FNeckHeight
			' past CfNeckPt.Y.
			dpP1.Y = CfNeckPt.Y + udtSetting.FNeckHeight
			Select Case udtStyle.FDarts
				' Under FDarts 7 the arc ends at the turned gdpFNeckPt and FNeckPt is copied from
				' it, so the write-back keeps the turn. On other paths the arc is drawn to
				' gdpFNeckPt's current value, and gdpFNeckPt is then set from the FNeckPt
				' argument.
				Case 7
					LegLength = LINELENGTH(FUDartPoint, CfNeckPt)
					LinePt(FUDartPoint, CfNeckPt, LegLength, SideDartAngle, CfNeckPt)

					LegLength = LINELENGTH(FUDartPoint, dpP1)
					LinePt(FUDartPoint, dpP1, LegLength, SideDartAngle, dpP1)

					LegLength = LINELENGTH(FUDartPoint, gdpFNeckPt)
					LinePt(FUDartPoint, gdpFNeckPt, LegLength, SideDartAngle, gdpFNeckPt)
					AddArcBP(CfNeckPt, dpP1, gdpFNeckPt)
					FNeckPt.X = gdpFNeckPt.X
					FNeckPt.Y = gdpFNeckPt.Y
				Case Else
					AddArcBP(CfNeckPt, dpP1, gdpFNeckPt)
			End Select
			gdpFNeckPt.X = FNeckPt.X
			gdpFNeckPt.Y = FNeckPt.Y
		End If

	End Sub


	' **********************************  DrawTriangleNeckline ************************************
	' Draws a Triangle Neckline
	' **********************************************************************************************

	Friend Sub DrawTriangleNeckline(ByVal FrontFinLength As Double, ByVal BustAdj As Double, ByVal FNeckPt As Point2d)

		Dim NeckEdge As Point2d
		Dim CenterEdge As Point2d

		GetCfNeckPoint(CfNeckPt)
		' CfNeckPt.Y becomes FrontFinLength + 1 when udtMeas.Cf - FNeckDepth is below
		' FrontFinLength. Otherwise it becomes udtMeas.Cf - 3 when FNeckDepth is under 3. For
		' example, Cf 16, FNeckDepth 2 and FrontFinLength 10 give 14, which is not below 10, so Y
		' = 13.
		If (udtMeas.Cf - udtSetting.FNeckDepth) < FrontFinLength Then
			CfNeckPt.Y = FrontFinLength + 1		' Change front neck pt to below front fin length
		ElseIf udtSetting.FNeckDepth < 3 Then
			CfNeckPt.Y = udtMeas.Cf - 3
		End If

		' NeckEdge is on X = 0 at udtMeas.Cf + 2 * BustAdj - 1/2, and CenterEdge is ButtonWidth +
		' 1 from it. Cf 16, BustAdj 0.25 and ButtonWidth 0.5 give 16 and 14.5.
		NeckEdge.X = 0
		NeckEdge.Y = udtMeas.Cf + (BustAdj * 2) - 1 / 2

		CenterEdge.X = CfNeckPt.X
		CenterEdge.Y = udtMeas.Cf - 1 / 2 + BustAdj * 2 - (udtSetting.ButtonWidth + 1)

		dpP1.X = NeckEdge.X - 1 / 4
		dpP1.Y = NeckEdge.Y
		' The shoulder-side arc from NeckEdge to FNeckPt sets gdFNeckLength. The cutout lines that
		' follow are not added to it.
		AddArcBP(NeckEdge, dpP1, FNeckPt)
		gdFNeckLength = LENGTHOFARC(NeckEdge, dpP1, FNeckPt)

		' Closures 0 and 6 get a plain line between the two edges, and all other closures get a
		' DrawCF line.
		Select Case udtStyle.UClosure
			Case 0, 6
				AddLineBP(NeckEdge, CenterEdge)
			Case Else
				DrawCF(NeckEdge, CenterEdge)
		End Select

		'	Draw the line to center back.
		dpP1.X = -3
		' Both CenterEdge and CfNeckPt are joined to (-3, CfNeckPt.Y), so the cutout is a triangle
		' with that point as its outer corner.
		dpP1.Y = CfNeckPt.Y
		AddLineBP(CenterEdge, dpP1)

		' Draw the line to center back.
		dpP1.X = -3
		dpP1.Y = CfNeckPt.Y
		AddLineBP(CfNeckPt, dpP1)

		' Circle markings note the three key points of the cutout.
		CircleMarking(NeckEdge)
		CircleMarking(CenterEdge)
		CircleMarking(CfNeckPt)

		'	Draw the button extension
		If Not udtStyle.UClosure = 0 And Not udtStyle.UClosure = 6 Then
			' Only closures other than 0 and 6 get the button extension.
			DrawTriangleNeckButtonExtension(CfNeckPt, BustAdj)
		End If
	End Sub


	' **********************************  DrawKeyholeNeckline ************************************
	' Draws a Keyhole Neckline
	' **********************************************************************************************

	Friend Sub DrawKeyholeNeckline(ByVal FrontFinLength As Double, ByVal BustAdj As Double, ByVal FNeckPt As Point2d)

		Dim NeckEdge As Point2d
		Dim CenterEdge As Point2d

		GetCfNeckPoint(CfNeckPt)
		' The depth rule is the same as in DrawTriangleNeckline.
		If (udtMeas.Cf - udtSetting.FNeckDepth) < FrontFinLength Then
			CfNeckPt.Y = FrontFinLength + 1		' Change front neck pt to below front fin length
		ElseIf udtSetting.FNeckDepth < 3 Then
			CfNeckPt.Y = udtMeas.Cf - 3
		End If

		NeckEdge.X = 0
		NeckEdge.Y = udtMeas.Cf + (BustAdj * 2) - 1 / 2

		CenterEdge.X = CfNeckPt.X
		CenterEdge.Y = udtMeas.Cf - 1 / 2 + BustAdj * 2 - (udtSetting.ButtonWidth + 1)

		dpP1.X = NeckEdge.X - 1 / 4
		dpP1.Y = NeckEdge.Y
		AddArcBP(NeckEdge, dpP1, FNeckPt)
		gdFNeckLength = LENGTHOFARC(NeckEdge, dpP1, FNeckPt)

		Select Case udtStyle.UClosure
			Case 0, 6
				AddLineBP(NeckEdge, CenterEdge)
			Case Else
				DrawCF(NeckEdge, CenterEdge)
		End Select

		dpP1.X = -1 / 4
		dpP1.Y = CfNeckPt.Y + 1 / 4

		' The keyhole's lower edge is an arc from CenterEdge to CfNeckPt through (-1/4, CfNeckPt.Y
		' + 1/4).
		AddArcBP(CenterEdge, dpP1, CfNeckPt)

		CircleMarking(NeckEdge)
		CircleMarking(CenterEdge)
		CircleMarking(CfNeckPt)

		'	Draw the button extension
		If Not udtStyle.UClosure = 0 And Not udtStyle.UClosure = 6 Then
			DrawTriangleNeckButtonExtension(CfNeckPt, BustAdj)
		End If
	End Sub


	' **********************************  DrawDiamondNeckline ************************************
	' Draws Diamond Neckline
	' **********************************************************************************************


	Friend Sub DrawDiamondNeckline(ByVal FrontFinLength As Double, ByVal BustAdj As Double, ByVal FNeckPt As Point2d)
		Dim Orientation As Double
		Dim NeckEdge As Point2d
		Dim CenterEdge As Point2d

		GetCfNeckPoint(CfNeckPt)

		If (udtMeas.Cf - udtSetting.FNeckDepth) < FrontFinLength Then
			CfNeckPt.Y = FrontFinLength + 1		' Change front neck pt to below front fin length
		ElseIf udtSetting.FNeckDepth < 3 Then
			CfNeckPt.Y = udtMeas.Cf - 3
		End If

		NeckEdge.X = 0
		NeckEdge.Y = udtMeas.Cf + (BustAdj * 2) - 1 / 2

		CenterEdge.X = CfNeckPt.X
		CenterEdge.Y = udtMeas.Cf - 1 / 2 + BustAdj * 2 - (udtSetting.ButtonWidth + 1)

		dpP1.X = NeckEdge.X - 1 / 4
		dpP1.Y = NeckEdge.Y
		AddArcBP(NeckEdge, dpP1, FNeckPt)
		gdFNeckLength = LENGTHOFARC(NeckEdge, dpP1, FNeckPt)

		Select Case udtStyle.UClosure
			Case 0, 6
				AddLineBP(NeckEdge, CenterEdge)
			Case Else
				DrawCF(NeckEdge, CenterEdge)
		End Select

		' Orientation is half the gap between CenterEdge.Y and CfNeckPt.Y, so the side point sits
		' at mid-height. For example, 14.5 and 13 give 0.75 and a side point at (CfNeckPt.X - 3 +
		' FNeckWidth, 13.75 + FNeckHeight).
		Orientation = (CenterEdge.Y - CfNeckPt.Y) / 2
		dpP1.X = CfNeckPt.X - 3 + udtSetting.FNeckWidth
		dpP1.Y = CfNeckPt.Y + Orientation + udtSetting.FNeckHeight

		AddLineBP(CenterEdge, dpP1)
		dpP1.X = CfNeckPt.X - 3 + udtSetting.FNeckWidth
		dpP1.Y = CfNeckPt.Y + Orientation + udtSetting.FNeckHeight

		AddLineBP(CfNeckPt, dpP1)

		CircleMarking(NeckEdge)
		CircleMarking(CenterEdge)
		CircleMarking(CfNeckPt)

		If Not udtStyle.UClosure = 0 And Not udtStyle.UClosure = 6 Then
			DrawTriangleNeckButtonExtension(CfNeckPt, BustAdj)
		End If

	End Sub

	' ****************** DrawTriangleNeckButtonExtension *******************
	' Draws the slit in the garment for mounting part or all of the buttons
	' for the neckline
	' **********************************************************************

	Friend Sub DrawTriangleNeckButtonExtension(ByVal CfNeckPt As Point2d, ByVal BustAdj As Double)

		Dim BtnOffset As Double
		Dim CfExtension As Double

		' BtnOffset is 1/4 for buttons narrower than 3/4 and 1/2 otherwise. The two Ifs between
		' them cover every ButtonWidth.
		If udtSetting.ButtonWidth < 3 / 4 Then
			BtnOffset = 1 / 4
		End If

		If udtSetting.ButtonWidth >= 3 / 4 Then
			BtnOffset = 1 / 2
		End If

		' Only UClosure 3 sets CfExtension this early. For 0, 2 and 6 it is still 0 when the first
		' line is drawn and gets its value just after. ButtonWidth 1 gives 0.5 + 0.5 = 1, and
		' ButtonWidth 5/8 gives 0.3125 + 0.25 = 0.5625.
		If udtStyle.UClosure = 3 Then
			CfExtension = udtSetting.ButtonWidth / 2 + BtnOffset
		End If

		' FNeckline 46 puts CenterTop 3 from CfNeckPt.Y. All other codes use the same formula as
		' CenterEdge in the triangle, keyhole and diamond routines.
		If udtStyle.FNeckline = 46 Then
			CenterTop.X = CfNeckPt.X
			CenterTop.Y = CfNeckPt.Y - 3
		Else
			CenterTop.X = CfNeckPt.X
			CenterTop.Y = udtMeas.Cf - 0.5 + BustAdj * 2 - (udtSetting.ButtonWidth + 1)
		End If

		' Closures outside 0, 2, 3 and 6 draw nothing. The three callers in this module call this
		' routine only when UClosure is neither 0 nor 6.
		Select Case udtStyle.UClosure
			Case 0, 2, 3, 6
				dpP1.X = CfExtension
				dpP1.Y = CfNeckPt.Y

				AddLineBP(CfNeckPt, dpP1)
				Select Case udtStyle.UClosure
					Case 0, 2, 6
						CfExtension = udtSetting.ButtonWidth / 2 + BtnOffset
				End Select

				dpP0.X = CfExtension
				dpP0.Y = udtMeas.Cf + (BustAdj * 2) - 0.5
				dpP1.X = CfExtension
				dpP1.Y = CenterTop.Y

				' These lines outline the extension: the vertical at X = CfExtension, the edge at
				' udtMeas.Cf + 2 * BustAdj - 0.5 back to X = 0, and the edge from CenterTop out to
				' CfExtension.
				AddLineBP(dpP0, dpP1)
				dpP0.X = 0.0#
				dpP0.Y = udtMeas.Cf + (BustAdj * 2) - 0.5
				dpP1.X = CfExtension
				dpP1.Y = udtMeas.Cf + (BustAdj * 2) - 0.5

				AddLineBP(dpP0, dpP1)

				dpP1.X = CfExtension
				dpP1.Y = CenterTop.Y
				AddLineBP(CenterTop, dpP1)
		End Select
	End Sub

	''' <summary>
	''' Draws a staircase neckline of straight segments from FNeckPt to the X = 0 line, with every
	''' corner taken from gdpFNeckPt and CfNeckPt. Under FDarts 7 both ends of each segment are
	''' turned about FUDartPoint, and the turned FNeckPt is published at the end.
	''' </summary>
	Friend Sub DrawSteppedNeckline(ByVal FNeckPt As Point2d, ByVal SideDartAngle As Double)

		Dim NeckWidth As Double
		Dim NeckHeight As Double

		GetCfNeckPoint(CfNeckPt)
		GetFrontDartPoint(FUDartPoint, FLDartPoint)
		'Calculate the points for a stepped neckline
		NeckHeight = gdpFNeckPt.Y - CfNeckPt.Y
		NeckWidth = Math.Abs(gdpFNeckPt.X)

		dpP1.X = gdpFNeckPt.X + udtSetting.FNeckWidth
		dpP1.Y = gdpFNeckPt.Y - (NeckHeight * 0.3)
		Select Case udtStyle.FDarts
			Case 7
				LegLength = LINELENGTH(FUDartPoint, FNeckPt)
				LinePt(FUDartPoint, FNeckPt, LegLength, SideDartAngle, FNeckPt)
				LegLength = LINELENGTH(FUDartPoint, dpP1)
				LinePt(FUDartPoint, dpP1, LegLength, SideDartAngle, dpP1)
		End Select

		AddLineBP(FNeckPt, dpP1)

		' Each segment rebuilds both ends from gdpFNeckPt, because the previous segment's rotation
		' overwrote dpP0 and dpP1.
		dpP0.X = gdpFNeckPt.X + udtSetting.FNeckWidth
		dpP0.Y = gdpFNeckPt.Y - (NeckHeight * 0.3)
		dpP1.X = gdpFNeckPt.X + (NeckWidth * 0.3)
		dpP1.Y = gdpFNeckPt.Y - (NeckHeight * 0.3)
		Select Case udtStyle.FDarts
			Case 7
				LegLength = LINELENGTH(FUDartPoint, dpP0)
				LinePt(FUDartPoint, dpP0, LegLength, SideDartAngle, dpP0)
				LegLength = LINELENGTH(FUDartPoint, dpP1)
				LinePt(FUDartPoint, dpP1, LegLength, SideDartAngle, dpP1)
		End Select

		AddLineBP(dpP0, dpP1)
		dpP0.X = gdpFNeckPt.X + (NeckWidth * 0.3)
		dpP0.Y = gdpFNeckPt.Y - (NeckHeight * 0.3)
		dpP1.X = gdpFNeckPt.X + (NeckWidth * 0.3)
		dpP1.Y = gdpFNeckPt.Y - (NeckHeight * 0.67)
		Select Case udtStyle.FDarts
			Case 7
				LegLength = LINELENGTH(FUDartPoint, dpP0)
				LinePt(FUDartPoint, dpP0, LegLength, SideDartAngle, dpP0)
				LegLength = LINELENGTH(FUDartPoint, dpP1)
				LinePt(FUDartPoint, dpP1, LegLength, SideDartAngle, dpP1)
		End Select

		AddLineBP(dpP0, dpP1)

		dpP0.X = gdpFNeckPt.X + (NeckWidth * 0.3)
		dpP0.Y = gdpFNeckPt.Y - (NeckHeight * 0.67)
		dpP1.X = gdpFNeckPt.X + (NeckWidth * 0.67)
		dpP1.Y = gdpFNeckPt.Y - (NeckHeight * 0.67)
		Select Case udtStyle.FDarts
			Case 7
				LegLength = LINELENGTH(FUDartPoint, dpP0)
				LinePt(FUDartPoint, dpP0, LegLength, SideDartAngle, dpP0)
				LegLength = LINELENGTH(FUDartPoint, dpP1)
				LinePt(FUDartPoint, dpP1, LegLength, SideDartAngle, dpP1)
		End Select

		AddLineBP(dpP0, dpP1)

		dpP0.X = gdpFNeckPt.X + (NeckWidth * 0.67)
		dpP0.Y = gdpFNeckPt.Y - (NeckHeight * 0.67)
		dpP1.X = gdpFNeckPt.X + (NeckWidth * 0.67)
		' The last riser stops at CfNeckPt.Y + FNeckHeight, and the final segment runs from (0,
		' CfNeckPt.Y) to that point.
		dpP1.Y = CfNeckPt.Y + udtSetting.FNeckHeight
		Select Case udtStyle.FDarts
			Case 7
				LegLength = LINELENGTH(FUDartPoint, dpP0)
				LinePt(FUDartPoint, dpP0, LegLength, SideDartAngle, dpP0)
				LegLength = LINELENGTH(FUDartPoint, dpP1)
				LinePt(FUDartPoint, dpP1, LegLength, SideDartAngle, dpP1)
		End Select

		AddLineBP(dpP0, dpP1)

		dpP0.X = 0
		dpP0.Y = CfNeckPt.Y
		dpP1.X = gdpFNeckPt.X + (NeckWidth * 0.67)
		dpP1.Y = CfNeckPt.Y + udtSetting.FNeckHeight
		Select Case udtStyle.FDarts
			Case 7
				LegLength = LINELENGTH(FUDartPoint, dpP0)
				LinePt(FUDartPoint, dpP0, LegLength, SideDartAngle, dpP0)
				LegLength = LINELENGTH(FUDartPoint, dpP1)
				LinePt(FUDartPoint, dpP1, LegLength, SideDartAngle, dpP1)
		End Select

		AddLineBP(dpP0, dpP1)

		gdpFNeckPt.X = FNeckPt.X
		gdpFNeckPt.Y = FNeckPt.Y

	End Sub

	' ************************************* DrawPleatedNeckline **********************************
	'		Draws pleated neckline for pleats in neck opening when facing and fold
	' ********************************************************************************************

	Friend Sub DrawPleatedNeckline(ByVal FNeckPt As Point2d, ByVal SideDartAngle As Double)
		Dim PleatLength As Double

		' Define points needed in routine
		GetCfNeckPoint(CfNeckPt)
		GetFrontDartPoint(FUDartPoint, FLDartPoint)
		' Locate the top of the dart
		NeckBottom.X = gdpFNeckPt.X + (11 / 16)
		' NeckBottom uses the same 11/16 and 13/16 offsets as DrawJewelNeckline. PleatLength is
		' the gap to its turned image NeckTop less 1/4, shared equally among three pleats.
		NeckBottom.Y = CfNeckPt.Y + (13 / 16)

		LegLength = LINELENGTH(FUDartPoint, NeckBottom)
		LinePt(FUDartPoint, NeckBottom, LegLength, SideDartAngle, NeckTop)

		PleatLength = LINELENGTH(NeckTop, NeckBottom) - 0.25

		LegLength = LINELENGTH(FUDartPoint, FNeckPt)
		LinePt(FUDartPoint, FNeckPt, LegLength, SideDartAngle, FNeckPt)
		'The following locates points along the neckline to add the pleats to
		dpP0.X = 0
		dpP0.Y = CfNeckPt.Y
		dpP1.X = -0.25
		dpP1.Y = CfNeckPt.Y
		' gdFNeckLength is the arc from (0, CfNeckPt.Y) through (-0.25, CfNeckPt.Y) to the turned
		' FNeckPt. Each pleat is placed at a fraction of this length.
		gdFNeckLength = LENGTHOFARC(dpP0, dpP1, FNeckPt)
		'Pleat 1
		LocatePtArc(dpP0, dpP1, FNeckPt, gdFNeckLength * 0.1, P0)
		LocatePtArc(dpP0, dpP1, FNeckPt, ((gdFNeckLength * 0.1) - (PleatLength / 3 / 2)), P1)
		LocatePtArc(dpP0, dpP1, FNeckPt, ((gdFNeckLength * 0.1) + (PleatLength / 3 / 2)), P2)
		' Fold marks 2 long leave P1 and P2, turned by gdRAngle one way and the other. P0 is then
		' moved 1/8 back from the centre mark, and the edge runs through P1, the moved P0 and P2,
		' so each pleat shows as a small point on the neckline.
		LinePt(P1, P0, 1 / 4, gdRAngle, P3)
		Locate(P1, P3, 2, P3)
		DrawMarkings(P1, P3)
		LinePt(P2, P0, 1 / 4, -gdRAngle, P3)
		Locate(P2, P3, 2, P3)
		DrawMarkings(P2, P3)
		LinePt(P0, P1, 1 / 4, -gdRAngle, P3)
		Locate(P0, P3, 2, P3)

		Locate(P0, P3, -1 / 8, P0)
		DrawPleatCenter(P0, P3)
		AddLineBP(dpP0, P1)
		AddLineBP(P1, P0)
		AddLineBP(P0, P2)

		'Pleat 2
		LocatePtArc(dpP0, dpP1, FNeckPt, gdFNeckLength * 0.3, P0)
		LocatePtArc(dpP0, dpP1, FNeckPt, ((gdFNeckLength * 0.3) - ((PleatLength / 3) / 2)), P1)
		' This line joins the previous pleat's P2 to this pleat's P1 before P2 is recomputed, so
		' the order of these calls must stay as it is.
		AddLineBP(P2, P1)
		LocatePtArc(dpP0, dpP1, FNeckPt, ((gdFNeckLength * 0.3) + ((PleatLength / 3) / 2)), P2)
		LinePt(P1, P0, 1 / 4, gdRAngle, P3)
		Locate(P1, P3, 2, P3)
		DrawMarkings(P1, P3)
		LinePt(P2, P0, 1 / 4, -gdRAngle, P3)
		Locate(P2, P3, 2, P3)
		DrawMarkings(P2, P3)
		LinePt(P0, P1, 1 / 4, -gdRAngle, P3)
		Locate(P0, P3, 2, P3)

		Locate(P0, P3, -1 / 8, P0)
		DrawPleatCenter(P0, P3)

		AddLineBP(P1, P0)
		AddLineBP(P0, P2)

		'Pleat 3
		LocatePtArc(dpP0, dpP1, FNeckPt, gdFNeckLength * 0.5, P0)
		LocatePtArc(dpP0, dpP1, FNeckPt, (gdFNeckLength * 0.5 - ((PleatLength / 3) / 2)), P1)
		AddLineBP(P2, P1)
		LocatePtArc(dpP0, dpP1, FNeckPt, (gdFNeckLength * 0.5 + ((PleatLength / 3) / 2)), P2)
		LinePt(P1, P0, 1 / 4, gdRAngle, P3)
		Locate(P1, P3, 2, P3)
		DrawMarkings(P1, P3)
		LinePt(P2, P0, 1 / 4, -gdRAngle, P3)
		Locate(P2, P3, 2, P3)
		DrawMarkings(P2, P3)
		LinePt(P0, P1, 1 / 4, -gdRAngle, P3)
		Locate(P0, P3, 2, P3)

		Locate(P0, P3, -1 / 8, P0)
		DrawPleatCenter(P0, P3)
		AddLineBP(P1, P0)
		AddLineBP(P0, P2)
		' The edge closes from the last pleat's P2 to the turned FNeckPt, which is then published.
		AddLineBP(P2, FNeckPt)

		gdpFNeckPt.X = FNeckPt.X
		gdpFNeckPt.Y = FNeckPt.Y
	End Sub

	' ********************************** DrawDrapedNeckline *************************************
	' This routine draws a draped neckline for garment components that will be folded on the bias
	' ****************************************************************************************************

	Friend Sub DrawDrapedNeckline(ByVal ShoulderPt As Point2d, ByVal FinLength As Double, ByVal FNeckPt As Point2d)

		Dim CfNeckPt As Point2d

		GetCfNeckPoint(CfNeckPt)

		' Define points needed in routine
		GetFrontDartPoint(FUDartPoint, FLDartPoint)

		' Locate the top of the dart
		Locate(FNeckPt, ShoulderPt, 1 / 2, FNeckPt)
		' FNeckPt has just moved 1/2 toward ShoulderPt, and P1 is 1 1/2 further along. P2 and P3
		' lie on X = 0, at CfNeckPt.Y and one unit before it.
		Locate(FNeckPt, ShoulderPt, 1 + 1 / 2, P1)
		P2.X = 0
		P2.Y = CfNeckPt.Y
		P3.X = 0
		P3.Y = CfNeckPt.Y - 1
		dpP2.X = ShoulderPt.X + 1
		dpP2.Y = ShoulderPt.Y
		' dAngle is the CalcAngle result at ShoulderPt between P3 and a point one unit along X.
		' P3, P2, P1 and FNeckPt are all turned about ShoulderPt by it before the second turn.
		dAngle = CalcAngle(ShoulderPt, P3, dpP2)

		LegLength = LINELENGTH(ShoulderPt, P3)
		LinePt(ShoulderPt, P3, LegLength, dAngle, P3)
		LegLength = LINELENGTH(ShoulderPt, P2)
		LinePt(ShoulderPt, P2, LegLength, dAngle, P2)
		LegLength = LINELENGTH(ShoulderPt, P1)
		LinePt(ShoulderPt, P1, LegLength, dAngle, P1)
		LegLength = LINELENGTH(ShoulderPt, FNeckPt)
		LinePt(ShoulderPt, FNeckPt, LegLength, dAngle, FNeckPt)
		dpP2.X = P1.X + 1
		dpP2.Y = P1.Y
		' The second turn is about P1, by the angle between P2 and a horizontal from P1. FNeckPt's
		' image becomes gdpDrapedFNeckPt.
		dAngle = CalcAngle(P1, P2, dpP2)

		LegLength = LINELENGTH(P1, P2)
		LinePt(P1, P2, LegLength, dAngle, P2)
		LegLength = LINELENGTH(P1, FNeckPt)
		LinePt(P1, FNeckPt, LegLength, dAngle, gdpDrapedFNeckPt)
		dpP0.X = gdpDrapedFNeckPt.X + 10
		dpP0.Y = gdpDrapedFNeckPt.Y
		dpP1.X = 0
		dpP1.Y = FinLength
		' Int1 is where the horizontal through gdpDrapedFNeckPt meets the line from (0, FinLength)
		' to P2. The DrawCF line to it is the fold, and its handle is tagged as a mirror line when
		' gActiveCAD.Last returns True.
		FindInt(gdpDrapedFNeckPt, dpP0, dpP1, P2, Int1)
		DrawCF(dpP1, Int1)
		bReturnVal = gActiveCAD.Last(glEHandle0)
		If bReturnVal = True Then
			' Set Mirror Line to be used on Change Piece handle
			SetMirrorLineXData(glEHandle0)
		End If
		DrawMarkings(gdpDrapedFNeckPt, Int1)
		' P0 starts FacingWidth along the arc from gdpDrapedFNeckPt and is then re-placed
		' FacingWidth from it at minus twice the angle to a horizontal. P1 lies FacingWidth beyond
		' Int1, away from (0, FinLength).
		LocatePtArc(gdpDrapedFNeckPt, P1, ShoulderPt, udtSetting.FacingWidth, P0)
		dpP0.X = gdpDrapedFNeckPt.X - 1
		dpP0.Y = gdpDrapedFNeckPt.Y

		dAngle = CalcAngle(gdpDrapedFNeckPt, dpP0, P0)

		LinePt(gdpDrapedFNeckPt, P0, udtSetting.FacingWidth, -(dAngle * 2), P0)
		AddLineBP(gdpDrapedFNeckPt, P0)
		dpP1.X = 0
		dpP1.Y = FinLength
		Locate(Int1, dpP1, -udtSetting.FacingWidth, P1)
		AddLineBP(P0, P1)

		' With a seam allowance, one mark of length SeamAll is drawn at P1, and another runs
		' HemWidth up from (0, FinLength).
		If udtSetting.SeamAll > 0 Then
			dpP0.X = P1.X
			dpP0.Y = P1.Y + udtSetting.SeamAll

			DrawMarkings(dpP0, P1)
			dpP0.X = 0
			dpP0.Y = FinLength
			dpP1.X = 0
			dpP1.Y = FinLength - udtSetting.HemWidth
			DrawMarkings(dpP0, dpP1)
		End If
		DrawCF(Int1, P1)
		dpP0.X = 0.0#
		dpP0.Y = 3
		' gsPieceName is set to the fold label just before DrawTextToAngle. The text angle is set
		' to gdRAngle for the call and back to 0 afterward.
		gsPieceName = "Place on Bias Foldline"
		gActiveCAD.SetTextAngle(-1, gdRAngle)
		DrawTextToAngle(dpP0, gdRAngle)
		gActiveCAD.SetTextAngle(-1, 0#)
	End Sub

	' ******************************* DrawVictorianNeckline ************************************
	' This routine draws the victorian neckline on Bodice pieces. This type of neckline has
	' a standup collar which extends from the front center to the back center neckline
	' ******************************************************************************************

	Friend Sub DrawVictorianNeckline(ByVal ShoulderPt As Point2d, ByVal FNeckPt As Point2d, ByVal SideDartAngle As Double)

		GetCfNeckPoint(CfNeckPt)

		' Define points needed in routine
		GetFrontDartPoint(FUDartPoint, FLDartPoint)

		' Locate the top of the dart
		NeckBottom.X = gdpFNeckPt.X + (11 / 16)
		' NeckBottom is the same dart opening point as in DrawJewelNeckline, and NeckTop is its
		' image about FUDartPoint. dpP1 and FNeckPt are turned the same way.
		NeckBottom.Y = CfNeckPt.Y + (13 / 16)

		LegLength = LINELENGTH(FUDartPoint, NeckBottom)
		LinePt(FUDartPoint, NeckBottom, LegLength, SideDartAngle, NeckTop)

		LegLength = LINELENGTH(FUDartPoint, dpP1)
		LinePt(FUDartPoint, dpP1, LegLength, SideDartAngle, dpP1)


		LegLength = LINELENGTH(FUDartPoint, FNeckPt)
		LinePt(FUDartPoint, FNeckPt, LegLength, SideDartAngle, FNeckPt)

		' The opening ends are written to gdpNeckTop and gdpNeckBottom here. Both globals are
		' overwritten below with points one third of the way toward FUDartPoint.
		gdpNeckTop.X = NeckTop.X
		gdpNeckTop.Y = NeckTop.Y

		gdpNeckBottom.X = NeckBottom.X
		gdpNeckBottom.Y = NeckBottom.Y

		NeckTop.X = NeckTop.X + udtSetting.FNeckWidth
		NeckTop.Y = NeckTop.Y + udtSetting.FNeckHeight

		' ShoulderPt is replaced by gdpFShldPt turned about FUDartPoint, and gdpFNeckPt becomes
		' the point 2 from it toward FNeckPt.
		LegLength = LINELENGTH(FUDartPoint, gdpFShldPt)
		LinePt(FUDartPoint, gdpFShldPt, LegLength, SideDartAngle, ShoulderPt)

		Locate(ShoulderPt, FNeckPt, 2, gdpFNeckPt)

		' Calculate points for the outer neck edge of the neckline canvas
		LegLength = LINELENGTH(NeckTop, FUDartPoint)
		Locate(NeckTop, FUDartPoint, LegLength / 3, gdpNeckTop)
		Locate(NeckBottom, FUDartPoint, LegLength / 3, gdpNeckBottom)

		' The outer edge arc goes on layer 101. The layer returns to 100 for the lower arc, whose
		' CfNeckPt end is placed 3 from gdpNeckBottom.Y.
		gActiveCAD.SetLayer(-1, 101)
		gActiveCAD.SetColor(-1, colUCFront)
		dpP1.X = gdpNeckTop.X - 1 / 4
		dpP1.Y = gdpNeckTop.Y
		AddArcBP(gdpFNeckPt, dpP1, gdpNeckTop)

		gActiveCAD.SetLayer(-1, 100)
		gActiveCAD.SetColor(-1, colUFront)
		CfNeckPt.Y = gdpNeckBottom.Y - 3
		dpP1.X = gdpNeckBottom.X + 1 / 4
		dpP1.Y = gdpNeckBottom.Y - 3 / 20
		AddArcBP(CfNeckPt, dpP1, gdpNeckBottom)
	End Sub

	' *********************************** DrawFunnelNeck ************************************

	Friend Sub DrawFunnelNeck(ByVal FNeckPt As Point2d)

		Dim FWidth As Double
		Dim FHeight As Double
		Dim PointA As Point2d

		GetCfNeckPoint(CfNeckPt)

		GetFrontDartPoint(FUDartPoint, FLDartPoint)

		' FHeight comes from a right triangle with gdFSlope as hypotenuse and half of
		' udtMeas.FWidth as one side, plus FShoulderPoint. For example, 8 and 7 give √15 ≈ 3.873.
		' If gdFSlope is shorter than that half-width, Math.Sqrt returns NaN.
		FWidth = (udtMeas.FWidth / 2)
		FHeight = Math.Sqrt(gdFSlope ^ 2 - FWidth ^ 2) + udtSetting.FShoulderPoint

		PointA.X = -FWidth
		PointA.Y = FHeight

		' P0 is ShLth / 2 + 1.5 from PointA toward FNeckPt, so ShLth 5 gives 4. It is then turned
		' about PointA by the angle that INCHtoRAD returns for gdpBShldPt and P0.
		Locate(PointA, FNeckPt, udtMeas.ShLth / 2 + 1 + 1 / 2, P0)
		dAngle = INCHtoRAD(gdpBShldPt, P0, 1)
		LegLength = LINELENGTH(PointA, P0)
		LinePt(PointA, P0, LegLength, dAngle, P0)


		' The control point is 1/4 from FNeckPt toward P0 and moved 1/10 in Y, giving a shallow
		' arc. Its length goes to gdTempLength, and gdFNeckLength is not set in this routine.
		Locate(FNeckPt, P0, 1 / 4, dpP1)
		dpP1.Y = dpP1.Y - 1 / 10
		AddArcBP(FNeckPt, dpP1, P0)
		gdTempLength = LENGTHOFARC(FNeckPt, dpP1, P0)
		' The second arc joins P0 to CfNeckPt through (-1/4, CfNeckPt.Y).
		dpP1.X = -1 / 4
		dpP1.Y = CfNeckPt.Y
		AddArcBP(P0, dpP1, CfNeckPt)

	End Sub

	''' <summary>
	''' Builds the same shoulder point P0 and first arc as DrawFunnelNeck. It closes with an arc
	''' from CfNeckPt through (0, CfNeckPt.Y + 1/4) and stores that arc's length in gdFNeckLength.
	''' </summary>
	Friend Sub DrawBuiltUpNeck(ByVal FNeckPt As Point2d)

		Dim FWidth As Double
		Dim FHeight As Double
		Dim PointA As Point2d

		GetCfNeckPoint(CfNeckPt)


		GetFrontDartPoint(FUDartPoint, FLDartPoint)
		FWidth = (udtMeas.FWidth / 2)
		FHeight = Math.Sqrt(gdFSlope ^ 2 - FWidth ^ 2) + udtSetting.FShoulderPoint

		PointA.X = -FWidth
		PointA.Y = FHeight

		Locate(PointA, FNeckPt, udtMeas.ShLth / 2 + 1 + 1 / 2, P0)
		dAngle = INCHtoRAD(gdpBShldPt, P0, 1)
		LegLength = LINELENGTH(PointA, P0)
		LinePt(PointA, P0, LegLength, dAngle, P0)

		Locate(FNeckPt, P0, 1 / 4, dpP1)
		dpP1.Y = dpP1.Y - 1 / 10
		AddArcBP(FNeckPt, dpP1, P0)
		gdTempLength = LENGTHOFARC(FNeckPt, dpP1, P0)

		dpP1.X = 0.0#
		dpP1.Y = CfNeckPt.Y + 1 / 4
		AddArcBP(CfNeckPt, dpP1, P0)
		gdFNeckLength = LENGTHOFARC(CfNeckPt, dpP1, P0)

	End Sub


	''' <summary>
	''' For raglan fronts the neckline starts at gdpRaglanFMidNeck, found along the arc from
	''' gdpFNeckPt to CfNeckPt, instead of at the shoulder neck point. Most shapes then run with a
	''' SideDartAngle of 0.0.
	''' </summary>
	Friend Sub DrawRaglanFrontNeckline(ByVal FrontFinLength As Double, ByVal BustAdj As Double, ByVal iLayerNum As Integer, ByVal LayerColor As Color)

		Dim CfNeckPt As Point2d
		Dim FNeckPt As Point2d

		gActiveCAD.SetLayer(-1, iLayerNum)
		gActiveCAD.SetColor(-1, LayerColor)

		GetFrontDartPoint(FUDartPoint, FLDartPoint)

		' Get the center front neckpoint
		CfNeckPt.X = 0.0#
		CfNeckPt.Y = udtMeas.Cf - 1 / 2

		dpP1.X = -0.25
		dpP1.Y = CfNeckPt.Y

		' gdpRaglanFMidNeck is 1.25 along the arc from gdpFNeckPt. The Katori branches of the
		' scoop, sweetheart, square and Taj routines write it again with their own mid neck point.
		LocatePtArc(gdpFNeckPt, dpP1, CfNeckPt, 1.25, gdpRaglanFMidNeck)

		FNeckPt.X = gdpRaglanFMidNeck.X
		FNeckPt.Y = gdpRaglanFMidNeck.Y
		Select Case udtStyle.FNeckline
			Case 41
				DrawFrontBellNeckline(FNeckPt, iLayerNum, LayerColor)
			Case 43
			Case 44
				DrawFrontDoublePointedNeckline(FNeckPt, iLayerNum, LayerColor)
			Case 46
				DrawFrontHeartNeckline(FNeckPt, iLayerNum, LayerColor)
			Case 45
				DrawFrontInvertedTriangleNeckline(FNeckPt, iLayerNum, LayerColor)
			Case 49
				DrawFrontNotchedVeeNeckline(FNeckPt, iLayerNum, LayerColor)
			Case 50
				DrawFrontOvalNeckline(FNeckPt, iLayerNum, LayerColor)
			Case 51
				DrawFrontOpenSquareNeckline(FNeckPt, iLayerNum, LayerColor)
			Case 52
				DrawFrontPetalNeckline(FNeckPt, FrontFinLength, iLayerNum, LayerColor)
			Case 53
				DrawFrontPointedNeckline(FNeckPt, iLayerNum, LayerColor)
			Case 54
				DrawFrontPointedUpNeckline(FNeckPt, iLayerNum, LayerColor)
			Case 48
				DrawFrontNotchedSquareNeckline(FNeckPt, iLayerNum, LayerColor)
			Case 55
				DrawFrontPointedSweetheartNeckline(FNeckPt, iLayerNum, LayerColor)
			Case 56
				DrawFrontRoundedSquareNeckline(FNeckPt, iLayerNum, LayerColor)
			Case 57
				DrawFrontScallopedNeckline(FNeckPt, iLayerNum, LayerColor)
			Case 58
				DrawFrontStarNeckline(FNeckPt, iLayerNum, LayerColor)
			Case 59
				DrawFrontTeardropNeckline(FNeckPt, iLayerNum, LayerColor)
			Case 60
				DrawFrontTunicNeckline(FNeckPt, iLayerNum, LayerColor)

			Case 40
				' For code 40, CfNeckPt.Y follows udtStyle.ULength: 1 for ULength 1, RaiseWaist +
				' 2 for 2 or 3, and 0 otherwise. A RaiseWaist of 1.5 gives 3.5.
				Select Case udtStyle.ULength
					Case 1
						CfNeckPt.Y = 1
					Case 2, 3
						CfNeckPt.Y = udtSetting.RaiseWaist + 2
					Case Else
						CfNeckPt.Y = 0
				End Select
				CfNeckPt.X = 0
				dpP1.X = 0
				dpP1.Y = CfNeckPt.Y + 1 / 4
				AddArcBP(CfNeckPt, dpP1, FNeckPt)

			Case 9
				DrawTriangleNeckline(FrontFinLength, BustAdj, FNeckPt)

			Case 10
				DrawKeyholeNeckline(FrontFinLength, BustAdj, FNeckPt)

			Case 18
				DrawDiamondNeckline(FrontFinLength, BustAdj, FNeckPt)
			' Here code 38 is not sent to the jewel routine as it is in DrawFrontNeckline, so it
			' draws nothing.
			Case 1, 30, 31
				DrawJewelNeckline(FNeckPt, 0.0#)

			Case 2, 47
				DrawScoopNeckline(FUDartPoint, FNeckPt, 0.0#)

			Case 5
				DrawSweetHeartNeckline(BustAdj, FUDartPoint, FNeckPt, 0.0#)

			Case 6
				DrawSquareNeckline(FUDartPoint, FNeckPt, 0.0#)

			Case 16
				DrawCurvedVeeNeckline(FUDartPoint, FNeckPt, 0.0#)

			Case 3
				DrawVeeNeckline(FUDartPoint, FNeckPt, 0.0#)
		End Select

	End Sub

	''' <summary>
	''' Draws the yoke neckline on layer 131 with giComponentFlag forced to 7, then draws the yoke
	''' center seam for the closure type, and finally restores the flag.
	''' </summary>
	Friend Sub DrawYokeFrontNeckline(ByVal YokeDepth As Double, ByVal BustAdj As Double)

		Dim FNeckPt As Point2d
		Dim CfNeckPt As Point2d
		Dim CfHemPt As Point2d

		' Change the component flag to draw the pattern outline for the neckline
		giTempComponentFlag = giComponentFlag
		' The old flag is kept in the global giTempComponentFlag and put back at the end. Any code
		' run in between that saves into the same global would replace the kept value.
		giComponentFlag = 7

		gActiveCAD.SetLayer(-1, 131)
		gActiveCAD.SetColor(-1, colYFront)

		' Get the center front neckpoint
		GetCfNeckPoint(CfNeckPt)

		GetExtensions(FExtension, BExtension)

		' If necessary draw a yoke neckline
		GetFrontDartPoint(FUDartPoint, FLDartPoint)
		' CfNeckPt.Y is raised to YokeDepth + 1/2 when YokeDepth exceeds it, so 12 and 13 give
		' 13.5. The shape routines fetch their own CfNeckPt, so this change only affects
		' gdFinCFLength and the closure seam.
		If YokeDepth > CfNeckPt.Y Then
			CfNeckPt.Y = YokeDepth + 1 / 2
		End If
		FNeckPt.X = gdpFNeckPt.X
		FNeckPt.Y = gdpFNeckPt.Y
		CfHemPt.X = 0
		CfHemPt.Y = YokeDepth
		' gdFinCFLength is the distance along X = 0 between CfNeckPt and CfHemPt. After the raise
		' above it is |13.5 - 13| = 0.5.
		gdFinCFLength = LINELENGTH(CfNeckPt, CfHemPt)
		Select Case udtStyle.FNeckline
			Case 1, 31
				DrawJewelNeckline(FNeckPt, 0.0#)

			Case 28
				DrawJeweledVeeNeckline(FNeckPt)

			Case 16
				DrawCurvedVeeNeckline(FUDartPoint, FNeckPt, 0.0#)

			Case 3
				DrawVeeNeckline(FUDartPoint, FNeckPt, 0.0#)

			Case 17
				DrawVeeBoatNeckline(BustAdj, FNeckPt, 0.0#)

			Case 5
				DrawSweetHeartNeckline(BustAdj, FUDartPoint, FNeckPt, 0.0#)

			Case 2, 47
				DrawScoopNeckline(FUDartPoint, FNeckPt, 0.0#)

			Case 4
				DrawBoatNeckline(FUDartPoint, CfNeckPt, FNeckPt, 0.0#)

			Case 6
				DrawSquareNeckline(FUDartPoint, FNeckPt, 0.0#)

		End Select

		' Draw the center seamline of the yoke.
		If Not udtStyle.YokeSeam = 4 Then
			' YokeSeam 4 skips the seam entirely. Otherwise UClosure picks the closure routine,
			' and values outside the listed ones draw no seam.
			Select Case udtStyle.UClosure
				Case 5
					DrawButtonPlacketClosure(FExtension, CfNeckPt, CfHemPt, 131, colYFront)
				Case 3, 4, 8, 10, 11
					DrawSingleBreastedClosure(FExtension, CfNeckPt, CfHemPt, 131, colYFront)
				Case 2, 17
					DrawFrontZipperClosure(FExtension, CfNeckPt, CfHemPt, 0.0#, 131, colYFront)
				Case 0, 6
					DrawFrontNoClosure(FExtension, CfNeckPt, CfHemPt, 0.0#, 131, colYFront)
					' Closures 0 and 6 also get seam marks SeamAll long at each end of the line.
					If udtSetting.SeamAll > 0.0# Then
						'Draw a hem seamline if needed.
						dpP1.X = CfNeckPt.X
						dpP1.Y = CfNeckPt.Y + udtSetting.SeamAll
						DrawHemlineSeam(CfNeckPt, dpP1)

						dpP1.X = CfHemPt.X
						dpP1.Y = CfHemPt.Y - udtSetting.SeamAll
						DrawHemlineSeam(CfHemPt, dpP1)
					End If
			End Select
		End If

		giComponentFlag = giTempComponentFlag

	End Sub

	''' <summary>
	''' Draws a shirt-yoke front: the alternate center line on layer 100, then a jewel, jeweled vee
	''' or scoop neckline. giComponentFlag is held at 7 while drawing and then restored.
	''' </summary>
	Friend Sub DrawShirtYokeFrontNeckline(ByVal FNeckPt As Point2d, ByVal FinLength As Double)

		Dim CfNeckPt As Point2d

		giTempComponentFlag = giComponentFlag
		giComponentFlag = 7

		' Draw the center front
		CfNeckPt.X = 0.0#
		CfNeckPt.Y = udtMeas.Cf - udtSetting.FNeckDepth

		GetCfNeckPoint(CfNeckPt)
		GetExtensions(FExtension, BExtension)
		DrawAlternateCenterFront(CfNeckPt, FinLength, FExtension, 100, colUFront)

		Dim dFrontDartAngle As Double
		BustCupAdjustment(dFrontDartAngle)

		' Draw the neckline to the center front
		Select Case udtStyle.FNeckline
			Case 1, 31
				DrawJewelNeckline(FNeckPt, 0.0#)

			Case 28
				DrawJeweledVeeNeckline(FNeckPt)

			Case 2, 47
				DrawScoopNeckline(FUDartPoint, FNeckPt, 0.0#)
		End Select

		giComponentFlag = giTempComponentFlag

	End Sub

	''' <summary>
	''' Draws the giFBodySide = 1 neckline directly, with one Case per neckline code. It reflects
	''' the shoulder neck and shoulder points by negating X and builds a local FUDartPoint from the
	''' settings.
	''' </summary>
	Friend Sub DrawRightFrontNeckline(ByVal BustAdj As Double, ByVal SideDartAngle As Double)

		Dim FUDartPoint As Point2d
		Dim PtTwo As Point2d
		Dim PtOne As Point2d
		Dim DartTop As Point2d
		Dim NeckPoint As Point2d
		Dim RightShoulderPt As Point2d
		Dim ShoulderTempPt As Point2d
		Dim NeckTempPt As Point2d
		Dim CurvePt As Point2d
		Dim NeckHeight As Double
		Dim NeckWidth As Double

		GetCfNeckPoint(NeckTempPt)


		' FUDartPoint.Y = udtMeas.Cf + 2.75 + FNeckPoint - DartPtVert + BustAdj, so 16 + 2.75 + 0
		' - 5 + 0.25 = 14.
		FUDartPoint.X = udtSetting.DartPtHorz
		FUDartPoint.Y = udtMeas.Cf + 2.75 + udtSetting.FNeckPoint - udtSetting.DartPtVert + BustAdj

		NeckPoint.X = -gdpFNeckPt.X
		NeckPoint.Y = gdpFNeckPt.Y

		ShoulderTempPt.X = -gdpFShldPt.X
		ShoulderTempPt.Y = gdpFShldPt.Y

		gActiveCAD.SetLayer(-1, 100)
		gActiveCAD.SetColor(-1, colUFront)
		Select Case udtStyle.FNeckline
			Case 1, 31
				Select Case udtStyle.FDarts
					' The opening offsets are those of DrawJewelNeckline with the X sign reversed.
					' Only FDarts 6 turns the points and draws the dart legs, using the end that
					' TrueDartEnd works out.
					Case 6, 12		'Dart stitched to hem or sewn up from hem.
						PtTwo.X = NeckPoint.X - 0.6875
						PtTwo.Y = NeckTempPt.Y + 0.8125
						dpP1.X = NeckPoint.X - 0.25
						dpP1.Y = NeckTempPt.Y + 1.75
						Select Case udtStyle.FDarts
							Case 6		'Dart sewn away from the center
								PtOne.X = NeckPoint.X - 0.6875
								PtOne.Y = NeckTempPt.Y + 0.8125
								LegLength = LINELENGTH(FUDartPoint, PtOne)
								LinePt(FUDartPoint, PtOne, LegLength, SideDartAngle, PtTwo)
								LegLength = LINELENGTH(FUDartPoint, dpP1)
								LinePt(FUDartPoint, dpP1, LegLength, SideDartAngle, dpP1)
								LegLength = LINELENGTH(FUDartPoint, NeckPoint)
								LinePt(FUDartPoint, NeckPoint, LegLength, SideDartAngle, NeckPoint)
								TrueDartEnd(PtTwo, PtOne, NeckTempPt, FUDartPoint, DartTop)
								DrawDartLeg(PtTwo, DartTop)
								DrawDartLeg(PtOne, DartTop)
						End Select

						'Draw the neckline
						PtTwo.X = PtTwo.X - udtSetting.FNeckWidth
						' The opening end is shifted by FNeckWidth and FNeckHeight to start the
						' shoulder-side arc. The part toward NeckTempPt then ends at the unturned
						' opening end.
						PtTwo.Y = PtTwo.Y + udtSetting.FNeckHeight
						AddArcBP(PtTwo, dpP1, NeckPoint)
						gdFNeckLength = LENGTHOFARC(PtTwo, dpP1, NeckPoint)
						dpP1.X = 0.25
						dpP1.Y = NeckTempPt.Y
						dpP2.X = NeckPoint.X - 0.6875 - udtSetting.FNeckWidth
						dpP2.Y = NeckTempPt.Y + 0.8125 + udtSetting.FNeckHeight

						' Draw to center front shoulder point
						AddArcBP(NeckTempPt, dpP1, dpP2)
						gdFNeckLength = gdFNeckLength + LENGTHOFARC(NeckTempPt, dpP1, dpP2)
					Case Else
						dpP1.X = 0.25
						dpP1.Y = NeckTempPt.Y
						AddArcBP(NeckPoint, dpP1, NeckTempPt)
						gdFNeckLength = LENGTHOFARC(NeckPoint, dpP1, NeckTempPt)
				End Select

			Case 23
				ShoulderTempPt.X = -gdpFShldPt.X
				ShoulderTempPt.Y = gdpFShldPt.Y
				dpP1.X = 0.25 - udtSetting.FNeckWidth
				dpP1.Y = NeckTempPt.Y
				AddArcBP(NeckTempPt, dpP1, ShoulderTempPt)

			Case 17
				dpP0.X = 1 - udtSetting.FNeckWidth
				dpP0.Y = udtMeas.Cf + 0.5 + (BustAdj * 2) + udtSetting.FNeckHeight
				dpP1.X = 1.25 - udtSetting.FNeckWidth
				dpP1.Y = udtMeas.Cf + 0.5 + (BustAdj * 2) + udtSetting.FNeckHeight

				AddArcBP(dpP0, dpP1, NeckPoint)

				dpP0.X = 1 - udtSetting.FNeckWidth
				dpP0.Y = udtMeas.Cf + 0.5 + (BustAdj * 2) + udtSetting.FNeckHeight
				AddLineBP(dpP0, NeckTempPt)

			Case 19
				dpP0.X = 2 - udtSetting.FNeckWidth
				dpP0.Y = udtMeas.Cf + 0.5 + (BustAdj * 2) + udtSetting.FNeckHeight
				dpP1.X = 2.25 - udtSetting.FNeckWidth
				dpP1.Y = udtMeas.Cf + 0.5 + (BustAdj * 2) + udtSetting.FNeckHeight
				AddArcBP(dpP0, dpP1, NeckPoint)

				dpP0.X = 2 - udtSetting.FNeckWidth
				dpP0.Y = udtMeas.Cf + 0.5 + (BustAdj * 2) + udtSetting.FNeckHeight
				dpP1.X = -0.25
				dpP1.Y = NeckTempPt.Y
				AddArcBP(dpP0, dpP1, NeckTempPt)

			Case 22
				CalcFrontUpperArmscyeInt(NeckTempPt)
				AddLineBP(NeckTempPt, gdpFArmscyeInt)

			' For the band collar, RightShoulderPt is found as in DrawBuiltUpNeck but from the
			' reflected shoulder. The short lines and arc that follow close the collar at
			' NeckTempPt.
			Case 15
				' Calculate point on shoulder for band collar
				Locate(ShoulderTempPt, NeckPoint, udtMeas.ShLth / 2 + 1 + 1 / 2, RightShoulderPt)
				dAngle = INCHtoRAD(gdpBShldPt, RightShoulderPt, 1)
				LegLength = LINELENGTH(ShoulderTempPt, RightShoulderPt)
				LinePt(ShoulderTempPt, RightShoulderPt, LegLength, dAngle, RightShoulderPt)
				Locate(NeckPoint, RightShoulderPt, 1 / 4, dpP1)
				dpP1.Y = dpP1.Y - 1 / 10
				AddArcBP(NeckPoint, dpP1, RightShoulderPt)

				dpP1.X = 0.25
				dpP1.Y = NeckTempPt.Y
				AddLineBP(dpP1, NeckTempPt)
				dpP1.X = -1 / 2
				dpP1.Y = NeckTempPt.Y + 1 / 20
				dpP2.X = 1 / 4
				dpP2.Y = NeckTempPt.Y

				' Draw the center back line of the collar
				AddArcBP(RightShoulderPt, dpP1, dpP2)

			Case 3
				AddLineBP(NeckTempPt, NeckPoint)
				gdFNeckLength = LINELENGTH(NeckTempPt, NeckPoint)

			' Code 47 adds to the gdFNeckLength already held instead of starting from zero, and it
			' publishes the reflected NeckPoint to gdpFNeckPt.
			Case 47
				PtOne.X = NeckPoint.X - 0.6875 - udtSetting.FNeckWidth
				PtOne.Y = NeckTempPt.Y + 1.8125 + udtSetting.FNeckHeight
				CurvePt.X = PtOne.X + 1 + udtSetting.FNeckWidth
				CurvePt.Y = PtOne.Y + udtSetting.FNeckHeight
				AddLineBP(NeckPoint, CurvePt)
				AddLineBP(CurvePt, PtOne)
				gdpFNeckPt.X = NeckPoint.X
				gdpFNeckPt.Y = NeckPoint.Y
				gdFNeckLength = gdFNeckLength + LINELENGTH(NeckPoint, CurvePt) + LINELENGTH(CurvePt, PtOne)
				dpP1.X = 0.25
				dpP1.Y = NeckTempPt.Y
				dpP2.X = NeckPoint.X - 0.6875 - udtSetting.FNeckWidth
				dpP2.Y = NeckTempPt.Y + 1.8125 + udtSetting.FNeckHeight
				AddArcBP(NeckTempPt, dpP1, dpP2)

			Case 2
				dpP1.X = 0.25
				dpP1.Y = NeckTempPt.Y
				dpP2.X = NeckPoint.X - 0.6875 - udtSetting.FNeckWidth
				dpP2.Y = NeckTempPt.Y + 1.8125 + udtSetting.FNeckHeight
				AddArcBP(NeckTempPt, dpP1, dpP2)
				gdFNeckLength = LENGTHOFARC(NeckTempPt, dpP1, dpP2)
				dpP1.X = NeckPoint.X - 0.6875 - udtSetting.FNeckWidth
				dpP1.Y = NeckTempPt.Y + 1.8125 + udtSetting.FNeckHeight
				AddLineBP(NeckPoint, dpP1)
				gdFNeckLength = gdFNeckLength + LINELENGTH(NeckPoint, dpP1)

			Case 4
				dpP1.X = 0.25
				dpP1.Y = NeckTempPt.Y
				AddArcBP(NeckTempPt, dpP1, NeckPoint)

			Case 5
				RightShoulderPt.X = NeckPoint.X - 0.5
				RightShoulderPt.Y = udtMeas.Cf - udtSetting.FNeckDepth + 1
				dpP1.X = RightShoulderPt.X - udtSetting.FNeckWidth
				dpP1.Y = RightShoulderPt.Y + (BustAdj * 2) + udtSetting.FNeckHeight
				AddLineBP(NeckPoint, dpP1)
				dpP0.X = RightShoulderPt.X - udtSetting.FNeckWidth
				dpP0.Y = RightShoulderPt.Y + (BustAdj * 2) + udtSetting.FNeckHeight
				dpP1.X = RightShoulderPt.X - 0.25
				dpP1.Y = RightShoulderPt.Y + (BustAdj * 2)
				AddArcBP(dpP0, dpP1, NeckTempPt)

			Case 6
				dpP1.X = NeckPoint.X - 1 - udtSetting.FNeckWidth
				dpP1.Y = NeckTempPt.Y + udtSetting.FNeckHeight
				AddLineBP(NeckPoint, dpP1)
				gdFNeckLength = LINELENGTH(NeckPoint, dpP1)
				dpP0.X = NeckPoint.X - 1 - udtSetting.FNeckWidth
				dpP0.Y = NeckTempPt.Y + udtSetting.FNeckHeight
				AddLineBP(dpP0, NeckTempPt)

			Case 26
				' Calculate the points for a stepped neckline
				NeckHeight = gdpFNeckPt.Y - NeckTempPt.Y
				' The step fractions are the same as in DrawSteppedNeckline, with the X offsets
				' subtracted from the reflected NeckPoint and no rotation.
				NeckWidth = Math.Abs(gdpFNeckPt.X)
				dpP1.X = NeckPoint.X - udtSetting.FNeckWidth
				dpP1.Y = gdpFNeckPt.Y - (NeckHeight * 0.3)
				AddLineBP(NeckPoint, dpP1)

				dpP0.X = NeckPoint.X - udtSetting.FNeckWidth
				dpP0.Y = gdpFNeckPt.Y - (NeckHeight * 0.3)
				dpP1.X = NeckPoint.X - (NeckWidth * 0.3)
				dpP1.Y = gdpFNeckPt.Y - (NeckHeight * 0.3)
				AddLineBP(dpP0, dpP1)

				dpP0.X = NeckPoint.X - (NeckWidth * 0.3)
				dpP0.Y = gdpFNeckPt.Y - (NeckHeight * 0.3)
				dpP1.X = NeckPoint.X - (NeckWidth * 0.3)
				dpP1.Y = gdpFNeckPt.Y - (NeckHeight * 0.67)
				AddLineBP(dpP0, dpP1)

				dpP0.X = NeckPoint.X - (NeckWidth * 0.3)
				dpP0.Y = gdpFNeckPt.Y - (NeckHeight * 0.67)
				dpP1.X = NeckPoint.X - (NeckWidth * 0.67)
				dpP1.Y = gdpFNeckPt.Y - (NeckHeight * 0.67)
				AddLineBP(dpP0, dpP1)

				dpP0.X = NeckPoint.X - (NeckWidth * 0.67)
				dpP0.Y = gdpFNeckPt.Y - (NeckHeight * 0.67)
				dpP1.X = NeckPoint.X - (NeckWidth * 0.67)
				dpP1.Y = NeckTempPt.Y + udtSetting.FNeckHeight
				AddLineBP(dpP0, dpP1)

				dpP0.X = 0
				dpP0.Y = NeckTempPt.Y
				dpP1.X = NeckPoint.X - (NeckWidth * 0.67)
				dpP1.Y = NeckTempPt.Y + udtSetting.FNeckHeight
				AddLineBP(dpP0, dpP1)
		End Select

	End Sub

	''' <summary>
	''' Draws a strapped front neckline that starts at the strap's inner edge, with CfNeckPt handed
	''' back to the caller.
	''' </summary>
	Friend Sub DrawStrappedFrontNeckline(ByRef CfNeckPt As Point2d, ByVal BustAdj As Double, ByVal SideDartAngle As Double, ByVal FrontFinLength As Double, ByVal iLayerNum As Integer, ByVal LayerColor As Color)

		Dim FUDartPoint As Point2d
		Dim RightShoulderPt As Point2d

		gActiveCAD.SetLayer(-1, iLayerNum)
		gActiveCAD.SetColor(-1, LayerColor)

		' udtStyle.FNeckline itself is rewritten to 2 for the listed codes, so the change stays in
		' the shared style after this call.
		Select Case udtStyle.FNeckline
			' Bring in neckline styles not used for back to front necklines
			Case 1, 7, 11, 12, 13, 14, 15, 16, 23, 24, 25, 28
				udtStyle.FNeckline = 2

			Case 8, 9, 10, 17, 18, 19, 20, 21, 22
				Exit Select
		End Select

		GetFrontDartPoint(FUDartPoint, FLDartPoint)

		' CfNeckPt is ByRef, so the caller receives its final position. Its first Y, udtMeas.Cf -
		' 1 + 2 * BustAdj, feeds only the intersection search, and RightShoulderPt is that
		' intersection moved StrapWidth along X.
		CfNeckPt.X = 0.0#
		CfNeckPt.Y = udtMeas.Cf - 1 + (BustAdj * 2)

		CalcFrontUpperArmscyeInt(CfNeckPt)
		RightShoulderPt.X = gdpFArmscyeInt.X + udtSetting.StrapWidth
		RightShoulderPt.Y = gdpFArmscyeInt.Y

		' CfNeckPt.Y becomes FrontFinLength + 1 when the depth would pass the finished length, and
		' udtMeas.Cf - FNeckDepth + 2 * BustAdj otherwise. Cf 16, BustAdj 0.25, FNeckDepth 4 and
		' FrontFinLength 10 test 11.5, which is not below 10, so Y = 12.5.
		If (CfNeckPt.Y - udtSetting.FNeckDepth) < FrontFinLength Then
			CfNeckPt.Y = FrontFinLength + 1		' Change front neck pt to below front fin length
		Else
			CfNeckPt.Y = udtMeas.Cf - udtSetting.FNeckDepth + (BustAdj * 2)
		End If
		Select Case udtStyle.FNeckline
			Case 3
				' DrawVeeNeckline fetches its own CfNeckPt, so the position worked out here does
				' not reach the vee.
				DrawVeeNeckline(FUDartPoint, RightShoulderPt, SideDartAngle)
			Case 2
				dpP1.X = -1 / 4 + udtSetting.FNeckWidth
				dpP1.Y = CfNeckPt.Y + udtSetting.FNeckHeight
				AddArcBP(CfNeckPt, dpP1, RightShoulderPt)
				gdFNeckLength = LENGTHOFARC(CfNeckPt, dpP1, RightShoulderPt)
			Case 4
				' The boat shape moves CfNeckPt to 3/4 from the strap intersection's Y, and that
				' value is also what the caller gets back.
				CfNeckPt.Y = gdpFArmscyeInt.Y - 3 / 4
				dpP1.X = CfNeckPt.X - 1
				dpP1.Y = CfNeckPt.Y
				AddArcBP(CfNeckPt, dpP1, RightShoulderPt)
			Case 17
				dpP0.X = -1 + udtSetting.FNeckWidth
				dpP0.Y = gdpFArmscyeInt.Y - 3 / 4
				dpP1.X = -1 - 1 / 4 + udtSetting.FNeckWidth
				dpP1.Y = gdpFArmscyeInt.Y - 3 / 4 + udtSetting.FNeckHeight
				AddArcBP(dpP0, dpP1, RightShoulderPt)

				AddLineBP(dpP0, CfNeckPt)

			Case 6
				dpP1.X = RightShoulderPt.X + 1 + udtSetting.FNeckWidth
				dpP1.Y = CfNeckPt.Y + udtSetting.FNeckHeight
				AddLineBP(RightShoulderPt, dpP1)
				gdFNeckLength = LINELENGTH(RightShoulderPt, dpP1)
				dpP0.X = RightShoulderPt.X + 1 + udtSetting.FNeckWidth
				dpP0.Y = CfNeckPt.Y + udtSetting.FNeckHeight
				AddLineBP(dpP0, CfNeckPt)
			Case 5
				' The sweetheart keeps CfNeckPt.Y at least 1 past FUDartPoint.Y before the
				' shoulder line and arc are built.
				If CfNeckPt.Y < FUDartPoint.Y + 1 Then
					CfNeckPt.Y = FUDartPoint.Y + 1
				End If
				P0.X = RightShoulderPt.X + 1 / 2
				P0.Y = CfNeckPt.Y + 1
				dpP1.X = P0.X + udtSetting.FNeckWidth
				dpP1.Y = P0.Y + (BustAdj * 2) + udtSetting.FNeckHeight
				AddLineBP(RightShoulderPt, dpP1)
				dpP0.X = P0.X + udtSetting.FNeckWidth
				dpP0.Y = P0.Y + (BustAdj * 2) + udtSetting.FNeckHeight
				dpP1.X = P0.X + 1 / 4
				dpP1.Y = P0.Y + 1 / 10 + (BustAdj * 2)
				' Draw the center back line of the collar
				AddArcBP(dpP0, dpP1, CfNeckPt)
		End Select
	End Sub

	''' <summary>
	''' Draws an off-shoulder front with a lowered shoulder. It returns the new NeckPt and
	''' ShoulderPt through ByRef parameters, sets HemAllowance, and draws the center line and
	''' neckline.
	''' </summary>
	Friend Sub FrontOffShoulderNeckline(ByRef NeckPt As Point2d, ByRef ShoulderPt As Point2d, ByVal FrontFinLength As Double, ByVal iLayerNum As Integer, ByVal LayerColor As Color)

		Dim CfNeckPt As Point2d

		gActiveCAD.SetLayer(-1, iLayerNum)
		gActiveCAD.SetColor(-1, LayerColor)

		' Get the center front neckpoint
		CfNeckPt.X = 0.0#
		CfNeckPt.Y = udtMeas.Cf - udtSetting.FNeckDepth

		' ShoulderPt starts 3 beyond gdpFShldPt along the line from gdpFNeckPt, then moves 2 in
		' the direction of P1 turned by -gdRAngle. NeckPt lies 1/2 from gdpFShldPt toward it.
		Locate(gdpFShldPt, gdpFNeckPt, -3, ShoulderPt)
		Locate(ShoulderPt, gdpFShldPt, 2, P1)
		LinePt(ShoulderPt, P1, 2, -gdRAngle, ShoulderPt)
		Locate(gdpFShldPt, ShoulderPt, 1 / 2, NeckPt)

		' The drawing layer is switched to 100 here, while DrawAlternateCenterFront still receives
		' iLayerNum and LayerColor.
		gActiveCAD.SetLayer(-1, 100)
		gActiveCAD.SetColor(-1, colUFront)

		' udtStyle.TrainStyle 1 and straight hems take SeamAll, and HemShape 1 takes HemWidth.
		If udtStyle.TrainStyle = 1 Then
			' Draw the height for an unlined train 
			HemAllowance = udtSetting.SeamAll
		ElseIf udtStyle.HemShape = 1 Then
			' Draw the height for a curved hem, 
			HemAllowance = udtSetting.HemWidth
		Else
			' Draw the height for a straight hem
			HemAllowance = udtSetting.SeamAll
		End If

		GetExtensions(FExtension, BExtension)

		' The center line is shortened by udtSetting.CfExtension.
		DrawAlternateCenterFront(CfNeckPt, FrontFinLength - udtSetting.CfExtension, FExtension, iLayerNum, LayerColor)

		Select Case udtStyle.FNeckline
			Case 3
				'Draw the neckline to the center front
				DrawVeeNeckline(FUDartPoint, NeckPt, 0)

			Case Else
				' Draw the neckline to the center front
				dpP1.X = -0.25 + udtSetting.FNeckWidth
				dpP1.Y = CfNeckPt.Y + udtSetting.FNeckHeight
				AddArcBP(CfNeckPt, dpP1, NeckPt)
				gdFNeckLength = LENGTHOFARC(CfNeckPt, dpP1, NeckPt)
		End Select

	End Sub


	''' <summary>
	''' Draws the off-shoulder neckline for a princess front and returns where the neck edge meets
	''' both dart legs, in NeckInt1 and NeckInt2.
	''' </summary>
	Friend Sub FrontPrincessOffShoulderNeckline(ByRef OldShoulderPt As Point2d, ByRef ShoulderLeft As Point2d, ByRef ShoulderRight As Point2d, ByRef NeckPt As Point2d, ByRef ShoulderPt As Point2d, ByRef FrontFinLength As Double, ByRef NeckInt1 As Point2d, ByRef NeckInt2 As Point2d)

		Dim CfNeckPt As Point2d

		GetCfNeckPoint(CfNeckPt)
		GetFrontDartPoint(FUDartPoint, FLDartPoint)

		Locate(OldShoulderPt, ShoulderLeft, -3, ShoulderPt)
		Locate(ShoulderPt, OldShoulderPt, 2, P1)
		LinePt(ShoulderPt, P1, 2, -gdRAngle, ShoulderPt)
		Locate(OldShoulderPt, ShoulderPt, 1 / 2, NeckPt)
		' Garment type 3 always uses SeamAll. Other types use HemWidth for HemShape 1 and SeamAll
		' otherwise.
		Select Case giGarmentType
			Case 3
				HemAllowance = udtSetting.SeamAll
			Case Else
				Select Case udtStyle.HemShape
					Case 1
						HemAllowance = udtSetting.HemWidth
					Case Else
						HemAllowance = udtSetting.SeamAll
				End Select
		End Select

		GetExtensions(FExtension, BExtension)

		DrawAlternateCenterFront(CfNeckPt, FrontFinLength, FExtension, 100, colUFront)

		gActiveCAD.SetLayer(-1, 100)
		gActiveCAD.SetColor(-1, colUFront)
		Select Case udtStyle.FNeckline
			Case 3
				' Draw the neckline to the center front
				FindInt(CfNeckPt, NeckPt, FUDartPoint, ShoulderLeft, NeckInt1)
				' NeckInt1 is where the CfNeckPt to NeckPt line meets the FUDartPoint to
				' ShoulderLeft leg. NeckInt2 is the same distance from FUDartPoint along
				' ShoulderRight, so both edges meet the legs equally far from the dart point. The
				' side part goes on layer 102.
				LegLength = LINELENGTH(FUDartPoint, NeckInt1)
				Locate(FUDartPoint, ShoulderRight, LegLength, NeckInt2)
				gActiveCAD.SetLayer(-1, 102)
				gActiveCAD.SetColor(-1, colUSFront)
				AddLineBP(NeckPt, NeckInt1)
				gActiveCAD.SetLayer(-1, 100)
				gActiveCAD.SetColor(-1, colUFront)
				AddLineBP(CfNeckPt, NeckInt2)
			Case Else
				dpP0.X = 0
				dpP0.Y = CfNeckPt.Y
				dpP1.X = -0.25 + udtSetting.FNeckWidth
				dpP1.Y = CfNeckPt.Y + udtSetting.FNeckHeight
				' FindArcInt receives the module lReturnVal. NeckInt2 is recomputed afterward from
				' NeckInt1's distance, so whatever FindArcInt wrote into it is replaced.
				FindArcInt(FUDartPoint, ShoulderLeft, NeckPt, dpP1, dpP0, NeckInt1, NeckInt2, lReturnVal)
				gActiveCAD.SetLayer(-1, 102)
				gActiveCAD.SetColor(-1, colUSFront)
				AddLineBP(NeckPt, NeckInt1)
				gActiveCAD.SetLayer(-1, 100)
				gActiveCAD.SetColor(-1, colUFront)
				LegLength = LINELENGTH(FUDartPoint, NeckInt1)
				Locate(FUDartPoint, ShoulderRight, LegLength, NeckInt2)
				AddArcBP(dpP0, dpP1, NeckInt2)
		End Select

		Select Case udtStyle.UClosure
			' Closures 3, 4 and 5 add a run from CfNeckPt to X = FExtension.
			Case 3, 4, 5
				dpP1.X = FExtension
				dpP1.Y = CfNeckPt.Y
				' Draw a line to the center front
				AddLineBP(CfNeckPt, dpP1)
		End Select

	End Sub

	Friend Sub CorsetOffShoulderFrontNeckline(ByRef BustAdj As Double, ByRef NeckPt As Point2d, ByRef ShoulderPt As Point2d, ByRef FrontFinLength As Double)

		' Only the Y of the module CfNeckPt is set here. Its X, and FExtension, are read as they
		' stand.
		CfNeckPt.Y = udtMeas.Cf - udtSetting.FNeckDepth
		HemAllowance = udtSetting.SeamAll

		' This procedure draws a stiff strapless bodyece on the front

		Locate(gdpFShldPt, gdpFNeckPt, -3, ShoulderPt)
		Locate(ShoulderPt, gdpFShldPt, 2, P1)
		LinePt(ShoulderPt, P1, 2, -gdRAngle, ShoulderPt)
		Locate(gdpFShldPt, ShoulderPt, 1 / 2, NeckPt)

		gActiveCAD.SetLayer(-1, 100)
		gActiveCAD.SetColor(-1, colUFront)
		DrawCenterFront(0.0#, FrontFinLength, FExtension, 100, colUFront)

		Select Case udtStyle.FNeckline
			Case 3
				dpP0.X = 0.0#
				' The neck starts at (0, CfNeckPt.Y + 2 * BustAdj). Code 3 is a straight line, and
				' all other codes use an arc with its control at X = -1/4 + FNeckWidth.
				dpP0.Y = CfNeckPt.Y + (BustAdj * 2)
				AddLineBP(dpP0, NeckPt)
				gdFNeckLength = LINELENGTH(dpP0, NeckPt)
			Case Else
				dpP0.X = 0.0#
				dpP0.Y = CfNeckPt.Y + (BustAdj * 2)
				dpP1.X = -1 / 4 + udtSetting.FNeckWidth
				dpP1.Y = CfNeckPt.Y + (BustAdj * 2) + udtSetting.FNeckHeight
				AddArcBP(dpP0, dpP1, NeckPt)
				gdFNeckLength = LENGTHOFARC(dpP0, dpP1, NeckPt)
		End Select
	End Sub

	''' <summary>
	''' The back counterpart of CorsetOffShoulderFrontNeckline, drawn on layer 104 from gdpBShldPt
	''' and gdpBNeckPt.
	''' </summary>
	Friend Sub CorsetOffShoulderBackNeckline(ByRef NeckPt As Point2d, ByRef ShoulderPt As Point2d, ByRef BackFinLength As Double)

		Dim CbNeckPt As Double

		' CbNeckPt here is a Double holding only the back neck Y, udtMeas.Cb - BNeckDepth. The
		' back end sits at X = -gdBodyWidth.
		CbNeckPt = udtMeas.Cb - udtSetting.BNeckDepth
		HemAllowance = udtSetting.SeamAll

		gActiveCAD.SetLayer(-1, 104)
		gActiveCAD.SetColor(-1, colUBack)
		DrawCenterBack(BackFinLength, BExtension, 104, colUBack)

		' This procedure draws a stiff strapless bodyece on the back
		gActiveCAD.SetLayer(-1, 104)
		gActiveCAD.SetColor(-1, colUBack)
		Locate(gdpBShldPt, gdpBNeckPt, -3, ShoulderPt)
		Locate(ShoulderPt, gdpBShldPt, 2, P1)
		' The shoulder is built as on the front but turned by +gdRAngle, the opposite sense to the
		' front's -gdRAngle.
		LinePt(ShoulderPt, P1, 2, gdRAngle, ShoulderPt)
		Locate(gdpBShldPt, ShoulderPt, 1 / 2, NeckPt)

		Select Case udtStyle.BNeckline
			Case 3
				dpP0.X = -gdBodyWidth
				dpP0.Y = CbNeckPt
				AddLineBP(dpP0, NeckPt)
				gdBNeckLength = LINELENGTH(dpP0, NeckPt)
			Case Else
				dpP0.X = -gdBodyWidth
				dpP0.Y = CbNeckPt
				dpP1.X = -(gdBodyWidth - (1 / 4)) + udtSetting.BNeckWidth
				dpP1.Y = CbNeckPt + udtSetting.BNeckHeight
				AddArcBP(dpP0, dpP1, NeckPt)
				gdBNeckLength = LENGTHOFARC(dpP0, dpP1, NeckPt)
		End Select

	End Sub

	''' <summary>
	''' Places the box pleat's top point in gdpCfPleatAtNeck and draws the pleat line and its seam
	''' and hem marks down to CfHem.Y.
	''' </summary>
	Friend Sub DrawCenterFrontBoxPleat(ByVal CfNeckPt As Point2d, ByVal CfHem As Point2d)
		' HemAllowance is filled first because the curved-hem marks below read it.
		GetHemAllowance(HemAllowance)
		'Set the front box pleat point
		Select Case udtStyle.FNeckline
			Case 1, 31
				' The pleat top's X is half PleatWidth. For codes 1 and 31 without a front yoke,
				' its Y moves a further 1/4 + PleatWidth / 3 to follow the jewel curve, so
				' PleatWidth 1.5 gives X 0.75 and 0.75 more in Y.
				gdpCfPleatAtNeck.X = udtSetting.PleatWidth / 2
				If udtStyle.FYoke Then
					gdpCfPleatAtNeck.Y = CfNeckPt.Y
				Else
					gdpCfPleatAtNeck.Y = CfNeckPt.Y + 1 / 4 + udtSetting.PleatWidth / 3
				End If
			Case Else
				gdpCfPleatAtNeck.X = udtSetting.PleatWidth / 2
				gdpCfPleatAtNeck.Y = CfNeckPt.Y
		End Select

		'Draw seamline markings
		If Not udtStyle.FYoke Then
			Select Case udtStyle.FNeckline
				Case 1, 31
					dpP1.X = 1 / 4
					dpP1.Y = CfNeckPt.Y
					DrawArcMarkings(CfNeckPt, dpP1, gdpCfPleatAtNeck)
				Case Else
					DrawMarkings(CfNeckPt, gdpCfPleatAtNeck)
			End Select
		End If
		dpP1.X = gdpCfPleatAtNeck.X
		dpP1.Y = CfHem.Y
		' The pleat line runs straight from the pleat top to CfHem.Y at the same X.
		DrawHemline(gdpCfPleatAtNeck, dpP1)

		' Without a seam allowance the hem edge is drawn from CfHem to the foot of the pleat line.
		If udtSetting.SeamAll = 0 Then
			dpP1.X = gdpCfPleatAtNeck.X
			dpP1.Y = CfHem.Y

			DrawHemline(CfHem, dpP1)
		End If

		' With a seam allowance, marks run SeamAll inside the neck edge. A front yoke uses
		' straight marks, the jewel codes an arc and others straight marks. The bottom marks sit
		' HemAllowance up for HemShape 1 and SeamAll up otherwise.
		If udtSetting.SeamAll > 0 Then
			' Draw fabric marking for the neckline seamline.
			If udtStyle.FYoke Then
				dpP0.X = CfNeckPt.X
				dpP0.Y = gdpCfPleatAtNeck.Y + udtSetting.SeamAll
				dpP1.X = gdpCfPleatAtNeck.X
				dpP1.Y = gdpCfPleatAtNeck.Y + udtSetting.SeamAll
				DrawMarkings(dpP0, dpP1)

				' Draw the slash marks for the seamline.
				dpP0.X = gdpCfPleatAtNeck.X
				dpP0.Y = gdpCfPleatAtNeck.Y + udtSetting.SeamAll
				DrawMarkings(dpP0, gdpCfPleatAtNeck)
			Else
				Select Case udtStyle.FNeckline
					Case 1, 31
						dpP0.X = CfNeckPt.X
						dpP0.Y = CfNeckPt.Y + udtSetting.SeamAll
						dpP1.X = CfNeckPt.X + 1 / 4
						dpP1.Y = CfNeckPt.Y + udtSetting.SeamAll
						DrawArcMarkings(gdpCfPleatAtNeck, dpP1, dpP0)

					Case Else
						' Draw fabric marking for the neckline seamline.
						dpP0.X = CfNeckPt.X
						dpP0.Y = CfNeckPt.Y + udtSetting.SeamAll
						dpP1.X = gdpCfPleatAtNeck.X
						dpP1.Y = CfNeckPt.Y + udtSetting.SeamAll
						DrawMarkings(dpP0, dpP1)

						'Draw the slash marks for the seamline.
						dpP0.X = gdpCfPleatAtNeck.X
						dpP0.Y = CfNeckPt.Y + udtSetting.SeamAll
						DrawMarkings(dpP0, gdpCfPleatAtNeck)
				End Select
			End If

			Select Case udtStyle.HemShape
				Case 1
					dpP0.X = 0.0#
					dpP0.Y = CfHem.Y - HemAllowance
					dpP1.X = gdpCfPleatAtNeck.X
					dpP1.Y = CfHem.Y - HemAllowance

					DrawHemlineSeam(dpP0, dpP1)

					dpP0.X = gdpCfPleatAtNeck.X
					dpP0.Y = CfHem.Y
					dpP1.X = gdpCfPleatAtNeck.X
					dpP1.Y = CfHem.Y - HemAllowance

					DrawHemlineSeam(dpP0, dpP1)

				Case Else
					' Draw the bottom hemline for the pleat markings
					dpP0.X = 0.0#
					dpP0.Y = CfHem.Y - udtSetting.SeamAll
					dpP1.X = gdpCfPleatAtNeck.X
					dpP1.Y = CfHem.Y - udtSetting.SeamAll

					DrawHemlineSeam(dpP0, dpP1)

					dpP0.X = gdpCfPleatAtNeck.X
					dpP0.Y = CfHem.Y
					dpP1.X = gdpCfPleatAtNeck.X
					dpP1.Y = CfHem.Y - udtSetting.SeamAll

					DrawHemlineSeam(dpP0, dpP1)

			End Select
		End If

	End Sub


	''' <summary>
	''' Draws an off-shoulder front from a given NeckPt: sets HemAllowance, draws the shortened
	''' center line, then draws a scoop or vee neckline.
	''' </summary>
	Friend Sub OffShoulderFrontNeckline(ByVal NeckPt As Point2d, ByVal FrontFinLength As Double, ByVal iLayerNum As Integer, ByVal LayerColor As Color)

		Dim CfNeckPt As Point2d

		CfNeckPt.X = 0.0#
		' CfNeckPt is on X = 0, 1 from NeckPt.Y.
		CfNeckPt.Y = NeckPt.Y - 1
		gActiveCAD.SetLayer(-1, iLayerNum)
		gActiveCAD.SetColor(-1, LayerColor)

		' Draw the height for an unlined train - Cut on
		If udtStyleText.TrainStyle = "Cut On" Then
			' This routine tests the train by the text style "Cut On", while
			' FrontOffShoulderNeckline tests udtStyle.TrainStyle = 1.
			HemAllowance = udtSetting.SeamAll

			' Draw the heigth for a curved hem
		ElseIf udtStyle.HemShape = 1 Then

			HemAllowance = udtSetting.HemWidth

		Else
			' Draw the height for a straight hem
			HemAllowance = udtSetting.SeamAll
		End If

		GetExtensions(FExtension, BExtension)

		DrawAlternateCenterFront(CfNeckPt, FrontFinLength - udtSetting.CfExtension, FExtension, iLayerNum, LayerColor)

		' Only codes 2 and 3 draw a neckline. The code 3 vee uses the module FUDartPoint as left
		' by the last GetFrontDartPoint call.
		Select Case udtStyle.FNeckline
			Case 2
				' Draw the neckline to the center front
				dpP1.X = -0.25 + udtSetting.FNeckWidth
				dpP1.Y = CfNeckPt.Y + udtSetting.FNeckHeight
				AddArcBP(CfNeckPt, dpP1, NeckPt)
				gdFNeckLength = LENGTHOFARC(CfNeckPt, dpP1, NeckPt)
			Case 3
				' Draw the neckline to the center front
				DrawVeeNeckline(FUDartPoint, NeckPt, 0)
		End Select

	End Sub

End Module
