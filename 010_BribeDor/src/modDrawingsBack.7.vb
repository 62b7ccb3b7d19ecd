' Chooses which back-view symbols to draw for a garment from the current style settings, and
' passes each chosen symbol name to PlaceBackDrawingSymbolBP, always with the same anchor dpP0.
' GetDrawingLength is the shared helper: every other Friend routine here calls it first, so that
' iLength, sLength and sPantLeg match the current finished length, length option and leg style
' before they are read. Most routines are nested Select Case trees over udtStyle fields, with one
' branch per length band. Several place more than one symbol in a row so that the pieces layer
' into one drawing. Style values outside the listed cases usually place nothing, while an
' unmatched length band falls through to the short variant.
Option Explicit On

Partial Module modDrawingsBack

#Region "Variable Declarations"
#End Region

#Region "Back Drawing Functions"
    ''' <summary>
    ''' Places the back hem outline, plus any hem-dependent extensions, for the chosen HemShape.
    ''' Shape 5 gives a rounded side, shape 2 a shirt tail with closure and pleat extensions, and
    ''' every other shape a plain straight or flared hem.
    ''' </summary>
    Friend Sub GetHemShapeBackDrawing()

        ' Refreshes iLength, which picks the Long, Knee or Short symbol in every branch below. An
        ' iLength of 0, set for the fixed-length upper styles, lands in the Case Else branches and
        ' so gets the short symbols.
        GetDrawingLength(iLength, sLength, sPantLeg)

        Select Case udtStyle.HemShape
            Case 5
                ' For long and knee lengths, two symbols are layered: the unfitted lower side
                ' first, then the rounded side edge. The short length only places the rounded
                ' edge.
                Select Case iLength
                    Case 3
                        SymbolName = "UnfittedLowerSide"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        SymbolName = "RoundSideLong"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    Case 2
                        SymbolName = "UnfittedLowerSide"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        SymbolName = "RoundSideKnee"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    Case Else
                        SymbolName = "RoundSideShort"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                End Select
            Case 2
                ' The shirt-tail outline depends on the sweep: 1 is straight and 2 is flared. Any
                ' other sweep value places no outline, but the closure and pleat extensions below
                ' are still drawn.
                Select Case udtStyle.HemlineSweep
                    Case 1
                        Select Case iLength
                            Case 3
                                SymbolName = "ShirtTailBackLong"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case 2
                                SymbolName = "ShirtTailBackKnee"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case Else
                                SymbolName = "ShirtTailBackShort"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        End Select
                    Case 2
                        Select Case iLength
                            Case 3
                                SymbolName = "ShirtTailBackFlaredLong"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case 2
                                SymbolName = "ShirtTailBackFlaredKnee"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case Else
                                SymbolName = "ShirtTailBackFlared"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        End Select
                End Select

                ' After the shirt tail is drawn, an extension matching the back closure is added
                ' on top. BClosure 1 and 2 share the zip variant, 3 and 4 have their own, and any
                ' other closure value adds nothing.
                Select Case udtStyle.BClosure
                    Case 1, 2
                        Select Case iLength
                            Case 3
                                SymbolName = "ZipShirtTailExtLong"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case 2
                                SymbolName = "ZipShirtTailExtKnee"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case Else
                                SymbolName = "ZipShirtTailExtShort"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        End Select
                    Case 3
                        Select Case iLength
                            Case 3
                                SymbolName = "SngShirtTailExtLong"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case 2
                                SymbolName = "SngShirtTailExtKnee"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case Else
                                SymbolName = "SngShirtTailExtShort"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        End Select
                    Case 4
                        Select Case iLength
                            Case 3
                                SymbolName = "BOverlapShirtTailExtLong"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case 2
                                SymbolName = "BOverlapShirtTailExtKnee"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case Else
                                SymbolName = "BOverlapShirtTailExtShort"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        End Select
                End Select

                ' A centre-back box pleat also needs its own shirt-tail extension at the same
                ' length band. This is independent of the closure extension above, so both can be
                ' drawn.
                If udtStyle.CbBoxPleat = True Then
                    Select Case iLength
                        Case 3
                            SymbolName = "ShirtTailPleatExtLong"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        Case 2
                            SymbolName = "ShirtTailPleatExtKnee"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        Case Else
                            SymbolName = "ShirtTailPleatExtShort"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    End Select
                End If

            Case Else
                ' The default hem uses only the sweep and the length band. As in the shirt-tail
                ' case, a sweep other than 1 or 2 draws no hem here.
                Select Case udtStyle.HemlineSweep
                    Case 1
                        Select Case iLength
                            Case 3
                                SymbolName = "StraightHemLong"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case 2
                                SymbolName = "StraightHemKnee"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case Else
                                SymbolName = "StraightHemShort"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        End Select
                    Case 2
                        Select Case iLength
                            Case 3
                                SymbolName = "FlaredHemLong"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case 2
                                SymbolName = "FlaredHemKnee"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case Else
                                SymbolName = "FlaredHemShort"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        End Select
                End Select
        End Select
    End Sub

    ''' <summary>
    ''' Builds the back hem symbol name for pants by joining text pieces, and places that one
    ''' symbol. The pieces are: sPantLeg (the leg shape), the hemline text from udtStyleText, and
    ''' sLength (the length label from GetDrawingLength).
    ''' </summary>
    Friend Sub GetPantsBackHemlineDrawing()

        GetDrawingLength(iLength, sLength, sPantLeg)
        ' Branches on the lower style text, so the quoted style names must match
        ' udtStyleText.LStyle exactly, including case and spaces.
        Select Case udtStyleText.LStyle
            Case "Sweat Pants", "Dojo Pants"
                Select Case udtStyle.PantsHemline
                    Case Is = 0
                        ' Sweat and dojo pants ignore the leg shape. A PantsHemline of 0 uses the
                        ' straight hem, for example "StraightHemCapri" when sLength is "Capri".
                        SymbolName = "StraightHem" & sLength
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    Case Else
                        SymbolName = "SweatPants" & udtStyleText.PantsHemline & sLength
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                End Select
            Case "Convertible"
                Select Case udtStyle.PantsHemline
                    Case Is = 0
                        ' Convertible names end in "L". With leg style 2 and length option 4, this
                        ' gives "Tapered" & "Hem" & "Capri" & "L" = "TaperedHemCapriL".
                        SymbolName = sPantLeg & "Hem" & sLength & "L"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    Case Else
                        SymbolName = sPantLeg & udtStyleText.PantsHemline & sLength & "L"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                End Select
            Case Else
                Select Case udtStyle.PantsHemline
                    Case 0
                        Select Case udtStyle.PantLenOption
                            Case 1, 2, 3
                                ' For length options 1 to 3 (shorts, Bermuda, knee), the leg shape
                                ' is dropped and the length label comes before "Hem", for example
                                ' "ShortsHem". Longer options keep the leg prefix and put the
                                ' length after "Hem".
                                SymbolName = sLength & "Hem"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case Else
                                SymbolName = sPantLeg & "Hem" & sLength
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        End Select
                    Case 1
                        ' Hemline style 1 is keyed only by leg shape and hemline text, with no
                        ' length label.
                        SymbolName = sPantLeg & udtStyleText.PantsHemline
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    Case 3
                        ' Hemline style 3 drops the leg prefix for options 1 to 4, including
                        ' capri. The general case below drops it only for options 1 to 3.
                        Select Case udtStyle.PantLenOption
                            Case 1, 2, 3, 4
                                SymbolName = udtStyleText.PantsHemline & sLength
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case Else
                                SymbolName = sPantLeg & udtStyleText.PantsHemline & sLength
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        End Select
                    Case Else
                        Select Case udtStyle.PantLenOption
                            Case 1, 2, 3
                                SymbolName = udtStyleText.PantsHemline & sLength
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case Else
                                SymbolName = sPantLeg & udtStyleText.PantsHemline & sLength
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        End Select
                End Select
        End Select
    End Sub

    ''' <summary>
    ''' Places the back waist darts for pants. A positive SsDrop selects the hip-waist dart family
    ''' instead of the plain waist darts. Only dart counts of 1, 2 or 3 have a symbol; any other
    ''' count places nothing.
    ''' </summary>
    Friend Sub GetPantBackDarts()

        GetDrawingLength(iLength, sLength, sPantLeg)
        If udtSetting.SsDrop > 0 Then
            Select Case udtStyle.NumBWaistDarts
                Case 1
                    SymbolName = "HipWaistDart1"
                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                Case 2
                    SymbolName = "HipWaistDart2"
                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                Case 3
                    SymbolName = "HipWaistDart3"
                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
            End Select
        Else
            Select Case udtStyle.NumBWaistDarts
                Case 1
                    SymbolName = "WaistDart1"
                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                Case 2
                    SymbolName = "WaistDart2"
                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                Case 3
                    SymbolName = "WaistDart3"
                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
            End Select
        End If

    End Sub

    ''' <summary>
    ''' Places the hem finish for HemlineTreatment 4 (ribbing) and 2 (band), matched to the sweep
    ''' and length band. Other treatment values draw nothing here.
    ''' </summary>
    Friend Sub GetHemlineTreatment()

        GetDrawingLength(iLength, sLength, sPantLeg)
        Select Case udtStyle.HemlineTreatment
            Case 4
                Select Case udtStyle.HemlineSweep
                    Case 1
                        Select Case iLength
                            Case 3
                                SymbolName = "StraightRibbingLong"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case 2
                                SymbolName = "StraightRibbingKnee"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case Else
                                SymbolName = "StraightRibbingShort"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        End Select
                    Case 2
                        Select Case iLength
                            Case 3
                                SymbolName = "FlaredRibbingLong"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case 2
                                SymbolName = "FlaredRibbingKnee"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case Else
                                SymbolName = "FlaredRibbingShort"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        End Select
                End Select
            Case 2
                Select Case udtStyle.HemlineSweep
                    Case 1
                        Select Case iLength
                            Case 3
                                SymbolName = "StraightBandLong"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case 2
                                SymbolName = "StraightBandKnee"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case Else
                                SymbolName = "StraightBandShort"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        End Select
                    Case 2
                        Select Case iLength
                            Case 3
                                SymbolName = "FlaredBandLong"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case 2
                                SymbolName = "FlaredBandKnee"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case Else
                                SymbolName = "FlaredBandShort"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        End Select
                End Select
        End Select
    End Sub

    ''' <summary>
    ''' Derives three drawing selectors from the current style and settings, and writes them back
    ''' through ByRef. iLength is 0, 1, 2 or 3 (fixed, short, knee, long). sLength is the length
    ''' label used in symbol names. sPantLeg is the leg-shape prefix used in pants names.
    ''' </summary>
    Friend Sub GetDrawingLength(ByRef iLength As Integer, ByRef sLength As String, ByRef sPantLeg As String)

        ' An unset length option (0) is saved into udtStyle as 5, which is the "Long" label below.
        ' The default therefore persists for later readers of udtStyle.PantLenOption, not just
        ' this call.
        If udtStyle.PantLenOption = 0 Then udtStyle.PantLenOption = 5

        Select Case udtStyleText.UStyle
            ' These upper styles have a length that does not depend on FinLength, so they get band
            ' 0. Callers then treat band 0 as short through their Case Else branches.
            Case "Jeans", "Bike Shirt", "Formal Vest", "Bolero", "Bolero Vest", "Classic Vest", "Tail Coat"
                iLength = 0
            Case Else
                ' The long/knee boundary is the midpoint between KneeDepth and the side seam,
                ' because gdSideseam - (gdSideseam - KneeDepth) / 2 equals (gdSideseam +
                ' KneeDepth) / 2. For example, with side seam 40 and knee depth 22 the threshold
                ' is 31. A FinLength of 35 gives band 3, 25 gives band 2, and 20 gives band 1.
                If udtSetting.FinLength > (gdSideseam - ((gdSideseam - udtSetting.KneeDepth) / 2)) Then
                    iLength = 3
                ElseIf udtSetting.FinLength >= udtSetting.KneeDepth And udtSetting.FinLength <= gdSideseam - ((gdSideseam - udtSetting.KneeDepth) / 2) Then
                    ' A length exactly on the midpoint stays in the knee band, because the test
                    ' above is strictly greater than. The upper-bound check here can only be true,
                    ' since the first test has already failed.
                    iLength = 2
                Else
                    iLength = 1
                End If
        End Select

        ' Garment types 5 and 6 take their label from the chosen length option, not from the
        ' measured band. A length option outside 1 to 5 leaves sLength at whatever value the
        ' caller passed in.
        Select Case giGarmentType
            Case 5, 6
                Select Case udtStyle.PantLenOption
                    Case 1
                        sLength = "Shorts"
                    Case 2
                        sLength = "Bermuda"
                    Case 3
                        sLength = "Knee"
                    Case 4
                        sLength = "Capri"
                    Case 5
                        sLength = "Long"
                End Select
            Case Else
                ' All other garment types label by band, so bands 0 and 1 both become "Short".
                Select Case iLength
                    Case 3
                        sLength = "Long"
                    Case 2
                        sLength = "Knee"
                    Case Else
                        sLength = "Short"
                End Select
        End Select

        ' Leg-style codes map to name prefixes, and the numeric order does not follow the list
        ' order. An unlisted code leaves sPantLeg unchanged from the value passed in.
        Select Case udtStyle.PantLegStyle
            Case 2
                sPantLeg = "Tapered"
            Case 1
                sPantLeg = "Slim"
            Case 4
                sPantLeg = "Straight"
            Case 3
                sPantLeg = "Flared"
            Case 5
                sPantLeg = "BootCut"
        End Select

    End Sub
#End Region

#Region "Private Functions"
    ''' <summary>
    ''' Draws the back yoke seam for the chosen YokeSeam and YokeStyle, then, separately, any yoke
    ''' pleat for a centre-back box pleat. The pleat part runs even when BYoke is False. Unlike the
    ''' other routines, it does not use the length band.
    ''' </summary>
    Private Sub GetBackYokeDrawing()
        If udtStyle.BYoke = True Then
            ' Seam 1 is the chest line and seam 2 the shoulder. Seams 3 and 5 share the
            ' armscye-level yoke, and seam 4 draws no yoke line here.
            Select Case udtStyle.YokeSeam
                Case 1
                    Select Case udtStyle.YokeStyle
                        Case 1
                            SymbolName = "ChestStraightYoke"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        Case 2
                            SymbolName = "ChestCurvedYoke"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        Case 3
                            SymbolName = "ChestVeeYoke"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    End Select
                Case 2
                    Select Case udtStyle.YokeStyle
                        ' The shoulder yoke has only curved and vee symbols, so every style other
                        ' than 2, including straight, falls to vee.
                        Case 2
                            SymbolName = "ShoulderCurvedYoke"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        Case Else
                            SymbolName = "ShoulderVeeYoke"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    End Select
                Case 3, 5
                    ' The dolman yoke has its own symbols and no western variant. Style 4 on a
                    ' dolman therefore draws nothing.
                    Select Case udtStyleText.UStyle
                        Case "Dolman"
                            Select Case udtStyle.YokeStyle
                                Case 1
                                    SymbolName = "DolmanStraightYoke"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                Case 2
                                    SymbolName = "DolmanCurvedYoke"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                Case 3
                                    SymbolName = "DolmanVeeYoke"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            End Select
                        Case Else
                            Select Case udtStyle.YokeStyle
                                Case 1
                                    SymbolName = "StraightYoke"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                Case 2
                                    SymbolName = "CurvedYoke"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                Case 3
                                    SymbolName = "VeeYoke"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                Case 4
                                    SymbolName = "WesternYoke"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            End Select
                    End Select
            End Select
        End If

        'Back YokePleats
        If udtStyle.CbBoxPleat = True Then
            Select Case udtStyle.YokeSeam
                Case 1
                    Select Case udtStyle.YokeStyle
                        ' Curved and vee yokes (styles 2 and 3) both use the curved pleat symbol,
                        ' so the pleat follows a non-straight seam line.
                        Case 2, 3
                            SymbolName = "YokePleatChestCurved"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        Case Else
                            SymbolName = "YokePleatChest"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    End Select
                Case 2
                    SymbolName = "YokePleatShoulder"
                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                Case 4
                    ' The neckline pleat is paired with the open back jewel neckline, so both are
                    ' placed together.
                    SymbolName = "YokePleatNeckline"
                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    SymbolName = "OpenBJewel"
                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                Case 3, 5
                    Select Case udtStyleText.UStyle
                        Case "Dolman"
                            Select Case udtStyle.YokeStyle
                                Case 2, 3
                                    SymbolName = "YokePleatDolmanCurved"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                Case Else
                                    SymbolName = "YokePleatDolman"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            End Select
                        Case Else
                            ' On non-dolman styles, the armscye pleat is placed only when no back
                            ' yoke is drawn.
                            If udtStyle.BYoke = False Then
                                Select Case udtStyle.YokeStyle
                                    Case 2, 3
                                        SymbolName = "YokePleatArmscyeCurved"
                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                    Case Else
                                        SymbolName = "YokePleatArmscye"
                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                End Select
                            End If
                    End Select
            End Select
        End If

    End Sub

    ''' <summary>
    ''' Places the back box pleat and the kick pleat. The two checks are independent, so a garment
    ''' can get both.
    ''' </summary>
    Friend Sub GetBackBoxPleatDrawing()

        GetDrawingLength(iLength, sLength, sPantLeg)

        If udtStyle.CbBoxPleat = True Then
            ' The first choice is the upper centre-back pleat piece. A belted peplum uses the
            ' waistband pleat, and every other case uses the dress-shirt centre-back pleat.
            Select Case udtStyleText.UStyle
                Case "Peplum"
                    If udtStyle.BeltedBack = True Then
                        SymbolName = "PeplumWaistbandBoxPleat"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    Else
                        SymbolName = "DressShirtCBPleat"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    End If
                Case "Dress Shirt"
                    SymbolName = "DressShirtCBPleat"
                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    ' A dress shirt also gets a waist pleat piece. When it has a shirt-tail hem
                    ' (HemShape 2), it also gets the short shirt-tail pleat extension.
                    SymbolName = "YokePleatWaist"
                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    If udtStyle.HemShape = 2 Then
                        SymbolName = "ShirtTailPleatExtShort"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    End If
                Case Else
                    SymbolName = "DressShirtCBPleat"
                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
            End Select
            ' Peplum styles skip the short lower pleat segment. Every other style places it.
            Select Case udtStyleText.UStyle
                Case "Peplum"
                Case Else
                    SymbolName = "BoxPleatShort"
                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
            End Select
            ' Lower pleat segments stack by length band. Long adds both the long and knee pieces,
            ' and knee adds only the knee piece. A long non-peplum garment therefore gets short,
            ' knee and long segments.
            Select Case iLength
                Case 3
                    SymbolName = "BoxPleatLong"
                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    SymbolName = "BoxPleatKnee"
                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                Case 2
                    SymbolName = "BoxPleatKnee"
                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
            End Select
        End If

        'Kick Pleats
        If udtStyle.BKickPleat = True Then
            ' Only one kick pleat symbol is placed, matched to the band. Bands 0 and 1 both use
            ' the short one.
            Select Case iLength
                Case 3
                    SymbolName = "KickPleatLong"
                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                Case 2
                    SymbolName = "KickPleatKnee"
                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                Case Else
                    SymbolName = "KickPleatShort"
                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
            End Select
        End If
    End Sub
#End Region

End Module
