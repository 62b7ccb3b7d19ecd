' AllFormSettings routines of AllFormSettings.vb that 013 also compile (linked).

Partial Module AllFormSettings

    ''' <summary>
    ''' Only crop tops are affected. An Angled or Curved front waist switches the front torso darts
    ''' off, and any other waist lets EnableFrontTorsoDartsByStyle decide. Other lengths leave the
    ''' darts untouched.
    ''' </summary>
    Friend Sub EnableFWaistStyle()

        Select Case udtStyle.ULength
            Case DressLengths.CropTop
                Select Case udtStyle.FWaistStyle
                    Case WaishshapeStyles.Angled, WaishshapeStyles.Curved
                        EnableFrontTorsoDarts(False)
                    Case Else
                        EnableFrontTorsoDartsByStyle()
                End Select
        End Select

    End Sub

    ''' <summary>
    ''' Back counterpart, using BWaistStyle and the back torso dart routines.
    ''' </summary>
    Friend Sub EnableBWaistStyle()

        Select Case udtStyle.ULength
            Case DressLengths.CropTop
                Select Case udtStyle.BWaistStyle
                    Case WaishshapeStyles.Angled, WaishshapeStyles.Curved
                        EnableBackTorsoDarts(False)
                    Case Else
                        EnableBackTorsoDartsByStyle()
                End Select
        End Select

    End Sub

End Module
