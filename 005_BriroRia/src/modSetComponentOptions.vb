Imports System.Reflection
Imports DevExpress.XtraBars
Imports DevExpress.XtraEditors
Imports System.ComponentModel

Module modSetComponentOptions

    Friend Sub SetSideBoxPleats()

        '*********************************************************************************************
        ' Description:  Sets user interface control availability and values based on tailored settings.
        ' Returns:      None
        '*********************************************************************************************

        Try

            If udtStyle.SsBoxPleat = True Then
                HemShapeBtns(NARROW_HEM_SHAPE).Enabled = False
                ' A narrow hem already selected is replaced with straight. The model value, its
                ' text and the checked button are changed together so they stay in step.
                If udtStyle.HemShape = NARROW_HEM_SHAPE Then
                    udtStyle.HemShape = STRAIGHT_HEM_SHAPE
                    udtStyleText.HemShape = "Straight"
                    HemShapeBtns(udtStyle.HemShape).Checked = True
                End If
                cmbPleatWidth.Enabled = True
            Else
                HemShapeBtns(NARROW_HEM_SHAPE).Enabled = True
                ' The pleat width list is shared with the center front and center back box pleats,
                ' so it is disabled only when none of the three is on.
                If udtStyle.CFBoxPleat = False And udtStyle.CbBoxPleat = False Then
                    cmbPleatWidth.Enabled = False
                End If
            End If

        Catch ex As Exception

            Dim strProcName As String = MethodBase.GetCurrentMethod().Name
            GeneralError(strProcName, ex)

        End Try

    End Sub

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

    Friend Sub SetDressWaistSkirtStyles()

        '*********************************************************************************************
        ' Description:  Sets user interface control availability and values based on tailored settings.
        ' Returns:      None
        '*********************************************************************************************

        Try

            EnableSkirtStyleSettings()

            EnableHemSweepByStyle()

            ' Hem shape rules are skipped while SetHemShapeStyles is running and for garment type
            ' 5.
            If gbSetHemShape = False Then
                If giGarmentType <> 5 Then
                    EnableHemShapeByStyle()
                End If
            End If

            If gbSetHemTreatment = False Then
                EnableHemlineTreatmentByStyle()
            End If

            EnableCenterExtensionByStyle()

            EnableDressSkirtPleatsByStyle()

            EnableInitialSkirtStyleSettings()

            ' Dart rules run after the initial skirt style settings so the dart counts they set
            ' are applied last among these steps.
            SetDressWaistSkirtDarts()

            If udtStyle.LStyle = NW_SEAM_SKIRT_STYLE Then
                EnableSkirtWrapShape(True)
            End If

            Select Case udtStyle.LStyle

                ' Circle skirt options are enabled only for skirt style 3 and disabled for every
                ' other style.
                Case 3

                    EnableCircleSkirts(True)

                Case Else

                    EnableCircleSkirts(False)

            End Select

        Catch ex As Exception

            Dim strProcName As String = MethodBase.GetCurrentMethod().Name
            GeneralError(strProcName, ex)

        End Try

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

    Friend Sub SetShoulderLength()

        '*********************************************************************************************
        ' Description:  This procedure sets the user interface to handle the shoulder length settings.
        ' Returns:      None
        ' Globals:      udtStyle, udtStyleText, udtSetting
        '*********************************************************************************************

        Try

            Select Case giGarmentType

                ' Garment type 1 always gets the standard armhole, whatever the shoulder length,
                ' and its sleeve style is never reset here.
                Case 1

                    udtStyle.ArmholeType = STANDARD_ARMHOLE

                Case Else

                    ' 3 / 8 is floating division, 0.375. Above it the armhole becomes deltoid, and
                    ' only the listed sleeve styles are kept. At -0.25 or less the armhole is off
                    ' the shoulder unless the sleeve is one of 8, 14, 18, 34 or 44. Values in
                    ' between keep the standard armhole.
                    If udtSetting.ShoulderLength > 3 / 8 Then

                        udtStyle.ArmholeType = DELTOID_ARMHOLE

                        Select Case udtStyle.SleeveStyle

                            Case 1, 2, 5, 6, 7, 9, 11, 12, 13, 17, 21, 22, 24, 25, 26, 27, 28, 42, 43, 45

                            Case Else

                                udtStyle.SleeveStyle = NO_SLEEVE
                                udtStyleText.SleeveStyle = "No Sleeve"

                        End Select

                    ElseIf udtSetting.ShoulderLength <= -0.25 Then

                        Select Case udtStyle.SleeveStyle

                            Case 8, 14, 18, 34, 44

                                udtStyle.ArmholeType = STANDARD_ARMHOLE

                            Case Else

                                udtStyle.SleeveStyle = NO_SLEEVE
                                udtStyleText.SleeveStyle = "No Sleeve"
                                udtStyle.ArmholeType = OFF_THE_SHOULDER_ARMHOLE

                        End Select

                    Else

                        udtStyle.ArmholeType = STANDARD_ARMHOLE

                    End If

            End Select

        Catch ex As Exception

            Dim strProcName As String = MethodBase.GetCurrentMethod().Name
            ' Unlike the other routines in this module, errors here go to GeneralErrorNoDialog.
            GeneralErrorNoDialog(strProcName, ex)

        End Try

    End Sub

    Friend Sub SetPeplumStyles()

        '*********************************************************************************************
        ' Description:  Sets user interface control availability and values based on tailored settings.
        ' Returns:      None
        '*********************************************************************************************

        If gbSetBackClosure = False Then
            EnableBackClosuresByStyle()
        End If

        ' The peplum never allows the no-closure or beads front closure. A current choice of
        ' either is reset through ResetFrontClosureOption.
        UClosureBtns(NO_CLOSURE).Enabled = False
        UClosureBtns(BEADS_CLOSURE).Enabled = False

        Select Case udtStyle.UClosure
            Case NO_CLOSURE, BEADS_CLOSURE
                ResetFrontClosureOption()
        End Select

        ' Ruffle gathers stay on only for a gathered midriff or a ruffle hem. The gathered peplum
        ' case below enables them again.
        If udtStyleText.MidriffStyle <> "Gathered" And udtStyleText.HemlineTreatment <> "Ruffle" Then
            cmbRuffleGathers.Enabled = False
        End If

        ' A belt enables the facing midriff, but the gathered peplum case below runs later and
        ' disables it again.
        If udtStyle.BeltedFront = True Or udtStyle.BeltedBack = True Then
            MidriffBtns(FACING_MIDRIFF).Enabled = True
        End If

        Select Case udtStyleText.PeplumStyle

            Case "Waistband"

                ' The waistband peplum excludes belts. They are disabled and cleared both in the
                ' check boxes and in udtStyle.
                EnableHemTreatment(False)
                chkBeltBack.Enabled = False
                chkBeltFront.Enabled = False
                chkBeltBack.Checked = False
                chkBeltFront.Checked = False
                udtStyle.BeltedBack = False
                udtStyle.BeltedFront = False
            Case "Graduated", "Handkerchief"

                EnableBackClosures(False)
                EnableHemTreatment(False)
                chkBeltBack.Enabled = True
                chkBeltFront.Enabled = True
            Case "Pleated", "Flounce", "Petal", "Split"

                EnableHemTreatment(False)
                chkBeltBack.Enabled = True
                chkBeltFront.Enabled = True
            Case "Straight"

                If gbSetHemTreatment = False Then
                    EnableHemlineTreatmentByStyle()
                End If

                chkBeltBack.Enabled = True
                chkBeltFront.Enabled = True

            Case "Gathered"

                EnableHemTreatment(False)

                ' A gathered peplum allows only BASIC_HEM and treatment 1. Any treatment above 1
                ' is reset to BASIC_HEM.
                HemBtns(BASIC_HEM).Enabled = True
                HemBtns(1).Enabled = True

                If udtStyle.HemlineTreatment > 1 Then
                    udtStyle.HemlineTreatment = BASIC_HEM
                    udtStyleText.HemlineTreatment = "None"
                    HemBtns(udtStyle.HemlineTreatment).Checked = True
                End If

                MidriffBtns(FACING_MIDRIFF).Enabled = False
                chkBeltBack.Enabled = True
                chkBeltFront.Enabled = True
                cmbRuffleGathers.Enabled = True

        End Select

    End Sub

    Friend Sub SetDressBodiceLengthOptions()

        '*********************************************************************************************
        ' Description:  Sets user interface control availability and values based on tailored settings.
        ' Returns:      None
        '*********************************************************************************************

        cmbRaiseWaist.Enabled = False

        ' Waist pleats start enabled here, so only the ULength 3 branch below turns them off.
        chkFWaistPleats.Enabled = True
        chkBWaistPleats.Enabled = True

        ' The skirt, sweep, treatment, hem shape and blousing defaults are applied only when
        ' gbLoadStyle is False. When it is set, these values are left as they are.
        If gbLoadStyle = False Then
            udtStyle.LStyle = BASIC_SKIRT_STYLE
            udtStyleText.LStyle = "Classic"
            lstSkirtStyles.SelectedItem = udtStyleText.LStyle

            udtStyle.HemlineSweep = HEMLINE_SWEEP_SAME_AS_FRONT
            udtStyleText.HemlineSweep = "Straight"
            HemSweepBtns(udtStyle.HemlineSweep).Checked = True

            udtStyle.HemlineTreatment = BASIC_HEM
            udtStyleText.HemlineTreatment = "None"
            HemBtns(udtStyle.HemlineTreatment).Checked = True

            udtStyle.HemShape = STRAIGHT_HEM_SHAPE
            udtStyleText.HemShape = "Straight"
            HemShapeBtns(udtStyle.HemShape).Checked = True

            udtSetting.Blousing = 0
            cmbBlousing.Text = "0"

            EnableCircleSkirts(False)

        End If

        Select Case udtStyleText.UStyle

            Case "Peasant", "Pinafore"

                EnableWaistFit(False, 3)

            Case Else

                EnableWaistFit(True, 1)

        End Select

        Select Case udtStyle.ULength

            Case UL_NATURAL_WAISTLINE

                EnableFrontDressWaistStyles(False)
                EnableBackDressWaistStyles(False)
                EnableFrontTorsoDarts(True)
                EnableBackTorsoDarts(True)

                chkFYoke.Enabled = True
                chkBYoke.Enabled = True

                cmbRaiseWaist.Enabled = False
                cmbBlousing.Enabled = False
                cmbLength.Enabled = True
                cmbSkirtLength.Enabled = False

            Case UL_SMOCKED_WAISTLINE

                EnableFrontDressWaistStyles(False)
                EnableBackDressWaistStyles(False)
                EnableFrontTorsoDarts(True)
                EnableBackTorsoDarts(True)

                chkFYoke.Enabled = True
                chkBYoke.Enabled = True

                cmbRaiseWaist.Enabled = False
                cmbBlousing.Enabled = True
                cmbLength.Enabled = False
                cmbSkirtLength.Enabled = True

            Case UL_HIGH_WAISTLINE

                EnableFrontDressWaistStyles(True)
                EnableBackDressWaistStyles(True)
                EnableFrontTorsoDarts(True)
                EnableBackTorsoDarts(True)

                ChangeRaiseWaistline()

                chkFYoke.Enabled = True
                chkBYoke.Enabled = True

                cmbRaiseWaist.Enabled = True
                cmbBlousing.Enabled = False
                cmbLength.Enabled = False
                cmbSkirtLength.Enabled = True

                ' For the high waistline, the waist dart counts are copied from the torso dart
                ' counts.
                udtStyle.NumFWaistDarts = udtStyle.NumFTorsoDarts
                udtStyle.NumBWaistDarts = udtStyle.NumBTorsoDarts

            Case 3

                EnableYokes(False)

                EnableFrontWaistDarts(False)
                EnableBackWaistDarts(False)

                EnableFrontDressWaistStyles(True)
                EnableBackDressWaistStyles(True)

                ChangeRaiseWaistline()

                EnableFrontTorsoDarts(True)
                EnableBackTorsoDarts(True)

                ' ULength 3 does not allow waist pleats. They are cleared in the check boxes and
                ' in udtStyle so the two stay in step.
                chkFWaistPleats.Enabled = False
                chkFWaistPleats.Checked = False
                udtStyle.FWaistPleats = False

                chkBWaistPleats.Enabled = False
                chkBWaistPleats.Checked = False
                udtStyle.BWaistPleats = False

                cmbRaiseWaist.Enabled = True
                cmbBlousing.Enabled = False
                cmbLength.Enabled = False
                cmbSkirtLength.Enabled = True

        End Select

        Select Case udtStyleText.UStyle

            Case "Classic", "Sleeveless", "Tee Shirt"

                EnableFrontDarts(True)
                EnableBackDarts(True)

                If udtStyle.ULength = UL_HIGH_WAISTLINE Then
                    EnableWaistFit(True, 1)
                End If

        End Select

    End Sub

    Friend Sub SetJumpsuitBodiceLengthOptions()

        '*********************************************************************************************
        ' Description:  Sets user interface control availability and values based on tailored settings.
        ' Returns:      None
        '*********************************************************************************************

        EnableFrontDartsByStyle()

        EnableBackDartsByStyle()

        Select Case udtStyle.ULength

            Case UL_NATURAL_WAISTLINE

                EnableUpperFrontWaistDarts(False)
                EnableUpperBackWaistDarts(False)

                EnableFrontTorsoDartsByStyle()
                EnableBackTorsoDartsByStyle()

            Case UL_SMOCKED_WAISTLINE

                EnableUpperFrontWaistDarts(True)
                EnableUpperBackWaistDarts(True)

                EnableFrontTorsoDartsByStyle()
                EnableBackTorsoDartsByStyle()

                Select Case udtStyle.WaistFit

                    Case 1

                        ' With waist fit 1, each side gets at least one torso dart, and the waist
                        ' darts then mirror the torso darts.
                        If udtStyle.NumFTorsoDarts = 0 Then
                            udtStyle.NumFTorsoDarts = DART_ONE
                        End If

                        If udtStyle.NumBTorsoDarts = 0 Then
                            udtStyle.NumBTorsoDarts = DART_ONE
                        End If

                        udtStyle.NumFWaistDarts = udtStyle.NumFTorsoDarts
                        udtStyle.NumBWaistDarts = udtStyle.NumBTorsoDarts

                End Select

            Case 3

                EnableUpperFrontWaistDarts(False)
                EnableUpperBackWaistDarts(False)

                EnableFrontTorsoDartsByStyle()
                EnableBackTorsoDartsByStyle()

                Select Case udtStyle.WaistFit

                    Case 1

                        If udtStyle.NumFTorsoDarts = 0 Then
                            udtStyle.NumFTorsoDarts = DART_ONE
                        End If

                        If udtStyle.NumBTorsoDarts = 0 Then
                            udtStyle.NumBTorsoDarts = DART_ONE
                        End If

                        udtStyle.NumFWaistDarts = udtStyle.NumFTorsoDarts
                        udtStyle.NumBWaistDarts = udtStyle.NumBTorsoDarts

                End Select

                If udtStyle.FYoke = True Then

                    ' At ULength 3 a front yoke cannot keep YOKE_SEAM, so it is moved to the
                    ' armscye yoke seam.
                    If udtStyle.YokeSeam = YOKE_SEAM Then
                        udtStyle.YokeSeam = ARMSCYE_YOKE_SEAM
                        udtStyleText.YokeSeam = "Armscye"
                        YokeSeamBtns(udtStyle.YokeSeam).Checked = True
                    End If
                End If

        End Select

        Select Case udtStyleText.UStyle

            Case "Halter", "Sundress"

                Select Case udtStyle.ULength

                    ' Halter and Sundress at ULength 3 cannot use the single back dart, so the
                    ' current back dart choice is reset.
                    Case 3

                        UBDartBtns(DART_ONE).Enabled = False
                        ResetBackDartOption()

                    Case Else

                        UBDartBtns(DART_ONE).Enabled = True

                End Select

        End Select

    End Sub

    Friend Sub SetSkirtFlounceStyles()

        '*********************************************************************************************
        ' Description:  Sets user interface control availability and values based on tailored settings.
        ' Returns:      None
        '*********************************************************************************************

    End Sub

    Friend Sub SetHemTreatmentOptions()

        '*********************************************************************************************
        ' Description:  Sets user interface control availability and values based on tailored settings.
        ' Returns:      None
        '*********************************************************************************************

        Try

            ' This flag stays True while the treatment rules run. Other routines check it and skip
            ' EnableHemlineTreatmentByStyle until it is cleared at the end.
            gbSetHemTreatment = True

            ' Disable all the interdependant options.
            cmbGodetHeight.Enabled = False
            ' Every dependent control is disabled first. Each treatment then enables only its own
            ' controls, so switching treatment leaves no stale control enabled.
            cmbGodetWidth.Enabled = False
            cmbRuffleWidth.Enabled = False
            cmbRuffleGathers.Enabled = False

            Select Case udtStyle.HemlineTreatment

                ' Hem shape is offered only with BASIC_HEM. Any other treatment disables it.
                Case BASIC_HEM

                    EnableHemShape(True)

                Case Else

                    EnableHemShape(False)

            End Select

            Select Case udtStyle.HemlineTreatment

                ' Godet style buttons 1 to 3 are enabled only for treatment 6.
                Case 6

                    GodetStyleBtns(1).Enabled = True
                    GodetStyleBtns(2).Enabled = True
                    GodetStyleBtns(3).Enabled = True

                Case Else

                    GodetStyleBtns(1).Enabled = False
                    GodetStyleBtns(2).Enabled = False
                    GodetStyleBtns(3).Enabled = False

            End Select

            Select Case udtStyle.HemlineTreatment

                Case RUFFLE_HEM

                    cmbRuffleGathers.Enabled = True
                    cmbRuffleWidth.Enabled = True

                Case 2, 3, 7, 8, 9

                    cmbRuffleWidth.Enabled = True

                Case 6

                    cmbGodetHeight.Enabled = True
                    cmbGodetWidth.Enabled = True
            End Select

            Select Case giGarmentType

                Case 3, 8

                    ' The skirt length text is divided by udtGlobal.dUnits and rounded by CInt,
                    ' which rounds halves to even. Example: "20" with dUnits 2 stores 10.
                    ' Non-numeric text makes CInt throw, and the handler below reports it.
                    udtSetting.FinLength = CInt(CInt(cmbSkirtLength.Text) / udtGlobal.dUnits)

                Case Else

                    ' Here udtMeas.Cb is subtracted before rounding. Example: "40" with dUnits 2
                    ' and Cb 15 stores 5.
                    udtSetting.FinLength = CInt(CInt(cmbLength.Text) / udtGlobal.dUnits - udtMeas.Cb)

            End Select

            gbSetHemTreatment = False

        Catch ex As Exception

            Dim strProcName As String = MethodBase.GetCurrentMethod().Name
            GeneralError(strProcName, ex)

        End Try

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

    Friend Sub SetBeltBackStyles()

        '*********************************************************************************************
        ' Description:  Sets user interface control availability and values based on tailored settings.
        ' Returns:      None
        '*********************************************************************************************

        EnableBackTorsoDarts(True)

        ' Either belt enables the midriff styles and belt width. Raise waist is then disabled and
        ' set to zero in both the model and the text.
        If udtStyle.BeltedBack = True Or udtStyle.BeltedFront = True Then
            EnableMidriffStyles(True)
            cmbBeltWidth.Enabled = True
            cmbRaiseWaist.Enabled = False
            udtSetting.RaiseWaist = 0
            cmbRaiseWaist.Text = "0"
        Else
            EnableMidriffStyles(False)
            cmbBeltWidth.Enabled = False
        End If

        ' Raise waist is enabled again when no belt is on, but only for the Peplum style. Other
        ' styles keep it as it was.
        If udtStyle.BeltedFront = False And udtStyle.BeltedBack = False And udtStyleText.UStyle = "Peplum" Then
            cmbRaiseWaist.Enabled = True
        End If

    End Sub

    Friend Sub SetBeltFrontStyles()

        '*********************************************************************************************
        ' Description:  Sets user interface control availability and values based on tailored settings.
        ' Returns:      None
        '*********************************************************************************************

        EnableFrontTorsoDarts(True)

        ' Either belt enables the midriff styles and belt width. Raise waist is then disabled and
        ' set to zero in both the model and the text.
        If udtStyle.BeltedBack = True Or udtStyle.BeltedFront = True Then
            EnableMidriffStyles(True)
            cmbBeltWidth.Enabled = True
            cmbRaiseWaist.Enabled = False
            udtSetting.RaiseWaist = 0
            cmbRaiseWaist.Text = "0"
        Else
            EnableMidriffStyles(False)
            cmbBeltWidth.Enabled = False
        End If

        ' Raise waist is enabled again when no belt is on, but only for the Peplum style. Other
        ' styles keep it as it was.
        If udtStyle.BeltedFront = False And udtStyle.BeltedBack = False And udtStyleText.UStyle = "Peplum" Then
            cmbRaiseWaist.Enabled = True
        End If

    End Sub

End Module
