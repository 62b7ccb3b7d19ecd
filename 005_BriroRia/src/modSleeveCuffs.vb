' Draws each sleeve cuff and sleeve placket pattern piece into the active CAD drawing, with one
' Friend Sub per style. Most subs follow the same sequence. They select layer 124 with colCuff for
' cuffs, or layer 125 with colPlacket for plackets, and derive sizes from udtSetting and
' udtStyleText. They then draw the cut outline with AddLineBP, AddArcBP or AddCircleBP, and fold
' or placement lines with DrawMarkings. Finally they set gsPieceName before labelling, add seams
' when SeamAll is above zero, and hand the layer and an offset point to SeparatePieces. The module
' fields are scratch state shared by every sub, and each sub assigns the ones it reads before
' reading them; gdFinWrist is a global that StandOutCuff and PetalCuff fill in when it is zero.
Option Strict Off
Option Explicit On
Module modSleeveCuffs
    ''' <summary>
    ''' Scratch points reused for every line, arc and marking. Each drawing call reads them when it
    ''' is made, so both X and Y must be set before each call.
    ''' </summary>
    Private dpP0, dpP1, dpP2 As modStructures.Point2d
    ''' <summary>
    ''' Working sizes shared by the cuff subs. FExtension is the length added on the button side: 1
    ''' for a "Tailored" placket, otherwise half the button width plus 0.75. Several subs declare
    ''' local CuffWidth or CuffLength that hide these fields.
    ''' </summary>
    Dim CuffLength, CuffWidth, FExtension As Double
    ''' <summary>
    ''' Result of gActiveCAD.Last, tested so that the copy-count tag is written only when a handle
    ''' was returned.
    ''' </summary>
    Private bReturnVal As Boolean
    '****************************************************************************************
    '  Shirt Cuff Layout
    '****************************************************************************************
    Friend Sub ShirtCuff()

        ' Layer 124 and colCuff are set before any drawing, so every entity below lands on the
        ' layer that AddSeams and SeparatePieces are later given.
        gActiveCAD.SetLayer(-1, 124)
        gActiveCAD.SetColor(-1, colCuff)

        ' With a "Tailored" placket the extension is a flat 1 and no button marking is drawn.
        ' Otherwise, for ButtonWidth 1 and SleeveCuffLength 9, FExtension = 0.5 + 0.75 = 1.25 and
        ' CuffLength = 10.25. The marking is then a vertical line at x = 9, where the finished
        ' length ends and the extension begins.
        Select Case udtStyleText.SleevePlacket
            Case "Tailored"
                FExtension = 1
                CuffWidth = udtSetting.SleeveCuffWidth
                CuffLength = udtSetting.SleeveCuffLength + FExtension

            Case Else
                FExtension = udtSetting.ButtonWidth / 2 + 0.75
                CuffWidth = udtSetting.SleeveCuffWidth
                CuffLength = udtSetting.SleeveCuffLength + FExtension
                dpP0.X = CuffLength - FExtension : dpP0.Y = 0
                dpP1.X = CuffLength - FExtension : dpP1.Y = CuffWidth
                DrawMarkings(dpP0, dpP1)
        End Select

        'Draw Exterior Profile

        dpP0.X = 0 : dpP0.Y = CuffWidth
        ' Both side edges stop 0.75 above the bottom, and the bottom edge stops 0.75 in from each
        ' end, leaving room for the two rounded corners drawn below.
        dpP1.X = 0 : dpP1.Y = 0.75
        AddLineBP(dpP0, dpP1)
        ' gActiveCAD.Last is asked for the entity just added, the left edge. Only when it returns
        ' True does SetNumCopiesXData give glEHandle0 the value 3.
        bReturnVal = gActiveCAD.Last(glEHandle0)
        If bReturnVal = True Then SetNumCopiesXData(glEHandle0, 3)
        dpP0.X = CuffLength : dpP0.Y = CuffWidth
        dpP1.X = 0 : dpP1.Y = CuffWidth
        AddLineBP(dpP0, dpP1)

        dpP0.X = CuffLength : dpP0.Y = 0.75
        dpP1.X = CuffLength : dpP1.Y = CuffWidth
        AddLineBP(dpP0, dpP1)

        dpP0.X = 0.75 : dpP0.Y = 0
        dpP1.X = CuffLength - 0.75 : dpP1.Y = 0
        AddLineBP(dpP0, dpP1)

        dpP0.X = 0 : dpP0.Y = 0.75
        dpP1.X = 0 : dpP1.Y = 0.625
        dpP2.X = 0.75 : dpP2.Y = 0
        ' Each rounded corner is a three-point arc from the end of a side edge, through a point
        ' 0.125 lower on that side, to the end of the bottom edge. The right arc lists its points
        ' in reverse order.
        AddArcBP(dpP0, dpP1, dpP2)

        dpP0.X = CuffLength : dpP0.Y = 0.75
        dpP1.X = CuffLength : dpP1.Y = 0.625
        dpP2.X = CuffLength - 0.75 : dpP2.Y = 0
        AddArcBP(dpP2, dpP1, dpP0)


        'Add Text
        dpP0.X = 2 : dpP0.Y = CuffWidth - 1
        gsPieceName = "Shirt Cuff"
        ' DrawText is not passed the name; the label text comes from gsPieceName, so that is
        ' assigned first. The label sits 2 in from the left and 1 below the top edge.
        DrawText(dpP0, 124)
        'Add Seams

        If udtSetting.SeamAll > 0 Then AddSeams(124, colCuff)

        'Separate Pieces
        dpP0.X = CuffLength * 2.5
        dpP0.Y = 0
        ' SeparatePieces gets layer 124 and an x offset of 2.5 times the cut length, which is
        ' 25.625 for the 10.25 example.
        SeparatePieces(124, dpP0)

    End Sub
    '****************************************************************************************
    '  Angled Cuff Layout
    '****************************************************************************************
    Friend Sub AngledCuff()

        gActiveCAD.SetLayer(-1, 124)
        gActiveCAD.SetColor(-1, colCuff)

        ' Same extension rules as ShirtCuff, with the non-tailored marking again at CuffLength -
        ' FExtension.
        Select Case udtStyleText.SleevePlacket
            Case "Tailored"
                FExtension = 1
                CuffWidth = udtSetting.SleeveCuffWidth
                CuffLength = udtSetting.SleeveCuffLength + FExtension

            Case Else
                FExtension = udtSetting.ButtonWidth / 2 + 0.75
                CuffWidth = udtSetting.SleeveCuffWidth
                CuffLength = udtSetting.SleeveCuffLength + FExtension
                dpP0.X = CuffLength - FExtension : dpP0.Y = 0
                dpP1.X = CuffLength - FExtension : dpP1.Y = CuffWidth
                DrawMarkings(dpP0, dpP1)
        End Select


        ' Both top corners are cut off by 1-by-1 diagonals; this right one is the tagged entity.
        ' The straight top edge then spans only x = 1 to CuffLength - 1, so CuffWidth needs to be
        ' at least 1 and CuffLength at least 2 for the corners not to cross.
        dpP0.X = CuffLength : dpP0.Y = CuffWidth - 1
        dpP1.X = CuffLength - 1 : dpP1.Y = CuffWidth
        AddLineBP(dpP0, dpP1)
        bReturnVal = gActiveCAD.Last(glEHandle0)
        If bReturnVal = True Then SetNumCopiesXData(glEHandle0, 3)

        dpP0.X = CuffLength : dpP0.Y = 0
        dpP1.X = CuffLength : dpP1.Y = CuffWidth - 1
        AddLineBP(dpP0, dpP1)

        dpP0.X = 0 : dpP0.Y = 0
        dpP1.X = CuffLength : dpP1.Y = 0
        AddLineBP(dpP0, dpP1)

        dpP0.X = CuffLength - 1 : dpP0.Y = CuffWidth
        dpP1.X = 1 : dpP1.Y = CuffWidth
        AddLineBP(dpP0, dpP1)

        ' The left edge rises only to CuffWidth - 1, where the left diagonal takes over. The
        ' bottom corners stay square.
        dpP0.X = 0 : dpP0.Y = CuffWidth - 1
        dpP1.X = 0 : dpP1.Y = 0
        AddLineBP(dpP0, dpP1)

        dpP0.X = 0 : dpP0.Y = CuffWidth - 1
        dpP1.X = 1 : dpP1.Y = CuffWidth
        AddLineBP(dpP0, dpP1)

        'Add Text
        dpP0.X = 2 : dpP0.Y = CuffWidth - 1
        gsPieceName = "Angled Cuff"
        DrawText(dpP0, 124)

        'Add Seams
        If udtSetting.SeamAll > 0 Then AddSeams(124, colCuff)

        'Separate Pieces
        dpP0.X = CuffLength * 2.5
        dpP0.Y = 0
        SeparatePieces(124, dpP0)

    End Sub
    '****************************************************************************************
    '  Tabbed Cuff Layout
    '****************************************************************************************
    Friend Sub TabbedCuff()

        gActiveCAD.SetLayer(-1, 124)
        gActiveCAD.SetColor(-1, colCuff)

        ' Unlike the other cuffs, the non-tailored button marking is placed at x = FExtension near
        ' the left end. The extension itself is drawn as a tab beyond the right end.
        Select Case udtStyleText.SleevePlacket
            Case "Tailored"
                FExtension = 1
                CuffWidth = udtSetting.SleeveCuffWidth
                CuffLength = udtSetting.SleeveCuffLength + FExtension
            Case Else
                FExtension = udtSetting.ButtonWidth / 2 + 0.75
                CuffWidth = udtSetting.SleeveCuffWidth
                CuffLength = udtSetting.SleeveCuffLength + FExtension
                dpP0.X = FExtension : dpP0.Y = 0
                dpP1.X = FExtension : dpP1.Y = CuffWidth
                DrawMarkings(dpP0, dpP1)
        End Select

        ' The right end is split into two segments, 0 to CuffWidth/3 and 2·CuffWidth/3 to
        ' CuffWidth, leaving the middle third open where the tab attaches. For CuffWidth 3 the gap
        ' runs from y = 1 to 2.
        dpP0.X = CuffLength : dpP0.Y = 0
        dpP1.X = CuffLength : dpP1.Y = CuffWidth / 3
        AddLineBP(dpP0, dpP1)
        bReturnVal = gActiveCAD.Last(glEHandle0)
        If bReturnVal = True Then SetNumCopiesXData(glEHandle0, 3)
        ' The tab's sides run from x = CuffLength out to CuffLength + FExtension at the two
        ' third-heights.
        dpP0.X = CuffLength + FExtension : dpP0.Y = CuffWidth / 3
        dpP1.X = CuffLength : dpP1.Y = CuffWidth / 3
        AddLineBP(dpP0, dpP1)
        dpP0.X = CuffLength : dpP0.Y = CuffWidth
        dpP1.X = CuffLength : dpP1.Y = CuffWidth - CuffWidth / 3
        AddLineBP(dpP0, dpP1)
        dpP0.X = CuffLength + FExtension : dpP0.Y = CuffWidth - CuffWidth / 3
        dpP1.X = CuffLength : dpP1.Y = CuffWidth - CuffWidth / 3
        AddLineBP(dpP0, dpP1)

        'Button hole marking
        dpP0.X = CuffLength + FExtension : dpP0.Y = CuffWidth - CuffWidth / 3
        ' The tab ends in a shallow point 0.125 beyond the tab at mid-height. With CuffWidth 3,
        ' CuffLength 10.25 and FExtension 1.25, the tip is at (11.625, 1.5).
        dpP1.X = CuffLength + 0.125 + FExtension : dpP1.Y = CuffWidth / 2
        AddLineBP(dpP0, dpP1)


        dpP0.X = CuffLength + FExtension : dpP0.Y = CuffWidth / 3
        dpP1.X = CuffLength + 0.125 + FExtension : dpP1.Y = CuffWidth / 2
        AddLineBP(dpP0, dpP1)


        ' The bottom, top and left edges are full length, unlike the split right edge.
        dpP0.X = 0 : dpP0.Y = 0
        dpP1.X = CuffLength : dpP1.Y = 0
        AddLineBP(dpP0, dpP1)

        dpP0.X = CuffLength : dpP0.Y = CuffWidth
        dpP1.X = 0 : dpP1.Y = CuffWidth
        AddLineBP(dpP0, dpP1)

        dpP0.X = 0 : dpP0.Y = CuffWidth
        dpP1.X = 0 : dpP1.Y = 0
        AddLineBP(dpP0, dpP1)

        'Add Text
        dpP0.X = 2 : dpP0.Y = CuffWidth - 1
        gsPieceName = "Tab Cuff"
        DrawText(dpP0, 124)

        'Add Seams
        If udtSetting.SeamAll > 0 Then AddSeams(124, colCuff)

        'Separate Pieces
        dpP0.X = CuffLength * 2.5
        dpP0.Y = 0
        SeparatePieces(124, dpP0)

    End Sub
    '****************************************************************************************
    '  Barrel Cuff Layout
    '****************************************************************************************
    Friend Sub BarrelCuff()

        gActiveCAD.SetLayer(-1, 124)
        gActiveCAD.SetColor(-1, colCuff)

        ' Plain CuffLength-by-CuffWidth rectangle. As in ShirtCuff, the non-tailored marking
        ' separates the finished length from the button extension.
        Select Case udtStyleText.SleevePlacket
            Case "Tailored"
                FExtension = 1
                CuffWidth = udtSetting.SleeveCuffWidth
                CuffLength = udtSetting.SleeveCuffLength + FExtension
            Case Else
                FExtension = udtSetting.ButtonWidth / 2 + 0.75
                CuffWidth = udtSetting.SleeveCuffWidth
                CuffLength = udtSetting.SleeveCuffLength + FExtension
                dpP0.X = CuffLength - FExtension : dpP0.Y = 0
                dpP1.X = CuffLength - FExtension : dpP1.Y = CuffWidth
                DrawMarkings(dpP0, dpP1)

        End Select
        ' The right edge is drawn first, and it is the line whose handle is looked up and tagged.
        dpP0.X = CuffLength : dpP0.Y = 0
        dpP1.X = CuffLength : dpP1.Y = CuffWidth
        AddLineBP(dpP0, dpP1)
        bReturnVal = gActiveCAD.Last(glEHandle0)
        If bReturnVal = True Then SetNumCopiesXData(glEHandle0, 3)
        dpP0.X = 0 : dpP0.Y = 0
        dpP1.X = CuffLength : dpP1.Y = 0
        AddLineBP(dpP0, dpP1)
        dpP0.X = CuffLength : dpP0.Y = CuffWidth
        dpP1.X = 0 : dpP1.Y = CuffWidth
        AddLineBP(dpP0, dpP1)

        dpP0.X = 0 : dpP0.Y = CuffWidth
        dpP1.X = 0 : dpP1.Y = 0
        AddLineBP(dpP0, dpP1)

        'Add Text
        dpP0.X = 2 : dpP0.Y = CuffWidth - 1
        gsPieceName = "Barrel Cuff"
        DrawText(dpP0, 124)

        'Add Seams
        If udtSetting.SeamAll > 0 Then AddSeams(124, colCuff)

        'Separate Pieces
        dpP0.X = CuffLength * 2.5
        dpP0.Y = 0
        SeparatePieces(124, dpP0)

    End Sub
    '****************************************************************************************
    '  French Cuff Layout
    '****************************************************************************************
    Friend Sub FrenchCuff()

        gActiveCAD.SetLayer(-1, 124)
        gActiveCAD.SetColor(-1, colCuff)

        ' No placket branch here. CuffLength is the bare cuff length, and FExtension always comes
        ' from the button width and is added outside both ends rather than folded into CuffLength.
        CuffWidth = udtSetting.SleeveCuffWidth
        CuffLength = udtSetting.SleeveCuffLength

        FExtension = udtSetting.ButtonWidth / 2 + 0.75

        ' The piece is drawn at twice the cuff width, from y = 0 to 2·CuffWidth, with the fold
        ' marked at y = CuffWidth. The handle tagged next is whatever gActiveCAD.Last returns
        ' after this DrawMarkings call.
        dpP0.X = CuffLength : dpP0.Y = 0
        dpP1.X = CuffLength : dpP1.Y = CuffWidth * 2
        DrawMarkings(dpP0, dpP1)
        bReturnVal = gActiveCAD.Last(glEHandle0)
        If bReturnVal = True Then SetNumCopiesXData(glEHandle0, 3)

        dpP0.X = CuffLength + FExtension : dpP0.Y = CuffWidth
        dpP1.X = CuffLength + FExtension : dpP1.Y = CuffWidth * 2
        AddLineBP(dpP0, dpP1)

        'Interior Profile
        dpP0.X = -(FExtension + 1) : dpP0.Y = 0
        ' The bottom edge reaches FExtension + 1 past both ends, so the lower half flares outward.
        ' Take ButtonWidth 1, SleeveCuffLength 9 and CuffWidth 2.5: FExtension is 1.25, the bottom
        ' runs from -2.25 to 11.25, and the top runs from -1.25 to 10.25 at y = 5.
        dpP1.X = CuffLength + FExtension + 1 : dpP1.Y = 0
        AddLineBP(dpP0, dpP1)

        dpP0.X = CuffLength + FExtension : dpP0.Y = CuffWidth * 2
        dpP1.X = -FExtension : dpP1.Y = CuffWidth * 2
        AddLineBP(dpP0, dpP1)

        ' A fold marking crosses the finished length at mid-height, and a second marking runs up
        ' the left end at x = 0 over the full height.
        dpP0.X = CuffLength : dpP0.Y = CuffWidth
        dpP1.X = 0 : dpP1.Y = CuffWidth
        DrawMarkings(dpP0, dpP1)


        dpP0.X = 0 : dpP0.Y = CuffWidth * 2
        dpP1.X = 0 : dpP1.Y = 0
        DrawMarkings(dpP0, dpP1)

        'Draw Exterior Profile
        dpP0.X = -FExtension : dpP0.Y = CuffWidth
        dpP1.X = -FExtension : dpP1.Y = CuffWidth * 2
        AddLineBP(dpP0, dpP1)


        ' The slanted sides join the extension corners at y = CuffWidth to the flared bottom
        ' corners, one unit further out.
        dpP0.X = -FExtension : dpP0.Y = CuffWidth
        dpP1.X = -(FExtension + 1) : dpP1.Y = 0
        AddLineBP(dpP0, dpP1)

        dpP0.X = CuffLength + FExtension : dpP0.Y = CuffWidth
        dpP1.X = CuffLength + (FExtension + 1) : dpP1.Y = 0
        AddLineBP(dpP0, dpP1)
        'Add Text
        dpP0.X = 2 : dpP0.Y = CuffWidth - 1
        gsPieceName = "French Cuff"
        DrawText(dpP0, 124)

        'Add Seams
        If udtSetting.SeamAll > 0 Then AddSeams(124, colCuff)

        'Separate Pieces
        dpP0.X = CuffLength * 2.5
        dpP0.Y = 0
        SeparatePieces(124, dpP0)

    End Sub
    '****************************************************************************************
    '  Mock French Cuff Layout
    '****************************************************************************************

    Friend Sub MockFrenchCuff()

        gActiveCAD.SetLayer(-1, 124)
        gActiveCAD.SetColor(-1, colCuff)


        ' When "Tailored", the 1-unit extension is included in CuffLength and a single cut line
        ' closes the right end. Otherwise CuffLength stays the bare length, and a separate
        ' FExtension-wide rectangle is drawn past it, with a marking rather than a cut line at x =
        ' CuffLength between them.
        Select Case udtStyleText.SleevePlacket
            Case "Tailored"
                FExtension = 1
                CuffWidth = udtSetting.SleeveCuffWidth
                CuffLength = udtSetting.SleeveCuffLength + FExtension
                dpP0.X = CuffLength : dpP0.Y = 0
                dpP1.X = CuffLength : dpP1.Y = CuffWidth
                AddLineBP(dpP0, dpP1)

            Case Else
                FExtension = udtSetting.ButtonWidth / 2 + 0.75
                CuffWidth = udtSetting.SleeveCuffWidth
                CuffLength = udtSetting.SleeveCuffLength
                dpP0.X = CuffLength : dpP0.Y = 0
                dpP1.X = CuffLength : dpP1.Y = CuffWidth
                DrawMarkings(dpP0, dpP1)

                dpP0.X = CuffLength : dpP0.Y = CuffWidth
                dpP1.X = CuffLength + FExtension : dpP1.Y = CuffWidth
                AddLineBP(dpP0, dpP1)

                dpP0.X = CuffLength : dpP0.Y = 0
                dpP1.X = CuffLength + FExtension : dpP1.Y = 0
                AddLineBP(dpP0, dpP1)

                dpP0.X = CuffLength + FExtension : dpP0.Y = 0
                dpP1.X = CuffLength + FExtension : dpP1.Y = CuffWidth
                AddLineBP(dpP0, dpP1)
        End Select

        ' The band's bottom is a marking at y = 0 rather than a cut edge, because the flap drawn
        ' below continues from it. The copy-count tag goes to whatever gActiveCAD.Last returns
        ' after this marking.
        dpP0.X = 0 : dpP0.Y = 0
        dpP1.X = CuffLength : dpP1.Y = 0
        DrawMarkings(dpP0, dpP1)
        bReturnVal = gActiveCAD.Last(glEHandle0)
        If bReturnVal = True Then SetNumCopiesXData(glEHandle0, 3)

        dpP0.X = CuffLength : dpP0.Y = CuffWidth
        dpP1.X = 0 : dpP1.Y = CuffWidth
        AddLineBP(dpP0, dpP1)

        dpP0.X = 0 : dpP0.Y = CuffWidth
        dpP1.X = 0 : dpP1.Y = 0
        AddLineBP(dpP0, dpP1)

        ' The flap below y = 0 widens by 1 on each side and drops to -(CuffWidth + 0.75).
        dpP0.X = 0 : dpP0.Y = 0
        dpP1.X = -1 : dpP1.Y = -(CuffWidth + 0.75)
        AddLineBP(dpP0, dpP1)


        dpP0.X = CuffLength : dpP0.Y = 0
        dpP1.X = CuffLength + 1 : dpP1.Y = -(CuffWidth + 0.75)
        AddLineBP(dpP0, dpP1)

        ' The flap's lower arc passes through (CuffLength/2, -CuffWidth), so its middle sits 0.75
        ' above its ends. For CuffWidth 2.5 the ends are at y = -3.25 and the middle at -2.5.
        dpP0.X = -1 : dpP0.Y = -(CuffWidth + 0.75)
        dpP1.X = CuffLength / 2 : dpP1.Y = -CuffWidth
        dpP2.X = CuffLength + 1 : dpP2.Y = -(CuffWidth + 0.75)
        AddArcBP(dpP0, dpP1, dpP2)

        'Add Text
        dpP0.X = 2 : dpP0.Y = CuffWidth - 1
        gsPieceName = "Mock French Cuff"
        DrawText(dpP0, 124)

        'Add Seams
        If udtSetting.SeamAll > 0 Then AddSeams(124, colCuff)

        'Separate Pieces
        dpP0.X = CuffLength * 2.5
        dpP0.Y = 0
        SeparatePieces(124, dpP0)

    End Sub
    '****************************************************************************************
    '  Knit Cuff Layout
    '****************************************************************************************
    Friend Sub KnitCuff()

        gActiveCAD.SetLayer(-1, 124)
        gActiveCAD.SetColor(-1, colCuff)

        ' Drawn at double the cuff width with a fold marking at mid-height, and no button
        ' extension is used. SleeveCuffWidth 2 gives a piece 4 tall, folded at y = 2.
        CuffWidth = udtSetting.SleeveCuffWidth * 2
        CuffLength = udtSetting.SleeveCuffLength

        dpP0.X = 0 : dpP0.Y = CuffWidth / 2
        dpP1.X = CuffLength : dpP1.Y = CuffWidth / 2
        DrawMarkings(dpP0, dpP1)

        dpP0.X = 0 : dpP0.Y = 0
        dpP1.X = CuffLength : dpP1.Y = 0
        AddLineBP(dpP0, dpP1)

        dpP0.X = CuffLength : dpP0.Y = 0
        dpP1.X = CuffLength : dpP1.Y = CuffWidth
        AddLineBP(dpP0, dpP1)

        dpP0.X = CuffLength : dpP0.Y = CuffWidth
        dpP1.X = 0 : dpP1.Y = CuffWidth
        AddLineBP(dpP0, dpP1)

        dpP0.X = 0 : dpP0.Y = CuffWidth
        dpP1.X = 0 : dpP1.Y = 0
        AddLineBP(dpP0, dpP1)

        ''Add Text
        dpP0.X = 2 : dpP0.Y = CuffWidth - 1
        gsPieceName = "Knit Cuff"
        DrawText(dpP0, 124)

        'Add Seams
        If udtSetting.SeamAll > 0 Then AddSeams(124, colCuff)

        'Separate Pieces
        dpP0.X = CuffLength * 2.5
        dpP0.Y = 0
        SeparatePieces(124, dpP0)

    End Sub
    '****************************************************************************************
    '  Western Cuff Layout
    '****************************************************************************************
    Friend Sub WesternCuff()

        gActiveCAD.SetLayer(-1, 124)
        gActiveCAD.SetColor(-1, colCuff)
        ' Same placket branches as MockFrenchCuff: in the tailored case the extension is inside
        ' CuffLength, otherwise a separate extension rectangle is drawn past it.
        Select Case udtStyleText.SleevePlacket
            Case "Tailored"
                FExtension = 1
                CuffWidth = udtSetting.SleeveCuffWidth
                CuffLength = udtSetting.SleeveCuffLength + FExtension
                dpP0.X = CuffLength : dpP0.Y = 0
                dpP1.X = CuffLength : dpP1.Y = CuffWidth
                AddLineBP(dpP0, dpP1)
            Case Else
                FExtension = udtSetting.ButtonWidth / 2 + 0.75
                CuffWidth = udtSetting.SleeveCuffWidth
                CuffLength = udtSetting.SleeveCuffLength
                dpP0.X = CuffLength : dpP0.Y = 0
                dpP1.X = CuffLength : dpP1.Y = CuffWidth
                DrawMarkings(dpP0, dpP1)

                dpP0.X = CuffLength : dpP0.Y = CuffWidth
                dpP1.X = CuffLength + FExtension : dpP1.Y = CuffWidth
                AddLineBP(dpP0, dpP1)

                dpP0.X = CuffLength : dpP0.Y = 0
                dpP1.X = CuffLength + FExtension : dpP1.Y = 0
                AddLineBP(dpP0, dpP1)

                dpP0.X = CuffLength + FExtension : dpP0.Y = 0
                dpP1.X = CuffLength + FExtension : dpP1.Y = CuffWidth
                AddLineBP(dpP0, dpP1)
        End Select

        ' The straight bottom edge is the tagged entity.
        dpP0.X = 0 : dpP0.Y = 0
        dpP1.X = CuffLength : dpP1.Y = 0
        AddLineBP(dpP0, dpP1)
        bReturnVal = gActiveCAD.Last(glEHandle0)
        If bReturnVal = True Then SetNumCopiesXData(glEHandle0, 3)

        ' The top edge is two three-point arcs that meet at a peak 1 above the top edge, at x =
        ' CuffLength/2. Each arc starts flat, with its second point 0.25 in from the end at the
        ' same height.
        dpP0.X = 0 : dpP0.Y = CuffWidth
        dpP1.X = 0.25 : dpP1.Y = CuffWidth
        dpP2.X = CuffLength * 0.5 : dpP2.Y = CuffWidth + 1
        AddArcBP(dpP0, dpP1, dpP2)

        dpP0.X = CuffLength * 0.5 : dpP0.Y = CuffWidth + 1
        dpP1.X = CuffLength - 0.25 : dpP1.Y = CuffWidth
        dpP2.X = CuffLength : dpP2.Y = CuffWidth
        AddArcBP(dpP0, dpP1, dpP2)

        dpP0.X = 0 : dpP0.Y = CuffWidth
        dpP1.X = 0 : dpP1.Y = 0
        AddLineBP(dpP0, dpP1)

        ''Add Text
        dpP0.X = 2 : dpP0.Y = CuffWidth - 1
        gsPieceName = "Western Cuff"
        DrawText(dpP0, 124)

        'Add Seams
        If udtSetting.SeamAll > 0 Then AddSeams(124, colCuff)

        'Separate Pieces
        dpP0.X = CuffLength * 2.5
        dpP0.Y = 0
        SeparatePieces(124, dpP0)

    End Sub
    '****************************************************************************************
    '  Flounce Cuff Module
    '****************************************************************************************
    Friend Sub FlounceCuff()

        ' The local CuffWidth hides the module field, so the value set here is not seen by other
        ' subs.
        Dim radius, CuffWidth, SleeveFlouncerc As Double

        gActiveCAD.SetLayer(-1, 124)
        gActiveCAD.SetColor(-1, colCuff)

        CuffWidth = udtSetting.SleeveCuffWidth
        ' The circumference is the sleeve hem plus two seam allowances, and radius = circumference
        ' / 2π. SleeveHemCir 10 with SeamAll 0.5 gives 11 / 6.2832 ≈ 1.751.
        SleeveFlouncerc = udtSetting.SleeveHemCir + udtSetting.SeamAll * 2
        radius = SleeveFlouncerc / 6.28318530717958

        'Draw Exterior Profile
        dpP0.X = 0 : dpP0.Y = 0
        ' AddCircleBP is given the centre and a point on the circle; this is the inner circle of
        ' that radius around the origin.
        dpP1.X = -radius : dpP1.Y = 0
        AddCircleBP(dpP0, dpP1)

        ' The outer circle lies CuffWidth further out, so the piece is the ring between the two
        ' circles.
        dpP0.X = 0 : dpP0.Y = 0
        dpP1.X = -radius - CuffWidth : dpP1.Y = 0
        AddCircleBP(dpP0, dpP1)

        ' A radial line at the far left joins the two circles.
        dpP0.X = -radius : dpP0.Y = 0
        dpP1.X = -radius - CuffWidth : dpP1.Y = 0
        AddLineBP(dpP0, dpP1)


        ' Instead of calling AddSeams, one circle is drawn 0.25 outside the outer edge, the same
        ' width as the 1/4 in hem note added below. For radius 1.751 and CuffWidth 2 this circle
        ' has radius 4.001.
        If udtSetting.SeamAll > 0 Then
            dpP0.X = 0 : dpP0.Y = 0
            dpP1.X = -radius - (CuffWidth + 0.25) : dpP1.Y = 0
            AddCircleBP(dpP0, dpP1)
        End If

        'Add Text
        dpP0.X = 0 + (radius + 0.5) : dpP0.Y = 0
        ' The name label starts 0.5 to the right of the inner circle on the x axis, and the hem
        ' note goes 1 unit below it.
        gsPieceName = "Flounce Cuff"
        DrawText(dpP0, 124)

        gsPieceName = "1/4 in (.6 cm) Hem"
        dpP0.Y = dpP0.Y - 1
        ' DrawTextToAngle is given only a point and angle 0, and it draws the current gsPieceName.
        ' That is why the name is switched to the hem note just before the call.
        DrawTextToAngle(dpP0, 0)

        ' Garment types 13 and 14 with a "Raglan" or "Sleeper" upper style are moved 10 further
        ' along x. In that branch dpP0.Y is not reset and keeps the -1 from the hem note. Every
        ' other case moves by SleeveHemCir + CuffWidth along x only.
        Select Case giGarmentType
            Case 13, 14
                'place the label at the hem
                If udtStyleText.UStyle = "Raglan" Or udtStyleText.UStyle = "Sleeper" Then
                    dpP0.X = udtSetting.SleeveHemCir + CuffWidth + 10
                Else
                    dpP0.X = udtSetting.SleeveHemCir + CuffWidth
                    dpP0.Y = 0
                End If
            Case Else
                'Separate Pieces
                dpP0.X = udtSetting.SleeveHemCir + CuffWidth
                'Separate in cuff direction, b/c shifting of hem locations
                dpP0.Y = 0
        End Select

        SeparatePieces(124, dpP0)

    End Sub
    '****************************************************************************************
    ' Offset Flounce Cuff
    '****************************************************************************************
    Friend Sub OffsetFlounceCuff()

        Dim radius, CuffWidth, SleeveFlouncerc As Double

        gActiveCAD.SetLayer(-1, 124)
        gActiveCAD.SetColor(-1, colCuff)

        CuffWidth = udtSetting.SleeveCuffWidth
        ' Unlike FlounceCuff, no seam allowance is added to the circumference before dividing by
        ' 2π.
        SleeveFlouncerc = udtSetting.SleeveHemCir
        radius = SleeveFlouncerc / 6.28318530717958

        'Draw Exterior Profile
        dpP0.X = 0 : dpP0.Y = 0
        dpP1.X = -radius : dpP1.Y = 0
        AddCircleBP(dpP0, dpP1)

        ' The outer circle is centred at (radius, 0) but passes through (-radius - CuffWidth, 0),
        ' so its radius is 2·radius + CuffWidth. The band is therefore CuffWidth wide on the left
        ' and 2·radius + CuffWidth on the right; radius 1.6 with CuffWidth 2 gives 2 and 5.2.
        dpP0.X = radius : dpP0.Y = 0
        dpP1.X = -radius - CuffWidth : dpP1.Y = 0
        AddCircleBP(dpP0, dpP1)


        ' The seam lines are one circle SeamAll inside the inner circle, and one circle 0.25
        ' outside the offset outer circle, sharing its centre (radius, 0).
        If udtSetting.SeamAll > 0 Then
            dpP0.X = 0 : dpP0.Y = 0
            dpP1.X = -radius + udtSetting.SeamAll : dpP1.Y = 0
            AddCircleBP(dpP0, dpP1)

            dpP0.X = radius : dpP0.Y = 0
            dpP1.X = -radius - (CuffWidth + 0.25) : dpP1.Y = 0
            AddCircleBP(dpP0, dpP1)

        End If

        'Add Text
        dpP0.X = radius + 0.5 : dpP0.Y = 0
        gsPieceName = "Flounce Cuff"
        DrawText(dpP0, 124)

        'Separate Pieces
        dpP0.X = udtSetting.SleeveHemCir * 2
        'Separate in cuff direction, b/c shifting of hem locations
        dpP0.Y = 0
        ' The piece moves by twice the hem circumference along x, with no hem note and no
        ' garment-type check.
        SeparatePieces(124, dpP0)

    End Sub
    '****************************************************************************************
    '  Handkerchief Cuff Layout
    '****************************************************************************************
    Friend Sub HandkerchiefCuff()

        Dim radius, CuffWidth, SleeveFlouncerc As Double

        gActiveCAD.SetLayer(-1, 124)
        gActiveCAD.SetColor(-1, colCuff)


        CuffWidth = udtSetting.SleeveCuffWidth
        SleeveFlouncerc = udtSetting.SleeveHemCir
        ' The radius is SleeveHemCir / 2π with no seam added. The circle is drawn around the
        ' origin and enclosed by a square with half-side radius + CuffWidth. SleeveHemCir 10 with
        ' CuffWidth 2 gives radius ≈ 1.592 and a square about 7.18 across.
        radius = SleeveFlouncerc / 6.28318530717958

        'Draw Exterior Profile
        dpP0.X = 0 : dpP0.Y = 0
        dpP1.X = -radius : dpP1.Y = 0
        AddCircleBP(dpP0, dpP1)

        dpP0.X = -radius - CuffWidth : dpP0.Y = radius + CuffWidth
        dpP1.X = -radius - CuffWidth : dpP1.Y = -radius - CuffWidth
        AddLineBP(dpP0, dpP1)

        dpP0.X = -radius - CuffWidth : dpP0.Y = -radius - CuffWidth
        dpP1.X = radius + CuffWidth : dpP1.Y = -radius - CuffWidth
        AddLineBP(dpP0, dpP1)

        dpP0.X = -radius - CuffWidth : dpP0.Y = radius + CuffWidth
        dpP1.X = radius + CuffWidth : dpP1.Y = radius + CuffWidth
        AddLineBP(dpP0, dpP1)

        dpP0.X = radius + CuffWidth : dpP0.Y = radius + CuffWidth
        dpP1.X = radius + CuffWidth : dpP1.Y = -radius - CuffWidth
        AddLineBP(dpP0, dpP1)


        ' When SeamAll is above zero, a circle SeamAll inside the inner one is drawn and AddSeams
        ' also runs on layer 124.
        If udtSetting.SeamAll > 0 Then
            dpP0.X = 0 : dpP0.Y = 0
            dpP1.X = -radius + udtSetting.SeamAll : dpP1.Y = 0
            AddCircleBP(dpP0, dpP1)
            AddSeams(124, colCuff)
        End If

        'Add Text
        dpP0.X = radius + 0.25 : dpP0.Y = 0
        gsPieceName = "Handkerchief Cuff"
        DrawText(dpP0, 124)

        gsPieceName = "1/4 in (.6 cm) Hem"
        dpP0.Y = dpP0.Y - 1
        DrawTextToAngle(dpP0, 0)

        ' Same separation rules as FlounceCuff, but with 12 rather than 10 extra for Raglan or
        ' Sleeper; that branch again keeps dpP0.Y at -1.
        Select Case giGarmentType
            Case 13, 14
                'place the label at the hem
                If udtStyleText.UStyle = "Raglan" Or udtStyleText.UStyle = "Sleeper" Then
                    dpP0.X = udtSetting.SleeveHemCir + CuffWidth + 12
                Else
                    dpP0.X = udtSetting.SleeveHemCir + CuffWidth
                    dpP0.Y = 0
                End If
            Case Else
                'Separate Pieces
                dpP0.X = udtSetting.SleeveHemCir + CuffWidth
                'Separate in cuff direction, b/c shifting of hem locations
                dpP0.Y = 0
        End Select

        SeparatePieces(124, dpP0)

    End Sub

    '****************************************************************************************
    '  Wing Cuff Layout
    '****************************************************************************************
    Friend Sub WingCuff()

        gActiveCAD.SetLayer(-1, 124)
        gActiveCAD.SetColor(-1, colCuff)
        CuffWidth = udtSetting.SleeveCuffWidth
        ' The length here is the full sleeve hem circumference, not SleeveCuffLength, and there is
        ' no button extension.
        CuffLength = udtSetting.SleeveHemCir

        ' Each side is an arc that leaves a top corner, bulges 0.25 outward at mid-height and ends
        ' 1 past the end at the bottom, so the bottom is 2 longer than the top. The left side is
        ' the tagged entity.
        dpP0.X = 0 : dpP0.Y = CuffWidth
        dpP1.X = -0.25 : dpP1.Y = CuffWidth / 2
        dpP2.X = -1 : dpP2.Y = 0
        AddArcBP(dpP0, dpP1, dpP2)
        bReturnVal = gActiveCAD.Last(glEHandle0)
        If bReturnVal = True Then SetNumCopiesXData(glEHandle0, 3)

        dpP0.X = CuffLength : dpP0.Y = CuffWidth
        dpP1.X = 0 : dpP1.Y = CuffWidth
        AddLineBP(dpP0, dpP1)

        dpP0.X = CuffLength : dpP0.Y = CuffWidth
        dpP1.X = CuffLength + 0.25 : dpP1.Y = CuffWidth / 2
        dpP2.X = CuffLength + 1 : dpP2.Y = 0
        AddArcBP(dpP0, dpP1, dpP2)


        ' The bottom edge arcs from (-1, 0) to (CuffLength + 1, 0) through a point 0.25 up at the
        ' middle.
        dpP0.X = -1 : dpP0.Y = 0
        dpP1.X = CuffLength / 2 : dpP1.Y = 0.25
        dpP2.X = CuffLength + 1 : dpP2.Y = 0
        AddArcBP(dpP0, dpP1, dpP2)

        'Add Text
        dpP0.X = 2 : dpP0.Y = CuffWidth - 1
        gsPieceName = "Wing Cuff"
        DrawText(dpP0, 124)

        'Add Seams
        If udtSetting.SeamAll > 0 Then AddSeams(124, colCuff, True)


        'Separate Pieces
        dpP0.X = CuffLength * 2.5
        dpP0.Y = 0
        SeparatePieces(124, dpP0)


    End Sub

    '****************************************************************************************
    ' Stand Out Cuff Module
    '****************************************************************************************
    Friend Sub StandOutCuff()

        ' a and b are set to the midpoints of the top and bottom edges. ICEC and OCEC receive the
        ' moved left-end bottom and top corners, and ICE and OCE receive the right-end ones.
        Dim a, b, OCEC, OCE, ICEC, ICE As modStructures.Point2d

        gActiveCAD.SetLayer(-1, 124)
        gActiveCAD.SetColor(-1, colCuff)

        ' A zero gdFinWrist is replaced by SleeveCuffLength. This writes the shared global, so
        ' later subs that read gdFinWrist also see the fallback.
        If gdFinWrist = 0 Then gdFinWrist = udtSetting.SleeveCuffLength

        CuffWidth = udtSetting.SleeveCuffWidth
        CuffLength = gdFinWrist

        ' The left edge (0, CuffWidth)-(0, 0) and 0.5 are passed to INCHtoRAD to get the end angle
        ' used for every corner below.
        dpP0.X = 0 : dpP0.Y = CuffWidth
        dpP1.X = 0 : dpP1.Y = 0
        'Calculate end points of 45 degree angle
        Dim angle45rad = INCHtoRAD(dpP0, dpP1, 0.5)
        a.X = CuffLength / 2
        a.Y = CuffWidth
        b.X = CuffLength / 2 : b.Y = 0
        dpP1.X = 0
        dpP1.Y = CuffWidth
        dpP0.X = 0 : dpP0.Y = 0
        ' Each left corner goes to LinePt with b as base, its own distance from b and the positive
        ' angle. The right corners use the negated angle, so the two ends mirror each other about
        ' x = CuffLength/2.
        Dim dist = LINELENGTH(b, dpP0)
        LinePt(b, dpP0, dist, angle45rad, ICEC)

        dist = LINELENGTH(b, dpP1)
        LinePt(b, dpP1, dist, angle45rad, OCEC)

        'Draw interior corners
        AddLineBP(ICEC, OCEC)
        bReturnVal = gActiveCAD.Last(glEHandle0)
        If bReturnVal = True Then SetNumCopiesXData(glEHandle0, 3)

        dpP0.X = CuffLength : dpP0.Y = 0
        dpP1.X = CuffLength : dpP1.Y = CuffWidth
        dist = LINELENGTH(b, dpP0)
        LinePt(b, dpP0, dist, -angle45rad, ICE)
        dist = LINELENGTH(b, dpP1)
        LinePt(b, dpP1, dist, -angle45rad, OCE)

        ' Each end line joins a moved bottom corner to its moved top corner; the left one was
        ' tagged above.
        AddLineBP(ICE, OCE)

        'Draw End Arcs
        AddArcBP(ICEC, b, ICE)
        ' The bottom arc passes through b and the top arc through a, so both long edges still pass
        ' through the centre points of the original rectangle while the ends are tilted.
        AddArcBP(OCEC, a, OCE)

        'Add Text
        dpP0.X = 2 : dpP0.Y = CuffWidth - 1
        gsPieceName = "Stand Out Cuff"
        DrawText(dpP0, 124)

        'Add Seams
        If udtSetting.SeamAll > 0 Then AddSeams(124, colCuff)
        'Separate Pieces
        dpP0.X = CuffLength * 2.5
        dpP0.Y = 0
        SeparatePieces(124, dpP0)

    End Sub

    '****************************************************************************************
    ' Tailored Placket Module
    '****************************************************************************************
    Friend Sub TailoredPlacket()
        ' Fixed placket size that does not depend on measurements: 4.75 wide and 5 long, with a
        ' step rising 1.25 higher on the right.
        Dim PlacketWidth, PlacketLength As Double

        PlacketLength = 5
        PlacketWidth = 4.75
        'set the same color as for shirt collar
        gActiveCAD.SetLayer(-1, 125)
        gActiveCAD.SetColor(-1, colPlacket)

        ' Every long line starts at y = -SeamAll, so the bottom of the piece sits one seam
        ' allowance below the origin.
        dpP0.X = 0 : dpP0.Y = -udtSetting.SeamAll
        dpP1.X = PlacketWidth : dpP1.Y = -udtSetting.SeamAll
        AddLineBP(dpP0, dpP1)

        dpP0.X = 0 : dpP0.Y = -udtSetting.SeamAll
        dpP1.X = 0 : dpP1.Y = PlacketLength
        AddLineBP(dpP0, dpP1)

        ' The outline steps up. The left part ends at y = 5 as far as x = 3.25, then a 1.25 rise
        ' carries the part from x = 3.25 to 4.75 up to y = 6.25.
        dpP0.X = PlacketWidth : dpP0.Y = PlacketLength + 1.25
        dpP1.X = PlacketWidth : dpP1.Y = -udtSetting.SeamAll
        AddLineBP(dpP0, dpP1)

        dpP0.X = 0 : dpP0.Y = PlacketLength
        dpP1.X = 3.25 : dpP1.Y = PlacketLength
        AddLineBP(dpP0, dpP1)

        dpP0.X = 3.25 : dpP0.Y = PlacketLength
        dpP1.X = 3.25 : dpP1.Y = PlacketLength + 1.25
        AddLineBP(dpP0, dpP1)

        dpP0.X = 3.25 : dpP0.Y = PlacketLength + 1.25
        dpP1.X = PlacketWidth : dpP1.Y = PlacketLength + 1.25
        AddLineBP(dpP0, dpP1)


        ' Draw the Interior folds
        dpP0.X = 0.25 : dpP0.Y = -udtSetting.SeamAll
        ' The fold lines are vertical markings at x = 0.25, 1, 3.5 and 4.5, each labelled at y =
        ' 2.5 by DrawFoldlineTextWithNumbers turned 90 degrees. The fold numbers are literal text,
        ' not computed.
        dpP1.X = 0.25 : dpP1.Y = PlacketLength - 0.25
        DrawMarkings(dpP0, dpP1)

        dpP0.X = 0.25 : dpP0.Y = 2.5
        'Foldline text
        Dim FoldlineAngleRad = DEG2RAD(90)
        DrawFoldlineTextWithNumbers(dpP0, "Fold 5", FoldlineAngleRad)


        dpP0.X = 1 : dpP0.Y = -udtSetting.SeamAll
        dpP1.X = 1 : dpP1.Y = PlacketLength - 0.25
        DrawMarkings(dpP0, dpP1)

        dpP0.X = 1 : dpP0.Y = 2.5
        'Foldline text
        FoldlineAngleRad = DEG2RAD(90)
        DrawFoldlineTextWithNumbers(dpP0, "Fold 6", FoldlineAngleRad)

        ' A horizontal fold at y = 4.75 joins the fold at x = 0.25 to the fold at x = 3.5.
        dpP0.X = 0.25 : dpP0.Y = PlacketLength - 0.25
        dpP1.X = 3.5 : dpP1.Y = PlacketLength - 0.25
        DrawMarkings(dpP0, dpP1)

        dpP0.X = 3.5 : dpP0.Y = -udtSetting.SeamAll
        dpP1.X = 3.5 : dpP1.Y = PlacketLength + 1.25
        DrawMarkings(dpP0, dpP1)

        dpP0.X = 3.5 : dpP0.Y = 2.5
        'Foldline text
        FoldlineAngleRad = DEG2RAD(90)
        DrawFoldlineTextWithNumbers(dpP0, "Fold 2", FoldlineAngleRad)

        dpP0.X = 4.5 : dpP0.Y = PlacketLength + 1.25
        dpP1.X = 4.5 : dpP0.Y = -udtSetting.SeamAll
        DrawMarkings(dpP0, dpP1)

        dpP0.X = 4.5 : dpP0.Y = 2.5
        'Foldline text
        FoldlineAngleRad = DEG2RAD(90)
        DrawFoldlineTextWithNumbers(dpP0, "Fold 1", FoldlineAngleRad)

        ' Folds 3 and 4 are two diagonals crossing inside the step region, x 3.5 to 4.5 and y 5.25
        ' to 6.25. Their labels are turned by -gd45Angle and gd45Angle.
        dpP0.X = 3.5 : dpP0.Y = PlacketLength + 1.25
        dpP1.X = 4.5 : dpP1.Y = PlacketLength + 0.25
        DrawMarkings(dpP0, dpP1)

        dpP0.X = 3.5 : dpP0.Y = PlacketLength + 1.125
        'Foldline text
        FoldlineAngleRad = -gd45Angle
        DrawFoldlineTextWithNumbers(dpP0, "Fold 4", FoldlineAngleRad)

        dpP0.X = 3.5 : dpP0.Y = PlacketLength + 0.25
        dpP1.X = 4.5 : dpP1.Y = PlacketLength + 1.25
        DrawMarkings(dpP0, dpP1)

        ' 7.0# / 8 is 0.875, so this label sits at y = 5.875.
        dpP0.X = 4.25 : dpP0.Y = PlacketLength + 7.0# / 8
        'Foldline text
        FoldlineAngleRad = gd45Angle
        DrawFoldlineTextWithNumbers(dpP0, "Fold 3", FoldlineAngleRad)

        ' Draw slash line
        dpP0.X = 1.75 : dpP0.Y = -udtSetting.SeamAll
        ' The slash line is three verticals at x = 1.75, 2.125 and 2.5. The outer two end at y =
        ' 4.75 and are joined to the centre one, which ends at y = 4.5, by the two short diagonals
        ' below, forming a V.
        dpP1.X = 1.75 : dpP1.Y = PlacketLength - 0.25
        DrawMarkings(dpP0, dpP1)

        dpP0.X = 2.5 : dpP0.Y = -udtSetting.SeamAll
        dpP1.X = 2.5 : dpP1.Y = PlacketLength - 0.25
        DrawMarkings(dpP0, dpP1)

        dpP0.X = 2.125 : dpP0.Y = -udtSetting.SeamAll
        dpP1.X = 2.125 : dpP1.Y = PlacketLength - 0.5
        DrawMarkings(dpP0, dpP1)

        'Draw text with angle
        dpP0.X = 2.125 : dpP0.Y = 2.125
        gsPieceName = "Slash Line"
        ' The text is turned by gdRAngle and again takes its words from gsPieceName set just
        ' before.
        DrawTextToAngle(dpP0, gdRAngle)

        dpP0.X = 1.75 : dpP0.Y = PlacketLength - 0.25
        dpP1.X = 2.125 : dpP1.Y = PlacketLength - 0.5
        DrawMarkings(dpP0, dpP1)

        dpP0.X = 2.5 : dpP0.Y = PlacketLength - 0.25
        dpP1.X = 2.125 : dpP1.Y = PlacketLength - 0.5
        DrawMarkings(dpP0, dpP1)

        ' Add Text

        dpP0.X = 2 : dpP0.Y = 1
        gsPieceName = "Placket"
        DrawText(dpP0, 125)

        ' Add Seams
        If udtSetting.SeamAll > 0 Then AddSeams(125, colPlacket, True)

        ' Separate Pieces

        dpP0.X = udtSetting.SleeveHemCir + 2
        dpP0.Y = 0
        ' The placket moves by SleeveHemCir + 2 on layer 125.
        SeparatePieces(125, dpP0)


    End Sub

    '****************************************************************************************
    ' Straight Placket Module
    '****************************************************************************************
    Friend Sub StraightPlacket()

        ' do it to the same color as the shirt collar
        gActiveCAD.SetLayer(-1, 125)
        gActiveCAD.SetColor(-1, colPlacket)

        ' Fixed 2.5-by-10 rectangle; only the separation offset depends on a measurement.
        dpP0.X = 0 : dpP0.Y = 0
        dpP1.X = 2.5 : dpP1.Y = 0
        AddLineBP(dpP0, dpP1)

        dpP0.X = 0 : dpP0.Y = 10
        dpP1.X = 0 : dpP1.Y = 0
        AddLineBP(dpP0, dpP1)

        dpP0.X = 0 : dpP0.Y = 10
        dpP1.X = 2.5 : dpP1.Y = 10
        AddLineBP(dpP0, dpP1)

        dpP0.X = 2.5 : dpP0.Y = 10
        dpP1.X = 2.5 : dpP1.Y = 0
        AddLineBP(dpP0, dpP1)

        dpP0.X = 0.25 : dpP0.Y = 1
        gsPieceName = "Placket"
        DrawText(dpP0, 125)
        If udtSetting.SeamAll > 0 Then AddSeams(125, colPlacket)
        dpP0.X = udtSetting.SleeveHemCir + 2
        dpP0.Y = 0
        SeparatePieces(125, dpP0)

    End Sub

    '****************************************************************************************
    ' Ribbing Cuff Start
    '****************************************************************************************
    Friend Sub RibbingCuff()

        ' The local CuffWidth hides the module field.
        Dim CollarPieceLength, CuffWidth As Double

        gActiveCAD.SetLayer(-1, 124)
        gActiveCAD.SetColor(-1, colCuff)

        ' The ribbing is cut 1 shorter than the hem circumference and at double the cuff width,
        ' folded at mid-height. SleeveHemCir 10 with SleeveCuffWidth 1.5 gives a 9-by-3 piece
        ' folded at y = 1.5.
        CollarPieceLength = udtSetting.SleeveHemCir - 1
        CuffWidth = udtSetting.SleeveCuffWidth * 2

        dpP0.X = 0 : dpP0.Y = 0
        dpP1.X = 0 : dpP1.Y = CuffWidth
        AddLineBP(dpP0, dpP1)

        dpP0.X = 0 : dpP0.Y = CuffWidth
        dpP1.X = CollarPieceLength : dpP1.Y = CuffWidth
        AddLineBP(dpP0, dpP1)

        dpP0.X = CollarPieceLength : dpP0.Y = CuffWidth
        dpP1.X = CollarPieceLength : dpP1.Y = 0
        AddLineBP(dpP0, dpP1)


        dpP0.X = 0 : dpP0.Y = 0
        dpP1.X = CollarPieceLength : dpP1.Y = 0
        AddLineBP(dpP0, dpP1)

        dpP0.X = 0 : dpP0.Y = CuffWidth / 2
        dpP1.X = CollarPieceLength : dpP1.Y = CuffWidth / 2
        DrawMarkings(dpP0, dpP1)

        ' Here seams are added before the label, the reverse of most cuffs.
        If udtSetting.SeamAll > 0 Then AddSeams(124, colCuff)

        ' Add Text

        dpP0.X = 2 : dpP0.Y = CuffWidth - 1
        gsPieceName = "Rib Cuff"
        DrawText(dpP0, 124)

        ' Separate Pieces
        Select Case giGarmentType
            ' Raglan or Sleeper in garment types 13 and 14 move 5 times the length instead of 2.5,
            ' which is 45 rather than 22.5 for the 9 example.
            Case 13, 14
                'place the label at the hem
                If udtStyleText.UStyle = "Raglan" Or udtStyleText.UStyle = "Sleeper" Then
                    dpP0.X = CollarPieceLength * 5
                    dpP0.Y = 0
                Else
                    dpP0.X = CollarPieceLength * 2.5
                    dpP0.Y = 0
                End If
            Case Else
                'Separate Pieces
                dpP0.X = CollarPieceLength * 2.5
                'Separate in cuff direction, b/c shifting of hem locations
                dpP0.Y = 0
        End Select

        SeparatePieces(124, dpP0)

    End Sub
    '****************************************************************************************
    '  Petal Cuff Layout
    '****************************************************************************************
    Friend Sub PetalCuff()
        ' Built from the same end corners as StandOutCuff. TROCE and TRICE receive points located
        ' along the top arc.
        Dim a, b, OCEC, OCE, ICEC, ICE, TROCE, TRICE As modStructures.Point2d

        gActiveCAD.SetLayer(-1, 124)
        gActiveCAD.SetColor(-1, colCuff)

        ' Same zero fallback for the shared gdFinWrist as in StandOutCuff.
        If gdFinWrist = 0 Then gdFinWrist = udtSetting.SleeveCuffLength

        CuffWidth = udtSetting.SleeveCuffWidth
        CuffLength = gdFinWrist


        dpP0.X = 0 : dpP0.Y = CuffWidth
        dpP1.X = 0 : dpP1.Y = 0
        'Calculate end points of 45 degree angle
        Dim angle45rad = INCHtoRAD(dpP0, dpP1, 0.5)
        a.X = CuffLength / 2
        a.Y = CuffWidth
        b.X = CuffLength / 2 : b.Y = 0
        dpP1.X = 0
        dpP1.Y = CuffWidth
        dpP0.X = 0 : dpP0.Y = 0
        Dim dist = LINELENGTH(b, dpP0)
        LinePt(b, dpP0, dist, angle45rad, ICEC)
        dist = LINELENGTH(b, dpP1)
        LinePt(b, dpP1, dist, angle45rad, OCEC)

        dpP0.X = CuffLength : dpP0.Y = 0
        dpP1.X = CuffLength : dpP1.Y = CuffWidth
        dist = LINELENGTH(b, dpP0)
        LinePt(b, dpP0, dist, -angle45rad, ICE)

        dist = LINELENGTH(b, dpP1)
        LinePt(b, dpP1, dist, -angle45rad, OCE)

        'Draw interior corners

        LocatePtArc(OCEC, a, OCE, 1, TROCE)
        ' LocatePtArc is run along the top arc from each end with distance 1, using the original
        ' OCEC and OCE. Locate then writes its results back into OCEC and OCE. The two LocatePtArc
        ' calls must therefore stay ahead of Locate, or they would read the moved corners.
        LocatePtArc(OCE, a, OCEC, 1, TRICE)
        Locate(OCEC, ICEC, 1, OCEC)
        Locate(OCE, ICE, 1, OCE)
        ' Each end becomes an arc from the bottom corner through the moved top corner to the arc
        ' point, replacing StandOutCuff's straight end line. The top arc then runs between TROCE
        ' and TRICE through a.
        AddArcBP(ICEC, OCEC, TROCE)
        bReturnVal = gActiveCAD.Last(glEHandle0)
        If bReturnVal = True Then SetNumCopiesXData(glEHandle0, 3)
        AddArcBP(ICE, OCE, TRICE)
        AddArcBP(ICEC, b, ICE)
        AddArcBP(TROCE, a, TRICE)

        'Add Text
        dpP0.X = 2 : dpP0.Y = CuffWidth - 1
        gsPieceName = "Petal Cuff"
        DrawText(dpP0, 124)

        'Add Seams
        If udtSetting.SeamAll > 0 Then AddSeams(124, colCuff)

        'Separate Pieces
        dpP0.X = CuffLength * 2.5
        dpP0.Y = 0
        SeparatePieces(124, dpP0)

    End Sub

    '****************************************************************************************
    ' Ruffle Cuff Module
    '****************************************************************************************
    Friend Sub RuffleCuff()

        gActiveCAD.SetLayer(-1, 124)
        gActiveCAD.SetColor(-1, colCuff)

        CuffWidth = udtSetting.SleeveCuffWidth * 2
        ' The length is the cuff length times the gather factor, and the width is doubled with a
        ' fold marking at mid-height. SleeveCuffLength 9 with SleeveGathers 1.5 gives 13.5.
        CuffLength = udtSetting.SleeveCuffLength * udtSetting.SleeveGathers

        dpP0.X = 0 : dpP0.Y = CuffWidth / 2
        dpP1.X = CuffLength : dpP1.Y = CuffWidth / 2
        DrawMarkings(dpP0, dpP1)

        dpP0.X = 0 : dpP0.Y = 0
        dpP1.X = 0 : dpP1.Y = CuffWidth
        AddLineBP(dpP0, dpP1)

        dpP0.X = 0 : dpP0.Y = CuffWidth
        dpP1.X = CuffLength : dpP1.Y = CuffWidth
        AddLineBP(dpP0, dpP1)

        dpP0.X = CuffLength : dpP0.Y = CuffWidth
        dpP1.X = CuffLength : dpP1.Y = 0
        AddLineBP(dpP0, dpP1)

        dpP0.X = 0 : dpP0.Y = 0
        dpP1.X = CuffLength : dpP1.Y = 0
        AddLineBP(dpP0, dpP1)

        ' Separate pieces
        dpP0.X = CuffLength * 2.5
        ' No name label is drawn, and SeparatePieces runs before AddSeams, the reverse of the
        ' other cuffs.
        dpP0.Y = 0
        SeparatePieces(124, dpP0)

        ' Add Seams

        If udtSetting.SeamAll > 0 Then AddSeams(124, colCuff)

    End Sub

    '****************************************************************************************
    ' Tie Cuff Module
    '****************************************************************************************
    Friend Sub TieCuff()

        gActiveCAD.SetLayer(-1, 124)
        gActiveCAD.SetColor(-1, colCuff)

        CuffWidth = udtSetting.SleeveCuffWidth * 2
        ' The length is half the hem circumference plus 10, so SleeveHemCir 10 gives CuffLength
        ' 15. The width is doubled and folded at mid-height.
        CuffLength = udtSetting.SleeveHemCir / 2 + 10

        ' The right end comes to a point 1 beyond CuffLength at mid-height, and the fold marking
        ' runs all the way to that point.
        dpP0.X = CuffLength : dpP0.Y = 0
        dpP1.X = CuffLength + 1 : dpP1.Y = CuffWidth / 2
        AddLineBP(dpP0, dpP1)

        dpP0.X = CuffLength : dpP0.Y = CuffWidth
        dpP1.X = CuffLength + 1 : dpP1.Y = CuffWidth / 2
        AddLineBP(dpP0, dpP1)

        dpP0.X = 0 : dpP0.Y = CuffWidth / 2
        dpP1.X = CuffLength + 1 : dpP1.Y = CuffWidth / 2
        DrawMarkings(dpP0, dpP1)


        dpP0.X = 0 : dpP0.Y = 0
        dpP1.X = CuffLength : dpP1.Y = 0
        AddLineBP(dpP0, dpP1)

        dpP0.X = CuffLength : dpP0.Y = CuffWidth
        dpP1.X = 0 : dpP1.Y = CuffWidth
        AddLineBP(dpP0, dpP1)

        ' The left end is a marking, not a cut line, and extends one seam allowance past the top
        ' and bottom. Place-on-fold text sits at x = 0.125, turned by gdRAngle.
        dpP0.X = 0 : dpP0.Y = CuffWidth + udtSetting.SeamAll
        dpP1.X = 0 : dpP1.Y = -udtSetting.SeamAll
        DrawMarkings(dpP0, dpP1)

        dpP0.X = 0.5# / 4 : dpP0.Y = CuffWidth / 2
        DrawPlaceOnFoldText(dpP0, gdRAngle)


        ' Circle markings sit on the bottom and top edges at half the hem circumference, x = 5 for
        ' SleeveHemCir 10.
        dpP0.X = udtSetting.SleeveHemCir / 2 : dpP0.Y = 0
        CircleMarking(dpP0)

        dpP1.X = udtSetting.SleeveHemCir / 2 : dpP1.Y = CuffWidth
        CircleMarking(dpP1)

        'Add Text
        dpP0.X = 2 : dpP0.Y = CuffWidth - 1
        gsPieceName = "Tie Cuff"
        DrawText(dpP0, 124)

        ' Add Seams

        If udtSetting.SeamAll > 0 Then AddSeams(124, colCuff)

        'separate pieces
        dpP0.X = CuffLength * 2.5
        dpP0.Y = 0
        SeparatePieces(124, dpP0)

    End Sub


    '****************************************************************************************

    ' Pleated Cuff Module

    '****************************************************************************************

    Friend Sub PleatedCuff()
        ' Fo is the running x offset of the current pleat; as an unassigned local Double it starts
        ' at 0.
        Dim i, n As Integer
        Dim Q1, Fo, PW As Double
        Dim MV2 As modStructures.Point2d

        gActiveCAD.SetLayer(-1, 124)
        gActiveCAD.SetColor(-1, colCuff)

        CuffWidth = udtSetting.SleeveCuffWidth
        CuffLength = udtSetting.SleeveHemCir
        ' Four pleats are always drawn. Q1 is the cut length: the hem circumference plus one pleat
        ' width per pleat.
        n = 4
        PW = udtSetting.SleevePleatWidth

        Q1 = CuffLength + (n * PW)

        dpP0.X = 0 : dpP0.Y = CuffWidth
        dpP1.X = 0 : dpP1.Y = 0
        AddLineBP(dpP0, dpP1)

        dpP0.X = 0 : dpP0.Y = CuffWidth
        dpP1.X = Q1 : dpP1.Y = CuffWidth
        AddLineBP(dpP0, dpP1)

        dpP0.X = Q1 : dpP0.Y = CuffWidth
        dpP1.X = Q1 : dpP1.Y = 0
        AddLineBP(dpP0, dpP1)

        dpP0.X = Q1 : dpP0.Y = 0
        dpP1.X = 0 : dpP1.Y = 0
        AddLineBP(dpP0, dpP1)


        ' Pleats are spaced evenly at Q1/(n+1). With SleeveHemCir 10 and PW 1, Q1 is 14, the
        ' spacing is 2.8, and the pleat centres fall at 2.8, 5.6, 8.4 and 11.2.
        MV2.X = Q1 / (n + 1)
        MV2.Y = CuffWidth

        ' Draw Pleats
        For i = 1 To n
            dpP0.X = MV2.X + Fo
            dpP0.Y = CuffWidth
            dpP1.X = MV2.X + Fo
            dpP1.Y = 0
            ' DrawPleatCenter marks the pleat centre, and two DrawDartLeg lines sit PW/2 on either
            ' side of it.
            DrawPleatCenter(dpP0, dpP1)

            dpP0.X = MV2.X - PW / 2 + Fo
            dpP0.Y = CuffWidth
            dpP1.X = MV2.X - PW / 2 + Fo
            dpP1.Y = 0
            DrawDartLeg(dpP0, dpP1)

            dpP0.X = MV2.X + PW / 2 + Fo
            dpP0.Y = CuffWidth
            dpP1.X = MV2.X + PW / 2 + Fo
            dpP1.Y = 0
            DrawDartLeg(dpP0, dpP1)
            ' Fo grows by one spacing on each pass, so pass i draws its pleat at i·Q1/(n+1).
            Fo = Fo + (Q1 / (n + 1))
        Next

        If udtSetting.SeamAll > 0 Then AddSeams(124, colCuff)

        ' Add text
        dpP0.X = 1 : dpP0.Y = CuffWidth - 1 / 2
        gsPieceName = "Pleated Cuff"
        DrawText(dpP0, 124)

        ' Separate pieces
        dpP0.X = CuffLength * 2.5
        ' The separation uses CuffLength, the hem circumference, not the wider cut length Q1.
        dpP0.Y = 0
        SeparatePieces(124, dpP0)

    End Sub


    '****************************************************************************************

    ' Bias Grain Placket

    '****************************************************************************************

    Friend Sub BiasPlacket()
        Dim PlacketLength, PlacketWidth As Double

        ' Fixed strip: PlacketLength is the size along x (1.25) and PlacketWidth the size along y
        ' (6).
        PlacketLength = 1.25
        PlacketWidth = 6

        gActiveCAD.SetLayer(-1, 125)
        gActiveCAD.SetColor(-1, colPlacket)

        dpP0.X = 0 : dpP0.Y = 0
        dpP1.X = PlacketLength : dpP1.Y = 0
        AddLineBP(dpP0, dpP1)

        dpP0.X = 0 : dpP0.Y = PlacketWidth
        dpP1.X = 0 : dpP1.Y = 0
        AddLineBP(dpP0, dpP1)

        dpP0.X = 0 : dpP0.Y = PlacketWidth
        dpP1.X = PlacketLength : dpP1.Y = PlacketWidth
        AddLineBP(dpP0, dpP1)

        dpP0.X = PlacketLength : dpP0.Y = PlacketWidth
        dpP1.X = PlacketLength : dpP1.Y = 0
        AddLineBP(dpP0, dpP1)

        ' For the lower style "Dojo Pants", the same strip is labelled "Belt Loops" with no fold
        ' lines or grainline, and it is later separated by the fixed point (10, 6).
        If udtStyleText.LStyle = "Dojo Pants" Then
            dpP0.X = 0.25 : dpP0.Y = 1
            gsPieceName = "Belt Loops"
            DrawText(dpP0, 125)
        Else
            ' Otherwise there are folds at x = 0.25 and x = 1, and a bias grainline at x = 0.75
            ' between y = 2 and 3.25 drawn at -gd45Angle.
            dpP0.X = 0.25 : dpP0.Y = PlacketWidth
            dpP1.X = 0.25 : dpP1.Y = 0
            DrawMarkings(dpP0, dpP1)

            dpP0.X = 1 : dpP0.Y = PlacketWidth
            dpP1.X = 1 : dpP1.Y = 0
            DrawMarkings(dpP0, dpP1)

            dpP0.X = 0.75 : dpP0.Y = 2
            dpP1.X = 0.75 : dpP1.Y = 3.25
            DrawBiasGrainline(dpP0, dpP1, -gd45Angle)

            dpP0.X = 0.25 : dpP0.Y = 1
            gsPieceName = "Placket"
            DrawText(dpP0, 125)

        End If

        If udtSetting.SeamAll > 0 Then AddSeams(125, colPlacket)

        Select Case udtStyleText.LStyle
            Case "Dojo Pants"
                dpP0.X = 10 : dpP0.Y = 6
            Case Else
                dpP0.X = udtSetting.SleeveHemCir + 2
                dpP0.Y = 0

        End Select
        SeparatePieces(125, dpP0)

    End Sub

    '****************************************************************************************

    ' Facing Placket Module

    '****************************************************************************************

    Friend Sub FacingPlacket()
        gActiveCAD.SetLayer(-1, 125)
        gActiveCAD.SetColor(-1, colPlacket)

        ' Fixed 3-by-4 rectangle.
        dpP0.X = 0 : dpP0.Y = 0
        dpP1.X = 3 : dpP1.Y = 0
        AddLineBP(dpP0, dpP1)

        dpP0.X = 0 : dpP0.Y = 4
        dpP1.X = 0 : dpP1.Y = 0
        AddLineBP(dpP0, dpP1)

        dpP0.X = 0 : dpP0.Y = 4
        dpP1.X = 3 : dpP1.Y = 4
        AddLineBP(dpP0, dpP1)

        dpP0.X = 3 : dpP0.Y = 4
        dpP1.X = 3 : dpP1.Y = 0
        AddLineBP(dpP0, dpP1)

        ' The slit marking is a centre line at x = 1.5 from y = 3 down to the bottom, plus two
        ' lines from the same top point fanning out to x = 1.375 and 1.625. Together they form a V
        ' 0.25 wide at y = 0.
        dpP0.X = 1.5 : dpP0.Y = 3
        dpP1.X = 1.5 : dpP1.Y = 0
        DrawMarkings(dpP0, dpP1)

        dpP0.X = 1.5 : dpP0.Y = 3
        dpP1.X = 1.375 : dpP1.Y = 0
        DrawMarkings(dpP0, dpP1)

        dpP0.X = 1.5 : dpP0.Y = 3
        dpP1.X = 1.625 : dpP1.Y = 0
        DrawMarkings(dpP0, dpP1)

        dpP0.X = 0.25 : dpP0.Y = 1
        gsPieceName = "Placket"
        DrawText(dpP0, 125)

        ' AddSeams gets True as a third argument here, as in TailoredPlacket and WingCuff.
        If udtSetting.SeamAll > 0 Then AddSeams(125, colPlacket, True)

        dpP0.X = udtSetting.SleeveHemCir + 2
        dpP0.Y = 0
        SeparatePieces(125, dpP0)

    End Sub


    '****************************************************************************************

    ' Cape Facing placket Module

    '****************************************************************************************

    Friend Sub CapeFacingPlacket()


        gActiveCAD.SetLayer(-1, 125)
        gActiveCAD.SetColor(-1, colPlacket)

        ' Fixed 3-by-10 rectangle.
        dpP0.X = 0 : dpP0.Y = 0
        dpP1.X = 3 : dpP1.Y = 0
        AddLineBP(dpP0, dpP1)

        dpP0.X = 0 : dpP0.Y = 10
        dpP1.X = 0 : dpP1.Y = 0
        AddLineBP(dpP0, dpP1)

        dpP0.X = 0 : dpP0.Y = 10
        dpP1.X = 3 : dpP1.Y = 10
        AddLineBP(dpP0, dpP1)

        dpP0.X = 3 : dpP0.Y = 10
        dpP1.X = 3 : dpP1.Y = 0
        AddLineBP(dpP0, dpP1)


        ' The slit marking is a centre line from y = 1.25 to 8.75 inside a marked box 0.5 wide (x
        ' 1.25 to 1.75) that spans y = 1 to 9.
        dpP0.X = 1.5 : dpP0.Y = 8.75
        dpP1.X = 1.5 : dpP1.Y = 1.25
        DrawMarkings(dpP0, dpP1)

        dpP0.X = 1.25 : dpP0.Y = 9
        dpP1.X = 1.25 : dpP1.Y = 1
        DrawMarkings(dpP0, dpP1)

        dpP0.X = 1.75 : dpP0.Y = 9
        dpP1.X = 1.75 : dpP1.Y = 1
        DrawMarkings(dpP0, dpP1)

        dpP0.X = 1.25 : dpP0.Y = 9
        dpP1.X = 1.75 : dpP1.Y = 9
        DrawMarkings(dpP0, dpP1)

        dpP0.X = 1.25 : dpP0.Y = 1
        dpP1.X = 1.75 : dpP1.Y = 1
        DrawMarkings(dpP0, dpP1)


        dpP0.X = 0.25 : dpP0.Y = 1
        gsPieceName = "Slit Facing"
        DrawText(dpP0, 125)

        If udtSetting.SeamAll > 0 Then AddSeams(125, colPlacket, True)

        dpP0.X = udtSetting.SleeveHemCir + 2
        dpP0.Y = 0
        SeparatePieces(125, dpP0)

    End Sub

    '****************************************************************************************

    ' Fold Back Cuff

    '****************************************************************************************

    Friend Sub FoldBackCuff()
        Dim CollarPieceLength, CuffWidth As Double

        gActiveCAD.SetLayer(-1, 124)
        gActiveCAD.SetColor(-1, colCuff)

        ' The length is taken straight from gdFinWrist with no zero fallback in this sub; if it is
        ' still 0, the band has zero length.
        CollarPieceLength = gdFinWrist

        CuffWidth = udtSetting.SleeveCuffWidth

        dpP0.X = CollarPieceLength : dpP0.Y = 0
        dpP1.X = CollarPieceLength : dpP1.Y = CuffWidth
        AddLineBP(dpP0, dpP1)
        bReturnVal = gActiveCAD.Last(glEHandle0)
        If bReturnVal = True Then SetNumCopiesXData(glEHandle0, 3)

        ' The bottom of the band is a fold marking, and the flap is drawn below it.
        dpP0.X = 0 : dpP0.Y = 0
        dpP1.X = CollarPieceLength : dpP1.Y = 0
        DrawMarkings(dpP0, dpP1)

        dpP0.X = CollarPieceLength : dpP0.Y = CuffWidth
        dpP1.X = 0 : dpP1.Y = CuffWidth
        AddLineBP(dpP0, dpP1)

        dpP0.X = 0 : dpP0.Y = CuffWidth
        dpP1.X = 0 : dpP1.Y = 0
        AddLineBP(dpP0, dpP1)

        ' Below the fold, the flap narrows by 1 at each end down to y = -2, and its lower edge is
        ' a V of two lines rising to (CollarPieceLength/2, -1). For a length of 8, that edge runs
        ' from (1, -2) up to (4, -1) and back down to (7, -2).
        dpP0.X = 0 : dpP0.Y = 0
        dpP1.X = 1 : dpP1.Y = -2

        AddLineBP(dpP0, dpP1)

        dpP0.X = CollarPieceLength - 1 : dpP0.Y = -2
        dpP1.X = CollarPieceLength : dpP1.Y = 0

        AddLineBP(dpP0, dpP1)
        dpP0.X = CollarPieceLength / 2 : dpP0.Y = -1
        dpP1.X = 1 : dpP1.Y = -2
        AddLineBP(dpP0, dpP1)

        dpP0.X = CollarPieceLength / 2 : dpP0.Y = -1
        dpP1.X = CollarPieceLength - 1 : dpP1.Y = -2
        AddLineBP(dpP0, dpP1)

        ' Add Text

        dpP0.X = 2 : dpP0.Y = CuffWidth - 1
        gsPieceName = "Cuff"
        DrawText(dpP0, 124)

        If udtSetting.SeamAll > 0 Then AddSeams(124, colCuff)

        ' The piece moves by exactly one length, not 2.5 like most cuffs.
        dpP0.X = CollarPieceLength * 1
        dpP0.Y = 0
        SeparatePieces(124, dpP0)

    End Sub
    '****************************************************************************************
    ' Mittens Cuffs
    '****************************************************************************************
    Friend Sub Mittens()
        gActiveCAD.SetLayer(-1, 124)
        gActiveCAD.SetColor(-1, colCuff)

        CuffWidth = udtSetting.SleeveCuffWidth
        ' The sides stop 0.5 above y = 0, and an arc through (CuffLength/2, 0) joins them, so the
        ' middle of the bottom dips 0.5 below its ends. The top edge is the tagged entity.
        CuffLength = udtSetting.SleeveCuffLength

        dpP0.X = CuffLength : dpP0.Y = CuffWidth
        dpP1.X = 0 : dpP1.Y = CuffWidth
        AddLineBP(dpP0, dpP1)
        bReturnVal = gActiveCAD.Last(glEHandle0)
        If bReturnVal = True Then SetNumCopiesXData(glEHandle0, 3)

        dpP0.X = 0 : dpP0.Y = 0.5
        dpP1.X = CuffLength / 2 : dpP1.Y = 0
        dpP2.X = CuffLength : dpP2.Y = 0.5
        AddArcBP(dpP0, dpP1, dpP2)

        dpP0.X = CuffLength : dpP0.Y = 0.5
        dpP1.X = CuffLength : dpP1.Y = CuffWidth
        AddLineBP(dpP0, dpP1)

        dpP0.X = 0 : dpP0.Y = CuffWidth
        dpP1.X = 0 : dpP1.Y = 0.5
        AddLineBP(dpP0, dpP1)


        ' The label sits 0.5 in from the left and 0.5 below the top, closer than the 2 and 1 used
        ' by most cuffs.
        dpP0.X = 0.5 : dpP0.Y = CuffWidth - 0.5
        gsPieceName = "Mittens"
        DrawText(dpP0, 124)

        'Add Seams
        If udtSetting.SeamAll > 0 Then AddSeams(124, colCuff)

        ' Fixed separation offsets: 15 for Raglan or Sleeper in garment types 13 and 14, and 10
        ' otherwise.
        Select Case giGarmentType
            Case 13, 14
                'place the label at the hem
                If udtStyleText.UStyle = "Raglan" Or udtStyleText.UStyle = "Sleeper" Then
                    dpP0.X = 15
                    dpP0.Y = 0
                Else
                    dpP0.X = 10
                    dpP0.Y = 0
                End If
            Case Else
                'Separate Pieces
                dpP0.X = 10
                'Separate in cuff direction, b/c shifting of hem locations
                dpP0.Y = 0
        End Select

        SeparatePieces(124, dpP0)

    End Sub

    '****************************************************************************************

    ' Sleeve and Hem Binding

    '****************************************************************************************

    Friend Sub SleeveHemBinding()

        gActiveCAD.SetLayer(-1, 124)
        gActiveCAD.SetColor(-1, colCuff)

        ' The local CuffLength and CuffWidth hide the module fields.
        Dim CuffLength, CuffWidth As Double
        CuffWidth = udtSetting.SleeveCuffWidth * 2

        ' The length is gdFinWrist with no zero fallback, and the width is doubled and folded at
        ' mid-height.
        CuffLength = gdFinWrist

        dpP0.X = 0 : dpP0.Y = CuffWidth / 2
        dpP1.X = CuffLength : dpP1.Y = CuffWidth / 2
        DrawMarkings(dpP0, dpP1)

        dpP0.X = 0 : dpP0.Y = 0
        dpP1.X = CuffLength : dpP1.Y = 0
        AddLineBP(dpP0, dpP1)


        dpP0.X = CuffLength : dpP0.Y = 0
        dpP1.X = CuffLength : dpP1.Y = CuffWidth
        AddLineBP(dpP0, dpP1)

        dpP0.X = CuffLength : dpP0.Y = CuffWidth
        dpP1.X = 0 : dpP1.Y = CuffWidth
        AddLineBP(dpP0, dpP1)

        dpP0.X = 0 : dpP0.Y = CuffWidth
        dpP1.X = 0 : dpP1.Y = 0
        AddLineBP(dpP0, dpP1)

        ' 1 / 4 is evaluated before the subtraction, so the label sits at CuffWidth - 0.25. It is
        ' written with AddTextBP, which is passed the name directly, instead of DrawText.
        dpP0.X = 2 : dpP0.Y = CuffWidth - 1 / 4
        gsPieceName = "Sleeve Hem Binding"
        AddTextBP(dpP0, gsPieceName)

        'Add Seams

        If udtSetting.SeamAll > 0 Then AddSeams(124, colCuff)

        ' Fixed separation offsets: 18 for Raglan or Sleeper in garment types 13 and 14, and 6
        ' otherwise.
        Select Case giGarmentType
            Case 13, 14
                'place the label at the hem
                If udtStyleText.UStyle = "Raglan" Or udtStyleText.UStyle = "Sleeper" Then
                    dpP0.X = 18
                    dpP0.Y = 0
                Else
                    dpP0.X = 6
                    dpP0.Y = 0
                End If
            Case Else
                'Separate Pieces
                dpP0.X = 6
                'Separate in cuff direction, b/c shifting of hem locations
                dpP0.Y = 0
        End Select

        SeparatePieces(124, dpP0)

    End Sub

End Module
