' Copies the current sheath pattern state into the style editing controls, reading udtSetting,
' udtStyle, udtStyleText, udtMeas and udtGlobal and writing only to controls. Stored lengths are
' multiplied by udtGlobal.dUnits for display, then rounded by RoundNum or CInt, while booleans go
' straight to check boxes and integer style codes pick one button out of each indexed button
' array. The dependent helpers (shoulder, neck, pocket enabling and SetStyleOptions) run only
' after every value is in place. Any exception ends the fill where it happened and is passed to
' GeneralError instead of being rethrown.
Partial Module modLoadControls


    ''' <summary>
    ''' Has no return value; its only effect is control state. A failure partway through leaves the
    ''' controls before the failing line filled and the rest holding their earlier values.
    ''' </summary>
    Friend Sub LoadSheathControls()

        Try
            ' The flag is raised before any control changes and lowered as the last step,
            ' after SetStyleOptions, or in the Catch, so it stays True for the whole fill.
            gbLoadStyle = True

            ' The eight neck and arm up/down controls take the setting values as they are, with no
            ' dUnits scaling and no rounding, unlike the combo boxes that follow.
            seFNeckUpDown.Text = udtSetting.FNeckHeight.ToString
            seFNeckLeftRight.Text = udtSetting.FNeckWidth.ToString
            seBNeckUpDown.Text = udtSetting.BNeckHeight.ToString
            seBNeckLeftRight.Text = udtSetting.BNeckWidth.ToString
            seFArmUpDown.Text = udtSetting.FChestLevel.ToString
            seFArmLeftRight.Text = udtSetting.FChestWidth.ToString
            seBArmUpDown.Text = udtSetting.BChestLevel.ToString
            seBArmLeftRight.Text = udtSetting.BChestWidth.ToString
            ' This is the pattern for most combo boxes here: the stored value times dUnits, then
            ' RoundNum, then text. For example, BustCupAdj = 1 with dUnits = 2.54 passes 2.54 to
            ' RoundNum.
            cmbBustCupAdj.Text = RoundNum(udtSetting.BustCupAdj * udtGlobal.dUnits).ToString

            ' Seam allowance text comes from GetSeamsByUnits rather than from the inline
            ' multiply-and-round used for its neighbours.
            cmbSeams.Text = GetSeamsByUnits()
            cmbHemWidth.Text = RoundNum(udtSetting.HemWidth * udtGlobal.dUnits).ToString
            cmbFacings.Text = RoundNum(udtSetting.FacingWidth * udtGlobal.dUnits).ToString
            cmbDartPtVert.Text = RoundNum(udtSetting.DartPtVert * udtGlobal.dUnits).ToString
            cmbDartPtHorz.Text = RoundNum(udtSetting.DartPtHorz * udtGlobal.dUnits).ToString
            cmbHipDepth.Text = RoundNum(udtSetting.HipDepth * udtGlobal.dUnits).ToString
            ' CInt rounds to the nearest whole number and sends exact halves to the even
            ' neighbour, so 2.5 shows as 2 and 3.5 as 4. FlareDepth 1 with dUnits 2.54 gives 2.54,
            ' which shows as 3.
            cmbFlareDepth.Text = CInt(udtSetting.FlareDepth * udtGlobal.dUnits).ToString
            cmbKickPleat.Text = CInt(udtSetting.KickPleatHeight * udtGlobal.dUnits).ToString
            chkFKickPleat.Checked = udtStyle.FKickPleat
            chkBKickPleat.Checked = udtStyle.BKickPleat
            chkCfBoxPleat.Checked = udtStyle.CFBoxPleat
            chkCbBoxPleat.Checked = udtStyle.CbBoxPleat
            chkSfBoxPleat.Checked = udtStyle.SsBoxPleat
            cmbSleeveHemWidth.Text = RoundNum(udtSetting.SleeveHemWidth * udtGlobal.dUnits).ToString
            cmbSleeveElbowCir.Text = RoundNum(udtSetting.SleeveElbowCir * udtGlobal.dUnits).ToString
            cmbSleeveElbowDepth.Text = RoundNum(udtSetting.SleeveElbowDepth * udtGlobal.dUnits).ToString

            cmbLapelWidth.Text = RoundNum(udtSetting.LapelWidth * udtGlobal.dUnits).ToString
            ' The lapel angle is rounded but not multiplied by dUnits, so it reads the same in
            ' either unit setting.
            cmbLapelAngle.Text = RoundNum(udtSetting.LapelAngle).ToString
            cmbNotchPoint.Text = RoundNum(udtSetting.NotchPoint * udtGlobal.dUnits).ToString
            cmbButton.Text = RoundNum(udtSetting.ButtonWidth * udtGlobal.dUnits).ToString
            ' This is one of the few controls tested for Nothing here. If it was never created,
            ' the zipper type is skipped instead of raising a NullReferenceException into the
            ' Catch.
            If cmbZipperType IsNot Nothing Then
                cmbZipperType.Text = GetZipperType()
            End If
            cmbFNeckDepth.Text = RoundNum(udtSetting.FNeckDepth * udtGlobal.dUnits).ToString
            cmbBNeckDepth.Text = RoundNum(udtSetting.BNeckDepth * udtGlobal.dUnits).ToString
            cmbNeckWidth.Text = RoundNum(udtSetting.NeckWidth * udtGlobal.dUnits).ToString
            cmbNeckSplit.Text = RoundNum(udtSetting.NeckSplit * udtGlobal.dUnits).ToString
            cmbArmhole.Text = RoundNum(udtSetting.ArmDropSetting * udtGlobal.dUnits).ToString
            cmbNeckPoint.Text = RoundNum(udtSetting.NeckPoint * udtGlobal.dUnits).ToString
            ' Length is the centre back measurement, rounded to a whole number first, plus
            ' FinLength, then scaled and rounded again. Cb 40.6 and FinLength 2 give CInt(40.6) =
            ' 41, plus 2 is 43. At dUnits 1 that shows 43; at 2.54 it gives 109.22, shown as 109.
            cmbLength.Text = CInt((CInt(udtMeas.Cb) + udtSetting.FinLength) * udtGlobal.dUnits).ToString
            cmbFlare.Text = CInt(udtSetting.HemFlare * udtGlobal.dUnits).ToString
            cmbFYokeDepth.Text = RoundNum(udtSetting.FYokeDepth * udtGlobal.dUnits).ToString
            cmbBYokeDepth.Text = RoundNum(udtSetting.BYokeDepth * udtGlobal.dUnits).ToString
            cmbCfExtension.Text = RoundNum(udtSetting.CfExtension * udtGlobal.dUnits).ToString
            cmbCbExtension.Text = RoundNum(udtSetting.CbExtension * udtGlobal.dUnits).ToString
            cmbBShoulderDartLen.Text = RoundNum(udtSetting.BShoulderDartLength * udtGlobal.dUnits).ToString
            cmbShoulderDartPos.Text = RoundNum(udtSetting.ShoulderDartPos * udtGlobal.dUnits).ToString
            cmbShoulderHeight.Text = RoundNum(udtSetting.ShoulderHeight * udtGlobal.dUnits).ToString
            cmbShoulderLength.Text = RoundNum(udtSetting.ShoulderLength * udtGlobal.dUnits).ToString
            cmbShoulderPoint.Text = RoundNum(udtSetting.ShoulderPoint * udtGlobal.dUnits).ToString
            cmbBTorsoDartPosition.Text = RoundNum(udtSetting.BTorsoDartPosition * udtGlobal.dUnits).ToString
            chkFWaistPleats.Checked = udtStyle.FWaistPleats
            chkBWaistPleats.Checked = udtStyle.BWaistPleats

            cmbFLDartLength.Text = RoundNum(udtSetting.LFDartLength * udtGlobal.dUnits).ToString
            cmbBLDartLength.Text = RoundNum(udtSetting.LBDartLength * udtGlobal.dUnits).ToString
            cmbFUDartLength.Text = RoundNum(udtSetting.UFDartLength * udtGlobal.dUnits).ToString
            cmbBUDartLength.Text = RoundNum(udtSetting.UBDartLength * udtGlobal.dUnits).ToString
            cmbChestEase.Text = RoundNum(udtSetting.ChestEase * udtGlobal.dUnits).ToString
            cmbWaistEase.Text = RoundNum(udtSetting.WaistEase * udtGlobal.dUnits).ToString
            cmbHipEase.Text = RoundNum(udtSetting.HipEase * udtGlobal.dUnits).ToString
            cmbDartOverride.Text = RoundNum(udtSetting.DartOverride * udtGlobal.dUnits).ToString
            cmbSideArmPoint.Text = RoundNum(udtSetting.SideArmPoint * udtGlobal.dUnits).ToString
            cmbSideWaistPoint.Text = RoundNum(udtSetting.SideWaistPoint * udtGlobal.dUnits).ToString
            cmbSideHipPoint.Text = RoundNum(udtSetting.SideHipPoint * udtGlobal.dUnits).ToString
            cmbGodetHeight.Text = RoundNum(udtSetting.GodetHeight * udtGlobal.dUnits).ToString
            cmbGodetWidth.Text = RoundNum(udtSetting.GodetWidth * udtGlobal.dUnits).ToString
            cmbRuffleWidth.Text = RoundNum(udtSetting.RuffleWidth * udtGlobal.dUnits).ToString
            cmbRuffleGathers.Text = RoundNum(udtSetting.RuffleGathers * udtGlobal.dUnits).ToString
            cmbFHemDepth.Text = CInt(udtSetting.FrontHemDepth * udtGlobal.dUnits).ToString
            cmbCollarPoints.Text = RoundNum(udtSetting.CollarPoint * udtGlobal.dUnits).ToString
            cmbCollarSpread.Text = RoundNum(udtSetting.CollarSpread * udtGlobal.dUnits).ToString
            cmbCollar.Text = RoundNum(udtSetting.CollarWidth * udtGlobal.dUnits).ToString
            cmbCollarBandWidth.Text = RoundNum(udtSetting.CollarBandWidth * udtGlobal.dUnits).ToString
            cmbCollarBandHeight.Text = RoundNum(udtSetting.CollarBandHeight * udtGlobal.dUnits).ToString
            cmbNotchWidth.Text = RoundNum(udtSetting.NotchWidth * udtGlobal.dUnits).ToString
            cmbNotchDepth.Text = RoundNum(udtSetting.NotchDepth * udtGlobal.dUnits).ToString
            ' The notch angle is shown as stored, with neither unit scaling nor rounding.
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
            ' Cap ease is display-only, a label rather than a combo box. It comes from the
            ' module-level gdCapDiff, not from udtSetting.
            lblCapEase.Text = RoundNum(gdCapDiff * udtGlobal.dUnits).ToString
            cmbYokeGathers.Text = RoundNum(udtSetting.YokeGathers * udtGlobal.dUnits).ToString
            ' The style lists are matched by the stored display text in udtStyleText, not by an
            ' index, so the text must equal an item in the list to select it.
            lstMainStyles.SelectedItem = udtStyleText.UStyle
            lstFNeckStyles.SelectedItem = udtStyleText.FNeckline
            lstBNeckStyles.SelectedItem = udtStyleText.BNeckline

            ' Each style code is used directly as an array index into its button group. The IsNot
            ' Nothing test skips slots that hold no button. A code past the array's upper bound
            ' still throws IndexOutOfRangeException, which ends the fill through the Catch.
            If FDartStyleBtns(udtStyle.FDartShape) IsNot Nothing Then
                FDartStyleBtns(udtStyle.FDartShape).Checked = True
            End If
            If BDartStyleBtns(udtStyle.BDartShape) IsNot Nothing Then
                BDartStyleBtns(udtStyle.BDartShape).Checked = True
            End If
            If SheathLengthBtns(udtStyle.SheathLenOption) IsNot Nothing Then
                SheathLengthBtns(udtStyle.SheathLenOption).Checked = True
            End If
            ' The yoke check boxes use the single-line form of the same Nothing guard.
            If chkFYoke IsNot Nothing Then chkFYoke.Checked = udtStyle.FYoke
            If chkBYoke IsNot Nothing Then chkBYoke.Checked = udtStyle.BYoke
            If YokeStyleBtns(udtStyle.YokeStyle) IsNot Nothing Then
                YokeStyleBtns(udtStyle.YokeStyle).Checked = True
            End If
            If YokeSeamBtns(udtStyle.YokeSeam) IsNot Nothing Then
                YokeSeamBtns(udtStyle.YokeSeam).Checked = True
            End If
            If WaistFitBtns(udtStyle.WaistFit) IsNot Nothing Then
                WaistFitBtns(udtStyle.WaistFit).Checked = True
            End If
            ' Closure codes 0 to 8 check their own button, and any code above 8 (for example 12)
            ' falls back to UClosureBtns(0). A negative code is not covered by this test and
            ' reaches the array index below.
            If udtStyle.UClosure > 8 Then
                UClosureBtns(0).Checked = True
            Else
                If UClosureBtns(udtStyle.UClosure) IsNot Nothing Then
                    UClosureBtns(udtStyle.UClosure).Checked = True
                End If
            End If
            ' The back closure has no fallback like the one above; its code indexes BClosureBtns
            ' directly.
            If BClosureBtns(udtStyle.BClosure) IsNot Nothing Then
                BClosureBtns(udtStyle.BClosure).Checked = True
            End If
            If HemSweepBtns(udtStyle.HemlineSweep) IsNot Nothing Then
                HemSweepBtns(udtStyle.HemlineSweep).Checked = True
            End If
            If HemBtns(udtStyle.HemlineTreatment) IsNot Nothing Then
                HemBtns(udtStyle.HemlineTreatment).Checked = True
            End If
            If UFDartBtns(udtStyle.FDarts) IsNot Nothing Then
                UFDartBtns(udtStyle.FDarts).Checked = True
            End If
            If FTorsoDartBtns(udtStyle.NumFTorsoDarts) IsNot Nothing Then
                FTorsoDartBtns(udtStyle.NumFTorsoDarts).Checked = True
            End If
            If BTorsoDartBtns(udtStyle.NumBTorsoDarts) IsNot Nothing Then
                BTorsoDartBtns(udtStyle.NumBTorsoDarts).Checked = True
            End If
            If UBDartBtns(udtStyle.BDarts) IsNot Nothing Then
                UBDartBtns(udtStyle.BDarts).Checked = True
            End If
            If GodetStyleBtns(udtStyle.GodetStyle) IsNot Nothing Then
                GodetStyleBtns(udtStyle.GodetStyle).Checked = True
            End If
            If HemShapeBtns(udtStyle.HemShape) IsNot Nothing Then
                HemShapeBtns(udtStyle.HemShape).Checked = True
            End If
            lstCollarStyles.SelectedItem = udtStyleText.CollarStyle
            If CollarRollBtns(udtStyle.CollarRollType) IsNot Nothing Then
                CollarRollBtns(udtStyle.CollarRollType).Checked = True
            End If
            If CollarStyleBtns(udtStyle.CollarStyleLine) IsNot Nothing Then
                CollarStyleBtns(udtStyle.CollarStyleLine).Checked = True
            End If
            If LapelBtns(udtStyle.LapelStyle) IsNot Nothing Then
                LapelBtns(udtStyle.LapelStyle).Checked = True
            End If
            If LapelShapeBtns(udtStyle.LapelShape) IsNot Nothing Then
                LapelShapeBtns(udtStyle.LapelShape).Checked = True
            End If
            ' One NotchShape value drives two different button arrays, chosen by the front
            ' neckline. Collar uses CollarNotchBtns, ShawlCollar uses CollarShawlNotchBtns, and
            ' any other neckline leaves both groups untouched.
            If udtStyle.FNeckline = BasicNeckline.Collar Then
                If CollarNotchBtns(udtStyle.NotchShape) IsNot Nothing Then
                    CollarNotchBtns(udtStyle.NotchShape).Checked = True
                End If
            ElseIf udtStyle.FNeckline = BasicNeckline.ShawlCollar Then
                If CollarShawlNotchBtns(udtStyle.NotchShape) IsNot Nothing Then
                    CollarShawlNotchBtns(udtStyle.NotchShape).Checked = True
                End If
            End If

            If LPockets(udtStyle.LPocket) IsNot Nothing Then
                LPockets(udtStyle.LPocket).Checked = True
            End If
            ' The pocket combo arrays are used from index 1 to 8, one per pocket slot.
            ' SelectedIndex must be -1 or less than the item count. Otherwise ComboBox throws
            ' ArgumentOutOfRangeException, and the pocket sizes and sleeve controls below stay
            ' unfilled.
            cmbPocket(1).SelectedIndex = udtStyle.Pocket1
            cmbPocket(2).SelectedIndex = udtStyle.Pocket2
            cmbPocket(3).SelectedIndex = udtStyle.Pocket3
            cmbPocket(4).SelectedIndex = udtStyle.Pocket4
            cmbPocket(5).SelectedIndex = udtStyle.Pocket5
            cmbPocket(6).SelectedIndex = udtStyle.Pocket6
            cmbPocket(7).SelectedIndex = udtStyle.Pocket7
            cmbPocket(8).SelectedIndex = udtStyle.Pocket8

            ' Pocket height n comes from PktHeightn, scaled and rounded like the other lengths.
            ' The widths below follow the same slot-to-field pairing.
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
            ' The sleeve and cuff lists are matched by text, like the other style lists above.
            lstSleeveStyles.SelectedItem = udtStyleText.SleeveStyle
            lstSleeveCuffStyles.SelectedItem = udtStyleText.SleeveCuff
            If SleeveSeamBtns(udtStyle.SleeveSeam) IsNot Nothing Then
                SleeveSeamBtns(udtStyle.SleeveSeam).Checked = True
            End If
            If SleeveHemShapeBtns(udtStyle.SleeveHemShape) IsNot Nothing Then
                SleeveHemShapeBtns(udtStyle.SleeveHemShape).Checked = True
            End If
            If SleevePlacketBtns(udtStyle.SleevePlacket) IsNot Nothing Then
                SleevePlacketBtns(udtStyle.SleevePlacket).Checked = True
            End If
            If SleeveLengthBtns(udtStyle.SleeveLenOption) IsNot Nothing Then
                SleeveLengthBtns(udtStyle.SleeveLenOption).Checked = True
            End If
            If SleeveGodetBtns(udtStyle.SleeveGodetStyle) IsNot Nothing Then
                SleeveGodetBtns(udtStyle.SleeveGodetStyle).Checked = True
            End If

            ' These helpers run only after every field above is set, so anything they read from
            ' the controls or the style records is already current for this load.
            SetComboShoulderHeight()
            SetComboShoulderPoint()
            SetComboNeckPoint()
            SetComboNeckSplit()
            ' Pocket enabling comes after all eight pocket type, height and width controls are
            ' filled.
            modPocketNavigation.EnablePocketSettings()
            ' Style options are applied last, just before the flag is lowered, so they see the
            ' fully loaded controls.
            SetStyleOptions("Style")
            ' Cleared on the success path after the style options are applied; the Catch clears it too.
            gbLoadStyle = False
        Catch ee As Exception
            gbLoadStyle = False
            ' The method name is taken by reflection, giving LoadSheathControls, and passed with
            ' the exception. Nothing is rethrown, so the caller carries on with whatever was
            ' filled before the failure.
            Call GeneralError(System.Reflection.MethodBase.GetCurrentMethod().Name, ee)
        End Try

    End Sub

End Module
