''' <summary>
''' Draws flat pattern pieces for four accessories into the active CAD drawing: a neck tie, a tied
''' bow tie, a one-piece bow tie and a cummerbund. Sizes come from udtAccess.Width and
''' udtAccess.Length. Each Friend Sub follows the same steps. It selects a layer number and colour
''' through gActiveCAD, builds outlines from the module-level scratch points with AddLineBP and
''' AddArcBP, and adds markings, a grainline and label text. It then calls AddSeams and
''' SeparatePieces for each layer number (100, 101, 102, 104, 105), so a piece must be drawn on its
''' layer before that layer is passed to them. Every sub assigns each shared point before reading
''' it, so no sub depends on what another left behind.
''' </summary>
Module modMensAccessories
    ''' <summary>
    ''' Scratch points shared by all four subs. Each sub overwrites them freely, so their values
    ''' mean nothing between calls.
    ''' </summary>
    Dim dpP0 As Point2d
    Dim dpP1 As Point2d
    Dim dpP2 As Point2d
    Dim P0 As Point2d
    Dim P1 As Point2d

    ''' <summary>
    ''' Only NeckTie uses this, as the length of the horizontal guide line handed to LinePt.
    ''' </summary>
    Dim LegLength As Double

    ''' <summary>
    ''' Holds the Boolean returned by gActiveCAD.Last; XData is attached to glEHandle0 only when it
    ''' is True.
    ''' </summary>
    Dim bReturnVal As Boolean

    ''' <summary>
    ''' Draws four tie pieces: front on layer 100, back on 104, front lining on 102 and back lining
    ''' on 105. The front is built first because its construction points dpCutPt and P1 also shape
    ''' the back and both linings.
    ''' </summary>
    Friend Sub NeckTie()
        'create layers
        'W = 3.75, L = 8
        Dim Sa As Double = 3
        ' l takes udtAccess.Width and W takes udtAccess.Length. The outline spans x = 0 to 2l, so
        ' l is half the drawn width.
        Dim l As Double = udtAccess.Width
        Dim W As Double = udtAccess.Length
        Dim w1 As Double
        Dim l1 As Double

        ' w1 is subtracted from W / 2 to give the upper corner height, so with W = 8 the upper
        ' corners sit at y = 0, level with the tips.
        w1 = 4

        dpP0.X = l / 4
        dpP0.Y = W / 2 - w1
        dpP1.X = l * 2 - l / 4
        dpP1.Y = W / 2 - w1
        ' Worked example with l = 3.75 and W = 8: the guide runs from (0.9375, 0) to (6.5625, 0),
        ' so LegLength = 5.625.
        LegLength = LINELENGTH(dpP0, dpP1)
        ' LinePt writes its result into P0, and Locate then takes P0 as both target and output,
        ' with 10 as its distance argument. The line from dpP0 through P0 is the first of the two
        ' lines FindInt intersects.
        LinePt(dpP0, dpP1, LegLength, gd45Angle, P0)
        Locate(dpP0, P0, 10, P0)

        ' The second line for FindInt runs from the right tip (2l, 0) to the right upper corner
        ' (2l - l / 4, W / 2 - w1).
        dpP2.X = l * 2
        dpP2.Y = 0
        Dim dpEndPt As Point2d
        dpEndPt.X = l * 2 - l / 4
        dpEndPt.Y = W / 2 - w1
        Dim dpCutPt As Point2d
        ' dpCutPt receives the crossing of the two lines and is read afterwards as the apex shared
        ' by the front, the back and both linings.
        FindInt(dpP0, P0, dpP2, dpEndPt, dpCutPt)
        dpP0.X = l / 4
        dpP0.Y = W / 2 - w1
        ' P1 is the midpoint between the left upper corner and dpCutPt. It must survive until l1
        ' is measured in the back section, because the lining code overwrites it.
        LocateMid(dpP0, dpCutPt, P1)

        'Front
        gActiveCAD.SetLayer(-1, 100)
        gActiveCAD.SetColor(-1, colUFront)

        ' Front outline: from the left tip (0, 0) up to the upper corner and on to dpCutPt, from
        ' the right tip (2l, 0) straight to dpCutPt, and from both tips down to the point (l,
        ' -w1).
        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = l / 4
        dpP1.Y = W / 2 - w1
        AddLineBP(dpP0, dpP1)
        dpP0.X = l / 4
        dpP0.Y = W / 2 - w1
        AddLineBP(dpP0, dpCutPt)
        ' This overwrites P0; its construction value is no longer needed once dpCutPt is known.
        LocateMid(dpP0, dpCutPt, P0)
        FilledCircleMarking(P0)
        dpP0.X = l * 2
        dpP0.Y = 0
        AddLineBP(dpP0, dpCutPt)

        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = l
        dpP1.Y = -w1
        AddLineBP(dpP0, dpP1)
        dpP0.X = l * 2
        dpP0.Y = 0
        dpP1.X = l
        dpP1.Y = -w1
        AddLineBP(dpP0, dpP1)

        dpP0.X = l
        dpP0.Y = 4
        dpP1.X = l
        dpP1.Y = 8
        DrawBiasGrainline(dpP0, dpP1, -gd45Angle)

        dpP0.X = l - 1
        dpP0.Y = 2.5
        ' The label routines take only a position and a layer, so the text comes from gsPieceName,
        ' which is set just before each call.
        gsPieceName = "Tie Front"
        DrawStyleText(dpP0, 100)

        'Back
        gActiveCAD.SetLayer(-1, 104)
        gActiveCAD.SetColor(-1, colUBack)

        dpP0.X = P1.X
        dpP0.Y = W / 2 - w1
        ' dpP0 shares P1.X, so l1 is the vertical distance from the upper edge height W / 2 - w1
        ' to P1.
        l1 = LINELENGTH(dpP0, P1)
        Dim knotLength As Double

        dpP0.X = l / 4
        dpP0.Y = 0
        dpP1.X = l / 4
        dpP1.Y = W / 2 - w1
        ' knotLength = 2 × span + 6 + 2 × l1, where span is the vertical distance from y = 0 to
        ' the upper corner height at x = l / 4. With W = 8 the span is zero, so knotLength is 6 +
        ' 2 × l1.
        knotLength = LINELENGTH(dpP0, dpP1) * 2 + 6 + l1 * 2

        Dim Z As Double

        ' Z is the height of the back's lower corners: Z = knotLength - udtAccess.Length. With W =
        ' 8 and l1 = 2 it is 6 + 4 - 8 = 2; a negative Z puts them below y = 0.
        Z = knotLength - udtAccess.Length
        'Back
        dpP0.X = l / 4
        ' The back keeps the front's upper corner and dpCutPt but starts its sides at (l / 4, Z)
        ' and (2l - l / 4, Z) instead of at the tips.
        dpP0.Y = Z
        dpP1.X = l / 4
        dpP1.Y = W / 2 - w1
        AddLineBP(dpP0, dpP1)
        dpP0.X = l / 4
        dpP0.Y = W / 2 - w1
        AddLineBP(dpP0, dpCutPt)
        LocateMid(dpP0, dpCutPt, P0)
        FilledCircleMarking(P0)

        dpP0.X = l * 2 - l / 4
        dpP0.Y = Z
        AddLineBP(dpP0, dpCutPt)

        dpP0.X = l / 4
        dpP0.Y = Z
        dpP1.X = l
        ' -(w1 / 2 - Z) equals Z - 2, so the back's bottom point sits 2 below its lower corners.
        ' With Z = 2 it lands on y = 0.
        dpP1.Y = -(w1 / 2 - Z)
        AddLineBP(dpP0, dpP1)
        dpP0.X = l * 2 - l / 4
        dpP0.Y = Z
        dpP1.X = l
        dpP1.Y = -(w1 / 2 - Z)
        AddLineBP(dpP0, dpP1)

        dpP0.X = l
        dpP0.Y = 4
        dpP1.X = l
        dpP1.Y = 7
        DrawBiasGrainline(dpP0, dpP1, -gd45Angle)

        dpP0.X = l - 1
        dpP0.Y = 2.5
        gsPieceName = "Tie Back"
        DrawText(dpP0, 104)

        'Front Lining
        gActiveCAD.SetLayer(-1, 102)
        gActiveCAD.SetColor(-1, colUSFront)

        ' Each lining reuses its shell's side and bottom edges. The sides stop at the points
        ' Locate returns for distance Sa, and the top is closed by a straight line P0–P1 instead
        ' of running to dpCutPt.
        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = l / 4
        dpP1.Y = W / 2 - w1
        ' This overwrites P0 and P1. P1's construction value was already consumed by l1, so the
        ' back section must stay ahead of the linings.
        Locate(dpP0, dpP1, Sa, P0)
        AddLineBP(dpP0, P0)
        dpP0.X = l * 2
        dpP0.Y = 0
        Locate(dpP0, dpCutPt, Sa, P1)
        AddLineBP(dpP0, P1)
        AddLineBP(P0, P1)

        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = l
        dpP1.Y = -w1
        AddLineBP(dpP0, dpP1)
        dpP0.X = l * 2
        dpP0.Y = 0
        dpP1.X = l
        dpP1.Y = -w1
        AddLineBP(dpP0, dpP1)

        dpP0.X = l
        dpP0.Y = -1
        dpP1.X = l
        dpP1.Y = 3
        DrawBiasGrainline(dpP0, dpP1, -gd45Angle)

        dpP0.X = l - 1
        dpP0.Y = 2
        gsPieceName = "Tie Front Lining"
        DrawStyleText(dpP0, 102)

        'Back Lining
        gActiveCAD.SetLayer(-1, 105)
        gActiveCAD.SetColor(-1, colUSBack)

        dpP0.X = l / 4
        dpP0.Y = Z
        dpP1.X = l / 4
        dpP1.Y = W / 2 - w1
        Locate(dpP0, dpP1, Sa, P0)
        AddLineBP(dpP0, P0)
        dpP0.X = l * 2 - l / 4
        dpP0.Y = Z
        Locate(dpP0, dpCutPt, Sa, P1)
        AddLineBP(dpP0, P1)
        AddLineBP(P0, P1)

        dpP0.X = l / 4
        dpP0.Y = Z
        dpP1.X = l
        dpP1.Y = -(w1 / 2 - Z)
        AddLineBP(dpP0, dpP1)
        dpP0.X = l * 2 - l / 4
        dpP0.Y = Z
        dpP1.X = l
        dpP1.Y = -(w1 / 2 - Z)
        AddLineBP(dpP0, dpP1)

        dpP0.X = l
        dpP0.Y = 2
        dpP1.X = l
        dpP1.Y = 5
        DrawBiasGrainline(dpP0, dpP1, -gd45Angle)

        dpP0.X = l - 1
        dpP0.Y = 2.5
        gsPieceName = "Tie Back Lining"
        DrawText(dpP0, 105)

        ' Seams are added only when udtSetting.SeamAll is positive. All four layers are seamed
        ' while they still overlap, before any SeparatePieces call.
        If udtSetting.SeamAll > 0 Then AddSeams(100, colUFront)
        If udtSetting.SeamAll > 0 Then AddSeams(104, colUBack)
        If udtSetting.SeamAll > 0 Then AddSeams(102, colUSFront)
        If udtSetting.SeamAll > 0 Then AddSeams(105, colUSBack)

        ' Layer 100 is not passed to SeparatePieces. The offsets scale with l: 4l to the right for
        ' both linings and 4l to the left for the back. The back lining's offset differs from the
        ' front lining's only by y = 2 × Sa = 6.
        dpP0.X = l * 4
        dpP0.Y = 0
        SeparatePieces(102, dpP0)
        dpP0.X = -l * 4
        dpP0.Y = 0
        SeparatePieces(104, dpP0)

        dpP0.X = l * 4
        dpP0.Y = Sa * 2
        SeparatePieces(105, dpP0)
    End Sub
    ''' <summary>
    ''' Draws three pieces: the bow on layer 100 (half drawn, then mirrored), a knot on layer 101
    ''' and a neck band on layer 104. Only the bow depends on udtAccess.Width; the knot and band
    ''' have fixed sizes.
    ''' </summary>
    Friend Sub TiedBowTie()
        gActiveCAD.SetLayer(-1, 100)
        gActiveCAD.SetColor(-1, colUFront)

        ' H = udtAccess.Width + 0.5 is the full height at the straight end x = 0. Every upper
        ' point is H minus the matching lower y, so the outline is symmetric about y = H / 2.
        dpP0.X = 0
        dpP0.Y = udtAccess.Width + 0.5
        dpP1.X = 0
        dpP1.Y = 0
        AddLineBP(dpP0, dpP1)

        ' Along the lower edge the arc ends are y = 0 at x = 0, y = 0.375 at x = -1.5, -3.5 and
        ' -5.5, and y = 1 at x = -7.5. The middle arguments are 0.625 at -2.5, 0 at -4.5 and 0.875
        ' at -6.5. With Width = 2 (H = 2.5), the narrow end spans y = 1 to 1.5.
        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = -0.25
        dpP1.Y = 0
        dpP2.X = -1.5
        dpP2.Y = 0.375
        AddArcBP(dpP0, dpP1, dpP2)

        dpP0.X = -1.5
        dpP0.Y = 0.375
        dpP1.X = -2.5
        dpP1.Y = 0.625
        dpP2.X = -3.5
        dpP2.Y = 0.375
        AddArcBP(dpP0, dpP1, dpP2)

        dpP1.X = -2.5
        dpP1.Y = (udtAccess.Width + 0.5) / 2
        SmallCircleMarking(dpP1)

        dpP0.X = -3.5
        dpP0.Y = 0.375
        dpP1.X = -4.5
        dpP1.Y = 0
        dpP2.X = -5.5
        dpP2.Y = 0.375
        AddArcBP(dpP0, dpP1, dpP2)

        dpP0.X = -5.5
        dpP0.Y = 0.375
        dpP1.X = -6.5
        dpP1.Y = 0.875
        dpP2.X = -7.5
        dpP2.Y = 1
        AddArcBP(dpP0, dpP1, dpP2)

        dpP0.X = -5.5
        dpP0.Y = 0.625
        SmallCircleMarking(dpP0)

        dpP0.X = -5.5
        dpP0.Y = udtAccess.Width + 0.5 - 0.375
        dpP1.X = -6.5
        dpP1.Y = udtAccess.Width + 0.5 - 0.875
        dpP2.X = -7.5
        dpP2.Y = udtAccess.Width + 0.5 - 1
        AddArcBP(dpP0, dpP1, dpP2)

        dpP0.X = -3.5
        dpP0.Y = udtAccess.Width + 0.5 - 0.375
        dpP1.X = -4.5
        dpP1.Y = udtAccess.Width + 0.5
        dpP2.X = -5.5
        dpP2.Y = udtAccess.Width + 0.5 - 0.375
        AddArcBP(dpP0, dpP1, dpP2)

        dpP0.X = -1.5
        dpP0.Y = udtAccess.Width + 0.5 - 0.375
        dpP1.X = -2.5
        dpP1.Y = udtAccess.Width + 0.5 - 0.625
        dpP2.X = -3.5
        dpP2.Y = udtAccess.Width + 0.5 - 0.375
        AddArcBP(dpP0, dpP1, dpP2)

        dpP0.X = 0
        dpP0.Y = udtAccess.Width + 0.5
        dpP1.X = -0.25
        dpP1.Y = udtAccess.Width + 0.5
        dpP2.X = -1.5
        dpP2.Y = udtAccess.Width + 0.5 - 0.375
        AddArcBP(dpP0, dpP1, dpP2)

        ' The half outline is left open between (-7.5, 1) and (-7.5, H - 1), and that segment is
        ' the axis passed to MirrorPiece. With Width = 1.5, H - 1 = 1 and both ends of the axis
        ' coincide.
        dpP0.X = -7.5
        dpP0.Y = 1
        dpP1.X = -7.5
        dpP1.Y = udtAccess.Width + 0.5 - 1
        MirrorPiece(100, dpP0, dpP1)

        dpP1.X = -7.5
        dpP1.Y = (udtAccess.Width + 0.5) / 2
        SmallCircleMarking(dpP1)

        dpP0.X = -4
        dpP0.Y = udtAccess.Width - 0.25
        dpP1.X = -4
        dpP1.Y = 0.25

        ' LinePt writes into dpP1, the same variable it reads as its second point, so (-4, 0.25)
        ' is lost after the call. The length argument Width - 0.5 equals the distance between the
        ' two starting points.
        LinePt(dpP0, dpP1, udtAccess.Width - 0.5, DEG2RAD(-45), dpP1)
        DrawGrainline(dpP0, dpP1)

        ' The label lines step down 0.625 after the heading and 0.25 between the cut instructions.
        dpP0.X = -3
        dpP0.Y = udtAccess.Width - 0.5
        gsPieceName = "Tie Bow Tie"
        DrawAccessoryText(dpP0, 100)
        dpP0.Y -= 0.625
        gsPieceName = "Cut 2 Fabric"
        DrawSingleText(dpP0, 100)
        dpP0.Y -= 0.25
        gsPieceName = "Cut 1 Interfacing"
        DrawSingleText(dpP0, 100)

        gActiveCAD.SetLayer(-1, 101)
        gActiveCAD.SetColor(-1, colUCFront)

        ' The knot is a fixed 2.75 by 3.5 rectangle. Its two small circles mark the same height, y
        ' = 3, on both long sides.
        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = 0
        dpP1.Y = 3.5
        AddLineBP(dpP0, dpP1)

        dpP0.X = 0
        dpP0.Y = 3.5
        dpP1.X = 2.75
        dpP1.Y = 3.5
        AddLineBP(dpP0, dpP1)

        dpP0.X = 2.75
        dpP0.Y = 3.5
        dpP1.X = 2.75
        dpP1.Y = 0
        AddLineBP(dpP0, dpP1)

        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = 2.75
        dpP1.Y = 0
        AddLineBP(dpP0, dpP1)

        dpP0.X = 2.75
        dpP0.Y = 3
        SmallCircleMarking(dpP0)

        dpP0.X = 0
        dpP0.Y = 3
        SmallCircleMarking(dpP0)

        dpP0.X = 1.5
        dpP0.Y = 3
        dpP1.X = 1.5
        dpP1.Y = 0.5
        DrawGrainline(dpP0, dpP1)

        dpP0.X = 0.5
        dpP0.Y = 3
        gsPieceName = "Tied Bow Tie Knot"
        DrawAccessoryText(dpP0, 101)
        dpP0.Y -= 0.625
        gsPieceName = "Cut 2 Fabric"
        DrawSingleText(dpP0, 101)
        dpP0.Y -= 0.25
        gsPieceName = "Cut 1 Interfacing"
        DrawSingleText(dpP0, 101)

        gActiveCAD.SetLayer(-1, 104)
        gActiveCAD.SetColor(-1, colUBack)

        ' The neck band is a fixed 21 by 1.5 rectangle. The filled circles at x = 8.5 and 12.5
        ' bound a 4-unit gap labelled as the turning opening.
        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = 0
        dpP1.Y = 1.5
        AddLineBP(dpP0, dpP1)

        dpP0.X = 0
        dpP0.Y = 1.5
        dpP1.X = 21
        dpP1.Y = 1.5
        AddLineBP(dpP0, dpP1)

        dpP0.X = 21
        dpP0.Y = 1.5
        dpP1.X = 21
        dpP1.Y = 0
        AddLineBP(dpP0, dpP1)

        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = 21
        dpP1.Y = 0
        AddLineBP(dpP0, dpP1)

        dpP0.X = 8
        dpP0.Y = 0.75
        dpP1.X = 12
        dpP1.Y = 0.75
        DrawGrainline(dpP0, dpP1)

        dpP0.X = 8.5
        dpP0.Y = 0.25
        FilledCircleMarking(dpP0)
        dpP0.X = 12.5
        dpP0.Y = 0.25
        FilledCircleMarking(dpP0)

        dpP0.X = 9.5
        dpP0.Y = 0.25
        gsPieceName = "Leave open for turning"
        DrawSingleText(dpP0, 104)

        ' Five small circles at x = 16 to 20 and five X marks at x = 1 to 5 lie on the centre line
        ' y = 0.75, one unit apart, at opposite ends of the band.
        dpP1.X = 20
        dpP1.Y = 0.75
        SmallCircleMarking(dpP1)
        dpP1.X = 19
        dpP1.Y = 0.75
        SmallCircleMarking(dpP1)
        dpP1.X = 18
        dpP1.Y = 0.75
        SmallCircleMarking(dpP1)
        dpP1.X = 17
        dpP1.Y = 0.75
        SmallCircleMarking(dpP1)
        dpP1.X = 16
        dpP1.Y = 0.75
        SmallCircleMarking(dpP1)

        dpP1.X = 1
        dpP1.Y = 0.75
        XMarking(dpP1)
        dpP1.X = 2
        dpP1.Y = 0.75
        XMarking(dpP1)
        dpP1.X = 3
        dpP1.Y = 0.75
        XMarking(dpP1)
        dpP1.X = 4
        dpP1.Y = 0.75
        XMarking(dpP1)
        dpP1.X = 5
        dpP1.Y = 0.75
        XMarking(dpP1)

        dpP0.X = 6
        dpP0.Y = 1
        gsPieceName = "Tied Bow Tie Neck  Band"
        DrawAccessoryText(dpP0, 104)
        dpP0.Y -= 0.625
        gsPieceName = "Cut 2 Fabric"
        DrawSingleText(dpP0, 104)

        ' Unlike NeckTie and Cummerbund, these seams are added without checking
        ' udtSetting.SeamAll, and each call passes True as a third argument.
        AddSeams(100, colUFront, True)
        AddSeams(101, colUCFront, True)
        AddSeams(104, colUBack, True)

        ' Layer 100 is not moved; the knot is given offset (3, 0) and the band (-15, -5).
        dpP0.X = 3
        dpP0.Y = 0
        SeparatePieces(101, dpP0)
        dpP0.X = -15
        dpP0.Y = -5
        SeparatePieces(104, dpP0)

    End Sub
    ''' <summary>
    ''' Draws a one-piece bow tie on layer 100. It uses the same bow-end curves as TiedBowTie but
    ''' continues them as a straight band out to x = -20 instead of mirroring. The piece is labelled
    ''' for four fabric cuts.
    ''' </summary>
    Friend Sub BowTie()
        gActiveCAD.SetLayer(-1, 100)
        gActiveCAD.SetColor(-1, colUFront)

        dpP0.X = 0
        dpP0.Y = udtAccess.Width + 0.5
        dpP1.X = 0
        dpP1.Y = 0
        AddLineBP(dpP0, dpP1)
        ' The straight end edge is tagged with 3 copies only when Last reports success.
        bReturnVal = gActiveCAD.Last(glEHandle0)
        If bReturnVal = True Then SetNumCopiesXData(glEHandle0, 3)

        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = -0.25
        dpP1.Y = 0
        dpP2.X = -1.5
        dpP2.Y = 0.375
        AddArcBP(dpP0, dpP1, dpP2)

        dpP0.X = -1.5
        dpP0.Y = 0.375
        dpP1.X = -2.5
        dpP1.Y = 0.625
        dpP2.X = -3.5
        dpP2.Y = 0.375
        AddArcBP(dpP0, dpP1, dpP2)

        dpP0.X = -3.5
        dpP0.Y = 0.375
        dpP1.X = -4.5
        dpP1.Y = 0
        dpP2.X = -5.5
        dpP2.Y = 0.375
        AddArcBP(dpP0, dpP1, dpP2)

        dpP0.X = -5.5
        dpP0.Y = 0.375
        dpP1.X = -6.5
        dpP1.Y = 0.875
        dpP2.X = -7.5
        dpP2.Y = 1
        AddArcBP(dpP0, dpP1, dpP2)

        ' The lower edge continues at y = 1 to x = -20, the end at x = -20 is closed, and the
        ' upper edge at y = H - 1 returns to -7.5. The band is therefore H - 2 high; Width = 2
        ' gives 0.5.
        dpP0.X = -7.5
        dpP0.Y = 1
        dpP1.X = -20
        dpP1.Y = 1
        AddLineBP(dpP0, dpP1)

        dpP0.X = -20
        dpP0.Y = 1
        dpP1.X = -20
        dpP1.Y = udtAccess.Width + 0.5 - 1
        AddLineBP(dpP0, dpP1)

        dpP0.X = -7.5
        dpP0.Y = udtAccess.Width + 0.5 - 1
        dpP1.X = -20
        dpP1.Y = udtAccess.Width + 0.5 - 1
        AddLineBP(dpP0, dpP1)


        dpP0.X = -5.5
        dpP0.Y = udtAccess.Width + 0.5 - 0.375
        dpP1.X = -6.5
        dpP1.Y = udtAccess.Width + 0.5 - 0.875
        dpP2.X = -7.5
        dpP2.Y = udtAccess.Width + 0.5 - 1
        AddArcBP(dpP0, dpP1, dpP2)

        dpP0.X = -3.5
        dpP0.Y = udtAccess.Width + 0.5 - 0.375
        dpP1.X = -4.5
        dpP1.Y = udtAccess.Width + 0.5
        dpP2.X = -5.5
        dpP2.Y = udtAccess.Width + 0.5 - 0.375
        AddArcBP(dpP0, dpP1, dpP2)

        dpP0.X = -1.5
        dpP0.Y = udtAccess.Width + 0.5 - 0.375
        dpP1.X = -2.5
        dpP1.Y = udtAccess.Width + 0.5 - 0.625
        dpP2.X = -3.5
        dpP2.Y = udtAccess.Width + 0.5 - 0.375
        AddArcBP(dpP0, dpP1, dpP2)

        dpP0.X = 0
        dpP0.Y = udtAccess.Width + 0.5
        dpP1.X = -0.25
        dpP1.Y = udtAccess.Width + 0.5
        dpP2.X = -1.5
        dpP2.Y = udtAccess.Width + 0.5 - 0.375
        AddArcBP(dpP0, dpP1, dpP2)

        dpP0.X = -4
        dpP0.Y = udtAccess.Width - 0.25
        dpP1.X = -4
        dpP1.Y = 0.25

        ' Same grainline construction as TiedBowTie, except the angle is passed as -gd45Angle
        ' instead of DEG2RAD(-45).
        LinePt(dpP0, dpP1, udtAccess.Width - 0.5, -gd45Angle, dpP1)
        DrawGrainline(dpP0, dpP1)

        ' Filled circles at x = -8.5 and -12.5, just above the lower band edge, bound the turning
        ' gap. Its text is placed with AddTextBP directly.
        dpP0.X = -8.5
        dpP0.Y = 1.25
        FilledCircleMarking(dpP0)
        dpP0.X = -12.5
        dpP0.Y = 1.25
        FilledCircleMarking(dpP0)

        dpP0.X = -11.5
        dpP0.Y = 1.25
        gsPieceName = "Leave open for turning"
        AddTextBP(dpP0, gsPieceName)

        ' Five small circles at x = -19 to -15 sit on the centre line y = H / 2, near the closed
        ' end of the band.
        dpP1.X = -19
        dpP1.Y = (udtAccess.Width + 0.5) / 2
        SmallCircleMarking(dpP1)
        dpP1.X = -18
        dpP1.Y = (udtAccess.Width + 0.5) / 2
        SmallCircleMarking(dpP1)
        dpP1.X = -17
        dpP1.Y = (udtAccess.Width + 0.5) / 2
        SmallCircleMarking(dpP1)
        dpP1.X = -16
        dpP1.Y = (udtAccess.Width + 0.5) / 2
        SmallCircleMarking(dpP1)
        dpP1.X = -15
        dpP1.Y = (udtAccess.Width + 0.5) / 2
        SmallCircleMarking(dpP1)

        ' Seams are added without a SeamAll check and before the labels. There is no
        ' SeparatePieces call because only layer 100 is drawn.
        AddSeams(100, colUFront)

        dpP0.X = -3
        dpP0.Y = udtAccess.Width - 0.5
        gsPieceName = "Bow Tie"
        DrawAccessoryText(dpP0, 100)
        dpP0.Y -= 0.625
        gsPieceName = "Cut 4 Fabric"
        DrawSingleText(dpP0, 100)
        dpP0.Y -= 0.25
        gsPieceName = "Cut 2 Interfacing"
        DrawSingleText(dpP0, 100)

    End Sub
    ''' <summary>
    ''' Draws five pieces: a pleated section on layer 100, a side panel on 101, a facing on 102, a
    ''' tab on 105 and a belt on 104. The pleated section and the facing are both half pieces with a
    ''' CF line tagged as a mirror line.
    ''' </summary>
    Friend Sub Cummerbund()
        ' CInt rounds to the nearest integer, sending halves to the even neighbour, so Width 2.5
        ' gives 2 pleats and 3.5 gives 4. Below 0.5 the pleat loops run zero times and W2 is 2.
        Dim NumPleat As Integer = CInt(udtAccess.Width)
        Dim PleatW As Double = 1
        Dim FTw As Double = 2
        Dim PFx As Double = 1
        ' W2 = 3 + (N - 1) + 2N = 3N + 2, so 3 pleats give a section 11 high.
        Dim W2 As Double = 3 + PleatW * (NumPleat - 1) + FTw * NumPleat
        ' L is 40% of udtAccess.Length. The pleated section and the side panel are each drawn L /
        ' 2 wide starting at x = 0.
        Dim L As Double = udtAccess.Length * 0.4

        Dim lx As Double
        Dim i As Integer

        '*****Cummerbund Pleated Section******
        'front
        gActiveCAD.SetLayer(-1, 100)
        gActiveCAD.SetColor(-1, colUFront)

        ' The CF line overhangs the top and bottom by udtSetting.SeamAll.
        dpP0.X = 0
        dpP0.Y = -udtSetting.SeamAll
        dpP1.X = 0
        dpP1.Y = W2 + udtSetting.SeamAll
        DrawCF(dpP0, dpP1)
        bReturnVal = gActiveCAD.Last(glEHandle0)
        If bReturnVal = True Then SetMirrorLineXData(glEHandle0)

        'pleat
        dpP0.X = 0
        dpP0.Y = W2
        dpP1.X = L / 2
        dpP1.Y = W2
        AddLineBP(dpP0, dpP1)
        bReturnVal = gActiveCAD.Last(glEHandle0)
        If bReturnVal = True Then SetNumCopiesXData(glEHandle0, 1)

        dpP0.X = L / 2
        dpP0.Y = W2
        dpP1.X = L / 2
        dpP1.Y = 0
        AddLineBP(dpP0, dpP1)
        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = L / 2
        dpP1.Y = 0
        AddLineBP(dpP0, dpP1)

        ' Fold lines cross the full half width at y = 1.5 + 3i, which gives 1.5, 4.5 and 7.5 for 3
        ' pleats. The step 3 is a literal that equals PleatW + FTw only while those stay 1 and 2,
        ' so changing either changes W2 but not this spacing.
        lx = 0
        For i = 0 To NumPleat - 1
            dpP0.X = 0
            dpP0.Y = 1.5 + lx
            dpP1.X = L / 2
            dpP1.Y = dpP0.Y
            AddLineBP(dpP0, dpP1)
            dpP2.X = L / 2 - 0.5
            dpP2.Y = dpP0.Y
            SmallCircleMarking(dpP2)
            dpP0.X = L / 3
            dpP0.Y = dpP1.Y + 0.125
            gsPieceName = "Foldline"
            DrawSingleText(dpP0, 100)
            lx += 3
        Next

        ' Short ticks at the side edge, at y = 3.5 + 3i (3.5, 6.5 and 9.5 for 3 pleats), lie FTw =
        ' 2 above each fold line. Each ends at a small circle 0.5 in from the edge, matching the
        ' circle on each fold line.
        lx = 0
        For i = 0 To NumPleat - 1
            dpP0.X = L / 2
            dpP0.Y = 3.5 + lx
            dpP1.X = L / 2 - 0.5
            dpP1.Y = dpP0.Y
            AddLineBP(dpP0, dpP1)
            dpP2.X = L / 2 - 0.5
            dpP2.Y = dpP0.Y
            SmallCircleMarking(dpP2)
            lx += 3
        Next

        dpP0.X = L / 4
        dpP0.Y = W2 - 0.5
        dpP1.X = L / 4
        dpP1.Y = 0.5
        DrawGrainline(dpP0, dpP1)

        ' This filled rectangle at (L / 2, 0.5) pairs with the one at (0, 0.5) on the side panel's
        ' straight edge.
        dpP1.X = L / 2
        dpP1.Y = 0.5
        FilledRectangleMarking(dpP1)

        dpP0.X = 2
        dpP0.Y = W2 / 2
        gsPieceName = "Cummerbund Pleated Section"
        DrawAccessoryText(dpP0, 100)
        dpP0.Y -= 0.625
        gsPieceName = "Cut 1 Fabric On Fold"
        DrawSingleText(dpP0, 100)
        dpP0.Y -= 0.25
        gsPieceName = "Cut 1 Interfacing On Fold"
        DrawSingleText(dpP0, 100)
        dpP0.X = 0.25
        dpP0.Y = W2 / 2
        DrawFoldlineText(dpP0)
        dpP0.X = 0.25
        dpP0.Y = W2 / 3
        DrawCFText(dpP0)

        If udtSetting.SeamAll > 0 Then AddSeams(100, colUFront)
        'side
        gActiveCAD.SetLayer(-1, 101)
        gActiveCAD.SetColor(-1, colUCFront)

        ' The side panel has a straight edge of height Width at x = 0 and a 1.5-high end at x = L
        ' / 2, centred on Width / 2. With Width = 3 that end runs from y = 0.75 to 2.25. Two arcs
        ' join the corners to it, each with PFx / 4 = 0.25 as its middle-argument x.
        dpP0.X = L / 2
        dpP0.Y = udtAccess.Width / 2 + 0.75
        dpP1.X = L / 2
        dpP1.Y = udtAccess.Width / 2 - 0.75
        AddLineBP(dpP0, dpP1)

        dpP0.X = L / 2
        dpP0.Y = udtAccess.Width / 2 - 0.75 + 0.5
        XMarking(dpP0)

        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = 0
        dpP1.Y = udtAccess.Width
        AddLineBP(dpP0, dpP1)

        dpP1.X = 0
        dpP1.Y = 0.5
        FilledRectangleMarking(dpP1)

        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = PFx / 4
        dpP1.Y = 0
        dpP2.X = L / 2
        dpP2.Y = udtAccess.Width / 2 - 0.75
        AddArcBP(dpP0, dpP1, dpP2)

        dpP0.X = 0
        dpP0.Y = udtAccess.Width
        dpP1.X = PFx / 4
        dpP1.Y = udtAccess.Width
        dpP2.X = L / 2
        dpP2.Y = udtAccess.Width / 2 + 0.75
        AddArcBP(dpP0, dpP1, dpP2)

        dpP0.X = 1
        dpP0.Y = udtAccess.Width - 0.5
        dpP1.X = 1
        dpP1.Y = 0.5
        DrawGrainline(dpP0, dpP1)

        If udtSetting.SeamAll > 0 Then AddSeams(101, colUCFront)
        dpP0.X = 2
        dpP0.Y = udtAccess.Width / 2
        gsPieceName = "Side Panel"
        DrawAccessoryText(dpP0, 101)
        dpP0.Y -= 0.625
        gsPieceName = "Cut 2 Fabric"
        DrawSingleText(dpP0, 101)
        dpP0.Y -= 0.25
        gsPieceName = "Cut 2 Interfacing"
        DrawSingleText(dpP0, 101)

        dpP0.X = L / 2 + 5
        dpP0.Y = 0
        SeparatePieces(101, dpP0)

        '*****Cummerbund Facing*****
        'needs back lining
        '*****is Not needed because of the pleated front*****
        '*****just use the underlining for front*****

        gActiveCAD.SetLayer(-1, 102)
        gActiveCAD.SetColor(-1, colUSFront)
        ' The facing copies the side panel's end and arcs but extends left by L / 4 to a CF line
        ' at x = -L / 4. Its height is Width, not W2.
        dpP0.X = L / 2
        dpP0.Y = udtAccess.Width / 2 + 0.75
        dpP1.X = L / 2
        dpP1.Y = udtAccess.Width / 2 - 0.75
        AddLineBP(dpP0, dpP1)

        dpP0.X = -L / 4
        dpP0.Y = -udtSetting.SeamAll
        dpP1.X = -L / 4
        dpP1.Y = udtAccess.Width + udtSetting.SeamAll
        DrawCF(dpP0, dpP1)
        bReturnVal = gActiveCAD.Last(glEHandle0)
        If bReturnVal = True Then SetMirrorLineXData(glEHandle0)

        dpP0.X = -L / 4
        dpP0.Y = udtAccess.Width
        dpP1.X = 0
        dpP1.Y = udtAccess.Width
        AddLineBP(dpP0, dpP1)

        dpP0.X = -L / 4
        dpP0.Y = 0
        dpP1.X = 0
        dpP1.Y = 0
        AddLineBP(dpP0, dpP1)

        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = PFx / 4
        dpP1.Y = 0
        dpP2.X = L / 2
        dpP2.Y = udtAccess.Width / 2 - 0.75
        AddArcBP(dpP0, dpP1, dpP2)

        dpP0.X = 0
        dpP0.Y = udtAccess.Width
        dpP1.X = PFx / 4
        dpP1.Y = udtAccess.Width
        dpP2.X = L / 2
        dpP2.Y = udtAccess.Width / 2 + 0.75
        AddArcBP(dpP0, dpP1, dpP2)

        dpP0.X = -L / 4 + 1
        dpP0.Y = udtAccess.Width - 0.5
        dpP1.X = -L / 4 + 1
        dpP1.Y = 0.5
        DrawGrainline(dpP0, dpP1)

        If udtSetting.SeamAll > 0 Then AddSeams(102, colUSFront)

        dpP0.X = -L / 4 + 3
        dpP0.Y = udtAccess.Width / 2
        gsPieceName = "Cummerbund Facing"
        DrawAccessoryText(dpP0, 102)
        dpP0.Y -= 0.625
        gsPieceName = "Cut 1 Fabric On Fold"
        DrawSingleText(dpP0, 102)
        dpP0.Y -= 0.25
        gsPieceName = "Cut 1 Interfacing On Fold"
        DrawSingleText(dpP0, 102)
        dpP0.X = -L / 4 + 0.25
        dpP0.Y = udtAccess.Width / 2
        DrawFoldlineText(dpP0)
        dpP0.X = -L / 4 + 0.25
        dpP0.Y = 0.5
        DrawCFText(dpP0)

        dpP0.X = L / 2 + 2
        dpP0.Y = -8
        SeparatePieces(102, dpP0)

        '*****Cummerbund Tab***** no lining needed
        gActiveCAD.SetLayer(-1, 105)
        gActiveCAD.SetColor(-1, colUSBack)
        ' The tab is a fixed 4 by 3 rectangle, and only its first edge is tagged with
        ' SetDoNotCopyXData. The X marks sit 0.5 in from the top and bottom on both short ends.
        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = 0
        dpP1.Y = 3
        AddLineBP(dpP0, dpP1)
        bReturnVal = gActiveCAD.Last(glEHandle0)
        If bReturnVal = True Then SetDoNotCopyXData(glEHandle0)
        dpP0.X = 0
        dpP0.Y = 3
        dpP1.X = 4
        dpP1.Y = 3
        AddLineBP(dpP0, dpP1)
        dpP0.X = 4
        dpP0.Y = 3
        dpP1.X = 4
        dpP1.Y = 0
        AddLineBP(dpP0, dpP1)
        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = 4
        dpP1.Y = 0
        AddLineBP(dpP0, dpP1)

        dpP0.X = 0.5
        dpP0.Y = 1.5
        dpP1.X = 3.5
        dpP1.Y = 1.5
        DrawGrainline(dpP0, dpP1)

        dpP0.X = 4
        dpP0.Y = 2.5
        XMarking(dpP0)
        dpP0.X = 4
        dpP0.Y = 0.5
        XMarking(dpP0)
        dpP0.X = 0
        dpP0.Y = 2.5
        XMarking(dpP0)
        dpP0.X = 0
        dpP0.Y = 0.5
        XMarking(dpP0)
        If udtSetting.SeamAll > 0 Then AddSeams(105, colUSBack)

        dpP0.X = 1.5
        dpP0.Y = 1.5
        gsPieceName = "Cummerbund Tab"
        DrawAccessoryText(dpP0, 105)
        dpP0.Y -= 0.625
        gsPieceName = "Cut 1 Fabric"
        DrawSingleText(dpP0, 105)
        dpP0.Y -= 0.25
        gsPieceName = "Cut 1 Interfacing"
        DrawSingleText(dpP0, 105)

        dpP0.X = L / 2 + 5
        dpP0.Y = 15
        SeparatePieces(105, dpP0)


        '*****Cummerbund Belt*****
        gActiveCAD.SetLayer(-1, 104)
        gActiveCAD.SetColor(-1, colUBack)
        ' The belt uses the same construction as the tab at 10 by 3, with X marks on the ends at x
        ' = 0 and 10. Its seams are added after the labels.
        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = 0
        dpP1.Y = 3
        AddLineBP(dpP0, dpP1)
        bReturnVal = gActiveCAD.Last(glEHandle0)
        If bReturnVal = True Then SetDoNotCopyXData(glEHandle0)
        dpP0.X = 0
        dpP0.Y = 3
        dpP1.X = 10
        dpP1.Y = 3
        AddLineBP(dpP0, dpP1)
        dpP0.X = 10
        dpP0.Y = 3
        dpP1.X = 10
        dpP1.Y = 0
        AddLineBP(dpP0, dpP1)
        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = 10
        dpP1.Y = 0
        AddLineBP(dpP0, dpP1)

        dpP0.X = 2
        dpP0.Y = 1.5
        dpP1.X = 8
        dpP1.Y = 1.5
        DrawGrainline(dpP0, dpP1)

        dpP0.X = 10
        dpP0.Y = 2.5
        XMarking(dpP0)
        dpP0.X = 10
        dpP0.Y = 0.5
        XMarking(dpP0)
        dpP0.X = 0
        dpP0.Y = 2.5
        XMarking(dpP0)
        dpP0.X = 0
        dpP0.Y = 0.5
        XMarking(dpP0)

        dpP0.X = 1.5
        dpP0.Y = 1.5
        gsPieceName = "Cummerbund Belt"
        DrawAccessoryText(dpP0, 104)
        dpP0.Y -= 0.625
        gsPieceName = "Cut 1 Fabric"
        DrawSingleText(dpP0, 104)
        dpP0.Y -= 0.25
        gsPieceName = "Cut 1 Interfacing"
        DrawSingleText(dpP0, 104)

        If udtSetting.SeamAll > 0 Then AddSeams(104, colUBack)

        ' The side panel, tab and belt are given x = L / 2 + 5 with y = 0, 15 and 8, the facing
        ' gets (L / 2 + 2, -8), and layer 100 is not moved.
        dpP0.X = L / 2 + 5
        dpP0.Y = 8
        SeparatePieces(104, dpP0)
    End Sub


End Module
