' modLoadControls routines of modLoadControls.6.vb that 010 also compile (linked).
Imports DevExpress.XtraEditors
Imports DevExpress.XtraBars
Imports DevExpress.XtraNavBar

Partial Module modLoadControls

    ''' <summary>
    ''' Copies the pant settings in udtSetting, udtStyle and udtStyleText into the pant controls.
    ''' Measurements are multiplied by udtGlobal.dUnits and shown through RoundNum, or through CInt
    ''' for a few whole-number boxes. Style codes pick which option button to check.
    ''' </summary>
    Friend Sub LoadPantControls()
        Try
            ' Set before the first control is touched and cleared after the last step, or in the
            ' Catch block if the fill stops early, so everything between runs with the flag on.
            gbLoadStyle = True
            ' The stored StretchType is used directly as the list position, so the order of the
            ' cmbStretch items must match the stored numbers.
            cmbStretch.SelectedIndex = udtSetting.StretchType

            ' The four crotch spin edits get the raw stored values with no dUnits scaling, unlike
            ' every combo box below.
            seFPantUpDown.Text = udtSetting.FCrotchHeight.ToString
            seFPantLeftRight.Text = udtSetting.FCrotchWidth.ToString
            seBPantUpDown.Text = udtSetting.BCrotchHeight.ToString
            seBPantLeftRight.Text = udtSetting.BCrotchWidth.ToString

            ' Values are kept in udtSetting in one base unit and scaled by udtGlobal.dUnits only
            ' for display, so changing the unit factor changes what is shown without altering the
            ' stored setting.
            cmbSsMove.Text = RoundNum(udtSetting.SSMove * udtGlobal.dUnits).ToString
            cmbCfDrop.Text = RoundNum(udtSetting.CfDrop * udtGlobal.dUnits).ToString
            cmbCbDrop.Text = RoundNum(udtSetting.CbDrop * udtGlobal.dUnits).ToString
            cmbSsDrop.Text = RoundNum(udtSetting.SsDrop * udtGlobal.dUnits).ToString

            cmbFCrotchExt.Text = RoundNum(udtSetting.FCrotchExt * udtGlobal.dUnits).ToString
            cmbBCrotchExt.Text = RoundNum(udtSetting.BCrotchExt * udtGlobal.dUnits).ToString
            cmbHipShape.Text = RoundNum(udtSetting.HipShape * udtGlobal.dUnits).ToString
            cmbLowWaist.Text = RoundNum(udtSetting.LowWaist * udtGlobal.dUnits).ToString
            ' Seam allowance text comes from GetSeamsByUnits rather than from the inline
            ' multiply-and-round used for its neighbours.
            cmbSeams.Text = GetSeamsByUnits()
            cmbHemWidth.Text = RoundNum(udtSetting.HemWidth * udtGlobal.dUnits).ToString

            cmbFacings.Text = RoundNum(udtSetting.FacingWidth * udtGlobal.dUnits).ToString
            cmbHipDepth.Text = RoundNum(udtSetting.HipDepth * udtGlobal.dUnits).ToString
            ' Length, hem circumference and flare use CInt, which shows whole numbers and rounds
            ' halves to even: a product of 40.5 shows "40" and 41.5 shows "42". A floating product
            ' beyond Integer range makes CInt throw, and the Catch then ends the fill with the
            ' remaining controls unchanged.
            cmbLength.Text = CInt(udtSetting.PantsFinLength * udtGlobal.dUnits).ToString
            cmbHemCir.Text = CInt(udtSetting.PantHemCir * udtGlobal.dUnits).ToString
            cmbWaistband.Text = RoundNum(udtSetting.WaistbandWidth * udtGlobal.dUnits).ToString
            cmbFlare.Text = CInt(udtSetting.PantFlare * udtGlobal.dUnits).ToString
            cmbCuffWidth.Text = RoundNum(udtSetting.PantCuffWidth * udtGlobal.dUnits).ToString
            cmbKneeDepth.Text = RoundNum(udtSetting.KneeDepth * udtGlobal.dUnits).ToString
            cmbKneeWidth.Text = RoundNum(udtSetting.KneeCir * udtGlobal.dUnits).ToString
            cmbLYokeDepth.Text = RoundNum(udtSetting.LYokeDepth * udtGlobal.dUnits).ToString
            cmbFLDartLength.Text = RoundNum(udtSetting.LFDartLength * udtGlobal.dUnits).ToString
            cmbBLDartLength.Text = RoundNum(udtSetting.LBDartLength * udtGlobal.dUnits).ToString

            cmbFDartPosition.Text = RoundNum(udtSetting.FDartPosition * udtGlobal.dUnits).ToString
            cmbBDartPosition.Text = RoundNum(udtSetting.BDartPosition * udtGlobal.dUnits).ToString
            cmbPleatWidth.Text = RoundNum(udtSetting.PleatWidth * udtGlobal.dUnits).ToString
            cmbGodetHeight.Text = RoundNum(udtSetting.GodetHeight * udtGlobal.dUnits).ToString
            cmbGodetWidth.Text = RoundNum(udtSetting.GodetWidth * udtGlobal.dUnits).ToString
            cmbRuffleWidth.Text = RoundNum(udtSetting.RuffleWidth * udtGlobal.dUnits).ToString
            cmbRuffleGathers.Text = RoundNum(udtSetting.RuffleGathers * udtGlobal.dUnits).ToString
            cmbWaistEase.Text = RoundNum(udtSetting.WaistEase * udtGlobal.dUnits).ToString
            cmbHipEase.Text = RoundNum(udtSetting.HipEase * udtGlobal.dUnits).ToString
            cmbCrotchEase.Text = RoundNum(udtSetting.CrotchEase * udtGlobal.dUnits).ToString

            cmbLPocketHeight.Text = RoundNum(udtSetting.LPocketHeight * udtGlobal.dUnits).ToString
            cmbPktOpen.Text = RoundNum(udtSetting.PktOpen * udtGlobal.dUnits).ToString
            cmbPktDepth.Text = RoundNum(udtSetting.PktDepth * udtGlobal.dUnits).ToString
            cmbPktBag.Text = RoundNum(udtSetting.BagDepth * udtGlobal.dUnits).ToString

            ' The main style list is selected by matching the stored style text, not by index.
            lstMainStyles.SelectedItem = udtStyleText.LStyle

            ' Each button array is indexed by the numeric style code stored in udtStyle. The
            ' Nothing test means a code whose slot holds no button leaves that group as it was
            ' instead of failing.
            If WaistBtns(udtStyle.LWaist) IsNot Nothing Then WaistBtns(udtStyle.LWaist).Checked = True

            If LClosureBtns(udtStyle.LClosure) IsNot Nothing Then LClosureBtns(udtStyle.LClosure).Checked = True

            If WaistFitBtns(udtStyle.WaistFit) IsNot Nothing Then WaistFitBtns(udtStyle.WaistFit).Checked = True

            If CrotchCutBtns(udtStyle.CrotchCut) IsNot Nothing Then CrotchCutBtns(udtStyle.CrotchCut).Checked = True

            If LDartBtns(udtStyle.LDarts) IsNot Nothing Then LDartBtns(udtStyle.LDarts).Checked = True

            If FWaistDartBtns(udtStyle.NumFWaistDarts) IsNot Nothing Then FWaistDartBtns(udtStyle.NumFWaistDarts).Checked = True

            If BWaistDartBtns(udtStyle.NumBWaistDarts) IsNot Nothing Then BWaistDartBtns(udtStyle.NumBWaistDarts).Checked = True

            If PantLegStyleBtns(udtStyle.PantLegStyle) IsNot Nothing Then PantLegStyleBtns(udtStyle.PantLegStyle).Checked = True

            If HemBtns(udtStyle.PantsHemline) IsNot Nothing Then HemBtns(udtStyle.PantsHemline).Checked = True

            If GodetStyleBtns(udtStyle.GodetStyle) IsNot Nothing Then GodetStyleBtns(udtStyle.GodetStyle).Checked = True

            If PantLengthBtns(udtStyle.PantLenOption) IsNot Nothing Then PantLengthBtns(udtStyle.PantLenOption).Checked = True

            If LPockets(udtStyle.LPocket) IsNot Nothing Then LPockets(udtStyle.LPocket).Checked = True

            ' The pocket arrays are used from slot 1 to 8, each paired with the matching numbered
            ' Pocket, PktHeight and PktWidth fields. Slot 0 is never touched here.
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

            ' These check boxes may not exist on the current form, so each is set only when
            ' present.
            If chkWildCut IsNot Nothing Then chkWildCut.Checked = udtStyle.WildCut
            If chkBeltLoops IsNot Nothing Then chkBeltLoops.Checked = udtStyle.BeltLoops
            If chkSkortPanel IsNot Nothing Then chkSkortPanel.Checked = udtStyle.SkortPanel

            ' The pocket enabling routines run after every pocket value and option is loaded, so
            ' they act on the loaded state rather than on leftovers from an earlier style.
            EnablePocketSettings()
            EnableLowerPockets()

            ' Style options are applied last, while gbLoadStyle is still True.
            Call SetStyleOptions("Style")

            gbLoadStyle = False

        Catch ex As Exception
            gbLoadStyle = False
            ' The method name is taken by reflection and passed with the exception to
            ' GeneralErrorNoDialog. Nothing is rethrown, so the caller carries on with whatever
            ' controls were filled before the failure.
            Dim ProcName As String = System.Reflection.MethodInfo.GetCurrentMethod.Name
            GeneralErrorNoDialog(ProcName, ex)
        End Try
    End Sub

End Module
