' Draws the front neckline facing pattern piece into the active CAD drawing and then hands over to
' the back facing routines. One of the three entry routines (sheath, shirt or no-dart) fills the
' module fields first: finish lengths, closure extensions and the neck points. It then draws the
' piece in a fixed order: neckline curve, centre front or closure edge, shoulder line with the
' upper outside edge, lower outside edge, seams, and finally the back facing and moving pieces
' apart. The helpers share state through module fields. FShoulderPt is set while the shoulder line
' is drawn and is read by every later outer-edge routine, so the shoulder line must be drawn
' before them. GetFacingExtensions must run before any drawing because it sets FExtension and the
' global hemline extensions.
Option Strict Off
Option Explicit On
Module modNecklineFacings
	''' <summary>
	''' Scratch points that every drawing helper overwrites before each use; they carry no meaning
	''' from one call to the next.
	''' </summary>
	Private dpP0 As modStructures.Point2d
	Private dpP1 As modStructures.Point2d
	Private dpP2 As modStructures.Point2d
	''' <summary>
	''' Point on the front shoulder seam where the facing's outer edge starts.
	''' DrawFacingFrontShoulderLine sets it, and so does the stepped inset panel routine.
	''' DrawUpperOutsideEdge, DrawLowerOutsideEdge and TunicNecklineFrontFacing read it. Pleated
	''' necklines 22 and 23 do not reset it, so for them it keeps its previous value.
	''' </summary>
	Private FShoulderPt As modStructures.Point2d
	''' <summary>
	''' Filled by GetHip inside DrawLowerOutsideEdge; only FHip is used, as the negated X of the
	''' side hem point.
	''' </summary>
	Private FHip As Double
	Private BHip As Double
	''' <summary>
	''' Closure extensions from GetFacingExtensions. FExtension is the X at which horizontal facing
	''' edges end on the closure side.
	''' </summary>
	Private FExtension As Double
	Private BExtension As Double
	''' <summary>
	''' Filled by GetHemAllowance in the entry routines, and reset to SeamAll in
	''' DrawCenterFrontFacing, for skirts and for train style 1.
	''' </summary>
	Private HemAllowance As Double
	''' <summary>
	''' Bust cup adjustment. Only the sheath path fetches it; the shirt and no-dart paths set it to
	''' zero. It is passed to DrawFrontNeckline and lifts the lower edge for closures 0/6 with
	''' necklines 4 and 7 by twice its value.
	''' </summary>
	Private BustAdj As Double
	''' <summary>
	''' Bottom end of the centre front edge; DrawCenterFrontFacing and DrawLowerOutsideEdge each
	''' compute it for their own case.
	''' </summary>
	Private CfHem As modStructures.Point2d
	Private FSideHem As modStructures.Point2d
	''' <summary>
	''' Upper corner returned by GetCurrentZoomBP after zooming to the whole drawing; its X plus 25
	''' puts the facings beyond everything already drawn.
	''' </summary>
	Private MaxZoom As modStructures.Point2d
	Private CfNeckPt As modStructures.Point2d
	Private FNeckPt As modStructures.Point2d
	''' <summary>
	''' Y of the facing bottom at centre front and centre back. Negative values lie below the
	''' origin, and facing edges run downward from the neck (Y decreasing). The fields persist
	''' between calls, so a garment type that no branch handles keeps the previous values.
	''' </summary>
	Private FrontFinLength As Double
	Private BackFinLength As Double
	''' <summary>
	''' Fetched here but only passed on to the back edge routines in the tunic neckline 60 case.
	''' </summary>
	Private CbNeckPt As modStructures.Point2d
	
	''' <summary>
	''' Sheath entry point: fetches measurements, fixes finish lengths, draws the front facing, then
	''' the back facing, then moves pieces apart on the sheet.
	''' </summary>
	Friend Sub SheathNecklineFacings()
        Dim bSuccess As Boolean

        ' Must come before any neckline drawing, since BustAdj is passed to DrawFrontNeckline and
        ' CalcNeckShoulderPoints.
        modDartCalculations.BustCupAdjustment(BustAdj)
        modNecklineCalculations.GetCfNeckPoint(CfNeckPt)
        modNecklineCalculations.GetCbNeckPoint(CbNeckPt)
        modDartCalculations.GetHemAllowance(HemAllowance)

        ' Chooses the finish lengths by garment type. For a skirt (type 5) with HipDepth 8, both
        ' lengths become -8/2 = -4.
        Select Case giGarmentType
            Case 20 'TUNIC BLOUSE
                Select Case udtStyle.ULength
                    Case 0, 1, 4
                        ' For these tunic lengths the facing runs down to -FinLength. Other
                        ' lengths stop at RaiseWaist, which is a positive offset here.
                        FrontFinLength = -udtSetting.FinLength
                    Case Else
                        FrontFinLength = udtSetting.RaiseWaist
                End Select
                BackFinLength = FrontFinLength
            Case 5 'skirt
                FrontFinLength = -(udtSetting.HipDepth / 2#)
                BackFinLength = -(udtSetting.HipDepth / 2#)
            ' For garment types 3 and 16, necklines 30 and 43 put only the front at RaiseWaist;
            ' the back always takes -FinLength.
            Case 3, 16
                Select Case udtStyle.FNeckline
                    Case 30, 43
                        FrontFinLength = udtSetting.RaiseWaist
                    Case Else
                        FrontFinLength = -udtSetting.FinLength
                End Select
                BackFinLength = -udtSetting.FinLength
            Case Else
                ' Every other garment type takes both lengths from the hemline module; the three
                ' trailing zeros are passed as they stand.
                Call modSheathHemlineShapes.GetSkirtFinLength(FrontFinLength, BackFinLength, 0, 0, 0)
        End Select

        ' Extensions are computed before CalcNeckline and before any edge is drawn, because
        ' FExtension positions the closure-side ends of the edges.
        Call GetFacingExtensions(FExtension, BExtension)
        Call modNecklineCalculations.CalcNeckline()

        Call modNecklineCalculations.CalcNeckShoulderPoints(BustAdj)
        ' Style overrides are applied after the neck and shoulder points are calculated. Cropped
        ' styles pull both facings up to Y 0. Peplums of the listed flared kinds move only the
        ' front to RaiseWaist, while the straight kinds keep the computed value.
        Select Case udtStyleText.UStyle
            Case "Cropped", "Crop Top"
                FrontFinLength = 0
                BackFinLength = 0
            Case "Peplum"
                Select Case udtStyleText.PeplumStyle
                    Case "Straight", "Gathered", "Graduated", "Pleated"
                        FrontFinLength = FrontFinLength
                    Case "Petal", "Circle", "Split", "Handkerchief", "Waistband"
                        FrontFinLength = udtSetting.RaiseWaist
                End Select
        End Select

        ' "Yoked with Placket" draws no front facing at all, but still goes on to the back facing
        ' and the separation steps below.
        Select Case udtStyleText.UStyle
            Case "Yoked with Placket"
            Case Else
                '****FRONT****
                Select Case udtStyle.FNeckline
                    ' Neckline 60 draws a complete front and back facing and returns, so the back
                    ' selection and the piece separation further down never run for it. Every
                    ' length is reduced by the centre front or centre back extension setting.
                    Case 60
                        Call modNecklineShapesFront.DrawFrontNeckline(BustAdj, 0, FrontFinLength - udtSetting.CfExtension, modLayerConstants.NECKLINE_FRONT_LAYER, colFacingFront)
                        Call DrawCenterFrontFacing(FrontFinLength - udtSetting.CfExtension, FExtension)
                        Call DrawFacingFrontShoulderLine(CfNeckPt)
                        ' Takes the place of DrawLowerOutsideEdge for this neckline. It relies on
                        ' the FShoulderPt that the shoulder line call just before it sets.
                        Call TunicNecklineFrontFacing()
                        If udtSetting.SeamAll > 0 Then
                            Call modMarkings.AddSeams(modLayerConstants.NECKLINE_FRONT_LAYER, colFacingFront, True)
                        End If
                        'back
                        Call modNecklineShapesBack.DrawBackNeckline(BackFinLength - udtSetting.CbExtension, modLayerConstants.NECKLINE_BACK_LAYER, colFacingBack)
                        Call modNeckineBackFacings.DrawCenterBackFacing(BackFinLength - udtSetting.CbExtension, BExtension)
                        Call modNeckineBackFacings.DrawFacingBackShoulderLine()
                        Call modNeckineBackFacings.DrawBackUpperOutsideEdge(CbNeckPt, BackFinLength - udtSetting.CbExtension)
                        Call modNeckineBackFacings.DrawBackLowerOutsideEdge(CbNeckPt, BackFinLength - udtSetting.CbExtension)
                        If udtSetting.SeamAll > 0 Then
                            Call modMarkings.AddSeams(modLayerConstants.NECKLINE_BACK_LAYER, colFacingBack, True)
                        End If
                        Exit Sub
                    ' Shawl and collar necklines hand the whole facing, back included, to their
                    ' own routines and return at once.
                    Case 35
                        Call modShawlCollars.SallyNecklineFacing()
                        Exit Sub
                    Case 34, 42 'collars
                        Call modShawlCollars.ShelleyNecklineFacing()
                        Exit Sub
                    ' The pleated neckline draws its own two arcs instead of the standard curve,
                    ' then falls through to the common edges.
                    Case 24
                        Call PleatedFrontNeckFacing()
                    Case Else
                        Call modNecklineShapesFront.DrawFrontNeckline(BustAdj, 0, FrontFinLength - udtSetting.CfExtension, modLayerConstants.NECKLINE_FRONT_LAYER, colFacingFront)
                End Select
                ' Common edge sequence. The shoulder line must come before the lower edge, because
                ' it sets FShoulderPt, which the lower edge reads.
                Call DrawCenterFrontFacing(FrontFinLength - udtSetting.CfExtension, FExtension)
                Call DrawFacingFrontShoulderLine(CfNeckPt)
                Call DrawLowerOutsideEdge(CfNeckPt, FrontFinLength - udtSetting.CfExtension)

                ' Seam allowances are added only after every outline on the front layer exists, so
                ' they cover the whole piece.
                If udtSetting.SeamAll > 0 Then
                    Call modMarkings.AddSeams(modLayerConstants.NECKLINE_FRONT_LAYER, colFacingFront, True)
                End If
                Select Case udtStyleText.UStyle
                    ' This style also gets a separate right front facing on the lining side-front
                    ' layer, drawn after the front seams are in place.
                    Case "Stepped Inset Panel"
                        Call DrawSteppedInsetPanelFrontFacing(FrontFinLength)
                End Select
        End Select

        '**** BACK ****

        Select Case udtStyle.BNeckline
            ' Back necklines 19 and 46, and the kimono and square-hem styles below, get no back
            ' facing from this path.
            Case 19, 46
            Case Else
                Select Case udtStyleText.UStyle
                    Case "Kimono Yoke with Pleats", "Oversized Kimono", "Square Hemline Top"
                    Case Else
                        'call small back neckline shape
                        Call modNeckineBackFacings.BackNecklineFacings()
                End Select
        End Select
        ' For garment type 14, everything is selected and zoomed so that the drawing's extent can
        ' be read. Both facing layers are then passed a point 25 units right of that extent.
        ' dpP0.Y is reset to 0 before the second call so that both calls get the same point.
        Select Case giGarmentType
            Case 14
                bSuccess = gActiveCAD.SelectAll
                If bSuccess = True Then
                    Call gActiveCAD.ZoomSelectedTool()
                    Call modFunctionCalls.GetCurrentZoomBP(dpP1, MaxZoom)
                    dpP0.X = MaxZoom.X + 25
                    dpP0.Y = 0
                    Call modMarkings.SeparatePieces(modLayerConstants.NECKLINE_FRONT_LAYER, dpP0)
                    dpP0.Y = 0
                    Call modMarkings.SeparatePieces(modLayerConstants.NECKLINE_BACK_LAYER, dpP0)
                End If
            Case Else
                ' Hem shapes 7 and 9 pass the point (-3, 0) to SeparatePieces for the back layer.
                If (udtStyle.HemShape = 7) Or (udtStyle.HemShape = 9) Then
                    dpP0.X = -3
                    dpP0.Y = 0
                    Call modMarkings.SeparatePieces(modLayerConstants.NECKLINE_BACK_LAYER, dpP0)
                End If
        End Select

        ' Combo facings repeat the same back-layer call. With hem shape 7 or 9 as well,
        ' SeparatePieces runs twice for that layer.
        If gbComboFacing = True Then
            dpP0.X = -3
            dpP0.Y = 0
            Call modMarkings.SeparatePieces(modLayerConstants.NECKLINE_BACK_LAYER, dpP0)
        End If
	End Sub
	
	''' <summary>
	''' Replaces the neckline curve with two arcs that meet at dpP2. One arc ends at the front neck
	''' point, the other at the centre front neck point. With FNeckWidth 0, FNeckHeight 0 and a
	''' centre front neck Y of 10, dpP2 sits 0.6875 right of the neck point at Y 10.8125.
	''' </summary>
	Friend Sub PleatedFrontNeckFacing()

        gActiveCAD.SetLayer(-1, modLayerConstants.NECKLINE_FRONT_LAYER)
        gActiveCAD.SetColor(-1, colFacingFront)
        ' Refetches the centre front neck point into the module field so this routine does not
        ' depend on which entry routine called it.
        Call modNecklineCalculations.GetCfNeckPoint(CfNeckPt)
        dpP1.X = gdpFNeckPt.X + 0.25
        dpP1.Y = CfNeckPt.Y + 1.75
        dpP2.X = gdpFNeckPt.X + 0.6875 + udtSetting.FNeckWidth
        dpP2.Y = CfNeckPt.Y + 0.8125 + udtSetting.FNeckHeight
        Call modFunctionCalls.AddArcBP(dpP2, dpP1, gdpFNeckPt)

        dpP1.X = -0.25
        dpP1.Y = CfNeckPt.Y
        dpP2.X = gdpFNeckPt.X + 0.6875 + udtSetting.FNeckWidth
        dpP2.Y = CfNeckPt.Y + 0.8125 + udtSetting.FNeckHeight
        Call modFunctionCalls.AddArcBP(CfNeckPt, dpP1, dpP2)

    End Sub
	
	''' <summary>
	''' Shirt entry point. It runs CalcNeckline before the extensions and skips
	''' CalcNeckShoulderPoints, unlike the sheath path. Garment types other than 2, 3, 4, 5 and 7
	''' keep the finish lengths from the last run.
	''' </summary>
	Friend Sub ShirtNecklineFacings()

		Call modNecklineCalculations.CalcNeckline()
		Call GetFacingExtensions(FExtension, BExtension)
		Call modNecklineCalculations.GetCfNeckPoint(CfNeckPt)
		Call modNecklineCalculations.GetCbNeckPoint(CbNeckPt)
		Call modDartCalculations.GetHemAllowance(HemAllowance)

		Select Case giGarmentType
			Case 2, 3, 4, 7
				FrontFinLength = -udtSetting.FinLength
				BackFinLength = -udtSetting.FinLength
			Case 5
				FrontFinLength = -(udtSetting.HipDepth / 2#)
				BackFinLength = -(udtSetting.HipDepth / 2#)
		End Select
		' Shirts get no bust adjustment, so DrawFrontNeckline and the lower-edge heights see a
		' zero offset.
		BustAdj = 0
		'****FRONT****
		Select Case udtStyle.FNeckline
			Case 35
				Call modShawlCollars.SallyNecklineFacing()
				Exit Sub
			Case 34, 42 'collars
				Call modShawlCollars.ShelleyNecklineFacing()
				Exit Sub
			Case 24
				Call PleatedFrontNeckFacing()
			Case Else
				Call modNecklineShapesFront.DrawFrontNeckline(BustAdj, 0, FrontFinLength - udtSetting.CfExtension, modLayerConstants.NECKLINE_FRONT_LAYER, colFacingFront)
		End Select
		' Order matters: the shoulder line sets FShoulderPt before the lower edge reads it.
		Call DrawCenterFrontFacing(FrontFinLength - udtSetting.CfExtension, FExtension)
		Call DrawFacingFrontShoulderLine(CfNeckPt)
		Call DrawLowerOutsideEdge(CfNeckPt, FrontFinLength - udtSetting.CfExtension)
		'***pattern markings added****
		If udtSetting.SeamAll > 0 Then
			Call modMarkings.AddSeams(modLayerConstants.NECKLINE_FRONT_LAYER, colFacingFront, True)
		End If
		'****back neckline
		Select Case udtStyle.BNeckline
			Case 19, 46
			Case Else
				Select Case udtStyleText.UStyle
					Case "Kimono Yoke with Pleats", "Oversized Kimono", "Square Hemline Top"
					Case Else
						Call modNeckineBackFacings.BackNecklineFacings()
				End Select
		End Select
	End Sub
	
	''' <summary>
	''' No-dart entry point. It sets the finish lengths before CalcNeckline; the other two entry
	''' routines do it after.
	''' </summary>
	Friend Sub NoDartNecklineFacings()
		Call modNecklineCalculations.GetCfNeckPoint(CfNeckPt)
		Call modNecklineCalculations.GetCbNeckPoint(CbNeckPt)
		Select Case giGarmentType
			Case 5
				FrontFinLength = -(udtSetting.HipDepth / 2#)
				BackFinLength = -(udtSetting.HipDepth / 2#)
				HemAllowance = udtSetting.SeamAll
			Case Else
				Select Case udtStyleText.UStyle
					' A capelet sets only the front length, as two thirds of the centre front
					' measurement less 2. For Cf 15 that is 15/3*2 - 2 = 8. BackFinLength keeps
					' its previous value.
					Case "Capelet"
						FrontFinLength = (udtMeas.Cf / 3#) * 2 - 2
					Case "Tie Front"
						' A tie front stops the front facing 2 units below the origin, while the
						' back goes to the full finish length.
						FrontFinLength = -2
						BackFinLength = -udtSetting.FinLength
					Case Else
						FrontFinLength = -udtSetting.FinLength
						BackFinLength = -udtSetting.FinLength
				End Select
		End Select
		Call modNecklineCalculations.CalcNeckline()
		Call GetFacingExtensions(FExtension, BExtension)
		Call modDartCalculations.GetHemAllowance(HemAllowance)
		' Train style 1 overrides whatever GetHemAllowance returned with the plain seam allowance.
		If udtStyle.TrainStyle = 1 Then
			HemAllowance = udtSetting.SeamAll
		End If
		BustAdj = 0
		'****FRONT****
		Select Case udtStyle.FNeckline
			Case 35
				Call modShawlCollars.SallyNecklineFacing()
				Exit Sub
			Case 34, 42 'collars
				Call modShawlCollars.ShelleyNecklineFacing()
				Exit Sub
			Case 24
				Call PleatedFrontNeckFacing()
			Case Else
				Call modNecklineShapesFront.DrawFrontNeckline(BustAdj, 0, FrontFinLength - udtSetting.CfExtension, modLayerConstants.NECKLINE_FRONT_LAYER, colFacingFront)
		End Select
		Call DrawCenterFrontFacing(FrontFinLength - udtSetting.CfExtension, FExtension)
		Call DrawFacingFrontShoulderLine(CfNeckPt)
		Call DrawLowerOutsideEdge(CfNeckPt, FrontFinLength - udtSetting.CfExtension)

		'***pattern markings added****
		If udtStyleText.UStyle <> "Tie Front" Then
			If udtSetting.SeamAll > 0 Then
				Call modMarkings.AddSeams(modLayerConstants.NECKLINE_FRONT_LAYER, colFacingFront, True)
			End If
		End If
		'****back neckline
		Select Case udtStyle.BNeckline
			Case 19, 46
			Case Else
				Select Case udtStyleText.UStyle
					Case "Kimono Yoke with Pleats", "Oversized Kimono", "Square Hemline Top"
					Case Else
						Call modNeckineBackFacings.BackNecklineFacings()
				End Select
		End Select
		' Same back-layer call as the sheath path for combo facings; no hem-shape check is made
		' here.
		If gbComboFacing = True Then
            dpP0.X = -3
            dpP0.Y = 0
            Call modMarkings.SeparatePieces(modLayerConstants.NECKLINE_BACK_LAYER, dpP0)
        End If
    End Sub
	
	''' <summary>
	''' Draws the shoulder part of the facing and then always chains to DrawUpperOutsideEdge.
	''' FShoulderPt lies FacingWidth along the line from the neck point toward the shoulder point.
	''' For combo facings it lies the full gdFShLth along that line instead.
	''' </summary>
	Friend Sub DrawFacingFrontShoulderLine(ByVal CfNeckPt As modStructures.Point2d)
		'****draws shoulder line
		gActiveCAD.SetLayer(-1, modLayerConstants.NECKLINE_FRONT_LAYER)
		gActiveCAD.SetColor(-1, colFacingFront)

        Select Case udtStyle.FNeckline
            ' Pleated necklines 22 and 23 draw no shoulder line here; their upper edges start from
            ' the armscye or shoulder point instead.
            Case 22, 23 ' pleated from armsye & pleated from shoulder
            Case Else
                If gbComboFacing = False Then
                    Call modCalculations.Locate(gdpFNeckPt, gdpFShldPt, udtSetting.FacingWidth, FShoulderPt)
                Else
                    Call modCalculations.Locate(gdpFNeckPt, gdpFShldPt, gdFShLth, FShoulderPt)
                End If
                Call modFunctionCalls.AddLineBP(gdpFNeckPt, FShoulderPt)
        End Select
        Call DrawUpperOutsideEdge(CfNeckPt)

    End Sub
	
	''' <summary>
	''' Draws the facing's outer edge from FShoulderPt down to the facing depth below the centre
	''' front neck. CfNeckPt is passed by value, so the overrides below change only the local copy.
	''' </summary>
	Friend Sub DrawUpperOutsideEdge(ByVal CfNeckPt As modStructures.Point2d)
		Dim TempPt As modStructures.Point2d
		gActiveCAD.SetLayer(-1, modLayerConstants.NECKLINE_FRONT_LAYER)
		gActiveCAD.SetColor(-1, colFacingFront)
		' Combo facings take their outer edge from the armhole facing routines, chosen by armhole
		' type, and skip every neckline case below.
		If gbComboFacing = True Then
			Select Case udtStyle.ArmholeType
				Case 11
					Call modArmholeFacings.ComboHalterArmholeFacingFront(modLayerConstants.NECKLINE_FRONT_LAYER, colFacingFront)
				Case 10
					Call modArmholeFacings.ComboSheathSquareArmholeFacingFront(modLayerConstants.NECKLINE_FRONT_LAYER, colFacingFront)
				Case Else
					Call modArmholeFacings.ComboSheathArmholeFacingFront(modLayerConstants.NECKLINE_FRONT_LAYER, colFacingFront)
			End Select
		Else
			Select Case udtStyle.FNeckline
				Case 44, 45, 46, 50, 51, 52, 56, 59 'jeweled neckline,wide jeweled neckline,halter neckline,wide deep keyhole,deep jewel,jewel v,oval neckline with extension on back,square neckline with open back,v neckline with open back
					' For these necklines the reference becomes the centre front waist point, so
					' every "CfNeckPt.Y - fFacingWidth" height below is measured from the waist
					' point. The later empty cases keep the neck point.
					CfNeckPt.X = gdpCfWaistPt.X
					CfNeckPt.Y = gdpCfWaistPt.Y
				Case 47 'ANY PLEATED FRONT NECKS
				Case 48
				Case 49
				Case 53
				Case 54
				Case 55
			End Select
			Dim fFacingWidth As Double
			Select Case udtStyle.FNeckline
				Case 54
					' Neckline 54 uses a double-width facing; with FacingWidth 2 every depth and
					' inner X below becomes 4.
					fFacingWidth = (udtSetting.FacingWidth * 2)
				Case Else
					fFacingWidth = udtSetting.FacingWidth
			End Select
			' Jeans with zipper type 3 draw a single arc from the shoulder to the inner corner and
			' return before any neckline case runs.
			If udtStyleText.UStyle = "Jeans" And udtSetting.ZipperType = 3 Then
				dpP0.X = -fFacingWidth
				dpP0.Y = CfNeckPt.Y - fFacingWidth
				dpP1.X = -(udtSetting.FacingWidth + 0.25)
				dpP1.Y = CfNeckPt.Y - fFacingWidth
				Call modFunctionCalls.AddArcBP(FShoulderPt, dpP1, dpP0)
				Exit Sub
			End If
			Select Case udtStyle.FNeckline
				' A straight line runs from the inner corner (-width, neck Y - width) to the
				' shoulder point.
				Case 11, 12, 34, 42
					dpP0.X = -fFacingWidth
					dpP0.Y = CfNeckPt.Y - fFacingWidth
					Call modFunctionCalls.AddLineBP(dpP0, FShoulderPt)
				Case 1, 24, 25, 31
					' Button closures 3, 4 and 17 end the curve at the inner corner. Others end it
					' at FExtension, with the curve's second point 0.25 short of that end.
					Select Case udtStyle.UClosure
						Case 3, 4, 17
							dpP0.X = -fFacingWidth
							dpP0.Y = CfNeckPt.Y - fFacingWidth
							dpP1.X = -(udtSetting.FacingWidth + 0.25)
							dpP1.Y = CfNeckPt.Y - fFacingWidth
							Call modFunctionCalls.AddArcBP(FShoulderPt, dpP1, dpP0)
						Case Else
                            If giGarmentType = 4 Then
                                ' Garment type 4 with lining 2 is treated like a buttoned closure
                                ' and ends at the inner corner.
                                If udtStyle.Lining = 2 Then
                                    dpP0.X = -fFacingWidth
                                    dpP0.Y = CfNeckPt.Y - fFacingWidth
                                    dpP1.X = -(udtSetting.FacingWidth + 0.25)
                                    dpP1.Y = CfNeckPt.Y - fFacingWidth
                                    Call modFunctionCalls.AddArcBP(FShoulderPt, dpP1, dpP0)
                                Else
                                    dpP0.X = FExtension
                                    dpP0.Y = CfNeckPt.Y - fFacingWidth
                                    dpP1.X = dpP0.X - 0.25
                                    dpP1.Y = CfNeckPt.Y - fFacingWidth
                                    Call modFunctionCalls.AddArcBP(FShoulderPt, dpP1, dpP0)
                                End If
                            Else
                                dpP0.X = FExtension
                                dpP0.Y = CfNeckPt.Y - fFacingWidth
                                dpP1.X = dpP0.X - 0.25
                                dpP1.Y = CfNeckPt.Y - fFacingWidth
                                Call modFunctionCalls.AddArcBP(FShoulderPt, dpP1, dpP0)
                            End If
                    End Select
				Case 13
					dpP1.X = 0
					dpP1.Y = 0
					Call modFunctionCalls.AddLineBP(FShoulderPt, dpP1)
				' A straight diagonal runs from the shoulder point to the inner corner.
				Case 3, 16, 19, 28, 40, 57
					dpP1.X = -fFacingWidth
					dpP1.Y = CfNeckPt.Y - fFacingWidth
					Call modFunctionCalls.AddLineBP(FShoulderPt, dpP1)
				' These necklines drop vertically from the shoulder point to the facing depth and
				' draw no horizontal line here.
				Case 44, 49, 50, 51, 52, 56, 58
					dpP1.X = FShoulderPt.X
					dpP1.Y = CfNeckPt.Y - fFacingWidth
					Call modFunctionCalls.AddLineBP(FShoulderPt, dpP1)
				' TempPt is found by LocatePtArc at 0.25 on the arc through dpP2, dpP1 and dpP0;
				' if that lands above dpP2, the call is repeated with -0.25. LinePt then turns it
				' by -gdRAngle, and Locate puts it FacingWidth from dpP2 along that direction.
				' That point is joined to the shoulder, and an arc carries on to the inner corner.
				Case 2, 27, 41, 46, 47
					Select Case udtStyle.UClosure
						Case 3, 4, 17
							dpP0.X = 0
							dpP0.Y = CfNeckPt.Y
							dpP1.X = -0.25
							dpP1.Y = CfNeckPt.Y
							dpP2.X = gdpFNeckPt.X + 0.6875
							dpP2.Y = CfNeckPt.Y + 1.8125
							Call modFunctionCalls.LocatePtArc(dpP2, dpP1, dpP0, 0.25, TempPt)
							If TempPt.Y > dpP2.Y Then
								Call modFunctionCalls.LocatePtArc(dpP2, dpP1, dpP0, -0.25, TempPt)
							End If
							Call modCalculations.LinePt(dpP2, TempPt, 0.25, -gdRAngle, TempPt)
							Call modCalculations.Locate(dpP2, TempPt, udtSetting.FacingWidth, TempPt)
							Call modFunctionCalls.AddLineBP(TempPt, FShoulderPt)
							dpP0.X = -fFacingWidth
							dpP0.Y = CfNeckPt.Y - fFacingWidth
							dpP1.X = TempPt.X + 0.05
							dpP1.Y = TempPt.Y - 0.25
							Call modFunctionCalls.AddArcBP(TempPt, dpP1, dpP0)
						Case 2
							' The zipper closure repeats the construction; garment type 4 ends at
							' the inner corner, all other types at FExtension.
							Select Case giGarmentType
								Case 4
									'zipped closure
									dpP0.X = 0
									dpP0.Y = CfNeckPt.Y
									dpP1.X = -0.25
									dpP1.Y = CfNeckPt.Y
									dpP2.X = gdpFNeckPt.X + 0.6875
									dpP2.Y = CfNeckPt.Y + 1.8125
									Call modFunctionCalls.LocatePtArc(dpP2, dpP1, dpP0, 0.25, TempPt)
									If TempPt.Y > dpP2.Y Then
										Call modFunctionCalls.LocatePtArc(dpP2, dpP1, dpP0, -0.25, TempPt)
									End If
									Call modCalculations.LinePt(dpP2, TempPt, 0.25, -gdRAngle, TempPt)
									Call modCalculations.Locate(dpP2, TempPt, udtSetting.FacingWidth, TempPt)
									Call modFunctionCalls.AddLineBP(TempPt, FShoulderPt)
									dpP0.X = -fFacingWidth
									dpP0.Y = CfNeckPt.Y - fFacingWidth
									dpP1.X = TempPt.X + 0.05
									dpP1.Y = TempPt.Y - 0.25
									Call modFunctionCalls.AddArcBP(TempPt, dpP1, dpP0)
								Case Else
									dpP0.X = 0
									dpP0.Y = CfNeckPt.Y
									dpP1.X = -0.25
									dpP1.Y = CfNeckPt.Y
									dpP2.X = gdpFNeckPt.X + 0.6875
									dpP2.Y = CfNeckPt.Y + 1.8125
									Call modFunctionCalls.LocatePtArc(dpP2, dpP1, dpP0, 0.25, TempPt)
									If TempPt.Y > dpP2.Y Then
										Call modFunctionCalls.LocatePtArc(dpP2, dpP1, dpP0, -0.25, TempPt)
									End If
									Call modCalculations.LinePt(dpP2, TempPt, 0.25, -gdRAngle, TempPt)
									Call modCalculations.Locate(dpP2, TempPt, udtSetting.FacingWidth, TempPt)
									Call modFunctionCalls.AddLineBP(TempPt, FShoulderPt)
									dpP0.X = FExtension
									dpP0.Y = CfNeckPt.Y - fFacingWidth
									dpP1.X = dpP0.X - 0.25
									dpP1.Y = CfNeckPt.Y - fFacingWidth
									Call modFunctionCalls.AddArcBP(TempPt, dpP1, dpP0)
							End Select
						Case 0, 6
							dpP0.X = 0
							dpP0.Y = CfNeckPt.Y
							dpP1.X = -0.25
							dpP1.Y = CfNeckPt.Y
							dpP2.X = gdpFNeckPt.X + 0.6875
							dpP2.Y = CfNeckPt.Y + 1.8125
							Call modFunctionCalls.LocatePtArc(dpP2, dpP1, dpP0, 0.25, TempPt)
							If TempPt.Y > dpP2.Y Then
								Call modFunctionCalls.LocatePtArc(dpP2, dpP1, dpP0, -0.25, TempPt)
							End If
							Call modCalculations.LinePt(dpP2, TempPt, 0.25, -gdRAngle, TempPt)
							Call modCalculations.Locate(dpP2, TempPt, udtSetting.FacingWidth, TempPt)
							Call modFunctionCalls.AddLineBP(TempPt, FShoulderPt)
							dpP0.X = FExtension
							dpP0.Y = CfNeckPt.Y - fFacingWidth
							dpP1.X = dpP0.X - 0.25
							dpP1.Y = CfNeckPt.Y - fFacingWidth
							Call modFunctionCalls.AddArcBP(TempPt, dpP1, dpP0)
						' Closures 1 and 5 draw no upper edge for these necklines.
						Case 1
						Case 5
					End Select
				Case 54
					'JEWELED
					dpP0.X = -(fFacingWidth)
					dpP0.Y = CfNeckPt.Y - fFacingWidth
					Call modFunctionCalls.AddLineBP(dpP0, FShoulderPt)
				' A vertical line drops from the shoulder point to the facing depth, then a
				' horizontal line runs across to the inner corner.
				Case 6, 26, 48, 53
					dpP0.X = FShoulderPt.X
					dpP0.Y = CfNeckPt.Y - fFacingWidth
					Call modFunctionCalls.AddLineBP(dpP0, FShoulderPt)
					dpP0.X = FShoulderPt.X
					dpP0.Y = CfNeckPt.Y - fFacingWidth
					dpP1.X = -fFacingWidth
					dpP1.Y = CfNeckPt.Y - fFacingWidth
					Call modFunctionCalls.AddLineBP(dpP0, dpP1)
				Case 5, 55, 59
					' SQUARE
					Dim AngLineEnd As modStructures.Point2d
					' The square neckline's angled edge starts 0.5 right of the neck point, moved
					' in by the facing width, and 1 above the centre front neck. With neck X 3,
					' width 2 and neck Y 10, it starts at (1.5, 11).
					AngLineEnd.X = gdpFNeckPt.X + 0.5 - fFacingWidth
					AngLineEnd.Y = CfNeckPt.Y + 1
					Call modFunctionCalls.AddLineBP(AngLineEnd, FShoulderPt)
					dpP0.X = -fFacingWidth
					dpP0.Y = CfNeckPt.Y - fFacingWidth
					dpP1.X = AngLineEnd.X + 0.05
					dpP1.Y = AngLineEnd.Y - 0.25
					Call modFunctionCalls.AddArcBP(AngLineEnd, dpP1, dpP0)
				Case 4, 17
					dpP0.X = -fFacingWidth
					dpP0.Y = CfNeckPt.Y - fFacingWidth
					Call modFunctionCalls.AddLineBP(dpP0, FShoulderPt)
				Case 7, 15
					dpP1.X = -fFacingWidth
					dpP1.Y = CfNeckPt.Y - fFacingWidth
					Call modFunctionCalls.AddLineBP(FShoulderPt, dpP1)
				' A single arc runs from the shoulder to the inner corner; its second point sits
				' 0.25 below the shoulder point.
				Case 30, 43
					dpP0.X = -fFacingWidth
					dpP0.Y = CfNeckPt.Y - fFacingWidth
					dpP1.X = FShoulderPt.X
					dpP1.Y = FShoulderPt.Y - 0.25
					Call modFunctionCalls.AddArcBP(FShoulderPt, dpP1, dpP0)
				Case 22
					'pleat from armscythe
					dpP0.X = gdpFArmscyeInt.X
					dpP0.Y = CfNeckPt.Y - fFacingWidth
					Call modFunctionCalls.AddLineBP(gdpFArmscyeInt, dpP0)
					dpP1.X = -fFacingWidth
					dpP1.Y = CfNeckPt.Y - fFacingWidth
					Call modFunctionCalls.AddLineBP(dpP0, dpP1)
				Case 23
					'PLEAT FROM SHOULDER SEAM
					dpP0.X = gdpFShldPt.X + 1
					dpP0.Y = CfNeckPt.Y - fFacingWidth
					Call modFunctionCalls.AddLineBP(gdpFShldPt, dpP0)
					dpP1.X = -fFacingWidth
					dpP1.Y = CfNeckPt.Y - fFacingWidth
					Call modFunctionCalls.AddLineBP(dpP0, dpP1)
				Case 9, 10, 18, 45
					dpP0.X = FShoulderPt.X
					dpP0.Y = CfNeckPt.Y - fFacingWidth
					Call modFunctionCalls.AddLineBP(FShoulderPt, dpP0)
					dpP1.X = -fFacingWidth
					dpP1.Y = CfNeckPt.Y - fFacingWidth
					Call modFunctionCalls.AddLineBP(dpP0, dpP1)
			End Select
		End If
	End Sub
	
	''' <summary>
	''' Draws the lower and side edges of the front facing, then any zipper hem shape. Both
	''' parameters are passed by value. FrontFinLength here shadows the module field and arrives
	''' already reduced by the centre front extension.
	''' </summary>
	Friend Sub DrawLowerOutsideEdge(ByVal CfNeckPt As modStructures.Point2d, ByVal FrontFinLength As Double)
		gActiveCAD.SetLayer(-1, modLayerConstants.NECKLINE_FRONT_LAYER)
		gActiveCAD.SetColor(-1, colFacingFront)
		Call modDartCalculations.GetHip(FHip, BHip)
		Select Case udtStyle.FNeckline
			' Same waist-point override as the upper edge, so both routines measure their
			' horizontal lines from the same height.
			Case 44, 45, 46, 50, 51, 52, 56, 59 'jeweled neckline,wide jeweled neckline,halter neckline,wide deep keyhole,deep jewel,jewel v,oval neckline with extension on back,square neckline with open back,v neckline with open back
				CfNeckPt.X = gdpCfWaistPt.X
				CfNeckPt.Y = gdpCfWaistPt.Y
			Case 47 'ANY PLEATED FRONT NECKS
			Case 48
			Case 49
			Case 53
			Case 54
			Case 55
		End Select
		Dim fFacingWidth As Double
		Select Case udtStyle.FNeckline
			Case 54
				fFacingWidth = (udtSetting.FacingWidth * 2)
			Case Else
				fFacingWidth = udtSetting.FacingWidth
		End Select
		Select Case udtStyle.NeckFinish
			' Neck finish 100 makes a fixed box 6 units deeper than the facing, whatever the
			' finish length. With neck Y 10 and width 2, the bottom is at Y 2. A bottom seam
			' marking is added only when there is no closure (UClosure 0).
			Case 100
				CfHem.X = 0
				CfHem.Y = CfNeckPt.Y - fFacingWidth - 6
				dpP0.X = -fFacingWidth
				dpP0.Y = CfHem.Y
				Call modFunctionCalls.AddLineBP(CfHem, dpP0)
				dpP0.X = -fFacingWidth
				dpP0.Y = CfHem.Y
				dpP1.X = -fFacingWidth
				dpP1.Y = CfNeckPt.Y - fFacingWidth
				Call modFunctionCalls.AddLineBP(dpP0, dpP1)
				dpP0.X = CfHem.X
				dpP0.Y = CfHem.Y + 1
				dpP1.X = -0.25
				dpP1.Y = CfNeckPt.Y + udtSetting.SeamAll
				Call modMarkings.DrawMarkings(dpP0, dpP1)
				If udtSetting.SeamAll > 0 Then
					If udtStyle.UClosure = 0 Then
						dpP0.X = CfHem.X
						dpP0.Y = CfHem.Y - udtSetting.SeamAll
						Call modMarkings.DrawMarkings(CfHem, dpP0)
					End If
				End If
			Case Else
				Select Case udtStyle.UClosure
					Case 10
						' Closure 10 is drawn only for garment types 2, 3, 4, 5 and 7; other types
						' get no lower edge.
						Select Case giGarmentType
							Case 2, 4, 7
								Select Case udtStyleText.UStyle
									Case "Peplum" 'flared
										dpP0.X = 0
										dpP0.Y = FrontFinLength
										dpP1.X = -fFacingWidth
										dpP1.Y = FrontFinLength
										Call modFunctionCalls.AddLineBP(dpP0, dpP1)
										dpP0.X = FExtension - 3
										dpP0.Y = CfNeckPt.Y
										If gbComboFacing = False Then
											Call modFunctionCalls.AddLineBP(FShoulderPt, dpP0)
										End If
										dpP1.X = -fFacingWidth
										dpP1.Y = FrontFinLength
										Call modFunctionCalls.AddLineBP(dpP0, dpP1)
									Case Else
										' The non-peplum branch takes the hem down by
										' FrontHemDepth at the extension and runs a slanted hem
										' out to the negated hip width at the finish length.
										CfHem.X = -FExtension
										CfHem.Y = FrontFinLength - udtSetting.FrontHemDepth
										FSideHem.X = -FHip
										FSideHem.Y = FrontFinLength
										Call modFunctionCalls.AddLineBP(CfHem, FSideHem)
										dpP0.X = FExtension - 3
										dpP0.Y = 0
										If gbComboFacing = False Then
											Call modFunctionCalls.AddLineBP(FShoulderPt, dpP0)
										End If
										dpP1.X = -(FExtension + 1)
										dpP1.Y = FrontFinLength
										Call modFunctionCalls.AddLineBP(dpP0, dpP1)
										dpP0.X = FSideHem.X
										dpP0.Y = FrontFinLength + 3

										Call modFunctionCalls.AddLineBP(FSideHem, dpP0)
										dpP1.X = -(FExtension + 1)
										dpP1.Y = FrontFinLength
										Call modFunctionCalls.AddLineBP(dpP0, dpP1)
										dpP0.X = FExtension
										dpP0.Y = 0
										Call modFunctionCalls.AddLineBP(dpP0, CfHem)
								End Select
							Case 3, 5
								Select Case udtStyle.ULength
									Case 4
										dpP0.X = 0
										dpP0.Y = FrontFinLength
										dpP1.X = -fFacingWidth
										dpP1.Y = FrontFinLength
										Call modFunctionCalls.AddLineBP(dpP0, dpP1)
										dpP0.X = FExtension - 3
										dpP0.Y = 0
										If gbComboFacing = False Then
											Call modFunctionCalls.AddLineBP(FShoulderPt, dpP0)
										End If
										dpP1.X = -fFacingWidth
										dpP1.Y = FrontFinLength
										Call modFunctionCalls.AddLineBP(dpP0, dpP1)
									Case Else
										dpP0.X = 0
										dpP0.Y = FrontFinLength
										dpP1.X = -fFacingWidth
										dpP1.Y = FrontFinLength
										Call modFunctionCalls.AddLineBP(dpP0, dpP1)
										' For other lengths the diagonal starts FNeckDepth below
										' the centre front neck, not at Y 0.
										dpP0.X = FExtension - 3
										dpP0.Y = CfNeckPt.Y - udtSetting.FNeckDepth
										If gbComboFacing = False Then
											Call modFunctionCalls.AddLineBP(FShoulderPt, dpP0)
										End If
										dpP1.X = -fFacingWidth
										dpP1.Y = FrontFinLength
										Call modFunctionCalls.AddLineBP(dpP0, dpP1)
								End Select
						End Select
					Case 2
						' Jeans with zipper type 3 draw the side and bottom and return, which also
						' skips the zipper hem shapes at the end of this routine.
						If udtStyleText.UStyle = "Jeans" And udtSetting.ZipperType = 3 Then
							dpP0.X = -fFacingWidth
							dpP0.Y = CfNeckPt.Y - fFacingWidth
							dpP1.X = -fFacingWidth
							dpP1.Y = FrontFinLength
							Call modFunctionCalls.AddLineBP(dpP0, dpP1)
							dpP0.X = FExtension
							dpP0.Y = FrontFinLength
							dpP1.X = -fFacingWidth
							dpP1.Y = FrontFinLength
							Call modFunctionCalls.AddLineBP(dpP0, dpP1)
							Exit Sub
						End If
						Select Case udtStyle.FNeckline
							Case 3, 5, 6, 16, 17, 22, 23, 26, 28, 48, 53, 54, 55, 57, 59
								' Collar style 33 and garment type 4 carry the side down to the
								' finish length. Otherwise the facing stops at facing depth with a
								' single horizontal line.
								Select Case udtStyle.CollarStyle
									Case 33
										dpP0.X = FExtension
										dpP0.Y = FrontFinLength
										dpP1.X = -fFacingWidth
										dpP1.Y = FrontFinLength
										Call modFunctionCalls.AddLineBP(dpP0, dpP1)
										dpP0.X = -fFacingWidth
										dpP0.Y = CfNeckPt.Y - fFacingWidth
										dpP1.X = -fFacingWidth
										dpP1.Y = FrontFinLength
										Call modFunctionCalls.AddLineBP(dpP0, dpP1)

									Case Else
										If giGarmentType = 4 Then
											dpP0.X = FExtension
											dpP0.Y = FrontFinLength
											dpP1.X = -fFacingWidth
											dpP1.Y = FrontFinLength
											Call modFunctionCalls.AddLineBP(dpP0, dpP1)
											dpP0.X = -fFacingWidth
											dpP0.Y = CfNeckPt.Y - fFacingWidth
											dpP1.X = -fFacingWidth
											dpP1.Y = FrontFinLength
											Call modFunctionCalls.AddLineBP(dpP0, dpP1)

										Else
											dpP0.X = FExtension
											dpP0.Y = CfNeckPt.Y - fFacingWidth
											dpP1.X = -fFacingWidth
											dpP1.Y = CfNeckPt.Y - fFacingWidth
											Call modFunctionCalls.AddLineBP(dpP0, dpP1)
										End If
								End Select
							Case 49, 50, 51, 52, 56, 58
								' NECKLINE EXTENSION 
								dpP0.X = FExtension
								dpP0.Y = CfNeckPt.Y - fFacingWidth
								dpP1.X = FShoulderPt.X
								dpP1.Y = CfNeckPt.Y - fFacingWidth
								Call modFunctionCalls.AddLineBP(dpP0, dpP1)
							Case 4, 7, 9, 10, 15, 18, 45
								If giGarmentType = 4 Then
									dpP0.X = FExtension
									dpP0.Y = FrontFinLength
									dpP1.X = -fFacingWidth
									dpP1.Y = FrontFinLength
									Call modFunctionCalls.AddLineBP(dpP0, dpP1)
									dpP0.X = -fFacingWidth
									dpP0.Y = CfNeckPt.Y - fFacingWidth
									dpP1.X = -fFacingWidth
									dpP1.Y = FrontFinLength
									Call modFunctionCalls.AddLineBP(dpP0, dpP1)
								Else
									dpP0.X = FExtension
									dpP0.Y = CfNeckPt.Y - fFacingWidth
									dpP1.X = -fFacingWidth
									dpP1.Y = CfNeckPt.Y - fFacingWidth
									Call modFunctionCalls.AddLineBP(dpP0, dpP1)
								End If
							' These necklines, listed with no body, draw no lower edge for the
							' zipper closure.
							Case 8
								'FLOWER
							Case 11
							Case 12
							Case 13
							Case 14
							Case 19
							Case 20
							Case 21
							Case 24
							Case 25
							Case 27
							Case 46
							Case 47
						End Select
					Case 0, 6
						Select Case udtStyle.FNeckline
							Case 3, 5, 6, 16, 17, 19, 22, 23, 26, 28, 40, 48, 49, 53, 54, 55, 57, 59
								dpP0.X = FExtension
								dpP0.Y = CfNeckPt.Y - fFacingWidth
								dpP1.X = -fFacingWidth
								dpP1.Y = CfNeckPt.Y - fFacingWidth
								Call modFunctionCalls.AddLineBP(dpP0, dpP1)
							Case 44, 46, 50, 51, 52, 56, 58
								dpP0.X = FExtension
								dpP0.Y = CfNeckPt.Y - fFacingWidth
								dpP1.X = FShoulderPt.X
								dpP1.Y = CfNeckPt.Y - fFacingWidth
								Call modFunctionCalls.AddLineBP(dpP0, dpP1)
							Case 7
								dpP0.X = FExtension
								' Necklines 7 and 4 set the bottom from the centre front
								' measurement rather than the neck point. With Cf 15, BustAdj 0.5
								' and width 2, neckline 7 gives 15 + 1 + 1 - 2 = 15.
								dpP0.Y = udtMeas.Cf + 1 + BustAdj * 2 - fFacingWidth
								dpP1.X = -fFacingWidth
								dpP1.Y = udtMeas.Cf + 1 + BustAdj * 2 - fFacingWidth
								Call modFunctionCalls.AddLineBP(dpP0, dpP1)
							Case 4
								dpP0.X = FExtension
								dpP0.Y = udtMeas.Cf + 0.5 + BustAdj * 2 - fFacingWidth
								dpP1.X = -fFacingWidth
								dpP1.Y = udtMeas.Cf + 0.5 + BustAdj * 2 - fFacingWidth
								Call modFunctionCalls.AddLineBP(dpP0, dpP1)
							Case 9, 10, 15, 18, 45
								dpP0.X = FExtension
								dpP0.Y = CfNeckPt.Y - fFacingWidth
								dpP1.X = -fFacingWidth
								dpP1.Y = CfNeckPt.Y - fFacingWidth
								Call modFunctionCalls.AddLineBP(dpP0, dpP1)
						End Select
					Case 11
						dpP0.X = -fFacingWidth
						dpP0.Y = CfNeckPt.Y - fFacingWidth
						dpP1.X = -fFacingWidth
						dpP1.Y = FrontFinLength
						Call modFunctionCalls.AddLineBP(dpP0, dpP1)
						dpP0.X = -fFacingWidth
						dpP0.Y = FrontFinLength
						dpP1.X = 0
						dpP1.Y = FrontFinLength
						Call modFunctionCalls.AddLineBP(dpP0, dpP1)
						' Closure 11 draws seam markings offset outward by SeamAll from both the
						' side and the bottom lines.
						If udtSetting.SeamAll > 0 Then
							dpP0.X = -fFacingWidth - udtSetting.SeamAll
							dpP0.Y = CfNeckPt.Y - fFacingWidth + udtSetting.SeamAll
							dpP1.X = -fFacingWidth - udtSetting.SeamAll
							dpP1.Y = FrontFinLength - udtSetting.SeamAll
							Call modMarkings.DrawMarkings(dpP0, dpP1)
							dpP0.X = 0
							dpP0.Y = FrontFinLength - udtSetting.SeamAll
							dpP1.X = -fFacingWidth - udtSetting.SeamAll
							dpP1.Y = FrontFinLength - udtSetting.SeamAll
							Call modMarkings.DrawMarkings(dpP0, dpP1)
						End If
					Case 3, 4, 17
						Select Case udtStyle.FNeckline
							Case 4, 7
								dpP0.X = -fFacingWidth
								dpP0.Y = CfNeckPt.Y - fFacingWidth
								dpP1.X = -fFacingWidth
								dpP1.Y = FrontFinLength
								Call modFunctionCalls.AddLineBP(dpP0, dpP1)
								dpP0.X = FExtension
								dpP0.Y = FrontFinLength
								dpP1.X = -fFacingWidth
								dpP1.Y = FrontFinLength
								Call modFunctionCalls.AddLineBP(dpP0, dpP1)
							Case Else
								' Hem shapes 3/9, 4 and 11 draw the whole lower edge through the
								' hem-line module instead of straight lines.
								Select Case udtStyle.HemShape
									Case 3, 9
										Call modNecklineFacingHemlines.DrawVFrontHemShape(FrontFinLength)
									Case 4
										Call modNecklineFacingHemlines.DrawWeskitHemShape(FrontFinLength)
									Case 11
										Call modNecklineFacingHemlines.DrawRoundFrontHemShape(FrontFinLength)
									Case Else
										' A tie front runs its side line only down to Y 0 and
										' draws the bottom from FExtension to the centre front.
										If udtStyleText.UStyle = "Tie Front" Then
											dpP0.X = -fFacingWidth
											dpP0.Y = CfNeckPt.Y - fFacingWidth
											dpP1.X = -fFacingWidth
											dpP1.Y = 0
											Call modFunctionCalls.AddLineBP(dpP0, dpP1)
											dpP0.X = FExtension
											dpP0.Y = FrontFinLength
											dpP1.X = 0
											dpP1.Y = FrontFinLength
											Call modFunctionCalls.AddLineBP(dpP0, dpP1)
										Else
											Select Case udtStyle.FNeckline
												' Open-back and extension necklines also get a
												' horizontal line from the inner corner to below the
												' shoulder point before the side and bottom lines.
												Case 44, 50, 52, 56, 58
													dpP0.X = -fFacingWidth
													dpP0.Y = CfNeckPt.Y - fFacingWidth
													dpP1.X = FShoulderPt.X
													dpP1.Y = CfNeckPt.Y - fFacingWidth
													Call modFunctionCalls.AddLineBP(dpP0, dpP1)
													dpP0.X = -fFacingWidth
													dpP0.Y = CfNeckPt.Y - fFacingWidth
													dpP1.X = -fFacingWidth
													dpP1.Y = FrontFinLength
													Call modFunctionCalls.AddLineBP(dpP0, dpP1)
													dpP0.X = FExtension
													dpP0.Y = FrontFinLength
													dpP1.X = -fFacingWidth
													dpP1.Y = FrontFinLength
													Call modFunctionCalls.AddLineBP(dpP0, dpP1)
												Case Else
													dpP0.X = -fFacingWidth
													dpP0.Y = CfNeckPt.Y - fFacingWidth
													dpP1.X = -fFacingWidth
													dpP1.Y = FrontFinLength
													Call modFunctionCalls.AddLineBP(dpP0, dpP1)
													dpP0.X = FExtension
													dpP0.Y = FrontFinLength
													dpP1.X = -fFacingWidth
													dpP1.Y = FrontFinLength
													Call modFunctionCalls.AddLineBP(dpP0, dpP1)
											End Select
										End If
								End Select
						End Select
					Case 1
					Case 5
					Case 7
					Case 8
					Case 9
				End Select
		End Select
		' Runs for every path that does not return early, neck finish 100 included. Zipper and
		' no-closure fronts add the zipper variant of their hem shape; hem shape 7 is drawn only
		' here.
		Select Case udtStyle.UClosure
			Case 0, 2, 6
				Select Case udtStyle.HemShape
					Case 4
						Call modNecklineFacingHemlines.DrawWeskitHemShapeForZipper(FrontFinLength)
					Case 3, 9
						Call modNecklineFacingHemlines.DrawVFrontHemShapeForZipper(FrontFinLength)
					Case 7
						Call modNecklineFacingHemlines.DrawStraightFrontHemShapeForZipper(FrontFinLength)
					Case 11
						Call modNecklineFacingHemlines.DrawRoundFrontHemShapeForZipper(FrontFinLength)
				End Select
		End Select
	End Sub
	
	''' <summary>
	''' Works out where the centre front edge ends, draws that edge with the routine for the
	''' closure, and labels the piece. CfHem starts at the finish length passed in. Neck finish 100
	''' replaces that start, and several closures overwrite it again.
	''' </summary>
	Friend Sub DrawCenterFrontFacing(ByVal FrontFinLength As Double, ByVal FExtension As Double)
		'****facing
		'copy edge center neckline ,facing width,edge center bottom
		gActiveCAD.SetLayer(-1, modLayerConstants.NECKLINE_FRONT_LAYER)
		gActiveCAD.SetColor(-1, colFacingFront)

		' Refetches the neck point into the module field before the waist-point override for the
		' open necklines.
		Call modNecklineCalculations.GetCfNeckPoint(CfNeckPt)
		Select Case udtStyle.FNeckline
			Case 44, 45, 46, 50, 51, 52, 56, 59 'jeweled neckline,wide jeweled neckline,halter neckline,wide deep keyhole,deep jewel,jewel v,oval neckline with extension on back,square neckline with open back,v neckline with open back
				CfNeckPt.X = gdpCfWaistPt.X
				CfNeckPt.Y = gdpCfWaistPt.Y
			Case 47 'ANY PLEATED FRONT NECKS
			Case 48
			Case 49
			Case 53
			Case 54
			Case 55
		End Select
		FNeckPt.X = gdpFNeckPt.X
		FNeckPt.Y = gdpFNeckPt.Y
		CfHem.X = 0
		CfHem.Y = FrontFinLength

		Select Case udtStyle.NeckFinish
			Case 100
				CfHem.Y = CfNeckPt.Y - udtSetting.FacingWidth - 6
		End Select
		HemAllowance = udtSetting.SeamAll

		' Closures 0, 6 and 13 always reset CfHem, so neck finish 100 has no effect for them. For
		' neckline 60 with FNeckDepth 6 and neck Y 10, CfHem.Y = 7.
		Select Case udtStyle.UClosure
            Case 0, 6, 13
                Select Case udtStyle.FNeckline
                    Case 60
                        CfHem.Y = CfNeckPt.Y - udtSetting.FNeckDepth / 2
                    ' The jeweled neckline ends its edge FNeckHeight - 2 away from the facing
                    ' depth. Neck Y 10, width 2 and height 0.5 give 6.5.
                    Case 54 'JEWELED
                        CfHem.X = 0
                        CfHem.Y = CfNeckPt.Y - udtSetting.FacingWidth - 2 + udtSetting.FNeckHeight
                    Case Else
                        CfHem.X = 0
                        CfHem.Y = CfNeckPt.Y - udtSetting.FacingWidth
                End Select
                Call modNecklineClosuresFront.DrawFrontNoClosure(FExtension, CfNeckPt, CfHem, 0, modLayerConstants.NECKLINE_FRONT_LAYER, colFacingFront)
            Case 3, 4 'single breasted closure
                Select Case udtStyleText.UStyle
                    Case "Stepped Inset Panel" 'special closre  line style1
                        ' For the stepped inset panel, right-side bodies (giFBodySide 1) use the
                        ' style-specific closure; every other side uses the plain single-breasted
                        ' edge.
                        Select Case giFBodySide
                            Case 1 'right
                                Call modNecklineClosuresFront.DrawFrontClosureByStyle(FExtension, CfNeckPt, FNeckPt, CfHem, 0, modLayerConstants.NECKLINE_FRONT_LAYER, colFacingFront)
                            Case Else 'left
                                Call modNecklineClosuresFront.DrawSingleBreastedClosure(FExtension, CfNeckPt, CfHem, modLayerConstants.NECKLINE_FRONT_LAYER, colFacingFront)
                        End Select
                    Case Else
                        Call modNecklineClosuresFront.DrawSingleBreastedClosure(FExtension, CfNeckPt, CfHem, modLayerConstants.NECKLINE_FRONT_LAYER, colFacingFront)
                End Select
            Case 2, 100
                ' Jeans with zipper type 3 run the edge down to the full finish length as a
                ' single-breasted closure, not as a zipper.
                If udtStyleText.UStyle = "Jeans" And udtSetting.ZipperType = 3 Then
                    CfHem.X = 0
                    CfHem.Y = FrontFinLength
                    Call modNecklineClosuresFront.DrawSingleBreastedClosure(FExtension, CfNeckPt, CfHem, modLayerConstants.NECKLINE_FRONT_LAYER, colFacingFront)
                Else
                    CfHem.X = 0
                    CfHem.Y = CfNeckPt.Y - udtSetting.FacingWidth
                    Select Case udtStyle.FNeckline
                        Case 54 'JEWELED
                            CfHem.X = 0
                            CfHem.Y = CfNeckPt.Y - udtSetting.FacingWidth - 2 + udtSetting.FNeckHeight
                    End Select
                    Call modNecklineClosuresFront.DrawFrontZipperClosure(FExtension, CfNeckPt, CfHem, 0, modLayerConstants.NECKLINE_FRONT_LAYER, colFacingFront)
                End If
            Case 17
                Select Case udtStyleText.UStyle
                    Case "Pie Wedge Top" 'comes to bottom of dart
                        CfHem.X = 0
                        CfHem.Y = CfNeckPt.Y - udtSetting.FacingWidth
                        Call modNecklineClosuresFront.DrawFrontZipperClosure(FExtension, CfNeckPt, CfHem, 0, modLayerConstants.NECKLINE_FRONT_LAYER, colFacingFront)
                    Case Else
                        Call modNecklineClosuresFront.DrawSingleBreastedClosure(FExtension, CfNeckPt, CfHem, modLayerConstants.NECKLINE_FRONT_LAYER, colFacingFront)
                End Select
            ' The surplice closure is passed the front neck point rather than the centre front
            ' neck point.
            Case 12
                Call modNecklineClosuresFront.DrawSurpliceClosure(FExtension, FNeckPt, CfHem, modLayerConstants.NECKLINE_FRONT_LAYER, colFacingFront)
            Case 5
                Call modNecklineClosuresFront.DrawButtonPlacketClosure(FExtension, CfNeckPt, CfHem, modLayerConstants.NECKLINE_FRONT_LAYER, colFacingFront)
            Case 8 'hidden placket
                Call modNecklineClosuresFront.DrawHiddenPlacketClosure(FExtension, CfNeckPt, CfHem, modLayerConstants.NECKLINE_FRONT_LAYER, colFacingFront)
            Case 10
                Call modNecklineClosuresFront.DrawVeeFrontClosure(FExtension, CfNeckPt, CfHem, modLayerConstants.NECKLINE_FRONT_LAYER, colFacingFront)
            Case 11
                Call modNecklineClosuresFront.DrawDiagonalClosure(FExtension, CfNeckPt, CfHem, modLayerConstants.NECKLINE_FRONT_LAYER, colFacingFront)
            ' These closures draw no centre front edge, but the piece label is still placed.
            Case 1
            Case 7
            Case 9
            Case 14
            Case 15
            Case 16
        End Select
        ' The label sits 0.25 inside the facing's outer X and 0.5 below the centre front neck. Its
        ' text is set in gsPieceName before DrawText is called.
        dpP0.X = -(udtSetting.FacingWidth - 0.25)
        dpP0.Y = CfNeckPt.Y - 0.5
        gsPieceName = "Neck Facing Front"
        Call modText.DrawText(dpP0, modLayerConstants.NECKLINE_FRONT_LAYER)
    End Sub

	''' <summary>
	''' Sets the front and back closure extensions, along with the global hemline extensions, from
	''' the closure types. Callers pass the module fields by reference, so those fields are updated.
	''' </summary>
	Friend Sub GetFacingExtensions(ByRef FExtension As Double, ByRef BExtension As Double)

		Dim Gap As Double
        ' The gap is 1/4 for buttons narrower than 3/4 and 1/2 otherwise (exactly 3/4 takes 1/2).
        ' Neckline 28 adds another 1/4.
        If udtSetting.ButtonWidth < 3 / 4 Then Gap = 0.25
		If udtSetting.ButtonWidth >= 3 / 4 Then Gap = 1 / 2
		If udtStyle.FNeckline = 28 Then Gap = Gap + 1 / 4
		Select Case udtStyle.UClosure
			Case 3 'center front extension
				' Centre front buttons extend half the button width plus the gap: a 0.625 button
				' gives 0.3125 + 0.25 = 0.5625.
				FExtension = (udtSetting.ButtonWidth / 2) + Gap
				gdFHemlineExt = (udtSetting.ButtonWidth / 2) + Gap
			Case 12 'draped surpliced
				FExtension = udtSetting.DartPtHorz + 1
				gdFHemlineExt = udtSetting.DartPtHorz - 1 / 4
			Case 4
				' Both values are the same: DartPtHorz less 1, plus half the button width and the
				' gap.
				FExtension = udtSetting.DartPtHorz - 1 + (udtSetting.ButtonWidth / 2) + Gap 'used for f neck extension
				gdFHemlineExt = udtSetting.DartPtHorz - 1 + (udtSetting.ButtonWidth / 2) + Gap  'real value
			Case 2, 17
				FExtension = 0
				gdFHemlineExt = 0
			Case 8
				' The neck extension is seven times the basic extension less 1/2, while the
				' hemline keeps the basic one. A 1-unit button gives (0.5 + 0.5) * 7 - 0.5 = 6.5
				' and 1.
				FExtension = ((udtSetting.ButtonWidth / 2) + Gap) * 7 - 1 / 2
				gdFHemlineExt = udtSetting.ButtonWidth / 2 + Gap
			Case 11
				FExtension = udtSetting.DartPtHorz + 1
				gdFHemlineExt = 0
			Case 10
				FExtension = udtSetting.DartPtHorz + 1
				gdFHemlineExt = 0
			Case Else
				FExtension = 0
				gdFHemlineExt = 0
		End Select
        Select Case udtStyle.BClosure
            Case 3
                'center back buttons
                BExtension = udtSetting.ButtonWidth / 2 + Gap
                gdBHemlineExt = udtSetting.ButtonWidth / 2 + Gap
            Case 4
                ' Back closure 4 extends three eighths of the back width measurement and sets no
                ' hemline extension.
                BExtension = udtMeas.BWidth / 2 * (3 / 4)
                gdBHemlineExt = 0
            Case Else
                BExtension = 0
                gdBHemlineExt = 0
        End Select
    End Sub
	
	
	''' <summary>
	''' Draws an extra right front facing on the lining side-front layer. giFBodySide is 1 while the
	''' piece is drawn and is reset to 0 afterwards. The finish length passed in is not reduced by
	''' the centre front extension.
	''' </summary>
	Private Sub DrawSteppedInsetPanelFrontFacing(ByVal FrontFinLength As Double)

		giFBodySide = 1
		gActiveCAD.SetLayer(-1, modLayerConstants.LINING_SIDEFRONT_LAYER)
		gActiveCAD.SetColor(-1, colFacingSideFront)
		Call modNecklineCalculations.GetCfNeckPoint(CfNeckPt)
		Call modNecklineShapesFront.DrawFrontNeckline(BustAdj, 0, FrontFinLength, modLayerConstants.LINING_SIDEFRONT_LAYER, colFacingSideFront)
		Call modMarkings.DrawCF(CfNeckPt, gdpCenterBottom)
		' The outline runs from the neck point through the neckline's top and centre points down
		' to the centre bottom; those global points are read after DrawFrontNeckline has run.
		Call modFunctionCalls.AddLineBP(CfNeckPt, gdpNeckTop)
		Call modFunctionCalls.AddLineBP(gdpNeckTop, gdpCenterTop)
		Call modFunctionCalls.AddLineBP(gdpCenterTop, gdpCenterBottom)

        ' Recomputes FShoulderPt, overwriting the value from the main front facing.
        Call modCalculations.Locate(gdpFNeckPt, gdpFShldPt, udtSetting.FacingWidth, FShoulderPt)
        Call modFunctionCalls.AddLineBP(gdpFNeckPt, FShoulderPt)
        dpP0.X = -udtSetting.FacingWidth
		dpP0.Y = CfNeckPt.Y - udtSetting.FacingWidth
		dpP1.X = FShoulderPt.X
		dpP1.Y = FShoulderPt.Y - 1 / 4
		Call modFunctionCalls.AddArcBP(FShoulderPt, dpP1, dpP0)
        dpP1.X = -udtSetting.FacingWidth
		dpP1.Y = gdpCenterBottom.Y
		Call modFunctionCalls.AddLineBP(dpP0, dpP1)
        dpP1.X = -udtSetting.FacingWidth
		dpP1.Y = gdpCenterBottom.Y
		Call modFunctionCalls.AddLineBP(gdpCenterBottom, dpP1)
		dpP0.X = -(udtSetting.FacingWidth - 1 / 4)
		dpP0.Y = CfNeckPt.Y - 1 / 2
		gsPieceName = "Neck Facing Right Front"
		Call modText.DrawText(dpP0, modLayerConstants.LINING_SIDEFRONT_LAYER)
		' Seams are added before the piece is flipped, so they are mirrored with it. The piece is
		' then sent to X 15.
		If udtSetting.SeamAll > 0 Then
			Call modMarkings.AddSeams(modLayerConstants.LINING_SIDEFRONT_LAYER, colFacingSideFront, True)
		End If
		Call modMarkings.FlipSelectedVertical(modLayerConstants.LINING_SIDEFRONT_LAYER)
		giFBodySide = 0
		dpP0.X = 15
		dpP0.Y = 0
		Call modMarkings.SeparatePieces(modLayerConstants.LINING_SIDEFRONT_LAYER, dpP0)

	End Sub
	
	''' <summary>
	''' Draws the lower outer edge of the neckline 60 front facing. The facing's centre front ends
	''' half the neck depth below the neck. The side line stops 1 unit higher, so the last line
	''' slopes: with FNeckDepth 6 and neck Y 10, the side ends at 8 and the centre front at 7.
	''' </summary>
	Friend Sub TunicNecklineFrontFacing()
		Dim dDepth As Double
		dDepth = udtSetting.FNeckDepth / 2
		gActiveCAD.SetLayer(-1, modLayerConstants.NECKLINE_FRONT_LAYER)
		gActiveCAD.SetColor(-1, colFacingFront)
		Dim NeckBottom As modStructures.Point2d
		Dim FacingEnd As modStructures.Point2d
		Call modNecklineCalculations.GetCfNeckPoint(CfNeckPt)
		NeckBottom.X = CfNeckPt.X - 0.5 + udtSetting.FNeckWidth
		NeckBottom.Y = udtMeas.Cf - 0.5 + udtSetting.FNeckHeight
		FacingEnd.X = -udtSetting.FacingWidth
		FacingEnd.Y = udtMeas.Cf - 0.5 + udtSetting.FNeckHeight - udtSetting.FacingWidth
		dpP1.X = FShoulderPt.X
		dpP1.Y = FShoulderPt.Y - 1 / 4
        ' Combo facings skip the arc and the side line, because the armhole facing supplies that
        ' edge; the final centre front line is drawn either way.
        If gbComboFacing = False Then Call modFunctionCalls.AddArcBP(FShoulderPt, dpP1, FacingEnd)
		dpP1.X = FacingEnd.X
		dpP1.Y = CfNeckPt.Y - (dDepth - 1)
        If gbComboFacing = False Then Call modFunctionCalls.AddLineBP(FacingEnd, dpP1)
		dpP0.X = CfNeckPt.X
		dpP0.Y = CfNeckPt.Y - dDepth
		Call modFunctionCalls.AddLineBP(dpP0, dpP1)
	End Sub
End Module
