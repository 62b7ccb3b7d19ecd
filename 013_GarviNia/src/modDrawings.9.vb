' Picks the sleeve drawing symbols for the current garment from the style records udtStyle and
' udtStyleText, and places each one at dpP0 through PlaceDrawingSymbolBP. GetSleeveDrawing builds
' the picture in layers: an optional Kameez Tunic outline, an optional gusset, a treatment overlay
' chosen by the SleeveTreatment text, and then the main outline chosen by the numeric SleeveStyle.
' Most branches also switch on the length option 1 to 4. Each placement first sets the shared
' SymbolName variable and then calls the placer with that name and the same point dpP0. After
' these symbols, it calls GetSleeveLeftDrawing for most garment styles and always finishes with
' GetSleeveCuffDrawing.
Partial Module modDrawings
    ''' <summary>
    ''' Several independent Select blocks run one after another rather than as one exclusive choice,
    ''' so one garment can receive many symbols. For example, a Pointed treatment with SleeveStyle 2
    ''' at length 2 places PointedTrtElbowR from the treatment block and then SetInElbowR from the
    ''' set-in Case Else. In every length-driven branch, a length value outside 1 to 4 places
    ''' nothing, but the fixed-symbol branches and the final left-side and cuff calls still run.
    ''' Nothing is returned; the only effects are the placements and the values left in iLength and
    ''' SymbolName.
    ''' </summary>
    Friend Sub GetSleeveDrawing()

        ' Every length switch below reads iLength, which holds SleeveLenOption. Cases 1, 2, 3 and
        ' 4 map in every branch to the Short, Elbow, Med and Long symbol-name suffixes, so adding
        ' a new length needs a new case in each of those branches.
        iLength = udtStyle.SleeveLenOption

        ' Kameez Tunic gets a plain set-in outline here, chosen only by length, before any other
        ' layer is added. This block reads SleeveLenOption directly, which is the same value as
        ' iLength. The SleeveStyle block further down can still add its own outline, so a Kameez
        ' Tunic with SleeveStyle 2 and length 3 places SetInMedR twice.
        Select Case udtStyleText.UStyle
            Case "Kameez Tunic"
                Select Case udtStyle.SleeveLenOption
                    ' Short length maps to the short set-in symbol. Lengths 2 to 4 follow the same
                    ' pattern with the Elbow, Med and Long names.
                    Case 1
                        SymbolName = "SetInShortR"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                    Case 2
                        SymbolName = "SetInElbowR"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                    Case 3
                        SymbolName = "SetInMedR"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                    Case 4
                        SymbolName = "SetInLongR"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                End Select
        End Select

        ' The gusset is added whenever SleeveGusset is set or KimonoStyle equals 2, so either
        ' condition alone is enough. This is independent of SleeveStyle and length, so a gusset is
        ' drawn even when no outline branch below matches. VB Or evaluates both sides, so both
        ' fields are always read.
        If udtStyle.SleeveGusset Or udtStyle.KimonoStyle = 2 Then
            'set-in sleeve
            SymbolName = "SleeveGussetR"
            PlaceDrawingSymbolBP(SymbolName, dpP0)
        End If

        ' Overlays in this block depend only on the treatment text and iLength, never on
        ' SleeveStyle, so they are added on top of whichever outline the next block picks. Any
        ' treatment text not listed here, including Angel, Chevron or Low Puff, places nothing in
        ' this block; those are handled inside the SleeveStyle branches instead.
        Select Case udtStyleText.SleeveTreatment
            Case "Diamond Inset"
                ' Diamond Inset follows iLength directly. For example, iLength 2 gives
                ' DiamondInsetElbowR, and iLength 0 or 5 gives no symbol.
                Select Case iLength
                    Case 1
                        SymbolName = "DiamondInsetShortR"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                    Case 2
                        SymbolName = "DiamondInsetElbowR"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                    Case 3
                        SymbolName = "DiamondInsetMedR"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                    Case 4
                        SymbolName = "DiamondInsetLongR"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                End Select
            ' Inset Gathers uses the same length mapping as the other overlays, so a medium sleeve
            ' (iLength 3) gets InsetGathersMedR.
            Case "Inset Gathers"
                Select Case iLength
                    Case 1
                        SymbolName = "InsetGathersShortR"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                    Case 2
                        SymbolName = "InsetGathersElbowR"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                    Case 3
                        SymbolName = "InsetGathersMedR"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                    Case 4
                        SymbolName = "InsetGathersLongR"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                End Select
            ' This treatment and the Pointed, Rounded and Stepped ones below use names with Trt
            ' before the length suffix. A new length symbol must follow that spelling, because the
            ' string is passed to the placer unchanged.
            Case "Inset Pleats"
                Select Case iLength
                    Case 1
                        SymbolName = "InsetPleatsTrtShortR"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                    Case 2
                        SymbolName = "InsetPleatsTrtElbowR"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                    Case 3
                        SymbolName = "InsetPleatsTrtMedR"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                    Case 4
                        SymbolName = "InsetPleatsTrtLongR"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                End Select
            Case "Pointed"
                Select Case iLength
                    Case 1
                        SymbolName = "PointedTrtShortR"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                    Case 2
                        SymbolName = "PointedTrtElbowR"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                    Case 3
                        SymbolName = "PointedTrtMedR"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                    Case 4
                        SymbolName = "PointedTrtLongR"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                End Select
            Case "Rounded"
                Select Case iLength
                    Case 1
                        SymbolName = "RoundedTrtShortR"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                    Case 2
                        SymbolName = "RoundedTrtElbowR"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                    Case 3
                        SymbolName = "RoundedTrtMedR"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                    Case 4
                        SymbolName = "RoundedTrtLongR"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                End Select
            Case "Stepped"
                Select Case iLength
                    Case 1
                        SymbolName = "SteppedTrtShortR"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                    Case 2
                        SymbolName = "SteppedTrtElbowR"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                    Case 3
                        SymbolName = "SteppedTrtMedR"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                    Case 4
                        SymbolName = "SteppedTrtLongR"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                End Select
            ' Teardrop Inset is the last overlay. When the same sleeve reaches the set-in group
            ' below, its Case Else still draws the plain outline, so for example a long sleeve
            ' gets both TeardropInsetLongR and SetInLongR.
            Case "Teardrop Inset"
                Select Case iLength
                    Case 1
                        SymbolName = "TeardropInsetShortR"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                    Case 2
                        SymbolName = "TeardropInsetElbowR"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                    Case 3
                        SymbolName = "TeardropInsetMedR"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                    Case 4
                        SymbolName = "TeardropInsetLongR"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                End Select
        End Select

        ' The main outline is chosen by the numeric SleeveStyle. A number not listed in any case,
        ' such as 1 or 39, places no outline here, but the gusset, treatment, left-side and cuff
        ' steps still run.
        Select Case udtStyle.SleeveStyle
            Case 52 'Mondrian
                ' Mondrian is chosen only by length; the treatment text is not consulted here.
                Select Case iLength
                    Case 1
                        SymbolName = "MondrianShortR"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                    Case 2
                        SymbolName = "MondrianElbowR"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                    Case 3
                        SymbolName = "MondrianMedR"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                    Case 4
                        SymbolName = "MondrianLongR"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                End Select
            ' These style numbers share one path. SleeveStyle 3 first gets an extra cap symbol.
            ' Then the treatment text either picks a special outline or, for any other text, falls
            ' to the plain set-in or flared outline by length.
            Case 2, 3, 6, 9, 15, 16, 20, 21, 44, 47 'Set-In (Blouse and Dress), Kimono, Raglan, reglan Kimono, Drop Shoulder (Blouse and Dress), Shrug, Yoked, Puffed Top

                ' DartedCapR is placed in addition to, not instead of, the outline chosen just
                ' below. Only SleeveStyle 3 gets it.
                If udtStyle.SleeveStyle = 3 Then
                    'Drop Shoulder
                    SymbolName = "DartedCapR"
                    PlaceDrawingSymbolBP(SymbolName, dpP0)
                End If

                ' Only these six treatment texts replace the plain outline. Overlay treatments
                ' such as Diamond Inset or Stepped reach Case Else here, so those sleeves get both
                ' the overlay from above and the plain outline.
                Select Case udtStyleText.SleeveTreatment
                    ' Angel ignores iLength and always places a body symbol followed by a cuff
                    ' symbol.
                    Case "Angel"
                        SymbolName = "AngelSetInR"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)

                        SymbolName = "AngelCuffR"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)

                    ' Band with Flounce, Band with Ruffle, Chevron and Flared Slit always use the
                    ' long symbols. A short sleeve (iLength 1) with Chevron still gets
                    ' ChevronSleeveLongR.
                    Case "Band with Flounce"
                        SymbolName = "BandFlounceLongR"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                    Case "Band with Ruffle"
                        SymbolName = "BandRuffleLongR"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                    Case "Chevron"
                        SymbolName = "ChevronSleeveLongR"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                    ' Flared Slit stacks three long symbols in this fixed order, all at the same
                    ' point.
                    Case "Flared Slit"
                        SymbolName = "FlaredSleeveLongR"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                        SymbolName = "FitFlareLongR"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                        SymbolName = "FlaredSlitLongR"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                    ' Low Puff is the only special treatment in this group that follows iLength.
                    ' For example, iLength 3 gives LowPuffMedR.
                    Case "Low Puff"
                        Select Case iLength
                            Case 1
                                SymbolName = "LowPuffShortR"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                            Case 2
                                SymbolName = "LowPuffElbowR"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                            Case 3
                                SymbolName = "LowPuffMedR"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                            Case 4
                                SymbolName = "LowPuffLongR"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                        End Select
                    Case Else 'Normal outline

                        ' Detachable sleeves have symbols only for medium and long. iLength 3
                        ' gives SetInConvertibleMed, iLength 4 gives SetInConvertible, and lengths
                        ' 1 or 2 place no outline at all. Because the left-side call at the end is
                        ' skipped for detachable sleeves, no left-side symbols are added for them
                        ' either.
                        If udtStyle.SleeveDetachable Then
                            'Detachable Sleeve
                            Select Case iLength
                                Case 3
                                    SymbolName = "SetInConvertibleMed"
                                    PlaceDrawingSymbolBP(SymbolName, dpP0)
                                Case 4
                                    SymbolName = "SetInConvertible"
                                    PlaceDrawingSymbolBP(SymbolName, dpP0)
                            End Select
                        Else
                            ' SleeveSeam 6 swaps the set-in outline for the flared outline of the
                            ' same length, and any other seam value keeps set-in. For example,
                            ' iLength 2 with SleeveSeam 6 gives FlaredSleeveElbowR, while iLength
                            ' 2 with SleeveSeam 1 gives SetInElbowR.
                            Select Case iLength
                                Case 1
                                    Select Case udtStyle.SleeveSeam
                                        Case 6 'Narrow seam; flared
                                            SymbolName = "FlaredSleeveShortR"
                                            PlaceDrawingSymbolBP(SymbolName, dpP0)
                                        Case Else
                                            SymbolName = "SetInShortR"
                                            PlaceDrawingSymbolBP(SymbolName, dpP0)
                                    End Select
                                Case 2
                                    Select Case udtStyle.SleeveSeam
                                        Case 6 'Narrow seam; flared
                                            SymbolName = "FlaredSleeveElbowR"
                                            PlaceDrawingSymbolBP(SymbolName, dpP0)
                                        Case Else
                                            SymbolName = "SetInElbowR"
                                            PlaceDrawingSymbolBP(SymbolName, dpP0)
                                    End Select
                                Case 3
                                    Select Case udtStyle.SleeveSeam
                                        Case 6 'Narrow seam; flared
                                            SymbolName = "FlaredSleeveMedR"
                                            PlaceDrawingSymbolBP(SymbolName, dpP0)
                                        Case Else
                                            SymbolName = "SetInMedR"
                                            PlaceDrawingSymbolBP(SymbolName, dpP0)
                                    End Select
                                Case 4
                                    Select Case udtStyle.SleeveSeam
                                        Case 6 'Narrow seam; flared
                                            SymbolName = "FlaredSleeveLongR"
                                            PlaceDrawingSymbolBP(SymbolName, dpP0)
                                        Case Else
                                            SymbolName = "SetInLongR"
                                            PlaceDrawingSymbolBP(SymbolName, dpP0)
                                    End Select
                            End Select
                        End If
                End Select

            ' For puff sleeves, Angel places a body and a cuff symbol and Chevron places one
            ' symbol, both regardless of length. Every other treatment text, including the overlay
            ' treatments above, gets the puff outline by length.
            Case 8 'Puff
                Select Case udtStyleText.SleeveTreatment
                    Case "Angel"
                        SymbolName = "AngelPuffR"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                        SymbolName = "AngelPuffCuffR"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                    Case "Chevron"
                        SymbolName = "PuffChevronR"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                    Case Else
                        Select Case iLength
                            Case 1
                                SymbolName = "PuffShortR"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                            Case 2
                                SymbolName = "PuffElbowR"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                            Case 3
                                SymbolName = "PuffMedR"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                            Case 4
                                SymbolName = "PuffLongR"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                        End Select
                End Select
            ' Cowl follows the puff pattern, but only length 4 consults SleeveSeam. Seam 6 gives
            ' FlaredSleeveLongR instead of CowlLongR, while lengths 1 to 3 always use the cowl
            ' symbols whatever the seam.
            Case 10 'Cowl
                Select Case udtStyleText.SleeveTreatment
                    Case "Angel"
                        SymbolName = "AngelCowlR"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                        SymbolName = "AngelCowlCuffR"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                    Case "Chevron"
                        SymbolName = "CowlChevronR"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                    Case Else
                        Select Case iLength
                            Case 1
                                SymbolName = "CowlShortR"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                            Case 2
                                SymbolName = "CowlElbowR"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                            Case 3
                                SymbolName = "CowlMedR"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                            Case 4
                                Select Case udtStyle.SleeveSeam
                                    Case 6 'Narrow seam; flared
                                        SymbolName = "FlaredSleeveLongR"
                                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                                    Case Else
                                        SymbolName = "CowlLongR"
                                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                                End Select

                        End Select
                End Select
            ' SleeveStyles 51, 50 and 46 each place one fixed symbol and ignore iLength.
            Case 51
                SymbolName = "CapeletSleeveR"
                PlaceDrawingSymbolBP(SymbolName, dpP0)
            Case 50
                SymbolName = "CrescentSleeveR"
                PlaceDrawingSymbolBP(SymbolName, dpP0)
            Case 46
                SymbolName = "ShapedTwoPcR"
                PlaceDrawingSymbolBP(SymbolName, dpP0)
            ' For peasant sleeves, WaistFit 1 selects the CapeSlv family and any other WaistFit
            ' selects the CapeSt family. Within each family, HemlineSweep 2 picks flared and any
            ' other value picks straight. At length 4 both WaistFit branches place a CapeSlv long
            ' symbol, so WaistFit changes the drawing only for lengths 1 to 3.
            Case 45 'Peasant
                Select Case udtStyle.WaistFit
                    Case 1
                        Select Case udtStyle.HemlineSweep
                            Case 2
                                Select Case iLength
                                    Case 1
                                        SymbolName = "CapeSlvFlaredShort"
                                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                                    Case 2
                                        SymbolName = "CapeSlvFlaredElbow"
                                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                                    Case 3
                                        SymbolName = "CapeSlvFlaredMed"
                                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                                    Case 4
                                        SymbolName = "CapeSlvFlaredLong"
                                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                                End Select
                            Case Else
                                Select Case iLength
                                    Case 1
                                        SymbolName = "CapeSlvStraightShort"
                                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                                    Case 2
                                        SymbolName = "CapeSlvStraightElbow"
                                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                                    Case 3
                                        SymbolName = "CapeSlvStraightMed"
                                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                                    Case 4
                                        SymbolName = "CapeSlvStraightLong"
                                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                                End Select
                        End Select
                    ' Lengths 1 to 3 here use the CapeSt names. For example, WaistFit 2,
                    ' HemlineSweep 1 and iLength 1 give CapeStStraightShort.
                    Case Else
                        Select Case udtStyle.HemlineSweep
                            Case 2
                                Select Case iLength
                                    Case 1
                                        SymbolName = "CapeStFlaredShort"
                                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                                    Case 2
                                        SymbolName = "CapeStFlaredElbow"
                                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                                    Case 3
                                        SymbolName = "CapeStFlaredMed"
                                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                                    Case 4
                                        SymbolName = "CapeSlvFlaredLong"
                                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                                End Select
                            Case Else
                                Select Case iLength
                                    Case 1
                                        SymbolName = "CapeStStraightShort"
                                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                                    Case 2
                                        SymbolName = "CapeStStraightElbow"
                                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                                    Case 3
                                        SymbolName = "CapeStStraightMed"
                                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                                    Case 4
                                        SymbolName = "CapeSlvStraightLong"
                                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                                End Select
                        End Select
                End Select
            ' Strap places two symbols per length: the set-in outline and then a flange of the
            ' same length. An out-of-range length places neither.
            Case 29 'Strap
                Select Case iLength
                    Case 1
                        SymbolName = "SetInShortR"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                        SymbolName = "FlangeShortR"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                    Case 2
                        SymbolName = "SetInElbowR"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                        SymbolName = "FlangeElbowR"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                    Case 3
                        SymbolName = "SetInMedR"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                        SymbolName = "FlangeMedR"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                    Case 4
                        SymbolName = "SetInLongR"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                        SymbolName = "FlangeLongR"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                End Select
            ' Ruched is chosen only by length and ignores the seam and treatment.
            Case 41 'Ruched
                Select Case iLength
                    Case 1
                        SymbolName = "RuchedShortR"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                    Case 2
                        SymbolName = "RuchedElbowR"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                    Case 3
                        SymbolName = "RuchedMedR"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                    Case 4
                        SymbolName = "RuchedLongR"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                End Select
            Case 4 'Petal
                'no change currently in relation to length of sleeve
                SymbolName = "PetalR"
                PlaceDrawingSymbolBP(SymbolName, dpP0)
            ' SleeveStyle 5 here, and 26, 12, 28, 36, 13, 19 and 17 below, all follow the same
            ' pattern: exactly one symbol per length 1 to 4 and none otherwise, with no seam or
            ' treatment check.
            Case 5
                Select Case iLength
                    Case 1
                        SymbolName = "BellShortR"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                    Case 2
                        SymbolName = "BellElbowR"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                    Case 3
                        SymbolName = "BellMedR"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                    Case 4
                        SymbolName = "BellLongR"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                End Select
            Case 26
                Select Case iLength
                    Case 1
                        SymbolName = "BishopShortR"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                    Case 2
                        SymbolName = "BishopElbowR"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                    Case 3
                        SymbolName = "BishopMedR"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                    Case 4
                        SymbolName = "BishopLongR"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                End Select
            Case 31
                'currently no change based on sleeve length
                SymbolName = "ShortCapr"
                PlaceDrawingSymbolBP(SymbolName, dpP0)
            Case 7
                'currently no change based on sleeve length
                SymbolName = "Capr"
                PlaceDrawingSymbolBP(SymbolName, dpP0)
            Case 43
                'currently no change based on sleeve length
                SymbolName = "PuffedCapr"
                PlaceDrawingSymbolBP(SymbolName, dpP0)
            ' SleeveStyle 27 places two fixed symbols whatever the length.
            Case 27
                SymbolName = "CapR"
                PlaceDrawingSymbolBP(SymbolName, dpP0)
                SymbolName = "CutOnCapR"
                PlaceDrawingSymbolBP(SymbolName, dpP0)
            ' Pleated sleeves switch on ArmholeType. Value 1 picks the classic pleats and 2 or 3
            ' pick the casual pleats; any other ArmholeType places nothing for this style, not
            ' even an outline.
            Case 11
                'pleated
                Select Case udtStyle.ArmholeType
                    Case 1 'CLASSIC
                        Select Case iLength
                            Case 1
                                ' Each length first draws the outline, flared when SleeveSeam is 6
                                ' and set-in otherwise, and then the pleat overlay. So every
                                ' pleated sleeve in range gets exactly two symbols.
                                Select Case udtStyle.SleeveSeam
                                    Case 6 'Narrow seam; flared
                                        SymbolName = "FlaredSleeveShortR"
                                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                                    Case Else
                                        SymbolName = "SetInShortR"
                                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                                End Select
                                ' The pleat overlay is placed after the outline whichever seam was
                                ' chosen. For example, iLength 1 with seam 6 gives
                                ' FlaredSleeveShortR then ClassicPleatedShortR.
                                SymbolName = "ClassicPleatedShortR"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                            Case 2
                                Select Case udtStyle.SleeveSeam
                                    Case 6 'Narrow seam; flared
                                        SymbolName = "FlaredSleeveElbowR"
                                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                                    Case Else
                                        SymbolName = "SetInElbowR"
                                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                                End Select
                                SymbolName = "ClassicPleatedElbowR"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                            Case 3
                                Select Case udtStyle.SleeveSeam
                                    Case 6 'Narrow seam; flared
                                        SymbolName = "FlaredSleeveMedR"
                                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                                    Case Else
                                        SymbolName = "SetInMedR"
                                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                                End Select
                                SymbolName = "ClassicPleatedMedR"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                            Case 4
                                Select Case udtStyle.SleeveSeam
                                    Case 6 'Narrow seam; flared
                                        SymbolName = "FlaredSleeveLongR"
                                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                                    Case Else
                                        SymbolName = "SetInLongR"
                                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                                End Select
                                SymbolName = "ClassicPleatedLongR"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                        End Select
                    ' The casual branch mirrors the classic one; only the overlay family differs.
                    ' ArmholeType 3 is drawn the same as 2.
                    Case 2, 3 'CASUAL
                        Select Case iLength
                            Case 1
                                Select Case udtStyle.SleeveSeam
                                    Case 6 'Narrow seam; flared
                                        SymbolName = "FlaredSleeveShortR"
                                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                                    Case Else
                                        SymbolName = "SetInShortR"
                                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                                End Select
                                SymbolName = "CasualPleatedShortR"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                            Case 2
                                Select Case udtStyle.SleeveSeam
                                    Case 6 'Narrow seam; flared
                                        SymbolName = "FlaredSleeveElbowR"
                                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                                    Case Else
                                        SymbolName = "SetInElbowR"
                                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                                End Select
                                SymbolName = "CasualPleatedElbowR"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                            Case 3
                                Select Case udtStyle.SleeveSeam
                                    Case 6 'Narrow seam; flared
                                        SymbolName = "FlaredSleeveMedR"
                                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                                    Case Else
                                        SymbolName = "SetInMedR"
                                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                                End Select
                                SymbolName = "CasualPleatedMedR"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                            Case 4
                                Select Case udtStyle.SleeveSeam
                                    Case 6 'Narrow seam; flared
                                        SymbolName = "FlaredSleeveLongR"
                                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                                    Case Else
                                        SymbolName = "SetInLongR"
                                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                                End Select
                                SymbolName = "CasualPleatedLongR"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                        End Select
                End Select
            Case 12
                Select Case iLength
                    Case 1
                        SymbolName = "CircleShortR"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                    Case 2
                        SymbolName = "CircleElbowR"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                    Case 3
                        SymbolName = "CircleMedR"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                    Case 4
                        SymbolName = "CircleLongR"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                End Select
            Case 28
                Select Case iLength
                    Case 1
                        SymbolName = "HalfCircleShortR"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                    Case 2
                        SymbolName = "HalfCircleElbowR"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                    Case 3
                        SymbolName = "HalfCircleMedR"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                    Case 4
                        SymbolName = "HalfCircleLongR"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                End Select
            Case 36
                Select Case iLength
                    Case 1
                        SymbolName = "SlitShortR"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                    Case 2
                        SymbolName = "SlitElbowR"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                    Case 3
                        SymbolName = "SlitMedR"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                    Case 4
                        SymbolName = "SlitLongR"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                End Select
            Case 13
                Select Case iLength
                    Case 1
                        SymbolName = "OffsetSlvShortR"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                    Case 2
                        SymbolName = "OffsetSlvElbowR"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                    Case 3
                        SymbolName = "OffsetSlvMedR"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                    Case 4
                        SymbolName = "OffsetSlvLongR"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                End Select
            ' SleeveStyles 14, 35 and 18 each place one fixed symbol, so iLength has no effect on
            ' them.
            Case 14
                'no change currently in relation to length of sleeve
                SymbolName = "JulietR"
                PlaceDrawingSymbolBP(SymbolName, dpP0)
            Case 35 'Juliet; Pointed
                'no change currently in relation to length of sleeve
                SymbolName = "JulietPointedR"
                PlaceDrawingSymbolBP(SymbolName, dpP0)
            Case 18
                SymbolName = "LegOMuttonR"
                PlaceDrawingSymbolBP(SymbolName, dpP0)
            Case 19
                Select Case iLength
                    Case 1
                        SymbolName = "LanternShortR"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                    Case 2
                        SymbolName = "LanternElbowR"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                    Case 3
                        SymbolName = "LanternMedR"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                    Case 4
                        SymbolName = "LanternLongR"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                End Select
            Case 17
                Select Case iLength
                    Case 1
                        SymbolName = "OverarmSeamShortR"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                    Case 2
                        SymbolName = "OverarmSeamElbowR"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                    Case 3
                        SymbolName = "OverarmSeamMedR"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                    Case 4
                        SymbolName = "OverarmSeamLongR"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                End Select
            ' SleeveStyles 25 and 37 place one fixed symbol each, whatever the length.
            Case 25
                SymbolName = "RuffleR"
                PlaceDrawingSymbolBP(SymbolName, dpP0)
            Case 37
                SymbolName = "ShortFlangeR"
                PlaceDrawingSymbolBP(SymbolName, dpP0)
            ' For these raglan styles, a Shrug garment uses the set-in outlines and every other
            ' garment style uses the kimono outlines.
            Case 22, 23 'lapped, underlapped  raglan
                Select Case udtStyleText.UStyle
                    Case "Shrug"
                        ' A detachable shrug sleeve places SetInConvertible for every length, even
                        ' out-of-range ones. This differs from the detachable set-in and kimono
                        ' branches, which only cover lengths 3 and 4.
                        If udtStyle.SleeveDetachable Then
                            'Detachable Shrug Sleeve
                            SymbolName = "SetInConvertible"
                            PlaceDrawingSymbolBP(SymbolName, dpP0)
                        Else
                            Select Case iLength
                                Case 1
                                    SymbolName = "SetInShortR"
                                    PlaceDrawingSymbolBP(SymbolName, dpP0)
                                Case 2
                                    SymbolName = "SetInElbowR"
                                    PlaceDrawingSymbolBP(SymbolName, dpP0)
                                Case 3
                                    SymbolName = "SetInMedR"
                                    PlaceDrawingSymbolBP(SymbolName, dpP0)
                                Case 4
                                    SymbolName = "SetInLongR"
                                    PlaceDrawingSymbolBP(SymbolName, dpP0)
                            End Select
                        End If
                    Case Else 'kimono
                        ' Detachable kimono sleeves only have medium and long symbols, so lengths
                        ' 1 and 2 place no outline.
                        If udtStyle.SleeveDetachable Then
                            'Detachable Kimono Sleeve
                            Select Case iLength
                                Case 3
                                    SymbolName = "KimonoConvertibleMed"
                                    PlaceDrawingSymbolBP(SymbolName, dpP0)
                                Case 4
                                    SymbolName = "KimonoConvertible"
                                    PlaceDrawingSymbolBP(SymbolName, dpP0)
                            End Select
                        Else
                            Select Case iLength
                                Case 1
                                    SymbolName = "KimonoShortR"
                                    PlaceDrawingSymbolBP(SymbolName, dpP0)
                                Case 2
                                    SymbolName = "KimonoElbowR"
                                    PlaceDrawingSymbolBP(SymbolName, dpP0)
                                Case 3
                                    SymbolName = "KimonoMedR"
                                    PlaceDrawingSymbolBP(SymbolName, dpP0)
                                Case 4
                                    SymbolName = "KimonoLongR"
                                    PlaceDrawingSymbolBP(SymbolName, dpP0)
                            End Select
                        End If
                End Select

            ' Gathered sleeves use the Peasant symbols, whose names have no trailing R, chosen by
            ' length only.
            Case 24 'gathered
                Select Case iLength
                    Case 1
                        SymbolName = "PeasantShort"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                    Case 2
                        SymbolName = "PeasantElbow"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                    Case 3
                        SymbolName = "PeasantMed"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                    Case 4
                        SymbolName = "PeasantLong"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                End Select
            ' Lengths 1 and 2 get only the flared outline. Lengths 3 and 4 also add a
            ' fit-and-flare overlay, plus a gathers symbol when SleeveHemShape is 3. For example,
            ' iLength 4 with hem shape 3 places FlaredSleeveLongR, FitFlareLongR and
            ' FitGathersLongR, while shorter lengths ignore SleeveHemShape.
            Case 30
                Select Case iLength
                    Case 1
                        SymbolName = "FlaredSleeveShortR"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                    Case 2
                        SymbolName = "FlaredSleeveElbowR"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                    Case 3
                        SymbolName = "FlaredSleeveMedR"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)

                        SymbolName = "FitFlareMedR"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)

                        If udtStyle.SleeveHemShape = 3 Then
                            SymbolName = "FitGathersMedR"
                            PlaceDrawingSymbolBP(SymbolName, dpP0)
                        End If

                    Case 4
                        SymbolName = "FlaredSleeveLongR"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)

                        SymbolName = "FitFlareLongR"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)

                        If udtStyle.SleeveHemShape = 3 Then
                            SymbolName = "FitGathersLongR"
                            PlaceDrawingSymbolBP(SymbolName, dpP0)
                        End If

                End Select
            ' SleeveStyle 32 ignores iLength and always places the long set-in outline followed by
            ' the two-piece front, even for a short sleeve.
            Case 32 'Dress 2 Piece; Dolman Sweater; Garage Jacket; Hospital Gown; Two-piece, fully lined; Two-piece, sleeveless vest; Chef'sCoat

                SymbolName = "SetInLongR"             '21 Feb 2025 
                PlaceDrawingSymbolBP(SymbolName, dpP0)

                SymbolName = "TwoPcFrontLongR"
                PlaceDrawingSymbolBP(SymbolName, dpP0)
            ' Three-piece sleeves are always drawn long, with the overlay chosen by ArmholeType.
            ' Any ArmholeType other than 1, 2 or 3 places nothing, not even the outline.
            Case 33 'Classic and casual 3 piece
                Select Case udtStyle.ArmholeType
                    Case 1 'Classic
                        SymbolName = "SetInLongR"             '21 Feb 2025 
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                        SymbolName = "ClassicThreePcLongR"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                    Case 2, 3 'Casual
                        SymbolName = "SetInLongR"             '21 Feb 2025 
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                        SymbolName = "CasualThreePcLongR"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                End Select
            ' Flared gored sleeves switch on ArmholeType and then on length. For example,
            ' ArmholeType 3 with iLength 2 gives CasualFlaredGoredElbowR, and ArmholeType 4 gives
            ' nothing.
            Case 34 'Classic and casual flared gored
                Select Case udtStyle.ArmholeType
                    Case 1 'Classic
                        Select Case iLength
                            Case 1
                                SymbolName = "ClassicFlaredGoredShortR"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                            Case 2
                                SymbolName = "ClassicFlaredGoredElbowR"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                            Case 3
                                SymbolName = "ClassicFlaredGoredMedR"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                            Case 4
                                SymbolName = "ClassicFlaredGoredLongR"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                        End Select
                    Case 2, 3 'Casual
                        Select Case iLength
                            Case 1
                                SymbolName = "CasualFlaredGoredShortR"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                            Case 2
                                SymbolName = "CasualFlaredGoredElbowR"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                            Case 3
                                SymbolName = "CasualFlaredGoredMedR"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                            Case 4
                                SymbolName = "CasualFlaredGoredLongR"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                        End Select
                End Select

            ' For draped sleeves, an Off Shoulder garment gets its own draped symbol and every
            ' other garment style gets DrapedSleeveR; length is not consulted.
            Case 40
                Select Case udtStyleText.UStyle
                    Case "Off Shoulder"
                        SymbolName = "OffShoulderDrapedR"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                    Case Else
                        SymbolName = "DrapedSleeveR"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                End Select
            ' Styles 42 and 38 share the outline logic below; only 42 first adds a gathers symbol.
            ' Then the garment style picks the Knit family for Off Shoulder or the plain family
            ' otherwise, and SleeveSeam 6 picks the flared variant. For example, 42 on an Off
            ' Shoulder garment with seam 6 and length 3 places OffShoulderGathersR then
            ' OffShoulderFlaredKnitMedR.
            Case 42, 38 'Off shoulder and shoulder
                If udtStyle.SleeveStyle = 42 Then
                    Select Case udtStyleText.UStyle
                        Case "Off Shoulder"
                            SymbolName = "OffShoulderGathersR"
                            PlaceDrawingSymbolBP(SymbolName, dpP0)
                        Case Else
                            SymbolName = "FullOffShoulderR"
                            PlaceDrawingSymbolBP(SymbolName, dpP0)
                    End Select
                End If
                Select Case udtStyleText.UStyle
                    Case "Off Shoulder"
                        If udtStyle.SleeveSeam = 6 Then
                            Select Case iLength
                                Case 1
                                    SymbolName = "OffShoulderFlaredKnitShortR"
                                    PlaceDrawingSymbolBP(SymbolName, dpP0)
                                Case 2
                                    SymbolName = "OffShoulderFlaredKnitElbowR"
                                    PlaceDrawingSymbolBP(SymbolName, dpP0)
                                Case 3
                                    SymbolName = "OffShoulderFlaredKnitMedR"
                                    PlaceDrawingSymbolBP(SymbolName, dpP0)
                                Case 4
                                    SymbolName = "OffShoulderFlaredKnitLongR"
                                    PlaceDrawingSymbolBP(SymbolName, dpP0)
                            End Select
                        Else
                            Select Case iLength
                                Case 1
                                    SymbolName = "OffShoulderKnitShortR"
                                    PlaceDrawingSymbolBP(SymbolName, dpP0)
                                Case 2
                                    SymbolName = "OffShoulderKnitElbowR"
                                    PlaceDrawingSymbolBP(SymbolName, dpP0)
                                Case 3
                                    SymbolName = "OffShoulderKnitMedR"
                                    PlaceDrawingSymbolBP(SymbolName, dpP0)
                                Case 4
                                    SymbolName = "OffShoulderKnitLongR"
                                    PlaceDrawingSymbolBP(SymbolName, dpP0)
                            End Select
                        End If
                    Case Else

                        ' Other garment styles use the non-Knit off-shoulder outlines. For
                        ' example, seam 2 with iLength 4 gives OffShoulderLongR.
                        If udtStyle.SleeveSeam = 6 Then
                            Select Case iLength
                                Case 1
                                    SymbolName = "OffShoulderFlaredShortR"
                                    PlaceDrawingSymbolBP(SymbolName, dpP0)
                                Case 2
                                    SymbolName = "OffShoulderFlaredElbowR"
                                    PlaceDrawingSymbolBP(SymbolName, dpP0)
                                Case 3
                                    SymbolName = "OffShoulderFlaredMedR"
                                    PlaceDrawingSymbolBP(SymbolName, dpP0)
                                Case 4
                                    SymbolName = "OffShoulderFlaredLongR"
                                    PlaceDrawingSymbolBP(SymbolName, dpP0)
                            End Select
                        Else
                            Select Case iLength
                                Case 1
                                    SymbolName = "OffShoulderShortR"
                                    PlaceDrawingSymbolBP(SymbolName, dpP0)
                                Case 2
                                    SymbolName = "OffShoulderElbowR"
                                    PlaceDrawingSymbolBP(SymbolName, dpP0)
                                Case 3
                                    SymbolName = "OffShoulderMedR"
                                    PlaceDrawingSymbolBP(SymbolName, dpP0)
                                Case 4
                                    SymbolName = "OffShoulderLongR"
                                    PlaceDrawingSymbolBP(SymbolName, dpP0)
                            End Select
                        End If
                End Select

        End Select

        ' The left-side drawing is added only when the garment style is none of One Shoulder,
        ' Kaftan Asymmetrical or Peasant and the sleeve is not detachable. VB And evaluates all
        ' four tests. The Peasant test reads the garment text, not SleeveStyle 45, so a peasant
        ' sleeve on another garment style still gets its left side. The cuff call after this block
        ' runs in every case.
        If udtStyleText.UStyle <> "One Shoulder" And udtStyleText.UStyle <> "Kaftan Asymmetrical" And udtStyleText.UStyle <> "Peasant" And Not udtStyle.SleeveDetachable Then
            ' This call comes only after every placement above, so it runs once the outline,
            ' gusset and overlays for this sleeve have all been placed.
            GetSleeveLeftDrawing()

        End If

        'cuff
        GetSleeveCuffDrawing()

    End Sub

End Module
