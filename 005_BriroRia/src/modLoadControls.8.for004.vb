' modLoadControls routines of modLoadControls.8.vb that 004 also compile (linked).
Imports DevExpress.XtraEditors

Partial Module modLoadControls

    '******************************************************************************
    'Purpose: To load all input control for toddler styles.
    '******************************************************************************
    Friend Sub LoadToddlerControls()
        ' Unlike the pant loader, this one pass covers the neck, armhole, sleeve, collar, skirt
        ' and pant controls. It follows the same pattern: raw values go into spin edits, and
        ' measurements are scaled by udtGlobal.dUnits for the combo boxes.
        Try
            ' The flag stays True for the whole fill and is cleared at the end or in the Catch
            ' block, so every change made while loading runs with it on.
            gbLoadStyle = True

            cmbStretch.SelectedIndex = udtSetting.StretchType 'toddler

            ' Neck, crotch and arm spin edits receive the stored values unscaled.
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

            cmbSeams.Text = GetSeamsByUnits()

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
            ' Cap ease comes from the shared gdCapDiff rather than udtSetting, so the label shows
            ' whatever that value holds when this runs.
            lblCapEase.Text = RoundNum(gdCapDiff * udtGlobal.dUnits).ToString

            cmbCrotchEase.Text = RoundNum(udtSetting.CrotchEase * udtGlobal.dUnits).ToString
            cmbCrotchWidth.Text = RoundNum(udtSetting.CrotchWidth * udtGlobal.dUnits).ToString

            ' Both the general length box and the skirt length box are filled from the same
            ' FinLength value, and CInt shows it as a whole number.
            cmbLength.Text = CInt(udtSetting.FinLength * udtGlobal.dUnits).ToString
            cmbSkirtLength.Text = CInt(udtSetting.FinLength * udtGlobal.dUnits).ToString

            cmbButton.Text = RoundNum(udtSetting.ButtonWidth * udtGlobal.dUnits).ToString
            cmbSkirtGathers.Text = RoundNum(udtSetting.SkirtGathers * udtGlobal.dUnits).ToString

            ' Here pleat width goes through CInt, so a product of 2.5 shows "2" and 3.5 shows "4".
            ' The pant loader shows the same setting through RoundNum instead.
            cmbPleatWidth.Text = CInt(udtSetting.PleatWidth * udtGlobal.dUnits).ToString
            cmbPantLength.Text = CInt(udtSetting.PantsFinLength * udtGlobal.dUnits).ToString

            cmbFCrotchExt.Text = RoundNum(udtSetting.FCrotchExt * udtGlobal.dUnits).ToString
            cmbBCrotchExt.Text = RoundNum(udtSetting.BCrotchExt * udtGlobal.dUnits).ToString

            cmbHemCir.Text = CInt(udtSetting.PantHemCir * udtGlobal.dUnits).ToString
            cmbWaistband.Text = RoundNum(udtSetting.WaistbandWidth * udtGlobal.dUnits).ToString

            cmbKneeDepth.Text = RoundNum(udtSetting.KneeDepth * udtGlobal.dUnits).ToString 'toddler
            cmbKneeWidth.Text = RoundNum(udtSetting.KneeCir * udtGlobal.dUnits).ToString 'toddler

            ' Flare depends on the exact upper style text. The five listed names show PantFlare,
            ' and any other text, including an empty one, shows HemFlare in the same box.
            Select Case udtStyleText.UStyle
                Case "Classic Pants", "Jeans", "Jumpsuit", "Playsuit", "Skort"
                    cmbFlare.Text = CInt(udtSetting.PantFlare * udtGlobal.dUnits).ToString
                Case Else
                    cmbFlare.Text = CInt(udtSetting.HemFlare * udtGlobal.dUnits).ToString
            End Select

            cmbRuffleWidth.Text = RoundNum(udtSetting.RuffleWidth * udtGlobal.dUnits).ToString
            cmbRuffleGathers.Text = RoundNum(udtSetting.RuffleGathers * udtGlobal.dUnits).ToString
            cmbFootLength.Text = RoundNum(udtSetting.FootLength * udtGlobal.dUnits).ToString


            ' The pleat and placket check boxes are optional on the form and are set only when
            ' they exist.
            If chkCfBoxPleat IsNot Nothing Then chkCfBoxPleat.Checked = udtStyle.CFBoxPleat
            If chkCbBoxPleat IsNot Nothing Then chkCbBoxPleat.Checked = udtStyle.CbBoxPleat
            If chkShoulderPlacket IsNot Nothing Then chkShoulderPlacket.Checked = udtStyle.ShoulderPlacket

            ' These lists are selected by matching stored text, so a value not in a list leaves
            ' that list's selection to the control.
            lstMainStyles.SelectedItem = udtStyleText.UStyle
            lstCollarStyles.SelectedItem = udtStyleText.CollarStyle
            lstSleeveStyles.SelectedItem = udtStyleText.SleeveStyle
            lstSleeveCuffStyles.SelectedItem = udtStyleText.SleeveCuff
            lstFNeckStyles.SelectedItem = udtStyleText.FNeckline

            ' Each button array is indexed by its stored style code and skipped when that slot is
            ' empty. HemBtns is keyed here by HemlineTreatment, whereas the pant loader keys it by
            ' PantsHemline.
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

            ' Pocket slots 1 to 8 are filled exactly as in the pant loader.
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

            ' These are the only writes to udtSetting in this routine. They happen after the
            ' controls are filled but before the option routines run, so those routines see both
            ' neck points at zero. An exception earlier in the fill skips this reset.
            udtSetting.FNeckPoint = 0
            udtSetting.BNeckPoint = 0

            ' Only EnablePocketSettings runs here, with no EnableLowerPockets call. The toddler
            ' option routine runs last, with gbLoadStyle still True.
            EnablePocketSettings()
            SetToddlerStyleOptions("Style")

            gbLoadStyle = False

        Catch ex As Exception
            gbLoadStyle = False
            ' The failing method's name and the exception go to GeneralErrorNoDialog without
            ' rethrowing, so any controls filled before the error keep their new values.
            Dim sMsg As String = Reflection.MethodBase.GetCurrentMethod().Name
            GeneralErrorNoDialog(sMsg, ex)
        End Try
    End Sub

End Module
