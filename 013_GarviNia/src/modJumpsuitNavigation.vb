' Sets which jumpsuit style controls are enabled, and keeps the shared style state consistent with
' them, when the bodice length or pant style changes. The selections live in udtStyle as numeric
' indices and in udtStyleText as labels. Those indices also pick buttons in the PantStyleBtns,
' LPockets and dart button arrays, so each forced change sets all three together.
' SetJumpsuitPantsOptions branches on the text of LStyle rather than its number, so the label must
' stay in step with the index. SetJumpsuitBodiceLengthOptions always resets the pant style to
' Classic, which overwrites any pant choice made before it runs.
Imports DevExpress.XtraEditors
Module modJumpsuitNavigation

    ''' <summary>
    ''' Branches on udtStyle.ULength, 0 to 3, to enable or disable the upper waist darts, torso
    ''' darts and midriff styles, then applies the steps after End Select for every length. A length
    ''' outside 0 to 3 skips the Select but still gets the pant style reset.
    ''' </summary>
    Friend Sub SetJumpsuitBodiceLengthOptions()

        Select Case udtStyle.ULength
            Case 0
                Call EnableUpperFrontWaistDarts(False)
                Call EnableUpperBackWaistDarts(False)
                Call EnableFrontTorsoDartsByStyle()
                Call EnableBackTorsoDartsByStyle()
                Call AllFormSettings.EnableMidriffStyles(False)
                ' For lengths 0 and 3, pocket option 11 is cleared to 0, "No Pocket". The index,
                ' the label and the radio button are set together so they stay in agreement.
                If udtStyle.LPocket = 11 Then
                    udtStyle.LPocket = 0
                    udtStyleText.LPocket = "No Pocket"
                    LPockets(udtStyle.LPocket).Checked = True
                End If
            Case 1
                Call EnableUpperFrontWaistDarts(True)
                Call EnableUpperBackWaistDarts(True)
                Call EnableFrontTorsoDartsByStyle()
                Call EnableBackTorsoDartsByStyle()
                Call AllFormSettings.EnableMidriffStyles(False)
                cmbRaiseWaist.Enabled = False
                cmbBlousing.Enabled = True
                chkFWaistPleats.Enabled = True
                chkBWaistPleats.Enabled = True
                ' Lengths 1 and 2 need at least one waist dart on each side. A count of 0 becomes
                ' 1 and button 1 is checked, while an existing count such as 2 is kept.
                If udtStyle.NumFWaistDarts = 0 Then
                    udtStyle.NumFWaistDarts = 1
                    FWaistDartBtns(1).Checked = True
                End If
                If udtStyle.NumBWaistDarts = 0 Then
                    udtStyle.NumBWaistDarts = 1
                    BWaistDartBtns(1).Checked = True
                End If
            Case 2
                Call EnableUpperFrontWaistDarts(True)
                Call EnableUpperBackWaistDarts(True)
                Call EnableFrontTorsoDartsByStyle()
                Call EnableBackTorsoDartsByStyle()
                Call AllFormSettings.EnableMidriffStyles(True)
                Call ChangeRaiseWaistline()
                cmbRaiseWaist.Enabled = True
                cmbBlousing.Enabled = False
                chkFWaistPleats.Enabled = True
                chkBWaistPleats.Enabled = True
                If udtStyle.NumFWaistDarts = 0 Then
                    udtStyle.NumFWaistDarts = 1
                    FWaistDartBtns(udtStyle.NumFWaistDarts).Checked = True
                End If
                If udtStyle.NumBWaistDarts = 0 Then
                    udtStyle.NumBWaistDarts = 1
                    BWaistDartBtns(udtStyle.NumBWaistDarts).Checked = True
                End If
            ' Length 3 turns off the upper waist and torso darts and clears the waist pleats in
            ' both the checkbox and udtStyle. It forces exactly one waist dart per side, so a
            ' count of 2 or 0 becomes 1.
            Case 3
                Call EnableUpperFrontWaistDarts(False)
                Call EnableUpperBackWaistDarts(False)
                Call EnableFrontTorsoDarts(False, 1)
                Call EnableBackTorsoDarts(False, 1)
                Call AllFormSettings.EnableMidriffStyles(False)
                Call ChangeRaiseWaistline()
                chkFWaistPleats.Enabled = False
                chkFWaistPleats.Checked = False
                udtStyle.FWaistPleats = False
                chkBWaistPleats.Enabled = False
                chkBWaistPleats.Checked = False
                udtStyle.BWaistPleats = False
                If udtStyle.NumFWaistDarts <> 1 Then
                    udtStyle.NumFWaistDarts = 1
                    FWaistDartBtns(udtStyle.NumFWaistDarts).Checked = True
                End If
                If udtStyle.NumBWaistDarts <> 1 Then
                    udtStyle.NumBWaistDarts = 1
                    BWaistDartBtns(udtStyle.NumBWaistDarts).Checked = True
                End If
                cmbRaiseWaist.Enabled = True
                cmbBlousing.Enabled = False
                If udtStyle.LPocket = 11 Then
                    udtStyle.LPocket = 0
                    udtStyleText.LPocket = "No Pocket"
                    LPockets(udtStyle.LPocket).Checked = True
                End If
        End Select
        ' Runs after whichever length branch was taken, so a bodice-length change always leaves
        ' the pant style as Classic, index 1.
        udtStyle.LStyle = 1
        udtStyleText.LStyle = "Classic"
        PantStyleBtns(udtStyle.LStyle).Checked = True
        ' These dart-enabling calls come after the reset, so they run with LStyle already set to
        ' 1.
        Call EnableFrontDartsByStyle()
        Call EnableBackDartsByStyle()
        Call EnableJumpsuitDartsByBodiceLength()
        ' Neckline 14 disables front dart options 6 and 7. If one of them is the current choice,
        ' ResetFrontDartOption is called so the selection does not stay on a disabled button.
        If udtStyle.FNeckline = 14 Then
            UFDartBtns(6).Enabled = False
            UFDartBtns(7).Enabled = False
            If udtStyle.FDarts = 6 Or udtStyle.FDarts = 7 Then
                Call ResetFrontDartOption()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Enables the four pant-style buttons according to the upper style label and the bodice
    ''' length, and moves LStyle off a choice that has just been disabled. Every listed branch also
    ''' zeroes blousing, both in udtSetting and in the combo text.
    ''' </summary>
    Friend Sub EnableJumpsuitPantStyles()
        Dim intNumFDarts As Integer, intNumBDarts As Integer

        Select Case udtStyleText.UStyle
            ' These upper styles lock the pant style to Classic with all four buttons disabled.
            ' Exit Sub skips the length-based rules below.
            Case "Overalls", "Coveralls", "Straight Arm"
                PantStyleBtns(1).Enabled = False
                PantStyleBtns(2).Enabled = False
                PantStyleBtns(3).Enabled = False
                PantStyleBtns(4).Enabled = False
                udtStyle.LStyle = 1
                udtStyleText.LStyle = "Classic"
                PantStyleBtns(udtStyle.LStyle).Checked = True
                cmbRaiseWaist.Enabled = False
                cmbBlousing.Enabled = False
                udtSetting.Blousing = 0
                cmbBlousing.Text = "0"
                Exit Sub
        End Select
        Select Case udtStyle.ULength
            Case 0
                PantStyleBtns(1).Enabled = True
                PantStyleBtns(2).Enabled = False
                PantStyleBtns(3).Enabled = False
                PantStyleBtns(4).Enabled = True
                intNumFDarts = udtStyle.FDarts
                ' With length 0, front dart choices 8, 9 and 12 disable buttons 1 and 4. Button 3
                ' is already off, so Princess, index 2, is the only enabled option and is forced.
                Select Case intNumFDarts
                    Case 8, 9, 12
                        PantStyleBtns(1).Enabled = False
                        PantStyleBtns(4).Enabled = False
                        udtStyle.LStyle = 2
                        udtStyleText.LStyle = "Princess"
                        PantStyleBtns(udtStyle.LStyle).Checked = True
                End Select
                intNumBDarts = udtStyle.BDarts
                ' Back dart choices 5, 6 and 7 also force Princess, but buttons 1 and 4 stay
                ' enabled. A front choice in 8, 9 or 12 followed by a back choice here simply sets
                ' Princess again.
                Select Case intNumBDarts
                    Case 5, 6, 7
                        udtStyle.LStyle = 2
                        udtStyleText.LStyle = "Princess"
                        PantStyleBtns(udtStyle.LStyle).Checked = True
                End Select
                cmbRaiseWaist.Enabled = False
                cmbBlousing.Enabled = False
                udtSetting.Blousing = 0
                cmbBlousing.Text = "0"
            Case 1, 2
                PantStyleBtns(1).Enabled = True
                PantStyleBtns(2).Enabled = True
                PantStyleBtns(3).Enabled = False
                PantStyleBtns(4).Enabled = True
                ' Button 3 is disabled for lengths 1 and 2, so a current LStyle of 3 falls back to
                ' Classic. Styles 2 and 4 remain valid.
                If udtStyle.LStyle = 3 Then
                    udtStyle.LStyle = 1
                    udtStyleText.LStyle = "Classic"
                    PantStyleBtns(udtStyle.LStyle).Checked = True
                End If
                cmbRaiseWaist.Enabled = True
                cmbBlousing.Enabled = False
                udtSetting.Blousing = 0
                cmbBlousing.Text = "0"
            Case 3
                PantStyleBtns(1).Enabled = True
                PantStyleBtns(2).Enabled = False
                PantStyleBtns(3).Enabled = True
                PantStyleBtns(4).Enabled = False
                ' Length 3 disables buttons 2 and 4, so either of those falls back to Classic,
                ' index 1.
                If udtStyle.LStyle = 2 Or udtStyle.LStyle = 4 Then
                    udtStyle.LStyle = 1
                    udtStyleText.LStyle = "Classic"
                    PantStyleBtns(udtStyle.LStyle).Checked = True
                End If
                cmbRaiseWaist.Enabled = True
                cmbBlousing.Enabled = False
                udtSetting.Blousing = 0
                cmbBlousing.Text = "0"
        End Select
    End Sub

    ''' <summary>
    ''' Branches on the LStyle label to enable the crotch cut, leg style, upper waist darts and hem
    ''' controls. A label that matches no case changes nothing.
    ''' </summary>
    Friend Sub SetJumpsuitPantsOptions()
        Select Case udtStyleText.LStyle
            Case "Classic"
                ' Classic enables the upper waist darts only for lengths 1 and 2. For other
                ' lengths they are left as earlier code set them.
                Select Case udtStyle.ULength
                    Case 1, 2
                        Call EnableUpperFrontWaistDarts(True)
                        Call EnableUpperBackWaistDarts(True)
                End Select

                Call EnablePantsCrotchCut(True)
                Call EnablePantsLegStyle(True)
                Call SetPantLegStyleByInseam()
                Call SetPantHemlinesByLegStyle()
            Case "Princess"
                Call EnablePantsCrotchCut(True)
                Call EnableUpperFrontWaistDarts(False)
                Call EnableUpperBackWaistDarts(False)
                Call SetPantLegStyleByInseam()
                Call SetPantHemlinesByLegStyle()
            Case "Gathered"
                Call EnablePantsLegStyle(False)
                Call EnablePantsCrotchCut(False)
                Call EnableUpperFrontWaistDarts(False)
                Call EnableUpperBackWaistDarts(False)
                Call SetPantHemlinesByLegStyle()
                ' Gathered forces leg style 1, "Slim Cut", and disables hem circumference, hem
                ' move and knee width, leaving only the length combo among these enabled.
                udtStyle.PantLegStyle = 1
                udtStyleText.PantLegStyle = "Slim Cut"
                PantLegStyleBtns(udtStyle.PantLegStyle).Checked = True
                cmbLength.Enabled = True
                cmbHemCir.Enabled = False
                cmbPantHemMove.Enabled = False
                cmbKneeWidth.Enabled = False
            Case "Culottes"
                ' Culottes enables the upper waist darts only for length 1 and disables them for
                ' every other length.
                Select Case udtStyle.ULength
                    Case 1
                        Call EnableUpperFrontWaistDarts(True)
                        Call EnableUpperBackWaistDarts(True)
                    Case Else
                        Call EnableUpperFrontWaistDarts(False)
                        Call EnableUpperBackWaistDarts(False)
                End Select
                Call EnablePantsLegStyle(False)
                Call EnablePantsCrotchCut(False)
                Call SetPantHemlinesByLegStyle()
                cmbLength.Enabled = True
                cmbHemCir.Enabled = False
                cmbPantHemMove.Enabled = False
                cmbKneeWidth.Enabled = False
                cmbPantFlare.Enabled = True
                ' A flare of 0 defaults to 5. The stored value stays unscaled, and only the
                ' displayed text is multiplied by dUnits. CInt rounds halves to the nearest even
                ' number, so 5 × 0.5 = 2.5 displays as 2.
                If udtSetting.PantFlare = 0 Then
                    udtSetting.PantFlare = 5
                End If
                cmbPantFlare.Text = CInt(udtSetting.PantFlare * udtGlobal.dUnits).ToString
        End Select
    End Sub

End Module
