' Picks, from the current style settings, which named sleeve symbols go on the back drawing, and
' places each one through PlaceBackDrawingSymbolBP at the shared point dpP0.
' GetSleeveRightBackDrawing runs four independent passes in a fixed order: a set-in base for one
' style text, a gusset overlay, a treatment overlay keyed on treatment text and length, and a main
' pass keyed on SleeveStyle. Each pass can add symbols on top of earlier ones, so one call may
' place several. The module-level SymbolName is overwritten before every placement. The length
' option 1 to 4 picks the Short, Elbow, Med or Long variant of a symbol family.
Partial Module modDrawingsBack
    ''' <summary>
    ''' Reads udtStyle and udtStyleText, which must be filled before the call, and returns nothing;
    ''' its only effect is the sequence of PlaceBackDrawingSymbolBP calls. The passes do not exclude
    ''' each other. For example, take UStyle not "Kameez Tunic", no gusset, KimonoStyle other than
    ''' 2, an unmatched treatment, SleeveStyle 6, SleeveLenOption 2, SleeveSeam not 6 and
    ''' ArmholeType 1. The first three passes place nothing, and the last places SetInElbowR then
    ''' ClassicSplitElbowR. A length outside 1 to 4 skips every length-keyed branch, but the
    ''' single-symbol branches still draw.
    ''' </summary>
    Friend Sub GetSleeveRightBackDrawing()

        ' iLength is a copy of the length option taken once at the start, and every later
        ' length-keyed Select reads it. The first pass and the shoulder placket block instead read
        ' udtStyle.SleeveLenOption directly. Values 1, 2, 3 and 4 map to the Short, Elbow, Med and
        ' Long symbol suffixes everywhere in this method.
        iLength = udtStyle.SleeveLenOption

        ' First pass: only the exact style text "Kameez Tunic" gets a plain set-in base here,
        ' chosen by length. Any other style text, or a length outside 1 to 4, places nothing in
        ' this pass. This base does not stop the SleeveStyle pass below from placing more symbols.
        Select Case udtStyleText.UStyle
            Case Is = "Kameez Tunic"
                Select Case udtStyle.SleeveLenOption
                    Case Is = 1
                        SymbolName = "SetInShortR"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    Case Is = 2
                        SymbolName = "SetInElbowR"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    Case Is = 3
                        SymbolName = "SetInMedR"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    Case Is = 4
                        SymbolName = "SetInLongR"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                End Select
        End Select

        ' The gusset overlay is placed when either flag holds. VB's Or evaluates both sides, which
        ' has no side effect here since both are plain field reads. It ignores length and sleeve
        ' style, so it adds to whatever else is drawn.
        If udtStyle.SleeveGusset = True Or udtStyle.KimonoStyle = 2 Then
            SymbolName = "SleeveGussetR"
            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
        End If

        'Sleeve treatments with demensions are drawn for all sleeve length options
        Select Case udtStyleText.SleeveTreatment
            ' Treatment pass: each of the seven treatment texts below has its own family of four
            ' length variants with the same 1 to 4 mapping. Adding a treatment therefore means
            ' adding one more Case with its four names. Text that matches none of them places
            ' nothing here. That includes treatments handled only in the SleeveStyle pass, such as
            ' "Angel" or "Chevron".
            Case Is = "Diamond Inset"
                Select Case iLength
                    Case Is = 1
                        SymbolName = "DiamondInsetShortR"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    Case Is = 2
                        SymbolName = "DiamondInsetElbowR"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    Case Is = 3
                        SymbolName = "DiamondInsetMedR"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    Case Is = 4
                        SymbolName = "DiamondInsetLongR"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                End Select
            ' With iLength 3 this places InsetGathersMedR. With iLength 0 or 5 the inner Select
            ' has no match, and nothing is drawn for the treatment.
            Case Is = "Inset Gathers"
                Select Case iLength
                    Case Is = 1
                        SymbolName = "InsetGathersShortR"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    Case Is = 2
                        SymbolName = "InsetGathersElbowR"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    Case Is = 3
                        SymbolName = "InsetGathersMedR"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    Case Is = 4
                        SymbolName = "InsetGathersLongR"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                End Select
            ' "Inset Pleats" and the three shaped treatments after it use names with a Trt infix.
            ' Each still places exactly one symbol per valid length.
            Case Is = "Inset Pleats"
                Select Case iLength
                    Case Is = 1
                        SymbolName = "InsetPleatsTrtShortR"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    Case Is = 2
                        SymbolName = "InsetPleatsTrtElbowR"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    Case Is = 3
                        SymbolName = "InsetPleatsTrtMedR"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    Case Is = 4
                        SymbolName = "InsetPleatsTrtLongR"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                End Select
            Case Is = "Pointed"
                Select Case iLength
                    Case Is = 1
                        SymbolName = "PointedTrtShortR"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    Case Is = 2
                        SymbolName = "PointedTrtElbowR"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    Case Is = 3
                        SymbolName = "PointedTrtMedR"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    Case Is = 4
                        SymbolName = "PointedTrtLongR"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                End Select
            Case Is = "Rounded"
                Select Case iLength
                    Case Is = 1
                        SymbolName = "RoundedTrtShortR"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    Case Is = 2
                        SymbolName = "RoundedTrtElbowR"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    Case Is = 3
                        SymbolName = "RoundedTrtMedR"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    Case Is = 4
                        SymbolName = "RoundedTrtLongR"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                End Select
            ' "Stepped" keeps the one-symbol-per-length rule: iLength 1 places SteppedTrtShortR
            ' and nothing else in this pass.
            Case Is = "Stepped"
                Select Case iLength
                    Case Is = 1
                        SymbolName = "SteppedTrtShortR"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    Case Is = 2
                        SymbolName = "SteppedTrtElbowR"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    Case Is = 3
                        SymbolName = "SteppedTrtMedR"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    Case Is = 4
                        SymbolName = "SteppedTrtLongR"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                End Select
            ' "Teardrop Inset" is the last treatment in this pass. The treatment text is read
            ' again in the SleeveStyle pass, so one treatment can add symbols in both passes, or
            ' only in the later one. For example, "Chevron" is ignored here but drawn for styles
            ' 2, 3, 8 and 10 below.
            Case Is = "Teardrop Inset"
                Select Case iLength
                    Case Is = 1
                        SymbolName = "TeardropInsetShortR"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    Case Is = 2
                        SymbolName = "TeardropInsetElbowR"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    Case Is = 3
                        SymbolName = "TeardropInsetMedR"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    Case Is = 4
                        SymbolName = "TeardropInsetLongR"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                End Select
        End Select

        'Sleeve dimensions display and Long drawings are shown UP TO ELBOW
        Select Case udtStyle.SleeveStyle
            ' Main pass keyed on SleeveStyle. The numeric codes are tested by equality only, and a
            ' code with no Case places nothing more. Style 52 draws one Mondrian back symbol per
            ' length, with no regard to treatment, seam or armhole.
            Case Is = 52
                Select Case iLength
                    Case Is = 1
                        SymbolName = "MondrianBackShortR"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    Case Is = 2
                        SymbolName = "MondrianBackElbowR"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    Case Is = 3
                        SymbolName = "MondrianBackMedR"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    Case Is = 4
                        SymbolName = "MondrianBackLongR"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                End Select
            ' Styles 2 and 3 share this branch. Style 3 alone first gets DartedCapR, then both
            ' choose a sleeve body from the treatment text. For the flounce, ruffle, wing,
            ' chevron, band and flared-slit treatments the Long symbol is placed whatever the
            ' length. So a short sleeve with "Chevron" still gets ChevronSleeveLongR.
            Case Is = 2, 3   'Short and Medium lengths
                ' This inner Select repeats the outer test to split style 3 from style 2; style 2
                ' passes through with no cap symbol.
                Select Case udtStyle.SleeveStyle
                    Case Is = 3
                        SymbolName = "DartedCapR"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                End Select
                Select Case udtStyleText.SleeveTreatment
                    ' "Angel" places one set-in angel symbol with no length variant, and it
                    ' replaces the default set-in body of this branch.
                    Case Is = "Angel"
                        SymbolName = "AngelSetInR"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    Case Is = "Back Flounce Inset"
                        SymbolName = "FlounceInsetLongR"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    Case Is = "Back Ruffle Inset"
                        SymbolName = "RuffleInsetLongR"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    Case Is = "Back Wing Inset"
                        SymbolName = "WingInsetLongR"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    Case Is = "Chevron"
                        SymbolName = "ChevronSleeveLongR"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    ' "Flared Slit" places two symbols in order, the flared long body and then the
                    ' fit-and-flare long overlay, both regardless of iLength.
                    Case Is = "Flared Slit"
                        SymbolName = "FlaredSleeveLongR"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        SymbolName = "FitFlareLongR"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    Case Is = "Band with Flounce"
                        SymbolName = "BandFlounceLongR"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    Case Is = "Band with Ruffle"
                        SymbolName = "BandRuffleLongR"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    ' "Low Puff" is the only treatment in this branch whose symbol follows the
                    ' length option; an out-of-range length draws no body at all for it.
                    Case Is = "Low Puff"
                        'Sleeve puff dimensions are displayed up to long length
                        Select Case iLength
                            Case Is = 1
                                SymbolName = "LowPuffShortR"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case Is = 2
                                SymbolName = "LowPuffElbowR"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case Is = 3
                                SymbolName = "LowPuffMedR"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case Is = 4
                                SymbolName = "LowPuffLongR"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        End Select
                    ' Default body for styles 2 and 3: SleeveSeam 6 swaps each SetIn symbol for
                    ' the FlaredSleeve symbol of the same length, and any other seam value keeps
                    ' SetIn. For example, length 4 with seam 6 gives FlaredSleeveLongR, while
                    ' length 4 with seam 2 gives SetInLongR.
                    Case Else
                        Select Case iLength
                            Case Is = 1
                                If udtStyle.SleeveSeam <> 6 Then
                                    SymbolName = "SetInShortR"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                Else
                                    SymbolName = "FlaredSleeveShortR"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                End If
                            Case Is = 2
                                If udtStyle.SleeveSeam <> 6 Then
                                    SymbolName = "SetInElbowR"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                Else
                                    SymbolName = "FlaredSleeveElbowR"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                End If
                            Case Is = 3
                                If udtStyle.SleeveSeam <> 6 Then
                                    SymbolName = "SetInMedR"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                Else
                                    SymbolName = "FlaredSleeveMedR"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                End If
                            Case Is = 4
                                If udtStyle.SleeveSeam <> 6 Then
                                    SymbolName = "SetInLongR"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                Else
                                    SymbolName = "FlaredSleeveLongR"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                End If
                        End Select
                End Select
            ' Style 8 draws a single Angel or Chevron puff symbol when those treatments are
            ' chosen, and otherwise the Puff family by length. Seam and armhole are not read in
            ' this branch.
            Case Is = 8   ' Puff - Short and Medium lengths
                Select Case udtStyleText.SleeveTreatment
                    Case Is = "Angel"
                        SymbolName = "AngelPuffR"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    Case Is = "Chevron"
                        SymbolName = "PuffChevronR"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    Case Else
                        Select Case iLength
                            Case Is = 1
                                SymbolName = "PuffShortR"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case Is = 2
                                SymbolName = "PuffElbowR"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case Is = 3
                                SymbolName = "PuffMedR"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case Is = 4
                                SymbolName = "PuffLongR"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        End Select
                End Select
            ' Style 10 follows style 8 with Cowl names, with one exception at length 4. There,
            ' SleeveSeam 6 replaces CowlLongR with FlaredSleeveLongR.
            Case Is = 10   ' Cowl
                Select Case udtStyleText.SleeveTreatment
                    Case Is = "Angel"
                        SymbolName = "AngelCowlR"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    Case Is = "Chevron"
                        SymbolName = "CowlChevronR"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    Case Else
                        Select Case iLength
                            Case Is = 1
                                SymbolName = "CowlShortR"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case Is = 2
                                SymbolName = "CowlElbowR"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case Is = 3
                                SymbolName = "CowlMedR"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case Is = 4
                                ' Only the long cowl checks the seam, so seam 6 with length 3
                                ' still gives CowlMedR.
                                If udtStyle.SleeveSeam <> 6 Then
                                    SymbolName = "CowlLongR"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                Else
                                    SymbolName = "FlaredSleeveLongR"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                End If
                        End Select
                End Select

            ' Styles 6, 9, 16 and 47: each of the two dart-seam treatments draws one long symbol
            ' whatever the length. Any other treatment draws a set-in or flared base by length,
            ' then a split overlay picked by ArmholeType.
            Case Is = 6, 9, 16, 47
                Select Case udtStyleText.SleeveTreatment
                    Case Is = "Dart Seam Flounce"
                        ' The dart-seam treatments bypass the base and split logic entirely. With
                        ' "Dart Seam Ruffle", style 6 draws only DartRuffleLongR, whatever the
                        ' length, seam or armhole.
                        SymbolName = "DartFlounceLongR"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    Case Is = "Dart Seam Ruffle"
                        SymbolName = "DartRuffleLongR"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    Case Else
                        Select Case iLength
                            Case Is = 1
                                If udtStyle.SleeveSeam <> 6 Then
                                    SymbolName = "SetInShortR"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                Else
                                    SymbolName = "FlaredSleeveShortR"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                End If
                                ' The split overlay follows the base in call order. ArmholeType 1
                                ' gives the Classic split and 2 the Casual split. Any other value,
                                ' including 3, adds no split.
                                Select Case udtStyle.ArmholeType
                                    Case Is = 1
                                        SymbolName = "ClassicSplitShortR"
                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                    Case Is = 2
                                        SymbolName = "CasualSplitShortR"
                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                End Select
                            Case Is = 2
                                If udtStyle.SleeveSeam <> 6 Then
                                    SymbolName = "SetInElbowR"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                Else
                                    SymbolName = "FlaredSleeveElbowR"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                End If
                                Select Case udtStyle.ArmholeType
                                    Case Is = 1
                                        SymbolName = "ClassicSplitElbowR"
                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                    Case Is = 2
                                        SymbolName = "CasualSplitElbowR"
                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                End Select
                            Case Is = 3
                                If udtStyle.SleeveSeam <> 6 Then
                                    SymbolName = "SetInMedR"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                Else
                                    SymbolName = "FlaredSleeveMedR"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                End If
                                Select Case udtStyle.ArmholeType
                                    Case Is = 1
                                        SymbolName = "ClassicSplitMedR"
                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                    Case Is = 2
                                        SymbolName = "CasualSplitMedR"
                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                End Select
                            Case Is = 4
                                If udtStyle.SleeveSeam <> 6 Then
                                    SymbolName = "SetInLongR"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                    'additonal drawings for style 16
                                    If udtStyle.SleeveStyle = 16 Then
                                        SymbolName = "TwoPcSleeveLongR"
                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                    End If
                                Else
                                    SymbolName = "FlaredSleeveLongR"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                End If
                                Select Case udtStyle.ArmholeType
                                    Case Is = 1
                                        SymbolName = "ClassicSplitLongR"
                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                    Case Is = 2
                                        SymbolName = "CasualSplitLongR"
                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                End Select
                        End Select
                End Select
            ' Styles 51, 50 and 46 each place one fixed symbol, ignoring length, treatment, seam
            ' and armhole.
            Case Is = 51   'Capelet
                SymbolName = "CapeletSleeveR"
                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
            Case Is = 50
                SymbolName = "CrescentSleeveR"
                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
            Case Is = 46
                SymbolName = "ShapedTwoPcR"
                PlaceBackDrawingSymbolBP(SymbolName, dpP0)

            ' Style 40 picks its draped symbol from the style text alone. Exactly "Off Shoulder"
            ' gives the off-shoulder variant, and any other text gives the general draped sleeve.
            Case Is = 40
                Select Case udtStyleText.UStyle
                    Case Is = "Off Shoulder"
                        SymbolName = "OffShoulderDrapedR"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    Case Else
                        SymbolName = "DrapedSleeveR"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                End Select
            ' Styles 38 and 42 share the body logic below. Style 42 also places a guide symbol
            ' first, chosen by whether the style text is "Off Shoulder".
            Case Is = 38, 42
                'Off Shoulder full b-plate guide 
                If udtStyle.SleeveStyle = 42 Then
                    Select Case udtStyleText.UStyle
                        Case Is = "Off Shoulder"
                            SymbolName = "OffShoulderGathersR"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        Case Else
                            SymbolName = "FullOffShoulderR"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    End Select
                End If
                'Sleeve types within style type -- Full Sleeve and Off Shoulder
                Select Case udtStyleText.UStyle
                    ' The body comes from four families chosen by two tests. Style text "Off
                    ' Shoulder" selects the Knit-named set and any other text the plain
                    ' OffShoulder set, while SleeveSeam 6 selects the Flared variant of either.
                    ' Example: style 42, text "Off Shoulder", seam 6, length 3 places
                    ' OffShoulderGathersR then OffShoulderFlaredKnitMedR. Style 38 with other
                    ' text, seam 1 and length 1 places only OffShoulderShortR.
                    Case Is = "Off Shoulder"
                        If udtStyle.SleeveSeam = 6 Then 'Flared sleeve
                            Select Case iLength
                                Case Is = 1
                                    SymbolName = "OffShoulderFlaredKnitShortR"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                Case Is = 2
                                    SymbolName = "OffShoulderFlaredKnitElbowR"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                Case Is = 3
                                    SymbolName = "OffShoulderFlaredKnitMedR"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                Case Is = 4
                                    SymbolName = "OffShoulderFlaredKnitLongR"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            End Select
                        Else ' not for Flared, but set-in sleeve seam
                            Select Case iLength
                                Case Is = 1
                                    SymbolName = "OffShoulderKnitShortR"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                Case Is = 2
                                    SymbolName = "OffShoulderKnitElbowR"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                Case Is = 3
                                    SymbolName = "OffShoulderKnitMedR"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                Case Is = 4
                                    SymbolName = "OffShoulderKnitLongR"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            End Select
                        End If

                    Case Else
                        ' The seam test here is written as equal to 6 with the flared set first,
                        ' the reverse of the set-in branches elsewhere, but the rule is the same:
                        ' 6 gives flared names.
                        If udtStyle.SleeveSeam = 6 Then 'Flared Sleeves
                            Select Case iLength
                                Case Is = 1
                                    SymbolName = "OffShoulderFlaredShortR"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                Case Is = 2
                                    SymbolName = "OffShoulderFlaredElbowR"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                Case Is = 3
                                    SymbolName = "OffShoulderFlaredMedR"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                Case Is = 4
                                    SymbolName = "OffShoulderFlaredLongR"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            End Select
                        Else 'not flared, but set-in sleeve seam
                            Select Case iLength
                                Case Is = 1
                                    SymbolName = "OffShoulderShortR"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                Case Is = 2
                                    SymbolName = "OffShoulderElbowR"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                Case Is = 3
                                    SymbolName = "OffShoulderMedR"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                Case Is = 4
                                    SymbolName = "OffShoulderLongR"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            End Select
                        End If
                End Select
            ' Style 41 draws only the Ruched family by length. Unlike styles 15, 20, 21 and 29, it
            ' adds no set-in base beneath it.
            Case Is = 41   'Ruched
                Select Case iLength
                    Case Is = 1
                        SymbolName = "RuchedShortR"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    Case Is = 2
                        SymbolName = "RuchedElbowR"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    Case Is = 3
                        SymbolName = "RuchedMedR"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    Case Is = 4
                        SymbolName = "RuchedLongR"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                End Select
            ' Style 4 places one petal symbol whatever the length.
            Case Is = 4   'Petal
                SymbolName = "BackPetalR"
                PlaceBackDrawingSymbolBP(SymbolName, dpP0)

            ' Styles 5 and 26 each draw one family by length, with no seam or armhole test; an
            ' out-of-range length draws nothing for them.
            Case Is = 5
                Select Case iLength
                    Case Is = 1
                        SymbolName = "BellShortR"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    Case Is = 2
                        SymbolName = "BellElbowR"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    Case Is = 3
                        SymbolName = "BellMedR"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    Case Is = 4
                        SymbolName = "BellLongR"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                End Select
            Case Is = 26
                Select Case iLength
                    Case Is = 1
                        SymbolName = "BishopShortR"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    Case Is = 2
                        SymbolName = "BishopElbowR"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    Case Is = 3
                        SymbolName = "BishopMedR"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    Case Is = 4
                        SymbolName = "BishopLongR"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                End Select

            ' Styles 31, 7 and 43 each place a single cap symbol. Style 27 places the same CapR as
            ' style 7 and then a cut-on overlay, so the two share their first symbol.
            Case Is = 31 'Cap Sleeve
                SymbolName = "ShortCapR"
                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
            Case Is = 7 'Cap Sleeve
                SymbolName = "CapR"
                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
            Case Is = 43
                SymbolName = "PuffedCapR"
                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
            Case Is = 27 ' Cut on cap
                SymbolName = "CapR"
                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                SymbolName = "CutOnCapR"
                PlaceBackDrawingSymbolBP(SymbolName, dpP0)

            ' Styles 11 and 44 draw a set-in or flared base, chosen by length and seam, then a
            ' pleat overlay of the same length. ArmholeType 1 picks Classic pleats, and 2 and 3
            ' both pick Casual pleats. Because the base sits inside the armhole branches, any
            ' other armhole value places neither base nor pleats.
            Case Is = 11, 44 'Pleated Sleeve
                Select Case udtStyle.ArmholeType
                    Case Is = 1 'Classic
                        Select Case iLength
                            Case Is = 1
                                If udtStyle.SleeveSeam <> 6 Then
                                    SymbolName = "SetInShortR"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                Else
                                    SymbolName = "FlaredSleeveShortR"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                End If
                                SymbolName = "ClassicPleatedShortR"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case Is = 2
                                If udtStyle.SleeveSeam <> 6 Then
                                    SymbolName = "SetInElbowR"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                Else
                                    SymbolName = "FlaredSleeveElbowR"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                End If
                                SymbolName = "ClassicPleatedElbowR"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case Is = 3
                                If udtStyle.SleeveSeam <> 6 Then
                                    SymbolName = "SetInMedR"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                Else
                                    SymbolName = "FlaredSleeveMedR"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                End If
                                SymbolName = "ClassicPleatedMedR"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case Is = 4
                                If udtStyle.SleeveSeam <> 6 Then
                                    SymbolName = "SetInLongR"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                Else
                                    SymbolName = "FlaredSleeveLongR"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                End If
                                SymbolName = "ClassicPleatedLongR"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        End Select
                    ' Unlike the split overlay for styles 6, 9, 16 and 47, ArmholeType 3 is
                    ' grouped with 2 here and does draw the Casual symbols.
                    Case Is = 2, 3 'Casual & Knit
                        Select Case iLength
                            Case Is = 1
                                If udtStyle.SleeveSeam <> 6 Then
                                    SymbolName = "SetInShortR"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                Else
                                    SymbolName = "FlaredSleeveShortR"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                End If
                                SymbolName = "CasualPleatedShortR"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case Is = 2
                                If udtStyle.SleeveSeam <> 6 Then
                                    SymbolName = "SetInElbowR"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                Else
                                    SymbolName = "FlaredSleeveElbowR"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                End If
                                SymbolName = "CasualPleatedElbowR"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case Is = 3
                                If udtStyle.SleeveSeam <> 6 Then
                                    SymbolName = "SetInMedR"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                Else
                                    SymbolName = "FlaredSleeveMedR"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                End If
                                SymbolName = "CasualPleatedMedR"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case Is = 4
                                If udtStyle.SleeveSeam <> 6 Then
                                    SymbolName = "SetInLongR"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                Else
                                    SymbolName = "FlaredSleeveLongR"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                End If
                                SymbolName = "CasualPleatedLongR"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        End Select
                End Select
            ' Styles 36, 12, 28 and 13 each map the length straight to one family, with no other
            ' inputs.
            Case Is = 36 'Slit Sleeve
                Select Case iLength
                    Case Is = 1
                        SymbolName = "SlitShortR"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    Case Is = 2
                        SymbolName = "SlitElbowR"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    Case Is = 3
                        SymbolName = "SlitMedR"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    Case Is = 4
                        SymbolName = "SlitLongR"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                End Select
            Case Is = 12 'Circle Sleeve
                Select Case iLength
                    Case Is = 1
                        SymbolName = "CircleShortR"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    Case Is = 2
                        SymbolName = "CircleElbowR"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    Case Is = 3
                        SymbolName = "CircleMedR"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    Case Is = 4
                        SymbolName = "CircleLongR"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                End Select
            Case Is = 28 'Half Circle
                Select Case iLength
                    Case Is = 1
                        SymbolName = "HalfCircleShortR"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    Case Is = 2
                        SymbolName = "HalfCircleElbowR"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    Case Is = 3
                        SymbolName = "HalfCircleMedR"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    Case Is = 4
                        SymbolName = "HalfCircleLongR"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                End Select
            Case Is = 13 'Offset Sleeve
                Select Case iLength
                    Case Is = 1
                        SymbolName = "OffsetSlvShortR"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    Case Is = 2
                        SymbolName = "OffsetSlvElbowR"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    Case Is = 3
                        SymbolName = "OffsetSlvMedR"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    Case Is = 4
                        SymbolName = "OffsetSlvLongR"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                End Select
            ' Styles 14 and 35 place one fixed symbol each, whatever the length.
            Case Is = 14
                SymbolName = "JulietR"
                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
            Case Is = 35
                SymbolName = "JulietPointedR"
                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
            ' Style 15 draws the set-in base for every length, then adds a shirred overlay only
            ' for lengths 3 and 4; lengths 1 and 2 get the base alone.
            Case Is = 15
                Select Case iLength
                    Case Is = 1
                        SymbolName = "SetInShortR"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    Case Is = 2
                        SymbolName = "SetInElbowR"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    Case Is = 3
                        SymbolName = "SetInMedR"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    Case Is = 4
                        SymbolName = "SetInLongR"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                End Select
                'shirred sleeve 
                Select Case iLength
                    ' Example: length 3 places SetInMedR then ShirredMedR, while length 2 stops
                    ' after SetInElbowR.
                    Case Is = 3
                        SymbolName = "ShirredMedR"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    Case Is = 4
                        SymbolName = "ShirredLongR"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                End Select

            ' Styles 17 and 19 map length straight to their family; styles 18, 25 and 37 each
            ' place one fixed symbol.
            Case Is = 17
                Select Case iLength
                    Case Is = 1
                        SymbolName = "OverarmSeamShortR"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    Case Is = 2
                        SymbolName = "OverarmSeamElbowR"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    Case Is = 3
                        SymbolName = "OverarmSeamMedR"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    Case Is = 4
                        SymbolName = "OverarmSeamLongR"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                End Select
            Case Is = 18
                SymbolName = "LegOMuttonR"
                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
            Case Is = 19
                Select Case iLength
                    Case Is = 1
                        SymbolName = "LanternShortR"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    Case Is = 2
                        SymbolName = "LanternElbowR"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    Case Is = 3
                        SymbolName = "LanternMedR"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    Case Is = 4
                        SymbolName = "LanternLongR"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                End Select
            Case Is = 25
                SymbolName = "RuffleR"
                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
            Case Is = 37
                SymbolName = "ShortFlangeR"
                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
            ' Style 20 draws set-in by length and tests the seam only at length 4, where seam 6
            ' gives FlaredSleeveLongR. So length 3 with seam 6 still draws SetInMedR.
            Case Is = 20
                Select Case iLength
                    Case Is = 1
                        SymbolName = "SetInShortR"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    Case Is = 2
                        SymbolName = "SetInElbowR"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    Case Is = 3
                        SymbolName = "SetInMedR"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    Case Is = 4
                        If udtStyle.SleeveSeam <> 6 Then
                            SymbolName = "SetInLongR"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        Else
                            SymbolName = "FlaredSleeveLongR"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        End If
                End Select
            ' Same rule as style 20. The two Cases are separate copies, so a change to one does
            ' not reach the other.
            Case Is = 21
                Select Case iLength
                    Case Is = 1
                        SymbolName = "SetInShortR"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    Case Is = 2
                        SymbolName = "SetInElbowR"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    Case Is = 3
                        SymbolName = "SetInMedR"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    Case Is = 4
                        If udtStyle.SleeveSeam <> 6 Then
                            SymbolName = "SetInLongR"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        Else
                            SymbolName = "FlaredSleeveLongR"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        End If
                End Select
            ' Styles 22 and 23: style text "Shrug" draws plain set-in by length, and anything else
            ' draws the Kimono family. Neither tests the seam.
            Case Is = 22, 23
                Select Case udtStyleText.UStyle
                    Case Is = "Shrug"
                        Select Case iLength
                            Case Is = 1
                                SymbolName = "SetInShortR"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case Is = 2
                                SymbolName = "SetInElbowR"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case Is = 3
                                SymbolName = "SetInMedR"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case Is = 4
                                SymbolName = "SetInLongR"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        End Select
                    Case Else
                        Select Case iLength
                            Case Is = 1
                                ' KimonoStyle is not read in this branch; earlier in the method it
                                ' only decides the gusset overlay.
                                SymbolName = "KimonoShortR"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case Is = 2
                                SymbolName = "KimonoElbowR"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case Is = 3
                                SymbolName = "KimonoMedR"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case Is = 4
                                SymbolName = "KimonoLongR"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        End Select
                End Select
                ' Add shoulder placket
                If udtStyle.ShoulderPlacket = True Then
                    ' The shoulder placket overlay is reached only for styles 22 and 23, after the
                    ' body symbol, and it reads SleeveLenOption directly. The cases run from 4
                    ' down to 1, but as equality tests their order does not change which one
                    ' matches.
                    Select Case udtStyle.SleeveLenOption
                        Case Is = 4
                            SymbolName = "SpLongR"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        Case Is = 3
                            SymbolName = "SpMedR"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        Case Is = 2
                            SymbolName = "SpElbowR"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        Case Is = 1
                            SymbolName = "SpShortR"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    End Select
                End If
            ' Style 24 draws the Peasant family by length only.
            Case Is = 24 'Peasant Sleeve
                Select Case iLength
                    Case Is = 1
                        SymbolName = "PeasantShortR"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    Case Is = 2
                        SymbolName = "PeasantElbowR"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    Case Is = 3
                        SymbolName = "PeasantMedR"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    Case Is = 4
                        SymbolName = "PeasantLongR"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                End Select
            ' Style 29 places a set-in base and then a Flange overlay of the same length, two
            ' symbols per length; an out-of-range length places neither.
            Case Is = 29 'Sleeve compound dart
                Select Case iLength
                    Case Is = 1
                        SymbolName = "SetInShortR"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        SymbolName = "FlangeShortR"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    Case Is = 2
                        SymbolName = "SetInElbowR"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        SymbolName = "FlangeElbowR"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    Case Is = 3
                        SymbolName = "SetInMedR"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        SymbolName = "FlangeMedR"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    Case Is = 4
                        SymbolName = "SetInLongR"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        SymbolName = "FlangeLongR"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                End Select
            ' Style 30 draws the flared body for every length, and fit-and-flare overlays start
            ' only at length 3. FitGathers is added on top only when SleeveHemShape is 3. Example:
            ' length 4 with hem shape 3 places FlaredSleeveLongR, FitFlareLongR and
            ' FitGathersLongR, while length 2 places FlaredSleeveElbowR alone.
            Case Is = 30 'Flared sleeve
                Select Case iLength
                    Case Is = 1
                        SymbolName = "FlaredSleeveShortR"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    Case Is = 2
                        SymbolName = "FlaredSleeveElbowR"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    Case Is = 3
                        SymbolName = "FlaredSleeveMedR"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        'Fit & flare dimensions begin at "medium" sleeve length
                        SymbolName = "FitFlareMedR"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        ' Hem shape values other than 3 add nothing here. This branch is the only
                        ' place in the method that reads SleeveHemShape.
                        If udtStyle.SleeveHemShape = 3 Then
                            SymbolName = "FitGathersMedR"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        End If
                    Case Is = 4
                        SymbolName = "FlaredSleeveLongR"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        SymbolName = "FitFlareLongR"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        If udtStyle.SleeveHemShape = 3 Then
                            SymbolName = "FitGathersLongR"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        End If
                End Select
            ' Styles 32 and 33 ignore the length option and always draw SetInLongR, then a
            ' two-piece overlay from ArmholeType 1 or 2. Any other armhole value leaves just the
            ' base, and the two Cases are identical copies.
            Case Is = 32 'Two PC front sleeve
                SymbolName = "SetInLongR"
                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                Select Case udtStyle.ArmholeType
                    Case Is = 1
                        SymbolName = "ClassicTwoPcLongR"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    Case Is = 2
                        SymbolName = "CasualTwoPcLongR"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                End Select
            Case Is = 33 'Back Two PC front sleeve
                SymbolName = "SetInLongR"
                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                Select Case udtStyle.ArmholeType
                    Case Is = 1
                        SymbolName = "ClassicTwoPcLongR"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    Case Is = 2
                        SymbolName = "CasualTwoPcLongR"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                End Select
            ' Style 34 draws a flared gored family chosen by ArmholeType and length together: 1
            ' gives Classic names, and 2 and 3 give Casual names. There is no separate base
            ' symbol, so any other armhole value or an out-of-range length draws nothing.
            Case Is = 34
                Select Case udtStyle.ArmholeType
                    Case Is = 1 'Classic
                        Select Case iLength
                            Case Is = 1
                                SymbolName = "ClassicFlaredGoredShortR"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case Is = 2
                                SymbolName = "ClassicFlaredGoredElbowR"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case Is = 3
                                SymbolName = "ClassicFlaredGoredMedR"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case Is = 4
                                SymbolName = "ClassicFlaredGoredLongR"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        End Select
                    Case Is = 2, 3 'Casual & Knit
                        Select Case iLength
                            Case Is = 1
                                SymbolName = "CasualFlaredGoredShortR"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case Is = 2
                                SymbolName = "CasualFlaredGoredElbowR"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case Is = 3
                                SymbolName = "CasualFlaredGoredMedR"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case Is = 4
                                SymbolName = "CasualFlaredGoredLongR"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        End Select
                End Select
        End Select
    End Sub

End Module
