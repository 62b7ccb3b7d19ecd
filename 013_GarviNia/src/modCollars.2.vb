' Draws collar, band and hood pattern pieces into the active CAD drawing, with one routine for
' each style. Each routine first selects a layer and a color on gActiveCAD. It then builds the
' outline from the shared point variables dpP0, dpP1 and dpP2, which are overwritten between
' calls, so each point must be fully reassigned before the call that uses it. Coordinates come
' from gdBNeckLength, gdFNeckLength and udtSetting.CollarWidth, with center back at x=0 and the
' neck edge along y=0. After the outline, each routine adds markings, assigns gsPieceName (and in
' some cases giBodySideXData) before calling DrawText, and adds seams only when udtSetting.SeamAll
' is positive.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Partial Module modCollars

    ''' <summary>Creates Geometry for the Neck Collar.</summary>
    ''' <remarks>See the AddNecklineOps subroutine for more information about the Construction of Neck Band Pieces.</remarks>
    Friend Sub NehruCollar()

        'Set Layer to 117 - Lining
        gActiveCAD.SetLayer(-1, 117)

        'Set Color to color constant
        gActiveCAD.SetColor(-1, colLCollar)

        ' dLength is the neck length from center back to center front. The asymmetrical necklines
        ' 3, 16 and 29 add only half the front length: with gdBNeckLength 3 and gdFNeckLength 4,
        ' that gives 5 instead of 7.
        Dim dLength As Double
        Select Case udtStyle.FNeckline
            Case 3, 16, 29 ' - Asymmetrical Necklines
                dLength = gdBNeckLength + gdFNeckLength / 2
            Case Else
                dLength = gdBNeckLength + gdFNeckLength
        End Select

        'Use StandWidth for Band Width
        StandWidth = udtSetting.CollarWidth

        'Standing Collar Neck Point: origin of stand and fall with new points
        CfNeckPt.X = dLength
        ' The center front neck point sits 0.5 above the baseline, and P0 lies on the baseline at
        ' 67% of the length; with dLength 7, P0.X is 4.69.
        CfNeckPt.Y = 0.5
        ShldNeckPt.X = gdBNeckLength                                ' Shoulder Neck Point
        ShldNeckPt.Y = 0#
        P0.X = (dLength * 0.67)                  ' Center Back Fall point
        P0.Y = 0#

        ' Locate fills CfStylePt from CfNeckPt, P0 and the collar width. LinePt then overwrites it
        ' with a point at the same width from CfNeckPt at -gdRAngle, and that second result is
        ' what the stand and center front line use.
        Locate(CfNeckPt, P0, udtSetting.CollarWidth, CfStylePt)
        LinePt(CfNeckPt, CfStylePt, udtSetting.CollarWidth, -gdRAngle, CfStylePt)

        'Center back of the collar is drawn in DrawCollarCB
        DrawCollarCB(StandWidth)
        ' Neck edge of the back section, from center back at the origin to the shoulder neck
        ' point.
        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = gdBNeckLength
        dpP1.Y = 0
        AddLineBP(dpP0, dpP1)

        ' CfNeckPt is passed as both input and output with distance 1, so it is replaced before
        ' the arc is drawn. The arc, the center front line and the diamond marking all use the
        ' adjusted point.
        LocatePtArc(CfNeckPt, P0, ShldNeckPt, 1, CfNeckPt)
        AddArcBP(ShldNeckPt, P0, CfNeckPt)

        'Stand
        dpP0.X = gdBNeckLength
        dpP0.Y = StandWidth
        dpP1.X = gdBNeckLength + 0.25
        dpP1.Y = StandWidth
        ' The two stand points lie at height StandWidth, 0.25 apart, following the same
        ' shoulder-plus-0.25 pattern as the neck arc. CfStylePt is again overwritten in place
        ' before the arc ends at it.
        LocatePtArc(CfStylePt, dpP1, dpP0, 1, CfStylePt)
        AddArcBP(dpP0, dpP1, CfStylePt)

        ' Closes the center front edge between the two adjusted end points.
        AddLineBP(CfNeckPt, CfStylePt)

        DrawDiamondMarking(CfNeckPt) 'Locate Shoulder-Collar notch

        ' Upper edge of the back section, parallel to the neck edge drawn earlier.
        dpP0.X = 0
        dpP0.Y = StandWidth
        dpP1.X = gdBNeckLength
        dpP1.Y = StandWidth
        AddLineBP(dpP0, dpP1)

        ' Both markings sit at x=gdBNeckLength: a rectangle on the neck edge and a circle on the
        ' upper edge.
        dpP0.X = gdBNeckLength
        dpP0.Y = 0
        FilledRectangleMarking(dpP0)

        dpP0.X = gdBNeckLength
        dpP0.Y = StandWidth
        FilledCircleMarking(dpP0)

        ' Layer 117 and colLCollar match the layer and color selected at the top, so the seams go
        ' on the same layer as the piece.
        If udtSetting.SeamAll > 0 Then
            AddSeams(117, colLCollar, True)
        End If

        ' Text anchor sits 1 in from center back and 0.25 below the upper edge.
        dpP0.X = 1
        dpP0.Y = StandWidth - 0.25

        gsPieceName = udtStyleText.CollarStyle & " Collar"

        'Get the closure setting
        If udtStyle.BClosure = 0 Then
            giBodySideXData = 209
        End If
        DrawText(dpP0, 117)

        ' SeparatePieces runs last, after seams and text, with layer 117 and an offset of (0, -4).
        dpP0.X = 0
        dpP0.Y = -4
        SeparatePieces(117, dpP0)

    End Sub

    ''' <summary> Draws the Collar/Facing of the Collar.</summary>
    ''' <remarks>See the AddNecklineOpts for more information</remarks>
    Friend Sub WingCollar()

        'Set Layer to 116 - Shell
        gActiveCAD.SetLayer(-1, 116)

        'Set the color to the color constant
        gActiveCAD.SetColor(-1, colUCollar)

        ' The front extension depends on the closure. Case 8 takes it from GetExtensions. Case 7
        ' uses half the button width plus 0.25 below 0.75, or plus 0.5 from 0.75 up: ButtonWidth
        ' 0.5 gives 0.5, and ButtonWidth 1 gives 1.0. Every other closure gets no extension.
        Select Case udtStyle.UClosure
            Case 8
                GetExtensions(FExtension, BExtension)
            Case 7
                If udtSetting.ButtonWidth < 0.75 Then
                    dExtension = 0.25
                End If
                If udtSetting.ButtonWidth >= 0.75 Then
                    dExtension = 0.5
                End If
                FExtension = udtSetting.ButtonWidth / 2 + dExtension
            Case Else
                FExtension = 0
        End Select

        ' A collar cut in one with the band never extends, whatever the closure set above.
        If udtStyle.CollarBand = True Then
            FExtension = 0
        End If

        ' Same asymmetrical-neckline rule as NehruCollar.
        Dim dNeck As Double
        Select Case udtStyle.FNeckline
            Case 3, 16, 29 ' - Asymmetrical Necklines
                dNeck = gdBNeckLength + gdFNeckLength / 2
            Case Else
                dNeck = gdBNeckLength + gdFNeckLength
        End Select

        ShldNeckPt.X = gdBNeckLength
        ShldNeckPt.Y = 0

        DrawCollarCB(udtSetting.CollarWidth)

        dpP0.X = 0
        dpP0.Y = 0
        AddLineBP(dpP0, ShldNeckPt)

        ' FE is the front end of the neck edge, pushed past center front by FExtension at the same
        ' 0.5 height; with dNeck 7 and FExtension 1, FE.X is 8.
        CfNeckPt.X = dNeck
        CfNeckPt.Y = 0.5
        Dim FE As New Point2d With
           {
            .X = dNeck + FExtension,
            .Y = 0.5
            }

        dpP1.X = gdBNeckLength + 0.25
        dpP1.Y = 0

        ' Only for a band collar with a positive style line length, FE is relocated along the neck
        ' curve by that length, replacing the point built above.
        If udtStyle.CollarBand = True And dStyleLineLength > 0 Then
            LocatePtArc(ShldNeckPt, dpP1, FE, dStyleLineLength, FE)
        End If

        ' Neck arc from the shoulder, through the point 0.25 along the baseline, to FE.
        AddArcBP(ShldNeckPt, dpP1, FE)

        ' When there is an extension, CfNeckPt is moved onto the same curve at the front neck
        ' length (dNeck - gdBNeckLength). With no extension, it stays at (dNeck, 0.5).
        If FExtension > 0 Then
            LocatePtArc(ShldNeckPt, dpP1, FE, dNeck - gdBNeckLength, CfNeckPt)
        End If

        ' Upper edge of the back section at the collar width.
        dpP0.X = 0
        dpP0.Y = udtSetting.CollarWidth
        dpP1.X = gdBNeckLength
        dpP1.Y = udtSetting.CollarWidth
        AddLineBP(dpP0, dpP1)

        ' This target lies 0.375 behind FE in x and 0.5 above the collar width. Locate uses it
        ' with FE and a distance of CollarWidth + 1.25 to obtain P1, the outer front corner joined
        ' to FE by a straight line.
        dpP1.X = dNeck + FExtension - 0.375
        dpP1.Y = udtSetting.CollarWidth + 0.5

        Locate(FE, dpP1, udtSetting.CollarWidth + 1.25, P1)

        AddLineBP(FE, P1)

        ' The outer edge is an arc from the upper shoulder point, through a point 0.5 further and
        ' 0.05 higher, ending at P1.
        dpP1.X = gdBNeckLength + 0.5
        dpP1.Y = udtSetting.CollarWidth + 0.05
        dpP2.X = gdBNeckLength
        dpP2.Y = udtSetting.CollarWidth

        AddArcBP(dpP2, dpP1, P1)

        dpP0.X = gdBNeckLength
        dpP0.Y = 0

        FilledCircleMarking(dpP0)

        ' The center front diamond is drawn only when the collar is separate from the band.
        If udtStyle.CollarBand Then
            'Do not draw the marking if the collar is cut in one with the band
        Else
            'draw the diamond locate marking at the center front with the band
            DrawDiamondMarking(CfNeckPt)
        End If

        If udtSetting.SeamAll > 0 Then
            AddSeams(116, colUCollar, True)
        End If

        ' Text is centered in height at the shoulder position.
        dpP0.X = gdBNeckLength
        dpP0.Y = udtSetting.CollarWidth / 2

        'Get the closure setting
        gsPieceName = udtStyleText.CollarStyle & " Collar"
        If (udtStyle.BClosure = 0) Then
            giBodySideXData = 209
        End If
        DrawText(dpP0, 116)

    End Sub

    ''' <summary>Draws the Collar for the Turtle Neck.</summary>
    Friend Sub TurtleNeckCollar()

        'Set Layer to 116 - Shell
        gActiveCAD.SetLayer(-1, 116)

        'Set the color to the color constant
        gActiveCAD.SetColor(-1, colUCollar)

        ' The piece spans the whole neckline (both halves) and is twice the collar width high;
        ' gdBNeckLength 3 and gdFNeckLength 4 give a length of 14.
        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = gdBNeckLength * 2 + gdFNeckLength * 2
        dpP1.Y = 0

        AddLineBP(dpP0, dpP1)

        ' SetDoNotCopyXData is applied to the handle in glEHandle0 only when Last, called right
        ' after the baseline is added, returns True.
        bReturnVal = gActiveCAD.Last(glEHandle0)

        If bReturnVal Then
            SetDoNotCopyXData(glEHandle0)
        End If

        ' The two end lines and the top edge close the rectangle.
        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = 0
        dpP1.Y = udtSetting.CollarWidth * 2

        AddLineBP(dpP0, dpP1)

        dpP0.X = gdBNeckLength * 2 + gdFNeckLength * 2
        dpP0.Y = 0
        dpP1.X = gdBNeckLength * 2 + gdFNeckLength * 2
        dpP1.Y = udtSetting.CollarWidth * 2

        AddLineBP(dpP0, dpP1)

        dpP1.X = gdBNeckLength * 2 + gdFNeckLength * 2
        dpP1.Y = udtSetting.CollarWidth * 2
        dpP0.X = 0
        dpP0.Y = udtSetting.CollarWidth * 2

        AddLineBP(dpP0, dpP1)

        ' DrawMarkings receives the full-length line at half the piece height.
        dpP1.X = gdBNeckLength * 2 + gdFNeckLength * 2
        dpP1.Y = udtSetting.CollarWidth
        dpP0.X = 0
        dpP0.Y = udtSetting.CollarWidth

        DrawMarkings(dpP0, dpP1)

        ' Diamonds mark the midpoint of the length on both long edges.
        dpP0.X = gdBNeckLength + gdFNeckLength
        dpP0.Y = 0
        dpP1.X = gdBNeckLength + gdFNeckLength
        dpP1.Y = udtSetting.CollarWidth * 2

        DrawDiamondMarking(dpP0)
        DrawDiamondMarking(dpP1)

        ' Rectangles sit one back length in from each end, at gdBNeckLength and gdBNeckLength + 2
        ' * gdFNeckLength; with 3 and 4, these are x=3 and x=11 on a length of 14.
        dpP0.X = gdBNeckLength
        dpP0.Y = 0
        dpP1.X = gdBNeckLength
        dpP1.Y = udtSetting.CollarWidth * 2

        FilledRectangleMarking(dpP0)
        FilledRectangleMarking(dpP1)

        dpP0.X = gdBNeckLength + gdFNeckLength * 2
        dpP0.Y = 0
        dpP1.X = gdBNeckLength + gdFNeckLength * 2
        dpP1.Y = udtSetting.CollarWidth * 2

        FilledRectangleMarking(dpP0)
        FilledRectangleMarking(dpP1)

        dpP0.X = gdBNeckLength
        dpP0.Y = 0.5
        dpP1.X = gdBNeckLength
        dpP1.Y = udtSetting.CollarWidth * 2 - 0.5

        ' The bias grainline runs at the shoulder position, inset 0.5 from both long edges, at
        ' -gd45Angle.
        DrawBiasGrainline(dpP0, dpP1, -gd45Angle)

        ' Text anchor is 3 right of the shoulder position and 1 below half height.
        dpP0.X = gdBNeckLength + 3
        dpP0.Y = udtSetting.CollarWidth - 1

        gsPieceName = udtStyleText.CollarStyle & " Collar"

        DrawText(dpP0, 116)

        ' Seams here pass False as the third argument, where the Nehru and wing collars pass True.
        If udtSetting.SeamAll > 0 Then
            AddSeams(116, colUCollar, False)
        End If

    End Sub

    ''' <summary>Draws the mock Collar for the Turtle Neck.</summary>
    Friend Sub MockTurtleNeckCollar()

        'Set Layer to 116 - Shell
        gActiveCAD.SetLayer(-1, 116)

        'Set the color to the color constant
        gActiveCAD.SetColor(-1, colUCollar)

        ' Same full-length baseline and XData handling as TurtleNeckCollar.
        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = gdBNeckLength * 2 + gdFNeckLength * 2
        dpP1.Y = 0

        AddLineBP(dpP0, dpP1)

        bReturnVal = gActiveCAD.Last(glEHandle0)

        If bReturnVal Then
            SetDoNotCopyXData(glEHandle0)
        End If

        ' Each end is drawn as two lines meeting 0.375 inside the end at half height, so the ends
        ' bow inward instead of being straight.
        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = 0.375
        dpP1.Y = udtSetting.CollarWidth

        AddLineBP(dpP0, dpP1)

        dpP0.X = 0.375
        dpP0.Y = udtSetting.CollarWidth
        dpP1.X = 0
        dpP1.Y = udtSetting.CollarWidth * 2

        AddLineBP(dpP0, dpP1)

        dpP0.X = gdBNeckLength * 2 + gdFNeckLength * 2
        dpP0.Y = 0
        dpP1.X = gdBNeckLength * 2 + gdFNeckLength * 2 - 0.375
        dpP1.Y = udtSetting.CollarWidth

        AddLineBP(dpP0, dpP1)


        dpP0.X = gdBNeckLength * 2 + gdFNeckLength * 2 - 0.375
        dpP0.Y = udtSetting.CollarWidth
        dpP1.X = gdBNeckLength * 2 + gdFNeckLength * 2
        dpP1.Y = udtSetting.CollarWidth * 2

        AddLineBP(dpP0, dpP1)

        dpP1.X = gdBNeckLength * 2 + gdFNeckLength * 2
        dpP1.Y = udtSetting.CollarWidth * 2
        dpP0.X = 0
        dpP0.Y = udtSetting.CollarWidth * 2

        AddLineBP(dpP0, dpP1)

        ' The half-height marking line runs between the two inset points, so it meets the bowed
        ' ends.
        dpP1.X = gdBNeckLength * 2 + gdFNeckLength * 2 - 0.375
        dpP1.Y = udtSetting.CollarWidth
        dpP0.X = 0.375
        dpP0.Y = udtSetting.CollarWidth

        DrawMarkings(dpP0, dpP1)

        ' Diamonds, rectangles, grainline and text use the same positions as TurtleNeckCollar.
        dpP0.X = gdBNeckLength + gdFNeckLength
        dpP0.Y = 0
        dpP1.X = gdBNeckLength + gdFNeckLength
        dpP1.Y = udtSetting.CollarWidth * 2

        DrawDiamondMarking(dpP0)
        DrawDiamondMarking(dpP1)

        dpP0.X = gdBNeckLength
        dpP0.Y = 0
        dpP1.X = gdBNeckLength
        dpP1.Y = udtSetting.CollarWidth * 2

        FilledRectangleMarking(dpP0)
        FilledRectangleMarking(dpP1)

        dpP0.X = gdBNeckLength + gdFNeckLength * 2
        dpP0.Y = 0
        dpP1.X = gdBNeckLength + gdFNeckLength * 2
        dpP1.Y = udtSetting.CollarWidth * 2

        FilledRectangleMarking(dpP0)
        FilledRectangleMarking(dpP1)

        dpP0.X = gdBNeckLength
        dpP0.Y = 0.5
        dpP1.X = gdBNeckLength
        dpP1.Y = udtSetting.CollarWidth * 2 - 0.5

        DrawBiasGrainline(dpP0, dpP1, -gd45Angle)

        dpP0.X = gdBNeckLength + 3
        dpP0.Y = udtSetting.CollarWidth - 1

        gsPieceName = udtStyleText.CollarStyle & " Collar"

        DrawText(dpP0, 116)

        If udtSetting.SeamAll > 0 Then
            AddSeams(116, colUCollar, False)
        End If

    End Sub
    ''' <summary> Draws the KnitBand.</summary>
    ''' <remarks>See the AddNecklineOpts for more information</remarks>
    Friend Sub KnitBand()
        'Set Layer to 116 - Shell
        gActiveCAD.SetLayer(-1, 116)

        'Set the color to the color constant
        gActiveCAD.SetColor(-1, colUCollar)

        ' This local FExtension is simply the front neck length, independent of the value set by
        ' WingCollar or SportCollar. The piece is therefore half the neckline long.
        Dim FExtension As Double
        FExtension = gdFNeckLength

        Dim dneck As Double
        dneck = gdBNeckLength + FExtension

        ' Baseline, top edge at twice the collar width, and the front end line form three sides;
        ' the x=0 side depends on the closure.
        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = dneck
        dpP1.Y = 0

        AddLineBP(dpP0, dpP1)

        dpP1.X = dneck
        dpP1.Y = udtSetting.CollarWidth * 2
        dpP0.X = 0
        dpP0.Y = udtSetting.CollarWidth * 2

        AddLineBP(dpP0, dpP1)

        dpP0.X = dneck
        dpP0.Y = 0
        dpP1.X = dneck
        dpP1.Y = udtSetting.CollarWidth * 2

        AddLineBP(dpP0, dpP1)

        ' With no back closure, the x=0 edge is drawn by DrawCB and tagged with mirror-line XData
        ' when Last succeeds. When SeamAll is positive, that line extends past both edges by the
        ' seam amount: CollarWidth 1.5 and SeamAll 0.5 make it run from -0.5 to 3.5. With a back
        ' closure, it is a plain line.
        If udtStyle.BClosure = 0 Then 'No CB
            If udtSetting.SeamAll > 0 Then
                dpP0.X = 0
                dpP0.Y = -udtSetting.SeamAll
                dpP1.X = 0
                dpP1.Y = udtSetting.CollarWidth * 2 + udtSetting.SeamAll
                DrawCB(dpP0, dpP1) 'Locate Shoulder-Collar notch
                bReturnVal = gActiveCAD.Last(glEHandle0)
                If bReturnVal = True Then
                    SetMirrorLineXData(glEHandle0)
                Else
                End If

            Else
                dpP0.X = 0
                dpP0.Y = 0
                dpP1.X = 0
                dpP1.Y = udtSetting.CollarWidth * 2
                DrawCB(dpP0, dpP1) 'Locate Shoulder-Collar notch
                bReturnVal = gActiveCAD.Last(glEHandle0)
                If bReturnVal = True Then
                    SetMirrorLineXData(glEHandle0)
                Else
                End If
            End If
        Else
            dpP0.X = 0
            dpP0.Y = 0
            dpP1.X = 0
            dpP1.Y = udtSetting.CollarWidth * 2
            AddLineBP(dpP0, dpP1)
        End If

        ' Diamonds mark the front end, circles the x=0 end, and rectangles the shoulder position,
        ' each on both long edges.
        dpP0.X = dneck
        dpP0.Y = 0
        dpP1.X = dneck
        dpP1.Y = udtSetting.CollarWidth * 2

        DrawDiamondMarking(dpP0)
        DrawDiamondMarking(dpP1)

        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = 0
        dpP1.Y = udtSetting.CollarWidth * 2

        FilledCircleMarking(dpP0)
        FilledCircleMarking(dpP1)

        dpP0.X = gdBNeckLength
        dpP0.Y = 0
        dpP1.X = gdBNeckLength
        dpP1.Y = udtSetting.CollarWidth * 2

        FilledRectangleMarking(dpP0)
        FilledRectangleMarking(dpP1)


        ' Both a straight grainline at half height and a bias grainline at the shoulder are drawn.
        dpP1.X = dneck
        dpP1.Y = udtSetting.CollarWidth
        dpP0.X = 0
        dpP0.Y = udtSetting.CollarWidth

        DrawGrainline(dpP0, dpP1)

        dpP0.X = gdBNeckLength
        dpP0.Y = 0.5
        dpP1.X = gdBNeckLength
        dpP1.Y = udtSetting.CollarWidth * 2 - 0.5

        DrawBiasGrainline(dpP0, dpP1, -gd45Angle)

        dpP0.X = gdBNeckLength + 1
        dpP0.Y = udtSetting.CollarWidth

        gsPieceName = udtStyleText.CollarStyle & " Collar"

        DrawText(dpP0, 116)

        If udtSetting.SeamAll > 0 Then
            AddSeams(116, colUCollar, False)
        End If

    End Sub

    ''' <summary> Draws the SportCollar.</summary>
    ''' <remarks>See the AddNecklineOpts for more information</remarks>
    Friend Sub SportCollar()
        'Set Layer to 116 - Shell
        gActiveCAD.SetLayer(-1, 116)

        'Set the color to the color constant
        gActiveCAD.SetColor(-1, colUCollar)

        ' GetExtensions fills both FExtension and BExtension; only FExtension is used in this
        ' routine.
        GetExtensions(FExtension, BExtension)

        Dim dneck As Double
        dneck = gdBNeckLength + gdFNeckLength

        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = dneck
        dpP1.Y = 0

        AddLineBP(dpP0, dpP1)

        dpP1.X = dneck
        dpP1.Y = udtSetting.CollarWidth * 2
        dpP0.X = 0
        dpP0.Y = udtSetting.CollarWidth * 2

        AddLineBP(dpP0, dpP1)

        ' Closures 1, 2, 7 and 8 extend the piece by FExtension past dneck with top, bottom and
        ' end lines, and the diamonds then mark dneck inside the piece. Any other closure ends the
        ' piece at dneck with no diamonds.
        Select Case udtStyle.UClosure
            Case 1, 2, 7, 8 'Closed CF and Closed FB
                dpP0.X = dneck
                dpP0.Y = udtSetting.CollarWidth * 2
                dpP1.X = dneck + FExtension
                dpP1.Y = udtSetting.CollarWidth * 2

                AddLineBP(dpP0, dpP1)

                dpP0.X = dneck
                dpP0.Y = 0
                dpP1.X = dneck + FExtension
                dpP1.Y = 0

                AddLineBP(dpP0, dpP1)

                dpP0.X = dneck + FExtension
                dpP0.Y = 0
                dpP1.X = dneck + FExtension
                dpP1.Y = udtSetting.CollarWidth * 2

                AddLineBP(dpP0, dpP1)

                dpP0.X = dneck
                dpP0.Y = 0
                dpP1.X = dneck
                dpP1.Y = udtSetting.CollarWidth * 2

                DrawDiamondMarking(dpP0)
                DrawDiamondMarking(dpP1)

            Case Else
                dpP0.X = dneck
                dpP0.Y = 0
                dpP1.X = dneck
                dpP1.Y = udtSetting.CollarWidth * 2

                AddLineBP(dpP0, dpP1)
        End Select

        ' The x=0 edge follows the same rule as KnitBand. Here the back-closure branch also places
        ' circles at both corners.
        If udtStyle.BClosure = 0 Then 'No CB
            If udtSetting.SeamAll > 0 Then
                dpP0.X = 0
                dpP0.Y = -udtSetting.SeamAll
                dpP1.X = 0
                dpP1.Y = udtSetting.CollarWidth * 2 + udtSetting.SeamAll
                DrawCB(dpP0, dpP1) 'Locate Shoulder-Collar notch
                bReturnVal = gActiveCAD.Last(glEHandle0)
                If bReturnVal = True Then
                    SetMirrorLineXData(glEHandle0)
                Else
                End If
            Else
                dpP0.X = 0
                dpP0.Y = 0
                dpP1.X = 0
                dpP1.Y = udtSetting.CollarWidth * 2
                DrawCB(dpP0, dpP1) 'Locate Shoulder-Collar notch
                bReturnVal = gActiveCAD.Last(glEHandle0)
                If bReturnVal = True Then
                    SetMirrorLineXData(glEHandle0)
                Else
                End If
            End If
        Else
            dpP0.X = 0
            dpP0.Y = 0
            dpP1.X = 0
            dpP1.Y = udtSetting.CollarWidth * 2 'Locate Shoulder-Collar notch
            AddLineBP(dpP0, dpP1)

            dpP0.X = 0
            dpP0.Y = 0
            dpP1.X = 0
            dpP1.Y = udtSetting.CollarWidth * 2 'Locate Shoulder-Collar notch
            FilledCircleMarking(dpP0) 'Locate Shoulder-Collar notch
            FilledCircleMarking(dpP1)
        End If

        dpP0.X = gdBNeckLength
        dpP0.Y = 0
        dpP1.X = gdBNeckLength
        dpP1.Y = udtSetting.CollarWidth * 2

        FilledRectangleMarking(dpP0)
        FilledRectangleMarking(dpP1)

        dpP1.X = dneck
        dpP1.Y = udtSetting.CollarWidth
        dpP0.X = 0
        dpP0.Y = udtSetting.CollarWidth

        DrawGrainline(dpP0, dpP1)

        dpP0.X = gdBNeckLength
        dpP0.Y = 0.5
        dpP1.X = gdBNeckLength
        dpP1.Y = udtSetting.CollarWidth * 2 - 0.5

        DrawBiasGrainline(dpP0, dpP1, -gd45Angle)

        dpP0.X = gdBNeckLength + 1
        dpP0.Y = udtSetting.CollarWidth

        gsPieceName = udtStyleText.CollarStyle & " Collar"

        ' giBodySideXData is set to 209 only with no back closure.
        If udtStyle.BClosure = 0 Then
            giBodySideXData = 209
        End If

        DrawText(dpP0, 116)

        If udtSetting.SeamAll > 0 Then
            AddSeams(116, colUCollar, False)
        End If

    End Sub

    ''' <summary> Draws the DartedHood.</summary>
    ''' <remarks>See the AddNecklineOpts for more information</remarks>
    Friend Sub DartedHood()

        'Set Layer to 116 - Shell
        gActiveCAD.SetLayer(-1, 116)

        'Set the color to the color constant
        gActiveCAD.SetColor(-1, colUCollar)

        Dim BW As Double
        Dim EndOfDartPt, dpNeck As Point2d
        Dim dpHoodTop, dpHoodCB, dpHoodCF, HL As Point2d

        dpP0.X = gdBNeckLength
        dpP0.Y = 0
        dpP1.X = gdBNeckLength + 0.25
        dpP1.Y = 0
        dpP2.X = gdFNeckLength + gdBNeckLength
        dpP2.Y = -1.25

        ' EndOfDartPt is found along the curve that starts at the shoulder, passes the point 0.25
        ' along, and heads toward (gdFNeckLength + gdBNeckLength, -1.25), at a distance of
        ' gdFNeckLength.
        LocatePtArc(dpP0, dpP1, dpP2, gdFNeckLength, EndOfDartPt)
        ' BW puts the fold line at -BW, so the span from the fold to EndOfDartPt.X equals
        ' CollarBandWidth. CollarBandWidth 10 and EndOfDartPt.X 6.8 give BW 3.2 and a fold at
        ' x=-3.2.
        BW = udtSetting.CollarBandWidth - EndOfDartPt.X

        dpNeck.X = 0.0 - BW  'CF fold line
        dpNeck.Y = 0

        dpHoodTop.X = EndOfDartPt.X
        dpHoodTop.Y = EndOfDartPt.Y + udtSetting.CollarBandHeight

        dpHoodCB.X = gdBNeckLength            ' Hood CB
        dpHoodCB.Y = dpNeck.Y
        ' dpHoodCF.X equals gdBNeckLength - BW, so the two dart legs start BW apart; with
        ' gdBNeckLength 3 and BW 3.2, they start at -0.2 and 3.
        dpHoodCF.X = (0.0 - (BW - gdBNeckLength))            ' Hood CF
        dpHoodCF.Y = dpNeck.Y

        FilledRectangleMarking(dpHoodCB)
        FilledRectangleMarking(dpHoodCF)

        AddLineBP(dpNeck, dpHoodCB)

        ' HL works out to gdBNeckLength - BW/2, the midpoint between the two leg starts, at height
        ' BW + 2. With the numbers above, that is (1.4, 5.2).
        HL.X = dpHoodCF.X + (BW / 2)    ' Half of a distance between Hood CB inside dart leg and CF fold line
        HL.Y = dpNeck.Y + (BW + 2) ' Dart height

        DrawDartLeg(dpHoodCF, HL)
        DrawDartLeg(dpHoodCB, HL)

        dpP0.X = gdBNeckLength          ' Hood CB
        dpP0.Y = dpHoodCB.Y
        dpP1.X = gdBNeckLength + 0.25
        dpP1.Y = dpHoodCB.Y
        ' Neck arc from the hood center back to EndOfDartPt, using the same shoulder-plus-0.25
        ' direction point as the LocatePtArc call.
        AddArcBP(dpP0, dpP1, EndOfDartPt)

        DrawCF(EndOfDartPt, dpHoodTop)
        DrawDiamondMarking(EndOfDartPt)

        ' Circle marking sits 0.5 left of and 2 above EndOfDartPt.
        dpP0.X = EndOfDartPt.X - 0.5
        dpP0.Y = EndOfDartPt.Y + 2
        CircleMarking(dpP0)

        ' The top edge runs from EndOfDartPt.X to half of it. An arc then descends to the fold at
        ' half the hood height, where the fold line rising from the neck ends at the same point.
        dpP0.X = EndOfDartPt.X
        dpP0.Y = dpHoodTop.Y
        dpP1.X = EndOfDartPt.X * 0.5
        dpP1.Y = dpHoodTop.Y
        AddLineBP(dpP0, dpP1)

        dpP0.X = EndOfDartPt.X * 0.5
        dpP0.Y = dpHoodTop.Y
        dpP1.X = (EndOfDartPt.X * 0.5) - 0.25
        dpP1.Y = dpHoodTop.Y
        dpP2.X = 0.0 - BW
        dpP2.Y = dpHoodTop.Y / 2

        AddArcBP(dpP0, dpP1, dpP2)

        dpP1.X = 0.0 - BW
        dpP1.Y = dpHoodTop.Y / 2

        AddLineBP(dpNeck, dpP1)

        ' A 1-unit strip beyond EndOfDartPt is closed by top, side and bottom lines, returning to
        ' EndOfDartPt.
        dpP0.X = EndOfDartPt.X
        dpP0.Y = dpHoodTop.Y
        dpP1.X = EndOfDartPt.X + 1
        dpP1.Y = dpHoodTop.Y
        AddLineBP(dpP0, dpP1)

        dpP0.X = EndOfDartPt.X + 1
        dpP0.Y = dpHoodTop.Y
        dpP1.X = EndOfDartPt.X + 1
        dpP1.Y = EndOfDartPt.Y
        AddLineBP(dpP0, dpP1)

        dpP0.X = EndOfDartPt.X + 1
        dpP0.Y = EndOfDartPt.Y

        AddLineBP(dpP0, EndOfDartPt)

        dpP0.X = 4
        dpP0.Y = dpHoodTop.Y / 2

        ' The piece name is fixed rather than taken from CollarStyle, and giBodySideXData is not
        ' set for this piece.
        gsPieceName = "Fitted Hood"

        DrawText(dpP0, 116)

        If udtSetting.SeamAll > 0 Then
            AddSeams(116, colUCollar, True)
        End If

    End Sub

End Module
