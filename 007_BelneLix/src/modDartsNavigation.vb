' Keeps the dart-related controls consistent with the current garment choices. It enables or
' disables the front and back dart option buttons, the torso dart count buttons, the pleat
' checkboxes and the dart measurement combos, and resets choices that the current style, length,
' neckline or yoke no longer allows. All routines read and write shared module-level state
' (udtStyle codes, udtStyleText names, udtSetting values, giGarmentType) and the control arrays
' directly. SetFrontDartStyles and SetBackDartStyles are the entry points after a dart code
' changes; each raises its own gbSet flag and calls another section's refresh only while that
' section's flag is clear. The Enable…ByStyle routines narrow button groups by style name, then by
' length, neckline and yoke, with later steps overriding earlier ones. Several routines skip
' resetting the stored selection while gbLoadStyle is True, so a loaded style keeps its saved
' values.
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Controls

Module modDartsNavigation

    ''' <summary>
    ''' Refreshes every control that depends on the front dart code udtStyle.FDarts. gbSetFrontDarts
    ''' stays raised for the duration, so code that checks it, such as SetBackDartStyles, skips
    ''' calling back into the front-dart routines. Related sections (closures, necklines, back
    ''' darts, hem, waist fit, center extension, trains) are refreshed first, and the code-specific
    ''' rules below then override what those refreshes set.
    ''' </summary>
    Friend Sub SetFrontDartStyles()
        ' Holds the final enabled state of the front neckline list. Codes 12 and 6 clear it, and
        ' it is applied only after LoadFrontNecklinesByDartStyles at the end, so the list stays
        ' enabled while the rules below run and change the selection.
        Dim bFrontNeckEnabled As Boolean = True

        Try
            gbSetFrontDarts = True

            lstFNeckStyles.Enabled = True

            ' Each cross-section refresh runs only when that section's own gbSet flag is clear,
            ' which means that section is not the one currently driving this update.
            If gbSetFrontClosure = False Then
                EnableFrontClosuresByStyle()
            End If

            If gbSetFrontNeck = False Then
                EnableFrontNecklinesByStyle()
            End If

            If gbSetBackDarts = False Then
                EnableBackDartsByStyle()
            End If

            ' Garment type 5 skips hem shape, hem sweep, center extension and trains; waist fit is
            ' refreshed for every garment type.
            If gbSetHemShape = False And giGarmentType <> 5 Then
                EnableHemShapeByStyle()
            End If

            If giGarmentType <> 5 Then
                EnableHemSweepByStyle()
            End If

            EnableWaistFitByStyle()

            If giGarmentType <> 5 Then
                EnableCenterExtensionByStyle()
            End If

            If giGarmentType <> 5 Then
                EnableTrainsByStyle()
            End If


            ' Shoulder dart position is disabled and zeroed (both setting and combo text) when
            ' both dart codes are 0. It is enabled only for front codes 4, 8 and 13 or back codes
            ' 1, 4 and 5. Example: FDarts 0 with BDarts 3 matches neither list, so the combo is
            ' disabled with value 0.
            If (udtStyle.FDarts = 0 And udtStyle.BDarts = 0) Then
                cmbShoulderDartPos.Enabled = False
                udtSetting.ShoulderDartPos = 0
                cmbShoulderDartPos.Text = "0"
            Else
                If (udtStyle.FDarts = 4 Or udtStyle.FDarts = 8 Or udtStyle.FDarts = 13 Or
                  udtStyle.BDarts = 5 Or udtStyle.BDarts = 1 Or udtStyle.BDarts = 4) Then
                    cmbShoulderDartPos.Enabled = True
                Else
                    cmbShoulderDartPos.Enabled = False
                    udtSetting.ShoulderDartPos = 0
                    cmbShoulderDartPos.Text = "0"
                End If
            End If

            ' Both combos are re-enabled on every pass. Front code 13 disables the CF extension
            ' again further down, so this step must stay before the code-specific cases.
            cmbCfExtension.Enabled = True
            cmbHipEase.Enabled = True


            ' Applies only to garment type 3 with upper length code 3 or 4: front dress waist
            ' styles are disabled when FDarts is 13 and enabled for any other code.
            If giGarmentType = 3 Then
                Select Case udtStyle.ULength
                    Case 3, 4
                        Select Case udtStyle.FDarts
                            Case 13
                                AllFormSettings.EnableFrontDressWaistStyles(False)
                            Case Else
                                AllFormSettings.EnableFrontDressWaistStyles(True)
                        End Select
                End Select
            End If


            ' Code-specific rules. Most cases refresh torso darts unless the front is belted, and
            ' reset the front neckline when its code is on that case's incompatible list.
            Select Case udtStyle.FDarts
                Case 0
                    If udtStyle.BeltedFront = False Then
                        EnableFrontTorsoDartsByStyle()
                    End If
                Case 1, 2
                    ' With a front yoke, codes 1 and 2 force yoke style 1 ("Straight").
                    ' YokeStyleBtns is indexed by the yoke code, so the matching button is checked
                    ' to keep the UI in step with udtStyle and udtStyleText.
                    If udtStyle.FYoke = True Then
                        udtStyle.YokeStyle = 1
                        udtStyleText.YokeStyle = "Straight"
                        YokeStyleBtns(udtStyle.YokeStyle).Checked = True
                    End If
                    If udtStyle.BeltedFront = False Then
                        EnableFrontTorsoDartsByStyle()
                    End If
                Case 4
                    Select Case udtStyle.FNeckline
                        Case 4, 7, 8, 17, 19, 20, 22, 23, 24, 25, 33
                            ResetFrontNecklineOption()
                    End Select
                    If udtStyle.BeltedFront = False Then
                        EnableFrontTorsoDartsByStyle()
                    End If
                Case 5
                    Select Case udtStyle.FNeckline
                        Case 8, 19, 20, 24, 25, 33
                            ResetFrontNecklineOption()
                    End Select
                    If udtStyle.BeltedFront = False Then
                        EnableFrontTorsoDartsByStyle()
                    End If
                Case 7
                    ' Code 7 disables the whole front closure group and refreshes back closures
                    ' unless they are being set. It then re-enables only under-closure buttons 0
                    ' and 2.
                    EnableFrontClosures(False)

                    If gbSetBackClosure = False Then
                        EnableBackClosuresByStyle()
                    End If

                    If udtStyle.BeltedFront = False Then
                        EnableFrontTorsoDartsByStyle()
                    End If

                    UClosureBtns(0).Enabled = True
                    UClosureBtns(2).Enabled = True

                    ' Under-closure codes 3, 4 and 12 are not kept with front code 7; they fall
                    ' back to 0 ("No Closure") and button 0 is checked.
                    Select Case udtStyle.UClosure
                        Case 3, 4, 12
                            udtStyle.UClosure = 0
                            udtStyleText.UClosure = "No Closure"
                            UClosureBtns(udtStyle.UClosure).Checked = True
                    End Select

                    Select Case udtStyle.FNeckline
                        Case 1, 2, 3, 5, 6, 22, 23
                            ResetFrontNecklineOption()
                    End Select

                Case 8
                    If udtStyle.BeltedFront = False Then
                        EnableFrontTorsoDartsByStyle()
                    End If

                    Select Case udtStyle.FNeckline
                        Case 4, 7, 8, 17, 19, 20, 22, 23, 24, 25, 29, 33
                            ResetFrontNecklineOption()
                    End Select
                    ' The front closure is reset only if the neckline code is still 29 after the
                    ' neckline reset above.
                    If udtStyle.FNeckline = 29 Then
                        ResetFrontClosureOption()
                    End If
                    If udtStyle.FYoke = True Then
                        udtStyle.YokeStyle = 1
                        udtStyleText.YokeStyle = "Straight"
                        YokeStyleBtns(udtStyle.YokeStyle).Checked = True
                    End If

                Case 9
                    If udtStyle.BeltedFront = False Then
                        EnableFrontTorsoDartsByStyle()
                    End If

                    ' Neckline codes 21, 22, 26, 27 and 28 are listed with no action, so they keep
                    ' the current neckline just like any code not listed.
                    Select Case udtStyle.FNeckline
                        Case 8, 19, 20, 23, 24, 25, 29, 33
                            ResetFrontNecklineOption()
                        Case 21
                        Case 22
                        Case 26
                        Case 27
                        Case 28

                    End Select

                Case 13
                    ' Code 13 turns off hem shape and calls EnableFrontTorsoDarts(True, 0). That
                    ' call selects zero torso darts when not loading and, because FDarts is 13,
                    ' leaves at most torso buttons 0 and 2 usable. The CF extension is then
                    ' disabled and zeroed, overriding its enabling above.
                    AllFormSettings.EnableHemShape(False)
                    EnableFrontTorsoDarts(True, 0)

                    Select Case udtStyle.FNeckline
                        Case 4, 7, 8, 17, 19, 20, 22, 23, 24, 25, 29, 33
                            ResetFrontNecklineOption()
                    End Select
                    If udtStyle.FNeckline = 29 Then
                        ResetFrontClosureOption()
                    End If
                    cmbCfExtension.Enabled = False
                    udtSetting.CfExtension = 0
                    cmbCfExtension.Text = (0).ToString()

                Case 12

                    ' Code 12 fixes the neckline to code 1 ("Jewel") and the collar to 0 ("No
                    ' Collar"). It keeps the neckline list disabled once the list is reloaded at
                    ' the end; the collar list selection is synced after that reload.
                    bFrontNeckEnabled = False

                    udtStyle.FNeckline = 1
                    udtStyleText.FNeckline = "Jewel"
                    lstFNeckStyles.SelectedItem = udtStyleText.FNeckline

                    udtStyle.CollarStyle = 0
                    udtStyleText.CollarStyle = "No Collar"

                    If udtStyle.BeltedFront = False Then
                        EnableFrontTorsoDartsByStyle()
                    End If

                    If udtStyle.FNeckline = 29 Then
                        ResetFrontClosureOption()
                    End If

                Case 6
                    ' Code 6 only keeps the neckline list disabled; no other control is changed in
                    ' this case.
                    bFrontNeckEnabled = False

            End Select

            ' The measurement combos depend only on whether there are front darts: code 0 disables
            ' all five and zeroes the dart override, and any other code enables all five. This
            ' runs after the shoulder-dart rule above, so for any nonzero front code the shoulder
            ' dart position combo ends up enabled.
            Select Case udtStyle.FDarts
                Case 0
                    cmbDartOverride.Enabled = False
                    cmbBustCupAdj.Enabled = False
                    cmbDartPtHorz.Enabled = False
                    cmbDartPtVert.Enabled = False
                    cmbShoulderDartPos.Enabled = False
                    udtSetting.DartOverride = 0
                    cmbDartOverride.Text = "0"
                Case Else
                    cmbDartOverride.Enabled = True
                    cmbBustCupAdj.Enabled = True
                    cmbDartPtHorz.Enabled = True
                    cmbDartPtVert.Enabled = True
                    cmbShoulderDartPos.Enabled = True
            End Select

            ' Sleeve code 38 is not kept with front codes 9 or 13 or back codes 2 or 4. It falls
            ' back to 0 ("No Sleeve"), the list selection is synced and gdCapDiff is zeroed.
            If udtStyle.FDarts = 9 _
                Or udtStyle.FDarts = 13 _
                Or udtStyle.BDarts = 2 _
                Or udtStyle.BDarts = 4 Then
                If udtStyle.SleeveStyle = 38 Then
                    udtStyle.SleeveStyle = 0
                    udtStyleText.SleeveStyle = "No Sleeve"
                    lstSleeveStyles.SelectedItem = udtStyleText.SleeveStyle
                    gdCapDiff = 0
                End If
            End If

            ' The neckline list is reloaded after the neckline may have been forced above, and
            ' only then gets its final enabled state.
            LoadFrontNecklinesByDartStyles()
            lstFNeckStyles.Enabled = bFrontNeckEnabled
            lstCollarStyles.SelectedItem = udtStyleText.CollarStyle

            ' Cleared so that later refreshes from other sections can call into the front-dart
            ' routines again.
            gbSetFrontDarts = False

        Catch ex As Exception
            ' The routine's name is taken by reflection and passed with the exception to
            ' GeneralError; the exception is not rethrown.
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sProcName, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Back-side counterpart of SetFrontDartStyles, driven by udtStyle.BDarts. gbSetBackDarts stays
    ''' raised for the duration, and SetFrontDartStyles checks it before calling
    ''' EnableBackDartsByStyle. The front dart group is refreshed here only when gbSetFrontDarts is
    ''' clear.
    ''' </summary>
    Friend Sub SetBackDartStyles()

        Try

            gbSetBackDarts = True

            If giGarmentType <> 5 Then
                EnableCenterExtensionByStyle()
            End If

            If gbSetBackNeck = False Then
                EnableBackNecklinesByStyle()
            End If

            If gbSetFrontDarts = False Then
                EnableFrontDartsByStyle()
            End If

            ' Unlike the front routine, hem shape is refreshed here for every garment type,
            ' including type 5.
            If gbSetHemShape = False Then
                EnableHemShapeByStyle()
            End If


            EnableWaistFitByStyle()

            If giGarmentType <> 5 Then
                EnableTrainsByStyle()
            End If

            ' Same shoulder dart position rule as in SetFrontDartStyles. It depends on both the
            ' front and the back code, so a change on either side must reapply it.
            If (udtStyle.FDarts = 0 And udtStyle.BDarts = 0) Then
                cmbShoulderDartPos.Enabled = False
                udtSetting.ShoulderDartPos = 0
                cmbShoulderDartPos.Text = "0"
            Else
                If (udtStyle.FDarts = 4 Or udtStyle.FDarts = 8 Or udtStyle.FDarts = 13 Or
                  udtStyle.BDarts = 5 Or udtStyle.BDarts = 1 Or udtStyle.BDarts = 4) Then
                    cmbShoulderDartPos.Enabled = True
                Else
                    cmbShoulderDartPos.Enabled = False
                    udtSetting.ShoulderDartPos = 0
                    cmbShoulderDartPos.Text = "0"
                End If
            End If

            ' Back torso darts are refreshed before the code-specific cases; code 4 then overrides
            ' this by calling EnableBackTorsoDarts directly.
            EnableBackTorsoDartsByStyle()

            ' There is no garment-type check here: for upper length code 3 or 4, back dress waist
            ' styles are disabled only when BDarts is 4.
            Select Case udtStyle.ULength
                Case 3, 4
                    Select Case udtStyle.BDarts
                        Case 4
                            AllFormSettings.EnableBackDressWaistStyles(False)
                        Case Else
                            AllFormSettings.EnableBackDressWaistStyles(True)
                    End Select
            End Select


            Select Case udtStyle.BDarts
                Case 1
                    If udtStyle.BYoke = True Then
                        udtStyle.YokeStyle = 1
                        udtStyleText.YokeStyle = "Straight"
                        YokeStyleBtns(udtStyle.YokeStyle).Checked = True
                    End If

                Case 3

                    ' Code 3 disables the back neckline group and the hem shape.
                    EnableBackNecklines(False)
                    AllFormSettings.EnableHemShape(False)

                Case 4
                    ' Code 4 selects zero back torso darts when not loading; EnableBackTorsoDarts
                    ' then leaves at most buttons 0 and 2 usable. It also disables waist fit with
                    ' argument 1. For garment types other than 5 it turns off hem shape, zeroes
                    ' and disables the CB extension and blocks train button 1.
                    EnableBackTorsoDarts(True, 0)
                    AllFormSettings.EnableWaistFit(False, 1)

                    If giGarmentType <> 5 Then
                        AllFormSettings.EnableHemShape(False)
                    End If

                    If giGarmentType <> 5 Then
                        cmbCbExtension.Enabled = False
                        cmbCbExtension.Text = "0"
                        udtSetting.CbExtension = 0

                        TrainStyleBtns(1).Enabled = False
                        ' Train code 1 cannot stay selected once its button is disabled, so it
                        ' falls back to 0 ("No Train").
                        If udtStyle.TrainStyle = 1 Then
                            udtStyle.TrainStyle = 0
                            udtStyleText.TrainStyle = "No Train"
                            TrainStyleBtns(udtStyle.TrainStyle).Checked = True
                        End If
                    End If


            End Select

            ' Same sleeve rule as in SetFrontDartStyles, repeated so that a back dart change also
            ' drops sleeve code 38.
            If udtStyle.FDarts = 9 _
                Or udtStyle.FDarts = 13 _
                Or udtStyle.BDarts = 2 _
                Or udtStyle.BDarts = 4 Then
                If udtStyle.SleeveStyle = 38 Then
                    udtStyle.SleeveStyle = 0
                    udtStyleText.SleeveStyle = "No Sleeve"
                    lstSleeveStyles.SelectedItem = udtStyleText.SleeveStyle
                    gdCapDiff = 0
                End If
            End If

            gbSetBackDarts = False

        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sProcName, ex)
        End Try

    End Sub

    ''' <summary>
    ''' Chooses which front dart buttons in UFDartBtns are usable from the upper style name
    ''' udtStyleText.UStyle, after refreshing torso darts. A typical branch disables the group
    ''' through EnableFrontDarts(False), re-enables the allowed indices and resets the front dart
    ''' choice when the current code is not among them. Style names not listed leave the buttons as
    ''' they were. The length and yoke rules run last and override the style branch.
    ''' </summary>
    Friend Sub EnableFrontDartsByStyle()

        Try

            EnableFrontTorsoDartsByStyle()

            ' EnableFrontDarts covers indices 0–2, 4–9, 12 and 13. Buttons 3, 10 and 11 change
            ' only where a line sets them explicitly, as in the Halter, Raglan and Tee Shirt
            ' branches and the length rule below.
            Select Case udtStyleText.UStyle

                Case "Classic"
                    ' With a front yoke nothing is enabled here, and the yoke rule at the end
                    ' disables the group anyway.
                    If udtStyle.FYoke = False Then
                        EnableFrontDarts(True)
                    End If

                Case "Wrap Dress"
                    EnableFrontDarts(False)

                    UFDartBtns(0).Enabled = True
                    UFDartBtns(1).Enabled = True
                    UFDartBtns(2).Enabled = True
                    UFDartBtns(4).Enabled = True
                    UFDartBtns(5).Enabled = True
                    UFDartBtns(9).Enabled = True

                    ' The empty case for allowed codes keeps the current choice, and every other
                    ' code is reset. Example: FDarts 8 under "Wrap Dress" is not in 0, 1, 2, 4, 5,
                    ' 9, so ResetFrontDartOption runs.
                    Select Case udtStyle.FDarts
                        Case 0, 1, 2, 4, 5, 9
                        Case Else
                            ResetFrontDartOption()
                    End Select

                Case "Side Placket"

                    EnableFrontDarts(False)

                    UFDartBtns(0).Enabled = True
                    UFDartBtns(4).Enabled = True
                    UFDartBtns(7).Enabled = True
                    UFDartBtns(6).Enabled = True
                    UFDartBtns(5).Enabled = True

                    Select Case udtStyle.FDarts
                        Case 0, 4, 5, 6, 7
                        Case Else
                            ResetFrontDartOption()
                    End Select

                Case "Scarf Wrap"
                    EnableFrontDarts(True)

                    UFDartBtns(7).Enabled = False

                    If udtStyle.FDarts = 7 Then
                        ResetFrontDartOption()
                    End If

                ' These styles allow no front darts: the group is disabled and the choice is reset
                ' unconditionally.
                Case "Ballerina", "Shoulder Drape", "Infinity", "Mock Wrap"
                    EnableFrontDarts(False)
                    ResetFrontDartOption()

                ' Deco re-enables torso count buttons 0 and 1 after EnableFrontTorsoDartsByStyle
                ' disabled all of them for this style.
                Case "Deco"
                    EnableFrontDarts(False)
                    ResetFrontDartOption()

                    FTorsoDartBtns(0).Enabled = True
                    FTorsoDartBtns(1).Enabled = True

                Case "Criss Cross", "Shoulder Cut Out"

                    EnableFrontDarts(False)
                    UFDartBtns(0).Enabled = True
                    UFDartBtns(1).Enabled = True

                    If udtStyle.FDarts <> 0 And udtStyle.FDarts <> 1 Then
                        ResetFrontDartOption()
                    End If


                Case "Puzzle"

                    ' Puzzle, Ribbing Inset and Warm Up disable the group without a direct reset;
                    ' EnableFrontDarts may still reset code 3 or 6, or reset by neckline.
                    EnableFrontDarts(False)

                Case "Ribbing Inset"

                    EnableFrontDarts(False)

                Case "Tee Shirt"

                    EnableFrontDarts(True)

                    UFDartBtns(4).Enabled = False
                    UFDartBtns(5).Enabled = False
                    UFDartBtns(6).Enabled = False
                    UFDartBtns(7).Enabled = False
                    UFDartBtns(9).Enabled = False
                    UFDartBtns(13).Enabled = False
                    UFDartBtns(10).Enabled = False

                    Select Case udtStyle.FDarts
                        Case 4, 5, 6, 7,
                            9, 10, 13
                            ResetFrontDartOption()
                    End Select

                Case "Sleeveless"

                    EnableFrontDarts(True)

                Case "Tank", "Sweatshirt"

                    EnableFrontDarts(False)
                    ResetFrontDartOption()

                Case "Warm Up"

                    EnableFrontDarts(False)

                Case "Sundress"

                    EnableFrontDarts(False)
                    ResetFrontDartOption()

                Case "Bandeau"

                    EnableFrontDarts(False)

                    UFDartBtns(0).Enabled = True
                    UFDartBtns(8).Enabled = True

                    If udtStyle.FDarts <> 0 And udtStyle.FDarts <> 8 Then
                        ResetFrontDartOption()
                    End If

                Case "Halter"

                    EnableFrontDarts(False)

                    UFDartBtns(0).Enabled = True
                    UFDartBtns(9).Enabled = True

                    UFDartBtns(1).Enabled = True
                    UFDartBtns(2).Enabled = True
                    UFDartBtns(3).Enabled = True
                    UFDartBtns(11).Enabled = True

                    Select Case udtStyle.FDarts
                        Case 0, 1, 2, 3,
                            9, 11
                        Case Else
                            ResetFrontDartOption()
                    End Select

                Case "Dolman", "Kimono"

                    EnableFrontDarts(False)

                    UFDartBtns(0).Enabled = True
                    UFDartBtns(8).Enabled = True

                    Select Case udtStyle.FDarts
                        Case 0, 8
                        Case Else
                            ResetFrontDartOption()
                    End Select


                Case "Raglan"

                    EnableFrontDarts(False)

                    UFDartBtns(0).Enabled = True
                    UFDartBtns(1).Enabled = True
                    UFDartBtns(2).Enabled = True
                    UFDartBtns(11).Enabled = True

                    Select Case udtStyle.FDarts
                        Case 0, 1, 2, 11
                        Case Else
                            ResetFrontDartOption()
                    End Select

                Case "Strapped", "Ballet"

                    EnableFrontDarts(False)

                    UFDartBtns(0).Enabled = True
                    UFDartBtns(1).Enabled = True
                    UFDartBtns(2).Enabled = True
                    UFDartBtns(9).Enabled = True

                    ' The allowed-code check is skipped while a saved style loads, so a loaded
                    ' code outside 0, 1, 2 and 9 is kept.
                    If gbLoadStyle = False Then
                        Select Case udtStyle.FDarts
                            Case 0, 1, 2, 9
                            Case Else
                                ResetFrontDartOption()
                        End Select
                    End If

                    ' Shoulder dart position stays off for these styles, overriding the enabling
                    ' that EnableFrontDarts applies for nonzero codes.
                    cmbShoulderDartPos.Enabled = False

                Case "One Shoulder"

                    EnableFrontDarts(False)

                    UFDartBtns(0).Enabled = True
                    UFDartBtns(1).Enabled = True
                    UFDartBtns(2).Enabled = True
                    UFDartBtns(4).Enabled = True
                    UFDartBtns(5).Enabled = True

                    Select Case udtStyle.FDarts
                        Case 0, 1, 2, 4, 5
                        Case Else
                            ResetFrontDartOption()
                    End Select

                    cmbShoulderDartPos.Enabled = False

                Case "Twist"

                    EnableFrontDarts(False)
                    ResetFrontDartOption()

                    ' For Twist, after the group is disabled and reset, the vertical dart point
                    ' combo is forced on and bust cup adjustment is forced off and zeroed,
                    ' whatever EnableFrontDarts set for them.
                    cmbDartPtVert.Enabled = True

                    cmbBustCupAdj.Enabled = False
                    udtSetting.BustCupAdj = 0
                    cmbBustCupAdj.Text = "0"

                Case "Peplum"

                    EnableFrontDarts(True)

            End Select

            ' The length rules apply to every style. Example: Raglan with upper length 4 and
            ' FDarts 11 passes the Raglan check, but button 11 is then disabled here and the
            ' choice is reset.
            If udtStyle.ULength = 2 Or udtStyle.ULength = 3 Then
                UFDartBtns(2).Enabled = False
                Select Case udtStyle.FDarts
                    Case 2
                        ResetFrontDartOption()
                End Select
            End If

            If udtStyle.ULength = 4 Then
                UFDartBtns(11).Enabled = False
                If udtStyle.FDarts = 11 Then
                    ResetFrontDartOption()
                End If
            End If

            ' A front yoke disables the whole group last, overriding every style branch above.
            If udtStyle.FYoke Then
                EnableFrontDarts(False)
            End If


        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sProcName, ex)
        End Try

    End Sub

    ''' <summary>
    ''' Back counterpart of EnableFrontDartsByStyle, working on UBDartBtns 0–4.
    ''' EnableBackDarts(False) resets the back dart choice whenever gbLoadStyle is False. So each
    ''' branch that disables the group resets the choice, even when the current code is among the
    ''' buttons re-enabled afterwards.
    ''' </summary>
    Friend Sub EnableBackDartsByStyle()

        Try

            EnableBackTorsoDartsByStyle()

            Select Case udtStyleText.UStyle

                Case "Classic", "Criss Cross", "Deco", "Scarf Wrap", "Peplum", "Wrap Dress"

                    If udtStyle.BYoke = False Then
                        EnableBackDarts(True)
                    End If

                Case "Puzzle", "Side Placket", "Ballerina", "Shoulder Drape", "Infinity",
                    "Yoga Top", "Ribbing Inset", "Tank", "Sweatshirt"

                    EnableBackDarts(False)

                Case "Tee Shirt"

                    EnableBackDarts(True)

                    UBDartBtns(2).Enabled = False
                    UBDartBtns(4).Enabled = False

                Case "Sleeveless"
                    ' For garment type 5, button 4 is also unavailable for Sleeveless at upper
                    ' length 0 or 3; other garment types get the full group.
                    If giGarmentType = 5 Then
                        EnableBackDarts(True)
                        Select Case udtStyle.ULength
                            Case 0, 3
                                UBDartBtns(4).Enabled = False
                        End Select
                    Else
                        EnableBackDarts(True)
                    End If

                Case "One Shoulder", "Shoulder Cut Out", "Sundress", "Warm Up", "Raglan", "Twist"
                    EnableBackDarts(False)

                Case "Halter"

                    EnableBackDarts(False)

                    ' For garment type 5 at upper length 3, the Halter style leaves every back
                    ' dart button off.
                    If giGarmentType = 5 Then
                        If udtStyle.ULength <> 3 Then
                            UBDartBtns(0).Enabled = True
                            UBDartBtns(1).Enabled = True
                        End If
                    Else
                        UBDartBtns(0).Enabled = True
                        UBDartBtns(1).Enabled = True
                    End If


                Case "Bandeau", "Dolman", "Kimono"
                    EnableBackDarts(False)
                    UBDartBtns(0).Enabled = True
                    UBDartBtns(1).Enabled = True


                Case "Ballet", "Strapped"
                    EnableBackDarts(False)
                    UBDartBtns(0).Enabled = True
                    UBDartBtns(2).Enabled = True

            End Select

            ' Applies after the style branch, to every style.
            If giGarmentType = 5 And udtStyle.ULength = 0 Then
                UBDartBtns(4).Enabled = False
            End If

            ' Back necklines 13 and 16 override the style branch: the group is disabled (and the
            ' choice reset when not loading), then buttons 0 and 2 come back except for the
            ' Sundress style.
            Select Case udtStyle.BNeckline

                Case 13, 16

                    EnableBackDarts(False)

                    Select Case udtStyleText.UStyle
                        Case "Sundress"
                        Case Else
                            UBDartBtns(0).Enabled = True
                            UBDartBtns(2).Enabled = True
                    End Select

            End Select

            ' A back yoke disables the group last and, when not loading, resets the back dart
            ' choice.
            If udtStyle.BYoke Then
                EnableBackDarts(False)
            End If


        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sProcName, ex)
        End Try

    End Sub

    ''' <summary>
    ''' Sets the main front dart group (every index except 3, 10 and 11) to bEnabled. It then
    ''' reapplies the combo, garment-length and neckline rules, which apply whichever way the group
    ''' was set. bEnabled is passed by value, so the assignments to it below only drive the button
    ''' lines that follow and do not reach the caller.
    ''' </summary>
    Friend Sub EnableFrontDarts(bEnabled As Boolean)

        Try

            UFDartBtns(0).Enabled = bEnabled
            UFDartBtns(1).Enabled = bEnabled
            UFDartBtns(2).Enabled = bEnabled
            UFDartBtns(4).Enabled = bEnabled
            UFDartBtns(5).Enabled = bEnabled
            UFDartBtns(6).Enabled = bEnabled
            UFDartBtns(7).Enabled = bEnabled
            UFDartBtns(8).Enabled = bEnabled
            UFDartBtns(9).Enabled = bEnabled
            UFDartBtns(12).Enabled = bEnabled
            UFDartBtns(13).Enabled = bEnabled

            ' Only outside style loading: code 6 is reset while a front neckline change is in
            ' progress unless the neckline is code 1, 2 or 24, and code 3 is always reset.
            If gbLoadStyle = False Then

                Select Case udtStyle.FDarts
                    Case 6
                        If gbSetFrontNeck = True Then
                            If udtStyle.FNeckline <> 1 And udtStyle.FNeckline <> 2 _
                                And udtStyle.FNeckline <> 24 Then
                                ResetFrontDartOption()
                            End If
                        End If

                    Case 3
                        ResetFrontDartOption()
                End Select

            End If

            ' Same combo rule as in SetFrontDartStyles, so callers that only toggle the group
            ' still leave the combos matching the front dart code.
            Select Case udtStyle.FDarts
                Case 0
                    cmbDartOverride.Enabled = False
                    cmbBustCupAdj.Enabled = False
                    cmbDartPtHorz.Enabled = False
                    cmbDartPtVert.Enabled = False
                    cmbShoulderDartPos.Enabled = False
                    udtSetting.DartOverride = 0
                    cmbDartOverride.Text = "0"
                Case Else
                    cmbDartOverride.Enabled = True
                    cmbBustCupAdj.Enabled = True
                    cmbDartPtHorz.Enabled = True
                    cmbDartPtVert.Enabled = True
                    cmbShoulderDartPos.Enabled = True
            End Select

            ' For garment types 3 and 5, upper length 0 removes button 13 and lengths 2 and 3
            ' remove button 2; a current code matching the removed button is reset.
            Select Case giGarmentType
                Case 3, 5
                    Select Case udtStyle.ULength
                        Case 0
                            UFDartBtns(13).Enabled = False
                            Select Case udtStyle.FDarts
                                Case 13
                                    ResetFrontDartOption()
                            End Select

                        Case 2
                            UFDartBtns(2).Enabled = False
                            Select Case udtStyle.FDarts
                                Case 2
                                    ResetFrontDartOption()
                            End Select

                        Case 3
                            UFDartBtns(2).Enabled = False
                            Select Case udtStyle.FDarts
                                Case 2
                                    ResetFrontDartOption()
                            End Select

                    End Select

            End Select

            ' The neckline rules run last and regardless of gbLoadStyle, so their resets also
            ' apply while loading. Codes 8, 20 and 33 disable the whole group without resetting
            ' the choice; codes 24 and 25 reset the choice and then disable the group.
            Select Case udtStyle.FNeckline
                Case 22, 23
                    bEnabled = False
                    UFDartBtns(4).Enabled = False
                    UFDartBtns(6).Enabled = False
                    UFDartBtns(8).Enabled = False
                    UFDartBtns(12).Enabled = False
                    UFDartBtns(13).Enabled = False

                    Select Case udtStyle.FDarts
                        Case 4, 6, 8,
                             12, 13
                            ResetFrontDartOption()
                    End Select

                Case 13, 14
                    bEnabled = False
                    UFDartBtns(6).Enabled = bEnabled
                    UFDartBtns(7).Enabled = bEnabled
                    UFDartBtns(12).Enabled = bEnabled

                    Select Case udtStyle.FDarts
                        Case 6, 7, 12
                            ResetFrontDartOption()
                    End Select


                Case 8, 20, 33
                    bEnabled = False
                    UFDartBtns(0).Enabled = bEnabled
                    UFDartBtns(1).Enabled = bEnabled
                    UFDartBtns(2).Enabled = bEnabled
                    UFDartBtns(4).Enabled = bEnabled
                    UFDartBtns(5).Enabled = bEnabled
                    UFDartBtns(6).Enabled = bEnabled
                    UFDartBtns(7).Enabled = bEnabled
                    UFDartBtns(8).Enabled = bEnabled
                    UFDartBtns(9).Enabled = bEnabled
                    UFDartBtns(12).Enabled = bEnabled
                    UFDartBtns(13).Enabled = bEnabled

                Case 24, 25
                    ResetFrontDartOption()

                    bEnabled = False
                    UFDartBtns(0).Enabled = bEnabled
                    UFDartBtns(1).Enabled = bEnabled
                    UFDartBtns(2).Enabled = bEnabled
                    UFDartBtns(4).Enabled = bEnabled
                    UFDartBtns(5).Enabled = bEnabled
                    UFDartBtns(6).Enabled = bEnabled
                    UFDartBtns(7).Enabled = bEnabled
                    UFDartBtns(8).Enabled = bEnabled
                    UFDartBtns(9).Enabled = bEnabled
                    UFDartBtns(12).Enabled = bEnabled
                    UFDartBtns(13).Enabled = bEnabled

                ' Neckline 29 also resets code 11, although its button is not changed here.
                Case 29

                    UFDartBtns(7).Enabled = False
                    UFDartBtns(6).Enabled = False
                    UFDartBtns(12).Enabled = False
                    UFDartBtns(13).Enabled = False

                    Select Case udtStyle.FDarts
                        Case 6, 7, 11, 12, 13
                            ResetFrontDartOption()

                    End Select

                Case 7, 15, 30
                    UFDartBtns(7).Enabled = False
                    UFDartBtns(6).Enabled = False
                    UFDartBtns(12).Enabled = False

                    Select Case udtStyle.FDarts
                        Case 6, 7, 12
                            ResetFrontDartOption()
                    End Select


                ' These neckline codes leave the group as it was set above.
                Case 9
                Case 10
                Case 11
                Case 12
                Case 16
                Case 17
                Case 18
                Case 19
                Case 21
                Case 31
                Case 32


            End Select

        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sProcName, ex)
        End Try

    End Sub


    ''' <summary>
    ''' Sets all five back dart buttons. Disabling also resets the back dart choice unless a style
    ''' is loading, while enabling never changes it.
    ''' </summary>
    Friend Sub EnableBackDarts(bEnabled As Boolean)

        Try

            UBDartBtns(0).Enabled = bEnabled
            UBDartBtns(1).Enabled = bEnabled
            UBDartBtns(2).Enabled = bEnabled
            UBDartBtns(3).Enabled = bEnabled
            UBDartBtns(4).Enabled = bEnabled

            If gbLoadStyle = False And bEnabled = False Then
                ResetBackDartOption()
            End If

        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sProcName, ex)
        End Try

    End Sub

    ''' <summary>
    ''' Sets the five front torso dart count buttons and narrows them by length, front dart code and
    ''' belted front. When not loading, it then stores iSelected as the torso dart count and checks
    ''' the button at that index, so iSelected must be 0 to 4. The waist dart count and the pleat
    ''' and dart length controls are derived from that count.
    ''' </summary>
    Friend Sub EnableFrontTorsoDarts(bEnabled As Boolean, iSelected As Integer)

        Try

            FTorsoDartBtns(0).Enabled = bEnabled
            FTorsoDartBtns(1).Enabled = bEnabled
            FTorsoDartBtns(2).Enabled = bEnabled
            FTorsoDartBtns(3).Enabled = bEnabled
            FTorsoDartBtns(4).Enabled = bEnabled

            If gbLoadStyle = False Then
                Select Case udtStyle.ULength
                    Case 3
                        ' Upper lengths 2 and 3 allow at most counts 0 and 1; this narrowing is
                        ' skipped while loading.
                        FTorsoDartBtns(0).Enabled = bEnabled
                        FTorsoDartBtns(1).Enabled = bEnabled
                        FTorsoDartBtns(2).Enabled = False
                        FTorsoDartBtns(3).Enabled = False
                        FTorsoDartBtns(4).Enabled = False

                    Case 2
                        FTorsoDartBtns(0).Enabled = bEnabled
                        FTorsoDartBtns(1).Enabled = bEnabled
                        FTorsoDartBtns(2).Enabled = False
                        FTorsoDartBtns(3).Enabled = False
                        FTorsoDartBtns(4).Enabled = False
                End Select
            End If

            ' Front code 13 allows at most counts 0 and 2, even while loading, and a belted front
            ' then also removes counts 2 to 4.
            If udtStyle.FDarts = 13 Then
                FTorsoDartBtns(0).Enabled = bEnabled
                FTorsoDartBtns(1).Enabled = False
                FTorsoDartBtns(2).Enabled = bEnabled
                FTorsoDartBtns(3).Enabled = False
                FTorsoDartBtns(4).Enabled = False
            End If

            If udtStyle.BeltedFront Then
                FTorsoDartBtns(2).Enabled = False
                FTorsoDartBtns(3).Enabled = False
                FTorsoDartBtns(4).Enabled = False
            End If

            If gbLoadStyle = False Then
                udtStyle.NumFTorsoDarts = iSelected
                ' The checked button follows the stored count. EnableFrontTorsoDartsByStyle passes
                ' the current count, so that count is kept, while SetFrontDartStyles passes 0 for
                ' code 13.
                FTorsoDartBtns(udtStyle.NumFTorsoDarts).Checked = True
            End If

            ' The front waist dart count mirrors the torso count for garment type 2, and for types
            ' 3 and 5 only at upper lengths 0, 3 and 4; otherwise it is left as is.
            Select Case giGarmentType
                Case 2
                    udtStyle.NumFWaistDarts = udtStyle.NumFTorsoDarts

                Case 3, 5
                    Select Case udtStyle.ULength
                        Case 0, 3, 4
                            udtStyle.NumFWaistDarts = udtStyle.NumFTorsoDarts
                    End Select
            End Select

            ' For codes 8, 9, 12 and 13 the dart length combos are always enabled; for other codes
            ' they follow bEnabled. In both cases pleats are cleared and disabled at 0 or 1 torso
            ' darts. Example: code 9 with two darts and bEnabled False leaves pleats disabled but
            ' keeps FWaistPleats unchanged.
            Select Case udtStyle.FDarts
                Case 8, 9, 12, 13
                    Select Case udtStyle.NumFTorsoDarts
                        Case 0, 1
                            udtStyle.FWaistPleats = False
                            chkFWaistPleats.Enabled = False
                            chkFWaistPleats.Checked = False
                        Case Else
                            chkFWaistPleats.Enabled = bEnabled
                    End Select
                    cmbFLDartLength.Enabled = True
                    cmbFUDartLength.Enabled = True

                Case Else
                    cmbFLDartLength.Enabled = bEnabled
                    cmbFUDartLength.Enabled = bEnabled
                    Select Case udtStyle.NumFTorsoDarts
                        Case 0, 1
                            udtStyle.FWaistPleats = False
                            chkFWaistPleats.Enabled = False
                            chkFWaistPleats.Checked = False
                        Case Else
                            chkFWaistPleats.Enabled = bEnabled
                    End Select

            End Select

        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sProcName, ex)
        End Try

    End Sub

    ''' <summary>
    ''' Back counterpart of EnableFrontTorsoDarts. It uses BTorsoDartBtns, back code 4 in place of
    ''' front code 13, and BeltedBack; iSelected must likewise be 0 to 4.
    ''' </summary>
    Friend Sub EnableBackTorsoDarts(bEnabled As Boolean, iSelected As Integer)

        Try

            BTorsoDartBtns(0).Enabled = bEnabled
            BTorsoDartBtns(1).Enabled = bEnabled
            BTorsoDartBtns(2).Enabled = bEnabled
            BTorsoDartBtns(3).Enabled = bEnabled
            BTorsoDartBtns(4).Enabled = bEnabled

            If gbLoadStyle = False Then
                Select Case udtStyle.ULength
                    Case 3
                        BTorsoDartBtns(0).Enabled = bEnabled
                        BTorsoDartBtns(1).Enabled = bEnabled
                        BTorsoDartBtns(2).Enabled = False
                        BTorsoDartBtns(3).Enabled = False
                        BTorsoDartBtns(4).Enabled = False

                    Case 2
                        BTorsoDartBtns(0).Enabled = bEnabled
                        BTorsoDartBtns(1).Enabled = bEnabled
                        BTorsoDartBtns(2).Enabled = False
                        BTorsoDartBtns(3).Enabled = False
                        BTorsoDartBtns(4).Enabled = False

                End Select
            End If

            If udtStyle.BDarts = 4 Then
                BTorsoDartBtns(0).Enabled = bEnabled
                BTorsoDartBtns(1).Enabled = False
                BTorsoDartBtns(2).Enabled = bEnabled
                BTorsoDartBtns(3).Enabled = False
                BTorsoDartBtns(4).Enabled = False
            End If

            If udtStyle.BeltedBack Then
                BTorsoDartBtns(2).Enabled = False
                BTorsoDartBtns(3).Enabled = False
                BTorsoDartBtns(4).Enabled = False
            End If


            If gbLoadStyle = False Then
                udtStyle.NumBTorsoDarts = iSelected
                BTorsoDartBtns(udtStyle.NumBTorsoDarts).Checked = True
            End If

            Select Case giGarmentType
                Case 2
                    udtStyle.NumBWaistDarts = udtStyle.NumBTorsoDarts

                Case 3, 5
                    Select Case udtStyle.ULength
                        Case 0, 3, 4
                            udtStyle.NumBWaistDarts = udtStyle.NumBTorsoDarts
                    End Select
            End Select

            ' Back codes 1 to 4 keep the back dart length combos enabled; the pleat rule matches
            ' the front one.
            Select Case udtStyle.BDarts
                Case 1, 2, 3, 4
                    Select Case udtStyle.NumBTorsoDarts
                        Case 0, 1
                            udtStyle.BWaistPleats = False
                            chkBWaistPleats.Enabled = False
                            chkBWaistPleats.Checked = False
                        Case Else
                            chkBWaistPleats.Enabled = bEnabled
                    End Select
                    cmbBLDartLength.Enabled = True
                    cmbBUDartLength.Enabled = True

                Case Else
                    cmbBLDartLength.Enabled = bEnabled
                    cmbBUDartLength.Enabled = bEnabled
                    Select Case udtStyle.NumBTorsoDarts
                        Case 0, 1
                            udtStyle.BWaistPleats = False
                            chkBWaistPleats.Enabled = False
                            chkBWaistPleats.Checked = False
                        Case Else
                            chkBWaistPleats.Enabled = bEnabled
                    End Select
            End Select

        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sProcName, ex)
        End Try

    End Sub

    ''' <summary>
    ''' Chooses the arguments for EnableFrontTorsoDarts. The listed styles get a disabled group with
    ''' zero selected. Otherwise front code 13 or upper length 2 or 3 disables the group while
    ''' keeping the current count, and anything else enables it. Example: upper length 3 with 2
    ''' torso darts calls EnableFrontTorsoDarts(False, 2), so all buttons are off but count 2 stays
    ''' checked when not loading.
    ''' </summary>
    Friend Sub EnableFrontTorsoDartsByStyle()
        Select Case udtStyleText.UStyle
            Case "Ballerina", "Shoulder Drape", "Infinity",
                "Deco", "Puzzle", "Ribbing Inset", "Tank", "Sweatshirt"
                EnableFrontTorsoDarts(False, 0)
            Case Else
                If udtStyle.FDarts = 13 _
                    Or udtStyle.ULength = 3 _
                    Or udtStyle.ULength = 2 Then
                    EnableFrontTorsoDarts(False, udtStyle.NumFTorsoDarts)
                Else
                    EnableFrontTorsoDarts(True, udtStyle.NumFTorsoDarts)
                End If
        End Select
    End Sub

    ''' <summary>
    ''' Back counterpart of EnableFrontTorsoDartsByStyle. Its style list differs from the front one
    ''' (it includes Side Placket and Yoga Top but not Deco), and back code 4 takes the place of
    ''' front code 13.
    ''' </summary>
    Friend Sub EnableBackTorsoDartsByStyle()

        Select Case udtStyleText.UStyle

            Case "Puzzle",
                "Side Placket",
                "Ballerina",
                "Shoulder Drape",
                "Infinity",
                "Yoga Top",
                "Ribbing Inset",
                "Tank",
                "Sweatshirt"
                EnableBackTorsoDarts(False, 0)

            Case Else
                If udtStyle.BDarts = 4 Or udtStyle.ULength = 3 _
                    Or udtStyle.ULength = 2 Then
                    EnableBackTorsoDarts(False, udtStyle.NumBTorsoDarts)
                Else
                    EnableBackTorsoDarts(True, udtStyle.NumBTorsoDarts)
                End If

        End Select

    End Sub

    ''' <summary>
    ''' Updates only the front pleat checkbox from the current torso dart count. Code 13 always
    ''' clears and disables pleats, even while loading. Codes 8, 9 and 12 need more than one torso
    ''' dart, and other codes need at least one. Below that threshold pleats are cleared only when
    ''' not loading, so a loaded style keeps its checkbox. Example: code 8 with one dart disables
    ''' pleats, while code 2 with one dart enables them.
    ''' </summary>
    Friend Sub SetFrontTorsoDarts()

        Select Case udtStyle.FDarts

            Case 13

                udtStyle.FWaistPleats = False
                chkFWaistPleats.Enabled = False
                chkFWaistPleats.Checked = False

            Case 8, 9, 12

                If udtStyle.NumFTorsoDarts > 1 Then
                    chkFWaistPleats.Enabled = True
                Else
                    If gbLoadStyle = False Then
                        udtStyle.FWaistPleats = False
                        chkFWaistPleats.Enabled = False
                        chkFWaistPleats.Checked = False
                    End If
                End If

            Case Else
                If udtStyle.NumFTorsoDarts > 0 Then
                    chkFWaistPleats.Enabled = True
                Else
                    If gbLoadStyle = False Then
                        udtStyle.FWaistPleats = False
                        chkFWaistPleats.Enabled = False
                        chkFWaistPleats.Checked = False
                    End If
                End If
        End Select

    End Sub

    ''' <summary>
    ''' Back counterpart of SetFrontTorsoDarts that also manages the torso dart position combo.
    ''' Codes 1, 2 and 3 need more than one torso dart, and other codes need at least one. Code 4
    ''' always enables the position combo and forces pleats off. Below the threshold the position
    ''' combo is disabled even while loading, but pleats are cleared only when not loading.
    ''' </summary>
    Friend Sub SetBackTorsoDarts()
        Select Case udtStyle.BDarts

            Case 1, 2, 3

                If udtStyle.NumBTorsoDarts > 1 Then
                    cmbBTorsoDartPosition.Enabled = True
                    chkBWaistPleats.Enabled = True
                Else
                    cmbBTorsoDartPosition.Enabled = False
                    If gbLoadStyle = False Then
                        udtStyle.BWaistPleats = False
                        chkBWaistPleats.Enabled = False
                        chkBWaistPleats.Checked = False
                    End If

                End If

            Case 4
                cmbBTorsoDartPosition.Enabled = True
                udtStyle.BWaistPleats = False
                chkBWaistPleats.Enabled = False
                chkBWaistPleats.Checked = False

            Case Else
                If udtStyle.NumBTorsoDarts > 0 Then
                    cmbBTorsoDartPosition.Enabled = True
                    chkBWaistPleats.Enabled = True
                Else
                    cmbBTorsoDartPosition.Enabled = False
                    If gbLoadStyle = False Then
                        udtStyle.BWaistPleats = False
                        chkBWaistPleats.Enabled = False
                        chkBWaistPleats.Checked = False
                    End If
                End If
        End Select
    End Sub

End Module
