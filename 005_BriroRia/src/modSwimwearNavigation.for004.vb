' modSwimwearNavigation routines of modSwimwearNavigation.vb that 004 also compile (linked).

Partial Module modSwimwearNavigation

    Friend Sub SetSwimLeotardLegStyle()
        Select Case udtStyle.LeotardLegStyle
            Case 5
                ' Leg cut 5 and bodice button 4 exclude each other; a selected bodice style 4
                ' falls back to 1, "Tank".
                BodiceStyleBtns(4).Enabled = False
                If udtStyle.BodiceStyle = 4 Then
                    udtStyle.BodiceStyle = 1
                    udtStyleText.BodiceStyle = "Tank"
                    BodiceStyleBtns(udtStyle.BodiceStyle).Checked = True
                End If
                Exit Sub
        End Select

        ' Bodice button 4 is re-enabled only when UStyle is 1; otherwise it keeps its current
        ' state.
        If udtStyle.UStyle = 1 Then BodiceStyleBtns(4).Enabled = True

    End Sub

    Friend Sub SetSwimStylelineOptions()
        Select Case udtStyle.Styleline
            Case 2
                ' Styleline 2 allows no leg cut 5 and always forces "Hip Cut".
                LeotardLegCutBtns(5).Enabled = False
                udtStyle.LeotardLegStyle = 1
                udtStyleText.LeotardLegStyle = "Hip Cut"
                LeotardLegCutBtns(udtStyle.LeotardLegStyle).Checked = True
            Case Else
                ' A princess front keeps leg cut 5 shut: 004's Shoulder Princess (FDarts 1, as
                ' SetSwimwearDarts does) and 005's Princess Maillot (any styleline, DrawSwimwear).
                LeotardLegCutBtns(5).Enabled = udtStyle.FDarts = 0 AndAlso udtStyleText.UStyle <> "Princess Maillot"
        End Select


    End Sub

End Module
