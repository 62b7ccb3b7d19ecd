''' <summary>
''' Two dispatchers take a style-group key string and run the routine that refreshes the matching
''' controls and style settings. Both finish by calling UpdateStyle. SetStyleOptions handles style
''' choices made on the tabs, and for several keys it branches on the global giGarmentType.
''' EnableSettingsByStyle handles the measurement combo settings. Both read and write shared globals
''' such as giGarmentType, gbLoadStyle, udtStyle, udtStyleText and udtSetting, so a handler's result
''' depends on what earlier selections left there.
''' </summary>
Module modClassicNavigation

    ''' <summary>
    ''' Each key runs at most one branch. A key not listed here changes nothing, but UpdateStyle at
    ''' the end still runs.
    ''' </summary>
    Friend Sub SetStyleOptions(ByVal sStyleGroup As String)

        ' Purpose   : This procedure enables the components appropriate for the components
        '             selected on the command tabs.

        Select Case sStyleGroup

            Case "Style"
                ' Resets the style set for the current garment type. Types 8 and 6 take their name
                ' from the lower-style text (LStyle), and the others take it from UStyle. Types 8,
                ' 6 and 9 leave gbResetShoulderLength unchanged, while every other type sets it.
                Select Case giGarmentType
                    Case 1
                        gbResetShoulderLength = True
                        ChangeSloperEaseComboBoxes()
                        ResetSloperStyles()
                        EnableSloperControls()
                        ' The name is copied only when gbLoadStyle is False, so a style being
                        ' loaded keeps the name it was saved with.
                        If gbLoadStyle = False Then udtStyle.StyleName = udtStyleText.UStyle
                    Case 8
                        ResetSkirtStyles()
                        If gbLoadStyle = False Then udtStyle.StyleName = udtStyleText.LStyle
                    Case 6
                        ResetPantStyles()
                        If gbLoadStyle = False Then udtStyle.StyleName = udtStyleText.LStyle
                    Case 9
                        EnableAccessories()
                        If gbLoadStyle = False Then udtStyle.StyleName = udtStyleText.UStyle
                    Case 14
                        gbResetShoulderLength = True
                        ResetToddlerStyles()
                        ' During a load, necklines are restored only after the reset, because the
                        ' reset would otherwise overwrite them.
                        If gbLoadStyle = True Then SetNecklinesForLoadStyle()
                        If gbLoadStyle = False Then udtStyle.StyleName = udtStyleText.UStyle
                    Case 13
                        gbResetShoulderLength = True
                        ResetInfantStyles()
                        If gbLoadStyle = True Then SetNecklinesForLoadStyle()
                        If gbLoadStyle = False Then udtStyle.StyleName = udtStyleText.UStyle
                    Case Else
                        gbResetShoulderLength = True
                        ResetStyles()
                        ' In the default branch, a load restores necklines for every type except
                        ' 12. For example, type 12 during a load skips SetNecklinesForLoadStyle,
                        ' while type 2 during a load runs it.
                        If gbLoadStyle = True And giGarmentType <> 12 Then
                            SetNecklinesForLoadStyle()
                        End If
                        If gbLoadStyle = False Then udtStyle.StyleName = udtStyleText.UStyle
                End Select

                ' Runs for every garment type once the reset above is done.
                ResetStyleName(False)

            Case "SleeveTab"
                LoadSleevesListBox()
                SetSleeveStyles()

            Case "CollarTab"
                EnableCollarsTab()

            Case "PocketTab"
                EnablePocketsTab()

            Case "DressSkirtTab"
                EnableDressSkirtStyles()

            Case "PantsTab"
                EnableJumpsuitPantStyles()

            Case "BeltBack"
                SetBeltBackStyles()

            Case "BeltFront"
                SetBeltFrontStyles()

            Case "BClosure"
                SetBackClosureStyles()

            Case "BDarts"
                SetBackDartStyles()

            ' All four pleat keys share the same settings handler.
            Case "BKickPleat", "FKickPleat", "CbPleat", "CfPleat"
                AllFormSettings.EnablePleatSettings()

            Case "BNeck"
                SetBackNeckStyles()

            Case "BYokes"
                AllFormSettings.EnableBackYokes()

            Case "Casing"
                SetWaistlineCasingOptions()

            Case "CollarStyle"
                SetCollarStyles()

            Case "PantDartStyle"
                SetPantDartOptions()

            Case "DressSkirt"
                SetDressWaistSkirtStyles()

            Case "FDarts"
                SetFrontDartStyles()

            Case "FNeck"
                SetFrontNeckStyles()

            ' The key is matched so that only UpdateStyle runs for it.
            Case "FWaistPleats"
                ' No effect here.

            Case "FWaistStyle"
                AllFormSettings.EnableFWaistStyle()

            Case "BWaistStyle"
                AllFormSettings.EnableBWaistStyle()

            Case "FYokes"
                AllFormSettings.EnableFrontYokes()

            Case "HemShape"
                SetHemShapeStyles()

            Case "HemSweep"
                ' Type 8 gets the skirt hem sweep options. Every other type, including 6, gets the
                ' dress options.
                Select Case giGarmentType
                    Case 8
                        SetSkirtHemSweepOptions()
                    Case Else
                        SetDressHemSweepOptions()
                End Select

            Case "HemTreatment"
                ' Type 6 gets the pant hem treatments, and all other types get the general ones.
                Select Case giGarmentType
                    Case 6
                        SetPantHemTreatmentOptions()
                    Case Else
                        SetHemTreatmentOptions()
                End Select

            Case "InsetPleats"
                SetSkirtInsetPleatsOptions()

            Case "LapelStyle"
                EnableLapelStyles()

            Case "LClosure"
                ' Only types 8 and 6 have a lower closure handler; other types do nothing here.
                Select Case giGarmentType
                    Case 8
                        SetSkirtClosureOptions()
                    Case 6
                        SetPantClosureOptions()
                End Select

            Case "Length"
                ' Types 3 and 8 share the skirt lengths, 4 and 7 share the sheath lengths, and 5
                ' and 6 share the pant lengths. Any other type does nothing.
                Select Case giGarmentType
                    Case 3, 8
                        SetSkirtLengthOptions()
                    Case 4, 7
                        SetSheathLengthOptions()
                    Case 5, 6
                        SetPantLengthOptions()
                End Select

            Case "LPocket"
                EnableLowerPockets()

            Case "MidriffStyle"
                ' A gathered midriff enables cmbRuffleGathers. Any other midriff disables it,
                ' unless the hemline treatment is Ruffle, in which case the combo keeps whatever
                ' state it already had.
                Select Case udtStyleText.MidriffStyle
                    Case "Gathered"
                        cmbRuffleGathers.Enabled = True

                    Case Else
                        If udtStyleText.HemlineTreatment = "Ruffle" Then
                            ' do nothing
                        Else
                            cmbRuffleGathers.Enabled = False
                        End If

                End Select

            Case "NeckPoint"
                ' The combo text is compared numerically, and its sign picks the direction while
                ' udtSetting.NeckPoint supplies the size. For a positive entry, NeckPoint 0.25
                ' gives FNeckPoint -0.25 and BNeckPoint 0.25. For a negative entry, Abs makes the
                ' front positive and the back negative whatever the sign of NeckPoint; for
                ' example, NeckPoint -0.25 gives 0.25 and -0.25.
                If cmbNeckPoint.Text = 0 Then
                    udtSetting.FNeckPoint = 0
                    udtSetting.BNeckPoint = 0
                ElseIf cmbNeckPoint.Text > 0 Then
                    udtSetting.FNeckPoint = -udtSetting.NeckPoint
                    udtSetting.BNeckPoint = udtSetting.NeckPoint
                ElseIf cmbNeckPoint.Text < 0 Then
                    udtSetting.FNeckPoint = Math.Abs(udtSetting.NeckPoint)
                    udtSetting.BNeckPoint = -Math.Abs(udtSetting.NeckPoint)
                End If

            Case "NumBTorsoDarts"
                SetBackTorsoDarts()

            Case "NumFTorsoDarts"
                SetFrontTorsoDarts()

            Case "NumFWaistDarts"
                SetSkirtNumFWaistDarts()

            Case "NumBWaistDarts"
                SetSkirtNumBWaistDarts()

            Case "PantStyle"
                SetJumpsuitPantsOptions()

            Case "PantLegStyle"
                SetPantHemlinesByLegStyle()

            Case "PantHem"
                SetPantsHemlines()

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

            Case "ShoulderOptions"
                SetInfantShoulderOptions()

            Case "SsPleat"
                SetSideBoxPleats()

            Case "SkirtFlounce"
                SetSkirtFlounceStyles()

            Case "SkirtGores"
                SetSkirtGores()

            Case "SkirtWaist"
                SetSkirtWaistlineOptions()

            ' The skirt and general wrap-shape keys share one handler.
            Case "SkirtWrapShape", "WrapShape"
                SetWrapShape()

            Case "SkirtYoke"
                SetSkirtYokeOptions()

            Case "Skort"
                SetSkortOptions()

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

            Case "ULength"
                ' Type 3 uses the dress bodice lengths and type 5 uses the jumpsuit bodice
                ' lengths. Other types do nothing.
                Select Case giGarmentType
                    Case 3
                        SetDressBodiceLengthOptions()
                    Case 5
                        SetJumpsuitBodiceLengthOptions()
                End Select

            Case "WaistFit"
                Select Case giGarmentType
                    ' Skirts and pants (8 and 6) have no waist-fit handler, and every other type
                    ' uses the dress options.
                    Case 6, 8

                    Case Else
                        SetDressWaistFitOptions()
                End Select

            Case "YokeSeams"
                AllFormSettings.EnableYokeSeams()

            Case "YokeSeamStyles"
                AllFormSettings.EnableYokeSeamStyles()

            Case "WildCut"
                ' With a wild cut on, a lower waistline of 11 is switched to 1. The waistline text
                ' is set to "Waistband" and the button at index 1 is checked, so the stored value,
                ' the text and the radio selection stay in agreement.
                If udtStyle.WildCut = True Then
                    If udtStyle.LWaist = 11 Then
                        udtStyle.LWaist = 1
                        udtStyleText.LWaistline = "Waistband"
                        WaistBtns(udtStyle.LWaist).Checked = True
                    End If
                End If

        End Select

        ' Runs after every key, including unmatched keys and the keys whose branch is empty.
        UpdateStyle()

    End Sub


    ''' <summary>
    ''' Works like SetStyleOptions but for the combo measurement settings. Most keys map one-to-one
    ''' to a combo handler, and any key not listed leads only to UpdateStyle.
    ''' </summary>
    Friend Sub EnableSettingsByStyle(ByVal sStyleGroup As String)

        ' Purpose   : This procedure makes visible the components appropriate for the components
        '             selected on the command tabs.

        Select Case sStyleGroup

            Case "CbDrop"
                SetComboCbDrop()

            Case "CfDrop"
                SetComboCfDrop()

            Case "CbExtension"
                SetComboCbExtension()

            Case "CfExtension"
                SetComboCfExtension()

            Case "FNeckDepth"
                ' Only front necklines 11 and 12 recompute notch depth. Other necklines ignore a
                ' depth change here.
                Select Case udtStyle.FNeckline
                    Case 11, 12
                        'Notched neckline based on shoulder length in ChangeNotchDepth()
                        ChangeNotchDepth()
                End Select

            Case "FlapSize"
                SetComboFlapSize()

            Case "Flare"
                SetComboFlare()

            Case "ComboLength"
                SetComboGarmentLength()

            Case "NeckPoint"
                SetComboNeckPoint()

            Case "NeckSplit"
                ' Perform nothing.

            Case "NeckWidth"
                SetComboNeckWidth()

            ' This key and "PantsYokeDepth" below both run the same handler.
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

            Case "PantsYokeDepth"
                SetComboPantsYokeDepth()

            ' Matched but empty, so for this key only UpdateStyle runs.
            Case "SleeveLength"

            Case "SsDrop"
                SetComboSsDrop()

            Case "StretchType"
                ' A stretch type change recomputes the reduction through GetStretchReduction, not
                ' through a combo setter.
                GetStretchReduction()

        End Select

        ' Always runs after the dispatch, whichever key was given.
        UpdateStyle()

    End Sub




End Module
