' modComboBoxes routines of modComboBoxes.vb that 004 also compile (linked).
Imports System.Math
Imports System.Reflection
Imports DevExpress.XtraEditors

Partial Module modComboBoxes

    ''' <summary>
    ''' Checks the torso dart buttons, runs the shared sub-loaders in a fixed order, then rebuilds
    ''' cmbLength as a range of total lengths measured from udtMeas.Cb. Any exception, including an
    ''' index past the end of a button array, jumps to the Catch and skips every later step.
    ''' </summary>
    Friend Sub LoadBlouseComboBoxes()
        Try 'load the combo boxes
            ' The dart counts index the button arrays directly, and an element that is Nothing is
            ' skipped rather than checked.
            If FTorsoDartBtns(udtStyle.NumFTorsoDarts) IsNot Nothing Then FTorsoDartBtns(udtStyle.NumFTorsoDarts).Checked = True
            If BTorsoDartBtns(udtStyle.NumBTorsoDarts) IsNot Nothing Then BTorsoDartBtns(udtStyle.NumBTorsoDarts).Checked = True
            LoadSeamsCombo()
            LoadEaseComboBoxes()
            LoadNecklineComboBoxes()
            LoadSleeveComboBoxes()
            LoadCollarComboBoxes()
            LoadShapeSettings()
            LoadDartComboBoxes()
            LoadShoulderComboBoxes()
            LoadHemlineComboBoxes()
            LoadYokeComboBoxes()
            LoadDetailsComboBoxes()
            LoadUpperComboBoxes()
            LoadPocketComboBoxes()
            LoadStretchComboBoxes()
            ' Without a cmbLength control the method stops here, after all sub-loaders have
            ' already run.
            If cmbLength Is Nothing Then Exit Sub
            cmbLength.Properties.Items.Clear()
            ' This clamps the finished length so the displayed total cannot pass the top of the
            ' list. E.g. Cb 16, KneeDepth 22, FinLength 20: CInt(36) > CInt(34), so FinLength
            ' becomes 17 and the text reads 33, inside the list. It writes udtSetting itself, not
            ' just the combo.
            If CInt(udtMeas.Cb + udtSetting.FinLength) > CInt(udtMeas.Cb + udtSetting.KneeDepth - 4) Then udtSetting.FinLength = CInt(udtSetting.KneeDepth - 5)
            Select Case udtGlobal.iUnits
                Case 0
                    ' Division binds first, so only HipDepth is divided by 3. With Cb 16 and
                    ' HipDepth 9 the list runs 19 to 34 in steps of 1, which is 16 entries.
                    Dim lInc As Integer = CInt(udtMeas.Cb + udtSetting.HipDepth / 3)
                    Dim lMax As Integer = CInt(udtMeas.Cb + udtSetting.KneeDepth - 4)
                    Do Until lInc > lMax
                        cmbLength.Properties.Items.Add(lInc)
                        lInc += 1
                    Loop
                    cmbLength.Text = CInt(udtMeas.Cb + udtSetting.FinLength).ToString
                Case 1
                    ' Unit mode 1 scales both ends by dUnits before rounding and steps by 3. With
                    ' Cb 16, HipDepth 9, KneeDepth 22 and dUnits 2, min is CInt(38) = 38 and max
                    ' is CInt(68) = 68, giving 38, 41, ..., 68, 11 entries.
                    Dim lInc As Integer = CInt((udtMeas.Cb + udtSetting.HipDepth / 3) * udtGlobal.dUnits)
                    Dim lMax As Integer = CInt((udtMeas.Cb + udtSetting.KneeDepth - 4) * udtGlobal.dUnits)
                    Do Until lInc > lMax
                        cmbLength.Properties.Items.Add(Round(lInc, udtGlobal.RoundUnits))
                        lInc += 3
                    Loop
                    ' The text is computed apart from the list, so it can fall between two steps
                    ' of 3 and match no item.
                    cmbLength.Text = CInt((udtMeas.Cb + udtSetting.FinLength) * udtGlobal.dUnits).ToString
            End Select
        Catch ex As Exception
            ' The name is read by reflection so the shared error routine is told which loader
            ' failed.
            Dim name As String = MethodBase.GetCurrentMethod().Name
            GeneralErrorNoDialog(name, ex)
        End Try
    End Sub

    ''' <summary>
    ''' This loader seeds zero dart counts and the skirt option in udtDefault and checks six radio
    ''' groups. It runs the sub-loaders plus the lower and crotch ones, then fills a total length
    ''' list from Cb and a skirt length list without that offset.
    ''' </summary>
    Friend Sub LoadDressComboBoxes()
        Try 'load the combo boxes
            Dim i As Double
            ' A zero count becomes 1 before it picks the entry in FWaistDartBtns or BWaistDartBtns
            ' below.
            If udtDefault.NumFWaistDarts = 0 Then udtDefault.NumFWaistDarts = 1
            If udtDefault.NumBWaistDarts = 0 Then udtDefault.NumBWaistDarts = 1
            If udtDefault.SkirtLenOption = 0 Then udtDefault.SkirtLenOption = 2
            If WaistFitBtns(udtDefault.WaistFit) IsNot Nothing Then WaistFitBtns(udtDefault.WaistFit).Checked = True
            If FTorsoDartBtns(udtStyle.NumFTorsoDarts) IsNot Nothing Then FTorsoDartBtns(udtStyle.NumFTorsoDarts).Checked = True
            If BTorsoDartBtns(udtStyle.NumBTorsoDarts) IsNot Nothing Then BTorsoDartBtns(udtStyle.NumBTorsoDarts).Checked = True
            If FWaistDartBtns(udtDefault.NumFWaistDarts) IsNot Nothing Then FWaistDartBtns(udtDefault.NumFWaistDarts).Checked = True
            If BWaistDartBtns(udtDefault.NumBWaistDarts) IsNot Nothing Then BWaistDartBtns(udtDefault.NumBWaistDarts).Checked = True
            If SkirtLengthBtns(udtStyle.SkirtLenOption) IsNot Nothing Then SkirtLengthBtns(udtStyle.SkirtLenOption).Checked = True
            LoadSeamsCombo()
            LoadEaseComboBoxes()
            LoadNecklineComboBoxes()
            LoadSleeveComboBoxes()
            LoadCollarComboBoxes()
            LoadShapeSettings()
            LoadDartComboBoxes()
            LoadShoulderComboBoxes()
            LoadHemlineComboBoxes()
            LoadYokeComboBoxes()
            LoadDetailsComboBoxes()
            LoadUpperComboBoxes()
            LoadLowerComboBoxes()
            LoadCrotchComboBoxes()
            LoadPocketComboBoxes()
            LoadStretchComboBoxes()
            If cmbLength IsNot Nothing Then
                cmbLength.Properties.Items.Clear()
                Select Case udtGlobal.iUnits
                    Case 0
                        ' No clamp is applied here, so the text set below may lie outside the
                        ' list. Half of HipDepth sets the bottom. The top adds CInt(gdSideseam +
                        ' 4), which is rounded on its own before Cb is added. E.g. Cb 16, HipDepth
                        ' 9, gdSideseam 24.6: min CInt(20.5) = 20 by banker's rounding, max
                        ' CInt(16 + 29) = 45.
                        Dim lMin As Double = CInt(udtMeas.Cb + udtSetting.HipDepth / 2)
                        Dim lMax As Double = CInt(udtMeas.Cb + CInt(gdSideseam + 4))
                        For i = lMin To lMax
                            cmbLength.Properties.Items.Add(i)
                        Next
                        cmbLength.Text = CInt(udtMeas.Cb + udtSetting.FinLength).ToString 'set the text equal to the measurement if it doesn't exist in the list otherwise
                    Case 1
                        Dim lMin As Double = CInt((udtMeas.Cb + udtSetting.HipDepth / 2) * udtGlobal.dUnits)
                        Dim lMax As Double = CInt((udtMeas.Cb + (gdSideseam + 4)) * udtGlobal.dUnits)
                        For i = lMin To lMax Step 3
                            cmbLength.Properties.Items.Add(Round(i, udtGlobal.RoundUnits))
                        Next
                        cmbLength.Text = CInt((udtMeas.Cb + udtSetting.FinLength) * udtGlobal.dUnits).ToString
                End Select
            End If
            ' The skirt list uses the same bounds without the Cb offset, so its values are the
            ' cmbLength values minus Cb. Both texts are derived from udtSetting.FinLength.
            If cmbSkirtLength IsNot Nothing Then
                cmbSkirtLength.Properties.Items.Clear()
                Select Case udtGlobal.iUnits
                    Case 0
                        Dim lMin As Double = CInt(udtSetting.HipDepth / 2)
                        Dim lMax As Double = CInt(gdSideseam + 4)
                        For i = lMin To lMax
                            cmbSkirtLength.Properties.Items.Add(i)
                        Next
                        ' In unit mode 0 FinLength is shown unrounded, so a fractional value
                        ' appears with decimals. Mode 1 rounds through CInt.
                        cmbSkirtLength.Text = udtSetting.FinLength.ToString 'set the text equal to the measurement if it doesn't exist in the list otherwise
                    Case 1
                        Dim lMin As Double = CInt(udtSetting.HipDepth / 2 * udtGlobal.dUnits)
                        Dim lMax As Double = CInt((gdSideseam + 4) * udtGlobal.dUnits)
                        For i = lMin To lMax Step 3
                            cmbSkirtLength.Properties.Items.Add(Round(i, udtGlobal.RoundUnits))
                        Next
                        cmbSkirtLength.Text = CInt(udtSetting.FinLength * udtGlobal.dUnits).ToString 'set the text equal to the measurement if it doesn't exist in the list otherwise
                End Select
            End If
        Catch ex As Exception
            Dim name As String = MethodBase.GetCurrentMethod().Name
            GeneralErrorNoDialog(name, ex)
        End Try
    End Sub

    ''' <summary>
    ''' This follows the flow of LoadBlouseComboBoxes, with JacketLengthBtns checked from
    ''' udtStyle.SheathLenOption and a For loop over a Double counter in place of the Do loop.
    ''' </summary>
    Friend Sub LoadJacketComboBoxes()
        Try 'load the combo boxes
            If udtDefault.SheathLenOption = 0 Then udtDefault.SheathLenOption = 1
            If FTorsoDartBtns(udtStyle.NumFTorsoDarts) IsNot Nothing Then FTorsoDartBtns(udtStyle.NumFTorsoDarts).Checked = True
            If BTorsoDartBtns(udtStyle.NumBTorsoDarts) IsNot Nothing Then BTorsoDartBtns(udtStyle.NumBTorsoDarts).Checked = True
            If JacketLengthBtns(udtStyle.SheathLenOption) IsNot Nothing Then JacketLengthBtns(udtStyle.SheathLenOption).Checked = True
            LoadSeamsCombo()
            LoadEaseComboBoxes()
            LoadNecklineComboBoxes()
            LoadSleeveComboBoxes()
            LoadCollarComboBoxes()
            LoadShapeSettings()
            LoadDartComboBoxes()
            LoadShoulderComboBoxes()
            LoadHemlineComboBoxes()
            LoadYokeComboBoxes()
            LoadDetailsComboBoxes()
            LoadUpperComboBoxes()
            LoadPocketComboBoxes()
            LoadStretchComboBoxes()
            If cmbLength Is Nothing Then Exit Sub
            cmbLength.Properties.Items.Clear()
            ' This is the same clamp as in the blouse loader. FinLength is pulled back to
            ' KneeDepth - 5 whenever the rounded total would pass Cb + KneeDepth - 4.
            If CInt(udtMeas.Cb + udtSetting.FinLength) > CInt(udtMeas.Cb + udtSetting.KneeDepth - 4) Then udtSetting.FinLength = CInt(udtSetting.KneeDepth - 5)
            Dim i As Double
            Select Case udtGlobal.iUnits
                Case 0
                    Dim lMin As Double = CInt(udtMeas.Cb + udtSetting.HipDepth / 3)
                    Dim lMax As Double = CInt(udtMeas.Cb + udtSetting.KneeDepth - 4)
                    ' If lMin is above lMax, as when HipDepth/3 exceeds KneeDepth - 4, the loop
                    ' adds nothing and the list stays empty, while the text is still set.
                    For i = lMin To lMax
                        cmbLength.Properties.Items.Add(i)
                    Next
                    cmbLength.Text = CInt(udtMeas.Cb + udtSetting.FinLength).ToString
                Case 1
                    Dim lMin As Double = CInt((udtMeas.Cb + udtSetting.HipDepth / 3) * udtGlobal.dUnits)
                    Dim lMax As Double = CInt((udtMeas.Cb + udtSetting.KneeDepth - 4) * udtGlobal.dUnits)
                    For i = lMin To lMax Step 3
                        cmbLength.Properties.Items.Add(Round(i, udtGlobal.RoundUnits))
                    Next
                    cmbLength.Text = CInt((udtMeas.Cb + udtSetting.FinLength) * udtGlobal.dUnits).ToString
            End Select
        Catch ex As Exception
            Dim name As String = MethodBase.GetCurrentMethod().Name
            GeneralErrorNoDialog(name, ex)
        End Try
    End Sub

    ''' <summary>
    ''' This loader seeds the waist fit, pant length, crotch cut and back dart defaults, checks
    ''' three radio groups and runs the sub-loaders. It then fills cmbLength with pant lengths from
    ''' a hip-based minimum up to the inseam plus 4, shown from PantsFinLength rather than
    ''' FinLength.
    ''' </summary>
    Friend Sub LoadJumpsuitComboBoxes()
        Try 'load the combo boxes
            ' Each zero default is replaced before it is used as an index into WaistFitBtns,
            ' PantLengthBtns and CrotchCutBtns. NumBWaistDarts is seeded but picks no button here.
            If udtDefault.WaistFit = 0 Then udtDefault.WaistFit = 3
            If udtDefault.PantLengthOption = 0 Then udtDefault.PantLengthOption = 5
            If udtDefault.PantCrotchCut = 0 Then udtDefault.PantCrotchCut = 1
            If udtDefault.NumBWaistDarts = 0 Then udtDefault.NumBWaistDarts = 1
            If WaistFitBtns(udtDefault.WaistFit) IsNot Nothing Then WaistFitBtns(udtDefault.WaistFit).Checked = True
            If PantLengthBtns(udtDefault.PantLengthOption) IsNot Nothing Then PantLengthBtns(udtDefault.PantLengthOption).Checked = True
            If CrotchCutBtns(udtDefault.PantCrotchCut) IsNot Nothing Then CrotchCutBtns(udtDefault.PantCrotchCut).Checked = True
            LoadSeamsCombo()
            LoadEaseComboBoxes()
            LoadNecklineComboBoxes()
            LoadSleeveComboBoxes()
            LoadCollarComboBoxes()
            LoadShapeSettings()
            LoadDartComboBoxes()
            LoadShoulderComboBoxes()
            LoadHemlineComboBoxes()
            LoadYokeComboBoxes()
            LoadDetailsComboBoxes()
            LoadUpperComboBoxes()
            LoadLowerComboBoxes()
            LoadCrotchComboBoxes()
            LoadPocketComboBoxes()
            LoadStretchComboBoxes()
            If cmbLength Is Nothing Then Exit Sub
            cmbLength.Properties.Items.Clear()
            Dim i As Double
            ' A quarter of the eased hip circumference, scaled by gdFCrotch, sets the shortest
            ' length offered. E.g. HipCir 36, HipEase 2, gdFCrotch 1.5 gives 38 / 4 * 1.5 = 14.25,
            ' so the list starts at 14.
            Dim lBasicLength As Double = (udtMeas.HipCir + udtSetting.HipEase) / 4 * gdFCrotch 'this seems a bit to much
            Select Case udtGlobal.iUnits
                Case 0
                    Dim lMin As Double = CInt(lBasicLength)
                    ' Mode 0 takes giInseam + 4 without CInt. If it were fractional, the loop
                    ' would stop at the last whole step below it.
                    Dim lMax As Double = giInseam + 4
                    For i = lMin To lMax
                        cmbLength.Properties.Items.Add(i)
                    Next
                    ' Mode 0 shows PantsFinLength as it is, while mode 1 rounds the scaled value
                    ' through CInt.
                    cmbLength.Text = udtSetting.PantsFinLength.ToString
                Case 1
                    Dim lMin As Double = CInt(lBasicLength * udtGlobal.dUnits)
                    Dim lMax As Double = CInt((giInseam + 4) * udtGlobal.dUnits)
                    For i = lMin To lMax Step 3
                        cmbLength.Properties.Items.Add(Round(i, udtGlobal.RoundUnits))
                    Next
                    cmbLength.Text = CInt(udtSetting.PantsFinLength * udtGlobal.dUnits).ToString
            End Select
        Catch ex As Exception
            Dim name As String = MethodBase.GetCurrentMethod().Name
            GeneralErrorNoDialog(name, ex)
        End Try
    End Sub

End Module
