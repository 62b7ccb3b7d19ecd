' Members of 005's AllFormSettings that the code compiled into 013 calls and no module compiled into 013
' holds: copied from 005_BriroRia/src/AllFormSettings.vb as they stand.
Partial Module AllFormSettings


    Friend Sub EnableLeotardLegStyle(ByVal bEnabled As Boolean)
        'Enable or disables leotard leg option
        'Called by: btnApply_Click

        LeotardLegCutBtns(LeotardLegCutStyles.HipCut).Enabled = bEnabled
        LeotardLegCutBtns(LeotardLegCutStyles.ThighCut).Enabled = bEnabled
        LeotardLegCutBtns(LeotardLegCutStyles.KneeCut).Enabled = bEnabled
        LeotardLegCutBtns(LeotardLegCutStyles.ThreeQuarterCut).Enabled = bEnabled
        LeotardLegCutBtns(LeotardLegCutStyles.CalfCut).Enabled = bEnabled
        LeotardLegCutBtns(LeotardLegCutStyles.AnkleCut).Enabled = bEnabled

        ' This comes after the general enabling, so a skirted leotard never offers calf or ankle
        ' cuts.
        If udtStyleText.UStyle = "Skirted Leotard" Then
            LeotardLegCutBtns(LeotardLegCutStyles.CalfCut).Enabled = False
            LeotardLegCutBtns(LeotardLegCutStyles.AnkleCut).Enabled = False
        End If

        If bEnabled = False And gbLoadStyle = False Then
            udtStyle.LeotardLegStyle = LeotardLegCutStyles.HipCut
            udtStyleText.LeotardLegStyle = "Hip Cut"
            LeotardLegCutBtns(udtStyle.LeotardLegStyle).Checked = True
        End If

    End Sub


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


    Friend Sub EnableFWaistStyle()

        ' Only crop top length is affected. An angled or curved waist there disables the torso
        ' darts, and a straight one restores the darts the style allows.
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


    Friend Sub EnablePantyStyles(ByVal bEnabled As Boolean)

        PantyBtns(PantyStyles.Briefs).Enabled = bEnabled
        PantyBtns(PantyStyles.Bloomer).Enabled = bEnabled
        PantyBtns(PantyStyles.Bikini).Enabled = bEnabled
        PantyBtns(PantyStyles.Camisole).Enabled = bEnabled
        PantyBtns(PantyStyles.Shorts).Enabled = bEnabled

        ' The panty style falls back to briefs only when disabling outside a style load.
        If gbLoadStyle = False And bEnabled = False Then

            udtStyle.PantyStyle = PantyStyles.Briefs
            udtStyleText.PantyStyle = "Briefs"
            PantyBtns(PantyStyles.Briefs).Checked = True

        End If

    End Sub

End Module
