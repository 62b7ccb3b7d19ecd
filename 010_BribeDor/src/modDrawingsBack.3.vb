' Builds the back view of a pants or jumpsuit pattern in the gsDrawBackCAD drawing. It picks named
' symbols from the current style settings and places each one at dpP0 through
' PlaceBackDrawingSymbolBP. Both routines call GetDrawingLength first, so that sLength and
' sPantLeg can be joined into symbol names such as "Pants" + sLength. GetPantsBackDrawing hides
' and clears the canvas, lays down the body symbols for the style in udtStyleText.LStyle, then
' adds hemline, darts, waist, gusset and pockets in that order before deselecting, zooming and
' showing the canvas again. GetJumpsuitPantsBackDrawing neither clears nor hides the canvas, so
' its leg symbols are added to whatever the back drawing already holds.
Imports CADEngineCameo.NET

Partial Module modDrawingsBack

    ''' <summary>
    ''' Adds only the leg part of a jumpsuit back: a trouser line, a hem-length line, the hemline
    ''' and the pockets. Nothing is cleared first, so any bodice symbols already on the canvas stay
    ''' in place.
    ''' </summary>
    Friend Sub GetJumpsuitPantsBackDrawing()

        ' Must run before any name is built from sLength or sPantLeg, because every length- or
        ' leg-dependent symbol below is chosen by string concatenation.
        GetDrawingLength(iLength, sLength, sPantLeg)

        ' Dart styles 5 and 6 extend the princess seam down the leg, so a trouser line is always
        ' placed for them; every other dart style gets a trouser line only when the crotch cut
        ' asks for one.
        Select Case udtStyle.BDarts
            Case 5, 6 'Princess, Bias
                SymbolName = "PrincessPant"
                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                Select Case udtStyle.PantLenOption
                    ' PantLenOption 1 to 4 picks the trouser line by length; any other value falls
                    ' through to the leg-style choice below.
                    Case 1, 2, 3, 4
                        SymbolName = "Trousers" + sLength
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    Case Else
                        Select Case udtStyle.PantLegStyle
                            ' Leg styles 2 and 4 share one tapered symbol whatever sPantLeg holds.
                            ' For example, PantLenOption 5 with PantLegStyle 2 places
                            ' "TrousersTapered", while PantLegStyle 1 places "Trousers" +
                            ' sPantLeg.
                            Case 2, 4
                                SymbolName = "TrousersTapered"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case Else
                                SymbolName = "Trousers" + sPantLeg
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        End Select
                End Select

            Case Else
                ' Only CrotchCut 2 gets a trouser line here; any other value adds no trouser
                ' symbol for these dart styles.
                Select Case udtStyle.CrotchCut
                    Case 2
                        Select Case udtStyle.PantLenOption
                            Case 1, 2, 3, 4
                                SymbolName = "Trousers" + sLength
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case Else
                                Select Case udtStyle.PantLegStyle
                                    Case 2, 4
                                        SymbolName = "TrousersTapered"
                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                    Case Else
                                        SymbolName = "Trousers" + sPantLeg
                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                End Select
                        End Select
                End Select
        End Select

        ' Hemline options 3 and 5 both suppress the length line here, whereas GetPantsBackDrawing
        ' suppresses only 3. Note the ranges differ from the trouser choice above: PantLenOption 4
        ' gave "Trousers" + sLength there but gives "Slack" + sPantLeg + sLength here, because the
        ' "Pants" names cover only 1 to 3.
        If udtStyle.PantsHemline <> 3 And udtStyle.PantsHemline <> 5 Then
            Select Case udtStyle.PantLenOption
                Case 1, 2, 3
                    SymbolName = "Pants" + sLength
                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                Case Else
                    SymbolName = "Slack" + sPantLeg + sLength
                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
            End Select
        End If
        ' The hemline and pocket helpers run for every jumpsuit, whichever branches were taken
        ' above.
        GetPantsBackHemlineDrawing()
        GetPantsPocketBackDrawing()

        ' Clears the selection before fitting the view to the drawing extents; the result is
        ' stored in bReturnVal and not tested here.
        bReturnVal = gsDrawBackCAD.DeSelectAll
        gsDrawBackCAD.ZoomAllTool()

    End Sub

    ''' <summary>
    ''' Rebuilds the whole pants back drawing from scratch for the current style. The branch for
    ''' each style places its body symbols, and later sections add hemline, darts and waist
    ''' according to separate lists of style names.
    ''' </summary>
    Friend Sub GetPantsBackDrawing()

        GetDrawingLength(iLength, sLength, sPantLeg)

        ' The canvas stays hidden while it is cleared and rebuilt, and is made visible again only
        ' at the end of the method.
        gsDrawBackCAD.Visible = False
        gsDrawBackCAD.ClearDrawing()

        ' Styles are matched by exact text. A style name not listed here places no body symbols,
        ' but the waist Case Else, the gusset and the pockets still run for it.
        Select Case udtStyleText.LStyle

            Case "Classic", "Classic Jeans", "Hip Huggers", "No Sideseam", "Chevron", "Stretch Yoke", "Sailor", "Bike Shorts",
            "Boyfriend", "No Ss Boyfriend"

                ' Classic Jeans and Hip Huggers use their own hip curve and crotch symbols; the
                ' other styles in this group share the fitted side and crotch.
                If udtStyleText.LStyle = "Classic Jeans" Or udtStyleText.LStyle = "Hip Huggers" Then
                    SymbolName = "HipHuggerHipCurve"
                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    SymbolName = "HipHuggerPantCrotch"
                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                Else
                    SymbolName = "FittedLowerSide"
                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    SymbolName = "PantCrotch"
                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                End If
                SymbolName = "BackCrotch"
                PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                Select Case udtStyleText.LStyle
                    ' Only Classic Jeans adds a back yoke among the styles in this group.
                    Case "Classic Jeans"
                        SymbolName = "JeansYoke"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                End Select
                ' Same trouser-line choice as in the jumpsuit routine: length-based for
                ' PantLenOption 1 to 4, otherwise tapered for leg styles 2 and 4 or named by
                ' sPantLeg.
                Select Case udtStyle.CrotchCut
                    Case 2
                        Select Case udtStyle.PantLenOption
                            Case 1, 2, 3, 4
                                SymbolName = "Trousers" + sLength
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case Else
                                Select Case udtStyle.PantLegStyle
                                    Case 2, 4
                                        SymbolName = "TrousersTapered"
                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                    Case Else
                                        SymbolName = "Trousers" + sPantLeg
                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                End Select
                        End Select
                End Select
                ' Here only hemline option 3 suppresses the length line.
                If udtStyle.PantsHemline <> 3 Then
                    Select Case udtStyle.PantLenOption
                        Case 1, 2, 3
                            SymbolName = "Pants" + sLength
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        Case Else
                            SymbolName = "Slack" + sPantLeg + sLength
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    End Select
                End If
                ' Bike Shorts and Chevron each add one extra symbol on top of the shared group
                ' symbols; Chevron's depends on sPantLeg.
                If udtStyleText.LStyle = "Bike Shorts" Then
                    SymbolName = "BikePants"
                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                End If
                If udtStyleText.LStyle = "Chevron" Then
                    SymbolName = "Chevron" + sPantLeg
                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                End If
                ' LClosure 11 adds a side-seam placket line; Work Out applies the same rule, and
                ' Side Placket places it unconditionally.
                If udtStyle.LClosure = 11 Then
                    SymbolName = "SsPlacketFitted"
                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                End If

            Case "Sweat Pants", "Dojo Pants"
                SymbolName = "FittedLowerSide"
                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                SymbolName = "PantCrotch"
                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                SymbolName = "BackCrotch"
                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                ' These two styles draw the length line only when PantsHemline is exactly 0, which
                ' is stricter than the <> 3 test used by the other styles. Their long version uses
                ' "SlackStraight" and ignores sPantLeg.
                If udtStyle.PantsHemline = 0 Then
                    Select Case udtStyle.PantLenOption
                        Case 1, 2, 3
                            SymbolName = "Pants" + sLength
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        Case Else
                            SymbolName = "SlackStraight" + sLength
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    End Select
                End If

            Case "Convertible"
                SymbolName = "FittedLowerSide"
                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                SymbolName = "PantCrotch"
                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                SymbolName = "BackCrotch"
                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                ' The leg name comes first here ("<leg>ConvertibleBack"), the reverse of the
                ' "Trousers" + sPantLeg pattern used elsewhere.
                SymbolName = sPantLeg + "ConvertibleBack"
                PlaceBackDrawingSymbolBP(SymbolName, dpP0)

            ' Briefs skip BackCrotch and place WaistDart1 directly; they are not in the dart list
            ' below, so GetPantBackDarts is not called for them.
            Case "Briefs"
                SymbolName = "FittedLowerSide"
                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                SymbolName = "PantCrotch"
                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                SymbolName = "Briefs"
                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                SymbolName = "WaistDart1"
                PlaceBackDrawingSymbolBP(SymbolName, dpP0)

            Case "Boxers"
                ' A single symbol carries the whole boxers back; Boxers get no hemline or darts in
                ' the later sections.
                SymbolName = "BoxersBack"
                PlaceBackDrawingSymbolBP(SymbolName, dpP0)

            Case "Work Out"
                SymbolName = "FittedLowerSide"
                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                SymbolName = "PantCrotch"
                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                SymbolName = "BackCrotch"
                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                If udtStyle.PantsHemline <> 3 Then
                    Select Case udtStyle.PantLenOption
                        Case 1, 2, 3
                            SymbolName = "Pants" + sLength
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        Case Else
                            SymbolName = "SlackStraight" + sLength
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    End Select
                End If
                If udtStyle.LClosure = 11 Then
                    SymbolName = "SsPlacketFitted"
                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                End If

            Case "Side Placket"
                ' Side Placket always places the fitted placket line, plus a length-specific
                ' placket after the length line.
                SymbolName = "SsPlacketFitted"
                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                SymbolName = "FittedLowerSide"
                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                SymbolName = "PantCrotch"
                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                SymbolName = "BackCrotch"
                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                If udtStyle.PantsHemline <> 3 Then
                    Select Case udtStyle.PantLenOption
                        Case 1, 2, 3
                            SymbolName = "Pants" + sLength
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        Case Else
                            SymbolName = "Slack" + sPantLeg + sLength
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    End Select
                End If
                SymbolName = "SsPlacket" + sLength
                PlaceBackDrawingSymbolBP(SymbolName, dpP0)

            Case "Panel"
                SymbolName = "FittedLowerSide"
                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                SymbolName = "PantCrotch"
                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                SymbolName = "PanelHipCurve"
                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                SymbolName = "BackCrotch"
                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                ' Panel adds a length-dependent panel seam in addition to the usual length line.
                SymbolName = "PanelPant" + sLength
                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                If udtStyle.PantsHemline <> 3 Then
                    Select Case udtStyle.PantLenOption
                        Case 1, 2, 3
                            SymbolName = "Pants" + sLength
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        Case Else
                            SymbolName = "Slack" + sPantLeg + sLength
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    End Select
                End If

            Case "Tights"
                ' Tights place ElasticWaist here. The waist section below also runs for Tights, so
                ' a second waist symbol may be added depending on LWaist.
                SymbolName = "ElasticWaist"
                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                SymbolName = "PantCrotch"
                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                SymbolName = "FittedLowerSide"
                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                SymbolName = "BackCrotch"
                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                If udtStyle.PantsHemline <> 3 Then
                    Select Case udtStyle.PantLenOption
                        Case 1, 2, 3
                            SymbolName = "Pants" + sLength
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        Case Else
                            ' Long tights use the "SlackSlim" line, which ignores sPantLeg.
                            SymbolName = "SlackSlim" + sLength
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    End Select
                End If

            Case "Bikini Briefs"
                SymbolName = "BikiniWaistline"
                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                ' Only leg styles 1 to 3 get a leg-cut symbol; any other value leaves the bikini
                ' with just its waistline.
                Select Case udtStyle.LeotardLegStyle
                    Case 1
                        SymbolName = "HipCutFitted"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    Case 2
                        SymbolName = "HighCutFitted"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    Case 3
                        SymbolName = "ThighCutFitted"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                End Select

            Case "String Bikini"
                ' Like Bikini Briefs, this style is skipped by the waist section below, since its
                ' single symbol already holds the waist.
                SymbolName = "StringBikini"
                PlaceBackDrawingSymbolBP(SymbolName, dpP0)

            Case "Running Shorts"
                ' Running Shorts reuse the Briefs symbol and are excluded from the hemline, dart
                ' and special-waist lists below.
                SymbolName = "FittedLowerSide"
                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                SymbolName = "PantCrotch"
                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                SymbolName = "Briefs"
                PlaceBackDrawingSymbolBP(SymbolName, dpP0)

        End Select

        'Style Back Hemline
        Select Case udtStyleText.LStyle
            ' This list must stay in step with the style branches above. Briefs, Boxers, Bikini
            ' Briefs, String Bikini and Running Shorts are left out and get no back hemline.
            Case "Convertible", "Sweat Pants", "Dojo Pants", "Side Placket", "Classic", "Classic Jeans", "Hip Huggers",
            "Work Out", "Panel", "No Sideseam", "Stretch Yoke", "Tights", "Chevron", "Sailor", "Bike Shorts", "Boyfriend",
            "No Ss Boyfriend"
                GetPantsBackHemlineDrawing()
            Case Else
                'No Back Hemline for these styles
        End Select

        'Style Darts
        Select Case udtStyleText.LStyle
            ' Back darts come from GetPantBackDarts only for these six styles; Briefs get their
            ' single dart from the branch above instead.
            Case "Classic", "Chevron", "No Sideseam", "Convertible", "Boyfriend", "No Ss Boyfriend"
                GetPantBackDarts()
            Case Else
                'No Back Darts for these styles
        End Select

        'Style Waist 
        Select Case udtStyleText.LStyle
            ' The bikini styles placed their waistline in their own branches, and Stretch Yoke
            ' replaces the waist with its yoke, so LWaist is ignored for these three.
            Case "Bikini Briefs", "String Bikini"
                'Already done
            Case "Stretch Yoke"
                SymbolName = "StretchYoke"
                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
            Case Else
                ' LWaist 1, 5 and 6 give a zipper-type waistband with optional belt loops and
                ' closure extras, 2 gives a facing, 8 gives ribbing, and 3, 4 and 7 give an
                ' elastic waist. Any other value places no waist symbol.
                Select Case udtStyle.LWaist
                    Case 1, 5, 6
                        If udtStyleText.LStyle = "Classic Jeans" Or udtStyleText.LStyle = "Hip Huggers" Then
                            SymbolName = "HipHuggerWaist"   'no underlines for Hip Huggers
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            If udtStyle.BeltLoops Then
                                SymbolName = "HipHuggerBeltLoops"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            End If
                            ' LClosure 6 adds a fly-front band extension and 13 adds a side
                            ' gusset; the hip-hugger and regular branches use parallel symbol
                            ' names for these.
                            If udtStyle.LClosure = 6 Then
                                SymbolName = "HipWaistbandFlyFront"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            ElseIf udtStyle.LClosure = 13 Then
                                SymbolName = "HipHuggerSideGusset"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            End If
                        Else
                            SymbolName = "ZipperWaist"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            If udtStyle.BeltLoops Then
                                SymbolName = "BeltLoops"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            End If
                            If udtStyle.LClosure = 6 Then
                                SymbolName = "WaistbandFlyFront"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            ElseIf udtStyle.LClosure = 13 Then
                                SymbolName = "SideGusset"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            End If
                        End If
                    Case 2
                        If udtStyleText.LStyle = "Classic Jeans" Or udtStyleText.LStyle = "Hip Huggers" Then
                            SymbolName = "HipHuggerFacingWaist"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        Else
                            SymbolName = "FacingWaist"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        End If
                    Case 8
                        SymbolName = "RibbingWaist"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    Case 3, 4, 7
                        Select Case udtStyleText.LStyle
                            ' Dojo Pants use the zipper waistband symbol even for the elastic-type
                            ' LWaist values.
                            Case "Dojo Pants"
                                SymbolName = "ZipperWaist"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case Else
                                SymbolName = "ElasticWaist"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        End Select
                End Select
        End Select

        'Pants Gusset
        If udtStyle.PantGusset Then
            ' The gusset is added for any style with PantGusset set, including those whose branch
            ' placed no crotch symbols.
            SymbolName = "PantGusset"
            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
        End If

        'Pockets
        GetPantsPocketBackDrawing()

        ' Selection is cleared and the view is fitted before the canvas is shown. The zoom is then
        ' repeated once the canvas is visible.
        bReturnVal = gsDrawBackCAD.DeSelectAll
        gsDrawBackCAD.ZoomAllTool()

        gsDrawBackCAD.Visible = True
        gsDrawBackCAD.ZoomAllTool()

    End Sub

End Module
