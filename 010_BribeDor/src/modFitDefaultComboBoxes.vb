''' <summary>
''' Fills the numeric drop-down lists on the garment-defaults screen and shows each stored default
''' in its box. One procedure runs top to bottom. It first replaces zero option codes in udtDefault
''' with fixed values and checks the radio buttons picked by the dart counts. Then, for each
''' setting, it clears the list, adds evenly spaced values and sets the box text. Every block
''' branches on udtGlobal.iUnits: 0 lists and shows values as stored, while 1 uses wider ranges and
''' coarser steps and multiplies stored values by udtGlobal.dUnits through RoundNum. Several ranges
''' are built from udtMeas, udtSetting and the gd/gi globals, so these need their values before the
''' call.
''' </summary>
Module modFitDefaultComboBoxes
    ''' <summary>
    ''' Any exception inside the Try stops filling at that point. Boxes earlier in the sequence keep
    ''' their new lists, and later ones keep whatever they held before.
    ''' </summary>
    Friend Sub LoadFitGarmentDefaultComboBoxes()
        Dim dInc As Double
        Dim sMethodName As String

        Try
            ' A zero in these option fields counts as unset and is overwritten in udtDefault
            ' itself, so the substitute stays in the shared record after this call, not just on
            ' screen.
            If udtDefault.PantLengthOption = 0 Then udtDefault.PantLengthOption = 5
            If udtDefault.PantCrotchCut = 0 Then udtDefault.PantCrotchCut = 1
            If udtDefault.SleeveLengthOption = 0 Then udtDefault.SleeveLengthOption = 4
            If udtDefault.ShirtLengthOption = 0 Then udtDefault.ShirtLengthOption = 3
            If udtDefault.WaistFit = 0 Then udtDefault.WaistFit = 1

            ' Each dart count is used directly as an index into its array of buttons, so a count
            ' of 2 checks element 2. The Nothing test skips a slot that holds no button, but a
            ' count outside the array bounds throws, and the Catch then ends the whole load.
            If Not DFTorsoDartBtns(udtDefault.NumFTorsoDarts) Is Nothing Then
                DFTorsoDartBtns(udtDefault.NumFTorsoDarts).Checked = True
            End If

            If Not DBTorsoDartBtns(udtDefault.NumBTorsoDarts) Is Nothing Then
                DBTorsoDartBtns(udtDefault.NumBTorsoDarts).Checked = True
            End If

            If Not DFWaistDartBtns(udtDefault.NumFWaistDarts) Is Nothing Then
                DFWaistDartBtns(udtDefault.NumFWaistDarts).Checked = True
            End If

            If Not DBWaistDartBtns(udtDefault.NumBWaistDarts) Is Nothing Then
                DBWaistDartBtns(udtDefault.NumBWaistDarts).Checked = True
            End If

            If Not DBDartBtns(udtDefault.BDarts) Is Nothing Then
                DBDartBtns(udtDefault.BDarts).Checked = True
            End If

            'Chest and Hip ease combo box
            cmbChestEase.Properties.Items.Clear()
            ' Chest and hip share one range, while waist gets its own list with half the step and
            ' half the span.
            cmbWaistEase.Properties.Items.Clear()
            cmbHipEase.Properties.Items.Clear()
            ' Only iUnits 0 and 1 are handled. With any other value every box in this procedure is
            ' left cleared and its text unchanged.
            Select Case udtGlobal.iUnits
                Case 0
                    dInc = 0
                    ' Do...Loop Until adds before it tests, so the start value is always added and
                    ' the end value is included when the running sum lands on it exactly. Steps of
                    ' 0.5, 0.25 and 0.125 are exact in binary, so 0 to 10 by 0.5 gives 21 items,
                    ' and 0 to 5 by 0.25 also gives 21.
                    Do
                        cmbChestEase.Properties.Items.Add(dInc)
                        cmbHipEase.Properties.Items.Add(dInc)
                        dInc += 0.5
                    Loop Until dInc > 10

                    dInc = 0
                    Do
                        cmbWaistEase.Properties.Items.Add(dInc)
                        dInc += 0.25
                    Loop Until dInc > 5

                    ' In base units the stored value is shown unchanged and not snapped to the
                    ' list step, so a stored 2.3 shows as 2.3 although the list holds only 2 and
                    ' 2.5.
                    cmbChestEase.Text = udtDefault.ChestEase.ToString
                    cmbWaistEase.Text = udtDefault.WaistEase.ToString
                    cmbHipEase.Text = udtDefault.HipEase.ToString
                Case 1
                    dInc = 0
                    Do
                        cmbChestEase.Properties.Items.Add(dInc)
                        cmbHipEase.Properties.Items.Add(dInc)
                        ' Stepping by 1.5 never lands on 25: the last item is 24, the next sum of
                        ' 25.5 ends the loop, and the list has 17 items. The waist list below runs
                        ' 0 to 12.5 by 0.5, which is 26 items.
                        dInc += 1.5
                    Loop Until dInc > 25
                    dInc = 0
                    Do
                        cmbWaistEase.Properties.Items.Add(dInc)
                        dInc += 0.5
                    Loop Until dInc > 12.5

                    ' The stored value is multiplied by dUnits and passed through RoundNum only
                    ' for display; udtDefault itself is not changed.
                    cmbChestEase.Text = RoundNum(udtDefault.ChestEase * udtGlobal.dUnits).ToString
                    cmbWaistEase.Text = RoundNum(udtDefault.WaistEase * udtGlobal.dUnits).ToString
                    cmbHipEase.Text = RoundNum(udtDefault.HipEase * udtGlobal.dUnits).ToString
            End Select

            'Neck Depth combo boxes
            cmbFNeckDepth.Properties.Items.Clear()
            cmbBNeckDepth.Properties.Items.Clear()

            Select Case udtGlobal.iUnits
                Case 0
                    ' Neck depths start below zero so that negative adjustments can be chosen:
                    ' -0.5 to 1.5 by 0.125 gives 17 items.
                    dInc = -0.5
                    Do
                        cmbFNeckDepth.Properties.Items.Add(dInc)
                        cmbBNeckDepth.Properties.Items.Add(dInc)
                        dInc += 0.125
                    Loop Until dInc > 1.5

                    cmbFNeckDepth.Text = udtDefault.FNeckDepth.ToString
                    cmbBNeckDepth.Text = udtDefault.BNeckDepth.ToString
                Case 1
                    ' The converted list runs -1.5 to 4 by 0.25, which is 23 items.
                    dInc = -1.5
                    Do
                        cmbFNeckDepth.Properties.Items.Add(dInc)
                        cmbBNeckDepth.Properties.Items.Add(dInc)
                        dInc += 0.25
                    Loop Until dInc > 4

                    cmbFNeckDepth.Text = RoundNum(udtDefault.FNeckDepth * udtGlobal.dUnits).ToString
                    cmbBNeckDepth.Text = RoundNum(udtDefault.BNeckDepth * udtGlobal.dUnits).ToString
            End Select

            'Neck width combo box
            cmbNeckWidth.Properties.Items.Clear()
            Select Case udtGlobal.iUnits
                Case 0
                    ' -0.75 to 2 by 0.125 gives 23 items, and the converted -2 to 5 by 0.25 gives
                    ' 29.
                    dInc = -0.75
                    Do
                        cmbNeckWidth.Properties.Items.Add(dInc)
                        dInc += 0.125
                    Loop Until dInc > 2

                    cmbNeckWidth.Text = udtDefault.NeckWidth.ToString
                Case 1
                    dInc = -2
                    Do
                        cmbNeckWidth.Properties.Items.Add(dInc)
                        dInc += 0.25
                    Loop Until dInc > 5

                    cmbNeckWidth.Text = RoundNum(udtDefault.NeckWidth * udtGlobal.dUnits).ToString
            End Select

            'Neck split combo box
            cmbNeckSplit.Properties.Items.Clear()
            Select Case udtGlobal.iUnits
                Case 0
                    ' Neck split, and neck point below, use the same symmetric range: -1 to 1 by
                    ' 0.125 (17 items), or -2.5 to 2.5 by 0.25 (21 items) in converted units.
                    dInc = -1
                    Do
                        cmbNeckSplit.Properties.Items.Add(dInc)
                        dInc += 0.125
                    Loop Until dInc > 1

                    cmbNeckSplit.Text = udtDefault.NeckSplit.ToString
                Case 1
                    dInc = -2.5
                    Do
                        cmbNeckSplit.Properties.Items.Add(dInc)
                        dInc += 0.25
                    Loop Until dInc > 2.5

                    cmbNeckSplit.Text = RoundNum(udtDefault.NeckSplit * udtGlobal.dUnits).ToString
            End Select

            ' Same ranges and steps as the neck split list above, filled from
            ' udtDefault.NeckPoint.
            cmbNeckPoint.Properties.Items.Clear()
            Select Case udtGlobal.iUnits
                Case 0
                    dInc = -1
                    Do
                        cmbNeckPoint.Properties.Items.Add(dInc)
                        dInc += 0.125
                    Loop Until dInc > 1

                    cmbNeckPoint.Text = udtDefault.NeckPoint.ToString

                Case 1
                    dInc = -2.5
                    Do
                        cmbNeckPoint.Properties.Items.Add(dInc)
                        dInc += 0.25
                    Loop Until dInc > 2.5

                    cmbNeckPoint.Text = RoundNum(udtDefault.NeckPoint * udtGlobal.dUnits).ToString
            End Select

            'Load Arm Up/Down
            seFArmUpDown.Text = udtDefault.FChestLevel.ToString
            seBArmUpDown.Text = udtDefault.BChestLevel.ToString
            seFArmLeftRight.Text = udtDefault.FChestWidth.ToString
            seBArmLeftRight.Text = udtDefault.BChestWidth.ToString
            seFPantUpDown.Text = udtDefault.FCrotchHeight.ToString
            seFPantLeftRight.Text = udtDefault.FCrotchWidth.ToString
            seBPantUpDown.Text = udtDefault.BCrotchHeight.ToString
            seBPantLeftRight.Text = udtDefault.BCrotchWidth.ToString

            'Load Pant hem movement combo box
            cmbPantHemMove.Properties.Items.Clear()
            Select Case udtGlobal.iUnits
                Case 0
                    ' -2 to 2 by 0.25 gives 17 items, and the converted -5 to 5 by 0.5 gives 21.
                    dInc = -2
                    Do
                        cmbPantHemMove.Properties.Items.Add(dInc)
                        dInc += 0.25
                    Loop Until dInc > 2

                    ' This is the only box here whose text is read from udtSetting rather than
                    ' udtDefault.
                    cmbPantHemMove.Text = udtSetting.PantHemMove.ToString
                Case 1
                    dInc = -5
                    Do
                        cmbPantHemMove.Properties.Items.Add(dInc)
                        dInc += 0.5
                    Loop Until dInc > 5

                    cmbPantHemMove.Text = RoundNum(udtSetting.PantHemMove * udtGlobal.dUnits).ToString
            End Select

            'Load Tummy adjustment combo box
            cmbTummyAdj.Properties.Items.Clear()
            Select Case udtGlobal.iUnits
                Case 0
                    ' Base units give 0 to 15 by 0.5, which is 31 items.
                    dInc = 0
                    Do
                        cmbTummyAdj.Properties.Items.Add(dInc)
                        dInc += 0.5
                    Loop Until dInc > 15

                    cmbTummyAdj.Text = udtDefault.TummyAdj.ToString
                Case 1
                    dInc = 0
                    Do
                        cmbTummyAdj.Properties.Items.Add(dInc)
                        ' With a 1.5 step the sum never hits 40: the last item is 39, 40.5 ends
                        ' the loop, and the list has 27 items.
                        dInc += 1.5
                    Loop Until dInc > 40

                    cmbTummyAdj.Text = RoundNum(udtDefault.TummyAdj * udtGlobal.dUnits).ToString
            End Select

            'Load armhole inc/dec combo box
            cmbArmhole.Properties.Items.Clear()
            Select Case udtGlobal.iUnits
                Case 0
                    ' The armhole box shows udtDefault.ArmDrop. -2 to 4 by 0.25 gives 25 items,
                    ' and the converted -5 to 10 by 0.5 gives 31.
                    dInc = -2
                    Do
                        cmbArmhole.Properties.Items.Add(dInc)
                        dInc += 0.25
                    Loop Until dInc > 4

                    cmbArmhole.Text = udtDefault.ArmDrop.ToString
                Case 1
                    cmbArmhole.Properties.Items.Clear()
                    dInc = -5
                    Do
                        cmbArmhole.Properties.Items.Add(dInc)
                        dInc += 0.5
                    Loop Until dInc > 10
                    cmbArmhole.Text = RoundNum(udtDefault.ArmDrop * udtGlobal.dUnits).ToString
            End Select

            'Load torso dart width combo box
            cmbDartWidth.Properties.Items.Clear()
            Select Case udtGlobal.iUnits
                Case 0
                    ' Dart width starts one step above zero, so zero is never offered: 0.25 to 3
                    ' gives 12 items, or 0.5 to 7.5 gives 15 in converted units.
                    dInc = 0.25
                    Do
                        cmbDartWidth.Properties.Items.Add(dInc)
                        dInc += 0.25
                    Loop Until dInc > 3
                    cmbDartWidth.Text = udtDefault.DartWidth.ToString
                Case 1
                    dInc = 0.5
                    Do
                        cmbDartWidth.Properties.Items.Add(dInc)
                        dInc += 0.5
                    Loop Until dInc > 7.5
                    cmbDartWidth.Text = RoundNum(udtDefault.DartWidth * udtGlobal.dUnits).ToString
            End Select

            'Load torso dart position combo box
            cmbFTorsoDartPosition.Properties.Items.Clear()
            cmbBTorsoDartPosition.Properties.Items.Clear()
            Select Case udtGlobal.iUnits
                Case 0
                    ' Front and back torso darts share one range: 1 to 8 by 0.25 (29 items), or
                    ' 2.5 to 20 by 0.5 (36 items).
                    dInc = 1
                    Do
                        cmbFTorsoDartPosition.Properties.Items.Add(dInc)
                        cmbBTorsoDartPosition.Properties.Items.Add(dInc)
                        dInc += 0.25
                    Loop Until dInc > 8

                    cmbFTorsoDartPosition.Text = udtDefault.FTorsoDartPosition.ToString
                    cmbBTorsoDartPosition.Text = udtDefault.BTorsoDartPosition.ToString
                Case 1
                    dInc = 2.5
                    Do
                        cmbFTorsoDartPosition.Properties.Items.Add(dInc)
                        cmbBTorsoDartPosition.Properties.Items.Add(dInc)
                        dInc += 0.5
                    Loop Until dInc > 20

                    cmbFTorsoDartPosition.Text = RoundNum(udtDefault.FTorsoDartPosition * udtGlobal.dUnits).ToString
                    cmbBTorsoDartPosition.Text = RoundNum(udtDefault.BTorsoDartPosition * udtGlobal.dUnits).ToString
            End Select

            'Load back shoulder dart length
            cmbBShoulderDartLen.Properties.Items.Clear()
            Select Case udtGlobal.iUnits
                Case 0
                    ' 2 to 5 by 0.25 gives 13 items, and the converted 5 to 12.5 by 0.5 gives 16.
                    dInc = 2
                    Do
                        cmbBShoulderDartLen.Properties.Items.Add(dInc)
                        dInc += 0.25
                    Loop Until dInc > 5

                    cmbBShoulderDartLen.Text = udtDefault.BShoulderDartLength.ToString
                Case 1
                    dInc = 5
                    Do
                        cmbBShoulderDartLen.Properties.Items.Add(dInc)
                        dInc += 0.5
                    Loop Until dInc > 12.5

                    cmbBShoulderDartLen.Text = RoundNum(udtDefault.BShoulderDartLength * udtGlobal.dUnits).ToString
            End Select

            'Load dart position combo box
            cmbFDartPosition.Properties.Items.Clear()
            cmbBDartPosition.Properties.Items.Clear()
            Select Case udtGlobal.iUnits
                Case 0
                    ' These use the same ranges and steps as the torso dart positions above, 29 or
                    ' 36 items.
                    dInc = 1
                    Do
                        cmbFDartPosition.Properties.Items.Add(dInc)
                        cmbBDartPosition.Properties.Items.Add(dInc)
                        dInc += 0.25
                    Loop Until dInc > 8

                    cmbFDartPosition.Text = udtDefault.FDartPosition.ToString
                    cmbBDartPosition.Text = udtDefault.BDartPosition.ToString
                Case 1
                    dInc = 2.5
                    Do
                        cmbFDartPosition.Properties.Items.Add(dInc)
                        cmbBDartPosition.Properties.Items.Add(dInc)
                        dInc += 0.5
                    Loop Until dInc > 20

                    cmbFDartPosition.Text = RoundNum(udtDefault.FDartPosition * udtGlobal.dUnits).ToString
                    cmbBDartPosition.Text = RoundNum(udtDefault.BDartPosition * udtGlobal.dUnits).ToString
            End Select

            'Load dart length combo box
            cmbFLDartLength.Properties.Items.Clear()
            cmbBLDartLength.Properties.Items.Clear()
            cmbFUDartLength.Properties.Items.Clear()
            cmbBUDartLength.Properties.Items.Clear()
            Select Case udtGlobal.iUnits
                Case 0
                    ' A For loop with a Double counter reads its upper bound once on entry and
                    ' includes it when reached. The lower dart lengths therefore end at
                    ' udtSetting.HipDepth: a hip depth of 8.5 gives 2 to 8.5 by 0.25 (27 items),
                    ' and a hip depth below 2 leaves both lists empty.
                    For dInc = 2 To udtSetting.HipDepth Step 0.25
                        cmbFLDartLength.Properties.Items.Add(dInc)
                        cmbBLDartLength.Properties.Items.Add(dInc)
                    Next

                    cmbFLDartLength.Text = udtDefault.LFDartLength.ToString
                    cmbBLDartLength.Text = udtDefault.LBDartLength.ToString

                    ' The upper dart lengths use a fixed range of 0 to 2 (9 items), independent of
                    ' hip depth.
                    dInc = 0
                    Do
                        cmbFUDartLength.Properties.Items.Add(dInc)
                        cmbBUDartLength.Properties.Items.Add(dInc)
                        dInc += 0.25
                    Loop Until dInc > 2

                    cmbFUDartLength.Text = udtDefault.UFDartLength.ToString
                    cmbBUDartLength.Text = udtDefault.UBDartLength.ToString
                Case 1
                    ' The converted bound is RoundNum of the converted hip depth. The last item is
                    ' the largest value of the form 5 plus a multiple of 0.5 that does not exceed
                    ' it.
                    For dInc = 5 To RoundNum(udtSetting.HipDepth * udtGlobal.dUnits) Step 0.5
                        cmbFLDartLength.Properties.Items.Add(dInc)
                        cmbBLDartLength.Properties.Items.Add(dInc)
                    Next

                    cmbFLDartLength.Text = RoundNum(udtDefault.LFDartLength * udtGlobal.dUnits).ToString
                    cmbBLDartLength.Text = RoundNum(udtDefault.LBDartLength * udtGlobal.dUnits).ToString

                    dInc = 0
                    Do
                        cmbFUDartLength.Properties.Items.Add(dInc)
                        cmbBUDartLength.Properties.Items.Add(dInc)
                        dInc += 0.5
                    Loop Until dInc > 5

                    cmbFUDartLength.Text = RoundNum(udtDefault.UFDartLength * udtGlobal.dUnits).ToString
                    cmbBUDartLength.Text = RoundNum(udtDefault.UBDartLength * udtGlobal.dUnits).ToString
            End Select

            'Load hip depth combo box
            cmbHipDepth.Properties.Items.Clear()
            Select Case udtGlobal.iUnits
                Case 0
                    ' CInt rounds crotch depth to the nearest whole number, with halves going to
                    ' the even one, before it becomes the bound. A crotch depth of 10.4 gives 2 to
                    ' 10 by 0.25, which is 33 items.
                    For dInc = 2 To CInt(gdCrotchDepth) Step 0.25
                        cmbHipDepth.Properties.Items.Add(dInc)
                    Next

                    ' Unlike the other base-unit boxes, this default is passed through RoundNum
                    ' before it is displayed.
                    cmbHipDepth.Text = RoundNum(udtDefault.HipDepth).ToString
                Case 1
                    For dInc = 5 To CInt(gdCrotchDepth * udtGlobal.dUnits) Step 0.5
                        cmbHipDepth.Properties.Items.Add(dInc)
                    Next

                    cmbHipDepth.Text = RoundNum(udtDefault.HipDepth * udtGlobal.dUnits).ToString
            End Select

            cmbShoulderHeight.Properties.Items.Clear()
            Select Case udtGlobal.iUnits
                Case 0
                    ' -1 to 1 by 0.125 gives 17 items, and the converted -2.5 to 2.5 by 0.25 gives
                    ' 21.
                    dInc = -1
                    Do
                        cmbShoulderHeight.Properties.Items.Add(dInc)
                        dInc += 0.125
                    Loop Until dInc > 1

                    cmbShoulderHeight.Text = udtDefault.ShoulderHeight.ToString
                Case 1
                    dInc = -2.5
                    Do
                        cmbShoulderHeight.Properties.Items.Add(dInc)
                        dInc += 0.25
                    Loop Until dInc > 2.5

                    cmbShoulderHeight.Text = RoundNum(udtDefault.ShoulderHeight * udtGlobal.dUnits).ToString
            End Select

            'Load shoulder length combo box
            cmbShoulderLength.Properties.Items.Clear()
            Select Case udtGlobal.iUnits
                Case 0
                    ' Shoulder length, shoulder point below and side-seam move share one range: -2
                    ' to 2 by 0.125 (33 items), or -5 to 5 by 0.25 (41 items).
                    dInc = -2
                    Do
                        cmbShoulderLength.Properties.Items.Add(dInc)
                        dInc += 0.125
                    Loop Until dInc > 2

                    cmbShoulderLength.Text = udtDefault.ShoulderLength.ToString
                Case 1
                    dInc = -5
                    Do
                        cmbShoulderLength.Properties.Items.Add(dInc)
                        dInc += 0.25
                    Loop Until dInc > 5

                    cmbShoulderLength.Text = RoundNum(udtDefault.ShoulderLength * udtGlobal.dUnits).ToString
            End Select

            'Load shoulder point position combo box
            cmbShoulderPoint.Properties.Items.Clear()
            Select Case udtGlobal.iUnits
                Case 0
                    dInc = -2
                    Do
                        cmbShoulderPoint.Properties.Items.Add(dInc)
                        dInc += 0.125
                    Loop Until dInc > 2

                    cmbShoulderPoint.Text = udtDefault.ShoulderPoint.ToString
                Case 1
                    dInc = -5
                    Do
                        cmbShoulderPoint.Properties.Items.Add(dInc)
                        dInc += 0.25
                    Loop Until dInc > 5

                    cmbShoulderPoint.Text = RoundNum(udtDefault.ShoulderPoint * udtGlobal.dUnits).ToString
            End Select

            cmbLowWaist.Properties.Items.Clear()
            Select Case udtGlobal.iUnits
                Case 0
                    ' The list is centred on the measured waist. Assigning to Integer rounds any
                    ' fraction, so a waist of 30.3 gives bounds 20 and 40 and a list of 81 items
                    ' at 0.25 steps.
                    Dim iStart As Integer = udtMeas.WaistCir - 10
                    Dim iEnd As Integer = udtMeas.WaistCir + 10
                    For dInc = iStart To iEnd Step 0.25
                        cmbLowWaist.Properties.Items.Add(dInc)
                    Next

                    cmbLowWaist.Text = udtDefault.LowWaist.ToString
                Case 1
                    ' The converted bounds are multiplied first and then rounded to Integer, so
                    ' this list also starts and ends on whole numbers.
                    Dim iStart As Integer = (udtMeas.WaistCir - 10) * udtGlobal.dUnits
                    Dim iEnd As Integer = (udtMeas.WaistCir + 10) * udtGlobal.dUnits
                    For dInc = iStart To iEnd Step 0.5
                        cmbLowWaist.Properties.Items.Add(dInc)
                    Next

                    cmbLowWaist.Text = RoundNum(udtDefault.LowWaist * udtGlobal.dUnits).ToString
            End Select

            'Load hip shape combo box
            cmbHipShape.Properties.Items.Clear()
            Select Case udtGlobal.iUnits
                Case 0
                    ' 0 to 10 by 0.25 gives 41 items, and the converted 0 to 25 by 0.5 gives 51.
                    dInc = 0
                    Do
                        cmbHipShape.Properties.Items.Add(dInc)
                        dInc += 0.25
                    Loop Until dInc > 10

                    cmbHipShape.Text = udtDefault.HipShape.ToString
                Case 1
                    dInc = 0
                    Do
                        cmbHipShape.Properties.Items.Add(dInc)
                        dInc += 0.5
                    Loop Until dInc > 25

                    cmbHipShape.Text = RoundNum(udtDefault.HipShape * udtGlobal.dUnits).ToString
            End Select

            'Load SS move combo box
            cmbSsMove.Properties.Items.Clear()
            Select Case udtGlobal.iUnits
                Case 0
                    ' Same range as shoulder length: 33 items, or 41 converted.
                    dInc = -2
                    Do
                        cmbSsMove.Properties.Items.Add(dInc)
                        dInc += 0.125
                    Loop Until dInc > 2

                    cmbSsMove.Text = udtDefault.SSMove.ToString
                Case 1
                    dInc = -5
                    Do
                        cmbSsMove.Properties.Items.Add(dInc)
                        dInc += 0.25
                    Loop Until dInc > 5

                    cmbSsMove.Text = RoundNum(udtDefault.SSMove * udtGlobal.dUnits).ToString
            End Select

            cmbCfDrop.Properties.Items.Clear()
            Select Case udtGlobal.iUnits
                Case 0
                    ' Drops run from a fixed negative start up to crotch depth divided by 1.5. A
                    ' crotch depth of 9 gives dMax 6 and a list of -3 to 6 by 0.25, which is 37
                    ' items.
                    Dim dMax As Double = gdCrotchDepth / 1.5
                    For dInc = -3 To dMax Step 0.25
                        cmbCfDrop.Properties.Items.Add(dInc)
                    Next

                    cmbCfDrop.Text = udtDefault.CfDrop.ToString
                Case 1
                    ' The converted maximum goes through RoundNum, and the list starts at a fixed
                    ' -7 with 0.5 steps.
                    Dim dMax As Double = RoundNum((gdCrotchDepth / 1.5) * udtGlobal.dUnits)
                    For dInc = -7 To dMax Step 0.5
                        cmbCfDrop.Properties.Items.Add(dInc)
                    Next

                    cmbCfDrop.Text = RoundNum(udtDefault.CfDrop * udtGlobal.dUnits).ToString
            End Select

            ' Same bounds and steps as the Cf drop list, recomputed locally.
            cmbCbDrop.Properties.Items.Clear()
            Select Case udtGlobal.iUnits
                Case 0
                    Dim dMax As Double = gdCrotchDepth / 1.5
                    For dInc = -3 To dMax Step 0.25
                        cmbCbDrop.Properties.Items.Add(dInc)
                    Next

                    cmbCbDrop.Text = udtDefault.CbDrop.ToString
                Case 1
                    Dim dMax As Double = RoundNum((gdCrotchDepth / 1.5) * udtGlobal.dUnits)
                    For dInc = -7 To dMax Step 0.5
                        cmbCbDrop.Properties.Items.Add(dInc)
                    Next

                    cmbCbDrop.Text = RoundNum(udtDefault.CbDrop * udtGlobal.dUnits).ToString
            End Select

            ' Same bounds and steps again, recomputed for the Ss drop.
            cmbSsDrop.Properties.Items.Clear()
            Select Case udtGlobal.iUnits
                Case 0
                    Dim dMax As Double = gdCrotchDepth / 1.5
                    For dInc = -3 To dMax Step 0.25
                        cmbSsDrop.Properties.Items.Add(dInc)
                    Next

                    cmbSsDrop.Text = udtDefault.SsDrop.ToString
                Case 1
                    Dim dMax As Double = RoundNum((gdCrotchDepth / 1.5) * udtGlobal.dUnits)
                    For dInc = -7 To dMax Step 0.5
                        cmbSsDrop.Properties.Items.Add(dInc)
                    Next

                    cmbSsDrop.Text = RoundNum(udtDefault.SsDrop * udtGlobal.dUnits).ToString
            End Select

            'Load crotch ext combo box
            cmbFCrotchExt.Properties.Items.Clear()
            cmbBCrotchExt.Properties.Items.Clear()
            Select Case udtGlobal.iUnits
                Case 0
                    ' Front and back crotch extensions share -1 to 3 by 0.25 (17 items), or -2.5
                    ' to 7.5 by 0.5 (21 items).
                    dInc = -1
                    Do
                        cmbFCrotchExt.Properties.Items.Add(dInc)
                        cmbBCrotchExt.Properties.Items.Add(dInc)
                        dInc += 0.25
                    Loop Until dInc > 3
                    cmbFCrotchExt.Text = udtDefault.FCrotchExt.ToString
                    cmbBCrotchExt.Text = udtDefault.BCrotchExt.ToString
                Case 1
                    dInc = -2.5
                    Do
                        cmbFCrotchExt.Properties.Items.Add(dInc)
                        cmbBCrotchExt.Properties.Items.Add(dInc)
                        dInc += 0.5
                    Loop Until dInc > 7.5
                    cmbFCrotchExt.Text = RoundNum(udtDefault.FCrotchExt * udtGlobal.dUnits).ToString
                    cmbBCrotchExt.Text = RoundNum(udtDefault.BCrotchExt * udtGlobal.dUnits).ToString
            End Select

            ' The Boolean is assigned straight to the check box, with no iUnits branch.
            frmDefaults.chkWildCut.Checked = udtDefault.WildCut

            'Load side arm point value
            cmbSideArmPoint.Properties.Items.Clear()
            Select Case udtGlobal.iUnits
                Case 0
                    ' -2 to 2 by 0.25 gives 17 items, and the converted -5 to 5 by 0.5 gives 21.
                    dInc = -2
                    Do
                        cmbSideArmPoint.Properties.Items.Add(dInc)
                        dInc += 0.25
                    Loop Until dInc > 2

                    cmbSideArmPoint.Text = udtDefault.SideArmPoint.ToString
                Case 1
                    dInc = -5
                    Do
                        cmbSideArmPoint.Properties.Items.Add(dInc)
                        dInc += 0.5
                    Loop Until dInc > 5

                    cmbSideArmPoint.Text = RoundNum(udtDefault.SideArmPoint * udtGlobal.dUnits).ToString
            End Select

            'Load crotch ease combo box
            cmbCrotchEase.Properties.Items.Clear()
            Select Case udtGlobal.iUnits
                Case 0
                    ' 0 to 2 by 0.25 gives 9 items, and the converted 0 to 5 by 0.5 gives 11.
                    dInc = 0
                    Do
                        cmbCrotchEase.Properties.Items.Add(dInc)
                        dInc += 0.25
                    Loop Until dInc > 2
                    cmbCrotchEase.Text = udtDefault.CrotchEase.ToString
                Case 1
                    dInc = 0
                    Do
                        cmbCrotchEase.Properties.Items.Add(dInc)
                        dInc += 0.5
                    Loop Until dInc > 5
                    cmbCrotchEase.Text = RoundNum(udtDefault.CrotchEase * udtGlobal.dUnits).ToString
            End Select

            'Load Shell length combo box
            cmbShellLength.Properties.Items.Clear()
            Select Case udtGlobal.iUnits
                Case 0
                    ' A For without Step counts by 1, so only whole numbers are offered, from
                    ' udtMeas.Cb plus a third of hip depth up to Cb plus side seam plus 4. With Cb
                    ' 16, hip depth 9 and side seam 40, the list runs 19 to 60, which is 42 items.
                    Dim iStart As Integer = (CInt(udtMeas.Cb) + (udtSetting.HipDepth / 3))
                    Dim iEnd As Integer = CInt(udtMeas.Cb) + gdSideseam + 4
                    For dInc = iStart To iEnd
                        cmbShellLength.Properties.Items.Add(dInc)
                    Next

                    ' The stored finished length is relative to udtMeas.Cb, so the box shows their
                    ' sum through CInt; Cb 16 plus 20 shows 36.
                    cmbShellLength.Text = CInt(udtMeas.Cb + udtDefault.ShellFinLength).ToString
                Case 1
                    Dim iStart As Integer = (udtMeas.Cb + (udtSetting.HipDepth / 3)) * udtGlobal.dUnits
                    Dim iEnd As Integer = (udtMeas.Cb + gdSideseam + 4) * udtGlobal.dUnits
                    ' In converted units the list steps by 3, and the text adds Cb before
                    ' multiplying by dUnits.
                    For dInc = iStart To iEnd Step 3
                        cmbShellLength.Properties.Items.Add(dInc)
                    Next

                    cmbShellLength.Text = CInt((udtMeas.Cb + udtDefault.ShellFinLength) * udtGlobal.dUnits).ToString
            End Select

            'Load Shell Knee Depth combo box
            cmbShellKneeDepth.Properties.Items.Clear()
            Select Case udtGlobal.iUnits
                Case 0
                    ' Knee depth spans a third to two thirds of side seam, rounded to Integer, in
                    ' 0.5 steps. A side seam of 39 gives 13 to 26, which is 27 items.
                    Dim iStart As Integer = gdSideseam / 3
                    Dim iEnd As Integer = gdSideseam / 1.5
                    For dInc = iStart To iEnd Step 0.5
                        cmbShellKneeDepth.Properties.Items.Add(dInc)
                    Next

                    cmbShellKneeDepth.Text = udtDefault.ShellKneeDepth.ToString
                Case 1
                    Dim iStart As Integer = (gdSideseam / 3) * udtGlobal.dUnits
                    Dim iEnd As Integer = (gdSideseam / 1.5) * udtGlobal.dUnits
                    ' Converted bounds are scaled before rounding to Integer, and the list steps
                    ' by 1.5.
                    For dInc = iStart To iEnd Step 1.5
                        cmbShellKneeDepth.Properties.Items.Add(dInc)
                    Next

                    cmbShellKneeDepth.Text = RoundNum(udtDefault.ShellKneeDepth * udtGlobal.dUnits).ToString
            End Select

            'Load Shell Knee Width combo box
            cmbShellKneeWidth.Properties.Items.Clear()
            Select Case udtGlobal.iUnits
                Case 0
                    ' 0 to 5 by 0.25 gives 21 items, and the converted 0 to 12.5 by 0.5 gives 26.
                    dInc = 0
                    Do
                        cmbShellKneeWidth.Properties.Items.Add(dInc)
                        dInc += 0.25
                    Loop Until dInc > 5

                    cmbShellKneeWidth.Text = udtDefault.ShellKneeWidth.ToString
                Case 1
                    dInc = 0
                    Do
                        cmbShellKneeWidth.Properties.Items.Add(dInc)
                        dInc += 0.5
                    Loop Until dInc > 12.5

                    cmbShellKneeWidth.Text = RoundNum(udtDefault.ShellKneeWidth * udtGlobal.dUnits).ToString
            End Select

            'Load Pant Length combo box
            Dim dLength As Double = ((udtMeas.HipCir + udtSetting.HipEase) / 4) * 0.25
            ' The pant length list starts at a quarter of a quarter of hip plus
            ' udtSetting.HipEase. Hip 40 with ease 4 gives 2.75, which the Integer assignment
            ' rounds to 3, and the list ends at giInseam plus 4 in whole steps.
            cmbShellPantLength.Properties.Items.Clear()
            Select Case udtGlobal.iUnits
                Case 0
                    Dim iStart As Integer = dLength
                    Dim iEnd As Integer = giInseam + 4
                    For dInc = iStart To iEnd
                        cmbShellPantLength.Properties.Items.Add(dInc)
                    Next

                    cmbShellPantLength.Text = udtDefault.ShellPantLength.ToString
                Case 1
                    Dim iStart As Integer = dLength * udtGlobal.dUnits
                    Dim iEnd As Integer = (giInseam + 4) * udtGlobal.dUnits
                    ' The converted list steps by 3, and its text uses CInt instead of RoundNum.
                    For dInc = iStart To iEnd Step 3
                        cmbShellPantLength.Properties.Items.Add(dInc)
                    Next

                    cmbShellPantLength.Text = CInt(udtDefault.ShellPantLength * udtGlobal.dUnits).ToString
            End Select

            'Load Shell Pant Hem Circumference combo box
            cmbShellPantHemCir.Properties.Items.Clear()
            Select Case udtGlobal.iUnits
                Case 0
                    ' Hem circumference runs from a fixed 10 up to thigh plus 3 in whole steps: a
                    ' thigh of 22 gives 10 to 25, which is 16 items. A thigh below 7 leaves the
                    ' list empty.
                    Dim iEnd As Integer = gdThighCir + 3
                    For dInc = 10 To iEnd
                        cmbShellPantHemCir.Properties.Items.Add(dInc)
                    Next

                    cmbShellPantHemCir.Text = CInt(udtDefault.ShellPantHemCir).ToString
                Case 1
                    Dim iEnd As Integer = (gdThighCir + 3) * udtGlobal.dUnits
                    ' The converted list starts at a fixed 24 and steps by 3, independent of the
                    ' base-unit start.
                    For dInc = 24 To iEnd Step 3
                        cmbShellPantHemCir.Properties.Items.Add(dInc)
                    Next

                    cmbShellPantHemCir.Text = CInt(udtDefault.ShellPantHemCir * udtGlobal.dUnits).ToString
            End Select

            'Load ShellSleeve Length combo box
            cmbShellSleeveLength.Properties.Items.Clear()
            Select Case udtGlobal.iUnits
                Case 0
                    ' Sleeve length runs from 2 up to gdShWrist minus 3 by 0.5. A value of 23
                    ' gives 2 to 20, which is 37 items.
                    Dim dEnd As Double = gdShWrist - 3
                    For dInc = 2 To dEnd Step 0.5
                        cmbShellSleeveLength.Properties.Items.Add(dInc)
                    Next

                    cmbShellSleeveLength.Text = udtDefault.ShellSleeveLength.ToString
                Case 1
                    Dim dEnd As Double = RoundNum((gdShWrist - 3) * udtGlobal.dUnits)
                    For dInc = 5 To dEnd Step 1.5
                        cmbShellSleeveLength.Properties.Items.Add(dInc)
                    Next

                    cmbShellSleeveLength.Text = RoundNum(udtDefault.ShellSleeveLength * udtGlobal.dUnits).ToString
            End Select

            'Load ShellSleeve Hem Circumference combo box
            cmbShellSleeveHemCir.Properties.Items.Clear()
            Select Case udtGlobal.iUnits
                Case 0
                    ' The upper bound is bicep plus 5 through RoundNum, and the list starts at a
                    ' fixed 4 with 0.5 steps.
                    Dim dEnd As Double = RoundNum(udtMeas.Bicep + 5)
                    For dInc = 4 To dEnd Step 0.5
                        cmbShellSleeveHemCir.Properties.Items.Add(dInc)
                    Next

                    cmbShellSleeveHemCir.Text = udtDefault.ShellSleeveHemCir.ToString
                Case 1
                    ' The start is 4 converted through RoundNum, so both ends follow the same
                    ' conversion; the step is 1.5.
                    Dim dStart As Double = RoundNum(4 * udtGlobal.dUnits)
                    Dim dEnd As Double = RoundNum((udtMeas.Bicep + 5) * udtGlobal.dUnits)
                    For dInc = dStart To dEnd Step 1.5
                        cmbShellSleeveHemCir.Properties.Items.Add(dInc)
                    Next

                    cmbShellSleeveHemCir.Text = RoundNum(udtDefault.ShellSleeveHemCir * udtGlobal.dUnits).ToString
            End Select
        Catch ex As Exception
            ' Reflection supplies this procedure's name, so GeneralError receives the method name
            ' together with the exception; nothing is rethrown to the caller.
            sMethodName = System.Reflection.MethodBase.GetCurrentMethod.Name
            GeneralError(sMethodName, ex)
        End Try

    End Sub

End Module
