''' <summary>
''' Draws the cut pieces for several vintage-style purse patterns into the active CAD drawing, one
''' Friend Sub per style. Each piece is drawn from a layer and colour set through gActiveCAD, sized
''' from udtAccess, marked, and labelled by setting gsPieceName before DrawAccessoryText. Once all
''' of a style's pieces exist, AddSeams runs per layer, but only when udtSetting.SeamAll is above
''' zero. SeparatePieces then moves the layers apart, because every piece is drawn near the origin.
''' The module-level points are scratch state. Each Sub sets every value it reads before reading it,
''' so no Sub depends on another having run.
''' </summary>
Module modVintagePurses

    ''' <summary>
    ''' Scratch points shared by every Sub. dpP0 to dpP2 are reassigned before almost every draw
    ''' call. P0 to P7 and P10 hold located points that later calls in the same piece read back, so
    ''' moving steps within a piece can leave a stale point in use.
    ''' </summary>
    Dim dpP0 As Point2d, dpP1 As Point2d, dpP2 As Point2d, P0 As Point2d, P1 As Point2d, P2 As Point2d, P3 As Point2d, P4 As Point2d, P5 As Point2d, P6 As Point2d, P7 As Point2d, P10 As Point2d
    ''' <summary>
    ''' Set from the flap geometry in ScallopedClutch and read later by the tab there, so the tab
    ''' must be drawn after the flap facing computes it.
    ''' </summary>
    Dim LegLength As Double
    ''' <summary>
    ''' Holds the result of gActiveCAD.Last, and the entity just drawn is tagged only when it is
    ''' True.
    ''' </summary>
    Dim bReturnVal As Boolean


    '815
    Friend Sub TieredScallopsPurse()

        ' Each of the four trapezoid pieces has its top edge from x=1.5 to Width-1.5 at Height and
        ' its sides sloping out to 0 and Width at the base. The layer and colour must be set
        ' before any geometry of a piece so that its lines land on that piece's layer.
        gActiveCAD.SetLayer(-1, 100)
        gActiveCAD.SetColor(-1, colUFront)

        dpP0.X = 1.5 : dpP0.Y = udtAccess.Height
        dpP1.X = 0 : dpP1.Y = 0 : AddLineBP(dpP0, dpP1)
        ' Height/3 is measured along the slanted side from its base end. Because the side is
        ' longer than Height, the marking sits a little below y=Height/3.
        Locate(dpP1, dpP0, udtAccess.Height / 3, P10) : SmallRectangleMarking(P10) 'mark the corner of the lower section
        dpP0.X = udtAccess.Width - 1.5 : dpP0.Y = udtAccess.Height
        dpP1.X = 1.5 : dpP1.Y = udtAccess.Height
        AddLineBP(dpP0, dpP1) : SmallCircleMarking(dpP0) : SmallCircleMarking(dpP1) 'sewing line at top of pocket
        dpP0.X = udtAccess.Width : dpP0.Y = 0
        dpP1.X = udtAccess.Width - 1.5 : dpP1.Y = udtAccess.Height
        AddLineBP(dpP0, dpP1)
        Locate(dpP0, dpP1, udtAccess.Height / 3, P10) : SmallRectangleMarking(P10) 'mark the corner of the lower section

        '---------------------------------------------------------------------------------------------------
        'start the upper and lower arcs here...(1)...
        dpP0.X = 0 : dpP0.Y = 0
        ' Three scallops each span Width/3 and sag 1 below the base. With Width 12 they run 0–4,
        ' 4–8 and 8–12, with middle points at x 2, 6 and 10 and y -1.
        dpP1.X = udtAccess.Width / 3 / 2 : dpP1.Y = -1
        dpP2.X = udtAccess.Width / 3 : dpP2.Y = 0
        AddArcBP(dpP0, dpP1, dpP2)
        'start the upper and lower arcs here...(2)...
        dpP0.X = udtAccess.Width : dpP0.Y = 0
        ' This scallop is built from the right edge inward, mirroring the first one on the other
        ' side.
        dpP1.X = udtAccess.Width - udtAccess.Width / 3 / 2 : dpP1.Y = -1
        dpP2.X = udtAccess.Width - udtAccess.Width / 3 : dpP2.Y = 0
        AddArcBP(dpP0, dpP1, dpP2)
        'start the upper and lower arcs here...(3)...
        dpP0.X = udtAccess.Width / 3 : dpP0.Y = 0
        dpP1.X = udtAccess.Width / 2 : dpP1.Y = -1
        dpP2.X = udtAccess.Width - udtAccess.Width / 3 : dpP2.Y = 0
        AddArcBP(dpP0, dpP1, dpP2)
        '---------------------------------------------------------------------------------------------------

        dpP0.X = udtAccess.Width / 3 : dpP0.Y = udtAccess.Height - 1
        ' The grainline sits at x=Width/3, kept 1 unit inside the top and bottom edges.
        dpP1.X = udtAccess.Width / 3 : dpP1.Y = 1
        DrawGrainline(dpP0, dpP1)

        dpP0.X = udtAccess.Width / 2 : dpP0.Y = udtAccess.Height / 2
        gsPieceName = "Tiered Scallops Bag - Lower Section" : DrawAccessoryText(dpP0, 100)
        dpP0.Y = dpP0.Y - (5 / 8)
        DrawCopyrightText(dpP0, 100)
        '----------------------------------------------------------------------------------------------------------------
        gActiveCAD.SetLayer(-1, 102)
        gActiveCAD.SetColor(-1, colUSFront)

        ' The middle section keeps the same top edge, but its sides end at y=Height/3 on x=0 and
        ' x=Width. Its scallops repeat the lower ones raised by Height/3.
        dpP0.X = 1.5 : dpP0.Y = udtAccess.Height
        dpP1.X = 0 : dpP1.Y = udtAccess.Height / 3
        AddLineBP(dpP0, dpP1)
        dpP0.X = udtAccess.Width - 1.5 : dpP0.Y = udtAccess.Height
        dpP1.X = 1.5 : dpP1.Y = udtAccess.Height
        AddLineBP(dpP0, dpP1)
        SmallCircleMarking(dpP0) : SmallCircleMarking(dpP1) 'sewing line at top of pocket
        dpP0.X = udtAccess.Width : dpP0.Y = udtAccess.Height / 3
        dpP1.X = udtAccess.Width - 1.5 : dpP1.Y = udtAccess.Height
        AddLineBP(dpP0, dpP1)

        '---------------------------------------------------------------------------------------------------
        'start the scallops here...(1)...
        dpP0.X = 0 : dpP0.Y = udtAccess.Height / 3
        dpP1.X = udtAccess.Width / 3 / 2 : dpP1.Y = udtAccess.Height / 3 - 1
        dpP2.X = udtAccess.Width / 3 : dpP2.Y = udtAccess.Height / 3
        AddArcBP(dpP0, dpP1, dpP2)
        'start the scallops here...(2)...
        dpP0.X = udtAccess.Width : dpP0.Y = udtAccess.Height / 3
        dpP1.X = udtAccess.Width - udtAccess.Width / 3 / 2 : dpP1.Y = udtAccess.Height / 3 - 1
        dpP2.X = udtAccess.Width - udtAccess.Width / 3 : dpP2.Y = udtAccess.Height / 3
        AddArcBP(dpP0, dpP1, dpP2)
        'start the scallops here...(3)...
        dpP0.X = udtAccess.Width / 3 : dpP0.Y = udtAccess.Height / 3
        dpP1.X = udtAccess.Width / 2 : dpP1.Y = udtAccess.Height / 3 - 1
        dpP2.X = udtAccess.Width - udtAccess.Width / 3 : dpP2.Y = udtAccess.Height / 3
        AddArcBP(dpP0, dpP1, dpP2)
        '---------------------------------------------------------------------------------------------------

        dpP0.X = udtAccess.Width / 3 : dpP0.Y = udtAccess.Height - 1
        dpP1.X = udtAccess.Width / 3 : dpP1.Y = udtAccess.Height / 3 + 1
        DrawGrainline(dpP0, dpP1)

        dpP0.X = udtAccess.Width / 2 : dpP0.Y = udtAccess.Height / 2
        gsPieceName = "Tiered Scallops Bag - Middle Section" : DrawAccessoryText(dpP0, 102)

        '----------------------------------------------------------------------------------------------------------------
        gActiveCAD.SetLayer(-1, 101)
        gActiveCAD.SetColor(-1, colUCFront)

        dpP0.X = 1.5 : dpP0.Y = udtAccess.Height
        ' The upper section's sides end at 0.67 of Height, inset 0.5 from each edge. The outer
        ' scallops start from those inset points, while the middle scallop still spans Width/3 to
        ' 2*Width/3.
        dpP1.X = 0.5 : dpP1.Y = (udtAccess.Height * 0.67)
        AddLineBP(dpP0, dpP1)
        dpP0.X = udtAccess.Width - 1.5 : dpP0.Y = udtAccess.Height
        dpP1.X = 1.5 : dpP1.Y = udtAccess.Height
        AddLineBP(dpP0, dpP1)
        SmallCircleMarking(dpP0) : SmallCircleMarking(dpP1) 'sewing line at top of pocket
        dpP0.X = udtAccess.Width - 0.5 : dpP0.Y = (udtAccess.Height * 0.67)
        dpP1.X = udtAccess.Width - 1.5 : dpP1.Y = udtAccess.Height
        AddLineBP(dpP0, dpP1)
        'start the scallops here...(1)...
        dpP0.X = 0.5 : dpP0.Y = (udtAccess.Height * 0.67)
        dpP1.X = udtAccess.Width / 3 / 2 : dpP1.Y = (udtAccess.Height * 0.67) - 1
        dpP2.X = udtAccess.Width / 3 : dpP2.Y = (udtAccess.Height * 0.67)
        AddArcBP(dpP0, dpP1, dpP2)
        'start the scallops here...(2)...
        dpP0.X = udtAccess.Width - 0.5 : dpP0.Y = (udtAccess.Height * 0.67)
        dpP1.X = udtAccess.Width - udtAccess.Width / 3 / 2 : dpP1.Y = (udtAccess.Height * 0.67) - 1
        dpP2.X = udtAccess.Width - udtAccess.Width / 3 : dpP2.Y = (udtAccess.Height * 0.67)
        AddArcBP(dpP0, dpP1, dpP2)
        'start the scallops here...(3)...
        dpP0.X = udtAccess.Width / 3 : dpP0.Y = (udtAccess.Height * 0.67)
        dpP1.X = udtAccess.Width / 2 : dpP1.Y = (udtAccess.Height * 0.67) - 1
        dpP2.X = udtAccess.Width - udtAccess.Width / 3 : dpP2.Y = (udtAccess.Height * 0.67)
        AddArcBP(dpP0, dpP1, dpP2)

        ' The grainline insets are only 0.25 here because this piece is about a third of Height
        ' tall.
        dpP0.X = udtAccess.Width / 3 : dpP0.Y = udtAccess.Height - 0.25
        dpP1.X = udtAccess.Width / 3 : dpP1.Y = (udtAccess.Height * 0.67) + 0.25
        DrawGrainline(dpP0, dpP1)

        ' The label sits 2 above the scallop line rather than at half Height, which would fall
        ' below this piece.
        dpP0.X = udtAccess.Width / 2 : dpP0.Y = (udtAccess.Height * 0.67) + 2
        gsPieceName = "Tiered Scallops Bag - Upper Section" : DrawAccessoryText(dpP0, 101)

        '----------------------------------------------------------------------------------------------------------------
        gActiveCAD.SetLayer(-1, 104)
        gActiveCAD.SetColor(-1, colUBack)

        ' The lining repeats the trapezoid with a straight base instead of scallops.
        dpP0.X = 1.5 : dpP0.Y = udtAccess.Height
        dpP1.X = 0 : dpP1.Y = 0
        AddLineBP(dpP0, dpP1)
        dpP0.X = udtAccess.Width - 1.5 : dpP0.Y = udtAccess.Height
        dpP1.X = 1.5 : dpP1.Y = udtAccess.Height
        AddLineBP(dpP0, dpP1)
        SmallCircleMarking(dpP0) : SmallCircleMarking(dpP1) 'sewing line at top of pocket
        dpP0.X = udtAccess.Width : dpP0.Y = 0
        dpP1.X = udtAccess.Width - 1.5 : dpP1.Y = udtAccess.Height
        AddLineBP(dpP0, dpP1)

        dpP0.X = 0 : dpP0.Y = 0
        dpP1.X = udtAccess.Width : dpP1.Y = 0
        AddLineBP(dpP0, dpP1)

        dpP0.X = udtAccess.Width / 3 : dpP0.Y = udtAccess.Height - 1
        dpP1.X = udtAccess.Width / 3 : dpP1.Y = 1
        DrawGrainline(dpP0, dpP1)

        dpP0.X = udtAccess.Width / 2 : dpP0.Y = udtAccess.Height / 2
        gsPieceName = "Tiered Scallops Bag - Lining" : DrawAccessoryText(dpP0, 104)

        '----------------------------------------------------------------------------------------------------------------
        gActiveCAD.SetLayer(-1, 105)
        gActiveCAD.SetColor(-1, colUSBack)

        ' The facing's top corners P0 and P1 lie Height/3 along each slanted side from the base
        ' and are joined by a straight edge. Its base repeats the lower section's three scallops.
        ' P0 is read again below to place the label 2 under that edge.
        dpP0.X = 0 : dpP0.Y = 0
        dpP1.X = 1.5 : dpP1.Y = udtAccess.Height
        Locate(dpP0, dpP1, udtAccess.Height / 3, P0)
        AddLineBP(dpP0, P0)
        dpP0.X = udtAccess.Width : dpP0.Y = 0
        dpP1.X = udtAccess.Width - 1.5 : dpP1.Y = udtAccess.Height
        Locate(dpP0, dpP1, udtAccess.Height / 3, P1)
        AddLineBP(dpP0, P1)
        AddLineBP(P0, P1)
        SmallRectangleMarking(P0) : SmallRectangleMarking(P1)

        dpP0.X = 0 : dpP0.Y = 0
        dpP1.X = udtAccess.Width / 3 / 2 : dpP1.Y = -1
        dpP2.X = udtAccess.Width / 3 : dpP2.Y = 0
        AddArcBP(dpP0, dpP1, dpP2)
        'start the upper and lower arcs here...(2)...
        dpP0.X = udtAccess.Width : dpP0.Y = 0
        dpP1.X = udtAccess.Width - udtAccess.Width / 3 / 2 : dpP1.Y = -1
        dpP2.X = udtAccess.Width - udtAccess.Width / 3 : dpP2.Y = 0
        AddArcBP(dpP0, dpP1, dpP2)
        'start the upper and lower arcs here...(3)...
        dpP0.X = udtAccess.Width / 3 : dpP0.Y = 0
        dpP1.X = udtAccess.Width / 2 : dpP1.Y = -1
        dpP2.X = udtAccess.Width - udtAccess.Width / 3 : dpP2.Y = 0
        AddArcBP(dpP0, dpP1, dpP2)

        dpP0.X = udtAccess.Width / 3 : dpP0.Y = udtAccess.Height / 3 - 0.25
        dpP1.X = udtAccess.Width / 3 : dpP1.Y = 0.25
        DrawGrainline(dpP0, dpP1)

        dpP0.X = udtAccess.Width / 2 : dpP0.Y = P0.y - 2
        gsPieceName = "Tiered Scallops Bag - Lower Section Facing" : DrawAccessoryText(dpP0, 105)

        '----------------------------------------------------------------------------------------------------------------
        gActiveCAD.SetLayer(-1, 107)
        gActiveCAD.SetColor(-1, colUCBack)
        '----------------------------------------------------------------------------------------------------------------
        dpP0.X = 0 : dpP0.Y = 4 : dpP1.X = 0 : dpP1.Y = 0
        AddLineBP(dpP0, dpP1)

        dpP0.X = 0 : dpP0.Y = 4 : dpP1.X = 7 / 2 : dpP1.Y = 4 - 0.25 : dpP2.X = 7 : dpP2.Y = 4
        AddArcBP(dpP0, dpP1, dpP2)
        ' The midpoints of the top and base arcs are stored in P0 and P1 so that DrawMarkings can
        ' use both after the two arcs exist.
        LocateMidArc(dpP0, dpP1, dpP2, P0)

        dpP0.X = 7 : dpP0.Y = 4 : dpP1.X = 7 + 1 : dpP1.Y = 4 - 2 : dpP2.X = 7 : dpP2.Y = 0
        AddArcBP(dpP0, dpP1, dpP2)


        dpP0.X = 0 : dpP0.Y = 0 : dpP1.X = 7 / 2 : dpP1.Y = 0 + 0.25 : dpP2.X = 7 : dpP2.Y = 0
        AddArcBP(dpP0, dpP1, dpP2)
        LocateMidArc(dpP0, dpP1, dpP2, P1)

        DrawMarkings(P0, P1)

        dpP0.X = 1 : dpP0.Y = 2
        dpP1.X = 7 : dpP1.Y = 2
        DrawGrainline(dpP0, dpP1)

        dpP0.X = 4 : dpP0.Y = 2
        gsPieceName = "Coin Purse" : DrawAccessoryText(dpP0, 107)


        '----------------------------------------------------------------------------------------------------------------
        If udtSetting.SeamAll > 0 Then AddSeams(100, colUFront, True)
        If udtSetting.SeamAll > 0 Then AddSeams(102, colUSFront, True)
        If udtSetting.SeamAll > 0 Then AddSeams(101, colUCFront, True)
        If udtSetting.SeamAll > 0 Then AddSeams(104, colUBack, True)
        If udtSetting.SeamAll > 0 Then AddSeams(105, colUSBack, True)
        If udtSetting.SeamAll > 0 Then AddSeams(107, colUCBack, True)

        ' The strap is described only through these globals, so they must be assigned before
        ' GeneralFacing runs.
        gdFacingLength = 20 : gdFacingWidth = 2 : gsPieceName = "Strap"
        GeneralFacing(True, False)

        dpP0.X = -5 : dpP0.Y = 0
        ' Layer 129 moves 5 left. The other layers are offset by Width or Height multiples plus 3
        ' so they clear one another. Layer 100 stays where it was drawn.
        SeparatePieces(129, dpP0)

        dpP0.X = udtAccess.Width + 3 : dpP0.Y = udtAccess.Height * 1.5
        SeparatePieces(105, dpP0)
        dpP0.X = udtAccess.Width + 3 : dpP0.Y = 0
        SeparatePieces(104, dpP0)

        dpP0.X = 0 : dpP0.Y = (udtAccess.Height * 2) + 3
        SeparatePieces(101, dpP0) : dpP0.X = 0 : dpP0.Y = udtAccess.Height + 3
        SeparatePieces(102, dpP0)
        dpP0.X = udtAccess.Width + 3 : dpP0.Y = (udtAccess.Height * 2) + 3
        SeparatePieces(107, dpP0)

    End Sub

    '816
    Friend Sub ScallopedClutch()

        ' The front is a half piece against a fold at x=0. The fold line runs SeamAll past the top
        ' and the base so it still reaches the seamed edges.
        gActiveCAD.SetLayer(-1, 100)
        gActiveCAD.SetColor(-1, colUFront)

        dpP0.X = 0 : dpP0.Y = udtAccess.Height + udtSetting.SeamAll
        dpP1.X = 0 : dpP1.Y = 0 - udtSetting.SeamAll
        DrawCF(dpP0, dpP1)
        ' The mark is Height/3 from the extended top end of the fold, so a seam allowance moves it
        ' down by SeamAll as well.
        Locate(dpP0, dpP1, udtAccess.Height / 3, P10) : FilledCircleMarking(P10)
        dpP0.X = 0.25 : dpP0.Y = udtAccess.Height / 2 : DrawFoldlineText(dpP0)


        ' The top reaches Width/2+1 and the side slopes back to Width/2 at the base, a flare of 1
        ' unit per half.
        dpP0.X = udtAccess.Width / 2 + 1 : dpP0.Y = udtAccess.Height
        dpP1.X = 0 : dpP1.Y = udtAccess.Height
        AddLineBP(dpP0, dpP1)

        dpP0.X = udtAccess.Width / 2 + 1 : dpP0.Y = udtAccess.Height
        dpP1.X = udtAccess.Width / 2 : dpP1.Y = 0
        AddLineBP(dpP0, dpP1)
        SmallCircleMarking(dpP0) : SmallRectangleMarking(dpP1)

        dpP0.X = 0 : dpP0.Y = 0
        dpP1.X = udtAccess.Width / 2 : dpP1.Y = 0
        AddLineBP(dpP0, dpP1)

        dpP0.X = udtAccess.Width / 4 : dpP0.Y = udtAccess.Height / 2
        gsPieceName = "Scalloped Clutch - Front" : DrawAccessoryText(dpP0, 100)
        dpP0.Y = dpP0.Y - (5 / 8)
        DrawCopyrightText(dpP0, 100)
        '----------------------------------------------------------------------------------------------------------------
        gActiveCAD.SetLayer(-1, 104)
        gActiveCAD.SetColor(-1, colUBack)

        ' On the back the fold runs up to Height+Height/3 so it also covers the flap above the
        ' bag.
        dpP0.X = 0 : dpP0.Y = udtAccess.Height + udtAccess.Height / 3 + udtSetting.SeamAll
        dpP1.X = 0 : dpP1.Y = 0 - udtSetting.SeamAll
        DrawCF(dpP0, dpP1)
        dpP0.X = 0.25 : dpP0.Y = udtAccess.Height / 2 : DrawFoldlineText(dpP0)

        dpP0.X = udtAccess.Width / 2 + 1 : dpP0.Y = udtAccess.Height
        dpP1.X = udtAccess.Width / 2 : dpP1.Y = 0
        ' The negative distance places P0 beyond the top corner, continuing the slanted side by
        ' Height/3 for the flap. For Width 10 and Height 6, the corner (6,6) and base (5,0) give a
        ' P0 of about (6.33, 7.97).
        Locate(dpP0, dpP1, -(udtAccess.Height / 3), P0)
        AddLineBP(dpP1, P0)
        ' The mark is Height along the side from the base corner. Because the side leans 1 unit,
        ' it lands just below y=Height, near the bag's top corner.
        Locate(dpP1, dpP0, udtAccess.Height, P10) : SmallCircleMarking(P10)
        SmallRectangleMarking(dpP1)

        dpP0.X = 0 : dpP0.Y = udtAccess.Height + udtAccess.Height / 3
        ' LegLength is first the length of the flap's top edge, from the fold top to P0. In the
        ' example above it is about 6.33.
        LegLength = LINELENGTH(dpP0, P0)
        ' Taking 2/5 splits the edge into a straight LegLength/2 plus two scallop chords of
        ' LegLength each, since 0.5+1+1 equals 2.5. In the example LegLength is about 2.53, P1 is
        ' near x 1.27 and P2 is near x 3.80.
        LegLength = LegLength * 2 / 5
        Locate(dpP0, P0, LegLength / 2, P1) : Locate(P0, dpP0, LegLength, P2)

        dpP0.X = 0 : dpP0.Y = udtAccess.Height + udtAccess.Height / 3
        AddLineBP(dpP0, P1)

        ' The later Y assignment is the one used, so each scallop's middle point lies 3/4 above
        ' the flap top, at 1.5 times its start point's x.
        dpP1.X = P1.X + (P1.X / 2) : dpP1.Y = P1.Y + 1 : dpP1.Y = udtAccess.Height + udtAccess.Height / 3 + 3 / 4
        AddArcBP(P1, dpP1, P2)
        dpP1.X = P2.X + (P2.X / 2) : dpP1.Y = P2.Y + 1 : dpP1.Y = udtAccess.Height + udtAccess.Height / 3 + 3 / 4
        AddArcBP(P2, dpP1, P0)

        dpP0.X = 0 : dpP0.Y = 0
        dpP1.X = udtAccess.Width / 2 : dpP1.Y = 0
        AddLineBP(dpP0, dpP1)

        dpP0.X = udtAccess.Width / 4 : dpP0.Y = udtAccess.Height / 2
        gsPieceName = "Scalloped Clutch - Back and Flap" : DrawAccessoryText(dpP0, 104)

        '----------------------------------------------------------------------------------------------------------------
        gActiveCAD.SetLayer(-1, 105)
        gActiveCAD.SetColor(-1, colUSBack)

        dpP0.X = 0 : dpP0.Y = udtAccess.Height + udtAccess.Height / 3 + udtSetting.SeamAll
        dpP1.X = 0 : dpP1.Y = udtAccess.Height - udtSetting.SeamAll
        DrawCF(dpP0, dpP1)
        ' Moves the fold-text point 1 unit along the fold toward its lower end.
        Locate(dpP0, dpP1, 1, dpP0)
        DrawFoldlineText(dpP0)


        ' The facing rebuilds the flap geometry from the back piece so that its scalloped edge
        ' matches. This recomputes LegLength to the same value.
        dpP0.X = udtAccess.Width / 2 + 1 : dpP0.Y = udtAccess.Height
        dpP1.X = udtAccess.Width / 2 : dpP1.Y = 0
        Locate(dpP0, dpP1, -(udtAccess.Height / 3), P0)
        dpP1.X = udtAccess.Width / 2 + 1 : dpP1.Y = udtAccess.Height
        AddLineBP(dpP1, P0)
        SmallCircleMarking(dpP1)

        dpP0.X = 0 : dpP0.Y = udtAccess.Height + udtAccess.Height / 3
        LegLength = LINELENGTH(dpP0, P0)
        LegLength = LegLength * 2 / 5
        Locate(dpP0, P0, LegLength / 2, P1) : Locate(P0, dpP0, LegLength, P2)

        dpP0.X = 0 : dpP0.Y = udtAccess.Height + udtAccess.Height / 3
        AddLineBP(dpP0, P1)

        dpP1.X = P1.X + (P1.X / 2) : dpP1.Y = P1.Y + 1 : dpP1.Y = udtAccess.Height + udtAccess.Height / 3 + 3 / 4
        AddArcBP(P1, dpP1, P2)
        dpP1.X = P2.X + (P2.X / 2) : dpP1.Y = P2.Y + 1 : dpP1.Y = udtAccess.Height + udtAccess.Height / 3 + 3 / 4
        AddArcBP(P2, dpP1, P0)


        ' The facing's lower edge is the line y=Height, where the back piece's flap begins.
        dpP0.X = udtAccess.Width / 2 + 1 : dpP0.Y = udtAccess.Height
        dpP1.X = 0 : dpP1.Y = udtAccess.Height
        AddLineBP(dpP0, dpP1)

        dpP0.X = udtAccess.Width / 4 : dpP0.Y = udtAccess.Height + 2
        gsPieceName = "Scalloped Clutch - Flap Facing" : DrawAccessoryText(dpP0, 105)

        '----------------------------------------------------------------------------------------------------------------
        gActiveCAD.SetLayer(-1, 102)
        gActiveCAD.SetColor(-1, colUSFront)

        ' The tab's straight edge is LegLength long, matching one flap scallop chord. Its midpoint
        ' is marked, and its arc sags 1 below that edge.
        dpP0.X = 0 : dpP0.Y = 0
        dpP1.X = LegLength : dpP1.Y = 0
        AddLineBP(dpP0, dpP1)
        LocateMid(dpP0, dpP1, P10) : FilledCircleMarking(P10)

        dpP0.X = 0 : dpP0.Y = 0 : dpP1.X = LegLength / 2 : dpP1.Y = -1 : dpP2.X = LegLength : dpP2.Y = 0
        AddArcBP(dpP0, dpP1, dpP2)

        dpP0.X = 1 : dpP0.Y = -0.5
        gsPieceName = "Scalloped Clutch - Tab" : DrawAccessoryText(dpP0, 102)

        '----------------------------------------------------------------------------------------------------------------
        gActiveCAD.SetLayer(-1, 107)
        gActiveCAD.SetColor(-1, colUCBack)

        ' The base runs Depth along the fold, plus SeamAll at each end for the fold line. Two arcs
        ' run from the fold ends to (Width/2, Depth/2), each with its middle point 0.25 along its
        ' end edge.
        dpP0.X = 0 : dpP0.Y = udtAccess.Depth + udtSetting.SeamAll
        dpP1.X = 0 : dpP1.Y = 0 - udtSetting.SeamAll
        DrawCF(dpP0, dpP1)
        dpP0.X = 0.25 : dpP0.Y = udtAccess.Depth / 2 : DrawFoldlineText(dpP0)


        dpP0.X = 0 : dpP0.Y = 0 : dpP1.X = 0.25 : dpP1.Y = 0 : dpP2.X = udtAccess.Width / 2 : dpP2.Y = udtAccess.Depth / 2
        AddArcBP(dpP0, dpP1, dpP2)
        SmallRectangleMarking(dpP2)

        dpP0.X = 0 : dpP0.Y = udtAccess.Depth : dpP1.X = 0.25 : dpP1.Y = udtAccess.Depth : dpP2.X = udtAccess.Width / 2 : dpP2.Y = udtAccess.Depth / 2
        AddArcBP(dpP0, dpP1, dpP2)

        dpP0.X = 1 : dpP0.Y = udtAccess.Depth - 1 / 2
        gsPieceName = "Scalloped Clutch - Bag Base" : DrawAccessoryText(dpP0, 107)

        '----------------------------------------------------------------------------------------------------------------
        If udtSetting.SeamAll > 0 Then AddSeams(100, colUFront, True)
        If udtSetting.SeamAll > 0 Then AddSeams(104, colUBack, True)
        If udtSetting.SeamAll > 0 Then AddSeams(107, colUCBack, True)
        If udtSetting.SeamAll > 0 Then AddSeams(102, colUSFront, True)
        If udtSetting.SeamAll > 0 Then AddSeams(105, colUSBack, True)

        ' Layers 105 and 107 both move to x=Width*2, layer 102 moves to Depth*3 above that, and
        ' layer 104 moves right by Width.
        dpP0.X = udtAccess.Width * 2 : dpP0.Y = 0 : SeparatePieces(105, dpP0)
        dpP0.X = udtAccess.Width * 2 : dpP0.Y = udtAccess.Depth * 3 : SeparatePieces(102, dpP0)

        dpP0.X = udtAccess.Width : dpP0.Y = 0 : SeparatePieces(104, dpP0)

        dpP0.X = udtAccess.Width * 2 : dpP0.Y = 0 : SeparatePieces(107, dpP0)

    End Sub

    '818
    Friend Sub ClamShellPurse()

        gActiveCAD.SetLayer(-1, 100)
        gActiveCAD.SetColor(-1, colUFront)

        ' The top arc rises from 0.9 of Height at the sides to full Height at the centre, with
        ' circle marks at both ends.
        dpP0.X = 0 : dpP0.Y = udtAccess.Height * 0.9
        dpP1.X = udtAccess.Width / 2 : dpP1.Y = udtAccess.Height
        dpP2.X = udtAccess.Width : dpP2.Y = udtAccess.Height * 0.9
        AddArcBP(dpP0, dpP1, dpP2)
        SmallCircleMarking(dpP0) : SmallCircleMarking(dpP2)

        ' The sides step out 1 unit while dropping to half Height. A curve then runs to x=-Width/8
        ' at the base, shaped by a point 0.2*Width out at y 0.25. With Width 8 it runs from (-1,
        ' Height/2) to (-1, 0), shaped by (-1.6, 0.25).
        dpP0.X = 0 : dpP0.Y = udtAccess.Height * 0.9
        dpP1.X = -1 : dpP1.Y = udtAccess.Height * 0.5
        AddLineBP(dpP0, dpP1)
        dpP0.X = -1 : dpP0.Y = udtAccess.Height * 0.5 'first dart
        dpP1.X = -(udtAccess.Width * 0.2) : dpP1.Y = 0.25
        dpP2.X = -(udtAccess.Width * 0.125) : dpP2.Y = 0
        AddArcBP(dpP0, dpP1, dpP2)

        dpP0.X = udtAccess.Width : dpP0.Y = udtAccess.Height * 0.9
        dpP1.X = udtAccess.Width + 1 : dpP1.Y = udtAccess.Height * 0.5
        AddLineBP(dpP0, dpP1)
        dpP0.X = udtAccess.Width + 1 : dpP0.Y = udtAccess.Height * 0.5 'second dart
        dpP1.X = udtAccess.Width + (udtAccess.Width * 0.2) : dpP1.Y = 0.25
        dpP2.X = udtAccess.Width + (udtAccess.Width * 0.125) : dpP2.Y = 0
        AddArcBP(dpP0, dpP1, dpP2)

        '------------------------------------------------------------------------------------------------------------------------------
        dpP0.X = -(udtAccess.Width * 0.125) : dpP0.Y = 0 'arc defining lower clamshell drape 
        dpP1.X = udtAccess.Width / 2 : dpP1.Y = -(0.25)
        dpP2.X = udtAccess.Width + (udtAccess.Width * 0.125) : dpP2.Y = 0
        AddArcBP(dpP0, dpP1, dpP2)

        '------------------------------------------------------------------------------------------------------------------------------
        P0.X = dpP0.X : P0.Y = dpP0.Y : LocatePtArc(dpP0, dpP1, dpP2, udtAccess.Width * 0.125, P1)
        LocateMid(P0, P1, P2) : LinePt(P2, P0, udtAccess.Width * 0.125, -(gdRAngle), P3)
        Locate(P2, P3, 1, P3) : DrawDartLeg(P0, P3) : DrawDartLeg(P1, P3)

        ' The right dart starts from the arc's other end, and the opposite sign on gdRAngle
        ' mirrors the turn.
        P4.X = dpP2.X : P4.Y = dpP2.Y : LocatePtArc(dpP2, dpP1, dpP0, udtAccess.Width * 0.125, P5)
        LocateMid(P4, P5, P6) : LinePt(P6, P4, udtAccess.Width * 0.125, (gdRAngle), P7)
        Locate(P6, P7, 1, P7) : DrawDartLeg(P4, P7) : DrawDartLeg(P5, P7)


        dpP0.X = udtAccess.Width / 2 : dpP0.Y = 1
        dpP1.X = udtAccess.Width / 2 : dpP1.Y = udtAccess.Height - 1
        DrawGrainline(dpP0, dpP1)

        dpP0.X = udtAccess.Width / 4 : dpP0.Y = udtAccess.Height / 2
        gsPieceName = "Clam Shell Purse" : DrawAccessoryText(dpP0, 100)
        dpP0.Y = dpP0.Y - (5 / 8)
        DrawCopyrightText(dpP0, 100)
        '----------------------------------------------------------------------------------------------------------------
        If udtSetting.SeamAll > 0 Then AddSeams(100, colUFront, True)

    End Sub
    '819
    Friend Sub GatheredClutch()
        ' The body's base runs 0 to Width and its top runs -2 to Width+2 at Height, so the top is
        ' 4 wider.
        gActiveCAD.SetLayer(-1, 100)
        gActiveCAD.SetColor(-1, colUFront)

        dpP0.X = 0 : dpP0.Y = 0
        dpP1.X = -2 : dpP1.Y = udtAccess.Height
        AddLineBP(dpP0, dpP1)
        ' The side midpoints carry left and right notches, the same markings the Side piece places
        ' at the midpoints of its slanted edges.
        LocateMid(dpP0, dpP1, P10) : LeftNotch(P10)

        dpP0.X = -2 : dpP0.Y = udtAccess.Height
        dpP1.X = (udtAccess.Width + 2) / 2 : dpP1.Y = (udtAccess.Height) + (1 / 2)
        dpP2.X = udtAccess.Width + 2 : dpP2.Y = udtAccess.Height
        AddArcBP(dpP0, dpP1, dpP2)
        SmallCircleMarking(dpP0) : SmallCircleMarking(dpP2)
        ' The top arc rises 1/2 at its middle, which gets a circle marking.
        LocateMidArc(dpP0, dpP1, dpP2, P10) : CircleMarking(P10)

        dpP0.X = udtAccess.Width : dpP0.Y = 0
        dpP1.X = 0 : dpP1.Y = 0
        AddLineBP(dpP0, dpP1)
        ' The filled rectangle at the base midpoint matches the marks on the Bottom piece's
        ' Width-long edges.
        LocateMid(dpP0, dpP1, P10) : FilledRectangleMarking(P10)

        dpP0.X = udtAccess.Width + 2 : dpP0.Y = udtAccess.Height
        dpP1.X = udtAccess.Width : dpP1.Y = 0
        AddLineBP(dpP0, dpP1)
        LocateMid(dpP0, dpP1, P10) : RightNotch(P10)

        dpP0.X = udtAccess.Width - 1 : dpP0.Y = udtAccess.Height / 2
        dpP1.X = 1 : dpP1.Y = udtAccess.Height / 2
        DrawGrainline(dpP0, dpP1)

        dpP0.X = udtAccess.Width / 2 : dpP0.Y = udtAccess.Height / 2 - 1
        gsPieceName = "Gathered Clutch - Body" : DrawAccessoryText(dpP0, 100)
        dpP0.Y = dpP0.Y - (5 / 8)
        DrawCopyrightText(dpP0, 100)
        '--------------------------------------------------------------------------------------------------------------------------------
        gActiveCAD.SetLayer(-1, 101)
        gActiveCAD.SetColor(-1, colUCFront)

        ' The bottom is a Width by Depth rectangle.
        dpP0.X = 0 : dpP0.Y = 0
        dpP1.X = 0 : dpP1.Y = udtAccess.Depth
        AddLineBP(dpP0, dpP1)

        ' gActiveCAD.Last must follow the AddLineBP directly so that glEHandle0 is this left edge.
        ' The tag is applied only when Last reports success.
        bReturnVal = gActiveCAD.Last(glEHandle0)
        If bReturnVal = True Then
            SetDoNotCopyXData(glEHandle0)
        End If

        ' The Depth-long edges get open rectangle marks, matching the one at the Side piece's base
        ' midpoint.
        LocateMid(dpP0, dpP1, P10) : RectangleMarking(P10)

        dpP0.X = 0 : dpP0.Y = udtAccess.Depth
        dpP1.X = udtAccess.Width : dpP1.Y = udtAccess.Depth
        AddLineBP(dpP0, dpP1)
        LocateMid(dpP0, dpP1, P10) : FilledRectangleMarking(P10)

        dpP0.X = udtAccess.Width : dpP0.Y = udtAccess.Depth
        dpP1.X = udtAccess.Width : dpP1.Y = 0
        AddLineBP(dpP0, dpP1)
        LocateMid(dpP0, dpP1, P10) : RectangleMarking(P10)

        dpP0.X = 0 : dpP0.Y = 0
        dpP1.X = udtAccess.Width : dpP1.Y = 0
        AddLineBP(dpP0, dpP1)
        LocateMid(dpP0, dpP1, P10) : FilledRectangleMarking(P10)

        dpP0.X = 1 : dpP0.Y = udtAccess.Depth / 2
        dpP1.X = udtAccess.Width - 1 : dpP1.Y = udtAccess.Depth / 2
        DrawGrainline(dpP0, dpP1)

        dpP0.X = udtAccess.Width / 3 : dpP0.Y = udtAccess.Depth / 4
        gsPieceName = "Gathered Clutch - Bottom" : DrawAccessoryText(dpP0, 101)

        '--------------------------------------------------------------------------------------------------------------------------------
        gActiveCAD.SetLayer(-1, 104)
        gActiveCAD.SetColor(-1, colUBack)

        ' The top band is 0.75*Width long and 1.5 tall. Its first edge is fetched straight after
        ' drawing and tagged with a copy count of 3.
        dpP0.X = 0 : dpP0.Y = 0
        dpP1.X = 0 : dpP1.Y = 1.5
        AddLineBP(dpP0, dpP1)

        bReturnVal = gActiveCAD.Last(glEHandle0)
        If bReturnVal = True Then
            SetNumCopiesXData(glEHandle0, 3)
        End If

        dpP0.X = 0 : dpP0.Y = 1.5
        dpP1.X = udtAccess.Width * 0.75 : dpP1.Y = 1.5
        AddLineBP(dpP0, dpP1)
        dpP0.X = udtAccess.Width * 0.75 : dpP0.Y = 1.5
        dpP1.X = udtAccess.Width * 0.75 : dpP1.Y = 0
        AddLineBP(dpP0, dpP1)
        dpP0.X = 0 : dpP0.Y = 0
        dpP1.X = udtAccess.Width * 0.75 : dpP1.Y = 0
        AddLineBP(dpP0, dpP1)
        ' Circle marks go at both base ends and the base midpoint.
        SmallCircleMarking(dpP0) : SmallCircleMarking(dpP1)
        LocateMid(dpP0, dpP1, P10) : CircleMarking(P10)

        dpP0.X = 1 : dpP0.Y = 0.75
        dpP1.X = (udtAccess.Width * 0.75) - 1 : dpP1.Y = 0.75
        DrawGrainline(dpP0, dpP1)

        dpP0.X = udtAccess.Width / 3 : dpP0.Y = 0.25
        gsPieceName = "Gathered Clutch - Top Band" : DrawAccessoryText(dpP0, 104)
        '--------------------------------------------------------------------------------------------------------------------------------
        gActiveCAD.SetLayer(-1, 105)
        gActiveCAD.SetColor(-1, colUSBack)

        ' The side's base runs 0 to Depth and its top runs from 0.33 to 0.67 of Depth at Height.
        ' With Depth 3 the top spans 0.99 to 2.01.
        dpP0.X = 0 : dpP0.Y = 0
        dpP1.X = udtAccess.Depth * 0.33 : dpP1.Y = udtAccess.Height
        AddLineBP(dpP0, dpP1)
        LocateMid(dpP0, dpP1, P10) : LeftNotch(P10)

        dpP0.X = 0 : dpP0.Y = 0
        dpP1.X = udtAccess.Depth : dpP1.Y = 0
        AddLineBP(dpP0, dpP1)
        LocateMid(dpP0, dpP1, P10) : RectangleMarking(P10)

        dpP0.X = udtAccess.Depth * 0.67 : dpP0.Y = udtAccess.Height
        dpP1.X = udtAccess.Depth : dpP1.Y = 0
        AddLineBP(dpP0, dpP1)
        LocateMid(dpP0, dpP1, P10) : RightNotch(P10)

        dpP0.X = udtAccess.Depth * 0.33 : dpP0.Y = udtAccess.Height
        dpP1.X = udtAccess.Depth * 0.67 : dpP1.Y = udtAccess.Height
        AddLineBP(dpP0, dpP1)
        SmallCircleMarking(dpP0) : SmallCircleMarking(dpP1)

        dpP0.X = udtAccess.Depth * 0.5 : dpP0.Y = 1 / 2
        dpP1.X = udtAccess.Depth * 0.5 : dpP1.Y = udtAccess.Height - 0.5
        DrawGrainline(dpP0, dpP1)

        dpP0.X = 1 / 2 : dpP0.Y = 1
        gsPieceName = "Gathered Clutch - Side" : DrawAccessoryText(dpP0, 105)

        ' Seams are added with False here, while the other Subs pass True.
        If udtSetting.SeamAll > 0 Then AddSeams(100, colUFront, False)
        If udtSetting.SeamAll > 0 Then AddSeams(105, colUSBack, False)
        If udtSetting.SeamAll > 0 Then AddSeams(104, colUBack, False)
        If udtSetting.SeamAll > 0 Then AddSeams(101, colUCFront, False)


        ' The bottom moves Depth+2 below, the top band 6+Depth below, and the side Width+3 to the
        ' right.
        dpP0.X = 0 : dpP0.Y = -(udtAccess.Depth + 2) : SeparatePieces(101, dpP0)
        dpP0.X = 0 : dpP0.Y = -(6 + udtAccess.Depth) : SeparatePieces(104, dpP0)
        dpP0.X = udtAccess.Width + 3 : dpP0.Y = 0 : SeparatePieces(105, dpP0)

    End Sub

    '822
    Friend Sub BarrelPurse()

        ' Circum/(2π) times 2 is the diameter of a circle with that circumference. Circum 18.85
        ' gives about 6.
        Dim dCircum As Double
        dCircum = udtAccess.Circum / (2 * PI) : dCircum *= 2

        gActiveCAD.SetLayer(-1, 100)
        gActiveCAD.SetColor(-1, colUFront)

        ' The top arc is first set on a span from 0 to 1.5 diameters at half Height, with its
        ' middle point d/2 across and d/4 lower. LocatePtArc trims 0.33*d along the curve from
        ' each end into P0 and P1, and only the trimmed arc is drawn. With d 6 the span is 0–9,
        ' the middle point is at (3, Height/2-1.5), and the trim is 1.98 per end.
        dpP0.X = 0 : dpP0.Y = udtAccess.Height * 0.5
        dpP1.X = (dCircum / 2) : dpP1.Y = (udtAccess.Height * 0.5) - (dCircum / 4)
        dpP2.X = dCircum + (dCircum / 2) : dpP2.Y = udtAccess.Height * 0.5
        LocatePtArc(dpP0, dpP1, dpP2, dCircum * 0.33, P0)
        LocatePtArc(dpP2, dpP1, dpP0, dCircum * 0.33, P1)
        AddArcBP(P0, dpP1, P1)

        ' The top arc is tagged with a copy count of 3 right after it is drawn.
        bReturnVal = gActiveCAD.Last(glEHandle0)
        If bReturnVal = True Then
            SetNumCopiesXData(glEHandle0, 3)
        End If

        ' The base arc spans the same 0 to 1.5*d and sags d/4 below y=0, with a circle mark at its
        ' middle.
        dpP0.X = 0 : dpP0.Y = 0
        dpP1.X = (dCircum / 2) : dpP1.Y = -(dCircum / 4)
        dpP2.X = dCircum + (dCircum / 2) : dpP2.Y = 0
        AddArcBP(dpP0, dpP1, dpP2)
        LocateMidArc(dpP0, dpP1, dpP2, P10) : CircleMarking(P10)

        ' The sides join the base ends to the trimmed top ends P0 and P1. Marks sit 1/2 and 1 down
        ' each side from the top, and a notch sits at the side midpoint.
        dpP0.X = 0 : dpP0.Y = 0
        AddLineBP(dpP0, P0)
        Locate(P0, dpP0, 1 / 2, P2) : SmallCircleMarking(P2)
        Locate(P0, dpP0, 1, P3) : SmallCircleMarking(P3)
        LocateMid(dpP0, P0, P10) : LeftNotch(P10)

        dpP0.X = dCircum + (dCircum / 2) : dpP0.Y = 0
        AddLineBP(dpP0, P1)
        Locate(P1, dpP0, 1 / 2, P4) : SmallCircleMarking(P4)
        Locate(P1, dpP0, 1, P5) : SmallCircleMarking(P5)
        LocateMid(dpP0, P1, P10) : RightNotch(P10)

        ' Each DrawArcMarkings call joins the matching side marks through a point 1/2 (then 1)
        ' below the top arc's middle point.
        dpP0.X = (dCircum / 2) : dpP0.Y = (udtAccess.Height * 0.5) - (dCircum / 4) - 1 / 2
        DrawArcMarkings(P2, dpP0, P4)
        dpP0.X = (dCircum / 2) : dpP0.Y = (udtAccess.Height * 0.5) - (dCircum / 4) - 1
        DrawArcMarkings(P3, dpP0, P5)

        ' The grainline runs at x=d/2 from d/3 below the top arc's level down to the base.
        dpP0.X = (dCircum / 2) : dpP0.Y = (udtAccess.Height * 0.5) - (dCircum / 3)
        dpP1.X = (dCircum / 2) : dpP1.Y = 0
        DrawGrainline(dpP0, dpP1)

        dpP0.X = (dCircum / 2) + 1 / 4 : dpP0.Y = (udtAccess.Height) / 4
        gsPieceName = "Barrel Purse" : DrawAccessoryText(dpP0, 100)
        dpP0.Y = dpP0.Y - (5 / 8)
        DrawCopyrightText(dpP0, 100)

        '------------------------------------------------------------------------------------------------------------------
        gActiveCAD.SetLayer(-1, 104)
        gActiveCAD.SetColor(-1, colUBack)

        ' The ruffle strip is Circum long and 1.5 tall, with circle marks at the midpoints of both
        ' long edges.
        dpP0.X = 0 : dpP0.Y = 0
        dpP1.X = 0 : dpP1.Y = 1.5
        AddLineBP(dpP0, dpP1)
        dpP0.X = 0 : dpP0.Y = 1.5
        dpP1.X = udtAccess.Circum : dpP1.Y = 1.5
        AddLineBP(dpP0, dpP1)
        LocateMid(dpP0, dpP1, P10) : CircleMarking(P10)
        dpP0.X = udtAccess.Circum : dpP0.Y = 1.5
        dpP1.X = udtAccess.Circum : dpP1.Y = 0
        AddLineBP(dpP0, dpP1)

        dpP0.X = 0 : dpP0.Y = 0
        dpP1.X = udtAccess.Circum : dpP1.Y = 0
        AddLineBP(dpP0, dpP1)
        LocateMid(dpP0, dpP1, P10) : CircleMarking(P10)

        dpP0.X = 2 : dpP0.Y = 1
        dpP1.X = udtAccess.Circum - 2 : dpP1.Y = 1
        DrawGrainline(dpP0, dpP1)
        dpP0.X = 2 : dpP0.Y = 1 / 4
        gsPieceName = "Barrel Reticule - Ruffle" : DrawAccessoryText(dpP0, 104)

        If udtSetting.SeamAll > 0 Then AddSeams(100, colUFront, True)
        If udtSetting.SeamAll > 0 Then AddSeams(104, colUBack, True)

        ' Only the ruffle moves, 6 below. The body stays at the origin.
        dpP0.X = 0 : dpP0.Y = -6 : SeparatePieces(104, dpP0)

    End Sub
    '831
    Friend Sub MuffReticule()

        ' The main piece uses the 1.5-inset trapezoid. Circle marks sit Height/8 along each
        ' slanted side from both of its ends.
        gActiveCAD.SetLayer(-1, 100)
        gActiveCAD.SetColor(-1, colUFront)

        dpP0.X = 1.5 : dpP0.Y = udtAccess.Height
        dpP1.X = 0 : dpP1.Y = 0
        AddLineBP(dpP0, dpP1)
        Locate(dpP0, dpP1, udtAccess.Height * 0.125, P2)
        Locate(dpP1, dpP0, udtAccess.Height * 0.125, P3)
        SmallCircleMarking(P2) : SmallCircleMarking(P3)

        dpP0.X = udtAccess.Width - 1.5 : dpP0.Y = udtAccess.Height
        dpP1.X = 1.5 : dpP1.Y = udtAccess.Height
        AddLineBP(dpP0, dpP1)
        RectangleMarking(dpP0) : RectangleMarking(dpP1)
        dpP0.X = udtAccess.Width : dpP0.Y = 0
        dpP1.X = udtAccess.Width - 1.5 : dpP1.Y = udtAccess.Height
        AddLineBP(dpP0, dpP1)
        Locate(dpP0, dpP1, udtAccess.Height * 0.125, P2)
        Locate(dpP1, dpP0, udtAccess.Height * 0.125, P3)
        SmallCircleMarking(P2) : SmallCircleMarking(P3)

        ' The base arc sags 2 below y=0 at Width/2.
        dpP0.X = 0 : dpP0.Y = 0
        dpP1.X = udtAccess.Width / 2 : dpP1.Y = -2
        dpP2.X = udtAccess.Width : dpP2.Y = 0
        AddArcBP(dpP0, dpP1, dpP2)

        dpP0.X = udtAccess.Width / 3 : dpP0.Y = udtAccess.Height - 1
        dpP1.X = udtAccess.Width / 3 : dpP1.Y = -1
        DrawGrainline(dpP0, dpP1)

        dpP0.X = udtAccess.Width / 2 : dpP0.Y = udtAccess.Height / 2
        gsPieceName = "Muff Reticule" : DrawAccessoryText(dpP0, 100)
        dpP0.Y = dpP0.Y - (5 / 8)
        DrawCopyrightText(dpP0, 100)

        gActiveCAD.SetLayer(-1, 102)
        gActiveCAD.SetColor(-1, colUSFront)

        ' P0 and P1 lie 0.33*Height down each side from the top corners. Both sides have the same
        ' slope, so P0.y equals P1.y and the arc's middle point can use P0.y alone, sagging 2
        ' below it.
        dpP0.X = 1.5 : dpP0.Y = udtAccess.Height
        dpP1.X = 0 : dpP1.Y = 0
        Locate(dpP0, dpP1, udtAccess.Height * 0.33, P0)
        AddLineBP(dpP0, P0)
        dpP0.X = udtAccess.Width - 1.5 : dpP0.Y = udtAccess.Height
        dpP1.X = 1.5 : dpP1.Y = udtAccess.Height
        AddLineBP(dpP0, dpP1)
        RectangleMarking(dpP0) : RectangleMarking(dpP1)
        dpP0.X = udtAccess.Width : dpP0.Y = 0
        dpP1.X = udtAccess.Width - 1.5 : dpP1.Y = udtAccess.Height
        Locate(dpP1, dpP0, udtAccess.Height * 0.33, P1)
        AddLineBP(P1, dpP1)

        dpP1.X = udtAccess.Width / 2 : dpP1.Y = P0.y - 2
        AddArcBP(P0, dpP1, P1)

        dpP0.X = udtAccess.Width / 3 : dpP0.Y = udtAccess.Height - 1 / 2
        dpP1.X = udtAccess.Width / 3 : dpP1.Y = P0.y - 1
        DrawGrainline(dpP0, dpP1)
        dpP0.X = udtAccess.Width / 2 : dpP0.Y = udtAccess.Height - 2
        gsPieceName = "Muff Reticule" : DrawAccessoryText(dpP0, 102)

        gActiveCAD.SetLayer(-1, 101)
        gActiveCAD.SetColor(-1, colUCFront)

        ' P2 is 0.25*Height down the left side from the top. P3 is first the circle mark Height/8
        ' up from the base.
        dpP0.X = 1.5 : dpP0.Y = udtAccess.Height
        dpP1.X = 0 : dpP1.Y = 0
        Locate(dpP0, dpP1, udtAccess.Height * 0.25, P2)
        Locate(dpP1, dpP0, udtAccess.Height * 0.125, P3)
        SmallCircleMarking(P3)
        AddLineBP(P2, dpP1)
        ' Only the pocket's left edge gets this tag, fetched straight after it is drawn.
        bReturnVal = gActiveCAD.Last(glEHandle0)
        If bReturnVal = True Then
            SetDoNotCopyXData(glEHandle0)
        End If
        dpP0.X = udtAccess.Width : dpP0.Y = 0
        dpP1.X = udtAccess.Width - 1.5 : dpP1.Y = udtAccess.Height
        Locate(dpP0, dpP1, udtAccess.Height * 0.125, P4)
        ' P3 is reused for the right top point only after the left mark has been drawn. The top
        ' edge then joins the two points 0.25*Height below the corners.
        Locate(dpP1, dpP0, udtAccess.Height * 0.25, P3)
        SmallCircleMarking(P4)
        AddLineBP(dpP0, P3)
        AddLineBP(P2, P3)

        dpP0.X = 0 : dpP0.Y = 0
        dpP1.X = udtAccess.Width / 2 : dpP1.Y = -2
        dpP2.X = udtAccess.Width : dpP2.Y = 0
        AddArcBP(dpP0, dpP1, dpP2)

        ' The grainline starts 1 below the pocket's top edge, read from P2.
        dpP0.X = udtAccess.Width / 3 : dpP0.Y = P2.y - 1
        dpP1.X = udtAccess.Width / 3 : dpP1.Y = -1
        DrawGrainline(dpP0, dpP1)
        dpP0.X = udtAccess.Width / 2 : dpP0.Y = udtAccess.Height / 2
        gsPieceName = "Muff Reticule - Pocket" : DrawAccessoryText(dpP0, 101)

        If udtSetting.SeamAll > 0 Then AddSeams(100, colUFront, True)
        If udtSetting.SeamAll > 0 Then AddSeams(101, colUCFront, True)
        If udtSetting.SeamAll > 0 Then AddSeams(102, colUSFront, True)

        ' Layer 102 moves Height+3 above and the pocket moves Width+3 to the right. Layer 100
        ' stays where it was drawn.
        dpP0.X = 0 : dpP0.Y = udtAccess.Height + 3 : SeparatePieces(102, dpP0)
        dpP0.X = udtAccess.Width + 3 : dpP0.Y = 0 : SeparatePieces(101, dpP0)

    End Sub
End Module
