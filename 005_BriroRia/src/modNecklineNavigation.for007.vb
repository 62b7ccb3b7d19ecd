' modNecklineNavigation routines of modNecklineNavigation.vb that 007 also compile (linked).
Option Strict Off
Option Explicit On
Imports DevExpress.XtraEditors

Partial Module modNecklineNavigation

    Friend Sub EnableLapelStyles()
        ' LapelStyle 2 enables peak depth and both notch buttons. LapelStyle 3 disables all three
        ' and forces a straight notch. Any other value enables the notch buttons but not peak
        ' depth.
        Select Case udtStyle.LapelStyle
            Case 2 : cmbPeakDepth.Enabled = True : CollarNotchBtns(1).Enabled = True : CollarNotchBtns(2).Enabled = True
            Case 3
                cmbPeakDepth.Enabled = False
                CollarNotchBtns(1).Enabled = False
                CollarNotchBtns(2).Enabled = False
                udtStyle.NotchShape = 1
                udtStyleText.NotchShape = "Straight"
                ' NotchShape was just set to 1, so button 1 is checked, keeping the control in
                ' step with the style fields.
                CollarNotchBtns(udtStyle.NotchShape).Checked = True
            Case Else : cmbPeakDepth.Enabled = False : CollarNotchBtns(1).Enabled = True : CollarNotchBtns(2).Enabled = True
        End Select
    End Sub

End Module
