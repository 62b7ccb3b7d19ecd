' Chooses and places the back-view drawing symbols for a dress or skirt lower section and for
' pants darts and hemlines. Each routine first calls GetDrawingLength to refresh the shared
' iLength, sLength, sPantLeg, sClosure and sBClosure values, and only then reads them. It then
' branches on the numeric codes in udtStyle and the display text in udtStyleText. It builds a
' symbol name by joining fixed prefixes, style text and the length suffix, and passes that name
' with dpP0 to PlaceBackDrawingSymbolBP. The shared SymbolName variable is overwritten before
' every placement, and symbols are placed in the order the branches reach them.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Partial Module modDrawingsBack

#Region " Dress/Skirt Back Drawing - Style Only "


    ''' <summary>
    ''' Places the skirt or dress back shapes chosen by udtStyle.ULength and then adds the pleat
    ''' symbols, which do not depend on ULength. It may write defaults back into the shared
    ''' udtStyle.LStyle and udtStyleText.LStyle, so those changes remain after it returns.
    ''' </summary>
    Friend Sub GetDressSkirtBackDrawing()

        ' Custom sLength
        GetDrawingLength(iLength, sLength, sPantLeg, sClosure, sBClosure)


        ' make sure the leg style is set
        If udtStyle.LStyle = 0 Then
            ' A zero leg style becomes 1. Under ULength 3 or 4, code 1 routes to
            ' GetSkirtSideShapeBackDrawing, so an unset style still gets a side shape.
            udtStyle.LStyle = 1
        End If
        ' --------------------------------------------------------' 
        '          Determine Bottom Side Shapes
        ' --------------------------------------------------------' 

        ' check for blank style
        If udtStyleText.LStyle = vbNullString Then
            ' In VB string comparison, Nothing equals an empty string, so both cases become
            ' "Classic". This text is later compared with "Straight Gored" in the box pleat step,
            ' and "Classic" never matches it.
            udtStyleText.LStyle = "Classic"
        End If

        ' Only ULength 3 and 4 place shape symbols. Any other value skips straight to the pleat
        ' section below.
        Select Case udtStyle.ULength

            ''' LOWER 
            Case 3

                Select Case udtStyle.LStyle
                    ' The lower branch sends codes 1, 18 and 23 to the skirt side shape. The shirt
                    ' leg branch below uses 1, 18 and 21 instead.
                    Case 1, 18, 23
                        GetSkirtSideShapeBackDrawing()
                    Case 4
                        ' Only WaistFit 1 (fitted names) and 2 ("Unfitted" names) place anything
                        ' here. Within each, FWaistStyle 3 picks the "Down" variant, 2 picks "Up",
                        ' and any other value picks the plain one. For example, WaistFit 2 with
                        ' FWaistStyle 2 gives "EmpireGatheredUnfittedUp" followed by sLength.
                        Select Case udtStyle.WaistFit
                            Case 1
                                Select Case udtStyle.FWaistStyle
                                    Case 3
                                        SymbolName = "EmpireGatheredDown" + sLength
                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                    Case 2
                                        SymbolName = "EmpireGatheredUp" + sLength
                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                    Case Else
                                        SymbolName = "EmpireGathered" + sLength
                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                End Select
                            Case 2
                                Select Case udtStyle.FWaistStyle
                                    Case 3
                                        SymbolName = "EmpireGatheredUnfittedDown" + sLength
                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                    Case 2
                                        SymbolName = "EmpireGatheredUnfittedUp" + sLength
                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                    Case Else
                                        SymbolName = "EmpireGatheredUnfitted" + sLength
                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                End Select
                        End Select

                    Case 5
                        ' This case uses GetSideShapeBackDrawing rather than the skirt variant,
                        ' and then adds princess seam symbols on top of it.
                        GetSideShapeBackDrawing()
                        ' Sweep 1 or 3 always places "PrincessShort" and adds the length-specific
                        ' princess seam only when iLength is 2 or 3. Sweep 2 places either the
                        ' sweep-text princess (iLength 2 or 3) or "PrincessShort" (any other
                        ' length). Other sweep codes leave just the side shape.
                        Select Case udtStyle.HemlineSweep
                            Case 1, 3
                                SymbolName = "PrincessShort"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                Select Case iLength
                                    Case 2, 3
                                        SymbolName = "Princess" + sLength
                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                End Select
                            Case 2
                                Select Case iLength
                                    Case 2, 3
                                        SymbolName = udtStyleText.HemlineSweep + "Princess" + sLength
                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                    Case Else
                                        SymbolName = "PrincessShort"
                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                End Select
                        End Select
                    Case 6
                        ' The lower-side symbol, whose name comes from the WaistFit text, and the
                        ' short straight hem are placed before any LYoke choice. Each LYoke value
                        ' from 2 to 7 places the lower-side symbol again before its own skirt
                        ' symbol. LYoke values outside 1 to 7 add nothing more.
                        SymbolName = udtStyleText.WaistFit + "LowerSide"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        SymbolName = "StraightHemShort"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        Select Case udtStyle.LYoke
                            Case 1
                                GetSkirtSideShapeBackDrawing()
                            Case 2
                                SymbolName = udtStyleText.WaistFit + "LowerSide"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                SymbolName = "DropGathered" + sLength
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case 3
                                SymbolName = udtStyleText.WaistFit + "LowerSide"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                ' The name is the HemlineSweep display text plus the length, so
                                ' that text must match a symbol name exactly.
                                SymbolName = udtStyleText.HemlineSweep + sLength
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                Select Case udtStyle.HemlineSweep
                                    Case 1, 3
                                        SymbolName = "Princess" + sLength
                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                        ' Only two gores adds the panel seam symbol. Other gore
                                        ' counts keep just the princess seam.
                                        Select Case udtStyle.NumGores
                                            Case 2
                                                SymbolName = "PrincessPanel" + sLength
                                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                        End Select
                                    Case 2
                                        SymbolName = "DropFlaredPrincess" + sLength
                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                End Select
                            Case 4
                                SymbolName = udtStyleText.WaistFit + "LowerSide"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                SymbolName = "DropPleated" + sLength
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case 5
                                SymbolName = udtStyleText.WaistFit + "LowerSide"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                SymbolName = "Handkerchief" + sLength
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                SymbolName = "SkirtExt" + sLength
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case 6
                                SymbolName = udtStyleText.WaistFit + "LowerSide"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                SymbolName = "SideDrapeBack" + sLength
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case 7
                                SymbolName = udtStyleText.WaistFit + "LowerSide"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                SymbolName = "CircleSkirt" + sLength
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        End Select
                    Case 3
                        ' The circle skirt here places the same pair of symbols as LYoke 7 under
                        ' code 6.
                        SymbolName = udtStyleText.WaistFit + "LowerSide"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        SymbolName = "CircleSkirt" + sLength
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    Case 7
                        ' The knife-pleat symbol is chosen by WaistFit. Values other than 1 or 2
                        ' place nothing for this style.
                        Select Case udtStyle.WaistFit
                            Case 1
                                SymbolName = "EmpireKnifePleats" + sLength
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case 2
                                SymbolName = "EmpireUnfittedKnifePleats" + sLength
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        End Select
                    Case 11
                        SymbolName = udtStyleText.WaistFit + "LowerSide"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        SymbolName = "Handkerchief" + sLength
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        ' The back empire seam and the skirt extension are added only when
                        ' UClosure is 0 or 5. The shirt leg branch below tests BClosure instead.
                        If udtStyle.UClosure = 0 Or udtStyle.UClosure = 5 Then
                            SymbolName = "BackEmpire"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            SymbolName = "SkirtExt" + sLength
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        End If
                    Case 16
                        SymbolName = udtStyleText.WaistFit + "LowerSide"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        ' The tier count in the name is NumTiers plus two: 1 gives "ThreeTier", 2
                        ' "FourTier", 3 "FiveTier". For NumTiers 2 the name is "FourTier" followed
                        ' by the SkirtFlounce text and sLength. Other values leave only the
                        ' lower-side symbol.
                        Select Case udtStyle.NumTiers
                            Case 1
                                SymbolName = "ThreeTier" + udtStyleText.SkirtFlounce + sLength
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case 2
                                SymbolName = "FourTier" + udtStyleText.SkirtFlounce + sLength
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case 3
                                SymbolName = "FiveTier" + udtStyleText.SkirtFlounce + sLength
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        End Select
                    Case 20
                        ' WaistFit 1 and 2 choose between the fitted and unfitted scarf hem. Other
                        ' values place nothing.
                        Select Case udtStyle.WaistFit
                            Case 1
                                SymbolName = "ScarfHemBack" + sLength
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case 2
                                SymbolName = "ScarfHemUnfittedBack" + sLength
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        End Select
                    Case 17
                        SymbolName = udtStyleText.WaistFit + "LowerSide"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        SymbolName = "SideDrapeBack" + sLength
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    Case 15
                        ' The eight-panel seam is placed for every WaistFit. WaistFit 1 adds only
                        ' the panel symbol, while WaistFit 2 places the lower side before the
                        ' panel.
                        SymbolName = "EmpireEightPanel"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        Select Case udtStyle.WaistFit
                            Case 1
                                SymbolName = udtStyleText.WaistFit + "Panel" + sLength
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case 2
                                SymbolName = udtStyleText.WaistFit + "LowerSide"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                SymbolName = udtStyleText.WaistFit + "Panel" + sLength
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        End Select
                End Select

                ''' SHIRT LEG
            Case 4

                ' FDarts code 11 suppresses the lower-side symbol for every shirt leg style.
                ' Otherwise it is placed before any style-specific symbol.
                If udtStyle.FDarts <> 11 Then
                    SymbolName = udtStyleText.WaistFit + "LowerSide"
                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                End If

                Select Case udtStyle.LStyle
                    Case 1, 18, 21
                        GetSkirtSideShapeBackDrawing()
                    Case 4

                        ' The same Down/Up/plain choice as the lower empire-gathered case applies
                        ' here, but with "DropGathered" names and no WaistFit split.
                        Select Case udtStyle.FWaistStyle
                            Case 3
                                SymbolName = "DropGatheredDown" + sLength
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case 2
                                SymbolName = "DropGatheredUp" + sLength
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case Else
                                SymbolName = "DropGathered" + sLength
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        End Select
                    Case 5
                        ' Unlike the lower branch's code 5, this uses the skirt side shape before
                        ' adding drop princess seams.
                        GetSkirtSideShapeBackDrawing()

                        Select Case udtStyle.HemlineSweep
                            Case 1, 3
                                ' For sweep 1 or 3, seams appear only when iLength is 2 or 3.
                                ' FWaistStyle 3 places just the pointed-down symbol, with no
                                ' length suffix. FWaistStyle 2 places pointed-up plus the length
                                ' princess. Any other value places the length princess alone.
                                Select Case iLength
                                    Case 2, 3
                                        Select Case udtStyle.FWaistStyle
                                            Case 3
                                                SymbolName = "DropPrincessPointedDown"
                                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                            Case 2
                                                SymbolName = "DropPrincessPointedUp"
                                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                                SymbolName = "Princess" + sLength
                                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                            Case Else
                                                SymbolName = "Princess" + sLength
                                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                        End Select
                                End Select
                                ' The panel seam needs both two gores and iLength 2 or 3. With any
                                ' other length, the gore count has no effect.
                                Select Case udtStyle.NumGores
                                    Case 2
                                        Select Case iLength
                                            Case 2, 3
                                                SymbolName = "PrincessPanel" + sLength
                                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                        End Select
                                End Select
                            Case 2
                                ' Unlike sweep 1 or 3, the flared princess is placed for every
                                ' iLength. Only the plain variant carries the length suffix; the
                                ' pointed ones do not.
                                Select Case udtStyle.FWaistStyle
                                    Case 3
                                        SymbolName = "DropFlaredPrincessPointedDown"
                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                    Case 2
                                        SymbolName = "DropFlaredPrincessPointedUp"
                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                    Case Else
                                        SymbolName = "DropFlaredPrincess" + sLength
                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                End Select
                                Select Case udtStyle.NumGores
                                    Case 2
                                        Select Case iLength
                                            Case 2, 3
                                                SymbolName = "DropFlaredPrinPanel" + sLength
                                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                        End Select
                                End Select
                        End Select
                    Case 7
                        SymbolName = "DropPleated" + sLength
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    Case 3
                        SymbolName = "CircleSkirt" + sLength
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    Case 11
                        SymbolName = "Handkerchief" + sLength
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        ' The skirt extension under the handkerchief hem depends on BClosure being
                        ' 0, not on UClosure as in the lower branch.
                        If udtStyle.BClosure = 0 Then
                            SymbolName = "SkirtExt" + sLength
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        End If
                    Case 17
                        SymbolName = "SideDrapeBack" + sLength
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    ' These codes add nothing beyond the lower-side symbol placed above. With no
                    ' Case Else, unlisted codes behave the same way.
                    Case 2
                    Case 6
                    Case 8
                    Case 9
                    Case 10
                    Case 19
                    Case 20
                End Select

        End Select
        ' --------------------------------------------------------' 
        '          Determine Pleats
        ' --------------------------------------------------------' 

        ' determine the BOX PLEAT
        If udtStyle.SsBoxPleat = True Then
            ' The box pleat runs after the shapes for any ULength. The extra princess and panel
            ' pleats depend on the LStyle text rather than its code, so they need the exact text
            ' "Straight Gored".
            SymbolName = "SidePleat" + sLength
            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
            Select Case udtStyleText.LStyle
                Case "Straight Gored"
                    SymbolName = "SidePleatPrincess" + sLength
                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    ' As with the seams, a second panel pleat is added only for two gores.
                    Select Case udtStyle.NumGores
                        Case 2
                            SymbolName = "SidePleatPanel" + sLength
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    End Select
            End Select
        End If

        ' The kick pleat is checked separately from the box pleat, so both can be placed in one
        ' drawing.
        If udtStyle.BKickPleat = True Then
            SymbolName = "KickPleat" + sLength
            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
        End If

    End Sub
#End Region

#Region " Pants Back Drawing - Style Only "

    ''' <summary>
    ''' LDarts code 3 draws box pleats in place of darts. Otherwise back darts are drawn only when
    ''' the dart count is above zero, so zero or negative counts place nothing.
    ''' </summary>
    Friend Sub GetPantBackDarts()

        ' Custom sLength
        GetDrawingLength(iLength, sLength, sPantLeg, sClosure, sBClosure)

        Select Case udtStyle.LDarts
            Case 3
                SymbolName = "BoxPleats"
                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
            Case Else
                If udtStyle.NumBWaistDarts > 0 Then
                    ' The two Boolean arguments are passed as False and True for the pants back.
                    GetBackTorsoDartsDrawing(False, True)
                End If
        End Select

    End Sub

    ''' <summary>
    ''' Chooses one back hem symbol for pants. Culottes are tested first. The remaining choices
    ''' depend on the LStyle text and then on the PantsHemline code, with PantLenOption deciding
    ''' whether the sPantLeg prefix is used.
    ''' </summary>
    Friend Sub GetPantsBackHemlineDrawing()

        ' Custom sLength
        GetDrawingLength(iLength, sLength, sPantLeg, sClosure, sBClosure)

        If udtStyleText.LStyle = "Culottes" Then
            ' Culottes always use hemline text plus length, whatever the hemline code or length
            ' option.
            SymbolName = "Culottes" + udtStyleText.PantsHemline + sLength
            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
        Else

            Select Case udtStyleText.LStyle
                Case "Dojo Pants", "Sweat Pants"
                    ' Hemline 14 uses the band symbol. Codes 2 and 10 prefix the hemline text with
                    ' "SweatPants". Every other code, including 0, falls back to the plain
                    ' straight hem.
                    Select Case udtStyle.PantsHemline
                        Case 14
                            SymbolName = "SweatPantsBand" + sLength
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        Case 2, 10
                            SymbolName = "SweatPants" + udtStyleText.PantsHemline + sLength
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        Case Else
                            SymbolName = "StraightHem" + sLength
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    End Select
                Case "Convertible"
                    Select Case udtStyle.PantsHemline
                        Case 0
                            ' There exist two preliminary 'Back Hem' symbols
                            ' these symbols should be used only if the style text is 'ConvertiblePantLeft'
                            ' and the 'ConvertiblePantRight' style text will use the normal hem graphics
                            ' there are two hem symbols listed for each length
                            ' the one that ends in 'L' is the zipper on the right side between the waist 
                            ' bands
                            ' if the style text is 'ConvertibleZipperLeft' then the preliminary symbol
                            ' to use will end in 'ConvertiblePantRight' and 'ConvertiblePantLeft' will use
                            ' the normal Hem graphics
                            ' see the left panel expandable panel apply routine and the portrait front drawing
                            ' button click routine for examples on how to set the style text for the 'convertible'
                            ' set up
                            SymbolName = sPantLeg + "ConvertibleBackHem"
                            ' The code-0 name has no length suffix, so one symbol serves every
                            ' length for a given sPantLeg.
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                        Case Else
                            ' for Pant Leg Text
                            SymbolName = sPantLeg + udtStyleText.PantsHemline + sLength + "L"
                            ' A constant "L" is appended after the length for every non-zero
                            ' convertible hemline, whatever sPantLeg holds.
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                    End Select
                Case Else


                    ' there is a hem selection
                    Select Case udtStyle.PantsHemline
                        'VELROVEX8-2848
                        Case 0
                            ' Length options 1 to 3 put the length first ("Hem" after sLength).
                            ' Other options put sPantLeg first and the length last. For example,
                            ' option 2 gives sLength then "Hem", while option 5 gives sPantLeg,
                            ' "Hem", sLength.
                            Select Case udtStyle.PantLenOption
                                Case 1, 2, 3

                                    SymbolName = sLength + "Hem"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)


                                Case Else
                                    ' for long leg dimensions
                                    SymbolName = sPantLeg + "Hem" + sLength
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            End Select
                        ' Code 1 always carries the sPantLeg prefix, whatever PantLenOption holds.
                        Case 1
                            ' For the Full Elastic bottom in Pants, internal Peter Pan (otherwise peter pan1L) needs to be used in Ares format (code instead of pant text).
                            ' changed such that the code is '1' for Pants with internal bottom as well as Jumpsuits for the same style.
                            SymbolName = sPantLeg + udtStyleText.PantsHemline + sLength
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                        Case 5
                            'When you set the hem selection as Medium Cuff with French pocket on, the length prints wrong. Therefore, when cuff is used, we have pLen option sometimes.

                            Select Case udtStyle.PantLenOption
                                ' For the cuff code 5, options 1 to 4 drop the sPantLeg prefix.
                                ' The general branch below drops it only for 1 to 3, so option 4
                                ' gives a different name here.
                                Case 1, 2, 3, 4

                                    SymbolName = udtStyleText.PantsHemline + sLength
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)


                                Case Else
                                    ' For the manual cuff bottom in pants, internal cuff needs to be used in Ares format

                                    SymbolName = sPantLeg + udtStyleText.PantsHemline + sLength
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                            End Select
                            ' VELROVEX8-2848-new
                        Case 14
                            ' Band hems use the same name as in the sweat pants branch, so a band
                            ' looks the same for either style text.
                            SymbolName = "SweatPantsBand" + sLength
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                        Case Else
                            ' there is no legAppendage
                            Select Case udtStyle.PantLenOption
                                ' For remaining codes, options 1 to 3 give the hemline text plus
                                ' length. Any other option, including 4 and 0, adds the sPantLeg
                                ' prefix.
                                Case 1, 2, 3
                                    SymbolName = udtStyleText.PantsHemline + sLength
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)


                                Case Else
                                    SymbolName = sPantLeg + udtStyleText.PantsHemline + sLength
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                            End Select

                    End Select
            End Select

        End If
    End Sub
#End Region
End Module
