' Members of 005's modLoadControls that the code compiled into 004 calls and no module compiled into 004
' holds: copied from 005_BriroRia/src/modLoadControls.2.vb as they stand.
Partial Module modLoadControls


    ''' <summary>
    ''' Fills every blouse control from udtSetting, udtStyle, udtStyleText and udtMeas, and also
    ''' writes the derived front and back neck and shoulder points into udtSetting.
    ''' </summary>
    Friend Sub LoadBlouseControls()

        Try
            ' Stays True while the controls are being filled. It is cleared only on the success
            ' path after SetStyleOptions, so a throw anywhere below leaves it True.
            gbLoadStyle = True
            'main style settings
            cmbStretch.SelectedIndex = udtSetting.StretchType
            ' These eight values are shown as stored, with no dUnits conversion or rounding.
            seFNeckUpDown.Text = udtSetting.FNeckHeight.ToString
            seFNeckLeftRight.Text = udtSetting.FNeckWidth.ToString
            seBNeckUpDown.Text = udtSetting.BNeckHeight.ToString
            seBNeckLeftRight.Text = udtSetting.BNeckWidth.ToString
            seFArmUpDown.Text = udtSetting.FChestLevel.ToString
            seFArmLeftRight.Text = udtSetting.FChestWidth.ToString
            seBArmUpDown.Text = udtSetting.BChestLevel.ToString
            seBArmLeftRight.Text = udtSetting.BChestWidth.ToString
            'bodice controls
            cmbSeams.Text = GetSeamsByUnits()
            ' Lengths are kept in stored units and multiplied by dUnits for display, then passed
            ' through RoundNum.
            cmbHemWidth.Text = RoundNum(udtSetting.HemWidth * udtGlobal.dUnits).ToString
            cmbFacings.Text = RoundNum(udtSetting.FacingWidth * udtGlobal.dUnits).ToString
            ' The checkbox may not exist, so it is set only when present.
            If Not IsNothing(chkCfBoxPleat) Then chkCfBoxPleat.Checked = udtStyle.CFBoxPleat
            If Not IsNothing(chkCbBoxPleat) Then chkCbBoxPleat.Checked = udtStyle.CbBoxPleat
            cmbLapelWidth.Text = RoundNum(udtSetting.LapelWidth * udtGlobal.dUnits).ToString
            cmbLapelAngle.Text = RoundNum(udtSetting.LapelAngle * udtGlobal.dUnits).ToString
            cmbNotchPoint.Text = RoundNum(udtSetting.NotchPoint * udtGlobal.dUnits).ToString
            cmbButton.Text = RoundNum(udtSetting.ButtonWidth * udtGlobal.dUnits).ToString
            cmbFNeckDepth.Text = RoundNum(udtSetting.FNeckDepth * udtGlobal.dUnits).ToString
            cmbBNeckDepth.Text = RoundNum(udtSetting.BNeckDepth * udtGlobal.dUnits).ToString
            cmbNeckWidth.Text = RoundNum(udtSetting.NeckWidth * udtGlobal.dUnits).ToString
            cmbNeckPoint.Text = RoundNum(udtSetting.NeckPoint * udtGlobal.dUnits).ToString
            cmbArmhole.Text = RoundNum(udtSetting.ArmDropSetting * udtGlobal.dUnits).ToString
            ' Cb is rounded to a whole number before FinLength is added, and the total is rounded
            ' again by CInt. For example, Cb 15.6 and FinLength 2 give 16 + 2 = 18 before dUnits.
            cmbLength.Text = CInt((CInt(udtMeas.Cb) + udtSetting.FinLength) * udtGlobal.dUnits).ToString
            ' CInt rounds to a whole number and takes halves to the even neighbour, so this box
            ' never shows decimals, unlike the RoundNum fields.
            cmbFlare.Text = CInt(udtSetting.HemFlare * udtGlobal.dUnits).ToString
            cmbBeltWidth.Text = RoundNum(udtSetting.BeltWidth * udtGlobal.dUnits).ToString
            cmbFYokeDepth.Text = RoundNum(udtSetting.FYokeDepth * udtGlobal.dUnits).ToString
            cmbBYokeDepth.Text = RoundNum(udtSetting.BYokeDepth * udtGlobal.dUnits).ToString
            cmbCfExtension.Text = RoundNum(udtSetting.CfExtension * udtGlobal.dUnits).ToString
            cmbCbExtension.Text = RoundNum(udtSetting.CbExtension * udtGlobal.dUnits).ToString
            cmbShoulderLength.Text = RoundNum(udtSetting.ShoulderLength * udtGlobal.dUnits).ToString
            cmbShoulderPoint.Text = RoundNum(udtSetting.ShoulderPoint * udtGlobal.dUnits).ToString
            cmbShoulderHeight.Text = RoundNum(udtSetting.ShoulderHeight * udtGlobal.dUnits).ToString
            If Not IsNothing(chkFWaistPleats) Then chkFWaistPleats.Checked = udtStyle.FWaistPleats
            If Not IsNothing(chkBWaistPleats) Then chkBWaistPleats.Checked = udtStyle.BWaistPleats
            cmbChestEase.Text = RoundNum(udtSetting.ChestEase * udtGlobal.dUnits).ToString
            cmbWaistEase.Text = RoundNum(udtSetting.WaistEase * udtGlobal.dUnits).ToString
            cmbHipEase.Text = RoundNum(udtSetting.HipEase * udtGlobal.dUnits).ToString
            cmbSideArmPoint.Text = RoundNum(udtSetting.SideArmPoint * udtGlobal.dUnits).ToString
            cmbFTorsoDartPosition.Text = RoundNum(udtSetting.FTorsoDartPosition * udtGlobal.dUnits).ToString
            cmbBTorsoDartPosition.Text = RoundNum(udtSetting.BTorsoDartPosition * udtGlobal.dUnits).ToString
            cmbFLDartLength.Text = RoundNum(udtSetting.LFDartLength * udtGlobal.dUnits).ToString
            cmbBLDartLength.Text = RoundNum(udtSetting.LBDartLength * udtGlobal.dUnits).ToString
            cmbFUDartLength.Text = RoundNum(udtSetting.UFDartLength * udtGlobal.dUnits).ToString
            cmbBUDartLength.Text = RoundNum(udtSetting.UBDartLength * udtGlobal.dUnits).ToString
            'collar
            cmbCollarPoints.Text = RoundNum(udtSetting.CollarPoint * udtGlobal.dUnits).ToString
            cmbCollarSpread.Text = RoundNum(udtSetting.CollarSpread * udtGlobal.dUnits).ToString
            cmbCollar.Text = RoundNum(udtSetting.CollarWidth * udtGlobal.dUnits).ToString
            cmbCollarBandWidth.Text = RoundNum(udtSetting.CollarBandWidth * udtGlobal.dUnits).ToString
            cmbCollarBandHeight.Text = RoundNum(udtSetting.CollarBandHeight * udtGlobal.dUnits).ToString
            cmbNotchWidth.Text = RoundNum(udtSetting.NotchWidth * udtGlobal.dUnits).ToString
            cmbNotchDepth.Text = RoundNum(udtSetting.NotchDepth * udtGlobal.dUnits).ToString
            ' The notch angle is shown unconverted.
            cmbNotchAngle.Text = udtSetting.NotchAngle.ToString
            cmbPeakDepth.Text = RoundNum(udtSetting.PeakDepth * udtGlobal.dUnits).ToString
            cmbLPocketHeight.Text = RoundNum(udtSetting.LPocketHeight * udtGlobal.dUnits).ToString
            'sleeve
            cmbSleeveHemWidth.Text = RoundNum(udtSetting.SleeveHemWidth * udtGlobal.dUnits).ToString
            cmbSleeveElbowCir.Text = RoundNum(udtSetting.SleeveElbowCir * udtGlobal.dUnits).ToString
            cmbSleeveElbowDepth.Text = RoundNum(udtSetting.SleeveElbowDepth * udtGlobal.dUnits).ToString
            cmbSleeveLength.Text = RoundNum(udtSetting.SleeveLength * udtGlobal.dUnits).ToString
            cmbSleeveCuffWidth.Text = RoundNum(udtSetting.SleeveCuffWidth * udtGlobal.dUnits).ToString
            cmbSleeveCuffLength.Text = RoundNum(udtSetting.SleeveCuffLength * udtGlobal.dUnits).ToString
            cmbSleeveHemCir.Text = RoundNum(udtSetting.SleeveHemCir * udtGlobal.dUnits).ToString
            cmbSleeveCapHeight.Text = RoundNum(udtSetting.SleeveCapHeight * udtGlobal.dUnits).ToString
            cmbSleeveGathers.Text = RoundNum(udtSetting.SleeveGathers * udtGlobal.dUnits).ToString
            ' This uses whole-number rounding like the hem flare, not RoundNum.
            cmbSleeveFlare.Text = CInt(udtSetting.SleeveFlare * udtGlobal.dUnits).ToString
            cmbSleevePleatWidth.Text = RoundNum(udtSetting.SleevePleatWidth * udtGlobal.dUnits).ToString
            ' Cap ease comes from the global gdCapDiff, not from udtSetting.
            lblCapEase.Text = RoundNum(gdCapDiff * udtGlobal.dUnits).ToString
            'skirt control
            cmbGodetHeight.Text = RoundNum(udtSetting.GodetHeight * udtGlobal.dUnits).ToString
            cmbGodetWidth.Text = RoundNum(udtSetting.GodetWidth * udtGlobal.dUnits).ToString
            cmbRuffleWidth.Text = RoundNum(udtSetting.RuffleWidth * udtGlobal.dUnits).ToString
            cmbRuffleGathers.Text = RoundNum(udtSetting.RuffleGathers * udtGlobal.dUnits).ToString
            ' This uses whole-number rounding like the hem flare.
            cmbFHemDepth.Text = CInt(udtSetting.FrontHemDepth * udtGlobal.dUnits).ToString
            'buttons/checkboxes
            If Not IsNothing(chkCollarBand) Then chkCollarBand.Checked = udtStyle.CollarBand
            If Not IsNothing(chkFYoke) Then chkFYoke.Checked = udtStyle.FYoke
            If Not IsNothing(chkBYoke) Then chkBYoke.Checked = udtStyle.BYoke
            If Not IsNothing(chkWaistCasing) Then chkWaistCasing.Checked = udtStyle.Casing
            'style listboxes
            lstMainStyles.SelectedItem = udtStyleText.UStyle
            lstFNeckStyles.SelectedItem = udtStyleText.FNeckline
            ' The Nothing check only skips empty slots. An index outside the collection still
            ' throws, and the Catch then skips the rest of the load.
            If Not IsNothing(BNeckBtns(udtStyle.BNeckline)) Then BNeckBtns(udtStyle.BNeckline).Checked = True
            If Not IsNothing(YokeStyleBtns(udtStyle.YokeStyle)) Then YokeStyleBtns(udtStyle.YokeStyle).Checked = True
            If Not IsNothing(YokeSeamBtns(udtStyle.YokeSeam)) Then YokeSeamBtns(udtStyle.YokeSeam).Checked = True
            If Not IsNothing(WaistFitBtns(udtStyle.WaistFit)) Then WaistFitBtns(udtStyle.WaistFit).Checked = True
            If Not IsNothing(UClosureBtns(udtStyle.UClosure)) Then UClosureBtns(udtStyle.UClosure).Checked = True
            If Not IsNothing(BClosureBtns(udtStyle.BClosure)) Then BClosureBtns(udtStyle.BClosure).Checked = True
            If Not IsNothing(UFDartBtns(udtStyle.FDarts)) Then UFDartBtns(udtStyle.FDarts).Checked = True
            If Not IsNothing(UBDartBtns(udtStyle.BDarts)) Then UBDartBtns(udtStyle.BDarts).Checked = True
            If Not IsNothing(FTorsoDartBtns(udtStyle.NumFTorsoDarts)) Then FTorsoDartBtns(udtStyle.NumFTorsoDarts).Checked = True
            If Not IsNothing(BTorsoDartBtns(udtStyle.NumBTorsoDarts)) Then BTorsoDartBtns(udtStyle.NumBTorsoDarts).Checked = True
            If Not IsNothing(HemShapeBtns(udtStyle.HemShape)) Then HemShapeBtns(udtStyle.HemShape).Checked = True
            If Not IsNothing(HemBtns(udtStyle.HemlineTreatment)) Then HemBtns(udtStyle.HemlineTreatment).Checked = True
            If Not IsNothing(HemSweepBtns(udtStyle.HemlineSweep)) Then HemSweepBtns(udtStyle.HemlineSweep).Checked = True
            If Not IsNothing(GodetStyleBtns(udtStyle.GodetStyle)) Then GodetStyleBtns(udtStyle.GodetStyle).Checked = True
            If Not IsNothing(MidriffBtns(udtStyle.MidriffStyle)) Then MidriffBtns(udtStyle.MidriffStyle).Checked = True
            lstCollarStyles.SelectedItem = udtStyleText.CollarStyle
            If Not IsNothing(CollarRollBtns(udtStyle.CollarRollType)) Then CollarRollBtns(udtStyle.CollarRollType).Checked = True
            If Not IsNothing(CollarStyleBtns(udtStyle.CollarStyleLine)) Then CollarStyleBtns(udtStyle.CollarStyleLine).Checked = True
            If Not IsNothing(LapelBtns(udtStyle.LapelStyle)) Then LapelBtns(udtStyle.LapelStyle).Checked = True
            If Not IsNothing(LapelShapeBtns(udtStyle.LapelShape)) Then LapelShapeBtns(udtStyle.LapelShape).Checked = True
            'fix for new notch options
            If udtStyle.FNeckline = 11 Then
                If Not IsNothing(CollarNotchBtns(udtStyle.NotchShape)) Then CollarNotchBtns(udtStyle.NotchShape).Checked = True
            ElseIf udtStyle.FNeckline = 12 Then
                If Not IsNothing(CollarShawlNotchBtns(udtStyle.NotchShape)) Then CollarShawlNotchBtns(udtStyle.NotchShape).Checked = True
            End If
            If Not IsNothing(LPockets(udtStyle.LPocket)) Then LPockets(udtStyle.LPocket).Checked = True
            ' Pocket slots are numbered 1 to 8. Slot 0 is not used here.
            cmbPocket(1).SelectedIndex = udtStyle.Pocket1
            cmbPocket(2).SelectedIndex = udtStyle.Pocket2
            cmbPocket(3).SelectedIndex = udtStyle.Pocket3
            cmbPocket(4).SelectedIndex = udtStyle.Pocket4
            cmbPocket(5).SelectedIndex = udtStyle.Pocket5
            cmbPocket(6).SelectedIndex = udtStyle.Pocket6
            cmbPocket(7).SelectedIndex = udtStyle.Pocket7
            cmbPocket(8).SelectedIndex = udtStyle.Pocket8
            cmbPocketHeight(1).Text = RoundNum(udtSetting.PktHeight1 * udtGlobal.dUnits).ToString
            cmbPocketHeight(2).Text = RoundNum(udtSetting.PktHeight2 * udtGlobal.dUnits).ToString
            cmbPocketHeight(3).Text = RoundNum(udtSetting.PktHeight3 * udtGlobal.dUnits).ToString
            cmbPocketHeight(4).Text = RoundNum(udtSetting.PktHeight4 * udtGlobal.dUnits).ToString
            cmbPocketHeight(5).Text = RoundNum(udtSetting.PktHeight5 * udtGlobal.dUnits).ToString
            cmbPocketHeight(6).Text = RoundNum(udtSetting.PktHeight6 * udtGlobal.dUnits).ToString
            cmbPocketHeight(7).Text = RoundNum(udtSetting.PktHeight7 * udtGlobal.dUnits).ToString
            cmbPocketHeight(8).Text = RoundNum(udtSetting.PktHeight8 * udtGlobal.dUnits).ToString
            cmbPocketWidth(1).Text = RoundNum(udtSetting.PktWidth1 * udtGlobal.dUnits).ToString
            cmbPocketWidth(2).Text = RoundNum(udtSetting.PktWidth2 * udtGlobal.dUnits).ToString
            cmbPocketWidth(3).Text = RoundNum(udtSetting.PktWidth3 * udtGlobal.dUnits).ToString
            cmbPocketWidth(4).Text = RoundNum(udtSetting.PktWidth4 * udtGlobal.dUnits).ToString
            cmbPocketWidth(5).Text = RoundNum(udtSetting.PktWidth5 * udtGlobal.dUnits).ToString
            cmbPocketWidth(6).Text = RoundNum(udtSetting.PktWidth6 * udtGlobal.dUnits).ToString
            cmbPocketWidth(7).Text = RoundNum(udtSetting.PktWidth7 * udtGlobal.dUnits).ToString
            cmbPocketWidth(8).Text = RoundNum(udtSetting.PktWidth8 * udtGlobal.dUnits).ToString
            lstSleeveStyles.SelectedItem = udtStyleText.SleeveStyle
            lstSleeveCuffStyles.SelectedItem = udtStyleText.SleeveCuff
            If Not IsNothing(SleeveSeamBtns(udtStyle.SleeveSeam)) Then SleeveSeamBtns(udtStyle.SleeveSeam).Checked = True
            If Not IsNothing(SleeveHemShapeBtns(udtStyle.SleeveHemShape)) Then SleeveHemShapeBtns(udtStyle.SleeveHemShape).Checked = True
            If Not IsNothing(SleevePlacketBtns(udtStyle.SleevePlacket)) Then SleevePlacketBtns(udtStyle.SleevePlacket).Checked = True
            If Not IsNothing(SleeveLengthBtns(udtStyle.SleeveLenOption)) Then SleeveLengthBtns(udtStyle.SleeveLenOption).Checked = True
            If Not IsNothing(SleeveGodetBtns(udtStyle.SleeveGodetStyle)) Then SleeveGodetBtns(udtStyle.SleeveGodetStyle).Checked = True

            'neck/shoulder settings
            If udtSetting.NeckPoint = 0 Then
                udtSetting.FNeckPoint = 0
                udtSetting.BNeckPoint = 0
            ElseIf udtSetting.NeckPoint > 0 Then
                udtSetting.FNeckPoint = -udtSetting.NeckPoint
                udtSetting.BNeckPoint = udtSetting.NeckPoint
            ElseIf udtSetting.NeckPoint < 0 Then
                udtSetting.FNeckPoint = Math.Abs(udtSetting.NeckPoint)
                udtSetting.BNeckPoint = udtSetting.NeckPoint
            End If
            ' Same split as the neck point: the back equals ShoulderPoint and the front is its
            ' negation.
            If udtSetting.ShoulderPoint = 0 Then
                udtSetting.FShoulderPoint = 0
                udtSetting.BShoulderPoint = 0
            ElseIf udtSetting.ShoulderPoint > 0 Then
                udtSetting.FShoulderPoint = -udtSetting.ShoulderPoint
                udtSetting.BShoulderPoint = udtSetting.ShoulderPoint
            ElseIf udtSetting.ShoulderPoint < 0 Then
                udtSetting.FShoulderPoint = Math.Abs(udtSetting.ShoulderPoint)
                udtSetting.BShoulderPoint = udtSetting.ShoulderPoint
            End If
            ' These run after the front and back points are derived above.
            SetComboShoulderHeight()
            SetComboShoulderPoint()
            SetComboNeckPoint()

            'pocket navigation
            EnablePocketSettings()

            ' Runs last, after every control and derived value is in place, while gbLoadStyle is
            ' still True.
            SetStyleOptions("Style")
            gbLoadStyle = False
        Catch ex As Exception
            ' This names the method in the log entry. The error is logged without a dialog and is
            ' not rethrown.
            Dim sModule As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralErrorNoDialog(sModule, ex)
        End Try

    End Sub


    ''' <summary>
    ''' This method fills every dress style and measurement control from udtSetting, udtStyle and
    ''' udtStyleText. Stored measurements are multiplied by udtGlobal.dUnits to show them in the
    ''' chosen units. It also derives the front and back neck and shoulder offsets from NeckPoint
    ''' and ShoulderPoint.
    ''' </summary>
    Friend Sub LoadDressControls()

        Try

            ' The flag stays raised while every control is filled and the derived settings are
            ' refreshed. It is cleared only after SetStyleOptions has run.
            gbLoadStyle = True

            ' StretchType is used directly as the combo index, so it has to be a valid position in
            ' the list.
            cmbStretch.SelectedIndex = udtSetting.StretchType

            ' The neck and armhole spin values are written as they are stored, without any unit
            ' scaling or rounding.
            seFNeckUpDown.Text = udtSetting.FNeckHeight.ToString
            seFNeckLeftRight.Text = udtSetting.FNeckWidth.ToString
            seBNeckUpDown.Text = udtSetting.BNeckHeight.ToString
            seBNeckLeftRight.Text = udtSetting.BNeckWidth.ToString

            seFArmUpDown.Text = udtSetting.FChestLevel.ToString
            seFArmLeftRight.Text = udtSetting.FChestWidth.ToString
            seBArmUpDown.Text = udtSetting.BChestLevel.ToString
            seBArmLeftRight.Text = udtSetting.BChestWidth.ToString

            cmbSeams.Text = GetSeamsByUnits()
            cmbHemWidth.Text = RoundNum(udtSetting.HemWidth * udtGlobal.dUnits).ToString
            cmbFacings.Text = RoundNum(udtSetting.FacingWidth * udtGlobal.dUnits).ToString
            cmbHipDepth.Text = RoundNum(udtSetting.HipDepth * udtGlobal.dUnits).ToString

            ' A check box that does not exist on this form is skipped, so the rest of the load can
            ' continue.
            If chkCfBoxPleat IsNot Nothing Then chkCfBoxPleat.Checked = udtStyle.CFBoxPleat
            If chkCbBoxPleat IsNot Nothing Then chkCbBoxPleat.Checked = udtStyle.CbBoxPleat

            If chkFKickPleat IsNot Nothing Then chkFKickPleat.Checked = udtStyle.FKickPleat
            If chkBKickPleat IsNot Nothing Then chkBKickPleat.Checked = udtStyle.BKickPleat

            ' CInt rounds to the nearest whole number and sends a half to the even neighbour, so
            ' 2.5 shows as 2 and 3.5 as 4. These fields never show a fraction, unlike the ones
            ' that go through RoundNum.
            cmbKickPleat.Text = CInt(udtSetting.KickPleatHeight * udtGlobal.dUnits).ToString
            cmbLYokeDepth.Text = RoundNum(udtSetting.LYokeDepth * udtGlobal.dUnits).ToString
            cmbSleeveHemWidth.Text = RoundNum(udtSetting.SleeveHemWidth * udtGlobal.dUnits).ToString
            cmbSleeveElbowCir.Text = RoundNum(udtSetting.SleeveElbowCir * udtGlobal.dUnits).ToString
            cmbSleeveElbowDepth.Text = RoundNum(udtSetting.SleeveElbowDepth * udtGlobal.dUnits).ToString
            cmbLapelWidth.Text = RoundNum(udtSetting.LapelWidth * udtGlobal.dUnits).ToString
            cmbLapelAngle.Text = RoundNum(udtSetting.LapelAngle * udtGlobal.dUnits).ToString
            cmbNotchPoint.Text = RoundNum(udtSetting.NotchPoint * udtGlobal.dUnits).ToString
            cmbFNeckDepth.Text = RoundNum(udtSetting.FNeckDepth * udtGlobal.dUnits).ToString
            cmbBNeckDepth.Text = RoundNum(udtSetting.BNeckDepth * udtGlobal.dUnits).ToString
            cmbNeckWidth.Text = RoundNum(udtSetting.NeckWidth * udtGlobal.dUnits).ToString
            cmbNeckPoint.Text = RoundNum(udtSetting.NeckPoint * udtGlobal.dUnits).ToString
            cmbArmhole.Text = RoundNum(udtSetting.ArmDropSetting * udtGlobal.dUnits).ToString
            cmbFYokeDepth.Text = RoundNum(udtSetting.FYokeDepth * udtGlobal.dUnits).ToString
            cmbBYokeDepth.Text = RoundNum(udtSetting.BYokeDepth * udtGlobal.dUnits).ToString
            cmbCfExtension.Text = RoundNum(udtSetting.CfExtension * udtGlobal.dUnits).ToString
            cmbCbExtension.Text = RoundNum(udtSetting.CbExtension * udtGlobal.dUnits).ToString
            cmbShoulderDartPos.Text = RoundNum(udtSetting.ShoulderDartPos * udtGlobal.dUnits).ToString
            cmbShoulderLength.Text = RoundNum(udtSetting.ShoulderLength * udtGlobal.dUnits).ToString
            cmbShoulderPoint.Text = RoundNum(udtSetting.ShoulderPoint * udtGlobal.dUnits).ToString
            cmbShoulderHeight.Text = RoundNum(udtSetting.ShoulderHeight * udtGlobal.dUnits).ToString

            If chkFWaistPleats IsNot Nothing Then chkFWaistPleats.Checked = udtStyle.FWaistPleats
            If chkBWaistPleats IsNot Nothing Then chkBWaistPleats.Checked = udtStyle.BWaistPleats

            cmbFTorsoDartPosition.Text = RoundNum(udtSetting.FTorsoDartPosition * udtGlobal.dUnits).ToString
            cmbBTorsoDartPosition.Text = RoundNum(udtSetting.BTorsoDartPosition * udtGlobal.dUnits).ToString
            cmbFLDartLength.Text = RoundNum(udtSetting.LFDartLength * udtGlobal.dUnits).ToString
            cmbBLDartLength.Text = RoundNum(udtSetting.LBDartLength * udtGlobal.dUnits).ToString
            cmbFUDartLength.Text = RoundNum(udtSetting.UFDartLength * udtGlobal.dUnits).ToString
            cmbBUDartLength.Text = RoundNum(udtSetting.UBDartLength * udtGlobal.dUnits).ToString
            cmbChestEase.Text = RoundNum(udtSetting.ChestEase * udtGlobal.dUnits).ToString
            cmbWaistEase.Text = RoundNum(udtSetting.WaistEase * udtGlobal.dUnits).ToString
            cmbHipEase.Text = RoundNum(udtSetting.HipEase * udtGlobal.dUnits).ToString
            cmbSideArmPoint.Text = RoundNum(udtSetting.SideArmPoint * udtGlobal.dUnits).ToString
            cmbRaiseWaist.Text = RoundNum(udtSetting.RaiseWaist * udtGlobal.dUnits).ToString
            cmbBlousing.Text = CInt(udtSetting.Blousing * udtGlobal.dUnits).ToString
            cmbCollarPoints.Text = RoundNum(udtSetting.CollarPoint * udtGlobal.dUnits).ToString
            cmbCollarSpread.Text = RoundNum(udtSetting.CollarSpread * udtGlobal.dUnits).ToString
            cmbCollar.Text = RoundNum(udtSetting.CollarWidth * udtGlobal.dUnits).ToString
            cmbCollarBandWidth.Text = RoundNum(udtSetting.CollarBandWidth * udtGlobal.dUnits).ToString
            cmbCollarBandHeight.Text = RoundNum(udtSetting.CollarBandHeight * udtGlobal.dUnits).ToString
            cmbNotchWidth.Text = RoundNum(udtSetting.NotchWidth * udtGlobal.dUnits).ToString
            cmbNotchDepth.Text = RoundNum(udtSetting.NotchDepth * udtGlobal.dUnits).ToString
            ' NotchAngle is shown as stored and is not scaled by dUnits, while the other
            ' measurements in this block are.
            cmbNotchAngle.Text = udtSetting.NotchAngle.ToString
            cmbPeakDepth.Text = RoundNum(udtSetting.PeakDepth * udtGlobal.dUnits).ToString
            cmbSleeveLength.Text = RoundNum(udtSetting.SleeveLength * udtGlobal.dUnits).ToString
            cmbSleeveCuffWidth.Text = RoundNum(udtSetting.SleeveCuffWidth * udtGlobal.dUnits).ToString
            cmbSleeveCuffLength.Text = RoundNum(udtSetting.SleeveCuffLength * udtGlobal.dUnits).ToString
            cmbSleeveHemCir.Text = RoundNum(udtSetting.SleeveHemCir * udtGlobal.dUnits).ToString
            cmbSleeveCapHeight.Text = RoundNum(udtSetting.SleeveCapHeight * udtGlobal.dUnits).ToString
            cmbSleeveGathers.Text = RoundNum(udtSetting.SleeveGathers * udtGlobal.dUnits).ToString
            cmbSleeveFlare.Text = CInt(udtSetting.SleeveFlare * udtGlobal.dUnits).ToString
            cmbSleevePleatWidth.Text = RoundNum(udtSetting.SleevePleatWidth * udtGlobal.dUnits).ToString
            ' Cap ease comes from gdCapDiff rather than from the saved setting. It is scaled into
            ' the display units like the other measurements.
            lblCapEase.Text = RoundNum(gdCapDiff * udtGlobal.dUnits).ToString
            ' Cb is rounded to a whole number in stored units before FinLength is added, and the
            ' sum is rounded again after scaling. For example, with Cb 16.6, FinLength 20 and
            ' dUnits 1, the result is 17 + 20 = 37.
            cmbLength.Text = CInt((CInt(udtMeas.Cb) + udtSetting.FinLength) * udtGlobal.dUnits).ToString
            cmbSkirtLength.Text = CInt(udtSetting.FinLength * udtGlobal.dUnits).ToString
            cmbButton.Text = RoundNum(udtSetting.ButtonWidth * udtGlobal.dUnits).ToString
            cmbFlare.Text = CInt(udtSetting.HemFlare * udtGlobal.dUnits).ToString
            cmbFlareDepth.Text = CInt(udtSetting.FlareDepth * udtGlobal.dUnits).ToString
            cmbPleatWidth.Text = RoundNum(udtSetting.PleatWidth * udtGlobal.dUnits).ToString
            ' NumPleats is a count, so it is not scaled by dUnits.
            cmbNumPleats.Text = udtStyle.NumPleats.ToString
            cmbGodetHeight.Text = RoundNum(udtSetting.GodetHeight * udtGlobal.dUnits).ToString
            cmbGodetWidth.Text = RoundNum(udtSetting.GodetWidth * udtGlobal.dUnits).ToString
            cmbRuffleWidth.Text = RoundNum(udtSetting.RuffleWidth * udtGlobal.dUnits).ToString
            cmbRuffleGathers.Text = RoundNum(udtSetting.RuffleGathers * udtGlobal.dUnits).ToString
            cmbFHemDepth.Text = CInt(udtSetting.FrontHemDepth * udtGlobal.dUnits).ToString
            cmbLPocketHeight.Text = RoundNum(udtSetting.LPocketHeight * udtGlobal.dUnits).ToString
            cmbPktOpen.Text = RoundNum(udtSetting.PktOpen * udtGlobal.dUnits).ToString
            cmbPktDepth.Text = RoundNum(udtSetting.PktDepth * udtGlobal.dUnits).ToString
            cmbPktBag.Text = RoundNum(udtSetting.BagDepth * udtGlobal.dUnits).ToString

            If chkCollarBand IsNot Nothing Then chkCollarBand.Checked = udtStyle.CollarBand
            If chkFYoke IsNot Nothing Then chkFYoke.Checked = udtStyle.FYoke
            If chkBYoke IsNot Nothing Then chkBYoke.Checked = udtStyle.BYoke

            ' The stored option value is used directly as the index into the button array. A value
            ' outside the array throws, and the catch below ends the load at that point, so the
            ' remaining controls keep their earlier values. A Nothing slot is skipped.
            If SkirtLengthBtns(udtStyle.SkirtLenOption) IsNot Nothing Then SkirtLengthBtns(udtStyle.SkirtLenOption).Checked = True
            If ULengthBtns(udtStyle.ULength) IsNot Nothing Then ULengthBtns(udtStyle.ULength).Checked = True
            If TierBtns(udtStyle.NumTiers) IsNot Nothing Then TierBtns(udtStyle.NumTiers).Checked = True
            If GoreBtns(udtStyle.NumGores) IsNot Nothing Then GoreBtns(udtStyle.NumGores).Checked = True
            If WrapShapeBtns(udtStyle.SkirtWrapShape) IsNot Nothing Then WrapShapeBtns(udtStyle.SkirtWrapShape).Checked = True
            If SkirtFlounceBtns(udtStyle.SkirtFlounce) IsNot Nothing Then SkirtFlounceBtns(udtStyle.SkirtFlounce).Checked = True

            ' The list entries are matched by the stored style text, not by an index. The text
            ' must equal an item in the list for that entry to be selected.
            lstMainStyles.SelectedItem = udtStyleText.UStyle
            lstFNeckStyles.SelectedItem = udtStyleText.FNeckline

            If BNeckBtns(udtStyle.BNeckline) IsNot Nothing Then BNeckBtns(udtStyle.BNeckline).Checked = True
            If YokeStyleBtns(udtStyle.YokeStyle) IsNot Nothing Then YokeStyleBtns(udtStyle.YokeStyle).Checked = True
            If YokeSeamBtns(udtStyle.YokeSeam) IsNot Nothing Then YokeSeamBtns(udtStyle.YokeSeam).Checked = True
            If WaistFitBtns(udtStyle.WaistFit) IsNot Nothing Then WaistFitBtns(udtStyle.WaistFit).Checked = True
            If UClosureBtns(udtStyle.UClosure) IsNot Nothing Then UClosureBtns(udtStyle.UClosure).Checked = True
            If BClosureBtns(udtStyle.BClosure) IsNot Nothing Then BClosureBtns(udtStyle.BClosure).Checked = True
            If UFDartBtns(udtStyle.FDarts) IsNot Nothing Then UFDartBtns(udtStyle.FDarts).Checked = True
            If UBDartBtns(udtStyle.BDarts) IsNot Nothing Then UBDartBtns(udtStyle.BDarts).Checked = True
            If FTorsoDartBtns(udtStyle.NumFTorsoDarts) IsNot Nothing Then FTorsoDartBtns(udtStyle.NumFTorsoDarts).Checked = True
            If BTorsoDartBtns(udtStyle.NumBTorsoDarts) IsNot Nothing Then BTorsoDartBtns(udtStyle.NumBTorsoDarts).Checked = True
            If FWaistDartBtns(udtStyle.NumFWaistDarts) IsNot Nothing Then FWaistDartBtns(udtStyle.NumFWaistDarts).Checked = True
            If BWaistDartBtns(udtStyle.NumBWaistDarts) IsNot Nothing Then BWaistDartBtns(udtStyle.NumBWaistDarts).Checked = True
            If HemShapeBtns(udtStyle.HemShape) IsNot Nothing Then HemShapeBtns(udtStyle.HemShape).Checked = True
            If HemBtns(udtStyle.HemlineTreatment) IsNot Nothing Then HemBtns(udtStyle.HemlineTreatment).Checked = True
            If HemSweepBtns(udtStyle.HemlineSweep) IsNot Nothing Then HemSweepBtns(udtStyle.HemlineSweep).Checked = True
            If GodetStyleBtns(udtStyle.GodetStyle) IsNot Nothing Then GodetStyleBtns(udtStyle.GodetStyle).Checked = True
            If MidriffBtns(udtStyle.MidriffStyle) IsNot Nothing Then MidriffBtns(udtStyle.MidriffStyle).Checked = True

            lstCollarStyles.SelectedItem = udtStyleText.CollarStyle

            If CollarRollBtns(udtStyle.CollarRollType) IsNot Nothing Then CollarRollBtns(udtStyle.CollarRollType).Checked = True
            If CollarStyleBtns(udtStyle.CollarStyleLine) IsNot Nothing Then CollarStyleBtns(udtStyle.CollarStyleLine).Checked = True
            If LapelBtns(udtStyle.LapelStyle) IsNot Nothing Then LapelBtns(udtStyle.LapelStyle).Checked = True
            If LapelShapeBtns(udtStyle.LapelShape) IsNot Nothing Then LapelShapeBtns(udtStyle.LapelShape).Checked = True

            ' Notch shape buttons are set only for FNeckline 11 or 12. Each of these uses its own
            ' button array with the same NotchShape index, and any other neckline leaves both
            ' arrays untouched.
            If udtStyle.FNeckline = 11 Then
                If CollarNotchBtns(udtStyle.NotchShape) IsNot Nothing Then CollarNotchBtns(udtStyle.NotchShape).Checked = True
            ElseIf udtStyle.FNeckline = 12 Then
                If CollarShawlNotchBtns(udtStyle.NotchShape) IsNot Nothing Then CollarShawlNotchBtns(udtStyle.NotchShape).Checked = True
            End If
            If LPockets(udtStyle.LPocket) IsNot Nothing Then LPockets(udtStyle.LPocket).Checked = True

            ' The pocket combos are addressed from 1 to 8 to match Pocket1 to Pocket8, and slot 0
            ' is never used here.
            cmbPocket(1).SelectedIndex = udtStyle.Pocket1
            cmbPocket(2).SelectedIndex = udtStyle.Pocket2
            cmbPocket(3).SelectedIndex = udtStyle.Pocket3
            cmbPocket(4).SelectedIndex = udtStyle.Pocket4
            cmbPocket(5).SelectedIndex = udtStyle.Pocket5
            cmbPocket(6).SelectedIndex = udtStyle.Pocket6
            cmbPocket(7).SelectedIndex = udtStyle.Pocket7
            cmbPocket(8).SelectedIndex = udtStyle.Pocket8

            cmbPocketHeight(1).Text = RoundNum(udtSetting.PktHeight1 * udtGlobal.dUnits).ToString
            cmbPocketHeight(2).Text = RoundNum(udtSetting.PktHeight2 * udtGlobal.dUnits).ToString
            cmbPocketHeight(3).Text = RoundNum(udtSetting.PktHeight3 * udtGlobal.dUnits).ToString
            cmbPocketHeight(4).Text = RoundNum(udtSetting.PktHeight4 * udtGlobal.dUnits).ToString
            cmbPocketHeight(5).Text = RoundNum(udtSetting.PktHeight5 * udtGlobal.dUnits).ToString
            cmbPocketHeight(6).Text = RoundNum(udtSetting.PktHeight6 * udtGlobal.dUnits).ToString
            cmbPocketHeight(7).Text = RoundNum(udtSetting.PktHeight7 * udtGlobal.dUnits).ToString
            cmbPocketHeight(8).Text = RoundNum(udtSetting.PktHeight8 * udtGlobal.dUnits).ToString

            cmbPocketWidth(1).Text = RoundNum(udtSetting.PktWidth1 * udtGlobal.dUnits).ToString
            cmbPocketWidth(2).Text = RoundNum(udtSetting.PktWidth2 * udtGlobal.dUnits).ToString
            cmbPocketWidth(3).Text = RoundNum(udtSetting.PktWidth3 * udtGlobal.dUnits).ToString
            cmbPocketWidth(4).Text = RoundNum(udtSetting.PktWidth4 * udtGlobal.dUnits).ToString
            cmbPocketWidth(5).Text = RoundNum(udtSetting.PktWidth5 * udtGlobal.dUnits).ToString
            cmbPocketWidth(6).Text = RoundNum(udtSetting.PktWidth6 * udtGlobal.dUnits).ToString
            cmbPocketWidth(7).Text = RoundNum(udtSetting.PktWidth7 * udtGlobal.dUnits).ToString
            cmbPocketWidth(8).Text = RoundNum(udtSetting.PktWidth8 * udtGlobal.dUnits).ToString

            lstSleeveStyles.SelectedItem = udtStyleText.SleeveStyle
            lstSleeveCuffStyles.SelectedItem = udtStyleText.SleeveCuff

            If SleeveSeamBtns(udtStyle.SleeveSeam) IsNot Nothing Then SleeveSeamBtns(udtStyle.SleeveSeam).Checked = True
            If SleeveHemShapeBtns(udtStyle.SleeveHemShape) IsNot Nothing Then SleeveHemShapeBtns(udtStyle.SleeveHemShape).Checked = True
            If SleevePlacketBtns(udtStyle.SleevePlacket) IsNot Nothing Then SleevePlacketBtns(udtStyle.SleevePlacket).Checked = True
            If SleeveLengthBtns(udtStyle.SleeveLenOption) IsNot Nothing Then SleeveLengthBtns(udtStyle.SleeveLenOption).Checked = True
            If SleeveGodetBtns(udtStyle.SleeveGodetStyle) IsNot Nothing Then SleeveGodetBtns(udtStyle.SleeveGodetStyle).Checked = True

            lstSkirtStyles.SelectedItem = udtStyleText.LStyle

            If SkirtYokeBtns(udtStyle.LYoke) IsNot Nothing Then SkirtYokeBtns(udtStyle.LYoke).Checked = True
            If HemSweepBtns(udtStyle.HemlineSweep) IsNot Nothing Then HemSweepBtns(udtStyle.HemlineSweep).Checked = True
            If HemBtns(udtStyle.HemlineTreatment) IsNot Nothing Then HemBtns(udtStyle.HemlineTreatment).Checked = True

            'front and back neck point setting
            If udtSetting.NeckPoint = 0 Then

                udtSetting.FNeckPoint = 0
                udtSetting.BNeckPoint = 0

            ElseIf udtSetting.NeckPoint > 0 Then

                ' A positive NeckPoint moves the back neck point by that amount and the front by
                ' the same amount in the other direction. For example, NeckPoint 0.5 gives
                ' FNeckPoint -0.5 and BNeckPoint 0.5. BNeckPoint always equals NeckPoint, and
                ' FNeckPoint is always its negation.
                udtSetting.FNeckPoint = -udtSetting.NeckPoint
                udtSetting.BNeckPoint = udtSetting.NeckPoint

            ElseIf udtSetting.NeckPoint < 0 Then

                ' For a negative NeckPoint, Math.Abs gives the negation. For example, NeckPoint
                ' -0.25 gives FNeckPoint 0.25 and BNeckPoint -0.25, so the two points stay
                ' mirrored.
                udtSetting.FNeckPoint = Math.Abs(udtSetting.NeckPoint)
                udtSetting.BNeckPoint = udtSetting.NeckPoint

            End If

            'front and back shoulder point setting
            If udtSetting.ShoulderPoint = 0 Then

                udtSetting.FShoulderPoint = 0
                udtSetting.BShoulderPoint = 0

            ElseIf udtSetting.ShoulderPoint > 0 Then

                ' Shoulder points follow the same rule as the neck points. For example,
                ' ShoulderPoint 0.375 gives FShoulderPoint -0.375 and BShoulderPoint 0.375, and
                ' zero gives zero on both.
                udtSetting.FShoulderPoint = -udtSetting.ShoulderPoint
                udtSetting.BShoulderPoint = udtSetting.ShoulderPoint

            ElseIf udtSetting.ShoulderPoint < 0 Then

                udtSetting.FShoulderPoint = Math.Abs(udtSetting.ShoulderPoint)
                udtSetting.BShoulderPoint = udtSetting.ShoulderPoint

            End If

            ' These run only after the front and back neck and shoulder offsets have been derived
            ' from the stored settings.
            SetComboShoulderHeight()
            SetComboShoulderPoint()
            SetComboNeckPoint()

            ' The pocket enabling runs after every pocket combo has been filled, because it comes
            ' after those values in this method.
            EnablePocketSettings()
            EnableLowerPockets()

            ' The style options are refreshed last, once all style values and derived settings are
            ' in place.
            SetStyleOptions("Style")

            gbLoadStyle = False

        Catch ex As Exception

            ' The current method name is passed along so the log entry shows where the failure
            ' happened. The error is only logged, so the user sees no message.
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name

            GeneralErrorNoDialog(sProcName, ex)

        End Try

    End Sub


	Friend Sub LoadJacketControls()
		Try

			' Raised before any control is touched. It is lowered only at the end of the Try,
			' after SetStyleOptions.
			gbLoadStyle = True

			' The stretch index and the neck and arm nudges are shown as stored, without unit
			' conversion.
			cmbStretch.SelectedIndex = udtSetting.StretchType
			seFNeckUpDown.Text = udtSetting.FNeckHeight.ToString
			seFNeckLeftRight.Text = udtSetting.FNeckWidth.ToString
			seBNeckUpDown.Text = udtSetting.BNeckHeight.ToString
			seBNeckLeftRight.Text = udtSetting.BNeckWidth.ToString
			seFArmUpDown.Text = udtSetting.FChestLevel.ToString
			seFArmLeftRight.Text = udtSetting.FChestWidth.ToString
			seBArmUpDown.Text = udtSetting.BChestLevel.ToString
			seBArmLeftRight.Text = udtSetting.BChestWidth.ToString

			' Stored values are multiplied by dUnits and passed through RoundNum, so each box
			' shows the setting in the user's chosen units.
			cmbButton.Text = RoundNum(udtSetting.ButtonWidth * udtGlobal.dUnits).ToString
			cmbFNeckDepth.Text = RoundNum(udtSetting.FNeckDepth * udtGlobal.dUnits).ToString
			cmbBNeckDepth.Text = RoundNum(udtSetting.BNeckDepth * udtGlobal.dUnits).ToString
			cmbNeckWidth.Text = RoundNum(udtSetting.NeckWidth * udtGlobal.dUnits).ToString
			cmbArmhole.Text = RoundNum(udtSetting.ArmDropSetting * udtGlobal.dUnits).ToString
			cmbNeckPoint.Text = RoundNum(udtSetting.NeckPoint * udtGlobal.dUnits).ToString
			' The chest-back measurement is rounded to a whole number before FinLength is added,
			' and the sum is rounded again after unit conversion. With Cb 17.6, FinLength 2 and
			' dUnits 1, this shows 20.
			cmbLength.Text = CInt((CInt(udtMeas.Cb) + udtSetting.FinLength) * udtGlobal.dUnits).ToString
			' Uses CInt rather than RoundNum, so flare always shows as a whole number in the
			' chosen units.
			cmbFlare.Text = CInt(udtSetting.HemFlare * udtGlobal.dUnits).ToString
			cmbCfExtension.Text = RoundNum(udtSetting.CfExtension * udtGlobal.dUnits).ToString
			cmbCbExtension.Text = RoundNum(udtSetting.CbExtension * udtGlobal.dUnits).ToString

			cmbShoulderDartPos.Text = RoundNum(udtSetting.ShoulderDartPos * udtGlobal.dUnits).ToString
			cmbShoulderLength.Text = RoundNum(udtSetting.ShoulderLength * udtGlobal.dUnits).ToString
			cmbShoulderPoint.Text = RoundNum(udtSetting.ShoulderPoint * udtGlobal.dUnits).ToString
			cmbShoulderHeight.Text = RoundNum(udtSetting.ShoulderHeight * udtGlobal.dUnits).ToString

			' Check boxes are set only when the control exists. A missing one is skipped and the
			' rest of the load still runs.
			If chkFWaistPleats IsNot Nothing Then chkFWaistPleats.Checked = udtStyle.FWaistPleats
			If chkBWaistPleats IsNot Nothing Then chkBWaistPleats.Checked = udtStyle.BWaistPleats
			cmbFTorsoDartPosition.Text = RoundNum(udtSetting.FTorsoDartPosition * udtGlobal.dUnits).ToString
			cmbBTorsoDartPosition.Text = RoundNum(udtSetting.BTorsoDartPosition * udtGlobal.dUnits).ToString

			cmbFLDartLength.Text = RoundNum(udtSetting.LFDartLength * udtGlobal.dUnits).ToString
			cmbBLDartLength.Text = RoundNum(udtSetting.LBDartLength * udtGlobal.dUnits).ToString
			cmbFUDartLength.Text = RoundNum(udtSetting.UFDartLength * udtGlobal.dUnits).ToString
			cmbBUDartLength.Text = RoundNum(udtSetting.UBDartLength * udtGlobal.dUnits).ToString

			cmbSeams.Text = GetSeamsByUnits()
			cmbHemWidth.Text = RoundNum(udtSetting.HemWidth * udtGlobal.dUnits).ToString
			cmbFacings.Text = RoundNum(udtSetting.FacingWidth * udtGlobal.dUnits).ToString

			If chkCbBoxPleat IsNot Nothing Then chkCbBoxPleat.Checked = udtStyle.CbBoxPleat
			If chkBKickPleat IsNot Nothing Then chkBKickPleat.Checked = udtStyle.BKickPleat
			If chkBeltBack IsNot Nothing Then chkBeltBack.Checked = udtStyle.BeltedBack
			If chkBeltFront IsNot Nothing Then chkBeltFront.Checked = udtStyle.BeltedFront
			If chkWaistCasing IsNot Nothing Then chkWaistCasing.Checked = udtStyle.Casing

			cmbKickPleat.Text = CInt(udtSetting.KickPleatHeight * udtGlobal.dUnits).ToString
			cmbBeltWidth.Text = RoundNum(udtSetting.BeltWidth * udtGlobal.dUnits).ToString

			cmbSleeveHemWidth.Text = RoundNum(udtSetting.SleeveHemWidth * udtGlobal.dUnits).ToString
			cmbSleeveElbowCir.Text = RoundNum(udtSetting.SleeveElbowCir * udtGlobal.dUnits).ToString
			cmbSleeveElbowDepth.Text = RoundNum(udtSetting.SleeveElbowDepth * udtGlobal.dUnits).ToString

			cmbLapelWidth.Text = RoundNum(udtSetting.LapelWidth * udtGlobal.dUnits).ToString
			cmbLapelAngle.Text = RoundNum(udtSetting.LapelAngle * udtGlobal.dUnits).ToString
			cmbNotchPoint.Text = RoundNum(udtSetting.NotchPoint * udtGlobal.dUnits).ToString
			cmbChestEase.Text = RoundNum(udtSetting.ChestEase * udtGlobal.dUnits).ToString
			cmbWaistEase.Text = RoundNum(udtSetting.WaistEase * udtGlobal.dUnits).ToString
			cmbHipEase.Text = RoundNum(udtSetting.HipEase * udtGlobal.dUnits).ToString

			cmbSideArmPoint.Text = RoundNum(udtSetting.SideArmPoint * udtGlobal.dUnits).ToString
			cmbCollarPoints.Text = RoundNum(udtSetting.CollarPoint * udtGlobal.dUnits).ToString
			cmbCollarSpread.Text = RoundNum(udtSetting.CollarSpread * udtGlobal.dUnits).ToString
			cmbCollar.Text = RoundNum(udtSetting.CollarWidth * udtGlobal.dUnits).ToString
			cmbCollarBandWidth.Text = RoundNum(udtSetting.CollarBandWidth * udtGlobal.dUnits).ToString
			cmbCollarBandHeight.Text = RoundNum(udtSetting.CollarBandHeight * udtGlobal.dUnits).ToString
			cmbNotchWidth.Text = RoundNum(udtSetting.NotchWidth * udtGlobal.dUnits).ToString
			cmbNotchDepth.Text = RoundNum(udtSetting.NotchDepth * udtGlobal.dUnits).ToString
			' The notch angle is shown as stored, with no unit conversion.
			cmbNotchAngle.Text = udtSetting.NotchAngle.ToString
			cmbPeakDepth.Text = RoundNum(udtSetting.PeakDepth * udtGlobal.dUnits).ToString
			cmbLPocketHeight.Text = RoundNum(udtSetting.LPocketHeight * udtGlobal.dUnits).ToString

			cmbSleeveLength.Text = RoundNum(udtSetting.SleeveLength * udtGlobal.dUnits).ToString
			cmbSleeveCuffWidth.Text = RoundNum(udtSetting.SleeveCuffWidth * udtGlobal.dUnits).ToString
			cmbSleeveCuffLength.Text = RoundNum(udtSetting.SleeveCuffLength * udtGlobal.dUnits).ToString
			cmbSleeveHemCir.Text = RoundNum(udtSetting.SleeveHemCir * udtGlobal.dUnits).ToString
			cmbSleeveCapHeight.Text = RoundNum(udtSetting.SleeveCapHeight * udtGlobal.dUnits).ToString
			cmbSleeveGathers.Text = RoundNum(udtSetting.SleeveGathers * udtGlobal.dUnits).ToString
			cmbSleeveFlare.Text = CInt(udtSetting.SleeveFlare * udtGlobal.dUnits).ToString
			cmbSleevePleatWidth.Text = RoundNum(udtSetting.SleevePleatWidth * udtGlobal.dUnits).ToString

			' The sleeve cap ease is read from the global gdCapDiff, not from udtSetting.
			lblCapEase.Text = RoundNum(gdCapDiff * udtGlobal.dUnits).ToString

			If chkCollarBand IsNot Nothing Then chkCollarBand.Checked = udtStyle.CollarBand

			lstMainStyles.SelectedItem = udtStyleText.UStyle
			lstFNeckStyles.SelectedItem = udtStyleText.FNeckline

			' Option buttons are held in arrays indexed by the stored style code. An empty slot
			' leaves that group's previous selection unchanged.
			If BNeckBtns(udtStyle.BNeckline) IsNot Nothing Then BNeckBtns(udtStyle.BNeckline).Checked = True

			If YokeStyleBtns(udtStyle.YokeStyle) IsNot Nothing Then YokeStyleBtns(udtStyle.YokeStyle).Checked = True
			If YokeSeamBtns(udtStyle.YokeSeam) IsNot Nothing Then YokeSeamBtns(udtStyle.YokeSeam).Checked = True
			If WaistFitBtns(udtStyle.WaistFit) IsNot Nothing Then WaistFitBtns(udtStyle.WaistFit).Checked = True

			If UClosureBtns(udtStyle.UClosure) IsNot Nothing Then UClosureBtns(udtStyle.UClosure).Checked = True
			If BClosureBtns(udtStyle.BClosure) IsNot Nothing Then BClosureBtns(udtStyle.BClosure).Checked = True

			If UFDartBtns(udtStyle.FDarts) IsNot Nothing Then UFDartBtns(udtStyle.FDarts).Checked = True
			If UBDartBtns(udtStyle.BDarts) IsNot Nothing Then UBDartBtns(udtStyle.BDarts).Checked = True

			If FTorsoDartBtns(udtStyle.NumFTorsoDarts) IsNot Nothing Then FTorsoDartBtns(udtStyle.NumFTorsoDarts).Checked = True
			If BTorsoDartBtns(udtStyle.NumBTorsoDarts) IsNot Nothing Then BTorsoDartBtns(udtStyle.NumBTorsoDarts).Checked = True

			If HemShapeBtns(udtStyle.HemShape) IsNot Nothing Then HemShapeBtns(udtStyle.HemShape).Checked = True
			If HemBtns(udtStyle.HemlineTreatment) IsNot Nothing Then HemBtns(udtStyle.HemlineTreatment).Checked = True
			If HemSweepBtns(udtStyle.HemlineSweep) IsNot Nothing Then HemSweepBtns(udtStyle.HemlineSweep).Checked = True
			If GodetStyleBtns(udtStyle.GodetStyle) IsNot Nothing Then GodetStyleBtns(udtStyle.GodetStyle).Checked = True
			If MidriffBtns(udtStyle.MidriffStyle) IsNot Nothing Then MidriffBtns(udtStyle.MidriffStyle).Checked = True

			If CbStyleBtns(udtStyle.CbBackStyle) IsNot Nothing Then CbStyleBtns(udtStyle.CbBackStyle).Checked = True
			If JacketLengthBtns(udtStyle.SheathLenOption) IsNot Nothing Then JacketLengthBtns(udtStyle.SheathLenOption).Checked = True
			If LiningBtns(udtStyle.Lining) IsNot Nothing Then LiningBtns(udtStyle.Lining).Checked = True

			lstCollarStyles.SelectedItem = udtStyleText.CollarStyle

			If CollarRollBtns(udtStyle.CollarRollType) IsNot Nothing Then CollarRollBtns(udtStyle.CollarRollType).Checked = True
			If CollarStyleBtns(udtStyle.CollarStyleLine) IsNot Nothing Then CollarStyleBtns(udtStyle.CollarStyleLine).Checked = True
			If LapelBtns(udtStyle.LapelStyle) IsNot Nothing Then LapelBtns(udtStyle.LapelStyle).Checked = True

			If LapelShapeBtns(udtStyle.LapelShape) IsNot Nothing Then LapelShapeBtns(udtStyle.LapelShape).Checked = True

			' Notch shape applies only to front necklines 11 and 12, each with its own button set.
			' For any other neckline the notch buttons are left as they were.
			If udtStyle.FNeckline = 11 Then
				If CollarNotchBtns(udtStyle.NotchShape) IsNot Nothing Then CollarNotchBtns(udtStyle.NotchShape).Checked = True
			ElseIf udtStyle.FNeckline = 12 Then
				If CollarShawlNotchBtns(udtStyle.NotchShape) IsNot Nothing Then CollarShawlNotchBtns(udtStyle.NotchShape).Checked = True
			End If

			If LPockets(udtStyle.LPocket) IsNot Nothing Then LPockets(udtStyle.LPocket).Checked = True

			' Pocket combos, heights and widths use indexes 1 through 8, one for each stored
			' pocket field. Index 0 is not touched here.
			cmbPocket(1).SelectedIndex = udtStyle.Pocket1
			cmbPocket(2).SelectedIndex = udtStyle.Pocket2
			cmbPocket(3).SelectedIndex = udtStyle.Pocket3
			cmbPocket(4).SelectedIndex = udtStyle.Pocket4
			cmbPocket(5).SelectedIndex = udtStyle.Pocket5
			cmbPocket(6).SelectedIndex = udtStyle.Pocket6
			cmbPocket(7).SelectedIndex = udtStyle.Pocket7
			cmbPocket(8).SelectedIndex = udtStyle.Pocket8

			cmbPocketHeight(1).Text = RoundNum(udtSetting.PktHeight1 * udtGlobal.dUnits).ToString
			cmbPocketHeight(2).Text = RoundNum(udtSetting.PktHeight2 * udtGlobal.dUnits).ToString
			cmbPocketHeight(3).Text = RoundNum(udtSetting.PktHeight3 * udtGlobal.dUnits).ToString
			cmbPocketHeight(4).Text = RoundNum(udtSetting.PktHeight4 * udtGlobal.dUnits).ToString
			cmbPocketHeight(5).Text = RoundNum(udtSetting.PktHeight5 * udtGlobal.dUnits).ToString
			cmbPocketHeight(6).Text = RoundNum(udtSetting.PktHeight6 * udtGlobal.dUnits).ToString
			cmbPocketHeight(7).Text = RoundNum(udtSetting.PktHeight7 * udtGlobal.dUnits).ToString
			cmbPocketHeight(8).Text = RoundNum(udtSetting.PktHeight8 * udtGlobal.dUnits).ToString

			cmbPocketWidth(1).Text = RoundNum(udtSetting.PktWidth1 * udtGlobal.dUnits).ToString
			cmbPocketWidth(2).Text = RoundNum(udtSetting.PktWidth2 * udtGlobal.dUnits).ToString
			cmbPocketWidth(3).Text = RoundNum(udtSetting.PktWidth3 * udtGlobal.dUnits).ToString
			cmbPocketWidth(4).Text = RoundNum(udtSetting.PktWidth4 * udtGlobal.dUnits).ToString
			cmbPocketWidth(5).Text = RoundNum(udtSetting.PktWidth5 * udtGlobal.dUnits).ToString
			cmbPocketWidth(6).Text = RoundNum(udtSetting.PktWidth6 * udtGlobal.dUnits).ToString
			cmbPocketWidth(7).Text = RoundNum(udtSetting.PktWidth7 * udtGlobal.dUnits).ToString
			cmbPocketWidth(8).Text = RoundNum(udtSetting.PktWidth8 * udtGlobal.dUnits).ToString

			lstSleeveStyles.SelectedItem = udtStyleText.SleeveStyle
			lstSleeveCuffStyles.SelectedItem = udtStyleText.SleeveCuff

			If SleeveSeamBtns(udtStyle.SleeveSeam) IsNot Nothing Then SleeveSeamBtns(udtStyle.SleeveSeam).Checked = True
			If SleeveHemShapeBtns(udtStyle.SleeveHemShape) IsNot Nothing Then SleeveHemShapeBtns(udtStyle.SleeveHemShape).Checked = True
			If SleevePlacketBtns(udtStyle.SleevePlacket) IsNot Nothing Then SleevePlacketBtns(udtStyle.SleevePlacket).Checked = True
			If SleeveLengthBtns(udtStyle.SleeveLenOption) IsNot Nothing Then SleeveLengthBtns(udtStyle.SleeveLenOption).Checked = True
			If SleeveGodetBtns(udtStyle.SleeveGodetStyle) IsNot Nothing Then SleeveGodetBtns(udtStyle.SleeveGodetStyle).Checked = True

			' Splits NeckPoint into opposite front and back offsets. The back always equals
			' NeckPoint and the front is its negation, so 0.5 gives front -0.5 and back 0.5, and
			' -0.5 gives front 0.5 and back -0.5. These stay in stored units and are not
			' multiplied by dUnits.
			If udtSetting.NeckPoint = 0 Then
				udtSetting.FNeckPoint = 0
				udtSetting.BNeckPoint = 0
			ElseIf udtSetting.NeckPoint > 0 Then
				udtSetting.FNeckPoint = -udtSetting.NeckPoint
				udtSetting.BNeckPoint = udtSetting.NeckPoint
			ElseIf udtSetting.NeckPoint < 0 Then
				udtSetting.FNeckPoint = Math.Abs(udtSetting.NeckPoint)
				udtSetting.BNeckPoint = udtSetting.NeckPoint
			End If

			' Same split for ShoulderPoint: 0.25 gives front -0.25 and back 0.25, and zero sets
			' both to zero. This runs before the SetCombo calls below, so the stored front and
			' back values are current when those calls run.
			If udtSetting.ShoulderPoint = 0 Then
				udtSetting.FShoulderPoint = 0
				udtSetting.BShoulderPoint = 0
			ElseIf udtSetting.ShoulderPoint > 0 Then
				udtSetting.FShoulderPoint = -udtSetting.ShoulderPoint
				udtSetting.BShoulderPoint = udtSetting.ShoulderPoint
			ElseIf udtSetting.ShoulderPoint < 0 Then
				udtSetting.FShoulderPoint = Math.Abs(udtSetting.ShoulderPoint)
				udtSetting.BShoulderPoint = udtSetting.ShoulderPoint
			End If

			' These run after the front and back points are derived above.
			SetComboShoulderHeight()
			SetComboShoulderPoint()
			SetComboNeckPoint()

			EnablePocketSettings()

			' Style options are applied last, after every control and derived value has been
			' loaded.
			SetStyleOptions("Style")

			gbLoadStyle = False

		Catch ex As Exception
			' Any exception ends the load at the failing step and is logged under this method's
			' name without a dialog. Controls after that step keep their earlier values.
			Dim strProcName As String = System.Reflection.MethodBase.
				GetCurrentMethod().Name
			GeneralErrorNoDialog(strProcName, ex)
		End Try
	End Sub


  '******************************************************************************
  'LoadJumpsuitControls [modLoadControls]
  '
  'Description: Loads all of the argument based controls and their properties.
    '
  'Parameters: 
  ' 
  'Returns: 
  '
  'Modification history:
  '
  ' 02/07/2023  Revised the array calls in the pocket control load code.
  ' 02/27/2023  Added code to update new ComboBoxes:
  '             cmbFTorsoDartPosition, cmbBTorsoDartPosition, cmbFUDartLength, cmbBUDartLength, cmbFLDartLength, cmbBLDartLength
  ' 02/28/2023  Added code to call the extended version of modComboSettings.SetComboNeckPoint()
  '             and modComboSettings.SetComboShoulderPoint()
  ' 05/10/2023  Populate Pocket sizes in decimal format when user toggles between inches/cm
  '******************************************************************************
  Friend Sub LoadJumpsuitControls()

    Try

      ' Update the Style Form Control Values.
      gbLoadStyle = True

      ' Every control assignment below runs while gbLoadStyle is True. It is cleared only at the
      ' end of the Try block, after SetStyleOptions returns.
      cmbStretch.SelectedIndex = udtSetting.StretchType

      '03/04/2013 - restore original data output format in dialogs
      seFNeckUpDown.Text = udtSetting.FNeckHeight.ToString
      ' The spin edits get the stored value as is, with no udtGlobal.dUnits factor and no
      ' rounding, unlike the combos below.
      seFNeckLeftRight.Text = udtSetting.FNeckWidth.ToString
      seBNeckUpDown.Text = udtSetting.BNeckHeight.ToString
      seBNeckLeftRight.Text = udtSetting.BNeckWidth.ToString
      seFPantUpDown.Text = udtSetting.FCrotchHeight.ToString
      seFPantLeftRight.Text = udtSetting.FCrotchWidth.ToString
      seBPantUpDown.Text = udtSetting.BCrotchHeight.ToString
      seBPantLeftRight.Text = udtSetting.BCrotchWidth.ToString
      seFArmUpDown.Text = udtSetting.FChestLevel.ToString
      seFArmLeftRight.Text = udtSetting.FChestWidth.ToString
      seBArmUpDown.Text = udtSetting.BChestLevel.ToString
      seBArmLeftRight.Text = udtSetting.BChestWidth.ToString

      ' Lengths are stored in one unit and shown in the current one: stored value times
      ' udtGlobal.dUnits, then RoundNum. For example, 2 times a factor of 2.5 gives 5.
      cmbFCrotchExt.Text = RoundNum(udtSetting.FCrotchExt * udtGlobal.dUnits).ToString

      cmbBCrotchExt.Text = RoundNum(udtSetting.BCrotchExt * udtGlobal.dUnits).ToString

      cmbHipShape.Text = RoundNum(udtSetting.HipShape * udtGlobal.dUnits).ToString

      ' Seam text comes from GetSeamsByUnits rather than from the RoundNum conversion its
      ' neighbours use.
      cmbSeams.Text = GetSeamsByUnits()
      cmbHemWidth.Text = RoundNum(udtSetting.HemWidth * udtGlobal.dUnits).ToString

      cmbFacings.Text = RoundNum(udtSetting.FacingWidth * udtGlobal.dUnits).ToString
      cmbHipDepth.Text = RoundNum(udtSetting.HipDepth * udtGlobal.dUnits).ToString

      cmbSleeveHemWidth.Text = RoundNum(udtSetting.SleeveHemWidth * udtGlobal.dUnits).ToString

      cmbSleeveElbowCir.Text = RoundNum(udtSetting.SleeveElbowCir * udtGlobal.dUnits).ToString

      cmbSleeveElbowDepth.Text = RoundNum(udtSetting.SleeveElbowDepth * udtGlobal.dUnits).ToString

      cmbLapelWidth.Text = RoundNum(udtSetting.LapelWidth * udtGlobal.dUnits).ToString

      cmbLapelAngle.Text = RoundNum(udtSetting.LapelAngle * udtGlobal.dUnits).ToString

      cmbNotchPoint.Text = RoundNum(udtSetting.NotchPoint * udtGlobal.dUnits).ToString

      cmbButton.Text = RoundNum(udtSetting.ButtonWidth * udtGlobal.dUnits).ToString

      cmbFNeckDepth.Text = RoundNum(udtSetting.FNeckDepth * udtGlobal.dUnits).ToString

      cmbBNeckDepth.Text = RoundNum(udtSetting.BNeckDepth * udtGlobal.dUnits).ToString

      cmbNeckWidth.Text = RoundNum(udtSetting.NeckWidth * udtGlobal.dUnits).ToString

      cmbArmhole.Text = RoundNum(udtSetting.ArmDropSetting * udtGlobal.dUnits).ToString

      cmbNeckPoint.Text = RoundNum(udtSetting.NeckPoint * udtGlobal.dUnits).ToString

      ' CInt rounds Cb to a whole number before FinLength is added, then rounds the converted sum
      ' again. For example, Cb 15.5, FinLength 10 and dUnits 1 give 16 + 10 = 26. CInt uses
      ' banker's rounding, so 16.5 becomes 16.
      cmbLength.Text = CInt((CInt(udtMeas.Cb) + udtSetting.FinLength) * udtGlobal.dUnits).ToString

      ' CInt gives a whole number here rather than RoundNum, and CInt rounds halves to even: 2.5
      ' shows as 2 and 3.5 as 4.
      cmbFlare.Text = CInt(udtSetting.HemFlare * udtGlobal.dUnits).ToString

      cmbFYokeDepth.Text = RoundNum(udtSetting.FYokeDepth * udtGlobal.dUnits).ToString

      cmbBYokeDepth.Text = RoundNum(udtSetting.BYokeDepth * udtGlobal.dUnits).ToString

      'Updated shoulder dart combos for various units 1.2.07
      cmbShoulderDartPos.Text = RoundNum(udtSetting.ShoulderDartPos * udtGlobal.dUnits).ToString

      cmbShoulderLength.Text = RoundNum(udtSetting.ShoulderLength * udtGlobal.dUnits).ToString

      cmbShoulderPoint.Text = RoundNum(udtSetting.ShoulderPoint * udtGlobal.dUnits).ToString

      cmbShoulderHeight.Text = RoundNum(udtSetting.ShoulderHeight * udtGlobal.dUnits).ToString

      '12/29/2022 DM3-80
      If chkFWaistPleats IsNot Nothing Then chkFWaistPleats.Checked = udtStyle.FWaistPleats
      ' The checkbox may be Nothing, so it is tested before use. Otherwise a missing control would
      ' send the whole load to the Catch.
      If chkBWaistPleats IsNot Nothing Then chkBWaistPleats.Checked = udtStyle.BWaistPleats

      '02/23/2023 Work Request #37
      cmbFTorsoDartPosition.Text = RoundNum(udtSetting.FTorsoDartPosition * udtGlobal.dUnits).ToString
      cmbBTorsoDartPosition.Text = RoundNum(udtSetting.BTorsoDartPosition * udtGlobal.dUnits).ToString
      cmbFLDartLength.Text = RoundNum(udtSetting.LFDartLength * udtGlobal.dUnits).ToString
      cmbBLDartLength.Text = RoundNum(udtSetting.LBDartLength * udtGlobal.dUnits).ToString
      cmbFUDartLength.Text = RoundNum(udtSetting.UFDartLength * udtGlobal.dUnits).ToString
      cmbBUDartLength.Text = RoundNum(udtSetting.UBDartLength * udtGlobal.dUnits).ToString

      cmbChestEase.Text = RoundNum(udtSetting.ChestEase * udtGlobal.dUnits).ToString
      cmbWaistEase.Text = RoundNum(udtSetting.WaistEase * udtGlobal.dUnits).ToString
      cmbHipEase.Text = RoundNum(udtSetting.HipEase * udtGlobal.dUnits).ToString
      cmbSideArmPoint.Text = RoundNum(udtSetting.SideArmPoint * udtGlobal.dUnits).ToString
      cmbRaiseWaist.Text = RoundNum(udtSetting.RaiseWaist * udtGlobal.dUnits).ToString

      ' chkCollarBand is set before the collar band width and height combos are filled.
      chkCollarBand.Checked = udtStyle.CollarBand
      '11/23/02 updated collar band controls
      cmbCollarPoints.Text = RoundNum(udtSetting.CollarPoint * udtGlobal.dUnits).ToString
      cmbCollarSpread.Text = RoundNum(udtSetting.CollarSpread * udtGlobal.dUnits).ToString
      cmbCollar.Text = RoundNum(udtSetting.CollarWidth * udtGlobal.dUnits).ToString
      'Updated Collar Band Width combo boxes for various units 1.2.07
      cmbCollarBandWidth.Text = RoundNum(udtSetting.CollarBandWidth * udtGlobal.dUnits).ToString
      cmbCollarBandHeight.Text = RoundNum(udtSetting.CollarBandHeight * udtGlobal.dUnits).ToString

      cmbNotchWidth.Text = RoundNum(udtSetting.NotchWidth * udtGlobal.dUnits).ToString
      cmbNotchDepth.Text = RoundNum(udtSetting.NotchDepth * udtGlobal.dUnits).ToString
      ' NotchAngle is shown as stored, with no unit factor applied.
      cmbNotchAngle.Text = udtSetting.NotchAngle.ToString
      cmbPeakDepth.Text = RoundNum(udtSetting.PeakDepth * udtGlobal.dUnits).ToString
      cmbLPocketHeight.Text = RoundNum(udtSetting.LPocketHeight * udtGlobal.dUnits).ToString

      cmbSleeveLength.Text = RoundNum(udtSetting.SleeveLength * udtGlobal.dUnits).ToString
      cmbSleeveCuffWidth.Text = RoundNum(udtSetting.SleeveCuffWidth * udtGlobal.dUnits).ToString
      cmbSleeveCuffLength.Text = RoundNum(udtSetting.SleeveCuffLength * udtGlobal.dUnits).ToString
      '2/1/2005 add hem cir to load sleeve controls
      cmbSleeveHemCir.Text = RoundNum(udtSetting.SleeveHemCir * udtGlobal.dUnits).ToString
      cmbSleeveCapHeight.Text = RoundNum(udtSetting.SleeveCapHeight * udtGlobal.dUnits).ToString
      cmbSleeveGathers.Text = RoundNum(udtSetting.SleeveGathers * udtGlobal.dUnits).ToString
      ' The sleeve flare is shown as a whole number through CInt, unlike the other sleeve values
      ' that go through RoundNum.
      cmbSleeveFlare.Text = CInt(udtSetting.SleeveFlare * udtGlobal.dUnits).ToString
      cmbSleevePleatWidth.Text = RoundNum(udtSetting.SleevePleatWidth * udtGlobal.dUnits).ToString


      ' Cap ease comes from the global gdCapDiff, not from udtSetting, converted the same way as
      ' the lengths.
      lblCapEase.Text = RoundNum(gdCapDiff * udtGlobal.dUnits).ToString

      ' This replaces the cmbLength text set from Cb plus FinLength above, so the pants finished
      ' length is what the combo holds when loading ends.
      cmbLength.Text = CInt(udtSetting.PantsFinLength * udtGlobal.dUnits).ToString

      cmbHemCir.Text = CInt(udtSetting.PantHemCir * udtGlobal.dUnits).ToString

      ' This likewise replaces the cmbFlare text set from HemFlare above with PantFlare.
      cmbFlare.Text = CInt(udtSetting.PantFlare * udtGlobal.dUnits).ToString

      cmbCuffWidth.Text = RoundNum(udtSetting.PantCuffWidth * udtGlobal.dUnits).ToString

      cmbGodetHeight.Text = RoundNum(udtSetting.GodetHeight * udtGlobal.dUnits).ToString

      cmbGodetWidth.Text = RoundNum(udtSetting.GodetWidth * udtGlobal.dUnits).ToString
      cmbRuffleWidth.Text = RoundNum(udtSetting.RuffleWidth * udtGlobal.dUnits).ToString

      cmbRuffleGathers.Text = RoundNum(udtSetting.RuffleGathers * udtGlobal.dUnits).ToString

      cmbCrotchEase.Text = RoundNum(udtSetting.CrotchEase * udtGlobal.dUnits).ToString

      'Update the Style Form with argument saved setting information.
      If chkFYoke IsNot Nothing Then chkFYoke.Checked = udtStyle.FYoke
      ' The same guard applies to the yoke checkboxes.
      If chkBYoke IsNot Nothing Then chkBYoke.Checked = udtStyle.BYoke

      ' 12/19/02 previous code caused alphabetically sorted combos to jump to the
      ' wrong place when a previously created pattern is reloaded.  By setting the 
      ' properties below to the stored name of the previous style rather than calling
      ' the GetStyleName() routine and testing for 32000, we avoid the problem and
      ' also avoid erraneously returning a zero when the names do not match when we
      ' start adding additional entries for subsequent patterns in the GetStyleName routine.
      ' This also avoids adding additional, error prone code to every function in the program.
      lstMainStyles.SelectedItem = udtStyleText.UStyle

      ' The list is matched by the stored style name text rather than by a numeric index.
      lstFNeckStyles.SelectedItem = udtStyleText.FNeckline

      'Update the BNeckBtns array of radio buttons
      If BNeckBtns(udtStyle.BNeckline) IsNot Nothing Then BNeckBtns(udtStyle.BNeckline).Checked = True

      'Update the YokeSeam collection array
      If YokeStyleBtns(udtStyle.YokeStyle) IsNot Nothing Then YokeStyleBtns(udtStyle.YokeStyle).Checked = True
      ' Each button array is indexed directly by the stored style value. A value past the array
      ' bounds throws and jumps to the Catch, so every control after it keeps its previous state.
      If YokeSeamBtns(udtStyle.YokeSeam) IsNot Nothing Then YokeSeamBtns(udtStyle.YokeSeam).Checked = True

      'Update the WaistFit collection array
      If WaistFitBtns(udtStyle.WaistFit) IsNot Nothing Then WaistFitBtns(udtStyle.WaistFit).Checked = True

      'Update the UClosure Array of radio buttons
      If UClosureBtns(udtStyle.UClosure) IsNot Nothing Then UClosureBtns(udtStyle.UClosure).Checked = True

      'Update the BClosure Array of radio buttons
      If BClosureBtns(udtStyle.BClosure) IsNot Nothing Then BClosureBtns(udtStyle.BClosure).Checked = True

      'Update the ULength Array of radio buttons
      If ULengthBtns(udtStyle.ULength) IsNot Nothing Then ULengthBtns(udtStyle.ULength).Checked = True
      'Update front and rear dart buttons.
      If UFDartBtns(udtStyle.FDarts) IsNot Nothing Then UFDartBtns(udtStyle.FDarts).Checked = True
      If UBDartBtns(udtStyle.BDarts) IsNot Nothing Then UBDartBtns(udtStyle.BDarts).Checked = True

      ' The torso dart buttons are indexed by the number of darts, not by a style code.
      If FTorsoDartBtns(udtStyle.NumFTorsoDarts) IsNot Nothing Then FTorsoDartBtns(udtStyle.NumFTorsoDarts).Checked = True
      If BTorsoDartBtns(udtStyle.NumBTorsoDarts) IsNot Nothing Then BTorsoDartBtns(udtStyle.NumBTorsoDarts).Checked = True

      'Update the HemShape Collection array of radio buttons
      If HemShapeBtns(udtStyle.HemShape) IsNot Nothing Then HemShapeBtns(udtStyle.HemShape).Checked = True

      'Update the Hemline Collection array of radio buttons
      If HemBtns(udtStyle.HemlineTreatment) IsNot Nothing Then HemBtns(udtStyle.HemlineTreatment).Checked = True

      'Update the HemlineSweep Array of radio buttons
      If HemSweepBtns(udtStyle.HemlineSweep) IsNot Nothing Then HemSweepBtns(udtStyle.HemlineSweep).Checked = True
      'Update the GodetStyle Array of radio buttons
      If GodetStyleBtns(udtStyle.GodetStyle) IsNot Nothing Then GodetStyleBtns(udtStyle.GodetStyle).Checked = True
      ' The midriff buttons follow the same direct indexing by stored value as the arrays above.
      If MidriffBtns(udtStyle.MidriffStyle) IsNot Nothing Then MidriffBtns(udtStyle.MidriffStyle).Checked = True

      'Update the Collar Style list.
      lstCollarStyles.SelectedItem = udtStyleText.CollarStyle

      'Update the CollarRollType Array of radio buttons
      If CollarRollBtns(udtStyle.CollarRollType) IsNot Nothing Then CollarRollBtns(udtStyle.CollarRollType).Checked = True
      'Update the CollarStyleLine Array of radio buttons
      If CollarStyleBtns(udtStyle.CollarStyleLine) IsNot Nothing Then CollarStyleBtns(udtStyle.CollarStyleLine).Checked = True
      'Update the Lapel Array of radio buttons   
      If LapelBtns(udtStyle.LapelStyle) IsNot Nothing Then LapelBtns(udtStyle.LapelStyle).Checked = True
      'Update the LapelShape Array or radio buttons
      If LapelShapeBtns(udtStyle.LapelShape) IsNot Nothing Then LapelShapeBtns(udtStyle.LapelShape).Checked = True

      'Update the CollarNotch Array or radio buttons
      If udtStyle.FNeckline = 11 Then
        ' Only FNeckline 11 uses CollarNotchBtns and only 12 uses CollarShawlNotchBtns. For any
        ' other neckline, neither notch array is touched.
        If CollarNotchBtns(udtStyle.NotchShape) IsNot Nothing Then CollarNotchBtns(udtStyle.NotchShape).Checked = True
      ElseIf udtStyle.FNeckline = 12 Then
        If CollarShawlNotchBtns(udtStyle.NotchShape) IsNot Nothing Then CollarShawlNotchBtns(udtStyle.NotchShape).Checked = True
      End If

      'Update the LPockets Array of radio buttons
      If LPockets(udtStyle.LPocket) IsNot Nothing Then LPockets(udtStyle.LPocket).Checked = True
      'Update the Pocket style combo boxes.
      cmbPocket(1).SelectedIndex = udtStyle.Pocket1
      ' The pocket combos are addressed from 1 to 8 to match Pocket1 to Pocket8. Element 0 of
      ' cmbPocket is never set here.
      cmbPocket(2).SelectedIndex = udtStyle.Pocket2
      cmbPocket(3).SelectedIndex = udtStyle.Pocket3
      cmbPocket(4).SelectedIndex = udtStyle.Pocket4
      cmbPocket(5).SelectedIndex = udtStyle.Pocket5
      cmbPocket(6).SelectedIndex = udtStyle.Pocket6
      cmbPocket(7).SelectedIndex = udtStyle.Pocket7
      cmbPocket(8).SelectedIndex = udtStyle.Pocket8

      'Update the Pocket height combo boxes.
      cmbPocketHeight(1).Text = RoundNum(udtSetting.PktHeight1 * udtGlobal.dUnits).ToString
      ' Pocket heights and widths go through the same dUnits conversion and RoundNum, so they show
      ' as decimals in either unit.
      cmbPocketHeight(2).Text = RoundNum(udtSetting.PktHeight2 * udtGlobal.dUnits).ToString
      cmbPocketHeight(3).Text = RoundNum(udtSetting.PktHeight3 * udtGlobal.dUnits).ToString
      cmbPocketHeight(4).Text = RoundNum(udtSetting.PktHeight4 * udtGlobal.dUnits).ToString
      cmbPocketHeight(5).Text = RoundNum(udtSetting.PktHeight5 * udtGlobal.dUnits).ToString
      cmbPocketHeight(6).Text = RoundNum(udtSetting.PktHeight6 * udtGlobal.dUnits).ToString
      cmbPocketHeight(7).Text = RoundNum(udtSetting.PktHeight7 * udtGlobal.dUnits).ToString
      cmbPocketHeight(8).Text = RoundNum(udtSetting.PktHeight8 * udtGlobal.dUnits).ToString

      'Update the Pocket width combo boxes.
      cmbPocketWidth(1).Text = RoundNum(udtSetting.PktWidth1 * udtGlobal.dUnits).ToString
      cmbPocketWidth(2).Text = RoundNum(udtSetting.PktWidth2 * udtGlobal.dUnits).ToString
      cmbPocketWidth(3).Text = RoundNum(udtSetting.PktWidth3 * udtGlobal.dUnits).ToString
      cmbPocketWidth(4).Text = RoundNum(udtSetting.PktWidth4 * udtGlobal.dUnits).ToString
      cmbPocketWidth(5).Text = RoundNum(udtSetting.PktWidth5 * udtGlobal.dUnits).ToString
      cmbPocketWidth(6).Text = RoundNum(udtSetting.PktWidth6 * udtGlobal.dUnits).ToString
      cmbPocketWidth(7).Text = RoundNum(udtSetting.PktWidth7 * udtGlobal.dUnits).ToString
      cmbPocketWidth(8).Text = RoundNum(udtSetting.PktWidth8 * udtGlobal.dUnits).ToString

      'Update the Sleeve Style list.
      lstSleeveStyles.SelectedItem = udtStyleText.SleeveStyle

      'Update the sleeve cuff style list.
      lstSleeveCuffStyles.SelectedItem = udtStyleText.SleeveCuff


      'Update the SleeveSeam Array of radio buttons
      If SleeveSeamBtns(udtStyle.SleeveSeam) IsNot Nothing Then SleeveSeamBtns(udtStyle.SleeveSeam).Checked = True
      'Update the SleeveHemShape Array of radio buttons
      If SleeveHemShapeBtns(udtStyle.SleeveHemShape) IsNot Nothing Then SleeveHemShapeBtns(udtStyle.SleeveHemShape).Checked = True
      'Update the Sleeve Placket array of radio buttons
      If SleevePlacketBtns(udtStyle.SleevePlacket) IsNot Nothing Then SleevePlacketBtns(udtStyle.SleevePlacket).Checked = True
      'Update the SleeveLength Array of radio buttons
      If SleeveLengthBtns(udtStyle.SleeveLenOption) IsNot Nothing Then SleeveLengthBtns(udtStyle.SleeveLenOption).Checked = True
      'Update the Sleeve Godet array of radio buttons
      If SleeveGodetBtns(udtStyle.SleeveGodetStyle) IsNot Nothing Then SleeveGodetBtns(udtStyle.SleeveGodetStyle).Checked = True

      'PANTS STYLE FORM
      'Update the Pants form control values.

      'Update the PantStyle Array of radio buttons
      If PantStyleBtns(udtStyle.LStyle) IsNot Nothing Then PantStyleBtns(udtStyle.LStyle).Checked = True

      'Update the CrotchCut Array of radio buttons
      If CrotchCutBtns(udtStyle.CrotchCut) IsNot Nothing Then CrotchCutBtns(udtStyle.CrotchCut).Checked = True
      ' HemBtns gets a second Checked = True just below, from PantsHemline. The earlier check from
      ' HemlineTreatment is not cleared here.
      If PantLegStyleBtns(udtStyle.PantLegStyle) IsNot Nothing Then PantLegStyleBtns(udtStyle.PantLegStyle).Checked = True

      'Update the PantsHemline Array of radio buttons
      If HemBtns(udtStyle.PantsHemline) IsNot Nothing Then HemBtns(udtStyle.PantsHemline).Checked = True

      'Fix Issue #59 - Pants Hemline
      'Update the PantsLength Array of radio buttons
      If PantLengthBtns(udtStyle.PantLenOption) IsNot Nothing Then PantLengthBtns(udtStyle.PantLenOption).Checked = True

      ' Depending on what's been selected in the prev. screen, we set the values of the Neck Point < point of shoulder > accordingly
      If udtSetting.NeckPoint = 0 Then
        ' FNeckPoint always ends up as -NeckPoint and BNeckPoint as NeckPoint, whatever the sign.
        ' For example, 0.5 gives front -0.5 and back 0.5, and -0.5 gives front 0.5 and back -0.5.
        ' These stay in stored units, not multiplied by dUnits.
        udtSetting.FNeckPoint = 0
        udtSetting.BNeckPoint = 0
      ElseIf udtSetting.NeckPoint > 0 Then
        udtSetting.FNeckPoint = -udtSetting.NeckPoint
        udtSetting.BNeckPoint = udtSetting.NeckPoint
      ElseIf udtSetting.NeckPoint < 0 Then
        udtSetting.FNeckPoint = Math.Abs(udtSetting.NeckPoint)
        udtSetting.BNeckPoint = udtSetting.NeckPoint
      End If

      ' Depending on what's been selected in the prev. screen, we set the values of the Shoulder Point accordingly
      If udtSetting.ShoulderPoint = 0 Then
        ' This mirrors the neck split: FShoulderPoint becomes -ShoulderPoint and BShoulderPoint
        ' becomes ShoulderPoint. For example, 0.25 gives front -0.25 and back 0.25. Both offsets
        ' are written before the modComboSettings calls below run.
        udtSetting.FShoulderPoint = 0
        udtSetting.BShoulderPoint = 0
      ElseIf udtSetting.ShoulderPoint > 0 Then
        udtSetting.FShoulderPoint = -udtSetting.ShoulderPoint
        udtSetting.BShoulderPoint = udtSetting.ShoulderPoint
      ElseIf udtSetting.ShoulderPoint < 0 Then
        udtSetting.FShoulderPoint = Math.Abs(udtSetting.ShoulderPoint)
        udtSetting.BShoulderPoint = udtSetting.ShoulderPoint
      End If
      'Call the extended versions.
      modComboSettings.SetComboShoulderHeight()
      modComboSettings.SetComboShoulderPoint()
      modComboSettings.SetComboNeckPoint()

      ' The pocket enabling runs only after all pocket styles, sizes and LPockets buttons have
      ' been loaded.
      EnablePocketSettings()
      ' 2/16/05 Allow lower pocket setting without requiring pockets otherwise.
      EnableLowerPockets()
      'Update gbLoadStyle Global.
      SetStyleOptions("Style")
      ' This reset sits after SetStyleOptions, so that call still runs with gbLoadStyle True.
      gbLoadStyle = False

    Catch ex As Exception
      ' The error is logged under this method's name and not rethrown, so the caller carries on
      ' with a partly filled screen.
      GeneralErrorNoDialog(MethodBase.GetCurrentMethod().Name, ex)
    End Try

  End Sub


    '******************************************************************************
    'Purpose: To load all input control for toddler styles.
    '******************************************************************************
    Friend Sub LoadToddlerControls()
        Try
            ' The flag is raised before any control is written and is cleared only after the last
            ' step succeeds.
            gbLoadStyle = True

            ' The stored stretch type is used directly as the list position.
            cmbStretch.SelectedIndex = udtSetting.StretchType 'toddler

            ' Neck, crotch and chest offsets are shown as stored, without conversion by dUnits or
            ' rounding.
            seFNeckUpDown.Text = udtSetting.FNeckHeight.ToString 'toddler
            seFNeckLeftRight.Text = udtSetting.FNeckWidth.ToString

            seBNeckUpDown.Text = udtSetting.BNeckHeight.ToString
            seBNeckLeftRight.Text = udtSetting.BNeckWidth.ToString

            seFPantUpDown.Text = udtSetting.FCrotchHeight.ToString
            seFPantLeftRight.Text = udtSetting.FCrotchWidth.ToString

            seBPantUpDown.Text = udtSetting.BCrotchHeight.ToString
            seBPantLeftRight.Text = udtSetting.BCrotchWidth.ToString

            seFArmUpDown.Text = udtSetting.FChestLevel.ToString
            seFArmLeftRight.Text = udtSetting.FChestWidth.ToString

            seBArmUpDown.Text = udtSetting.BChestLevel.ToString
            seBArmLeftRight.Text = udtSetting.BChestWidth.ToString

            ' Seam allowance text comes from GetSeamsByUnits rather than the dUnits-and-RoundNum
            ' pattern used below.
            cmbSeams.Text = GetSeamsByUnits()

            ' Stored values are multiplied by udtGlobal.dUnits and then rounded. For example, with
            ' dUnits = 2, a stored 1.25 is shown as RoundNum(2.5).
            cmbHemWidth.Text = RoundNum(udtSetting.HemWidth * udtGlobal.dUnits).ToString
            cmbFNeckDepth.Text = RoundNum(udtSetting.FNeckDepth * udtGlobal.dUnits).ToString

            cmbBNeckDepth.Text = RoundNum(udtSetting.BNeckDepth * udtGlobal.dUnits).ToString
            cmbNeckWidth.Text = RoundNum(udtSetting.NeckWidth * udtGlobal.dUnits).ToString

            cmbArmhole.Text = RoundNum(udtSetting.ArmDropSetting * udtGlobal.dUnits).ToString
            cmbChestEase.Text = RoundNum(udtSetting.ChestEase * udtGlobal.dUnits).ToString

            cmbWaistEase.Text = RoundNum(udtSetting.WaistEase * udtGlobal.dUnits).ToString
            cmbCollar.Text = RoundNum(udtSetting.CollarWidth * udtGlobal.dUnits).ToString

            cmbCollarBandWidth.Text = RoundNum(udtSetting.CollarBandWidth * udtGlobal.dUnits).ToString
            cmbCollarBandHeight.Text = RoundNum(udtSetting.CollarBandHeight * udtGlobal.dUnits).ToString

            cmbLPocketHeight.Text = RoundNum(udtSetting.LPocketHeight * udtGlobal.dUnits).ToString
            cmbSleeveLength.Text = RoundNum(udtSetting.SleeveLength * udtGlobal.dUnits).ToString

            cmbSleeveCuffWidth.Text = RoundNum(udtSetting.SleeveCuffWidth * udtGlobal.dUnits).ToString
            cmbSleeveCuffLength.Text = RoundNum(udtSetting.SleeveCuffLength * udtGlobal.dUnits).ToString

            cmbSleeveHemCir.Text = RoundNum(udtSetting.SleeveHemCir * udtGlobal.dUnits).ToString
            cmbSleeveCapHeight.Text = RoundNum(udtSetting.SleeveCapHeight * udtGlobal.dUnits).ToString
            ' The cap ease label reads the global gdCapDiff, not a udtSetting field.
            lblCapEase.Text = RoundNum(gdCapDiff * udtGlobal.dUnits).ToString

            cmbCrotchEase.Text = RoundNum(udtSetting.CrotchEase * udtGlobal.dUnits).ToString
            cmbCrotchWidth.Text = RoundNum(udtSetting.CrotchWidth * udtGlobal.dUnits).ToString

            ' CInt rounds to a whole number, with halves going to the even number (2.5 gives 2,
            ' 3.5 gives 4). Fields filled this way never show fractions, unlike the RoundNum
            ' fields.
            cmbLength.Text = CInt(udtSetting.FinLength * udtGlobal.dUnits).ToString
            cmbSkirtLength.Text = CInt(udtSetting.FinLength * udtGlobal.dUnits).ToString

            cmbButton.Text = RoundNum(udtSetting.ButtonWidth * udtGlobal.dUnits).ToString
            cmbSkirtGathers.Text = RoundNum(udtSetting.SkirtGathers * udtGlobal.dUnits).ToString

            cmbPleatWidth.Text = CInt(udtSetting.PleatWidth * udtGlobal.dUnits).ToString
            cmbPantLength.Text = CInt(udtSetting.PantsFinLength * udtGlobal.dUnits).ToString

            cmbFCrotchExt.Text = RoundNum(udtSetting.FCrotchExt * udtGlobal.dUnits).ToString
            cmbBCrotchExt.Text = RoundNum(udtSetting.BCrotchExt * udtGlobal.dUnits).ToString

            cmbHemCir.Text = CInt(udtSetting.PantHemCir * udtGlobal.dUnits).ToString
            cmbWaistband.Text = RoundNum(udtSetting.WaistbandWidth * udtGlobal.dUnits).ToString

            cmbKneeDepth.Text = RoundNum(udtSetting.KneeDepth * udtGlobal.dUnits).ToString 'toddler
            cmbKneeWidth.Text = RoundNum(udtSetting.KneeCir * udtGlobal.dUnits).ToString 'toddler

            ' The style names must match udtStyleText.UStyle exactly. Only these pant-type styles
            ' show PantFlare; every other style shows HemFlare in the same box.
            Select Case udtStyleText.UStyle
                Case "Classic Pants", "Jeans", "Jumpsuit", "Playsuit", "Skort"
                    cmbFlare.Text = CInt(udtSetting.PantFlare * udtGlobal.dUnits).ToString
                Case Else
                    cmbFlare.Text = CInt(udtSetting.HemFlare * udtGlobal.dUnits).ToString
            End Select

            cmbRuffleWidth.Text = RoundNum(udtSetting.RuffleWidth * udtGlobal.dUnits).ToString
            cmbRuffleGathers.Text = RoundNum(udtSetting.RuffleGathers * udtGlobal.dUnits).ToString
            cmbFootLength.Text = RoundNum(udtSetting.FootLength * udtGlobal.dUnits).ToString


            ' These check boxes are set only when they exist.
            If chkCfBoxPleat IsNot Nothing Then chkCfBoxPleat.Checked = udtStyle.CFBoxPleat
            If chkCbBoxPleat IsNot Nothing Then chkCbBoxPleat.Checked = udtStyle.CbBoxPleat
            If chkShoulderPlacket IsNot Nothing Then chkShoulderPlacket.Checked = udtStyle.ShoulderPlacket

            ' The saved style names select the list entries whose items equal them.
            lstMainStyles.SelectedItem = udtStyleText.UStyle
            lstCollarStyles.SelectedItem = udtStyleText.CollarStyle
            lstSleeveStyles.SelectedItem = udtStyleText.SleeveStyle
            lstSleeveCuffStyles.SelectedItem = udtStyleText.SleeveCuff
            lstFNeckStyles.SelectedItem = udtStyleText.FNeckline

            ' Each stored style value is used directly as an index into its button array. Empty
            ' entries are skipped, but an index outside the array throws. Control then goes to the
            ' Catch block, and all later steps are skipped.
            If UClosureBtns(udtStyle.UClosure) IsNot Nothing Then UClosureBtns(udtStyle.UClosure).Checked = True
            If WaistBtns(udtStyle.LWaist) IsNot Nothing Then WaistBtns(udtStyle.LWaist).Checked = True
            If DressSkirtBtns(udtStyle.LStyle) IsNot Nothing Then DressSkirtBtns(udtStyle.LStyle).Checked = True
            If SkirtYokeBtns(udtStyle.LYoke) IsNot Nothing Then SkirtYokeBtns(udtStyle.LYoke).Checked = True
            If HemSweepBtns(udtStyle.HemlineSweep) IsNot Nothing Then HemSweepBtns(udtStyle.HemlineSweep).Checked = True
            If HemBtns(udtStyle.HemlineTreatment) IsNot Nothing Then HemBtns(udtStyle.HemlineTreatment).Checked = True


            If PantLegStyleBtns(udtStyle.PantLegStyle) IsNot Nothing Then PantLegStyleBtns(udtStyle.PantLegStyle).Checked = True
            If PantLengthBtns(udtStyle.PantLenOption) IsNot Nothing Then PantLengthBtns(udtStyle.PantLenOption).Checked = True

            If LeotardLegCutBtns(udtStyle.LeotardLegStyle) IsNot Nothing Then LeotardLegCutBtns(udtStyle.LeotardLegStyle).Checked = True
            If SleeveSeamBtns(udtStyle.SleeveSeam) IsNot Nothing Then SleeveSeamBtns(udtStyle.SleeveSeam).Checked = True

            If LPockets(udtStyle.LPocket) IsNot Nothing Then LPockets(udtStyle.LPocket).Checked = True

            ' Pocket combos are indexed 1 to 8. The stored pocket values are used as list
            ' positions.
            cmbPocket(1).SelectedIndex = udtStyle.Pocket1
            cmbPocket(2).SelectedIndex = udtStyle.Pocket2
            cmbPocket(3).SelectedIndex = udtStyle.Pocket3
            cmbPocket(4).SelectedIndex = udtStyle.Pocket4
            cmbPocket(5).SelectedIndex = udtStyle.Pocket5
            cmbPocket(6).SelectedIndex = udtStyle.Pocket6
            cmbPocket(7).SelectedIndex = udtStyle.Pocket7
            cmbPocket(8).SelectedIndex = udtStyle.Pocket8


            cmbPocketHeight(1).Text = RoundNum(udtSetting.PktHeight1 * udtGlobal.dUnits).ToString
            cmbPocketHeight(2).Text = RoundNum(udtSetting.PktHeight2 * udtGlobal.dUnits).ToString
            cmbPocketHeight(3).Text = RoundNum(udtSetting.PktHeight3 * udtGlobal.dUnits).ToString
            cmbPocketHeight(4).Text = RoundNum(udtSetting.PktHeight4 * udtGlobal.dUnits).ToString
            cmbPocketHeight(5).Text = RoundNum(udtSetting.PktHeight5 * udtGlobal.dUnits).ToString
            cmbPocketHeight(6).Text = RoundNum(udtSetting.PktHeight6 * udtGlobal.dUnits).ToString
            cmbPocketHeight(7).Text = RoundNum(udtSetting.PktHeight7 * udtGlobal.dUnits).ToString
            cmbPocketHeight(8).Text = RoundNum(udtSetting.PktHeight8 * udtGlobal.dUnits).ToString

            cmbPocketWidth(1).Text = RoundNum(udtSetting.PktWidth1 * udtGlobal.dUnits).ToString
            cmbPocketWidth(2).Text = RoundNum(udtSetting.PktWidth2 * udtGlobal.dUnits).ToString
            cmbPocketWidth(3).Text = RoundNum(udtSetting.PktWidth3 * udtGlobal.dUnits).ToString
            cmbPocketWidth(4).Text = RoundNum(udtSetting.PktWidth4 * udtGlobal.dUnits).ToString
            cmbPocketWidth(5).Text = RoundNum(udtSetting.PktWidth5 * udtGlobal.dUnits).ToString
            cmbPocketWidth(6).Text = RoundNum(udtSetting.PktWidth6 * udtGlobal.dUnits).ToString
            cmbPocketWidth(7).Text = RoundNum(udtSetting.PktWidth7 * udtGlobal.dUnits).ToString
            cmbPocketWidth(8).Text = RoundNum(udtSetting.PktWidth8 * udtGlobal.dUnits).ToString

            ' Both neck points are reset on every load, before the pocket and style option
            ' routines run.
            udtSetting.FNeckPoint = 0
            udtSetting.BNeckPoint = 0

            ' This runs only after every pocket type, height and width has been loaded, so it sees
            ' the saved selections.
            EnablePocketSettings()
            SetToddlerStyleOptions("Style")

            gbLoadStyle = False

        Catch ex As Exception
            ' The current method name is passed to the error routine, which reports the error
            ' without a dialog.
            Dim sMsg As String = Reflection.MethodBase.GetCurrentMethod().Name
            GeneralErrorNoDialog(sMsg, ex)
        End Try
    End Sub


    '****************************************************************
    'Routine Name: LoadInfantControls
    'Created 12/4/2010
    'Purpose: Load all of the Clother control values on the form
    '****************************************************************************
    Friend Sub LoadInfantControls()
        Try
            '************************************************************************
            'If in the process of loading a file, make sure events do not fire
            '***********************************************************************
            gbLoadStyle = True
            
            ' The stored value is a list position, so the item order in cmbStretch must match it.
            cmbStretch.SelectedIndex = udtSetting.StretchType
            
            ' These spin edits take the stored values as they are, with no unit conversion or
            ' rounding, unlike the combo boxes below.
            seFNeckUpDown.Text = udtSetting.FNeckHeight.ToString
            seFNeckLeftRight.Text = udtSetting.FNeckWidth.ToString
            seBNeckUpDown.Text = udtSetting.BNeckHeight.ToString
            seBNeckLeftRight.Text = udtSetting.BNeckWidth.ToString
            seFPantUpDown.Text = udtSetting.FCrotchHeight.ToString
            seFPantLeftRight.Text = udtSetting.FCrotchWidth.ToString
            seBPantUpDown.Text = udtSetting.BCrotchHeight.ToString
            seBPantLeftRight.Text = udtSetting.BCrotchWidth.ToString
            seFArmUpDown.Text = udtSetting.FChestLevel.ToString
            seFArmLeftRight.Text = udtSetting.FChestWidth.ToString
            seBArmUpDown.Text = udtSetting.BChestLevel.ToString
            seBArmLeftRight.Text = udtSetting.BChestWidth.ToString
            cmbSeams.Text = GetSeamsByUnits
            
            ' Stored sizes are multiplied by dUnits for display, then rounded. For example, a
            ' width of 2 with dUnits 2.5 gives 5 before RoundNum.
            cmbHemWidth.Text = CStr(RoundNum(udtSetting.HemWidth * udtGlobal.dUnits))
            cmbChestEase.Text = CStr(RoundNum(udtSetting.ChestEase * udtGlobal.dUnits))
            cmbCrotchEase.Text = CStr(RoundNum(udtSetting.CrotchEase * udtGlobal.dUnits))
            cmbFNeckDepth.Text = CStr(RoundNum(udtSetting.FNeckDepth * udtGlobal.dUnits))
            cmbBNeckDepth.Text = CStr(RoundNum(udtSetting.BNeckDepth * udtGlobal.dUnits))
            cmbNeckWidth.Text = CStr(RoundNum(udtSetting.NeckWidth * udtGlobal.dUnits))
            cmbSkirtGathers.Text = CStr(RoundNum(udtSetting.SkirtGathers * udtGlobal.dUnits))
            cmbRuffleWidth.Text = CStr(RoundNum(udtSetting.RuffleWidth * udtGlobal.dUnits))
            cmbRuffleGathers.Text = CStr(RoundNum(udtSetting.RuffleGathers * udtGlobal.dUnits))
            ' CInt gives a whole number with banker's rounding rather than RoundNum. For example,
            ' 10.5 shows as 10 and 11.5 as 12.
            cmbLength.Text = CInt(udtSetting.FinLength * udtGlobal.dUnits).ToString
            cmbButton.Text = CStr(RoundNum(udtSetting.ButtonWidth * udtGlobal.dUnits))
            cmbArmhole.Text = CStr(RoundNum(udtSetting.ArmDropSetting * udtGlobal.dUnits))
            cmbWaistband.Text = CStr(RoundNum(udtSetting.WaistbandWidth * udtGlobal.dUnits))
            cmbFootLength.Text = CStr(RoundNum(udtSetting.FootLength * udtGlobal.dUnits))
            cmbCollar.Text = CStr(RoundNum(udtSetting.CollarWidth * udtGlobal.dUnits))
            cmbCollarBandWidth.Text = CStr(RoundNum(udtSetting.CollarBandWidth * udtGlobal.dUnits))
            cmbCollarBandHeight.Text = CStr(RoundNum(udtSetting.CollarBandHeight * udtGlobal.dUnits))
            cmbLPocketHeight.Text = CStr(RoundNum(udtSetting.LPocketHeight * udtGlobal.dUnits))
            cmbSleeveLength.Text = CStr(RoundNum(udtSetting.SleeveLength * udtGlobal.dUnits))
            cmbSleeveHemCir.Text = CStr(RoundNum(udtSetting.SleeveHemCir * udtGlobal.dUnits))
            cmbSleeveCuffWidth.Text = CStr(RoundNum(udtSetting.SleeveCuffWidth * udtGlobal.dUnits))
            cmbSleeveCuffLength.Text = CStr(RoundNum(udtSetting.SleeveCuffLength * udtGlobal.dUnits))
            cmbSleeveCapHeight.Text = CStr(RoundNum(udtSetting.SleeveCapHeight * udtGlobal.dUnits))
            ' Taken from gdCapDiff rather than udtSetting, so it shows whatever that global holds
            ' at load time.
            lblCapEase.Text = CStr(RoundNum(gdCapDiff * udtGlobal.dUnits))
            ' Whole-number display like the finished length, using CInt rather than RoundNum.
            cmbPantLength.Text = CInt(udtSetting.PantsFinLength * udtGlobal.dUnits).ToString
            cmbFCrotchExt.Text = CStr(RoundNum(udtSetting.FCrotchExt * udtGlobal.dUnits))
            cmbBCrotchExt.Text = CStr(RoundNum(udtSetting.BCrotchExt * udtGlobal.dUnits))

            'Costume Styles
            If chkLapShoulder IsNot Nothing Then
                chkLapShoulder.Checked = udtStyle.LappedShoulder
            End If

            If chkShoulderPlacket IsNot Nothing Then
                chkShoulderPlacket.Checked = udtStyle.ShoulderPlacket
            End If

            lstMainStyles.SelectedItem = udtStyleText.UStyle
            lstCollarStyles.SelectedItem = udtStyleText.CollarStyle
            lstSleeveStyles.SelectedItem = udtStyleText.SleeveStyle
            lstSleeveCuffStyles.SelectedItem = udtStyleText.SleeveCuff
            lstFNeckStyles.SelectedItem = udtStyleText.FNeckline
            ' The stored value is used as an array index. A missing button is skipped, but an
            ' index outside the array throws, and the rest of the load is abandoned in the catch.
            If UClosureBtns(udtStyle.UClosure) IsNot Nothing Then
                UClosureBtns(udtStyle.UClosure).Checked = True
            End If

            If DressSkirtBtns(udtStyle.LStyle) IsNot Nothing Then
                DressSkirtBtns(udtStyle.LStyle).Checked = True
            End If

            If HemBtns(udtStyle.HemlineTreatment) IsNot Nothing Then
                HemBtns(udtStyle.HemlineTreatment).Checked = True
            End If

            If LPockets(udtStyle.LPocket) IsNot Nothing Then
                LPockets(udtStyle.LPocket).Checked = True
            End If

            ' Pocket arrays are used from index 1 to 8 here, and index 0 is not touched.
            cmbPocket(1).SelectedIndex = udtStyle.Pocket1
            cmbPocket(2).SelectedIndex = udtStyle.Pocket2
            cmbPocket(3).SelectedIndex = udtStyle.Pocket3
            cmbPocket(4).SelectedIndex = udtStyle.Pocket4
            cmbPocket(5).SelectedIndex = udtStyle.Pocket5
            cmbPocket(6).SelectedIndex = udtStyle.Pocket6
            cmbPocket(7).SelectedIndex = udtStyle.Pocket7
            cmbPocket(8).SelectedIndex = udtStyle.Pocket8

            cmbPocketHeight(1).Text = CStr(RoundNum(udtSetting.PktHeight1 * udtGlobal.dUnits))
            cmbPocketHeight(2).Text = CStr(RoundNum(udtSetting.PktHeight2 * udtGlobal.dUnits))
            cmbPocketHeight(3).Text = CStr(RoundNum(udtSetting.PktHeight3 * udtGlobal.dUnits))
            cmbPocketHeight(4).Text = CStr(RoundNum(udtSetting.PktHeight4 * udtGlobal.dUnits))
            cmbPocketHeight(5).Text = CStr(RoundNum(udtSetting.PktHeight5 * udtGlobal.dUnits))
            cmbPocketHeight(6).Text = CStr(RoundNum(udtSetting.PktHeight6 * udtGlobal.dUnits))
            cmbPocketHeight(7).Text = CStr(RoundNum(udtSetting.PktHeight7 * udtGlobal.dUnits))
            cmbPocketHeight(8).Text = CStr(RoundNum(udtSetting.PktHeight8 * udtGlobal.dUnits))

            cmbPocketWidth(1).Text = CStr(RoundNum(udtSetting.PktWidth1 * udtGlobal.dUnits))
            cmbPocketWidth(2).Text = CStr(RoundNum(udtSetting.PktWidth2 * udtGlobal.dUnits))
            cmbPocketWidth(3).Text = CStr(RoundNum(udtSetting.PktWidth3 * udtGlobal.dUnits))
            cmbPocketWidth(4).Text = CStr(RoundNum(udtSetting.PktWidth4 * udtGlobal.dUnits))
            cmbPocketWidth(5).Text = CStr(RoundNum(udtSetting.PktWidth5 * udtGlobal.dUnits))
            cmbPocketWidth(6).Text = CStr(RoundNum(udtSetting.PktWidth6 * udtGlobal.dUnits))
            cmbPocketWidth(7).Text = CStr(RoundNum(udtSetting.PktWidth7 * udtGlobal.dUnits))
            cmbPocketWidth(8).Text = CStr(RoundNum(udtSetting.PktWidth8 * udtGlobal.dUnits))

            ' Zeroed on every load, whatever was stored, before the pocket and style routines run.
            udtSetting.FNeckPoint = 0
            udtSetting.BNeckPoint = 0

            Call EnablePocketSettings()

            SetInfantStyleOptions("Style")

            ' Cleared only after the pocket and style routines have run, so events they raise
            ' still see the loading flag.
            gbLoadStyle = False
        Catch ex As Exception
            ' Failures are logged under this routine's name with no dialog, and the caller is not
            ' told.
            GeneralErrorNoDialog(System.Reflection.MethodBase.GetCurrentMethod.Name, ex)
        End Try
    End Sub

End Module
