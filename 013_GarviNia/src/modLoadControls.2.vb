' Copies the saved garment data held in the module-level records udtSetting, udtStyle,
' udtStyleText and udtMeas into the blouse editing controls, with gbLoadStyle held True
' throughout. Numeric settings are multiplied by udtGlobal.dUnits and written as text into combo
' boxes. Stored style codes are used as indexes into arrays of option buttons, and stored style
' names select list box items. After all values are written, the SetCombo helpers,
' EnablePocketSettings and SetStyleOptions run in a fixed order. Any exception clears the flag and
' is passed to GeneralError instead of reaching the caller.
Partial Module modLoadControls

#Region "Load global controls"

    ''' <summary>
    ''' Loads every blouse control in one pass; the records it reads must already hold the values to
    ''' show, because nothing here computes or validates them beyond scaling and rounding.
    ''' </summary>
    Friend Sub LoadBlouseControls()

        ' One Try covers the whole fill. A failure part way through leaves the controls already
        ' written with new values and the later ones with whatever they showed before.
        Try

            ' The flag stays True for the whole fill, including the SetCombo calls and
            ' SetStyleOptions at the end. It is cleared after everything has been loaded, or when
            ' the fill fails.
            gbLoadStyle = True

            'front bodice settings
            seFNeckUpDown.Text = udtSetting.FNeckHeight.ToString
            ' The neck and arm up/down and left/right boxes get the raw setting values, with no
            ' udtGlobal.dUnits scaling and no rounding, unlike the combo boxes below.
            seFNeckLeftRight.Text = udtSetting.FNeckWidth.ToString
            seBNeckUpDown.Text = udtSetting.BNeckHeight.ToString
            seBNeckLeftRight.Text = udtSetting.BNeckWidth.ToString
            seFArmUpDown.Text = udtSetting.FChestLevel.ToString
            seFArmLeftRight.Text = udtSetting.FChestWidth.ToString
            seBArmUpDown.Text = udtSetting.BChestLevel.ToString
            seBArmLeftRight.Text = udtSetting.BChestWidth.ToString
            ' Most combo boxes follow one pattern: the stored value is multiplied by
            ' udtGlobal.dUnits, passed through RoundNum and shown as text.
            cmbBustCupAdj.Text = RoundNum(udtSetting.BustCupAdj * udtGlobal.dUnits).ToString
            ' Seam allowance text comes from GetSeamsByUnits rather than the inline
            ' multiply-and-round used on the neighbouring lines.
            cmbSeams.Text = GetSeamsByUnits()
            cmbHemWidth.Text = RoundNum(udtSetting.HemWidth * udtGlobal.dUnits).ToString
            cmbFacings.Text = RoundNum(udtSetting.FacingWidth * udtGlobal.dUnits).ToString
            cmbDartPtVert.Text = RoundNum(udtSetting.DartPtVert * udtGlobal.dUnits).ToString
            cmbDartPtHorz.Text = RoundNum(udtSetting.DartPtHorz * udtGlobal.dUnits).ToString
            cmbHipDepth.Text = RoundNum(udtSetting.HipDepth * udtGlobal.dUnits).ToString
            ' FlareDepth is converted with CInt instead of RoundNum, so it always shows a whole
            ' number using VB's round-half-to-even rule; for example 2.5 × 1 shows 2 and 3.5 × 1
            ' shows 4.
            cmbFlareDepth.Text = CInt(udtSetting.FlareDepth * udtGlobal.dUnits).ToString
            ' Box pleat check boxes take the Boolean style flags directly; note that the side
            ' check box reads udtStyle.SsBoxPleat.
            chkCfBoxPleat.Checked = udtStyle.CFBoxPleat
            chkCbBoxPleat.Checked = udtStyle.CbBoxPleat
            chkSfBoxPleat.Checked = udtStyle.SsBoxPleat
            cmbLapelWidth.Text = RoundNum(udtSetting.LapelWidth * udtGlobal.dUnits).ToString
            ' The lapel angle is rounded but not multiplied by udtGlobal.dUnits, so it is shown
            ' the same whatever the unit factor.
            cmbLapelAngle.Text = RoundNum(udtSetting.LapelAngle).ToString
            cmbNotchPoint.Text = RoundNum(udtSetting.NotchPoint * udtGlobal.dUnits).ToString
            cmbButton.Text = RoundNum(udtSetting.ButtonWidth * udtGlobal.dUnits).ToString
            ' The zipper type combo is filled only when its reference is set; otherwise the line
            ' is skipped rather than throwing.
            If cmbZipperType IsNot Nothing Then
                cmbZipperType.Text = GetZipperType()
            End If
            cmbFNeckDepth.Text = RoundNum(udtSetting.FNeckDepth * udtGlobal.dUnits).ToString
            cmbBNeckDepth.Text = RoundNum(udtSetting.BNeckDepth * udtGlobal.dUnits).ToString
            cmbNeckWidth.Text = RoundNum(udtSetting.NeckWidth * udtGlobal.dUnits).ToString
            cmbNeckPoint.Text = RoundNum(udtSetting.NeckPoint * udtGlobal.dUnits).ToString
            cmbNeckSplit.Text = RoundNum(udtSetting.NeckSplit * udtGlobal.dUnits).ToString
            cmbArmhole.Text = RoundNum(udtSetting.ArmDropSetting * udtGlobal.dUnits).ToString
            ' Length adds FinLength to udtMeas.Cb after Cb is first rounded by CInt, then rounds
            ' again after scaling. For example, Cb 16.5 becomes 16; adding FinLength 2 gives 18,
            ' and with dUnits 1 the box shows 18.
            cmbLength.Text = CInt((CInt(udtMeas.Cb) + udtSetting.FinLength) * udtGlobal.dUnits).ToString
            ' HemFlare, like FlareDepth, goes through CInt and therefore shows only whole numbers.
            cmbFlare.Text = CInt(udtSetting.HemFlare * udtGlobal.dUnits).ToString
            cmbBeltWidth.Text = RoundNum(udtSetting.BeltWidth * udtGlobal.dUnits).ToString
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

            ' Waist pleat check boxes are set straight from the Boolean style fields, between the
            ' shoulder and dart length settings.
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

            cmbCollarPoints.Text = RoundNum(udtSetting.CollarPoint * udtGlobal.dUnits).ToString
            cmbCollarSpread.Text = RoundNum(udtSetting.CollarSpread * udtGlobal.dUnits).ToString
            cmbCollar.Text = RoundNum(udtSetting.CollarWidth * udtGlobal.dUnits).ToString
            cmbCollarBandWidth.Text = RoundNum(udtSetting.CollarBandWidth * udtGlobal.dUnits).ToString
            cmbCollarBandHeight.Text = RoundNum(udtSetting.CollarBandHeight * udtGlobal.dUnits).ToString
            cmbNotchWidth.Text = RoundNum(udtSetting.NotchWidth * udtGlobal.dUnits).ToString
            cmbNotchDepth.Text = RoundNum(udtSetting.NotchDepth * udtGlobal.dUnits).ToString
            ' The notch angle is written exactly as stored, with neither scaling nor rounding.
            cmbNotchAngle.Text = udtSetting.NotchAngle.ToString
            cmbPeakDepth.Text = RoundNum(udtSetting.PeakDepth * udtGlobal.dUnits).ToString

            'pocket settings
            cmbLPocketHeight.Text = RoundNum(udtSetting.LPocketHeight * udtGlobal.dUnits).ToString


            cmbSleeveLength.Text = RoundNum(udtSetting.SleeveLength * udtGlobal.dUnits).ToString
            cmbSleeveHemCir.Text = RoundNum(udtSetting.SleeveHemCir * udtGlobal.dUnits).ToString
            cmbSleeveHemWidth.Text = RoundNum(udtSetting.SleeveHemWidth * udtGlobal.dUnits).ToString
            cmbSleeveElbowCir.Text = RoundNum(udtSetting.SleeveElbowCir * udtGlobal.dUnits).ToString
            cmbSleeveElbowDepth.Text = RoundNum(udtSetting.SleeveElbowDepth * udtGlobal.dUnits).ToString
            ' SleeveFlare is converted with CInt, so it shows a whole number, unlike the other
            ' sleeve values that go through RoundNum.
            cmbSleeveFlare.Text = CInt(udtSetting.SleeveFlare * udtGlobal.dUnits).ToString
            cmbSleeveCuffWidth.Text = RoundNum(udtSetting.SleeveCuffWidth * udtGlobal.dUnits).ToString
            cmbSleeveCuffLength.Text = RoundNum(udtSetting.SleeveCuffLength * udtGlobal.dUnits).ToString
            cmbSleeveCapHeight.Text = RoundNum(udtSetting.SleeveCapHeight * udtGlobal.dUnits).ToString
            cmbSleeveGathers.Text = RoundNum(udtSetting.SleeveGathers * udtGlobal.dUnits).ToString
            cmbSleevePleatWidth.Text = RoundNum(udtSetting.SleevePleatWidth * udtGlobal.dUnits).ToString
            ' The cap ease label reads the global gdCapDiff rather than a udtSetting field, so it
            ' shows whatever that global held when this method ran.
            lblCapEase.Text = RoundNum(gdCapDiff * udtGlobal.dUnits).ToString
            cmbGodetHeight.Text = RoundNum(udtSetting.GodetHeight * udtGlobal.dUnits).ToString
            cmbGodetWidth.Text = RoundNum(udtSetting.GodetWidth * udtGlobal.dUnits).ToString
            cmbRuffleWidth.Text = RoundNum(udtSetting.RuffleWidth * udtGlobal.dUnits).ToString
            cmbRuffleGathers.Text = RoundNum(udtSetting.RuffleGathers * udtGlobal.dUnits).ToString
            ' FrontHemDepth is also converted with CInt and shown as a whole number.
            cmbFHemDepth.Text = CInt(udtSetting.FrontHemDepth * udtGlobal.dUnits).ToString
            'Added YokeGathers 
            cmbYokeGathers.Text = RoundNum(udtSetting.YokeGathers * udtGlobal.dUnits).ToString

            ' The yoke check boxes are set only when their references exist, following the same
            ' guard as the zipper combo.
            If chkFYoke IsNot Nothing Then
                chkFYoke.Checked = udtStyle.FYoke
            End If
            If chkBYoke IsNot Nothing Then
                chkBYoke.Checked = udtStyle.BYoke
            End If

            'garment style, fit and construction
            If WaistFitBtns(udtStyle.WaistFit) IsNot Nothing Then
                ' Each option button array is indexed by the stored style code, and the matching
                ' button is checked. The IsNot Nothing test skips codes whose slot holds no
                ' button. A code outside the array bounds throws, which ends the fill through the
                ' Catch block.
                WaistFitBtns(udtStyle.WaistFit).Checked = True
            End If
            ' Closure codes above 8 fall back to the first button. For example, UClosure 9 checks
            ' UClosureBtns(0), while UClosure 3 checks UClosureBtns(3).
            If udtStyle.UClosure > 8 Then
                UClosureBtns(0).Checked = True
            Else
                If UClosureBtns(udtStyle.UClosure) IsNot Nothing Then
                    UClosureBtns(udtStyle.UClosure).Checked = True
                End If
            End If
            If BClosureBtns(udtStyle.BClosure) IsNot Nothing Then
                BClosureBtns(udtStyle.BClosure).Checked = True
            End If
            If UFDartBtns(udtStyle.FDarts) IsNot Nothing Then
                UFDartBtns(udtStyle.FDarts).Checked = True
            End If
            If UBDartBtns(udtStyle.BDarts) IsNot Nothing Then
                UBDartBtns(udtStyle.BDarts).Checked = True
            End If
            If FTorsoDartBtns(udtStyle.NumFTorsoDarts) IsNot Nothing Then
                FTorsoDartBtns(udtStyle.NumFTorsoDarts).Checked = True
            End If
            If BTorsoDartBtns(udtStyle.NumBTorsoDarts) IsNot Nothing Then
                BTorsoDartBtns(udtStyle.NumBTorsoDarts).Checked = True
            End If
            If HemShapeBtns(udtStyle.HemShape) IsNot Nothing Then
                HemShapeBtns(udtStyle.HemShape).Checked = True
            End If
            If HemBtns(udtStyle.HemlineTreatment) IsNot Nothing Then
                HemBtns(udtStyle.HemlineTreatment).Checked = True
            End If
            If HemSweepBtns(udtStyle.HemlineSweep) IsNot Nothing Then
                HemSweepBtns(udtStyle.HemlineSweep).Checked = True
            End If
            If GodetStyleBtns(udtStyle.GodetStyle) IsNot Nothing Then
                GodetStyleBtns(udtStyle.GodetStyle).Checked = True
            End If
            If MidriffBtns(udtStyle.MidriffStyle) IsNot Nothing Then
                MidriffBtns(udtStyle.MidriffStyle).Checked = True
            End If
            If FDartStyleBtns(udtStyle.FDartShape) IsNot Nothing Then
                FDartStyleBtns(udtStyle.FDartShape).Checked = True
            End If
            If BDartStyleBtns(udtStyle.BDartShape) IsNot Nothing Then
                BDartStyleBtns(udtStyle.BDartShape).Checked = True
            End If
            If YokeStyleBtns(udtStyle.YokeStyle) IsNot Nothing Then
                YokeStyleBtns(udtStyle.YokeStyle).Checked = True
            End If
            If YokeSeamBtns(udtStyle.YokeSeam) IsNot Nothing Then
                YokeSeamBtns(udtStyle.YokeSeam).Checked = True
            End If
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
            ' NotchShape is applied only when FNeckline is 11 or 12, and each of those values
            ' picks a different button array with the same index. For any other neckline value,
            ' neither notch array is touched.
            If udtStyle.FNeckline = 11 Then
                If CollarNotchBtns(udtStyle.NotchShape) IsNot Nothing Then
                    CollarNotchBtns(udtStyle.NotchShape).Checked = True
                End If
            ElseIf udtStyle.FNeckline = 12 Then
                If CollarShawlNotchBtns(udtStyle.NotchShape) IsNot Nothing Then
                    CollarShawlNotchBtns(udtStyle.NotchShape).Checked = True
                End If
            End If
            ' The LPockets array follows the same checked-by-code rule as the option button arrays
            ' above.
            If LPockets(udtStyle.LPocket) IsNot Nothing Then
                LPockets(udtStyle.LPocket).Checked = True
            End If

            ' Pocket combos are filled for slots 1 to 8 only; slot 0 of the arrays is not used
            ' here. Each slot takes the stored value as SelectedIndex, so -1 clears the selection
            ' and a value beyond the item count throws.
            cmbPocket(1).SelectedIndex = udtStyle.Pocket1
            cmbPocket(2).SelectedIndex = udtStyle.Pocket2
            cmbPocket(3).SelectedIndex = udtStyle.Pocket3
            cmbPocket(4).SelectedIndex = udtStyle.Pocket4
            cmbPocket(5).SelectedIndex = udtStyle.Pocket5
            cmbPocket(6).SelectedIndex = udtStyle.Pocket6
            cmbPocket(7).SelectedIndex = udtStyle.Pocket7
            cmbPocket(8).SelectedIndex = udtStyle.Pocket8

            ' Pocket heights and widths use the same slot numbering 1 to 8 as the pocket type
            ' combos, each scaled by udtGlobal.dUnits and rounded.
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

            ' The sleeve option arrays use the same guarded index pattern, driven by the sleeve
            ' fields of udtStyle.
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

            'garment style listbox information
            lstMainStyles.SelectedItem = udtStyleText.UStyle
            ' The style list boxes are matched by the stored style text, not by index, so each
            ' selection depends on that text being present as an item.
            lstFNeckStyles.SelectedItem = udtStyleText.FNeckline
            lstBNeckStyles.SelectedItem = udtStyleText.BNeckline
            lstSleeveStyles.SelectedItem = udtStyleText.SleeveStyle
            lstSleeveCuffStyles.SelectedItem = udtStyleText.SleeveCuff
            lstCollarStyles.SelectedItem = udtStyleText.CollarStyle

            ' The SetCombo helpers run only after every text box, check box and option button has
            ' been written, and while gbLoadStyle is still True.
            SetComboShoulderHeight()
            SetComboShoulderPoint()
            SetComboNeckPoint()
            SetComboNeckSplit()

            ' EnablePocketSettings runs after the pocket type combos have their selections, and
            ' before SetStyleOptions.
            EnablePocketSettings()

            ' SetStyleOptions is called with the literal "Style" as the final step before the flag
            ' is cleared.
            SetStyleOptions("Style")

            ' On the success path the flag is cleared only here, after SetStyleOptions has
            ' returned.
            gbLoadStyle = False
        Catch ex As Exception
            ' The failure path clears the flag first, so it does not stay set after an exception.
            gbLoadStyle = False
            ' GeneralError receives this method's name, taken through reflection, together with
            ' the exception. Nothing is rethrown, so the caller carries on as if the load had
            ' finished.
            GeneralError(System.Reflection.MethodBase.GetCurrentMethod.Name, ex)
        End Try

    End Sub
#End Region

End Module
