' modAccessories routines of modAccessories.vb that 004 also compile (linked).
Option Strict Off
Option Explicit On
Imports CADEngineCameo

Partial Module modAccessories

    ''' <summary>
    ''' Drafts a garment bag from udtAccess.Width, Height and Depth as four pieces, each on its own
    ''' layer: the lower front and back (100), the upper front and back (104), the top (101) and the
    ''' side (102). The shared dpP0, dpP1, glEHandle0 and LegLength are overwritten piece by piece,
    ''' so each block sets both points before drawing its line. With Width 40 and Height 50, the
    ''' lower piece is 20 wide and 46 tall.
    ''' </summary>
    Friend Sub GarmentBag()


        ' The lower piece is a rectangle half the bag's width across and four less than its height
        ' tall. Its edges are drawn top, left, right, then bottom.
        gActiveCAD.SetLayer(-1, 100)
        gActiveCAD.SetColor(-1, modLayerConstants.colUFront)

        dpP0.X = udtAccess.Width / 2
        dpP0.Y = udtAccess.Height - 4
        dpP1.X = 0
        dpP1.Y = udtAccess.Height - 4
        Call AddLineBP(dpP0, dpP1) '153
        ' The copy count is set on the line just added only when Last returns True. This piece
        ' gets 3; the upper piece's slope gets 1.
        bReturnVal = gActiveCAD.Last(glEHandle0)
        If bReturnVal = True Then Call SetNumCopiesXData(glEHandle0, 3)
        ' LegLength holds this top edge's length, Width / 2, only until the upper piece's slope
        ' replaces it. Nothing reads it in between.
        LegLength = LINELENGTH(dpP0, dpP1)

        dpP0.X = 0
        dpP0.Y = udtAccess.Height - 4
        dpP1.X = 0
        dpP1.Y = 0
        Call AddLineBP(dpP0, dpP1) '154

        dpP0.X = udtAccess.Width / 2
        dpP0.Y = 0
        dpP1.X = udtAccess.Width / 2
        dpP1.Y = udtAccess.Height - 4
        Call AddLineBP(dpP0, dpP1) '155

        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = udtAccess.Width / 2
        dpP1.Y = 0
        Call AddLineBP(dpP0, dpP1) '156

        ' Seams are added only for a positive allowance. Zero or a negative value leaves the bare
        ' outline.
        If udtSetting.SeamAll > 0 Then
            AddSeams(100, modLayerConstants.colUFront, False)
        End If

        dpP0.X = udtAccess.Width / 4
        dpP0.Y = udtAccess.Height / 2
        gsPieceName = "Garment Bag Lower Front and Back"
        Call DrawStyleText(dpP0, 100)

        gActiveCAD.SetLayer(-1, 104)
        gActiveCAD.SetColor(-1, modLayerConstants.colUBack)

        ' The upper piece is a triangle four tall. Its slope runs from the centre at full height
        ' down to the left corner at Height - 4, and it is closed by the centre line and by a base
        ' along Height - 4.
        dpP0.X = udtAccess.Width / 2
        dpP0.Y = udtAccess.Height
        dpP1.X = 0
        dpP1.Y = udtAccess.Height - 4
        Call AddLineBP(dpP0, dpP1) '157
        bReturnVal = gActiveCAD.Last(glEHandle0)
        If bReturnVal = True Then Call SetNumCopiesXData(glEHandle0, 1)
        ' The top piece takes its length from this slope. With Width 40, sqrt(20^2 + 4^2) is about
        ' 20.40, so the top is about 18.40 long.
        LegLength = LINELENGTH(dpP0, dpP1)

        ' The centre line reaches one seam allowance past the triangle at each end, from Height -
        ' 4 - SeamAll to Height + SeamAll. It is then marked as the piece's mirror line.
        dpP0.X = udtAccess.Width / 2
        dpP0.Y = udtAccess.Height - 4 - udtSetting.SeamAll
        dpP1.X = udtAccess.Width / 2
        dpP1.Y = udtAccess.Height + udtSetting.SeamAll
        Call DrawCF(dpP0, dpP1) '158'
        bReturnVal = gActiveCAD.Last(glEHandle0)
        If bReturnVal = True Then Call SetMirrorLineXData(glEHandle0)

        dpP0.X = 0 'P4
        dpP0.Y = udtAccess.Height - 4
        dpP1.X = udtAccess.Width / 2
        dpP1.Y = udtAccess.Height - 4
        Call AddLineBP(dpP0, dpP1) '159

        ' Only this piece passes True to AddSeams; it is also the only piece drawn with a centre
        ' line.
        If udtSetting.SeamAll > 0 Then
            AddSeams(104, modLayerConstants.colUBack, True)
        End If

        dpP0.X = udtAccess.Width / 4
        dpP0.Y = udtAccess.Height - 3
        gsPieceName = "Garment Bag Upper Front and Back"
        Call DrawText(dpP0, 104)

        gActiveCAD.SetLayer(-1, 101)
        gActiveCAD.SetColor(-1, modLayerConstants.colUCFront)

        ' The top is a rectangle Depth wide and LegLength - 2 tall, so its size follows the upper
        ' piece's slope rather than the bag's height.
        dpP0.X = udtAccess.Depth
        dpP0.Y = LegLength - 2
        dpP1.X = 0
        dpP1.Y = LegLength - 2
        Call AddLineBP(dpP0, dpP1) '160

        dpP0.X = 0
        dpP0.Y = LegLength - 2
        dpP1.X = 0
        dpP1.Y = 0
        Call AddLineBP(dpP0, dpP1) '161

        dpP0.X = udtAccess.Depth
        dpP0.Y = 0
        dpP1.X = udtAccess.Depth
        dpP1.Y = LegLength - 2
        Call AddLineBP(dpP0, dpP1) '162

        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = udtAccess.Depth
        dpP1.Y = 0
        Call AddLineBP(dpP0, dpP1) '163

        If udtSetting.SeamAll > 0 Then
            AddSeams(101, modLayerConstants.colUCFront, False)
        End If

        dpP0.X = 1
        dpP0.Y = LegLength - 4
        gsPieceName = "Garment Bag Top"
        Call DrawText(dpP0, 101)

        'SIDES
        gActiveCAD.SetLayer(-1, 102)
        gActiveCAD.SetColor(-1, modLayerConstants.colUSFront)

        ' The side is Depth wide and Height - 2 tall, two more than the lower piece's Height - 4.
        dpP0.X = udtAccess.Depth
        dpP0.Y = udtAccess.Height - 4 + 2
        dpP1.X = 0
        dpP1.Y = udtAccess.Height - 4 + 2
        Call AddLineBP(dpP0, dpP1) '164

        dpP0.X = 0
        dpP0.Y = udtAccess.Height - 4 + 2
        dpP1.X = 0
        dpP1.Y = 0
        Call AddLineBP(dpP0, dpP1) '165

        dpP0.X = udtAccess.Depth
        dpP0.Y = 0
        dpP1.X = udtAccess.Depth
        dpP1.Y = udtAccess.Height - 4 + 2
        Call AddLineBP(dpP0, dpP1) '166

        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = udtAccess.Depth
        dpP1.Y = 0
        Call AddLineBP(dpP0, dpP1) '167

        If udtSetting.SeamAll > 0 Then
            AddSeams(102, modLayerConstants.colUSFront, False)
        End If

        ' The side's label goes at (1, LegLength - 4), the same point as the top's label.
        dpP0.X = 1
        dpP0.Y = LegLength - 4
        gsPieceName = "Garment Bag Side"
        Call DrawText(dpP0, 102)

        ' The lower piece stays where it was drawn. The other three layers go to SeparatePieces,
        ' each with its own point: (0, 3) for the upper piece, (Width * 0.75, 0) for the top and
        ' (Width * 1.1, 0) for the side.
        dpP0.X = 0
        dpP0.Y = 3
        Call SeparatePieces(104, dpP0)


        dpP0.X = udtAccess.Width * 0.75
        dpP0.Y = 0
        Call SeparatePieces(101, dpP0)

        dpP0.X = udtAccess.Width * 1.1
        dpP0.Y = 0
        Call SeparatePieces(102, dpP0)

    End Sub

    ''' <summary>
    ''' Drafts a bottle carrier from udtAccess.Circum and Height: a front panel on layer 100, a
    ''' round bottom on layer 104 and a strap on layer 143.
    ''' </summary>
    Friend Sub BottleCarrier()

        'Front Panel

        Dim Radius As Double, Length As Double
        gActiveCAD.SetLayer(-1, 100)
        gActiveCAD.SetColor(-1, modLayerConstants.colUFront)

        ' Radius is Circum / pi, the bottle's diameter. The bottom circle is drawn with its second
        ' point Radius / 2 from the centre, so its circumference comes back to Circum. With Circum
        ' 12, Radius is about 3.82 and the circle's radius about 1.91.
        Radius = udtAccess.Circum / 3.14159265358979
        Length = udtAccess.Circum
        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = 0
        dpP1.Y = Length
        Call AddLineBP(dpP0, dpP1) '710
        bReturnVal = gActiveCAD.Last(glEHandle0)
        If bReturnVal = True Then Call SetDoNotCopyXData(glEHandle0)

        ' The panel's left edge is Circum long, so the panel wraps once around the bottle. Both
        ' ends of this edge get a circle marking, and the edge itself was marked with
        ' SetDoNotCopyXData.
        Call CircleMarking(dpP0)
        Call CircleMarking(dpP1)

        dpP0.X = 0
        dpP0.Y = Length
        dpP1.X = udtAccess.Height
        dpP1.Y = Length
        Call AddLineBP(dpP0, dpP1) '711

        dpP0.X = udtAccess.Height
        dpP0.Y = 0
        dpP1.X = 0
        dpP1.Y = 0
        Call AddLineBP(dpP0, dpP1) '712
        '713
        dpP0.X = udtAccess.Height
        ' Past the panel's Height, a band 4 wide runs the panel's full length, with a marking line
        ' down its middle at Height + 2.
        dpP0.Y = Length
        dpP1.X = udtAccess.Height + 4
        dpP1.Y = Length
        Call AddLineBP(dpP0, dpP1)


        dpP0.X = udtAccess.Height + 4
        dpP0.Y = Length
        dpP1.X = udtAccess.Height + 4
        dpP1.Y = 0
        Call AddLineBP(dpP0, dpP1)

        dpP0.X = udtAccess.Height + 2
        dpP0.Y = Length
        dpP1.X = udtAccess.Height + 2
        dpP1.Y = 0
        Call DrawMarkings(dpP0, dpP1)

        dpP0.X = udtAccess.Height + 4
        dpP0.Y = 0
        dpP1.X = udtAccess.Height
        dpP1.Y = 0
        Call AddLineBP(dpP0, dpP1) '714


        dpP0.X = 3
        dpP0.Y = 2
        gsPieceName = "Bottle Carrier"
        Call DrawStyleText(dpP0, 100)

        'Carrier Bottom
        gActiveCAD.SetLayer(-1, 104)
        gActiveCAD.SetColor(-1, modLayerConstants.colUBack)


        ' Centring the bottom at -Radius places it left of the panel. Its right rim reaches
        ' -Radius / 2, which stays below zero for any positive Circum.
        dpP0.X = -Radius
        dpP0.Y = 0
        dpP1.X = -Radius
        dpP1.Y = Radius / 2
        Call AddCircleBP(dpP0, dpP1) '715
        bReturnVal = gActiveCAD.Last(glEHandle0)
        If bReturnVal = True Then Call SetDoNotCopyXData(glEHandle0)

        Call CircleMarking(dpP1)

        ' The bottom's seam allowance is not made by AddSeams. It is a second circle SeamAll
        ' larger, recoloured as a seam.
        If udtSetting.SeamAll > 0 Then
            dpP0.X = -Radius
            dpP0.Y = 0
            dpP1.X = -Radius
            dpP1.Y = Radius / 2 + udtSetting.SeamAll
            Call AddCircleBP(dpP0, dpP1)
            bReturnVal = gActiveCAD.Last(glEHandle0)
            gActiveCAD.SetColor(glEHandle0, modLayerConstants.colSeams)
        End If

        dpP0.X = -(Radius + 1)
        dpP0.Y = 0
        gsPieceName = "Bottle Carrier Bottom"

        Call DrawText(dpP0, 104)

        'Straps
        gActiveCAD.SetLayer(-1, 143)
        gActiveCAD.SetColor(-1, modLayerConstants.colStraps)

        'LEFT
        dpP0.X = 0
        ' The strap is a rectangle 2 tall, from y -1 to -3, and Height + 5 long. It sits below the
        ' panel's bottom edge at y 0.
        dpP0.Y = -1
        dpP1.X = 0
        dpP1.Y = -3
        Call AddLineBP(dpP0, dpP1) '7000L
        bReturnVal = gActiveCAD.Last(glEHandle0)
        If bReturnVal = True Then Call SetDoNotCopyXData(glEHandle0)

        dpP0.X = 0
        dpP0.Y = -1
        dpP1.X = udtAccess.Height + 5
        dpP1.Y = -1
        Call AddLineBP(dpP0, dpP1) '7001

        dpP0.X = udtAccess.Height + 5
        dpP0.Y = -1
        dpP1.X = udtAccess.Height + 5
        dpP1.Y = -3
        Call AddLineBP(dpP0, dpP1) '7002

        dpP0.X = udtAccess.Height + 5
        dpP0.Y = -3
        dpP1.X = 0
        dpP1.Y = -3
        Call AddLineBP(dpP0, dpP1) '7003

        dpP0.X = udtAccess.Height / 2
        dpP0.Y = -1.5
        gsPieceName = "Strap"

        Call DrawText(dpP0, 143)

        ' Seams for the panel and the strap are added only after every piece is drawn. The bottom
        ' already has its seam circle.
        If udtSetting.SeamAll > 0 Then AddSeams(100, modLayerConstants.colUFront, False)
        If udtSetting.SeamAll > 0 Then AddSeams(143, modLayerConstants.colStraps, False)

        ' Only the strap goes to SeparatePieces, with its lower left corner (0, -3). The panel and
        ' the bottom stay where they were drawn.
        dpP0.X = 0
        dpP0.Y = -3
        Call SeparatePieces(143, dpP0)

    End Sub

    ''' <summary>
    ''' Drafts a locker caddy from udtAccess.Width and Height: a back Width by Height on layer 100,
    ''' a tall pocket Height * 0.33 high on layer 104, and a small pocket on layer 102 with a copy
    ''' count of 2.
    ''' </summary>
    Friend Sub LockerCaddy()


        gActiveCAD.SetLayer(-1, 100)
        gActiveCAD.SetColor(-1, modLayerConstants.colUFront)

        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = 0
        dpP1.Y = udtAccess.Height
        Call AddLineBP(dpP0, dpP1) '411

        dpP0.X = 0
        dpP0.Y = udtAccess.Height
        dpP1.X = udtAccess.Width
        dpP1.Y = udtAccess.Height
        Call AddLineBP(dpP0, dpP1) '412

        dpP0.X = udtAccess.Width
        dpP0.Y = udtAccess.Height
        dpP1.X = udtAccess.Width
        dpP1.Y = 0
        Call AddLineBP(dpP0, dpP1) '413

        dpP0.X = udtAccess.Width
        dpP0.Y = 0
        dpP1.X = 0
        dpP1.Y = 0
        Call AddLineBP(dpP0, dpP1) '414

        dpP0.X = udtAccess.Width / 3
        dpP0.Y = udtAccess.Height / 2
        gsPieceName = "Locker Caddy"

        Call DrawStyleText(dpP0, 100)

        gActiveCAD.SetLayer(-1, 104)
        gActiveCAD.SetColor(-1, modLayerConstants.colUBack)

        ' The tall pocket's first edge gets SetDoNotCopyXData, the same marking the bottle carrier
        ' gives its first edges.
        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = 0
        dpP1.Y = udtAccess.Height * 0.33
        Call AddLineBP(dpP0, dpP1) '419
        bReturnVal = gActiveCAD.Last(glEHandle0)
        If bReturnVal = True Then Call SetDoNotCopyXData(glEHandle0)

        dpP0.X = 0
        dpP0.Y = udtAccess.Height * 0.33
        dpP1.X = udtAccess.Width
        dpP1.Y = udtAccess.Height * 0.33
        Call AddLineBP(dpP0, dpP1) '420

        dpP0.X = udtAccess.Width
        dpP0.Y = udtAccess.Height * 0.33
        dpP1.X = udtAccess.Width
        dpP1.Y = 0
        Call AddLineBP(dpP0, dpP1) '421

        dpP0.X = udtAccess.Width
        dpP0.Y = 0
        dpP1.X = 0
        dpP1.Y = 0
        Call AddLineBP(dpP0, dpP1) '422

        dpP0.X = udtAccess.Width / 3
        dpP0.Y = udtAccess.Height * 0.33 - 2
        gsPieceName = "Locker Caddy Pocket"
        Call DrawText(dpP0, 104)

        gActiveCAD.SetLayer(-1, 102)
        gActiveCAD.SetColor(-1, modLayerConstants.colUSFront)

        ' The small pocket is Height * 0.67 / 3 - 1 / 2 tall; the / operator makes 1 / 2 equal
        ' 0.5, not an integer 0. With Height 30, that is 6.7 - 0.5 = 6.2.
        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = 0
        dpP1.Y = udtAccess.Height * 0.67 / 3 - 1 / 2
        Call AddLineBP(dpP0, dpP1) '415
        bReturnVal = gActiveCAD.Last(glEHandle0)
        If bReturnVal = True Then Call SetNumCopiesXData(glEHandle0, 2)

        dpP0.X = 0
        dpP0.Y = udtAccess.Height * 0.67 / 3 - 1 / 2
        dpP1.X = udtAccess.Width
        dpP1.Y = udtAccess.Height * 0.67 / 3 - 1 / 2
        Call AddLineBP(dpP0, dpP1) '416

        dpP0.X = udtAccess.Width 'P4
        dpP0.Y = udtAccess.Height * 0.67 / 3 - 1 / 2
        dpP1.X = udtAccess.Width 'P3
        dpP1.Y = 0
        Call AddLineBP(dpP0, dpP1) '417

        dpP0.X = udtAccess.Width 'P3
        dpP0.Y = 0
        dpP1.X = 0
        dpP1.Y = 0
        Call AddLineBP(dpP0, dpP1) '418

        dpP0.X = udtAccess.Width / 3
        dpP0.Y = udtAccess.Height * 0.67 / 3 - 2
        gsPieceName = "Locker Caddy Pocket"
        Call DrawText(dpP0, 102)

        ' Both pockets are placed right of the back with a gap of 2. The small pocket starts 3
        ' above the tall pocket's top, Height * 0.33.
        dpP0.X = udtAccess.Width + 2
        dpP0.Y = 0
        Call SeparatePieces(104, dpP0)

        dpP0.X = udtAccess.Width + 2
        dpP0.Y = udtAccess.Height * 0.33 + 3
        Call SeparatePieces(102, dpP0)

        ' Seams come last here, after SeparatePieces, for all three layers. The garment bag
        ' instead adds each piece's seams right after drawing it.
        If udtSetting.SeamAll > 0 Then AddSeams(100, modLayerConstants.colUFront, False)
        If udtSetting.SeamAll > 0 Then AddSeams(104, modLayerConstants.colUBack, False)
        If udtSetting.SeamAll > 0 Then AddSeams(102, modLayerConstants.colUSFront, False)

    End Sub

End Module
