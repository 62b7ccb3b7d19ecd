' Draws the flat pattern pieces for several peplum styles and one skirt, sizing every piece from
' the measurements in udtAccess (Circum, Length, Height) and the seam allowance
' udtSetting.SeamAll. Each Sub selects a layer and colour on gActiveCAD and builds one piece's
' outline from straight and arc calls. It then adds markings, grainline, centre or fold lines and
' a label, and moves on to the next layer. Seam allowances are added per layer only after all
' outlines exist, and only when SeamAll is positive; SeparatePieces is then given a layer and a
' point for the later pieces. The module-level points are shared scratch that each Sub sets before
' reading, except that PocketPeplum carries P9 from its front piece into its back piece.
Imports System.Math

Module modPeplumsVintage

    ''' <summary>
    ''' Scratch endpoints reused by every Sub; each drawing call reads whatever was last assigned,
    ''' so the order of the coordinate assignments before each call matters.
    ''' </summary>
    Private dpP0 As Point2d
    Private dpP1 As Point2d
    Private dpP2 As Point2d
    ''' <summary>
    ''' Holds the length of the front top edge in PocketPeplum, from which its three pleat points
    ''' are spaced.
    ''' </summary>
    Private LegLength As Double
    ''' <summary>
    ''' P0 to P2 receive computed points from Locate, LocateMidArc and LinePt; P0 also serves as an
    ''' outline vertex in HankyHemPeplum and PocketPeplum.
    ''' </summary>
    Private P0 As Point2d
    Private P1 As Point2d
    Private P2 As Point2d
    ''' <summary>
    ''' Set only by LocateMid in PocketPeplum's front piece and read again for the back piece's
    ''' LeftNotch.
    ''' </summary>
    Private P9 As Point2d
    ''' <summary>
    ''' Reused as the output of each Locate or LocateMid call that places a single marking, so it is
    ''' overwritten before every mark.
    ''' </summary>
    Private P10 As Point2d

    ''' <summary>
    ''' Draws two rectangular tiers, a belt and a longer tie belt, each on its own layer, then adds
    ''' seams and spaces out the layers.
    ''' </summary>
    Friend Sub TieredPeplum()

        ' Layer 1
        gActiveCAD.SetLayer(-1, UFLayer)
        gActiveCAD.SetColor(-1, colUFront)

        ' No Covers (No flap front and center)
        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = 0
        dpP1.Y = udtAccess.Length
        AddLineBP(dpP0, dpP1) 'left

        dpP0.X = 0
        dpP0.Y = udtAccess.Length
        ' Both tiers are 0.67 of Circum wide; Circum 30 gives a width of 20.1, and layer 1 is the
        ' full Length tall.
        dpP1.X = udtAccess.Circum * 0.67
        dpP1.Y = udtAccess.Length
        AddLineBP(dpP0, dpP1) 'top

        ' dpP0 and dpP1 still hold the two ends of the top edge here, so the circle markings land
        ' on the top-left and top-right corners.
        CircleMarking(dpP0)
        CircleMarking(dpP1)

        dpP0.X = udtAccess.Circum * 0.67
        dpP0.Y = udtAccess.Length
        dpP1.X = udtAccess.Circum * 0.67
        dpP1.Y = 0
        AddLineBP(dpP0, dpP1) 'right

        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = udtAccess.Circum * 0.67
        dpP1.Y = 0
        AddLineBP(dpP0, dpP1) 'bottom

        'grainline/instructions/name
        dpP0.X = udtAccess.Circum / 4
        ' Grainline at x = Circum/4, inset 1 from the bottom and the top; Length 10 runs it from y
        ' 1 to y 9.
        dpP0.Y = 1
        dpP1.X = udtAccess.Circum / 4
        dpP1.Y = udtAccess.Length - 1
        DrawGrainline(dpP0, dpP1)

        ' Label sits a third of Circum across and half of Length up; layer 2 reuses Length/2, e.g.
        ' 5 on a piece only 6.7 tall.
        dpP0.X = udtAccess.Circum / 3
        dpP0.Y = udtAccess.Length / 2
        ' DrawText takes no name argument, so gsPieceName has to be assigned before each DrawText
        ' call to label the right piece.
        gsPieceName = "Tiered Peplum - Layer 1"
        DrawText(dpP0, UFLayer)

        ' Layer 2
        gActiveCAD.SetLayer(-1, UBLayer)
        gActiveCAD.SetColor(-1, colUBack)

        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = 0
        ' Layer 2 has the same width but only 0.67 of Length in height, e.g. 6.7 for Length 10;
        ' its grainline top is also reduced to that height minus 1.
        dpP1.Y = udtAccess.Length * 0.67
        AddLineBP(dpP0, dpP1) 'left

        dpP0.X = 0
        dpP0.Y = udtAccess.Length * 0.67
        dpP1.X = udtAccess.Circum * 0.67
        dpP1.Y = udtAccess.Length * 0.67
        AddLineBP(dpP0, dpP1) 'top

        CircleMarking(dpP0)
        CircleMarking(dpP1)

        dpP0.X = udtAccess.Circum * 0.67
        dpP0.Y = udtAccess.Length * 0.67
        dpP1.X = udtAccess.Circum * 0.67
        dpP1.Y = 0
        AddLineBP(dpP0, dpP1) 'right

        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = udtAccess.Circum * 0.67
        dpP1.Y = 0
        AddLineBP(dpP0, dpP1) 'bottom

        'grainline/instructions/name
        dpP0.X = udtAccess.Circum / 4
        dpP0.Y = 1
        dpP1.X = udtAccess.Circum / 4
        dpP1.Y = (udtAccess.Length * 0.67) - 1
        DrawGrainline(dpP0, dpP1)

        dpP0.X = udtAccess.Circum / 3
        dpP0.Y = udtAccess.Length / 2
        gsPieceName = "Tiered Peplum - Layer 2"
        DrawText(dpP0, UBLayer)

        ' Tie Belt
        gActiveCAD.SetLayer(-1, UTBLayer)
        gActiveCAD.SetColor(-1, colUCFront)

        ' No Bands
        dpP0.X = 0
        ' The DrawCB line runs past the belt by SeamAll at both ends, from y = SeamAll down to y =
        ' -(2*Height + SeamAll); the belt itself spans y 0 to -2*Height.
        dpP0.Y = udtSetting.SeamAll
        dpP1.X = 0
        dpP1.Y = -((udtAccess.Height * 2) + udtSetting.SeamAll)
        DrawCB(dpP0, dpP1)

        dpP0.X = 0
        dpP0.Y = -(udtAccess.Height * 2)
        ' Belt width is Circum/2 + 2, i.e. 2 beyond the centre front line drawn at Circum/2;
        ' Circum 30 and Height 2 give a piece 17 wide by 4 deep.
        dpP1.X = udtAccess.Circum / 2 + 2
        dpP1.Y = -(udtAccess.Height * 2)
        AddLineBP(dpP0, dpP1)

        ' Circle marks go at a quarter and three quarters of Circum/2 along the edge from x = 0,
        ' e.g. distances 3.75 and 11.25 for Circum 30.
        Locate(dpP0, dpP1, ((udtAccess.Circum / 2) * 0.25), P10)
        CircleMarking(P10)

        Locate(dpP0, dpP1, ((udtAccess.Circum / 2) * 0.75), P10)
        CircleMarking(P10)

        dpP0.X = (udtAccess.Circum / 2) + 2
        dpP0.Y = -(udtAccess.Height * 2)
        dpP1.X = (udtAccess.Circum / 2) + 2
        dpP1.Y = 0
        AddLineBP(dpP0, dpP1)

        dpP0.X = udtAccess.Circum / 2
        dpP0.Y = -(udtAccess.Height * 2)
        dpP1.X = udtAccess.Circum / 2
        dpP1.Y = 0
        ' Centre front sits at Circum/2, inside the right edge, so the extra 2 here (15 on the tie
        ' belt) lies beyond it.
        DrawCF(dpP0, dpP1)

        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = (udtAccess.Circum / 2) + 2
        dpP1.Y = 0
        AddLineBP(dpP0, dpP1)

        ' The same two distances are marked on the top edge at y = 0 so both long edges carry
        ' matching marks.
        Locate(dpP0, dpP1, ((udtAccess.Circum / 2) * 0.25), P10)
        CircleMarking(P10)

        Locate(dpP0, dpP1, ((udtAccess.Circum / 2) * 0.75), P10)
        CircleMarking(P10)

        dpP0.X = udtAccess.Circum / 4
        dpP0.Y = -udtAccess.Height
        gsPieceName = "Tiered Peplum - Belt"
        DrawText(dpP0, UTBLayer)

        ' Tie Belt
        gActiveCAD.SetLayer(-1, UBTBLayer)
        gActiveCAD.SetColor(-1, colUCBack)

        ' No Bands
        dpP0.X = 0
        dpP0.Y = udtSetting.SeamAll
        dpP1.X = 0
        dpP1.Y = -((udtAccess.Height * 2) + udtSetting.SeamAll)
        DrawCB(dpP0, dpP1)

        dpP0.X = 0
        dpP0.Y = -(udtAccess.Height * 2)
        ' The tie belt is built exactly like the belt except that it reaches 15 past Circum/2
        ' instead of 2.
        dpP1.X = (udtAccess.Circum / 2) + 15
        dpP1.Y = -(udtAccess.Height * 2)
        AddLineBP(dpP0, dpP1)

        Locate(dpP0, dpP1, ((udtAccess.Circum / 2) * 0.25), P10)
        CircleMarking(P10)

        Locate(dpP0, dpP1, ((udtAccess.Circum / 2) * 0.75), P10)
        CircleMarking(P10)

        dpP0.X = (udtAccess.Circum / 2) + 15
        dpP0.Y = -(udtAccess.Height * 2)
        dpP1.X = (udtAccess.Circum / 2) + 15
        dpP1.Y = 0
        AddLineBP(dpP0, dpP1)

        dpP0.X = udtAccess.Circum / 2
        dpP0.Y = -(udtAccess.Height * 2)
        dpP1.X = udtAccess.Circum / 2
        dpP1.Y = 0
        DrawCF(dpP0, dpP1)

        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = (udtAccess.Circum / 2) + 15
        dpP1.Y = 0
        AddLineBP(dpP0, dpP1)

        Locate(dpP0, dpP1, ((udtAccess.Circum / 2) * 0.25), P10)
        CircleMarking(P10)

        Locate(dpP0, dpP1, ((udtAccess.Circum / 2) * 0.75), P10)
        CircleMarking(P10)

        dpP0.X = udtAccess.Circum / 4
        dpP0.Y = -udtAccess.Height
        gsPieceName = "Pleated Peplum - Tie Belt"
        DrawText(dpP0, UBTBLayer)

        ' Add Seams
        If udtSetting.SeamAll > 0 Then AddSeams(UFLayer, colUFront, True)
        If udtSetting.SeamAll > 0 Then AddSeams(UBLayer, colUBack, True)
        If udtSetting.SeamAll > 0 Then AddSeams(UTBLayer, colUCFront, True)
        If udtSetting.SeamAll > 0 Then AddSeams(UBTBLayer, colUCBack, True)

        ' Layer 1 gets no point; the others are derived from Height and Length, e.g. Height 2 and
        ' Length 10 give (0, -5) for the belt, (0, 13) for layer 2 and (0, -17) for the tie belt.
        dpP0.X = 0
        dpP0.Y = -(udtAccess.Height + 3)
        SeparatePieces(UTBLayer, dpP0)

        dpP0.X = 0
        dpP0.Y = udtAccess.Length + 3
        SeparatePieces(UBLayer, dpP0)

        dpP0.X = 0
        dpP0.Y = -(udtAccess.Height + 15)
        SeparatePieces(UBTBLayer, dpP0)

    End Sub

    ''' <summary>
    ''' Draws a circle-cut waist piece with straight outer edges, a belt and a tie belt; there is no
    ''' back layer, so only three layers are seamed.
    ''' </summary>
    Friend Sub HankyHemPeplum()

        gActiveCAD.SetLayer(-1, UFLayer)
        gActiveCAD.SetColor(-1, colUFront)

        Dim lRadius As Double
        ' Radius of a circle whose circumference equals Circum; Circum 30 gives about 4.775.
        lRadius = udtAccess.Circum / (2 * PI)
        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = 0.25
        dpP1.Y = 0
        ' The third point is (2r, 2r), e.g. (9.55, 9.55); LocateMidArc fills P0 from the three
        ' points, and the arc is then drawn to P0 rather than to dpP2.
        dpP2.X = lRadius * 2
        dpP2.Y = lRadius * 2
        LocateMidArc(dpP0, dpP1, dpP2, P0)

        AddArcBP(dpP0, dpP1, P0)
        CircleMarking(dpP0)
        ' P0 is also where the outer right edge ends, so the rectangle mark, the arc end and that
        ' edge meet at one point.
        RectangleMarking(P0)

        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = 0
        dpP1.Y = -udtAccess.Length
        AddLineBP(dpP0, dpP1) 'outer left

        dpP0.X = 0
        dpP0.Y = -udtAccess.Length
        ' Outer bottom spans 2r + Length, e.g. 19.55 for r 4.775 and Length 10, with the piece
        ' Length deep below the arc start.
        dpP1.X = lRadius * 2 + udtAccess.Length
        dpP1.Y = -udtAccess.Length
        AddLineBP(dpP0, dpP1) 'outer bottom

        dpP0.X = lRadius * 2 + udtAccess.Length
        dpP0.Y = -udtAccess.Length
        ' Closes the outline with a diagonal from the bottom-right corner up to the arc's end
        ' point P0.
        AddLineBP(dpP0, P0) 'outer right

        dpP0.X = lRadius
        dpP0.Y = -lRadius
        gsPieceName = "Hanky Hem Peplum"
        DrawText(dpP0, UFLayer)

        gActiveCAD.SetLayer(-1, UTBLayer)
        gActiveCAD.SetColor(-1, colUCFront)

        'no bands
        dpP0.X = 0
        dpP0.Y = -udtSetting.SeamAll
        dpP1.X = 0
        ' This belt is drawn upward, from y = 0 to y = 2*Height, unlike the other belts in the
        ' module; that is why its SeparatePieces point further down has a positive Y.
        dpP1.Y = (udtAccess.Height * 2) + udtSetting.SeamAll
        DrawCB(dpP0, dpP1)

        dpP0.X = 0
        dpP0.Y = udtAccess.Height * 2
        dpP1.X = (udtAccess.Circum / 2) + 2
        dpP1.Y = udtAccess.Height * 2
        AddLineBP(dpP0, dpP1)

        ' A single rectangle mark goes at Circum/4 along the edge, half of Circum/2, with a circle
        ' at the edge's start point.
        Locate(dpP0, dpP1, ((udtAccess.Circum / 4)), P10)
        RectangleMarking(P10)
        CircleMarking(dpP0)

        dpP0.X = (udtAccess.Circum / 2) + 2
        dpP0.Y = udtAccess.Height * 2
        dpP1.X = (udtAccess.Circum / 2) + 2
        dpP1.Y = 0
        AddLineBP(dpP0, dpP1)

        dpP0.X = udtAccess.Circum / 2
        dpP0.Y = udtAccess.Height * 2
        dpP1.X = udtAccess.Circum / 2
        dpP1.Y = 0
        DrawCF(dpP0, dpP1)

        ' dpP0 and dpP1 still hold the centre-front ends, so both ends of that line are marked.
        CircleMarking(dpP0)
        CircleMarking(dpP1)

        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = (udtAccess.Circum / 2) + 2
        dpP1.Y = 0
        AddLineBP(dpP0, dpP1)

        Locate(dpP0, dpP1, ((udtAccess.Circum / 4)), P10)
        RectangleMarking(P10)
        CircleMarking(dpP0)

        dpP0.X = udtAccess.Circum / 4
        dpP0.Y = udtAccess.Height
        gsPieceName = "Tiered Peplum - Belt"
        DrawText(dpP0, UTBLayer)

        gActiveCAD.SetLayer(-1, UBTBLayer)
        gActiveCAD.SetColor(-1, colUCBack)

        'no bands
        dpP0.X = 0
        dpP0.Y = udtSetting.SeamAll
        dpP1.X = 0
        dpP1.Y = -((udtAccess.Height * 2) + udtSetting.SeamAll)
        DrawCB(dpP0, dpP1)

        dpP0.X = 0
        dpP0.Y = -(udtAccess.Height * 2)
        ' The tie belt goes back to the downward layout and reaches 15 past Circum/2.
        dpP1.X = (udtAccess.Circum / 2) + 15
        dpP1.Y = -(udtAccess.Height * 2)
        AddLineBP(dpP0, dpP1)

        Locate(dpP0, dpP1, ((udtAccess.Circum / 4)), P10)
        RectangleMarking(P10)
        CircleMarking(dpP0)

        dpP0.X = (udtAccess.Circum / 2) + 15
        dpP0.Y = -(udtAccess.Height * 2)
        dpP1.X = (udtAccess.Circum / 2) + 15
        dpP1.Y = 0
        AddLineBP(dpP0, dpP1)

        dpP0.X = udtAccess.Circum / 2
        dpP0.Y = -(udtAccess.Height * 2)
        dpP1.X = udtAccess.Circum / 2
        dpP1.Y = 0
        DrawCF(dpP0, dpP1)

        CircleMarking(dpP0)
        CircleMarking(dpP1)

        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = (udtAccess.Circum / 2) + 15
        dpP1.Y = 0
        AddLineBP(dpP0, dpP1)

        Locate(dpP0, dpP1, ((udtAccess.Circum / 4)), P10)
        RectangleMarking(P10)
        CircleMarking(dpP0)

        dpP0.X = udtAccess.Circum / 4
        dpP0.Y = -udtAccess.Height
        gsPieceName = "Tiered Peplum - Tie Belt"
        DrawText(dpP0, UBTBLayer)

        'add the seams
        If udtSetting.SeamAll > 0 Then AddSeams(UFLayer, colUFront, True)
        If udtSetting.SeamAll > 0 Then AddSeams(UTBLayer, colUCFront, True)
        If udtSetting.SeamAll > 0 Then AddSeams(UBTBLayer, colUCBack, True)

        ' With Height 2 the belt gets the point (0, 5) and the tie belt (0, -17).
        dpP0.X = 0
        dpP0.Y = udtAccess.Height + 3
        SeparatePieces(UTBLayer, dpP0)

        dpP0.X = 0
        dpP0.Y = -(udtAccess.Height + 15)
        SeparatePieces(UBTBLayer, dpP0)

    End Sub

    ''' <summary>
    ''' Draws one front/back piece with four pleats flanked by dart legs and a curved lower edge,
    ''' plus a button belt and a tie belt.
    ''' </summary>
    Friend Sub PleatedPeplum()

        gActiveCAD.SetLayer(-1, UFLayer)
        gActiveCAD.SetColor(-1, colUFront)

        Dim dFrontEdge As Double
        dFrontEdge = ((udtAccess.Circum / 2))

        Dim dBackEdge As Double
        ' The back edge adds 10 to Circum before halving; Circum 30 gives a front edge of 15, a
        ' back edge of 20 and dFull of 5.
        dBackEdge = ((udtAccess.Circum + 10) / 2)

        'pleat control
        Dim nPleatLength, nPleatDepth, dFull As Double
        Dim nPleatCount As Integer
        ' The pleat count drives the loop, the pleat spacing, ndistance and dPleatBack, so
        ' changing it re-spaces all of them together.
        nPleatCount = 4
        nPleatLength = 1
        dFull = dBackEdge - dFrontEdge
        nPleatDepth = dBackEdge / nPleatCount

        'dart control
        Dim ndistance, nDartDepth As Double
        Dim dartspace As Double
        dartspace = 1
        nDartDepth = 4.5
        ' dFull is split over (count + 1) * 2 dart legs: 5 / 10 = 0.5 per leg for Circum 30.
        ndistance = (dFull / ((nPleatCount + 1) * 2))

        'life is easier here :-)
        Dim dPleatBack As Double
        ' Piece width is the back edge plus nPleatLength for every gap between pleats: 20 + 5 * 1
        ' = 25.
        dPleatBack = dBackEdge + ((nPleatCount + 1) * nPleatLength)

        dpP0.X = 0
        ' The centre line runs from Length + SeamAll down to -(0.33 * Length + SeamAll), so it
        ' also covers the curved part below y = 0.
        dpP0.Y = (udtAccess.Length + udtSetting.SeamAll)
        dpP1.X = 0
        dpP1.Y = -((udtAccess.Length * 0.33) + udtSetting.SeamAll)
        DrawCF(dpP0, dpP1) 'center

        dpP0.X = 0
        dpP0.Y = udtAccess.Length
        dpP1.X = dPleatBack
        dpP1.Y = udtAccess.Length
        AddLineBP(dpP0, dpP1)
        dpP0.X = dPleatBack
        dpP0.Y = udtAccess.Length
        dpP1.X = dPleatBack
        dpP1.Y = 0
        AddLineBP(dpP0, dpP1) 'top, back, and bottom
        ' dpP0 is the top-right corner (dPleatBack, Length) at this point.
        CircleMarking(dpP0)

        dpP0.X = dPleatBack
        dpP0.Y = 0
        dpP1.X = 0.25
        dpP1.Y = -(udtAccess.Length * 0.33)
        dpP2.X = 0
        dpP2.Y = -(udtAccess.Length * 0.33)
        ' The lower edge is an arc from the bottom-right corner (dPleatBack, 0) to (0, -0.33 *
        ' Length), with (0.25, same Y) as the middle argument; Length 10 ends it at y -3.3.
        AddArcBP(dpP0, dpP1, dpP2)

        'front dart
        dpP0.X = dartspace / 2
        ' The left end leg runs from (0.5, Length - 4.5) up to (1.0, Length); Length has to exceed
        ' nDartDepth for this point to stay above y = 0.
        dpP0.Y = udtAccess.Length - nDartDepth
        dpP1.X = (dartspace / 2) + ndistance
        dpP1.Y = udtAccess.Length
        DrawDartLeg(dpP0, dpP1)
        SmallCircleMarking(dpP0)

        'front dart
        dpP0.X = dPleatBack - (dartspace / 2) - ndistance
        ' Mirror of the left leg at the right end, from x 24 at the top to 24.5 at the point for a
        ' width of 25; the small circle goes on dpP1 because the point is the second argument
        ' here.
        dpP0.Y = udtAccess.Length
        dpP1.X = dPleatBack - (dartspace / 2)
        dpP1.Y = udtAccess.Length - nDartDepth
        DrawDartLeg(dpP0, dpP1)
        SmallCircleMarking(dpP1)

        Dim dOrigin As Point2d
        Dim x As Integer
        Dim dPleatShift As Double
        ' Spacing is dPleatBack / (count + 1), 25 / 5 = 5 here, so the passes put pleat centres at
        ' x 5, 10, 15 and 20.
        dOrigin.X = dPleatBack / (nPleatCount + 1)
        dOrigin.Y = udtAccess.Length

        'pleats
        For x = 1 To nPleatCount

            'centre
            dpP0.X = dOrigin.X + dPleatShift
            dpP0.Y = udtAccess.Length
            dpP1.X = dOrigin.X + dPleatShift
            dpP1.Y = udtAccess.Length - nDartDepth 'center #1
            ' Each pleat centre runs from the top edge down nDartDepth, to the same depth as its
            ' two dart points.
            DrawPleatCenter(dpP0, dpP1)

            'dart left
            dpP0.X = dOrigin.X - (dartspace / 2) + dPleatShift
            dpP0.Y = udtAccess.Length - nDartDepth
            ' The left leg rises from (centre - 0.5, Length - 4.5) to (centre - 1.0, Length) and
            ' the right leg mirrors it, so around centre 5 the top opens from 4 to 6.
            dpP1.X = dOrigin.X - (dartspace / 2) + dPleatShift - ndistance
            dpP1.Y = udtAccess.Length
            DrawDartLeg(dpP0, dpP1)
            SmallCircleMarking(dpP0)

            'dart right
            dpP0.X = dOrigin.X + (dartspace / 2) + dPleatShift
            dpP0.Y = udtAccess.Length - nDartDepth
            dpP1.X = dOrigin.X + (dartspace / 2) + dPleatShift + ndistance
            dpP1.Y = udtAccess.Length
            DrawDartLeg(dpP0, dpP1)
            SmallCircleMarking(dpP0)

            ' dPleatShift is a local Double that starts at 0 on each call and advances after
            ' drawing, so the first pass sits exactly at dOrigin.X.
            dPleatShift = dPleatShift + (dPleatBack / (nPleatCount + 1))

        Next

        ' Label at a fixed x of 10, half of Length up.
        dpP0.X = 10
        dpP0.Y = udtAccess.Length / 2
        gsPieceName = "Pleated Peplum - Front/Back"
        DrawText(dpP0, UFLayer)

        ' front control piece
        gActiveCAD.SetLayer(-1, UTBLayer)
        gActiveCAD.SetColor(-1, colUCFront)

        ' Button Band
        dpP0.X = 0
        dpP0.Y = udtSetting.SeamAll
        dpP1.X = 0
        dpP1.Y = -((udtAccess.Height * 2) + udtSetting.SeamAll)
        DrawCB(dpP0, dpP1)

        dpP0.X = 0
        dpP0.Y = -(udtAccess.Height * 2)
        dpP1.X = (udtAccess.Circum / 2) + 2
        dpP1.Y = -(udtAccess.Height * 2)
        AddLineBP(dpP0, dpP1)

        dpP0.X = (udtAccess.Circum / 2) + 2
        dpP0.Y = -(udtAccess.Height * 2)
        dpP1.X = (udtAccess.Circum / 2) + 2
        dpP1.Y = 0
        AddLineBP(dpP0, dpP1)

        dpP0.X = udtAccess.Circum / 2
        dpP0.Y = -(udtAccess.Height * 2)
        dpP1.X = udtAccess.Circum / 2
        dpP1.Y = 0
        DrawCF(dpP0, dpP1)
        ' Both ends of the centre-front line get circle marks; unlike the tiered belts, the long
        ' edges carry no marks.
        CircleMarking(dpP0)
        CircleMarking(dpP1)

        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = (udtAccess.Circum / 2) + 2
        dpP1.Y = 0
        AddLineBP(dpP0, dpP1)

        dpP0.X = udtAccess.Circum / 4
        dpP0.Y = -udtAccess.Height
        gsPieceName = "Pleated Peplum - Button Belt"
        DrawText(dpP0, UTBLayer)

        gActiveCAD.SetLayer(-1, UBTBLayer)
        gActiveCAD.SetColor(-1, colUCBack)

        ' Tie Belt
        dpP0.X = 0
        dpP0.Y = udtSetting.SeamAll
        dpP1.X = 0
        dpP1.Y = -((udtAccess.Height * 2) + udtSetting.SeamAll)
        DrawCB(dpP0, dpP1)

        dpP0.X = 0
        dpP0.Y = -(udtAccess.Height * 2)
        dpP1.X = (udtAccess.Circum / 2) + 15
        dpP1.Y = -(udtAccess.Height * 2)
        AddLineBP(dpP0, dpP1)

        dpP0.X = (udtAccess.Circum / 2) + 15
        dpP0.Y = -(udtAccess.Height * 2)
        dpP1.X = (udtAccess.Circum / 2) + 15
        dpP1.Y = 0
        AddLineBP(dpP0, dpP1)

        dpP0.X = udtAccess.Circum / 2
        dpP0.Y = -(udtAccess.Height * 2)
        dpP1.X = udtAccess.Circum / 2
        dpP1.Y = 0
        DrawCF(dpP0, dpP1)

        CircleMarking(dpP0)
        CircleMarking(dpP1)

        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = (udtAccess.Circum / 2) + 15
        dpP1.Y = 0
        AddLineBP(dpP0, dpP1)

        dpP0.X = udtAccess.Circum / 4
        dpP0.Y = -udtAccess.Height
        gsPieceName = "Pleated Peplum - Tie Belt"
        DrawText(dpP0, UBTBLayer)

        ' add seams
        If udtSetting.SeamAll > 0 Then AddSeams(UFLayer, colUFront, True)
        ' The three drawn layers are seamed; this style draws nothing on UBLayer.
        If udtSetting.SeamAll > 0 Then AddSeams(UTBLayer, colUCFront, True)
        If udtSetting.SeamAll > 0 Then AddSeams(UBTBLayer, colUCBack, True)

        ' With Height 2 the button belt gets (0, -7) and the tie belt (0, -17).
        dpP0.X = 0
        dpP0.Y = -(udtAccess.Height + 5)
        SeparatePieces(UTBLayer, dpP0)

        dpP0.X = 0
        dpP0.Y = -(udtAccess.Height + 15)
        SeparatePieces(UBTBLayer, dpP0)

    End Sub

    ''' <summary>
    ''' Draws the same outline as PleatedPeplum but Circum wide and without pleats or darts,
    ''' followed by the same two belts.
    ''' </summary>
    Friend Sub RuffledPeplum()

        gActiveCAD.SetLayer(-1, UFLayer)
        gActiveCAD.SetColor(-1, colUFront)

        dpP0.X = 0
        dpP0.Y = (udtAccess.Length + udtSetting.SeamAll)
        dpP1.X = 0
        dpP1.Y = -((udtAccess.Length * 0.33) + udtSetting.SeamAll)
        DrawCF(dpP0, dpP1) 'center

        dpP0.X = 0
        dpP0.Y = udtAccess.Length
        ' The top edge spans the full Circum, e.g. 30, instead of the pleated width.
        dpP1.X = udtAccess.Circum
        dpP1.Y = udtAccess.Length
        AddLineBP(dpP0, dpP1)
        dpP0.X = udtAccess.Circum
        dpP0.Y = udtAccess.Length
        dpP1.X = udtAccess.Circum
        dpP1.Y = 0
        AddLineBP(dpP0, dpP1) 'top, back, and bottom
        CircleMarking(dpP0)

        dpP0.X = udtAccess.Circum
        dpP0.Y = 0
        dpP1.X = 0.25
        dpP1.Y = -(udtAccess.Length * 0.33)
        dpP2.X = 0
        dpP2.Y = -(udtAccess.Length * 0.33)
        ' Lower arc from the bottom-right corner (Circum, 0) to (0, -0.33 * Length), built like
        ' the pleated version.
        AddArcBP(dpP0, dpP1, dpP2)

        dpP0.X = 10
        dpP0.Y = udtAccess.Length / 2
        gsPieceName = "Ruffled Peplum - Front/Back"
        DrawText(dpP0, UFLayer)

        ' Front Control Piece
        gActiveCAD.SetLayer(-1, UTBLayer)
        gActiveCAD.SetColor(-1, colUCFront)

        ' Button Band
        dpP0.X = 0
        dpP0.Y = udtSetting.SeamAll
        dpP1.X = 0
        dpP1.Y = -((udtAccess.Height * 2) + udtSetting.SeamAll)
        ' Button band and tie belt below match PleatedPeplum's point for point, only with
        ' different labels.
        DrawCB(dpP0, dpP1)

        dpP0.X = 0
        dpP0.Y = -(udtAccess.Height * 2)
        dpP1.X = (udtAccess.Circum / 2) + 2
        dpP1.Y = -(udtAccess.Height * 2)
        AddLineBP(dpP0, dpP1)

        dpP0.X = (udtAccess.Circum / 2) + 2
        dpP0.Y = -(udtAccess.Height * 2)
        dpP1.X = (udtAccess.Circum / 2) + 2
        dpP1.Y = 0
        AddLineBP(dpP0, dpP1)

        dpP0.X = udtAccess.Circum / 2
        dpP0.Y = -(udtAccess.Height * 2)
        dpP1.X = udtAccess.Circum / 2
        dpP1.Y = 0
        DrawCF(dpP0, dpP1)
        CircleMarking(dpP0)
        CircleMarking(dpP1)

        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = (udtAccess.Circum / 2) + 2
        dpP1.Y = 0
        AddLineBP(dpP0, dpP1)

        dpP0.X = udtAccess.Circum / 4
        dpP0.Y = -udtAccess.Height
        gsPieceName = "Ruffled Peplum - Button Belt"
        DrawText(dpP0, UTBLayer)

        gActiveCAD.SetLayer(-1, UBTBLayer)
        gActiveCAD.SetColor(-1, colUCBack)

        ' Tie Belt
        dpP0.X = 0
        dpP0.Y = udtSetting.SeamAll
        dpP1.X = 0
        dpP1.Y = -((udtAccess.Height * 2) + udtSetting.SeamAll)
        DrawCB(dpP0, dpP1)

        dpP0.X = 0
        dpP0.Y = -(udtAccess.Height * 2)
        dpP1.X = (udtAccess.Circum / 2) + 15
        dpP1.Y = -(udtAccess.Height * 2)
        AddLineBP(dpP0, dpP1)

        dpP0.X = (udtAccess.Circum / 2) + 15
        dpP0.Y = -(udtAccess.Height * 2)
        dpP1.X = (udtAccess.Circum / 2) + 15
        dpP1.Y = 0
        AddLineBP(dpP0, dpP1)

        dpP0.X = udtAccess.Circum / 2
        dpP0.Y = -(udtAccess.Height * 2)
        dpP1.X = udtAccess.Circum / 2
        dpP1.Y = 0
        DrawCF(dpP0, dpP1)
        CircleMarking(dpP0)
        CircleMarking(dpP1)

        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = (udtAccess.Circum / 2) + 15
        dpP1.Y = 0
        AddLineBP(dpP0, dpP1)

        dpP0.X = udtAccess.Circum / 4
        dpP0.Y = -udtAccess.Height
        gsPieceName = "Ruffled Peplum - Tie Belt"
        DrawText(dpP0, UBTBLayer)

        ' add seams
        If udtSetting.SeamAll > 0 Then AddSeams(UFLayer, colUFront, True)
        If udtSetting.SeamAll > 0 Then AddSeams(UTBLayer, colUCFront, True)
        If udtSetting.SeamAll > 0 Then AddSeams(UBTBLayer, colUCBack, True)

        ' Same points as PleatedPeplum: with Height 2, (0, -7) and (0, -17).
        dpP0.X = 0
        dpP0.Y = -(udtAccess.Height + 5)
        SeparatePieces(UTBLayer, dpP0)

        dpP0.X = 0
        dpP0.Y = -(udtAccess.Height + 15)
        SeparatePieces(UBTBLayer, dpP0)

    End Sub

    ''' <summary>
    ''' Draws a front piece with a slanted side and three pleat markings, a back piece with a cut-in
    ''' opening, and a pocket facing.
    ''' </summary>
    Friend Sub PocketPeplum()

        gActiveCAD.SetLayer(-1, UFLayer)
        gActiveCAD.SetColor(-1, colUFront)

        ' dPhantom works out to (Circum + 10) / 2 - 2 + 3, i.e. (Circum + 10) / 2 + 1; Circum 30
        ' gives 21.
        Dim dPhantom As Double
        'front to back difference
        dPhantom = ((udtAccess.Circum + 10) / 2) - 2 + 3

        ' The slanted side runs from (dPhantom + Circum/8, Length) to (dPhantom - Circum/8, 0);
        ' with Circum 30 and Length 10 that is (24.75, 10) to (17.25, 0).
        dpP0.X = dPhantom + (udtAccess.Circum * 0.125)
        dpP0.Y = udtAccess.Length
        dpP1.X = dPhantom - (udtAccess.Circum * 0.125)
        dpP1.Y = 0
        ' P0 is placed Circum/8 along the slanted side from its top end and then moved left by
        ' Circum/8; the side above is 12.5 long, so 3.75 along is (22.5, 7), which moves to
        ' (18.75, 7).
        Locate(dpP0, dpP1, (udtAccess.Circum * 0.125), P0)
        P0.X = P0.X - (udtAccess.Circum * 0.125)

        ' The pocket edge is the full-height vertical line at x = Circum/8; its midpoint goes into
        ' P9 and is notched here and again on the back piece.
        dpP0.X = udtAccess.Circum * 0.125
        dpP0.Y = udtAccess.Length
        dpP1.X = udtAccess.Circum * 0.125
        dpP1.Y = 0
        AddLineBP(dpP0, dpP1)
        LocateMid(dpP0, dpP1, P9)
        LeftNotch(P9)

        dpP0.X = udtAccess.Circum * 0.125
        ' Only P0.Y is used here, so the filled circle sits on the pocket edge at the height found
        ' on the slanted side, 7 in the example.
        dpP0.Y = P0.Y 'points of pleats
        FilledCircleMarking(dpP0)

        dpP0.X = udtAccess.Circum * 0.125
        dpP0.Y = udtAccess.Length
        dpP1.X = dPhantom
        dpP1.Y = udtAccess.Length
        ' Top-edge length from x = Circum/8 to dPhantom, 21 - 3.75 = 17.25; the quarter points
        ' land at x 8.0625, 12.375 and 16.6875 and overwrite P0.
        LegLength = LINELENGTH(dpP0, dpP1)
        Locate(dpP0, dpP1, LegLength * 0.25, P0)
        Locate(dpP0, dpP1, LegLength * 0.5, P1)
        Locate(dpP0, dpP1, LegLength * 0.75, P2)

        ' At each pleat point two lines start 1 to either side at the top and end 0.5 to either
        ' side, 3 lower, plus a centre line from the point itself down 3.
        dpP0.X = P0.X - 1
        dpP0.Y = P0.Y
        dpP1.X = P0.X - 0.5
        dpP1.Y = P0.Y - 3
        DrawMarkings(dpP0, dpP1)

        dpP0.X = P0.X + 1
        dpP0.Y = P0.Y
        dpP1.X = P0.X + 0.5
        dpP1.Y = P0.Y - 3
        DrawMarkings(dpP0, dpP1)

        dpP1.X = P0.X
        dpP1.Y = P0.Y - 3
        DrawPleatCenter(P0, dpP1)

        dpP0.X = P1.X - 1
        dpP0.Y = P1.Y
        dpP1.X = P1.X - 0.5
        dpP1.Y = P1.Y - 3
        DrawMarkings(dpP0, dpP1)

        dpP0.X = P1.X + 1
        dpP0.Y = P1.Y
        dpP1.X = P1.X + 0.5
        dpP1.Y = P1.Y - 3
        DrawMarkings(dpP0, dpP1)

        dpP1.X = P1.X
        dpP1.Y = P1.Y - 3
        DrawPleatCenter(P1, dpP1)

        dpP0.X = P2.X - 1
        dpP0.Y = P2.Y
        dpP1.X = P2.X - 0.5
        dpP1.Y = P2.Y - 3
        DrawMarkings(dpP0, dpP1)

        dpP0.X = P2.X + 1
        dpP0.Y = P2.Y
        dpP1.X = P2.X + 0.5
        dpP1.Y = P2.Y - 3
        DrawMarkings(dpP0, dpP1)

        dpP1.X = P2.X
        dpP1.Y = P2.Y - 3
        DrawPleatCenter(P2, dpP1)

        ' The top edge continues past dPhantom to the slanted side's top; the circle at (dPhantom,
        ' Length) marks where the pleat spacing stopped.
        dpP0.X = udtAccess.Circum * 0.125
        dpP0.Y = udtAccess.Length
        dpP1.X = dPhantom + (udtAccess.Circum * 0.125)
        dpP1.Y = udtAccess.Length
        AddLineBP(dpP0, dpP1) 'top of big half

        dpP0.X = dPhantom + (udtAccess.Circum * 0.125)
        dpP0.Y = udtAccess.Length
        dpP1.X = dPhantom - (udtAccess.Circum * 0.125)
        dpP1.Y = 0
        AddLineBP(dpP0, dpP1) 'hypotenuse line

        dpP0.X = dPhantom
        dpP0.Y = udtAccess.Length
        CircleMarking(dpP0)

        ' The bottom runs from the foot of the slanted side back to x = Circum/8, leaving 0 to
        ' Circum/8 to the facing piece.
        dpP0.X = dPhantom - (udtAccess.Circum * 0.125)
        dpP0.Y = 0
        dpP1.X = udtAccess.Circum * 0.125
        dpP1.Y = 0
        AddLineBP(dpP0, dpP1) 'connect to small half bottom

        dpP0.X = 10
        dpP0.Y = udtAccess.Length / 2
        gsPieceName = "Pocket Peplum - Front"
        DrawText(dpP0, UFLayer)

        gActiveCAD.SetLayer(-1, UBLayer)
        gActiveCAD.SetColor(-1, colUBack)

        'Back (right side)
        dpP0.X = dPhantom + (udtAccess.Circum * 0.125)
        dpP0.Y = udtAccess.Length
        dpP1.X = dPhantom - (udtAccess.Circum * 0.125)
        dpP1.Y = 0
        ' P0 is recomputed exactly as for the front because the pleat points overwrote it.
        Locate(dpP0, dpP1, (udtAccess.Circum * 0.125), P0)
        P0.X = P0.X - (udtAccess.Circum * 0.125)

        ' The back's pocket edge is shorter, from (Circum/8, P0.Y) down to y = 0, e.g. 7 tall
        ' instead of 10; dpP0 keeps its top end for the filled circle.
        dpP0.X = udtAccess.Circum * 0.125
        dpP0.Y = P0.Y
        dpP1.X = udtAccess.Circum * 0.125
        dpP1.Y = 0
        AddLineBP(dpP0, dpP1)

        ' P9 still holds the front's midpoint (Circum/8, Length/2); nothing between here and the
        ' front piece reassigns it.
        LeftNotch(P9)

        'points of pleats
        FilledCircleMarking(dpP0)

        ' The back's top only spans dPhantom to the slanted side; two lines through P0 close the
        ' gap to the pocket edge, e.g. through (18.75, 7).
        dpP0.X = dPhantom
        dpP0.Y = udtAccess.Length
        dpP1.X = dPhantom + (udtAccess.Circum * 0.125)
        dpP1.Y = udtAccess.Length
        AddLineBP(dpP0, dpP1)

        dpP0.X = udtAccess.Circum * 0.125
        dpP0.Y = P0.Y
        AddLineBP(dpP0, P0)

        dpP0.X = dPhantom
        dpP0.Y = udtAccess.Length
        AddLineBP(dpP0, P0)

        RectangleMarking(P0)

        ' The slanted side and the bottom are repeated from the front, so both pieces share those
        ' edges.
        dpP0.X = dPhantom + (udtAccess.Circum * 0.125)
        dpP0.Y = udtAccess.Length
        dpP1.X = dPhantom - (udtAccess.Circum * 0.125)
        dpP1.Y = 0
        AddLineBP(dpP0, dpP1)

        dpP0.X = dPhantom
        dpP0.Y = udtAccess.Length
        CircleMarking(dpP0)

        dpP0.X = dPhantom - (udtAccess.Circum * 0.125)
        dpP0.Y = 0
        dpP1.X = udtAccess.Circum * 0.125
        dpP1.Y = 0
        AddLineBP(dpP0, dpP1) 'connect to small half bottom

        dpP0.X = 10
        dpP0.Y = udtAccess.Length / 2
        gsPieceName = "Pocket Peplum - Back"
        DrawText(dpP0, UBLayer)

        'Pocket Facing
        gActiveCAD.SetLayer(-1, USFLayer)
        ' The facing is a Circum/8 by Length rectangle from x = 0; its right edge matches the
        ' front's pocket edge and gets a RightNotch at the midpoint.
        gActiveCAD.SetColor(-1, colUSFront)

        dpP0.X = udtAccess.Circum * 0.125
        dpP0.Y = udtAccess.Length
        dpP1.X = udtAccess.Circum * 0.125
        dpP1.Y = 0
        AddLineBP(dpP0, dpP1)
        LocateMid(dpP0, dpP1, P10)
        RightNotch(P10)

        dpP0.X = udtAccess.Circum * 0.125
        dpP0.Y = udtAccess.Length
        dpP1.X = 0
        dpP1.Y = udtAccess.Length
        AddLineBP(dpP0, dpP1)

        dpP0.X = 0
        ' The DrawCB line along the left edge overshoots by SeamAll at the top and bottom.
        dpP0.Y = udtAccess.Length + udtSetting.SeamAll
        dpP1.X = 0
        dpP1.Y = -udtSetting.SeamAll
        DrawCB(dpP0, dpP1)

        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = udtAccess.Circum * 0.125
        dpP1.Y = 0
        AddLineBP(dpP0, dpP1)

        dpP0.X = 1
        dpP0.Y = udtAccess.Length / 2
        gsPieceName = "Pocket Peplum - Pocket Facing"
        DrawText(dpP0, USFLayer)

        ' Seams only for positive SeamAll, on the front, facing and back layers.
        If udtSetting.SeamAll > 0 Then AddSeams(UFLayer, colUFront, True)
        If udtSetting.SeamAll > 0 Then AddSeams(USFLayer, colUSFront, True)
        If udtSetting.SeamAll > 0 Then AddSeams(UBLayer, colUBack, True)

        ' Separate 
        dpP0.X = 0
        dpP0.Y = -(udtAccess.Height + 5)
        dpP0.X = -3
        dpP0.Y = 0
        ' The facing receives the point (-3, 0).
        SeparatePieces(USFLayer, dpP0)

        dpP0.X = 0
        dpP0.Y = -(udtAccess.Height + 15)
        dpP0.X = dPhantom + 3
        dpP0.Y = 0
        ' The back receives (dPhantom + 3, 0), e.g. (24, 0) for Circum 30.
        SeparatePieces(UBLayer, dpP0)

    End Sub

    ''' <summary>
    ''' Draws a single quadrant piece, a quarter-circle waist inside a square outer edge, seamed on
    ''' UFLayer only and never moved by SeparatePieces.
    ''' </summary>
    Friend Sub HankySkirt()

        gActiveCAD.SetLayer(-1, UFLayer)
        gActiveCAD.SetColor(-1, colUFront)

        Dim lRadius As Double
        ' The radius is Circum / pi, e.g. about 9.549 for Circum 30; a quarter circle of that
        ' radius measures Circum / 2, which is 15 here.
        lRadius = (udtAccess.Circum / (2 * PI)) * 2

        dpP0.X = lRadius
        dpP0.Y = 0
        dpP1.X = lRadius + udtAccess.Length
        dpP1.Y = 0
        ' The straight top edge runs from the arc's end (r, 0) out to r + Length on the x axis.
        AddLineBP(dpP0, dpP1)

        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = 0
        dpP1.Y = -lRadius
        dpP2.X = lRadius
        dpP2.Y = 0
        ' LinePt fills P0 from the origin, the arc start, the radius and 45 degrees in radians,
        ' and P0 then becomes the arc's middle point between (0, -r) and (r, 0).
        LinePt(dpP0, dpP1, lRadius, DEG2RAD(45), P0)
        AddArcBP(dpP1, P0, dpP2)

        dpP0.X = 0
        dpP0.Y = -lRadius
        dpP1.X = 0
        dpP1.Y = -(lRadius + udtAccess.Length)
        AddLineBP(dpP0, dpP1)

        ' The outer corner is (r + Length, -(r + Length)), so both outer edges are r + Length
        ' long.
        dpP0.X = 0
        dpP0.Y = -(lRadius + udtAccess.Length)
        dpP1.X = lRadius + udtAccess.Length
        dpP1.Y = -(lRadius + udtAccess.Length)
        AddLineBP(dpP0, dpP1)

        dpP0.X = lRadius + udtAccess.Length
        dpP0.Y = -(lRadius + udtAccess.Length)
        dpP1.X = lRadius + udtAccess.Length
        dpP1.Y = 0
        AddLineBP(dpP0, dpP1)

        ' Here seams are added before the label is drawn, and only for the one layer.
        If udtSetting.SeamAll > 0 Then AddSeams(UFLayer, colUFront, True)

        dpP0.X = lRadius
        dpP0.Y = -lRadius
        ' The label holds a cutting instruction rather than a piece name.
        gsPieceName = "Cut 4 or Cut 2 on Fold"
        DrawText(dpP0, UFLayer)

    End Sub

    ''' <summary>
    ''' Draws a flounce bounded by two arcs, a straight open side and a fold line, then a button
    ''' belt and a tie belt marked at the flounce's inner edge length.
    ''' </summary>
    Friend Sub FlouncedPeplum()

        Dim lRadius As Double
        ' Uses 0.75 of Circum, so Circum 30 gives 22.5 / (2 * pi), about 3.58.
        lRadius = (udtAccess.Circum * 0.75) / (2 * PI)

        gActiveCAD.SetLayer(-1, UFLayer)
        gActiveCAD.SetColor(-1, colUFront)

        dpP0.X = 0
        dpP0.Y = udtAccess.Length
        dpP1.X = -0.25
        dpP1.Y = udtAccess.Length
        ' The inner arc goes from (0, Length) to (-2r, Length + 2r), e.g. (-7.16, 17.16) for
        ' Length 10, with (-0.25, Length) as the second point.
        dpP2.X = -(lRadius * 2)
        dpP2.Y = udtAccess.Length + (lRadius * 2)
        AddArcBP(dpP0, dpP1, dpP2)
        Dim dlng As Double
        ' dlng is measured from the same three points passed to AddArcBP, so it matches the drawn
        ' inner edge; the belts use it to place their marks.
        dlng = LENGTHOFARC(dpP0, dpP1, dpP2)

        CircleMarking(dpP0)

        ' The outer arc runs from (-(2r + Length), Length + 2r) to the origin, with a second point
        ' 0.25 below its start; each end lies Length beyond the matching inner arc end.
        dpP0.X = -((lRadius * 2) + udtAccess.Length)
        dpP0.Y = udtAccess.Length + (lRadius * 2)
        dpP1.X = dpP0.X
        dpP1.Y = dpP0.Y - 0.25
        dpP2.X = 0
        dpP2.Y = 0
        AddArcBP(dpP0, dpP1, dpP2)

        dpP0.X = 0
        dpP0.Y = udtAccess.Length
        dpP1.X = 0
        dpP1.Y = 0
        AddLineBP(dpP0, dpP1) ' open side

        ' The fold line lies along y = Length + 2r, from -(2r - SeamAll) to -(2r + Length +
        ' SeamAll), reaching SeamAll past both arc ends.
        dpP0.X = -((lRadius * 2) - udtSetting.SeamAll)
        dpP0.Y = udtAccess.Length + (lRadius * 2)
        dpP1.X = -((lRadius * 2) + udtAccess.Length + udtSetting.SeamAll)
        dpP1.Y = udtAccess.Length + (lRadius * 2)
        DrawCB(dpP0, dpP1)

        dpP0.X = -(lRadius * 2)
        dpP0.Y = udtAccess.Length / 2
        gsPieceName = "Flounced Peplum"
        DrawText(dpP0, UFLayer)

        gActiveCAD.SetLayer(-1, UTBLayer)
        gActiveCAD.SetColor(-1, colUCFront)

        ' Button Band
        dpP0.X = 0
        dpP0.Y = udtSetting.SeamAll
        dpP1.X = 0
        dpP1.Y = -((udtAccess.Height * 2) + udtSetting.SeamAll)
        DrawCB(dpP0, dpP1)

        dpP0.X = 0
        dpP0.Y = -(udtAccess.Height * 2)
        dpP1.X = (udtAccess.Circum / 2) + 2
        dpP1.Y = -(udtAccess.Height * 2)
        AddLineBP(dpP0, dpP1)

        ' The single mark sits dlng along the bottom edge from x = 0, so the belt lines up with
        ' the flounce's inner edge.
        Locate(dpP0, dpP1, dlng, P10)
        CircleMarking(P10)

        dpP0.X = (udtAccess.Circum / 2) + 2
        dpP0.Y = -(udtAccess.Height * 2)
        dpP1.X = (udtAccess.Circum / 2) + 2
        dpP1.Y = 0
        AddLineBP(dpP0, dpP1)

        dpP0.X = udtAccess.Circum / 2
        dpP0.Y = -(udtAccess.Height * 2)
        dpP1.X = udtAccess.Circum / 2
        dpP1.Y = 0
        DrawCF(dpP0, dpP1)

        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = (udtAccess.Circum / 2) + 2
        dpP1.Y = 0
        AddLineBP(dpP0, dpP1)

        Locate(dpP0, dpP1, dlng, P10)
        CircleMarking(P10)
        dpP0.X = udtAccess.Circum / 4
        dpP0.Y = -udtAccess.Height
        gsPieceName = "Flounced Peplum - Button Belt"
        DrawText(dpP0, UTBLayer)

        gActiveCAD.SetLayer(-1, UBTBLayer)
        gActiveCAD.SetColor(-1, colUCBack)

        ' Tie Belt
        dpP0.X = 0
        dpP0.Y = udtSetting.SeamAll
        dpP1.X = 0
        dpP1.Y = -((udtAccess.Height * 2) + udtSetting.SeamAll)
        DrawCB(dpP0, dpP1)

        dpP0.X = 0
        dpP0.Y = -(udtAccess.Height * 2)
        dpP1.X = (udtAccess.Circum / 2) + 15
        dpP1.Y = -(udtAccess.Height * 2)
        AddLineBP(dpP0, dpP1)

        Locate(dpP0, dpP1, dlng, P10)
        CircleMarking(P10)

        dpP0.X = (udtAccess.Circum / 2) + 15
        dpP0.Y = -(udtAccess.Height * 2)
        dpP1.X = (udtAccess.Circum / 2) + 15
        dpP1.Y = 0
        AddLineBP(dpP0, dpP1)

        dpP0.X = udtAccess.Circum / 2
        dpP0.Y = -(udtAccess.Height * 2)
        dpP1.X = udtAccess.Circum / 2
        dpP1.Y = 0
        DrawCF(dpP0, dpP1)

        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = (udtAccess.Circum / 2) + 15
        dpP1.Y = 0
        AddLineBP(dpP0, dpP1)

        Locate(dpP0, dpP1, dlng, P10)
        CircleMarking(P10)
        dpP0.X = udtAccess.Circum / 4
        dpP0.Y = -udtAccess.Height
        gsPieceName = "Flounced Peplum - Tie Belt"
        DrawText(dpP0, UBTBLayer)

        ' Add seams
        If udtSetting.SeamAll > 0 Then AddSeams(UFLayer, colUFront, True)
        If udtSetting.SeamAll > 0 Then AddSeams(UTBLayer, colUCFront, True)
        If udtSetting.SeamAll > 0 Then AddSeams(UBTBLayer, colUCBack, True)

        ' Both points use x = -Circum/2; with Circum 30 and Height 2 they are (-15, -7) and (-15,
        ' -17).
        dpP0.X = -(udtAccess.Circum / 2)
        dpP0.Y = -(udtAccess.Height + 5)
        SeparatePieces(UTBLayer, dpP0)

        dpP0.X = -(udtAccess.Circum / 2)
        dpP0.Y = -(udtAccess.Height + 15)
        SeparatePieces(UBTBLayer, dpP0)

    End Sub

End Module
