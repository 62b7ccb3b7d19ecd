' Members of 005's version of this module that code compiled into 007 (005's shell or 007's
' own modules) calls and 007's version lacks: copied from 005_BriroRia as they stand.
Partial Module AllFormSettings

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

    Friend Sub EnableShoulderPlacket()
        'Purpose:  To enable shoulder placket for startup styles

        Dim bEnable As Boolean
        ' This list works the other way round from EnableShoulderPlacketByStyle: listed styles
        ' disable the placket and every other style enables it.
        Select Case udtStyleText.UStyle
            Case "Raglan", "Warm Up Jacket", "Pinafore Vest", "Bolero Vest", "Classic Vest", "Sundress", "Halter", "Peasant", "Tie Top", "Victorian", "Kimono", "Dress Shirt", "Bib Top", "Strapless", "Off Shoulder", "Strapped", "Shrug", "Pleated Shrug", "Cape", "Capelet", "Swing Cape", "Layered Cape", "Deco Cape", "Petal Capelet", "Cloak", "Hoodie", "Hooded Wrap", "Crossover Wrap", "Deco", "Puzzle", "Ballerina", "Formal Vest"
                bEnable = False
            Case Else
                bEnable = True
        End Select

        Select Case udtStyle.FNeckline
            Case FrontNecklineStyles.WindsorNeckline_Raised, FrontNecklineStyles.Henley, FrontNecklineStyles.WindsorNeckline, FrontNecklineStyles.ChinookNeckline, FrontNecklineStyles.RounceauNeckline, FrontNecklineStyles.EurekaNeckline, FrontNecklineStyles.ChevronNeckline, FrontNecklineStyles.GranbyNeckline_Raised, FrontNecklineStyles.GranbyNeckline, FrontNecklineStyles.CobaltNeckline
                bEnable = False
        End Select

        chkShoulderPlacket.Enabled = bEnable
        If bEnable = False And gbLoadStyle = False Then
            chkShoulderPlacket.Checked = False
            udtStyle.ShoulderPlacket = False
        End If

    End Sub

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

    Friend Sub EnableBackClosures(ByVal bEnabled As Boolean)
        Try
            BClosureBtns(LeftClosures.RelaxedFit).Enabled = bEnabled
            BClosureBtns(LeftClosures.RightLap).Enabled = bEnabled
            BClosureBtns(LeftClosures.LeftLap).Enabled = bEnabled
            BClosureBtns(LeftClosures.RawEdge).Enabled = bEnabled
            BClosureBtns(LeftClosures.Pullover).Enabled = bEnabled
            ' Disabling resets the back closure only when no saved style is loading, so a loaded
            ' closure survives even with its buttons off.
            If bEnabled = False And gbLoadStyle = False Then ResetBackClosureOption()

        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod.Name
            GeneralError(sProcName, ex)
        End Try

    End Sub

End Module
