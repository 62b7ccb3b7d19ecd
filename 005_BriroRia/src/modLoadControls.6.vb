' Fills the swimwear controls from the stored setting and style records while gbLoadStyle is
' raised. Stored measurements are converted to display units and the matching style buttons are
' checked. Front and back neck points are derived from the single NeckPoint value before
' SetSwimwearStyleOptions runs. The flag is cleared on both the success and error paths, and
' errors are reported without a dialog.
Imports DevExpress.XtraEditors
Imports DevExpress.XtraBars
Imports DevExpress.XtraNavBar

Partial Module modLoadControls

    Friend Sub LoadSwimwearControls()
        Try
            ' The flag stays True for every control assignment below and must be reset on each
            ' exit path.
            gbLoadStyle = True

            cmbStretch.SelectedIndex = udtSetting.StretchType

            seFNeckUpDown.Text = udtSetting.FNeckHeight.ToString
            seFNeckLeftRight.Text = udtSetting.FNeckWidth.ToString
            seBNeckUpDown.Text = udtSetting.BNeckHeight.ToString
            seBNeckLeftRight.Text = udtSetting.BNeckWidth.ToString

            seFArmUpDown.Text = udtSetting.FChestLevel.ToString
            seFArmLeftRight.Text = udtSetting.FChestWidth.ToString
            seBArmUpDown.Text = udtSetting.BChestLevel.ToString
            seBArmLeftRight.Text = udtSetting.BChestWidth.ToString

            cmbSeams.Text = GetSeamsByUnits()
            ' Stored values are scaled by udtGlobal.dUnits before rounding, e.g. a stored 2 with
            ' dUnits 2.54 displays as RoundNum(5.08).
            cmbCrotchWidth.Text = RoundNum(udtSetting.CrotchWidth * udtGlobal.dUnits).ToString
            cmbStrapWidth.Text = RoundNum(udtSetting.StrapWidth * udtGlobal.dUnits).ToString
            cmbFNeckDepth.Text = RoundNum(udtSetting.FNeckDepth * udtGlobal.dUnits).ToString
            cmbBNeckDepth.Text = RoundNum(udtSetting.BNeckDepth * udtGlobal.dUnits).ToString
            cmbNeckWidth.Text = RoundNum(udtSetting.NeckWidth * udtGlobal.dUnits).ToString
            cmbNeckPoint.Text = RoundNum(udtSetting.NeckPoint * udtGlobal.dUnits).ToString

            lstMainStyles.SelectedItem = udtStyleText.UStyle

            ' Each button array is indexed by the stored style; an empty slot is skipped rather
            ' than raising an error.
            If BodiceStyleBtns(udtStyle.BodiceStyle) IsNot Nothing Then BodiceStyleBtns(udtStyle.BodiceStyle).Checked = True

            If LeotardLegCutBtns(udtStyle.LeotardLegStyle) IsNot Nothing Then LeotardLegCutBtns(udtStyle.LeotardLegStyle).Checked = True

            If PantyBtns(udtStyle.LStyle) IsNot Nothing Then PantyBtns(udtStyle.LStyle).Checked = True

            ' The front always gets the negated NeckPoint and the back keeps it: NeckPoint 3 gives
            ' front -3 and back 3, and NeckPoint -3 gives front 3 and back -3.
            If udtSetting.NeckPoint = 0 Then  'none
                udtSetting.FNeckPoint = 0
                udtSetting.BNeckPoint = 0
            ElseIf udtSetting.NeckPoint > 0 Then  'pointed
                udtSetting.FNeckPoint = -udtSetting.NeckPoint
                udtSetting.BNeckPoint = udtSetting.NeckPoint
            ElseIf udtSetting.NeckPoint < 0 Then  'rounded
                udtSetting.FNeckPoint = Math.Abs(udtSetting.NeckPoint)
                udtSetting.BNeckPoint = udtSetting.NeckPoint
            End If

            ' Called after the neck point split, so FNeckPoint and BNeckPoint are already set when
            ' it runs.
            Call SetSwimwearStyleOptions("Style")

            gbLoadStyle = False

        Catch ex As Exception
            ' Reset here too so a failed load does not leave the flag raised.
            gbLoadStyle = False
            Dim ProcName As String
            ProcName = System.Reflection.MethodInfo.GetCurrentMethod.Name
            Call GeneralErrorNoDialog(ProcName, ex)
        End Try
    End Sub

End Module
