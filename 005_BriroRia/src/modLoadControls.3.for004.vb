' modLoadControls routines of modLoadControls.3.vb that 004 also compile (linked).
Imports DevExpress.XtraEditors
Imports FocusedTextBox

Partial Module modLoadControls

    ''' <summary>
    ''' Fills the dress editing controls from udtSetting, udtStyle, udtStyleText and udtMeas the
    ''' same way LoadBlouseControls does for a blouse, adding the skirt and lower-body settings. It
    ''' then performs the same front/back split of neck and shoulder points. It ends with the
    ''' pocket, lower-pocket and style-option routines. Lengths are multiplied by udtGlobal.dUnits
    ''' for display, and some fields use CInt for whole numbers where most use RoundNum.
    ''' </summary>
    Friend Sub LoadDressControls()

        Try

            ' gbLoadStyle is True for the whole load. It is cleared both at the end of the Try and
            ' in the Catch, so no exit leaves it raised.
            gbLoadStyle = True

            ' StretchType is used directly as a list position. If the combo refuses it, control
            ' goes to the Catch before any other control is filled.
            cmbStretch.SelectedIndex = udtSetting.StretchType

            ' The neck and chest spin values are written as stored, with no dUnits conversion.
            seFNeckUpDown.Text = udtSetting.FNeckHeight.ToString
            seFNeckLeftRight.Text = udtSetting.FNeckWidth.ToString
            seBNeckUpDown.Text = udtSetting.BNeckHeight.ToString
            seBNeckLeftRight.Text = udtSetting.BNeckWidth.ToString

            seFArmUpDown.Text = udtSetting.FChestLevel.ToString
            seFArmLeftRight.Text = udtSetting.FChestWidth.ToString
            seBArmUpDown.Text = udtSetting.BChestLevel.ToString
            seBArmLeftRight.Text = udtSetting.BChestWidth.ToString

            ' Seam text comes from GetSeamsByUnits rather than the inline conversion used for the
            ' other sizes.
            cmbSeams.Text = GetSeamsByUnits()
            cmbHemWidth.Text = RoundNum(udtSetting.HemWidth * udtGlobal.dUnits).ToString
            cmbFacings.Text = RoundNum(udtSetting.FacingWidth * udtGlobal.dUnits).ToString
            ' HipDepth shows the usual pattern: RoundNum of the stored value times dUnits. A
            ' HipDepth of 2 with dUnits 2.54 passes 5.08 to RoundNum.
            cmbHipDepth.Text = RoundNum(udtSetting.HipDepth * udtGlobal.dUnits).ToString

            ' Each checkbox assignment is skipped when the box is Nothing, so a layout without
            ' that box still loads all remaining controls.
            If chkCfBoxPleat IsNot Nothing Then chkCfBoxPleat.Checked = udtStyle.CFBoxPleat
            If chkCbBoxPleat IsNot Nothing Then chkCbBoxPleat.Checked = udtStyle.CbBoxPleat

            If chkFKickPleat IsNot Nothing Then chkFKickPleat.Checked = udtStyle.FKickPleat
            If chkBKickPleat IsNot Nothing Then chkBKickPleat.Checked = udtStyle.BKickPleat

            ' Kick pleat height is shown as a whole number. CInt rounds halves to even, so 1.25
            ' with dUnits 2 gives 2.5 and shows "2".
            cmbKickPleat.Text = CInt(udtSetting.KickPleatHeight * udtGlobal.dUnits).ToString
            cmbLYokeDepth.Text = RoundNum(udtSetting.LYokeDepth * udtGlobal.dUnits).ToString
            cmbSleeveHemWidth.Text = RoundNum(udtSetting.SleeveHemWidth * udtGlobal.dUnits).ToString
            cmbSleeveElbowCir.Text = RoundNum(udtSetting.SleeveElbowCir * udtGlobal.dUnits).ToString
            cmbSleeveElbowDepth.Text = RoundNum(udtSetting.SleeveElbowDepth * udtGlobal.dUnits).ToString
            cmbLapelWidth.Text = RoundNum(udtSetting.LapelWidth * udtGlobal.dUnits).ToString
            ' The lapel angle is rounded but gets no dUnits factor, unlike the lengths around it.
            cmbLapelAngle.Text = RoundNum(udtSetting.LapelAngle).ToString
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
            ' Blousing goes through CInt, so only a whole number is shown.
            cmbBlousing.Text = CInt(udtSetting.Blousing * udtGlobal.dUnits).ToString
            cmbCollarPoints.Text = RoundNum(udtSetting.CollarPoint * udtGlobal.dUnits).ToString
            cmbCollarSpread.Text = RoundNum(udtSetting.CollarSpread * udtGlobal.dUnits).ToString
            cmbCollar.Text = RoundNum(udtSetting.CollarWidth * udtGlobal.dUnits).ToString
            cmbCollarBandWidth.Text = RoundNum(udtSetting.CollarBandWidth * udtGlobal.dUnits).ToString
            cmbCollarBandHeight.Text = RoundNum(udtSetting.CollarBandHeight * udtGlobal.dUnits).ToString
            cmbNotchWidth.Text = RoundNum(udtSetting.NotchWidth * udtGlobal.dUnits).ToString
            cmbNotchDepth.Text = RoundNum(udtSetting.NotchDepth * udtGlobal.dUnits).ToString
            ' NotchAngle appears exactly as stored, with no rounding or conversion.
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
            ' The cap-ease label reads the module-level gdCapDiff, not a udtSetting field.
            lblCapEase.Text = RoundNum(gdCapDiff * udtGlobal.dUnits).ToString
            ' Both length boxes use FinLength. The first adds it to Cb, which CInt rounds first,
            ' and the second shows it alone. With Cb 17, FinLength 20 and dUnits 1, the length box
            ' shows "37" and the skirt length box shows "20".
            cmbLength.Text = CInt((CInt(udtMeas.Cb) + udtSetting.FinLength) * udtGlobal.dUnits).ToString
            cmbSkirtLength.Text = CInt(udtSetting.FinLength * udtGlobal.dUnits).ToString
            cmbButton.Text = RoundNum(udtSetting.ButtonWidth * udtGlobal.dUnits).ToString
            cmbFlare.Text = CInt(udtSetting.HemFlare * udtGlobal.dUnits).ToString
            cmbFlareDepth.Text = CInt(udtSetting.FlareDepth * udtGlobal.dUnits).ToString
            cmbPleatWidth.Text = RoundNum(udtSetting.PleatWidth * udtGlobal.dUnits).ToString
            ' NumPleats is a count, so it is written with no unit factor.
            cmbNumPleats.Text = udtStyle.NumPleats.ToString
            cmbGodetHeight.Text = RoundNum(udtSetting.GodetHeight * udtGlobal.dUnits).ToString
            cmbGodetWidth.Text = RoundNum(udtSetting.GodetWidth * udtGlobal.dUnits).ToString
            cmbRuffleWidth.Text = RoundNum(udtSetting.RuffleWidth * udtGlobal.dUnits).ToString
            cmbRuffleGathers.Text = RoundNum(udtSetting.RuffleGathers * udtGlobal.dUnits).ToString
            cmbFHemDepth.Text = CInt(udtSetting.FrontHemDepth * udtGlobal.dUnits).ToString
            cmbLPocketHeight.Text = RoundNum(udtSetting.LPocketHeight * udtGlobal.dUnits).ToString
            ' Pocket opening, pocket depth and bag depth follow the RoundNum-times-dUnits pattern.
            ' They are stored as separate fields from the eight numbered pocket slots filled
            ' below.
            cmbPktOpen.Text = RoundNum(udtSetting.PktOpen * udtGlobal.dUnits).ToString
            cmbPktDepth.Text = RoundNum(udtSetting.PktDepth * udtGlobal.dUnits).ToString
            cmbPktBag.Text = RoundNum(udtSetting.BagDepth * udtGlobal.dUnits).ToString

            If chkCollarBand IsNot Nothing Then chkCollarBand.Checked = udtStyle.CollarBand
            If chkFYoke IsNot Nothing Then chkFYoke.Checked = udtStyle.FYoke
            If chkBYoke IsNot Nothing Then chkBYoke.Checked = udtStyle.BYoke

            ' Skirt option groups are indexed by the stored option numbers. Only the matching
            ' button is checked, a slot holding Nothing is skipped, and buttons for other values
            ' are not unchecked here. An index outside a group's range is not guarded and would
            ' end the load through the Catch.
            If SkirtLengthBtns(udtStyle.SkirtLenOption) IsNot Nothing Then SkirtLengthBtns(udtStyle.SkirtLenOption).Checked = True
            If ULengthBtns(udtStyle.ULength) IsNot Nothing Then ULengthBtns(udtStyle.ULength).Checked = True
            If TierBtns(udtStyle.NumTiers) IsNot Nothing Then TierBtns(udtStyle.NumTiers).Checked = True
            If GoreBtns(udtStyle.NumGores) IsNot Nothing Then GoreBtns(udtStyle.NumGores).Checked = True
            If WrapShapeBtns(udtStyle.SkirtWrapShape) IsNot Nothing Then WrapShapeBtns(udtStyle.SkirtWrapShape).Checked = True
            If SkirtFlounceBtns(udtStyle.SkirtFlounce) IsNot Nothing Then SkirtFlounceBtns(udtStyle.SkirtFlounce).Checked = True

            ' The main and front-neck lists are selected by their stored text, so that text must
            ' equal a list item for the intended style to be chosen.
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
            ' Front and back waist dart groups are set here in addition to the dart groups that
            ' LoadBlouseControls also loads.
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

            ' The notch group depends on the front neckline: 11 checks a CollarNotchBtns button
            ' and 12 a CollarShawlNotchBtns button. Any other neckline leaves both groups as they
            ' were.
            If udtStyle.FNeckline = 11 Then
                If CollarNotchBtns(udtStyle.NotchShape) IsNot Nothing Then CollarNotchBtns(udtStyle.NotchShape).Checked = True
            ElseIf udtStyle.FNeckline = 12 Then
                If CollarShawlNotchBtns(udtStyle.NotchShape) IsNot Nothing Then CollarShawlNotchBtns(udtStyle.NotchShape).Checked = True
            End If
            If LPockets(udtStyle.LPocket) IsNot Nothing Then LPockets(udtStyle.LPocket).Checked = True

            ' Slots 1 to 8 of the pocket combos pair with the Pocket1 to Pocket8 type indexes, and
            ' the height and width combos below pair with the matching numbered fields. Each value
            ' is used as a list position.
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

            ' The skirt style list is chosen by its stored text, like the other style lists.
            lstSkirtStyles.SelectedItem = udtStyleText.LStyle

            ' The skirt yoke button is set from LYoke. The hemline sweep and treatment groups are
            ' set again from the same stored values used further up.
            If SkirtYokeBtns(udtStyle.LYoke) IsNot Nothing Then SkirtYokeBtns(udtStyle.LYoke).Checked = True
            If HemSweepBtns(udtStyle.HemlineSweep) IsNot Nothing Then HemSweepBtns(udtStyle.HemlineSweep).Checked = True
            If HemBtns(udtStyle.HemlineTreatment) IsNot Nothing Then HemBtns(udtStyle.HemlineTreatment).Checked = True

            'front and back neck point setting
            If udtSetting.NeckPoint = 0 Then

                ' NeckPoint is split into opposite-sign front and back values. A NeckPoint of
                ' -0.75 gives FNeckPoint 0.75 and BNeckPoint -0.75, 0.75 gives the reverse, and 0
                ' sets both to 0. This updates udtSetting, not only the displayed controls.
                udtSetting.FNeckPoint = 0
                udtSetting.BNeckPoint = 0

            ElseIf udtSetting.NeckPoint > 0 Then

                udtSetting.FNeckPoint = -udtSetting.NeckPoint
                udtSetting.BNeckPoint = udtSetting.NeckPoint

            ElseIf udtSetting.NeckPoint < 0 Then

                udtSetting.FNeckPoint = Math.Abs(udtSetting.NeckPoint)
                udtSetting.BNeckPoint = udtSetting.NeckPoint

            End If

            'front and back shoulder point setting
            If udtSetting.ShoulderPoint = 0 Then

                ' The shoulder split follows the same rule. A ShoulderPoint of -1 gives
                ' FShoulderPoint 1 and BShoulderPoint -1.
                udtSetting.FShoulderPoint = 0
                udtSetting.BShoulderPoint = 0

            ElseIf udtSetting.ShoulderPoint > 0 Then

                udtSetting.FShoulderPoint = -udtSetting.ShoulderPoint
                udtSetting.BShoulderPoint = udtSetting.ShoulderPoint

            ElseIf udtSetting.ShoulderPoint < 0 Then

                udtSetting.FShoulderPoint = Math.Abs(udtSetting.ShoulderPoint)
                udtSetting.BShoulderPoint = udtSetting.ShoulderPoint

            End If

            ' These calls follow both splits, so any front or back point field they read already
            ' holds the derived values.
            SetComboShoulderHeight()
            SetComboShoulderPoint()
            SetComboNeckPoint()

            ' Both pocket routines are called only after every pocket field has been filled.
            ' EnableLowerPockets is called here but not in LoadBlouseControls.
            EnablePocketSettings()
            EnableLowerPockets()

            ' SetStyleOptions runs while gbLoadStyle is still True. The flag is cleared only after
            ' it returns.
            SetStyleOptions("Style")

            gbLoadStyle = False

        Catch ex As Exception
            ' The flag is reset before the error is reported. Controls filled before the failure
            ' keep their values, and the neck and shoulder splits are skipped if the failure came
            ' earlier.
            gbLoadStyle = False

            ' GetCurrentMethod().Name gives "LoadDressControls". That name is passed to
            ' GeneralErrorNoDialog with the exception to identify where the error arose.
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name

            GeneralErrorNoDialog(sProcName, ex)

        End Try

    End Sub

End Module
