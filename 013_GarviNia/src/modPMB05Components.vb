''' <summary>
''' Sets up the skirt-related controls on the PMB05 screen from the shared style state in udtStyle,
''' udtStyleText and udtSetting, writing some defaults back into that state.
''' SetPMB05DressBodiceLengthOptions resets the skirt defaults, reloads the skirt style list and
''' decides from the upper length and style whether that list can be used.
''' EnablePMB05SkirtStyleSettings first runs three helper routines and resets a baseline. It then
''' adjusts controls and forced values for the chosen lower style, and passes the hem treatment and
''' sweep decisions to another module. Each numeric style field is kept paired with its matching
''' text field.
''' </summary>
Module modPMB05Components

    Friend Sub SetPMB05DressBodiceLengthOptions()

        ' initiate combo boxes on PMB05 when the bodice length set to dress (1)

        Dim bEnable As Boolean

        ' Defaults are written only when gbLoadStyle is False, so values already held in the style
        ' state survive while a style is loading.
        If Not (gbLoadStyle) Then

            udtStyle.LStyle = 1
            udtStyleText.LStyle = "Classic"

            udtStyle.HemlineSweep = 1
            udtStyleText.HemlineSweep = "Straight"
            ' The numeric code doubles as the button index, so the radio button matching the
            ' stored value gets checked.
            HemSweepBtns(udtStyle.HemlineSweep).Checked = True

            udtStyle.HemlineTreatment = 0
            udtStyleText.HemlineTreatment = "None"
            HemBtns(udtStyle.HemlineTreatment).Checked = True

            udtStyle.HemShape = 1
            udtStyleText.HemShape = "Straight"

            udtSetting.Blousing = 0
            cmbBlousing.Text = "0"

        End If

        LoadPMB05SkirtStylesListBox()

        ' bEnable starts False, so only ULength 0 or 4 can enable the list. For 4, only the five
        ' named upper styles enable it. For 0, every style except the two inset styles enables it.
        Select Case udtStyle.ULength
            Case 0
                giComponentFlag = 1
                Select Case udtStyleText.UStyle
                    Case "Diamond Insets", "Teardrop Insets" : bEnable = False
                    Case Else : bEnable = True
                End Select
            Case 4
                Select Case udtStyleText.UStyle
                    Case "Diamond Insets", "Teardrop Insets", "Flapper", "Pie Wedge Top", "Camisole" : bEnable = True
                End Select
        End Select

        lstSkirtStyles.Enabled = bEnable

    End Sub

    Friend Sub EnablePMB05SkirtStyleSettings()
        ' enable or disable PMB05 components based on the selected skirt style
        Dim bEnableHemSweep As Boolean
        Dim bEnableHemTreatment As Boolean

        ' These helpers run before the baseline resets and the style cases below, so later
        ' settings for the same controls take precedence.
        Call EnablePMB05PanelByStyle()
        Call EnablePMB05FrontClosuresByStyle()
        Call EnablePMB05BackClosuresByStyle()

        ' Baseline: trim, train length, pleat width and flounce buttons 1 to 5 start disabled and
        ' hem width enabled. Each style case re-enables only what it uses.
        EnableTrimOptions(False)

        cmbTrainLength.Enabled = False
        cmbPleatWidth.Enabled = False
        cmbHemWidth.Enabled = True

        SkirtFlounceBtns(1).Enabled = False
        SkirtFlounceBtns(2).Enabled = False
        SkirtFlounceBtns(3).Enabled = False
        SkirtFlounceBtns(4).Enabled = False
        SkirtFlounceBtns(5).Enabled = False

        ' Both hem flags start False, so any style that never sets them, such as "Chevron" or
        ' "Circle", ends with hem treatment and sweep disabled.
        Select Case udtStyleText.LStyle
            Case "Classic"
                bEnableHemTreatment = True
                bEnableHemSweep = True

            Case "Chevron"
                TierBtns(1).Enabled = True
                TierBtns(2).Enabled = True
                TierBtns(3).Enabled = True

            Case "Circle", "Handkerchief"
                cmbHipDepth.Enabled = False
                cmbFlare.Enabled = False
                cmbHipEase.Enabled = False
                cmbSkirtGathers.Enabled = False

            Case "Eight Panel"
                UClosureBtns(1).Enabled = False
                UClosureBtns(2).Enabled = False
                UClosureBtns(3).Enabled = False

                ' Closure is forced to code 0, and button 0 is checked. That button stays usable
                ' because only buttons 1 to 3 are disabled.
                udtStyle.UClosure = 0
                udtStyleText.UClosure = "No Closure"
                UClosureBtns(udtStyle.UClosure).Checked = True

                ' Yoke depth is one more than hip depth, then scaled by dUnits and rounded by CInt
                ' for display. For example, HipDepth 8.0 gives 9.0, shown as "23" when dUnits is
                ' 2.54 (22.86 rounded).
                udtSetting.LYokeDepth = udtSetting.HipDepth + 1.0#
                cmbLYokeDepth.Text = CInt(udtSetting.LYokeDepth * udtGlobal.dUnits).ToString()

            Case "Flounced"
                TierBtns(1).Enabled = True
                TierBtns(2).Enabled = True
                TierBtns(3).Enabled = True
                SkirtFlounceBtns(1).Enabled = True
                SkirtFlounceBtns(2).Enabled = True
                SkirtFlounceBtns(3).Enabled = True
                SkirtFlounceBtns(4).Enabled = True
                SkirtFlounceBtns(5).Enabled = True
                cmbHipDepth.Enabled = False

            Case "Gathered"
                bEnableHemTreatment = True
                cmbSkirtGathers.Enabled = True
                cmbHipDepth.Enabled = False

            Case "Godet Insert"
                bEnableHemTreatment = False
                bEnableHemSweep = False
                cmbFlare.Enabled = False
                cmbSkirtGathers.Enabled = False
                UClosureBtns(1).Enabled = False
                UClosureBtns(2).Enabled = False
                UClosureBtns(3).Enabled = False
                udtStyle.UClosure = 0
                udtStyleText.UClosure = "No Closure"
                UClosureBtns(udtStyle.UClosure).Checked = True

            Case "Gored"
                bEnableHemTreatment = True
                bEnableHemSweep = True
                GoreBtns(1).Enabled = True
                GoreBtns(2).Enabled = True

            Case "Knife Pleats"
                cmbHipDepth.Enabled = False
                cmbNumPleats.Enabled = True
                cmbPleatWidth.Enabled = True

            Case "Stepped Yoke"
                bEnableHemTreatment = True
                UClosureBtns(1).Enabled = False
                UClosureBtns(2).Enabled = False
                UClosureBtns(3).Enabled = False

                udtStyle.UClosure = 0
                udtStyleText.UClosure = "No Closure"
                UClosureBtns(udtStyle.UClosure).Checked = True

                ' This depth is fixed regardless of hip depth, so 4.0 with dUnits 1 shows "4".
                udtSetting.LYokeDepth = 4.0#
                cmbLYokeDepth.Text = CInt(udtSetting.LYokeDepth * udtGlobal.dUnits).ToString()

            Case "Side Pleats" : cmbPleatWidth.Enabled = True
            Case "Side Train" : cmbTrainLength.Enabled = True
            Case "Trimmed"
                bEnableHemTreatment = True
                EnableTrimOptions(True)
                UClosureBtns(1).Enabled = False
                UClosureBtns(2).Enabled = False
                UClosureBtns(3).Enabled = False
                udtStyle.UClosure = 0
                udtStyleText.UClosure = "No Closure"
                UClosureBtns(udtStyle.UClosure).Checked = True

            Case "Zig Zag Yoke"
                bEnableHemTreatment = False
                bEnableHemSweep = False
                cmbFlare.Enabled = False
                cmbSkirtGathers.Enabled = False
                UClosureBtns(1).Enabled = False
                UClosureBtns(2).Enabled = False
                UClosureBtns(3).Enabled = False
                udtStyle.UClosure = 0
                udtStyleText.UClosure = "No Closure"
                UClosureBtns(udtStyle.UClosure).Checked = True

        End Select

        ' A second pass disables hem width. "Flared Hip Yoke" and "Side Drape" appear only here,
        ' so the earlier pass left them at the baseline.
        Select Case udtStyleText.LStyle

            Case "Handkerchief", "Circle"
                cmbHemWidth.Enabled = False

            Case "Godet Insert", "Side Pleats", "Chevron", "Flared Hip Yoke", "Side Drape", "Side Train", "Eight Panel", "Flounced"
                cmbHemWidth.Enabled = False
        End Select

        ' Eight Panel and Stepped Yoke write a yoke depth value, yet the box stays disabled for
        ' them. Only Chevron and Zig Zag Yoke allow editing.
        Select Case udtStyleText.LStyle
            Case "Chevron", "Zig Zag Yoke" : cmbLYokeDepth.Enabled = True
            Case Else : cmbLYokeDepth.Enabled = False
        End Select

        ' enable or disable hem treatment and hem sweep options depending on the selected skirt style
        Call modCollectionsEnableFormSettings.EnableCollectionsHemTreatment(bEnableHemTreatment)
        Call modCollectionsEnableFormSettings.EnableCollectionsHemlineSweep(bEnableHemSweep)

    End Sub

    ''' <summary>
    ''' Toggles trim buttons 1 to 5 and leaves index 0 untouched. It is called with False as the
    ''' baseline reset and with True for the "Trimmed" style.
    ''' </summary>
    Friend Sub EnableTrimOptions(ByVal bEnabled As Boolean)

        TrimBtns(1).Enabled = bEnabled
        TrimBtns(2).Enabled = bEnabled
        TrimBtns(3).Enabled = bEnabled
        TrimBtns(4).Enabled = bEnabled
        TrimBtns(5).Enabled = bEnabled

    End Sub
End Module
