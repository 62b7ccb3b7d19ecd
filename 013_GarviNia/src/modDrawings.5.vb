' Builds the front pant sketch on the gsDrawFrontCAD canvas by stacking named drawing symbols,
' then starts the back sketch. Every symbol is placed at the same point dpP0, so the picture is
' built by overlaying finished parts rather than by positioning them. The symbol names are chosen
' from the style record (udtStyle for numeric options, udtStyleText for text options) and the
' sLength and sPantLeg suffixes. The canvas is hidden and cleared first, then filled with body
' pieces, hemline, sailor extras, darts, waist treatment, gathers and pockets in that order, and
' is shown and zoomed before GetPantsBackDrawing runs.
Option Strict Off
Option Explicit On

Imports CADEngineCameo.NET

Partial Module modDrawings

	''' <summary>
	''' Takes no parameters and returns nothing; all input comes from the shared style records and
	''' length variables, and all output goes onto the front canvas before the back sketch is drawn.
	''' </summary>
	Friend Sub GetPantsDrawing()

		'CALLS THE SYMBOLS TO BUILD THE FRONT PANT SKETCH
		'Call GetPantsDrawing some time after you have GetMeasurements complete.

        GetDrawingLength(iLength, sLength, sPantLeg, sClosure, sBClosure)
		'THIS IS THE TAG TO TURN THE DRAWING SCREEN ON OR OFF
        gsDrawFrontCAD.Visible = False
        ' Clearing before placing means each call redraws the whole front from scratch, so calling
        ' this again after a style change does not leave symbols from the earlier style underneath
        ' the new ones.
        gsDrawFrontCAD.ClearDrawing()


        ' First pass: chooses the body, crotch and leg-length symbols for the style named in
        ' LStyle; a style name not listed in any Case places nothing here, though later passes may
        ' still add waist and pocket symbols.
        Select Case udtStyleText.LStyle
            Case "Side Placket"
                ' SymbolName is reassigned before every placement, so each PlaceDrawingSymbolBP
                ' call depends only on the name set on the line just before it.
                SymbolName = "FittedLowerSide"
                PlaceDrawingSymbolBP(SymbolName, dpP0)

                SymbolName = "PantCrotch"
                PlaceDrawingSymbolBP(SymbolName, dpP0)

                'FRONT CROTCH
                SymbolName = "FrontCrotch"
                PlaceDrawingSymbolBP(SymbolName, dpP0)
                'LENGTH
                Select Case udtStyle.PantLenOption
                    ' Length options 1 to 3 take the "Pants" family and every other value takes
                    ' the "Straight" family; for example PantLenOption 2 places "Pants" & sLength,
                    ' while 5 places "Straight" & sLength.
                    Case 1, 2, 3
                        SymbolName = "Pants" & sLength
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                    Case Else
                        SymbolName = "Straight" & sLength
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                End Select
            ' Culottes draw the front crotch before the lower side and crotch, then a
            ' length-specific culotte shape.
            Case "Culottes"

                'FRONT CROTCH
                SymbolName = "FrontCrotch"
                PlaceDrawingSymbolBP(SymbolName, dpP0)

                SymbolName = "FittedLowerSide"
                PlaceDrawingSymbolBP(SymbolName, dpP0)

                SymbolName = "PantCrotch"
                PlaceDrawingSymbolBP(SymbolName, dpP0)

                SymbolName = "Culottes" & sLength
                PlaceDrawingSymbolBP(SymbolName, dpP0)

                ' With LDarts = 3 a pleated culotte overlay for the same length is added on top of
                ' the plain culotte symbol; any other dart value leaves only the plain shape.
                If udtStyle.LDarts = 3 Then
                    SymbolName = "PleatedCulottes" & sLength
                    PlaceDrawingSymbolBP(SymbolName, dpP0)
                End If

            ' The largest group shares one path; only the hip-hugger check, the Sailor check, the
            ' Inset Panel check and the darts test below make the styles differ within it.
            Case "Classic", "Classic Jeans", "Hip Huggers", "Pull On", "No Sideseam", "Inset Panel", "Stretch Yoke", "Sailor", "Boyfriend", "No Ss Boyfriend"

                ' A skort panel replaces the whole pant front for these styles: only the lower
                ' side and a skort shape named from SkirtWrapShape and sLength are placed, and the
                ' crotch, trouser, dart, pocket-panel and length steps in the Else branch are all
                ' skipped.
                If udtStyle.SkortPanel = True Then
                    SymbolName = "FittedLowerSide"
                    PlaceDrawingSymbolBP(SymbolName, dpP0)

                    SymbolName = "Skort" & udtStyleText.SkirtWrapShape & sLength
                    PlaceDrawingSymbolBP(SymbolName, dpP0)
                Else

                    'FRONT CROTCH
                    SymbolName = "FrontCrotch"
                    PlaceDrawingSymbolBP(SymbolName, dpP0)

                    ' Classic Jeans and Hip Huggers use the lower-rise hip curve and crotch pair;
                    ' the other styles in this group use the fitted lower side and standard crotch
                    ' instead.
                    If udtStyleText.LStyle = "Classic Jeans" Or udtStyleText.LStyle = "Hip Huggers" Or udtStyleText.LStyle = "Jeans" Then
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

                    ' Only CrotchCut 2 adds a trouser leg here; any other crotch cut adds nothing
                    ' at this step.
                    Select Case udtStyle.CrotchCut
                        Case 2
                            ' This test uses 1 to 4, one wider than the 1 to 3 range used for the
                            ' "Pants" length symbols, so PantLenOption 4 places "Trousers" &
                            ' sLength here but sPantLeg & sLength in the length step below.
                            Select Case udtStyle.PantLenOption
                                Case 1, 2, 3, 4
                                    SymbolName = "Trousers" & sLength
                                    PlaceDrawingSymbolBP(SymbolName, dpP0)
                                Case Else
                                    ' When the length option is above 4, the leg is chosen by
                                    ' PantLegStyle: 2 or 4 gives the single "TrousersTapered"
                                    ' symbol with no suffix, and any other value gives "Trousers"
                                    ' & sPantLeg.
                                    Select Case udtStyle.PantLegStyle
                                        Case 2, 4
                                            SymbolName = "TrousersTapered"
                                            PlaceDrawingSymbolBP(SymbolName, dpP0)
                                        Case Else
                                            SymbolName = "Trousers" & sPantLeg
                                            PlaceDrawingSymbolBP(SymbolName, dpP0)
                                    End Select
                            End Select
                    End Select

                    ' LDarts = 4 adds princess-line waist darts and runs the same trouser-leg
                    ' selection as the CrotchCut 2 step, so with both settings that trouser symbol
                    ' is placed twice at the same point.
                    If udtStyle.LDarts = 4 Then
                        'THIS COVERS THE WAISTBAND DARTS
                        If udtStyleText.LStyle = "Classic Jeans" Or udtStyleText.LStyle = "Hip Huggers" Or udtStyleText.LStyle = "Jeans" Then
                            SymbolName = "PrincessHipHugger"
                            PlaceDrawingSymbolBP(SymbolName, dpP0)
                        Else
                            ' Sailor is excluded from the princess waist darts here and gets its
                            ' own waist parts in the later Sailor pass.
                            If udtStyleText.LStyle <> "Sailor" Then
                                SymbolName = "PrincessWaist"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                            End If
                        End If
                        'PANT LEG STYLE
                        Select Case udtStyle.PantLenOption
                            Case 1, 2, 3, 4
                                SymbolName = "Trousers" & sLength
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                            Case Else
                                Select Case udtStyle.PantLegStyle
                                    Case 2, 4
                                        SymbolName = "TrousersTapered"
                                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                                    Case Else
                                        SymbolName = "Trousers" & sPantLeg
                                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                                End Select
                        End Select
                    End If


                    'POCKET INFO

                    If udtStyleText.LStyle = "Inset Panel" Then
                        ' The inset panel outline is an extra overlay; the rest of the Inset Panel
                        ' front follows the same path as Classic.
                        SymbolName = "InsetPanel"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                    End If

                    ' Hemline values 5 and 14 suppress the length symbol entirely, so the leg
                    ' outline for those hems comes only from GetPantsHemlineDrawing later.
                    If udtStyle.PantsHemline <> 5 And udtStyle.PantsHemline <> 14 Then
                        'LENGTH
                        Select Case udtStyle.PantLenOption
                            ' Here the fallback is sPantLeg & sLength rather than a fixed
                            ' "Straight" prefix, so the leg style chosen by GetDrawingLength
                            ' decides the shape for options outside 1 to 3.
                            Case 1, 2, 3
                                SymbolName = "Pants" & sLength
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                            Case Else
                                SymbolName = sPantLeg & sLength
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                        End Select
                    End If
                End If

            ' Sweat and Dojo pants share one front; they differ only in the waist symbol chosen in
            ' the waistband pass.
            Case "Sweat Pants", "Dojo Pants"

                'FRONT CROTCH
                SymbolName = "FrontCrotch"
                PlaceDrawingSymbolBP(SymbolName, dpP0)

                SymbolName = "FittedLowerSide"
                PlaceDrawingSymbolBP(SymbolName, dpP0)

                SymbolName = "PantCrotch"
                PlaceDrawingSymbolBP(SymbolName, dpP0)

                'LENGTH
                Select Case udtStyle.PantsHemline
                    Case 0
                        Select Case udtStyle.PantLenOption
                            Case 1, 2, 3
                                SymbolName = "Pants" & sLength
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                            Case Else
                                SymbolName = "Straight" & sLength
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                        End Select
                End Select

            ' Contoured uses one fixed symbol with no length suffix, and this style is not passed
            ' to the hemline drawing below.
            Case "Contoured"
                'FRONT CROTCH
                SymbolName = "FrontCrotch"
                PlaceDrawingSymbolBP(SymbolName, dpP0)

                SymbolName = "FittedLowerSide"
                PlaceDrawingSymbolBP(SymbolName, dpP0)

                SymbolName = "PantCrotch"
                PlaceDrawingSymbolBP(SymbolName, dpP0)

                SymbolName = "Contoured"
                PlaceDrawingSymbolBP(SymbolName, dpP0)

            ' Pegged pants skip the fitted lower side and take their side and leg shape from the
            ' length-specific peg-top symbol.
            Case "Pegged"
                'FRONT CROTCH
                SymbolName = "FrontCrotch"
                PlaceDrawingSymbolBP(SymbolName, dpP0)

                SymbolName = "PantCrotch"
                PlaceDrawingSymbolBP(SymbolName, dpP0)

                SymbolName = "PegTop" & sLength
                PlaceDrawingSymbolBP(SymbolName, dpP0)

            ' The convertible leg is named with the leg style first and the word "Convertible"
            ' after it, the reverse of the usual order where the suffix comes last.
            Case "Convertible"
                'FRONT CROTCH
                SymbolName = "FrontCrotch"
                PlaceDrawingSymbolBP(SymbolName, dpP0)

                SymbolName = "FittedLowerSide"
                PlaceDrawingSymbolBP(SymbolName, dpP0)

                SymbolName = "PantCrotch"
                PlaceDrawingSymbolBP(SymbolName, dpP0)

                SymbolName = sPantLeg & "Convertible"
                PlaceDrawingSymbolBP(SymbolName, dpP0)

            ' Briefs use one fixed body symbol with no length or leg suffix and get no hemline
            ' drawing.
            Case "Briefs"

                SymbolName = "FittedLowerSide"
                PlaceDrawingSymbolBP(SymbolName, dpP0)

                SymbolName = "PantCrotch"
                PlaceDrawingSymbolBP(SymbolName, dpP0)

                SymbolName = "Briefs"
                PlaceDrawingSymbolBP(SymbolName, dpP0)

            ' Same length rule as Side Placket: options 1 to 3 give "Pants" & sLength, others give
            ' "Straight" & sLength.
            Case "Work Out"
                SymbolName = "FittedLowerSide"
                PlaceDrawingSymbolBP(SymbolName, dpP0)
                SymbolName = "PantCrotch"
                PlaceDrawingSymbolBP(SymbolName, dpP0)
                'FRONT CROTCH
                SymbolName = "FrontCrotch"
                PlaceDrawingSymbolBP(SymbolName, dpP0)
                'LENGTH
                Select Case udtStyle.PantLenOption
                    Case 1, 2, 3
                        SymbolName = "Pants" & sLength
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                    Case Else
                        SymbolName = "Straight" & sLength
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                End Select

            ' Side Panel draws the panel hip curve, the usual length symbol unless hemline is 5 or
            ' 14, and then always a length-specific panel outline on top.
            Case "Side Panel"
                'FRONT CROTCH
                SymbolName = "FrontCrotch"
                PlaceDrawingSymbolBP(SymbolName, dpP0)

                SymbolName = "FittedLowerSide"
                PlaceDrawingSymbolBP(SymbolName, dpP0)

                SymbolName = "PantCrotch"
                PlaceDrawingSymbolBP(SymbolName, dpP0)

                SymbolName = "PanelHipCurve"
                PlaceDrawingSymbolBP(SymbolName, dpP0)

                If udtStyle.PantsHemline <> 5 And udtStyle.PantsHemline <> 14 Then
                    'LENGTH
                    Select Case udtStyle.PantLenOption
                        Case 1, 2, 3
                            SymbolName = "Pants" & sLength
                            PlaceDrawingSymbolBP(SymbolName, dpP0)
                        Case Else
                            SymbolName = sPantLeg & sLength
                            PlaceDrawingSymbolBP(SymbolName, dpP0)
                    End Select
                End If

                ' The panel outline is placed even when the hemline skipped the length symbol
                ' above.
                SymbolName = "PanelPant" & sLength
                PlaceDrawingSymbolBP(SymbolName, dpP0)

            ' Tap pants have no separate crotch or length pieces; the whole front is one symbol
            ' chosen by the waist type.
            Case "Tap Pants"

                ' Only waist types 0, 1, 3 and 12 have a tap-pant symbol; any other LWaist value
                ' leaves this style with no body drawn in this pass.
                Select Case udtStyle.LWaist

                    Case 0, 1
                        SymbolName = "TapPants"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                    Case 3
                        SymbolName = "TapPantsElastic"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                    Case 12
                        SymbolName = "TapPantsDrawstring"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                End Select

            ' Wrap pants use one length-specific symbol, and the waistband pass later places belt
            ' loops and zippers for them but never the plain waistband.
            Case "Wrap Pants"

                SymbolName = "WrapPants" & sLength
                PlaceDrawingSymbolBP(SymbolName, dpP0)

        End Select

        ' Second pass: adds hemline detail for styles whose legs end in a drawn hem; Contoured,
        ' Briefs, Tap Pants and Wrap Pants are left out and get no hemline symbols.
        Select Case udtStyleText.LStyle
            Case "Sweat Pants", "Dojo Pants", "Convertible", "Culottes", "Side Placket", "Classic", "Classic Jeans", "Hip Huggers", "Pull On", "Pegged", "Work Out", "Side Panel", "No Sideseam", "Sailor", "Inset Panel", "Stretch Yoke", "Boyfriend", "No Ss Boyfriend"
                Call GetPantsHemlineDrawing()
        End Select


        ' Third pass: Sailor pieces are placed after the hemline so they lie on top of it.
        Select Case udtStyleText.LStyle

            Case "Sailor"
                SymbolName = "SailorPant"
                PlaceDrawingSymbolBP(SymbolName, dpP0)
                'LENGTH
                Select Case udtStyle.PantLenOption
                    ' Same trouser-leg rule as in the Classic group: length options 1 to 4 use
                    ' sLength, higher options use PantLegStyle, with 2 or 4 giving the tapered
                    ' leg.
                    Case 1, 2, 3, 4
                        SymbolName = "Trousers" & sLength
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                    Case Else
                        Select Case udtStyle.PantLegStyle
                            Case 2, 4
                                SymbolName = "TrousersTapered"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                            Case Else
                                SymbolName = "Trousers" & sPantLeg
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                        End Select
                End Select

                ' Waist types 1 and 4 get a sailor waistband; every other waist type, including 0,
                ' gets the sailor facing instead.
                If udtStyle.LWaist = 1 Or udtStyle.LWaist = 4 Then
                    SymbolName = "SailorWaistband"
                    PlaceDrawingSymbolBP(SymbolName, dpP0)
                Else
                    SymbolName = "SailorWaistFacing"
                    PlaceDrawingSymbolBP(SymbolName, dpP0)
                End If


        End Select

        ' Fourth pass: front darts are drawn only for these styles, and not when LWaist is 9, the
        ' yoked waist, which is drawn without darts.
        Select Case udtStyleText.LStyle
            Case "Classic", "No Sideseam", "Boyfriend", "No Ss Boyfriend", "Convertible", "Contoured"
                If udtStyle.LWaist <> 9 Then
                    Call GetPantFrontDarts()
                End If
        End Select

        'WAISTBAND STYLE
        Select Case udtStyle.LWaist
            ' Waist types 1, 4, 6 and 8 all use a sewn waistband; type 8 also gets gathers in the
            ' gathered-waist step below.
            Case 1, 4, 6, 8

                ' The hip-hugger band is used only for Classic Jeans and Hip Huggers without a
                ' skort panel; a skort on those styles falls through to the skort waistband
                ' instead.
                If (udtStyleText.LStyle = "Classic Jeans" Or udtStyleText.LStyle = "Hip Huggers") And udtStyle.SkortPanel = False Then
                    SymbolName = "HipHuggerWaistband"
                    PlaceDrawingSymbolBP(SymbolName, dpP0)
                    If udtStyle.BeltLoops = True Then
                        SymbolName = "HipHuggerBeltLoops"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                    End If
                    'ZIPPER
                    Select Case udtStyle.LClosure
                        Case 3
                            SymbolName = "HipWaistbandFlyFront"
                            PlaceDrawingSymbolBP(SymbolName, dpP0)
                            SymbolName = "HipZipperButton"
                            PlaceDrawingSymbolBP(SymbolName, dpP0)
                        Case 5
                            SymbolName = "HipHuggerSideZipper"
                            PlaceDrawingSymbolBP(SymbolName, dpP0)
                        Case 9, 10
                            SymbolName = "HipHuggerFlyFront"
                            PlaceDrawingSymbolBP(SymbolName, dpP0)
                            SymbolName = "HipWaistbandFlyFront"
                            PlaceDrawingSymbolBP(SymbolName, dpP0)
                    End Select
                Else
                    If udtStyle.SkortPanel = True Then
                        ' On a skort, closure 3 selects a front-zipper waistband and every other
                        ' closure uses the plain skort waistband, so no separate zipper symbol is
                        ' placed.
                        Select Case udtStyle.LClosure
                            Case 3
                                SymbolName = "SkortWaistbandFrontZipper"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                            Case Else
                                SymbolName = "SkortWaistband"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                        End Select

                        If udtStyle.BeltLoops = True Then
                            SymbolName = "SkortBeltLoops"
                            PlaceDrawingSymbolBP(SymbolName, dpP0)
                        End If
                    Else
                        ' The empty Then branch leaves Wrap Pants without the plain waistband,
                        ' while belt loops and zipper symbols below are still placed for them.
                        If udtStyleText.LStyle = "Wrap Pants" Then
                        Else
                            SymbolName = "Waistband"
                            PlaceDrawingSymbolBP(SymbolName, dpP0)
                        End If

                        If udtStyle.BeltLoops = True Then
                            SymbolName = "BeltLoops"
                            PlaceDrawingSymbolBP(SymbolName, dpP0)
                        End If
                        'ZIPPER
                        Select Case udtStyle.LClosure
                            Case 3
                                SymbolName = "ZipperButton"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                            Case 5
                                SymbolName = "SideZipper"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                            ' Closure 9 or 10 places the fly front and then the zipper button, the
                            ' same button symbol that closure 3 uses alone.
                            Case 9, 10
                                SymbolName = "FlyFront"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                                SymbolName = "ZipperButton"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                        End Select
                    End If
                End If
            ' Waist types 2 and 11 use a faced waist; type 11 also gets gathers in the
            ' gathered-waist step below.
            Case 2, 11
                If udtStyleText.LStyle = "Classic Jeans" Or udtStyleText.LStyle = "Hip Huggers" Or udtStyleText.LStyle = "Jeans" Then
                    SymbolName = "HipHuggerFacingWaist"
                    PlaceDrawingSymbolBP(SymbolName, dpP0)
                    Select Case udtStyle.LClosure
                        Case 5
                            SymbolName = "SideZipper"
                            PlaceDrawingSymbolBP(SymbolName, dpP0)
                        Case 9, 10
                            SymbolName = "HipHuggerFlyFront"
                            PlaceDrawingSymbolBP(SymbolName, dpP0)
                    End Select
                Else
                    ' A skort panel gets the facing only, with no zipper symbol for any closure
                    ' value.
                    If udtStyle.SkortPanel = True Then
                        SymbolName = "FacingWaist"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                    Else
                        SymbolName = "FacingWaist"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                        ' Only closures 5 and 9 or 10 add a zipper symbol on a faced waist;
                        ' closure 3 adds nothing here.
                        Select Case udtStyle.LClosure
                            Case 5
                                SymbolName = "SideZipper"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                            Case 9, 10
                                SymbolName = "FlyFront"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                        End Select
                    End If
                End If
            ' Waist types 3 and 7 are elastic waists; the symbol depends on the style.
            Case 3, 7

                Select Case udtStyleText.LStyle
                    Case "Stretch Yoke"
                        SymbolName = "StretchYoke"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                    ' Tap Pants places nothing here, since its elastic variant was already chosen
                    ' as the whole front in the first pass.
                    Case "Tap Pants"

                    ' Work Out draws its own waist shape and a facing over it, with no zipper.
                    Case "Work Out"
                        SymbolName = "WorkOutWaist"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)

                        SymbolName = "FacingWaist"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)

                    Case Else
                        'ELASTIC WAIST
                        If udtStyleText.LStyle = "Classic Jeans" Or udtStyleText.LStyle = "Hip Huggers" Or udtStyleText.LStyle = "Jeans" Then
                            SymbolName = "HipHuggerElasticWaist"
                            PlaceDrawingSymbolBP(SymbolName, dpP0)
                        Else

                            Select Case udtStyleText.LStyle
                                Case "Dojo Pants"
                                    'the waistband stays the same
                                    SymbolName = "DojoWaist"
                                    PlaceDrawingSymbolBP(SymbolName, dpP0)
                                Case Else
                                    'ELASTIC WAIST
                                    SymbolName = "ElasticWaist"
                                    PlaceDrawingSymbolBP(SymbolName, dpP0)

                                    'DRAWSTRING GATHERS
                                    If udtStyleText.LStyle <> "Pegged" Then
                                        ' The gathers symbol name comes from the WaistFit text, so
                                        ' a fit text such as "X" places "XGathers"; Pegged styles
                                        ' get no gathers.
                                        SymbolName = udtStyleText.WaistFit & "Gathers"
                                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                                    End If

                                    'ZIPPER
                                    Select Case udtStyle.LClosure
                                        Case 5
                                            SymbolName = "SideZipper"
                                            PlaceDrawingSymbolBP(SymbolName, dpP0)
                                        Case 9, 10
                                            SymbolName = "FlyFront"
                                            PlaceDrawingSymbolBP(SymbolName, dpP0)
                                    End Select
                            End Select
                        End If
                End Select
            ' Waist type 5 draws a high waist for any style, with the same zipper choices as the
            ' elastic and faced waists.
            Case 5
                SymbolName = "HighWaist"
                PlaceDrawingSymbolBP(SymbolName, dpP0)
                'ZIPPER
                Select Case udtStyle.LClosure
                    Case 5
                        SymbolName = "SideZipper"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                    Case 9, 10
                        SymbolName = "FlyFront"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                End Select
            ' The yoked waist always places a facing; closures 9 and 10 switch to the fly-front
            ' yoke, and every other closure uses the plain yoke.
            Case 9 'YOKED WAIST - ONLY WITH A ZIPPER

                Select Case udtStyle.LClosure
                    Case 9, 10
                        SymbolName = "FacingWaist"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                        SymbolName = "YokedWaistFlyFront"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                    Case Else
                        SymbolName = "FacingWaist"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                        SymbolName = "YokedWaist"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                End Select
                ' This second test on closure adds the side zipper for closure 5 after the yoke is
                ' placed, since the first test sends 5 to the plain-yoke branch.
                Select Case udtStyle.LClosure
                    Case 5
                        SymbolName = "SideZipper"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                End Select
        End Select

        'GATHERED WAIST
        Select Case udtStyle.LWaist
            ' Gathers are added on top of whatever waist the step above placed: 8 pairs with the
            ' sewn waistband and 11 with the faced waist.
            Case 8, 11
                SymbolName = "FacedGathers"
                PlaceDrawingSymbolBP(SymbolName, dpP0)
        End Select

        ' Pockets are drawn last on the front so they lie over the body, darts and waist symbols.
        Call GetPantsPocketDrawing()


        'THIS TAG LETS YOU TURN THE SCREEN BACK ON
        gsDrawFrontCAD.DeSelectAll()
        ' DeSelectAll runs before the canvas is shown again, so no placed symbol appears selected
        ' when the finished front becomes visible, and ZoomAllTool then fits the whole front into
        ' view.
        gsDrawFrontCAD.Visible = True
        gsDrawFrontCAD.ZoomAllTool()

        'Then draw the back
        GetPantsBackDrawing()

	End Sub

End Module
