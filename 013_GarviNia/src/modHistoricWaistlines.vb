''' <summary>
''' Drafts the flat waist pieces for historic garment styles (an empire belt, a hip belt, a folded
''' waistband and a tie waistband) as rectangles of AddLineBP lines on layer 135, or layer 137 for
''' the tie band, sized from udtMeas, udtSetting and the drafted front and back waist lengths. The
''' subs share one order: set layer and colour, draw the outline and any markings, add seams when
''' SeamAll is positive, set a label, then call SeparatePieces with a style-dependent offset. Some
''' styles skip the label and the separation. The module-level points dpP0 and dpP1 are scratch
''' coordinates that every step overwrites before each drawing call, so no value carries between
''' steps.
''' </summary>
Module modHistoricWaistlines
    Dim dpP0 As Point2d, dpP1 As Point2d

    ''' <summary>
    ''' Extra length beyond the drafted band: FExtension reaches past x=0 at the front end and
    ''' BExtension reaches past -dWLen at the back end. Only HistoricPantWaistband sets or reads
    ''' them, and it sets both in every style branch before using them.
    ''' </summary>
    Private FExtension As Double, BExtension As Double

    ''' <summary>
    ''' Draws a band TorsoCir long, running left from x=0 to x=-TorsoCir, and WaistbandWidth tall.
    ''' It labels and separates the band only for the three listed styles, so any other style leaves
    ''' it unlabelled and in place.
    ''' </summary>
    Friend Sub EmpireBelt()

        gActiveCAD.SetLayer(-1, 135)
        gActiveCAD.SetColor(-1, colWaistband)

        With udtSetting
            dpP0.X = 0
            dpP0.Y = 0
            dpP1.X = 0
            dpP1.Y = .WaistbandWidth
            AddLineBP(dpP0, dpP1)

            dpP0.X = 0
            dpP0.Y = 0
            dpP1.X = -.TorsoCir
            dpP1.Y = 0
            AddLineBP(dpP0, dpP1)

            dpP0.X = -.TorsoCir
            dpP0.Y = .WaistbandWidth
            dpP1.X = 0
            dpP1.Y = .WaistbandWidth
            AddLineBP(dpP0, dpP1)

            dpP0.X = -.TorsoCir
            dpP0.Y = 0
            dpP1.X = -.TorsoCir
            dpP1.Y = .WaistbandWidth
            AddLineBP(dpP0, dpP1)

            ' Midpoint marking across the band; for example, TorsoCir 30 puts it at x=-15.
            dpP0.X = -.TorsoCir / 2
            dpP0.Y = 0
            dpP1.X = dpP0.X
            dpP1.Y = .WaistbandWidth
            DrawMarkings(dpP0, dpP1)

            If .SeamAll > 0 Then AddSeams(135, colWaistband, False)

            Select Case udtStyleText.UStyle
                Case "Drawers"
                    dpP0.X = -4
                    dpP0.Y = .WaistbandWidth - 0.25
                    gsPieceName = "Waistband"
                    DrawText(dpP0, 135)

                    dpP0.X = 0
                    ' The Drawers offset grows with gdSideseam, so a longer side seam moves the
                    ' band further.
                    dpP0.Y = gdSideseam + 3
                    SeparatePieces(135, dpP0)

                Case "Hoop Skirt"
                    dpP0.X = -4
                    dpP0.Y = .WaistbandWidth - 0.25
                    gsPieceName = "Waistband"
                    DrawText(dpP0, 135)

                    dpP0.X = 0
                    dpP0.Y = 6
                    SeparatePieces(135, dpP0)

                Case "19th Early Gown"
                    dpP0.X = -4
                    dpP0.Y = .WaistbandWidth - 0.25
                    gsPieceName = "Belt"
                    DrawText(dpP0, 135)

                    dpP0.X = 0
                    ' The belt moves by -RaiseWaist in Y, so a larger raise shifts it further
                    ' below the origin.
                    dpP0.Y = -.RaiseWaist
                    SeparatePieces(135, dpP0)
            End Select
        End With
    End Sub

    ''' <summary>
    ''' Draws an upright strip that is WaistbandWidth wide in X and HipCir - 4 long in Y from the
    ''' origin; for example, HipCir 40 gives a strip 36 long. Unlike the other bands it gets no
    ''' centre or fold markings.
    ''' </summary>
    Friend Sub HipBelt()

        gActiveCAD.SetLayer(-1, 135)
        gActiveCAD.SetColor(-1, colWaistband)

        With udtSetting
            dpP0.X = 0
            dpP0.Y = 0
            dpP1.X = 0
            dpP1.Y = udtMeas.HipCir - 4
            AddLineBP(dpP0, dpP1)

            dpP0.X = 0
            dpP0.Y = 0
            dpP1.X = .WaistbandWidth
            dpP1.Y = 0
            AddLineBP(dpP0, dpP1)

            dpP0.X = .WaistbandWidth
            dpP0.Y = udtMeas.HipCir - 4
            dpP1.X = 0
            dpP1.Y = udtMeas.HipCir - 4
            AddLineBP(dpP0, dpP1)

            dpP0.X = .WaistbandWidth
            dpP0.Y = 0
            dpP1.X = .WaistbandWidth
            dpP1.Y = udtMeas.HipCir - 4
            AddLineBP(dpP0, dpP1)

            If .SeamAll > 0 Then AddSeams(135, colWaistband, False)

            Select Case udtStyleText.UStyle
                ' Drawers leaves the hip belt unlabelled and unseparated.
                Case "Drawers"

                Case Else
                    dpP0.X = 1
                    dpP0.Y = .WaistbandWidth - 0.25
                    gsPieceName = "Hip Belt"
                    ' The label is turned 90 degrees so it reads along the vertical strip.
                    DrawTextToAngle(dpP0, DEG2RAD(90.0R))

                    dpP0.X = 8
                    dpP0.Y = -20
                    SeparatePieces(135, dpP0)
            End Select
        End With
    End Sub

    ''' <summary>
    ''' Draws a waistband cut at twice WaistbandWidth with a fold marking at mid-height. Its length
    ''' and end extensions are chosen by style, then its ends, centre marks and notches are finished
    ''' by style and, for generic styles, by udtStyle.UClosure.
    ''' </summary>
    Friend Sub HistoricPantWaistband()
        Dim dWLen As Double, dWWid As Double, dGuessNotch As Double

        gActiveCAD.SetLayer(-1, 135)
        gActiveCAD.SetColor(-1, colWaistband)

        Select Case udtStyleText.UStyle
            Case "Panier"
                ' The length is twice the drafted front plus back waist lengths; for example, 7
                ' and 8 give dWLen 30.
                dWLen = (gdFWaistLength + gdBWaistLength) * 2
                FExtension = 0
                BExtension = 0

            ' Uses measured waist plus ease instead of the drafted waist lengths, with no
            ' extensions.
            Case "17th Early Gown 2"
                dWLen = udtMeas.WaistCir + udtSetting.WaistEase
                FExtension = 0
                BExtension = 0

            ' These styles extend the front end by 3 past x=0 instead of extending the back.
            Case "Ruffled Bustle", "Half Bustle", "Ruffled Petticoat", "DartedPetticoat", "Petticoat Bustle"
                dWLen = (gdFWaistLength + gdBWaistLength) * 2
                FExtension = 3
                BExtension = 0

            ' Only the back is extended here.
            Case Else
                dWLen = (gdFWaistLength + gdBWaistLength) * 2
                FExtension = 0
                ' SpanishFarthingale also lands here, so its back end runs 3 past -dWLen.
                BExtension = 3
        End Select

        dWWid = udtSetting.WaistbandWidth

        ' The top and bottom edges span x=FExtension to x=-(BExtension+dWLen); for example, dWLen
        ' 30 with BExtension 3 runs from 0 to -33.
        dpP0.X = FExtension
        dpP0.Y = 0
        dpP1.X = -(BExtension + dWLen)
        dpP1.Y = 0
        AddLineBP(dpP0, dpP1)

        dpP0.X = -(BExtension + dWLen)
        dpP0.Y = dWWid * 2
        dpP1.X = FExtension
        dpP1.Y = dWWid * 2
        AddLineBP(dpP0, dpP1)

        ' Fold line at half the cut height.
        dpP0.X = -(BExtension + dWLen)
        dpP0.Y = dWWid
        dpP1.X = FExtension
        dpP1.Y = dWWid
        DrawMarkings(dpP0, dpP1)

        Select Case udtStyleText.UStyle
            Case "DartedPetticoat", "Ruffled Petticoat", "Petticoat Bustle"
                ' dGuessNotch is half the band length and is used as the centre back position.
                dGuessNotch = dWLen / 2
                dpP0.X = FExtension
                dpP0.Y = dWWid * 2
                dpP1.X = FExtension
                dpP1.Y = 0
                AddLineBP(dpP0, dpP1)

                ' Marking at x=0 where the 3-unit front extension begins.
                dpP0.X = 0
                dpP0.Y = dWWid * 2
                dpP1.X = 0
                dpP1.Y = 0
                DrawMarkings(dpP0, dpP1)

                dpP0.X = -dGuessNotch
                dpP0.Y = 0
                dpP1.X = dpP0.X
                dpP1.Y = dWWid * 2
                DrawCB(dpP0, dpP1)

                dpP0.X = -dGuessNotch
                dpP0.Y = dWWid
                gsPieceName = "Sideseam"
                DrawTextToAngle(dpP0, gdRAngle)

                ' The back end sits at -dWLen because BExtension is 0 for these styles.
                dpP0.X = -dWLen
                dpP0.Y = 0
                dpP1.X = dpP0.X
                dpP1.Y = dWWid * 2
                AddLineBP(dpP0, dpP1)

            Case "Panier"
                dGuessNotch = dWLen / 2
                dpP0.X = 0
                dpP0.Y = dWWid * 2
                dpP1.X = 0
                dpP1.Y = 0
                AddLineBP(dpP0, dpP1)
                ' Panier ends carry filled circles at both corners, and the midpoint gets the same
                ' pair of circles without a line.
                FilledCircleMarking(dpP0)
                FilledCircleMarking(dpP1)

                dpP0.X = -dGuessNotch
                dpP0.Y = 0
                dpP1.X = dpP0.X
                dpP1.Y = dWWid * 2
                FilledCircleMarking(dpP0)
                FilledCircleMarking(dpP1)

                dpP0.X = -dWLen
                dpP0.Y = 0
                dpP1.X = dpP0.X
                dpP1.Y = dWWid * 2
                AddLineBP(dpP0, dpP1)
                FilledCircleMarking(dpP0)
                FilledCircleMarking(dpP1)

            Case "SpanishFarthingale"
                dGuessNotch = dWLen / 2
                dpP0.X = 0
                dpP0.Y = dWWid * 2
                dpP1.X = 0
                dpP1.Y = 0
                AddLineBP(dpP0, dpP1)

                dpP0.X = -dGuessNotch
                dpP0.Y = 0
                dpP1.X = dpP0.X
                dpP1.Y = dWWid * 2
                DrawCB(dpP0, dpP1)

                dpP0.X = dpP0.X - 0.125
                dpP0.Y = dWWid
                DrawCBText(dpP0)

                dpP0.X = -(dWLen + BExtension)
                dpP0.Y = 0
                dpP1.X = dpP0.X
                dpP1.Y = dWWid * 2
                AddLineBP(dpP0, dpP1)

                ' Circle marks sit one back waist length either side of centre back; for example,
                ' dWLen 30 and gdBWaistLength 8 put them at -23 and -7.
                dpP0.X = -(dGuessNotch + gdBWaistLength)
                dpP0.Y = 0
                CircleMarking(dpP0)

                dpP0.X = -(dGuessNotch - gdBWaistLength)
                dpP0.Y = 0
                CircleMarking(dpP0)

            Case Else
                ' Generic styles place centre front and centre back by closure code. Code 1 puts
                ' CF at x=0 and CB at the midpoint, codes 3 and 16 put CF at the midpoint and CB
                ' at -dWLen, and any other code gets notches and end lines only.
                Select Case udtStyle.UClosure
                    Case 1
                        dpP0.X = FExtension
                        dpP0.Y = dWWid * 2
                        dpP1.X = FExtension
                        dpP1.Y = 0
                        AddLineBP(dpP0, dpP1)

                        dpP0.X = 0
                        dpP0.Y = 0
                        dpP1.X = dpP0.X
                        dpP1.Y = dWWid * 2
                        DrawCF(dpP0, dpP1)

                        ' The text sits 0.125 left of the line, at fold height.
                        dpP0.X = dpP0.X - 0.125
                        dpP0.Y = dWWid
                        DrawCFText(dpP0)

                        dpP0.X = -dWLen / 2
                        dpP0.Y = 0
                        dpP1.X = dpP0.X
                        dpP1.Y = dWWid * 2
                        DrawMarkings(dpP0, dpP1)

                        dpP0.X = dpP0.X - 0.125
                        dpP0.Y = dWWid
                        DrawCBText(dpP0)

                        dpP0.X = -(dWLen + BExtension)
                        dpP0.Y = 0
                        dpP1.X = dpP0.X
                        dpP1.Y = dWWid * 2
                        AddLineBP(dpP0, dpP1)

                        ' Short 0.25-high notches sit one back waist length in from each end of
                        ' the drafted length; with dWLen 30 and gdBWaistLength 8 they land at -8
                        ' and -22.
                        dpP0.X = -gdBWaistLength
                        dpP0.Y = 0
                        dpP1.X = -gdBWaistLength
                        dpP1.Y = 0.25
                        DrawNotch(dpP0, dpP1)

                        dpP0.X = -(dWLen - gdBWaistLength)
                        dpP0.Y = 0
                        dpP1.X = -(dWLen - gdBWaistLength)
                        dpP1.Y = 0.25
                        DrawNotch(dpP0, dpP1)

                    Case 3, 16
                        dpP0.X = FExtension
                        dpP0.Y = dWWid * 2
                        dpP1.X = FExtension
                        dpP1.Y = 0
                        AddLineBP(dpP0, dpP1)

                        ' Here CF is at the band midpoint and the CB marking moves to the back end
                        ' of the drafted length.
                        dpP0.X = -(dWLen / 2)
                        dpP0.Y = 0
                        dpP1.X = dpP0.X
                        dpP1.Y = dWWid * 2
                        DrawCF(dpP0, dpP1)

                        dpP0.X = dpP0.X - 0.125
                        dpP0.Y = dWWid
                        DrawCFText(dpP0)

                        dpP0.X = -dWLen
                        dpP0.Y = 0
                        dpP1.X = -dWLen
                        dpP1.Y = dWWid * 2
                        DrawMarkings(dpP0, dpP1)

                        dpP0.X = dpP0.X - 0.125
                        dpP0.Y = dWWid
                        DrawCBText(dpP0)

                        dpP0.X = -(dWLen + BExtension)
                        dpP0.Y = 0
                        dpP1.X = dpP0.X
                        dpP1.Y = dWWid * 2
                        AddLineBP(dpP0, dpP1)

                    Case Else
                        ' Without a recognised closure code, no CF or CB text is drawn, only
                        ' notches, a marking at x=0 and the end lines.
                        dpP0.X = -gdBWaistLength
                        dpP0.Y = 0
                        dpP1.X = -gdBWaistLength
                        dpP1.Y = 0.25
                        DrawNotch(dpP0, dpP1)

                        dpP0.X = -(dWLen - gdBWaistLength)
                        dpP0.Y = 0
                        dpP1.X = -(dWLen - gdBWaistLength)
                        dpP1.Y = 0.25
                        DrawNotch(dpP0, dpP1)

                        ' Full-height notch at front plus back waist length. This is the band
                        ' midpoint whenever dWLen is twice that sum, but not for 17th Early Gown
                        ' 2, whose dWLen comes from WaistCir plus WaistEase.
                        dpP0.X = -(gdFWaistLength + gdBWaistLength)
                        dpP0.Y = 0
                        dpP1.X = -(gdFWaistLength + gdBWaistLength)
                        dpP1.Y = dWWid * 2
                        DrawNotch(dpP0, dpP1)

                        dpP0.X = 0
                        dpP0.Y = dWWid * 2
                        dpP1.X = 0
                        dpP1.Y = 0
                        DrawMarkings(dpP0, dpP1)

                        dpP0.X = FExtension
                        dpP0.Y = dWWid * 2
                        dpP1.X = FExtension
                        dpP1.Y = 0
                        AddLineBP(dpP0, dpP1)

                        dpP0.X = -(dWLen + BExtension)
                        dpP0.Y = 0
                        dpP1.X = -(dWLen + BExtension)
                        dpP1.Y = dWWid * 2
                        AddLineBP(dpP0, dpP1)
                End Select
        End Select

        ' The label goes at x=-4 at fold height; gsPieceName is assigned just before DrawText,
        ' which takes no name argument.
        dpP0.X = -4
        dpP0.Y = dWWid
        Select Case udtStyleText.UStyle
            Case "Panier"
                gsPieceName = "Casing"

            Case "SpanishFarthingale"
                gsPieceName = "Back Waistband"

            Case Else
                gsPieceName = "Waistband"
        End Select
        DrawText(dpP0, 135)

        ' Seams are added only after every outline line and marking of the piece has been drawn.
        If udtSetting.SeamAll > 0 Then AddSeams(135, colWaistband, False)

        Select Case udtStyleText.UStyle
            Case "Panier"
                dpP0.X = 10
                dpP0.Y = 8

            Case "SpanishFarthingale"
                dpP0.X = -udtMeas.WaistCir / 2
                dpP0.Y = 20

            Case "Half Bustle"
                dpP0.X = 10
                dpP0.Y = 10

            Case "19th Late Gown"
                dpP0.X = 0
                dpP0.Y = 17

            Case "DartedPetticoat", "Ruffled Petticoat", "Petticoat Bustle"
                dpP0.X = 0
                ' Petticoat styles move the band by the skirt finished length plus 10 in Y.
                dpP0.Y = udtSetting.SkirtFinLength + 10

            Case "17th Early Gown 1"
                dpP0.X = -5
                dpP0.Y = -15

            Case Else
                dpP0.X = 0
                ' Unlisted styles move the band by -10 in Y.
                dpP0.Y = -10
        End Select
        SeparatePieces(135, dpP0)
    End Sub

    ''' <summary>
    ''' Draws a tie band WaistCir + 20 long and 2 tall (twice dTieWid), running right from the
    ''' origin. It has a fold marking at height 1, a centre marking, and circle marks a quarter
    ''' waist either side of centre on both long edges. The circles therefore sit half a waist
    ''' apart, and the remaining length at each end forms the ties.
    ''' </summary>
    Friend Sub HistoricTieWaistband()
        Dim dTieLen As Double, dTieWid As Double, iNotch As Integer

        dTieWid = 1
        gActiveCAD.SetLayer(-1, 137)
        gActiveCAD.SetColor(-1, colTieWaistband)

        With udtMeas
            dTieLen = .WaistCir + 20
            ' CInt rounds halves to even, so the centre can be off by up to 0.5: WaistCir 25 gives
            ' dTieLen 45 and iNotch 22, while WaistCir 27 gives 47 and 24.
            iNotch = CInt(dTieLen / 2)

            dpP0.X = 0
            dpP0.Y = 0
            dpP1.X = dTieLen
            dpP1.Y = 0
            AddLineBP(dpP0, dpP1)

            dpP0.X = iNotch
            dpP0.Y = 0
            dpP1.X = iNotch
            dpP1.Y = dTieWid * 2
            DrawMarkings(dpP0, dpP1)

            ' With WaistCir 28, iNotch is 24 and these marks land at 31 and 17.
            dpP0.X = iNotch + .WaistCir / 4
            dpP0.Y = 0
            CircleMarking(dpP0)

            dpP0.X = iNotch - .WaistCir / 4
            dpP0.Y = 0
            CircleMarking(dpP0)

            dpP0.X = dTieLen
            dpP0.Y = dTieWid * 2
            dpP1.X = 0
            dpP1.Y = dTieWid * 2
            AddLineBP(dpP0, dpP1)

            dpP0.X = iNotch + .WaistCir / 4
            dpP0.Y = dTieWid * 2
            CircleMarking(dpP0)

            dpP0.X = iNotch - .WaistCir / 4
            dpP0.Y = dTieWid * 2
            CircleMarking(dpP0)

            ' Fold marking at half the cut height, drawn right to left across the full length.
            dpP0.X = dTieLen
            dpP0.Y = dTieWid
            dpP1.X = 0
            dpP1.Y = dTieWid
            DrawMarkings(dpP0, dpP1)

            dpP0.X = 0
            dpP0.Y = dTieWid * 2
            dpP1.X = 0
            dpP1.Y = 0
            AddLineBP(dpP0, dpP1)

            dpP0.X = dTieLen
            dpP0.Y = 0
            dpP1.X = dpP0.X
            dpP1.Y = dTieWid * 2
            AddLineBP(dpP0, dpP1)
        End With

        ' Seams use layer 137 and colTieWaistband, matching the SetLayer and SetColor calls above.
        If udtSetting.SeamAll > 0 Then AddSeams(137, colTieWaistband, False)

        ' The label sits 4 in from the left end at fold height, with the name chosen by style
        ' before DrawText.
        dpP0.X = 4
        dpP0.Y = dTieWid
        Select Case udtStyleText.UStyle
            Case "SpanishFarthingale", "Panier"
                gsPieceName = "Front Waistband"

            Case Else
                gsPieceName = "Waistband"
        End Select
        DrawText(dpP0, 137)

        Select Case udtStyleText.UStyle
            Case "SpanishFarthingale", "Panier"
                ' This offset equals -dTieLen, recomputed from the measurement.
                dpP0.X = -(udtMeas.WaistCir + 20)
                dpP0.Y = 10

            Case "17th Early Gown 2"
                dpP0.X = -dTieLen
                ' 17th Early Gown 2 moves the band down by 7 plus FinLength.
                dpP0.Y = -(7 + udtSetting.FinLength)

            Case "17th Early Gown 1"
                dpP0.X = -dTieLen
                dpP0.Y = -15

            Case Else
                dpP0.X = 0
                dpP0.Y = -10
        End Select
        SeparatePieces(137, dpP0)
    End Sub
End Module
