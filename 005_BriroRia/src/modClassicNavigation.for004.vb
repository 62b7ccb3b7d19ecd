' modClassicNavigation routines of modClassicNavigation.vb that 004 also compile (linked).

Partial Module modClassicNavigation

    ''' <summary>
    ''' Applies the infant screen's response to a change in the style group named by sStyleGroup, by
    ''' enabling controls and adjusting udtStyle and udtSetting. An unknown group name changes
    ''' nothing here but still reaches UpdateStyle below.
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
                    ' Styles without a collar of their own, and any other style with a lapped
                    ' shoulder, disable the collar list instead of loading it.
                    Case "Sundress", "Kimono", "Skirt", "Pants", "Bloomers", "Panel Pants", "Playsuit", "Overalls", "Swaddling", "Shrug"
                        lstCollarStyles.Enabled = False
                    Case Else
                        If udtStyle.LappedShoulder = True Then lstCollarStyles.Enabled = False Else LoadInfantCollarsListBox()
                End Select

                ' A zero collar width defaults to 1 before display, so the combo does not show 0.
                ' The text is the stored width scaled by udtGlobal.dUnits.
                If udtSetting.CollarWidth = 0 Then udtSetting.CollarWidth = 1
                cmbCollar.Text = (udtSetting.CollarWidth * udtGlobal.dUnits).ToString

            Case "CollarStyle"
                EnableInfantCollarSettings()

            Case "Closure"
                ' The upper closure code is copied into LClosure, and BClosure is 0 except for
                ' code 6. Code 6 leaves the button combo as it was, and unlisted codes change
                ' neither the closures nor the combo.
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
                ' Choosing a neckline resets the collar to "No Collar" except while a saved style
                ' is being loaded, so a stored collar survives loading.
                If gbLoadStyle = False Then
                    udtStyle.CollarStyle = 0
                    udtStyleText.CollarStyle = "No Collar"
                End If

            Case "HemTreatment"
                SetToddlerHemTreatmentOptions()

            Case "LPocket"
                EnableLowerPockets()

            Case "SleeveCuffs"
                ' The cuff code decides which cuff sizes can be edited. Codes 0 and 21 allow
                ' neither, 22 allows both, and 1, 3, 8 and 20 allow length only while width keeps
                ' its prior state. Any other code allows width only.
                Select Case udtStyle.SleeveCuff
                    Case 0, 21
                        cmbSleeveCuffLength.Enabled = False
                        cmbSleeveCuffWidth.Enabled = False

                    Case 22
                        cmbSleeveCuffLength.Enabled = True
                        cmbSleeveCuffWidth.Enabled = True

                    Case 1, 3, 8, 20
                        cmbSleeveCuffLength.Enabled = True

                    Case Else
                        cmbSleeveCuffLength.Enabled = False
                        cmbSleeveCuffWidth.Enabled = True

                End Select

            Case "SleeveStyle"
                EnableInfantSleeveSettings()

            Case "SleeveSeam"
                ' Sleeve seams are acted on only for sleeve styles 2 and 8. Seam 2 disables the
                ' hem circumference, while seam 1 enables it.
                Select Case udtStyle.SleeveStyle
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
                        ' A gathered skirt forces HemlineSweep to 1. When no gathers are set, it
                        ' starts at 2.5, shown scaled by dUnits. An existing gathers value is kept
                        ' and its text is not rewritten.
                        udtStyle.HemlineSweep = 1
                        cmbSkirtGathers.Enabled = True
                        If udtSetting.SkirtGathers = 0 Then
                            udtSetting.SkirtGathers = 2.5
                            cmbSkirtGathers.Text = udtSetting.SkirtGathers * udtGlobal.dUnits
                        End If

                        ' Hem treatment buttons 0, 1, 2 and 8 are disabled for both gathered and
                        ' circle skirts.
                        HemBtns(0).Enabled = False
                        HemBtns(1).Enabled = False
                        HemBtns(2).Enabled = False
                        HemBtns(8).Enabled = False

                        ' Any set treatment is reset to code 0, "None". The button indexed by that
                        ' code is then checked, because HemBtns is indexed by treatment code.
                        If udtStyle.HemlineTreatment > 0 Then
                            udtStyle.HemlineTreatment = 0
                            udtStyleText.HemlineTreatment = "None"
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

                ' For every skirt style, not only the two handled above, a lower closure of 0
                ' becomes 1.
                If udtStyle.LClosure = 0 Then udtStyle.LClosure = 1

        End Select

        ' UpdateStyle runs after every group, including unknown ones, and the infant changed flag
        ' is cleared afterwards.
        UpdateStyle()
        gbInfantStyleChanged = False

    End Sub

    ''' <summary>
    ''' This is the toddler counterpart of the infant routine. Most groups hand off to a dedicated
    ''' Set or Enable routine; only the collar tab and pant waist choices are decided here.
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
                    ' Only these styles load the toddler collar list and every other style
                    ' disables it. This is the reverse of the infant rule, which lists the styles
                    ' to exclude.
                    Case "Tee Shirt", "Raglan", "Kimono", "Dress Shirt", "Vest", "Sweatshirt", "Princess", "Sleeper", "Jumpsuit", "Cape", "Capelet", "One Piece Dress", "Yoked Dress", "Two Piece Dress", "Drop Waist Dress", "Empire Waist Dress", "Leotard", "Jumper", "Shirt"
                        LoadToddlerCollarsListBox()

                    Case Else
                        lstCollarStyles.Enabled = False

                End Select

                ' Toddlers use the same collar-width default of 1 as the infant screen.
                If udtSetting.CollarWidth = 0 Then udtSetting.CollarWidth = 1
                cmbCollar.Text = (udtSetting.CollarWidth * udtGlobal.dUnits).ToString

            Case "PocketTab"
                EnablePocketsTab()

            Case "CollarStyle"
                EnableToddlerCollarSettings()

            ' The front and back pleat groups share one routine.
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
                SetPantLengthOptions()

            Case "LeotardLegStyle"
                SetToddlerLeotardLegStyle()

            Case "LPocket"
                EnableLowerPockets()

            Case "PantWaist"
                ' The "PantWaist" group serves skirts too: Skirt gets the skirt waist options, and
                ' every other style gets the pant ones.
                Select Case udtStyleText.UStyle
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

        ' As for infants, UpdateStyle follows every group and gbToddlerStyleChanged is then
        ' cleared.
        UpdateStyle()
        gbToddlerStyleChanged = False

    End Sub

    ''' <summary>
    ''' Swimwear dispatch covers five groups, each passed to its own routine.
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

        ' UpdateStyle runs for any group. Unlike the infant and toddler routines, no changed flag
        ' is cleared here.
        UpdateStyle()

    End Sub

End Module
