' Members of 005's version of this module that code compiled into 007 (005's shell or 007's
' own modules) calls and 007's version lacks: copied from 005_BriroRia as they stand.
Partial Module AllFormSettings

    Friend Sub EnableFWaistStyle()

        ' Only crop top length is affected. An angled or curved waist there disables the torso
        ' darts, and a straight one restores the darts the style allows.
        Select Case udtStyle.ULength
            Case DressLengths.CropTop
                Select Case udtStyle.FWaistStyle
                    Case WaishshapeStyles.Angled, WaishshapeStyles.Curved
                        EnableFrontTorsoDarts(False, 0)
                    Case Else
                        EnableFrontTorsoDartsByStyle()
                End Select
        End Select

    End Sub

    Friend Sub EnableBWaistStyle()

        Select Case udtStyle.ULength
            Case DressLengths.CropTop
                Select Case udtStyle.BWaistStyle
                    Case WaishshapeStyles.Angled, WaishshapeStyles.Curved
                        EnableBackTorsoDarts(False, 0)
                    Case Else
                        EnableBackTorsoDartsByStyle()
                End Select
        End Select

    End Sub
End Module
