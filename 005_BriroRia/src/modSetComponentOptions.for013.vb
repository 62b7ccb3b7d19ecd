' modSetComponentOptions routines of modSetComponentOptions.vb that 013 also compile (linked).
Imports System.Reflection
Imports DevExpress.XtraBars
Imports DevExpress.XtraEditors
Imports System.ComponentModel

Partial Module modSetComponentOptions

    ''' <summary>
    ''' Reapplies every option that depends on the chosen hem shape: closures, waist fit, hemline
    ''' sweep, hem treatment, centre extensions, length options, torso darts, front hem depth and
    ''' pleats. udtStyle and udtStyleText are adjusted wherever a current choice becomes
    ''' unavailable.
    ''' </summary>
    Friend Sub SetHemShapeStyles()

        '*********************************************************************************************
        ' Description:  Sets user interface control availability and values based on tailored settings.
        ' Returns:      None
        '*********************************************************************************************

        Try

            ' Other routines read gbSetHemShape and skip EnableHemShapeByStyle while it is True,
            ' so they do not fight this pass. Any exception jumps to the Catch block past the
            ' reset near the end, and the flag then stays True.
            gbSetHemShape = True

            ' Garment types 2, 4, 7 and 14 share one set of rules, and types 3 and 8 each have
            ' their own. Types 5 and 6 change nothing here but still reach the pleat dispatch
            ' below.
            Select Case giGarmentType

                Case 2, 4, 7, 14

                    ' Closures are rebuilt from the style unless their own setup routine is in
                    ' progress. gbSetFrontClosure and gbSetBackClosure guard this the same way
                    ' gbSetHemShape does.
                    If gbSetFrontClosure = False Then
                        EnableFrontClosuresByStyle()
                    End If

                    If gbSetBackClosure = False Then
                        EnableBackClosuresByStyle()
                    End If

                    Select Case udtStyle.HemShape

                        ' The straight shape restores every dependent group from the style, and
                        ' only front hem depth stays off.
                        Case STRAIGHT_HEM_SHAPE

                            EnableWaistFitByStyle()
                            EnableHemSweepByStyle()

                            If gbSetHemTreatment = False Then
                                EnableHemlineTreatmentByStyle()
                            End If

                            EnableCenterExtensionByStyle()

                            EnableLengthOptions(True)

                            cmbFHemDepth.Enabled = False

                        ' Shape 2 turns off sweep, treatment and both centre extensions, but waist
                        ' fit and length options stay available.
                        Case 2

                            EnableHemlineSweep(False)
                            EnableHemTreatment(False)
                            EnableWaistFitByStyle()

                            EnableCfExtension(False)
                            EnableCbExtension(False)

                            EnableLengthOptions(True)

                            cmbFHemDepth.Enabled = False

                        ' Shapes 3, 4, 5 and 8 allow the centre back extension and front hem
                        ' depth, and the front darts are limited by length.
                        Case 3, 4, 5, 8

                            EnableWaistFitByStyle()

                            EnableHemlineSweep(False)
                            EnableHemTreatment(False)

                            EnableCfExtension(False)
                            EnableCbExtension(True)

                            EnableLengthOptions(True)

                            ' The negated comparison is the same as FinLength <= LFDartLength.
                            ' With FinLength 10 and LFDartLength 12, -10 >= -12 holds. The
                            ' one-dart button is then disabled and any dart count is reset to
                            ' NO_DARTS, whose button is checked because FTorsoDartBtns is indexed
                            ' by dart count.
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

                        ' Shape 6 keeps centre back extension and limits the upper closure to
                        ' three choices.
                        Case 6

                            EnableWaistFitByStyle()
                            EnableHemlineSweep(False)
                            EnableHemTreatment(False)

                            EnableCfExtension(False)
                            EnableCbExtension(True)

                            EnableFrontClosures(False)
                            EnableLengthOptions(True)

                            ' These three buttons are enabled one by one after the
                            ' EnableFrontClosures(False) call. This keeps exactly these choices
                            ' open whatever that call did to them.
                            UClosureBtns(SINGLE_BREASTED_CLOSURE).Enabled = True
                            UClosureBtns(DOUBLE_BREASTED_CLOSURE).Enabled = True
                            UClosureBtns(THREE_PIECE_CLOSURE).Enabled = True

                            ' The empty branch keeps a closure that is already allowed. Any other
                            ' value falls back to single breasted, with its text and button
                            ' updated.
                            Select Case udtStyle.UClosure

                                Case SINGLE_BREASTED_CLOSURE, DOUBLE_BREASTED_CLOSURE, THREE_PIECE_CLOSURE

                                Case Else

                                    udtStyle.UClosure = SINGLE_BREASTED_CLOSURE
                                    udtStyleText.UClosure = "Single Breasted"
                                    UClosureBtns(udtStyle.UClosure).Checked = True

                            End Select

                            cmbFHemDepth.Enabled = False

                        ' Shape 7 is the back-side counterpart of shape 6. The back closure group
                        ' is disabled, three back closure buttons are turned back on, and back
                        ' darts are limited using LBDartLength.
                        Case 7

                            EnableWaistFitByStyle()
                            EnableHemlineSweep(False)
                            EnableHemTreatment(False)

                            EnableCfExtension(True)
                            EnableCbExtension(False)

                            EnableBackClosures(False)

                            EnableLengthOptions(True)

                            BClosureBtns(ZIPPER_CLOSURE).Enabled = True
                            BClosureBtns(BUTTONS_CLOSURE).Enabled = True
                            BClosureBtns(2).Enabled = True

                            ' Back closure values 3 and 4 are not among the buttons re-enabled
                            ' above, so ResetBackClosureOption is called for them.
                            Select Case udtStyle.BClosure

                                Case 3, 4

                                    ResetBackClosureOption()

                            End Select

                            ' This is the same length test as the front darts but against the back
                            ' dart length. FinLength 10 with LBDartLength 10 also disables the
                            ' dart, because the test includes equality.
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

                        ' Shape 9 keeps sweep available except its least-full option, and front
                        ' hem depth stays enabled.
                        Case 9

                            EnableWaistFitByStyle()
                            EnableHemlineSweep(True)
                            EnableHemTreatment(False)

                            EnableCfExtension(False)
                            EnableCbExtension(False)

                            EnableLengthOptions(True)
                            ' The least-full sweep button is disabled, then a current least-full
                            ' choice moves to HEMLINE_SWEEP_SAME_AS_FRONT. The number, the text
                            ' and the checked button change together, and later branches repeat
                            ' this pattern.
                            HemSweepBtns(HEMLINE_SWEEP_LEAST_FULL).Enabled = False
                            If udtStyle.HemlineSweep = HEMLINE_SWEEP_LEAST_FULL Then
                                udtStyle.HemlineSweep = HEMLINE_SWEEP_SAME_AS_FRONT
                                udtStyleText.HemlineSweep = "Straight"
                                HemSweepBtns(udtStyle.HemlineSweep).Checked = True
                            End If

                            cmbFHemDepth.Enabled = True

                    End Select

                ' Garment type 3 uses the same closure guards but never calls
                ' EnableWaistFitByStyle. Hem shapes it does not list, such as 2 and 6, leave every
                ' dependent control as it was.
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

                            ' On a straight hem the one-dart front option always comes back,
                            ' because the dart-length limit used by the other shapes does not
                            ' apply.
                            FTorsoDartBtns(DART_ONE).Enabled = True

                            ' Waist fit button 3 is re-enabled only when ULength is 4. For other
                            ' lengths that button keeps its current state.
                            If udtStyle.ULength = 4 Then
                                WaistFitBtns(3).Enabled = True
                            End If

                            cmbFHemDepth.Enabled = False

                        Case 3, 4, 5, 8

                            ' Unlike types 2, 4, 7 and 14, type 3 keeps sweep enabled for shapes
                            ' 3, 4, 5 and 8 but turns off both flare combos.
                            EnableHemlineSweep(True)
                            EnableHemTreatment(False)

                            EnableCfExtension(False)
                            EnableCbExtension(True)

                            EnableLengthOptions(True)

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

                        ' Shape 7 on type 3 gives centre front extension instead of centre back,
                        ' yet it still tests the front dart length, not the back.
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

                ' Garment type 8 enables lower closures in every listed hem shape and never
                ' touches torso darts or closures above the waist.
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

                        ' Shape 4 is not listed for type 8, so choosing it leaves the controls
                        ' unchanged.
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

                ' These empty cases stop types 5 and 6 from falling into any hem-shape rules,
                ' while still letting them reach the pleat dispatch.
                Case 5

                Case 6

            End Select

            ' Pleats are refreshed for every garment type after the hem shape rules. This uses the
            ' same dispatch as SetDressHemSweepOptions.
            Select Case giGarmentType

                Case 3

                    EnableDressSkirtPleatsByStyle()

                Case 8

                    EnableSkirtPleatsByStyle()

                Case Else

                    EnablePleatsByStyle()

            End Select

            ' Clearing the flag here lets other routines rebuild hem shape availability again.
            gbSetHemShape = False

        Catch ex As Exception

            ' The routine's own name is read through reflection and passed with the exception to
            ' GeneralError.
            Dim strProcName As String = MethodBase.GetCurrentMethod().Name
            GeneralError(strProcName, ex)

        End Try

    End Sub

End Module
