' Fills the DevExpress combo boxes and option buttons on each garment screen from the shared
' settings, defaults and measurement records. Each public Load routine first supplies missing
' defaults and checks the buttons for the stored options. It then calls a set of section loaders
' in a fixed order and builds the length lists that depend on body measurements. Each list built
' here follows udtGlobal.iUnits: in case 0 values are listed and shown as stored, and in case 1
' they are multiplied by udtGlobal.dUnits and rounded to udtGlobal.RoundUnits places. Controls are
' reached through module-level names that may be Nothing, so most fills are skipped when a control
' is absent.
Imports DevExpress.Utils.MVVM
Imports DevExpress.XtraEditors
Imports DevExpress.XtraToolTip

Module modComboBoxes
    '   ****************************************************************************
    '   DESCRIPTION:   To fill all the combo boxes.
    '   PARAMETERS:    None.
    '   ****************************************************************************
    Friend Sub LoadSloperComboBoxes()
        'Sets pattern piece for sloper ease line drawing
        If udtSetting.FacingWidth = 0 Then
            udtSetting.FacingWidth = 2
        End If

        ' Any exception in a loader goes to GeneralError and stops the loaders after it, so one
        ' failing section leaves the later sections unfilled.
        Try
            'Bodice Foundation                  
            If BraCupShapeBtns(udtStyle.BraCupShape) IsNot Nothing Then BraCupShapeBtns(udtStyle.BraCupShape).Checked = True

            ' The section loaders run in this order every time; the foundation routine repeats the
            ' same sequence before adding its own lists.
            LoadSeamsCombo()
            Call LoadEaseComboBoxes()
            Call LoadNecklineComboBoxes()
            Call LoadShapeSettings()
            Call LoadDartComboBoxes()
            Call LoadShoulderComboBoxes()
            Call LoadUpperComboBoxes()
            Call LoadLowerComboBoxes()
            Call LoadCrotchComboBoxes()
            Call LoadStretchComboBoxes()
        Catch er As Exception
            ' GetCurrentMethod.Name passes "LoadSloperComboBoxes" so the error report names the
            ' routine that failed rather than the loader that threw.
            Call GeneralError(System.Reflection.MethodBase.GetCurrentMethod.Name, er)
        End Try
    End Sub

    '   ****************************************************************************
    '   DESCRIPTION:   To fill all the combo boxes.
    '   PARAMETERS:    None.
    '   ****************************************************************************
    Friend Sub LoadFoundationComboBoxes()
        ' Like the sloper routine, but it also derives FinLength from the hip depth and fills the
        ' length, front length, mastectomy and bra controls.
        Try
            'Bodice Foundation                  
            If BraCupShapeBtns(udtStyle.BraCupShape) IsNot Nothing Then BraCupShapeBtns(udtStyle.BraCupShape).Checked = True

            LoadSeamsCombo()
            Call LoadEaseComboBoxes()
            Call LoadNecklineComboBoxes()
            Call LoadShapeSettings()
            Call LoadDartComboBoxes()
            Call LoadShoulderComboBoxes()
            Call LoadUpperComboBoxes()
            Call LoadLowerComboBoxes()
            Call LoadCrotchComboBoxes()
            Call LoadStretchComboBoxes()

            'Besides default it to 8"
            If udtDefault.HipDepth = 0 Then udtDefault.HipDepth = 8
            ' FinLength is half the hip depth, rounded by CInt to the nearest integer with halves
            ' going to the even number. For example, 8 gives 4 and 9 gives 4.5, which becomes 4.
            ' This overwrites any FinLength stored before the call.
            udtSetting.FinLength = CInt(udtDefault.HipDepth / 2)
            If cmbLength IsNot Nothing Then
                cmbLength.Properties.Items.Clear()
                Select Case udtGlobal.iUnits
                    ' Case 0 lists whole numbers 3 through 12 and shows FinLength as stored.
                    Case 0
                        For r As Double = 3 To 12
                            cmbLength.Properties.Items.Add(r)
                        Next
                        cmbLength.Text = udtSetting.FinLength.ToString
                    ' Case 1 lists 9 to 36 in steps of 3 and shows FinLength scaled by dUnits and
                    ' truncated to an integer by CInt.
                    Case 1
                        For r As Double = 9 To 36 Step 3
                            cmbLength.Properties.Items.Add(r)
                        Next
                        cmbLength.Text = CInt(udtSetting.FinLength * udtGlobal.dUnits).ToString
                End Select
            End If

            If cmbCfLength IsNot Nothing Then
                cmbCfLength.Properties.Items.Clear()
                Select Case udtGlobal.iUnits
                    Case 0
                        ' The range runs from half the Cf measurement to three more than it, each
                        ' end rounded by CInt, in quarter steps. For example, Cf 14 gives 7 to 17,
                        ' which is 41 entries, and Cf 15 starts at 7.5, which CInt rounds to 8.
                        For r As Double = CInt(CDbl(udtMeas.Cf) / 2#) To CInt(udtMeas.Cf + 3) Step 0.25
                            cmbCfLength.Properties.Items.Add(r)
                        Next
                        cmbCfLength.Text = udtSetting.CfLength.ToString
                    Case 1
                        ' Both ends are scaled by dUnits before CInt, and the 0.6 step is not
                        ' exact in binary, so each entry is rounded to RoundUnits places to hide
                        ' accumulated drift.
                        For r As Double = CInt(CDbl(udtMeas.Cf) / 2 * udtGlobal.dUnits) To CInt((udtMeas.Cf + 3) * udtGlobal.dUnits) Step 0.6
                            cmbCfLength.Properties.Items.Add(Math.Round(r, udtGlobal.RoundUnits))
                        Next
                        ' The shown value is CfLength scaled and rounded the same way as the list
                        ' entries, so it can match one of them.
                        cmbCfLength.Text = (Math.Round(udtSetting.CfLength * udtGlobal.dUnits, udtGlobal.RoundUnits)).ToString
                End Select
            End If

            'Bodice Foundation
            chkMastectomy.Checked = udtStyle.Mastectomy

            ' Bra lists are filled last, after the general section loaders, and use the same unit
            ' branching.
            Call LoadBraComboBoxes()
        Catch er As Exception
            Call GeneralError(System.Reflection.MethodBase.GetCurrentMethod.Name, er)
        End Try
    End Sub

    ''' <summary>
    ''' Fills the bra, strap and dart override combos (the foundation screen's and the Defaults
    ''' screen's, whichever the shared names point at) with their lists and the current settings.
    ''' </summary>
    Friend Sub LoadBraComboBoxes()
        Try
            ' Each bra control follows the same pattern: clear its items, add the range for the
            ' current unit, then set Text from the stored setting.
            If cmbUnderarmHeight IsNot Nothing Then
                cmbUnderarmHeight.Properties.Items.Clear()
                Select Case udtGlobal.iUnits
                    Case 0
                        ' The steps of 0.125 and 0.25 are exact binary fractions, so case 0 lists
                        ' accumulate without drift and need no rounding.
                        For r As Double = 0 To 2 Step 0.25
                            cmbUnderarmHeight.Properties.Items.Add(r)
                        Next
                        cmbUnderarmHeight.Text = (udtSetting.BraUnderarmHeight).ToString
                    Case 1
                        ' A step of 0.6 from 0 to 5 gives nine entries, the last near 4.8;
                        ' rounding to RoundUnits keeps entries like 1.8 from showing as 1.7999999.
                        For r As Double = 0 To 5 Step 0.6
                            cmbUnderarmHeight.Properties.Items.Add(Math.Round(r, udtGlobal.RoundUnits))
                        Next
                        cmbUnderarmHeight.Text = (Math.Round(udtSetting.BraUnderarmHeight * udtGlobal.dUnits, udtGlobal.RoundUnits)).ToString
                End Select
            End If

            If cmbCfHeight IsNot Nothing Then
                cmbCfHeight.Properties.Items.Clear()
                Select Case udtGlobal.iUnits
                    Case 0
                        ' From 0.5 to 2 in eighths gives 13 entries.
                        For r As Double = 0.5 To 2 Step 0.125
                            cmbCfHeight.Properties.Items.Add(r)
                        Next
                        cmbCfHeight.Text = udtSetting.BraCfHeight.ToString
                    Case 1
                        ' From 1.3 to 5 in steps of 0.3 also gives 13 entries, from 1.3 up to
                        ' about 4.9.
                        For r As Double = 1.3 To 5 Step 0.3
                            cmbCfHeight.Properties.Items.Add(Math.Round(r, udtGlobal.RoundUnits))
                        Next
                        cmbCfHeight.Text = (Math.Round(udtSetting.BraCfHeight * udtGlobal.dUnits, udtGlobal.RoundUnits)).ToString
                End Select
            End If

            If cmbCbHeight IsNot Nothing Then
                cmbCbHeight.Properties.Items.Clear()
                Select Case udtGlobal.iUnits
                    Case 0
                        ' The upper bound comes from BustRadius - 0.5, rounded by CInt. For
                        ' example, a radius of 4 gives 3.5, which rounds to 4, so the list is 1 to
                        ' 4 in eighths, 25 entries. A radius below 1.5 leaves the list empty,
                        ' while Text is still set.
                        For r As Double = 1 To CInt(CDbl(udtMeas.BustRadius) - 0.5) Step 0.125
                            cmbCbHeight.Properties.Items.Add(r)
                        Next
                        cmbCbHeight.Text = udtSetting.BraCbHeight.ToString
                    Case 1
                        ' This starts at 2.3, and the scaled bound also depends on BustRadius, so
                        ' a small radius can give an empty list here too.
                        For r As Double = 2.3 To CInt((CDbl(udtMeas.BustRadius) - 0.5) * udtGlobal.dUnits) Step 0.3
                            cmbCbHeight.Properties.Items.Add(Math.Round(r, udtGlobal.RoundUnits))
                        Next
                        cmbCbHeight.Text = (Math.Round(udtSetting.BraCbHeight * udtGlobal.dUnits, udtGlobal.RoundUnits)).ToString
                End Select
            End If

            If cmbCfWidth IsNot Nothing Then
                cmbCfWidth.Properties.Items.Clear()
                Select Case udtGlobal.iUnits
                    Case 0
                        For r As Double = 0.5 To 2 Step 0.125
                            cmbCfWidth.Properties.Items.Add(r)
                        Next
                        cmbCfWidth.Text = udtSetting.BraCfWidth.ToString
                    Case 1
                        For r As Double = 1.3 To 5 Step 0.3
                            cmbCfWidth.Properties.Items.Add(Math.Round(r, udtGlobal.RoundUnits))
                        Next
                        cmbCfWidth.Text = (Math.Round(udtSetting.BraCfWidth * udtGlobal.dUnits, udtGlobal.RoundUnits)).ToString
                End Select
            End If

            If cmbFStrapOffset IsNot Nothing Then
                cmbFStrapOffset.Properties.Items.Clear()
                Select Case udtGlobal.iUnits
                    Case 0
                        ' From -2 to 2 in eighths gives 33 entries, and 0 is hit exactly because
                        ' each step is an exact binary fraction.
                        For r As Double = -2 To 2 Step 0.125
                            cmbFStrapOffset.Properties.Items.Add(r)
                        Next
                        cmbFStrapOffset.Text = udtSetting.FStrapOffset.ToString
                    Case 1
                        ' Starting at -5.1 and adding 0.3 seventeen times should reach zero but
                        ' leaves a tiny residue. The band test snaps that entry to exactly 0.0,
                        ' and because r is the loop variable, the next entries count up from a
                        ' true zero.
                        For r As Double = -5.1 To 5.1 Step 0.3
                            If r > -0.1 And r < 0.1 Then r = 0.0
                            cmbFStrapOffset.Properties.Items.Add(Math.Round(r, udtGlobal.RoundUnits))
                        Next
                        cmbFStrapOffset.Text = (Math.Round(udtSetting.FStrapOffset * udtGlobal.dUnits, udtGlobal.RoundUnits)).ToString
                End Select
            End If

            If cmbBStrapOffset IsNot Nothing Then
                cmbBStrapOffset.Properties.Items.Clear()
                Select Case udtGlobal.iUnits
                    Case 0
                        ' From -1 to 1 in eighths gives 17 entries, with the back offset kept to
                        ' half the front offset's range.
                        For r As Double = -1 To 1 Step 0.125
                            cmbBStrapOffset.Properties.Items.Add(r)
                        Next
                        cmbBStrapOffset.Text = udtSetting.BStrapOffset.ToString
                    Case 1
                        ' From -2.4, the eighth step lands near zero, which the band test snaps to
                        ' 0.0, as in the front offset list.
                        For r As Double = -2.4 To 2.4 Step 0.3
                            If r > -0.1 And r < 0.1 Then r = 0.0
                            cmbBStrapOffset.Properties.Items.Add(Math.Round(r, udtGlobal.RoundUnits))
                        Next
                        cmbBStrapOffset.Text = (Math.Round(udtSetting.BStrapOffset * udtGlobal.dUnits, udtGlobal.RoundUnits)).ToString
                End Select
            End If

            If cmbBraBand IsNot Nothing Then
                cmbBraBand.Properties.Items.Clear()
                Select Case udtGlobal.iUnits
                    Case 0
                        For r As Double = 0.5 To 2 Step 0.125
                            cmbBraBand.Properties.Items.Add(r)
                        Next
                        cmbBraBand.Text = udtSetting.BraBand.ToString
                    Case 1
                        For r As Double = 1.3 To 5 Step 0.3
                            cmbBraBand.Properties.Items.Add(Math.Round(r, udtGlobal.RoundUnits))
                        Next
                        cmbBraBand.Text = (Math.Round(udtSetting.BraBand * udtGlobal.dUnits, udtGlobal.RoundUnits)).ToString
                End Select
            End If

            If cmbStrapWidth IsNot Nothing Then
                cmbStrapWidth.Properties.Items.Clear()
                Select Case udtGlobal.iUnits
                    Case 0
                        ' From 0.25 to 1.5 in eighths gives 11 entries.
                        For r As Double = 0.25 To 1.5 Step 0.125
                            cmbStrapWidth.Properties.Items.Add(r)
                        Next
                        cmbStrapWidth.Text = udtSetting.StrapWidth.ToString
                    Case 1
                        For r As Double = 0.6 To 4 Step 0.3
                            cmbStrapWidth.Properties.Items.Add(Math.Round(r, udtGlobal.RoundUnits))
                        Next
                        cmbStrapWidth.Text = (Math.Round(udtSetting.StrapWidth * udtGlobal.dUnits, udtGlobal.RoundUnits)).ToString
                End Select
            End If

            If cmbBraHeight IsNot Nothing Then
                cmbBraHeight.Properties.Items.Clear()
                Select Case udtGlobal.iUnits
                    Case 0
                        ' From 1 to 6 in quarter steps gives 21 entries; the other unit uses 0.6
                        ' steps from 2.3.
                        For r As Double = 1 To 6 Step 0.25
                            cmbBraHeight.Properties.Items.Add(r)
                        Next
                        cmbBraHeight.Text = udtSetting.BraHeight.ToString
                    Case 1
                        For r As Double = 2.3 To 15 Step 0.6
                            cmbBraHeight.Properties.Items.Add(Math.Round(r, udtGlobal.RoundUnits))
                        Next
                        cmbBraHeight.Text = (Math.Round(udtSetting.BraHeight * udtGlobal.dUnits, udtGlobal.RoundUnits)).ToString
                End Select
            End If

            If cmbDartOverride IsNot Nothing Then
                cmbDartOverride.Properties.Items.Clear()
                Select Case udtGlobal.iUnits
                    Case 0
                        ' The dart override range and steps match the back strap offset list,
                        ' including the zero snap in case 1.
                        For r As Double = -1 To 1 Step 0.125
                            cmbDartOverride.Properties.Items.Add(r)
                        Next
                        cmbDartOverride.Text = udtSetting.DartOverride.ToString
                    Case 1
                        For r As Double = -2.4 To 2.4 Step 0.3
                            If r > -0.1 And r < 0.1 Then r = 0.0
                            cmbDartOverride.Properties.Items.Add(Math.Round(r, udtGlobal.RoundUnits))
                        Next
                        cmbDartOverride.Text = (Math.Round(udtSetting.DartOverride * udtGlobal.dUnits, udtGlobal.RoundUnits)).ToString
                End Select
            End If
        Catch er As Exception
            Call GeneralError(System.Reflection.MethodBase.GetCurrentMethod.Name, er)
        End Try
    End Sub

    '   ****************************************************************************
    '   DESCRIPTION:   To fill all the combo boxes.
    '   PARAMETERS:    None.
    '   ****************************************************************************
    Friend Sub LoadActivewearComboBoxes()
        ' Unlike the foundation routine, this one does not null-check the button arrays, so a
        ' missing button raises an exception that goes to GeneralError and skips all the loaders.
        Try
            'Populate global waistband size defaults if necessary
            If udtDefault.WaistFit = Nothing Then udtDefault.WaistFit = 1
            If udtDefault.PantLengthOption = Nothing Then udtDefault.PantLengthOption = 5

            If udtDefault.PantCrotchCut = Nothing Then udtDefault.PantCrotchCut = 1
            ' Each option value is used as an index into its button array, so the stored option
            ' must be a valid index there. SkirtLenOption and SheathLenOption get no default here.
            PantLengthBtns(udtDefault.PantLengthOption).Checked = True
            SkirtLengthBtns(udtDefault.SkirtLenOption).Checked = True
            SheathLengthBtns(udtDefault.SheathLenOption).Checked = True
            WaistFitBtns(udtDefault.WaistFit).Checked = True

            LoadSeamsCombo()
            ' This routine calls the widest set of section loaders, adding hemline, yoke, details,
            ' pocket, sleeve and collar to the bodice and lower ones.
            Call LoadEaseComboBoxes()
            Call LoadNecklineComboBoxes()
            Call LoadShapeSettings()
            Call LoadDartComboBoxes()
            Call LoadShoulderComboBoxes()
            Call LoadHemlineComboBoxes()
            Call LoadYokeComboBoxes()
            Call LoadDetailsComboBoxes()
            Call LoadUpperComboBoxes()
            Call LoadLowerComboBoxes()
            Call LoadCrotchComboBoxes()
            Call LoadPocketComboBoxes()
            Call LoadStretchComboBoxes()
            Call LoadSleeveComboBoxes()
            Call LoadCollarComboBoxes()

            If cmbLength IsNot Nothing Then
                cmbLength.Properties.Items.Clear()
                ' If CB plus FinLength would pass CB plus knee depth less 4, FinLength is clamped
                ' to knee depth less 5, both rounded with CInt. For example, Cb 16, KneeDepth 22
                ' and FinLength 20 gives 36 > 34, so FinLength becomes 17.
                If CInt(udtMeas.Cb + udtSetting.FinLength) > CInt(udtMeas.Cb + udtSetting.KneeDepth - 4) Then
                    udtSetting.FinLength = CInt(udtSetting.KneeDepth - 5)
                End If
                Select Case udtGlobal.iUnits
                    Case 0
                        ' Case 0 lists whole numbers from CB plus a third of the hip depth up to
                        ' CB plus knee depth less 4. For example, Cb 16, HipDepth 8 and KneeDepth
                        ' 22 give 19 to 34. Text shows CB plus FinLength, not FinLength alone.
                        For r As Double = CInt(udtMeas.Cb + (udtSetting.HipDepth / 3)) To CInt(udtMeas.Cb + udtSetting.KneeDepth - 4)
                            cmbLength.Properties.Items.Add(r)
                        Next
                        cmbLength.Text = CInt(udtMeas.Cb + udtSetting.FinLength).ToString
                    Case 1
                        ' Case 1 scales both ends and steps by 3. Because r starts from a CInt
                        ' value, every entry is whole, and the rounding does not change it.
                        For r As Double = CInt((udtMeas.Cb + (udtSetting.HipDepth / 3)) * udtGlobal.dUnits) To CInt((udtMeas.Cb + udtSetting.KneeDepth - 4) * udtGlobal.dUnits) Step 3
                            cmbLength.Properties.Items.Add(Math.Round(r, udtGlobal.RoundUnits))
                        Next
                        cmbLength.Text = CInt((udtMeas.Cb + udtSetting.FinLength) * udtGlobal.dUnits).ToString
                End Select
            End If

            If cmbSkirtLength IsNot Nothing Then
                cmbSkirtLength.Properties.Items.Clear()
                Select Case udtGlobal.iUnits
                    Case 0
                        ' The skirt list runs in whole numbers from one past the hip depth to 4
                        ' past gdSideseam and shows FinLength directly, not offset by CB.
                        For r As Double = CInt(udtSetting.HipDepth + 1) To CInt(gdSideseam + 4)
                            cmbSkirtLength.Properties.Items.Add(r)
                        Next
                        cmbSkirtLength.Text = udtSetting.FinLength.ToString
                    Case 1
                        For r As Double = CInt((udtSetting.HipDepth + 1) * udtGlobal.dUnits) To CInt((gdSideseam + 4) * udtGlobal.dUnits) Step 3
                            cmbSkirtLength.Properties.Items.Add(Math.Round(r, udtGlobal.RoundUnits))
                        Next
                        cmbSkirtLength.Text = CInt(udtSetting.FinLength * udtGlobal.dUnits).ToString
                End Select
            End If

            If cmbPantLength IsNot Nothing Then
                cmbPantLength.Properties.Items.Clear()
                ' The lowest pant length is a quarter of hip plus hip ease, times gdFCrotch. For
                ' example, hip 38 with ease 2 gives 10 times gdFCrotch, rounded by CInt for the
                ' list start.
                Dim strRound As Double = (udtMeas.HipCir + udtSetting.HipEase) / 4 * gdFCrotch
                Select Case udtGlobal.iUnits
                    Case 0
                        ' The list runs from that start to 4 past giInseam. If the start is above
                        ' the end, the list stays empty, while Text still shows PantsFinLength.
                        For r As Double = CInt(strRound) To giInseam + 4
                            cmbPantLength.Properties.Items.Add(r)
                        Next
                        cmbPantLength.Text = udtSetting.PantsFinLength.ToString
                    Case 1
                        For r As Double = CInt(strRound * udtGlobal.dUnits) To CInt((giInseam + 4) * udtGlobal.dUnits) Step 3
                            cmbPantLength.Properties.Items.Add(Math.Round(r, udtGlobal.RoundUnits))
                        Next
                        cmbPantLength.Text = CInt(udtSetting.PantsFinLength * udtGlobal.dUnits).ToString
                End Select
            End If
        Catch er As Exception
            Call GeneralError(System.Reflection.MethodBase.GetCurrentMethod.Name, er)
        End Try
    End Sub

    '   ****************************************************************************
    '   DESCRIPTION:   To fill all the combo boxes.
    '   PARAMETERS:    None.
    '   ****************************************************************************
    Friend Sub LoadPantsComboBoxes()
        ' Pants check each button for Nothing before selecting it, so a screen without these
        ' buttons still gets its combos filled.
        Try
            'Populate global waistband size defaults if necessary
            If udtDefault.WaistFit = Nothing Then udtDefault.WaistFit = 1
            If udtDefault.PantLengthOption = Nothing Then udtDefault.PantLengthOption = 5

            ' WaistFit and PantLengthOption are defaulted just above, so these indexes are never
            ' zero here.
            If WaistFitBtns(udtDefault.WaistFit) IsNot Nothing Then WaistFitBtns(udtDefault.WaistFit).Checked = True
            If PantLengthBtns(udtDefault.PantLengthOption) IsNot Nothing Then PantLengthBtns(udtDefault.PantLengthOption).Checked = True

            LoadSeamsCombo()
            Call LoadEaseComboBoxes()
            ' There are no neckline, shoulder or upper loaders here, only the waist-down sections.
            Call LoadShapeSettings()
            Call LoadDartComboBoxes()
            Call LoadHemlineComboBoxes()
            Call LoadYokeComboBoxes()
            Call LoadDetailsComboBoxes()
            Call LoadLowerComboBoxes()
            Call LoadCrotchComboBoxes()
            Call LoadPocketComboBoxes()
            Call LoadStretchComboBoxes()

            If cmbLength IsNot Nothing Then
                cmbLength.Properties.Items.Clear()
                ' The pant length range uses the same crotch-based start and inseam-based end as
                ' the activewear pant list, but it fills cmbLength.
                Dim strRound As Double = (udtMeas.HipCir + udtSetting.HipEase) / 4 * gdFCrotch
                Select Case udtGlobal.iUnits
                    Case 0
                        For r As Double = CInt(strRound) To giInseam + 4
                            cmbLength.Properties.Items.Add(r)
                        Next
                        cmbLength.Text = udtSetting.PantsFinLength.ToString
                    Case 1
                        For r As Double = CInt(strRound * udtGlobal.dUnits) To CInt((giInseam + 4) * udtGlobal.dUnits) Step 3
                            cmbLength.Properties.Items.Add(Math.Round(r, udtGlobal.RoundUnits))
                        Next
                        cmbLength.Text = CInt(udtSetting.PantsFinLength * udtGlobal.dUnits).ToString
                End Select
            End If
        Catch er As Exception
            Call GeneralError(System.Reflection.MethodBase.GetCurrentMethod.Name, er)
        End Try
    End Sub

    '   ****************************************************************************
    '   DESCRIPTION:   To fill all the combo boxes.
    '   PARAMETERS:    None.
    '   ****************************************************************************
    Friend Sub LoadSkirtComboBoxes()
        Try
            'Populate global skirt length defaults if necessary
            If udtDefault.SkirtLenOption = Nothing Then udtDefault.SkirtLenOption = 2
            If udtDefault.WaistFit = Nothing Then udtDefault.WaistFit = 1

            If SkirtLengthBtns(udtDefault.SkirtLenOption) IsNot Nothing Then SkirtLengthBtns(udtDefault.SkirtLenOption).Checked = True
            If WaistFitBtns(udtDefault.WaistFit) IsNot Nothing Then WaistFitBtns(udtDefault.WaistFit).Checked = True

            LoadSeamsCombo()
            Call LoadEaseComboBoxes()
            Call LoadNecklineComboBoxes()
            Call LoadHemlineComboBoxes()
            Call LoadYokeComboBoxes()
            Call LoadDetailsComboBoxes()
            Call LoadLowerComboBoxes()
            Call LoadPocketComboBoxes()
            Call LoadStretchComboBoxes()

            If cmbLength IsNot Nothing Then
                cmbLength.Properties.Items.Clear()
                Select Case udtGlobal.iUnits
                    Case 0
                        ' Case 0 starts the skirt length list at a third of the knee depth,
                        ' rounded by CInt. For example, KneeDepth 22 gives 7, and the list runs to
                        ' 4 past gdSideseam.
                        For r As Double = CInt(udtSetting.KneeDepth / 3) To CInt(gdSideseam + 4)
                            cmbLength.Properties.Items.Add(r)
                        Next
                        cmbLength.Text = udtSetting.FinLength.ToString
                    Case 1
                        ' Case 1 starts from knee depth less 5, scaled, and steps by 3 to the
                        ' scaled sideseam plus 4. For example, KneeDepth 22 starts from 17 times
                        ' dUnits.
                        For r As Double = CInt((udtSetting.KneeDepth - 5) * udtGlobal.dUnits) To CInt((gdSideseam + 4) * udtGlobal.dUnits) Step 3
                            cmbLength.Properties.Items.Add(Math.Round(r, udtGlobal.RoundUnits))
                        Next
                        cmbLength.Text = CInt(udtSetting.FinLength * udtGlobal.dUnits).ToString
                End Select
            End If

        Catch er As Exception
            Call GeneralError(System.Reflection.MethodBase.GetCurrentMethod.Name, er)
        End Try
    End Sub


    '   ****************************************************************************
    '   DESCRIPTION:   To fill all the combo boxes.
    '   PARAMETERS:    None.
    '   ****************************************************************************
    Friend Sub LoadSwimwearComboBoxes()
        ' Swimwear sets no option buttons and supplies no defaults; it goes straight to its
        ' loaders and the length list.
        Try
            LoadSeamsCombo()
            Call LoadEaseComboBoxes()
            Call LoadNecklineComboBoxes()
            Call LoadShapeSettings()
            Call LoadShoulderComboBoxes()
            Call LoadDetailsComboBoxes()
            Call LoadHemlineComboBoxes()
            Call LoadUpperComboBoxes()
            Call LoadLowerComboBoxes()
            Call LoadCrotchComboBoxes()
            Call LoadStretchComboBoxes()

            If cmbLength IsNot Nothing Then
                cmbLength.Properties.Items.Clear()
                Select Case udtGlobal.iUnits
                    Case 0
                        ' The length list runs from a third of the hip depth to 4 past gdSideseam,
                        ' in whole numbers in case 0. For example, HipDepth 8 gives 3 as the
                        ' start.
                        For r As Double = CInt(udtSetting.HipDepth / 3) To CInt(gdSideseam + 4)
                            cmbLength.Properties.Items.Add(r)
                        Next
                        cmbLength.Text = udtSetting.FinLength.ToString
                    Case 1
                        For r As Double = CInt((udtSetting.HipDepth / 3) * udtGlobal.dUnits) To CInt((gdSideseam + 4) * udtGlobal.dUnits) Step 3
                            cmbLength.Properties.Items.Add(Math.Round(r, udtGlobal.RoundUnits))
                        Next
                        ' Text is FinLength scaled and truncated by CInt, so with a fractional
                        ' dUnits it may not equal an entry in the stepped list.
                        cmbLength.Text = CInt(udtSetting.FinLength * udtGlobal.dUnits).ToString
                End Select
            End If
        Catch er As Exception
            Call GeneralError(System.Reflection.MethodBase.GetCurrentMethod.Name, er)
        End Try
    End Sub

End Module
