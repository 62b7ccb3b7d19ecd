' AllFormSettings routines of AllFormSettings.vb that 007, 013 also compile each (linked).

Partial Module AllFormSettings

    ''' <summary>
    ''' All six leg-cut buttons follow bEnabled. Skirted Leotard then always loses Calf and Ankle,
    ''' so even when enabled it offers only Hip, Thigh, Knee and Three-Quarter.
    ''' </summary>
    Friend Sub EnableLeotardLegStyle(ByVal bEnabled As Boolean)
        'Enable or disables leotard leg option
        'Called by: btnApply_Click

        LeotardLegCutBtns(LeotardLegCutStyles.HipCut).Enabled = bEnabled
        LeotardLegCutBtns(LeotardLegCutStyles.ThighCut).Enabled = bEnabled
        LeotardLegCutBtns(LeotardLegCutStyles.KneeCut).Enabled = bEnabled
        LeotardLegCutBtns(LeotardLegCutStyles.ThreeQuarterCut).Enabled = bEnabled
        LeotardLegCutBtns(LeotardLegCutStyles.CalfCut).Enabled = bEnabled
        LeotardLegCutBtns(LeotardLegCutStyles.AnkleCut).Enabled = bEnabled

        If udtStyleText.UStyle = "Skirted Leotard" Then
            LeotardLegCutBtns(LeotardLegCutStyles.CalfCut).Enabled = False
            LeotardLegCutBtns(LeotardLegCutStyles.AnkleCut).Enabled = False
        End If

        ' Disabling outside a style load resets the cut to Hip Cut in both style records and the
        ' checked button, so the three agree.
        If bEnabled = False And gbLoadStyle = False Then
            udtStyle.LeotardLegStyle = LeotardLegCutStyles.HipCut
            udtStyleText.LeotardLegStyle = "Hip Cut"
            LeotardLegCutBtns(udtStyle.LeotardLegStyle).Checked = True
        End If

    End Sub

End Module
