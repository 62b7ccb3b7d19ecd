' Picks a pocket drawing symbol name from the current style selections and hands it to
' PlaceDrawingSymbolBP at the point dpP0. Both routines read the shared udtStyle and udtStyleText
' records, write the chosen name into the shared SymbolName, then make the placement call. The
' name comes from fixed text, or from a fixed suffix joined to a style text field. A pocket type
' matched by no case places nothing and leaves SymbolName as it was, so callers must fill
' udtStyleText.LPocket before calling either routine. Each successful branch places exactly one
' symbol.
Partial Module modDrawings
    
#Region "Front Hip Drawing"
    ''' <summary>
    ''' Chooses among three name families: Skort names when udtStyle.SkortPanel is True, HipHugger
    ''' names for three listed leg styles, and plain names otherwise. Each match assigns SymbolName
    ''' and places it once at dpP0.
    ''' </summary>
    Friend Sub GetPantsPocketDrawing()
        ' A Boolean is tested with Select Case, so only a True value takes the skort branch and
        ' everything else falls to Case Else.
        Select Case udtStyle.SkortPanel
            Case True
                ' Within skort panels the leg style is ignored, so the same pocket always gives
                ' the same symbol however LStyle is set.
                Select Case udtStyleText.LPocket
                    Case "Inset"
                        SymbolName = "SkortInsetPocket"
                        Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                    Case "Zip Pouch"
                        SymbolName = "SkortZipPouch"
                        Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                    Case "Welt"
                        SymbolName = "SkortWelt"
                        Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                    Case "Slash"
                        ' Slash gets the same non-skort SlashPocket symbol as the non-skort branch
                        ' below, so skort and non-skort Slash drawings always match.
                        SymbolName = "SlashPocket"
                        Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                    ' Control is grouped with Inseam and draws the identical symbol, so the two
                    ' pocket texts cannot be told apart in the drawing.
                    Case "Inseam", "Control"
                        SymbolName = "InseamPocket"
                        Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                    Case "Trouser"
                        SymbolName = "TrouserPocket"
                        Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                    Case "Western"
                        ' Only Western, Scoop and Jeans insert the wrap shape text into the name;
                        ' for example a shape text of Curved would give SkortCurvedWestern. The
                        ' drawing must hold a symbol for every shape text that can occur.
                        SymbolName = "Skort" & udtStyleText.SkirtWrapShape & "Western"
                        Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                    Case "Scoop"
                        SymbolName = "Skort" & udtStyleText.SkirtWrapShape & "Scoop"
                        Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                    Case "Jeans"
                        SymbolName = "Skort" & udtStyleText.SkirtWrapShape & "Jeans"
                        Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                    Case "Front Hip"
                        SymbolName = "SkortFrontHip"
                        Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                End Select
            ' Non-skort pockets check LStyle against exactly three values, Classic Jeans, Hip
            ' Huggers and Jeans, which must match these strings exactly, case included, to get the
            ' HipHugger variant.
            Case Else
                Select Case udtStyleText.LPocket
                    Case "Inset"
                        ' The three-way test uses Or, not OrElse, so all three comparisons are
                        ' evaluated every time; here that changes nothing because they have no
                        ' side effects.
                        If udtStyleText.LStyle = "Classic Jeans" Or udtStyleText.LStyle = "Hip Huggers" Or udtStyleText.LStyle = "Jeans" Then
                            SymbolName = "HipHuggerInsetPocket"
                            Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                        Else
                            SymbolName = "InsetPocket"
                            Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                        End If
                    Case "Front Hip"
                        If udtStyleText.LStyle = "Classic Jeans" Or udtStyleText.LStyle = "Hip Huggers" Or udtStyleText.LStyle = "Jeans" Then
                            SymbolName = "HipHuggerFrontHip"
                            Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                        Else
                            SymbolName = "FrontHip"
                            Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                        End If
                    Case "Zip Pouch"
                        If udtStyleText.LStyle = "Classic Jeans" Or udtStyleText.LStyle = "Hip Huggers" Or udtStyleText.LStyle = "Jeans" Then
                            SymbolName = "HipHuggerZipPouch"
                            Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                        Else
                            SymbolName = "LZipPouch"
                            Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                        End If
                    ' Welt and Slash have no hip-hugger variant, so their symbol stays the same
                    ' for every leg style.
                    Case "Welt"
                        SymbolName = "LWelt"
                        Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                    Case "Slash"
                        SymbolName = "SlashPocket"
                        Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                    Case "Inseam", "Control"
                        If udtStyleText.LStyle = "Classic Jeans" Or udtStyleText.LStyle = "Hip Huggers" Or udtStyleText.LStyle = "Jeans" Then
                            SymbolName = "HipHuggerInseamPocket"
                            Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                        Else
                            SymbolName = "InseamPocket"
                            Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                        End If
                    Case "Trouser"
                        If udtStyleText.LStyle = "Classic Jeans" Or udtStyleText.LStyle = "Hip Huggers" Or udtStyleText.LStyle = "Jeans" Then
                            SymbolName = "HipHuggerTrouserPocket"
                            Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                        Else
                            SymbolName = "TrouserPocket"
                            Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                        End If
                    Case "Western"
                        If udtStyleText.LStyle = "Classic Jeans" Or udtStyleText.LStyle = "Hip Huggers" Or udtStyleText.LStyle = "Jeans" Then
                            SymbolName = "HipHuggerWesternPocket"
                            Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                        Else
                            SymbolName = "WesternPocket"
                            Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                        End If
                    Case "Scoop"
                        If udtStyleText.LStyle = "Classic Jeans" Or udtStyleText.LStyle = "Hip Huggers" Or udtStyleText.LStyle = "Jeans" Then
                            SymbolName = "HipHuggerScoopPocket"
                            Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                        Else
                            SymbolName = "ScoopPocket"
                            Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                        End If
                    Case "Jeans"
                        If udtStyleText.LStyle = "Classic Jeans" Or udtStyleText.LStyle = "Hip Huggers" Or udtStyleText.LStyle = "Jeans" Then
                            SymbolName = "HipHuggerJeansPocket"
                            Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                        Else
                            SymbolName = "JeansPocket"
                            Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                        End If
                End Select
        End Select
    End Sub
#End Region
#Region "Lower Pocket Drawing"
    ''' <summary>
    ''' Unlike the routine above, this one never looks at SkortPanel or LStyle. Instead it chooses
    ''' by udtStyle.WaistFit (1, 2 or 3) and, for Front Hip only, by udtStyle.ULength.
    ''' </summary>
    Friend Sub GetLowerPocketDrawing()

        Select Case udtStyleText.LPocket
            ' Inset, Zip Pouch, Welt and Slash place one fixed symbol whatever the fit or length.
            Case "Inset"
                SymbolName = "InsetPocket"
                Call PlaceDrawingSymbolBP(SymbolName, dpP0)
            Case "Zip Pouch"
                SymbolName = "LZipPouch"
                Call PlaceDrawingSymbolBP(SymbolName, dpP0)
            Case "Welt"
                SymbolName = "LWelt"
                Call PlaceDrawingSymbolBP(SymbolName, dpP0)
            Case "Slash"
                SymbolName = "SlashPocket"
                Call PlaceDrawingSymbolBP(SymbolName, dpP0)
            Case "Front Hip"
                ' ULength values 0, 3 and 4 take the names with the Jmp prefix; every other length
                ' takes the plain front hip names.
                Select Case udtStyle.ULength
                    Case 0, 3, 4
                        ' WaistFit maps as 1 to the base name, 3 to the SemiFitted name and 2 to
                        ' the Unfitted name. Any other number matches no case and places nothing.
                        Select Case udtStyle.WaistFit
                            Case 1
                                SymbolName = "JmpFrontHip"
                                Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                            Case 3
                                SymbolName = "JmpSemiFittedFrontHip"
                                Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                            Case 2
                                SymbolName = "JmpUnfittedFrontHip"
                                Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                        End Select
                    Case Else
                        Select Case udtStyle.WaistFit
                            Case 1
                                SymbolName = "FrontHip"
                                Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                            Case 3
                                SymbolName = "SemiFittedFrontHip"
                                Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                            Case 2
                                ' For fit 2 the name is built from the WaistFit text field, not a
                                ' literal. For example, a text of Unfitted gives UnfittedFrontHip,
                                ' so that text must match a symbol name prefix in the drawing.
                                SymbolName = udtStyleText.WaistFit & "FrontHip"
                                Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                        End Select
                End Select
            ' Control again shares Inseam's branch. From here on, every pocket uses the same
            ' three-way WaistFit mapping with its own suffix.
            Case "Inseam", "Control"
                Select Case udtStyle.WaistFit
                    Case 1
                        SymbolName = "InseamPocket"
                        Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                    Case 3
                        SymbolName = "SemiFittedInseamPocket"
                        Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                    Case 2
                        ' As with Front Hip, the fit 2 name depends on the WaistFit text. If that
                        ' text is empty, the bare InseamPocket name is placed, the same as fit 1.
                        SymbolName = udtStyleText.WaistFit & "InseamPocket"
                        Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                End Select
            ' Trouser, Western, Scoop and Jeans follow the Inseam pattern exactly: the base name
            ' for fit 1, a SemiFitted prefix for fit 3, and the WaistFit text prefix for fit 2.
            Case "Trouser"
                Select Case udtStyle.WaistFit
                    Case 1
                        SymbolName = "TrouserPocket"
                        Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                    Case 3
                        SymbolName = "SemiFittedTrouserPocket"
                        Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                    Case 2
                        SymbolName = udtStyleText.WaistFit & "TrouserPocket"
                        Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                End Select
            Case "Western"
                Select Case udtStyle.WaistFit
                    Case 1
                        SymbolName = "WesternPocket"
                        Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                    Case 3
                        SymbolName = "SemiFittedWesternPocket"
                        Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                    Case 2
                        SymbolName = udtStyleText.WaistFit & "WesternPocket"
                        Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                End Select
            Case "Scoop"
                Select Case udtStyle.WaistFit
                    Case 1
                        SymbolName = "ScoopPocket"
                        Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                    Case 3
                        SymbolName = "SemiFittedScoopPocket"
                        Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                    Case 2
                        SymbolName = udtStyleText.WaistFit & "ScoopPocket"
                        Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                End Select
            ' Jeans here names the pocket type, not the leg style. This routine never checks the
            ' leg style, so no HipHugger variant can be chosen.
            Case "Jeans"
                Select Case udtStyle.WaistFit
                    Case 1
                        SymbolName = "JeansPocket"
                        Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                    Case 3
                        SymbolName = "SemiFittedJeansPocket"
                        Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                    Case 2
                        ' This is the last branch. An LPocket text not listed above, an empty one
                        ' included, falls through with no symbol placed.
                        SymbolName = udtStyleText.WaistFit & "JeansPocket"
                        Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                End Select
        End Select
    End Sub
#End Region


End Module
