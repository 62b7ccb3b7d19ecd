' Keeps the toddler pattern form's option controls in line with the chosen garment style, and
' moves the stored style choices to values that style allows. Each routine sets Enabled on a fixed
' set of indexed buttons or combo boxes in modGlobalControls. Then, keyed mostly on the style text
' udtStyleText.UStyle, it re-enables or disables some options and rewrites the paired number and
' text fields in udtStyle and udtStyleText, checking the matching button. Two shared flags limit
' most resets: gbLoadStyle leaves values alone while a saved style loads, and
' gbToddlerStyleChanged limits some resets to a fresh style change. The sleeve hem and front neck
' depth routines refill combo lists from body measurements, converting inches by udtGlobal.dUnits
' when iUnits is 1.
Option Strict Off
Option Explicit On

Imports System.Reflection
Imports DevExpress.XtraEditors

Module modEnableToddlerFormSettings
    ''' <summary>
    ''' Sets leg-style buttons 1 to 5 to bEnabled, then picks the stored leg style in two passes.
    ''' The first pass uses the garment style. The second pass runs last, so no path leaves the
    ''' stored leg style at 2 or 5.
    ''' </summary>
    Friend Sub EnableToddlerPantsLegStyle(ByVal bEnabled As Boolean)

        modGlobalControls.PantLegStyleBtns(1).Enabled = bEnabled
        modGlobalControls.PantLegStyleBtns(2).Enabled = bEnabled
        modGlobalControls.PantLegStyleBtns(4).Enabled = bEnabled
        modGlobalControls.PantLegStyleBtns(3).Enabled = bEnabled
        modGlobalControls.PantLegStyleBtns(5).Enabled = bEnabled
        ' The flare combo is turned off on every call, whatever bEnabled is, so nothing in this
        ' routine leaves flare editable.
        modGlobalControls.cmbPantFlare.Enabled = False

        ' The choice is made on the style's text, so these strings must match what is stored in
        ' udtStyleText.UStyle exactly.
        Select Case modStructures.udtStyleText.UStyle

            ' These styles get leg style 4 on every call, even while a saved style loads, so any
            ' loaded leg style is replaced for them.
            Case "Dojo Pants", "Sweat Pants", "Panel Pants", "Playsuit", "Overalls", "Sleeper"

                modStructures.udtStyle.PantLegStyle = 4
                modStructures.udtStyleText.PantLegStyle = "Straight"
                ' The button array is indexed by the same number stored in udtStyle.PantLegStyle,
                ' so the number, its text and the checked button stay in step only if all three
                ' lines are changed together.
                modGlobalControls.PantLegStyleBtns(modStructures.udtStyle.PantLegStyle).Checked = True
            Case Else

                ' All three conditions are needed: the buttons are being disabled, the toddler
                ' style has just changed, and no load is running. Otherwise the current leg style
                ' is kept.
                If (bEnabled = False) And (modLIBGlobals.gbToddlerStyleChanged = True) And (modLIBGlobals.gbLoadStyle = False) Then
                    modStructures.udtStyle.PantLegStyle = 1
                    modStructures.udtStyleText.PantLegStyle = "Slim Cut"
                    modGlobalControls.PantLegStyleBtns(modStructures.udtStyle.PantLegStyle).Checked = True
                End If
        End Select

        ' Example: a loaded style with leg style 5 ends as 1 "Slim Cut". A Playsuit set to 4 above
        ' passes through unchanged.
        Select Case modStructures.udtStyle.PantLegStyle
            Case 2, 5
                modStructures.udtStyle.PantLegStyle = 1
                modStructures.udtStyleText.PantLegStyle = "Slim Cut"
                modGlobalControls.PantLegStyleBtns(modStructures.udtStyle.PantLegStyle).Checked = True
        End Select

    End Sub

    ''' <summary>
    ''' Sets all eight skirt buttons to bEnabled, then turns on a subset for some styles, so those
    ''' buttons are on even when bEnabled is False. Stored skirt values the style does not allow are
    ''' changed to 1 "Straight", but only outside loading.
    ''' </summary>
    Friend Sub EnableToddlerDressSkirts(ByVal bEnabled As Boolean)

        modGlobalControls.DressSkirtBtns(1).Enabled = bEnabled
        modGlobalControls.DressSkirtBtns(2).Enabled = bEnabled
        modGlobalControls.DressSkirtBtns(3).Enabled = bEnabled
        modGlobalControls.DressSkirtBtns(4).Enabled = bEnabled
        modGlobalControls.DressSkirtBtns(5).Enabled = bEnabled
        modGlobalControls.DressSkirtBtns(6).Enabled = bEnabled
        modGlobalControls.DressSkirtBtns(7).Enabled = bEnabled
        modGlobalControls.DressSkirtBtns(8).Enabled = bEnabled

        Select Case modStructures.udtStyleText.UStyle

            Case "Yoked Dress"
                ' A Yoked Dress allows only skirts 1 and 6. These two lines override bEnabled, and
                ' the other six buttons keep the state bEnabled gave them.
                modGlobalControls.DressSkirtBtns(1).Enabled = True
                modGlobalControls.DressSkirtBtns(6).Enabled = True
                If modLIBGlobals.gbLoadStyle = False Then
                    ' Any stored skirt other than 1 or 6 is reset. Example: LStyle 4 becomes 1,
                    ' its text becomes "Straight" and button 1 is checked.
                    Select Case modStructures.udtStyle.LStyle
                        Case 2, 3, 4, 5, 7, 8
                            modStructures.udtStyle.LStyle = 1
                            modStructures.udtStyleText.LStyle = "Straight"
                            modGlobalControls.DressSkirtBtns(modStructures.udtStyle.LStyle).Checked = True
                    End Select
                End If

            ' These dresses allow skirts 1, 2, 4, 6 and 7. Only 3, 5 and 8 are changed below.
            Case "Two Piece Dress", "Empire Waist Dress", "Drop Waist Dress"
                modGlobalControls.DressSkirtBtns(1).Enabled = True
                modGlobalControls.DressSkirtBtns(2).Enabled = True
                modGlobalControls.DressSkirtBtns(4).Enabled = True
                modGlobalControls.DressSkirtBtns(6).Enabled = True
                modGlobalControls.DressSkirtBtns(7).Enabled = True
                If modLIBGlobals.gbLoadStyle = False Then
                    Select Case modStructures.udtStyle.LStyle
                        Case 3, 5, 8
                            modStructures.udtStyle.LStyle = 1
                            modStructures.udtStyleText.LStyle = "Straight"
                            modGlobalControls.DressSkirtBtns(modStructures.udtStyle.LStyle).Checked = True
                    End Select
                End If
            ' The skirt buttons are not re-enabled for "Skirt". Outside loading, LStyle is set to
            ' 1 on every call, whatever was chosen before.
            Case "Skirt"
                If modLIBGlobals.gbLoadStyle = False Then
                    modStructures.udtStyle.LStyle = 1
                    modStructures.udtStyleText.LStyle = "Straight"
                    modGlobalControls.DressSkirtBtns(modStructures.udtStyle.LStyle).Checked = True
                End If
        End Select

    End Sub

    ''' <summary>
    ''' Sets the two sweep buttons to bEnabled. Outside loading, disabling them resets the sweep to
    ''' 1 "Straight" and turns off the flare combo. Errors go to GeneralError.
    ''' </summary>
    Friend Sub EnableToddlerHemlineSweep(ByVal bEnabled As Boolean)

        Try
            modGlobalControls.HemSweepBtns(1).Enabled = bEnabled
            modGlobalControls.HemSweepBtns(2).Enabled = bEnabled

            ' While a saved style loads, the saved sweep is kept and only the buttons are
            ' disabled.
            If (bEnabled = False) And (modLIBGlobals.gbLoadStyle = False) Then
                modStructures.udtStyle.HemlineSweep = 1
                modStructures.udtStyleText.HemlineSweep = "Straight"
                modGlobalControls.HemSweepBtns(modStructures.udtStyle.HemlineSweep).Checked = True
                modGlobalControls.cmbFlare.Enabled = False
            End If

            ' This check runs after the reset, so a sweep just set to 1 never turns flare on. When
            ' the sweep is not 2 and no reset ran, cmbFlare keeps its earlier Enabled state.
            If modStructures.udtStyle.HemlineSweep = 2 Then
                modGlobalControls.cmbFlare.Enabled = True
            End If

        Catch ex As Exception
            ' The method name comes from reflection, so the error report names the right routine
            ' even if it is renamed.
            Dim sMethod = MethodBase.GetCurrentMethod().Name
            GeneralError(sMethod, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Sets the three yoke buttons to bEnabled. The yoke is reset to 1 "Gathered" only when all
    ''' three flag conditions hold. Errors are logged without a dialog.
    ''' </summary>
    Friend Sub EnableToddlerSkirtYokeStyles(ByVal bEnabled As Boolean)

        Try
            modGlobalControls.SkirtYokeBtns(1).Enabled = bEnabled
            modGlobalControls.SkirtYokeBtns(2).Enabled = bEnabled
            modGlobalControls.SkirtYokeBtns(3).Enabled = bEnabled
            If (modLIBGlobals.gbLoadStyle = False) And (modLIBGlobals.gbToddlerStyleChanged = True) And (bEnabled = False) Then
                modStructures.udtStyle.LYoke = 1
                modStructures.udtStyleText.LYoke = "Gathered"
                modGlobalControls.SkirtYokeBtns(modStructures.udtStyle.LYoke).Checked = True
            End If

        Catch ex As Exception
            'No need to show error, dialog is normal
            Dim sMethod = MethodBase.GetCurrentMethod().Name
            GeneralErrorNoDialog(sMethod, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Only the two ruffle combos are set here. EnableToddlerHemTreatment sets the same two
    ''' controls from its own bEnabled, so whichever runs later decides their state.
    ''' </summary>
    Friend Sub EnableToddlerSkirtStyleSettings(ByVal bEnabled As Boolean)

        modGlobalControls.cmbRuffleWidth.Enabled = bEnabled
        modGlobalControls.cmbRuffleGathers.Enabled = bEnabled

    End Sub

    ''' <summary>
    ''' Sets waistline buttons 1, 3, 10 and 12 to bEnabled. Outside loading, disabling them sets
    ''' waist 3 "Full Elastic". Then the fit follows the waist, and a Skort is given a waistband.
    ''' </summary>
    Friend Sub EnableToddlerWaistlines(ByVal bEnabled As Boolean)

        modGlobalControls.WaistBtns(1).Enabled = bEnabled
        modGlobalControls.WaistBtns(3).Enabled = bEnabled
        modGlobalControls.WaistBtns(10).Enabled = bEnabled
        modGlobalControls.WaistBtns(12).Enabled = bEnabled
        If (modLIBGlobals.gbLoadStyle = False) And (bEnabled = False) Then
            modStructures.udtStyle.LWaist = 3
            modStructures.udtStyleText.LWaistline = "Full Elastic"
            modGlobalControls.WaistBtns(modStructures.udtStyle.LWaist).Checked = True
        End If

        ' This runs after the reset, so a waist just set to 3 also gets fit 3. It also runs while
        ' loading, so a loaded waist of 3 replaces a saved fit.
        If modStructures.udtStyle.LWaist = 3 Then
            modStructures.udtStyle.WaistFit = 3
            modStructures.udtStyleText.WaistFit = "Unfitted"
        End If

        'Skort, always waistband
        Select Case modStructures.udtStyleText.UStyle

            ' A Skort gets waist 1 on every call, even while loading and whatever bEnabled is. The
            ' button is checked, but its Enabled state is not changed.
            Case "Skort"
                modStructures.udtStyle.LWaist = 1
                modStructures.udtStyleText.LWaistline = "Waistband"
                modGlobalControls.WaistBtns(modStructures.udtStyle.LWaist).Checked = True

        End Select

    End Sub

    ''' <summary>
    ''' The length and crotch-ease combos follow bEnabled directly. No stored values change.
    ''' </summary>
    Friend Sub EnableToddlerPantsStyleSettings(ByVal bEnabled As Boolean)

        modGlobalControls.cmbPantLength.Enabled = bEnabled
        modGlobalControls.cmbCrotchEase.Enabled = bEnabled

    End Sub

    ''' <summary>
    ''' Sets the four neck measurement combos to bEnabled and may reset the neckline to Jewel.
    ''' Neckline 11 is not allowed for two styles, and outside loading a disable resets the neckline
    ''' options. The depth list is then rebuilt, and the style list's Enabled is set last.
    ''' </summary>
    Friend Sub EnableToddlerFrontNecklines(ByVal bEnabled As Boolean)

        modGlobalControls.cmbFNeckDepth.Enabled = bEnabled
        modGlobalControls.cmbBNeckDepth.Enabled = bEnabled
        modGlobalControls.cmbNeckWidth.Enabled = bEnabled
        modGlobalControls.cmbNeckPoint.Enabled = bEnabled

        ' The front neckline is reset to Jewel on every style change outside style loading,
        ' whatever bEnabled is.
        If (modLIBGlobals.gbToddlerStyleChanged = True) And (modLIBGlobals.gbLoadStyle = False) Then
            modStructures.udtStyle.FNeckline = 1
            modStructures.udtStyleText.FNeckline = "Jewel"
            ' The list is selected by the text value, not by the number in udtStyle.FNeckline.
            modGlobalControls.lstFNeckStyles.SelectedItem = modStructures.udtStyleText.FNeckline
        End If

        Select Case modStructures.udtStyleText.UStyle

            Case "Empire Waist Dress", "Leotard"

                ' For these two styles, neckline 11 is replaced by 1 "Jewel" on every call, even
                ' while loading.
                If (modStructures.udtStyle.FNeckline = 11) Then
                    modStructures.udtStyle.FNeckline = 1
                    modStructures.udtStyleText.FNeckline = "Jewel"
                    modGlobalControls.lstFNeckStyles.SelectedItem = modStructures.udtStyleText.FNeckline
                End If
        End Select

        If (modLIBGlobals.gbLoadStyle = False) And (bEnabled = False) Then
            ' This runs before the depth rebuild, so ChangeFrontNeckDepth works from the state
            ' left by this reset.
            modResetComponentOptions.ResetFrontNecklineOption()
        End If

        ' The depth list is rebuilt only after the neckline value is final, so it reflects any
        ' Jewel reset made above.
        modChangeSettings.ChangeFrontNeckDepth()
        modGlobalControls.lstFNeckStyles.Enabled = bEnabled

    End Sub

    ''' <summary>
    ''' Sets closure buttons 0, 1, 3, 4 and 6 to bEnabled, and on a fresh change outside loading
    ''' clears the upper, lower and back closures to 0. Style rules, a pants-waist rule and a Polo
    ''' collar rule follow, and each later block can override an earlier one. The button combo is
    ''' set from the final upper closure.
    ''' </summary>
    Friend Sub EnableToddlerClosures(ByVal bEnabled As Boolean)

        modGlobalControls.UClosureBtns(0).Enabled = bEnabled
        modGlobalControls.UClosureBtns(1).Enabled = bEnabled
        modGlobalControls.UClosureBtns(3).Enabled = bEnabled
        modGlobalControls.UClosureBtns(6).Enabled = bEnabled
        modGlobalControls.UClosureBtns(4).Enabled = bEnabled
        If (modLIBGlobals.gbToddlerStyleChanged = True) And (modLIBGlobals.gbLoadStyle = False) Then
            modStructures.udtStyle.UClosure = 0
            modStructures.udtStyleText.UClosure = "No Closure"
            ' Only the upper closure has a button array here. The lower and back closures change
            ' in value and text only.
            modGlobalControls.UClosureBtns(modStructures.udtStyle.UClosure).Checked = True
            modStructures.udtStyle.LClosure = 0
            modStructures.udtStyleText.LClosure = "No Closure"
            modStructures.udtStyle.BClosure = 0
            modStructures.udtStyleText.BClosure = "No Closure"
        End If

        Select Case modStructures.udtStyleText.UStyle

            Case "Overalls"

                ' Overalls always have buttons 0, 1 and 3 on. Closures 4 and 6 are not allowed and
                ' become 1 "Front Button".
                modGlobalControls.UClosureBtns(0).Enabled = True
                modGlobalControls.UClosureBtns(1).Enabled = True
                modGlobalControls.UClosureBtns(3).Enabled = True

                Select Case modStructures.udtStyle.UClosure
                    Case 4, 6
                        modStructures.udtStyle.UClosure = 1
                        modStructures.udtStyleText.UClosure = "Front Button"
                        modGlobalControls.UClosureBtns(modStructures.udtStyle.UClosure).Checked = True
                End Select

                ' These style branches clear the back closure on every call, even while loading.
                modStructures.udtStyle.BClosure = 0
                modStructures.udtStyleText.BClosure = "No Closure"

            Case "Vest"

                modGlobalControls.UClosureBtns(1).Enabled = True
                modGlobalControls.UClosureBtns(3).Enabled = True

                ' A Vest must have a closure. Closures 0, 4 and 6 all become 1, so only 1, 3 or
                ' values not listed here are kept.
                Select Case modStructures.udtStyle.UClosure
                    Case 0, 4, 6
                        modStructures.udtStyle.UClosure = 1
                        modStructures.udtStyleText.UClosure = "Front Button"
                        ' Button 1 is checked directly rather than through UClosure. This has the
                        ' same effect, since UClosure was just set to 1.
                        modGlobalControls.UClosureBtns(1).Checked = True

                End Select

                modStructures.udtStyle.BClosure = 0
                modStructures.udtStyleText.BClosure = "No Closure"

            Case "Jumpsuit", "Sleeper", "Playsuit"

                ' Button 0 is disabled, so these styles cannot show no closure. A stored 0 becomes
                ' 1, and other values are kept.
                modGlobalControls.UClosureBtns(0).Enabled = False

                Select Case modStructures.udtStyle.UClosure
                    Case 0
                        modStructures.udtStyle.UClosure = 1
                        modStructures.udtStyleText.UClosure = "Front Button"
                        modGlobalControls.UClosureBtns(1).Checked = True
                End Select

                modStructures.udtStyle.BClosure = 0
                modStructures.udtStyleText.BClosure = "No Closure"

            Case "Dress Shirt"

                ' A Dress Shirt gets 1 "Front Button" on every call, replacing any stored closure,
                ' including a loaded one.
                modStructures.udtStyle.UClosure = 1
                modStructures.udtStyleText.UClosure = "Front Button"
                modGlobalControls.UClosureBtns(1).Checked = True

                modStructures.udtStyle.BClosure = 0
                modStructures.udtStyleText.BClosure = "No Closure"

            Case "Leotard"

                Select Case modStructures.udtStyle.LeotardLegStyle

                    ' Leotard leg style 5 sets a front zipper (3) and a back zipper (1) and
                    ' disables buttons 0, 3 and 4. The values are set without checking a button.
                    Case 5

                        modGlobalControls.UClosureBtns(0).Enabled = False
                        modGlobalControls.UClosureBtns(3).Enabled = False
                        modGlobalControls.UClosureBtns(4).Enabled = False
                        modStructures.udtStyle.UClosure = 3
                        modStructures.udtStyleText.UClosure = "Front Zipper"

                        modStructures.udtStyle.BClosure = 1
                        modStructures.udtStyleText.BClosure = "Back Zipper"

                    Case Else

                        ' For every other leotard leg style, buttons 0, 3 and 4 are turned back
                        ' on. Closures 1 and 6 become 0, and the back closure is cleared.
                        modGlobalControls.UClosureBtns(0).Enabled = True
                        modGlobalControls.UClosureBtns(3).Enabled = True
                        modGlobalControls.UClosureBtns(4).Enabled = True

                        Select Case modStructures.udtStyle.UClosure
                            Case 1, 6
                                modStructures.udtStyle.UClosure = 0
                                modStructures.udtStyleText.UClosure = "No Closure"
                                modGlobalControls.UClosureBtns(modStructures.udtStyle.UClosure).Checked = True

                                modStructures.udtStyle.BClosure = 0
                                modStructures.udtStyleText.BClosure = "No Closure"
                        End Select

                End Select

            Case "Skirt"

                ' A Skirt cannot use closures 1 or 6. They are disabled, a stored 1 or 6 is
                ' cleared to 0, and then the skirt shape may tighten the choice further.
                modGlobalControls.UClosureBtns(1).Enabled = False
                modGlobalControls.UClosureBtns(6).Enabled = False

                Select Case modStructures.udtStyle.UClosure
                    Case 1, 6
                        modStructures.udtStyle.UClosure = 0
                        modStructures.udtStyleText.UClosure = "No Closure"
                        modGlobalControls.UClosureBtns(modStructures.udtStyle.UClosure).Checked = True

                        modStructures.udtStyle.BClosure = 0
                        modStructures.udtStyleText.BClosure = "No Closure"
                End Select

                ' The choice uses the skirt's text, not its number, so these strings must match
                ' the text the skirt routines store.
                Select Case modStructures.udtStyleText.LStyle

                    ' Circle and Handkerchief skirts must have a closure. Button 0 is disabled and
                    ' a closure of 0 becomes 4 "Back Zipper". Example: a stored 6 is cleared to 0
                    ' above, then becomes 4 here.
                    Case "Circle", "Handkerchief"
                        modGlobalControls.UClosureBtns(0).Enabled = False

                        Select Case modStructures.udtStyle.UClosure
                            Case 0

                                modStructures.udtStyle.UClosure = 4
                                modStructures.udtStyleText.UClosure = "Back Zipper"
                                modGlobalControls.UClosureBtns(modStructures.udtStyle.UClosure).Checked = True
                        End Select

                    ' Every closure button listed here is disabled, so the closure follows the
                    ' waist alone. Waist 3 or 10 gives no closure, and any other waist gives 4
                    ' "Back Zipper", checked even though its button is off.
                    Case "Tiered", "Flounced"
                        modGlobalControls.UClosureBtns(0).Enabled = False
                        modGlobalControls.UClosureBtns(1).Enabled = False
                        modGlobalControls.UClosureBtns(3).Enabled = False
                        modGlobalControls.UClosureBtns(6).Enabled = False
                        modGlobalControls.UClosureBtns(4).Enabled = False

                        Select Case modStructures.udtStyle.LWaist

                            Case 3, 10

                                modStructures.udtStyle.UClosure = 0
                                modStructures.udtStyleText.UClosure = "No Closure"
                                modGlobalControls.UClosureBtns(modStructures.udtStyle.UClosure).Checked = True

                                modStructures.udtStyle.BClosure = 0
                                modStructures.udtStyleText.BClosure = "No Closure"

                            Case Else

                                modStructures.udtStyle.UClosure = 4
                                modStructures.udtStyleText.UClosure = "Back Zipper"
                                modGlobalControls.UClosureBtns(modStructures.udtStyle.UClosure).Checked = True

                        End Select
                End Select

        End Select

        'Classic Pants, Culottes, Jeans
        Select Case modStructures.udtStyleText.UStyle

            ' This runs after the style block, even while loading. For these pants with waist 1,
            ' buttons 3 and 4 are turned on and the closure is set to 3 "Front Zipper", replacing
            ' the earlier reset to 0.
            Case "Classic Pants", "Culottes", "Jeans"

                If modStructures.udtStyle.LWaist = 1 Then

                    modGlobalControls.UClosureBtns(3).Enabled = True
                    modGlobalControls.UClosureBtns(4).Enabled = True
                    modStructures.udtStyle.UClosure = 3
                    modStructures.udtStyleText.UClosure = "Front Zipper"
                    modGlobalControls.UClosureBtns(modStructures.udtStyle.UClosure).Checked = True
                End If

        End Select

        'Set Dress Shirt Closure
        Select Case modStructures.udtStyle.CollarStyle

            ' This applies to any style with collar 19, after the style rules. Buttons 4 and 6 are
            ' turned off, and a closure of 4 or 6 is cleared with the back closure. Example: a
            ' Skirt given 4 above ends at 0.
            Case 19  'Polo
                modGlobalControls.UClosureBtns(6).Enabled = False
                modGlobalControls.UClosureBtns(4).Enabled = False
                Select Case modStructures.udtStyle.UClosure
                    Case 4, 6
                        modStructures.udtStyle.UClosure = 0
                        modStructures.udtStyleText.UClosure = "No Closure"
                        modStructures.udtStyle.BClosure = 0
                        modStructures.udtStyleText.BClosure = "No Closure"
                        modGlobalControls.UClosureBtns(modStructures.udtStyle.UClosure).Checked = True
                End Select
        End Select

        ' This uses the closure value after every block above. Only closures 1 and 6 enable the
        ' button combo.
        Select Case modStructures.udtStyle.UClosure
            Case 1, 6
                modGlobalControls.cmbButton.Enabled = True
            Case Else
                modGlobalControls.cmbButton.Enabled = False

        End Select

    End Sub

    ''' <summary>
    ''' Sets hem buttons 0, 1, 2, 8 and 12 to bEnabled, then applies style rules that may clear a
    ''' treatment to 0 "None". The final reset runs last, so when its conditions hold it replaces
    ''' whatever the style block kept.
    ''' </summary>
    Friend Sub EnableToddlerHemTreatment(ByVal bEnabled As Boolean)

        modGlobalControls.HemBtns(0).Enabled = bEnabled
        modGlobalControls.HemBtns(1).Enabled = bEnabled
        modGlobalControls.HemBtns(2).Enabled = bEnabled
        modGlobalControls.HemBtns(8).Enabled = bEnabled
        modGlobalControls.HemBtns(12).Enabled = bEnabled

        Select Case modStructures.udtStyleText.UStyle

            Case "Classic Pants", "Jeans", "Panel Pants", "Sweat Pants", "Playsuit", "Sleeper"
                ' These styles keep hem treatment 12 on, even when bEnabled is False.
                modGlobalControls.HemBtns(12).Enabled = True

            ' Culottes cannot use treatments 2, 8 or 12. They are disabled, and a stored one
            ' becomes 0 "None".
            Case "Culottes"
                modGlobalControls.HemBtns(12).Enabled = False
                modGlobalControls.HemBtns(8).Enabled = False
                modGlobalControls.HemBtns(2).Enabled = False

                Select Case modStructures.udtStyle.HemlineTreatment
                    Case 2, 8, 12

                        modStructures.udtStyle.HemlineTreatment = 0
                        modStructures.udtStyleText.HemlineTreatment = "None"
                        modGlobalControls.HemBtns(modStructures.udtStyle.HemlineTreatment).Checked = True
                End Select

            ' A Skirt loses treatments 8 and 12. Treatment 2 stays available, unlike Culottes.
            Case "Skirt"
                modGlobalControls.HemBtns(12).Enabled = False
                modGlobalControls.HemBtns(8).Enabled = False
                Select Case modStructures.udtStyle.HemlineTreatment
                    Case 8, 12
                        modStructures.udtStyle.HemlineTreatment = 0
                        modStructures.udtStyleText.HemlineTreatment = "None"
                        modGlobalControls.HemBtns(modStructures.udtStyle.HemlineTreatment).Checked = True

                End Select

            ' Every style not named above loses hem treatment 12 on each call, even when a saved
            ' style is loading.
            Case Else
                modGlobalControls.HemBtns(12).Enabled = False

                Select Case modStructures.udtStyle.HemlineTreatment
                    Case 12
                        modStructures.udtStyle.HemlineTreatment = 0
                        modStructures.udtStyleText.HemlineTreatment = "None"
                        modGlobalControls.HemBtns(modStructures.udtStyle.HemlineTreatment).Checked = True
                End Select


        End Select

        ' These are the same two ruffle combos set by EnableToddlerSkirtStyleSettings, so the
        ' later of the two calls decides their state.
        modGlobalControls.cmbRuffleWidth.Enabled = bEnabled
        modGlobalControls.cmbRuffleGathers.Enabled = bEnabled
        ' The reset needs the buttons disabled, a fresh style change and no load running. When it
        ' applies, it overrides the style block above.
        If (bEnabled = False) And (modLIBGlobals.gbToddlerStyleChanged = True) And (modLIBGlobals.gbLoadStyle = False) Then
            modStructures.udtStyle.HemlineTreatment = 0
            modStructures.udtStyleText.HemlineTreatment = "None"
            modGlobalControls.HemBtns(modStructures.udtStyle.HemlineTreatment).Checked = True
        End If

    End Sub

    ''' <summary>
    ''' Refills cmbSleeveHemCir for hem type iHem and shows the current setting. For any iHem other
    ''' than 1 or 2, the list is left empty after Clear. US units use inches in 0.5 steps, and
    ''' metric uses whole steps converted by dUnits. Example: US cap with Bicep 8 gives 5 to 12,
    ''' which is 15 items.
    ''' </summary>
    Friend Sub ChangeToddlerSleeveHem(ByVal iHem As Integer)
        ' These are Doubles, so the 0.5 steps add exactly and the For loop reaches the stop value
        ' without drift.
        Dim sngSetting As Double
        Dim sngStart As Double
        Dim sngStop As Double

        modGlobalControls.cmbSleeveHemCir.Properties.Items.Clear()

        Select Case iHem
            'Cap
            Case 1

                Select Case modStructures.udtGlobal.iUnits
                    'US
                    Case 0
                        ' The cap list starts at a fixed 5, not at the bicep, so values below the
                        ' bicep are offered. The stored setting is shown as it is.
                        sngStart = 5
                        sngStop = modStructures.udtMeas.Bicep + 4

                        For sngSetting = sngStart To sngStop Step 0.5

                            modGlobalControls.cmbSleeveHemCir.Properties.Items.Add(sngSetting)

                        Next

                        'change to user's current setting

                        modGlobalControls.cmbSleeveHemCir.Text = modStructures.udtSetting.SleeveHemCir
                    'Metric
                    Case 1
                        sngStart = 10
                        ' The metric stop is (Bicep + 4) times dUnits, rounded by CInt. A fraction
                        ' of exactly .5 rounds to the even whole number.
                        sngStop = CInt((modStructures.udtMeas.Bicep + 4) * modStructures.udtGlobal.dUnits)

                        For sngSetting = sngStart To sngStop

                            modGlobalControls.cmbSleeveHemCir.Properties.Items.Add(sngSetting)

                        Next

                        'change to user's current setting
                        modGlobalControls.cmbSleeveHemCir.Text = CInt(modStructures.udtSetting.SleeveHemCir * modStructures.udtGlobal.dUnits).ToString
                End Select

            ' Hem type 2 starts the list at the bicep and raises any smaller stored circumference
            ' to the bicep. Example: Bicep 9 and setting 8 give setting 9 and a list of 9 to 13 by
            ' 0.5.
            Case 2

                Select Case modStructures.udtGlobal.iUnits
                    'US
                    Case 0
                        sngStart = modStructures.udtMeas.Bicep
                        sngStop = modStructures.udtMeas.Bicep + 4

                        For sngSetting = sngStart To sngStop Step 0.5

                            modGlobalControls.cmbSleeveHemCir.Properties.Items.Add(sngSetting)

                        Next

                        'change to user's current setting
                        If modStructures.udtSetting.SleeveHemCir < modStructures.udtMeas.Bicep Then
                            ' This writes back into udtSetting, so the raised value stays after
                            ' the combo is filled, not just on screen.
                            modStructures.udtSetting.SleeveHemCir = modStructures.udtMeas.Bicep
                        End If

                        modGlobalControls.cmbSleeveHemCir.Text = modStructures.udtSetting.SleeveHemCir.ToString

                    Case 1
                        ' The list bounds are converted, but the bicep check below compares inch
                        ' values. dUnits is used only to fill the list and show the value.
                        sngStart = CInt(modStructures.udtMeas.Bicep * modStructures.udtGlobal.dUnits)
                        sngStop = CInt((modStructures.udtMeas.Bicep + 4) * modStructures.udtGlobal.dUnits)

                        For sngSetting = sngStart To sngStop

                            modGlobalControls.cmbSleeveHemCir.Properties.Items.Add(sngSetting)

                        Next

                        'change to user's current setting
                        If modStructures.udtSetting.SleeveHemCir < modStructures.udtMeas.Bicep Then
                            modStructures.udtSetting.SleeveHemCir = modStructures.udtMeas.Bicep
                        End If

                        modGlobalControls.cmbSleeveHemCir.Text = CInt(modStructures.udtSetting.SleeveHemCir * modStructures.udtGlobal.dUnits).ToString
                End Select
        End Select

    End Sub

    ''' <summary>
    ''' Resets the neck shape unless the neckline is 5, 6 or 35, then refills the depth list for the
    ''' neckline's group. The stored FNeckDepth is moved into range or to a default, and the
    ''' converted value is shown. Errors go to GeneralError.
    ''' </summary>
    Friend Sub ChangeToddlerFrontNeckDepth()
        'Purpose: Load the FNeckDepth

        Dim sngSetting As Double
        Dim sngStop As Double
        Dim sngMeasure As Double

        Try
            Select Case modStructures.udtStyle.FNeckline

                Case 5, 6, 35 'Scoop, Sweetheart
                Case Else
                    'Reset due to bugs
                    AllFormSettings.ResetNeckShape()
            End Select

            modGlobalControls.cmbFNeckDepth.Properties.Items.Clear()

            Select Case modStructures.udtStyle.FNeckline

                ' The list does not depend on measurements. US units give -0.5 to 2 in eighths (21
                ' items), and metric gives -1 to 5 in halves (13 items).
                Case 1, 21

                    Select Case modStructures.udtGlobal.iUnits
                        'US
                        Case 0
                            sngSetting = -0.5

                            ' The test runs after each add and uses "greater than", so the start
                            ' value and the limit of 2 are both added.
                            Do

                                'add item to list
                                modGlobalControls.cmbFNeckDepth.Properties.Items.Add(sngSetting)
                                sngSetting = sngSetting + 1 / 8
                                '-0.5 to 2, in 0.125 increments
                            Loop Until sngSetting > 2

                        'Metric
                        Case 1
                            sngSetting = -1
                            '-1 to 5, in 0.5 incements

                            Do

                                'add item to list
                                modGlobalControls.cmbFNeckDepth.Properties.Items.Add(sngSetting)
                                sngSetting = sngSetting + 0.5

                            Loop Until sngSetting > 5
                    End Select

                    ' Outside loading, the depth takes the default from modDefaultsStructures. A
                    ' loaded depth is kept.
                    If modLIBGlobals.gbLoadStyle = False Then
                        modStructures.udtSetting.FNeckDepth = modDefaultsStructures.udtDefault.FNeckDepth
                    End If

                Case 37   'Off Shoulder

                    modGlobalControls.cmbFNeckDepth.Properties.Items.Clear()
                    ' This path does not check iUnits. The list runs in whole steps from 3 to
                    ' CInt((Cf - 1) × dUnits) for either unit system.
                    sngMeasure = CInt((modStructures.udtMeas.Cf - 1) * modStructures.udtGlobal.dUnits)

                    For sngSetting = 3 To sngMeasure
                        modGlobalControls.cmbFNeckDepth.Properties.Items.Add(sngSetting)
                    Next

                    ' The bounds are in inches: a depth below 4 or above half of Cf is set to 5.
                    ' Example: Cf 12 and depth 7 exceed 6, so the depth becomes 5.
                    If modStructures.udtSetting.FNeckDepth < 4 Or modStructures.udtSetting.FNeckDepth > modStructures.udtMeas.Cf / 2 Then
                        modStructures.udtSetting.FNeckDepth = 5
                    End If

                Case 11, 12, 34

                    ' The upper bound depends on the style. An Empire Waist Dress uses Cf minus
                    ' RaiseWaist and snaps to that bound. Other styles use Cf plus half of
                    ' HipDepth and snap to Cf. Example: Cf 10, HipDepth 6 and depth 14 give a
                    ' bound of 13, so the depth becomes 10.
                    Select Case modStructures.udtStyleText.UStyle

                        Case "Empire Waist Dress"

                            sngMeasure = modStructures.udtMeas.Cf - modStructures.udtSetting.RaiseWaist

                            If modStructures.udtSetting.FNeckDepth < 4 Or modStructures.udtSetting.FNeckDepth > sngMeasure Then
                                modStructures.udtSetting.FNeckDepth = modStructures.udtMeas.Cf - modStructures.udtSetting.RaiseWaist
                            End If

                        Case Else
                            sngMeasure = modStructures.udtMeas.Cf + (modStructures.udtSetting.HipDepth / 2)

                            If modStructures.udtSetting.FNeckDepth < 4 Or modStructures.udtSetting.FNeckDepth > sngMeasure Then
                                modStructures.udtSetting.FNeckDepth = modStructures.udtMeas.Cf
                            End If

                    End Select

                    Select Case modStructures.udtGlobal.iUnits
                        'US
                        Case 0
                            sngStop = sngMeasure

                            ' If the bound is below 4, this loop adds nothing and the list stays
                            ' empty.
                            For sngSetting = 4 To sngStop Step 0.5

                                modGlobalControls.cmbFNeckDepth.Properties.Items.Add(sngSetting)

                            Next

                        Case 1
                            sngStop = CInt(sngMeasure * modStructures.udtGlobal.dUnits)

                            For sngSetting = 10 To sngStop

                                modGlobalControls.cmbFNeckDepth.Properties.Items.Add(sngSetting)

                            Next

                    End Select

                Case Else
                    ' Every other neckline gets 1 to CInt(Cf × dUnits) in whole steps. The depth
                    ' becomes half of Cf when it exceeds CInt(Cf) or when no load is running.
                    ' Example: Cf 11 outside loading gives 5.5, but while loading a depth of 4 is
                    ' kept.
                    sngStop = CInt(modStructures.udtMeas.Cf * modStructures.udtGlobal.dUnits)

                    For sngSetting = 1 To sngStop

                        modGlobalControls.cmbFNeckDepth.Properties.Items.Add(sngSetting)

                    Next

                    If modStructures.udtSetting.FNeckDepth > CInt(modStructures.udtMeas.Cf) Then
                        modStructures.udtSetting.FNeckDepth = modStructures.udtMeas.Cf / 2
                    Else
                        If modLIBGlobals.gbLoadStyle = False Then
                            modStructures.udtSetting.FNeckDepth = modStructures.udtMeas.Cf / 2
                        End If
                    End If

            End Select

            ' FNeckDepth is stored in inches and shown converted by dUnits, then passed to
            ' RoundNum with its fraction.
            modGlobalControls.cmbFNeckDepth.Text = modUtilties.RoundNum(modStructures.udtSetting.FNeckDepth * modStructures.udtGlobal.dUnits).ToString
        Catch ex As Exception
            Dim sMethod = MethodBase.GetCurrentMethod().Name
            GeneralError(sMethod, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Clears sleeve 30 unless the style is Raglan and sleeve 31 unless it is Kimono. It then sets
    ''' the sleeve from the armhole type and selects the list entry by its text.
    ''' </summary>
    Friend Sub EnableToddlerSleeveStyles()
        ' This starts as False, so any armhole type not in the first Case leaves the list
        ' disabled.
        Dim bEnabled As Boolean

        'If style is set the reset back convert to raglan
        If (modStructures.udtStyle.SleeveStyle = 30) And (modStructures.udtStyleText.UStyle <> "Raglan") Then
            modStructures.udtStyle.SleeveStyle = 0
            modStructures.udtStyleText.SleeveStyle = "No Sleeve"
        End If

        If (modStructures.udtStyle.SleeveStyle = 31) And (modStructures.udtStyleText.UStyle <> "Kimono") Then
            modStructures.udtStyle.SleeveStyle = 0
            modStructures.udtStyleText.SleeveStyle = "No Sleeve"
        End If

        'Check sleeve type 
        Select Case modStructures.udtStyle.ArmholeType

            Case 1, 2, 3, 5
                bEnabled = True

            Case 6
                ' Only the number is set here. The list selection below uses
                ' udtStyleText.SleeveStyle, which this branch leaves as it was.
                modStructures.udtStyle.SleeveStyle = 30 'Raglan

            Case 7
                modStructures.udtStyle.SleeveStyle = 31

        End Select

        modGlobalControls.lstSleeveStyles.Enabled = bEnabled
        modGlobalControls.lstSleeveStyles.SelectedItem = modStructures.udtStyleText.SleeveStyle

    End Sub

    ''' <summary>
    ''' Four separate checks on SleeveStyle set the cap buttons, the length, hem and cap-height
    ''' combos, the cuff list and the seam buttons. Example: style 8 turns the cap buttons off but
    ''' enables all three combos, the cuffs and the seams. Style 7 enables the cap buttons and cap
    ''' height, but not length, hem, cuffs or seams.
    ''' </summary>
    Friend Sub EnableToddlerSleeveSettings()
        'Purpose: Enable or disable sleeve settings for each
        'style

        Select Case modStructures.udtStyle.SleeveStyle
            'Check for no sleeve styles and turn off capping
            'if these styles are selected
            Case 0, 1, 4, 8, 13, 25, 28, 30, 31, 41

                'All None or Set in Sleeve
                modGlobalControls.cmdCapUp.Enabled = False
                modGlobalControls.cmdCapDown.Enabled = False
                modGlobalControls.cmdCapReset.Enabled = False

            Case Else
                'All sleeve styles with a sleeve
                modGlobalControls.cmdCapUp.Enabled = True
                modGlobalControls.cmdCapDown.Enabled = True
                modGlobalControls.cmdCapReset.Enabled = True
        End Select

        Select Case modStructures.udtStyle.SleeveStyle
            Case 0, 1, 25
                modGlobalControls.cmbSleeveLength.Enabled = False
                modGlobalControls.cmbSleeveHemCir.Enabled = False
                modGlobalControls.cmbSleeveCapHeight.Enabled = False
            Case 4, 7
                modGlobalControls.cmbSleeveLength.Enabled = False
                modGlobalControls.cmbSleeveHemCir.Enabled = False
                modGlobalControls.cmbSleeveCapHeight.Enabled = True
            Case 24
                modGlobalControls.cmbSleeveLength.Enabled = True
                modGlobalControls.cmbSleeveHemCir.Enabled = False
                modGlobalControls.cmbSleeveCapHeight.Enabled = True
            Case 13, 28
                modGlobalControls.cmbSleeveLength.Enabled = True
                modGlobalControls.cmbSleeveHemCir.Enabled = False
                modGlobalControls.cmbSleeveCapHeight.Enabled = False
            Case 30, 31, 41
                modGlobalControls.cmbSleeveLength.Enabled = True
                modGlobalControls.cmbSleeveHemCir.Enabled = True
                modGlobalControls.cmbSleeveCapHeight.Enabled = False

            Case Else
                modGlobalControls.cmbSleeveLength.Enabled = True
                modGlobalControls.cmbSleeveHemCir.Enabled = True
                modGlobalControls.cmbSleeveCapHeight.Enabled = True
        End Select

        Select Case modStructures.udtStyle.SleeveStyle
            Case 2, 8, 30, 31, 32, 41
                modGlobalControls.lstSleeveCuffStyles.Enabled = True
            Case Else
                modGlobalControls.lstSleeveCuffStyles.Enabled = False
                ' Styles without cuffs have the cuff cleared to 0 on every call, even while
                ' loading, so a loaded cuff is replaced for them.
                modStructures.udtStyle.SleeveCuff = 0
                modStructures.udtStyleText.SleeveCuff = "No Cuff"
        End Select

        Select Case modStructures.udtStyle.SleeveStyle

            Case 2, 8

                ' Only styles 2 and 8 enable seam buttons 1 and 2. Their Checked state is not
                ' changed here.
                modGlobalControls.SleeveSeamBtns(1).Enabled = True
                modGlobalControls.SleeveSeamBtns(2).Enabled = True

            Case Else

                modGlobalControls.SleeveSeamBtns(1).Enabled = False
                modGlobalControls.SleeveSeamBtns(2).Enabled = False

        End Select

    End Sub

End Module
