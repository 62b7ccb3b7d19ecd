' Picks named drawing symbols for a garment's side outline and hem from the current style settings
' and places each one at the point dpP0 through PlaceDrawingSymbolBP. Both routines first call
' GetDrawingLength with iLength, sLength, sPantLeg, sClosure and sBClosure. They then build names
' from the numeric codes in udtStyle, the text values in udtStyleText and, for many names, an
' sLength suffix or sClosure prefix. SymbolName is shared scratch state that is overwritten before
' each placement, so every symbol is placed by its own call. In the side-shape routine, a waist
' fit other than 1 or 2 places nothing.
Partial Module modDrawings
    ''' <summary>
    ''' Chooses the side outline from WaistFit first. The sleeve code then picks the upper side, and
    ''' HemlineSweep together with iLength picks the lower side.
    ''' </summary>
    Friend Sub GetSideShapeDrawing()
        ' Called before any branch reads iLength or sLength, which both steer the choices below.
        GetDrawingLength(iLength, sLength, sPantLeg, sClosure, sBClosure)
        Select Case udtStyle.WaistFit
            Case 1
                Select Case udtStyle.SleeveStyle
                    ' Sleeve codes 22 and 23 take the kimono upper side. Any other code takes the
                    ' plain fitted upper side, unless the style is Wrap Dress, in which case no
                    ' upper side is placed.
                    Case Is = 23, 22
                        SymbolName = "KimonoFittedUpperSide"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                    Case Else
                        If udtStyleText.UStyle <> "Wrap Dress" Then
                            SymbolName = "FittedUpperSide"
                            PlaceDrawingSymbolBP(SymbolName, dpP0)
                        End If
                End Select
                ' The lower side depends on the sweep, so a sweep other than 1, 2 or 3 leaves the
                ' lower side undrawn.
                Select Case udtStyle.HemlineSweep
                    Case Is = 1
                        If udtStyleText.UStyle <> "Wrap Dress" Then
                            SymbolName = "FittedLowerSide"
                            PlaceDrawingSymbolBP(SymbolName, dpP0)
                        End If
                        ' The hemline symbol name is the sweep text joined to the length suffix,
                        ' so each sweep and length pair selects its own symbol.
                        SymbolName = udtStyleText.HemlineSweep & sLength
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                    Case Is = 2
                        ' Lengths 2 and 3 use the fitted lower side plus the hemline symbol. Any
                        ' other length places only FlaredLowerSide and no length-suffixed hemline
                        ' symbol; for example, WaistFit 1, sweep 2 and iLength 4 give just
                        ' FlaredLowerSide, and nothing at all for Wrap Dress.
                        Select Case iLength
                            Case Is = 2, 3
                                If udtStyleText.UStyle <> "Wrap Dress" Then
                                    SymbolName = "FittedLowerSide"
                                    PlaceDrawingSymbolBP(SymbolName, dpP0)
                                End If
                                SymbolName = udtStyleText.HemlineSweep & sLength
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                            Case Else
                                If udtStyleText.UStyle <> "Wrap Dress" Then
                                    SymbolName = "FlaredLowerSide"
                                    PlaceDrawingSymbolBP(SymbolName, dpP0)
                                End If
                        End Select
                    Case Is = 3
                        ' This branch has no Wrap Dress check, so the lower side is placed for
                        ' every style. Lengths other than 2 and 3 use the single tapered symbol.
                        Select Case iLength
                            Case Is = 2, 3
                                SymbolName = "FittedLowerSide"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                                SymbolName = udtStyleText.HemlineSweep & sLength
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                            Case Else
                                SymbolName = "TaperedLowerSide"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                        End Select
                End Select
            ' For the unfitted waist, sweeps 1 and 3 still vary the upper side by sleeve code,
            ' while sweep 2 ignores the sleeve.
            Case Is = 2
                Select Case udtStyle.HemlineSweep
                    Case Is = 1
                        Select Case udtStyle.SleeveStyle
                            Case Is = 22, 23
                                Select Case udtStyleText.UStyle
                                    Case "Oversized Kimono"
                                        ' Exit Select leaves only this inner Select on UStyle. An
                                        ' Oversized Kimono therefore skips the kimono upper side,
                                        ' and execution continues at the lower-side check.
                                        Exit Select
                                    Case Else
                                        SymbolName = "KimonoUnfittedUpperSide"
                                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                                End Select
                            Case Else
                                SymbolName = "UnfittedUpperSide"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                        End Select
                        ' Oversized Kimono also gets no lower side, so with both skipped only the
                        ' hemline symbol at the end of this branch is placed.
                        Select Case udtStyleText.UStyle
                            Case "Oversized Kimono"
                                Exit Select
                            Case Else
                                SymbolName = "UnfittedLowerSide"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                        End Select
                        SymbolName = udtStyleText.HemlineSweep & sLength
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                    Case Is = 2
                        Select Case iLength
                            Case Is = 2, 3
                                SymbolName = "UnfittedUpperSide"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                                SymbolName = "UnfittedLowerSide"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                                SymbolName = udtStyleText.HemlineSweep & sLength
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                            ' Lengths other than 2 and 3 use paired flared upper and lower symbols
                            ' and place no hemline symbol.
                            Case Else
                                SymbolName = "UnfittedFlaredUpperSide"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                                SymbolName = "UnfittedFlaredLowerSide"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                        End Select
                    Case Is = 3
                        ' The tapered sweep picks the upper side by sleeve code as sweep 1 does,
                        ' but without the Oversized Kimono exception.
                        Select Case udtStyle.SleeveStyle
                            Case Is = 22, 23
                                SymbolName = "KimonoUnfittedUpperSide"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                            Case Else
                                SymbolName = "UnfittedUpperSide"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                        End Select
                        Select Case iLength
                            Case Is = 2, 3
                                SymbolName = "UnfittedLowerSide"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                                SymbolName = udtStyleText.HemlineSweep & sLength
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                            Case Else
                                SymbolName = "UnfittedTaperedLowerSide"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                        End Select
                End Select
        End Select
    End Sub
    ''' <summary>
    ''' Chooses hem symbols from HemShape. Most names end in sLength and some begin with sClosure,
    ''' so one shape code yields different symbols for each length and closure.
    ''' </summary>
    Friend Sub GetHemShapeDrawing()
        ' Same preparation as the side drawing; here sClosure is also used as a name prefix in
        ' several branches.
        GetDrawingLength(iLength, sLength, sPantLeg, sClosure, sBClosure)
        Select Case udtStyle.HemShape
            Case Is = 2
                'Shirt Tail
                SymbolName = "ShirtTailFront" & sLength
                PlaceDrawingSymbolBP(SymbolName, dpP0)
                SymbolName = "ShirtTailBack" & sLength
                PlaceDrawingSymbolBP(SymbolName, dpP0)
            ' Codes 3 and 10 draw the same V front hem.
            Case Is = 3, 10
                'V front hem
                SymbolName = "VFrontHem" & sLength
                PlaceDrawingSymbolBP(SymbolName, dpP0)
                SymbolName = sClosure & "VFrontHemExt" & sLength
                PlaceDrawingSymbolBP(SymbolName, dpP0)
                ' Front dart codes 8, 9, 10, 12 and 13 add a short princess extension, which
                ' carries no length suffix.
                Select Case udtStyle.FDarts
                    Case Is = 8, 9, 10, 12, 13
                        SymbolName = "VFrontPrincessExtShort"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                    Case Else
                        'Do Nothing
                End Select
                ' The box pleat extension is added on top of the hem, not in place of it.
                If udtStyle.CFBoxPleat Then
                    SymbolName = "VHemPleatExt" & sLength
                    PlaceDrawingSymbolBP(SymbolName, dpP0)
                End If
            Case Is = 4
                'V side hem
                Select Case udtStyle.FDarts
                    Case Is = 8, 9, 12
                        SymbolName = "VSideHemPrincess" & sLength
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                    Case Else
                        SymbolName = "VSideHem" & sLength
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                End Select
                If udtStyle.CFBoxPleat Then
                    SymbolName = "SideVHemPleatExt" & sLength
                    PlaceDrawingSymbolBP(SymbolName, dpP0)
                End If
                ' Only closure codes 2 and 8 add a closure-prefixed extension; for example,
                ' closure 2 builds sClosure & "VSideHemExt" & sLength.
                Select Case udtStyle.UClosure
                    Case Is = 2, 8
                        SymbolName = sClosure & "VSideHemExt" & sLength
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                    Case Else
                        'Do Nothing
                End Select
            Case Is = 5
                'Side V Hem
                Select Case udtStyle.FDarts
                    Case Is = 8, 9, 12
                        SymbolName = "SideVHemPrincess" & sLength
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                    Case Else
                        ' A Gored lower style or lower yoke code 3 also takes the princess symbol
                        ' without those dart codes. Or evaluates both tests.
                        If udtStyleText.LStyle = "Gored" Or udtStyle.LYoke = 3 Then
                            SymbolName = "SideVHemPrincess" & sLength
                            PlaceDrawingSymbolBP(SymbolName, dpP0)
                        Else
                            SymbolName = "SideVHem" & sLength
                            PlaceDrawingSymbolBP(SymbolName, dpP0)
                        End If
                End Select
                If udtStyle.CFBoxPleat Then
                    ' Shape 5 uses the same pleat extension name as shape 4.
                    SymbolName = "SideVHemPleatExt" & sLength
                    PlaceDrawingSymbolBP(SymbolName, dpP0)
                End If
                Select Case udtStyle.UClosure
                    Case Is = 2, 8
                        SymbolName = sClosure & "SideVHemExt" & sLength
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                    Case Else
                        'Do Nothing
                End Select
            Case Is = 8
                'Fishtail
                SymbolName = "FishtailFront"
                PlaceDrawingSymbolBP(SymbolName, dpP0)
            Case Is = 6
                'Curved Hem
                Select Case udtStyle.UClosure
                    Case Is = 1, 2, 3
                        SymbolName = sClosure & "RoundFront" & sLength
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                    Case Else
                        'Do Nothing
                End Select
            Case Is = 9
                'High Low
                If udtStyle.CFBoxPleat Then
                    SymbolName = "HighLowPleatExt" & sLength
                    PlaceDrawingSymbolBP(SymbolName, dpP0)
                End If
                SymbolName = "HighLow" & sLength
                PlaceDrawingSymbolBP(SymbolName, dpP0)
                SymbolName = "HighLowBack" & sLength
                PlaceDrawingSymbolBP(SymbolName, dpP0)
            ' All other hem shape codes, including 1 and 7, take a plain hem, and an A-Line lower
            ' style overrides the sweep text with FlaredHem.
            Case Else
                Select Case udtStyleText.LStyle
                    Case Is = "A-Line"
                        SymbolName = "FlaredHem" & sLength
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                    Case Else
                        ' For a style that is not A-Line, the name is the sweep text plus Hem plus
                        ' sLength. It follows the side drawing's hemline pattern, with Hem
                        ' inserted between the two parts.
                        SymbolName = udtStyleText.HemlineSweep & "Hem" & sLength
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                End Select
        End Select
    End Sub
End Module
