' Copies the loaded style and measurement settings into the form's controls, once for skirts and
' once for accessories. Each stored measurement is multiplied by udtGlobal.dUnits and then shown
' through RoundNum, or through CInt where a whole number is shown. Both routines set the shared
' flag gbLoadStyle to True before writing any control and clear it after the final
' SetStyleOptions("Style") call. The flag is also cleared on any exception, and the routine's name
' and the exception go to GeneralError. The order is fixed: values first, then pocket enabling,
' then the style refresh.
Imports DevExpress.XtraEditors

Partial Module modLoadControls

#Region "Menu Routines"
#Region "Skirt Routines"
    ''' <summary>
    ''' Reads udtSetting for the measurements and udtStyle and udtStyleText for the chosen options.
    ''' Each control is written in sequence, so a failure partway leaves every later control holding
    ''' its previous value.
    ''' </summary>
    Friend Sub LoadSkirtControls()
        '=============================================================================================
        'This routine is used by LoadMenuValues to set Skirt style options from Skirt style file.
        '=============================================================================================
        Try

            'Reset Style Flag
            gbLoadStyle = True

            '==================Fullness Pane=================
            cmbSeams.Text = GetSeamsByUnits()
            ' Measurements are stored unscaled and converted for display here; with a dUnits of
            ' 10, for example, a HemWidth of 1.5 becomes 15 before RoundNum formats it.
            cmbHemWidth.Text = RoundNum(udtSetting.HemWidth * udtGlobal.dUnits).ToString
            cmbFacings.Text = RoundNum(udtSetting.FacingWidth * udtGlobal.dUnits).ToString
            cmbHipDepth.Text = RoundNum(udtSetting.HipDepth * udtGlobal.dUnits).ToString
            ' CInt shows a whole number and rounds halves to the nearest even integer, so a scaled
            ' 2.5 displays as "2" and 3.5 as "4".
            cmbFlareDepth.Text = CInt(udtSetting.FlareDepth * udtGlobal.dUnits).ToString
            '===============Top Pleat Style Pane================
            chkCfBoxPleat.Checked = udtStyle.CFBoxPleat
            chkCbBoxPleat.Checked = udtStyle.CbBoxPleat
            chkFKickPleat.Checked = udtStyle.FKickPleat
            chkBKickPleat.Checked = udtStyle.BKickPleat
            chkSfBoxPleat.Checked = udtStyle.SsBoxPleat
            ' KickPleatHeight is shown as a whole number through CInt, like FlareDepth, rather
            ' than through RoundNum.
            cmbKickPleat.Text = CInt((udtSetting.KickPleatHeight) * udtGlobal.dUnits).ToString
            '==================Lining Yoke=====================================================
            cmbLYokeDepth.Text = RoundNum(udtSetting.LYokeDepth * udtGlobal.dUnits).ToString
            '=====================Box Pleat and Flounces========================================
            cmbSsMove.Text = RoundNum(udtSetting.SSMove * udtGlobal.dUnits).ToString
            '=====================Pleat and Flounces============================================
            cmbCfDrop.Text = RoundNum(udtSetting.CfDrop * udtGlobal.dUnits).ToString
            cmbCbDrop.Text = RoundNum(udtSetting.CbDrop * udtGlobal.dUnits).ToString
            cmbSsDrop.Text = RoundNum(udtSetting.SsDrop * udtGlobal.dUnits).ToString
            '=================Low Waist Group===================================================
            cmbLowWaist.Text = RoundNum(udtSetting.LowWaist * udtGlobal.dUnits).ToString
            ' The finished length is shown as a whole number through CInt, so any fraction left
            ' after scaling is dropped by rounding.
            cmbLength.Text = CInt(udtSetting.FinLength * udtGlobal.dUnits).ToString
            '================Waistband Group================================
            cmbWaistband.Text = RoundNum(udtSetting.WaistbandWidth * udtGlobal.dUnits).ToString
            cmbButton.Text = RoundNum(udtSetting.ButtonWidth * udtGlobal.dUnits).ToString
            ' GetZipperType is called only when the zipper combo exists; otherwise the zipper
            ' setting is not shown at all.
            If Not cmbZipperType Is Nothing Then cmbZipperType.Text = GetZipperType()
            '===============Hem_Header Group=================================================
            cmbFlare.Text = CInt(udtSetting.HemFlare * udtGlobal.dUnits).ToString
            cmbPleatWidth.Text = RoundNum(udtSetting.PleatWidth * udtGlobal.dUnits).ToString
            ' NumPleats is a count, so it is copied without the unit factor.
            cmbNumPleats.Text = udtStyle.NumPleats.ToString
            cmbSkirtGathers.Text = RoundNum(udtSetting.SkirtGathers * udtGlobal.dUnits).ToString
            cmbGodetHeight.Text = RoundNum(udtSetting.GodetHeight * udtGlobal.dUnits).ToString
            cmbGodetWidth.Text = RoundNum(udtSetting.GodetWidth * udtGlobal.dUnits).ToString
            cmbRuffleWidth.Text = RoundNum(udtSetting.RuffleWidth * udtGlobal.dUnits).ToString
            cmbRuffleGathers.Text = RoundNum(udtSetting.RuffleGathers * udtGlobal.dUnits).ToString
            ' FrontHemDepth is another value shown as a whole number through CInt.
            cmbFHemDepth.Text = CInt(udtSetting.FrontHemDepth * udtGlobal.dUnits).ToString
            '==================Darts Group===================================================
            cmbFLDartLength.Text = RoundNum(udtSetting.LFDartLength * udtGlobal.dUnits).ToString
            cmbBLDartLength.Text = RoundNum(udtSetting.LBDartLength * udtGlobal.dUnits).ToString
            cmbFDartPosition.Text = RoundNum(udtSetting.FDartPosition * udtGlobal.dUnits).ToString
            cmbBDartPosition.Text = RoundNum(udtSetting.BDartPosition * udtGlobal.dUnits).ToString
            '=================Ease Group=====================================================
            cmbWaistEase.Text = RoundNum(udtSetting.WaistEase * udtGlobal.dUnits).ToString
            cmbHipEase.Text = RoundNum(udtSetting.HipEase * udtGlobal.dUnits).ToString

            cmbLPocketHeight.Text = RoundNum(udtSetting.LPocketHeight * udtGlobal.dUnits).ToString
            cmbPktOpen.Text = RoundNum(udtSetting.PktOpen * udtGlobal.dUnits).ToString
            cmbPktDepth.Text = RoundNum(udtSetting.PktDepth * udtGlobal.dUnits).ToString
            cmbPktBag.Text = RoundNum(udtSetting.BagDepth * udtGlobal.dUnits).ToString
            '===================Radio Buttons============================
            lstMainStyles.SelectedItem = udtStyleText.LStyle
            ' Each button collection is indexed by the stored option number, so an LWaist of 3
            ' checks WaistBtns(3). The Nothing test skips slots that hold no button. An index the
            ' collection cannot hold raises an exception, which the Catch below handles.
            If Not WaistBtns(udtStyle.LWaist) Is Nothing Then WaistBtns(udtStyle.LWaist).Checked = True
            If Not LClosureBtns(udtStyle.LClosure) Is Nothing Then LClosureBtns(udtStyle.LClosure).Checked = True
            If Not InsetBtns(udtStyle.InsetPleats) Is Nothing Then InsetBtns(udtStyle.InsetPleats).Checked = True
            If Not SkirtYokeBtns(udtStyle.LYoke) Is Nothing Then SkirtYokeBtns(udtStyle.LYoke).Checked = True
            If Not SkirtLengthBtns(udtStyle.SkirtLenOption) Is Nothing Then SkirtLengthBtns(udtStyle.SkirtLenOption).Checked = True
            If Not HemSweepBtns(udtStyle.HemlineSweep) Is Nothing Then HemSweepBtns(udtStyle.HemlineSweep).Checked = True
            If Not HemBtns(udtStyle.HemlineTreatment) Is Nothing Then HemBtns(udtStyle.HemlineTreatment).Checked = True
            If Not GodetStyleBtns(udtStyle.GodetStyle) Is Nothing Then GodetStyleBtns(udtStyle.GodetStyle).Checked = True
            If Not TierBtns(udtStyle.NumTiers) Is Nothing Then TierBtns(udtStyle.NumTiers).Checked = True
            If Not GoreBtns(udtStyle.NumGores) Is Nothing Then GoreBtns(udtStyle.NumGores).Checked = True
            If Not WrapShapeBtns(udtStyle.SkirtWrapShape) Is Nothing Then WrapShapeBtns(udtStyle.SkirtWrapShape).Checked = True
            If Not SkirtFlounceBtns(udtStyle.SkirtFlounce) Is Nothing Then SkirtFlounceBtns(udtStyle.SkirtFlounce).Checked = True
            If Not HemShapeBtns(udtStyle.HemShape) Is Nothing Then HemShapeBtns(udtStyle.HemShape).Checked = True
            If Not FWaistDartBtns(udtStyle.NumFWaistDarts) Is Nothing Then FWaistDartBtns(udtStyle.NumFWaistDarts).Checked = True
            If Not BWaistDartBtns(udtStyle.NumBWaistDarts) Is Nothing Then BWaistDartBtns(udtStyle.NumBWaistDarts).Checked = True
            If Not LPockets(udtStyle.LPocket) Is Nothing Then LPockets(udtStyle.LPocket).Checked = True
            '================Pocket controls======================
            cmbPocket(1).SelectedIndex = udtStyle.Pocket1
            cmbPocket(2).SelectedIndex = udtStyle.Pocket2
            cmbPocket(3).SelectedIndex = udtStyle.Pocket3
            cmbPocket(4).SelectedIndex = udtStyle.Pocket4
            cmbPocket(5).SelectedIndex = udtStyle.Pocket5
            cmbPocket(6).SelectedIndex = udtStyle.Pocket6
            cmbPocket(7).SelectedIndex = udtStyle.Pocket7
            cmbPocket(8).SelectedIndex = udtStyle.Pocket8
            ' The pocket heights and widths for the same eight slots are scaled like every other
            ' measurement.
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
            ' The belt-loop box is optional, so it is written only when it exists.
            If Not chkBeltLoops Is Nothing Then chkBeltLoops.Checked = udtStyle.BeltLoops
            'Enable/Disable Pockets
            Call EnablePocketSettings()
            Call EnableLowerPockets()
            Call SetStyleOptions("Style")
            ' The flag stays True while SetStyleOptions runs. It is cleared after the refresh
            ' completes, or when loading fails.
            gbLoadStyle = False
        Catch ex As Exception
            gbLoadStyle = False
            ' GetCurrentMethod().Name passes "LoadSkirtControls" as the routine name, so the error
            ' report identifies which load failed.
            GeneralError(System.Reflection.MethodBase.GetCurrentMethod().Name, ex)
        End Try
    End Sub
#End Region

#Region "Accessories Routines"
    ''' <summary>
    ''' Fills the accessory dimensions from udtAccess and uses only pocket slots 1 and 5. Slot 1's
    ''' size comes from UPocketHeight and UPocketWidth, while slot 5 uses PktHeight5 and PktWidth5.
    ''' </summary>
    Friend Sub LoadAccessoriesControls()
        '=============================================================================================
        'This routine is used by LoadMenuValues to set Accessories style options from Accessories style file.
        '=============================================================================================
        Try

            'Reset Style Flag
            gbLoadStyle = True

            ' The seam text comes from GetSeamsByUnits, as in the skirt routine, instead of being
            ' scaled inline.
            cmbSeams.Text = GetSeamsByUnits()
            cmbALength.Text = RoundNum(udtAccess.Length * udtGlobal.dUnits).ToString
            cmbAWidth.Text = RoundNum(udtAccess.Width * udtGlobal.dUnits).ToString
            cmbAHeight.Text = RoundNum(udtAccess.Height * udtGlobal.dUnits).ToString
            cmbADepth.Text = RoundNum(udtAccess.Depth * udtGlobal.dUnits).ToString
            cmbACircum.Text = RoundNum(udtAccess.Circum * udtGlobal.dUnits).ToString
            cmbOpenHeight.Text = RoundNum(udtAccess.OpenHeight * udtGlobal.dUnits).ToString
            cmbOpenWidth.Text = RoundNum(udtAccess.OpenWidth * udtGlobal.dUnits).ToString

            ' Pocket slot 1 uses the upper-pocket size fields here, not PktHeight1 and PktWidth1
            ' as the skirt routine does.
            cmbPocketHeight(1).Text = RoundNum(udtSetting.UPocketHeight * udtGlobal.dUnits).ToString
            cmbPocketWidth(1).Text = RoundNum(udtSetting.UPocketWidth * udtGlobal.dUnits).ToString
            '===================Radio via Listbox Buttons============================
            lstMainStyles.SelectedItem = udtStyleText.UStyle
            '================Pocket controls======================
            cmbPocket(1).SelectedIndex = udtStyle.Pocket1
            ' Slot 5 is filled from the same fields the skirt routine uses for that slot.
            cmbPocket(5).SelectedIndex = udtStyle.Pocket5
            cmbPocketHeight(5).Text = RoundNum(udtSetting.PktHeight5 * udtGlobal.dUnits).ToString
            cmbPocketWidth(5).Text = RoundNum(udtSetting.PktWidth5 * udtGlobal.dUnits).ToString

            'Enable Pockets
            If udtStyle.Pocket1 > 0 Then
                ' Size controls are enabled only when a pocket is chosen. When Pocket1 is 0 they
                ' keep whatever Enabled state they already had, because nothing here disables
                ' them.
                cmbPocketHeight(1).Enabled = True
                cmbPocketWidth(1).Enabled = True
            End If
            If udtStyle.Pocket5 > 0 Then
                ' Slot 5 follows the same rule: a Pocket5 greater than 0 enables its height and
                ' width combos, and a value of 0 leaves them unchanged.
                cmbPocketHeight(5).Enabled = True
                cmbPocketWidth(5).Enabled = True
            End If
            ' Pocket enabling is done inline above, so EnablePocketSettings and EnableLowerPockets
            ' are not called here. SetStyleOptions still runs last while gbLoadStyle is True.
            Call SetStyleOptions("Style")
            gbLoadStyle = False
        Catch ex As Exception
            ' Clearing the flag here too means a failed accessory load does not leave gbLoadStyle
            ' set.
            gbLoadStyle = False
            ' The report names "LoadAccessoriesControls". Controls after the failing line keep
            ' their earlier values.
            GeneralError(System.Reflection.MethodBase.GetCurrentMethod().Name, ex)
        End Try
    End Sub
#End Region
#End Region
End Module
