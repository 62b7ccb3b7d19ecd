' Chooses and places the pocket symbols for a garment drawing from the current style selections.
' GetUpperPocketDrawing first finds one upper pocket among eight upper pocket slots, maps its text
' to a symbol name and places it. It then picks a lower pocket symbol from the garment style and
' the lower pocket choice, and for some styles also from the waist fit, hemline sweep or length.
' Both stages read the shared udtStyle numeric codes and udtStyleText labels, write each chosen
' name into the shared SymbolName and pass it to PlaceDrawingSymbolBP at the same anchor dpP0. A
' local flag carried from the first stage to the second lets some styles skip their lower welt or
' zip pouch once an upper slot is set.
Partial Module modDrawings

    ''' <summary>
    ''' Places at most one upper pocket symbol and then at most one lower one, each through a single
    ''' PlaceDrawingSymbolBP call. Nothing is returned: the only effects are those calls and the
    ''' last name left in SymbolName. It reads udtStyle, udtStyleText and iLength as they stand when
    ''' called.
    ''' </summary>
    Friend Sub GetUpperPocketDrawing()
        ' Starts False and becomes True as soon as any upper slot is above zero, whether or not a
        ' symbol is then placed. The lower stage reads it to decide whether the welt and zip pouch
        ' choices of the short styles, Wrap Dress, Trench Coat and Shrug are still drawn.
        Dim bPocketDrawn As Boolean

        ' Only the first slot above zero counts, checked from Pocket1 to Pocket8. For example,
        ' Pocket1 = 0, Pocket2 = 0, Pocket3 = 5 and Pocket6 = 1 gives Pocket3's text, and later
        ' slots are ignored. If no slot is above zero, the string stays empty and neither lookup
        ' below runs.
        Dim sUpperPocket As String = ""
        If udtStyle.Pocket1 > 0 Then
            sUpperPocket = udtStyleText.Pocket1
        ElseIf udtStyle.Pocket2 > 0 Then
            sUpperPocket = udtStyleText.Pocket2
        ElseIf udtStyle.Pocket3 > 0 Then
            sUpperPocket = udtStyleText.Pocket3
        ElseIf udtStyle.Pocket4 > 0 Then
            sUpperPocket = udtStyleText.Pocket4
        ElseIf udtStyle.Pocket5 > 0 Then
            sUpperPocket = udtStyleText.Pocket5
        ElseIf udtStyle.Pocket6 > 0 Then
            sUpperPocket = udtStyleText.Pocket6
        ElseIf udtStyle.Pocket7 > 0 Then
            sUpperPocket = udtStyleText.Pocket7
        ElseIf udtStyle.Pocket8 > 0 Then
            sUpperPocket = udtStyleText.Pocket8
        End If
        ' The scan above uses the same slot order, so whenever this test is true, sUpperPocket
        ' came from Pocket1 to Pocket4. A label with no matching Case places nothing, yet
        ' bPocketDrawn is already True, so the suppressed lower welt and zip pouch are not drawn
        ' either.
        If udtStyle.Pocket1 > 0 Or udtStyle.Pocket2 > 0 Or udtStyle.Pocket3 > 0 Or udtStyle.Pocket4 > 0 Then
            bPocketDrawn = True
            Select Case sUpperPocket
                Case "Accordion"
                    ' Most symbol names are the label with a U prefix, but several are not (Angled
                    ' gives USlant, Gathered gives UPouch, Jeans gives UJeansPatch). A new label
                    ' therefore needs its own Case with an explicit name.
                    SymbolName = "UAccordion"
                    ' Every placement in this method passes the same anchor dpP0; only the symbol
                    ' name changes from case to case.
                    PlaceDrawingSymbolBP(SymbolName, dpP0)
                Case "Angled"
                    SymbolName = "USlant"
                    PlaceDrawingSymbolBP(SymbolName, dpP0)
                Case "Banded"
                    SymbolName = "UBanded"
                    PlaceDrawingSymbolBP(SymbolName, dpP0)
                Case "Baseball"
                    SymbolName = "UBaseball"
                    PlaceDrawingSymbolBP(SymbolName, dpP0)
                Case "Bellows"
                    SymbolName = "UBellows"
                    PlaceDrawingSymbolBP(SymbolName, dpP0)
                Case "Box"
                    SymbolName = "UBox"
                    PlaceDrawingSymbolBP(SymbolName, dpP0)
                Case "Chevron"
                    SymbolName = "UChevron"
                    PlaceDrawingSymbolBP(SymbolName, dpP0)
                Case "Cargo"
                    SymbolName = "UCargo"
                    PlaceDrawingSymbolBP(SymbolName, dpP0)
                Case "Diamond"
                    SymbolName = "UDiamond"
                    PlaceDrawingSymbolBP(SymbolName, dpP0)
                Case "Gathered"
                    SymbolName = "UPouch"
                    PlaceDrawingSymbolBP(SymbolName, dpP0)
                Case "Gusset"
                    SymbolName = "UGusset"
                    PlaceDrawingSymbolBP(SymbolName, dpP0)
                    Exit Select
                Case "Hoodie"
                    SymbolName = "UHoodie"
                    PlaceDrawingSymbolBP(SymbolName, dpP0)
                    Exit Select

                Case "Jeans"
                    SymbolName = "UJeansPatch"
                    PlaceDrawingSymbolBP(SymbolName, dpP0)
                Case "Patch"
                    SymbolName = "UPatch"
                    PlaceDrawingSymbolBP(SymbolName, dpP0)
                Case "Pleated"
                    SymbolName = "UPleated"
                    PlaceDrawingSymbolBP(SymbolName, dpP0)
                Case "Pointed"
                    SymbolName = "UPointed"
                    PlaceDrawingSymbolBP(SymbolName, dpP0)
                Case "Round"
                    SymbolName = "URound"
                    PlaceDrawingSymbolBP(SymbolName, dpP0)
                Case "Scalloped"
                    SymbolName = "UScalloped"
                    PlaceDrawingSymbolBP(SymbolName, dpP0)
                Case "Tab"
                    SymbolName = "UTab"
                    PlaceDrawingSymbolBP(SymbolName, dpP0)
                Case "Tulip"
                    SymbolName = "UTulip"
                    PlaceDrawingSymbolBP(SymbolName, dpP0)
                Case "Tucked"
                    SymbolName = "UTucked"
                    PlaceDrawingSymbolBP(SymbolName, dpP0)
                Case "Zip Patch"
                    SymbolName = "UZipPatch"
                    PlaceDrawingSymbolBP(SymbolName, dpP0)
            End Select
        ElseIf udtStyle.Pocket5 > 0 Or udtStyle.Pocket6 > 0 Or udtStyle.Pocket7 > 0 Or udtStyle.Pocket8 > 0 Then
            ' Reached only when Pocket1 to Pocket4 are all zero or less, so sUpperPocket holds the
            ' label of the first slot above zero among Pocket5 to Pocket8.
            bPocketDrawn = True
            ' This table accepts a different set of labels. Rectangle reuses UPatch, Tucked gives
            ' UTuckedFlap rather than UTucked, and Triangle exists only here. Labels such as
            ' Accordion or Cargo place nothing when they come from these slots.
            Select Case sUpperPocket
                Case "Rectangle"
                    SymbolName = "UPatch"
                    PlaceDrawingSymbolBP(SymbolName, dpP0)
                Case "Triangle"
                    SymbolName = "UTriangle"
                    PlaceDrawingSymbolBP(SymbolName, dpP0)
                Case "Chevron"
                    SymbolName = "UChevron"
                    PlaceDrawingSymbolBP(SymbolName, dpP0)
                Case "Pleated"
                    SymbolName = "UPleated"
                    PlaceDrawingSymbolBP(SymbolName, dpP0)
                Case "Tucked"
                    SymbolName = "UTuckedFlap"
                    PlaceDrawingSymbolBP(SymbolName, dpP0)
                Case "Round"
                    SymbolName = "URound"
                    PlaceDrawingSymbolBP(SymbolName, dpP0)
                Case "Bellows"
                    SymbolName = "UBellows"
                    PlaceDrawingSymbolBP(SymbolName, dpP0)
                Case "Tulip"
                    SymbolName = "UTulip"
                    PlaceDrawingSymbolBP(SymbolName, dpP0)
                Case "Angled"
                    SymbolName = "USlant"
                    PlaceDrawingSymbolBP(SymbolName, dpP0)
                Case "Scalloped"
                    SymbolName = "UScalloped"
                    PlaceDrawingSymbolBP(SymbolName, dpP0)
                Case "Pointed"
                    SymbolName = "UPointed"
                    PlaceDrawingSymbolBP(SymbolName, dpP0)
                Case "Diamond"
                    SymbolName = "UDiamond"
                    PlaceDrawingSymbolBP(SymbolName, dpP0)
                Case "Tab"
                    SymbolName = "UTab"
                    PlaceDrawingSymbolBP(SymbolName, dpP0)
            End Select
        End If
        ' Lower pocket stage, always run after the upper one. The style label decides which rules
        ' apply and whether bPocketDrawn is checked at all.
        Select Case udtStyleText.UStyle
            ' For these styles a lower pocket is drawn only when no upper slot was set. Only
            ' LPocket 2 (UWelt) and 1 (ZipPouchForBolero) draw anything; other codes place
            ' nothing.
            Case "Cropped", "Box", "Crop Top", "Tie Front", "Classic Vest", "Pinafore Vest", "Bolero Vest", "Bolero", "Capelet", "Scarf Wrap"
                If bPocketDrawn = False Then
                    Select Case udtStyle.LPocket
                        Case 2
                            SymbolName = "UWelt"
                            PlaceDrawingSymbolBP(SymbolName, dpP0)
                        Case 1
                            SymbolName = "ZipPouchForBolero"
                            PlaceDrawingSymbolBP(SymbolName, dpP0)
                    End Select
                End If
            ' Welt and zip pouch give way to an upper pocket, but codes 8 (slash) and 3 or 4
            ' (inseam) are placed regardless of bPocketDrawn. Both an upper and a lower symbol can
            ' therefore appear.
            Case "Wrap Dress"
                Select Case udtStyle.LPocket
                    Case 2
                        If bPocketDrawn = False Then
                            SymbolName = "UWelt"
                            PlaceDrawingSymbolBP(SymbolName, dpP0)
                        End If
                    Case 1
                        If bPocketDrawn = False Then
                            SymbolName = "ZipPouchForBolero"
                            PlaceDrawingSymbolBP(SymbolName, dpP0)
                        End If
                    Case 8
                        SymbolName = "SlashPocket"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                    Case 3, 4
                        SymbolName = "InseamPocket"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                End Select
            ' Same rules as Wrap Dress, except that the inseam symbol also depends on iLength.
            Case "Trench Coat"
                Select Case udtStyle.LPocket
                    Case 2
                        If bPocketDrawn = False Then
                            SymbolName = "UWelt"
                            PlaceDrawingSymbolBP(SymbolName, dpP0)
                        End If
                    Case 1
                        If bPocketDrawn = False Then
                            SymbolName = "ZipPouchForBolero"
                            PlaceDrawingSymbolBP(SymbolName, dpP0)
                        End If
                    Case 8
                        SymbolName = "SlashPocket"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                    Case 3, 4
                        ' iLength 2 or 3 uses the plain InseamPocket. Any other value, such as 1
                        ' or 4, puts the udtStyleText.HemlineSweep text in front of InseamPocket.
                        Select Case iLength
                            Case 2, 3
                                SymbolName = "InseamPocket"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                            Case Else
                                SymbolName = udtStyleText.HemlineSweep & "InseamPocket"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                        End Select
                End Select
            ' Only welt and zip pouch are offered, and both give way to an upper pocket. The zip
            ' pouch uses ZipPouchForShrug instead of the bolero symbol.
            Case "Shrug"
                Select Case udtStyle.LPocket
                    Case 2
                        If bPocketDrawn = False Then
                            SymbolName = "UWelt"
                            PlaceDrawingSymbolBP(SymbolName, dpP0)
                        End If
                    Case 1
                        If bPocketDrawn = False Then
                            SymbolName = "ZipPouchForShrug"
                            PlaceDrawingSymbolBP(SymbolName, dpP0)
                        End If
                End Select
            ' Matching any of these styles places no lower pocket symbol and keeps them out of the
            ' Case Else rules below.
            Case "Layered Cape", "Deco Cape", "Pleated Capelet", "Petal Capelet", "Bustier", "Victorian"
            ' Branches on udtStyleText.PeplumStyle. A Waistband peplum uses the welt and zip pouch
            ' symbols of the short styles without checking bPocketDrawn. Every other peplum style
            ' follows the same text-driven rules as Case Else.
            Case "Peplum"
                Select Case udtStyleText.PeplumStyle
                    Case "Waistband"
                        Select Case udtStyle.LPocket
                            Case 2
                                SymbolName = "UWelt"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                            Case 1
                                SymbolName = "ZipPouchForBolero"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                        End Select
                    Case Else
                        ' The numeric code only gates this branch; the symbol is chosen by the
                        ' LPocket text label. A positive code whose label matches no Case places
                        ' nothing.
                        If udtStyle.LPocket > 0 Then
                            Select Case udtStyleText.LPocket
                                Case "Zip Pouch"
                                    SymbolName = "LZipPouch"
                                    PlaceDrawingSymbolBP(SymbolName, dpP0)
                                Case "Welt"
                                    SymbolName = "LWelt"
                                    PlaceDrawingSymbolBP(SymbolName, dpP0)
                                Case "Slash"
                                    SymbolName = "SlashPocket"
                                    PlaceDrawingSymbolBP(SymbolName, dpP0)
                                Case "Inseam", "Control"
                                    ' Inseam and Control share the inseam rules, driven by the
                                    ' numeric WaistFit and HemlineSweep codes. WaistFit values
                                    ' other than 1, 2 or 3 place nothing.
                                    Select Case udtStyle.WaistFit
                                        Case 1
                                            ' With WaistFit 1, HemlineSweep 1 gives plain
                                            ' InseamPocket, 2 puts the sweep label in front, and
                                            ' any other sweep code places nothing.
                                            Select Case udtStyle.HemlineSweep
                                                Case 1
                                                    SymbolName = "InseamPocket"
                                                    PlaceDrawingSymbolBP(SymbolName, dpP0)
                                                Case 2
                                                    SymbolName = udtStyleText.HemlineSweep & "InseamPocket"
                                                    PlaceDrawingSymbolBP(SymbolName, dpP0)
                                            End Select
                                        Case 3
                                            ' WaistFit 3 does not look at the hemline sweep.
                                            SymbolName = "SemiFittedInseamPocket"
                                            PlaceDrawingSymbolBP(SymbolName, dpP0)
                                        Case 2
                                            Select Case udtStyle.HemlineSweep
                                                Case 2
                                                    ' The name is built as the waist fit label, then the
                                                    ' sweep label, then InseamPocket. WaistFit 2 with
                                                    ' HemlineSweep 3 falls to Case Else and drops the
                                                    ' sweep label.
                                                    SymbolName = udtStyleText.WaistFit & udtStyleText.HemlineSweep & "InseamPocket"
                                                    PlaceDrawingSymbolBP(SymbolName, dpP0)
                                                Case Else
                                                    SymbolName = udtStyleText.WaistFit & "InseamPocket"
                                                    PlaceDrawingSymbolBP(SymbolName, dpP0)
                                            End Select
                                    End Select
                            End Select
                        End If
                End Select
            ' Default for any style label not matched above, including an empty one. The rules
            ' repeat the non-Waistband Peplum copy line for line, so a change to one copy should
            ' be mirrored in the other to keep them matching.
            Case Else
                ' These rules never check bPocketDrawn, so an upper and a lower pocket can both be
                ' placed for these styles.
                If udtStyle.LPocket > 0 Then
                    Select Case udtStyleText.LPocket
                        Case "Zip Pouch"
                            SymbolName = "LZipPouch"
                            PlaceDrawingSymbolBP(SymbolName, dpP0)
                        Case "Welt"
                            SymbolName = "LWelt"
                            PlaceDrawingSymbolBP(SymbolName, dpP0)
                        Case "Slash"
                            SymbolName = "SlashPocket"
                            PlaceDrawingSymbolBP(SymbolName, dpP0)
                        ' Same inseam naming as the Peplum copy. For example, WaistFit 1 with
                        ' HemlineSweep 2 gives the sweep label followed by InseamPocket, and
                        ' WaistFit 3 always gives SemiFittedInseamPocket.
                        Case "Inseam", "Control"
                            Select Case udtStyle.WaistFit
                                Case 1
                                    Select Case udtStyle.HemlineSweep
                                        Case 1
                                            SymbolName = "InseamPocket"
                                            PlaceDrawingSymbolBP(SymbolName, dpP0)
                                        Case 2
                                            SymbolName = udtStyleText.HemlineSweep & "InseamPocket"
                                            PlaceDrawingSymbolBP(SymbolName, dpP0)
                                    End Select
                                Case 3
                                    SymbolName = "SemiFittedInseamPocket"
                                    PlaceDrawingSymbolBP(SymbolName, dpP0)
                                Case 2
                                    ' HemlineSweep 2 puts the sweep label between the waist fit
                                    ' label and InseamPocket. Any other sweep code keeps only the
                                    ' waist fit label.
                                    Select Case udtStyle.HemlineSweep
                                        Case 2
                                            SymbolName = udtStyleText.WaistFit & udtStyleText.HemlineSweep & "InseamPocket"
                                            PlaceDrawingSymbolBP(SymbolName, dpP0)
                                        Case Else
                                            SymbolName = udtStyleText.WaistFit & "InseamPocket"
                                            PlaceDrawingSymbolBP(SymbolName, dpP0)
                                    End Select
                            End Select
                    End Select
                End If
        End Select


    End Sub


End Module
