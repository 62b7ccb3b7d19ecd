''' <summary>
''' Draws the pattern pieces for six purse styles: a tiered scallops bag, a scalloped clutch, a clam
''' shell purse, a gathered clutch, a barrel purse and a muff reticule. Every piece is sized from
''' the udtAccess Width, Height, Depth and Circum values. Each Friend routine selects a layer and
''' colour on gActiveCAD, fills the module-level scratch points, and draws lines, three-point arcs,
''' markings, a grainline and a label. When udtSetting.SeamAll is above zero it then adds seams per
''' layer, and every routine except ClamShellPurse moves layers apart with SeparatePieces. The
''' scratch points and LegLength are shared by all routines and overwritten step by step, and
''' gsPieceName is set just before each text call rather than passed to it.
''' </summary>
Module modVintagePurses


    ''' <summary>
    ''' Scratch points reused by every routine. Each drawing step reassigns only the coordinates it
    ''' needs, so any coordinate not reset keeps its value from the previous step or routine.
    ''' </summary>
    Private dpP0 As Point2d
    Private dpP1 As Point2d
    Private dpP2 As Point2d
    ''' <summary>
    ''' Second set of scratch points, mostly filled as outputs of Locate, LocateMid, LocatePtArc,
    ''' LinePt and LocateMidArc, then fed back in as line ends or marking positions; P10 carries the
    ''' position of a single marking.
    ''' </summary>
    Private P0, P1, P2, P3, P4, P5, P6, P7, P10 As modStructures.Point2d
    ''' <summary>
    ''' Set twice in ScallopedClutch to two fifths of the flap edge; the tab drawn later in that
    ''' routine takes its length from the value the flap facing step leaves here.
    ''' </summary>
    Private LegLength As Double

    ''' <summary>
    ''' Receives the result of gActiveCAD.Last when a routine needs the handle of the entity it has
    ''' just drawn.
    ''' </summary>
    Private bReturnVal As Boolean

    'This program makes scallops tiered bag
    Friend Sub TieredScallopsPurse()
        ' Layer 100 holds the lower section. Its outline runs from a point 1.5 inside the top-left
        ' corner down to the origin, across the top, and down the right side to (Width, 0), so the
        ' piece narrows toward the top.
        gActiveCAD.SetLayer(Type:=-1, LayerNum:=100)
        gActiveCAD.SetColor(Type:=-1, Color:=colUFront)
        dpP0.X = 1.5
        dpP0.Y = udtAccess.Height
        dpP1.X = 0
        dpP1.Y = 0
        AddLineBP(dpP0, dpP1)
        ' Locate is passed the origin first, the top end of the left side second and a distance of
        ' Height/3 (3 for a Height of 9), and the notch goes at the point it returns in P10.
        Locate(dpP1, dpP0, (udtAccess.Height / 3), P10)
        SmallRectangleMarking(P10)

        dpP0.X = udtAccess.Width - 1.5
        dpP0.Y = udtAccess.Height
        dpP1.X = 1.5
        dpP1.Y = udtAccess.Height
        AddLineBP(dpP0, dpP1)
        ' Circle marks go at both ends of the top edge, which is inset 1.5 from each side.
        SmallCircleMarking(dpP0)
        SmallCircleMarking(dpP1)

        dpP0.X = udtAccess.Width
        dpP0.Y = 0
        dpP1.X = udtAccess.Width - 1.5
        dpP1.Y = udtAccess.Height
        AddLineBP(dpP0, dpP1)
        Locate(dpP0, dpP1, (udtAccess.Height / 3), P10)
        SmallRectangleMarking(P10)

        ' Three scallops fill the bottom edge, each spanning a third of Width with its middle
        ' point 1 below the baseline. With Width 12 the arcs run 0 to 4 through (2, -1), 12 to 8
        ' through (10, -1) and 4 to 8 through (6, -1).
        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = (udtAccess.Width / 3) / 2
        dpP1.Y = -1
        dpP2.X = udtAccess.Width / 3
        dpP2.Y = 0
        AddArcBP(dpP0, dpP1, dpP2)

        ' The right scallop is given end-first, from Width back to two thirds of Width, so its
        ' middle point is Width minus one sixth of Width; 10 for Width 12.
        dpP0.X = udtAccess.Width
        dpP0.Y = 0
        dpP1.X = (udtAccess.Width - (udtAccess.Width / 3) / 2)
        dpP1.Y = -1
        dpP2.X = (udtAccess.Width - udtAccess.Width / 3)
        dpP2.Y = 0
        AddArcBP(dpP0, dpP1, dpP2)

        dpP0.X = (udtAccess.Width / 3)
        dpP0.Y = 0
        dpP1.X = (udtAccess.Width / 2)
        dpP1.Y = -1
        dpP2.X = (udtAccess.Width - udtAccess.Width / 3)
        dpP2.Y = 0
        AddArcBP(dpP0, dpP1, dpP2)

        'Grainline 
        dpP0.X = udtAccess.Width / 3
        ' The grainline runs vertically at one third of Width, kept 1 inside the top edge and 1
        ' above the baseline.
        dpP0.Y = udtAccess.Height - 1
        dpP1.X = udtAccess.Width / 3
        dpP1.Y = 1
        DrawGrainline(dpP0, dpP1)

        'Place text in work 
        dpP0.X = udtAccess.Width / 2
        dpP0.Y = udtAccess.Height / 2
        ' The piece name goes through the shared gsPieceName, so it must be assigned immediately
        ' before each text call or the previous piece's name is reused.
        gsPieceName = "Tiered Scallops Bag - Lower Section"
        DrawStyleText(dpP0, 100)

        ' Layer 102, the middle section, reuses the same top edge but starts its sides at Height/3
        ' and raises its scallops to that height. With Height 9 the baseline sits at y 3 and the
        ' scallop dips reach y 2.
        gActiveCAD.SetLayer(Type:=-1, LayerNum:=102)
        gActiveCAD.SetColor(Type:=-1, Color:=colUSFront)
        dpP0.X = 1.5
        dpP0.Y = udtAccess.Height
        dpP1.X = 0
        dpP1.Y = udtAccess.Height / 3
        AddLineBP(dpP0, dpP1)

        dpP0.X = udtAccess.Width - 1.5
        dpP0.Y = udtAccess.Height
        dpP1.X = 1.5
        dpP1.Y = udtAccess.Height
        AddLineBP(dpP0, dpP1)
        SmallCircleMarking(dpP0)
        SmallCircleMarking(dpP1)

        dpP0.X = udtAccess.Width
        dpP0.Y = udtAccess.Height / 3
        dpP1.X = udtAccess.Width - 1.5
        dpP1.Y = udtAccess.Height
        AddLineBP(dpP0, dpP1)

        dpP0.X = 0
        dpP0.Y = udtAccess.Height / 3
        dpP1.X = (udtAccess.Width / 3) / 2
        dpP1.Y = udtAccess.Height / 3 - 1
        dpP2.X = udtAccess.Width / 3
        dpP2.Y = udtAccess.Height / 3
        AddArcBP(dpP0, dpP1, dpP2)

        dpP0.X = udtAccess.Width
        dpP0.Y = udtAccess.Height / 3
        dpP1.X = (udtAccess.Width - (udtAccess.Width / 3) / 2)
        dpP1.Y = udtAccess.Height / 3 - 1
        dpP2.X = (udtAccess.Width - udtAccess.Width / 3)
        dpP2.Y = udtAccess.Height / 3
        AddArcBP(dpP0, dpP1, dpP2)

        dpP0.X = (udtAccess.Width / 3)
        dpP0.Y = udtAccess.Height / 3
        dpP1.X = (udtAccess.Width / 2)
        dpP1.Y = udtAccess.Height / 3 - 1
        dpP2.X = (udtAccess.Width - udtAccess.Width / 3)
        dpP2.Y = udtAccess.Height / 3
        AddArcBP(dpP0, dpP1, dpP2)

        dpP0.X = udtAccess.Width / 3
        dpP0.Y = udtAccess.Height - 1
        dpP1.X = udtAccess.Width / 3
        dpP1.Y = udtAccess.Height / 3 + 1
        DrawGrainline(dpP0, dpP1)

        'Place text in work 
        dpP0.X = udtAccess.Width / 2
        dpP0.Y = udtAccess.Height / 2
        gsPieceName = "Tiered Scallops Bag - Middle Section"
        DrawText(dpP0, 102)

        ' Layer 101, the upper section, starts its sides 0.5 in from each edge at Height*0.67
        ' (6.03 for Height 9). Its outer scallops begin at 0.5 and Width - 0.5 rather than at the
        ' edges, while the middle scallop keeps the one-third split.
        gActiveCAD.SetLayer(Type:=-1, LayerNum:=101)
        gActiveCAD.SetColor(Type:=-1, Color:=colUCFront)
        dpP0.X = 1.5
        dpP0.Y = udtAccess.Height
        dpP1.X = 0.5
        dpP1.Y = (udtAccess.Height * 0.67)
        AddLineBP(dpP0, dpP1)

        dpP0.X = udtAccess.Width - 1.5
        dpP0.Y = udtAccess.Height
        dpP1.X = 1.5
        dpP1.Y = udtAccess.Height
        AddLineBP(dpP0, dpP1)
        SmallCircleMarking(dpP0)
        SmallCircleMarking(dpP1)

        dpP0.X = udtAccess.Width - 0.5
        dpP0.Y = (udtAccess.Height * 0.67)
        dpP1.X = udtAccess.Width - 1.5
        dpP1.Y = udtAccess.Height
        AddLineBP(dpP0, dpP1)

        dpP0.X = 0.5
        dpP0.Y = (udtAccess.Height * 0.67)
        dpP1.X = (udtAccess.Width / 3) / 2
        dpP1.Y = (udtAccess.Height * 0.67) - 1
        dpP2.X = udtAccess.Width / 3
        dpP2.Y = (udtAccess.Height * 0.67)
        AddArcBP(dpP0, dpP1, dpP2)

        dpP0.X = udtAccess.Width - 0.5
        dpP0.Y = (udtAccess.Height * 0.67)
        dpP1.X = (udtAccess.Width - (udtAccess.Width / 3) / 2)
        dpP1.Y = (udtAccess.Height * 0.67) - 1
        dpP2.X = (udtAccess.Width - udtAccess.Width / 3)
        dpP2.Y = (udtAccess.Height * 0.67)
        AddArcBP(dpP0, dpP1, dpP2)

        dpP0.X = (udtAccess.Width / 3)
        dpP0.Y = (udtAccess.Height * 0.67)
        dpP1.X = (udtAccess.Width / 2)
        dpP1.Y = (udtAccess.Height * 0.67) - 1
        dpP2.X = (udtAccess.Width - udtAccess.Width / 3)
        dpP2.Y = (udtAccess.Height * 0.67)
        AddArcBP(dpP0, dpP1, dpP2)

        dpP0.X = udtAccess.Width / 3
        ' Grainline margins shrink to 0.25 because this piece is only about a third of Height
        ' tall.
        dpP0.Y = udtAccess.Height - 0.25
        dpP1.X = udtAccess.Width / 3
        dpP1.Y = (udtAccess.Height * 0.67) + 0.25
        DrawGrainline(dpP0, dpP1)

        'Place text in work 
        dpP0.X = udtAccess.Width / 2
        ' The label sits 2 above the scallop line, because mid-height of the full Height (4.5 for
        ' Height 9) falls below this piece's baseline of 6.03.
        dpP0.Y = (udtAccess.Height * 0.67) + 2
        gsPieceName = "Tiered Scallops Bag - Upper Section"
        DrawText(dpP0, 101)

        ' Layer 104, the lining, keeps the lower section's side slope but closes the bottom with a
        ' straight edge from (0, 0) to (Width, 0) in place of scallops.
        gActiveCAD.SetLayer(Type:=-1, LayerNum:=104)
        gActiveCAD.SetColor(Type:=-1, Color:=colUBack)
        dpP0.X = 1.5
        dpP0.Y = udtAccess.Height
        dpP1.X = 0
        dpP1.Y = 0
        AddLineBP(dpP0, dpP1)

        dpP0.X = udtAccess.Width - 1.5
        dpP0.Y = udtAccess.Height
        dpP1.X = 1.5
        dpP1.Y = udtAccess.Height
        AddLineBP(dpP0, dpP1)
        SmallCircleMarking(dpP0)
        SmallCircleMarking(dpP1)

        dpP0.X = udtAccess.Width
        dpP0.Y = 0
        dpP1.X = udtAccess.Width - 1.5
        dpP1.Y = udtAccess.Height
        AddLineBP(dpP0, dpP1)

        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = udtAccess.Width
        dpP1.Y = 0
        AddLineBP(dpP0, dpP1)

        dpP0.X = udtAccess.Width / 3
        dpP0.Y = udtAccess.Height - 1
        dpP1.X = udtAccess.Width / 3
        dpP1.Y = 1
        DrawGrainline(dpP0, dpP1)

        'Place text in work 
        dpP0.X = udtAccess.Width / 2
        dpP0.Y = udtAccess.Height / 2
        gsPieceName = "Tiered Scallops Bag - Lining"
        DrawText(dpP0, 104)

        ' Layer 105, the lower facing, keeps only the bottom third. P0 and P1 come from Locate at
        ' Height/3 from each bottom corner toward its top corner, and the straight P0-P1 line
        ' closes the top with notch marks at both ends.
        gActiveCAD.SetLayer(Type:=-1, LayerNum:=105)
        gActiveCAD.SetColor(Type:=-1, Color:=colUSBack)
        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = 1.5
        dpP1.Y = udtAccess.Height
        Locate(dpP0, dpP1, udtAccess.Height / 3, P0)
        AddLineBP(dpP0, P0)

        dpP0.X = udtAccess.Width
        dpP0.Y = 0
        dpP1.X = udtAccess.Width - 1.5
        dpP1.Y = udtAccess.Height
        Locate(dpP0, dpP1, udtAccess.Height / 3, P1)
        AddLineBP(dpP0, P1)
        AddLineBP(P0, P1)
        SmallRectangleMarking(P0)
        SmallRectangleMarking(P1)

        ' These scallops repeat the lower section's arcs point for point, so the facing's bottom
        ' edge matches that piece.
        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = (udtAccess.Width / 3) / 2
        dpP1.Y = -1
        dpP2.X = udtAccess.Width / 3
        dpP2.Y = 0
        AddArcBP(dpP0, dpP1, dpP2)

        dpP0.X = udtAccess.Width
        dpP0.Y = 0
        dpP1.X = (udtAccess.Width - (udtAccess.Width / 3) / 2)
        dpP1.Y = -1
        dpP2.X = (udtAccess.Width - udtAccess.Width / 3)
        dpP2.Y = 0
        AddArcBP(dpP0, dpP1, dpP2)

        dpP0.X = (udtAccess.Width / 3)
        dpP0.Y = 0
        dpP1.X = (udtAccess.Width / 2)
        dpP1.Y = -1
        dpP2.X = (udtAccess.Width - udtAccess.Width / 3)
        dpP2.Y = 0
        AddArcBP(dpP0, dpP1, dpP2)


        'Grainline 
        dpP0.X = udtAccess.Width / 3
        ' The grainline runs from 0.25 above the baseline to 0.25 below Height/3, inside the
        ' facing's height.
        dpP0.Y = (udtAccess.Height / 3) - 0.25
        dpP1.X = udtAccess.Width / 3
        dpP1.Y = 0.25
        DrawGrainline(dpP0, dpP1)

        'Place text in work 
        dpP0.X = (udtAccess.Width / 2)
        ' The label is placed 2 below the facing's top line, read from P0.Y instead of being
        ' recomputed.
        dpP0.Y = P0.Y - 2
        gsPieceName = "Tiered Scallops Bag - Lower Section Facing"
        DrawText(dpP0, 105)

        ' Layer 107 is a coin purse of fixed size that does not use udtAccess. It is 7 by 4, with
        ' a straight left side, a top arc sagging to 3.75, a bottom arc rising to 0.25 and a right
        ' arc bulging out to x 8.
        gActiveCAD.SetLayer(Type:=-1, LayerNum:=107)
        gActiveCAD.SetColor(Type:=-1, Color:=colUCBack)
        dpP0.X = 0
        dpP0.Y = 4
        dpP1.X = 0
        dpP1.Y = 0
        AddLineBP(dpP0, dpP1)

        dpP0.X = 0
        dpP0.Y = 4
        dpP1.X = 3.5
        dpP1.Y = 3.75
        dpP2.X = 7
        dpP2.Y = 4
        AddArcBP(dpP0, dpP1, dpP2)
        ' LocateMidArc writes the top arc's midpoint into P0; the bottom arc's midpoint goes into
        ' P1 below, and DrawMarkings takes both.
        LocateMidArc(dpP0, dpP1, dpP2, P0)

        dpP0.X = 7
        dpP0.Y = 4
        dpP1.X = 8
        dpP1.Y = 2
        dpP2.X = 7
        dpP2.Y = 0
        AddArcBP(dpP0, dpP1, dpP2)

        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = 3.5
        dpP1.Y = 0.25
        dpP2.X = 7
        dpP2.Y = 0
        AddArcBP(dpP0, dpP1, dpP2)
        LocateMidArc(dpP0, dpP1, dpP2, P1)

        DrawMarkings(P0, P1)

        'Grainline 
        dpP0.X = 1
        dpP0.Y = 2
        dpP1.X = 7
        dpP1.Y = 2
        DrawGrainline(dpP0, dpP1)

        'Place text in work 
        dpP0.X = 4
        dpP0.Y = 2
        gsPieceName = "Coin Purse"
        DrawText(dpP0, 107)

        '===== add seams
        ' just add the seam if requested by the user
        If udtSetting.SeamAll > 0 Then AddSeams(100, colUFront, True)
        ' Like the layer 100 call above it, each seam call uses the colour that layer was drawn
        ' with. All of them run only after every piece is drawn, and a SeamAll of zero or less
        ' skips them all.
        If udtSetting.SeamAll > 0 Then AddSeams(102, colUSFront, True)
        If udtSetting.SeamAll > 0 Then AddSeams(101, colUCFront, True)
        If udtSetting.SeamAll > 0 Then AddSeams(104, colUBack, True)
        If udtSetting.SeamAll > 0 Then AddSeams(105, colUSBack, True)
        If udtSetting.SeamAll > 0 Then AddSeams(107, colUCBack, True)
        '===== the Strap (add facing to strap layer)

        gdFacingLength = 20
        ' GeneralFacing receives its size through gdFacingLength and gdFacingWidth, set to 20 and
        ' 2 just before the call, and its name through gsPieceName.
        gdFacingWidth = 2
        gsPieceName = "Strap"
        GeneralFacing(True, False)

        ' Separate pieces
        dpP0.X = -5
        ' Each layer is given its own offset. With Width 12 and Height 9, layer 105 gets (15,
        ' 13.5), 104 gets (15, 0), 101 gets (0, 21), 102 gets (0, 12) and 107 gets (15, 21), while
        ' layer 129 gets (-5, 0).
        dpP0.Y = 0
        SeparatePieces(129, dpP0)

        ' Separate pieces
        dpP0.X = udtAccess.Width + 3
        dpP0.Y = udtAccess.Height * 1.5
        SeparatePieces(105, dpP0)

        ' Separate pieces
        dpP0.X = udtAccess.Width + 3
        dpP0.Y = 0
        SeparatePieces(104, dpP0)

        ' Separate pieces
        dpP0.X = 0
        dpP0.Y = (udtAccess.Height * 2) + 3
        SeparatePieces(101, dpP0)

        ' Separate pieces
        dpP0.X = 0
        dpP0.Y = udtAccess.Height + 3
        SeparatePieces(102, dpP0)

        ' Separate pieces
        dpP0.X = (udtAccess.Width) + 3
        dpP0.Y = (udtAccess.Height * 2) + 3
        SeparatePieces(107, dpP0)

    End Sub

    'This program makes the scallops clutch for bag
    Friend Sub ScallopedClutch()
        ' Draws half-width pieces against a fold at x 0: a front, a back with a scalloped flap, a
        ' flap facing, a tab and a base. Their sizes come from Width, Height and Depth.
        gActiveCAD.SetLayer(Type:=-1, LayerNum:=100)
        gActiveCAD.SetColor(Type:=-1, Color:=colUFront)

        'Draw the CF for fold over
        dpP0.X = 0
        ' The fold line is lengthened by SeamAll at both ends; with SeamAll 0.5 and Height 9 it
        ' runs from y 9.5 to y -0.5.
        dpP0.Y = udtAccess.Height + udtSetting.SeamAll
        dpP1.X = 0
        dpP1.Y = (0 - udtSetting.SeamAll)
        DrawCF(dpP0, dpP1)
        Locate(dpP0, dpP1, udtAccess.Height / 3, P10)
        FilledCircleMarking(P10)

        'Add text 
        dpP0.X = 0.25
        dpP0.Y = udtAccess.Height / 2
        DrawFoldlineText(dpP0)

        ' The side leans outward by 1 toward the top, from (Width/2, 0) to (Width/2 + 1, Height).
        ' A fold mark goes at the top end and a notch at the bottom end.
        dpP0.X = (udtAccess.Width / 2) + 1
        dpP0.Y = udtAccess.Height
        dpP1.X = 0
        dpP1.Y = udtAccess.Height
        AddLineBP(dpP0, dpP1)
        dpP0.X = (udtAccess.Width / 2) + 1
        dpP0.Y = udtAccess.Height
        dpP1.X = (udtAccess.Width / 2)
        dpP1.Y = 0
        AddLineBP(dpP0, dpP1)
        'Add Fold Mark
        SmallCircleMarking(dpP0)
        'Add Notch Mark
        SmallRectangleMarking(dpP1)

        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = (udtAccess.Width / 2)
        dpP1.Y = 0
        AddLineBP(dpP0, dpP1)

        'Place text in work 
        dpP0.X = udtAccess.Width / 4
        dpP0.Y = udtAccess.Height / 2
        gsPieceName = "Scalloped Clutch - Front"
        DrawStyleText(dpP0, 100)

        'Back of Bag
        gActiveCAD.SetLayer(Type:=-1, LayerNum:=104)
        gActiveCAD.SetColor(Type:=-1, Color:=colUBack)

        'Draw the CF for fold over
        dpP0.X = 0
        ' The back reaches Height/3 above Height to carry the flap, so with Height 9 its fold line
        ' runs up to 12 plus SeamAll.
        dpP0.Y = udtAccess.Height + udtAccess.Height / 3 + udtSetting.SeamAll
        dpP1.X = 0
        dpP1.Y = (0 - udtSetting.SeamAll)
        DrawCF(dpP0, dpP1)

        'Add text 
        dpP0.X = 0.25
        dpP0.Y = udtAccess.Height / 2
        DrawFoldlineText(dpP0)

        dpP0.X = (udtAccess.Width / 2) + 1
        dpP0.Y = udtAccess.Height
        dpP1.X = (udtAccess.Width / 2)
        dpP1.Y = 0
        ' Locate is given a negative distance, -(Height/3), from the top corner toward the bottom
        ' corner. P0, the point it returns, becomes the far end of the side line and the outer
        ' corner of the flap.
        Locate(dpP0, dpP1, -(udtAccess.Height / 3), P0)
        AddLineBP(dpP1, P0)

        'Add Fold Mark
        Locate(dpP1, dpP0, udtAccess.Height, P10)
        SmallCircleMarking(P10)

        'Add Notch Mark
        SmallRectangleMarking(dpP1)

        'draw the flap
        dpP0.X = 0
        dpP0.Y = udtAccess.Height + udtAccess.Height / 3
        ' LegLength takes two fifths of what LINELENGTH returns for the fold-top point and P0. If
        ' that is 10, LegLength is 4, P1 is located 2 from the fold top and P2 4 back from P0, and
        ' the two scallops fill the span between them.
        LegLength = LINELENGTH(dpP0, P0)
        LegLength = (LegLength * 2 / 5)
        Locate(dpP0, P0, LegLength / 2, P1)
        Locate(P0, dpP0, LegLength, P2)

        dpP0.X = 0
        dpP0.Y = udtAccess.Height + udtAccess.Height / 3
        AddLineBP(dpP0, P1)

        ' Each scallop's middle point sits 0.75 above the flap line at 1.5 times the start point's
        ' X; with P1.X 2 that is x 3.
        dpP1.X = P1.X + P1.X / 2
        dpP1.y = P1.Y + 1
        dpP1.Y = udtAccess.Height + udtAccess.Height / 3 + 0.75
        AddArcBP(P1, dpP1, P2)

        ' The second scallop runs from P2 to P0, with its middle point at 1.5 times P2.X.
        dpP1.X = P2.X + P2.X / 2
        dpP1.y = P2.Y + 1
        dpP1.Y = udtAccess.Height + udtAccess.Height / 3 + 0.75
        AddArcBP(P2, dpP1, P0)

        'BottomLine
        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = (udtAccess.Width / 2)
        dpP1.Y = 0
        AddLineBP(dpP0, dpP1)

        'Place text in work 
        dpP0.X = udtAccess.Width / 4
        dpP0.Y = udtAccess.Height / 2
        gsPieceName = "Scalloped Clutch - Back and Flap"
        DrawText(dpP0, 104)

        '=================================================================================================================================

        'Draw the flap
        gActiveCAD.SetLayer(Type:=-1, LayerNum:=105)
        ' Layer 105 repeats the flap outline for the facing but closes it along y = Height, so its
        ' fold line spans only from Height - SeamAll to the flap top plus SeamAll.
        gActiveCAD.SetColor(Type:=-1, Color:=colUSBack)

        'Draw the CF for fold over
        dpP0.X = 0
        dpP0.Y = udtAccess.Height + udtAccess.Height / 3 + udtSetting.SeamAll
        dpP1.X = 0
        dpP1.Y = udtAccess.Height - udtSetting.SeamAll
        DrawCF(dpP0, dpP1)

        'Add text 
        Locate(dpP0, dpP1, 1, dpP0)
        ' The Locate call just above overwrites dpP0 with its result, so the fold text is placed
        ' from a point at distance 1 from the top of the fold line toward its bottom.
        DrawFoldlineText(dpP0)

        dpP0.X = (udtAccess.Width / 2) + 1
        dpP0.Y = udtAccess.Height
        dpP1.X = (udtAccess.Width / 2)
        dpP1.Y = 0
        Locate(dpP0, dpP1, -(udtAccess.Height / 3), P0)

        dpP1.X = (udtAccess.Width / 2) + 1
        dpP1.Y = udtAccess.Height
        AddLineBP(dpP1, P0)
        'Add Fold Mark
        SmallCircleMarking(dpP1)

        'draw the flap
        dpP0.X = 0
        dpP0.Y = udtAccess.Height + udtAccess.Height / 3
        ' LegLength is recomputed here from the same points as in the back, and this value is the
        ' one the tab below reads.
        LegLength = LINELENGTH(dpP0, P0)
        LegLength = (LegLength * 2 / 5)
        Locate(dpP0, P0, LegLength / 2, P1)
        Locate(P0, dpP0, LegLength, P2)

        dpP0.X = 0
        dpP0.Y = udtAccess.Height + udtAccess.Height / 3
        AddLineBP(dpP0, P1)

        dpP1.X = P1.X + P1.X / 2
        dpP1.y = P1.Y + 1
        dpP1.Y = udtAccess.Height + udtAccess.Height / 3 + 0.75
        AddArcBP(P1, dpP1, P2)

        dpP1.X = P2.X + P2.X / 2
        dpP1.y = P2.Y + 1
        dpP1.Y = udtAccess.Height + udtAccess.Height / 3 + 0.75
        AddArcBP(P2, dpP1, P0)

        'TopLine
        dpP0.X = (udtAccess.Width / 2) + 1
        dpP0.Y = udtAccess.Height
        dpP1.X = 0
        dpP1.Y = udtAccess.Height
        AddLineBP(dpP0, dpP1)

        'Place text in work 
        dpP0.X = udtAccess.Width / 4
        dpP0.Y = udtAccess.Height + 2
        gsPieceName = "Scalloped Clutch - Flap Facing"
        DrawText(dpP0, 105)

        '==============================================================================================================================

        gActiveCAD.SetLayer(Type:=-1, LayerNum:=102)
        ' Layer 102 holds the tab: a straight edge LegLength long with an arc dipping 1 below its
        ' middle. With LegLength 4 it runs from 0 to 4 through (2, -1), with a half mark at x 2.
        gActiveCAD.SetColor(Type:=-1, Color:=colUSFront)
        'Draw the D
        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = LegLength
        dpP1.Y = 0
        AddLineBP(dpP0, dpP1)

        'Add Half Mark
        LocateMid(dpP0, dpP1, P10)
        FilledCircleMarking(P10)

        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = (LegLength / 2)
        dpP1.Y = -1
        dpP2.X = (LegLength)
        dpP2.Y = 0
        AddArcBP(dpP0, dpP1, dpP2)

        'Place text in work 
        dpP0.X = 1
        dpP0.Y = -(0.5)
        gsPieceName = "Scalloped Clutch - Tab"
        DrawText(dpP0, 102)

        'Bag Base
        gActiveCAD.SetLayer(Type:=-1, LayerNum:=107)
        ' Layer 107, the base, is half an oval against the fold at x 0. Two arcs meet at (Width/2,
        ' Depth/2), each starting at the fold and passing through a point 0.25 out at the same
        ' height, and a notch marks the meeting point.
        gActiveCAD.SetColor(Type:=-1, Color:=colUCBack)

        'Draw the CF for fold over
        dpP0.X = 0
        dpP0.Y = udtAccess.Depth + udtSetting.SeamAll
        dpP1.X = 0
        dpP1.Y = (0 - udtSetting.SeamAll)
        DrawCF(dpP0, dpP1)

        'Add text 
        dpP0.X = 0.25
        dpP0.Y = udtAccess.Depth / 2
        DrawFoldlineText(dpP0)

        'Draw the Circle
        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = 0.25
        dpP1.Y = 0
        dpP2.X = udtAccess.Width / 2
        dpP2.Y = udtAccess.Depth / 2
        AddArcBP(dpP0, dpP1, dpP2)
        SmallRectangleMarking(dpP2)

        dpP0.X = 0
        dpP0.Y = udtAccess.Depth
        dpP1.X = 0.25
        dpP1.Y = udtAccess.Depth
        dpP2.X = udtAccess.Width / 2
        dpP2.Y = udtAccess.Depth / 2
        AddArcBP(dpP0, dpP1, dpP2)

        'Place text in work 
        dpP0.X = 1
        dpP0.Y = udtAccess.Depth - 0.5
        gsPieceName = "Scalloped Clutch - Bag Base"
        DrawText(dpP0, 107)

        '===== add seams
        ' just add the seam if requested by the user
        If udtSetting.SeamAll > 0 Then AddSeams(100, colUFront, True)
        If udtSetting.SeamAll > 0 Then AddSeams(104, colUBack, True)
        If udtSetting.SeamAll > 0 Then AddSeams(107, colUCBack, True)
        If udtSetting.SeamAll > 0 Then AddSeams(102, colUSFront, True)
        If udtSetting.SeamAll > 0 Then AddSeams(105, colUSBack, True)

        ' separate pieces
        dpP0.X = udtAccess.Width * 2
        ' With Width 12 and Depth 4, layer 105 is given offset (24, 0), layer 102 (24, 12), layer
        ' 104 (12, 0) and layer 107 (24, 0), the same offset as layer 105.
        dpP0.Y = 0
        SeparatePieces(105, dpP0)

        ' separate pieces
        dpP0.X = udtAccess.Width * 2
        dpP0.Y = udtAccess.Depth * 3
        SeparatePieces(102, dpP0)

        ' separate pieces
        dpP0.X = (udtAccess.Width)
        dpP0.Y = 0
        SeparatePieces(104, dpP0)

        dpP0.X = (udtAccess.Width * 2)
        dpP0.Y = 0
        SeparatePieces(107, dpP0)

    End Sub

    'This Program draws Clam Shell Purse
    Friend Sub ClamShellPurse()
        '===========================================================================
        gActiveCAD.SetLayer(Type:=-1, LayerNum:=100)
        ' A single piece is drawn on layer 100 and seamed; this routine makes no SeparatePieces
        ' call.
        gActiveCAD.SetColor(Type:=-1, Color:=colUFront)

        ' The top arc runs from (0, 0.9·Height) up to (Width/2, Height) and back down; with Width
        ' 10 and Height 8 that is (0, 7.2), (5, 8), (10, 7.2).
        dpP0.X = 0
        dpP0.Y = udtAccess.Height * 0.9
        dpP1.X = udtAccess.Width / 2 : dpP1.Y = udtAccess.Height
        dpP2.X = udtAccess.Width : dpP2.Y = udtAccess.Height * 0.9
        AddArcBP(dpP0, dpP1, dpP2)
        '== Add markings
        SmallCircleMarking(dpP0) : SmallCircleMarking(dpP2)

        ' left side line
        dpP0.X = 0 : dpP0.Y = udtAccess.Height * 0.9
        ' Each side drops 1 outward to mid-height, then curves through a point 0.2·Width out and
        ' 0.25 up to a bottom corner 0.125·Width beyond the edge. With Width 10 the left side runs
        ' from (-1, 4) through (-2, 0.25) to (-1.25, 0).
        dpP1.X = -1 : dpP1.Y = udtAccess.Height * 0.5
        AddLineBP(dpP0, dpP1)
        dpP0.X = -1 : dpP0.Y = udtAccess.Height * 0.5
        dpP1.X = -(udtAccess.Width * 0.2) : dpP1.Y = 0.25
        dpP2.X = -(udtAccess.Width * 0.125) : dpP2.Y = 0
        AddArcBP(dpP0, dpP1, dpP2)

        ' right side line
        dpP0.X = udtAccess.Width : dpP0.Y = udtAccess.Height * 0.9
        dpP1.X = udtAccess.Width + 1 : dpP1.Y = udtAccess.Height * 0.5
        AddLineBP(dpP0, dpP1)
        dpP0.X = udtAccess.Width + 1 : dpP0.Y = udtAccess.Height * 0.5
        dpP1.X = udtAccess.Width + (udtAccess.Width * 0.2)
        dpP1.Y = 0.25
        dpP2.X = udtAccess.Width + (udtAccess.Width * 0.125)
        dpP2.Y = 0
        AddArcBP(dpP0, dpP1, dpP2)

        ' bottomline
        dpP0.X = -(udtAccess.Width * 0.125) : dpP0.Y = 0
        ' The bottom arc spans the two flared corners and sags 0.25 below the baseline at Width/2.
        dpP1.X = (udtAccess.Width / 2) : dpP1.Y = -(0.25)
        dpP2.X = udtAccess.Width + (udtAccess.Width * 0.125) : dpP2.Y = 0
        AddArcBP(dpP0, dpP1, dpP2)

        ' Draw the darts on the left side
        ' draw and add markings to the left darts
        P0.X = dpP0.X : P0.Y = dpP0.Y
        ' P0 is the bottom-left corner and P1 the point LocatePtArc returns for distance
        ' 0.125·Width along the bottom arc, with P2 their midpoint. LinePt turns from P2 by
        ' -gdRAngle to set P3, then Locate overwrites P3 with its result for distance 1 from P2
        ' toward the first P3. The dart depth therefore comes from that 1, not from 0.125·Width.
        LocatePtArc(dpP0, dpP1, dpP2, udtAccess.Width * 0.125, P1)
        LocateMid(P0, P1, P2)
        LinePt(P2, P0, udtAccess.Width * 0.125, -gdRAngle, P3)
        Locate(P2, P3, 1, P3)
        DrawDartLeg(P0, P3)
        DrawDartLeg(P1, P3)

        ' draw and add markings to the right darts
        P4.X = dpP2.X : P4.Y = dpP2.Y
        ' The right dart repeats the left one from the bottom-right corner, walking the arc in
        ' reverse and turning by +gdRAngle so it mirrors the left.
        LocatePtArc(dpP2, dpP1, dpP0, udtAccess.Width * 0.125, P5)
        LocateMid(P4, P5, P6)
        LinePt(P6, P4, udtAccess.Width * 0.125, gdRAngle, P7)
        Locate(P6, P7, 1, P7)
        DrawDartLeg(P4, P7)
        DrawDartLeg(P5, P7)

        ' draw the grainlines
        dpP0.X = udtAccess.Width / 2
        dpP0.Y = 1
        dpP1.X = udtAccess.Width / 2
        dpP1.Y = udtAccess.Height - 1
        DrawGrainline(dpP0, dpP1)

        'Place text in work 
        dpP0.X = udtAccess.Width / 4
        dpP0.Y = udtAccess.Height / 2
        gsPieceName = "Clam Shell Purse"
        DrawStyleText(dpP0, 100)

        ' ###### add seam on all
        If udtSetting.SeamAll > 0 Then AddSeams(100, colUFront, True)

    End Sub

    'This program will generate gathered clutch with sides,
    'bottom and top band
    Friend Sub GatheredClutch()

        ' The body on layer 100 is a trapezoid with a bottom from 0 to Width and a top widened by
        ' 2 on each side, from -2 to Width + 2, bowed 0.5 up at the middle. Notches go at the
        ' middle of each side, and marks go at the bottom centre and at the top corners and
        ' centre.
        gActiveCAD.SetLayer(Type:=-1, LayerNum:=100)
        gActiveCAD.SetColor(Type:=-1, Color:=colUFront)
        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = -2
        dpP1.Y = udtAccess.Height
        AddLineBP(dpP0, dpP1)
        LocateMid(dpP0, dpP1, P10)
        LeftNotch(P10)

        dpP0.X = -2
        dpP0.Y = udtAccess.Height
        dpP1.X = (udtAccess.Width + 2) / 2
        dpP1.Y = udtAccess.Height + 0.5
        dpP2.X = udtAccess.Width + 2
        dpP2.Y = udtAccess.Height
        AddArcBP(dpP0, dpP1, dpP2)
        SmallCircleMarking(dpP0)
        SmallCircleMarking(dpP2)
        LocateMidArc(dpP0, dpP1, dpP2, P10)
        CircleMarking(P10)

        dpP0.X = udtAccess.Width
        dpP0.Y = 0
        dpP1.X = 0
        dpP1.Y = 0
        AddLineBP(dpP0, dpP1)
        LocateMid(dpP0, dpP1, P10)
        FilledRectangleMarking(P10)

        dpP0.X = udtAccess.Width + 2
        dpP0.Y = udtAccess.Height
        dpP1.X = udtAccess.Width
        dpP1.Y = 0
        AddLineBP(dpP0, dpP1)
        LocateMid(dpP0, dpP1, P10)
        RightNotch(P10)

        ' add grainline
        dpP0.X = udtAccess.Width - 1
        dpP0.Y = udtAccess.Height / 2
        dpP1.X = 1
        dpP1.Y = udtAccess.Height / 2
        DrawGrainline(dpP0, dpP1)

        'Place text in work 
        dpP0.X = udtAccess.Width / 2
        dpP0.Y = (udtAccess.Height / 2) - 1
        gsPieceName = "Gathered Clutch - Body"
        DrawStyleText(dpP0, 100)

        'Bottom of clutch
        gActiveCAD.SetLayer(Type:=-1, LayerNum:=101)
        ' Layer 101, the bottom, is a Width by Depth rectangle with a mark at the midpoint of each
        ' edge, open rectangles on the short edges and filled ones on the long edges.
        gActiveCAD.SetColor(Type:=-1, Color:=colUCFront)
        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = 0
        dpP1.Y = udtAccess.Depth
        AddLineBP(dpP0, dpP1)
        ' gActiveCAD.Last fills glEHandle0 with the handle of the line just drawn, so
        ' SetDoNotCopyXData tags only the left edge at x 0.
        bReturnVal = gActiveCAD.Last(Handle:=glEHandle0)
        SetDoNotCopyXData(glEHandle0)
        LocateMid(dpP0, dpP1, P10)
        RectangleMarking(P10)

        dpP0.X = 0
        dpP0.Y = udtAccess.Depth
        dpP1.X = udtAccess.Width
        dpP1.Y = udtAccess.Depth
        AddLineBP(dpP0, dpP1)
        LocateMid(dpP0, dpP1, P10)
        FilledRectangleMarking(P10)

        dpP0.X = udtAccess.Width
        dpP0.Y = udtAccess.Depth
        dpP1.X = udtAccess.Width
        dpP1.Y = 0
        AddLineBP(dpP0, dpP1)
        LocateMid(dpP0, dpP1, P10)
        RectangleMarking(P10)

        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = udtAccess.Width
        dpP1.Y = 0
        AddLineBP(dpP0, dpP1)
        LocateMid(dpP0, dpP1, P10)
        FilledRectangleMarking(P10)

        ' draw grainline
        dpP0.X = 1
        dpP0.Y = udtAccess.Depth / 2
        dpP1.X = udtAccess.Width - 1
        dpP1.Y = udtAccess.Depth / 2
        DrawGrainline(dpP0, dpP1)

        'Place text in work 
        dpP0.X = udtAccess.Width / 3
        dpP0.Y = udtAccess.Depth / 4
        gsPieceName = "Gathered Clutch - Bottom"
        DrawText(dpP0, 101)

        gActiveCAD.SetLayer(Type:=-1, LayerNum:=104)
        ' Layer 104, the top band, is 0.75·Width long and 1.5 tall; with Width 12 it spans 0 to 9.
        gActiveCAD.SetColor(Type:=-1, Color:=colUBack)

        'Top band for bag
        dpP0.X = 0
        dpP0.Y = 0

        dpP1.X = 0
        dpP1.Y = 1.5
        AddLineBP(dpP0, dpP1)
        ' The band's left end line is tagged with a copy count of 3, through SetNumCopiesXData on
        ' the handle Last returns.
        bReturnVal = gActiveCAD.Last(Handle:=glEHandle0)
        SetNumCopiesXData(glEHandle0, 3)

        dpP0.X = 0
        dpP0.Y = 1.5
        dpP1.X = udtAccess.Width * 0.75
        dpP1.Y = 1.5
        AddLineBP(dpP0, dpP1)

        dpP0.X = udtAccess.Width * 0.75
        dpP0.Y = 1.5
        dpP1.X = udtAccess.Width * 0.75
        dpP1.Y = 0
        AddLineBP(dpP0, dpP1)

        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = udtAccess.Width * 0.75
        dpP1.Y = 0
        AddLineBP(dpP0, dpP1)

        ' dpP0 and dpP1 still hold the bottom edge here, so the marks go at both of its ends and
        ' at its middle.
        SmallCircleMarking(dpP0)
        SmallCircleMarking(dpP1)
        LocateMid(dpP0, dpP1, P10)
        CircleMarking(P10)

        ' grainline
        dpP0.X = 1
        dpP0.Y = 0.75
        dpP1.X = udtAccess.Width * 0.75 - 1
        dpP1.Y = 0.75
        DrawGrainline(dpP0, dpP1)

        'Place text in work 
        dpP0.X = (udtAccess.Width) / 3
        dpP0.Y = 0.25
        gsPieceName = "Gathered Clutch - Top Band"
        DrawText(dpP0, 104)

        ' Layer 105, the side, is a trapezoid Depth wide at the bottom with a top running from
        ' 0.33·Depth to 0.67·Depth. With Depth 4 the top spans 1.32 to 2.68, and notches mark the
        ' midpoints of the slanted sides.
        gActiveCAD.SetLayer(Type:=-1, LayerNum:=105)
        gActiveCAD.SetColor(Type:=-1, Color:=colUSBack)

        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = udtAccess.Depth * 0.33
        dpP1.Y = udtAccess.Height
        AddLineBP(dpP0, dpP1)
        LocateMid(dpP0, dpP1, P10)
        LeftNotch(P10)

        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = udtAccess.Depth
        dpP1.Y = 0
        AddLineBP(dpP0, dpP1)
        LocateMid(dpP0, dpP1, P10)
        RectangleMarking(P10)

        dpP0.X = udtAccess.Depth * 0.67
        dpP0.Y = udtAccess.Height
        dpP1.X = udtAccess.Depth
        dpP1.Y = 0
        AddLineBP(dpP0, dpP1)
        LocateMid(dpP0, dpP1, P10)
        RightNotch(P10)

        dpP0.X = udtAccess.Depth * 0.33
        dpP0.Y = udtAccess.Height
        dpP1.X = udtAccess.Depth * 0.67
        dpP1.Y = udtAccess.Height
        AddLineBP(dpP0, dpP1)

        'Add Half Mark
        SmallCircleMarking(dpP0)
        SmallCircleMarking(dpP1)
        'Draw Grainline
        dpP0.X = udtAccess.Depth * 0.5
        dpP0.Y = 0.5
        dpP1.X = udtAccess.Depth * 0.5
        dpP1.Y = udtAccess.Height - 0.5
        DrawGrainline(dpP0, dpP1)

        'Place text in work 
        dpP0.X = 0.5
        dpP0.Y = 1
        gsPieceName = "Gathered Clutch - Side"
        DrawText(dpP0, 105)

        'add seams
        If udtSetting.SeamAll > 0 Then AddSeams(100, colUFront, False)
        If udtSetting.SeamAll > 0 Then AddSeams(105, colUSBack, False)
        If udtSetting.SeamAll > 0 Then AddSeams(104, colUBack, False)
        If udtSetting.SeamAll > 0 Then AddSeams(101, colUCFront, False)

        'Separate Pieces
        dpP0.X = 0
        ' With Depth 4 and Width 12, layer 101 is given offset (0, -6), layer 104 (0, -10) and
        ' layer 105 (15, 0).
        dpP0.Y = -(udtAccess.Depth + 2)
        SeparatePieces(101, dpP0)

        'Separate Pieces
        dpP0.X = 0
        dpP0.Y = -(6 + udtAccess.Depth)
        SeparatePieces(104, dpP0)

        'Separate Pieces
        dpP0.X = udtAccess.Width + 3
        dpP0.Y = 0
        SeparatePieces(105, dpP0)
    End Sub

    'This program makes barrel purse
    Friend Sub BarrelPurse()
        '==============================
        Dim nCircum As Double

        ' nCircum is Circum divided by pi, the diameter of a circle with that circumference; a
        ' Circum of 31.4 gives about 10.
        nCircum = (udtAccess.Circum / (gdPI * 2)) * 2
        gActiveCAD.SetLayer(Type:=-1, LayerNum:=100)
        gActiveCAD.SetColor(Type:=-1, Color:=colUFront)

        ' The first arc is built but not drawn, from (0, Height/2) through (nCircum/2, Height/2 -
        ' nCircum/4) to (1.5·nCircum, Height/2). With nCircum 10 and Height 12 that is (0, 6), (5,
        ' 3.5), (15, 6).
        dpP0.X = 0
        dpP0.Y = udtAccess.Height * 0.5
        dpP1.X = nCircum / 2
        dpP1.Y = (udtAccess.Height * 0.5) - (nCircum / 4)
        dpP2.X = nCircum + (nCircum / 2)
        dpP2.Y = udtAccess.Height * 0.5

        ' LocatePtArc gives P0 and P1 at 0.33·nCircum from each end of that arc (3.3 for nCircum
        ' 10). Only the arc between them, through the same middle point, is drawn as the top edge.
        LocatePtArc(dpP0, dpP1, dpP2, nCircum * 0.33, P0)
        LocatePtArc(dpP2, dpP1, dpP0, nCircum * 0.33, P1)
        AddArcBP(P0, dpP1, P1)
        ' The handle of the top arc just drawn is tagged with a copy count of 3.
        bReturnVal = gActiveCAD.Last(Handle:=glEHandle0)
        SetNumCopiesXData(glEHandle0, 3)

        ' The bottom arc has the same shape moved down to y 0, and a circle mark goes at its
        ' midpoint.
        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = nCircum / 2
        dpP1.Y = -(nCircum / 4)
        dpP2.X = nCircum + (nCircum / 2)
        dpP2.Y = 0
        AddArcBP(dpP0, dpP1, dpP2)
        LocateMidArc(dpP0, dpP1, dpP2, P10)
        CircleMarking(P10)

        ' bottom half side
        dpP0.X = 0
        dpP0.Y = 0
        AddLineBP(dpP0, P0)
        ' Circle marks go 0.5 and 1 from the top end of each side. P2 to P5 keep these points
        ' because they become the ends of the ruffle lines below.
        Locate(P0, dpP0, 0.5, P2)
        SmallCircleMarking(P2)
        Locate(P0, dpP0, 1, P3)
        SmallCircleMarking(P3)
        LocateMid(dpP0, P0, P10)
        LeftNotch(P10)

        ' top half side
        dpP0.X = nCircum + (nCircum / 2)
        dpP0.Y = 0
        AddLineBP(dpP0, P1)
        Locate(P1, dpP0, 0.5, P4)
        SmallCircleMarking(P4)
        Locate(P1, dpP0, 1, P5)
        SmallCircleMarking(P5)
        LocateMid(dpP0, P1, P10)
        RightNotch(P10)

        ' draw ruffle side line
        dpP0.X = nCircum / 2 : dpP0.Y = (udtAccess.Height * 0.5) - (nCircum / 4) - 0.5
        ' The two marking arcs span the piece between the side marks. Their middle points are 0.5
        ' and 1 below the top arc's middle point, matching the offsets of the side marks.
        DrawArcMarkings(P2, dpP0, P4)
        dpP0.X = nCircum / 2 : dpP0.Y = (udtAccess.Height * 0.5) - (nCircum / 4) - 1
        DrawArcMarkings(P3, dpP0, P5)

        ' draw a grainline 
        dpP0.X = nCircum / 2
        ' The grainline runs from y 0 up to Height/2 - nCircum/3, which lies below the top arc's
        ' middle point at Height/2 - nCircum/4.
        dpP0.Y = (udtAccess.Height * 0.5) - (nCircum / 3)
        dpP1.X = nCircum / 2
        dpP1.Y = 0
        DrawGrainline(dpP0, dpP1)

        ' display the style name 
        dpP0.X = (nCircum / 2) + 0.25
        dpP0.Y = udtAccess.Height / 4
        gsPieceName = "Barrel Purse"
        DrawStyleText(dpP0, 100)

        '  ~=~=~=~=~=~=~=~=~=~=~=~=~=~=~=~=~=~=~= RUFFLE BACK
        gActiveCAD.SetLayer(Type:=-1, LayerNum:=104)
        ' Layer 104, the ruffle, is a straight band Circum long and 1.5 tall, with centre marks on
        ' both long edges.
        gActiveCAD.SetColor(Type:=-1, Color:=colUBack)

        dpP0.X = 0 : dpP0.Y = 0
        dpP1.X = 0 : dpP1.Y = 1.5
        AddLineBP(dpP0, dpP1)

        dpP0.X = 0 : dpP0.Y = 1.5
        dpP1.X = udtAccess.Circum : dpP1.Y = 1.5
        AddLineBP(dpP0, dpP1)
        LocateMid(dpP0, dpP1, P10)
        CircleMarking(P10)

        dpP0.X = udtAccess.Circum : dpP0.Y = 1.5
        dpP1.X = udtAccess.Circum : dpP1.Y = 0
        AddLineBP(dpP0, dpP1)

        dpP0.X = 0 : dpP0.Y = 0
        dpP1.X = udtAccess.Circum : dpP1.Y = 0
        AddLineBP(dpP0, dpP1)
        LocateMid(dpP0, dpP1, P10)
        CircleMarking(P10)

        ' draw a grainline 
        dpP0.X = 2 : dpP0.Y = 1
        dpP1.X = udtAccess.Circum - 2 : dpP1.Y = 1
        DrawGrainline(dpP0, dpP1)

        ' display the style name 
        dpP0.X = 2 : dpP0.Y = 0.25
        gsPieceName = "Barrel Reticule - Ruffle"
        DrawText(dpP0, 104)

        ' add seams
        If udtSetting.SeamAll > 0 Then AddSeams(100, colUFront, True)
        If udtSetting.SeamAll > 0 Then AddSeams(104, colUBack, True)

        ' separate pieces
        dpP0.X = 0
        ' The ruffle layer is given offset (0, -6), below the body.
        dpP0.Y = -6
        SeparatePieces(104, dpP0)

    End Sub

    'This Program draws Muff Reticule
    Friend Sub MuffReticule()
        ' Layer 100, the muff body, uses the same tapered outline as the tiered bag, with sides
        ' running from (0, 0) and (Width, 0) to points 1.5 inside the top corners.
        gActiveCAD.SetLayer(Type:=-1, LayerNum:=100)
        gActiveCAD.SetColor(Type:=-1, Color:=colUFront)

        dpP0.X = 1.5
        dpP0.Y = udtAccess.Height
        dpP1.X = 0
        dpP1.Y = 0
        AddLineBP(dpP0, dpP1)

        ' Two Locate calls, one from each end of the side, place circle marks at distance one
        ' eighth of Height; with Height 8 that distance is 1.
        Locate(dpP0, dpP1, udtAccess.Height * 0.125, P2)
        Locate(dpP1, dpP0, udtAccess.Height * 0.125, P3)
        SmallCircleMarking(P2)
        SmallCircleMarking(P3)

        dpP0.X = udtAccess.Width - 1.5
        dpP0.Y = udtAccess.Height
        dpP1.X = 1.5
        dpP1.Y = udtAccess.Height
        AddLineBP(dpP0, dpP1)
        RectangleMarking(dpP0)
        RectangleMarking(dpP1)

        dpP0.X = udtAccess.Width
        dpP0.Y = 0
        dpP1.X = udtAccess.Width - 1.5
        dpP1.Y = udtAccess.Height
        AddLineBP(dpP0, dpP1)

        Locate(dpP0, dpP1, udtAccess.Height * 0.125, P2)
        Locate(dpP1, dpP0, udtAccess.Height * 0.125, P3)
        SmallCircleMarking(P2)
        SmallCircleMarking(P3)

        ' add knit cuff
        dpP0.X = 0 : dpP0.Y = 0
        ' The cuff edge is a single arc from (0, 0) to (Width, 0) that dips 2 below the baseline
        ' at the middle.
        dpP1.X = udtAccess.Width / 2 : dpP1.Y = -2
        dpP2.X = udtAccess.Width : dpP2.Y = 0
        AddArcBP(dpP0, dpP1, dpP2)
        '== grainline
        dpP0.X = udtAccess.Width / 3 : dpP0.Y = udtAccess.Height - 1
        ' This grainline is carried to y -1, below the baseline and into the cuff area.
        dpP1.X = udtAccess.Width / 3 : dpP1.Y = -1
        DrawGrainline(dpP0, dpP1)

        'Place text in work 
        dpP0.X = udtAccess.Width / 2
        dpP0.Y = udtAccess.Height / 2
        gsPieceName = "Muff Reticule"
        DrawStyleText(dpP0, 100)

        '====================================
        gActiveCAD.SetLayer(Type:=-1, LayerNum:=102)
        ' Layer 102 keeps the top third. P0 and P1 come from Locate at 0.33·Height from each top
        ' corner toward its bottom corner, and the cuff arc between them dips 2 below P0's height.
        gActiveCAD.SetColor(Type:=-1, Color:=colUSFront)
        dpP0.X = 1.5
        dpP0.Y = udtAccess.Height
        dpP1.X = 0
        dpP1.Y = 0
        Locate(dpP0, dpP1, udtAccess.Height * 0.33, P0)
        AddLineBP(dpP0, P0)

        dpP0.X = udtAccess.Width - 1.5
        dpP0.Y = udtAccess.Height
        dpP1.X = 1.5
        dpP1.Y = udtAccess.Height
        AddLineBP(dpP0, dpP1)
        RectangleMarking(dpP0)
        RectangleMarking(dpP1)

        ' right side line
        dpP0.X = udtAccess.Width
        dpP0.Y = 0
        dpP1.X = udtAccess.Width - 1.5
        dpP1.Y = udtAccess.Height
        Locate(dpP1, dpP0, udtAccess.Height * 0.33, P1)
        AddLineBP(P1, dpP1)

        ' knit cuff
        dpP1.X = udtAccess.Width / 2 : dpP1.Y = P0.Y - 2
        AddArcBP(P0, dpP1, P1)

        ' add grain line
        dpP0.X = udtAccess.Width / 3 : dpP0.Y = udtAccess.Height - 0.5
        ' The grainline stops 1 below P0.Y, half as deep as the cuff arc's middle point 2 below.
        dpP1.X = udtAccess.Width / 3 : dpP1.Y = P0.Y - 1
        DrawGrainline(dpP0, dpP1)

        'Place text in work 
        dpP0.X = udtAccess.Width / 2
        dpP0.Y = udtAccess.Height - 2
        gsPieceName = "Muff Reticule"
        DrawText(dpP0, 102)

        '===
        gActiveCAD.SetLayer(Type:=-1, LayerNum:=101)
        gActiveCAD.SetColor(Type:=-1, Color:=colUCFront)
        ' Layer 101, the pocket, keeps the lower part. P2 lies 0.25·Height down the left side from
        ' its top end, P3 is the matching point on the right, and the straight P2-P3 line forms
        ' the pocket's top edge.
        dpP0.X = 1.5
        dpP0.Y = udtAccess.Height
        dpP1.X = 0
        dpP1.Y = 0

        Locate(dpP0, dpP1, udtAccess.Height * 0.25, P2)
        Locate(dpP1, dpP0, udtAccess.Height * 0.125, P3)
        SmallCircleMarking(P3)
        AddLineBP(P2, dpP1)
        ' The pocket's left side line is tagged through SetDoNotCopyXData on the handle Last
        ' returns.
        bReturnVal = gActiveCAD.Last(Handle:=glEHandle0)
        SetDoNotCopyXData(glEHandle0)

        dpP0.X = udtAccess.Width
        dpP0.Y = 0
        dpP1.X = udtAccess.Width - 1.5
        dpP1.Y = udtAccess.Height

        Locate(dpP0, dpP1, udtAccess.Height * 0.125, P4)
        ' P3 is reused: after it set the left side's circle mark, it now holds the right side's
        ' top point used for the top edge.
        Locate(dpP1, dpP0, udtAccess.Height * 0.25, P3)
        SmallCircleMarking(P4)
        AddLineBP(dpP0, P3)
        AddLineBP(P2, P3)

        ' knit cuff
        dpP0.X = 0 : dpP0.Y = 0
        dpP1.X = udtAccess.Width / 2 : dpP1.Y = -2
        dpP2.X = udtAccess.Width : dpP2.Y = 0
        AddArcBP(dpP0, dpP1, dpP2)

        ' grain line
        dpP0.X = udtAccess.Width / 3 : dpP0.Y = P2.Y - 1
        dpP1.X = udtAccess.Width / 3 : dpP1.Y = -1
        DrawGrainline(dpP0, dpP1)

        'Place text in work 
        dpP0.X = udtAccess.Width / 2
        dpP0.Y = udtAccess.Height / 2
        gsPieceName = "Muff Reticule - Pocket"
        DrawText(dpP0, 101)

        ' ===== add seams
        If udtSetting.SeamAll > 0 Then AddSeams(100, colUFront, True)
        If udtSetting.SeamAll > 0 Then AddSeams(101, colUCFront, True)
        If udtSetting.SeamAll > 0 Then AddSeams(102, colUSFront, True)

        ' separate pieces
        dpP0.X = 0
        ' With Width 12 and Height 8, layer 102 is given offset (0, 11) and layer 101 (15, 0).
        dpP0.Y = udtAccess.Height + 3
        SeparatePieces(102, dpP0)

        ' separate pieces
        dpP0.X = udtAccess.Width + 3
        dpP0.Y = 0
        SeparatePieces(101, dpP0)

    End Sub
End Module
