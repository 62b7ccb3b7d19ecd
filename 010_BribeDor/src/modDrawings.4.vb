' Builds the pants front view on the gsDrawFrontCAD canvas from the current style settings, then
' hands off to the back view. Every piece is a named drawing symbol placed at dpP0 through
' PlaceDrawingSymbolBP. Several symbol names are built from fixed text plus the sLength and
' sPantLeg strings. The method first places the body outline for the style in udtStyleText.LStyle
' and then runs a series of independent Select blocks for the hem, sailor extras, darts, waist and
' closure, and pockets. The canvas stays hidden while it is rebuilt, and GetPantsBackDrawing runs
' only after the front is finished and shown again.
Partial Module modDrawings

    Friend Sub GetPantsDrawing()
        ' Runs before any symbol name is built, because sLength and sPantLeg are passed here and
        ' are then used as suffixes in the names chosen below.
        GetDrawingLength(iLength, sLength, sPantLeg)
        ' The canvas is hidden and emptied so the front is rebuilt from nothing; it is not shown
        ' again until every symbol, including the pocket, has been placed.
        gsDrawFrontCAD.Visible = False
        gsDrawFrontCAD.ClearDrawing()
        'Get Pants Front Drawing
        Select Case udtStyleText.LStyle
            Case "Side Placket"
                SymbolName = "FittedLowerSide"
                PlaceDrawingSymbolBP(SymbolName, dpP0)
                SymbolName = "PantCrotch"
                PlaceDrawingSymbolBP(SymbolName, dpP0)
                SymbolName = "FrontCrotch"
                PlaceDrawingSymbolBP(SymbolName, dpP0)
                ' A PantsHemline value of 3 suppresses the length symbol. Any other value,
                ' including 0, adds one.
                If udtStyle.PantsHemline <> 3 Then
                    ' Length options 1 to 3 use the "Pants" prefix, and every other value falls
                    ' through to the straight slack outline. For example, option 5 gives
                    ' "SlackStraight" followed by sLength.
                    Select Case udtStyle.PantLenOption
                        Case 1 To 3
                            SymbolName = "Pants" & sLength
                        Case Else
                            SymbolName = "SlackStraight" & sLength
                    End Select
                    PlaceDrawingSymbolBP(SymbolName, dpP0)
                End If
            ' Shared branch for the fitted trouser family. Only Classic Jeans and Hip Huggers swap
            ' in the hip-hugger hip curve and crotch; the other styles in this list use the fitted
            ' side and the standard crotch.
            Case "Classic", "Classic Jeans", "Hip Huggers", "No Sideseam", "Chevron", "Stretch Yoke", "Sailor", "Bike Shorts", "Boyfriend", "No Ss Boyfriend"
                If udtStyleText.LStyle = "Classic Jeans" Or udtStyleText.LStyle = "Hip Huggers" Then
                    SymbolName = "HipHuggerHipCurve"
                    PlaceDrawingSymbolBP(SymbolName, dpP0)
                    SymbolName = "HipHuggerPantCrotch"
                    PlaceDrawingSymbolBP(SymbolName, dpP0)
                Else
                    SymbolName = "FittedLowerSide"
                    PlaceDrawingSymbolBP(SymbolName, dpP0)
                    SymbolName = "PantCrotch"
                    PlaceDrawingSymbolBP(SymbolName, dpP0)
                End If
                SymbolName = "FrontCrotch"
                PlaceDrawingSymbolBP(SymbolName, dpP0)
                ' The trouser overlay is added only when CrotchCut is 2. Every other CrotchCut
                ' value places nothing in this block.
                Select Case udtStyle.CrotchCut
                    Case 2
                        ' Options 1 to 4 take the overlay from the length. Longer options take it
                        ' from the leg style instead. For example, PantLegStyle 2 or 4 always
                        ' gives "TrousersTapered", while PantLegStyle 1 gives "Trousers" followed
                        ' by sPantLeg.
                        Select Case udtStyle.PantLenOption
                            Case 1 To 4
                                SymbolName = "Trousers" & sLength
                            Case Else
                                Select Case udtStyle.PantLegStyle
                                    Case 2, 4
                                        SymbolName = "TrousersTapered"
                                    Case Else
                                        SymbolName = "Trousers" & sPantLeg
                                End Select
                        End Select
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                End Select
                If udtStyle.PantsHemline <> 3 Then
                    Select Case udtStyle.PantLenOption
                        Case 1 To 3
                            SymbolName = "Pants" & sLength
                        Case Else
                            ' Unlike the simpler styles, the long hem for this family includes the
                            ' leg shape. For example, PantLenOption 6 gives "Slack" & sPantLeg &
                            ' sLength rather than a fixed "SlackStraight" name.
                            SymbolName = "Slack" & sPantLeg & sLength
                    End Select
                    PlaceDrawingSymbolBP(SymbolName, dpP0)
                End If
                ' The style-specific additions are placed after the shared outline and hem, so
                ' they are added on top of the common pieces.
                If udtStyleText.LStyle = "Bike Shorts" Then
                    SymbolName = "BikePants"
                    PlaceDrawingSymbolBP(SymbolName, dpP0)
                End If
                If udtStyleText.LStyle = "Chevron" Then
                    SymbolName = "Chevron" & sPantLeg
                    PlaceDrawingSymbolBP(SymbolName, dpP0)
                End If
            Case "Sweat Pants", "Dojo Pants"
                SymbolName = "FittedLowerSide"
                PlaceDrawingSymbolBP(SymbolName, dpP0)
                SymbolName = "PantCrotch"
                PlaceDrawingSymbolBP(SymbolName, dpP0)
                SymbolName = "FrontCrotch"
                PlaceDrawingSymbolBP(SymbolName, dpP0)
                ' This branch tests for PantsHemline = 0 instead of the "<> 3" test used
                ' elsewhere, so the sweat and dojo styles get a length symbol only for hemline 0.
                If udtStyle.PantsHemline = 0 Then
                    Select Case udtStyle.PantLenOption
                        Case 1 To 3
                            SymbolName = "Pants" & sLength
                        Case Else
                            SymbolName = "SlackStraight" & sLength
                    End Select
                    PlaceDrawingSymbolBP(SymbolName, dpP0)
                End If
            Case "Convertible"
                SymbolName = "FittedLowerSide"
                PlaceDrawingSymbolBP(SymbolName, dpP0)
                SymbolName = "PantCrotch"
                PlaceDrawingSymbolBP(SymbolName, dpP0)
                SymbolName = "FrontCrotch"
                PlaceDrawingSymbolBP(SymbolName, dpP0)
                ' The leg name comes first here, unlike the other composed names, where sPantLeg
                ' follows the prefix.
                SymbolName = sPantLeg & "Convertible"
                PlaceDrawingSymbolBP(SymbolName, dpP0)
            Case "Briefs"
                SymbolName = "FittedLowerSide"
                PlaceDrawingSymbolBP(SymbolName, dpP0)
                SymbolName = "PantCrotch"
                PlaceDrawingSymbolBP(SymbolName, dpP0)
                SymbolName = "Briefs"
                PlaceDrawingSymbolBP(SymbolName, dpP0)
            ' Boxers use a single complete symbol and no separate side or crotch pieces.
            Case "Boxers"
                SymbolName = "Boxers"
                PlaceDrawingSymbolBP(SymbolName, dpP0)
            Case "Work Out"
                SymbolName = "FittedLowerSide"
                PlaceDrawingSymbolBP(SymbolName, dpP0)
                SymbolName = "PantCrotch"
                PlaceDrawingSymbolBP(SymbolName, dpP0)
                SymbolName = "FrontCrotch"
                PlaceDrawingSymbolBP(SymbolName, dpP0)
                If udtStyle.PantsHemline <> 3 Then
                    Select Case udtStyle.PantLenOption
                        Case 1 To 3
                            SymbolName = "Pants" & sLength
                        Case Else
                            SymbolName = "SlackStraight" & sLength
                    End Select
                    PlaceDrawingSymbolBP(SymbolName, dpP0)
                End If
            Case "Panel"
                SymbolName = "FittedLowerSide"
                PlaceDrawingSymbolBP(SymbolName, dpP0)
                SymbolName = "PantCrotch"
                PlaceDrawingSymbolBP(SymbolName, dpP0)
                SymbolName = "PanelHipCurve"
                PlaceDrawingSymbolBP(SymbolName, dpP0)
                SymbolName = "FrontCrotch"
                PlaceDrawingSymbolBP(SymbolName, dpP0)
                ' The panel length piece is always placed, even when PantsHemline is 3 and the hem
                ' length symbol below is skipped.
                SymbolName = "PanelPant" & sLength
                PlaceDrawingSymbolBP(SymbolName, dpP0)
                If udtStyle.PantsHemline <> 3 Then
                    Select Case udtStyle.PantLenOption
                        Case 1 To 3
                            SymbolName = "Pants" & sLength
                        Case Else
                            SymbolName = "Slack" & sPantLeg & sLength
                    End Select
                    PlaceDrawingSymbolBP(SymbolName, dpP0)
                End If
            Case "Tights"
                ' Tights place their elastic waist here as part of the outline, before the shared
                ' waist block runs.
                SymbolName = "ElasticWaist"
                PlaceDrawingSymbolBP(SymbolName, dpP0)
                SymbolName = "PantCrotch"
                PlaceDrawingSymbolBP(SymbolName, dpP0)
                SymbolName = "FittedLowerSide"
                PlaceDrawingSymbolBP(SymbolName, dpP0)
                SymbolName = "FrontCrotch"
                PlaceDrawingSymbolBP(SymbolName, dpP0)
                If udtStyle.PantsHemline <> 3 Then
                    Select Case udtStyle.PantLenOption
                        Case 1 To 3
                            SymbolName = "Pants" & sLength
                        Case Else
                            ' The long length for tights uses the slim outline instead of the
                            ' straight one.
                            SymbolName = "SlackSlim" & sLength
                    End Select
                    PlaceDrawingSymbolBP(SymbolName, dpP0)
                End If
            Case "Bikini Briefs"
                SymbolName = "BikiniWaistline"
                PlaceDrawingSymbolBP(SymbolName, dpP0)
                ' Only leg styles 1, 2 and 3 add a leg-cut symbol. Any other value leaves the
                ' bikini with just its waistline.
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
                End Select
            Case "String Bikini"
                SymbolName = "StringBikini"
                PlaceDrawingSymbolBP(SymbolName, dpP0)
            Case "Running Shorts"
                SymbolName = "FittedLowerSide"
                PlaceDrawingSymbolBP(SymbolName, dpP0)
                SymbolName = "PantCrotch"
                PlaceDrawingSymbolBP(SymbolName, dpP0)
                SymbolName = "Briefs"
                PlaceDrawingSymbolBP(SymbolName, dpP0)
                SymbolName = "RunningShorts"
                PlaceDrawingSymbolBP(SymbolName, dpP0)
        End Select

        ' The hemline drawing is limited to the full-leg styles listed here. Briefs, boxers, both
        ' bikinis and running shorts get no hemline.
        Select Case udtStyleText.LStyle
            Case "Convertible", "Side Placket", "Sweat Pants", "Dojo Pants", "Classic", "Classic Jeans", "Hip Huggers", "Work Out", "Panel", "No Sideseam", "Stretch Yoke", "Tights", "Chevron", "Sailor", "Bike Shorts", "Boyfriend", "No Ss Boyfriend"
                GetPantsHemlineDrawing()
        End Select

        ' Sailor additions run after the hemline. The trouser overlay here is added regardless of
        ' CrotchCut, using the same length and leg-style choice as the CrotchCut 2 branch above.
        If udtStyleText.LStyle = "Sailor" Then
            SymbolName = "SailorPants"
            PlaceDrawingSymbolBP(SymbolName, dpP0)
            Select Case udtStyle.PantLenOption
                Case 1 To 4
                    SymbolName = "Trousers" & sLength
                Case Else
                    Select Case udtStyle.PantLegStyle
                        Case 2, 4
                            SymbolName = "TrousersTapered"
                        Case Else
                            SymbolName = "Trousers" & sPantLeg
                    End Select
            End Select
            PlaceDrawingSymbolBP(SymbolName, dpP0)
            ' LWaist 1 or 4 selects the waistband version of the sailor waist, and every other
            ' value selects the facing.
            If udtStyle.LWaist = 1 Or udtStyle.LWaist = 4 Then
                SymbolName = "SailorWaistband"
                PlaceDrawingSymbolBP(SymbolName, dpP0)
            Else
                SymbolName = "SailorWaistFacing"
                PlaceDrawingSymbolBP(SymbolName, dpP0)
            End If
        End If
        ' Front darts are limited to the styles listed here. Jeans, hip huggers, elastic and knit
        ' styles are drawn without them.
        Select Case udtStyleText.LStyle
            Case "Classic", "No Sideseam", "Chevron", "Convertible", "Boyfriend", "No Ss Boyfriend"
                GetPantFrontDarts()
        End Select
        Select Case udtStyleText.LStyle
            ' This Case is empty on purpose, so the bikini styles skip the waist and closure
            ' symbols entirely; their waistline was already placed with the outline.
            Case "Bikini Briefs", "String Bikini"
            Case "Stretch Yoke"
                SymbolName = "StretchYoke"
                PlaceDrawingSymbolBP(SymbolName, dpP0)
            Case "Work Out"
                SymbolName = "WorkOutWaist"
                PlaceDrawingSymbolBP(SymbolName, dpP0)
                SymbolName = "FacingWaist"
                PlaceDrawingSymbolBP(SymbolName, dpP0)
            ' Every remaining style, including any name not listed elsewhere, gets its waist from
            ' LWaist. LWaist values outside 1 to 8 place no waist symbol.
            Case Else
                Select Case udtStyle.LWaist
                    ' Waist values 1, 4 and 6 share the zipper or hip-hugger waistband. The
                    ' hip-hugger variants keep the belt loops and fly pieces lined up with the
                    ' lower hip-hugger waist.
                    Case 1, 4, 6
                        If udtStyleText.LStyle = "Classic Jeans" Or udtStyleText.LStyle = "Hip Huggers" Then
                            SymbolName = "HipHuggerWaist"
                            PlaceDrawingSymbolBP(SymbolName, dpP0)
                            ' Belt loops are added only when BeltLoops is set, independent of the
                            ' closure chosen below.
                            If udtStyle.BeltLoops Then
                                SymbolName = "HipHuggerBeltLoops"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                            End If
                            ' Closures 8 and 9 add both the fly and the waistband fly extension, 3
                            ' adds only the extension, and 7 adds a side zipper. Any other closure
                            ' adds nothing.
                            Select Case udtStyle.LClosure
                                Case 8, 9
                                    SymbolName = "HipHuggerFlyFront"
                                    PlaceDrawingSymbolBP(SymbolName, dpP0)
                                    SymbolName = "HipWaistbandFlyFront"
                                    PlaceDrawingSymbolBP(SymbolName, dpP0)
                                Case 3
                                    SymbolName = "HipWaistbandFlyFront"
                                    PlaceDrawingSymbolBP(SymbolName, dpP0)
                                Case 7
                                    SymbolName = "HipHuggerSideZipper"
                                    PlaceDrawingSymbolBP(SymbolName, dpP0)
                            End Select
                        Else
                            SymbolName = "ZipperWaist"
                            PlaceDrawingSymbolBP(SymbolName, dpP0)
                            If udtStyle.BeltLoops Then
                                SymbolName = "BeltLoops"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                            End If
                            Select Case udtStyle.LClosure
                                ' The same closure mapping applies to the standard waistband,
                                ' using the non-hip-hugger symbol names.
                                Case 8, 9
                                    SymbolName = "FlyFront"
                                    PlaceDrawingSymbolBP(SymbolName, dpP0)
                                    SymbolName = "WaistbandFlyFront"
                                    PlaceDrawingSymbolBP(SymbolName, dpP0)
                                Case 3
                                    SymbolName = "WaistbandFlyFront"
                                    PlaceDrawingSymbolBP(SymbolName, dpP0)
                                Case 7
                                    SymbolName = "SideZipper"
                                    PlaceDrawingSymbolBP(SymbolName, dpP0)
                            End Select
                        End If
                    ' A faced waist has no waistband, so closure 3 places nothing here; only 7
                    ' (side zipper) and 8 or 9 (fly) add a symbol.
                    Case 2
                        If udtStyleText.LStyle = "Classic Jeans" Or udtStyleText.LStyle = "Hip Huggers" Then
                            SymbolName = "HipHuggerFacingWaist"
                            PlaceDrawingSymbolBP(SymbolName, dpP0)
                            Select Case udtStyle.LClosure
                                ' The hip-hugger facing still uses the ordinary SideZipper symbol,
                                ' while its fly uses the hip-hugger version.
                                Case 7
                                    SymbolName = "SideZipper"
                                    PlaceDrawingSymbolBP(SymbolName, dpP0)
                                Case 8, 9
                                    SymbolName = "HipHuggerFlyFront"
                                    PlaceDrawingSymbolBP(SymbolName, dpP0)
                            End Select
                        Else
                            SymbolName = "FacingWaist"
                            PlaceDrawingSymbolBP(SymbolName, dpP0)
                            Select Case udtStyle.LClosure
                                Case 7
                                    SymbolName = "SideZipper"
                                    PlaceDrawingSymbolBP(SymbolName, dpP0)
                                Case 8, 9
                                    SymbolName = "FlyFront"
                                    PlaceDrawingSymbolBP(SymbolName, dpP0)
                            End Select
                        End If
                    ' The ribbing waist uses the same closure mapping as the faced waist: 7 adds a
                    ' side zipper and 8 or 9 add a fly.
                    Case 8
                        SymbolName = "RibbingWaist"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                        Select Case udtStyle.LClosure
                            Case 7
                                SymbolName = "SideZipper"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                            Case 8, 9
                                SymbolName = "FlyFront"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                        End Select
                    ' Elastic waist values 3, 5 and 7 share this branch. The hip-hugger styles get
                    ' a single elastic symbol with no gathers or closure.
                    Case 3, 5, 7
                        If udtStyleText.LStyle = "Classic Jeans" Or udtStyleText.LStyle = "Hip Huggers" Or udtStyleText.LStyle = "Jeans" Then
                            SymbolName = "HipHuggerElasticWaist"
                            PlaceDrawingSymbolBP(SymbolName, dpP0)
                        Else
                            Select Case udtStyleText.LStyle
                                ' The dojo style gets its own waist and skips the gathers,
                                ' drawstring and closure symbols.
                                Case "Dojo Pants"
                                    SymbolName = "DojoWaist"
                                    PlaceDrawingSymbolBP(SymbolName, dpP0)
                                Case Else
                                    SymbolName = "ElasticWaist"
                                    PlaceDrawingSymbolBP(SymbolName, dpP0)
                                    SymbolName = "ElasticGathers"
                                    PlaceDrawingSymbolBP(SymbolName, dpP0)
                                    ' Only LWaist 7 adds the drawstring, so values 3 and 5 draw
                                    ' elastic and gathers without it.
                                    If udtStyle.LWaist = 7 Then
                                        SymbolName = "Drawstring"
                                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                                    End If
                                    Select Case udtStyle.LClosure
                                        Case 7
                                            SymbolName = "SideZipper"
                                            PlaceDrawingSymbolBP(SymbolName, dpP0)
                                        Case 8, 9
                                            SymbolName = "FlyFront"
                                            PlaceDrawingSymbolBP(SymbolName, dpP0)
                                    End Select
                            End Select
                        End If
                End Select
        End Select
        ' A pocket drawing is added only for a positive LPocket, so 0 or a negative value leaves
        ' the front without pockets.
        If udtStyle.LPocket > 0 Then GetPantsPocketDrawing()
        ' Selection is cleared and the view is fitted before the canvas is shown, and it is fitted
        ' again once it is visible.
        gsDrawFrontCAD.DeSelectAll()
        gsDrawFrontCAD.ZoomAllTool()
        gsDrawFrontCAD.Visible = True
        gsDrawFrontCAD.ZoomAllTool()
        ' The back view is built only after the front is complete and visible again, so the two
        ' views are produced in a fixed order on every call.
        GetPantsBackDrawing()
    End Sub
End Module
