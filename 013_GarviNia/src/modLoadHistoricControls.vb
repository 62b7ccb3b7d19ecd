''' <summary>
''' Copies the stored style, measurement and accessory settings into the historic-style form
''' controls, then applies style-dependent options. Measurement values are scaled by
''' udtGlobal.dUnits for display, style names are selected in list controls, and enumerated style
''' values index arrays of buttons so the matching one is checked. SetHistoricStyleOptions("Style")
''' runs last, after every control holds its loaded value. The gbLoadStyle flag stays raised for the
''' whole sequence, and any exception is reported through GeneralError.
''' </summary>
Module modLoadHistoricControls

    ''' <summary>
    ''' Reads the udtSetting, udtMeas, udtAccess, udtStyle and udtStyleText structures and writes
    ''' only to controls and gbLoadStyle.
    ''' </summary>
    Friend Sub LoadHistoricStyleControls()
        'Load Historic Style Controls with Style from Library
        Try
            ' Raised before any control is written and lowered after SetHistoricStyleOptions or on error,
            ' so code reading gbLoadStyle during these assignments sees a style load rather than a
            ' user edit.
            gbLoadStyle = True
            'Main Screen
            seFNeckUpDown.Text = udtSetting.FNeckHeight.ToString
            ' These neck and arm position values, like the front neck height above, are written
            ' exactly as stored, without the dUnits scaling used by the combo boxes below.
            seFNeckLeftRight.Text = udtSetting.FNeckWidth.ToString
            seBNeckUpDown.Text = udtSetting.BNeckHeight.ToString
            seBNeckLeftRight.Text = udtSetting.BNeckWidth.ToString
            seFArmUpDown.Text = udtSetting.FChestLevel.ToString
            seFArmLeftRight.Text = udtSetting.FChestWidth.ToString
            seBArmUpDown.Text = udtSetting.BChestLevel.ToString
            seBArmLeftRight.Text = udtSetting.BChestWidth.ToString
            ' The seam allowance text comes from a helper instead of the inline scaling used for
            ' the other measurements.
            cmbSeams.Text = GetSeamsByUnits()
            ' Each stored value is multiplied by dUnits and passed through RoundNum before
            ' display; with dUnits of 2, a stored 1.5 is shown as RoundNum(3).
            cmbChestEase.Text = RoundNum(udtSetting.ChestEase * udtGlobal.dUnits).ToString
            cmbWaistEase.Text = RoundNum(udtSetting.WaistEase * udtGlobal.dUnits).ToString
            cmbHipEase.Text = RoundNum(udtSetting.HipEase * udtGlobal.dUnits).ToString
            cmbCrotchEase.Text = RoundNum(udtSetting.CrotchEase * udtGlobal.dUnits).ToString
            cmbFNeckDepth.Text = RoundNum(udtSetting.FNeckDepth * udtGlobal.dUnits).ToString
            cmbBNeckDepth.Text = RoundNum(udtSetting.BNeckDepth * udtGlobal.dUnits).ToString
            cmbNeckWidth.Text = RoundNum(udtSetting.NeckWidth * udtGlobal.dUnits).ToString
            cmbCollar.Text = RoundNum(udtSetting.CollarWidth * udtGlobal.dUnits).ToString
            cmbShoulderLength.Text = RoundNum(udtSetting.ShoulderLength * udtGlobal.dUnits).ToString
            cmbShoulderPoint.Text = RoundNum(udtSetting.ShoulderPoint * udtGlobal.dUnits).ToString
            cmbShoulderHeight.Text = RoundNum(udtSetting.ShoulderHeight * udtGlobal.dUnits).ToString
            cmbArmhole.Text = RoundNum(udtSetting.ArmDropSetting * udtGlobal.dUnits).ToString
            cmbRaiseWaist.Text = RoundNum(udtSetting.RaiseWaist * udtGlobal.dUnits).ToString
            cmbButton.Text = RoundNum(udtSetting.ButtonWidth * udtGlobal.dUnits).ToString
            cmbBodiceGathers.Text = RoundNum(udtSetting.BodiceGathers * udtGlobal.dUnits).ToString
            cmbSkirtGathers.Text = RoundNum(udtSetting.SkirtGathers * udtGlobal.dUnits).ToString
            ' Bodice length is the centre-back measurement plus the finished-length setting, and
            ' CInt rounds half to even: 16 + 1.25 = 17.25, times 2 is 34.5, which displays as 34.
            cmbBodiceLength.Text = CInt((udtMeas.Cb + udtSetting.FinLength) * udtGlobal.dUnits).ToString
            cmbSkirtLength.Text = RoundNum(udtSetting.SkirtFinLength * udtGlobal.dUnits).ToString
            txtTrainLength.Text = RoundNum(udtSetting.TrainLength * udtGlobal.dUnits).ToString
            ' Here CDbl keeps full precision instead of rounding, so a scaled value such as 3.3333
            ' appears with all its digits.
            cmbCfLength.Text = CDbl(udtSetting.CfLength * udtGlobal.dUnits).ToString
            cmbFlare.Text = RoundNum(udtSetting.HemFlare * udtGlobal.dUnits).ToString
            cmbGodetWidth.Text = RoundNum(udtSetting.GodetWidth * udtGlobal.dUnits).ToString
            cmbGodetHeight.Text = RoundNum(udtSetting.GodetHeight * udtGlobal.dUnits).ToString
            cmbCfWaistDepth.Text = RoundNum(udtSetting.CfWaistDepth * udtGlobal.dUnits).ToString
            cmbCbWaistDepth.Text = RoundNum(udtSetting.CbWaistDepth * udtGlobal.dUnits).ToString
            cmbFUDartLength.Text = RoundNum(udtSetting.UFDartLength * udtGlobal.dUnits).ToString
            cmbFLDartLength.Text = RoundNum(udtSetting.LFDartLength * udtGlobal.dUnits).ToString
            txtSleeveLength.Text = RoundNum(udtSetting.SleeveLength * udtGlobal.dUnits).ToString
            txtSleeveHemCir.Text = RoundNum(udtSetting.SleeveHemCir * udtGlobal.dUnits).ToString
            cmbSleeveCapHeight.Text = RoundNum(udtSetting.SleeveCapHeight * udtGlobal.dUnits).ToString
            cmbSleeveElbowDepth.Text = RoundNum(udtSetting.SleeveElbowDepth * udtGlobal.dUnits).ToString
            cmbSleeveElbowCir.Text = RoundNum(udtSetting.SleeveElbowCir * udtGlobal.dUnits).ToString
            cmbSleeveFlare.Text = RoundNum(udtSetting.SleeveFlare * udtGlobal.dUnits).ToString
            cmbSleeveCuffLength.Text = RoundNum(udtSetting.SleeveCuffLength * udtGlobal.dUnits).ToString
            cmbSleeveCuffWidth.Text = RoundNum(udtSetting.SleeveCuffWidth * udtGlobal.dUnits).ToString
            ' The accessory dimensions come from udtAccess instead of udtSetting but are scaled
            ' the same way.
            cmbALength.Text = RoundNum(udtAccess.Length * udtGlobal.dUnits).ToString
            cmbAWidth.Text = RoundNum(udtAccess.Width * udtGlobal.dUnits).ToString
            cmbACircum.Text = RoundNum(udtAccess.Circum * udtGlobal.dUnits).ToString
            cmbAHeight.Text = RoundNum(udtAccess.Height * udtGlobal.dUnits).ToString
            cmbADepth.Text = RoundNum(udtAccess.Depth * udtGlobal.dUnits).ToString
            cmbRuffleWidth.Text = RoundNum(udtSetting.RuffleWidth * udtGlobal.dUnits).ToString
            cmbRuffleGathers.Text = RoundNum(udtSetting.RuffleGathers * udtGlobal.dUnits).ToString
            ' The zipper combo is written only when it exists; otherwise the step is skipped.
            If Not cmbZipperType Is Nothing Then cmbZipperType.Text = GetZipperType()
            'Styles
            lstMainStyles.SelectedItem = udtStyleText.UStyle
            lstSleeveStyles.SelectedItem = udtStyleText.SleeveStyle
            lstSleeveCuffStyles.SelectedItem = udtStyleText.SleeveCuff
            lstCollarStyles.SelectedItem = udtStyleText.CollarStyle
            ' Each stored closure or style value is used as an index into its button array, and
            ' only a non-Nothing entry is checked; an index outside the array throws, and the
            ' Catch block handles it.
            If Not UClosureBtns(udtStyle.UClosure) Is Nothing Then UClosureBtns(udtStyle.UClosure).Checked = True
            If Not BClosureBtns(udtStyle.BClosure) Is Nothing Then BClosureBtns(udtStyle.BClosure).Checked = True
            If Not HemSweepBtns(udtStyle.HemlineSweep) Is Nothing Then HemSweepBtns(udtStyle.HemlineSweep).Checked = True
            If Not CorsetTabBtns(udtStyle.CorsetTabs) Is Nothing Then CorsetTabBtns(udtStyle.CorsetTabs).Checked = True
            If Not FNeckBtns(udtStyle.FNeckline) Is Nothing Then FNeckBtns(udtStyle.FNeckline).Checked = True
            If Not NeckFinishBtns(udtStyle.NeckFinish) Is Nothing Then NeckFinishBtns(udtStyle.NeckFinish).Checked = True
            If Not SleeveSeamBtns(udtStyle.SleeveSeam) Is Nothing Then SleeveSeamBtns(udtStyle.SleeveSeam).Checked = True
            ' The lacing adjustment check box mirrors the stored Boolean directly.
            If Not chkLacingAdj Is Nothing Then chkLacingAdj.Checked = udtStyle.LacingAdj
            ' This runs after every control is filled and while gbLoadStyle is still True, so the
            ' option logic sees the complete loaded style.
            SetHistoricStyleOptions("Style")
            gbLoadStyle = False
        Catch ex As Exception
            ' The flag is lowered before the error is reported so that later edits are not treated
            ' as part of a style load.
            gbLoadStyle = False
            ' The running method's name is read through reflection and passed to GeneralError
            ' together with the exception.
            Dim strCurrentProcedureName As String = Reflection.MethodBase.GetCurrentMethod.Name
            GeneralError(strCurrentProcedureName, ex)
        End Try
    End Sub

End Module
