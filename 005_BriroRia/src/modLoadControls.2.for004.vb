' modLoadControls routines of modLoadControls.2.vb that 004 also compile (linked).
Imports DevExpress.XtraEditors

Partial Module modLoadControls

    ''' <summary>
    ''' Copies the stored settings (udtSetting), style choices (udtStyle, udtStyleText) and the Cb
    ''' measurement from udtMeas into the blouse editing controls. It then derives the front and
    ''' back neck and shoulder points from their single stored values and calls the routines that
    ''' adjust the dependent combos, pocket controls and style options. Stored lengths are
    ''' multiplied by udtGlobal.dUnits before display, so each converted box shows its value in the
    ''' current display units.
    ''' </summary>
    Friend Sub LoadBlouseControls()

        Try
            ' gbLoadStyle is True from here until the end of the load. The normal exit and the
            ' Catch both set it back to False, so this routine never returns with the flag still
            ' raised. SetStyleOptions at the end still runs while it is True.
            gbLoadStyle = True
            'main style settings
            cmbStretch.SelectedIndex = udtSetting.StretchType
            ' The four neck values and the four chest-level values are written as raw numbers,
            ' without the dUnits conversion the combos below use.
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
            ' Most sizes below follow one pattern: the stored value times dUnits, passed through
            ' RoundNum, then turned to text. For example, a HemWidth of 1.25 with dUnits 2 hands
            ' 2.5 to RoundNum.
            cmbHemWidth.Text = RoundNum(udtSetting.HemWidth * udtGlobal.dUnits).ToString
            cmbFacings.Text = RoundNum(udtSetting.FacingWidth * udtGlobal.dUnits).ToString
            ' The Nothing test skips a checkbox that has not been created. A missing box therefore
            ' raises no exception and does not abort the rest of the load.
            If Not IsNothing(chkCfBoxPleat) Then chkCfBoxPleat.Checked = udtStyle.CFBoxPleat
            If Not IsNothing(chkCbBoxPleat) Then chkCbBoxPleat.Checked = udtStyle.CbBoxPleat
            cmbLapelWidth.Text = RoundNum(udtSetting.LapelWidth * udtGlobal.dUnits).ToString
            ' The lapel angle is rounded but gets no dUnits factor, so it reads the same whatever
            ' the length units are.
            cmbLapelAngle.Text = RoundNum(udtSetting.LapelAngle).ToString
            cmbNotchPoint.Text = RoundNum(udtSetting.NotchPoint * udtGlobal.dUnits).ToString
            cmbButton.Text = RoundNum(udtSetting.ButtonWidth * udtGlobal.dUnits).ToString
            cmbFNeckDepth.Text = RoundNum(udtSetting.FNeckDepth * udtGlobal.dUnits).ToString
            cmbBNeckDepth.Text = RoundNum(udtSetting.BNeckDepth * udtGlobal.dUnits).ToString
            cmbNeckWidth.Text = RoundNum(udtSetting.NeckWidth * udtGlobal.dUnits).ToString
            cmbNeckPoint.Text = RoundNum(udtSetting.NeckPoint * udtGlobal.dUnits).ToString
            cmbArmhole.Text = RoundNum(udtSetting.ArmDropSetting * udtGlobal.dUnits).ToString
            ' Cb is rounded to a whole number by CInt before FinLength is added, and CInt rounds
            ' halves to the even neighbour. With Cb 16.5, FinLength 3 and dUnits 2.54, the result
            ' is (16 + 3) * 2.54 = 48.26, shown as "48".
            cmbLength.Text = CInt((CInt(udtMeas.Cb) + udtSetting.FinLength) * udtGlobal.dUnits).ToString
            ' Flare goes through CInt rather than RoundNum, so it always shows a whole number. A
            ' HemFlare of 2.5 with dUnits 1 shows "2", because the half rounds to the even
            ' neighbour.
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
            ' NotchAngle is written exactly as stored, with no rounding and no unit factor.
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
            ' Sleeve flare, like the body flare, is truncated to a whole number through CInt.
            cmbSleeveFlare.Text = CInt(udtSetting.SleeveFlare * udtGlobal.dUnits).ToString
            cmbSleevePleatWidth.Text = RoundNum(udtSetting.SleevePleatWidth * udtGlobal.dUnits).ToString
            ' The cap-ease label reads the module-level gdCapDiff rather than a udtSetting field,
            ' so it shows whatever that value holds when this routine runs.
            lblCapEase.Text = RoundNum(gdCapDiff * udtGlobal.dUnits).ToString
            'skirt control
            cmbGodetHeight.Text = RoundNum(udtSetting.GodetHeight * udtGlobal.dUnits).ToString
            cmbGodetWidth.Text = RoundNum(udtSetting.GodetWidth * udtGlobal.dUnits).ToString
            cmbRuffleWidth.Text = RoundNum(udtSetting.RuffleWidth * udtGlobal.dUnits).ToString
            cmbRuffleGathers.Text = RoundNum(udtSetting.RuffleGathers * udtGlobal.dUnits).ToString
            ' Front hem depth is likewise shown as a whole number through CInt.
            cmbFHemDepth.Text = CInt(udtSetting.FrontHemDepth * udtGlobal.dUnits).ToString
            'buttons/checkboxes
            If Not IsNothing(chkCollarBand) Then chkCollarBand.Checked = udtStyle.CollarBand
            If Not IsNothing(chkFYoke) Then chkFYoke.Checked = udtStyle.FYoke
            If Not IsNothing(chkBYoke) Then chkBYoke.Checked = udtStyle.BYoke
            If Not IsNothing(chkWaistCasing) Then chkWaistCasing.Checked = udtStyle.Casing
            'style listboxes
            lstMainStyles.SelectedItem = udtStyleText.UStyle
            lstFNeckStyles.SelectedItem = udtStyleText.FNeckline
            ' Each button group is indexed by the stored style number, and only the button at that
            ' number is checked. The Nothing test skips a slot that holds no button. Other buttons
            ' in the group are not cleared here. A number outside the group's range is not
            ' guarded, and if it raises, the Catch ends the load.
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
            ' Pocket slots are numbered 1 to 8. Slot n always takes its type index, height and
            ' width from the Pocket, PktHeight and PktWidth fields ending in n.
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
                ' NeckPoint is split into front and back values of opposite sign. A NeckPoint of
                ' 0.5 gives FNeckPoint -0.5 and BNeckPoint 0.5, and -0.5 gives FNeckPoint 0.5 and
                ' BNeckPoint -0.5. In every branch the front ends up as minus NeckPoint and the
                ' back as NeckPoint. These lines write to udtSetting itself, not just to controls.
                udtSetting.FNeckPoint = 0
                udtSetting.BNeckPoint = 0
            ElseIf udtSetting.NeckPoint > 0 Then
                udtSetting.FNeckPoint = -udtSetting.NeckPoint
                udtSetting.BNeckPoint = udtSetting.NeckPoint
            ElseIf udtSetting.NeckPoint < 0 Then
                udtSetting.FNeckPoint = Math.Abs(udtSetting.NeckPoint)
                udtSetting.BNeckPoint = udtSetting.NeckPoint
            End If
            ' The shoulder point uses the same rule: a ShoulderPoint of 1 gives FShoulderPoint -1
            ' and BShoulderPoint 1, and 0 sets both to 0.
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
            ' These three calls come after both splits, so any front or back point field they read
            ' already holds the values derived above.
            SetComboShoulderHeight()
            SetComboShoulderPoint()
            SetComboNeckPoint()

            'pocket navigation
            EnablePocketSettings()

            ' SetStyleOptions runs last, while gbLoadStyle is still True. The flag drops only
            ' after it returns.
            SetStyleOptions("Style")
            gbLoadStyle = False
        Catch ex As Exception
            ' The flag is cleared first so that a failure part way through does not leave it set.
            ' Controls filled before the failure keep their new values. If the failure came before
            ' the splits, the neck and shoulder front/back fields keep their earlier values.
            gbLoadStyle = False
            ' GetCurrentMethod().Name yields "LoadBlouseControls". That name is passed with the
            ' exception to GeneralErrorNoDialog to identify where the error arose.
            Dim sModule As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralErrorNoDialog(sModule, ex)
        End Try

    End Sub

End Module
