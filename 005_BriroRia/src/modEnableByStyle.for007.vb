' modEnableByStyle routines of modEnableByStyle.vb that 007 also compile (linked).
Imports System.Windows.Forms
Imports DevExpress.XtraEditors

Partial Module modEnableByStyle

    ''' <summary>
    ''' Like the yokes, this only enables. Styles not listed, and garment types other than 2 and 4,
    ''' leave the casing box as it was.
    ''' </summary>
    Friend Sub EnableWaistCasingByStyle()

        Select Case giGarmentType
            Case 2, 4 ' tops and outerwear only
                Select Case udtStyleText.UStyle
                    Case "Classic", "Tee Shirt", "Halter", "Dolman", "Kimono", "Peasant", "Sleeveless", "Raglan", "Warm Up", "Casual Shirt", "Sundress", "Tie Top"
                        chkWaistCasing.Enabled = True
                End Select
        End Select

    End Sub

End Module
