' Builds the back view of a pattern drawing on gsDrawBackCAD. GetSloperBackDrawing picks the base
' symbols from the style name in udtStyleText.UStyle and the dart symbols from the counts in
' udtStyle. Each name is passed through the shared SymbolName to PlaceBackDrawingSymbolBP at the
' single point dpP0. The control is hidden and cleared first, then deselected, shown and zoomed
' only after every symbol is placed.
Partial Module modDrawingsBack
    Friend Sub GetSloperBackDrawing()
        ' The control stays hidden until all symbols are in place, so it is never shown half
        ' built.
        gsDrawBackCAD.Visible = False
        'Clear the drawing
        gsDrawBackCAD.ClearDrawing()

        ' Style names must match these strings exactly; any other value places nothing and leaves
        ' the drawing empty.
        Select Case udtStyleText.UStyle
            Case "Fitting Dress"
                SymbolName = "SheathSloperBack"
                PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                ' A count of 2 places both Dart1 and Dart2, so the symbols add up rather than
                ' replace each other; 0 or any other count places no waist dart.
                Select Case udtStyle.NumBTorsoDarts
                    Case 1
                        SymbolName = "SheathWaistDart1"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    Case 2
                        SymbolName = "SheathWaistDart1"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                        SymbolName = "SheathWaistDart2"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                End Select

                ' BDarts chooses one of four dart positions rather than a count: 1 shoulder, 2
                ' neck, 3 armscye, 4 center; any other value adds none.
                Select Case udtStyle.BDarts
                    Case 1
                        SymbolName = "BShoulderDarts"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    Case 2
                        SymbolName = "BNeckDarts"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    Case 3
                        SymbolName = "BArmscyeDarts"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    Case 4
                        SymbolName = "BCenterDarts"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                End Select

            Case "Strapless Fitting Dress"
                SymbolName = "StraplessBodiceBack"
                PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                SymbolName = "StraplessSkirt"
                PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                ' Only a count of 2 adds a dart for this style; 1 or 3 add nothing.
                Select Case udtStyle.NumBWaistDarts
                    Case 2
                        SymbolName = "PrincessSheathDart2"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                End Select

            Case "Fitting Skirt"
                SymbolName = "SkirtSloper"
                PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                SymbolName = "SkirtSloperBack"
                PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                ' Unlike the dress, each count places a single symbol whose name carries the
                ' number, so 3 places only WaistDart3.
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

            Case "Fitting Pants"
                SymbolName = "PantSloper"
                PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                SymbolName = "PantSloperBack"
                PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                SymbolName = "BackCrotch"
                PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                ' Uses the same dart choice as the skirt, placed after the crotch symbol.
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

        End Select

        'DeSelect
        gsDrawBackCAD.DeSelectAll()
        gsDrawBackCAD.Visible = True
        ' Zooming runs after the control is visible again, over all the symbols just placed.
        gsDrawBackCAD.ZoomAllTool()
    End Sub


End Module
