''' <summary>
''' Sets which lower-body (pants and leotard) options of a jumpsuit pattern the user may pick, and
''' forces a valid choice where the current one is no longer allowed. EnableJumpsuitPantStyles works
''' from the upper style and upper length, and SetJumpsuitPantsOptions works from the chosen lower
''' style. Both share udtStyle (numeric indices), udtStyleText (names) and udtSetting with the
''' form's controls and button arrays. Each forced choice updates the index, the name and the
''' checked button together so the three stay in step. SetJumpsuitPantsOptions reads
''' udtStyleText.LStyle, which EnableJumpsuitPantStyles may reset to Classic.
''' </summary>
Module modJumpsuitNavigation

    ''' <summary>
    ''' Switches on the style name, not the index, so a name matching none of the four cases leaves
    ''' every control unchanged.
    ''' </summary>
    Friend Sub SetJumpsuitPantsOptions()

        Select Case udtStyleText.LStyle
            Case "Classic"
                EnableUpperFrontWaistDarts(True)
                EnableUpperBackWaistDarts(True)
                EnablePantsCrotchCut(True)
                EnablePantsLegStyle(True)
                SetPantLegStyleByInseam()
                SetPantHemlinesByLegStyle()
            ' Unlike Classic, Princess turns the waist darts off and does not call
            ' EnablePantsLegStyle, so leg-style buttons keep their previous enabled state.
            Case "Princess"
                EnablePantsCrotchCut(True)
                EnableUpperFrontWaistDarts(False)
                EnableUpperBackWaistDarts(False)
                SetPantLegStyleByInseam()
                SetPantHemlinesByLegStyle()
            Case "Gathered"
                EnablePantsLegStyle(False)
                EnablePantsCrotchCut(False)
                EnableUpperFrontWaistDarts(False)
                EnableUpperBackWaistDarts(False)
                ' This runs before the leg style is reset to Slim Cut below, so it sees whatever
                ' leg style was in place before.
                SetPantHemlinesByLegStyle()
                ' Index 1 is the Slim Cut button, so setting the index, the text and that button
                ' keeps all three views of the leg style in agreement.
                udtStyle.PantLegStyle = 1  'Default to Slim Cut
                udtStyleText.PantLegStyle = "Slim Cut"
                PantLegStyleBtns(udtStyle.PantLegStyle).Checked = True
                cmbLength.Enabled = True
                cmbHemCir.Enabled = False
                cmbKneeWidth.Enabled = False
            ' Culottes leave the waist-dart controls as they were, unlike the other three cases.
            Case "Culottes"
                EnablePantsLegStyle(False)
                EnablePantsCrotchCut(False)
                SetPantHemlinesByLegStyle()
                cmbLength.Enabled = True
                cmbHemCir.Enabled = False
                cmbKneeWidth.Enabled = False
                cmbPantFlare.Enabled = True
                ' A zero flare is treated as unset and becomes 5. The box shows it scaled by
                ' udtGlobal.dUnits, and CInt rounds to the nearest whole number rather than
                ' truncating. For example, 5 times 2 shows "10".
                If udtSetting.PantFlare = 0 Then udtSetting.PantFlare = 5
                cmbPantFlare.Text = (CInt(udtSetting.PantFlare * udtGlobal.dUnits)).ToString
        End Select


    End Sub
    ''' <summary>
    ''' Every branch except Case Else forces the lower style to 1 (Classic). Case Else instead
    ''' chooses the allowed styles from udtStyle.ULength.
    ''' </summary>
    Friend Sub EnableJumpsuitPantStyles()
        Select Case udtStyleText.UStyle
            Case "Bodysuit"
                EnableLeotardLegStyle(False)
                EnablePantsCrotchCut(True)                      ' Changed from 1 on 8/12/99 REV 1.46
                EnableLengthOptions(True)                       ' Changed from 1 on 8/12/99 REV 1.46
                EnablePantsLegStyle(True)
                ' All four style buttons are disabled, and Classic is then checked in code, so the
                ' forced choice is shown but cannot be changed.
                PantStyleBtns(1).Enabled = False
                PantStyleBtns(2).Enabled = False
                PantStyleBtns(3).Enabled = False
                PantStyleBtns(4).Enabled = False
                udtStyle.LStyle = 1
                udtStyleText.LStyle = "Classic"
                PantStyleBtns(udtStyle.LStyle).Checked = True
                PantLegStyleBtns(2).Enabled = False        'No Gathered
                PantLegStyleBtns(4).Enabled = False        'No Bell
                PantLegStyleBtns(5).Enabled = False        'No Balloon
                ' Only a leg style whose button was just disabled falls back to Slim (1). Any
                ' other value is kept.
                Select Case udtStyle.PantLegStyle
                    Case 2, 4, 5                  ' Gathered, Bell, Balloon
                        udtStyle.PantLegStyle = 1   ' Set to Slim
                        udtStyleText.PantLegStyle = "Slim Cut"
                        PantLegStyleBtns(udtStyle.PantLegStyle).Checked = True
                End Select
            ' Leotards use leotard leg cuts instead of pant legs, and almost all crotch, hip and
            ' knee controls are disabled. Crotch width stays enabled.
            Case "Skirted Leotard", "Leotard"
                EnablePantsHemlines(False)
                EnableLeotardLegStyle(True)
                EnablePantsCrotchCut(False)
                EnableLengthOptions(False)
                EnablePantsLegStyle(False)
                If udtStyleText.UStyle = "Skirted Leotard" Then
                    'changed code to reflect LeotardLegBtns dimension of 6 REV 1.85 : 8/10/2009
                    LeotardLegCutBtns(6).Enabled = False 'since Skirted Leotard does not have Flounced Leg
                    ' A Flounced choice would point at the button disabled just above, so it
                    ' reverts to Hip Cut at index 1.
                    If udtStyleText.LeotardLegStyle = "Flounced" Then
                        udtStyle.LeotardLegStyle = 1  'Hip Cut
                        udtStyleText.LeotardLegStyle = "Hip Cut"
                        LeotardLegCutBtns(udtStyle.LeotardLegStyle).Checked = True
                    End If
                End If
                PantStyleBtns(1).Enabled = False
                PantStyleBtns(2).Enabled = False
                PantStyleBtns(3).Enabled = False
                PantStyleBtns(4).Enabled = False
                udtStyle.LStyle = 1
                udtStyleText.LStyle = "Classic"
                PantStyleBtns(udtStyle.LStyle).Checked = True
                chkPantGusset.Enabled = False
                cmbLength.Enabled = False
                cmbCrotchEase.Enabled = False
                cmbCrotchWidth.Enabled = True
                cmbFCrotchExt.Enabled = False
                cmbBCrotchExt.Enabled = False
                cmbHipDepth.Enabled = False
                cmbHipShape.Enabled = False
                cmbKneeDepth.Enabled = False
                cmbKneeWidth.Enabled = False
                cmbHemCir.Enabled = False

            ' Overalls match the Bodysuit branch except that no leg styles are restricted.
            Case "Overalls"
                EnableLeotardLegStyle(False)
                EnablePantsCrotchCut(True)
                EnableLengthOptions(True)
                EnablePantsLegStyle(True)
                PantStyleBtns(1).Enabled = False
                PantStyleBtns(2).Enabled = False
                PantStyleBtns(3).Enabled = False
                PantStyleBtns(4).Enabled = False
                udtStyle.LStyle = 1
                udtStyleText.LStyle = "Classic"
                PantStyleBtns(udtStyle.LStyle).Checked = True
            Case Else
                EnableLeotardLegStyle(False)
                EnablePantsCrotchCut(True)                       ' Changed from 1 on 8/12/99 REV 1.46
                EnableLengthOptions(True)                         ' Changed from 1 on 8/12/99 REV 1.46
                EnablePantsLegStyle(True)
                ' A ULength other than 0, 1 or 3, such as 2, leaves the style buttons and the
                ' waist controls as they were.
                Select Case udtStyle.ULength
                    Case 0  'Mini                            ' Changed this whole thing on 8/12/99 REV 1.46
                        PantStyleBtns(1).Enabled = True
                        PantStyleBtns(2).Enabled = False
                        PantStyleBtns(3).Enabled = False
                        PantStyleBtns(4).Enabled = True
                        ' A front or back dart value of 1 or 2 forces Princess. Both checks set
                        ' the same result, so either one alone is enough.
                        Select Case udtStyle.FDarts
                            Case 1, 2  '"Double", "Single"
                                udtStyle.LStyle = 2  'Princess
                                udtStyleText.LStyle = "Princess"
                                PantStyleBtns(udtStyle.LStyle).Checked = True
                        End Select
                        Select Case udtStyle.BDarts
                            Case 1, 2  '"Double", "Single"
                                udtStyle.LStyle = 2  'Princess
                                udtStyleText.LStyle = "Princess"
                                PantStyleBtns(udtStyle.LStyle).Checked = True
                        End Select
                        cmbRaiseWaist.Enabled = False
                        cmbBlousing.Enabled = False
                        ' Blousing is zeroed in both the setting and the box, not only disabled,
                        ' so an earlier value does not carry into a Mini.
                        udtSetting.Blousing = 0
                        cmbBlousing.Text = "0"
                    Case 1  'Regular
                        PantStyleBtns(1).Enabled = True
                        PantStyleBtns(2).Enabled = True
                        PantStyleBtns(3).Enabled = False
                        PantStyleBtns(4).Enabled = True
                        ' Style 3 is disabled for Regular length, so a current 3 falls back to
                        ' Classic.
                        If udtStyle.LStyle = 3 Then
                            udtStyle.LStyle = 1  'Classic
                            udtStyleText.LStyle = "Classic"
                            PantStyleBtns(udtStyle.LStyle).Checked = True
                        End If
                        cmbRaiseWaist.Enabled = False
                        cmbBlousing.Enabled = True
                    Case 3
                        PantStyleBtns(1).Enabled = True
                        PantStyleBtns(2).Enabled = False
                        PantStyleBtns(3).Enabled = True
                        PantStyleBtns(4).Enabled = False
                        ' This length allows only styles 1 and 3, so 2 or 4 fall back to Classic.
                        ' Raise-waist is enabled only here, and blousing only for Regular.
                        If udtStyle.LStyle = 2 Or udtStyle.LStyle = 4 Then
                            udtStyle.LStyle = 1
                            udtStyleText.LStyle = "Classic"
                            PantStyleBtns(udtStyle.LStyle).Checked = True
                        End If
                        cmbRaiseWaist.Enabled = True
                        cmbBlousing.Enabled = False
                End Select
        End Select
    End Sub
End Module
