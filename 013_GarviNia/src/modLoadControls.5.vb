' Copies the stored jumpsuit settings and style choices from the global records udtSetting,
' udtStyle, udtStyleText and udtMeas onto the controls of the settings forms. Most lengths are
' multiplied by udtGlobal.dUnits and rounded by RoundNum before display, while spin edits, angles
' and a few whole-number fields are handled differently. Style choices are shown by checking the
' radio button whose array index equals the stored code, and by selecting list or combo entries.
' gbLoadStyle stays True for the whole load and is cleared on both normal and failed exit. After
' every value is in place, helper routines adjust dependent combos, enable pocket controls and
' apply the "Style" options.
Partial Module modLoadControls

    ''' <summary>
    ''' Fills every jumpsuit control in one pass, in the order of the form tabs, and raises
    ''' gbLoadStyle while doing it. Any exception stops the remaining assignments, so controls after
    ''' the failing one keep their previous contents.
    ''' </summary>
    Friend Sub LoadJumpsuitControls()
        ' **************************************************************
        ' Purpose: To load individual settings from stStyle.
        '
        ' Inputs:  None
        ' Returns: Nothing (uses global variables)
        '
        ' Assumes: Database is open
        ' Effects: fills all individual settings on the settings forms
        '           with a check for Style (that is instead of a cStyle)
        ' **************************************************************

        Try

            'we want to avoid full processing with custom changes
            'setting gbLoadStyle to true does this.
            'always set false when exited
            gbLoadStyle = True

            'JUMPSUIT
            seFNeckUpDown.Text = udtSetting.FNeckHeight.ToString
            seFNeckLeftRight.Text = udtSetting.FNeckWidth.ToString
            seBNeckUpDown.Text = udtSetting.BNeckHeight.ToString
            seBNeckLeftRight.Text = udtSetting.BNeckWidth.ToString
            seFArmUpDown.Text = udtSetting.FChestLevel.ToString
            seFArmLeftRight.Text = udtSetting.FChestWidth.ToString
            seBArmUpDown.Text = udtSetting.BChestLevel.ToString
            seBArmLeftRight.Text = udtSetting.BChestWidth.ToString

            ' Scaled lengths follow one pattern: stored value times udtGlobal.dUnits, passed to
            ' RoundNum, then shown as text. With BustCupAdj 1.5 and dUnits 2, RoundNum receives 3.
            cmbBustCupAdj.Text = RoundNum(udtSetting.BustCupAdj * udtGlobal.dUnits).ToString

            cmbFCrotchExt.Text = RoundNum(udtSetting.FCrotchExt * udtGlobal.dUnits).ToString
            cmbBCrotchExt.Text = RoundNum(udtSetting.BCrotchExt * udtGlobal.dUnits).ToString
            cmbHipShape.Text = RoundNum(udtSetting.HipShape * udtGlobal.dUnits).ToString
            seFPantUpDown.Text = udtSetting.FCrotchHeight.ToString
            seFPantLeftRight.Text = udtSetting.FCrotchWidth.ToString
            seBPantUpDown.Text = udtSetting.BCrotchHeight.ToString
            seBPantLeftRight.Text = udtSetting.BCrotchWidth.ToString

            ' The seam allowance text comes from GetSeamsByUnits instead of the inline
            ' scale-and-round used for the other combos.
            cmbSeams.Text = GetSeamsByUnits()
            cmbHemWidth.Text = RoundNum(udtSetting.HemWidth * udtGlobal.dUnits).ToString
            cmbFacings.Text = RoundNum(udtSetting.FacingWidth * udtGlobal.dUnits).ToString
            cmbDartPtVert.Text = RoundNum(udtSetting.DartPtVert * udtGlobal.dUnits).ToString
            cmbDartPtHorz.Text = RoundNum(udtSetting.DartPtHorz * udtGlobal.dUnits).ToString
            cmbHipDepth.Text = RoundNum(udtSetting.HipDepth * udtGlobal.dUnits).ToString
            cmbSleeveHemWidth.Text = RoundNum(udtSetting.SleeveHemWidth * udtGlobal.dUnits).ToString
            cmbSleeveElbowCir.Text = RoundNum(udtSetting.SleeveElbowCir * udtGlobal.dUnits).ToString
            cmbSleeveElbowDepth.Text = RoundNum(udtSetting.SleeveElbowDepth * udtGlobal.dUnits).ToString
            cmbLapelWidth.Text = RoundNum(udtSetting.LapelWidth * udtGlobal.dUnits).ToString
            ' The lapel angle is rounded but not multiplied by dUnits, because an angle does not
            ' change with the length unit.
            cmbLapelAngle.Text = RoundNum(udtSetting.LapelAngle).ToString
            cmbNotchPoint.Text = RoundNum(udtSetting.NotchPoint * udtGlobal.dUnits).ToString


            cmbButton.Text = RoundNum(udtSetting.ButtonWidth * udtGlobal.dUnits).ToString
            ' The zipper combo is checked for Nothing first, so a form without it still loads.
            ' Every other combo here is used without that check.
            If Not cmbZipperType Is Nothing Then
                cmbZipperType.Text = GetZipperType()
            End If
            cmbFNeckDepth.Text = RoundNum(udtSetting.FNeckDepth * udtGlobal.dUnits).ToString
            cmbBNeckDepth.Text = RoundNum(udtSetting.BNeckDepth * udtGlobal.dUnits).ToString
            cmbNeckWidth.Text = RoundNum(udtSetting.NeckWidth * udtGlobal.dUnits).ToString
            cmbNeckSplit.Text = RoundNum(udtSetting.NeckSplit * udtGlobal.dUnits).ToString
            cmbArmhole.Text = RoundNum(udtSetting.ArmDropSetting * udtGlobal.dUnits).ToString
            cmbNeckPoint.Text = RoundNum(udtSetting.NeckPoint * udtGlobal.dUnits).ToString
            ' Length adds the garment length setting to udtMeas.Cb after converting Cb with CInt,
            ' then scales and converts again. With Cb 30.6, FinLength 2.2 and dUnits 1, this gives
            ' 31 + 2.2 = 33.2, then 33. cmbLength is assigned again in the pants block.
            cmbLength.Text = CInt((CInt(udtMeas.Cb) + udtSetting.FinLength) * udtGlobal.dUnits).ToString
            ' CInt replaces RoundNum here, so the flare shows a whole number. VB's CInt rounds
            ' halves to even: 2.5 becomes 2 and 3.5 becomes 4.
            cmbFlare.Text = CInt(udtSetting.HemFlare * udtGlobal.dUnits).ToString
            cmbFYokeDepth.Text = RoundNum((udtSetting.FYokeDepth * udtGlobal.dUnits)).ToString
            cmbBYokeDepth.Text = RoundNum((udtSetting.BYokeDepth * udtGlobal.dUnits)).ToString
            cmbBShoulderDartLen.Text = RoundNum(udtSetting.BShoulderDartLength * udtGlobal.dUnits).ToString
            cmbShoulderDartPos.Text = RoundNum(udtSetting.ShoulderDartPos * udtGlobal.dUnits).ToString
            cmbShoulderHeight.Text = RoundNum(udtSetting.ShoulderHeight * udtGlobal.dUnits).ToString

            cmbShoulderLength.Text = RoundNum(udtSetting.ShoulderLength * udtGlobal.dUnits).ToString
            cmbShoulderPoint.Text = RoundNum(udtSetting.ShoulderPoint * udtGlobal.dUnits).ToString
            cmbBTorsoDartPosition.Text = RoundNum(udtSetting.BTorsoDartPosition * udtGlobal.dUnits).ToString
            ' Waist pleat checkboxes read udtStyle flags, not udtSetting values.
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

            'used for 3-width sloper stuff only
            cmbSideArmPoint.Text = RoundNum(udtSetting.SideArmPoint * udtGlobal.dUnits).ToString
            cmbSideWaistPoint.Text = RoundNum(udtSetting.SideWaistPoint * udtGlobal.dUnits).ToString
            cmbSideHipPoint.Text = RoundNum(udtSetting.SideHipPoint * udtGlobal.dUnits).ToString
            cmbRaiseWaist.Text = RoundNum(udtSetting.RaiseWaist * udtGlobal.dUnits).ToString
            cmbCollarPoints.Text = RoundNum(udtSetting.CollarPoint * udtGlobal.dUnits).ToString
            cmbCollarSpread.Text = RoundNum(udtSetting.CollarSpread * udtGlobal.dUnits).ToString
            cmbCollar.Text = RoundNum(udtSetting.CollarWidth * udtGlobal.dUnits).ToString
            cmbCollarBandWidth.Text = RoundNum(udtSetting.CollarBandWidth * udtGlobal.dUnits).ToString
            cmbCollarBandHeight.Text = RoundNum(udtSetting.CollarBandHeight * udtGlobal.dUnits).ToString
            cmbNotchWidth.Text = RoundNum(udtSetting.NotchWidth * udtGlobal.dUnits).ToString
            cmbNotchDepth.Text = RoundNum(udtSetting.NotchDepth * udtGlobal.dUnits).ToString
            ' The notch angle is shown exactly as stored, with no scaling or rounding.
            cmbNotchAngle.Text = udtSetting.NotchAngle.ToString
            cmbPeakDepth.Text = RoundNum(udtSetting.PeakDepth * udtGlobal.dUnits).ToString

            'SLEEVES
            cmbLPocketHeight.Text = RoundNum(udtSetting.LPocketHeight * udtGlobal.dUnits).ToString
            cmbSleeveLength.Text = RoundNum(udtSetting.SleeveLength * udtGlobal.dUnits).ToString
            cmbSleeveCuffWidth.Text = RoundNum(udtSetting.SleeveCuffWidth * udtGlobal.dUnits).ToString
            cmbSleeveCuffLength.Text = RoundNum(udtSetting.SleeveCuffLength * udtGlobal.dUnits).ToString
            cmbSleeveHemCir.Text = RoundNum(udtSetting.SleeveHemCir * udtGlobal.dUnits).ToString
            cmbSleeveCapHeight.Text = RoundNum(udtSetting.SleeveCapHeight * udtGlobal.dUnits).ToString
            cmbSleeveGathers.Text = RoundNum(udtSetting.SleeveGathers * udtGlobal.dUnits).ToString
            ' Sleeve flare, like hem flare, is converted to a whole number with CInt.
            cmbSleeveFlare.Text = CInt(udtSetting.SleeveFlare * udtGlobal.dUnits).ToString
            cmbSleevePleatWidth.Text = RoundNum(udtSetting.SleevePleatWidth * udtGlobal.dUnits).ToString
            ' The cap ease label reads the global gdCapDiff instead of a udtSetting field, so it
            ' shows whatever value gdCapDiff holds at the time of the call.
            lblCapEase.Text = RoundNum(gdCapDiff * udtGlobal.dUnits).ToString

            'PANTS
            cmbPantHemMove.Text = RoundNum(udtSetting.PantHemMove * udtGlobal.dUnits).ToString
            ' This replaces the cmbLength text set earlier from Cb plus FinLength, so the box ends
            ' up showing the pants finished length.
            cmbLength.Text = CInt(udtSetting.PantsFinLength * udtGlobal.dUnits).ToString
            ' Hem circumference and pant flare are also shown as whole numbers through CInt.
            cmbHemCir.Text = CInt(udtSetting.PantHemCir * udtGlobal.dUnits).ToString
            cmbPantFlare.Text = CInt(udtSetting.PantFlare * udtGlobal.dUnits).ToString
            cmbCuffWidth.Text = RoundNum(udtSetting.PantCuffWidth * udtGlobal.dUnits).ToString
            cmbGodetHeight.Text = RoundNum(udtSetting.GodetHeight * udtGlobal.dUnits).ToString
            cmbGodetWidth.Text = RoundNum(udtSetting.GodetWidth * udtGlobal.dUnits).ToString
            cmbRuffleWidth.Text = RoundNum(udtSetting.RuffleWidth * udtGlobal.dUnits).ToString
            cmbRuffleGathers.Text = RoundNum(udtSetting.RuffleGathers * udtGlobal.dUnits).ToString
            cmbCrotchEase.Text = RoundNum(udtSetting.CrotchEase * udtGlobal.dUnits).ToString
            cmbYokeGathers.Text = RoundNum(udtSetting.YokeGathers * udtGlobal.dUnits).ToString

            'DRAW OPTIONS TAB
            lstMainStyles.SelectedItem = udtStyleText.UStyle
            lstFNeckStyles.SelectedItem = udtStyleText.FNeckline
            lstBNeckStyles.SelectedItem = udtStyleText.BNeckline
            ' Yoke checkboxes are tested for Nothing so that forms without them can use this
            ' routine.
            If Not chkFYoke Is Nothing Then
                chkFYoke.Checked = udtStyle.FYoke
            End If
            If Not chkBYoke Is Nothing Then
                chkBYoke.Checked = udtStyle.BYoke
            End If
            ' Each radio button array is indexed directly by the stored style code. A Nothing
            ' entry means no button exists for that code and is skipped. An index past the array's
            ' end raises an exception, which the Catch reports.
            If Not YokeStyleBtns(udtStyle.YokeStyle) Is Nothing Then
                YokeStyleBtns(udtStyle.YokeStyle).Checked = True
            End If
            If Not YokeSeamBtns(udtStyle.YokeSeam) Is Nothing Then
                YokeSeamBtns(udtStyle.YokeSeam).Checked = True
            End If
            ' Closure codes above 8 fall back to button 0. A stored UClosure of 10 checks
            ' UClosureBtns(0), while 5 checks UClosureBtns(5) if it exists.
            If udtStyle.UClosure > 8 Then
                UClosureBtns(0).Checked = True
            Else
                If Not UClosureBtns(udtStyle.UClosure) Is Nothing Then
                    UClosureBtns(udtStyle.UClosure).Checked = True
                End If
            End If
            ' Back closure has no range guard, so its code must be a valid index into
            ' BClosureBtns.
            If Not BClosureBtns(udtStyle.BClosure) Is Nothing Then
                BClosureBtns(udtStyle.BClosure).Checked = True
            End If
            If Not UFDartBtns(udtStyle.FDarts) Is Nothing Then
                UFDartBtns(udtStyle.FDarts).Checked = True
            End If
            If Not FTorsoDartBtns(udtStyle.NumFTorsoDarts) Is Nothing Then
                FTorsoDartBtns(udtStyle.NumFTorsoDarts).Checked = True
            End If
            If Not BTorsoDartBtns(udtStyle.NumBTorsoDarts) Is Nothing Then
                BTorsoDartBtns(udtStyle.NumBTorsoDarts).Checked = True
            End If
            If Not FWaistDartBtns(udtStyle.NumFWaistDarts) Is Nothing Then
                FWaistDartBtns(udtStyle.NumFWaistDarts).Checked = True
            End If
            If Not BWaistDartBtns(udtStyle.NumBWaistDarts) Is Nothing Then
                BWaistDartBtns(udtStyle.NumBWaistDarts).Checked = True
            End If
            If Not UBDartBtns(udtStyle.BDarts) Is Nothing Then
                UBDartBtns(udtStyle.BDarts).Checked = True
            End If
            If Not FDartStyleBtns(udtStyle.FDartShape) Is Nothing Then
                FDartStyleBtns(udtStyle.FDartShape).Checked = True
            End If
            If Not BDartStyleBtns(udtStyle.BDartShape) Is Nothing Then
                BDartStyleBtns(udtStyle.BDartShape).Checked = True
            End If
            If Not GodetStyleBtns(udtStyle.GodetStyle) Is Nothing Then
                GodetStyleBtns(udtStyle.GodetStyle).Checked = True
            End If
            If Not ULengthBtns(udtStyle.ULength) Is Nothing Then
                ULengthBtns(udtStyle.ULength).Checked = True
            End If
            If Not PantLengthBtns(udtStyle.PantLenOption) Is Nothing Then
                PantLengthBtns(udtStyle.PantLenOption).Checked = True
            End If

            'COLLARS
            lstCollarStyles.SelectedItem = udtStyleText.CollarStyle
            If Not CollarRollBtns(udtStyle.CollarRollType) Is Nothing Then
                CollarRollBtns(udtStyle.CollarRollType).Checked = True
            End If
            If Not CollarStyleBtns(udtStyle.CollarStyleLine) Is Nothing Then
                CollarStyleBtns(udtStyle.CollarStyleLine).Checked = True
            End If

            'LAPELS
            If Not LapelBtns(udtStyle.LapelStyle) Is Nothing Then
                LapelBtns(udtStyle.LapelStyle).Checked = True
            End If
            If Not LapelShapeBtns(udtStyle.LapelShape) Is Nothing Then
                LapelShapeBtns(udtStyle.LapelShape).Checked = True
            End If
            ' Both notch button sets use the same NotchShape code. Front neckline 11 uses the
            ' collar notch buttons, 12 uses the shawl notch buttons, and any other neckline leaves
            ' both sets untouched.
            If udtStyle.FNeckline = 11 Then
                If Not CollarNotchBtns(udtStyle.NotchShape) Is Nothing Then
                    CollarNotchBtns(udtStyle.NotchShape).Checked = True
                End If
            ElseIf udtStyle.FNeckline = 12 Then
                If Not CollarShawlNotchBtns(udtStyle.NotchShape) Is Nothing Then
                    CollarShawlNotchBtns(udtStyle.NotchShape).Checked = True
                End If
            End If

            'POCKETS
            If Not LPockets(udtStyle.LPocket) Is Nothing Then
                LPockets(udtStyle.LPocket).Checked = True
            End If
            ' SelectedIndex is set straight from the stored pocket code. A code outside the
            ' combo's item range throws, which skips everything after it and goes to the Catch.
            cmbPocket(1).SelectedIndex = udtStyle.Pocket1
            cmbPocket(2).SelectedIndex = udtStyle.Pocket2
            cmbPocket(3).SelectedIndex = udtStyle.Pocket3
            cmbPocket(4).SelectedIndex = udtStyle.Pocket4
            cmbPocket(5).SelectedIndex = udtStyle.Pocket5
            cmbPocket(6).SelectedIndex = udtStyle.Pocket6
            cmbPocket(7).SelectedIndex = udtStyle.Pocket7
            cmbPocket(8).SelectedIndex = udtStyle.Pocket8
            'heights
            cmbPocketHeight(1).Text = RoundNum(udtSetting.PktHeight1 * udtGlobal.dUnits).ToString
            cmbPocketHeight(2).Text = RoundNum(udtSetting.PktHeight2 * udtGlobal.dUnits).ToString
            cmbPocketHeight(3).Text = RoundNum(udtSetting.PktHeight3 * udtGlobal.dUnits).ToString
            cmbPocketHeight(4).Text = RoundNum(udtSetting.PktHeight4 * udtGlobal.dUnits).ToString
            cmbPocketHeight(5).Text = RoundNum(udtSetting.PktHeight5 * udtGlobal.dUnits).ToString
            cmbPocketHeight(6).Text = RoundNum(udtSetting.PktHeight6 * udtGlobal.dUnits).ToString
            cmbPocketHeight(7).Text = RoundNum(udtSetting.PktHeight7 * udtGlobal.dUnits).ToString
            cmbPocketHeight(8).Text = RoundNum(udtSetting.PktHeight8 * udtGlobal.dUnits).ToString
            'widths
            cmbPocketWidth(1).Text = RoundNum(udtSetting.PktWidth1 * udtGlobal.dUnits).ToString
            cmbPocketWidth(2).Text = RoundNum(udtSetting.PktWidth2 * udtGlobal.dUnits).ToString
            cmbPocketWidth(3).Text = RoundNum(udtSetting.PktWidth3 * udtGlobal.dUnits).ToString
            cmbPocketWidth(4).Text = RoundNum(udtSetting.PktWidth4 * udtGlobal.dUnits).ToString
            cmbPocketWidth(5).Text = RoundNum(udtSetting.PktWidth5 * udtGlobal.dUnits).ToString
            cmbPocketWidth(6).Text = RoundNum(udtSetting.PktWidth6 * udtGlobal.dUnits).ToString
            cmbPocketWidth(7).Text = RoundNum(udtSetting.PktWidth7 * udtGlobal.dUnits).ToString
            cmbPocketWidth(8).Text = RoundNum(udtSetting.PktWidth8 * udtGlobal.dUnits).ToString

            'SLEEVES
            lstSleeveStyles.SelectedItem = udtStyleText.SleeveStyle
            lstSleeveCuffStyles.SelectedItem = udtStyleText.SleeveCuff
            If Not SleeveSeamBtns(udtStyle.SleeveSeam) Is Nothing Then
                SleeveSeamBtns(udtStyle.SleeveSeam).Checked = True
            End If
            If Not SleeveHemShapeBtns(udtStyle.SleeveHemShape) Is Nothing Then
                SleeveHemShapeBtns(udtStyle.SleeveHemShape).Checked = True
            End If
            If Not SleevePlacketBtns(udtStyle.SleevePlacket) Is Nothing Then
                SleevePlacketBtns(udtStyle.SleevePlacket).Checked = True
            End If
            If Not SleeveLengthBtns(udtStyle.SleeveLenOption) Is Nothing Then
                SleeveLengthBtns(udtStyle.SleeveLenOption).Checked = True
            End If
            If Not SleeveGodetBtns(udtStyle.SleeveGodetStyle) Is Nothing Then
                SleeveGodetBtns(udtStyle.SleeveGodetStyle).Checked = True
            End If

            'PANTS
            If Not PantStyleBtns(udtStyle.LStyle) Is Nothing Then
                PantStyleBtns(udtStyle.LStyle).Checked = True
            End If
            If Not CrotchCutBtns(udtStyle.CrotchCut) Is Nothing Then
                CrotchCutBtns(udtStyle.CrotchCut).Checked = True
            End If
            If Not PantLegStyleBtns(udtStyle.PantLegStyle) Is Nothing Then
                PantLegStyleBtns(udtStyle.PantLegStyle).Checked = True
            End If
            If Not HemBtns(udtStyle.PantsHemline) Is Nothing Then
                HemBtns(udtStyle.PantsHemline).Checked = True
            End If

            'used for updating textboxes with necessary Min, Max, and Current settings
            SetComboShoulderHeight()
            SetComboShoulderPoint()
            SetComboNeckPoint()
            SetComboNeckSplit()
            EnablePocketSettings()
            EnableLowerPockets()
            ' The literal "Style" is passed so the options are applied for a Style load.
            SetStyleOptions("Style")

            'default setting in case we are performing custom stuff
            gbLoadStyle = False

        Catch ex As System.Exception
            ' The flag is cleared here as well, so a failed load does not leave gbLoadStyle True
            ' for later code.
            gbLoadStyle = False
            ' The method name is read by reflection and passed to GeneralError along with the
            ' exception, which identifies where the failure happened.
            Dim sMsg As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sMsg, ex)
        End Try

    End Sub


End Module
