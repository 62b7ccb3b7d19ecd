''' <summary>
''' Copies the current garment settings from the shared records udtSetting, udtStyle, udtStyleText,
''' udtAccess and udtMeas into the form's controls. There is one loader per garment family: sloper,
''' foundation bra, activewear, pant, skirt, swimwear and accessories. Each loader raises
''' gbLoadStyle, then writes text boxes, combo selections, list selections, radio buttons and check
''' boxes. It then calls SetStyleOptions("Style") and lowers the flag again. Lengths are shown in
''' display units: the stored value is multiplied by udtGlobal.dUnits and then rounded. Every loader
''' uses the same Try/Catch shape, where a failure resets the flag and passes the loader's own name
''' to GeneralError.
''' </summary>
Module modLoadControls
    ''' <summary>
    ''' Fills the sloper controls: the crotch and chest spin edits, the drop, move, shape, neck,
    ''' ease and shoulder combos, the main style list, and the bra-cup, waist-fit, wild-cut and
    ''' mastectomy options. It ends with the three SetCombo helpers and SetStyleOptions, all still
    ''' inside the load flag.
    ''' </summary>
    Friend Sub LoadSloperControls()
        '--Purpose: set appropriate values for current sloper style

        Try
            ' gbLoadStyle stays True through every control write below and is cleared after
            ' SetStyleOptions or in the Catch block. Anything that reads the flag while these values change sees a load
            ' in progress, not a user edit.
            gbLoadStyle = True
            ' The stored stretch type goes straight into SelectedIndex, so the number is a
            ' position in cmbStretch's item list, not a value looked up by its text.
            cmbStretch.SelectedIndex = udtSetting.StretchType
            ' Every dotted field inside this block reads from udtSetting. The other loaders write
            ' udtSetting out in full and read the same record.
            With udtSetting
                ' The spin edits take their values as stored, with no dUnits scaling and no
                ' RoundNum, unlike the combo boxes that follow.
                seFPantUpDown.Text = .FCrotchHeight.ToString
                seFPantLeftRight.Text = .FCrotchWidth.ToString
                seBPantUpDown.Text = .BCrotchHeight.ToString
                seBPantLeftRight.Text = .BCrotchWidth.ToString
                seFArmUpDown.Text = .FChestLevel.ToString
                seFArmLeftRight.Text = .FChestWidth.ToString
                seBArmUpDown.Text = .BChestLevel.ToString
                seBArmLeftRight.Text = .BChestWidth.ToString
                ' The display value is RoundNum(stored × dUnits), turned to text. For example,
                ' SSMove 1.25 with dUnits 2 hands 2.5 to RoundNum, and the string of its result
                ' becomes the combo text. Every RoundNum line in this module follows this pattern.
                cmbSsMove.Text = RoundNum(.SSMove * udtGlobal.dUnits).ToString
                cmbPantHemMove.Text = RoundNum(.PantHemMove * udtGlobal.dUnits).ToString
                cmbCfDrop.Text = RoundNum(.CfDrop * udtGlobal.dUnits).ToString
                cmbCbDrop.Text = RoundNum(.CbDrop * udtGlobal.dUnits).ToString
                cmbSsDrop.Text = RoundNum(.SsDrop * udtGlobal.dUnits).ToString
                cmbFCrotchExt.Text = RoundNum(.FCrotchExt * udtGlobal.dUnits).ToString
                cmbBCrotchExt.Text = RoundNum(.BCrotchExt * udtGlobal.dUnits).ToString
                cmbHipShape.Text = RoundNum(.HipShape * udtGlobal.dUnits).ToString
                cmbLowWaist.Text = RoundNum(.LowWaist * udtGlobal.dUnits).ToString
                cmbHipDepth.Text = RoundNum(.HipDepth * udtGlobal.dUnits).ToString
                ' The seam allowance text comes from GetSeamsByUnits rather than an inline
                ' multiply, so seam unit handling lives in that function for every loader.
                cmbSeams.Text = GetSeamsByUnits
                cmbFNeckDepth.Text = RoundNum(.FNeckDepth * udtGlobal.dUnits).ToString
                cmbBNeckDepth.Text = RoundNum(.BNeckDepth * udtGlobal.dUnits).ToString
                cmbNeckPoint.Text = RoundNum(.NeckPoint * udtGlobal.dUnits).ToString
                cmbNeckWidth.Text = RoundNum(.NeckWidth * udtGlobal.dUnits).ToString
                cmbChestEase.Text = RoundNum(.ChestEase * udtGlobal.dUnits).ToString
                cmbWaistEase.Text = RoundNum(.WaistEase * udtGlobal.dUnits).ToString
                cmbHipEase.Text = RoundNum(.HipEase * udtGlobal.dUnits).ToString
                cmbCrotchEase.Text = RoundNum(.CrotchEase * udtGlobal.dUnits).ToString
                cmbArmhole.Text = RoundNum(.ArmDropSetting * udtGlobal.dUnits).ToString
                cmbDartOverride.Text = RoundNum(.DartOverride * udtGlobal.dUnits).ToString
                cmbSideArmPoint.Text = RoundNum(.SideArmPoint * udtGlobal.dUnits).ToString
                cmbSideWaistPoint.Text = RoundNum(.SideWaistPoint * udtGlobal.dUnits).ToString
                cmbSideHipPoint.Text = RoundNum(.SideHipPoint * udtGlobal.dUnits).ToString
                cmbShoulderPoint.Text = RoundNum(.ShoulderPoint * udtGlobal.dUnits).ToString
                cmbShoulderHeight.Text = RoundNum(.ShoulderHeight * udtGlobal.dUnits).ToString
                cmbShoulderLength.Text = RoundNum(.ShoulderLength * udtGlobal.dUnits).ToString
            End With

            ' The upper-body loaders select the main style by udtStyleText.UStyle. The pant and
            ' skirt loaders use LStyle instead.
            lstMainStyles.SelectedItem = udtStyleText.UStyle

            ' The stored option number picks the array slot, and that button is checked only when
            ' the slot holds a control. An empty slot is skipped silently, so the group keeps
            ' whatever state it had before.
            If BraCupShapeBtns(udtStyle.BraCupShape) IsNot Nothing Then BraCupShapeBtns(udtStyle.BraCupShape).Checked = True
            If WaistFitBtns(udtStyle.WaistFit) IsNot Nothing Then WaistFitBtns(udtStyle.WaistFit).Checked = True
            ' The check box is set to the stored flag in both directions, so a False value also
            ' clears a check left from an earlier load.
            If chkWildCut IsNot Nothing Then chkWildCut.Checked = udtStyle.WildCut
            If chkMastectomy IsNot Nothing Then chkMastectomy.Checked = udtStyle.Mastectomy

            ' These three helpers run after every value above has been written and while
            ' gbLoadStyle is still True, so anything they trigger still sees a load in progress.
            SetComboShoulderHeight()
            SetComboShoulderPoint()
            SetComboNeckPoint()

            ' SetStyleOptions runs last in the flagged region. If any earlier write throws,
            ' control jumps to the Catch, which skips this call and every later write, so those
            ' controls keep their previous values.
            SetStyleOptions("Style")

            gbLoadStyle = False

        Catch ex As Exception
            ' Clearing the flag here as well stops a failed load from leaving gbLoadStyle at True,
            ' where later user edits would be treated as part of a load.
            gbLoadStyle = False
            ' GetCurrentMethod returns the enclosing method, so erName is "LoadSloperControls"
            ' here. Each loader reports its own name to GeneralError in the same way.
            Dim erName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(erName, ex)
        End Try

    End Sub

    ''' <summary>
    ''' Foundation loader. It selects the main style first, then checks one radio button in each bra
    ''' option group: style line, lower band, strap, upper cup, seam count, seam type, closure, back
    ''' and cup shape. It then sets the mastectomy and nursing boxes, the bra measurement combos and
    ''' the five per-part stretch selectors.
    ''' </summary>
    Friend Sub LoadFoundationControls()
        '--Purpose: set foundation bra controls
        Try
            gbLoadStyle = True
            lstMainStyles.SelectedItem = udtStyleText.UStyle

            If BraStyleBtns(udtStyle.Styleline) IsNot Nothing Then BraStyleBtns(udtStyle.Styleline).Checked = True
            If BraLowerBandBtns(udtStyle.BraLowerBand) IsNot Nothing Then BraLowerBandBtns(udtStyle.BraLowerBand).Checked = True
            If StrapBtns(udtStyle.StrapStyle) IsNot Nothing Then StrapBtns(udtStyle.StrapStyle).Checked = True
            If BraUpperCupBtns(udtStyle.BraUpperCupStyle) IsNot Nothing Then BraUpperCupBtns(udtStyle.BraUpperCupStyle).Checked = True
            ' The seam count is used directly as the slot index, so a stored count of 2 checks
            ' BraNumSeamsBtns(2), whatever caption that button carries.
            If BraNumSeamsBtns(udtStyle.BraNumCupSeams) IsNot Nothing Then BraNumSeamsBtns(udtStyle.BraNumCupSeams).Checked = True
            If BraSeamBtns(udtStyle.BraCupSeam) IsNot Nothing Then BraSeamBtns(udtStyle.BraCupSeam).Checked = True
            If BraClosureBtns(udtStyle.BraClosure) IsNot Nothing Then BraClosureBtns(udtStyle.BraClosure).Checked = True
            If BraBackBtns(udtStyle.BraBackStyle) IsNot Nothing Then BraBackBtns(udtStyle.BraBackStyle).Checked = True
            If BraCupShapeBtns(udtStyle.BraCupShape) IsNot Nothing Then BraCupShapeBtns(udtStyle.BraCupShape).Checked = True
            ' The foundation loader sets the nursing box, which no other loader touches. It shares
            ' the mastectomy box with the sloper loader.
            If chkMastectomy IsNot Nothing Then chkMastectomy.Checked = udtStyle.Mastectomy
            If chkNursing IsNot Nothing Then chkNursing.Checked = udtStyle.NursingStyle

            cmbSeams.Text = GetSeamsByUnits
            ' All the foundation sizes come from udtSetting and are scaled the same way. For
            ' example, BraHeight 3 with dUnits 2 hands 6 to RoundNum.
            cmbUnderarmHeight.Text = RoundNum(udtSetting.BraUnderarmHeight * udtGlobal.dUnits).ToString
            cmbBraHeight.Text = RoundNum(udtSetting.BraHeight * udtGlobal.dUnits).ToString
            cmbCfHeight.Text = RoundNum(udtSetting.BraCfHeight * udtGlobal.dUnits).ToString
            cmbCfWidth.Text = RoundNum(udtSetting.BraCfWidth * udtGlobal.dUnits).ToString
            cmbCbHeight.Text = RoundNum(udtSetting.BraCbHeight * udtGlobal.dUnits).ToString
            cmbStrapWidth.Text = RoundNum(udtSetting.StrapWidth * udtGlobal.dUnits).ToString
            cmbBraBand.Text = RoundNum(udtSetting.BraBand * udtGlobal.dUnits).ToString
            cmbFStrapOffset.Text = RoundNum(udtSetting.FStrapOffset * udtGlobal.dUnits).ToString
            cmbBStrapOffset.Text = RoundNum(udtSetting.BStrapOffset * udtGlobal.dUnits).ToString
            cmbCrotchWidth.Text = RoundNum(udtSetting.CrotchWidth * udtGlobal.dUnits).ToString
            cmbDartOverride.Text = RoundNum(udtSetting.DartOverride * udtGlobal.dUnits).ToString

            ' The stretch selectors are set after the text combos, and all of them are set before
            ' SetStyleOptions.
            cmbStretch.SelectedIndex = udtSetting.StretchType
            ' cmbBraStretch is addressed by index 0 to 4, one combo for each separate
            ' BraStretchType field. Because the fields are not an array, adding a part needs both
            ' a new field and a new line here.
            cmbBraStretch(0).SelectedIndex = udtSetting.BraStretchType0
            cmbBraStretch(1).SelectedIndex = udtSetting.BraStretchType1
            cmbBraStretch(2).SelectedIndex = udtSetting.BraStretchType2
            cmbBraStretch(3).SelectedIndex = udtSetting.BraStretchType3
            cmbBraStretch(4).SelectedIndex = udtSetting.BraStretchType4

            ' No SetCombo helpers run before this in the foundation loader, so SetStyleOptions is
            ' the only routine that runs after the values are in place.
            SetStyleOptions("Style")

            gbLoadStyle = False

        Catch ex As Exception
            gbLoadStyle = False
            Dim erName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(erName, ex)
        End Try

    End Sub

    ''' <summary>
    ''' Activewear loader, the widest of the set. It fills the neck and chest spin edits and the
    ''' bodice, dart, shoulder, pant, sleeve, collar, skirt, godet, ruffle and pocket combos. It
    ''' selects every style list and checks over twenty radio groups. It then runs the shoulder and
    ''' neck helpers and both pocket-enabling routines before SetStyleOptions.
    ''' </summary>
    Friend Sub LoadActivewearControls()
        '--Purpose: set appropriate values for current active wear style

        Try
            gbLoadStyle = True
            cmbStretch.SelectedIndex = udtSetting.StretchType
            ' The neck spin edits appear only in the activewear and swimwear loaders. Like the
            ' other spin edits, they take unscaled values.
            seFNeckUpDown.Text = udtSetting.FNeckHeight.ToString
            seFNeckLeftRight.Text = udtSetting.FNeckWidth.ToString
            seBNeckUpDown.Text = udtSetting.BNeckHeight.ToString
            seBNeckLeftRight.Text = udtSetting.BNeckWidth.ToString
            seFArmUpDown.Text = udtSetting.FChestLevel.ToString
            seFArmLeftRight.Text = udtSetting.FChestWidth.ToString
            seBArmUpDown.Text = udtSetting.BChestLevel.ToString
            seBArmLeftRight.Text = udtSetting.BChestWidth.ToString
            cmbButton.Text = RoundNum(udtSetting.ButtonWidth * udtGlobal.dUnits).ToString
            cmbFNeckDepth.Text = RoundNum(udtSetting.FNeckDepth * udtGlobal.dUnits).ToString
            cmbBNeckDepth.Text = RoundNum(udtSetting.BNeckDepth * udtGlobal.dUnits).ToString
            cmbNeckPoint.Text = RoundNum(udtSetting.NeckPoint * udtGlobal.dUnits).ToString
            cmbNeckWidth.Text = RoundNum(udtSetting.NeckWidth * udtGlobal.dUnits).ToString

            cmbSideArmPoint.Text = RoundNum(udtSetting.SideArmPoint * udtGlobal.dUnits).ToString
            cmbSideWaistPoint.Text = RoundNum(udtSetting.SideWaistPoint * udtGlobal.dUnits).ToString
            cmbSideHipPoint.Text = RoundNum(udtSetting.SideHipPoint * udtGlobal.dUnits).ToString

            cmbDartOverride.Text = RoundNum(udtSetting.DartOverride * udtGlobal.dUnits).ToString

            cmbCfExtension.Text = RoundNum(udtSetting.CfExtension * udtGlobal.dUnits).ToString
            cmbCbExtension.Text = RoundNum(udtSetting.CbExtension * udtGlobal.dUnits).ToString

            cmbShoulderDartPos.Text = RoundNum(udtSetting.ShoulderDartPos * udtGlobal.dUnits).ToString
            cmbBTorsoDartPosition.Text = RoundNum(udtSetting.BTorsoDartPosition * udtGlobal.dUnits).ToString
            cmbFLDartLength.Text = RoundNum(udtSetting.LFDartLength * udtGlobal.dUnits).ToString
            cmbBLDartLength.Text = RoundNum(udtSetting.LBDartLength * udtGlobal.dUnits).ToString

            cmbFUDartLength.Text = RoundNum(udtSetting.UFDartLength * udtGlobal.dUnits).ToString
            cmbBUDartLength.Text = RoundNum(udtSetting.UBDartLength * udtGlobal.dUnits).ToString

            cmbShoulderLength.Text = RoundNum(udtSetting.ShoulderLength * udtGlobal.dUnits).ToString
            cmbShoulderPoint.Text = RoundNum(udtSetting.ShoulderPoint * udtGlobal.dUnits).ToString
            cmbShoulderHeight.Text = RoundNum(udtSetting.ShoulderHeight * udtGlobal.dUnits).ToString
            cmbArmhole.Text = RoundNum(udtSetting.ArmDropSetting * udtGlobal.dUnits).ToString

            cmbRaiseWaist.Text = RoundNum(udtSetting.RaiseWaist * udtGlobal.dUnits).ToString
            ' This length is built from the Cb measurement. CInt rounds Cb first, FinLength is
            ' added, the sum is scaled, and CInt rounds again. With Cb 15.5, FinLength 10.25 and
            ' dUnits 1: CInt(15.5) is 16, 16 + 10.25 is 26.25, and CInt gives 26.
            cmbPantLength.Text = CInt((CInt(udtMeas.Cb) + udtSetting.FinLength) * udtGlobal.dUnits).ToString

            cmbFCrotchExt.Text = RoundNum(udtSetting.FCrotchExt * udtGlobal.dUnits).ToString
            cmbBCrotchExt.Text = RoundNum(udtSetting.BCrotchExt * udtGlobal.dUnits).ToString

            cmbCrotchWidth.Text = RoundNum(udtSetting.CrotchWidth * udtGlobal.dUnits).ToString
            cmbHemWidth.Text = RoundNum(udtSetting.HemWidth * udtGlobal.dUnits).ToString

            cmbSeams.Text = GetSeamsByUnits
            cmbPantHemMove.Text = RoundNum(udtSetting.PantHemMove * udtGlobal.dUnits).ToString

            ' CInt uses banker's rounding, so an exact half goes to the even whole number: 12.5
            ' becomes 12 and 13.5 becomes 14. Combos filled through CInt therefore always show
            ' whole numbers.
            cmbPantFlare.Text = CInt(udtSetting.HemFlare * udtGlobal.dUnits).ToString

            cmbPantFlare.Text = CInt(udtSetting.PantFlare * udtGlobal.dUnits).ToString

            cmbKneeWidth.Text = RoundNum(udtSetting.KneeCir * udtGlobal.dUnits).ToString
            cmbHemCir.Text = CInt(udtSetting.PantHemCir * udtGlobal.dUnits).ToString

            ' KneeDepth is scaled and converted to Double but not rounded, so the text shows the
            ' full product. For example, 3.125 with dUnits 2 shows as 6.25.
            cmbKneeDepth.Text = CDbl(udtSetting.KneeDepth * udtGlobal.dUnits).ToString

            cmbChestEase.Text = RoundNum(udtSetting.ChestEase * udtGlobal.dUnits).ToString
            cmbWaistEase.Text = RoundNum(udtSetting.WaistEase * udtGlobal.dUnits).ToString
            cmbHipEase.Text = RoundNum(udtSetting.HipEase * udtGlobal.dUnits).ToString
            cmbCrotchEase.Text = RoundNum(udtSetting.CrotchEase * udtGlobal.dUnits).ToString

            cmbCollarPoints.Text = RoundNum(udtSetting.CollarPoint * udtGlobal.dUnits).ToString
            cmbCollarSpread.Text = RoundNum(udtSetting.CollarSpread * udtGlobal.dUnits).ToString
            cmbCollar.Text = RoundNum(udtSetting.CollarWidth * udtGlobal.dUnits).ToString

            cmbLPocketHeight.Text = RoundNum(udtSetting.LPocketHeight * udtGlobal.dUnits).ToString

            cmbSleeveHemWidth.Text = RoundNum(udtSetting.SleeveHemWidth * udtGlobal.dUnits).ToString
            cmbSleeveElbowCir.Text = RoundNum(udtSetting.SleeveElbowCir * udtGlobal.dUnits).ToString
            cmbSleeveElbowDepth.Text = RoundNum(udtSetting.SleeveElbowDepth * udtGlobal.dUnits).ToString

            cmbSleeveCuffWidth.Text = RoundNum(udtSetting.SleeveCuffWidth * udtGlobal.dUnits).ToString
            cmbSleeveCuffLength.Text = RoundNum(udtSetting.SleeveCuffLength * udtGlobal.dUnits).ToString

            cmbSleeveLength.Text = RoundNum(udtSetting.SleeveLength * udtGlobal.dUnits).ToString
            cmbSleeveHemCir.Text = RoundNum(udtSetting.SleeveHemCir * udtGlobal.dUnits).ToString
            ' The cap height combo is filled from SleeveCapEase. The label below shows a separate
            ' global cap difference.
            cmbSleeveCapHeight.Text = RoundNum(udtSetting.SleeveCapEase * udtGlobal.dUnits).ToString
            cmbSleeveGathers.Text = RoundNum(udtSetting.SleeveGathers * udtGlobal.dUnits).ToString
            cmbSleeveFlare.Text = CInt(udtSetting.SleeveFlare * udtGlobal.dUnits).ToString

            ' The cap ease label reads the global gdCapDiff, not a udtSetting field, so it shows
            ' whatever value was last stored there before this loader ran.
            lblCapEase.Text = RoundNum(gdCapDiff * udtGlobal.dUnits).ToString

            cmbPantLength.Text = CInt(udtSetting.PantsFinLength * udtGlobal.dUnits).ToString

            ' This uses the same Cb-plus-FinLength formula as the length above, giving the
            ' whole-garment length. cmbSkirtLength on the next line uses FinLength alone. With Cb
            ' 16, FinLength 20 and dUnits 1, cmbLength shows 36 and cmbSkirtLength shows 20.
            cmbLength.Text = CInt(((CInt(udtMeas.Cb) + udtSetting.FinLength) * udtGlobal.dUnits)).ToString
            cmbSkirtLength.Text = CInt((udtSetting.FinLength * udtGlobal.dUnits)).ToString
            cmbGodetHeight.Text = RoundNum(udtSetting.GodetHeight * udtGlobal.dUnits).ToString
            cmbGodetWidth.Text = RoundNum(udtSetting.GodetWidth * udtGlobal.dUnits).ToString
            cmbRuffleWidth.Text = RoundNum(udtSetting.RuffleWidth * udtGlobal.dUnits).ToString
            cmbRuffleGathers.Text = RoundNum(udtSetting.RuffleGathers * udtGlobal.dUnits).ToString

            If chkCasing IsNot Nothing Then chkCasing.Checked = udtStyle.Casing

            ' The style lists are selected by their stored text, so each stored string must equal
            ' an item in the matching list for that item to be selected.
            lstMainStyles.SelectedItem = udtStyleText.UStyle
            lstBodiceStyle.SelectedItem = udtStyleText.BodiceStyle
            lstSkirtStyles.SelectedItem = udtStyleText.LStyle
            ' The skirt and pant lists both receive LStyle, the one lower-body style name the
            ' record holds.
            lstPantStyle.SelectedItem = udtStyleText.LStyle

            ' The necklines come from udtStyle rather than udtStyleText, and the value is passed
            ' to SelectedItem as it is.
            lstFNeckStyles.SelectedItem = udtStyle.FNeckline
            lstBNeckStyles.SelectedItem = udtStyle.BNeckline

            ' From here to the sleeve options, each radio group is checked by its stored index,
            ' with the same empty-slot skip used throughout the module.
            If WaistFitBtns(udtStyle.WaistFit) IsNot Nothing Then WaistFitBtns(udtStyle.WaistFit).Checked = True
            If UClosureBtns(udtStyle.UClosure) IsNot Nothing Then UClosureBtns(udtStyle.UClosure).Checked = True

            If UFDartBtns(udtStyle.FDarts) IsNot Nothing Then UFDartBtns(udtStyle.FDarts).Checked = True
            If UBDartBtns(udtStyle.BDarts) IsNot Nothing Then UBDartBtns(udtStyle.BDarts).Checked = True
            If CbStyleBtns(udtStyle.CbBackStyle) IsNot Nothing Then CbStyleBtns(udtStyle.CbBackStyle).Checked = True

            If HemShapeBtns(udtStyle.HemShape) IsNot Nothing Then HemShapeBtns(udtStyle.HemShape).Checked = True
            If HemBtns(udtStyle.HemlineTreatment) IsNot Nothing Then HemBtns(udtStyle.HemlineTreatment).Checked = True
            If HemSweepBtns(udtStyle.HemlineSweep) IsNot Nothing Then HemSweepBtns(udtStyle.HemlineSweep).Checked = True
            If GodetStyleBtns(udtStyle.GodetStyle) IsNot Nothing Then GodetStyleBtns(udtStyle.GodetStyle).Checked = True

            If PantLegStyleBtns(udtStyle.PantLegStyle) IsNot Nothing Then PantLegStyleBtns(udtStyle.PantLegStyle).Checked = True
            If LDartBtns(udtStyle.LDarts) IsNot Nothing Then LDartBtns(udtStyle.LDarts).Checked = True
            If LeotardLegCutBtns(udtStyle.LeotardLegStyle) IsNot Nothing Then LeotardLegCutBtns(udtStyle.LeotardLegStyle).Checked = True

            If ULengthBtns(udtStyle.ULength) IsNot Nothing Then ULengthBtns(udtStyle.ULength).Checked = True

            ' The collar style is selected by name, between the lower-body radio groups and the
            ' pocket settings.
            lstCollarStyles.SelectedItem = udtStyleText.CollarStyle

            If LPockets(udtStyle.LPocket) IsNot Nothing Then LPockets(udtStyle.LPocket).Checked = True

            ' Pocket slots run from 1 to 8 in the activewear, pant and skirt loaders. Slot 0 of
            ' cmbPocket, cmbPocketHeight and cmbPocketWidth is never written by any loader here.
            cmbPocket(1).SelectedIndex = udtStyle.Pocket1
            cmbPocket(2).SelectedIndex = udtStyle.Pocket2
            cmbPocket(3).SelectedIndex = udtStyle.Pocket3
            cmbPocket(4).SelectedIndex = udtStyle.Pocket4
            cmbPocket(5).SelectedIndex = udtStyle.Pocket5
            cmbPocket(6).SelectedIndex = udtStyle.Pocket6
            cmbPocket(7).SelectedIndex = udtStyle.Pocket7
            cmbPocket(8).SelectedIndex = udtStyle.Pocket8

            ' Each slot's height and width are stored in udtSetting as separate numbered fields,
            ' PktHeight1–8 and PktWidth1–8, and are scaled like the other lengths.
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

            cmbPktOpen.Text = RoundNum(udtSetting.PktOpen * udtGlobal.dUnits).ToString
            cmbPktDepth.Text = RoundNum(udtSetting.PktDepth * udtGlobal.dUnits).ToString
            cmbPktBag.Text = RoundNum(udtSetting.BagDepth * udtGlobal.dUnits).ToString

            ' The sleeve and cuff lists are selected by stored text, followed by the four sleeve
            ' radio groups.
            lstSleeveStyles.SelectedItem = udtStyleText.SleeveStyle
            lstSleeveCuffStyles.SelectedItem = udtStyleText.SleeveCuff


            If SleeveSeamBtns(udtStyle.SleeveSeam) IsNot Nothing Then SleeveSeamBtns(udtStyle.SleeveSeam).Checked = True
            If SleeveHemShapeBtns(udtStyle.SleeveHemShape) IsNot Nothing Then SleeveHemShapeBtns(udtStyle.SleeveHemShape).Checked = True
            If SleeveLengthBtns(udtStyle.SleeveLenOption) IsNot Nothing Then SleeveLengthBtns(udtStyle.SleeveLenOption).Checked = True
            If SleeveGodetBtns(udtStyle.SleeveGodetStyle) IsNot Nothing Then SleeveGodetBtns(udtStyle.SleeveGodetStyle).Checked = True
            If chkCrotchPanel IsNot Nothing Then chkCrotchPanel.Checked = udtStyle.CrotchPanel

            ' The shoulder and neck helpers run first, then the two pocket routines, all after
            ' every selection and size above has been written and before SetStyleOptions.
            SetComboShoulderHeight()
            SetComboShoulderPoint()
            SetComboNeckPoint()
            EnablePocketSettings()
            EnableLowerPockets()

            SetStyleOptions("Style")

            gbLoadStyle = False

        Catch ex As Exception
            gbLoadStyle = False
            Dim erName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(erName, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Pant loader. It fills the crotch spin edits and a stretch type chosen by pant style. It
    ''' fills the drop, crotch, hip, hem, knee, yoke, dart, godet, ruffle and ease combos. It checks
    ''' the waist, closure, leg, hem, godet and length radio groups, and loads the eight pocket
    ''' slots.
    ''' </summary>
    Friend Sub LoadPantControls()
        '--Purpose: set appropriate values for current pant style

        Try
            gbLoadStyle = True
            seFPantUpDown.Text = udtSetting.FCrotchHeight.ToString
            seFPantLeftRight.Text = udtSetting.FCrotchWidth.ToString
            seBPantUpDown.Text = udtSetting.BCrotchHeight.ToString
            seBPantLeftRight.Text = udtSetting.BCrotchWidth.ToString
            ' Panty-type styles read a separate stretch setting. For LStyle "Thong" the combo gets
            ' PantyStretchType. For any name not in this list it gets StretchType, the field the
            ' other loaders use. The name must match one of these literals as written.
            Select Case udtStyleText.LStyle
                Case "Briefs", "Bikinis", "Hip Huggers", "Thong", "String Bikini", "Waist Brief", "Bloomers"
                    cmbStretch.SelectedIndex = udtSetting.PantyStretchType
                Case Else
                    cmbStretch.SelectedIndex = udtSetting.StretchType
            End Select

            If chkCrotchPanel IsNot Nothing Then chkCrotchPanel.Checked = udtStyle.CrotchPanel

            If LDartBtns(udtStyle.LDarts) IsNot Nothing Then LDartBtns(udtStyle.LDarts).Checked = True
            ' PantyLegBtns takes LeotardLegStyle as its index, the same field the activewear and
            ' swimwear loaders use for LeotardLegCutBtns.
            If PantyLegBtns(udtStyle.LeotardLegStyle) IsNot Nothing Then PantyLegBtns(udtStyle.LeotardLegStyle).Checked = True

            cmbSsMove.Text = RoundNum(udtSetting.SSMove * udtGlobal.dUnits).ToString
            cmbPantHemMove.Text = RoundNum(udtSetting.PantHemMove * udtGlobal.dUnits).ToString
            cmbCfDrop.Text = RoundNum(udtSetting.CfDrop * udtGlobal.dUnits).ToString
            cmbCbDrop.Text = RoundNum(udtSetting.CbDrop * udtGlobal.dUnits).ToString
            cmbSsDrop.Text = RoundNum(udtSetting.SsDrop * udtGlobal.dUnits).ToString

            cmbFCrotchExt.Text = RoundNum(udtSetting.FCrotchExt * udtGlobal.dUnits).ToString
            cmbBCrotchExt.Text = RoundNum(udtSetting.BCrotchExt * udtGlobal.dUnits).ToString
            cmbHipShape.Text = RoundNum(udtSetting.HipShape * udtGlobal.dUnits).ToString
            cmbLowWaist.Text = RoundNum(udtSetting.LowWaist * udtGlobal.dUnits).ToString

            cmbSeams.Text = GetSeamsByUnits()
            cmbHemWidth.Text = RoundNum(udtSetting.HemWidth * udtGlobal.dUnits).ToString
            cmbPanelWidth.Text = RoundNum(udtSetting.PantPanelWidth * udtGlobal.dUnits).ToString
            cmbHipDepth.Text = RoundNum(udtSetting.HipDepth * udtGlobal.dUnits).ToString
            ' Here the pant length comes from PantsFinLength alone, with no Cb term, and CInt
            ' rounds it to a whole number.
            cmbPantLength.Text = CInt(udtSetting.PantsFinLength * udtGlobal.dUnits).ToString
            cmbHemCir.Text = CInt(udtSetting.PantHemCir * udtGlobal.dUnits).ToString
            cmbWaistband.Text = RoundNum(udtSetting.WaistbandWidth * udtGlobal.dUnits).ToString
            ' The flare uses CInt like the length and hem circumference, so these three show whole
            ' numbers while the neighbouring combos go through RoundNum.
            cmbFlare.Text = CInt(udtSetting.PantFlare * udtGlobal.dUnits).ToString
            cmbCuffWidth.Text = RoundNum(udtSetting.PantCuffWidth * udtGlobal.dUnits).ToString
            cmbKneeDepth.Text = RoundNum(udtSetting.KneeDepth * udtGlobal.dUnits).ToString
            cmbKneeWidth.Text = RoundNum(udtSetting.KneeCir * udtGlobal.dUnits).ToString
            cmbLYokeDepth.Text = RoundNum(udtSetting.LYokeDepth * udtGlobal.dUnits).ToString

            cmbFDartPosition.Text = RoundNum(udtSetting.FDartPosition * udtGlobal.dUnits).ToString
            cmbBDartPosition.Text = RoundNum(udtSetting.BDartPosition * udtGlobal.dUnits).ToString

            cmbGodetHeight.Text = RoundNum(udtSetting.GodetHeight * udtGlobal.dUnits).ToString
            cmbGodetWidth.Text = RoundNum(udtSetting.GodetWidth * udtGlobal.dUnits).ToString

            cmbRuffleWidth.text = RoundNum(udtSetting.RuffleWidth * udtGlobal.dUnits).ToString
            cmbRuffleGathers.Text = RoundNum(udtSetting.RuffleGathers * udtGlobal.dUnits).ToString

            cmbWaistEase.Text = RoundNum(udtSetting.WaistEase * udtGlobal.dUnits).ToString
            cmbHipEase.Text = RoundNum(udtSetting.HipEase * udtGlobal.dUnits).ToString
            cmbCrotchEase.Text = RoundNum(udtSetting.CrotchEase * udtGlobal.dUnits).ToString

            cmbLPocketHeight.Text = RoundNum(udtSetting.LPocketHeight * udtGlobal.dUnits).ToString

            cmbPktOpen.Text = RoundNum(udtSetting.PktOpen * udtGlobal.dUnits).ToString
            cmbPktDepth.Text = RoundNum(udtSetting.PktDepth * udtGlobal.dUnits).ToString
            cmbPktBag.Text = RoundNum(udtSetting.BagDepth * udtGlobal.dUnits).ToString

            ' The lower-body loaders select the main style by LStyle, so for pants the main list
            ' and the lower-body style share one name.
            lstMainStyles.SelectedItem = udtStyleText.LStyle

            If WaistBtns(udtStyle.LWaist) IsNot Nothing Then WaistBtns(udtStyle.LWaist).Checked = True
            If LClosureBtns(udtStyle.LClosure) IsNot Nothing Then LClosureBtns(udtStyle.LClosure).Checked = True
            If WaistFitBtns(udtStyle.WaistFit) IsNot Nothing Then WaistFitBtns(udtStyle.WaistFit).Checked = True

            If LDartBtns(udtStyle.LDarts) IsNot Nothing Then LDartBtns(udtStyle.LDarts).Checked = True
            If PantLegStyleBtns(udtStyle.PantLegStyle) IsNot Nothing Then PantLegStyleBtns(udtStyle.PantLegStyle).Checked = True
            If HemBtns(udtStyle.HemlineTreatment) IsNot Nothing Then HemBtns(udtStyle.HemlineTreatment).Checked = True
            If GodetStyleBtns(udtStyle.GodetStyle) IsNot Nothing Then GodetStyleBtns(udtStyle.GodetStyle).Checked = True
            ' PantLengthBtns is indexed by PantLenOption. The skirt loader uses SkirtLenOption
            ' with its own button array.
            If PantLengthBtns(udtStyle.PantLenOption) IsNot Nothing Then PantLengthBtns(udtStyle.PantLenOption).Checked = True

            If LPockets(udtStyle.LPocket) IsNot Nothing Then LPockets(udtStyle.LPocket).Checked = True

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

            If chkWildCut IsNot Nothing Then chkWildCut.Checked = udtStyle.WildCut

            ' The pocket routines run after the slot types and sizes are loaded and before
            ' SetStyleOptions, the same order the activewear and skirt loaders use.
            EnablePocketSettings()
            EnableLowerPockets()
            SetStyleOptions("Style")

            gbLoadStyle = False

        Catch ex As Exception
            gbLoadStyle = False
            Dim erName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(erName, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Skirt loader. It uses the pant loader's lower-body set without the crotch, hip-shape, knee,
    ''' leg and crotch-ease settings, and uses skirt length and SkirtLengthBtns in place of pant
    ''' length. The stretch type is always StretchType, with no panty case.
    ''' </summary>
    Friend Sub LoadSkirtControls()
        ' Purpose: set appropriate values for current skirt style
        Try
            gbLoadStyle = True
            cmbStretch.SelectedIndex = udtSetting.StretchType

            cmbSsMove.Text = RoundNum(udtSetting.SSMove * udtGlobal.dUnits).ToString
            cmbCfDrop.Text = RoundNum(udtSetting.CfDrop * udtGlobal.dUnits).ToString
            cmbCbDrop.Text = RoundNum(udtSetting.CbDrop * udtGlobal.dUnits).ToString
            cmbSsDrop.Text = RoundNum(udtSetting.SsDrop * udtGlobal.dUnits).ToString

            cmbLowWaist.Text = RoundNum(udtSetting.LowWaist * udtGlobal.dUnits).ToString
            cmbLYokeDepth.Text = RoundNum(udtSetting.LYokeDepth * udtGlobal.dUnits).ToString
            cmbSeams.Text = GetSeamsByUnits()
            cmbHemWidth.Text = RoundNum(udtSetting.HemWidth * udtGlobal.dUnits).ToString
            cmbPanelWidth.Text = RoundNum(udtSetting.PantPanelWidth * udtGlobal.dUnits).ToString
            cmbHipDepth.Text = RoundNum(udtSetting.HipDepth * udtGlobal.dUnits).ToString
            ' The skirt length shows FinLength alone, scaled and rounded by CInt. For example,
            ' 20.5 with dUnits 1 gives 20.
            cmbSkirtLength.Text = CInt((udtSetting.FinLength * udtGlobal.dUnits)).ToString
            cmbWaistband.Text = RoundNum(udtSetting.WaistbandWidth * udtGlobal.dUnits).ToString

            ' The skirt flare reads PantFlare, the same field cmbFlare shows in the pant loader,
            ' so both garment types share one stored flare value.
            cmbFlare.Text = CInt((udtSetting.PantFlare * udtGlobal.dUnits)).ToString

            cmbFDartPosition.Text = RoundNum(udtSetting.FDartPosition * udtGlobal.dUnits).ToString
            cmbBDartPosition.Text = RoundNum(udtSetting.BDartPosition * udtGlobal.dUnits).ToString
            cmbGodetHeight.Text = RoundNum(udtSetting.GodetHeight * udtGlobal.dUnits).ToString
            cmbGodetWidth.Text = RoundNum(udtSetting.GodetWidth * udtGlobal.dUnits).ToString
            cmbRuffleWidth.Text = RoundNum(udtSetting.RuffleWidth * udtGlobal.dUnits).ToString()
            cmbRuffleGathers.Text = RoundNum(udtSetting.RuffleGathers * udtGlobal.dUnits).ToString()
            cmbWaistEase.Text = RoundNum(udtSetting.WaistEase * udtGlobal.dUnits).ToString
            cmbHipEase.Text = RoundNum(udtSetting.HipEase * udtGlobal.dUnits).ToString

            cmbLPocketHeight.Text = RoundNum(udtSetting.LPocketHeight * udtGlobal.dUnits).ToString

            cmbPktOpen.Text = RoundNum(udtSetting.PktOpen * udtGlobal.dUnits).ToString
            cmbPktDepth.Text = RoundNum(udtSetting.PktDepth * udtGlobal.dUnits).ToString
            cmbPktBag.Text = RoundNum(udtSetting.BagDepth * udtGlobal.dUnits).ToString

            ' The main list is selected by LStyle, as in the pant loader, before the waist,
            ' closure, hem, godet and length groups are checked.
            lstMainStyles.SelectedItem = udtStyleText.LStyle

            If WaistBtns(udtStyle.LWaist) IsNot Nothing Then WaistBtns(udtStyle.LWaist).Checked = True
            If LClosureBtns(udtStyle.LClosure) IsNot Nothing Then LClosureBtns(udtStyle.LClosure).Checked = True
            If WaistFitBtns(udtStyle.WaistFit) IsNot Nothing Then WaistFitBtns(udtStyle.WaistFit).Checked = True
            If HemBtns(udtStyle.HemlineTreatment) IsNot Nothing Then HemBtns(udtStyle.HemlineTreatment).Checked = True
            If GodetStyleBtns(udtStyle.GodetStyle) IsNot Nothing Then GodetStyleBtns(udtStyle.GodetStyle).Checked = True
            If SkirtLengthBtns(udtStyle.SkirtLenOption) IsNot Nothing Then SkirtLengthBtns(udtStyle.SkirtLenOption).Checked = True

            If LPockets(udtStyle.LPocket) IsNot Nothing Then LPockets(udtStyle.LPocket).Checked = True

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

            ' The pocket helpers run before SetStyleOptions, following the pant loader's order.
            EnablePocketSettings()
            EnableLowerPockets()
            SetStyleOptions("Style")
            gbLoadStyle = False

        Catch ex As Exception
            gbLoadStyle = False
            Dim erName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(erName, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Swimwear loader. It fills the neck and chest spin edits and the neck, crotch, strap, waist,
    ''' length, armhole, extension and shoulder combos. It sets two stretch selectors and selects
    ''' the main, neckline, bodice and skirt lists. It checks the leg, panty, waist-fit, dart,
    ''' length and crotch-panel options. No SetCombo or pocket helpers run before SetStyleOptions
    ''' here.
    ''' </summary>
    Friend Sub LoadSwimwearControls()
        '--Purpose: set appropriate values for current swimwear style

        Try
            gbLoadStyle = True

            seFNeckUpDown.Text = udtSetting.FNeckHeight.ToString
            seFNeckLeftRight.Text = udtSetting.FNeckWidth.ToString
            seBNeckUpDown.Text = udtSetting.BNeckHeight.ToString
            seBNeckLeftRight.Text = udtSetting.BNeckWidth.ToString
            seFArmUpDown.Text = udtSetting.FChestLevel.ToString
            seFArmLeftRight.Text = udtSetting.FChestWidth.ToString
            seBArmUpDown.Text = udtSetting.BChestLevel.ToString
            seBArmLeftRight.Text = udtSetting.BChestWidth.ToString
            cmbSeams.Text = GetSeamsByUnits
            cmbFNeckDepth.Text = RoundNum(udtSetting.FNeckDepth * udtGlobal.dUnits).ToString
            cmbBNeckDepth.Text = RoundNum(udtSetting.BNeckDepth * udtGlobal.dUnits).ToString
            cmbNeckPoint.Text = RoundNum(udtSetting.NeckPoint * udtGlobal.dUnits).ToString
            cmbNeckWidth.Text = RoundNum(udtSetting.NeckWidth * udtGlobal.dUnits).ToString
            cmbCrotchWidth.Text = RoundNum(udtSetting.CrotchWidth * udtGlobal.dUnits).ToString
            cmbStrapWidth.Text = RoundNum(udtSetting.StrapWidth * udtGlobal.dUnits).ToString
            cmbRaiseWaist.Text = RoundNum(udtSetting.RaiseWaist * udtGlobal.dUnits).ToString
            cmbLength.Text = CInt((udtSetting.FinLength * udtGlobal.dUnits)).ToString
            cmbHipDepth.Text = (udtSetting.HipDepth * udtGlobal.dUnits).ToString
            cmbArmhole.Text = RoundNum(udtSetting.ArmDropSetting * udtGlobal.dUnits).ToString
            cmbLength.Text = RoundNum(udtSetting.FinLength * udtGlobal.dUnits).ToString
            cmbCfExtension.Text = RoundNum(udtSetting.CfExtension * udtGlobal.dUnits).ToString
            cmbCbExtension.Text = RoundNum(udtSetting.CbExtension * udtGlobal.dUnits).ToString
            cmbHipDepth.Text = RoundNum(udtSetting.HipDepth * udtGlobal.dUnits).ToString
            cmbShoulderLength.Text = RoundNum(udtSetting.ShoulderLength * udtGlobal.dUnits).ToString
            cmbShoulderPoint.Text = RoundNum(udtSetting.ShoulderPoint * udtGlobal.dUnits).ToString
            cmbShoulderHeight.Text = RoundNum(udtSetting.ShoulderHeight * udtGlobal.dUnits).ToString
            ' Swimwear is the only loader that sets cmbPantyStretch. It fills it from
            ' PantyStretchType, next to cmbStretch from StretchType.
            cmbStretch.SelectedIndex = udtSetting.StretchType
            cmbPantyStretch.SelectedIndex = udtSetting.PantyStretchType
            ' The upper-body name goes to the main list. The lower-body name goes to the skirt
            ' list only, not to a pant list.
            lstMainStyles.SelectedItem = udtStyleText.UStyle
            lstFNeckStyles.SelectedItem = udtStyle.FNeckline
            lstBNeckStyles.SelectedItem = udtStyle.BNeckline
            lstBodiceStyle.SelectedItem = udtStyleText.BodiceStyle
            lstSkirtStyles.SelectedItem = udtStyleText.LStyle

            If LeotardLegCutBtns(udtStyle.LeotardLegStyle) IsNot Nothing Then LeotardLegCutBtns(udtStyle.LeotardLegStyle).Checked = True
            ' PantyBtns is indexed by PantyStyle, a field no other loader reads.
            If PantyBtns(udtStyle.PantyStyle) IsNot Nothing Then PantyBtns(udtStyle.PantyStyle).Checked = True
            If WaistFitBtns(udtStyle.WaistFit) IsNot Nothing Then WaistFitBtns(udtStyle.WaistFit).Checked = True
            If UFDartBtns(udtStyle.Styleline) IsNot Nothing Then UFDartBtns(udtStyle.Styleline).Checked = True
            If ULengthBtns(udtStyle.ULength) IsNot Nothing Then ULengthBtns(udtStyle.ULength).Checked = True
            If LDartBtns(udtStyle.LDarts) IsNot Nothing Then LDartBtns(udtStyle.LDarts).Checked = True
            If chkCrotchPanel IsNot Nothing Then chkCrotchPanel.Checked = udtStyle.CrotchPanel

            SetStyleOptions("Style")

            gbLoadStyle = False

        Catch ex As Exception
            gbLoadStyle = False
            Dim erName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(erName, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Accessories loader. It reads the item sizes from udtAccess instead of udtSetting and handles
    ''' only pocket slots 1 and 5. It enables their size combos inline rather than calling the
    ''' pocket-enabling routines.
    ''' </summary>
    Friend Sub LoadAccessoriesControls()
        ' Purpose: set appropriate values for current accessories style
        Try
            gbLoadStyle = True
            cmbSeams.Text = GetSeamsByUnits()
            ' The udtAccess sizes are scaled and rounded the same way as the garment settings. For
            ' example, Length 8 with dUnits 2 hands 16 to RoundNum.
            cmbALength.Text = RoundNum(udtAccess.Length * udtGlobal.dUnits).ToString
            cmbAWidth.Text = RoundNum(udtAccess.Width * udtGlobal.dUnits).ToString
            cmbAHeight.Text = RoundNum(udtAccess.Height * udtGlobal.dUnits).ToString
            cmbADepth.Text = RoundNum(udtAccess.Depth * udtGlobal.dUnits).ToString
            cmbACircum.Text = RoundNum(udtAccess.Circum * udtGlobal.dUnits).ToString

            cmbOpenHeight.Text = RoundNum(udtAccess.OpenHeight * udtGlobal.dUnits).ToString
            cmbOpenWidth.Text = RoundNum(udtAccess.OpenWidth * udtGlobal.dUnits).ToString
            cmbPocketHeight(1).Text = RoundNum(udtSetting.UPocketHeight * udtGlobal.dUnits).ToString
            cmbPocketWidth(1).Text = RoundNum(udtSetting.UPocketWidth * udtGlobal.dUnits).ToString

            ' The accessory type is selected in the main list by UStyle, the same field the
            ' upper-body loaders use.
            lstMainStyles.SelectedItem = udtStyleText.UStyle

            cmbPocket(1).SelectedIndex = udtStyle.Pocket1
            cmbPocket(5).SelectedIndex = udtStyle.Pocket5

            cmbPocketHeight(1).Text = RoundNum(udtSetting.PktHeight1 * udtGlobal.dUnits).ToString
            cmbPocketHeight(5).Text = RoundNum(udtSetting.PktHeight5 * udtGlobal.dUnits).ToString

            cmbPocketWidth(1).Text = RoundNum(udtSetting.PktWidth1 * udtGlobal.dUnits).ToString
            cmbPocketWidth(5).Text = RoundNum(udtSetting.PktWidth5 * udtGlobal.dUnits).ToString

            ' A pocket type above 0 enables that slot's height and width combos. A value of 0 or
            ' below leaves their Enabled state unchanged, because nothing here sets it to False.
            ' For example, Pocket1 = 2 and Pocket5 = 0 enables slot 1's two combos and leaves slot
            ' 5's as they were.
            If udtStyle.Pocket1 > 0 Then
                cmbPocketHeight(1).Enabled = True
                cmbPocketWidth(1).Enabled = True
            End If

            If udtStyle.Pocket5 > 0 Then
                cmbPocketHeight(5).Enabled = True
                cmbPocketWidth(5).Enabled = True
            End If

            ' SetStyleOptions runs after the pocket combos are enabled, still under the load flag.
            SetStyleOptions("Style")

            gbLoadStyle = False

        Catch ex As Exception
            gbLoadStyle = False
            Dim erName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(erName, ex)
        End Try
    End Sub

End Module
