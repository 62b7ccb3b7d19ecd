' Lays out and draws the neckline, the shoulder points and the center front and back edges of a
' bodice pattern through the CAD engine, with front pieces on layer 0 and back pieces on layer 1.
' SheathNecklines and ShirtNecklines run a fixed sequence. A Calc routine fills the module-level
' neck and shoulder sizes, and CalcNeckShoulderPoints turns them into the global neck and shoulder
' points. DrawFrontNeckline then sets CfAtNeck for DrawCenterFront, and DrawBackNeckline lowers Cb
' by reference before DrawCenterBack uses it. The front edge sits at X = 0 and runs to negative X,
' while back positions are measured from the center back at -gdBodyWidth.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports CADEngineCameo.NET

Module modNecklines
	''' <summary>
	''' Scratch points shared by the draw routines; each routine sets a point before reading it, so
	''' no value is carried from one call to the next.
	''' </summary>
	Dim dpP0 As Point2d
	Dim dpP1 As Point2d
	Dim dpP2 As Point2d
	
	''' <summary>
	''' Copy of gdpBNeckPt used as the end of the back neck arc.
	''' </summary>
	Dim BNeckPt As Point2d
	
	''' <summary>
	''' FShHt, Ff and FSw are filled by CalcNeckline or CalcKnitNeckline and read by
	''' CalcNeckShoulderPoints; CfAtNeck is set by DrawFrontNeckline.
	''' </summary>
	Dim FShHt As Double
	Dim Ff As Double
	Dim FSw As Double
	Dim CfAtNeck As Double
	
	''' <summary>
	''' Neck and BSw are multiplied in place by StretchReduction inside CalcNeckShoulderPoints, so a
	''' Calc routine must run before each call of it, or the reduction compounds.
	''' </summary>
	Dim Fb As Double
	Dim BShHt As Double
	Dim BSw As Double
	Dim Neck As Double
	''' <summary>
	''' Length of the straight center-back leg of the back neckline, added to the arc length.
	''' </summary>
	Dim LegLength As Double
	
	Public gdpDrapedCFPt As Point2d

    'SHEATH NECKLINES #############################################################################
    Friend Sub SheathNecklines(ByVal FrontFinLength As Double, ByVal BackFrontFinLength As Double, ByVal BustAdj As Double, ByVal HemAllowance As Double)

		Dim Cb As Double
		
		Select Case udtStyleText.UStyle
			Case "Knit Sheath", "Leotard", "Bodysuit"
				' Body type 2 takes the general calculation even for knit styles.
				If udtGlobal.BodyType = 2 Then
					CalcNeckline(Cb)
				Else
					CalcKnitNeckline(Cb, BustAdj)
				End If
			Case Else
				CalcNeckline(Cb)
		End Select
		
		CalcNeckShoulderPoints(BustAdj)
		
		DrawFrontNeckline(BustAdj)
		
		'2. center front
		Call DrawCenterFront(FrontFinLength - udtSetting.CfExtension, CfAtNeck)  '<----changed in 4.2
		
		'3. back neckline
		Call DrawBackNeckline(Cb)
		
		'4. center back
		Call DrawCenterBack(BackFrontFinLength - udtSetting.CbExtension, Cb, HemAllowance)  '<----changed in 4.2
		
	End Sub
	
    'CALCULATE THE NECKLINE FOR ANY BODY TYPE ##################################################

    Friend Sub CalcNeckline(ByRef Cb As Double)

		'calculate shoulder length, back length, and back width
		udtMeas.ShLth = Math.Round((udtMeas.FWidth - udtMeas.NeckCir / 3.14159265358979) / 2 - 0.625, 2)
		
		'calculate neck, width, and height
		Ff = CDbl(udtMeas.Cf + 2.75 + udtSetting.FNeckPoint)
		' ShLth above subtracts the neck diameter (circumference over pi) from the front width,
		' halves the result and takes off 0.625: FWidth 14 and NeckCir 15.7 give (14 − 5.0)/2 −
		' 0.625 ≈ 3.88. Neckline styles 7, 15 and 20 read it later.
		FSw = udtMeas.FWidth / 2
		' Pythagoras, with gdFSlope as the hypotenuse and FSw as the horizontal leg: a slope of 10
		' and a half-width of 8 give 6, before FShoulderPoint is added. A slope shorter than FSw
		' makes Math.Sqrt return NaN.
		FShHt = Math.Sqrt(gdFSlope ^ 2 - FSw ^ 2) + udtSetting.FShoulderPoint
		Cb = udtMeas.Cb
		Fb = CDbl(Cb + 1 + udtSetting.BNeckPoint)
		BSw = udtMeas.BWidth / 2
		BShHt = Math.Sqrt(gdBSlope ^ 2 - (udtMeas.BWidth / 2) ^ 2) + udtSetting.BShoulderPoint
		' NeckCir 14 gives ((14 + 1)/2 − 1)/2 = 3.25.
		Neck = ((udtMeas.NeckCir + 1) / 2 - 1) / 2
	End Sub
	
    'CALCULATE KNIT NECKLINE ####################################################################################
    Friend Sub CalcKnitNeckline(ByRef Cb As Double, ByVal BustAdj As Double)

		' Knit fronts copy the back: Cf becomes Cb − 2, and the front slope and width take the
		' back values. This overwrites the shared measurements that DrawFrontNeckline and
		' CalcNeckShoulderPoints read later.
		udtMeas.Cf = udtMeas.Cb - 2
		udtMeas.FSlope = udtMeas.BSlope
		udtMeas.FWidth = udtMeas.BWidth
		
		'calculate neck, width, and height
		Cb = udtMeas.Cb
		Fb = CDbl(Cb + 1 + udtSetting.BNeckPoint)
		BSw = udtMeas.BWidth / 2
		' Shoulder heights come from Cb and ShoulderHeight, not from the slope triangle used in
		' CalcNeckline; ShLth keeps whatever value it already had.
		BShHt = Cb - 1.25 + udtSetting.ShoulderHeight + udtSetting.BShoulderPoint
		' Two extra units of circumference instead of one: NeckCir 14 gives (8 − 1)/2 = 3.5.
		Neck = ((udtMeas.NeckCir + 2) / 2 - 1) / 2
		
		Ff = CDbl(Cb + 1 + udtSetting.FNeckPoint)
		FSw = udtMeas.FWidth / 2
		FShHt = Cb - 1.25 + udtSetting.ShoulderHeight + udtSetting.FShoulderPoint
		
		' Cb is raised only after Fb has been taken from the unraised value, so Fb does not
		' include the bust lift.
		If udtStyle.FDarts = 0 Then
			Cb = Cb + BustAdj * 2
		End If
		
	End Sub

    Friend Sub CalcNeckShoulderPoints(ByVal BustAdj As Double)
        Dim l As Double
        Dim a As Double
        Dim C As Double
        Dim dpSideSeam As Point2d
        Dim dpP22 As Point2d
        Dim dpP33 As Point2d
        Dim dpDart As Point2d
        Dim dpNeck As Point2d
        Dim dpShoulder As Point2d
		
		
		' Dart point, offset from the front neck height by the dart settings.
		dpDart.X = - udtSetting.DartPtHorz
		dpDart.Y = Ff - udtSetting.DartPtVert
		
		' Front neck and shoulder corners are built before stretch: with Neck 3.25 and FSw 7 they
		' are (-3.25, Ff) and (-7, FShHt).
		dpNeck.X = -Neck
		dpNeck.Y = Ff
		dpShoulder.X = - FSw
		dpShoulder.Y = FShHt
		
		Neck = Neck * udtSetting.StretchReduction
		BSw = BSw * udtSetting.StretchReduction
		
		' Back corners are measured inward from the center back: a body width of 20 and a
		' stretched Neck of 3 give dpP22.X = -17.
		dpP22.X = -(gdBodyWidth - Neck)
		dpP22.Y = Fb
		dpP33.X = - (gdBodyWidth - BSw)
		dpP33.Y = BShHt
		
		' Each case passes Locate a start corner, a second corner, a distance and the global that
		' receives the point. The distance is the neck width (plus the collar width for style 33),
		' half of ShLth, or a fixed 2.25 front and 2.5 back.
		Select Case udtStyle.FNeckline
			Case 33 'Rounded Collar
                Call Locate(dpNeck, dpShoulder, udtSetting.CollarWidth + udtSetting.NeckWidth, gdpFNeckPt)

                Call Locate(dpP22, dpP33, udtSetting.CollarWidth + udtSetting.NeckWidth, gdpBNeckPt)
            Case 1, 2, 3, 5, 6, 9, 10, 13, 16, 18, 22, 24, 26, 27, 28, 31, 32  'Round, Scoop, Square, 5-8, Collar neck line
                Call Locate(dpNeck, dpShoulder, udtSetting.NeckWidth, gdpFNeckPt)
                Call Locate(dpP22, dpP33, udtSetting.NeckWidth, gdpBNeckPt)
				
			' LinePt builds dpSideSeam from the dart-to-neck line, its length and the angle C that
			' INCHtoRAD gives for a = 1/2. The back uses -C, and both neck points then sit half a
			' shoulder length from the shoulder corners.
			Case 7, 15 ' 7-8, 7-9
				a = 1 / 2
				C = INCHtoRAD(dpDart, dpNeck, a)
				l = LINELENGTH(dpDart, dpNeck)
				LinePt(dpDart, dpNeck, l, C, dpSideSeam)
				Call Locate(dpShoulder, dpSideSeam, udtMeas.ShLth / 2, gdpFNeckPt)
				
				l = LINELENGTH(dpP33, dpP22)
				Call LinePt(dpP33, dpP22, l, -C, dpSideSeam)
				Call Locate(dpP33, dpSideSeam, udtMeas.ShLth / 2, gdpBNeckPt)

            ' Runs from the shoulder corner toward the neck corner, the reverse of the default
            ' order.
            Case 20
                Call Locate(dpShoulder, dpNeck, udtMeas.ShLth / 2, gdpFNeckPt)
                Call Locate(dpP33, dpP22, udtMeas.ShLth / 2, gdpBNeckPt)

            Case 4, 17, 19
                Call Locate(dpShoulder, dpNeck, 2.25, gdpFNeckPt)
                Call Locate(dpP33, dpP22, 2.5, gdpBNeckPt)

            ' Same as the default branch.
            Case 11, 12, 14
                Call Locate(dpNeck, dpShoulder, udtSetting.NeckWidth, gdpFNeckPt)

                Call Locate(dpP22, dpP33, udtSetting.NeckWidth, gdpBNeckPt)

            Case Else 'all other style numbers
                Call Locate(dpNeck, dpShoulder, udtSetting.NeckWidth, gdpFNeckPt)

                Call Locate(dpP22, dpP33, udtSetting.NeckWidth, gdpBNeckPt)
        End Select
		
		'calculate the shape of the neckline
		FSw = CDbl(udtMeas.FWidth / 2 + gdDesignEase)
		
		gdpFShldPt.X = -FSw
		gdpFShldPt.Y = CDbl(FShHt + gdDesignEase / 2)
		
		' The back shoulder point is the stretched back corner shifted by the ease in X and by
		' half the ease in Y.
		gdpBShldPt.X = dpP33.X + gdDesignEase
		gdpBShldPt.Y = CDbl(dpP33.Y + gdDesignEase / 2)
		
		' Front X values are scaled only now, since earlier only Neck and BSw were scaled. Front Y
		' values rise by twice BustAdj: BustAdj 0.25 lifts them by 0.5.
		gdpFNeckPt.X = gdpFNeckPt.X * udtSetting.StretchReduction
		gdpFNeckPt.Y = gdpFNeckPt.Y + BustAdj * 2
		
		gdpFShldPt.X = gdpFShldPt.X * udtSetting.StretchReduction
		gdpFShldPt.Y = gdpFShldPt.Y + BustAdj * 2

        ' The back points get the same lift only when the style has no front darts, matching the
        ' Cb change in CalcKnitNeckline.
        If udtStyle.FDarts = 0 Then gdpBNeckPt.Y = gdpBNeckPt.Y + BustAdj * 2

        If udtStyle.FDarts = 0 Then
			gdpBShldPt.Y = CDbl(gdpBShldPt.Y + BustAdj * 2)
		End If
		
	End Sub
	
    'DRAW THE CENTER FRONT #####################################################################
	Friend Sub DrawCenterFront(ByRef FinLength As Double, ByRef CfAtNeck As Double)
		
		Dim ptP0 As Point2d
		
		gActiveCAD.SetLayer(-1, 0)
		gActiveCAD.SetColor(-1, colUFront)
		
		ptP0.X = 0
		ptP0.Y = CDbl(FinLength)
		
		dpP1.X = 0
		dpP1.Y = CDbl(CfAtNeck)
		
		' Bodysuit, Shirt and Jumpsuit get a plain line and only the CF label, at CfAtNeck/2 and
		' 0.125 left of the edge. Other styles get the CF line style and a place-on-fold label at
		' CfAtNeck − 2.
		Select Case udtStyleText.UStyle
			Case "Bodysuit", "Shirt", "Jumpsuit"
				AddLineBP(ptP0, dpP1) 'add full length center front line
				
				dpP0.X = -0.125
				dpP0.Y = CDbl(CfAtNeck / 2)
				DrawCFText(dpP0)
			Case Else
				DrawCF(ptP0, dpP1) 'add full length center front line
				
				dpP0.X = -0.125
				dpP0.Y = CDbl(CfAtNeck / 2)
				DrawCFText(dpP0)
				
				dpP0.X = -0.125
				dpP0.Y = CfAtNeck - 2
				
				DrawPlaceOnFoldText(dpP0)
				
				' Seam marks SeamAll long start at the neck end and at the hem end, and each runs
				' toward the other end when FinLength exceeds CfAtNeck.
				If udtSetting.SeamAll > 0 Then
					dpP0.X = 0
					dpP0.Y = CDbl(CfAtNeck)
					
					dpP1.X = 0
					dpP1.Y = CDbl(CfAtNeck + udtSetting.SeamAll)
					DrawHemlineSeam(dpP0, dpP1)
					
					dpP1.X = 0
					dpP1.Y = CDbl(FinLength - udtSetting.SeamAll)
					DrawHemlineSeam(ptP0, dpP1)
				End If
		End Select
		
	End Sub
	
    'DRAW THE CENTER BACK VERTICAL #################################################################################
	Friend Sub DrawCenterBack(ByRef BackFinLength As Double, ByRef Cb As Double, ByRef HemAllowance As Double)
		
		Dim ptP2 As Point2d
		
		gActiveCAD.SetLayer(-1, 1)
		gActiveCAD.SetColor(-1, colUBack)
		
		Select Case udtStyleText.UStyle
			Case "Leotard"
				' The hem end moves in by gdCbIndent, so a positive indent slants the center back.
				' Only an unindented line on body types 0 and 2 uses the DrawCB style.
				dpP0.X = -gdBodyWidth + gdCbIndent
				dpP0.Y = CDbl(BackFinLength)
				dpP1.X = - gdBodyWidth
				dpP1.Y = CDbl(Cb)
				
				If gdCbIndent > 0 Then
					AddLineBP(dpP0, dpP1)
				Else
					Select Case udtGlobal.BodyType
						Case 0, 2
							DrawCB(dpP0, dpP1)
						Case Else
							AddLineBP(dpP0, dpP1)
					End Select
				End If
			Case "Bodysuit", "Jumpsuit"
				dpP0.X = -gdBodyWidth + gdCbIndent
				dpP0.Y = CDbl(BackFinLength)
				dpP1.X = - gdBodyWidth
				dpP1.Y = CDbl(Cb)
				AddLineBP(dpP0, dpP1)
			Case "Shirt"
				dpP0.X = - gdBodyWidth
				dpP0.Y = CDbl(BackFinLength)
				dpP1.X = - gdBodyWidth
				dpP1.Y = CDbl(Cb)
				DrawCB(dpP0, dpP1)
			Case Else
				dpP0.X = - gdBodyWidth
				dpP0.Y = CDbl(BackFinLength)
				dpP1.X = - gdBodyWidth
				dpP1.Y = CDbl(Cb)
				AddLineBP(dpP0, dpP1)
		End Select
		
		' The CB label sits 0.25 inside the back edge, at Cb − 1.
		dpP0.X = -(gdBodyWidth - 0.25)
		dpP0.Y = CDbl(Cb - 1)
		DrawCBText(dpP0)
		
		' Leotard, Bodysuit and closure 4 get no marks. Otherwise the neck mark is SeamAll long
		' and the hem mark is HemAllowance long.
		If udtStyleText.UStyle <> "Leotard" And udtStyleText.UStyle <> "Bodysuit" Then
			If udtSetting.SeamAll > 0 Then
				Select Case udtStyle.UClosure
					Case 4
					Case Else
						dpP0.X = - gdBodyWidth
						dpP0.Y = CDbl(Cb)
						dpP1.X = - gdBodyWidth
						dpP1.Y = CDbl(Cb + udtSetting.SeamAll)
						DrawHemlineSeam(dpP0, dpP1)
						
						dpP0.X = - gdBodyWidth
						dpP0.Y = CDbl(BackFinLength)
						dpP1.X = - gdBodyWidth
						dpP1.Y = CDbl(BackFinLength - HemAllowance)
						DrawHemlineSeam(dpP0, dpP1)
				End Select
			End If
		End If
		
		' Restores layer 0 and the front colour for the drawing that follows.
		gActiveCAD.SetLayer(-1, 0)
		gActiveCAD.SetColor(-1, colUFront)
		
	End Sub
	
    'DRAW THE FRONT NECKLINE ###################################################################################
	Friend Sub DrawFrontNeckline(ByVal BustAdj As Double)
		
		Dim ptP0 As Point2d

        ptP0.X = gdpFNeckPt.X
        ptP0.Y = gdpFNeckPt.Y

        gActiveCAD.SetLayer(-1, 0)
        gActiveCAD.SetColor(-1, colUFront)

        ' Lowers Cf by FNeckDepth and adds the same 2 × BustAdj lift that gdpFNeckPt received, so
        ' both ends of the arc are lifted.
        CfAtNeck = CDbl(udtMeas.Cf - udtSetting.FNeckDepth + BustAdj * 2)


        ' The arc's middle point is offset by FNeckWidth from -0.25 and by FNeckHeight from
        ' CfAtNeck; with both settings at zero it is (-0.25, CfAtNeck).
        dpP1.X = -0.25 + udtSetting.FNeckWidth
        dpP1.Y = CDbl(CfAtNeck + udtSetting.FNeckHeight)
        dpP2.X = 0
        dpP2.Y = CDbl(CfAtNeck)

        AddArcBP(ptP0, dpP1, dpP2)
		
		' The arc length is stored in the global gdFNeckLength.
		gdFNeckLength = LENGTHOFARC(ptP0, dpP1, dpP2)
		
		
	End Sub
	
    'DRAW THE BACK NECKLINE ##################################################################################
	Friend Sub DrawBackNeckline(ByRef Cb As Double)
        gActiveCAD.SetLayer(-1, 1)
        gActiveCAD.SetColor(-1, colUBack)

        BNeckPt.X = gdpBNeckPt.X
        BNeckPt.Y = gdpBNeckPt.Y

        ' Lowers the caller's Cb by BNeckDepth through ByRef, so DrawCenterBack ends at the
        ' lowered neck.
        Cb = Cb - udtSetting.BNeckDepth

        dpP0.X = - gdBodyWidth
        dpP0.Y = CDbl(Cb)

        ' A straight leg runs from the center back to a point 0.5 in plus BNeckWidth, offset by
        ' BNeckHeight; with both settings at zero it is flat and 0.5 long.
        dpP1.X = -(gdBodyWidth - 0.5) + udtSetting.BNeckWidth
        dpP1.Y = CDbl(Cb + udtSetting.BNeckHeight)

        AddLineBP(dpP0, dpP1)
        LegLength = CDbl(LINELENGTH(dpP0, dpP1))

        dpP0.X = -(gdBodyWidth - 0.5) + udtSetting.BNeckWidth
        dpP0.Y = CDbl(Cb + udtSetting.BNeckHeight)

        ' The arc's middle point sits 0.25 further in at the same height, and the arc ends at the
        ' back neck point.
        dpP1.X = -(gdBodyWidth - 0.75) + udtSetting.BNeckWidth
        dpP1.Y = CDbl(Cb + udtSetting.BNeckHeight)


        AddArcBP(dpP0, dpP1, BNeckPt)
        ' The back neck length is the arc plus the leg: an arc of 3 with a 0.5 leg gives 3.5.
        gdBNeckLength = CDbl(LENGTHOFARC(dpP0, dpP1, BNeckPt) + LegLength)

        gActiveCAD.SetLayer(-1, 0)
        gActiveCAD.SetColor(-1, colUFront)

    End Sub
	
    'DRAW THE CENTER FRONT VERTICAL PER DRAPED FRONT MEASUREMENT #####################################################
	Friend Sub DrawAlternateCenterFront(ByRef CfAtNeck As Double, ByVal FinLength As Double, ByVal FExtension As Double, ByVal HemAllowance As Double)
		
		Dim dpPkt As Point2d
		
		gActiveCAD.SetLayer( - 1, 0)
		gActiveCAD.SetColor( - 1, colUFront)
		
		dpPkt.X = 0
		dpPkt.Y = FinLength
		
		dpP0.X = 0
		dpP0.Y = CDbl(FinLength)
		dpP1.X = 0
		dpP1.Y = CDbl(CfAtNeck)
		
		DrawCF(dpP0, dpP1)
		' Distance from hem to neck along the center front.
		gdFinCFLength = LINELENGTH(dpP0, dpP1)
		
		'add closure extension
		dpP0.X = FExtension
		dpP0.Y = CDbl(FinLength)
		dpP1.X = FExtension
		dpP1.Y = CDbl(CfAtNeck)
		
		' Parallel edge at X = FExtension for the closure extension, joined to the center front
		' along the hem.
		AddLineBP(dpP0, dpP1)
		
		dpP0.X = FExtension
		dpP0.Y = FinLength
		dpP1.X = 0
		dpP1.Y = FinLength
		
		DrawHemlineSeam(dpP0, dpP1)
		
		' Hem marks are HemAllowance long at the allowance's outer X. Closure 8 (no hemline
		' treatment, hem shape 1) uses 3 × FExtension + SeamAll, closures 1, 2 and 7 use
		' FExtension + SeamAll, and unlisted closures use SeamAll. FExtension 0.75 and SeamAll
		' 0.625 give 2.875 and 1.375.
		If udtSetting.SeamAll > 0 Then
			Select Case udtStyle.UClosure
				Case 8
					If udtStyleText.HemlineTreatment = "None" Then
						Select Case udtStyle.HemShape
							Case 1
								dpP0.X = 0
								dpP0.Y = CDbl(FinLength - HemAllowance)
								dpP1.X = CDbl(FExtension * 3 + udtSetting.SeamAll)
								dpP1.Y = CDbl(FinLength - HemAllowance)
								DrawHemlineSeam(dpP0, dpP1)
								
								dpP0.X = FExtension * 3 + udtSetting.SeamAll
								dpP0.Y = FinLength
								dpP1.X = CDbl(FExtension * 3 + udtSetting.SeamAll)
								dpP1.Y = CDbl(FinLength - HemAllowance)
								DrawHemlineSeam(dpP0, dpP1)
						End Select
					End If
				Case 1, 2, 7
					dpP0.X = 0
					dpP0.Y = CDbl(FinLength - HemAllowance)
					dpP1.X = CDbl(FExtension + udtSetting.SeamAll)
					dpP1.Y = CDbl(FinLength - HemAllowance)
					DrawHemlineSeam(dpP0, dpP1)
					
					dpP0.X = FExtension + udtSetting.SeamAll
					dpP0.Y = FinLength
					dpP1.X = CDbl(FExtension + udtSetting.SeamAll)
					dpP1.Y = CDbl(FinLength - HemAllowance)
					DrawHemlineSeam(dpP0, dpP1)
				' These closures mark the neck with the CF line style and the hem on the center
				' front itself, except for Bodysuit.
				Case 0, 4, 5, 6
					If udtStyleText.UStyle <> "Bodysuit" Then
						dpP0.X = 0
						dpP0.Y = CDbl(CfAtNeck)
						
						dpP1.X = 0
						dpP1.Y = CDbl(CfAtNeck + udtSetting.SeamAll)
						DrawCF(dpP0, dpP1)
						
						dpP0.X = 0
						dpP0.Y = FinLength
						
						dpP1.X = 0
						dpP1.Y = CDbl(FinLength - HemAllowance)
						DrawHemlineSeam(dpP0, dpP1)
					End If
				Case Else
					dpP0.X = 0
					dpP0.Y = CDbl(FinLength - HemAllowance)
					dpP1.X = udtSetting.SeamAll
					dpP1.Y = CDbl(FinLength - HemAllowance)
					DrawHemlineSeam(dpP0, dpP1)
					
					dpP0.X = udtSetting.SeamAll
					dpP0.Y = FinLength
					dpP1.X = udtSetting.SeamAll
					dpP1.Y = CDbl(FinLength - HemAllowance)
					DrawHemlineSeam(dpP0, dpP1)
			End Select
		End If
		
	End Sub
	
    'DRAW THE ALTERNATE CENTER BACK VERTICAL ####################################################################################
	Friend Sub DrawAlternateCenterBack(ByVal FinLength As Double, ByVal CbAtNeck As Double, ByVal HemAllowance As Double)
		
		' Unlike DrawCenterBack, this routine leaves layer 1 and the back colour active on return.
		gActiveCAD.SetLayer( - 1, 1)
		gActiveCAD.SetColor( - 1, colUBack)
		
		'vertical CB
		Select Case udtStyle.UClosure
			' Closure 4 keeps a straight vertical; other closures start from the indented hem end.
			Case 4
				dpP0.X = - gdBodyWidth
				dpP0.Y = CDbl(FinLength)
				dpP1.X = - gdBodyWidth
				dpP1.Y = CDbl(CbAtNeck)
				AddLineBP(dpP0, dpP1)
			Case Else
				dpP0.X = - gdBodyWidth + gdCbIndent
				dpP0.Y = CDbl(FinLength)
				dpP1.X = - gdBodyWidth
				dpP1.Y = CDbl(CbAtNeck)
				Select Case giGarmentType
					Case 12
						' With no indent, the fold line is pulled in by SeamAll at both ends, from
						' FinLength − SeamAll to CbAtNeck + SeamAll.
						If gdCbIndent > 0 Then
							dpP0.X = - gdBodyWidth + gdCbIndent
							dpP0.Y = CDbl(FinLength)
							dpP1.X = - gdBodyWidth
							dpP1.Y = CDbl(CbAtNeck)
							AddLineBP(dpP0, dpP1)
						Else
							dpP0.X = - gdBodyWidth + gdCbIndent
							dpP0.Y = CDbl(FinLength - udtSetting.SeamAll)
							dpP1.X = - gdBodyWidth
							dpP1.Y = CDbl(CbAtNeck + udtSetting.SeamAll)
							DrawCF(dpP0, dpP1)
						End If
					Case Else
						Select Case udtStyleText.UStyle
							' Uses the base points set above, including the indent.
							Case "Bodysuit"
								AddLineBP(dpP0, dpP1)
							Case Else
								If gdCbIndent > 0 Then
									dpP0.X = - gdBodyWidth + gdCbIndent
									dpP0.Y = CDbl(FinLength)
									dpP1.X = - gdBodyWidth
									dpP1.Y = CDbl(CbAtNeck)
									AddLineBP(dpP0, dpP1)
								Else
									dpP0.X = - gdBodyWidth + gdCbIndent
									dpP0.Y = CDbl(FinLength - udtSetting.SeamAll)
									dpP1.X = - gdBodyWidth
									dpP1.Y = CDbl(CbAtNeck + udtSetting.SeamAll)
									DrawCF(dpP0, dpP1)
								End If
								
								dpP0.X = - (gdBodyWidth - 0.25)
								dpP0.Y = CbAtNeck -1
								DrawPlaceOnFoldText(dpP0)
						End Select
				End Select
		End Select
		
		' Garment type 12 never gets marks. Closure 4 puts its hem marks outside the edge at
		' -(gdBodyWidth + SeamAll). The listed closures mark the neck and hem on the edge, except
		' for Bodysuit and Leotard, and other closures get none.
		If udtSetting.SeamAll > 0 And giGarmentType <> 12 Then
			Select Case udtStyle.UClosure
				Case 4
					dpP0.X = - gdBodyWidth
					dpP0.Y = CDbl(FinLength - HemAllowance)
					dpP1.X = CDbl( - (gdBodyWidth + udtSetting.SeamAll))
					dpP1.Y = CDbl(FinLength - HemAllowance)
					DrawHemlineSeam(dpP0, dpP1)
					
					dpP0.X = - (gdBodyWidth + udtSetting.SeamAll)
					dpP0.Y = FinLength
					dpP1.X = CDbl( - (gdBodyWidth + udtSetting.SeamAll))
					dpP1.Y = CDbl(FinLength - HemAllowance)
					DrawHemlineSeam(dpP0, dpP1)
				Case 0, 1, 2, 3, 5, 7, 8, 12
					If udtStyleText.UStyle <> "Bodysuit" And udtStyleText.UStyle <> "Leotard" Then
						dpP0.X = - gdBodyWidth
						dpP0.Y = CDbl(CbAtNeck)
						dpP1.X = - gdBodyWidth
						dpP1.Y = CDbl(CbAtNeck + udtSetting.SeamAll)
						DrawHemlineSeam(dpP0, dpP1)
						
						dpP0.X = - gdBodyWidth
						dpP0.Y = CDbl(FinLength)
						dpP1.X = - gdBodyWidth
						dpP1.Y = CDbl(FinLength - HemAllowance)
						DrawHemlineSeam(dpP0, dpP1)
					End If
			End Select
		End If
		
	End Sub
	
    'SHIRT NECKLINES ####################################################################################
	Friend Sub ShirtNecklines(ByRef FinLength As Double, ByRef HemAllowance As Double)
		
		Dim Cb As Double
		' Shirts always use the general calculation and a zero bust adjustment, so no point is
		' lifted. The same FinLength feeds both the center front and the center back, each
		' shortened by its own extension setting.
		CalcNeckline(Cb)
		
		CalcNeckShoulderPoints(0)
		
		DrawFrontNeckline(0)
		
		'2. center front
		Call DrawCenterFront(FinLength - udtSetting.CfExtension, CfAtNeck) '<----changed in 4.2
		
		'3. back neckline
		Call DrawBackNeckline(Cb)
		
		
		'4. center back
		Call DrawCenterBack(FinLength - udtSetting.CbExtension, Cb, HemAllowance) '<----changed in 4.2
		
	End Sub
	
End Module
