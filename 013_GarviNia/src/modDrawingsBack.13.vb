' Draws the back view of a waist-length dress skirt by building symbol names from the current
' style settings and placing each one at dpP0 with PlaceBackDrawingSymbolBP. It reads shared
' state: the numeric options in udtStyle, the text options in udtStyleText, and the iLength and
' sLength values. Each name is written into the shared SymbolName just before it is placed. The
' steps run in a fixed order: length lookup, then either the train or the per-style skirt body,
' then gored princess seams, side box pleats, the kick pleat and finally the hem shape. A train
' replaces the style body and disables the gored and hem steps, but the pleat steps still run.
Imports GarviNia.modStructures
Imports GarviNia.modFunctionCalls

Partial Module modDrawingsBack

    ''' <summary>
    ''' Every name that ends in sLength, and every iLength case, uses the values these variables
    ''' hold after GetDrawingLength, so that call must stay first.
    ''' </summary>
    Friend Sub GetDressWaistLengthSkirtBackDrawing()

        GetDrawingLength(iLength, sLength, sPantLeg, sClosure, sBClosure)

        ' Any TrainStyle above zero draws the train instead of the whole per-style block below. An
        ' LStyle that matches no case here places nothing in this block.
        If udtStyle.TrainStyle > 0 Then
            GetSkirtTrainBackDrawing()
        Else
        Select Case udtStyleText.LStyle
            Case "Draped"
                ' Waist fit text is joined to a fixed suffix. For example, a WaistFit text of
                ' "Fitted" gives "FittedLowerSide", the same name the Slinky case hard-codes.
                SymbolName = udtStyleText.WaistFit & "LowerSide"
                PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                SymbolName = "SideDrapeBack" & sLength
                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
            Case "Eight Panel"
                SymbolName = udtStyleText.WaistFit & "Panel" & sLength
                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
            Case "A-Line"
                ' A-Line draws the shared side shape and then adds a right and a left waist dart.
                ' The styles in the next case draw only the side shape here; Gored also gets its
                ' princess seams further down.
                GetSkirtSideShapeBackDrawing()
                SymbolName = "WaistDart1R"
                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                SymbolName = "WaistDart1L"
                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
            Case "Classic", "Wrap", "Trouser Pleats", "Gathered", "Gored", "Asymmetrical", "Pleated"
                GetSkirtSideShapeBackDrawing()
            Case "Box Pleats"
                SymbolName = "BoxPleats" & sLength
                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
            Case "Circle"
                SymbolName = udtStyleText.WaistFit & "LowerSide"
                PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                SymbolName = "CircleSkirt" & sLength
                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
            ' Yoked always places the lower side and a short straight hem, then adds a lower skirt
            ' chosen by the numeric LYoke value from 1 to 7. Any other value adds nothing more.
            Case "Yoked"
                SymbolName = udtStyleText.WaistFit & "LowerSide"
                PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                SymbolName = "StraightHemShort"
                PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                Select Case udtStyle.LYoke
                    Case 1
                        GetSkirtSideShapeBackDrawing()
                    Case 2
                        SymbolName = udtStyleText.WaistFit & "LowerSide"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        SymbolName = "DropGathered" & sLength
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    Case 3
                        SymbolName = udtStyleText.WaistFit & "LowerSide"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        ' The text form of HemlineSweep names the sweep symbol, while the numeric
                        ' form picks the seams. Sweeps 1 and 3 use plain princess seams, with a
                        ' panel seam only when NumGores is 2. Sweep 2 uses the drop flared
                        ' princess seam.
                        SymbolName = udtStyleText.HemlineSweep & sLength
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        Select Case udtStyle.HemlineSweep
                            Case 1, 3
                                SymbolName = "Princess" & sLength
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                Select Case udtStyle.NumGores
                                    Case 2
                                        SymbolName = "PrincessPanel" & sLength
                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                End Select
                            Case 2
                                SymbolName = "DropFlaredPrincess" & sLength
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        End Select
                    Case 4
                        SymbolName = udtStyleText.WaistFit & "LowerSide"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        SymbolName = "DropPleated" & sLength
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    Case 5
                        SymbolName = udtStyleText.WaistFit & "LowerSide"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        SymbolName = "Handkerchief" & sLength
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        SymbolName = "SkirtExt" & sLength
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    Case 6
                        SymbolName = udtStyleText.WaistFit & "LowerSide"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        SymbolName = "SideDrapeFront" & sLength
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    Case 7
                        SymbolName = udtStyleText.WaistFit & "LowerSide"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        SymbolName = "CircleSkirt" & sLength
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                End Select
            Case "Knife Pleats"
                SymbolName = udtStyleText.WaistFit & "LowerSide"
                PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                SymbolName = "KnifePleats" & sLength
                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
            Case "Slinky"
                SymbolName = "FittedLowerSide"
                PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                SymbolName = "Slinky" & sLength
                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
            Case "Inset Hem"
                SymbolName = udtStyleText.WaistFit & "LowerSide"
                PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                SymbolName = udtStyleText.HemlineSweep & sLength
                PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                ' The sweep symbol is always drawn for Inset Hem. InsetPleats 1 adds inset pleats;
                ' 2 adds side pleats plus both princess seam symbols; any other value adds
                ' neither.
                Select Case udtStyle.InsetPleats
                    Case 1
                        SymbolName = "InsetPleats" & sLength
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    Case 2
                        SymbolName = "SidePleats" & sLength
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                        SymbolName = "PrincessShort"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                        SymbolName = "Princess" & sLength
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                End Select
            Case "Handkerchief"
                SymbolName = udtStyleText.WaistFit & "LowerSide"
                PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                SymbolName = "Handkerchief" & sLength
                PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                ' The skirt extension is left out only when LClosure is 4.
                If udtStyle.LClosure <> 4 Then
                    SymbolName = "SkirtExt" & sLength
                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                End If

            Case "Tiered"
                SymbolName = udtStyleText.WaistFit & "LowerSide"
                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                ' NumTiers counts two fewer than the drawn tiers: 1 gives three tiers, 2 gives
                ' four and 3 gives five. Any other value draws only the lower side.
                Select Case udtStyle.NumTiers
                    Case 1
                        SymbolName = "ThreeTiered" & sLength
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    Case 2
                        SymbolName = "FourTiered" & sLength
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    Case 3
                        SymbolName = "FiveTiered" & sLength
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                End Select
            Case "Chevron"
                ' Chevron places no separate lower-side symbol. The tier count and the waist fit
                ' text are both part of one name; for example, NumTiers 2 gives "Chevron4"
                ' followed by the fit text and sLength.
                Select Case udtStyle.NumTiers
                    Case 1
                        SymbolName = "Chevron3" & udtStyleText.WaistFit & sLength
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    Case 2
                        SymbolName = "Chevron4" & udtStyleText.WaistFit & sLength
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    Case 3
                        SymbolName = "Chevron5" & udtStyleText.WaistFit & sLength
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                End Select
                ' A back zip is drawn only for BClosure 1, as a short zip plus a chevron-specific
                ' zip that runs to the skirt length.
                Select Case udtStyle.BClosure
                    Case 1
                        SymbolName = "ZipShort"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        SymbolName = "DressChevronBackZip" & sLength
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                End Select
            Case "Flounced"
                ' Flounced always uses the fitted lower side, whatever the waist fit. The tiers
                ' map as in Tiered, with the flounce text placed between the tier word and
                ' sLength.
                SymbolName = "FittedLowerSide"
                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                Select Case udtStyle.NumTiers
                    Case 1
                        SymbolName = "ThreeTier" & udtStyleText.SkirtFlounce & sLength
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    Case 2
                        SymbolName = "FourTier" & udtStyleText.SkirtFlounce & sLength
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    Case 3
                        SymbolName = "FiveTier" & udtStyleText.SkirtFlounce & sLength
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                End Select
            Case "Scarf Hem"
                ' This uses the numeric WaistFit, not its text. 1 picks the fitted scarf hem and 2
                ' the unfitted one; any other value draws nothing for this style.
                Select Case udtStyle.WaistFit
                    Case 1
                        SymbolName = "ScarfHemBack" & sLength
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    Case 2
                        SymbolName = "ScarfHemUnfittedBack" & sLength
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                End Select
        End Select
        End If
        ' Gored princess seams are drawn here, outside the style block, and only when there is no
        ' train. The style block has already drawn the side shape for Gored.
        Select Case udtStyleText.LStyle
            Case "Gored"
                If udtStyle.TrainStyle = 0 Then
                    Select Case udtStyle.HemlineSweep
                        Case 1, 3
                            SymbolName = "PrincessShort"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                            SymbolName = "Princess" & sLength
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Select Case udtStyle.NumGores
                                Case 2
                                    SymbolName = "PrincessPanelShort"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                    SymbolName = "PrincessPanel" & sLength
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                            End Select

                        Case 2
                            ' With sweep 2, the shortest length (iLength 1) draws only the short
                            ' princess seam. Longer lengths draw the sweep-prefixed princess seam
                            ' in its place, so the two are never drawn together on this path.
                            Select Case iLength
                                Case 1
                                    SymbolName = "PrincessShort"
                                Case Else
                                    SymbolName = udtStyleText.HemlineSweep & "Princess" & sLength
                            End Select
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Select Case udtStyle.NumGores
                                Case 2
                                    SymbolName = udtStyleText.HemlineSweep & "PrincessPanel" & sLength
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            End Select

                    End Select
                End If
        End Select
        ' Side box pleats do not depend on the train, so they are drawn over a train as well.
        ' "Straight Gored" has no case in the style block above, so for that style these pleat
        ' symbols are the only skirt-body symbols drawn in this method.
        If udtStyle.SsBoxPleat = True Then
            SymbolName = "SidePleat" & sLength
            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
            Select Case udtStyleText.LStyle
                Case "Straight Gored"
                    SymbolName = "SidePleatPrincess" & sLength
                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    Select Case udtStyle.NumGores
                        Case 2
                            SymbolName = "SidePleatPanel" & sLength
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                    End Select
            End Select
        End If

        If udtStyle.BKickPleat = True Then
            ' iLength 2 and 3 both build "KickPleat" plus sLength, so sLength alone tells those
            ' lengths apart. 1 uses the fixed short symbol, and any other iLength draws no kick
            ' pleat even when the flag is set.
            Select Case iLength
                Case 3
                    SymbolName = "KickPleat" & sLength
                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                Case 2
                    SymbolName = "KickPleat" & sLength
                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                Case 1
                    SymbolName = "KickPleatShort"
                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
            End Select
        End If

        Select Case udtStyleText.LStyle
            Case "Classic", "Trouser Pleats", "A-Line", "Yoked", "Wrap", "Inset Hem", "Scarf Hem", "Flounced"


        End Select
        ' The hem shape is drawn last and never when there is a train. For the first group of
        ' styles it is skipped when the hemline treatment text is "Godets".
        Select Case udtStyleText.LStyle
            Case "A-Line", "Classic", "Gored", "Wrap", "Inset Hem", "Asymmetrical"
                If udtStyleText.HemlineTreatment <> "Godets" And udtStyle.TrainStyle = 0 Then
                    GetHemShapeBackDrawing()
                End If

            Case "Trouser Pleats", "Pleated"
                ' Trouser Pleats and Pleated skip the hem shape for sweep 2.
                If udtStyle.HemlineSweep <> 2 And udtStyle.TrainStyle = 0 Then
                    GetHemShapeBackDrawing()
                End If
            Case "Yoked"
                ' Yoked draws a hem shape only for yoke types 1 and 3. This check uses the numeric
                ' HemlineTreatment value, where the styles above compare the text form.
                Select Case udtStyle.LYoke
                    Case 1, 3
                        If udtStyle.HemlineTreatment <> 6 And udtStyle.TrainStyle = 0 Then
                            GetHemShapeBackDrawing()
                        End If

                End Select

        End Select

    End Sub

End Module
