' Members of 005's version of this module that code compiled into 007 (005's shell or 007's
' own modules) calls and 007's version lacks: copied from 005_BriroRia as they stand.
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
