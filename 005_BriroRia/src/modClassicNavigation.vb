Module modClassicNavigation

    ''' <summary>
    ''' Routes a style group chosen on a command tab to the routine that enables its dependent
    ''' choices. Several groups branch on giGarmentType.
    ''' </summary>
    Friend Sub SetStyleOptions(ByVal sStyleGroup As String)

        ' Purpose   : This procedure enables the components appropriate for the components
        '             selected on the command tabs.

        Select Case sStyleGroup

            Case "Style"
                Select Case giGarmentType
                    Case 1
                        ' The shoulder length reset is requested for every type except 8, 6 and 9.
                        gbResetShoulderLength = True
                        ChangeSloperEaseComboBoxes()
                        ResetSloperStyles()
                        EnableSloperControls()
                        ' The style name is overwritten only when not loading, so a loaded style
                        ' keeps its saved name. Types 8 and 6 take it from LStyle, all others from
                        ' UStyle.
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
                        ' Garment type 12 is left out of SetNecklinesForLoadStyle while a style
                        ' loads; every other type reaching Case Else gets it.
                        If gbLoadStyle = True And giGarmentType <> 12 Then
                            SetNecklinesForLoadStyle()
                        End If
                        If gbLoadStyle = False Then udtStyle.StyleName = udtStyleText.UStyle
                End Select

                ' Runs after every garment type branch, and after the name may have been set
                ' above.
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

            ' All four pleat groups share one settings routine.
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
                ' Type 8 uses the skirt sweep options; every other type, including unlisted ones,
                ' uses the dress options.
                Select Case giGarmentType
                    Case 8
                        SetSkirtHemSweepOptions()
                    Case Else
                        SetDressHemSweepOptions()
                End Select

            Case "HemTreatment"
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
                ' Only types 8 and 6 have lower closure options; other types fall through with no
                ' change.
                Select Case giGarmentType
                    Case 8
                        SetSkirtClosureOptions()
                    Case 6
                        SetPantClosureOptions()
                End Select

            Case "Length"
                ' Types not listed here get no length update, although UpdateStyle still runs.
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
                Select Case udtStyleText.MidriffStyle
                    Case "Gathered"
                        cmbRuffleGathers.Enabled = True

                    Case Else
                        ' A Ruffle hemline also uses cmbRuffleGathers, so the combo is switched
                        ' off only when neither the midriff nor the hemline needs it.
                        If udtStyleText.HemlineTreatment = "Ruffle" Then
                            ' do nothing
                        Else
                            cmbRuffleGathers.Enabled = False
                        End If

                End Select

            Case "NeckPoint"
                If cmbNeckPoint.Text = 0 Then
                    udtSetting.FNeckPoint = 0
                    udtSetting.BNeckPoint = 0
                ElseIf cmbNeckPoint.Text > 0 Then
                    ' The NeckPoint combo text must hold a number, because it is compared with 0
                    ' by implicit conversion. A positive entry gives the front the negated
                    ' NeckPoint and the back NeckPoint itself; with NeckPoint 0.25 that is front
                    ' -0.25 and back 0.25.
                    udtSetting.FNeckPoint = -udtSetting.NeckPoint
                    udtSetting.BNeckPoint = udtSetting.NeckPoint
                ElseIf cmbNeckPoint.Text < 0 Then
                    ' A negative entry uses Math.Abs, so the front comes out positive and the back
                    ' negative whatever sign NeckPoint holds; with NeckPoint -0.25 that is front
                    ' 0.25 and back -0.25.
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

            ' Both group names lead to the same wrap shape handling.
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
                Select Case giGarmentType
                    Case 3
                        SetDressBodiceLengthOptions()
                    Case 5
                        SetJumpsuitBodiceLengthOptions()
                End Select

            Case "WaistFit"
                Select Case giGarmentType
                    ' Types 6 and 8 deliberately skip the dress waist-fit options.
                    Case 6, 8

                    Case Else
                        SetDressWaistFitOptions()
                End Select

            Case "YokeSeams"
                AllFormSettings.EnableYokeSeams()

            Case "YokeSeamStyles"
                AllFormSettings.EnableYokeSeamStyles()

            Case "WildCut"
                If udtStyle.WildCut = True Then
                    ' A wild cut cannot keep lower waist 11, so it is forced to 1 ("Waistband").
                    ' The text and the radio button, indexed by LWaist, are kept in step with it.
                    If udtStyle.LWaist = 11 Then
                        udtStyle.LWaist = 1
                        udtStyleText.LWaistline = "Waistband"
                        WaistBtns(udtStyle.LWaist).Checked = True
                    End If
                End If

        End Select

        ' Runs for every group, including unmatched ones and those with no action of their own, so
        ' the preview is always redrawn.
        UpdateStyle()

    End Sub


    ''' <summary>
    ''' Handles the setting combos rather than the style choices, and also ends by redrawing the
    ''' preview.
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
                ' Only front necklines 11 and 12 recalculate the notch depth; other necklines
                ' ignore this group.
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

            ' Both "PantYokeDepth" and "PantsYokeDepth" reach the same routine, so either group
            ' name works.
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

            Case "SleeveLength"

            Case "SsDrop"
                SetComboSsDrop()

            Case "StretchType"
                GetStretchReduction()

        End Select

        UpdateStyle()

    End Sub


    ''' <summary>
    ''' Infant counterpart of SetStyleOptions. It clears gbInfantStyleChanged after the preview is
    ''' redrawn.
    ''' </summary>
    Friend Sub SetInfantStyleOptions(ByVal sStyleGroup As String)

        ' Purpose   : This procedure enables the components appropriate for the components
        '             selected on the command tabs.

        Select Case sStyleGroup

            Case "Style"
                ResetInfantStyles()

            Case "SleeveTab"
                EnableInfantSleeveStyles()
                EnableInfantSleeveSettings()
                LoadInfantsSleeveListBox()

            Case "CollarTab"
                Select Case udtStyleText.UStyle
                    ' These infant styles never offer collars.
                    Case "Sundress", "Kimono", "Skirt", "Pants", "Bloomers", "Panel Pants", "Playsuit", "Overalls", "Swaddling", "Shrug"
                        lstCollarStyles.Enabled = False
                    Case Else
                        ' A lapped shoulder also rules out a collar. Any other style loads the
                        ' infant collar list.
                        If udtStyle.LappedShoulder = True Then lstCollarStyles.Enabled = False Else LoadInfantCollarsListBox()
                End Select

                ' A collar width of 0 is shown as 1 before it is displayed. The combo holds width
                ' times dUnits, so width 1.5 with dUnits 1 reads "1.5".
                If udtSetting.CollarWidth = 0 Then udtSetting.CollarWidth = 1
                cmbCollar.Text = (udtSetting.CollarWidth * udtGlobal.dUnits).ToString

            Case "CollarStyle"
                EnableInfantCollarSettings()

            Case "Closure"
                ' The upper closure is copied to the lower closure. Back closure is 6 only when
                ' the upper closure is 6, and 0 otherwise. Case 6 leaves cmbButton as it was, and
                ' any other value changes nothing.
                Select Case udtStyle.UClosure
                    Case 0
                        udtStyle.LClosure = 0
                        udtStyle.BClosure = 0
                        cmbButton.Enabled = False
                    Case 1
                        udtStyle.LClosure = 1
                        udtStyle.BClosure = 0
                        cmbButton.Enabled = True
                    Case 3
                        udtStyle.LClosure = 3
                        udtStyle.BClosure = 0
                        cmbButton.Enabled = False
                    Case 6
                        udtStyle.LClosure = 6
                        udtStyle.BClosure = 6
                End Select

            Case "FNeck"
                ChangeInfantNeckDepth()
                AllFormSettings.EnableNeckShape()
                cmbFNeckDepth.Enabled = True
                cmbBNeckDepth.Enabled = True
                ' While a saved style is loading, the collar read from it is kept. Otherwise a new
                ' front neckline always clears the collar to "No Collar".
                If gbLoadStyle = False Then
                    udtStyle.CollarStyle = 0
                    udtStyleText.CollarStyle = "No Collar"
                End If

            Case "HemTreatment"
                SetToddlerHemTreatmentOptions()

            Case "LPocket"
                EnableLowerPockets()

            Case "SleeveCuffs"
                Select Case udtStyle.SleeveCuff
                    Case 0, 21
                        cmbSleeveCuffLength.Enabled = False
                        cmbSleeveCuffWidth.Enabled = False

                    Case 22
                        cmbSleeveCuffLength.Enabled = True
                        cmbSleeveCuffWidth.Enabled = True

                    ' These cuffs switch on only the length combo and leave the width combo in its
                    ' current state.
                    Case 1, 3, 8, 20
                        cmbSleeveCuffLength.Enabled = True

                    Case Else
                        cmbSleeveCuffLength.Enabled = False
                        cmbSleeveCuffWidth.Enabled = True

                End Select

            Case "SleeveStyle"
                EnableInfantSleeveSettings()

            Case "SleeveSeam"
                Select Case udtStyle.SleeveStyle
                    ' Only sleeve styles 2 and 8 react to the seam choice. Seam 2 keeps the length
                    ' combo on but switches off hem circumference.
                    Case 2, 8
                        Select Case udtStyle.SleeveSeam
                            Case 1
                                ' One-piece sleeve style.
                                cmbSleeveLength.Enabled = True
                                cmbSleeveHemCir.Enabled = True

                            Case 2
                                cmbSleeveLength.Enabled = True
                                cmbSleeveHemCir.Enabled = False
                        End Select

                End Select

            Case "SkirtStyle"
                Select Case udtStyleText.LStyle
                    Case "Gathered"
                        ' Only the Gathered branch sets HemlineSweep. Circle leaves the sweep as
                        ' it was and switches off the gathers combo instead.
                        udtStyle.HemlineSweep = 1
                        cmbSkirtGathers.Enabled = True
                        If udtSetting.SkirtGathers = 0 Then
                            ' A gathered skirt needs a nonzero gather amount, so zero falls back
                            ' to 2.5, shown multiplied by dUnits. With dUnits at 1 the combo shows
                            ' 2.5.
                            udtSetting.SkirtGathers = 2.5
                            cmbSkirtGathers.Text = udtSetting.SkirtGathers * udtGlobal.dUnits
                        End If

                        HemBtns(0).Enabled = False
                        HemBtns(1).Enabled = False
                        HemBtns(2).Enabled = False
                        HemBtns(8).Enabled = False

                        If udtStyle.HemlineTreatment > 0 Then
                            udtStyle.HemlineTreatment = 0
                            udtStyleText.HemlineTreatment = "None"
                            ' HemBtns is indexed by the treatment value, so index 0 is the "None"
                            ' button. It is checked here even though it was disabled just above.
                            HemBtns(udtStyle.HemlineTreatment).Checked = True
                        End If

                    Case "Circle"
                        cmbSkirtGathers.Enabled = False
                        HemBtns(0).Enabled = False
                        HemBtns(1).Enabled = False
                        HemBtns(2).Enabled = False
                        HemBtns(8).Enabled = False
                        If udtStyle.HemlineTreatment > 0 Then
                            udtStyle.HemlineTreatment = 0
                            udtStyleText.HemlineTreatment = "None"
                            HemBtns(udtStyle.HemlineTreatment).Checked = True
                        End If
                End Select

                ' Every SkirtStyle event leaves LClosure nonzero, defaulting it to 1, whichever
                ' branch ran above.
                If udtStyle.LClosure = 0 Then udtStyle.LClosure = 1

        End Select

        UpdateStyle()
        ' The flag is cleared only after UpdateStyle has run.
        gbInfantStyleChanged = False

    End Sub


    ''' <summary>
    ''' Toddler counterpart. It clears gbToddlerStyleChanged after the preview is redrawn.
    ''' </summary>
    Friend Sub SetToddlerStyleOptions(ByVal sStyleGroup As String)

        ' Purpose   : This procedure enables the components appropriate for the components
        '             selected on the command tabs.

        Select Case sStyleGroup

            Case "Style"
                ResetToddlerStyles()

            Case "SleeveTab"
                EnableToddlerSleeveStyles()
                EnableToddlerSleeveSettings()
                LoadToddlersSleeveListBox()

            Case "CollarTab"
                Select Case udtStyleText.UStyle
                    ' Only these toddler styles load the collar list; any other style gets the
                    ' list disabled.
                    Case "Tee Shirt", "Raglan", "Kimono", "Dress Shirt", "Vest", "Sweatshirt", "Princess", "Sleeper", "Jumpsuit", "Cape", "Capelet", "One Piece Dress", "Yoked Dress", "Two Piece Dress", "Drop Waist Dress", "Empire Waist Dress", "Leotard", "Jumper", "Shirt"
                        LoadToddlerCollarsListBox()

                    Case Else
                        lstCollarStyles.Enabled = False

                End Select

                If udtSetting.CollarWidth = 0 Then udtSetting.CollarWidth = 1
                cmbCollar.Text = (udtSetting.CollarWidth * udtGlobal.dUnits).ToString

            Case "PocketTab"
                EnablePocketsTab()

            Case "CollarStyle"
                EnableToddlerCollarSettings()

            Case "CfPleat", "CbPleat"
                EnableToddlerPleatSettings()

            Case "Closure"
                SetToddlerClosureOptions()

            Case "FNeck"
                SetToddlerFrontNeckOptions()

            Case "HemSweep"
                SetToddlerHemSweepOptions()

            Case "HemTreatment"
                SetToddlerHemTreatmentOptions()

            Case "Length"
                ' Toddler lengths always use the pant length options.
                SetPantLengthOptions()

            Case "LeotardLegStyle"
                SetToddlerLeotardLegStyle()

            Case "LPocket"
                EnableLowerPockets()

            Case "PantWaist"
                Select Case udtStyleText.UStyle
                    ' A toddler Skirt takes skirt waist options under the PantWaist group; every
                    ' other style takes pant waist options.
                    Case "Skirt"
                        SetToddlerSkirtWaistOptions()

                    Case Else
                        SetToddlerPantWaistOptions()

                End Select

            Case "PantLegStyle"
                SetToddlerPantLegStyles()

            Case "SleeveCuff"
                SetToddlerSleeveCuffs()

            Case "SleeveStyle"
                EnableToddlerSleeveSettings()

            Case "SleeveSeam"
                SetToddlerSleeveSeams()

            Case "SkirtStyle"
                SetToddlerSkirtStyles()

            Case "SkirtYoke"
                SetToddlerSkirtYokeOptions()

            Case "ULength"
                SetToddlerBodiceLengthOptions()

        End Select

        UpdateStyle()
        gbToddlerStyleChanged = False

    End Sub


    ''' <summary>
    ''' Swimwear counterpart. It has no change flag to clear.
    ''' </summary>
    Friend Sub SetSwimwearStyleOptions(ByVal sStyleGroup As String)

        ' Purpose   : This procedure enables the components appropriate for the components selected on the command tabs.

        Select Case sStyleGroup

            Case "Style"
                EnableSwimwearStyles()

            Case "BodiceStyle"
                SetSwimwearBodiceStyles()

            Case "Styleline"
                SetSwimStylelineOptions()

            Case "LeotardLegStyle"
                SetSwimLeotardLegStyle()

            Case "PantyStyle"
                SetSwimwearPantyStyleOptions()

        End Select

        UpdateStyle()

    End Sub

End Module
