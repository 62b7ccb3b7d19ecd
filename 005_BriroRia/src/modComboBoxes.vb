' Fills the pattern-option controls for three garment types: slopers, pants and skirts. Each entry
' point first replaces zero-valued settings with fixed defaults and checks the radio button that
' each setting indexes in its button array. It then calls a fixed run of loaders for the
' individual control groups. Pants and skirts also rebuild a finished-length list whose range and
' step depend on udtGlobal.iUnits. All three share the global setting structures, and any
' exception is reported through GeneralErrorNoDialog without being rethrown, so a failure skips
' every later step silently.
Imports System.Math
Imports System.Reflection
Imports DevExpress.XtraEditors

Module modComboBoxes
    Friend Sub LoadSloperComboBoxes()
        Try 'load the combo boxes
            ' A zero value is treated as unset, so the facing width falls back to 2 and the crotch
            ' cut and back dart count fall back to 1.
            If udtSetting.FacingWidth = 0 Then udtSetting.FacingWidth = 2
            If udtDefault.PantCrotchCut = 0 Then udtDefault.PantCrotchCut = 1
            If udtDefault.NumBWaistDarts = 0 Then udtDefault.NumBWaistDarts = 1
            ' The Nothing check skips an empty array slot. An index outside the array bounds still
            ' throws, and the handler below catches it.
            If FWaistDartBtns(udtStyle.NumFTorsoDarts) IsNot Nothing Then FWaistDartBtns(udtStyle.NumFTorsoDarts).Checked = True
            If BWaistDartBtns(udtDefault.NumBWaistDarts) IsNot Nothing Then BWaistDartBtns(udtDefault.NumBWaistDarts).Checked = True
            LoadSeamsCombo()
            LoadEaseComboBoxes()
            LoadNecklineComboBoxes()
            LoadShapeSettings()
            LoadDartComboBoxes()
            LoadShoulderComboBoxes()
            LoadUpperComboBoxes()
            LoadLowerComboBoxes()
            LoadCrotchComboBoxes()
            LoadStretchComboBoxes()
        Catch ex As Exception
            ' The routine's own name goes into the error report so the log shows which loader
            ' failed.
            Dim name As String = MethodBase.GetCurrentMethod().Name
            GeneralErrorNoDialog(name, ex)
        End Try
    End Sub

    Friend Sub LoadPantsComboBoxes()
        Try 'load the combo boxes
            If udtDefault.WaistFit = 0 Then udtDefault.WaistFit = 1
            ' The pants defaults are waist fit 1, length option 5, crotch cut 1 and one back dart.
            ' These defaults are written back into udtDefault, so they persist after this call.
            If udtDefault.PantLengthOption = 0 Then udtDefault.PantLengthOption = 5
            If udtDefault.PantCrotchCut = 0 Then udtDefault.PantCrotchCut = 1
            If udtDefault.NumBWaistDarts = 0 Then udtDefault.NumBWaistDarts = 1
            If WaistFitBtns(udtDefault.WaistFit) IsNot Nothing Then WaistFitBtns(udtDefault.WaistFit).Checked = True
            If PantLengthBtns(udtDefault.PantLengthOption) IsNot Nothing Then PantLengthBtns(udtDefault.PantLengthOption).Checked = True
            If CrotchCutBtns(udtDefault.PantCrotchCut) IsNot Nothing Then CrotchCutBtns(udtDefault.PantCrotchCut).Checked = True
            If FWaistDartBtns(udtDefault.NumFWaistDarts) IsNot Nothing Then FWaistDartBtns(udtDefault.NumFWaistDarts).Checked = True
            If BWaistDartBtns(udtDefault.NumBWaistDarts) IsNot Nothing Then BWaistDartBtns(udtDefault.NumBWaistDarts).Checked = True
            LoadSeamsCombo()
            LoadEaseComboBoxes()
            LoadShapeSettings()
            LoadDartComboBoxes()
            LoadHemlineComboBoxes()
            LoadYokeComboBoxes()
            LoadDetailsComboBoxes()
            LoadLowerComboBoxes()
            LoadCrotchComboBoxes()
            LoadPocketComboBoxes()
            LoadStretchComboBoxes()
            ' If the length combo box was never created, the routine ends here, but the defaults
            ' and other groups above are already loaded.
            If cmbLength Is Nothing Then Exit Sub
            cmbLength.Properties.Items.Clear()
            Dim i As Double
            ' The shortest offered length is a quarter of the eased hip scaled by gdFCrotch. For
            ' example, a hip of 38 plus an ease of 2 gives 10 before the factor is applied.
            Dim lBasicLength As Double = (udtMeas.HipCir + udtSetting.HipEase) / 4 * gdFCrotch 'this seems a bit to much
            Select Case udtGlobal.iUnits
                Case 0
                    ' CInt rounds to the nearest whole number, and 10.5 rounds to the even 10. The
                    ' top of the range is the inseam plus 4.
                    Dim lMin As Double = CInt(lBasicLength)
                    Dim lMax As Double = giInseam + 4
                    ' The Double counter steps by 1 through both ends. If lMin is greater than
                    ' lMax, the list stays empty.
                    For i = lMin To lMax
                        cmbLength.Properties.Items.Add(i)
                    Next
                    ' The stored length is shown even when it is not in the list, so a custom
                    ' value is not lost.
                    cmbLength.Text = udtSetting.PantsFinLength.ToString
                Case 1
                    ' In unit mode 1, both bounds are scaled by dUnits and the list steps by 3.
                    ' For example, bounds of 25 and 85 give 25, 28, up to 85, which is 21 entries.
                    Dim lMin As Double = CInt(lBasicLength * udtGlobal.dUnits)
                    Dim lMax As Double = CInt((giInseam + 4) * udtGlobal.dUnits)
                    For i = lMin To lMax Step 3
                        cmbLength.Properties.Items.Add(Round(i, udtGlobal.RoundUnits))
                    Next
                    ' The displayed value is scaled the same way and rounded to a whole number, so
                    ' it may fall between the listed steps.
                    cmbLength.Text = CInt(udtSetting.PantsFinLength * udtGlobal.dUnits).ToString
            End Select
        Catch ex As Exception
            Dim name As String = MethodBase.GetCurrentMethod().Name
            GeneralErrorNoDialog(name, ex)
        End Try
    End Sub

    Friend Sub LoadSkirtComboBoxes()
        Try 'load the combo boxes
            If udtDefault.NumFWaistDarts = 0 Then udtDefault.NumFWaistDarts = 1
            If udtDefault.NumBWaistDarts = 0 Then udtDefault.NumBWaistDarts = 1
            ' The skirt defaults are one front and one back dart, length option 2 and waist fit 1.
            If udtDefault.SkirtLenOption = 0 Then udtDefault.SkirtLenOption = 2
            If udtDefault.WaistFit = 0 Then udtDefault.WaistFit = 1
            If FWaistDartBtns(udtDefault.NumFWaistDarts) IsNot Nothing Then FWaistDartBtns(udtDefault.NumFWaistDarts).Checked = True
            If BWaistDartBtns(udtDefault.NumBWaistDarts) IsNot Nothing Then BWaistDartBtns(udtDefault.NumBWaistDarts).Checked = True
            If SkirtLengthBtns(udtStyle.SkirtLenOption) IsNot Nothing Then SkirtLengthBtns(udtStyle.SkirtLenOption).Checked = True
            If WaistFitBtns(udtDefault.WaistFit) IsNot Nothing Then WaistFitBtns(udtDefault.WaistFit).Checked = True
            LoadSeamsCombo()
            LoadEaseComboBoxes()
            LoadShapeSettings()
            LoadDartComboBoxes()
            LoadHemlineComboBoxes()
            LoadYokeComboBoxes()
            LoadDetailsComboBoxes()
            LoadLowerComboBoxes()
            LoadPocketComboBoxes()
            LoadStretchComboBoxes()
            If cmbSkirtLength IsNot Nothing Then
                cmbSkirtLength.Properties.Items.Clear()
                Dim i As Double
                Select Case udtGlobal.iUnits
                    Case 0
                        ' In mode 0, the list starts at a third of the knee depth, so a depth of
                        ' 24 starts it at 8. It ends at the side seam plus 4.
                        Dim lMin As Double = CInt(udtSetting.KneeDepth / 3)
                        Dim lMax As Double = CInt(gdSideseam + 4)
                        For i = lMin To lMax
                            cmbSkirtLength.Properties.Items.Add(i)
                        Next
                        cmbSkirtLength.Text = udtSetting.FinLength.ToString 'set the text equal to the measurement if it doesn't exist in the list otherwise
                    Case 1
                        ' In mode 1, the list starts instead at the knee depth minus 5, scaled by
                        ' dUnits. A depth of 24 with a factor of 2.54 gives CInt(48.26), which is
                        ' 48.
                        Dim lMin As Double = CInt((udtSetting.KneeDepth - 5) * udtGlobal.dUnits)
                        Dim lMax As Double = CInt((gdSideseam + 4) * udtGlobal.dUnits)
                        For i = lMin To lMax Step 3
                            cmbSkirtLength.Properties.Items.Add(Round(i, udtGlobal.RoundUnits))
                        Next
                        cmbSkirtLength.Text = CInt(udtSetting.FinLength * udtGlobal.dUnits).ToString 'set the text equal to the measurement if it doesn't exist in the list otherwise
                End Select
            End If
        Catch ex As Exception
            Dim name As String = MethodBase.GetCurrentMethod().Name
            GeneralErrorNoDialog(name, ex)
        End Try
    End Sub

End Module
