''' <summary>
''' Draws flat pattern pieces for five accessories into gActiveCAD: a garment bag, a bottle carrier,
''' a bed caddy, a locker caddy and a drawstring bag. Each piece is sized from udtAccess and the
''' seam allowance udtSetting.SeamAll. Each piece follows the same sequence: select a layer number
''' and colour, draw its outline segment by segment, and optionally tag the entity that
''' gActiveCAD.Last returns in glEHandle0. Then gsPieceName is set and a label is placed on that
''' same layer. Seams are added per layer only when SeamAll is positive, and SeparatePieces is given
''' a layer number with an offset point. All routines share the module-level scratch points, which
''' each drawing step overwrites before use.
''' </summary>
Module modWTBags
    
    ''' <summary>
    ''' Scratch start and end points reused by every drawing call in this module; each step assigns
    ''' the coordinates it needs before the call, and the circle markings in DrawstringBag set only
    ''' dpP1.
    ''' </summary>
    Private dpP0, dpP1 As modStructures.Point2d
    ''' <summary>
    ''' Length of the most recently measured edge in GarmentBag; the top piece's height and the side
    ''' label's position are derived from whatever value it holds at that point.
    ''' </summary>
    Private LegLength As Double
    ''' <summary>
    ''' Result of the latest gActiveCAD.Last call; the XData setters are called on glEHandle0 only
    ''' after this has come back True.
    ''' </summary>
    Private bReturnVal As Boolean

    ''' <summary>
    ''' Draws four pieces in a fixed order: lower panel (layer 100), upper panel (104), top (101)
    ''' and side (102). The top takes its height from the upper panel's slanted edge through
    ''' LegLength, so the upper panel must be drawn first.
    ''' </summary>
    Friend Sub GarmentBag()

        ' The lower panel is a rectangle Width/2 wide and Height-4 tall; the remaining 4 units of
        ' height are covered by the upper panel.
        gActiveCAD.SetLayer(CLng(-1), CLng(100))
        gActiveCAD.SetColor(CLng(-1), colUFront)

        dpP0.X = udtAccess.Width / 2
        dpP0.Y = udtAccess.Height - 4
        dpP1.X = 0
        dpP1.Y = udtAccess.Height - 4
        AddLineBP(dpP0, dpP1)

        ' The lower panel's top edge, drawn first, is the entity tagged with a copy count of 3.
        bReturnVal = gActiveCAD.Last(glEHandle0)
        If bReturnVal = True Then
            SetNumCopiesXData(glEHandle0, 3)
        End If

        LegLength = LINELENGTH(dpP0, dpP1)

        dpP0.X = 0
        dpP0.Y = udtAccess.Height - 4
        dpP1.X = 0
        dpP1.Y = 0
        AddLineBP(dpP0, dpP1)

        dpP0.X = udtAccess.Width / 2
        dpP0.Y = 0
        dpP1.X = udtAccess.Width / 2
        dpP1.Y = udtAccess.Height - 4
        AddLineBP(dpP0, dpP1)

        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = udtAccess.Width / 2
        dpP1.Y = 0
        AddLineBP(dpP0, dpP1)

        ' Seams for the lower panel are added once its four edges exist and before its label is
        ' placed.
        If udtSetting.SeamAll > 0 Then
            AddSeams(100, colUFront, False)
        End If

        dpP0.X = udtAccess.Width / 4
        dpP0.Y = udtAccess.Height / 2
        gsPieceName = "Garment Bag Lower Front and Back"
        DrawAccessoryText(dpP0, CLng(100))

        dpP0.Y = dpP0.Y - 0.625
        DrawCopyrightText(dpP0, CLng(100))

        gActiveCAD.SetLayer(CLng(-1), CLng(104))
        gActiveCAD.SetColor(CLng(-1), colUBack)

        ' Slanted edge from (Width/2, Height) down to (0, Height-4), rising 4 units over a run of
        ' Width/2.
        dpP0.X = udtAccess.Width / 2
        dpP0.Y = udtAccess.Height
        dpP1.X = 0
        dpP1.Y = udtAccess.Height - 4
        AddLineBP(dpP0, dpP1)

        bReturnVal = gActiveCAD.Last(glEHandle0)
        If bReturnVal = True Then
            SetNumCopiesXData(glEHandle0, 1)
        End If

        ' LegLength is sqrt((Width/2)^2 + 16); for Width 40 that is sqrt(400 + 16), about 20.40,
        ' and this value sets the top piece's height.
        LegLength = LINELENGTH(dpP0, dpP1)

        ' The centre-front line runs along x = Width/2 and reaches SeamAll past both the bottom
        ' and top of the upper panel; the entity it creates is then tagged as the mirror line.
        dpP0.X = udtAccess.Width / 2
        dpP0.Y = udtAccess.Height - 4 - udtSetting.SeamAll
        dpP1.X = udtAccess.Width / 2
        dpP1.Y = udtAccess.Height + udtSetting.SeamAll
        DrawCF(dpP0, dpP1)

        bReturnVal = gActiveCAD.Last(glEHandle0)
        If bReturnVal = True Then
            SetMirrorLineXData(glEHandle0)
        End If

        ' This bottom edge, the slant and the centre-front line together close the upper panel as
        ' a triangle.
        dpP0.X = 0
        dpP0.Y = udtAccess.Height - 4
        dpP1.X = udtAccess.Width / 2
        dpP1.Y = udtAccess.Height - 4
        AddLineBP(dpP0, dpP1)

        ' This is the only AddSeams call in the module that passes True, and it is made for the
        ' one piece with a mirror line.
        If udtSetting.SeamAll > 0 Then
            AddSeams(CLng(104), colUBack, True)
        End If

        dpP0.X = udtAccess.Width / 4
        dpP0.Y = udtAccess.Height - 3
        gsPieceName = "Garment Bag Upper Front and Back"
        DrawAccessoryText(dpP0, CLng(104))

        gActiveCAD.SetLayer(CLng(-1), CLng(101))
        gActiveCAD.SetColor(CLng(-1), colUCFront)

        ' The top piece is Depth wide and LegLength-2 tall; with Width 40 that is about 18.40.
        dpP0.X = udtAccess.Depth
        dpP0.Y = LegLength - 2
        dpP1.X = 0
        dpP1.Y = LegLength - 2
        AddLineBP(dpP0, dpP1)

        dpP0.X = 0
        dpP0.Y = LegLength - 2
        dpP1.X = 0
        dpP1.Y = 0
        AddLineBP(dpP0, dpP1)

        dpP0.X = udtAccess.Depth
        dpP0.Y = 0
        dpP1.X = udtAccess.Depth
        dpP1.Y = LegLength - 2
        AddLineBP(dpP0, dpP1)

        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = udtAccess.Depth
        dpP1.Y = 0
        AddLineBP(dpP0, dpP1)

        If udtSetting.SeamAll > 0 Then
            AddSeams(CLng(101), colUCFront, False)
        End If

        ' The label sits 1 unit in from the left edge and 2 units below the top edge at
        ' LegLength-2.
        dpP0.X = 1
        dpP0.Y = LegLength - 4
        gsPieceName = "Garment Bag Top"
        DrawAccessoryText(dpP0, CLng(101))

        gActiveCAD.SetLayer(CLng(-1), CLng(102))
        gActiveCAD.SetColor(CLng(-1), colUSFront)

        ' The side piece is Depth wide and Height-2 tall (Height-4 plus 2).
        dpP0.X = udtAccess.Depth
        dpP0.Y = udtAccess.Height - 4 + 2
        dpP1.X = 0
        dpP1.Y = udtAccess.Height - 4 + 2
        AddLineBP(dpP0, dpP1)

        dpP0.X = 0
        dpP0.Y = udtAccess.Height - 4 + 2
        dpP1.X = 0
        dpP1.Y = 0
        AddLineBP(dpP0, dpP1)

        dpP0.X = udtAccess.Depth
        dpP0.Y = 0
        dpP1.X = udtAccess.Depth
        dpP1.Y = udtAccess.Height - 4 + 2
        AddLineBP(dpP0, dpP1)

        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = udtAccess.Depth
        dpP1.Y = 0
        AddLineBP(dpP0, dpP1)

        If udtSetting.SeamAll > 0 Then
            AddSeams(CLng(102), colUSFront, False)
        End If

        ' The side label is positioned from the LegLength-based height, not from the side's own
        ' Height-2.
        dpP0.X = 1
        dpP0.Y = LegLength - 4
        gsPieceName = "Garment Bag Side"
        DrawAccessoryText(dpP0, CLng(102))

        ' The upper panel is given offset (0, 3), the top (0.75*Width, 0) and the side (1.1*Width,
        ' 0); layer 100 is not passed to SeparatePieces.
        dpP0.X = 0
        dpP0.Y = 3
        SeparatePieces(104, dpP0)

        dpP0.X = udtAccess.Width * 0.75
        dpP0.Y = 0
        SeparatePieces(101, dpP0)

        dpP0.X = udtAccess.Width * 1.1
        dpP0.Y = 0
        SeparatePieces(102, dpP0)

    End Sub

    ''' <summary>
    ''' Draws a body, a round bottom and a strap. R is Circum divided by pi, so R/2 is the radius of
    ''' a circle whose circumference equals Circum.
    ''' </summary>
    Friend Sub BottleCarrier()

        Dim R, Cr As Double

        gActiveCAD.SetLayer(CLng(-1), CLng(100))
        gActiveCAD.SetColor(CLng(-1), colUFront)

        ' Example: Circum 12 gives R of about 3.82 and R/2 of about 1.91, and 2 x pi x 1.91 is
        ' about 12.
        R = udtAccess.Circum / 3.14159265358979

        Cr = udtAccess.Circum

        ' The body spans Height along X and Circum along Y. Its left edge is tagged do-not-copy,
        ' and both of its ends get circle markings.
        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = 0
        dpP1.Y = Cr
        AddLineBP(dpP0, dpP1)

        bReturnVal = gActiveCAD.Last(glEHandle0)
        If bReturnVal = True Then
            SetDoNotCopyXData(glEHandle0)
        End If

        CircleMarking(dpP0)

        CircleMarking(dpP1)

        dpP0.X = 0
        dpP0.Y = Cr
        dpP1.X = udtAccess.Height
        dpP1.Y = Cr
        AddLineBP(dpP0, dpP1)

        dpP0.X = udtAccess.Height
        dpP0.Y = 0
        dpP1.X = 0
        dpP1.Y = 0
        AddLineBP(dpP0, dpP1)

        ' The body is extended by a 4-wide strip past x = Height. Its midline at Height+2 is drawn
        ' with DrawMarkings rather than as outline.
        dpP0.X = udtAccess.Height
        dpP0.Y = Cr
        dpP1.X = udtAccess.Height + 4
        dpP1.Y = Cr
        AddLineBP(dpP0, dpP1)

        dpP0.X = udtAccess.Height + 4
        dpP0.Y = Cr
        dpP1.X = udtAccess.Height + 4
        dpP1.Y = 0
        AddLineBP(dpP0, dpP1)

        dpP0.X = udtAccess.Height + 2
        dpP0.Y = Cr
        dpP1.X = udtAccess.Height + 2
        dpP1.Y = 0
        DrawMarkings(dpP0, dpP1)

        dpP0.X = udtAccess.Height + 4
        dpP0.Y = 0
        dpP1.X = udtAccess.Height
        dpP1.Y = 0
        AddLineBP(dpP0, dpP1)

        dpP0.X = 3
        dpP0.Y = 2
        gsPieceName = "Bottle Carrier"
        DrawAccessoryText(dpP0, CLng(100))

        dpP0.Y = dpP0.Y - 0.625
        DrawCopyrightText(dpP0, CLng(100))

        gActiveCAD.SetLayer(CLng(-1), CLng(104))
        gActiveCAD.SetColor(CLng(-1), colUBack)

        ' The bottom circle is placed left of the body at x = -R, and its two defining points are
        ' R/2 apart vertically.
        dpP0.X = -R
        dpP0.Y = 0
        dpP1.X = -R
        dpP1.Y = (R / 2)
        AddCircleBP(dpP0, dpP1)

        bReturnVal = gActiveCAD.Last(glEHandle0)
        If bReturnVal = True Then
            SetDoNotCopyXData(glEHandle0)
        End If

        CircleMarking(dpP1)

        ' The circle's seam allowance is drawn directly as a second circle whose second point is
        ' SeamAll farther out, then recoloured through glEHandle0, instead of going through
        ' AddSeams.
        If udtSetting.SeamAll > 0 Then
            dpP0.X = -R
            dpP0.Y = 0
            dpP1.X = -R
            dpP1.Y = (R / 2) + udtSetting.SeamAll
            AddCircleBP(dpP0, dpP1)

            bReturnVal = gActiveCAD.Last(glEHandle0)
            gActiveCAD.SetColor(glEHandle0, colSeams)
        End If

        dpP0.X = -(R + 1)
        dpP0.Y = 0
        gsPieceName = "Bottle Carrier Bottom"
        DrawAccessoryText(dpP0, CLng(104))

        gActiveCAD.SetLayer(CLng(-1), CLng(143))
        gActiveCAD.SetColor(CLng(-1), colStraps)

        ' The strap is a strip 2 units tall (y from -1 to -3) and Height+5 long, lying below the
        ' body; its left edge is tagged do-not-copy.
        dpP0.X = 0
        dpP0.Y = -1
        dpP1.X = 0
        dpP1.Y = -3
        AddLineBP(dpP0, dpP1)

        bReturnVal = gActiveCAD.Last(glEHandle0)
        If bReturnVal = True Then
            SetDoNotCopyXData(glEHandle0)
        End If

        dpP0.X = 0
        dpP0.Y = -1
        dpP1.X = udtAccess.Height + 5
        dpP1.Y = -1
        AddLineBP(dpP0, dpP1)

        dpP0.X = udtAccess.Height + 5
        dpP0.Y = -1
        dpP1.X = udtAccess.Height + 5
        dpP1.Y = -3
        AddLineBP(dpP0, dpP1)

        dpP0.X = udtAccess.Height + 5
        dpP0.Y = -3
        dpP1.X = 0
        dpP1.Y = -3
        AddLineBP(dpP0, dpP1)

        dpP0.X = udtAccess.Height / 2
        dpP0.Y = -1.5
        gsPieceName = "Strap"
        DrawAccessoryText(dpP0, CLng(143))

        ' Seams for the body and the strap are added only after all three pieces exist; layer 104
        ' is not passed to AddSeams.
        If udtSetting.SeamAll > 0 Then
            AddSeams(100, colUFront, False)
        End If

        If udtSetting.SeamAll > 0 Then
            AddSeams(143, colStraps, False)
        End If

        ' Only the strap layer is handed to SeparatePieces, with the point (0, -3).
        dpP0.X = 0
        dpP0.Y = -3
        SeparatePieces(CLng(143), dpP0)

    End Sub

    ''' <summary>
    ''' Draws a backing and three pockets, all Width wide. The backing is 2*Height tall, and the
    ''' pockets are 0.8, 0.6 and 0.4 of Height. For Height 10 that gives 20, 8, 6 and 4.
    ''' </summary>
    Friend Sub BedCaddy()

        gActiveCAD.SetLayer(CLng(-1), CLng(100))
        gActiveCAD.SetColor(CLng(-1), colUFront)

        dpP0.X = 0
        dpP0.Y = udtAccess.Height + udtAccess.Height
        dpP1.X = udtAccess.Width
        dpP1.Y = udtAccess.Height + udtAccess.Height
        AddLineBP(dpP0, dpP1)

        ' The line at y = Height splits the backing into two equal halves and is drawn as a
        ' marking, not as outline.
        dpP0.X = 0
        dpP0.Y = udtAccess.Height
        dpP1.X = udtAccess.Width
        dpP1.Y = udtAccess.Height
        DrawMarkings(dpP0, dpP1)

        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = 0
        dpP1.Y = udtAccess.Height + udtAccess.Height
        AddLineBP(dpP0, dpP1)

        dpP0.X = udtAccess.Width
        dpP0.Y = udtAccess.Height + udtAccess.Height
        dpP1.X = udtAccess.Width
        dpP1.Y = 0
        AddLineBP(dpP0, dpP1)

        dpP0.X = udtAccess.Width
        dpP0.Y = 0
        dpP1.X = 0
        dpP1.Y = 0
        AddLineBP(dpP0, dpP1)

        dpP0.X = udtAccess.Width / 2
        dpP0.Y = udtAccess.Height / 2
        gsPieceName = "Bed Caddy"
        DrawAccessoryText(dpP0, CLng(100))

        gActiveCAD.SetLayer(CLng(-1), CLng(101))
        gActiveCAD.SetColor(CLng(-1), colUCFront)

        ' Each pocket's top edge is drawn first so that it is the entity tagged do-not-copy; the
        ' other three edges are plain outline.
        dpP0.X = 0
        dpP0.Y = udtAccess.Height * 0.8
        dpP1.X = udtAccess.Width
        dpP1.Y = udtAccess.Height * 0.8
        AddLineBP(dpP0, dpP1)

        bReturnVal = gActiveCAD.Last(glEHandle0)
        If bReturnVal = True Then
            SetDoNotCopyXData(glEHandle0)
        End If

        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = 0
        dpP1.Y = udtAccess.Height * 0.8
        AddLineBP(dpP0, dpP1)

        dpP0.X = udtAccess.Width
        dpP0.Y = udtAccess.Height * 0.8
        dpP1.X = udtAccess.Width
        dpP1.Y = 0
        AddLineBP(dpP0, dpP1)

        dpP0.X = udtAccess.Width
        dpP0.Y = 0
        dpP1.X = 0
        dpP1.Y = 0
        AddLineBP(dpP0, dpP1)

        ' The labels of the 0.8 and 0.6 pockets are placed at Height/2, which lies inside both;
        ' the 0.4 pocket's label is placed at Height/4 instead.
        dpP0.X = udtAccess.Width / 2
        dpP0.Y = udtAccess.Height / 2
        gsPieceName = "Pocket"
        DrawAccessoryText(dpP0, CLng(101))

        gActiveCAD.SetLayer(CLng(-1), CLng(102))
        gActiveCAD.SetColor(CLng(-1), colUSFront)

        dpP0.X = 0
        dpP0.Y = udtAccess.Height * 0.6
        dpP1.X = udtAccess.Width
        dpP1.Y = udtAccess.Height * 0.6
        AddLineBP(dpP0, dpP1)

        bReturnVal = gActiveCAD.Last(glEHandle0)
        If bReturnVal = True Then
            SetDoNotCopyXData(glEHandle0)
        End If

        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = 0
        dpP1.Y = udtAccess.Height * 0.6
        AddLineBP(dpP0, dpP1)

        dpP0.X = udtAccess.Width
        dpP0.Y = udtAccess.Height * 0.6
        dpP1.X = udtAccess.Width
        dpP1.Y = 0
        AddLineBP(dpP0, dpP1)

        dpP0.X = udtAccess.Width
        dpP0.Y = 0
        dpP1.X = 0
        dpP1.Y = 0
        AddLineBP(dpP0, dpP1)

        dpP0.X = udtAccess.Width / 2
        dpP0.Y = udtAccess.Height / 2
        gsPieceName = "Pocket"
        DrawAccessoryText(dpP0, CLng(102))

        gActiveCAD.SetLayer(CLng(-1), CLng(104))
        gActiveCAD.SetColor(CLng(-1), colUBack)

        dpP0.X = 0
        dpP0.Y = udtAccess.Height * 0.4
        dpP1.X = udtAccess.Width
        dpP1.Y = udtAccess.Height * 0.4
        AddLineBP(dpP0, dpP1)

        bReturnVal = gActiveCAD.Last(glEHandle0)
        If bReturnVal = True Then
            SetDoNotCopyXData(glEHandle0)
        End If

        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = 0
        dpP1.Y = udtAccess.Height * 0.4
        AddLineBP(dpP0, dpP1)

        dpP0.X = udtAccess.Width
        dpP0.Y = udtAccess.Height * 0.4
        dpP1.X = udtAccess.Width
        dpP1.Y = 0
        AddLineBP(dpP0, dpP1)

        dpP0.X = udtAccess.Width
        dpP0.Y = 0
        dpP1.X = 0
        dpP1.Y = 0
        AddLineBP(dpP0, dpP1)

        dpP0.X = udtAccess.Width / 2
        dpP0.Y = udtAccess.Height / 4
        gsPieceName = "Pocket"
        DrawAccessoryText(dpP0, CLng(104))

        ' Seams are added to all four layers only after every outline has been drawn.
        If udtSetting.SeamAll > 0 Then
            AddSeams(100, colUFront, False)
        End If

        If udtSetting.SeamAll > 0 Then
            AddSeams(101, colUCFront, False)
        End If

        If udtSetting.SeamAll > 0 Then
            AddSeams(102, colUSFront, False)
        End If

        If udtSetting.SeamAll > 0 Then
            AddSeams(104, colUBack, False)
        End If

        ' The pockets are given offsets (1.5*Width, Height), (1.5*Width, 0) and (3*Width, 0) for
        ' layers 101, 102 and 104.
        dpP0.X = udtAccess.Width * 1.5
        dpP0.Y = udtAccess.Height
        SeparatePieces(CLng(101), dpP0)

        dpP0.X = udtAccess.Width * 1.5
        dpP0.Y = 0
        SeparatePieces(CLng(102), dpP0)

        dpP0.X = udtAccess.Width * 3
        dpP0.Y = 0
        SeparatePieces(CLng(104), dpP0)

    End Sub

    ''' <summary>
    ''' Draws a Width-by-Height backing and two pockets. The pocket on layer 104 is 0.33*Height
    ''' tall, and the one on 102 is 0.67*Height/3 - 0.5 tall. For Height 30 these are 9.9 and 6.2.
    ''' </summary>
    Friend Sub LockerCaddy()


        gActiveCAD.SetLayer(CLng(-1), CLng(100))
        gActiveCAD.SetColor(CLng(-1), colUFront)

        ' The backing's left edge is drawn first so that it is the entity tagged do-not-copy.
        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = 0
        dpP1.Y = udtAccess.Height
        AddLineBP(dpP0, dpP1)

        bReturnVal = gActiveCAD.Last(glEHandle0)
        If bReturnVal = True Then
            SetDoNotCopyXData(glEHandle0)
        End If

        dpP0.X = 0
        dpP0.Y = udtAccess.Height
        dpP1.X = udtAccess.Width
        dpP1.Y = udtAccess.Height
        AddLineBP(dpP0, dpP1)

        dpP0.X = udtAccess.Width
        dpP0.Y = udtAccess.Height
        dpP1.X = udtAccess.Width
        dpP1.Y = 0
        AddLineBP(dpP0, dpP1)

        dpP0.X = udtAccess.Width
        dpP0.Y = 0
        dpP1.X = 0
        dpP1.Y = 0
        AddLineBP(dpP0, dpP1)

        dpP0.X = udtAccess.Width / 3
        dpP0.Y = udtAccess.Height / 2
        gsPieceName = "Locker Caddy"
        DrawAccessoryText(dpP0, CLng(100))

        gActiveCAD.SetLayer(CLng(-1), CLng(104))
        gActiveCAD.SetColor(CLng(-1), colUBack)

        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = 0
        dpP1.Y = udtAccess.Height * 0.33
        AddLineBP(dpP0, dpP1)

        dpP0.X = 0
        dpP0.Y = udtAccess.Height * 0.33
        dpP1.X = udtAccess.Width
        dpP1.Y = udtAccess.Height * 0.33
        AddLineBP(dpP0, dpP1)

        dpP0.X = udtAccess.Width
        dpP0.Y = udtAccess.Height * 0.33
        dpP1.X = udtAccess.Width
        dpP1.Y = 0
        AddLineBP(dpP0, dpP1)

        dpP0.X = udtAccess.Width
        dpP0.Y = 0
        dpP1.X = 0
        dpP1.Y = 0
        AddLineBP(dpP0, dpP1)

        dpP0.X = udtAccess.Width / 3
        dpP0.Y = udtAccess.Height * 0.33 - 2
        gsPieceName = "Locker Caddy Pocket"
        DrawAccessoryText(dpP0, CLng(104))

        gActiveCAD.SetLayer(CLng(-1), CLng(102))
        gActiveCAD.SetColor(CLng(-1), colUSFront)

        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = 0
        dpP1.Y = (udtAccess.Height * 0.67 / 3) - 0.5
        AddLineBP(dpP0, dpP1)

        ' The smaller pocket's left edge is tagged with a copy count of 2.
        bReturnVal = gActiveCAD.Last(glEHandle0)
        If bReturnVal = True Then
            SetNumCopiesXData(glEHandle0, 2)
        End If

        dpP0.X = 0
        dpP0.Y = (udtAccess.Height * 0.67 / 3) - 0.5
        dpP1.X = udtAccess.Width
        dpP1.Y = (udtAccess.Height * 0.67 / 3) - 0.5
        AddLineBP(dpP0, dpP1)

        dpP0.X = udtAccess.Width
        dpP0.Y = (udtAccess.Height * 0.67 / 3) - 0.5
        dpP1.X = udtAccess.Width
        dpP1.Y = 0
        AddLineBP(dpP0, dpP1)

        dpP0.X = udtAccess.Width
        dpP0.Y = 0
        dpP1.X = 0
        dpP1.Y = 0
        AddLineBP(dpP0, dpP1)

        ' The label sits 2 below 0.67*Height/3, leaving out the 0.5 deduction that the outline
        ' uses; for Height 30 it is at 4.7 against a top edge at 6.2.
        dpP0.X = udtAccess.Width / 3
        dpP0.Y = udtAccess.Height * 0.67 / 3 - 2
        gsPieceName = "Locker Caddy Pocket"
        DrawAccessoryText(dpP0, CLng(102))

        ' Here SeparatePieces runs before AddSeams, the reverse of the other routines. The offset
        ' for layer 102 is 3 above the 104 pocket's height.
        dpP0.X = udtAccess.Width + 2
        dpP0.Y = 0
        SeparatePieces(104, dpP0)

        dpP0.X = udtAccess.Width + 2
        dpP0.Y = udtAccess.Height * 0.33 + 3
        SeparatePieces(102, dpP0)

        If udtSetting.SeamAll > 0 Then
            AddSeams(100, colUFront, False)
        End If

        If udtSetting.SeamAll > 0 Then
            AddSeams(104, colUBack, False)
        End If

        If udtSetting.SeamAll > 0 Then
            AddSeams(102, colUSFront, False)
        End If

    End Sub

    ''' <summary>
    ''' Draws an outer piece and a lining, each Width by Height on layers 100 and 104, plus a
    ''' drawstring strip on layer 101.
    ''' </summary>
    Friend Sub DrawstringBag()

        gActiveCAD.SetLayer(CLng(-1), CLng(100))
        gActiveCAD.SetColor(CLng(-1), colUFront)

        dpP0.X = 0
        dpP0.Y = udtAccess.Height
        dpP1.X = udtAccess.Width
        dpP1.Y = udtAccess.Height
        AddLineBP(dpP0, dpP1)

        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = 0
        dpP1.Y = udtAccess.Height
        AddLineBP(dpP0, dpP1)

        dpP0.X = udtAccess.Width
        dpP0.Y = udtAccess.Height
        dpP1.X = udtAccess.Width
        dpP1.Y = 0
        AddLineBP(dpP0, dpP1)

        dpP0.X = udtAccess.Width
        dpP0.Y = 0
        dpP1.X = 0
        dpP1.Y = 0
        AddLineBP(dpP0, dpP1)

        ' Circle markings on both side edges at 1 and 1.5 below the top, with marking lines across
        ' at the same heights, outline a band 0.5 wide. Only dpP1 is set for these calls.
        dpP1.X = 0
        dpP1.Y = udtAccess.Height - 1
        CircleMarking(dpP1)

        dpP1.X = 0
        dpP1.Y = udtAccess.Height - 1.5
        CircleMarking(dpP1)

        dpP1.X = udtAccess.Width
        dpP1.Y = udtAccess.Height - 1
        CircleMarking(dpP1)

        dpP1.X = udtAccess.Width
        dpP1.Y = udtAccess.Height - 1.5
        CircleMarking(dpP1)

        dpP0.X = 0
        dpP0.Y = udtAccess.Height - 1
        dpP1.X = udtAccess.Width
        dpP1.Y = udtAccess.Height - 1
        DrawMarkings(dpP0, dpP1)

        dpP0.X = 0
        dpP0.Y = udtAccess.Height - 1.5
        dpP1.X = udtAccess.Width
        dpP1.Y = udtAccess.Height - 1.5
        DrawMarkings(dpP0, dpP1)

        dpP0.X = udtAccess.Width / 2
        dpP0.Y = udtAccess.Height / 2
        gsPieceName = "Drawstring Bag"
        DrawAccessoryText(dpP0, CLng(100))

        dpP0.Y = dpP0.Y - 0.625
        DrawCopyrightText(dpP0, CLng(100))

        gActiveCAD.SetLayer(CLng(-1), CLng(104))
        gActiveCAD.SetColor(CLng(-1), colUBack)

        dpP0.X = 0
        dpP0.Y = udtAccess.Height
        dpP1.X = udtAccess.Width
        dpP1.Y = udtAccess.Height
        AddLineBP(dpP0, dpP1)

        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = 0
        dpP1.Y = udtAccess.Height
        AddLineBP(dpP0, dpP1)

        dpP0.X = udtAccess.Width
        dpP0.Y = udtAccess.Height
        dpP1.X = udtAccess.Width
        dpP1.Y = 0
        AddLineBP(dpP0, dpP1)

        dpP0.X = udtAccess.Width
        dpP0.Y = 0
        dpP1.X = 0
        dpP1.Y = 0
        AddLineBP(dpP0, dpP1)

        dpP0.X = udtAccess.Width / 2
        dpP0.Y = udtAccess.Height / 2
        gsPieceName = "Drawstring Bag Lining"
        DrawAccessoryText(dpP0, CLng(104))

        gActiveCAD.SetLayer(CLng(-1), CLng(101))
        gActiveCAD.SetColor(CLng(-1), colUCFront)

        ' The drawstring strip is 0.75 tall and twice Width long; for Width 12 it is 24 long.
        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = 0
        dpP1.Y = 0.75
        AddLineBP(dpP0, dpP1)

        dpP0.X = 0
        dpP0.Y = 0.75
        dpP1.X = udtAccess.Width * 2
        dpP1.Y = 0.75
        AddLineBP(dpP0, dpP1)

        dpP0.X = udtAccess.Width * 2
        dpP0.Y = 0.75
        dpP1.X = udtAccess.Width * 2
        dpP1.Y = 0
        AddLineBP(dpP0, dpP1)

        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = udtAccess.Width * 2
        dpP1.Y = 0
        AddLineBP(dpP0, dpP1)

        dpP0.X = udtAccess.Width
        dpP0.Y = 0.5
        gsPieceName = "Drawstring"
        DrawAccessoryText(dpP0, CLng(101))

        ' Seams are added to all three layers only after every outline has been drawn.
        If udtSetting.SeamAll > 0 Then
            AddSeams(100, colUFront, False)
        End If

        If udtSetting.SeamAll > 0 Then
            AddSeams(104, colUBack, False)
        End If

        If udtSetting.SeamAll > 0 Then
            AddSeams(101, colUCFront, False)
        End If

        ' The drawstring is given offset (0, -3), and the lining (Width+4, 0).
        dpP0.X = 0
        dpP0.Y = -3
        SeparatePieces(CLng(101), dpP0)

        dpP0.X = udtAccess.Width + 4
        dpP0.Y = 0
        SeparatePieces(CLng(104), dpP0)

    End Sub

End Module
