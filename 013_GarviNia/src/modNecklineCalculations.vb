''' <summary>
''' Works out neckline geometry for the pattern: center-front and center-back neck depths picked by
''' style codes, the shoulder length and the neck and shoulder construction values, the neck and
''' shoulder points stored in shared globals, closure extensions, and neck arc lengths.
''' CalcNeckline, or CalcKnitsNeckline for stretch fabric, fills the private fields Ff, FSw, FShHt,
''' FShRise, Fb, Bsw, BShHt and Neck. CalcNeckShoulderPoints then turns those fields into
''' gdpFNeckPt, gdpBNeckPt, gdpFShldPt and gdpBShldPt, so it must run after them or it reads zeros
''' or stale values. CalcNeckLength and some GetCbNeckPoint cases read those points, and the armscye
''' helpers also need gdpFArmDepth to be set already.
''' </summary>
Module modNecklineCalculations
	''' <summary>
	''' Scratch middle point that CalcNeckLength reuses for both the front arc and the back arc.
	''' </summary>
	Private dpP1 As modStructures.Point2d
	
	Private FShHt As Double 'Front Shoulder Height
	Private Ff As Double 'Point at C.F.
	Private FSw As Double 'Point at side
	''' <summary>
	''' Horizontal distance of the front neck end of the shoulder line from center front, found from
	''' the shoulder-length triangle in CalcNeckline.
	''' </summary>
	Private FShRise As Double
	''' <summary>
	''' Vertical gap between the front neck height Ff and the shoulder height FShHt; RiseB is the
	''' squared horizontal run left after removing it from ShLth squared.
	''' </summary>
	Private RiseA As Double
	Private RiseB As Double
	
	Private Fb As Double 'Back
	Private BShHt As Double
	Private Bsw As Double
	
	''' <summary>
	''' A quarter of the neck circumference plus ease, used to place the back neck end in from
	''' center back.
	''' </summary>
	Private Neck As Double
	
	''' <summary>
	''' Filled by BustCupAdjustment inside GetCfNeckPoint; CalcNeckShoulderPoints takes its own
	''' parameter of the same name, which hides this field there.
	''' </summary>
	Private BustAdj As Double 'adjust for Full Bust. 0 for False Underbust and Alternate Cup
	Private FUDartPoint As modStructures.Point2d
	Private FLDartPoint As modStructures.Point2d
	
	''' <summary>
	''' Most styles put X at 0 (center front) and Y at the center-front measure less a depth, plus
	''' twice BustAdj. BustCupAdjustment and GetFrontDartPoint run first so that BustAdj and
	''' FUDartPoint are current before the style cases use them. Case 22 hands off to
	''' CalcFrontUpperArmscyeInt, which also sets gdpFArmscyeInt and needs the front shoulder and
	''' arm depth already placed.
	''' </summary>
	Friend Sub GetCfNeckPoint(ByRef CfNeckPt As modStructures.Point2d)
		'Get C.F. neck point
		'7/16/99 -not used Caftan
		Select Case giGarmentType
			Case 16 'Collections
				GetCollectionsCfNeckPoint(CfNeckPt)
			Case Else
				BustCupAdjustment(BustAdj)
				GetFrontDartPoint(FUDartPoint, FLDartPoint)
				Select Case udtStyle.FNeckline
					Case 42, 43, 46, 47, 48, 52, 55 '5/16/15 added 52
						CfNeckPt.X = 0
						CfNeckPt.Y = udtMeas.Cf - 0.5
						
					Case 38 'Shell -34,35,36,39,40
						Select Case udtStyle.ULength
							Case 2, 3
								CfNeckPt.Y = udtSetting.RaiseWaist + 2
							Case Else
								CfNeckPt.Y = 1
						End Select
						
						CfNeckPt.X = 0
					Case 22 '9/3/14 Spaghetti
						
						CalcFrontUpperArmscyeInt(CfNeckPt)
					Case 31
						CfNeckPt.X = 0
						CfNeckPt.Y = udtMeas.Cf - 1 + BustAdj * 2
						
						
					Case 7 'V-slot
						CfNeckPt.X = 0
						CfNeckPt.Y = udtMeas.Cf + 1 + BustAdj * 2
					Case 8 'Jewel
						CfNeckPt.X = 0
						CfNeckPt.Y = udtMeas.Cf - 4 + BustAdj * 2
						
					Case 4, 23 'Scoop,Square
						'8/13/15 added underbust adj
						CfNeckPt.X = 0
						CfNeckPt.Y = udtMeas.Cf + 0.5 + BustAdj * 2
						
					Case 33 'Tank top-34,35,36,39,40
						CfNeckPt.X = 0
						CfNeckPt.Y = udtMeas.Cf - udtSetting.CollarWidth
					Case 9, 10, 18
						CfNeckPt.X = 0
						' No bust term here; for example Cf 14, ButtonWidth 0.5, FNeckDepth 2
						' gives 14 - 0.5 - 1.5 - 2 = 10.
						CfNeckPt.Y = udtMeas.Cf - 0.5 - (udtSetting.ButtonWidth + 1) - udtSetting.FNeckDepth
					Case 5
						Select Case udtStyleText.UStyle
							Case "Strapped"
								CfNeckPt.X = 0
								CfNeckPt.Y = udtMeas.Cf - udtSetting.FNeckDepth + BustAdj * 2
								' Keeps a strapped neck at least 1 above the upper dart point:
								' with Cf 14, depth 6 and BustAdj 0, Y is 8; if FUDartPoint.Y is
								' 7.5, then 8 < 8.5 and Y becomes 8.5.
								If CfNeckPt.Y < FUDartPoint.Y + 1 Then
									CfNeckPt.Y = FUDartPoint.Y + 1
								End If
							Case Else
								CfNeckPt.X = 0
								CfNeckPt.Y = udtMeas.Cf - udtSetting.FNeckDepth + BustAdj * 2
						End Select
					Case Else
						CfNeckPt.X = 0
						CfNeckPt.Y = udtMeas.Cf - udtSetting.FNeckDepth + BustAdj * 2
				End Select
				
		End Select
	End Sub
	''' <summary>
	''' Every case sets X to -gdBodyWidth, the center-back line, and picks Y by back neckline code.
	''' The UStyle select afterwards runs last, so its Y wins over the neckline case.
	''' </summary>
	Friend Sub GetCbNeckPoint(ByRef CbNeckPt As modStructures.Point2d)
		Select Case udtStyle.BNeckline
			Case 7, 14, 22, 23, 24, 25, 26, 27, 28, 29, 30, 32, 35, 36, 37, 38, 39, 45, 46 '7/9/15 added 45, 46
				CbNeckPt.X = -gdBodyWidth
				CbNeckPt.Y = udtMeas.Cb - 0.5
			Case 44 '7/8/15 offshoulder
				CbNeckPt.X = -gdBodyWidth
				' Drops the neck by a third of the back measure; Cb 15 gives 10.
				CbNeckPt.Y = udtMeas.Cb - udtMeas.Cb / 3
				
			Case 8 ' Babydoll
				CbNeckPt.X = -gdBodyWidth
				CbNeckPt.Y = 2
			Case 17 '9/18/18
				CbNeckPt.X = -gdBodyWidth
				CbNeckPt.Y = udtMeas.Cb - udtSetting.CollarWidth
			Case 13 'oversized
				CbNeckPt.X = -gdBodyWidth
				CbNeckPt.Y = udtMeas.Cb + 0.5
				' Caps the oversized neck 1 below the back shoulder point; this needs gdpBShldPt
				' from CalcNeckShoulderPoints.
				If CbNeckPt.Y > gdpBShldPt.Y Then
					CbNeckPt.Y = gdpBShldPt.Y - 1
				End If
			Case 4 'Scoop
				CbNeckPt.X = -gdBodyWidth
				' Reads gdpBNeckPt, so this case gives a useful value only once
				' CalcNeckShoulderPoints has run.
				CbNeckPt.Y = gdpBNeckPt.Y - 0.5
			Case 16 '9/3/14
				
				CalcBackUpperArmscyeInt(CbNeckPt)
				
				CbNeckPt.X = -gdBodyWidth
				CbNeckPt.Y = gdpBArmscyeInt.Y
			Case 18 'Plunge shell -34,35,36,39,40
				Select Case udtStyle.ULength
					Case 2, 3
						CbNeckPt.Y = udtSetting.RaiseWaist + 2
					Case Else
						CbNeckPt.Y = 1
				End Select
				CbNeckPt.X = -gdBodyWidth
			Case Else
				CbNeckPt.X = -gdBodyWidth
				CbNeckPt.Y = udtMeas.Cb - udtSetting.BNeckDepth ' 9/29/08
		End Select
		
		Select Case udtStyleText.UStyle
			'8/17/16 --eliminate back neck roundness (need purple max bust fitting bar)
			Case "Gathered Partlet"
				CbNeckPt.Y = udtMeas.Cb - udtSetting.BNeckDepth - 1.5
	
			Case "Off Shoulder", "Sari Blouse Off Shoulder"
				Select Case udtStyle.BNeckline
					Case 1 'round
						CbNeckPt.Y = gdpBShldPt.Y - 2
					Case Else
						' For off-shoulder styles the depth is measured down from the back
						' shoulder height instead of from Cb.
						CbNeckPt.Y = gdpBShldPt.Y - udtSetting.BNeckDepth
				End Select
		End Select
	End Sub
	''' <summary>
	''' Stretch fabrics take the knit formulas and return, skipping the neck-split handling below.
	''' </summary>
	Friend Sub CalcNeckline()
		
		If udtSetting.StretchType > 0 Then
			CalcKnitsNeckline()
			
			Exit Sub
		End If
		
		
		' Neck diameter is NeckCir divided by pi. Shoulder length is half of what is left of front
		' width, less 0.625, rounded to 2 places: FWidth 14 and NeckCir 14.5 give (14 - 4.615)/2 -
		' 0.625 = 4.07.
		udtMeas.ShLth = System.Math.Round((udtMeas.FWidth - udtMeas.NeckCir / 3.14159265358979) / 2 - 0.625, 2)
		
		Ff = udtMeas.Cf + 2.75 + udtSetting.FNeckPoint
		FSw = udtMeas.FWidth / 2
		' Right triangle with the front slope as hypotenuse and half the front width as base gives
		' the shoulder height. If gdFSlope is less than FSw, Math.Sqrt returns NaN and the NaN
		' carries through the rise values.
		FShHt = Math.Sqrt((gdFSlope ^ 2) - FSw ^ 2) + udtSetting.FShoulderPoint
		'Fsw1 calculated as end of shoulder slope in CalcFrontPatternCfLine
		
		RiseA = Ff - FShHt
		RiseB = udtMeas.ShLth ^ 2 - (RiseA ^ 2)
		' Places the neck end so the shoulder line is ShLth long: FSw 7, ShLth 4.07 and RiseA 1.5
		' give RiseB 14.31, a run of 3.78 and FShRise about 3.22.
		FShRise = FSw - System.Math.Sqrt(RiseB)
		
		Fb = udtMeas.Cb + 1 + udtSetting.BNeckPoint
		Bsw = udtMeas.BWidth / 2
		BShHt = System.Math.Sqrt((gdBSlope ^ 2) - (udtMeas.BWidth / 2) ^ 2) + udtSetting.BShoulderPoint 'Defaults 0
		' NeckCir 14.5 gives ((15.5)/2 - 1)/2 = 3.375.
		Neck = ((udtMeas.NeckCir + 1) / 2 - 1) / 2
		
		'--- 3/3/98 ---
		
		If udtSetting.FNeckSplit < 0 Then
			FSw = FSw + udtSetting.FNeckSplit / 2
			FShRise = FShRise + udtSetting.FNeckSplit / 2
		End If
		If udtSetting.BNeckSplit > 0 Then
			Bsw = Bsw + udtSetting.BNeckSplit / 2
			Neck = Neck + udtSetting.BNeckSplit / 2
		End If
		If udtSetting.FNeckSplit > 0 Then
			FSw = FSw + udtSetting.FNeckSplit / 2
			FShRise = FShRise + udtSetting.FNeckSplit / 2
		End If
		If udtSetting.BNeckSplit < 0 Then
			Bsw = Bsw + udtSetting.BNeckSplit / 2
			Neck = Neck + udtSetting.BNeckSplit / 2
		End If
		
	End Sub
	''' <summary>
	''' Unlike CalcNeckline, shoulder heights come from Cb - 1.25 plus ShoulderHeight instead of the
	''' slope triangle, the front neck height is based on Cb, neck ease is +2 instead of +1, and no
	''' neck split is applied.
	''' </summary>
	Friend Sub CalcKnitsNeckline()
		'--- 7/9/99--- neckline calculations changed for KNITS
		udtMeas.ShLth = System.Math.Round((udtMeas.FWidth - udtMeas.NeckCir / 3.14159265358979) / 2 - 0.625, 2)
		
		Ff = udtMeas.Cb + 1 + udtSetting.FNeckPoint
		FSw = udtMeas.FWidth / 2
		FShHt = udtMeas.Cb - 1.25 + udtSetting.ShoulderHeight + udtSetting.FShoulderPoint
		RiseA = Ff - FShHt
		RiseB = udtMeas.ShLth ^ 2 - RiseA ^ 2
		FShRise = FSw - Math.Sqrt(RiseB)
		
		Fb = udtMeas.Cb + 1 + udtSetting.BNeckPoint
		
		Bsw = udtMeas.BWidth / 2
		BShHt = udtMeas.Cb - 1.25 + udtSetting.ShoulderHeight + udtSetting.BShoulderPoint
		Neck = ((udtMeas.NeckCir + 2) / 2 - 1) / 2
		
	End Sub
	''' <summary>
	''' NSFwd and FNS are the neck and shoulder ends of the front shoulder line; BNS and BLS1 are
	''' the back ends, measured in from center back at -gdBodyWidth. Each style uses Locate to place
	''' the neck points a set distance along those lines. The front-neckline select sets both neck
	''' points, and the back-neckline select can then overwrite both.
	''' </summary>
	Friend Sub CalcNeckShoulderPoints(ByVal BustAdj As Double)
		
		Dim FLS1, BNS As modStructures.Point2d
		Dim NSFwd, NSBack As modStructures.Point2d
		Dim FNS, BLS1 As modStructures.Point2d
		Dim TempPt As modStructures.Point2d
		
		'Fwd lower shoulder point include bust adjust.  9/18/2001
		FLS1.X = - udtSetting.DartPtHorz
		FLS1.Y = Ff - udtSetting.DartPtVert
		NSFwd.X = - FShRise
		NSFwd.Y = Ff
		FNS.X = - FSw
		FNS.Y = FShHt
		BNS.X = - (gdBodyWidth - (Neck - 0.25))
		BNS.Y = Fb
		BLS1.X = - (gdBodyWidth - Bsw)
		BLS1.Y = BShHt
		
		
		Dim dAngle, dLength As Double
		
		Select Case udtStyle.FNeckline
			Case 1, 2, 3, 5, 6, 9, 10, 13, 16, 18, 22, 24, 26, 27, 28, 31, 32
				Locate(NSFwd, FNS, udtSetting.NeckWidth, gdpFNeckPt)
				Locate(BNS, BLS1, udtSetting.NeckWidth, gdpBNeckPt)
				
			Case 33 ' Tank top  - 34, 35, 36, 39, 40
				Locate(NSFwd, FNS, udtSetting.CollarWidth + udtSetting.NeckWidth, gdpFNeckPt)
				Locate(BNS, BLS1, udtSetting.CollarWidth + udtSetting.NeckWidth, gdpBNeckPt)
			Case 8 'Jewel ---
				Locate(NSFwd, FNS, udtSetting.NeckWidth, gdpFNeckPt)
				Locate(BNS, BLS1, udtSetting.NeckWidth + 0.5, gdpBNeckPt)
				
			Case 7, 15
				' Here Locate writes back into NSFwd and BNS, moving the neck ends before the
				' shoulder length is measured again. This also overwrites the shared
				' udtMeas.ShLth.
				Locate(NSFwd, FNS, udtSetting.NeckWidth, NSFwd)
				Locate(BNS, BLS1, udtSetting.NeckWidth, BNS)
				udtMeas.ShLth = LINELENGTH(FNS, NSFwd)
				dAngle = INCHtoRAD(FLS1, NSFwd, 0.5)
				dLength = LINELENGTH(FLS1, NSFwd)
				' The angle from INCHtoRAD for 0.5 turns the dart-to-neck line to give TempPt. The
				' back uses the negated angle so it turns the other way, and each neck point lands
				' half the shoulder length from the shoulder end.
				LinePt(FLS1, NSFwd, dLength, dAngle, TempPt)
				Locate(FNS, TempPt, udtMeas.ShLth / 2, gdpFNeckPt)
				dLength = LINELENGTH(BLS1, BNS)
				LinePt(BLS1, BNS, dLength, -dAngle, TempPt)
				Locate(BLS1, TempPt, udtMeas.ShLth / 2, gdpBNeckPt)
			Case 20, 21
				' These cases measure from the shoulder end, not the neck end; Scoop adds 0.25 on
				' the back.
				Locate(FNS, NSFwd, udtMeas.ShLth / 2, gdpFNeckPt)
				Locate(BLS1, BNS, udtMeas.ShLth / 2, gdpBNeckPt)
	
			Case 4, 17, 19 'Scoop, 9/18/18 turtleneck
				Locate(FNS, NSFwd, udtMeas.ShLth / 2, gdpFNeckPt)
				Locate(BLS1, BNS, udtMeas.ShLth / 2 + 0.25, gdpBNeckPt)
			Case 11, 12, 14, 34, 35
				'gore, seam - 34, 35, 36, 39, 40
				Locate(NSFwd, FNS, udtSetting.NeckWidth, gdpFNeckPt)
				Locate(BNS, BLS1, udtSetting.NeckWidth, gdpBNeckPt)
				'---
			Case Else
				'Miss, Square, V slot, Jewel, Plunge wrap
				Locate(NSFwd, FNS, udtSetting.NeckWidth, gdpFNeckPt)
				Locate(BNS, BLS1, udtSetting.NeckWidth, gdpBNeckPt)
		End Select
		
		' Runs after the front select, so these back-neckline codes replace both front and back
		' neck points.
		Select Case udtStyle.BNeckline
			Case 8 'Babydoll
				LocateMid(FNS, NSFwd, gdpFNeckPt)
				LocateMid(BLS1, BNS, gdpBNeckPt)
			Case 4 ' Scoop
				Locate(FNS, NSFwd, 2, gdpFNeckPt)
				Locate(BLS1, BNS, 2, gdpBNeckPt)
			Case 9 'Miss shapes
				Locate(FNS, NSFwd, udtMeas.ShLth / 2, gdpFNeckPt)
				Locate(BLS1, BNS, udtMeas.ShLth / 2, gdpBNeckPt)
		End Select
		' Only the front neck is raised, by the same 2 × BustAdj used for the center-front depth.
		gdpFNeckPt.Y = gdpFNeckPt.Y + BustAdj * 2
		
		' Overwrites the module field FSw with design ease added. FNS has already been built
		' above, but a second call without CalcNeckline would build FNS from the eased width.
		FSw = udtMeas.FWidth / 2 + gdDesignEase
		gdpFShldPt.X = -FSw
		gdpFShldPt.Y = FNS.Y + BustAdj * 2
		
		gdpBShldPt.X = BLS1.X + gdDesignEase
		gdpBShldPt.Y = BLS1.Y + gdDesignEase / 2
		
		'---
		
		Select Case udtStyleText.UStyle
			' For these styles, a shaped silhouette (2) levels the shoulders and back neck to the
			' front neck height.
			Case "Gathered Side", "Diamond Insets", "Flapper", "Circles 1",
				"Crossover 1", "Crossover 2", "Flower Power 2", "Flower Power 3",
				"Lightning"
				Select Case udtStyle.Silhouette
					Case 2 'shaped
						gdpFShldPt.Y = gdpFNeckPt.Y
						gdpBNeckPt.Y = gdpFNeckPt.Y
						gdpBShldPt.Y = gdpFShldPt.Y
				End Select
			Case "Square Hemline Top", "Oversized Kimono", "Kimono Yoke with Pleats" '7/6/15 added 2
				gdpFShldPt.Y = gdpFNeckPt.Y
				gdpBNeckPt.Y = gdpFNeckPt.Y
				gdpBShldPt.Y = gdpFShldPt.Y
				
			Case "Casual Shirt", "Kaftan 1", "Caftan" '7/6/15 added 1
	
				gdpBNeckPt.Y = gdpFNeckPt.Y
	
			Case "Kimono", "Peasant"
				gdpBNeckPt.Y = gdpFNeckPt.Y
				gdpBShldPt.Y = gdpFShldPt.Y
			' Kimono-cut and historical styles get flat shoulders, with all four points at the
			' front neck height.
			Case "Kaftan 2", "Kameez Tunic", "Dolman", 'Sherwani
				"Egyptian Sheath", '1/30/13
				"Roman Dalmatic", "Romanesque Gown", "Byzantine Stola",
				"11th Tunic", "11th Gown", "12th Bliaut 1", 'created same as APT (18th Gown) 4/4/07
				"12th Bliaut 2", "12th Bliaut 3", "12th Late Gown", 'created same as APT (19th Gown)
				"12th Early Gown", "13th Gown", 'created same as APT (20th Gown)
				"Cyclas", "Surcote 1", "Surcote 2", "Surcote 3", "Surcote 4",
				"Pellison 1", "Pellison 2", "Kalasiris", '4/16/07
				"Classic Chemise", "Dolman Chemise" '7/24/11
				gdpFShldPt.Y = gdpFNeckPt.Y
				gdpBNeckPt.Y = gdpFNeckPt.Y
				gdpBShldPt.Y = gdpFShldPt.Y
		End Select
	End Sub
	
	''' <summary>
	''' Returns the front and back extension widths and sets the hemline extension globals. Skirt
	''' garment types (8 and 18) use LClosure; all other types use UClosure for the front and
	''' BClosure for the back. The collar and LWaist selects afterwards can override the results.
	''' </summary>
	Friend Sub GetExtensions(ByRef FExtension As Double, ByRef BExtension As Double)
		'10/28/03 changed Urawa to origin at neck
		Dim BtnAdj As Double
		' Button widths under 0.75 get 0.25 extra and wider ones get 0.5, so a 0.5 button on a
		' button skirt gives (0.25 + 0.25) × 2 + 2 = 3.
		If udtSetting.ButtonWidth < 0.75 Then BtnAdj = 0.25 ' added previous extension for subsequent measures.
		If udtSetting.ButtonWidth >= 0.75 Then BtnAdj = 0.5
		If udtStyle.FNeckline = 28 Then BtnAdj = BtnAdj + 0.25 'scarf
		
		Select Case giGarmentType
			Case 8, 18 'Skirt, SkirtLined --- 1/6/1998
				Select Case udtStyle.LClosure
					Case 1 'Button
						FExtension = (udtSetting.ButtonWidth / 2 + BtnAdj) * 2 + 2
						BExtension = 0
						gdFHemlineExt = (udtSetting.ButtonWidth / 2 + BtnAdj) * 2 + 2
						gdBHemlineExt = 0
					Case 13 'Yoke
						FExtension = udtSetting.DartPtHorz - 0.25
						BExtension = 0
						gdFHemlineExt = udtSetting.DartPtHorz - 0.25
						gdBHemlineExt = 0
					Case 2 'U
						Select Case udtStyle.SkirtWrapShape
							Case 2, 3, 4, 5 'upper
								FExtension = udtSetting.FDartPosition
							Case 6 'Charm
								FExtension = udtSetting.FDartPosition * 2
							Case Else 'vacation (7), quinceanera (8)
								FExtension = udtSetting.FDartPosition * 2 + 2
						End Select
						
						'6/18/2000
						BExtension = 0
						gdFHemlineExt = 0
						gdBHemlineExt = 0
					Case 3, 15 'Cf, Cf Yoke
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
			Case Else
				Select Case udtStyle.UClosure
					Case 1 'button open
						FExtension = udtSetting.ButtonWidth / 2 + BtnAdj
						gdFHemlineExt = udtSetting.ButtonWidth / 2 + BtnAdj
					Case 13 'shell, extend CF by 3/08 + 1 for 1" within CF/CB scallop to Side scallop 5/21/10
						FExtension = udtSetting.DartPtHorz + 1
						gdFHemlineExt = udtSetting.DartPtHorz - 0.25
					Case 2 'false u-closure
						FExtension = udtSetting.DartPtHorz - 1 + (udtSetting.ButtonWidth / 2 + BtnAdj)
						gdFHemlineExt = udtSetting.DartPtHorz - 1 + (udtSetting.ButtonWidth / 2 + BtnAdj)
					Case 3, 15 'Yoke, U-yoke
						FExtension = 0
						gdFHemlineExt = 0
					Case 7 'cf & side closure
						' The neck extension is seven times the hemline one, less 0.25: a 0.5
						' button gives 3.25 here but 0.5 at the hem.
						FExtension = (udtSetting.ButtonWidth / 2 + BtnAdj) * 7 - 0.25
						gdFHemlineExt = udtSetting.ButtonWidth / 2 + BtnAdj
					Case 8 'cf flap
						FExtension = udtSetting.ButtonWidth / 2 + BtnAdj
						gdFHemlineExt = udtSetting.ButtonWidth / 2 + BtnAdj
					Case 14 'tank top; extend under collar
						FExtension = udtSetting.CollarWidth
						gdFHemlineExt = 0
					Case 12 'button hole wrap 9/14/16
						FExtension = udtSetting.DartPtHorz + 1 'overlap by distance to side buttonhole.
						gdFHemlineExt = 0
					Case 11 '2Rev10 changed from skirt 9/1/16
						FExtension = udtSetting.DartPtHorz + 1 'overlap by distance to side buttonhole.
						gdFHemlineExt = 0
					Case Else '5/16/15
						FExtension = 0
						gdFHemlineExt = 0
				End Select
				
				'6/18/2000
				Select Case udtStyle.BClosure
					Case 3 'button open buttonholes
						BExtension = udtSetting.ButtonWidth / 2 + BtnAdj
						gdBHemlineExt = udtSetting.ButtonWidth / 2 + BtnAdj
						
					Case 4 'surplice 10/28/03 changed Urawa suplice/wrap to origin at neck
						BExtension = udtMeas.BWidth / 2 * 0.75 '10/28/03 changed to match new point at neckline
						gdBHemlineExt = 0
					Case Else
						BExtension = 0
						gdBHemlineExt = 0
				End Select
				
		End Select
		
		Select Case udtStyle.CollarStyle
			Case 52 'scarf   '1/7/18
				' The scarf extension is applied only when giComponentFlag is 2.
				If giComponentFlag = 2 Then 'skip for collar
					FExtension = udtSetting.ButtonWidth / 2 + BtnAdj
					gdFHemlineExt = udtSetting.ButtonWidth / 2 + BtnAdj
				End If
		End Select
		
		
		Select Case udtStyle.LWaist
			' Overrides both extensions but leaves the hemline globals as the closure selects set
			' them.
			Case 15 'Surplice 1
				FExtension = udtSetting.ButtonWidth / 2
				BExtension = FExtension
		End Select
		
	End Sub
	
	
	''' <summary>
	''' Measures each neck curve with LENGTHOFARC from the center neck point through a middle point
	''' level with it, 0.25 in from center front or 0.5 in from center back, to the neck point set
	''' by CalcNeckShoulderPoints.
	''' </summary>
	Friend Sub CalcNeckLength(ByVal CfNeckPt As modStructures.Point2d, ByVal CbNeckPt As modStructures.Point2d)
		dpP1.X = -0.25
		dpP1.Y = CfNeckPt.Y
		gdFNeckLength = LENGTHOFARC(CfNeckPt, dpP1, gdpFNeckPt)
		
		dpP1.X = - (gdBodyWidth - 0.5)
		dpP1.Y = CbNeckPt.Y
		gdBNeckLength = LENGTHOFARC(CbNeckPt, dpP1, gdpBNeckPt)
	End Sub
	
	''' <summary>
	''' The intersection height is halfway between the front shoulder and the arm depth, plus
	''' FChestLevel: shoulder Y 20 and arm depth 12 give 16. The center-front neck is moved to that
	''' height, and gdpFArmscyeInt is set as a side effect.
	''' </summary>
	Friend Sub CalcFrontUpperArmscyeInt(ByRef CfNeckPt As modStructures.Point2d)
		'Updated 10/13/09 for added FCHest Level
		Dim AIFront As modStructures.Point2d
		Dim FShldExt As modStructures.Point2d
		Dim FArmDepth As Double
		
		FArmDepth = gdpFArmDepth.Y
		FShldExt.X = gdpFShldPt.X + 0.125
		FShldExt.Y = gdpFShldPt.Y - 0.75
		
		'8/8/16 grading This intersect point isn't moving to change width, only adjusting for lev
		AIFront.X = FShldExt.X + 0.25 - udtSetting.FChestWidth 'measure from side seam
		AIFront.Y = gdpFShldPt.Y - (gdpFShldPt.Y - FArmDepth) / 2 + udtSetting.FChestLevel 'measure from level
		
		gdpFArmscyeInt.X = AIFront.X
		gdpFArmscyeInt.Y = AIFront.Y
		
		'return to maintain shape by moving back C.F. neck corner from the elbow shape (previously neck corner down
		'to the elbow measure from side waist)
		CfNeckPt.X = 0
		CfNeckPt.Y = AIFront.Y
	End Sub
	
	
	''' <summary>
	''' Mirrors the front version with the signs of the X offsets reversed. It also uses the front
	''' arm depth gdpFArmDepth, so both intersections share one depth reference.
	''' </summary>
	Friend Sub CalcBackUpperArmscyeInt(ByRef CbNeckPt As modStructures.Point2d)
		'Updated 10/13/09 for added BChest Level and Width
		Dim AIBack As modStructures.Point2d
		Dim BShldExt As modStructures.Point2d
		Dim FArmDepth As Double
		
		FArmDepth = gdpFArmDepth.Y
		BShldExt.X = gdpBShldPt.X - 0.125
		BShldExt.Y = gdpBShldPt.Y - 0.75
		
		'Back armscye intersect point
		AIBack.X = BShldExt.X - 0.25 + udtSetting.BChestWidth
		AIBack.Y = gdpBShldPt.Y - (gdpBShldPt.Y - FArmDepth) / 2 + udtSetting.BChestLevel
		gdpBArmscyeInt.X = AIBack.X
		gdpBArmscyeInt.Y = AIBack.Y
		
		CbNeckPt.X = -gdBodyWidth
		CbNeckPt.Y = AIBack.Y
	End Sub
End Module
