Option Strict Off
Option Explicit On
''' <summary>
''' All routines share the points and lengths below. A value a routine does not assign keeps
''' whatever the previous call left.
''' </summary>
Module modCollarsBackNecklines

	'********************************************************************************
	'* Module Name       : modCollarsBackNecklines                                  *
	'* Purpose           : The purpose of this module is to collect all of 		  	*
	'*                     the collars and neckline so we can use a better 			  	*
	'*                     variable initialization.                             		*
	'* Date              : 1/24/00                                              		*
	'* Module Version    :                                                      		*
	'********************************************************************************

#Region "Locally defined module level variable"

	Dim FExtension As Double 'Front collar extension to be added 1 inch for grainline distance
	Dim BExtension As Double 'Back collar extension to be added 1 inch for grainline distance
	Dim dBJewelNeckLength As Double 'Varies with each style
	Dim dCollarLength As Double 'Varies with each style
	Dim dCollarHeight As Double 'Varies with each style
	''' <summary>
	''' DrawCollarCF and DrawCollarCB overwrite dpP0 and dpP1, so callers set both again after those
	''' calls.
	''' </summary>
	Dim dpP0 As Point2d, dpP1 As Point2d, dpP2 As Point2d
	Dim CbNeckPt As Point2d, CfNeckPt As Point2d, CfStylePt As Point2d, ShldNeckPt As Point2d, P0 As Point2d, P1 As Point2d

#End Region

#Region "Binding Collar For Open Back"

	''' <summary>
	''' Draws a straight strip from CB at X 0, its neck and top edges both straight lines, with a
	''' bias grainline and shoulder notches.
	''' </summary>
	Friend Sub BindingCollarOpenBack()
		'***********************************************************************************
		'* Procedure Name    : BindingCollarOpenBack                                       *
		'* Arguments         : Nothing                                                     *
		'* Returns           : Nothing                                                     *
		'* Purpose           : this sub is used to draw the basic collar                   *
		'* Note              : This collar does not have a seam allowance                  *
		'***********************************************************************************


		'****************************Initialize local variables***************************

		gActiveCAD.SetLayer(-1, Layer.UCollar)
		gActiveCAD.SetColor(-1, colUCollar)

		'*******************************Calculate the collar neck length******************

		GetExtensions(FExtension, BExtension)
		' GetExtensions still supplies FExtension for the CF end, but the back value is forced to
		' 0.5 here, and DrawCollarCB reads it from this module variable.
		BExtension = 0.5

		'**************************Calculate the collar length and height*****************

		If udtStyle.CollarStyle = 38 Then
			dCollarHeight = 0.5
		Else
			dCollarHeight = udtSetting.CollarWidth
		End If

		'*****************************Define global values************************************

		CbNeckPt.X = -gdBodyWidth 'X direction
		CbNeckPt.Y = udtMeas.Cb 'Y direction

		'**************Calculate cb neck length
		dpP0.X = CbNeckPt.X + 0.25 'X direction
		dpP0.Y = CbNeckPt.Y 'Y direction
		dBJewelNeckLength = LENGTHOFARC(CbNeckPt, dpP0, gdpBNeckPt)

		'*************define collar height and length
		If udtStyle.UClosure = 0 Then
			dCollarLength = (gdFNeckLength + dBJewelNeckLength) * 2
		Else
			dCollarLength = gdFNeckLength + dBJewelNeckLength
		End If
		'**************draw the collar using given height and length
		If udtStyle.UClosure = 0 Then
			DrawCollarCF(dCollarHeight, dCollarLength, BExtension, "CB")
		Else
			DrawCollarCF(dCollarHeight, dCollarLength, FExtension, "CF")
		End If

		DrawCollarCB(dCollarHeight, "CB")

		dpP0.X = 0 'X direction
		dpP0.Y = dCollarHeight 'Y direction
		dpP1.X = dCollarLength 'X direction
		dpP1.Y = dCollarHeight 'Y direction
		AddLineBP(dpP0, dpP1)

		dpP0.X = 0 'X direction
		dpP0.Y = 0 'Y direction
		dpP1.X = dCollarLength 'X direction
		dpP1.Y = 0 'Y direction
		AddLineBP(dpP0, dpP1)

		dpP0.X = 0 'X direction
		dpP0.Y = dCollarHeight / 2 'Y direction
		dpP1.X = dCollarLength 'X direction
		dpP1.Y = dCollarHeight / 2 'Y direction
		DrawMarkings(dpP0, dpP1)

		' The grainline sits 1 past the shoulder notch and spans the full height, drawn at
		' -gd45Angle.
		dpP0.X = dBJewelNeckLength + 1 'X direction
		dpP0.Y = 0 'Y direction
		dpP1.X = dpP0.X 'X direction
		dpP1.Y = dCollarHeight 'Y direction
		DrawBiasGrainline(dpP0, dpP1, -gd45Angle)

		' The first notch sits at the back neck length from X 0. With UClosure 0 a second notch is
		' placed the same distance in from the far CB end.
		dpP0.X = dBJewelNeckLength 'X direction
		dpP0.Y = 0 'Y direction
		FilledRectangleMarking(dpP0)
		If udtStyle.UClosure = 0 Then
			dpP0.X = dCollarLength - dBJewelNeckLength 'Change from line to arc on back
			dpP0.Y = 0 'Y direction
			FilledRectangleMarking(dpP0)
		End If

		If udtSetting.SeamAll > 0 Then
			AddSeams(Layer.UCollar, colUCollar, False)
		End If

		' Both label lines sit 2 past the shoulder notch, at Y 0.25 and 0.06, so they still fit
		' inside the 0.5 strip of style 38.
		gsPieceName = udtStyleText.CollarStyle & " Collar"
		dpP0.X = dBJewelNeckLength + 2 'X direction
		dpP0.Y = 0.25 'Y direction
		AddTextBP(dpP0, gsPieceName)

		dpP0.X = dBJewelNeckLength + 2 'X direction
		dpP0.Y = 0.06 'Y direction
		AddTextBP(dpP0, udtStyleText.UStyle)
	End Sub

#End Region

#Region "Collars"

#Region "Band Collar Without Seam Allowance"

	''' <summary>
	''' Same layout as the binding collar, but the height is always the collar width, there is no
	''' grainline and the label goes through DrawText.
	''' </summary>
	Friend Sub BandCollarOpenBack()
		'************************************************************************
		'* Procedure Name    : BandCollarOpenBack
		'* Arguments         : Nothing
		'* Returns           : Nothing
		'* Purpose           : draws the basic cut-on band collar
		'*
		'***********************************************************************
		'****************************Initialize local variables**************************

		gActiveCAD.SetLayer(-1, Layer.UCollar)
		gActiveCAD.SetColor(-1, colUCollar)

		'*******************************Calculate the collar neck length*******************

		GetExtensions(FExtension, BExtension)
		dCollarHeight = udtSetting.CollarWidth
		BExtension = 0.5

		'*****************************Define global values*******************************
		CbNeckPt.X = -gdBodyWidth 'X direction
		CbNeckPt.Y = udtMeas.Cb 'Y direction
		dpP0.X = CbNeckPt.X + 0.25 'X direction
		dpP0.Y = CbNeckPt.Y 'Y direction
		dBJewelNeckLength = LENGTHOFARC(CbNeckPt, dpP0, gdpBNeckPt)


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

		dpP0.X = 0 'X direction
		dpP0.Y = dCollarHeight 'Y direction
		dpP1.X = dCollarLength 'X direction
		dpP1.Y = dCollarHeight 'Y direction
		AddLineBP(dpP0, dpP1)

		dpP0.X = 0 'X direction
		dpP0.Y = 0 'Y direction
		dpP1.X = dCollarLength 'X direction
		dpP1.Y = 0 'Y direction
		AddLineBP(dpP0, dpP1)

		dpP0.X = 0 'X direction
		dpP0.Y = dCollarHeight / 2 'Y direction
		dpP1.X = dCollarLength 'X direction
		dpP1.Y = dCollarHeight / 2 'Y direction
		DrawMarkings(dpP0, dpP1)

		dpP0.X = dBJewelNeckLength 'X direction
		dpP0.Y = 0 'Y direction
		FilledRectangleMarking(dpP0)

		If udtStyle.UClosure = 0 Then
			dpP0.X = dCollarLength - dBJewelNeckLength 'X direction
			dpP0.Y = 0 'Y direction
			FilledRectangleMarking(dpP0)
		End If

		If udtSetting.SeamAll > 0 Then
			AddSeams(Layer.UCollar, colUCollar, False)
		End If

		gsPieceName = udtStyleText.CollarStyle & " Collar"
		dpP0.X = dBJewelNeckLength 'X direction
		dpP0.Y = udtSetting.CollarWidth - 1 'Y direction
		DrawText(dpP0, Layer.UCollar)

	End Sub

#End Region

#Region "Mandarin Collar For Open Back"

	''' <summary>
	''' Drawn on the lower-collar layer from CB at X 0 to CF. The neck edge is straight to the
	''' shoulder point and then arcs up to CF.
	''' </summary>
	Friend Sub MandarinCollarOpenBack()
		'**************************************************************************************
		'* Procedure Name    : MandarinCollarOpenBack                                   *
		'* Arguments         : Nothing                                                  *
		'* Returns           : Nothing                                                  *
		'* Purpose           : draws the basic mandarin  collar Open Back            *
		'***************************************************************************************
		'*******************************Initialize local variables************************

		gActiveCAD.SetLayer(-1, Layer.LCollar)
		gActiveCAD.SetColor(-1, colLCollar)

		GetExtensions(FExtension, BExtension)

		'*****************************Define global values*********************************

		CbNeckPt.X = -gdBodyWidth 'X direction
		CbNeckPt.Y = udtMeas.Cb 'Y direction
		dpP0.X = CbNeckPt.X + 0.25 'X direction
		dpP0.Y = CbNeckPt.Y 'Y direction
		dBJewelNeckLength = LENGTHOFARC(CbNeckPt, dpP0, gdpBNeckPt) 'get back neck length

		Dim dCFNeckLen As Double

		Select Case udtStyle.FNeckline
			Case 3, 16, 29
				' Necklines 3, 16 and 29 add only half the front neck length, e.g. back 3 and
				' front 4 give 5 instead of 7.
				dCFNeckLen = dBJewelNeckLength + gdFNeckLength / 2
			Case Else
				dCFNeckLen = dBJewelNeckLength + gdFNeckLength
		End Select

		dCollarHeight = udtSetting.CollarWidth

		CfNeckPt.X = dCFNeckLen
		' CF is raised 0.5 above the base line that holds the shoulder point, and the neck arc
		' spans the two.
		CfNeckPt.Y = 0.5
		ShldNeckPt.X = dBJewelNeckLength
		ShldNeckPt.Y = 0

		' P0 on the base line at 0.67 of the CF length (4.69 for a length of 7) only gives a
		' direction. Locate and LinePt both write into CfStylePt, so LinePt turns from the Locate
		' result.
		P0.X = dCFNeckLen * 0.67 '8/3/99
		P0.Y = 0
		Locate(CfNeckPt, P0, udtSetting.CollarWidth, CfStylePt)
		LinePt(CfNeckPt, CfStylePt, udtSetting.CollarWidth, -gdRAngle, CfStylePt)

		DrawCollarCB(dCollarHeight, "CB")

		dpP0.X = 0 'X direction
		dpP0.Y = 0 'Y direction
		dpP1.X = dBJewelNeckLength 'X direction
		dpP1.Y = 0 'Y direction
		AddLineBP(dpP0, dpP1)

		dpP0.X = ShldNeckPt.X + 0.25 'X direction
		dpP0.Y = ShldNeckPt.Y 'Y direction
		AddArcBP(ShldNeckPt, dpP0, CfNeckPt)

		DrawDiamondMarking(CfNeckPt)

		AddLineBP(CfNeckPt, CfStylePt)

		' Only neckline 1 gets CF text, 0.25 inside the CF point at mid height.
		Select Case udtStyle.FNeckline
			Case 1
				dpP0.X = CfNeckPt.X - 0.25 'X direction
				dpP0.Y = dCollarHeight / 2 'Y direction
				DrawCFText(dpP0)
		End Select

		dpP0.X = dBJewelNeckLength 'X direction
		dpP0.Y = dCollarHeight 'Y direction
		dpP1.X = dBJewelNeckLength + 0.25 'X direction
		dpP1.Y = dCollarHeight 'Y direction
		AddArcBP(dpP0, dpP1, CfStylePt)

		' P1 and the top-edge arc above must use CfStylePt before the two LocatePtArc calls
		' overwrite it. After that it only ends the arc marking.
		Locate(CfStylePt, CfNeckPt, dCollarHeight / 3, P1)

		dpP0.X = dBJewelNeckLength 'X direction
		dpP0.Y = dCollarHeight 'Y direction
		dpP1.X = dBJewelNeckLength + 0.25 'X direction
		dpP1.Y = dCollarHeight 'Y direction
		LocatePtArc(CfStylePt, dpP1, dpP0, 1.25, P0)
		LocatePtArc(CfStylePt, dpP1, dpP0, 1.5, CfStylePt)

		DrawArcMarkings(P1, P0, CfStylePt)

		dpP0.X = 0 'X direction
		dpP0.Y = dCollarHeight 'Y direction
		dpP1.X = dBJewelNeckLength 'X direction
		dpP1.Y = dCollarHeight 'Y direction
		AddLineBP(dpP0, dpP1)

		dpP0.X = dBJewelNeckLength 'X direction
		dpP0.Y = 0 'Y direction
		FilledRectangleMarking(dpP0)

		' The curved pieces pass True to AddSeams, while the straight binding, band and tie pieces
		' pass False.
		If udtSetting.SeamAll > 0 Then
			AddSeams(Layer.LCollar, colLCollar, True)
		End If

		dpP0.X = 1 'X direction
		dpP0.Y = dCollarHeight - 0.25 'Y direction
		gsPieceName = udtStyleText.CollarStyle & " Collar"

		' giBodySideXData is set just before DrawText only when BClosure is 0. Otherwise it keeps
		' its earlier value.
		If udtStyle.BClosure = 0 Then giBodySideXData = 209
		DrawText(dpP0, Layer.LCollar)

		'Separate pieces
		dpP0.X = 0 'X direction
		dpP0.Y = -4 'Y direction
		SeparatePieces(Layer.LCollar, dpP0)

	End Sub

#End Region

#Region "NehruCollar Open Back"

	''' <summary>
	''' Built like the mandarin collar, but the CF corners are moved along their arcs before
	''' drawing. A circle marks the top of the shoulder line.
	''' </summary>
	Friend Sub NehruCollarOpenBack()
		'**************************************************************************************
		'* Procedure Name    : NehruCollarOpenBack                                   *
		'* Arguments         : Nothing                                                  *
		'* Returns           : Nothing                                                  *
		'* Purpose           : draws the basic nehru collar open back *
		'***************************************************************************************
		'******************************Initialize local variables**************************

		gActiveCAD.SetLayer(-1, Layer.LCollar)
		gActiveCAD.SetColor(-1, colLCollar)

		GetExtensions(FExtension, BExtension)

		'******************************Define global values*******************************

		CbNeckPt.X = -gdBodyWidth 'X direction
		CbNeckPt.Y = udtMeas.Cb 'Y direction

		dpP0.X = CbNeckPt.X + 0.25 'X direction
		dpP0.Y = CbNeckPt.Y 'Y direction
		dBJewelNeckLength = LENGTHOFARC(CbNeckPt, dpP0, gdpBNeckPt) 'get back neck length

		Dim dCFNeckLen As Double
		Select Case udtStyle.FNeckline
			Case 3, 16, 29
				dCFNeckLen = dBJewelNeckLength + gdFNeckLength / 2
			Case Else
				dCFNeckLen = dBJewelNeckLength + gdFNeckLength
		End Select

		dCollarHeight = udtSetting.CollarWidth

		CfNeckPt.X = dCFNeckLen
		CfNeckPt.Y = 0.5
		ShldNeckPt.X = dBJewelNeckLength
		ShldNeckPt.Y = 0

		P0.X = dCFNeckLen * 0.67
		P0.Y = 0
		Locate(CfNeckPt, P0, udtSetting.CollarWidth, CfStylePt)
		LinePt(CfNeckPt, CfStylePt, udtSetting.CollarWidth, -gdRAngle, CfStylePt)

		DrawCollarCB(dCollarHeight, "CB")

		dpP0.X = 0 'X direction
		dpP0.Y = 0 'Y direction
		dpP1.X = dBJewelNeckLength 'X direction
		dpP1.Y = 0 'Y direction
		AddLineBP(dpP0, dpP1)

		' CfStylePt was already derived from the first CfNeckPt. LocatePtArc now writes a point
		' with distance 1 back into CfNeckPt, and the arc, CF line and diamond all use that moved
		' point.
		LocatePtArc(CfNeckPt, P0, ShldNeckPt, 1, CfNeckPt)
		AddArcBP(ShldNeckPt, P0, CfNeckPt)

		dpP0.X = dBJewelNeckLength 'X direction
		dpP0.Y = dCollarHeight 'Y direction
		dpP1.X = dBJewelNeckLength + 0.25 'X direction
		dpP1.Y = dCollarHeight 'Y direction
		' The top arc end is likewise moved with distance 1 before that arc is drawn.
		LocatePtArc(CfStylePt, dpP1, dpP0, 1, CfStylePt)
		AddArcBP(dpP0, dpP1, CfStylePt)

		AddLineBP(CfNeckPt, CfStylePt)

		DrawDiamondMarking(CfNeckPt)

		dpP0.X = 0 'X direction
		dpP0.Y = dCollarHeight 'Y direction
		dpP1.X = dBJewelNeckLength 'X direction
		dpP1.Y = dCollarHeight 'Y direction
		AddLineBP(dpP0, dpP1)

		dpP0.X = dBJewelNeckLength 'X direction
		dpP0.Y = 0 'Y direction
		FilledRectangleMarking(dpP0)

		dpP0.X = dBJewelNeckLength 'X direction
		dpP0.Y = dCollarHeight 'Y direction
		FilledCircleMarking(dpP0)

		If udtSetting.SeamAll > 0 Then
			AddSeams(Layer.LCollar, colLCollar, True)
		End If

		dpP0.X = 1 'X direction
		dpP0.Y = dCollarHeight - 0.25 'Y direction

		gsPieceName = udtStyleText.CollarStyle & " Collar"

		If udtStyle.BClosure = 0 Then giBodySideXData = 209
		DrawText(dpP0, Layer.LCollar)

		'Separate pieces
		dpP0.X = 0 'X direction
		dpP0.Y = -4 'Y direction
		SeparatePieces(Layer.LCollar, dpP0)

	End Sub

#End Region

#Region "Tie Collar For Open Back"

	''' <summary>
	''' A CB-to-CF rectangle whose far end carries the tie extension. The CF helper gets an
	''' extension of 0.
	''' </summary>
	Friend Sub TieCollarOpenBack()
		'************************************************************************************
		'* Procedure Name    : TieCollarOpenBack                                         *
		'* Arguments         : Nothing                                                    *
		'* Returns           : Nothing                                                    *
		'* Purpose           : this sub is used to draw the basic collar                  *
		'************************************************************************************

		'*********************************Initialize local variables*******************************

		gActiveCAD.SetLayer(-1, Layer.UCollar)
		gActiveCAD.SetColor(-1, colUCollar)

		'*****************************Define global values***********************************

		CbNeckPt.X = -gdBodyWidth 'X direction
		CbNeckPt.Y = udtMeas.Cb 'Y direction
		dpP0.X = CbNeckPt.X + 0.25 'X direction
		dpP0.Y = CbNeckPt.Y 'Y direction
		dBJewelNeckLength = LENGTHOFARC(CbNeckPt, dpP0, gdpBNeckPt) 'get back neck length
		dCollarLength = dBJewelNeckLength + gdFNeckLength
		dCollarHeight = udtSetting.CollarWidth

		'********************draw the collar using given height and length*****************
		DrawCollarCF(dCollarHeight, dCollarLength, 0, "CF")
		DrawCollarCB(dCollarHeight, "CB")

		dpP0.X = 0 'X direction
		dpP0.Y = 0 'Y direction
		dpP1.X = dCollarLength 'X direction
		dpP1.Y = 0 'Y direction
		AddLineBP(dpP0, dpP1)

		dpP0.X = dCollarLength 'X direction
		dpP0.Y = dCollarHeight 'Y direction
		dpP1.X = 0 'X direction
		dpP1.Y = dCollarHeight 'Y direction
		AddLineBP(dpP0, dpP1)

		' The tie ends run past the collar length, the top by 20 and the bottom by 19.5, joined by
		' a slanted end. For length 7.5 they end at X 27.5 on top and 27 below.
		dpP0.X = dBJewelNeckLength + gdFNeckLength + 20 'X direction
		dpP0.Y = dCollarHeight 'Y direction
		dpP1.X = dBJewelNeckLength + gdFNeckLength 'X direction
		dpP1.Y = dCollarHeight 'Y direction
		AddLineBP(dpP0, dpP1)

		dpP0.X = dBJewelNeckLength + gdFNeckLength + 19.5 'X direction
		dpP0.Y = 0 'Y direction
		dpP1.X = dBJewelNeckLength + gdFNeckLength 'X direction
		dpP1.Y = 0 'Y direction
		AddLineBP(dpP0, dpP1)

		dpP0.X = dBJewelNeckLength + gdFNeckLength + 19.5 'X direction
		dpP0.Y = 0 'Y direction
		dpP1.X = dBJewelNeckLength + gdFNeckLength + 20 'X direction
		dpP1.Y = dCollarHeight 'Y direction
		AddLineBP(dpP0, dpP1)

		dpP0.X = 2 'X direction
		dpP0.Y = 0 'Y direction
		dpP1.X = 2 'X direction
		dpP1.Y = dCollarHeight 'Y direction
		DrawBiasGrainline(dpP0, dpP1, -gd45Angle)

		dpP0.X = dBJewelNeckLength 'X direction
		dpP0.Y = 0 'Y direction
		FilledRectangleMarking(dpP0)

		If udtSetting.SeamAll > 0 Then

			' The seam marks at X 0 start on each edge and run outward by the allowance, e.g.
			' allowance 0.5 and height 2 give Y 2 to 2.5 and 0 to -0.5.
			dpP0.X = 0 'X direction
			dpP0.Y = dCollarHeight 'Y direction
			dpP1.X = 0 'X direction
			dpP1.Y = dCollarHeight + udtSetting.SeamAll 'Y direction
			DrawMarkings(dpP0, dpP1)

			dpP0.X = 0 'X direction
			dpP0.Y = 0 'Y direction
			dpP1.X = 0 'X direction
			dpP1.Y = -udtSetting.SeamAll 'Y direction
			DrawMarkings(dpP0, dpP1)

			AddSeams(Layer.UCollar, colUCollar, False)
		End If

		dpP0.X = dBJewelNeckLength + 1 'X direction
		dpP0.Y = dCollarHeight - 0.5 'Y direction
		gsPieceName = udtStyleText.CollarStyle & " Collar"
		DrawText(dpP0, Layer.UCollar)


	End Sub

#End Region

#Region "Neck Lines: Cut-On Band Collar With No Seam Allowance For Open Back"

	''' <summary>
	''' Same construction as CutOnBandCollar, except the back neck length is measured from the back
	''' neck arc instead of gdBNeckLength.
	''' </summary>
	Friend Sub CutOnBandCollarOpenBack()
		'***************************************************************************************
		'* Procedure Name    : CutOnBandCollarOpenBack                                      *
		'* Arguments         : Nothing                                                      *
		'* Returns           : Nothing                                                      *
		'* Purpose           : this sub is used to draw the basic collar                    *
		'* Note              : This collar does not have a seam allowance                   *
		'***************************************************************************************
		Dim dNeckSpread As Double
		Dim dCfNeckLength As Double
		Dim dBandHeight As Double

		'***********************************Initialize local variables*****************************

		gActiveCAD.SetLayer(-1, Layer.UCollar)
		gActiveCAD.SetColor(-1, colUCollar)

		GetExtensions(FExtension, BExtension)

		'*****************************Define global values*******************************

		CbNeckPt.X = -gdBodyWidth 'X direction
		CbNeckPt.Y = udtMeas.Cb 'Y direction
		dpP0.X = CbNeckPt.X + 0.25 'X direction
		dpP0.Y = CbNeckPt.Y 'Y direction
		dBJewelNeckLength = LENGTHOFARC(CbNeckPt, dpP0, gdpBNeckPt)
		dBandHeight = udtSetting.CollarWidth
		dNeckSpread = udtSetting.CollarWidth * 2
		dCfNeckLength = dBJewelNeckLength + gdFNeckLength
		CfNeckPt.X = dBJewelNeckLength + gdFNeckLength 'X direction
		' The CF point height comes from CollarBandHeight while the spread comes from CollarWidth,
		' so the two settings move these independently.
		CfNeckPt.Y = udtSetting.CollarBandHeight / 2 'Y direction
		ShldNeckPt.X = dBJewelNeckLength 'X direction
		ShldNeckPt.Y = 0 'Y direction

		'**************************Draw Collar***********************************************

		DrawCollarCB(dNeckSpread, "CB")

		dpP0.X = 0 'X direction
		dpP0.Y = 0 'Y direction
		AddLineBP(dpP0, ShldNeckPt)

		dpP0.X = ShldNeckPt.X + 0.25 'X direction
		dpP0.Y = 0 'Y direction
		AddArcBP(ShldNeckPt, dpP0, CfNeckPt)

		LocatePtArc(CfNeckPt, dpP0, ShldNeckPt, dNeckSpread / 2, P0)
		LinePt(CfNeckPt, P0, dNeckSpread / 2, -gdRAngle, P0)
		AddLineBP(CfNeckPt, P0)

		' The CF edge steps 1 in and rises to the spread plus 1, where the top arc from CB meets
		' it. Width 1.5 with P0.X 8 gives (7,1.5), then (7,4), with the arc starting at (0,3).
		dpP0.X = P0.X - 1 'X direction
		dpP0.Y = dNeckSpread / 2 'Y direction
		AddLineBP(P0, dpP0)

		dpP0.X = P0.X - 1 'X direction
		dpP0.Y = dNeckSpread / 2 'Y direction
		dpP1.X = P0.X - 1 'X direction
		dpP1.Y = dNeckSpread + 1 'Y direction
		AddLineBP(dpP0, dpP1)

		dpP0.X = 0 'X direction
		dpP0.Y = dNeckSpread 'Y direction
		dpP1.X = 1 'X direction
		dpP1.Y = dNeckSpread 'Y direction
		dpP2.X = P0.X - 1 'X direction
		dpP2.Y = dNeckSpread + 1 'Y direction
		AddArcBP(dpP0, dpP1, dpP2)

		dpP0.X = 0 'X direction
		dpP0.Y = dNeckSpread / 2 'Y direction
		dpP1.X = P0.X - 1 'X direction
		dpP1.Y = dNeckSpread / 2 'Y direction
		DrawMarkings(dpP0, dpP1)

		dpP0.X = dBJewelNeckLength 'X direction
		dpP0.Y = 0 'Y direction
		FilledCircleMarking(dpP0)

		DrawDiamondMarking(CfNeckPt)

		If udtSetting.SeamAll > 0 Then
			AddSeams(Layer.UCollar, colUCollar, True)
		End If

		dpP0.X = dBJewelNeckLength 'X direction
		dpP0.Y = udtSetting.CollarWidth / 2 'Y direction
		gsPieceName = udtStyleText.CollarStyle & " Collar"
		DrawText(dpP0, Layer.UCollar)

	End Sub

#End Region

#Region "Private Collar Drawing"

	''' <summary>
	''' The FExtension parameter hides the module field of the same name, so the caller's value sets
	''' the box width past the end line. Style 63 draws only the end line and its label. Like
	''' DrawCollarCB, this overwrites dpP0 and dpP1.
	''' </summary>
	Private Sub DrawCollarCF(ByVal dCollarHeight As Double, ByVal dCollarLength As Double, ByVal FExtension As Double, ByVal sText As String)
		'********************************************************************************
		'* Procedure Name   : DrawCollarCF                                            *
		'* Arguments        : Nothing                                                   *
		'* Returns          : Nothing                                                   *
		'* Purpose          : Draws the CF for the collar shape            *
		'********************************************************************************

		If udtStyle.CollarStyle = 63 Then '1/2in band
			dpP0.X = dCollarLength 'X direction
			dpP0.Y = 0 'Y direction
			dpP1.X = dCollarLength 'X direction
			dpP1.Y = dCollarHeight 'Y direction
			DrawCF(dpP0, dpP1)

			dpP0.X = dCollarLength - 0.125 'X direction
			dpP0.Y = 0.125 'Y direction
			AddText(dpP0, sText, 90, 0.125)
		Else
			dpP0.X = dCollarLength 'X direction
			dpP0.Y = 0 'Y direction
			dpP1.X = dCollarLength 'X direction
			dpP1.Y = dCollarHeight 'Y direction

			DrawCF(dpP0, dpP1)

			dpP0.X = dCollarLength - 0.125 'X direction
			dpP0.Y = 0.125 'Y direction
			AddText(dpP0, sText, 90, 0.125)

			dpP0.X = dCollarLength + FExtension 'X direction
			dpP0.Y = 0 'Y direction
			dpP1.X = dCollarLength + FExtension 'X direction
			dpP1.Y = dCollarHeight 'Y direction
			AddLineBP(dpP0, dpP1)

			dpP0.X = dCollarLength 'X direction
			dpP0.Y = dCollarHeight 'Y direction
			dpP1.X = dCollarLength + FExtension 'X direction
			dpP1.Y = dCollarHeight 'Y direction
			AddLineBP(dpP0, dpP1)

			dpP0.X = dCollarLength 'X direction
			dpP0.Y = 0 'Y direction
			dpP1.X = dCollarLength + FExtension 'X direction
			dpP1.Y = 0 'Y direction
			AddLineBP(dpP0, dpP1)
		End If

	End Sub

	''' <summary>
	''' Unlike DrawCollarCF, the extension width here is the module-level BExtension, not a
	''' parameter, as the calling routine set it. After BandCollarOpenBack the box spans X -0.5
	''' to 0. The mandarin, Nehru and cut-on routines take it from GetExtensions.
	''' </summary>
	Private Sub DrawCollarCB(ByVal dCollarHeight As Double, ByVal sText As String)
		'********************************************************************************
		'* Procedure Name : DrawCollarCB                                              *
		'* Arguments      : Nothing                                                     *
		'* Returns        : Nothing                                                     *
		'* Purpose        :Draws the CB for the collar shape            *
		'********************************************************************************

		If udtStyle.CollarStyle = 63 Then '1/2in band
			dpP0.X = 0 'X direction
			dpP0.Y = 0 'Y direction
			dpP1.X = 0 'X direction
			dpP1.Y = dCollarHeight 'Y direction
			DrawCB(dpP0, dpP1)

			dpP0.X = 0.125 'X direction
			dpP0.Y = dCollarHeight - 0.25 'Y direction
			AddText(dpP0, sText, -90, 0.125)
		Else
			dpP0.X = 0 'X direction
			dpP0.Y = 0 'Y direction
			dpP1.X = 0 'X direction
			dpP1.Y = dCollarHeight 'Y direction
			DrawCB(dpP0, dpP1)

			dpP0.X = 0.125 'X direction
			dpP0.Y = dCollarHeight - 0.25 'Y direction
			AddText(dpP0, sText, -90, 0.125)

			dpP0.X = -BExtension 'X direction
			dpP0.Y = 0 'Y direction
			dpP1.X = -BExtension 'X direction
			dpP1.Y = dCollarHeight 'Y direction
			AddLineBP(dpP0, dpP1)

			dpP0.X = 0 'X direction
			dpP0.Y = dCollarHeight 'Y direction
			dpP1.X = -BExtension 'X direction
			dpP1.Y = dCollarHeight 'Y direction
			AddLineBP(dpP0, dpP1)

			dpP0.X = 0 'X direction
			dpP0.Y = 0 'Y direction
			dpP1.X = -BExtension 'X direction
			dpP1.Y = 0 'Y direction
			AddLineBP(dpP0, dpP1)
		End If

	End Sub

#End Region

#End Region

End Module
