' Fills the dress design form from the stored measurement and style records, so the controls show
' what the current style holds. The single routine reads the settings record, the style record,
' the style-text record and the global unit factor, and writes them into text boxes, combo boxes,
' check boxes, list boxes and arrays of option buttons. Lengths are scaled by the unit factor on
' the way in, while counts, angles and the neck and arm offsets go in unscaled. A shared load flag
' stays raised for the whole load and is lowered on both the normal and the error path. Helper
' routines that set combo options and enable controls run only after every value is in place.
Partial Module modLoadControls

    ''' <summary>
    ''' Loads every Dress control in one pass, with no return value. Any exception stops the pass at
    ''' that point: controls already written keep their new values, later ones keep their old ones,
    ''' and the error goes to the shared handler.
    ''' </summary>
    Friend Sub LoadDressControls()
        'DESCRIPTION: This sub will load all strings and settings needed for Dress

        Try

            gbLoadStyle = True

            'control settings
            seFNeckUpDown.Text = udtSetting.FNeckHeight.ToString
            ' The neck and armhole offsets are copied as stored, with no unit factor and no
            ' rounding, unlike the combo values below.
            seFNeckLeftRight.Text = udtSetting.FNeckWidth.ToString
            seBNeckUpDown.Text = udtSetting.BNeckHeight.ToString
            seBNeckLeftRight.Text = udtSetting.BNeckWidth.ToString

            seFArmUpDown.Text = udtSetting.FChestLevel.ToString
            seFArmLeftRight.Text = udtSetting.FChestWidth.ToString
            seBArmUpDown.Text = udtSetting.BChestLevel.ToString
            seBArmLeftRight.Text = udtSetting.BChestWidth.ToString

            'Style settings
            cmbBustCupAdj.Text = RoundNum(udtSetting.BustCupAdj * udtGlobal.dUnits).ToString
            cmbSeams.Text = GetSeamsByUnits()
            cmbHemWidth.Text = RoundNum(udtSetting.HemWidth * udtGlobal.dUnits).ToString
            cmbFacings.Text = RoundNum(udtSetting.FacingWidth * udtGlobal.dUnits).ToString
            cmbDartPtVert.Text = RoundNum(udtSetting.DartPtVert * udtGlobal.dUnits).ToString
            cmbDartPtHorz.Text = RoundNum(udtSetting.DartPtHorz * udtGlobal.dUnits).ToString
            cmbHipDepth.Text = RoundNum(udtSetting.HipDepth * udtGlobal.dUnits).ToString
            ' This uses CInt instead of RoundNum, so the shown value is always a whole number.
            ' CInt rounds halves to the even neighbour, so a scaled 2.5 shows as 2 and a scaled
            ' 3.5 shows as 4. The same applies to the kick pleat, blousing, sleeve flare, length,
            ' hem flare and front hem depth fields.
            cmbFlareDepth.Text = CInt(udtSetting.FlareDepth * udtGlobal.dUnits).ToString

            chkCfBoxPleat.Checked = udtStyle.CFBoxPleat
            chkCbBoxPleat.Checked = udtStyle.CbBoxPleat
            chkFKickPleat.Checked = udtStyle.FKickPleat
            chkBKickPleat.Checked = udtStyle.BKickPleat
            chkSfBoxPleat.Checked = udtStyle.SsBoxPleat
            ' Kick pleat height is whole-number text by CInt, the same as flare depth.
            cmbKickPleat.Text = CInt(udtSetting.KickPleatHeight * udtGlobal.dUnits).ToString


            cmbLYokeDepth.Text = RoundNum(udtSetting.LYokeDepth * udtGlobal.dUnits).ToString
            cmbLapelWidth.Text = RoundNum(udtSetting.LapelWidth * udtGlobal.dUnits).ToString
            ' An angle does not depend on the length unit, so it is rounded but not scaled.
            cmbLapelAngle.Text = RoundNum(udtSetting.LapelAngle).ToString
            cmbNotchPoint.Text = RoundNum(udtSetting.NotchPoint * udtGlobal.dUnits).ToString

            cmbFNeckDepth.Text = RoundNum(udtSetting.FNeckDepth * udtGlobal.dUnits).ToString
            cmbBNeckDepth.Text = RoundNum(udtSetting.BNeckDepth * udtGlobal.dUnits).ToString
            cmbNeckWidth.Text = RoundNum(udtSetting.NeckWidth * udtGlobal.dUnits).ToString
            cmbNeckPoint.Text = RoundNum(udtSetting.NeckPoint * udtGlobal.dUnits).ToString
            cmbNeckSplit.Text = RoundNum(udtSetting.NeckSplit * udtGlobal.dUnits).ToString

            cmbArmhole.Text = RoundNum(udtSetting.ArmDropSetting * udtGlobal.dUnits).ToString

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

            'radio settings
            chkFWaistPleats.Checked = udtStyle.FWaistPleats
            ' The waist pleat flags come straight from the style record, with no conversion.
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
            cmbRaiseWaist.Text = RoundNum(udtSetting.RaiseWaist * udtGlobal.dUnits).ToString
            ' Blousing also goes through CInt, so the text never has a fractional part.
            cmbBlousing.Text = CInt(udtSetting.Blousing * udtGlobal.dUnits).ToString


            'Collar fields
            cmbCollarPoints.Text = RoundNum(udtSetting.CollarPoint * udtGlobal.dUnits).ToString
            cmbCollarSpread.Text = RoundNum(udtSetting.CollarSpread * udtGlobal.dUnits).ToString
            cmbCollar.Text = RoundNum(udtSetting.CollarWidth * udtGlobal.dUnits).ToString
            cmbCollarBandWidth.Text = RoundNum(udtSetting.CollarBandWidth * udtGlobal.dUnits).ToString
            cmbCollarBandHeight.Text = RoundNum(udtSetting.CollarBandHeight * udtGlobal.dUnits).ToString
            cmbNotchWidth.Text = RoundNum(udtSetting.NotchWidth * udtGlobal.dUnits).ToString
            cmbNotchDepth.Text = RoundNum(udtSetting.NotchDepth * udtGlobal.dUnits).ToString
            ' Notch angle is neither scaled nor rounded, so it shows exactly as stored.
            cmbNotchAngle.Text = udtSetting.NotchAngle.ToString
            cmbPeakDepth.Text = RoundNum(udtSetting.PeakDepth * udtGlobal.dUnits).ToString

            'Sleeve fields
            cmbSleeveLength.Text = RoundNum(udtSetting.SleeveLength * udtGlobal.dUnits).ToString
            cmbSleeveHemCir.Text = RoundNum(udtSetting.SleeveHemCir * udtGlobal.dUnits).ToString
            cmbSleeveHemWidth.Text = RoundNum(udtSetting.SleeveHemWidth * udtGlobal.dUnits).ToString
            cmbSleeveElbowCir.Text = RoundNum(udtSetting.SleeveElbowCir * udtGlobal.dUnits).ToString
            cmbSleeveElbowDepth.Text = RoundNum(udtSetting.SleeveElbowDepth * udtGlobal.dUnits).ToString
            cmbSleeveFlare.Text = CInt(udtSetting.SleeveFlare * udtGlobal.dUnits).ToString

            cmbSleeveCuffWidth.Text = RoundNum(udtSetting.SleeveCuffWidth * udtGlobal.dUnits).ToString
            cmbSleeveCuffLength.Text = RoundNum(udtSetting.SleeveCuffLength * udtGlobal.dUnits).ToString
            cmbSleeveCapHeight.Text = RoundNum(udtSetting.SleeveCapHeight * udtGlobal.dUnits).ToString
            cmbSleeveGathers.Text = RoundNum(udtSetting.SleeveGathers * udtGlobal.dUnits).ToString
            cmbSleevePleatWidth.Text = RoundNum(udtSetting.SleevePleatWidth * udtGlobal.dUnits).ToString
            ' The cap ease label is not read from the settings record. It shows the global
            ' gdCapDiff, scaled and rounded like the other lengths.
            lblCapEase.Text = RoundNum(gdCapDiff * udtGlobal.dUnits).ToString

            cmbYokeGathers.Text = RoundNum(udtSetting.YokeGathers * udtGlobal.dUnits).ToString

            'Skirt fields
            cmbLength.Text = CInt(udtSetting.FinLength * udtGlobal.dUnits).ToString
            cmbButton.Text = RoundNum(udtSetting.ButtonWidth * udtGlobal.dUnits).ToString
            ' The zipper combo is written only when the control reference exists. Otherwise this
            ' step is skipped and the load goes on.
            If cmbZipperType IsNot Nothing Then cmbZipperType.Text = GetZipperType()
            cmbFlare.Text = CInt(udtSetting.HemFlare * udtGlobal.dUnits).ToString
            cmbPleatWidth.Text = RoundNum(udtSetting.PleatWidth * udtGlobal.dUnits).ToString
            ' The pleat count is an integer count, so it is shown without unit scaling.
            cmbNumPleats.Text = udtStyle.NumPleats.ToString
            cmbSkirtGathers.Text = RoundNum(udtSetting.SkirtGathers * udtGlobal.dUnits).ToString

            cmbGodetHeight.Text = RoundNum(udtSetting.GodetHeight * udtGlobal.dUnits).ToString
            cmbGodetWidth.Text = RoundNum(udtSetting.GodetWidth * udtGlobal.dUnits).ToString
            cmbRuffleWidth.Text = RoundNum(udtSetting.RuffleWidth * udtGlobal.dUnits).ToString
            cmbRuffleGathers.Text = RoundNum(udtSetting.RuffleGathers * udtGlobal.dUnits).ToString

            cmbFHemDepth.Text = CInt(udtSetting.FrontHemDepth * udtGlobal.dUnits).ToString
            cmbLPocketHeight.Text = RoundNum(udtSetting.LPocketHeight * udtGlobal.dUnits).ToString
            cmbPktOpen.Text = RoundNum(udtSetting.PktOpen * udtGlobal.dUnits).ToString
            cmbPktDepth.Text = RoundNum(udtSetting.PktDepth * udtGlobal.dUnits).ToString
            cmbPktBag.Text = RoundNum(udtSetting.BagDepth * udtGlobal.dUnits).ToString

            ' Both yoke check boxes are guarded the same way as the zipper combo, so a missing box
            ' is skipped and not treated as an error.
            If chkFYoke IsNot Nothing Then chkFYoke.Checked = udtStyle.FYoke
            If chkBYoke IsNot Nothing Then chkBYoke.Checked = udtStyle.BYoke

            'move cursor to selected listbox styles
            lstMainStyles.SelectedItem = udtStyleText.UStyle
            lstFNeckStyles.SelectedItem = udtStyleText.FNeckline
            lstBNeckStyles.SelectedItem = udtStyleText.BNeckline

            ' Each option-button array is indexed directly by the stored style code, and only a
            ' non-Nothing element is checked. A Nothing element is skipped quietly. A code beyond
            ' the array bounds throws, which ends the load through the Catch block.
            If WaistFitBtns(udtStyle.WaistFit) IsNot Nothing Then WaistFitBtns(udtStyle.WaistFit).Checked = True
            ' Closure codes above 8 fall back to the first button, so a stored 9 checks
            ' UClosureBtns(0). Codes from 0 to 8 index the array directly.
            If udtStyle.UClosure > 8 Then
                UClosureBtns(0).Checked = True
            Else
                If UClosureBtns(udtStyle.UClosure) IsNot Nothing Then UClosureBtns(udtStyle.UClosure).Checked = True
            End If
            ' The back closure has no range fallback like the one above, so its code must lie
            ' within the array bounds.
            If BClosureBtns(udtStyle.BClosure) IsNot Nothing Then BClosureBtns(udtStyle.BClosure).Checked = True
            If YokeStyleBtns(udtStyle.YokeStyle) IsNot Nothing Then YokeStyleBtns(udtStyle.YokeStyle).Checked = True
            If YokeSeamBtns(udtStyle.YokeSeam) IsNot Nothing Then YokeSeamBtns(udtStyle.YokeSeam).Checked = True
            If SkirtLengthBtns(udtStyle.SkirtLenOption) IsNot Nothing Then SkirtLengthBtns(udtStyle.SkirtLenOption).Checked = True
            If ULengthBtns(udtStyle.ULength) IsNot Nothing Then ULengthBtns(udtStyle.ULength).Checked = True
            If TierBtns(udtStyle.NumTiers) IsNot Nothing Then TierBtns(udtStyle.NumTiers).Checked = True
            If GoreBtns(udtStyle.NumGores) IsNot Nothing Then GoreBtns(udtStyle.NumGores).Checked = True
            If WrapShapeBtns(udtStyle.SkirtWrapShape) IsNot Nothing Then WrapShapeBtns(udtStyle.SkirtWrapShape).Checked = True

            If SkirtFlounceBtns(udtStyle.SkirtFlounce) IsNot Nothing Then SkirtFlounceBtns(udtStyle.SkirtFlounce).Checked = True
            ' The dart count and dart shape codes select their buttons in the same direct-index
            ' way as the skirt options above.
            If UFDartBtns(udtStyle.FDarts) IsNot Nothing Then UFDartBtns(udtStyle.FDarts).Checked = True
            If UBDartBtns(udtStyle.BDarts) IsNot Nothing Then UBDartBtns(udtStyle.BDarts).Checked = True
            If FTorsoDartBtns(udtStyle.NumFTorsoDarts) IsNot Nothing Then FTorsoDartBtns(udtStyle.NumFTorsoDarts).Checked = True
            If BTorsoDartBtns(udtStyle.NumBTorsoDarts) IsNot Nothing Then BTorsoDartBtns(udtStyle.NumBTorsoDarts).Checked = True
            If FWaistDartBtns(udtStyle.NumFWaistDarts) IsNot Nothing Then FWaistDartBtns(udtStyle.NumFWaistDarts).Checked = True
            If BWaistDartBtns(udtStyle.NumBWaistDarts) IsNot Nothing Then BWaistDartBtns(udtStyle.NumBWaistDarts).Checked = True
            If HemShapeBtns(udtStyle.HemShape) IsNot Nothing Then HemShapeBtns(udtStyle.HemShape).Checked = True
            If GodetStyleBtns(udtStyle.GodetStyle) IsNot Nothing Then GodetStyleBtns(udtStyle.GodetStyle).Checked = True
            If MidriffBtns(udtStyle.MidriffStyle) IsNot Nothing Then MidriffBtns(udtStyle.MidriffStyle).Checked = True


            If FDartStyleBtns(udtStyle.FDartShape) IsNot Nothing Then FDartStyleBtns(udtStyle.FDartShape).Checked = True
            If BDartStyleBtns(udtStyle.BDartShape) IsNot Nothing Then BDartStyleBtns(udtStyle.BDartShape).Checked = True
            ' The collar list is set by text here, and the collar line, roll, lapel and lapel
            ' shape buttons are then checked from their numeric codes.
            lstCollarStyles.SelectedItem = udtStyleText.CollarStyle
            If CollarStyleBtns(udtStyle.CollarStyleLine) IsNot Nothing Then CollarStyleBtns(udtStyle.CollarStyleLine).Checked = True
            If CollarRollBtns(udtStyle.CollarRollType) IsNot Nothing Then CollarRollBtns(udtStyle.CollarRollType).Checked = True
            If LapelBtns(udtStyle.LapelStyle) IsNot Nothing Then LapelBtns(udtStyle.LapelStyle).Checked = True
            If LapelShapeBtns(udtStyle.LapelShape) IsNot Nothing Then LapelShapeBtns(udtStyle.LapelShape).Checked = True
            ' The same NotchShape code drives two different button arrays. A front neckline code
            ' of 11 uses the collar notch set and 12 uses the shawl notch set. Any other neckline
            ' leaves both sets unchanged.
            If udtStyle.FNeckline = 11 Then
                If CollarNotchBtns(udtStyle.NotchShape) IsNot Nothing Then CollarNotchBtns(udtStyle.NotchShape).Checked = True
            ElseIf udtStyle.FNeckline = 12 Then
                If CollarShawlNotchBtns(udtStyle.NotchShape) IsNot Nothing Then CollarShawlNotchBtns(udtStyle.NotchShape).Checked = True
            End If
            ' The lower pocket option is indexed by its stored code in the same guarded way as the
            ' buttons above.
            If LPockets(udtStyle.LPocket) IsNot Nothing Then LPockets(udtStyle.LPocket).Checked = True

            ' The pocket combo arrays are used from index 1 to 8, one slot per stored Pocket1 to
            ' Pocket8 field. Each stored value is applied as a SelectedIndex, so it must be a
            ' valid index for that combo's item list, or the assignment throws and the load stops
            ' here.
            cmbPocket(1).SelectedIndex = udtStyle.Pocket1
            cmbPocket(2).SelectedIndex = udtStyle.Pocket2
            cmbPocket(3).SelectedIndex = udtStyle.Pocket3
            cmbPocket(4).SelectedIndex = udtStyle.Pocket4
            cmbPocket(5).SelectedIndex = udtStyle.Pocket5
            cmbPocket(6).SelectedIndex = udtStyle.Pocket6
            cmbPocket(7).SelectedIndex = udtStyle.Pocket7
            cmbPocket(8).SelectedIndex = udtStyle.Pocket8

            ' The pocket heights and widths follow the same scale-then-round rule as the other
            ' lengths, one entry per pocket slot from 1 to 8.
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


            ' The sleeve and cuff lists are positioned by stored text before the sleeve option
            ' buttons are checked from their codes.
            lstSleeveStyles.SelectedItem = udtStyleText.SleeveStyle
            lstSleeveCuffStyles.SelectedItem = udtStyleText.SleeveCuff
            If SleeveSeamBtns(udtStyle.SleeveSeam) IsNot Nothing Then SleeveSeamBtns(udtStyle.SleeveSeam).Checked = True
            If SleeveHemShapeBtns(udtStyle.SleeveHemShape) IsNot Nothing Then SleeveHemShapeBtns(udtStyle.SleeveHemShape).Checked = True
            If SleevePlacketBtns(udtStyle.SleevePlacket) IsNot Nothing Then SleevePlacketBtns(udtStyle.SleevePlacket).Checked = True
            If SleeveLengthBtns(udtStyle.SleeveLenOption) IsNot Nothing Then SleeveLengthBtns(udtStyle.SleeveLenOption).Checked = True
            If SleeveGodetBtns(udtStyle.SleeveGodetStyle) IsNot Nothing Then SleeveGodetBtns(udtStyle.SleeveGodetStyle).Checked = True

            ' The skirt style list and the skirt option buttons follow the same text-then-code
            ' pattern as the sleeve block.
            lstSkirtStyles.SelectedItem = udtStyleText.LStyle
            If InsetBtns(udtStyle.InsetPleats) IsNot Nothing Then InsetBtns(udtStyle.InsetPleats).Checked = True
            If SkirtYokeBtns(udtStyle.LYoke) IsNot Nothing Then SkirtYokeBtns(udtStyle.LYoke).Checked = True
            If HemSweepBtns(udtStyle.HemlineSweep) IsNot Nothing Then HemSweepBtns(udtStyle.HemlineSweep).Checked = True
            If HemBtns(udtStyle.HemlineTreatment) IsNot Nothing Then HemBtns(udtStyle.HemlineTreatment).Checked = True


            ' These helpers run only after every control holds its loaded value, and while the
            ' load flag is still raised. Moving them earlier would let them see values from before
            ' the load.
            SetComboShoulderHeight()
            SetComboShoulderPoint()
            SetComboNeckPoint()
            SetComboNeckSplit()
            EnablePocketSettings()
            EnableLowerPockets()

            ' The style options are set last, still under the load flag, which is lowered only
            ' after this call returns.
            SetStyleOptions("Style")
            gbLoadStyle = False

        Catch ex As Exception
            ' The flag is lowered first, so it does not stay set after a failed load and before
            ' the error is reported.
            gbLoadStyle = False
            ' The method name is taken by reflection at run time, so the error report names this
            ' routine without a hard-coded string.
            Dim sFuncName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            Call GeneralError(sFuncName, ex)
        End Try
    End Sub

End Module
