' Places back-view drawing symbols for pockets, leotard leg openings and side seams. It reads the
' shared udtStyle codes and udtStyleText labels and turns them into symbol names. Each routine
' writes the chosen name into the shared SymbolName variable and immediately passes it, with the
' fixed point dpP0, to PlaceBackDrawingSymbolBP, so after a call SymbolName holds the last symbol
' placed. The routines keep no state of their own, and what they draw depends entirely on style
' values set before the call. The side-shape routine first fills iLength through GetDrawingLength,
' then layers upper side, lower side and length-extension symbols according to hem sweep, waist
' fit and sleeve style.
Partial Module modDrawingsBack

    ''' <summary>
    ''' Draws at most one pants pocket symbol. It places nothing when none of Pocket1 to Pocket4 is
    ''' positive, even if a later pocket slot holds a style.
    ''' </summary>
    Friend Sub GetPantsPocketBackDrawing()

        ' Stays empty when no pocket slot is positive, and an empty string matches no Case below,
        ' so nothing is drawn.
        Dim PocketStyle As String = ""

        ' Takes the label of the first positive slot in order 1 to 8, so once an earlier slot is
        ' set the later slots are ignored. For example, Pocket1 = 0, Pocket2 = 0 and Pocket3 = 4
        ' gives the Pocket3 label.
        If udtStyle.Pocket1 > 0 Then
            PocketStyle = udtStyleText.Pocket1
        ElseIf udtStyle.Pocket2 > 0 Then
            PocketStyle = udtStyleText.Pocket2
        ElseIf udtStyle.Pocket3 > 0 Then
            PocketStyle = udtStyleText.Pocket3
        ElseIf udtStyle.Pocket4 > 0 Then
            PocketStyle = udtStyleText.Pocket4
        ElseIf udtStyle.Pocket5 > 0 Then
            PocketStyle = udtStyleText.Pocket5
        ElseIf udtStyle.Pocket6 > 0 Then
            PocketStyle = udtStyleText.Pocket6
        ElseIf udtStyle.Pocket7 > 0 Then
            PocketStyle = udtStyleText.Pocket7
        ElseIf udtStyle.Pocket8 > 0 Then
            PocketStyle = udtStyleText.Pocket8
        End If

        'DrawPantsPocket
        If udtStyle.Pocket1 > 0 Or udtStyle.Pocket2 > 0 Or udtStyle.Pocket3 > 0 Or udtStyle.Pocket4 > 0 Then

            ' The guard above requires a positive slot among 1 to 4, and the chain stops at the
            ' first positive slot. So the label tested here always comes from Pocket1 to Pocket4,
            ' and labels from Pocket5 to Pocket8 never reach this Select.
            Select Case PocketStyle
                ' Labels are compared as whole strings, and a label that matches no Case places
                ' nothing. Most symbols are the label with an L prefix, but a few are renamed, as
                ' noted below.
                Case Is = "Accordion"
                    SymbolName = "LAccordion"
                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                ' Angled maps to the LSlant symbol, not to an LAngled one.
                Case Is = "Angled"
                    SymbolName = "LSlant"
                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                Case Is = "Banded"
                    SymbolName = "LBanded"
                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                Case Is = "Baseball"
                    SymbolName = "LBaseball"
                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                Case Is = "Bellows"
                    SymbolName = "LBellows"
                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                Case Is = "Box"
                    SymbolName = "LBox"
                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                Case Is = "Cargo"
                    SymbolName = "LCargo"
                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                Case Is = "Chevron"
                    SymbolName = "LChevron"
                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                Case Is = "Diamond"
                    SymbolName = "LDiamond"
                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                ' Gathered is drawn with the LPouch symbol.
                Case Is = "Gathered"
                    SymbolName = "LPouch"
                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                Case Is = "Gusset"
                    SymbolName = "LGusset"
                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                Case Is = "Hoodie"
                    SymbolName = "LHoodie"
                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                ' Jeans is drawn with LJeansPatch rather than LJeans.
                Case Is = "Jeans"
                    SymbolName = "LJeansPatch"
                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                Case Is = "Patch"
                    SymbolName = "LPatch"
                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                Case Is = "Pleated"
                    SymbolName = "LPleated"
                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                Case Is = "Pointed"
                    SymbolName = "LPointed"
                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                Case Is = "Round"
                    SymbolName = "LRound"
                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                Case Is = "Scalloped"
                    SymbolName = "LScalloped"
                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                Case Is = "Tab"
                    SymbolName = "LTab"
                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                Case Is = "Tulip"
                    SymbolName = "LTulip"
                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                Case Is = "Tucked"
                    SymbolName = "LTucked"
                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                ' The label contains a space, and the symbol name drops it.
                Case Is = "Zip Patch"
                    SymbolName = "LZipPatch"
                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
            End Select
        End If
    End Sub

    ''' <summary>
    ''' Uses the same first-slot pocket choice as GetPantsPocketBackDrawing, but its style list has
    ''' no Cargo case, so a Cargo label draws nothing here. It then draws a second, independent
    ''' pocket from LPocket, so one call can place two symbols.
    ''' </summary>
    Friend Sub GetLowerPocketBackDrawing()

        Dim PocketStyle As String = ""

        If udtStyle.Pocket1 > 0 Then
            PocketStyle = udtStyleText.Pocket1
        ElseIf udtStyle.Pocket2 > 0 Then
            PocketStyle = udtStyleText.Pocket2
        ElseIf udtStyle.Pocket3 > 0 Then
            PocketStyle = udtStyleText.Pocket3
        ElseIf udtStyle.Pocket4 > 0 Then
            PocketStyle = udtStyleText.Pocket4
        ElseIf udtStyle.Pocket5 > 0 Then
            PocketStyle = udtStyleText.Pocket5
        ElseIf udtStyle.Pocket6 > 0 Then
            PocketStyle = udtStyleText.Pocket6
        ElseIf udtStyle.Pocket7 > 0 Then
            PocketStyle = udtStyleText.Pocket7
        ElseIf udtStyle.Pocket8 > 0 Then
            PocketStyle = udtStyleText.Pocket8
        End If

        'DrawPantsPocket
        If udtStyle.Pocket1 > 0 Or udtStyle.Pocket2 > 0 Or udtStyle.Pocket3 > 0 Or udtStyle.Pocket4 > 0 Then

            ' As in the pants routine, the label tested here can only come from Pocket1 to
            ' Pocket4.
            Select Case PocketStyle
                Case Is = "Accordion"
                    SymbolName = "LAccordion"
                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                Case Is = "Angled"
                    SymbolName = "LSlant"
                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                Case Is = "Banded"
                    SymbolName = "LBanded"
                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                Case Is = "Baseball"
                    SymbolName = "LBaseball"
                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                Case Is = "Bellows"
                    SymbolName = "LBellows"
                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                Case Is = "Box"
                    SymbolName = "LBox"
                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                Case Is = "Chevron"
                    SymbolName = "LChevron"
                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                Case Is = "Diamond"
                    SymbolName = "LDiamond"
                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                Case Is = "Gathered"
                    SymbolName = "LPouch"
                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                Case Is = "Gusset"
                    SymbolName = "LGusset"
                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                Case Is = "Hoodie"
                    SymbolName = "LHoodie"
                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                Case Is = "Jeans"
                    SymbolName = "LJeansPatch"
                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                Case Is = "Patch"
                    SymbolName = "LPatch"
                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                Case Is = "Pleated"
                    SymbolName = "LPleated"
                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                Case Is = "Pointed"
                    SymbolName = "LPointed"
                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                Case Is = "Round"
                    SymbolName = "LRound"
                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                Case Is = "Scalloped"
                    SymbolName = "LScalloped"
                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                Case Is = "Tab"
                    SymbolName = "LTab"
                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                Case Is = "Tulip"
                    SymbolName = "LTulip"
                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                Case Is = "Tucked"
                    SymbolName = "LTucked"
                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                Case Is = "Zip Patch"
                    SymbolName = "LZipPatch"
                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
            End Select
        End If

        ' Runs whether or not a pocket was placed above. The LPocket code only decides whether
        ' this step runs, and the shape comes from its text label; any label other than the three
        ' listed places nothing.
        If udtStyle.LPocket > 0 Then

            Select Case udtStyleText.LPocket

                Case Is = "Zip Pouch"
                    SymbolName = "LZipPouch"
                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                Case Is = "Welt"
                    SymbolName = "LWelt"
                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                ' Slash uses SlashPocket, the only symbol name in this routine without the L
                ' prefix.
                Case Is = "Slash"
                    SymbolName = "SlashPocket"
                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)

            End Select
        End If
    End Sub

    ''' <summary>
    ''' Maps leg style codes 1 to 4 to a fitted back leg symbol each. Zero or any other value places
    ''' nothing.
    ''' </summary>
    Friend Sub GetLeotardLegStyleBackDrawing()


        'Leotard Leg Style's
        Select Case udtStyle.LeotardLegStyle
            Case Is = 1  'Hip CutOut
                SymbolName = "HipCutFitted"
                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
            Case Is = 2  'High CutOut
                SymbolName = "HighCutFitted"
                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
            Case Is = 3  'Thigh CutOut
                SymbolName = "ThighCutFitted"
                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
            Case Is = 4   'Little Boy Leg
                SymbolName = "LittleBoyBackFitted"
                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
        End Select

    End Sub

    ''' <summary>
    ''' Private, so only code inside this module can call it. Draws the back side seams in one of
    ''' three ways: a casing set, a flared set chosen by length, or separate upper side, lower side
    ''' and straight extensions chosen by waist fit.
    ''' </summary>
    Private Sub GetSideShapeBackDrawing()

        'iLength has the length
        GetDrawingLength(iLength, sLength, sPantLeg)

        ' The casing case ignores hem sweep, waist fit, sleeve style and length. It always draws
        ' the semi-fitted upper and lower sides together with the casing.
        If (udtStyle.Casing = True) Then
            SymbolName = "ShirtCasing"
            PlaceBackDrawingSymbolBP(SymbolName, dpP0)

            SymbolName = "SemiFittedUpperSide"
            PlaceBackDrawingSymbolBP(SymbolName, dpP0)

            SymbolName = "SemiFittedLowerSide"
            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
            ' Leaving here keeps the flared or fitted symbols below from being drawn on top of the
            ' casing set.
            Exit Sub
        End If

        'Showing the flared values for back
        Select Case udtStyle.HemlineSweep

            ' A flared back gets a single side-seam symbol for the whole length, so no separate
            ' upper side, lower side or straight extension is placed.
            Case Is = 2 'Flared
                'Showing the kimono flared sleeve back side
                Select Case udtStyle.SleeveStyle
                    ' Sleeve codes 13 and 16 both select the Kimono-prefixed symbols, and every
                    ' other sleeve code uses the plain ones.
                    Case 13, 16 'Added for kimono
                        ' iLength 3 gives the long seam and 2 gives the knee seam. Any other
                        ' value, such as 1 or 0, falls to the short seam.
                        Select Case iLength
                            Case 3
                                SymbolName = "KimonoFlaredSideseamLong"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case 2
                                SymbolName = "KimonoFlaredSideseamKnee"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case Else
                                SymbolName = "KimonoFlaredSideseamShort"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        End Select
                    Case Else
                        Select Case iLength
                            Case 3
                                SymbolName = "FlaredSideseamLong"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case 2
                                SymbolName = "FlaredSideseamKnee"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case Else
                                SymbolName = "FlaredSideseamShort"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        End Select
                End Select

            ' Any hem sweep other than 2 lands here and is drawn by WaistFit. A WaistFit outside 1
            ' to 3 places no side symbols at all.
            Case Else   'Parallel, Pegged, Sheath and Straight

                Select Case udtStyle.WaistFit

                    Case Is = 1 'Fitted

                        Select Case udtStyle.SleeveStyle
                            Case 13, 16
                                SymbolName = "KimonoFittedUpperSide"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case Else
                                SymbolName = "FittedUpperSide"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        End Select

                        ' The lower side has no kimono variant, so only the upper side depends on
                        ' sleeve style.
                        SymbolName = "FittedLowerSide"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                        ' Extensions stack: length 3 places both StraightKnee and StraightLong,
                        ' and length 2 places only StraightKnee. Any other length places neither,
                        ' and the lower side ends the seam.
                        Select Case iLength
                            Case 3
                                SymbolName = "StraightKnee"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                SymbolName = "StraightLong"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case 2
                                SymbolName = "StraightKnee"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        End Select

                    Case Is = 2 'Semi Fitted

                        Select Case udtStyle.SleeveStyle
                            Case 13, 16
                                SymbolName = "KimonoSemiFittedUpperSide"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case Else
                                SymbolName = "SemiFittedUpperSide"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        End Select

                        SymbolName = "SemiFittedLowerSide"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                        ' The straight extensions stack the same way as in the fitted case, keyed
                        ' on the same iLength values.
                        Select Case iLength
                            Case 3
                                SymbolName = "StraightKnee"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                SymbolName = "StraightLong"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case 2
                                SymbolName = "StraightKnee"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        End Select

                    Case Is = 3 'Unfitted

                        ' The upper side is drawn before the hem shape check, so it appears even
                        ' when the hem shape skips the rest.
                        Select Case udtStyle.SleeveStyle
                            Case 13, 16
                                SymbolName = "KimonoUnfittedUpperSide"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case Else
                                SymbolName = "UnfittedUpperSide"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        End Select

                        ' With HemShape 5 only the upper side is drawn, and the lower side and
                        ' both extensions are skipped together. Every other hem shape gets the
                        ' full unfitted set.
                        If udtStyle.HemShape <> 5 Then  'Hemline shape not in Curved Bubble (it is already drawn)

                            SymbolName = "UnfittedLowerSide"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                            Select Case iLength
                                Case 3
                                    SymbolName = "StraightKnee"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                    SymbolName = "StraightLong"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                Case 2
                                    SymbolName = "StraightKnee"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            End Select

                        End If

                End Select

        End Select


    End Sub

End Module
