' Fills a pattern form's controls from the current style's stored data: udtSetting supplies
' measurements, udtStyle supplies option numbers, udtStyleText supplies list selections and
' udtMeas supplies one body measurement. LoadPMB05Controls covers a full garment with settings,
' bodice, collar, sleeve, skirt and pocket controls, while LoadPMB06Controls covers a
' lower-garment subset. Most measurements are multiplied by udtGlobal.dUnits and passed through
' RoundNum, and a few lengths go through CInt to become whole numbers. Both loaders raise
' gbLoadStyle before touching any control. They lower it only after
' SetCollectionStyleOptions("Style") returns, or in the Catch block if a step throws, where the
' error goes to GeneralError.
Imports DevExpress.XtraEditors

''' <summary>
''' The module holds no state of its own. Both loaders read shared globals (udtSetting, udtStyle,
''' udtStyleText, udtMeas, udtGlobal, gdCapDiff) and write gbLoadStyle and the form controls. Most
''' controls are used without a Nothing check, so those globals must be populated and the controls
''' must exist before either loader is called.
''' </summary>
Module modLoadCollectionsControls

    ''' <summary>
    ''' Writes values in a fixed order: raw settings offsets, scaled bodice and specification
    ''' fields, list selections, radio and check buttons, and the eight pocket slots. It then calls
    ''' the dependent combo setters, pocket enabling and the option refresh, so those calls run only
    ''' once every value above is in place. Any exception skips the remaining steps and leaves later
    ''' controls with their previous contents. The exception is reported, not rethrown.
    ''' </summary>
    Friend Sub LoadPMB05Controls()

        'Purpose:	To format control values to Display and Print units while loading.

        'Inputs:	None.
        'Returns:   None.

        '8/23/07    Modified code for use in Collection Module
        '12/15/08   Removed the Style Buttons collection
        '02/04/07   Modified code for use in PMB05 Module

        Try

            ' Used to prevent multiple recalculates during loading of the style
            gbLoadStyle = True

            'Settings tab
            seFNeckUpDown.Text = udtSetting.FNeckHeight.ToString()
            ' Like the line above, the neck and arm offsets on the Settings tab are shown exactly
            ' as stored, with no dUnits scaling and no RoundNum, unlike the measurements on the
            ' other tabs.
            seFNeckLeftRight.Text = udtSetting.FNeckWidth.ToString()
            seBNeckUpDown.Text = udtSetting.BNeckHeight.ToString()
            seBNeckLeftRight.Text = udtSetting.BNeckWidth.ToString()
            seFArmUpDown.Text = udtSetting.FChestLevel.ToString()
            seFArmLeftRight.Text = udtSetting.FChestWidth.ToString()
            seBArmUpDown.Text = udtSetting.BChestLevel.ToString()
            seBArmLeftRight.Text = udtSetting.BChestWidth.ToString()

            'Bodice Tab
            CType(cmbDartPtVert, TextEdit).Text = RoundNum(udtSetting.DartPtVert * udtGlobal.dUnits).ToString()
            ' Bodice values follow one pattern: the stored value times udtGlobal.dUnits, then
            ' RoundNum, then ToString into the editor cast as TextEdit. With dUnits of 10, a
            ' stored 1.25 becomes 12.5 before RoundNum. This routine never changes the stored
            ' values; only the displayed text depends on dUnits.
            CType(cmbDartPtHorz, TextEdit).Text = RoundNum(udtSetting.DartPtHorz * udtGlobal.dUnits).ToString()
            CType(cmbBustCupAdj, TextEdit).Text = RoundNum(udtSetting.BustCupAdj * udtGlobal.dUnits).ToString()
            CType(cmbDartOverride, TextEdit).Text = RoundNum(udtSetting.DartOverride * udtGlobal.dUnits).ToString()
            CType(cmbFUDartLength, TextEdit).Text = RoundNum(udtSetting.UFDartLength * udtGlobal.dUnits).ToString()
            CType(cmbBShoulderDartLen, TextEdit).Text = RoundNum(udtSetting.BShoulderDartLength * udtGlobal.dUnits).ToString()
            CType(cmbSleeveLength, TextEdit).Text = RoundNum(udtSetting.SleeveLength * udtGlobal.dUnits).ToString()
            CType(cmbSleeveHemCir, TextEdit).Text = RoundNum(udtSetting.SleeveHemCir * udtGlobal.dUnits).ToString()
            CType(cmbSleeveHemWidth, TextEdit).Text = RoundNum(udtSetting.SleeveHemWidth * udtGlobal.dUnits).ToString()
            CType(cmbSleeveElbowCir, TextEdit).Text = RoundNum(udtSetting.SleeveElbowCir * udtGlobal.dUnits).ToString()
            CType(cmbSleeveElbowDepth, TextEdit).Text = RoundNum(udtSetting.SleeveElbowDepth * udtGlobal.dUnits).ToString()
            ' Sleeve flare is shown as a whole number. CInt rounds to the nearest integer and
            ' sends halves to the even neighbour, so 7.5 shows as 8 and 6.5 shows as 6.
            CType(cmbSleeveFlare, TextEdit).Text = CInt(udtSetting.SleeveFlare * udtGlobal.dUnits).ToString()
            CType(cmbSleeveCuffWidth, TextEdit).Text = RoundNum(udtSetting.SleeveCuffWidth * udtGlobal.dUnits).ToString()
            CType(cmbSleeveCuffLength, TextEdit).Text = RoundNum(udtSetting.SleeveCuffLength * udtGlobal.dUnits).ToString()
            CType(cmbSleeveCapHeight, TextEdit).Text = RoundNum(udtSetting.SleeveCapHeight * udtGlobal.dUnits).ToString()
            CType(cmbSleeveGathers, TextEdit).Text = RoundNum(udtSetting.SleeveGathers * udtGlobal.dUnits).ToString()
            ' Cap ease comes from the global gdCapDiff rather than from udtSetting, and its
            ' control is cast to TextBox instead of TextEdit. If the control is not that type, the
            ' cast throws and the Catch ends the load here.
            CType(lblCapEase, TextBox).Text = RoundNum(gdCapDiff * udtGlobal.dUnits).ToString()
            CType(cmbCollarPoints, TextEdit).Text = RoundNum(udtSetting.CollarPoint * udtGlobal.dUnits).ToString()
            CType(cmbCollarSpread, TextEdit).Text = RoundNum(udtSetting.CollarSpread * udtGlobal.dUnits).ToString()
            CType(cmbCollar, TextEdit).Text = RoundNum(udtSetting.CollarWidth * udtGlobal.dUnits).ToString()

            'Specifications Tab
            CType(cmbSeams, TextEdit).Text = GetSeamsByUnits()
            CType(cmbHemWidth, TextEdit).Text = RoundNum(udtSetting.HemWidth * udtGlobal.dUnits).ToString()
            CType(cmbFacings, TextEdit).Text = RoundNum(udtSetting.FacingWidth * udtGlobal.dUnits).ToString()
            CType(cmbChestEase, TextEdit).Text = RoundNum(udtSetting.ChestEase * udtGlobal.dUnits).ToString()
            CType(cmbWaistEase, TextEdit).Text = RoundNum(udtSetting.WaistEase * udtGlobal.dUnits).ToString()
            CType(cmbHipEase, TextEdit).Text = RoundNum(udtSetting.HipEase * udtGlobal.dUnits).ToString()
            CType(cmbFNeckDepth, TextEdit).Text = RoundNum(udtSetting.FNeckDepth * udtGlobal.dUnits).ToString()
            CType(cmbBNeckDepth, TextEdit).Text = RoundNum(udtSetting.BNeckDepth * udtGlobal.dUnits).ToString()
            CType(cmbNeckWidth, TextEdit).Text = RoundNum(udtSetting.NeckWidth * udtGlobal.dUnits).ToString()
            ' The neck point and neck split texts written here, and the shoulder point text below,
            ' are in place before SetCollectionsComboNeckPoint, SetCollectionsComboNeckSplit and
            ' SetCollectionsComboShoulderPoint run near the end.
            CType(cmbNeckPoint, TextEdit).Text = RoundNum(udtSetting.NeckPoint * udtGlobal.dUnits).ToString()
            CType(cmbNeckSplit, TextEdit).Text = RoundNum(udtSetting.NeckSplit * udtGlobal.dUnits).ToString()
            CType(cmbSideArmPoint, TextEdit).Text = RoundNum(udtSetting.SideArmPoint * udtGlobal.dUnits).ToString()
            CType(cmbSideWaistPoint, TextEdit).Text = RoundNum(udtSetting.SideWaistPoint * udtGlobal.dUnits).ToString()
            CType(cmbSideHipPoint, TextEdit).Text = RoundNum(udtSetting.SideHipPoint * udtGlobal.dUnits).ToString()
            CType(cmbArmhole, TextEdit).Text = RoundNum(udtSetting.ArmDropSetting * udtGlobal.dUnits).ToString()
            CType(cmbShoulderHeight, TextEdit).Text = RoundNum(udtSetting.ShoulderHeight * udtGlobal.dUnits).ToString()
            CType(cmbShoulderLength, TextEdit).Text = RoundNum(udtSetting.ShoulderLength * udtGlobal.dUnits).ToString()
            CType(cmbShoulderPoint, TextEdit).Text = RoundNum(udtSetting.ShoulderPoint * udtGlobal.dUnits).ToString()
            CType(cmbButton, TextEdit).Text = RoundNum(udtSetting.ButtonWidth * udtGlobal.dUnits).ToString()
            CType(cmbPleatWidth, TextEdit).Text = RoundNum(udtSetting.PleatWidth * udtGlobal.dUnits).ToString()
            CType(cmbFYokeDepth, TextEdit).Text = RoundNum(udtSetting.FYokeDepth * udtGlobal.dUnits).ToString()
            ' Pant finished length and hem circumference also go through CInt. For example, 30.4
            ' and 30.5 both show as 30 under round-half-to-even, while 31.5 shows as 32.
            CType(cmbPantLength, TextEdit).Text = CInt(udtSetting.PantsFinLength * udtGlobal.dUnits).ToString()
            CType(cmbHemCir, TextEdit).Text = CInt(udtSetting.PantHemCir * udtGlobal.dUnits).ToString()
            CType(cmbWaistband, TextEdit).Text = RoundNum(udtSetting.WaistbandWidth * udtGlobal.dUnits).ToString()
            CType(cmbKneeDepth, TextEdit).Text = RoundNum(udtSetting.KneeDepth * udtGlobal.dUnits).ToString()
            ' Length is displayed as a total: the udtMeas.Cb measurement plus the FinLength
            ' setting, scaled and then made whole by CInt. With Cb 16, FinLength 20 and dUnits 1,
            ' the editor shows 36. LoadPMB06Controls shows FinLength alone, so the same setting
            ' reads differently on the two forms.
            CType(cmbLength, TextEdit).Text = CInt((udtMeas.Cb + udtSetting.FinLength) * udtGlobal.dUnits).ToString()
            CType(cmbSkirtGathers, TextEdit).Text = RoundNum(udtSetting.SkirtGathers * udtGlobal.dUnits).ToString()
            CType(cmbFlare, TextEdit).Text = CInt(udtSetting.HemFlare * udtGlobal.dUnits).ToString()
            CType(cmbHipDepth, TextEdit).Text = RoundNum(udtSetting.HipDepth * udtGlobal.dUnits).ToString()
            CType(cmbLYokeDepth, TextEdit).Text = RoundNum(udtSetting.LYokeDepth * udtGlobal.dUnits).ToString()
            CType(cmbGodetHeight, TextEdit).Text = RoundNum(udtSetting.GodetHeight * udtGlobal.dUnits).ToString()
            CType(cmbGodetWidth, TextEdit).Text = RoundNum(udtSetting.GodetWidth * udtGlobal.dUnits).ToString()
            CType(cmbRuffleWidth, TextEdit).Text = RoundNum(udtSetting.RuffleWidth * udtGlobal.dUnits).ToString()
            CType(cmbRuffleGathers, TextEdit).Text = RoundNum(udtSetting.RuffleGathers * udtGlobal.dUnits).ToString()
            ' Train length is whole-number via CInt, like flare and length above.
            CType(cmbTrainLength, TextEdit).Text = CInt(udtSetting.TrainLength * udtGlobal.dUnits).ToString()
            ' Zipper type is the only editor here guarded against Nothing, so a form without it
            ' still loads. Its text comes from GetZipperType rather than from a scaled setting.
            If cmbZipperType IsNot Nothing Then CType(cmbZipperType, TextEdit).Text = GetZipperType()
            ' These single lower-pocket values are separate fields from the eight numbered pocket
            ' slots filled further down.
            CType(cmbLPocketHeight, TextEdit).Text = RoundNum(udtSetting.LPocketHeight * udtGlobal.dUnits).ToString()
            CType(cmbPktOpen, TextEdit).Text = RoundNum(udtSetting.PktOpen * udtGlobal.dUnits).ToString()
            CType(cmbPktDepth, TextEdit).Text = RoundNum(udtSetting.PktDepth * udtGlobal.dUnits).ToString()
            CType(cmbPktBag, TextEdit).Text = RoundNum(udtSetting.BagDepth * udtGlobal.dUnits).ToString()

            'Set the list boxes:
            CType(lstMainStyles, BaseListBoxControl).SelectedItem = udtStyleText.UStyle
            ' Each list is selected by assigning the style's stored text as SelectedItem rather
            ' than an index, so the text in udtStyleText has to equal a list item for that item to
            ' become selected.
            CType(lstFNeckStyles, BaseListBoxControl).SelectedItem = udtStyleText.FNeckline
            CType(lstBNeckStyles, BaseListBoxControl).SelectedItem = udtStyleText.BNeckline
            CType(lstSkirtStyles, BaseListBoxControl).SelectedItem = udtStyleText.LStyle
            CType(lstFrontDarts, BaseListBoxControl).SelectedItem = udtStyleText.FDarts
            CType(lstBackDarts, BaseListBoxControl).SelectedItem = udtStyleText.BDarts
            CType(lstSleeveStyles, BaseListBoxControl).SelectedItem = udtStyleText.SleeveStyle
            CType(lstSleeveCuffStyles, BaseListBoxControl).SelectedItem = udtStyleText.SleeveCuff
            CType(lstSleeveTreatments, BaseListBoxControl).SelectedItem = udtStyleText.SleeveTreatment
            CType(lstCollarStyles, BaseListBoxControl).SelectedItem = udtStyleText.CollarStyle


            'Set Style Radio Buttons to match style:
            'Bodice Button
            If udtStyle.ArmholeType > 4 Then BodiceStyleBtns(1).Checked = True Else If BodiceStyleBtns(udtStyle.ArmholeType) IsNot Nothing Then BodiceStyleBtns(udtStyle.ArmholeType).Checked = True

            'Upper Closure Button
            If udtStyle.UClosure > 8 Then UClosureBtns(0).Checked = True Else If UClosureBtns(udtStyle.UClosure) IsNot Nothing Then UClosureBtns(udtStyle.UClosure).Checked = True


            'Back Closure type
            If BClosureBtns(udtStyle.BClosure) IsNot Nothing Then BClosureBtns(udtStyle.BClosure).Checked = True

            'Upper Length radio buttons
            If ULengthBtns(udtStyle.ULength) IsNot Nothing Then ULengthBtns(udtStyle.ULength).Checked = True

            'Waist Fit
            If WaistFitBtns(udtStyle.WaistFit) IsNot Nothing Then WaistFitBtns(udtStyle.WaistFit).Checked = True

            'Hem Sweep
            If HemSweepBtns(udtStyle.HemlineSweep) IsNot Nothing Then HemSweepBtns(udtStyle.HemlineSweep).Checked = True

            'Center Panel
            If InsetBtns(udtStyle.InsetPanel) IsNot Nothing Then InsetBtns(udtStyle.InsetPanel).Checked = True

            'Front Panel
            If PanelBtns(udtStyle.PanelStyle) IsNot Nothing Then PanelBtns(udtStyle.PanelStyle).Checked = True

            'Lower Yoke
            If YokeStyleBtns(udtStyle.YokeStyle) IsNot Nothing Then YokeStyleBtns(udtStyle.YokeStyle).Checked = True

            'Skirt Length
            If SkirtLengthBtns(udtStyle.SkirtLenOption) IsNot Nothing Then SkirtLengthBtns(udtStyle.SkirtLenOption).Checked = True

            'Front Waist Shape
            If FWaistShapeBtns(udtStyle.FWaistStyle) IsNot Nothing Then FWaistShapeBtns(udtStyle.FWaistStyle).Checked = True

            'Back Waist Shape
            If BWaistShapeBtns(udtStyle.BWaistStyle) IsNot Nothing Then BWaistShapeBtns(udtStyle.BWaistStyle).Checked = True

            'Belted Front
            If chkBeltFront IsNot Nothing Then chkBeltFront.Checked = udtStyle.BeltedFront

            'Sleeve Seam
            If SleeveSeamBtns(udtStyle.SleeveSeam) IsNot Nothing Then SleeveSeamBtns(udtStyle.SleeveSeam).Checked = True

            'Sleeve Hem Shape
            If SleeveHemShapeBtns(udtStyle.SleeveHemShape) IsNot Nothing Then SleeveHemShapeBtns(udtStyle.SleeveHemShape).Checked = True

            'Sleeve Placket
            If SleevePlacketBtns(udtStyle.SleevePlacket) IsNot Nothing Then SleevePlacketBtns(udtStyle.SleevePlacket).Checked = True

            'Sleeve Length
            If SleeveLengthBtns(udtStyle.SleeveLenOption) IsNot Nothing Then SleeveLengthBtns(udtStyle.SleeveLenOption).Checked = True

            'Sleeve GodetBtns
            If SleeveGodetBtns(udtStyle.SleeveGodetStyle) IsNot Nothing Then SleeveGodetBtns(udtStyle.SleeveGodetStyle).Checked = True

            'Hem Treatment
            If HemBtns(udtStyle.HemlineTreatment) IsNot Nothing Then HemBtns(udtStyle.HemlineTreatment).Checked = True

            'Tier Buttons
            If TierBtns(udtStyle.NumTiers) IsNot Nothing Then TierBtns(udtStyle.NumTiers).Checked = True

            'Skirt Flounce
            If SkirtFlounceBtns(udtStyle.SkirtFlounce) IsNot Nothing Then SkirtFlounceBtns(udtStyle.SkirtFlounce).Checked = True

            '11/24/11   added trim type
            'Trim
            If TrimBtns(udtStyle.TrimType) IsNot Nothing Then TrimBtns(udtStyle.TrimType).Checked = True

            '8/9/13 moved to new module
            'PockBtns
            If LPockets(udtStyle.LPocket) IsNot Nothing Then LPockets(udtStyle.LPocket).Checked = True

            'Waist Type
            If WaistBtns(udtStyle.LWaist) IsNot Nothing Then WaistBtns(udtStyle.LWaist).Checked = True

            '6/27/23    restore pocket settings
            'Set all fields to match expected style settings
            cmbPocket(1).SelectedIndex = udtStyle.Pocket1
            ' Pocket slots use positions 1 to 8 of cmbPocket. Each slot's stored integer is used
            ' directly as the position in that combo's item list, without scaling or lookup.
            cmbPocket(2).SelectedIndex = udtStyle.Pocket2
            cmbPocket(3).SelectedIndex = udtStyle.Pocket3
            cmbPocket(4).SelectedIndex = udtStyle.Pocket4
            cmbPocket(5).SelectedIndex = udtStyle.Pocket5
            cmbPocket(6).SelectedIndex = udtStyle.Pocket6
            cmbPocket(7).SelectedIndex = udtStyle.Pocket7
            cmbPocket(8).SelectedIndex = udtStyle.Pocket8

            ' Slot n's height is scaled and rounded like the other measurements and lines up with
            ' cmbPocket(n) set just above.
            CType(cmbPocketHeight(1), TextEdit).Text = RoundNum(udtSetting.PktHeight1 * udtGlobal.dUnits).ToString()
            CType(cmbPocketHeight(2), TextEdit).Text = RoundNum(udtSetting.PktHeight2 * udtGlobal.dUnits).ToString()
            CType(cmbPocketHeight(3), TextEdit).Text = RoundNum(udtSetting.PktHeight3 * udtGlobal.dUnits).ToString()
            CType(cmbPocketHeight(4), TextEdit).Text = RoundNum(udtSetting.PktHeight4 * udtGlobal.dUnits).ToString()
            CType(cmbPocketHeight(5), TextEdit).Text = RoundNum(udtSetting.PktHeight5 * udtGlobal.dUnits).ToString()
            CType(cmbPocketHeight(6), TextEdit).Text = RoundNum(udtSetting.PktHeight6 * udtGlobal.dUnits).ToString()
            CType(cmbPocketHeight(7), TextEdit).Text = RoundNum(udtSetting.PktHeight7 * udtGlobal.dUnits).ToString()
            CType(cmbPocketHeight(8), TextEdit).Text = RoundNum(udtSetting.PktHeight8 * udtGlobal.dUnits).ToString()

            ' Widths use the same slot numbering, 1 to 8, as the heights and pocket combos.
            CType(cmbPocketWidth(1), TextEdit).Text = RoundNum(udtSetting.PktWidth1 * udtGlobal.dUnits).ToString()
            CType(cmbPocketWidth(2), TextEdit).Text = RoundNum(udtSetting.PktWidth2 * udtGlobal.dUnits).ToString()
            CType(cmbPocketWidth(3), TextEdit).Text = RoundNum(udtSetting.PktWidth3 * udtGlobal.dUnits).ToString()
            CType(cmbPocketWidth(4), TextEdit).Text = RoundNum(udtSetting.PktWidth4 * udtGlobal.dUnits).ToString()
            CType(cmbPocketWidth(5), TextEdit).Text = RoundNum(udtSetting.PktWidth5 * udtGlobal.dUnits).ToString()
            CType(cmbPocketWidth(6), TextEdit).Text = RoundNum(udtSetting.PktWidth6 * udtGlobal.dUnits).ToString()
            CType(cmbPocketWidth(7), TextEdit).Text = RoundNum(udtSetting.PktWidth7 * udtGlobal.dUnits).ToString()
            CType(cmbPocketWidth(8), TextEdit).Text = RoundNum(udtSetting.PktWidth8 * udtGlobal.dUnits).ToString()

            ' These run only after all values and buttons above are set, and while gbLoadStyle is
            ' still True. Any control changes they make therefore also happen under the loading
            ' flag.
            SetCollectionsComboShoulderPoint()
            SetCollectionsComboNeckPoint()
            SetCollectionsComboNeckSplit()

            ' Pocket enabling comes after the pocket combos, heights and widths.
            ' EnableLowerPockets comes after the LPockets buttons. Both therefore run once the
            ' loaded pocket choices are already in the controls.
            EnablePocketSettings()

            EnableLowerPockets()

            'Unblock "Recalc" code
            SetCollectionStyleOptions("Style")

            ' On a normal load the flag is cleared only after SetCollectionStyleOptions has run. Every control
            ' change above, and the option refresh itself, therefore see gbLoadStyle as True.
            gbLoadStyle = False

        Catch ex As Exception

            ' Cleared first in the error path too, so a failed load does not leave gbLoadStyle
            ' True for later control changes.
            gbLoadStyle = False

            ' Reflection supplies the running method's name, here LoadPMB05Controls, so
            ' GeneralError can report where the failure happened.
            Dim sProc As String = System.Reflection.MethodInfo.GetCurrentMethod.Name
            ' The exception is handed to GeneralError and not rethrown, so the caller cannot tell
            ' from this Sub that the load stopped part way.
            GeneralError(sProc, ex)

        End Try

    End Sub

    ''' <summary>
    ''' Lower-garment counterpart of LoadPMB05Controls, with the same flag handling and error path.
    ''' It has no settings, bodice, sleeve or collar controls and no dependent combo setters. The
    ''' main style list takes udtStyleText.LStyle instead of UStyle, and the button sets cover waist
    ''' darts, waist, closure, length, panel, hem sweep and pockets.
    ''' </summary>
    Friend Sub LoadPMB06Controls()

        'Purpose:	To format control values to Display and Print units while loading.

        'Inputs:	None.
        'Returns:   None.

        '8/15/07    Created for PMB06 Module
        '12/15/08   Removed the Style Buttons collection

        Try

            ' Used to prevent multiple recalculates during loading of the style
            gbLoadStyle = True

            'Specifications tab
            CType(cmbSeams, TextEdit).Text = GetSeamsByUnits()
            ' Measurements use the same dUnits scaling and RoundNum as the other loader. The front
            ' and back lower dart lengths and dart positions appear only in this form.
            CType(cmbHemWidth, TextEdit).Text = RoundNum(udtSetting.HemWidth * udtGlobal.dUnits).ToString()
            CType(cmbFacings, TextEdit).Text = RoundNum(udtSetting.FacingWidth * udtGlobal.dUnits).ToString()
            CType(cmbWaistEase, TextEdit).Text = RoundNum(udtSetting.WaistEase * udtGlobal.dUnits).ToString()
            CType(cmbHipEase, TextEdit).Text = RoundNum(udtSetting.HipEase * udtGlobal.dUnits).ToString()
            CType(cmbFLDartLength, TextEdit).Text = RoundNum(udtSetting.LFDartLength * udtGlobal.dUnits).ToString()
            CType(cmbBLDartLength, TextEdit).Text = RoundNum(udtSetting.LBDartLength * udtGlobal.dUnits).ToString()
            CType(cmbFDartPosition, TextEdit).Text = RoundNum(udtSetting.FDartPosition * udtGlobal.dUnits).ToString()
            CType(cmbBDartPosition, TextEdit).Text = RoundNum(udtSetting.BDartPosition * udtGlobal.dUnits).ToString()
            ' Length here is FinLength alone, scaled and made whole by CInt. With FinLength 20 and
            ' dUnits 1 it shows 20, whereas LoadPMB05Controls adds udtMeas.Cb first and would show
            ' 36 for a Cb of 16.
            CType(cmbLength, TextEdit).Text = CInt(udtSetting.FinLength * udtGlobal.dUnits).ToString()
            CType(cmbFlare, TextEdit).Text = CInt(udtSetting.HemFlare * udtGlobal.dUnits).ToString()
            CType(cmbWaistband, TextEdit).Text = RoundNum(udtSetting.WaistbandWidth * udtGlobal.dUnits).ToString()
            CType(cmbSkirtGathers, TextEdit).Text = RoundNum(udtSetting.SkirtGathers * udtGlobal.dUnits).ToString()
            CType(cmbPleatWidth, TextEdit).Text = RoundNum(udtSetting.PleatWidth * udtGlobal.dUnits).ToString()
            ' NumPleats is a count taken from udtStyle, so it is written as is, with no unit
            ' scaling.
            CType(cmbNumPleats, TextEdit).Text = udtStyle.NumPleats.ToString()
            CType(cmbLYokeDepth, TextEdit).Text = RoundNum(udtSetting.LYokeDepth * udtGlobal.dUnits).ToString()
            CType(cmbTrainLength, TextEdit).Text = CInt(udtSetting.TrainLength * udtGlobal.dUnits).ToString()
            ' These move and drop values, the low waist and the hip depth are scaled and rounded
            ' like the rest.
            CType(cmbSSMove, TextEdit).Text = RoundNum(udtSetting.SSMove * udtGlobal.dUnits).ToString()
            CType(cmbCFDrop, TextEdit).Text = RoundNum(udtSetting.CFDrop * udtGlobal.dUnits).ToString()
            CType(cmbCBDrop, TextEdit).Text = RoundNum(udtSetting.CBDrop * udtGlobal.dUnits).ToString()
            CType(cmbSSDrop, TextEdit).Text = RoundNum(udtSetting.SSDrop * udtGlobal.dUnits).ToString()
            CType(cmbLowWaist, TextEdit).Text = RoundNum(udtSetting.LowWaist * udtGlobal.dUnits).ToString()
            CType(cmbHipDepth, TextEdit).Text = RoundNum(udtSetting.HipDepth * udtGlobal.dUnits).ToString()
            ' Same Nothing guard as in LoadPMB05Controls, so this form may lack the zipper editor
            ' without stopping the load.
            If cmbZipperType IsNot Nothing Then CType(cmbZipperType, TextEdit).Text = GetZipperType()

            ' Lower-pocket fields are filled the same way and in the same order as in
            ' LoadPMB05Controls.
            CType(cmbLPocketHeight, TextEdit).Text = RoundNum(udtSetting.LPocketHeight * udtGlobal.dUnits).ToString()
            CType(cmbPktOpen, TextEdit).Text = RoundNum(udtSetting.PktOpen * udtGlobal.dUnits).ToString()
            CType(cmbPktDepth, TextEdit).Text = RoundNum(udtSetting.PktDepth * udtGlobal.dUnits).ToString()
            CType(cmbPktBag, TextEdit).Text = RoundNum(udtSetting.BagDepth * udtGlobal.dUnits).ToString()

            'Set the list box:
            CType(lstMainStyles, BaseListBoxControl).SelectedItem = udtStyleText.LStyle

            'Number of Front Waist Darts
            If FWaistDartBtns(udtStyle.NumFWaistDarts) IsNot Nothing Then FWaistDartBtns(udtStyle.NumFWaistDarts).Checked = True

            'Number of Back Waist Darts
            If BWaistDartBtns(udtStyle.NumBWaistDarts) IsNot Nothing Then BWaistDartBtns(udtStyle.NumBWaistDarts).Checked = True

            'Hem Sweep
            If HemSweepBtns(udtStyle.HemlineSweep) IsNot Nothing Then HemSweepBtns(udtStyle.HemlineSweep).Checked = True

            'Waist
            If WaistBtns(udtStyle.LWaist) IsNot Nothing Then WaistBtns(udtStyle.LWaist).Checked = True

            'Closure
            If LClosureBtns(udtStyle.LClosure) IsNot Nothing Then LClosureBtns(udtStyle.LClosure).Checked = True

            'Length
            If SkirtLengthBtns(udtStyle.SkirtLenOption) IsNot Nothing Then SkirtLengthBtns(udtStyle.SkirtLenOption).Checked = True

            'Lower panel
            If PanelBtns(udtStyle.PanelStyle) IsNot Nothing Then PanelBtns(udtStyle.PanelStyle).Checked = True

            'Lower pockets
            If LPockets(udtStyle.LPocket) IsNot Nothing Then LPockets(udtStyle.LPocket).Checked = True

            'Set all fields to match expected style settings:
            cmbPocket(1).SelectedIndex = udtStyle.Pocket1
            ' Pocket slots 1 to 8 take their stored integers directly as SelectedIndex, as in the
            ' other loader.
            cmbPocket(2).SelectedIndex = udtStyle.Pocket2
            cmbPocket(3).SelectedIndex = udtStyle.Pocket3
            cmbPocket(4).SelectedIndex = udtStyle.Pocket4
            cmbPocket(5).SelectedIndex = udtStyle.Pocket5
            cmbPocket(6).SelectedIndex = udtStyle.Pocket6
            cmbPocket(7).SelectedIndex = udtStyle.Pocket7
            cmbPocket(8).SelectedIndex = udtStyle.Pocket8

            ' Heights for slots 1 to 8 are scaled and rounded and line up with the pocket combos
            ' above.
            CType(cmbPocketHeight(1), TextEdit).Text = RoundNum(udtSetting.PktHeight1 * udtGlobal.dUnits).ToString()
            CType(cmbPocketHeight(2), TextEdit).Text = RoundNum(udtSetting.PktHeight2 * udtGlobal.dUnits).ToString()
            CType(cmbPocketHeight(3), TextEdit).Text = RoundNum(udtSetting.PktHeight3 * udtGlobal.dUnits).ToString()
            CType(cmbPocketHeight(4), TextEdit).Text = RoundNum(udtSetting.PktHeight4 * udtGlobal.dUnits).ToString()
            CType(cmbPocketHeight(5), TextEdit).Text = RoundNum(udtSetting.PktHeight5 * udtGlobal.dUnits).ToString()
            CType(cmbPocketHeight(6), TextEdit).Text = RoundNum(udtSetting.PktHeight6 * udtGlobal.dUnits).ToString()
            CType(cmbPocketHeight(7), TextEdit).Text = RoundNum(udtSetting.PktHeight7 * udtGlobal.dUnits).ToString()
            CType(cmbPocketHeight(8), TextEdit).Text = RoundNum(udtSetting.PktHeight8 * udtGlobal.dUnits).ToString()

            ' Widths follow the same slot numbering as the heights.
            CType(cmbPocketWidth(1), TextEdit).Text = RoundNum(udtSetting.PktWidth1 * udtGlobal.dUnits).ToString()
            CType(cmbPocketWidth(2), TextEdit).Text = RoundNum(udtSetting.PktWidth2 * udtGlobal.dUnits).ToString()
            CType(cmbPocketWidth(3), TextEdit).Text = RoundNum(udtSetting.PktWidth3 * udtGlobal.dUnits).ToString()
            CType(cmbPocketWidth(4), TextEdit).Text = RoundNum(udtSetting.PktWidth4 * udtGlobal.dUnits).ToString()
            CType(cmbPocketWidth(5), TextEdit).Text = RoundNum(udtSetting.PktWidth5 * udtGlobal.dUnits).ToString()
            CType(cmbPocketWidth(6), TextEdit).Text = RoundNum(udtSetting.PktWidth6 * udtGlobal.dUnits).ToString()
            CType(cmbPocketWidth(7), TextEdit).Text = RoundNum(udtSetting.PktWidth7 * udtGlobal.dUnits).ToString()
            CType(cmbPocketWidth(8), TextEdit).Text = RoundNum(udtSetting.PktWidth8 * udtGlobal.dUnits).ToString()

            ' This form has no SetCollectionsCombo calls, so pocket enabling follows the pocket
            ' values directly. EnableLowerPockets runs after the LPockets buttons were set.
            EnablePocketSettings()

            EnableLowerPockets()

            'Unblock recalc code
            SetCollectionStyleOptions("Style")

            ' On a normal load, cleared only after SetCollectionStyleOptions, so the option refresh still runs with
            ' gbLoadStyle True.
            gbLoadStyle = False

        Catch ex As Exception

            ' Cleared before reporting, so the flag does not stay True after a failed load.
            gbLoadStyle = False

            ' Yields LoadPMB06Controls as the procedure name passed to GeneralError.
            Dim sProc As String = System.Reflection.MethodInfo.GetCurrentMethod.Name
            ' Handled here without rethrowing, so the caller continues as if the load had
            ' finished.
            GeneralError(sProc, ex)

        End Try

    End Sub

End Module
