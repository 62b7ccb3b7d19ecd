' AllFormSettings routines of AllFormSettings.vb that 004, 007, 013 also compile each (linked).

Partial Module AllFormSettings

    ''' <summary>
    ''' Enables or disables all five panty buttons together. Disabling outside a style load also
    ''' falls back to Briefs in udtStyle, udtStyleText and the checked button, so all three stay in
    ''' step.
    ''' </summary>
    Friend Sub EnablePantyStyles(ByVal bEnabled As Boolean)

        PantyBtns(PantyStyles.Briefs).Enabled = bEnabled
        PantyBtns(PantyStyles.Bloomer).Enabled = bEnabled
        PantyBtns(PantyStyles.Bikini).Enabled = bEnabled
        PantyBtns(PantyStyles.Camisole).Enabled = bEnabled
        PantyBtns(PantyStyles.Shorts).Enabled = bEnabled

        If gbLoadStyle = False And bEnabled = False Then

            udtStyle.PantyStyle = PantyStyles.Briefs
            udtStyleText.PantyStyle = "Briefs"
            PantyBtns(PantyStyles.Briefs).Checked = True

        End If

    End Sub

End Module
