' Places back-view drawing symbols for a style's pockets by turning the selected pocket labels
' into symbol names. Both routines take one pocket label from the first of eight numbered slots
' whose numeric code is positive. They map that label through a fixed table and call
' PlaceBackDrawingSymbolBP with the symbol name and the point dpP0. GetLowerPocketBackDrawing
' repeats the same table and then adds a second, independent symbol for the lower pocket. Both
' read shared style state (udtStyle for codes, udtStyleText for labels) and write the shared
' SymbolName, so the style data must be filled before either routine is called.
Option Strict Off
Option Explicit On

Imports CADEngineCameo.NET
Imports GarviNia.modDeclarations
Imports GarviNia.modApplication
Imports GarviNia.modConstants
Imports GarviNia.modStructures
Imports GarviNia.modFunctionCalls
Imports GarviNia.modCommonSubs

Partial Module modDrawingsBack

    ''' <summary>
    ''' Places at most one symbol. Nothing is placed when no slot is positive or when the chosen
    ''' label has no matching Case.
    ''' </summary>
    Friend Sub GetPantsPocketBackDrawing()
        Dim PocketDescription As String = ""
        ' The nested single-line Ifs stop at the first positive slot, so a lower-numbered slot
        ' wins. For example, with Pocket1 = 0 and Pocket2 = 3 the label comes from
        ' udtStyleText.Pocket2, and slots 3 to 8 are never read. A zero or negative code counts as
        ' an empty slot.
        If udtStyle.Pocket1 > 0 Then PocketDescription = udtStyleText.Pocket1 Else If udtStyle.Pocket2 > 0 Then PocketDescription = udtStyleText.Pocket2 Else If udtStyle.Pocket3 > 0 Then PocketDescription = udtStyleText.Pocket3 Else If udtStyle.Pocket4 > 0 Then PocketDescription = udtStyleText.Pocket4 Else If udtStyle.Pocket5 > 0 Then PocketDescription = udtStyleText.Pocket5 Else If udtStyle.Pocket6 > 0 Then PocketDescription = udtStyleText.Pocket6 Else If udtStyle.Pocket7 > 0 Then PocketDescription = udtStyleText.Pocket7 Else If udtStyle.Pocket8 > 0 Then PocketDescription = udtStyleText.Pocket8
        ' Placement only runs when one of slots 1 to 4 is positive. A style whose only positive
        ' codes are in slots 5 to 8 still fills PocketDescription above but places nothing here.
        If udtStyle.Pocket1 > 0 Or udtStyle.Pocket2 > 0 Or udtStyle.Pocket3 > 0 Or udtStyle.Pocket4 > 0 Then
            ' Each Case sets the module-level SymbolName before the call, so after return it still
            ' holds the last name placed. Every pocket symbol goes to the same point dpP0; only
            ' the symbol name differs between cases.
            Select Case PocketDescription
                Case "Accordion"
                    SymbolName = "LAccordion"
                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                ' Several labels map to differently named symbols, as Angled maps to LSlant here.
                ' Renaming a label or a symbol means editing both routines, which carry identical
                ' tables.
                Case "Angled"
                    SymbolName = "LSlant"
                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                Case "Banded"
                    SymbolName = "LBanded"
                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                Case "Baseball"
                    SymbolName = "LBaseball"
                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                Case "Bellows"
                    SymbolName = "LBellows"
                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                Case "Box"
                    SymbolName = "LBox"
                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                Case "Cargo"
                    SymbolName = "LCargo"
                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                Case "Chevron"
                    SymbolName = "LChevron"
                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                Case "Diamond"
                    SymbolName = "LDiamond"
                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                ' Gathered uses LPouch. Gusset, just below, uses SleeveGusset, which lacks the L
                ' prefix the other entries share.
                Case "Gathered"
                    SymbolName = "LPouch"
                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                Case "Gusset"
                    SymbolName = "SleeveGusset"
                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                Case "Hoodie"
                    SymbolName = "LHoodie"
                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                Case "Jeans"
                    SymbolName = "LJeansPatch"
                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                Case "Patch"
                    SymbolName = "LPatch"
                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                Case "Pleated"
                    SymbolName = "LPleated"
                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                Case "Pointed"
                    SymbolName = "LPointed"
                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                Case "Round"
                    SymbolName = "LRound"
                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                Case "Scalloped"
                    SymbolName = "LScalloped"
                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                Case "Tab"
                    SymbolName = "LTab"
                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                Case "Tulip"
                    SymbolName = "LTulip"
                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                Case "Tucked"
                    SymbolName = "LTucked"
                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                Case "Zip Patch"
                    SymbolName = "LZipPatch"
                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
            End Select
        End If
    End Sub
    ''' <summary>
    ''' Can place two symbols in one call: one from the pocket-label table and one for the lower
    ''' pocket. Each is judged separately, so either, both or neither may appear.
    ''' </summary>
    Friend Sub GetLowerPocketBackDrawing()

        Dim PocketDescription As String = ""
        ' Same first-positive-slot pick as in GetPantsPocketBackDrawing. As there, slots 5 to 8
        ' are only read when slots 1 to 4 are all zero.
        If udtStyle.Pocket1 > 0 Then PocketDescription = udtStyleText.Pocket1 Else If udtStyle.Pocket2 > 0 Then PocketDescription = udtStyleText.Pocket2 Else If udtStyle.Pocket3 > 0 Then PocketDescription = udtStyleText.Pocket3 Else If udtStyle.Pocket4 > 0 Then PocketDescription = udtStyleText.Pocket4 Else If udtStyle.Pocket5 > 0 Then PocketDescription = udtStyleText.Pocket5 Else If udtStyle.Pocket6 > 0 Then PocketDescription = udtStyleText.Pocket6 Else If udtStyle.Pocket7 > 0 Then PocketDescription = udtStyleText.Pocket7 Else If udtStyle.Pocket8 > 0 Then PocketDescription = udtStyleText.Pocket8
        ' Same slot 1 to 4 guard. When it fails, the routine still goes on to the lower pocket
        ' check below.
        If udtStyle.Pocket1 > 0 Or udtStyle.Pocket2 > 0 Or udtStyle.Pocket3 > 0 Or udtStyle.Pocket4 > 0 Then
            ' Same labels as in GetPantsPocketBackDrawing, so a Cargo description places the
            ' same upper symbol from this routine.
            Select Case PocketDescription
                Case "Accordion"
                    SymbolName = "LAccordion"
                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                Case "Angled"
                    SymbolName = "LSlant"
                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                Case "Banded"
                    SymbolName = "LBanded"
                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                Case "Baseball"
                    SymbolName = "LBaseball"
                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                Case "Bellows"
                    SymbolName = "LBellows"
                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                Case "Box"
                    SymbolName = "LBox"
                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                Case "Cargo"
                    SymbolName = "LCargo"
                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                Case "Chevron"
                    SymbolName = "LChevron"
                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                Case "Diamond"
                    SymbolName = "LDiamond"
                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                Case "Gathered"
                    SymbolName = "LPouch"
                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                Case "Gusset"
                    SymbolName = "SleeveGusset"
                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                Case "Hoodie"
                    SymbolName = "LHoodie"
                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                Case "Jeans"
                    SymbolName = "LJeansPatch"
                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                Case "Patch"
                    SymbolName = "LPatch"
                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                Case "Pleated"
                    SymbolName = "LPleated"
                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                Case "Pointed"
                    SymbolName = "LPointed"
                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                Case "Round"
                    SymbolName = "LRound"
                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                Case "Scalloped"
                    SymbolName = "LScalloped"
                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                Case "Tab"
                    SymbolName = "LTab"
                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                Case "Tulip"
                    SymbolName = "LTulip"
                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                Case "Tucked"
                    SymbolName = "LTucked"
                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                Case "Zip Patch"
                    SymbolName = "LZipPatch"
                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
            End Select
        End If
        '' Lower Pocket
        If udtStyle.LPocket > 0 Then
            ' Runs whether or not a pocket symbol was placed above, and a positive LPocket with an
            ' unlisted label adds nothing. Example: LPocket = 2 with the label Welt places LWelt
            ' at dpP0, in addition to any upper symbol.
            Select Case udtStyleText.LPocket
                Case "Zip Pouch"
                    SymbolName = "LZipPouch"
                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                Case "Welt"
                    SymbolName = "LWelt"
                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                Case "Slash"
                    SymbolName = "SlashPocket"
                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                ' Inseam and Control share one symbol, so the back drawing shows the same mark for
                ' both.
                Case "Inseam", "Control"
                    SymbolName = "InseamPocket"
                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
            End Select
        End If
    End Sub


End Module
