Option Explicit On

Module modNecklineCalculations
	Dim dpP1 As Point2d
	Dim FShHt As Double
	Dim Ff As Double
	Dim FSw As Double
	Dim FShRise As Double
	Dim RiseA As Double
	Dim RiseB As Double
	Dim Fb As Double
	Dim BShHt As Double
	Dim Bsw As Double
	Dim Neck As Double
	Dim BustAdj As Double
	Dim FUDartPoint As Point2d
	Dim FLDartPoint As Point2d

	''' <summary>
	''' BustAdj and FUDartPoint must be filled before the cases below read them.
	''' </summary>
	Friend Sub GetCfNeckPoint(ByRef CfNeckPt As Point2d)
		BustCupAdjustment(BustAdj)
		GetFrontDartPoint(FUDartPoint, FLDartPoint)
		' ---the x,y point of the center front neck
		Select Case udtStyle.FNeckline
			Case 45, 46, 50, 51, 52, 56, 59
				CfNeckPt.X = 0
				CfNeckPt.Y = udtMeas.Cf - 0.5
			Case 40			'high neck on armscye front covered
				Select Case udtStyle.ULength
					Case 2, 3
						CfNeckPt.Y = udtSetting.RaiseWaist + 2
					Case Else
						CfNeckPt.Y = 1
				End Select
				CfNeckPt.X = 0
			Case 22			'round neck above the armscye/shoulder
				' Needs gdpFShldPt and gdpFArmDepth already set, because the armhole intersection
				' is built from them.
				CalcFrontUpperArmscyeInt(CfNeckPt)
			Case 36
				CfNeckPt.X = 0
				CfNeckPt.Y = udtMeas.Cf - 1 + BustAdj * 2
			Case 7
				CfNeckPt.X = 0
				CfNeckPt.Y = udtMeas.Cf + 1 + BustAdj * 2
			Case 8
				CfNeckPt.X = 0
				CfNeckPt.Y = udtMeas.Cf - 4 + BustAdj * 2
			Case 4, 23
				CfNeckPt.X = 0
				CfNeckPt.Y = udtMeas.Cf + 0.5 + BustAdj * 2
			Case 31
				CfNeckPt.X = 0
				CfNeckPt.Y = udtMeas.Cf - udtSetting.CollarWidth
			Case 9, 10, 18
				CfNeckPt.X = 0
				CfNeckPt.Y = udtMeas.Cf - 0.5 - (udtSetting.ButtonWidth + 1) - udtSetting.FNeckDepth
			Case 5
				Select Case udtStyleText.UStyle
					Case "Strapped"
						CfNeckPt.X = 0
						CfNeckPt.Y = udtMeas.Cf - udtSetting.FNeckDepth + BustAdj * 2
						' Keeps the strapped neck at least 1 above the upper dart point.
						If CfNeckPt.Y < FUDartPoint.Y + 1 Then   'added ver FENTEVEX1
							CfNeckPt.Y = FUDartPoint.Y + 1   'ver FENTEVEX1
						End If
					Case Else
						CfNeckPt.X = 0
						CfNeckPt.Y = udtMeas.Cf - udtSetting.FNeckDepth + BustAdj * 2
				End Select
			Case Else
				CfNeckPt.X = 0
				CfNeckPt.Y = udtMeas.Cf - udtSetting.FNeckDepth + BustAdj * 2
		End Select
	End Sub

	''' <summary>
	''' Back neckline 4 reads gdpBNeckPt and 13 reads gdpBShldPt, so the neck and shoulder points
	''' must be placed before this runs.
	''' </summary>
	Friend Sub GetCbNeckPoint(ByRef CbNeckPt As Point2d)
		' ---the x/y point of the center back neck
		Select Case udtStyle.BNeckline
			Case 7, 14, 20, 21, 23, 24, 25, 26, 27, 29, 30, 31, 32, 34, 37, 41, 42, 44, 45
				CbNeckPt.X = -gdBodyWidth
				CbNeckPt.Y = udtMeas.Cb - 0.5
			Case 28
				CbNeckPt.X = -gdBodyWidth
				CbNeckPt.Y = udtMeas.Cb - (udtMeas.Cb / 3)
			Case 19
				CbNeckPt.X = -gdBodyWidth
				CbNeckPt.Y = 2
			Case 17
				CbNeckPt.X = -gdBodyWidth
				CbNeckPt.Y = udtMeas.Cb - udtSetting.CollarWidth
			Case 13
				CbNeckPt.X = -gdBodyWidth
				CbNeckPt.Y = udtMeas.Cb + 0.5
				'-----FENTEVEX1 changes 4/2/07
				' trying to keep current code from bombing on these shirts
				If CbNeckPt.Y > gdpBShldPt.Y Then CbNeckPt.Y = gdpBShldPt.Y - 1
				'-----end of FENTEVEX1 changes
			Case 4
				CbNeckPt.X = -gdBodyWidth
				CbNeckPt.Y = gdpBNeckPt.Y - 0.5
			Case 16
				CalcBackUpperArmscyeInt(CbNeckPt)
				CbNeckPt.X = -gdBodyWidth
				CbNeckPt.Y = gdpBArmscyeInt.Y
			Case 35
				Select Case udtStyle.ULength
					Case 2, 3
						CbNeckPt.Y = udtSetting.RaiseWaist + 2
					Case Else
						CbNeckPt.Y = 1
				End Select
				CbNeckPt.X = -gdBodyWidth
			Case Else
				CbNeckPt.X = -gdBodyWidth
				CbNeckPt.Y = udtMeas.Cb - udtSetting.BNeckDepth
		End Select

		' These styles replace the Y from the neckline cases above; X is left as set there.
		Select Case udtStyleText.UStyle
			Case "Gathered Partlet"
				CbNeckPt.Y = udtMeas.Cb - udtSetting.BNeckDepth - 1.5
			Case "Off Shoulder", "Sari Blouse Off Shoulder"
				Select Case udtStyle.BNeckline
					Case 1
						CbNeckPt.Y = gdpBShldPt.Y - 2
					Case Else
						CbNeckPt.Y = gdpBShldPt.Y - udtSetting.BNeckDepth
				End Select
		End Select
	End Sub

	Friend Sub CalcNeckline()
		' ---used to create the variables used to calculate neckline and shoulder point
		If udtSetting.StretchType > 0 Then
			' The knits path skips the neck split adjustments below, so FNeckSplit and BNeckSplit
			' have no effect on stretch garments.
			CalcKnitsNeckline()
		Else
			' ---make a right triangle from the center front to the shoulder point
			udtMeas.ShLth = Math.Round((udtMeas.FWidth - (udtMeas.NeckCir / 3.14159265358979)) / 2 - 0.625, 2)
			' FENTEVEX5 ---make a right triangle from the center front to the shoulder point ---FENTEVEX1
			Ff = udtMeas.Cf + 2.75 + udtSetting.FNeckPoint	' the y coord of the FCF neck
			' FSw must not exceed gdFSlope, or the square root for FShHt below is NaN.
			FSw = udtMeas.FWidth / 2						   ' the x coord of the neck
			' ---height of F side seam at the shoulder line
			FShHt = Math.Sqrt(Math.Pow(gdFSlope, 2) - Math.Pow(FSw, 2)) + udtSetting.FShoulderPoint
			' ---(variables used to calc the rise) ---FENTEVEX1
			RiseA = Ff - FShHt 'rise A
			' If RiseA is longer than ShLth, RiseB goes negative and Math.Sqrt returns NaN, which
			' carries into FShRise and every point built from it.
			RiseB = Math.Pow(udtMeas.ShLth, 2) - Math.Pow(RiseA, 2)
			FShRise = FSw - Math.Sqrt(RiseB)   'this is the horizontal shoulder rise for the front
			' ---do the same for the back
			Fb = udtMeas.Cb + 1 + udtSetting.BNeckPoint		   ' the y coord of the Bcb neck
			Bsw = udtMeas.BWidth / 2							   ' the x coord of the neck
			' ---height of B side seam at the shoulder line
			BShHt = Math.Sqrt(Math.Pow(gdBSlope, 2) - Math.Pow((udtMeas.BWidth / 2), 2)) + udtSetting.BShoulderPoint
			' ---increasing the center back neck width
			' ---neck width
			' ---FENTEVEX4  centers the neck width on the CF
			Neck = (((udtMeas.NeckCir + 1) / 2) - 1) / 2

			' ---increase or decrease the front neck
			If udtSetting.FNeckSplit < 0 Then FSw += udtSetting.FNeckSplit / 2
			If udtSetting.FNeckSplit < 0 Then FShRise += udtSetting.FNeckSplit / 2
			' ---increase or decrease the back neck
			If udtSetting.BNeckSplit > 0 Then Bsw += udtSetting.BNeckSplit / 2
			' Neck comes from ((NeckCir + 1) / 2 - 1) / 2, so 15 gives 3.5. Each split adds half
			' its value to two figures; the sign tests exclude each other, so each split is
			' applied once.
			If udtSetting.BNeckSplit > 0 Then Neck += udtSetting.BNeckSplit / 2
			' ---increase or decrease the front neck
			If udtSetting.FNeckSplit > 0 Then FSw += udtSetting.FNeckSplit / 2
			If udtSetting.FNeckSplit > 0 Then FShRise += udtSetting.FNeckSplit / 2
			' ---increase or decrease the back neck
			If udtSetting.BNeckSplit < 0 Then Bsw += udtSetting.BNeckSplit / 2
			If udtSetting.BNeckSplit < 0 Then Neck += udtSetting.BNeckSplit / 2
		End If
	End Sub

	Friend Sub CalcKnitsNeckline()
		' The neck diameter (NeckCir / pi) is taken off the front width. Example: FWidth 14 and
		' NeckCir 15 give (14 - 4.775) / 2 - 0.625 = 3.99.
		udtMeas.ShLth = Math.Round((udtMeas.FWidth - (udtMeas.NeckCir / 3.14159265358979)) / 2 - 0.625, 2)
		' FENTEVEX5 ---make a right triangle from the center front to the shoulder point ---FENTEVEX1
		Ff = udtMeas.Cb + 1 + udtSetting.FNeckPoint		   ' the y coord of the FCF neck
		FSw = udtMeas.FWidth / 2							   ' the x coord of the neck
		' ---height of F side seam at the shoulder line
		FShHt = udtMeas.Cb - 1.25 + udtSetting.ShoulderHeight + udtSetting.FShoulderPoint
		' ---(variables used to calc the rise) ---FENTEVEX1
		RiseA = Ff - FShHt
		RiseB = Math.Pow(udtMeas.ShLth, 2) - Math.Pow(RiseA, 2)
		FShRise = FSw - Math.Sqrt(RiseB)   'this is the horizontal shoulder rise for the front
		' ---do the same for the back
		Fb = udtMeas.Cb + 1 + udtSetting.BNeckPoint			' the y coord of the Bcb neck
		Bsw = udtMeas.BWidth / 2								' the x coord of the neck
		' ---height of B side seam at the shoulder line
		BShHt = udtMeas.Cb - 1.25 + udtSetting.ShoulderHeight + udtSetting.BShoulderPoint
		' ---increasing the center back neck width
		' ---neck width
		Neck = (((udtMeas.NeckCir + 2) / 2) - 1) / 2
	End Sub

	''' <summary>
	''' The BustAdj parameter hides the module field of the same name; the value passed in is what
	''' raises the front points below.
	''' </summary>
	Friend Sub CalcNeckShoulderPoints(ByVal BustAdj As Double)
		' ---Calculates the shoulder, front and back neck points
		Dim dpNeckPt As Point2d
		Dim dpDartPt As Point2d
		Dim dpFSh As Point2d
		Dim dpBNeck As Point2d
		Dim dpFSh1 As Point2d
		Dim dpBSh As Point2d
		Dim FAng As Double
		Dim LL As Double
		dpDartPt.X = -udtSetting.DartPtHorz
		dpDartPt.Y = Ff - udtSetting.DartPtVert
		' ---pattern point on the front/ starting point for the shoulder line
		dpFSh.X = -FShRise
		dpFSh.Y = Ff
		' ---pattern point at the fcf neck / starting point for the neck line
		dpFSh1.X = -FSw
		dpFSh1.Y = FShHt
		' increase or decrease the neck widths
		Neck *= udtSetting.StretchReduction
		Bsw *= udtSetting.StretchReduction
		dpBNeck.X = -(gdBodyWidth - Neck)
		dpBNeck.Y = Fb
		dpBSh.X = -(gdBodyWidth - Bsw)
		dpBSh.Y = BShHt
		Select Case udtStyle.FNeckline
			Case 1, 2, 3, 5, 6, 9, 10, 13, 16, 18, 22, 24, 26, 27, 28, 36, 37   'normal round neck
				Locate(dpFSh, dpFSh1, udtSetting.NeckWidth, gdpFNeckPt)
				Locate(dpBNeck, dpBSh, udtSetting.NeckWidth, gdpBNeckPt)
			Case 31  'collared shirt is the only one I've seen that's been custom changed to the non standard.
				Locate(dpFSh, dpFSh1, udtSetting.CollarWidth + udtSetting.NeckWidth, gdpFNeckPt)
				Locate(dpBNeck, dpBSh, udtSetting.CollarWidth + udtSetting.NeckWidth, gdpBNeckPt)
			Case 8
				Locate(dpFSh, dpFSh1, udtSetting.NeckWidth, gdpFNeckPt)
				Locate(dpBNeck, dpBSh, udtSetting.NeckWidth + 0.5, gdpBNeckPt)	'added to correct fitting problem FENTEVEX1
			Case 7, 15 ' overlap and crossover
				' Locate writes back into dpFSh and dpBNeck, so the lines below work from the
				' moved points. ShLth is also replaced for every later user of udtMeas.
				Locate(dpFSh, dpFSh1, udtSetting.NeckWidth, dpFSh)
				Locate(dpBNeck, dpBSh, udtSetting.NeckWidth, dpBNeck)
				udtMeas.ShLth = LINELENGTH(dpFSh1, dpFSh)
				'get the length of the line to the slash.
				FAng = INCHtoRAD(dpDartPt, dpFSh, 0.5)
				LL = LINELENGTH(dpDartPt, dpFSh)
				LinePt(dpDartPt, dpFSh, LL, FAng, dpNeckPt)
				Locate(dpFSh1, dpNeckPt, udtMeas.ShLth / 2, gdpFNeckPt)
				LL = LINELENGTH(dpBSh, dpBNeck)
				LinePt(dpBSh, dpBNeck, LL, -FAng, dpNeckPt)
				Locate(dpBSh, dpNeckPt, udtMeas.ShLth / 2, gdpBNeckPt)
			Case 20, 33
				' ---draw from shoulder line to front, neck line to shoulder
				Locate(dpFSh1, dpFSh, udtMeas.ShLth / 2, gdpFNeckPt)
				Locate(dpBSh, dpBNeck, udtMeas.ShLth / 2, gdpBNeckPt)
			Case 4, 17, 19			'********FENTEVEX7 8/31/2006
				Locate(dpFSh1, dpFSh, udtMeas.ShLth / 2, gdpFNeckPt)
				Locate(dpBSh, dpBNeck, udtMeas.ShLth / 2 + 0.25, gdpBNeckPt)	' changed for fitting problem FENTEVEX2
			Case 11, 12, 14, 34, 35
				Locate(dpFSh, dpFSh1, udtSetting.NeckWidth, gdpFNeckPt)
				Locate(dpBNeck, dpBSh, udtSetting.NeckWidth, gdpBNeckPt)
			Case Else
				Locate(dpFSh, dpFSh1, udtSetting.NeckWidth, gdpFNeckPt)
				Locate(dpBNeck, dpBSh, udtSetting.NeckWidth, gdpBNeckPt)
		End Select

		' This runs after the front neckline choice and overwrites both neck points for back
		' necklines 19, 4 and 46.
		Select Case udtStyle.BNeckline
			Case 19
				LocateMid(dpFSh1, dpFSh, gdpFNeckPt)
				LocateMid(dpBSh, dpBNeck, gdpBNeckPt)
			Case 4
				Locate(dpFSh1, dpFSh, 2, gdpFNeckPt)
				Locate(dpBSh, dpBNeck, 2, gdpBNeckPt)
			Case 46	  'Basic set top
				Locate(dpFSh1, dpFSh, udtMeas.ShLth / 2, gdpFNeckPt)
				Locate(dpBSh, dpBNeck, udtMeas.ShLth / 2, gdpBNeckPt)
		End Select
		' FSw is reset to half width plus ease, dropping any FNeckSplit change made in
		' CalcNeckline.
		FSw = udtMeas.FWidth / 2 + gdDesignEase	'the final front using the ease
		gdpFShldPt.X = -FSw					' shoulder line
		gdpFShldPt.Y = FShHt + gdDesignEase / 2
		gdpBShldPt.X = dpBSh.X + gdDesignEase
		gdpBShldPt.Y = dpBSh.Y + gdDesignEase / 2
		' ---extra reduction for any horizontal fullness at the neck/shoulder
		gdpFNeckPt.X = gdpFNeckPt.X * udtSetting.StretchReduction
		gdpFNeckPt.Y = gdpFNeckPt.Y + BustAdj * 2
		gdpFShldPt.X = gdpFShldPt.X * udtSetting.StretchReduction
		gdpFShldPt.Y = gdpFShldPt.Y + BustAdj * 2
		' ---shoulder line of these styles are lined up with the neck point(original)
		Select Case udtStyleText.UStyle
			Case "Gathered Side", "Diamond Insets", "Flapper", "Circles 1", "Crossover 1", "Crossover 2", "Flower Power 2", "Flower Power 3", "Lightning"
				Select Case udtStyle.Silhouette
					Case 100
						'new ver 2.0
						gdpFShldPt.Y = gdpFNeckPt.Y
						gdpBNeckPt.Y = gdpFNeckPt.Y
						gdpBShldPt.Y = gdpFShldPt.Y
				End Select
			Case "Square Hemline Top", "Oversized Kimono", "Kimono Yoke with Pleats"
				gdpFShldPt.Y = gdpFNeckPt.Y
				gdpBNeckPt.Y = gdpFNeckPt.Y
				gdpBShldPt.Y = gdpFShldPt.Y
			Case "Casual Shirt", "Kaftan 1", "Caftan"
				gdpBNeckPt.Y = gdpFNeckPt.Y
			Case "Kimono", "Peasant"
				gdpBNeckPt.Y = gdpFNeckPt.Y
				gdpBShldPt.Y = gdpFShldPt.Y
			Case "Kaftan 2", "Kameez Tunic", "Dolman", "Egyptian Sheath", "Roman Dalmatic", "Romanesque Gown", "Byzantine Stola", "11th Tunic", "11th Gown", "12th Bliaut 1", "12th Bliaut 2", "12th Bliaut 3", "12th Late Gown", "12th Early Gown", "13th Gown", "Cyclas", "Surcote 1", "Surcote 2", "Surcote 3", "Surcote 4", "Pellison 1", "Pellison 2", "Kalasiris", "Classic Chemise", "Dolman Chemise"
				gdpFShldPt.Y = gdpFNeckPt.Y
				gdpBNeckPt.Y = gdpFNeckPt.Y
				gdpBShldPt.Y = gdpFShldPt.Y
		End Select
	End Sub

	Friend Sub GetExtensions(ByRef FExtension As Double, ByRef BExtension As Double)
		' ---set the extension value if garment is closed with full length button & buttonhole piece
		Dim Ftop As Double
		' Ftop is 0.25 below a 0.75 button width and 0.5 from 0.75 up; neckline 28 adds 0.25.
		' Example: ButtonWidth 1 gives 0.5 + 0.5 = 1.0 for a button closure.
		If udtSetting.ButtonWidth < 0.75 Then Ftop = 0.25
		If udtSetting.ButtonWidth >= 0.75 Then Ftop = 0.5		' ---1/2 of the button piece width
		If udtStyle.FNeckline = 28 Then Ftop = Ftop + 0.25
		Select Case giGarmentType
			Case 8, 18
				Select Case udtStyle.LClosure
					Case 3	'length of button piece
						' For garment types 8 and 18 the button piece is doubled and 2 added.
						' Example: ButtonWidth 1 gives (0.5 + 0.5) * 2 + 2 = 4.
						FExtension = ((udtSetting.ButtonWidth / 2) + Ftop) * 2 + 2
						BExtension = 0
						gdFHemlineExt = ((udtSetting.ButtonWidth / 2) + Ftop) * 2 + 2
						gdBHemlineExt = 0
					Case 12 'overlapped extension
						FExtension = udtSetting.DartPtHorz - 0.25
						BExtension = 0
						gdFHemlineExt = udtSetting.DartPtHorz - 0.25
						gdBHemlineExt = 0
					Case 4	'short placket for shawl-collar
						Select Case udtStyle.SkirtWrapShape
							Case 2, 3, 4, 5
								FExtension = udtSetting.FDartPosition
							Case 6
								FExtension = udtSetting.FDartPosition * 2
							Case Else
								FExtension = udtSetting.FDartPosition * 2 + 2
						End Select
						BExtension = 0
						gdFHemlineExt = 0
						gdBHemlineExt = 0
					Case 2, 17 'zipper open
						FExtension = 0
						BExtension = 0
						gdFHemlineExt = 0
						gdBHemlineExt = 0
					Case Else
						FExtension = 0
						BExtension = 0
						gdFHemlineExt = 0
						gdBHemlineExt = 0
				End Select
			' UClosure sets only the front values and BClosure only the back, so both are always
			' assigned on this path.
			Case Else
				Select Case udtStyle.UClosure
					Case 3	'button piece closed
						FExtension = (udtSetting.ButtonWidth / 2) + Ftop
						gdFHemlineExt = (udtSetting.ButtonWidth / 2) + Ftop
					Case 12 'overlapped extension
						FExtension = udtSetting.DartPtHorz + 1
						gdFHemlineExt = udtSetting.DartPtHorz - 0.25
					Case 4	'short placket for shawl-collar
						FExtension = (udtSetting.DartPtHorz - 1) + ((udtSetting.ButtonWidth / 2) + Ftop)
						gdFHemlineExt = (udtSetting.DartPtHorz - 1) + ((udtSetting.ButtonWidth / 2) + Ftop)
					Case 2, 17 'zipper open
						FExtension = 0
						gdFHemlineExt = 0
					Case 8
						FExtension = ((udtSetting.ButtonWidth / 2) + Ftop) * 7 - 0.25
						gdFHemlineExt = (udtSetting.ButtonWidth / 2) + Ftop
					Case 5  'regular shirt button closure
						FExtension = (udtSetting.ButtonWidth / 2) + Ftop
						gdFHemlineExt = (udtSetting.ButtonWidth / 2) + Ftop
					Case 13 'off shoulder
						FExtension = udtSetting.CollarWidth
						gdFHemlineExt = 0
					Case 11 'oversized kimono
						FExtension = udtSetting.DartPtHorz + 1
						gdFHemlineExt = 0 'no hemline extension; might not need the extended hemline when the belt is added.
					Case 10 'Egyptian Sheath
						FExtension = udtSetting.DartPtHorz + 1
						gdFHemlineExt = 0
					Case Else
						FExtension = 0
						gdFHemlineExt = 0
				End Select
				Select Case udtStyle.BClosure
					Case 3  'center back zipper
						BExtension = (udtSetting.ButtonWidth / 2) + Ftop
						gdBHemlineExt = (udtSetting.ButtonWidth / 2) + Ftop
					Case 4	' no clear plan here
						BExtension = (udtMeas.BWidth / 2) * 0.75
						gdBHemlineExt = 0
					Case Else
						BExtension = 0
						gdBHemlineExt = 0
				End Select
		End Select
		' ---takes care of the long collar shirt (girls middy)
		Select Case udtStyle.CollarStyle
			Case 52
				' Runs after the closure choice, so for collar 52 it replaces the front extension
				' only when giComponentFlag is 2.
				If giComponentFlag = 2 Then FExtension = (udtSetting.ButtonWidth / 2) + Ftop
				If giComponentFlag = 2 Then gdFHemlineExt = (udtSetting.ButtonWidth / 2) + Ftop
		End Select
	End Sub

	Friend Sub CalcNeckLength(ByVal CfNeckPt As Point2d, ByVal CbNeckPt As Point2d)
		' ---Calculates the front and back neck line lengths
		'find the length of the front and back notch to shoulder point
		dpP1.X = -0.25
		dpP1.Y = CfNeckPt.Y
		gdFNeckLength = LENGTHOFARC(CfNeckPt, dpP1, gdpFNeckPt)
		dpP1.X = -(gdBodyWidth - 0.5)
		dpP1.Y = CbNeckPt.Y
		gdBNeckLength = LENGTHOFARC(CbNeckPt, dpP1, gdpBNeckPt)
	End Sub

	Friend Sub CalcFrontUpperArmscyeInt(ByRef CfNeckPt As Point2d)
		Dim dpP2 As Point2d
		Dim dpP1 As Point2d
		Dim sng1 As Double
		sng1 = gdpFArmDepth.Y
		' dpP2.X works out to shoulder X + 0.375 - FChestWidth. The local dpP1 hides the module
		' field.
		dpP1.X = gdpFShldPt.X + 1 / 8
		dpP1.Y = gdpFShldPt.Y - 0.75
		dpP2.X = dpP1.X + 1 / 4 - udtSetting.FChestWidth
		' Halfway from the shoulder down to the armhole depth, shifted by FChestLevel. Example:
		' shoulder Y 16 and depth 8 give 12 + FChestLevel.
		dpP2.Y = gdpFShldPt.Y - (gdpFShldPt.Y - sng1) / 2 + udtSetting.FChestLevel
		' ---create the front shoulder marking lines
		gdpFArmscyeInt.X = dpP2.X
		gdpFArmscyeInt.Y = dpP2.Y
		' ---neck point
		CfNeckPt.X = 0
		CfNeckPt.Y = dpP2.Y
	End Sub

	Friend Sub CalcBackUpperArmscyeInt(ByRef CbNeckPt As Point2d)
		Dim dpP2 As Point2d
		Dim dpP1 As Point2d
		Dim sng1 As Double
		sng1 = gdpFArmDepth.Y
		dpP1.X = gdpBShldPt.X - 1 / 8
		dpP1.Y = gdpBShldPt.Y - 0.75
		dpP2.X = dpP1.X - 1 / 4 + udtSetting.BChestWidth
		' Halfway from the back shoulder down to gdpFArmDepth, shifted by BChestLevel. The neck
		' point below takes the same height.
		dpP2.Y = gdpBShldPt.Y - (gdpBShldPt.Y - sng1) / 2 + udtSetting.BChestLevel
		' ---create the back shoulder marking lines
		gdpBArmscyeInt.X = dpP2.X
		gdpBArmscyeInt.Y = dpP2.Y
		' ---neck point
		CbNeckPt.X = -gdBodyWidth
		CbNeckPt.Y = dpP2.Y
	End Sub

End Module
