' Picks which named symbols to place on the back drawing of a sleeve and hands each name to
' PlaceBackDrawingSymbolBP. Every call uses the same point dpP0. The choice reads the numeric
' style record udtStyle and its text counterpart udtStyleText. Names join a feature word, a length
' word for SleeveLenOption 1 to 4 (Short, Elbow, Med, Long) and a side letter L or R. Cuff 24
' draws its own fixed set and returns, 'Tie Opening' draws only tie openings, and most other
' treatments run the dart, placket, hem and cuff groups. The second side is drawn only for a
' two-sided, non-detachable sleeve. iLength, sSleeveLength and SymbolName are assigned here but
' declared outside this routine.
Option Strict Off
Option Explicit On

Partial Module modDrawingsBack

    ''' <summary>
    ''' Private to modDrawingsBack, so it can be called only from code in this module, in any of its
    ''' partial files. It takes no arguments and returns nothing. Its inputs are udtStyle and
    ''' udtStyleText, and its outputs are the calls to PlaceBackDrawingSymbolBP. It overwrites the
    ''' shared iLength, sSleeveLength and SymbolName, so a caller must not expect them to keep
    ''' earlier values afterwards. The checks run in a fixed order: cuff 24, then the text
    ''' treatment, then, on the default path, the left side followed by the right side.
    ''' </summary>
    Private Sub GetSleeveCuffBackDrawing()
        ' Every length-dependent select below matches 1 to 4 on iLength. Any other SleeveLenOption
        ' places none of the length-specific symbols. Only the names without a length word are
        ' still drawn: the wing-tip hems.
        iLength = udtStyle.SleeveLenOption
        ' Only the SleeveCuff 24 branch reads sSleeveLength. Every other branch spells the length
        ' word out in its own literal names. This Select has no Case Else, so for any length other
        ' than 1 to 4 sSleeveLength is not assigned here and keeps whatever value it had before
        ' this call.
        Select Case iLength
            Case 1
                ' A length of 1 yields "Short", and case 24 then builds names such as
                ' "GathersShortR". Keep these four words the same as the words in the literal
                ' names below, because both sets of names must match the same symbol names.
                sSleeveLength = "Short"
            Case 2
                sSleeveLength = "Elbow"
            Case 3
                sSleeveLength = "Med"
            Case 4
                sSleeveLength = "Long"
        End Select

        ' SleeveCuff is tested before the sleeve treatment text. Cuff 24 therefore takes priority
        ' over any treatment, and over the seam darts, placket and hem shape. None of those fields
        ' is read for it.
        Select Case udtStyle.SleeveCuff
            Case 24
                ' Example: with iLength 3 this branch places "GathersMedR", then
                ' "BindingCuffMedR", then "StraightHemMedR". Unlike the other paths, this one
                ' draws the right side first and the left side second.
                SymbolName = "Gathers" & sSleeveLength & "R"
                PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                SymbolName = "BindingCuff" & sSleeveLength & "R"
                PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                SymbolName = "StraightHem" & sSleeveLength & "R"
                PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                ' A style named "One Shoulder" or "Kaftan Asymmetrical" stops here, so it gets
                ' only the R set in this branch, while the other paths give it only the L set. The
                ' text must match exactly. Here `And` is not short-circuiting, so both comparisons
                ' are always evaluated.
                If udtStyleText.UStyle <> "One Shoulder" And udtStyleText.UStyle <> "Kaftan Asymmetrical" Then
                    ' A detachable sleeve also keeps to one side: only the R symbols placed above.
                    ' The L set below is placed only when both this test and the style test pass.
                    If udtStyle.SleeveDetachable = False Then
                        ' The L names are built from the same sSleeveLength as the R names above.
                        ' For iLength 1 this gives "GathersShortL", "BindingCuffShortL" and
                        ' "StraightHemShortL", in that order.
                        SymbolName = "Gathers" & sSleeveLength & "L"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                        SymbolName = "BindingCuff" & sSleeveLength & "L"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                        SymbolName = "StraightHem" & sSleeveLength & "L"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    End If
                End If

                ' Case 24 ends the routine here. None of the treatment, dart, placket, hem or cuff
                ' groups below run for it, even where the style fields would otherwise select
                ' them.
                Exit Sub
            ' Reached for every cuff value except 24, including 0. The text treatment then picks
            ' one of three routes: tie opening, no symbols, or the default path.
            Case Else
                ' This is an exact text comparison against udtStyleText.SleeveTreatment. A
                ' treatment string that is not "Tie Opening" and is not in the eight-name list
                ' falls into the default path, including an empty or unknown value.
                Select Case udtStyleText.SleeveTreatment
                    Case "Tie Opening"
                        ' The tie opening route places only tie opening symbols. No seam dart,
                        ' placket, hem shape, gathers, pleats or cuff symbol is drawn for it, even
                        ' if those fields are set. Example: iLength 2 places "TieOpeningElbowL".
                        Select Case iLength
                            Case 1
                                SymbolName = "TieOpeningShortL"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case 2
                                SymbolName = "TieOpeningElbowL"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case 3
                                SymbolName = "TieOpeningMedL"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case 4
                                SymbolName = "TieOpeningLongL"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        End Select
                        ' Same two-sided test as in the cuff 24 branch. Here a one-sided or
                        ' detachable sleeve keeps the L tie opening placed just above and gets no
                        ' R symbol.
                        If udtStyleText.UStyle <> "One Shoulder" And udtStyleText.UStyle <> "Kaftan Asymmetrical" Then
                            If udtStyle.SleeveDetachable = False Then
                                ' The treatment is tested again before the R symbol. Only "Tie
                                ' Opening" places it, and the empty Case Else places nothing.
                                Select Case udtStyleText.SleeveTreatment
                                    Case "Tie Opening"
                                        ' This mirrors the L mapping, with the same length numbers
                                        ' and an R suffix. Example: iLength 4 gives
                                        ' "TieOpeningLongR". Lengths outside 1 to 4 place nothing
                                        ' on either side.
                                        Select Case iLength
                                            Case 1
                                                SymbolName = "TieOpeningShortR"
                                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                            Case 2
                                                SymbolName = "TieOpeningElbowR"
                                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                            Case 3
                                                SymbolName = "TieOpeningMedR"
                                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                            Case 4
                                                SymbolName = "TieOpeningLongR"
                                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                        End Select
                                    Case Else
                                End Select
                            End If
                        End If
                    ' These eight treatments share an empty case. A sleeve with any of them gets
                    ' no symbol at all from this routine: no tie opening, dart, placket, hem or
                    ' cuff. To give one of them symbols, remove it from this list so that it falls
                    ' into Case Else.
                    Case "Angel", "Flared Slit", "Band with Flounce", "Band with Ruffle", "Chevron", "Inset Gathers", "Inset Pleats", "Low Puff"

                    ' This is the default treatment path. The left side is built in full first:
                    ' darts, placket, hem shape, and then gathers or pleats and the cuff inside
                    ' the default hem case. The right side then repeats the same groups behind the
                    ' single-side test. A change to one side usually needs the mirror change on
                    ' the other.
                    Case Else
                        ' Left darts depend on the length, as on the right. Seam 4 gives
                        ' WristDartThreeQtrL at length 3 and WristDartLongL at length 4. Seam 5
                        ' gives ElbowDartThreeQtrL at length 3 and an elbow dart at length 4. Any
                        ' other seam value or length places no dart.
                        Select Case udtStyle.SleeveSeam
                            ' `Case Is = 4` matches exactly as `Case 4` would. The dart groups
                            ' ignore the cuff, hem shape and placket, so a dart is placed
                            ' alongside whatever the later groups choose.
                            Case Is = 4
                                Select Case iLength
                                    Case 3
                                        SymbolName = "WristDartThreeQtrL"
                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                    Case 4
                                        SymbolName = "WristDartLongL"
                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                End Select
                            ' Example: seam 5 at length 3 places "ElbowDartThreeQtrL" whatever the
                            ' sleeve style. At length 4, style 38 gives "OffShoulderElbowDartL"
                            ' and style 10 gives "ElbowDartLongL".
                            Case Is = 5
                                Select Case iLength
                                    Case 3
                                        SymbolName = "ElbowDartThreeQtrL"
                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                    ' Sleeve styles 38 and 42 switch the left elbow dart to the
                                    ' off-shoulder symbol at length 4, as on the right side.
                                    Case 4
                                        ' SleeveStyle is read again further down, where a fixed
                                        ' list of styles skips the straight hem. Styles 38 and 42
                                        ' are not in that list, so they still get a straight hem
                                        ' when the other conditions hold.
                                        Select Case udtStyle.SleeveStyle
                                            Case 38, 42 'Off-shoulder
                                                SymbolName = "OffShoulderElbowDartL"
                                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                            Case Else
                                                SymbolName = "ElbowDartLongL"
                                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                        End Select
                                End Select
                        End Select

                        ' The placket is chosen from the text field and is independent of the cuff
                        ' value. A placket symbol is therefore placed even with cuff 0 or a
                        ' pointed hem. Any text other than "Bias Bound" or "Tailored" places
                        ' nothing.
                        Select Case udtStyleText.SleevePlacket
                            Case "Bias Bound"
                                ' Example: "Bias Bound" at length 1 places "BiasPlacketShortL".
                                ' "Tailored" uses the shorter "Placket" names, so it gives
                                ' "PlacketShortL" for the same length.
                                Select Case iLength
                                    Case 1
                                        SymbolName = "BiasPlacketShortL"
                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                    Case 2
                                        SymbolName = "BiasPlacketElbowL"
                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                    Case 3
                                        SymbolName = "BiasPlacketMedL"
                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                    Case 4
                                        SymbolName = "BiasPlacketLongL"
                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                End Select

                            Case "Tailored"
                                Select Case iLength
                                    Case 1
                                        SymbolName = "PlacketShortL"
                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                    Case 2
                                        SymbolName = "PlacketElbowL"
                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                    Case 3
                                        SymbolName = "PlacketMedL"
                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                    Case 4
                                        SymbolName = "PlacketLongL"
                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                End Select
                            Case Else
                        End Select

                        ' The numeric hem shape decides whether the cuff is drawn at all. Shapes
                        ' 8, 6 and 7 place only their own hem symbol. The straight hem, no-cuff,
                        ' gathers, pleats and cuff groups sit inside Case Else, so a pointed,
                        ' godet or wing tip hem shows no cuff symbol even when SleeveCuff is set.
                        Select Case udtStyle.SleeveHemShape
                            Case 8
                                ' This symbol has no length word, so it is placed for any iLength,
                                ' including values outside 1 to 4.
                                SymbolName = "WingTipHemBackL"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                            Case 6
                                ' Example: shape 6 at length 3 places "PointedHemMedL". A length
                                ' outside 1 to 4 places no hem symbol and, because of the branch
                                ' choice above, no cuff symbol either.
                                Select Case iLength
                                    Case 1
                                        SymbolName = "PointedHemShortL"
                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                    Case 2
                                        SymbolName = "PointedHemElbowL"
                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                    Case 3
                                        SymbolName = "PointedHemMedL"
                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                    Case 4
                                        SymbolName = "PointedHemLongL"
                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                End Select

                            ' Example: shape 7 at length 2 places "SleeveGodetElbowL". Like the
                            ' pointed hem, the godet leaves out the cuff and gathers groups.
                            Case 7  'Godet
                                Select Case iLength
                                    Case 1
                                        SymbolName = "SleeveGodetShortL"
                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                    Case 2
                                        SymbolName = "SleeveGodetElbowL"
                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                    Case 3
                                        SymbolName = "SleeveGodetMedL"
                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                    Case 4
                                        SymbolName = "SleeveGodetLongL"
                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                End Select

                            ' Three groups run here in a fixed order: first the straight hem and
                            ' no-cuff marks, then gathers or pleats from the text hem shape, then
                            ' the cuff. Each group makes its own decision, so a sleeve can get
                            ' symbols from all three.
                            Case Else
                                ' The style list affects only the first group. A listed style
                                ' still reaches the gathers, pleats and cuff Selects below,
                                ' because those follow this Select's End Select.
                                Select Case udtStyle.SleeveStyle
                                    ' `24 To 28` covers styles 24, 25, 26, 27 and 28. These styles
                                    ' get no straight hem and no "NoCuff" mark. The right side
                                    ' uses the same list, and the two lists must stay identical
                                    ' for both sides to match.
                                    Case 1, 4, 5, 7, 12, 13, 24 To 28, 30, 31, 34, 37, 39, 40, 43, 45, 50, 51
                                    Case Else
                                        ' Example: seam 2 with cuff 0 at length 1 places
                                        ' "StraightHemShortL" and then "NoCuffShortL". With cuff 7
                                        ' and the same seam, no straight hem is placed here, but
                                        ' the cuff Select below still places "RollUpCuffShortL".
                                        ' Seam 6 blocks the straight hem whatever the cuff is.
                                        If udtStyle.SleeveSeam <> 6 And udtStyle.SleeveCuff <> 11 And udtStyle.SleeveCuff <> 22 And udtStyle.SleeveCuff <> 7 And udtStyle.SleeveCuff <> 23 Then '<-Not puffsleeve, angel or ruffle or PLeat or cuff sleeve
                                            Select Case iLength
                                                Case 1
                                                    SymbolName = "StraightHemShortL"
                                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                                Case 2
                                                    SymbolName = "StraightHemElbowL"
                                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                                Case 3
                                                    SymbolName = "StraightHemMedL"
                                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                                Case 4
                                                    SymbolName = "StraightHemLongL"
                                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                            End Select
                                            ' Only cuff 0 gets this mark, and only when the
                                            ' straight hem condition above also held. The cuff
                                            ' Select below has no case for 0, so this is the only
                                            ' cuff-area symbol a cuffless sleeve gets. With seam 6
                                            ' it gets none.
                                            If udtStyle.SleeveCuff = 0 Then
                                                Select Case iLength
                                                    Case 1
                                                        SymbolName = "NoCuffShortL"
                                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                                    Case 2
                                                        SymbolName = "NoCuffElbowL"
                                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                                    Case 3
                                                        SymbolName = "NoCuffMedL"
                                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                                    Case 4
                                                        SymbolName = "NoCuffLongL"
                                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                                End Select
                                            End If
                                        End If
                                End Select


                                ' This Select reads the text hem shape, which is a different field
                                ' from the numeric SleeveHemShape tested above. It is reached only
                                ' when the numeric shape is not 6, 7 or 8. Text other than
                                ' "Gathered" or "Pleated" places nothing.
                                Select Case udtStyleText.SleeveHemShape
                                    Case "Gathered"
                                        ' Style 30 is also in the style list above, so it gets
                                        ' neither a straight hem nor gathers. It can still get
                                        ' pleats and a cuff. Example: another style with
                                        ' "Gathered" at length 4 places "GathersLongL".
                                        If udtStyle.SleeveStyle <> 30 Then '<- Gathers are by pattern pieces
                                            Select Case iLength
                                                Case 1
                                                    SymbolName = "GathersShortL"
                                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                                Case 2
                                                    SymbolName = "GathersElbowL"
                                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                                Case 3
                                                    SymbolName = "GathersMedL"
                                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                                Case 4
                                                    SymbolName = "GathersLongL"
                                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                            End Select
                                        End If
                                    ' Pleats have no style exclusion, unlike gathers. Example:
                                    ' "Pleated" at length 2 places "PleatedHemElbowL" for any
                                    ' sleeve style, style 30 included.
                                    Case "Pleated"
                                        Select Case iLength
                                            Case 1
                                                SymbolName = "PleatedHemShortL"
                                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                            Case 2
                                                SymbolName = "PleatedHemElbowL"
                                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                            Case 3
                                                SymbolName = "PleatedHemMedL"
                                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                            Case 4
                                                SymbolName = "PleatedHemLongL"
                                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                        End Select
                                End Select

                                ' SleeveCuff 24 never reaches this Select, because its branch
                                ' returns earlier. Values 0 and 20 have no case here and place no
                                ' cuff. Each case maps the length to one name, so a new cuff value
                                ' needs a matching case both here and in the right-side cuff
                                ' Select.
                                Select Case udtStyle.SleeveCuff
                                    Case 23
                                        ' Cuff 23 is excluded from the straight hem above, so at
                                        ' length 3 this "FacedZipperCuffBackMedL" is its only
                                        ' hem-area symbol.
                                        Select Case iLength
                                            Case 1
                                                SymbolName = "FacedZipperCuffBackShortL"
                                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                            Case 2
                                                SymbolName = "FacedZipperCuffBackElbowL"
                                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                            Case 3
                                                SymbolName = "FacedZipperCuffBackMedL"
                                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                            Case 4
                                                SymbolName = "FacedZipperCuffBackLongL"
                                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                        End Select

                                    ' Cuff 21 uses the same "BindingCuff" names as cuff 24, but on
                                    ' this path it places no gathers or straight hem of its own.
                                    ' Only the straight hem rule above can add one, when its
                                    ' conditions hold.
                                    Case 21
                                        Select Case iLength
                                            Case 1
                                                SymbolName = "BindingCuffShortL"
                                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                            Case 2
                                                SymbolName = "BindingCuffElbowL"
                                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                            Case 3
                                                SymbolName = "BindingCuffMedL"
                                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                            Case 4
                                                SymbolName = "BindingCuffLongL"
                                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                        End Select

                                    ' Cuff 1 places the "BarrelCuffBack" names, while cuff 15
                                    ' further down places "BarrelCuff" names without "Back". The
                                    ' two values lead to different symbols and must not be merged.
                                    Case 1
                                        Select Case iLength
                                            Case 1
                                                SymbolName = "BarrelCuffBackShortL"
                                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                            Case 2
                                                SymbolName = "BarrelCuffBackElbowL"
                                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                            Case 3
                                                SymbolName = "BarrelCuffBackMedL"
                                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                            Case 4
                                                SymbolName = "BarrelCuffBackLongL"
                                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                        End Select

                                    ' Cuff 19 also uses a "Back" name form. Example: length 4
                                    ' gives "ShirtCuffBackLongL".
                                    Case 19
                                        Select Case iLength
                                            Case 1
                                                SymbolName = "ShirtCuffBackShortL"
                                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                            Case 2
                                                SymbolName = "ShirtCuffBackElbowL"
                                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                            Case 3
                                                SymbolName = "ShirtCuffBackMedL"
                                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                            Case 4
                                                SymbolName = "ShirtCuffBackLongL"
                                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                        End Select

                                    ' The cases are not in numeric order. Since every case value
                                    ' appears only once, a Select matches the same case whatever
                                    ' the order, so a new case can go anywhere in the list.
                                    Case 12
                                        Select Case iLength
                                            Case 1
                                                SymbolName = "AngledCuffShortL"
                                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                            Case 2
                                                SymbolName = "AngledCuffElbowL"
                                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                            Case 3
                                                SymbolName = "AngledCuffMedL"
                                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                            Case 4
                                                SymbolName = "AngledCuffLongL"
                                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                        End Select

                                    Case 13
                                        Select Case iLength
                                            Case 1
                                                SymbolName = "TabCuffShortL"
                                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                            Case 2
                                                SymbolName = "TabCuffElbowL"
                                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                            Case 3
                                                SymbolName = "TabCuffMedL"
                                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                            Case 4
                                                SymbolName = "TabCuffLongL"
                                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                        End Select

                                    Case 2
                                        Select Case iLength
                                            Case 1
                                                SymbolName = "FrenchCuffShortL"
                                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                            Case 2
                                                SymbolName = "FrenchCuffElbowL"
                                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                            Case 3
                                                SymbolName = "FrenchCuffMedL"
                                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                            Case 4
                                                SymbolName = "FrenchCuffLongL"
                                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                        End Select

                                    Case 14
                                        Select Case iLength
                                            Case 1
                                                SymbolName = "MockFrenchCuffShortL"
                                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                            Case 2
                                                SymbolName = "MockFrenchCuffElbowL"
                                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                            Case 3
                                                SymbolName = "MockFrenchCuffMedL"
                                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                            Case 4
                                                SymbolName = "MockFrenchCuffLongL"
                                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                        End Select

                                    Case 3
                                        Select Case iLength
                                            Case 1
                                                SymbolName = "KnitCuffShortL"
                                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                            Case 2
                                                SymbolName = "KnitCuffElbowL"
                                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                            Case 3
                                                SymbolName = "KnitCuffMedL"
                                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                            Case 4
                                                SymbolName = "KnitCuffLongL"
                                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                        End Select

                                    Case 4
                                        Select Case iLength
                                            Case 1
                                                SymbolName = "WesternCuffShortL"
                                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                            Case 2
                                                SymbolName = "WesternCuffElbowL"
                                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                            Case 3
                                                SymbolName = "WesternCuffMedL"
                                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                            Case 4
                                                SymbolName = "WesternCuffLongL"
                                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                        End Select

                                    Case 5
                                        Select Case iLength
                                            Case 1
                                                SymbolName = "FlounceCuffShortL"
                                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                            Case 2
                                                SymbolName = "FlounceCuffElbowL"
                                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                            Case 3
                                                SymbolName = "FlounceCuffMedL"
                                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                            Case 4
                                                SymbolName = "FlounceCuffLongL"
                                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                        End Select

                                    Case 6
                                        Select Case iLength
                                            Case 1
                                                SymbolName = "OffsetCuffShortL"
                                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                            Case 2
                                                SymbolName = "OffsetCuffElbowL"
                                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                            Case 3
                                                SymbolName = "OffsetCuffMedL"
                                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                            Case 4
                                                SymbolName = "OffsetCuffLongL"
                                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                        End Select

                                    ' Cuff 7 is excluded from the straight hem above, so a roll-up
                                    ' sleeve shows only this cuff symbol plus any gathers or
                                    ' pleats. Example: length 1 gives "RollUpCuffShortL".
                                    Case 7
                                        Select Case iLength
                                            Case 1
                                                SymbolName = "RollUpCuffShortL"
                                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                            Case 2
                                                SymbolName = "RollUpCuffElbowL"
                                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                            Case 3
                                                SymbolName = "RollUpCuffMedL"
                                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                            Case 4
                                                SymbolName = "RollUpCuffLongL"
                                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                        End Select

                                    Case 9
                                        Select Case iLength
                                            Case 1
                                                SymbolName = "WingCuffShortL"
                                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                            Case 2
                                                SymbolName = "WingCuffElbowL"
                                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                            Case 3
                                                SymbolName = "WingCuffMedL"
                                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                            Case 4
                                                SymbolName = "WingCuffLongL"
                                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                        End Select

                                    Case 10
                                        Select Case iLength
                                            Case 1
                                                SymbolName = "HandkerchiefCuffShortL"
                                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                            Case 2
                                                SymbolName = "HandkerchiefCuffElbowL"
                                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                            Case 3
                                                SymbolName = "HandkerchiefCuffMedL"
                                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                            Case 4
                                                SymbolName = "HandkerchiefCuffLongL"
                                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                        End Select

                                    ' Cuffs 11 and 22 share one set of names. Both are also
                                    ' excluded from the straight hem, so they draw the same
                                    ' symbols on this side.
                                    Case 11, 22
                                        Select Case iLength
                                            Case 1
                                                SymbolName = "StandOutCuffShortL"
                                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                            Case 2
                                                SymbolName = "StandOutCuffElbowL"
                                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                            Case 3
                                                SymbolName = "StandOutCuffMedL"
                                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                            Case 4
                                                SymbolName = "StandOutCuffLongL"
                                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                        End Select

                                    ' Example: cuff 15 at length 2 places "BarrelCuffElbowL",
                                    ' whereas cuff 1 at the same length places
                                    ' "BarrelCuffBackElbowL".
                                    Case 15
                                        Select Case iLength
                                            Case 1
                                                SymbolName = "BarrelCuffShortL"
                                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                            Case 2
                                                SymbolName = "BarrelCuffElbowL"
                                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                            Case 3
                                                SymbolName = "BarrelCuffMedL"
                                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                            Case 4
                                                SymbolName = "BarrelCuffLongL"
                                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                        End Select

                                    Case 8
                                        Select Case iLength
                                            Case 1
                                                SymbolName = "RibCuffShortL"
                                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                            Case 2
                                                SymbolName = "RibCuffElbowL"
                                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                            Case 3
                                                SymbolName = "RibCuffMedL"
                                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                            Case 4
                                                SymbolName = "RibCuffLongL"
                                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                        End Select

                                    Case 16
                                        Select Case iLength
                                            Case 1
                                                SymbolName = "RuffleCuffShortL"
                                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                            Case 2
                                                SymbolName = "RuffleCuffElbowL"
                                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                            Case 3
                                                SymbolName = "RuffleCuffMedL"
                                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                            Case 4
                                                SymbolName = "RuffleCuffLongL"
                                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                        End Select

                                    Case 18
                                        Select Case iLength
                                            Case 1
                                                SymbolName = "PleatedCuffShortL"
                                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                            Case 2
                                                SymbolName = "PleatedCuffElbowL"
                                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                            Case 3
                                                SymbolName = "PleatedCuffMedL"
                                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                            Case 4
                                                SymbolName = "PleatedCuffLongL"
                                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                        End Select

                                    ' Cuff 17 is the last case, and any unlisted value falls out
                                    ' of the Select silently. After this the left side is
                                    ' complete, and control moves to the right-side test.
                                    Case 17
                                        Select Case iLength
                                            Case 1
                                                SymbolName = "TieCuffShortL"
                                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                            Case 2
                                                SymbolName = "TieCuffElbowL"
                                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                            Case 3
                                                SymbolName = "TieCuffMedL"
                                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                            Case 4
                                                SymbolName = "TieCuffLongL"
                                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                        End Select
                                End Select
                        End Select

                        ' The whole right side sits behind this test. A "One Shoulder" or "Kaftan
                        ' Asymmetrical" style, or a detachable sleeve, ends with the left-side
                        ' symbols only. The groups below repeat the left-side decisions with R
                        ' names.
                        If udtStyleText.UStyle <> "One Shoulder" And udtStyleText.UStyle <> "Kaftan Asymmetrical" Then
                            If udtStyle.SleeveDetachable = False Then
                                ' Right-side darts depend on the length, as on the left side.
                                ' Seam 4 gives WristDartThreeQtrR at length 3 and WristDartLongR
                                ' at length 4. Seam 5 gives ElbowDartThreeQtrR at length 3 and an
                                ' elbow dart at length 4. Lengths 1 and 2 get no dart on either
                                ' side.
                                Select Case udtStyle.SleeveSeam
                                    ' Like the left darts, these depend only on seam and length,
                                    ' not on cuff or hem shape. Example: seam 4 at length 3 places
                                    ' "WristDartThreeQtrR".
                                    Case Is = 4
                                        Select Case iLength
                                            Case 3
                                                SymbolName = "WristDartThreeQtrR"
                                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                            Case 4
                                                SymbolName = "WristDartLongR"
                                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                        End Select
                                    ' Example: seam 5 at length 4 with style 42 places
                                    ' "OffShoulderElbowDartR". Any style not listed places
                                    ' "ElbowDartLongR".
                                    Case Is = 5
                                        Select Case iLength
                                            Case 3
                                                SymbolName = "ElbowDartThreeQtrR"
                                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                            ' The off-shoulder choice for styles 38 and 42 applies
                                            ' only at length 4, as on the left.
                                            Case 4
                                                Select Case udtStyle.SleeveStyle
                                                    Case 38, 42 'Off-shoulder
                                                        SymbolName = "OffShoulderElbowDartR"
                                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                                    Case Else
                                                        SymbolName = "ElbowDartLongR"
                                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                                End Select

                                        End Select
                                End Select

                                ' The placket follows the same rules as on the left and needs the
                                ' same exact text. Example: "Tailored" at length 4 places
                                ' "PlacketLongR".
                                Select Case udtStyleText.SleevePlacket
                                    Case "Bias Bound"
                                        Select Case iLength
                                            Case 1
                                                SymbolName = "BiasPlacketShortR"
                                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                            Case 2
                                                SymbolName = "BiasPlacketElbowR"
                                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                            Case 3
                                                SymbolName = "BiasPlacketMedR"
                                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                            Case 4
                                                SymbolName = "BiasPlacketLongR"
                                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                        End Select

                                    Case "Tailored"
                                        Select Case iLength
                                            Case 1
                                                SymbolName = "PlacketShortR"
                                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                            Case 2
                                                SymbolName = "PlacketElbowR"
                                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                            Case 3
                                                SymbolName = "PlacketMedR"
                                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                            Case 4
                                                SymbolName = "PlacketLongR"
                                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                        End Select
                                    Case Else
                                End Select


                                ' The cases here are ordered 8, 7, 6, unlike 8, 6, 7 on the left.
                                ' The outcome is the same, because a Select matches by value.
                                ' Shapes 6, 7 and 8 again skip the straight hem, gathers, pleats
                                ' and cuff on this side.
                                Select Case udtStyle.SleeveHemShape
                                    Case 8
                                        ' This symbol has no length word, so, as on the left, it
                                        ' is placed for any iLength.
                                        SymbolName = "WingTipHemBackR"
                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                                    ' Example: shape 7 at length 3 places "SleeveGodetMedR".
                                    Case 7 'Godet
                                        Select Case iLength
                                            Case 1
                                                SymbolName = "SleeveGodetShortR"
                                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                            Case 2
                                                SymbolName = "SleeveGodetElbowR"
                                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                            Case 3
                                                SymbolName = "SleeveGodetMedR"
                                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                            Case 4
                                                SymbolName = "SleeveGodetLongR"
                                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                        End Select

                                    ' Example: shape 6 at length 1 places "PointedHemShortR".
                                    Case 6
                                        Select Case iLength
                                            Case 1
                                                SymbolName = "PointedHemShortR"
                                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                            Case 2
                                                SymbolName = "PointedHemElbowR"
                                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                            Case 3
                                                SymbolName = "PointedHemMedR"
                                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                            Case 4
                                                SymbolName = "PointedHemLongR"
                                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                        End Select

                                    ' The same three groups as on the left run in the same order:
                                    ' straight hem and no-cuff marks, then gathers or pleats, then
                                    ' the cuff.
                                    Case Else
                                        Select Case udtStyle.SleeveStyle
                                            Case 1, 4, 5, 7, 12, 13, 24 To 28, 30, 31, 34, 37, 39, 40, 43, 45, 50, 51 '<- Sleeves without hemlining
                                            Case Else
                                                ' This condition must stay identical to the
                                                ' left-side one, or the two sleeves would differ.
                                                ' Example: seam 3, cuff 1 at length 2 places
                                                ' "StraightHemElbowR" here and
                                                ' "BarrelCuffBackElbowR" in the cuff Select below.
                                                If udtStyle.SleeveSeam <> 6 And udtStyle.SleeveCuff <> 11 And udtStyle.SleeveCuff <> 22 And udtStyle.SleeveCuff <> 7 And udtStyle.SleeveCuff <> 23 Then '<-Not puffsleeve, angel or ruffle or PLeat or cuff sleeve
                                                    Select Case iLength
                                                        Case 1
                                                            SymbolName = "StraightHemShortR"
                                                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                                        Case 2
                                                            SymbolName = "StraightHemElbowR"
                                                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                                        Case 3
                                                            SymbolName = "StraightHemMedR"
                                                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                                        Case 4
                                                            SymbolName = "StraightHemLongR"
                                                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                                    End Select
                                                    ' Only cuff 0 reaches this mark, and only when the
                                                    ' straight hem was allowed. Example: length 3 places
                                                    ' "NoCuffMedR".
                                                    If udtStyle.SleeveCuff = 0 Then
                                                        Select Case iLength
                                                            Case 1
                                                                SymbolName = "NoCuffShortR"
                                                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                                            Case 2
                                                                SymbolName = "NoCuffElbowR"
                                                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                                            Case 3
                                                                SymbolName = "NoCuffMedR"
                                                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                                            Case 4
                                                                SymbolName = "NoCuffLongR"
                                                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                                        End Select
                                                    End If
                                                End If

                                        End Select


                                        ' The right Select has an empty Case Else and the left has
                                        ' none. In both, text other than "Gathered" or "Pleated"
                                        ' places nothing.
                                        Select Case udtStyleText.SleeveHemShape
                                            Case "Gathered"
                                                ' The same style 30 exclusion as on the left.
                                                ' Example: "Gathered" at length 1 with style 2
                                                ' places "GathersShortR".
                                                If udtStyle.SleeveStyle <> 30 Then '<- Gathers are by pattern pieces
                                                    Select Case iLength
                                                        Case 1
                                                            SymbolName = "GathersShortR"
                                                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                                        Case 2
                                                            SymbolName = "GathersElbowR"
                                                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                                        Case 3
                                                            SymbolName = "GathersMedR"
                                                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                                        Case 4
                                                            SymbolName = "GathersLongR"
                                                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                                    End Select
                                                End If
                                            Case "Pleated"
                                                Select Case iLength
                                                    Case 1
                                                        SymbolName = "PleatedHemShortR"
                                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                                    Case 2
                                                        SymbolName = "PleatedHemElbowR"
                                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                                    Case 3
                                                        SymbolName = "PleatedHemMedR"
                                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                                    Case 4
                                                        SymbolName = "PleatedHemLongR"
                                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                                End Select
                                            Case Else
                                        End Select


                                        ' This mirrors the left cuff Select value for value. Cuffs
                                        ' 0 and 20 again have no case and place nothing. Adding a
                                        ' cuff on one side only would draw it on a single sleeve.
                                        Select Case udtStyle.SleeveCuff
                                            Case 23
                                                Select Case iLength
                                                    Case 1
                                                        SymbolName = "FacedZipperCuffBackShortR"
                                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                                    Case 2
                                                        SymbolName = "FacedZipperCuffBackElbowR"
                                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                                    Case 3
                                                        SymbolName = "FacedZipperCuffBackMedR"
                                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                                    Case 4
                                                        SymbolName = "FacedZipperCuffBackLongR"
                                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                                End Select

                                            Case 21
                                                Select Case iLength
                                                    Case 1
                                                        SymbolName = "BindingCuffShortR"
                                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                                    Case 2
                                                        SymbolName = "BindingCuffElbowR"
                                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                                    Case 3
                                                        SymbolName = "BindingCuffMedR"
                                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                                    Case 4
                                                        SymbolName = "BindingCuffLongR"
                                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                                End Select

                                            ' Example: cuff 1 at length 4 places
                                            ' "BarrelCuffBackLongR".
                                            Case 1
                                                Select Case iLength
                                                    Case 1
                                                        SymbolName = "BarrelCuffBackShortR"
                                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                                    Case 2
                                                        SymbolName = "BarrelCuffBackElbowR"
                                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                                    Case 3
                                                        SymbolName = "BarrelCuffBackMedR"
                                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                                    Case 4
                                                        SymbolName = "BarrelCuffBackLongR"
                                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                                End Select

                                            Case 19
                                                Select Case iLength
                                                    Case 1
                                                        SymbolName = "ShirtCuffBackShortR"
                                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                                    Case 2
                                                        SymbolName = "ShirtCuffBackElbowR"
                                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                                    Case 3
                                                        SymbolName = "ShirtCuffBackMedR"
                                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                                    Case 4
                                                        SymbolName = "ShirtCuffBackLongR"
                                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                                End Select

                                            Case 12
                                                Select Case iLength
                                                    Case 1
                                                        SymbolName = "AngledCuffShortR"
                                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                                    Case 2
                                                        SymbolName = "AngledCuffElbowR"
                                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                                    Case 3
                                                        SymbolName = "AngledCuffMedR"
                                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                                    Case 4
                                                        SymbolName = "AngledCuffLongR"
                                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                                End Select

                                            Case 13
                                                Select Case iLength
                                                    Case 1
                                                        SymbolName = "TabCuffShortR"
                                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                                    Case 2
                                                        SymbolName = "TabCuffElbowR"
                                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                                    Case 3
                                                        SymbolName = "TabCuffMedR"
                                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                                    Case 4
                                                        SymbolName = "TabCuffLongR"
                                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                                End Select

                                            Case 2
                                                Select Case iLength
                                                    Case 1
                                                        SymbolName = "FrenchCuffShortR"
                                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                                    Case 2
                                                        SymbolName = "FrenchCuffElbowR"
                                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                                    Case 3
                                                        SymbolName = "FrenchCuffMedR"
                                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                                    Case 4
                                                        SymbolName = "FrenchCuffLongR"
                                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                                End Select

                                            Case 14
                                                Select Case iLength
                                                    Case 1
                                                        SymbolName = "MockFrenchCuffShortR"
                                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                                    Case 2
                                                        SymbolName = "MockFrenchCuffElbowR"
                                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                                    Case 3
                                                        SymbolName = "MockFrenchCuffMedR"
                                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                                    Case 4
                                                        SymbolName = "MockFrenchCuffLongR"
                                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                                End Select

                                            Case 3
                                                Select Case iLength
                                                    Case 1
                                                        SymbolName = "KnitCuffShortR"
                                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                                    Case 2
                                                        SymbolName = "KnitCuffElbowR"
                                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                                    Case 3
                                                        SymbolName = "KnitCuffMedR"
                                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                                    Case 4
                                                        SymbolName = "KnitCuffLongR"
                                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                                End Select

                                            Case 4
                                                Select Case iLength
                                                    Case 1
                                                        SymbolName = "WesternCuffShortR"
                                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                                    Case 2
                                                        SymbolName = "WesternCuffElbowR"
                                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                                    Case 3
                                                        SymbolName = "WesternCuffMedR"
                                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                                    Case 4
                                                        SymbolName = "WesternCuffLongR"
                                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                                End Select

                                            Case 5
                                                Select Case iLength
                                                    Case 1
                                                        SymbolName = "FlounceCuffShortR"
                                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                                    Case 2
                                                        SymbolName = "FlounceCuffElbowR"
                                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                                    Case 3
                                                        SymbolName = "FlounceCuffMedR"
                                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                                    Case 4
                                                        SymbolName = "FlounceCuffLongR"
                                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                                End Select

                                            Case 6
                                                Select Case iLength
                                                    Case 1
                                                        SymbolName = "OffsetCuffShortR"
                                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                                    Case 2
                                                        SymbolName = "OffsetCuffElbowR"
                                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                                    Case 3
                                                        SymbolName = "OffsetCuffMedR"
                                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                                    Case 4
                                                        SymbolName = "OffsetCuffLongR"
                                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                                End Select

                                            Case 7
                                                Select Case iLength
                                                    Case 1
                                                        SymbolName = "RollUpCuffShortR"
                                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                                    Case 2
                                                        SymbolName = "RollUpCuffElbowR"
                                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                                    Case 3
                                                        SymbolName = "RollUpCuffMedR"
                                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                                    Case 4
                                                        SymbolName = "RollUpCuffLongR"
                                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                                End Select

                                            Case 9
                                                Select Case iLength
                                                    Case 1
                                                        SymbolName = "WingCuffShortR"
                                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                                    Case 2
                                                        SymbolName = "WingCuffElbowR"
                                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                                    Case 3
                                                        SymbolName = "WingCuffMedR"
                                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                                    Case 4
                                                        SymbolName = "WingCuffLongR"
                                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                                End Select

                                            Case 10
                                                Select Case iLength
                                                    Case 1
                                                        SymbolName = "HandkerchiefCuffShortR"
                                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                                    Case 2
                                                        SymbolName = "HandkerchiefCuffElbowR"
                                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                                    Case 3
                                                        SymbolName = "HandkerchiefCuffMedR"
                                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                                    Case 4
                                                        SymbolName = "HandkerchiefCuffLongR"
                                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                                End Select

                                            ' Cuffs 11 and 22 share the "StandOutCuff" names here
                                            ' as on the left. Example: length 2 places
                                            ' "StandOutCuffElbowR".
                                            Case 11, 22
                                                Select Case iLength
                                                    Case 1
                                                        SymbolName = "StandOutCuffShortR"
                                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                                    Case 2
                                                        SymbolName = "StandOutCuffElbowR"
                                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                                    Case 3
                                                        SymbolName = "StandOutCuffMedR"
                                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                                    Case 4
                                                        SymbolName = "StandOutCuffLongR"
                                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                                End Select

                                            Case 15
                                                Select Case iLength
                                                    Case 1
                                                        SymbolName = "BarrelCuffShortR"
                                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                                    Case 2
                                                        SymbolName = "BarrelCuffElbowR"
                                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                                    Case 3
                                                        SymbolName = "BarrelCuffMedR"
                                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                                    Case 4
                                                        SymbolName = "BarrelCuffLongR"
                                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                                End Select

                                            Case 8
                                                Select Case iLength
                                                    Case 1
                                                        SymbolName = "RibCuffShortR"
                                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                                    Case 2
                                                        SymbolName = "RibCuffElbowR"
                                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                                    Case 3
                                                        SymbolName = "RibCuffMedR"
                                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                                    Case 4
                                                        SymbolName = "RibCuffLongR"
                                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                                End Select

                                            Case 16
                                                Select Case iLength
                                                    Case 1
                                                        SymbolName = "RuffleCuffShortR"
                                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                                    Case 2
                                                        SymbolName = "RuffleCuffElbowR"
                                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                                    Case 3
                                                        SymbolName = "RuffleCuffMedR"
                                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                                    Case 4
                                                        SymbolName = "RuffleCuffLongR"
                                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                                End Select

                                            Case 18
                                                Select Case iLength
                                                    Case 1
                                                        SymbolName = "PleatedCuffShortR"
                                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                                    Case 2
                                                        SymbolName = "PleatedCuffElbowR"
                                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                                    Case 3
                                                        SymbolName = "PleatedCuffMedR"
                                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                                    Case 4
                                                        SymbolName = "PleatedCuffLongR"
                                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                                End Select

                                            ' This is the last right-side case. Once it runs, or
                                            ' no case matches, control passes through the closing
                                            ' End Select statements to the end of the routine, and
                                            ' nothing else is placed.
                                            Case 17
                                                Select Case iLength
                                                    Case 1
                                                        SymbolName = "TieCuffShortR"
                                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                                    Case 2
                                                        SymbolName = "TieCuffElbowR"
                                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                                    Case 3
                                                        SymbolName = "TieCuffMedR"
                                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                                    Case 4
                                                        SymbolName = "TieCuffLongR"
                                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                                End Select
                                        End Select
                                End Select
                            End If
                        End If
                End Select
        End Select
    End Sub

End Module
