''' <summary>
''' Switches form controls on and off and rewrites the shared style records (udtStyle, udtStyleText,
''' udtSetting) whenever an activewear garment style, bodice style, waist length, pant style, hem
''' option or leotard leg cut changes. Every routine reads and writes the same global records and
''' named controls, so each result depends on what earlier calls left behind. ResetActivewearStyles
''' runs the broad reset first and the per-style pass second, so the style rules can narrow the
''' blanket enables. Most branches test the text field of udtStyleText, so a stored string must
''' match a case label exactly to reach its branch. The longer routines catch any exception and pass
''' it to GeneralError with their method name, while the hem, skirt and leg-cut routines have no
''' handler.
''' </summary>
Module modActivewearNavigation
    ''' <summary>
    ''' Order matters here: EnableActivewearStyleSettings enables a wide set of controls (and resets
    ''' choices when no style is being loaded), then EnableInitialActivewearStyleSettings disables
    ''' what the current style does not use. Swapping the two calls would re-enable controls the
    ''' style pass had just turned off. Circle skirts are switched off last for every style.
    ''' </summary>
    Friend Sub ResetActivewearStyles()

        EnableActivewearStyleSettings()
        EnableInitialActivewearStyleSettings()
        EnableCircleSkirts(False)

    End Sub
    ''' <summary>
    ''' Applies the current garment style to the form as a series of independent Select Case passes
    ''' over udtStyleText.UStyle. Each pass handles one group of options, and a later pass may
    ''' override an earlier one, as with chkPantGusset. A style text that matches no label falls to
    ''' each Case Else, or touches nothing in the last pass.
    ''' </summary>
    Friend Sub EnableInitialActivewearStyleSettings()

        Try

            ' Each part is re-enabled by style only while its gbSet flag is False; when the flag
            ' is True the call is skipped and the current enable state is left as it is.
            If gbSetFrontNeck = False Then EnableFrontNecklinesByStyle()
            If gbSetBackNeck = False Then EnableBackNecklinesByStyle()
            If gbSetFrontDarts = False Then EnableFrontDartsByStyle()
            If gbSetBackDarts = False Then EnableBackDartsByStyle()
            ' Closure enabling is skipped whenever giGarmentType is 12, whatever the closure flags
            ' say.
            If giGarmentType <> 12 And gbSetFrontClosure = False Then EnableFrontClosuresByStyle()
            If giGarmentType <> 12 And gbSetBackClosure = False Then EnableBackClosuresByStyle()
            EnableArmShapeByStyle()

            ' The neckline list boxes are reloaded on every call, whether or not the neckline
            ' enablers above ran.
            LoadFrontNecklinesListBox()
            LoadBackNecklinesListBox()

            ' First pass: chooses which lower-body groups (leotard body, leotard leg, skirt,
            ' pants) are available for the style.
            Select Case udtStyleText.UStyle

                Case Is = "Leotard"
                    EnableLeotardStyle(True)
                    EnableLeotardLegStyle(True)
                    EnableActivewearPantStyles(False)
                    EnablePantsLegStyle(False)
                    ' The skirt is enabled for ULength 1 or 2 only when UClosure is 0.
                    If (udtStyle.ULength = 1 Or udtStyle.ULength = 2) And udtStyle.UClosure = 0 Then
                        EnableLeotardSkirt(True)
                    Else
                        EnableLeotardSkirt(False)
                    End If
                    ' A leotard always starts with no skirt; the number and the text are both
                    ' written so the two records agree.
                    udtStyle.LStyle = 0
                    udtStyleText.LStyle = "No Skirt"

                Case Is = "Bodysuit"
                    EnableLeotardStyle(True)
                    EnablePantsLegStyle(True)
                    EnableLeotardSkirt(False)
                    ' This enable does not last on its own: the gusset is switched off for every
                    ' style further down and turned back on only in the final Bodysuit case.
                    chkPantGusset.Enabled = True
                    ' A bodysuit fixes LWaist to 1 and leaves LStyle as 1 with the text "Classic".
                    udtStyle.LWaist = 1
                    udtStyleText.LStyle = "Casing"
                    udtStyle.LStyle = 1
                    udtStyleText.LStyle = "Classic"

                    ' Pant styles are offered for any waist length except 0. At length 0 they are
                    ' shut off when FDarts exceeds 1 or any back dart is set; for example FDarts 1
                    ' with BDarts 0 keeps them on, while FDarts 2 turns them off.
                    Select Case udtStyle.ULength

                        Case 0

                            If udtStyle.FDarts > 1 Or udtStyle.BDarts > 0 Then

                                EnableActivewearPantStyles(False)

                            Else

                                EnableActivewearPantStyles(True)

                            End If

                        Case Else

                            EnableActivewearPantStyles(True)

                    End Select

                Case Else

                    ' Every other style loses all leotard-leg, skirt and pant options; only
                    ' "Classic" keeps the leotard body controls on.
                    If udtStyleText.UStyle = "Classic" Then
                        EnableLeotardStyle(True)
                    Else
                        EnableLeotardStyle(False)
                    End If

                    EnableLeotardLegStyle(False)
                    EnableLeotardSkirt(False)
                    EnableActivewearPantStyles(False)
                    EnablePantsLegStyle(False)
                    udtStyle.LWaist = 1
                    udtStyle.LStyle = 0
                    udtStyleText.LStyle = "No Skirt"

            End Select

            ' Hem-shape pass. Styles not listed here, such as "Warm Up" and "Dolman", keep hem
            ' shape available.
            Select Case udtStyleText.UStyle

                Case Is = "Scarf Wrap", "Sweatshirt", "Sports Top", "Sport Bra", "Bike Shirt", "Yoga Top", "Panel Shirt", "Hoodie", "Bodysuit", "Leotard"

                    EnableHemShape(False)

                Case Else

                    EnableHemShape(True)

            End Select

            ' This list is shorter than the hem-shape list, so "Panel Shirt", "Hoodie" and
            ' "Bodysuit" keep hem treatment while losing hem shape.
            Select Case udtStyleText.UStyle

                Case Is = "Scarf Wrap", "Sweatshirt", "Sports Top", "Sport Bra", "Bike Shirt", "Yoga Top", "Leotard"

                    EnableHemTreatment(False)

                Case Else

                    EnableHemTreatment(True)

            End Select

            ' "Warm Up" is listed here but not in the hem-shape pass, so it keeps hem shape and
            ' loses the sweep choice.
            Select Case udtStyleText.UStyle

                Case Is = "Sweatshirt", "Warm Up", "Bike Shirt", "Yoga Top", "Panel Shirt", "Hoodie", "Bodysuit", "Leotard", "Sports Top", "Sport Bra"

                    EnableHemlineSweep(False)

                Case Else

                    EnableHemlineSweep(True)

            End Select

            ' Only "Bodysuit" keeps pant length options. Unlisted styles get a single
            ' EnableLengthOptions(True) call instead of the three separate ones.
            ' EnableActivewearSkirtStyles repeats this same split, so the two lists need to change
            ' together.
            Select Case udtStyleText.UStyle

                Case Is = "Sports Top", "Sport Bra", "Yoga Top", "Leotard", "Bike Shirt"

                    EnableSheathLengthOptions(False)
                    EnablePantLengthOptions(False)
                    EnableSkirtLengthOptions(False)

                Case Is = "Bodysuit"

                    EnableSheathLengthOptions(False)
                    EnablePantLengthOptions(True)
                    EnableSkirtLengthOptions(False)

                Case Else

                    EnableLengthOptions(True)

            End Select

            ' Waist lengths are offered only for these five styles; every other style has them
            ' switched off.
            Select Case udtStyleText.UStyle

                Case Is = "Classic", "Tee Shirt", "Tank", "Bodysuit", "Leotard"

                    EnableWaistLengths(True)

                Case Else

                    EnableWaistLengths(False)

            End Select

            ' Only the Case Else branch passes True. The second argument is 3 for the first group
            ' and 1 for all other styles.
            Select Case udtStyleText.UStyle

                Case Is = "Sweatshirt", "Yoga Top", "Hoodie", "Bike Shirt"

                    EnableWaistFit(False, 3)

                Case Is = "Panel Shirt", "Bodysuit", "Leotard", "Sports Top", "Sport Bra"

                    EnableWaistFit(False, 1)

                Case Else

                    EnableWaistFit(True, 1)

            End Select

            Select Case udtStyleText.UStyle

                Case Is = "Bodysuit", "Leotard", "Bike Shirt", "Sports Top", "Sport Bra", "Yoga Top", "Hoodie"

                    EnableCbShape(False)

                Case Else

                    EnableCbShape(True)

            End Select

            ' Clears the gusset enable for every style before the final pass; the Bodysuit case
            ' below is the only one that turns it back on.
            chkPantGusset.Enabled = False

            ' Final pass: sets individual controls per style and, for some styles, zeroes the
            ' matching settings. Controls a case does not name keep the state left by the earlier
            ' passes, or by EnableActivewearStyleSettings when called through
            ' ResetActivewearStyles.
            Select Case udtStyleText.UStyle

                Case Is = "Classic", "Tee Shirt", "Tank"

                    cmbSideArmPoint.Enabled = True
                    cmbSideWaistPoint.Enabled = True
                    cmbSideHipPoint.Enabled = True
                    cmbArmhole.Enabled = True
                    cmbShoulderLength.Enabled = True
                    cmbLength.Enabled = True

                Case Is = "Sweatshirt"

                    cmbRuffleWidth.Enabled = True
                    cmbShoulderHeight.Enabled = True

                    ' The armhole is forced to 1 only when a saved style is not being loaded, so a
                    ' loaded armhole value survives.
                    If gbLoadStyle = False Then

                        ' The combo text and udtSetting.ArmDropSetting are written together so the
                        ' display and the setting agree.
                        cmbArmhole.Text = 1
                        udtSetting.ArmDropSetting = 1

                    End If

                Case Is = "Sports Top"

                    ' Sports Top always sets the waistline length to 2, "Empire", whatever was
                    ' chosen before, and checks its button.
                    udtStyle.ULength = 2
                    udtStyleText.ULength = "Empire"
                    ULengthBtns(udtStyle.ULength).Checked = True

                    cmbRaiseWaist.Enabled = True
                    ' Hip depth and casing are turned off, and the side hip point is forced to 0
                    ' in both the combo and the setting.
                    cmbHipDepth.Enabled = False
                    chkCasing.Enabled = False
                    chkCasing.Checked = False
                    udtStyle.Casing = False
                    cmbArmhole.Enabled = True
                    cmbShoulderLength.Enabled = True
                    cmbSideArmPoint.Enabled = True
                    cmbSideHipPoint.Enabled = False
                    cmbSideHipPoint.Text = 0
                    udtSetting.SideHipPoint = 0
                    udtSetting.SideHipPoint = 0

                Case Is = "Sport Bra"

                    ' A sport bra disables most shoulder and neck controls but leaves their values
                    ' alone; only the side hip point is zeroed.
                    cmbRaiseWaist.Enabled = False
                    cmbCfExtension.Enabled = False
                    cmbCbExtension.Enabled = False
                    cmbHipEase.Enabled = False
                    cmbHemWidth.Enabled = False
                    cmbHipDepth.Enabled = False
                    chkCasing.Enabled = False
                    chkCasing.Checked = False
                    udtStyle.Casing = False
                    cmbArmhole.Enabled = True
                    cmbShoulderLength.Enabled = False
                    cmbShoulderHeight.Enabled = False
                    cmbShoulderPoint.Enabled = False
                    cmbBNeckDepth.Enabled = False
                    cmbNeckPoint.Enabled = False
                    cmbNeckWidth.Enabled = False
                    cmbSideHipPoint.Enabled = False
                    cmbSideHipPoint.Text = 0
                    udtSetting.SideHipPoint = 0

                Case Is = "Warm Up"

                    ' The side points are disabled and zeroed in both the combo and udtSetting, so
                    ' no earlier value carries into the warm-up draft.
                    cmbSideArmPoint.Enabled = False
                    cmbSideWaistPoint.Enabled = False
                    cmbSideHipPoint.Enabled = False
                    cmbSideArmPoint.Text = 0
                    cmbSideWaistPoint.Text = 0
                    cmbSideHipPoint.Text = 0
                    udtSetting.SideArmPoint = 0
                    udtSetting.SideWaistPoint = 0
                    udtSetting.SideHipPoint = 0
                    cmbArmhole.Enabled = False
                    cmbShoulderLength.Enabled = False
                    cmbShoulderHeight.Enabled = False
                    cmbShoulderPoint.Enabled = False

                Case Is = "Bike Shirt"

                    ' This style and the ones below that disable the CF and CB extensions also
                    ' zero them in both the setting and the combo, so no extension remains from a
                    ' previously chosen style.
                    chkCasing.Enabled = False
                    chkCasing.Checked = False
                    udtStyle.Casing = False
                    cmbCfExtension.Enabled = False
                    udtSetting.CfExtension = 0
                    cmbCfExtension.Text = 0
                    cmbCbExtension.Enabled = False
                    udtSetting.CbExtension = 0
                    cmbCbExtension.Text = 0

                Case Is = "Yoga Top"

                    cmbSideArmPoint.Enabled = False
                    cmbSideHipPoint.Enabled = False
                    cmbArmhole.Enabled = False
                    cmbShoulderLength.Enabled = False
                    cmbLength.Enabled = False
                    cmbHipDepth.Enabled = False
                    chkCasing.Enabled = False
                    chkCasing.Checked = False
                    udtStyle.Casing = False
                    cmbCfExtension.Enabled = False
                    udtSetting.CfExtension = 0
                    cmbCfExtension.Text = 0
                    cmbCbExtension.Enabled = False
                    udtSetting.CbExtension = 0
                    cmbCbExtension.Text = 0

                Case Is = "Panel Shirt"

                    chkCasing.Enabled = False
                    chkCasing.Checked = False
                    udtStyle.Casing = False
                    cmbCfExtension.Enabled = False
                    udtSetting.CfExtension = 0
                    cmbCfExtension.Text = 0
                    cmbCbExtension.Enabled = False
                    udtSetting.CbExtension = 0
                    cmbCbExtension.Text = 0

                Case Is = "Dolman"

                    ' Dolman only disables these controls; their current values are not reset.
                    cmbSideArmPoint.Enabled = False
                    cmbSideWaistPoint.Enabled = False
                    cmbSideHipPoint.Enabled = False
                    cmbShoulderLength.Enabled = False
                    cmbShoulderPoint.Enabled = False
                    cmbShoulderHeight.Enabled = False

                Case Is = "Hoodie"

                    chkCasing.Enabled = False
                    chkCasing.Checked = False
                    udtStyle.Casing = False
                    cmbSideArmPoint.Enabled = False
                    cmbSideWaistPoint.Enabled = False
                    cmbSideHipPoint.Enabled = False
                    cmbShoulderLength.Enabled = False
                    cmbShoulderPoint.Enabled = False
                    cmbShoulderHeight.Enabled = False
                    cmbHipDepth.Enabled = False
                    cmbCfExtension.Enabled = False
                    udtSetting.CfExtension = 0
                    cmbCfExtension.Text = 0
                    cmbCbExtension.Enabled = False
                    udtSetting.CbExtension = 0
                    cmbCbExtension.Text = 0

                Case Is = "Bodysuit"

                    ' A bodysuit cannot keep a "Ballerina" or "One Shoulder" bodice; either one is
                    ' replaced by bodice 1, "Classic". Other bodice styles are kept.
                    If udtStyleText.BodiceStyle = "Ballerina" Or
                         udtStyleText.BodiceStyle = "One Shoulder" Then

                        udtStyle.BodiceStyle = 1
                        udtStyleText.BodiceStyle = "Classic"

                    End If

                    udtStyle.LStyle = 1
                    udtStyleText.LStyle = "Classic"
                    chkCasing.Enabled = False
                    chkCasing.Checked = False
                    udtStyle.Casing = False
                    ' This turns the gusset back on after the blanket disable above the final
                    ' pass.
                    chkPantGusset.Enabled = True
                    cmbSideArmPoint.Enabled = True
                    cmbSideWaistPoint.Enabled = True
                    cmbSideHipPoint.Enabled = True
                    cmbArmhole.Enabled = True
                    ' Most pant controls are opened for a bodysuit, but crotch width and flare
                    ' stay off, and the button and length combos are closed.
                    cmbButton.Enabled = False
                    cmbLength.Enabled = False
                    cmbCrotchEase.Enabled = True
                    cmbWaistEase.Enabled = True
                    cmbCrotchWidth.Enabled = False
                    cmbFCrotchExt.Enabled = True
                    cmbBCrotchExt.Enabled = True
                    cmbPantHemMove.Enabled = True
                    cmbPantLength.Enabled = True
                    cmbFlare.Enabled = False
                    cmbKneeWidth.Enabled = True
                    cmbHemCir.Enabled = True
                    cmbKneeDepth.Enabled = True
                    cmbCfExtension.Enabled = False
                    udtSetting.CfExtension = 0
                    cmbCfExtension.Text = 0
                    cmbCbExtension.Enabled = False
                    udtSetting.CbExtension = 0
                    cmbCbExtension.Text = 0


                Case Is = "Leotard"

                    ' The crotch panel is enabled unless the leg style text is "Little Boy"; in
                    ' that case its enable state is left as it was.
                    If udtStyleText.LeotardLegStyle <> "Little Boy" Then
                        chkCrotchPanel.Enabled = True
                    End If
                    chkCasing.Enabled = False
                    chkCasing.Checked = False
                    udtStyle.Casing = False
                    chkPantGusset.Enabled = False
                    cmbCfExtension.Enabled = False
                    udtSetting.CfExtension = 0
                    cmbCfExtension.Text = 0
                    cmbCbExtension.Enabled = False
                    udtSetting.CbExtension = 0
                    cmbCbExtension.Text = 0
                    ' The side points are disabled here without zeroing their values, unlike the
                    ' "Warm Up" case.
                    cmbSideArmPoint.Enabled = False
                    cmbSideWaistPoint.Enabled = False
                    cmbSideHipPoint.Enabled = False
                    cmbArmhole.Enabled = True
                    cmbHipDepth.Enabled = False
                    cmbButton.Enabled = False
                    cmbLength.Enabled = False
                    cmbCrotchWidth.Enabled = True

            End Select

        Catch ex As Exception

            ' The method name is read by reflection for the error report. The exception does not
            ' propagate, so any passes after the failing step are skipped.
            Dim ThisMethod As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(ThisMethod, ex)

        End Try

    End Sub
    ''' <summary>
    ''' Applies the chosen pant style: the leg-cut and leg-enabling helpers run first, hem treatment
    ''' and gusset are switched on, and then each LStyle case narrows those choices. An LStyle text
    ''' with no matching case keeps that general state.
    ''' </summary>
    Friend Sub SetActivewearPantStyles()

        Try

            SetPantLegCutByInseamLength()
            EnablePantsLegsByStyle()
            EnableHemTreatment(True)
            chkPantGusset.Enabled = True

            Select Case udtStyleText.LStyle

                Case Is = "Classic"

                    EnablePantLengthOptions(True)
                    ' Hem buttons 1 and 5 are reopened for "Classic", because the "Chevron" and
                    ' "Princess" cases disable them.
                    HemBtns(1).Enabled = True
                    HemBtns(5).Enabled = True

                Case Is = "Bike Pants"

                    ' Bike pants drop the gusset in both the checkbox and the record, and force
                    ' leg style 1, "Slim Cut", with its button checked.
                    chkPantGusset.Enabled = False
                    chkPantGusset.Checked = False
                    udtStyle.PantGusset = False
                    udtStyle.PantLegStyle = 1
                    udtStyleText.PantLegStyle = "Slim Cut"
                    PantLegStyleBtns(udtStyle.PantLegStyle).Checked = True

                Case Is = "Chevron"

                    EnablePantLengthOptions(True)

                    ' Chevron disallows leg styles 2 and 4, then forces leg style 1, so the
                    ' selection never rests on a disabled button.
                    PantLegStyleBtns(2).Enabled = False
                    PantLegStyleBtns(4).Enabled = False

                    udtStyle.PantLegStyle = 1
                    udtStyleText.PantLegStyle = "Slim Cut"
                    PantLegStyleBtns(udtStyle.PantLegStyle).Checked = True

                    ' Length buttons 1 to 3 are disabled. Any option below 4 is moved to 5,
                    ' "Pant". For example, option 2 becomes 5, while option 4 stays as it is.
                    PantLengthBtns(1).Enabled = False
                    PantLengthBtns(2).Enabled = False
                    PantLengthBtns(3).Enabled = False

                    If udtStyle.PantLenOption < 4 Then

                        udtStyle.PantLenOption = 5
                        PantLengthBtns(5).Checked = True
                        udtStyleText.PantLenOption = "Pant"

                    End If

                    ' Hem buttons 1 and 5 are disabled. The treatment is reset to 0, "None", and
                    ' button 0 is checked so the choice is not left on a disabled button.
                    HemBtns(1).Enabled = False
                    HemBtns(5).Enabled = False
                    udtStyle.HemlineTreatment = 0
                    udtStyleText.HemlineTreatment = "None"
                    HemBtns(udtStyle.HemlineTreatment).Checked = True

                ' Shorts and briefs have no leg length, so the length, leg style and hem groups
                ' are switched off along with the leg measurement combos.
                Case Is = "Booty Shorts", "Briefs"

                    EnablePantLengthOptions(False)
                    EnablePantsLegStyle(False)
                    EnableHemTreatment(False)
                    cmbPantLength.Enabled = False
                    cmbHemCir.Enabled = False
                    cmbKneeWidth.Enabled = False
                    cmbKneeDepth.Enabled = False

                Case Is = "Princess"

                    ' Princess keeps pant lengths but uses the same hem-button restriction and
                    ' reset as "Chevron".
                    EnablePantLengthOptions(True)
                    HemBtns(1).Enabled = False
                    HemBtns(5).Enabled = False
                    udtStyle.HemlineTreatment = 0
                    udtStyleText.HemlineTreatment = "None"
                    HemBtns(udtStyle.HemlineTreatment).Checked = True

                Case Is = "Side Panel"

                    EnablePantLengthOptions(True)
                    ' This overrides the EnableHemTreatment(True) call at the top of the method.
                    EnableHemTreatment(False)
                    PantLegStyleBtns(3).Enabled = False
                    PantLegStyleBtns(5).Enabled = False

                    ' Only a current leg style of 3 or 5 is moved to 1, "Slim Cut". For example,
                    ' style 5 becomes 1, while style 2 is left alone.
                    Select Case udtStyle.PantLegStyle

                        Case 3, 5

                            udtStyle.PantLegStyle = 1
                            udtStyleText.PantLegStyle = "Slim Cut"
                            PantLegStyleBtns(udtStyle.PantLegStyle).Checked = True

                    End Select

            End Select

        Catch ex As Exception

            Dim ThisMethod As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(ThisMethod, ex)

        End Try

    End Sub
    ''' <summary>
    ''' A hem shape of 1 reopens the sweep choice; a shape of 2 disables the sweep and casing and
    ''' clears the casing in the record. Any other value changes nothing. This routine has no error
    ''' handler.
    ''' </summary>
    Friend Sub SetActivewearHemShapeOptions()

        Select Case udtStyle.HemShape

            Case Is = 1

                EnableHemlineSweep(True)

            Case Is = 2

                EnableHemlineSweep(False)
                chkCasing.Enabled = False
                chkCasing.Checked = False
                udtStyle.Casing = False

        End Select

    End Sub

    ''' <summary>
    ''' A sweep of 2 excludes hem shape and casing and opens the flare combo; any other sweep
    ''' restores hem shape and casing and closes the flare combo.
    ''' </summary>
    Friend Sub SetActivewearHemSweepOptions()

        Select Case udtStyle.HemlineSweep

            Case Is = 2

                EnableHemShape(False)
                chkCasing.Enabled = False
                chkCasing.Checked = False
                udtStyle.Casing = False
                cmbFlare.Enabled = True

                ' The flare is defaulted only when it is 0, so a value already set is kept. The
                ' stored value is scaled by udtGlobal.dUnits and converted with CInt; with dUnits
                ' of 1 the combo shows 3.
                If udtSetting.HemFlare = 0 Then

                    udtSetting.HemFlare = 3

                    cmbFlare.Text = CInt(udtSetting.HemFlare * udtGlobal.dUnits)

                End If

            Case Else

                ' The flare setting itself is not reset here; only its combo is disabled.
                EnableHemShape(True)
                chkCasing.Enabled = True
                cmbFlare.Enabled = False

        End Select

    End Sub

    ''' <summary>
    ''' Applies the chosen bodice style. It adjusts waistline button 2 and, for a leotard, leg cuts
    ''' 5 and 6, moving the current selection off any button it disables. It then reruns the
    ''' neckline, dart, closure and arm enablers, because those depend on the bodice.
    ''' </summary>
    Friend Sub SetActivewearBodiceStyles()

        Try

            Select Case udtStyleText.BodiceStyle

                Case Is = "Classic", "Halter", "Bandeau", "Tank"

                    ULengthBtns(2).Enabled = True

                    If udtStyleText.UStyle = "Leotard" Then

                        LeotardLegCutBtns(5).Enabled = True
                        LeotardLegCutBtns(6).Enabled = True

                    End If

                ' For a leotard, "One Shoulder" disallows leg cuts 5 and 6 and moves any cut above
                ' 4 to 1, "Hip Cut". For example, cut 6 becomes 1, while cut 3 stays.
                Case Is = "One Shoulder"

                    ULengthBtns(2).Enabled = True

                    If udtStyleText.UStyle = "Leotard" Then

                        LeotardLegCutBtns(5).Enabled = False
                        LeotardLegCutBtns(6).Enabled = False

                        If udtStyle.LeotardLegStyle > 4 Then

                            udtStyle.LeotardLegStyle = 1
                            udtStyleText.LeotardLegStyle = "Hip Cut"
                            LeotardLegCutBtns(udtStyle.LeotardLegStyle).Checked = True

                        End If

                    End If

                    ' Hem shape is also unavailable for this bodice.
                    EnableHemShape(False)

                Case Is = "Ballerina"

                    ' Ballerina disallows waistline 2. A current length of 2 falls back to 0, "No
                    ' Waistline", with its button checked.
                    ULengthBtns(2).Enabled = False

                    If udtStyle.ULength = 2 Then

                        udtStyle.ULength = 0
                        udtStyleText.ULength = "No Waistline"
                        ULengthBtns(udtStyle.ULength).Checked = True

                    End If

                    If udtStyleText.UStyle = "Leotard" Then

                        LeotardLegCutBtns(5).Enabled = False
                        LeotardLegCutBtns(6).Enabled = False

                        If udtStyle.LeotardLegStyle > 4 Then

                            udtStyle.LeotardLegStyle = 1
                            udtStyleText.LeotardLegStyle = "Hip Cut"
                            LeotardLegCutBtns(udtStyle.LeotardLegStyle).Checked = True

                        End If

                    End If

                    EnableHemShape(False)

                Case Is = "Spaghetti Strap"

                    ULengthBtns(2).Enabled = True

                    If udtStyleText.UStyle = "Leotard" Then

                        LeotardLegCutBtns(5).Enabled = True
                        LeotardLegCutBtns(6).Enabled = True

                    End If

                Case Is = "Raglan"

                    ULengthBtns(2).Enabled = True

                    If udtStyleText.UStyle = "Leotard" Then

                        LeotardLegCutBtns(5).Enabled = True
                        LeotardLegCutBtns(6).Enabled = True

                    End If

            End Select

            ' Unlike EnableInitialActivewearStyleSettings, the front-neckline enabler is not rerun
            ' here; only both list boxes are reloaded.
            LoadFrontNecklinesListBox()
            LoadBackNecklinesListBox()
            If gbSetBackNeck = False Then EnableBackNecklinesByStyle()
            If gbSetFrontDarts = False Then EnableFrontDartsByStyle()
            If gbSetBackDarts = False Then EnableBackDartsByStyle()
            ' A leotard keeps cuts 5 and 6 shut while the darts kept above are on, as when they
            ' were picked (SetFrontDartStyles, SetBackDartStyles).
            If udtStyleText.UStyle = "Leotard" And (udtStyle.FDarts > 0 Or udtStyle.BDarts > 0) Then
                LeotardLegCutBtns(5).Enabled = False
                LeotardLegCutBtns(6).Enabled = False
            End If
            ' As in the initial pass, closure enabling is skipped when giGarmentType is 12.
            If giGarmentType <> 12 And gbSetFrontClosure = False Then EnableFrontClosuresByStyle()
            If giGarmentType <> 12 And gbSetBackClosure = False Then EnableBackClosuresByStyle()
            EnableArmShapeByStyle()

        Catch ex As Exception

            Dim ThisMethod As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(ThisMethod, ex)

        End Try

    End Sub
    ''' <summary>
    ''' Applies the chosen waist length. It first clears raise-waist, gusset, casing, circle skirts
    ''' and panty style for every style, then re-enables them by style and ULength. Styles not
    ''' listed here, and lengths outside 0 to 2, keep that cleared state.
    ''' </summary>
    Friend Sub SetActivewearBodiceLength()

        Try

            cmbRaiseWaist.Enabled = False
            chkPantGusset.Enabled = False
            chkPantGusset.Checked = False
            udtStyle.PantGusset = False
            chkCasing.Enabled = False
            chkCasing.Checked = False
            udtStyle.Casing = False
            EnableCircleSkirts(False)
            EnablePantyStyle(False)

            Select Case udtStyleText.UStyle

                Case Is = "Classic", "Tee Shirt", "Tank"

                    ' Length 0 gives an unbroken body: the skirt is off, the hem and sheath
                    ' options are on, and casing is re-enabled. Lengths 1 and 2 attach a skirt,
                    ' forcing LStyle 1, "Classic", and selecting it in lstSkirtStyles by its text.
                    Select Case udtStyle.ULength

                        Case 0

                            EnableLeotardSkirt(False)
                            EnableHemlineSweep(True)
                            EnableHemShape(True)
                            EnableCbShape(True)
                            EnableSheathLengthOptions(True)
                            EnableSkirtLengthOptions(False)
                            chkCasing.Enabled = True

                        Case 1

                            EnableLeotardSkirt(True)
                            EnableHemlineSweep(True)
                            EnableHemShape(False)
                            EnableCbShape(False)
                            EnableSheathLengthOptions(False)
                            EnableSkirtLengthOptions(True)
                            udtStyle.LStyle = 1
                            udtStyleText.LStyle = "Classic"
                            lstSkirtStyles.SelectedItem = udtStyleText.LStyle

                        Case 2

                            EnableLeotardSkirt(True)
                            ' Length 2 additionally drops the hem sweep and is the only case that
                            ' re-enables raise-waist.
                            EnableHemlineSweep(False)
                            EnableHemShape(False)
                            EnableCbShape(False)
                            EnableSheathLengthOptions(False)
                            EnableSkirtLengthOptions(True)
                            cmbRaiseWaist.Enabled = True
                            udtStyle.LStyle = 1
                            udtStyleText.LStyle = "Classic"
                            lstSkirtStyles.SelectedItem = udtStyleText.LStyle

                    End Select

                Case Is = "Bodysuit"

                    EnableHemlineSweep(False)
                    EnableLeotardSkirt(False)
                    EnablePantyStyle(False)
                    EnableHemShape(False)
                    EnableCbShape(False)

                    Select Case udtStyle.ULength

                        Case 0

                            ' At length 0 pant styles are shut off when any front or back dart is
                            ' set. For example, FDarts 1 with BDarts 0 turns them off here, though
                            ' the initial style pass leaves them on for that case.
                            If udtStyle.FDarts > 0 Or udtStyle.BDarts > 0 Then

                                EnableActivewearPantStyles(False)

                            Else

                                EnableActivewearPantStyles(True)

                            End If

                        Case Else

                            EnableActivewearPantStyles(True)

                    End Select

                    udtStyle.LStyle = 1
                    udtStyleText.LStyle = "Classic"

                    ' As with the classic tops, raise-waist returns only for length 2.
                    If udtStyle.ULength = 2 Then

                        cmbRaiseWaist.Enabled = True

                    End If

                    ' Hem buttons 0 and 1 are enabled for the "Classic" leg style set just above.
                    If udtStyleText.LStyle = "Classic" Then

                        HemBtns(0).Enabled = True
                        HemBtns(1).Enabled = True

                    End If

                Case Is = "Leotard"

                    EnableHemlineSweep(False)
                    EnableCbShape(False)
                    EnableHemShape(False)
                    EnableSkirtLengthOptions(False)

                    ' A leotard with length 0 has neither skirt nor panty style. Lengths 1 and 2
                    ' turn the panty style on and add the skirt only when UClosure is 0; length 2
                    ' also re-enables raise-waist.
                    Select Case udtStyle.ULength

                        Case 0

                            EnableLeotardSkirt(False)
                            EnablePantyStyle(False)

                        Case 1

                            If udtStyle.UClosure = 0 Then

                                EnableLeotardSkirt(True)

                            End If

                            EnablePantyStyle(True)

                        Case 2

                            If udtStyle.UClosure = 0 Then EnableLeotardSkirt(True)
                            EnablePantyStyle(True)
                            cmbRaiseWaist.Enabled = True

                    End Select

            End Select

        Catch ex As Exception

            Dim ThisMethod As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(ThisMethod, ex)

        End Try

    End Sub
    ''' <summary>
    ''' Applies the chosen skirt style. "No Skirt" closes skirt lengths and panty style. Any other
    ''' text repeats the style-based length-options rule, enables circle skirts only for LStyle 4,
    ''' and enables hemline treatments only for LStyle 1 or 2. The first branch tests the text,
    ''' while the later ones test the number, so both must stay in step. This routine has no error
    ''' handler.
    ''' </summary>
    Friend Sub EnableActivewearSkirtStyles()
        Select Case udtStyleText.LStyle

            Case Is = "No Skirt"

                EnableSkirtLengthOptions(False)
                EnablePantyStyle(False)

            Case Else

                Select Case udtStyleText.UStyle

                    Case Is = "Sports Top", "Sport Bra", "Yoga Top", "Leotard", "Bike Shirt"

                        EnableSheathLengthOptions(False)
                        EnablePantLengthOptions(False)
                        EnableSkirtLengthOptions(False)

                    Case Is = "Bodysuit"

                        EnableSheathLengthOptions(False)
                        EnablePantLengthOptions(True)
                        EnableSkirtLengthOptions(False)

                    Case Else

                        EnableLengthOptions(True)

                End Select

                EnablePantyStyle(False)

                Select Case udtStyle.LStyle

                    Case Is = 4

                        EnableCircleSkirts(True)

                    Case Else

                        EnableCircleSkirts(False)

                End Select

                Select Case udtStyle.LStyle

                    Case 1, 2

                        EnableHemlineTreatments(True)

                    Case Else

                        EnableHemlineTreatments(False)

                End Select

        End Select

    End Sub
    ''' <summary>
    ''' Broad reset run before the style pass. When no saved style is loading, it returns the style
    ''' choices to defaults. It then always enables the general bodice controls and disables the
    ''' pant and crotch controls, leaving later style routines to switch on what each style needs.
    ''' </summary>
    Friend Sub EnableActivewearStyleSettings()

        Try

            If gbLoadStyle = False Then

                ResetStyleName(True)
                ResetFrontNecklineOption()
                ResetBackNecklineOption()
                ResetFrontDartOption()
                ResetBackDartOption()
                ResetFrontClosureOption()
                ResetCollarOption()
                ResetSleeveOption()
                ' Each reset writes the number and the text and checks the button indexed by that
                ' number, so all three stay consistent.
                udtStyle.HemlineSweep = 1
                udtStyleText.HemlineSweep = "Straight"
                HemSweepBtns(udtStyle.HemlineSweep).Checked = True
                udtStyle.WaistFit = 1
                udtStyleText.WaistFit = "Fitted"
                WaistFitBtns(udtStyle.WaistFit).Checked = True
                chkCasing.Checked = False
                udtStyle.Casing = False
                chkPantGusset.Checked = False
                udtStyle.PantGusset = False
                ' The hem move is copied from the defaults and shown scaled by udtGlobal.dUnits
                ' and rounded with RoundNum.
                udtSetting.PantHemMove = udtDefault.PantHemMove
                cmbPantHemMove.Text = RoundNum(udtSetting.PantHemMove * udtGlobal.dUnits).ToString
                udtSetting.ShoulderLength = 0
                cmbShoulderLength.Text = 0
                udtStyle.LDarts = 0
                udtStyleText.LDarts = "None"
                LDartBtns(udtStyle.LDarts).Checked = True
                ' Length 0 matches the "No Waistline" case that SetActivewearBodiceLength handles
                ' with no skirt.
                udtStyle.ULength = 0
                udtStyleText.ULength = "No Waistline"
                ULengthBtns(udtStyle.ULength).Checked = True
                EnableNeckShape()

            End If

            ' Everything from here on runs even while a style is loading, so the enable states are
            ' rebuilt without touching the loaded values.
            cmbChestEase.Enabled = True
            cmbWaistEase.Enabled = True
            cmbHipEase.Enabled = True
            cmbFNeckDepth.Enabled = True
            cmbBNeckDepth.Enabled = True
            cmbNeckWidth.Enabled = True
            cmbNeckPoint.Enabled = True
            cmbSideArmPoint.Enabled = True
            cmbSideWaistPoint.Enabled = True
            cmbSideHipPoint.Enabled = True
            cmbLength.Enabled = True
            ' Pant length stays closed here; the Bodysuit case of the initial style pass reopens
            ' it.
            cmbPantLength.Enabled = False
            cmbSkirtLength.Enabled = False
            cmbFlare.Enabled = True
            cmbPantFlare.Enabled = False
            cmbArmhole.Enabled = True
            cmbButton.Enabled = True
            cmbDartOverride.Enabled = True
            cmbShoulderPoint.Enabled = True
            cmbShoulderLength.Enabled = True
            cmbShoulderHeight.Enabled = True
            cmbHipDepth.Enabled = True
            cmbCfExtension.Enabled = True
            cmbCbExtension.Enabled = True
            cmbLPocketHeight.Enabled = True
            cmbLPocketHeight.Enabled = True
            chkCasing.Enabled = True
            ' Leotard dart buttons 0, 1 and 2 start disabled. SetActivewearLeotardLegStyleOptions
            ' re-enables them for lengths 1 and 2.
            LDartBtns(0).Enabled = False
            LDartBtns(1).Enabled = False
            LDartBtns(2).Enabled = False
            cmbCrotchEase.Enabled = False
            cmbCrotchWidth.Enabled = False
            cmbPantLength.Enabled = False
            cmbPantHemMove.Enabled = False
            cmbPantFlare.Enabled = False
            cmbKneeWidth.Enabled = False
            cmbKneeDepth.Enabled = False
            cmbHemCir.Enabled = False
            chkCrotchPanel.Enabled = False
            cmbFCrotchExt.Enabled = False
            cmbBCrotchExt.Enabled = False

            ' Hem width is the only control here that depends on the style: it is closed only for
            ' a leotard.
            Select Case udtStyleText.UStyle

                Case Is = "Leotard"

                    cmbHemWidth.Enabled = False

                Case Else

                    cmbHemWidth.Enabled = True

            End Select

        Catch ex As Exception

            Dim ThisMethod As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(ThisMethod, ex)

        End Try

    End Sub
    ''' <summary>
    ''' Applies the leotard leg cut. Cuts 5 and 6 close crotch width, the crotch panel and the
    ''' leotard dart buttons, and reset LDarts to 0, "None". Any other cut reopens crotch width and
    ''' the panel, and allows darts only for waist length 1 or 2. For example, cut 2 with length 0
    ''' resets darts to "None", while cut 2 with length 1 keeps the current dart choice.
    ''' </summary>
    Friend Sub SetActivewearLeotardLegStyleOptions()

        Select Case udtStyle.LeotardLegStyle

            Case 5, 6

                cmbCrotchWidth.Enabled = False
                chkCrotchPanel.Enabled = False
                ' Only the record's crotch-panel flag is cleared here; the checkbox is just
                ' disabled.
                udtStyle.CrotchPanel = False
                LDartBtns(0).Enabled = False
                LDartBtns(1).Enabled = False
                LDartBtns(2).Enabled = False
                udtStyle.LDarts = 0
                udtStyleText.LDarts = "None"
                LDartBtns(udtStyle.LDarts).Checked = True

            Case Else

                cmbCrotchWidth.Enabled = True
                ' The crotch panel is re-enabled here for every other cut, without the "Little
                ' Boy" text test used in the initial style pass.
                chkCrotchPanel.Enabled = True

                Select Case udtStyle.ULength

                    Case 1, 2

                        LDartBtns(0).Enabled = True
                        LDartBtns(1).Enabled = True
                        LDartBtns(2).Enabled = True

                    Case Else

                        LDartBtns(0).Enabled = False
                        LDartBtns(1).Enabled = False
                        LDartBtns(2).Enabled = False
                        udtStyle.LDarts = 0
                        udtStyleText.LDarts = "None"
                        LDartBtns(udtStyle.LDarts).Checked = True

                End Select

        End Select

    End Sub

End Module
