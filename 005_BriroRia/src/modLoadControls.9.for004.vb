' modLoadControls routines of modLoadControls.9.vb that 004 also compile (linked).
Imports DevExpress.XtraEditors

Partial Module modLoadControls

    '****************************************************************
    'Routine Name: LoadInfantControls
    'Created 12/4/2010
    'Purpose: Load all of the Clother control values on the form
    '****************************************************************************
    Friend Sub LoadInfantControls()
        ' Copies the current garment settings and style choices from udtSetting, udtStyle,
        ' udtStyleText and the global gdCapDiff into the form's editors, then lets
        ' EnablePocketSettings and SetInfantStyleOptions adjust the form. Measurement values are
        ' scaled by udtGlobal.dUnits before display, so one stored setting reads differently when
        ' that factor changes. The fill and both follow-up calls run while gbLoadStyle is True.
        ' Any exception stops the fill where it happened, clears the flag and is reported with
        ' this routine's name.
        Try
            '************************************************************************
            'If in the process of loading a file, make sure events do not fire
            '***********************************************************************
            gbLoadStyle = True

            ' SelectedIndex takes the stored StretchType value directly, so that value must match
            ' the item's position in cmbStretch.
            cmbStretch.SelectedIndex = udtSetting.StretchType

            ' The spin editors get the raw stored values as text, with no dUnits scaling or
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
            ' Seam text comes ready-made from GetSeamsByUnits rather than being scaled here.
            cmbSeams.Text = GetSeamsByUnits

            ' Each value is multiplied by udtGlobal.dUnits and passed through RoundNum before
            ' conversion to text, so the box shows the setting in the current display units.
            cmbHemWidth.Text = CStr(RoundNum(udtSetting.HemWidth * udtGlobal.dUnits))
            cmbChestEase.Text = CStr(RoundNum(udtSetting.ChestEase * udtGlobal.dUnits))
            cmbCrotchEase.Text = CStr(RoundNum(udtSetting.CrotchEase * udtGlobal.dUnits))
            cmbFNeckDepth.Text = CStr(RoundNum(udtSetting.FNeckDepth * udtGlobal.dUnits))
            cmbBNeckDepth.Text = CStr(RoundNum(udtSetting.BNeckDepth * udtGlobal.dUnits))
            cmbNeckWidth.Text = CStr(RoundNum(udtSetting.NeckWidth * udtGlobal.dUnits))
            cmbSkirtGathers.Text = CStr(RoundNum(udtSetting.SkirtGathers * udtGlobal.dUnits))
            cmbRuffleWidth.Text = CStr(RoundNum(udtSetting.RuffleWidth * udtGlobal.dUnits))
            cmbRuffleGathers.Text = CStr(RoundNum(udtSetting.RuffleGathers * udtGlobal.dUnits))
            ' Finished length uses CInt instead of RoundNum, giving a whole number with ties
            ' rounded to the even value; for example 10.3 times 2.54 is 26.162 and shows as 26,
            ' while exactly 2.5 shows as 2.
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
            ' The cap ease label comes from the global gdCapDiff, not from udtSetting, with the
            ' same scaling.
            lblCapEase.Text = CStr(RoundNum(gdCapDiff * udtGlobal.dUnits))
            cmbPantLength.Text = CInt(udtSetting.PantsFinLength * udtGlobal.dUnits).ToString
            cmbFCrotchExt.Text = CStr(RoundNum(udtSetting.FCrotchExt * udtGlobal.dUnits))
            cmbBCrotchExt.Text = CStr(RoundNum(udtSetting.BCrotchExt * udtGlobal.dUnits))

            'Costume Styles
            If chkLapShoulder IsNot Nothing Then
                ' Reached only when chkLapShoulder exists, so a form without it skips this setting
                ' instead of failing.
                chkLapShoulder.Checked = udtStyle.LappedShoulder
            End If

            If chkShoulderPlacket IsNot Nothing Then
                chkShoulderPlacket.Checked = udtStyle.ShoulderPlacket
            End If

            ' These lists are selected by matching the stored style text, not by index.
            lstMainStyles.SelectedItem = udtStyleText.UStyle
            lstCollarStyles.SelectedItem = udtStyleText.CollarStyle
            lstSleeveStyles.SelectedItem = udtStyleText.SleeveStyle
            lstSleeveCuffStyles.SelectedItem = udtStyleText.SleeveCuff
            lstFNeckStyles.SelectedItem = udtStyleText.FNeckline
            ' The button collections are indexed by the stored enum value; an empty slot is
            ' skipped, but an index outside the collection throws, ending the load in the Catch
            ' block with later controls unfilled.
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

            ' Pocket slots are numbered 1 to 8, each selecting its stored pocket type by index.
            cmbPocket(1).SelectedIndex = udtStyle.Pocket1
            cmbPocket(2).SelectedIndex = udtStyle.Pocket2
            cmbPocket(3).SelectedIndex = udtStyle.Pocket3
            cmbPocket(4).SelectedIndex = udtStyle.Pocket4
            cmbPocket(5).SelectedIndex = udtStyle.Pocket5
            cmbPocket(6).SelectedIndex = udtStyle.Pocket6
            cmbPocket(7).SelectedIndex = udtStyle.Pocket7
            cmbPocket(8).SelectedIndex = udtStyle.Pocket8

            ' Pocket heights and widths use the same dUnits scaling and rounding as the
            ' measurements above.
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

            ' Both neck point settings are cleared each time the controls load, so an earlier
            ' value is not carried over.
            udtSetting.FNeckPoint = 0
            udtSetting.BNeckPoint = 0

            ' This call and the next run while gbLoadStyle is still True, so any control changes
            ' they make happen under the loading flag.
            Call EnablePocketSettings()

            SetInfantStyleOptions("Style")

            gbLoadStyle = False
        Catch ex As Exception
            ' Cleared here as well so a failed load does not leave gbLoadStyle stuck at True.
            gbLoadStyle = False
            GeneralErrorNoDialog(System.Reflection.MethodBase.GetCurrentMethod.Name, ex)
        End Try
    End Sub

End Module
