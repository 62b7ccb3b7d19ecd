' modComboSettings routines of modComboSettings.vb that 004 also compile (linked).
Option Explicit On
Imports DevExpress.XtraEditors

Partial Module modComboSettings

    Friend Sub SetComboSleeveLength()

        'Threshold is slightly different for sewing versus computer patterns.
        If udtSetting.SleeveLength < (gdShWrist / 2) Then
            Call ChangeSleeveHem(2) 'Sloper sleevehem can be very narrow.
        Else
            Call ChangeSleeveHem(1)
        End If

        If udtSetting.SleeveLength < gdShWrist * 0.67 Then
            'For sleeves that are SOO short, the sleeve options are changed.
            SleeveSeamBtns(4).Enabled = False
            SleeveSeamBtns(5).Enabled = False
            SleeveSeamBtns(6).Enabled = False

            ' A selection on a button that is now disabled moves back to Tapered, so no
            ' unavailable option stays checked.
            Select Case udtStyle.SleeveSeam
                Case 4 To 6
                    udtStyle.SleeveSeam = 1
                    udtStyleText.SleeveSeam = "Tapered"
                    SleeveSeamBtns(udtStyle.SleeveSeam).Checked = True
            End Select
        Else
            SleeveSeamBtns(6).Enabled = True
            SleeveSeamBtns(4).Enabled = True
            SleeveSeamBtns(5).Enabled = True
        End If

    End Sub

End Module
