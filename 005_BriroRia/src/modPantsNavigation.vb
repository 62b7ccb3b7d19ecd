''' <summary>
''' Keeps the pant options on the form in line with the chosen lower style, waistline, closure, leg
''' style, length and hemline. It enables or disables combo boxes and indexed radio-button arrays,
''' and moves any selection that becomes disallowed to a permitted fallback. Each choice is held
''' three ways, which are updated together: as a numeric code in udtStyle, as matching text in
''' udtStyleText, and as the Checked state of the button at that code's index. Measurements live in
''' udtSetting and appear in combos after scaling by udtGlobal.dUnits. ResetPantStyles runs a full
''' pass in a fixed order: a broad enabling baseline first, then narrower style rules that switch
''' things back off, so later steps override earlier ones and one closure or waistline may be
''' revised several times. When gbLoadStyle is not False, many defaults are skipped so loaded values
''' survive, though some style rules still force their values.
''' </summary>
Module modPantsNavigation
    Friend Sub ResetPantStyles()
        ' EnablePantStyleSettings must run first because it re-enables nearly every pant combo.
        ' The style-specific call after it can then disable controls, and those disables stick. If
        ' the order were swapped, the baseline would undo every style restriction.
        Call EnablePantStyleSettings()
        Call EnableInitialPantStyleSettings()
        Call EnablePantWaistlinesByStyle()
        Call EnablePantLegsByStyle()
        Call EnablePantDartsByStyle()
        Call ChangeFinishedPantLength()

        ' Styles in this list have no hemline choices at all. Every other style gets its hemline
        ' options from its current leg style, after the leg step above has settled that leg style.
        Select Case udtStyleText.LStyle
            Case "Bloomers", "Boxers", "Briefs", "Contoured", "Running Shorts", "Tap Shorts", "Tiered", "Puzzle", "Side Placket", "Wrap Pants", "Dojo Pants"
                Call EnablePantsHemlines(False)
            Case Else
                Call SetPantHemlinesByLegStyle()
        End Select
    End Sub
    ''' <summary>
    ''' Applies per-style overrides on top of the EnablePantStyleSettings baseline. It mostly
    ''' disables controls, though a few styles enable extra ones such as flare, yoke depth, panel
    ''' width or hip ease. The following Select Case blocks are independent, so one style can match
    ''' several of them and be affected by each in turn.
    ''' </summary>
    Friend Sub EnableInitialPantStyleSettings()
        If (udtStyleText.LStyle <> "Dojo Pants") Then
            chkPantGusset.Enabled = True
        Else
            chkPantGusset.Enabled = False
        End If

        Select Case udtStyleText.LStyle
            Case "Classic Jeans"
                ' Drops are written only when no style is being loaded, so saved drops survive
                ' loading. Classic Jeans sets all three drops to 1.5 in stored units, then passes
                ' them to ResetWaistDropCombos in the order front, back, side, which differs from
                ' the order they were assigned here.
                If gbLoadStyle = False Then
                    udtSetting.SsDrop = 1.5
                    udtSetting.CfDrop = 1.5
                    udtSetting.CbDrop = 1.5
                    Call ResetWaistDropCombos(udtSetting.CfDrop, udtSetting.CbDrop, udtSetting.SsDrop)
                End If
            Case "Hip Huggers"
                If gbLoadStyle = False Then
                    udtSetting.SsDrop = 3
                    udtSetting.CfDrop = 3
                    udtSetting.CbDrop = 3
                    Call ResetWaistDropCombos(udtSetting.CfDrop, udtSetting.CbDrop, udtSetting.SsDrop)
                End If
            Case "Contoured"
                cmbHemWidth.Enabled = False
                cmbLength.Enabled = False
                cmbHemCir.Enabled = False
                cmbPantFlare.Enabled = True
                ' The length combo shows the ankle length scaled by dUnits and rounded by CInt to
                ' a whole number, using banker's rounding on halves. For example, 38.6 with dUnits
                ' 1 shows "39", while the stored PantsFinLength keeps the unscaled 38.6.
                cmbLength.Text = CInt(udtDefault.PantAnkleLen * udtGlobal.dUnits).ToString
                udtSetting.PantsFinLength = udtDefault.PantAnkleLen
                ' Flare is fixed at 3 stored units. It is displayed rounded to
                ' udtGlobal.RoundUnits decimal places, so with dUnits 1 and RoundUnits 2 the combo
                ' reads "3".
                udtSetting.PantFlare = 3
                cmbPantFlare.Text = Math.Round(udtSetting.PantFlare * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
            Case "Pegged"
                cmbHipShape.Enabled = False
                cmbWaistEase.Enabled = False
                cmbLowWaist.Enabled = False
                cmbCfDrop.Enabled = False
                cmbCbDrop.Enabled = False
                cmbSsDrop.Enabled = False
            Case "Convertible"
                cmbLength.Enabled = False
                ' Convertible raises the finished length to at least the default ankle length and
                ' keeps any longer length. It then fixes the length option to index 5, "Pant", so
                ' the length option buttons, the code and the text agree.
                If udtSetting.PantsFinLength < udtDefault.PantAnkleLen Then
                    cmbLength.Text = CInt((udtDefault.PantAnkleLen) * udtGlobal.dUnits).ToString
                    udtSetting.PantsFinLength = udtDefault.PantAnkleLen
                End If
                udtSetting.ShortsInseamLength = udtDefault.PantShortsLen
                udtStyle.PantLenOption = 5
                udtStyleText.PantLenOption = "Pant"
                PantLengthBtns(udtStyle.PantLenOption).Checked = True
            Case "Stretch Yoke"
                If gbLoadStyle = False Then
                    ' All three waist drops follow the yoke depth, so a yoke depth of 2 gives
                    ' front, back and side drops of 2. The drop combos are then locked, because
                    ' their values are derived from the yoke.
                    udtSetting.SsDrop = udtSetting.LYokeDepth
                    udtSetting.CfDrop = udtSetting.LYokeDepth
                    udtSetting.CbDrop = udtSetting.LYokeDepth
                    Call ResetWaistDropCombos(udtSetting.CfDrop, udtSetting.CbDrop, udtSetting.SsDrop)
                End If
                cmbLowWaist.Enabled = False
                cmbWaistEase.Enabled = False
                cmbLYokeDepth.Enabled = True
                cmbWaistband.Enabled = False
                cmbCfDrop.Enabled = False
                cmbCbDrop.Enabled = False
                cmbSsDrop.Enabled = False
            ' These styles lock the hip, knee, hem and drop controls. ResetWaistDropCombos is
            ' called with zero for all three drops, and Panel is the only style in this group that
            ' also opens the panel width combo.
            Case "Side Placket", "Dojo Pants", "Sweat Pants", "Panel", "Work Out"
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
                Call ResetWaistDropCombos(0, 0, 0)
                If udtStyleText.LStyle = "Panel" Then cmbPanelWidth.Enabled = True
            Case "Wrap Pants"
                cmbHipShape.Enabled = False
                cmbHipDepth.Enabled = False
                cmbHipShape.Enabled = False
                cmbKneeDepth.Enabled = False
                cmbKneeWidth.Enabled = False
            Case "Sailor"
                ' Sailor always resets the front dart position to the default, whether or not a
                ' style is loading, and displays it rounded to RoundUnits decimals.
                udtSetting.FDartPosition = udtDefault.FDartPosition
                cmbFDartPosition.Text = Math.Round(udtSetting.FDartPosition * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
            Case "Boyfriend", "No Sideseam", "No Ss Boyfriend"
                cmbHipShape.Enabled = False
            Case "Tiered"
                cmbHemCir.Enabled = False
                cmbHemWidth.Enabled = False
                cmbKneeDepth.Enabled = False
                cmbKneeWidth.Enabled = False
            Case "Puzzle"
                cmbKneeDepth.Enabled = False
            Case "Culottes"
                cmbHemCir.Enabled = False
                cmbHipDepth.Enabled = False
                cmbHipShape.Enabled = False
                cmbKneeDepth.Enabled = False
                cmbKneeWidth.Enabled = False
            Case "Tights"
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
                cmbWaistband.Enabled = False
            Case "Briefs"
                cmbHemWidth.Enabled = False
                cmbHipDepth.Enabled = False
                cmbHipShape.Enabled = False
                cmbHemCir.Enabled = False
                cmbKneeWidth.Enabled = False
                cmbKneeDepth.Enabled = False
            Case "Running Shorts"
                cmbHemWidth.Enabled = False
                cmbFCrotchExt.Enabled = False
                cmbBCrotchExt.Enabled = False
                cmbHipDepth.Enabled = False
                cmbHipShape.Enabled = False
                cmbWaistband.Enabled = False
                cmbLength.Enabled = False
                cmbHemCir.Enabled = False
                cmbKneeWidth.Enabled = False
                cmbKneeDepth.Enabled = False
            Case "Boxers", "Bloomers", "Tap Shorts"
                cmbHemWidth.Enabled = False
                cmbWaistEase.Enabled = False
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
                ' Every control in this group is disabled. Hip ease is then switched on for Boxers
                ' and Tap Shorts but kept off for Bloomers.
                If udtStyleText.LStyle = "Boxers" Or udtStyleText.LStyle = "Tap Shorts" Then
                    cmbHipEase.Enabled = True
                Else
                    cmbHipEase.Enabled = False
                End If
        End Select
        ' For styles that do not allow a wild cut, both the udtStyle flag and the checkbox are
        ' cleared, so stored state and the form cannot disagree. Styles not listed keep whatever
        ' chkWildCut state earlier steps left.
        Select Case udtStyleText.LStyle
            Case "Side Placket", "Culottes", "Classic Jeans", "Stretch Yoke", "Contoured", "Hip Huggers", "Dojo Pants", "Sweat Pants", "Pegged", "Work Out", "Panel", "Tap Shorts", "Wrap Pants", "Running Shorts", "Boxers", "Bloomers", "Tights"
                chkWildCut.Enabled = False
                If udtStyle.WildCut = True Then
                    udtStyle.WildCut = False
                    chkWildCut.Checked = False
                End If
        End Select

        ' Crotch cut and crotch shape are always switched on or off together, so these two option
        ' groups never differ in availability.
        Select Case udtStyleText.LStyle
            Case "Side Placket", "Culottes", "Dojo Pants", "Sweat Pants", "Pegged", "Briefs", "Work Out", "Panel", "Tap Shorts", "Running Shorts", "Boxers", "Bloomers", "Tights"
                Call EnablePantsCrotchCut(False)
                Call AllFormSettings.EnableCrotchShape(False)
            Case Else
                Call EnablePantsCrotchCut(True)
                Call AllFormSettings.EnableCrotchShape(True)
        End Select

        ' EnableLowerClosures(False) may itself set the closure to 4. For example, with a waist
        ' code other than 3, a closure of 0 becomes 4 there. The explicit assignment of 0
        ' afterwards overrides that result, so these styles always end with "No Closure" checked.
        Select Case udtStyleText.LStyle
            Case "Side Placket", "Dojo Pants", "Sweat Pants", "Inset Panel", "Work Out", "Panel", "Tap Shorts", "Stretch Yoke", "Wrap Pants", "Running Shorts", "Boxers", "Bloomers", "Tights"
                Call EnableLowerClosures(False)
                udtStyle.LClosure = 0
                udtStyleText.LClosure = "No Closure"
                LClosureBtns(udtStyle.LClosure).Checked = True
            ' Culottes allow every closure except 15. A stored closure of 15 moves to 3, "Front
            ' Zipper", and that button is checked.
            Case "Culottes"
                Call EnableLowerClosures(True)
                LClosureBtns(15).Enabled = False
                Select Case udtStyle.LClosure
                    Case 15
                        udtStyle.LClosure = 3
                        udtStyleText.LClosure = "Front Zipper"
                        LClosureBtns(3).Checked = True
                End Select
            Case Else
                Call EnableLowerClosures(True)
        End Select

        Select Case udtStyleText.LStyle
            Case "Contoured", "Briefs", "Convertible", "Tap Shorts", "Running Shorts", "Boxers", "Bloomers", "Dojo Pants"
                Call EnableLengthOptions(False)
            ' Only length options 4 and 5 stay available. The test uses And, so it is true only
            ' when the current option is neither 4 nor 5. For example, option 2 becomes 5, "Pant",
            ' after which GetPantLength recomputes the length and the length and hem circumference
            ' combos are refreshed from udtSetting.
            Case "Tiered", "Puzzle", "Pegged"
                Call EnableLengthOptions(False)
                PantLengthBtns(4).Enabled = True
                PantLengthBtns(5).Enabled = True
                If udtStyle.PantLenOption <> 4 And udtStyle.PantLenOption <> 5 Then
                    udtStyle.PantLenOption = 5
                    udtStyleText.PantLenOption = "Pant"
                    PantLengthBtns(udtStyle.PantLenOption).Checked = True
                    Call GetPantLength()
                    cmbLength.Text = CInt((udtSetting.PantsFinLength) * udtGlobal.dUnits).ToString
                    cmbHemCir.Text = CInt(udtSetting.PantHemCir * udtGlobal.dUnits).ToString
                End If
            Case Else
                Call EnableLengthOptions(True)
        End Select
    End Sub

    ''' <summary>
    ''' Re-evaluates waist-related controls after the lower waistline code udtStyle.LWaist changes.
    ''' It resets a baseline, applies per-waistline rules (some of them style-specific), then sets
    ''' belt loops and closures, and finally reapplies darts. Any exception is reported to
    ''' GeneralError with this method's name, and the rest of the method is abandoned.
    ''' </summary>
    Friend Sub SetPantWaistlineOptions()

        Try

            ' The waist fit starts as fitted (1). Only the elastic branches, codes 3 and 10,
            ' change it to 3, so every other waistline ends the method fitted.
            udtStyle.WaistFit = 1

            cmbFacings.Enabled = False
            cmbWaistEase.Enabled = True
            cmbLYokeDepth.Enabled = False

            cmbHipDepth.Enabled = True
            cmbWaistband.Enabled = True
            LClosureBtns(16).Enabled = True

            ' Closure 15 is allowed here only with waist code 3. For example, waist 1 with closure
            ' 15 drops to 0 here, and the closure step near the end then turns 0 into 4.
            If udtStyle.LWaist <> 3 Then
                LClosureBtns(15).Enabled = False
                Select Case udtStyle.LClosure
                    Case 15
                        udtStyle.LClosure = 0
                        udtStyleText.LClosure = "No Closure"
                        LClosureBtns(0).Checked = True
                End Select
            End If

            Select Case udtStyle.LWaist
                Case 1, 2, 6 'Waistband, Facing

                    ' The skort panel is offered only for Classic and Hip Huggers. For other
                    ' styles the flag, the checkbox state and the enable state are all cleared
                    ' together.
                    Select Case udtStyleText.LStyle
                        Case "Classic", "Hip Huggers"
                            chkSkortPanel.Enabled = True
                        Case Else
                            chkSkortPanel.Enabled = False
                            chkSkortPanel.Checked = False
                            udtStyle.SkortPanel = False
                    End Select

                    ' Facings are editable only for waist code 2. The baseline above disabled them
                    ' for every other code.
                    If udtStyle.LWaist = 2 Then
                        cmbFacings.Enabled = True
                    End If

                    Select Case udtStyleText.LStyle
                        Case "Side Placket", "Culottes", "Classic Jeans", "Hip Huggers", "Dojo Pants", "Sweat Pants", "Contoured", "Pegged", "Work Out", "Panel"
                            chkWildCut.Enabled = False
                        Case Else
                            chkWildCut.Enabled = True
                    End Select

                    cmbFDartPosition.Enabled = True
                    cmbBDartPosition.Enabled = True

                    Select Case udtStyleText.LStyle
                        ' Dart buttons are indexed by dart count, so FWaistDartBtns(1) means one
                        ' front dart. Culottes always get exactly one front and one back waist
                        ' dart, with position and length combos enabled.
                        Case "Culottes"
                            LDartBtns(1).Enabled = True
                            LDartBtns(3).Enabled = True
                            cmbCfDrop.Enabled = True
                            cmbCbDrop.Enabled = True
                            cmbSsDrop.Enabled = True
                            udtStyle.NumFWaistDarts = 1
                            FWaistDartBtns(udtStyle.NumFWaistDarts).Checked = True
                            udtStyle.NumBWaistDarts = 1
                            BWaistDartBtns(udtStyle.NumBWaistDarts).Checked = True
                            cmbFDartPosition.Enabled = True
                            cmbBDartPosition.Enabled = True
                            cmbFLDartLength.Enabled = True
                            cmbBLDartLength.Enabled = True
                        Case "Classic"
                            Call EnableLowerDarts(True)

                            cmbCfDrop.Enabled = True
                            cmbCbDrop.Enabled = True
                            cmbSsDrop.Enabled = True
                            FWaistDartBtns(1).Enabled = True
                            FWaistDartBtns(2).Enabled = True

                            ' Trouser pleats on Classic remove the zero-dart and three-dart
                            ' options and set the front count to 1, even if another count was
                            ' selected.
                            If udtStyleText.LDarts = "Trouser Pleats" Then
                                FWaistDartBtns(0).Enabled = False
                                FWaistDartBtns(3).Enabled = False
                                udtStyle.NumFWaistDarts = 1
                                FWaistDartBtns(udtStyle.NumFWaistDarts).Checked = True
                            End If

                            ' Dart length and position become editable only when at least one
                            ' front dart remains. With zero darts they keep whatever state earlier
                            ' steps gave them.
                            If udtStyle.NumFWaistDarts > 0 Then
                                cmbFLDartLength.Enabled = True
                                cmbBLDartLength.Enabled = True
                                cmbFDartPosition.Enabled = True
                                cmbBDartPosition.Enabled = True
                            End If

                            ' A skort panel first disables the whole lower-dart group and then
                            ' re-enables just the front and back waist darts. Zero front darts is
                            ' not allowed with a skort panel: if that button is checked, the count
                            ' becomes 1.
                            If udtStyle.SkortPanel = True Then
                                Call EnableLowerDarts(False)
                                Call EnablePantFrontWaistDarts(True)
                                Call EnablePantBackWaistDarts(True)
                                cmbCfDrop.Enabled = True
                                cmbCbDrop.Enabled = True
                                cmbSsDrop.Enabled = True
                                FWaistDartBtns(0).Enabled = False
                                If FWaistDartBtns(0).Checked = True Then
                                    udtStyle.NumFWaistDarts = 1
                                    FWaistDartBtns(udtStyle.NumFWaistDarts).Checked = True
                                End If
                                cmbFDartPosition.Enabled = True
                                cmbBDartPosition.Enabled = True
                                cmbFLDartLength.Enabled = True
                                cmbBLDartLength.Enabled = True
                            End If
                        Case "Classic Jeans"
                            ' Classic Jeans keep the back drop fixed while front and side drops
                            ' stay editable.
                            cmbCfDrop.Enabled = True
                            cmbCbDrop.Enabled = False
                            cmbSsDrop.Enabled = True
                        Case "Briefs", "Convertible", "No Sideseam", "Hip Huggers", "Contoured"
                            cmbCfDrop.Enabled = True
                            cmbCbDrop.Enabled = True
                            cmbSsDrop.Enabled = True
                    End Select
                Case 7 'Yoke
                    chkSkortPanel.Enabled = False
                    chkSkortPanel.Checked = False
                    udtStyle.SkortPanel = False
                Case 3 'Elastic
                    ' An elastic waist removes every dart option and marks the fit as 3. Waist
                    ' ease is disabled because the fit no longer uses it.
                    Call EnableLowerDarts(False)
                    Call EnablePantFrontWaistDarts(False)
                    Call EnablePantBackWaistDarts(False)
                    udtStyle.WaistFit = 3
                    cmbWaistEase.Enabled = False
                    chkSkortPanel.Enabled = False
                    chkSkortPanel.Checked = False
                    udtStyle.SkortPanel = False
                    cmbCfDrop.Enabled = True
                    cmbCbDrop.Enabled = True
                    cmbSsDrop.Enabled = True

                    Select Case udtStyleText.LStyle
                        ' These styles cannot use closure 16 with an elastic waist. A stored 16
                        ' falls back to 4, "Back Zipper", which is checked.
                        Case "Side Placket", "Stretch Yoke", "Pegged", "Side Panel", "Tights", "No Sideseam", "Dojo Pants", "Sweat Pants", "Wrap Shorts", "Hip Huggers", "Classic Jeans", "Contoured", "Tiered", "Puzzle"
                            LClosureBtns(16).Enabled = False
                            Select Case udtStyle.LClosure
                                Case 16
                                    udtStyle.LClosure = 4
                                    udtStyleText.LClosure = "Back Zipper"
                                    LClosureBtns(udtStyle.LClosure).Checked = True
                            End Select
                    End Select

                    If udtStyle.WaistFit = 3 Then
                        Select Case udtStyleText.LStyle
                            ' For the listed styles closure 15 is disabled and a stored 15 becomes
                            ' 0. Every other style has closure 15 re-enabled, which is possible
                            ' because the earlier check left it alone when the waist is 3.
                            Case "Tiered", "Culottes", "No Sideseam", "Running Shorts", "Boxers", "Bloomers", "Tights"
                                LClosureBtns(15).Enabled = False
                                Select Case udtStyle.LClosure
                                    Case 15
                                        udtStyle.LClosure = 0
                                        udtStyleText.LClosure = "No Closure"
                                        LClosureBtns(udtStyle.LClosure).Checked = True
                                End Select
                            Case Else
                                LClosureBtns(15).Enabled = True
                        End Select
                    Else
                        LClosureBtns(15).Enabled = False
                    End If

                    ' With an elastic waist, the wild cut stays available only for Pull On and No
                    ' Sideseam. For any other style the stored flag and the checkbox are both
                    ' cleared.
                    If (udtStyleText.LStyle = "Pull On" Or udtStyleText.LStyle = "No Sideseam") Then
                        chkWildCut.Enabled = True
                    Else
                        chkWildCut.Enabled = False
                        If udtStyle.WildCut = True Then
                            udtStyle.WildCut = False
                            chkWildCut.Checked = False
                        End If
                    End If
                Case 10 'Inset Elastic
                    ' Inset elastic also marks the fit as 3 and clears the skort panel, but leaves
                    ' the drop combos editable.
                    Call EnableFrontWaistDarts(False)
                    Call EnableBackWaistDarts(False)
                    cmbWaistEase.Enabled = False
                    udtStyle.WaistFit = 3

                    chkSkortPanel.Enabled = False
                    chkSkortPanel.Checked = False
                    udtStyle.SkortPanel = False
                    cmbCfDrop.Enabled = True
                    cmbCbDrop.Enabled = True
                    cmbSsDrop.Enabled = True

                    If udtStyleText.LStyle = "No Sideseam" Then
                        chkWildCut.Enabled = True
                    Else
                        chkWildCut.Enabled = False
                        If udtStyle.WildCut = True Then
                            udtStyle.WildCut = False
                            chkWildCut.Checked = False
                        End If
                    End If

                    ' Closure 16 is removed, and a stored 16 becomes 0 here. Because code 10 later
                    ' goes through EnableLowerClosures, that closure can still be changed again
                    ' before the method ends.
                    LClosureBtns(16).Enabled = False
                    If udtStyle.LClosure = 16 Then
                        udtStyle.LClosure = 0
                        udtStyleText.LClosure = "No Closure"
                        LClosureBtns(0).Checked = True
                    End If
                Case 4 'Notched
                    ' Back waist darts are disabled for every style in this branch. The front
                    ' darts depend on the style below.
                    EnablePantBackWaistDarts(False)

                    Select Case udtStyleText.LStyle
                        Case "Side Placket", "Culottes", "Classic Jeans", "Hip Huggers", "Dojo Pants", "Sweat Pants", "Contoured", "Pegged", "Work Out", "Panel"
                            chkWildCut.Enabled = False
                        Case Else
                            chkWildCut.Enabled = True
                    End Select

                    Select Case udtStyleText.LStyle
                        Case "Culottes"
                            ' Culottes keep exactly one front dart with its length and position
                            ' editable, even though the general front-dart controls are disabled.
                            EnablePantFrontWaistDarts(False)
                            udtStyle.NumFWaistDarts = 1
                            FWaistDartBtns(udtStyle.NumFWaistDarts).Checked = True
                            cmbFLDartLength.Enabled = True
                            cmbFDartPosition.Enabled = True
                        Case "Classic"
                            EnablePantFrontWaistDarts(True)
                            LDartBtns(1).Enabled = True
                            LDartBtns(2).Enabled = True
                            LDartBtns(3).Enabled = True
                            LDartBtns(4).Enabled = True
                            ' With a skort panel, Classic requires at least one front dart. A
                            ' count of 0 is raised to 1, and that button is checked.
                            If udtStyle.SkortPanel = True Then
                                FWaistDartBtns(0).Enabled = False
                                If udtStyle.NumFWaistDarts = 0 Then
                                    udtStyle.NumFWaistDarts = 1
                                    FWaistDartBtns(udtStyle.NumFWaistDarts).Checked = True
                                End If
                                cmbFLDartLength.Enabled = True
                                cmbFDartPosition.Enabled = True
                            End If
                        Case "Briefs"
                            EnablePantFrontWaistDarts(False)
                            EnablePantBackWaistDarts(False)
                        Case "Sailor"
                            EnablePantBackWaistDarts(False)
                    End Select
                Case 5 'External
                    ' An external waist locks darts at one front and one back. It zeroes all three
                    ' drops through ResetWaistDropCombos, clears the skort panel and the wild cut,
                    ' and disables the waistband combo.
                    EnablePantFrontWaistDarts(False)
                    EnablePantBackWaistDarts(False)
                    chkSkortPanel.Enabled = False
                    chkSkortPanel.Checked = False
                    udtStyle.SkortPanel = False
                    cmbCfDrop.Enabled = False
                    cmbCbDrop.Enabled = False
                    cmbSsDrop.Enabled = False
                    Call ResetWaistDropCombos(0, 0, 0)

                    chkWildCut.Enabled = False
                    chkWildCut.Checked = False
                    udtStyle.WildCut = False

                    udtStyle.NumFWaistDarts = 1
                    FWaistDartBtns(udtStyle.NumFWaistDarts).Checked = True
                    udtStyle.NumBWaistDarts = 1
                    BWaistDartBtns(udtStyle.NumBWaistDarts).Checked = True

                    cmbFLDartLength.Enabled = True
                    cmbBLDartLength.Enabled = True
                    cmbWaistband.Enabled = False
                Case 8 'SHorizontal
                    EnablePantFrontWaistDarts(False)
                    EnablePantBackWaistDarts(False)
                    ' Dart counts are set only when they are not already 1, so an existing
                    ' selection of 1 is not checked a second time.
                    If udtStyle.NumFWaistDarts <> 1 Then
                        udtStyle.NumFWaistDarts = 1
                        FWaistDartBtns(udtStyle.NumFWaistDarts).Checked = True
                    End If
                    If udtStyle.NumBWaistDarts <> 1 Then
                        udtStyle.NumBWaistDarts = 1
                        BWaistDartBtns(udtStyle.NumBWaistDarts).Checked = True
                    End If
                Case 9 'SVertical
                    ' Code 9 behaves like code 8 for darts. It also turns on yoke depth in place
                    ' of the waistband and hip depth, and clears the wild cut checkbox without
                    ' changing udtStyle.WildCut.
                    EnablePantFrontWaistDarts(False)
                    EnablePantBackWaistDarts(False)
                    cmbWaistband.Enabled = False
                    cmbLYokeDepth.Enabled = True
                    cmbHipDepth.Enabled = False
                    If udtStyle.NumFWaistDarts <> 1 Then
                        udtStyle.NumFWaistDarts = 1
                        FWaistDartBtns(udtStyle.NumFWaistDarts).Checked = True
                    End If
                    If udtStyle.NumBWaistDarts <> 1 Then
                        udtStyle.NumBWaistDarts = 1
                        BWaistDartBtns(udtStyle.NumBWaistDarts).Checked = True
                    End If
                    chkWildCut.Enabled = False
                    chkWildCut.Checked = False
                Case 11 'Drop Shoulder
                    chkSkortPanel.Enabled = False
                    chkSkortPanel.Checked = False
                    udtStyle.SkortPanel = False
                    ' Only the front drop stays editable. Back and side drops are copied from it,
                    ' so a front drop of 2 gives back and side drops of 2, and all three are
                    ' pushed to their combos.
                    cmbCfDrop.Enabled = True
                    cmbCbDrop.Enabled = False
                    cmbSsDrop.Enabled = False
                    udtSetting.CbDrop = udtSetting.CfDrop
                    udtSetting.SsDrop = udtSetting.CfDrop
                    Call ResetWaistDropCombos(udtSetting.CfDrop, udtSetting.CbDrop, udtSetting.SsDrop)
                Case 12 'No Waistline
                    ' With no waistline, closures 15 and 16 are both unavailable. Either one falls
                    ' back to 0, "No Closure", which is checked.
                    Call EnableFrontWaistDarts(False)
                    Call EnableBackWaistDarts(False)
                    cmbCfDrop.Enabled = True
                    cmbCbDrop.Enabled = True
                    cmbSsDrop.Enabled = True
                    Select Case udtStyle.LClosure
                        Case 15, 16
                            udtStyle.LClosure = 0
                            udtStyleText.LClosure = "No Closure"
                            LClosureBtns(0).Checked = True
                    End Select
                    LClosureBtns(15).Enabled = False
                    LClosureBtns(16).Enabled = False

            End Select

            ' Belt loops are offered only for waist codes 1 and 6. For every other code the flag
            ' and the checkbox are both cleared.
            If udtStyle.LWaist = 1 Or udtStyle.LWaist = 6 Then
                chkBeltLoops.Enabled = True
            Else
                chkBeltLoops.Enabled = False
                udtStyle.BeltLoops = False
                chkBeltLoops.Checked = False
            End If

            'Closure
            Select Case udtStyle.LWaist
                ' Elastic waists (3 and 10) take their closure rules from
                ' EnableLowerClosures(False). Every other waist applies the style's closure rules
                ' and then forbids closure 0, so "No Closure" becomes 4.
                Case 3, 10
                    Call EnableLowerClosures(False)
                Case Else
                    Call EnablePantClosuresByStyle()
                    LClosureBtns(0).Enabled = False
                    Select Case udtStyle.LClosure
                        Case 0
                            udtStyle.LClosure = 4
                    End Select
            End Select

            ' Final sync: the button at the chosen closure index is checked and its caption is
            ' copied into udtStyleText.LClosure. The text therefore matches the button whichever
            ' branch picked the code, which requires LClosure to be a valid index into
            ' LClosureBtns.
            LClosureBtns(udtStyle.LClosure).Checked = True
            udtStyleText.LClosure = LClosureBtns(udtStyle.LClosure).Text

            ' Darts are reapplied last, after the waistline and closure have settled.
            Call EnablePantDartsByStyle()

        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod.Name
            Call GeneralError(sProcName, ex)
            Exit Sub
        End Try
    End Sub

    ''' <summary>
    ''' Applies style-specific closure limits. Only the first group re-enables all closures; the
    ''' other groups only disable particular buttons and leave the rest as they were. After the
    ''' style rules, the zipper type combo is set from the final closure code.
    ''' </summary>
    Friend Sub EnablePantClosuresByStyle()
        Select Case udtStyleText.LStyle
            Case "Classic", "Classic Jeans", "Hip Huggers", "Pull On"
                EnableLowerClosures(True)
            Case "Trouser Pleats"
                LClosureBtns(0).Enabled = False
                If gbLoadStyle = False And udtStyle.LClosure = 0 Then
                    udtStyle.LClosure = 4
                    udtStyleText.LClosure = "Back Zipper"
                    LClosureBtns(udtStyle.LClosure).Checked = True
                End If
            ' These styles cannot use closure 16. Outside a style load, a stored 16 becomes 4.
            ' During a load the stored 16 stays selected, even though its button is disabled.
            Case "Side Placket", "Stretch Yoke", "Pegged", "Side Panel", "Leggings", "No Sideseam", "Dojo Pants", "Sweat Pants", "Wrap Shorts", "Tiered", "Puzzle"
                LClosureBtns(16).Enabled = False
                If gbLoadStyle = False And udtStyle.LClosure = 16 Then
                    udtStyle.LClosure = 4
                    udtStyleText.LClosure = "Back Zipper"
                    LClosureBtns(udtStyle.LClosure).Checked = True
                End If
            ' No Ss Boyfriend excludes closures 5, 15 and 16 and moves any of them to 3, "Front
            ' Zipper". Unlike the cases above, this happens even while a style is loading.
            Case "No Ss Boyfriend"
                LClosureBtns(16).Enabled = False
                LClosureBtns(5).Enabled = False
                LClosureBtns(15).Enabled = False
                Select Case udtStyle.LClosure
                    Case 5, 15, 16
                        udtStyle.LClosure = 3
                        udtStyleText.LClosure = "Front Zipper"
                        LClosureBtns(3).Checked = True
                End Select
        End Select

        ' A zipper type can be chosen only for closure codes 3, 4 and 5. For every other closure
        ' the combo is disabled.
        Select Case udtStyle.LClosure
            Case 3, 4, 5
                cmbZipperType.Enabled = True
            Case Else
                cmbZipperType.Enabled = False
        End Select

    End Sub

    ''' <summary>
    ''' Decides which waistline buttons each style offers, and when not loading usually defaults the
    ''' waist to 1, "Waistband". Several styles force a waist even during a load, and most branches
    ''' also exclude closure 15, moving it to 3. Finally, belt loops are tied to waist 1. Exceptions
    ''' go to GeneralError.
    ''' </summary>
    Friend Sub EnablePantWaistlinesByStyle()
        Try
            Select Case udtStyleText.LStyle
                Case "Culottes"
                    ' EnableWaistlines(True) only enables buttons; it never changes the selection,
                    ' since its reset runs only when disabling. The disables that follow then
                    ' carve out the exceptions.
                    EnableWaistlines(True)
                    WaistBtns(5).Enabled = False
                    WaistBtns(9).Enabled = False
                    WaistBtns(11).Enabled = False
                    If gbLoadStyle = False Then
                        udtStyle.LWaist = 1
                        udtStyleText.LWaistline = "Waistband"
                        WaistBtns(udtStyle.LWaist).Checked = True
                    End If
                    LClosureBtns(15).Enabled = False
                    If udtStyle.LClosure = 15 Then
                        udtStyle.LClosure = 3
                        udtStyleText.LClosure = "Front Zipper"
                        LClosureBtns(udtStyle.LClosure).Checked = True
                    End If
                Case "Classic"
                    Select Case udtStyleText.LDarts
                        Case "Princess"
                            ' EnableWaistlines(False) disables every waistline and, outside a
                            ' load, already resets the waist to Waistband. The Princess option
                            ' then re-enables the five waistlines it allows.
                            EnableWaistlines(False)
                            WaistBtns(1).Enabled = True
                            WaistBtns(2).Enabled = True
                            WaistBtns(3).Enabled = True
                            WaistBtns(4).Enabled = True
                            WaistBtns(6).Enabled = True
                            If gbLoadStyle = False Then
                                udtStyle.LWaist = 1
                                udtStyleText.LWaistline = "Waistband"
                                WaistBtns(udtStyle.LWaist).Checked = True
                            End If
                        Case Else
                            EnableWaistlines(True)
                    End Select

                    ' A skort panel overrides the dart-based limits: all waistlines are
                    ' re-enabled, and then codes 3, 5, 7, 9 and 11 are removed.
                    If udtStyle.SkortPanel = True Then
                        EnableWaistlines(True)
                        WaistBtns(3).Enabled = False
                        WaistBtns(5).Enabled = False
                        WaistBtns(7).Enabled = False
                        WaistBtns(9).Enabled = False
                        WaistBtns(11).Enabled = False
                        If gbLoadStyle = False Then
                            udtStyle.LWaist = 1
                            udtStyleText.LWaistline = "Waistband"
                            WaistBtns(udtStyle.LWaist).Checked = True
                        End If
                    End If
                Case "Classic Jeans"
                    EnableWaistlines(False)
                    WaistBtns(1).Enabled = True
                    WaistBtns(6).Enabled = True
                    If gbLoadStyle = False Then
                        udtStyle.LWaist = 1
                        udtStyleText.LWaistline = "Waistband"
                        WaistBtns(udtStyle.LWaist).Checked = True
                    End If
                    LClosureBtns(15).Enabled = False
                    If udtStyle.LClosure = 15 Then
                        udtStyle.LClosure = 3
                        udtStyleText.LClosure = "Front Zipper"
                        LClosureBtns(udtStyle.LClosure).Checked = True
                    End If
                Case "Hip Huggers"
                    EnableWaistlines(False)
                    WaistBtns(1).Enabled = True
                    WaistBtns(2).Enabled = True
                    WaistBtns(6).Enabled = True
                    If gbLoadStyle = False Then
                        udtStyle.LWaist = 1
                        udtStyleText.LWaistline = "Waistband"
                        WaistBtns(udtStyle.LWaist).Checked = True
                    End If
                    LClosureBtns(15).Enabled = False
                    If udtStyle.LClosure = 15 Then
                        udtStyle.LClosure = 3
                        udtStyleText.LClosure = "Front Zipper"
                        LClosureBtns(udtStyle.LClosure).Checked = True
                    End If
                Case "Running Shorts"
                    EnableWaistlines(False)
                    WaistBtns(3).Enabled = True
                    WaistBtns(10).Enabled = True
                    ' Running Shorts force waist code 3 even during a load. This assignment comes
                    ' after EnableWaistlines(False), so it overrides the Waistband default that
                    ' call may have set.
                    udtStyle.LWaist = 3
                    udtStyleText.LWaistline = "Full Elastic"
                    WaistBtns(udtStyle.LWaist).Checked = True
                    LClosureBtns(15).Enabled = False
                    If udtStyle.LClosure = 15 Then
                        udtStyle.LClosure = 3
                        udtStyleText.LClosure = "Front Zipper"
                        LClosureBtns(udtStyle.LClosure).Checked = True
                    End If
                Case "Side Placket", "Dojo Pants", "Sweat Pants", "Bloomers", "Boxers", "Tights", "Tap Shorts", "Stretch Yoke", "Panel", "Work Out"
                    ' The elastic-only styles always end with waist 3 and fit 3. Every waistline
                    ' button is disabled, but the button for code 3 stays checked.
                    EnableWaistlines(False)
                    udtStyle.LWaist = 3
                    udtStyleText.LWaistline = "Full Elastic"
                    WaistBtns(udtStyle.LWaist).Checked = True
                    udtStyle.WaistFit = 3
                    LClosureBtns(15).Enabled = False
                    If udtStyle.LClosure = 15 Then
                        udtStyle.LClosure = 3
                        udtStyleText.LClosure = "Front Zipper"
                        LClosureBtns(udtStyle.LClosure).Checked = True
                    End If
                Case "Contoured"
                    EnableWaistlines(False)
                    WaistBtns(1).Enabled = True
                    WaistBtns(2).Enabled = True
                    WaistBtns(6).Enabled = True
                    If gbLoadStyle = False Then
                        udtStyle.LWaist = 1
                        udtStyleText.LWaistline = "Waistband"
                        WaistBtns(udtStyle.LWaist).Checked = True
                    End If
                    LClosureBtns(15).Enabled = False
                    If udtStyle.LClosure = 15 Then
                        udtStyle.LClosure = 3
                        udtStyleText.LClosure = "Front Zipper"
                        LClosureBtns(udtStyle.LClosure).Checked = True
                    End If
                Case "Pegged"
                    EnableWaistlines(False)
                    udtStyle.LWaist = 1
                    udtStyleText.LWaistline = "Waistband"
                    WaistBtns(udtStyle.LWaist).Checked = True
                    LClosureBtns(15).Enabled = False
                    If udtStyle.LClosure = 15 Then
                        udtStyle.LClosure = 3
                        udtStyleText.LClosure = "Front Zipper"
                        LClosureBtns(udtStyle.LClosure).Checked = True
                    End If
                Case "Convertible"
                    EnableWaistlines(True)
                Case "Briefs"
                    EnableWaistlines(False)
                    WaistBtns(1).Enabled = True
                    WaistBtns(3).Enabled = True
                    WaistBtns(10).Enabled = True
                    WaistBtns(4).Enabled = True
                    WaistBtns(7).Enabled = True
                    WaistBtns(6).Enabled = True
                    ' Briefs allow only the re-enabled waistlines. A stored code of 2, 5, 9 or 11
                    ' falls back to 1 regardless of loading.
                    Select Case udtStyle.LWaist
                        Case 2, 5, 9, 11
                            udtStyle.LWaist = 1
                            udtStyleText.LWaistline = "Waistband"
                            WaistBtns(udtStyle.LWaist).Checked = True
                    End Select
                    LClosureBtns(15).Enabled = False
                    If udtStyle.LClosure = 15 Then
                        udtStyle.LClosure = 3
                        udtStyleText.LClosure = "Front Zipper"
                        LClosureBtns(udtStyle.LClosure).Checked = True
                    End If
                Case "No Sideseam"
                    EnableWaistlines(True)
                    WaistBtns(5).Enabled = False
                    WaistBtns(9).Enabled = False
                    WaistBtns(11).Enabled = False
                    If gbLoadStyle = False Then
                        udtStyle.LWaist = 1
                        udtStyleText.LWaistline = "Waistband"
                        WaistBtns(udtStyle.LWaist).Checked = True
                    End If
                    LClosureBtns(15).Enabled = False
                    If udtStyle.LClosure = 15 Then
                        udtStyle.LClosure = 3
                        udtStyleText.LClosure = "Front Zipper"
                        LClosureBtns(udtStyle.LClosure).Checked = True
                    End If
                Case "Sailor"
                    EnableWaistlines(False)
                    ' Sailor always uses waist code 2, "Facing". Its button is checked even though
                    ' all waistline buttons are disabled.
                    udtStyle.LWaist = 2
                    udtStyleText.LWaistline = "Facing"
                    WaistBtns(udtStyle.LWaist).Checked = True
                    LClosureBtns(15).Enabled = False
                    If udtStyle.LClosure = 15 Then
                        udtStyle.LClosure = 3
                        udtStyleText.LClosure = "Front Zipper"
                        LClosureBtns(udtStyle.LClosure).Checked = True
                    End If
                Case "Wrap Pants"
                    ' Wrap Pants force waist 1 without calling EnableWaistlines, so waistline
                    ' buttons keep whatever enabled state they had before.
                    udtStyle.LWaist = 1
                    udtStyleText.LWaistline = "Waistband"
                    WaistBtns(udtStyle.LWaist).Checked = True
                    LClosureBtns(15).Enabled = False
                    If udtStyle.LClosure = 15 Then
                        udtStyle.LClosure = 3
                        udtStyleText.LClosure = "Front Zipper"
                        LClosureBtns(udtStyle.LClosure).Checked = True
                    End If
                Case "Puzzle", "Boyfriend", "Tiered"
                    ' These styles allow every waistline except code 9. A stored 9 becomes 1 even
                    ' during a load.
                    EnableWaistlines(True)
                    WaistBtns(9).Enabled = False
                    If udtStyle.LWaist = 9 Then
                        udtStyle.LWaist = 1
                        udtStyleText.LWaistline = "Waistband"
                        WaistBtns(udtStyle.LWaist).Checked = True
                    End If
                Case "No Ss Boyfriend"
                    EnableWaistlines(True)
                    WaistBtns(9).Enabled = False
                    If udtStyle.LWaist = 9 Then
                        udtStyle.LWaist = 1
                        udtStyleText.LWaistline = "Waistband"
                        WaistBtns(udtStyle.LWaist).Checked = True
                    End If
                    LClosureBtns(15).Enabled = False
                    If udtStyle.LClosure = 15 Then
                        udtStyle.LClosure = 3
                        udtStyleText.LClosure = "Front Zipper"
                        LClosureBtns(udtStyle.LClosure).Checked = True
                    End If
                Case Else
                    EnableWaistlines(True)
            End Select
            ' Belt loops depend only on waist code 1 here. Any other waist clears the flag and the
            ' checkbox.
            If udtStyle.LWaist = 1 Then
                chkBeltLoops.Enabled = True
            Else
                chkBeltLoops.Enabled = False
                udtStyle.BeltLoops = False
                chkBeltLoops.Checked = False
            End If
        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod.Name
            Call GeneralError(sProcName, ex)
            Exit Sub
        End Try
    End Sub

    ''' <summary>
    ''' Sets which leg styles each style allows. Disabling through EnablePantsLegStyle may also set
    ''' a default leg style.
    ''' </summary>
    Friend Sub EnablePantLegsByStyle()
        Select Case udtStyleText.LStyle
            Case "Side Placket", "Culottes", "Dojo Pants", "Sweat Pants", "Contoured", "Pegged", "Briefs", "Work Out", "Panel", "Tap Shorts", "Boyfriend", "No Ss Boyfriend", "Running Shorts", "Tiered", "Boxers", "Bloomers", "Puzzle", "Tights"
                Call EnablePantsLegStyle(False)
            Case "No Sideseam", "Wrap Pants"
                ' No Sideseam and Wrap Pants allow only leg styles 2 and 4. Any of 1, 3 or 5
                ' becomes 2, "Tapered".
                Call EnablePantsLegStyle(False)
                PantLegStyleBtns(2).Enabled = True
                PantLegStyleBtns(4).Enabled = True
                Select Case udtStyle.PantLegStyle
                    Case 1, 3, 5
                        udtStyle.PantLegStyle = 2
                        udtStyleText.PantLegStyle = "Tapered"
                        PantLegStyleBtns(udtStyle.PantLegStyle).Checked = True
                End Select
            Case Else
                Call EnablePantsLegStyle(True)
        End Select
    End Sub

    ''' <summary>
    ''' Reapplies the style's waistline limits first, then narrows the waistlines further by the
    ''' chosen closure. Because of this order, a closure rule wins over the style default.
    ''' </summary>
    Friend Sub SetPantClosureOptions()
        Call EnablePantWaistlinesByStyle()
        Select Case udtStyle.LClosure
            Case 15 'None
                ' Closure 15 requires an elastic waist. Any other waist switches to 3 with an
                ' unfitted fit. If the waist is already 3, nothing changes.
                If udtStyle.LWaist <> 3 Then
                    udtStyle.WaistFit = 3
                    udtStyleText.WaistFit = "Unfitted"

                    udtStyle.LWaist = 3
                    udtStyleText.LWaistline = "Full Elastic"
                    WaistBtns(udtStyle.LWaist).Checked = True
                End If
            Case 9, 10
                ' Closures 9 and 10 allow only waist codes 1, 4, 6 and 8. Any other waist falls
                ' back to 1; for example, waist 3 becomes 1.
                EnableWaistlines(False)

                WaistBtns(1).Enabled = True
                WaistBtns(6).Enabled = True
                WaistBtns(4).Enabled = True
                WaistBtns(8).Enabled = True

                Select Case udtStyle.LWaist
                    ' The allowed waist codes are left unchanged.
                    Case 1, 4, 6, 8
                    Case Else
                        udtStyle.LWaist = 1
                        udtStyleText.LWaistline = "Waistband"
                        WaistBtns(udtStyle.LWaist).Checked = True
                End Select

            Case 3
                ' Closure 3 excludes waist code 7, and closure 4 below excludes waist code 4. In
                ' both cases a stored excluded waist falls back to 1.
                WaistBtns(7).Enabled = False
                Select Case udtStyle.LWaist
                    Case 7
                        udtStyle.LWaist = 1
                        udtStyleText.LWaistline = "Waistband"
                        WaistBtns(udtStyle.LWaist).Checked = True
                End Select
            Case 4
                WaistBtns(4).Enabled = False
                Select Case udtStyle.LWaist
                    Case 4
                        udtStyle.LWaist = 1
                        udtStyleText.LWaistline = "Waistband"
                        WaistBtns(udtStyle.LWaist).Checked = True
                End Select
        End Select
        Select Case udtStyle.LClosure
            Case 3, 4, 5
                cmbZipperType.Enabled = True
            Case Else
                cmbZipperType.Enabled = False
        End Select
    End Sub

    ''' <summary>
    ''' Toggles closure buttons 0 to 5, 7 to 10, 15 and 16; other indexes are untouched. It then
    ''' applies fallback rules in sequence, so later rules override earlier ones. For example, with
    ''' fit 1, waist 1 and closure 15, the closure goes from 15 to 0 and then to 4.
    ''' </summary>
    Friend Sub EnableLowerClosures(ByVal bEnabled As Boolean)
        LClosureBtns(0).Enabled = bEnabled 'No Closure
        LClosureBtns(1).Enabled = bEnabled 'Super Zipper
        LClosureBtns(2).Enabled = bEnabled 'Level Closure
        LClosureBtns(3).Enabled = bEnabled 'Front Zipper
        LClosureBtns(4).Enabled = bEnabled 'Back Zipper
        LClosureBtns(5).Enabled = bEnabled 'Back Overlap
        LClosureBtns(7).Enabled = bEnabled 'Front Buttons
        LClosureBtns(8).Enabled = bEnabled 'Back Buttons
        LClosureBtns(9).Enabled = bEnabled 'Side Buttons
        LClosureBtns(10).Enabled = bEnabled 'Back Lace-up
        LClosureBtns(15).Enabled = bEnabled 'None
        LClosureBtns(16).Enabled = bEnabled

        ' Outside a load, "No Closure" is replaced by 4 before the style exceptions run.
        If gbLoadStyle = False And udtStyle.LClosure = 0 Then udtStyle.LClosure = 4

        'Reset closures for exceptions
        Select Case udtStyleText.LStyle
            ' These styles exclude closure 16, and a stored 16 falls back to 4.
            Case "Stretch Yoke", "Dojo Pants", "Sweat Pants", "Wrap Shorts", "Pegged", "Tiered", "Puzzle"
                LClosureBtns(16).Enabled = False
                Select Case udtStyle.LClosure
                    Case 16
                        udtStyle.LClosure = 4
                End Select
            ' These styles exclude closures 5, 15 and 16, and any of them falls back to 3.
            Case "Side Placket", "Side Panel", "Leggings", "No Sideseam", "No Ss Boyfriend"
                LClosureBtns(16).Enabled = False
                LClosureBtns(5).Enabled = False
                LClosureBtns(15).Enabled = False
                Select Case udtStyle.LClosure
                    Case 5, 15, 16
                        udtStyle.LClosure = 3
                End Select
        End Select
        ' Closure 15 is kept only for fit 3. Otherwise a stored 15 becomes 0, which the waist rule
        ' below turns into 4 unless the waist is 3.
        If udtStyle.WaistFit <> 3 Then
            LClosureBtns(15).Enabled = False
            Select Case udtStyle.LClosure
                Case 15
                    udtStyle.LClosure = 0
            End Select
        End If
        ' Waist code 3 always forces closure 0, even during a load and whatever the rules above
        ' chose. Any other waist disables closure 0 and moves 0 to 4.
        Select Case udtStyle.LWaist
            Case 3
                udtStyle.LClosure = 0
            Case Else
                LClosureBtns(0).Enabled = False
                Select Case udtStyle.LClosure
                    Case 0
                        udtStyle.LClosure = 4
                End Select
        End Select

        ' Checks the final closure button and copies its caption into udtStyleText.LClosure. The
        ' code must therefore be a valid index into LClosureBtns.
        LClosureBtns(udtStyle.LClosure).Checked = True
        udtStyleText.LClosure = LClosureBtns(udtStyle.LClosure).Text
    End Sub
    ''' <summary>
    ''' Toggles the five leg-style buttons and always disables the flare combo. These styles are
    ''' always set to Straight (4), even during a load. Others default to Slim Cut (1) only when
    ''' disabling outside a load and when LDarts is not 3.
    ''' </summary>
    Friend Sub EnablePantsLegStyle(ByVal bEnabled As Boolean)
        PantLegStyleBtns(1).Enabled = bEnabled
        PantLegStyleBtns(2).Enabled = bEnabled
        PantLegStyleBtns(4).Enabled = bEnabled
        PantLegStyleBtns(3).Enabled = bEnabled
        PantLegStyleBtns(5).Enabled = bEnabled
        cmbPantFlare.Enabled = False

        Select Case udtStyleText.LStyle
            Case "Side Placket", "Dojo Pants", "Sweat Pants", "Panel", "Work Out", "Panel Pants"
                udtStyle.PantLegStyle = 4
                udtStyleText.PantLegStyle = "Straight"
                PantLegStyleBtns(udtStyle.PantLegStyle).Checked = True
            Case Else
                If gbLoadStyle = False And bEnabled = False And udtStyle.LDarts <> 3 Then
                    udtStyle.PantLegStyle = 1
                    udtStyleText.PantLegStyle = "Slim Cut"
                    PantLegStyleBtns(udtStyle.PantLegStyle).Checked = True
                End If
        End Select
    End Sub
    ''' <summary>
    ''' Toggles waistline buttons 1 to 7 and 9 to 11, leaving other indexes alone. Disabling outside
    ''' a load resets the waist to Waistband (1) and moves closure 15 to 3. Callers that then
    ''' re-enable particular buttons rely on this default.
    ''' </summary>
    Friend Sub EnableWaistlines(ByVal bEnabled As Boolean)

        WaistBtns(1).Enabled = bEnabled 'Waistband
        WaistBtns(2).Enabled = bEnabled 'Facing
        WaistBtns(3).Enabled = bEnabled 'Full Elastic
        WaistBtns(4).Enabled = bEnabled 'Midriff Band
        WaistBtns(5).Enabled = bEnabled 'Waistband Inside
        WaistBtns(6).Enabled = bEnabled 'Dropped Waistband
        WaistBtns(7).Enabled = bEnabled 'Yoke
        WaistBtns(10).Enabled = bEnabled 'Casing
        WaistBtns(9).Enabled = bEnabled 'No Waistline
        WaistBtns(11).Enabled = bEnabled 'Curtain Rod

        If gbLoadStyle = False And bEnabled = False Then
            udtStyle.LWaist = 1
            udtStyleText.LWaistline = "Waistband"
            WaistBtns(udtStyle.LWaist).Checked = True
            If udtStyle.LClosure = 15 Then
                udtStyle.LClosure = 3
                udtStyleText.LClosure = "Front Zipper"
                LClosureBtns(udtStyle.LClosure).Checked = True
            End If
        End If
    End Sub
    Friend Sub SetPantLegStyleByInseam()
        ' A finished length at or below knee depth minus crotch depth plus 5 counts as short. For
        ' example, with KneeDepth 24 and gdCrotchDepth 11 the limit is 18, so a length of 18
        ' disables Slim and Bell and moves either of them to 2, "Tapered".
        If udtSetting.PantsFinLength <= (udtSetting.KneeDepth - gdCrotchDepth + 5) Then
            PantLegStyleBtns(1).Enabled = False 'Slim
            PantLegStyleBtns(3).Enabled = False 'Bell
            Select Case udtStyle.PantLegStyle
                Case 1, 3
                    udtStyle.PantLegStyle = 2
                    udtStyleText.PantLegStyle = "Tapered"
                    PantLegStyleBtns(udtStyle.PantLegStyle).Checked = True
            End Select
        Else
            Select Case udtStyleText.LStyle
                ' Styles whose leg style is locked are skipped here, so a longer length does not
                ' re-enable buttons that EnablePantLegsByStyle disabled.
                Case "Side Placket", "Culottes", "Dojo Pants", "Sweat Pants", "Contoured", "Pegged", "Briefs", "Work Out", "Panel", "Tap Shorts", "Boyfriend", "No Ss Boyfriend", "Running Shorts", "Tiered", "Boxers", "Bloomers", "Puzzle", "Tights"
                Case Else
                    PantLegStyleBtns(1).Enabled = True 'Slim
                    PantLegStyleBtns(3).Enabled = True 'Bell
            End Select
        End If
        ' Lengths more than 3 below giInseam disable leg style 5 and the faced hem. For example,
        ' with giInseam 30, a length of 26 qualifies but 27 does not. Stirrups are detected by
        ' their text and reset to hemline 0, "None".
        If udtSetting.PantsFinLength < giInseam - 3 Then
            PantLegStyleBtns(5).Enabled = False
            Select Case udtStyle.PantLegStyle
                Case 5
                    udtStyle.PantLegStyle = 2
                    udtStyleText.PantLegStyle = "Tapered"
                    PantLegStyleBtns(udtStyle.PantLegStyle).Checked = True
            End Select
            PantHemBtns(1).Enabled = False 'Faced hem
            If udtStyleText.PantsHemline = "Stirrups" Then
                udtStyle.PantsHemline = 0
                udtStyleText.PantsHemline = "None"
                PantHemBtns(udtStyle.PantsHemline).Checked = True
            End If
        Else
            ' At full length, the faced hem is re-enabled only for leg styles 1 or 2 and a figure
            ' that is not seated. Otherwise the button keeps its previous state.
            Select Case udtStyle.PantLegStyle
                Case 1, 2
                    If udtMeas.SeatedFigure = False Then PantHemBtns(1).Enabled = True 'Faced hem
            End Select
            PantLegStyleBtns(5).Enabled = True
        End If
    End Sub
    Friend Sub SetPantHemTreatmentOptions()
        ' The length text is converted with CInt, which throws on non-numeric text. Here that
        ' exception reaches the caller. The value is divided by dUnits and rounded to a whole
        ' number: for example, "75" with dUnits 2 gives 37.5, which rounds to 38.
        udtSetting.PantsFinLength = CInt(CInt(cmbLength.Text) / udtGlobal.dUnits)
        Call SetPantsHemlines()
    End Sub
    ''' <summary>
    ''' The skort panel switches between a wrap-shape choice and hemline choices. Turning it off
    ''' restores hemlines, restores waistlines for Classic and Hip Huggers, and resets the wrap
    ''' shape to Straight (1). Turning it on removes the same waistlines that
    ''' EnablePantWaistlinesByStyle removes for skorts and forces Waistband even during a load.
    ''' </summary>
    Friend Sub SetSkortOptions()
        Call AllFormSettings.EnableSkirtWrapShape(udtStyle.SkortPanel)
        If udtStyle.SkortPanel = False Then
            Call EnablePantsHemlines(True)
            Select Case udtStyleText.LStyle
                Case "Classic", "Hip Huggers"
                    Call EnableWaistlines(True)
            End Select
            udtStyle.SkirtWrapShape = 1
            udtStyleText.SkirtWrapShape = "Straight"
            WrapShapeBtns(udtStyle.SkirtWrapShape).Checked = True
        Else
            Call EnablePantsHemlines(False)
            WaistBtns(3).Enabled = False
            WaistBtns(5).Enabled = False
            WaistBtns(7).Enabled = False
            WaistBtns(9).Enabled = False
            WaistBtns(11).Enabled = False
            udtStyle.LWaist = 1
            udtStyleText.LWaistline = "Waistband"
            WaistBtns(udtStyle.LWaist).Checked = True
        End If
    End Sub

    ''' <summary>
    ''' Re-reads the finished length, disables every hem-treatment combo, and re-enables hem
    ''' circumference. It then enables only the controls for the current hemline code, filling a
    ''' zero setting with a default (cuff 1, godet height 5 and width 3, ruffle 5 or 2) before
    ''' displaying it. Exceptions, including non-numeric length text, go to GeneralError.
    ''' </summary>
    Friend Sub SetPantsHemlines()

        Try

            udtSetting.PantsFinLength = CInt(CInt(cmbLength.Text) / udtGlobal.dUnits)

            cmbGodetWidth.Enabled = False
            cmbGodetHeight.Enabled = False
            cmbRuffleWidth.Enabled = False
            cmbCuffWidth.Enabled = False
            cmbRuffleGathers.Enabled = False
            cmbHemCir.Enabled = True
            GodetStyleBtns(1).Enabled = False
            GodetStyleBtns(2).Enabled = False
            GodetStyleBtns(3).Enabled = False

            Select Case udtStyle.PantsHemline
                Case 1
                    ' Hemline 1 matches the button that SetPantLegStyleByInseam labels as the
                    ' faced hem. It forces the "Pant" length and replaces leg styles 3 to 5 with
                    ' Slim Cut, consistent with the faced hem being enabled only for leg styles 1
                    ' and 2.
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
                    ' Hem circumference is disabled after SetPantLengthOptions, so it is off when
                    ' this method returns.
                    cmbHemCir.Enabled = False
                Case 2, 14
                    cmbCuffWidth.Enabled = True
                    ' Cuffs use a width of 1 when none is set, so the combo never shows zero for
                    ' this hemline.
                    If udtSetting.PantCuffWidth = 0 Then udtSetting.PantCuffWidth = 1
                    cmbCuffWidth.Text = Math.Round(udtSetting.PantCuffWidth * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
                Case 3
                    GodetStyleBtns(1).Enabled = True
                    GodetStyleBtns(2).Enabled = True
                    GodetStyleBtns(3).Enabled = True
                    cmbGodetWidth.Enabled = True
                    cmbGodetHeight.Enabled = True
                    ' Godets get a height of 5 and a width of 3 when unset, and the three godet
                    ' style buttons become available.
                    If udtSetting.GodetHeight = 0 Then udtSetting.GodetHeight = 5
                    If udtSetting.GodetWidth = 0 Then udtSetting.GodetWidth = 3
                    cmbGodetHeight.Text = Math.Round(udtSetting.GodetHeight * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
                    cmbGodetWidth.Text = Math.Round(udtSetting.GodetWidth * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
                Case 4
                    cmbRuffleWidth.Enabled = True
                    If udtSetting.RuffleWidth = 0 Then udtSetting.RuffleWidth = 5
                    cmbRuffleWidth.Text = Math.Round(udtSetting.RuffleWidth * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
                Case 5
                    cmbCuffWidth.Enabled = True
                    If udtSetting.PantCuffWidth = 0 Then udtSetting.PantCuffWidth = 1
                    cmbCuffWidth.Text = Math.Round(udtSetting.PantCuffWidth * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
                Case 6
                    cmbRuffleWidth.Enabled = True
                    cmbRuffleGathers.Enabled = True
                    ' Unlike case 4, the ruffle combo text is refreshed only when the default is
                    ' filled in, so an existing width stays as it is displayed.
                    If udtSetting.RuffleWidth = 0 Then
                        udtSetting.RuffleWidth = 5
                        cmbRuffleWidth.Text = Math.Round(udtSetting.RuffleWidth * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
                    End If
                Case 7, 8
                    ' The ruffle width stays locked here, but a zero width still becomes 2 and is
                    ' displayed.
                    cmbRuffleWidth.Enabled = False
                    If udtSetting.RuffleWidth = 0 Then
                        udtSetting.RuffleWidth = 2
                        cmbRuffleWidth.Text = Math.Round(udtSetting.RuffleWidth * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
                    End If
                Case 9, 10, 11
                    ' These codes only unlock the ruffle width and do not fill in a default.
                    cmbRuffleWidth.Enabled = True
            End Select

        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod.Name
            Call GeneralError(sProcName, ex)
            Exit Sub
        End Try
    End Sub

    ''' <summary>
    ''' Baseline for every pant style: most measurement combos are enabled and the hem-extra combos
    ''' disabled, the skort panel is cleared, and the wild cut is allowed. Later style passes
    ''' disable from here.
    ''' </summary>
    Friend Sub EnablePantStyleSettings()
        Call AllFormSettings.EnableSkirtWrapShape(False)

        ' A crotch cut of 0 is treated as unset and becomes 1.
        If udtStyle.CrotchCut = 0 Then udtStyle.CrotchCut = 1

        cmbCfDrop.Enabled = True
        cmbCbDrop.Enabled = True
        cmbSsDrop.Enabled = True
        'Set default waist drops
        If gbLoadStyle = False Then Call ResetWaistDropCombos(udtDefault.CfDrop, udtDefault.CbDrop, udtDefault.SsDrop)

        cmbSsMove.Enabled = True
        ' Outside a load the side-seam move takes its default. The combo is refreshed from
        ' udtSetting in either case, so a loaded value is displayed too.
        If gbLoadStyle = False Then udtSetting.SSMove = udtDefault.SSMove
        cmbSsMove.Text = Math.Round(udtSetting.SSMove * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString

        chkSkortPanel.Enabled = False
        chkSkortPanel.Checked = False
        udtStyle.SkortPanel = False
        chkWildCut.Enabled = True
        cmbHemWidth.Enabled = True
        cmbFacings.Enabled = False
        cmbWaistEase.Enabled = True
        cmbHipEase.Enabled = True
        cmbCrotchEase.Enabled = True
        cmbLowWaist.Enabled = True
        cmbHipDepth.Enabled = True
        cmbHipShape.Enabled = True
        cmbFCrotchExt.Enabled = True
        cmbBCrotchExt.Enabled = True
        cmbLength.Enabled = True
        cmbHemCir.Enabled = True
        cmbKneeDepth.Enabled = True
        cmbKneeWidth.Enabled = True
        cmbFLDartLength.Enabled = True
        cmbBLDartLength.Enabled = True
        cmbPantFlare.Enabled = False
        cmbCuffWidth.Enabled = False
        cmbRuffleWidth.Enabled = False
        cmbGodetHeight.Enabled = False
        cmbPanelWidth.Enabled = False
        cmbPleatWidth.Enabled = False
        cmbLYokeDepth.Enabled = False
    End Sub

    ''' <summary>
    ''' Adjusts waistline and closure availability for the waist fit code: 1 is fitted, 2 is
    ''' unfitted, and anything else is handled by the last branch. Only the last branch makes
    ''' closure 0 selectable.
    ''' </summary>
    Friend Sub SetPantsWaistFitOptions()

        Select Case udtStyle.WaistFit
            Case 1 'Fitted
                WaistBtns(3).Enabled = True
                WaistBtns(1).Enabled = True
                WaistBtns(10).Enabled = True
                WaistBtns(2).Enabled = True
                WaistBtns(5).Enabled = True
                WaistBtns(12).Enabled = True
                LClosureBtns(0).Enabled = False
                LClosureBtns(15).Enabled = False
                ' Both fitted and unfitted fits disable closure 15, and a stored 15 becomes 0.
                Select Case udtStyle.LClosure
                    Case 0, 15
                        udtStyle.LClosure = 0
                        udtStyleText.LClosure = "No Closure"
                        LClosureBtns(udtStyle.LClosure).Checked = True
                End Select
                cmbWaistEase.Enabled = True
            Case 2 'Unfitted
                WaistBtns(3).Enabled = True
                WaistBtns(10).Enabled = True
                WaistBtns(12).Enabled = True
                WaistBtns(1).Enabled = False
                WaistBtns(2).Enabled = False
                WaistBtns(5).Enabled = False
                LClosureBtns(0).Enabled = False
                LClosureBtns(15).Enabled = False
                Select Case udtStyle.LClosure
                    Case 0, 15
                        udtStyle.LClosure = 0
                        udtStyleText.LClosure = "No Closure"
                        LClosureBtns(udtStyle.LClosure).Checked = True
                End Select

                ' Unfitted removes waist codes 1, 2 and 5. Any of them moves to code 3, with its
                ' text set to "Casing".
                Select Case udtStyle.LWaist
                    Case 1, 2, 5
                        udtStyle.LWaist = 3
                        udtStyleText.LWaistline = "Casing"
                        WaistBtns(udtStyle.LWaist).Checked = True
                End Select
            Case Else
                LClosureBtns(0).Enabled = True
                WaistBtns(1).Enabled = False
                WaistBtns(2).Enabled = False
                WaistBtns(5).Enabled = False
                Select Case udtStyle.LWaist
                    Case 1, 2, 5
                        udtStyle.LWaist = 3
                        udtStyleText.LWaistline = "Casing"
                        WaistBtns(udtStyle.LWaist).Checked = True
                End Select
                ' For this fit, closure 15 is offered only with waist 3 and only for styles
                ' outside this list. Every other combination disables it and moves 15 to 0.
                Select Case udtStyle.LWaist
                    Case 3
                        Select Case udtStyleText.LStyle
                            Case "Contoured", "Side Panel", "No Sideseam", "Palazzo", "Yoked", "Stretch Yoke"
                                LClosureBtns(15).Enabled = False
                                Select Case udtStyle.LClosure
                                    Case 15
                                        udtStyle.LClosure = 0
                                        udtStyleText.LClosure = "No Closure"
                                        LClosureBtns(0).Checked = True
                                End Select
                            Case Else
                                LClosureBtns(15).Enabled = True
                        End Select
                    Case Else
                        LClosureBtns(15).Enabled = False
                        Select Case udtStyle.LClosure
                            Case 15
                                udtStyle.LClosure = 0
                                udtStyleText.LClosure = "No Closure"
                                LClosureBtns(0).Checked = True
                        End Select
                End Select

                ' Waist ease is disabled only in this branch. Fit 1 enables it, and fit 2 leaves
                ' it as it was.
                cmbWaistEase.Enabled = False
        End Select
    End Sub

End Module
