' Fills the sloper settings controls from the global setting and style records, then derives front
' and back neck and shoulder offsets from their signed single values. Most measurement boxes show
' a stored value multiplied by udtGlobal.dUnits and passed through RoundNum, while the crotch and
' chest spin boxes show their values unscaled. After the offsets are derived, the shoulder and
' neck combo helpers and SetStyleOptions run, so they see the updated records. Any exception
' lowers gbLoadStyle and sends the method name and exception to GeneralErrorNoDialog.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic

Partial Module modLoadControls

    ''' <summary>
    ''' Reads udtSetting and udtStyle and writes back only the derived FNeckPoint, BNeckPoint,
    ''' FShoulderPoint and BShoulderPoint fields.
    ''' </summary>
    Friend Sub LoadSloperControls()
        Dim z As String
        Try

            ' The flag is raised before any control is filled and lowered after
            ' SetStyleOptions or when loading fails, so it stays up while every value below is loaded.
            gbLoadStyle = True


            ' Each value is scaled before rounding: with SSMove 1.25 and dUnits 2, the box gets
            ' RoundNum(2.5).
            cmbSsMove.Text = RoundNum(udtSetting.SSMove * udtGlobal.dUnits).ToString
            cmbCfDrop.Text = RoundNum(udtSetting.CfDrop * udtGlobal.dUnits).ToString
            cmbCbDrop.Text = RoundNum(udtSetting.CbDrop * udtGlobal.dUnits).ToString
            cmbSsDrop.Text = RoundNum(udtSetting.SsDrop * udtGlobal.dUnits).ToString

            cmbFCrotchExt.Text = RoundNum(udtSetting.FCrotchExt * udtGlobal.dUnits).ToString
            cmbBCrotchExt.Text = RoundNum(udtSetting.BCrotchExt * udtGlobal.dUnits).ToString
            cmbHipShape.Text = RoundNum(udtSetting.HipShape * udtGlobal.dUnits).ToString
            cmbLowWaist.Text = RoundNum(udtSetting.LowWaist * udtGlobal.dUnits).ToString
            cmbHipDepth.Text = RoundNum(udtSetting.HipDepth * udtGlobal.dUnits).ToString
            ' Seam text comes from GetSeamsByUnits rather than from the multiply-and-round pattern
            ' used on the other combos.
            cmbSeams.Text = GetSeamsByUnits()

            ' These spin values are written as stored, with no dUnits scaling or rounding.
            seFPantUpDown.Text = udtSetting.FCrotchHeight.ToString
            seFPantLeftRight.Text = udtSetting.FCrotchWidth.ToString

            seBPantUpDown.Text = udtSetting.BCrotchHeight.ToString
            seBPantLeftRight.Text = udtSetting.BCrotchWidth.ToString
            seFArmUpDown.Text = udtSetting.FChestLevel.ToString
            seFArmLeftRight.Text = udtSetting.FChestWidth.ToString
            seBArmUpDown.Text = udtSetting.BChestLevel.ToString
            seBArmLeftRight.Text = udtSetting.BChestWidth.ToString
            cmbFNeckDepth.Text = RoundNum(udtSetting.FNeckDepth * udtGlobal.dUnits).ToString
            cmbBNeckDepth.Text = RoundNum(udtSetting.BNeckDepth * udtGlobal.dUnits).ToString
            cmbNeckPoint.Text = RoundNum(udtSetting.NeckPoint * udtGlobal.dUnits).ToString
            cmbNeckWidth.Text = RoundNum(udtSetting.NeckWidth * udtGlobal.dUnits).ToString

            cmbFLDartLength.Text = RoundNum(udtSetting.LFDartLength * udtGlobal.dUnits).ToString
            cmbBLDartLength.Text = RoundNum(udtSetting.LBDartLength * udtGlobal.dUnits).ToString
            cmbFDartPosition.Text = RoundNum(udtSetting.FDartPosition * udtGlobal.dUnits).ToString
            cmbBDartPosition.Text = RoundNum(udtSetting.BDartPosition * udtGlobal.dUnits).ToString

            cmbChestEase.Text = RoundNum(udtSetting.ChestEase * udtGlobal.dUnits).ToString
            cmbWaistEase.Text = RoundNum(udtSetting.WaistEase * udtGlobal.dUnits).ToString
            cmbHipEase.Text = RoundNum(udtSetting.HipEase * udtGlobal.dUnits).ToString
            cmbArmhole.Text = RoundNum(udtSetting.ArmDropSetting * udtGlobal.dUnits).ToString
            cmbSideArmPoint.Text = RoundNum(udtSetting.SideArmPoint * udtGlobal.dUnits).ToString
            cmbCrotchEase.Text = RoundNum(udtSetting.CrotchEase * udtGlobal.dUnits).ToString
            cmbCrotchWidth.Text = RoundNum(udtSetting.CrotchWidth * udtGlobal.dUnits).ToString
            cmbShoulderLength.Text = RoundNum(udtSetting.ShoulderLength * udtGlobal.dUnits).ToString
            cmbShoulderPoint.Text = RoundNum(udtSetting.ShoulderPoint * udtGlobal.dUnits).ToString
            cmbShoulderHeight.Text = RoundNum(udtSetting.ShoulderHeight * udtGlobal.dUnits).ToString


            lstMainStyles.SelectedItem = udtStyleText.UStyle


            ' The style counts index straight into the button arrays; a slot holding Nothing is
            ' skipped, but an index outside the array throws and ends up in the Catch.
            If FWaistDartBtns(udtStyle.NumFWaistDarts) IsNot Nothing Then FWaistDartBtns(udtStyle.NumFWaistDarts).Checked = True
            If BWaistDartBtns(udtStyle.NumBWaistDarts) IsNot Nothing Then BWaistDartBtns(udtStyle.NumBWaistDarts).Checked = True
            If UBDartBtns(udtStyle.BDarts) IsNot Nothing Then UBDartBtns(udtStyle.BDarts).Checked = True
            If WaistFitBtns(udtStyle.WaistFit) IsNot Nothing Then WaistFitBtns(udtStyle.WaistFit).Checked = True
            ' The box follows WildCut: a set one checks it and a clear one unchecks it.
            chkWildCut.Checked = udtStyle.WildCut


            ' In every branch the front offset is the negated Neck Point and the back offset
            ' equals it: 0.5 gives front -0.5 and back 0.5, and -0.5 gives front 0.5 and back
            ' -0.5.
            If udtSetting.NeckPoint = 0 Then
                ' No Neck Point
                udtSetting.FNeckPoint = 0
                udtSetting.BNeckPoint = 0
            ElseIf udtSetting.NeckPoint > 0 Then
                ' Positive Neck Point puts the center point down the chest
                udtSetting.FNeckPoint = -udtSetting.NeckPoint
                udtSetting.BNeckPoint = udtSetting.NeckPoint
            ElseIf udtSetting.NeckPoint < 0 Then
                ' Negative Neck Point puts the side neck point down the chest
                udtSetting.FNeckPoint = Math.Abs(udtSetting.NeckPoint)
                udtSetting.BNeckPoint = udtSetting.NeckPoint
            End If

            ' Shoulder offsets follow the same mirror rule as the neck: front is the negated
            ' Shoulder Point, back is the value itself.
            If udtSetting.ShoulderPoint = 0 Then
                ' No Shoulder Point
                udtSetting.FShoulderPoint = 0
                udtSetting.BShoulderPoint = 0
            ElseIf udtSetting.ShoulderPoint > 0 Then
                ' Positive Shoulder Point puts the shoulder point down the chest
                udtSetting.FShoulderPoint = -udtSetting.ShoulderPoint
                udtSetting.BShoulderPoint = udtSetting.ShoulderPoint
            ElseIf udtSetting.ShoulderPoint < 0 Then
                ' A negative Shoulder Point of -0.25 yields front 0.25 and back -0.25.
                udtSetting.FShoulderPoint = Math.Abs(udtSetting.ShoulderPoint)
                udtSetting.BShoulderPoint = udtSetting.ShoulderPoint
            End If

            ' Set the Shoulder Height Point and the shoulder points
            SetComboShoulderHeight()
            ' These helpers run only after the derived offsets above are stored, so they act on
            ' the current values.
            SetComboShoulderPoint()
            ' Set the NECK point
            SetComboNeckPoint()
            ' Setup the form option properties.
            SetStyleOptions("Style")

            ' Done loading styles
            gbLoadStyle = False

        Catch ex As Exception
            ' Lowering the flag here keeps a failure partway through the load from leaving it
            ' raised.
            gbLoadStyle = False
            ' The current method's name is passed with the exception so the error report
            ' identifies where it happened.
            z = System.Reflection.MethodBase.GetCurrentMethod.Name
            GeneralErrorNoDialog(z, ex)
        End Try

    End Sub


End Module
