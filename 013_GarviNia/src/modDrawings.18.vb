' Picks a named drawing symbol from the current style selections and places it at dpP0 through
' PlaceDrawingSymbolBP. GetPantsHemlineDrawing first has GetDrawingLength fill the shared sLength
' and sPantLeg values. It then builds the symbol name by joining text pieces chosen by style,
' hemline code and length option. GetAccessoriesDrawing maps the accessory style text to one
' symbol on gsDrawFrontCAD, hiding and clearing the canvas before placing it and deselecting,
' showing and zooming afterwards. Both subs work through module-level state (SymbolName, udtStyle,
' udtStyleText) rather than parameters.
Partial Module modDrawings
#Region "Get Length of Drawing -  Pants & Skirt"
    Friend Sub GetPantsHemlineDrawing()
        'get length of design
        GetDrawingLength(iLength, sLength, sPantLeg, sClosure, sBClosure)
        ' Culottes skip all hemline codes: the name is "Culottes" plus the hemline text plus the
        ' length, and the sub returns at once.
        If udtStyleText.LStyle = "Culottes" Then
            SymbolName = "Culottes" & udtStyleText.PantsHemline & sLength
            PlaceDrawingSymbolBP(SymbolName, dpP0)
            Exit Sub
        End If
        Select Case udtStyleText.LStyle
            ' Dojo and sweat pants jump to label 400, which builds names with fixed prefixes
            ' instead of the leg prefix in sPantLeg.
            Case "Dojo Pants", "Sweat Pants"
                GoTo 400
        End Select
        If udtStyleText.LStyle = "Convertible" Then
            ' The branch tests the numeric hemline code in udtStyle, but the names use the hemline
            ' text in udtStyleText, so both must describe the same selection.
            Select Case udtStyle.PantsHemline
                Case 0
                    SymbolName = sPantLeg & "ConvertibleHem"
                    PlaceDrawingSymbolBP(SymbolName, dpP0)
                Case Else
                    ' The trailing "R" keeps convertible names apart from the plain leg + hemline
                    ' + length name built for code 1 below.
                    SymbolName = sPantLeg & udtStyleText.PantsHemline & sLength & "R"
                    PlaceDrawingSymbolBP(SymbolName, dpP0)
            End Select
        Else
            Select Case udtStyle.PantsHemline
                Case 0
                    ' Length options 1 to 3 drop the leg prefix, so option 2 with sLength "X"
                    ' gives "XHem". Other options put the leg or straight-hem text in front and
                    ' the length last.
                    Select Case udtStyle.PantLenOption
                        Case 1 To 3
                            SymbolName = sLength & "Hem"
                            PlaceDrawingSymbolBP(SymbolName, dpP0)
                        Case Else
                            ' A skort panel replaces the leg prefix with "StraightHem" regardless
                            ' of leg shape.
                            If udtStyle.SkortPanel Then
                                SymbolName = "StraightHem" & sLength
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                            Else
                                SymbolName = sPantLeg & "Hem" & sLength
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                            End If
                    End Select
                Case 1
                    SymbolName = sPantLeg & udtStyleText.PantsHemline & sLength
                    PlaceDrawingSymbolBP(SymbolName, dpP0)
                Case 5
                    ' For code 5, options 1 to 4 drop the leg prefix. The default branch below
                    ' drops it only for options 1 to 3, so option 4 is named differently in the
                    ' two branches.
                    Select Case udtStyle.PantLenOption
                        Case 1 To 4
                            SymbolName = udtStyleText.PantsHemline & sLength
                            PlaceDrawingSymbolBP(SymbolName, dpP0)
                        Case Else
                            SymbolName = sPantLeg & udtStyleText.PantsHemline & sLength
                            PlaceDrawingSymbolBP(SymbolName, dpP0)
                    End Select
                ' The band symbol depends only on length and ignores both leg shape and length
                ' option.
                Case 14 'sweat pants band
                    SymbolName = "SweatPantsBand" & sLength
                    PlaceDrawingSymbolBP(SymbolName, dpP0)
                Case Else
                    Select Case udtStyle.PantLenOption
                        Case 1 To 3
                            SymbolName = udtStyleText.PantsHemline & sLength
                            PlaceDrawingSymbolBP(SymbolName, dpP0)
                        Case Else
                            SymbolName = sPantLeg & udtStyleText.PantsHemline & sLength
                            PlaceDrawingSymbolBP(SymbolName, dpP0)
                    End Select
            End Select
        End If
        ' Without this exit, control would fall through into label 400 and place a second symbol
        ' on top of the first.
        Exit Sub
        'short pants
        'short pants
400:    Select Case udtStyle.PantsHemline
            Case 14 'sweat pants band
                SymbolName = "SweatPantsBand" & sLength
                PlaceDrawingSymbolBP(SymbolName, dpP0)
            Case 2, 10 'sweat pants hem
                SymbolName = "SweatPants" & udtStyleText.PantsHemline & sLength
                PlaceDrawingSymbolBP(SymbolName, dpP0)
            Case Else  '7-straight,9-band
                SymbolName = "StraightHem" & sLength
                PlaceDrawingSymbolBP(SymbolName, dpP0)
        End Select
    End Sub
#End Region
#Region "Style Selects:  Accessories"
    Friend Sub GetAccessoriesDrawing()
        ' Clearing first makes the new symbol replace any earlier drawing instead of being added
        ' to it.
        gsDrawFrontCAD.Visible = False
        gsDrawFrontCAD.ClearDrawing()

        ' Several style texts map to symbols with other names, such as "Rain Hat" to "RoundHood"
        ' and "Hand Warmer" to "MuffReticule". A style text not listed places nothing, but the
        ' canvas is still shown and zoomed below.
        Select Case udtStyleText.UStyle
            Case "Bath Wrap"
                SymbolName = "SpaWrap"
                PlaceDrawingSymbolBP(SymbolName, dpP0)
            Case "Neck Roll"
                SymbolName = "NeckRoll"
                PlaceDrawingSymbolBP(SymbolName, dpP0)
            Case "Neck Pillow"
                SymbolName = "NeckPillow"
                PlaceDrawingSymbolBP(SymbolName, dpP0)
            Case "Eye Mask"
                SymbolName = "EyeMask"
                PlaceDrawingSymbolBP(SymbolName, dpP0)
            Case "Bath Mitt"
                SymbolName = "BathMitt"
                PlaceDrawingSymbolBP(SymbolName, dpP0)

            Case "Turban"
                SymbolName = "Turban"
                PlaceDrawingSymbolBP(SymbolName, dpP0)

            Case "Thumbed Mitts"
                SymbolName = "ThumbedMitts"
                PlaceDrawingSymbolBP(SymbolName, dpP0)

            Case "Evening Gloves"
                SymbolName = "StraightCuff"
                PlaceDrawingSymbolBP(SymbolName, dpP0)

            Case "Chapel Mitts"
                SymbolName = "ChapelMitts"
                PlaceDrawingSymbolBP(SymbolName, dpP0)

            Case "Oval Veil"
                SymbolName = "OvalVeil"
                PlaceDrawingSymbolBP(SymbolName, dpP0)

            Case "Pointed Veil"
                SymbolName = "PointedVeil"
                PlaceDrawingSymbolBP(SymbolName, dpP0)

            Case "Brimmed Hat"
                SymbolName = "BrimmedHat"
                PlaceDrawingSymbolBP(SymbolName, dpP0)

            Case "Shaped Hat"
                SymbolName = "ShapedHat"
                PlaceDrawingSymbolBP(SymbolName, dpP0)

            Case "Sun Hat"
                SymbolName = "SunHat"
                PlaceDrawingSymbolBP(SymbolName, dpP0)

            Case "Rain Hat"
                SymbolName = "RoundHood"
                PlaceDrawingSymbolBP(SymbolName, dpP0)

            Case "Winter Hat"
                SymbolName = "WinterHat"
                PlaceDrawingSymbolBP(SymbolName, dpP0)

                'Purses

            Case "Scalloped Clutch"
                ' Purse styles use the same pattern: one fixed symbol per style text, placed at
                ' dpP0 with no length or hemline parts.
                SymbolName = "TieredScallopsClutch"
                PlaceDrawingSymbolBP(SymbolName, dpP0)
            Case "Gathered Clutch"
                SymbolName = "GatheredClutch"
                PlaceDrawingSymbolBP(SymbolName, dpP0)
            Case "Clam Shell Purse"
                SymbolName = "ClamShellPurse"
                PlaceDrawingSymbolBP(SymbolName, dpP0)
            Case "Reticule"
                SymbolName = "BarrelReticule"
                PlaceDrawingSymbolBP(SymbolName, dpP0)
            Case "Bow Top Bag"
                SymbolName = "BowTieBag"
                PlaceDrawingSymbolBP(SymbolName, dpP0)
            Case "Ruffle Tie"
                SymbolName = "RuffleTie"
                PlaceDrawingSymbolBP(SymbolName, dpP0)
            Case "Hand Warmer"
                SymbolName = "MuffReticule"
                PlaceDrawingSymbolBP(SymbolName, dpP0)
            Case "Garment Bag"
                SymbolName = "GarmentBag"
                PlaceDrawingSymbolBP(SymbolName, dpP0)
            Case "Gadget Case"
                SymbolName = "GadgetCase"
                PlaceDrawingSymbolBP(SymbolName, dpP0)
            Case "Bottle Carrier"
                SymbolName = "BottleCarrier"
                PlaceDrawingSymbolBP(SymbolName, dpP0)
            Case "Laundry Bag"
                SymbolName = "LaundryBag"
                PlaceDrawingSymbolBP(SymbolName, dpP0)
            Case "Locker Caddy"
                SymbolName = "LockerCaddy"
                PlaceDrawingSymbolBP(SymbolName, dpP0)
            Case "Armband Case"
                SymbolName = "ArmbandCase"
                PlaceDrawingSymbolBP(SymbolName, dpP0)

        End Select
        ' Deselecting comes before making the canvas visible, and ZoomAllTool then fits the view
        ' to whatever was placed.
        gsDrawFrontCAD.DeSelectAll()
        gsDrawFrontCAD.Visible = True
        gsDrawFrontCAD.ZoomAllTool()
    End Sub
#End Region
End Module
