' Draws sewing-pattern pieces into the active CAD drawing, sized from udtAccess measurements and
' udtSetting.SeamAll: a sun hat (brim, band and crown), thumbed mitts, and a winter hat with a
' band and tie facing. Each piece is drawn after SetLayer(-1, n), so its lines, markings and text
' share layer n. That layer number is what AddSeams and SeparatePieces later receive, and seams
' are added before SeparatePieces is given the layer and an offset point. Points are built in
' module-level scratch fields that every routine overwrites. WinterHat sets gdFacingWidth,
' gdFacingLength and gsPieceName before calling GeneralFacing, which reads them.
Option Explicit On
Module modAccessories
    ''' <summary>
    ''' Scratch points passed to the drawing helpers; each block sets every coordinate it needs
    ''' before the call, since earlier values remain from other pieces.
    ''' </summary>
    Private dpP0 As Point2d
    Private dpP1 As Point2d
    Private dpP2 As Point2d

    ''' <summary>
    ''' Receives the handles of WinterHat's fold lines from gActiveCAD.Last; it holds -1 until a
    ''' call fills it.
    ''' </summary>
    Private EHandle As Long = -1
    ''' <summary>
    ''' Shared construction points; ThumbedMitts replaces P4 and reuses P0a and P1a partway through,
    ''' so its steps must run in their written order.
    ''' </summary>
    Private P0, P1, P2, P3, P4, P5 As Point2d
    Private P0a, P1a, P2a, P3a, P5a As Point2d
    Private dLength, LegLength As Double
    Private bReturnVal As Boolean

    ''' <summary>
    ''' With Circum 22, Radius ≈ 3.501, so the crown circle's circumference equals Circum and
    ''' matches the band's length of 22, and the inner brim arc, a half circle of length πR, is 11
    ''' long.
    ''' </summary>
    Friend Sub SunHat()

        gActiveCAD.SetLayer(-1, 100)
        gActiveCAD.SetColor(-1, colUFront)

        ' Radius is Circum / 2π, the radius of the head opening. For
        ' example, Circum 22 gives ≈ 3.5.
        Dim Radius As Double = udtAccess.Circum / 6.28318530717958

        dpP0.X = udtAccess.Depth - Radius
        dpP0.Y = udtAccess.Depth
        dpP1.X = udtAccess.Depth
        dpP1.Y = udtAccess.Depth - Radius
        dpP2.X = udtAccess.Depth + Radius
        dpP2.Y = udtAccess.Depth
        Call AddArcBP(dpP0, dpP1, dpP2)
        ' The inner arc is flagged for three copies only when Last returns its handle.
        bReturnVal = gActiveCAD.Last(glEHandle0)
        If bReturnVal Then
            Call SetNumCopiesXData(glEHandle0, 3)
        End If

        ' Half the arc length gives the arc's lowest point, (Depth, Depth - Radius), which becomes
        ' one end of the brim's centre-front line.
        LegLength = LENGTHOFARC(dpP0, dpP1, dpP2)
        LocatePtArc(dpP0, dpP1, dpP2, LegLength / 2, P0)

        ' The two straight brim ends, each Depth long, join the inner arc's ends to the outer
        ' arc's ends; open circles mark the inner ends and filled circles the outer ends.
        dpP0.X = -Radius
        dpP0.Y = udtAccess.Depth
        dpP1.X = udtAccess.Depth - Radius
        dpP1.Y = udtAccess.Depth
        Call AddLineBP(dpP0, dpP1)
        Call CircleMarking(dpP1)
        Call FilledCircleMarking(dpP0)

        dpP0.X = udtAccess.Depth + Radius
        dpP0.Y = udtAccess.Depth
        dpP1.X = udtAccess.Depth + Radius + udtAccess.Depth
        dpP1.Y = udtAccess.Depth
        Call AddLineBP(dpP0, dpP1)
        Call CircleMarking(dpP0)
        Call FilledCircleMarking(dpP1)

        ' The outer edge sits Depth outside the inner arc at both ends, and its lowest point is
        ' (Depth, -Radius).
        dpP0.X = -Radius
        dpP0.Y = udtAccess.Depth
        dpP1.X = udtAccess.Depth
        dpP1.Y = -Radius
        dpP2.X = udtAccess.Depth + Radius + udtAccess.Depth
        dpP2.Y = udtAccess.Depth
        Call AddArcBP(dpP0, dpP1, dpP2)

        ' P0 and (Depth, -Radius) both lie on x = Depth, so this centre-front line crosses the
        ' brim radially and is Depth long.
        Call DrawCF(P0, dpP1)

        dpP0.X = udtAccess.Depth + 4
        dpP0.Y = udtAccess.Depth - Radius / 2
        gsPieceName = "Sun Hat Brim"
        Call DrawAccessoryText(dpP0, 100)

        gActiveCAD.SetLayer(-1, 101)
        gActiveCAD.SetColor(-1, colUCFront)

        ' The band is a Circum by Height rectangle; its centre-front line at Circum/2 is flagged
        ' do-not-copy when its handle is found.
        dpP0.X = udtAccess.Circum / 2
        dpP0.Y = udtAccess.Height
        dpP1.X = udtAccess.Circum / 2
        dpP1.Y = 0
        Call DrawCF(dpP0, dpP1)
        bReturnVal = gActiveCAD.Last(glEHandle0)
        If bReturnVal Then Call SetDoNotCopyXData(glEHandle0)

        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = 0
        dpP1.Y = udtAccess.Height
        ' The short ends get an open circle at the top corner and a filled rectangle at the bottom
        ' corner.
        Call AddLineBP(dpP0, dpP1)
        Call CircleMarking(dpP1)
        Call FilledRectangleMarking(dpP0)

        dpP0.X = 0
        dpP0.Y = udtAccess.Height
        dpP1.X = udtAccess.Circum
        dpP1.Y = udtAccess.Height
        Call AddLineBP(dpP0, dpP1)

        dpP0.X = udtAccess.Circum
        dpP0.Y = udtAccess.Height
        dpP1.X = udtAccess.Circum
        dpP1.Y = 0
        Call AddLineBP(dpP0, dpP1)
        Call CircleMarking(dpP0)
        Call FilledRectangleMarking(dpP1)

        dpP0.X = udtAccess.Circum
        dpP0.Y = 0
        dpP1.X = 0
        dpP1.Y = 0
        Call AddLineBP(dpP0, dpP1)

        dpP0.X = udtAccess.Circum / 2
        dpP0.Y = udtAccess.Height / 2
        gsPieceName = "Sun Hat Band"
        Call DrawAccessoryText(dpP0, 101)
        dpP0.Y = dpP0.Y - 0.625
        Call DrawCopyrightText(dpP0, 101)

        gActiveCAD.SetLayer(-1, 102)
        gActiveCAD.SetColor(-1, colUSFront)

        ' The crown is a circle of radius Radius about the origin, flagged do-not-copy, with a
        ' filled rectangle marker at its top point (0, Radius).
        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = 0
        dpP1.Y = Radius
        Call AddCircleBP(dpP0, dpP1)
        bReturnVal = gActiveCAD.Last(glEHandle0)
        If bReturnVal Then
            Call SetDoNotCopyXData(glEHandle0)
        End If
        Call FilledRectangleMarking(dpP1)

        ' The crown is not passed to AddSeams. Its seam allowance is this second circle of radius
        ' Radius + SeamAll, coloured as a seam.
        If udtSetting.SeamAll > 0 Then
            dpP0.X = 0
            dpP0.Y = 0
            dpP1.X = 0
            dpP1.Y = Radius + udtSetting.SeamAll
            Call AddCircleBP(dpP0, dpP1)
            bReturnVal = gActiveCAD.Last(glEHandle0)
            gActiveCAD.SetColor(glEHandle0, colSeams)
        End If

        dpP0.X = -(Radius / 2)
        dpP0.Y = 2
        gsPieceName = "Sun Hat Crown"
        Call DrawAccessoryText(dpP0, 102)

        If udtSetting.SeamAll > 0 Then Call AddSeams(100, colUFront, True)
        If udtSetting.SeamAll > 0 Then Call AddSeams(101, colUCFront, True)

        ' The band's offset is (0, 2 × Height) and the brim's is (Circum/2, 0), both applied after
        ' their seams exist.
        dpP0.X = 0
        dpP0.Y = udtAccess.Height * 2
        Call SeparatePieces(101, dpP0)

        dpP0.X = udtAccess.Circum / 2
        dpP0.Y = 0
        Call SeparatePieces(100, dpP0)

    End Sub
    ''' <summary>
    ''' Example with Length 12 and Circum 8: the cuff is a 4 by 4 rectangle from P0 to P2, and the
    ''' straight-side points P4 and P5 sit at y 9.
    ''' </summary>
    Friend Sub ThumbedMitts()

        gActiveCAD.SetLayer(-1, 100)
        gActiveCAD.SetColor(-1, colUFront)

        P0.X = 0
        P0.Y = 0

        P1.X = udtAccess.Circum / 2
        P1.Y = 0

        P2.X = P1.X
        P2.Y = udtAccess.Length / 3

        P3.X = 0
        P3.Y = udtAccess.Length / 3

        P4.X = 0
        P4.Y = udtAccess.Length * 0.75

        P5.X = P1.X
        P5.Y = P4.Y

        Call AddLineBP(P0, P1)


        ' DrawDOGS gets two points 0.5 inside each side and 1 above the cuff edge.
        dpP0.X = P0.X + 0.5
        dpP0.Y = P0.Y + 1
        dpP1.X = P1.X - 0.5
        dpP1.Y = P1.Y + 1
        Call DrawDOGS(dpP0, dpP1)

        Call AddLineBP(P1, P2)

        Call AddLineBP(P0, P3)

        ' dLength is the span from the cuff top to P4, Length × 5/12 (5 for Length 12); a third of
        ' it places where each side is shifted 0.5 toward the middle.
        dLength = LINELENGTH(P4, P3)
        Call Locate(P4, P3, dLength / 3, P0a)
        P0a.X = P0a.X + 0.5

        ' Each three-point arc uses a middle point 0.25 above one of its ends.
        dpP0.X = P3.X
        dpP0.Y = P3.Y + 0.25
        Call AddArcBP(P3, dpP0, P0a)


        dpP0.X = P0a.X
        dpP0.Y = P0a.Y + 0.25
        ' P4 is replaced by a point located on the arc through P0a and then shifted 0.5 in +X;
        ' every later step uses this new P4.
        Call LocatePtArc(P4, dpP0, P0a, -1, P4)
        P4.X = P4.X + 0.5
        Call AddArcBP(P0a, dpP0, P4)
        ' The short straight P4–P5a starts the top edge; its end comes from offsetting with
        ' gdRAngle and then measuring 3 from P4.
        Call Locate(P4, dpP0, 1, P1a)
        Call LinePt(P4, P1a, 1, gdRAngle, P5a)
        Call Locate(P4, P5a, 3, P5a)
        Call AddLineBP(P4, P5a)

        ' The right side repeats the left pinch at the same dLength/3, shifted 0.5 in -X.
        Call Locate(P5, P2, dLength / 3, P1a)
        P1a.X = P1a.X - 0.5
        dpP0.X = P2.X
        dpP0.Y = P2.Y + 0.25
        Call AddArcBP(P2, dpP0, P1a)

        dpP0.X = P1a.X
        dpP0.Y = P1a.Y + 0.25
        Call AddArcBP(P5, dpP0, P1a)
        ' Unlike the left side, P5 keeps its straight-side position; P2a is located on the arc
        ' through P1a and joined to P5.
        Call LocatePtArc(P5, dpP0, P1a, -1, P2a)

        Call AddLineBP(P5, P2a)

        ' P3a is offset from P2a with -gdRAngle, the opposite sign from the left side's P5a.
        Call LinePt(P2a, P5, 1, -gdRAngle, P3a)
        Call AddLineBP(P2a, P3a)
        ' The top closes with an arc from P3a to P5a through their midpoint lowered 0.5 in Y,
        ' reusing P0a for that midpoint.
        Call LocateMid(P3a, P5a, P0a)
        P0a.Y = P0a.Y - 0.5
        Call AddArcBP(P3a, P0a, P5a)


        dpP0.X = 1
        dpP0.Y = 3
        gsPieceName = "Thumbed Mitts"
        Call DrawAccessoryText(dpP0, 100)
        dpP0.Y = dpP0.Y - 0.625
        Call DrawCopyrightText(dpP0, 100)

        If udtSetting.SeamAll > 0 Then Call AddSeams(100, colUFront, False)

    End Sub
    ''' <summary>
    ''' With Circum 22, dWidth is 10 and dLength 22; the body runs from (0,0) to the fold at x = 10,
    ''' its top flat for 1.5 and then slanting down to (0, 7.33).
    ''' </summary>
    Friend Sub WinterHat()

        gActiveCAD.SetLayer(-1, 100)
        gActiveCAD.SetColor(-1, colUFront)
        Dim dWidth As Double = udtAccess.Circum / 2 - 1
        ' This local dLength shadows the module field, so the field keeps whatever value it
        ' already had.
        Dim dLength As Double
        dLength = udtAccess.Circum
        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = dWidth
        dpP1.Y = 0
        Call AddLineBP(dpP0, dpP1)

        ' The fold line reaches past both ends by SeamAll, the width the seams add, and is tagged
        ' as a mirror line when its handle is found.
        dpP0.X = dWidth
        dpP0.Y = dLength + udtSetting.SeamAll
        dpP1.X = dWidth
        dpP1.Y = -udtSetting.SeamAll
        Call DrawCF(dpP0, dpP1)
        bReturnVal = gActiveCAD.Last(EHandle)
        If bReturnVal Then
            Call SetMirrorLineXData(EHandle)
        End If

        dpP0.X = dWidth
        dpP0.Y = dLength
        dpP1.X = dWidth - 1.5
        dpP1.Y = dLength
        Call AddLineBP(dpP0, dpP1)

        dpP0.X = dWidth - 1.5
        dpP0.Y = dLength
        dpP1.X = 0
        dpP1.Y = dLength / 3
        Call AddLineBP(dpP0, dpP1)

        dpP0.X = 0
        dpP0.Y = dLength / 3
        dpP1.X = 0
        dpP1.Y = 0
        Call AddLineBP(dpP0, dpP1)

        dpP0.X = 2
        dpP0.Y = 2
        gsPieceName = "Hat"
        Call DrawAccessoryText(dpP0, 100)
        dpP0.Y = dpP0.Y - 0.625
        Call DrawCopyrightText(dpP0, 100)

        gsPieceName = "Place on Fold"
        dpP0.Y = dpP0.Y - 0.375
        Call AddTextBP(dpP0, gsPieceName)

        gsPieceName = "Foldline"
        dpP0.X = dWidth - 1
        dpP0.Y = dLength / 2
        Call AddTextBP(dpP0, gsPieceName)

        ' The band on layer 104 hangs below y = 0 and shares the hat's bottom edge; it is 1 deep
        ' at both ends.
        gActiveCAD.SetLayer(-1, 104)
        gActiveCAD.SetColor(-1, colUBack)

        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = dWidth
        dpP1.Y = 0
        Call AddLineBP(dpP0, dpP1)

        dpP0.X = dWidth
        dpP0.Y = udtSetting.SeamAll
        dpP1.X = dWidth
        dpP1.Y = -(1 + udtSetting.SeamAll)
        Call DrawCF(dpP0, dpP1)
        bReturnVal = gActiveCAD.Last(EHandle)
        If bReturnVal Then
            Call SetMirrorLineXData(EHandle)
        End If

        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = 0
        dpP1.Y = -1
        Call AddLineBP(dpP0, dpP1)

        ' P0 and P1 sit Depth below y = 0, each dWidth/3 + 0.5 in from an end; for dWidth 10 they
        ' are at x 6.17 and 2.83.
        P0.X = dWidth - (dWidth / 3 + 0.5)
        P0.Y = -udtAccess.Depth

        P1.X = dWidth / 3 - 0.5
        P1.Y = -udtAccess.Depth


        dpP0.X = dWidth
        dpP0.Y = -1
        dpP1.X = P0.X
        dpP1.Y = P0.Y + 0.25
        Call AddArcBP(P0, dpP1, dpP0)

        dpP0.X = 0
        dpP0.Y = -1
        dpP1.X = P1.X
        dpP1.Y = P1.Y + 0.25
        Call AddArcBP(P1, dpP1, dpP0)

        Call AddLineBP(P0, P1)
        Call CircleMarking(P0)
        Call CircleMarking(P1)

        ' The tie facing is twice the P0–P1 span wide (2 × 3.33 = 6.67 for dWidth 10) and 20 long;
        ' both globals and gsPieceName are set before GeneralFacing reads them.
        gdFacingWidth = LINELENGTH(P0, P1) * 2

        dpP0.X = (dWidth / 3)
        dpP0.Y = -1
        gsPieceName = "Hat Band"
        Call AddTextBP(dpP0, gsPieceName)

        gsPieceName = "Place on Fold"
        dpP0.Y = dpP0.Y - 0.375
        Call AddTextBP(dpP0, gsPieceName)

        gsPieceName = "Foldline"
        dpP0.X = dWidth - 1
        dpP0.Y = -0.5
        Call AddTextBP(dpP0, gsPieceName)

        gdFacingLength = 20
        gsPieceName = "Tie Ends"
        Call GeneralFacing(False, True)

        If udtSetting.SeamAll > 0 Then Call AddSeams(100, colUFront, True)
        If udtSetting.SeamAll > 0 Then Call AddSeams(104, colUBack, True)

        ' Layers 104 and 129 get their offsets only after seams are added to both pieces.
        dpP0.X = dWidth + 3
        dpP0.Y = 5
        Call SeparatePieces(104, dpP0)

        dpP0.X = dWidth + 10
        dpP0.Y = 0
        Call SeparatePieces(129, dpP0)
    End Sub
    ''' <summary>
    ''' Draws a width by length rectangle on layer 129 from gdFacingWidth and gdFacingLength, which
    ''' the caller must set first.
    ''' </summary>
    Friend Sub GeneralFacing(ByVal bAddBiasGrain As Boolean, ByVal CopyPattern As Boolean)

        gActiveCAD.SetLayer(-1, 129)
        gActiveCAD.SetColor(-1, colFacingFront)

        Dim length As Double = gdFacingLength
        Dim width As Double = gdFacingWidth

        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = 0
        dpP1.Y = length
        Call AddLineBP(dpP0, dpP1)
        ' The left edge is flagged do-not-copy only when CopyPattern is False.
        If Not CopyPattern Then
            bReturnVal = gActiveCAD.Last(glEHandle0)
            If bReturnVal Then
                Call SetDoNotCopyXData(glEHandle0)
            End If

        End If
        dpP0.X = 0
        dpP0.Y = length
        dpP1.X = width
        dpP1.Y = length
        Call AddLineBP(dpP0, dpP1)

        dpP0.X = width
        dpP0.Y = length
        dpP1.X = width
        dpP1.Y = 0
        Call AddLineBP(dpP0, dpP1)

        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = width
        dpP1.Y = 0
        Call AddLineBP(dpP0, dpP1)

        ' The optional bias grainline is 1.25 long at x 0.75.
        dpP0.X = 0.75
        dpP0.Y = 2
        dpP1.X = 0.75
        dpP1.Y = 3.25
        If bAddBiasGrain Then Call DrawBiasGrainline(dpP0, dpP1, -gd45Angle)

        dpP0.X = 0.5
        dpP0.Y = 0.5
        Call DrawText(dpP0, 129)

        ' Seams come first; only PantyStyle "String Bikini" makes this routine move layer 129, to
        ' (3, -12), while WinterHat moves layer 129 itself.
        If udtSetting.SeamAll > 0 Then Call AddSeams(129, colFacingFront, False)
        Select Case udtStyleText.PantyStyle
            Case "String Bikini"
                dpP0.X = 3
                dpP0.Y = -12
                Call SeparatePieces(129, dpP0)
        End Select
    End Sub
End Module
