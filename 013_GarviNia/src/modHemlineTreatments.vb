' Draws hemline and trim pattern pieces into the active CAD drawing: straight, circular and
' tapered ruffles, pointed and scalloped templates, several godets, flounces, ribbing, a
' knife-pleated hem, petal and band pieces, a gusset and a shirring strip. Each Friend Sub sets a
' layer and colour on gActiveCAD, builds its outline from the shared scratch points with
' AddLineBP, AddArcBP and AddCircleBP, and labels it through gsPieceName and DrawText. It adds
' seam lines when udtSetting.SeamAll is positive and finishes by passing a placement point to
' SeparatePieces. Sizes come from shared globals, and several routines write back into
' gdRuffleLength or udtSetting.RuffleWidth, so later callers see the changed values. Copy and
' do-not-copy tags come from gActiveCAD.Last, which is called straight after the entity it tags,
' so nothing may be drawn in between.
Imports CADEngineCameo.Cameo3d

Module modHemlineTreatments
    ''' <summary>
    ''' Scratch points shared by every routine in the module. Each routine sets the coordinates it
    ''' needs before each drawing call, so no routine should rely on values left over from another.
    ''' </summary>
    Private dpP0 As Point2d
    Private dpP1 As Point2d

    Private dpP2 As Point2d
    ''' <summary>
    ''' Result of gActiveCAD.Last. When it is True, glEHandle0 holds the handle of the entity drawn
    ''' just before, and that entity is tagged.
    ''' </summary>
    Private bReturnVal As Boolean
    ''' <summary>
    ''' Function to draw straight ruffles for a skirt hemline.
    ''' </summary>
    ''' <param name="dRuffleWidth">Ruffle width; 0 uses the width from the settings.</param>
    ''' <remarks></remarks>
    Friend Sub StraightRuffles(ByVal dRuffleWidth As Double)

        ' Everything below goes on layer 142 in the ruffle colour until SetColor is called again;
        ' AddSeams and SeparatePieces are later given the same layer number.
        gActiveCAD.SetLayer(-1, 142)
        gActiveCAD.SetColor(-1, colRuffle)                  ' Set the marginal procedure colors

        ' Callers pass 0 to fall back to the width from the settings.
        If dRuffleWidth = 0 Then dRuffleWidth = udtSetting.RuffleWidth


        Dim RuffleLength, RuffleWidth As Double                     ' Set up variables for the ruffle length
        ' The gathered hem length plus a seam allowance at each end, then halved. Example:
        ' gdRuffleLength 40, RuffleGathers 2 and SeamAll 0.5 give (80 + 1) / 2 = 40.5.
        RuffleLength = (gdRuffleLength * udtSetting.RuffleGathers + _
                        udtSetting.SeamAll * 2) / 2                 ' Set the ruffle length
        ' The drawn rectangle is twice the requested width, so a width of 3 gives a piece 6 tall.
        RuffleWidth = dRuffleWidth * 2                              ' Set the ruffle width

        ' -----------------------------
        ' Draw the finished ruffle edges
        ' -----------------------------

        dpP0.X = 0 : dpP0.Y = 0
        ' These four lines close a rectangle from X = -RuffleLength to 0 and Y = 0 to RuffleWidth,
        ' so the piece extends to the left of the origin.
        dpP1.X = 0 : dpP1.Y = RuffleWidth
        AddLineBP(dpP1, dpP0)

        dpP0.X = 0 : dpP0.Y = RuffleWidth
        dpP1.X = -RuffleLength : dpP1.Y = RuffleWidth
        AddLineBP(dpP0, dpP1)

        dpP0.X = -RuffleLength : dpP0.Y = 0
        dpP1.Y = 0 : dpP1.X = 0
        AddLineBP(dpP0, dpP1)

        dpP0.X = -RuffleLength : dpP0.Y = 0
        dpP1.X = -RuffleLength : dpP1.Y = RuffleWidth
        AddLineBP(dpP1, dpP0)

        ' Add the notes and markings.

        dpP0.X = -(RuffleLength / 2) : dpP0.Y = RuffleWidth * 0.75
        ' The label is centred across the rectangle, three quarters of the way up. DrawText takes
        ' its wording from gsPieceName, so the name is assigned before each text call.
        gsPieceName = "Front/Back"

        DrawText(dpP0, 142)

        ' Each further text line sits one unit below the one before.
        dpP0.Y = dpP0.Y - 1                                         ' Next Line
        Select Case giGarmentType
            Case 3, 8, 14, 16, 18
                Select Case udtStyleText.LStyle                         ' Bell Garment
                    Case "Flounced"
                        ' For a flounced lower style the cut count is twice (NumTiers + 2), so one
                        ' tier prints Cut 6.
                        gsPieceName = "Cut " & (udtStyle.NumTiers + 2) * 2
                        DrawTextToAngle(dpP0, 0)                    ' Write the cut count text for a flounce hem
                        ' Last must follow the text call directly so that glEHandle0 is the cut
                        ' text. The copies tagged are one fewer than the printed cut count: Cut 6
                        ' gets 5 and Cut 4 gets 3.
                        bReturnVal = gActiveCAD.Last(glEHandle0)
                        If bReturnVal Then
                            SetNumCopiesXData(glEHandle0, (udtStyle.NumTiers + 2) * 2 - 1)
                        End If
                    Case "Petticoat"
                        ' The petticoat text carries no copy tag.
                        gsPieceName = "Cut as specified in Guide Sheet"
                        DrawTextToAngle(dpP0, 0)
                    Case Else
                        gsPieceName = "Cut 4"
                        DrawTextToAngle(dpP0, 0)                    ' Write Cut 4 text
                        bReturnVal = gActiveCAD.Last(glEHandle0)
                        If bReturnVal Then
                            SetNumCopiesXData(glEHandle0, 3)           ' The Cut 4 text 
                        End If
                End Select
            Case 5, 6
                ' Types 5 and 6 print Cut 2 without a copy tag.
                gsPieceName = "Cut 2"
                DrawTextToAngle(dpP0, 0)                    ' Write Cut 2 text
            Case Else
                gsPieceName = "Cut 4"
                DrawTextToAngle(dpP0, 0)                    ' Write Cut 4 text
                bReturnVal = gActiveCAD.Last(glEHandle0)
                If bReturnVal Then
                    SetNumCopiesXData(glEHandle0, 3)           ' The Cut 4 text 
                End If
        End Select


        ' This chooses the placement point for SeparatePieces. Types 8 and 18 already matched the
        ' first group above but get their own offset here.
        Select Case giGarmentType
            Case 20                                                     ' Indian Garment
                dpP0.X = RuffleLength + 6 : dpP0.Y = -(RuffleWidth * 2)

            Case 5, 6                                                   ' Pants
                dpP0.X = RuffleLength + 6 : dpP0.Y = -(RuffleWidth * 2)

            Case 8, 18
                dpP0.X = 0 : dpP0.Y = -(udtSetting.RuffleWidth * 3)
            Case Else
                Select Case udtStyleText.UStyle                             ' Dress
                    Case "Half Bustle"
                        ' Half Bustle uses a fixed X of 10 and drops 2.25 finished lengths, e.g.
                        ' FinLength 30 gives Y = -67.5.
                        dpP0.X = 10 : dpP0.Y = -(udtSetting.FinLength * 2.25)
                    Case Else
                        ' The default drops below the finished length by three ruffle widths, e.g.
                        ' FinLength 30 and RuffleWidth 2 give Y = -36.
                        dpP0.X = 0 : dpP0.Y = -(udtSetting.FinLength + udtSetting.RuffleWidth * 3)
                End Select
        End Select

        SeparatePieces(142, dpP0)

        ' Seam lines are added only for a positive allowance; zero or a negative value leaves the
        ' outline alone.
        If udtSetting.SeamAll > 0 Then
            AddSeams(142, colRuffle, True)
        End If

    End Sub
    ''' <summary>
    ''' Function to draw circular ruffles for a skirt hemline.
    ''' </summary>
    ''' <remarks></remarks>
    Friend Sub CircularRuffles(ByVal dRuffleWidth As Double)

        gActiveCAD.SetLayer(-1, 142)
        gActiveCAD.SetColor(-1, colRuffle)

        ' Unlike StraightRuffles, a zero width falls back to a fixed 2, not to the settings value.
        If dRuffleWidth = 0 Then dRuffleWidth = 2


        ' --------------------------------------------
        ' Draw the inner and outer circles and cut line
        ' --------------------------------------------

        Dim Radius, RuffleWidth As Double                   ' Dimension radius and ruffle width
        Dim Center As Integer                               ' Dimension center
        ' Center is an Integer set to 0, so every circle and line below is built around the
        ' origin.
        Center = 0                                          ' Set the center to 0
        ' A quarter inch is added for the hem, e.g. 2 becomes 2.25; the same 1/4 in hem is named
        ' in the note written further down.
        RuffleWidth = dRuffleWidth + 0.25                 ' Set the ruffle width to the width + 1/4" hem
        ' Determine the ruffle length

        Select Case giGarmentType
            ' gdRuffleLength is overwritten here and keeps this value for later routines. Types 5
            ' and 6 use one front plus back hem. The listed pant styles of type 20 use the pant
            ' hem circumference. Every other case doubles front plus back, e.g. 10 + 10 gives 40.
            Case 5, 6
                gdRuffleLength = gdFHemline + gdBHemline
            Case 20
                Select Case udtStyleText.UStyle
                    Case "Afghan Pants", "Churidaar Pants", "Dhoti Pants", "Harem Pants", "Leggings", "Patiala Pants", "Patiyala Salwaar Pants", _
                            "Pegged Harem Pants", "Salwaar Pants", "Slim Harem Pants", "Tulip Pants", "Wrap Over Pants", "Yoked Harem Pants"

                        gdRuffleLength = udtSetting.PantHemCir
                    Case Else
                        gdRuffleLength = (gdFHemline + gdBHemline) * 2
                End Select
            Case Else
                gdRuffleLength = (gdFHemline + gdBHemline) * 2
        End Select

        ' 6.28318530717958 is 2π, so Radius is the radius of a circle whose circumference equals
        ' the hem length. Non-flounced styles first add a seam allowance at each end. Example: 40
        ' + 2 × 0.5 = 41 gives a radius of about 6.53.
        Select Case udtStyleText.LStyle
            Case "Flounced"
                Dim Circ = gdRuffleLength
                Radius = Circ / 6.28318530717958
            Case Else
                Dim Circ = gdRuffleLength + (udtSetting.SeamAll * 2)
                Radius = Circ / 6.28318530717958
        End Select

        dpP0.X = Center : dpP0.Y = Center
        ' The inner circle is given the origin and a point Radius to its left, in the ruffle
        ' colour.
        dpP1.X = Center - Radius : dpP1.Y = Center
        AddCircleBP(dpP0, dpP1)

        ' The outer circle is drawn in the seam colour, RuffleWidth further out. For example, 6.53
        ' + 2.25 gives about 8.78.
        gActiveCAD.SetColor(-1, colSeams)

        dpP0.X = Center : dpP0.Y = Center
        dpP1.X = Center - Radius - RuffleWidth : dpP1.Y = Center
        AddCircleBP(dpP0, dpP1)


        ' These tags go on the outer circle, the last entity drawn. Flounced bell-style types get
        ' NumTiers + 1 copies, so one tier gives 2; a NumTiers outside 1 to 3 gets no tag. Other
        ' lower styles, and types 2, 4 and 7, are marked not to copy. Types 5 and 6 and any
        ' unlisted type get no tag.
        Select Case giGarmentType
            Case 3, 8, 16, 18
                Select Case udtStyleText.LStyle
                    Case "Flounced"
                        Select Case udtStyle.NumTiers
                            Case 1
                                bReturnVal = gActiveCAD.Last(glEHandle0)
                                If bReturnVal Then
                                    SetNumCopiesXData(glEHandle0, 2)
                                End If

                            Case 2
                                bReturnVal = gActiveCAD.Last(glEHandle0)
                                If bReturnVal Then
                                    SetNumCopiesXData(glEHandle0, 3)
                                End If

                            Case 3
                                bReturnVal = gActiveCAD.Last(glEHandle0)
                                If bReturnVal Then
                                    SetNumCopiesXData(glEHandle0, 4)
                                End If
                        End Select
                    Case Else
                        bReturnVal = gActiveCAD.Last(glEHandle0)
                        If bReturnVal Then
                            SetDoNotCopyXData(glEHandle0)
                        End If
                End Select
            Case 2, 4, 7
                bReturnVal = gActiveCAD.Last(glEHandle0)
                If bReturnVal Then
                    SetDoNotCopyXData(glEHandle0)
                End If
            Case 5, 6

        End Select

        ' Draw the cut line, finished edges, and text.

        dpP0.X = Center - Radius + udtSetting.SeamAll : dpP0.Y = Center
        ' The radial cut line runs along the negative X axis. It starts SeamAll inside the inner
        ' circle and ends on the outer circle.
        dpP1.X = Center - Radius - RuffleWidth : dpP1.Y = Center
        AddLineBP(dpP0, dpP1)

        ' With a seam allowance, a third circle of radius Radius - SeamAll is drawn inside the
        ' inner one, where the cut line begins.
        If udtSetting.SeamAll > 0 Then
            dpP0.X = Center : dpP0.Y = Center
            dpP1.X = Center - Radius + udtSetting.SeamAll : dpP1.Y = Center
            AddCircleBP(dpP0, dpP1)
        End If

        ' ----------------------------------------
        ' Add notes on the drawing for the ruffle.
        ' ----------------------------------------

        dpP0.X = Center : dpP0.Y = Center
        ' The labels start at the shared centre and step downward.
        DrawText(dpP0, 142)

        dpP0.Y = dpP0.Y - 1                                         ' Next Line
        Select Case giGarmentType
            Case 3, 8, 16, 18
                Select Case udtStyleText.LStyle
                    Case "Flounced"
                        ' The printed cut count is NumTiers + 2 (Cut 3 for one tier), one more
                        ' than the copies tagged above. This line drops a further 0.375.
                        gsPieceName = "Cut " & (udtStyle.NumTiers + 2)
                        dpP0.Y = dpP0.Y - 0.375
                        DrawTextToAngle(dpP0, 0)                    ' Write the cut count text for a flounce hem
                End Select
        End Select

        ' The hem note is written for every garment type, 0.25 below the previous line.
        gsPieceName = "1/4 in, (0.6 cm) Hem"
        dpP0.Y = dpP0.Y - 0.25
        DrawTextToAngle(dpP0, 0)

        ' This sets the placement point for SeparatePieces. Type 5 and unlisted types leave dpP0
        ' at the last text position. For types 3 and 16 the point follows udtStyle.ULength, and
        ' values outside 0 to 4 also keep the text position.
        Select Case giGarmentType
            Case 2, 4, 7
                dpP0.X = -3 : dpP0.Y = -(udtSetting.FinLength + udtSetting.HemWidth + udtSetting.RuffleWidth * 7)
            Case 3, 16
                Select Case udtStyle.ULength
                    Case 0
                        dpP0.X = -(udtSetting.FinLength / 2) : dpP0.Y = - _
                            (udtSetting.FinLength * 1.75)
                    Case 1, 2
                        dpP0.X = -3 : dpP0.Y = -(udtSetting.FinLength / 2)
                    Case 3, 4
                        dpP0.X = -(udtSetting.FinLength + 3) : dpP0.Y = -(udtSetting.FinLength * 1.5)
                End Select
            Case 20
                dpP0.X = 20
                dpP0.Y = 10
            Case 6
                dpP0.X = 12
                dpP0.Y = 8
            Case 8
                dpP0.X = udtSetting.FinLength
                dpP0.Y = 3

            Case 5
        End Select

        SeparatePieces(142, dpP0)

    End Sub
    ''' <summary>
    ''' Function to draw a template for a pointed ruffle.
    ''' </summary>
    ''' <remarks></remarks>
    Friend Sub PointedTemplate()

        gActiveCAD.SetLayer(-1, 142)
        gActiveCAD.SetColor(-1, colRuffle)

        ' A zero setting is replaced with 2 inside udtSetting itself, so every later routine that
        ' reads RuffleWidth sees 2.
        If udtSetting.RuffleWidth = 0 Then udtSetting.RuffleWidth = 2


        Dim RuffleLength, Width, LenOffset, NumRuff, TotLength, Inc, Gathers As Double                         ' Set up variables
        ' The template shows four points, each Width wide, so TotLength is 4 × Width, e.g. 8 for
        ' the default 2. The points hang from the top line at Y = LenOffset = 2 down to Y = 0.
        RuffleLength = gdRuffleLength
        Width = udtSetting.RuffleWidth
        LenOffset = 2.0#                                                ' Set offset distance
        NumRuff = RuffleLength / Width                                  ' Number of ruffle points
        TotLength = 4 * Width                                           ' Total length of the template
        Inc = Width                                                     ' Width of each ruffle point
        Gathers = 4

        gActiveCAD.SetColor(-1, colSeams)
        ' The fold-over line sits SeamAll above the top line and overhangs each end by 0.25. It is
        ' drawn in the seam colour and tagged not to copy before anything else is drawn.
        dpP0.X = -0.25                                                  ' Fold-over line
        dpP0.Y = LenOffset + udtSetting.SeamAll
        dpP1.X = TotLength + 0.25
        dpP1.Y = LenOffset + udtSetting.SeamAll
        AddLineBP(dpP0, dpP1)

        bReturnVal = gActiveCAD.Last(glEHandle0)
        If bReturnVal Then
            SetDoNotCopyXData(glEHandle0)
        End If

        gActiveCAD.SetColor(-1, colRuffle)

        ' The top line and the two short end lines enclose the strip between LenOffset and the
        ' fold-over line.
        dpP0.X = 0                                                      ' Draw the top side of the template
        dpP0.Y = LenOffset
        dpP1.X = TotLength
        dpP1.Y = LenOffset
        AddLineBP(dpP0, dpP1)

        dpP0.X = 0                                                      ' Draw the left side of the template
        dpP0.Y = LenOffset
        dpP1.X = 0
        dpP1.Y = LenOffset + udtSetting.SeamAll
        AddLineBP(dpP0, dpP1)

        dpP0.X = TotLength                                              ' Draw the right side of the template
        dpP0.Y = LenOffset
        dpP1.X = TotLength
        dpP1.Y = LenOffset + udtSetting.SeamAll
        AddLineBP(dpP0, dpP1)

        ' Each pass draws one V, from the base corners at Y = LenOffset to the midpoint on Y = 0.
        ' With Width 2 the points span 0–2, 2–4, 4–6 and 6–8, with tips at 1, 3, 5 and 7.
        Dim StartPt = 0.0
        Dim EndPt = Inc
        Dim value = 1
        While value <= Gathers

            dpP0.X = 0 + StartPt                                        ' Draw the left side of the point
            dpP0.Y = LenOffset
            dpP1.X = (EndPt + StartPt) / 2
            dpP1.Y = 0
            AddLineBP(dpP0, dpP1)

            dpP0.X = EndPt : dpP0.Y = LenOffset                         ' Draw the right side of the point
            dpP1.X = (EndPt + StartPt) / 2 : dpP1.Y = 0
            AddLineBP(dpP0, dpP1)

            ' StartPt is recomputed from the counter while EndPt advances by Width, so both move
            ' one Width per pass. After the fourth pass EndPt is 10 for the default width.
            StartPt = Width * value
            EndPt = EndPt + Width
            value += 1
        End While

        ' Draw the marked line

        StartPt = 0.0
        ' The loop state is reset and the same four points are drawn 0.559 lower in the seam
        ' colour as the marked line.
        EndPt = Inc
        gActiveCAD.SetColor(-1, colSeams)
        value = 1
        While value <= Gathers

            dpP0.X = 0 + StartPt                                        ' Draw the left side of the point
            dpP0.Y = LenOffset - 0.559
            dpP1.X = (EndPt + StartPt) / 2
            dpP1.Y = -0.559
            AddLineBP(dpP0, dpP1)

            dpP0.X = EndPt : dpP0.Y = LenOffset - 0.559                 ' Draw the right side of the point
            dpP1.X = (EndPt + StartPt) / 2 : dpP1.Y = -0.559
            AddLineBP(dpP0, dpP1)

            StartPt = Width * value
            EndPt = EndPt + Width
            value += 1
        End While

        ' A short marking line sits 0.25 outside the left end of the template, from the fold-over
        ' line down to just below the top line.
        dpP0.X = -0.25 : dpP0.Y = LenOffset + udtSetting.SeamAll       ' Draw the center marking line
        dpP1.X = -0.25 : dpP1.Y = LenOffset - 0.059
        AddLineBP(dpP0, dpP1)
        dpP0.X = -0.25 : dpP0.Y = LenOffset - 0.059
        dpP0.X = 0 : dpP0.Y = LenOffset - 0.559
        AddLineBP(dpP0, dpP1)

        ' EndPt - Width recovers the right end of the last point (10 - 2 = 8 for the default
        ' width), so this marking mirrors the left one at TotLength + 0.25.
        dpP0.X = EndPt - Width + 0.25 : dpP0.Y = LenOffset + udtSetting.SeamAll       ' Draw the center marking line
        dpP1.X = EndPt - Width + 0.25 : dpP1.Y = LenOffset - 0.059
        AddLineBP(dpP0, dpP1)
        dpP0.X = EndPt - Width + 0.25 : dpP0.Y = LenOffset - 0.059
        dpP0.X = EndPt - Width : dpP0.Y = LenOffset - 0.559
        AddLineBP(dpP0, dpP1)


        dpP0.X = 0.25 : dpP0.Y = LenOffset
        gsPieceName = "Pointed Template"
        DrawText(dpP0, 142)

        ' The placement point is fixed at (7, 0) whatever the template size.
        dpP0.X = 7 : dpP0.Y = 0

        SeparatePieces(142, dpP0)

    End Sub
    ''' <summary>
    ''' Function to draw a template for a scalloped ruffle.
    ''' </summary>
    ''' <remarks></remarks>
    Friend Sub ScallopedTemplate()

        gActiveCAD.SetLayer(-1, 142)
        gActiveCAD.SetColor(-1, colRuffle)

        ' As in PointedTemplate, a zero width is written back into udtSetting as 2 and persists
        ' for later routines.
        If udtSetting.RuffleWidth = 0 Then udtSetting.RuffleWidth = 2


        Dim RuffleLength, Width, LenOffset, NumRuff, TotLength, Inc, Gathers As Double                                  ' Set up variables
        RuffleLength = gdRuffleLength
        ' Each scallop has a fixed span of 2, so TotLength is always 8. The depth comes from the
        ' ruffle width: LenOffset is the height of the top line, and the scallops reach down to Y
        ' = 0.
        Width = 2.0#
        LenOffset = udtSetting.RuffleWidth                              ' Set offset distance
        NumRuff = RuffleLength / Width                                  ' Number of ruffle points
        TotLength = 4 * Width                                           ' Total length of the template
        Inc = Width                                                     ' Width of each ruffle point
        Gathers = 4

        gActiveCAD.SetColor(-1, colSeams)
        dpP0.X = -0.25                                                  ' Fold-over line
        dpP0.Y = LenOffset + udtSetting.SeamAll
        dpP1.X = TotLength + 0.25
        dpP1.Y = LenOffset + udtSetting.SeamAll
        AddLineBP(dpP0, dpP1)

        bReturnVal = gActiveCAD.Last(glEHandle0)
        If bReturnVal Then
            SetDoNotCopyXData(glEHandle0)
        End If

        gActiveCAD.SetColor(-1, colRuffle)

        dpP0.X = 0                                                      ' Draw the top side of the template
        dpP0.Y = LenOffset
        dpP1.X = TotLength
        dpP1.Y = LenOffset
        AddLineBP(dpP0, dpP1)

        dpP0.X = 0                                                      ' Draw the left side of the template
        dpP0.Y = LenOffset
        dpP1.X = 0
        dpP1.Y = LenOffset + udtSetting.SeamAll
        AddLineBP(dpP0, dpP1)

        dpP0.X = TotLength                                              ' Draw the right side of the template
        dpP0.Y = LenOffset
        dpP1.X = TotLength
        dpP1.Y = LenOffset + udtSetting.SeamAll
        AddLineBP(dpP0, dpP1)

        Dim StartPt = 0.0
        Dim EndPt = Inc
        Dim value = 1
        Dim PTStart, pcenter, PTEnd As Point2d

        ' Each pass draws one arc from the scallop's left end to its right end, through pcenter.
        ' Locate derives pcenter from the left end, the low midpoint and 0.25. The passes cover X
        ' 0–2, 2–4, 4–6 and 6–8.
        While value <= Gathers

            dpP0.X = 0 + StartPt                                        ' Left end of the scallop
            dpP0.Y = LenOffset
            dpP1.X = (EndPt + StartPt) / 2
            dpP1.Y = 0
            PTStart.X = dpP0.X : PTStart.Y = dpP0.Y
            Locate(dpP0, dpP1, 0.25, pcenter)
            dpP0.X = EndPt : dpP0.Y = LenOffset                         ' Right end of the scallop
            PTEnd.X = dpP0.X : PTEnd.Y = dpP0.Y
            AddArcBP(PTStart, pcenter, PTEnd)                           ' Draw the scallop
            ' Both loop ends advance by Width per pass, so EndPt finishes at 10 and the right
            ' marking below lands at 8.25.
            StartPt = Width * value
            EndPt = EndPt + Width
            value += 1
        End While

        ' Draw the marked line

        StartPt = 0.0
        ' The loop state is reset and the scallops are repeated 0.559 lower in the seam colour as
        ' the marked line.
        EndPt = Inc
        gActiveCAD.SetColor(-1, colSeams)
        value = 1

        While value <= Gathers

            dpP0.X = 0 + StartPt                                        ' Left end of the scallop
            dpP0.Y = LenOffset - 0.559
            dpP1.X = (EndPt + StartPt) / 2
            dpP1.Y = -0.559
            PTStart.X = dpP0.X : PTStart.Y = dpP0.Y
            Locate(dpP0, dpP1, 0.25, pcenter)
            dpP0.X = EndPt : dpP0.Y = LenOffset - 0.559                 ' Right end of the scallop
            PTEnd.X = dpP0.X : PTEnd.Y = dpP0.Y
            AddArcBP(PTStart, pcenter, PTEnd)                           ' Draw the scallop

            StartPt = Width * value
            EndPt = EndPt + Width
            value += 1
        End While

        ' A short marking line sits 0.25 outside the left end, from the fold-over line down to
        ' just below the top line.
        dpP0.X = -0.25 : dpP0.Y = LenOffset + udtSetting.SeamAll       ' Draw the center marking line
        dpP1.X = -0.25 : dpP1.Y = LenOffset - 0.059
        AddLineBP(dpP0, dpP1)
        dpP0.X = -0.25 : dpP0.Y = LenOffset - 0.059
        dpP0.X = 0 : dpP0.Y = LenOffset - 0.559
        AddLineBP(dpP0, dpP1)

        ' EndPt - Width is 8, the right end of the last scallop, so this marking mirrors the left
        ' one.
        dpP0.X = EndPt - Width + 0.25 : dpP0.Y = LenOffset + udtSetting.SeamAll       ' Draw the center marking line
        dpP1.X = EndPt - Width + 0.25 : dpP1.Y = LenOffset - 0.059
        AddLineBP(dpP0, dpP1)
        dpP0.X = EndPt - Width + 0.25 : dpP0.Y = LenOffset - 0.059
        dpP0.X = EndPt - Width : dpP0.Y = LenOffset - 0.559
        AddLineBP(dpP0, dpP1)


        dpP0.X = 0.25 : dpP0.Y = LenOffset
        gsPieceName = "Scalloped Template"
        DrawText(dpP0, 142)

        dpP0.X = 7 : dpP0.Y = 0

        SeparatePieces(142, dpP0)

    End Sub
    ''' <summary>
    ''' Function to draw a triangle godet hemline.
    ''' </summary>
    ''' <remarks></remarks>
    Friend Sub TriangleGodet()

        Dim Ang As Double                                                                   ' Declare an angle variable
        Dim PtStart, pEnd2 As Point2d                                                       ' Declare radius points

        gActiveCAD.SetLayer(-1, 142)
        gActiveCAD.SetColor(-1, colRuffle)

        ' The apex is at (0, GodetHeight) and the centre line runs down to the origin. Both legs
        ' are GodetHeight long, so their ends lie on a circle through the origin.
        dpP0.X = 0 : dpP0.Y = udtSetting.GodetHeight
        dpP1.X = 0 : dpP1.Y = 0

        ' Ang is derived from half the godet width, so turning the centre line by +Ang and by -Ang
        ' spreads the two legs across the full width.
        Ang = INCHtoRAD(dpP0, dpP1, udtSetting.GodetWidth / 2)                              ' Convert the width to radians

        LinePt(dpP0, dpP1, udtSetting.GodetHeight, Ang, PtStart)                            ' Locate the left end of the radians
        LinePt(dpP0, dpP1, udtSetting.GodetHeight, -Ang, pEnd2)                             ' Locate the right end of the radians

        AddLineBP(dpP0, PtStart)                                                         ' Draw the radians

        ' Only the first leg is tagged not to copy. Its handle is read before the second leg is
        ' drawn.
        bReturnVal = gActiveCAD.Last(glEHandle0)
        If bReturnVal Then
            SetDoNotCopyXData(glEHandle0)
        End If

        AddLineBP(dpP0, pEnd2)                                                           ' Draw the radians
        ' The hem arc runs from the end of one leg, through the origin, to the end of the other.
        AddArcBP(PtStart, dpP1, pEnd2)                                                      ' Draw the arc

        If udtSetting.SeamAll > 0 Then
            AddSeams(142, colRuffle, True)     ' Add seams
        End If

        ' Type 14 labels the piece Gore; every other type labels it Godet.
        Select Case giGarmentType
            Case 14
                gsPieceName = "Gore"
            Case Else
                gsPieceName = "Godet"
        End Select

        dpP0.X = 0 : dpP0.Y = 2
        DrawText(dpP0, 142)

        ' Placement depends on type 14 first, then on the lower style Asymmetrical, then on the
        ' upper style Yoked with Placket.
        Select Case giGarmentType
            Case 14
                dpP0.X = 14
                dpP0.Y = -udtSetting.FinLength
            Case Else
                Select Case udtStyleText.LStyle                         ' Bell Garment
                    Case "Asymmetrical"
                        dpP0.X = 18 : dpP0.Y = 0
                    Case Else
                        Select Case udtStyleText.UStyle                         ' Dress
                            Case "Yoked with Placket"
                                dpP0.X = 25 : dpP0.Y = -(udtSetting.FinLength + 6)
                            Case Else
                                dpP0.X = 10 : dpP0.Y = 0
                        End Select

                End Select
        End Select

        SeparatePieces(142, dpP0)

    End Sub
    ''' <summary>
    ''' Function to draw a circular godet hemline.
    ''' </summary>
    ''' <remarks></remarks>
    Friend Sub CircularGodet()

        gActiveCAD.SetLayer(-1, 142)
        gActiveCAD.SetColor(-1, colRuffle)

        ' ---------------------------
        ' Draw circle for godet panel
        ' ---------------------------

        dpP0.X = 0 : dpP0.Y = udtSetting.GodetHeight
        ' The circle is centred at (0, GodetHeight) and passes through the origin, so its radius
        ' is GodetHeight. It is tagged not to copy straight away.
        dpP1.X = 0 : dpP1.Y = 0
        AddCircleBP(dpP0, dpP1)

        bReturnVal = gActiveCAD.Last(glEHandle0)
        If bReturnVal Then
            SetDoNotCopyXData(glEHandle0)
        End If


        ' The markings use the same centre and rim point as the circle, and the filled marking
        ' sits on the centre.
        DrawMarkings(dpP0, dpP1)
        FilledCircleMarking(dpP0)

        dpP0.X = 0.5 : dpP0.Y = 2
        gsPieceName = "Godet"
        DrawText(dpP0, 142)

        If udtSetting.SeamAll > 0 Then
            ' The seam circle keeps the centre and passes SeamAll below the origin, giving a
            ' radius of GodetHeight + SeamAll.
            dpP0.X = 0 : dpP0.Y = udtSetting.GodetHeight
            dpP1.X = 0 : dpP1.Y = -udtSetting.SeamAll
            AddCircleBP(dpP0, dpP1)
        End If

        ' The placement point is three godet heights to the right, e.g. 18 for a height of 6.
        dpP0.X = udtSetting.GodetHeight * 3 : dpP0.Y = 0
        SeparatePieces(142, dpP0)

    End Sub
    ''' <summary>
    ''' Function to draw a semi-circular godet hemline.
    ''' </summary>
    ''' <remarks></remarks>
    Friend Sub SemiCircleGodet()

        gActiveCAD.SetLayer(-1, 142)
        gActiveCAD.SetColor(-1, colRuffle)

        ' The straight base runs from (2 × GodetHeight, 0) back to the origin. It is tagged not to
        ' copy before the arc is drawn.
        dpP0.X = udtSetting.GodetHeight * 2 : dpP0.Y = 0
        dpP1.X = 0 : dpP1.Y = 0
        AddLineBP(dpP0, dpP1)

        bReturnVal = gActiveCAD.Last(glEHandle0)
        If bReturnVal Then
            SetDoNotCopyXData(glEHandle0)
        End If

        ' The arc passes through the top point (GodetHeight, GodetHeight) and joins both ends of
        ' the base, forming a half circle of radius GodetHeight centred at (GodetHeight, 0). The
        ' filled marking is placed at that centre.
        dpP0.X = udtSetting.GodetHeight * 2 : dpP0.Y = 0
        dpP1.X = udtSetting.GodetHeight : dpP1.Y = udtSetting.GodetHeight
        dpP2.X = 0 : dpP2.Y = 0

        AddArcBP(dpP0, dpP1, dpP2)
        dpP0.X = udtSetting.GodetHeight : dpP0.Y = 0
        FilledCircleMarking(dpP0)

        dpP0.X = udtSetting.GodetHeight : dpP0.Y = udtSetting.GodetHeight / 2
        gsPieceName = "Godet"
        DrawText(dpP0, 142)

        If udtSetting.SeamAll > 0 Then
            ' Seam lines are drawn by hand here rather than with AddSeams. The base drops to
            ' -SeamAll and widens by SeamAll at each side, and the arc's top point rises by
            ' SeamAll.
            dpP0.X = (udtSetting.GodetHeight * 2) + udtSetting.SeamAll : dpP0.Y = -udtSetting.SeamAll
            dpP1.X = -udtSetting.SeamAll : dpP1.Y = -udtSetting.SeamAll
            AddLineBP(dpP0, dpP1)

            dpP0.X = udtSetting.GodetHeight * 2 + udtSetting.SeamAll : dpP0.Y = -udtSetting.SeamAll
            dpP1.X = udtSetting.GodetHeight : dpP1.Y = udtSetting.GodetHeight + udtSetting.SeamAll
            dpP2.X = -udtSetting.SeamAll : dpP2.Y = -udtSetting.SeamAll
            AddArcBP(dpP0, dpP1, dpP2)
        End If

        dpP0.X = udtSetting.GodetHeight + 2 : dpP0.Y = 0
        SeparatePieces(142, dpP0)

    End Sub
    ''' <summary>
    ''' Function to draw a rounded godet hemline.
    ''' </summary>
    ''' <remarks></remarks>
    Friend Sub DrawRoundedGodet()

        Dim Ang, LineLen As Double                          ' Declare a theta angle variable
        Dim RadStartPt, RadEndPt, RadEndPt2 As Point2d      ' Declare radius points

        gActiveCAD.SetLayer(-1, 142)
        gActiveCAD.SetColor(-1, colRuffle)

        ' Both side lines start 0.75 below GodetHeight. Ang comes from a fixed width of 2 on that
        ' line, not from GodetWidth.
        dpP0.X = 0 : dpP0.Y = udtSetting.GodetHeight - 0.75
        dpP1.X = 0 : dpP1.Y = 0                                             ' First Center Line
        Ang = INCHtoRAD(dpP0, dpP1, 2)                                      ' Convert the width to radians

        dpP0.X = 0 : dpP0.Y = udtSetting.GodetHeight - 0.75
        dpP1.X = 0 : dpP1.Y = 0                                             ' First Center Line
        ' LineLen equals GodetHeight - 0.75, so each leg is as long as its vertical centre line.
        LineLen = LINELENGTH(dpP0, dpP1)                                    ' Determine the length of the line

        ' The leg at X = 0 turns by -Ang and the leg at X = GodetWidth turns by +Ang, so the two
        ' legs lean in opposite directions.
        LinePt(dpP0, dpP1, LineLen, -Ang, RadEndPt2)                        ' Locate the right end of the radians
        AddLineBP(dpP0, RadEndPt2)                                          ' Draw the right radians

        dpP0.X = udtSetting.GodetWidth : dpP0.Y = udtSetting.GodetHeight - 0.75
        dpP1.X = udtSetting.GodetWidth : dpP1.Y = 0                         ' Second Center Line
        LineLen = LINELENGTH(dpP0, dpP1)                                    ' Determine the length of the line

        LinePt(dpP0, dpP1, LineLen, Ang, RadEndPt)                          ' Locate the left end of the radians
        AddLineBP(dpP0, RadEndPt)                                           ' Draw the left radians

        ' The top arc joins both leg tops at GodetHeight - 0.75 and rises through (GodetWidth / 2,
        ' GodetHeight), giving 0.75 of curve at the middle.
        dpP0.X = 0 : dpP0.Y = udtSetting.GodetHeight - 0.75
        RadStartPt.X = udtSetting.GodetWidth / 2 : RadStartPt.Y = 0
        dpP1.X = RadStartPt.X : dpP1.Y = RadStartPt.Y + udtSetting.GodetHeight               ' Point of the arc
        dpP2.X = udtSetting.GodetWidth : dpP2.Y = udtSetting.GodetHeight - 0.75
        AddArcBP(dpP0, dpP1, dpP2)                                                           ' Draw an arc

        dpP0.X = 0 : dpP0.Y = 1
        gsPieceName = "Godet"
        DrawText(dpP0, 142)

        If udtSetting.SeamAll > 0 Then
            AddSeams(142, colRuffle, True)
        End If

        ' The placement point is fixed at (15, 0).
        dpP0.X = 15 : dpP0.Y = 0
        SeparatePieces(142, dpP0)

    End Sub
    ''' <summary>
    ''' Function to draw a hemline for a graduated flounce.
    ''' </summary>
    ''' <remarks></remarks>
    Friend Sub OffsetFlounceHemline()

        Dim RuffleWidth, Radius As Double                                   ' Set up variables for the ruffle

        gActiveCAD.SetLayer(-1, 142)
        gActiveCAD.SetColor(-1, colRuffle)                                  ' Set the marginal procedure colors

        ' A zero width is written back into udtSetting as 2 and persists for later routines.
        If udtSetting.RuffleWidth = 0 Then udtSetting.RuffleWidth = 2

        ' gdRuffleLength is overwritten with one front plus back hem. The circumference doubles it
        ' and adds two seam allowances, e.g. 20 × 2 + 1 = 41, for a radius of about 6.53.
        gdRuffleLength = gdFHemline + gdBHemline
        RuffleWidth = udtSetting.RuffleWidth
        Dim Circ = (gdRuffleLength * 2) + (udtSetting.SeamAll * 2)
        Radius = Circ / 6.28318530717958

        dpP0.X = 0 : dpP0.Y = 0
        ' The first circle is given the origin and a point Radius below it, in the ruffle colour.
        dpP1.X = 0 : dpP1.Y = -Radius
        AddCircleBP(dpP0, dpP1)


        gActiveCAD.SetColor(-1, colSeams)
        dpP0.X = 0 : dpP0.Y = -Radius
        ' The second circle, in the seam colour, is given (0, -Radius) as its first point instead
        ' of the origin. Its second point lies RuffleWidth beyond the top of the first circle.
        dpP1.X = 0 : dpP1.Y = Radius + RuffleWidth
        AddCircleBP(dpP0, dpP1)


        dpP0.X = 0 : dpP0.Y = Radius - udtSetting.SeamAll
        dpP1.X = 0 : dpP1.Y = Radius + RuffleWidth
        ' This cut line starts SeamAll inside the top of the first circle and ends at the second
        ' circle's upper point. It is tagged not to copy.
        AddLineBP(dpP0, dpP1)

        bReturnVal = gActiveCAD.Last(glEHandle0)
        If bReturnVal Then
            SetDoNotCopyXData(glEHandle0)
        End If

        If udtSetting.SeamAll > 0 Then
            ' With an allowance, a seam-colour circle of radius Radius - SeamAll is added inside.
            ' The colour then switches back, and a ruffle-colour circle stopping 0.25 short of the
            ' second circle's upper point is added.
            dpP0.X = 0 : dpP0.Y = 0
            dpP1.X = 0 : dpP1.Y = -Radius + udtSetting.SeamAll
            AddCircleBP(dpP0, dpP1)
            gActiveCAD.SetColor(-1, colRuffle)
            dpP0.X = 0 : dpP0.Y = -Radius
            dpP1.X = 0 : dpP1.Y = Radius + RuffleWidth - 0.25
            AddCircleBP(dpP0, dpP1)
        End If

        dpP0.X = Radius + 0.5 : dpP0.Y = 0
        gsPieceName = "Graduated Ruffle"
        DrawText(dpP0, 142)

        ' The placement point is three radii to the right.
        dpP0.X = Radius * 3 : dpP0.Y = 0
        SeparatePieces(142, dpP0)

    End Sub
    ''' <summary>
    ''' Function to draw a handkerchief hemline.
    ''' </summary>
    ''' <remarks></remarks>
    Friend Sub HandkerchiefFlounce(ByVal dRuffleWidth As Double)

        Dim rad1, rad2, rad3 As Double
        Dim Firsttext As Point2d
        gActiveCAD.SetLayer(-1, 142)
        gActiveCAD.SetColor(-1, colRuffle)                  ' Set the marginal procedure colors

        ' rad3 is a hem length plus two seam allowances. The listed pant styles of type 20, types
        ' 5 and 6, and flounced types 3 and 8 use twice front plus back; every other case uses
        ' gdRuffleLength unchanged.
        Select Case giGarmentType
            Case 20
                Select Case udtStyleText.UStyle
                    Case "Afghan Pants", "Churidaar Pants", "Dhoti Pants", "Harem Pants", "Leggings", "Patiala Pants", "Patiyala Salwaar Pants", _
                            "Pegged Harem Pants", "Salwaar Pants", "Slim Harem Pants", "Tulip Pants", "Wrap Over Pants", "Yoked Harem Pants"
                        rad3 = ((gdFHemline + gdBHemline) * 2) + (udtSetting.SeamAll * 2)
                    Case Else
                        rad3 = (gdRuffleLength * 1) + (udtSetting.SeamAll * 2)
                End Select
            Case 5, 6
                rad3 = (gdFHemline + gdBHemline) * 2 + (udtSetting.SeamAll * 2)
            Case 3, 8
                If udtStyleText.LStyle = "Flounced" Then
                    rad3 = ((gdFHemline + gdBHemline) * 2) + (udtSetting.SeamAll * 2)
                Else
                    rad3 = (gdRuffleLength * 1) + (udtSetting.SeamAll * 2)
                End If

            Case Else
                rad3 = (gdRuffleLength * 1) + (udtSetting.SeamAll * 2)
        End Select

        ' rad1 = rad3 / 2π × 2, which is rad3 / π, so 41 gives about 13.05. rad2 is the given
        ' ruffle width plus a 0.25 hem.
        rad1 = ((rad3 / 6.28318530717958) * 2)
        rad2 = dRuffleWidth + 0.25

        dpP0.X = 0.0 : dpP0.Y = 0.0
        dpP1.X = 0.0 : dpP1.Y = -rad1
        dpP2.X = rad1 : dpP2.Y = 0.0

        ' Firsttext is the point rad1 from the origin at gd45Angle. It serves as the middle point
        ' of the inner arc from (0, -rad1) to (rad1, 0).
        LinePt(dpP0, dpP1, rad1, gd45Angle, Firsttext)

        AddArcBP(dpP1, Firsttext, dpP2)      'Draw the inner arc
        ' The straight edges form a square corner of side rad1 + rad2 in the lower right quadrant,
        ' closing onto both ends of the inner arc.
        dpP0.X = 0.0 : dpP0.Y = -rad1
        dpP1.X = 0.0 : dpP1.Y = -(rad1 + rad2)
        AddLineBP(dpP0, dpP1)
        dpP0.X = 0.0 : dpP0.Y = -(rad1 + rad2)
        dpP1.X = rad1 + rad2 : dpP1.Y = -(rad1 + rad2)
        AddLineBP(dpP0, dpP1)
        dpP0.X = rad1 : dpP0.Y = 0.0
        dpP1.X = rad1 + rad2 : dpP1.Y = 0
        AddLineBP(dpP0, dpP1)         'Draw the outer square 
        dpP0.X = rad1 + rad2 : dpP0.Y = -(rad1 + rad2)
        dpP1.X = rad1 + rad2 : dpP1.Y = 0
        AddLineBP(dpP0, dpP1)        'Draw the outer square
        If udtSetting.SeamAll > 0 Then
            AddSeams(142, colRuffle, True)
        End If                                                          'Add the seams
        ' ----------------------------------------
        ' Add notes on the drawing for the ruffle.
        ' ----------------------------------------

        dpP0.X = rad1 : dpP0.Y = -rad1
        ' The label sits at (rad1, -rad1), the corner of the inner arc's bounding square.
        gsPieceName = "Front/Back"
        DrawText(dpP0, 142)                                              'Pattern name 

        dpP0.Y = dpP0.Y - 1                                              ' Next Line
        ' Here each branch calls SeparatePieces itself with its own placement. Flounced types 3
        ' and 8 also tag (NumTiers + 2) × 2 - 1 copies on the cut text.
        Select Case giGarmentType
            Case 20                                                     ' Indian Garment BodyType
                gsPieceName = "Cut 2"
                DrawTextToAngle(dpP0, 0)                    ' Write Cut 2 text
                dpP0.X = 20 : dpP0.Y = 20
                SeparatePieces(142, dpP0)
            Case 3, 8

                Select Case udtStyleText.LStyle                         ' Bell Garment
                    Case "Flounced"
                        gsPieceName = "Cut " & (udtStyle.NumTiers + 2) * 2
                        DrawTextToAngle(dpP0, 0)                    ' Write the cut count text for a flounce hem
                        bReturnVal = gActiveCAD.Last(glEHandle0)
                        If bReturnVal Then
                            SetNumCopiesXData(glEHandle0, (udtStyle.NumTiers + 2) * 2 - 1)
                        End If
                        ' Both type 3 and type 8 placements sit left of the origin by the body
                        ' width plus 10.
                        dpP0.X = -(gdBodyWidth + 10) : dpP0.Y = 0
                        SeparatePieces(142, dpP0)
                    Case Else
                        gsPieceName = "Cut 2"
                        DrawTextToAngle(dpP0, 0)                    ' Write Cut 2 text
                        dpP0.X = -(gdBodyWidth + 10) : dpP0.Y = -(udtSetting.FinLength / 2)
                        SeparatePieces(142, dpP0)
                End Select

            Case Else
                gsPieceName = "Cut 2"
                DrawTextToAngle(dpP0, 0)                    ' Write Cut 2 text
                dpP0.X = 10 : dpP0.Y = 20
                SeparatePieces(142, dpP0)
        End Select

    End Sub
    ''' <summary>
    ''' Function to draw a ribbing hemline.
    ''' </summary>
    ''' <remarks></remarks>
    Friend Sub RibbingHem()

        gActiveCAD.SetLayer(-1, 142)
        gActiveCAD.SetColor(-1, colRuffle)

        ' A zero width is written back into udtSetting as 2 and persists for later routines.
        If udtSetting.RuffleWidth = 0 Then udtSetting.RuffleWidth = 2

        ' The ribbing is 90 percent of one front plus back hem, e.g. 30 gives 27. This value also
        ' replaces gdRuffleLength for later routines.
        gdRuffleLength = (((gdFHemline + gdBHemline) * 1)) * 0.9

        Dim RuffleLength, Width As Double                     ' Set up variables for the ruffle length
        RuffleLength = gdRuffleLength                                   ' Set the ruffle length
        Width = udtSetting.RuffleWidth                                  ' Set the ruffle width

        ' The left edge is a centre back line that reaches SeamAll past both the bottom and the
        ' top; the other three sides are plain lines.
        dpP0.X = 0 : dpP0.Y = -udtSetting.SeamAll
        dpP1.X = 0 : dpP1.Y = udtSetting.RuffleWidth + udtSetting.SeamAll
        DrawCB(dpP0, dpP1)

        ' ---------------------------
        ' Draw the finished edges
        ' --------------------------

        dpP0.X = 0 : dpP0.Y = udtSetting.RuffleWidth
        dpP1.X = RuffleLength : dpP1.Y = udtSetting.RuffleWidth
        AddLineBP(dpP0, dpP1)
        dpP0.X = RuffleLength : dpP0.Y = udtSetting.RuffleWidth
        dpP1.X = RuffleLength : dpP1.Y = 0
        AddLineBP(dpP0, dpP1)
        dpP0.X = 0 : dpP0.Y = 0
        dpP1.X = RuffleLength : dpP1.Y = 0
        AddLineBP(dpP0, dpP1)

        dpP0.X = 1 : dpP0.Y = 1
        gsPieceName = "Ribbing"
        DrawText(dpP0, 142)

        ' AddSeams is called with False here, as in the other straight bands, where the circular
        ' and godet pieces pass True.
        If udtSetting.SeamAll > 0 Then
            AddSeams(142, colRuffle, False)
        End If

        ' Type 20 uses a wider fixed offset of 16; every other type uses 6.
        Select Case giGarmentType
            Case 20
                dpP0.X = 16 : dpP0.Y = 0
            Case Else
                dpP0.X = 6 : dpP0.Y = 0
        End Select
        SeparatePieces(142, dpP0)

    End Sub
    ''' <summary>
    ''' Function to draw a pant ribbing hemline.
    ''' </summary>
    ''' <remarks></remarks>
    Friend Sub PantRibbingHem()

        gActiveCAD.SetLayer(-1, 142)
        gActiveCAD.SetColor(-1, colRuffle)

        If udtSetting.RuffleWidth = 0 Then udtSetting.RuffleWidth = 2

        ' Pant ribbing is 80 percent of front plus back hem, e.g. 20 gives 16. This value is also
        ' written back to gdRuffleLength.
        gdRuffleLength = (gdFHemline + gdBHemline) * 0.8

        Dim RuffleLength, Width As Double                     ' Set up variables for the ruffle length
        RuffleLength = gdRuffleLength                                   ' Set the ruffle length
        Width = udtSetting.RuffleWidth                                  ' Set the ruffle width

        ' Unlike RibbingHem, the left edge is a plain line with no seam extension.
        dpP0.X = 0 : dpP0.Y = 0
        dpP1.X = 0 : dpP1.Y = udtSetting.RuffleWidth
        AddLineBP(dpP0, dpP1)

        ' ---------------------------
        ' Draw the finished edges
        ' --------------------------

        dpP0.X = 0 : dpP0.Y = udtSetting.RuffleWidth
        dpP1.X = RuffleLength : dpP1.Y = udtSetting.RuffleWidth
        AddLineBP(dpP0, dpP1)
        dpP0.X = RuffleLength : dpP0.Y = udtSetting.RuffleWidth
        dpP1.X = RuffleLength : dpP1.Y = 0
        AddLineBP(dpP0, dpP1)
        dpP0.X = 0 : dpP0.Y = 0
        dpP1.X = RuffleLength : dpP1.Y = 0
        AddLineBP(dpP0, dpP1)

        dpP0.X = 1 : dpP0.Y = 1
        gsPieceName = "Ribbing"
        DrawText(dpP0, 142)

        If udtSetting.SeamAll > 0 Then
            AddSeams(142, colRuffle, False)
        End If

        ' The placement point is fixed at (6, -5) for every garment type.
        dpP0.X = 6 : dpP0.Y = -5
        SeparatePieces(142, dpP0)

    End Sub
    ''' <summary>
    ''' Function to draw tapered ruffle.
    ''' </summary>
    ''' <remarks></remarks>
    Friend Sub TaperedRuffles()

        Dim RuffleLength, RuffleWidth, Radius As Double
        Dim CirCenterLine1, RadStartPt, RadEndPt As Point2d
        ' Set up variables for the ruffle length

        gActiveCAD.SetLayer(-1, 142)
        gActiveCAD.SetColor(-1, colRuffle)                                          ' Set the marginal procedure colors

        ' The sleeve treatment sets length, width and taper length. Dart Seam Ruffle uses twice
        ' the dart length and an eighth taper. Tie Opening uses the wrist plus 12 and width 1.
        ' Back Ruffle Inset uses twice gdRuffleLength and a quarter taper. The rest use the
        ' gathered length and an eighth taper, e.g. 20 × 2 = 40 gives Radius 5.
        Select Case udtStyleText.SleeveTreatment
            Case "Dart Seam Ruffle"
                RuffleLength = (gdDartLength * 2)                                   ' Set the ruffle length
                RuffleWidth = udtSetting.RuffleWidth
                Radius = (RuffleLength / 8)
            Case "Tie Opening"
                RuffleLength = gdFinWrist + 12
                RuffleWidth = 1
                Radius = (RuffleLength / 8)
            Case "Back Ruffle Inset"
                If udtSetting.RuffleWidth = 0 Then udtSetting.RuffleWidth = 2
                RuffleLength = (gdRuffleLength * 2)
                RuffleWidth = udtSetting.RuffleWidth
                Radius = (RuffleLength / 4)
            Case Else
                If udtSetting.RuffleWidth = 0 Then udtSetting.RuffleWidth = 2
                RuffleLength = (gdRuffleLength * udtSetting.RuffleGathers)
                RuffleWidth = udtSetting.RuffleWidth
                Radius = (RuffleLength / 8)
        End Select

        ' The piece is symmetric about a centre line on Y = 0 from X = 0 to RuffleLength, and the
        ' markings run along it.
        dpP0.X = 0 : dpP0.Y = 0                           ' Draw center marking lines
        dpP1.X = RuffleLength : dpP1.Y = 0
        DrawMarkings(dpP0, dpP1)

        Select Case udtStyleText.SleeveTreatment
            ' Only the inset and dart-seam ruffles get circle markings at both ends of the centre
            ' line.
            Case "Back Ruffle Inset", "Dart Seam Ruffle"
                CircleMarking(dpP0)
                CircleMarking(dpP1)
        End Select

        ' The straight cut lines at ±RuffleWidth run only between the tapers, from Radius to
        ' RuffleLength - Radius.
        dpP0.X = Radius : dpP0.Y = RuffleWidth                              ' Top cut line
        dpP1.X = RuffleLength - Radius : dpP1.Y = RuffleWidth
        AddLineBP(dpP0, dpP1)

        dpP0.X = Radius : dpP0.Y = -RuffleWidth                             ' Bottom cut line
        dpP1.X = RuffleLength - Radius : dpP1.Y = -RuffleWidth
        AddLineBP(dpP0, dpP1)

        ' Each taper is an arc from one end of the centre line to the matching end of a cut line,
        ' through a point 0.25 short of that end.
        dpP0.X = 0 : dpP0.Y = 0                                                             ' Left top taper
        dpP1.X = Radius - 0.25 : dpP1.Y = RuffleWidth
        dpP2.X = Radius : dpP2.Y = RuffleWidth
        AddArcBP(dpP0, dpP1, dpP2)

        dpP0.X = RuffleLength : dpP0.Y = 0                                                    ' Right top taper
        dpP1.X = RuffleLength - (Radius - 0.25) : dpP1.Y = RuffleWidth
        dpP2.X = RuffleLength - Radius : dpP2.Y = RuffleWidth
        AddArcBP(dpP0, dpP1, dpP2)

        dpP0.X = 0 : dpP0.Y = 0                               ' Left bottom taper
        dpP1.X = Radius - 0.25 : dpP1.Y = -RuffleWidth
        dpP2.X = Radius : dpP2.Y = -RuffleWidth
        AddArcBP(dpP0, dpP1, dpP2)

        dpP0.X = RuffleLength : dpP0.Y = 0                                                    ' Right bottom taper
        dpP1.X = RuffleLength - (Radius - 0.25) : dpP1.Y = -RuffleWidth
        dpP2.X = RuffleLength - Radius : dpP2.Y = -RuffleWidth
        AddArcBP(dpP0, dpP1, dpP2)

        Select Case udtStyleText.SleeveTreatment
            Case "Tie Opening"
                ' For a tie opening, the midpoint of the top cut line gets a circle marking, with
                ' filled markings to the left (half the wrist less 2) and to the right (half the
                ' wrist). Example: wrist 8 puts them 2 left and 4 right.
                dpP0.X = Radius : dpP0.Y = RuffleWidth
                dpP1.X = RuffleLength - Radius : dpP1.Y = RuffleWidth
                LocateMid(dpP0, dpP1, CirCenterLine1)
                CircleMarking(CirCenterLine1)
                RadStartPt.X = CirCenterLine1.X - ((gdFinWrist / 2) - 2) : RadStartPt.Y = CirCenterLine1.Y
                RadEndPt.X = CirCenterLine1.X + (gdFinWrist / 2) : RadEndPt.Y = CirCenterLine1.Y
                FilledCircleMarking(RadStartPt)
                FilledCircleMarking(RadEndPt)

                ' Moving down by 2 × RuffleWidth lands on the bottom cut line, where the same
                ' three markings repeat.
                CirCenterLine1.Y = CirCenterLine1.Y - (RuffleWidth * 2)
                CircleMarking(CirCenterLine1)
                RadStartPt.Y = CirCenterLine1.Y
                RadEndPt.Y = CirCenterLine1.Y
                FilledCircleMarking(RadStartPt)
                FilledCircleMarking(RadEndPt)
                dpP0.X = 2 : dpP0.Y = 0.5
                gsPieceName = udtStyleText.SleeveStyle & " Tie Cuff"
                DrawText(dpP0, 142)
            Case "Back Ruffle Inset"
                dpP0.X = 2 : dpP0.Y = 1
                gsPieceName = udtStyleText.SleeveStyle & " Ruffle Inset"
                DrawText(dpP0, 142)
            Case Else
                dpP0.X = 2 : dpP0.Y = 1
                gsPieceName = "Ruffle"
                DrawText(dpP0, 142)
        End Select

        If udtSetting.SeamAll > 0 Then
            AddSeams(142, colRuffle, False)
        End If

        ' The three named treatments share a fixed (-5, -5) placement. Others drop below the
        ' finished length, the hem width and two ruffle widths.
        Select Case udtStyleText.SleeveTreatment
            Case "Back Ruffle Inset", "Tie Opening", "Dart Seam Ruffle"
                dpP0.X = -5 : dpP0.Y = -5
            Case Else
                dpP0.X = 0 : dpP0.Y = -(udtSetting.FinLength + udtSetting.HemWidth + (RuffleWidth * 2))
        End Select

        SeparatePieces(142, dpP0)

    End Sub
    ''' <summary>
    ''' Function to draw a pleated hemline for a knife pleated hemline.
    ''' </summary>
    ''' <param name="dRuffleWidth">Double</param>
    ''' <remarks></remarks>
    Friend Sub KnifePleatedHem(ByVal dRuffleWidth As Double)

        Dim i, nNumPleats As Integer
        Dim pWidth, Length, Width, Hemlength, Offset As Double
        Dim ptTop As Point2d

        gActiveCAD.SetLayer(-1, 142)
        gActiveCAD.SetColor(-1, colRuffle)                                         ' Set the marginal procedure colors

        ' Hemlength is the pant hem circumference for pants, front plus back for flounced types 3
        ' and 8, and gdRuffleLength otherwise.
        Select Case giGarmentType
            Case 20
                Select Case udtStyleText.UStyle
                    Case "Afghan Pants", "Churidaar Pants", "Dhoti Pants", "Harem Pants", "Leggings", "Patiala Pants", "Patiyala Salwaar Pants", _
                            "Pegged Harem Pants", "Salwaar Pants", "Slim Harem Pants", "Tulip Pants", "Wrap Over Pants", "Yoked Harem Pants"
                        Hemlength = udtSetting.PantHemCir
                    Case Else
                        Hemlength = gdRuffleLength
                End Select
            Case 3, 8
                If udtStyleText.LStyle = "Flounced" Then
                    Hemlength = gdFHemline + gdBHemline
                Else
                    Hemlength = gdRuffleLength
                End If
            Case 5, 6   ' Pants
                Hemlength = udtSetting.PantHemCir
            Case Else
                Hemlength = gdRuffleLength
        End Select

        Width = dRuffleWidth
        ' The number of pleats is fixed at 8. Each pleat adds one PleatWidth of fabric, and half a
        ' pleat more is added at the end. Example: hem 40 and PleatWidth 1 give 40 + 8 + 0.5 =
        ' 48.5.
        nNumPleats = 8                                                          ' Set up number of pleats for hem design pattern
        pWidth = udtSetting.PleatWidth
        Length = Hemlength / nNumPleats                                         ' Determine the length of the pleats

        Dim TotalLength As Double
        TotalLength = Hemlength + (nNumPleats * pWidth) + (udtSetting.PleatWidth / 2)         ' Determine distance skirt will grow by pleats

        ' A pleat leg half a pleat width in marks the start. The edge at X = 0 carries a centre
        ' front or centre back label.
        dpP0.X = udtSetting.PleatWidth / 2 : dpP0.Y = Width                                    ' Width Line hem side
        dpP1.X = udtSetting.PleatWidth / 2 : dpP1.Y = 0
        DrawDartLeg(dpP0, dpP1)

        dpP0.X = 0 : dpP0.Y = Width                                              ' Draw Detail
        dpP1.X = 0 : dpP1.Y = 0
        AddLineBP(dpP0, dpP1)

        dpP0.X = 0.125 : dpP0.Y = Width / 2                                     ' Text
        ' Type 8 chooses front when the lower closure is 4. Other types choose front when the body
        ' closure is 1 or 3, and back otherwise.
        Select Case giGarmentType
            Case 8
                Select Case udtStyle.LClosure
                    Case 4
                        DrawCFText(dpP0)
                    Case Else
                        DrawCBText(dpP0)
                End Select
            Case Else
                Select Case udtStyle.BClosure
                    Case 1, 3                                                   ' Button Placket
                        DrawCFText(dpP0)
                    Case Else
                        DrawCBText(dpP0)
                End Select
        End Select


        dpP0.X = 0 : dpP0.Y = Width
        dpP1.X = TotalLength : dpP1.Y = Width
        AddLineBP(dpP0, dpP1)

        dpP0.X = TotalLength : dpP0.Y = Width
        dpP1.X = TotalLength : dpP1.Y = 0
        AddLineBP(dpP0, dpP1)

        dpP0.X = TotalLength : dpP0.Y = 0
        dpP1.X = 0 : dpP1.Y = 0
        AddLineBP(dpP0, dpP1)           ' First Draw the perimeter line

        ' Pleat centres are spaced TotalLength / 9 apart, starting one spacing in. Offset starts
        ' at zero and grows by one spacing per pass, so 48.5 gives a spacing of about 5.39 and a
        ' last centre of about 43.11.
        ptTop.X = TotalLength / (nNumPleats + 1)
        ptTop.Y = Width

        ' Draw Pleats
        For i = 1 To nNumPleats                                                 ' Draw Pleats
            dpP0.X = ptTop.X + Offset
            dpP0.Y = Width
            dpP1.X = ptTop.X + Offset
            dpP1.Y = 0
            DrawPleatCenter(dpP0, dpP1)
            ' Each pleat has legs half a pleat width either side of its centre, drawn after the
            ' centre line.
            dpP0.X = ptTop.X - udtSetting.PleatWidth / 2 + Offset                               ' Draw the left pleat leg.
            dpP0.Y = Width
            dpP1.X = ptTop.X - udtSetting.PleatWidth / 2 + Offset
            dpP1.Y = 0
            DrawDartLeg(dpP0, dpP1)
            dpP0.X = ptTop.X + udtSetting.PleatWidth / 2 + Offset                               ' Draw the right pleat leg.
            dpP0.Y = Width
            dpP1.X = ptTop.X + udtSetting.PleatWidth / 2 + Offset
            dpP1.Y = 0
            DrawDartLeg(dpP0, dpP1)
            Offset = Offset + ((TotalLength) / (nNumPleats + 1))
        Next

        If udtSetting.SeamAll > 0 Then
            AddSeams(142, colRuffle, False)
        End If

        dpP0.X = 10 : dpP0.Y = Width - 0.5
        gsPieceName = "Front/Back"
        DrawText(dpP0, 142)

        dpP0.Y = dpP0.Y - 1                                                         ' Next Line
        ' Each branch writes its cut text and calls SeparatePieces with its own placement. Only
        ' flounced types 3 and 8 tag copies, using (NumTiers + 2) × 2 - 1.
        Select Case giGarmentType
            Case 3, 8                                                               ' Bell Garment
                Select Case udtStyleText.LStyle
                    Case "Flounced"
                        gsPieceName = "Cut " & (udtStyle.NumTiers + 2) * 2
                        DrawTextToAngle(dpP0, 0)                                    ' Write the cut count text for a flounce hem
                        bReturnVal = gActiveCAD.Last(glEHandle0)
                        If bReturnVal Then
                            SetNumCopiesXData(glEHandle0, (udtStyle.NumTiers + 2) * 2 - 1)
                        End If
                        dpP0.X = -(gdBodyWidth + 15) : dpP0.Y = -5
                        SeparatePieces(142, dpP0)
                    Case Else
                        gsPieceName = "Cut 2"
                        DrawTextToAngle(dpP0, 0)                    ' Write Cut 2 text
                        dpP0.X = 6 : dpP0.Y = 0
                        SeparatePieces(142, dpP0)
                End Select

            Case 5, 6                                                                   ' Pants
                gsPieceName = "Cut 2"
                DrawTextToAngle(dpP0, 0)                    ' Write Cut 2 text
                dpP0.X = 6 : dpP0.Y = 0
                SeparatePieces(142, dpP0)

            Case 20                                                                     ' Indian Garment
                gsPieceName = "Cut 2"
                DrawTextToAngle(dpP0, 0)
                dpP0.X = 16 : dpP0.Y = 0
                SeparatePieces(142, dpP0)

            Case Else                                                                       ' Dress
                gsPieceName = "Cut 2"
                DrawTextToAngle(dpP0, 0)
                dpP0.X = 6 : dpP0.Y = 0
                SeparatePieces(142, dpP0)
        End Select

    End Sub
    ''' <summary>
    ''' Function to draw petal hemline.
    ''' </summary>
    ''' <remarks></remarks>
    Friend Sub PetalHemline(ByVal dRuffleWidth As Double, ByVal FHip As Double, ByVal BHip As Double)

        gActiveCAD.SetLayer(-1, 142)
        gActiveCAD.SetColor(-1, colRuffle)

        ' A zero width falls back to 2 locally; udtSetting is not changed.
        If dRuffleWidth = 0 Then dRuffleWidth = 2

        ' The top length is both hips plus 6, e.g. 18 + 18 + 6 = 42.
        Dim lWidth = (FHip + BHip) + 6
        Dim Width = dRuffleWidth
        Dim Diameter = lWidth / 4

        ' Diamond markings sit 3 in from each end. A filled rectangle marks BHip + 3 from the
        ' left. All are placed on Y = 0, the top line drawn next.
        dpP0.X = lWidth - 3 : dpP0.Y = 0                             ' Marking offset from the right end
        DrawDiamondMarking(dpP0)
        dpP0.X = 3 : dpP0.Y = 0                                   ' Marking offset from the left end
        DrawDiamondMarking(dpP0)
        dpP0.X = BHip + 3 : dpP0.Y = 0                                     ' Side seam marking
        FilledRectangleMarking(dpP0)

        dpP0.X = 0 : dpP0.Y = 0                                     ' Draw top of pattern
        dpP1.X = lWidth : dpP1.Y = 0
        AddLineBP(dpP0, dpP1)

        ' Two arcs start at the ends of the top line and meet at (lWidth / 2, -Width). Each passes
        ' through a point 0.25 short of that meeting point.
        dpP0.X = 0 : dpP0.Y = 0                                                             ' First Arc
        dpP1.X = (lWidth / 2) - 0.25 : dpP1.Y = -Width
        dpP2.X = (lWidth / 2) : dpP2.Y = -Width
        AddArcBP(dpP0, dpP1, dpP2)
        dpP0.X = lWidth : dpP0.Y = 0                         ' Second Arc
        dpP1.X = (lWidth / 2) + 0.25 : dpP1.Y = -Width
        dpP2.X = (lWidth / 2) : dpP2.Y = -Width
        AddArcBP(dpP0, dpP1, dpP2)

        If udtSetting.SeamAll > 0 Then
            AddSeams(142, colRuffle, True)     ' Add seams
        End If

        dpP0.X = lWidth / 2 : dpP0.Y = -(Width / 2)
        gsPieceName = "Front/Back"
        DrawText(dpP0, 142)                                                                 'Pattern name 

        dpP0.Y = dpP0.Y - 1                                                         ' Next Line
        ' Flounced types 3 and 8 tag (NumTiers + 2) × 2 - 1 copies. All other types print Cut 2
        ' and separate at a fixed (10, 20).
        Select Case giGarmentType
            Case 3, 8                                                               ' Bell Garment
                Select Case udtStyleText.LStyle
                    Case "Flounced"
                        gsPieceName = "Cut " & (udtStyle.NumTiers + 2) * 2
                        DrawTextToAngle(dpP0, 0)                                    ' Write the cut count text for a flounce hem
                        bReturnVal = gActiveCAD.Last(glEHandle0)
                        If bReturnVal Then
                            SetNumCopiesXData(glEHandle0, (udtStyle.NumTiers + 2) * 2 - 1)
                        End If
                        dpP0.X = -(gdBodyWidth + 10) : dpP0.Y = 0
                        SeparatePieces(142, dpP0)
                    Case Else
                        gsPieceName = "Cut 2"
                        DrawTextToAngle(dpP0, 0)                    ' Write Cut 2 text
                        dpP0.X = -(gdBodyWidth + 10) : dpP0.Y = -(udtSetting.FinLength / 2)
                        SeparatePieces(142, dpP0)
                End Select


            Case Else                                                                       ' Dress
                gsPieceName = "Cut 2"
                DrawTextToAngle(dpP0, 0)
                dpP0.X = 10 : dpP0.Y = 20
                SeparatePieces(142, dpP0)


        End Select

    End Sub
    ''' <summary>
    ''' Function to draw a hem band for a pant hemline.
    ''' </summary>
    ''' <remarks></remarks>
    Friend Sub DrawPantHemBand()

        Dim BandLength, BandWidth, ButtonWidth As Double
        ' The local ButtonWidth is 0.25 when the settings button width is below 0.75, and 0.5 from
        ' 0.75 up.
        If udtSetting.ButtonWidth < 0.75 Then ButtonWidth = 0.25
        If udtSetting.ButtonWidth >= 0.75 Then ButtonWidth = 0.5

        ' This piece goes on layer 124 in the cuff colour, and AddSeams and SeparatePieces below
        ' are given the same layer.
        gActiveCAD.SetLayer(-1, 124)
        gActiveCAD.SetColor(-1, colCuff)

        ' The band is twice the ruffle width tall.
        BandWidth = udtSetting.RuffleWidth * 2
        Select Case giGarmentType
            Case 20
                Select Case udtStyleText.UStyle
                    Case "Afghan Pants", "Churidaar Pants", "Dhoti Pants", "Harem Pants", "Leggings", "Patiala Pants", "Patiyala Salwaar Pants", _
                            "Pegged Harem Pants", "Salwaar Pants", "Slim Harem Pants", "Tulip Pants", "Wrap Over Pants", "Yoked Harem Pants"
                        BandLength = udtSetting.PantHemCir
                    Case Else

                End Select
            Case Else
                Select Case udtStyleText.LStyle
                    Case "Sweat Pants"          ' for sweat pants the cuff is stretched to fit the ankle.
                        ' For sweat pants the band is a third of hip plus ease, e.g. (36 + 3) / 3
                        ' = 13; other lower styles use the pant hem circumference.
                        BandLength = (udtMeas.HipCir + udtSetting.HipEase) / 3
                    Case Else
                        BandLength = udtSetting.PantHemCir
                End Select
        End Select

        '-----------------------
        ' Set up the measurements
        '------------------------
        Dim ButtonPos As Double
        Dim ptTopLeft, ptBotRight As Point2d

        ButtonPos = (udtSetting.ButtonWidth / 2) + ButtonWidth
        ' The markings run along the middle of the band at half its height. The four lines that
        ' follow outline the rectangle from (0, 0) to (BandLength, BandWidth).
        ptTopLeft.X = 0 : ptTopLeft.Y = BandWidth / 2
        ptBotRight.X = BandLength : ptBotRight.Y = (BandWidth / 2)
        DrawMarkings(ptTopLeft, ptBotRight)
        ptTopLeft.X = BandLength : ptTopLeft.Y = 0
        ptBotRight.X = BandLength : ptBotRight.Y = BandWidth
        AddLineBP(ptTopLeft, ptBotRight)
        ptTopLeft.X = 0 : ptTopLeft.Y = 0
        ptBotRight.X = BandLength : ptBotRight.Y = 0
        AddLineBP(ptTopLeft, ptBotRight)
        ptTopLeft.X = BandLength : ptTopLeft.Y = BandWidth
        ptBotRight.X = 0 : ptBotRight.Y = BandWidth
        AddLineBP(ptTopLeft, ptBotRight)
        ptTopLeft.X = 0 : ptTopLeft.Y = BandWidth
        ptBotRight.X = 0 : ptBotRight.Y = 0
        AddLineBP(ptTopLeft, ptBotRight)

        ptTopLeft.X = 2 : ptTopLeft.Y = BandWidth - 1                   ' Locate the marking text
        gsPieceName = "Band"
        DrawText(ptTopLeft, 124)

        If udtSetting.SeamAll > 0 Then
            AddSeams(124, colCuff, False)
        End If

        ' Type 20 uses an offset of 16 and every other type uses 6, as in RibbingHem.
        Select Case giGarmentType
            Case 20
                ptTopLeft.X = 16 : ptTopLeft.Y = 0
            Case Else
                ptTopLeft.X = 6 : ptTopLeft.Y = 0
        End Select
        SeparatePieces(124, ptTopLeft)

    End Sub
    ''' <summary>
    ''' Function to draw a center back gusset for a mock wrap dress.
    ''' </summary>
    ''' <remarks></remarks>
    Friend Sub CenterBackGusset()

        Dim GussetWidth, GussetLen As Double

        ' The width is fixed at 6 and the length is half the Cb measurement, e.g. 16 gives 8.
        GussetWidth = 6
        GussetLen = udtMeas.Cb / 2

        gActiveCAD.SetLayer(-1, 118)
        gActiveCAD.SetColor(-1, colCollarPlacket)

        dpP0.X = 0 : dpP0.Y = 0
        dpP1.X = -(GussetWidth / 2) : dpP1.Y = GussetLen
        dpP2.X = (GussetWidth / 2) : dpP2.Y = GussetLen
        ' Locate replaces each top corner with the point GussetLen along the line from the apex.
        ' Both slanted sides are then exactly GussetLen, e.g. 8 rather than about 8.54 to (±3, 8),
        ' and the closing line joins the moved corners.
        Locate(dpP0, dpP1, GussetLen, dpP1)
        Locate(dpP0, dpP2, GussetLen, dpP2)
        AddLineBP(dpP0, dpP1)
        ' Only the first slanted side is tagged not to copy, before the second side is drawn.
        bReturnVal = gActiveCAD.Last(glEHandle0)
        If bReturnVal Then
            SetDoNotCopyXData(glEHandle0)
        End If
        AddLineBP(dpP0, dpP2)
        AddLineBP(dpP1, dpP2)

        ' A circle marking is placed at the apex.
        CircleMarking(dpP0)
        dpP0.X = -1 : dpP0.Y = GussetLen - 2
        gsPieceName = "Center Back Gusset"
        DrawText(dpP0, 118)

        If udtSetting.SeamAll > 0 Then
            AddSeams(118, colCollarPlacket, True)
        End If

        ' Mock Wrap moves the placement to (17, -4); any other upper style uses (7, 0).
        Select Case udtStyleText.UStyle
            Case "Mock Wrap"
                dpP0.X = 17 : dpP0.Y = -4
            Case Else
                dpP0.X = 7 : dpP0.Y = 0
        End Select

        SeparatePieces(118, dpP0)

    End Sub
    ''' <summary>
    ''' Function to draw a template for shirred tubing- A straight grain template is drawn and the tubing is
    ''' then twisted to achieve the elongated shape.
    ''' </summary>
    ''' <remarks></remarks>
    Friend Sub ShirringTemplate(ByVal dLength As Double)

        gActiveCAD.SetLayer(-1, 142)
        gActiveCAD.SetColor(-1, colRuffle)

        ' A strip one unit tall, drawn as four lines, runs from X = -dLength to 0.
        dpP0.X = 0 : dpP0.Y = 0
        dpP1.X = 0 : dpP1.Y = 1
        AddLineBP(dpP1, dpP0)

        dpP0.X = 0 : dpP0.Y = 1
        dpP1.X = -dLength : dpP1.Y = 1
        AddLineBP(dpP0, dpP1)

        dpP0.X = -dLength : dpP0.Y = 0
        dpP1.Y = 0 : dpP1.X = 0
        AddLineBP(dpP0, dpP1)

        dpP0.X = -dLength : dpP0.Y = 0
        dpP1.X = -dLength : dpP1.Y = 1
        AddLineBP(dpP1, dpP0)

        ' The label is centred on the strip, and no seam lines are added to this piece.
        dpP0.X = -dLength / 2 : dpP0.Y = 0.5
        gsPieceName = "Shirring Template"
        DrawTextToAngle(dpP0, 0)                ' Write Shirring Template Text

        ' Peplum drops the placement by three lengths instead of 2.5, e.g. a length of 4 gives -12
        ' rather than -10.
        Select Case udtStyleText.UStyle
            Case "Peplum"
                dpP0.X = 0 : dpP0.Y = -(dLength * 3)
            Case Else
                dpP0.X = 0 : dpP0.Y = -(dLength * 2.5)
        End Select


        SeparatePieces(142, dpP0)

    End Sub
    ''' <summary>
    ''' Function to draw a hem band for a skirt.
    ''' </summary>
    ''' <remarks></remarks>
    Friend Sub HemBand()

        gActiveCAD.SetLayer(-1, 142)
        gActiveCAD.SetColor(-1, colRuffle)

        Dim front, back As Double
        ' GetExtensions fills front, the extension added past each end of the band.
        GetExtensions(front, back)

        ' Closures 1 and 2 get centre front lines and labels at X = 0 and at X = -2 × (front +
        ' back hem), the band ends without the extension.
        If udtStyle.UClosure = 1 Or udtStyle.UClosure = 2 Then
            dpP0.X = 0 : dpP0.Y = (udtSetting.RuffleWidth * 2)
            dpP1.X = 0 : dpP1.Y = 0
            DrawCF(dpP0, dpP1)
            dpP0.X = (-0.125) : dpP0.Y = (0.125)
            DrawCFText(dpP0)

            dpP0.X = -((gdFHemline + gdBHemline) * 2) : dpP0.Y = 0
            dpP1.X = -((gdFHemline + gdBHemline) * 2) : dpP1.Y = (udtSetting.RuffleWidth * 2)
            DrawCF(dpP0, dpP1)
            dpP0.X = -((gdFHemline + gdBHemline) * 2) : dpP0.Y = (0.125)
            DrawCFText(dpP0)
        End If

        ' The base runs from front to -(2 × hem + front), so the band is twice the front plus back
        ' hem plus an extension at each end. It is tagged not to copy. Example: hems of 10 and 10
        ' with front 1 give a base from 1 to -41.
        dpP0.X = (front) : dpP0.Y = 0
        dpP1.X = -((gdFHemline + gdBHemline) * 2 + front) : dpP1.Y = 0
        AddLineBP(dpP0, dpP1)
        bReturnVal = gActiveCAD.Last(glEHandle0)
        If bReturnVal Then
            SetDoNotCopyXData(glEHandle0)
        End If

        dpP0.X = -((gdFHemline + gdBHemline) * 2 + front) : dpP0.Y = 0
        dpP1.X = -((gdFHemline + gdBHemline) * 2 + front) : dpP1.Y = (udtSetting.RuffleWidth * 2)
        ' The remaining three sides close the rectangle at a height of 2 × RuffleWidth.
        AddLineBP(dpP0, dpP1)

        dpP0.X = -((gdFHemline + gdBHemline) * 2 + front) : dpP0.Y = (udtSetting.RuffleWidth * 2)
        dpP1.X = 0 + front : dpP1.Y = (udtSetting.RuffleWidth * 2)
        AddLineBP(dpP0, dpP1)

        dpP0.X = (front) : dpP0.Y = (udtSetting.RuffleWidth * 2)
        dpP1.X = front : dpP1.Y = 0
        AddLineBP(dpP0, dpP1)

        ' The notches mark the side seams and the back.
        dpP0.X = -(gdFHemline) : dpP0.Y = 0
        ' Side seam notches sit one front hem in from each end of the unextended length, e.g. -10
        ' and -30 for hems of 10. The notch at -(front + back), -20, spans the full band height.
        dpP1.X = -(gdFHemline) : dpP1.Y = 0.25
        DrawNotch(dpP0, dpP1)
        dpP0.X = -(((gdFHemline + gdBHemline) * 2) - gdFHemline) : dpP0.Y = 0
        dpP1.X = -(((gdFHemline + gdBHemline) * 2) - gdFHemline) : dpP1.Y = 0.25
        DrawNotch(dpP0, dpP1)
        dpP0.X = -(gdFHemline + gdBHemline) : dpP0.Y = 0
        dpP1.X = -(gdFHemline + gdBHemline) : dpP1.Y = (udtSetting.RuffleWidth * 2)
        DrawNotch(dpP0, dpP1)

        If udtSetting.SeamAll > 0 Then
            AddSeams(142, colRuffle, False)
        End If

        dpP0.X = -4 : dpP0.Y = udtSetting.RuffleWidth
        gsPieceName = "Band"
        DrawText(dpP0, 142)

        ' Types 3 and 8 drop by a fixed 8; other types also drop by the finished length.
        Select Case giGarmentType
            Case 3, 8
                dpP0.X = 0 : dpP0.Y = -(4 + 4)                           ' Line up next pattern
                SeparatePieces(142, dpP0)
            Case Else
                dpP0.X = 0 : dpP0.Y = -(4 + 4 + udtSetting.FinLength)   ' Line up next pattern
                SeparatePieces(142, dpP0)
        End Select

    End Sub
End Module
