' Keeps the garment-style option controls consistent with each other. Each Set routine reads the
' shared style state and then enables or disables radio-button arrays and combo boxes. That state
' is udtStyle for numeric codes, udtStyleText for labels, udtSetting for measurements and
' giGarmentType. When an option that was selected has just been disabled, the routine forces the
' selection back to a default. It does so by updating the code, the label and the matching
' button's Checked state together. Routines call each other and the Enable helpers, and skip style
' re-evaluation while gbSetHemShape, gbSetHemTreatment, gbSetFrontClosure or gbSetBackClosure is
' raised. Several routines route exceptions to GeneralError with their own method name.
Option Explicit On

Imports DevExpress.XtraEditors

Module modSetComponentOptions

    '' *** Set Dress and Bodice length options ***
    Friend Sub SetDressBodiceLengthOptions()

        ' Only when no saved style is being loaded: skirt style, hem sweep, hem treatment, hem
        ' shape and blousing are reset to defaults before the bodice-length rules run. When
        ' loading, the saved selections are kept.
        If gbLoadStyle = False Then
            udtStyle.LStyle = 1
            udtStyleText.LStyle = "Classic"
            ' The list is selected by its text, so the list must contain an item spelled exactly
            ' like the label.
            lstSkirtStyles.SelectedItem = udtStyleText.LStyle

            udtStyle.HemlineSweep = 1
            udtStyleText.HemlineSweep = "Straight"
            ' The button arrays are indexed by the same numeric code stored in udtStyle, so code 1
            ' checks button 1 and code 0 checks button 0.
            HemSweepBtns(udtStyle.HemlineSweep).Checked = True

            udtStyle.HemlineTreatment = 0
            udtStyleText.HemlineTreatment = "None"
            HemBtns(udtStyle.HemlineTreatment).Checked = True

            udtStyle.HemShape = 1
            udtStyleText.HemShape = "Straight"
            HemShapeBtns(udtStyle.HemShape).Checked = True

            udtSetting.Blousing = 0
            ' The setting and the combo text are zeroed together so the display matches the stored
            ' blousing value.
            cmbBlousing.Text = "0"

            ' The default skirt style is 1, not 3, so circle skirts go off here;
            ' SetDressWaistSkirtStyles enables them only for style 3.
            EnableCircleSkirts(False)
        End If

        ' Branches on the bodice length code; a code outside 1 to 4 matches no case, and only the
        ' common steps after the Select run.
        Select Case udtStyle.ULength
            Case 1
                ' Length 1 turns off midriff and dress-waist styles and leaves blousing available
                ' while raise-waist is locked.
                EnableMidriffStyles(False)
                EnableFrontDressWaistStyles(False)
                EnableBackDressWaistStyles(False)
                EnableFrontTorsoDartsByStyle()
                EnableBackTorsoDartsByStyle()
                EnableWaistFitByStyle()

                cmbRaiseWaist.Enabled = False
                cmbBlousing.Enabled = True
                chkFWaistPleats.Enabled = True
                chkBWaistPleats.Enabled = True

                ' For this length a zero front waist dart count is raised to 1 and button 1
                ' checked; a count already above zero is kept.
                If udtStyle.NumFWaistDarts = 0 Then
                    udtStyle.NumFWaistDarts = 1
                    FWaistDartBtns(1).Checked = True
                End If

                If udtStyle.NumBWaistDarts = 0 Then
                    udtStyle.NumBWaistDarts = 1
                    BWaistDartBtns(1).Checked = True
                End If

            ' Length 2 differs from length 1 by enabling midriff styles and raise-waist instead of
            ' blousing.
            Case 2
                EnableFrontDressWaistStyles(False)
                EnableBackDressWaistStyles(False)
                EnableMidriffStyles(True)
                EnableFrontTorsoDartsByStyle()
                EnableBackTorsoDartsByStyle()

                ChangeRaiseWaistline()
                EnableWaistFitByStyle()

                cmbRaiseWaist.Enabled = True
                cmbBlousing.Enabled = False
                chkFWaistPleats.Enabled = True
                chkBWaistPleats.Enabled = True

                If udtStyle.NumFWaistDarts = 0 Then
                    udtStyle.NumFWaistDarts = 1
                    FWaistDartBtns(udtStyle.NumFWaistDarts).Checked = True
                End If

                If udtStyle.NumBWaistDarts = 0 Then
                    udtStyle.NumBWaistDarts = 1
                    BWaistDartBtns(udtStyle.NumBWaistDarts).Checked = True
                End If

            ' Length 3 disables the torso dart groups, clears both waist pleats and forces both
            ' waist dart counts to 1.
            Case 3
                EnableMidriffStyles(False)
                EnableFrontTorsoDarts(False, 1)
                EnableBackTorsoDarts(False, 1)
                ChangeRaiseWaistline()
                EnableWaistFitByStyle()

                ' Front dart codes 3, 10, 11, 13, 14 and 15 rule out front dress-waist styles;
                ' every other front dart code enables them.
                Select Case udtStyle.FDarts
                    Case 3, 10, 11, 13, 14, 15
                        EnableFrontDressWaistStyles(False)

                    Case Else
                        EnableFrontDressWaistStyles(True)

                        ' The check is on the label text, so a Strapless upper style always loses
                        ' front waist shape 2 here.
                        If udtStyleText.UStyle = "Strapless" Then
                            FWaistShapeBtns(2).Enabled = False
                        Else
                            FWaistShapeBtns(2).Enabled = True
                        End If

                End Select

                ' Only back dart code 8 rules out back dress-waist styles.
                Select Case udtStyle.BDarts
                    Case 8
                        EnableBackDressWaistStyles(False)

                    Case Else
                        EnableBackDressWaistStyles(True)

                        If udtStyleText.UStyle = "Strapless" Then
                            BWaistShapeBtns(2).Enabled = False
                        Else
                            BWaistShapeBtns(2).Enabled = True
                        End If

                End Select

                ' The checkbox and the style flag are cleared together, so a pleat chosen before
                ' the length change does not stay in the style.
                chkFWaistPleats.Enabled = False
                chkFWaistPleats.Checked = False
                udtStyle.FWaistPleats = False

                chkBWaistPleats.Enabled = False
                chkBWaistPleats.Checked = False
                udtStyle.BWaistPleats = False

                EnableUpperFrontWaistDarts(False)
                EnableUpperBackWaistDarts(False)

                ' Unlike lengths 1 and 2, the count is forced to 1 even when it was higher, so 2
                ' becomes 1.
                udtStyle.NumFWaistDarts = 1
                FWaistDartBtns(udtStyle.NumFWaistDarts).Checked = True

                udtStyle.NumBWaistDarts = 1
                BWaistDartBtns(udtStyle.NumBWaistDarts).Checked = True

                cmbRaiseWaist.Enabled = True
                cmbBlousing.Enabled = False

                ' Pocket code 11 is not kept for lengths 3 and 4; it falls back to code 0 with its
                ' "No Pocket" label.
                If udtStyle.LPocket = 11 Then
                    udtStyle.LPocket = 0
                    udtStyleText.LPocket = "No Pocket"
                    LPockets(udtStyle.LPocket).Checked = True
                End If

            ' Length 4 keeps the torso darts driven by the style and enables the waist pleats
            ' again.
            Case 4
                EnableMidriffStyles(False)
                ChangeRaiseWaistline()
                EnableFrontTorsoDartsByStyle()
                EnableBackTorsoDartsByStyle()
                EnableWaistFitByStyle()

                Select Case udtStyle.FDarts
                    Case 3, 10, 11, 13, 14, 15
                        EnableFrontDressWaistStyles(False)

                    Case Else
                        EnableFrontDressWaistStyles(True)

                End Select

                Select Case udtStyle.BDarts
                    Case 8
                        EnableBackDressWaistStyles(False)

                    Case Else
                        EnableBackDressWaistStyles(True)

                End Select

                cmbRaiseWaist.Enabled = True
                cmbBlousing.Enabled = False
                chkFWaistPleats.Enabled = True
                chkBWaistPleats.Enabled = True

                ' Waist dart counts follow the torso dart counts; for example, 2 front torso darts
                ' give 2 front waist darts. Only the style fields change here.
                udtStyle.NumFWaistDarts = udtStyle.NumFTorsoDarts
                udtStyle.NumBWaistDarts = udtStyle.NumBTorsoDarts

                ' Hem shape 8 is unavailable for length 4, and a current shape 8 reverts to 1,
                ' Straight.
                HemShapeBtns(8).Enabled = False

                If udtStyle.HemShape = 8 Then
                    udtStyle.HemShape = 1
                    udtStyleText.HemShape = "Straight"
                    HemShapeBtns(udtStyle.HemShape).Checked = True
                End If

                If udtStyle.LPocket = 11 Then
                    udtStyle.LPocket = 0
                    udtStyleText.LPocket = "No Pocket"
                    LPockets(udtStyle.LPocket).Checked = True
                End If

        End Select

        ' These run after every length branch, so they see the dart and waist values set above.
        EnableFrontDartsByStyle()
        EnableBackDartsByStyle()
        EnableDressDartsByBodiceLength()

        ' Front neckline 14 blocks front darts 6 and 7. If one of them is selected,
        ' ResetFrontDartOption replaces it.
        If udtStyle.FNeckline = 14 Then
            UFDartBtns(6).Enabled = False
            UFDartBtns(7).Enabled = False

            If udtStyle.FDarts = 6 Or udtStyle.FDarts = 7 Then
                ResetFrontDartOption()
            End If
        End If

    End Sub

    '' *** Set side box pleats ***
    Friend Sub SetSideBoxPleats()

        Try
            ' With a side box pleat, hem treatment is switched off entirely, and hem shape 5 is
            ' disabled, reverting to Straight if it was selected.
            If udtStyle.SsBoxPleat = True Then
                EnableHemTreatment(False)
                HemShapeBtns(5).Enabled = False

                If udtStyle.HemShape = 5 Then
                    udtStyle.HemShape = 1
                    udtStyleText.HemShape = "Straight"
                    HemShapeBtns(udtStyle.HemShape).Checked = True
                End If

                cmbPleatWidth.Enabled = True

            Else
                ' Without the side pleat, hem treatment follows the style again and shape 5
                ' becomes selectable.
                EnableHemlineTreatmentByStyle()
                HemShapeBtns(5).Enabled = True

                ' The pleat-width combo is shared with the centre-front and centre-back box
                ' pleats, so it is disabled only when none of the three is on.
                If udtStyle.CFBoxPleat = False And udtStyle.CbBoxPleat = False Then cmbPleatWidth.Enabled = False

            End If

        Catch ex As Exception
            ' The method name is taken by reflection and passed with the exception to
            ' GeneralError; the exception does not reach the caller.
            Dim strCurrentMethod As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(strCurrentMethod, ex)

        End Try

    End Sub

    ''' <summary>
    ''' Adjusts waistline and hem choices to the current skirt wrap shape through two separate
    ''' Selects on garment type. Types 6 and 8 restrict waistlines, types 3 and 8 restrict hem,
    ''' train and side pleat options, and type 8 passes through both. The first Select tests the
    ''' wrap shape label, the second its numeric code.
    ''' </summary>
    Friend Sub SetWrapShape()

        Select Case giGarmentType
            Case 6, 8
                Select Case udtStyleText.SkirtWrapShape
                    ' All waistlines are disabled first, then a Straight wrap reopens waistlines
                    ' 1, 2 and 6; any other wrap shape reopens only 1 and 6.
                    Case "Straight"
                        EnableWaistlines(False)
                        WaistBtns(1).Enabled = True
                        WaistBtns(2).Enabled = True
                        WaistBtns(6).Enabled = True

                    Case Else
                        EnableWaistlines(False)
                        WaistBtns(1).Enabled = True
                        WaistBtns(6).Enabled = True

                End Select

                ' A waistline of 1 or 6 is kept; any other code is replaced by 1, Waistband.
                Select Case udtStyle.LWaist
                    Case 1, 6
                    Case Else
                        udtStyle.LWaist = 1
                        udtStyleText.LWaistline = "Waistband"
                        WaistBtns(udtStyle.LWaist).Checked = True

                End Select

        End Select

        Select Case giGarmentType
            Case 3, 8
                Select Case udtStyle.SkirtWrapShape
                    ' Wrap shape 6 locks hem shape, hem treatment, train 1 and the side box pleat.
                    ' The train resets to 0, None.
                    Case 6
                        EnableHemShape(False)
                        EnableHemTreatment(False)

                        TrainStyleBtns(1).Enabled = False
                        udtStyle.TrainStyle = 0
                        udtStyleText.TrainStyle = "None"
                        TrainStyleBtns(udtStyle.TrainStyle).Checked = True

                        ' The style flag and the checkbox are both cleared so no side pleat
                        ' survives the wrap shape change.
                        udtStyle.SsBoxPleat = False
                        chkSfBoxPleat.Enabled = False
                        chkSfBoxPleat.Checked = False

                    Case Else
                        ' Other wrap shapes hand hem shape, treatment and trains back to the
                        ' style-driven helpers.
                        EnableHemShapeByStyle()
                        EnableHemlineTreatmentByStyle()
                        EnableTrainsByStyle()

                End Select

        End Select

    End Sub

    '' *** Set up dress and skirt components ***
    '' *** Set dress and Skirt components ***
    Friend Sub SetDressWaistSkirtStyles()

        Try
            ' Runs the style-driven groups in a fixed order; the dart rules come last, so their
            ' waist-dart changes are applied after the other helpers.
            EnableSkirtStyleSettings()

            EnableHemSweepByStyle()

            ' These flags are raised while SetHemShapeOptions and SetHemTreatmentOptions run, so a
            ' call made from inside them does not redo those groups.
            If gbSetHemShape = False Then EnableHemShapeByStyle()
            If gbSetHemTreatment = False Then EnableHemlineTreatmentByStyle()

            EnableCenterExtensionByStyle()

            ' Trains are evaluated only for garment types 3 and 7.
            If giGarmentType = 3 Or giGarmentType = 7 Then
                EnableTrainsByStyle()

            End If

            EnableDressSkirtPleatsByStyle()
            EnableInitialSkirtStyleSettings()
            SetDressWaistSkirtDarts()

            ' Skirt style 18 enables the wrap-shape group; nothing here disables it for other
            ' styles.
            Select Case udtStyle.LStyle
                Case 18
                    EnableSkirtWrapShape(True)
            End Select

            ' Circle skirts are offered only with skirt style 3.
            Select Case udtStyle.LStyle
                Case 3
                    EnableCircleSkirts(True)

                Case Else
                    EnableCircleSkirts(False)

            End Select

        Catch ex As Exception
            Dim strCurrentMethod As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(strCurrentMethod, ex)

        End Try

    End Sub

    ''' <summary>
    ''' Decides which upper waist dart groups are open and sets the front and back waist dart
    ''' counts. It uses waist fit, skirt style, torso dart counts, hem sweep and bodice length.
    ''' SetDressWaistSkirtStyles and SetHemSweepOptions both call it, the latter when the hem sweep
    ''' changes.
    ''' </summary>
    Friend Sub SetDressWaistSkirtDarts()

        Try
            ' Both upper groups start disabled, so only the branches below can open them; a style
            ' matching no branch leaves both closed.
            EnableUpperFrontWaistDarts(False)
            EnableUpperBackWaistDarts(False)

            ' Waist fit 2 has its own rules; any other fit code uses the second set.
            Select Case udtStyle.WaistFit
                Case 2
                    Select Case udtStyle.LStyle
                        ' Under waist fit 2 only skirt styles 1, 2 and 23 change dart counts;
                        ' other styles end with both upper groups closed.
                        Case 1, 2, 23
                            ' No front torso darts means no front waist darts. Otherwise zero is
                            ' not allowed: button 0 is disabled and a zero count rises to 1, while
                            ' 2 stays 2.
                            If udtStyle.NumFTorsoDarts = 0 Then
                                udtStyle.NumFWaistDarts = 0
                                FWaistDartBtns(udtStyle.NumFWaistDarts).Checked = True
                            Else
                                ' Hem sweep 2 keeps the upper front darts closed; the front also
                                ' needs bodice length 1 or 2, while the back below has no length
                                ' test.
                                If udtStyle.HemlineSweep <> 2 Then
                                    Select Case udtStyle.ULength
                                        Case 1, 2
                                            EnableUpperFrontWaistDarts(True)

                                    End Select
                                End If

                                FWaistDartBtns(0).Enabled = False

                                If udtStyle.NumFWaistDarts = 0 Then
                                    udtStyle.NumFWaistDarts = 1
                                    FWaistDartBtns(udtStyle.NumFWaistDarts).Checked = True
                                End If

                            End If

                            If udtStyle.NumBTorsoDarts = 0 Then
                                udtStyle.NumBWaistDarts = 0
                                BWaistDartBtns(udtStyle.NumBWaistDarts).Checked = True
                            Else
                                If udtStyle.HemlineSweep <> 2 Then
                                    EnableUpperBackWaistDarts(True)

                                End If

                                BWaistDartBtns(0).Enabled = False

                                If udtStyle.NumBWaistDarts = 0 Then
                                    udtStyle.NumBWaistDarts = 1
                                    BWaistDartBtns(udtStyle.NumBWaistDarts).Checked = True
                                End If

                            End If

                        Case Else

                    End Select

                Case Else
                    Select Case udtStyle.LStyle
                        ' Style 1 opens both upper groups only when the sweep is not 2 and the
                        ' length is 1 or 2. A count is zeroed only when its torso count is zero;
                        ' otherwise it is left as is.
                        Case 1
                            If udtStyle.HemlineSweep <> 2 Then
                                Select Case udtStyle.ULength
                                    Case 1, 2
                                        EnableUpperFrontWaistDarts(True)
                                        EnableUpperBackWaistDarts(True)

                                End Select
                            End If

                            If udtStyle.NumFTorsoDarts = 0 Then
                                udtStyle.NumFWaistDarts = 0
                                FWaistDartBtns(udtStyle.NumFWaistDarts).Checked = True
                            End If

                            If udtStyle.NumBTorsoDarts = 0 Then
                                udtStyle.NumBWaistDarts = 0
                                BWaistDartBtns(udtStyle.NumBWaistDarts).Checked = True
                            End If

                        ' Styles 2 and 23 open the back upper darts for every length except 3,
                        ' whatever the sweep. The front count is forced to 1 and the back count is
                        ' untouched.
                        Case 2, 23
                            If udtStyle.ULength <> 3 Then
                                EnableUpperBackWaistDarts(True)
                            End If

                            udtStyle.NumFWaistDarts = 1
                            FWaistDartBtns(udtStyle.NumFWaistDarts).Checked = True

                        ' Styles 8, 12 and 14 force one dart front and back and leave both upper
                        ' groups closed.
                        Case 8, 12, 14
                            udtStyle.NumFWaistDarts = 1
                            FWaistDartBtns(udtStyle.NumFWaistDarts).Checked = True

                            udtStyle.NumBWaistDarts = 1
                            BWaistDartBtns(udtStyle.NumBWaistDarts).Checked = True

                        ' These styles follow the style 1 rules but ignore the hem sweep.
                        Case 6, 10, 16, 18
                            Select Case udtStyle.ULength
                                Case 1, 2
                                    EnableUpperFrontWaistDarts(True)
                                    EnableUpperBackWaistDarts(True)

                            End Select

                            If udtStyle.NumFTorsoDarts = 0 Then
                                udtStyle.NumFWaistDarts = 0
                                FWaistDartBtns(udtStyle.NumFWaistDarts).Checked = True
                            End If

                            If udtStyle.NumBTorsoDarts = 0 Then
                                udtStyle.NumBWaistDarts = 0
                                BWaistDartBtns(udtStyle.NumBWaistDarts).Checked = True
                            End If

                    End Select

            End Select

        Catch ex As Exception
            Dim strCurrentMethod As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(strCurrentMethod, ex)

        End Try

    End Sub

    ''' <summary>
    ''' Adjusts closures, belts, ruffle gathers and hem treatment for a peplum, mainly by the peplum
    ''' style label. Upper closures 0 and 5 are never offered here, and a selection of either is
    ''' reset.
    ''' </summary>
    Friend Sub SetPeplumStyles()

        ' Back closures follow the style unless the back-closure routine is already running.
        If gbSetBackClosure = False Then EnableBackClosuresByStyle()

        UClosureBtns(0).Enabled = False
        UClosureBtns(5).Enabled = False

        Select Case udtStyle.UClosure
            Case 0, 5
                ResetFrontClosureOption()
        End Select

        ' Gathers stay enabled only if the midriff is Gathered or the hem treatment is Ruffle; a
        ' Gathered peplum turns them on again below.
        If udtStyleText.MidriffStyle <> "Gathered" And udtStyleText.HemlineTreatment <> "Ruffle" Then
            cmbRuffleGathers.Enabled = False

        End If

        ' Midriff button 2 opens when either belt is on, but a Gathered peplum below closes it
        ' again because that Select runs later.
        If udtStyle.BeltedFront = True Or udtStyle.BeltedBack = True Then
            MidriffBtns(2).Enabled = True

        End If

        Select Case udtStyleText.PeplumStyle
            ' A Waistband peplum forbids both belts: the checkboxes and the style flags are
            ' cleared together.
            Case "Waistband"
                EnableHemTreatment(False)
                chkBeltBack.Enabled = False
                chkBeltFront.Enabled = False

                chkBeltBack.Checked = False
                chkBeltFront.Checked = False

                udtStyle.BeltedBack = False
                udtStyle.BeltedFront = False

            ' Graduated and Handkerchief peplums also close the whole back-closure group.
            Case "Graduated", "Handkerchief"
                EnableBackClosures(False)
                EnableHemTreatment(False)
                chkBeltBack.Enabled = True
                chkBeltFront.Enabled = True

            Case "Flounce", "Petal", "Pleated", "Split"
                EnableHemTreatment(False)
                chkBeltBack.Enabled = True
                chkBeltFront.Enabled = True

            ' Straight is the only peplum that lets hem treatment follow the style, and only when
            ' SetHemTreatmentOptions is not running.
            Case "Straight"
                If gbSetHemTreatment = False Then EnableHemlineTreatmentByStyle()

                chkBeltBack.Enabled = True
                chkBeltFront.Enabled = True

            ' A Gathered peplum allows only treatments 0 and 1; for example, treatment 3 resets to
            ' 0, None.
            Case "Gathered"
                EnableHemTreatment(False)
                HemBtns(0).Enabled = True
                HemBtns(1).Enabled = True

                If udtStyle.HemlineTreatment > 1 Then
                    udtStyle.HemlineTreatment = 0
                    udtStyleText.HemlineTreatment = "None"
                    HemBtns(udtStyle.HemlineTreatment).Checked = True
                End If

                MidriffBtns(2).Enabled = False
                chkBeltBack.Enabled = True
                chkBeltFront.Enabled = True

                cmbRuffleGathers.Enabled = True

        End Select

    End Sub

    ''' <summary>
    ''' Sets front neck depth and front closure choices from the front neckline code for garment
    ''' types 3, 7 and 5. Other garment types are left unchanged.
    ''' </summary>
    Friend Sub SetStylelineOptions()

        Select Case giGarmentType
            Case 3, 7
                Select Case udtStyle.FNeckline
                    ' Neckline 60 closes all front closures except 0 and 5. These are reopened
                    ' after the group call, so they stay enabled.
                    Case 60
                        EnableFrontClosures(False)

                        If gbSetBackClosure = False Then EnableBackClosuresByStyle()

                        UClosureBtns(0).Enabled = True
                        UClosureBtns(5).Enabled = True

                        ' A closure of 0 or 5 is kept; anything else becomes 0, No Closure.
                        Select Case udtStyle.UClosure
                            Case 0, 5
                            Case Else
                                udtStyle.UClosure = 0
                                udtStyleText.UClosure = "No Closure"
                                UClosureBtns(udtStyle.UClosure).Checked = True
                        End Select

                        ' Necklines 60 and 22 fix the neck depth, so its combo is disabled; other
                        ' necklines enable it.
                        cmbFNeckDepth.Enabled = False

                    Case 22
                        If gbSetFrontClosure = False Then EnableFrontClosuresByStyle()

                        cmbFNeckDepth.Enabled = False

                    Case Else
                        If gbSetFrontClosure = False Then EnableFrontClosuresByStyle()

                        cmbFNeckDepth.Enabled = True
                End Select
            ' For type 5, neckline 60 disables the neck depth and the whole front-closure group.
            Case 5
                Select Case udtStyle.FNeckline
                    Case 60
                        cmbFNeckDepth.Enabled = False
                        EnableFrontClosures(False)
                    Case 22
                        cmbFNeckDepth.Enabled = False
                        If gbSetFrontClosure = False Then EnableFrontClosuresByStyle()
                        ' For type 5, closure 0 is not offered with other necklines, and a current
                        ' 0 is reset through ResetFrontClosureOption.
                        UClosureBtns(0).Enabled = False
                        If udtStyle.UClosure = 0 Then ResetFrontClosureOption()

                    Case Else
                        cmbFNeckDepth.Enabled = True
                        If gbSetFrontClosure = False Then EnableFrontClosuresByStyle()
                        UClosureBtns(0).Enabled = False
                        If udtStyle.UClosure = 0 Then ResetFrontClosureOption()

                End Select
        End Select

    End Sub

    Friend Sub SetSkirtFlounceStyles()

    End Sub

    ''' <summary>
    ''' Enables the size combos and godet buttons that belong to the current hem treatment code and
    ''' locks hem shape unless the treatment is 0. It raises gbSetHemTreatment while it runs, so
    ''' routines it triggers skip EnableHemlineTreatmentByStyle.
    ''' </summary>
    Friend Sub SetHemTreatmentOptions()

        Try
            ' The flag is lowered only at the end of the Try; if an exception occurs first, the
            ' Catch does not reset it.
            gbSetHemTreatment = True

            ' All five combos start disabled so only those named for the current treatment end
            ' enabled; treatment 0 or an unlisted code leaves all off.
            cmbGodetHeight.Enabled = False
            cmbGodetWidth.Enabled = False
            cmbRuffleWidth.Enabled = False
            cmbRuffleGathers.Enabled = False
            cmbPleatWidth.Enabled = False

            ' Hem shape is free only with no treatment (0); any treatment locks the hem shape
            ' group.
            Select Case udtStyle.HemlineTreatment
                Case 0
                    EnableHemShapeByStyle()
                Case Else
                    EnableHemShape(False)

            End Select

            Select Case udtStyle.HemlineTreatment
                ' Godet style buttons 1 to 3 are offered only for treatment 6.
                Case 6
                    GodetStyleBtns(1).Enabled = True
                    GodetStyleBtns(2).Enabled = True
                    GodetStyleBtns(3).Enabled = True

                Case Else
                    GodetStyleBtns(1).Enabled = False
                    GodetStyleBtns(2).Enabled = False
                    GodetStyleBtns(3).Enabled = False

            End Select

            ' Treatment 1 needs gathers and width, 9 needs width and pleat width, 6 needs godet
            ' height and width, and 2, 3, 4, 5, 7, 8 and 10 need only width.
            Select Case udtStyle.HemlineTreatment
                Case 1
                    cmbRuffleGathers.Enabled = True
                    cmbRuffleWidth.Enabled = True

                Case 9
                    cmbRuffleWidth.Enabled = True
                    cmbPleatWidth.Enabled = True

                Case 2, 3, 7, 8, 10
                    cmbRuffleWidth.Enabled = True

                Case 4, 5
                    cmbRuffleWidth.Enabled = True

                Case 6
                    cmbGodetHeight.Enabled = True
                    cmbGodetWidth.Enabled = True
            End Select

            gbSetHemTreatment = False

        Catch ex As Exception
            Dim strCurrentMethod As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(strCurrentMethod, ex)

        End Try

    End Sub

    ''' <summary>
    ''' Reacts to a hem sweep change by updating the wrap shape, pleats, hem shape, flare combos and
    ''' trains by garment type. For dresses with bodice length 1 or 2 it finishes by rerunning the
    ''' waist dart rules, because those rules test the hem sweep.
    ''' </summary>
    Friend Sub SetHemSweepOptions()

        Try
            ' For dresses the wrap shape is offered only with skirt style 18.
            If giGarmentType = 3 Then
                If udtStyle.LStyle = 18 Then
                    EnableSkirtWrapShape(True)
                Else
                    EnableSkirtWrapShape(False)
                End If
            End If

            ' Type 3 uses the dress skirt pleat rules and types 2, 4 and 7 the general ones; other
            ' types skip pleats.
            Select Case giGarmentType
                Case 3
                    EnableDressSkirtPleatsByStyle()
                Case 2, 4, 7
                    EnablePleatsByStyle()
            End Select

            Select Case udtStyle.HemlineSweep
                ' Sweeps 1 and 3 turn off both flare combos; type 7 may use train 1 again.
                Case 1, 3
                    If gbSetHemShape = False Then EnableHemShapeByStyle()

                    cmbFlare.Enabled = False
                    cmbFlareDepth.Enabled = False

                    If giGarmentType = 7 Then
                        TrainStyleBtns(1).Enabled = True
                    End If

                ' Sweep 2 locks hem shape and enables flare.
                Case 2
                    EnableHemShape(False)

                    If gbSetHemTreatment = False Then EnableHemlineTreatmentByStyle()

                    cmbFlare.Enabled = True

                    ' Flare depth is offered only when finished length exceeds hip depth by more
                    ' than 1, and it is capped at finished length minus 3. With FinLength 20,
                    ' HipDepth 8 and FlareDepth 19, depth becomes 17 and the combo shows 17 times
                    ' dUnits rounded to an integer.
                    If udtSetting.FinLength > udtSetting.HipDepth + 1 Then
                        cmbFlareDepth.Enabled = True

                        If udtSetting.FlareDepth > udtSetting.FinLength - 3 Then
                            udtSetting.FlareDepth = (udtSetting.FinLength - 3)
                            cmbFlareDepth.Text = CInt(udtSetting.FlareDepth * udtGlobal.dUnits).ToString()
                        End If
                    Else
                        cmbFlareDepth.Enabled = False

                    End If

                    ' A zero hem flare defaults to 2, shown scaled by dUnits.
                    If udtSetting.HemFlare = 0 Then
                        udtSetting.HemFlare = 2
                        cmbFlare.Text = CInt(udtSetting.HemFlare * udtGlobal.dUnits).ToString()
                    End If

                    Select Case giGarmentType
                        Case 3
                            ' A dress with upper closure 2 cannot use wrap shape 6, and the wrap
                            ' shape is set to 1, Straight, whatever it was.
                            If udtStyle.UClosure = 2 Then
                                WrapShapeBtns(6).Enabled = False
                                udtStyle.SkirtWrapShape = 1
                                udtStyleText.SkirtWrapShape = "Straight"
                                WrapShapeBtns(udtStyle.SkirtWrapShape).Checked = True

                            End If

                    End Select

                    Select Case giGarmentType
                        Case 3, 7

                            ' With sweep 2, train 1 is disabled for types 3 and 7, and a selected
                            ' train 1 reverts to 0.
                            TrainStyleBtns(1).Enabled = False
                            If udtStyle.TrainStyle = 1 Then
                                udtStyle.TrainStyle = 0
                                udtStyleText.TrainStyle = "No Train"
                                TrainStyleBtns(udtStyle.TrainStyle).Checked = True
                            End If

                    End Select

            End Select

            ' Dresses with bodice length 1 or 2 redo the dart rules, because sweep 2 keeps the
            ' upper waist darts closed there.
            If giGarmentType = 3 Then
                Select Case udtStyle.ULength
                    Case 1, 2
                        SetDressWaistSkirtDarts()
                    Case Else

                End Select

            End If

        Catch ex As Exception
            Dim strCurrentMethod As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(strCurrentMethod, ex)

        End Try

    End Sub

    ''' <summary>
    ''' Switches neckline and back dart choices depending on whether an upper yoke is chosen (UYoke
    ''' above 0; zero or below takes the else branch). With a yoke, both yoke depth combos open,
    ''' back darts 2 to 4 and the back neckline group close, and back neck depth, neck width and
    ''' neck point stay adjustable.
    ''' </summary>
    Friend Sub SetAppliedYokes()
        If udtStyle.UYoke > 0 Then
            cmbFYokeDepth.Enabled = True
            cmbBYokeDepth.Enabled = True

            UBDartBtns(2).Enabled = False
            UBDartBtns(3).Enabled = False
            UBDartBtns(4).Enabled = False

            EnableBackNecklines(False)
            ' Set after the group call, so this combo ends enabled whatever that call did.
            cmbBNeckDepth.Enabled = True

            cmbNeckWidth.Enabled = True
            cmbNeckPoint.Enabled = True
        Else
            cmbFYokeDepth.Enabled = False
            cmbBYokeDepth.Enabled = False

            ' Without a yoke, back darts 2 to 4 reopen only for these three upper style labels;
            ' other styles leave them as they were.
            Select Case udtStyleText.UStyle
                Case "Classic", "Sleeveless", "Swing"
                    UBDartBtns(2).Enabled = True

                    UBDartBtns(3).Enabled = True

                    UBDartBtns(4).Enabled = True
            End Select

            EnableBackNecklines(True)
        End If
    End Sub

    ''' <summary>
    ''' Adjusts ease, flare and front dart choices for the waist fit code. Fits 1 and 3 reopen the
    ''' controls that fit 2 closes. Any other fit code only re-evaluates the hem shape.
    ''' </summary>
    Friend Sub SetWaistFitOptions()

        ' Hem shape is refreshed first unless SetHemShapeOptions is the caller.
        If gbSetHemShape = False Then EnableHemShapeByStyle()

        Select Case udtStyle.WaistFit
            ' Fits 1 and 3 allow flare; casual styles get waist and hip ease, and Criss Cross gets
            ' front darts 0 and 1 back.
            Case 1, 3
                cmbFlare.Enabled = True

                Select Case udtStyleText.UStyle
                    Case "Casual Shirt", "Casual"
                        cmbWaistEase.Enabled = True
                        cmbHipEase.Enabled = True

                    Case "Criss Cross"
                        UFDartBtns(0).Enabled = True
                        UFDartBtns(1).Enabled = True

                End Select

            ' With fit 2, dress skirt styles are re-enabled for bodice lengths 1 and 2 except on
            ' garment type 5.
            Case 2

                Select Case udtStyle.ULength
                    Case 1, 2
                        If giGarmentType <> 5 Then
                            EnableDressSkirtStyles()
                        End If

                End Select

                Select Case udtStyleText.UStyle
                    Case "Criss Cross"
                        ' Criss Cross with fit 2 loses front darts 0 and 1, and the front dart is
                        ' set to 0, No Darts.
                        UFDartBtns(0).Enabled = False
                        UFDartBtns(1).Enabled = False

                        udtStyle.FDarts = 0
                        udtStyleText.FDarts = "No Darts"
                        UFDartBtns(udtStyle.FDarts).Checked = True

                    Case "Casual Shirt", "Casual"
                        ' Casual styles with fit 2 lock the waist and hip ease combos.
                        cmbWaistEase.Enabled = False
                        cmbHipEase.Enabled = False

                End Select

        End Select

    End Sub

    ''' <summary>
    ''' Updates front darts, midriff, belt width and raise-waist after the front belt changes. The
    ''' belt and midriff tail is the same as in SetBeltBackStyles, so both routines leave those
    ''' controls alike for a given pair of belt flags.
    ''' </summary>
    Friend Sub SetBeltFrontStyles()

        ' Torso darts are refreshed first, before the belt decides the dart options.
        EnableFrontTorsoDartsByStyle()

        '' Set Belting
        If udtStyle.BeltedFront = True Then
            ' A front belt rules out front darts 1, 2 and 16.
            UFDartBtns(1).Enabled = False
            UFDartBtns(16).Enabled = False
            UFDartBtns(2).Enabled = False

            ' A selection among them moves to dart 4, Shoulder; for example, 16 becomes 4.
            Select Case udtStyle.FDarts
                Case 1, 2, 16
                    udtStyle.FDarts = 4
                    udtStyleText.FDarts = "Shoulder"
                    UFDartBtns(udtStyle.FDarts).Checked = True
            End Select
        Else
            ' Without a front belt the front darts follow the style again.
            EnableFrontDartsByStyle()

        End If

        ' Either belt opens midriff styles and belt width and fixes the raise-waist at 0 in both
        ' the setting and the combo.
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

        ' A Peplum with no belt gets raise-waist back. Otherwise an unbelted style leaves the
        ' combo's enabled state as it was.
        If udtStyle.BeltedFront = False And udtStyle.BeltedBack = False _
            And udtStyleText.UStyle = "Peplum" Then cmbRaiseWaist.Enabled = True

    End Sub

    ''' <summary>
    ''' Mirrors SetBeltFrontStyles for the back belt: it refreshes back torso darts and applies the
    ''' same belt, midriff and raise-waist rules. No back darts are blocked by the belt.
    ''' </summary>
    Friend Sub SetBeltBackStyles()

        EnableBackTorsoDartsByStyle()

        '' Set belting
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

        '' Peplum
        If udtStyle.BeltedFront = False And udtStyle.BeltedBack = False _
            And udtStyleText.UStyle = "Peplum" Then cmbRaiseWaist.Enabled = True

    End Sub

    '' *** Set hem shape options ***
    Friend Sub SetHemShapeOptions()

        Try
            ' Raised so routines called from here skip hem-shape re-evaluation; an exception
            ' before the end leaves it raised because the Catch does not lower it.
            gbSetHemShape = True

            ' Three garment families get separate rules (2, 4, 7; 3; 8); any other type goes
            ' straight to the pleat, side-pleat and hem-depth steps after this Select.
            Select Case giGarmentType
                Case 2, 4, 7
                    ' Closures are re-evaluated by style unless their own routines are running.
                    If gbSetFrontClosure = False Then EnableFrontClosuresByStyle()
                    If gbSetBackClosure = False Then EnableBackClosuresByStyle()

                    Select Case udtStyle.HemShape
                        ' Shape 1 gives every dependent group back to its style-driven helper.
                        Case 1
                            EnableWaistFitByStyle()
                            EnableHemSweepByStyle()

                            If gbSetHemTreatment = False Then EnableHemlineTreatmentByStyle()

                            EnableCenterExtensionByStyle()
                            EnableLengthOptions(True)

                        ' Shape 2 locks sweep, treatment and both centre extensions and only
                        ' re-evaluates pleats.
                        Case 2
                            EnableWaistFitByStyle()
                            EnableHemlineSweep(False)
                            EnableHemTreatment(False)
                            EnableCfExtension(False)
                            EnableCbExtension(False)
                            EnableLengthOptions(True)

                            EnablePleatsByStyle()

                        Case 3, 4, 5, 10
                            EnableWaistFitByStyle()
                            EnableHemlineSweep(False)
                            EnableHemTreatment(False)
                            EnableCfExtension(False)
                            EnableCbExtension(True)
                            EnableLengthOptions(True)

                            ' Negating both sides makes this true when FinLength is at most
                            ' LFDartLength. For example, FinLength 10 and LFDartLength 12 give -10
                            ' >= -12, so front torso darts 1 and 2 close and the count resets to
                            ' 0.
                            If -udtSetting.FinLength >= -udtSetting.LFDartLength Then
                                FTorsoDartBtns(1).Enabled = False
                                FTorsoDartBtns(2).Enabled = False

                                If udtStyle.NumFTorsoDarts <> 0 Then
                                    udtStyle.NumFTorsoDarts = 0
                                    FTorsoDartBtns(udtStyle.NumFTorsoDarts).Checked = True
                                End If

                            Else
                                FTorsoDartBtns(1).Enabled = True
                                FTorsoDartBtns(2).Enabled = True

                            End If

                        ' Shape 6 allows only front closures 1 to 3; any other closure becomes 1,
                        ' Single Breasted.
                        Case 6
                            EnableWaistFitByStyle()
                            EnableHemlineSweep(False)
                            EnableHemTreatment(False)
                            EnableCfExtension(False)
                            EnableCbExtension(True)
                            EnableFrontClosures(False)
                            EnableLengthOptions(True)
                            UClosureBtns(1).Enabled = True
                            UClosureBtns(2).Enabled = True
                            UClosureBtns(3).Enabled = True

                            Select Case udtStyle.UClosure
                                Case 1, 2, 3
                                Case Else
                                    udtStyle.UClosure = 1
                                    udtStyleText.UClosure = "Single Breasted"
                                    UClosureBtns(udtStyle.UClosure).Checked = True
                            End Select

                        ' Shape 7 opens the centre-front extension and only back closures 0 to 2;
                        ' back closures 3 and 4 are reset.
                        Case 7
                            EnableWaistFitByStyle()
                            EnableHemlineSweep(False)
                            EnableHemTreatment(False)
                            EnableCfExtension(True)
                            EnableCbExtension(False)
                            EnableBackClosures(False)
                            EnableLengthOptions(True)

                            BClosureBtns(0).Enabled = True
                            BClosureBtns(1).Enabled = True
                            BClosureBtns(2).Enabled = True
                            Select Case udtStyle.BClosure
                                Case 3, 4
                                    ResetBackClosureOption()
                            End Select

                            ' Same length test as above, against the back dart length and the back
                            ' torso darts.
                            If -udtSetting.FinLength >= -udtSetting.LBDartLength Then
                                BTorsoDartBtns(1).Enabled = False
                                BTorsoDartBtns(2).Enabled = False

                                If udtStyle.NumBTorsoDarts <> 0 Then
                                    udtStyle.NumBTorsoDarts = 0
                                    BTorsoDartBtns(udtStyle.NumBTorsoDarts).Checked = True
                                End If

                            Else
                                BTorsoDartBtns(1).Enabled = True
                                BTorsoDartBtns(2).Enabled = True

                            End If

                        ' Shape 8 is floor length: length options lock and the finished length
                        ' comes from the sheath floor default, with sheath length option 6, Floor.
                        Case 8
                            EnableWaistFitByStyle()
                            EnableHemlineSweep(False)
                            EnableHemTreatment(False)
                            EnableCfExtension(False)
                            EnableCbExtension(False)
                            EnableBackClosures(False)
                            EnableLengthOptions(False)
                            ResetFrontClosureOption()
                            ResetBackClosureOption()

                            udtSetting.FinLength = udtDefault.SheathFloorLen
                            ' The shown length adds the rounded Cb measurement to the finished
                            ' length before scaling. With Cb 16 and FinLength 40, the combo shows
                            ' 56 times dUnits, rounded.
                            cmbLength.Text = CInt((CInt(udtMeas.Cb) + udtSetting.FinLength) * udtGlobal.dUnits).ToString()
                            udtStyle.SheathLenOption = 6
                            udtStyleText.SheathLenOption = "Floor"
                            SheathLengthBtns(udtStyle.SheathLenOption).Checked = True

                        ' Shape 9 keeps the sweep group but removes sweep 2; a current sweep 2
                        ' reverts to 1, Straight.
                        Case 9
                            EnableWaistFitByStyle()
                            EnableHemlineSweep(True)
                            EnableHemTreatment(False)
                            EnableCfExtension(False)
                            EnableCbExtension(False)
                            EnableLengthOptions(True)

                            '' Straight
                            HemSweepBtns(2).Enabled = False
                            If udtStyle.HemlineSweep = 2 Then
                                udtStyle.HemlineSweep = 1
                                udtStyleText.HemlineSweep = "Straight"
                                HemSweepBtns(udtStyle.HemlineSweep).Checked = True

                            End If
                    End Select

                ' The dress branch does not re-evaluate waist fit, except shape 1 reopening fit 2
                ' for bodice length 4.
                Case 3
                    If gbSetFrontClosure = False Then EnableFrontClosuresByStyle()
                    If gbSetBackClosure = False Then EnableBackClosuresByStyle()

                    Select Case udtStyle.HemShape
                        Case 1
                            EnableHemSweepByStyle()

                            If gbSetHemTreatment = False Then EnableHemlineTreatmentByStyle()

                            EnableCenterExtensionByStyle()
                            EnableLengthOptions(True)

                            ' Shape 1 reopens front torso darts 1 and 2, which shapes 3, 4, 5, 7
                            ' and 10 may have closed.
                            FTorsoDartBtns(1).Enabled = True
                            FTorsoDartBtns(2).Enabled = True

                            If udtStyle.ULength = 4 Then WaistFitBtns(2).Enabled = True

                        ' For dresses these shapes keep the sweep group but drop sweep 2 and both
                        ' flare combos.
                        Case 3, 4, 5, 10
                            EnableHemlineSweep(True)
                            EnableHemTreatment(False)
                            EnableCfExtension(False)
                            EnableCbExtension(True)
                            EnableLengthOptions(True)

                            cmbFlare.Enabled = False
                            cmbFlareDepth.Enabled = False

                            '' Straight
                            HemSweepBtns(2).Enabled = False

                            If udtStyle.HemlineSweep = 2 Then
                                udtStyle.HemlineSweep = 1
                                udtStyleText.HemlineSweep = "Straight"
                                HemSweepBtns(udtStyle.HemlineSweep).Checked = True

                            End If

                            ' Front torso darts close when the finished length does not exceed the
                            ' front dart length, as in the other families.
                            If -udtSetting.FinLength >= -udtSetting.LFDartLength Then
                                FTorsoDartBtns(1).Enabled = False
                                FTorsoDartBtns(2).Enabled = False

                                If udtStyle.NumFTorsoDarts <> 0 Then
                                    udtStyle.NumFTorsoDarts = 0
                                    FTorsoDartBtns(udtStyle.NumFTorsoDarts).Checked = True

                                End If

                            Else
                                FTorsoDartBtns(1).Enabled = True
                                FTorsoDartBtns(2).Enabled = True

                            End If

                        ' Dress shape 7 applies the front dart length test, not the back one.
                        Case 7
                            EnableHemlineSweep(True)
                            EnableHemTreatment(False)
                            EnableCfExtension(True)
                            EnableCbExtension(False)
                            EnableLengthOptions(True)

                            '' Straight
                            HemSweepBtns(2).Enabled = False

                            If udtStyle.HemlineSweep = 2 Then
                                udtStyle.HemlineSweep = 1
                                udtStyleText.HemlineSweep = "Straight"
                                HemSweepBtns(udtStyle.HemlineSweep).Checked = True

                            End If

                            If -udtSetting.FinLength >= -udtSetting.LFDartLength Then
                                FTorsoDartBtns(1).Enabled = False
                                FTorsoDartBtns(2).Enabled = False

                                If udtStyle.NumFTorsoDarts <> 0 Then
                                    udtStyle.NumFTorsoDarts = 0
                                    FTorsoDartBtns(udtStyle.NumFTorsoDarts).Checked = True

                                End If

                            Else
                                FTorsoDartBtns(1).Enabled = True
                                FTorsoDartBtns(2).Enabled = True

                            End If

                        ' Dress shape 8 locks both closure groups and resets them, sets the floor
                        ' skirt length, and clears the hem treatment to 0.
                        Case 8
                            EnableHemlineSweep(False)
                            EnableHemTreatment(False)
                            EnableCfExtension(False)
                            EnableCbExtension(False)
                            EnableFrontClosures(False)
                            EnableBackClosures(False)
                            EnableLengthOptions(False)

                            ResetFrontClosureOption()
                            ResetBackClosureOption()

                            udtSetting.FinLength = udtDefault.SkirtFloorLen
                            ' Unlike the sheath case, the shown length is the finished length
                            ' alone times dUnits.
                            cmbLength.Text = CInt(udtSetting.FinLength * udtGlobal.dUnits).ToString()
                            udtStyle.SkirtLenOption = 5
                            udtStyleText.SkirtLenOption = "Floor"
                            SkirtLengthBtns(udtStyle.SkirtLenOption).Checked = True
                            udtStyle.HemlineTreatment = 0
                            udtStyleText.HemlineTreatment = "None"
                            HemBtns(udtStyle.HemlineTreatment).Checked = True

                        Case 9
                            EnableHemlineSweep(True)
                            EnableHemTreatment(False)
                            EnableCfExtension(False)
                            EnableCbExtension(False)
                            EnableLengthOptions(True)

                            '' Straight
                            HemSweepBtns(2).Enabled = False
                            If udtStyle.HemlineSweep = 2 Then
                                udtStyle.HemlineSweep = 1
                                udtStyleText.HemlineSweep = "Straight"
                                HemSweepBtns(udtStyle.HemlineSweep).Checked = True
                            End If
                    End Select

                ' Skirts use the single lower-closure group instead of front and back closures,
                ' and the closure flags are not consulted.
                Case 8

                    Select Case udtStyle.HemShape
                        Case 1

                            EnableLowerClosures(True)
                            EnableHemSweepByStyle()

                            If gbSetHemTreatment = False Then EnableHemlineTreatmentByStyle()

                            EnableCenterExtensionByStyle()
                            EnableLengthOptions(True)

                        ' Hem shape 4 has no case for skirts, so it skips this Select.
                        Case 3, 5, 10
                            EnableLowerClosures(True)
                            EnableHemlineSweep(False)
                            EnableHemTreatment(False)
                            EnableCfExtension(False)
                            EnableCbExtension(True)
                            EnableLengthOptions(True)

                            HemSweepBtns(2).Enabled = False
                            If udtStyle.HemlineSweep = 2 Then
                                udtStyle.HemlineSweep = 1
                                udtStyleText.HemlineSweep = "Straight"
                                HemSweepBtns(udtStyle.HemlineSweep).Checked = True
                            End If

                        Case 7
                            EnableLowerClosures(True)
                            EnableHemlineSweep(False)
                            EnableHemTreatment(False)
                            EnableCfExtension(True)
                            EnableCbExtension(False)
                            EnableLengthOptions(True)

                            HemSweepBtns(2).Enabled = False
                            If udtStyle.HemlineSweep = 2 Then
                                udtStyle.HemlineSweep = 1
                                udtStyleText.HemlineSweep = "Straight"
                                HemSweepBtns(udtStyle.HemlineSweep).Checked = True
                            End If

                        ' Skirt shape 8 leaves only lower closures 3, 4 and 5 and always selects
                        ' 4, Back Zipper, even if 3 or 5 was chosen.
                        Case 8
                            EnableHemlineSweep(False)
                            EnableHemTreatment(False)
                            EnableCfExtension(False)
                            EnableCbExtension(False)
                            EnableLowerClosures(False)
                            EnableLengthOptions(False)

                            LClosureBtns(3).Enabled = True
                            LClosureBtns(4).Enabled = True
                            LClosureBtns(5).Enabled = True
                            If udtStyle.LClosure <> 4 Then
                                udtStyle.LClosure = 4
                                udtStyleText.LClosure = "Back Zipper"
                                LClosureBtns(udtStyle.LClosure).Checked = True
                            End If
                            udtSetting.FinLength = udtDefault.SkirtFloorLen
                            cmbLength.Text = CInt(udtSetting.FinLength * udtGlobal.dUnits).ToString()
                            udtStyle.SkirtLenOption = 5
                            udtStyleText.SkirtLenOption = "Floor"
                            SkirtLengthBtns(udtStyle.SkirtLenOption).Checked = True

                        Case 9
                            EnableHemlineSweep(True)
                            EnableHemTreatment(False)
                            EnableCfExtension(False)
                            EnableCbExtension(False)
                            EnableLowerClosures(True)
                            EnableLengthOptions(True)

                            '' Straight
                            HemSweepBtns(2).Enabled = False
                            If udtStyle.HemlineSweep = 2 Then
                                udtStyle.HemlineSweep = 1
                                udtStyleText.HemlineSweep = "Straight"
                                HemSweepBtns(udtStyle.HemlineSweep).Checked = True

                            End If

                    End Select

            End Select

            ' Pleats are refreshed after the shape rules so they see the final hem settings.
            Select Case giGarmentType
                Case 3
                    EnableDressSkirtPleatsByStyle()
                Case 8
                    EnableSkirtPleatsByStyle()
                Case 2, 4, 7
                    EnablePleatsByStyle()
            End Select

            ' Any shape other than 1 removes the side box pleat (checkbox and flag); shape 1
            ' leaves it as it was.
            If udtStyle.HemShape > 1 Then
                chkSfBoxPleat.Enabled = False
                chkSfBoxPleat.Checked = False
                udtStyle.SsBoxPleat = False
            End If

            ' Front hem depth is adjustable only for shapes 3, 4, 5, 7, 9 and 10; shape 8, for
            ' example, disables it.
            Select Case udtStyle.HemShape
                Case 3, 4, 5, 7, 9, 10
                    cmbFHemDepth.Enabled = True

                Case Else
                    cmbFHemDepth.Enabled = False

            End Select

            gbSetHemShape = False

        Catch ex As Exception
            Dim strCurrentMethod As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(strCurrentMethod, ex)

        End Try

    End Sub

End Module
