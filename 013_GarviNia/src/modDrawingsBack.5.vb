' Builds the back view of a pants pattern on the gsDrawBackCAD drawing by stacking named symbols,
' every one placed at the same point dpP0 through PlaceBackDrawingSymbolBP. The style text in
' udtStyleText.LStyle picks the base body pieces, and numeric options in udtStyle pick further
' pieces: length, leg style, hemline, darts, waist treatment and closure. Many symbol names are
' built at run time by appending the sLength or sPantLeg strings passed to GetDrawingLength, so
' these strings must match existing symbol names. After the style pieces, separate Select blocks
' add the hemline, darts, waist, closure, faced gathers and pockets in that fixed order. The
' drawing stays hidden from the clear until the last symbol is placed, and is then shown and
' zoomed.
Partial Module modDrawingsBack
    Friend Sub GetPantsBackDrawing()

        ' sLength and sPantLeg, passed here, are appended to symbol names throughout the rest of
        ' this routine. This call therefore comes before any symbol is placed.
        Call GetDrawingLength(iLength, sLength, sPantLeg, sClosure, sBClosure)

        ' Every dotted member inside this block refers to the back drawing control. It is hidden
        ' and cleared first, and made visible again only after the pockets are added at the end.
        With gsDrawBackCAD
            .Visible = False
            .ClearDrawing()
            ' Exact text comparison on the style name. A style text not listed in any Case places
            ' no body pieces here, although the later waist, closure and pocket steps still run
            ' for it.
            Select Case udtStyleText.LStyle

                ' Side placket styles place the fitted side placket, then the lower side and both
                ' crotch curves, before the length-dependent leg and placket pieces.
                Case Is = "Side Placket"
                    SymbolName = "SsPlacketFitted"
                    Call PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                    SymbolName = "FittedLowerSide"
                    Call PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    SymbolName = "PantCrotch"
                    Call PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    SymbolName = "BackCrotch"
                    Call PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                    ' Length options 1 to 3 use the generic "Pants" prefix. Any other value,
                    ' including 0, uses the leg-style text instead. For example, option 2 places
                    ' "Pants" followed by sLength and "SsPlacket" followed by sLength. Option 5
                    ' places sPantLeg followed by sLength and "SsPlacket" & sPantLeg & sLength.
                    Select Case udtStyle.PantLenOption
                        Case 1, 2, 3
                            SymbolName = "Pants" & sLength
                            Call PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                            SymbolName = "SsPlacket" & sLength
                            Call PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        Case Else
                            SymbolName = sPantLeg & sLength
                            Call PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            SymbolName = "SsPlacket" & sPantLeg & sLength
                            Call PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    End Select

                ' Culottes always use the Culottes leg for the current length. LDarts 3 adds a
                ' pleated overlay for the same length, and closure 21 adds the fitted side
                ' placket.
                Case Is = "Culottes"

                    SymbolName = "FittedLowerSide"
                    Call PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    SymbolName = "PantCrotch"
                    Call PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    SymbolName = "BackCrotch"
                    Call PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                    SymbolName = "Culottes" & sLength
                    Call PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    If udtStyle.LDarts = 3 Then
                        SymbolName = "PleatedCulottes" & sLength
                        Call PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    End If
                    If udtStyle.LClosure = 21 Then
                        SymbolName = "SsPlacketFitted"
                        Call PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    End If

                ' Shared path for the fitted classic family. Closure 21 adds the fitted side
                ' placket first, and the two hip-hugging styles swap the lower side and crotch
                ' symbols for their HipHugger versions.
                Case Is = "Classic", "Classic Jeans", "Hip Huggers", "Pull On", "No Sideseam", "Sailor", "Inset Panel", "Stretch Yoke", "Boyfriend", "No Ss Boyfriend"

                    If udtStyle.LClosure = 21 Then
                        SymbolName = "SsPlacketFitted"
                        Call PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    End If

                    If udtStyleText.LStyle = "Classic Jeans" Or udtStyleText.LStyle = "Hip Huggers" Then
                        SymbolName = "HipHuggerHipCurve"
                        Call PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        SymbolName = "HipHuggerPantCrotch"
                        Call PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    Else
                        SymbolName = "FittedLowerSide"
                        Call PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        SymbolName = "PantCrotch"
                        Call PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    End If
                    ' BackCrotch is placed for every style in this group, whichever hip and crotch
                    ' pair was chosen above.
                    SymbolName = "BackCrotch"
                    Call PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                    ' Crotch cut 2 adds a trouser leg. Length options 1 to 4 pick it by length.
                    ' Other options with leg style 2 or 4 get the single "TrousersTapered" symbol,
                    ' which has no length suffix. All remaining options use "Trousers" plus the
                    ' leg text. This range is 1 to 4, while the plain pants leg below uses 1 to 3,
                    ' so option 4 takes the length-based trouser name but the leg-text pants name.
                    If udtStyle.CrotchCut = 2 Then
                        Select Case udtStyle.PantLenOption
                            Case 1, 2, 3, 4
                                SymbolName = "Trousers" & sLength
                                Call PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case Else
                                Select Case udtStyle.PantLegStyle
                                    Case 2, 4
                                        SymbolName = "TrousersTapered"
                                        Call PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                    Case Else
                                        SymbolName = "Trousers" & sPantLeg
                                        Call PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                End Select
                        End Select
                    End If

                    ' Only Classic Jeans adds the back yoke.
                    Select Case udtStyleText.LStyle
                        Case Is = "Classic Jeans"
                            SymbolName = "JeansYoke"
                            Call PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    End Select

                    ' LDarts 4 adds princess seams, with the hip-hugger variant for the two
                    ' low-rise styles. It then repeats the same trouser-leg choice made under
                    ' CrotchCut 2, so both blocks run when both options are set.
                    If udtStyle.LDarts = 4 Then
                        If udtStyleText.LStyle = "Classic Jeans" Or udtStyleText.LStyle = "Hip Huggers" Then
                            SymbolName = "PrincessHipHugger"
                            Call PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        Else
                            SymbolName = "PrincessWaist"
                            Call PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        End If

                        Select Case udtStyle.PantLenOption
                            Case 1, 2, 3, 4
                                SymbolName = "Trousers" & sLength
                                Call PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case Else
                                Select Case udtStyle.PantLegStyle
                                    Case 2, 4
                                        SymbolName = "TrousersTapered"
                                        Call PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                    Case Else
                                        SymbolName = "Trousers" & sPantLeg
                                        Call PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                End Select
                        End Select
                    End If
                    ' Hemlines 5 and 14 skip the plain leg here. Both And operands are always
                    ' evaluated, which does no harm since they are simple comparisons. These
                    ' styles still reach GetPantsBackHemlineDrawing below.
                    If udtStyle.PantsHemline <> 5 And udtStyle.PantsHemline <> 14 Then
                        Select Case udtStyle.PantLenOption
                            Case 1, 2, 3
                                SymbolName = "Pants" & sLength
                                Call PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case Else
                                SymbolName = sPantLeg & sLength
                                Call PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        End Select
                    End If

                ' Sweat and Dojo pants place a leg only when the hemline is 0. Outside length
                ' options 1 to 3, the leg name is the HemlineSweep text followed by sLength.
                Case Is = "Sweat Pants", "Dojo Pants" 'Sweat Pant
                    SymbolName = "FittedLowerSide"
                    Call PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    SymbolName = "PantCrotch"
                    Call PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    SymbolName = "BackCrotch"
                    Call PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                    Select Case udtStyle.PantsHemline
                        Case 0
                            Select Case udtStyle.PantLenOption
                                Case 1, 2, 3
                                    SymbolName = "Pants" & sLength
                                    Call PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                Case Else
                                    SymbolName = udtStyleText.HemlineSweep & sLength
                                    Call PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            End Select
                    End Select

                ' Contoured pants use one fixed back symbol with no length or leg suffix. This
                ' style is also absent from the hemline list further down.
                Case Is = "Contoured" 'Contoured
                    SymbolName = "FittedLowerSide"
                    Call PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    SymbolName = "PantCrotch"
                    Call PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    SymbolName = "BackCrotch"
                    Call PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                    SymbolName = "ContouredBack"
                    Call PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                ' Pegged pants omit FittedLowerSide, and their leg comes from the PegTop symbol
                ' for the current length.
                Case Is = "Pegged" 'Pegged
                    SymbolName = "PantCrotch"
                    Call PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    SymbolName = "BackCrotch"
                    Call PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                    SymbolName = "PegTop" & sLength
                    Call PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                ' The convertible leg name puts the leg text before a fixed suffix. For example,
                ' sPantLeg followed by "ConvertibleBack".
                Case Is = "Convertible" 'Convertible
                    If udtStyleText.LStyle = "Classic Jeans" Or udtStyleText.LStyle = "Hip Huggers" Then
                        SymbolName = "HipHuggerHipCurve"
                        Call PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        SymbolName = "HipHuggerPantCrotch"
                        Call PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    Else
                        SymbolName = "FittedLowerSide"
                        Call PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        SymbolName = "PantCrotch"
                        Call PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    End If
                    SymbolName = "BackCrotch"
                    Call PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                    SymbolName = sPantLeg & "ConvertibleBack"
                    Call PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                ' Briefs place no BackCrotch and no length-based leg. They end with the fixed
                ' Briefs symbol.
                Case Is = "Briefs"
                    If udtStyleText.LStyle = "Classic Jeans" Or udtStyleText.LStyle = "Hip Huggers" Then
                        SymbolName = "HipHuggerHipCurve"
                        Call PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        SymbolName = "HipHuggerPantCrotch"
                        Call PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    Else
                        SymbolName = "FittedLowerSide"
                        Call PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        SymbolName = "PantCrotch"
                        Call PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    End If
                    SymbolName = "Briefs"
                    Call PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                ' Work Out always places the waist facing here, whatever LWaist is. Its leg choice
                ' mirrors the sweat pants rule but does not depend on the hemline.
                Case Is = "Work Out"
                    SymbolName = "FittedLowerSide"
                    Call PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    SymbolName = "PantCrotch"
                    Call PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    SymbolName = "BackCrotch"
                    Call PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                    SymbolName = "FacingWaist"
                    Call PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                    Select Case udtStyle.PantLenOption
                        Case 1, 2, 3
                            SymbolName = "Pants" & sLength
                            Call PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        Case Else
                            SymbolName = udtStyleText.HemlineSweep & sLength
                            Call PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    End Select

                ' Side panel pants pick the panel overlay that matches the hip curve drawn in the
                ' same branch.
                Case Is = "Side Panel"
                    If udtStyleText.LStyle = "Classic Jeans" Or udtStyleText.LStyle = "Hip Huggers" Then
                        SymbolName = "HipHuggerHipCurve"
                        Call PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        SymbolName = "HipHuggerPantCrotch"
                        Call PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                        SymbolName = "PanelHipHugger"
                        Call PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    Else
                        SymbolName = "FittedLowerSide"
                        Call PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        SymbolName = "PantCrotch"
                        Call PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                        SymbolName = "PanelHipCurve"
                        Call PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    End If
                    SymbolName = "BackCrotch"
                    Call PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                    ' As in the classic group, hemlines 5 and 14 leave out the plain leg. The
                    ' panel leg for the current length is still placed after this block in every
                    ' case.
                    If udtStyle.PantsHemline <> 5 And udtStyle.PantsHemline <> 14 Then
                        Select Case udtStyle.PantLenOption
                            Case 1, 2, 3
                                SymbolName = "Pants" & sLength
                                Call PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case Else
                                SymbolName = sPantLeg & sLength
                                Call PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        End Select
                    End If

                    SymbolName = "PanelPant" & sLength
                    Call PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                ' The Tap Pants body depends only on the waist treatment. LWaist 0 or 1 gives the
                ' plain body, 2 and 3 give the elastic body, and any other value places no body
                ' symbol for this style.
                Case Is = "Tap Pants"
                    Select Case udtStyle.LWaist
                        Case 0, 1
                            SymbolName = "TapPants"
                            Call PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        Case 2 'Drawstring over elastic waist
                            SymbolName = "TapPantsElastic"
                            Call PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        Case 3 'Mended Elastic
                            SymbolName = "TapPantsElastic"
                            Call PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    End Select

                ' Wrap pants add their own back waist piece and reuse the culottes leg for the
                ' current length.
                Case Is = "Wrap Pants"
                    SymbolName = "FittedLowerSide"
                    Call PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    SymbolName = "PantCrotch"
                    Call PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                    SymbolName = "WrapPantsWaistBack"
                    Call PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    SymbolName = "BackCrotch"
                    Call PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                    SymbolName = "Culottes" & sLength
                    Call PlaceBackDrawingSymbolBP(SymbolName, dpP0)

            End Select 'udtStyleText.LStyle

            ' The hemline step runs only after a style's leg pieces are placed. Contoured, Briefs,
            ' Tap Pants and Wrap Pants are left out of this list, so they get no hemline symbols
            ' from it.
            Select Case udtStyleText.LStyle
                Case Is = "Sweat Pants", "Dojo Pants", "Convertible", "Culottes", "Side Placket", "Classic", "Classic Jeans", "Hip Huggers", "Pull On", "Pegged", "Work Out", "Side Panel", "No Sideseam", "Sailor", "Inset Panel", "Stretch Yoke", "Boyfriend", "No Ss Boyfriend"
                    GetPantsBackHemlineDrawing()
            End Select


            ' Darts are drawn only for these styles. Waist treatment 9, which places YokedWaist
            ' for these styles further down, takes the empty branch and gets no darts.
            Select Case udtStyleText.LStyle
                Case Is = "Classic", "No Sideseam", "Sailor", "Boyfriend", "Convertible", "No Ss Boyfriend"
                    If udtStyle.LWaist = 9 Then

                    Else
                        Call GetPantBackDarts()
                    End If
            End Select

            ' Waist treatment. Values not listed here, such as 0, add nothing at this step.
            Select Case udtStyle.LWaist 'Lwaist waist treatment
                Case 1, 6, 7, 8
                    ' And binds tighter than Or, so this reads as Classic Jeans, or Hip Huggers
                    ' with no skort panel. SkortPanel is tested only for Hip Huggers.
                    If udtStyleText.LStyle = "Classic Jeans" Or udtStyleText.LStyle = "Hip Huggers" And udtStyle.SkortPanel = False Then
                        SymbolName = "HipHuggerWaistband"
                        Call PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        If udtStyle.BeltLoops = True Then
                            SymbolName = "HipHuggerBeltLoops"
                            Call PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        End If
                        ' Closure 4 adds the zipper button only for treatments 1, 6, 7 and 8.
                        ' Treatment 10 below places the waistband and belt loops but no zipper
                        ' button.
                        If udtStyle.LClosure = 4 Then
                            SymbolName = "HipZipperButton"
                            Call PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        End If
                    Else
                        Select Case udtStyleText.LStyle
                            ' Wrap pants take no waistband or belt loops here, because their waist
                            ' comes from the WrapPantsWaistBack symbol placed with the body.
                            Case Is = "Wrap Pants"

                            Case Else
                                SymbolName = "Waistband"
                                Call PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                If udtStyle.BeltLoops = True Then
                                    SymbolName = "BeltLoops"
                                    Call PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                End If
                                If udtStyle.LClosure = 4 Then
                                    SymbolName = "ZipperButton"
                                    Call PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                End If
                        End Select
                    End If

                Case 2
                    If udtStyleText.LStyle = "Classic Jeans" Or udtStyleText.LStyle = "Hip Huggers" Then
                        SymbolName = "HipHuggerFacingWaist"
                        Call PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    Else
                        SymbolName = "FacingWaist"
                        Call PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    End If
                ' Elastic treatments 3 and 4. Stretch Yoke uses its own yoke, Tap Pants adds
                ' nothing because its elastic body already carries the waist, and the two low-rise
                ' styles use the hip-hugger elastic waist.
                Case 3, 4
                    Select Case udtStyleText.LStyle
                        Case Is = "Stretch Yoke"
                            SymbolName = "StretchYoke"
                            Call PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        Case Is = "Tap Pants"

                        Case Is = "Classic Jeans", "Hip Huggers"
                            SymbolName = "HipHuggerElasticWaist"
                            Call PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        Case Else
                            Select Case udtStyleText.LStyle
                                ' Dojo pants get a plain waistband even under an elastic
                                ' treatment.
                                Case Is = "Dojo Pants"
                                    SymbolName = "Waistband"
                                    Call PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                Case Else
                                    SymbolName = "ElasticWaist"
                                    Call PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                    If udtStyleText.LStyle = "Pegged" Then
                                        'do not add gathers
                                    Else
                                        ' The gathers symbol name is the WaistFit text followed by
                                        ' "Gathers". For example, a WaistFit of "Full" would place
                                        ' "FullGathers".
                                        SymbolName = udtStyleText.WaistFit & "Gathers"
                                        Call PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                    End If
                            End Select
                    End Select

                Case 5
                    SymbolName = "HighWaist"
                    Call PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                ' Treatment 9 adds a yoked waist on top of the facing, except for the two low-rise
                ' styles, which get only the hip-hugger facing.
                Case 9
                    If udtStyleText.LStyle = "Classic Jeans" Or udtStyleText.LStyle = "Hip Huggers" Then
                        SymbolName = "HipHuggerFacingWaist"
                        Call PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    Else
                        SymbolName = "FacingWaist"
                        Call PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        SymbolName = "YokedWaist"
                        Call PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    End If

                Case 10
                    If udtStyleText.LStyle = "Classic Jeans" Or udtStyleText.LStyle = "Hip Huggers" Then
                        SymbolName = "HipHuggerWaistband"
                        Call PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                        If udtStyle.BeltLoops = True Then
                            SymbolName = "HipHuggerBeltLoops"
                            Call PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        End If
                    Else
                        SymbolName = "Waistband"
                        Call PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                        If udtStyle.BeltLoops = True Then
                            SymbolName = "BeltLoops"
                            Call PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        End If
                    End If

                Case 11
                    If udtStyleText.LStyle = "Classic Jeans" Or udtStyleText.LStyle = "Hip Huggers" Then
                        SymbolName = "HipHuggerFacingWaist"
                        Call PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    Else
                        SymbolName = "FacingWaist"
                        Call PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    End If
            End Select

            ' Closure adds side pieces. Both closures add a side zipper button only when the waist
            ' is treatment 1 or 6.
            Select Case udtStyle.LClosure
                Case 22 'Mended Zipper Fly
                    SymbolName = "SideGusset"
                    Call PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                    ' Closure 22 always places the side gusset, and the zipper button depends on
                    ' the waist treatment.
                    If udtStyle.LWaist = 1 Or udtStyle.LWaist = 6 Then
                        SymbolName = "SideZipperButton"
                        Call PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    End If
                Case 5
                    If udtStyle.LWaist = 1 Or udtStyle.LWaist = 6 Then 'zipper & pocket
                        ' Only Hip Huggers takes the hip-hugger side zipper here. Classic Jeans
                        ' falls to the plain SideZipperButton.
                        Select Case udtStyleText.LStyle
                            Case Is = "Hip Huggers"
                                SymbolName = "HipHuggerSideZipperButton"
                                Call PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                            Case Else
                                SymbolName = "SideZipperButton"
                                Call PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        End Select
                    End If

            End Select

            ' Treatments 8 and 11 add faced gathers on top of the waistband or facing already
            ' placed for them above.
            Select Case udtStyle.LWaist
                Case 8, 11 'Faced Gathers
                    SymbolName = "FacedGathers"
                    Call PlaceBackDrawingSymbolBP(SymbolName, dpP0)
            End Select

            ' Pockets are added last, after every body, hem, waist and closure symbol.
            Call GetPantsPocketBackDrawing() 'Get pocket for this style

            ' Selection is cleared before the drawing is shown, so no placed symbol appears
            ' selected.
            .DeSelectAll()
            .Visible = True
            ' Zoom runs after the drawing is made visible, so the view fits every symbol placed in
            ' this call.
            Call .ZoomAllTool()
        End With

    End Sub


End Module
