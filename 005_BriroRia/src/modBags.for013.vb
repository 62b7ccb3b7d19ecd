' modBags routines of modBags.vb that 013 also compile (linked).
Option Strict Off
Option Explicit On

Partial Module modBags

''' <summary>
''' Every piece starts at the origin on its own layer and color, so the pieces overlap while they
''' are drawn. Seams are added per layer when SeamAll is positive. Only after that is each layer
''' except the front's handed to SeparatePieces with an offset point.
''' </summary>
Friend Sub DiaperBag()
    ' Front
    gActiveCAD.SetLayer(-1, 100)
    gActiveCAD.SetColor(-1, colUFront)
    dpP0.X = 0 : dpP0.Y = 0 : dpP1.X = udtAccess.Width : dpP1.Y = 0
    AddLineBP(dpP0, dpP1)
    ' Last is checked right after the bottom edge is added. The copy-count XData of 3 is set only
    ' when Last returns True, and only on this first edge of the piece.
    bReturnVal = gActiveCAD.Last(glEHandle0)
    If bReturnVal = True Then
        SetNumCopiesXData(glEHandle0, 3)
    End If
    dpP0.X = 0 : dpP0.Y = 0 : dpP1.X = 0 : dpP1.Y = udtAccess.Height
    AddLineBP(dpP0, dpP1)
    dpP0.X = 0 : dpP0.Y = udtAccess.Height : dpP1.X = udtAccess.Width : dpP1.Y = udtAccess.Height
    AddLineBP(dpP0, dpP1)
    dpP0.X = udtAccess.Width : dpP0.Y = udtAccess.Height : dpP1.X = udtAccess.Width : dpP1.Y = 0
    AddLineBP(dpP0, dpP1)

    ' Back
    gActiveCAD.SetLayer(-1, 104)
    gActiveCAD.SetColor(-1, colUBack)
    ' This rectangle on layer 104 is Depth wide rather than Width, and it is labelled as the bag
    ' side further down.
    dpP0.X = 0 : dpP0.Y = 0 : dpP1.X = udtAccess.Depth : dpP1.Y = 0
    AddLineBP(dpP0, dpP1)
    bReturnVal = gActiveCAD.Last(glEHandle0)
    If bReturnVal = True Then
        SetNumCopiesXData(glEHandle0, 3)
    End If
    dpP0.X = 0 : dpP0.Y = 0 : dpP1.X = 0 : dpP1.Y = udtAccess.Height
    AddLineBP(dpP0, dpP1)
    dpP0.X = 0 : dpP0.Y = udtAccess.Height : dpP1.X = udtAccess.Depth : dpP1.Y = udtAccess.Height
    AddLineBP(dpP0, dpP1)
    dpP0.X = udtAccess.Depth : dpP0.Y = udtAccess.Height : dpP1.X = udtAccess.Depth : dpP1.Y = 0
    AddLineBP(dpP0, dpP1)

    ' Bottom
    gActiveCAD.SetLayer(-1, 102)
    gActiveCAD.SetColor(-1, colUSFront)
    ' The bottom is Width by Depth, so its edges equal the front's width and the side's width.
    dpP0.X = 0 : dpP0.Y = 0 : dpP1.X = udtAccess.Width : dpP1.Y = 0
    AddLineBP(dpP0, dpP1)
    dpP0.X = 0 : dpP0.Y = 0 : dpP1.X = 0 : dpP1.Y = udtAccess.Depth
    AddLineBP(dpP0, dpP1)
    dpP0.X = 0 : dpP0.Y = udtAccess.Depth : dpP1.X = udtAccess.Width : dpP1.Y = udtAccess.Depth
    AddLineBP(dpP0, dpP1)
    dpP0.X = udtAccess.Width : dpP0.Y = udtAccess.Depth : dpP1.X = udtAccess.Width : dpP1.Y = 0
    AddLineBP(dpP0, dpP1)

    ' Pockets
    gActiveCAD.SetLayer(-1, 108)
    gActiveCAD.SetColor(-1, colLFront)
    ' The pocket piece is one and a half depths wide: Depth 4 gives a 6 by Height rectangle.
    dpP0.X = 0 : dpP0.Y = 0 : dpP1.X = udtAccess.Depth * 1.5 : dpP1.Y = 0
    AddLineBP(dpP0, dpP1)
    dpP0.X = 0 : dpP0.Y = 0 : dpP1.X = 0 : dpP1.Y = udtAccess.Height
    AddLineBP(dpP0, dpP1)
    dpP0.X = 0 : dpP0.Y = udtAccess.Height : dpP1.X = udtAccess.Depth * 1.5 : dpP1.Y = udtAccess.Height
    AddLineBP(dpP0, dpP1)
    dpP0.X = udtAccess.Depth * 1.5 : dpP0.Y = udtAccess.Height : dpP1.X = udtAccess.Depth * 1.5 : dpP1.Y = 0
    AddLineBP(dpP0, dpP1)

    ' Straps
    gActiveCAD.SetLayer(-1, 143)
    gActiveCAD.SetColor(-1, colStraps)
    ' Only half the strap is drawn, 20 long and 2 wide. Its edge at x = 20 is a fold line tagged
    ' as a mirror line.
    dpP0.X = 0 : dpP0.Y = 0 : dpP1.X = 0 : dpP1.Y = 2
    AddLineBP(dpP0, dpP1)
    dpP0.X = 0 : dpP0.Y = 2 : dpP1.X = 20 : dpP1.Y = 2
    AddLineBP(dpP0, dpP1)
    ' The fold line overshoots both long edges by SeamAll so it crosses the seam allowance.
    ' SeamAll 0.625 runs it from y −0.625 to 2.625.
    dpP0.X = 20 : dpP0.Y = 2 + udtSetting.SeamAll : dpP1.X = 20 : dpP1.Y = -udtSetting.SeamAll
    DrawCF(dpP0, dpP1)
    bReturnVal = gActiveCAD.Last(glEHandle0)
    If bReturnVal = True Then
        SetMirrorLineXData(glEHandle0)
    End If
    dpP0.X = 20 : dpP0.Y = 0 : dpP1.X = 0 : dpP1.Y = 0
    AddLineBP(dpP0, dpP1)
    ' The strap label goes through AddTextBP, unlike the DrawText calls below.
    dpP0.X = 6 : dpP0.Y = 0.5 : gsPieceName = "Strap On Fold" : AddTextBP(dpP0, gsPieceName)

    ' A SeamAll of zero or less skips every seam. Each layer gets its own call with the color it
    ' was drawn in.
    If udtSetting.SeamAll > 0 Then AddSeams(100, colUFront, False)
    If udtSetting.SeamAll > 0 Then AddSeams(102, colUSFront, False)
    If udtSetting.SeamAll > 0 Then AddSeams(108, colLFront, False)
    If udtSetting.SeamAll > 0 Then AddSeams(104, colUBack, False)
    If udtSetting.SeamAll > 0 Then AddSeams(143, colStraps, False)

    ' gsPieceName is set just before each DrawText call, which is not passed the name.
    dpP0.X = udtAccess.Width / 2 : dpP0.Y = udtAccess.Height / 2 : gsPieceName = "Bag Front/Back" : DrawText(dpP0, 100)
    dpP0.X = udtAccess.Width / 6 : dpP0.Y = udtAccess.Height / 2 : gsPieceName = "Bag Side" : DrawText(dpP0, 104)
    dpP0.X = udtAccess.Width / 2 : dpP0.Y = udtAccess.Depth / 2 : gsPieceName = "Bag Bottom" : DrawText(dpP0, 102)
    dpP0.X = udtAccess.Width / 4 : dpP0.Y = udtAccess.Height / 2 : gsPieceName = "Bag Side Pockets" : DrawText(dpP0, 108)

    ' With Width 12, the side layer gets the point (15, 0), three units past the front's right
    ' edge. The bottom and the pockets both get x = 2·Width, at heights 3 and −7.
    dpP0.X = udtAccess.Width + 3 : dpP0.Y = 0 : SeparatePieces(104, dpP0)
    dpP0.X = udtAccess.Width * 2 : dpP0.Y = 3 : SeparatePieces(102, dpP0)
    dpP0.X = udtAccess.Width * 2 : dpP0.Y = -7 : SeparatePieces(108, dpP0)
    dpP0.X = 0 : dpP0.Y = -5 : SeparatePieces(143, dpP0)
End Sub

''' <summary>
''' The side piece marks its bottom corners with circles and its top corners with rectangles. The
''' panel below carries the same kinds of marks.
''' </summary>
Friend Sub ToteBag()
    gActiveCAD.SetLayer(-1, 100)
    gActiveCAD.SetColor(-1, colUFront)

    ' Each edge's marks use both of its end points: a circle at (0, 0) and a rectangle at (0,
    ' Height). The right edge repeats this with its points in reverse order.
    dpP0.X = 0 : dpP0.Y = 0 : dpP1.X = 0 : dpP1.Y = udtAccess.Height
    AddLineBP(dpP0, dpP1)
    CircleMarking(dpP0)
    RectangleMarking(dpP1)
    dpP0.X = 0 : dpP0.Y = udtAccess.Height : dpP1.X = udtAccess.Width : dpP1.Y = udtAccess.Height
    AddLineBP(dpP0, dpP1)

    dpP0.X = udtAccess.Width : dpP0.Y = udtAccess.Height : dpP1.X = udtAccess.Width : dpP1.Y = 0
    AddLineBP(dpP0, dpP1)
    CircleMarking(dpP1)
    RectangleMarking(dpP0)
    dpP0.X = udtAccess.Width : dpP0.Y = 0 : dpP1.X = 0 : dpP1.Y = 0
    AddLineBP(dpP0, dpP1)

    dpP0.X = udtAccess.Width / 2 : dpP0.Y = udtAccess.Height / 2 : gsPieceName = "Tote Bag Side" : DrawText(dpP0, 100)

    gActiveCAD.SetLayer(-1, 104)
    gActiveCAD.SetColor(-1, colUBack)
    dpP0.X = 0 : dpP0.Y = 0 : dpP1.X = 0 : dpP1.Y = udtAccess.Depth
    AddLineBP(dpP0, dpP1)
    RectangleMarking(dpP0)
    RectangleMarking(dpP1)

    ' The panel is Height·2 + Width long and Depth tall. Height 14 and Width 12 give a length of
    ' 40.
    dpP0.X = 0 : dpP0.Y = udtAccess.Depth : dpP1.X = udtAccess.Height * 2 + udtAccess.Width : dpP1.Y = udtAccess.Depth
    AddLineBP(dpP0, dpP1)

    dpP0.X = udtAccess.Height * 2 + udtAccess.Width : dpP0.Y = udtAccess.Depth : dpP1.X = udtAccess.Height * 2 + udtAccess.Width : dpP1.Y = 0
    AddLineBP(dpP0, dpP1)
    ' Rectangles go on all four panel corners, as on the side's top corners.
    RectangleMarking(dpP0)
    RectangleMarking(dpP1)
    dpP0.X = udtAccess.Height * 2 + udtAccess.Width : dpP0.Y = 0 : dpP1.X = 0 : dpP1.Y = 0
    AddLineBP(dpP0, dpP1)

    ' Circles at x = Height and x = Height + Width, on both long edges, sit at the side's height
    ' and at its height plus width. With the numbers above, that is x = 14 and x = 26.
    dpP0.X = udtAccess.Height : dpP0.Y = 0
    CircleMarking(dpP0)
    dpP0.X = udtAccess.Height + udtAccess.Width : dpP0.Y = 0
    CircleMarking(dpP0)
    dpP0.X = udtAccess.Height : dpP0.Y = udtAccess.Depth
    CircleMarking(dpP0)
    dpP0.X = udtAccess.Height + udtAccess.Width : dpP0.Y = udtAccess.Depth
    CircleMarking(dpP0)

    dpP0.X = udtAccess.Width / 2 : dpP0.Y = udtAccess.Depth / 2 : gsPieceName = "Tote Bag Bottom and Side Panel" : DrawText(dpP0, 104)

    ' Straps
    gActiveCAD.SetLayer(-1, 143)
    gActiveCAD.SetColor(-1, colStraps)
    ' The strap is a fixed 26 by 2 rectangle from y = −1 to −3, independent of the bag
    ' measurements.
    dpP0.X = 0 : dpP0.Y = -1 : dpP1.X = 0 : dpP1.Y = -3
    AddLineBP(dpP0, dpP1)
    dpP0.X = 0 : dpP0.Y = -1 : dpP1.X = 26 : dpP1.Y = -1
    AddLineBP(dpP0, dpP1)
    dpP0.X = 26 : dpP0.Y = -1 : dpP1.X = 26 : dpP1.Y = -3
    AddLineBP(dpP0, dpP1)
    dpP0.X = 26 : dpP0.Y = -3 : dpP1.X = 0 : dpP1.Y = -3
    AddLineBP(dpP0, dpP1)
    dpP0.X = 26 / 2 : dpP0.Y = -2 : gsPieceName = "Tote Bag Straps" : DrawText(dpP0, 143)

    If udtSetting.SeamAll > 0 Then AddSeams(100, colUFront, False)
    If udtSetting.SeamAll > 0 Then AddSeams(104, colUBack, False)
    If udtSetting.SeamAll > 0 Then AddSeams(143, colStraps, False)

    ' Offsets are multiples of Depth. The side on layer 100 is not passed to SeparatePieces.
    dpP0.X = 0 : dpP0.Y = -(udtAccess.Depth * 2) : SeparatePieces(104, dpP0)
    dpP0.X = 0 : dpP0.Y = -(udtAccess.Depth * 3) : SeparatePieces(143, dpP0)
End Sub

''' <summary>
''' The side's top corners are rounded with 3-unit arcs. The top and side panel is as long as the
''' side's two straight edges, both corner arcs and its straight top edge together. The zipper marks
''' on the panel are as far apart as the side's straight top.
''' </summary>
Friend Sub GymBag()
    gActiveCAD.SetLayer(-1, 100)
    gActiveCAD.SetColor(-1, colUFront)

    dpP0.X = 0 : dpP0.Y = 0 : dpP1.X = 0 : dpP1.Y = udtAccess.Height - 3
    AddLineBP(dpP0, dpP1)
    CircleMarking(dpP0)
    dpP0.X = 3 : dpP0.Y = udtAccess.Height : dpP1.X = udtAccess.Width - 3 : dpP1.Y = udtAccess.Height
    AddLineBP(dpP0, dpP1)
    FilledRectangleMarking(dpP0)
    FilledRectangleMarking(dpP1)
    ' The left corner arc runs from (0, Height − 3) to (3, Height), with its middle point a
    ' quarter above the start.
    dpP0.X = 0 : dpP0.Y = udtAccess.Height - 3
    dpP1.X = 0 : dpP1.Y = udtAccess.Height - 2.75
    dpP2.X = 3 : dpP2.Y = udtAccess.Height
    AddArcBP(dpP0, dpP1, dpP2)
    ' LegLength is not declared here. Only the left arc is measured, and dBagSide counts LegLength
    ' for both corners.
    LegLength = LENGTHOFARC(dpP0, dpP1, dpP2)

    dpP0.X = udtAccess.Width : dpP0.Y = udtAccess.Height - 3 : dpP1.X = udtAccess.Width : dpP1.Y = 0
    AddLineBP(dpP0, dpP1)
    CircleMarking(dpP1)
    dpP0.X = udtAccess.Width - 3 : dpP0.Y = udtAccess.Height
    dpP1.X = udtAccess.Width - 2.75 : dpP1.Y = udtAccess.Height
    dpP2.X = udtAccess.Width : dpP2.Y = udtAccess.Height - 3
    AddArcBP(dpP0, dpP1, dpP2)

    dpP0.X = udtAccess.Width : dpP0.Y = 0 : dpP1.X = 0 : dpP1.Y = 0
    AddLineBP(dpP0, dpP1)

    Dim dBagSide As Double
    ' Height 12 and Width 20 give dBagSide = 18 + 14 + 2·LegLength.
    dBagSide = (((udtAccess.Height - 3) * 2) + (LegLength * 2)) + (udtAccess.Width - 6)
    dpP0.X = udtAccess.Width / 2 : dpP0.Y = udtAccess.Height / 2 : gsPieceName = "Gym Bag Side" : DrawText(dpP0, 100)

    gActiveCAD.SetLayer(-1, 102)
    gActiveCAD.SetColor(-1, colUSFront)

    ' Zipper lines.
    dpP0.X = 0 : dpP0.Y = 0 : dpP1.X = 0 : dpP1.Y = udtAccess.Depth / 2
    ' The panel is dBagSide long and only Depth / 2 tall.
    AddLineBP(dpP0, dpP1)
    CircleMarking(dpP0)
    dpP0.X = 0 : dpP0.Y = udtAccess.Depth / 2 : dpP1.X = dBagSide : dpP1.Y = udtAccess.Depth / 2
    AddLineBP(dpP0, dpP1)
    CircleMarking(dpP0)
    dpP0.X = dBagSide : dpP0.Y = udtAccess.Depth / 2 : dpP1.X = dBagSide : dpP1.Y = 0
    AddLineBP(dpP0, dpP1)
    CircleMarking(dpP1)
    dpP0.X = dBagSide : dpP0.Y = 0 : dpP1.X = 0 : dpP1.Y = 0
    AddLineBP(dpP0, dpP1)
    CircleMarking(dpP0)

    ' These two marks sit Width − 6 apart and are centred on the panel. That equals the side's
    ' straight top edge, which runs between its filled rectangles at x = 3 and x = Width − 3.
    ' Width 20 puts the marks 7 either side of the middle.
    dpP0.X = (dBagSide / 2) - ((udtAccess.Width / 2) - 3) : dpP0.Y = udtAccess.Depth / 2
    dpP1.X = (dBagSide / 2) + ((udtAccess.Width / 2) - 3) : dpP1.Y = udtAccess.Depth / 2
    FilledRectangleMarking(dpP0)
    FilledRectangleMarking(dpP1)
    ' The label sits at the left zipper mark, just above the panel's bottom edge.
    dpP0.X = (dBagSide / 2) - ((udtAccess.Width / 2) - 3) : dpP0.Y = 0.125 : gsPieceName = "Zipper Placement" : DrawText(dpP0, 102)

    dpP0.X = udtAccess.Width / 2 : dpP0.Y = (udtAccess.Depth / 2) / 2 : gsPieceName = "Gym Bag Top and Side Panel" : DrawText(dpP0, 102)

    gActiveCAD.SetLayer(-1, 104)
    gActiveCAD.SetColor(-1, colUBack)
    ' The bottom is Width by Depth, with circles on all four corners.
    dpP0.X = 0 : dpP0.Y = 0 : dpP1.X = 0 : dpP1.Y = udtAccess.Depth
    AddLineBP(dpP0, dpP1)
    CircleMarking(dpP0)
    dpP0.X = 0 : dpP0.Y = udtAccess.Depth : dpP1.X = udtAccess.Width : dpP1.Y = udtAccess.Depth
    AddLineBP(dpP0, dpP1)
    CircleMarking(dpP0)
    dpP0.X = udtAccess.Width : dpP0.Y = udtAccess.Depth : dpP1.X = udtAccess.Width : dpP1.Y = 0
    AddLineBP(dpP0, dpP1)
    CircleMarking(dpP0)
    dpP0.X = udtAccess.Width : dpP0.Y = 0 : dpP1.X = 0 : dpP1.Y = 0
    AddLineBP(dpP0, dpP1)
    CircleMarking(dpP0)
    dpP0.X = udtAccess.Width / 2 : dpP0.Y = udtAccess.Depth / 2 : gsPieceName = "Gym Bag Bottom" : DrawText(dpP0, 104)

    ' Straps
    gActiveCAD.SetLayer(-1, 143)
    gActiveCAD.SetColor(-1, colStraps)
    dpP0.X = 0 : dpP0.Y = -1 : dpP1.X = 0 : dpP1.Y = -3
    AddLineBP(dpP0, dpP1)
    dpP0.X = 0 : dpP0.Y = -1 : dpP1.X = 26 : dpP1.Y = -1
    AddLineBP(dpP0, dpP1)
    dpP0.X = 26 : dpP0.Y = -1 : dpP1.X = 26 : dpP1.Y = -3
    AddLineBP(dpP0, dpP1)
    dpP0.X = 26 : dpP0.Y = -3 : dpP1.X = 0 : dpP1.Y = -3
    AddLineBP(dpP0, dpP1)
    dpP0.X = 13 : dpP0.Y = -2 : gsPieceName = "Gym Bag Straps" : DrawText(dpP0, 143)

    If udtSetting.SeamAll > 0 Then AddSeams(100, colUFront, False)
    If udtSetting.SeamAll > 0 Then AddSeams(102, colUSFront, False)
    If udtSetting.SeamAll > 0 Then AddSeams(104, colUBack, False)
    If udtSetting.SeamAll > 0 Then AddSeams(143, colStraps, False)

    ' The panel and bottom get −Depth and −2.5·Depth and the straps −3·Depth, all at x = 0.
    dpP0.X = 0 : dpP0.Y = -udtAccess.Depth : SeparatePieces(102, dpP0)
    dpP0.X = 0 : dpP0.Y = -(udtAccess.Depth * 2.5) : SeparatePieces(104, dpP0)
    dpP0.X = 0 : dpP0.Y = -(udtAccess.Depth * 3) : SeparatePieces(143, dpP0)
End Sub

''' <summary>
''' Draws one rectangle Diameter wide and Height + 1.125 tall, with two marking lines across it. A
''' ruffle strip 2 wide and the same length follows.
''' </summary>
Friend Sub DisposalCover()
    gActiveCAD.SetLayer(-1, 100)
    gActiveCAD.SetColor(-1, colUFront)

    dpP0.X = 0 : dpP0.Y = udtAccess.Height + 1.125 : dpP1.X = 0 : dpP1.Y = 0
    AddLineBP(dpP0, dpP1)
    ' Only the left edge is tagged with do-not-copy XData, and only when Last succeeds.
    bReturnVal = gActiveCAD.Last(glEHandle0)
    If (bReturnVal = True) Then
        SetDoNotCopyXData(glEHandle0)
    End If

    dpP0.X = 0 : dpP0.Y = udtAccess.Height + 1.125 : dpP1.X = udtAccess.Diameter : dpP1.Y = udtAccess.Height + 1.125
    AddLineBP(dpP0, dpP1)
    dpP0.X = udtAccess.Diameter : dpP0.Y = 0 : dpP1.X = 0 : dpP1.Y = 0
    AddLineBP(dpP0, dpP1)
    dpP0.X = udtAccess.Diameter : dpP0.Y = 0 : dpP1.X = udtAccess.Diameter : dpP1.Y = udtAccess.Height + 1.125
    AddLineBP(dpP0, dpP1)
    dpP0.X = 0 : dpP0.Y = udtAccess.Height : dpP1.X = udtAccess.Diameter : dpP1.Y = udtAccess.Height
    ' The marking lines run the full width at Height and half a unit higher. That leaves 5/8
    ' between the upper line and the top edge.
    DrawMarkings(dpP0, dpP1)
    dpP0.X = 0 : dpP0.Y = udtAccess.Height + 1 / 2 : dpP1.X = udtAccess.Diameter : dpP1.Y = udtAccess.Height + 1 / 2
    DrawMarkings(dpP0, dpP1)
    dpP0.X = udtAccess.Diameter / 2 : dpP0.Y = 2 : gsPieceName = "Disposal Cover" : DrawText(dpP0, 100)

    gActiveCAD.SetLayer(-1, 143)
    gActiveCAD.SetColor(-1, colStraps)

    dpP0.X = 0 : dpP0.Y = -1 : dpP1.X = 0 : dpP1.Y = -3
    AddLineBP(dpP0, dpP1)
    ' The ruffle's first edge gets the copy-count XData of 3.
    bReturnVal = gActiveCAD.Last(glEHandle0)
    If (bReturnVal = True) Then
        SetNumCopiesXData(glEHandle0, 3)
    End If
    dpP0.X = 0 : dpP0.Y = -1 : dpP1.X = udtAccess.Diameter : dpP1.Y = -1
    AddLineBP(dpP0, dpP1)
    dpP0.X = udtAccess.Diameter : dpP0.Y = -1 : dpP1.X = udtAccess.Diameter : dpP1.Y = -3
    AddLineBP(dpP0, dpP1)
    dpP0.X = udtAccess.Diameter : dpP0.Y = -3 : dpP1.X = 0 : dpP1.Y = -3
    AddLineBP(dpP0, dpP1)
    dpP0.X = udtAccess.Diameter / 2 : dpP0.Y = -1.5 : gsPieceName = "Ruffle" : DrawText(dpP0, 143)

    If udtSetting.SeamAll > 0 Then AddSeams(100, colUFront, False)
    If udtSetting.SeamAll > 0 Then AddSeams(143, colStraps, False)

    ' The ruffle layer gets (0, −3), and the cover is not passed to SeparatePieces.
    dpP0.X = 0 : dpP0.Y = -3 : SeparatePieces(143, dpP0)
End Sub

''' <summary>
''' The outer piece and the lining are the same Width by Height rectangle, on layers 100 and 104.
''' Only the outer piece gets the band marks. The drawstring is a separate strip twice the width.
''' </summary>
Friend Sub DrawstringBag()
    gActiveCAD.SetLayer(-1, 100)
    gActiveCAD.SetColor(-1, colUFront)

    dpP0.X = 0 : dpP0.Y = udtAccess.Height : dpP1.X = udtAccess.Width : dpP1.Y = udtAccess.Height
    AddLineBP(dpP0, dpP1)
    dpP0.X = 0 : dpP0.Y = 0 : dpP1.X = 0 : dpP1.Y = udtAccess.Height
    AddLineBP(dpP0, dpP1)
    dpP0.X = udtAccess.Width : dpP0.Y = udtAccess.Height : dpP1.X = udtAccess.Width : dpP1.Y = 0
    AddLineBP(dpP0, dpP1)
    dpP0.X = udtAccess.Width : dpP0.Y = 0 : dpP1.X = 0 : dpP1.Y = 0
    AddLineBP(dpP0, dpP1)

    ' Circles at 1 and 1.5 below the top, on both side edges, are joined by marking lines into a
    ' half-unit band. Height 14 puts the lines at 13 and 12.5.
    dpP1.X = 0 : dpP1.Y = udtAccess.Height - 1
    CircleMarking(dpP1)
    dpP1.X = 0 : dpP1.Y = udtAccess.Height - 1.5
    CircleMarking(dpP1)
    dpP1.X = udtAccess.Width : dpP1.Y = udtAccess.Height - 1
    CircleMarking(dpP1)
    dpP1.X = udtAccess.Width : dpP1.Y = udtAccess.Height - 1.5
    CircleMarking(dpP1)
    dpP0.X = 0 : dpP0.Y = udtAccess.Height - 1 : dpP1.X = udtAccess.Width : dpP1.Y = udtAccess.Height - 1
    DrawMarkings(dpP0, dpP1)
    dpP0.X = 0 : dpP0.Y = udtAccess.Height - 1.5 : dpP1.X = udtAccess.Width : dpP1.Y = udtAccess.Height - 1.5
    DrawMarkings(dpP0, dpP1)

    dpP0.X = udtAccess.Width / 2 : dpP0.Y = udtAccess.Height / 2 : gsPieceName = "Drawstring Bag" : DrawText(dpP0, 100)

    gActiveCAD.SetLayer(-1, 104)
    gActiveCAD.SetColor(-1, colUBack)
    dpP0.X = 0 : dpP0.Y = udtAccess.Height : dpP1.X = udtAccess.Width : dpP1.Y = udtAccess.Height
    AddLineBP(dpP0, dpP1)
    dpP0.X = 0 : dpP0.Y = 0 : dpP1.X = 0 : dpP1.Y = udtAccess.Height
    AddLineBP(dpP0, dpP1)
    dpP0.X = udtAccess.Width : dpP0.Y = udtAccess.Height : dpP1.X = udtAccess.Width : dpP1.Y = 0
    AddLineBP(dpP0, dpP1)
    dpP0.X = udtAccess.Width : dpP0.Y = 0 : dpP1.X = 0 : dpP1.Y = 0
    AddLineBP(dpP0, dpP1)
    dpP0.X = udtAccess.Width / 2 : dpP0.Y = udtAccess.Height / 2 : gsPieceName = "Drawstring Bag Lining" : DrawText(dpP0, 104)

    gActiveCAD.SetLayer(-1, 101)
    gActiveCAD.SetColor(-1, colUCFront)
    ' The drawstring strip is 2·Width long and 3/4 tall. Its label sits at x = Width, the strip's
    ' middle.
    dpP0.X = 0 : dpP0.Y = 0 : dpP1.X = 0 : dpP1.Y = 1 / 2 + 1 / 4
    AddLineBP(dpP0, dpP1)
    dpP0.X = 0 : dpP0.Y = 1 / 2 + 1 / 4 : dpP1.X = udtAccess.Width * 2 : dpP1.Y = 1 / 2 + 1 / 4
    AddLineBP(dpP0, dpP1)
    dpP0.X = udtAccess.Width * 2 : dpP0.Y = 1 / 2 + 1 / 4 : dpP1.X = udtAccess.Width * 2 : dpP1.Y = 0
    AddLineBP(dpP0, dpP1)
    dpP0.X = 0 : dpP0.Y = 0 : dpP1.X = udtAccess.Width * 2 : dpP1.Y = 0
    AddLineBP(dpP0, dpP1)

    dpP0.X = udtAccess.Width : dpP0.Y = 1 / 2
    gsPieceName = "Drawstring" : DrawText(dpP0, 101)

    If udtSetting.SeamAll > 0 Then AddSeams(100, colUFront, False)
    If udtSetting.SeamAll > 0 Then AddSeams(104, colUBack, False)
    If udtSetting.SeamAll > 0 Then AddSeams(101, colUCFront, False)

    ' The drawstring layer gets (0, −3) and the lining (Width + 4, 0), four units beyond the outer
    ' piece's right edge.
    dpP0.X = 0 : dpP0.Y = -3 : SeparatePieces(101, dpP0)
    dpP0.X = udtAccess.Width + 4 : dpP0.Y = 0 : SeparatePieces(104, dpP0)
End Sub

''' <summary>
''' Both pieces are half patterns with a fold line at x = 0 running down to y = −Width / 2. Only the
''' side piece is passed to SeparatePieces.
''' </summary>
Friend Sub LunchBag()
    gActiveCAD.SetLayer(-1, 102)
    gActiveCAD.SetColor(-1, colUSFront)
    dpP0.X = 0
    dpP0.Y = udtAccess.Height + (udtAccess.Width / 2)
    dpP1.X = udtAccess.Width / 2
    dpP1.Y = udtAccess.Height
    dpP2.X = udtAccess.Width / 2
    dpP2.Y = 0
    ' LocatePtArc receives the three points and Width / 4. The point it returns starts the line to
    ' (Width / 2, Height) and the upper curve built below.
    LocatePtArc(dpP0, dpP1, dpP2, udtAccess.Width / 4, P0)
    dpP0.X = udtAccess.Width / 2
    dpP0.Y = udtAccess.Height
    AddLineBP(P0, dpP0)

    ' The outer edge bows out half a unit, arcing from (Width / 2, Height) through (Width / 2 +
    ' 1/2, 1) to (Width / 2, 0). The centre piece reuses the same arc.
    dpP1.X = (udtAccess.Width / 2) + 1 / 2 : dpP1.Y = 1 : dpP2.X = udtAccess.Width / 2 : dpP2.Y = 0
    AddArcBP(dpP0, dpP1, dpP2)
    ' The upper curve rises Height / 3 and shifts half a unit right of the returned point. A line
    ' then runs back to the fold at x = 0 at that height.
    dpP1.X = P0.X
    dpP1.Y = P0.Y + (1 / 2)
    dpP2.X = P0.X + (1 / 2)
    dpP2.Y = P0.Y + (udtAccess.Height / 3)
    AddArcBP(P0, dpP1, dpP2)
    dpP0.X = P0.X + (1 / 2)
    dpP0.Y = P0.Y + (udtAccess.Height / 3)
    dpP1.X = 0
    dpP1.Y = P0.Y + (udtAccess.Height / 3)
    AddLineBP(dpP0, dpP1)
    dpP0.X = 0
    dpP0.Y = P0.Y + (udtAccess.Height / 3)
    dpP1.X = 0
    dpP1.Y = -(udtAccess.Width / 2)
    DrawCF(dpP0, dpP1)
    ' A diagonal from (Width / 2, 0) to the fold at (0, −Width / 2) closes the bottom. Width 8
    ' runs it from (4, 0) to (0, −4).
    dpP0.X = udtAccess.Width / 2 : dpP0.Y = 0
    dpP1.X = 0 : dpP1.Y = -(udtAccess.Width / 2)
    AddLineBP(dpP0, dpP1)

    dpP0.X = udtAccess.Width / 2 : dpP0.Y = udtAccess.Height / 2 : gsPieceName = "Side" : DrawText(dpP0, 102)
    ' The second label is placed 3/8 below the first by reading dpP0.Y before overwriting it.
    dpP0.X = udtAccess.Width / 2 : dpP0.Y = dpP0.Y - (3 / 8) : gsPieceName = "Cut Two" : DrawText(dpP0, 102)
    dpP0.X = udtAccess.Width : dpP0.Y = 0 : SeparatePieces(102, dpP0)

    ' Center/Bottom.
    gActiveCAD.SetLayer(-1, 100)
    gActiveCAD.SetColor(-1, colUFront)
    ' The centre and bottom piece uses the same side arc and bottom diagonal. It reaches its top
    ' by a diagonal from (0, Height + Width / 2), the first of the three points given to
    ' LocatePtArc.
    dpP0.X = 0
    dpP0.Y = udtAccess.Height + (udtAccess.Width / 2)
    dpP1.X = 0
    dpP1.Y = -(udtAccess.Width / 2)
    DrawCF(dpP0, dpP1)
    dpP0.X = 0
    dpP0.Y = udtAccess.Height + (udtAccess.Width / 2)
    dpP1.X = udtAccess.Width / 2
    dpP1.Y = udtAccess.Height
    AddLineBP(dpP0, dpP1)
    dpP0.X = udtAccess.Width / 2
    dpP0.Y = udtAccess.Height
    dpP1.X = (udtAccess.Width / 2) + 1 / 2 : dpP1.Y = 1 : dpP2.X = udtAccess.Width / 2 : dpP2.Y = 0
    AddArcBP(dpP0, dpP1, dpP2)
    dpP0.X = udtAccess.Width / 2
    dpP0.Y = 0
    dpP1.X = 0
    dpP1.Y = -(udtAccess.Width / 2)
    AddLineBP(dpP0, dpP1)

    dpP0.X = udtAccess.Width / 2 : dpP0.Y = udtAccess.Height / 2 : gsPieceName = "Center and Bottom" : DrawText(dpP0, 100)
    dpP0.X = udtAccess.Width / 2 : dpP0.Y = dpP0.Y - (3 / 8) : gsPieceName = "Cut Two" : DrawText(dpP0, 100)
End Sub

''' <summary>
''' The body is a half pattern mirrored on the fold at x = 0, which overshoots top and bottom by
''' SeamAll. The handle, bow and knot are fixed-size pieces on their own layers.
''' </summary>
Friend Sub TieTopBag()
    gActiveCAD.SetLayer(-1, 100)
    gActiveCAD.SetColor(-1, colUFront)
    dpP0.X = 0 : dpP0.Y = udtAccess.Height + udtSetting.SeamAll : dpP1.X = 0 : dpP1.Y = -udtSetting.SeamAll
    DrawCF(dpP0, dpP1)
    bReturnVal = gActiveCAD.Last(glEHandle0)
    If (bReturnVal = True) Then
        SetMirrorLineXData(glEHandle0)
    End If
    dpP0.X = 0.25 : dpP0.Y = udtAccess.Height / 2
    DrawFoldlineText(dpP0)

    ' The top edge, drawn from the side toward the fold, is the only entity in this routine given
    ' copy-count XData, with a count of 1.
    dpP0.X = udtAccess.Width / 2 : dpP0.Y = udtAccess.Height : dpP1.X = 0 : dpP1.Y = udtAccess.Height
    AddLineBP(dpP0, dpP1)
    bReturnVal = gActiveCAD.Last(glEHandle0)
    If (bReturnVal = True) Then
        SetNumCopiesXData(glEHandle0, 1)
    End If
    ' X marks go on the top edge at one unit in from the side and at 67% of the half width. Width
    ' 16 puts them at 7 and 5.36.
    dpP0.X = (udtAccess.Width / 2) - 1 : dpP0.Y = udtAccess.Height : XMarking(dpP0)
    dpP0.X = (udtAccess.Width / 2) * 0.67 : dpP0.Y = udtAccess.Height : XMarking(dpP0)

    ' The side edge starts 3 above the base, where the corner arc ends, and gets a notch at its
    ' midpoint.
    dpP0.X = udtAccess.Width / 2 : dpP0.Y = 3
    dpP1.X = udtAccess.Width / 2 : dpP1.Y = udtAccess.Height
    AddLineBP(dpP0, dpP1)
    LocateMid(dpP0, dpP1, P10)
    RightNotch(P10)
    dpP0.X = 0 : dpP0.Y = 0 : dpP1.X = (udtAccess.Width / 2) - 3 : dpP1.Y = 0
    AddLineBP(dpP0, dpP1)
    ' The corner arc's middle point lies a quarter along the baseline past its start, so it turns
    ' from (Width / 2 − 3, 0) up to (Width / 2, 3). Width 16 gives (5, 0) to (8, 3).
    dpP0.X = (udtAccess.Width / 2) - 3 : dpP0.Y = 0 : dpP1.X = ((udtAccess.Width / 2) - 3) + (1 / 4) : dpP1.Y = 0
    dpP2.X = udtAccess.Width / 2 : dpP2.Y = 3
    AddArcBP(dpP0, dpP1, dpP2)

    dpP0.X = udtAccess.Width / 4 : dpP0.Y = udtAccess.Height / 2 : gsPieceName = "Bow Top Bag - Bag Body" : DrawText(dpP0, 100)

    ' Handle.
    gActiveCAD.SetLayer(-1, 102)
    gActiveCAD.SetColor(-1, colUSFront)
    ' The handle is a 2-unit square whose ends taper to points at (−1, 1/2) and (3, 1/2), each
    ' joined to both corners on its side. An X marks the middle of the bottom edge and a circle
    ' the middle of the top.
    dpP0.X = 0 : dpP0.Y = 0 : dpP1.X = 2 : dpP1.Y = 0
    AddLineBP(dpP0, dpP1)
    LocateMid(dpP0, dpP1, P10)
    XMarking(P10)
    dpP0.X = 0 : dpP0.Y = 0 : dpP1.X = -1 : dpP1.Y = (1 / 2)
    AddLineBP(dpP0, dpP1)
    dpP0.X = 2 : dpP0.Y = 0 : dpP1.X = 3 : dpP1.Y = (1 / 2)
    AddLineBP(dpP0, dpP1)

    dpP0.X = 0 : dpP0.Y = 2 : dpP1.X = 2 : dpP1.Y = 2
    AddLineBP(dpP0, dpP1)
    LocateMid(dpP0, dpP1, P10)
    CircleMarking(P10)
    dpP0.X = 0 : dpP0.Y = 2 : dpP1.X = -1 : dpP1.Y = (1 / 2)
    AddLineBP(dpP0, dpP1)

    ' dpP0 and dpP1 still hold the slanted edge just drawn, so the notch lands at that edge's
    ' midpoint. The right slanted edge is notched the same way.
    LocateMid(dpP0, dpP1, P10)
    LeftNotch(P10)
    dpP0.X = 2 : dpP0.Y = 2 : dpP1.X = 3 : dpP1.Y = (1 / 2)
    AddLineBP(dpP0, dpP1)

    LocateMid(dpP0, dpP1, P10)
    RightNotch(P10)
    dpP0.X = 1 : dpP0.Y = 1.75
    dpP1.X = 1 : dpP1.Y = (1 / 4)
    DrawGrainline(dpP0, dpP1)
    dpP0.X = (1 / 4) : dpP0.Y = 1 : gsPieceName = "Bow Top Bag - Handle" : DrawText(dpP0, 102)

    ' Bow
    gActiveCAD.SetLayer(-1, 101)
    gActiveCAD.SetColor(-1, colUCFront)
    ' The bow strip is 2 tall, 22 long at the bottom and 24 at the top, with its right end
    ' slanting out 2.
    dpP0.X = 0 : dpP0.Y = 0 : dpP1.X = 22 : dpP1.Y = 0
    AddLineBP(dpP0, dpP1)
    dpP0.X = 0 : dpP0.Y = 0 : dpP1.X = 0 : dpP1.Y = 2
    AddLineBP(dpP0, dpP1)
    dpP0.X = 22 : dpP0.Y = 0 : dpP1.X = 24 : dpP1.Y = 2
    AddLineBP(dpP0, dpP1)
    dpP0.X = 0 : dpP0.Y = 2 : dpP1.X = 24 : dpP1.Y = 2
    AddLineBP(dpP0, dpP1)

    dpP0.X = 4 : dpP0.Y = 1 : dpP1.X = 20 : dpP1.Y = 1
    DrawGrainline(dpP0, dpP1)

    dpP0.X = 2 : dpP0.Y = 1 : gsPieceName = "Bow Top Bag - Bow" : DrawText(dpP0, 101)

    ' Bow Knot
    gActiveCAD.SetLayer(-1, 104)
    gActiveCAD.SetColor(-1, colUBack)
    dpP0.X = 0 : dpP0.Y = 0 : dpP1.X = 2 : dpP1.Y = 0
    AddLineBP(dpP0, dpP1)
    ' The knot is a 2 by 3½ rectangle with a vertical grainline.
    dpP0.X = 0 : dpP0.Y = 0 : dpP1.X = 0 : dpP1.Y = (3 + (1 / 2))
    AddLineBP(dpP0, dpP1)
    dpP0.X = 2 : dpP0.Y = 0 : dpP1.X = 2 : dpP1.Y = (3 + (1 / 2))
    AddLineBP(dpP0, dpP1)
    dpP0.X = 0 : dpP0.Y = (3 + (1 / 2)) : dpP1.X = 2 : dpP1.Y = (3 + (1 / 2))
    AddLineBP(dpP0, dpP1)

    dpP0.X = 1 : dpP0.Y = 3 : dpP1.X = 1 : dpP1.Y = (1 / 2)
    DrawGrainline(dpP0, dpP1)
    dpP0.X = (1 / 2) : dpP0.Y = 1 : gsPieceName = "Bow Top Bag - Knot" : DrawText(dpP0, 104)

    If udtSetting.SeamAll > 0 Then AddSeams(100, colUFront, False)
    If udtSetting.SeamAll > 0 Then AddSeams(104, colUBack, False)
    If udtSetting.SeamAll > 0 Then AddSeams(101, colUCFront, False)
    If udtSetting.SeamAll > 0 Then AddSeams(102, colUSFront, False)

    ' The handle gets (2, −5), the bow (0, −10) and the knot (8, −5), six units right of the
    ' handle's point. The body is not passed to SeparatePieces.
    dpP0.X = 2 : dpP0.Y = -5 : SeparatePieces(102, dpP0)
    dpP0.X = 0 : dpP0.Y = -10 : SeparatePieces(101, dpP0)
    dpP0.X = 2 + 6 : dpP0.Y = -5 : SeparatePieces(104, dpP0)
End Sub

''' <summary>
''' The body is Width wide and Height·2 + Depth tall. A notch Depth/2 deep and Depth tall is cut
''' into each side between Height and Height + Depth. Example: Width 8, Height 5 and Depth 2 give a
''' body 12 tall with notches at x 0–1 and 7–8 from y 5 to 7.
''' </summary>
Friend Sub CameraCase()
    ' Body.
    gActiveCAD.SetLayer(-1, 100)
    gActiveCAD.SetColor(-1, colUFront)
    dpP0.X = 0 : dpP0.Y = 0 : dpP1.X = 0 : dpP1.Y = udtAccess.Height
    AddLineBP(dpP0, dpP1)
    dpP0.X = 0 : dpP0.Y = udtAccess.Height + udtAccess.Depth : dpP1.X = 0 : dpP1.Y = udtAccess.Height * 2 + udtAccess.Depth
    AddLineBP(dpP0, dpP1)
    dpP0.X = udtAccess.Depth / 2 : dpP0.Y = udtAccess.Height : dpP1.X = 0 : dpP1.Y = udtAccess.Height
    AddLineBP(dpP0, dpP1)
    dpP0.X = udtAccess.Depth / 2 : dpP0.Y = udtAccess.Height : dpP1.X = udtAccess.Depth / 2 : dpP1.Y = udtAccess.Height + udtAccess.Depth
    AddLineBP(dpP0, dpP1)
    dpP0.X = 0 : dpP0.Y = udtAccess.Height + udtAccess.Depth : dpP1.X = udtAccess.Depth / 2 : dpP1.Y = udtAccess.Height + udtAccess.Depth
    AddLineBP(dpP0, dpP1)
    dpP0.X = 0 : dpP0.Y = udtAccess.Height * 2 + udtAccess.Depth : dpP1.X = udtAccess.Width : dpP1.Y = udtAccess.Height * 2 + udtAccess.Depth
    AddLineBP(dpP0, dpP1)

    ' dpP0 and dpP1 still hold the ends of the top edge, so the circles land on the two top
    ' corners.
    CircleMarking(dpP0)
    CircleMarking(dpP1)

    dpP0.X = udtAccess.Width : dpP0.Y = udtAccess.Height
    dpP1.X = udtAccess.Width : dpP1.Y = 0
    AddLineBP(dpP0, dpP1)
    dpP0.X = udtAccess.Width : dpP0.Y = udtAccess.Height * 2 + udtAccess.Depth
    dpP1.X = udtAccess.Width : dpP1.Y = udtAccess.Height + udtAccess.Depth
    AddLineBP(dpP0, dpP1)
    dpP0.X = udtAccess.Width - udtAccess.Depth / 2 : dpP0.Y = udtAccess.Height
    dpP1.X = udtAccess.Width : dpP1.Y = udtAccess.Height
    AddLineBP(dpP0, dpP1)
    dpP0.X = udtAccess.Width - udtAccess.Depth / 2 : dpP0.Y = udtAccess.Height
    dpP1.X = udtAccess.Width - udtAccess.Depth / 2 : dpP1.Y = udtAccess.Height + udtAccess.Depth
    AddLineBP(dpP0, dpP1)
    dpP0.X = udtAccess.Width : dpP0.Y = udtAccess.Height + udtAccess.Depth
    dpP1.X = udtAccess.Width - udtAccess.Depth / 2 : dpP1.Y = udtAccess.Height + udtAccess.Depth
    AddLineBP(dpP0, dpP1)
    dpP0.X = udtAccess.Width : dpP0.Y = 0
    dpP1.X = 0 : dpP1.Y = 0
    AddLineBP(dpP0, dpP1)
    ' Color and line type change for this one line, which crosses the notches at Height + Depth /
    ' 2. Both are restored right after, so later edges use line type 0.
    gActiveCAD.SetColor(-1, colSloper) : gActiveCAD.SetLineType(-1, 1)
    dpP0.X = udtAccess.Width - (udtAccess.Depth / 2)
    dpP0.Y = udtAccess.Height + (udtAccess.Depth / 2)
    dpP1.X = (udtAccess.Depth / 2)
    dpP1.Y = udtAccess.Height + udtAccess.Depth / 2
    AddLineBP(dpP0, dpP1)
    gActiveCAD.SetColor(-1, colUFront) : gActiveCAD.SetLineType(-1, 0)
    ' This label uses DrawStyleText, not DrawText.
    dpP0.X = udtAccess.Width / 4 : dpP0.Y = udtAccess.Height / 2 : gsPieceName = "Camera Case" : DrawStyleText(dpP0, 100)

    ' Flap
    gActiveCAD.SetLayer(-1, 102)
    gActiveCAD.SetColor(-1, colUSFront)
    ' The flap is Width by Height·3/4 + Depth, with circles on its top corners. Height 5 and Depth
    ' 2 make it 5.75 tall.
    dpP0.X = 0 : dpP0.Y = 0 : dpP1.X = 0 : dpP1.Y = udtAccess.Height * (3 / 4) + udtAccess.Depth
    AddLineBP(dpP0, dpP1)
    dpP0.X = 0 : dpP0.Y = udtAccess.Height * (3 / 4) + udtAccess.Depth : dpP1.X = udtAccess.Width : dpP1.Y = udtAccess.Height * (3 / 4) + udtAccess.Depth
    AddLineBP(dpP0, dpP1)
    CircleMarking(dpP0)
    CircleMarking(dpP1)

    dpP0.X = udtAccess.Width : dpP0.Y = udtAccess.Height * (3 / 4) + udtAccess.Depth
    dpP1.X = udtAccess.Width : dpP1.Y = 0
    AddLineBP(dpP0, dpP1)
    dpP0.X = udtAccess.Width : dpP0.Y = 0 : dpP1.X = 0 : dpP1.Y = 0
    AddLineBP(dpP0, dpP1)
    dpP0.X = udtAccess.Width * 0.25
    dpP0.Y = udtAccess.Height / 2 : gsPieceName = "Camera Case Flap" : DrawText(dpP0, 102)

    gActiveCAD.SetLayer(-1, 143)
    gActiveCAD.SetColor(-1, colStraps)

    dpP0.X = 0 : dpP0.Y = -1 : dpP1.X = 0 : dpP1.Y = -3
    AddLineBP(dpP0, dpP1)
    dpP0.X = 0 : dpP0.Y = -1 : dpP1.X = 26 : dpP1.Y = -1
    AddLineBP(dpP0, dpP1)
    dpP0.X = 26 : dpP0.Y = -1 : dpP1.X = 26 : dpP1.Y = -3
    AddLineBP(dpP0, dpP1)
    dpP0.X = 26 : dpP0.Y = -3 : dpP1.X = 0 : dpP1.Y = -3
    AddLineBP(dpP0, dpP1)
    dpP0.X = 13 : dpP0.Y = -2 : gsPieceName = "Strap" : DrawText(dpP0, 143)

    ' Belt Loop
    gActiveCAD.SetLayer(-1, 101)
    gActiveCAD.SetColor(-1, colUCFront)
    ' The belt loop is a 1 by 3 rectangle.
    dpP0.X = 0 : dpP0.Y = 0 : dpP1.X = 0 : dpP1.Y = 3
    AddLineBP(dpP0, dpP1)
    dpP0.X = 0 : dpP0.Y = 3 : dpP1.X = 1 : dpP1.Y = 3
    AddLineBP(dpP0, dpP1)
    dpP0.X = 1 : dpP0.Y = 3 : dpP1.X = 1 : dpP1.Y = 0
    AddLineBP(dpP0, dpP1)
    dpP0.X = 0 : dpP0.Y = 0 : dpP1.X = 1 : dpP1.Y = 0
    AddLineBP(dpP0, dpP1)
    dpP0.X = 1 / 8 : dpP0.Y = 3 / 2
    gsPieceName = "Belt Loop" : DrawText(dpP0, 101)

    If udtSetting.SeamAll > 0 Then AddSeams(100, colUFront, False)
    If udtSetting.SeamAll > 0 Then AddSeams(102, colUSFront, False)
    If udtSetting.SeamAll > 0 Then AddSeams(143, colStraps, False)
    If udtSetting.SeamAll > 0 Then AddSeams(101, colUCFront, False)

    ' SeparatePieces gets (1.5·Width, 0) for the flap, (0, −Depth) for the strap and (1.5·Width,
    ' 1.5·Height) for the belt loop. The body is not passed.
    dpP0.X = (udtAccess.Width * 1.5) : dpP0.Y = 0 : SeparatePieces(102, dpP0)
    dpP0.X = 0 : dpP0.Y = -(udtAccess.Depth * 1) : SeparatePieces(143, dpP0)
    dpP0.X = udtAccess.Width * 1.5 : dpP0.Y = udtAccess.Height * 1.5 : SeparatePieces(101, dpP0)
End Sub

''' <summary>
''' Repeats the camera case body without its corner circles and adds a centred window. A facing with
''' the same window outline and an armband strip sized from Circum follow.
''' </summary>
Friend Sub ArmbandCase()
    ' Body.
    gActiveCAD.SetLayer(-1, 100)
    gActiveCAD.SetColor(-1, colUFront)
    dpP0.X = 0 : dpP0.Y = 0 : dpP1.X = 0 : dpP1.Y = udtAccess.Height
    AddLineBP(dpP0, dpP1)
    dpP0.X = 0 : dpP0.Y = udtAccess.Height + udtAccess.Depth : dpP1.X = 0 : dpP1.Y = udtAccess.Height * 2 + udtAccess.Depth
    AddLineBP(dpP0, dpP1)
    dpP0.X = udtAccess.Depth / 2 : dpP0.Y = udtAccess.Height : dpP1.X = 0 : dpP1.Y = udtAccess.Height
    AddLineBP(dpP0, dpP1)
    dpP0.X = udtAccess.Depth / 2 : dpP0.Y = udtAccess.Height : dpP1.X = udtAccess.Depth / 2 : dpP1.Y = udtAccess.Height + udtAccess.Depth
    AddLineBP(dpP0, dpP1)
    dpP0.X = 0 : dpP0.Y = udtAccess.Height + udtAccess.Depth : dpP1.X = udtAccess.Depth / 2 : dpP1.Y = udtAccess.Height + udtAccess.Depth
    AddLineBP(dpP0, dpP1)
    dpP0.X = 0 : dpP0.Y = udtAccess.Height * 2 + udtAccess.Depth : dpP1.X = udtAccess.Width : dpP1.Y = udtAccess.Height * 2 + udtAccess.Depth
    AddLineBP(dpP0, dpP1)

    dpP0.X = udtAccess.Width : dpP0.Y = udtAccess.Height
    dpP1.X = udtAccess.Width : dpP1.Y = 0
    AddLineBP(dpP0, dpP1)
    dpP0.X = udtAccess.Width : dpP0.Y = udtAccess.Height * 2 + udtAccess.Depth
    dpP1.X = udtAccess.Width : dpP1.Y = udtAccess.Height + udtAccess.Depth
    AddLineBP(dpP0, dpP1)
    dpP0.X = udtAccess.Width - udtAccess.Depth / 2 : dpP0.Y = udtAccess.Height
    dpP1.X = udtAccess.Width : dpP1.Y = udtAccess.Height
    AddLineBP(dpP0, dpP1)
    dpP0.X = udtAccess.Width - udtAccess.Depth / 2 : dpP0.Y = udtAccess.Height
    dpP1.X = udtAccess.Width - udtAccess.Depth / 2 : dpP1.Y = udtAccess.Height + udtAccess.Depth
    AddLineBP(dpP0, dpP1)
    dpP0.X = udtAccess.Width : dpP0.Y = udtAccess.Height + udtAccess.Depth
    dpP1.X = udtAccess.Width - udtAccess.Depth / 2 : dpP1.Y = udtAccess.Height + udtAccess.Depth
    AddLineBP(dpP0, dpP1)
    dpP0.X = udtAccess.Width : dpP0.Y = 0
    dpP1.X = 0 : dpP1.Y = 0
    AddLineBP(dpP0, dpP1)

    ' Opening.
    gActiveCAD.SetLineType(-1, 0)
    ' The window is OpenWidth by OpenHeight, centred on (Width / 2, Height / 2). Width 6, Height
    ' 7, OpenWidth 3 and OpenHeight 5 give x 1.5 to 4.5 and y 1 to 6.
    dpP0.X = udtAccess.Width / 2 - udtAccess.OpenWidth / 2 : dpP0.Y = udtAccess.Height / 2 - udtAccess.OpenHeight / 2
    dpP1.X = udtAccess.Width / 2 + udtAccess.OpenWidth / 2 : dpP1.Y = udtAccess.Height / 2 - udtAccess.OpenHeight / 2
    AddLineBP(dpP0, dpP1)
    dpP0.X = udtAccess.Width / 2 - udtAccess.OpenWidth / 2 : dpP0.Y = udtAccess.Height / 2 - udtAccess.OpenHeight / 2
    dpP1.X = udtAccess.Width / 2 - udtAccess.OpenWidth / 2 : dpP1.Y = udtAccess.Height / 2 - udtAccess.OpenHeight / 2 + udtAccess.OpenHeight
    AddLineBP(dpP0, dpP1)
    dpP0.X = udtAccess.Width / 2 - udtAccess.OpenWidth / 2 : dpP0.Y = udtAccess.Height / 2 - udtAccess.OpenHeight / 2 + udtAccess.OpenHeight
    dpP1.X = udtAccess.Width / 2 + udtAccess.OpenWidth / 2 : dpP1.Y = udtAccess.Height / 2 - udtAccess.OpenHeight / 2 + udtAccess.OpenHeight
    AddLineBP(dpP0, dpP1)
    dpP0.X = udtAccess.Width / 2 + udtAccess.OpenWidth / 2 : dpP0.Y = udtAccess.Height / 2 - udtAccess.OpenHeight / 2
    dpP1.X = udtAccess.Width / 2 + udtAccess.OpenWidth / 2 : dpP1.Y = udtAccess.Height / 2 - udtAccess.OpenHeight / 2 + udtAccess.OpenHeight
    AddLineBP(dpP0, dpP1)

    gActiveCAD.SetColor(-1, colUFront) : gActiveCAD.SetLineType(-1, 0)
    ' The line across the notches uses line type 1, and type 0 is restored after it.
    gActiveCAD.SetLineType(-1, 1)
    dpP0.X = udtAccess.Width - (udtAccess.Depth / 2)
    dpP0.Y = udtAccess.Height + (udtAccess.Depth / 2)
    dpP1.X = (udtAccess.Depth / 2)
    dpP1.Y = udtAccess.Height + udtAccess.Depth / 2
    AddLineBP(dpP0, dpP1)

    gActiveCAD.SetColor(-1, colUFront) : gActiveCAD.SetLineType(-1, 0)
    dpP0.X = udtAccess.Width / 4 : dpP0.Y = udtAccess.Height / 2 : gsPieceName = "Armband Case" : DrawText(dpP0, 100)

    ' Facing.
    gActiveCAD.SetLayer(-1, 102)
    gActiveCAD.SetColor(-1, colUSFront)
    ' The facing repeats the window rectangle at the same coordinates on layer 102, so it lies
    ' over the body's window before the SeparatePieces calls.
    dpP0.X = udtAccess.Width / 2 - udtAccess.OpenWidth / 2 : dpP0.Y = udtAccess.Height / 2 - udtAccess.OpenHeight / 2
    dpP1.X = udtAccess.Width / 2 + udtAccess.OpenWidth / 2 : dpP1.Y = udtAccess.Height / 2 - udtAccess.OpenHeight / 2
    AddLineBP(dpP0, dpP1)
    dpP0.X = udtAccess.Width / 2 - udtAccess.OpenWidth / 2 : dpP0.Y = udtAccess.Height / 2 - udtAccess.OpenHeight / 2
    dpP1.X = udtAccess.Width / 2 - udtAccess.OpenWidth / 2 : dpP1.Y = udtAccess.Height / 2 - udtAccess.OpenHeight / 2 + udtAccess.OpenHeight
    AddLineBP(dpP0, dpP1)
    dpP0.X = udtAccess.Width / 2 - udtAccess.OpenWidth / 2 : dpP0.Y = udtAccess.Height / 2 - udtAccess.OpenHeight / 2 + udtAccess.OpenHeight
    dpP1.X = udtAccess.Width / 2 + udtAccess.OpenWidth / 2 : dpP1.Y = udtAccess.Height / 2 - udtAccess.OpenHeight / 2 + udtAccess.OpenHeight
    AddLineBP(dpP0, dpP1)
    dpP0.X = udtAccess.Width / 2 + udtAccess.OpenWidth / 2 : dpP0.Y = udtAccess.Height / 2 - udtAccess.OpenHeight / 2
    dpP1.X = udtAccess.Width / 2 + udtAccess.OpenWidth / 2 : dpP1.Y = udtAccess.Height / 2 - udtAccess.OpenHeight / 2 + udtAccess.OpenHeight
    AddLineBP(dpP0, dpP1)

    dpP0.X = udtAccess.Width / 2 - (udtAccess.OpenWidth / 3) : dpP0.Y = 3 / 2 : gsPieceName = "Facing" : DrawText(dpP0, 102)

    ' Armband.
    gActiveCAD.SetLayer(-1, 101)
    gActiveCAD.SetColor(-1, colUCFront)
    ' B = Circum / 2 + A, with A fixed at 2. Circum 12 gives an armband 8 long and Height tall,
    ' with a marking line at half height.
    Dim A As Double : A = 2
    Dim B As Double : B = (udtAccess.Circum / 2) + A
    dpP0.X = 0 : dpP0.Y = 0 : dpP1.X = 0 : dpP1.Y = udtAccess.Height
    AddLineBP(dpP0, dpP1)
    dpP0.X = 0 : dpP0.Y = udtAccess.Height : dpP1.X = B : dpP1.Y = udtAccess.Height
    AddLineBP(dpP0, dpP1)
    dpP0.X = B : dpP0.Y = udtAccess.Height : dpP1.X = B : dpP1.Y = 0
    AddLineBP(dpP0, dpP1)
    dpP0.X = 0 : dpP0.Y = 0 : dpP1.X = B : dpP1.Y = 0
    AddLineBP(dpP0, dpP1)
    dpP0.X = 0 : dpP0.Y = udtAccess.Height / 2 : dpP1.X = B : dpP1.Y = udtAccess.Height / 2
    DrawMarkings(dpP0, dpP1)
    dpP0.X = 1 : dpP0.Y = 3 / 2 : gsPieceName = "Armband" : DrawText(dpP0, 101)

    ' Only the body's seam call passes True; the armband and facing pass False.
    If udtSetting.SeamAll > 0 Then AddSeams(100, colUFront, True)
    If udtSetting.SeamAll > 0 Then AddSeams(101, colUCFront, False)
    If udtSetting.SeamAll > 0 Then AddSeams(102, colUSFront, False)

    ' The armband gets (1.5·Width, 1.5·Height) and the facing (1.5·Width, 0). The body is not
    ' passed.
    dpP0.X = udtAccess.Width * 1.5 : dpP0.Y = udtAccess.Height * 1.5 : SeparatePieces(101, dpP0)
    dpP0.X = udtAccess.Width * 1.5 : dpP0.Y = 0 : SeparatePieces(102, dpP0)
End Sub

End Module
