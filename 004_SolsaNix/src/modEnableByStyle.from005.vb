' Members of 005's modEnableByStyle that the code compiled into 004 calls and no module compiled into 004
' holds: copied from 005_BriroRia/src/modEnableByStyle.vb as they stand.
Partial Module modEnableByStyle

    ''' <summary>
    ''' Passes one flag to both EnableCfExtension and EnableCbExtension, chosen from the garment
    ''' type and the style name. For types 3 and 8 the lower style is matched, and for types 2 and 4
    ''' the upper style. A name in the listed set gives False to both, and any other name gives
    ''' True. Any other garment type calls neither routine. The two calls always get the same value,
    ''' so this routine never sets the front and back extensions apart.
    ''' </summary>
    Friend Sub EnableCenterExtensionByStyle()

        Select Case giGarmentType
            Case 3, 8 'dresses, skirts
                Select Case udtStyleText.LStyle
                    Case "Box Pleats", "Knife Pleats", "Circle", "Slinky", "Handkerchief", "Inset Hem", "Tiered", "Paper Bag",
                     "Flounced", "Asymmetrical", "Eight Panel", "Sarong", "Chevron", "Dirndl", "Crinoline", "Petticoat", "Hoop Skirt",
                     "Scarf Hem", "Draped", "Puzzle"
                        EnableCfExtension(False)
                        EnableCbExtension(False)
                    Case Else
                        EnableCfExtension(True)
                        EnableCbExtension(True)
                End Select
            Case 2, 4 'tops, outerwear
                Select Case udtStyleText.UStyle
                    Case "Pinafore", "Tie Front", "Dress Shirt", "Caftan", "Casual Shirt", "Oversized Shirt", "Classic Vest",
                     "Pinafore Vest", "Bolero Vest", "Peasant", "Box", "Cape", "Oversized", "Crop Top", "Jeans", "Bolero",
                      "Shrug", "Hoodie", "Hooded Wrap", "Motorcycle", "Capelet", "Poncho", "Layered Cape", "Pleated Shrug",
                       "Petal Capelet", "Cloak", "Formal Vest", "Tail Coat", "Warm Up"
                        EnableCfExtension(False)
                        EnableCbExtension(False)
                    Case Else
                        EnableCfExtension(True)
                        EnableCbExtension(True)
                End Select
        End Select

    End Sub
End Module
