' Picks and places the sleeve-hem and cuff drawing symbols for the current garment style. It reads
' numeric sleeve codes from udtStyle and text settings from udtStyleText. It turns the length
' option into a word that is spliced into each symbol name, and passes every name with the same
' anchor point dpP0 to PlaceDrawingSymbolBP. Symbols ending in "R" are placed first, then their
' "L" counterparts, which are skipped for One Shoulder and Kaftan Asymmetrical styles and for
' detachable sleeves. The routine writes the shared SymbolName, iLength and sSleeveLength, so
' after it returns those hold this call's last values.
Option Strict Off
Option Explicit On

Partial Module modDrawings


    ''' <summary>
    ''' Builds every symbol name as a prefix, the length word and a side letter, then places it; it
    ''' returns nothing and its only effects are the placements and the shared variables it writes.
    ''' </summary>
    Private Sub GetSleeveCuffDrawing()
        ' Holds the cuff code that decides whether the sleeve-gathers shortcut or the general hem
        ' and cuff logic runs.
        Dim iSLV As Integer
        '*****************************************************
        '
        '       Set the symbol name to draw to correct sleeve length
        '
        '*****************************************************
        iLength = udtStyle.SleeveLenOption

        ' Only options 1 to 4 assign a length word; any other value leaves sSleeveLength as it was
        ' before this call. For example, option 2 gives "Elbow", so a French cuff on the R side
        ' becomes "FrenchCuffElbowR".
        Select Case iLength
            Case 1
                sSleeveLength = "Short"
            Case 2
                sSleeveLength = "Elbow"
            Case 3
                sSleeveLength = "Med"
            Case 4
                sSleeveLength = "Long"
        End Select

        '*****************************************************************************
        '
        'We will now place the Sleeve Cuff . determine the Cuff type and symbol name
        'This section of the program determines the cuff style (i.e.)French cuff etc.
        'and calls the appropriate routine to draw the cuff.It also takes care of the hem and seams
        'that are not traditionally allocated.
        '
        '*******************************************************************************

        iSLV = udtStyle.SleeveCuff

        ' Cuff code 24 is handled on its own, ahead of the sleeve-treatment and hem-shape tests,
        ' so none of those settings change what it draws.
        Select Case iSLV
            Case 24 '          Cuff = Sleeve Gathers"
                ' Places gathers, binding cuff and straight hem in that order; with option 3 the
                ' names are "GathersMedR", "BindingCuffMedR" and "StraightHemMedR".
                SymbolName = "Gathers" + sSleeveLength + "R"
                PlaceDrawingSymbolBP(SymbolName, dpP0)
                SymbolName = "BindingCuff" + sSleeveLength + "R"
                PlaceDrawingSymbolBP(SymbolName, dpP0)
                SymbolName = "StraightHem" + sSleeveLength + "R"
                PlaceDrawingSymbolBP(SymbolName, dpP0)
                ' The same style and detachable test guards the L side in the general path further
                ' down, so both paths mirror a side under identical conditions.
                If (udtStyleText.UStyle <> "One Shoulder") And (udtStyleText.UStyle <> "Kaftan Asymmetrical") And (udtStyle.SleeveDetachable = False) Then
                    SymbolName = "Gathers" + sSleeveLength + "L"
                    PlaceDrawingSymbolBP(SymbolName, dpP0)
                    SymbolName = "BindingCuff" + sSleeveLength + "L"
                    PlaceDrawingSymbolBP(SymbolName, dpP0)
                    SymbolName = "StraightHem" + sSleeveLength + "L"
                    PlaceDrawingSymbolBP(SymbolName, dpP0)
                End If

            Case Else
                ' For any listed treatment this Case is empty, and because the L-side block also
                ' sits inside the Case Else below, neither side gets a hem or cuff symbol from
                ' this routine.
                Select Case udtStyleText.SleeveTreatment
                    Case "Band with Flounce", "Inset Pleats", "Band with Ruffle", "Inset Gathers", "Chevron", "Angel", "Flared Slit", "Low Puff"

                    Case Else
                        ' Hem shapes 8, 5, 7 and 6 place only their hem symbol; the cuff switch
                        ' lives in this Case Else, so for example hem shape 5 with French cuff 2
                        ' draws just "NotchedHem…R" and no cuff.
                        Select Case udtStyle.SleeveHemShape
                            Case 8
                                ' The wing-tip name has no length word, so one symbol serves every
                                ' sleeve length; a straight hem of the chosen length is added
                                ' beneath it.
                                SymbolName = "WingTipHemR"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                                SymbolName = "StraightHem" + sSleeveLength + "R"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                            Case 5
                                SymbolName = "NotchedHem" + sSleeveLength + "R"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                            Case 7
                                SymbolName = "SleeveGodet" + sSleeveLength + "R"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                            Case 6
                                SymbolName = "PointedHem" + sSleeveLength + "R"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                            ' Default path, made of three independent steps in order: the base
                            ' straight hem, optional gathers, and the cuff symbol chosen by cuff
                            ' code.
                            Case Else
                                Select Case udtStyle.SleeveStyle
                                    ' Listed sleeve styles get no straight hem or NoCuff mark
                                    ' here, but they still continue to the gathers and cuff steps
                                    ' below.
                                    Case 1, 4, 5, 7, 12, 13, 24, 25, 26, 27, 28, 30, 31, 34, 37, 39, 40, 43, 45, 50, 51

                                    Case Else
                                        ' Seam code 6 or cuff codes 11, 22 and 7 suppress the
                                        ' straight hem; those three cuffs still place their own
                                        ' stand-out or roll-up symbol in the cuff switch.
                                        If (udtStyle.SleeveSeam <> 6) And (udtStyle.SleeveCuff <> 11) And (udtStyle.SleeveCuff <> 22) And (udtStyle.SleeveCuff <> 7) Then

                                            SymbolName = "StraightHem" + sSleeveLength + "R"
                                            PlaceDrawingSymbolBP(SymbolName, dpP0)
                                            ' The cuff switch below has no case for code 0, so the
                                            ' NoCuff symbol is the only cuff-end mark a cuffless
                                            ' sleeve receives.
                                            If (udtStyle.SleeveCuff = 0) Then
                                                SymbolName = "NoCuff" + sSleeveLength + "R"
                                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                                            End If
                                        End If
                                End Select

                                Select Case udtStyle.SleeveStyle
                                    ' Style 30 never gets gathers, whatever its hem shape.
                                    Case 30
                                    Case Else
                                        Select Case udtStyle.SleeveHemShape
                                            ' Hem shape 3 adds gathers on top of whatever base hem
                                            ' was placed just above.
                                            Case 3
                                                SymbolName = "Gathers" + sSleeveLength + "R"
                                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                                        End Select
                                End Select

                                ' Cuff codes not listed here, such as 0 or 20, place nothing in
                                ' this step; code 24 never reaches it because the outer Select
                                ' handled it.
                                Select Case udtStyle.SleeveCuff
                                    Case 21 '     "Band-Straight":
                                        SymbolName = "BindingCuff" + sSleeveLength + "R"
                                        PlaceDrawingSymbolBP(SymbolName, dpP0)

                                    ' Four cuff codes share one barrel-cuff symbol, so they draw
                                    ' identically.
                                    Case 1, 12, 13, 19 '        Cuff = "Contemporary", "Bracelet Length", "Shell Fabric", "Betty Davis",:
                                        SymbolName = "BarrelCuff" + sSleeveLength + "R"
                                        PlaceDrawingSymbolBP(SymbolName, dpP0)

                                    Case 2 '                Cuff = "French":
                                        SymbolName = "FrenchCuff" + sSleeveLength + "R"
                                        PlaceDrawingSymbolBP(SymbolName, dpP0)

                                    Case 14 '              Cuff = "Mock French":
                                        SymbolName = "MockFrenchCuff" + sSleeveLength + "R"
                                        PlaceDrawingSymbolBP(SymbolName, dpP0)

                                    Case 3 '                Cuff = "Knit":
                                        SymbolName = "KnitCuff" + sSleeveLength + "R"
                                        PlaceDrawingSymbolBP(SymbolName, dpP0)

                                    Case 4 '                Cuff = "Western":
                                        SymbolName = "WesternCuff" + sSleeveLength + "R"
                                        PlaceDrawingSymbolBP(SymbolName, dpP0)

                                    Case 5 '                Cuff = "Flounce Cuff":
                                        SymbolName = "FlounceCuff" + sSleeveLength + "R"
                                        PlaceDrawingSymbolBP(SymbolName, dpP0)

                                    Case 6 '               Cuff = Offset:
                                        SymbolName = "OffsetCuff" + sSleeveLength + "R"
                                        PlaceDrawingSymbolBP(SymbolName, dpP0)

                                    ' Roll-up is one of the codes that skipped the straight hem
                                    ' above, so its own symbol is the only finish at the sleeve
                                    ' end.
                                    Case 7 '                Cuff = "Roll-Up":
                                        SymbolName = "RollUpCuff" + sSleeveLength + "R"
                                        PlaceDrawingSymbolBP(SymbolName, dpP0)

                                    Case 9 '                Cuff = "Wings":
                                        SymbolName = "WingCuff" + sSleeveLength + "R"
                                        PlaceDrawingSymbolBP(SymbolName, dpP0)

                                    Case 10 '                Cuff = "Handkerchief":
                                        SymbolName = "HandkerchiefCuff" + sSleeveLength + "R"
                                        PlaceDrawingSymbolBP(SymbolName, dpP0)

                                    ' Codes 11 and 22 both map to the stand-out symbol and both
                                    ' suppressed the straight hem above.
                                    Case 11, 22 '      N/A to be used as PLACEHOLDER for Pockets
                                        SymbolName = "StandOutCuff" + sSleeveLength + "R"
                                        PlaceDrawingSymbolBP(SymbolName, dpP0)

                                    Case 8
                                        SymbolName = "RibCuff" + sSleeveLength + "R"
                                        PlaceDrawingSymbolBP(SymbolName, dpP0) 'RIBCUFF

                                    Case 16
                                        SymbolName = "RuffleCuff" + sSleeveLength + "R"
                                        PlaceDrawingSymbolBP(SymbolName, dpP0) 'Ruffle Cuff

                                    Case 18
                                        SymbolName = "PleatedCuff" + sSleeveLength + "R"
                                        PlaceDrawingSymbolBP(SymbolName, dpP0) 'Pleated Cuff

                                    Case 17      'tie
                                        SymbolName = "TieCuff" + sSleeveLength + "R"
                                        PlaceDrawingSymbolBP(SymbolName, dpP0)

                                    Case 15      ' PetalCuff
                                        SymbolName = "PetalCuff" + sSleeveLength + "R"
                                        PlaceDrawingSymbolBP(SymbolName, dpP0)

                                End Select
                        End Select

                        '*****************************************************************
                        'Hem shape for left insert arm ... if user entered
                        If (udtStyleText.UStyle <> "One Shoulder") And (udtStyleText.UStyle <> "Kaftan Asymmetrical") And (udtStyle.SleeveDetachable = False) Then
                            'Under special circumstances skip to the end of this switch statement

                            Select Case udtStyle.SleeveHemShape
                                ' The L side repeats the same hem-shape codes as the R side, and
                                ' again only the Case Else path reaches the cuff switch.
                                Case 8
                                    SymbolName = "WingTipHemL"
                                    PlaceDrawingSymbolBP(SymbolName, dpP0)
                                    SymbolName = "StraightHem" + sSleeveLength + "L"
                                    PlaceDrawingSymbolBP(SymbolName, dpP0)
                                Case 5
                                    SymbolName = "NotchedHem" + sSleeveLength + "L"
                                    PlaceDrawingSymbolBP(SymbolName, dpP0)
                                Case 7
                                    SymbolName = "SleeveGodet" + sSleeveLength + "L"
                                    PlaceDrawingSymbolBP(SymbolName, dpP0)
                                Case 6
                                    SymbolName = "PointedHem" + sSleeveLength + "L"
                                    PlaceDrawingSymbolBP(SymbolName, dpP0)
                                ' The default path for the L side keeps the same three steps as
                                ' the R side but adds extra style checks before the base hem.
                                Case Else ' default case the straight sleeve style
                                    ' Style -1 skips only the base hem step; the gathers and cuff
                                    ' steps after End If still run for it.
                                    If (udtStyle.SleeveStyle <> -1) Then
                                        Select Case udtStyle.SleeveStyle
                                            Case 1, 4, 5, 7, 12, 13, 24, 25, 26, 27, 28, 30, 31, 34, 37, 39, 40, 43, 45, 50, 51
                                            Case Else
                                                Select Case udtStyle.SleeveStyle
                                                    ' Styles 15 and 10, 14, 16, 18, 32, 33 get NoCuff on
                                                    ' the L side whatever the cuff code, and no straight
                                                    ' hem. The R side has no such case, so for style 14
                                                    ' with cuff 2 the R side gets "StraightHem…R" plus
                                                    ' "FrenchCuff…R", while the L side gets "NoCuff…L"
                                                    ' plus "FrenchCuff…L".
                                                    Case 15
                                                        SymbolName = "NoCuff" + sSleeveLength + "L"
                                                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                                                    Case 10, 14, 16, 18, 32, 33
                                                        SymbolName = "NoCuff" + sSleeveLength + "L"
                                                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                                                    Case Else
                                                        ' Same seam and cuff test as the R side, so the L
                                                        ' side drops its straight hem for exactly the same
                                                        ' codes.
                                                        If (udtStyle.SleeveSeam <> 6) And (udtStyle.SleeveCuff <> 11) And (udtStyle.SleeveCuff <> 22) And (udtStyle.SleeveCuff <> 7) Then

                                                            SymbolName = "StraightHem" + sSleeveLength + "L"
                                                            PlaceDrawingSymbolBP(SymbolName, dpP0)
                                                            If (udtStyle.SleeveCuff = 0) Then
                                                                SymbolName = "NoCuff" + sSleeveLength + "L"
                                                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                                                            End If
                                                        End If
                                                End Select
                                        End Select
                                    End If

                                    Select Case udtStyle.SleeveStyle
                                        Case 30
                                        Case Else
                                            ' The L side tests the text setting for "Gathered" on
                                            ' udtStyleText, while the R side tests numeric hem
                                            ' shape 3 on udtStyle, so the two sides agree only
                                            ' when those settings match.
                                            Select Case udtStyleText.SleeveHemShape
                                                Case "Gathered"
                                                    SymbolName = "Gathers" + sSleeveLength + "L"
                                                    PlaceDrawingSymbolBP(SymbolName, dpP0)
                                            End Select
                                    End Select

                                    ' Same code-to-symbol map as the R-side cuff switch, listed in
                                    ' a different order; no code appears twice, so the order has
                                    ' no effect.
                                    Select Case udtStyle.SleeveCuff
                                        Case 21 '          Cuff = "Band-Straight":
                                            SymbolName = "BindingCuff" + sSleeveLength + "L"
                                            PlaceDrawingSymbolBP(SymbolName, dpP0)

                                        Case 1, 12, 13, 19 '       Cuff = "Contemporary", "Bracelet Length", "Shell Fabric", "Betty Davis":
                                            SymbolName = "BarrelCuff" + sSleeveLength + "L"
                                            PlaceDrawingSymbolBP(SymbolName, dpP0)

                                        Case 2 '             Cuff = "French":
                                            SymbolName = "FrenchCuff" + sSleeveLength + "L"
                                            PlaceDrawingSymbolBP(SymbolName, dpP0)

                                        Case 14 '              Cuff = "Mock French":
                                            SymbolName = "MockFrenchCuff" + sSleeveLength + "L"
                                            PlaceDrawingSymbolBP(SymbolName, dpP0)

                                        Case 3 '             Cuff = "Knit":
                                            SymbolName = "KnitCuff" + sSleeveLength + "L"
                                            PlaceDrawingSymbolBP(SymbolName, dpP0)

                                        Case 4 '              Cuff = "Western":
                                            SymbolName = "WesternCuff" + sSleeveLength + "L"
                                            PlaceDrawingSymbolBP(SymbolName, dpP0)

                                        Case 5
                                            SymbolName = "FlounceCuff" + sSleeveLength + "L"
                                            PlaceDrawingSymbolBP(SymbolName, dpP0) 'Flounce Cuff

                                        Case 6 '        Cuff = "Offset":
                                            SymbolName = "OffsetCuff" + sSleeveLength + "L"
                                            PlaceDrawingSymbolBP(SymbolName, dpP0)

                                        Case 7 '    Cuff = "Roll-up":
                                            SymbolName = "RollUpCuff" + sSleeveLength + "L"
                                            PlaceDrawingSymbolBP(SymbolName, dpP0)

                                        Case 9 '                 Cuff = "Wings":
                                            SymbolName = "WingCuff" + sSleeveLength + "L"
                                            PlaceDrawingSymbolBP(SymbolName, dpP0)
                                        Case 10 '                 Cuff = "Handkerchief":
                                            SymbolName = "HandkerchiefCuff" + sSleeveLength + "L"
                                            PlaceDrawingSymbolBP(SymbolName, dpP0)
                                        Case 11, 22 '        N/A to be used as PLACEHOLDER for Pockets
                                            SymbolName = "StandOutCuff" + sSleeveLength + "L"
                                            PlaceDrawingSymbolBP(SymbolName, dpP0)

                                        ' Petal cuff code 15 is placed here as on the R side; this
                                        ' is distinct from sleeve style 15, which forced NoCuff
                                        ' above.
                                        Case 15 'PetalCuff
                                            SymbolName = "PetalCuff" + sSleeveLength + "L"
                                            PlaceDrawingSymbolBP(SymbolName, dpP0)

                                        Case 8
                                            SymbolName = "RibCuff" + sSleeveLength + "L"
                                            PlaceDrawingSymbolBP(SymbolName, dpP0) 'RIBCUFF

                                        Case 16
                                            SymbolName = "RuffleCuff" + sSleeveLength + "L"
                                            PlaceDrawingSymbolBP(SymbolName, dpP0) 'Ruffle Cuff

                                        Case 18
                                            SymbolName = "PleatedCuff" + sSleeveLength + "L"
                                            PlaceDrawingSymbolBP(SymbolName, dpP0) 'Pleated Cuff

                                        Case 17      'tie
                                            SymbolName = "TieCuff" + sSleeveLength + "L"
                                            PlaceDrawingSymbolBP(SymbolName, dpP0)

                                    End Select
                            End Select

                        End If
                End Select
        End Select
    End Sub

End Module
