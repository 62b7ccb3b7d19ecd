' modLoadControls routines of modLoadControls.4.vb that 004 also compile (linked).
Imports DevExpress.XtraEditors

Partial Module modLoadControls

	''' <summary>
	''' Fills the jacket style form from the current udtSetting, udtStyle, udtStyleText and udtMeas
	''' values; most lengths are multiplied by udtGlobal.dUnits and passed through RoundNum before
	''' display. Any exception ends the load early and is reported through GeneralErrorNoDialog
	''' rather than passed to the caller.
	''' </summary>
	Friend Sub LoadJacketControls()
		Try

			' gbLoadStyle stays True for the whole fill and is cleared on both the normal path and
			' the Catch path, so no way out of this routine leaves it set.
			gbLoadStyle = True

			' The spin edits take the stored values through ToString as they are, with no dUnits
			' scaling or rounding, unlike the combo boxes below.
			cmbStretch.SelectedIndex = udtSetting.StretchType
			seFNeckUpDown.Text = udtSetting.FNeckHeight.ToString
			seFNeckLeftRight.Text = udtSetting.FNeckWidth.ToString
			seBNeckUpDown.Text = udtSetting.BNeckHeight.ToString
			seBNeckLeftRight.Text = udtSetting.BNeckWidth.ToString
			seFArmUpDown.Text = udtSetting.FChestLevel.ToString
			seFArmLeftRight.Text = udtSetting.FChestWidth.ToString
			seBArmUpDown.Text = udtSetting.BChestLevel.ToString
			seBArmLeftRight.Text = udtSetting.BChestWidth.ToString

			' Each length is shown in display units: stored value times udtGlobal.dUnits, then
			' RoundNum. For example, a stored 2 with a dUnits of 3 is shown as RoundNum(6).
			cmbButton.Text = RoundNum(udtSetting.ButtonWidth * udtGlobal.dUnits).ToString
			cmbFNeckDepth.Text = RoundNum(udtSetting.FNeckDepth * udtGlobal.dUnits).ToString
			cmbBNeckDepth.Text = RoundNum(udtSetting.BNeckDepth * udtGlobal.dUnits).ToString
			cmbNeckWidth.Text = RoundNum(udtSetting.NeckWidth * udtGlobal.dUnits).ToString
			cmbArmhole.Text = RoundNum(udtSetting.ArmDropSetting * udtGlobal.dUnits).ToString
			cmbNeckPoint.Text = RoundNum(udtSetting.NeckPoint * udtGlobal.dUnits).ToString
			' Cb is rounded to a whole number by CInt before FinLength is added, and the scaled
			' sum is rounded again. For example, Cb 15.6 becomes 16; adding FinLength 2.3 gives
			' 18.3, and with dUnits 1 the box shows 18. CInt rounds halves to even, so 16.5
			' becomes 16.
			cmbLength.Text = CInt((CInt(udtMeas.Cb) + udtSetting.FinLength) * udtGlobal.dUnits).ToString
			' Flare uses CInt instead of RoundNum, so it is always shown as a whole number.
			cmbFlare.Text = CInt(udtSetting.HemFlare * udtGlobal.dUnits).ToString
			cmbCfExtension.Text = RoundNum(udtSetting.CfExtension * udtGlobal.dUnits).ToString
			cmbCbExtension.Text = RoundNum(udtSetting.CbExtension * udtGlobal.dUnits).ToString

			cmbShoulderDartPos.Text = RoundNum(udtSetting.ShoulderDartPos * udtGlobal.dUnits).ToString
			cmbShoulderLength.Text = RoundNum(udtSetting.ShoulderLength * udtGlobal.dUnits).ToString
			cmbShoulderPoint.Text = RoundNum(udtSetting.ShoulderPoint * udtGlobal.dUnits).ToString
			cmbShoulderHeight.Text = RoundNum(udtSetting.ShoulderHeight * udtGlobal.dUnits).ToString

			' These check boxes are set only when the control exists; a Nothing control is skipped
			' instead of raising an error.
			If chkFWaistPleats IsNot Nothing Then chkFWaistPleats.Checked = udtStyle.FWaistPleats
			If chkBWaistPleats IsNot Nothing Then chkBWaistPleats.Checked = udtStyle.BWaistPleats
			cmbFTorsoDartPosition.Text = RoundNum(udtSetting.FTorsoDartPosition * udtGlobal.dUnits).ToString
			cmbBTorsoDartPosition.Text = RoundNum(udtSetting.BTorsoDartPosition * udtGlobal.dUnits).ToString

			cmbFLDartLength.Text = RoundNum(udtSetting.LFDartLength * udtGlobal.dUnits).ToString
			cmbBLDartLength.Text = RoundNum(udtSetting.LBDartLength * udtGlobal.dUnits).ToString
			cmbFUDartLength.Text = RoundNum(udtSetting.UFDartLength * udtGlobal.dUnits).ToString
			cmbBUDartLength.Text = RoundNum(udtSetting.UBDartLength * udtGlobal.dUnits).ToString

			cmbSeams.Text = GetSeamsByUnits()
			cmbHemWidth.Text = RoundNum(udtSetting.HemWidth * udtGlobal.dUnits).ToString
			cmbFacings.Text = RoundNum(udtSetting.FacingWidth * udtGlobal.dUnits).ToString

			If chkCbBoxPleat IsNot Nothing Then chkCbBoxPleat.Checked = udtStyle.CbBoxPleat
			If chkBKickPleat IsNot Nothing Then chkBKickPleat.Checked = udtStyle.BKickPleat
			If chkBeltBack IsNot Nothing Then chkBeltBack.Checked = udtStyle.BeltedBack
			If chkBeltFront IsNot Nothing Then chkBeltFront.Checked = udtStyle.BeltedFront
			If chkWaistCasing IsNot Nothing Then chkWaistCasing.Checked = udtStyle.Casing

			' Kick pleat height, like flare, is shown as a CInt whole number.
			cmbKickPleat.Text = CInt(udtSetting.KickPleatHeight * udtGlobal.dUnits).ToString
			cmbBeltWidth.Text = RoundNum(udtSetting.BeltWidth * udtGlobal.dUnits).ToString

			cmbSleeveHemWidth.Text = RoundNum(udtSetting.SleeveHemWidth * udtGlobal.dUnits).ToString
			cmbSleeveElbowCir.Text = RoundNum(udtSetting.SleeveElbowCir * udtGlobal.dUnits).ToString
			cmbSleeveElbowDepth.Text = RoundNum(udtSetting.SleeveElbowDepth * udtGlobal.dUnits).ToString

			cmbLapelWidth.Text = RoundNum(udtSetting.LapelWidth * udtGlobal.dUnits).ToString
			' LapelAngle is rounded but not multiplied by dUnits, so it does not change with the
			' unit setting.
			cmbLapelAngle.Text = RoundNum(udtSetting.LapelAngle).ToString
			cmbNotchPoint.Text = RoundNum(udtSetting.NotchPoint * udtGlobal.dUnits).ToString
			cmbChestEase.Text = RoundNum(udtSetting.ChestEase * udtGlobal.dUnits).ToString
			cmbWaistEase.Text = RoundNum(udtSetting.WaistEase * udtGlobal.dUnits).ToString
			cmbHipEase.Text = RoundNum(udtSetting.HipEase * udtGlobal.dUnits).ToString

			cmbSideArmPoint.Text = RoundNum(udtSetting.SideArmPoint * udtGlobal.dUnits).ToString
			cmbCollarPoints.Text = RoundNum(udtSetting.CollarPoint * udtGlobal.dUnits).ToString
			cmbCollarSpread.Text = RoundNum(udtSetting.CollarSpread * udtGlobal.dUnits).ToString
			cmbCollar.Text = RoundNum(udtSetting.CollarWidth * udtGlobal.dUnits).ToString
			cmbCollarBandWidth.Text = RoundNum(udtSetting.CollarBandWidth * udtGlobal.dUnits).ToString
			cmbCollarBandHeight.Text = RoundNum(udtSetting.CollarBandHeight * udtGlobal.dUnits).ToString
			cmbNotchWidth.Text = RoundNum(udtSetting.NotchWidth * udtGlobal.dUnits).ToString
			cmbNotchDepth.Text = RoundNum(udtSetting.NotchDepth * udtGlobal.dUnits).ToString
			' NotchAngle is neither scaled nor rounded.
			cmbNotchAngle.Text = udtSetting.NotchAngle.ToString
			cmbPeakDepth.Text = RoundNum(udtSetting.PeakDepth * udtGlobal.dUnits).ToString
			cmbLPocketHeight.Text = RoundNum(udtSetting.LPocketHeight * udtGlobal.dUnits).ToString

			cmbSleeveLength.Text = RoundNum(udtSetting.SleeveLength * udtGlobal.dUnits).ToString
			cmbSleeveCuffWidth.Text = RoundNum(udtSetting.SleeveCuffWidth * udtGlobal.dUnits).ToString
			cmbSleeveCuffLength.Text = RoundNum(udtSetting.SleeveCuffLength * udtGlobal.dUnits).ToString
			cmbSleeveHemCir.Text = RoundNum(udtSetting.SleeveHemCir * udtGlobal.dUnits).ToString
			cmbSleeveCapHeight.Text = RoundNum(udtSetting.SleeveCapHeight * udtGlobal.dUnits).ToString
			cmbSleeveGathers.Text = RoundNum(udtSetting.SleeveGathers * udtGlobal.dUnits).ToString
			cmbSleeveFlare.Text = CInt(udtSetting.SleeveFlare * udtGlobal.dUnits).ToString
			cmbSleevePleatWidth.Text = RoundNum(udtSetting.SleevePleatWidth * udtGlobal.dUnits).ToString

			' The cap ease label comes from the module-level gdCapDiff, not from udtSetting, and
			' is scaled the same way as the lengths.
			lblCapEase.Text = RoundNum(gdCapDiff * udtGlobal.dUnits).ToString

			If chkCollarBand IsNot Nothing Then chkCollarBand.Checked = udtStyle.CollarBand

			' List boxes are selected by the stored style text, not by an index, so the selection
			' follows the item's name wherever it sits in the list.
			lstMainStyles.SelectedItem = udtStyleText.UStyle
			lstFNeckStyles.SelectedItem = udtStyleText.FNeckline

			' Each radio-button array is indexed by the stored style code, and only an existing
			' element is checked. A code beyond the array's bounds throws, which jumps to Catch
			' and skips every later line, including the neck/shoulder split and SetStyleOptions.
			If BNeckBtns(udtStyle.BNeckline) IsNot Nothing Then BNeckBtns(udtStyle.BNeckline).Checked = True

			If YokeStyleBtns(udtStyle.YokeStyle) IsNot Nothing Then YokeStyleBtns(udtStyle.YokeStyle).Checked = True
			If YokeSeamBtns(udtStyle.YokeSeam) IsNot Nothing Then YokeSeamBtns(udtStyle.YokeSeam).Checked = True
			If WaistFitBtns(udtStyle.WaistFit) IsNot Nothing Then WaistFitBtns(udtStyle.WaistFit).Checked = True

			If UClosureBtns(udtStyle.UClosure) IsNot Nothing Then UClosureBtns(udtStyle.UClosure).Checked = True
			If BClosureBtns(udtStyle.BClosure) IsNot Nothing Then BClosureBtns(udtStyle.BClosure).Checked = True

			If UFDartBtns(udtStyle.FDarts) IsNot Nothing Then UFDartBtns(udtStyle.FDarts).Checked = True
			If UBDartBtns(udtStyle.BDarts) IsNot Nothing Then UBDartBtns(udtStyle.BDarts).Checked = True

			If FTorsoDartBtns(udtStyle.NumFTorsoDarts) IsNot Nothing Then FTorsoDartBtns(udtStyle.NumFTorsoDarts).Checked = True
			If BTorsoDartBtns(udtStyle.NumBTorsoDarts) IsNot Nothing Then BTorsoDartBtns(udtStyle.NumBTorsoDarts).Checked = True

			If HemShapeBtns(udtStyle.HemShape) IsNot Nothing Then HemShapeBtns(udtStyle.HemShape).Checked = True
			If HemBtns(udtStyle.HemlineTreatment) IsNot Nothing Then HemBtns(udtStyle.HemlineTreatment).Checked = True
			If HemSweepBtns(udtStyle.HemlineSweep) IsNot Nothing Then HemSweepBtns(udtStyle.HemlineSweep).Checked = True
			If GodetStyleBtns(udtStyle.GodetStyle) IsNot Nothing Then GodetStyleBtns(udtStyle.GodetStyle).Checked = True
			If MidriffBtns(udtStyle.MidriffStyle) IsNot Nothing Then MidriffBtns(udtStyle.MidriffStyle).Checked = True

			If CbStyleBtns(udtStyle.CbBackStyle) IsNot Nothing Then CbStyleBtns(udtStyle.CbBackStyle).Checked = True
			If JacketLengthBtns(udtStyle.SheathLenOption) IsNot Nothing Then JacketLengthBtns(udtStyle.SheathLenOption).Checked = True
			If LiningBtns(udtStyle.Lining) IsNot Nothing Then LiningBtns(udtStyle.Lining).Checked = True

			lstCollarStyles.SelectedItem = udtStyleText.CollarStyle

			If CollarRollBtns(udtStyle.CollarRollType) IsNot Nothing Then CollarRollBtns(udtStyle.CollarRollType).Checked = True
			If CollarStyleBtns(udtStyle.CollarStyleLine) IsNot Nothing Then CollarStyleBtns(udtStyle.CollarStyleLine).Checked = True
			If LapelBtns(udtStyle.LapelStyle) IsNot Nothing Then LapelBtns(udtStyle.LapelStyle).Checked = True

			If LapelShapeBtns(udtStyle.LapelShape) IsNot Nothing Then LapelShapeBtns(udtStyle.LapelShape).Checked = True

			' The notch shape goes to one of two button arrays: CollarNotchBtns when FNeckline is
			' 11, CollarShawlNotchBtns when it is 12. Any other neckline leaves both arrays
			' untouched.
			If udtStyle.FNeckline = 11 Then
				If CollarNotchBtns(udtStyle.NotchShape) IsNot Nothing Then CollarNotchBtns(udtStyle.NotchShape).Checked = True
			ElseIf udtStyle.FNeckline = 12 Then
				If CollarShawlNotchBtns(udtStyle.NotchShape) IsNot Nothing Then CollarShawlNotchBtns(udtStyle.NotchShape).Checked = True
			End If

			If LPockets(udtStyle.LPocket) IsNot Nothing Then LPockets(udtStyle.LPocket).Checked = True

			' Pocket combos are indexed 1 to 8 and take the stored style number directly as
			' SelectedIndex.
			cmbPocket(1).SelectedIndex = udtStyle.Pocket1
			cmbPocket(2).SelectedIndex = udtStyle.Pocket2
			cmbPocket(3).SelectedIndex = udtStyle.Pocket3
			cmbPocket(4).SelectedIndex = udtStyle.Pocket4
			cmbPocket(5).SelectedIndex = udtStyle.Pocket5
			cmbPocket(6).SelectedIndex = udtStyle.Pocket6
			cmbPocket(7).SelectedIndex = udtStyle.Pocket7
			cmbPocket(8).SelectedIndex = udtStyle.Pocket8

			' Pocket heights and widths are scaled and rounded like the other lengths, one entry
			' per pocket slot 1 to 8.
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

			lstSleeveStyles.SelectedItem = udtStyleText.SleeveStyle
			lstSleeveCuffStyles.SelectedItem = udtStyleText.SleeveCuff

			If SleeveSeamBtns(udtStyle.SleeveSeam) IsNot Nothing Then SleeveSeamBtns(udtStyle.SleeveSeam).Checked = True
			If SleeveHemShapeBtns(udtStyle.SleeveHemShape) IsNot Nothing Then SleeveHemShapeBtns(udtStyle.SleeveHemShape).Checked = True
			If SleevePlacketBtns(udtStyle.SleevePlacket) IsNot Nothing Then SleevePlacketBtns(udtStyle.SleevePlacket).Checked = True
			If SleeveLengthBtns(udtStyle.SleeveLenOption) IsNot Nothing Then SleeveLengthBtns(udtStyle.SleeveLenOption).Checked = True
			If SleeveGodetBtns(udtStyle.SleeveGodetStyle) IsNot Nothing Then SleeveGodetBtns(udtStyle.SleeveGodetStyle).Checked = True

			' Derives the front and back neck points from the single NeckPoint value and writes
			' them back into udtSetting, so loading changes the settings as well as the form. In
			' every branch the front value is the negation of NeckPoint and the back value equals
			' it. For example, 0.5 gives front -0.5 and back 0.5, and -0.5 gives front 0.5 and
			' back -0.5. The combo box already showed NeckPoint itself, so this does not change
			' what cmbNeckPoint displays.
			If udtSetting.NeckPoint = 0 Then
				udtSetting.FNeckPoint = 0
				udtSetting.BNeckPoint = 0
			ElseIf udtSetting.NeckPoint > 0 Then
				udtSetting.FNeckPoint = -udtSetting.NeckPoint
				udtSetting.BNeckPoint = udtSetting.NeckPoint
			ElseIf udtSetting.NeckPoint < 0 Then
				udtSetting.FNeckPoint = Math.Abs(udtSetting.NeckPoint)
				udtSetting.BNeckPoint = udtSetting.NeckPoint
			End If

			' The same split for the shoulder point: 1 gives front -1 and back 1, and 0 gives 0
			' for both.
			If udtSetting.ShoulderPoint = 0 Then
				udtSetting.FShoulderPoint = 0
				udtSetting.BShoulderPoint = 0
			ElseIf udtSetting.ShoulderPoint > 0 Then
				udtSetting.FShoulderPoint = -udtSetting.ShoulderPoint
				udtSetting.BShoulderPoint = udtSetting.ShoulderPoint
			ElseIf udtSetting.ShoulderPoint < 0 Then
				udtSetting.FShoulderPoint = Math.Abs(udtSetting.ShoulderPoint)
				udtSetting.BShoulderPoint = udtSetting.ShoulderPoint
			End If

			' These run only after the front/back split above, so the derived values are already
			' stored in udtSetting when they are called.
			SetComboShoulderHeight()
			SetComboShoulderPoint()
			SetComboNeckPoint()

			' Called after all eight pocket combos have been filled, so it sees the loaded pocket
			' selections.
			EnablePocketSettings()

			' Called last, while gbLoadStyle is still True; the flag is cleared only after it
			' returns.
			SetStyleOptions("Style")

			gbLoadStyle = False

		Catch ex As Exception
			' The flag is cleared here too because the exception may have skipped the reset at the
			' end of the Try block.
			gbLoadStyle = False
			' The routine's own name is taken by reflection and passed to GeneralErrorNoDialog
			' with the exception. Nothing is rethrown, so the caller returns normally with the
			' form only partly filled.
			Dim strProcName As String = System.Reflection.MethodBase.
				GetCurrentMethod().Name
			GeneralErrorNoDialog(strProcName, ex)
		End Try
	End Sub

End Module
