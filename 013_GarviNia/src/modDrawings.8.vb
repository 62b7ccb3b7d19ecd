' Draws the front fitting pattern for the current style on gsDrawFrontCAD, then hands off to
' GetSloperBackDrawing for the back piece. The style text picks a base sloper symbol, and the dart
' count picks which dart symbols go on top. Every symbol is placed at the same point, dpP0,
' through PlaceDrawingSymbolBP. The shared SymbolName variable is reset before each call.
Option Strict Off
Option Explicit On

Imports GarviNia.modLIBGlobals
Imports GarviNia.modGlobals
Imports GarviNia.modStructures
Imports GarviNia.modFunctionCalls

Partial Module modDrawings


    Friend Sub GetSloperDrawing()

        ' The canvas stays hidden while symbols are placed and is shown again only after
        ' deselection, near the end.
        gsDrawFrontCAD.Visible = False
        gsDrawFrontCAD.ClearDrawing() 'wipe the slate clean


        ' The match is on the exact style string. Any other style places nothing, but the empty
        ' canvas is still shown and zoomed, and the back drawing still runs.
        Select Case udtStyleText.UStyle
            Case "Fitting Dress"
                SymbolName = "SheathSloper"
                Call PlaceDrawingSymbolBP(SymbolName, dpP0)

                ' Dress darts add up: a count of 3 places WaistDart1, WaistDart2 and WaistDart3. A
                ' count of 0 or above 3 adds no dart.
                Select Case udtStyle.NumFTorsoDarts
                    Case 1
                        SymbolName = "SheathWaistDart1"
                        Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                    Case 2
                        SymbolName = "SheathWaistDart1"
                        Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                        SymbolName = "SheathWaistDart2"
                        Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                    Case 3
                        SymbolName = "SheathWaistDart1"
                        Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                        SymbolName = "SheathWaistDart2"
                        Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                        SymbolName = "SheathWaistDart3"
                        Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                End Select


            Case "Fitting Skirt"
                SymbolName = "SkirtSloper"
                Call PlaceDrawingSymbolBP(SymbolName, dpP0)

                ' Here each count places just one symbol: a count of 2 places only WaistDart2, not
                ' WaistDart1 as well.
                Select Case udtStyle.NumFWaistDarts
                    Case 1
                        SymbolName = "WaistDart1"
                        Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                    Case 2
                        SymbolName = "WaistDart2"
                        Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                    Case 3
                        SymbolName = "WaistDart3"
                        Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                End Select
            Case "Fitting Pants"

                SymbolName = "PantSloper"
                Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                SymbolName = "FrontCrotch"
                Call PlaceDrawingSymbolBP(SymbolName, dpP0)

                Select Case udtStyle.NumFWaistDarts
                    Case 1
                        SymbolName = "WaistDart1"
                        Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                    Case 2
                        SymbolName = "WaistDart2"
                        Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                    Case 3
                        SymbolName = "WaistDart3"
                        Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                End Select
            Case "Strapless Fitting Dress"

                SymbolName = "StraplessBodice"
                Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                SymbolName = "StraplessSkirt"
                Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                ' Only a dart count of 2 adds a symbol for this style.
                Select Case udtStyle.NumFWaistDarts
                    Case 2
                        SymbolName = "PrincessSheathDart2"
                        Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                End Select


        End Select

        gsDrawFrontCAD.DeSelectAll()
        gsDrawFrontCAD.Visible = True
        ' Zooming comes after the canvas is made visible, so the view fits whatever symbols were
        ' placed.
        gsDrawFrontCAD.ZoomAllTool()

        '' Call the subroutine to draw the back bodice image

        GetSloperBackDrawing()

    End Sub

End Module
