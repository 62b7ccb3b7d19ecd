' Rebuilds the back view on the shared gsDrawBackCAD surface, with one routine for jackets and one
' for jumpsuits, by placing named symbols at the point dpP0 according to the current style records
' udtStyle and udtStyleText. Each routine hides and clears the surface and places one base bodice
' symbol chosen from sleeve style and armhole type. It then adds style-specific symbols and calls
' helper routines for sides, hem, darts, neckline, pleats, hemline, sleeves and legs. Finally it
' deselects everything, zooms to fit and shows the surface again. SymbolName is module-level state
' that is overwritten before every placement, so each name must be set right before its
' PlaceBackDrawingSymbolBP call.
Partial Module modDrawingsBack

    ''' <summary>
    ''' GetDrawingLength runs first because it fills iLength, and iLength chooses the knee or long
    ''' variants below; without it, the length branches would act on whatever value an earlier call
    ''' left behind.
    ''' </summary>
    Friend Sub GetJacketBackDrawing()
        'this routine redraws everything in jacket Back View

        GetDrawingLength(iLength, sLength, sPantLeg)

        ' The surface stays hidden from here until the end of the routine, so the drawing is
        ' cleared and rebuilt out of sight; if a later step throws, the surface is left hidden and
        ' partly drawn.
        gsDrawBackCAD.Visible = False
        gsDrawBackCAD.ClearDrawing()

        'here we make a decision on which base shape to introduce

        If udtStyle.SleeveStyle = 7 Or udtStyle.SleeveStyle = 6 Then
            'strapless or top/peek-a-boo
            SymbolName = "Classic"
            ' Sleeve styles 6 and 7 always take the Classic base, whatever ArmholeType holds.
            PlaceBackDrawingSymbolBP(SymbolName, dpP0)

        Else

            ' Armhole types 3 and 5 both give StraightArm; any value outside 1 to 5 places no base
            ' symbol at all.
            Select Case udtStyle.ArmholeType
                Case 1
                    SymbolName = "Classic"
                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                Case 2
                    ' For armhole type 2, only the Jeans style keeps the Classic base; every other
                    ' style gets Casual.
                    Select Case udtStyleText.UStyle
                        Case "Jeans"
                            SymbolName = "Classic"
                        Case Else
                            SymbolName = "Casual"
                    End Select

                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                Case 3
                    SymbolName = "StraightArm"
                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                Case 4
                    SymbolName = "Sleeveless"
                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                Case 5
                    SymbolName = "StraightArm"
                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)

            End Select

        End If

        ' Second stage: extra symbols keyed on the style name. Styles not matched here, such as
        ' Classic or Box, add nothing in this stage.
        Select Case udtStyleText.UStyle
            Case "Side Placket"
                'PlacketStyle Back
                SymbolName = "SsPlacketShort"
                PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                ' The short placket is always placed, and the long or knee piece is added after
                ' it. For example, iLength = 2 places SsPlacketShort and then SsPlacketKnee, while
                ' any value other than 2 or 3 places only the short piece.
                Select Case iLength
                    Case 3
                        SymbolName = "SsPlacketLong"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    Case 2
                        SymbolName = "SsPlacketKnee"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                End Select

            Case "Blazer"
                SymbolName = "PanelStyleLine"
                PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                ' Both sweep values choose exactly the same symbols. A sweep outside 1 and 2, or a
                ' length other than 2 or 3, leaves only PanelStyleLine.
                Select Case udtStyle.HemlineSweep
                    Case 1 'standard A-Line
                        Select Case iLength
                            Case 2
                                SymbolName = "PanelKnee"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                            Case 3
                                SymbolName = "PanelLong"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                        End Select

                    Case 2 'full A-Line
                        Select Case iLength
                            Case 2
                                SymbolName = "PanelKnee"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                            Case 3
                                SymbolName = "PanelLong"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                        End Select

                End Select

            ' Each cape length places a body symbol and a matching flared hem. Any iLength other
            ' than 2 or 3, including 0, falls to the Short pair.
            Case "Cape"
                'add lengths options and flare
                Select Case iLength
                    Case 3
                        SymbolName = "CapeLong"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        SymbolName = "FlaredHemLong"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    Case 2
                        SymbolName = "CapeKnee"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        SymbolName = "FlaredHemKnee"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    Case Else
                        SymbolName = "CapeShort"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        SymbolName = "FlaredHemShort"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                End Select

            ' The jacket places Dolman before Kimono; the jumpsuit routine places them in the
            ' opposite order.
            Case "Dolman"
                'only has one combination of upper and lower sleeves
                SymbolName = "Dolman"
                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                SymbolName = "Kimono"
                PlaceBackDrawingSymbolBP(SymbolName, dpP0)

            Case "Kimono"
                SymbolName = "Kimono"
                PlaceBackDrawingSymbolBP(SymbolName, dpP0)

            Case "Jeans"
                SymbolName = "JeansJacketBack"
                PlaceBackDrawingSymbolBP(SymbolName, dpP0)

            Case "Bolero"
                SymbolName = "BoleroBack"
                PlaceBackDrawingSymbolBP(SymbolName, dpP0)

            ' Panel repeats the Blazer logic symbol for symbol.
            Case "Panel"
                SymbolName = "PanelStyleLine"
                PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                Select Case udtStyle.HemlineSweep
                    Case 1 'standard A-Line
                        Select Case iLength
                            Case 2
                                SymbolName = "PanelKnee"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                            Case 3
                                SymbolName = "PanelLong"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                        End Select

                    Case 2 'full A-Line
                        Select Case iLength
                            Case 2
                                SymbolName = "PanelKnee"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                            Case 3
                                SymbolName = "PanelLong"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                        End Select

                End Select

            Case "Poncho"
                SymbolName = "Poncho"
                PlaceBackDrawingSymbolBP(SymbolName, dpP0)

            ' Any iLength other than 2 or 3 gives the short back.
            Case "Hooded Wrap"
                Select Case iLength
                    Case 2
                        SymbolName = "HoodedWrapBackKnee"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                    Case 3
                        SymbolName = "HoodedWrapBackLong"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                    Case Else
                        SymbolName = "HoodedWrapBackShort"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                End Select

            ' Same length mapping as the hooded wrap: 2 gives knee, 3 gives long, and anything
            ' else gives short.
            Case "Trench Coat"
                Select Case iLength
                    Case 2
                        SymbolName = "TrenchCoatBackKnee"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                    Case 3
                        SymbolName = "TrenchCoatBackLong"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                    Case Else
                        SymbolName = "TrenchCoatBackShort"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                End Select

            ' Tail Coat reads WaistFit twice: first for the upper side and waistline pair, then
            ' for the tail piece. A WaistFit outside 1 to 3 adds nothing in either pass.
            Case "Tail Coat"
                Select Case udtStyle.WaistFit
                    Case 1  'fitted
                        SymbolName = "FittedUpperSide"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        SymbolName = "FittedWaistline"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                    Case 2  'semi fitted
                        SymbolName = "SemiFittedUpperSide"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        SymbolName = "SemiFittedWaistline"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                    Case 3  'unfitted
                        SymbolName = "UnfittedUpperSide"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        SymbolName = "UnfittedWaistline"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                End Select

                Select Case udtStyle.WaistFit
                    Case 1  'fitted
                        SymbolName = "FittedTailCoatBack"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                    Case 2  'semi fitted
                        SymbolName = "SemiFittedTailCoatBack"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                    Case 3  'unfitted
                        SymbolName = "UnfittedTailCoatBack"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                End Select

            ' Peplum places the same upper side and waistline pair as Tail Coat, then adds
            ' optional belt and skirt pieces that follow the same fit value.
            Case "Peplum"
                Select Case udtStyle.WaistFit
                    Case 1  'fitted
                        SymbolName = "FittedUpperSide"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        SymbolName = "FittedWaistline"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                    Case 2  'semi fitted
                        SymbolName = "SemiFittedUpperSide"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        SymbolName = "SemiFittedWaistline"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                    Case 3  'unfitted
                        SymbolName = "UnfittedUpperSide"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        SymbolName = "UnfittedWaistline"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                End Select

                'now do belt portion for back
                If udtStyle.BeltedBack = True Then
                    ' The belt symbol is added only when BeltedBack is True, and only for fit
                    ' values 1 to 3.
                    Select Case udtStyle.WaistFit
                        Case 1  'fitted
                            SymbolName = "FittedPeplumBelt"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                        Case 2  'semi fitted
                            SymbolName = "SemiFittedPeplumBelt"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                        Case 3  'unfitted
                            SymbolName = "UnfittedPeplumBelt"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                    End Select
                End If

                'add in the proper symbols for the style of skirt: split or waistband or nothing
                Select Case udtStyleText.PeplumStyle
                    ' Only the Split and Waistband peplum styles add a skirt piece here. Any other
                    ' value adds none, and those peplums instead get the generic side and hem
                    ' shapes further down.
                    Case "Split"
                        Select Case udtStyle.WaistFit
                            Case 1  'fitted
                                SymbolName = "FittedSplitPeplumBack"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                            Case 2  'semi fitted
                                SymbolName = "SemiFittedSplitPeplumBack"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                            Case 3  'unfitted
                                SymbolName = "UnfittedSplitPeplumBack"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                        End Select

                    Case "Waistband"
                        'Add the proper Waistband for the back
                        Select Case udtStyle.WaistFit
                            Case 1  'fitted
                                SymbolName = "FittedWaistband"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                            Case 2  'semi fitted
                                SymbolName = "SemiFittedWaistband"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                            Case 3  'unfitted
                                SymbolName = "UnfittedWaistband"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                        End Select


                End Select

        End Select

        'Now add the correct shape outline
        Select Case udtStyleText.UStyle
            ' Only these styles get both the generic side and hem shapes. Jeans, Bolero, Cape,
            ' Poncho, Hooded Wrap and Tail Coat get neither, because their style symbols above
            ' already carry the outline.
            Case "Classic", "Box", "Side Placket", "Cardigan", "Panel", "Blazer", "Raglan", "Warm Up", "Oversized", "Dolman", "Kimono", "Casual"
                GetSideShapeBackDrawing()
                GetHemShapeBackDrawing()

            ' Split and Waistband peplums are skipped here, so their outline comes only from the
            ' pieces placed above.
            Case "Peplum"
                'only add these base symbols if the peplum is not split and has no waistband
                If udtStyleText.PeplumStyle <> "Split" And udtStyleText.PeplumStyle <> "Waistband" Then
                    GetSideShapeBackDrawing()
                    GetHemShapeBackDrawing()
                End If

            ' The trench coat gets only the hem shape; its side outline comes from its own back
            ' symbols.
            Case "Trench Coat"

                'trenchcoat no dart, just get bottom part
                GetHemShapeBackDrawing()
        End Select

        'Add Darts to Style
        Select Case udtStyleText.UStyle
            ' Darts go on this list of styles, which includes Tail Coat and Peplum but not Panel,
            ' Casual, Box-like oversized styles or the Trench Coat.
            Case "Classic", "Box", "Blazer", "Dolman", "Kimono", "Raglan", "Cardigan", "Peplum", "Tail Coat", "Side Placket"
                GetBackDartsDrawing()
        End Select

        'put in the neckline
        Select Case udtStyleText.UStyle
            ' This case is empty on purpose, so Bolero and Hooded Wrap get no neckline; every
            ' other style gets one.
            Case "Bolero", "Hooded Wrap"

            Case Else
                'add neckline
                GetNecklineBackDrawing()
        End Select

        'Put in Pleats or Boxes etc
        If udtStyle.CbBoxPleat = True Or udtStyle.BKickPleat = True Then
            ' A single box-pleat routine handles both flags, so it runs once even when both are
            ' True.
            GetBackBoxPleatDrawing()
        End If

        ' HemlineTreatment 0 means no treatment, so the helper runs only for positive values.
        If udtStyle.HemlineTreatment > 0 Then
            GetHemlineTreatment()
        End If

        ' Sleeve styles 6 and 7 are also above 0, so the sleeve helper still runs for the
        ' strapless and peek-a-boo cases that forced the Classic base.
        If udtStyle.SleeveStyle > 0 Then
            'add the sleeve
            GetSleeveBackDrawing()
        End If

        'Draw It All
        bReturnVal = gsDrawBackCAD.DeSelectAll
        ' The zoom runs once while the surface is hidden and again after it is shown.
        gsDrawBackCAD.ZoomAllTool()

        gsDrawBackCAD.Visible = True
        gsDrawBackCAD.ZoomAllTool()

    End Sub

    ''' <summary>
    ''' Unlike the jacket routine, this one does not call GetDrawingLength and makes no length-based
    ''' choices itself.
    ''' </summary>
    Friend Sub GetJumpsuitBackDrawing()
        'this routine redraws everything in jumpsuit Back View
        gsDrawBackCAD.Visible = False

        gsDrawBackCAD.ClearDrawing()

        'here we make a decision on which base shape to introduce

        If udtStyle.SleeveStyle = 7 Or udtStyle.SleeveStyle = 6 Then
            'strapless or top/peek-a-boo
            SymbolName = "Classic"
            PlaceBackDrawingSymbolBP(SymbolName, dpP0)

        Else

            Select Case udtStyle.ArmholeType
                Case 1
                    SymbolName = "Classic"
                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                ' For jumpsuits, armhole type 2 always gives Casual, with no Jeans exception.
                Case 2
                    SymbolName = "Casual"
                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                ' Leotard and Bodysuit keep the Classic base even with a straight armhole; every
                ' other style uses StraightArm, the same as armhole type 5.
                Case 3 'Classic and Straight Arm
                    If udtStyleText.UStyle = "Leotard" Or udtStyleText.UStyle = "Bodysuit" Then
                        SymbolName = "Classic"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    Else
                        'all other styles
                        SymbolName = "StraightArm"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    End If

                Case 4
                    SymbolName = "Sleeveless"
                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                Case 5
                    SymbolName = "StraightArm"
                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)

            End Select

        End If

        ' Here Kimono is placed before Dolman.
        Select Case udtStyleText.UStyle
            Case "Dolman"
                SymbolName = "Kimono"
                PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                SymbolName = "Dolman"
                PlaceBackDrawingSymbolBP(SymbolName, dpP0)

            Case "Kimono"
                SymbolName = "Kimono"
                PlaceBackDrawingSymbolBP(SymbolName, dpP0)

            ' Overalls also receive BackCrotch below, because only Leotard is excluded from it, so
            ' they end up with both crotch symbols.
            Case "Overalls"
                SymbolName = "OverallsBack"
                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                SymbolName = "PantCrotch"
                PlaceBackDrawingSymbolBP(SymbolName, dpP0)

            ' The leotard gets a fitted upper side, and its leg shapes come from the
            ' leotard-specific helper instead of the jumpsuit pants routine.
            Case "Leotard"
                SymbolName = "FittedUpperSide"
                PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                'now add the two pants legs Back ( or straight)
                'for leotard, the leg text are important
                GetLeotardLegStyleBackDrawing()

        End Select

        'Now add the correct shape sides and bottom
        Select Case udtStyleText.UStyle
            ' For jumpsuits only the side shape is added; there is no hem helper, because the
            ' crotch and legs below form the lower outline.
            Case "Classic", "Tee Shirt", "Tank", "Dolman", "Kimono", "Oversized", "Raglan", "Bodysuit"
                GetSideShapeBackDrawing()
        End Select

        'Add Darts to Style
        Select Case udtStyleText.UStyle
            ' Oversized and Bodysuit get side shapes but no darts.
            Case "Classic", "Tee Shirt", "Tank", "Dolman", "Kimono", "Raglan"
                GetBackDartsDrawing()
        End Select

        'now the lower crotch for jumpsuits
        'leotards have no lower shape
        If udtStyleText.UStyle <> "Leotard" Then
            ' Every style except Leotard gets the back crotch symbol, Overalls included.
            SymbolName = "BackCrotch"
            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
        End If

        'put in the neckline or Back closure
        Select Case udtStyle.BClosure
            ' Both branches do the same thing: a neckline for every style except Overalls. As
            ' written, BClosure does not change the result.
            Case 0, 2 'Zipper or half zipper
                If udtStyleText.UStyle <> "Overalls" Then
                    GetNecklineBackDrawing()
                End If
            Case Else
                'add a neckline
                If udtStyleText.UStyle <> "Overalls" Then
                    GetNecklineBackDrawing()
                End If
        End Select

        'put in jumpsuit legs
        ' not for leotards
        If udtStyleText.UStyle <> "Leotard" Then
            ' Pants legs are added for every non-leotard style; leotards already got their legs
            ' from GetLeotardLegStyleBackDrawing.
            GetJumpsuitPantsBackDrawing()
        End If

        ' As in the jacket routine, any positive sleeve style adds the sleeve, including values 6
        ' and 7.
        If udtStyle.SleeveStyle > 0 Then
            'add the sleeve
            GetSleeveBackDrawing()

        End If

        'Draw It All
        bReturnVal = gsDrawBackCAD.DeSelectAll
        ' The finish matches the jacket routine: deselect, zoom while hidden, show the surface,
        ' then zoom again.
        gsDrawBackCAD.ZoomAllTool()

        gsDrawBackCAD.Visible = True
        gsDrawBackCAD.ZoomAllTool()

    End Sub

End Module
