' Members of 005's modSetComponentOptions that the code compiled into 013 calls and no module compiled into 013
' holds: copied from 005_BriroRia/src/modSetComponentOptions.vb as they stand.
Partial Module modSetComponentOptions


    Friend Sub SetDressHemSweepOptions()

        '*********************************************************************************************
        ' Description:  Sets user interface control availability and values based on tailored settings.
        ' Returns:      None
        '*********************************************************************************************

        If giGarmentType = 3 Then

            ' For dresses, wrap shape is offered only with a center front skirt opening.
            If udtStyle.UClosure = CF_SKIRT_OPENING Then
                EnableSkirtWrapShape(True)
            Else
                EnableSkirtWrapShape(False)
            End If
        End If

        Select Case giGarmentType

            Case 3

                EnableDressSkirtPleatsByStyle()

            Case 8

                EnableSkirtPleatsByStyle()

            Case Else

                EnablePleatsByStyle()

        End Select

        Select Case udtStyle.HemlineSweep

            ' Sweeps 1 and 3 turn flare off and restore hem shape by style, unless
            ' SetHemShapeStyles is running or the garment type is 5. Sweep 2 turns flare on and
            ' disables hem shape.
            Case 1, 3

                If gbSetHemShape = False Then
                    If giGarmentType <> 5 Then
                        EnableHemShapeByStyle()
                    End If
                End If

                cmbFlare.Enabled = False
                cmbFlareDepth.Enabled = False

            Case 2

                EnableHemShape(False)

                If gbSetHemTreatment = False Then
                    EnableHemlineTreatmentByStyle()
                End If

                cmbFlare.Enabled = True
                ' Flare depth is offered only when the finished length exceeds hip depth by more
                ' than 1. Example: with HipDepth 8, FinLength 9 disables it and FinLength 10
                ' enables it.
                If udtSetting.FinLength > udtSetting.HipDepth + 1 Then
                    cmbFlareDepth.Enabled = True
                    ' Flare depth is capped at 3 less than the finished length. Example: FinLength
                    ' 20 and FlareDepth 19 become 17. The text shows the value multiplied by
                    ' udtGlobal.dUnits, so with dUnits 2 it reads "34".
                    If udtSetting.FlareDepth > udtSetting.FinLength - 3 Then
                        udtSetting.FlareDepth = udtSetting.FinLength - 3
                        cmbFlareDepth.Text = CInt(udtSetting.FlareDepth * udtGlobal.dUnits).ToString()
                    End If
                Else
                    cmbFlareDepth.Enabled = False
                End If

                ' A zero flare is replaced by 5 so the flared sweep always has a flare to draw.
                ' The text is scaled by dUnits the same way as the flare depth.
                If udtSetting.HemFlare = 0 Then
                    udtSetting.HemFlare = 5
                    cmbFlare.Text = CInt(udtSetting.HemFlare * udtGlobal.dUnits).ToString()
                End If

                Select Case giGarmentType

                    Case 3

                        If udtStyle.UClosure = CF_SKIRT_OPENING Then

                            WrapShapeBtns(STRAIGHT_SKIRT_WRAP_SHAPE).Enabled = False
                            udtStyle.SkirtWrapShape = BENT_SKIRT_WRAP
                            udtStyleText.SkirtWrapShape = "Straight"
                            WrapShapeBtns(udtStyle.SkirtWrapShape).Checked = True
                        End If
                End Select

        End Select

        ' SetDressWaistSkirtDarts reads HemlineSweep, because the least-full sweep keeps the upper
        ' waist darts disabled. It is therefore re-run after a sweep change for dress lengths 1
        ' and 2.
        If giGarmentType = 3 Then

            Select Case udtStyle.ULength

                Case 1, 2

                    SetDressWaistSkirtDarts()

            End Select

        End If

    End Sub


    Friend Sub SetDressWaistFitOptions()

        '*********************************************************************************************
        ' Description:  Sets user interface control availability and values based on tailored settings.
        ' Returns:      None
        '*********************************************************************************************

        Select Case udtStyle.ULength

            ' Only a dress, garment type 3, with ULength 1 or 2 reloads the skirt list and its
            ' styles.
            Case 1, 2

                If giGarmentType = 3 Then
                    LoadDressSkirtsListBox()
                    EnableDressSkirtStyles()
                End If

        End Select

    End Sub


    Friend Sub SetHemShapeStyles()

        '*********************************************************************************************
        ' Description:  Sets user interface control availability and values based on tailored settings.
        ' Returns:      None
        '*********************************************************************************************

        Try

            ' This flag stays True while the hem shape rules run. Other routines check it and skip
            ' EnableHemShapeByStyle, so they cannot undo the shape-specific settings made below.
            ' It is cleared again at the end.
            gbSetHemShape = True

            ' Garment types 5 and 6 change nothing in this block, but the pleat step after it
            ' still runs for them.
            Select Case giGarmentType

                Case 2, 4, 7, 14

                    ' Closure rules are skipped while the matching closure flag is set, so they
                    ' are not re-applied in the middle of a closure change.
                    If gbSetFrontClosure = False Then
                        EnableFrontClosuresByStyle()
                    End If

                    If gbSetBackClosure = False Then
                        EnableBackClosuresByStyle()
                    End If

                    Select Case udtStyle.HemShape

                        Case STRAIGHT_HEM_SHAPE

                            EnableWaistFitByStyle()
                            EnableHemSweepByStyle()

                            If gbSetHemTreatment = False Then
                                EnableHemlineTreatmentByStyle()
                            End If

                            EnableCenterExtensionByStyle()

                            EnableLengthOptions(True)

                            ' Hem depth is enabled only for the hem shapes handled in the 3, 4, 5,
                            ' 8 and 9 branches. Any shape value not listed leaves it as it was.
                            cmbFHemDepth.Enabled = False

                        Case 2

                            EnableHemlineSweep(False)
                            EnableHemTreatment(False)
                            EnableWaistFitByStyle()

                            EnableCfExtension(False)
                            EnableCbExtension(False)

                            EnableLengthOptions(True)

                            cmbFHemDepth.Enabled = False

                        Case 3, 4, 5, 8

                            EnableWaistFitByStyle()

                            EnableHemlineSweep(False)
                            EnableHemTreatment(False)

                            EnableCfExtension(False)
                            EnableCbExtension(True)

                            EnableLengthOptions(True)

                            ' Negating both sides reverses the test, so this is true when
                            ' FinLength is at most LFDartLength. Example: FinLength 6 and
                            ' LFDartLength 7 give -6 >= -7, so the single front torso dart is
                            ' disabled and any torso dart choice drops back to none.
                            If -udtSetting.FinLength >= -udtSetting.LFDartLength Then
                                FTorsoDartBtns(DART_ONE).Enabled = False
                                If udtStyle.NumFTorsoDarts <> NO_DARTS Then
                                    udtStyle.NumFTorsoDarts = NO_DARTS
                                    FTorsoDartBtns(udtStyle.NumFTorsoDarts).Checked = True
                                End If
                            Else
                                FTorsoDartBtns(DART_ONE).Enabled = True
                            End If

                            cmbFHemDepth.Enabled = True

                        Case 6

                            EnableWaistFitByStyle()
                            EnableHemlineSweep(False)
                            EnableHemTreatment(False)

                            EnableCfExtension(False)
                            EnableCbExtension(True)

                            EnableFrontClosures(False)
                            EnableLengthOptions(True)

                            ' Front closures are all disabled first. Only these three are enabled
                            ' again, and any other current choice falls back to single breasted.
                            UClosureBtns(SINGLE_BREASTED_CLOSURE).Enabled = True
                            UClosureBtns(DOUBLE_BREASTED_CLOSURE).Enabled = True
                            UClosureBtns(THREE_PIECE_CLOSURE).Enabled = True

                            Select Case udtStyle.UClosure

                                Case SINGLE_BREASTED_CLOSURE, DOUBLE_BREASTED_CLOSURE, THREE_PIECE_CLOSURE

                                Case Else

                                    udtStyle.UClosure = SINGLE_BREASTED_CLOSURE
                                    udtStyleText.UClosure = "Single Breasted"
                                    UClosureBtns(udtStyle.UClosure).Checked = True

                            End Select

                            cmbFHemDepth.Enabled = False

                        Case 7

                            EnableWaistFitByStyle()
                            EnableHemlineSweep(False)
                            EnableHemTreatment(False)

                            EnableCfExtension(True)
                            EnableCbExtension(False)

                            EnableBackClosures(False)

                            EnableLengthOptions(True)

                            ' Back closures are limited to these three. A current choice of 3 or 4
                            ' is reset by ResetBackClosureOption.
                            BClosureBtns(ZIPPER_CLOSURE).Enabled = True
                            BClosureBtns(BUTTONS_CLOSURE).Enabled = True
                            BClosureBtns(2).Enabled = True

                            Select Case udtStyle.BClosure

                                Case 3, 4

                                    ResetBackClosureOption()

                            End Select

                            ' This is the same test as the front dart check, but it compares the
                            ' finished length with LBDartLength and acts on the back torso dart.
                            If -udtSetting.FinLength >= -udtSetting.LBDartLength Then
                                BTorsoDartBtns(DART_ONE).Enabled = False
                                If udtStyle.NumBTorsoDarts <> NO_DARTS Then
                                    udtStyle.NumBTorsoDarts = NO_DARTS
                                    BTorsoDartBtns(udtStyle.NumBTorsoDarts).Checked = True
                                End If
                            Else
                                BTorsoDartBtns(DART_ONE).Enabled = True
                            End If

                            cmbFHemDepth.Enabled = False

                        Case 9

                            EnableWaistFitByStyle()
                            EnableHemlineSweep(True)
                            EnableHemTreatment(False)

                            EnableCfExtension(False)
                            EnableCbExtension(False)

                            EnableLengthOptions(True)
                            ' The least-full sweep cannot be combined with this hem shape. A
                            ' current least-full choice is changed to same-as-front in the model,
                            ' the text and the button.
                            HemSweepBtns(HEMLINE_SWEEP_LEAST_FULL).Enabled = False
                            If udtStyle.HemlineSweep = HEMLINE_SWEEP_LEAST_FULL Then
                                udtStyle.HemlineSweep = HEMLINE_SWEEP_SAME_AS_FRONT
                                udtStyleText.HemlineSweep = "Straight"
                                HemSweepBtns(udtStyle.HemlineSweep).Checked = True
                            End If

                            cmbFHemDepth.Enabled = True

                    End Select

                Case 3

                    If gbSetFrontClosure = False Then
                        EnableFrontClosuresByStyle()
                    End If

                    If gbSetBackClosure = False Then
                        EnableBackClosuresByStyle()
                    End If

                    Select Case udtStyle.HemShape

                        Case STRAIGHT_HEM_SHAPE

                            EnableHemSweepByStyle()

                            If gbSetHemTreatment = False Then
                                EnableHemlineTreatmentByStyle()
                            End If

                            EnableCenterExtensionByStyle()

                            EnableLengthOptions(True)

                            FTorsoDartBtns(DART_ONE).Enabled = True

                            ' Waist fit button 3 is enabled here only for ULength 4. It is not
                            ' disabled for other lengths.
                            If udtStyle.ULength = 4 Then
                                WaistFitBtns(3).Enabled = True
                            End If

                            cmbFHemDepth.Enabled = False

                        Case 3, 4, 5, 8

                            EnableHemlineSweep(True)
                            EnableHemTreatment(False)

                            EnableCfExtension(False)
                            EnableCbExtension(True)

                            EnableLengthOptions(True)

                            ' Flare controls are turned off for these shaped hems.
                            cmbFlare.Enabled = False
                            cmbFlareDepth.Enabled = False

                            HemSweepBtns(HEMLINE_SWEEP_LEAST_FULL).Enabled = False
                            If udtStyle.HemlineSweep = HEMLINE_SWEEP_LEAST_FULL Then
                                udtStyle.HemlineSweep = HEMLINE_SWEEP_SAME_AS_FRONT
                                udtStyleText.HemlineSweep = "Straight"
                                HemSweepBtns(udtStyle.HemlineSweep).Checked = True
                            End If

                            If -udtSetting.FinLength >= -udtSetting.LFDartLength Then
                                FTorsoDartBtns(DART_ONE).Enabled = False
                                If udtStyle.NumFTorsoDarts <> NO_DARTS Then
                                    udtStyle.NumFTorsoDarts = NO_DARTS
                                    FTorsoDartBtns(udtStyle.NumFTorsoDarts).Checked = True
                                End If
                            Else
                                FTorsoDartBtns(DART_ONE).Enabled = True
                            End If

                            cmbFHemDepth.Enabled = True

                        Case 7

                            EnableHemlineSweep(True)
                            EnableHemTreatment(False)

                            EnableCfExtension(True)
                            EnableCbExtension(False)

                            EnableLengthOptions(True)

                            HemSweepBtns(HEMLINE_SWEEP_LEAST_FULL).Enabled = False
                            If udtStyle.HemlineSweep = HEMLINE_SWEEP_LEAST_FULL Then
                                udtStyle.HemlineSweep = HEMLINE_SWEEP_SAME_AS_FRONT
                                udtStyleText.HemlineSweep = "Straight"
                                HemSweepBtns(udtStyle.HemlineSweep).Checked = True
                            End If

                            If -udtSetting.FinLength >= -udtSetting.LFDartLength Then
                                FTorsoDartBtns(DART_ONE).Enabled = False
                                If udtStyle.NumFTorsoDarts <> NO_DARTS Then
                                    udtStyle.NumFTorsoDarts = NO_DARTS
                                    FTorsoDartBtns(udtStyle.NumFTorsoDarts).Checked = True
                                End If
                            Else
                                FTorsoDartBtns(DART_ONE).Enabled = True
                            End If

                            cmbFHemDepth.Enabled = False

                        Case 9

                            EnableHemlineSweep(True)
                            EnableHemTreatment(False)

                            EnableCfExtension(False)
                            EnableCbExtension(False)

                            EnableLengthOptions(True)
                            HemSweepBtns(HEMLINE_SWEEP_LEAST_FULL).Enabled = False
                            If udtStyle.HemlineSweep = HEMLINE_SWEEP_LEAST_FULL Then
                                udtStyle.HemlineSweep = HEMLINE_SWEEP_SAME_AS_FRONT
                                udtStyleText.HemlineSweep = "Straight"
                                HemSweepBtns(udtStyle.HemlineSweep).Checked = True
                            End If

                            cmbFHemDepth.Enabled = True

                    End Select

                Case 8

                    Select Case udtStyle.HemShape

                        Case STRAIGHT_HEM_SHAPE

                            EnableLowerClosures(True)
                            EnableHemSweepByStyle()

                            If gbSetHemTreatment = False Then
                                EnableHemlineTreatmentByStyle()
                            End If

                            EnableCenterExtensionByStyle()

                            EnableLengthOptions(True)

                            cmbFHemDepth.Enabled = False

                        Case 3, 5, 8

                            EnableLowerClosures(True)

                            EnableHemlineSweep(False)
                            EnableHemTreatment(False)

                            EnableCfExtension(False)
                            EnableCbExtension(True)

                            EnableLengthOptions(True)
                            HemSweepBtns(HEMLINE_SWEEP_LEAST_FULL).Enabled = False
                            If udtStyle.HemlineSweep = HEMLINE_SWEEP_LEAST_FULL Then
                                udtStyle.HemlineSweep = HEMLINE_SWEEP_SAME_AS_FRONT
                                udtStyleText.HemlineSweep = "Straight"
                                HemSweepBtns(udtStyle.HemlineSweep).Checked = True
                            End If

                            cmbFHemDepth.Enabled = True

                        Case 7

                            EnableLowerClosures(True)

                            EnableHemlineSweep(False)
                            EnableHemTreatment(False)

                            EnableCfExtension(True)
                            EnableCbExtension(False)

                            EnableLengthOptions(True)
                            HemSweepBtns(HEMLINE_SWEEP_LEAST_FULL).Enabled = False
                            If udtStyle.HemlineSweep = HEMLINE_SWEEP_LEAST_FULL Then
                                udtStyle.HemlineSweep = HEMLINE_SWEEP_SAME_AS_FRONT
                                udtStyleText.HemlineSweep = "Straight"
                                HemSweepBtns(udtStyle.HemlineSweep).Checked = True
                            End If

                            cmbFHemDepth.Enabled = False

                        Case 9

                            EnableHemlineSweep(True)
                            EnableHemTreatment(False)

                            EnableCfExtension(False)
                            EnableCbExtension(False)

                            EnableLowerClosures(True)

                            EnableLengthOptions(True)
                            HemSweepBtns(HEMLINE_SWEEP_LEAST_FULL).Enabled = False
                            If udtStyle.HemlineSweep = HEMLINE_SWEEP_LEAST_FULL Then
                                udtStyle.HemlineSweep = HEMLINE_SWEEP_SAME_AS_FRONT
                                udtStyleText.HemlineSweep = "Straight"
                                HemSweepBtns(udtStyle.HemlineSweep).Checked = True
                            End If

                            cmbFHemDepth.Enabled = True

                    End Select

                Case 5

                Case 6

            End Select

            ' Pleat availability is refreshed for every garment type after the hem shape changes,
            ' using the dress, skirt or general pleat rules.
            Select Case giGarmentType

                Case 3

                    EnableDressSkirtPleatsByStyle()

                Case 8

                    EnableSkirtPleatsByStyle()

                Case Else

                    EnablePleatsByStyle()

            End Select

            gbSetHemShape = False

        Catch ex As Exception

            Dim strProcName As String = MethodBase.GetCurrentMethod().Name
            GeneralError(strProcName, ex)

        End Try

    End Sub


    Friend Sub SetWaistlineCasingOptions()

        '*********************************************************************************************
        ' Description:  Sets user interface control availability and values based on tailored settings.
        ' Returns:      None
        '*********************************************************************************************

        If udtStyle.Casing = True Then

            ' A casing turns waist fit off, and hem shape 2 is not allowed with a casing.
            EnableWaistFit(False, 3)

            HemShapeBtns(2).Enabled = False
            If udtStyle.HemShape = 2 Then
                udtStyle.HemShape = STRAIGHT_HEM_SHAPE
                udtStyleText.HemShape = "Straight"
                HemShapeBtns(udtStyle.HemShape).Checked = True
            End If

        Else

            ' Without a casing, hem shape and waist fit go back to their style rules. Hem shape is
            ' skipped while SetHemShapeStyles runs and for garment type 5.
            If gbSetHemShape = False Then
                If giGarmentType <> 5 Then
                    EnableHemShapeByStyle()
                End If
            End If

            EnableWaistFitByStyle()

        End If

    End Sub

End Module
