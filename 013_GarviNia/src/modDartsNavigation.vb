Imports GarviNia.modGlobalControls
Imports GarviNia.modEnableByStyle
Imports GarviNia.modLIBGlobals
Imports DevExpress.XtraEditors

Partial Module modDartsNavigation
    ''' <summary>
    ''' Called when the front dart style has been chosen. The routines it calls can call back into
    ''' each other, so gbSetFrontDarts stays True while this runs and is cleared at the end of the
    ''' Try block.
    ''' </summary>
    Friend Sub SetFrontDartStyles()
        gbSetFrontDarts = True
        lstFNeckStyles.Enabled = True
        cmbDartOverride.Enabled = True

        ' Each guarded call is skipped while that section is itself being set, which stops the
        ' sections from re-entering one another in a loop.
        If Not gbSetFrontClosure Then Call EnableFrontClosuresByStyle()
        If Not gbSetFrontNeck Then Call modNecklineNavigation.EnableFrontNecklinesByStyle()
        If Not gbSetBackDarts Then Call EnableBackDartsByStyle()
        ' Dart shapes start disabled here, and only the branches below that call
        ' EnableFrontDartShapes(True) turn them back on, so an unlisted dart code leaves them off.
        Call EnableFrontDartShapes(False)
        If Not gbSetHemShape Then Call EnableHemShapeByStyle()
        ' Hem sweep is refreshed for every garment type except 5, and trains are refreshed only
        ' for types 3 and 7.
        If giGarmentType <> 5 Then Call EnableHemSweepByStyle()
        Call EnableWaistFitByStyle()
        Call EnableCenterExtensionByStyle()
        If giGarmentType = 3 Or giGarmentType = 7 Then Call EnableTrainsByStyle()

        Try
            ' Example: FDarts 0 with BDarts 0 disables the combo and zeroes both the stored
            ' setting and the shown text. FDarts 9 with BDarts 1 enables it, because back code 1
            ' is in the shoulder list on the next check.
            If udtStyle.FDarts = 0 And udtStyle.BDarts = 0 Then
                cmbShoulderDartPos.Enabled = False
                udtSetting.ShoulderDartPos = 0
                cmbShoulderDartPos.Text = "0"
            Else
                If udtStyle.FDarts = 4 Or udtStyle.FDarts = 8 Or udtStyle.FDarts = 13 Or udtStyle.BDarts = 1 Or udtStyle.BDarts = 5 Or udtStyle.BDarts = 8 Then
                    cmbShoulderDartPos.Enabled = True
                Else
                    cmbShoulderDartPos.Enabled = False
                    udtSetting.ShoulderDartPos = 0
                    cmbShoulderDartPos.Text = "0"
                End If
            End If

            ' Baseline enabling; branch 13 later turns off cmbCfExtension and branch 10 turns off
            ' cmbHipEase, so these two lines must stay ahead of the Select.
            cmbCfExtension.Enabled = True
            cmbHipEase.Enabled = True

            ' Torso darts are offered only when the front is not belted, ULength is neither 2 nor
            ' 3, and FDarts is not 10, 11 or 13. For example, FDarts 9 at ULength 1 unbelted
            ' enables them.
            If Not udtStyle.BeltedFront And udtStyle.ULength <> 3 And udtStyle.ULength <> 2 And udtStyle.FDarts <> 13 And udtStyle.FDarts <> 11 And udtStyle.FDarts <> 10 Then
                Call EnableFrontTorsoDarts(True, udtStyle.NumFTorsoDarts)
            Else
                Call EnableFrontTorsoDarts(False, udtStyle.NumFTorsoDarts)
            End If

            ' Dress waist styles are adjusted only for garment type 3 at lengths 3 or 4, where the
            ' listed dart codes disable them and any other code enables them.
            If giGarmentType = 3 Then
                Select Case udtStyle.ULength
                    Case 3, 4
                        Select Case udtStyle.FDarts
                            Case 3, 10, 11, 13, 14, 15, 18
                                Call AllFormSettings.EnableFrontDressWaistStyles(False)
                            Case Else
                                Call AllFormSettings.EnableFrontDressWaistStyles(True)
                        End Select
                End Select
            End If

            ' One branch per front dart code; codes with no Case, such as 17, change nothing more
            ' here and rely on the baseline above plus the second pass below.
            Select Case udtStyle.FDarts
                Case 0
                    If Not udtStyle.BeltedFront Then Call EnableFrontTorsoDartsByStyle()
                Case 1, 2 'shoulder
                    Call EnableFrontDartShapes(True)
                    ' With a front yoke, these dart styles force the yoke to code 1, "Straight".
                    ' The button index equals the code, so the radio button matches the stored
                    ' value.
                    If udtStyle.FYoke = True Then
                        udtStyle.YokeStyle = 1
                        udtStyleText.YokeStyle = "Straight"
                        YokeStyleBtns(udtStyle.YokeStyle).Checked = True
                    End If

                    If Not udtStyle.BeltedFront Then Call EnableFrontTorsoDartsByStyle()

                    ' Shape button 2 is unavailable for this dart code. If it was the current
                    ' shape, the selection falls back to 0, "Straight", so no disabled button
                    ' stays checked.
                    If udtStyle.FDarts = 2 Then
                        FDartStyleBtns(2).Enabled = False
                        If udtStyle.FDartShape = 2 Then
                            udtStyle.FDartShape = 0
                            udtStyleText.FDartShape = "Straight"
                            FDartStyleBtns(udtStyle.FDartShape).Checked = True
                        End If
                    End If

                Case 16 'no neckline dart
                    Select Case udtStyle.FNeckline
                        Case 8, 20, 21, 24, 25, 29
                            ' Only the listed neckline codes are incompatible with this dart style
                            ' and get reset; any other neckline is kept.
                            Call ResetFrontNecklineOption()
                    End Select

                    If udtStyle.FNeckline = 29 Then Call ResetFrontClosureOption()

                    ' Torso darts and waist pleats are both switched off, and the pleat flag is
                    ' cleared in udtStyle as well as on the checkbox.
                    Call EnableFrontTorsoDarts(False, 1)
                    chkFWaistPleats.Enabled = False
                    chkFWaistPleats.Checked = False
                    udtStyle.FWaistPleats = False

                    If udtStyle.FYoke = True Then
                        udtStyle.YokeStyle = 1
                        udtStyleText.YokeStyle = "Straight"
                        YokeStyleBtns(udtStyle.YokeStyle).Checked = True
                    End If

                Case 3 'no shoulder dart
                    Select Case udtStyle.FNeckline
                        Case 8, 20, 21, 24, 25, 29
                            Call ResetFrontNecklineOption()
                    End Select

                    If udtStyle.FNeckline = 29 Then Call ResetFrontClosureOption()

                    ' For garment types 3 and 5 at lengths 3 or 4, only shape 2 is blocked. Other
                    ' lengths get all shapes, and other garment types leave the shapes disabled
                    ' from the earlier call.
                    Select Case giGarmentType
                        Case 3, 5
                            Select Case udtStyle.ULength
                                Case 3, 4
                                    FDartStyleBtns(2).Enabled = False
                                    If udtStyle.FDartShape = 2 Then
                                        udtStyle.FDartShape = 0
                                        udtStyleText.FDartShape = "Straight"
                                        FDartStyleBtns(udtStyle.FDartShape).Checked = True
                                    End If
                                Case Else
                                    Call EnableFrontDartShapes(True)
                            End Select
                    End Select

                    Call EnableFrontTorsoDarts(False, 1)
                    chkFWaistPleats.Enabled = False
                    chkFWaistPleats.Checked = False
                    udtStyle.FWaistPleats = False

                Case 4 '2 Neckline darts
                    Select Case udtStyle.FNeckline
                        Case 4, 7, 8, 17, 19, 20, 21, 22, 23, 24, 25
                            Call ResetFrontNecklineOption()
                    End Select

                    Call EnableFrontDartShapes(True)
                    If Not udtStyle.BeltedFront Then Call EnableFrontTorsoDartsByStyle()

                Case 5 '2 armseye darts
                    Select Case udtStyle.FNeckline
                        Case 19, 20, 21, 24, 25
                            Call ResetFrontNecklineOption()
                    End Select

                    Call EnableFrontDartShapes(True)

                    FDartStyleBtns(2).Enabled = False
                    If udtStyle.FDartShape = 2 Then
                        udtStyle.FDartShape = 0
                        udtStyleText.FDartShape = "Straight"
                        FDartStyleBtns(udtStyle.FDartShape).Checked = True
                    End If

                    If Not udtStyle.BeltedFront Then Call EnableFrontTorsoDartsByStyle()

                Case 7 '2 lapel darts
                    ' Front closures are switched off, then buttons 0, 3 and 5 are re-enabled as
                    ' the choices allowed with this dart style. A stored closure of 1, 2, 7 or 13
                    ' falls back to 0, "No Closure".
                    Call EnableFrontClosures(False)
                    If Not gbSetBackClosure Then Call EnableBackClosuresByStyle()

                    Call EnableFrontDartShapes(True)

                    If Not udtStyle.BeltedFront Then Call EnableFrontTorsoDartsByStyle()

                    UClosureBtns(0).Enabled = True
                    UClosureBtns(3).Enabled = True
                    UClosureBtns(5).Enabled = True

                    Select Case udtStyle.UClosure
                        Case 1, 2, 7, 13
                            udtStyle.UClosure = 0
                            udtStyleText.UClosure = "No Closure"
                            UClosureBtns(udtStyle.UClosure).Checked = True
                    End Select

                    Select Case udtStyle.FNeckline
                        ' The empty case keeps necklines 1, 2, 3, 5, 6, 22 and 23; every other
                        ' neckline is reset.
                        Case 1, 2, 3, 5, 6, 22, 23
                        Case Else
                            Call ResetFrontNecklineOption()
                    End Select

                Case 8 '2 lapel darts
                    If Not udtStyle.BeltedFront Then Call EnableFrontTorsoDartsByStyle()

                    Call EnableFrontDartShapes(False)
                    chkFWaistPleats.Enabled = False

                    Select Case udtStyle.FNeckline
                        Case 4, 7, 8, 17, 19, 20, 21, 22, 23, 24, 25, 29
                            Call ResetFrontNecklineOption()
                    End Select

                    If udtStyle.FNeckline = 29 Then Call ResetFrontClosureOption()
                    ' These branches re-enable the back shoulder dart length combo.
                    cmbBShoulderDartLen.Enabled = True

                    If udtStyle.FYoke = True Then
                        udtStyle.YokeStyle = 1
                        udtStyleText.YokeStyle = "Straight"
                        YokeStyleBtns(udtStyle.YokeStyle).Checked = True
                    End If

                    ' A torso dart count of 0 is raised to 1 before checking the matching button,
                    ' so button 0 is never checked by this branch. For example, a count of 0
                    ' checks FTorsoDartBtns(1).
                    If udtStyle.NumFTorsoDarts = 0 Then udtStyle.NumFTorsoDarts = 1
                    FTorsoDartBtns(udtStyle.NumFTorsoDarts).Checked = True

                Case 9 '2 torso darts
                    Call EnableFrontDartShapes(False)
                    chkFWaistPleats.Enabled = False

                    Select Case udtStyle.FNeckline
                        Case 8, 19, 20, 21, 23, 24, 25, 29
                            Call ResetFrontNecklineOption()
                        ' Necklines 22, 26, 27 and 28 fall through with no change, the same as any
                        ' neckline not listed.
                        Case 22
                        Case 26
                        Case 27
                        Case 28
                    End Select

                    If Not udtStyle.BeltedFront Then Call EnableFrontTorsoDartsByStyle()
                    If udtStyle.NumFTorsoDarts = 0 Then udtStyle.NumFTorsoDarts = 1
                    FTorsoDartBtns(udtStyle.NumFTorsoDarts).Checked = True

                Case 13 ' 2 angled torso darts
                    Call AllFormSettings.EnableHemShape(False)
                    Call EnableFrontTorsoDarts(False, 2)
                    Call EnableFrontDartShapes(False)

                    chkFWaistPleats.Enabled = False

                    Select Case udtStyle.FNeckline
                        Case 4, 7, 8, 17, 19, 20, 21, 22, 23, 24, 25, 29
                            Call ResetFrontNecklineOption()
                    End Select

                    If udtStyle.FNeckline = 29 Then Call ResetFrontClosureOption()
                    cmbBShoulderDartLen.Enabled = True

                    ' This dart style disallows a centre front extension, so the combo is disabled
                    ' and both the setting and the text are zeroed.
                    cmbCfExtension.Enabled = False
                    udtSetting.CfExtension = 0
                    cmbCfExtension.Text = "0"

                    If udtStyle.NumFTorsoDarts = 0 Then udtStyle.NumFTorsoDarts = 1
                    FTorsoDartBtns(udtStyle.NumFTorsoDarts).Checked = True

                Case 12 'No neckline or collar dart
                    ' The neckline list is locked, and the neckline and collar are forced to code
                    ' 1, "Jewel", and code 0, "No Collar". These text values are pushed to the
                    ' list boxes near the end.
                    lstFNeckStyles.Enabled = False
                    Call EnableFrontDartShapes(False)

                    udtStyle.FNeckline = 1
                    udtStyleText.FNeckline = "Jewel"
                    udtStyle.CollarStyle = 0
                    udtStyleText.CollarStyle = "No Collar"

                    chkFWaistPleats.Enabled = False
                    If Not udtStyle.BeltedFront Then Call EnableFrontTorsoDartsByStyle()

                    If udtStyle.FNeckline = 29 Then Call ResetFrontClosureOption()

                    If udtStyle.NumFTorsoDarts = 0 Then udtStyle.NumFTorsoDarts = 1
                    FTorsoDartBtns(udtStyle.NumFTorsoDarts).Checked = True

                Case 6 ' 2 neckline and armseye darts
                    Call EnableFrontDartShapes(True)
                    ' Only necklines 24 and 25 survive; any other neckline is forced to Jewel
                    ' before the reset call.
                    If udtStyle.FNeckline <> 24 And udtStyle.FNeckline <> 25 Then
                        udtStyle.FNeckline = 1
                        udtStyleText.FNeckline = "Jewel"
                        Call ResetFrontNecklineOption()
                    End If
                    udtStyle.CollarStyle = 0
                    udtStyleText.CollarStyle = "No Collar"
                    FDartStyleBtns(2).Enabled = False
                    If udtStyle.FDartShape = 2 Then
                        udtStyle.FDartShape = 0
                        udtStyleText.FDartShape = "Straight"
                        FDartStyleBtns(udtStyle.FDartShape).Checked = True
                    End If

                Case 10 'darts
                    Call EnableFrontTorsoDarts(False, 1)
                    Call EnableBackTorsoDarts(False, 1)

                    Call AllFormSettings.EnableHemlineSweep(False)
                    Call AllFormSettings.EnableHemShape(False)

                    Call modComboSettings.EnableCfExtension(False)
                    Call modComboSettings.EnableCbExtension(False)

                    Call AllFormSettings.EnableTrainStyles(False)

                    Select Case udtStyle.FNeckline
                        Case 8, 19, 20, 21, 22, 23, 24, 25, 29
                            Call ResetFrontNecklineOption()
                    End Select

                    If udtStyle.FNeckline = 29 Then Call ResetFrontClosureOption()
                    ' Hip ease is locked to the chest ease, copying both the displayed text and
                    ' the stored value, so the two stay equal.
                    cmbHipEase.Enabled = False
                    cmbHipEase.Text = cmbChestEase.Text
                    udtSetting.HipEase = udtSetting.ChestEase

                    cmbFlare.Enabled = False

                    ' Back dart buttons 5 to 8 are blocked. A stored back dart above 4 falls back
                    ' to 1, "Shoulder". For example, BDarts 6 becomes 1 and button 1 is checked.
                    UBDartBtns(5).Enabled = False
                    UBDartBtns(6).Enabled = False
                    UBDartBtns(7).Enabled = False
                    UBDartBtns(8).Enabled = False

                    If udtStyle.BDarts > 4 Then
                        udtStyle.BDarts = 1
                        udtStyleText.BDarts = "Shoulder"
                        UBDartBtns(1).Checked = True
                    End If

                Case 11 'doll dart
                    Call EnableFrontTorsoDarts(False, 1)
                    Call EnableBackTorsoDarts(False, 1)

                    Call AllFormSettings.EnableHemlineSweep(False)
                    Call AllFormSettings.EnableHemShape(False)
                    Call AllFormSettings.EnableHemTreatment(False)
                    Call AllFormSettings.EnableTrainStyles(False)

                    cmbFlare.Enabled = True
                    ' Flare defaults to 2 only when unset. The shown text is that value scaled by
                    ' udtGlobal.dUnits and rounded by CInt; with a factor of 1.5 it would read
                    ' "3".
                    If udtSetting.HemFlare = 0 Then
                        udtSetting.HemFlare = 2
                        cmbFlare.Text = CInt(udtSetting.HemFlare * udtGlobal.dUnits).ToString
                    End If

                    UBDartBtns(5).Enabled = False
                    UBDartBtns(6).Enabled = False
                    UBDartBtns(7).Enabled = False
                    UBDartBtns(8).Enabled = False

                    ' Unlike branch 10, a back dart of 5 to 8 is reset through ResetBackDartOption
                    ' instead of being set directly.
                    Select Case udtStyle.BDarts
                        Case 5, 6, 7, 8
                            Call ResetBackDartOption()
                    End Select

                Case 14  '1 up the back shaped hem
                    Call EnableFrontTorsoDarts(False, 0)
                    Call modClosuresNavigation.EnableFrontClosures(False)
                    Call modClosuresNavigation.EnableBackClosures(True)
                    ' These styles turn off torso darts, front closures and waist fit, and enable
                    ' back closures. Only closure buttons 0 and 5 are re-enabled.
                    Call AllFormSettings.EnableWaistFit(False, 1)

                    UClosureBtns(0).Enabled = True
                    UClosureBtns(5).Enabled = True

                    ' While a saved style is loading (gbLoadStyle True), its closure is kept.
                    ' Otherwise any closure other than 0 is replaced by "No Closure".
                    If gbLoadStyle = False Then
                        If udtStyle.UClosure <> 0 Then
                            udtStyle.UClosure = 0
                            udtStyleText.UClosure = "No Closure"
                            UClosureBtns(udtStyle.UClosure).Checked = True
                        End If
                    End If

                    ' Any neckline other than 1 is reset.
                    If udtStyle.FNeckline <> 1 Then Call ResetFrontNecklineOption()

                Case 15, 18 'no front darts, straight
                    Call EnableFrontTorsoDarts(False, 0)
                    Call modClosuresNavigation.EnableFrontClosures(False)
                    Call modClosuresNavigation.EnableBackClosures(True)
                    Call AllFormSettings.EnableWaistFit(False, 1)

                    UClosureBtns(0).Enabled = True
                    UClosureBtns(5).Enabled = True

                    If gbLoadStyle = False Then
                        If udtStyle.UClosure <> 0 Then
                            udtStyle.UClosure = 0
                            udtStyleText.UClosure = "No Closure"
                            UClosureBtns(udtStyle.UClosure).Checked = True
                        End If
                    End If

                    If udtStyle.FNeckline <> 1 Then Call ResetFrontNecklineOption()

            End Select

            ' This second pass runs after every case above, so it decides the final enabled state
            ' of cmbShoulderDartPos. Any style other than 0, 14, 15 or 18 enables it only when a
            ' front or back dart style has a shoulder dart, as in the check near the top.
            Select Case udtStyle.FDarts
                ' No front dart disables all four dart adjustment combos, and clears the override
                ' to 0 in both the setting and the text.
                Case 0
                    cmbDartOverride.Enabled = False
                    cmbBustCupAdj.Enabled = False
                    cmbDartPtHorz.Enabled = False
                    cmbDartPtVert.Enabled = False
                    cmbShoulderDartPos.Enabled = False
                    udtSetting.DartOverride = 0
                    cmbDartOverride.Text = "0"
                ' These codes clear the override but leave the dart point combos in whatever state
                ' they had before.
                Case 14, 15, 18
                    cmbShoulderDartPos.Enabled = False
                    cmbDartOverride.Enabled = False
                    cmbBustCupAdj.Enabled = False
                    udtSetting.DartOverride = 0
                    cmbDartOverride.Text = "0"
                Case Else
                    cmbDartOverride.Enabled = True
                    cmbBustCupAdj.Enabled = True
                    cmbDartPtHorz.Enabled = True
                    cmbDartPtVert.Enabled = True
                    cmbShoulderDartPos.Enabled = (udtStyle.FDarts = 4 Or udtStyle.FDarts = 8 Or udtStyle.FDarts = 13 Or udtStyle.BDarts = 1 Or udtStyle.BDarts = 5 Or udtStyle.BDarts = 8)
            End Select

            ' List selections follow the text fields, which may have been rewritten by the
            ' branches above, before the neckline list is reloaded for the dart style.
            lstFNeckStyles.SelectedItem = udtStyleText.FNeckline
            lstCollarStyles.SelectedItem = udtStyleText.CollarStyle

            Call LoadFrontNecklinesByDartStyles()

            ' Clearing the flag last lets the guarded routines run normally again once every
            ' control has been set.
            gbSetFrontDarts = False

        Catch ex As Exception
            ' The failing method's name is read by reflection and passed to GeneralError with the
            ' exception.
            Dim ThisMethod As String = System.Reflection.MethodBase.GetCurrentMethod.Name
            Call GeneralError(ThisMethod, ex)
        End Try
    End Sub
End Module
