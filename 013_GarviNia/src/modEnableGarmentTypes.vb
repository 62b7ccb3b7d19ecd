' Re-applies the per-garment-type enable and disable rules to the style controls and keeps related
' style fields consistent with them. Global flags and the garment type code choose which routines
' run. gbLoadStyle separates two cases: loading a saved style, where saved dart styles are
' re-applied and stored values are kept, and an interactive change, where fields that no longer
' fit are cleared. Errors are handed to GeneralError under this method's name.
Imports DevExpress.XtraEditors

Module modEnableGarmentTypes
    Friend Sub ResetStyles()
        Try
            ' These three flags are set again at the start of every pass, before any of the enable
            ' routines below runs.
            gbSetHemShape = True

            gbShoulderEase = False
            gbShirtSleeve = False

            EnableUpperStyleSettings()

            ' The finished sheath length is adjusted only when the length has changed and no saved
            ' style is being loaded. Garment types 2 and 4 pass 1 and type 7 passes 5.
            If gbLoadStyle = False And gbLengthChanged And giGarmentType = 2 Then ChangeFinishedSheathLength(1)

            If gbLoadStyle = False And gbLengthChanged And giGarmentType = 4 Then ChangeFinishedSheathLength(1)

            If gbLoadStyle = False And gbLengthChanged And giGarmentType = 7 Then ChangeFinishedSheathLength(5)

            EnableInitialStyleSettings()

            SetComboShoulderLength()

            ' During a load the front neckline list is filled according to the dart styles.
            ' Otherwise the full list is loaded. The back list is loaded the same way in both
            ' cases.
            If gbLoadStyle = False Then
                LoadFrontNecklinesListBox()
            Else
                LoadFrontNecklinesByDartStyles()
            End If

            LoadBackNecklinesListBox()

            ' During a load the saved dart styles are re-applied. Otherwise darts are enabled by
            ' style only while gbSetFrontDarts (or gbSetBackDarts) is False, so a dart choice that
            ' is already set is not overridden.
            If gbLoadStyle = False Then
                If gbSetFrontDarts = False Then EnableFrontDartsByStyle()
            Else
                SetFrontDartStyles()
            End If

            If gbLoadStyle = False Then
                If gbSetBackDarts = False Then EnableBackDartsByStyle()
            Else
                SetBackDartStyles()
            End If

            ' Each gbSet* flag that is True skips the style-driven enabling for that feature.
            If gbSetFrontNeck = False Then EnableFrontNecklinesByStyle()
            If gbSetBackNeck = False Then EnableBackNecklinesByStyle()

            If gbSetFrontClosure = False Then EnableFrontClosuresByStyle()
            If gbSetBackClosure = False Then EnableBackClosuresByStyle()

            EnableShoulderPlacketByStyle()
            EnableArmShapeByStyle()

            If udtStyleText.UStyle <> "Yoked" Then EnableYokes(False)

            EnableWaistFitByStyle()

            ' Garment type 5 skips the hem sweep, hem shape, hem treatment and center extension
            ' routines.
            If giGarmentType <> 5 Then EnableHemSweepByStyle()

            If giGarmentType <> 5 Then EnableHemShapeByStyle()

            If giGarmentType <> 5 And gbSetHemTreatment = False Then EnableHemlineTreatmentByStyle()

            If giGarmentType <> 5 Then EnableCenterExtensionByStyle()

            If giGarmentType = 4 Then EnableCenterBackShapeByStyle()

            ' Type 3 turns off circle skirts before enabling dress skirt pleats. Types 2, 4 and 7
            ' use the general pleat rules.
            If giGarmentType = 3 Then
                EnableCircleSkirts(False)
                EnableDressSkirtPleatsByStyle()
            ElseIf giGarmentType = 2 Or giGarmentType = 4 Or giGarmentType = 7 Then
                EnablePleatsByStyle()
            End If

            If giGarmentType = 3 Then
                EnableDressWaistLengthsByStyle()
                EnableDressDartsByBodiceLength()
            ElseIf giGarmentType = 5 Then
                EnableDressWaistLengthsByStyle()
                EnableJumpsuitDartsByBodiceLength()
            End If

            If giGarmentType = 3 Or giGarmentType = 7 Then
                EnableTrainsByStyle()
            End If

            If giGarmentType = 2 Then
                If udtStyleText.UStyle <> "Peplum" Then EnablePeplumStyles(False)
            ElseIf giGarmentType = 4 Then
                If udtStyleText.UStyle <> "Peplum" Then EnablePeplumStyles(False)
                EnableLengthOptions(True)

                ' For type 4, length options are first enabled and then turned off for the listed
                ' styles. "Belissima Cape" also forces neckline 12, shawl type 3 and notch shape
                ' 3.
                Select Case udtStyleText.UStyle
                    Case "Box", "Cropped", "Jeans", "Bolero", "Shrug", "Capelet"
                        EnableLengthOptions(False)
                    Case "Belissima Cape"
                        EnableLengthOptions(False)
                        udtStyle.FNeckline = 12
                        udtStyle.ShawlType = 3
                        udtStyle.NotchShape = 3
                End Select
            End If

            ' The waist pleat checkboxes follow the torso dart counts. With zero darts the pleat
            ' flag is cleared and its box is disabled and unchecked, but only outside a load, so a
            ' loaded style keeps its saved pleat values. The back torso dart position combo is
            ' disabled whether or not a load is running.
            If giGarmentType = 2 Or giGarmentType = 3 Or giGarmentType = 4 Or giGarmentType = 5 Or giGarmentType = 7 Then
                If udtStyle.NumFTorsoDarts > 0 Then
                    chkFWaistPleats.Enabled = True
                Else
                    If gbLoadStyle = False Then
                        udtStyle.FWaistPleats = False
                        chkFWaistPleats.Enabled = False
                        chkFWaistPleats.Checked = False
                    End If
                End If

                If udtStyle.NumBTorsoDarts > 0 Then
                    cmbBTorsoDartPosition.Enabled = True
                    chkBWaistPleats.Enabled = True
                Else
                    cmbBTorsoDartPosition.Enabled = False

                    If gbLoadStyle = False Then
                        udtStyle.BWaistPleats = False
                        chkBWaistPleats.Enabled = False
                        chkBWaistPleats.Checked = False
                    End If
                End If
            End If

        Catch exc As Exception
            ' The current method's name is passed with the exception so the error report names
            ' this routine.
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod.Name
            GeneralError(sProcName, exc)
        End Try
    End Sub

End Module
