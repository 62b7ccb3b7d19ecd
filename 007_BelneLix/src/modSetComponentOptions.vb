''' <summary>
''' Keeps the garment style form consistent after a choice changes. Each Set routine reads the
''' current selection from udtStyle, udtStyleText, udtSetting and giGarmentType, then enables or
''' disables the matching buttons and combo boxes. When a stored choice has just become unavailable,
''' the routine resets its numeric field and its display text together and checks the button whose
''' index is the new value. The routines and the shared Enable helpers reach one another, so
''' SetHemShapeStyles and SetHemTreatmentOptions hold gbSetHemShape and gbSetHemTreatment True while
''' they work, and other routines test those flags before calling the hem shape or hem treatment
''' helpers. Length values are kept unconverted in udtSetting and shown in the combos multiplied by
''' udtGlobal.dUnits and rounded with CInt.
''' </summary>
Module modSetComponentOptions

    ''' <summary>
    ''' Applies the current waist fit to the "Criss Cross" upper style. Fits 1 and 2 make the first
    ''' two front dart buttons available, and fit 3 disables them and forces front darts to 0 with
    ''' the text "No Darts". Fit 3 can also re-enable dress skirt styles. Hem shape availability is
    ''' recalculated first, unless a hem shape update is already in progress.
    ''' </summary>
    Friend Sub SetWaistFitOptions()
        ' SetHemShapeStyles holds gbSetHemShape True while it works, so this call is skipped if
        ' EnableHemShapeByStyle is reached from inside that routine.
        If gbSetHemShape = False Then
            Call EnableHemShapeByStyle()
        End If

        ' Fit values other than 1, 2 and 3 change no dart buttons. For fits 1 and 2, upper styles
        ' other than "Criss Cross" fall into an empty Case Else, so only the hem shape line at the
        ' end runs.
        Select Case udtStyle.WaistFit
            Case 1, 2
                Select Case udtStyleText.UStyle
                    Case "Criss Cross"

                        UFDartBtns(0).Enabled = True
                        UFDartBtns(1).Enabled = True

                    Case Else

                End Select

            Case 3
                Select Case udtStyleText.UStyle
                    Case "Criss Cross"

                        UFDartBtns(0).Enabled = False
                        UFDartBtns(1).Enabled = False

                        ' The numeric value, its text and the checked button are changed together
                        ' so they agree. The button index is the stored value, here 0.
                        udtStyle.FDarts = 0
                        udtStyleText.FDarts = "No Darts"

                        UFDartBtns(udtStyle.FDarts).Checked = True

                    Case Else

                End Select

                ' This garment type check runs only for fit 3. A dress skirt with length 1 or 2
                ' gets its skirt styles re-enabled, and other lengths and garment types are left
                ' as they are.
                Select Case giGarmentType
                    Case GT_Dress_Skirt
                        'do not enable draped shape for straight skirts
                        Select Case udtStyle.ULength
                            Case 1, 2
                                Call EnableDressSkirtStyles()

                            Case Else
                                'do nothing

                        End Select

                    Case Else
                        'do nothing
                End Select
        End Select

        ' This line runs for every fit value, including values no case handles, so hem shape
        ' button 2 is available after any waist fit change.
        HemShapeBtns(2).Enabled = True

    End Sub

    ''' <summary>
    ''' Reacts to the side box pleat setting. When it is on, hem shape button 5 is disabled, the hem
    ''' shape is forced to straight and the pleat width combo becomes usable. When it is off, button
    ''' 5 returns, and the pleat width combo is disabled only if neither CFBoxPleat nor CbBoxPleat
    ''' is still set.
    ''' </summary>
    Friend Sub SetSideBoxPleats()

        Try

            If udtStyle.SsBoxPleat = True Then

                HemShapeBtns(5).Enabled = False

                ' The shape is forced to straight even when it is already straight. HemShapeBtns
                ' is indexed by the numeric shape, so checking HemShapeBtns(udtStyle.HemShape)
                ' selects the straight button.
                udtStyle.HemShape = HEM_SHAPE_STRAIGHT
                udtStyleText.HemShape = "Straight"
                HemShapeBtns(udtStyle.HemShape).Checked = True

                cmbPleatWidth.Enabled = True

            Else

                HemShapeBtns(5).Enabled = True

                ' Because the test uses And, both flags must be False before the combo is
                ' disabled. If either box pleat remains, cmbPleatWidth stays enabled.
                If udtStyle.CFBoxPleat = False And udtStyle.CbBoxPleat = False Then
                    cmbPleatWidth.Enabled = False
                End If

            End If

        Catch ex As Exception
            ' Any exception raised by the toggling is passed to GeneralError along with this
            ' routine's name, which is read by reflection. The exception is not rethrown, so the
            ' caller carries on. The other routines in this module that use Try and Catch handle
            ' errors the same way.
            Dim sProcName As String

            sProcName = System.Reflection.MethodBase.GetCurrentMethod().Name
            Call GeneralError(sProcName, ex)

        End Try

    End Sub

    ''' <summary>
    ''' Calls GetSkirtLength, shows udtSetting.FinLength in cmbLength and then calls UpdateStyle, in
    ''' that order. The combo therefore reflects the value as it stands after GetSkirtLength, before
    ''' UpdateStyle runs.
    ''' </summary>
    Friend Sub SetSkirtLength()

        Try

            Call GetSkirtLength()

            ' CInt rounds to the nearest whole number and sends halves to the even neighbour. For
            ' example, FinLength 22.5 with dUnits 1 shows 22, and with dUnits 2.5 the product
            ' 56.25 shows 56.
            cmbLength.Text = CInt(udtSetting.FinLength * udtGlobal.dUnits).ToString

            Call UpdateStyle()

        Catch ex As Exception
            Dim sProcName As String

            sProcName = System.Reflection.MethodBase.GetCurrentMethod().Name
            Call GeneralError(sProcName, ex)

        End Try

    End Sub

    ''' <summary>
    ''' Works like SetSkirtLength, except the displayed length is udtMeas.Cb plus FinLength. The sum
    ''' is rounded to a whole number before the unit factor is applied, and the product is rounded
    ''' again. With Cb 16.4, FinLength 20.3 and dUnits 2.5, the sum 36.7 rounds to 37, and 37 × 2.5
    ''' = 92.5 rounds to 92.
    ''' </summary>
    Friend Sub SetSheathLength()

        Try

            Call GetSheathLength()

            cmbLength.Text = CInt(CInt(udtMeas.Cb + udtSetting.FinLength) * udtGlobal.dUnits).ToString

            Call UpdateStyle()

        Catch ex As Exception
            Dim sProcName As String

            sProcName = System.Reflection.MethodBase.GetCurrentMethod().Name
            Call GeneralError(sProcName, ex)

        End Try

    End Sub

    ''' <summary>
    ''' Applies the current hemline treatment. Hem shapes stay usable only with HEM_TREATMENT_NONE.
    ''' Godet style buttons 1 to 3 and the two godet combos are enabled only for the godet
    ''' treatment, and ruffle width is enabled for treatments 1, 2, 3, 7, 8 and 9. Finally the
    ''' routine writes cmbLength back into udtSetting.FinLength. While it runs, gbSetHemTreatment is
    ''' True, so SetHemShapeStyles and SetPeplumStyles skip EnableHemlineTreatmentByStyle if they
    ''' are reached in the meantime.
    ''' </summary>
    Friend Sub SetHemTreatmentOptions()

        gbSetHemTreatment = True

        'initialize specific treatment options
        cmbGodetHeight.Enabled = False
        cmbGodetWidth.Enabled = False
        cmbRuffleWidth.Enabled = False
        cmbRuffleGathers.Enabled = False

        ' The four treatment combos above start disabled so that each case in the third Select
        ' only has to enable what it needs; a treatment matching no case leaves them all off. The
        ' first two Select blocks both end in Case Else, so hem shape and godet style availability
        ' are set for every value.
        Select Case udtStyle.HemlineTreatment
            Case HEM_TREATMENT_NONE : Call EnableHemShape(True)
            Case Else : Call EnableHemShape(False)
        End Select

        Select Case udtStyle.HemlineTreatment
            Case HEM_TREATMENT_GODET

                GodetStyleBtns(1).Enabled = True
                GodetStyleBtns(2).Enabled = True
                GodetStyleBtns(3).Enabled = True

            Case Else

                GodetStyleBtns(1).Enabled = False
                GodetStyleBtns(2).Enabled = False
                GodetStyleBtns(3).Enabled = False


        End Select

        Select Case udtStyle.HemlineTreatment
            ' Treatment 1 enables both ruffle combos. The check after this Select disables
            ' cmbRuffleGathers again unless the peplum or midriff style text is "Gathered", so for
            ' most styles only the width combo stays enabled.
            Case 1
                'gathers turn the ruffle width button text "Width" to "Shirred Width"; may come back, but for now not allowing this
                'immediately invoked disabling code below

                cmbRuffleGathers.Enabled = True
                cmbRuffleWidth.Enabled = True

            Case 2, 3, 7, 8, 9
                cmbRuffleWidth.Enabled = True

            Case HEM_TREATMENT_GODET
                cmbGodetHeight.Enabled = True
                cmbGodetWidth.Enabled = True

            Case Else

        End Select

        ' This check runs after the treatment cases, so it overrides the gathers combo for every
        ' treatment. Both texts must differ from "Gathered" for the combo to be turned off.
        If udtStyleText.PeplumStyle <> "Gathered" And udtStyleText.MidriffStyle <> "Gathered" Then
            cmbRuffleGathers.Enabled = False
        End If

        Try
        Select Case giGarmentType
            Case GT_Dress_Skirt, GT_Wrap_Skirt
                ' Dress and wrap skirts keep FinLength as the whole displayed length. Other
                ' garment types store only the part below Cb, matching the Cb added in
                ' SetSheathLength. cmbLength.Text must hold a number, because CInt throws
                ' otherwise; the flag is still reset in the Finally block below.
                udtSetting.FinLength = CInt(CInt(cmbLength.Text) / udtGlobal.dUnits)
            Case Else
                ' Subtracting Cb removes the Cb that SetSheathLength adds for display. With text
                ' "92", dUnits 2.5 and Cb 16.4, 92 / 2.5 = 36.8, minus 16.4 gives 20.4, which is
                ' stored as 20. For a dress skirt, text "57" with dUnits 2.5 gives 22.8, stored as
                ' 23.
                udtSetting.FinLength = CInt(CInt(cmbLength.Text) / udtGlobal.dUnits - udtMeas.Cb)
        End Select

        Finally
        ' There is no Catch here, so a conversion error still reaches the caller of this routine
        ' after the flag has been cleared.
        gbSetHemTreatment = False
        End Try


    End Sub

    ''' <summary>
    ''' Applies the hemline sweep. For a dress skirt, wrap shape availability is first tied to
    ''' closure 4. A straight sweep (or value 3) re-enables hem shapes and pleats and turns the
    ''' flare combos off. A flare sweep disables hem shapes, allows treatments and flare, limits
    ''' FlareDepth, and resets choices that conflict with flare, such as the extended train and, on
    ''' a closure 4 dress skirt, wrap shape 6. Other sweep values change nothing after the wrap
    ''' shape step.
    ''' </summary>
    Friend Sub SetHemSweepOptions()

        If giGarmentType = GT_Dress_Skirt Then
            If udtStyle.UClosure = 4 Then
                Call EnableSkirtWrapShape(True)
            Else
                Call EnableSkirtWrapShape(False)
            End If
        End If

        Select Case udtStyle.HemlineSweep
            Case SWEEP_STRAIGHT, 3

                ' gbSetHemShape is tested here for the same reason as in SetWaistFitOptions, so
                ' hem shape availability is not recalculated while SetHemShapeStyles is working.
                If gbSetHemShape = False Then Call EnableHemShapeByStyle()

                'call appropriate pleat options
                Select Case giGarmentType
                    Case GT_Wrap_Skirt : Call EnableSkirtPleatsByStyle()
                    Case GT_Dress_Skirt : Call EnableDressSkirtPleatsByStyle()
                    Case GT_A_Skirt : Call EnablePleatsByStyle()
                End Select

                ' The flare combos are only disabled here; the stored FlareDepth and HemFlare
                ' values are kept rather than cleared.
                cmbFlare.Enabled = False
                cmbFlareDepth.Enabled = False

                ' Garment type 7 is compared by number rather than by a named constant. Only that
                ' type gets the extended train button back when the sweep is straight or 3.
                If giGarmentType = 7 Then
                    TrainStyleBtns(TRAIN_STYLE_EXTENDED).Enabled = True
                End If


            Case SWEEP_FLARE

                'disable control options not used with flare
                Call EnableHemShape(False)
                Call EnableHemTreatment(True)

                'call appropriate pleat options
                Select Case giGarmentType
                    Case GT_Wrap_Skirt : Call EnableSkirtPleatsByStyle()
                    Case GT_Dress_Skirt : Call EnableDressSkirtPleatsByStyle()
                    Case GT_A_Skirt : Call EnablePleatsByStyle()
                End Select

                'set button availability
                cmbFlare.Enabled = True

                ' Flare depth is adjustable only when the finished length exceeds HipDepth by more
                ' than 1. For example, FinLength 24 and HipDepth 9 enable the combo, and a
                ' FlareDepth of 23 is then cut to 24 − 3 = 21 and shown as 21 × dUnits, rounded.
                If udtSetting.FinLength > udtSetting.HipDepth + 1.0 Then

                    cmbFlareDepth.Enabled = True

                    'update flare depth if too long
                    If udtSetting.FlareDepth > udtSetting.FinLength - 3 Then
                        udtSetting.FlareDepth = udtSetting.FinLength - 3
                        'do not recalculate hem since extended testing is too short and skirt would not flare
                        cmbFlareDepth.Text = CInt(udtSetting.FlareDepth * udtGlobal.dUnits).ToString
                    End If

                Else
                    ' When the skirt is too short, the combo is disabled but FlareDepth keeps its
                    ' previous value.
                    cmbFlareDepth.Enabled = False
                End If

                'reset to default if zero, just in case
                If udtSetting.HemFlare = 0 Then
                    ' A HemFlare of 0 becomes 5 and is shown as 5 × dUnits, rounded. With dUnits
                    ' 2.5 the product is 12.5, which CInt rounds to the even value 12.
                    udtSetting.HemFlare = 5
                    cmbFlare.Text = CInt(udtSetting.HemFlare * udtGlobal.dUnits).ToString
                End If

                Select Case giGarmentType
                    Case GT_Dress_Skirt

                        ' Only a dress skirt with closure 4 loses wrap shape button 6. Its wrap
                        ' shape is set to 1 with the text "Straight", and the button indexed by
                        ' that value is checked.
                        If udtStyle.UClosure = 4 Then
                            'drape must be off for flare option
                            WrapShapeBtns(6).Enabled = False
                            udtStyle.SkirtWrapShape = 1
                            udtStyleText.SkirtWrapShape = "Straight"
                            WrapShapeBtns(udtStyle.SkirtWrapShape).Checked = True
                        End If
                End Select

                'remember train extension must be off for flare option
                Select Case giGarmentType
                    Case GT_A_Skirt, GT_Dress_Skirt
                        TrainStyleBtns(TRAIN_STYLE_EXTENDED).Enabled = False
                        ' Only a current extended train is reset, to 0 with the text "No Train";
                        ' other train styles stay selected even though the extended button is now
                        ' disabled.
                        If udtStyle.TrainStyle = TRAIN_STYLE_EXTENDED Then
                            udtStyle.TrainStyle = 0
                            udtStyleText.TrainStyle = "No Train"
                            TrainStyleBtns(0).Checked = True
                        End If
                End Select

        End Select

    End Sub

    ''' <summary>
    ''' Applies the current hem shape for the three skirt garment types named in the cases. For each
    ''' shape it enables or disables sweep, treatment, center extensions, length options, closures,
    ''' torso dart counts and the front hem depth combo, and then reruns the pleat routine for the
    ''' garment type. gbSetHemShape is True from the start of the Try block until its last line, so
    ''' SetWaistFitOptions and SetHemSweepOptions do not call EnableHemShapeByStyle in the meantime.
    ''' Other garment types skip all shape cases and only toggle the flag.
    ''' </summary>
    Friend Sub SetHemShapeStyles()
        'set values based on defaults set for each garment type

        Try

            gbSetHemShape = True

            Select Case giGarmentType

                ' For A skirts, front and back closures are enabled before the shape cases. A
                ' shape case that then disables back closures, such as HEM_SHAPE_FSHAPED,
                ' therefore decides the final state.
                Case GT_A_Skirt

                    'set front lower closures
                    Call EnableFrontClosures(True)
                    Call modClosureNavigation.EnableBackClosures(True)

                    Select Case udtStyle.HemShape
                        Case HEM_SHAPE_STRAIGHT

                            Call EnableHemSweepByStyle()
                            ' gbSetHemTreatment is True while SetHemTreatmentOptions runs.
                            ' Skipping the call here avoids recalculating treatment availability
                            ' in the middle of that routine.
                            If gbSetHemTreatment = False Then
                                Call EnableHemlineTreatmentByStyle()
                            End If

                            Call EnableCenterExtensionByStyle()

                            Call EnableLengthOptions(True)

                            cmbFHemDepth.Enabled = False

                        Case 2

                            Call EnableHemlineSweep(False)
                            Call EnableHemTreatment(False)

                            Call EnableCfExtension(False)
                            Call EnableCbExtension(False)

                            Call EnableLengthOptions(True)

                            cmbFHemDepth.Enabled = False

                        Case HEM_SHAPE_BOX_PLEAT, 9

                            Call EnableHemlineSweep(False)
                            Call EnableHemTreatment(False)

                            Call EnableCfExtension(False)
                            Call EnableCbExtension(True)

                            Call EnableLengthOptions(True)

                            ' Negating both sides reverses the comparison, so this test means
                            ' FinLength <= LFDartLength. For example, FinLength 18 and
                            ' LFDartLength 20 give −18 >= −20, which is True, so the one- and
                            ' two-dart buttons are disabled and any other count is reset to
                            ' NUM_DARTS_0.
                            If -udtSetting.FinLength >= -udtSetting.LFDartLength Then

                                FTorsoDartBtns(NUM_DARTS_1).Enabled = False
                                FTorsoDartBtns(NUM_DARTS_2).Enabled = False
                                If udtStyle.NumFTorsoDarts <> NUM_DARTS_0 Then
                                    udtStyle.NumFTorsoDarts = NUM_DARTS_0
                                    ' FTorsoDartBtns is indexed by the count value, so checking
                                    ' the entry for the new count selects the NUM_DARTS_0 button.
                                    FTorsoDartBtns(udtStyle.NumFTorsoDarts).Checked = True
                                End If

                            Else

                                FTorsoDartBtns(NUM_DARTS_1).Enabled = True
                                FTorsoDartBtns(NUM_DARTS_2).Enabled = True

                            End If

                            cmbFHemDepth.Enabled = True

                        ' For A skirts this case does the same as the box pleat case; the two
                        ' differ only in the Case values that lead to them.
                        Case HEM_SHAPE_FVEE, HEM_SHAPE_CVEE

                            Call EnableHemlineSweep(False)
                            Call EnableHemTreatment(False)

                            Call EnableCfExtension(False)
                            Call EnableCbExtension(True)

                            Call EnableLengthOptions(True)

                            If -udtSetting.FinLength >= -udtSetting.LFDartLength Then

                                FTorsoDartBtns(NUM_DARTS_1).Enabled = False
                                FTorsoDartBtns(NUM_DARTS_2).Enabled = False
                                If udtStyle.NumFTorsoDarts <> NUM_DARTS_0 Then
                                    udtStyle.NumFTorsoDarts = NUM_DARTS_0
                                    FTorsoDartBtns(udtStyle.NumFTorsoDarts).Checked = True
                                End If

                            Else

                                FTorsoDartBtns(NUM_DARTS_1).Enabled = True
                                FTorsoDartBtns(NUM_DARTS_2).Enabled = True

                            End If

                            cmbFHemDepth.Enabled = True


                        ' Back closures are switched off and then buttons 0 to 2 are re-enabled,
                        ' which leaves 3 and 4 unavailable, and a stored BClosure of 3 or 4 is
                        ' reset through ResetBackClosureOption. The back dart check works like the
                        ' front one, using LBDartLength and the back dart buttons.
                        Case HEM_SHAPE_FSHAPED
                            Call EnableHemlineSweep(False)
                            Call EnableHemTreatment(False)

                            Call EnableCfExtension(True)
                            Call EnableCbExtension(False)

                            'make sure no back closures enabled
                            Call modClosureNavigation.EnableBackClosures(False)

                            Call EnableLengthOptions(True)

                            BClosureBtns(0).Enabled = True
                            BClosureBtns(1).Enabled = True
                            BClosureBtns(2).Enabled = True

                            'Remove any invalid closures
                            Select Case udtStyle.BClosure
                                Case 3, 4
                                    Call ResetBackClosureOption()
                                Case Else
                                    'do nothing
                            End Select

                            If -udtSetting.FinLength >= -udtSetting.LBDartLength Then

                                BTorsoDartBtns(NUM_DARTS_1).Enabled = False
                                BTorsoDartBtns(NUM_DARTS_2).Enabled = False
                                If udtStyle.NumBTorsoDarts <> NUM_DARTS_0 Then
                                    udtStyle.NumBTorsoDarts = NUM_DARTS_0
                                    BTorsoDartBtns(udtStyle.NumBTorsoDarts).Checked = True
                                End If

                            Else

                                BTorsoDartBtns(NUM_DARTS_1).Enabled = True
                                BTorsoDartBtns(NUM_DARTS_2).Enabled = True

                            End If

                            'disable drop down for hem depth
                            cmbFHemDepth.Enabled = False

                        ' Shape 8 turns off sweep, treatment and both extensions but leaves length
                        ' options, closures and torso darts as they were.
                        Case 8
                            Call EnableHemlineSweep(False)
                            Call EnableHemTreatment(False)
                            Call EnableCfExtension(False)
                            Call EnableCbExtension(False)
                            'disable drop down for hem depth
                            cmbFHemDepth.Enabled = False

                        ' Sweep stays available but flare is excluded, so a stored flare sweep is
                        ' switched to SWEEP_STRAIGHT with matching text and button.
                        Case 6

                            Call EnableHemlineSweep(True)
                            Call EnableHemTreatment(False)

                            Call EnableCfExtension(False)
                            Call EnableCbExtension(False)

                            Call EnableLengthOptions(True)

                            HemSweepBtns(SWEEP_FLARE).Enabled = False

                            If udtStyle.HemlineSweep = SWEEP_FLARE Then
                                udtStyle.HemlineSweep = SWEEP_STRAIGHT
                                udtStyleText.HemlineSweep = "Straight"
                                HemSweepBtns(udtStyle.HemlineSweep).Checked = True
                            End If

                            cmbFHemDepth.Enabled = True

                    End Select

                ' The closure routines run only when their flags are False. This module tests
                ' gbSetFrontClosure and gbSetBackClosure but never sets them.
                Case GT_Dress_Skirt

                    'set front lower closures
                    If gbSetFrontClosure = False Then EnableFrontClosuresByStyle()
                    If gbSetBackClosure = False Then EnableBackClosuresByStyle()

                    Select Case udtStyle.HemShape
                        Case HEM_SHAPE_STRAIGHT
                            'set hemline sweep styles
                            Call EnableHemSweepByStyle()

                            'set hemline treatments styles after sweep is set
                            If gbSetHemTreatment = False Then
                                Call EnableHemlineTreatmentByStyle()
                            End If

                            Call EnableCenterExtensionByStyle()

                            Call EnableLengthOptions(True)

                            ' A straight hem restores both torso dart count buttons, which the
                            ' shaped hem cases disable when FinLength <= LFDartLength.
                            FTorsoDartBtns(NUM_DARTS_1).Enabled = True
                            FTorsoDartBtns(NUM_DARTS_2).Enabled = True

                            'customized hem options in sto dress skirts
                            If udtStyle.ULength = LENGTH_T_STo Then
                                ' Waist fit button 3 is re-enabled only for LENGTH_T_STo; for
                                ' other lengths this case does not disable it.
                                WaistFitBtns(3).Enabled = True
                            End If

                            cmbFHemDepth.Enabled = False

                        ' Unlike the A skirt case, the sweep group stays enabled here, but flare
                        ' is removed and the two flare combos are turned off directly.
                        Case HEM_SHAPE_BOX_PLEAT

                            Call EnableHemlineSweep(True)
                            Call EnableHemTreatment(False)

                            Call EnableCfExtension(False)
                            Call EnableCbExtension(True)

                            Call EnableLengthOptions(True)

                            'Disable controls not allowed with side box pleat
                            cmbFlare.Enabled = False
                            cmbFlareDepth.Enabled = False

                            HemSweepBtns(SWEEP_FLARE).Enabled = False
                            If udtStyle.HemlineSweep = SWEEP_FLARE Then
                                udtStyle.HemlineSweep = SWEEP_STRAIGHT
                                udtStyleText.HemlineSweep = "Straight"
                                HemSweepBtns(udtStyle.HemlineSweep).Checked = True
                            End If

                            If -udtSetting.FinLength >= -udtSetting.LFDartLength Then

                                FTorsoDartBtns(NUM_DARTS_1).Enabled = False
                                FTorsoDartBtns(NUM_DARTS_2).Enabled = False
                                If udtStyle.NumFTorsoDarts <> NUM_DARTS_0 Then
                                    udtStyle.NumFTorsoDarts = NUM_DARTS_0
                                    FTorsoDartBtns(udtStyle.NumFTorsoDarts).Checked = True
                                End If

                            Else

                                FTorsoDartBtns(NUM_DARTS_1).Enabled = True
                                FTorsoDartBtns(NUM_DARTS_2).Enabled = True

                            End If

                            cmbFHemDepth.Enabled = True

                        Case HEM_SHAPE_FVEE, HEM_SHAPE_CVEE

                            Call EnableHemlineSweep(True)
                            Call EnableHemTreatment(False)

                            Call EnableCfExtension(False)
                            Call EnableCbExtension(False)

                            Call EnableLengthOptions(True)

                            HemSweepBtns(SWEEP_FLARE).Enabled = False
                            If udtStyle.HemlineSweep = SWEEP_FLARE Then
                                udtStyle.HemlineSweep = SWEEP_STRAIGHT
                                udtStyleText.HemlineSweep = "Straight"
                                HemSweepBtns(udtStyle.HemlineSweep).Checked = True
                            End If

                            If -udtSetting.FinLength >= -udtSetting.LFDartLength Then

                                FTorsoDartBtns(NUM_DARTS_1).Enabled = False
                                FTorsoDartBtns(NUM_DARTS_2).Enabled = False
                                If udtStyle.NumFTorsoDarts <> NUM_DARTS_0 Then
                                    udtStyle.NumFTorsoDarts = NUM_DARTS_0
                                    FTorsoDartBtns(udtStyle.NumFTorsoDarts).Checked = True
                                End If

                            Else

                                FTorsoDartBtns(NUM_DARTS_1).Enabled = True
                                FTorsoDartBtns(NUM_DARTS_2).Enabled = True

                            End If

                            cmbFHemDepth.Enabled = True

                        Case HEM_SHAPE_FSHAPED

                            Call EnableHemlineSweep(True)
                            Call EnableHemTreatment(False)

                            Call EnableCfExtension(True)
                            Call EnableCbExtension(False)

                            Call EnableLengthOptions(True)

                            HemSweepBtns(SWEEP_FLARE).Enabled = False
                            If udtStyle.HemlineSweep = SWEEP_FLARE Then
                                udtStyle.HemlineSweep = SWEEP_STRAIGHT
                                udtStyleText.HemlineSweep = "Straight"
                                HemSweepBtns(udtStyle.HemlineSweep).Checked = True
                            End If

                            If -udtSetting.FinLength >= -udtSetting.LFDartLength Then

                                FTorsoDartBtns(NUM_DARTS_1).Enabled = False
                                FTorsoDartBtns(NUM_DARTS_2).Enabled = False
                                If udtStyle.NumFTorsoDarts <> NUM_DARTS_0 Then
                                    udtStyle.NumFTorsoDarts = NUM_DARTS_0
                                    FTorsoDartBtns(udtStyle.NumFTorsoDarts).Checked = True
                                End If

                            Else

                                FTorsoDartBtns(NUM_DARTS_1).Enabled = True
                                FTorsoDartBtns(NUM_DARTS_2).Enabled = True

                            End If

                            ' The dress skirt shaped hem enables the front extension and front
                            ' dart counts but keeps the front hem depth combo disabled, unlike the
                            ' box pleat and vee cases.
                            cmbFHemDepth.Enabled = False

                        Case 8

                            Call EnableHemlineSweep(False)
                            Call EnableHemTreatment(False)
                            Call EnableCfExtension(False)
                            Call EnableCbExtension(False)
                            cmbFHemDepth.Enabled = False

                        Case 6

                            Call EnableHemlineSweep(True)
                            Call EnableHemTreatment(False)

                            Call EnableCfExtension(False)
                            Call EnableCbExtension(False)

                            Call EnableLengthOptions(True)

                            HemSweepBtns(SWEEP_FLARE).Enabled = False

                            If udtStyle.HemlineSweep = SWEEP_FLARE Then
                                udtStyle.HemlineSweep = SWEEP_STRAIGHT
                                udtStyleText.HemlineSweep = "Straight"
                                HemSweepBtns(udtStyle.HemlineSweep).Checked = True
                            End If

                            cmbFHemDepth.Enabled = True

                    End Select

                ' EnableSkirtPleatsByStyle runs here before the shape cases and again after them,
                ' so the final pleat availability reflects the sweep and treatment changes made in
                ' between.
                Case GT_Wrap_Skirt

                    Call EnableSkirtPleatsByStyle()

                    Select Case udtStyle.HemShape

                        Case HEM_SHAPE_STRAIGHT

                            'actually open front flap by check box code
                            Call EnableSkirtLowerClosures(True)

                            Call EnableHemSweepByStyle()

                            If gbSetHemTreatment = False Then
                                Call EnableHemlineTreatmentByStyle()
                            End If

                            Call EnableCenterExtensionByStyle()

                            Call EnableLengthOptions(True)

                            cmbFHemDepth.Enabled = False

                        ' For wrap skirts, HEM_SHAPE_CVEE shares a case with box pleat rather than
                        ' with HEM_SHAPE_FVEE, and none of the wrap skirt cases change the torso
                        ' dart buttons.
                        Case HEM_SHAPE_BOX_PLEAT, HEM_SHAPE_CVEE

                            Call EnableSkirtLowerClosures(True)

                            Call EnableHemlineSweep(False)
                            Call EnableHemTreatment(False)

                            Call EnableCfExtension(False)
                            Call EnableCbExtension(True)

                            Call EnableLengthOptions(True)

                            HemSweepBtns(SWEEP_FLARE).Enabled = False
                            If udtStyle.HemlineSweep = SWEEP_FLARE Then
                                udtStyle.HemlineSweep = SWEEP_STRAIGHT
                                udtStyleText.HemlineSweep = "Straight"
                                HemSweepBtns(udtStyle.HemlineSweep).Checked = True
                            End If

                            cmbFHemDepth.Enabled = True

                        Case HEM_SHAPE_FSHAPED

                            Call EnableSkirtLowerClosures(True)

                            Call EnableHemlineSweep(False)
                            Call EnableHemTreatment(False)

                            Call EnableCfExtension(True)
                            Call EnableCbExtension(False)

                            Call EnableLengthOptions(True)

                            HemSweepBtns(SWEEP_FLARE).Enabled = False
                            If udtStyle.HemlineSweep = SWEEP_FLARE Then
                                udtStyle.HemlineSweep = SWEEP_STRAIGHT
                                udtStyleText.HemlineSweep = "Straight"
                                HemSweepBtns(udtStyle.HemlineSweep).Checked = True
                            End If

                            cmbFHemDepth.Enabled = False

                        Case 8

                            Call EnableHemlineSweep(False)
                            Call EnableHemTreatment(False)
                            Call EnableCfExtension(False)
                            Call EnableCbExtension(False)

                            cmbFHemDepth.Enabled = False

                        Case 6

                            Call EnableHemlineSweep(True)
                            Call EnableHemTreatment(False)

                            Call EnableCfExtension(False)
                            Call EnableCbExtension(False)

                            Call EnableSkirtLowerClosures(True)
                            Call EnableLengthOptions(True)

                            HemSweepBtns(SWEEP_FLARE).Enabled = False

                            If udtStyle.HemlineSweep = SWEEP_FLARE Then
                                udtStyle.HemlineSweep = SWEEP_STRAIGHT
                                udtStyleText.HemlineSweep = "Straight"
                                HemSweepBtns(udtStyle.HemlineSweep).Checked = True
                            End If

                            cmbFHemDepth.Enabled = True

                    End Select

            End Select

            'call appropriate pleat options
            Select Case giGarmentType
                ' This final pleat pass runs after the shape cases have changed sweep and
                ' treatment, so each garment type's pleat routine sees those changes.
                Case GT_Wrap_Skirt : Call EnableSkirtPleatsByStyle()
                Case GT_Dress_Skirt : Call EnableDressSkirtPleatsByStyle()
                Case GT_A_Skirt : Call EnablePleatsByStyle()
            End Select

            gbSetHemShape = False

        Catch ex As Exception
            Dim sProcName As String

            sProcName = System.Reflection.MethodBase.GetCurrentMethod().Name
            Call GeneralError(sProcName, ex)

        End Try

    End Sub

    ''' <summary>
    ''' Applies the peplum style, chosen by its display text rather than a number. UClosure buttons
    ''' 0 and 6 are always disabled, and a current closure of 0 or 6 is reset. Next, the ruffle
    ''' gathers combo is dropped unless the midriff is gathered or the treatment is "Ruffle", and
    ''' midriff button 2 is offered when either belt is on. Each peplum text then sets hem
    ''' treatment, back closures and the belt check boxes. A text not listed leaves treatment and
    ''' belts unchanged.
    ''' </summary>
    Friend Sub SetPeplumStyles()

        If gbSetBackClosure = False Then
            Call EnableBackClosuresByStyle()
        End If

        UClosureBtns(0).Enabled = False
        UClosureBtns(6).Enabled = False

        Select Case udtStyle.UClosure
            Case 0, 6
                'remove incompatible options

                Call ResetFrontClosureOption()

        End Select

        ' Both texts must differ for the combo to be disabled, and the "Gathered" peplum case
        ' below enables it again regardless.
        If udtStyleText.MidriffStyle <> "Gathered" And udtStyleText.HemlineTreatment <> "Ruffle" Then
            cmbRuffleGathers.Enabled = False
        End If

        If udtStyle.BeltedFront = True Or udtStyle.BeltedBack = True Then
            MidriffBtns(2).Enabled = True
        End If

        Select Case udtStyleText.PeplumStyle

            ' The belts are cleared in the check boxes and in udtStyle together, so the stored
            ' flags agree with the unchecked, disabled boxes.
            Case "Waistband"

                Call EnableHemTreatment(False)
                chkBeltBack.Enabled = False
                chkBeltFront.Enabled = False
                chkBeltBack.Checked = False
                chkBeltFront.Checked = False
                udtStyle.BeltedBack = False
                udtStyle.BeltedFront = False

            ' Back closures are turned off only for these two texts; the remaining cases leave
            ' whatever EnableBackClosuresByStyle set at the top.
            Case "Graduated", "Handkerchief"
                'no back closure, center back to seam line

                Call modClosureNavigation.EnableBackClosures(False)

                Call EnableHemTreatment(False)
                chkBeltBack.Enabled = True
                chkBeltFront.Enabled = True

            Case "Pleated", "Flounce", "Petal", "Split", "Shirred", "Scarf Hem"

                Call EnableHemTreatment(False)

                'back closure allowed for all but "Graduated" and "Handkerchief"

                chkBeltBack.Enabled = True
                chkBeltFront.Enabled = True

            ' "Straight" is the only text that can reach EnableHemlineTreatmentByStyle. Every
            ' other listed text disables treatments, and "Gathered" then re-enables HemBtns 0 and
            ' 1.
            Case "Straight"

                If gbSetHemTreatment = False Then
                    Call EnableHemlineTreatmentByStyle()   'no ruffle for straight
                End If

                chkBeltBack.Enabled = True
                chkBeltFront.Enabled = True

            Case "Gathered"

                Call EnableHemTreatment(False)

                HemBtns(0).Enabled = True
                HemBtns(1).Enabled = True

                ' Treatment values above 1 are reset to HEM_TREATMENT_NONE, so only treatments 0
                ' and 1 survive, matching the two buttons left enabled.
                If udtStyle.HemlineTreatment > 1 Then   'ruffle treatments only allowed for flounce peplum?
                    udtStyle.HemlineTreatment = HEM_TREATMENT_NONE
                    udtStyleText.HemlineTreatment = "None"
                    HemBtns(udtStyle.HemlineTreatment).Checked = True
                End If

                MidriffBtns(2).Enabled = False      'no gathered midriff for gathered peplum
                chkBeltBack.Enabled = True
                chkBeltFront.Enabled = True
                cmbRuffleGathers.Enabled = True

        End Select

    End Sub

    ''' <summary>
    ''' Applies the bodice length for a jumpsuit. It first clears and locks blousing and raise
    ''' waist, drops the inset panel and ruching when there is no panel style, sets the panel
    ''' buttons by upper style, and re-enables pant styles. Each length case then reruns the yoke,
    ''' neckline, torso dart and waist fit routines and sets specific front and back dart buttons.
    ''' Two closing checks remove front dart choices that conflict with neckline 14 or with lengths
    ''' 2 and 3, and lengths without a case keep the starting defaults.
    ''' </summary>
    Friend Sub SetJumpsuitBodiceLengthOptions()

        Try

            cmbRaiseWaist.Enabled = False
            cmbBlousing.Enabled = False

            ' Blousing starts at 0 and disabled for every length. Only the LENGTH_T_Tabard case
            ' enables the combo again, and lengths 2 and 3 restate the zero.
            udtSetting.Blousing = 0
            cmbBlousing.Text = "0"

            ' With no panel, ruching is cleared in both the check box and udtStyle; when a panel
            ' style is set, these controls are left alone.
            If udtStyle.PanelStyle = PANEL_STYLE_NONE Then
                InsetPanelBtns(INSET_STYLE_RECOMMEND_ALL).Enabled = False
                InsetPanelBtns(INSET_STYLE_DISABLED).Enabled = False
                chkRuching.Enabled = False
                chkRuching.Checked = False
                udtStyle.Ruching = False
            End If

            'Actually floating if style selected first then length, so needs to be combined with code in seams
            Select Case udtStyleText.UStyle
                Case "Classic"
                    PanelStyleBtns(0).Enabled = True
                    PanelStyleBtns(1).Enabled = True
                    PanelStyleBtns(2).Enabled = True
                Case "Dolman", "Kimono"
                    PanelStyleBtns(0).Enabled = True
                    PanelStyleBtns(1).Enabled = True
                    'could do some checks here for pant lengths
                    PanelStyleBtns(2).Enabled = False
                    ' The side inset panel is not offered for these upper styles, so a stored side
                    ' inset falls back to PANEL_STYLE_NONE. PanelStyleBtns is indexed by the
                    ' stored value.
                    If udtStyle.PanelStyle = PANEL_STYLE_SIDE_INSET Then
                        udtStyle.PanelStyle = PANEL_STYLE_NONE
                        udtStyleText.PanelStyle = "None"
                        PanelStyleBtns(udtStyle.PanelStyle).Checked = True
                    End If
            End Select

            'make sure all other tops styles are enabled
            Call EnableJumpsuitPantStyles()
            ' Midriff styles are turned off here for every length, and only the length 2 case
            ' turns them back on.
            Call EnableMidriffStyles(False)

            Select Case udtStyle.ULength

                ' Length 0 ends with panel buttons 0 to 2 all disabled and the panel forced to 0
                ' with the text "None", which overrides the enabling done by upper style above.
                Case 0

                    'set seam options
                    Call EnableYokesByStyle()

                    Call EnableJumpsuitBodices()
                    ' The neckline routines run only when gbSetFrontNeck or gbSetBackNeck is
                    ' False; this module tests those flags but never sets them.
                    If gbSetFrontNeck = False Then EnableFrontNecklinesByStyle()
                    If gbSetBackNeck = False Then EnableBackNecklinesByStyle()

                    Call EnableFrontTorsoDartsByStyle()
                    Call EnableBackTorsoDartsByStyle()

                    'make sure waist fit options are valid after arc length changes
                    Call EnableWaistFitByStyle()

                    'always disable no panel style for classic bodice
                    PanelStyleBtns(0).Enabled = False

                    PanelStyleBtns(1).Enabled = False
                    PanelStyleBtns(2).Enabled = False
                    PanelStyleBtns(0).Checked = True
                    udtStyle.PanelStyle = 0
                    udtStyleText.PanelStyle = "None"

                    UFDartBtns(1).Enabled = True    'allows diamond dart for full princess seam
                    UFDartBtns(2).Enabled = True

                    'do not allow shifted waist dart for princess seam dart because style line is located in dart
                    UFDartBtns(13).Enabled = False
                    UFDartBtns(11).Enabled = False

                    'do not allow back diamond dart for full princess seam either, between bust dart and armhole
                    UBDartBtns(4).Enabled = False

                ' The tabard case re-enables every dart button that the length 0 case turns off,
                ' so switching lengths back restores them.
                Case LENGTH_T_Tabard

                    Call EnableJumpsuitBodices()
                    Call EnableYokesByStyle()

                    Call EnableFrontTorsoDartsByStyle()
                    Call EnableBackTorsoDartsByStyle()

                    'make sure waist fit options are valid after arc length changes
                    Call EnableWaistFitByStyle()

                    UFDartBtns(1).Enabled = True            'allows diamond dart for full princess seam
                    UFDartBtns(13).Enabled = True
                    UFDartBtns(11).Enabled = True
                    UFDartBtns(2).Enabled = True
                    UBDartBtns(4).Enabled = True            'must reset by number

                    cmbRaiseWaist.Enabled = False           'no raised waistline for bustline terminating
                    cmbBlousing.Enabled = True

                Case 2

                    ' Counts above 1 are set to NUM_DARTS_0 before the torso dart routines are
                    ' called, so those routines start from the reduced count.
                    If udtStyle.NumFTorsoDarts > 1 Then udtStyle.NumFTorsoDarts = NUM_DARTS_0    'only 1 dart for waist dart bodice
                    If udtStyle.NumBTorsoDarts > 1 Then udtStyle.NumBTorsoDarts = NUM_DARTS_0    'only 1 dart for waist dart bodice

                    Call EnableJumpsuitBodices()
                    Call EnableFrontTorsoDartsByStyle()
                    Call EnableBackTorsoDartsByStyle()
                    Call EnableMidriffStyles(True)
                    Call EnableYokes(False)
                    Call ChangeRaiseWaistline()

                    'make sure waist fit options are valid after arc length changes
                    Call EnableWaistFitByStyle()

                    UFDartBtns(13).Enabled = False
                    UFDartBtns(11).Enabled = False            'disable shifted waist because no waist dart
                    UFDartBtns(2).Enabled = False             'disable full bust because short distance from armhole to bustline
                    UBDartBtns(4).Enabled = False             'must reset by number

                    cmbRaiseWaist.Enabled = True              'always enable raised waist for smart length; needed for one dart
                    cmbBlousing.Enabled = False               'intially disable
                    udtSetting.Blousing = 0
                    cmbBlousing.Text = "0"

                Case 3

                    If udtStyle.NumFTorsoDarts > 1 Then udtStyle.NumFTorsoDarts = NUM_DARTS_0    'only 1 dart for waist dart bodice
                    If udtStyle.NumBTorsoDarts > 1 Then udtStyle.NumBTorsoDarts = NUM_DARTS_0    'only 1 dart for waist dart bodice

                    Call EnableJumpsuitBodices()
                    Call EnableFrontTorsoDartsByStyle()
                    Call EnableBackTorsoDartsByStyle()
                    Call EnableYokes(False)
                    Call ChangeRaiseWaistline()
                    Call EnableWaistFitByStyle()

                    UFDartBtns(13).Enabled = False
                    UFDartBtns(2).Enabled = False             'disable full bust because short distance from armhole to bustline
                    UBDartBtns(4).Enabled = False             'must reset by number

                    cmbRaiseWaist.Enabled = True              'always enable raised waist for city length; needed for one dart
                    cmbBlousing.Enabled = False               'intially disable; no raised waist for city
                    udtSetting.Blousing = 0
                    cmbBlousing.Text = "0"

            End Select

            'temporarily disable variation in neckline to prevent creation of look in seam code
            If udtStyle.FNeckline = 14 Then
                UFDartBtns(6).Enabled = False
                UFDartBtns(7).Enabled = False
                ' Only a current choice of 6 or 7 is reset through ResetFrontDartOption; other
                ' front dart choices survive.
                If udtStyle.FDarts = 6 Or udtStyle.FDarts = 7 Then
                    Call ResetFrontDartOption()
                End If
            End If

            'remove full bust dart unless shirred, too small to sew conventionally
            If udtStyle.ULength = 2 Or udtStyle.ULength = 3 Then
                ' The length 2 and 3 cases already disable button 2; this step adds the reset of a
                ' stored FDarts of 2, which those cases did not do.
                UFDartBtns(2).Enabled = False
                If udtStyle.FDarts = 2 Then
                    Call ResetFrontDartOption()
                End If
            End If

        Catch ex As Exception
            Dim sProcName As String

            sProcName = System.Reflection.MethodBase.GetCurrentMethod().Name
            Call GeneralError(sProcName, ex)

        End Try

    End Sub

    ''' <summary>
    ''' Applies the bodice length for a dress. It forces the lower style to "Classic", turns off
    ''' circle skirts and skirt yokes, and then, for each length, reruns the yoke, waist fit, torso
    ''' dart and raise waist routines and decides whether front and back dress waist styles are
    ''' allowed from the chosen darts, panel and upper style. Afterwards, classic-type upper styles
    ''' get the front and back darts enabled again, neckline 14 removes dart buttons 6 and 7, and
    ''' any panel style disables front darts last.
    ''' </summary>
    Friend Sub SetDressBodiceLengthOptions()

        Try

            cmbRaiseWaist.Enabled = False
            chkFWaistPleats.Enabled = True
            chkBWaistPleats.Enabled = True

            'need to reset inset panel button settings
            If udtStyle.PanelStyle = PANEL_STYLE_NONE Then
                InsetPanelBtns(INSET_STYLE_RECOMMEND_ALL).Enabled = False
                InsetPanelBtns(INSET_STYLE_DISABLED).Enabled = False
                chkRuching.Enabled = False
                chkRuching.Checked = False
                udtStyle.Ruching = False
            End If

            'Actually floating if style selected first then length, so needs to be combined with code in seams
            Select Case udtStyleText.UStyle
                Case "Classic"
                    PanelStyleBtns(1).Enabled = True
                    PanelStyleBtns(2).Enabled = True
                Case "Dolman", "Kimono"
                    PanelStyleBtns(1).Enabled = True
                    'could do some checks here for sleeve lengths
                    PanelStyleBtns(2).Enabled = False
                    If udtStyle.PanelStyle = PANEL_STYLE_SIDE_INSET Then
                        udtStyle.PanelStyle = PANEL_STYLE_NONE
                        udtStyleText.PanelStyle = "None"
                        PanelStyleBtns(udtStyle.PanelStyle).Checked = True
                    End If
            End Select

            'ensure skirt length set to classic
            udtStyle.LStyle = 1
            udtStyleText.LStyle = "Classic"
            lstSkirtStyles.SelectedItem = udtStyleText.LStyle
            'dresses can only have classic skirts
            Call EnableCircleSkirts(False)
            Call EnableSkirtYokeStyles(False)

            Select Case udtStyle.ULength
                Case LENGTH_T_Tabard

                    'make sure no midriff styles
                    Call EnableMidriffStyles(False)
                    Call EnableFrontDressWaistStyles(False)
                    Call EnableBackDressWaistStyles(False)

                    'remove waist dart options
                    Call EnableFrontTorsoDartsByStyle()
                    Call EnableBackTorsoDartsByStyle()

                    'make sure waist fit options are valid after arc length changes
                    Call EnableWaistFitByStyle()

                    'set seam options
                    Call EnableYokesByStyle()

                    cmbRaiseWaist.Enabled = False           'no raised waistline for bustline terminating
                    cmbBlousing.Enabled = True

                Case 4

                    Call EnableYokesByStyle()

                    Call EnableWaistFitByStyle()

                    Call EnableFrontTorsoDartsByStyle()
                    Call EnableBackTorsoDartsByStyle()
                    Call ChangeRaiseWaistline()

                    ' FDarts 11 or 13 blocks the front dress waist styles and BDarts 4 blocks the
                    ' back ones; every other dart choice allows them.
                    Select Case udtStyle.FDarts
                        Case 11, 13
                            'side fed dart
                            Call EnableFrontDressWaistStyles(False)
                        Case Else
                            Call EnableFrontDressWaistStyles(True)
                    End Select

                    Select Case udtStyle.BDarts
                        Case 4
                            Call EnableBackDressWaistStyles(False)
                        Case Else
                            Call EnableBackDressWaistStyles(True)
                    End Select

                    UFDartBtns(2).Enabled = True
                    cmbRaiseWaist.Enabled = True
                    cmbBlousing.Enabled = False               'intially disable
                    udtSetting.Blousing = 0
                    cmbBlousing.Text = "0"
                    ' The waist dart counts are copied from the torso counts after the torso dart
                    ' routines above, so they match whatever those routines left.
                    udtStyle.NumFWaistDarts = udtStyle.NumFTorsoDarts
                    udtStyle.NumBWaistDarts = udtStyle.NumBTorsoDarts

                Case 2

                    If udtStyle.NumFTorsoDarts > 1 Then udtStyle.NumFTorsoDarts = NUM_DARTS_0    'only 1 dart for waist dart bodice
                    If udtStyle.NumBTorsoDarts > 1 Then udtStyle.NumBTorsoDarts = NUM_DARTS_0    'only 1 dart for waist dart bodice

                    Call EnableYokes(False)
                    Call EnableWaistFitByStyle()
                    Call EnableMidriffStyles(True)

                    Call EnableFrontTorsoDartsByStyle()
                    Call EnableBackTorsoDartsByStyle()
                    Call ChangeRaiseWaistline()

                    'temporarily disable straight waistline because cannot gather
                    WaistFitBtns(2).Enabled = False
                    ' A stored fit of 2 becomes 1 with the text "Fitted", and the button indexed
                    ' by the new fit is checked.
                    If udtStyle.WaistFit = 2 Then
                        udtStyle.WaistFit = 1
                        udtStyleText.WaistFit = "Fitted"
                        WaistFitBtns(udtStyle.WaistFit).Checked = True
                    End If

                    UFDartBtns(2).Enabled = False             'disable full bust because small dart
                    If udtStyle.FDarts = 2 Then             'reset in case already selected previously
                        Call ResetFrontDartOption()
                    End If

                    'waistline darts okay
                    FTorsoDartBtns(0).Enabled = True
                    BTorsoDartBtns(0).Enabled = True
                    FTorsoDartBtns(1).Enabled = True
                    BTorsoDartBtns(1).Enabled = True

                    cmbRaiseWaist.Enabled = True              'always enable raised waist for smart length
                    cmbBlousing.Enabled = False               'intially disable
                    udtSetting.Blousing = 0
                    cmbBlousing.Text = "0"

                Case 3

                    If udtStyle.NumFTorsoDarts > 1 Then udtStyle.NumFTorsoDarts = NUM_DARTS_0    'only 1 dart for waist dart bodice
                    If udtStyle.NumBTorsoDarts > 1 Then udtStyle.NumBTorsoDarts = NUM_DARTS_0    'only 1 dart for waist dart bodice

                    Call EnableYokes(False)
                    Call EnableFrontTorsoDartsByStyle()
                    Call EnableBackTorsoDartsByStyle()
                    Call ChangeRaiseWaistline()
                    Call EnableWaistFitByStyle()

                    ' LStyle was set to 1 at the top of the routine; this resets it again if the
                    ' routines called since then left it at 2.
                    Select Case udtStyle.LStyle
                        Case 2
                            udtStyle.LStyle = 1
                            udtStyleText.LStyle = "Classic"
                            lstSkirtStyles.SelectedItem = udtStyleText.LStyle
                    End Select

                    UFDartBtns(2).Enabled = False             'disable full bust because small dart
                    If udtStyle.FDarts = 2 Then             'reset in case already selected previously
                        Call ResetFrontDartOption()
                    End If

                    ' The later checks only ever disable. A panel style, the "Infinity", "Twist"
                    ' or "Deco" upper styles, or FDarts 13 each turn the front dress waist styles
                    ' off, whatever this first check chose.
                    Select Case udtStyle.FDarts
                        Case 3, 11, 13
                            'diamond, side fed dart
                            Call EnableFrontDressWaistStyles(False)
                        Case Else
                            Call EnableFrontDressWaistStyles(True)
                    End Select

                    Select Case udtStyle.BDarts
                        Case 4
                            Call EnableBackDressWaistStyles(False)
                        Case Else
                            Call EnableBackDressWaistStyles(True)
                    End Select

                    If udtStyle.PanelStyle > PANEL_STYLE_NONE Then
                        Call EnableFrontDressWaistStyles(False)
                        Call EnableBackDressWaistStyles(False)
                    End If

                    Select Case udtStyleText.UStyle
                        Case "Infinity", "Twist", "Deco"
                            Call EnableFrontDressWaistStyles(False)
                            Call EnableBackDressWaistStyles(False)
                    End Select

                    ' For length 3, waist pleats are cleared in both the check boxes and udtStyle,
                    ' which undoes the enabling at the top of the routine.
                    chkFWaistPleats.Enabled = False
                    chkFWaistPleats.Checked = False
                    udtStyle.FWaistPleats = False
                    chkBWaistPleats.Enabled = False
                    chkBWaistPleats.Checked = False
                    udtStyle.BWaistPleats = False

                    Select Case udtStyle.FDarts
                        Case 13
                            Call EnableFrontDressWaistStyles(False)
                            Call EnableFrontTorsoDarts(False, NUM_DARTS_2)
                            Call EnableBackTorsoDarts(False, NUM_DARTS_2)
                    End Select

                    cmbRaiseWaist.Enabled = True              'always enable raised waist for city length
                    cmbBlousing.Enabled = False               'intially disable; no raised waist for city
                    udtSetting.Blousing = 0
                    cmbBlousing.Text = "0"

                    If udtStyleText.UStyle = "Strapped" Then
                        UFDartBtns(2).Enabled = False
                    End If

            End Select

            Select Case udtStyleText.UStyle
                ' These upper styles are handled after the length cases. Only for LENGTH_T_STo is
                ' front dart button 11 then disabled and a stored FDarts of 11 reset.
                Case "Classic", "Sleeveless", "Tee Shirt"

                    Call EnableFrontDarts(True)
                    Call EnableBackDarts(True)

                    Select Case udtStyle.ULength
                        Case LENGTH_T_STo
                            UFDartBtns(11).Enabled = False
                            If udtStyle.FDarts = 11 Then      'reset in case already selected previously
                                Call ResetFrontDartOption()
                            End If

                    End Select
            End Select

            If udtStyle.FNeckline = 14 Then
                UFDartBtns(6).Enabled = False
                UFDartBtns(7).Enabled = False
                If udtStyle.FDarts = 6 Or udtStyle.FDarts = 7 Then
                    Call ResetFrontDartOption()
                End If
            End If

            ' This check comes last, after the upper style step that can call
            ' EnableFrontDarts(True), so any panel style ends with EnableFrontDarts(False).
            If udtStyle.PanelStyle > PANEL_STYLE_NONE Then
                'remove waistline darts because they are incompatible
                Call EnableFrontDarts(False)
            End If

        Catch ex As Exception
            Dim sProcName As String

            sProcName = System.Reflection.MethodBase.GetCurrentMethod().Name
            Call GeneralError(sProcName, ex)

        End Try

    End Sub

    ''' <summary>
    ''' Handles a change to the back belt. If either belt is on, midriff styles and the belt width
    ''' combo are enabled, back torso darts are disabled with NUM_DARTS_0, and raise waist is zeroed
    ''' and locked. With no belt, back torso darts are set by style again. A "Peplum" upper style
    ''' with neither belt gets the raise waist combo back.
    ''' </summary>
    Friend Sub SetBeltBackStyles()

        If udtStyle.BeltedBack = True Or udtStyle.BeltedFront = True Then
            Call EnableMidriffStyles(True)
            'remove darts incompatible with peplum, form will change for alternative length calculation
            Call EnableBackTorsoDarts(False, NUM_DARTS_0)
            cmbBeltWidth.Enabled = True
            cmbRaiseWaist.Enabled = False
            ' RaiseWaist is zeroed in udtSetting and in the combo together, so the two agree while
            ' the combo is disabled.
            udtSetting.RaiseWaist = 0
            cmbRaiseWaist.Text = "0"
        Else
            Call EnableMidriffStyles(False)
            Call EnableBackTorsoDartsByStyle()
            cmbBeltWidth.Enabled = False
        End If

        ' Not binds tighter than And, so this reads as: not front belt, and not back belt, and
        ' upper style "Peplum". It only ever enables, after the block above has run.
        If Not udtStyle.BeltedFront And Not udtStyle.BeltedBack And udtStyleText.UStyle = "Peplum" Then
            cmbRaiseWaist.Enabled = True
        End If

    End Sub

    ''' <summary>
    ''' Handles a change to the front belt, like SetBeltBackStyles, but with an extra front dart
    ''' step first. With the front belt on, front dart buttons 1 and 2 are disabled and a stored
    ''' FDarts of 1 or 2 is moved to 4; without it, front darts are restored by style. The shared
    ''' belt block then handles midriff, belt width, raise waist and front torso darts.
    ''' </summary>
    Friend Sub SetBeltFrontStyles()

        ' EnableBackTorsoDartsByStyle runs here whatever the belts are set to, and nothing later
        ' in this routine disables back torso darts.
        Call EnableBackTorsoDartsByStyle()

        If udtStyle.BeltedFront = True Then

            'remove all seams and darts that are incompatible with front belt
            UFDartBtns(1).Enabled = False   'primary waist dart
            UFDartBtns(2).Enabled = False   'secondary waist dart for wide belt

            Select Case udtStyle.FDarts
                Case 1, 2
                    ' FDarts 4 is the replacement, with the text "Shoulder" and button 4 checked;
                    ' other dart choices are kept.
                    udtStyle.FDarts = 4
                    udtStyleText.FDarts = "Shoulder"
                    UFDartBtns(udtStyle.FDarts).Checked = True
            End Select

        Else
            Call EnableFrontDartsByStyle()
        End If

        If udtStyle.BeltedBack = True Or udtStyle.BeltedFront = True Then
            Call EnableMidriffStyles(True)
            'remove darts incompatible with peplum, form will change for alternative length calculation
            Call EnableFrontTorsoDarts(False, NUM_DARTS_0)
            cmbBeltWidth.Enabled = True
            cmbRaiseWaist.Enabled = False
            udtSetting.RaiseWaist = 0
            cmbRaiseWaist.Text = "0"
        Else
            Call EnableMidriffStyles(False)
            Call EnableFrontTorsoDartsByStyle()
            cmbBeltWidth.Enabled = False
        End If


        If Not udtStyle.BeltedFront And Not udtStyle.BeltedBack And udtStyleText.UStyle = "Peplum" Then
            cmbRaiseWaist.Enabled = True
        End If

    End Sub

End Module
