Module modPantsNavigation
    '****************************************************************************************************
    ' Procedure: ResetPantStyles
    '
    ' Purpose:   This procedure enables/disables controls based on pants styles selected by the user
    '****************************************************************************************************
    Friend Sub ResetPantStyles()

        ' EnablePantStyleSettings must run first because it turns nearly every control back on and
        ' applies baseline defaults. Each later call only disables controls or narrows choices, so
        ' moving this call below them would undo their restrictions.
        Call EnablePantStyleSettings()
        ' Waist fit is set before the per-style overrides because EnableLowerClosures, reached
        ' from EnableInitialPantStyleSettings, reads udtStyle.WaistFit to decide whether closure
        ' button 11 may stay enabled.
        Call SetPantsWaistFitByStyle()

        ' The waistline, leg and dart routines run after the per-style overrides, so their choices
        ' land on top of them. For example, EnableWaistlines resets LWaist, and
        ' EnablePantDartsByStyle can still rewrite udtStyle.WaistFit for the Classic family.
        Call EnableInitialPantStyleSettings()
        Call EnablePantWaistlinesByStyle()
        Call EnablePantLegsByStyle()
        Call EnablePantDartsByStyle()

        ' Hemlines come last because they depend on the leg style that EnablePantLegsByStyle may
        ' just have changed. The listed styles get no hemline choice: EnablePantsHemlines(False)
        ' disables every hem button and, unless a style is loading, resets the hemline to 0.
        Select Case udtStyleText.LStyle

            Case "Briefs", "Bikini Briefs", "Work Out", "String Bikini", "Dojo Pants", "Running Shorts", "Boxers", "Bike Shorts"

                Call EnablePantsHemlines(False)

            Case Else

                Call SetPantHemlinesByLegStyle()

        End Select

    End Sub

    '****************************************************************************************************
    ' Procedure: EnableInitialPantStyleSettings
    '
    ' Purpose:   This procedure enables/disables controls based on pants styles selected by the user
    '****************************************************************************************************
    Friend Sub EnableInitialPantStyleSettings()

        ' ****************************************************************************************************
        ' NOTE THAT THIS WILL OVERRIDE SETTINGS FROM EnablePantStyleSettings Sub
        ' ****************************************************************************************************
        If udtStyleText.LStyle = "Dojo Pants" Then
            ' Only Dojo Pants loses the gusset option. Every other style re-enables it, so this
            ' also undoes an earlier Dojo Pants selection.
            chkPantGusset.Enabled = False
        Else
            chkPantGusset.Enabled = True
        End If

        ' These are per-style overrides applied on top of the EnablePantStyleSettings baseline; a
        ' style with no case keeps the baseline. Select Case stops at the first matching Case, so
        ' a style named in two cases receives only the first one's settings.
        Select Case udtStyleText.LStyle

            ' ************************************************************************************************************************************************************************************
            ' ************************************************************************************************** PANTS **************************************************************************
            ' ************************************************************************************************************************************************************************************
            Case "Classic Jeans"
                ' Drops are written only for a fresh style choice; while gbLoadStyle is True the
                ' saved drops stay. Here each drop becomes 0.75 * 2 = 1.5, and all three are then
                ' pushed to their combo boxes.
                If gbLoadStyle = False Then
                    udtSetting.SsDrop = 0.75 * 2
                    udtSetting.CfDrop = 0.75 * 2
                    udtSetting.CbDrop = 0.75 * 2

                    ' This will update the text values in the combo boxes
                    Call ResetWaistDropCombos(udtSetting.CfDrop, udtSetting.CbDrop, udtSetting.SsDrop)
                End If

            Case "Hip Huggers"
                If gbLoadStyle = False Then
                    ' Hip Huggers gets the same treatment with all three drops set to 3, again
                    ' only when no style is being loaded.
                    udtSetting.SsDrop = 3
                    udtSetting.CfDrop = 3
                    udtSetting.CbDrop = 3

                    ' This will update the text values in the combo boxes
                    Call ResetWaistDropCombos(udtSetting.CfDrop, udtSetting.CbDrop, udtSetting.SsDrop)
                End If

            Case "Convertible"

                ' Convertible needs a finished length of at least ankle length. For example, a
                ' length of 20 against a default ankle length of 28 is raised to 28, and the combo
                ' shows CInt(28 * dUnits); longer lengths are left alone. CInt rounds to the
                ' nearest whole number, with halves going to the even neighbour.
                If udtSetting.PantsFinLength < udtDefault.PantAnkleLen Then
                    cmbLength.Text = CInt(udtDefault.PantAnkleLen * udtGlobal.dUnits).ToString
                    udtSetting.PantsFinLength = udtDefault.PantAnkleLen
                End If

                udtSetting.ShortsInseamLength = udtDefault.PantShortsLen ' use a seperate variable to ensure this setting is consistent between styles.
                ' PantLengthBtns is indexed by udtStyle.PantLenOption, so the number, its label
                ' and the checked button must be set together to stay in step.
                udtStyle.PantLenOption = 5
                udtStyleText.PantLenOption = "Pant"
                PantLengthBtns(udtStyle.PantLenOption).Checked = True

                ' Length and hem move are fixed for Convertible. Disabling cmbPantHemMove here
                ' also leads the checks further down to zero the hem move.
                cmbLength.Enabled = False
                cmbPantHemMove.Enabled = False

            Case "Stretch Yoke"
                If gbLoadStyle = False Then
                    ' For Stretch Yoke, all three waist drops follow the yoke depth, so changing
                    ' LYokeDepth and re-running this method moves the drops with it. This happens
                    ' only outside style loading.
                    udtSetting.SsDrop = udtSetting.LYokeDepth
                    udtSetting.CfDrop = udtSetting.LYokeDepth
                    udtSetting.CbDrop = udtSetting.LYokeDepth

                    ' This will update the text values in the combo boxes
                    Call ResetWaistDropCombos(udtSetting.CfDrop, udtSetting.CbDrop, udtSetting.SsDrop)
                End If

                ' Only the yoke depth combo stays editable. The drop combos are locked because
                ' their values come from LYokeDepth above.
                cmbLowWaist.Enabled = False
                cmbWaistEase.Enabled = False
                cmbLYokeDepth.Enabled = True
                cmbWaistband.Enabled = False
                cmbCfDrop.Enabled = False
                cmbCbDrop.Enabled = False
                cmbSsDrop.Enabled = False

                ' ************************************************************************************************************************************************************************************
                ' ************************************************************************************************** SHORTS **************************************************************************
                ' ************************************************************************************************************************************************************************************
            Case "Side Placket", "Sweat Pants", "Dojo Pants", "Panel", "Work Out"

                ' These styles lose hem move, ease, shaping and drop controls. The disabled hem
                ' move is zeroed by the check after the wild cut block.
                cmbPantHemMove.Enabled = False
                cmbWaistEase.Enabled = False
                cmbHemCir.Enabled = False
                cmbHemWidth.Enabled = False
                cmbLowWaist.Enabled = False
                cmbHipShape.Enabled = False
                cmbHipDepth.Enabled = False
                cmbKneeWidth.Enabled = False
                cmbKneeDepth.Enabled = False
                cmbSsMove.Enabled = False
                cmbCfDrop.Enabled = False
                cmbCbDrop.Enabled = False
                cmbSsDrop.Enabled = False

                ' The drop combos are refreshed with literal zeros rather than the udtSetting
                ' drops, so these styles display no waist drop.
                Call ResetWaistDropCombos(0, 0, 0)

                ' Panel is the only style in this group whose panel width combo is turned back on
                ' after the baseline disabled it.
                If udtStyleText.LStyle = "Panel" Then cmbPanelWidth.Enabled = True

            Case "Sailor"
                ' Sailor resets the front dart position to the default on every call, whether or
                ' not a style is loading. The text is the value times dUnits rounded to RoundUnits
                ' decimals; for example, 2.5 with dUnits 2 and RoundUnits 1 shows "5".
                udtSetting.FDartPosition = udtDefault.FDartPosition
                cmbFDartPosition.Text = Math.Round(udtSetting.FDartPosition * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString

            Case "No Ss Boyfriend", "No Sideseam", "Boyfriend"

                ' The Boyfriend and no-sideseam styles only lose the hip shape combo; everything
                ' else keeps the baseline.
                cmbHipShape.Enabled = False

            Case "Boxers"

                ' Boxers locks almost every measurement, including length and waistband, but
                ' explicitly keeps hip ease editable.
                cmbHemWidth.Enabled = False
                cmbWaistEase.Enabled = False
                cmbHipEase.Enabled = True
                cmbCrotchEase.Enabled = False
                cmbCfDrop.Enabled = False
                cmbCbDrop.Enabled = False
                cmbSsDrop.Enabled = False
                cmbSsMove.Enabled = False
                cmbFCrotchExt.Enabled = False
                cmbBCrotchExt.Enabled = False
                cmbHipDepth.Enabled = False
                cmbHipShape.Enabled = False
                cmbLowWaist.Enabled = False
                cmbLength.Enabled = False
                cmbHemCir.Enabled = False
                cmbWaistband.Enabled = False
                cmbKneeWidth.Enabled = False
                cmbKneeDepth.Enabled = False

                ' ************************************************************************************************************************************************************************************
                ' ************************************************************************************************** SWIMSUIT *********************************************************************
                ' ************************************************************************************************************************************************************************************
            Case "Running Shorts"

                ' Running Shorts keeps ease and crotch controls but loses length, hem, drops, side
                ' seam move, hip shape and knee controls.
                cmbLength.Enabled = False
                cmbHemCir.Enabled = False
                cmbHemWidth.Enabled = False
                cmbCfDrop.Enabled = False
                cmbCbDrop.Enabled = False
                cmbSsDrop.Enabled = False
                cmbSsMove.Enabled = False
                cmbHipShape.Enabled = False
                cmbKneeDepth.Enabled = False
                cmbKneeWidth.Enabled = False

            Case "Bikini Briefs"

                ' Bikini Briefs disables all length, ease and shaping controls.
                cmbLength.Enabled = False
                cmbHemCir.Enabled = False
                cmbHemWidth.Enabled = False
                cmbWaistEase.Enabled = False
                cmbHipEase.Enabled = False
                cmbCrotchEase.Enabled = False

                cmbLowWaist.Enabled = False
                cmbCfDrop.Enabled = False
                cmbCbDrop.Enabled = False
                cmbSsDrop.Enabled = False
                cmbSsMove.Enabled = False
                cmbHipDepth.Enabled = False
                cmbHipShape.Enabled = False
                cmbKneeDepth.Enabled = False
                cmbKneeWidth.Enabled = False

                ' These are the only lines that turn the three bikini style buttons on;
                ' EnablePantStyleSettings turns them off for every style.
                BikiniStyleBtns(1).Enabled = True
                BikiniStyleBtns(2).Enabled = True
                BikiniStyleBtns(3).Enabled = True

                cmbFCrotchExt.Enabled = False   '  08/11/2010
                cmbBCrotchExt.Enabled = False   '  08/11/2010

            Case "Tights"

                ' Tights keeps length, hem circumference and hip ease editable but loses the
                ' remaining ease, drop and shaping controls.
                cmbHemWidth.Enabled = False
                cmbWaistEase.Enabled = False
                cmbCrotchEase.Enabled = False
                cmbCfDrop.Enabled = False
                cmbCbDrop.Enabled = False
                cmbSsDrop.Enabled = False
                cmbSsMove.Enabled = False
                cmbHipDepth.Enabled = False
                cmbHipShape.Enabled = False
                cmbKneeDepth.Enabled = False
                cmbKneeWidth.Enabled = False

            Case "Briefs", "Boxers"

                cmbLength.Enabled = False
                cmbHemWidth.Enabled = False
                cmbHipDepth.Enabled = False
                cmbHipShape.Enabled = False
                cmbHemCir.Enabled = False
                cmbKneeWidth.Enabled = False
                cmbKneeDepth.Enabled = False

        End Select

        Select Case udtStyleText.LStyle

            ' Wild cut is unavailable for these styles. The stored flag and the checkbox are both
            ' cleared, so the saved style and the display agree.
            Case "Tights", "Sweat Pants", "Dojo Pants", "Classic Jeans", "Hip Huggers", "Briefs", "Boxers", "Running Shorts", "Bikini Briefs", "Panel", "Work Out"

                chkWildCut.Enabled = False

                If udtStyle.WildCut = True Then
                    udtStyle.WildCut = False
                    chkWildCut.Checked = False
                End If

        End Select

        ' Any style above that disabled cmbPantHemMove (Convertible and the Side Placket group)
        ' gets a zero hem move in both udtSetting and the combo text. The last block of this
        ' method makes the same decision for a wider list.
        If cmbPantHemMove.Enabled = False Then

            udtSetting.PantHemMove = 0
            cmbPantHemMove.Text = "0"

        End If

        ' *************************************************************************************************
        ' *************************************************************************************************
        ' *************************************************************************************************
        ' *************************************************************************************************
        ' EnablePantShorts settings
        Select Case udtStyleText.LStyle

            ' These styles have no crotch cut or shape choice. EnablePantsCrotchCut(False) resets
            ' the cut to 1, "Slack Cut", unless a style is loading.
            Case "Sweat Pants", "Dojo Pants", "Briefs", "Work Out", "Panel", "Tights", "Bikini Briefs", "Boxers", "String Bikini", "Running Shorts", "Bike Shorts"

                EnablePantsCrotchCut(False)
                EnableCrotchShape(False)

            Case Else

                EnablePantsCrotchCut(True)
                EnableCrotchShape(True)

        End Select
        ' *************************************************************************************************
        ' *************************************************************************************************
        ' *************************************************************************************************
        ' *************************************************************************************************


        Select Case udtStyleText.LStyle

            ' The closure is forced to 0 after EnableLowerClosures(False) because that call can
            ' itself pick closure 6 when LWaist is not 3, 7 or 8. The assignment guarantees "No
            ' Closure" for these styles whatever the waistline.
            Case "Sweat Pants", "Dojo Pants", "Panel", "Work Out", "Stretch Yoke", "Tights", "Bikini Briefs", "Boxers", "Running Shorts", "String Bikini", "Bike Shorts"

                EnableLowerClosures(False)
                udtStyle.LClosure = 0
                udtStyleText.LClosure = "No Closure"
                LClosureBtns(udtStyle.LClosure).Checked = True

            Case Else

                EnableLowerClosures(True)

        End Select

        Select Case udtStyleText.LStyle

            ' These styles use a fixed length, so every length option button is turned off.
            Case "Briefs", "Boxers", "Convertible", "Running Shorts", "Bikini Briefs", "String Bikini", "Dojo Pants", "Bike Shorts"

                Call EnableLengthOptions(False)

            Case "Chevron"

                ' Chevron allows only length options 4 and 5. All buttons are disabled first, then
                ' those two are re-enabled.
                Call EnableLengthOptions(False)
                PantLengthBtns(4).Enabled = True
                PantLengthBtns(5).Enabled = True

                '   ADDED 09-23-2013
                If udtStyle.PantLenOption <> 4 And udtStyle.PantLenOption <> 5 Then
                    ' If any other option is selected, for example 2, it becomes 5, "Pant".
                    ' GetPantLength then recomputes the finished length and hem circumference, and
                    ' both are shown as whole numbers through CInt. Options 4 and 5 are left
                    ' unchanged.
                    udtStyle.PantLenOption = 5
                    udtStyleText.PantLenOption = "Pant"
                    PantLengthBtns(udtStyle.PantLenOption).Checked = True
                    Call GetPantLength()

                    cmbLength.Text = CInt(udtSetting.PantsFinLength * udtGlobal.dUnits).ToString
                    cmbHemCir.Text = CInt(udtSetting.PantHemCir * udtGlobal.dUnits).ToString
                End If

            Case Else
                Call EnableLengthOptions(True)

        End Select

        Select Case udtStyleText.LStyle

            Case "Panel", "Work Out", "Sweat Pants", "Dojo Pants"

                ' These styles always use straight leg style 4, whatever was chosen before and
                ' even while loading.
                udtStyle.PantLegStyle = 4
                udtStyleText.PantLegStyle = "Straight"
                PantLegStyleBtns(udtStyle.PantLegStyle).Checked = True

        End Select

        Select Case udtStyleText.LStyle

            ' Hem move is decided again for the final time. The listed styles get it disabled and
            ' zeroed; every other style gets the control back with udtDefault.PantHemMove,
            ' replacing any value set earlier in this method.
            Case "Sweat Pants", "Dojo Pants", "Boyfriend", "No Ss Boyfriend", "No Sideseam", "Side Placket", "Convertible", "Panel", "Work Out", "Sailor", "Briefs", "Bikini Briefs", "Running Shorts", "Boxers", "Tights", "String Bikini", "Bike Shorts"

                cmbPantHemMove.Enabled = False
                udtSetting.PantHemMove = 0
                cmbPantHemMove.Text = "0"

            Case Else

                cmbPantHemMove.Enabled = True
                udtSetting.PantHemMove = udtDefault.PantHemMove
                cmbPantHemMove.Text = Math.Round(udtSetting.PantHemMove * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString

        End Select

    End Sub

    '****************************************************************************************************
    ' Procedure: SetPantsWaistFitOptions
    '
    ' Purpose:   This procedure enables/disables controls based on waistline closure settings selected by the user
    '****************************************************************************************************
    Friend Sub SetPantsWaistFitOptions()

        ' The branch follows udtStyle.WaistFit: 1 is fitted, 2 has its own rules, and every other
        ' value falls to Case Else. Each branch narrows the waistline and closure buttons and
        ' moves a current choice off any button it disabled.
        Select Case udtStyle.WaistFit

            Case 1  'fitted

                ' A fitted waist enables waistlines 1, 2, 3, 7 and 8; waistline buttons not named
                ' here keep whatever state they had.
                WaistBtns(3).Enabled = True
                WaistBtns(1).Enabled = True
                WaistBtns(7).Enabled = True
                WaistBtns(2).Enabled = True
                WaistBtns(8).Enabled = True

                ' A fitted waist needs a real closure, so "no closure" (0) and closure 11 are
                ' disabled, and a current 0 or 11 becomes 3, "Front Zipper".
                LClosureBtns(0).Enabled = False
                LClosureBtns(11).Enabled = False

                Select Case udtStyle.LClosure
                    Case 0, 11

                        udtStyle.LClosure = 3

                        udtStyleText.LClosure = "Front Zipper"
                        LClosureBtns(udtStyle.LClosure).Checked = True

                End Select

                cmbWaistEase.Enabled = True

            Case 2  ' semi unfitted - UPDATED 04-05-2013 

                ' For fit 2, waistlines 1 and 2 are disabled. The closure rules match fitted, and
                ' a current LWaist of 1 or 2 moves to 3.
                WaistBtns(3).Enabled = True
                WaistBtns(7).Enabled = True
                WaistBtns(8).Enabled = True
                WaistBtns(1).Enabled = False
                WaistBtns(2).Enabled = False

                LClosureBtns(0).Enabled = False
                LClosureBtns(11).Enabled = False

                Select Case udtStyle.LClosure
                    Case 0, 11

                        udtStyle.LClosure = 3

                        udtStyleText.LClosure = "Front Zipper"
                        LClosureBtns(udtStyle.LClosure).Checked = True

                End Select

                Select Case udtStyle.LWaist
                    Case 1, 2

                        ' Updated 04-27-2011

                        udtStyle.LWaist = 3
                        udtStyleText.LWaistline = "Casing"
                        WaistBtns(udtStyle.LWaist).Checked = True

                End Select

            Case Else

                ' An unfitted waist allows "no closure" but not waistlines 1 or 2; a current 1 or
                ' 2 moves to 3 before the closure rules below read LWaist.
                LClosureBtns(0).Enabled = True

                WaistBtns(1).Enabled = False
                WaistBtns(2).Enabled = False

                Select Case udtStyle.LWaist
                    Case 1, 2

                        udtStyle.LWaist = 3
                        udtStyleText.LWaistline = "Casing"
                        WaistBtns(udtStyle.LWaist).Checked = True

                End Select

                ' Closure 11 is allowed only with waistline 3 and a style outside the list. In
                ' every other case it is disabled and a current 11 becomes 0, "No Closure".
                Select Case udtStyle.LWaist

                    Case 3

                        Select Case udtStyleText.LStyle

                            Case "Contoured", "Side Panel", "No Sideseam", "Palazzo", "Yoked", "Stretch Yoke"
                                LClosureBtns(11).Enabled = False

                                Select Case udtStyle.LClosure
                                    Case 11

                                        udtStyle.LClosure = 0

                                        udtStyleText.LClosure = "No Closure"
                                        LClosureBtns(0).Checked = True

                                End Select

                            Case Else
                                LClosureBtns(11).Enabled = True

                        End Select

                    Case Else
                        LClosureBtns(11).Enabled = False

                        Select Case udtStyle.LClosure
                            Case 11

                                udtStyle.LClosure = 0

                                udtStyleText.LClosure = "No Closure"
                                LClosureBtns(0).Checked = True

                        End Select

                End Select

                ' Waist ease is locked for unfitted waists. Fit 2 leaves the combo in whatever
                ' state it already had.
                cmbWaistEase.Enabled = False

        End Select

    End Sub

    '****************************************************************************************************
    ' Procedure: SetPantWaistlineOptions
    '
    ' Purpose:   This procedure enables/disables controls based on pants styles selected by the user
    '****************************************************************************************************
    Friend Sub SetPantWaistlineOptions()

        Try
            ' The waistline decides the fit. Waistlines 1, 2, 4, 5 and 6 mean fitted with closures
            ' available; any other waistline means unfitted with closures off. WaistFit also
            ' indexes WaistFitBtns.
            Select Case udtStyle.LWaist

                Case 1, 2, 4, 5, 6
                    Call EnableLowerClosures(True)
                    udtStyle.WaistFit = 1
                    udtStyleText.WaistFit = "Fitted"
                    WaistFitBtns(udtStyle.WaistFit).Checked = True
                Case Else
                    ' With LWaist 3, 7 or 8, EnableLowerClosures(False) sets the closure to 0. For
                    ' any other waistline reaching this branch, it turns a 0 closure into 6.
                    Call EnableLowerClosures(False)
                    udtStyle.WaistFit = 3
                    udtStyleText.WaistFit = "UnFitted"
                    WaistFitBtns(udtStyle.WaistFit).Checked = True
            End Select

            ' Lower darts start disabled, which resets LDarts to 1 unless a style is loading. Only
            ' Classic with waistline 1 or 6 turns them back on below.
            Call EnableLowerDarts(False)

            ' REQUIRES WAISTBAND DARTS 1/11/2012
            cmbWaistband.Enabled = True
            ' A zero back dart count is replaced with the default before its button is checked, so
            ' BWaistDartBtns is always indexed with a non-zero count here.
            If udtStyle.NumBWaistDarts = 0 Then udtStyle.NumBWaistDarts = udtDefault.NumBWaistDarts
            BWaistDartBtns(udtStyle.NumBWaistDarts).Checked = True

            ' A second pass per waistline sets wild cut availability, waist dart buttons, drop
            ' combos and waistline-specific closure limits.
            Select Case udtStyle.LWaist

                Case 1, 6

                    Select Case udtStyleText.LStyle
                        Case "Classic"
                            Call EnableLowerDarts(True)
                    End Select

                    ' Wild cut is allowed only for the listed styles. Any other style has both the
                    ' stored flag and the checkbox cleared.
                    Select Case udtStyleText.LStyle

                        Case "Classic", "Chevron", "No Sideseam", "Convertible", "Sailor", "Briefs", "Bikini Briefs", "Tights", "Running Shorts", "String Bikini"
                            chkWildCut.Enabled = True

                        Case Else
                            chkWildCut.Enabled = False
                            udtStyle.WildCut = False
                            chkWildCut.Checked = False

                    End Select

                    Select Case udtStyleText.LStyle

                        ' Classic and Chevron keep both waist dart sets and all three drop combos.
                        Case "Classic", "Chevron"

                            Call EnableFrontWaistDarts(True)
                            Call EnableBackWaistDarts(True)

                            'ADDED 03/28/2012--------------------------------------
                            cmbCfDrop.Enabled = True
                            cmbCbDrop.Enabled = True
                            cmbSsDrop.Enabled = True
                            '--------------------------------------------------------------

                        Case "Classic Jeans"

                            ' Classic Jeans has no waist darts, and its centre back drop combo
                            ' stays locked while the front and side drops remain editable.
                            Call EnableFrontWaistDarts(False)
                            Call EnableBackWaistDarts(False)

                            'ADDED 03/28/2012--------------------------------------
                            cmbCfDrop.Enabled = True
                            cmbCbDrop.Enabled = False
                            cmbSsDrop.Enabled = True
                            '--------------------------------------------------------------

                        Case "Hip Huggers", "Briefs"

                            Call EnableFrontWaistDarts(False)
                            Call EnableBackWaistDarts(False)

                            'ADDED 03/28/2012--------------------------------------
                            cmbCfDrop.Enabled = True
                            cmbCbDrop.Enabled = True
                            cmbSsDrop.Enabled = True
                            '--------------------------------------------------------------

                        Case "No Sideseam", "Convertible"

                            'darts
                            Call EnableLowerDarts(False)

                            'front waist darts
                            Call EnableFrontWaistDarts(True)

                            'back waist darts
                            Call EnableBackWaistDarts(True)

                            'ADDED 03/28/2012--------------------------------------
                            cmbCfDrop.Enabled = True
                            cmbCbDrop.Enabled = True
                            cmbSsDrop.Enabled = True
                            '--------------------------------------------------------------

                    End Select

                ' Waistline 2 shares the wild cut and drop rules of 1 and 6. It also disables
                ' closures 11 and 13, moving either to 0, and locks the waistband combo.
                Case 2

                    Select Case udtStyleText.LStyle

                        Case "Classic", "Chevron", "No Sideseam", "Convertible", "Sailor", "Briefs", "Bikini Briefs", "Tights", "Running Shorts", "String Bikini"
                            chkWildCut.Enabled = True

                        Case Else
                            chkWildCut.Enabled = False
                            udtStyle.WildCut = False
                            chkWildCut.Checked = False

                    End Select

                    Select Case udtStyleText.LStyle

                        Case "Classic", "Chevron", "Convertible"

                            cmbCfDrop.Enabled = True
                            cmbCbDrop.Enabled = True
                            cmbSsDrop.Enabled = True

                            Call EnableFrontWaistDarts(True)
                            Call EnableBackWaistDarts(True)

                        Case "Classic Jeans"
                            'fact sheet pg17, #xx
                            cmbCfDrop.Enabled = True
                            cmbCbDrop.Enabled = False
                            cmbSsDrop.Enabled = True

                            Call EnableFrontWaistDarts(False)
                            Call EnableBackWaistDarts(False)

                        Case "Hip Huggers", "Briefs"
                            'fact sheet pg17, #xx
                            cmbCfDrop.Enabled = True
                            cmbCbDrop.Enabled = True
                            cmbSsDrop.Enabled = True

                            Call EnableFrontWaistDarts(False)
                            Call EnableBackWaistDarts(False)

                        Case "No Sideseam"
                            'fact sheet pg17, #xx
                            cmbCfDrop.Enabled = True
                            cmbCbDrop.Enabled = True
                            cmbSsDrop.Enabled = True

                            Call EnableFrontWaistDarts(True)
                            Call EnableBackWaistDarts(True)

                            Call EnableLowerDarts(False)

                    End Select
                    LClosureBtns(13).Enabled = False
                    LClosureBtns(11).Enabled = False

                    Select Case udtStyle.LClosure
                        Case 11, 13

                            udtStyle.LClosure = 0

                            udtStyleText.LClosure = "No Closure"
                            LClosureBtns(0).Checked = True

                    End Select

                    cmbWaistband.Enabled = False

                ' Waistline 3 enables the front and back drops. For No Sideseam it removes
                ' closures 7 and 11, moving either to 0, and it turns off both dart sets.
                Case 3

                    'ADDED 03/28/2012-----------------------
                    cmbCfDrop.Enabled = True
                    cmbCbDrop.Enabled = True

                    Select Case udtStyleText.LStyle
                        Case "No Sideseam"
                            LClosureBtns(7).Enabled = False
                            LClosureBtns(11).Enabled = False

                            Select Case udtStyle.LClosure
                                Case 7, 11

                                    udtStyle.LClosure = 0

                                    udtStyleText.LClosure = "No Closure"
                                    LClosureBtns(0).Checked = True

                            End Select
                    End Select

                    Call EnableFrontWaistDarts(False)
                    Call EnableBackWaistDarts(False)

                    Call EnableWaistFit(False, 3)

                ' Waistline 7 has no waist darts, and closure 13 is disabled and replaced by 0 if
                ' selected.
                Case 7

                    cmbCfDrop.Enabled = True
                    cmbCbDrop.Enabled = True
                    Call EnableFrontWaistDarts(False)
                    Call EnableBackWaistDarts(False)

                    LClosureBtns(13).Enabled = False

                    If udtStyle.LClosure = 13 Then
                        udtStyle.LClosure = 0

                        udtStyleText.LClosure = "No Closure"
                        LClosureBtns(0).Checked = True
                    End If

                Case 5

                    ' Waistline 5 removes front darts; back darts come back only for the listed
                    ' styles.
                    Call EnableFrontWaistDarts(False)

                    Select Case udtStyleText.LStyle
                        Case "Classic", "No Sideseam", "Chevron", "Convertible"
                            Call EnableBackWaistDarts(True)
                    End Select

                Case 4

                    ' Waistline 4 is the mirror case: no back darts, with front darts only for the
                    ' listed styles.
                    Call EnableBackWaistDarts(False)

                    Select Case udtStyleText.LStyle
                        Case "Classic", "Chevron", "No Sideseam"
                            Call EnableFrontWaistDarts(True)
                    End Select

                Case 8
                    ' Waistline 8 has no darts at all. Both counts are set to 0, front button 0 is
                    ' checked, and closures 11 and 13 are replaced by 0 and disabled.
                    Call EnableFrontWaistDarts(False)
                    Call EnableBackWaistDarts(False)

                    udtStyle.NumFWaistDarts = 0
                    FWaistDartBtns(udtStyle.NumFWaistDarts).Checked = True

                    udtStyle.NumBWaistDarts = 0

                    Select Case udtStyle.LClosure
                        Case 11, 13

                            udtStyle.LClosure = 0

                            udtStyleText.LClosure = "No Closure"
                            LClosureBtns(0).Checked = True

                    End Select

                    LClosureBtns(11).Enabled = False
                    LClosureBtns(13).Enabled = False

            End Select

            ' Belt loops are offered only for waistlines 1 and 6. Otherwise the flag and the
            ' checkbox are both cleared.
            If udtStyle.LWaist = 1 Or udtStyle.LWaist = 6 Then
                chkBeltLoops.Enabled = True
            Else
                chkBeltLoops.Enabled = False
                udtStyle.BeltLoops = False
                chkBeltLoops.Checked = False
            End If

        Catch ex As Exception
            ' The method name is read through reflection so GeneralError can report where the
            ' exception happened; any error stops the remaining steps.
            Dim strProc As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            Call GeneralError(strProc, ex)
        End Try

    End Sub

    '****************************************************************************************************
    ' Procedure: EnablePantDartsByStyle
    '
    ' Purpose:   This procedure enables/disables controls based on pants styles selected by the user
    '****************************************************************************************************
    Friend Sub EnablePantDartsByStyle()

        ' Lower darts are offered only for Classic with a waistline other than 3. The disable path
        ' resets LDarts to 1 unless a style is loading.
        If udtStyleText.LStyle = "Classic" And udtStyle.LWaist <> 3 Then
            Call EnableLowerDarts(True)
        Else
            Call EnableLowerDarts(False)
        End If

        Select Case udtStyleText.LStyle

            Case "Classic", "Convertible", "No Sideseam", "Boyfriend", "No Ss Boyfriend"

                ' For these styles, waistline 3 means no waist darts and WaistFit 3. Any other
                ' waistline means front darts and WaistFit 1, with back darts disabled for
                ' waistline 4. Only the number is set; the fit label and buttons are handled
                ' elsewhere.
                If udtStyle.LWaist = 3 Then

                    Call EnablePantFrontWaistDarts(False)
                    Call EnablePantBackWaistDarts(False)
                    udtStyle.WaistFit = 3
                Else

                    Call EnablePantFrontWaistDarts(True)

                    If udtStyle.LWaist = 3 Or udtStyle.LWaist = 4 Then
                        Call EnablePantBackWaistDarts(False)
                    Else
                        Call EnablePantBackWaistDarts(True)
                    End If

                    udtStyle.WaistFit = 1
                End If

            Case "Classic Jeans"

                ' The disable call resets both dart counts to 1 unless a style is loading. The
                ' explicit counts must therefore come after it, giving 0 front and 1 back;
                ' reversing the order would lose them.
                Call EnablePantFrontWaistDarts(False)
                Call EnablePantBackWaistDarts(False)

                'ADDED 08/11/2010-----------------------------------------------
                udtStyle.NumFWaistDarts = 0
                FWaistDartBtns(udtStyle.NumFWaistDarts).Checked = True

                udtStyle.NumBWaistDarts = 1
                BWaistDartBtns(udtStyle.NumBWaistDarts).Checked = True
                '-----------------------------------------------------------------------

            Case "Hip Huggers"

                ' Hip Huggers ends with one front and one back dart, written after the disable
                ' call for the same reason.
                Call EnablePantFrontWaistDarts(False)
                Call EnablePantBackWaistDarts(False)

                'ADDED 08/27/2014-----------------------------------------------
                udtStyle.NumFWaistDarts = 1
                FWaistDartBtns(udtStyle.NumFWaistDarts).Checked = True

                udtStyle.NumBWaistDarts = 1
                BWaistDartBtns(udtStyle.NumBWaistDarts).Checked = True
                '-----------------------------------------------------------------------

            Case "Side Placket", "Sweat Pants", "Dojo Pants", "Briefs", "Work Out", "Panel", "Stretch Yoke", "Tights", "Bikini Briefs", "Running Shorts", "String Bikini", "Boxers", "Bike Shorts"

                Call EnablePantFrontWaistDarts(False)
                Call EnablePantBackWaistDarts(False)

            Case "Sailor"

                ' Sailor keeps back darts but has no front darts.
                Call EnablePantFrontWaistDarts(False)
                Call EnablePantBackWaistDarts(True)

        End Select

    End Sub

    '****************************************************************************************************
    ' Procedure: SetPantsWaistFitByStyle
    '
    ' Purpose:   This procedure enables/disables controls based on pants styles selected by the user
    '****************************************************************************************************
    Friend Sub SetPantsWaistFitByStyle()

        ' The listed styles are unfitted (3), and every other style is fitted (1). The number is
        ' also the index of the WaistFitBtns button that gets checked.
        Select Case udtStyleText.LStyle

                ' ************************************************************************************************************************************************************************************
                ' *************************************************************************** ALL SWIMSUITS ******************************************************************************************
                ' ************************************************************************************************************************************************************************************
            Case "Bikini Briefs", "String Bikini", "Boxers", "Sweat Pants", "Dojo Pants", "Panel", "Side Placket", "Work Out", "Stretch Yoke", "Tights", "Running Shorts"
                udtStyle.WaistFit = 3
                udtStyleText.WaistFit = "UnFitted"
                WaistFitBtns(udtStyle.WaistFit).Checked = True

            Case Else
                udtStyle.WaistFit = 1
                udtStyleText.WaistFit = "Fitted"
                WaistFitBtns(udtStyle.WaistFit).Checked = True

        End Select

    End Sub

    '****************************************************************************************************
    ' Procedure: EnablePantWaistlinesByStyle
    '
    ' Purpose:   This procedure enables/disables controls based on pants styles selected by the user
    '****************************************************************************************************
    Friend Sub EnablePantWaistlinesByStyle()

        Try
            ' Each branch begins with EnableWaistlines, which also sets LWaist to 1 unless closure
            ' 11 is paired with waistline 3. Branches that need a different waistline therefore
            ' assign it after that call.
            Select Case udtStyleText.LStyle

                Case "Classic", "Convertible", "No Sideseam"

                    Call EnableWaistlines(True)
                    ' **********************************************************************************************************************************************************
                    ' ***********************************************************ALL JEANS STYLES***********************************************************************
                    ' **********************************************************************************************************************************************************
                Case "Classic Jeans"

                    ' Classic Jeans offers only waistlines 1 and 6, and a fresh style choice
                    ' starts on 1, "Waistband".
                    Call EnableWaistlines(False)
                    WaistBtns(1).Enabled = True
                    WaistBtns(6).Enabled = True

                    If gbLoadStyle = False Then
                        udtStyle.LWaist = 1
                        udtStyleText.LWaistline = "Waistband"
                        WaistBtns(udtStyle.LWaist).Checked = True
                    End If

                Case "Hip Huggers"

                    ' Hip Huggers adds waistline 2 to the Classic Jeans choices and also starts on
                    ' 1 when not loading.
                    Call EnableWaistlines(False)
                    WaistBtns(1).Enabled = True
                    WaistBtns(2).Enabled = True
                    WaistBtns(6).Enabled = True

                    If gbLoadStyle = False Then
                        udtStyle.LWaist = 1
                        udtStyleText.LWaistline = "Waistband"
                        WaistBtns(udtStyle.LWaist).Checked = True
                    End If
                    ' **********************************************************************************************************************************************************
                    ' ***********************************************************ALL SHORTS STYLES***********************************************************************
                    ' **********************************************************************************************************************************************************
                Case "Sweat Pants", "Dojo Pants", "Work Out", "Tights", "Boxers", "Bikini Briefs", "String Bikini", "Stretch Yoke", "Bike Shorts", "Side Placket"

                    ' These styles always get waistline 3, even while loading, and have every
                    ' waistline button disabled. WaistFit is set to 3 as a number only.
                    Call EnableWaistlines(False)

                    udtStyle.LWaist = 3
                    udtStyleText.LWaistline = "Full Elastic"
                    WaistBtns(udtStyle.LWaist).Checked = True

                    udtStyle.WaistFit = 3
                    ' **********************************************************************************************************************************************************
                    ' ***********************************************************ALL TIGHTS STYLES***********************************************************************
                    ' **********************************************************************************************************************************************************
                Case "Panel", "Running Shorts"

                    ' Panel and Running Shorts may switch between waistlines 3 and 7 but start on
                    ' 3.
                    Call EnableWaistlines(False)

                    WaistBtns(3).Enabled = True
                    WaistBtns(7).Enabled = True

                    udtStyle.LWaist = 3
                    udtStyleText.LWaistline = "Full Elastic"
                    WaistBtns(udtStyle.LWaist).Checked = True
                    ' **********************************************************************************************************************************************************
                    ' ***********************************************************ALL BRIEFS STYLES***********************************************************************
                    ' **********************************************************************************************************************************************************
                Case "Briefs"

                    ' Briefs allows every waistline except 2; a 2 is moved to 1.
                    Call EnableWaistlines(True)

                    WaistBtns(2).Enabled = False

                    If udtStyle.LWaist = 2 Then
                        udtStyle.LWaist = 1
                        udtStyleText.LWaistline = "Waistband"
                        WaistBtns(udtStyle.LWaist).Checked = True
                    End If

                Case "Sailor"

                    ' Sailor offers waistlines 1, 2 and 4 and is set to 2, "Facing", on every
                    ' call.
                    Call EnableWaistlines(False)

                    WaistBtns(1).Enabled = True
                    WaistBtns(2).Enabled = True
                    WaistBtns(4).Enabled = True

                    udtStyle.LWaist = 2
                    udtStyleText.LWaistline = "Facing"
                    WaistBtns(udtStyle.LWaist).Checked = True

                Case "Boyfriend", "No Ss Boyfriend"
                    Call EnableWaistlines(True)

                Case Else

                    Call EnableWaistlines(True)

            End Select

            ' Belt loops here depend only on waistline 1, narrower than the 1-or-6 rule in
            ' SetPantWaistlineOptions.
            If udtStyle.LWaist = 1 Then
                chkBeltLoops.Enabled = True
            Else
                chkBeltLoops.Enabled = False
                udtStyle.BeltLoops = False
                chkBeltLoops.Checked = False
            End If

        Catch ex As Exception
            Dim strProc As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            Call GeneralError(strProc, ex)
        End Try

    End Sub

    '****************************************************************************************************
    ' Procedure: EnablePantLegsByStyle
    '
    ' Purpose:   This procedure enables/disables controls based on pants styles selected by the user
    '****************************************************************************************************
    Friend Sub EnablePantLegsByStyle()

        Select Case udtStyleText.LStyle

            ' These styles have no leg style choice. EnablePantsLegStyle(False) then forces
            ' straight or slim cut depending on the style.
            Case "Boyfriend", "Side Placket", "Sweat Pants", "Dojo Pants", "Work Out", "Panel", "Boxers", "Briefs", "Tights", "Bikini Briefs", "String Bikini", "Running Shorts", "No Ss Boyfriend", "Bike Shorts"
                EnablePantsLegStyle(False)

            Case "Chevron"
                ' Chevron allows only leg styles 1 and 3; a current 2, 4 or 5 becomes 1, "Slim
                ' Cut".
                EnablePantsLegStyle(True)
                PantLegStyleBtns(2).Enabled = False
                PantLegStyleBtns(4).Enabled = False
                PantLegStyleBtns(5).Enabled = False

                If udtStyle.PantLegStyle = 2 Or udtStyle.PantLegStyle = 4 Or udtStyle.PantLegStyle = 5 Then
                    udtStyle.PantLegStyle = 1
                    udtStyleText.PantLegStyle = "Slim Cut"
                    PantLegStyleBtns(udtStyle.PantLegStyle).Checked = True
                End If

            Case "No Sideseam"
                ' No Sideseam allows only leg styles 2 and 4; a current 1, 3 or 5 becomes 2,
                ' "Tapered".
                EnablePantsLegStyle(True)
                PantLegStyleBtns(1).Enabled = False
                PantLegStyleBtns(3).Enabled = False
                PantLegStyleBtns(5).Enabled = False

                Select Case udtStyle.PantLegStyle
                    Case 1, 3, 5
                        udtStyle.PantLegStyle = 2
                        udtStyleText.PantLegStyle = "Tapered"
                        PantLegStyleBtns(udtStyle.PantLegStyle).Checked = True
                End Select

            Case Else
                EnablePantsLegStyle(True)

        End Select

    End Sub

    '****************************************************************************************************
    ' Procedure: SetPantClosureOptions
    '
    ' Purpose:   This procedure enables/disables controls based on waistline closure settings selected by the user
    '****************************************************************************************************
    Friend Sub SetPantClosureOptions()
        ' Closure rules limit the waistline buttons and move LWaist off any disabled choice.
        ' Closure 3 (front zipper) cannot use waistline 5, so a 5 becomes 1.
        Select Case udtStyle.LClosure

            Case 3  ' front zipper

                ' ************************************************************************************************************************************************************************************
                ' ************************************************************************************************** PANTS OR SHORTS SW0 BRIEF BOTTOMS **********************************************
                ' ************************************************************************************************************************************************************************************
                ' jeans, shorts, briefs, etc

                WaistBtns(5).Enabled = False

                If udtStyle.LWaist = 5 Then
                    udtStyle.LWaist = 1
                    udtStyleText.LWaistline = "Waistband"
                    WaistBtns(udtStyle.LWaist).Checked = True

                End If

            Case 8, 9

                ' Closures 8 and 9 allow only waistlines 1, 4 and 6. An empty Case leaves those
                ' values untouched, and any other value becomes 1.
                Call EnableWaistlines(False)

                WaistBtns(1).Enabled = True
                WaistBtns(6).Enabled = True
                WaistBtns(4).Enabled = True

                Select Case udtStyle.LWaist
                    Case 1, 4, 6
                    Case Else
                        udtStyle.LWaist = 1
                        udtStyleText.LWaistline = "Waistband"
                        WaistBtns(udtStyle.LWaist).Checked = True

                End Select

            Case 11

                ' Closure 11 forces an unfitted waist and waistline 3. This pairing is what
                ' EnableWaistlines checks for before it resets LWaist, so it survives the style
                ' call below.
                udtStyle.WaistFit = 3
                udtStyleText.WaistFit = "Unfitted"
                WaistFitBtns(udtStyle.WaistFit).Checked = True

                udtStyle.LWaist = 3
                udtStyleText.LWaistline = "Full Elastic"
                WaistBtns(udtStyle.LWaist).Checked = True

            Case Else

                ' ************************************************************************************************************************************************************************************
                ' ************************************************************************************************** PANTS OR SHORTS **************************************************************************
                ' ************************************************************************************************************************************************************************************
                WaistBtns(5).Enabled = False

                ' For every other closure, waistlines 5 and 9 are unavailable. Waistline 4 is kept
                ' only for Sailor; other styles also lose 4, with the current value moved to 1.
                If udtStyleText.LStyle = "Sailor" Then

                    WaistBtns(4).Enabled = True


                    Select Case udtStyle.LWaist
                        Case 5, 9
                            udtStyle.LWaist = 1
                            udtStyleText.LWaistline = "Waistband"
                            WaistBtns(udtStyle.LWaist).Checked = True
                        Case Else
                    End Select

                Else
                    WaistBtns(4).Enabled = False

                    Select Case udtStyle.LWaist
                        Case 4, 5, 9

                            udtStyle.LWaist = 1
                            udtStyleText.LWaistline = "Waistband"
                            WaistBtns(udtStyle.LWaist).Checked = True

                    End Select

                End If

                WaistBtns(9).Enabled = False

        End Select
        ' The style waistline rules run after the closure rules. Their button states and LWaist
        ' win over the ones set above, except for the closure 11 / waistline 3 pairing.
        Call EnablePantWaistlinesByStyle()

        Select Case udtStyle.LClosure
            ' The zipper type combo is editable only for closures 3, 6 and 7.
            Case 3, 6, 7
                cmbZipperType.Enabled = True
            Case Else
                cmbZipperType.Enabled = False
        End Select

        Select Case udtStyleText.LStyle
            ' Hemlines are re-derived because the waistline call above can change settings they
            ' depend on. The listed styles get none, and all others follow the leg style.
            Case "Briefs", "Running Shorts", "Boxers", "Bikini Briefs", "String Bikini", "Work Out", "Bike Shorts"
                Call EnablePantsHemlines(False)
            Case Else
                Call SetPantHemlinesByLegStyle()
        End Select
    End Sub

    '****************************************************************************************************
    ' Procedure: EnablePantFrontWaistDarts
    '
    ' Purpose:   This procedure enables/disables controls based on pants styles selected by the user
    '****************************************************************************************************
    Friend Sub EnablePantFrontWaistDarts(ByVal bEnabled As Boolean)
        ' Each control is checked for Nothing before use, so missing array entries are skipped
        ' instead of throwing. Front dart buttons 0 to 3 are covered.
        Try
            ' ************************************************************************************************************************************************************************************
            ' ************************************ UPPER FRONT WAISTLINE DARTS **********************************************************************************
            ' ************************************************************************************************************************************************************************************
            If FWaistDartBtns(0) IsNot Nothing Then FWaistDartBtns(0).Enabled = bEnabled
            If FWaistDartBtns(1) IsNot Nothing Then FWaistDartBtns(1).Enabled = bEnabled
            If FWaistDartBtns(2) IsNot Nothing Then FWaistDartBtns(2).Enabled = bEnabled
            If FWaistDartBtns(3) IsNot Nothing Then FWaistDartBtns(3).Enabled = bEnabled

            If cmbFLDartLength IsNot Nothing Then cmbFLDartLength.Enabled = bEnabled

            If cmbFDartPosition IsNot Nothing Then cmbFDartPosition.Enabled = bEnabled

            ' Disabling front darts also resets both the front and back counts to 1 unless a style
            ' is loading. Callers that need other counts must set them after this call.
            If bEnabled = False And gbLoadStyle = False Then

                udtStyle.NumFWaistDarts = 1
                FWaistDartBtns(udtStyle.NumFWaistDarts).Checked = True

                udtStyle.NumBWaistDarts = 1
                BWaistDartBtns(udtStyle.NumBWaistDarts).Checked = True

            End If

        Catch ex As Exception
            Dim strProc As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            ' Failures are routed to GeneralErrorNoDialog rather than GeneralError.
            Call GeneralErrorNoDialog(strProc, ex)
        End Try

    End Sub

    '****************************************************************************************************
    ' Procedure: EnablePantBackWaistDarts
    '
    ' Purpose:   This procedure enables/disables controls based on pants styles selected by the user
    '****************************************************************************************************
    Friend Sub EnablePantBackWaistDarts(ByVal bEnabled As Boolean)

        Try
            ' Only back dart buttons 1 to 3 and the two back dart combos are toggled. Button 0 and
            ' the back dart count are not changed here.
            If BWaistDartBtns(1) IsNot Nothing Then BWaistDartBtns(1).Enabled = bEnabled
            If BWaistDartBtns(2) IsNot Nothing Then BWaistDartBtns(2).Enabled = bEnabled
            If BWaistDartBtns(3) IsNot Nothing Then BWaistDartBtns(3).Enabled = bEnabled

            If cmbBLDartLength IsNot Nothing Then cmbBLDartLength.Enabled = bEnabled
            If cmbBDartPosition IsNot Nothing Then cmbBDartPosition.Enabled = bEnabled

        Catch ex As Exception
            Dim strProc As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            Call GeneralErrorNoDialog(strProc, ex)
        End Try

    End Sub

    '****************************************************************************************************
    ' Procedure: EnableLowerClosures
    '
    ' Purpose:   This procedure enables/disables controls based on pants styles selected by the user
    '****************************************************************************************************
    Friend Sub EnableLowerClosures(ByVal bEnabled As Boolean)

        ' The closure buttons toggled are 0, 3, 6, 7, 8, 9, 11 and 13; other indexes keep their
        ' state.
        LClosureBtns(0).Enabled = bEnabled
        LClosureBtns(3).Enabled = bEnabled
        LClosureBtns(6).Enabled = bEnabled
        LClosureBtns(7).Enabled = bEnabled
        LClosureBtns(8).Enabled = bEnabled
        LClosureBtns(9).Enabled = bEnabled
        LClosureBtns(13).Enabled = bEnabled
        LClosureBtns(11).Enabled = bEnabled

        ' A fresh style choice with no closure starts on 3, "Front Zipper". The waistline rule at
        ' the end may still replace it.
        If gbLoadStyle = False And udtStyle.LClosure = 0 Then
            udtStyle.LClosure = 3
            udtStyleText.LClosure = "Front Zipper"
            LClosureBtns(udtStyle.LClosure).Checked = True
        End If

        Select Case udtStyleText.LStyle

            ' ************************************************************************************************************************************************************************************
            ' ************************************************************************************** PANT OR SHORTS CLOSURES **************************************************************
            ' ************************************************************************************************************************************************************************************
            Case "Bikini Briefs", "Boxers", "Stretch Yoke", "Sweat Pants", "Dojo Pants", "Classic Jeans", "Hip Huggers"

                ' These styles cannot use closure 13; a current 13 becomes 3.
                LClosureBtns(13).Enabled = False
                Select Case udtStyle.LClosure
                    Case 13

                        udtStyle.LClosure = 3
                        udtStyleText.LClosure = "Front Zipper"
                        LClosureBtns(udtStyle.LClosure).Checked = True

                End Select

            Case "Side Placket", "Side Panel", "Leggings", "No Sideseam", "No Ss Boyfriend", "Running Shorts"

                ' These styles lose closures 7, 11 and 13, and any of them is replaced by 3.
                LClosureBtns(13).Enabled = False
                LClosureBtns(7).Enabled = False
                LClosureBtns(11).Enabled = False

                Select Case udtStyle.LClosure
                    Case 7, 11, 13

                        udtStyle.LClosure = 3
                        udtStyleText.LClosure = "Front Zipper"
                        LClosureBtns(udtStyle.LClosure).Checked = True

                End Select

        End Select

        Select Case udtStyleText.LStyle

            Case "Side Placket", "Side Panel", "Leggings", "No Sideseam", "No Ss Boyfriend", "Running Shorts"

                ' For the same styles, closure 11 follows bEnabled only when the waist is unfitted
                ' (3). With any other fit, 11 is disabled and replaced by 3.
                If udtStyle.WaistFit = 3 Then

                    LClosureBtns(11).Enabled = bEnabled

                Else

                    LClosureBtns(11).Enabled = False

                    Select Case udtStyle.LClosure
                        Case 11

                            udtStyle.LClosure = 3
                            udtStyleText.LClosure = "Front Zipper"
                            LClosureBtns(udtStyle.LClosure).Checked = True

                    End Select

                End If

        End Select

        ' The waistline has the final say. For example, LWaist 3 gives closure 0 whatever was
        ' chosen above, while LWaist 1 disables "no closure" and turns a 0 into 6. For LWaist 1
        ' with closure 0 and no loading, the earlier step has already made it 3, so 3 stays.
        Select Case udtStyle.LWaist

            Case 3, 7, 8

                udtStyle.LClosure = 0

            Case Else

                LClosureBtns(0).Enabled = False

                If udtStyle.LClosure = 0 Then
                    udtStyle.LClosure = 6
                End If

        End Select

        LClosureBtns(udtStyle.LClosure).Checked = True

        ' The label is taken from the checked button's Text instead of a literal, so it always
        ' matches whichever closure the steps above settled on.
        udtStyleText.LClosure = LClosureBtns(udtStyle.LClosure).Text

    End Sub

    '****************************************************************************************************
    ' Procedure: EnablePantsCrotchCut
    '
    ' Purpose:   This procedure enables/disables controls based on hipline settings selected by the user
    '****************************************************************************************************
    Friend Sub EnablePantsCrotchCut(ByVal bEnabled As Boolean)

        ' Only crotch cut buttons 1 to 3 are toggled. Disabling them, outside style loading,
        ' resets the cut to 1, "Slack Cut".
        CrotchCutBtns(1).Enabled = bEnabled
        CrotchCutBtns(2).Enabled = bEnabled
        CrotchCutBtns(3).Enabled = bEnabled

        If gbLoadStyle = False And bEnabled = False Then
            udtStyle.CrotchCut = 1
            udtStyleText.CrotchCut = "Slack Cut"
            CrotchCutBtns(udtStyle.CrotchCut).Checked = True
        End If

    End Sub

    '****************************************************************************************************
    ' Procedure: EnablePantsLegStyle
    '
    ' Purpose:   This procedure enables/disables controls based on pants styles selected by the user
    '****************************************************************************************************
    Friend Sub EnablePantsLegStyle(ByVal bEnabled As Boolean)

        ' All five leg style buttons follow bEnabled, and flare always starts locked;
        ' SetPantHemlinesByLegStyle turns it back on for leg styles 3 and 5.
        PantLegStyleBtns(1).Enabled = bEnabled
        PantLegStyleBtns(2).Enabled = bEnabled
        PantLegStyleBtns(4).Enabled = bEnabled
        PantLegStyleBtns(3).Enabled = bEnabled
        PantLegStyleBtns(5).Enabled = bEnabled

        cmbFlare.Enabled = False

        Select Case udtStyleText.LStyle

            ' These styles are always set to straight leg 4, whether enabling or disabling and
            ' even while loading.
            Case "Side Placket", "Sweat Pants", "Dojo Pants", "Panel", "Work Out"
                udtStyle.PantLegStyle = 4
                udtStyleText.PantLegStyle = "Straight"
                PantLegStyleBtns(udtStyle.PantLegStyle).Checked = True

            Case Else

                ' For any other style, disabling outside style loading falls back to 1, "Slim
                ' Cut". Enabling keeps the current choice.
                If bEnabled = False And gbLoadStyle = False Then
                    udtStyle.PantLegStyle = 1
                    udtStyleText.PantLegStyle = "Slim Cut"
                    PantLegStyleBtns(udtStyle.PantLegStyle).Checked = True
                End If

        End Select

    End Sub

    '****************************************************************************************************
    ' Procedure: SetPantHemlinesByLegStyle
    '
    ' Purpose:   This procedure enables/disables controls based on pants styles selected by the user
    '****************************************************************************************************
    Friend Sub SetPantHemlinesByLegStyle()
        Try
            ' Hem choices follow the leg style. Straight (4) allows every hemline; 1 and 2 allow
            ' all but button 5, and a current 5 moves to 0 with its label read from the button.
            ' Styles 3 and 5 get none.
            Select Case udtStyle.PantLegStyle
                Case 4      ' straight
                    Call EnablePantsHemlines(True)

                    '   UPDATE 08/29/2016
                Case 1, 2
                    Call EnablePantsHemlines(True)
                    PantHemBtns(5).Enabled = False  ' pointed cuff not allowed
                    If udtStyle.PantsHemline = 5 Then
                        udtStyle.PantsHemline = 0
                        udtStyleText.PantsHemline = PantHemBtns(udtStyle.PantsHemline).Text
                        PantHemBtns(udtStyle.PantsHemline).Checked = True
                    End If
                Case 3, 5   ' stirrups
                    Call EnablePantsHemlines(False)

            End Select

            ' Hem circumference is editable for leg styles 1, 2 and 5 and locked for 3 and 4. Any
            ' other value leaves the combo as it was.
            Select Case udtStyle.PantLegStyle
                '   UPDATE 08/29/2016
                Case 1, 2, 5
                    cmbHemCir.Enabled = True
                Case 3, 4
                    cmbHemCir.Enabled = False
            End Select

            ' Knee width and depth are editable only for leg styles 1, 3 and 5.
            Select Case udtStyle.PantLegStyle
                Case 1, 3, 5

                    cmbKneeWidth.Enabled = True
                    cmbKneeDepth.Enabled = True

                Case Else

                    cmbKneeWidth.Enabled = False
                    cmbKneeDepth.Enabled = False

            End Select

            ' Hip depth and shape are locked for straight legs. Other legs unlock them except for
            ' the listed styles.
            If udtStyle.PantLegStyle <> 4 Then

                Select Case udtStyleText.LStyle

                    Case "Work Out", "Sweat Pants", "Dojo Pants", "Panel", "Boyfriend", "No Ss Boyfriend", "No Sideseam", "Tights", "Side Placket"
                        cmbHipDepth.Enabled = False
                        cmbHipShape.Enabled = False

                    Case Else

                        cmbHipDepth.Enabled = True
                        cmbHipShape.Enabled = True

                End Select

            Else

                cmbHipDepth.Enabled = False
                cmbHipShape.Enabled = False

            End If
            cmbFlare.Enabled = False
            ' Flare is reset to locked first, so only leg styles 3 and 5 end with it enabled.
            If udtStyle.PantLegStyle = 3 Or udtStyle.PantLegStyle = 5 Then cmbFlare.Enabled = True ' 05/23/2012

            ' The cuff width combo is only turned on here, for hemline 3. Turning it off is left
            ' to EnablePantsHemlines and SetPantsHemlines.
            If udtStyle.PantsHemline = 3 Then
                cmbCuffWidth.Enabled = True
            End If

        Catch ex As Exception
            Dim strProc As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            Call GeneralError(strProc, ex)
        End Try

    End Sub

    '****************************************************************************************************
    ' Procedure: EnablePantsHemlines
    '
    ' Purpose:   This procedure enables/disables controls based on pant hemline settings selected by the user
    '****************************************************************************************************
    Friend Sub EnablePantsHemlines(ByVal bEnabled As Boolean)
        Try
            ' A seated figure overrides the argument, so no hem button is enabled and, outside
            ' style loading, the hemline is reset at the end.
            If udtMeas.SeatedFigure = True Then
                bEnabled = False
            End If

            PantHemBtns(0).Enabled = bEnabled

            PantHemBtns(1).Enabled = bEnabled

            PantHemBtns(2).Enabled = bEnabled

            PantHemBtns(3).Enabled = bEnabled

            PantHemBtns(4).Enabled = bEnabled

            PantHemBtns(5).Enabled = bEnabled

            Select Case udtStyleText.LStyle

                ' Tights never allow hemlines 3 or 5; either is replaced by 0, "None".
                Case "Tights"

                    PantHemBtns(3).Enabled = False
                    PantHemBtns(5).Enabled = False

                    Select Case udtStyle.PantsHemline
                        Case 3, 5

                            udtStyle.PantsHemline = 0
                            udtStyleText.PantsHemline = "None"
                            PantHemBtns(udtStyle.PantsHemline).Checked = True

                    End Select

                Case "No Sideseam", "Sweat Pants", "Convertible", "Panel", "Sailor", "Chevron", "Boyfriend", "No Ss Boyfriend"

                    ' These styles additionally lose hemline 1, and a current 1, 3 or 5 becomes 0.
                    PantHemBtns(1).Enabled = False
                    PantHemBtns(3).Enabled = False
                    PantHemBtns(5).Enabled = False

                    Select Case udtStyle.PantsHemline
                        Case 1, 3, 5

                            udtStyle.PantsHemline = 0
                            udtStyleText.PantsHemline = "None"
                            PantHemBtns(udtStyle.PantsHemline).Checked = True

                    End Select

                Case "Side Placket", "Briefs", "Work Out"

                    ' These styles get no hem button at all, and the hemline is forced to 0 even
                    ' while loading.
                    PantHemBtns(0).Enabled = False
                    PantHemBtns(5).Enabled = False
                    PantHemBtns(1).Enabled = False
                    PantHemBtns(2).Enabled = False

                    PantHemBtns(3).Enabled = False
                    PantHemBtns(4).Enabled = False
                    udtStyle.PantsHemline = 0
                    udtStyleText.PantsHemline = "None"
                    PantHemBtns(udtStyle.PantsHemline).Checked = True

            End Select

            ' Whenever hemlines end up disabled outside style loading, the hemline is cleared to 0
            ' and the ruffle and cuff width combos are locked.
            If gbLoadStyle = False And bEnabled = False Then
                udtStyle.PantsHemline = 0
                udtStyleText.PantsHemline = "None"
                PantHemBtns(udtStyle.PantsHemline).Checked = True
                cmbRuffleWidth.Enabled = False
                cmbCuffWidth.Enabled = False

            End If

        Catch ex As Exception
            Dim strProc As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            Call GeneralError(strProc, ex)
        End Try

    End Sub

    '****************************************************************************************************
    ' Procedure: EnableWaistlines
    '
    ' Purpose:   This procedure enables/disables controls based on pants waistline settings selected by the user
    '****************************************************************************************************
    Friend Sub EnableWaistlines(ByVal bEnabled As Boolean)
        ' Waistline buttons 1 to 8 follow bEnabled; button 9 is not touched here.
        WaistBtns(1).Enabled = bEnabled
        WaistBtns(2).Enabled = bEnabled
        WaistBtns(3).Enabled = bEnabled
        WaistBtns(4).Enabled = bEnabled
        WaistBtns(5).Enabled = bEnabled
        WaistBtns(6).Enabled = bEnabled
        WaistBtns(8).Enabled = bEnabled
        WaistBtns(7).Enabled = bEnabled

        ' Whether enabling or disabling, LWaist is reset to 1, "Waistband", unless closure 11 is
        ' paired with waistline 3. Callers that want another waistline must set it after calling.
        If udtStyle.LClosure = 11 And udtStyle.LWaist = 3 Then
            'don't change the waist setting. It is correct.
        Else
            udtStyle.LWaist = 1
            udtStyleText.LWaistline = "Waistband"
            WaistBtns(udtStyle.LWaist).Checked = True
        End If
    End Sub

    '****************************************************************************************************
    ' Procedure: SetPantLegStyleByInseam
    '
    ' Purpose: If the user changes inseam to smaller sizes, this procedure enables/disables controls based on
    '          garments settings selected by the user. These changes are necessary to prevent invalid garmet settings.
    '****************************************************************************************************
    Friend Sub SetPantLegStyleByInseam()

        ' *************************************************
        ' Revised 05-18-2010
        ' *************************************************
        ' 15.5 = 9-1/2 Knee
        ' 14 = 7-1/2 Knee
        ' 12.5 = 5-1/2 Knee
        ' 11 = 3-1/2 Knee
        ' The formula is a 1-1/2 inch combined rise and thigh length.
        ' We reduce ankle length by 1-1/2 inches for each decrease of 1-1/2 in inseam.
        ' *************************************************
        ' Revised 12-09-2009
        ' *************************************************
        ' When the inseam is 15.5 through 16.5 inches the knee is 8-1/2 inches up from the crotch  
        ' When the inseam is 14 through 15.4 inches the knee is 7-1/2 inches up from the crotch
        ' When the inseam is 12.5 through 13.9 inches the knee is 5-1/2 inches up from the crotch
        ' When the inseam is 11 through 12.4 inches the knee is 3-1/2 inches up from the crotch 
        ' When the inseam is 10 & 10.5 inches the knee is 2-1/2 inches up from the crotch

        If udtSetting.PantsFinLength <= (udtSetting.KneeDepth - gdCrotchDepth + 5) Then

            ' The threshold is KneeDepth - gdCrotchDepth + 5. For example, knee depth 24 and
            ' crotch depth 10 give 19, so a finished length of 18 disables leg styles 1 and 3 and
            ' moves either to 2, "Tapered".
            PantLegStyleBtns(1).Enabled = False
            PantLegStyleBtns(3).Enabled = False

            Select Case udtStyle.PantLegStyle
                Case 1, 3

                    udtStyle.PantLegStyle = 2
                    udtStyleText.PantLegStyle = "Tapered"
                    PantLegStyleBtns(udtStyle.PantLegStyle).Checked = True

            End Select
        Else

            ' Above the threshold, leg styles 1 and 3 are re-enabled except for the listed styles,
            ' whose empty Case leaves the buttons as the style rules set them.
            Select Case udtStyleText.LStyle
                Case "Sweat Pants", "Dojo Pants", "Work Out", "Panel", "Boyfriend", "No Ss Boyfriend"
                Case Else

                    PantLegStyleBtns(1).Enabled = True
                    PantLegStyleBtns(3).Enabled = True

            End Select

        End If

        'If the length is to short, set the hems to a min and disable the options to make it longer
        If udtSetting.PantsFinLength < (giInseam - 3) Then

            ' The second threshold is giInseam - 3. With an inseam of 30 and a length of 25, leg
            ' style 5 is disabled and a current 5 becomes 2, and hem button 1 is disabled.
            PantLegStyleBtns(5).Enabled = False

            Select Case udtStyle.PantLegStyle

                Case 5

                    udtStyle.PantLegStyle = 2
                    udtStyleText.PantLegStyle = "Tapered"
                    PantLegStyleBtns(udtStyle.PantLegStyle).Checked = True

            End Select

            PantHemBtns(1).Enabled = False

            ' The hemline is cleared by comparing its text label, so it only resets when
            ' udtStyleText.PantsHemline holds exactly "Stirrups".
            If udtStyleText.PantsHemline = "Stirrups" Then
                udtStyle.PantsHemline = 0
                udtStyleText.PantsHemline = "None"
                PantHemBtns(udtStyle.PantsHemline).Checked = True
            End If

        Else   ' reset

            Select Case udtStyle.PantLegStyle

                Case 1, 2

                    ' Hem button 1 is restored only for leg styles 1 and 2, and never for a seated
                    ' figure, matching EnablePantsHemlines.
                    If udtMeas.SeatedFigure = False Then PantHemBtns(1).Enabled = True


            End Select

            PantLegStyleBtns(5).Enabled = True

        End If

    End Sub

    '****************************************************************************************************
    ' Procedure: SetPantHemTreatmentOptions
    '
    ' Purpose:   This procedure enables/disables controls based on hem settings selected by the user
    '****************************************************************************************************
    Friend Sub SetPantHemTreatmentOptions()

        ' The combo text is read as a whole number and divided by dUnits, and CInt rounds the
        ' result with halves going to even; for example, text 63 with dUnits 2 gives 31.5, stored
        ' as 32. Non-numeric text throws here, and since this method has no Try, the error reaches
        ' its caller.
        udtSetting.PantsFinLength = CInt(CInt(cmbLength.Text) / udtGlobal.dUnits)
        Call SetPantsHemlines()

    End Sub

    '****************************************************************************************************
    ' Procedure: SetPantDartOptions
    '
    ' Purpose:   This procedure enables/disables controls based on pants styles selected by the user
    '****************************************************************************************************
    Friend Sub SetPantDartOptions()

        Try
            ' Changing darts or pleats always restores the default hem move and shows it rounded
            ' to RoundUnits decimals.
            cmbPantHemMove.Enabled = True
            udtSetting.PantHemMove = udtDefault.PantHemMove
            cmbPantHemMove.Text = Math.Round(udtSetting.PantHemMove * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString

            Call EnableWaistlines(True)
            Select Case udtStyle.LDarts
                ' Darts (1) leave every waistline available and lock the pleat width combo.
                Case 1 'darts
                    Call EnableWaistlines(True)

                    Call EnableFrontWaistDarts(True)
                    cmbPleatWidth.Enabled = False

                Case 2 'pleats

                    ' Pleats (2) allow only waistlines 1, 2, 4 and 6; a current 3, 5, 7 or 8 moves
                    ' to 1.
                    Call EnableFrontWaistDarts(True)
                    Call EnableWaistlines(False)
                    WaistBtns(1).Enabled = True
                    WaistBtns(2).Enabled = True
                    WaistBtns(6).Enabled = True
                    WaistBtns(4).Enabled = True

                    Select Case udtStyle.LWaist
                        Case 3, 5, 7, 8
                            udtStyle.LWaist = 1
                            udtStyleText.LWaistline = "Waistband"
                            WaistBtns(udtStyle.LWaist).Checked = True
                    End Select

                    ' Pleats rule out front buttons 0 and 3.
                    FWaistDartBtns(0).Enabled = False
                    FWaistDartBtns(3).Enabled = False

                    ' ADDED 09/13/2011------------------------------------------
                    If udtStyle.NumFWaistDarts <> 1 And udtStyle.NumFWaistDarts <> 2 Then
                        ' When neither 1 nor 2 is selected, button 2 is checked; this method does
                        ' not write udtStyle.NumFWaistDarts itself.
                        FWaistDartBtns(2).Checked = True
                    End If

                    cmbPleatWidth.Enabled = True
            End Select

        Catch ex As Exception
            Dim strProc As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            Call GeneralError(strProc, ex)
        End Try

    End Sub

    '****************************************************************************************************
    ' Procedure: SetPantsHemlines
    '
    ' Purpose:   This procedure enables/disables controls based on pants hemline settings selected by the user
    '****************************************************************************************************
    Friend Sub SetPantsHemlines()
        Try
            ' The finished length is re-read from the combo with the same rounding as
            ' SetPantHemTreatmentOptions. Here a parse failure is caught and reported through
            ' GeneralError.
            udtSetting.PantsFinLength = CInt(CInt(cmbLength.Text) / udtGlobal.dUnits)
            cmbRuffleWidth.Enabled = False
            cmbCuffWidth.Enabled = False
            cmbHemCir.Enabled = True
            ' Ruffle and cuff widths start locked and hem circumference unlocked; each hemline
            ' case then turns on only what it uses.
            Select Case udtStyle.PantsHemline
                Case 1 'regular hem
                    ' Hemline 1 forces length option 5, "Pant", and moves leg styles 3, 4 and 5 to
                    ' 1, "Slim Cut". Length stays editable, but hem circumference is locked.
                    udtStyle.PantLenOption = 5
                    udtStyleText.PantLenOption = "Pant"
                    PantLengthBtns(udtStyle.PantLenOption).Checked = True

                    Select Case udtStyle.PantLegStyle
                        Case 3, 4, 5
                            udtStyle.PantLegStyle = 1
                            udtStyleText.PantLegStyle = "Slim Cut"
                            PantLegStyleBtns(udtStyle.PantLegStyle).Checked = True
                    End Select

                    Call SetPantLengthOptions()
                    cmbLength.Enabled = True
                    cmbHemCir.Enabled = False

                Case 5, 2   'stirrups

                    ' A zero cuff width defaults to 1, shown as 1 * dUnits rounded to RoundUnits
                    ' decimals. Cases 5, 2 and 3 apply the same rule.
                    cmbCuffWidth.Enabled = True
                    If udtSetting.PantCuffWidth = 0 Then
                        udtSetting.PantCuffWidth = 1
                    End If
                    cmbCuffWidth.Text = Math.Round(udtSetting.PantCuffWidth * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString

                Case 3
                    cmbCuffWidth.Enabled = True
                    If udtSetting.PantCuffWidth = 0 Then
                        udtSetting.PantCuffWidth = 1
                    End If
                    cmbCuffWidth.Text = Math.Round(udtSetting.PantCuffWidth * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString

                Case 4
                    ' Hemline 4 only unlocks the ruffle width; other values leave just hem
                    ' circumference enabled.
                    cmbRuffleWidth.Enabled = True

            End Select

        Catch ex As Exception
            Dim strProc As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            Call GeneralError(strProc, ex)
        End Try

    End Sub

    '****************************************************************************************************
    ' Procedure: EnablePantStyleSettings
    '
    ' Purpose:   This procedure enables/disables controls based on pants styles selected by the user
    '****************************************************************************************************
    Friend Sub EnablePantStyleSettings()

        ' This is the baseline for ResetPantStyles: the sloper tab and most combos are enabled,
        ' and the later per-style routines only narrow it.
        frmPants.tbSloper.Enabled = True

        ' A crotch cut of 0 has no button in the 1-to-3 range used by EnablePantsCrotchCut, so it
        ' is moved to 1.
        If udtStyle.CrotchCut = 0 Then
            udtStyle.CrotchCut = 1
        End If

        cmbCfDrop.Enabled = True
        cmbCbDrop.Enabled = True
        cmbSsDrop.Enabled = True

        ' Outside style loading, the drop combos are refreshed from the current udtSetting drops.
        ' The per-style overrides may replace them afterwards.
        If gbLoadStyle = False Then Call ResetWaistDropCombos(udtSetting.CfDrop, udtSetting.CbDrop, udtSetting.SsDrop)

        ' The side seam move and hem move defaults apply only to a fresh style choice, but the
        ' combo text is always refreshed, so a loaded value is displayed as stored.
        If gbLoadStyle = False Then udtSetting.SSMove = udtDefault.SSMove
        cmbSsMove.Text = Math.Round(udtSetting.SSMove * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString

        cmbSsMove.Enabled = True

        If gbLoadStyle = False Then udtSetting.PantHemMove = udtDefault.PantHemMove
        cmbPantHemMove.Text = Math.Round(udtSetting.PantHemMove * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString

        cmbPantHemMove.Enabled = True
        ' Bikini style buttons and closure 11 start disabled for every style. Only Bikini Briefs
        ' and the closure routines turn them back on.
        BikiniStyleBtns(1).Enabled = False
        BikiniStyleBtns(2).Enabled = False
        BikiniStyleBtns(3).Enabled = False

        LClosureBtns(11).Enabled = False
        chkWildCut.Enabled = True
        cmbHemWidth.Enabled = True
        cmbFacings.Enabled = False
        cmbWaistEase.Enabled = True
        cmbHipEase.Enabled = True
        cmbCrotchEase.Enabled = True
        cmbFCrotchExt.Enabled = True
        cmbBCrotchExt.Enabled = True
        cmbLength.Enabled = True
        cmbLowWaist.Enabled = True
        cmbHipDepth.Enabled = True
        cmbHipShape.Enabled = True
        cmbKneeWidth.Enabled = True
        cmbKneeDepth.Enabled = True
        cmbHemCir.Enabled = True
        cmbFlare.Enabled = False
        cmbCuffWidth.Enabled = False
        cmbRuffleWidth.Enabled = False
        cmbFLDartLength.Enabled = True
        cmbBLDartLength.Enabled = True
        cmbCrotchWidth.Enabled = False
        cmbPanelWidth.Enabled = False
        cmbPleatWidth.Enabled = False
        cmbLYokeDepth.Enabled = False

    End Sub
    '****************************************************************************************************
    ' Procedure: EnablePantLengths
    '
    ' Purpose:   This procedure enables/disables controls based on pants styles selected by the user
    '****************************************************************************************************
    Friend Sub EnablePantLengths(ByVal bEnabled As Boolean)

        ' Length option buttons 1 to 5 follow bEnabled.
        PantLengthBtns(1).Enabled = bEnabled
        PantLengthBtns(2).Enabled = bEnabled
        PantLengthBtns(3).Enabled = bEnabled
        PantLengthBtns(4).Enabled = bEnabled
        PantLengthBtns(5).Enabled = bEnabled

        ' Disabling outside style loading falls back to option 5, "Pant". The length and hem
        ' circumference are recomputed by GetPantLength and shown as whole numbers via CInt.
        If bEnabled = False And gbLoadStyle = False Then
            udtStyle.PantLenOption = 5
            udtStyleText.PantLenOption = "Pant"
            PantLengthBtns(udtStyle.PantLenOption).Checked = True
            Call GetPantLength()
            cmbLength.Text = CInt(udtSetting.PantsFinLength * udtGlobal.dUnits).ToString
            cmbHemCir.Text = CInt(udtSetting.PantHemCir * udtGlobal.dUnits).ToString
        End If

    End Sub

    '****************************************************************************************************
    ' Procedure: EnableLowerDarts
    '
    ' Purpose:   This procedure enables/disables controls based on pants styles selected by the user
    '****************************************************************************************************
    Friend Sub EnableLowerDarts(ByVal bEnabled As Boolean)

        ' Only lower dart buttons 1 and 2 exist here.
        LDartBtns(1).Enabled = bEnabled
        LDartBtns(2).Enabled = bEnabled

        ' Disabling outside style loading resets the choice to 1, "Darts". Callers such as
        ' SetPantWaistlineOptions rely on this before re-enabling darts for Classic.
        If bEnabled = False And gbLoadStyle = False Then
            udtStyle.LDarts = 1
            udtStyleText.LDarts = "Darts"
            LDartBtns(udtStyle.LDarts).Checked = True
        End If

    End Sub

End Module
