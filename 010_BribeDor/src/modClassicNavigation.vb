' Turns the name of a changed style or setting group into the routine that enables, disables or
' resets the controls and values that depend on it. SetStyleOptions handles style choices such as
' darts, closures, sleeves and hems. EnableSettingsByStyle handles the numeric setting combos such
' as drops, extensions, neck and shoulder values. Both read the shared garment type
' (giGarmentType), the udtStyle and udtSetting records and the module-level combo boxes, and
' change them in place. Both end with UpdateStyle, so every call, even with an unmatched key,
' refreshes the style once the dependent state has been adjusted.
Imports BribeDor.modComboSettings
Imports BribeDor.modEnableFormSettings
Imports BribeDor.modGlobalControls
Imports BribeDor.modDraw
Imports BribeDor.modEnableGarmentTypes
Imports BribeDor.modLIBGlobals
Imports BribeDor.modsetGarmentLengths
Imports BribeDor.modStructures
Imports BribeDor.modLoadListBoxes
Imports BribeDor.modMeasures
Imports BribeDor.modSetComponentOptions
Imports BribeDor.modChangeSettings
Imports BribeDor.modResetComponentOptions

Module modClassicNavigation

    ''' <summary>
    ''' The key is matched as a literal string, so a caller must pass the exact group name. An
    ''' unknown key skips every branch and only reaches UpdateStyle at the end.
    ''' </summary>
    Friend Sub SetStyleOptions(ByVal sStyleGroup As String)
        Select Case sStyleGroup
            Case "Style"
                ' The garment type picks which reset routine rebuilds the style controls. When
                ' gbLoadStyle is False, the style name is then taken from udtStyleText: LStyle for
                ' pants and UStyle for every other type. When a style is being loaded, the name it
                ' already has is left in place.
                Select Case (giGarmentType)
                    Case (gxGarment.Accessories)
                        EnableAccessories()

                        If Not gbLoadStyle Then
                            udtStyle.StyleName = udtStyleText.UStyle
                        End If

                    Case (gxGarment.Sloper)
                        ' This flag is raised before the reset calls so that they can see it. Only
                        ' the Sloper branch and the general branch set it; Accessories and Pants
                        ' leave it unchanged.
                        gbResetShoulderLength = True
                        ChangeSloperEaseComboBoxes()
                        ResetSloperStyles()
                        EnableSloperControls()

                        If Not gbLoadStyle Then
                            udtStyle.StyleName = udtStyleText.UStyle
                        End If

                    Case (gxGarment.Pants)
                        ResetPantStyles()

                        If Not gbLoadStyle Then
                            udtStyle.StyleName = udtStyleText.LStyle
                        End If

                    Case Else
                        gbResetShoulderLength = True
                        ResetStyles()

                        ' Only the general garment branch restores necklines for a style that is
                        ' being loaded, and it does this after ResetStyles has run.
                        If gbLoadStyle Then
                            Call SetNecklinesForLoadStyle()
                        End If

                        If Not gbLoadStyle Then
                            udtStyle.StyleName = udtStyleText.UStyle
                        End If

                End Select

                ' This runs after whichever garment branch was taken, so the style name is
                ' refreshed for every garment type.
                ResetStyleName(False)
            Case "SleeveTab"
                LoadSleevesListBox()
                SetSleeveStyles()
            Case "CollarTab"
                EnableCollarsTab()
            Case "PocketTab"
                EnablePocketsTab()
            Case "BeltBack"
                ' BeltBack and BeltFront share the same rule: the belt width combo is usable while
                ' at least one belt flag is set. For example, BeltedBack True and BeltedFront
                ' False enables it; both False disables it.
                If udtStyle.BeltedBack Or udtStyle.BeltedFront Then
                    cmbBeltWidth.Enabled = True
                Else
                    cmbBeltWidth.Enabled = False
                End If
            Case "BeltFront"
                If udtStyle.BeltedBack Or udtStyle.BeltedFront Then
                    cmbBeltWidth.Enabled = True
                Else
                    cmbBeltWidth.Enabled = False
                End If
            Case "BClosure"
                SetBackClosureStyles()
            Case "BDarts"
                SetBackDartStyles()
            ' All four pleat groups, back and front kick pleats and the centre pleats, go through
            ' the same pleat handler.
            Case "BKickPleat", "FKickPleat", "CbPleat", "CfPleat"
                EnablePleatSettings()
            Case "BNeck"
                SetBackNeckStyles()
            Case "BYokes"
                EnableBackYokes()
            Case "CollarStyle"
                SetCollarStyles()
            Case "DartStyle"
                SetPantDartOptions()
            Case "FDarts"
                SetFrontDartStyles()
            Case "FNeck"
                SetFrontNeckStyles()
            Case "FYokes"
                EnableFrontYokes()
            Case "HemShape"
                EnableHemShapeSettings()
            Case "HemSweep"
                EnableHemSweepSettings()
            Case "HemTreatment"
                ' Pants have their own hem treatment options; every other garment type uses the
                ' general routine.
                Select Case (giGarmentType)

                    Case (gxGarment.Pants)
                        SetPantHemTreatmentOptions()

                    Case Else
                        SetHemTreatmentOptions()

                End Select
            Case "LapelStyle"
                EnableLapelStyles()
            Case "LClosure"
            Case "LDarts"
                SetPantDartOptions()
            Case "Length"
                ' Only Pants and Shorts trigger anything here. Coat and CropTop are matched on
                ' purpose so that they are left alone, and any other type matches no case.
                Select Case (giGarmentType)

                    Case gxGarment.Coat, gxGarment.CropTop
                        'Do nothing
                    Case gxGarment.Pants, gxGarment.Shorts
                        SetPantLengthOptions()

                End Select
            Case "LPocket"
                EnableLowerPockets()
            Case "NeckPoint"
                ' The combo text is compared with numbers through implicit conversion, so it must
                ' hold numeric text. Its sign sets the direction of the front and back offsets,
                ' and the size comes from udtSetting.NeckPoint. For example, with NeckPoint 0.5
                ' and positive text, FNeckPoint becomes -0.5 and BNeckPoint 0.5. With NeckPoint
                ' -0.5 and negative text, FNeckPoint becomes 0.5 and BNeckPoint -0.5. Zero text
                ' clears both.
                If (cmbNeckPoint.Text = 0) Then
                    udtSetting.FNeckPoint = 0
                    udtSetting.BNeckPoint = 0
                ElseIf (cmbNeckPoint.Text > 0) Then
                    udtSetting.FNeckPoint = -udtSetting.NeckPoint
                    udtSetting.BNeckPoint = udtSetting.NeckPoint
                ElseIf (cmbNeckPoint.Text < 0) Then
                    udtSetting.FNeckPoint = Math.Abs(udtSetting.NeckPoint)
                    udtSetting.BNeckPoint = -Math.Abs(udtSetting.NeckPoint)
                End If

            Case "NumBTorsoDarts"
                ' With at least one back torso dart, the position combo is enabled. The upper and
                ' lower dart length combos stay disabled for Princess, Shoulder and ConvertedPleat
                ' darts. With zero darts, all three combos are disabled.
                If (udtStyle.NumBTorsoDarts > 0) Then
                    cmbBTorsoDartPosition.Enabled = True

                    Select Case udtStyle.BDarts
                        Case gxDartStyles.Princess, gxDartStyles.Shoulder, gxDartStyles.ConvertedPleat
                            cmbBLDartLength.Enabled = False
                            cmbBUDartLength.Enabled = False
                        Case Else
                            cmbBLDartLength.Enabled = True
                            cmbBUDartLength.Enabled = True

                    End Select

                Else
                    cmbBTorsoDartPosition.Enabled = False
                    cmbBLDartLength.Enabled = False
                    cmbBUDartLength.Enabled = False

                End If

            Case "NumFTorsoDarts"
                ' This mirrors the back torso dart logic. Here the length combos are disabled for
                ' Waistline, Neck and French front darts.
                If (udtStyle.NumFTorsoDarts > 0) Then
                    cmbFTorsoDartPosition.Enabled = True

                    Select Case udtStyle.FDarts
                        Case gxDartStyles.Waistline, gxDartStyles.Neck, gxDartStyles.French
                            cmbFLDartLength.Enabled = False
                            cmbFUDartLength.Enabled = False
                        Case Else
                            cmbFLDartLength.Enabled = True
                            cmbFUDartLength.Enabled = True

                    End Select

                Else
                    cmbFTorsoDartPosition.Enabled = False
                    cmbFLDartLength.Enabled = False
                    cmbFUDartLength.Enabled = False

                End If

            Case "NumFWaistDarts"
                ' Only the lower dart length combo depends on the waist dart count. Zero disables
                ' it, and any other value enables it.
                Select Case udtStyle.NumFWaistDarts
                    Case 0
                        cmbFLDartLength.Enabled = False
                    Case Else
                        cmbFLDartLength.Enabled = True
                End Select
            Case "NumBWaistDarts"
                Select Case udtStyle.NumBWaistDarts
                    Case 0
                        cmbBLDartLength.Enabled = False
                    Case Else
                        cmbBLDartLength.Enabled = True
                End Select
            Case "PantLegStyle"
                SetPantHemlinesByLegStyle()
            Case "PantHem"
                SetPantHemTreatmentOptions()
            Case "PantWaist"
                SetPantWaistlineOptions()
            Case "PeplumStyle"
                SetPeplumStyles()
            Case "RaglanStyle"
                EnableRaglanSleeveStyles()
            Case "ShawlNotchShape"
                SetComboShawlNotchTypeSettings()
            Case "ShawlType"
                SetComboShawlCollarSettings()

            Case "SleeveConvertible"
                SetSleeveConvertible()

            Case "SleeveCuffs"
                SetSleeveCuffStyles()
            Case "SleeveHemShape"
                SetSleeveHemShape()
            Case "SleeveLength"
                SetSleeveLengthOptions()
            Case "SleeveSeam"
                SetSleeveUnderarmStyles()
            Case "SleeveStyle"
                SetSleeveStyles()
            Case "UClosure"
                SetFrontClosureStyles()
            Case "WaistFit"
                ' Pants use their own waist fit options; every other garment type uses the general
                ' routine.
                Select Case (giGarmentType)

                    Case (gxGarment.Pants)
                        SetPantsWaistFitOptions()

                    Case Else
                        SetWaistFitOptions()

                End Select
            Case "YokeSeams"
                EnableYokeSeams()
            Case "YokeSeamStyles"
                EnableYokeSeamStyles()
            Case Else
        End Select

        ' This runs for every key, including the empty branches and unmatched keys, so the style
        ' always reflects the adjusted controls.
        UpdateStyle()
    End Sub

    ''' <summary>
    ''' This is the companion dispatcher for setting combos. Most keys map one-to-one to a SetCombo
    ''' routine that decides whether that combo is enabled and what values it holds.
    ''' </summary>
    Friend Sub EnableSettingsByStyle(ByVal sStyleGroup As String)
        Select Case (sStyleGroup)
            Case "CbDrop"
                SetComboCbDrop()

            Case "CfDrop"
                'Enable or disable CF Drop
                SetComboCfDrop()
            Case "CbExtension"
                'Enable or disable CB Extension
                SetComboCbExtension()
            Case "CfExtension"
                'Enable or disable CF Extension
                SetComboCfExtension()
            Case "FNeckDepth"
                ' Notch depth is recalculated only when the front neckline is Rounded or VShaped.
                ' Any other neckline leaves it untouched.
                Select Case (udtStyle.FNeckline)

                    Case (gxNecklines.Rounded), (gxNecklines.VShaped)
                        ChangeNotchDepth()

                End Select
            Case "FlapSize"
                SetComboFlapSize()
            Case "Flare"
                SetComboFlare()
            Case "ComboLength"
                SetComboGarmentLength()
            Case "HipDepth"
            Case "NeckPoint"
                SetComboNeckPoint()
            Case "NeckSplit"
                SetComboNeckSplit()
            Case "NeckWidth"
                SetComboNeckWidth()
            Case "PantCuffWidth"
            Case "PantYokeDepth"
                SetComboPantsYokeDepth()
            Case "PktSize"
                SetComboPocketSize()
            Case "Seams"
                SetComboSeamAllowance()
            Case "ShoulderHeight"
                SetComboShoulderHeight()
            Case "ShoulderLength"
                SetComboShoulderLength()
            Case "ShoulderPoint"
                SetComboShoulderPoint()
            Case "SleeveLength"
                SetComboSleeveLength()
            Case "SsDrop"
                SetComboSsDrop()
            Case "StretchType"
                GetStretchReduction()

            Case "TummyAdj"
                ' A positive tummy adjustment calls EnableWaistFit with False and 3. Zero or a
                ' negative value calls it with True and 1.
                If (udtSetting.TummyAdj > 0) Then
                    EnableWaistFit(False, 3)
                Else
                    EnableWaistFit(True, 1)
                End If
            Case Else

        End Select

        ' As in SetStyleOptions, the style is refreshed after every key, matched or not.
        UpdateStyle()
    End Sub

End Module
