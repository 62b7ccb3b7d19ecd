''' <summary>
''' Draws cape, capelet, shrug and cloak pattern pieces into the active CAD drawing, one routine per
''' garment, sized from neck circumference, chest, centre back and finished-length values. Each
''' routine picks a layer and colour per piece, places lines, arcs, markings and a name label, then
''' tags centre lines by fetching the last entity's handle. It adds seam allowances only when
''' SeamAll is positive and passes extra layers to SeparatePieces. All routines share the
''' module-level scratch points and lengths, so each one reassigns what it reads, and leftover
''' values from an earlier call must not be relied on.
''' </summary>
Module modJacketsVintage
	''' <summary>
	''' Scratch points shared by every routine. Each routine overwrites them just before passing
	''' them to the drawing helpers, and some calls pass them in and out again, so a value only
	''' holds between two consecutive assignments.
	''' </summary>
	Dim dpP0, dpP1, dpP2 As Point2d
    ''' <summary>
    ''' In VB.NET all six names here are Double. PleatedCapelet and LayeredCape use this LegLength,
    ''' while DecoCapelet, PetalCapelet and WenchCape declare a local LegLength that hides it.
    ''' ArcLength1 to ArcLength5 carry the arc lengths measured on the PleatedCapelet collar to the
    ''' band pieces drawn later in that routine.
    ''' </summary>
    Dim LegLength, ArcLength1, ArcLength2, ArcLength3, ArcLength4, ArcLength5 As Double
    ''' <summary>
    ''' Holds the finished length plus centre back as a whole number. Assigning a Double to this
    ''' Integer rounds to nearest with ties to even, so 10.5 becomes 10 and 11.5 becomes 12.
    ''' LayeredCape and CrossoverWrap declare their own local of the same name.
    ''' </summary>
    Dim iFinLength As Integer

    ''' <summary>
    ''' Holds the result of gActiveCAD.Last. Mirror or copy data is attached only when it is True.
    ''' </summary>
    Dim bReturnVal As Boolean

    ''' <summary>
    ''' P0 to P10 hold computed positions: intersection results, points located along lines and
    ''' arcs, and midpoints where markings go. P10 is mostly the marking spot. PleatedCapelet keeps
    ''' P2 to P9 as its collar stations, and LayeredCape keeps P2, P3, P6 and P7 for its layer cut
    ''' lines.
    ''' </summary>
    Dim P0 As Point2d
    Dim P1 As Point2d
    Dim P2 As Point2d
    Dim P3 As Point2d
    Dim P4 As Point2d
    Dim P5 As Point2d
    Dim P6 As Point2d
    Dim P7 As Point2d
    Dim P8 As Point2d
    Dim P9 As Point2d
    Dim P10 As Point2d
    ''' <summary>
    ''' GetSkirtFinLength fills these in every routine except GatheredCloak, which sets
    ''' FrontFinLength itself. Only FrontFinLength is read afterwards.
    ''' </summary>
    Dim FrontFinLength, BackFinLength As Double
    Dim SideFrontFinLength, SideBackFinLength As Double
    ''' <summary>
    ''' GetChest fills these. Only FChest is read, as the piece width in PleatedShrug and
    ''' CrossoverWrap.
    ''' </summary>
    Dim FChest, BChest As Double
    ''' <summary>
    ''' Only GatheredCloak uses these four points and FExtension.
    ''' </summary>
    Dim CfHem, CbHem As Point2d
    Dim CfNeckPt, CbNeckPt As Point2d
    Dim FExtension As Double

    ''' <summary>
    ''' Draws three pieces: a capelet layer on layer 100, a shorter overlay on layer 101 derived
    ''' from the first layer's slanted side, and a straight neck bow on layer 107. The bow is sized
    ''' from the first layer's neck curve.
    ''' </summary>
    Friend Sub DecoCapelet()

        gActiveCAD.SetLayer((-1), (100))
        gActiveCAD.SetColor((-1), (colUFront))

        GetSkirtFinLength(FrontFinLength, BackFinLength, SideFrontFinLength, SideBackFinLength)
        GetChest(FChest, BChest)

        ' Treats the neck circumference as a circle and takes its radius, so NeckCir 14 gives
        ' about 2.23. Twice this value sets both the horizontal and vertical reach of the neck
        ' curve.
        Dim NeckRadius As Double = modStructures.udtMeas.NeckCir / (2 * 3.14159265358979)

        ' Example: FrontFinLength -20.4 and Cb 16.6 give 20, then 20 + 17 = 37.
        iFinLength = Math.Abs(FrontFinLength)
        iFinLength = iFinLength + CInt(modStructures.udtMeas.Cb)

        ' The neck curve runs from the front top (0, iFinLength) to (-2·NeckRadius, iFinLength +
        ' 2·NeckRadius). Its second point sits 0.25 left of the start at the same height.
        dpP0.X = 0
        dpP0.Y = iFinLength
        dpP1.X = -0.25
        dpP1.Y = iFinLength
        dpP2.X = -NeckRadius * 2
        dpP2.Y = iFinLength + (NeckRadius * 2)
        AddArcBP(dpP0, dpP1, dpP2)
        Dim HemPt, CbPt As Point2d
        ' This local hides the module field and keeps the neck curve length for the bow. It must
        ' be measured before dpP0 to dpP2 are reused.
        Dim LegLength As Double = LENGTHOFARC(dpP0, dpP1, dpP2)
        CircleMarking(dpP0)

        ' Draws the straight front edge from the neck start down to the origin, the front hem
        ' corner.
        dpP0.X = 0
        dpP0.Y = iFinLength
        dpP1.X = 0
        dpP1.Y = 0
        AddLineBP(dpP0, dpP1)

        ' The CB line runs along the top edge at Y = iFinLength + 2·NeckRadius, from the neck end
        ' to 2·iFinLength further left. It is pushed SeamAll past each end so it reaches across
        ' the seam allowance.
        dpP0.X = -(NeckRadius * 2 - udtSetting.SeamAll)
        dpP0.Y = iFinLength + (NeckRadius * 2)
        dpP1.X = -(NeckRadius * 2 + (iFinLength + iFinLength * 1) + udtSetting.SeamAll)
        dpP1.Y = iFinLength + (NeckRadius * 2)
        DrawCB(dpP0, dpP1)
        ' This must follow DrawCB directly so the last entity fetched is the CB line.
        bReturnVal = gActiveCAD.Last(glEHandle0)
        If bReturnVal = True Then SetMirrorLineXData(glEHandle0)

        ' The slanted outer edge runs from the far top corner down to (-(2·NeckRadius +
        ' iFinLength), 0). As a result, the hem spans 2·NeckRadius + iFinLength while the top edge
        ' reaches 2·iFinLength past the neck.
        dpP0.X = -(NeckRadius * 2 + (iFinLength + iFinLength * 1))
        dpP0.Y = iFinLength + (NeckRadius * 2)
        dpP1.X = -(NeckRadius * 2 + iFinLength)
        dpP1.Y = 0
        AddLineBP(dpP0, dpP1)

        ' Draws the hem line that closes the first layer's outline.
        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = -(NeckRadius * 2 + iFinLength)
        dpP1.Y = 0
        AddLineBP(dpP0, dpP1)

        dpP0.X = -5
        dpP0.Y = iFinLength / 2
        ' The label calls take no name argument, so gsPieceName is set right before each one.
        gsPieceName = "Deco Capelet - Layer 1"
        DrawStyleText(dpP0, 100)

        ' The second layer reuses the neck curve, but its front edge stops a quarter of iFinLength
        ' above the hem. Its outer edge is rebuilt from points derived from the first layer's
        ' slanted side.
        gActiveCAD.SetLayer((-1), (101))
        gActiveCAD.SetColor((-1), (colUCFront))

        'Draw  curve
        dpP0.X = 0
        dpP0.Y = iFinLength
        dpP1.X = -0.25
        dpP1.Y = iFinLength
        dpP2.X = -NeckRadius * 2
        dpP2.Y = iFinLength + (NeckRadius * 2)
        AddArcBP(dpP0, dpP1, dpP2)
        CircleMarking(dpP0)

        dpP0.X = 0
        dpP0.Y = iFinLength
        dpP1.X = 0
        ' The front edge of this layer ends at Y = iFinLength / 4, which is 9.25 for iFinLength
        ' 37.
        dpP1.Y = iFinLength * 0.25
        AddLineBP(dpP0, dpP1)

        dpP0.X = -(NeckRadius * 2 + (iFinLength + iFinLength * 1))
        dpP0.Y = iFinLength + (NeckRadius * 2)
        dpP1.X = -(NeckRadius * 2 + iFinLength)
        dpP1.Y = 0
        ' dpP0 and dpP1 are again the ends of the first layer's slanted side. P0 is derived from
        ' the lower end and P1 from the upper end, each using a quarter of iFinLength, with
        ' gdRAngle and its negative. Together they define the overlay's outer edge.
        Locate(dpP1, dpP0, iFinLength * 0.25, P0)
        LinePt(P0, dpP1, iFinLength * 0.25, gdRAngle, P0)

        Locate(dpP0, dpP1, iFinLength * 0.25, P1)
        LinePt(P1, dpP0, iFinLength * 0.25, -gdRAngle, P1)

        'find int along the lower edge
        dpP0.X = 0
        ' HemPt is where the P1–P0 line meets the horizontal line at the overlay's hem height.
        dpP0.Y = iFinLength * 0.25
        dpP1.X = -(NeckRadius * 2 + iFinLength)
        dpP1.Y = iFinLength * 0.25
        FindInt(P1, P0, dpP0, dpP1, HemPt)

        'find int along CB
        dpP0.X = -(NeckRadius * 2)
        ' CbPt is where the same edge meets the top edge. The second point here reaches
        ' 1.75·iFinLength past the neck end.
        dpP0.Y = iFinLength + (NeckRadius * 2)
        dpP1.X = -(NeckRadius * 2 + ((iFinLength) + iFinLength * 0.75))
        dpP1.Y = iFinLength + (NeckRadius * 2)
        FindInt(P0, P1, dpP0, dpP1, CbPt)

        'draw cb line
        dpP0.X = -(NeckRadius * 2 - udtSetting.SeamAll)
        ' The overlay's CB line ends SeamAll beyond CbPt, matching the seam extension on the first
        ' layer.
        dpP0.Y = iFinLength + (NeckRadius * 2)
        dpP1.X = CbPt.X - udtSetting.SeamAll
        dpP1.Y = CbPt.Y
        DrawCB(dpP0, dpP1)
        bReturnVal = gActiveCAD.Last(glEHandle0)
        If bReturnVal = True Then SetMirrorLineXData(glEHandle0)

        ' HemPt and CbPt both come from FindInt above, so these closing lines must follow those
        ' calls.
        AddLineBP(HemPt, CbPt)
        dpP0.X = 0
        dpP0.Y = iFinLength * 0.25
        AddLineBP(dpP0, HemPt)
        dpP0.X = -5
        dpP0.Y = iFinLength / 2
        gsPieceName = "Deco Capelet - Layer 2"
        DrawText(dpP0, 101)

        gActiveCAD.SetLayer((-1), (107))
        gActiveCAD.SetColor((-1), (colUCBack))

        ' The neck bow is a 2-unit strip LegLength + 15 long. Its CB at X = 0 is extended by
        ' SeamAll top and bottom.
        dpP0.X = LegLength + 15
        dpP0.Y = 0
        dpP1.X = LegLength + 15
        dpP1.Y = 2
        AddLineBP(dpP0, dpP1)
        dpP0.X = 0
        dpP0.Y = -udtSetting.SeamAll
        dpP1.X = 0
        dpP1.Y = 2 + udtSetting.SeamAll
        DrawCB(dpP0, dpP1)

        dpP0.X = 0
        dpP0.Y = 2
        dpP1.X = LegLength + 15
        dpP1.Y = 2
        AddLineBP(dpP0, dpP1)
        ' Circles on both long edges sit LegLength from the CB end, the length of the neck curve.
        Locate(dpP0, dpP1, LegLength, P10)
        Call CircleMarking(P10)

        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = LegLength + 15
        dpP1.Y = 0
        AddLineBP(dpP0, dpP1)
        Locate(dpP0, dpP1, LegLength, P10)
        Call CircleMarking(P10)

        dpP0.X = (LegLength + 15) / 2
        dpP0.Y = 1
        gsPieceName = "Deco Capelet - Neck Bow"
        DrawText(dpP0, 107)

        ' Seams are added per layer before any layer is separated.
        If udtSetting.SeamAll > 0 Then AddSeams(100, colUFront, True)
        If udtSetting.SeamAll > 0 Then AddSeams(101, colUCFront, True)
        If udtSetting.SeamAll > 0 Then AddSeams(107, colUCBack, True)

        ' The overlay receives (0, -(iFinLength + 8)) and the bow (5, 0). Layer 100 is never
        ' passed, so it keeps its drawn position.
        dpP0.X = 0
        dpP0.Y = -(iFinLength + 8)
        Call SeparatePieces(101, dpP0)
        dpP0.X = 5
        dpP0.Y = 0
        Call SeparatePieces(107, dpP0)
    End Sub

    ''' <summary>
    ''' Draws a petal capelet on layer 100, a neck facing on layer 104 and a bias neck binding on
    ''' layer 101. The binding length is the measured neck curve.
    ''' </summary>
    Friend Sub PetalCapelet()

        gActiveCAD.SetLayer((-1), (100))
        gActiveCAD.SetColor((-1), (colUFront))

        GetSkirtFinLength(FrontFinLength, BackFinLength, SideFrontFinLength, SideBackFinLength)
        GetChest(FChest, BChest)

        Dim NeckRadius As Double = modStructures.udtMeas.NeckCir / (2 * 3.14159265358979)

        iFinLength = Math.Abs(FrontFinLength)
        iFinLength = iFinLength + CInt(modStructures.udtMeas.Cb)

        ' The points (0, 0), (-NeckRadius, NeckRadius) and (-2·NeckRadius, 0) lie on the circle of
        ' radius NeckRadius centred at (-NeckRadius, 0). An arc through them is a half circle
        ' whose length is half of NeckCir, for example 7 for NeckCir 14.
        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = -(NeckRadius)
        dpP1.Y = NeckRadius
        dpP2.X = -(NeckRadius * 2)
        dpP2.Y = 0
        AddArcBP(dpP0, dpP1, dpP2)
        Dim LegLength As Double = LENGTHOFARC(dpP0, dpP1, dpP2)
        ' Filled circles sit a quarter of the neck length in from each end, found by walking the
        ' arc from either end.
        LocatePtArc(dpP0, dpP1, dpP2, LegLength * 0.25, P10)
        FilledCircleMarking(P10)
        LocatePtArc(dpP2, dpP1, dpP0, LegLength * 0.25, P10)
        FilledCircleMarking(P10)

        ' Draws a CF line from the top of the neck curve up 6 units, with a filled circle at the
        ' neck and an open circle at the top.
        dpP0.X = -NeckRadius
        dpP0.Y = NeckRadius
        dpP1.X = -NeckRadius
        dpP1.Y = NeckRadius + 6
        DrawCF(dpP0, dpP1)
        FilledCircleMarking(dpP0)
        CircleMarking(dpP1)

        ' This line runs right from the neck end at the origin to 0.33·iFinLength plus SeamAll.
        ' Its handle gets mirror data.
        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = iFinLength * 0.33 + udtSetting.SeamAll
        dpP1.Y = 0
        DrawCF(dpP0, dpP1)
        bReturnVal = gActiveCAD.Last(glEHandle0)
        If bReturnVal = True Then SetMirrorLineXData(glEHandle0)

        ' The matching line beyond the other neck end gets copy data with a count of 3 instead of
        ' mirror data.
        dpP0.X = -(NeckRadius * 2)
        dpP0.Y = 0
        dpP1.X = -(iFinLength * 0.33 + NeckRadius * 2 + udtSetting.SeamAll)
        dpP1.Y = 0
        DrawCF(dpP0, dpP1)
        bReturnVal = gActiveCAD.Last(glEHandle0)
        If bReturnVal = True Then SetNumCopiesXData(glEHandle0, 3)

        ' Two curves rise from the lower corners, 0.33·iFinLength beyond each neck end, to a
        ' shared tip at (-NeckRadius, NeckRadius + iFinLength). With iFinLength 37 and NeckRadius
        ' 2.23, the corners sit at X = 12.21 and X = -16.67.
        dpP0.X = iFinLength * 0.33
        dpP0.Y = 0
        dpP1.X = iFinLength * 0.33
        dpP1.Y = 0.25
        dpP2.X = -NeckRadius
        dpP2.Y = NeckRadius + iFinLength
        AddArcBP(dpP0, dpP1, dpP2)
        dpP0.X = -(iFinLength * 0.33 + NeckRadius * 2)
        dpP0.Y = 0
        dpP1.X = -(iFinLength * 0.33 + NeckRadius * 2)
        dpP1.Y = 0.25
        dpP2.X = -NeckRadius
        dpP2.Y = NeckRadius + iFinLength
        AddArcBP(dpP0, dpP1, dpP2)

        ' Draws a grainline at the left neck end, from 0.75·iFinLength down to NeckRadius.
        dpP0.X = -(NeckRadius * 2)
        dpP0.Y = iFinLength * 0.75
        dpP1.X = -(NeckRadius * 2)
        dpP1.Y = NeckRadius
        DrawGrainline(dpP0, dpP1)

        dpP0.X = -NeckRadius
        dpP0.Y = iFinLength / 2
        gsPieceName = "Petal Capelet"
        DrawStyleText(dpP0, 100)

        ' The facing is a box 1 unit wider than the neck on each side and NeckRadius + 8 tall. The
        ' same half-circle neck is cut from its base, and short base segments join the box sides
        ' to the curve ends.
        gActiveCAD.SetLayer((-1), (104))
        gActiveCAD.SetColor((-1), (colUBack))

        dpP0.X = 1
        dpP0.Y = 0
        dpP1.X = 1
        dpP1.Y = NeckRadius + 8
        AddLineBP(dpP0, dpP1)

        dpP0.X = -(NeckRadius * 2 + 1)
        dpP0.Y = 0
        dpP1.X = -(NeckRadius * 2 + 1)
        dpP1.Y = NeckRadius + 8
        AddLineBP(dpP0, dpP1)

        dpP0.X = 1
        dpP0.Y = NeckRadius + 8
        dpP1.X = -(NeckRadius * 2 + 1)
        dpP1.Y = NeckRadius + 8
        AddLineBP(dpP0, dpP1)

        dpP0.X = -(NeckRadius * 2 + 1)
        dpP0.Y = 0
        dpP1.X = -(NeckRadius * 2)
        dpP1.Y = 0
        AddLineBP(dpP0, dpP1)

        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = 1
        dpP1.Y = 0
        AddLineBP(dpP0, dpP1)

        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = -NeckRadius
        dpP1.Y = NeckRadius
        dpP2.X = -(NeckRadius * 2)
        dpP2.Y = 0
        AddArcBP(dpP0, dpP1, dpP2)

        dpP0.X = -NeckRadius
        dpP0.Y = NeckRadius
        dpP1.X = -NeckRadius
        dpP1.Y = NeckRadius + 6
        DrawCF(dpP0, dpP1)
        FilledCircleMarking(dpP0)
        CircleMarking(dpP1)

        dpP0.X = -(NeckRadius * 2)
        dpP0.Y = NeckRadius
        dpP1.X = -(NeckRadius * 2)
        dpP1.Y = NeckRadius + 6
        DrawGrainline(dpP0, dpP1)

        dpP0.X = -NeckRadius
        dpP0.Y = 7
        gsPieceName = "Petal Capelet - Facing"
        DrawText(dpP0, 104)

        gActiveCAD.SetLayer((-1), (101))
        gActiveCAD.SetColor((-1), (colUCFront))

        ' The binding is a 0.75-tall strip exactly LegLength long, the measured neck curve, so it
        ' covers the neck edge end to end.
        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = 0
        dpP1.Y = 0.75
        AddLineBP(dpP0, dpP1)
        dpP0.X = 0
        dpP0.Y = 0.75
        dpP1.X = LegLength
        dpP1.Y = 0.75
        AddLineBP(dpP0, dpP1)
        dpP0.X = LegLength
        dpP0.Y = 0.75
        dpP1.X = LegLength
        dpP1.Y = 0
        AddLineBP(dpP0, dpP1)
        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = LegLength
        dpP1.Y = 0
        AddLineBP(dpP0, dpP1)
        dpP0.X = LegLength / 2
        dpP0.Y = 0.25
        dpP1.X = LegLength / 2
        dpP1.Y = 1
        ' The grainline is drawn at -gd45Angle across the strip.
        DrawBiasGrainline(dpP0, dpP1, -gd45Angle)

        dpP0.X = 1
        dpP0.Y = 0.375
        gsPieceName = "Petal Capelet - Neck Binding"
        DrawText(dpP0, 101)

        If udtSetting.SeamAll > 0 Then AddSeams(100, colUFront, False)
        If udtSetting.SeamAll > 0 Then AddSeams(101, colUCFront, False)
        If udtSetting.SeamAll > 0 Then AddSeams(104, colUBack, False)

        ' The facing is passed (-2·NeckRadius, -17) and the binding (0, -6). The capelet on layer
        ' 100 stays put.
        dpP0.X = -(NeckRadius * 2)
        dpP0.Y = -17
        SeparatePieces(104, dpP0)
        dpP0.X = 0
        dpP0.Y = -6
        SeparatePieces(101, dpP0)
    End Sub
    ''' <summary>
    ''' Draws a cape front on layer 100, a lining of almost the same outline on layer 104 and a
    ''' triangular hood on layer 101. It adds zig-zag ruffle guides and matching rectangle and
    ''' circle marks.
    ''' </summary>
    Friend Sub WenchCape()

        ' Unlike the other routines, this value is half of NeckCir, not a circle radius, so
        ' NeckCir 14 gives 7.
        Dim NeckRadius As Double = modStructures.udtMeas.NeckCir / 2

        gActiveCAD.SetLayer((-1), (100))
        gActiveCAD.SetColor((-1), (colUFront))

        GetSkirtFinLength(FrontFinLength, BackFinLength, SideFrontFinLength, SideBackFinLength)
        GetChest(FChest, BChest)

        iFinLength = Math.Abs(FrontFinLength)
        iFinLength = iFinLength + CInt(modStructures.udtMeas.Cb)

        ' Draws the front edge from (0, iFinLength) down to the origin, with a rectangle mark at
        ' its midpoint.
        dpP0.X = 0
        dpP0.Y = iFinLength
        dpP1.X = 0
        dpP1.Y = 0
        AddLineBP(dpP0, dpP1)
        LocateMid(dpP0, dpP1, P3)
        Call RectangleMarking(P3)

        ' A short 2-unit top edge runs left of the front. A ruffle guide then continues it to
        ' 0.7·NeckRadius.
        dpP0.X = 0
        dpP0.Y = iFinLength
        dpP1.X = -2
        dpP1.Y = iFinLength
        AddLineBP(dpP0, dpP1)

        'draw ruffles
        dpP0.X = -2
        dpP0.Y = iFinLength
        dpP1.X = -(NeckRadius * 0.7)
        dpP1.Y = iFinLength
        Call DrawMarkings(dpP0, dpP1)
        LocateMid(dpP0, dpP1, P3)
        Call FilledRectangleMarking(P3)
        ' Four zig-zag segments start at X = -0.7·NeckRadius and step 0.5 right each time, while Y
        ' alternates between iFinLength and iFinLength - 2. They end 2 units right of where they
        ' start.
        dpP0.X = -(NeckRadius * 0.7)
        dpP0.Y = iFinLength
        dpP1.X = -(NeckRadius * 0.7 - 0.5)
        dpP1.Y = iFinLength - 2
        Call DrawMarkings(dpP0, dpP1)
        dpP0.X = -(NeckRadius * 0.7 - 0.5)
        dpP0.Y = iFinLength - 2
        dpP1.X = -(NeckRadius * 0.7 - 1)
        dpP1.Y = iFinLength
        Call DrawMarkings(dpP0, dpP1)
        dpP0.X = -(NeckRadius * 0.7 - 1)
        dpP0.Y = iFinLength
        dpP1.X = -(NeckRadius * 0.7 - 1.5)
        dpP1.Y = iFinLength - 2
        Call DrawMarkings(dpP0, dpP1)
        dpP0.X = -(NeckRadius * 0.7 - 1.5)
        dpP0.Y = iFinLength - 2
        dpP1.X = -(NeckRadius * 0.7 - 2)
        dpP1.Y = iFinLength
        Call DrawMarkings(dpP0, dpP1)

        'draw ruffles
        dpP0.X = (-NeckRadius)
        ' The second guide climbs the edge at X = -NeckRadius, from 0.3·NeckRadius to NeckRadius -
        ' 2 above iFinLength. With NeckRadius 7, that is iFinLength + 2.1 to iFinLength + 5.
        dpP0.Y = iFinLength + (NeckRadius * 0.3)
        dpP1.X = (-NeckRadius)
        dpP1.Y = iFinLength + (NeckRadius - 2)
        Call DrawMarkings(dpP0, dpP1)
        LocateMid(dpP0, dpP1, P3)
        Call FilledRectangleMarking(P3)
        dpP0.X = (-NeckRadius)
        dpP0.Y = iFinLength + (NeckRadius)
        dpP1.X = (-NeckRadius)
        dpP1.Y = iFinLength + (NeckRadius - 2)
        AddLineBP(dpP0, dpP1)

        ' Four zig-zag segments go out to X = -NeckRadius - 2 and back, each 0.5 higher, covering
        ' 2 units upward.
        dpP0.X = (-NeckRadius)
        dpP0.Y = iFinLength + (NeckRadius * 0.3)
        dpP1.X = (-NeckRadius - 2)
        dpP1.Y = iFinLength + (NeckRadius * 0.3) + 0.5
        Call DrawMarkings(dpP0, dpP1)
        dpP0.X = (-NeckRadius - 2)
        dpP0.Y = iFinLength + (NeckRadius * 0.3) + 0.5
        dpP1.X = (-NeckRadius)
        dpP1.Y = iFinLength + (NeckRadius * 0.3) + 1
        Call DrawMarkings(dpP0, dpP1)
        dpP0.X = (-NeckRadius)
        dpP0.Y = iFinLength + (NeckRadius * 0.3) + 1
        dpP1.X = (-NeckRadius - 2)
        dpP1.Y = iFinLength + (NeckRadius * 0.3) + 1.5
        Call DrawMarkings(dpP0, dpP1)
        dpP0.X = (-NeckRadius - 2)
        dpP0.Y = iFinLength + (NeckRadius * 0.3) + 1.5
        dpP1.X = (-NeckRadius)
        dpP1.Y = iFinLength + (NeckRadius * 0.3) + 2
        Call DrawMarkings(dpP0, dpP1)

        ' The edge at X = -2 and the edge at Y = iFinLength + NeckRadius - 2 close the step
        ' between the short top edge and the ruffle edge. Each gets a filled circle at its
        ' midpoint.
        dpP0.X = (-2)
        dpP0.Y = iFinLength + (NeckRadius - 2)
        dpP1.X = (-2)
        dpP1.Y = iFinLength
        AddLineBP(dpP0, dpP1)
        LocateMid(dpP0, dpP1, P3)
        FilledCircleMarking(P3)

        dpP0.X = (-NeckRadius)
        dpP0.Y = iFinLength + (NeckRadius - 2)
        dpP1.X = (-2)
        dpP1.Y = iFinLength + (NeckRadius - 2)
        AddLineBP(dpP0, dpP1)
        LocateMid(dpP0, dpP1, P3)
        FilledCircleMarking(P3)

        ' The top edge runs from (-NeckRadius, iFinLength + NeckRadius) a further iFinLength to
        ' the left.
        dpP0.X = (-NeckRadius)
        dpP0.Y = iFinLength + (NeckRadius)
        dpP1.X = (-NeckRadius - iFinLength)
        dpP1.Y = iFinLength + (NeckRadius)
        AddLineBP(dpP0, dpP1)
        LocateMid(dpP0, dpP1, P3)
        Call RectangleMarking(P3)

        ' The outer hem curve runs from the origin to the far end of the top edge. Its midpoint P0
        ' anchors the grainline.
        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = (-0.25)
        dpP1.Y = 0
        dpP2.X = (-NeckRadius - iFinLength)
        dpP2.Y = iFinLength + (NeckRadius)
        AddArcBP(dpP0, dpP1, dpP2)

        LocateMidArc(dpP0, dpP1, dpP2, P0)

        ' The grainline joins the curve midpoint and the inner corner (-NeckRadius, iFinLength),
        ' trimmed by 2 at each end.
        dpP0.X = (-NeckRadius)
        dpP0.Y = iFinLength
        Locate(P0, dpP0, 2, P1)
        Locate(dpP0, P0, 2, P2)
        DrawGrainline(P1, P2)

        dpP0.X = (-3)
        dpP0.Y = iFinLength - 2
        dpP1.X = (-3)
        dpP1.Y = 2
        DrawGrainline(dpP0, dpP1)

        dpP0.X = (-NeckRadius)
        dpP0.Y = iFinLength
        dpP1.X = (-2)
        dpP1.Y = iFinLength + (NeckRadius - 2)
        ' P0 is located 2 from (-NeckRadius, iFinLength) toward (-2, iFinLength + NeckRadius - 2).
        ' The diagonal CB line runs from that far point to P0, with circles at both ends.
        Locate(dpP0, dpP1, 2, P0)
        DrawCB(dpP1, P0)
        bReturnVal = gActiveCAD.Last(glEHandle0)
        If bReturnVal = True Then SetMirrorLineXData(glEHandle0)
        Call CircleMarking(P0)
        Call CircleMarking(dpP1)
        dpP0.X = P0.X + 0.25
        dpP0.Y = P0.Y
        gsPieceName = "B"

        dpP0.X = dpP1.X + 0.25
        dpP0.Y = dpP1.Y
        gsPieceName = "A"

        ' This local LegLength is the diagonal CB length and sizes the hood. With NeckRadius 7,
        ' the full diagonal is √50 ≈ 7.07, so with P0 2 along it LegLength is about 5.07.
        Dim LegLength As Double = LINELENGTH(dpP1, P0)

        dpP0.X = (-NeckRadius)
        dpP0.Y = iFinLength / 2
        gsPieceName = "Wench Cape"
        DrawStyleText(dpP0, 100)

        gActiveCAD.SetLayer((-1), (104))
        gActiveCAD.SetColor((-1), (colUBack))

        ' The lining repeats the front's outline, but its top edge runs straight to -NeckRadius
        ' with no step and no CB line.
        dpP0.X = 0
        dpP0.Y = iFinLength
        dpP1.X = 0
        dpP1.Y = 0
        AddLineBP(dpP0, dpP1)
        LocateMid(dpP0, dpP1, P3)
        Call RectangleMarking(P3)

        dpP0.X = 0
        dpP0.Y = iFinLength
        dpP1.X = (-NeckRadius)
        dpP1.Y = iFinLength
        AddLineBP(dpP0, dpP1)
        LocateMid(dpP0, dpP1, P3)
        Call FilledRectangleMarking(P3)

        'draw ruffles
        dpP0.X = -(NeckRadius * 0.7)
        dpP0.Y = iFinLength
        dpP1.X = -(NeckRadius * 0.7 - 0.5)
        dpP1.Y = iFinLength - 2
        Call DrawMarkings(dpP0, dpP1)
        dpP0.X = -(NeckRadius * 0.7 - 0.5)
        dpP0.Y = iFinLength - 2
        dpP1.X = -(NeckRadius * 0.7 - 1)
        dpP1.Y = iFinLength
        Call DrawMarkings(dpP0, dpP1)
        dpP0.X = -(NeckRadius * 0.7 - 1)
        dpP0.Y = iFinLength
        dpP1.X = -(NeckRadius * 0.7 - 1.5)
        dpP1.Y = iFinLength - 2
        Call DrawMarkings(dpP0, dpP1)
        dpP0.X = -(NeckRadius * 0.7 - 1.5)
        dpP0.Y = iFinLength - 2
        dpP1.X = -(NeckRadius * 0.7 - 2)
        dpP1.Y = iFinLength
        Call DrawMarkings(dpP0, dpP1)

        'draw ruffles
        dpP0.X = (-NeckRadius)
        dpP0.Y = iFinLength + (NeckRadius)
        dpP1.X = (-NeckRadius)
        dpP1.Y = iFinLength
        AddLineBP(dpP0, dpP1)
        LocateMid(dpP0, dpP1, P3)
        Call FilledRectangleMarking(P3)
        dpP0.X = (-NeckRadius)
        dpP0.Y = iFinLength + (NeckRadius * 0.3)
        dpP1.X = (-NeckRadius - 2)
        dpP1.Y = iFinLength + (NeckRadius * 0.3) + 0.5
        Call DrawMarkings(dpP0, dpP1)
        dpP0.X = (-NeckRadius - 2)
        dpP0.Y = iFinLength + (NeckRadius * 0.3) + 0.5
        dpP1.X = (-NeckRadius)
        dpP1.Y = iFinLength + (NeckRadius * 0.3) + 1
        Call DrawMarkings(dpP0, dpP1)
        dpP0.X = (-NeckRadius)
        dpP0.Y = iFinLength + (NeckRadius * 0.3) + 1
        dpP1.X = (-NeckRadius - 2)
        dpP1.Y = iFinLength + (NeckRadius * 0.3) + 1.5
        Call DrawMarkings(dpP0, dpP1)
        dpP0.X = (-NeckRadius - 2)
        dpP0.Y = iFinLength + (NeckRadius * 0.3) + 1.5
        dpP1.X = (-NeckRadius)
        dpP1.Y = iFinLength + (NeckRadius * 0.3) + 2
        Call DrawMarkings(dpP0, dpP1)

        dpP0.X = (-NeckRadius)
        dpP0.Y = iFinLength + (NeckRadius)
        dpP1.X = (-NeckRadius - iFinLength)
        dpP1.Y = iFinLength + (NeckRadius)
        AddLineBP(dpP0, dpP1)
        LocateMid(dpP0, dpP1, P3)
        Call RectangleMarking(P3)

        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = (-0.25)
        dpP1.Y = 0
        dpP2.X = (-NeckRadius - iFinLength)
        dpP2.Y = iFinLength + (NeckRadius)
        AddArcBP(dpP0, dpP1, dpP2)

        LocateMidArc(dpP0, dpP1, dpP2, P0)

        dpP0.X = (-NeckRadius)
        dpP0.Y = iFinLength
        Locate(P0, dpP0, 2, P1)
        Locate(dpP0, P0, 2, P2)
        DrawGrainline(P1, P2)

        dpP0.X = (-3)
        dpP0.Y = iFinLength - 2
        dpP1.X = (-3)
        dpP1.Y = 2
        DrawGrainline(dpP0, dpP1)

        dpP0.X = (-NeckRadius)
        dpP0.Y = iFinLength / 2
        gsPieceName = "Wench Cape Lining"
        DrawText(dpP0, 104)

        gActiveCAD.SetLayer((-1), (101))
        gActiveCAD.SetColor((-1), (colUCFront))

        ' The hood is a right triangle whose legs, along X = 0 and the top edge, are LegLength +
        ' NeckRadius long, about 12.07 in the example above, closed by the diagonal back to the
        ' origin. Circles mark the top corner, Y = NeckRadius on the left leg and X = LegLength on
        ' the top.
        dpP0.X = 0
        dpP0.Y = LegLength + (NeckRadius)
        dpP1.X = 0
        dpP1.Y = 0
        AddLineBP(dpP0, dpP1)
        CircleMarking(dpP0)

        dpP0.X = 0
        dpP0.Y = (NeckRadius)
        Call CircleMarking(dpP0)
        dpP0.X = 0
        dpP0.Y = LegLength + (NeckRadius)
        dpP1.X = LegLength + (NeckRadius)
        dpP1.Y = LegLength + (NeckRadius)
        AddLineBP(dpP0, dpP1)
        dpP0.X = LegLength
        dpP0.Y = LegLength + (NeckRadius)
        Call CircleMarking(dpP0)

        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = LegLength + (NeckRadius)
        dpP1.Y = LegLength + (NeckRadius)
        AddLineBP(dpP0, dpP1)
        ' The grainline runs from the top-left corner to the diagonal's midpoint, with each end
        ' moved 1 unit along that line.
        LocateMid(dpP0, dpP1, P1)
        P0.X = 0
        P0.Y = LegLength + (NeckRadius)
        Locate(P0, P1, 1, P0)
        Locate(P1, P0, 1, P1)
        DrawGrainline(P0, P1)

        dpP0.X = (NeckRadius) / 2
        dpP0.Y = LegLength + (NeckRadius) - 3
        gsPieceName = "Wench Cape Hood"
        DrawText(dpP0, 101)

        If udtSetting.SeamAll > 0 Then AddSeams(100, colUFront, False)
        If udtSetting.SeamAll > 0 Then AddSeams(104, colUBack, False)
        If udtSetting.SeamAll > 0 Then AddSeams(101, colUCFront, False)

        ' The lining is passed iFinLength + NeckRadius + 3, enough to carry its leftmost point, at
        ' -(NeckRadius + iFinLength), to X = 3. The hood is passed its own height downward.
        dpP0.X = iFinLength + (NeckRadius + 3)
        dpP0.Y = 0
        SeparatePieces(104, dpP0)
        dpP0.X = 5
        dpP0.Y = -(LegLength + (NeckRadius))
        SeparatePieces(101, dpP0)
    End Sub

    ''' <summary>
    ''' Draws one rectangle on layer 100, FChest / 2 wide and iFinLength + TotalFin tall. It has a
    ''' mirrored CF at its right edge and pleat lines placed symmetrically about mid-height.
    ''' </summary>
    Friend Sub PleatedShrug()

        gActiveCAD.SetLayer((-1), (100))
        gActiveCAD.SetColor((-1), (colUFront))

        GetSkirtFinLength(FrontFinLength, BackFinLength, SideFrontFinLength, SideBackFinLength)
        GetChest(FChest, BChest)

        Dim NumEdges As Integer = 2
        Dim PleatLength As Double = 1
        ' TotalFin is 2 × (1 × 2) + 3 = 7, so iFinLength 37 gives a height of 44 and a mid-height
        ' of 22.
        Dim TotalFin As Double = (NumEdges * (PleatLength * 2)) + 3

        iFinLength = Math.Abs(FrontFinLength)
        iFinLength = iFinLength + CInt(modStructures.udtMeas.Cb)
        ' The CF at X = FChest / 2 is extended SeamAll past the top and bottom.
        dpP0.X = FChest / 2
        dpP0.Y = iFinLength + TotalFin + udtSetting.SeamAll
        dpP1.X = FChest / 2
        dpP1.Y = -udtSetting.SeamAll
        DrawCF(dpP0, dpP1)
        bReturnVal = gActiveCAD.Last(glEHandle0)
        If bReturnVal = True Then SetMirrorLineXData(glEHandle0)

        dpP0.X = FChest / 2 - 0.125
        dpP0.Y = 2
        DrawFoldlineText(dpP0)

        dpP0.X = FChest / 2
        dpP0.Y = (iFinLength + TotalFin) / 2
        dpP1.X = 0
        dpP1.Y = (iFinLength + TotalFin) / 2
        ' The centre pleat line sits at mid-height, with markings 1 unit above and below, at 21
        ' and 23 in the example.
        DrawPleatCenter(dpP0, dpP1)

        'draw top pleat left
        dpP0.X = FChest / 2
        dpP0.Y = (iFinLength + TotalFin) / 2 + PleatLength
        dpP1.X = 0
        dpP1.Y = (iFinLength + TotalFin) / 2 + PleatLength
        Call DrawMarkings(dpP0, dpP1)

        'draw bottom pleat left
        dpP0.X = FChest / 2
        dpP0.Y = (iFinLength + TotalFin) / 2 - PleatLength
        dpP1.X = 0
        dpP1.Y = (iFinLength + TotalFin) / 2 - PleatLength
        Call DrawMarkings(dpP0, dpP1)

        'draw top pleat right
        dpP0.X = FChest / 2
        ' The upper pleat centres at mid + 3.5 with markings at mid + 2.5 and mid + 4.5, that is
        ' 25.5, 24.5 and 26.5 in the example. The lower set mirrors it below mid.
        dpP0.Y = (iFinLength + TotalFin) / 2 + (PleatLength + 2.5)
        dpP1.X = 0
        dpP1.Y = (iFinLength + TotalFin) / 2 + (PleatLength + 2.5)
        Call DrawPleatCenter(dpP0, dpP1)
        dpP0.X = FChest / 2
        dpP0.Y = (iFinLength + TotalFin) / 2 + (PleatLength + 1.5)
        dpP1.X = 0
        dpP1.Y = (iFinLength + TotalFin) / 2 + (PleatLength + 1.5)
        Call DrawMarkings(dpP0, dpP1)
        dpP0.X = FChest / 2
        dpP0.Y = (iFinLength + TotalFin) / 2 + (PleatLength + 3.5)
        dpP1.X = 0
        dpP1.Y = (iFinLength + TotalFin) / 2 + (PleatLength + 3.5)
        Call DrawMarkings(dpP0, dpP1)

        'draw bottom pleat right
        dpP0.X = FChest / 2
        dpP0.Y = (iFinLength + TotalFin) / 2 - (PleatLength + 2.5)
        dpP1.X = 0
        dpP1.Y = (iFinLength + TotalFin) / 2 - (PleatLength + 2.5)
        Call DrawPleatCenter(dpP0, dpP1)
        dpP0.X = FChest / 2
        dpP0.Y = (iFinLength + TotalFin) / 2 - (PleatLength + 1.5)
        dpP1.X = 0
        dpP1.Y = (iFinLength + TotalFin) / 2 - (PleatLength + 1.5)
        Call DrawMarkings(dpP0, dpP1)
        dpP0.X = FChest / 2
        dpP0.Y = (iFinLength + TotalFin) / 2 - (PleatLength + 3.5)
        dpP1.X = 0
        dpP1.Y = (iFinLength + TotalFin) / 2 - (PleatLength + 3.5)
        Call DrawMarkings(dpP0, dpP1)

        'draw waist line
        dpP0.X = 0
        dpP0.Y = iFinLength + TotalFin
        dpP1.X = FChest / 2
        dpP1.Y = iFinLength + TotalFin
        AddLineBP(dpP0, dpP1)

        LocateMid(dpP0, dpP1, P9)
        CircleMarking(P9)

        'draw left side
        dpP0.X = 0
        ' Draws the left edge, with notches 2 units in from each end.
        dpP0.Y = 0
        dpP1.X = 0
        dpP1.Y = iFinLength + TotalFin
        AddLineBP(dpP0, dpP1)
        P3.X = 0
        P3.Y = 2
        LeftNotch(P3)
        P3.X = 0
        P3.Y = iFinLength + TotalFin - 2
        LeftNotch(P3)

        'draw bottom center line
        dpP0.X = FChest / 2
        dpP0.Y = 0
        dpP1.X = 0
        dpP1.Y = 0
        AddLineBP(dpP0, dpP1)
        LocateMid(dpP0, dpP1, P10)
        CircleMarking(P10)

        ' A vertical marking joins the top midpoint P9 and the bottom midpoint P10 at X = FChest /
        ' 4. Both must be located before this call.
        Call DrawMarkings(P9, P10)

        dpP0.X = (FChest / 2) / 2
        dpP0.Y = 2

        gsPieceName = "Pleated Twist Wrap"
        DrawStyleText(dpP0, 100)

        ' Only layer 100 is drawn, so no layer is separated.
        If udtSetting.SeamAll > 0 Then AddSeams(100, colUFront, False)
    End Sub
    ''' <summary>
    ''' Draws a collar on layer 100 with four ruffle lines, then five bands, a neck band and a bow
    ''' on layers 101 to 107. Each band is as long as an arc measured on the collar, so matching
    ''' marks line up.
    ''' </summary>
    Friend Sub PleatedCapelet()
        gActiveCAD.SetLayer((-1), (100))
        gActiveCAD.SetColor((-1), (colUFront))

        GetSkirtFinLength(FrontFinLength, BackFinLength, SideFrontFinLength, SideBackFinLength)
        GetChest(FChest, BChest)

        Dim NeckRadius As Double = modStructures.udtMeas.NeckCir / (2 * 3.14159265358979)

        iFinLength = Math.Abs(FrontFinLength)
        iFinLength = iFinLength + CInt(modStructures.udtMeas.Cb)

        dpP0.X = 0
        dpP0.Y = iFinLength
        dpP1.X = -0.25
        dpP1.Y = iFinLength
        dpP2.X = -NeckRadius * 2
        dpP2.Y = iFinLength + (NeckRadius * 2)
        ' P0 and P1 are located 1 and 1.25 along the DecoCapelet-style neck curve and become the
        ' trimmed curve's first two points. NeckBandLength is the trimmed curve's length.
        Call LocatePtArc(dpP0, dpP1, dpP2, 1.0, P0)
        Call LocatePtArc(dpP0, dpP1, dpP2, 1.25, P1)
        AddArcBP(P0, P1, dpP2)
        Dim NeckBandLength As Double = LENGTHOFARC(P0, P1, dpP2)
        Call LocateMidArc(P0, P1, dpP2, P10)
        Call XMarking(P10)

        'find center size front collar 
        dpP0.X = -(NeckRadius * 2 + iFinLength)
        ' The outer collar edge runs from the far top corner to (P0.X - 1, 0). Its length,
        ' ArcLength5, becomes the width of band 5.
        dpP0.Y = iFinLength + (NeckRadius * 2)
        dpP1.X = dpP0.X
        dpP1.Y = dpP0.Y - 0.25
        dpP2.X = P0.X - 1
        dpP2.Y = 0
        AddArcBP(dpP0, dpP1, dpP2)
        ArcLength5 = LENGTHOFARC(dpP0, dpP1, dpP2)
        Call LocateMidArc(dpP0, dpP1, dpP2, P10)
        Call StarMarking(P10)

        dpP1.X = P0.X - 1
        dpP1.Y = 0
        AddLineBP(P0, dpP1)
        ' At this point LegLength is the length of the front edge from P0 to (P0.X - 1, 0).
        LegLength = LINELENGTH(P0, dpP1)

        'get markings in desired ruffle location
        Locate(P0, dpP1, LegLength * 0.2, P2)
        Locate(P0, dpP1, LegLength * 0.4, P3)
        Locate(P0, dpP1, LegLength * 0.6, P4)
        Locate(P0, dpP1, LegLength * 0.8, P5)

        'draw cb line
        dpP0.X = -(NeckRadius * 2 - udtSetting.SeamAll)
        dpP0.Y = iFinLength + (NeckRadius * 2)
        dpP1.X = -(NeckRadius * 2 + iFinLength + udtSetting.SeamAll)
        dpP1.Y = iFinLength + (NeckRadius * 2)
        DrawCB(dpP0, dpP1)
        bReturnVal = gActiveCAD.Last(glEHandle0)
        If bReturnVal = True Then SetMirrorLineXData(glEHandle0)

        ' LegLength now becomes the full CB length, iFinLength + 2·SeamAll, and P6 to P9 split it
        ' at the same fractions. This value, not the front edge length, sizes every band below.
        LegLength = LINELENGTH(dpP0, dpP1)
        Locate(dpP0, dpP1, LegLength * 0.2, P6)
        Locate(dpP0, dpP1, LegLength * 0.4, P7)
        Locate(dpP0, dpP1, LegLength * 0.6, P8)
        Locate(dpP0, dpP1, LegLength * 0.8, P9)

        'draw markings on band needed ruffles
        dpP0.X = P6.X
        ' Each ruffle line is an arc from a front-edge station to the matching CB station, with
        ' its middle point 0.25 below the CB end. Its length is taken before P10 is reused for the
        ' midpoint mark, whose shape matches the mark on its band.
        dpP0.Y = P6.Y - 0.25
        DrawArcMarkings(P2, dpP0, P6)
        ArcLength1 = LENGTHOFARC(P2, dpP0, P6)
        LocateMidArc(P2, dpP0, P6, P10)
        CircleMarking(P10)
        dpP0.X = P7.X
        dpP0.Y = P7.Y - 0.25
        DrawArcMarkings(P3, dpP0, P7)
        ArcLength2 = LENGTHOFARC(P3, dpP0, P7)
        LocateMidArc(P3, dpP0, P7, P10)
        RectangleMarking(P10)
        dpP0.X = P8.X
        dpP0.Y = P8.Y - 0.25
        DrawArcMarkings(P4, dpP0, P8)
        ArcLength3 = LENGTHOFARC(P4, dpP0, P8)
        LocateMidArc(P4, dpP0, P8, P10)
        FilledCircleMarking(P10)
        dpP0.X = P9.X
        dpP0.Y = P9.Y - 0.25
        DrawArcMarkings(P5, dpP0, P9)
        ArcLength4 = LENGTHOFARC(P5, dpP0, P9)
        LocateMidArc(P5, dpP0, P9, P10)
        FilledRectangleMarking(P10)

        dpP0.X = -(iFinLength - 5)
        dpP0.Y = iFinLength / 2
        gsPieceName = "Pleated Capelet - Collar"
        DrawStyleText(dpP0, 100)

        gActiveCAD.SetLayer((-1), (101))
        gActiveCAD.SetColor((-1), (colUCFront))

        'draw band 1
        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = 0
        dpP1.Y = LegLength * 0.2 * 2
        AddLineBP(dpP0, dpP1)
        dpP0.X = -ArcLength1
        dpP0.Y = -udtSetting.SeamAll
        dpP1.X = -ArcLength1
        dpP1.Y = LegLength * 0.2 * 2 + udtSetting.SeamAll
        DrawCB(dpP0, dpP1)
        bReturnVal = gActiveCAD.Last(glEHandle0)
        If bReturnVal = True Then SetMirrorLineXData(glEHandle0)

        'draw line along band
        dpP0.X = 0
        dpP0.Y = LegLength * 0.2 * 2
        dpP1.X = -ArcLength1
        dpP1.Y = LegLength * 0.2 * 2
        AddLineBP(dpP0, dpP1)
        LocateMid(dpP0, dpP1, P10)
        CircleMarking(P10)
        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = -ArcLength1
        dpP1.Y = 0
        AddLineBP(dpP0, dpP1)
        LocateMid(dpP0, dpP1, P10)
        CircleMarking(P10)

        dpP0.X = -(ArcLength1 - 2)
        dpP0.Y = LegLength * 0.2
        gsPieceName = "Pleated Capelet - Band 1"
        DrawText(dpP0, 101)

        gActiveCAD.SetLayer((-1), (102))
        gActiveCAD.SetColor((-1), (colUSFront))

        'draw band 2
        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = 0
        dpP1.Y = LegLength * 0.2 * 2
        AddLineBP(dpP0, dpP1)
        dpP0.X = -ArcLength2
        dpP0.Y = -udtSetting.SeamAll
        dpP1.X = -ArcLength2
        dpP1.Y = LegLength * 0.2 * 2 + udtSetting.SeamAll
        DrawCB(dpP0, dpP1)
        bReturnVal = gActiveCAD.Last(glEHandle0)
        If bReturnVal = True Then SetMirrorLineXData(glEHandle0)

        'draw line along band
        dpP0.X = 0
        dpP0.Y = LegLength * 0.2 * 2
        dpP1.X = -ArcLength2
        dpP1.Y = LegLength * 0.2 * 2
        AddLineBP(dpP0, dpP1)
        LocateMid(dpP0, dpP1, P10)
        RectangleMarking(P10)
        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = -ArcLength2
        dpP1.Y = 0
        AddLineBP(dpP0, dpP1)
        LocateMid(dpP0, dpP1, P10)
        RectangleMarking(P10)

        dpP0.X = -(ArcLength2 - 2)
        dpP0.Y = LegLength * 0.2
        gsPieceName = "Pleated Capelet - Band 2"
        DrawText(dpP0, 102)

        gActiveCAD.SetLayer((-1), (104))
        gActiveCAD.SetColor((-1), (colUBack))

        'draw band 3
        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = 0
        dpP1.Y = LegLength * 0.2 * 2
        AddLineBP(dpP0, dpP1)
        dpP0.X = -ArcLength3
        dpP0.Y = -udtSetting.SeamAll
        dpP1.X = -ArcLength3
        dpP1.Y = LegLength * 0.2 * 2 + udtSetting.SeamAll
        DrawCB(dpP0, dpP1)
        bReturnVal = gActiveCAD.Last(glEHandle0)
        If bReturnVal = True Then SetMirrorLineXData(glEHandle0)

        'draw line along band
        dpP0.X = 0
        dpP0.Y = LegLength * 0.2 * 2
        dpP1.X = -ArcLength3
        dpP1.Y = LegLength * 0.2 * 2
        AddLineBP(dpP0, dpP1)
        LocateMid(dpP0, dpP1, P10)
        FilledCircleMarking(P10)
        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = -ArcLength3
        dpP1.Y = 0
        AddLineBP(dpP0, dpP1)
        LocateMid(dpP0, dpP1, P10)
        FilledCircleMarking(P10)

        dpP0.X = -(ArcLength3 - 2)
        dpP0.Y = LegLength * 0.2
        gsPieceName = "Pleated Capelet - Band 3"
        DrawText(dpP0, 104)

        gActiveCAD.SetLayer((-1), (107))
        gActiveCAD.SetColor((-1), (colUCBack))

        'draw band 4
        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = 0
        dpP1.Y = LegLength * 0.2 * 2
        AddLineBP(dpP0, dpP1)
        dpP0.X = -ArcLength4
        dpP0.Y = -udtSetting.SeamAll
        dpP1.X = -ArcLength4
        dpP1.Y = LegLength * 0.2 * 2 + udtSetting.SeamAll
        DrawCB(dpP0, dpP1)
        bReturnVal = gActiveCAD.Last(glEHandle0)
        If bReturnVal = True Then SetMirrorLineXData(glEHandle0)

        'draw line along band
        dpP0.X = 0
        dpP0.Y = LegLength * 0.2 * 2
        dpP1.X = -ArcLength4
        dpP1.Y = LegLength * 0.2 * 2
        AddLineBP(dpP0, dpP1)
        LocateMid(dpP0, dpP1, P10)
        FilledRectangleMarking(P10)
        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = -ArcLength4
        dpP1.Y = 0
        AddLineBP(dpP0, dpP1)
        LocateMid(dpP0, dpP1, P10)
        FilledRectangleMarking(P10)

        dpP0.X = -(ArcLength4 - 2)
        dpP0.Y = LegLength * 0.2
        gsPieceName = "Pleated Capelet - Band 4"
        DrawText(dpP0, 107)

        gActiveCAD.SetLayer((-1), (103))
        gActiveCAD.SetColor((-1), (colUSSFront))

        'draw band 5
        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = 0
        dpP1.Y = LegLength * 0.2 * 2
        AddLineBP(dpP0, dpP1)
        dpP0.X = -ArcLength5
        dpP0.Y = -udtSetting.SeamAll
        dpP1.X = -ArcLength5
        dpP1.Y = LegLength * 0.2 * 2 + udtSetting.SeamAll
        DrawCB(dpP0, dpP1)
        bReturnVal = gActiveCAD.Last(glEHandle0)
        If bReturnVal = True Then SetMirrorLineXData(glEHandle0)

        'draw line along band
        dpP0.X = 0
        dpP0.Y = LegLength * 0.2 * 2
        dpP1.X = -ArcLength5
        dpP1.Y = LegLength * 0.2 * 2
        AddLineBP(dpP0, dpP1)
        LocateMid(dpP0, dpP1, P10)
        StarMarking(P10)
        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = -ArcLength5
        dpP1.Y = 0
        AddLineBP(dpP0, dpP1)
        LocateMid(dpP0, dpP1, P10)
        StarMarking(P10)

        dpP0.X = -(ArcLength5 - 2)
        dpP0.Y = LegLength * 0.2
        gsPieceName = "Pleated Capelet - Band 5"
        DrawText(dpP0, 103)

        gActiveCAD.SetLayer((-1), (105))
        gActiveCAD.SetColor((-1), (colUSBack))

        'draw band neck band
        dpP0.X = 0
        ' The neck band has the same height but is NeckBandLength wide. It has a notch at
        ' mid-height of its right end and X marks matching the collar's neck mark.
        dpP0.Y = 0
        dpP1.X = 0
        dpP1.Y = LegLength * 0.2 * 2
        AddLineBP(dpP0, dpP1)
        LocateMid(dpP0, dpP1, P10)
        RightNotch(P10)
        dpP0.X = -NeckBandLength
        dpP0.Y = -udtSetting.SeamAll
        dpP1.X = -NeckBandLength
        dpP1.Y = LegLength * 0.2 * 2 + udtSetting.SeamAll
        DrawCB(dpP0, dpP1)
        bReturnVal = gActiveCAD.Last(glEHandle0)
        If bReturnVal = True Then SetMirrorLineXData(glEHandle0)
        dpP0.X = 0
        dpP0.Y = LegLength * 0.2 * 2
        dpP1.X = -NeckBandLength
        dpP1.Y = LegLength * 0.2 * 2
        AddLineBP(dpP0, dpP1)
        LocateMid(dpP0, dpP1, P10)
        XMarking(P10)
        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = -NeckBandLength
        dpP1.Y = 0
        AddLineBP(dpP0, dpP1)
        LocateMid(dpP0, dpP1, P10)
        XMarking(P10)

        dpP0.X = -(NeckBandLength - 2)
        dpP0.Y = LegLength * 0.2
        gsPieceName = "Pleated Capelet - Neck Band"
        DrawText(dpP0, 105)

        gActiveCAD.SetLayer((-1), (106))
        gActiveCAD.SetColor((-1), (colUSSBack))

        'draw band neck bow
        dpP0.X = 0
        ' The bow has the same height and a fixed width of 8.
        dpP0.Y = 0
        dpP1.X = 0
        dpP1.Y = LegLength * 0.2 * 2
        AddLineBP(dpP0, dpP1)
        LocateMid(dpP0, dpP1, P10)
        RightNotch(P10)

        dpP0.X = -8
        dpP0.Y = -udtSetting.SeamAll
        dpP1.X = -8
        dpP1.Y = LegLength * 0.2 * 2 + udtSetting.SeamAll
        DrawCB(dpP0, dpP1)
        bReturnVal = gActiveCAD.Last(glEHandle0)
        If bReturnVal = True Then SetMirrorLineXData(glEHandle0)

        dpP0.X = 0
        dpP0.Y = LegLength * 0.2 * 2
        dpP1.X = -8
        dpP1.Y = LegLength * 0.2 * 2
        AddLineBP(dpP0, dpP1)
        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = -8
        dpP1.Y = 0

        AddLineBP(dpP0, dpP1)
        dpP0.X = -7
        dpP0.Y = LegLength * 0.2
        gsPieceName = "Pleated Capelet - Neck Bow"
        DrawText(dpP0, 106)

        ' Each drawn layer gets its own seam call with the same colour it was drawn in.
        If udtSetting.SeamAll > 0 Then AddSeams(100, colUFront, False)
        If udtSetting.SeamAll > 0 Then AddSeams(101, colUCFront, False)
        If udtSetting.SeamAll > 0 Then AddSeams(102, colUSFront, False)
        If udtSetting.SeamAll > 0 Then AddSeams(104, colUBack, False)
        If udtSetting.SeamAll > 0 Then AddSeams(105, colUSBack, False)
        If udtSetting.SeamAll > 0 Then AddSeams(107, colUCBack, False)
        If udtSetting.SeamAll > 0 Then AddSeams(106, colUSSBack, False)
        If udtSetting.SeamAll > 0 Then AddSeams(103, colUSSFront, False)

        ' The k-th band is passed -(0.4·LegLength·k + 2k), so each band moves one band height plus
        ' 2 further down than the previous, leaving 2-unit gaps. With 15.2-tall bands, the offsets
        ' are -17.2, -34.4 and so on.
        dpP0.X = 0
        dpP0.Y = -(LegLength * 0.2 * 2 + 2)
        SeparatePieces(101, dpP0)
        dpP0.X = 0
        dpP0.Y = -(LegLength * 0.4 * 2 + 4)
        SeparatePieces(102, dpP0)
        dpP0.X = 0
        dpP0.Y = -(LegLength * 0.6 * 2 + 6)
        SeparatePieces(104, dpP0)
        dpP0.X = 0
        dpP0.Y = -(LegLength * 0.8 * 2 + 8)
        SeparatePieces(107, dpP0)
        dpP0.X = 0
        dpP0.Y = -(LegLength * 1.0 * 2 + 10)
        SeparatePieces(103, dpP0)
        dpP0.X = 0
        dpP0.Y = -(LegLength * 1.2 * 2 + 12)
        SeparatePieces(105, dpP0)
        ' The bow shares the neck band's row and moves left by NeckBandLength + 2, which puts it 2
        ' units past the band's left end.
        dpP0.X = -(NeckBandLength + 2)
        dpP0.Y = -(LegLength * 1.2 * 2 + 12)
        SeparatePieces(106, dpP0)
    End Sub
    ''' <summary>
    ''' Draws the full cape layer on layer 100 and two shorter layers on 102 and 104, cut at two
    ''' thirds and one third of the front length. It also draws a collar on 101 and a neck bow on
    ''' 107, both sized from the neck curve.
    ''' </summary>
    Friend Sub LayeredCape()

        gActiveCAD.SetLayer((-1), (100))
        gActiveCAD.SetColor((-1), (colUFront))

        GetSkirtFinLength(FrontFinLength, BackFinLength, SideFrontFinLength, SideBackFinLength)

        Dim NeckRadius As Double = modStructures.udtMeas.NeckCir / (2 * 3.14159265358979)

        Dim LegLengthb As Double
        ' This local hides the module field and converts with CInt, which uses the same
        ' ties-to-even rounding.
        Dim iFinLength As Integer = CInt(Math.Abs(FrontFinLength))
        iFinLength = iFinLength + CInt(modStructures.udtMeas.Cb)
        dpP0.X = 0
        dpP0.Y = iFinLength
        dpP1.X = -0.25
        dpP1.Y = iFinLength
        dpP2.X = -NeckRadius * 2
        dpP2.Y = iFinLength + (NeckRadius * 2)
        AddArcBP(dpP0, dpP1, dpP2)
        LocateMidArc(dpP0, dpP1, dpP2, P10)
        CircleMarking(P10)
        ' Draws the outer hem curve from the far top corner down to the origin.
        dpP0.X = -(NeckRadius * 2 + iFinLength)
        dpP0.Y = iFinLength + (NeckRadius * 2)
        dpP1.X = dpP0.X
        dpP1.Y = dpP0.Y - 0.25
        dpP2.X = 0
        dpP2.Y = 0
        AddArcBP(dpP0, dpP1, dpP2)
        dpP0.X = 0
        dpP0.Y = iFinLength
        dpP1.X = 0
        dpP1.Y = 0
        AddLineBP(dpP0, dpP1)
        ' Here LegLength equals iFinLength. P2 and P3 sit 33 and 67 percent down from the neck, at
        ' Y ≈ 24.79 and 12.21 for iFinLength 37.
        LegLength = LINELENGTH(dpP0, dpP1)

        'get markings in desired ruffle location
        Locate(dpP0, dpP1, LegLength * 0.33, P2)
        Locate(dpP0, dpP1, LegLength * 0.67, P3)

        'draw cb line
        dpP0.X = -(NeckRadius * 2 - udtSetting.SeamAll)
        dpP0.Y = iFinLength + (NeckRadius * 2)
        dpP1.X = -(NeckRadius * 2 + iFinLength + udtSetting.SeamAll)
        dpP1.Y = iFinLength + (NeckRadius * 2)
        DrawCB(dpP0, dpP1)
        bReturnVal = gActiveCAD.Last(glEHandle0)
        If bReturnVal = True Then SetMirrorLineXData(glEHandle0)

        ' LegLength is reassigned to the extended CB length, iFinLength + 2·SeamAll. P6 and P7 sit
        ' 33 and 67 percent along the CB from its neck end.
        LegLength = LINELENGTH(dpP0, dpP1)
        Locate(dpP0, dpP1, LegLength * 0.33, P6)
        Locate(dpP0, dpP1, LegLength * 0.67, P7)

        dpP0.X = -(udtSetting.CollarWidth * 2)
        dpP0.Y = iFinLength / 2
        gsPieceName = "Layered Cape - Layer 1"
        DrawStyleText(dpP0, 100)

        ' Layer 2 keeps the neck curve and the front edge down to P3, and an arc from P3 to P7
        ' closes it, making it the longer inner layer. Its CB stops SeamAll past P7.
        gActiveCAD.SetLayer((-1), (102))
        gActiveCAD.SetColor((-1), (colUSFront))

        'draw front cb notches and grainline
        dpP0.X = 0
        dpP0.Y = iFinLength
        dpP1.X = -0.25
        dpP1.Y = iFinLength
        dpP2.X = -NeckRadius * 2
        dpP2.Y = iFinLength + (NeckRadius * 2)
        AddArcBP(dpP0, dpP1, dpP2)
        LocateMidArc(dpP0, dpP1, dpP2, P10)
        CircleMarking(P10)
        dpP0.X = P7.X
        dpP0.Y = P7.Y - 0.25
        AddArcBP(P3, dpP0, P7)
        dpP1.X = 0
        dpP1.Y = iFinLength
        AddLineBP(P3, dpP1)
        dpP0.X = -(NeckRadius * 2 - udtSetting.SeamAll)
        dpP0.Y = iFinLength + (NeckRadius * 2)
        dpP1.X = P7.X - udtSetting.SeamAll
        dpP1.Y = P7.Y
        DrawCB(dpP0, dpP1)
        bReturnVal = gActiveCAD.Last(glEHandle0)
        If bReturnVal = True Then SetMirrorLineXData(glEHandle0)

        dpP0.X = -8
        dpP0.Y = P3.Y + 5

        gsPieceName = "Layered Cape - Layer 2"

        DrawText(dpP0, 102)

        gActiveCAD.SetLayer((-1), (104))
        gActiveCAD.SetColor((-1), (colUBack))

        'draw back cb notches and grainline
        dpP0.X = 0
        dpP0.Y = iFinLength
        dpP1.X = -0.25
        dpP1.Y = iFinLength
        dpP2.X = -NeckRadius * 2
        dpP2.Y = iFinLength + (NeckRadius * 2)
        AddArcBP(dpP0, dpP1, dpP2)
        LegLengthb = LENGTHOFARC(dpP0, dpP1, dpP2)
        LocateMidArc(dpP0, dpP1, dpP2, P10)
        CircleMarking(P10)
        dpP0.X = P6.X
        dpP0.Y = P6.Y - 0.25
        AddArcBP(P2, dpP0, P6)
        dpP1.X = 0
        dpP1.Y = iFinLength
        AddLineBP(P2, dpP1)

        'draw cb line
        dpP0.X = -(NeckRadius * 2 - udtSetting.SeamAll)
        dpP0.Y = iFinLength + (NeckRadius * 2)
        dpP1.X = P6.X - udtSetting.SeamAll
        dpP1.Y = P6.Y
        DrawCB(dpP0, dpP1)
        bReturnVal = gActiveCAD.Last(glEHandle0)
        If bReturnVal = True Then SetMirrorLineXData(glEHandle0)

        dpP0.X = -6
        dpP0.Y = P2.Y + 5
        gsPieceName = "Layered Cape - Layer 3"
        DrawText(dpP0, 104)

        gActiveCAD.SetLayer((-1), (101))
        gActiveCAD.SetColor((-1), (colUCFront))

        'draw front cb collar
        dpP0.X = 0
        ' The collar's CB at X = 0 is CollarWidth tall plus SeamAll at each end. The neck edge
        ' along Y = 0 is LegLengthb long, and the outer edge runs flat for 2 units, then curves up
        ' to (LegLengthb + 1, CollarWidth + 2).
        dpP0.Y = -udtSetting.SeamAll
        dpP1.X = 0
        dpP1.Y = udtSetting.CollarWidth + udtSetting.SeamAll
        DrawCB(dpP0, dpP1)
        bReturnVal = gActiveCAD.Last(glEHandle0)
        If bReturnVal = True Then SetMirrorLineXData(glEHandle0)
        dpP0.X = 0
        dpP0.Y = udtSetting.CollarWidth
        dpP1.X = 2
        dpP1.Y = udtSetting.CollarWidth
        AddLineBP(dpP0, dpP1)
        dpP0.X = 2
        dpP0.Y = udtSetting.CollarWidth
        dpP1.X = 2.25
        dpP1.Y = udtSetting.CollarWidth
        dpP2.X = LegLengthb + 1
        dpP2.Y = udtSetting.CollarWidth + 2
        AddArcBP(dpP0, dpP1, dpP2)
        dpP0.X = LegLengthb
        dpP0.Y = 0
        dpP1.X = LegLengthb + 1
        dpP1.Y = udtSetting.CollarWidth + 2
        AddLineBP(dpP0, dpP1)
        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = LegLengthb
        dpP1.Y = 0
        AddLineBP(dpP0, dpP1)
        LocateMid(dpP0, dpP1, P10)
        CircleMarking(P10)

        dpP0.X = LegLengthb / 2
        dpP0.Y = udtSetting.CollarWidth / 2
        gsPieceName = "Layered Cape - Collar"
        DrawText(dpP0, 101)

        gActiveCAD.SetLayer((-1), (107))
        gActiveCAD.SetColor((-1), (colUCBack))

        'draw back cb collar
        dpP0.X = LegLengthb + 15
        ' The bow is a 4-unit strip LegLengthb + 15 long, with circles LegLengthb / 2 from the CB
        ' end on both long edges.
        dpP0.Y = 0
        dpP1.X = LegLengthb + 15
        dpP1.Y = 4
        AddLineBP(dpP0, dpP1)
        dpP0.X = 0
        dpP0.Y = -udtSetting.SeamAll
        dpP1.X = 0
        dpP1.Y = 4 + udtSetting.SeamAll
        DrawCB(dpP0, dpP1)
        bReturnVal = gActiveCAD.Last(glEHandle0)
        If bReturnVal = True Then SetMirrorLineXData(glEHandle0)

        dpP0.X = 0
        dpP0.Y = 4
        dpP1.X = LegLengthb + 15
        dpP1.Y = 4
        AddLineBP(dpP0, dpP1)
        Locate(dpP0, dpP1, LegLengthb / 2, P10)
        CircleMarking(P10)
        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = LegLengthb + 15
        dpP1.Y = 0
        AddLineBP(dpP0, dpP1)
        Locate(dpP0, dpP1, LegLengthb / 2, P10)
        CircleMarking(P10)

        dpP0.X = (LegLengthb + 15) / 2
        dpP0.Y = 2
        gsPieceName = "Layered Cape - Neck Bow"
        DrawText(dpP0, 107)

        If udtSetting.SeamAll > 0 Then AddSeams(100, colUFront, False)
        If udtSetting.SeamAll > 0 Then AddSeams(101, colUCFront, False)
        If udtSetting.SeamAll > 0 Then AddSeams(102, colUSFront, False)
        If udtSetting.SeamAll > 0 Then AddSeams(104, colUBack, False)
        If udtSetting.SeamAll > 0 Then AddSeams(107, colUCBack, False)

        dpP0.X = 5
        dpP0.Y = 0
        SeparatePieces(101, dpP0)
        ' Layer 102 is offset by P7.X, so P7 must still hold the CB station located above.
        dpP0.X = P7.X
        dpP0.Y = -(iFinLength + 5)
        SeparatePieces(102, dpP0)
        dpP0.X = 0
        dpP0.Y = -(iFinLength + 8)
        SeparatePieces(104, dpP0)
        dpP0.X = 5
        dpP0.Y = -10
        SeparatePieces(107, dpP0)

    End Sub

    ''' <summary>
    ''' Draws a crossover wrap front on layer 100, a back on layer 104 and a straight collar on
    ''' layer 101. The collar length is the front neck curve.
    ''' </summary>
    Friend Sub CrossoverWrap()

        gActiveCAD.SetLayer((-1), (100))
        gActiveCAD.SetColor((-1), (colUFront))

        GetSkirtFinLength(FrontFinLength, BackFinLength, SideFrontFinLength, SideBackFinLength)
        GetChest(FChest, BChest)
        Dim ArcLength As Double
        ' The radius is taken from one unit less than NeckCir. NeckCir 15 gives 14 / 2π ≈ 2.23, so
        ' 1.5·NeckRadius is about 3.34.
        Dim NeckRadius As Double = (modStructures.udtMeas.NeckCir - 1) / (2 * 3.14159265358979)

        Dim iFinLength As Integer = CInt(Math.Abs(FrontFinLength))
        iFinLength = iFinLength + CInt(modStructures.udtMeas.Cb)
        ' The front outline has a slanted edge from (-2, -NeckRadius / 2) to 2 past the neck, a
        ' 2-unit top edge and a neck curve dipping 0.75·NeckRadius below iFinLength at X = 0. It
        ' continues with a shoulder line to -FChest, a side down to iFinLength / 4, and a slanted
        ' hem back to the start.
        dpP0.X = -2
        dpP0.Y = -(NeckRadius * 0.5)
        dpP1.X = (NeckRadius * 1.5) + 2
        dpP1.Y = iFinLength
        AddLineBP(dpP0, dpP1)
        dpP0.X = NeckRadius * 1.5
        dpP0.Y = iFinLength
        dpP1.X = (NeckRadius * 1.5) + 2
        dpP1.Y = iFinLength
        AddLineBP(dpP0, dpP1)
        CircleMarking(dpP1)
        dpP0.X = NeckRadius * 1.5
        dpP0.Y = iFinLength
        dpP1.X = 0
        dpP1.Y = iFinLength - (NeckRadius * 0.75)
        dpP2.X = -(NeckRadius * 1.5)
        dpP2.Y = iFinLength
        AddArcBP(dpP0, dpP1, dpP2)
        ' ArcLength is measured before dpP0 to dpP2 are reused, and it becomes the collar length.
        ArcLength = LENGTHOFARC(dpP0, dpP1, dpP2)
        FilledRectangleMarking(dpP1)
        dpP0.X = -(NeckRadius * 1.5)
        dpP0.Y = iFinLength
        dpP1.X = -FChest
        dpP1.Y = iFinLength
        AddLineBP(dpP0, dpP1)
        ' dpP1 is passed as both the line end and the result, so the circle lands 2 units from the
        ' neck end along the shoulder.
        Locate(dpP0, dpP1, 2, dpP1)
        CircleMarking(dpP1)
        dpP0.X = -FChest
        dpP0.Y = iFinLength * 0.25
        dpP1.X = -FChest
        dpP1.Y = iFinLength
        AddLineBP(dpP0, dpP1)
        ' A rectangle mark sits iFinLength / 8 up the side from its lower end.
        Locate(dpP0, dpP1, iFinLength * 0.125, P10)
        RectangleMarking(P10)
        dpP0.X = -FChest
        dpP0.Y = iFinLength * 0.25
        dpP1.X = -2
        dpP1.Y = -(NeckRadius * 0.5)
        AddLineBP(dpP0, dpP1)

        dpP0.X = -(FChest / 4)
        dpP0.Y = iFinLength / 2
        gsPieceName = "Crossover Wrap - Front"
        DrawStyleText(dpP0, 100)
        ' Seams for each layer here are added right after it is drawn, before the next layer is
        ' selected.
        If udtSetting.SeamAll > 0 Then AddSeams(100, colUFront, False)

        gActiveCAD.SetLayer((-1), (104))
        gActiveCAD.SetColor((-1), (colUBack))

        ' The back CB runs at X = 0 from the hem point to the neck dip, extended SeamAll at both
        ' ends and mirrored. The back neck is the half of the front curve from the dip to
        ' (-1.5·NeckRadius, iFinLength).
        dpP0.X = 0
        dpP0.Y = -(NeckRadius * 0.5) - udtSetting.SeamAll
        dpP1.X = 0
        dpP1.Y = iFinLength - (NeckRadius * 0.75) + udtSetting.SeamAll
        DrawCB(dpP0, dpP1)
        bReturnVal = gActiveCAD.Last(glEHandle0)
        If bReturnVal = True Then SetMirrorLineXData(glEHandle0)
        dpP1.X = 0
        dpP1.Y = iFinLength - (NeckRadius * 0.75)
        FilledCircleMarking(dpP1)
        dpP0.X = 0
        dpP0.Y = iFinLength - (NeckRadius * 0.75)
        dpP1.X = -0.25
        dpP1.Y = iFinLength - (NeckRadius * 0.75)
        dpP2.X = -(NeckRadius * 1.5)
        dpP2.Y = iFinLength
        AddArcBP(dpP0, dpP1, dpP2)
        dpP0.X = -(NeckRadius * 1.5)
        dpP0.Y = iFinLength
        dpP1.X = -FChest
        dpP1.Y = iFinLength
        AddLineBP(dpP0, dpP1)
        Locate(dpP0, dpP1, 2, dpP1)
        CircleMarking(dpP1)
        dpP0.X = -FChest
        dpP0.Y = iFinLength * 0.25
        dpP1.X = -FChest
        dpP1.Y = iFinLength
        AddLineBP(dpP0, dpP1)
        Locate(dpP0, dpP1, iFinLength * 0.125, P10)
        RectangleMarking(P10)
        dpP0.X = -FChest
        dpP0.Y = iFinLength * 0.25
        dpP1.X = 0
        dpP1.Y = -(NeckRadius * 0.5)
        AddLineBP(dpP0, dpP1)

        dpP0.X = -(FChest / 4)
        dpP0.Y = iFinLength / 2
        gsPieceName = "Crossover Wrap - Back"
        DrawText(dpP0, 104)
        If udtSetting.SeamAll > 0 Then AddSeams(104, colUBack, False)

        gActiveCAD.SetLayer((-1), (101))
        gActiveCAD.SetColor((-1), (colUCFront))

        'draw front cb notch and grainline.
        dpP0.X = 0
        ' The collar is a 6-tall rectangle ArcLength long, with a notch at mid-height of its left
        ' end and a mirrored CF at X = ArcLength.
        dpP0.Y = 0
        dpP1.X = 0
        dpP1.Y = 6
        AddLineBP(dpP0, dpP1)
        FilledCircleMarking(dpP0)
        LocateMid(dpP0, dpP1, P10)
        LeftNotch(P10)
        dpP0.X = 0
        dpP0.Y = 6
        dpP1.X = ArcLength
        dpP1.Y = 6
        AddLineBP(dpP0, dpP1)
        dpP0.X = ArcLength
        dpP0.Y = 6 + udtSetting.SeamAll
        dpP1.X = ArcLength
        dpP1.Y = -udtSetting.SeamAll
        DrawCF(dpP0, dpP1)
        bReturnVal = gActiveCAD.Last(glEHandle0)
        If bReturnVal = True Then SetMirrorLineXData(glEHandle0)
        dpP1.X = ArcLength
        dpP1.Y = 0
        FilledRectangleMarking(dpP1)
        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = ArcLength
        dpP1.Y = 0
        AddLineBP(dpP0, dpP1)

        dpP0.X = ArcLength / 2
        dpP0.Y = 3
        gsPieceName = "Crossover Wrap - Collar"
        DrawText(dpP0, 101)
        If udtSetting.SeamAll > 0 Then AddSeams(101, colUCFront, False)

        ' The back is passed FChest + 8, beyond the front's reach to -FChest, and the collar is
        ' passed 10 downward.
        dpP0.X = FChest + 8
        dpP0.Y = 0
        SeparatePieces(104, dpP0)
        dpP0.X = 0
        dpP0.Y = -10
        SeparatePieces(101, dpP0)

    End Sub
    ''' <summary>
    ''' Draws a single cloak piece on layer 100 from shared neckline calculations. It consists of a
    ''' neck curve from the CF neck point to a CB neck point, a straight CB edge and a hem curve.
    ''' </summary>
    Friend Sub GatheredCloak()
        gActiveCAD.SetLayer((-1), (100))
        gActiveCAD.SetColor((-1), (colUFront))

        ' These are the starting neck points, each below its centre measurement by the neck depth.
        ' CbNeckPt is passed to CalcNeckLength and replaced afterwards.
        CfNeckPt.X = 0
        CfNeckPt.Y = udtMeas.Cf - udtSetting.FNeckDepth
        CbNeckPt.X = -gdBodyWidth
        CbNeckPt.Y = udtMeas.Cb - udtSetting.BNeckDepth

        ' The hem lies FinLength below the origin, set here directly instead of through
        ' GetSkirtFinLength.
        FrontFinLength = -udtSetting.FinLength

        ' gdpFNeckPt, gdFNeckLength and gdBNeckLength are read after these calls, so the calls
        ' must stay ahead of the LocatePtArc line.
        Call CalcNeckline()
        Call CalcNeckShoulderPoints(0)

        Call GetExtensions(FExtension, 0.0)
        Call CalcNeckLength(CfNeckPt, CbNeckPt)

        CfHem.X = 0
        CfHem.Y = FrontFinLength
        dpP1.X = -0.25
        dpP1.Y = CfNeckPt.Y
        ' CbNeckPt becomes the point located with the combined front and back neck length on the
        ' curve ending at gdpFNeckPt. It is then raised by the back neck length.
        Call LocatePtArc(CfNeckPt, dpP1, gdpFNeckPt, (gdFNeckLength + gdBNeckLength), CbNeckPt)
        CbNeckPt.Y = CbNeckPt.Y + gdBNeckLength
        ' The CB edge is laid horizontally with the same length as the CF from neck to hem. With
        ' Cf 16, FNeckDepth 3 and FinLength 20, CfNeckPt.Y is 13, the CF is 33 long, and CbHem
        ' lies 33 left of CbNeckPt.
        CbHem.X = CbNeckPt.X - (CfNeckPt.Y + udtSetting.FinLength)
        CbHem.Y = CbNeckPt.Y

        'Draw
        Call DrawCenterFront(0, FrontFinLength, FExtension, 100, colUFront)


        dpP1.X = CbNeckPt.X
        dpP1.Y = CbNeckPt.Y - 0.25
        AddArcBP(CfNeckPt, dpP1, CbNeckPt)
        ' This overwrites the shared gdFNeckLength and gdBNeckLength with half of the drawn neck
        ' arc each, so code run after this routine sees these values.
        gdFNeckLength = LENGTHOFARC(CfNeckPt, dpP1, CbNeckPt) / 2
        gdBNeckLength = gdFNeckLength

        AddLineBP(CbNeckPt, CbHem)

        ' The hem curve runs from CfHem to CbHem, with its second point 0.25 left of CfHem at the
        ' same height.
        dpP1.X = CfHem.X - 0.25
        dpP1.Y = CfHem.Y
        Call AddArcBP(CfHem, dpP1, CbHem)

        dpP0.X = -5
        dpP0.Y = CfNeckPt.Y - 3
        gsPieceName = "Cloak Front/Back"
        DrawStyleText(dpP0, 100)

        If udtSetting.SeamAll > 0 Then AddSeams(100, colUFront, True)
    End Sub

End Module
