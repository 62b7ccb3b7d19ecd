' Builds the outlines, internal markings and labels of pocket pieces from the sizes in udtSetting
' (and, for a few shapes, udtMeas), passing each edge as points to AddLineBP, AddArcBP and the
' marking helpers. Most routines take a pocket slot and call GetPocketLayer first, because it
' loads the module fields PktLayer, PktColor, PktLayer2, PktColor2 and PktText that the following
' SetLayer, SetColor, AddSeams and DrawText calls read. Coordinates are rebuilt in the shared
' scratch points before every call, usually with the piece's bottom-left corner at the origin.
' After the first edge of a piece most routines fetch a handle with gActiveCAD.Last and pass it to
' SetDoNotCopyXData, then draw the remaining edges, add seams when udtSetting.SeamAll is positive
' and set gsPieceName just before each DrawText call. Routines that draw a second piece switch to
' PktLayer2/PktColor2 and draw it from the same origin, so the two pieces overlap in coordinates
' and differ by layer.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Module modPocketsApplied
	
	''' <summary>
	''' Module-level scratch points shared by nearly every routine; each routine sets X and Y again
	''' before every call, so nothing useful carries over from one routine to the next.
	''' UpperCargoPocket, FrontHipPocket and InseamPocket declare locals with these names, which
	''' hide these fields inside them.
	''' </summary>
	Private dpP0 As Point2d
	Private dpP1 As Point2d
	Private dpP2 As Point2d
	''' <summary>
	''' Further scratch points, passed as the last argument to LinePt, Locate or LocateMid-style
	''' calls and then read back as segment ends; only GatheredBandPocket, BaseballPocket,
	''' ZipPouchPocket and JeansPatchPocket use them.
	''' </summary>
	Private P0 As Point2d
	Private P1 As Point2d
	Private P2 As Point2d
	Private P3 As Point2d
	Private P4 As Point2d
	Private P5 As Point2d
	''' <summary>
	''' Layer, colour and label state shared between GetPocketLayer and the drawing routines:
	''' GetPocketLayer writes it, the routine then reads it. FrontHipPocket, WeltPocket and
	''' UpperWeltPocket write PktLayer/PktLayer2 directly, and those values stay in place until the
	''' next GetPocketLayer call with a slot from 1 to 8.
	''' </summary>
	Private PktLayer As Integer = 0
	Private PktLayer2 As Integer = 0
	Private PktColor As System.Drawing.Color
	Private PktColor2 As System.Drawing.Color
	Private PktText As String
    ''' <summary>
    ''' Receives the Boolean from gActiveCAD.Last and is read only on the line right after, so it
    ''' carries nothing between routines.
    ''' </summary>
    Dim bReturnVal As Boolean
	
	''' <summary>
	''' Returns a default height and width for a pocket style name through the ByRef arguments; for
	''' "Welt" and "Zip Pouch" it also changes udtSetting.PktOpen and udtSetting.BagDepth in place,
	''' so the call has effects beyond its two outputs.
	''' </summary>
	Friend Sub GetDefaultPocketSizes(ByVal sPocket As String, ByRef dPktHeight As Double, ByRef dPktWidth As Double)
		Select Case sPocket
			Case "Angled"
				dPktHeight = 5
				dPktWidth = 4
			Case "Welt"
				dPktHeight = 1
				dPktWidth = 4
				' Welt keeps both values at 5 or more: a PktOpen of 3.5 becomes 5, while 6 is left
				' alone; the same floor applies to BagDepth, and WeltPocket later reads both.
				If udtSetting.PktOpen < 5 Then
					udtSetting.PktOpen = 5
				End If
				If udtSetting.BagDepth < 5 Then
					udtSetting.BagDepth = 5
				End If
			Case "Zip Pouch"
				dPktHeight = 6
				dPktWidth = 5
				If udtSetting.PktOpen < 5 Then
					udtSetting.PktOpen = 5
				End If
				' Zip Pouch raises PktOpen to at least 5 but caps BagDepth at 2, so a BagDepth of
				' 4 becomes 2 and ZipPouchPocket's body then reaches down only to y = -2.
				If udtSetting.BagDepth > 2 Then
					udtSetting.BagDepth = 2
				End If
			' Any other name, including an empty string, yields 4 high by 3 wide and leaves
			' udtSetting untouched.
			Case Else
				dPktHeight = 4
				dPktWidth = 3
		End Select
	End Sub
	
	''' <summary>
	''' Maps a pocket slot to the main piece's layer 149 + slot and the second piece's layer 157 +
	''' slot (slot 3 gives 152 and 160), plus the matching colours and the style text for that slot.
	''' </summary>
	Friend Sub GetPocketLayer(ByVal iPocket As Integer)
		' There is no Case Else, so a slot outside 1 to 8 leaves all five fields as the previous
		' writer set them; before any write the layers are 0, the colours are the default Color
		' value and PktText is Nothing.
		Select Case iPocket
			Case 1
                PktLayer = 150
                PktColor = colPocket1
                PktLayer2 = 158
                PktColor2 = colPocket1A
				PktText = udtStyleText.Pocket1
			Case 2
                PktLayer = 151
                PktColor = colPocket2
                PktLayer2 = 159
                PktColor2 = colPocket2A
				PktText = udtStyleText.Pocket2
			Case 3
                PktLayer = 152
                PktColor = colPocket3
                PktLayer2 = 160
                PktColor2 = colPocket3A
				PktText = udtStyleText.Pocket3
			Case 4
                PktLayer = 153
                PktColor = colPocket4
                PktLayer2 = 161
                PktColor2 = colPocket4A
				PktText = udtStyleText.Pocket4
			Case 5
                PktLayer = 154
                PktColor = colPocket5
                PktLayer2 = 162
                PktColor2 = colPocket5A
				PktText = udtStyleText.Pocket5
			Case 6
                PktLayer = 155
                PktColor = colPocket6
                PktLayer2 = 163
                PktColor2 = colPocket6A
				PktText = udtStyleText.Pocket6
			Case 7
                PktLayer = 156
                PktColor = colPocket7
                PktLayer2 = 164
                PktColor2 = colPocket7A
				PktText = udtStyleText.Pocket7
			Case 8
                PktLayer = 157
                PktColor = colPocket8
                PktLayer2 = 165
                PktColor2 = colPocket8A
				PktText = udtStyleText.Pocket8
        End Select
	End Sub
	
	''' <summary>
	''' Draws a rectangle UPocketWidth wide and UPocketHeight + 1 high, a marking across it at
	''' UPocketHeight, curved and straight markings at both bottom corners, optional seams and the
	''' label.
	''' </summary>
	Friend Sub PatchPocket(ByVal iPocket As Integer)
		
		' GetPocketLayer has to run before SetLayer and SetColor, since those read the fields it
		' fills; swapping the order would draw on the previous pocket's layer.
		GetPocketLayer(iPocket)
		gActiveCAD.SetLayer(- 1, PktLayer)
		gActiveCAD.SetColor(- 1, PktColor)
		dpP0.X = 0
		dpP0.Y = udtSetting.UPocketHeight + 1
		dpP1.X = 0
		dpP1.Y = 0
		Call AddLineBP(dpP0, dpP1)
        
        ' Sits right after the first edge of the piece; a False result from Last simply skips the
        ' SetDoNotCopyXData call and drawing continues.
        bReturnVal = gActiveCAD.Last(glEHandle0)
        If bReturnVal Then Call SetDoNotCopyXData(glEHandle0)
        
		dpP0.X = udtSetting.UPocketWidth
		dpP0.Y = udtSetting.UPocketHeight + 1
		dpP1.X = 0
		dpP1.Y = udtSetting.UPocketHeight + 1
		Call AddLineBP(dpP0, dpP1)
		dpP0.X = udtSetting.UPocketWidth
		dpP0.Y = 0
		dpP1.X = udtSetting.UPocketWidth
		dpP1.Y = udtSetting.UPocketHeight + 1
		Call AddLineBP(dpP0, dpP1)
		dpP0.X = 0
		dpP0.Y = 0
		dpP1.X = udtSetting.UPocketWidth
		dpP1.Y = 0
		Call AddLineBP(dpP0, dpP1)
		 
		dpP0.X = udtSetting.UPocketWidth
		dpP0.Y = udtSetting.UPocketHeight
		dpP1.X = 0
		dpP1.Y = udtSetting.UPocketHeight
		Call DrawMarkings(dpP0, dpP1)
		' Three points each 0.75 or less from the bottom-left corner: (0, 0.75) on the side, (0,
		' 0.625) just below it, and (0.75, 0) on the bottom.
		dpP0.X = 0
		dpP0.Y = 0.75
		dpP1.X = 0
		dpP1.Y = 0.625
		dpP2.X = 0.75
		dpP2.Y = 0
		Call DrawArcMarkings(dpP0, dpP1, dpP2)
		' The right-corner points are the left ones mirrored about the centre line, but passed in
		' reverse, so this arc goes from (W - 0.75, 0) up to (W, 0.75), left to right in X like
		' the left-corner call.
		dpP0.X = udtSetting.UPocketWidth
		dpP0.Y = 0.75
		dpP1.X = udtSetting.UPocketWidth
		dpP1.Y = 0.625
		dpP2.X = udtSetting.UPocketWidth - 0.75
		dpP2.Y = 0
		Call DrawArcMarkings(dpP2, dpP1, dpP0)
		' Straight markings between the same end points as the two corner arcs; dpP1 is not
		' reassigned, as these calls use only dpP0 and dpP2.
		dpP0.X = 0
		dpP0.Y = 0.75
		dpP2.X = 0.75
		dpP2.Y = 0
		Call DrawMarkings(dpP0, dpP2)
		dpP0.X = udtSetting.UPocketWidth
		dpP0.Y = 0.75
		dpP2.X = udtSetting.UPocketWidth - 0.75
		dpP2.Y = 0
		Call DrawMarkings(dpP0, dpP2)

		' Seams are added only for a positive SeamAll; zero or a negative value leaves the piece
		' without them.
		If udtSetting.SeamAll > 0 Then
			Call AddSeams(PktLayer, PktColor, False)
		End If
		' Label anchor at a quarter of the width and three quarters of the height: a 6 by 8
		' setting puts it at (1.5, 6).
		dpP0.X = udtSetting.UPocketWidth * 0.25
		dpP0.Y = udtSetting.UPocketHeight * 0.75
		' The name goes through the global gsPieceName rather than as an argument, so it is set
		' immediately before each DrawText call.
		gsPieceName = PktText & " Pocket"
		Call DrawText(dpP0, PktLayer)
	End Sub
	
	''' <summary>
	''' Draws a main piece whose sides flare out by 1 on each side towards the top, with tuck
	''' markings below the top edge and bottom-corner markings, then a separate band 1 high on the
	''' second layer.
	''' </summary>
	Friend Sub BandedTuckedPocket(ByVal iPocket As Integer)
		
		GetPocketLayer(iPocket)
		gActiveCAD.SetLayer(- 1, PktLayer)
		gActiveCAD.SetColor(- 1, PktColor)
		' The left side runs from (-1, H) to (0, 0) and the right from (W, 0) to (W + 1, H), so
		' with W = 6 the bottom is 6 long and the top 8.
		dpP0.X = - 1
		dpP0.Y = udtSetting.UPocketHeight
		dpP1.X = 0
		dpP1.Y = 0
		Call AddLineBP(dpP0, dpP1)
        
        bReturnVal = gActiveCAD.Last(glEHandle0)
        If bReturnVal Then Call SetDoNotCopyXData(glEHandle0)
        dpP0.X = udtSetting.UPocketWidth + 1
        dpP0.Y = udtSetting.UPocketHeight
        dpP1.X = - 1
        dpP1.Y = udtSetting.UPocketHeight
        Call AddLineBP(dpP0, dpP1)
		' Two markings 1 deep from the top edge at W/2 + 1 and W/2 - 1, with a DrawPleatCenter
		' line at W/2 between them: W = 6 gives x = 4, 2 and 3.
		dpP0.X = udtSetting.UPocketWidth / 2 + 1
		dpP0.Y = udtSetting.UPocketHeight
		dpP1.X = udtSetting.UPocketWidth / 2 + 1
		dpP1.Y = udtSetting.UPocketHeight - 1
		Call DrawMarkings(dpP0, dpP1)
		dpP0.X = udtSetting.UPocketWidth / 2 - 1
		dpP0.Y = udtSetting.UPocketHeight
		dpP1.X = udtSetting.UPocketWidth / 2 - 1
		dpP1.Y = udtSetting.UPocketHeight - 1
		Call DrawMarkings(dpP0, dpP1)
		dpP0.X = udtSetting.UPocketWidth / 2
		dpP0.Y = udtSetting.UPocketHeight
		dpP1.X = udtSetting.UPocketWidth / 2
		dpP1.Y = udtSetting.UPocketHeight - 1
		Call DrawPleatCenter(dpP0, dpP1)
		dpP0.X = udtSetting.UPocketWidth
		dpP0.Y = 0
		dpP1.X = udtSetting.UPocketWidth + 1
		dpP1.Y = udtSetting.UPocketHeight
		Call AddLineBP(dpP0, dpP1)
		dpP0.X = 0
		dpP0.Y = 0
		dpP1.X = udtSetting.UPocketWidth
		dpP1.Y = 0
		Call AddLineBP(dpP0, dpP1)
		' dpP0 is both the first input and the output of Locate, so the DrawMarkings call that
		' follows starts at the point Locate produced on the slanted left side, not at (0, 0).
		dpP0.X = 0
		dpP0.Y = 0
		dpP1.X = - 1
		dpP1.Y = udtSetting.UPocketHeight
		Call Locate(dpP0, dpP1, 0.5, dpP0)
		dpP2.X = 0.5
		dpP2.Y = 0
		Call DrawMarkings(dpP0, dpP2)
		' Same construction on the right slant, from (W, 0) towards (W + 1, H), with the marking
		' ending 0.5 in from the right end of the bottom edge.
		dpP0.X = udtSetting.UPocketWidth
		dpP0.Y = 0
		dpP1.X = udtSetting.UPocketWidth + 1
		dpP1.Y = udtSetting.UPocketHeight
		Call Locate(dpP0, dpP1, 0.5, dpP0)
		dpP2.X = udtSetting.UPocketWidth - 0.5
		dpP2.Y = 0
		Call DrawMarkings(dpP0, dpP2)

		' From here on the band is drawn on PktLayer2/PktColor2, and its own first edge gets its
		' own Last/SetDoNotCopyXData step.
		gActiveCAD.SetLayer(- 1, PktLayer2)
		gActiveCAD.SetColor(- 1, PktColor2)
		dpP0.X = 0
		dpP0.Y = 1
		dpP1.X = 0
		dpP1.Y = 0
		Call AddLineBP(dpP0, dpP1)
        
        bReturnVal = gActiveCAD.Last(glEHandle0)
        If bReturnVal Then Call SetDoNotCopyXData(glEHandle0)
        '  top line
        dpP0.X = 0
		' The band is W wide and 1 high from the origin, the same place as the bottom of the main
		' piece, so only the layer tells the two apart.
		dpP0.Y = 1
		dpP1.X = udtSetting.UPocketWidth
		dpP1.Y = 1
		Call AddLineBP(dpP0, dpP1)
		dpP0.X = udtSetting.UPocketWidth
		dpP0.Y = 1
		dpP1.X = udtSetting.UPocketWidth
		dpP1.Y = 0
		Call AddLineBP(dpP0, dpP1)
		dpP0.X = 0
		dpP0.Y = 0
		dpP1.X = udtSetting.UPocketWidth
		dpP1.Y = 0
		Call AddLineBP(dpP0, dpP1)
		' AddSeams is called once per layer, so each piece gets its own seam pass when SeamAll is
		' positive.
		If udtSetting.SeamAll > 0 Then
			Call AddSeams(PktLayer, PktColor, False)
			Call AddSeams(PktLayer2, PktColor2, False)
		End If
		dpP0.X = udtSetting.UPocketWidth * 0.25
		' The main label sits at half height here; the band label sits at y = 0.75, inside the
		' 1-high band.
		dpP0.Y = udtSetting.UPocketHeight * 0.5
		gsPieceName = PktText & " Pocket"
		Call DrawText(dpP0, PktLayer)
		dpP0.X = udtSetting.UPocketWidth * 0.25
		dpP0.Y = 0.75
		gsPieceName = "Pocket Band"
		Call DrawText(dpP0, PktLayer2)
	End Sub
	
	''' <summary>
	''' Same rectangle, top marking and corner arcs as PatchPocket, without the two straight corner
	''' markings.
	''' </summary>
	Friend Sub FoldOutFlapPocket(ByVal iPocket As Integer)
		
		GetPocketLayer(iPocket)
		gActiveCAD.SetLayer(- 1, PktLayer)
		gActiveCAD.SetColor(- 1, PktColor)
		' left side
		dpP0.X = 0
		' Left side from UPocketHeight + 1 down to 0; the top, right and bottom edges that follow
		' close the rectangle.
		dpP0.Y = udtSetting.UPocketHeight + 1
		dpP1.X = 0
		dpP1.Y = 0
		Call AddLineBP(dpP0, dpP1)
        
        bReturnVal = gActiveCAD.Last(glEHandle0)
        If bReturnVal Then Call SetDoNotCopyXData(glEHandle0)
		'   top
        dpP0.X = udtSetting.UPocketWidth
        dpP0.Y = udtSetting.UPocketHeight + 1
        dpP1.X = 0
        dpP1.Y = udtSetting.UPocketHeight + 1
        Call AddLineBP(dpP0, dpP1)
        ' right side
        dpP0.X = udtSetting.UPocketWidth
        dpP0.Y = 0
        dpP1.X = udtSetting.UPocketWidth
        dpP1.Y = udtSetting.UPocketHeight + 1
        Call AddLineBP(dpP0, dpP1)
        ' bottom
        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = udtSetting.UPocketWidth
        dpP1.Y = 0
        Call AddLineBP(dpP0, dpP1)

		' Marking across the full width at UPocketHeight, 1 below the top edge.
		dpP0.X = udtSetting.UPocketWidth
		dpP0.Y = udtSetting.UPocketHeight
		dpP1.X = 0
		dpP1.Y = udtSetting.UPocketHeight
		Call DrawMarkings(dpP0, dpP1)
		dpP0.X = 0
		dpP0.Y = 0.75
		dpP1.X = 0
		dpP1.Y = 0.625
		dpP2.X = 0.75
		dpP2.Y = 0
		Call DrawArcMarkings(dpP0, dpP1, dpP2)
		dpP0.X = udtSetting.UPocketWidth
		dpP0.Y = 0.75
		dpP1.X = udtSetting.UPocketWidth
		dpP1.Y = 0.625
		dpP2.X = udtSetting.UPocketWidth - 0.75
		dpP2.Y = 0
		Call DrawArcMarkings(dpP2, dpP1, dpP0)

		If udtSetting.SeamAll > 0 Then
			Call AddSeams(PktLayer, PktColor, False)
		End If
		dpP0.X = udtSetting.UPocketWidth * 0.25
		dpP0.Y = udtSetting.UPocketHeight * 0.75
		gsPieceName = PktText & " Pocket"
		Call DrawText(dpP0, PktLayer)
	End Sub
	
	''' <summary>
	''' Rectangle UPocketHeight + 1 high whose bottom is a V dipping 1 below the origin at
	''' mid-width, with a single marking across at UPocketHeight.
	''' </summary>
	Friend Sub ChevronPocket(ByVal iPocket As Integer)
		
		GetPocketLayer(iPocket)
		gActiveCAD.SetLayer(- 1, PktLayer)
		gActiveCAD.SetColor(- 1, PktColor)
		' left side
		dpP0.X = 0
		dpP0.Y = udtSetting.UPocketHeight + 1
		dpP1.X = 0
		dpP1.Y = 0
		Call AddLineBP(dpP0, dpP1)
        
        bReturnVal = gActiveCAD.Last(glEHandle0)
        If bReturnVal Then Call SetDoNotCopyXData(glEHandle0)
		
		' top
		dpP0.X = udtSetting.UPocketWidth
		dpP0.Y = udtSetting.UPocketHeight + 1
		dpP1.X = 0
		dpP1.Y = udtSetting.UPocketHeight + 1
		Call AddLineBP(dpP0, dpP1)
		' right side
		dpP0.X = udtSetting.UPocketWidth
		dpP0.Y = 0
		dpP1.X = udtSetting.UPocketWidth
		dpP1.Y = udtSetting.UPocketHeight + 1
		Call AddLineBP(dpP0, dpP1)
		' bottom
		dpP0.X = 0
		dpP0.Y = 0
		' The bottom is two segments meeting at (W/2, -1): W = 6 gives (0, 0) to (3, -1) to (6,
		' 0).
		dpP1.X = udtSetting.UPocketWidth / 2
		dpP1.Y = - 1
		Call AddLineBP(dpP0, dpP1)
		' top-bottom
		dpP0.X = udtSetting.UPocketWidth / 2
		dpP0.Y = - 1
		dpP1.X = udtSetting.UPocketWidth
		dpP1.Y = 0
		Call AddLineBP(dpP0, dpP1)

		dpP0.X = udtSetting.UPocketWidth
		dpP0.Y = udtSetting.UPocketHeight
		dpP1.X = 0
		dpP1.Y = udtSetting.UPocketHeight
		Call DrawMarkings(dpP0, dpP1)
		If udtSetting.SeamAll > 0 Then
			Call AddSeams(PktLayer, PktColor, False)
		End If
		dpP0.X = udtSetting.UPocketWidth * 0.25
		dpP0.Y = udtSetting.UPocketHeight * 0.75
		gsPieceName = PktText & " Pocket"
		Call DrawText(dpP0, PktLayer)
	End Sub
	
	''' <summary>
	''' Draws a panel 2 wider than UPocketWidth and UPocketHeight + 1 high, with three full-height
	''' markings around its centre and a marking across at UPocketHeight.
	''' </summary>
	Friend Sub BellowsPocket(ByVal iPocket As Integer)
		
		GetPocketLayer(iPocket)
		gActiveCAD.SetLayer(- 1, PktLayer)
		gActiveCAD.SetColor(- 1, PktColor)
		' left side
		dpP0.X = 0
		dpP0.Y = udtSetting.UPocketHeight + 1
		dpP1.X = 0
		dpP1.Y = 0
		Call AddLineBP(dpP0, dpP1)
        
        bReturnVal = gActiveCAD.Last(glEHandle0)
        If bReturnVal Then Call SetDoNotCopyXData(glEHandle0)
		
		'   top
        dpP0.X = udtSetting.UPocketWidth + 2
        ' Top, right and bottom edges all use UPocketWidth + 2, so W = 6 gives an 8-wide panel.
        dpP0.Y = udtSetting.UPocketHeight + 1
        dpP1.X = 0
        dpP1.Y = udtSetting.UPocketHeight + 1
        Call AddLineBP(dpP0, dpP1)
        ' right side
        dpP0.X = udtSetting.UPocketWidth + 2
        dpP0.Y = 0
        dpP1.X = udtSetting.UPocketWidth + 2
        dpP1.Y = udtSetting.UPocketHeight + 1
        Call AddLineBP(dpP0, dpP1)
		' bottom
		dpP0.X = 0
		dpP0.Y = 0
		dpP1.X = udtSetting.UPocketWidth + 2
		dpP1.Y = 0
		Call AddLineBP(dpP0, dpP1)

		' Vertical markings at the panel centre and 1 either side: with W = 6 the centre is 4 and
		' the others are at 3 and 5.
		dpP0.X = (udtSetting.UPocketWidth + 2) / 2
		dpP0.Y = 0
		dpP1.X = (udtSetting.UPocketWidth + 2) / 2
		dpP1.Y = udtSetting.UPocketHeight + 1
		Call DrawMarkings(dpP0, dpP1)
		dpP0.X = udtSetting.UPocketWidth + 2
		dpP0.Y = udtSetting.UPocketHeight
		dpP1.X = 0
		dpP1.Y = udtSetting.UPocketHeight
		Call DrawMarkings(dpP0, dpP1)
		dpP0.X = (udtSetting.UPocketWidth + 2) / 2 + 1
		dpP0.Y = 0
		dpP1.X = (udtSetting.UPocketWidth + 2) / 2 + 1
		dpP1.Y = udtSetting.UPocketHeight + 1
		Call DrawMarkings(dpP0, dpP1)
		dpP0.X = (udtSetting.UPocketWidth + 2) / 2 - 1
		dpP0.Y = 0
		dpP1.X = (udtSetting.UPocketWidth + 2) / 2 - 1
		dpP1.Y = udtSetting.UPocketHeight + 1
		Call DrawMarkings(dpP0, dpP1)
		' The label is placed before AddSeams here, unlike most routines, and its X still uses a
		' quarter of UPocketWidth rather than of the wider panel.
		dpP0.X = udtSetting.UPocketWidth * 0.25
		dpP0.Y = udtSetting.UPocketHeight * 0.75
		gsPieceName = PktText & " Pocket"
		Call DrawText(dpP0, PktLayer)
		If udtSetting.SeamAll > 0 Then
			Call AddSeams(PktLayer, PktColor, False)
		End If
	End Sub
	
	''' <summary>
	''' Draws a main piece with sides leaning out at 20 degrees and an arched top, then a W by 1
	''' band on the second layer.
	''' </summary>
	Friend Sub GatheredBandPocket(ByVal iPocket As Integer)
		
		GetPocketLayer(iPocket)
		gActiveCAD.SetLayer(- 1, PktLayer)
		gActiveCAD.SetColor(- 1, PktColor)
		'left line
		dpP0.X = 0
		dpP0.Y = udtSetting.UPocketHeight - 1
		dpP1.X = 0
		dpP1.Y = 0
		' LinePt is given the bottom-left corner, a point straight above it, the length
		' UPocketHeight - 1 and 20 degrees through DEG2RAD; its result P0 is the top end of the
		' left side.
		Call LinePt(dpP1, dpP0, udtSetting.UPocketHeight - 1, DEG2RAD(20), P0)
		Call AddLineBP(P0, dpP1)
        
        bReturnVal = gActiveCAD.Last(glEHandle0)
        If bReturnVal Then Call SetDoNotCopyXData(glEHandle0)
		
        dpP0.X = udtSetting.UPocketWidth
        dpP0.Y = udtSetting.UPocketHeight - 1
        dpP1.X = udtSetting.UPocketWidth
        dpP1.Y = 0
        ' The right side repeats this from (W, 0) with the angle negated, giving P1 as the top end
        ' of that side.
        Call LinePt(dpP1, dpP0, udtSetting.UPocketHeight - 1, DEG2RAD(- 20), P1)
        Call AddLineBP(P1, dpP1)
        ' The top arc runs from P0 to P1 through a middle point at x = W/2, 0.25 above P0's
        ' height.
        dpP1.X = udtSetting.UPocketWidth / 2
        dpP1.Y = P0.Y + 0.25
        Call AddArcBP(P0, dpP1, P1)
        
        dpP0.X = 0
		dpP0.Y = 0
		dpP1.X = udtSetting.UPocketWidth
		dpP1.Y = 0
		Call AddLineBP(dpP0, dpP1)
		
		' Second layer: a band W wide and 1 high at the origin, drawn with its own first-edge
		' handle step.
		gActiveCAD.SetLayer(- 1, PktLayer2)
		gActiveCAD.SetColor(- 1, PktColor2)
		dpP0.X = 0
		dpP0.Y = 1
		dpP1.X = 0
		dpP1.Y = 0
		Call AddLineBP(dpP0, dpP1)
        
        bReturnVal = gActiveCAD.Last(glEHandle0)
        If bReturnVal Then Call SetDoNotCopyXData(glEHandle0)
        '   top
        dpP0.X = 0
        dpP0.Y = 1
        dpP1.X = udtSetting.UPocketWidth
        dpP1.Y = 1
        Call AddLineBP(dpP0, dpP1)
        ' right side
        dpP0.X = udtSetting.UPocketWidth
        dpP0.Y = 1
        dpP1.X = udtSetting.UPocketWidth
        dpP1.Y = 0
        Call AddLineBP(dpP0, dpP1)
		' bottom
		dpP0.X = 0
		dpP0.Y = 0
		dpP1.X = udtSetting.UPocketWidth
		dpP1.Y = 0
		Call AddLineBP(dpP0, dpP1)

		If udtSetting.SeamAll > 0 Then
			Call AddSeams(PktLayer, PktColor, False)
			Call AddSeams(PktLayer2, PktColor2, False)
		End If
		dpP0.X = udtSetting.UPocketWidth * 0.25
		dpP0.Y = udtSetting.UPocketHeight * 0.5
		gsPieceName = PktText & " Pocket"
		Call DrawText(dpP0, PktLayer)
		dpP0.X = udtSetting.UPocketWidth * 0.25
		dpP0.Y = 0.75
		gsPieceName = "Pocket Band"
		Call DrawText(dpP0, PktLayer2)
	End Sub
	
	''' <summary>
	''' Draws a piece whose top slopes from two thirds of the height on the left up to UPocketHeight
	''' + 1 on the right, with curved corner markings at the bottom.
	''' </summary>
	Friend Sub AngledPocket(ByVal iPocket As Integer)
		
		GetPocketLayer(iPocket)
		gActiveCAD.SetLayer(- 1, PktLayer)
		gActiveCAD.SetColor(- 1, PktColor)
		' left side
		dpP0.X = 0
		' The left side stops at 0.67 of the height: a height of 6 gives 4.02, while the right
		' side rises to 7.
		dpP0.Y = udtSetting.UPocketHeight * 0.67
		dpP1.X = 0
		dpP1.Y = 0
		Call AddLineBP(dpP0, dpP1)
        
        bReturnVal = gActiveCAD.Last(glEHandle0)
        If bReturnVal Then Call SetDoNotCopyXData(glEHandle0)
		
		' left slant
        dpP0.X = udtSetting.UPocketWidth
        ' The slanted top joins (W, H + 1) to (0, 0.67 H); no separate top marking is drawn for
        ' this shape.
        dpP0.Y = udtSetting.UPocketHeight + 1
        dpP1.X = 0
        dpP1.Y = udtSetting.UPocketHeight * 0.67
        Call AddLineBP(dpP0, dpP1)
        ' right side
        dpP0.X = udtSetting.UPocketWidth
        dpP0.Y = 0
        dpP1.X = udtSetting.UPocketWidth
        dpP1.Y = udtSetting.UPocketHeight + 1
        Call AddLineBP(dpP0, dpP1)
        
        dpP0.X = 0
		dpP0.Y = 0
		dpP1.X = udtSetting.UPocketWidth
		dpP1.Y = 0
		Call AddLineBP(dpP0, dpP1)
		dpP0.X = 0
		dpP0.Y = 0.75
		dpP1.X = 0
		dpP1.Y = 0.625
		dpP2.X = 0.75
		dpP2.Y = 0
		Call DrawArcMarkings(dpP0, dpP1, dpP2)
		dpP0.X = udtSetting.UPocketWidth
		dpP0.Y = 0.75
		dpP1.X = udtSetting.UPocketWidth
		dpP1.Y = 0.625
		dpP2.X = udtSetting.UPocketWidth - 0.75
		dpP2.Y = 0
		Call DrawArcMarkings(dpP2, dpP1, dpP0)
		If udtSetting.SeamAll > 0 Then
			Call AddSeams(PktLayer, PktColor, False)
		End If
		dpP0.X = udtSetting.UPocketWidth * 0.25
		dpP0.Y = udtSetting.UPocketHeight * 0.75
		gsPieceName = PktText & " Pocket"
		Call DrawText(dpP0, PktLayer)
	End Sub
	
	''' <summary>
	''' Draws a piece UPocketWidth + 2 wide with sides leaning out at 20 degrees, an arched top,
	''' curved bottom corners and circle markings, then a W by 1 band on the second layer.
	''' </summary>
	Friend Sub BaseballPocket(ByVal iPocket As Integer)
		
		GetPocketLayer(iPocket)
		gActiveCAD.SetLayer(- 1, PktLayer)
		gActiveCAD.SetColor(- 1, PktColor)
		' left line
		dpP0.X = 0
		dpP0.Y = udtSetting.UPocketHeight + 1.25
		dpP1.X = 0
		dpP1.Y = 0
		' LinePt computes P0 from the bottom-left corner, a point above it, the length
		' UPocketHeight + 1.25 and 20 degrees; no left edge is drawn yet, only P0 is stored.
		Call LinePt(dpP1, dpP0, udtSetting.UPocketHeight + 1.25, DEG2RAD(20), P0)
		' right line
		dpP0.X = udtSetting.UPocketWidth + 2
		dpP0.Y = udtSetting.UPocketHeight + 1.25
		dpP1.X = udtSetting.UPocketWidth + 2
		dpP1.Y = 0
		Call LinePt(dpP1, dpP0, udtSetting.UPocketHeight + 1.25, DEG2RAD(- 20), P1)
		' The arc joins P0 and P1 through a point at the centre of the W + 2 width, 0.25 above
		' P0's height.
		dpP1.X = (udtSetting.UPocketWidth + 2) / 2
		dpP1.Y = P0.Y + 0.25
		Call AddArcBP(P0, dpP1, P1)

        ' Here the handle step follows the top arc, because the arc is the first entity this
        ' routine draws; the sides come later.
        bReturnVal = gActiveCAD.Last(glEHandle0)
        If bReturnVal Then Call SetDoNotCopyXData(glEHandle0)
		
		' The straight bottom spans 1 to W + 1, leaving 1 at each end for the corner arcs.
		dpP0.X = 1
		dpP0.Y = 0
		dpP1.X = udtSetting.UPocketWidth + 1
		dpP1.Y = 0
		Call AddLineBP(dpP0, dpP1)

		dpP0.X = 0
		dpP0.Y = 0
		' Locate along the line from the origin towards P0 gives P4 with 1 and the arc's middle
		' point with 0.75; the arc then ends at (1, 0), where the straight bottom starts.
		Call Locate(dpP0, P0, 1, P4)
		Call Locate(dpP0, P0, 0.75, dpP1)
		dpP2.X = 1
		dpP2.Y = 0
		Call AddArcBP(P4, dpP1, dpP2)
		
		dpP0.X = udtSetting.UPocketWidth + 2
		dpP0.Y = 0
		Call Locate(dpP0, P1, 1, P5)
		Call Locate(dpP0, P1, 0.75, dpP1)
		dpP2.X = udtSetting.UPocketWidth + 1
		dpP2.Y = 0
		Call AddArcBP(P5, dpP1, dpP2)

		' The sides are drawn last, from the top arc's ends P0 and P1 down to the corner arcs'
		' ends P4 and P5, closing the outline.
		Call AddLineBP(P0, P4)
		Call AddLineBP(P1, P5)
		
		' Circle markings 1 either side of the panel centre on the bottom edge: W = 6 puts them at
		' 3 and 5, with two more at P4 and P5.
		dpP0.X = (udtSetting.UPocketWidth + 2) / 2 - 1
		dpP0.Y = 0
		Call CircleMarking(dpP0)
		Call CircleMarking(P4)
		
		dpP0.X = (udtSetting.UPocketWidth + 2) / 2 + 1
		dpP0.Y = 0
		Call CircleMarking(dpP0)
		Call CircleMarking(P5)
		' ------------------
		gActiveCAD.SetLayer(- 1, PktLayer2)
		gActiveCAD.SetColor(- 1, PktColor2)
		dpP0.X = 0
		dpP0.Y = 1
		dpP1.X = 0
		dpP1.Y = 0
		Call AddLineBP(dpP0, dpP1)
        bReturnVal = gActiveCAD.Last(glEHandle0)
        If bReturnVal Then Call SetDoNotCopyXData(glEHandle0)
		'   top
        dpP0.X = 0
        dpP0.Y = 1
        dpP1.X = udtSetting.UPocketWidth
        dpP1.Y = 1
        Call AddLineBP(dpP0, dpP1)
        ' right side
        dpP0.X = udtSetting.UPocketWidth
        dpP0.Y = 1
        dpP1.X = udtSetting.UPocketWidth
        dpP1.Y = 0
        Call AddLineBP(dpP0, dpP1)
		' bottom
		dpP0.X = 0
		dpP0.Y = 0
		dpP1.X = udtSetting.UPocketWidth
		dpP1.Y = 0
		Call AddLineBP(dpP0, dpP1)

		If udtSetting.SeamAll > 0 Then
			Call AddSeams(PktLayer, PktColor, False)
			Call AddSeams(PktLayer2, PktColor2, False)
		End If
		dpP0.X = udtSetting.UPocketWidth * 0.25
		dpP0.Y = udtSetting.UPocketHeight * 0.5
		gsPieceName = PktText & " Pocket"
		Call DrawText(dpP0, PktLayer)
		dpP0.X = udtSetting.UPocketWidth * 0.25
		dpP0.Y = 0.75
		gsPieceName = "Pocket Band"
		Call DrawText(dpP0, PktLayer2)
	End Sub
	
	''' <summary>
	''' Draws a body 2 × 1.5 wider than UPocketWidth, with a W by 1.5 strip below the middle part
	''' whose corners carry matching markings.
	''' </summary>
	Friend Sub BoxPocket(ByVal iPocket As Integer)
		Dim dCor As Double
		
		GetPocketLayer(iPocket)
		gActiveCAD.SetLayer(- 1, PktLayer)
		gActiveCAD.SetColor(- 1, PktColor)
		
		' dCor is the fixed 1.5 extension; W = 6 makes the body run from -1.5 to 7.5 and the lower
		' strip from y = 0 down to -1.5.
		dCor = 1.5
		' left side
		dpP0.X = - dCor
		dpP0.Y = udtSetting.UPocketHeight + 1
		dpP1.X = - dCor
		dpP1.Y = 0
		Call AddLineBP(dpP0, dpP1)
        
        bReturnVal = gActiveCAD.Last(glEHandle0)
        If bReturnVal Then Call SetDoNotCopyXData(glEHandle0)
		
		'   bottom left
        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = 0
        dpP1.Y = - dCor
        Call AddLineBP(dpP0, dpP1)
        ' top
        dpP0.X = udtSetting.UPocketWidth + dCor
        dpP0.Y = udtSetting.UPocketHeight + 1
        dpP1.X = - dCor
        dpP1.Y = udtSetting.UPocketHeight + 1
        Call AddLineBP(dpP0, dpP1)
        ' right line
        dpP0.X = udtSetting.UPocketWidth + dCor
        dpP0.Y = 0
        dpP1.X = udtSetting.UPocketWidth + dCor
        dpP1.Y = udtSetting.UPocketHeight + 1
        Call AddLineBP(dpP0, dpP1)
        ' bottom corners
        dpP0.X = udtSetting.UPocketWidth
        dpP0.Y = 0
        dpP1.X = udtSetting.UPocketWidth
        dpP1.Y = - dCor
        Call AddLineBP(dpP0, dpP1)

        ' Short edges from -dCor to 0 and from W to W + dCor at y = 0 finish the bottom of the
        ' side parts; a circle marks (-1.5, 0) and a rectangle marks (W + 1.5, 0).
        dpP0.X = - dCor
        dpP0.Y = 0
        dpP1.X = 0
        dpP1.Y = 0
        Call AddLineBP(dpP0, dpP1)
		Call CircleMarking(dpP0)
		
		dpP0.X = udtSetting.UPocketWidth
		dpP0.Y = 0
		dpP1.X = udtSetting.UPocketWidth + dCor
		dpP1.Y = 0
		Call AddLineBP(dpP0, dpP1)
		Call RectangleMarking(dpP1)
		
		' The strip's bottom edge at y = -dCor gets a circle at (0, -1.5) and a rectangle at (W,
		' -1.5), pairing with the marks at the left and right ends of y = 0.
		dpP0.X = 0
		dpP0.Y = - dCor
		dpP1.X = udtSetting.UPocketWidth
		dpP1.Y = - dCor
		Call AddLineBP(dpP0, dpP1)
		Call CircleMarking(dpP0)
		Call RectangleMarking(dpP1)
		
		' top
		dpP0.X = udtSetting.UPocketWidth + dCor
		' Marking across the full extended width at UPocketHeight, 1 below the top edge.
		dpP0.Y = udtSetting.UPocketHeight
		dpP1.X = - dCor
		dpP1.Y = udtSetting.UPocketHeight
		Call DrawMarkings(dpP0, dpP1)

		If udtSetting.SeamAll > 0 Then
			Call AddSeams(PktLayer, PktColor, False)
		End If
		dpP0.X = udtSetting.UPocketWidth * 0.25
		dpP0.Y = udtSetting.UPocketHeight * 0.75
		gsPieceName = PktText & " Pocket"
		Call DrawText(dpP0, PktLayer)
	End Sub
	
	''' <summary>
	''' Draws a PatchPocket-style rectangle with a top marking, then on the second layer a strip 1
	''' high long enough to run along the sides and bottom.
	''' </summary>
	Friend Sub GussetPatchPocket(ByVal iPocket As Integer)

		GetPocketLayer(iPocket)
		gActiveCAD.SetLayer(- 1, PktLayer)
		gActiveCAD.SetColor(- 1, PktColor)
		' left side
		dpP0.X = 0
		dpP0.Y = udtSetting.UPocketHeight + 1
        dpP1.X = 0
        dpP1.Y = 0
        Call AddLineBP(dpP0, dpP1)
        
        bReturnVal = gActiveCAD.Last(glEHandle0)
        If bReturnVal Then Call SetDoNotCopyXData(glEHandle0)

        ' left to right
        dpP0.X = udtSetting.UPocketWidth
        ' Top edge at UPocketHeight + 1; the right and bottom edges that follow close the
        ' rectangle.
        dpP0.Y = udtSetting.UPocketHeight + 1
        dpP1.X = 0
		dpP1.Y = udtSetting.UPocketHeight + 1
		Call AddLineBP(dpP0, dpP1)
		dpP0.X = udtSetting.UPocketWidth
		dpP0.Y = 0
		dpP1.X = udtSetting.UPocketWidth
		dpP1.Y = udtSetting.UPocketHeight + 1
		Call AddLineBP(dpP0, dpP1)
		dpP0.X = 0
		dpP0.Y = 0
		dpP1.X = udtSetting.UPocketWidth
		dpP1.Y = 0
		Call AddLineBP(dpP0, dpP1)

		dpP0.X = udtSetting.UPocketWidth
		dpP0.Y = udtSetting.UPocketHeight
		dpP1.X = 0
		dpP1.Y = udtSetting.UPocketHeight
		Call DrawMarkings(dpP0, dpP1)
		If udtSetting.SeamAll > 0 Then
			Call AddSeams(PktLayer, PktColor, False)
		End If
		dpP0.X = udtSetting.UPocketWidth * 0.25
		dpP0.Y = udtSetting.UPocketHeight * 0.75
		gsPieceName = PktText & " Pocket"
		Call DrawText(dpP0, PktLayer)

		' The main piece's seams and label are done before this switch, so the strip's calls all
		' run on PktLayer2.
		gActiveCAD.SetLayer(- 1, PktLayer2)
		gActiveCAD.SetColor(- 1, PktColor2)
		' left side
		dpP0.X = 0
		dpP0.Y = 1
        dpP1.X = 0
        dpP1.Y = 0
        Call AddLineBP(dpP0, dpP1)
        
        bReturnVal = gActiveCAD.Last(glEHandle0)
        If bReturnVal Then Call SetDoNotCopyXData(glEHandle0)
        '   top
        dpP0.X = 0
		dpP0.Y = 1
		' Strip length is W + 2 H + 2: a 6 by 5 pocket gives 6 + 5 + 5 + 2 = 18.
		dpP1.X = udtSetting.UPocketWidth + udtSetting.UPocketHeight + udtSetting.UPocketHeight + 2
		dpP1.Y = 1
		Call AddLineBP(dpP0, dpP1)
		'right line
		dpP0.X = udtSetting.UPocketWidth + udtSetting.UPocketHeight + udtSetting.UPocketHeight + 2
		dpP0.Y = 1
		dpP1.X = udtSetting.UPocketWidth + udtSetting.UPocketHeight + udtSetting.UPocketHeight + 2
		dpP1.Y = 0
		Call AddLineBP(dpP0, dpP1)
        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = udtSetting.UPocketWidth + udtSetting.UPocketHeight + udtSetting.UPocketHeight + 2
        dpP1.Y = 0
        Call AddLineBP(dpP0, dpP1)
		
		If udtSetting.SeamAll > 0 Then
			Call AddSeams(PktLayer2, PktColor2, False)
		End If
		dpP0.X = udtSetting.UPocketWidth * 0.25
		dpP0.Y = 0.75
		gsPieceName = "Pocket Band"
		Call DrawText(dpP0, PktLayer2)
	End Sub
	
	''' <summary>
	''' Draws a plain W by H rectangle with a full-height marking at mid-width and four small
	''' circles 0.25 either side of it on the top and bottom edges.
	''' </summary>
	Friend Sub GlovesPocket(ByVal iPocket As Integer)
		
		GetPocketLayer(iPocket)
		gActiveCAD.SetLayer(- 1, PktLayer)
		gActiveCAD.SetColor(- 1, PktColor)
		' left side
		dpP0.X = 0
		dpP0.Y = udtSetting.UPocketHeight
		dpP1.X = 0
		dpP1.Y = 0
		Call AddLineBP(dpP0, dpP1)
        
        bReturnVal = gActiveCAD.Last(glEHandle0)
        If bReturnVal Then Call SetDoNotCopyXData(glEHandle0)
		' top
		dpP0.X = udtSetting.UPocketWidth
		dpP0.Y = udtSetting.UPocketHeight
		dpP1.X = 0
		dpP1.Y = udtSetting.UPocketHeight
		Call AddLineBP(dpP0, dpP1)
		' right side
		dpP0.X = udtSetting.UPocketWidth
		dpP0.Y = 0
		dpP1.X = udtSetting.UPocketWidth
		dpP1.Y = udtSetting.UPocketHeight
		Call AddLineBP(dpP0, dpP1)
		' bottom
		dpP0.X = 0
		dpP0.Y = 0
		dpP1.X = udtSetting.UPocketWidth
		dpP1.Y = 0
		Call AddLineBP(dpP0, dpP1)

		' Vertical marking at W/2; W = 8 puts it at 4 with the circles at 3.75 and 4.25.
		dpP0.X = udtSetting.UPocketWidth / 2
		dpP0.Y = udtSetting.UPocketHeight
		dpP1.X = udtSetting.UPocketWidth / 2
		dpP1.Y = 0
		Call DrawMarkings(dpP0, dpP1)
		dpP0.X = udtSetting.UPocketWidth / 2 - 0.25
		dpP0.Y = udtSetting.UPocketHeight
		Call SmallCircleMarking(dpP0)
		dpP0.X = udtSetting.UPocketWidth / 2 + 0.25
		dpP0.Y = udtSetting.UPocketHeight
		Call SmallCircleMarking(dpP0)
		dpP0.X = udtSetting.UPocketWidth / 2 - 0.25
		dpP0.Y = 0
		Call SmallCircleMarking(dpP0)
		dpP0.X = udtSetting.UPocketWidth / 2 + 0.25
		dpP0.Y = 0
		Call SmallCircleMarking(dpP0)
		
		If udtSetting.SeamAll > 0 Then
			Call AddSeams(PktLayer, PktColor, False)
		End If
		dpP0.X = udtSetting.UPocketWidth * 0.25
		dpP0.Y = udtSetting.UPocketHeight * 0.75
		gsPieceName = PktText & " Pocket"
		Call DrawText(dpP0, PktLayer)
	End Sub
	
	''' <summary>
	''' Draws a plain W by H rectangle with a horizontal marking at half height and small circles
	''' 0.25 above and below it on both sides.
	''' </summary>
	Friend Sub MaskPocket(ByVal iPocket As Integer)
		
		GetPocketLayer(iPocket)
		gActiveCAD.SetLayer(- 1, PktLayer)
		gActiveCAD.SetColor(- 1, PktColor)
		' left side
		dpP0.X = 0
		dpP0.Y = udtSetting.UPocketHeight
		dpP1.X = 0
		dpP1.Y = 0
		Call AddLineBP(dpP0, dpP1)
        
        bReturnVal = gActiveCAD.Last(glEHandle0)
        If bReturnVal Then Call SetDoNotCopyXData(glEHandle0)
		' top
		dpP0.X = udtSetting.UPocketWidth
		dpP0.Y = udtSetting.UPocketHeight
		dpP1.X = 0
		dpP1.Y = udtSetting.UPocketHeight
		Call AddLineBP(dpP0, dpP1)
		' right side
		dpP0.X = udtSetting.UPocketWidth
		dpP0.Y = 0
		dpP1.X = udtSetting.UPocketWidth
		dpP1.Y = udtSetting.UPocketHeight
		Call AddLineBP(dpP0, dpP1)
		' bottom
		dpP0.X = 0
		dpP0.Y = 0
		dpP1.X = udtSetting.UPocketWidth
		dpP1.Y = 0
		Call AddLineBP(dpP0, dpP1)
		
		dpP0.X = udtSetting.UPocketWidth
		' H = 6 puts the marking at 3 and the circles at 2.75 and 3.25 on x = 0 and x = W.
		dpP0.Y = udtSetting.UPocketHeight / 2
		dpP1.X = 0
		dpP1.Y = udtSetting.UPocketHeight / 2
		Call DrawMarkings(dpP0, dpP1)
		dpP0.X = udtSetting.UPocketWidth
		dpP0.Y = udtSetting.UPocketHeight / 2 - 0.25
		Call SmallCircleMarking(dpP0)
		dpP0.X = udtSetting.UPocketWidth
		dpP0.Y = udtSetting.UPocketHeight / 2 + 0.25
		Call SmallCircleMarking(dpP0)
		dpP0.X = 0
		dpP0.Y = udtSetting.UPocketHeight / 2 - 0.25
		Call SmallCircleMarking(dpP0)
		
		dpP0.X = 0
		dpP0.Y = udtSetting.UPocketHeight / 2 + 0.25
		Call SmallCircleMarking(dpP0)

		If udtSetting.SeamAll > 0 Then
			Call AddSeams(PktLayer, PktColor, False)
		End If
		dpP0.X = udtSetting.UPocketWidth * 0.25
		dpP0.Y = udtSetting.UPocketHeight * 0.75
		gsPieceName = PktText & " Pocket"
		Call DrawText(dpP0, PktLayer)
	End Sub
	
	''' <summary>
	''' Draws a plain W by H rectangle with no internal markings, then seams and the label.
	''' </summary>
	Friend Sub ProtectorPocket(ByVal iPocket As Integer)
		
		GetPocketLayer(iPocket)
		gActiveCAD.SetLayer(- 1, PktLayer)
		gActiveCAD.SetColor(- 1, PktColor)
		' left side
		dpP0.X = 0
		dpP0.Y = udtSetting.UPocketHeight
		dpP1.X = 0
		dpP1.Y = 0
		Call AddLineBP(dpP0, dpP1)
        
        bReturnVal = gActiveCAD.Last(glEHandle0)
        If bReturnVal Then Call SetDoNotCopyXData(glEHandle0)
        
        ' top
        dpP0.X = udtSetting.UPocketWidth
        dpP0.Y = udtSetting.UPocketHeight
        dpP1.X = 0
        dpP1.Y = udtSetting.UPocketHeight
        Call AddLineBP(dpP0, dpP1)
        ' right side
        dpP0.X = udtSetting.UPocketWidth
        dpP0.Y = 0
        dpP1.X = udtSetting.UPocketWidth
        dpP1.Y = udtSetting.UPocketHeight
        Call AddLineBP(dpP0, dpP1)
		' bottom
		dpP0.X = 0
		dpP0.Y = 0
		dpP1.X = udtSetting.UPocketWidth
		dpP1.Y = 0
		Call AddLineBP(dpP0, dpP1)

		If udtSetting.SeamAll > 0 Then
			Call AddSeams(PktLayer, PktColor, False)
		End If
		dpP0.X = udtSetting.UPocketWidth * 0.25
		dpP0.Y = udtSetting.UPocketHeight * 0.75
		gsPieceName = PktText & " Pocket"
		Call DrawText(dpP0, PktLayer)
	End Sub
	
	''' <summary>
	''' Draws a W by H piece with a marked slot near its top, then a facing on the second layer
	''' sized from the fixed value dPF.
	''' </summary>
	Friend Sub ZipPatchPocket(ByVal iPocket As Integer)
		Dim dPF As Double
		
		' dPF is fixed at 1, so the facing is always 2 × 1 + 0.25 = 2.25 high.
		dPF = 1
		GetPocketLayer(iPocket)
		gActiveCAD.SetLayer(- 1, PktLayer)
		gActiveCAD.SetColor(- 1, PktColor)
		' left side
		dpP0.X = 0
		dpP0.Y = udtSetting.UPocketHeight
		dpP1.X = 0
		dpP1.Y = 0
		Call AddLineBP(dpP0, dpP1)
        
        bReturnVal = gActiveCAD.Last(glEHandle0)
        If bReturnVal Then Call SetDoNotCopyXData(glEHandle0)
		' top
		dpP0.X = udtSetting.UPocketWidth
		dpP0.Y = udtSetting.UPocketHeight
		dpP1.X = 0
		dpP1.Y = udtSetting.UPocketHeight
		Call AddLineBP(dpP0, dpP1)
		' right side
		dpP0.X = udtSetting.UPocketWidth
		dpP0.Y = 0
		dpP1.X = udtSetting.UPocketWidth
		dpP1.Y = udtSetting.UPocketHeight
		Call AddLineBP(dpP0, dpP1)
		' bottom
		dpP0.X = 0
		dpP0.Y = 0
		dpP1.X = udtSetting.UPocketWidth
		dpP1.Y = 0
		Call AddLineBP(dpP0, dpP1)

		' The slot marking spans x = 0.5 to W - 0.5 and y = H - 0.875 to H - 0.5, a box 0.375 high
		' set 0.5 in from the top and sides.
		dpP0.X = 0.5
		dpP0.Y = udtSetting.UPocketHeight - 0.5
		dpP1.X = 0.5
		dpP1.Y = udtSetting.UPocketHeight - 0.875
		Call DrawMarkings(dpP0, dpP1)
		' top side
		dpP0.X = 0.5
		dpP0.Y = udtSetting.UPocketHeight - 0.5
		dpP1.X = udtSetting.UPocketWidth - 0.5
		dpP1.Y = udtSetting.UPocketHeight - 0.5
		Call DrawMarkings(dpP0, dpP1)
		
		dpP0.X = udtSetting.UPocketWidth - 0.5
		dpP0.Y = udtSetting.UPocketHeight - 0.5
		dpP1.X = udtSetting.UPocketWidth - 0.5
		dpP1.Y = udtSetting.UPocketHeight - 0.875
		Call DrawMarkings(dpP0, dpP1)
		dpP0.X = udtSetting.UPocketWidth - 0.5
		dpP0.Y = udtSetting.UPocketHeight - 0.875
		dpP1.X = 0.5
		dpP1.Y = udtSetting.UPocketHeight - 0.875
		Call DrawMarkings(dpP0, dpP1)
		
		gActiveCAD.SetLayer(- 1, PktLayer2)
		gActiveCAD.SetColor(- 1, PktColor2)
		' left side
		dpP0.X = 0
		dpP0.Y = dPF * 2 + 0.25
		dpP1.X = 0
		dpP1.Y = 0
		Call AddLineBP(dpP0, dpP1)
        
        bReturnVal = gActiveCAD.Last(glEHandle0)
        If bReturnVal Then Call SetDoNotCopyXData(glEHandle0)
		' top
		dpP0.X = 0
		dpP0.Y = dPF * 2 + 0.25
		' The facing is 0.75 wider than the pocket: W = 6 gives 6.75.
		dpP1.X = udtSetting.UPocketWidth + 0.75
		dpP1.Y = dPF * 2 + 0.25
		Call AddLineBP(dpP0, dpP1)
		' right side
		dpP0.X = udtSetting.UPocketWidth + 0.75
		dpP0.Y = dPF * 2 + 0.25
		dpP1.X = udtSetting.UPocketWidth + 0.75
		dpP1.Y = 0
		Call AddLineBP(dpP0, dpP1)
		' bottom
		dpP0.X = 0
		dpP0.Y = 0
		dpP1.X = udtSetting.UPocketWidth + 0.75
		dpP1.Y = 0
		Call AddLineBP(dpP0, dpP1)
		
		If udtSetting.SeamAll > 0 Then
			Call AddSeams(PktLayer, PktColor, False)
		End If
		' X stays 1 for both labels; the facing label only changes Y, to dPF + 0.25 = 1.25.
		dpP0.X = 1
		dpP0.Y = udtSetting.UPocketHeight / 2
		gsPieceName = "Zip Patch"
		Call DrawText(dpP0, PktLayer)
		
		dpP0.Y = dPF + 0.25
		gsPieceName = "Zip Patch Facing"
		Call DrawText(dpP0, PktLayer2)
	End Sub
	
	''' <summary>
	''' Draws a pouch PktOpen + 2 wide from y = -BagDepth up to a slanted and curved top, with a
	''' marked zip slot on the slant; it uses fixed layer 147 and colLPocket rather than
	''' GetPocketLayer.
	''' </summary>
	Friend Sub ZipPouchPocket()
		
		gActiveCAD.SetLayer(- 1, 147)
		gActiveCAD.SetColor(- 1, colLPocket)
		dpP0.X = 0
		' Bottom edge at -BagDepth: after GetDefaultPocketSizes with "Zip Pouch" caps BagDepth at
		' 2, this is y = -2.
		dpP0.Y = - udtSetting.BagDepth
		dpP1.X = udtSetting.PktOpen + 2
		dpP1.Y = - udtSetting.BagDepth
		Call AddLineBP(dpP0, dpP1)
		dpP0.X = 0
		' Left side from 0.2 × PktOpen down to the bottom; PktOpen = 5 gives y = 1.
		dpP0.Y = udtSetting.PktOpen * 0.2
		dpP1.X = 0
		dpP1.Y = - udtSetting.BagDepth
		Call AddLineBP(dpP0, dpP1)
		dpP0.X = 0
		' The slot is built on the guide line from (0, 0.2 PktOpen) to (0.3 PktOpen, PktOpen + 2):
		' with PktOpen = 5 that is (0, 1) to (1.5, 7).
		dpP0.Y = udtSetting.PktOpen * 0.2
		dpP1.X = udtSetting.PktOpen * 0.3
		dpP1.Y = udtSetting.PktOpen + 2
		' P0 and P1 come from Locate with 1.5 from each end of the guide, are then moved by LinePt
		' with 1.5 and the angle gdRAngle of opposite sign, after which P1 is placed again from P0
		' using PktOpen.
		Call Locate(dpP0, dpP1, 1.5, P0)
		Call Locate(dpP1, dpP0, 1.5, P1)
		Call LinePt(dpP0, P0, 1.5, - gdRAngle, P0)
		Call LinePt(dpP1, P1, 1.5, gdRAngle, P1)
		Call Locate(P1, P0, 1.5, P1)
		Call Locate(P0, P1, udtSetting.PktOpen, P1)
		Call DrawMarkings(P0, P1)
		' P2 and P3 are derived from P0 and P1 with 0.5 and gdRAngle, and the four DrawMarkings
		' calls join P0, P1, P3 and P2 into a closed slot outline.
		Call Locate(P0, P1, 0.5, P2)
		Call LinePt(P0, P2, 0.5, gdRAngle, P2)
		Call Locate(P1, P0, 0.5, P3)
		Call LinePt(P1, P3, 0.5, - gdRAngle, P3)
		Call DrawMarkings(P2, P3)
		Call DrawMarkings(P1, P3)
		Call DrawMarkings(P0, P2)
		
		dpP0.X = 0
		dpP0.Y = udtSetting.PktOpen * 0.2
		dpP1.X = udtSetting.PktOpen * 0.3
		' The drawn slant and arc use P1.Y + 2 for their top end, so they depend on P1 and must
		' stay after the slot construction.
		dpP1.Y = P1.Y + 2
		Call AddLineBP(dpP0, dpP1)
		dpP0.X = udtSetting.PktOpen * 0.3
		dpP0.Y = P1.Y + 2
		dpP1.X = udtSetting.PktOpen + 2
		dpP1.Y = 0.25
		dpP2.X = udtSetting.PktOpen + 2
		dpP2.Y = 0
		' The arc runs from the top of the slant to (PktOpen + 2, 0) through a point 0.25 above
		' that corner; the right side then drops to -BagDepth.
		Call AddArcBP(dpP0, dpP1, dpP2)
		dpP0.X = udtSetting.PktOpen + 2
		dpP0.Y = 0
		dpP1.X = udtSetting.PktOpen + 2
		dpP1.Y = - udtSetting.BagDepth
		Call AddLineBP(dpP0, dpP1)
			
		If udtSetting.SeamAll > 0 Then
			Call AddSeams(147, colLPocket, False)
		End If
		' The label uses the pouch width but LPocketHeight for Y, not a dimension of the drawn
		' shape.
		dpP0.X = (udtSetting.PktOpen + 2) * 0.25
		dpP0.Y = udtSetting.LPocketHeight * 0.5
		gsPieceName = udtStyleText.LPocket & " Pocket"
		Call DrawText(dpP0, 147)
	End Sub
	
	''' <summary>
	''' Draws a piece bounded by a near-vertical edge, a bottom edge and an arc, sized from HipDepth
	''' or FinLength and from a fraction of the chest measurement.
	''' </summary>
	Friend Sub UpperInseamPocket()
		Dim dDRange As Double
		Dim dHCir As Double
		
		gActiveCAD.SetLayer(- 1, 147)
		gActiveCAD.SetColor(- 1, colLPocket)
		' dDRange is FinLength - 0.5 when FinLength is within HipDepth + 1, otherwise HipDepth:
		' FinLength 8 and HipDepth 8 give 7.5, while FinLength 12 gives 8.
		If udtSetting.FinLength <= udtSetting.HipDepth + 1 Then
			dDRange = udtSetting.FinLength - 0.5
		Else
			dDRange = udtSetting.HipDepth
		End If
		' Two thirds of a quarter of ChestCir: a chest of 36 gives 9 × 0.67 = 6.03.
		dHCir = udtMeas.ChestCir / 4 * 0.67
		dpP0.X = 0
		dpP0.Y = 0
		dpP1.X = 0.75
		dpP1.Y = dDRange
		Call AddLineBP(dpP0, dpP1)
        
        bReturnVal = gActiveCAD.Last(glEHandle0)
        If bReturnVal Then Call SetDoNotCopyXData(glEHandle0)
		
		dpP0.X = 0
		dpP0.Y = 0
		dpP1.X = dHCir
		dpP1.Y = 0
		Call AddLineBP(dpP0, dpP1)

		' The arc runs from the top of the leaning edge (0.75, dDRange) to (dHCir, 0) through a
		' point 0.25 above that end.
		dpP0.X = 0.75
		dpP0.Y = dDRange
		dpP1.X = dHCir
		dpP1.Y = 0.25
		dpP2.X = dHCir
		dpP2.Y = 0
		Call AddArcBP(dpP0, dpP1, dpP2)
		
		If udtSetting.SeamAll > 0 Then
			' AddSeams is passed True here where most routines pass False; InseamPocket does the
			' same.
			Call AddSeams(147, colLPocket, True)
		End If
		' The label position uses PktOpen and LPocketHeight rather than dHCir or dDRange.
		dpP0.X = (udtSetting.PktOpen + 2) * 0.25
		dpP0.Y = udtSetting.LPocketHeight * 0.5
		gsPieceName = udtStyleText.LPocket & " Pocket"
		Call DrawText(dpP0, 147)
	End Sub
	
	''' <summary>
	''' Draws a piece with full-height bottom, right side and part of the top, and a slanted edge
	''' replacing the top-left third, plus a marking across the bottom-right corner.
	''' </summary>
	Friend Sub UpperCargoPocket(ByVal iPocket As Integer)
		Dim dWidth, dHeight As Double
		Dim dW, dH As Double
		' Local points hide the module's dpP0 and dpP1, so this routine leaves the shared ones
		' unchanged.
		Dim dpP0 As Point2d
		Dim dpP1 As Point2d
		
		GetPocketLayer(iPocket)
		gActiveCAD.SetLayer(- 1, PktLayer)
		gActiveCAD.SetColor(- 1, PktColor)
		dWidth = udtSetting.UPocketWidth
		dHeight = udtSetting.UPocketHeight
		' Thirds of width and height: W = 6, H = 9 give dW = 2 and dH = 3.
		dW = dWidth / 3
		dH = dHeight / 3
		
		dpP0.X = 0
		dpP0.Y = 0
		dpP1.X = dWidth
		dpP1.Y = 0
		Call AddLineBP(dpP0, dpP1)
        
        bReturnVal = gActiveCAD.Last(glEHandle0)
        If bReturnVal Then Call SetDoNotCopyXData(glEHandle0)
        
		dpP0.X = dWidth
		dpP0.Y = 0
		dpP1.X = dWidth
		dpP1.Y = dHeight
		Call AddLineBP(dpP0, dpP1)
		' Marking from (W, 0.5) to (W - 0.5, 0) across the bottom-right corner.
		dpP0.X = dWidth
		dpP0.Y = 0.5
		dpP1.X = dWidth - 0.5
		dpP1.Y = 0
		Call DrawMarkings(dpP0, dpP1)
		' The top runs only from W back to W - dW; with the example above, from x = 6 to x = 4 at
		' y = 9.
		dpP0.X = dWidth
		dpP0.Y = dHeight
		dpP1.X = dWidth - dW
		dpP1.Y = dHeight
		Call AddLineBP(dpP0, dpP1)

		dpP0.X = 0
		dpP0.Y = 0
		dpP1.X = 0
		dpP1.Y = dH
		Call AddLineBP(dpP0, dpP1)
		' The slant joins (W - dW, H) to (0, dH), e.g. (4, 9) to (0, 3), and the left side only
		' rises to dH.
		dpP0.X = dWidth - dW
		dpP0.Y = dHeight
		dpP1.X = 0
		dpP1.Y = dH
		Call AddLineBP(dpP0, dpP1)

		If udtSetting.SeamAll > 0 Then
			Call AddSeams(PktLayer, PktColor, False)
		End If
		' The label sits at (1, H/3), near the lower-left where the piece is full width.
		dpP0.X = 1
		dpP0.Y = dHeight / 3
		gsPieceName = PktText & " Pocket"
		Call DrawText(dpP0, PktLayer)
	End Sub
	
	''' <summary>
	''' Draws a pocket bag in negative X, to the left of x = -dSD, sized from waist and hip measures
	''' and eases, on fixed layer 149.
	''' </summary>
	Friend Sub FrontHipPocket()
		Dim dSD As Double
		Dim dPD As Double
		Dim dBagDepth As Double
		Dim dpP0 As Point2d
		Dim dpP1 As Point2d
		Dim dHipWidth, dBagWidth As Double
		
		' The layer and colour are set directly, not through GetPocketLayer, and stay in
		' PktLayer/PktColor afterwards.
		PktLayer = 149
		PktColor = colPocketBag
		gActiveCAD.SetLayer(- 1, PktLayer)
		gActiveCAD.SetColor(- 1, PktColor)
		' Garment types 13 and 14 make the bag HipDepth + 2 deep, any other type HipDepth + 4:
		' HipDepth 8 gives 10 or 12.
		Select Case giGarmentType
			Case 13, 14
				dBagDepth = udtSetting.HipDepth + 2
			Case Else
				dBagDepth = udtSetting.HipDepth + 4
		End Select
		' dSD is a sixteenth of waist plus ease, dHipWidth a quarter of hip plus ease less dSD,
		' dBagWidth a third of that: waist 28 + 1 gives 1.8125, hip 38 + 2 gives 10 - 1.8125 =
		' 8.1875 and a bag width of about 2.73.
		dSD = (udtMeas.WaistCir + udtSetting.WaistEase) / 4 / 4
		dHipWidth = (udtMeas.HipCir + udtSetting.HipEase) / 4 - dSD
		dBagWidth = dHipWidth / 3
		dPD = udtSetting.HipDepth
		
		' The top edge runs at y = 0 from -dSD out to -(dSD + dBagWidth); the right edge then
		' drops to -dBagDepth.
		dpP0.X = - dSD
		dpP0.Y = 0
		dpP1.X = - (dSD + dBagWidth)
		dpP1.Y = 0
		Call AddLineBP(dpP0, dpP1)
		
		dpP0.X = - dSD
		dpP0.Y = 0
		dpP1.X = - dSD
		dpP1.Y = - dBagDepth
		Call AddLineBP(dpP0, dpP1)
		dpP0.X = - dSD
		dpP0.Y = - dBagDepth
		dpP1.X = - (dSD + dHipWidth)
		dpP1.Y = - dBagDepth
		Call AddLineBP(dpP0, dpP1)
		' The outer edge rises only to -HipDepth, and the last segment slants from there back up
		' to the top edge's left end.
		dpP0.X = - (dSD + dHipWidth)
		dpP0.Y = - dBagDepth
		dpP1.X = - (dSD + dHipWidth)
		dpP1.Y = - udtSetting.HipDepth
		Call AddLineBP(dpP0, dpP1)
		dpP0.X = - (dSD + dHipWidth)
		dpP0.Y = - udtSetting.HipDepth
		dpP1.X = - (dSD + dBagWidth)
		dpP1.Y = 0
		Call AddLineBP(dpP0, dpP1)
			
		If udtSetting.SeamAll > 0 Then
			Call AddSeams(PktLayer, PktColor, False)
		End If
		dpP0.X = - dSD - 3
		dpP0.Y = - dBagDepth / 2
		' PktText is not set in this routine, so the label uses whatever text the last
		' GetPocketLayer call stored.
		gsPieceName = PktText & " Pocket"
		Call DrawText(dpP0, PktLayer)
	End Sub
	
	''' <summary>
	''' Draws a pocket bag and a welt strip on fixed layers 149 and 148, sized from PktOpen,
	''' BagDepth, LPocketHeight and LPocketWidth.
	''' </summary>
	Friend Sub WeltPocket()
		
		' Overwrites PktLayer/PktColor here and PktLayer2/PktColor2 further down, values that
		' remain until GetPocketLayer is next called with a valid slot.
		PktLayer = 149
		PktColor = colPocketBag
		gActiveCAD.SetLayer(- 1, PktLayer)
		gActiveCAD.SetColor(- 1, PktColor)
		' left
		dpP0.X = 0
		' The bag is PktOpen + 1 wide and 2 × BagDepth high: if GetDefaultPocketSizes ran with
		' "Welt", both values are at least 5, giving at least 6 by 10.
		dpP0.Y = udtSetting.BagDepth * 2
		dpP1.X = 0
		dpP1.Y = 0
		Call AddLineBP(dpP0, dpP1)
		dpP0.X = udtSetting.PktOpen + 1
		dpP0.Y = udtSetting.BagDepth * 2
		dpP1.X = 0
		dpP1.Y = udtSetting.BagDepth * 2
		Call AddLineBP(dpP0, dpP1)
		
		dpP0.X = udtSetting.PktOpen + 1
		dpP0.Y = 0
		dpP1.X = udtSetting.PktOpen + 1
		dpP1.Y = udtSetting.BagDepth * 2
		Call AddLineBP(dpP0, dpP1)
		
		dpP0.X = 0
		dpP0.Y = 0
		dpP1.X = udtSetting.PktOpen + 1
		dpP1.Y = 0
		Call AddLineBP(dpP0, dpP1)
		' Marking across the bag at BagDepth, its vertical middle.
		dpP0.X = udtSetting.PktOpen + 1
		dpP0.Y = udtSetting.BagDepth
		dpP1.X = 0
		dpP1.Y = udtSetting.BagDepth
		Call DrawMarkings(dpP0, dpP1)
		' A slot box just below that middle, x from 0.5 to PktOpen + 0.5 and y from BagDepth -
		' 0.875 to BagDepth - 0.5: BagDepth 5 gives y 4.125 to 4.5.
		dpP0.X = 0.5
		dpP0.Y = udtSetting.BagDepth - 0.5
		dpP1.X = 0.5
		dpP1.Y = udtSetting.BagDepth - 0.875
		Call DrawMarkings(dpP0, dpP1)
		dpP0.X = 0.5
		dpP0.Y = udtSetting.BagDepth - 0.5
		dpP1.X = udtSetting.PktOpen + 0.5
		dpP1.Y = udtSetting.BagDepth - 0.5
		Call DrawMarkings(dpP0, dpP1)
		dpP0.X = udtSetting.PktOpen + 0.5
		dpP0.Y = udtSetting.BagDepth - 0.5
		dpP1.X = udtSetting.PktOpen + 0.5
		dpP1.Y = udtSetting.BagDepth - 0.875
		Call DrawMarkings(dpP0, dpP1)
		dpP0.X = udtSetting.PktOpen + 0.5
		dpP0.Y = udtSetting.BagDepth - 0.875
		dpP1.X = 0.5
		dpP1.Y = udtSetting.BagDepth - 0.875
		Call DrawMarkings(dpP0, dpP1)
		
		PktLayer2 = 148
		PktColor2 = colLSPocket
		gActiveCAD.SetLayer(- 1, PktLayer2)
		gActiveCAD.SetColor(- 1, PktColor2)
		' left
		dpP0.X = 0
		' The welt is PktOpen + 0.75 wide and 2 × LPocketHeight + 0.25 high; LPocketHeight 1 gives
		' 2.25.
		dpP0.Y = udtSetting.LPocketHeight * 2 + 0.25
		dpP1.X = 0
		dpP1.Y = 0
		Call AddLineBP(dpP0, dpP1)
		dpP0.X = 0
		dpP0.Y = udtSetting.LPocketHeight * 2 + 0.25
		dpP1.X = udtSetting.PktOpen + 0.75
		dpP1.Y = udtSetting.LPocketHeight * 2 + 0.25
		Call AddLineBP(dpP0, dpP1)
		dpP0.X = udtSetting.PktOpen + 0.75
		dpP0.Y = udtSetting.LPocketHeight * 2 + 0.25
		dpP1.X = udtSetting.PktOpen + 0.75
		dpP1.Y = 0
		Call AddLineBP(dpP0, dpP1)
		dpP0.X = 0
		dpP0.Y = 0
		dpP1.X = udtSetting.PktOpen + 0.75
		dpP1.Y = 0
		Call AddLineBP(dpP0, dpP1)
		dpP0.X = 0
		' Marking at LPocketHeight + 0.125, exactly half of the welt's height.
		dpP0.Y = udtSetting.LPocketHeight + 0.125
		dpP1.X = udtSetting.PktOpen + 0.75
		dpP1.Y = udtSetting.LPocketHeight + 0.125
		Call DrawMarkings(dpP0, dpP1)
		dpP0.X = 0
		' The bias grainline runs along y = LPocketHeight for a length of LPocketWidth, with
		' -gd45Angle passed as its angle.
		dpP0.Y = udtSetting.LPocketHeight
		dpP1.X = udtSetting.LPocketWidth
		dpP1.Y = dpP0.Y
		Call DrawBiasGrainline(dpP0, dpP1, - gd45Angle)
		
		If udtSetting.SeamAll > 0 Then
			Call AddSeams(PktLayer, PktColor, False)
		End If
		' Each layer has its own SeamAll test and AddSeams call.
		If udtSetting.SeamAll > 0 Then
			Call AddSeams(PktLayer2, PktColor2, False)
		End If
		' X stays 1 for both labels: the bag label at half of BagDepth, the welt label at y =
		' LPocketHeight.
		dpP0.X = 1
		dpP0.Y = udtSetting.BagDepth / 2
		gsPieceName = "Pocket Bag"
		Call DrawText(dpP0, PktLayer)
		dpP0.Y = udtSetting.LPocketHeight
		gsPieceName = "Welt"
		Call DrawText(dpP0, PktLayer2)
	End Sub
	
	''' <summary>
	''' Draws an inseam pocket bag from a left edge, two arcs and a short slanted edge, sized from
	''' HipDepth and BagDepth on fixed layer 149.
	''' </summary>
	Friend Sub InseamPocket()
		Dim dPD As Double
		Dim dpP0 As Point2d
		Dim dpP1 As Point2d
		' Local points hide the module's dpP0 to dpP2, so this routine leaves the shared ones
		' unchanged.
		Dim dpP2 As Point2d
		
		' dPD is HipDepth - 1 and sets both the height above the origin and the reach to the
		' right: HipDepth 9 gives 8.
		dPD = udtSetting.HipDepth - 1
		PktLayer = 149
		PktColor = colPocketBag
		gActiveCAD.SetLayer(- 1, PktLayer)
		gActiveCAD.SetColor(- 1, PktColor)
		' left side
		dpP0.X = 0
		dpP0.Y = 0
		dpP1.X = 0
		dpP1.Y = dPD
		Call AddLineBP(dpP0, dpP1)
		
		' Upper arc from (dPD, 0) through (dPD, 0.25) to (0, dPD), passed with the end points
		' reversed.
		dpP0.X = 0
		dpP0.Y = dPD
		dpP1.X = dPD
		dpP1.Y = 0.25
		dpP2.X = dpP1.X
		dpP2.Y = 0
		Call AddArcBP(dpP2, dpP1, dpP0)
		
		' Lower arc from (0.5, -BagDepth) through (dPD, -0.25) to (dPD, 0), meeting the upper arc
		' at (dPD, 0).
		dpP0.X = dPD
		dpP0.Y = 0
		dpP1.X = dPD
		dpP1.Y = - 0.25
		dpP2.X = 0.5
		dpP2.Y = - udtSetting.BagDepth
		Call AddArcBP(dpP2, dpP1, dpP0)
		
		' The slanted edge from the origin to (0.5, -BagDepth) closes the outline back to the
		' lower arc's start.
		dpP0.X = 0
		dpP0.Y = 0
		dpP1.X = 0.5
		dpP1.Y = - udtSetting.BagDepth
		Call AddLineBP(dpP0, dpP1)

		If udtSetting.SeamAll > 0 Then
			Call AddSeams(PktLayer, PktColor, True)
		End If
		' The label sits at a quarter and half of dPD: dPD 8 gives (2, 4).
		dpP0.X = dPD / 4
		dpP0.Y = dPD / 2
		gsPieceName = udtStyleText.LPocket & " Pocket"
		Call DrawText(dpP0, PktLayer)
	End Sub
	
	''' <summary>
	''' Draws a W by H rectangle with an inner rectangle of markings set in by dImcr.
	''' </summary>
	Friend Sub WindowPocket(ByVal iPocket As Integer)
		Dim dImcr As Double
		
		GetPocketLayer(iPocket)
		gActiveCAD.SetLayer(- 1, PktLayer)
		gActiveCAD.SetColor(- 1, PktColor)
		dImcr = 0.5
		
		dpP0.X = 0
		dpP0.Y = udtSetting.UPocketHeight
		dpP1.X = 0
		dpP1.Y = 0
		Call AddLineBP(dpP0, dpP1)
        
        bReturnVal = gActiveCAD.Last(glEHandle0)
        If bReturnVal Then Call SetDoNotCopyXData(glEHandle0)
        
		dpP0.X = udtSetting.UPocketWidth
		dpP0.Y = udtSetting.UPocketHeight
		dpP1.X = 0
		dpP1.Y = udtSetting.UPocketHeight
		Call AddLineBP(dpP0, dpP1)
		dpP0.X = udtSetting.UPocketWidth
		dpP0.Y = 0
		dpP1.X = udtSetting.UPocketWidth
		dpP1.Y = udtSetting.UPocketHeight
		Call AddLineBP(dpP0, dpP1)
		dpP0.X = 0
		dpP0.Y = 0
		dpP1.X = udtSetting.UPocketWidth
		dpP1.Y = 0
		Call AddLineBP(dpP0, dpP1)

		' dImcr is 0.5, so a 6 by 7 piece gets markings at x = 0.5 and 5.5 and at y = 0.5 and 6.5.
		dpP0.X = udtSetting.UPocketWidth - dImcr
		dpP0.Y = udtSetting.UPocketHeight - dImcr
		dpP1.X = udtSetting.UPocketWidth - dImcr
		dpP1.Y = dImcr
		Call DrawMarkings(dpP0, dpP1)
		dpP0.X = dImcr
		dpP0.Y = udtSetting.UPocketHeight - dImcr
		dpP1.X = dImcr
		dpP1.Y = dImcr
		Call DrawMarkings(dpP0, dpP1)
		dpP0.X = udtSetting.UPocketWidth - dImcr
		dpP0.Y = udtSetting.UPocketHeight - dImcr
		dpP1.X = dImcr
		dpP1.Y = udtSetting.UPocketHeight - dImcr
		Call DrawMarkings(dpP0, dpP1)
		dpP0.X = udtSetting.UPocketWidth - dImcr
		dpP0.Y = dImcr
		dpP1.X = dImcr
		dpP1.Y = dImcr
		Call DrawMarkings(dpP0, dpP1)
		
		If udtSetting.SeamAll > 0 Then
			Call AddSeams(PktLayer, PktColor, False)
		End If
		dpP0.X = udtSetting.UPocketWidth * 0.25
		dpP0.Y = udtSetting.UPocketHeight * 0.75
		gsPieceName = PktText & " Pocket"
		Call DrawText(dpP0, PktLayer)
	End Sub
	
	''' <summary>
	''' Draws a panel 1.5 wider than UPocketWidth and UPocketHeight + 1 high, with three full-height
	''' pleat lines each flanked by two markings.
	''' </summary>
	Friend Sub PleatedVerticalPocket(ByVal iPocket As Integer)
		Dim i As Integer
		Dim dPDist, dDist As Double
		Dim dWidth As Double
		Dim dObwab, dtab As Double
		
		dObwab = 1.5
		' dWidth splits the widened panel into four equal parts: W = 6 gives 7.5 / 4 = 1.875.
		dWidth = (udtSetting.UPocketWidth + dObwab) / 4
		dDist = dWidth
		dtab = 0.25
		GetPocketLayer(iPocket)
		gActiveCAD.SetLayer(- 1, PktLayer)
		gActiveCAD.SetColor(- 1, PktColor)
		dpP0.X = 0
		dpP0.Y = udtSetting.UPocketHeight + 1
		dpP1.X = 0
		dpP1.Y = 0
		Call AddLineBP(dpP0, dpP1)
        
        bReturnVal = gActiveCAD.Last(glEHandle0)
        If bReturnVal Then Call SetDoNotCopyXData(glEHandle0)
		
		' top
		dpP0.X = 0
		dpP0.Y = udtSetting.UPocketHeight + 1
		dpP1.X = udtSetting.UPocketWidth + dObwab
		dpP1.Y = udtSetting.UPocketHeight + 1
		Call AddLineBP(dpP0, dpP1)
        dPDist = dDist
        ' Three passes place pleat centres at 1.875, 3.75 and 5.625 with markings 0.25 either
        ' side; a different loop count would no longer match the four-part division.
        For i = 1 To 3
            dpP0.X = dPDist
            dpP0.Y = udtSetting.UPocketHeight + 1
            dpP1.X = dPDist
            dpP1.Y = 0
            Call DrawPleatCenter(dpP0, dpP1)
            dpP0.X = dPDist - dtab
            dpP0.Y = udtSetting.UPocketHeight + 1
            dpP1.X = dPDist - dtab
            dpP1.Y = 0
            Call DrawMarkings(dpP0, dpP1)
            dpP0.X = dPDist + dtab
            dpP0.Y = udtSetting.UPocketHeight + 1
            dpP1.X = dPDist + dtab
            dpP1.Y = 0
            Call DrawMarkings(dpP0, dpP1)
            dPDist = dPDist + dDist
        Next i
        'right side
        dpP0.X = udtSetting.UPocketWidth + dObwab
        ' The right edge is at UPocketWidth + dObwab, matching the widened top and bottom.
        dpP0.Y = 0
        dpP1.X = udtSetting.UPocketWidth + dObwab
        dpP1.Y = udtSetting.UPocketHeight + 1
        Call AddLineBP(dpP0, dpP1)
		' bottom
		dpP0.X = 0
		dpP0.Y = 0
		dpP1.X = udtSetting.UPocketWidth + dObwab
		dpP1.Y = 0
		Call AddLineBP(dpP0, dpP1)

		' Marking across at UPocketHeight, 1 below the top edge.
		dpP0.X = udtSetting.UPocketWidth + dObwab
		dpP0.Y = udtSetting.UPocketHeight
		dpP1.X = 0
		dpP1.Y = udtSetting.UPocketHeight
		Call DrawMarkings(dpP0, dpP1)
		If udtSetting.SeamAll > 0 Then
			Call AddSeams(PktLayer, PktColor, False)
		End If
		dpP0.X = udtSetting.UPocketWidth * 0.25
		dpP0.Y = udtSetting.UPocketHeight * 0.75
		gsPieceName = PktText & " Pocket"
		Call DrawText(dpP0, PktLayer)
	End Sub
	
	''' <summary>
	''' Draws a piece whose sides taper in by 0.5 towards the bottom, with a V bottom and a top edge
	''' raised 0.5 between two set-in points.
	''' </summary>
	Friend Sub JeansPatchPocket(ByVal iPocket As Integer)
		
		GetPocketLayer(iPocket)
		gActiveCAD.SetLayer(- 1, PktLayer)
		gActiveCAD.SetColor(- 1, PktColor)
		' left side
		dpP0.X = 0
		dpP0.Y = udtSetting.UPocketHeight
		' The left side goes from (0, H) to (0.5, 0), so the bottom starts 0.5 in from the
		' top-left corner.
		dpP1.X = 0.5
		dpP1.Y = 0
		Call AddLineBP(dpP0, dpP1)
        
        bReturnVal = gActiveCAD.Last(glEHandle0)
        If bReturnVal Then Call SetDoNotCopyXData(glEHandle0)
		
		' P1 is taken from this side before dpP0 and dpP1 are reused; later its X sets where the
		' raised top begins on the left.
		Call Locate(dpP0, dpP1, 0.5, P1)
		
		' top
		dpP0.X = udtSetting.UPocketWidth
		dpP0.Y = udtSetting.UPocketHeight
		dpP1.X = 0
		dpP1.Y = udtSetting.UPocketHeight
		' The line at y = H is a marking, not an outline edge; the outline instead goes up to H +
		' 0.5.
		Call DrawMarkings(dpP0, dpP1)

		dpP0.X = udtSetting.UPocketWidth - 0.5
		dpP0.Y = 0
		dpP1.X = udtSetting.UPocketWidth
		dpP1.Y = udtSetting.UPocketHeight
		Call AddLineBP(dpP0, dpP1)
		' P0 comes from the right side with the ends passed top first, giving the raised top's
		' right end.
		Call Locate(dpP1, dpP0, 0.5, P0)
		'top-bottom
		dpP0.X = 0.5
		' V bottom between the taper ends, through (W/2, -1).
		dpP0.Y = 0
		dpP1.X = udtSetting.UPocketWidth / 2
		dpP1.Y = - 1
		Call AddLineBP(dpP0, dpP1)
		dpP0.X = udtSetting.UPocketWidth / 2
		dpP0.Y = - 1
		dpP1.X = udtSetting.UPocketWidth - 0.5
		dpP1.Y = 0
		Call AddLineBP(dpP0, dpP1)

		' top side upper
		dpP0.X = P0.X
		' The raised top runs at H + 0.5 from P0.X to P1.X, and the next two segments drop from
		' its ends to the top corners (0, H) and (W, H).
		dpP0.Y = udtSetting.UPocketHeight + 0.5
		dpP1.X = P1.X
		dpP1.Y = udtSetting.UPocketHeight + 0.5
		Call AddLineBP(dpP0, dpP1)
		dpP0.X = P1.X
		dpP0.Y = udtSetting.UPocketHeight + 0.5
		dpP1.X = 0
		dpP1.Y = udtSetting.UPocketHeight
		Call AddLineBP(dpP0, dpP1)
		dpP0.X = P0.X
		dpP0.Y = udtSetting.UPocketHeight + 0.5
		dpP1.X = udtSetting.UPocketWidth
		dpP1.Y = udtSetting.UPocketHeight
		Call AddLineBP(dpP0, dpP1)
			
		If udtSetting.SeamAll > 0 Then
			Call AddSeams(PktLayer, PktColor, False)
		End If
		dpP0.X = udtSetting.UPocketWidth * 0.25
		dpP0.Y = udtSetting.UPocketHeight * 0.75
		gsPieceName = PktText & " Pocket"
		Call DrawText(dpP0, PktLayer)
	End Sub
	
	''' <summary>
	''' Draws a piece from four arcs: two sides curving from the top corners to a point at (W/2, 0),
	''' and two top arcs dipping to (W/2, H - 1).
	''' </summary>
	Friend Sub TulipPocket(ByVal iPocket As Integer)
		
		GetPocketLayer(iPocket)
		gActiveCAD.SetLayer(- 1, PktLayer)
		gActiveCAD.SetColor(- 1, PktColor)
		' Left side from (0, H) through (0, H - 1) to (W/2, 0); the right side mirrors it from (W,
		' H).
		dpP0.X = 0
		dpP0.Y = udtSetting.UPocketHeight
		dpP1.X = 0
		dpP1.Y = udtSetting.UPocketHeight - 1
		dpP2.X = udtSetting.UPocketWidth / 2
		dpP2.Y = 0
		Call AddArcBP(dpP0, dpP1, dpP2)

        bReturnVal = gActiveCAD.Last(glEHandle0)
        If bReturnVal Then Call SetDoNotCopyXData(glEHandle0)

		' Each top arc starts at a corner, passes 0.25 inward at the same height and ends at (W/2,
		' H - 1): W = 6, H = 7 gives a dip at (3, 6).
		dpP0.X = 0
		dpP0.Y = udtSetting.UPocketHeight
		dpP1.X = 0.25
		dpP1.Y = udtSetting.UPocketHeight
		dpP2.X = udtSetting.UPocketWidth / 2
		dpP2.Y = udtSetting.UPocketHeight - 1
		Call AddArcBP(dpP0, dpP1, dpP2)
		dpP0.X = udtSetting.UPocketWidth
		dpP0.Y = udtSetting.UPocketHeight
		dpP1.X = udtSetting.UPocketWidth - 0.25
		dpP1.Y = udtSetting.UPocketHeight
		dpP2.X = udtSetting.UPocketWidth / 2
		dpP2.Y = udtSetting.UPocketHeight - 1
		Call AddArcBP(dpP0, dpP1, dpP2)
		dpP0.X = udtSetting.UPocketWidth
		dpP0.Y = udtSetting.UPocketHeight
		dpP1.X = udtSetting.UPocketWidth
		dpP1.Y = udtSetting.UPocketHeight - 1
		dpP2.X = udtSetting.UPocketWidth / 2
		dpP2.Y = 0
		Call AddArcBP(dpP0, dpP1, dpP2)
			
		If udtSetting.SeamAll > 0 Then
			Call AddSeams(PktLayer, PktColor, False)
		End If
		dpP0.X = udtSetting.UPocketWidth * 0.25
		dpP0.Y = udtSetting.UPocketHeight * 0.75
		gsPieceName = PktText & " Pocket"
		Call DrawText(dpP0, PktLayer)
	End Sub
	
	''' <summary>
	''' Draws a piece whose right edge depends on the closure style, with a short left side and an
	''' arc forming the opening towards the top.
	''' </summary>
	Friend Sub HoodiePocket(ByVal iPocket As Integer)
		
		GetPocketLayer(iPocket)
		gActiveCAD.SetLayer(- 1, PktLayer)
		gActiveCAD.SetColor(- 1, PktColor)
		dpP0.X = 0
		dpP0.Y = 0
		dpP1.X = udtSetting.UPocketWidth
		dpP1.Y = 0
		Call AddLineBP(dpP0, dpP1)
        
		' Closure styles 0 and 5 draw the right edge with DrawCF, extended by SeamAll past both
		' ends, then place DrawPlaceOnFoldText at (W, 1); any other style draws a plain edge from
		' 0 to H.
		Select Case udtStyle.UClosure
			Case 0, 5
				dpP0.X = udtSetting.UPocketWidth
				dpP0.Y = - udtSetting.SeamAll
				dpP1.X = udtSetting.UPocketWidth
				dpP1.Y = udtSetting.UPocketHeight + udtSetting.SeamAll
				Call DrawCF(dpP0, dpP1)

				' The handle from Last goes to SetMirrorLineXData, not SetDoNotCopyXData; this
				' routine has no SetDoNotCopyXData call.
				bReturnVal = gActiveCAD.Last(glEHandle0)
				If bReturnVal Then
					Call SetMirrorLineXData(glEHandle0)
				End If
				dpP0.X = udtSetting.UPocketWidth
				dpP0.Y = 1
				Call DrawPlaceOnFoldText(dpP0, gdRAngle)
			Case Else
				dpP0.X = udtSetting.UPocketWidth
				dpP0.Y = 0
				dpP1.X = udtSetting.UPocketWidth
				dpP1.Y = udtSetting.UPocketHeight
				Call AddLineBP(dpP0, dpP1)
		End Select
		
		' The top edge runs only from W to W/2; the arc closes the rest of the outline.
		dpP0.X = udtSetting.UPocketWidth
		dpP0.Y = udtSetting.UPocketHeight
		dpP1.X = udtSetting.UPocketWidth / 2
		dpP1.Y = udtSetting.UPocketHeight
		Call AddLineBP(dpP0, dpP1)
		dpP0.X = 0
		dpP0.Y = udtSetting.UPocketHeight / 3
		dpP1.X = 0
		dpP1.Y = 0
		Call AddLineBP(dpP0, dpP1)
		
		' Arc from the left side's top (0, H/3) through (W/2, H - 0.25) to (W/2, H): H = 9 gives a
		' start at y = 3.
		dpP0.X = 0
		dpP0.Y = udtSetting.UPocketHeight / 3
		dpP1.X = udtSetting.UPocketWidth / 2
		dpP1.Y = udtSetting.UPocketHeight - 0.25
		dpP2.X = udtSetting.UPocketWidth / 2
		dpP2.Y = udtSetting.UPocketHeight
		Call AddArcBP(dpP0, dpP1, dpP2)
			
		If udtSetting.SeamAll > 0 Then
			Call AddSeams(PktLayer, PktColor, False)
		End If
		dpP0.X = udtSetting.UPocketWidth * 0.25
		dpP0.Y = udtSetting.UPocketHeight * 0.75
		gsPieceName = PktText & " Pocket"
		Call DrawText(dpP0, PktLayer)
	End Sub
	
	''' <summary>
	''' Draws a piece made of one arc from (0, H) through (W/2, 0) to (W, H), closed by a straight
	''' top edge.
	''' </summary>
	Friend Sub RoundPocket(ByVal iPocket As Integer)
		
		GetPocketLayer(iPocket)
		gActiveCAD.SetLayer(- 1, PktLayer)
		gActiveCAD.SetColor(- 1, PktColor)
		dpP0.X = 0
		dpP0.Y = udtSetting.UPocketHeight
		dpP1.X = udtSetting.UPocketWidth / 2
		dpP1.Y = 0
		dpP2.X = udtSetting.UPocketWidth
		dpP2.Y = udtSetting.UPocketHeight
		Call AddArcBP(dpP0, dpP1, dpP2)
        
        bReturnVal = gActiveCAD.Last(glEHandle0)
        If bReturnVal Then Call SetDoNotCopyXData(glEHandle0)
		dpP0.X = udtSetting.UPocketWidth
		dpP0.Y = udtSetting.UPocketHeight
		dpP1.X = 0
		dpP1.Y = udtSetting.UPocketHeight
		Call AddLineBP(dpP0, dpP1)
			
		If udtSetting.SeamAll > 0 Then
			Call AddSeams(PktLayer, PktColor, False)
		End If
		dpP0.X = udtSetting.UPocketWidth * 0.25
		dpP0.Y = udtSetting.UPocketHeight * 0.75
		gsPieceName = PktText & " Pocket"
		Call DrawText(dpP0, PktLayer)
	End Sub
	
	''' <summary>
	''' Draws a centre panel with 3-wide gussets on both sides and below, whose outer ends are
	''' zigzags of 0.75 steps, with paired triangle, circle and rectangle markings at their corners.
	''' </summary>
	Friend Sub AccordionPocket(ByVal iPocket As Integer)
		
		GetPocketLayer(iPocket)
		gActiveCAD.SetLayer(- 1, PktLayer)
		gActiveCAD.SetColor(- 1, PktColor)
		
		' The top runs from -3 to W + 3 at UPocketHeight + 1, spanning both side gussets.
		dpP0.X = - 3
		dpP0.Y = udtSetting.UPocketHeight + 1
		dpP1.X = udtSetting.UPocketWidth + 3
		dpP1.Y = udtSetting.UPocketHeight + 1
		Call AddLineBP(dpP0, dpP1)
        
        bReturnVal = gActiveCAD.Last(glEHandle0)
        If bReturnVal Then Call SetDoNotCopyXData(glEHandle0)

        ' Marking across the full width at UPocketHeight, 1 below the top.
        dpP0.X = - 3
        dpP0.Y = udtSetting.UPocketHeight
        dpP1.X = udtSetting.UPocketWidth + 3
        dpP1.Y = udtSetting.UPocketHeight
        Call DrawMarkings(dpP0, dpP1)
        
        dpP0.X = - 3
		dpP0.Y = udtSetting.UPocketHeight + 1
		dpP1.X = - 3
		dpP1.Y = 0
		Call AddLineBP(dpP0, dpP1)

		' The left gusset's bottom zigzags through x = -3, -2.25, -1.5, -0.75 and 0, alternating
		' between y = 0 and y = 0.75.
		dpP0.X = - 3
		dpP0.Y = 0
		dpP1.X = - 2.25
		dpP1.Y = 0.75
		Call AddLineBP(dpP0, dpP1)
		' A triangle marks (-3, 0); its partner is at (0, -3) on the bottom gusset.
		Call DrawTriangleMarking(dpP0)
		
		dpP0.X = - 2.25
		dpP0.Y = 0.75
		dpP1.X = - 1.5
		dpP1.Y = 0
		Call AddLineBP(dpP0, dpP1)
		dpP0.X = - 1.5
		dpP0.Y = 0
		dpP1.X = - 0.75
		dpP1.Y = 0.75
		Call AddLineBP(dpP0, dpP1)
		dpP0.X = - 0.75
		dpP0.Y = 0.75
		dpP1.X = 0
		dpP1.Y = 0
		Call AddLineBP(dpP0, dpP1)
		' A circle marks (0, 0), and another marks (W, 0) further down.
		Call CircleMarking(dpP1)

		
		dpP0.X = udtSetting.UPocketWidth + 3
		dpP0.Y = udtSetting.UPocketHeight + 1
		dpP1.X = udtSetting.UPocketWidth + 3
		dpP1.Y = 0
		Call AddLineBP(dpP0, dpP1)
		' A rectangle marks (W + 3, 0); its partner is at (W, -3).
		Call RectangleMarking(dpP1)
		
		dpP0.X = udtSetting.UPocketWidth + 3
		dpP0.Y = 0
		dpP1.X = udtSetting.UPocketWidth + 2.25
		dpP1.Y = 0.75
		Call AddLineBP(dpP0, dpP1)
		dpP0.X = udtSetting.UPocketWidth + 2.25
		dpP0.Y = 0.75
		dpP1.X = udtSetting.UPocketWidth + 1.5
		dpP1.Y = 0
		Call AddLineBP(dpP0, dpP1)
		dpP0.X = udtSetting.UPocketWidth + 1.5
		dpP0.Y = 0
		dpP1.X = udtSetting.UPocketWidth + 0.75
		dpP1.Y = 0.75
		Call AddLineBP(dpP0, dpP1)
		dpP0.X = udtSetting.UPocketWidth + 0.75
		dpP0.Y = 0.75
		dpP1.X = udtSetting.UPocketWidth
		dpP1.Y = 0
		Call AddLineBP(dpP0, dpP1)
		
		' The bottom gusset's lower edge runs at y = -3 from W to 0, and its side edges zigzag
		' between x = 0 and 0.75 and between W and W - 0.75.
		dpP0.X = udtSetting.UPocketWidth
		dpP0.Y = - 3
		dpP1.X = 0
		dpP1.Y = - 3
		Call AddLineBP(dpP0, dpP1)
		dpP0.X = 0
		dpP0.Y = 0
		dpP1.X = 0.75
		dpP1.Y = - 0.75
		Call AddLineBP(dpP0, dpP1)
		dpP0.X = 0.75
		dpP0.Y = - 0.75
		dpP1.X = 0
		dpP1.Y = - 1.5
		Call AddLineBP(dpP0, dpP1)
		dpP0.X = 0
		dpP0.Y = - 1.5
		dpP1.X = 0.75
		dpP1.Y = - 2.25
		Call AddLineBP(dpP0, dpP1)
		dpP0.X = 0.75
		dpP0.Y = - 2.25
		dpP1.X = 0
		dpP1.Y = - 3
		Call AddLineBP(dpP0, dpP1)
		Call DrawTriangleMarking(dpP1)
		
		dpP0.X = udtSetting.UPocketWidth
		dpP0.Y = 0
		dpP1.X = udtSetting.UPocketWidth - 0.75
		dpP1.Y = - 0.75
		Call AddLineBP(dpP0, dpP1)
		Call CircleMarking(dpP0)
		
		dpP0.X = udtSetting.UPocketWidth - 0.75
		dpP0.Y = - 0.75
		dpP1.X = udtSetting.UPocketWidth
		dpP1.Y = - 1.5
		Call AddLineBP(dpP0, dpP1)
		dpP0.X = udtSetting.UPocketWidth
		dpP0.Y = - 1.5
		dpP1.X = udtSetting.UPocketWidth - 0.75
		dpP1.Y = - 2.25
		Call AddLineBP(dpP0, dpP1)
		dpP0.X = udtSetting.UPocketWidth - 0.75
		dpP0.Y = - 2.25
		dpP1.X = udtSetting.UPocketWidth
		dpP1.Y = - 3
		Call AddLineBP(dpP0, dpP1)
		Call RectangleMarking(dpP1)
		
		If udtSetting.SeamAll > 0 Then
			Call AddSeams(PktLayer, PktColor, False)
		End If
		dpP0.X = udtSetting.UPocketWidth * 0.25
		dpP0.Y = udtSetting.UPocketHeight * 0.75
		gsPieceName = PktText & " Pocket"
		Call DrawText(dpP0, PktLayer)
	End Sub
	
	''' <summary>
	''' Draws a rectangle whose top is three arcs meeting at thirds of the width, with a marking at
	''' UPocketHeight and curved corner markings at the bottom.
	''' </summary>
	Friend Sub ScallopedPocket(ByVal iPocket As Integer)
		
		GetPocketLayer(iPocket)
		gActiveCAD.SetLayer(- 1, PktLayer)
		gActiveCAD.SetColor(- 1, PktColor)
		dpP0.X = 0
		dpP0.Y = udtSetting.UPocketHeight
		dpP1.X = 0
		dpP1.Y = 0
		Call AddLineBP(dpP0, dpP1)
        
        bReturnVal = gActiveCAD.Last(glEHandle0)
        If bReturnVal Then Call SetDoNotCopyXData(glEHandle0)
		' Each scallop starts at its left end, passes a point 0.125 directly above that start and
		' ends at the next division: 0, 0.33 W, 0.67 W, W.
		dpP0.X = 0
		dpP0.Y = udtSetting.UPocketHeight
		dpP1.X = 0
		dpP1.Y = udtSetting.UPocketHeight + 0.125
		dpP2.X = udtSetting.UPocketWidth * 0.33
		dpP2.Y = udtSetting.UPocketHeight
		Call AddArcBP(dpP0, dpP1, dpP2)
		dpP0.X = udtSetting.UPocketWidth * 0.33
		dpP0.Y = udtSetting.UPocketHeight
		dpP1.X = udtSetting.UPocketWidth * 0.33
		dpP1.Y = udtSetting.UPocketHeight + 0.125
		dpP2.X = udtSetting.UPocketWidth * 0.67
		dpP2.Y = udtSetting.UPocketHeight
		Call AddArcBP(dpP0, dpP1, dpP2)
		dpP0.X = udtSetting.UPocketWidth * 0.67
		dpP0.Y = udtSetting.UPocketHeight
		dpP1.X = udtSetting.UPocketWidth * 0.67
		dpP1.Y = udtSetting.UPocketHeight + 0.125
		dpP2.X = udtSetting.UPocketWidth
		dpP2.Y = udtSetting.UPocketHeight
		Call AddArcBP(dpP0, dpP1, dpP2)
		dpP0.X = udtSetting.UPocketWidth
		dpP0.Y = 0
		dpP1.X = udtSetting.UPocketWidth
		dpP1.Y = udtSetting.UPocketHeight
		Call AddLineBP(dpP0, dpP1)
		
		dpP0.X = 0
		dpP0.Y = 0
		dpP1.X = udtSetting.UPocketWidth
		dpP1.Y = 0
		Call AddLineBP(dpP0, dpP1)
		dpP0.X = udtSetting.UPocketWidth
		dpP0.Y = udtSetting.UPocketHeight
		dpP1.X = 0
		dpP1.Y = udtSetting.UPocketHeight
		' The marking at UPocketHeight joins the scallops' end points, which lie on that line.
		Call DrawMarkings(dpP0, dpP1)

		dpP0.X = 0
		dpP0.Y = 0.75
		dpP1.X = 0
		dpP1.Y = 0.625
		dpP2.X = 0.75
		dpP2.Y = 0
		Call DrawArcMarkings(dpP0, dpP1, dpP2)

		dpP0.X = udtSetting.UPocketWidth
		dpP0.Y = 0.75
		dpP1.X = udtSetting.UPocketWidth
		dpP1.Y = 0.625
		dpP2.X = udtSetting.UPocketWidth - 0.75
		dpP2.Y = 0
		Call DrawArcMarkings(dpP2, dpP1, dpP0)

		If udtSetting.SeamAll > 0 Then
			Call AddSeams(PktLayer, PktColor, False)
		End If
		dpP0.X = udtSetting.UPocketWidth * 0.25
		dpP0.Y = udtSetting.UPocketHeight * 0.75
		gsPieceName = PktText & " Pocket"
		Call DrawText(dpP0, PktLayer)
	End Sub
	
	''' <summary>
	''' Draws a rectangle whose top is a zigzag of three points rising 1 above UPocketHeight, with a
	''' marking along UPocketHeight and curved corner markings.
	''' </summary>
	Friend Sub PointedPocket(ByVal iPocket As Integer)
		
		GetPocketLayer(iPocket)
		gActiveCAD.SetLayer(- 1, PktLayer)
		gActiveCAD.SetColor(- 1, PktColor)
		dpP0.X = 0
		dpP0.Y = udtSetting.UPocketHeight
		dpP1.X = 0
		dpP1.Y = 0
		Call AddLineBP(dpP0, dpP1)
        
        bReturnVal = gActiveCAD.Last(glEHandle0)
        If bReturnVal Then Call SetDoNotCopyXData(glEHandle0)
		dpP0.X = 0
		dpP0.Y = udtSetting.UPocketHeight
		' Peaks are at 0.165 W, 0.5 W and 0.835 W with dips at 0.33 W and 0.67 W: W = 6 gives
		' peaks at 0.99, 3 and 5.01.
		dpP1.X = udtSetting.UPocketWidth * 0.33 / 2
		dpP1.Y = udtSetting.UPocketHeight + 1
		Call AddLineBP(dpP0, dpP1)
		dpP0.X = udtSetting.UPocketWidth * 0.33 / 2
		dpP0.Y = udtSetting.UPocketHeight + 1
		dpP1.X = udtSetting.UPocketWidth * 0.33
		dpP1.Y = udtSetting.UPocketHeight
		Call AddLineBP(dpP0, dpP1)
		dpP0.X = udtSetting.UPocketWidth * 0.33
		dpP0.Y = udtSetting.UPocketHeight
		dpP1.X = udtSetting.UPocketWidth * 0.5
		dpP1.Y = udtSetting.UPocketHeight + 1
		Call AddLineBP(dpP0, dpP1)
		dpP0.X = udtSetting.UPocketWidth * 0.5
		dpP0.Y = udtSetting.UPocketHeight + 1
		dpP1.X = udtSetting.UPocketWidth * 0.67
		dpP1.Y = udtSetting.UPocketHeight
		Call AddLineBP(dpP0, dpP1)
		dpP0.X = udtSetting.UPocketWidth * 0.67
		dpP0.Y = udtSetting.UPocketHeight
		dpP1.X = udtSetting.UPocketWidth * 0.67 + udtSetting.UPocketWidth * 0.33 / 2
		dpP1.Y = udtSetting.UPocketHeight + 1
		Call AddLineBP(dpP0, dpP1)
		dpP0.X = udtSetting.UPocketWidth * 0.67 + udtSetting.UPocketWidth * 0.33 / 2
		dpP0.Y = udtSetting.UPocketHeight + 1
		dpP1.X = udtSetting.UPocketWidth
		dpP1.Y = udtSetting.UPocketHeight
		Call AddLineBP(dpP0, dpP1)
		dpP0.X = udtSetting.UPocketWidth
		dpP0.Y = 0
		dpP1.X = udtSetting.UPocketWidth
		dpP1.Y = udtSetting.UPocketHeight
		Call AddLineBP(dpP0, dpP1)
		
		dpP0.X = 0
		dpP0.Y = 0
		dpP1.X = udtSetting.UPocketWidth
		dpP1.Y = 0
		Call AddLineBP(dpP0, dpP1)
		dpP0.X = udtSetting.UPocketWidth
		dpP0.Y = udtSetting.UPocketHeight
		dpP1.X = 0
		dpP1.Y = udtSetting.UPocketHeight
		Call DrawMarkings(dpP0, dpP1)

		dpP0.X = 0
		dpP0.Y = 0.75
		dpP1.X = 0
		dpP1.Y = 0.625
		dpP2.X = 0.75
		dpP2.Y = 0
		Call DrawArcMarkings(dpP0, dpP1, dpP2)

		dpP0.X = udtSetting.UPocketWidth
		dpP0.Y = 0.75
		dpP1.X = udtSetting.UPocketWidth
		dpP1.Y = 0.625
		dpP2.X = udtSetting.UPocketWidth - 0.75
		dpP2.Y = 0
		Call DrawArcMarkings(dpP2, dpP1, dpP0)

		If udtSetting.SeamAll > 0 Then
			Call AddSeams(PktLayer, PktColor, False)
		End If
		dpP0.X = udtSetting.UPocketWidth * 0.25
		dpP0.Y = udtSetting.UPocketHeight * 0.75
		gsPieceName = PktText & " Pocket"
		Call DrawText(dpP0, PktLayer)
	End Sub
	
	''' <summary>
	''' Draws a piece with a straight top, two short edges out to shoulder points and two long edges
	''' meeting at a point below the origin.
	''' </summary>
	Friend Sub DiamondPocket(ByVal iPocket As Integer)
		
		GetPocketLayer(iPocket)
		gActiveCAD.SetLayer(- 1, PktLayer)
		gActiveCAD.SetColor(- 1, PktColor)
		dpP0.X = udtSetting.UPocketWidth
		dpP0.Y = udtSetting.UPocketHeight
		dpP1.X = 0
		dpP1.Y = udtSetting.UPocketHeight
		Call AddLineBP(dpP0, dpP1)
        
        bReturnVal = gActiveCAD.Last(glEHandle0)
        If bReturnVal Then Call SetDoNotCopyXData(glEHandle0)
		dpP0.X = - 1
		' Shoulders are 1 outside each side at 0.67 of the height: H = 6 gives (-1, 4.02) and (W +
		' 1, 4.02).
		dpP0.Y = udtSetting.UPocketHeight * 0.67
		dpP1.X = 0
		dpP1.Y = udtSetting.UPocketHeight
		Call AddLineBP(dpP0, dpP1)
		
		dpP0.X = udtSetting.UPocketWidth
		dpP0.Y = udtSetting.UPocketHeight
		dpP1.X = udtSetting.UPocketWidth + 1
		dpP1.Y = udtSetting.UPocketHeight * 0.67
		Call AddLineBP(dpP0, dpP1)
		
		dpP0.X = - 1
		' Both long edges meet at (W/2, -1).
		dpP0.Y = udtSetting.UPocketHeight * 0.67
		dpP1.X = udtSetting.UPocketWidth / 2
		dpP1.Y = - 1
		Call AddLineBP(dpP0, dpP1)
		dpP0.X = udtSetting.UPocketWidth / 2
		dpP0.Y = - 1
		dpP1.X = udtSetting.UPocketWidth + 1
		dpP1.Y = udtSetting.UPocketHeight * 0.67
		Call AddLineBP(dpP0, dpP1)
		
		
		If udtSetting.SeamAll > 0 Then
			Call AddSeams(PktLayer, PktColor, False)
		End If
		dpP0.X = udtSetting.UPocketWidth * 0.25
		dpP0.Y = udtSetting.UPocketHeight * 0.75
		gsPieceName = PktText & " Pocket"
		Call DrawText(dpP0, PktLayer)
	End Sub
	
	''' <summary>
	''' Draws a piece with a straight top, sides flaring out by 1 towards the bottom and a bottom
	''' with a V point in its middle half.
	''' </summary>
	Friend Sub TabPocket(ByVal iPocket As Integer)
		Dim dWidth As Double
		Dim dHeight As Double
		
		GetPocketLayer(iPocket)
		gActiveCAD.SetLayer(- 1, PktLayer)
		gActiveCAD.SetColor(- 1, PktColor)
		dHeight = udtSetting.UPocketHeight
		dWidth = udtSetting.UPocketWidth
		dpP0.X = dWidth
		dpP0.Y = dHeight
		dpP1.X = 0
		dpP1.Y = dHeight
		Call AddLineBP(dpP0, dpP1)
        
        bReturnVal = gActiveCAD.Last(glEHandle0)
        If bReturnVal Then Call SetDoNotCopyXData(glEHandle0)
		
		' Sides go from the top corners to (-1, 0) and (W + 1, 0).
		dpP0.X = - 1
		dpP0.Y = 0
		dpP1.X = 0
		dpP1.Y = dHeight
		Call AddLineBP(dpP0, dpP1)
		
		dpP0.X = dWidth
		dpP0.Y = dHeight
		dpP1.X = dWidth + 1
		dpP1.Y = 0
		Call AddLineBP(dpP0, dpP1)
		
		' The straight bottom covers -1 to W/4 and 3W/4 to W + 1; W = 8 gives -1 to 2 and 6 to 9.
		dpP0.X = - 1
		dpP0.Y = 0
		dpP1.X = dWidth * 0.25
		dpP1.Y = 0
		Call AddLineBP(dpP0, dpP1)
        
        dpP0.X = dWidth * 0.75
        dpP0.Y = 0
        dpP1.X = dWidth + 1
        dpP1.Y = 0
        Call AddLineBP(dpP0, dpP1)
		
		' Two edges from (W/2, -1) up to W/4 and 3W/4 fill the gap with a point.
		dpP0.X = dWidth / 2
		dpP0.Y = - 1
		dpP1.X = dWidth * 0.25
		dpP1.Y = 0
		Call AddLineBP(dpP0, dpP1)
		
        dpP0.X = dWidth / 2
        dpP0.Y = - 1
        dpP1.X = dWidth * 0.75
        dpP1.Y = 0
        Call AddLineBP(dpP0, dpP1)
		
		If udtSetting.SeamAll > 0 Then
			Call AddSeams(PktLayer, PktColor, False)
		End If
		dpP0.X = udtSetting.UPocketWidth * 0.25
		dpP0.Y = udtSetting.UPocketHeight * 0.75
		gsPieceName = PktText & " Pocket"
		Call DrawText(dpP0, PktLayer)
	End Sub
	
	''' <summary>
	''' Draws a W by H - 1 main piece and a W by 1 band on the second layer, both from the origin.
	''' </summary>
	Friend Sub BandedPocket(ByVal iPocket As Integer)
		Dim dWidth As Double
		Dim dHeight As Double

        GetPocketLayer(iPocket)
        gActiveCAD.SetLayer(- 1, PktLayer)
		gActiveCAD.SetColor(- 1, PktColor)
		dHeight = udtSetting.UPocketHeight
		dWidth = udtSetting.UPocketWidth
		' left side
		dpP0.X = 0
		' The main body stops at H - 1: H = 7 gives a body 6 high.
		dpP0.Y = dHeight - 1
		dpP1.X = 0
		dpP1.Y = 0
		Call AddLineBP(dpP0, dpP1)
        
        bReturnVal = gActiveCAD.Last(glEHandle0)
        If bReturnVal Then Call SetDoNotCopyXData(glEHandle0)
		
		'   right side
		dpP0.X = dWidth
		dpP0.Y = dHeight - 1
		dpP1.X = dWidth
		dpP1.Y = 0
		Call AddLineBP(dpP0, dpP1)
        ' top
        dpP0.X = 0
        dpP0.Y = dHeight - 1
        dpP1.X = dWidth
        dpP1.Y = dHeight - 1
        Call AddLineBP(dpP0, dpP1)
        ' bottom
        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = dWidth
        dpP1.Y = 0
        Call AddLineBP(dpP0, dpP1)
		 
		' The band is drawn on PktLayer2 with its own first-edge handle step.
		gActiveCAD.SetLayer(- 1, PktLayer2)
		gActiveCAD.SetColor(- 1, PktColor2)
		dpP0.X = 0
		dpP0.Y = 1
		dpP1.X = 0
		dpP1.Y = 0
		Call AddLineBP(dpP0, dpP1)
        
        bReturnVal = gActiveCAD.Last(glEHandle0)
        If bReturnVal Then Call SetDoNotCopyXData(glEHandle0)
		'   top
        dpP0.X = 0
        dpP0.Y = 1
        dpP1.X = dWidth
        dpP1.Y = 1
        Call AddLineBP(dpP0, dpP1)
        ' right side
        dpP0.X = dWidth
        dpP0.Y = 1
        dpP1.X = dWidth
        dpP1.Y = 0
        Call AddLineBP(dpP0, dpP1)
		' bottom
		dpP0.X = 0
		dpP0.Y = 0
		dpP1.X = dWidth
		dpP1.Y = 0
		Call AddLineBP(dpP0, dpP1)

		If udtSetting.SeamAll > 0 Then
			Call AddSeams(PktLayer, PktColor, False)
			Call AddSeams(PktLayer2, PktColor2, False)
		End If
		' The main label at 0.75 H (5.25 for H = 7) stays inside the shorter body; the band label
		' sits at y = 0.75.
		dpP0.X = dWidth * 0.25
		dpP0.Y = dHeight * 0.75
		gsPieceName = PktText & " Pocket"
		Call DrawText(dpP0, PktLayer)
		dpP0.X = dWidth * 0.25
		dpP0.Y = 0.75
		gsPieceName = "Pocket Band"
		Call DrawText(dpP0, PktLayer2)
	End Sub
	
	''' <summary>
	''' Draws a rectangle whose top dips in a V to 1 below UPocketHeight, with curved and straight
	''' corner markings at the bottom as in PatchPocket.
	''' </summary>
	Friend Sub VeePatchPocket(ByVal iPocket As Integer)
		Dim dpP As Point2d
		
        GetPocketLayer(iPocket)
        gActiveCAD.SetLayer(- 1, PktLayer)
		gActiveCAD.SetColor(- 1, PktColor)
		dpP0.X = 0
		dpP0.Y = udtSetting.UPocketHeight
		dpP1.X = 0
		dpP1.Y = 0
		Call AddLineBP(dpP0, dpP1)
        
        bReturnVal = gActiveCAD.Last(glEHandle0)
        If bReturnVal Then Call SetDoNotCopyXData(glEHandle0)
        
        dpP0.X = udtSetting.UPocketWidth
		dpP0.Y = udtSetting.UPocketHeight
		dpP1.X = 0
		dpP1.Y = udtSetting.UPocketHeight
		' dpP comes from LocateMid on the two top corners and is then lowered by 1 to form the
		' bottom of the V.
		Call LocateMid(dpP0, dpP1, dpP)
		dpP.Y = dpP.Y - 1
		' dpP1 still holds (0, H) here, so this segment runs from the top-left corner to the V
		' point; the next one starts at (W, H).
		Call AddLineBP(dpP1, dpP)
		dpP0.X = udtSetting.UPocketWidth
		dpP0.Y = udtSetting.UPocketHeight
		Call AddLineBP(dpP0, dpP)
		'   right side
		dpP0.X = udtSetting.UPocketWidth
		dpP0.Y = 0
		dpP1.X = udtSetting.UPocketWidth
		dpP1.Y = udtSetting.UPocketHeight
		Call AddLineBP(dpP0, dpP1)
        ' bottom
        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = udtSetting.UPocketWidth
        dpP1.Y = 0
        Call AddLineBP(dpP0, dpP1)

        ' Same corner arcs and straight markings as PatchPocket, with the right arc's points in
        ' reverse.
        dpP0.X = 0
		dpP0.Y = 0.75
		dpP1.X = 0
		dpP1.Y = 0.625
		dpP2.X = 0.75
		dpP2.Y = 0
		Call DrawArcMarkings(dpP0, dpP1, dpP2)

		dpP0.X = udtSetting.UPocketWidth
		dpP0.Y = 0.75
		dpP1.X = udtSetting.UPocketWidth
		dpP1.Y = 0.625
		dpP2.X = udtSetting.UPocketWidth - 0.75
		dpP2.Y = 0
		Call DrawArcMarkings(dpP2, dpP1, dpP0)

		'   triangle marking
		dpP0.X = 0
		dpP0.Y = 0.75
		dpP2.X = 0.75
		dpP2.Y = 0
		Call DrawMarkings(dpP0, dpP2)
		dpP0.X = udtSetting.UPocketWidth
		dpP0.Y = 0.75
		dpP2.X = udtSetting.UPocketWidth - 0.75
		dpP2.Y = 0
		Call DrawMarkings(dpP0, dpP2)

		If udtSetting.SeamAll > 0 Then
			Call AddSeams(PktLayer, PktColor, False)
		End If
		dpP0.X = udtSetting.UPocketWidth * 0.25
		dpP0.Y = udtSetting.UPocketHeight * 0.75
		gsPieceName = PktText & " Pocket"
		Call DrawText(dpP0, PktLayer)
	End Sub
	
	''' <summary>
	''' Draws a pocket bag of fixed depth and a welt strip, on the slot's layer and on fixed layer
	''' 177.
	''' </summary>
	Friend Sub UpperWeltPocket(ByVal iPocket As Integer)
		Dim dTDepth As Double
		
		' dTDepth is fixed at 6, so the bag is 12 high whatever BagDepth holds; its width is
		' UPocketWidth + 1.
		dTDepth = 6
		GetPocketLayer(iPocket)
		gActiveCAD.SetLayer(- 1, PktLayer)
		gActiveCAD.SetColor(- 1, PktColor)
		dpP0.X = 0
		dpP0.Y = dTDepth * 2
		dpP1.X = 0
		dpP1.Y = 0
		Call AddLineBP(dpP0, dpP1)
		dpP0.X = udtSetting.UPocketWidth + 1
		dpP0.Y = dTDepth * 2
		dpP1.X = 0
		dpP1.Y = dTDepth * 2
		Call AddLineBP(dpP0, dpP1)
		
		dpP0.X = udtSetting.UPocketWidth + 1
		dpP0.Y = 0
		dpP1.X = udtSetting.UPocketWidth + 1
		dpP1.Y = dTDepth * 2
		Call AddLineBP(dpP0, dpP1)
		
		dpP0.X = 0
		dpP0.Y = 0
		dpP1.X = udtSetting.UPocketWidth + 1
		dpP1.Y = 0
		Call AddLineBP(dpP0, dpP1)
		dpP0.X = udtSetting.UPocketWidth + 1
		' Centre marking at 6 and a slot box from y = 5.125 to 5.5, x from 0.5 to UPocketWidth +
		' 0.5.
		dpP0.Y = dTDepth
		dpP1.X = 0
		dpP1.Y = dTDepth
		Call DrawMarkings(dpP0, dpP1)
		dpP0.X = 0.5
		dpP0.Y = dTDepth - 0.5
		dpP1.X = 0.5
		dpP1.Y = dTDepth - 0.875
		Call DrawMarkings(dpP0, dpP1)
		dpP0.X = 0.5
		dpP0.Y = dTDepth - 0.5
		dpP1.X = udtSetting.UPocketWidth + 0.5
		dpP1.Y = dTDepth - 0.5
		Call DrawMarkings(dpP0, dpP1)
		dpP0.X = udtSetting.UPocketWidth + 0.5
		dpP0.Y = dTDepth - 0.5
		dpP1.X = udtSetting.UPocketWidth + 0.5
		dpP1.Y = dTDepth - 0.875
		Call DrawMarkings(dpP0, dpP1)
		dpP0.X = udtSetting.UPocketWidth + 0.5
		dpP0.Y = dTDepth - 0.875
		dpP1.X = 0.5
		dpP1.Y = dTDepth - 0.875
		Call DrawMarkings(dpP0, dpP1)
		
		' Replaces the second-layer values GetPocketLayer set, and they stay 177 and colPocketBag2
		' after the routine ends.
		PktLayer2 = 177
		PktColor2 = colPocketBag2
		gActiveCAD.SetLayer(- 1, PktLayer2)
		gActiveCAD.SetColor(- 1, PktColor2)
		dpP0.X = 0
		' The welt is UPocketWidth + 0.75 wide and 2 H + 0.25 high, with its marking at H + 0.125,
		' the middle of that height.
		dpP0.Y = udtSetting.UPocketHeight * 2 + 0.25
		dpP1.X = 0
		dpP1.Y = 0
		Call AddLineBP(dpP0, dpP1)
		dpP0.X = 0
		dpP0.Y = udtSetting.UPocketHeight * 2 + 0.25
		dpP1.X = udtSetting.UPocketWidth + 0.75
		dpP1.Y = udtSetting.UPocketHeight * 2 + 0.25
		Call AddLineBP(dpP0, dpP1)
		dpP0.X = udtSetting.UPocketWidth + 0.75
		dpP0.Y = udtSetting.UPocketHeight * 2 + 0.25
		dpP1.X = udtSetting.UPocketWidth + 0.75
		dpP1.Y = 0
		Call AddLineBP(dpP0, dpP1)
		dpP0.X = 0
		dpP0.Y = 0
		dpP1.X = udtSetting.UPocketWidth + 0.75
		dpP1.Y = 0
		Call AddLineBP(dpP0, dpP1)
		dpP0.X = 0
		dpP0.Y = udtSetting.UPocketHeight + 0.125
		dpP1.X = udtSetting.UPocketWidth + 0.75
		dpP1.Y = udtSetting.UPocketHeight + 0.125
		Call DrawMarkings(dpP0, dpP1)
		dpP0.X = 0
		dpP0.Y = udtSetting.UPocketHeight
		' The grainline length comes from LPocketWidth, while its height comes from UPocketHeight.
		dpP1.X = udtSetting.LPocketWidth
		dpP1.Y = dpP0.Y
		Call DrawBiasGrainline(dpP0, dpP1, - gd45Angle)
		
		If udtSetting.SeamAll > 0 Then
			Call AddSeams(PktLayer, PktColor, False)
		End If
		If udtSetting.SeamAll > 0 Then
			Call AddSeams(PktLayer2, PktColor2, False)
		End If
		' X stays 1 for both labels: the bag label at dTDepth / 2 = 3, the welt label at y =
		' UPocketHeight.
		dpP0.X = 1
		dpP0.Y = dTDepth / 2
		gsPieceName = "Pocket Bag"
		Call DrawText(dpP0, PktLayer)
		dpP0.Y = udtSetting.UPocketHeight
		gsPieceName = "Welt"
		Call DrawText(dpP0, PktLayer2)
	End Sub
	
	''' <summary>
	''' Draws a panel UPocketWidth wide and 2.5 taller than UPocketHeight, with three horizontal
	''' pleat lines each flanked by two markings.
	''' </summary>
	Friend Sub PleatedHorizontalPocket(ByVal iPocket As Integer)
		Dim i As Integer
		Dim dPDist, dDist As Double
		Dim dObwab, dtab As Double
		
		dObwab = 1.5
		dtab = 0.25
		GetPocketLayer(iPocket)
		gActiveCAD.SetLayer(- 1, PktLayer)
		gActiveCAD.SetColor(- 1, PktColor)
		dpP0.X = 0
		' Height is H + 1 + 1.5: H = 5 gives 7.5.
		dpP0.Y = udtSetting.UPocketHeight + 1 + dObwab
		dpP1.X = 0
		dpP1.Y = 0
		Call AddLineBP(dpP0, dpP1)
        
        bReturnVal = gActiveCAD.Last(glEHandle0)
        If bReturnVal Then Call SetDoNotCopyXData(glEHandle0)
        dpP0.X = 0
		dpP0.Y = udtSetting.UPocketHeight + 1 + dObwab
		dpP1.X = udtSetting.UPocketWidth
		dpP1.Y = udtSetting.UPocketHeight + 1 + dObwab
		Call AddLineBP(dpP0, dpP1)
        ' Pleats split H + 1.5 into four equal parts: H = 5 gives 1.625, 3.25 and 4.875, each with
        ' markings 0.25 above and below.
        dDist = (udtSetting.UPocketHeight + dObwab) / 4
        dPDist = dDist
        For i = 1 To 3
            dpP0.X = udtSetting.UPocketWidth
            dpP0.Y = dPDist
            dpP1.X = 0
            dpP1.Y = dPDist
            Call DrawPleatCenter(dpP0, dpP1)
            dpP0.X = udtSetting.UPocketWidth
            dpP0.Y = dPDist - dtab
            dpP1.X = 0
            dpP1.Y = dPDist - dtab
            Call DrawMarkings(dpP0, dpP1)
            dpP0.X = udtSetting.UPocketWidth
            dpP0.Y = dPDist + dtab
            dpP1.X = 0
            dpP1.Y = dPDist + dtab
            Call DrawMarkings(dpP0, dpP1)
            dPDist = dPDist + dDist
        Next i
		' right side
		dpP0.X = udtSetting.UPocketWidth
		dpP0.Y = 0
        dpP1.X = udtSetting.UPocketWidth
        dpP1.Y = udtSetting.UPocketHeight + 1 + dObwab
        Call AddLineBP(dpP0, dpP1)
		' bottom
		dpP0.X = 0
		dpP0.Y = 0
		dpP1.X = udtSetting.UPocketWidth
		dpP1.Y = 0
		Call AddLineBP(dpP0, dpP1)
		' Marking at H + 1.5, 1 below the top edge; H = 5 puts it at 6.5.
		dpP0.X = udtSetting.UPocketWidth
		dpP0.Y = udtSetting.UPocketHeight + dObwab
		dpP1.X = 0
		dpP1.Y = udtSetting.UPocketHeight + dObwab
		Call DrawMarkings(dpP0, dpP1)

		If udtSetting.SeamAll > 0 Then
			Call AddSeams(PktLayer, PktColor, False)
		End If
		dpP0.X = udtSetting.UPocketWidth * 0.25
		dpP0.Y = udtSetting.UPocketHeight * 0.75
		gsPieceName = PktText & " Pocket"
		Call DrawText(dpP0, PktLayer)
	End Sub
End Module
