''' <summary>
''' Routes a change in one named style group to the routine that refreshes the matching controls and
''' style values, and branches again on the current garment type where the groups differ by garment.
''' SetStyleOptions handles style, tab and option groups, while EnableSettingsByStyle handles combo
''' and stretch settings. Both match the group by its string name and both end by calling
''' UpdateStyle, whether or not the name matched a Case. The shared state read here is
''' giGarmentType, gbLoadStyle, udtStyle and udtStyleText, and the "Style" group writes
''' udtStyle.StyleName.
''' </summary>
Module modClassicNavigation
    ''' <summary>
    ''' sStyleGroup names the group that changed; a name with no Case, such as a misspelling,
    ''' changes nothing here but still reaches UpdateStyle at the end.
    ''' </summary>
    Friend Sub SetStyleOptions(sStyleGroup As String)
        Select Case sStyleGroup
            Case "Style"
                ' For a garment type with no Case below, no styles are reset, but
                ' ResetStyleName(False) and UpdateStyle still run.
                Select Case giGarmentType
                    Case enumGarmentType.MinimumSloper
                        Call ResetSloperStyles()
                        Call EnableSloperControls()

                        ' While gbLoadStyle is set, StyleName is left untouched so the loaded
                        ' style's name survives; only a fresh selection takes the default name
                        ' from udtStyleText.
                        If Not gbLoadStyle Then
                            udtStyle.StyleName = udtStyleText.UStyle
                        End If

                    Case enumGarmentType.Foundation
                        ' Unlike the sloper branch, controls are enabled here before the styles
                        ' are reset.
                        Call EnableFoundationControls()

                        Call ResetFoundationStyles()

                        If Not gbLoadStyle Then
                            udtStyle.StyleName = udtStyleText.UStyle
                        End If

                    Case enumGarmentType.Activewear
                        Call ResetActivewearStyles()

                        ' SetNecklinesForLoadStyle runs only while loading a style, and always
                        ' before the bodice list is rebuilt.
                        If gbLoadStyle = True Then Call SetNecklinesForLoadStyle()

                        Call LoadBodiceStylesListBox()

                        If Not gbLoadStyle Then
                            udtStyle.StyleName = udtStyleText.UStyle
                        End If

                    Case enumGarmentType.Swimwear
                        Call ResetSwimwearStyles()

                        Call LoadBodiceStylesListBox()
                        Call LoadSkirtStylesListBox()

                        If Not gbLoadStyle Then
                            udtStyle.StyleName = udtStyleText.UStyle
                        End If

                    ' Pants and Skirts take their default name from LStyle; every other garment
                    ' type handled here takes UStyle.
                    Case enumGarmentType.Pants
                        Call ResetPantStyles()

                        If Not gbLoadStyle Then
                            udtStyle.StyleName = udtStyleText.LStyle
                        End If

                    Case enumGarmentType.Skirts
                        Call ResetSkirtStyles()

                        If Not gbLoadStyle Then
                            udtStyle.StyleName = udtStyleText.LStyle
                        End If

                    Case enumGarmentType.Accessories
                        Call EnableAccessories()

                        If Not gbLoadStyle Then
                            udtStyle.StyleName = udtStyleText.UStyle
                        End If
                End Select

                ' Runs after the garment branch for every garment type, including types with no
                ' Case above.
                Call ResetStyleName(False)
            Case "SleeveTab"
                ' The sleeves list is filled before SetSleeveStyles runs against it.
                Call LoadSleevesListBox()
                Call SetSleeveStyles()
            Case "CollarTab"
                Call EnableCollarsTab()
            Case "PantsTab"
                ' The pants tab reloads the skirt styles list as well as the pant styles list.
                Call LoadSkirtStylesListBox()
                Call LoadPantStylesListBox()
            Case "PocketTab"
                Call EnablePocketsTab()
            Case "BodiceStyle"
                ' Only Swimwear and Activewear have bodice style routines; for any other garment
                ' type this group reaches only UpdateStyle.
                Select Case giGarmentType
                    Case enumGarmentType.Swimwear
                        Call SetSwimwearBodiceStyles()
                    Case enumGarmentType.Activewear
                        Call SetActivewearBodiceStyles()
                End Select
            Case "BClosure"
                Call SetBackClosureStyles()
            Case "BDarts"
                Call SetBackDartStyles()
            Case "BraSeam"
                Call SetBraSeamOptions()
            Case "BraStyleline"
                Call SetBraStylelineOptions()
            Case "BNeck"
                ' Swimwear has its own back neck routine; every other garment type, Activewear
                ' included, uses the general one. FDarts and FNeck below split the same way.
                Select Case giGarmentType
                    Case enumGarmentType.Swimwear
                        Call SetSwimwearBackNeckStyles()
                    Case Else
                        Call SetBackNeckStyles()
                End Select
            Case "CollarStyle"
                Call SetCollarStyles()
            Case "FDarts"
                Select Case giGarmentType
                    Case enumGarmentType.Swimwear
                        Call SetSwimwearDarts()
                    Case Else
                        Call SetFrontDartStyles()
                End Select
            Case "FNeck"
                Select Case giGarmentType
                    Case enumGarmentType.Swimwear
                        Call SetSwimwearFrontNeckStyles()
                    Case Else
                        Call SetFrontNeckStyles()
                End Select
            Case "HemShape"
                ' The skirts' hem shape (its Details buttons, on 005's screen) only redrafts, as its sweep does.
                If giGarmentType <> enumGarmentType.Skirts Then Call SetActivewearHemShapeOptions()
            Case "HemSweep"
                ' The skirts' sweep only redrafts; the activewear routine sets that screen's hem shape
                ' and casing, which the skirts screen lacks.
                If giGarmentType <> enumGarmentType.Skirts Then Call SetActivewearHemSweepOptions()
            Case "HemTreatment"
                ' Skirts get the skirt-specific hem treatment settings on AllFormSettings; all
                ' other garment types get the general ones.
                Select Case giGarmentType
                    Case enumGarmentType.Skirts
                        Call AllFormSettings.EnableSkirtHemTreatmentSettings()
                    Case Else
                        Call AllFormSettings.EnableHemTreatmentSettings()
                End Select
            Case "SheathLength" : Call SetSheathLengthOptions()
            Case "PantLength" : Call SetPantLengthOptions()
            Case "SkirtLength" : Call SetSkirtLengthOptions()
            Case "LeotardLegStyle"
                ' As with BodiceStyle, only Swimwear and Activewear have a routine; other types
                ' set nothing here.
                Select Case giGarmentType
                    Case enumGarmentType.Swimwear
                        Call SetSwimwearLeotardLegStyleOptions()
                    Case enumGarmentType.Activewear
                        Call SetActivewearLeotardLegStyleOptions()
                End Select
            Case "LowerBraBand"
                Call SetLowerBraBandOptions()
            Case "LClosure"
                ' Any nonzero LClosure enables the zipper type combo and only 0 disables it:
                ' LClosure = 2 enables it, LClosure = 0 disables it.
                If udtStyle.LClosure = 0 Then
                    cmbZipperType.Enabled = False
                Else
                    cmbZipperType.Enabled = True
                End If
            Case "LPocket"
                Call EnableLowerPockets()
            Case "PantStyle"
                Call SetActivewearPantStyles()
            Case "PantLegStyle"
                Call EnablePantHemTreatmentByLegStyle()
            Case "PantWaist"
                Call SetPantWaistlineOptions()
            Case "SkirtWaist"
                Call SetSkirtWaistlineOptions()
            Case "SkirtStyle" : Call EnableActivewearSkirtStyles()
            Case "Skort" : Call SetSkortOptions()
            Case "SleeveConvertible"
                Call SetSleeveConvertible()
            Case "SleeveCuffs"
                Call SetSleeveCuffStyles()
            Case "SleeveHemShape"
                Call SetSleeveHemShape()
            ' The same name "SleeveLength" in EnableSettingsByStyle calls SetComboSleeveLength
            ' instead, so a key shared by the two methods leads to different routines.
            Case "SleeveLength"
                Call SetSleeveLengthOptions()
            Case "SleeveSeam"
                Call SetSleeveUnderarmStyles()
            Case "SleeveStyle"
                Call SetSleeveStyles()
            Case "SwimwearPanties" : Call SetSwimwearPantyStyleOptions()
            Case "UClosure"
                Call SetFrontClosureStyles()
            Case "ULength"
                ' Only Activewear and Swimwear set a bodice length; other garment types skip
                ' straight to UpdateStyle.
                Select Case giGarmentType
                    Case enumGarmentType.Activewear
                        Call SetActivewearBodiceLength()
                    Case enumGarmentType.Swimwear
                        Call SetSwimwearBodiceLength()
                End Select
            Case "UpperCup"
                Call SetUpperCupOptions()
            Case "WaistFit"
                ' The sloper has its own waist fit routine, Pants and Skirts share
                ' SetWaistFitOptions, and other garment types set nothing here.
                Select Case giGarmentType
                    Case enumGarmentType.MinimumSloper
                        Call SetSloperWaistFitOptions()
                    Case enumGarmentType.Pants, enumGarmentType.Skirts
                        Call SetWaistFitOptions()
                End Select
        End Select
        ' Runs after every group, matched or not, so callers need no separate update.
        Call UpdateStyle()
    End Sub

    ''' <summary>
    ''' Handles the combo and stretch groups; a name shared with SetStyleOptions, such as
    ''' "SleeveLength", leads to a different routine here.
    ''' </summary>
    Friend Sub EnableSettingsByStyle(sStyleGroup As String)
        Select Case sStyleGroup
            Case "BraStretch"
                ' The three stretch groups (BraStretch, PantyStretch, StretchType) call Get
                ' routines rather than Set routines.
                Call GetBraStretchReduction()
            Case "CbDrop" : Call SetComboCbDrop()
            Case "CfDrop" : Call SetComboCfDrop()
            Case "CbExtension" : Call SetComboCbExtension()
            Case "CfExtension" : Call SetComboCfExtension()
            Case "FlapSize" : Call SetComboFlapSize()
            Case "Flare" : Call SetComboFlare()
            ' HipDepth and RuffleWidth have no routine of their own and only reach UpdateStyle
            ' below, the same as an unmatched name.
            Case "HipDepth"
            Case "SkirtComboLength" : Call SetSkirtComboLength()
            Case "PantComboLength" : Call SetPantsComboLength()
            Case "SheathComboLength" : Call SetSheathComboLength()
            Case "Nursing" : Call SetNursingStyleOptions()
            Case "Mastectomy" : Call SetMastectomyOptions()
            Case "NeckPoint" : Call SetComboNeckPoint()
            Case "NeckWidth" : Call SetComboNeckWidth()
            Case "PantYokeDepth" : Call SetComboPantsYokeDepth()
            Case "PantyStretch" : Call GetPantyStretchReduction()
            Case "PktSize" : Call SetComboPocketSize()
            Case "RuffleWidth"
            Case "Seams" : Call SetComboSeamAllowance()
            Case "ShoulderHeight" : Call SetComboShoulderHeight()
            Case "ShoulderLength" : Call SetComboShoulderLength()
            Case "ShoulderPoint" : Call SetComboShoulderPoint()
            Case "SleeveLength" : Call SetComboSleeveLength()
            Case "SsDrop" : Call SetComboSsDrop()
            Case "StretchType" : Call GetStretchReduction()
        End Select
        ' Runs for every group name, matched or not.
        Call UpdateStyle()
    End Sub

End Module
