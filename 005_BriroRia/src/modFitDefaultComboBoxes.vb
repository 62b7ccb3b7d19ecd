''' <summary>
''' Fills the fit-default combo boxes with evenly stepped choices and shows the saved defaults in
''' them, all in one routine. It first replaces zero garment options in udtDefault with fallback
''' choices and ticks the dart-count buttons for the stored counts. Then, for each combo box, it
''' clears the items, builds a stepped range and sets the text. udtGlobal.iUnits picks the branch: 0
''' lists and shows stored values as they are, while 1 uses wider ranges and coarser steps and shows
''' each stored value multiplied by udtGlobal.dUnits. Several upper bounds come from body values in
''' udtMeas, udtSetting and the gd/gi globals, so those must be loaded before the call, and any
''' exception ends the fill at that point and goes to GeneralError.
''' </summary>
Module modFitDefaultComboBoxes
    ''' <summary>
    ''' Can be run again, for instance after the unit setting changes, because every list is cleared
    ''' before it is refilled; without the Clear calls each call would append a second copy of each
    ''' range. An iUnits value other than 0 or 1 matches no Case, so each list is left empty and its
    ''' text is left unchanged.
    ''' </summary>
    Friend Sub LoadFitGarmentDefaultComboBoxes()
        Try
            ' Zero is taken to mean the option was never set, so a fallback is written back into
            ' udtDefault itself, not just shown. A stored option of 0 therefore never survives
            ' this call; pant length falls back to choice 5 and crotch cut to choice 1.
            If udtDefault.PantLengthOption = 0 Then
                udtDefault.PantLengthOption = 5
            End If

            If udtDefault.PantCrotchCut = 0 Then
                udtDefault.PantCrotchCut = 1
            End If

            If udtDefault.SleeveLengthOption = 0 Then 'L/S as default
                udtDefault.SleeveLengthOption = 4
            End If

            If udtDefault.SkirtLenOption = 0 Then   'upper leg as default
                udtDefault.SkirtLenOption = 2
            End If

            If udtDefault.SheathLenOption = 0 Then 'knee depth as default
                udtDefault.SheathLenOption = 3
            End If

            'waist fit
            If udtDefault.WaistFit = 0 Then
                udtDefault.WaistFit = 1
            End If

            'number of darts click event for waist darts and torso darts are fired from these statements
            If DFTorsoDartBtns(udtDefault.NumFTorsoDarts) IsNot Nothing Then
                DFTorsoDartBtns(udtDefault.NumFTorsoDarts).Checked = True
            End If

            If DBTorsoDartBtns(udtDefault.NumBTorsoDarts) IsNot Nothing Then
                DBTorsoDartBtns(udtDefault.NumBTorsoDarts).Checked = True
            End If

            If DFWaistDartBtns(udtDefault.NumFWaistDarts) IsNot Nothing Then
                DFWaistDartBtns(udtDefault.NumFWaistDarts).Checked = True
            End If

            If DBWaistDartBtns(udtDefault.NumBWaistDarts) IsNot Nothing Then
                DBWaistDartBtns(udtDefault.NumBWaistDarts).Checked = True
            End If

            'set chest, waist and hip ease
            cmbChestEase.Properties.Items.Clear()
            cmbWaistEase.Properties.Items.Clear()
            cmbHipEase.Properties.Items.Clear()

            ' Chest and hip share one range and waist has its own finer one. The loop test comes
            ' after each add, so the end value is included: 0 to 10 by 0.5 gives 21 entries, and
            ' waist 0 to 5 by 0.25 also gives 21. Every step used in this routine is exact in
            ' binary, so the Double sums land exactly on the bounds.
            Select Case udtGlobal.iUnits
                Case 0
                    Dim Total As Double = 0.0
                    Do Until Total > 10
                        cmbChestEase.Properties.Items.Add(Total)
                        cmbHipEase.Properties.Items.Add(Total)
                        Total += 0.5
                    Loop

                    Total = 0.0
                    Do Until Total > 5
                        cmbWaistEase.Properties.Items.Add(Total)
                        Total += 0.25
                    Loop

                    ' Mode 0 writes the stored default straight into the text without rounding, so
                    ' a value off the 0.5 grid, such as 1.3, still shows as 1.3 although no item
                    ' matches it. ToString follows the current culture, so the decimal separator
                    ' can differ from a period.
                    cmbChestEase.Text = udtDefault.ChestEase.ToString
                    cmbWaistEase.Text = udtDefault.WaistEase.ToString
                    cmbHipEase.Text = udtDefault.HipEase.ToString

                ' Mode 1 uses 1.5 steps up to 25, which stop at 24 because 25.5 fails the test,
                ' giving 17 chest and hip entries. Waist runs 0 to 12.5 by 0.5, giving 26.
                Case 1
                    Dim Total As Double = 0.0
                    Do Until Total > 25
                        cmbChestEase.Properties.Items.Add(Total)
                        cmbHipEase.Properties.Items.Add(Total)
                        Total += 1.5
                    Loop

                    Total = 0.0
                    Do Until Total > 12.5
                        cmbWaistEase.Properties.Items.Add(Total)
                        Total += 0.5
                    Loop

                    ' Stored values stay in the mode 0 scale; only the shown text is converted, by
                    ' multiplying by udtGlobal.dUnits and passing the product through RoundNum.
                    cmbChestEase.Text = RoundNum(udtDefault.ChestEase * udtGlobal.dUnits).ToString
                    cmbWaistEase.Text = RoundNum(udtDefault.WaistEase * udtGlobal.dUnits).ToString
                    cmbHipEase.Text = RoundNum(udtDefault.HipEase * udtGlobal.dUnits).ToString
            End Select

            'neck depth
            cmbFNeckDepth.Properties.Items.Clear()
            cmbBNeckDepth.Properties.Items.Clear()

            ' Front and back neck depth share one range that reaches below zero: -0.5 to 1.5 by
            ' 0.125 gives 17 entries in mode 0, and -1.5 to 4 by 0.25 gives 23 in mode 1.
            Select Case udtGlobal.iUnits
                Case 0
                    Dim Total As Double = -0.5
                    Do Until Total > 1.5
                        cmbFNeckDepth.Properties.Items.Add(Total)
                        cmbBNeckDepth.Properties.Items.Add(Total)
                        Total += 0.125
                    Loop

                    cmbFNeckDepth.Text = udtDefault.FNeckDepth.ToString
                    cmbBNeckDepth.Text = udtDefault.BNeckDepth.ToString

                Case 1
                    Dim Total As Double = -1.5
                    Do Until Total > 4
                        cmbFNeckDepth.Properties.Items.Add(Total)
                        cmbBNeckDepth.Properties.Items.Add(Total)
                        Total += 0.25
                    Loop

                    cmbFNeckDepth.Text = RoundNum(udtDefault.FNeckDepth * udtGlobal.dUnits).ToString
                    cmbBNeckDepth.Text = RoundNum(udtDefault.BNeckDepth * udtGlobal.dUnits).ToString
            End Select

            'NeckWidth
            cmbNeckWidth.Properties.Items.Clear()

            ' Neck width runs -0.5 to 2 by 0.125 in mode 0 for 21 entries, and -1.5 to 5 by 0.25
            ' in mode 1 for 27.
            Select Case udtGlobal.iUnits
                Case 0
                    Dim Total As Double = -0.5
                    Do Until Total > 2
                        cmbNeckWidth.Properties.Items.Add(Total)
                        Total += 0.125
                    Loop

                    cmbNeckWidth.Text = udtSetting.NeckWidth.ToString
                Case 1
                    Dim Total As Double = -1.5
                    Do Until Total > 5
                        cmbNeckWidth.Properties.Items.Add(Total)
                        Total += 0.25
                    Loop

                    cmbNeckWidth.Text = RoundNum(udtSetting.NeckWidth * udtGlobal.dUnits).ToString
            End Select

            cmbNeckPoint.Properties.Items.Clear()

            ' Neck point is symmetric around zero: -1 to 1 by 0.125 gives 17 entries, and -2.5 to
            ' 2.5 by 0.25 gives 21.
            Select Case udtGlobal.iUnits
                Case 0
                    Dim Total As Double = -1.0
                    Do Until Total > 1.0
                        cmbNeckPoint.Properties.Items.Add(Total)
                        Total += 0.125
                    Loop

                    cmbNeckPoint.Text = udtDefault.NeckPoint.ToString
                Case 1
                    Dim Total As Double = -2.5
                    Do Until Total > 2.5
                        cmbNeckPoint.Properties.Items.Add(Total)
                        Total += 0.25
                    Loop

                    cmbNeckPoint.Text = RoundNum(udtDefault.NeckPoint * udtGlobal.dUnits).ToString
            End Select

            ' The four arm and four crotch spin editors get the stored values as text with no
            ' dUnits conversion or rounding in either unit mode, unlike the combo boxes, and no
            ' list is built for them.
            seFArmUpDown.Text = udtDefault.FChestLevel.ToString
            seBArmUpDown.Text = udtDefault.BChestLevel.ToString
            seFArmLeftRight.Text = udtDefault.FChestWidth.ToString
            seBArmLeftRight.Text = udtDefault.BChestWidth.ToString

            seFPantUpDown.Text = udtDefault.FCrotchHeight.ToString
            seFPantLeftRight.Text = udtDefault.FCrotchWidth.ToString
            seBPantUpDown.Text = udtDefault.BCrotchHeight.ToString
            seBPantLeftRight.Text = udtDefault.BCrotchWidth.ToString

            'armhole
            cmbArmhole.Properties.Items.Clear()

            ' Armhole drop runs -2 to 4 by 0.25 in mode 0 for 25 entries, and -5 to 10 by 0.5 in
            ' mode 1 for 31.
            Select Case udtGlobal.iUnits
                Case 0
                    Dim Total As Double = -2.0
                    Do Until Total > 4.0
                        cmbArmhole.Properties.Items.Add(Total)
                        Total += 0.25
                    Loop

                    cmbArmhole.Text = udtDefault.ArmDrop.ToString
                Case 1
                    cmbArmhole.Properties.Items.Clear()

                    Dim Total As Double = -5.0
                    Do Until Total > 10.0
                        cmbArmhole.Properties.Items.Add(Total)
                        Total += 0.5
                    Loop

                    cmbArmhole.Text = RoundNum(udtDefault.ArmDrop * udtGlobal.dUnits).ToString
            End Select

            'dart position
            cmbFDartPosition.Properties.Items.Clear()
            cmbBDartPosition.Properties.Items.Clear()

            ' Waist dart position never offers zero or negatives: 1 to 8 by 0.25 gives 29 entries,
            ' and 2.5 to 20 by 0.5 gives 36.
            Select Case udtGlobal.iUnits
                Case 0
                    Dim Total As Double = 1.0
                    Do Until Total > 8.0
                        cmbFDartPosition.Properties.Items.Add(Total)
                        cmbBDartPosition.Properties.Items.Add(Total)
                        Total += 0.25
                    Loop

                    cmbFDartPosition.Text = udtDefault.FDartPosition.ToString
                    cmbBDartPosition.Text = udtDefault.BDartPosition.ToString

                Case 1
                    Dim Total As Double = 2.5
                    Do Until Total > 20.0
                        cmbFDartPosition.Properties.Items.Add(Total)
                        cmbBDartPosition.Properties.Items.Add(Total)
                        Total += 0.5
                    Loop

                    cmbFDartPosition.Text = RoundNum(udtDefault.FDartPosition * udtGlobal.dUnits).ToString
                    cmbBDartPosition.Text = RoundNum(udtDefault.BDartPosition * udtGlobal.dUnits).ToString
            End Select

            'torso darts
            cmbFTorsoDartPosition.Properties.Items.Clear()
            cmbBTorsoDartPosition.Properties.Items.Clear()

            Select Case udtGlobal.iUnits
                Case 0
                    Dim Total As Double = 1.0
                    ' The top of this range follows the measured front chest, as
                    ' RoundNum(gdFrontChest / 2); with gdFrontChest 16 the list climbs 1, 1.25,
                    ' 1.5 and on to that rounded 8. If the rounded bound is below the start of 1,
                    ' the loop never runs, and both lists stay empty while their text is still
                    ' set.
                    Do Until Total > RoundNum(gdFrontChest / 2)
                        cmbFTorsoDartPosition.Properties.Items.Add(Total)
                        cmbBTorsoDartPosition.Properties.Items.Add(Total)
                        Total += 0.25
                    Loop

                    cmbFTorsoDartPosition.Text = udtDefault.FTorsoDartPosition.ToString
                    cmbBTorsoDartPosition.Text = udtDefault.BTorsoDartPosition.ToString

                Case 1
                    Dim Total As Double = 2.5
                    ' In mode 1 the bound is scaled before RoundNum, while the start of 2.5 and
                    ' the step of 0.5 are fixed numbers.
                    Do Until Total > RoundNum(gdFrontChest / 2 * udtGlobal.dUnits)
                        cmbFTorsoDartPosition.Properties.Items.Add(Total)
                        cmbBTorsoDartPosition.Properties.Items.Add(Total)
                        Total += 0.5
                    Loop

                    cmbFTorsoDartPosition.Text = RoundNum(udtDefault.FTorsoDartPosition * udtGlobal.dUnits).ToString
                    cmbBTorsoDartPosition.Text = RoundNum(udtDefault.BTorsoDartPosition * udtGlobal.dUnits).ToString
            End Select

            cmbFLDartLength.Properties.Items.Clear()
            cmbBLDartLength.Properties.Items.Clear()
            cmbFUDartLength.Properties.Items.Clear()
            cmbBUDartLength.Properties.Items.Clear()

            'total dart length that can be added to
            Select Case udtGlobal.iUnits
                Case 0
                    Dim Total As Double = 2.0
                    ' Lower dart length tops out at udtSetting.HipDepth, used unrounded in mode 0.
                    ' A HipDepth of 8 gives 2 to 8 by 0.25, which is 25 entries; 8.1 also stops at
                    ' 8 because 8.25 exceeds it.
                    Do Until Total > udtSetting.HipDepth
                        cmbFLDartLength.Properties.Items.Add(Total)
                        cmbBLDartLength.Properties.Items.Add(Total)
                        Total += 0.25
                    Loop

                    cmbFLDartLength.Text = udtDefault.LFDartLength.ToString
                    cmbBLDartLength.Text = udtDefault.LBDartLength.ToString

                    'upper dart unfolding
                    Total = 0.0
                    ' The upper length range is fixed at 0 to 2 by 0.25, 9 entries, whatever the
                    ' measurements are.
                    Do Until Total > 2.0
                        cmbFUDartLength.Properties.Items.Add(Total)
                        cmbBUDartLength.Properties.Items.Add(Total)
                        Total += 0.25
                    Loop

                    cmbFUDartLength.Text = udtDefault.UFDartLength.ToString
                    cmbBUDartLength.Text = udtDefault.UBDartLength.ToString

                Case 1
                    Dim Total As Double = 5.0
                    ' Mode 1 rounds the scaled hip depth before comparing. The upper list below is
                    ' fixed at 0 to 5 by 0.5, 11 entries.
                    Do Until Total > RoundNum(udtSetting.HipDepth * udtGlobal.dUnits)
                        cmbFLDartLength.Properties.Items.Add(Total)
                        cmbBLDartLength.Properties.Items.Add(Total)
                        Total += 0.5
                    Loop

                    cmbFLDartLength.Text = RoundNum(udtDefault.LFDartLength * udtGlobal.dUnits).ToString
                    cmbBLDartLength.Text = RoundNum(udtDefault.LBDartLength * udtGlobal.dUnits).ToString

                    'upper dart unfolding
                    Total = 0.0
                    Do Until Total > 5.0
                        cmbFUDartLength.Properties.Items.Add(Total)
                        cmbBUDartLength.Properties.Items.Add(Total)
                        Total += 0.5
                    Loop

                    cmbFUDartLength.Text = RoundNum(udtDefault.UFDartLength * udtGlobal.dUnits).ToString
                    cmbBUDartLength.Text = RoundNum(udtDefault.UBDartLength * udtGlobal.dUnits).ToString
            End Select

            'hip points
            cmbHipDepth.Properties.Items.Clear()

            Select Case udtGlobal.iUnits
                Case 0
                    Dim Total As Double = 2.0
                    ' The hip depth list is capped by gdCrotchDepth. Unlike most mode 0 fields
                    ' here, its stored default passes through RoundNum before it is shown.
                    Do Until Total > gdCrotchDepth
                        cmbHipDepth.Properties.Items.Add(Total)
                        Total += 0.25
                    Loop

                    cmbHipDepth.Text = RoundNum(udtDefault.HipDepth).ToString
                Case 1
                    Dim Total As Double = 5.0
                    Do Until Total > RoundNum(gdCrotchDepth * udtGlobal.dUnits)
                        cmbHipDepth.Properties.Items.Add(Total)
                        Total += 0.5
                    Loop

                    cmbHipDepth.Text = RoundNum(udtDefault.HipDepth * udtGlobal.dUnits).ToString
            End Select

            'Shoulder Slope
            cmbShoulderHeight.Properties.Items.Clear()

            ' Shoulder height runs -1 to 1 by 0.125 for 17 entries, or -2.5 to 2.5 by 0.25 for 21.
            Select Case udtGlobal.iUnits
                Case 0
                    Dim Total As Double = -1.0
                    Do Until Total > 1.0
                        cmbShoulderHeight.Properties.Items.Add(Total)
                        Total += 0.125
                    Loop

                    cmbShoulderHeight.Text = udtDefault.ShoulderHeight.ToString
                Case 1
                    Dim Total As Double = -2.5
                    Do Until Total > 2.5
                        cmbShoulderHeight.Properties.Items.Add(Total)
                        Total += 0.25
                    Loop

                    cmbShoulderHeight.Text = RoundNum(udtDefault.ShoulderHeight * udtGlobal.dUnits).ToString
            End Select

            'ShoulderLength
            cmbShoulderLength.Properties.Items.Clear()

            ' Shoulder length, and shoulder point below, both run -2 to 2 by 0.125 for 33 entries
            ' in mode 0, and -5 to 5 by 0.25 for 41 in mode 1.
            Select Case udtGlobal.iUnits
                Case 0
                    Dim Total As Double = -2.0
                    Do Until Total > 2.0
                        cmbShoulderLength.Properties.Items.Add(Total)
                        Total += 0.125
                    Loop

                    cmbShoulderLength.Text = udtDefault.ShoulderLength.ToString
                Case 1
                    Dim Total As Double = -5.0
                    Do Until Total > 5.0
                        cmbShoulderLength.Properties.Items.Add(Total)
                        Total += 0.25
                    Loop

                    cmbShoulderLength.Text = RoundNum(udtDefault.ShoulderLength * udtGlobal.dUnits).ToString
            End Select

            'ShoulderPoint
            cmbShoulderPoint.Properties.Items.Clear()

            Select Case udtGlobal.iUnits
                Case 0
                    Dim Total As Double = -2.0
                    Do Until Total > 2.0
                        cmbShoulderPoint.Properties.Items.Add(Total)
                        Total += 0.125
                    Loop

                    cmbShoulderPoint.Text = udtDefault.ShoulderPoint.ToString
                Case 1
                    Dim Total As Double = -5.0
                    Do Until Total > 5.0
                        cmbShoulderPoint.Properties.Items.Add(Total)
                        Total += 0.25
                    Loop

                    cmbShoulderPoint.Text = RoundNum(udtDefault.ShoulderPoint * udtGlobal.dUnits).ToString
            End Select

            'Low Waist
            cmbLowWaist.Properties.Items.Clear()
            Select Case udtGlobal.iUnits
                Case 0
                    ' The range is a window around the measured waist. CInt rounds half to even,
                    ' so a WaistCir of 30.5 gives CInt(20.5) = 20 and CInt(40.5) = 40, and the
                    ' list runs 20 to 40 by 0.25, which is 81 entries. Both ends are whole numbers
                    ' and the step divides 1, so the last entry always equals MaxTotal.
                    Dim Total As Double = CInt(udtMeas.WaistCir - 10)
                    Dim MaxTotal As Double = CInt(udtMeas.WaistCir + 10)
                    Do Until Total > MaxTotal
                        cmbLowWaist.Properties.Items.Add(Total)
                        Total += 0.25
                    Loop
                    cmbLowWaist.Text = udtDefault.LowWaist.ToString
                Case 1
                    ' Mode 1 scales the offsets of 10 together with the waist before CInt, so the
                    ' window is 10 mode 0 units each way after conversion, not 10 display units.
                    Dim Total As Double = CInt((udtMeas.WaistCir - 10) * udtGlobal.dUnits)
                    Dim MaxTotal As Double = CInt((udtMeas.WaistCir + 10) * udtGlobal.dUnits)
                    Do Until Total > MaxTotal
                        cmbLowWaist.Properties.Items.Add(Total)
                        Total += 0.5
                    Loop

                    cmbLowWaist.Text = RoundNum(udtDefault.LowWaist * udtGlobal.dUnits).ToString
            End Select

            'Hip Shape
            cmbHipShape.Properties.Items.Clear()

            ' Hip shape runs 0 to 10 by 0.25 for 41 entries, or 0 to 25 by 0.5 for 51.
            Select Case udtGlobal.iUnits
                Case 0
                    Dim Total As Double = 0.0
                    Do Until Total > 10.0
                        cmbHipShape.Properties.Items.Add(Total)
                        Total += 0.25
                    Loop

                    cmbHipShape.Text = udtDefault.HipShape.ToString
                Case 1
                    Dim Total As Double = 0.0
                    Do Until Total > 25.0
                        cmbHipShape.Properties.Items.Add(Total)
                        Total += 0.5
                    Loop

                    cmbHipShape.Text = RoundNum(udtDefault.HipShape * udtGlobal.dUnits).ToString
            End Select

            'ssMove
            cmbSsMove.Properties.Items.Clear()

            ' The side seam move uses the same ranges as shoulder length: 33 entries in mode 0, 41
            ' in mode 1.
            Select Case udtGlobal.iUnits
                Case 0
                    Dim Total As Double = -2.0
                    Do Until Total > 2.0
                        cmbSsMove.Properties.Items.Add(Total)
                        Total += 0.125
                    Loop

                    cmbSsMove.Text = udtDefault.SSMove.ToString
                Case 1
                    Dim Total As Double = -5.0
                    Do Until Total > 5.0
                        cmbSsMove.Properties.Items.Add(Total)
                        Total += 0.25
                    Loop

                    cmbSsMove.Text = RoundNum(udtDefault.SSMove * udtGlobal.dUnits).ToString
            End Select

            cmbCfDrop.Properties.Items.Clear()

            ' The centre front, centre back and side seam drops use identical ranges, from -3 up
            ' to RoundNum(gdCrotchDepth / 1.5); with gdCrotchDepth 10.5 the quotient before
            ' RoundNum is 7. Mode 1 starts at a fixed -7 and steps by 0.5 up to the scaled,
            ' rounded bound.
            Select Case udtGlobal.iUnits
                Case 0
                    Dim Total As Double = -3.0
                    Do Until Total > RoundNum(gdCrotchDepth / 1.5)
                        cmbCfDrop.Properties.Items.Add(Total)
                        Total += 0.25
                    Loop
                    cmbCfDrop.Text = udtDefault.CfDrop.ToString
                Case 1
                    Dim Total As Double = -7.0
                    Do Until Total > RoundNum(gdCrotchDepth / 1.5 * udtGlobal.dUnits)
                        cmbCfDrop.Properties.Items.Add(Total)
                        Total += 0.5
                    Loop

                    cmbCfDrop.Text = RoundNum(udtDefault.CfDrop * udtGlobal.dUnits).ToString
            End Select

            cmbCbDrop.Properties.Items.Clear()

            ' Same start, step and bound as the centre front drop above.
            Select Case udtGlobal.iUnits
                Case 0
                    Dim Total As Double = -3.0
                    Do Until Total > RoundNum(gdCrotchDepth / 1.5)
                        cmbCbDrop.Properties.Items.Add(Total)
                        Total += 0.25
                    Loop
                    cmbCbDrop.Text = udtDefault.CbDrop.ToString
                Case 1
                    Dim Total As Double = -7.0
                    Do Until Total > RoundNum(gdCrotchDepth / 1.5 * udtGlobal.dUnits)
                        cmbCbDrop.Properties.Items.Add(Total)
                        Total += 0.5
                    Loop

                    cmbCbDrop.Text = RoundNum(udtDefault.CbDrop * udtGlobal.dUnits).ToString
            End Select

            cmbSsDrop.Properties.Items.Clear()

            ' Same start, step and bound as the other two drops.
            Select Case udtGlobal.iUnits
                Case 0
                    Dim Total As Double = -3.0
                    Do Until Total > RoundNum(gdCrotchDepth / 1.5)
                        cmbSsDrop.Properties.Items.Add(Total)
                        Total += 0.25
                    Loop
                    cmbSsDrop.Text = udtDefault.SsDrop.ToString
                Case 1
                    Dim Total As Double = -7.0
                    Do Until Total > RoundNum(gdCrotchDepth / 1.5 * udtGlobal.dUnits)
                        cmbSsDrop.Properties.Items.Add(Total)
                        Total += 0.5
                    Loop

                    cmbSsDrop.Text = RoundNum(udtDefault.SsDrop * udtGlobal.dUnits).ToString
            End Select

            'crotch extension
            cmbFCrotchExt.Properties.Items.Clear()
            cmbBCrotchExt.Properties.Items.Clear()

            ' Front and back crotch extension share -1 to 3 by 0.25, 17 entries, or -2.5 to 7.5 by
            ' 0.5, 21 entries.
            Select Case udtGlobal.iUnits
                Case 0
                    Dim Total As Double = -1.0
                    Do Until Total > 3.0
                        cmbFCrotchExt.Properties.Items.Add(Total)
                        cmbBCrotchExt.Properties.Items.Add(Total)
                        Total += 0.25
                    Loop

                    cmbFCrotchExt.Text = udtDefault.FCrotchExt.ToString
                    cmbBCrotchExt.Text = udtDefault.BCrotchExt.ToString
                Case 1
                    Dim Total As Double = -2.5
                    Do Until Total > 7.5
                        cmbFCrotchExt.Properties.Items.Add(Total)
                        cmbBCrotchExt.Properties.Items.Add(Total)
                        Total += 0.5
                    Loop

                    cmbFCrotchExt.Text = RoundNum(udtDefault.FCrotchExt * udtGlobal.dUnits).ToString
                    cmbBCrotchExt.Text = RoundNum(udtDefault.BCrotchExt * udtGlobal.dUnits).ToString
            End Select

            'Wild
            frmDefaults.chkWildCut.Checked = udtDefault.WildCut

            'SideArmPoint
            cmbSideArmPoint.Properties.Items.Clear()

            ' Side arm point uses 0.25 steps in mode 0, coarser than the 0.125 used for the
            ' shoulder fields: -2 to 2 gives 17 entries, and -5 to 5 by 0.5 gives 21.
            Select Case udtGlobal.iUnits
                Case 0
                    Dim Total As Double = -2.0
                    Do Until Total > 2.0
                        cmbSideArmPoint.Properties.Items.Add(Total)
                        Total += 0.25
                    Loop

                    cmbSideArmPoint.Text = udtDefault.SideArmPoint.ToString
                Case 1
                    Dim Total As Double = -5.0
                    Do Until Total > 5.0
                        cmbSideArmPoint.Properties.Items.Add(Total)
                        Total += 0.5
                    Loop

                    cmbSideArmPoint.Text = RoundNum(udtDefault.SideArmPoint * udtGlobal.dUnits).ToString
            End Select

            'CrotchEase
            cmbCrotchEase.Properties.Items.Clear()

            ' Crotch ease never goes negative: 0 to 2 by 0.25 gives 9 entries, and 0 to 5 by 0.5
            ' gives 11.
            Select Case udtGlobal.iUnits
                Case 0
                    Dim Total As Double = 0.0
                    Do Until Total > 2.0
                        cmbCrotchEase.Properties.Items.Add(Total)
                        Total += 0.25
                    Loop

                    cmbCrotchEase.Text = udtDefault.CrotchEase.ToString
                Case 1
                    Dim Total As Double = 0.0
                    Do Until Total > 5.0
                        cmbCrotchEase.Properties.Items.Add(Total)
                        Total += 0.5
                    Loop

                    cmbCrotchEase.Text = RoundNum(udtDefault.CrotchEase * udtGlobal.dUnits).ToString
            End Select

            'SetupShellPattern
            cmbShellLength.Properties.Items.Clear()

            Select Case udtGlobal.iUnits
                Case 0
                    ' Shell length is listed as a total measured from udtMeas.Cb, in whole steps.
                    ' With Cb 16.4, HipDepth 9 and gdSideseam 40, CInt(16.4) is 16, the start is
                    ' CInt(16 + 3) = 19 and the end is CInt(16 + 44) = 60, giving 42 whole values.
                    Dim Total As Double = CInt(CInt(udtMeas.Cb) + udtSetting.HipDepth / 3)
                    Dim MaxLength As Double = CInt(CInt(udtMeas.Cb) + gdSideseam + 4)
                    Do Until Total > MaxLength
                        cmbShellLength.Properties.Items.Add(Total)
                        Total += 1
                    Loop

                    ' udtDefault.ShellFinLength holds only the part beyond Cb, so the text is Cb
                    ' plus that offset, made whole by CInt to line up with the whole-number
                    ' entries.
                    cmbShellLength.Text = CInt(udtMeas.Cb + udtDefault.ShellFinLength).ToString
                Case 1
                    ' Mode 1 adds Cb before rounding instead of rounding Cb first, and steps by 3,
                    ' so its start need not equal a scaled mode 0 start.
                    Dim Total As Double = CInt((udtMeas.Cb + udtSetting.HipDepth / 3) * udtGlobal.dUnits)
                    Dim MaxLength As Double = CInt((udtMeas.Cb + gdSideseam + 4) * udtGlobal.dUnits)
                    Do Until Total > MaxLength
                        cmbShellLength.Properties.Items.Add(Total)
                        Total += 3
                    Loop

                    cmbShellLength.Text = CInt((udtMeas.Cb + udtDefault.ShellFinLength) * udtGlobal.dUnits).ToString
            End Select

            'KneeDepth
            cmbShellKneeDepth.Properties.Items.Clear()

            Select Case udtGlobal.iUnits
                Case 0
                    ' Knee depth spans a third to two thirds of gdSideseam, each rounded by CInt.
                    ' A gdSideseam of 40 gives 13 to 27 (CInt of 13.33 and 26.67) by 0.5, which is
                    ' 29 entries; mode 1 steps by 1.5.
                    Dim Total As Double = CInt(gdSideseam / 3)
                    Dim MaxDepth As Double = CInt(gdSideseam / 1.5)
                    Do Until Total > MaxDepth
                        cmbShellKneeDepth.Properties.Items.Add(Total)
                        Total += 0.5
                    Loop

                    cmbShellKneeDepth.Text = udtDefault.ShellKneeDepth.ToString
                Case 1
                    Dim Total As Double = CInt(gdSideseam / 3 * udtGlobal.dUnits)
                    Dim MaxDepth As Double = CInt(gdSideseam / 1.5 * udtGlobal.dUnits)
                    Do Until Total > MaxDepth
                        cmbShellKneeDepth.Properties.Items.Add(Total)
                        Total += 1.5
                    Loop

                    cmbShellKneeDepth.Text = RoundNum(udtDefault.ShellKneeDepth * udtGlobal.dUnits).ToString
            End Select

            'KneeWidth
            cmbShellKneeWidth.Properties.Items.Clear()

            ' Knee width runs 0 to 5 by 0.25 for 21 entries, or 0 to 12.5 by 0.5 for 26.
            Select Case udtGlobal.iUnits
                Case 0
                    Dim Total As Double = 0.0
                    Do Until Total > 5.0
                        cmbShellKneeWidth.Properties.Items.Add(Total)
                        Total += 0.25
                    Loop

                    cmbShellKneeWidth.Text = udtDefault.ShellKneeWidth.ToString
                Case 1
                    Dim Total As Double = 0.0
                    Do Until Total > 12.5
                        cmbShellKneeWidth.Properties.Items.Add(Total)
                        Total += 0.5
                    Loop

                    cmbShellKneeWidth.Text = RoundNum(udtDefault.ShellKneeWidth * udtGlobal.dUnits).ToString

            End Select

            'PantLength
            Dim Decent As Double = (udtMeas.HipCir + udtSetting.HipEase) / 4 * 0.25
            ' Decent, a sixteenth of hip circumference plus udtSetting.HipEase, sets the shortest
            ' pant length offered. With HipCir 38 and HipEase 2, 40 / 4 * 0.25 = 2.5, and CInt
            ' rounds half to even, so the list starts at 2.
            cmbShellPantLength.Properties.Items.Clear()

            Select Case udtGlobal.iUnits
                Case 0
                    Dim Total As Double = CInt(Decent)
                    ' The top is giInseam plus 4, reached in whole steps; if Decent rounds above
                    ' it, the list is empty. The text shows the stored length unrounded in mode 0
                    ' but made whole by CInt in mode 1.
                    Dim MaxLength As Double = giInseam + 4
                    Do Until Total > MaxLength
                        cmbShellPantLength.Properties.Items.Add(Total)
                        Total += 1
                    Loop

                    cmbShellPantLength.Text = udtDefault.ShellPantLength.ToString
                Case 1
                    Dim Total As Double = CInt(Decent * udtGlobal.dUnits)
                    Dim MaxLength As Double = CInt((giInseam + 4) * udtGlobal.dUnits)
                    Do Until Total > MaxLength
                        cmbShellPantLength.Properties.Items.Add(Total)
                        Total += 3
                    Loop

                    cmbShellPantLength.Text = CInt(udtDefault.ShellPantLength * udtGlobal.dUnits).ToString
            End Select

            'BottomCircumference
            cmbShellPantHemCir.Properties.Items.Clear()

            Select Case udtGlobal.iUnits
                Case 0
                    ' Pant hem circumference starts at a fixed 10 (24 in mode 1) and climbs in
                    ' steps of 1 (3 in mode 1) up to CInt(gdThighCir + 3). A thigh of 22.6 gives
                    ' CInt(25.6) = 26, so 10 to 26, which is 17 entries. The stored value goes
                    ' through CInt in both modes, matching the whole-number entries.
                    Dim Total As Double = 10
                    Dim MaxCir As Double = CInt(gdThighCir + 3)
                    Do Until Total > MaxCir
                        cmbShellPantHemCir.Properties.Items.Add(Total)
                        Total += 1
                    Loop

                    cmbShellPantHemCir.Text = CInt(udtDefault.ShellPantHemCir).ToString
                Case 1
                    Dim Total As Double = 24
                    Dim MaxCir As Double = CInt((gdThighCir + 3) * udtGlobal.dUnits)
                    Do Until Total > MaxCir
                        cmbShellPantHemCir.Properties.Items.Add(Total)
                        Total += 3
                    Loop

                    cmbShellPantHemCir.Text = CInt(udtDefault.ShellPantHemCir * udtGlobal.dUnits).ToString
            End Select

            'cuff length
            cmbShellSleeveLength.Properties.Items.Clear()

            Select Case udtGlobal.iUnits
                Case 0
                    ' The sleeve list is capped by gdShWrist less 3, unrounded in mode 0. A
                    ' gdShWrist of 23 gives 2 to 20 by 0.5, which is 37 entries; a gdShWrist below
                    ' 5 leaves the list empty.
                    Dim Total As Double = 2
                    Dim Maxlength As Double = gdShWrist - 3
                    Do Until Total > Maxlength
                        cmbShellSleeveLength.Properties.Items.Add(Total)
                        Total += 0.5
                    Loop

                    cmbShellSleeveLength.Text = udtDefault.ShellSleeveLength.ToString
                Case 1
                    Dim Total As Double = 5.0
                    Dim Maxlength As Double = RoundNum((gdShWrist - 3) * udtGlobal.dUnits)
                    Do Until Total > Maxlength
                        cmbShellSleeveLength.Properties.Items.Add(Total)
                        Total += 1.5
                    Loop

                    cmbShellSleeveLength.Text = RoundNum(udtDefault.ShellSleeveLength * udtGlobal.dUnits).ToString
            End Select

            'bottom circumference
            cmbShellSleeveHemCir.Properties.Items.Clear()

            Select Case udtGlobal.iUnits
                Case 0
                    ' Sleeve hem starts at 4 and ends at CInt(udtMeas.Bicep + 5): a Bicep of 11.5
                    ' gives CInt(16.5) = 16, so 4 to 16 by 0.5, which is 25 entries. Mode 1 scales
                    ' the fixed start of 4 as well, uses RoundNum instead of CInt for both ends,
                    ' and steps by 1.5.
                    Dim Total As Double = 4
                    Dim MaxCir As Double = CInt(udtMeas.Bicep + 5)
                    Do Until Total > MaxCir
                        cmbShellSleeveHemCir.Properties.Items.Add(Total)
                        Total += 0.5

                    Loop
                    cmbShellSleeveHemCir.Text = udtDefault.ShellSleeveHemCir.ToString
                Case 1
                    Dim Total As Double = RoundNum(4 * udtGlobal.dUnits)
                    Dim MaxCir As Double = RoundNum((udtMeas.Bicep + 5) * udtGlobal.dUnits)
                    Do Until Total > MaxCir
                        cmbShellSleeveHemCir.Properties.Items.Add(Total)
                        Total += 1.5
                    Loop
                    cmbShellSleeveHemCir.Text = RoundNum(udtDefault.ShellSleeveHemCir * udtGlobal.dUnits).ToString
            End Select

        Catch ex As Exception
            ' The failing routine is named by reflection rather than a literal and passed with the
            ' exception to GeneralError. Lists filled before the failure keep their new items.
            ' Later lists keep what they held before, or stay empty if the failure came between
            ' their Clear and their loop.
            Dim sMod As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sMod, ex)
        End Try

    End Sub

End Module
