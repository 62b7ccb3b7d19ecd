' Picks the drawing symbols that make up the left sleeve of the current garment and places each
' one at the shared point dpP0 through PlaceDrawingSymbolBP. Every choice comes from the shared
' records udtStyle (numeric codes) and udtStyleText (text values), so both, and dpP0, must be
' filled before GetSleeveLeftDrawing runs. Placement happens in four passes in a fixed order: a
' tunic base, an optional gusset, a treatment overlay, then the sleeve-style symbols. One call can
' therefore place several symbols. Each name travels through the shared SymbolName, which
' afterwards holds the last name placed, or its earlier value if nothing was placed.
Imports GarviNia.modStructures
Imports GarviNia.modFunctionCalls

Partial Module modDrawings
    'Sleeves
    Friend Sub GetSleeveLeftDrawing()

        ' iLength takes the sleeve length code once so that every later branch reads the same
        ' value. Codes 1 to 4 pick the Short, Elbow, Med and Long member of a symbol family, in
        ' that order. Any other code matches no length Case, so every length-dependent branch
        ' places nothing. Only the length-independent symbols can then appear, such as the gusset,
        ' the caps, Petal, Juliet or the fixed Long symbols of styles 32 and 33. iLength is not
        ' declared in this method, so each call overwrites a value that lives outside it.
        iLength = udtStyle.SleeveLenOption

        ' The tunic pass runs before, and apart from, the sleeve-style pass. A "Kameez Tunic"
        ' therefore always gets a set-in base first, whatever SleeveStyle holds, and the style
        ' pass may add more on top. For styles 15 and 16 it places the same SetIn name a second
        ' time. Only the exact text "Kameez Tunic" enters this branch.
        Select Case udtStyleText.UStyle
            Case "Kameez Tunic"
                ' This inner Select reads SleeveLenOption directly rather than iLength. Both hold
                ' the same value because iLength was copied from it just above. Example: length
                ' code 2 places SetInElbowL, and code 5 places nothing here.
                Select Case udtStyle.SleeveLenOption
                    Case 1
                        SymbolName = "SetInShortL"
                        ' SymbolName is assigned right before each call because the call receives
                        ' its current value. Every placement in the method passes the same point
                        ' dpP0, so the symbols differ only by name, never by position.
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                    Case 2
                        SymbolName = "SetInElbowL"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                    Case 3
                        SymbolName = "SetInMedL"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                    Case 4
                        SymbolName = "SetInLongL"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                End Select
        End Select

        ' The gusset symbol is placed when either condition holds, independent of garment, length
        ' and style. KimonoStyle equal to 2 is enough even when SleeveGusset is False. Because it
        ' is placed here, it always precedes the treatment and style symbols in the placement
        ' order.
        If udtStyle.SleeveGusset = True Or udtStyle.KimonoStyle = 2 Then
            SymbolName = "SleeveGussetL"
            PlaceDrawingSymbolBP(SymbolName, dpP0)
        End If

        ' First treatment pass. Seven treatment texts each map to a length-specific overlay,
        ' placed before the style symbols and whatever the style code is. Other treatments, such
        ' as "Angel", "Chevron", "Low Puff" or the band treatments, place nothing in this pass.
        ' They are handled only inside the style pass below, and only for the styles that check
        ' them. Example: "Rounded" with length 2 places RoundedTrtElbowL, then the style pass adds
        ' its own sleeve body.
        Select Case udtStyleText.SleeveTreatment
            ' Diamond and teardrop insets use plain names with no Trt part, for example
            ' DiamondInsetMedL for length 3.
            Case "Diamond Inset"
                Select Case iLength
                    Case 1
                        SymbolName = "DiamondInsetShortL"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                    Case 2
                        SymbolName = "DiamondInsetElbowL"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                    Case 3
                        SymbolName = "DiamondInsetMedL"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                    Case 4
                        SymbolName = "DiamondInsetLongL"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                End Select
            ' "Inset Gathers" follows the same four-length table. Its names also lack the Trt
            ' part, so length 4 gives InsetGathersLongL.
            Case "Inset Gathers"
                Select Case iLength
                    Case 1
                        SymbolName = "InsetGathersShortL"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                    Case 2
                        SymbolName = "InsetGathersElbowL"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                    Case 3
                        SymbolName = "InsetGathersMedL"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                    Case 4
                        SymbolName = "InsetGathersLongL"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                End Select
            ' From here through "Stepped", the symbol names carry Trt before the length word. A
            ' new length or treatment must follow that exact spelling, for example
            ' InsetPleatsTrtMedL and not InsetPleatsMedL, or the placement call receives a name
            ' that differs from the existing family.
            Case "Inset Pleats"
                Select Case iLength
                    Case 1
                        SymbolName = "InsetPleatsTrtShortL"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                    Case 2
                        SymbolName = "InsetPleatsTrtElbowL"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                    Case 3
                        SymbolName = "InsetPleatsTrtMedL"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                    Case 4
                        SymbolName = "InsetPleatsTrtLongL"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                End Select
            ' "Pointed" with length 1 places PointedTrtShortL. The style pass then adds the body,
            ' for example a puff body for style 8.
            Case "Pointed"
                Select Case iLength
                    Case 1
                        SymbolName = "PointedTrtShortL"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                    Case 2
                        SymbolName = "PointedTrtElbowL"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                    Case 3
                        SymbolName = "PointedTrtMedL"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                    Case 4
                        SymbolName = "PointedTrtLongL"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                End Select
            ' "Rounded" overlays combine with any style. With style 52, length 3 gives
            ' RoundedTrtMedL here and MondrianMedL in the style pass.
            Case "Rounded"
                Select Case iLength
                    Case 1
                        SymbolName = "RoundedTrtShortL"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                    Case 2
                        SymbolName = "RoundedTrtElbowL"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                    Case 3
                        SymbolName = "RoundedTrtMedL"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                    Case 4
                        SymbolName = "RoundedTrtLongL"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                End Select
            ' "Stepped" uses the same Trt naming. A length code outside 1 to 4 places no stepped
            ' overlay.
            Case "Stepped"
                Select Case iLength
                    Case 1
                        SymbolName = "SteppedTrtShortL"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                    Case 2
                        SymbolName = "SteppedTrtElbowL"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                    Case 3
                        SymbolName = "SteppedTrtMedL"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                    Case 4
                        SymbolName = "SteppedTrtLongL"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                End Select
            ' "Teardrop Inset" returns to the plain naming of "Diamond Inset", so length 4 gives
            ' TeardropInsetLongL.
            Case "Teardrop Inset"
                Select Case iLength
                    Case 1
                        SymbolName = "TeardropInsetShortL"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                    Case 2
                        SymbolName = "TeardropInsetElbowL"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                    Case 3
                        SymbolName = "TeardropInsetMedL"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                    Case 4
                        SymbolName = "TeardropInsetLongL"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                End Select
        End Select

        ' Second pass: the sleeve body is chosen from the numeric SleeveStyle. Each code lands in
        ' exactly one Case. Codes that no Case lists, such as 1, 39, 45, 48 and 49, place nothing
        ' here, which leaves only the tunic, gusset and treatment symbols. Most branches index a
        ' symbol family by iLength. A few ignore it and place the same symbol at every length.
        Select Case udtStyle.SleeveStyle
            ' Mondrian follows the plain length table. A first-pass treatment overlay is still
            ' placed before it, so "Stepped" with length 2 yields SteppedTrtElbowL followed by
            ' MondrianElbowL.
            Case 52 'Mondrian
                Select Case iLength
                    Case 1
                        SymbolName = "MondrianShortL"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                    Case 2
                        SymbolName = "MondrianElbowL"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                    Case 3
                        SymbolName = "MondrianMedL"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                    Case 4
                        SymbolName = "MondrianLongL"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                End Select
            ' Six style codes share this body. Code 3 alone first adds DartedCapL, and after that
            ' the treatment text decides the rest. The other five codes behave identically to one
            ' another here.
            Case 2, 3, 9, 21, 44, 47
                Select Case udtStyle.SleeveStyle
                    Case 3
                        SymbolName = "DartedCapL"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                End Select
                ' Second look at the treatment text, for treatments that choose a different body
                ' here instead of the plain base in Case Else. "Angel" places two symbols. The
                ' band, chevron and flared-slit treatments never read iLength and always use a
                ' Long symbol, so an Elbow length with "Chevron" still places ChevronSleeveLongL.
                Select Case udtStyleText.SleeveTreatment
                    Case "Angel"
                        SymbolName = "AngelSetInL"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                        SymbolName = "AngelCuffL"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                    ' Band treatments place one fixed Long symbol each, so any length code, even
                    ' one outside 1 to 4, still draws the band.
                    Case "Band with Flounce"
                        SymbolName = "BandFlounceLongL"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                    Case "Band with Ruffle"
                        SymbolName = "BandRuffleLongL"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                    Case "Chevron"
                        SymbolName = "ChevronSleeveLongL"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                    ' "Flared Slit" places three Long symbols, all at dpP0, in the order flared
                    ' sleeve, fit flare, slit.
                    Case "Flared Slit"
                        SymbolName = "FlaredSleeveLongL"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                        SymbolName = "FitFlareLongL"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                        SymbolName = "FlaredSlitLongL"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                    ' "Low Puff" is the one treatment in this group that reads iLength. The first
                    ' treatment pass does not list it, so only this branch draws it, and only for
                    ' these six style codes.
                    Case "Low Puff"
                        Select Case iLength
                            Case 1
                                SymbolName = "LowPuffShortL"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                            Case 2
                                SymbolName = "LowPuffElbowL"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                            Case 3
                                SymbolName = "LowPuffMedL"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                            Case 4
                                SymbolName = "LowPuffLongL"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                        End Select
                    ' Any other treatment text falls here and gets the plain base, including the
                    ' seven overlays already placed in the first pass. SleeveSeam 6 switches the
                    ' base from the SetIn family to the FlaredSleeve family. Example: style 9,
                    ' treatment "Rounded", length 2, seam 6 places RoundedTrtElbowL in the first
                    ' pass and FlaredSleeveElbowL here.
                    Case Else
                        Select Case iLength
                            Case 1
                                Select Case udtStyle.SleeveSeam
                                    Case 6 'flared sev
                                        SymbolName = "FlaredSleeveShortL"
                                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                                    Case Else
                                        SymbolName = "SetInShortL"
                                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                                End Select
                            ' The seam test is repeated inside each length Case, so both length
                            ' and seam must match a listed value for a FlaredSleeve symbol to
                            ' appear.
                            Case 2
                                Select Case udtStyle.SleeveSeam
                                    Case 6 'flared sev
                                        SymbolName = "FlaredSleeveElbowL"
                                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                                    Case Else
                                        SymbolName = "SetInElbowL"
                                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                                End Select
                            Case 3
                                Select Case udtStyle.SleeveSeam
                                    Case 6 'flared sev
                                        SymbolName = "FlaredSleeveMedL"
                                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                                    Case Else
                                        SymbolName = "SetInMedL"
                                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                                End Select

                            Case 4
                                Select Case udtStyle.SleeveSeam
                                    Case 6 'flared sev
                                        SymbolName = "FlaredSleeveLongL"
                                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                                    Case Else
                                        SymbolName = "SetInLongL"
                                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                                End Select
                        End Select
                End Select
            ' For the puff body, "Angel" and "Chevron" place their own puff-specific symbols
            ' instead of the plain puff. SleeveSeam is never read in this branch, so seam 6
            ' produces no flared variant for puffs. Example: "Angel" places AngelPuffL then
            ' AngelPuffCuffL at every length.
            Case 8 'puff sleeve
                Select Case udtStyleText.SleeveTreatment
                    Case "Angel"
                        SymbolName = "AngelPuffL"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                        SymbolName = "AngelPuffCuffL"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                    Case "Chevron"
                        SymbolName = "PuffChevronL"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                    Case Else
                        Select Case iLength
                            Case 1
                                SymbolName = "PuffShortL"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                            Case 2
                                SymbolName = "PuffElbowL"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                            Case 3
                                SymbolName = "PuffMedL"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                            Case 4
                                SymbolName = "PuffLongL"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                        End Select
                End Select
            ' The cowl branch has the same shape as the puff branch, with one difference. At
            ' length 4 only, seam 6 replaces CowlLongL with FlaredSleeveLongL. Lengths 1 to 3
            ' ignore the seam, so length 3 with seam 6 still gives CowlMedL.
            Case 10 'cowl or split
                Select Case udtStyleText.SleeveTreatment
                    Case "Angel"
                        SymbolName = "AngelCowlL"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                        SymbolName = "AngelCowlCuffL"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                    Case "Chevron"
                        SymbolName = "CowlChevronL"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                    Case Else
                        Select Case iLength
                            Case 1
                                SymbolName = "CowlShortL"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                            Case 2
                                SymbolName = "CowlElbowL"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                            Case 3
                                SymbolName = "CowlMedL"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                            Case 4
                                Select Case udtStyle.SleeveSeam
                                    Case 6 'flared sev
                                        SymbolName = "FlaredSleeveLongL"
                                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                                    Case Else
                                        SymbolName = "CowlLongL"
                                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                                End Select
                        End Select
                End Select
            ' Codes 51, 50 and 46 each place one fixed symbol and never read iLength. Every length
            ' code gets the same drawing, including codes outside 1 to 4.
            Case 51
                SymbolName = "CapeletSleeveL"
                PlaceDrawingSymbolBP(SymbolName, dpP0)
            Case 50
                SymbolName = "CrescentSleeveL"
                PlaceDrawingSymbolBP(SymbolName, dpP0)
            Case 46
                SymbolName = "ShapedTwoPcL"
                PlaceDrawingSymbolBP(SymbolName, dpP0)
            ' Style 41 uses a plain length table, so length 2 places RuchedElbowL. There are no
            ' seam or treatment variants.
            Case 41
                Select Case iLength
                    Case 1
                        SymbolName = "RuchedShortL"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                    Case 2
                        SymbolName = "RuchedElbowL"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                    Case 3
                        SymbolName = "RuchedMedL"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                    Case 4
                        SymbolName = "RuchedLongL"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                End Select
            ' Style 40 chooses by garment text and ignores length. Only the exact text "Off
            ' Shoulder" gets OffShoulderDrapedL. Every other UStyle, including "Kameez Tunic",
            ' gets DrapedSleeveL.
            Case 40
                Select Case udtStyleText.UStyle
                    Case "Off Shoulder"
                        SymbolName = "OffShoulderDrapedL"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                    Case Else
                        SymbolName = "DrapedSleeveL"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                End Select
            ' Codes 38 and 42 share the length symbols below, and 42 alone first adds a gathers
            ' symbol. Two independent tests then pick one of four families: UStyle "Off Shoulder"
            ' selects the Knit names, and SleeveSeam 6 selects the Flared names. Example: style
            ' 42, UStyle "Off Shoulder", seam 6, length 3 places OffShoulderGathersL then
            ' OffShoulderFlaredKnitMedL.
            Case 38, 42 'off shoulder, off shoulder gathers
                ' The style is tested again because this Case also admits 38, and 38 must skip the
                ' gathers symbol. Which gathers symbol is placed depends on the same "Off
                ' Shoulder" text test as below.
                If udtStyle.SleeveStyle = 42 Then 'gathers
                    Select Case udtStyleText.UStyle
                        Case "Off Shoulder"
                            SymbolName = "OffShoulderGathersL"
                            PlaceDrawingSymbolBP(SymbolName, dpP0)
                        Case Else
                            SymbolName = "FullOffShoulderL"
                            PlaceDrawingSymbolBP(SymbolName, dpP0)
                    End Select
                End If

                ' Garment text is tested before seam, and each of the four leaves holds its own
                ' full length table. A new family needs its own four-name table in the matching
                ' leaf.
                Select Case udtStyleText.UStyle
                    Case "Off Shoulder"
                        ' An "Off Shoulder" garment with seam 6 gets the FlaredKnit names. Length
                        ' 1 gives OffShoulderFlaredKnitShortL.
                        If udtStyle.SleeveSeam = 6 Then 'flared sev
                            Select Case iLength
                                Case 1
                                    SymbolName = "OffShoulderFlaredKnitShortL"
                                    PlaceDrawingSymbolBP(SymbolName, dpP0)
                                Case 2
                                    SymbolName = "OffShoulderFlaredKnitElbowL"
                                    PlaceDrawingSymbolBP(SymbolName, dpP0)
                                Case 3
                                    SymbolName = "OffShoulderFlaredKnitMedL"
                                    PlaceDrawingSymbolBP(SymbolName, dpP0)
                                Case 4
                                    SymbolName = "OffShoulderFlaredKnitLongL"
                                    PlaceDrawingSymbolBP(SymbolName, dpP0)
                            End Select
                        Else
                            Select Case iLength
                                Case 1
                                    SymbolName = "OffShoulderKnitShortL"
                                    PlaceDrawingSymbolBP(SymbolName, dpP0)
                                Case 2
                                    SymbolName = "OffShoulderKnitElbowL"
                                    PlaceDrawingSymbolBP(SymbolName, dpP0)
                                Case 3
                                    SymbolName = "OffShoulderKnitMedL"
                                    PlaceDrawingSymbolBP(SymbolName, dpP0)
                                Case 4
                                    SymbolName = "OffShoulderKnitLongL"
                                    PlaceDrawingSymbolBP(SymbolName, dpP0)
                            End Select
                        End If
                    ' Any garment other than "Off Shoulder" uses the names without Knit, while
                    ' seam 6 still selects the Flared ones. Example: style 38 on a "Kameez Tunic"
                    ' with a seam other than 6 and length 1 places SetInShortL in the tunic pass
                    ' and OffShoulderShortL here.
                    Case Else
                        If udtStyle.SleeveSeam = 6 Then 'flared sev
                            Select Case iLength
                                Case 1
                                    SymbolName = "OffShoulderFlaredShortL"
                                    PlaceDrawingSymbolBP(SymbolName, dpP0)
                                Case 2
                                    SymbolName = "OffShoulderFlaredElbowL"
                                    PlaceDrawingSymbolBP(SymbolName, dpP0)
                                Case 3
                                    SymbolName = "OffShoulderFlaredMedL"
                                    PlaceDrawingSymbolBP(SymbolName, dpP0)
                                Case 4
                                    SymbolName = "OffShoulderFlaredLongL"
                                    PlaceDrawingSymbolBP(SymbolName, dpP0)
                            End Select
                        Else
                            Select Case iLength
                                Case 1
                                    SymbolName = "OffShoulderShortL"
                                    PlaceDrawingSymbolBP(SymbolName, dpP0)
                                Case 2
                                    SymbolName = "OffShoulderElbowL"
                                    PlaceDrawingSymbolBP(SymbolName, dpP0)
                                Case 3
                                    SymbolName = "OffShoulderMedL"
                                    PlaceDrawingSymbolBP(SymbolName, dpP0)
                                Case 4
                                    SymbolName = "OffShoulderLongL"
                                    PlaceDrawingSymbolBP(SymbolName, dpP0)
                            End Select
                        End If
                End Select

            ' Style 29 places a pair for each length: the SetIn base first, then the Flange symbol
            ' with the same length word. Length 3 gives SetInMedL followed by FlangeMedL.
            ' SleeveSeam is not read.
            Case 29
                Select Case iLength
                    Case 1
                        SymbolName = "SetInShortL"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                        SymbolName = "FlangeShortL"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                    Case 2
                        SymbolName = "SetInElbowL"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                        SymbolName = "FlangeElbowL"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                    Case 3
                        SymbolName = "SetInMedL"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                        SymbolName = "FlangeMedL"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                    Case 4
                        SymbolName = "SetInLongL"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                        SymbolName = "FlangeLongL"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                End Select
            ' Petal is one fixed symbol and does not depend on length.
            Case 4
                SymbolName = "PetalL"
                PlaceDrawingSymbolBP(SymbolName, dpP0)
            ' Style 5 is a plain length table. Length 4 places BellLongL, and other codes place
            ' nothing.
            Case 5
                Select Case iLength
                    Case 1
                        SymbolName = "BellShortL"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                    Case 2
                        SymbolName = "BellElbowL"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                    Case 3
                        SymbolName = "BellMedL"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                    Case 4
                        SymbolName = "BellLongL"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                End Select
            ' Style 26 follows the same table shape with Bishop names.
            Case 26
                Select Case iLength
                    Case 1
                        SymbolName = "BishopShortL"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                    Case 2
                        SymbolName = "BishopElbowL"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                    Case 3
                        SymbolName = "BishopMedL"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                    Case 4
                        SymbolName = "BishopLongL"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                End Select
            ' Style 6 repeats the Case Else base of the shared six-code group exactly, but without
            ' checking the treatment. An "Angel" or "Chevron" treatment therefore leaves the body
            ' unchanged here. Seam 6 gives FlaredSleeve at every length.
            Case 6
                Select Case iLength
                    Case 1
                        Select Case udtStyle.SleeveSeam
                            Case 6 'flared sev
                                SymbolName = "FlaredSleeveShortL"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                            Case Else
                                SymbolName = "SetInShortL"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                        End Select
                    Case 2
                        Select Case udtStyle.SleeveSeam
                            Case 6 'flared sev
                                SymbolName = "FlaredSleeveElbowL"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                            Case Else
                                SymbolName = "SetInElbowL"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                        End Select
                    Case 3
                        Select Case udtStyle.SleeveSeam
                            Case 6 'flared sev
                                SymbolName = "FlaredSleeveMedL"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                            Case Else
                                SymbolName = "SetInMedL"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                        End Select
                    Case 4
                        Select Case udtStyle.SleeveSeam
                            Case 6 'flared sev
                                SymbolName = "FlaredSleeveLongL"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                            Case Else
                                SymbolName = "SetInLongL"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                        End Select
                End Select
            ' Codes 31, 7 and 43 each place one fixed cap symbol, whatever iLength holds.
            Case 31
                SymbolName = "ShortCapL"
                PlaceDrawingSymbolBP(SymbolName, dpP0)
            Case 7
                SymbolName = "CapL"
                PlaceDrawingSymbolBP(SymbolName, dpP0)
            Case 43
                SymbolName = "PuffedCapL"
                PlaceDrawingSymbolBP(SymbolName, dpP0)
            ' Style 27 places CapL, the same symbol as style 7, and then CutOnCapL, so it draws
            ' two symbols where style 7 draws one.
            Case 27
                SymbolName = "CapL"
                PlaceDrawingSymbolBP(SymbolName, dpP0)
                SymbolName = "CutOnCapL"
                PlaceDrawingSymbolBP(SymbolName, dpP0)
            ' Style 11 branches on ArmholeType before length. Value 1 uses the Classic pleated
            ' overlay, and 2 or 3 use the Casual one. Any other ArmholeType places nothing for
            ' this style. In every leaf the base comes first (FlaredSleeve when the seam is 6,
            ' otherwise SetIn), followed by the pleated overlay.
            Case 11
                Select Case udtStyle.ArmholeType
                    Case 1
                        Select Case iLength
                            Case 1
                                Select Case udtStyle.SleeveSeam
                                    Case 6 'flared sev
                                        SymbolName = "FlaredSleeveShortL"
                                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                                    Case Else
                                        SymbolName = "SetInShortL"
                                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                                End Select
                                ' The pleated overlay is placed after whichever base the seam test
                                ' chose, so both symbols share the same length word.
                                SymbolName = "ClassicPleatedShortL"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                            Case 2
                                Select Case udtStyle.SleeveSeam
                                    Case 6 'flared sev
                                        SymbolName = "FlaredSleeveElbowL"
                                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                                    Case Else
                                        SymbolName = "SetInElbowL"
                                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                                End Select
                                SymbolName = "ClassicPleatedElbowL"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                            Case 3
                                Select Case udtStyle.SleeveSeam
                                    Case 6 'flared sev
                                        SymbolName = "FlaredSleeveMedL"
                                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                                    Case Else
                                        SymbolName = "SetInMedL"
                                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                                End Select
                                SymbolName = "ClassicPleatedMedL"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                            Case 4
                                Select Case udtStyle.SleeveSeam
                                    Case 6 'flared sev
                                        SymbolName = "FlaredSleeveLongL"
                                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                                    Case Else
                                        SymbolName = "SetInLongL"
                                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                                End Select
                                SymbolName = "ClassicPleatedLongL"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                        End Select

                    ' Casual mirrors Classic except for the overlay names. Example: ArmholeType 3,
                    ' length 4, seam other than 6 places SetInLongL then CasualPleatedLongL.
                    Case 2, 3
                        Select Case iLength
                            Case 1
                                Select Case udtStyle.SleeveSeam
                                    Case 6 'flared sev
                                        SymbolName = "FlaredSleeveShortL"
                                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                                    Case Else
                                        SymbolName = "SetInShortL"
                                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                                End Select
                                SymbolName = "CasualPleatedShortL"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                            Case 2
                                Select Case udtStyle.SleeveSeam
                                    Case 6 'flared sev
                                        SymbolName = "FlaredSleeveElbowL"
                                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                                    Case Else
                                        SymbolName = "SetInElbowL"
                                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                                End Select
                                SymbolName = "CasualPleatedElbowL"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                            Case 3
                                Select Case udtStyle.SleeveSeam
                                    Case 6 'flared sev
                                        SymbolName = "FlaredSleeveMedL"
                                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                                    Case Else
                                        SymbolName = "SetInMedL"
                                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                                End Select
                                SymbolName = "CasualPleatedMedL"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                            Case 4
                                Select Case udtStyle.SleeveSeam
                                    Case 6 'flared sev
                                        SymbolName = "FlaredSleeveLongL"
                                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                                    Case Else
                                        SymbolName = "SetInLongL"
                                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                                End Select
                                SymbolName = "CasualPleatedLongL"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                        End Select
                End Select
            ' Style 36 is a plain length table of Slit names. Length 1 gives SlitShortL.
            Case 36
                Select Case iLength
                    Case 1
                        SymbolName = "SlitShortL"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                    Case 2
                        SymbolName = "SlitElbowL"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                    Case 3
                        SymbolName = "SlitMedL"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                    Case 4
                        SymbolName = "SlitLongL"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                End Select
            ' Style 12 uses Circle names by length. Style 28 below uses the HalfCircle names with
            ' the same indexing.
            Case 12
                Select Case iLength
                    Case 1
                        SymbolName = "CircleShortL"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                    Case 2
                        SymbolName = "CircleElbowL"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                    Case 3
                        SymbolName = "CircleMedL"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                    Case 4
                        SymbolName = "CircleLongL"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                End Select
            ' Length 3 here gives HalfCircleMedL.
            Case 28
                Select Case iLength
                    Case 1
                        SymbolName = "HalfCircleShortL"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                    Case 2
                        SymbolName = "HalfCircleElbowL"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                    Case 3
                        SymbolName = "HalfCircleMedL"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                    Case 4
                        SymbolName = "HalfCircleLongL"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                End Select
            ' Style 13 uses OffsetSlv names by length, with no seam or treatment variants.
            Case 13
                Select Case iLength
                    Case 1
                        SymbolName = "OffsetSlvShortL"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                    Case 2
                        SymbolName = "OffsetSlvElbowL"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                    Case 3
                        SymbolName = "OffsetSlvMedL"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                    Case 4
                        SymbolName = "OffsetSlvLongL"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                End Select
            ' Codes 14 and 35 each place one fixed Juliet symbol and ignore length.
            Case 14
                SymbolName = "JulietL"
                PlaceDrawingSymbolBP(SymbolName, dpP0)
            Case 35
                SymbolName = "JulietPointedL"
                PlaceDrawingSymbolBP(SymbolName, dpP0)
            ' Styles 15 and 16 are identical: the SetIn family by length, with the seam never
            ' read, so seam 6 produces no flared variant. On a "Kameez Tunic" the tunic pass has
            ' already placed the same SetIn name.
            Case 15
                Select Case iLength
                    Case 1
                        SymbolName = "SetInShortL"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                    Case 2
                        SymbolName = "SetInElbowL"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                    Case 3
                        SymbolName = "SetInMedL"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                    Case 4
                        SymbolName = "SetInLongL"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                End Select
            ' Style 16 follows exactly the same table as 15. A change to one would need copying to
            ' keep them alike.
            Case 16
                Select Case iLength
                    Case 1
                        SymbolName = "SetInShortL"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                    Case 2
                        SymbolName = "SetInElbowL"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                    Case 3
                        SymbolName = "SetInMedL"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                    Case 4
                        SymbolName = "SetInLongL"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                End Select
            ' Style 17 uses OverarmSeam names by length. Length 2 gives OverarmSeamElbowL.
            Case 17
                Select Case iLength
                    Case 1
                        SymbolName = "OverarmSeamShortL"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                    Case 2
                        SymbolName = "OverarmSeamElbowL"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                    Case 3
                        SymbolName = "OverarmSeamMedL"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                    Case 4
                        SymbolName = "OverarmSeamLongL"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                End Select
            ' Style 18 places one fixed symbol whatever the length.
            Case 18
                SymbolName = "LegOMuttonL"
                PlaceDrawingSymbolBP(SymbolName, dpP0)
            ' Style 19 uses Lantern names by length.
            Case 19
                Select Case iLength
                    Case 1
                        SymbolName = "LanternShortL"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                    Case 2
                        SymbolName = "LanternElbowL"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                    Case 3
                        SymbolName = "LanternMedL"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                    Case 4
                        SymbolName = "LanternLongL"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                End Select
            ' Codes 25 and 37 each place one fixed symbol and never read iLength.
            Case 25
                SymbolName = "RuffleL"
                PlaceDrawingSymbolBP(SymbolName, dpP0)
            Case 37
                SymbolName = "ShortFlangeL"
                PlaceDrawingSymbolBP(SymbolName, dpP0)
            ' Style 20 uses the SetIn family, but the seam is checked only at length 4. Length 4
            ' with seam 6 gives FlaredSleeveLongL, while length 2 with seam 6 still gives
            ' SetInElbowL.
            Case 20
                Select Case iLength
                    Case 1
                        SymbolName = "SetInShortL"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                    Case 2
                        SymbolName = "SetInElbowL"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                    Case 3
                        SymbolName = "SetInMedL"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                    Case 4
                        Select Case udtStyle.SleeveSeam
                            Case 6 'flared sev
                                SymbolName = "FlaredSleeveLongL"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                            Case Else
                                SymbolName = "SetInLongL"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                        End Select
                End Select
            ' For codes 22 and 23, a "Shrug" garment gets the same set-in pattern as style 20,
            ' with the seam read only at length 4. Every other garment gets Kimono names by length
            ' and the seam is not read. Example: style 23 on a non-shrug garment at length 3
            ' places KimonoMedL.
            Case 22, 23
                Select Case udtStyleText.UStyle
                    Case "Shrug"
                        Select Case iLength
                            Case 1
                                SymbolName = "SetInShortL"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                            Case 2
                                SymbolName = "SetInElbowL"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                            Case 3
                                SymbolName = "SetInMedL"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                            Case 4
                                Select Case udtStyle.SleeveSeam
                                    Case 6 'flared sev
                                        SymbolName = "FlaredSleeveLongL"
                                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                                    Case Else
                                        SymbolName = "SetInLongL"
                                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                                End Select
                        End Select
                    Case Else
                        Select Case iLength
                            Case 1
                                SymbolName = "KimonoShortL"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                            Case 2
                                SymbolName = "KimonoElbowL"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                            Case 3
                                SymbolName = "KimonoMedL"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                            Case 4
                                SymbolName = "KimonoLongL"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                        End Select
                End Select

            ' Style 24 uses Peasant names by length.
            Case 24
                Select Case iLength
                    Case 1
                        SymbolName = "PeasantShortL"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                    Case 2
                        SymbolName = "PeasantElbowL"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                    Case 3
                        SymbolName = "PeasantMedL"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                    Case 4
                        SymbolName = "PeasantLongL"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                End Select
            ' Style 30 always uses the FlaredSleeve family and never reads the seam. Short and
            ' Elbow place one symbol. Med and Long add FitFlare, and SleeveHemShape 3 adds
            ' FitGathers on top. Example: length 4 with hem shape 3 places FlaredSleeveLongL,
            ' FitFlareLongL and FitGathersLongL. Length 2 with hem shape 3 places only
            ' FlaredSleeveElbowL, because the hem shape is not read there.
            Case 30
                Select Case iLength
                    Case 1
                        SymbolName = "FlaredSleeveShortL"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                    Case 2
                        SymbolName = "FlaredSleeveElbowL"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)

                    Case 3
                        SymbolName = "FlaredSleeveMedL"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                        SymbolName = "FitFlareMedL"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                        ' The hem-shape test exists only in the Med and Long cases, after the
                        ' FitFlare symbol is placed.
                        If udtStyle.SleeveHemShape = 3 Then
                            SymbolName = "FitGathersMedL"
                            PlaceDrawingSymbolBP(SymbolName, dpP0)
                        End If
                    Case 4
                        SymbolName = "FlaredSleeveLongL"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                        SymbolName = "FitFlareLongL"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                        If udtStyle.SleeveHemShape = 3 Then
                            SymbolName = "FitGathersLongL"
                            PlaceDrawingSymbolBP(SymbolName, dpP0)
                        End If

                End Select
            ' Style 32 never reads iLength. It always places SetInLongL and then TwoPcFrontLongL,
            ' so even length code 1 draws the long two-piece sleeve.
            Case 32
                SymbolName = "SetInLongL"
                PlaceDrawingSymbolBP(SymbolName, dpP0)
                SymbolName = "TwoPcFrontLongL"
                PlaceDrawingSymbolBP(SymbolName, dpP0)
            ' Style 33 also ignores length and always places SetInLongL first. ArmholeType 1 then
            ' adds the Classic three-piece symbol, and 2 or 3 add the Casual one. Any other
            ' ArmholeType places nothing for this style.
            Case 33
                Select Case udtStyle.ArmholeType
                    Case 1
                        SymbolName = "SetInLongL"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                        SymbolName = "ClassicThreePcLongL"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                    Case 2, 3
                        SymbolName = "SetInLongL"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                        SymbolName = "CasualThreePcLongL"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                End Select
            ' Style 34 branches on ArmholeType and then on length, but places no SetIn or
            ' FlaredSleeve base, unlike styles 11 and 33. Example: ArmholeType 2, length 3 places
            ' only CasualFlaredGoredMedL. An ArmholeType outside 1 to 3 places nothing.
            Case 34
                Select Case udtStyle.ArmholeType
                    Case 1
                        Select Case iLength
                            Case 1
                                SymbolName = "ClassicFlaredGoredShortL"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                            Case 2
                                SymbolName = "ClassicFlaredGoredElbowL"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                            Case 3
                                SymbolName = "ClassicFlaredGoredMedL"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                            Case 4
                                SymbolName = "ClassicFlaredGoredLongL"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                        End Select
                    Case 2, 3
                        Select Case iLength
                            Case 1
                                SymbolName = "CasualFlaredGoredShortL"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                            Case 2
                                SymbolName = "CasualFlaredGoredElbowL"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                            Case 3
                                SymbolName = "CasualFlaredGoredMedL"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                            Case 4
                                SymbolName = "CasualFlaredGoredLongL"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                        End Select
                End Select
        End Select

    End Sub


End Module
