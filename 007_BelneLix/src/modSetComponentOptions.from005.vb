' Members of 005's version of this module that code compiled into 007 (005's shell or 007's
' own modules) calls and 007's version lacks: copied from 005_BriroRia as they stand.
Partial Module modSetComponentOptions

    Friend Sub SetWrapShape()

        '*********************************************************************************************
        ' Description:  Sets user interface control availability and values based on tailored settings.
        ' Returns:      None
        '*********************************************************************************************

        Select Case giGarmentType

            ' Only garment types 6 and 8 are affected. Other types leave the waist options
            ' untouched.
            Case 6, 8

                Select Case udtStyleText.SkirtWrapShape

                    Case "Straight"

                        ' All waistlines are disabled first, then only the ones allowed for the
                        ' wrap shape are enabled again. A straight wrap also allows the facing
                        ' waist.
                        EnableWaistlines(False)
                        WaistBtns(PLAIN_WAIST).Enabled = True
                        WaistBtns(FACING_WAIST).Enabled = True
                        WaistBtns(NO_WAIST).Enabled = True

                    Case Else

                        EnableWaistlines(False)
                        WaistBtns(PLAIN_WAIST).Enabled = True
                        WaistBtns(NO_WAIST).Enabled = True

                End Select

                ' Any waist other than plain or none is replaced by the plain waistband.
                Select Case udtStyle.LWaist

                    Case PLAIN_WAIST, NO_WAIST

                    Case Else

                        udtStyle.LWaist = PLAIN_WAIST
                        udtStyleText.LWaistline = "Waistband"
                        WaistBtns(udtStyle.LWaist).Checked = True

                End Select

        End Select

    End Sub

    Friend Sub SetDressWaistSkirtDarts()

        '*********************************************************************************************
        ' Description:  Sets user interface control availability and values based on tailored settings.
        ' Returns:      None
        '*********************************************************************************************

        Try

            ' Both upper waist dart groups are disabled first. Only the branches below enable them
            ' again, so a fit or style that is not listed leaves them off.
            EnableUpperFrontWaistDarts(False)

            EnableUpperBackWaistDarts(False)

            Select Case udtStyle.WaistFit

                Case FITTED_WAIST

                    Select Case udtStyle.LStyle

                        Case BASIC_SKIRT_STYLE, WAISTED_BIAS_SKIRT_STYLE

                            ' For a fitted waist, waist darts follow torso darts. No torso darts
                            ' means no waist darts. Otherwise at least one waist dart is forced
                            ' and "no darts" cannot be picked.
                            If udtStyle.NumFTorsoDarts = 0 Then
                                udtStyle.NumFWaistDarts = 0
                                FWaistDartBtns(NO_DARTS).Checked = True
                            Else
                                ' The least-full sweep leaves the dart buttons disabled, but the
                                ' dart count is still corrected below.
                                If udtStyle.HemlineSweep <> HEMLINE_SWEEP_LEAST_FULL Then
                                    EnableUpperFrontWaistDarts(True)
                                End If
                                FWaistDartBtns(NO_DARTS).Enabled = False
                                If udtStyle.NumFWaistDarts = 0 Then
                                    udtStyle.NumFWaistDarts = 1
                                    FWaistDartBtns(DART_ONE).Checked = True
                                End If
                            End If

                            If udtStyle.NumBTorsoDarts = 0 Then
                                udtStyle.NumBWaistDarts = 0
                                BWaistDartBtns(NO_DARTS).Checked = True
                            Else
                                If udtStyle.HemlineSweep <> HEMLINE_SWEEP_LEAST_FULL Then
                                    EnableUpperBackWaistDarts(True)
                                End If
                                BWaistDartBtns(NO_DARTS).Enabled = False
                                If udtStyle.NumBWaistDarts = 0 Then
                                    udtStyle.NumBWaistDarts = 1
                                    BWaistDartBtns(DART_ONE).Checked = True
                                End If
                            End If

                    End Select

                Case Else

                    Select Case udtStyle.LStyle

                        Case BASIC_SKIRT_STYLE

                            If udtStyle.HemlineSweep <> HEMLINE_SWEEP_LEAST_FULL Then
                                EnableUpperFrontWaistDarts(True)
                                EnableUpperBackWaistDarts(True)
                            End If

                            If udtStyle.NumFTorsoDarts = 0 Then
                                udtStyle.NumFWaistDarts = 0
                                FWaistDartBtns(NO_DARTS).Checked = True
                            End If

                            If udtStyle.NumBTorsoDarts = 0 Then
                                udtStyle.NumBWaistDarts = 0
                                BWaistDartBtns(NO_DARTS).Checked = True
                            End If

                        Case WAISTED_BIAS_SKIRT_STYLE

                            ' The front waist dart count is fixed at one for this style, and only
                            ' the back group is enabled.
                            EnableUpperBackWaistDarts(True)
                            udtStyle.NumFWaistDarts = 1
                            FWaistDartBtns(DART_ONE).Checked = True

                        Case BONED_SKIRT_STYLE, PANNIER_SKIRT_STYLE, CORSET_SKIRT_STYLE

                            EnableUpperFrontWaistDarts(True)
                            EnableUpperBackWaistDarts(True)

                            If udtStyle.NumFTorsoDarts = 0 Then
                                udtStyle.NumFWaistDarts = 0
                                FWaistDartBtns(NO_DARTS).Checked = True
                            End If

                            If udtStyle.NumBTorsoDarts = 0 Then
                                udtStyle.NumBWaistDarts = 0
                                BWaistDartBtns(NO_DARTS).Checked = True
                            End If

                    End Select

            End Select

            ' This runs after the waist-fit rules, so for ULength 2 it overrides any zero set
            ' above. Both sides end with exactly one waist dart, and "no darts" is disabled.
            If udtStyle.ULength = 2 Then
                FWaistDartBtns(NO_DARTS).Enabled = False
                FWaistDartBtns(DART_ONE).Checked = True
                udtStyle.NumFWaistDarts = 1

                BWaistDartBtns(NO_DARTS).Enabled = False
                BWaistDartBtns(DART_ONE).Checked = True
                udtStyle.NumBWaistDarts = 1

            End If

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

    Friend Sub SetSkirtFlounceStyles()

        '*********************************************************************************************
        ' Description:  Sets user interface control availability and values based on tailored settings.
        ' Returns:      None
        '*********************************************************************************************

    End Sub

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

End Module
