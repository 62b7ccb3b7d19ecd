''' <summary>
''' Adjusts the pattern form to the chosen upper style (udtStyleText.UStyle) and, for some choices,
''' the lower style (udtStyleText.LStyle). For each option group the code enables or disables
''' controls, overwrites the numeric code in udtStyle with its matching text in udtStyleText, and
''' can replace measurements in udtSetting. ResetPMB05Styles is the entry point and calls most of
''' the other procedures in a fixed order. EnablePMB05DressWaistLengthsByStyle,
''' EnablePanelStyleOptions and EnablePMB05YokeSeamStyles are not called from it. A common pattern
''' is to re-enable a group, then disable parts of it for listed styles, force the stored code to an
''' allowed value, and check the button array entry at that code's index. Several procedures catch
''' exceptions and pass their own name, found by reflection, to GeneralError, which skips the rest
''' of that procedure.
''' </summary>
Module modPMB05Navigation

    Friend Sub ResetPMB05Styles()

        ' The garment type code is set before any reset or enable call, so every later step runs
        ' with this value in place.
        giGarmentType = 16
        modResetCollections.ResetPMB05Options()
        modResetCollections.ResetPMB05Settings()
        modResetCollections.ResetCollectionsControls()
        modPMB05Navigation.EnablePMB05ArmShapeByStyle()
        modPMB05Navigation.EnablePMB05WaistFitByStyle()
        modPMB05Navigation.EnablePMB05HemTreatmentsByStyle()
        modCollectionsComboSettings.SetCollectionsComboShoulderLength()
        ' Each gbSet* flag skips only its own step when it is True, which leaves whatever that
        ' group currently holds untouched.
        If Not gbSetFrontDarts Then modCollectionsDartsNavigation.EnableCollectionsFrontDartsByStyle()
        If Not gbSetBackDarts Then modCollectionsDartsNavigation.EnableCollectionsBackDartsByStyle()
        If Not gbSetFrontNeck Then modPMB05ComponentsNavigation.EnablePMB05FrontNecklinesByStyle()
        If Not gbSetBackNeck Then modPMB05ComponentsNavigation.EnablePMB05BackNecklinesByStyle()
        If Not gbSetFrontClosure Then EnablePMB05FrontClosuresByStyle()
        If Not gbSetBackClosure Then EnablePMB05BackClosuresByStyle()
        modPMB05Navigation.EnablePMB05HemSweepByStyle()
        modCollectionsEnableControls.EnablePMB05BodiceStyleOptions()
        modPMB05Navigation.EnablePMB05PanelByStyle()
        modPMB05Navigation.EnablePMB05InsetPanelByStyle()
        EnablePMB05YokeStyles()
        modCollectionsEnableControls.EnablePMB05ControlsByStyle()

        ' Style defaults are applied only when not loading a saved style, so values read from a
        ' saved style are not overwritten by these per-style defaults.
        If Not gbLoadStyle Then modPMB05Navigation.InitialPMB05SettingsByStyle()

        ' The waist fit and dart setters run after the style defaults, so they see any values
        ' InitialPMB05SettingsByStyle has just written.
        modCollectionsEnableControls.SetCollectionsWaistFitOptions()
        modCollectionsDartsNavigation.SetCollectionsFrontDarts()
        modCollectionsDartsNavigation.SetCollectionsBackDarts()

        ' Only "Square Hemline Top" passes False to EnableCollectionsLengthOptions. Every other
        ' style, including an empty name, passes True.
        Select Case udtStyleText.UStyle
            Case "Square Hemline Top"
                modCollectionsEnableControls.EnableCollectionsLengthOptions(False)
            Case Else
                modCollectionsEnableControls.EnableCollectionsLengthOptions(True)
        End Select

    End Sub

    ''' <summary>
    ''' Applies per-style default measurements and combo states; ResetPMB05Styles calls it only when
    ''' gbLoadStyle is False. The shared combos are set to a baseline first, so a value left by the
    ''' previous style does not carry over unless the style's case sets it again.
    ''' </summary>
    Friend Sub InitialPMB05SettingsByStyle()
        Try

            ' The front dart length returns to its default before the Select, so only "Curved
            ' Yokes" keeps its 5 override.
            udtSetting.UFDartLength = udtDefault.UFDartLength

            ' The hem width combo is only ever enabled here, when SeamAll is above 0. At 0 or
            ' below it keeps its current state, and several cases below then disable it.
            If udtSetting.SeamAll > 0 Then cmbHemWidth.Enabled = True
            cmbLength.Enabled = True
            cmbPleatWidth.Enabled = False
            cmbFYokeDepth.Enabled = False
            ' Trim options start disabled; only the "Flapper" case turns them back on.
            modPMB05Components.EnableTrimOptions(False)
            Select Case udtStyleText.UStyle

                Case "Curved Yokes"
                    udtSetting.UFDartLength = 5#
                    udtSetting.FNeckDepth = 3#
                    cmbHemWidth.Enabled = False
                Case "Deep Vee"
                    ' The lower yoke depth is raised to at least the hip depth and never lowered.
                    ' With HipDepth 9 and LYokeDepth 7 it becomes 9. With dUnits 2.5 the combo
                    ' then shows CInt(22.5) = 22, because CInt rounds halves to the even integer.
                    If udtSetting.LYokeDepth < udtSetting.HipDepth Then
                        udtSetting.LYokeDepth = udtSetting.HipDepth
                        cmbLYokeDepth.Text = CInt(udtSetting.LYokeDepth * udtGlobal.dUnits).ToString
                    End If
                Case "Diamond Chemise"
                    cmbHemWidth.Enabled = False
                Case "Diamond Insets"
                    udtSetting.GodetHeight = 6
                Case "Flapper"
                    ' The lower style is replaced and the skirt list selection is set to match, so
                    ' the list reflects "Trimmed" as soon as "Flapper" is chosen.
                    udtStyleText.LStyle = "Trimmed"
                    lstSkirtStyles.SelectedItem = udtStyleText.LStyle
                    modPMB05Components.EnableTrimOptions(True)
                Case "Kimono Yoke with Pleats"
                    cmbPleatWidth.Enabled = True
                    cmbFYokeDepth.Enabled = True
                Case "Oversized Kimono"
                    ' The sleeve hem circumference is the bicep measurement plus 1, so a bicep of
                    ' 11 gives 12.
                    udtSetting.SleeveHemCir = udtMeas.Bicep + 1
                Case "Pleated Crossover"
                    cmbPleatWidth.Enabled = True
                Case "Princess Pleats"
                    cmbPleatWidth.Enabled = True
                    cmbKickPleat.Enabled = True
                    cmbHipEase.Enabled = True
                    cmbHemWidth.Enabled = False
                Case "Princess with Inset Panel", "Square Hemline Top", "X Yoke"
                    cmbHemWidth.Enabled = False
                Case "Yoked with Placket", "Side Train"
                    ' Both styles get a fixed lower yoke depth of 8, whatever the hip depth is.
                    ' The combo shows CInt(8 * dUnits).
                    udtSetting.LYokeDepth = 8
                    cmbLYokeDepth.Text = CInt(udtSetting.LYokeDepth * udtGlobal.dUnits).ToString
            End Select

        Catch ex As Exception
            Dim ThisMethod As String = System.Reflection.MethodInfo.GetCurrentMethod.Name
            Call GeneralError(ThisMethod, ex)
        End Try
    End Sub

    ''' <summary>
    ''' bEnable starts False, so yoke buttons 2 and 3 are disabled for every style except "Yoked
    ''' with Shirring". Their checked state is not changed here.
    ''' </summary>
    Friend Sub EnablePMB05YokeStyles()

        Dim bEnable As Boolean
        Select Case udtStyleText.UStyle
            Case "Yoked with Shirring"
                bEnable = True
        End Select

        YokeStyleBtns(2).Enabled = bEnable
        YokeStyleBtns(3).Enabled = bEnable

    End Sub

    Friend Sub EnablePMB05HemTreatmentsByStyle()
        Select Case udtStyleText.UStyle
            ' The listed styles lock the hem treatment group and force treatment 0 with the text
            ' "None". Any other style re-enables the group and keeps its current choice.
            Case "Asymmetry 1", "Crossover 1", "Crossover 2", "Kimono Yoke with Pleats", "Mondrian 1", "Mondrian 2", "Rectangles 1", "Square Hemline Top", "Princess Pleats", "Princess with Inset Panel", "Stepped Inset Panel"
                modCollectionsEnableFormSettings.EnableCollectionsHemTreatment(False)
                udtStyle.HemlineTreatment = 0
                udtStyleText.HemlineTreatment = "None"
                ' HemBtns is indexed by the treatment code, so the button checked is always the
                ' one matching the stored value.
                HemBtns(udtStyle.HemlineTreatment).Checked = True
            Case Else
                modCollectionsEnableFormSettings.EnableCollectionsHemTreatment(True)
        End Select
    End Sub

    Friend Sub EnablePMB05HemSweepByStyle()
        Try

            ' Sweep buttons 1 and 2 are re-enabled first so that a lock from an earlier style does
            ' not carry over to styles that take no case below.
            HemSweepBtns(1).Enabled = True
            HemSweepBtns(2).Enabled = True

            Select Case udtStyleText.UStyle

                ' Both yoke styles force sweep code 2 ("Flared"), lock buttons 1 and 2, and
                ' disable hip ease and hip depth while flare stays editable.
                Case "X Yoke", "Curved Yokes"
                    HemSweepBtns(1).Enabled = False
                    HemSweepBtns(2).Enabled = False
                    udtStyle.HemlineSweep = 2
                    udtStyleText.HemlineSweep = "Flared"
                    HemSweepBtns(udtStyle.HemlineSweep).Checked = True
                    cmbHipEase.Enabled = False
                    cmbHipDepth.Enabled = False
                    cmbFlare.Enabled = True

                ' Same forced Flared sweep as the yoke case, but hip ease and hip depth stay
                ' enabled here.
                Case "Princess with Inset Panel"
                    HemSweepBtns(1).Enabled = False
                    HemSweepBtns(2).Enabled = False
                    udtStyle.HemlineSweep = 2
                    udtStyleText.HemlineSweep = "Flared"
                    HemSweepBtns(udtStyle.HemlineSweep).Checked = True
                    cmbHipEase.Enabled = True
                    cmbHipDepth.Enabled = True
                    cmbFlare.Enabled = True

                ' For these styles the sweep buttons are locked and a Flared (2) sweep is
                ' downgraded to Straight (1). A sweep already at 1 or 0 is left as it is.
                Case "Princess Pleats", "Diamond Insets", "Teardrop Insets", "Chevron", "Deep Vee", "Yoked with Placket", "Pleated Crossover", "Diamond Chemise", "Pie Wedge Top", "Kimono Yoke with Pleats", "Oversized Kimono", "Square Hemline Top"
                    HemSweepBtns(1).Enabled = False
                    HemSweepBtns(2).Enabled = False
                    ' Hip ease and depth follow the waist fit code: code 2 disables them and any
                    ' other code enables them.
                    Select Case udtStyle.WaistFit
                        Case 2
                            cmbHipEase.Enabled = False
                            cmbHipDepth.Enabled = False
                        Case Else
                            cmbHipEase.Enabled = True
                            cmbHipDepth.Enabled = True
                    End Select
                    If udtStyle.HemlineSweep = 2 Then
                        udtStyle.HemlineSweep = 1
                        udtStyleText.HemlineSweep = "Straight"
                        HemSweepBtns(udtStyle.HemlineSweep).Checked = True
                    End If

                ' This group matches the one above, except that hip ease and depth are always
                ' enabled whatever the waist fit.
                Case "Gathered Side", "Godet Insert", "Inverted Yoke", "Eight Panel", "Scoop and Swoop"
                    HemSweepBtns(1).Enabled = False
                    HemSweepBtns(2).Enabled = False
                    cmbHipEase.Enabled = True
                    cmbHipDepth.Enabled = True
                    If udtStyle.HemlineSweep = 2 Then
                        udtStyle.HemlineSweep = 1
                        udtStyleText.HemlineSweep = "Straight"
                        HemSweepBtns(udtStyle.HemlineSweep).Checked = True
                    End If

            End Select

        Catch ex As Exception
            Dim ThisMethod As String = System.Reflection.MethodInfo.GetCurrentMethod.Name
            Call GeneralError(ThisMethod, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Adjusts front closure availability, first by upper style and then by lower style. The
    ''' lower-style pass runs second, so it can override what the upper-style pass allowed.
    ''' </summary>
    Friend Sub EnablePMB05FrontClosuresByStyle()
        Try

            Select Case udtStyleText.UStyle

                Case "Square Hemline Top"
                    ' Only closure button 5 is disabled, and a stored 5 is moved to 0; other
                    ' closures stay as chosen.
                    UClosureBtns(5).Enabled = False
                    If udtStyle.UClosure = 5 Then
                        udtStyle.UClosure = 0
                        udtStyleText.UClosure = "No Closure"
                    End If

                Case "Pie Wedge Top"
                    modCollectionsEnableFormSettings.EnableCollectionsFrontClosures(False)
                    udtStyle.UClosure = 15
                    udtStyleText.UClosure = "No Closure"

                Case "Yoked with Shirring", "Curved Yokes", "Diamond Insets", "Yoked with Placket", "Pleated Crossover", "Scoop and Swoop", "X Yoke", "Diamond Chemise", "Teardrop Insets", "Chevron", "Deep Vee", "Deep Plunge", "Kimono Yoke with Pleats", "Oversized Kimono"
                    modCollectionsEnableFormSettings.EnableCollectionsFrontClosures(False)
                    udtStyle.UClosure = 0
                    udtStyleText.UClosure = "No Closure"

                Case Else
                    modCollectionsEnableFormSettings.EnableCollectionsFrontClosures(True)

            End Select

            ' "Stepped Yoke" disables buttons 1 and 2 and always forces closure 0, even when the
            ' chosen closure was allowed. "Flounced" disables the whole group.
            Select Case udtStyleText.LStyle
                Case "Stepped Yoke"
                    UClosureBtns(1).Enabled = False
                    UClosureBtns(2).Enabled = False
                    udtStyle.UClosure = 0
                    udtStyleText.UClosure = "No Closure"
                Case "Flounced"
                    modCollectionsEnableFormSettings.EnableCollectionsFrontClosures(False)
                    udtStyle.UClosure = 0
                    udtStyleText.UClosure = "No Closure"
            End Select

            ' The final code is used as the index, so any value stored above must be a valid index
            ' in UClosureBtns, or GeneralError is called.
            UClosureBtns(udtStyle.UClosure).Checked = True

        Catch ex As Exception
            Dim ThisMethod As String = System.Reflection.MethodInfo.GetCurrentMethod.Name
            Call GeneralError(ThisMethod, ex)
        End Try
    End Sub

    ''' <summary>
    ''' The whole back closure group is enabled first, and then the upper and lower style passes
    ''' narrow it.
    ''' </summary>
    Friend Sub EnablePMB05BackClosuresByStyle()
        Try

            modCollectionsEnableFormSettings.EnableCollectionsBackClosures(True)
            Select Case udtStyleText.UStyle

                ' Button 0 is disabled, and a stored 0 becomes 1 ("Back Zipper"); other choices
                ' are kept.
                Case "Yoked with Shirring", "Curved Yokes", "X Yoke", "Diamond Chemise", "Teardrop Insets", "Deep Vee", "Deep Plunge", "Pie Wedge Top", "Princess with Inset Panel"
                    BClosureBtns(0).Enabled = False
                    If udtStyle.BClosure = 0 Then
                        udtStyle.BClosure = 1
                        udtStyleText.BClosure = "Back Zipper"
                    End If

                Case "Square Hemline Top", "Kimono Yoke with Pleats", "Oversized Kimono", "Pleated Crossover", "Scoop and Swoop"
                    ' The group is disabled but the stored back closure is not changed.
                    modCollectionsEnableFormSettings.EnableCollectionsBackClosures(False)

                Case Else
                    ' Every unlisted style forces back closure 1, replacing any earlier choice.
                    udtStyle.BClosure = 1
                    udtStyleText.BClosure = "Back Zipper"

            End Select

            ' This pass runs after the upper-style pass. For example, with UStyle "Deep Vee",
            ' LStyle "Stepped Yoke" and BClosure 3, the first pass leaves 3, then "Stepped Yoke"
            ' disables button 3 and moves the value to 1.
            Select Case udtStyleText.LStyle
                Case "Zig Zag Yoke"
                    BClosureBtns(0).Enabled = False
                    If udtStyle.BClosure = 0 Then
                        udtStyle.BClosure = 1
                        udtStyleText.BClosure = "Back Zipper"
                    End If
                Case "Stepped Yoke"
                    BClosureBtns(3).Enabled = False
                    If udtStyle.BClosure = 3 Then
                        udtStyle.BClosure = 1
                        udtStyleText.BClosure = "Back Zipper"
                    End If
                Case "Flounced"
                    modCollectionsEnableFormSettings.EnableCollectionsBackClosures(False)
                    udtStyle.BClosure = 1
                    udtStyleText.BClosure = "Back Zipper"
            End Select

            ' The final back closure code picks the button to check, so it must be a valid index
            ' in BClosureBtns.
            BClosureBtns(udtStyle.BClosure).Checked = True

        Catch ex As Exception
            Dim ThisMethod As String = System.Reflection.MethodInfo.GetCurrentMethod.Name
            Call GeneralError(ThisMethod, ex)
        End Try
    End Sub

    ''' <summary>
    ''' bEnable stays False except for "Princess with Inset Panel", so inset buttons 1 to 3 are
    ''' enabled only for that style and their checked state is not touched.
    ''' </summary>
    Friend Sub EnablePMB05InsetPanelByStyle()

        Dim bEnable As Boolean
        Select Case udtStyleText.UStyle
            Case "Princess with Inset Panel"
                bEnable = True
        End Select

        InsetBtns(1).Enabled = bEnable
        InsetBtns(2).Enabled = bEnable
        InsetBtns(3).Enabled = bEnable

    End Sub

    ''' <summary>
    ''' All three combos are disabled, and then at most one is enabled from the inset panel code: 1
    ''' enables flare, 2 gathers, 3 pleat width. Any other code leaves all three disabled.
    ''' </summary>
    Friend Sub EnablePanelStyleOptions()
        cmbFlare.Enabled = False
        cmbSkirtGathers.Enabled = False
        cmbPleatWidth.Enabled = False
        Select Case udtStyle.InsetPanel
            Case 1
                cmbFlare.Enabled = True
            Case 2
                cmbSkirtGathers.Enabled = True
            Case 3
                cmbPleatWidth.Enabled = True
        End Select
    End Sub

    ''' <summary>
    ''' Panel buttons depend on the lower style, not the upper style.
    ''' </summary>
    Friend Sub EnablePMB05PanelByStyle()
        Dim bEnable As Boolean
        Try

            ' bEnable is never assigned, so these three lines always disable buttons 1 to 3 before
            ' the per-style cases enable a subset.
            PanelBtns(1).Enabled = bEnable
            PanelBtns(2).Enabled = bEnable
            PanelBtns(3).Enabled = bEnable
            Select Case udtStyleText.LStyle

                Case "Double U Yoke", "Stepped Panel"
                    PanelBtns(2).Enabled = True
                    PanelBtns(3).Enabled = True
                    ' Only buttons 2 and 3 are offered here, so a stored 1 moves to 2
                    ' ("Scalloped") and that button is checked. A 2 or 3 keeps its current checked
                    ' state.
                    If udtStyle.PanelStyle = 1 Then
                        udtStyle.PanelStyle = 2
                        udtStyleText.PanelStyle = "Scalloped"
                        PanelBtns(udtStyle.PanelStyle).Checked = True
                    End If

                Case "Godet Insert", "Eight Panel"
                    PanelBtns(1).Enabled = True
                    PanelBtns(2).Enabled = True
                    ' Only buttons 1 and 2 are offered here, so a stored 3 moves to 1 ("Pointed");
                    ' other values are kept.
                    If udtStyle.PanelStyle = 3 Then
                        udtStyle.PanelStyle = 1
                        udtStyleText.PanelStyle = "Pointed"
                        PanelBtns(udtStyle.PanelStyle).Checked = True
                    End If

                Case "Side Inset Panel"
                    PanelBtns(1).Enabled = True
                    PanelBtns(2).Enabled = True
                    PanelBtns(3).Enabled = True

            End Select


        Catch ex As Exception
            Dim ThisMethod As String = System.Reflection.MethodInfo.GetCurrentMethod.Name
            Call GeneralError(ThisMethod, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Not called from ResetPMB05Styles. Waist length buttons 0 and 4 are enabled only for the five
    ''' listed styles. Every other style disables them and forces length 0 ("No Waistline").
    ''' </summary>
    Friend Sub EnablePMB05DressWaistLengthsByStyle()
        Try

            Select Case udtStyleText.UStyle
                Case "Diamond Insets", "Flapper", "Teardrop Insets", "Camisole", "Pie Wedge Top"
                    ULengthBtns(0).Enabled = True
                    ULengthBtns(4).Enabled = True
                Case Else
                    ULengthBtns(0).Enabled = False
                    ULengthBtns(4).Enabled = False
                    udtStyle.ULength = 0
                    udtStyleText.ULength = "No Waistline"
            End Select
            ' The button matching the final length code is checked. The skirt list is reloaded
            ' only after that, and only if nothing above has thrown.
            ULengthBtns(udtStyle.ULength).Checked = True
            LoadPMB05SkirtStylesListBox()

        Catch ex As Exception
            Dim ThisMethod As String = System.Reflection.MethodInfo.GetCurrentMethod.Name
            Call GeneralError(ThisMethod, ex)
        End Try
    End Sub

    ''' <summary>
    ''' The shoulder length, height and point combos and the armhole combo are re-enabled first, so
    ''' styles with no case keep them editable. The side arm, waist and hip point combos are not in
    ''' this re-enable step.
    ''' </summary>
    Friend Sub EnablePMB05ArmShapeByStyle()
        Try

            cmbShoulderLength.Enabled = True
            cmbShoulderHeight.Enabled = True
            cmbShoulderPoint.Enabled = True
            cmbArmhole.Enabled = True
            Select Case udtStyleText.UStyle

                Case "Chevron", "Curved Yokes", "X Yoke", "Deep Vee", "Diamond Chemise", "Pie Wedge Top", "Pleated Crossover", "Yoked with Shirring", "Yoked with Placket"
                    AllFormSettings.EnableArmShape(True)
                    ' Not binds tighter than And, so this reads as (Not gbLoadStyle) And
                    ' gbResetShoulderLength. Shoulder length returns to its default only when not
                    ' loading a style and the reset flag is set.
                    If Not gbLoadStyle And gbResetShoulderLength Then
                        udtStyle.ArmholeType = 1
                        udtSetting.ShoulderLength = udtDefault.ShoulderLength
                        cmbShoulderLength.Text = RoundNum(udtSetting.ShoulderLength * udtGlobal.dUnits).ToString
                    End If

                Case "Gathered Side", "Flapper", "Diamond Insets", "Teardrop Insets"
                    ' For these styles the silhouette code decides the arm treatment. Code 2 gives
                    ' a dolman sleeve with every shoulder and side point zeroed and locked. Codes
                    ' 3 and 4 pick armhole types 11 and 10 with no sleeve. Any other code uses
                    ' armhole 1 and may reset shoulder length.
                    Select Case udtStyle.Silhouette
                        Case 2
                            udtStyle.ArmholeType = 7
                            udtStyle.SleeveStyle = 22
                            udtStyleText.SleeveStyle = "Dolman"
                            AllFormSettings.EnableArmShape(False)
                            cmbShoulderLength.Enabled = False
                            ' Each zeroed measurement sets both the combo text and the udtSetting
                            ' field, so the form and the stored setting agree at 0.
                            cmbShoulderLength.Text = "0"
                            udtSetting.ShoulderLength = 0
                            cmbShoulderHeight.Enabled = False
                            cmbShoulderHeight.Text = "0"
                            udtSetting.ShoulderHeight = 0
                            cmbShoulderPoint.Enabled = False
                            cmbShoulderPoint.Text = "0"
                            udtSetting.ShoulderPoint = 0
                            cmbSideArmPoint.Enabled = False
                            cmbSideArmPoint.Text = "0"
                            udtSetting.SideArmPoint = 0
                            cmbSideWaistPoint.Enabled = False
                            cmbSideWaistPoint.Text = "0"
                            udtSetting.SideWaistPoint = 0
                        Case 3
                            AllFormSettings.EnableArmShape(True)
                            udtStyle.ArmholeType = 11
                            udtStyle.SleeveStyle = 0
                            udtStyleText.SleeveStyle = "No Sleeve"
                            cmbArmhole.Enabled = True
                        Case 4
                            AllFormSettings.EnableArmShape(True)
                            cmbArmhole.Enabled = True
                            udtStyle.ArmholeType = 10
                            udtStyle.SleeveStyle = 0
                            udtStyleText.SleeveStyle = "No Sleeve"
                        Case Else
                            udtStyle.ArmholeType = 1
                            udtStyle.SleeveStyle = 0
                            udtStyleText.SleeveStyle = "No Sleeve"
                            AllFormSettings.EnableArmShape(True)
                            If Not gbLoadStyle And gbResetShoulderLength Then
                                udtStyle.ArmholeType = 1
                                udtSetting.ShoulderLength = udtDefault.ShoulderLength
                                cmbShoulderLength.Text = RoundNum(udtSetting.ShoulderLength * udtGlobal.dUnits).ToString
                            End If
                    End Select

                Case "Princess with Inset Panel"
                    ' Only the side arm, waist and hip points are zeroed. The shoulder combos keep
                    ' the enabled state set at the top.
                    udtStyle.ArmholeType = 10
                    udtStyle.SleeveStyle = 0
                    udtStyleText.SleeveStyle = "No Sleeve"
                    AllFormSettings.EnableArmShape(False)
                    cmbSideArmPoint.Enabled = False
                    cmbSideArmPoint.Text = "0"
                    udtSetting.SideArmPoint = 0
                    cmbSideWaistPoint.Enabled = False
                    cmbSideWaistPoint.Text = "0"
                    udtSetting.SideWaistPoint = 0
                    cmbSideHipPoint.Enabled = False
                    cmbSideHipPoint.Text = "0"
                    udtSetting.SideHipPoint = 0

                Case "Kimono Yoke with Pleats", "Oversized Kimono"
                    ' Both kimono styles force a dolman sleeve with armhole type 7. Armdrop, all
                    ' shoulder measurements and all side points are zeroed and locked.
                    udtStyle.ArmholeType = 7
                    udtStyle.SleeveStyle = 22
                    udtStyleText.SleeveStyle = "Dolman"
                    AllFormSettings.EnableArmShape(False)
                    cmbArmhole.Enabled = False
                    cmbArmhole.Text = "0"
                    udtSetting.Armdrop = 0
                    cmbShoulderLength.Enabled = False
                    cmbShoulderLength.Text = "0"
                    udtSetting.ShoulderLength = 0
                    cmbShoulderHeight.Enabled = False
                    cmbShoulderHeight.Text = "0"
                    udtSetting.ShoulderHeight = 0
                    cmbShoulderPoint.Enabled = False
                    cmbShoulderPoint.Text = "0"
                    udtSetting.ShoulderPoint = 0
                    cmbSideArmPoint.Enabled = False
                    cmbSideArmPoint.Text = "0"
                    udtSetting.SideArmPoint = 0
                    cmbSideWaistPoint.Enabled = False
                    cmbSideWaistPoint.Text = "0"
                    udtSetting.SideWaistPoint = 0
                    cmbSideHipPoint.Enabled = False
                    cmbSideHipPoint.Text = "0"
                    udtSetting.SideHipPoint = 0

                Case "Princess Pleats", "Square Hemline Top"
                    ' Sleeveless with armhole type 0. The same full set of armhole, shoulder and
                    ' side point values as the kimono case is zeroed and locked.
                    udtStyle.ArmholeType = 0
                    udtStyle.SleeveStyle = 0
                    udtStyleText.SleeveStyle = "No Sleeve"
                    AllFormSettings.EnableArmShape(False)
                    cmbArmhole.Enabled = False
                    cmbArmhole.Text = "0"
                    udtSetting.Armdrop = 0
                    cmbShoulderLength.Enabled = False
                    cmbShoulderLength.Text = "0"
                    udtSetting.ShoulderLength = 0
                    cmbShoulderHeight.Enabled = False
                    cmbShoulderHeight.Text = "0"
                    udtSetting.ShoulderHeight = 0
                    cmbShoulderPoint.Enabled = False
                    cmbShoulderPoint.Text = "0"
                    udtSetting.ShoulderPoint = 0
                    cmbSideArmPoint.Enabled = False
                    cmbSideArmPoint.Text = "0"
                    udtSetting.SideArmPoint = 0
                    cmbSideWaistPoint.Enabled = False
                    cmbSideWaistPoint.Text = "0"
                    udtSetting.SideWaistPoint = 0
                    cmbSideHipPoint.Enabled = False
                    cmbSideHipPoint.Text = "0"
                    udtSetting.SideHipPoint = 0


                Case "Camisole"
                    ' Only the three shoulder measurements are zeroed. The armhole combo stays
                    ' enabled and the side points are not touched.
                    udtStyle.ArmholeType = 0
                    udtStyle.SleeveStyle = 0
                    udtStyleText.SleeveStyle = "No Sleeve"
                    AllFormSettings.EnableArmShape(False)
                    cmbShoulderLength.Enabled = False
                    cmbShoulderLength.Text = "0"
                    udtSetting.ShoulderLength = 0
                    cmbShoulderHeight.Enabled = False
                    cmbShoulderHeight.Text = "0"
                    udtSetting.ShoulderHeight = 0
                    cmbShoulderPoint.Enabled = False
                    cmbShoulderPoint.Text = "0"
                    udtSetting.ShoulderPoint = 0

                Case "Deep Plunge"
                    ' Like "Camisole", but the armhole type is 11 and armdrop is also zeroed and
                    ' locked.
                    udtStyle.ArmholeType = 11
                    udtStyle.SleeveStyle = 0
                    udtStyleText.SleeveStyle = "No Sleeve"
                    AllFormSettings.EnableArmShape(False)
                    cmbShoulderLength.Enabled = False
                    cmbShoulderLength.Text = "0"
                    udtSetting.ShoulderLength = 0
                    cmbShoulderHeight.Enabled = False
                    cmbShoulderHeight.Text = "0"
                    udtSetting.ShoulderHeight = 0
                    cmbShoulderPoint.Enabled = False
                    cmbShoulderPoint.Text = "0"
                    udtSetting.ShoulderPoint = 0
                    cmbArmhole.Enabled = False
                    cmbArmhole.Text = "0"
                    udtSetting.Armdrop = 0

                Case "Scoop and Swoop"
                    ' Armhole type 4 with arm shape controls enabled. No measurements are changed.
                    udtStyle.ArmholeType = 4
                    udtStyle.SleeveStyle = 0
                    udtStyleText.SleeveStyle = "No Sleeve"
                    AllFormSettings.EnableArmShape(True)

            End Select

        Catch ex As Exception
            Dim ThisMethod As String = System.Reflection.MethodInfo.GetCurrentMethod.Name
            Call GeneralError(ThisMethod, ex)
        End Try

    End Sub

    Friend Sub EnablePMB05WaistFitByStyle()
        Try

            Select Case udtStyleText.UStyle

                ' The listed styles lock waist fit and pass 2 as the fit value. Other styles
                ' unlock it and pass the current udtStyle.WaistFit. The waist ease combo follows
                ' the same enabled state.
                Case "Diamond Chemise", "Teardrop Insets", "Yoked with Shirring", "Diamond Insets", "Kimono Yoke with Pleats", "Oversized Kimono", "Princess with Inset Panel", "Gathered Side", "Yoked with Placket", "Chevron", "Square Hemline Top", "Curved Yokes", "Deep Plunge"
                    modCollectionsEnableFormSettings.EnableCollectionsWaistFit(False, 2)
                    cmbWaistEase.Enabled = False
                Case Else
                    modCollectionsEnableFormSettings.EnableCollectionsWaistFit(True, udtStyle.WaistFit)
                    cmbWaistEase.Enabled = True
            End Select

        Catch ex As Exception
            Dim ThisMethod As String = System.Reflection.MethodInfo.GetCurrentMethod.Name
            Call GeneralError(ThisMethod, ex)
        End Try
    End Sub


    ''' <summary>
    ''' Acts only for yoke codes 2 and 3, the same indexes as the yoke buttons that
    ''' EnablePMB05YokeStyles gates. Other codes change nothing and do not re-enable the front darts
    ''' list.
    ''' </summary>
    Friend Sub EnablePMB05YokeSeamStyles()
        Select Case udtStyle.YokeStyle
            Case 2, 3
                lstFrontDarts.Enabled = False
                udtStyle.FDarts = 0
                udtStyleText.FDarts = "No Darts"
                ' Front darts are forced to 0 ("No Darts") and selected in the list. Back darts
                ' keep their code, and their list selection is set again from the current text.
                lstFrontDarts.SelectedItem = udtStyleText.FDarts
                lstBackDarts.SelectedItem = udtStyleText.BDarts
        End Select
    End Sub

End Module
