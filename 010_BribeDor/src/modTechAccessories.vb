' Draws flat sewing-pattern pieces for five tech accessories as line entities in the active CAD
' drawing: a laptop case, a laptop sleeve, an MP3 case, a camera case and an armband case. Every
' size comes from the shared udtAccess record. Each routine picks a layer and colour, feeds every
' edge through the module-level dpP0/dpP1 pair into AddLineBP, and labels pieces through the
' global gsPieceName. It then calls AddSeams for each layer it drew on when udtSetting.SeamAll is
' positive, passing that layer's drawing colour. Routines that draw extra pieces on layers 101,
' 102 or 143 finish by calling SeparatePieces for those layers.
Option Strict Off
Option Explicit On

Module modTechAccessories
	
	''' <summary>
	''' Scratch start point shared by every routine. It is overwritten before each use, so it
	''' carries no meaning from one call to the next, apart from the CircleMarking calls in
	''' CameraCase, which read the edge just drawn.
	''' </summary>
	Dim dpP0 As modStructures.Point2d
	''' <summary>
	''' Scratch end point, paired with dpP0 for each AddLineBP call; like dpP0 it is reassigned
	''' before every edge.
	''' </summary>
	Dim dpP1 As modStructures.Point2d
	''' <summary>
	''' Only LaptopCase and LaptopSleeve set and read this value, and each computes it differently,
	''' so it must be recomputed at the start of any routine that uses it.
	''' </summary>
	Dim dHeight As Double
	''' <summary>
	''' Holds the result of gActiveCAD.Last; when it is False the Don't Copy tag is skipped and
	''' drawing continues without error.
	''' </summary>
	Dim bReturnVal As Boolean
	
	''' <summary>
	''' Lays one piece on layer 100 in vertical bands from y=0: a Depth band, a Height band bounded
	''' by fold lines, a second Depth band, then a final Height band. Two hook tabs Depth wide stick
	''' out on each side. The routine ends with a webbing-length label and optional seams, and it
	''' calls SeparatePieces for no layer.
	''' </summary>
	Public Sub LaptopCase()
        Dim i As Double
        Dim sUnit As String

        ' Everything drawn here goes on layer 100, and AddSeams at the end is called with that
        ' same layer and colour.
        gActiveCAD.SetLayer(-1, 100)
        gActiveCAD.SetColor(-1, colUFront)

        ' Total unfolded height; with Height 30 and Depth 4 this gives 2*30 + 2*4 = 68.
        dHeight = udtAccess.Height * 2 + udtAccess.Depth * 2

        'draw center markings
        dpP0.X = udtAccess.Width / 3
        ' Two vertical markings run the full height at one third and 0.67 of the width; with Width
        ' 30 they sit at x=10 and x=20.1.
        dpP0.Y = 0
        dpP1.X = udtAccess.Width / 3
        dpP1.Y = dHeight
        DrawMarkings(dpP0, dpP1)
        ' Only the first marking is tagged Don't Copy. This check sits directly after that
        ' marking's DrawMarkings call and before the second one.
        bReturnVal = gActiveCAD.Last(glEHandle0)
        If bReturnVal Then
            ' sets the "Don't Copy" X-data tag for the entity
            ' The entity name must be a variable of type Long
            SetDoNotCopyXData(glEHandle0)
        End If

        dpP0.X = udtAccess.Width * 0.67
        dpP0.Y = 0
        dpP1.X = udtAccess.Width * 0.67
        dpP1.Y = dHeight
        DrawMarkings(dpP0, dpP1)

        ' Draw Case Around the Top and Bottom
        'draw top
        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = udtAccess.Width
        dpP1.Y = 0
        ' The outer side edges on this piece are drawn only from y=0 to y=Depth here, and from
        ' Depth+Height to dHeight further down. The span between those two parts is bounded by the
        ' dashed fold lines and by the hook tabs.
        AddLineBP(dpP0, dpP1)

        ' draw left
        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = 0
        dpP1.Y = udtAccess.Depth
        AddLineBP(dpP0, dpP1)

        ' draw right
        dpP0.X = udtAccess.Width
        dpP0.Y = 0
        dpP1.X = udtAccess.Width
        dpP1.Y = udtAccess.Depth
        AddLineBP(dpP0, dpP1)

        'draw left hook line
        dpP0.X = 0
        ' dHeight/2 always equals Depth + Height (68/2 = 34 = 4 + 30), so each hook's upper edge
        ' lines up with the start of the lower side lines below.
        dpP0.Y = dHeight / 2
        dpP1.X = -udtAccess.Depth
        dpP1.Y = dHeight / 2
        AddLineBP(dpP0, dpP1)

        ' Outer edge of the left hook at x=-Depth, running from y=Depth+Height down to y=Depth; in
        ' the example it runs at x=-4 from y=34 to y=4.
        dpP0.X = -udtAccess.Depth
        dpP0.Y = dHeight / 2
        dpP1.X = -udtAccess.Depth
        dpP1.Y = udtAccess.Depth
        AddLineBP(dpP0, dpP1)

        dpP0.X = 0
        dpP0.Y = udtAccess.Depth
        dpP1.X = -udtAccess.Depth
        dpP1.Y = udtAccess.Depth
        AddLineBP(dpP0, dpP1)

        ' draw right hook line
        dpP0.X = udtAccess.Width
        ' Mirror of the left hook; its outer edge lies at x = Width + Depth, for example 34.
        dpP0.Y = dHeight / 2
        dpP1.X = udtAccess.Width + udtAccess.Depth
        dpP1.Y = dHeight / 2
        AddLineBP(dpP0, dpP1)

        dpP0.X = udtAccess.Width + udtAccess.Depth
        dpP0.Y = dHeight / 2
        dpP1.X = udtAccess.Width + udtAccess.Depth
        dpP1.Y = udtAccess.Depth
        AddLineBP(dpP0, dpP1)

        dpP0.X = udtAccess.Width
        dpP0.Y = udtAccess.Depth
        dpP1.X = udtAccess.Width + udtAccess.Depth
        dpP1.Y = udtAccess.Depth
        AddLineBP(dpP0, dpP1)

        ' draw bottom top line
        dpP0.X = 0
        ' Bottom edge at y=dHeight, closing the outline across the full width.
        dpP0.Y = dHeight
        dpP1.X = udtAccess.Width
        dpP1.Y = dHeight
        AddLineBP(dpP0, dpP1)

        ' draw bottom left line
        dpP0.X = 0
        ' Side lines of the final Height band run from Depth+Height to dHeight; with the example
        ' numbers, from y=34 to y=68.
        dpP0.Y = udtAccess.Depth + udtAccess.Height
        dpP1.X = 0
        dpP1.Y = dHeight
        AddLineBP(dpP0, dpP1)

        ' draw bottom right line
        dpP0.X = udtAccess.Width
        dpP0.Y = udtAccess.Depth + udtAccess.Height
        dpP1.X = udtAccess.Width
        dpP1.Y = dHeight
        AddLineBP(dpP0, dpP1)

        'draw sloper lines
        gActiveCAD.SetColor(-1, colSloper)
        ' Fold lines use the sloper colour and line type 1. Both settings are restored to
        ' colUFront and type 0 once the fold lines are done, so the text and seams below are not
        ' drawn dashed.
        gActiveCAD.SetLineType(-1, 1)

        ' Fold lines mark the band edges at y = Depth, Depth+Height and 2*Depth+Height, which is
        ' 4, 34 and 38 in the example. Together with the side fold lines at x=0 and x=Width, they
        ' box in the first Height band.
        dpP0.X = 0
        dpP0.Y = udtAccess.Depth
        dpP1.X = udtAccess.Width
        dpP1.Y = udtAccess.Depth
        AddLineBP(dpP0, dpP1)

        dpP0.X = 0
        dpP0.Y = udtAccess.Depth
        dpP1.X = 0
        dpP1.Y = udtAccess.Depth + udtAccess.Height
        AddLineBP(dpP0, dpP1)

        dpP0.X = udtAccess.Width
        dpP0.Y = udtAccess.Depth
        dpP1.X = udtAccess.Width
        dpP1.Y = udtAccess.Depth + udtAccess.Height
        AddLineBP(dpP0, dpP1)

        dpP0.X = 0
        dpP0.Y = udtAccess.Depth + udtAccess.Height
        dpP1.X = udtAccess.Width
        dpP1.Y = udtAccess.Depth + udtAccess.Height
        AddLineBP(dpP0, dpP1)

        dpP0.X = 0
        dpP0.Y = udtAccess.Depth * 2 + udtAccess.Height
        dpP1.X = udtAccess.Width
        dpP1.Y = udtAccess.Depth * 2 + udtAccess.Height
        AddLineBP(dpP0, dpP1)

        gActiveCAD.SetColor(-1, colUFront)
        gActiveCAD.SetLineType(-1, 0)

        ' Label position is at half width and half height, measured from y=0.
        dpP0.X = udtAccess.Width / 2
        dpP0.Y = udtAccess.Height / 2
        ' gsPieceName is the global text that DrawAccessoryText and DrawSingleText print, so it
        ' must be set immediately before each call.
        gsPieceName = "Laptop Case"
        DrawAccessoryText(dpP0, 100)

        ' Only the suffix depends on the unit setting; the number in i is computed the same way in
        ' both cases.
        If udtGlobal.iUnits = eUnits.MetricUnits Then
            sUnit = "CM"
        Else
            sUnit = "IN"
        End If

        ' Webbing length for the straps; with Height 30 and Depth 4 it is 4*30 + 2*4 + 30 = 158.
        i = udtAccess.Height * 4 + udtAccess.Depth * 2 + 30

        'draw strap labels
        dpP0.X = udtAccess.Width / 2
        ' The webbing text goes one unit below the piece name so the two labels do not overlap.
        dpP0.Y = udtAccess.Height / 2 - 1
        ' The Double is turned into text by &, giving for example "Cut webbing for straps - 158
        ' IN"; a fractional length prints with its decimals.
        gsPieceName = "Cut webbing for straps - " & i & " " & sUnit
        DrawSingleText(dpP0, 100)

        ' A SeamAll of zero or less leaves the pattern without seam allowance.
        If udtSetting.SeamAll > 0 Then 'Don't change these parameters. They are set up for seam.
            AddSeams(100, colUFront, False)
        End If
	End Sub
	
	''' <summary>
	''' Lays the sleeve body on layer 100 with its top edge below the origin and wide hook tabs on
	''' both sides. It then adds a pocket rectangle on layer 102, seams both layers, and calls
	''' SeparatePieces for the pocket layer. Example used below: Width 30, Height 20, Depth 2.
	''' </summary>
	Public Sub LaptopSleeve()
		gActiveCAD.SetLayer(- 1,100)
		gActiveCAD.SetColor(- 1,colUFront)
		
		' Here dHeight holds Height only, without Depth, so for the example it is 40.
		dHeight = udtAccess.Height * 2
		
		'draw top
		dpP0.X = 0
		' Top edge sits at -(Depth + Height/2), which is -12 in the example; the outer sides then
		' rise from there to y=Depth.
		dpP0.Y =  - (udtAccess.Depth + udtAccess.Height / 2)
		dpP1.X = udtAccess.Width
		dpP1.Y =  - (udtAccess.Depth + udtAccess.Height / 2)
		AddLineBP(dpP0, dpP1)
		
		' draw left
		dpP0.X = 0
		dpP0.Y =  - (udtAccess.Depth + udtAccess.Height / 2)
		dpP1.X = 0
		dpP1.Y = udtAccess.Depth
		AddLineBP(dpP0, dpP1)
		
		' draw right
		dpP0.X = udtAccess.Width
		dpP0.Y =  - (udtAccess.Depth + udtAccess.Height / 2)
		dpP1.X = udtAccess.Width
		dpP1.Y = udtAccess.Depth
		AddLineBP(dpP0, dpP1)
		
		'draw left hook line
		dpP0.X = 0
		' dHeight/2 + Depth equals Height + Depth (22 in the example), so the hook's top meets the
		' start of the lower side lines.
		dpP0.Y = dHeight / 2 + udtAccess.Depth
		' Each hook reaches Width/2 + Depth + 1 beyond its side of the body, which is 18 units in
		' the example, so the left hook's outer edge is at x=-18.
		dpP1.X =  - (udtAccess.Width / 2 + udtAccess.Depth + 1)
		dpP1.Y = dHeight / 2 + udtAccess.Depth
		AddLineBP(dpP0, dpP1)
		
		dpP0.X =  - (udtAccess.Width / 2 + udtAccess.Depth + 1)
		dpP0.Y = dHeight / 2 + udtAccess.Depth
		dpP1.X =  - (udtAccess.Width / 2 + udtAccess.Depth + 1)
		dpP1.Y = udtAccess.Depth
		AddLineBP(dpP0, dpP1)
		
		dpP0.X = 0
		dpP0.Y = udtAccess.Depth
		dpP1.X =  - (udtAccess.Width / 2 + udtAccess.Depth + 1)
		dpP1.Y = udtAccess.Depth
		AddLineBP(dpP0, dpP1)
		
		' draw right hook line
		dpP0.X = udtAccess.Width
		dpP0.Y = dHeight / 2 + udtAccess.Depth
		' The right hook's outer edge is at Width + Width/2 + Depth + 1, which is x=48 in the
		' example.
		dpP1.X = udtAccess.Width + (udtAccess.Width / 2 + udtAccess.Depth + 1)
		dpP1.Y = dHeight / 2 + udtAccess.Depth
		AddLineBP(dpP0, dpP1)
		
		dpP0.X = udtAccess.Width + (udtAccess.Width / 2 + udtAccess.Depth + 1)
		dpP0.Y = dHeight / 2 + udtAccess.Depth
		dpP1.X = udtAccess.Width + (udtAccess.Width / 2 + udtAccess.Depth + 1)
		dpP1.Y = udtAccess.Depth
		AddLineBP(dpP0, dpP1)
		
		dpP0.X = udtAccess.Width
		dpP0.Y = udtAccess.Depth
		dpP1.X = udtAccess.Width + (udtAccess.Width / 2 + udtAccess.Depth + 1)
		dpP1.Y = udtAccess.Depth
		AddLineBP(dpP0, dpP1)
		
		' draw bottom top line
		dpP0.X = 0
		' Bottom edge at y=dHeight (40); the lower side lines reach it from y=Depth+Height (22).
		dpP0.Y = dHeight
		dpP1.X = udtAccess.Width
		dpP1.Y = dHeight
		AddLineBP(dpP0, dpP1)
		
		' draw bottom left line
		dpP0.X = 0
		dpP0.Y = udtAccess.Depth + udtAccess.Height
		dpP1.X = 0
		dpP1.Y = dHeight
		AddLineBP(dpP0, dpP1)
		
		' draw bottom right line
		dpP0.X = udtAccess.Width
		dpP0.Y = udtAccess.Depth + udtAccess.Height
		dpP1.X = udtAccess.Width
		dpP1.Y = dHeight
		AddLineBP(dpP0, dpP1)
		
		'draw sloper lines
		gActiveCAD.SetColor(- 1,colSloper)
		' The dashed fold rectangle spans the full width from y=Depth to y=Height+Depth, the same
		' band the hooks cover.
		gActiveCAD.SetLineType(- 1,1)
		
		dpP0.X = 0
		dpP0.Y = udtAccess.Depth
		dpP1.X = udtAccess.Width
		dpP1.Y = udtAccess.Depth
		AddLineBP(dpP0, dpP1)
		
		dpP0.X = 0
		dpP0.Y = udtAccess.Depth
		dpP1.X = 0
		dpP1.Y = udtAccess.Height + udtAccess.Depth
		AddLineBP(dpP0, dpP1)
		
		dpP0.X = udtAccess.Width
		dpP0.Y = udtAccess.Depth
		dpP1.X = udtAccess.Width
		dpP1.Y = udtAccess.Height + udtAccess.Depth
		AddLineBP(dpP0, dpP1)
		
		dpP0.X = 0
		dpP0.Y = udtAccess.Height + udtAccess.Depth
		dpP1.X = udtAccess.Width
		dpP1.Y = udtAccess.Height + udtAccess.Depth
		AddLineBP(dpP0, dpP1)
		
		' Restores the solid front colour before the label, so the text is not drawn dashed.
		gActiveCAD.SetColor(- 1,colUFront)
		gActiveCAD.SetLineType(- 1,0)
		
		dpP0.X = udtAccess.Width / 2
		dpP0.Y = udtAccess.Height / 2
		gsPieceName = "Laptop Sleeve"
		DrawAccessoryText(dpP0, 100)
		
		' The pocket is a separate piece on layer 102 in colUSFront; the seam and SeparatePieces
		' calls further down use this same layer and colour.
		gActiveCAD.SetLayer(- 1,102)
		gActiveCAD.SetColor(- 1,colUSFront)
		
		dpP0.X = 0
		dpP0.Y = dHeight / 2 + udtAccess.Depth
		' The pocket extends 0.4 of the width to the left of x=0 (to x=-12 in the example), inside
		' the left hook, which reaches x=-18.
		dpP1.X =  - (udtAccess.Width * 0.4)
		dpP1.Y = dHeight / 2 + udtAccess.Depth
		AddLineBP(dpP0, dpP1)
		
		dpP0.X =  - (udtAccess.Width * 0.4)
		dpP0.Y = dHeight / 2 + udtAccess.Depth
		dpP1.X =  - (udtAccess.Width * 0.4)
		dpP1.Y = udtAccess.Depth
		AddLineBP(dpP0, dpP1)
		
		dpP0.X = 0
		dpP0.Y = udtAccess.Depth
		dpP1.X =  - (udtAccess.Width * 0.4)
		dpP1.Y = udtAccess.Depth
		AddLineBP(dpP0, dpP1)
		
		' Closing edge at x=0 coincides with the body's fold line on layer 100. It is drawn again
		' so that the pocket is a closed four-sided outline on its own layer.
		dpP0.X = 0
		dpP0.Y = udtAccess.Depth
		dpP1.X = 0
		dpP1.Y = dHeight / 2 + udtAccess.Depth
		AddLineBP(dpP0, dpP1)
		
		' Label at x = -0.35 Width and y = Height/2, which is (-10.5, 10) in the example.
		dpP0.X =  - (udtAccess.Width * 0.35)
		dpP0.Y = udtAccess.Height / 2
		gsPieceName = "Right and Left Pockets"
		DrawAccessoryText(dpP0, 102)
		
		' Each layer gets its own seam call with its own drawing colour; the condition is checked
		' separately for each call.
		If udtSetting.SeamAll > 0 Then 'Don't change these parameters. They are set up for seam.
			AddSeams(100, colUFront, False)
		End If
		
		If udtSetting.SeamAll > 0 Then 'Don't change these parameters. They are set up for seam.
			AddSeams(102, colUSFront, False)
		End If
		
		' SeparatePieces for layer 102 receives (-Width/4, -0.6 dHeight), which is (-7.5, -24) in
		' the example. It runs after AddSeams has been called for that layer.
		dpP0.X =  - (udtAccess.Width / 4)
		dpP0.Y =  - (dHeight * 0.6)
		SeparatePieces(102, dpP0)
	End Sub
	
	''' <summary>
	''' Draws the case body on layer 100 as a Width by 2*Height+Depth outline. The outline steps in
	''' by Depth/2 on both sides across the Height..Height+Depth band, and a dashed fold line runs
	''' through the middle of that band. A centred window of OpenWidth by OpenHeight is drawn
	''' inside. The routine then adds a matching facing on layer 102 and a fixed 1 by 3 belt loop on
	''' layer 101. Example used below: Width 8, Height 12, Depth 2, OpenWidth 6, OpenHeight 8.
	''' </summary>
	Public Sub MP3Case()
		
		gActiveCAD.SetLayer(- 1,100)
		gActiveCAD.SetColor(- 1,colUFront)
		
		'draw right side
		dpP0.X = 0
		' Each side edge is split into two parts, from y=0 to Height and from Height+Depth to
		' 2*Height+Depth, leaving room for the inset step.
		dpP0.Y = 0
		dpP1.X = 0
		dpP1.Y = udtAccess.Height
		AddLineBP(dpP0, dpP1)
		
		dpP0.X = 0
		dpP0.Y = udtAccess.Height + udtAccess.Depth
		dpP1.X = 0
		dpP1.Y = udtAccess.Height * 2 + udtAccess.Depth
		AddLineBP(dpP0, dpP1)
		
		' Inset step at the left, Depth/2 in from the side; in the example it runs from x=1
		' between y=12 and y=14.
		dpP0.X = udtAccess.Depth / 2
		dpP0.Y = udtAccess.Height
		dpP1.X = 0
		dpP1.Y = udtAccess.Height
		AddLineBP(dpP0, dpP1)
		
		dpP0.X = udtAccess.Depth / 2
		dpP0.Y = udtAccess.Height
		dpP1.X = udtAccess.Depth / 2
		dpP1.Y = udtAccess.Height + udtAccess.Depth
		AddLineBP(dpP0, dpP1)
		
		dpP0.X = 0
		dpP0.Y = udtAccess.Height + udtAccess.Depth
		dpP1.X = udtAccess.Depth / 2
		dpP1.Y = udtAccess.Height + udtAccess.Depth
		AddLineBP(dpP0, dpP1)
		
		dpP0.X = 0
		' Top edge at 2*Height + Depth, which is 26 in the example.
		dpP0.Y = udtAccess.Height * 2 + udtAccess.Depth
		dpP1.X = udtAccess.Width
		dpP1.Y = udtAccess.Height * 2 + udtAccess.Depth
		AddLineBP(dpP0, dpP1)
		
		dpP0.X = udtAccess.Width
		dpP0.Y = udtAccess.Height
		dpP1.X = udtAccess.Width
		dpP1.Y = 0
		AddLineBP(dpP0, dpP1)
		
		dpP0.X = udtAccess.Width
		dpP0.Y = udtAccess.Height * 2 + udtAccess.Depth
		dpP1.X = udtAccess.Width
		dpP1.Y = udtAccess.Height + udtAccess.Depth
		AddLineBP(dpP0, dpP1)
		
		' Inset step on the right at Width - Depth/2, which is x=7 in the example.
		dpP0.X = udtAccess.Width - udtAccess.Depth / 2
		dpP0.Y = udtAccess.Height
		dpP1.X = udtAccess.Width
		dpP1.Y = udtAccess.Height
		AddLineBP(dpP0, dpP1)
		
		dpP0.X = udtAccess.Width - udtAccess.Depth / 2
		dpP0.Y = udtAccess.Height
		dpP1.X = udtAccess.Width - udtAccess.Depth / 2
		dpP1.Y = udtAccess.Height + udtAccess.Depth
		AddLineBP(dpP0, dpP1)
		
		dpP0.X = udtAccess.Width
		dpP0.Y = udtAccess.Height + udtAccess.Depth
		dpP1.X = udtAccess.Width - udtAccess.Depth / 2
		dpP1.Y = udtAccess.Height + udtAccess.Depth
		AddLineBP(dpP0, dpP1)
		
		dpP0.X = udtAccess.Width
		dpP0.Y = 0
		dpP1.X = 0
		dpP1.Y = 0
		AddLineBP(dpP0, dpP1)
		
		gActiveCAD.SetColor(- 1,colSloper)
		' The window uses the sloper colour but with line type 0, so it is solid, unlike the
		' dashed fold lines.
		gActiveCAD.SetLineType(- 1,0)
		
		' The window is centred on (Width/2, Height/2); the example gives corners x 1..7 and y
		' 2..10. An opening larger than the body would extend past the outline, because nothing
		' limits the sizes.
		dpP0.X = udtAccess.Width / 2 - udtAccess.OpenWidth / 2
		dpP0.Y = udtAccess.Height / 2 - udtAccess.OpenHeight / 2
		dpP1.X = udtAccess.Width / 2 + udtAccess.OpenWidth / 2
		dpP1.Y = udtAccess.Height / 2 - udtAccess.OpenHeight / 2
		AddLineBP(dpP0, dpP1)
		
		dpP0.X = udtAccess.Width / 2 - udtAccess.OpenWidth / 2
		dpP0.Y = udtAccess.Height / 2 - udtAccess.OpenHeight / 2
		dpP1.X = udtAccess.Width / 2 - udtAccess.OpenWidth / 2
		dpP1.Y = udtAccess.Height / 2 - udtAccess.OpenHeight / 2 + udtAccess.OpenHeight
		AddLineBP(dpP0, dpP1)
		
		dpP0.X = udtAccess.Width / 2 - udtAccess.OpenWidth / 2
		dpP0.Y = udtAccess.Height / 2 - udtAccess.OpenHeight / 2 + udtAccess.OpenHeight
		dpP1.X = udtAccess.Width / 2 + udtAccess.OpenWidth / 2
		dpP1.Y = udtAccess.Height / 2 - udtAccess.OpenHeight / 2 + udtAccess.OpenHeight
		AddLineBP(dpP0, dpP1)
		
		dpP0.X = udtAccess.Width / 2 + udtAccess.OpenWidth / 2
		dpP0.Y = udtAccess.Height / 2 - udtAccess.OpenHeight / 2
		dpP1.X = udtAccess.Width / 2 + udtAccess.OpenWidth / 2
		dpP1.Y = udtAccess.Height / 2 - udtAccess.OpenHeight / 2 + udtAccess.OpenHeight
		AddLineBP(dpP0, dpP1)
		
		gActiveCAD.SetColor(- 1,colUFront)
		' The two calls that follow replace these settings before anything is drawn, so the next
		' line is drawn in the sloper colour with line type 1.
		gActiveCAD.SetLineType(- 1,0)
		'Set smaller strap piece
		gActiveCAD.SetColor(- 1,colSloper)
		gActiveCAD.SetLineType(- 1,1)
		
		' Fold line at Height + Depth/2 (13 in the example), running between the two inset steps
		' from x=7 to x=1.
		dpP0.X = udtAccess.Width - udtAccess.Depth / 2
		dpP0.Y = udtAccess.Height + udtAccess.Depth / 2
		dpP1.X = udtAccess.Depth / 2
		dpP1.Y = udtAccess.Height + udtAccess.Depth / 2
		AddLineBP(dpP0, dpP1)
		
		gActiveCAD.SetColor(- 1,colUFront)
		gActiveCAD.SetLineType(- 1,0)
		
		' The label sits at a quarter of the width and half the height.
		dpP0.X = udtAccess.Width / 4
		dpP0.Y = udtAccess.Height / 2
		gsPieceName = "MP3 Case"
		DrawAccessoryText(dpP0, 100)
		
		' The facing on layer 102 repeats the four window edges exactly, so it is the same size
		' and position as the opening.
		gActiveCAD.SetLayer(- 1,102)
		gActiveCAD.SetColor(- 1,colUSFront)
		
		dpP0.X = udtAccess.Width / 2 - udtAccess.OpenWidth / 2
		dpP0.Y = udtAccess.Height / 2 - udtAccess.OpenHeight / 2
		dpP1.X = udtAccess.Width / 2 + udtAccess.OpenWidth / 2
		dpP1.Y = udtAccess.Height / 2 - udtAccess.OpenHeight / 2
		AddLineBP(dpP0, dpP1)
		
		' This check follows the first facing edge, so that edge gets the Don't Copy tag when a
		' handle comes back.
		bReturnVal = gActiveCAD.Last(glEHandle0)
		If bReturnVal Then
			' sets the "Don't Copy" X-data tag for the entity
			' The entity name must be a variable of type Long
			SetDoNotCopyXData(glEHandle0)
		End If
		
		dpP0.X = udtAccess.Width / 2 - udtAccess.OpenWidth / 2
		dpP0.Y = udtAccess.Height / 2 - udtAccess.OpenHeight / 2
		dpP1.X = udtAccess.Width / 2 - udtAccess.OpenWidth / 2
		dpP1.Y = udtAccess.Height / 2 - udtAccess.OpenHeight / 2 + udtAccess.OpenHeight
		AddLineBP(dpP0, dpP1)
		
		dpP0.X = udtAccess.Width / 2 - udtAccess.OpenWidth / 2
		dpP0.Y = udtAccess.Height / 2 - udtAccess.OpenHeight / 2 + udtAccess.OpenHeight
		dpP1.X = udtAccess.Width / 2 + udtAccess.OpenWidth / 2
		dpP1.Y = udtAccess.Height / 2 - udtAccess.OpenHeight / 2 + udtAccess.OpenHeight
		AddLineBP(dpP0, dpP1)
		
		dpP0.X = udtAccess.Width / 2 + udtAccess.OpenWidth / 2
		dpP0.Y = udtAccess.Height / 2 - udtAccess.OpenHeight / 2
		dpP1.X = udtAccess.Width / 2 + udtAccess.OpenWidth / 2
		dpP1.Y = udtAccess.Height / 2 - udtAccess.OpenHeight / 2 + udtAccess.OpenHeight
		AddLineBP(dpP0, dpP1)
		
		dpP0.X = udtAccess.Width / 2 - udtAccess.OpenWidth / 3
		' The label's y is fixed at 1.5 and does not scale with the sizes; with a window bottom at
		' y=2 it sits just below the opening.
		dpP0.Y = 1.5
		gsPieceName = "Facing"
		DrawAccessoryText(dpP0, 102)
		
		' The belt loop uses fixed sizes, 1 wide and 3 tall, independent of udtAccess.
		gActiveCAD.SetLayer(- 1,101)
		gActiveCAD.SetColor(- 1,colUCFront)
		
		dpP0.X = 0
		dpP0.Y = 0
		dpP1.X = 0
		dpP1.Y = 3
		AddLineBP(dpP0, dpP1)
		
		' Tags the loop's first edge in the same way as the facing edge above.
		bReturnVal = gActiveCAD.Last(glEHandle0)
		If bReturnVal Then
			' sets the "Don't Copy" X-data tag for the entity
			' The entity name must be a variable of type Long
			SetDoNotCopyXData(glEHandle0)
		End If
		
		dpP0.X = 0
		dpP0.Y = 3
		dpP1.X = 1
		dpP1.Y = 3
		AddLineBP(dpP0, dpP1)
		
		dpP0.X = 1
		dpP0.Y = 3
		dpP1.X = 1
		dpP1.Y = 0
		AddLineBP(dpP0, dpP1)
		
		dpP0.X = 0
		dpP0.Y = 0
		dpP1.X = 1
		dpP1.Y = 0
		AddLineBP(dpP0, dpP1)
		
		' The label starts at x=0.125 so it begins inside the 1-unit-wide loop.
		dpP0.X = 0.125
		dpP0.Y = 1.5
		gsPieceName = "Belt Loop"
		DrawAccessoryText(dpP0, 101)
		
		If udtSetting.SeamAll > 0 Then 'Don't change these parameters. They are set up for seam.
			' Layer 100 is seamed with True as the third argument in this routine and in
			' ArmbandCase; every other call in this module passes False.
			AddSeams(100, colUFront, True)
		End If
		
		If udtSetting.SeamAll > 0 Then 'Don't change these parameters. They are set up for seam.
			AddSeams(101, colUCFront, False)
		End If
		
		If udtSetting.SeamAll > 0 Then 'Don't change these parameters. They are set up for seam.
			AddSeams(102, colUSFront, False)
		End If
		
		' sets the pieces apart so that it is easier to select
		' an individual piece for moving, copying or deleting
		dpP0.X = udtAccess.Width * 1.5
		' The offsets passed are (1.5 Width, 1.5 Height) for the loop and (1.5 Width, 0) for the
		' facing; the example gives (12, 18) and (12, 0).
		dpP0.Y = udtAccess.Height * 1.5
		SeparatePieces(101, dpP0)
		
		dpP0.X = udtAccess.Width * 1.5
		dpP0.Y = 0
		SeparatePieces(102, dpP0)
	End Sub
	
	''' <summary>
	''' Draws the same stepped body outline as MP3Case but with no window, and places circle
	''' markings at both top corners. The routine then adds a flap on layer 102, a fixed 26 by 2
	''' strap on layer 143 and a 1 by 3 belt loop on layer 101. It seams all four layers and calls
	''' SeparatePieces for the three extra layers.
	''' </summary>
	Public Sub CameraCase()
		
		gActiveCAD.SetLayer(- 1,100)
		gActiveCAD.SetColor(- 1,colUFront)
		
		'draw right side
		dpP0.X = 0
		dpP0.Y = 0
		dpP1.X = 0
		dpP1.Y = udtAccess.Height
		AddLineBP(dpP0, dpP1)
		
		dpP0.X = 0
		dpP0.Y = udtAccess.Height + udtAccess.Depth
		dpP1.X = 0
		dpP1.Y = udtAccess.Height * 2 + udtAccess.Depth
		AddLineBP(dpP0, dpP1)
		
		dpP0.X = udtAccess.Depth / 2
		dpP0.Y = udtAccess.Height
		dpP1.X = 0
		dpP1.Y = udtAccess.Height
		AddLineBP(dpP0, dpP1)
		
		dpP0.X = udtAccess.Depth / 2
		dpP0.Y = udtAccess.Height
		dpP1.X = udtAccess.Depth / 2
		dpP1.Y = udtAccess.Height + udtAccess.Depth
		AddLineBP(dpP0, dpP1)
		
		dpP0.X = 0
		dpP0.Y = udtAccess.Height + udtAccess.Depth
		dpP1.X = udtAccess.Depth / 2
		dpP1.Y = udtAccess.Height + udtAccess.Depth
		AddLineBP(dpP0, dpP1)
		
		dpP0.X = 0
		dpP0.Y = udtAccess.Height * 2 + udtAccess.Depth
		dpP1.X = udtAccess.Width
		dpP1.Y = udtAccess.Height * 2 + udtAccess.Depth
		AddLineBP(dpP0, dpP1)
		
		' dpP0 and dpP1 still hold the top edge's end points, (0, 2H+D) and (W, 2H+D), so the
		' circle markings land on those corners. These calls must stay before the points are
		' reassigned.
		Call CircleMarking(dpP0)
		Call CircleMarking(dpP1)
		
		dpP0.X = udtAccess.Width
		dpP0.Y = udtAccess.Height
		dpP1.X = udtAccess.Width
		dpP1.Y = 0
		AddLineBP(dpP0, dpP1)
		
		dpP0.X = udtAccess.Width
		dpP0.Y = udtAccess.Height * 2 + udtAccess.Depth
		dpP1.X = udtAccess.Width
		dpP1.Y = udtAccess.Height + udtAccess.Depth
		AddLineBP(dpP0, dpP1)
		
		dpP0.X = udtAccess.Width - udtAccess.Depth / 2
		dpP0.Y = udtAccess.Height
		dpP1.X = udtAccess.Width
		dpP1.Y = udtAccess.Height
		AddLineBP(dpP0, dpP1)
		
		dpP0.X = udtAccess.Width - udtAccess.Depth / 2
		dpP0.Y = udtAccess.Height
		dpP1.X = udtAccess.Width - udtAccess.Depth / 2
		dpP1.Y = udtAccess.Height + udtAccess.Depth
		AddLineBP(dpP0, dpP1)
		
		dpP0.X = udtAccess.Width
		dpP0.Y = udtAccess.Height + udtAccess.Depth
		dpP1.X = udtAccess.Width - udtAccess.Depth / 2
		dpP1.Y = udtAccess.Height + udtAccess.Depth
		AddLineBP(dpP0, dpP1)
		
		dpP0.X = udtAccess.Width
		dpP0.Y = 0
		dpP1.X = 0
		dpP1.Y = 0
		AddLineBP(dpP0, dpP1)
		
		gActiveCAD.SetColor(- 1,colSloper)
		gActiveCAD.SetLineType(- 1,1)
		
		dpP0.X = udtAccess.Width - udtAccess.Depth / 2
		dpP0.Y = udtAccess.Height + udtAccess.Depth / 2
		dpP1.X = udtAccess.Depth / 2
		dpP1.Y = udtAccess.Height + udtAccess.Depth / 2
		AddLineBP(dpP0, dpP1)
		
		gActiveCAD.SetColor(- 1,colUFront)
		gActiveCAD.SetLineType(- 1,0)
		
		dpP0.X = udtAccess.Width / 4
		dpP0.Y = udtAccess.Height / 2
		gsPieceName = "Camera Case"
		DrawAccessoryText(dpP0, 100)
		
		gActiveCAD.SetLayer(- 1,102)
		gActiveCAD.SetColor(- 1,colUSFront)
		
		' Draw Facing
		dpP0.X = 0
		dpP0.Y = 0
		dpP1.X = 0
		' Flap height is 0.75 Height + Depth; with Height 10 and Depth 3 it is 10.5.
		dpP1.Y = udtAccess.Height * 0.75 + udtAccess.Depth
		AddLineBP(dpP0, dpP1)
		
		dpP0.X = 0
		dpP0.Y = udtAccess.Height * 0.75 + udtAccess.Depth
		dpP1.X = udtAccess.Width
		dpP1.Y = udtAccess.Height * 0.75 + udtAccess.Depth
		AddLineBP(dpP0, dpP1)
		
		' Same corner-marking pattern as the body: the points still hold the flap's top edge, (0,
		' 10.5) and (W, 10.5) in the example.
		Call CircleMarking(dpP0)
		Call CircleMarking(dpP1)
		
		dpP0.X = udtAccess.Width
		dpP0.Y = udtAccess.Height * 0.75 + udtAccess.Depth
		dpP1.X = udtAccess.Width
		dpP1.Y = 0
		AddLineBP(dpP0, dpP1)
		
		dpP0.X = udtAccess.Width
		dpP0.Y = 0
		dpP1.X = 0
		dpP1.Y = 0
		AddLineBP(dpP0, dpP1)
		
		dpP0.X = udtAccess.Width * 0.25
		dpP0.Y = udtAccess.Height / 2
		gsPieceName = "Camera Case Flap"
		DrawAccessoryText(dpP0, 102)
		
		' The strap goes on its own layer, 143, as a fixed 26 by 2 rectangle lying below the
		' origin from y=-1 to y=-3; none of its sizes come from udtAccess.
		gActiveCAD.SetLayer(- 1,143)
		gActiveCAD.SetColor(- 1,colStraps)
		
		dpP0.X = 0
		dpP0.Y =  - 1
		dpP1.X = 0
		dpP1.Y =  - 3
		AddLineBP(dpP0, dpP1)
		
		dpP0.X = 0
		dpP0.Y =  - 1
		dpP1.X = 26
		dpP1.Y =  - 1
		AddLineBP(dpP0, dpP1)
		
		dpP0.X = 26
		dpP0.Y =  - 1
		dpP1.X = 26
		dpP1.Y =  - 3
		AddLineBP(dpP0, dpP1)
		
		dpP0.X = 26
		dpP0.Y =  - 3
		dpP1.X = 0
		dpP1.Y =  - 3
		AddLineBP(dpP0, dpP1)
		
		dpP0.X = 13
		' The label is centred on the strap at (13, -2).
		dpP0.Y =  - 2
		gsPieceName = "Strap"
		DrawAccessoryText(dpP0, 143)
		
		gActiveCAD.SetLayer(- 1,101)
		gActiveCAD.SetColor(- 1,colUCFront)
		
		dpP0.X = 0
		dpP0.Y = 0
		dpP1.X = 0
		dpP1.Y = 3
		AddLineBP(dpP0, dpP1)
		
		' Tags the loop's first edge as Don't Copy, exactly as in MP3Case.
		bReturnVal = gActiveCAD.Last(glEHandle0)
		If bReturnVal Then
			' sets the "Don't Copy" X-data tag for the entity
			' The entity name must be a variable of type Long
			SetDoNotCopyXData(glEHandle0)
		End If
		
		dpP0.X = 0
		dpP0.Y = 3
		dpP1.X = 1
		dpP1.Y = 3
		AddLineBP(dpP0, dpP1)
		
		dpP0.X = 1
		dpP0.Y = 3
		dpP1.X = 1
		dpP1.Y = 0
		AddLineBP(dpP0, dpP1)
		
		dpP0.X = 0
		dpP0.Y = 0
		dpP1.X = 1
		dpP1.Y = 0
		AddLineBP(dpP0, dpP1)
		
		dpP0.X = 0.125
		dpP0.Y = 1.5
		gsPieceName = "Belt Loop"
		DrawAccessoryText(dpP0, 101)
		
		' One seam call per layer, each with the colour that layer was drawn in: 100, 102, 143 and
		' 101.
		If udtSetting.SeamAll > 0 Then 'Don't change these parameters. They are set up for seam.
			AddSeams(100, colUFront, False)
		End If
		
		If udtSetting.SeamAll > 0 Then 'Don't change these parameters. They are set up for seam.
			AddSeams(102, colUSFront, False)
		End If
		
		If udtSetting.SeamAll > 0 Then 'Don't change these parameters. They are set up for seam.
			AddSeams(143, colStraps, False)
		End If
		
		If udtSetting.SeamAll > 0 Then 'Don't change these parameters. They are set up for seam.
			AddSeams(101, colUCFront, False)
		End If
		
		' sets the pieces apart so that it is easier to select
		' an individual piece for moving, copying or deleting
		dpP0.X = udtAccess.Width * 1.5
		' The flap gets (1.5 Width, 0), the strap (0, -Depth) and the loop (1.5 Width, 1.5
		' Height); the strap's offset depends only on Depth.
		dpP0.Y = 0
		SeparatePieces(102, dpP0)
		
		dpP0.X = 0
		dpP0.Y =  - (udtAccess.Depth * 1)
		SeparatePieces(143, dpP0)
		
		dpP0.X = udtAccess.Width * 1.5
		dpP0.Y = udtAccess.Height * 1.5
		SeparatePieces(101, dpP0)
	End Sub
	
	Public Sub ArmbandCase()
		gActiveCAD.SetLayer(- 1,100)
		gActiveCAD.SetColor(- 1,colUFront)
		
		'draw right side
		dpP0.X = 0
		dpP0.Y = 0
		dpP1.X = 0
		dpP1.Y = udtAccess.Height
		AddLineBP(dpP0, dpP1)
		
		dpP0.X = 0
		dpP0.Y = udtAccess.Height + udtAccess.Depth
		dpP1.X = 0
		dpP1.Y = udtAccess.Height * 2 + udtAccess.Depth
		AddLineBP(dpP0, dpP1)
		
		dpP0.X = udtAccess.Depth / 2
		dpP0.Y = udtAccess.Height
		dpP1.X = 0
		dpP1.Y = udtAccess.Height
		AddLineBP(dpP0, dpP1)
		
		dpP0.X = udtAccess.Depth / 2
		dpP0.Y = udtAccess.Height
		dpP1.X = udtAccess.Depth / 2
		dpP1.Y = udtAccess.Height + udtAccess.Depth
		AddLineBP(dpP0, dpP1)
		
		dpP0.X = 0
		dpP0.Y = udtAccess.Height + udtAccess.Depth
		dpP1.X = udtAccess.Depth / 2
		dpP1.Y = udtAccess.Height + udtAccess.Depth
		AddLineBP(dpP0, dpP1)
		
		dpP0.X = 0
		dpP0.Y = udtAccess.Height * 2 + udtAccess.Depth
		dpP1.X = udtAccess.Width
		dpP1.Y = udtAccess.Height * 2 + udtAccess.Depth
		AddLineBP(dpP0, dpP1)
		
		dpP0.X = udtAccess.Width
		dpP0.Y = udtAccess.Height
		dpP1.X = udtAccess.Width
		dpP1.Y = 0
		AddLineBP(dpP0, dpP1)
		
		dpP0.X = udtAccess.Width
		dpP0.Y = udtAccess.Height * 2 + udtAccess.Depth
		dpP1.X = udtAccess.Width
		dpP1.Y = udtAccess.Height + udtAccess.Depth
		AddLineBP(dpP0, dpP1)
		
		dpP0.X = udtAccess.Width - udtAccess.Depth / 2
		dpP0.Y = udtAccess.Height
		dpP1.X = udtAccess.Width
		dpP1.Y = udtAccess.Height
		AddLineBP(dpP0, dpP1)
		
		dpP0.X = udtAccess.Width - udtAccess.Depth / 2
		dpP0.Y = udtAccess.Height
		dpP1.X = udtAccess.Width - udtAccess.Depth / 2
		dpP1.Y = udtAccess.Height + udtAccess.Depth
		AddLineBP(dpP0, dpP1)
		
		dpP0.X = udtAccess.Width
		dpP0.Y = udtAccess.Height + udtAccess.Depth
		dpP1.X = udtAccess.Width - udtAccess.Depth / 2
		dpP1.Y = udtAccess.Height + udtAccess.Depth
		AddLineBP(dpP0, dpP1)
		
		dpP0.X = udtAccess.Width
		dpP0.Y = 0
		dpP1.X = 0
		dpP1.Y = 0
		AddLineBP(dpP0, dpP1)
		
		' The window here is drawn in colMarking with line type 0, where MP3Case uses the sloper
		' colour.
		gActiveCAD.SetColor(- 1,colMarking)
		gActiveCAD.SetLineType(- 1,0)
		
		dpP0.X = udtAccess.Width / 2 - udtAccess.OpenWidth / 2
		dpP0.Y = udtAccess.Height / 2 - udtAccess.OpenHeight / 2
		dpP1.X = udtAccess.Width / 2 + udtAccess.OpenWidth / 2
		dpP1.Y = udtAccess.Height / 2 - udtAccess.OpenHeight / 2
		AddLineBP(dpP0, dpP1)
		
		dpP0.X = udtAccess.Width / 2 - udtAccess.OpenWidth / 2
		dpP0.Y = udtAccess.Height / 2 - udtAccess.OpenHeight / 2
		dpP1.X = udtAccess.Width / 2 - udtAccess.OpenWidth / 2
		dpP1.Y = udtAccess.Height / 2 - udtAccess.OpenHeight / 2 + udtAccess.OpenHeight
		AddLineBP(dpP0, dpP1)
		
		dpP0.X = udtAccess.Width / 2 - udtAccess.OpenWidth / 2
		dpP0.Y = udtAccess.Height / 2 - udtAccess.OpenHeight / 2 + udtAccess.OpenHeight
		dpP1.X = udtAccess.Width / 2 + udtAccess.OpenWidth / 2
		dpP1.Y = udtAccess.Height / 2 - udtAccess.OpenHeight / 2 + udtAccess.OpenHeight
		AddLineBP(dpP0, dpP1)
		
		dpP0.X = udtAccess.Width / 2 + udtAccess.OpenWidth / 2
		dpP0.Y = udtAccess.Height / 2 - udtAccess.OpenHeight / 2
		dpP1.X = udtAccess.Width / 2 + udtAccess.OpenWidth / 2
		dpP1.Y = udtAccess.Height / 2 - udtAccess.OpenHeight / 2 + udtAccess.OpenHeight
		AddLineBP(dpP0, dpP1)
		
		gActiveCAD.SetColor(- 1,colUFront)
		' After this, only the line type changes to 1, so the fold line is dashed in colUFront
		' rather than in the sloper colour.
		gActiveCAD.SetLineType(- 1,0)
		'Set smaller strap piece
		gActiveCAD.SetLineType(- 1,1)
		
		dpP0.X = udtAccess.Width - udtAccess.Depth / 2
		dpP0.Y = udtAccess.Height + udtAccess.Depth / 2
		dpP1.X = udtAccess.Depth / 2
		dpP1.Y = udtAccess.Height + udtAccess.Depth / 2
		AddLineBP(dpP0, dpP1)
		
		gActiveCAD.SetColor(- 1,colUFront)
		gActiveCAD.SetLineType(- 1,0)
		
		dpP0.X = udtAccess.Width / 4
		dpP0.Y = udtAccess.Height / 2
		gsPieceName = "Armband Case"
		DrawAccessoryText(dpP0, 100)
		
		' Write the copyright
		dpP0.Y = dpP0.Y - 0.625
		DrawCopyrightText(dpP0, 100)
		
		gActiveCAD.SetLayer(- 1,102)
		gActiveCAD.SetColor(- 1,colUSFront)
		
		'draw smaller flap
		dpP0.X = udtAccess.Width / 2 - udtAccess.OpenWidth / 2
		dpP0.Y = udtAccess.Height / 2 - udtAccess.OpenHeight / 2
		dpP1.X = udtAccess.Width / 2 + udtAccess.OpenWidth / 2
		dpP1.Y = udtAccess.Height / 2 - udtAccess.OpenHeight / 2
		AddLineBP(dpP0, dpP1)
		
		' Tags the first facing edge; the armband rectangle below gets no such tag.
		bReturnVal = gActiveCAD.Last(glEHandle0)
		If bReturnVal Then
			' sets the "Don't Copy" X-data tag for the entity
			' The entity name must be a variable of type Long
			
            SetDoNotCopyXData(glEHandle0)
        End If

        dpP0.X = udtAccess.Width / 2 - udtAccess.OpenWidth / 2
		dpP0.Y = udtAccess.Height / 2 - udtAccess.OpenHeight / 2
		dpP1.X = udtAccess.Width / 2 - udtAccess.OpenWidth / 2
		dpP1.Y = udtAccess.Height / 2 - udtAccess.OpenHeight / 2 + udtAccess.OpenHeight
		AddLineBP(dpP0, dpP1)
		
		dpP0.X = udtAccess.Width / 2 - udtAccess.OpenWidth / 2
		dpP0.Y = udtAccess.Height / 2 - udtAccess.OpenHeight / 2 + udtAccess.OpenHeight
		dpP1.X = udtAccess.Width / 2 + udtAccess.OpenWidth / 2
		dpP1.Y = udtAccess.Height / 2 - udtAccess.OpenHeight / 2 + udtAccess.OpenHeight
		AddLineBP(dpP0, dpP1)
		
		dpP0.X = udtAccess.Width / 2 + udtAccess.OpenWidth / 2
		dpP0.Y = udtAccess.Height / 2 - udtAccess.OpenHeight / 2
		dpP1.X = udtAccess.Width / 2 + udtAccess.OpenWidth / 2
		dpP1.Y = udtAccess.Height / 2 - udtAccess.OpenHeight / 2 + udtAccess.OpenHeight
		AddLineBP(dpP0, dpP1)
		
		dpP0.X = udtAccess.Width / 2 - udtAccess.OpenWidth / 3
		' The facing label again uses a fixed y of 1.5, with x at Width/2 - OpenWidth/3.
		dpP0.Y = 1.5
		gsPieceName = "Facing"
		DrawAccessoryText(dpP0, 102)
		
		gActiveCAD.SetLayer(- 1,101)
		gActiveCAD.SetColor(- 1,colUCFront)
		
		Dim Loop_Allow As Double
		Dim Loop_Length As Double
		Loop_Allow = 2
		' With Circum 30 the band is 30/2 + 2 = 17 long; a Circum of zero still gives a 2-unit
		' strip.
		Loop_Length = udtAccess.Circum / 2 + Loop_Allow
		
		dpP0.X = 0
		dpP0.Y = 0
		dpP1.X = 0
		' The armband's height is taken from udtAccess.Height, the same value as the case body.
		dpP1.Y = udtAccess.Height
		AddLineBP(dpP0, dpP1)
		
		dpP0.X = 0
		dpP0.Y = udtAccess.Height
		dpP1.X = Loop_Length
		dpP1.Y = udtAccess.Height
		AddLineBP(dpP0, dpP1)
		
		dpP0.X = Loop_Length
		dpP0.Y = udtAccess.Height
		dpP1.X = Loop_Length
		dpP1.Y = 0
		AddLineBP(dpP0, dpP1)
		
		dpP0.X = 0
		dpP0.Y = 0
		dpP1.X = Loop_Length
		dpP1.Y = 0
		AddLineBP(dpP0, dpP1)
		
		' A marking runs along the band's horizontal midline at Height/2 for its full length.
		dpP0.X = 0
		dpP0.Y = udtAccess.Height / 2
		dpP1.X = Loop_Length
		dpP1.Y = udtAccess.Height / 2
		Call DrawMarkings(dpP0, dpP1)
		
		dpP0.X = udtAccess.Width / 2
		' The label's x comes from the case width (Width/2) rather than from Loop_Length, so with
		' a narrow case it sits near the band's left end.
		dpP0.Y = 1.5
		gsPieceName = "Armband"
		DrawAccessoryText(dpP0, 101)
		
		If udtSetting.SeamAll > 0 Then 'Don't change these parameters. They are set up for seam.
			AddSeams(100, colUFront, True)
		End If
		
		If udtSetting.SeamAll > 0 Then 'Don't change these parameters. They are set up for seam.
			AddSeams(101, colUCFront, False)
		End If
		
		If udtSetting.SeamAll > 0 Then 'Don't change these parameters. They are set up for seam.
			AddSeams(102, colUSFront, False)
		End If
		
		' sets the pieces apart so that it is easier to select
		' an individual piece for moving, copying or deleting
		dpP0.X = udtAccess.Width * 1.5
		' Same offsets as MP3Case: (1.5 Width, 1.5 Height) for the armband on layer 101 and (1.5
		' Width, 0) for the facing on layer 102.
		dpP0.Y = udtAccess.Height * 1.5
		SeparatePieces(101, dpP0)
		
		dpP0.X = udtAccess.Width * 1.5
		dpP0.Y = 0
		SeparatePieces(102, dpP0)
		
	End Sub
	
End Module
