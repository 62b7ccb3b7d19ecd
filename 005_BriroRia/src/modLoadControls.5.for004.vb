' modLoadControls routines of modLoadControls.5.vb that 004 also compile (linked).
Imports System.Reflection

Partial Module modLoadControls

  '******************************************************************************
  'LoadJumpsuitControls [modLoadControls]
  '
  'Description: Loads all of the argument based controls and their properties.
    '
  'Parameters:
  '
  'Returns:
  '
  'Modification history:
  '
  ' 02/07/2023  Revised the array calls in the pocket control load code.
  ' 02/27/2023  Added code to update new ComboBoxes:
  '             cmbFTorsoDartPosition, cmbBTorsoDartPosition, cmbFUDartLength, cmbBUDartLength, cmbFLDartLength, cmbBLDartLength
  ' 02/28/2023  Added code to call the extended version of modComboSettings.SetComboNeckPoint()
  '             and modComboSettings.SetComboShoulderPoint()
  ' 05/10/2023  Populate Pocket sizes in decimal format when user toggles between inches/cm
  '******************************************************************************
  Friend Sub LoadJumpsuitControls()

    Try

      ' Update the Style Form Control Values.
      gbLoadStyle = True

      ' Every control assignment below runs while gbLoadStyle is True. It is cleared only at the
      ' end of the Try block, after SetStyleOptions returns.
      cmbStretch.SelectedIndex = udtSetting.StretchType

      '03/04/2013 - restore original data output format in dialogs
      seFNeckUpDown.Text = udtSetting.FNeckHeight.ToString
      ' The spin edits get the stored value as is, with no udtGlobal.dUnits factor and no
      ' rounding, unlike the combos below.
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

      ' Lengths are stored in one unit and shown in the current one: stored value times
      ' udtGlobal.dUnits, then RoundNum. For example, 2 times a factor of 2.5 gives 5.
      cmbFCrotchExt.Text = RoundNum(udtSetting.FCrotchExt * udtGlobal.dUnits).ToString

      cmbBCrotchExt.Text = RoundNum(udtSetting.BCrotchExt * udtGlobal.dUnits).ToString

      cmbHipShape.Text = RoundNum(udtSetting.HipShape * udtGlobal.dUnits).ToString

      ' Seam text comes from GetSeamsByUnits rather than from the RoundNum conversion its
      ' neighbours use.
      cmbSeams.Text = GetSeamsByUnits()
      cmbHemWidth.Text = RoundNum(udtSetting.HemWidth * udtGlobal.dUnits).ToString

      cmbFacings.Text = RoundNum(udtSetting.FacingWidth * udtGlobal.dUnits).ToString
      cmbHipDepth.Text = RoundNum(udtSetting.HipDepth * udtGlobal.dUnits).ToString

      cmbSleeveHemWidth.Text = RoundNum(udtSetting.SleeveHemWidth * udtGlobal.dUnits).ToString

      cmbSleeveElbowCir.Text = RoundNum(udtSetting.SleeveElbowCir * udtGlobal.dUnits).ToString

      cmbSleeveElbowDepth.Text = RoundNum(udtSetting.SleeveElbowDepth * udtGlobal.dUnits).ToString

      cmbLapelWidth.Text = RoundNum(udtSetting.LapelWidth * udtGlobal.dUnits).ToString

      cmbLapelAngle.Text = RoundNum(udtSetting.LapelAngle).ToString

      cmbNotchPoint.Text = RoundNum(udtSetting.NotchPoint * udtGlobal.dUnits).ToString

      cmbButton.Text = RoundNum(udtSetting.ButtonWidth * udtGlobal.dUnits).ToString

      cmbFNeckDepth.Text = RoundNum(udtSetting.FNeckDepth * udtGlobal.dUnits).ToString

      cmbBNeckDepth.Text = RoundNum(udtSetting.BNeckDepth * udtGlobal.dUnits).ToString

      cmbNeckWidth.Text = RoundNum(udtSetting.NeckWidth * udtGlobal.dUnits).ToString

      cmbArmhole.Text = RoundNum(udtSetting.ArmDropSetting * udtGlobal.dUnits).ToString

      cmbNeckPoint.Text = RoundNum(udtSetting.NeckPoint * udtGlobal.dUnits).ToString

      ' CInt rounds Cb to a whole number before FinLength is added, then rounds the converted sum
      ' again. For example, Cb 15.5, FinLength 10 and dUnits 1 give 16 + 10 = 26. CInt uses
      ' banker's rounding, so 16.5 becomes 16.
      cmbLength.Text = CInt((CInt(udtMeas.Cb) + udtSetting.FinLength) * udtGlobal.dUnits).ToString

      ' CInt gives a whole number here rather than RoundNum, and CInt rounds halves to even: 2.5
      ' shows as 2 and 3.5 as 4.
      cmbFlare.Text = CInt(udtSetting.HemFlare * udtGlobal.dUnits).ToString

      cmbFYokeDepth.Text = RoundNum(udtSetting.FYokeDepth * udtGlobal.dUnits).ToString

      cmbBYokeDepth.Text = RoundNum(udtSetting.BYokeDepth * udtGlobal.dUnits).ToString

      'Updated shoulder dart combos for various units 1.2.07
      cmbShoulderDartPos.Text = RoundNum(udtSetting.ShoulderDartPos * udtGlobal.dUnits).ToString

      cmbShoulderLength.Text = RoundNum(udtSetting.ShoulderLength * udtGlobal.dUnits).ToString

      cmbShoulderPoint.Text = RoundNum(udtSetting.ShoulderPoint * udtGlobal.dUnits).ToString

      cmbShoulderHeight.Text = RoundNum(udtSetting.ShoulderHeight * udtGlobal.dUnits).ToString

      '12/29/2022 DM3-80
      If chkFWaistPleats IsNot Nothing Then chkFWaistPleats.Checked = udtStyle.FWaistPleats
      ' The checkbox may be Nothing, so it is tested before use. Otherwise a missing control would
      ' send the whole load to the Catch.
      If chkBWaistPleats IsNot Nothing Then chkBWaistPleats.Checked = udtStyle.BWaistPleats

      cmbFTorsoDartPosition.Text = RoundNum(udtSetting.FTorsoDartPosition * udtGlobal.dUnits).ToString
      cmbBTorsoDartPosition.Text = RoundNum(udtSetting.BTorsoDartPosition * udtGlobal.dUnits).ToString
      cmbFLDartLength.Text = RoundNum(udtSetting.LFDartLength * udtGlobal.dUnits).ToString
      cmbBLDartLength.Text = RoundNum(udtSetting.LBDartLength * udtGlobal.dUnits).ToString
      cmbFUDartLength.Text = RoundNum(udtSetting.UFDartLength * udtGlobal.dUnits).ToString
      cmbBUDartLength.Text = RoundNum(udtSetting.UBDartLength * udtGlobal.dUnits).ToString

      cmbChestEase.Text = RoundNum(udtSetting.ChestEase * udtGlobal.dUnits).ToString
      cmbWaistEase.Text = RoundNum(udtSetting.WaistEase * udtGlobal.dUnits).ToString
      cmbHipEase.Text = RoundNum(udtSetting.HipEase * udtGlobal.dUnits).ToString
      cmbSideArmPoint.Text = RoundNum(udtSetting.SideArmPoint * udtGlobal.dUnits).ToString
      cmbRaiseWaist.Text = RoundNum(udtSetting.RaiseWaist * udtGlobal.dUnits).ToString

      ' chkCollarBand is set before the collar band width and height combos are filled.
      chkCollarBand.Checked = udtStyle.CollarBand
      '11/23/02 updated collar band controls
      cmbCollarPoints.Text = RoundNum(udtSetting.CollarPoint * udtGlobal.dUnits).ToString
      cmbCollarSpread.Text = RoundNum(udtSetting.CollarSpread * udtGlobal.dUnits).ToString
      cmbCollar.Text = RoundNum(udtSetting.CollarWidth * udtGlobal.dUnits).ToString
      'Updated Collar Band Width combo boxes for various units 1.2.07
      cmbCollarBandWidth.Text = RoundNum(udtSetting.CollarBandWidth * udtGlobal.dUnits).ToString
      cmbCollarBandHeight.Text = RoundNum(udtSetting.CollarBandHeight * udtGlobal.dUnits).ToString

      cmbNotchWidth.Text = RoundNum(udtSetting.NotchWidth * udtGlobal.dUnits).ToString
      cmbNotchDepth.Text = RoundNum(udtSetting.NotchDepth * udtGlobal.dUnits).ToString
      ' NotchAngle is shown as stored, with no unit factor applied.
      cmbNotchAngle.Text = udtSetting.NotchAngle.ToString
      cmbPeakDepth.Text = RoundNum(udtSetting.PeakDepth * udtGlobal.dUnits).ToString
      cmbLPocketHeight.Text = RoundNum(udtSetting.LPocketHeight * udtGlobal.dUnits).ToString

      cmbSleeveLength.Text = RoundNum(udtSetting.SleeveLength * udtGlobal.dUnits).ToString
      cmbSleeveCuffWidth.Text = RoundNum(udtSetting.SleeveCuffWidth * udtGlobal.dUnits).ToString
      cmbSleeveCuffLength.Text = RoundNum(udtSetting.SleeveCuffLength * udtGlobal.dUnits).ToString
      '2/1/2005 add hem cir to load sleeve controls
      cmbSleeveHemCir.Text = RoundNum(udtSetting.SleeveHemCir * udtGlobal.dUnits).ToString
      cmbSleeveCapHeight.Text = RoundNum(udtSetting.SleeveCapHeight * udtGlobal.dUnits).ToString
      cmbSleeveGathers.Text = RoundNum(udtSetting.SleeveGathers * udtGlobal.dUnits).ToString
      ' The sleeve flare is shown as a whole number through CInt, unlike the other sleeve values
      ' that go through RoundNum.
      cmbSleeveFlare.Text = CInt(udtSetting.SleeveFlare * udtGlobal.dUnits).ToString
      cmbSleevePleatWidth.Text = RoundNum(udtSetting.SleevePleatWidth * udtGlobal.dUnits).ToString


      ' Cap ease comes from the global gdCapDiff, not from udtSetting, converted the same way as
      ' the lengths.
      lblCapEase.Text = RoundNum(gdCapDiff * udtGlobal.dUnits).ToString

      ' This replaces the cmbLength text set from Cb plus FinLength above, so the pants finished
      ' length is what the combo holds when loading ends.
      cmbLength.Text = CInt(udtSetting.PantsFinLength * udtGlobal.dUnits).ToString

      cmbHemCir.Text = CInt(udtSetting.PantHemCir * udtGlobal.dUnits).ToString

      ' This likewise replaces the cmbFlare text set from HemFlare above with PantFlare.
      cmbFlare.Text = CInt(udtSetting.PantFlare * udtGlobal.dUnits).ToString

      cmbCuffWidth.Text = RoundNum(udtSetting.PantCuffWidth * udtGlobal.dUnits).ToString

      cmbGodetHeight.Text = RoundNum(udtSetting.GodetHeight * udtGlobal.dUnits).ToString

      cmbGodetWidth.Text = RoundNum(udtSetting.GodetWidth * udtGlobal.dUnits).ToString
      cmbRuffleWidth.Text = RoundNum(udtSetting.RuffleWidth * udtGlobal.dUnits).ToString

      cmbRuffleGathers.Text = RoundNum(udtSetting.RuffleGathers * udtGlobal.dUnits).ToString

      cmbCrotchEase.Text = RoundNum(udtSetting.CrotchEase * udtGlobal.dUnits).ToString

      'Update the Style Form with argument saved setting information.
      If chkFYoke IsNot Nothing Then chkFYoke.Checked = udtStyle.FYoke
      ' The same guard applies to the yoke checkboxes.
      If chkBYoke IsNot Nothing Then chkBYoke.Checked = udtStyle.BYoke

      ' 12/19/02 previous code caused alphabetically sorted combos to jump to the
      ' wrong place when a previously created pattern is reloaded.  By setting the
      ' properties below to the stored name of the previous style rather than calling
      ' the GetStyleName() routine and testing for 32000, we avoid the problem and
      ' also avoid erraneously returning a zero when the names do not match when we
      ' start adding additional entries for subsequent patterns in the GetStyleName routine.
      ' This also avoids adding additional, error prone code to every function in the program.
      lstMainStyles.SelectedItem = udtStyleText.UStyle

      ' The list is matched by the stored style name text rather than by a numeric index.
      lstFNeckStyles.SelectedItem = udtStyleText.FNeckline

      'Update the BNeckBtns array of radio buttons
      If BNeckBtns(udtStyle.BNeckline) IsNot Nothing Then BNeckBtns(udtStyle.BNeckline).Checked = True

      'Update the YokeSeam collection array
      If YokeStyleBtns(udtStyle.YokeStyle) IsNot Nothing Then YokeStyleBtns(udtStyle.YokeStyle).Checked = True
      ' Each button array is indexed directly by the stored style value. A value past the array
      ' bounds throws and jumps to the Catch, so every control after it keeps its previous state.
      If YokeSeamBtns(udtStyle.YokeSeam) IsNot Nothing Then YokeSeamBtns(udtStyle.YokeSeam).Checked = True

      'Update the WaistFit collection array
      If WaistFitBtns(udtStyle.WaistFit) IsNot Nothing Then WaistFitBtns(udtStyle.WaistFit).Checked = True

      'Update the UClosure Array of radio buttons
      If UClosureBtns(udtStyle.UClosure) IsNot Nothing Then UClosureBtns(udtStyle.UClosure).Checked = True

      'Update the BClosure Array of radio buttons
      If BClosureBtns(udtStyle.BClosure) IsNot Nothing Then BClosureBtns(udtStyle.BClosure).Checked = True

      'Update the ULength Array of radio buttons
      If ULengthBtns(udtStyle.ULength) IsNot Nothing Then ULengthBtns(udtStyle.ULength).Checked = True
      'Update front and rear dart buttons.
      If UFDartBtns(udtStyle.FDarts) IsNot Nothing Then UFDartBtns(udtStyle.FDarts).Checked = True
      If UBDartBtns(udtStyle.BDarts) IsNot Nothing Then UBDartBtns(udtStyle.BDarts).Checked = True

      ' The torso dart buttons are indexed by the number of darts, not by a style code.
      If FTorsoDartBtns(udtStyle.NumFTorsoDarts) IsNot Nothing Then FTorsoDartBtns(udtStyle.NumFTorsoDarts).Checked = True
      If BTorsoDartBtns(udtStyle.NumBTorsoDarts) IsNot Nothing Then BTorsoDartBtns(udtStyle.NumBTorsoDarts).Checked = True

      'Update the HemShape Collection array of radio buttons
      If HemShapeBtns(udtStyle.HemShape) IsNot Nothing Then HemShapeBtns(udtStyle.HemShape).Checked = True

      'Update the Hemline Collection array of radio buttons
      If HemBtns(udtStyle.HemlineTreatment) IsNot Nothing Then HemBtns(udtStyle.HemlineTreatment).Checked = True

      'Update the HemlineSweep Array of radio buttons
      If HemSweepBtns(udtStyle.HemlineSweep) IsNot Nothing Then HemSweepBtns(udtStyle.HemlineSweep).Checked = True
      'Update the GodetStyle Array of radio buttons
      If GodetStyleBtns(udtStyle.GodetStyle) IsNot Nothing Then GodetStyleBtns(udtStyle.GodetStyle).Checked = True
      ' The midriff buttons follow the same direct indexing by stored value as the arrays above.
      If MidriffBtns(udtStyle.MidriffStyle) IsNot Nothing Then MidriffBtns(udtStyle.MidriffStyle).Checked = True

      'Update the Collar Style list.
      lstCollarStyles.SelectedItem = udtStyleText.CollarStyle

      'Update the CollarRollType Array of radio buttons
      If CollarRollBtns(udtStyle.CollarRollType) IsNot Nothing Then CollarRollBtns(udtStyle.CollarRollType).Checked = True
      'Update the CollarStyleLine Array of radio buttons
      If CollarStyleBtns(udtStyle.CollarStyleLine) IsNot Nothing Then CollarStyleBtns(udtStyle.CollarStyleLine).Checked = True
      'Update the Lapel Array of radio buttons
      If LapelBtns(udtStyle.LapelStyle) IsNot Nothing Then LapelBtns(udtStyle.LapelStyle).Checked = True
      'Update the LapelShape Array or radio buttons
      If LapelShapeBtns(udtStyle.LapelShape) IsNot Nothing Then LapelShapeBtns(udtStyle.LapelShape).Checked = True

      'Update the CollarNotch Array or radio buttons
      If udtStyle.FNeckline = 11 Then
        ' Only FNeckline 11 uses CollarNotchBtns and only 12 uses CollarShawlNotchBtns. For any
        ' other neckline, neither notch array is touched.
        If CollarNotchBtns(udtStyle.NotchShape) IsNot Nothing Then CollarNotchBtns(udtStyle.NotchShape).Checked = True
      ElseIf udtStyle.FNeckline = 12 Then
        If CollarShawlNotchBtns(udtStyle.NotchShape) IsNot Nothing Then CollarShawlNotchBtns(udtStyle.NotchShape).Checked = True
      End If

      'Update the LPockets Array of radio buttons
      If LPockets(udtStyle.LPocket) IsNot Nothing Then LPockets(udtStyle.LPocket).Checked = True
      'Update the Pocket style combo boxes.
      cmbPocket(1).SelectedIndex = udtStyle.Pocket1
      ' The pocket combos are addressed from 1 to 8 to match Pocket1 to Pocket8. Element 0 of
      ' cmbPocket is never set here.
      cmbPocket(2).SelectedIndex = udtStyle.Pocket2
      cmbPocket(3).SelectedIndex = udtStyle.Pocket3
      cmbPocket(4).SelectedIndex = udtStyle.Pocket4
      cmbPocket(5).SelectedIndex = udtStyle.Pocket5
      cmbPocket(6).SelectedIndex = udtStyle.Pocket6
      cmbPocket(7).SelectedIndex = udtStyle.Pocket7
      cmbPocket(8).SelectedIndex = udtStyle.Pocket8

      'Update the Pocket height combo boxes.
      cmbPocketHeight(1).Text = RoundNum(udtSetting.PktHeight1 * udtGlobal.dUnits).ToString
      ' Pocket heights and widths go through the same dUnits conversion and RoundNum, so they show
      ' as decimals in either unit.
      cmbPocketHeight(2).Text = RoundNum(udtSetting.PktHeight2 * udtGlobal.dUnits).ToString
      cmbPocketHeight(3).Text = RoundNum(udtSetting.PktHeight3 * udtGlobal.dUnits).ToString
      cmbPocketHeight(4).Text = RoundNum(udtSetting.PktHeight4 * udtGlobal.dUnits).ToString
      cmbPocketHeight(5).Text = RoundNum(udtSetting.PktHeight5 * udtGlobal.dUnits).ToString
      cmbPocketHeight(6).Text = RoundNum(udtSetting.PktHeight6 * udtGlobal.dUnits).ToString
      cmbPocketHeight(7).Text = RoundNum(udtSetting.PktHeight7 * udtGlobal.dUnits).ToString
      cmbPocketHeight(8).Text = RoundNum(udtSetting.PktHeight8 * udtGlobal.dUnits).ToString

      'Update the Pocket width combo boxes.
      cmbPocketWidth(1).Text = RoundNum(udtSetting.PktWidth1 * udtGlobal.dUnits).ToString
      cmbPocketWidth(2).Text = RoundNum(udtSetting.PktWidth2 * udtGlobal.dUnits).ToString
      cmbPocketWidth(3).Text = RoundNum(udtSetting.PktWidth3 * udtGlobal.dUnits).ToString
      cmbPocketWidth(4).Text = RoundNum(udtSetting.PktWidth4 * udtGlobal.dUnits).ToString
      cmbPocketWidth(5).Text = RoundNum(udtSetting.PktWidth5 * udtGlobal.dUnits).ToString
      cmbPocketWidth(6).Text = RoundNum(udtSetting.PktWidth6 * udtGlobal.dUnits).ToString
      cmbPocketWidth(7).Text = RoundNum(udtSetting.PktWidth7 * udtGlobal.dUnits).ToString
      cmbPocketWidth(8).Text = RoundNum(udtSetting.PktWidth8 * udtGlobal.dUnits).ToString

      'Update the Sleeve Style list.
      lstSleeveStyles.SelectedItem = udtStyleText.SleeveStyle

      'Update the sleeve cuff style list.
      lstSleeveCuffStyles.SelectedItem = udtStyleText.SleeveCuff


      'Update the SleeveSeam Array of radio buttons
      If SleeveSeamBtns(udtStyle.SleeveSeam) IsNot Nothing Then SleeveSeamBtns(udtStyle.SleeveSeam).Checked = True
      'Update the SleeveHemShape Array of radio buttons
      If SleeveHemShapeBtns(udtStyle.SleeveHemShape) IsNot Nothing Then SleeveHemShapeBtns(udtStyle.SleeveHemShape).Checked = True
      'Update the Sleeve Placket array of radio buttons
      If SleevePlacketBtns(udtStyle.SleevePlacket) IsNot Nothing Then SleevePlacketBtns(udtStyle.SleevePlacket).Checked = True
      'Update the SleeveLength Array of radio buttons
      If SleeveLengthBtns(udtStyle.SleeveLenOption) IsNot Nothing Then SleeveLengthBtns(udtStyle.SleeveLenOption).Checked = True
      'Update the Sleeve Godet array of radio buttons
      If SleeveGodetBtns(udtStyle.SleeveGodetStyle) IsNot Nothing Then SleeveGodetBtns(udtStyle.SleeveGodetStyle).Checked = True

      'PANTS STYLE FORM
      'Update the Pants form control values.

      'Update the PantStyle Array of radio buttons
      If PantStyleBtns(udtStyle.LStyle) IsNot Nothing Then PantStyleBtns(udtStyle.LStyle).Checked = True

      'Update the CrotchCut Array of radio buttons
      If CrotchCutBtns(udtStyle.CrotchCut) IsNot Nothing Then CrotchCutBtns(udtStyle.CrotchCut).Checked = True
      ' HemBtns gets a second Checked = True just below, from PantsHemline. The earlier check from
      ' HemlineTreatment is not cleared here.
      If PantLegStyleBtns(udtStyle.PantLegStyle) IsNot Nothing Then PantLegStyleBtns(udtStyle.PantLegStyle).Checked = True

      'Update the PantsHemline Array of radio buttons
      If HemBtns(udtStyle.PantsHemline) IsNot Nothing Then HemBtns(udtStyle.PantsHemline).Checked = True

      'Update the PantsLength Array of radio buttons
      If PantLengthBtns(udtStyle.PantLenOption) IsNot Nothing Then PantLengthBtns(udtStyle.PantLenOption).Checked = True

      ' Depending on what's been selected in the prev. screen, we set the values of the Neck Point < point of shoulder > accordingly
      If udtSetting.NeckPoint = 0 Then
        ' FNeckPoint always ends up as -NeckPoint and BNeckPoint as NeckPoint, whatever the sign.
        ' For example, 0.5 gives front -0.5 and back 0.5, and -0.5 gives front 0.5 and back -0.5.
        ' These stay in stored units, not multiplied by dUnits.
        udtSetting.FNeckPoint = 0
        udtSetting.BNeckPoint = 0
      ElseIf udtSetting.NeckPoint > 0 Then
        udtSetting.FNeckPoint = -udtSetting.NeckPoint
        udtSetting.BNeckPoint = udtSetting.NeckPoint
      ElseIf udtSetting.NeckPoint < 0 Then
        udtSetting.FNeckPoint = Math.Abs(udtSetting.NeckPoint)
        udtSetting.BNeckPoint = udtSetting.NeckPoint
      End If

      ' Depending on what's been selected in the prev. screen, we set the values of the Shoulder Point accordingly
      If udtSetting.ShoulderPoint = 0 Then
        ' This mirrors the neck split: FShoulderPoint becomes -ShoulderPoint and BShoulderPoint
        ' becomes ShoulderPoint. For example, 0.25 gives front -0.25 and back 0.25. Both offsets
        ' are written before the modComboSettings calls below run.
        udtSetting.FShoulderPoint = 0
        udtSetting.BShoulderPoint = 0
      ElseIf udtSetting.ShoulderPoint > 0 Then
        udtSetting.FShoulderPoint = -udtSetting.ShoulderPoint
        udtSetting.BShoulderPoint = udtSetting.ShoulderPoint
      ElseIf udtSetting.ShoulderPoint < 0 Then
        udtSetting.FShoulderPoint = Math.Abs(udtSetting.ShoulderPoint)
        udtSetting.BShoulderPoint = udtSetting.ShoulderPoint
      End If
      'Call the extended versions.
      modComboSettings.SetComboShoulderHeight()
      modComboSettings.SetComboShoulderPoint()
      modComboSettings.SetComboNeckPoint()

      ' The pocket enabling runs only after all pocket styles, sizes and LPockets buttons have
      ' been loaded.
      EnablePocketSettings()
      ' 2/16/05 Allow lower pocket setting without requiring pockets otherwise.
      EnableLowerPockets()
      'Update gbLoadStyle Global.
      SetStyleOptions("Style")
      ' This reset sits after SetStyleOptions, so that call still runs with gbLoadStyle True.
      gbLoadStyle = False

    Catch ex As Exception
      gbLoadStyle = False
      ' The error is logged under this method's name and not rethrown, so the caller carries on
      ' with a partly filled screen.
      GeneralErrorNoDialog(MethodBase.GetCurrentMethod().Name, ex)
    End Try

  End Sub

End Module
