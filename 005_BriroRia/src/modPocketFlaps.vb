' Draws pocket flap pattern pieces of several shapes into the active CAD drawing. Each flap
' routine runs the same sequence. GetFlapLayer turns the flap number into a layer and colour in
' module fields, and these are applied to gActiveCAD. Height and width are copied from udtSetting,
' and the outline is added with AddLineBP and AddArcBP, plus any markings. Seams are added when
' SeamAll is positive, and the piece is labelled through gsPieceName and DrawText. All routines
' share and overwrite the same point and size fields, with the corner (0,0) at the bottom left of
' the flap and y = dFlapHeight at its top edge.
Option Strict Off
Option Explicit On

Module modPocketFlaps

	''' <summary>
	''' Layer and colour of the flap being drawn. They are set only by GetFlapLayer for flap numbers
	''' 5 to 8, so any other number keeps the previous flap's values, or 0 and an unset Color before
	''' the first valid call.
	''' </summary>
	Private FlapLayer As Integer = 0
	''' <summary>
	''' Scratch points reused by every routine. Values left from one step persist into the next, so
	''' a step that assigns only some coordinates relies on the earlier ones.
	''' </summary>
	Private dpP0 As Point2d
	Private dpP1 As Point2d
	Private dpP2 As Point2d
	Private FlapColor As Color
	''' <summary>
	''' Copied from udtSetting at the start of each flap routine. All outline and marking
	''' coordinates are computed from these two values.
	''' </summary>
	Dim dFlapHeight As Double
	Dim dFlapWidth As Double
	
	''' <summary>
	''' Every sPocket value, whether it matches "Angled" or falls to Case Else, returns a height of
	''' 2 and a width of 4 through the ByRef arguments.
	''' </summary>
	Friend Sub GetDefaultFlapSizes(ByVal sPocket As String, ByRef dPktHeight As Double, ByRef dPktWidth As Double)
		
		Select Case sPocket
			Case "Angled"
				dPktHeight = 2
				dPktWidth = 4
			Case Else
				dPktHeight = 2
				dPktWidth = 4
		End Select
	End Sub
	
	''' <summary>
	''' Maps flap numbers 5, 6, 7 and 8 to layers 170 to 173 and the matching colFlap colours, so
	''' the layer is iFlap + 165. Any other number leaves FlapLayer and FlapColor unchanged.
	''' </summary>
	Private Sub GetFlapLayer(ByVal iFlap As Integer)
		
		Select Case iFlap
			Case 5
				FlapLayer = 170
				FlapColor = colFlap5
			Case 6
				FlapLayer = 171
				FlapColor = colFlap6
			Case 7
				FlapLayer = 172
				FlapColor = colFlap7
			Case 8
				FlapLayer = 173
				FlapColor = colFlap8
		End Select
		
	End Sub
	
	''' <summary>
	''' Plain rectangle of dFlapWidth by dFlapHeight. Each bottom corner gets a curved marking and a
	''' straight diagonal marking.
	''' </summary>
	Friend Sub RectangleFlap(ByVal iFlap As Integer)
        GetFlapLayer(iFlap)
        gActiveCAD.SetLayer(-1, FlapLayer)
        gActiveCAD.SetColor(-1, FlapColor)

        dFlapHeight = udtSetting.UFLapHeight
        dFlapWidth = udtSetting.UFlapWidth

        'Left
        dpP0.X = 0
        dpP0.Y = dFlapHeight
        dpP1.X = 0
        dpP1.Y = 0
        AddLineBP(dpP0, dpP1)

        'Top
        dpP0.X = dFlapWidth
        dpP0.Y = dFlapHeight
        dpP1.X = 0
        dpP1.Y = dFlapHeight
        AddLineBP(dpP0, dpP1)
        'Right
        dpP0.X = dFlapWidth
        dpP0.Y = 0
        dpP1.X = dFlapWidth
        dpP1.Y = dFlapHeight
		AddLineBP(dpP0, dpP1)
		
		'Bottom
		dpP0.X = 0
		dpP0.Y = 0
		dpP1.X = dFlapWidth
		dpP1.Y = 0
		AddLineBP(dpP0, dpP1)
		
		' Bottom-left corner marking: from 0.75 up the left edge, with 0.625 as the middle point,
		' to 0.75 along the bottom edge.
		dpP0.X = 0
		dpP0.Y = 0.75
		dpP1.X = 0
		dpP1.Y = 0.625
		dpP2.X = 0.75
		dpP2.Y = 0
        DrawArcMarkings(dpP0, dpP1, dpP2)

        dpP0.X = dFlapWidth
        dpP0.Y = 0.75
        dpP1.X = dFlapWidth
        dpP1.Y = 0.625
        dpP2.X = dFlapWidth - 0.75
        dpP2.Y = 0
        ' Mirror of the left corner at x = dFlapWidth. The points are passed in reverse order, so
        ' the bottom-edge point comes first, as the left arc's last point did.
        DrawArcMarkings(dpP2, dpP1, dpP0)

        dpP0.X = 0
        dpP0.Y = 0.75
        dpP2.X = 0.75
        dpP2.Y = 0
        ' dpP1 is not reset here because DrawMarkings takes only two points. This marking is the
        ' straight chord from (0,0.75) to (0.75,0) across the corner.
        DrawMarkings(dpP0, dpP2)

        ' Reads the width from udtSetting directly instead of dFlapWidth to place the matching
        ' chord at the right corner.
        dpP0.X = udtSetting.UFlapWidth
        dpP0.Y = 0.75
        dpP2.X = udtSetting.UFlapWidth - 0.75
		dpP2.Y = 0
        DrawMarkings(dpP0, dpP2)
		
		' Seams are requested only after every outline edge has been added, and only when SeamAll
		' is greater than zero. Zero or a negative value adds none.
		If udtSetting.SeamAll > 0 Then
            AddSeams(FlapLayer, FlapColor, False)
		End If
		
		' The label sits 0.5 in from the left edge and 0.5 below the top. gsPieceName is assigned
		' just before DrawText, which receives only the point and the layer.
		dpP0.X = 0.5
		dpP0.Y = dFlapHeight - 0.5
		gsPieceName = "Rectangle Flap"
        DrawText(dpP0, FlapLayer)

    End Sub
	
	''' <summary>
	''' The top edge is full width, and the sides slant outward by 1 toward the bottom. The bottom
	''' is split, leaving a gap between 0.25 and 0.75 of the width for a V tab. For a width of 4,
	''' the bottom pieces run from -1 to 1 and from 3 to 5, and the tab goes (1,0) to (2,-1) to
	''' (3,0).
	''' </summary>
	Friend Sub TabFlap(ByVal iFlap As Integer)
        GetFlapLayer(iFlap)
        gActiveCAD.SetLayer(-1, FlapLayer)
        gActiveCAD.SetColor(-1, FlapColor)

        dFlapHeight = udtSetting.UFLapHeight
        dFlapWidth = udtSetting.UFlapWidth

        'Top
        dpP0.X = dFlapWidth
        dpP0.Y = dFlapHeight
        dpP1.X = 0
        dpP1.Y = dFlapHeight
        AddLineBP(dpP0, dpP1)

        'left
        dpP0.X = -1
		dpP0.Y = 0
		dpP1.X = 0
		dpP1.Y = dFlapHeight
        AddLineBP(dpP0, dpP1)

        'Right
        dpP0.X = dFlapWidth
        dpP0.Y = dFlapHeight
        dpP1.X = dFlapWidth + 1
        dpP1.Y = 0
        AddLineBP(dpP0, dpP1)

        'Bottom
        dpP0.X = -1
        dpP0.Y = 0
        dpP1.X = dFlapWidth * 0.25
        dpP1.Y = 0
        AddLineBP(dpP0, dpP1)

        dpP0.X = dFlapWidth * 0.75
        dpP0.Y = 0
        dpP1.X = dFlapWidth + 1
        dpP1.Y = 0
        AddLineBP(dpP0, dpP1)

        'tab
        dpP0.X = dFlapWidth / 2
        dpP0.Y = -1
        dpP1.X = dFlapWidth * 0.25
        dpP1.Y = 0
        AddLineBP(dpP0, dpP1)

        dpP0.X = dFlapWidth / 2
        dpP0.Y = -1
        dpP1.X = dFlapWidth * 0.75
        dpP1.Y = 0
        AddLineBP(dpP0, dpP1)

        If udtSetting.SeamAll > 0 Then
            AddSeams(FlapLayer, FlapColor, False)
        End If

        dpP0.X = 0.5
        dpP0.Y = dFlapHeight - 0.5
        gsPieceName = "Tab Flap"
        DrawText(dpP0, FlapLayer)

    End Sub
	
	''' <summary>
	''' Top edge plus two sides meeting at (dFlapWidth/2, 0), so the piece has no bottom edge and no
	''' markings.
	''' </summary>
	Friend Sub TriangleFlap(ByVal iFlap As Integer)
        GetFlapLayer(iFlap)
        gActiveCAD.SetLayer(-1, FlapLayer)
        gActiveCAD.SetColor(-1, FlapColor)

        dFlapHeight = udtSetting.UFLapHeight
        dFlapWidth = udtSetting.UFlapWidth

        dpP0.X = 0
        dpP0.Y = dFlapHeight
        dpP1.X = dFlapWidth
        dpP1.Y = dFlapHeight
        AddLineBP(dpP0, dpP1)

        dpP0.X = 0
        dpP0.Y = dFlapHeight
        dpP1.X = dFlapWidth / 2
        dpP1.Y = 0
        AddLineBP(dpP0, dpP1)

        dpP0.X = dFlapWidth
        dpP0.Y = dFlapHeight
        dpP1.X = dFlapWidth / 2
        dpP1.Y = 0
        AddLineBP(dpP0, dpP1)

        If udtSetting.SeamAll > 0 Then
            AddSeams(FlapLayer, FlapColor, False)
        End If

        dpP0.X = 0.5
        dpP0.Y = dFlapHeight - 0.5
        gsPieceName = "Triangle Flap"
        DrawText(dpP0, FlapLayer)
    End Sub
	
	''' <summary>
	''' Rectangle sides and top, with the bottom replaced by a V. The V runs from (0,0) down to
	''' (dFlapWidth/2, -1) and back up to (dFlapWidth, 0).
	''' </summary>
	Friend Sub ChevronFlap(ByVal iFlap As Integer)
        GetFlapLayer(iFlap)
        gActiveCAD.SetLayer(-1, FlapLayer)
        gActiveCAD.SetColor(-1, FlapColor)

        dFlapHeight = udtSetting.UFLapHeight
        dFlapWidth = udtSetting.UFlapWidth

        dpP0.X = 0
        dpP0.Y = dFlapHeight
        dpP1.X = 0
        dpP1.Y = 0
        AddLineBP(dpP0, dpP1)

        dpP0.X = dFlapWidth
        dpP0.Y = dFlapHeight
        dpP1.X = 0
        dpP1.Y = dFlapHeight
        AddLineBP(dpP0, dpP1)

        dpP0.X = dFlapWidth
        dpP0.Y = 0
        dpP1.X = dFlapWidth
        dpP1.Y = dFlapHeight
        AddLineBP(dpP0, dpP1)

        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = dFlapWidth / 2
        dpP1.Y = -1
        AddLineBP(dpP0, dpP1)

        dpP0.X = dFlapWidth / 2
        dpP0.Y = -1
        dpP1.X = dFlapWidth
        dpP1.Y = 0
        AddLineBP(dpP0, dpP1)

        If udtSetting.SeamAll > 0 Then
            AddSeams(FlapLayer, FlapColor, False)
        End If

        dpP0.X = 0.5
        dpP0.Y = dFlapHeight - 0.5
        gsPieceName = "Chevron Flap"
        DrawText(dpP0, FlapLayer)
    End Sub
	
	''' <summary>
	''' The outline is widened by 1.5 to dFlapWidth + 1.5 to take up the pleats. The left and top
	''' edges come first, then the markings, then the right and bottom edges.
	''' </summary>
	Friend Sub PleatedFlap(ByVal iFlap As Integer)
		Dim PleatSpace As Double
		Dim p As Integer
		Dim PleatCalJustX As Double
		
        GetFlapLayer(iFlap)
        gActiveCAD.SetLayer(-1, FlapLayer)
        gActiveCAD.SetColor(-1, FlapColor)

        dFlapHeight = udtSetting.UFLapHeight
        dFlapWidth = udtSetting.UFlapWidth

        dpP0.X = 0
        dpP0.Y = dFlapHeight
        dpP1.X = 0
        dpP1.Y = 0
        AddLineBP(dpP0, dpP1)

        dpP0.X = 0
        dpP0.Y = dFlapHeight
        dpP1.X = dFlapWidth + 1.5
        dpP1.Y = dFlapHeight
        AddLineBP(dpP0, dpP1)

        ''''''''''''''''''''''''''''''
        'measure
        PleatSpace = (dFlapWidth + 1.5) / 4

        'Pleat Markings
        For p = 1 To 3
            ' PleatCalJustX starts at 0 as a fresh local Double and advances by one space per
            ' pass. Each pleat gets a full-height marking at its centre and at 0.25 either side.
            PleatCalJustX = PleatCalJustX + PleatSpace

            dpP0.X = PleatCalJustX
            dpP0.Y = dFlapHeight
            dpP1.X = PleatCalJustX
            dpP1.Y = 0
            DrawMarkings(dpP0, dpP1)

            dpP0.X = PleatCalJustX - 0.25
            dpP0.Y = dFlapHeight
            dpP1.X = PleatCalJustX - 0.25
            dpP1.Y = 0
            DrawMarkings(dpP0, dpP1)

            dpP0.X = PleatCalJustX + 0.25
            dpP0.Y = dFlapHeight
            dpP1.X = PleatCalJustX + 0.25
            dpP1.Y = 0
            DrawMarkings(dpP0, dpP1)
        Next 

        ''''''''''''''''''''''''''
        dpP0.X = dFlapWidth + 1.5
        dpP0.Y = 0
        dpP1.X = dFlapWidth + 1.5
        dpP1.Y = dFlapHeight
        AddLineBP(dpP0, dpP1)

        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = dFlapWidth + 1.5
        dpP1.Y = 0
        AddLineBP(dpP0, dpP1)

        If udtSetting.SeamAll > 0 Then
            AddSeams(FlapLayer, FlapColor, False)
        End If

        dpP0.X = 0.5
        dpP0.Y = dFlapHeight - 0.5
        gsPieceName = "Pleated Flap"
        DrawText(dpP0, FlapLayer)
    End Sub
	
	''' <summary>
	''' Same layout as PleatedFlap, but the widened width is cut into 7 spaces for 6 narrow tucks.
	''' Each tuck gets a centre line from DrawPleatCenter and markings 0.125 either side.
	''' </summary>
	Friend Sub TuckedFlap(ByVal iFlap As Integer)
		Dim PleatSpace As Double
		Dim p As Integer
		Dim PleatCalJustX As Double
		
        GetFlapLayer(iFlap)
        gActiveCAD.SetLayer(-1, FlapLayer)
        gActiveCAD.SetColor(-1, FlapColor)

        dFlapHeight = udtSetting.UFLapHeight
        dFlapWidth = udtSetting.UFlapWidth

        dpP0.X = 0
        dpP0.Y = dFlapHeight
        dpP1.X = 0
        dpP1.Y = 0
        AddLineBP(dpP0, dpP1)

        dpP0.X = 0
        dpP0.Y = dFlapHeight
        dpP1.X = dFlapWidth + 1.5
        dpP1.Y = dFlapHeight
        AddLineBP(dpP0, dpP1)

        ''''''''''''''''''''''''''''''
        'measure
        PleatSpace = (dFlapWidth + 1.5) / 7

        'Pleat Markings
        For p = 1 To 6
            PleatCalJustX = PleatCalJustX + PleatSpace

            dpP0.X = PleatCalJustX
            dpP0.Y = dFlapHeight
            dpP1.X = PleatCalJustX
            dpP1.Y = 0
            DrawPleatCenter(dpP0, dpP1)

            dpP0.X = PleatCalJustX - 0.125
            dpP0.Y = dFlapHeight
            dpP1.X = PleatCalJustX - 0.125
            dpP1.Y = 0
            DrawMarkings(dpP0, dpP1)

            dpP0.X = PleatCalJustX + 0.125
            dpP0.Y = dFlapHeight
            dpP1.X = PleatCalJustX + 0.125
            dpP1.Y = 0
            DrawMarkings(dpP0, dpP1)
        Next 

        ''''''''''''''''''''''''''
        dpP0.X = dFlapWidth + 1.5
        dpP0.Y = 0
        dpP1.X = dFlapWidth + 1.5
        dpP1.Y = dFlapHeight
        AddLineBP(dpP0, dpP1)

        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = dFlapWidth + 1.5
        dpP1.Y = 0
        AddLineBP(dpP0, dpP1)

        If udtSetting.SeamAll > 0 Then
            AddSeams(FlapLayer, FlapColor, False)
        End If

        dpP0.X = 0.5
        dpP0.Y = dFlapHeight - 0.5
        gsPieceName = "Tucked Flap"
        DrawText(dpP0, FlapLayer)

    End Sub
	
	''' <summary>
	''' A single AddArcBP call replaces the sides and bottom. It gets the two top corners as first
	''' and last points and (dFlapWidth/2, 0) as the middle point. A straight top edge closes the
	''' piece.
	''' </summary>
	Friend Sub RoundFlap(ByVal iFlap As Integer)
        GetFlapLayer(iFlap)
        gActiveCAD.SetLayer(-1, FlapLayer)
        gActiveCAD.SetColor(-1, FlapColor)

        dFlapHeight = udtSetting.UFLapHeight
        dFlapWidth = udtSetting.UFlapWidth

        dpP0.X = 0
        dpP0.Y = dFlapHeight
        dpP1.X = dFlapWidth / 2
        dpP1.Y = 0        
        dpP2.X = dFlapWidth
        dpP2.Y = dFlapHeight
        AddArcBP(dpP0, dpP1, dpP2)

        dpP0.X = dFlapWidth
        dpP0.Y = dFlapHeight
        dpP1.X = 0
        dpP1.Y = dFlapHeight
        AddLineBP(dpP0, dpP1)

        If udtSetting.SeamAll > 0 Then
            AddSeams(FlapLayer, FlapColor, False)
        End If

        dpP0.X = 0.5
        ' The label sits 0.25 below the top instead of 0.5, unlike the other shapes.
        dpP0.Y = dFlapHeight - 0.25
        gsPieceName = "Round Flap"
        DrawText(dpP0, FlapLayer)
    End Sub

    ''' <summary>
    ''' Rectangle widened by 2 to dFlapWidth + 2. A box pleat is marked at the centre with
    ''' DrawPleatCenter, and fold markings are placed 1 unit either side of it.
    ''' </summary>
    Friend Sub BellowsFlap(ByVal iFlap As Integer)
		Dim PleatMidJustX As Double
		
        GetFlapLayer(iFlap)
        gActiveCAD.SetLayer(-1, FlapLayer)
        gActiveCAD.SetColor(-1, FlapColor)

        dFlapHeight = udtSetting.UFLapHeight
        dFlapWidth = udtSetting.UFlapWidth

        dpP0.X = 0
        dpP0.Y = dFlapHeight
        dpP1.X = 0
        dpP1.Y = 0
        AddLineBP(dpP0, dpP1)

        dpP0.X = dFlapWidth + 2
        dpP0.Y = dFlapHeight
        dpP1.X = 0
        dpP1.Y = dFlapHeight
        AddLineBP(dpP0, dpP1)

        dpP0.X = dFlapWidth + 2
        dpP0.Y = 0
        dpP1.X = dFlapWidth + 2
        dpP1.Y = dFlapHeight
        AddLineBP(dpP0, dpP1)

        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = dFlapWidth + 2
        dpP1.Y = 0
        AddLineBP(dpP0, dpP1)

        ''''''''''''''''''''
        PleatMidJustX = ((dFlapWidth + 2) / 2) + 1
        dpP0.X = PleatMidJustX
        dpP0.Y = 0
        dpP1.X = PleatMidJustX
        dpP1.Y = dFlapHeight
        DrawMarkings(dpP0, dpP1)

        PleatMidJustX = ((dFlapWidth + 2) / 2) - 1
        dpP0.X = PleatMidJustX
        dpP0.Y = 0
        dpP1.X = PleatMidJustX
        dpP1.Y = dFlapHeight
        DrawMarkings(dpP0, dpP1)

        dpP0.X = (dFlapWidth + 2) / 2
        dpP0.Y = 0
        dpP1.X = (dFlapWidth + 2) / 2
        dpP1.Y = dFlapHeight
        DrawPleatCenter(dpP0, dpP1)

        If udtSetting.SeamAll > 0 Then
            AddSeams(FlapLayer, FlapColor, False)
        End If

        dpP0.X = 0.5
        dpP0.Y = dFlapHeight - 0.5
        gsPieceName = "Bellows Flap"
        DrawText(dpP0, FlapLayer)
    End Sub
	
	''' <summary>
	''' The left edge rises only to 0.67 of the height, while the right edge rises to the height
	''' plus 1, and the top slants between them. For a height of 3, the left edge ends at 2.01 and
	''' the right at 4. The bottom corners get the same curved markings as RectangleFlap.
	''' </summary>
	Friend Sub SlantFlap(ByVal iFlap As Integer)
        GetFlapLayer(iFlap)
        gActiveCAD.SetLayer(-1, FlapLayer)
        gActiveCAD.SetColor(-1, FlapColor)

        dFlapHeight = udtSetting.UFLapHeight
        dFlapWidth = udtSetting.UFlapWidth

        dpP0.X = 0
        dpP0.Y = dFlapHeight * 0.67
        dpP1.X = 0
        dpP1.Y = 0
        AddLineBP(dpP0, dpP1)

        dpP0.X = dFlapWidth
        dpP0.Y = dFlapHeight + 1
        dpP1.X = 0
        dpP1.Y = dFlapHeight * 0.67
        AddLineBP(dpP0, dpP1)

        dpP0.X = dFlapWidth
        dpP0.Y = 0
        dpP1.X = dFlapWidth
        dpP1.Y = dFlapHeight + 1
        AddLineBP(dpP0, dpP1)

        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = dFlapWidth
        dpP1.Y = 0
		AddLineBP(dpP0, dpP1)
		
		dpP0.X = 0
		dpP0.Y = 0.75
		dpP1.X = 0
		dpP1.Y = 0.625
		dpP2.X = 0.75
		dpP2.Y = 0
        DrawArcMarkings(dpP0, dpP1, dpP2)

        dpP0.X = dFlapWidth
        dpP0.Y = 0.75
        dpP1.X = dFlapWidth
        dpP1.Y = 0.625
        dpP2.X = dFlapWidth - 0.75
        dpP2.Y = 0
        DrawArcMarkings(dpP2, dpP1, dpP0)

        If udtSetting.SeamAll > 0 Then
            AddSeams(FlapLayer, FlapColor, False)
        End If

        dpP0.X = 0.5
        dpP0.Y = dFlapHeight - 0.5
        gsPieceName = "Slant Flap"
        DrawText(dpP0, FlapLayer)
    End Sub
	
	''' <summary>
	''' The sides and bottom are straight. The top is three arcs spanning 0 to 0.33, 0.33 to 0.67
	''' and 0.67 to 1 of the width. Each arc's middle point lies 0.125 above its start, and each arc
	''' starts where the previous one ended, so the run stays joined even though the thirds are
	''' approximate.
	''' </summary>
	Friend Sub ScallopedFlap(ByVal iFlap As Integer)
        GetFlapLayer(iFlap)
        gActiveCAD.SetLayer(-1, FlapLayer)
        gActiveCAD.SetColor(-1, FlapColor)

        dFlapHeight = udtSetting.UFLapHeight
        dFlapWidth = udtSetting.UFlapWidth

        dpP0.X = 0
        dpP0.Y = dFlapHeight
        dpP1.X = 0
        dpP1.Y = 0
        AddLineBP(dpP0, dpP1)

        ''''''''''''''''''''''''
        dpP0.X = 0
        dpP0.Y = dFlapHeight
        dpP1.X = 0
        dpP1.Y = dFlapHeight + 0.125
        dpP2.X = dFlapWidth * 0.33
        dpP2.Y = dFlapHeight
        AddArcBP(dpP0, dpP1, dpP2)

        dpP0.X = dFlapWidth * 0.33
        dpP0.Y = dFlapHeight
        dpP1.X = dFlapWidth * 0.33
        dpP1.Y = dFlapHeight + 0.125
        dpP2.X = dFlapWidth * 0.67
        dpP2.Y = dFlapHeight
        AddArcBP(dpP0, dpP1, dpP2)

        dpP0.X = dFlapWidth * 0.67
        dpP0.Y = dFlapHeight
        dpP1.X = dFlapWidth * 0.67
        dpP1.Y = dFlapHeight + 0.125
        dpP2.X = dFlapWidth
        dpP2.Y = dFlapHeight
        AddArcBP(dpP0, dpP1, dpP2)
        ''''''''''''''''''''''''
        dpP0.X = dFlapWidth
        dpP0.Y = 0
        dpP1.X = dFlapWidth
        dpP1.Y = dFlapHeight
        AddLineBP(dpP0, dpP1)

        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = dFlapWidth
        dpP1.Y = 0
        AddLineBP(dpP0, dpP1)
		
		' A straight marking along y = dFlapHeight under the scallops, from the right corner to
		' the left.
		dpP0.X = dFlapWidth
		dpP0.Y = dFlapHeight
		dpP1.X = 0
		dpP1.Y = dFlapHeight
        DrawMarkings(dpP0, dpP1)
		
		dpP0.X = 0
		dpP0.Y = 0.75
		dpP1.X = 0
		dpP1.Y = 0.625
		dpP2.X = 0.75
		dpP2.Y = 0
        DrawArcMarkings(dpP0, dpP1, dpP2)
		
		dpP0.X = dFlapWidth
		dpP0.Y = 0.75
		dpP1.X = dFlapWidth
		dpP1.Y = 0.625
		dpP2.X = dFlapWidth - 0.75
		dpP2.Y = 0
        DrawArcMarkings(dpP2, dpP1, dpP0)
		
		If udtSetting.SeamAll > 0 Then
            AddSeams(FlapLayer, FlapColor, False)
        End If

        dpP0.X = 0.5
        dpP0.Y = dFlapHeight - 0.5
        gsPieceName = "Scalloped Flap"
        DrawText(dpP0, FlapLayer)
    End Sub
	
	''' <summary>
	''' The top is six lines forming three peaks 1 unit above the top line, at 0.165, 0.5 and 0.835
	''' of the width. The valleys fall at 0.33 and 0.67. For a width of 6, the peaks are at 0.99, 3
	''' and 5.01, and the valleys at 1.98 and 4.02.
	''' </summary>
	Friend Sub PointedFlap(ByVal iFlap As Integer)
		GetFlapLayer(iFlap)
        gActiveCAD.SetLayer(-1, FlapLayer)
        gActiveCAD.SetColor(-1, FlapColor)

        dFlapHeight = udtSetting.UFLapHeight
        dFlapWidth = udtSetting.UFlapWidth

        dpP0.X = 0
        dpP0.Y = dFlapHeight
        dpP1.X = 0
        dpP1.Y = 0
        AddLineBP(dpP0, dpP1)

        ''''''''''''''''''''''''
        dpP0.X = 0
        dpP0.Y = dFlapHeight
        dpP1.X = (dFlapWidth * 0.33) / 2
        dpP1.Y = dFlapHeight + 1
        AddLineBP(dpP0, dpP1)

        dpP0.X = (dFlapWidth * 0.33) / 2
        dpP0.Y = dFlapHeight + 1
        dpP1.X = dFlapWidth * 0.33
        dpP1.Y = dFlapHeight
        AddLineBP(dpP0, dpP1)

        dpP0.X = dFlapWidth * 0.33
        dpP0.Y = dFlapHeight
        dpP1.X = dFlapWidth * 0.5
        dpP1.Y = dFlapHeight + 1
        AddLineBP(dpP0, dpP1)

        dpP0.X = dFlapWidth * 0.5
        dpP0.Y = dFlapHeight + 1
        dpP1.X = dFlapWidth * 0.67
        dpP1.Y = dFlapHeight
        AddLineBP(dpP0, dpP1)

        dpP0.X = dFlapWidth * 0.67
        dpP0.Y = dFlapHeight
        ' The third peak sits midway between 0.67 of the width and the right corner, computed as
        ' 0.67W plus half of 0.33W.
        dpP1.X = (dFlapWidth * 0.67) + (dFlapWidth * 0.33) / 2
        dpP1.Y = dFlapHeight + 1
        AddLineBP(dpP0, dpP1)

        dpP0.X = (dFlapWidth * 0.67) + (dFlapWidth * 0.33) / 2
        dpP0.Y = dFlapHeight + 1
        dpP1.X = dFlapWidth
        dpP1.Y = dFlapHeight
        AddLineBP(dpP0, dpP1)
        ''''''''''''''''''''''''
        dpP0.X = dFlapWidth
        dpP0.Y = 0
        dpP1.X = dFlapWidth
        dpP1.Y = dFlapHeight
        AddLineBP(dpP0, dpP1)

        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = dFlapWidth
        dpP1.Y = 0
        AddLineBP(dpP0, dpP1)

        ' A straight marking along the base of the points, plus the same bottom corner arc
        ' markings as RectangleFlap.
        dpP0.X = dFlapWidth
        dpP0.Y = dFlapHeight
        dpP1.X = 0
        dpP1.Y = dFlapHeight
        DrawMarkings(dpP0, dpP1)

        dpP0.X = 0
        dpP0.Y = 0.75
        dpP1.X = 0
        dpP1.Y = 0.625
        dpP2.X = 0.75
        dpP2.Y = 0
        DrawArcMarkings(dpP0, dpP1, dpP2)

        dpP0.X = dFlapWidth
        dpP0.Y = 0.75
        dpP1.X = dFlapWidth
        dpP1.Y = 0.625
        dpP2.X = dFlapWidth - 0.75
        dpP2.Y = 0
        DrawArcMarkings(dpP2, dpP1, dpP0)

        If udtSetting.SeamAll > 0 Then
            AddSeams(FlapLayer, FlapColor, False)
        End If

        dpP0.X = 0.5
        dpP0.Y = dFlapHeight - 0.5
        gsPieceName = "Pointed Flap"
        DrawText(dpP0, FlapLayer)
    End Sub
	
	''' <summary>
	''' Built only from four arcs, with no straight edges. The two outer arcs run from each top
	''' corner to the bottom point (dFlapWidth/2, 0), with the middle point 1 below the corner. The
	''' two inner arcs run from each top corner to (dFlapWidth/2, dFlapHeight - 1), cutting a notch
	''' down the top centre.
	''' </summary>
	Friend Sub TulipFlap(ByVal iFlap As Integer)
		GetFlapLayer(iFlap)
		gActiveCAD.SetLayer(-1, FlapLayer)
		gActiveCAD.SetColor(-1, FlapColor)
		
		dFlapHeight = udtSetting.UFLapHeight
		dFlapWidth = udtSetting.UFlapWidth
		
		dpP0.X = 0
		dpP0.Y = dFlapHeight
		dpP1.X = 0
		dpP1.Y = dFlapHeight - 1
		dpP2.X = dFlapWidth / 2
		dpP2.Y = 0
		AddArcBP(dpP0, dpP1, dpP2)
		
		dpP0.X = 0
		dpP0.Y = dFlapHeight
		dpP1.X = 0.25
		dpP1.Y = dFlapHeight
		dpP2.X = dFlapWidth / 2
		dpP2.Y = dFlapHeight - 1
		AddArcBP(dpP0, dpP1, dpP2)
		
		dpP0.X = dFlapWidth
		dpP0.Y = dFlapHeight
		dpP1.X = dFlapWidth - 0.25
		dpP1.Y = dFlapHeight
		dpP2.X = dFlapWidth / 2
		dpP2.Y = dFlapHeight - 1
		AddArcBP(dpP0, dpP1, dpP2)
		
		dpP0.X = dFlapWidth
		dpP0.Y = dFlapHeight
		dpP1.X = dFlapWidth
		dpP1.Y = dFlapHeight - 1
		dpP2.X = dFlapWidth / 2
		dpP2.Y = 0
        AddArcBP(dpP0, dpP1, dpP2)
		
		If udtSetting.SeamAll > 0 Then
            AddSeams(FlapLayer, FlapColor, False)
		End If
		
		dpP0.X = 0.5
		dpP0.Y = dFlapHeight - 0.5
		gsPieceName = "Tulip Flap"
        DrawText(dpP0, FlapLayer)
    End Sub
	
	''' <summary>
	''' Top edge of width dFlapWidth, then short edges out to shoulders 1 unit beyond each side at
	''' 0.67 of the height. Long edges then meet at (dFlapWidth/2, -1). For a width of 4 and height
	''' of 3, the shoulders are at (-1,2.01) and (5,2.01) and the point is at (2,-1).
	''' </summary>
	Friend Sub DiamondFlap(ByVal iFlap As Integer)
		GetFlapLayer(iFlap)
		gActiveCAD.SetLayer(-1, FlapLayer)
		gActiveCAD.SetColor(-1, FlapColor)
		
		dFlapHeight = udtSetting.UFLapHeight
		dFlapWidth = udtSetting.UFlapWidth
		
		dpP0.X = dFlapWidth
		dpP0.Y = dFlapHeight
		dpP1.X = 0
		dpP1.Y = dFlapHeight
		AddLineBP(dpP0, dpP1)
		
		dpP0.X = -1
		dpP0.Y = dFlapHeight * 0.67
		dpP1.X = 0
		dpP1.Y = dFlapHeight
		AddLineBP(dpP0, dpP1)
		
		dpP0.X = dFlapWidth
		dpP0.Y = dFlapHeight
		dpP1.X = dFlapWidth + 1
		dpP1.Y = dFlapHeight * 0.67
		AddLineBP(dpP0, dpP1)
		
		dpP0.X = -1
		dpP0.Y = dFlapHeight * 0.67
		dpP1.X = dFlapWidth / 2
		dpP1.Y = -1
		AddLineBP(dpP0, dpP1)
		
		dpP0.X = dFlapWidth / 2
		dpP0.Y = -1
		dpP1.X = dFlapWidth + 1
		dpP1.Y = dFlapHeight * 0.67
		AddLineBP(dpP0, dpP1)
		
		If udtSetting.SeamAll > 0 Then
            AddSeams(FlapLayer, FlapColor, False)
		End If
		
		dpP0.X = 0.5
		dpP0.Y = dFlapHeight - 0.5
		gsPieceName = "Diamond Flap"
        DrawText(dpP0, FlapLayer)
    End Sub
End Module
