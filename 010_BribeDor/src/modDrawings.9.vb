' Picks named drawing symbols for garment features (hem shape, pants hemline, front yoke, leotard
' leg, hemline treatment and accessories) from numeric style codes in udtStyle and text values in
' udtStyleText, and places each one at dpP0 through PlaceDrawingSymbolBP. Before every placement
' the chosen name is written to the shared SymbolName field, so the field ends up holding the last
' symbol placed. The length-dependent methods first call GetDrawingLength, then branch on iLength
' (3 long, 2 knee, anything else short) or build names from sLength and sPantLeg. Codes that match
' no case place nothing. Only GetAccessoriesDrawing clears, hides and re-shows gsDrawFrontCAD; the
' other methods add symbols to whatever is already on the drawing.
Partial Module modDrawings
    ''' <summary>
    ''' Chooses the hem outline first by HemShape, then by a second style code (sweep, front darts
    ''' or closure), then by length. Most branches place one symbol. The round-side branch at long
    ''' and knee lengths and every shirttail branch place two symbols, one after the other, at the
    ''' same point.
    ''' </summary>
    Friend Sub GetHemShapeDrawing()
        ' Every branch below reads iLength as it stands after this call. A value of 3 picks the
        ' Long symbol and 2 picks the Knee symbol. Any other value, such as 1 or 0, falls to the
        ' Case Else and picks the short symbol.
        GetDrawingLength(iLength, sLength, sPantLeg)
        Select Case udtStyle.HemShape
            Case 5
                ' At long and knee lengths the UnfittedLowerSide symbol is placed before the
                ' round-side piece. At short length only RoundSideShort is placed, so there is no
                ' lower-side symbol. For example, iLength 2 places UnfittedLowerSide and then
                ' RoundSideKnee.
                Select Case iLength
                    Case 3
                        SymbolName = "UnfittedLowerSide"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                        SymbolName = "RoundSideLong"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                    Case 2
                        SymbolName = "UnfittedLowerSide"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                        SymbolName = "RoundSideKnee"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                    Case Else
                        SymbolName = "RoundSideShort"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                End Select
            Case 2 'shirttail hem
                ' Shirttail hems always place a front and a back symbol as a pair. HemlineSweep 1
                ' gives straight pieces and 2 gives flared ones. Any other sweep value places
                ' nothing. The short flared names carry no "Short" suffix, unlike the straight
                ' ones.
                Select Case udtStyle.HemlineSweep
                    Case 1
                        Select Case iLength
                            Case 3
                                SymbolName = "ShirtTailFrontLong"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                                SymbolName = "ShirtTailBackLong"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                            Case 2
                                SymbolName = "ShirtTailFrontKnee"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                                SymbolName = "ShirtTailBackKnee"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                            Case Else
                                SymbolName = "ShirtTailFrontShort"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                                SymbolName = "ShirtTailBackShort"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                        End Select
                    Case 2
                        Select Case iLength
                            Case 3
                                SymbolName = "ShirtTailFrontFlaredLong"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                                SymbolName = "ShirtTailBackFlaredLong"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                            Case 2
                                SymbolName = "ShirtTailFrontFlaredKnee"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                                SymbolName = "ShirtTailBackFlaredKnee"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                            Case Else
                                SymbolName = "ShirtTailFrontFlared"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                                SymbolName = "ShirtTailBackFlared"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                        End Select
                End Select
            Case 3 'weskit
                ' FDarts values 1 to 4 select the gored weskit symbols. Any other value, including
                ' 0, selects the plain weskit symbols.
                Select Case udtStyle.FDarts
                    Case 1, 2, 3, 4 'if has darts
                        Select Case iLength
                            Case 3
                                SymbolName = "WeskitGoredLong"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                            Case 2
                                SymbolName = "WeskitGoredKnee"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                            Case Else
                                SymbolName = "WeskitGoredShort"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                        End Select
                    Case Else
                        Select Case iLength
                            Case 3
                                SymbolName = "WeskitLong"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                            Case 2
                                SymbolName = "WeskitKnee"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                            Case Else
                                SymbolName = "WeskitShort"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                        End Select
                End Select
            Case 4 'round
                ' Round hems branch on sweep, then on closure type, then on length, so each symbol
                ' covers a sweep, closure and length combination. A sweep outside 1 to 2 or a
                ' UClosure outside 1 to 3 places nothing. The flared names use "Rnd" where the
                ' straight ones use "Round", and each name must match its symbol exactly.
                Select Case udtStyle.HemlineSweep
                    Case 1
                        Select Case udtStyle.UClosure
                            Case 1 'single button
                                Select Case iLength
                                    Case 3
                                        SymbolName = "SngRoundFrontLong"
                                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                                    Case 2
                                        SymbolName = "SngRoundFrontKnee"
                                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                                    Case Else
                                        SymbolName = "SngRoundFront"
                                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                                End Select
                            Case 2 'double buttons
                                Select Case iLength
                                    Case 3
                                        SymbolName = "DblRoundFrontLong"
                                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                                    Case 2
                                        SymbolName = "DblRoundFrontKnee"
                                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                                    Case Else
                                        SymbolName = "DblRoundFront"
                                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                                End Select
                            Case 3 'zip up
                                Select Case iLength
                                    Case 3
                                        SymbolName = "ZipRoundFrontLong"
                                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                                    Case 2
                                        SymbolName = "ZipRoundFrontKnee"
                                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                                    Case Else
                                        SymbolName = "ZipRoundFront"
                                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                                End Select
                        End Select
                    Case 2
                        Select Case udtStyle.UClosure
                            Case 1 'single button
                                Select Case iLength
                                    Case 3
                                        SymbolName = "SngRndFrontFlaredLong"
                                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                                    Case 2
                                        SymbolName = "SngRndFrontFlaredKnee"
                                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                                    Case Else
                                        SymbolName = "SngRndFrontFlared"
                                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                                End Select
                            Case 2 'double buttons
                                Select Case iLength
                                    Case 3
                                        SymbolName = "DblRndFrontFlaredLong"
                                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                                    Case 2
                                        SymbolName = "DblRndFrontFlaredKnee"
                                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                                    Case Else
                                        SymbolName = "DblRndFrontFlared"
                                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                                End Select
                            Case 3 'zip up
                                Select Case iLength
                                    Case 3
                                        SymbolName = "ZipRndFrontFlaredLong"
                                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                                    Case 2
                                        SymbolName = "ZipRndFrontFlaredKnee"
                                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                                    Case Else
                                        SymbolName = "ZipRndFrontFlared"
                                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                                End Select
                        End Select
                End Select
            Case Else 'all other hems
                ' Every HemShape not handled above lands here, including 0 and 1. Only
                ' HemlineSweep decides between straight and flared, and a sweep outside 1 to 2
                ' draws no hem.
                Select Case udtStyle.HemlineSweep
                    Case 1
                        Select Case iLength
                            Case 3
                                SymbolName = "StraightHemLong"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                            Case 2
                                SymbolName = "StraightHemKnee"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                            Case Else
                                SymbolName = "StraightHemShort"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                        End Select
                    Case 2
                        Select Case iLength
                            Case 3
                                SymbolName = "FlaredHemLong"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                            Case 2
                                SymbolName = "FlaredHemKnee"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                            Case Else
                                SymbolName = "FlaredHemShort"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                        End Select
                End Select
        End Select
        Exit Sub
    End Sub
    ''' <summary>
    ''' Builds pants hemline symbol names by joining text pieces: sLength and sPantLeg as set by
    ''' GetDrawingLength, and udtStyleText.PantsHemline. The result is passed straight to
    ''' PlaceDrawingSymbolBP. The pattern of the name depends on the leg style text, the hemline
    ''' code and the length option.
    ''' </summary>
    Friend Sub GetPantsHemlineDrawing()
        GetDrawingLength(iLength, sLength, sPantLeg)
        ' Leg styles are matched by their exact text. Any style other than the three named here
        ' takes the general branch below.
        Select Case udtStyleText.LStyle
            Case "Dojo Pants", "Sweat Pants"
                ' For these two styles a straight hem ignores leg shape and uses "StraightHem"
                ' plus the length text. Every other hemline code uses "SweatPants" plus the
                ' hemline text plus the length text.
                Select Case udtStyle.PantsHemline
                    Case 0 'straight hem
                        SymbolName = "StraightHem" & sLength
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                    Case Else
                        SymbolName = "SweatPants" & udtStyleText.PantsHemline & sLength
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                End Select
            Case "Convertible"
                ' Every Convertible name ends in "R", and each one includes sPantLeg. A straight
                ' hem puts the literal "Hem" where the other codes put the hemline text.
                Select Case udtStyle.PantsHemline
                    Case 0 'straight hem
                        SymbolName = sPantLeg & "Hem" & sLength & "R"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                    Case Else
                        SymbolName = sPantLeg & udtStyleText.PantsHemline & sLength & "R"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                End Select
            Case Else
                Select Case udtStyle.PantsHemline
                    Case 0 'straight hem
                        ' PantLenOption 1 to 3 builds a name from the length text plus "Hem", with
                        ' no leg shape. Longer options prefix sPantLeg, so the leg shape is only
                        ' drawn for longer pants.
                        Select Case udtStyle.PantLenOption
                            Case 1, 2, 3 'above knee, knee length or mid calf length
                                SymbolName = sLength & "Hem"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                            Case Else
                                SymbolName = sPantLeg & "Hem" & sLength
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                        End Select
                    Case 1 'banding straight legs
                        ' Banding uses no length text, so one symbol per leg shape serves every
                        ' length.
                        SymbolName = sPantLeg & udtStyleText.PantsHemline
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                    Case 3 'cuff
                        ' Cuffs leave off the leg prefix for PantLenOption 1 to 4, one option more
                        ' than the 1 to 3 used by the straight-hem and default branches. So option
                        ' 4 gets a leg prefix with those hemlines but not with a cuff.
                        Select Case udtStyle.PantLenOption
                            Case 1, 2, 3, 4 'above knee to capri
                                SymbolName = udtStyleText.PantsHemline & sLength
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                            Case Else
                                SymbolName = sPantLeg & udtStyleText.PantsHemline & sLength
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                        End Select
                    Case Else
                        ' Any hemline code not matched above, including 2, takes this branch.
                        ' Options 1 to 3 omit the leg prefix and larger options include it.
                        Select Case udtStyle.PantLenOption
                            Case 1, 2, 3 'above knee to calf
                                SymbolName = udtStyleText.PantsHemline & sLength
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                            Case Else
                                SymbolName = sPantLeg & udtStyleText.PantsHemline & sLength
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                        End Select
                End Select
        End Select
    End Sub
    ''' <summary>
    ''' Runs only when FYoke is True. YokeSeam chooses where the yoke sits and YokeStyle chooses its
    ''' shape. An unmatched YokeSeam, or an unmatched YokeStyle in most branches, places nothing.
    ''' </summary>
    Private Sub GetFrontYokeDrawing()
        If udtStyle.FYoke = True Then
            Select Case udtStyle.YokeSeam
                Case 4 'neckline
                    SymbolName = "NecklineYoke"
                    PlaceDrawingSymbolBP(SymbolName, dpP0)
                Case 5 'tuxedo
                    Select Case udtStyle.YokeStyle
                        Case 1
                            SymbolName = "TuxedoStraightYoke"
                            PlaceDrawingSymbolBP(SymbolName, dpP0)
                        Case 2
                            SymbolName = "TuxedoCurvedYoke"
                            PlaceDrawingSymbolBP(SymbolName, dpP0)
                        Case 3
                            SymbolName = "TuxedoVeeYoke"
                            PlaceDrawingSymbolBP(SymbolName, dpP0)
                    End Select
                Case 1 'chest
                    Select Case udtStyle.YokeStyle
                        Case 1
                            SymbolName = "ChestStraightYoke"
                            PlaceDrawingSymbolBP(SymbolName, dpP0)
                        Case 2
                            SymbolName = "ChestCurvedYoke"
                            PlaceDrawingSymbolBP(SymbolName, dpP0)
                        Case 3
                            SymbolName = "ChestVeeYoke"
                            PlaceDrawingSymbolBP(SymbolName, dpP0)
                    End Select
                Case 2 'shoulder
                    ' The shoulder seam has only two outcomes. YokeStyle 2 gives the curved
                    ' symbol, and every other value, including 0, 1, 3 and 4, gives
                    ' ShoulderVeeYoke.
                    Select Case udtStyle.YokeStyle
                        Case 2 'curved
                            SymbolName = "ShoulderCurvedYoke"
                            PlaceDrawingSymbolBP(SymbolName, dpP0)
                        Case Else
                            SymbolName = "ShoulderVeeYoke"
                            PlaceDrawingSymbolBP(SymbolName, dpP0)
                    End Select
                Case 3 'otherwise
                    ' For YokeSeam 3 the upper-body style text is checked as well: "Dolman" has
                    ' its own straight, curved and vee symbols. Only the non-Dolman branch offers
                    ' WesternYoke, as style 4, so a Dolman with style 4 draws no yoke.
                    Select Case udtStyleText.UStyle
                        Case "Dolman"
                            Select Case udtStyle.YokeStyle
                                Case 1
                                    SymbolName = "DolmanStraightYoke"
                                    PlaceDrawingSymbolBP(SymbolName, dpP0)
                                Case 2
                                    SymbolName = "DolmanCurvedYoke"
                                    PlaceDrawingSymbolBP(SymbolName, dpP0)
                                Case 3
                                    SymbolName = "DolmanVeeYoke"
                                    PlaceDrawingSymbolBP(SymbolName, dpP0)
                            End Select
                        Case Else
                            Select Case udtStyle.YokeStyle
                                Case 1
                                    SymbolName = "StraightYoke"
                                    PlaceDrawingSymbolBP(SymbolName, dpP0)
                                Case 2
                                    SymbolName = "CurvedYoke"
                                    PlaceDrawingSymbolBP(SymbolName, dpP0)
                                Case 3
                                    SymbolName = "VeeYoke"
                                    PlaceDrawingSymbolBP(SymbolName, dpP0)
                                Case 4
                                    SymbolName = "WesternYoke"
                                    PlaceDrawingSymbolBP(SymbolName, dpP0)
                            End Select
                    End Select
            End Select
        End If
    End Sub
    ''' <summary>
    ''' Maps LeotardLegStyle codes 1 to 4 each to one fitted leg symbol, with no length lookup. Any
    ''' other value places nothing.
    ''' </summary>
    Friend Sub GetLeotardLegStyleDrawing()
        Select Case udtStyle.LeotardLegStyle
            Case 1
                SymbolName = "HipCutFitted"
                PlaceDrawingSymbolBP(SymbolName, dpP0)
            Case 2
                SymbolName = "HighCutFitted"
                PlaceDrawingSymbolBP(SymbolName, dpP0)
            Case 3
                SymbolName = "ThighCutFitted"
                PlaceDrawingSymbolBP(SymbolName, dpP0)
            Case 4
                SymbolName = "LittleBoyFrontFitted"
                PlaceDrawingSymbolBP(SymbolName, dpP0)
        End Select
    End Sub
    ''' <summary>
    ''' Draws a hemline finish only for HemlineTreatment 4 (elastic, drawn as ribbing symbols) and 2
    ''' (band). Elastic is handled inside the first Select and returns early. Band passes through
    ''' the first Select and is drawn by the second Select below. Every other treatment returns
    ''' without drawing.
    ''' </summary>
    Friend Sub GetHemlineTreatment()
        GetDrawingLength(iLength, sLength, sPantLeg)
        Select Case udtStyle.HemlineTreatment
            Case 4 'elastic
                ' Elastic picks straight or flared ribbing by HemlineSweep and then long, knee or
                ' short by iLength. A sweep outside 1 to 2 places nothing but still returns at the
                ' Exit Sub below.
                Select Case udtStyle.HemlineSweep
                    Case 1
                        Select Case iLength
                            Case 3
                                SymbolName = "StraightRibbingLong"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                            Case 2
                                SymbolName = "StraightRibbingKnee"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                            Case Else
                                SymbolName = "StraightRibbingShort"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                        End Select
                    Case 2
                        Select Case iLength
                            Case 3
                                SymbolName = "FlaredRibbingLong"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                            Case 2
                                SymbolName = "FlaredRibbingKnee"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                            Case Else
                                SymbolName = "FlaredRibbingShort"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                        End Select
                End Select
                ' This return keeps the elastic path from dropping into the band selection after
                ' End Select. Without it, an elastic hem would also get a band symbol.
                Exit Sub
            ' The empty case makes a band treatment skip both exits and carry on to the band
            ' symbol selection after End Select.
            Case 2 'band'

            ' Every other treatment code, including 0, returns here, so the band selection below
            ' is reached only for treatment 2.
            Case Else
                Exit Sub
        End Select
        ' Reached only for band hems. The same sweep and length scheme as the ribbing applies: for
        ' example, sweep 2 with iLength 3 places FlaredBandLong, and a sweep outside 1 to 2 places
        ' nothing.
        Select Case udtStyle.HemlineSweep
            Case 1
                Select Case iLength
                    Case 3
                        SymbolName = "StraightBandLong"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                    Case 2
                        SymbolName = "StraightBandKnee"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                    Case Else
                        SymbolName = "StraightBandShort"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                End Select
            Case 2
                Select Case iLength
                    Case 3
                        SymbolName = "FlaredBandLong"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                    Case 2
                        SymbolName = "FlaredBandKnee"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                    Case Else
                        SymbolName = "FlaredBandShort"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                End Select
        End Select
    End Sub
    ''' <summary>
    ''' Replaces the whole front drawing with a single accessory symbol chosen by the exact UStyle
    ''' text. Several names differ from their text, for example "Chair Caddy" maps to ArmchairCaddy
    ''' and "Phone/MP3 Case" to PhoneCase. An unmatched style leaves the drawing empty, but it is
    ''' still shown and zoomed.
    ''' </summary>
    Friend Sub GetAccessoriesDrawing()
        ' The control is hidden, then cleared, before anything is placed, so earlier symbols never
        ' mix with the accessory. It stays hidden until the symbol is placed.
        gsDrawFrontCAD.Visible = False
        gsDrawFrontCAD.ClearDrawing()
        Select Case udtStyleText.UStyle
            Case "Neck Tie"
                SymbolName = "NeckTie"
                PlaceDrawingSymbolBP(SymbolName, dpP0)
            Case "Bow Tie"
                SymbolName = "BowTie"
                PlaceDrawingSymbolBP(SymbolName, dpP0)
            Case "Tied Bow Tie"
                SymbolName = "TiedBowTie"
                PlaceDrawingSymbolBP(SymbolName, dpP0)
            Case "Cummerbund"
                SymbolName = "Cummerbund"
                PlaceDrawingSymbolBP(SymbolName, dpP0)
            Case "Garment Bag"
                SymbolName = "GarmentBag"
                PlaceDrawingSymbolBP(SymbolName, dpP0)
            Case "Laundry Bag"
                SymbolName = "LaundryBag"
                PlaceDrawingSymbolBP(SymbolName, dpP0)
            Case "Bottle Carrier"
                SymbolName = "BottleCarrier"
                PlaceDrawingSymbolBP(SymbolName, dpP0)
            Case "Locker Caddy"
                SymbolName = "LockerCaddy"
                PlaceDrawingSymbolBP(SymbolName, dpP0)
            Case "Chair Caddy"
                SymbolName = "ArmchairCaddy"
                PlaceDrawingSymbolBP(SymbolName, dpP0)
            Case "Armband Case"
                SymbolName = "ArmbandCase"
                PlaceDrawingSymbolBP(SymbolName, dpP0)
            Case "Laptop Case"
                SymbolName = "LaptopCase"
                PlaceDrawingSymbolBP(SymbolName, dpP0)
            Case "Laptop Sleeve"
                SymbolName = "LaptopSleeve"
                PlaceDrawingSymbolBP(SymbolName, dpP0)
            Case "Phone/MP3 Case"
                SymbolName = "PhoneCase"
                PlaceDrawingSymbolBP(SymbolName, dpP0)
            Case "Gadget Case"
                SymbolName = "GadgetCase"
                PlaceDrawingSymbolBP(SymbolName, dpP0)
        End Select
        ' After placement every item is deselected, the control is shown again, and the view is
        ' zoomed to fit the whole drawing. This runs even when no accessory matched.
        gsDrawFrontCAD.DeSelectAll()
        gsDrawFrontCAD.Visible = True
        gsDrawFrontCAD.ZoomAllTool()
    End Sub
End Module
