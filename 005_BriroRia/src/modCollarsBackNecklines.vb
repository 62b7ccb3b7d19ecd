Option Strict Off
Option Explicit On
Imports System.Math
Imports CADEngineCameo.NET


Module modCollarsBackNecklines

	' modCollarsBackNecklines.bas - contains logic for drawing 2 types of collars.
	' openback neckline. one that fastens at the back (such as in a bathrobe)
	' closed back (normal neckline with a fastening at the
	' CF as seen in drawings.
	'
    '************************************************************************************
    '*   operating on the pattern
    '************************************************************************************
    Dim FExtension As Double
	Dim BExtension As Double
	Dim dBJewelNeckLength As Double

	Dim dpP0 As Point2d
	Dim dpP1 As Point2d
	Dim dpP2 As Point2d

	Dim CbNeckPt As Point2d
	Dim CfNeckPt As Point2d
	Dim CfStylePt As Point2d
	Dim ShldNeckPt As Point2d
	Dim P0 As Point2d
	Dim P1 As Point2d

	Dim dCollarLength As Double
	Dim dCollarHeight As Double
	'*
	Friend Sub BindingCollarOpenBack()
		'*
		'* Function creates a collar pattern such as bindings.
		'*
		gActiveCAD.SetLayer(-1, modLayerConstants.UCollar)
		gActiveCAD.SetColor(-1, modLayerConstants.colUCollar)

		GetExtensions(FExtension, BExtension)
		' Replaces the back extension from GetExtensions with a fixed 0.5. The front extension
		' keeps its returned value.
		BExtension = 0.5
		' Style 38 uses a fixed 0.5 height and ignores the CollarWidth setting.
		If udtStyle.CollarStyle = 38 Then
			dCollarHeight = 0.5
		Else
			dCollarHeight = udtSetting.CollarWidth
		End If

		CbNeckPt.X = -gdBodyWidth
		CbNeckPt.Y = udtMeas.Cb
		dpP0.X = CbNeckPt.X + (0.25)
		dpP0.Y = CbNeckPt.Y

		dBJewelNeckLength = LENGTHOFARC(CbNeckPt, dpP0, gdpBNeckPt)
		' UClosure 0 drafts the whole collar, both halves, so its far end is also CB. Otherwise it
		' is half a collar ending at CF. Example: front 4, back 3 gives 14 or 7.
		If udtStyle.UClosure = 0 Then
			dCollarLength = (gdFNeckLength + dBJewelNeckLength) * 2
		Else
			dCollarLength = gdFNeckLength + dBJewelNeckLength
		End If
        If udtStyle.UClosure = 0 Then
            DrawCollarCF(dCollarHeight, dCollarLength, BExtension, "CB")
        Else
            DrawCollarCF(dCollarHeight, dCollarLength, FExtension, "CF")
        End If
        DrawCollarCB(dCollarHeight, "CB")

		' Piece coordinates put CB at X 0, the neck edge at Y 0 and the outer edge at Y
		' dCollarHeight.
		dpP0.X = 0
		dpP0.Y = dCollarHeight
		dpP1.X = dCollarLength
		dpP1.Y = dCollarHeight
		'* draw bottom line.
        AddLineBP(dpP0, dpP1)

		dpP0.X = 0
		dpP0.Y = 0
		dpP1.X = dCollarLength
		dpP1.Y = 0
        AddLineBP(dpP0, dpP1)

		dpP0.X = 0
		dpP0.Y = dCollarHeight / 2
		dpP1.X = dCollarLength
		dpP1.Y = dCollarHeight / 2
		'* draw the center back marking.
        DrawMarkings(dpP0, dpP1)

		' The bias grainline sits 1 past the shoulder mark, inside the front part of the collar.
		dpP0.X = dBJewelNeckLength + 1
		dpP0.Y = 0
		dpP1.X = dpP0.X
		dpP1.Y = dCollarHeight
		'* draw the grainline marking.
        DrawBiasGrainline(dpP0, dpP1, -gd45Angle)

		dpP0.X = dBJewelNeckLength
		dpP0.Y = 0
		'* draw the CF marking.
        FilledRectangleMarking(dpP0)
		If udtStyle.UClosure = 0 Then
			' For a whole collar the second shoulder mark mirrors the first. Example: length 14,
			' back 3 puts the mark at 11.
			dpP0.X = dCollarLength - dBJewelNeckLength
			dpP0.Y = 0
        FilledRectangleMarking(dpP0)
		End If
		If udtSetting.SeamAll > 0 Then
			AddSeams(UCollar, modLayerConstants.colUCollar, False)
		End If
		gsPieceName = udtStyleText.CollarStyle & " Collar"
        dpP0.X = dBJewelNeckLength + 2
        dpP0.Y = 0.25
        AddTextBP(dpP0, gsPieceName)
        dpP0.X = dBJewelNeckLength + 2
        dpP0.Y = 0.06
        AddTextBP(dpP0, udtStyleText.UStyle)
    End Sub
	
	
	Friend Sub BandCollarOpenBack()
		'*
		'*   Function creates a collar pattern also known as "shirt collar"
		'*  band. pattern piece is representative of the collar piece in cut format.
		'*
		gActiveCAD.SetLayer(-1, modLayerConstants.UCollar)
		gActiveCAD.SetColor(-1, modLayerConstants.colUCollar)

		GetExtensions(FExtension, BExtension)
		dCollarHeight = udtSetting.CollarWidth
		BExtension = 0.5
		CbNeckPt.X = -gdBodyWidth
		CbNeckPt.Y = udtMeas.Cb
		dpP0.X = CbNeckPt.X + (0.25)
		dpP0.Y = CbNeckPt.Y
		'* calculate the top neck length, which is the collar length.
		dBJewelNeckLength = LENGTHOFARC(CbNeckPt, dpP0, gdpBNeckPt)
		If udtStyle.UClosure = 0 Then
			dCollarLength = (gdFNeckLength + dBJewelNeckLength) * 2
		Else
			dCollarLength = gdFNeckLength + dBJewelNeckLength
		End If
		'* draw the top body edge, CF and Cb seamlines
		If udtStyle.UClosure = 0 Then
            DrawCollarCF(dCollarHeight, dCollarLength, BExtension, "CB")
        Else
            DrawCollarCF(dCollarHeight, dCollarLength, FExtension, "CF")
        End If
        DrawCollarCB(dCollarHeight, "CB")

		dpP0.X = 0
		dpP0.Y = dCollarHeight
		dpP1.X = dCollarLength
		dpP1.Y = dCollarHeight
		'* draw bottom line.
        AddLineBP(dpP0, dpP1)

		dpP0.X = 0
		dpP0.Y = 0
		dpP1.X = dCollarLength
		dpP1.Y = 0
        AddLineBP(dpP0, dpP1)

		dpP0.X = 0
		dpP0.Y = dCollarHeight / 2
		dpP1.X = dCollarLength
		dpP1.Y = dCollarHeight / 2
		'* draw the center back grainline marking.
        DrawMarkings(dpP0, dpP1)

		dpP0.X = dBJewelNeckLength
		dpP0.Y = 0
		'* draw the CB marking.
        FilledRectangleMarking(dpP0)

		If udtStyle.UClosure = 0 Then
			dpP0.X = dCollarLength - dBJewelNeckLength
			dpP0.Y = 0
			'* draw the CF marking.
			FilledRectangleMarking(dpP0)
		End If

		If udtSetting.SeamAll > 0 Then
			AddSeams(UCollar, modLayerConstants.colUCollar, False)
		End If
		gsPieceName = udtStyleText.CollarStyle & " Collar"
		dpP0.X = dBJewelNeckLength
		dpP0.Y = udtSetting.CollarWidth - 1
        DrawText(dpP0, UCollar)
    End Sub
	
	
	Friend Sub MandarinCollarOpenBack()
		'*
		'*  Function creates a mandarin collar pattern.
		'*
		gActiveCAD.SetLayer(-1, modLayerConstants.LCollar)
		gActiveCAD.SetColor(-1, modLayerConstants.colLCollar)

		GetExtensions(FExtension, BExtension)

		CbNeckPt.X = -gdBodyWidth
		CbNeckPt.Y = udtMeas.Cb
		dpP0.X = CbNeckPt.X + (0.25)
		dpP0.Y = CbNeckPt.Y

		dBJewelNeckLength = LENGTHOFARC(CbNeckPt, dpP0, gdpBNeckPt)

		' This local hides the module-level dCollarLength, which this routine leaves unchanged.
		Dim dCollarLength As Double
		Select Case udtStyle.FNeckline
			' These necklines use half the front neck length. Example: back 3, front 4 gives 5
			' instead of 7.
			Case 3, 16, 29 'Round Scoop Slightly Scoop Square Sweetheart Style
				dCollarLength = dBJewelNeckLength + (gdFNeckLength / 2)
			Case Else
				dCollarLength = dBJewelNeckLength + gdFNeckLength
		End Select

		dCollarHeight = udtSetting.CollarWidth
		'*
		CfNeckPt.X = dCollarLength
		' The front end starts 0.5 above the neck line, so the neck seam curves up toward CF.
		CfNeckPt.Y = 0.5

		ShldNeckPt.X = dBJewelNeckLength
		ShldNeckPt.Y = 0
		'* next position locates a pt in the style guideline to provide stability for the construction
		'* of the collar. by drawing a guideline from the Cf neckpt through a pt 66% of the collar
		'* length until the end of the guideline, a line can be drawn which is perpendicular to the
		'* guideline, and the length at this point is the Cf exposure of the collar.
		'* longer collar lengths require that the multiplication factor, in this case, .67 is changed
		'* to a smaller % to place the pt farther in on the guideline prior to establishing the perpendicular
		'* control line - which represents the CF exposure.
		P0.X = dCollarLength * 0.67
		P0.Y = 0
		Locate(CfNeckPt, P0, udtSetting.CollarWidth, CfStylePt)
		' CfStylePt first lies CollarWidth from CfNeckPt toward P0. It is then replaced by the
		' point CollarWidth away at -gdRAngle to that guideline, so the input must be computed
		' first.
		LinePt(CfNeckPt, CfStylePt, udtSetting.CollarWidth, -gdRAngle, CfStylePt)

		DrawCollarCB(dCollarHeight, "CB")
		dpP0.X = 0
		dpP0.Y = 0
		dpP1.X = dBJewelNeckLength
		dpP1.Y = 0
        AddLineBP(dpP0, dpP1)

		dpP0.X = ShldNeckPt.X + (0.25)
		dpP0.Y = ShldNeckPt.Y
		AddArcBP(ShldNeckPt, dpP0, CfNeckPt)

		DrawDiamondMarking(CfNeckPt)
        AddLineBP(CfNeckPt, CfStylePt)

		Select Case udtStyle.FNeckline
            Case 1 'Shawl
                dpP0.X = CfNeckPt.X - (0.25)
                dpP0.Y = (dCollarHeight / 2)
                DrawCFText(dpP0)
        End Select


        dpP0.X = dBJewelNeckLength
        dpP0.Y = dCollarHeight
        dpP1.X = dBJewelNeckLength + (0.25)
        dpP1.Y = dCollarHeight
        AddArcBP(dpP0, dpP1, CfStylePt)

        Locate(CfStylePt, CfNeckPt, dCollarHeight / 3, P1)
		dpP0.X = dBJewelNeckLength
		dpP0.Y = dCollarHeight
		dpP1.X = dBJewelNeckLength + (0.25)
		dpP1.Y = dCollarHeight

		LocatePtArc(CfStylePt, dpP1, dpP0, 1.25, P0)
		' CfStylePt is overwritten here, after the top arc was drawn through it. From this line on
		' it no longer holds the collar's top front corner, only the end of the arc marking.
		LocatePtArc(CfStylePt, dpP1, dpP0, 1.5, CfStylePt)
        DrawArcMarkings(P1, P0, CfStylePt)

		dpP0.X = 0
		dpP0.Y = dCollarHeight
		dpP1.X = dBJewelNeckLength
		dpP1.Y = dCollarHeight
        AddLineBP(dpP0, dpP1)

        dpP0.X = dBJewelNeckLength
        dpP0.Y = 0
		FilledRectangleMarking(dpP0)

		If udtSetting.SeamAll > 0 Then
			AddSeams(LCollar, modLayerConstants.colLCollar, True)
		End If
		dpP0.X = 1
		dpP0.Y = dCollarHeight - (0.25)
		gsPieceName = udtStyleText.CollarStyle & " Collar"
		' Set only when BClosure is 0. Otherwise giBodySideXData keeps its earlier value.
		If udtStyle.BClosure = 0 Then
			giBodySideXData = 209
		End If
		DrawText(dpP0, LCollar)

		dpP0.X = 0
		dpP0.Y = -4
		' Moves the finished piece down 4 so it does not overlap the other pieces.
		SeparatePieces(LCollar, dpP0)
	End Sub
	
	
	Friend Sub NehruCollarOpenBack()
		'*
		'*  Function creates a nehru collar
		'*
		gActiveCAD.SetLayer(-1, modLayerConstants.LCollar)
		gActiveCAD.SetColor(-1, modLayerConstants.colLCollar)

		GetExtensions(FExtension, BExtension)

		CbNeckPt.X = -gdBodyWidth
		CbNeckPt.Y = udtMeas.Cb
		dpP0.X = CbNeckPt.X + (0.25)
		dpP0.Y = CbNeckPt.Y

		dBJewelNeckLength = LENGTHOFARC(CbNeckPt, dpP0, gdpBNeckPt)

		Dim dCollarLength As Double
		Select Case udtStyle.FNeckline
			Case 3, 16, 29 'Round Scoop Slightly Scoop Square Sweetheart Style
				dCollarLength = dBJewelNeckLength + (gdFNeckLength / 2)
			Case Else
				dCollarLength = dBJewelNeckLength + gdFNeckLength
		End Select

		dCollarHeight = udtSetting.CollarWidth
		CfNeckPt.X = dCollarLength
		CfNeckPt.Y = 0.5

		ShldNeckPt.X = dBJewelNeckLength
		ShldNeckPt.Y = 0
		P0.X = dCollarLength * 0.67
		P0.Y = 0
		Locate(CfNeckPt, P0, udtSetting.CollarWidth, CfStylePt)
		LinePt(CfNeckPt, CfStylePt, udtSetting.CollarWidth, -gdRAngle, CfStylePt)

		DrawCollarCB(dCollarHeight, "CB")
		dpP0.X = 0
		dpP0.Y = 0
		dpP1.X = dBJewelNeckLength
		dpP1.Y = 0
        AddLineBP(dpP0, dpP1)

        ' CfNeckPt is both input and output. It is moved along an arc through P0, still at 67% of
        ' the length, so the neck arc drawn next passes through P0, not a point 0.25 past the
        ' shoulder.
        LocatePtArc(CfNeckPt, P0, ShldNeckPt, 1, CfNeckPt)
        AddArcBP(ShldNeckPt, P0, CfNeckPt)

		dpP0.X = dBJewelNeckLength
		dpP0.Y = dCollarHeight
		dpP1.X = dBJewelNeckLength + (0.25)
		dpP1.Y = dCollarHeight
		' CfStylePt is adjusted before AddArcBP, so the top arc and the front edge line both end
		' at the adjusted point.
		LocatePtArc(CfStylePt, dpP1, dpP0, 1, CfStylePt)
        AddArcBP(dpP0, dpP1, CfStylePt)

        AddLineBP(CfNeckPt, CfStylePt)

		DrawDiamondMarking(CfNeckPt)
		dpP0.X = 0
		dpP0.Y = dCollarHeight
		dpP1.X = dBJewelNeckLength
		dpP1.Y = dCollarHeight
        AddLineBP(dpP0, dpP1)

		dpP0.X = dBJewelNeckLength
		dpP0.Y = 0
		FilledRectangleMarking(dpP0)
		dpP0.X = dBJewelNeckLength
		dpP0.Y = dCollarHeight
		FilledCircleMarking(dpP0)

		If udtSetting.SeamAll > 0 Then
			AddSeams(LCollar, modLayerConstants.colLCollar, True)
		End If
		dpP0.X = 1
		dpP0.Y = dCollarHeight - (0.25)
		gsPieceName = udtStyleText.CollarStyle & " Collar"
		If udtStyle.BClosure = 0 Then
			giBodySideXData = 209
		End If
        DrawText(dpP0, LCollar)

		dpP0.X = 0
		dpP0.Y = -4
		SeparatePieces(LCollar, dpP0)
    End Sub
	
	
	
	Friend Sub TieCollarOpenBack()
		'*
		'*   Function selects the layer and then generates the pattern
		'*  for the tie collar.
		'*  this is a collar that closes at the back opening.
		'*
		gActiveCAD.SetLayer(-1, modLayerConstants.UCollar)
		gActiveCAD.SetColor(-1, modLayerConstants.colUCollar)

		CbNeckPt.X = -gdBodyWidth
		CbNeckPt.Y = udtMeas.Cb
		dpP0.X = CbNeckPt.X + (0.25)
		dpP0.Y = CbNeckPt.Y
		dBJewelNeckLength = LENGTHOFARC(CbNeckPt, dpP0, gdpBNeckPt)

		' The tie collar is never doubled, whatever the closure. The front end gets a zero
		' extension and the end labels are swapped, CB at the far end and CF at X 0.
		dCollarLength = dBJewelNeckLength + gdFNeckLength
		dCollarHeight = udtSetting.CollarWidth

		DrawCollarCF(dCollarHeight, dCollarLength, 0, "CB")
		DrawCollarCB(dCollarHeight, "CF")
					'* draw a line across the top.
			dpP0.X = 0
			dpP0.Y = 0
			dpP1.X = dCollarLength
			dpP1.Y = 0
        AddLineBP(dpP0, dpP1)

		dpP0.X = dCollarLength
		dpP0.Y = dCollarHeight
		dpP1.X = 0
		dpP1.Y = dCollarHeight
        AddLineBP(dpP0, dpP1)

		' The ties run 20 past the collar along the outer edge and 19.5 along the neck edge, so
		' the tie end slants 0.5.
		dpP0.X = dBJewelNeckLength + gdFNeckLength + 20
		dpP0.Y = dCollarHeight
		dpP1.X = dBJewelNeckLength + gdFNeckLength
		dpP1.Y = dCollarHeight
        AddLineBP(dpP0, dpP1)

		dpP0.X = dBJewelNeckLength + gdFNeckLength + (19.5)
		dpP0.Y = 0
		dpP1.X = dBJewelNeckLength + gdFNeckLength
		dpP1.Y = 0
        AddLineBP(dpP0, dpP1)

		dpP0.X = dBJewelNeckLength + gdFNeckLength + 19.5
		dpP0.Y = 0
		dpP1.X = dBJewelNeckLength + gdFNeckLength + 20
		dpP1.Y = dCollarHeight
        AddLineBP(dpP0, dpP1)

		dpP0.X = 2
		dpP0.Y = 0
		dpP1.X = 2
		dpP1.Y = dCollarHeight
		'* draws the grainline along the tie collar.
        DrawBiasGrainline(dpP0, dpP1, -gd45Angle)
					'* draw the CB marking.
			dpP0.X = dBJewelNeckLength
			dpP0.Y = 0
			FilledRectangleMarking(dpP0)

		If udtSetting.SeamAll > 0 Then

			' Notches at CB span the seam allowance on both edges. They are drawn only when
			' allowances are added.
			dpP0.X = 0
			dpP0.Y = dCollarHeight
			'* positions for the marking on top of the collar.
			dpP1.X = 0
			dpP1.Y = dCollarHeight + udtSetting.SeamAll
            DrawMarkings(dpP0, dpP1)

			dpP0.X = 0
			dpP0.Y = 0
			'* positions for the marking on the bottom of the collar.
			dpP1.X = 0
			dpP1.Y = -udtSetting.SeamAll
            DrawMarkings(dpP0, dpP1)

			AddSeams(UCollar, modLayerConstants.colUCollar, False)

		End If
		dpP0.X = dBJewelNeckLength + 1
		dpP0.Y = dCollarHeight - (0.5)
		gsPieceName = udtStyleText.CollarStyle & " Collar"
        DrawText(dpP0, UCollar)
    End Sub
	
	
	Friend Sub CutOnBandCollarOpenBack()
		'*
		'*   Function creates a cut-on band collar pattern.
		'*
		gActiveCAD.SetLayer(-1, modLayerConstants.UCollar)
		gActiveCAD.SetColor(-1, modLayerConstants.colUCollar)

		GetExtensions(FExtension, BExtension)

		CbNeckPt.X = -gdBodyWidth
		CbNeckPt.Y = udtMeas.Cb
		dpP0.X = CbNeckPt.X + (0.25)
		dpP0.Y = CbNeckPt.Y
		dBJewelNeckLength = LENGTHOFARC(CbNeckPt, dpP0, gdpBNeckPt)

		Dim HalfCollarWidth As Double
		HalfCollarWidth = udtSetting.CollarWidth

		Dim FullCollarWidth As Double
		' The piece is drafted at twice the collar width and folds at FullCollarWidth / 2, which
		' equals CollarWidth.
		FullCollarWidth = udtSetting.CollarWidth * 2

		Dim dCollarLength As Double
		dCollarLength = dBJewelNeckLength + gdFNeckLength
		'*
		CfNeckPt.X = dBJewelNeckLength + gdFNeckLength
		' The front neck point rises half the band height above the neck line.
		CfNeckPt.Y = udtSetting.CollarBandHeight / 2

		ShldNeckPt.X = dBJewelNeckLength
		ShldNeckPt.Y = 0

		DrawCollarCB(FullCollarWidth, "CB")
		dpP0.X = 0
		dpP0.Y = 0
        AddLineBP(dpP0, ShldNeckPt)

		'*
		dpP0.X = ShldNeckPt.X + 0.25
		dpP0.Y = 0
		AddArcBP(ShldNeckPt, dpP0, CfNeckPt)

		LocatePtArc(CfNeckPt, dpP0, ShldNeckPt, FullCollarWidth / 2, P0)
        LinePt(CfNeckPt, P0, FullCollarWidth / 2, -gdRAngle, P0)
        AddLineBP(CfNeckPt, P0)

		'*


        dpP0.X = P0.X - 1
		dpP0.Y = FullCollarWidth / 2
        AddLineBP(P0, dpP0)
		dpP0.X = P0.X - 1
		dpP0.Y = FullCollarWidth / 2
		dpP1.X = P0.X - 1
		dpP1.Y = FullCollarWidth + 1
        AddLineBP(dpP0, dpP1)

		dpP0.X = 0
		dpP0.Y = FullCollarWidth
		dpP1.X = 1
		dpP1.Y = FullCollarWidth
		dpP2.X = P0.X - 1
		dpP2.Y = FullCollarWidth + 1
        ' The outer edge curves from CB at full width up to the raised front corner.
        AddArcBP(dpP0, dpP1, dpP2)

		dpP0.X = 0
		dpP0.Y = FullCollarWidth / 2
		dpP1.X = P0.X - 1
		dpP1.Y = FullCollarWidth / 2
        DrawMarkings(dpP0, dpP1)

        dpP0.X = dBJewelNeckLength
        dpP0.Y = 0
        FilledCircleMarking(dpP0)

        DrawDiamondMarking(CfNeckPt)

		If udtSetting.SeamAll > 0 Then
			AddSeams(UCollar, modLayerConstants.colUCollar, True)
		End If
        dpP0.X = dBJewelNeckLength
		' The label sits a quarter of the way up the full width.
		dpP0.Y = udtSetting.CollarWidth / 2
        gsPieceName = udtStyleText.CollarStyle & " Collar"
        DrawText(dpP0, UCollar)
    End Sub


	Private Sub DrawCollarCF(ByVal dCollarHeight As Double, ByVal dCollarLength As Double, ByVal FExtension As Double, ByVal sText As String)
		'*
		'*  draws the front end of the collar with its marking and text,
		'*  and the extension beyond it.
		'*
		If udtStyle.CollarStyle = 63 Then
			dpP0.X = dCollarLength
			dpP0.Y = 0
			dpP1.X = dCollarLength
			dpP1.Y = dCollarHeight
			DrawCF(dpP0, dpP1)
			dpP0.X = dCollarLength - 0.125
			dpP0.Y = 0.125
			AddText(dpP0, sText, 90, 0.125)
		Else
			dpP0.X = dCollarLength
			dpP0.Y = 0
			dpP1.X = dCollarLength
			dpP1.Y = dCollarHeight
			DrawCF(dpP0, dpP1)
			dpP0.X = dCollarLength - 0.125
			dpP0.Y = 0.125
			AddText(dpP0, sText, 90, 0.125)

			' A zero FExtension gives a closing line on the front end and zero-length edge lines.
			dpP0.X = dCollarLength + FExtension
			dpP0.Y = 0
			dpP1.X = dCollarLength + FExtension
			dpP1.Y = dCollarHeight
			AddLineBP(dpP0, dpP1)

			dpP0.X = dCollarLength
			dpP0.Y = dCollarHeight
			dpP1.X = dCollarLength + FExtension
			dpP1.Y = dCollarHeight
			AddLineBP(dpP0, dpP1)

			dpP0.X = dCollarLength
			dpP0.Y = 0
			dpP1.X = dCollarLength + FExtension
			dpP1.Y = 0
			AddLineBP(dpP0, dpP1)
		End If
	End Sub


	Private Sub DrawCollarCB(ByVal dCollarHeight As Double, ByVal sText As String)
		'*
		'*  draws the back end of the collar with its marking and text,
		'*  and the extension beyond it.
		'*
		If udtStyle.CollarStyle = 63 Then
			dpP0.X = 0
			dpP0.Y = 0
			dpP1.X = 0
			dpP1.Y = dCollarHeight
			DrawCB(dpP0, dpP1)
			dpP0.X = 0.125
			dpP0.Y = dCollarHeight - 0.25
			AddText(dpP0, sText, -90, 0.125)
		Else
			dpP0.X = 0
			dpP0.Y = 0
			dpP1.X = 0
			dpP1.Y = dCollarHeight
			DrawCB(dpP0, dpP1)
			dpP0.X = 0.125
			dpP0.Y = dCollarHeight - 0.25
			AddText(dpP0, sText, -90, 0.125)

			' The back extension width comes from the module-level BExtension, not a parameter,
			' as the calling routine set it.
			dpP0.X = -BExtension
			dpP0.Y = 0
			dpP1.X = -BExtension
			dpP1.Y = dCollarHeight
			AddLineBP(dpP0, dpP1)

			dpP0.X = 0
			dpP0.Y = dCollarHeight
			dpP1.X = -BExtension
			dpP1.Y = dCollarHeight
			AddLineBP(dpP0, dpP1)

			dpP0.X = 0
			dpP0.Y = 0
			dpP1.X = -BExtension
			dpP1.Y = 0
			AddLineBP(dpP0, dpP1)
		End If
	End Sub
End Module
