' Fills the sloper dialog from the current settings and style records. Raw neck, arm and crotch
' values go to the spin editors. Measurement values are scaled by udtGlobal.dUnits and rounded
' before they go to the combo boxes. The style list and the dart buttons are then set from the
' style records, and the SetCombo and SetStyleOptions routines run last. Any exception clears
' gbLoadStyle and is passed to GeneralError along with this routine's name.
Imports System.Reflection
Imports DevExpress.XtraBars.Helpers
Imports DevExpress.XtraEditors

Partial Module modLoadControls

    ''' <summary>
    ''' modLoadControls:LoadSloperControls - Loads sloper dialog
    ''' </summary>
    Friend Sub LoadSloperControls()
        Try
            ' gbLoadStyle stays True while every control below is filled, including the SetCombo
            ' and SetStyleOptions calls, and is reset after they all finish or when loading fails.
            gbLoadStyle = True

            ' The spin editors get the stored neck, chest and crotch values unchanged, with no
            ' scaling by udtGlobal.dUnits.
            seFNeckUpDown.Text = udtSetting.FNeckHeight.ToString
            seFNeckLeftRight.Text = udtSetting.FNeckWidth.ToString
            seBNeckUpDown.Text = udtSetting.BNeckHeight.ToString
            seBNeckLeftRight.Text = udtSetting.BNeckWidth.ToString

            seFArmUpDown.Text = udtSetting.FChestLevel.ToString
            seFArmLeftRight.Text = udtSetting.FChestWidth.ToString
            seBArmUpDown.Text = udtSetting.BChestLevel.ToString
            seBArmLeftRight.Text = udtSetting.BChestWidth.ToString

            seFPantUpDown.Text = udtSetting.FCrotchHeight.ToString
            seFPantLeftRight.Text = udtSetting.FCrotchWidth.ToString
            seBPantUpDown.Text = udtSetting.BCrotchHeight.ToString
            seBPantLeftRight.Text = udtSetting.BCrotchWidth.ToString

            ' Each combo shows its stored value times udtGlobal.dUnits, passed through RoundNum.
            ' For example, a stored 0.5 with dUnits of 2 shows RoundNum(1.0).
            cmbBustCupAdj.Text = RoundNum(udtSetting.BustCupAdj * udtGlobal.dUnits).ToString
            cmbSsMove.Text = RoundNum(udtSetting.SSMove * udtGlobal.dUnits).ToString
            cmbPantHemMove.Text = RoundNum(udtSetting.PantHemMove * udtGlobal.dUnits).ToString
            cmbCfDrop.Text = RoundNum(udtSetting.CfDrop * udtGlobal.dUnits).ToString
            cmbCbDrop.Text = RoundNum(udtSetting.CbDrop * udtGlobal.dUnits).ToString
            cmbSsDrop.Text = RoundNum(udtSetting.SsDrop * udtGlobal.dUnits).ToString
            cmbFCrotchExt.Text = RoundNum(udtSetting.FCrotchExt * udtGlobal.dUnits).ToString
            cmbBCrotchExt.Text = RoundNum(udtSetting.BCrotchExt * udtGlobal.dUnits).ToString
            cmbHipShape.Text = RoundNum(udtSetting.HipShape * udtGlobal.dUnits).ToString
            cmbLowWaist.Text = RoundNum(udtSetting.LowWaist * udtGlobal.dUnits).ToString
            cmbHipDepth.Text = RoundNum(udtSetting.HipDepth * udtGlobal.dUnits).ToString
            cmbShoulderHeight.Text = RoundNum(udtSetting.ShoulderHeight * udtGlobal.dUnits).ToString
            cmbShoulderLength.Text = RoundNum(udtSetting.ShoulderLength * udtGlobal.dUnits).ToString
            cmbShoulderPoint.Text = RoundNum(udtSetting.ShoulderPoint * udtGlobal.dUnits).ToString

            cmbDartPtVert.Text = RoundNum(udtSetting.DartPtVert * udtGlobal.dUnits).ToString
            cmbDartPtHorz.Text = RoundNum(udtSetting.DartPtHorz * udtGlobal.dUnits).ToString
            ' Seams is the one combo in this block whose text comes from a helper,
            ' GetSeamsByUnits, rather than from an inline multiply and round.
            cmbSeams.Text = GetSeamsByUnits()

            ' Neck depths, neck point, width and split follow the same scale-then-round rule as
            ' the combos above.
            cmbFNeckDepth.Text = RoundNum(udtSetting.FNeckDepth * udtGlobal.dUnits).ToString
            cmbBNeckDepth.Text = RoundNum(udtSetting.BNeckDepth * udtGlobal.dUnits).ToString
            cmbNeckPoint.Text = RoundNum(udtSetting.NeckPoint * udtGlobal.dUnits).ToString
            cmbNeckWidth.Text = RoundNum(udtSetting.NeckWidth * udtGlobal.dUnits).ToString
            cmbNeckSplit.Text = RoundNum(udtSetting.NeckSplit * udtGlobal.dUnits).ToString

            ' Dart lengths, dart positions, the ease values, the armhole drop and the dart
            ' override are also scaled by dUnits and rounded.
            cmbBShoulderDartLen.Text = RoundNum(udtSetting.BShoulderDartLength * udtGlobal.dUnits).ToString
            cmbFLDartLength.Text = RoundNum(udtSetting.LFDartLength * udtGlobal.dUnits).ToString
            cmbBLDartLength.Text = RoundNum(udtSetting.LBDartLength * udtGlobal.dUnits).ToString
            cmbFUDartLength.Text = RoundNum(udtSetting.UFDartLength * udtGlobal.dUnits).ToString
            cmbBUDartLength.Text = RoundNum(udtSetting.UBDartLength * udtGlobal.dUnits).ToString
            cmbFDartPosition.Text = RoundNum(udtSetting.FDartPosition * udtGlobal.dUnits).ToString
            cmbBDartPosition.Text = RoundNum(udtSetting.BDartPosition * udtGlobal.dUnits).ToString
            cmbChestEase.Text = RoundNum(udtSetting.ChestEase * udtGlobal.dUnits).ToString
            cmbWaistEase.Text = RoundNum(udtSetting.WaistEase * udtGlobal.dUnits).ToString
            cmbHipEase.Text = RoundNum(udtSetting.HipEase * udtGlobal.dUnits).ToString
            cmbArmhole.Text = RoundNum(udtSetting.ArmDropSetting * udtGlobal.dUnits).ToString
            cmbDartOverride.Text = RoundNum(udtSetting.DartOverride * udtGlobal.dUnits).ToString

            cmbSideArmPoint.Text = RoundNum(udtSetting.SideArmPoint * udtGlobal.dUnits).ToString
            cmbSideWaistPoint.Text = RoundNum(udtSetting.SideWaistPoint * udtGlobal.dUnits).ToString
            cmbSideHipPoint.Text = RoundNum(udtSetting.SideHipPoint * udtGlobal.dUnits).ToString

            cmbCrotchEase.Text = RoundNum(udtSetting.CrotchEase * udtGlobal.dUnits).ToString

            ' Selects the main style in the list by matching the stored style text against the
            ' list items.
            lstMainStyles.SelectedItem = udtStyleText.UStyle

            ' Each button array is indexed directly by a dart count from udtStyle. The IsNot
            ' Nothing check skips slots that hold no button. An index outside the array's bounds
            ' throws and is handled by the Catch below.
            If FWaistDartBtns(udtStyle.NumFWaistDarts) IsNot Nothing Then FWaistDartBtns(udtStyle.NumFWaistDarts).Checked = True
            If BWaistDartBtns(udtStyle.NumBWaistDarts) IsNot Nothing Then BWaistDartBtns(udtStyle.NumBWaistDarts).Checked = True
            If UBDartBtns(udtStyle.BDarts) IsNot Nothing Then UBDartBtns(udtStyle.BDarts).Checked = True
            ' The wild-cut check box mirrors udtStyle.WildCut only when the control exists.
            If chkWildCut IsNot Nothing Then chkWildCut.Checked = udtStyle.WildCut

            ' These helpers run only after every combo text above has been assigned, while
            ' gbLoadStyle is still True.
            SetComboShoulderHeight()
            SetComboShoulderPoint()
            SetComboNeckPoint()
            SetComboNeckSplit()

            ' Style options are applied last, with the fixed key "Style".
            SetStyleOptions("Style")

            gbLoadStyle = False
        Catch ex As Exception
            ' The flag is cleared here as well, so it does not stay True after a failed load.
            gbLoadStyle = False
            ' Reflection supplies the name of this routine so GeneralError can report where the
            ' failure occurred.
            Dim sProcName As String = MethodBase.GetCurrentMethod().Name
            GeneralError(sProcName, ex)
        End Try
    End Sub

End Module
