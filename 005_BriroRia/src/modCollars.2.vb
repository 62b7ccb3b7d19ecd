' Draws collar, band and hood pattern pieces into the active CAD drawing. Each piece is built from
' the shared back and front neck lengths and the collar settings. Every routine sets the piece's
' layer and color, draws its outline with AddLineBP and AddArcBP, then places notch markings, sets
' gsPieceName, draws the label, and adds seam allowance when SeamAll is positive. Points pass
' through shared working variables such as dpP0 and dpP1, so each is set just before the call that
' reads it and is reused afterwards. Only the Nehru collar uses layer 117; the other pieces go on
' layer 116.
Imports CADEngineCameo.NET
Imports CADEngineCameo.NET.PInvoke

Partial Module modCollars

    ''' <summary>
    ''' Lays the neck edge along x: the back neck runs from 0 to gdBNeckLength, then curves to the
    ''' center front at NeckDiff. The stand is drawn at CollarWidth above that edge, and the piece
    ''' is finally moved off by SeparatePieces.
    ''' </summary>
    Friend Sub NehruCollar()

        gActiveCAD.SetLayer(-1, 117)
        gActiveCAD.SetColor(-1, colLCollar)

        Dim NeckDiff As Double
        ' With back 3 and front 4, necklines 3, 16 and 29 give NeckDiff 5 (3 + 4/2), while every
        ' other neckline gives 7.
        Select Case udtStyle.FNeckline
            Case 3, 16, 29
                NeckDiff = gdBNeckLength + (gdFNeckLength / 2)
            Case Else
                NeckDiff = gdBNeckLength + gdFNeckLength
        End Select

        StandWidth = udtSetting.CollarWidth
        CfNeckPt.X = NeckDiff
        ' Raising the center-front neck point 0.5 above the baseline makes the neck edge climb
        ' from the shoulder to the front.
        CfNeckPt.Y = 0.5
        ShldNeckPt.X = gdBNeckLength
        ShldNeckPt.Y = 0
        ' The helper point lies on the baseline at 0.67 of NeckDiff; with NeckDiff 6 it sits at x
        ' 4.02.
        P0.X = NeckDiff * 0.67
        P0.Y = 0#

        Locate(CfNeckPt, P0, udtSetting.CollarWidth, CfStylePt)

        ' CfStylePt is both the input and the output of LinePt, so its result replaces the point
        ' that Locate just produced.
        LinePt(CfNeckPt, CfStylePt, udtSetting.CollarWidth, -gdRAngle, CfStylePt)

        DrawCollarCB(StandWidth)

        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = gdBNeckLength
        dpP1.Y = 0
        AddLineBP(dpP0, dpP1)

        ' CfNeckPt is overwritten in place. The neck arc on the next line must be drawn after this
        ' call so that it ends at the relocated point.
        LocatePtArc(CfNeckPt, P0, ShldNeckPt, 1, CfNeckPt)

        AddArcBP(ShldNeckPt, P0, CfNeckPt)

        dpP0.X = gdBNeckLength
        dpP0.Y = StandWidth

        ' The second point of the top curve sits 1/4 beyond the shoulder, at the same stand
        ' height.
        dpP1.X = gdBNeckLength + 1 / 4
        dpP1.Y = StandWidth

        LocatePtArc(CfStylePt, dpP1, dpP0, 1, CfStylePt)

        AddArcBP(dpP0, dpP1, CfStylePt)

        ' The front edge is drawn only after both front points have reached their final positions.
        AddLineBP(CfNeckPt, CfStylePt)
        DrawDiamondMarking(CfNeckPt)

        dpP0.X = 0
        dpP0.Y = StandWidth

        dpP1.X = gdBNeckLength
        dpP1.Y = StandWidth

        AddLineBP(dpP0, dpP1)

        ' The rectangle marks the shoulder on the neck edge, and the circle marks it on the top
        ' edge.
        dpP0.X = gdBNeckLength
        dpP0.Y = 0
        FilledRectangleMarking(dpP0)

        dpP0.X = gdBNeckLength
        dpP0.Y = StandWidth
        FilledCircleMarking(dpP0)

        ' Seam allowance is added before the label and before SeparatePieces moves the piece.
        If udtSetting.SeamAll > 0 Then
            AddSeams(117, colLCollar, True)
        End If

        dpP0.X = 1
        dpP0.Y = StandWidth - 0.25

        gsPieceName = udtStyleText.CollarStyle & " " & "Collar"

        ' giBodySideXData is set only when BClosure is 0, and it is assigned before DrawText runs.
        If udtStyle.BClosure = 0 Then
            giBodySideXData = 209
        End If

        DrawText(dpP0, 117)

        ' SeparatePieces receives an offset of 0 across and -4 down.
        dpP0.X = 0
        dpP0.Y = -4
        SeparatePieces(117, dpP0)

    End Sub 'NehruCollar

    ''' <summary>
    ''' The front extension is chosen from the closure type. The neck edge then runs as a line and
    ''' an arc from the back to the style point, and the wing top edge is swept out from the
    ''' shoulder to a located front corner.
    ''' </summary>
    Friend Sub WingCollar()

        gActiveCAD.SetLayer(-1, 116)
        gActiveCAD.SetColor(-1, colUCollar)

        ' For closure 7, a ButtonWidth of 5/8 gives FExtension 0.3125 + 0.25 = 0.5625. A
        ' ButtonWidth of 1 gives 0.5 + 0.5 = 1.0. Closure 8 reads both extensions from
        ' GetExtensions, and every other closure gets none.
        Select Case udtStyle.UClosure
            Case 8
                GetExtensions(FExtension, BExtension)
            Case 7
                If udtSetting.ButtonWidth < 3 / 4 Then
                    dExtension = 1 / 4
                End If
                If udtSetting.ButtonWidth >= 3 / 4 Then
                    dExtension = 1 / 2
                End If
                FExtension = (udtSetting.ButtonWidth / 2) + dExtension
            Case Else
                FExtension = 0
        End Select

        ' A collar band overrides any extension set above, so the front edge stops at NeckDiff.
        If udtStyle.CollarBand = True Then
            FExtension = 0
        End If

        Dim NeckDiff As Double
        Select Case udtStyle.FNeckline
            Case 3, 16, 29
                NeckDiff = gdBNeckLength + (gdFNeckLength / 2)
            Case Else
                ' The other necklines take the full front neck length. Necklines 3, 16 and
                ' 29 keep the half-front length from above.
                NeckDiff = gdBNeckLength + gdFNeckLength
        End Select

        ShldNeckPt.X = gdBNeckLength
        ShldNeckPt.Y = 0

        DrawCollarCB(udtSetting.CollarWidth)

        dpP0.X = 0
        dpP0.Y = 0
        AddLineBP(dpP0, ShldNeckPt)

        CfNeckPt.X = NeckDiff
        CfNeckPt.Y = 0.5

        Dim CfStylePt As modStructures.Point2d
        ' The style point is pushed past the center front by FExtension and kept 0.5 above the
        ' baseline.
        CfStylePt.X = (NeckDiff + FExtension)
        CfStylePt.Y = 0.5

        dpP1.X = gdBNeckLength + 1 / 4
        dpP1.Y = 0

        ' The style point is relocated only when there is a collar band and dStyleLineLength is
        ' positive. Otherwise the neck arc ends at the unshifted point.
        If udtStyle.CollarBand = True And dStyleLineLength > 0 Then
            LocatePtArc(ShldNeckPt, dpP1, CfStylePt, dStyleLineLength, CfStylePt)
        End If

        AddArcBP(ShldNeckPt, dpP1, CfStylePt)

        ' With an extension, the center-front notch point is moved onto the drawn neck curve, the
        ' front neck length from the shoulder.
        If FExtension > 0 Then
            LocatePtArc(ShldNeckPt, dpP1, CfStylePt, NeckDiff - gdBNeckLength, CfNeckPt)
        End If

        dpP0.X = 0
        dpP0.Y = udtSetting.CollarWidth

        dpP1.X = gdBNeckLength
        dpP1.Y = udtSetting.CollarWidth

        AddLineBP(dpP0, dpP1)

        ' The aim point for the top front corner lies 3/8 inside the front and 1/2 above the
        ' collar width. Locate uses a distance of CollarWidth + 1.25 toward it, which is 3.25 for
        ' a collar width of 2.
        dpP1.X = NeckDiff + FExtension - 3 / 8
        dpP1.Y = udtSetting.CollarWidth + 1 / 2

        Locate(CfStylePt, dpP1, udtSetting.CollarWidth + 1 + 1 / 4, P1)

        AddLineBP(CfStylePt, P1)

        ' The top edge curves from the shoulder through a point 1/2 further along and 0.05 higher.
        ' It ends at the located corner, so the collar rises toward the front.
        dpP1.X = gdBNeckLength + 1 / 2
        dpP1.Y = udtSetting.CollarWidth + 5 / 100

        dpP2.X = gdBNeckLength
        dpP2.Y = udtSetting.CollarWidth

        AddArcBP(dpP2, dpP1, P1)

        dpP0.X = gdBNeckLength
        dpP0.Y = 0
        FilledCircleMarking(dpP0)

        ' The center-front notch is placed only when there is no collar band.
        If udtStyle.CollarBand = False Then
            DrawDiamondMarking(CfNeckPt)
        End If

        If udtSetting.SeamAll > 0 Then
            AddSeams(116, colUCollar, True)
        End If

        dpP0.X = gdBNeckLength
        dpP0.Y = (udtSetting.CollarWidth / 2)

        gsPieceName = udtStyleText.CollarStyle & " Collar"

        If udtStyle.BClosure = 0 Then
            giBodySideXData = 209
        End If

        DrawText(dpP0, 116)

    End Sub 'WingCollar

    ''' <summary>
    ''' Draws a rectangle that covers the whole neck, 2 × (back + front) long and twice the collar
    ''' width tall. Notches sit on both long edges, and a bias grainline runs near the left
    ''' shoulder.
    ''' </summary>
    Friend Sub TurtleNeckCollar()

        gActiveCAD.SetLayer(-1, 116)
        gActiveCAD.SetColor(-1, colUCollar)

        dpP0.X = 0
        dpP0.Y = 0

        ' With back 3 and front 4, the piece is 14 long.
        dpP1.X = gdBNeckLength * 2 + gdFNeckLength * 2
        dpP1.Y = 0

        AddLineBP(dpP0, dpP1)

        ' gActiveCAD.Last must come right after the baseline is added. That way glEHandle0 holds
        ' the baseline's handle when it is tagged.
        bReturnVal = gActiveCAD.Last(glEHandle0)
        SetDoNotCopyXData(glEHandle0)

        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = 0
        dpP1.Y = (udtSetting.CollarWidth * 2)
        AddLineBP(dpP0, dpP1)

        dpP0.X = gdBNeckLength * 2 + gdFNeckLength * 2
        dpP0.Y = 0
        dpP1.X = gdBNeckLength * 2 + gdFNeckLength * 2
        dpP1.Y = (udtSetting.CollarWidth * 2)
        AddLineBP(dpP0, dpP1)

        dpP1.X = gdBNeckLength * 2 + gdFNeckLength * 2
        dpP1.Y = (udtSetting.CollarWidth * 2)
        dpP0.X = 0
        dpP0.Y = (udtSetting.CollarWidth * 2)
        AddLineBP(dpP0, dpP1)

        dpP1.X = gdBNeckLength * 2 + gdFNeckLength * 2
        dpP1.Y = udtSetting.CollarWidth
        dpP0.X = 0
        dpP0.Y = udtSetting.CollarWidth
        ' The markings run along the middle of the piece, at height CollarWidth.
        DrawMarkings(dpP0, dpP1)

        ' The diamonds mark the center front at back + front on both long edges; with back 3 and
        ' front 4 that is x 7.
        dpP0.X = gdBNeckLength + gdFNeckLength
        dpP0.Y = 0
        dpP1.X = gdBNeckLength + gdFNeckLength
        dpP1.Y = (udtSetting.CollarWidth * 2)
        DrawDiamondMarking(dpP0)
        DrawDiamondMarking(dpP1)

        ' The rectangles mark both shoulders, at gdBNeckLength and at gdBNeckLength + 2 × front;
        ' with back 3 and front 4 that is x 3 and x 11.
        dpP0.X = gdBNeckLength
        dpP0.Y = 0
        dpP1.X = gdBNeckLength
        dpP1.Y = (udtSetting.CollarWidth * 2)
        FilledRectangleMarking(dpP0)
        FilledRectangleMarking(dpP1)

        dpP0.X = gdBNeckLength + gdFNeckLength * 2
        dpP0.Y = 0
        dpP1.X = gdBNeckLength + gdFNeckLength * 2
        dpP1.Y = (udtSetting.CollarWidth * 2)
        FilledRectangleMarking(dpP0)
        FilledRectangleMarking(dpP1)

        dpP0.X = gdBNeckLength
        dpP0.Y = 0.5
        dpP1.X = gdBNeckLength
        dpP1.Y = (udtSetting.CollarWidth * 2) - 0.5
        ' The bias grainline is inset 0.5 from each long edge.
        DrawBiasGrainline(dpP0, dpP1, -gd45Angle)

        dpP0.X = gdBNeckLength + 3
        dpP0.Y = udtSetting.CollarWidth - 1
        gsPieceName = udtStyleText.CollarStyle & " " & "Collar"
        DrawText(dpP0, 116) 'gsPieceName

        If udtSetting.SeamAll > 0 Then
            ' Unlike the Nehru and wing collars, this call passes False as the third argument, and
            ' it runs after the label is drawn.
            AddSeams(116, colUCollar, False)
        End If

    End Sub 'TurtleNeckCollar

    ''' <summary>
    ''' Uses the same layout as the turtleneck, but each short end bends 0.375 inward at half
    ''' height, so the ends form shallow points at the middle of the piece.
    ''' </summary>
    Friend Sub MockTurtleNeckCollar()
        gActiveCAD.SetLayer(-1, 116)
        gActiveCAD.SetColor(-1, colUCollar)

        dpP0.X = 0
        dpP0.Y = 0

        dpP1.X = gdBNeckLength * 2 + gdFNeckLength * 2
        dpP1.Y = 0

        AddLineBP(dpP0, dpP1)

        bReturnVal = gActiveCAD.Last(glEHandle0)
        SetDoNotCopyXData(glEHandle0)

        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = 0.375
        dpP1.Y = (udtSetting.CollarWidth)
        AddLineBP(dpP0, dpP1)

        dpP0.X = 0.375
        dpP0.Y = (udtSetting.CollarWidth)
        dpP1.X = 0
        dpP1.Y = (udtSetting.CollarWidth * 2)
        AddLineBP(dpP0, dpP1)

        dpP0.X = gdBNeckLength * 2 + gdFNeckLength * 2
        dpP0.Y = 0
        dpP1.X = gdBNeckLength * 2 + gdFNeckLength * 2 - 0.375
        dpP1.Y = (udtSetting.CollarWidth)
        AddLineBP(dpP0, dpP1)

        dpP0.X = gdBNeckLength * 2 + gdFNeckLength * 2 - 0.375
        dpP0.Y = (udtSetting.CollarWidth)
        dpP1.X = gdBNeckLength * 2 + gdFNeckLength * 2
        dpP1.Y = (udtSetting.CollarWidth * 2)
        AddLineBP(dpP0, dpP1)

        dpP1.X = gdBNeckLength * 2 + gdFNeckLength * 2
        dpP1.Y = (udtSetting.CollarWidth * 2)
        dpP0.X = 0
        dpP0.Y = (udtSetting.CollarWidth * 2)
        AddLineBP(dpP0, dpP1)

        dpP1.X = gdBNeckLength * 2 + gdFNeckLength * 2 - 0.375
        dpP1.Y = (udtSetting.CollarWidth)
        dpP0.X = 0.375
        dpP0.Y = (udtSetting.CollarWidth)
        ' The markings span only between the two inward bend points, not the full length.
        DrawMarkings(dpP0, dpP1)

        dpP0.X = gdBNeckLength + gdFNeckLength
        dpP0.Y = 0
        dpP1.X = gdBNeckLength + gdFNeckLength
        dpP1.Y = (udtSetting.CollarWidth * 2)
        DrawDiamondMarking(dpP0)
        DrawDiamondMarking(dpP1)

        dpP0.X = gdBNeckLength
        dpP0.Y = 0
        dpP1.X = gdBNeckLength
        dpP1.Y = (udtSetting.CollarWidth * 2)
        FilledRectangleMarking(dpP0)
        FilledRectangleMarking(dpP1)

        dpP0.X = gdBNeckLength + gdFNeckLength * 2
        dpP0.Y = 0
        dpP1.X = gdBNeckLength + gdFNeckLength * 2
        dpP1.Y = (udtSetting.CollarWidth * 2)
        FilledRectangleMarking(dpP0)
        FilledRectangleMarking(dpP1)

        dpP0.X = gdBNeckLength
        dpP0.Y = 0.5
        dpP1.X = gdBNeckLength
        dpP1.Y = (udtSetting.CollarWidth * 2) - 0.5
        DrawBiasGrainline(dpP0, dpP1, -gd45Angle)

        dpP0.X = gdBNeckLength + 3
        dpP0.Y = udtSetting.CollarWidth - 1
        gsPieceName = udtStyleText.CollarStyle & " " & "Collar"
        DrawText(dpP0, 116) 'gsPieceName

        If udtSetting.SeamAll > 0 Then
            AddSeams(116, colUCollar, False)
        End If
    End Sub 'MockTurtleNeckCollar


    ''' <summary>
    ''' Draws half the band, NeckDiff long and twice the collar width tall. The left edge is the
    ''' center back, and its treatment depends on the back closure.
    ''' </summary>
    Friend Sub KnitBand()

        gActiveCAD.SetLayer(-1, 116)
        gActiveCAD.SetColor(-1, colUCollar)

        Dim NeckDiff As Double = gdBNeckLength + gdFNeckLength

        dpP0.X = 0
        dpP0.Y = 0

        dpP1.X = NeckDiff
        dpP1.Y = 0

        AddLineBP(dpP0, dpP1)

        dpP1.X = NeckDiff
        dpP1.Y = (udtSetting.CollarWidth * 2)
        dpP0.X = 0
        dpP0.Y = (udtSetting.CollarWidth * 2)
        AddLineBP(dpP0, dpP1)

        dpP0.X = NeckDiff
        dpP0.Y = 0
        dpP1.X = NeckDiff
        dpP1.Y = (udtSetting.CollarWidth * 2)
        AddLineBP(dpP0, dpP1)

        ' With no back closure, the center-back edge is drawn by DrawCB and tagged as a mirror
        ' line. When seam allowance is on, it extends SeamAll past both long edges; with SeamAll
        ' 0.5 and CollarWidth 1.5 it runs from -0.5 to 3.5.
        If udtStyle.BClosure = 0 Then
            If udtSetting.SeamAll > 0 Then
                dpP0.X = 0
                dpP0.Y = -udtSetting.SeamAll
                dpP1.X = 0
                dpP1.Y = (udtSetting.CollarWidth * 2) + udtSetting.SeamAll
                DrawCB(dpP0, dpP1)

                bReturnVal = gActiveCAD.Last(glEHandle0)
                SetMirrorLineXData(glEHandle0)
            Else
                dpP0.X = 0
                dpP0.Y = 0
                dpP1.X = 0
                dpP1.Y = (udtSetting.CollarWidth * 2)
                DrawCB(dpP0, dpP1)

                bReturnVal = gActiveCAD.Last(glEHandle0)
                SetMirrorLineXData(glEHandle0)
            End If
        Else
            dpP0.X = 0
            dpP0.Y = 0
            dpP1.X = 0
            dpP1.Y = (udtSetting.CollarWidth * 2)
            ' With a back closure, the center back is a plain outline line and gets no mirror tag.
            AddLineBP(dpP0, dpP1)
        End If

        dpP0.X = NeckDiff
        dpP0.Y = 0
        dpP1.X = NeckDiff
        dpP1.Y = (udtSetting.CollarWidth * 2)
        DrawDiamondMarking(dpP0)
        DrawDiamondMarking(dpP1)

        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = 0
        dpP1.Y = (udtSetting.CollarWidth * 2)
        ' Both circles mark the center back, whatever the closure.
        FilledCircleMarking(dpP0)
        FilledCircleMarking(dpP1)

        dpP0.X = gdBNeckLength
        dpP0.Y = 0
        dpP1.X = gdBNeckLength
        dpP1.Y = (udtSetting.CollarWidth * 2)
        FilledRectangleMarking(dpP0)
        FilledRectangleMarking(dpP1)

        dpP1.X = NeckDiff
        dpP1.Y = udtSetting.CollarWidth
        dpP0.X = 0
        dpP0.Y = udtSetting.CollarWidth
        ' The straight grainline runs across the middle, and the bias grainline near the shoulder
        ' is drawn as well.
        DrawGrainline(dpP0, dpP1)

        dpP0.X = gdBNeckLength
        dpP0.Y = 0.5

        dpP1.X = gdBNeckLength
        dpP1.Y = (udtSetting.CollarWidth * 2) - 0.5
        DrawBiasGrainline(dpP0, dpP1, -gd45Angle)

        dpP0.X = gdBNeckLength + 1
        dpP0.Y = udtSetting.CollarWidth
        gsPieceName = udtStyleText.CollarStyle & " " & "Collar"
        DrawText(dpP0, 116)

        If udtSetting.SeamAll > 0 Then
            AddSeams(116, colUCollar, False)
        End If

    End Sub 'KnitBand

    ''' <summary>
    ''' Builds a half collar like the knit band. Closures 7, 8 and 9 add an extension of FExtension
    ''' beyond the center front, and the center back follows the back-closure rules used for the
    ''' knit band.
    ''' </summary>
    Friend Sub SportCollar()

        gActiveCAD.SetLayer(-1, 116)
        gActiveCAD.SetColor(-1, colUCollar)

        GetExtensions(FExtension, BExtension)

        Dim NeckDiff As Double = gdBNeckLength + gdFNeckLength

        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = NeckDiff
        dpP1.Y = 0

        AddLineBP(dpP0, dpP1)

        dpP1.X = NeckDiff
        dpP1.Y = (udtSetting.CollarWidth * 2)
        dpP0.X = 0
        dpP0.Y = (udtSetting.CollarWidth * 2)
        AddLineBP(dpP0, dpP1)

        Select Case udtStyle.UClosure
            ' The extension is closed off by its own front edge, and the original center front at
            ' NeckDiff gets only diamond notches, not a line.
            Case 7, 8, 9
                dpP0.X = NeckDiff
                dpP0.Y = (udtSetting.CollarWidth * 2)
                dpP1.X = NeckDiff + FExtension
                dpP1.Y = (udtSetting.CollarWidth * 2)
                AddLineBP(dpP0, dpP1)

                dpP0.X = NeckDiff
                dpP0.Y = 0
                dpP1.X = NeckDiff + FExtension
                dpP1.Y = 0
                AddLineBP(dpP0, dpP1)

                dpP0.X = NeckDiff + FExtension
                dpP0.Y = 0
                dpP1.X = NeckDiff + FExtension
                dpP1.Y = (udtSetting.CollarWidth * 2)
                AddLineBP(dpP0, dpP1)
                dpP0.X = NeckDiff
                dpP0.Y = 0
                dpP1.X = NeckDiff
                dpP1.Y = (udtSetting.CollarWidth * 2)
                DrawDiamondMarking(dpP0)
                DrawDiamondMarking(dpP1)
            Case Else
                dpP0.X = NeckDiff
                dpP0.Y = 0
                dpP1.X = NeckDiff
                dpP1.Y = (udtSetting.CollarWidth * 2)
                AddLineBP(dpP0, dpP1)
        End Select

        If udtStyle.BClosure = 0 Then
            If udtSetting.SeamAll > 0 Then
                dpP0.X = 0
                dpP0.Y = -udtSetting.SeamAll
                dpP1.X = 0
                dpP1.Y = (udtSetting.CollarWidth * 2) + udtSetting.SeamAll
                DrawCB(dpP0, dpP1)

                bReturnVal = gActiveCAD.Last(glEHandle0)
                SetMirrorLineXData(glEHandle0)
            Else
                dpP0.X = 0
                dpP0.Y = 0
                dpP1.X = 0
                dpP1.Y = (udtSetting.CollarWidth * 2)
                DrawCB(dpP0, dpP1)

                bReturnVal = gActiveCAD.Last(glEHandle0)
                SetMirrorLineXData(glEHandle0)
            End If
        Else
            dpP0.X = 0
            dpP0.Y = 0
            dpP1.X = 0
            dpP1.Y = (udtSetting.CollarWidth * 2)
            AddLineBP(dpP0, dpP1)

            dpP0.X = 0
            dpP0.Y = 0
            dpP1.X = 0
            dpP1.Y = (udtSetting.CollarWidth * 2)
            FilledCircleMarking(dpP0)
            FilledCircleMarking(dpP1)

        End If

        dpP0.X = gdBNeckLength
        dpP0.Y = 0
        dpP1.X = gdBNeckLength
        dpP1.Y = (udtSetting.CollarWidth * 2)
        FilledRectangleMarking(dpP0)
        FilledRectangleMarking(dpP1)

        dpP1.X = NeckDiff
        dpP1.Y = udtSetting.CollarWidth
        dpP0.X = 0
        dpP0.Y = udtSetting.CollarWidth
        DrawGrainline(dpP0, dpP1)

        dpP0.X = gdBNeckLength
        dpP0.Y = 0.5
        dpP1.X = gdBNeckLength
        dpP1.Y = (udtSetting.CollarWidth * 2) - 0.5

        DrawBiasGrainline(dpP0, dpP1, -gd45Angle)

        dpP0.X = gdBNeckLength + 1
        dpP0.Y = udtSetting.CollarWidth
        gsPieceName = udtStyleText.CollarStyle & " " & "Collar"

        If udtStyle.BClosure = 0 Then
            giBodySideXData = 209
        End If

        DrawText(dpP0, 116) 'gsPieceName

        If udtSetting.SeamAll > 0 Then
            AddSeams(116, colUCollar, False)
        End If
    End Sub 'SportCollar

    ''' <summary>
    ''' Builds the hood starting at the neck. The front neck point is found along an arc, and the
    ''' band length sets how far the piece reaches behind x 0. A dart between the shoulder and back
    ''' marks ends at a common apex. The back curve, front edge and a 1-wide strip beside the front
    ''' close the outline.
    ''' </summary>
    Friend Sub DartedHood()

        gActiveCAD.SetLayer(-1, 116)
        gActiveCAD.SetColor(-1, colUCollar)

        Dim CollarBand As Double
        Dim CF As modStructures.Point2d
        Dim CB As modStructures.Point2d
        Dim SP As modStructures.Point2d

        ' SP has not been assigned yet and still holds its default value, so these points lie at y
        ' 0.
        dpP0.X = gdBNeckLength
        dpP0.Y = SP.Y
        dpP1.X = gdBNeckLength + 1 / 4
        dpP1.Y = SP.Y

        dpP2.X = gdFNeckLength + gdBNeckLength
        dpP2.Y = -1.25

        ' CF is placed on the arc that starts at the shoulder and heads toward a point at the
        ' front 1.25 below the baseline, at a distance of gdFNeckLength along it.
        LocatePtArc(dpP0, dpP1, dpP2, gdFNeckLength, CF)

        ' With CollarBandWidth 12 and CF.X 6.8, CollarBand is 5.2, so SP lands at x -5.2.
        CollarBand = udtSetting.CollarBandWidth - CF.X

        SP.X = -CollarBand
        SP.Y = 0

        CB.X = CF.X
        CB.Y = CF.Y + udtSetting.CollarBandHeight

        Dim CF2 As modStructures.Point2d
        CF2.X = gdBNeckLength
        CF2.Y = SP.Y

        Dim CB2 As modStructures.Point2d
        ' With CollarBand 5.2 and back 3, CB2.X is -2.2. CF2 at x 3 is then exactly CollarBand
        ' away from it.
        CB2.X = -(CollarBand - gdBNeckLength)
        CB2.Y = SP.Y

        FilledRectangleMarking(CF2)
        FilledRectangleMarking(CB2)
        AddLineBP(SP, CF2)

        Dim CenPt As modStructures.Point2d
        ' The apex sits halfway between CB2 and CF2 and CollarBand + 2 above the baseline. With
        ' the numbers above, it lands at x 0.4 and y 7.2.
        CenPt.X = CB2.X + CollarBand / 2
        CenPt.Y = SP.Y + (CollarBand + 2)

        'Dart legs
        DrawDartLeg(CB2, CenPt)
        DrawDartLeg(CF2, CenPt)

        'Neckline and front edge
        dpP0.X = gdBNeckLength
        dpP0.Y = CF2.Y
        dpP1.X = gdBNeckLength + 1 / 4
        dpP1.Y = CF2.Y
        AddArcBP(dpP0, dpP1, CF)

        DrawCF(CF, CB)

        DrawDiamondMarking(CF)

        dpP0.X = CF.X - 1 / 2
        dpP0.Y = CF.Y + 2
        CircleMarking(dpP0)

        ' The top edge runs from CF.X back to half of CF.X, then arcs down to the back at half the
        ' hood height. The back edge closes from there down to SP.
        dpP0.X = CF.X
        dpP0.Y = CB.Y
        dpP1.X = CF.X * 0.5
        dpP1.Y = CB.Y
        AddLineBP(dpP0, dpP1)

        dpP0.X = CF.X * 0.5
        dpP0.Y = CB.Y
        dpP1.X = CF.X * 0.5 - 1 / 4
        dpP1.Y = CB.Y
        dpP2.X = -CollarBand
        dpP2.Y = CB.Y / 2
        AddArcBP(dpP0, dpP1, dpP2)

        dpP1.X = -CollarBand
        dpP1.Y = CB.Y / 2
        AddLineBP(SP, dpP1)

        ' These three lines close off a strip 1 wide to the right of CF, from CF up to the top of
        ' the hood.
        dpP0.X = CF.X
        dpP0.Y = CB.Y
        dpP1.X = CF.X + 1
        dpP1.Y = CB.Y
        AddLineBP(dpP0, dpP1)

        dpP0.X = CF.X + 1
        dpP0.Y = CB.Y
        dpP1.X = CF.X + 1
        dpP1.Y = CF.Y
        AddLineBP(dpP0, dpP1)

        dpP0.X = CF.X + 1
        dpP0.Y = CF.Y
        AddLineBP(dpP0, CF)

        dpP0.X = 4
        dpP0.Y = CB.Y / 2
        gsPieceName = "Fitted Hood"
        DrawText(dpP0, 116) 'gsPieceName

        If udtSetting.SeamAll > 0 Then
            AddSeams(116, colUCollar, True)
        End If
    End Sub 'DartedHood

End Module 'modCollars
