' Generates hem-treatment pattern pieces (straight, tapered, circular and offset ruffles, pointed
' and scalloped edge templates, godets, ribbing, knife pleats, petal hems, bands and a gusset) by
' sending lines, arcs, circles and labels to gActiveCAD. Each Friend Sub stands alone and follows
' the same path: it sets the layer and colour, derives dimensions from the shared settings and
' hemline globals, and draws the outline around the origin. It then sets gsPieceName before each
' text call, adds seams when udtSetting.SeamAll is above zero, and hands a placement offset to
' SeparatePieces, mostly chosen by giGarmentType. The module-level points and bReturnVal are
' scratch state overwritten by every sub, and several subs also write back into gdRuffleLength or
' udtSetting, so the order in which callers invoke them changes what later subs draw.
Option Strict Off
Option Explicit On
Module modHemlineTreatments
	
	''' <summary>
	''' Scratch points reused by all subs; their coordinates are overwritten step by step, so any
	''' coordinate not reassigned before a draw call keeps its earlier value.
	''' </summary>
	Dim dpP0 As Point2d
	Dim dpP1 As Point2d
	Dim dpP2 As Point2d
	''' <summary>
	''' Result of gActiveCAD.last; each copy-count or do-not-copy tag is set only when it is True,
	''' and it is read straight after the draw call it applies to.
	''' </summary>
	Dim bReturnVal As Boolean
	
	''' <summary>
	''' Draws one rectangular ruffle strip to the left of the origin, half the gathered length wide
	''' and twice the ruffle width tall, labels it with a cut count, then offsets it by garment
	''' type.
	''' </summary>
	Friend Sub StraightRuffles(ByVal dRuffleWidth As Double)
		
		'Draw the ruffle/hemline and put it in the side bar ready for placement.
		
		gActiveCAD.SetLayer((- 1), 142)
		gActiveCAD.SetColor((- 1), colRuffle)
		
		'7/18/01 changed variable to udtSetting.RuffleWidth.cameo8
		if dRuffleWidth=0 then dRuffleWidth = udtSetting.RuffleWidth
        ' Gathered length plus both seam allowances, halved; e.g. gdRuffleLength 40, RuffleGathers
        ' 1.5 and SeamAll 0.625 give (60 + 1.25) / 2 = 30.625.
        Dim dRuffleLength As Double = (gdRuffleLength * udtSetting.RuffleGathers + (udtSetting.SeamAll * 2.0#)) / 2.0#
        ' Strip height is twice the width, e.g. a width of 3 gives 6; the top edge and label
        ' height are both taken from it.
        Dim dRuffleLengthTotal As Double = dRuffleWidth * 2.0#
		
		dpP0.X = 0.0#
		dpP0.Y = 0.0#
		dpP1.X = 0.0#
        dpP1.Y = dRuffleLengthTotal
        ' Right edge first, then top, bottom and left; together they close a rectangle spanning x
        ' from -dRuffleLength to 0 and y from 0 to dRuffleLengthTotal.
        AddLineBP(dpP1, dpP0)
		
		dpP0.X = 0.0#
        dpP0.Y = dRuffleLengthTotal
        dpP1.X = -dRuffleLength
        dpP1.Y = dRuffleLengthTotal
        AddLineBP(dpP0, dpP1)
		
		dpP0.X = -dRuffleLength
		dpP0.Y = 0
		dpP1.Y = 0
		dpP1.X = 0
        AddLineBP(dpP0, dpP1)

        dpP0.X = -dRuffleLength
        dpP0.Y = 0.0#
        dpP1.X = -dRuffleLength
        dpP1.Y = dRuffleLengthTotal
        AddLineBP(dpP1, dpP0)
		
		' Label goes at the horizontal centre, three quarters of the way up; in the example above
		' that is (-15.3125, 4.5).
		dpP0.X = -dRuffleLength / 2.0#
        dpP0.Y = dRuffleLengthTotal * 0.75
		gsPieceName = "Front/Back"
        DrawText(dpP0, 142)	' draw text
		
		'moving down to put next text
		dpP0.Y = dpP0.Y - 1.0#
		
		' Cut-count text depends on garment type and lower style; where copy data is set, its
		' number is one less than the printed count, e.g. NumTiers 1 prints Cut 6 and stores 5.
		Select Case giGarmentType
			
			Case 3, 8
				Select Case udtStyleText.LStyle
					
					Case "Flounced"
						gsPieceName = "Cut " & (udtStyle.NumTiers + 2) * 2
                        DrawTextToAngle(dpP0, 0.0#)
                        ' last is read right after the label is drawn, and the copy data is set
                        ' only when it returns True.
                        bReturnVal = gActiveCAD.last(glEHandle0)
                        If bReturnVal = True Then SetNumCopiesXData(glEHandle0, (((udtStyle.NumTiers + 2) * 2) - 1))
					' The petticoat label points to the guide sheet and attaches no copy data.
					Case "Petticoat"
						gsPieceName = "Cut as specified in Guide Sheet"
                        DrawTextToAngle(dpP0, 0.0#)
						
					Case Else
						gsPieceName = "Cut 4"
						DrawTextToAngle(dpP0, 0.0#)
                        bReturnVal = gActiveCAD.last(glEHandle0)
                        If bReturnVal = True Then SetNumCopiesXData(glEHandle0, 3)
				End Select
				
			' Types 5 and 6 print Cut 2 and attach no copy data.
			Case 5, 6
				gsPieceName = "Cut 2"
                DrawTextToAngle(dpP0, 0.0#)
				
			Case Else
				gsPieceName = "Cut 4"
                DrawTextToAngle(dpP0, 0.0#)
                bReturnVal = gActiveCAD.last(glEHandle0)
                If bReturnVal = True Then SetNumCopiesXData(glEHandle0, 3)
		End Select
		
		' change placement of pieces
		Select Case giGarmentType
			' These offsets use udtSetting.RuffleWidth, not the dRuffleWidth argument; e.g.
			' FinLength 20 and RuffleWidth 2 give a raglan offset of (0, -28).
			Case 13, 14
			  Select Case udtStyleText.UStyle
                  Case "Raglan"
                      dpP0.X = 0.0#
                      dpP0.Y = -(udtSetting.FinLength + (udtSetting.RuffleWidth * 4.0#))
                  Case "Sleeper"
                      dpP0.X = gdRuffleLength * 1.5#
                      dpP0.Y = -(udtSetting.FinLength + (udtSetting.RuffleWidth * 6.0#))
				  Case Else
                      dpP0.X = gdRuffleLength * 1.5#
                      dpP0.Y = 0.0#
				End Select
			
			Case 5, 6
                ' Pants move the strip right by its own length plus 6 and down by twice its
                ' height, e.g. (36.625, -12) for the example strip.
                dpP0.X = dRuffleLength + 6.0#
                dpP0.Y = -(dRuffleLengthTotal * 2.0#)
			
			Case 3, 8
                dpP0.X = 0.0#
                dpP0.Y = -(udtSetting.RuffleWidth * 4.0#)
			
			Case Else
                dpP0.X = 0.0#
                dpP0.Y = -(udtSetting.FinLength + udtSetting.RuffleWidth * 4.0#)
		
		End Select
		
        SeparatePieces(142, dpP0)
		
		' Here seams are added after SeparatePieces, whereas most other subs that call AddSeams do
		' so before it.
		If udtSetting.SeamAll > 0 Then
            AddSeams(142, colRuffle, True)
		End If
	End Sub
	
	''' <summary>
	''' Draws a circular ruffle as two concentric circles around the origin, an inner one whose
	''' circumference is the hem length and an outer one further out by the width plus 0.25, slit by
	''' a radial line and given an optional inner seam circle.
	''' </summary>
	Friend Sub CircularRuffles(ByVal dRuffleWidth As Double)
		
		'Draw the ruffle/hemline and put it in the side bar ready for placement.
		
        Dim x As Integer = 0

		Dim Radius As Double
		Dim RadiusTotal As Double
		Dim dCircumference As Double

		gActiveCAD.SetLayer(- 1, 142)
		gActiveCAD.SetColor(- 1, colRuffle)
		
        ' A zero width falls back to a fixed 2 here rather than to the setting used by
        ' StraightRuffles.
        If dRuffleWidth = 0.0# Then dRuffleWidth = 2.0#
		
        RadiusTotal = dRuffleWidth + 0.25

		' Overwrites the global gdRuffleLength, which other subs read later: pants use one pass
		' round both hemlines, other garments twice that.
		Select Case giGarmentType
			Case 5, 6
				gdRuffleLength = gdFHemline + gdBHemline
			Case Else
				gdRuffleLength = (gdFHemline + gdBHemline) * 2
		End Select
		
		Select Case udtStyleText.LStyle
			
			Case "Flounced"
				dCircumference = gdRuffleLength
			Case Else
				dCircumference = gdRuffleLength + (udtSetting.SeamAll * 2)
		End Select
		' Radius is circumference / 2π; e.g. hemlines 10 and 10 on a non-flounced garment 3 with
		' SeamAll 0.5 give C = 41 and a radius of about 6.525.
		Radius = dCircumference / 6.28318530717958
		
		dpP0.X = x
		dpP0.Y = x
		dpP1.X = x - Radius
		dpP1.Y = x
        ' Inner circle, centred on the origin and passing through (-Radius, 0).
        AddCircleBP(dpP0, dpP1)
		
		' The outer circle is drawn in the seam colour; with width 2 its radius is 6.525 + 2.25 =
		' 8.775.
		gActiveCAD.SetColor((- 1), colSeams)
		
		dpP0.X = x
		dpP0.Y = x
		dpP1.X = x - Radius - RadiusTotal
		dpP1.Y = x
        AddCircleBP(dpP0, dpP1)
		
		' Tags go on the entity last reports straight after the outer circle; flounced tiers 1 to
		' 3 store 2 to 4 copies, and any other tier count stores nothing.
		Select Case giGarmentType
			Case 3, 8
				Select Case udtStyleText.LStyle
			
					Case "Flounced"
						Select Case udtStyle.NumTiers
					
							Case 1
                                bReturnVal = gActiveCAD.last(glEHandle0)
                                If bReturnVal = True Then SetNumCopiesXData(glEHandle0, 2)
							Case 2
                                bReturnVal = gActiveCAD.last(glEHandle0)
                                If bReturnVal = True Then SetNumCopiesXData(glEHandle0, 3)
							Case 3
                                bReturnVal = gActiveCAD.last(glEHandle0)
                                If bReturnVal = True Then SetNumCopiesXData(glEHandle0, 4)
						End Select
                        
					Case Else
                        bReturnVal = gActiveCAD.last(glEHandle0)
                        If bReturnVal = True Then SetDoNotCopyXData(glEHandle0)
				End Select
			
			' Types 2, 4 and 7 get do-not-copy; types not listed in this Select get no tag.
			Case 2, 4, 7
                bReturnVal = gActiveCAD.last(glEHandle0)
                If bReturnVal = True Then SetDoNotCopyXData(glEHandle0)
		End Select
		
		' Radial slit along the negative x axis from the inner circle moved in by SeamAll out to
		' the outer circle, e.g. from -6.025 to -8.775.
		dpP0.X = x - Radius + udtSetting.SeamAll
		dpP0.Y = x
		
		dpP1.X = x - Radius - RadiusTotal
		dpP1.Y = x
        AddLineBP(dpP0, dpP1)
		
		' Seam circle of radius Radius - SeamAll, matching the inner end of the slit.
		If udtSetting.SeamAll > 0 Then
			dpP0.X = x
			dpP0.Y = x
			dpP1.X = x - Radius + udtSetting.SeamAll
			dpP1.Y = x
            AddCircleBP(dpP0, dpP1)
		End If
		
		' Labels start at the common centre of the circles and step downward from there.
		dpP0.X = x
		dpP0.Y = x
		DrawText(dpP0, 142)	' Draw text
		
		dpP0.Y = dpP0.Y - 1.0#
		
		'1/14/02 put here to change placement of cut name
		Select Case giGarmentType
			
			Case 3, 8
				
				' The flounced label uses the text form of the tier count and drops a further
				' 0.375 below the first line.
				If udtStyleText.LStyle = "Flounced" Then
					gsPieceName = "Cut " & udtStyleText.NumTiers
					dpP0.Y = dpP0.Y - 0.375
					DrawTextToAngle(dpP0, 0.0#)
				End If
		End Select
		'---------------------------------------------------
		
		gsPieceName = "1/4 in (.6 cm) Hem"
		' The hem note sits another 0.25 lower, so its position depends on whether the flounced
		' label was drawn.
		dpP0.Y = dpP0.Y - 0.25
		DrawTextToAngle(dpP0, 0.0#)
		
		' change placement of pieces
		Select Case giGarmentType
			
			' Types not listed, and type 3 with ULength outside 1 to 4, leave dpP0 at the hem-note
			' position, which then becomes the offset.
			Case 13
			
			  Select Case udtStyleText.UStyle
				Case "Raglan"
                      dpP0.X = 0.0#
                      dpP0.Y = -(udtSetting.FinLength + (udtSetting.RuffleWidth * 4.0#))
				Case "Sleeper"
                      dpP0.X = gdRuffleLength * 1.5#
                      dpP0.Y = -(udtSetting.FinLength + (udtSetting.RuffleWidth * 6.0#))
				Case Else
                      dpP0.X = gdRuffleLength * 1.5#
                      dpP0.Y = 0.0#
				End Select
		
			Case 2, 4, 7
                dpP0.X = -3.0#
                dpP0.Y = -(udtSetting.FinLength + udtSetting.HemWidth + udtSetting.RuffleWidth * 7.0#)
			
			Case 3
				Select Case udtStyle.ULength
					Case 1, 2
                        dpP0.X = -3.0#
                        dpP0.Y = -(udtSetting.FinLength / 2.0#)
					Case 3, 4
                        dpP0.X = -(udtSetting.FinLength + 3)
                        dpP0.Y = -(udtSetting.FinLength * 1.5#)
				End Select

			Case 6
            dpP0.X = 12.0#
            dpP0.Y = 8.0#
			
			Case 14
            dpP0.X = udtSetting.FinLength / 1.2
            dpP0.Y = 6.0#
			
			Case 8
            dpP0.X = udtSetting.FinLength
            dpP0.Y = 3.0#
		
		End Select
		
        SeparatePieces(142, dpP0)
		
	End Sub
	
    ''' <summary>
    ''' Draws an 8-unit template with four triangular points, each 2 wide, hanging below a straight
    ''' edge at the ruffle width, plus a seam-coloured copy of the points 0.559 lower and side lines
    ''' joining the two.
    ''' </summary>
    Friend Sub PointedTemplate()
		
		Dim i As Integer
		Dim dRuffleLength As Double
		Dim dPlaceR As Double
		Dim dPiecePlace As Double
		Dim d2ndPiecePlace As Double
		Dim dR As Double
		Dim dSpace As Double
		Dim dPoint As Double
		
		gActiveCAD.SetLayer((- 1), 142)
		gActiveCAD.SetColor((- 1), colRuffle)
		
        ' A zero ruffle width is replaced by 2 and written back to udtSetting, so later subs see 2
        ' as well.
        If udtSetting.RuffleWidth = 0.0# Then udtSetting.RuffleWidth = 2.0#
		
		dRuffleLength = gdRuffleLength
        dPlaceR = 2.0#
		dR = udtSetting.RuffleWidth
		dSpace = dRuffleLength / dPlaceR
		' Total span is 4 × 2 = 8, giving four points of width dPlaceR.
		dPiecePlace = 4.0# * dPlaceR
		d2ndPiecePlace = dPlaceR
		
		gActiveCAD.SetColor((- 1), colSeams)
		
		' Seam line reaching 0.25 past both ends and SeamAll above the top edge, marked
		' do-not-copy.
		dpP0.X = -0.25
		dpP0.Y = dR + udtSetting.SeamAll
		dpP1.X = dPiecePlace + 0.25
		dpP1.Y = dR + udtSetting.SeamAll
        AddLineBP(dpP0, dpP1)
        bReturnVal = gActiveCAD.last(glEHandle0)
        If bReturnVal = True Then SetDoNotCopyXData(glEHandle0)
		
		gActiveCAD.SetColor((- 1), colRuffle)
		
		dpP0.X = 0.0#
		dpP0.Y = dR
		dpP1.X = dPiecePlace
		dpP1.Y = dR
        AddLineBP(dpP0, dpP1)
		
		dpP0.X = 0.0#
		dpP0.Y = dR
		dpP1.X = 0.0#
		dpP1.Y = dR + udtSetting.SeamAll
        AddLineBP(dpP0, dpP1)
		
		dpP0.X = dPiecePlace
		dpP0.Y = dR
		dpP1.X = dPiecePlace
		dpP1.Y = dR + udtSetting.SeamAll
        AddLineBP(dpP0, dpP1)
		
		' dPoint starts at 0 as an unassigned Double. Each pass draws both legs of one point to an
		' apex midway between dPoint and d2ndPiecePlace at y = 0, so apexes fall at x = 1, 3, 5
		' and 7, leaving dPoint at 8 and d2ndPiecePlace at 10.
		For i = 1 To 4
			
			dpP0.X = 0.0# + dPoint
			dpP0.Y = dR
			dpP1.X = (d2ndPiecePlace + dPoint) / 2.0#
			dpP1.Y = 0.0#
            AddLineBP(dpP0, dpP1)
			
			dpP0.X = d2ndPiecePlace
			dpP0.Y = dR
			dpP1.X = (d2ndPiecePlace + dPoint) / 2.0#
			dpP1.Y = 0.0#
            AddLineBP(dpP0, dpP1)
			
			dPoint = dPlaceR * i
			d2ndPiecePlace = d2ndPiecePlace + dPlaceR
		Next 
		
		' Counters are reset so the second loop repeats the same four points shifted down by 0.559
		' in the seam colour.
		dPoint = 0.0#
		d2ndPiecePlace = dPlaceR
		gActiveCAD.SetColor((- 1), colSeams)
		
		For i = 1 To 4
			
			dpP0.X = 0.0# + dPoint
			dpP0.Y = dR - 0.559
			dpP1.X = (d2ndPiecePlace + dPoint) / 2.0#
			dpP1.Y = - 0.559
            AddLineBP(dpP0, dpP1)
			
			dpP0.X = d2ndPiecePlace
			dpP0.Y = dR - 0.559
			dpP1.X = (d2ndPiecePlace + dPoint) / 2.0#
			dpP1.Y = - 0.559
            AddLineBP(dpP0, dpP1)
			
			dPoint = dPlaceR * i
			d2ndPiecePlace = d2ndPiecePlace + dPlaceR
		Next 
		
		dpP0.X = -0.25
		dpP0.Y = dR + udtSetting.SeamAll
		dpP1.X = -0.25
		dpP1.Y = dR - 0.059
        AddLineBP(dpP0, dpP1)
		
		dpP0.X = -0.25
		dpP0.Y = dR - 0.059
		dpP0.X = 0.0#
		dpP0.Y = dR - 0.559
        AddLineBP(dpP0, dpP1)
		
		' After the loops d2ndPiecePlace is 10, so this x is 10 - 2 + 0.25 = 8.25, the right end
		' that matches the seam line.
		dpP0.X = d2ndPiecePlace - dPlaceR + 0.25
		dpP0.Y = dR + udtSetting.SeamAll
		dpP1.X = d2ndPiecePlace - dPlaceR + 0.25
		dpP1.Y = dR - 0.059
        AddLineBP(dpP0, dpP1)
		
		dpP0.X = d2ndPiecePlace - dPlaceR + 0.25
		dpP0.Y = dR - 0.059
		dpP0.X = d2ndPiecePlace - dPlaceR
		dpP0.Y = dR - 0.559
        AddLineBP(dpP0, dpP1)
		
		' Label sits just inside the top-left corner; the piece is then offset by (7, 0).
		dpP0.X = 0.25
        dpP0.Y = dR
        gsPieceName = "Pointed Template"
        DrawText(dpP0, 142)	' Draw text
		
		dpP0.X = 7.0#
		dpP0.Y = 0.0#
        SeparatePieces(142, dpP0)
    End Sub
	
    ''' <summary>
    ''' Builds the same 8-unit frame as PointedTemplate but replaces each point with a three-point
    ''' arc, giving four scallops on the ruffle line and four more 0.559 lower in the seam colour.
    ''' </summary>
    Friend Sub ScallopedTemplate()
		
		Dim i As Integer
		Dim dRuffleLength As Double
		Dim dPlaceR As Double
		Dim dPiecePlace As Double
		Dim d2ndPiecePlace As Double
		Dim dR As Double
		Dim dSpace As Double
		Dim dPoint As Double
		Dim dpOne As Point2d
		Dim dpTwo As Point2d
		Dim dpThree As Point2d
		gActiveCAD.SetLayer((- 1), 142)
        gActiveCAD.SetColor((- 1), colRuffle)
		
        If udtSetting.RuffleWidth = 0.0# Then udtSetting.RuffleWidth = 2.0#
		
		dRuffleLength = gdRuffleLength
        dPlaceR = 2.0#
		dR = udtSetting.RuffleWidth
		dSpace = dRuffleLength / dPlaceR
        dPiecePlace = 4.0# * dPlaceR
		d2ndPiecePlace = dPlaceR
		
		gActiveCAD.SetColor((- 1), colSeams)
		
        dpP0.X = -0.25
        dpP0.Y = dR + udtSetting.SeamAll
        dpP1.X = dPiecePlace + 0.25
        dpP1.Y = dR + udtSetting.SeamAll
        AddLineBP(dpP0, dpP1)
        bReturnVal = gActiveCAD.last(glEHandle0)
        If bReturnVal = True Then SetDoNotCopyXData(glEHandle0)
		
		gActiveCAD.SetColor((- 1), colRuffle)
		
		dpP0.X = 0.0#
		dpP0.Y = dR
		dpP1.X = dPiecePlace
		dpP1.Y = dR
        AddLineBP(dpP0, dpP1)
		
		dpP0.X = 0.0#
		dpP0.Y = dR
		dpP1.X = 0.0#
        dpP1.Y = dR + udtSetting.SeamAll
        AddLineBP(dpP0, dpP1)
		
        dpP0.X = dPiecePlace
		dpP0.Y = dR
		dpP1.X = dPiecePlace
        dpP1.Y = dR + udtSetting.SeamAll
        AddLineBP(dpP0, dpP1)
		
		' Each arc starts at (dPoint, dR), ends at (d2ndPiecePlace, dR) 2 units further on, and
		' passes through dpTwo, which Locate derives from the start point, the low midpoint at y =
		' 0 and the value 0.25.
		For i = 1 To 4
			
			dpP0.X = 0.0# + dPoint
			dpP0.Y = dR
			dpP1.X = (d2ndPiecePlace + dPoint) / 2.0#
			dpP1.Y = 0.0#
            
			dpOne.X = dpP0.X
			dpOne.Y = dpP0.Y
            'the theta need to be change for different size, if pleates get bigger theta goes up.
            'the change need to stay in the ratio .9 to 1.  previously was 1.0 and .25.
			Locate(dpP0, dpP1, 0.25, dpTwo)
			
			dpP0.X = d2ndPiecePlace
			dpP0.Y = dR
			dpThree.X = dpP0.X
			dpThree.Y = dpP0.Y
            ' dpOne and dpThree hold copies because dpP0 is reused for both the start and end
            ' points before the arc is drawn.
            AddArcBP(dpOne, dpTwo, dpThree)
			
			dPoint = dPlaceR * i
			d2ndPiecePlace = d2ndPiecePlace + dPlaceR
		Next 
		
		' The second row repeats the same spans with every y value lowered by 0.559.
		dPoint = 0.0#
		d2ndPiecePlace = dPlaceR
		gActiveCAD.SetColor((- 1), colSeams)
		
        For i = 1 To 4

            dpP0.X = 0.0# + dPoint
            dpP0.Y = dR - 0.559
            dpP1.X = (d2ndPiecePlace + dPoint) / 2.0#
            dpP1.Y = - 0.559
            
            dpOne.X = dpP0.X
            dpOne.Y = dpP0.Y
            'the theta need to be change for different size, if pleates get bigger theta goes up.
            'the change need to stay in the ratio .9 to 1.  previously was 1.0 and .25.
            Locate(dpP0, dpP1, 0.25, dpTwo)

            dpP0.X = d2ndPiecePlace
            dpP0.Y = dR - 0.559
            dpThree.X = dpP0.X
            dpThree.Y = dpP0.Y
            AddArcBP(dpOne, dpTwo, dpThree)

            dPoint = dPlaceR * i
            d2ndPiecePlace = d2ndPiecePlace + dPlaceR
        Next 
		
		dpP0.X = -0.25
		dpP0.Y = dR + udtSetting.SeamAll
		dpP1.X = -0.25
		dpP1.Y = dR - 0.059
        AddLineBP(dpP0, dpP1)
		
		dpP0.X = -0.25
		dpP0.Y = dR - 0.059
		dpP0.X = 0.0#
		dpP0.Y = dR - 0.559
        AddLineBP(dpP0, dpP1)
		
		' As in PointedTemplate, d2ndPiecePlace is 10 after the loops, giving x = 8.25.
		dpP0.X = d2ndPiecePlace - dPlaceR + 0.25
		dpP0.Y = dR + udtSetting.SeamAll
		dpP1.X = d2ndPiecePlace - dPlaceR + 0.25
		dpP1.Y = dR - 0.059
        AddLineBP(dpP0, dpP1)
		
		dpP0.X = d2ndPiecePlace - dPlaceR + 0.25
		dpP0.Y = dR - 0.059
		dpP0.X = d2ndPiecePlace - dPlaceR
		dpP0.Y = dR - 0.559
        AddLineBP(dpP0, dpP1)
		
		dpP0.X = 0.25
        dpP0.Y = dR
        gsPieceName = "Scalloped Template"
        DrawText(dpP0, 142)	' Draw text
		
		dpP0.X = 7.0#
		dpP0.Y = 0.0#
        SeparatePieces(142, dpP0)
    End Sub
	
    ''' <summary>
    ''' Draws a wedge from an apex at (0, GodetHeight) whose two sides of length GodetHeight spread
    ''' out to the base, closed by an arc through the origin.
    ''' </summary>
    Friend Sub TriangleGodet()
		
		Dim dRadian As Double
		Dim dQ1 As Point2d
		Dim dQ2 As Point2d
		
        ' A zero GodetWidth becomes 10 and is stored back in udtSetting.
        If udtSetting.GodetWidth = 0 Then udtSetting.GodetWidth = 10
		
		gActiveCAD.SetLayer((- 1), 142)
		gActiveCAD.SetColor((- 1), colRuffle)
		
		dpP0.X = 0
		dpP0.Y = udtSetting.GodetHeight
		dpP1.X = 0
		dpP1.Y = 0
		
        ' INCHtoRAD gets the apex, the base centre and half the width; its angle is applied with
        ' opposite signs so the two sides mirror about the y axis.
        dRadian = INCHtoRAD(dpP0, dpP1, udtSetting.GodetWidth / 2)
        LinePt(dpP0, dpP1, udtSetting.GodetHeight, dRadian, dQ1)
        LinePt(dpP0, dpP1, udtSetting.GodetHeight, -dRadian, dQ2)
		
        ' Only the first side is marked do-not-copy.
        AddLineBP(dpP0, dQ1)
        bReturnVal = gActiveCAD.last(glEHandle0)
        If bReturnVal = True Then SetDoNotCopyXData(glEHandle0)

        AddLineBP(dpP0, dQ2)
        ' Arc runs from one side's end through the origin to the other, so the hem curves through
        ' the base centre.
        AddArcBP(dQ1, dpP1, dQ2)
		
		dpP0.X = 0
		dpP0.Y = 2
		gsPieceName = "Godet"
        DrawText(dpP0, 142)
		
        If udtSetting.SeamAll > 0 Then
            AddSeams(142, colRuffle, True)
        End If
		
		dpP0.X = 20.0#
		dpP0.Y = 0.0#
        SeparatePieces(142, dpP0)
    End Sub
	
    ''' <summary>
    ''' Draws two sides hanging from y = GodetHeight - 0.75 at x = 0 and x = GodetWidth, each turned
    ''' by the angle INCHtoRAD returns for a value of 2, and a top arc peaking at GodetHeight over
    ''' the middle; e.g. height 12 and width 8 give side tops at y 11.25 and an arc through (4, 12).
    ''' </summary>
    Friend Sub DrawRoundedGodet()
		
		Dim dRadian As Double
		Dim dQ1 As Point2d
		Dim dQ2 As Point2d
		Dim dArcPoint As Point2d
		Dim dLength As Double
		
		gActiveCAD.SetLayer((- 1), 142)
		gActiveCAD.SetColor((- 1), colRuffle)
		
		dpP0.X = 0.0#
		dpP0.Y = (udtSetting.GodetHeight) - 0.75
		dpP1.X = 0.0#
		dpP1.Y = 0.0#
		
		' One angle serves both sides, applied with opposite signs so they lean in mirror image.
		dRadian = INCHtoRAD(dpP0, dpP1, 2.0#)
		
		dpP0.X = 0.0#
		dpP0.Y = (udtSetting.GodetHeight) - 0.75
		dpP1.X = 0.0#
		dpP1.Y = 0.0#
		
		' Side length equals the vertical height GodetHeight - 0.75, so only the direction
		' changes.
		dLength = LINELENGTH(dpP0, dpP1)
		
		LinePt(dpP0, dpP1, dLength, -dRadian, dQ2)
		
        AddLineBP(dpP0, dQ2)

		dpP0.X = udtSetting.GodetWidth
		dpP0.Y = (udtSetting.GodetHeight) - 0.75
		dpP1.X = udtSetting.GodetWidth
		dpP1.Y = 0.0#
		
		dLength = LINELENGTH(dpP0, dpP1)
		
		LinePt(dpP0, dpP1, dLength, dRadian, dQ1)
        AddLineBP(dpP0, dQ1)
		
		dpP0.X = 0.0#
		dpP0.Y = (udtSetting.GodetHeight) - 0.75
		dArcPoint.X = udtSetting.GodetWidth / 2.0#
		dArcPoint.Y = 0.0#
		dpP1.X = dArcPoint.X
		dpP1.Y = dArcPoint.Y + (udtSetting.GodetHeight)
		dpP2.X = udtSetting.GodetWidth
		dpP2.Y = (udtSetting.GodetHeight) - 0.75
        AddArcBP(dpP0, dpP1, dpP2)
		
		
		dpP0.X = 0.0#
		' Label near the bottom at (0, 1); seams and the offset (15, 0) follow.
		dpP0.Y = 1
		gsPieceName = "Godet"
        DrawText(dpP0, 142)
		
        If udtSetting.SeamAll > 0 Then
            AddSeams(142, colRuffle, True)
        End If

        dpP0.X = 15.0#
        dpP0.Y = 0.0#
        SeparatePieces(142, dpP0)
    End Sub
	
    ''' <summary>
    ''' Draws a graduated ruffle as two circles with different centres, the inner one on the origin
    ''' and the outer one centred lower, so the band is narrow at the top and wide at the bottom.
    ''' </summary>
    Friend Sub OffsetFlounceHemline()
		
		Dim dRadius1 As Double
		Dim dRadius2 As Double
		Dim dRadius2Total As Double
		
		gActiveCAD.SetLayer((- 1), 142)
		gActiveCAD.SetColor((- 1), colRuffle)
		
        If udtSetting.RuffleWidth = 0.0# Then udtSetting.RuffleWidth = 2.0#
		
		' Overwrites gdRuffleLength with one pass round both hemlines; the inner circumference is
		' twice that, e.g. 10 and 10 give 40 and a radius of about 6.366.
		gdRuffleLength = (gdFHemline + gdBHemline)
		dRadius2 = udtSetting.RuffleWidth
		dRadius2Total = gdRuffleLength * 2.0#
        dRadius1 = dRadius2Total / 6.28318530717958
		
		
		dpP0.X = 0.0#
		dpP0.Y = 0.0#
		dpP1.X = 0.0#
		dpP1.Y = - dRadius1
        AddCircleBP(dpP0, dpP1)
		
		gActiveCAD.SetColor((- 1), colSeams)
		
		dpP0.X = 0.0#
		dpP0.Y = - dRadius1
		dpP1.X = 0.0#
		dpP1.Y = dRadius1 + dRadius2
        ' The outer circle is centred at (0, -dRadius1) and passes through (0, dRadius1 +
        ' dRadius2), so its radius is 2·dRadius1 + dRadius2. With width 2 that is about 14.73,
        ' leaving the band 2 wide at the top and about 14.73 wide at the bottom.
        AddCircleBP(dpP0, dpP1)
		
		' Radial line at the top, running from the seam circle up to the outer edge, tagged
		' do-not-copy.
		dpP0.X = 0.0#
		dpP0.Y = dRadius1 - udtSetting.SeamAll
		dpP1.X = 0.0#
		dpP1.Y = dRadius1 + dRadius2
        AddLineBP(dpP0, dpP1)
        bReturnVal = gActiveCAD.last(glEHandle0)
        If bReturnVal = True Then SetDoNotCopyXData(glEHandle0)

        ' With seams, an inner circle of radius dRadius1 - SeamAll is added, then a second offset
        ' circle 0.25 inside the outer one in the ruffle colour.
        If udtSetting.SeamAll > 0 Then
            dpP0.X = 0.0#
            dpP0.Y = 0.0#
            dpP1.X = 0.0#
            dpP1.Y = (-dRadius1) + udtSetting.SeamAll
            AddCircleBP(dpP0, dpP1)

            gActiveCAD.SetColor((- 1), colRuffle)

            dpP0.X = 0.0#
            dpP0.Y = (-dRadius1)
            dpP1.X = 0.0#
            dpP1.Y = dRadius1 + dRadius2 - 0.25
            AddCircleBP(dpP0, dpP1)
        End If
		
		' Label to the right of the inner circle; garment types not matched below keep this point
		' as the offset.
		dpP0.X = dRadius1 + 0.5
		dpP0.Y = 0.0#
        gsPieceName = "Graduated Ruffle"
        DrawText(dpP0, 142)
		
		' change placement of pieces
        Select Case giGarmentType
            Case 2, 4, 7
                dpP0.X = -3.0#
                dpP0.Y = -(udtSetting.FinLength + (udtSetting.RuffleWidth * 8.0#))
			
			Case 3
				Select Case udtStyle.ULength
					Case 1, 2
                        dpP0.X = -3.0#
                        dpP0.Y = -(udtSetting.FinLength)
					Case 3, 4
                        dpP0.X = -(udtSetting.FinLength + 3)
                        dpP0.Y = -(udtSetting.FinLength * 2)
				End Select
            
			Case 8
                dpP0.X = -3.0#
                dpP0.Y = -(udtSetting.FinLength)
		End Select
		
        SeparatePieces(142, dpP0)
    End Sub
	
    ''' <summary>
    ''' Draws a quarter flounce: a square of side dRadius1 + dRadius2 in the fourth quadrant, with a
    ''' quarter circle of radius dRadius1 cut from its corner at the origin.
    ''' </summary>
    Friend Sub HandkerchiefFlounce(ByVal dRuffleWidth As Double)
		
		Dim dPoint As Point2d
		Dim dRadius1 As Double
		Dim dRadius2 As Double
		Dim dRadius2Total As Double
		
		gActiveCAD.SetLayer((- 1), 142)
		gActiveCAD.SetColor((- 1), colRuffle)
		
		' Base length: flounced skirts and pants use twice both hemlines, other cases the current
		' gdRuffleLength, and each adds two seam allowances.
		Select Case giGarmentType
			
			Case 3, 8
				
				If udtStyleText.LStyle = "Flounced" Then
					dRadius2Total = ((gdFHemline + gdBHemline) * 2) + (udtSetting.SeamAll * 2)
				Else
					dRadius2Total = gdRuffleLength + (udtSetting.SeamAll * 2)
				End If
			Case 5, 6
                dRadius2Total = ((gdFHemline + gdBHemline) * 2.0#) + (udtSetting.SeamAll * 2.0#)
			Case Else
                dRadius2Total = gdRuffleLength + (udtSetting.SeamAll * 2.0#)
		End Select
		
        ' Multiplying C / 2π by 2 gives C / π; e.g. hemlines 10 and 10, flounced, with SeamAll 0.5
        ' give C = 41 and a radius of about 13.05.
        dRadius1 = (dRadius2Total / 6.28318530717958) * 2.0#
		' Band depth is the passed width plus 0.25; this sub has no zero-width fallback.
		dRadius2 = dRuffleWidth + 0.25
		
		dpP0.X = 0.0#
		dpP0.Y = 0.0#
		dpP1.X = 0.0#
		dpP1.Y = - dRadius1
		dpP2.X = dRadius1
		dpP2.Y = 0.0#
		
        ' LinePt supplies the arc's middle point from the origin, the radius and gd45Angle; the
        ' arc runs from (0, -dRadius1) to (dRadius1, 0).
        LinePt(dpP0, dpP1, dRadius1, gd45Angle, dPoint)
		AddArcBP(dpP1, dPoint, dpP2)
		
		'vertical line
		dpP0.X = 0.0#
		dpP0.Y = - dRadius1
		dpP1.X = 0.0#
		dpP1.Y = - (dRadius1 + dRadius2)
        AddLineBP(dpP0, dpP1)
		
		'horizontal line
		dpP0.X = 0.0#
		dpP0.Y = - (dRadius1 + dRadius2)
		dpP1.X = dRadius1 + dRadius2
		dpP1.Y = - (dRadius1 + dRadius2)
        AddLineBP(dpP0, dpP1)
		
		dpP0.X = dRadius1
		dpP0.Y = 0.0#
		dpP1.X = dRadius1 + dRadius2
		dpP1.Y = 0.0#
        AddLineBP(dpP0, dpP1)
		
		dpP0.X = dRadius1 + dRadius2
		dpP0.Y = - (dRadius1 + dRadius2)
		dpP1.X = dRadius1 + dRadius2
		dpP1.Y = 0.0#
        AddLineBP(dpP0, dpP1)
		
        If udtSetting.SeamAll > 0 Then
            AddSeams(142, colRuffle, True)
        End If
		
		' Label at (dRadius1, -dRadius1), which lies inside the band below the arc.
		dpP0.X = dRadius1
		dpP0.Y = - dRadius1
		
        gsPieceName = "Front/Back"
        DrawText(dpP0, 142)
		
		dpP0.Y = dpP0.Y - 1.0#
		
		' Flounced skirts store one copy fewer than the printed count, e.g. NumTiers 2 prints Cut
		' 8 and stores 7; the other cases print Cut 2 and store nothing.
		Select Case giGarmentType
			
			Case 3, 8
				
				If udtStyleText.LStyle = "Flounced" Then
					
					gsPieceName = "Cut " & (udtStyle.NumTiers + 2) * 2
                    DrawTextToAngle(dpP0, 0.0#)
                    bReturnVal = gActiveCAD.last(glEHandle0)
                    If bReturnVal = True Then SetNumCopiesXData(glEHandle0, (((udtStyle.NumTiers + 2) * 2) - 1))
					
                    dpP0.X = -(gdBodyWidth + 10.0#)
                    dpP0.Y = 0.0#
                    SeparatePieces(142, dpP0)
				Else
					gsPieceName = "Cut 2"
                    DrawTextToAngle(dpP0, 0.0#)
                    dpP0.X = -(gdBodyWidth + 10.0#)
                    dpP0.Y = -(udtSetting.FinLength / 2.0#)
                    SeparatePieces(142, dpP0)
                End If

            Case Else
                gsPieceName = "Cut 2"
                DrawTextToAngle(dpP0, 0.0#)
                dpP0.X = 10.0#
                dpP0.Y = 20.0#
                SeparatePieces(142, dpP0)
        End Select
    End Sub
	
    ''' <summary>
    ''' Draws a ribbing strip 0.9 times the combined hemlines long and RuffleWidth tall, with its
    ''' left edge drawn by DrawCB reaching SeamAll past the top and bottom.
    ''' </summary>
    Friend Sub RibbingHem()
		
		Dim dRibbingLength As Double
		Dim dRibbingWidth As Double
		
        If udtSetting.RuffleWidth = 0.0# Then udtSetting.RuffleWidth = 2.0#
		
        ' Overwrites gdRuffleLength, e.g. hemlines 14 and 16 give 27; no layer or colour is set in
        ' this sub, so drawing uses whatever gActiveCAD was last given.
        gdRuffleLength = ((gdFHemline + gdBHemline) * 1.0#) * 0.9
        dRibbingLength = gdRuffleLength
		dRibbingWidth = udtSetting.RuffleWidth
        dpP0.X = 0.0#
        dpP0.Y = -udtSetting.SeamAll
        dpP1.X = 0.0#
        dpP1.Y = udtSetting.RuffleWidth + udtSetting.SeamAll
        DrawCB(dpP0, dpP1)

        dpP0.X = 0.0#
        dpP0.Y = udtSetting.RuffleWidth
        dpP1.X = dRibbingLength
        dpP1.Y = udtSetting.RuffleWidth
        AddLineBP(dpP0, dpP1)

        dpP0.X = dRibbingLength
        dpP0.Y = udtSetting.RuffleWidth
        dpP1.X = dRibbingLength
        dpP1.Y = 0.0#
        AddLineBP(dpP0, dpP1)

        dpP0.X = 0.0#
        dpP0.Y = 0.0#
        dpP1.X = dRibbingLength
        dpP1.Y = 0.0#
        AddLineBP(dpP0, dpP1)

		dpP0.X = 1.0#
		dpP0.Y = 1.0#
		gsPieceName = "Front and Back Ribbing"
        DrawText(dpP0, 142)
		
		'checks for seam allowance
        If udtSetting.SeamAll > 0 Then
            AddSeams(142, colRuffle, False)
        End If
		
		' Types 13 and 14 pick fixed offsets by upper style; all others move left by the body
		' width plus 10.
		Select Case giGarmentType
			Case 3, 8
				dpP0.X = -(gdBodyWidth + 10.0#)
				dpP0.Y = - (udtSetting.FinLength / 2.0#)
            SeparatePieces(142, dpP0)
			
			Case 13, 14
			
            Select Case udtStyleText.UStyle
                Case "Sweatshirt"
                    dpP0.X = -12.0#
                    dpP0.Y = -8.0#
                Case "Overalls", "Playsuit"
                    dpP0.X = 5.0#
                    dpP0.Y = -5.0#
                Case Else
                    dpP0.X = 0.0#
                    dpP0.Y = -10.0#
            End Select
            SeparatePieces(142, dpP0)
			
			Case Else
                dpP0.X = -(gdBodyWidth + 10.0#)
                dpP0.Y = -(udtSetting.FinLength * 2)
                SeparatePieces(142, dpP0)
        End Select
    End Sub
	
    ''' <summary>
    ''' Draws a ribbing rectangle 0.8 times the combined hemlines long (e.g. 14 and 16 give 24) and
    ''' RuffleWidth tall; this also overwrites gdRuffleLength.
    ''' </summary>
    Friend Sub PantRibbingHem()
		
		Dim dRuffleLength As Double
		Dim dRuffleWidth As Double
		
		gActiveCAD.SetLayer((- 1), 142)
		gActiveCAD.SetColor((- 1), colRuffle)
		
        If udtSetting.RuffleWidth = 0.0# Then udtSetting.RuffleWidth = 2.0#
		
		gdRuffleLength = (gdFHemline + gdBHemline) * 0.8
		dRuffleLength = gdRuffleLength
		dRuffleWidth = udtSetting.RuffleWidth
		
        dpP0.X = 0.0#
        dpP0.Y = 0.0#
        dpP1.X = 0.0#
		dpP1.Y = udtSetting.RuffleWidth
        AddLineBP(dpP0, dpP1)

        dpP0.X = 0.0#
		dpP0.Y = udtSetting.RuffleWidth
		dpP1.X = dRuffleLength
		dpP1.Y = udtSetting.RuffleWidth
        AddLineBP(dpP0, dpP1)

		dpP0.X = dRuffleLength
		dpP0.Y = udtSetting.RuffleWidth
		dpP1.X = dRuffleLength
		dpP1.Y = 0.0#
        AddLineBP(dpP0, dpP1)

        dpP0.X = 0.0#
        dpP0.Y = 0.0#
		dpP1.X = dRuffleLength
		dpP1.Y = 0.0#
        AddLineBP(dpP0, dpP1)

		
		dpP0.X = 1.0#
		dpP0.Y = 1.0#
		gsPieceName = "Ribbing"
        DrawText(dpP0, 142)
		
		'checks for seam allowance
        If udtSetting.SeamAll > 0 Then
            AddSeams(142, colRuffle, False)
        End If
		
		' Offset depends only on the lower style, with tights placed one unit less to the right.
		Select Case udtStyleText.LStyle
			Case "Tights"
				dpP0.X = 5.0#
				dpP0.Y = -5.0#
			Case Else
				dpP0.X = 6.0#
				dpP0.Y = -5.0#
		End Select
		
        SeparatePieces(142, dpP0)
    End Sub
	
    ''' <summary>
    ''' Draws a lens-shaped ruffle centred on y = 0: straight edges at ±RuffleWidth over the middle
    ''' three quarters of the gathered length, and four arcs tapering from those edges to a point at
    ''' each end.
    ''' </summary>
    Friend Sub TaperedRuffles()
		
		Dim dRuffleLength As Double
		Dim dTriangleLength As Double
		Dim dSeg As Double
		
		'Draw the ruffle/hemline and put it in the side bar ready for placement.
		gActiveCAD.SetLayer((- 1), 142)
		gActiveCAD.SetColor((- 1), colRuffle)
		
        If udtSetting.RuffleWidth = 0.0# Then udtSetting.RuffleWidth = 2.0#
		
		dRuffleLength = gdRuffleLength * udtSetting.RuffleGathers
		' triangle lengths
		dTriangleLength = udtSetting.RuffleWidth
		
		' Each taper spans one eighth of the gathered length, e.g. gdRuffleLength 40 and
		' RuffleGathers 1.5 give 60 and a taper of 7.5.
		dSeg = dRuffleLength / 8.0#
		
		dpP0.X = 0.0#
		dpP0.Y = 0.0#
		dpP1.X = dRuffleLength
		dpP1.Y = 0.0#
        ' Markings run the full centre line from one end point to the other.
        DrawMarkings(dpP0, dpP1)
		
	    dpP0.X = dSeg
        dpP0.Y = dTriangleLength
        dpP1.X = (dRuffleLength - dSeg)
        dpP1.Y = dTriangleLength
        AddLineBP(dpP0, dpP1)

        dpP0.X = dSeg
        dpP0.Y = -(dTriangleLength)
        dpP1.X = (dRuffleLength - dSeg)
        dpP1.Y = -(dTriangleLength)
        AddLineBP(dpP0, dpP1)

		' Each arc runs from an end point to the start of a straight edge, passing through a point
		' 0.25 short of it at the same height.
		dpP0.X = 0.0#
		dpP0.Y = 0.0#
		dpP1.X = (dSeg) - 0.25
		dpP1.Y = dTriangleLength
        dpP2.X = dSeg
        dpP2.Y = dTriangleLength
        AddArcBP(dpP0, dpP1, dpP2)
		
        dpP0.X = dRuffleLength
        dpP0.Y = 0.0#
        dpP1.X = dRuffleLength - (dSeg - 0.25)
        dpP1.Y = dTriangleLength
        dpP2.X = dRuffleLength - dSeg
        dpP2.Y = dTriangleLength
        AddArcBP(dpP0, dpP1, dpP2)
		
		dpP0.X = 0.0#
		dpP0.Y = 0.0#
		dpP1.X = (dSeg) - 0.25
        dpP1.Y = -(dTriangleLength)
        dpP2.X = dSeg
        dpP2.Y = -(dTriangleLength)
        AddArcBP(dpP0, dpP1, dpP2)

        dpP0.X = dRuffleLength
        dpP0.Y = 0.0#
        dpP1.X = dRuffleLength - (dSeg - 0.25)
        dpP1.Y = -(dTriangleLength)
        dpP2.X = dRuffleLength - dSeg
        dpP2.Y = -(dTriangleLength)
        AddArcBP(dpP0, dpP1, dpP2)
		
		' The offset places the piece below by FinLength, HemWidth and twice the taper height;
		' seams are added after the move.
		dpP0.X = 0.0#
		dpP0.Y = -(udtSetting.FinLength + udtSetting.HemWidth + (dTriangleLength * 2.0#))
        SeparatePieces(142, dpP0)
		
        If udtSetting.SeamAll > 0 Then
            AddSeams(142, colRuffle, False)
        End If
    End Sub
	
    ''' <summary>
    ''' Draws a pleated strip as long as the hem plus eight pleat widths and a half pleat, and
    ''' dRuffleWidth tall, with eight evenly spaced pleats, each a centre line flanked by two legs
    ''' half a pleat width away.
    ''' </summary>
    Friend Sub KnifePleatedHem(ByVal dRuffleWidth As Double)
		
		Dim i As Integer
		Dim dPleatAllowance As Integer
		Dim dPleat As Point2d
		Dim dRuffleLength As Double
		Dim dPleatWidth As Double
		Dim dPleatLength As Double
		Dim dPleatedLength As Double
		Dim dPleatSpacing As Double
		Dim dOffset As Double
		
		gActiveCAD.SetLayer((- 1), 142)
		gActiveCAD.SetColor((- 1), colRuffle)
		
		' Base length by garment: flounced skirts use both hemlines once, pants use PantHemCir,
		' and the rest use the current gdRuffleLength.
		Select Case giGarmentType
			
			Case 3, 8
				
				If udtStyleText.LStyle = "Flounced" Then
					dRuffleLength = gdFHemline + gdBHemline
				Else
					dRuffleLength = gdRuffleLength
				End If
			Case 5, 6
				dRuffleLength = udtSetting.PantHemCir
			Case Else
				dRuffleLength = gdRuffleLength
		End Select
		
		dPleatLength = dRuffleWidth
		
		dPleatAllowance = 8
		dPleatWidth = udtSetting.PleatWidth
		dPleatSpacing = dRuffleLength / dPleatAllowance
		' The pleat count is fixed at 8; e.g. length 40 and PleatWidth 1 give 40 + 8 + 0.5 = 48.5.
		dPleatedLength = dRuffleLength + (dPleatAllowance * dPleatWidth) + (udtSetting.PleatWidth / 2)
		
		dpP0.X = udtSetting.PleatWidth / 2.0#
		dpP0.Y = dPleatLength
		dpP1.X = udtSetting.PleatWidth / 2.0#
		dpP1.Y = 0.0#
        ' A leg half a pleat width inside the plain left side drawn next.
        DrawDartLeg(dpP0, dpP1)
		
		dpP0.X = 0.0#
		dpP0.Y = dPleatLength
		dpP1.X = 0.0#
		dpP1.Y = 0.0#
        AddLineBP(dpP0, dpP1)
		
        dpP0.X = 0.125
        dpP0.Y = dPleatLength / 2.0#

		' Centre text: type 8 gives centre front when LClosure is 4, other types when BClosure is
		' 1 or 3, and every remaining case gets centre back.
		Select Case giGarmentType
      	    
			Case 8
            
                If udtStyle.LClosure = 4 Then
                   DrawCFText(dpP0)
                Else
                   DrawCBText(dpP0)
                End If
			Case Else
            
                Select Case udtStyle.BClosure
                    Case 1, 3
                        DrawCFText(dpP0)
                    Case Else
                        DrawCBText(dpP0)
                End Select
		
		End Select
		
		dpP0.X = 0.0#
		dpP0.Y = dPleatLength
		dpP1.X = dPleatedLength
		dpP1.Y = dPleatLength
        AddLineBP(dpP0, dpP1)
		
		dpP0.X = dPleatedLength
		dpP0.Y = dPleatLength
		dpP1.X = dPleatedLength
		dpP1.Y = 0.0#
        AddLineBP(dpP0, dpP1)
		
		dpP0.X = dPleatedLength
		dpP0.Y = 0.0#
		dpP1.X = 0.0#
		dpP1.Y = 0.0#
        AddLineBP(dpP0, dpP1)

        ' Spacing is one ninth of the pleated length, so the eight pleats leave equal gaps at both
        ' ends; in the example the spacing is about 5.389, with centres from 5.389 up to about
        ' 43.11.
        dPleat.X = dPleatedLength / (dPleatAllowance + 1)
        dPleat.Y = dPleatLength

        For i = 1 To dPleatAllowance
            dpP0.X = dPleat.X + dOffset
            dpP0.Y = dPleatLength
            dpP1.X = dPleat.X + dOffset
            dpP1.Y = 0.0#
            DrawPleatCenter(dpP0, dpP1)

            dpP0.X = dPleat.X - (udtSetting.PleatWidth / 2.0#) + dOffset
            dpP0.Y = dPleatLength
            dpP1.X = dPleat.X - (udtSetting.PleatWidth / 2.0#) + dOffset
            dpP1.Y = 0.0#
            DrawDartLeg(dpP0, dpP1)

            dpP0.X = dPleat.X + (udtSetting.PleatWidth / 2.0#) + dOffset
            dpP0.Y = dPleatLength
            dpP1.X = dPleat.X + (udtSetting.PleatWidth / 2.0#) + dOffset
            dpP1.Y = 0.0#
            DrawDartLeg(dpP0, dpP1)

            dOffset = dOffset + (dPleatedLength / (dPleatAllowance + 1))
        Next 
		If udtSetting.SeamAll > 0 Then
            AddSeams(142, colRuffle, False)
        End If
		
		' Label at x 10, half a unit below the top edge; the cut text goes one unit lower.
		dpP0.X = 10.0#
		dpP0.Y = dPleatLength - 0.5
        gsPieceName = "Front/Back"
        DrawText(dpP0, 142)
		
		dpP0.Y = dpP0.Y - 1.0#
		
		' Flounced skirts print (NumTiers + 2) × 2 and store one less as copy data; tights move
		' right 5 and down by PantsFinLength.
		Select Case giGarmentType
			
			Case 3, 8
				
				If udtStyleText.LStyle = "Flounced" Then
					
					gsPieceName = "Cut " & (udtStyle.NumTiers + 2) * 2
                    DrawTextToAngle(dpP0, 0.0#)
                    bReturnVal = gActiveCAD.last(glEHandle0)
                    If bReturnVal = True Then SetNumCopiesXData(glEHandle0, (((udtStyle.NumTiers + 2) * 2) - 1))
					
                    dpP0.X = -(gdBodyWidth + 15.0#)
                    dpP0.Y = -5.0#
                    SeparatePieces(142, dpP0)
					
				Else
					gsPieceName = "Cut 2"
                    DrawTextToAngle(dpP0, 0.0#)
                    dpP0.X = -(gdBodyWidth + 10.0#)
                    dpP0.Y = - (udtSetting.FinLength / 2.0#)
                    SeparatePieces(142, dpP0)
                End If
				
			Case 5, 6
				gsPieceName = "Cut 2"
                DrawTextToAngle(dpP0, 0.0#)
				Select Case udtStyleText.LStyle
					Case "Tights"
                        dpP0.X = 5.0#
                        dpP0.Y = -(udtSetting.PantsFinLength)
					Case Else
                        dpP0.X = -30.0#
                        dpP0.Y = -5.0#
				End Select
            SeparatePieces(142, dpP0)
			
			Case Else
                gsPieceName = "Cut 2"
                DrawTextToAngle(dpP0, 0.0#)
                dpP0.X = -(gdBodyWidth + 10.0#)
                dpP0.Y = -(udtSetting.FinLength * 2)
                SeparatePieces(142, dpP0)
        End Select
    End Sub
	
    ''' <summary>
    ''' Draws a petal piece across the combined hips plus 6: a straight top edge and two arcs that
    ''' drop from each end to a point dRuffleWidth below the middle.
    ''' </summary>
    Friend Sub PetalHemline(ByVal dRuffleWidth As Double, ByVal FHip As Double, ByVal BHip As Double)
		
		Dim dPoint As Double
		Dim dTotal As Double
		Dim dRadius As Double
		
		gActiveCAD.SetLayer((- 1), 142)
		gActiveCAD.SetColor((- 1), colRuffle)
		
        If dRuffleWidth = 0.0# Then dRuffleWidth = 2.0#
		
        ' E.g. FHip 20 and BHip 20 give 46; diamonds go 3 in from each end, at 3 and 43, and the
        ' filled rectangle goes at BHip + 3 = 23.
        dTotal = FHip + BHip + (6.0#)
		dRadius = dRuffleWidth
		dPoint = dTotal / 4
		
		' diamond marking
		dpP0.X = dTotal - 3.0#
        dpP0.Y = 0.0#
        DrawDiamondMarking(dpP0)

        dpP0.X = 3.0#
        dpP0.Y = 0.0#
        DrawDiamondMarking(dpP0)

		dpP0.X = BHip + 3
		dpP0.Y = 0.0#
		FilledRectangleMarking(dpP0)
		
		dpP0.X = 0.0#
		dpP0.Y = 0.0#
		dpP1.X = dTotal
		dpP1.Y = 0.0#
        AddLineBP(dpP0, dpP1)
		
		dpP0.X = 0.0#
		dpP0.Y = 0.0#
		' Each arc passes 0.25 short of the middle at full depth, so both halves meet at (dTotal /
		' 2, -dRadius).
		dpP1.X = (dTotal / 2.0#) - 0.25
		dpP1.Y = - dRadius
		dpP2.X = dTotal / 2.0#
        dpP2.Y = -(dRadius)
        AddArcBP(dpP0, dpP1, dpP2)

        dpP0.X = dTotal
        dpP0.Y = 0.0#
        dpP1.X = (dTotal / 2.0#) + 0.25
        dpP1.Y = -(dRadius)
        dpP2.X = dTotal / 2.0#
        dpP2.Y = -(dRadius)
        AddArcBP(dpP0, dpP1, dpP2)
		
        If udtSetting.SeamAll > 0 Then
            AddSeams(142, colRuffle, True)
        End If
		
		' Label at the centre, halfway down the depth, e.g. (23, -1) for a width of 2.
		dpP0.X = dTotal / 2.0#
		dpP0.Y = - (dRadius / 2.0#)
        gsPieceName = "Front/Back"
        DrawText(dpP0, 142)
		
		'moving down to put next text
		dpP0.Y = dpP0.Y - 1.0#
		
		' Cut text and offsets follow the same pattern as HandkerchiefFlounce.
		Select Case giGarmentType
			Case 3, 8
				
				If udtStyleText.LStyle = "Flounced" Then
					
					gsPieceName = "Cut " & (udtStyle.NumTiers + 2) * 2
                    DrawTextToAngle(dpP0, 0.0#)
                    bReturnVal = gActiveCAD.last(glEHandle0)
                    If bReturnVal = True Then SetNumCopiesXData(glEHandle0, (((udtStyle.NumTiers + 2) * 2) - 1))
					
                    dpP0.X = -(gdBodyWidth + 10.0#)
                    dpP0.Y = 0.0#
                    SeparatePieces(142, dpP0)
				Else
					gsPieceName = "Cut 2"
                    DrawTextToAngle(dpP0, 0.0#)
                    dpP0.X = -(gdBodyWidth + 10.0#)
                    dpP0.Y = -(udtSetting.FinLength / 2.0#)
                    SeparatePieces(142, dpP0)
                End If

            Case Else
                gsPieceName = "Cut 2"
                DrawTextToAngle(dpP0, 0.0#)
                dpP0.X = 10.0#
                dpP0.Y = 20.0#
                SeparatePieces(142, dpP0)
        End Select
    End Sub
	
    ''' <summary>
    ''' Draws a rectangular pant band on layer 124 in colCuff, dPant long and twice RuffleWidth
    ''' tall, with markings along its midline.
    ''' </summary>
    Friend Sub DrawPantHemBand()
		
		Dim dButtonLength As Double
		Dim dTotalButtonLength As Double
		Dim dPant As Double
		Dim dRuffleWidth As Double
		Dim dpStart As Point2d
		Dim dpEnd As Point2d
		
		' Between them, the two tests cover every width: below 0.75 gives 0.25, and 0.75 or more
		' gives 0.5.
		If udtSetting.ButtonWidth < 0.75 Then
			dTotalButtonLength = 0.25
		End If
		
		If udtSetting.ButtonWidth >= 0.75 Then
			dTotalButtonLength = 0.5
		End If
		
		gActiveCAD.SetLayer((- 1), 124)
		gActiveCAD.SetColor((- 1), colCuff)
		
        dRuffleWidth = udtSetting.RuffleWidth * 2.0#
		'Dim rectangle of pant and button length
    	
		Select Case udtStyleText.LStyle
			' Dojo and sweat pants take a third of hip circumference plus ease, e.g. (36 + 3) / 3
			' = 13; other styles use PantHemCir.
			Case "Dojo Pants", "Sweat Pants"
				'[(hip cir + ease)/3]
				dPant = (udtMeas.HipCir + udtSetting.HipEase) / 3.0#
			Case Else
				dPant = udtSetting.PantHemCir
		End Select
		
		'changed to comply with a button width of .75 and bigger.
		dButtonLength = (udtSetting.ButtonWidth / 2.0#) + dTotalButtonLength
		
        dpStart.X = 0.0#
        dpStart.Y = dRuffleWidth / 2.0#
		dpEnd.X = dPant
		dpEnd.Y = dRuffleWidth / 2.0#
		' Markings run the full length at half height, e.g. y = 2 for a RuffleWidth of 2.
		DrawMarkings(dpStart, dpEnd)
		
		dpStart.X = dPant
		dpStart.Y = 0.0#
		dpEnd.X = dPant
        dpEnd.Y = dRuffleWidth
        AddLineBP(dpStart, dpEnd)

		
		dpStart.X = 0.0#
		dpStart.Y = 0.0#
		dpEnd.X = dPant
		dpEnd.Y = 0.0#
        AddLineBP(dpStart, dpEnd)

		dpStart.X = dPant
		dpStart.Y = dRuffleWidth
		dpEnd.X = 0.0#
		dpEnd.Y = dRuffleWidth
        AddLineBP(dpStart, dpEnd)
		
		dpStart.X = 0.0#
		dpStart.Y = dRuffleWidth
		dpEnd.X = 0.0#
		dpEnd.Y = 0.0#
        AddLineBP(dpStart, dpEnd)
		
		dpStart.X = 2.0#
		dpStart.Y = dRuffleWidth - 1.0#
		gsPieceName = "Band"
        DrawText(dpStart, 124)
		
		If udtSetting.SeamAll > 0 Then
            AddSeams(124, colCuff, False)
        End If


        dpStart.X = 6.0#
		dpStart.Y = 0.0#
		SeparatePieces(124, dpStart)

    End Sub
	
    ''' <summary>
    ''' Draws a triangular gusset on layer 118 with its apex at the origin, a fixed nominal width of
    ''' 6 and a length of half the Cb measurement, and marks the apex with a circle.
    ''' </summary>
    Friend Sub CenterBackGusset()
		
		Dim dGussetWidth As Double
		Dim dGussetLength As Double
		
        dGussetWidth = 6.0#
		dGussetLength = udtMeas.Cb / 2
		
		gActiveCAD.SetLayer((- 1), 118)
		gActiveCAD.SetColor((- 1), colCollarPlacket)
		
		dpP0.X = 0.0#
		dpP0.Y = 0.0#
		dpP1.X = - (dGussetWidth / 2.0#)
		dpP1.Y = dGussetLength
		dpP2.X = dGussetWidth / 2.0#
        dpP2.Y = dGussetLength
        ' Each base corner is passed to Locate with the gusset length and replaced by the result
        ' before any line uses it.
        Locate(dpP0, dpP1, dGussetLength, dpP1)
        Locate(dpP0, dpP2, dGussetLength, dpP2)
        ' Only the first side is tagged do-not-copy; the base joins the two located corners.
        AddLineBP(dpP0, dpP1)
        bReturnVal = gActiveCAD.last(glEHandle0)
        If bReturnVal = True Then SetDoNotCopyXData(glEHandle0)

        AddLineBP(dpP0, dpP2)
        AddLineBP(dpP1, dpP2)
		
		CircleMarking(dpP0)
		
		' Label 1 left of the apex and 2 below the nominal base height.
		dpP0.X = -1.0#
        dpP0.Y = dGussetLength - 2.0#
        gsPieceName = "Center Back Gusset"
        DrawText(dpP0, 118)
		
        If udtSetting.SeamAll > 0 Then
            AddSeams(118, colCollarPlacket, True)
        End If

        dpP0.X = 10.0#
        dpP0.Y = 0.0#
        SeparatePieces(118, dpP0)
    End Sub
	
    ''' <summary>
    ''' Draws a rectangle 1 unit tall and dLength long to the left of the origin, labels it at its
    ''' centre and offsets it downward by a multiple of dLength.
    ''' </summary>
    Friend Sub ShirringTemplate(ByVal dLength As Double)
		
		gActiveCAD.SetLayer((- 1), 142)
		gActiveCAD.SetColor((- 1), colRuffle)
		
		dpP0.X = 0.0#
		dpP0.Y = 0.0#
		dpP1.X = 0.0#
		dpP1.Y = 1.0#
        AddLineBP(dpP1, dpP0)
		
		dpP0.X = 0.0#
		dpP0.Y = 1.0#
		dpP1.X = - dLength
		dpP1.Y = 1.0#
        AddLineBP(dpP0, dpP1)
		
		dpP0.X = - dLength
		dpP0.Y = 0.0#
		dpP1.Y = 0.0#
		dpP1.X = 0.0#
        AddLineBP(dpP0, dpP1)
		
	
		dpP0.X = - dLength
		dpP0.Y = 0.0#
		dpP1.X = - dLength
		dpP1.Y = 1.0#
        AddLineBP(dpP1, dpP0)
		
		dpP0.X = - dLength / 2.0#
		' In VB, / is floating-point division, so 1 / 2 is 0.5, the rectangle's mid height.
		dpP0.Y = 1 / 2
		gsPieceName = "Shirring Template"
        DrawTextToAngle(dpP0, 0.0#)
		
		' change placement of pieces
		Select Case udtStyleText.UStyle
			
			' Peplum moves three lengths down and other styles two and a half; e.g. dLength 4
			' gives -12 or -10.
			Case "Peplum"
				dpP0.X = 0.0#
				dpP0.Y = -(dLength * 3.0#)
			Case Else
				dpP0.X = 0.0#
				dpP0.Y = -(dLength * 2.5)
		End Select
        SeparatePieces(142, dpP0)
    End Sub
	
    ''' <summary>
    ''' Draws a band twice the combined hemlines long and twice RuffleWidth tall, extended by
    ''' dTotalExtensions past both ends, with notches at the hemline joins and centre-front lines
    ''' when the upper closure is 1 or 2.
    ''' </summary>
    Friend Sub HemBand()
		
		Dim dTotalExtensions As Double
		Dim dClosureAllowance As Double
		
		gActiveCAD.SetLayer((- 1), 142)
		gActiveCAD.SetColor((- 1), colRuffle)
		
		' dTotalExtensions and dClosureAllowance go to GetExtensions before any drawing; the band
		' ends then sit dTotalExtensions beyond 0 and beyond the far end.
		Call GetExtensions(dTotalExtensions, dClosureAllowance)
		' Centre-front lines sit at x = 0 and x = -2(F + B), the unextended band ends.
		If udtStyle.UClosure = 1 Or udtStyle.UClosure = 2 Then
			
			dpP0.X = 0.0#
			dpP0.Y = udtSetting.RuffleWidth * 2.0#
			dpP1.X = 0.0#
			dpP1.Y = 0.0#
            DrawCF(dpP0, dpP1)
			
			dpP0.X = - 0.125
			dpP0.Y = 0.125
			DrawCFText(dpP0)
			
            dpP0.X = -((gdFHemline + gdBHemline) * 2.0#)
			dpP0.Y = 0.0#
            dpP1.X = -((gdFHemline + gdBHemline) * 2.0#)
			dpP1.Y = udtSetting.RuffleWidth * 2.0#
            DrawCF(dpP0, dpP1)
			
            dpP0.X = - ((gdFHemline + gdBHemline) * 2.0#)
			dpP0.Y = 0.125
			DrawCFText(dpP0)
		End If
		
		' draw hemband
		dpP0.X = dTotalExtensions
		dpP0.Y = 0.0#
		dpP1.X = - (((gdFHemline + gdBHemline) * 2.0#) + dTotalExtensions)
		dpP1.Y = 0.0#
        ' The bottom edge is tagged do-not-copy.
        AddLineBP(dpP0, dpP1)
		bReturnVal = gActiveCAD.last(glEHandle0)
        If bReturnVal = True Then SetDoNotCopyXData(glEHandle0)
		
		dpP0.X = - (((gdFHemline + gdBHemline) * 2.0#) + dTotalExtensions)
		dpP0.Y = 0.0#
		dpP1.X = - (((gdFHemline + gdBHemline) * 2.0#) + dTotalExtensions)
		dpP1.Y = udtSetting.RuffleWidth * 2.0#
        AddLineBP(dpP0, dpP1)
		
		dpP0.X = - (((gdFHemline + gdBHemline) * 2.0#) + dTotalExtensions)
		dpP0.Y = udtSetting.RuffleWidth * 2.0#
		dpP1.X = 0.0# + dTotalExtensions
		dpP1.Y = udtSetting.RuffleWidth * 2.0#
        AddLineBP(dpP0, dpP1)
		
		dpP0.X = dTotalExtensions
		dpP0.Y = udtSetting.RuffleWidth * 2.0#
		dpP1.X = dTotalExtensions
		dpP1.Y = 0.0#
        AddLineBP(dpP0, dpP1)
		
		' Hemlines of 10 and 12 give a band length of 44, short notches at -10 and -34, and a
		' full-height notch at the middle, -22.
		dpP0.X = - gdFHemline
		dpP0.Y = 0.0#
		dpP1.X = - gdFHemline
		dpP1.Y = 0.25
        DrawNotch(dpP0, dpP1)
		
		dpP0.X = - ((gdFHemline + gdBHemline) * 2.0#) - (- gdFHemline)
		dpP0.Y = 0.0#
		dpP1.X = - ((gdFHemline + gdBHemline) * 2.0#) - (- gdFHemline)
		dpP1.Y = 0.25
        DrawNotch(dpP0, dpP1)

        dpP0.X = - (gdFHemline + gdBHemline)
		dpP0.Y = 0.0#
		dpP1.X = - (gdFHemline + gdBHemline)
		dpP1.Y = udtSetting.RuffleWidth * 2.0#
        DrawNotch(dpP0, dpP1)

		
		'checks for seam allowance
        If udtSetting.SeamAll > 0 Then
            AddSeams(142, colRuffle, False)
        End If
		
		dpP0.X = - 4.0#
        dpP0.Y = udtSetting.RuffleWidth
		gsPieceName = "Band"
        DrawText(dpP0, 142)

        ' Only types 3, 8 and 2 are moved; for other types this sub makes no SeparatePieces call.
        Select Case giGarmentType

 	    Case 3, 8
 		   dpP0.X = 0.0#
 			dpP0.Y = -8.0#
            SeparatePieces(142, dpP0)

  		Case 2
  		    dpP0.X = 0.0#
            dpP0.Y = -(8 + udtSetting.FinLength)
   		    SeparatePieces(142, dpP0)
        End Select
    End Sub
	
End Module
