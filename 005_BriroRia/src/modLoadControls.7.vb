' Fills the skirt and accessories option controls from the current style and setting records. Each
' stored measurement is multiplied by udtGlobal.dUnits for display and then rounded, either with
' RoundNum or, for a few whole-number fields, with CInt. Both loaders set gbLoadStyle to True
' before changing any control and set it back to False at the end or in their Catch, so it stays
' True while controls are filled and while the follow-up routines run. Option choices held as
' numbers in udtStyle select which button to check in indexed collections such as WaistBtns, and
' Nothing entries are skipped. After the values are in place, each loader calls
' SetStyleOptions("Style"); the skirt loader first runs EnablePocketSettings and
' EnableLowerPockets, so those routines see the newly loaded values.
Partial Module modLoadControls

    ''' <summary>
    ''' Copies skirt settings into the controls in a fixed order: measurement boxes, pleat check
    ''' boxes, option buttons, the eight classic pocket rows, and then the enable and style
    ''' routines. An exception partway through leaves the earlier controls updated and the later
    ''' ones unchanged.
    ''' </summary>
    Friend Sub LoadSkirtControls()

        'PURPOSE:  Load the Skirts control

        Try

            ' Set before the first control changes and cleared only after SetStyleOptions, so
            ' every change made below, including those made by the three follow-up calls, happens
            ' with the flag True.
            gbLoadStyle = True
            ' StretchType is used directly as a list position. A ComboBox throws for any index
            ' other than -1 or a valid item position, and that exception lands in the Catch.
            cmbStretch.SelectedIndex = udtSetting.StretchType
            cmbSeams.Text = GetSeamsByUnits()
            ' Stored measurements are scaled by udtGlobal.dUnits for display; for example, a
            ' stored 1.25 with dUnits 2 gives 2.5 before RoundNum is applied.
            cmbHemWidth.Text = RoundNum(udtSetting.HemWidth * udtGlobal.dUnits).ToString
            cmbFacings.Text = RoundNum(udtSetting.FacingWidth * udtGlobal.dUnits).ToString
            cmbHipDepth.Text = RoundNum(udtSetting.HipDepth * udtGlobal.dUnits).ToString

            ' Each check box is tested for Nothing first, so a missing pleat box doesn't stop the
            ' remaining fields from loading.
            If chkCfBoxPleat IsNot Nothing Then chkCfBoxPleat.Checked = udtStyle.CFBoxPleat
            If chkCbBoxPleat IsNot Nothing Then chkCbBoxPleat.Checked = udtStyle.CbBoxPleat
            If chkFKickPleat IsNot Nothing Then chkFKickPleat.Checked = udtStyle.FKickPleat
            If chkBKickPleat IsNot Nothing Then chkBKickPleat.Checked = udtStyle.BKickPleat

            ' CInt rounds to a whole number and sends halves to the even neighbour: 2.5 × 2 = 5
            ' shows "5", but 1.25 × 2 = 2.5 shows "2".
            cmbKickPleat.Text = CInt(udtSetting.KickPleatHeight * udtGlobal.dUnits).ToString
            cmbLYokeDepth.Text = RoundNum(udtSetting.LYokeDepth * udtGlobal.dUnits).ToString
            cmbSsMove.Text = RoundNum(udtSetting.SSMove * udtGlobal.dUnits).ToString
            cmbCfDrop.Text = RoundNum(udtSetting.CfDrop * udtGlobal.dUnits).ToString
            cmbCbDrop.Text = RoundNum(udtSetting.CbDrop * udtGlobal.dUnits).ToString
            cmbSsDrop.Text = RoundNum(udtSetting.SsDrop * udtGlobal.dUnits).ToString
            cmbLowWaist.Text = RoundNum(udtSetting.LowWaist * udtGlobal.dUnits).ToString
            ' Finished length is also shown as a whole number through CInt, unlike the RoundNum
            ' fields around it.
            cmbSkirtLength.Text = CInt(udtSetting.FinLength * udtGlobal.dUnits).ToString
            cmbWaistband.Text = RoundNum(udtSetting.WaistbandWidth * udtGlobal.dUnits).ToString
            cmbButton.Text = RoundNum(udtSetting.ButtonWidth * udtGlobal.dUnits).ToString

            ' Flare and flare depth, like front hem depth below, use CInt rather than RoundNum.
            cmbFlare.Text = CInt(udtSetting.HemFlare * udtGlobal.dUnits).ToString
            cmbFlareDepth.Text = CInt(udtSetting.FlareDepth * udtGlobal.dUnits).ToString
            cmbPleatWidth.Text = RoundNum(udtSetting.PleatWidth * udtGlobal.dUnits).ToString
            ' The pleat count is shown as stored, without any dUnits scaling.
            cmbNumPleats.Text = udtStyle.NumPleats.ToString

            'set default documentation
            cmbGodetHeight.Text = RoundNum(udtSetting.GodetHeight * udtGlobal.dUnits).ToString
            cmbGodetWidth.Text = RoundNum(udtSetting.GodetWidth * udtGlobal.dUnits).ToString
            cmbRuffleWidth.Text = RoundNum(udtSetting.RuffleWidth * udtGlobal.dUnits).ToString
            cmbRuffleGathers.Text = RoundNum(udtSetting.RuffleGathers * udtGlobal.dUnits).ToString
            cmbFHemDepth.Text = CInt(udtSetting.FrontHemDepth * udtGlobal.dUnits).ToString

            cmbFLDartLength.Text = RoundNum(udtSetting.LFDartLength * udtGlobal.dUnits).ToString
            cmbBLDartLength.Text = RoundNum(udtSetting.LBDartLength * udtGlobal.dUnits).ToString
            cmbFDartPosition.Text = RoundNum(udtSetting.FDartPosition * udtGlobal.dUnits).ToString
            cmbBDartPosition.Text = RoundNum(udtSetting.BDartPosition * udtGlobal.dUnits).ToString
            cmbWaistEase.Text = RoundNum(udtSetting.WaistEase * udtGlobal.dUnits).ToString
            cmbHipEase.Text = RoundNum(udtSetting.HipEase * udtGlobal.dUnits).ToString

            'L Pocket
            cmbLPocketHeight.Text = RoundNum(udtSetting.LPocketHeight * udtGlobal.dUnits).ToString
            cmbPktOpen.Text = RoundNum(udtSetting.PktOpen * udtGlobal.dUnits).ToString
            cmbPktDepth.Text = RoundNum(udtSetting.PktDepth * udtGlobal.dUnits).ToString
            cmbPktBag.Text = RoundNum(udtSetting.BagDepth * udtGlobal.dUnits).ToString

            'set default list selection
            lstMainStyles.SelectedItem = udtStyleText.LStyle

            'Waist Option
            If WaistBtns(udtStyle.LWaist) IsNot Nothing Then WaistBtns(udtStyle.LWaist).Checked = True

            'Close Option
            If LClosureBtns(udtStyle.LClosure) IsNot Nothing Then LClosureBtns(udtStyle.LClosure).Checked = True

            'Yoke Option
            If SkirtYokeBtns(udtStyle.LYoke) IsNot Nothing Then SkirtYokeBtns(udtStyle.LYoke).Checked = True

            'Skirt Length Option
            If SkirtLengthBtns(udtStyle.SkirtLenOption) IsNot Nothing Then SkirtLengthBtns(udtStyle.SkirtLenOption).Checked = True

            'Hemline Sweep Option
            If HemSweepBtns(udtStyle.HemlineSweep) IsNot Nothing Then HemSweepBtns(udtStyle.HemlineSweep).Checked = True

            'Hemline Treatment Option
            If HemBtns(udtStyle.HemlineTreatment) IsNot Nothing Then HemBtns(udtStyle.HemlineTreatment).Checked = True

            'Godet Style
            If GodetStyleBtns(udtStyle.GodetStyle) IsNot Nothing Then GodetStyleBtns(udtStyle.GodetStyle).Checked = True

            'Tier Option
            If TierBtns(udtStyle.NumTiers) IsNot Nothing Then TierBtns(udtStyle.NumTiers).Checked = True

            'Gore Option
            If GoreBtns(udtStyle.NumGores) IsNot Nothing Then GoreBtns(udtStyle.NumGores).Checked = True

            'Wrap Shape Option
            If WrapShapeBtns(udtStyle.SkirtWrapShape) IsNot Nothing Then WrapShapeBtns(udtStyle.SkirtWrapShape).Checked = True

            'Skirt Flounce Option
            If SkirtFlounceBtns(udtStyle.SkirtFlounce) IsNot Nothing Then SkirtFlounceBtns(udtStyle.SkirtFlounce).Checked = True

            'Front Waist Darts
            If FWaistDartBtns(udtStyle.NumFWaistDarts) IsNot Nothing Then FWaistDartBtns(udtStyle.NumFWaistDarts).Checked = True

            'Back Waist Darts
            If BWaistDartBtns(udtStyle.NumBWaistDarts) IsNot Nothing Then BWaistDartBtns(udtStyle.NumBWaistDarts).Checked = True

            'Lower Pocket Style
            If LPockets(udtStyle.LPocket) IsNot Nothing Then LPockets(udtStyle.LPocket).Checked = True

            'Classic pockets
            cmbPocket(1).SelectedIndex = udtStyle.Pocket1
            ' Pocket slots are addressed from 1 to 8. Each Pocket value becomes that slot's
            ' SelectedIndex, so it must be -1 or a valid item position, or the load stops in the
            ' Catch.
            cmbPocket(2).SelectedIndex = udtStyle.Pocket2
            cmbPocket(3).SelectedIndex = udtStyle.Pocket3
            cmbPocket(4).SelectedIndex = udtStyle.Pocket4
            cmbPocket(5).SelectedIndex = udtStyle.Pocket5
            cmbPocket(6).SelectedIndex = udtStyle.Pocket6
            cmbPocket(7).SelectedIndex = udtStyle.Pocket7
            cmbPocket(8).SelectedIndex = udtStyle.Pocket8

            'required pocket documentation
            cmbPocketHeight(1).Text = RoundNum(udtSetting.PktHeight1 * udtGlobal.dUnits).ToString
            cmbPocketHeight(2).Text = RoundNum(udtSetting.PktHeight2 * udtGlobal.dUnits).ToString
            cmbPocketHeight(3).Text = RoundNum(udtSetting.PktHeight3 * udtGlobal.dUnits).ToString
            cmbPocketHeight(4).Text = RoundNum(udtSetting.PktHeight4 * udtGlobal.dUnits).ToString
            cmbPocketHeight(5).Text = RoundNum(udtSetting.PktHeight5 * udtGlobal.dUnits).ToString
            cmbPocketHeight(6).Text = RoundNum(udtSetting.PktHeight6 * udtGlobal.dUnits).ToString
            cmbPocketHeight(7).Text = RoundNum(udtSetting.PktHeight7 * udtGlobal.dUnits).ToString
            cmbPocketHeight(8).Text = RoundNum(udtSetting.PktHeight8 * udtGlobal.dUnits).ToString

            'required pocket documentation
            cmbPocketWidth(1).Text = RoundNum(udtSetting.PktWidth1 * udtGlobal.dUnits).ToString
            cmbPocketWidth(2).Text = RoundNum(udtSetting.PktWidth2 * udtGlobal.dUnits).ToString
            cmbPocketWidth(3).Text = RoundNum(udtSetting.PktWidth3 * udtGlobal.dUnits).ToString
            cmbPocketWidth(4).Text = RoundNum(udtSetting.PktWidth4 * udtGlobal.dUnits).ToString
            cmbPocketWidth(5).Text = RoundNum(udtSetting.PktWidth5 * udtGlobal.dUnits).ToString
            cmbPocketWidth(6).Text = RoundNum(udtSetting.PktWidth6 * udtGlobal.dUnits).ToString
            cmbPocketWidth(7).Text = RoundNum(udtSetting.PktWidth7 * udtGlobal.dUnits).ToString
            cmbPocketWidth(8).Text = RoundNum(udtSetting.PktWidth8 * udtGlobal.dUnits).ToString

            ' Belt loops use the same Nothing guard as the pleat check boxes.
            If chkBeltLoops IsNot Nothing Then chkBeltLoops.Checked = udtStyle.BeltLoops

            'Select either on Circular or Square
            EnablePocketSettings()

            'enable lower pocket main options
            EnableLowerPockets()

            'style options
            SetStyleOptions("Style")

            gbLoadStyle = False

        Catch ex As Exception

            ' The routine's own name is taken by reflection and passed along with the exception.
            ' This loader reports through GeneralErrorNoDialog, while LoadAccessoriesControls uses
            ' GeneralError.
            Dim st As String = System.Reflection.MethodBase.GetCurrentMethod.Name
            GeneralErrorNoDialog(st, ex)
            ' The flag is also cleared on the failure path, after the error has been reported.
            gbLoadStyle = False

        End Try

    End Sub

    ''' <summary>
    ''' Loads accessory dimensions from udtAccess and only pocket slots 1 and 5, then applies the
    ''' style options. Unlike the skirt loader, it does not run EnablePocketSettings or
    ''' EnableLowerPockets.
    ''' </summary>
    Friend Sub LoadAccessoriesControls()

        'PURPOSE: Load the Acesssories Control Form

        Try

            ' Uses the same load flag as LoadSkirtControls, which stays True until after
            ' SetStyleOptions has run.
            gbLoadStyle = True
            cmbSeams.Text = GetSeamsByUnits()
            ' Accessory dimensions come from udtAccess rather than udtSetting, but they use the
            ' same dUnits scaling and RoundNum.
            cmbALength.Text = RoundNum(udtAccess.Length * udtGlobal.dUnits).ToString
            cmbAWidth.Text = RoundNum(udtAccess.Width * udtGlobal.dUnits).ToString
            cmbAHeight.Text = RoundNum(udtAccess.Height * udtGlobal.dUnits).ToString
            cmbADepth.Text = RoundNum(udtAccess.Depth * udtGlobal.dUnits).ToString
            cmbACircum.Text = RoundNum(udtAccess.Circum * udtGlobal.dUnits).ToString
            cmbOpenHeight.Text = RoundNum(udtAccess.OpenHeight * udtGlobal.dUnits).ToString
            cmbOpenWidth.Text = RoundNum(udtAccess.OpenWidth * udtGlobal.dUnits).ToString

            'set upper pocket
            cmbPocketHeight(1).Text = RoundNum(udtSetting.UPocketHeight * udtGlobal.dUnits).ToString
            cmbPocketWidth(1).Text = RoundNum(udtSetting.UPocketWidth * udtGlobal.dUnits).ToString

            'default style list selection
            lstMainStyles.SelectedItem = udtStyleText.UStyle

            'set classic pockets
            cmbPocket(1).SelectedIndex = udtStyle.Pocket1
            ' Only slots 1 and 5 are filled here; the other pocket slots keep whatever they
            ' already held.
            cmbPocket(5).SelectedIndex = udtStyle.Pocket5

            'Adjust for pocket typpe
            cmbPocketHeight(1).Text = RoundNum(udtSetting.PktHeight1 * udtGlobal.dUnits).ToString
            cmbPocketHeight(5).Text = RoundNum(udtSetting.PktHeight5 * udtGlobal.dUnits).ToString

            'set pocket width
            cmbPocketWidth(1).Text = RoundNum(udtSetting.PktWidth1 * udtGlobal.dUnits).ToString
            cmbPocketWidth(5).Text = RoundNum(udtSetting.PktWidth5 * udtGlobal.dUnits).ToString

            ' A pocket value above zero enables its height and width boxes. A value of zero or
            ' less leaves their Enabled state as it was, because nothing in this method turns them
            ' off.
            If udtStyle.Pocket1 > 0 Then
                cmbPocketHeight(1).Enabled = True
                cmbPocketWidth(1).Enabled = True
            End If
            If udtStyle.Pocket5 > 0 Then
                cmbPocketHeight(5).Enabled = True
                cmbPocketWidth(5).Enabled = True
            End If

            'style options
            SetStyleOptions("Style")

            ' Cleared after SetStyleOptions, so that call also runs with the flag set to True.
            gbLoadStyle = False

        Catch ex As Exception

            Dim st As String = System.Reflection.MethodBase.GetCurrentMethod.Name
            ' Errors here are reported through GeneralError rather than the GeneralErrorNoDialog
            ' used by the skirt loader.
            GeneralError(st, ex)
            gbLoadStyle = False

        End Try

    End Sub

End Module
