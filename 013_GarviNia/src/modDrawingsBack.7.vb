' Builds the back view of a skirt on the gsDrawBackCAD canvas from the current style settings held
' in udtStyle and udtStyleText. It clears the canvas and lets GetDrawingLength prepare the length
' and closure strings. It then places named symbols through PlaceBackDrawingSymbolBP at dpP0; most
' symbol names join a fixed stem to sLength. The work runs in fixed passes: the silhouette for the
' style (or a train drawing), then torso darts or princess seams, the waist finish and closure,
' faced gathers and the hem shape, and finally pleats, the hemline treatment and pockets. Every
' pass reads the same shared style fields, so whether a symbol appears depends on the combination
' of style, waist, closure and train values.
Partial Module modDrawingsBack

    ''' <summary>
    ''' Draws the whole back view in one call, with no parameters and no return value. Every choice
    ''' comes from module-level state (udtStyle, udtStyleText, sLength, sBClosure, SymbolName,
    ''' dpP0), which must hold the current style before this runs. After the initial clear, later
    ''' passes only add to what earlier passes placed, so the result is the union of every matching
    ''' branch.
    ''' </summary>
    Friend Sub GetSkirtBackDrawing()

        'Classic Skirt Drawing with or without Yoke
        'Trouser Pleat Skirt
        'Walkaway Skirt
        'A-line Skirt
        'Straight Skirt
        'Inset Panel Skirt
        'Shirred Skirt / Smocked Skirt
        'Yoked Skirt

        GetDrawingLength(iLength, sLength, sPantLeg, sClosure, sBClosure)

        ' GetDrawingLength has just run with the length, pant leg and closure strings, before any
        ' symbol name is built from sLength or sBClosure. The canvas stays hidden while it is
        ' cleared and refilled, and it is shown again only at the end of the method.
        gsDrawBackCAD.Visible = False
        gsDrawBackCAD.ClearDrawing()

        ' A train replaces the whole per-style silhouette pass below with
        ' GetSkirtTrainBackDrawing. The later darts, waist, closure, pleat, hemline and pocket
        ' passes still run, and several of them test the train value themselves.
        If udtStyle.TrainStyle > 0 Then

            GetSkirtTrainBackDrawing()

        Else

            ' Styles in this list get their side seam shape from GetSkirtSideShapeBackDrawing
            ' before any style symbol is placed. Yoked with a straight yoke calls the same routine
            ' later, from its own branch.
            Select Case udtStyleText.LStyle
                Case "Classic", "Trouser Pleats", "Asymmetrical", "Inset Panel", "Gathered", "Gored", "Jeans", "Pull On", "Hip Hugger", "A-Line"
                    GetSkirtSideShapeBackDrawing()

            End Select

            Select Case udtStyleText.LStyle

                ' These styles rely on the side shape already drawn, so only Asymmetrical and
                ' Jeans add a yoke symbol here. The other styles listed place nothing in this
                ' pass.
                Case "Classic", "Trouser Pleats", "Jeans", "Pull On", "Hip Hugger", "A-Line", "Asymmetrical", "Inset Panel"
                    If udtStyleText.LStyle = "Asymmetrical" Then SymbolName = "YokedWaist" : PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    If udtStyleText.LStyle = "Jeans" Then SymbolName = "JeansYoke" : PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                Case "Box Pleats"

                    ' Box pleats are drawn as one symbol whose name is the stem plus the length
                    ' suffix, with no separate side shape or fitted lower side.
                    SymbolName = "BoxPleats" & sLength
                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                Case "Circle"

                    'Draw Fitted Lower Side With Slash Lines
                    SymbolName = "FittedLowerSide"
                    ' Circle skirts start from the fitted lower side, then add the circle sweep
                    ' for the chosen length.
                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    SymbolName = "CircleSkirt" & sLength
                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                    ' Only closure value 3 adds the skirt extension for this length; any other
                    ' closure value leaves the circle outline as it is.
                    Select Case udtStyle.LClosure
                        Case 3
                            SymbolName = "SkirtExt" & sLength
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    End Select

                Case "Yoked"

                    ' The short straight hem is placed for every yoke type, and LYoke then picks
                    ' what hangs below it. An LYoke outside 1 to 7 leaves only this short hem,
                    ' plus whatever the later passes add.
                    SymbolName = "StraightHemShort"
                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    Select Case udtStyle.LYoke
                        Case 1 ' "Straight"
                            ' The straight yoke reuses the side-shape routine that the plain
                            ' styles called above, so it gets no FittedLowerSide symbol.
                            GetSkirtSideShapeBackDrawing()

                        Case 2 'Short Drop Gathered
                            'Draw Fitted Lower Side With Slash Lines
                            SymbolName = "FittedLowerSide"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            SymbolName = "DropGathered" & sLength
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                        Case 3 ' "Gored" (Short Drop to Knee Godets)
                            'Draw Fitted Lower Side With Slash Lines
                            SymbolName = "FittedLowerSide"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            ' The sweep symbol is named from the text form of HemlineSweep, while
                            ' the Select below picks seams from the numeric form. Changing only
                            ' one of the two fields changes only half of this drawing.
                            SymbolName = udtStyleText.HemlineSweep & sLength
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Select Case udtStyle.HemlineSweep
                                ' Sweeps 1 and 3 share the plain princess seams, and NumGores 2
                                ' adds the extra panel seam. Any other NumGores places just the
                                ' princess seams.
                                Case 1, 3 'Bell Sweep
                                    SymbolName = "Princess" & sLength
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                    Select Case udtStyle.NumGores
                                        Case 2
                                            SymbolName = "PrincessPanel" & sLength
                                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                    End Select
                                Case 2 'Drop Flared Godet
                                    ' Sweep 2 uses its own drop-flared princess line and never
                                    ' adds a panel seam, whatever NumGores holds.
                                    SymbolName = "DropFlaredPrincess" & sLength
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            End Select

                        Case 4 ' "Pleated" (Short Drop Knife Pleats)
                            'Draw Fitted Lower Side With Slash Lines
                            SymbolName = "FittedLowerSide"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            SymbolName = "DropPleated" & sLength
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                        Case 5 ' "H/K Yoke" Classic Hankie
                            'Draw Fitted Lower Side With Slash Lines
                            SymbolName = "FittedLowerSide"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            SymbolName = "Handkerchief" & sLength
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            ' The hankie yoke always adds the skirt extension, whereas the
                            ' Handkerchief style below drops it for closure 4.
                            SymbolName = "SkirtExt" & sLength
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                        Case 6 ' "Side Drape Yoke"
                            'Draw Fitted Lower Side With Slash Lines
                            SymbolName = "FittedLowerSide"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            SymbolName = "SideDrapeFront" & sLength
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                        Case 7 ' "Hem Flare" Circle Skirt
                            'Draw Fitted Lower Side With Slash Lines
                            SymbolName = "FittedLowerSide"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            ' The hem flare yoke reuses the Circle style's sweep symbol, but
                            ' without the closure-3 extension check.
                            SymbolName = "CircleSkirt" & sLength
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                    End Select

                Case "Knife Pleats"

                    'Draw Fitted Lower Side With Slash Lines
                    SymbolName = "FittedLowerSide"
                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                    SymbolName = "KnifePleats" & sLength
                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                Case "Slinky"

                    SymbolName = "FittedLowerSide"
                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                    SymbolName = "Slinky" & sLength
                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                Case "Inset Hem"
                    'Draw Fitted Lower Side With Slash Lines
                    SymbolName = "FittedLowerSide"
                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                    ' As in the gored yoke, the sweep symbol name is the HemlineSweep text joined
                    ' to the length suffix.
                    SymbolName = udtStyleText.HemlineSweep & sLength
                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                    ' InsetPleats 1 draws inset pleats, and 2 draws side pleats with the short and
                    ' full princess seams. Any other value leaves only the fitted lower side and
                    ' the sweep.
                    Select Case udtStyle.InsetPleats
                        Case 1
                            SymbolName = "InsetPleats" & sLength
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        Case 2
                            'Draw Long Front Panel with 1/2 Side Panel
                            SymbolName = "SidePleats" & sLength
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            SymbolName = "PrincessShort"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            SymbolName = "Princess" & sLength
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    End Select

                Case "Handkerchief"

                    SymbolName = "FittedLowerSide"
                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                    SymbolName = "Handkerchief" & sLength
                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    Select Case udtStyle.LClosure
                        Case 4 'ButtonZipper - Back Closure

                        ' Back closure 4 stops at the empty branch above, so it alone gets no
                        ' skirt extension; every other closure value, zero included, lands here.
                        Case Else
                            SymbolName = "SkirtExt" & sLength
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    End Select

                Case "Tiered"

                    SymbolName = "FittedLowerSide"
                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                    ' NumTiers is two less than the number of tiers drawn: 1 gives the three-tier
                    ' symbol, 2 the four-tier and 3 the five-tier. So NumTiers 2 builds FourTiered
                    ' followed by sLength. Any other value draws the fitted lower side with no
                    ' tiers.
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

                Case "Paper Bag"

                    SymbolName = "PaperBag" & sLength
                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                Case "Eight Panel"

                    ' Eight Panel builds its symbol name from the WaistFit text, then Panel, then
                    ' the length, so the panel drawing changes with the waist fit as well as with
                    ' the length.
                    SymbolName = udtStyleText.WaistFit & "Panel" & sLength
                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                Case "Flounced"

                    'Draw Fitted Lower Side With Slash Lines
                    SymbolName = "FittedLowerSide"
                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    ' Uses the same tier mapping as Tiered, with the SkirtFlounce text inserted
                    ' between the tier stem and the length. NumTiers outside 1 to 3 leaves only
                    ' the fitted lower side.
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

                Case "Sarong"

                    SymbolName = "SarongBack" & sLength
                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                Case "Chevron"

                    ' Chevron has no fitted lower side. The tier digit is NumTiers plus two and
                    ' the WaistFit text sits before the length, so NumTiers 3 builds Chevron5,
                    ' then WaistFit, then sLength. Any other value places nothing for the body.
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

                Case "Scarf Hem"

                    SymbolName = "ScarfHemBack" & sLength
                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)

            End Select

        End If

        ' Place Torso drawing and back dart for a 1 1/3 skirt
        Select Case udtStyleText.LStyle
            ' This pass runs for skirts with and without a train, so each branch decides for
            ' itself whether a train blocks it.
            Case "Classic", "Trouser Pleats", "Yoked", "Inset Hem", "Flounced", "Scarf Hem", "Inset Panel"

                ' Torso darts are drawn only when LWaist is not 9, the numeric sweep is not 2 and
                ' there is no train; failing any one of these skips them. They sit on top of the
                ' silhouette placed in the first pass.
                If (udtStyle.LWaist <> 9) And (udtStyle.HemlineSweep <> 2) Then
                    If udtStyle.TrainStyle = cNoTrain Then
                        GetBackTorsoDartsDrawing(False, True)
                    End If

                End If

            ' A-Line places its two waist darts as fixed symbols with no train or waist check, so
            ' they appear even under a train.
            Case "A-Line"
                SymbolName = "WaistDart1R"
                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                SymbolName = "WaistDart1L"
                PlaceBackDrawingSymbolBP(SymbolName, dpP0)

            Case "Gored"

                'Draw Torso Drawing for style Gored for bells and godet only
                If udtStyle.TrainStyle = cNoTrain Then

                    ' Gored seams come only from here, not from the silhouette pass, and only when
                    ' there is no train.
                    Select Case udtStyle.HemlineSweep
                        Case 2

                            ' Sweep 2 puts the sweep text in front of the princess and panel
                            ' names, giving sweep-specific seams, and adds no short princess
                            ' piece.
                            SymbolName = udtStyleText.HemlineSweep & "Princess" & sLength
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Select Case udtStyle.NumGores
                                Case 2
                                    SymbolName = udtStyleText.HemlineSweep & "PrincessPanel" & sLength
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            End Select

                        Case Else 'Draw Princess Seams for other sweeps
                            'Draw Torso Drawing with Side Panels
                            SymbolName = "PrincessShort"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            SymbolName = "Princess" & sLength
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            ' NumGores 2 adds both the short and the full panel seams, to pair
                            ' with the short and full princess seams placed just above.
                            Select Case udtStyle.NumGores
                                Case 2
                                    SymbolName = "PrincessPanelShort"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                    SymbolName = "PrincessPanel" & sLength
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            End Select
                    End Select

                End If
        End Select

        ' Waist finish and closure symbols come next. The style groups below are exclusive, so a
        ' style named in an earlier Case never reaches Case Else.
        Select Case udtStyleText.LStyle
            Case "Flounced"

                ' Flounced tells apart only LWaist 2, 3 and everything else. Every other value
                ' gets a waistband with a button and optional belt loops.
                Select Case udtStyle.LWaist
                    Case 2
                        SymbolName = "FacingWaist"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                    Case 3  'Elastic Waist With Gathers
                        SymbolName = "ElasticWaist"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        ' The gathers symbol name is the WaistFit text followed by Gathers.
                        SymbolName = udtStyleText.WaistFit & "Gathers"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                    Case Else 'Belt With Hooks
                        SymbolName = "Waistband"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        SymbolName = "ZipperButton"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                        If udtStyle.BeltLoops Then
                            SymbolName = "BeltLoops"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        End If

                End Select

                'Place Regular Back Zipper
                SymbolName = "ShortBackZipper"
                ' The back and waist zippers are placed after the Select, so every Flounced skirt
                ' gets them whatever its waist or closure.
                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                SymbolName = "WaistZipper"
                PlaceBackDrawingSymbolBP(SymbolName, dpP0)

            Case "Chevron"
                ' Only LWaist 2 gives a facing; every other value, zero included, gets a
                ' waistband.
                If udtStyle.LWaist = 2 Then
                    SymbolName = "FacingWaist"
                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                Else
                    SymbolName = "Waistband"
                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                    If udtStyle.BeltLoops Then
                        SymbolName = "BeltLoops"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    End If

                End If

                ' The chevron zip is skipped for train style 2 and drawn only for back closure 4.
                ' The button symbol below is still placed for closure 4 under any train.
                If udtStyle.TrainStyle <> 2 Then
                    Select Case udtStyle.LClosure
                        Case 4 'ButtonZipper - Back Closure
                            SymbolName = "DressChevronZip" & sLength
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                    End Select
                End If

                Select Case udtStyle.LClosure
                    Case 4 'ButtonZipper - Back Closure
                        SymbolName = "ZipperButton"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    Case 5 'ButtonZipper - Side Closure
                        SymbolName = "SideZipperButton"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                End Select

            Case "Paper Bag"

                ' Only back closure 4 adds the paper bag zip and its skirt extension; other
                ' closure values add no waist or closure symbol for this style.
                Select Case udtStyle.LClosure
                    Case 4 'ButtonZipper - Back Closure

                        SymbolName = "PaperBagZip"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        SymbolName = "SkirtExt" & sLength
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                End Select

            Case "Dirndl"
                ' Dirndl always gets an elastic waist, and no closure or gathers symbol from this
                ' pass.
                SymbolName = "ElasticWaist"
                PlaceBackDrawingSymbolBP(SymbolName, dpP0)

            ' The empty branch keeps these styles out of Case Else, so they get no waist or
            ' closure symbols here. The faced-gathers pass and the passes after it still apply to
            ' them.
            Case "Sarong", "Crinoline", "Hoop Skirt"

            Case "Knife Pleats", "Slinky", "Swirl", "Eight Panel"

                ' Here LWaist 1, 6 and 8 give a waistband, 2 and 9 a facing, and 10 a waistband
                ' with no loops or closure. LWaist 7 and all other values place nothing in this
                ' group.
                Select Case udtStyle.LWaist
                    Case 1, 6, 8
                        SymbolName = "Waistband"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                        If udtStyle.BeltLoops Then
                            SymbolName = "BeltLoops"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        End If

                        Select Case udtStyle.LClosure
                            Case 4 'ButtonZipper - Back Closure
                                SymbolName = "ZipperButton"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                ' Back closure 4 adds both the button and the zipper picked by
                                ' sLength; side closure 5 adds only the side button.
                                SymbolName = "Zip" & sLength 'Add back zipper
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case 5 'ButtonZipper - Side Closure
                                SymbolName = "SideZipperButton"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        End Select

                    Case 2, 9
                        SymbolName = "FacingWaist"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                    Case 10
                        SymbolName = "Waistband"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                End Select


            Case Else

                ' For the remaining styles the closure is placed first and the waist finish
                ' second. Jeans and Hip Hugger use hip-level symbol variants throughout.
                Select Case udtStyle.LClosure
                    Case 4 'ButtonZipper
                        If ((udtStyleText.LStyle = "Jeans") Or (udtStyleText.LStyle = "Hip Hugger")) Then

                            Select Case udtStyle.LWaist
                                Case 1, 6, 7, 8
                                    SymbolName = "HipZipperButton"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            End Select

                            ' The hip zipper name is the sBClosure text, then Hip, then the
                            ' length. It is placed for Jeans and Hip Hugger with back closure 4
                            ' whatever the waist, while the button is limited to LWaist 1, 6, 7 or
                            ' 8.
                            SymbolName = sBClosure & "Hip" & sLength
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        Else
                            ' Other styles with back closure 4 get a high waist zipper for LWaist
                            ' 5 or a single button for LWaist 1, 6, 7 or 8. They also get the back
                            ' zipper unless train style 2 is set.
                            Select Case udtStyle.LWaist
                                Case 5 'High Waist Zipper
                                    SymbolName = "HighWaistZipper"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                Case 1, 6, 7, 8 'Separate Button
                                    SymbolName = "SngButton"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            End Select
                            If udtStyle.TrainStyle <> 2 Then
                                SymbolName = "Zip" & sLength 'Add back zipper
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            End If
                        End If

                    Case 5 'ButtonZipper - Side Closure
                        ' With side closure 5, Jeans and Hip Hugger get their own side button for
                        ' LWaist 1, 6, 7 or 8 only, and no hip zipper.
                        If ((udtStyleText.LStyle = "Jeans") Or (udtStyleText.LStyle = "Hip Hugger")) Then

                            Select Case udtStyle.LWaist
                                Case 1, 6, 7, 8
                                    SymbolName = "HipHuggerSideZipperButton"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            End Select

                        Else
                            Select Case udtStyleText.LStyle
                                Case "Swirl", "Eight Panel"

                                    Select Case udtStyle.LWaist
                                        Case 1, 6, 7, 8
                                            SymbolName = "SideZipperButton"
                                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                    End Select
                                Case Else
                                    Select Case udtStyle.LWaist
                                        Case 1, 6, 7, 8
                                            SymbolName = "SideZipperButton"
                                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                    End Select
                            End Select

                        End If

                End Select

                ' This waist pass repeats the band, facing and elastic choices, swapping each
                ' symbol for its HipHugger form when the style is Jeans or Hip Hugger.
                Select Case udtStyle.LWaist
                    Case 1, 6, 7, 8 'Belt With Hooks

                        If ((udtStyleText.LStyle = "Jeans") Or (udtStyleText.LStyle = "Hip Hugger")) Then
                            SymbolName = "HipHuggerWaistband"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                            If udtStyle.BeltLoops Then
                                SymbolName = "HipHuggerBeltLoops"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            End If

                        Else
                            SymbolName = "Waistband"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                            If udtStyle.BeltLoops Then
                                SymbolName = "BeltLoops"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            End If
                        End If

                    Case 2
                        If ((udtStyleText.LStyle = "Jeans") Or (udtStyleText.LStyle = "Hip Hugger")) Then
                            SymbolName = "HipHuggerFacingWaist"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        Else
                            SymbolName = "FacingWaist"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        End If

                    Case 3, 4
                        If ((udtStyleText.LStyle = "Jeans") Or (udtStyleText.LStyle = "Hip Hugger")) Then
                            SymbolName = "HipHuggerElasticWaist"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        Else
                            SymbolName = "ElasticWaist"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            ' Gathered skirts skip the extra gathers symbol; other styles get one
                            ' named from the WaistFit text.
                            If udtStyleText.LStyle <> "Gathered" Then 'Draw Gathers on back
                                SymbolName = udtStyleText.WaistFit & "Gathers"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            End If

                        End If

                    Case 5 'High Waist

                        SymbolName = "HighWaist"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                    Case 9
                        ' LWaist 9 with closure 3 gets only the facing; any other closure value
                        ' also adds the yoked waist line.
                        Select Case udtStyle.LClosure
                            Case 3
                                If ((udtStyleText.LStyle = "Jeans") Or (udtStyleText.LStyle = "Hip Hugger")) Then
                                    SymbolName = "HipHuggerFacingWaist"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                Else
                                    SymbolName = "FacingWaist"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                End If
                            Case Else
                                If ((udtStyleText.LStyle = "Jeans") Or (udtStyleText.LStyle = "Hip Hugger")) Then
                                    SymbolName = "HipHuggerFacingWaist"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                    SymbolName = "HipHuggerYokedWaist"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                Else
                                    SymbolName = "FacingWaist"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                    SymbolName = "YokedWaist"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                End If
                        End Select

                    Case 10 'Back Waistband with Side Closure

                        If ((udtStyleText.LStyle = "Jeans") Or (udtStyleText.LStyle = "Hip Hugger")) Then
                            SymbolName = "HipHuggerWaistband"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                            If udtStyle.BeltLoops Then
                                SymbolName = "HipHuggerBeltLoops"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            End If

                        Else
                            SymbolName = "Waistband"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                            If udtStyle.BeltLoops Then
                                SymbolName = "BeltLoops"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            End If
                        End If

                    Case 11 'Back Faced Waistband with Side Closure

                        If ((udtStyleText.LStyle = "Jeans") Or (udtStyleText.LStyle = "Hip Hugger")) Then
                            SymbolName = "HipHuggerFacingWaist"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        Else
                            SymbolName = "FacingWaist"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        End If

                End Select
        End Select

        ' Faced gathers depend only on LWaist 8 or 11. They are placed for every style and train
        ' setting, on top of whatever waist finish was placed above.
        Select Case udtStyle.LWaist
            Case 8, 11
                SymbolName = "FacedGathers"
                PlaceBackDrawingSymbolBP(SymbolName, dpP0)

        End Select

        Select Case udtStyleText.LStyle
            ' The hem shape is drawn for these styles only when there is no train. Gored gets it
            ' here even though it is not in the first pass's side-shape list.
            Case "Classic", "Gored", "Jeans", "Pull On", "Hip Hugger", "A-Line", "Inset Hem", "Asymmetrical", "Inset Panel"  'Get Base Seam Line Drawing
                If udtStyle.TrainStyle = cNoTrain Then
                    GetHemShapeBackDrawing()
                End If

            Case "Trouser Pleats"
                ' Trouser Pleats with numeric sweep 2 skip the hem shape, just as the same sweep
                ' test skips their torso darts.
                If udtStyle.HemlineSweep <> 2 Then
                    If udtStyle.TrainStyle = cNoTrain Then
                        GetHemShapeBackDrawing()
                    End If
                End If

            Case "Yoked"
                ' The yoke is chosen here by its text name rather than by the LYoke number used in
                ' the silhouette pass, so whether a yoked skirt gets a hem shape follows the text
                ' field alone.
                Select Case udtStyleText.LYoke
                    Case "Straight", "Gored"
                        If udtStyle.TrainStyle = cNoTrain Then
                            GetHemShapeBackDrawing()
                        End If
                End Select

        End Select

        ' Place back box pleat drawing (normally in cbBoxPleat)
        If udtStyle.CbBoxPleat Or udtStyle.BKickPleat Or udtStyle.SsBoxPleat Then
            ' Any one of the three pleat flags is enough, and GetBackBoxPleatDrawing is called
            ' only once even when several flags are set.
            GetBackBoxPleatDrawing()
        End If

        'Place Hemline Treatment
        If udtStyle.HemlineTreatment > 0 Then GetHemlineTreatmentBackDrawing()
        ' The pocket drawing is called for every skirt, after the hemline treatment, with no check
        ' of its own here.
        GetPantsPocketBackDrawing()

        ' Once all passes are done, the selection is cleared, the canvas is shown again and the
        ' view is zoomed to take in every placed symbol.
        gsDrawBackCAD.DeSelectAll()
        gsDrawBackCAD.Visible = True
        gsDrawBackCAD.ZoomAllTool()
    End Sub

End Module
