' Picks named drawing symbols from the current style settings and places each one at the origin
' point dpP0 through PlaceDrawingSymbolBP; the module has no geometry of its own. GetSloperDrawing
' works on the gsDrawFrontCAD canvas: it hides and clears it, places symbols chosen from the style
' name, then deselects, zooms to fit, shows it and passes control to GetSloperBackDrawing.
' GetSleeveDrawing chooses sleeve symbols from several numeric style codes and then always passes
' control to GetSleeveCuffDrawing. Both methods share the SymbolName variable, overwriting it
' before every placement, and GetSleeveDrawing also overwrites iLength, so neither keeps a value
' from an earlier call.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Imports DevExpress.XtraLayout
Imports DevExpress.Utils
Imports DevExpress.Charts
Imports DevExpress.XtraCharts
Imports DevExpress.XtraNavBar
Imports DevExpress.XtraEditors
Imports DevExpress.XtraGrid.Views
Imports DevExpress.XtraRichEdit
Imports DevExpress.XtraRichEdit.Commands
Imports DevExpress.Office.Utils
Imports System.Data.SqlServerCe
Partial Module modDrawings

    ''' <summary>
    ''' Draws the front of a fitting sloper. Because the canvas is hidden and cleared first, every
    ''' call starts from an empty front drawing, and the canvas is only shown again after the new
    ''' symbols are placed and zoomed.
    ''' </summary>
    Friend Sub GetSloperDrawing()
        gsDrawFrontCAD.Visible = False
        gsDrawFrontCAD.ClearDrawing()

        ' The style name must match one of these strings exactly. Any other name places nothing,
        ' but the canvas is still deselected, zoomed, shown and followed by the back drawing.
        Select Case udtStyleText.UStyle
            Case "Fitting Shirt"
                SymbolName = "ShirtFront"
                ' The front outline is placed before the dart, and both use the same origin dpP0,
                ' so the dart symbol lines up on top of the outline.
                PlaceDrawingSymbolBP(SymbolName, dpP0)
                'waist dart in slopers is "one-up" amount to lessen ease
                SymbolName = "SheathWaistDart1"
                PlaceDrawingSymbolBP(SymbolName, dpP0)
            Case "Fitting Pants"
                SymbolName = "PantsFront"
                PlaceDrawingSymbolBP(SymbolName, dpP0)
                ' The dart count picks a single pre-drawn symbol rather than placing one dart
                ' several times, so a count of 2 places only "WaistDart2". A count of 0, or any
                ' value above 3, adds no dart.
                Select Case udtStyle.NumFWaistDarts
                    Case 1
                        SymbolName = "WaistDart1"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                    Case 2
                        SymbolName = "WaistDart2"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                    Case 3
                        SymbolName = "WaistDart3"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                End Select
            ' The leotard places only its front outline, with no dart symbol.
            Case "Fitting Leotard"
                SymbolName = "LeotardFront"
                PlaceDrawingSymbolBP(SymbolName, dpP0)
        End Select

        ' Clears any selection left by the placement calls so the finished drawing is not shown
        ' with items selected.
        gsDrawFrontCAD.DeSelectAll()
        ' Zoom-to-fit runs once while the canvas is hidden and again after it becomes visible, so
        ' the final fit is computed for the shown canvas.
        gsDrawFrontCAD.ZoomAllTool()
        gsDrawFrontCAD.Visible = True
        gsDrawFrontCAD.ZoomAllTool()

        ' The back sloper always follows the front, whatever the style name, so the two halves are
        ' rebuilt together.
        GetSloperBackDrawing()
    End Sub


    ''' <summary>
    ''' Places the sleeve symbols for the current style. Unlike GetSloperDrawing it neither hides
    ''' nor clears a canvas, so its symbols are added to whatever is already drawn. Each branch
    ''' below turns iLength 1, 2, 3, 4 into the suffix Short, Elbow, Med, Long.
    ''' </summary>
    Friend Sub GetSleeveDrawing()

        ' The length option is copied once and reused by every branch. A value outside 1 to 4
        ' makes each length-dependent branch place nothing.
        iLength = udtStyle.SleeveLenOption

        Select Case udtStyle.SleeveStyle
            ' These sleeve style codes share one set of symbols. A style code not listed in any
            ' Case, such as 1 or 15, places no sleeve at all.
            Case 2, 5, 9, 10, 11, 12, 14, 17, 18 '   Front, Two Piece, Kimono With Center Seam, Fitting, Princess, Pleated, Slashed, Leg-of-Mutton, Flared Sleeve
                ' A detachable sleeve has symbols only for lengths 3 and 4. A detachable sleeve of
                ' length 1 or 2 therefore places nothing, and the seam setting is never checked.
                If udtStyle.SleeveDetachable = True Then
                    Select Case iLength
                        Case 3
                            SymbolName = "SetInConvertibleMed"
                            PlaceDrawingSymbolBP(SymbolName, dpP0)
                        Case 4
                            SymbolName = "SetInConvertible"
                            PlaceDrawingSymbolBP(SymbolName, dpP0)
                    End Select
                Else
                    Select Case iLength
                        Case 1
                            ' A seam code of 4 selects the flared symbol and every other seam code
                            ' selects the set-in symbol. For example, iLength 2 with seam 4 gives
                            ' "FlaredSleeveElbow", while seam 1 gives "SetInElbow".
                            Select Case udtStyle.SleeveSeam
                                Case 4
                                    SymbolName = "FlaredSleeveShort"
                                    PlaceDrawingSymbolBP(SymbolName, dpP0)
                                Case Else
                                    SymbolName = "SetInShort"
                                    PlaceDrawingSymbolBP(SymbolName, dpP0)
                            End Select
                        Case 2
                            Select Case udtStyle.SleeveSeam
                                Case 4
                                    SymbolName = "FlaredSleeveElbow"
                                    PlaceDrawingSymbolBP(SymbolName, dpP0)
                                Case Else
                                    SymbolName = "SetInElbow"
                                    PlaceDrawingSymbolBP(SymbolName, dpP0)
                            End Select
                        Case 3
                            Select Case udtStyle.SleeveSeam
                                Case 4
                                    SymbolName = "FlaredSleeveMed"
                                    PlaceDrawingSymbolBP(SymbolName, dpP0)
                                Case Else
                                    SymbolName = "SetInMed"
                                    PlaceDrawingSymbolBP(SymbolName, dpP0)
                            End Select
                        Case 4
                            Select Case udtStyle.SleeveSeam
                                Case 4
                                    SymbolName = "FlaredSleeveLong"
                                    PlaceDrawingSymbolBP(SymbolName, dpP0)
                                Case Else
                                    SymbolName = "SetInLong"
                                    PlaceDrawingSymbolBP(SymbolName, dpP0)
                            End Select
                    End Select
                End If
            ' Bell sleeves choose by length only; the detachable and seam settings are ignored.
            Case 3  'bell
                Select Case iLength
                    Case 1
                        SymbolName = "BellShort"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                    Case 2
                        SymbolName = "BellElbow"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                    Case 3
                        SymbolName = "BellMed"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                    Case 4
                        SymbolName = "BellLong"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                End Select
            ' Bishop sleeves follow the same length-only pattern as bell sleeves.
            Case 4  ' bishop
                Select Case iLength
                    Case 1
                        SymbolName = "BishopShort"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                    Case 2
                        SymbolName = "BishopElbow"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                    Case 3
                        SymbolName = "BishopMed"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                    Case 4
                        SymbolName = "BishopLong"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                End Select
            ' Cap and tank ignore length. Code 7 places "ShortCap" while code 6 places "Cap".
            Case 7  'Cap   08/28/2000
                SymbolName = "ShortCap"
                PlaceDrawingSymbolBP(SymbolName, dpP0)
            Case 6  ' tank
                SymbolName = "Cap"
                PlaceDrawingSymbolBP(SymbolName, dpP0)
            ' A pleated sleeve is built from two symbols at the same origin: first the base
            ' sleeve, flared or set-in by the seam code exactly as above, then a pleat overlay of
            ' the same length. The detachable setting is not checked here. An ArmholeType other
            ' than 1, 2 or 3 places nothing.
            Case 8  ' pleated
                Select Case udtStyle.ArmholeType
                    Case 1  'Classic Fold
                        Select Case iLength
                            Case 1
                                Select Case udtStyle.SleeveSeam
                                    Case 4
                                        SymbolName = "FlaredSleeveShort"
                                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                                    Case Else
                                        SymbolName = "SetInShort"
                                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                                End Select
                                ' The classic pleat overlay is placed after the base sleeve so it
                                ' lies over it. For iLength 1 with seam 4, the result is
                                ' "FlaredSleeveShort" plus "ClassicPleatedShort".
                                SymbolName = "ClassicPleatedShort"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                            Case 2
                                Select Case udtStyle.SleeveSeam
                                    Case 4
                                        SymbolName = "FlaredSleeveElbow"
                                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                                    Case Else
                                        SymbolName = "SetInElbow"
                                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                                End Select
                                SymbolName = "ClassicPleatedElbow"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                            Case 3
                                Select Case udtStyle.SleeveSeam
                                    Case 4
                                        SymbolName = "FlaredSleeveMed"
                                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                                    Case Else
                                        SymbolName = "SetInMed"
                                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                                End Select
                                SymbolName = "ClassicPleatedMed"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                            Case 4
                                Select Case udtStyle.SleeveSeam
                                    Case 4
                                        SymbolName = "FlaredSleeveLong"
                                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                                    Case Else
                                        SymbolName = "SetInLong"
                                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                                End Select
                                SymbolName = "ClassicPleatedLong"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                        End Select
                    ' Armhole types 2 and 3 both use the casual pleat overlays. Their base-sleeve
                    ' choice is the same as for the classic fold; only the second symbol differs.
                    Case 2, 3   'Casual Fold
                        Select Case iLength
                            Case 1
                                Select Case udtStyle.SleeveSeam
                                    Case 4
                                        SymbolName = "FlaredSleeveShort"
                                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                                    Case Else
                                        SymbolName = "SetInShort"
                                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                                End Select
                                SymbolName = "CasualPleatedShort"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                            Case 2
                                Select Case udtStyle.SleeveSeam
                                    Case 4
                                        SymbolName = "FlaredSleeveElbow"
                                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                                    Case Else
                                        SymbolName = "SetInElbow"
                                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                                End Select
                                SymbolName = "CasualPleatedElbow"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                            Case 3
                                Select Case udtStyle.SleeveSeam
                                    Case 4
                                        SymbolName = "FlaredSleeveMed"
                                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                                    Case Else
                                        SymbolName = "SetInMed"
                                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                                End Select
                                SymbolName = "CasualPleatedMed"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                            Case 4
                                Select Case udtStyle.SleeveSeam
                                    Case 4
                                        SymbolName = "FlaredSleeveLong"
                                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                                    Case Else
                                        SymbolName = "SetInLong"
                                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                                End Select
                                SymbolName = "CasualPleatedLong"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                        End Select
                End Select
            ' For these two codes the garment style name decides the symbol family: a shrug gets
            ' set-in sleeve symbols and any other style gets kimono symbols. The rule that
            ' detachable sleeves exist only for lengths 3 and 4 holds in both families.
            Case 13, 16 'Kimono With Raglan, Set In
                Select Case udtStyleText.UStyle
                    Case "Shrug"
                        ' The shrug set-in branch has no seam check, so a seam code of 4 does not
                        ' produce a flared sleeve here.
                        If udtStyle.SleeveDetachable = True Then
                            Select Case iLength
                                Case 3
                                    SymbolName = "SetInConvertibleMed"
                                    PlaceDrawingSymbolBP(SymbolName, dpP0)
                                Case 4
                                    SymbolName = "SetInConvertible"
                                    PlaceDrawingSymbolBP(SymbolName, dpP0)
                            End Select
                        Else
                            Select Case iLength
                                Case 1
                                    SymbolName = "SetInShort"
                                    PlaceDrawingSymbolBP(SymbolName, dpP0)
                                Case 2
                                    SymbolName = "SetInElbow"
                                    PlaceDrawingSymbolBP(SymbolName, dpP0)
                                Case 3
                                    SymbolName = "SetInMed"
                                    PlaceDrawingSymbolBP(SymbolName, dpP0)
                                Case 4
                                    SymbolName = "SetInLong"
                                    PlaceDrawingSymbolBP(SymbolName, dpP0)
                            End Select
                        End If
                    ' This covers every style name other than exactly "Shrug", including the
                    ' fitting styles used by GetSloperDrawing.
                    Case Else
                        If udtStyle.SleeveDetachable = True Then
                            Select Case iLength
                                Case 3
                                    SymbolName = "KimonoConvertibleMed"
                                    PlaceDrawingSymbolBP(SymbolName, dpP0)
                                Case 4
                                    SymbolName = "KimonoConvertible"
                                    PlaceDrawingSymbolBP(SymbolName, dpP0)
                            End Select
                        Else
                            Select Case iLength
                                Case 1
                                    SymbolName = "KimonoShort"
                                    PlaceDrawingSymbolBP(SymbolName, dpP0)
                                Case 2
                                    SymbolName = "KimonoElbow"
                                    PlaceDrawingSymbolBP(SymbolName, dpP0)
                                Case 3
                                    SymbolName = "KimonoMed"
                                    PlaceDrawingSymbolBP(SymbolName, dpP0)
                                Case 4
                                    SymbolName = "KimonoLong"
                                    PlaceDrawingSymbolBP(SymbolName, dpP0)
                            End Select
                        End If
                End Select
        End Select

        ' The cuff drawing always runs after the sleeve, even when no sleeve symbol was placed,
        ' for example with an unlisted style code or a length outside 1 to 4.
        GetSleeveCuffDrawing()

    End Sub

End Module
