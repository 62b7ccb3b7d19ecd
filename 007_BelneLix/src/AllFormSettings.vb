''' <summary>
''' Keeps the style form's controls consistent with the garment type and the style choices held in
''' the shared udtStyle, udtStyleText and udtSetting structures. Each routine enables or disables
''' groups of buttons, check boxes, combos and spin editors. When an option becomes unavailable, the
''' routine moves the selection to a default by setting the numeric code, its display text and the
''' button at that code's index together, so all three stay in step. While the global gbLoadStyle
''' flag is True, many of these resets are skipped so loaded values survive, and only enabled states
''' change. Routines call one another in chains, such as panel and yoke handlers calling dart,
''' closure and neckline refreshes; the gbSet flags decide whether a ByStyle refresh runs, and most
''' routines pass any exception, with their own name found by reflection, to GeneralError.
''' </summary>
Module AllFormSettings
    ''' <summary>
    ''' Prepares controls after an upper-body style is chosen. Unless a style is being loaded, it
    ''' first returns the dependent options to their defaults. It then sets the zipper type, enables
    ''' the common fit and measurement combos, and applies garment-type exceptions last, so the
    ''' later checks can switch individual combos back off.
    ''' </summary>
    Friend Sub EnableUpperStyleSettings()
        Try
            ' The option resets only run for a fresh selection. While gbLoadStyle is True the
            ' saved options are kept, and only the control states below change.
            If gbLoadStyle = False Then
                ResetStyleName(True)
                ResetFrontNecklineOption()
                ResetBackNecklineOption()
                ResetFrontDartOption()
                ResetBackDartOption()
                ResetFrontClosureOption()
                ResetBackClosureOption()
                ResetCollarOption()
                ResetSleeveOption()
                EnableCenterBackShapeByStyle()
                ' Garment type 5 keeps its current hemline sweep. Every other type returns to
                ' sweep 1, labelled "Straight", with the button at index 1 checked, because
                ' HemSweepBtns is indexed by the sweep code.
                If giGarmentType <> 5 Then
                    udtStyle.HemlineSweep = 1
                    udtStyleText.HemlineSweep = "Straight"
                    HemSweepBtns(udtStyle.HemlineSweep).Checked = True
                End If
                ' Panel style 0 ("None") is checked through index 0 of PanelStyleBtns, so the code
                ' value doubles as the array index.
                udtStyle.PanelStyle = 0
                udtStyleText.PanelStyle = "None"
                PanelStyleBtns(udtStyle.PanelStyle).Checked = True
            End If
            ' Cleared on every call, including when a style is loaded.
            gbFlareCf = False

            ' Garment type 4 gets zipper type 3, shown as "Separating"; every other type gets 0,
            ' shown as "Centered". Both the setting and the combo text are written so they agree.
            Select Case giGarmentType
                Case 4
                    udtSetting.ZipperType = 3
                    cmbZipperType.Text = "Separating"
                Case Else
                    udtSetting.ZipperType = 0
                    cmbZipperType.Text = "Centered"
            End Select

            ' These combos are opened for every garment type; the type-specific checks further
            ' down may close some of them again.
            cmbHemWidth.Enabled = True
            cmbFacings.Enabled = True
            cmbChestEase.Enabled = True
            cmbWaistEase.Enabled = True
            cmbHipEase.Enabled = True
            cmbFNeckDepth.Enabled = True
            cmbBNeckDepth.Enabled = True
            cmbNeckWidth.Enabled = True
            cmbNeckPoint.Enabled = True
            cmbSideArmPoint.Enabled = True
            cmbSideWaistPoint.Enabled = True
            cmbSideHipPoint.Enabled = True
            cmbShoulderHeight.Enabled = True
            cmbShoulderLength.Enabled = True
            cmbShoulderPoint.Enabled = True
            cmbShoulderDartPos.Enabled = True
            cmbHipDepth.Enabled = True
            cmbCfExtension.Enabled = True
            cmbCbExtension.Enabled = True
            cmbLength.Enabled = True
            cmbArmhole.Enabled = True
            ' cmbButton is switched off here and then decided by the upper closure code just
            ' below.
            cmbButton.Enabled = False
            cmbDartOverride.Enabled = True
            cmbDartPtVert.Enabled = True
            cmbDartPtHorz.Enabled = True
            cmbFLDartLength.Enabled = True
            cmbBLDartLength.Enabled = True
            cmbFUDartLength.Enabled = True
            cmbBUDartLength.Enabled = True
            cmbLPocketHeight.Enabled = True
            cmbLPocketHeight.Enabled = True
            ' Only upper closure codes 3, 4 and 5 allow the button combo. For example, UClosure 4
            ' enables it and UClosure 0 leaves it off.
            Select Case udtStyle.UClosure
                Case 3, 4, 5
                    cmbButton.Enabled = True
                Case Else
                    cmbButton.Enabled = False
            End Select
            ' Garment type 3 turns off both dress waist shape groups and the raise-waist combo and
            ' opens blousing. Type 5 opens crotch ease and blousing and closes raise waist.
            Select Case giGarmentType
                Case 3
                    EnableFrontDressWaistStyles(False)
                    EnableBackDressWaistStyles(False)
                    cmbBlousing.Enabled = True
                    cmbRaiseWaist.Enabled = False
                Case 5
                    cmbCrotchEase.Enabled = True
                    cmbBlousing.Enabled = True
                    cmbRaiseWaist.Enabled = False
            End Select

            ' Inset panel buttons and ruching stay off here; EnablePanelStyles opens them only for
            ' panel style 2.
            InsetPanelBtns(1).Enabled = False
            InsetPanelBtns(2).Enabled = False
            chkRuching.Enabled = False

            If giGarmentType = 3 Then
                cmbCfWaistDepth.Enabled = False
                cmbCbWaistDepth.Enabled = False
            End If

            ' The "Twist" style leaves the bust cup adjustment and its combo untouched.
            If udtStyleText.UStyle <> "Twist" Then
                If gbLoadStyle = False Then
                    ' A fresh selection asks DefaultBustCupAdjustment for a value, passing the
                    ' setting field. The combo below then shows whatever that field holds.
                    DefaultBustCupAdjustment(udtSetting.BustCupAdj)
                End If
                ' The displayed value is the stored adjustment times udtGlobal.dUnits, rounded to
                ' RoundUnits decimals. With dUnits 2 and RoundUnits 1, an adjustment of 0.625
                ' gives 1.25, which Math.Round's default to-even midpoint rule turns into "1.2".
                cmbBustCupAdj.Text = Math.Round(udtSetting.BustCupAdj * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
            End If

            If giGarmentType = 2 Then
                cmbBeltWidth.Enabled = False
            End If

            If giGarmentType <> 1 Then
                cmbFacings.Enabled = True
            End If

            If giGarmentType <> 1 Then
                cmbHemWidth.Enabled = True
            End If

            If giGarmentType = 5 Then
                cmbCrotchEase.Enabled = True
            End If

            ' The kick pleat and pleat width combos are left available only for garment type 5;
            ' other types have them disabled whatever was set before.
            If giGarmentType <> 5 Then
                cmbKickPleat.Enabled = False
            End If

            If giGarmentType <> 5 Then
                cmbPleatWidth.Enabled = False
            End If
        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            ' Any error is reported with this routine's name through GeneralError, and the
            ' remaining enables are skipped.
            GeneralError(sProcName, ex)
        End Try
    End Sub
    ''' <summary>
    ''' Sets the first round of option availability for the chosen upper style: peplum and belt
    ''' options for garment type 2, then which of the three panel-style buttons may be used.
    ''' </summary>
    Friend Sub EnableInitialStyleSettings()

        ' For garment type 2, a "Peplum" style opens the peplum controls and zeroes RaiseWaist in
        ' both the setting and its combo. Any other style closes them and clears both belt check
        ' boxes and flags, even while a style is loading.
        Select Case giGarmentType
            Case 2
                Select Case udtStyleText.UStyle
                    Case "Peplum"
                        EnablePeplumStyles(True)
                        udtSetting.RaiseWaist = 0
                        cmbRaiseWaist.Text = "0"
                    Case Else
                        EnablePeplumStyles(False)
                        chkBeltBack.Checked = False
                        udtStyle.BeltedBack = False
                        chkBeltFront.Checked = False
                        udtStyle.BeltedFront = False
                End Select

                If udtStyleText.UStyle = "Sweatshirt" Then
                    cmbRuffleWidth.Enabled = True
                End If
        End Select

        ' "Classic", "Sleeveless" and "Tee Shirt" allow all three panel buttons; "Dolman" and
        ' "Kimono" allow 0 and 1 but not 2; every other style allows none. Garment type 5 with
        ' upper length 0 disables all three, whichever style is chosen.
        Select Case udtStyleText.UStyle
            Case "Classic", "Sleeveless", "Tee Shirt"
                Select Case giGarmentType
                    Case 5
                        Select Case udtStyle.ULength
                            Case 0
                                PanelStyleBtns(0).Enabled = False
                                PanelStyleBtns(1).Enabled = False
                                PanelStyleBtns(2).Enabled = False
                            Case Else
                                PanelStyleBtns(0).Enabled = True
                                PanelStyleBtns(1).Enabled = True
                                PanelStyleBtns(2).Enabled = True
                        End Select
                    Case Else
                        PanelStyleBtns(0).Enabled = True
                        PanelStyleBtns(1).Enabled = True
                        PanelStyleBtns(2).Enabled = True
                End Select

            Case "Dolman", "Kimono"
                Select Case giGarmentType
                    Case 5
                        Select Case udtStyle.ULength
                            Case 0
                                PanelStyleBtns(0).Enabled = False
                                PanelStyleBtns(1).Enabled = False
                                PanelStyleBtns(2).Enabled = False
                            Case Else
                                PanelStyleBtns(0).Enabled = True
                                PanelStyleBtns(1).Enabled = True
                                PanelStyleBtns(2).Enabled = False
                        End Select
                    Case Else
                        PanelStyleBtns(0).Enabled = True
                        PanelStyleBtns(1).Enabled = True
                        PanelStyleBtns(2).Enabled = False
                End Select

            Case Else
                PanelStyleBtns(0).Enabled = False
                PanelStyleBtns(1).Enabled = False
                PanelStyleBtns(2).Enabled = False
        End Select
    End Sub
    ''' <summary>
    ''' Decides whether the shoulder placket check box is usable. bEnabled starts False and the
    ''' listed styles set it True, but the front neckline list can set it back, so the neckline test
    ''' wins. For example, "Tank" with neckline 7 ends disabled.
    ''' </summary>
    Friend Sub EnableShoulderPlacketByStyle()
        Dim bEnabled As Boolean
        Try
            Select Case udtStyleText.UStyle
                Case "Classic", "Sleeveless", "Tee Shirt", "Tank", "Criss Cross", "Dolman", "Peplum"
                    bEnabled = True
                Case "Side Placket"
                    bEnabled = True
            End Select

            Select Case udtStyle.FNeckline
                Case 7, 8, 12, 14, 15, 20, 22, 23, 33, 34, 35, 42
                    bEnabled = False
            End Select

            chkShoulderPlacket.Enabled = bEnabled
            ' When the placket becomes unavailable during a fresh selection, the check box and
            ' udtStyle.ShoulderPlacket are both cleared so they stay matched. While loading, the
            ' saved value stays.
            If bEnabled = False And gbLoadStyle = False Then
                chkShoulderPlacket.Checked = False
                udtStyle.ShoulderPlacket = False
            End If

        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sProcName, ex)
        End Try
    End Sub
    ''' <summary>
    ''' Does nothing at all while gbLoadStyle is True, not even the enabling, so the upper-length
    ''' buttons keep their state during a load.
    ''' </summary>
    Friend Sub EnableDressWaistLengths(bEnabled As Boolean)
        Try
            If gbLoadStyle = False Then
                ULengthBtns(0).Enabled = bEnabled
                ULengthBtns(1).Enabled = bEnabled
                ULengthBtns(3).Enabled = bEnabled
                ULengthBtns(2).Enabled = bEnabled
                ULengthBtns(4).Enabled = bEnabled

                ' When lengths are disabled, garment type 3 falls back to length 1 "Waist Length"
                ' and type 5 to length 0 "No Waistline". A length already at that value is left
                ' alone, and other types keep their length.
                Select Case giGarmentType
                    Case 3
                        If bEnabled = False And gbLoadStyle = False Then
                            If udtStyle.ULength <> 1 Then
                                udtStyle.ULength = 1
                                udtStyleText.ULength = "Waist Length"
                                ULengthBtns(udtStyle.ULength).Checked = True
                            End If
                        End If
                    Case 5
                        If bEnabled = False And gbLoadStyle = False Then
                            If udtStyle.ULength <> 0 Then
                                udtStyle.ULength = 0
                                udtStyleText.ULength = "No Waistline"
                                ULengthBtns(udtStyle.ULength).Checked = True
                            End If
                        End If
                End Select
            End If
        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sProcName, ex)
        End Try
    End Sub
    ''' <summary>
    ''' Toggles peplum buttons 1 to 10 together with both belt check boxes and the belt width combo.
    ''' It changes only availability, never the chosen peplum.
    ''' </summary>
    Friend Sub EnablePeplumStyles(bEnabled As Boolean)
        Try
            PeplumBtns(1).Enabled = bEnabled
            PeplumBtns(2).Enabled = bEnabled
            PeplumBtns(3).Enabled = bEnabled
            PeplumBtns(4).Enabled = bEnabled
            PeplumBtns(5).Enabled = bEnabled
            PeplumBtns(6).Enabled = bEnabled
            PeplumBtns(7).Enabled = bEnabled
            PeplumBtns(8).Enabled = bEnabled
            PeplumBtns(9).Enabled = bEnabled
            PeplumBtns(10).Enabled = bEnabled
            chkBeltBack.Enabled = bEnabled
            chkBeltFront.Enabled = bEnabled
            cmbBeltWidth.Enabled = bEnabled
        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sProcName, ex)
        End Try
    End Sub
    ''' <summary>
    ''' Pant style buttons 1 to 7 are always enabled, while 8 to 11 depend on the upper length.
    ''' </summary>
    Friend Sub EnableJumpsuitPantStyles()
        PantStyleBtns(1).Enabled = True
        PantStyleBtns(2).Enabled = True
        PantStyleBtns(3).Enabled = True
        PantStyleBtns(5).Enabled = True
        PantStyleBtns(6).Enabled = True
        PantStyleBtns(4).Enabled = True
        PantStyleBtns(7).Enabled = True

        ' With upper length 0, buttons 8 to 11 are closed and any chosen style above 7 falls back
        ' to 1 "Classic"; for example, LStyle 9 becomes 1. This fallback does not check
        ' gbLoadStyle.
        If udtStyle.ULength = 0 Then
            PantStyleBtns(8).Enabled = False
            PantStyleBtns(9).Enabled = False
            PantStyleBtns(10).Enabled = False
            PantStyleBtns(11).Enabled = False

            If udtStyle.LStyle > 7 Then
                udtStyle.LStyle = 1
                udtStyleText.LStyle = "Classic"
                PantStyleBtns(udtStyle.LStyle).Checked = True
            End If
        Else
            PantStyleBtns(8).Enabled = True
            PantStyleBtns(9).Enabled = True
            PantStyleBtns(10).Enabled = True
            PantStyleBtns(11).Enabled = True
        End If
    End Sub
    ''' <summary>
    ''' Applies one enabled state to every pants-related combo listed; no values change.
    ''' </summary>
    Friend Sub EnablePantsStyleSettings(bEnabled As Boolean)
        Try
            cmbLength.Enabled = bEnabled
            cmbHemCir.Enabled = bEnabled
            cmbWaistband.Enabled = bEnabled
            cmbFlare.Enabled = bEnabled
            cmbCuffWidth.Enabled = bEnabled
            cmbRuffleWidth.Enabled = bEnabled
            cmbGodetHeight.Enabled = bEnabled
            cmbPleatWidth.Enabled = bEnabled
            cmbFLDartLength.Enabled = bEnabled
            cmbBLDartLength.Enabled = bEnabled
            cmbWaistEase.Enabled = bEnabled
            cmbHipEase.Enabled = bEnabled
            cmbCrotchEase.Enabled = bEnabled
        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sProcName, ex)
        End Try
    End Sub
    ''' <summary>
    ''' Only the text "Shaped" triggers the fallback, and the numeric code is then set to 1
    ''' "Straight". Any other text leaves the code as it was.
    ''' </summary>
    Friend Sub EnableCbShape(bEnabled As Boolean)
        CbStyleBtns(1).Enabled = bEnabled
        CbStyleBtns(2).Enabled = bEnabled

        If bEnabled = False And gbLoadStyle = False Then
            If udtStyleText.CbBackStyle = "Shaped" Then
                udtStyle.CbBackStyle = 1
                udtStyleText.CbBackStyle = "Straight"
                CbStyleBtns(udtStyle.CbBackStyle).Checked = True
            End If
        End If
    End Sub
    ''' <summary>
    ''' Garment type 2 forces hem shape off when the front dart code is 3, unless the style is
    ''' "Criss Cross". Garment type 5 leaves at once, without touching any control or value.
    ''' </summary>
    Friend Sub EnableHemShape(bEnabled As Boolean)
        Select Case giGarmentType
            Case 2
                If udtStyleText.UStyle <> "Criss Cross" Then
                    If udtStyle.FDarts = 3 Then bEnabled = False
                End If
            Case 5
                Exit Sub
        End Select

        Try
            Dim i As Integer
            ' Indexing starts at 1, so button 0 is never touched, and empty slots in the array are
            ' skipped by the Nothing check.
            For i = 1 To HemShapeBtns.Count - 1
                If HemShapeBtns(i) Is Nothing = False Then
                    HemShapeBtns(i).Enabled = bEnabled
                End If
            Next i
            ' Disabling during a fresh selection resets the shape to 1 "Straight".
            If bEnabled = False And gbLoadStyle = False Then
                udtStyle.HemShape = 1
                udtStyleText.HemShape = "Straight"
                HemShapeBtns(udtStyle.HemShape).Checked = True
            End If
            ' Three separate rules can each bar hem shape 6: front dart codes 8, 9, 12 or 13; back
            ' dart codes 1 to 4; or front neckline 24 or 33. Each one moves a chosen shape 6 to 1
            ' "Straight", and these moves happen even while a style is loading.
            Select Case udtStyle.FDarts
                Case 8, 9, 12, 13
                    HemShapeBtns(6).Enabled = False
                    Select Case udtStyle.HemShape
                        Case 6
                            udtStyle.HemShape = 1
                            udtStyleText.HemShape = "Straight"
                            HemShapeBtns(udtStyle.HemShape).Checked = True
                    End Select
            End Select
            Select Case udtStyle.BDarts
                Case 1, 2, 3, 4
                    HemShapeBtns(6).Enabled = False
                    Select Case udtStyle.HemShape
                        Case 6
                            udtStyle.HemShape = 1
                            udtStyleText.HemShape = "Straight"
                            HemShapeBtns(udtStyle.HemShape).Checked = True
                    End Select
            End Select
            Select Case udtStyle.FNeckline
                Case 24, 33
                    HemShapeBtns(6).Enabled = False
                    Select Case udtStyle.HemShape
                        Case 6
                            udtStyle.HemShape = 1
                            udtStyleText.HemShape = "Straight"
                            HemShapeBtns(udtStyle.HemShape).Checked = True
                    End Select
            End Select
            ' Runs after the fallbacks above, so the front hem depth combo matches the final
            ' shape. Shapes 3, 4, 5, 6, 7 and 9 enable it; any other shape disables it.
            Select Case udtStyle.HemShape
                Case 3, 4, 5, 6, 7, 9
                    cmbFHemDepth.Enabled = True
                Case Else
                    cmbFHemDepth.Enabled = False
            End Select
        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sProcName, ex)
        End Try

    End Sub
    Friend Sub EnableHemTreatment(bEnabled As Boolean)
        Try
            Dim i As Integer
            ' Unlike the hem shape loop, this one starts at index 0, so treatment button 0 follows
            ' bEnabled too.
            For i = 0 To HemBtns.Count - 1
                If HemBtns(i) Is Nothing = False Then
                    HemBtns(i).Enabled = bEnabled
                End If
            Next i
            ' The fallback is treatment 0 "None", checked through button 0.
            If bEnabled = False And gbLoadStyle = False Then
                udtStyle.HemlineTreatment = 0
                udtStyleText.HemlineTreatment = "None"
                HemBtns(udtStyle.HemlineTreatment).Checked = True
            End If

            ' All godet and ruffle controls are switched off first, and only those the current
            ' treatment uses are turned back on, so a previous treatment's controls never stay
            ' active.
            GodetStyleBtns(1).Enabled = False
            GodetStyleBtns(2).Enabled = False
            GodetStyleBtns(3).Enabled = False
            cmbGodetHeight.Enabled = False
            cmbGodetWidth.Enabled = False
            cmbRuffleWidth.Enabled = False
            cmbRuffleGathers.Enabled = False

            ' Treatment 6 opens the godet style buttons and both godet combos. Treatment 1 opens
            ' ruffle width and gathers, and treatments 2 to 5 and 7 to 10 open ruffle width only.
            ' Any other code, such as 0, leaves all of them off.
            Select Case udtStyle.HemlineTreatment
                Case 6
                    GodetStyleBtns(1).Enabled = True
                    GodetStyleBtns(2).Enabled = True
                    GodetStyleBtns(3).Enabled = True
                    cmbGodetHeight.Enabled = True
                    cmbGodetWidth.Enabled = True
                Case 1
                    cmbRuffleWidth.Enabled = True
                    cmbRuffleGathers.Enabled = True
                Case 2, 3, 4, 5, 7, 8, 9, 10
                    cmbRuffleWidth.Enabled = True
            End Select
        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sProcName, ex)
        End Try
    End Sub
    ''' <summary>
    ''' Sweep buttons 1 to 3 follow bEnabled. Disabling during a fresh selection returns the sweep
    ''' to 1 "Straight" and closes both flare combos.
    ''' </summary>
    Friend Sub EnableHemlineSweep(bEnabled As Boolean)
        Try
            HemSweepBtns(1).Enabled = bEnabled
            HemSweepBtns(2).Enabled = bEnabled
            HemSweepBtns(3).Enabled = bEnabled
            If bEnabled = False And gbLoadStyle = False Then
                udtStyle.HemlineSweep = 1
                udtStyleText.HemlineSweep = "Straight"
                HemSweepBtns(udtStyle.HemlineSweep).Checked = True
                cmbFlare.Enabled = False
                cmbFlareDepth.Enabled = False
            End If
            ' Sweep 2 always reopens both flare combos, even when bEnabled is False during a load.
            ' When bEnabled is True, other sweeps leave the flare combos as they were.
            If udtStyle.HemlineSweep = 2 Then
                cmbFlare.Enabled = True
                cmbFlareDepth.Enabled = True
            End If

        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sProcName, ex)
        End Try
    End Sub
    ''' <summary>
    ''' Yoke buttons 1 to 7 follow bEnabled, falling back to yoke 1 "Straight" on a fresh disable.
    ''' The yoke depth combo is decided separately from the lower style text, so it can be enabled
    ''' while the buttons are off.
    ''' </summary>
    Friend Sub EnableSkirtYokeStyles(bEnabled As Boolean)
        Try
            SkirtYokeBtns(1).Enabled = bEnabled
            SkirtYokeBtns(2).Enabled = bEnabled
            SkirtYokeBtns(3).Enabled = bEnabled
            SkirtYokeBtns(4).Enabled = bEnabled
            SkirtYokeBtns(5).Enabled = bEnabled
            SkirtYokeBtns(6).Enabled = bEnabled
            SkirtYokeBtns(7).Enabled = bEnabled
            If gbLoadStyle = False And bEnabled = False Then
                udtStyle.LYoke = 1
                udtStyleText.LYoke = "Straight"
                SkirtYokeBtns(udtStyle.LYoke).Checked = True
            End If
            Select Case udtStyleText.LStyle
                Case "Yoked", "Tiered", "Chevron", "Stretch Yoke"
                    cmbLYokeDepth.Enabled = True
                Case Else
                    cmbLYokeDepth.Enabled = False
            End Select

        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            ' Errors here go to GeneralErrorNoDialog rather than GeneralError.
            GeneralErrorNoDialog(sProcName, ex)
        End Try
    End Sub
    ''' <summary>
    ''' Wrap shape buttons 1 to 6 follow bEnabled; a fresh disable falls back to shape 1 "Straight".
    ''' </summary>
    Friend Sub EnableSkirtWrapShape(bEnabled As Boolean)
        Try
            WrapShapeBtns(1).Enabled = bEnabled
            WrapShapeBtns(2).Enabled = bEnabled
            WrapShapeBtns(3).Enabled = bEnabled
            WrapShapeBtns(4).Enabled = bEnabled
            WrapShapeBtns(5).Enabled = bEnabled
            WrapShapeBtns(6).Enabled = bEnabled
            If bEnabled = False And gbLoadStyle = False Then
                udtStyle.SkirtWrapShape = 1
                udtStyleText.SkirtWrapShape = "Straight"
                WrapShapeBtns(udtStyle.SkirtWrapShape).Checked = True
            End If
        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sProcName, ex)
        End Try
    End Sub
    ''' <summary>
    ''' Unlike most groups here, the train buttons start at index 0, and the fallback is code 0 "No
    ''' Train".
    ''' </summary>
    Friend Sub EnableTrainStyles(bEnabled As Boolean)
        TrainStyleBtns(0).Enabled = bEnabled
        TrainStyleBtns(1).Enabled = bEnabled
        TrainStyleBtns(2).Enabled = bEnabled
        If gbLoadStyle = False And bEnabled = False Then
            udtStyle.TrainStyle = 0
            udtStyleText.TrainStyle = "No Train"
            TrainStyleBtns(udtStyle.TrainStyle).Checked = True
        End If
    End Sub
    ''' <summary>
    ''' Sets up controls for the current train style (0, 1 or 2). It ends with a pleat refresh
    ''' chosen by garment type: dress skirt pleats for type 3, skirt pleats for type 8 and general
    ''' pleats for type 2.
    ''' </summary>
    Friend Sub EnableTrainStyleSettings()
        Select Case udtStyle.TrainStyle
            Case 0
                ' For train styles 0 and 2, hem treatment and hem shape are refreshed from the
                ' style only while their gbSet flags are False. Closures are refreshed through the
                ' skirt routine for garment type 8 and through the back-closure routine otherwise.
                If gbSetHemTreatment = False Then EnableHemlineTreatmentByStyle()
                If gbSetHemShape = False Then EnableHemShapeByStyle()
                Select Case giGarmentType
                    Case 8
                        EnableSkirtClosuresByStyle()
                    Case Else
                        EnableBackClosuresByStyle()
                End Select
                cmbFlareDepth.Enabled = False
                cmbTrainLength.Enabled = False
                TrainHemBtns(1).Enabled = False
                TrainHemBtns(2).Enabled = False
                TrainHemBtns(3).Enabled = False
                TrainWaistBtns(1).Enabled = False
                TrainWaistBtns(2).Enabled = False
                TrainWaistBtns(3).Enabled = False
            Case 1
                ' Train style 1 turns hem treatment and shape off, which resets them to their
                ' defaults unless loading, and it disables the train hem and waist buttons.
                EnableHemTreatment(False)
                EnableHemShape(False)
                cmbFlareDepth.Enabled = True
                cmbTrainLength.Enabled = True
                TrainHemBtns(1).Enabled = False
                TrainHemBtns(2).Enabled = False
                TrainHemBtns(3).Enabled = False
                TrainWaistBtns(1).Enabled = False
                TrainWaistBtns(2).Enabled = False
                TrainWaistBtns(3).Enabled = False

                ' For garment types 2 and 3, all back closures are disabled and then buttons 0 and
                ' 1 are reopened; any closure except 1 becomes 0 "No Closure". Other garment types
                ' bar lower closure 1 and move it to 6 "Side Zipper".
                Select Case giGarmentType
                    Case 2, 3
                        EnableBackClosures(False)
                        BClosureBtns(0).Enabled = True
                        BClosureBtns(1).Enabled = True
                        If udtStyle.BClosure <> 1 Then
                            udtStyle.BClosure = 0
                            udtStyleText.BClosure = "No Closure"
                            BClosureBtns(udtStyle.BClosure).Checked = True
                        End If
                    Case Else
                        LClosureBtns(1).Enabled = False
                        If udtStyle.LClosure = 1 Then
                            udtStyle.LClosure = 6
                            udtStyleText.LClosure = "Side Zipper"
                            LClosureBtns(udtStyle.LClosure).Checked = True
                        End If
                End Select
                ' Train waist and hemline are both set to 1 even while loading, because these
                ' assignments do not check gbLoadStyle.
                udtStyle.TrainWaist = 1
                udtStyleText.TrainWaist = "Fitted"
                TrainWaistBtns(udtStyle.TrainWaist).Checked = True
                udtStyle.TrainHemline = 1
                udtStyleText.TrainHemline = "Straight"
                TrainHemBtns(udtStyle.TrainHemline).Checked = True
            Case 2
                ' Train style 2 repeats the refreshes of style 0 but opens the train length combo
                ' and both train button groups. Flare depth is left as it was.
                If gbSetHemTreatment = False Then EnableHemlineTreatmentByStyle()
                If gbSetHemShape = False Then EnableHemShapeByStyle()
                Select Case giGarmentType
                    Case 8
                        EnableSkirtClosuresByStyle()
                    Case Else
                        EnableBackClosuresByStyle()
                End Select
                cmbTrainLength.Enabled = True
                TrainHemBtns(1).Enabled = True
                TrainHemBtns(2).Enabled = True
                TrainHemBtns(3).Enabled = True
                TrainWaistBtns(1).Enabled = True
                TrainWaistBtns(2).Enabled = True
                TrainWaistBtns(3).Enabled = True
        End Select
        Select Case giGarmentType
            Case 3
                EnableDressSkirtPleatsByStyle()
            Case 8
                EnableSkirtPleatsByStyle()
            Case 2
                EnablePleatsByStyle()
        End Select
    End Sub
    Friend Sub EnableMidriffStyles(bEnabled As Boolean)
        Try
            ' Midriff buttons 1 to 4 follow bEnabled, falling back to 1 "Straight" on a fresh
            ' disable.
            MidriffBtns(1).Enabled = bEnabled
            MidriffBtns(2).Enabled = bEnabled
            MidriffBtns(3).Enabled = bEnabled
            MidriffBtns(4).Enabled = bEnabled
            If bEnabled = False And gbLoadStyle = False Then
                udtStyle.MidriffStyle = 1
                udtStyleText.MidriffStyle = "Straight"
                MidriffBtns(udtStyle.MidriffStyle).Checked = True
            End If
            ' A "Gathered" peplum bars a gathered midriff: button 2 is closed, and a "Gathered"
            ' midriff moves to 1 "Straight" regardless of gbLoadStyle. Otherwise button 2 simply
            ' follows bEnabled.
            If udtStyleText.PeplumStyle = "Gathered" Then
                MidriffBtns(2).Enabled = False
                If udtStyleText.MidriffStyle = "Gathered" Then
                    udtStyle.MidriffStyle = 1
                    udtStyleText.MidriffStyle = "Straight"
                    MidriffBtns(udtStyle.MidriffStyle).Checked = True
                End If
            Else
                MidriffBtns(2).Enabled = bEnabled
            End If
        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sProcName, ex)
        End Try
    End Sub
    Friend Sub EnableFrontDressWaistStyles(bEnabled As Boolean)
        Try
            ' Has an effect only for garment type 3. It toggles front waist shape buttons 1 to 3
            ' and cmbCfWaistDepth, and a fresh disable falls back to 1 "Straight".
            If giGarmentType <> 3 Then Exit Sub

            FWaistShapeBtns(1).Enabled = bEnabled
            FWaistShapeBtns(2).Enabled = bEnabled
            FWaistShapeBtns(3).Enabled = bEnabled
            cmbCfWaistDepth.Enabled = bEnabled
            If bEnabled = False And gbLoadStyle = False Then
                udtStyle.FWaistStyle = 1
                udtStyleText.FWaistStyle = "Straight"
                FWaistShapeBtns(udtStyle.FWaistStyle).Checked = True
            End If
        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sProcName, ex)
        End Try
    End Sub
    Friend Sub EnableBackDressWaistStyles(bEnabled As Boolean)
        Try
            ' Back-waist counterpart of the routine above. It acts only for garment type 3 and
            ' falls back to back waist style 1 "Straight".
            If giGarmentType <> 3 Then Exit Sub

            BWaistShapeBtns(1).Enabled = bEnabled
            BWaistShapeBtns(2).Enabled = bEnabled
            BWaistShapeBtns(3).Enabled = bEnabled
            cmbCbWaistDepth.Enabled = bEnabled
            If bEnabled = False And gbLoadStyle = False Then
                udtStyle.BWaistStyle = 1
                udtStyleText.BWaistStyle = "Straight"
                BWaistShapeBtns(udtStyle.BWaistStyle).Checked = True
            End If
        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sProcName, ex)
        End Try
    End Sub
    ''' <summary>
    ''' Toggles waist fit buttons 1 to 3. During a fresh selection it stores the fit named by
    ''' iSelect: 1 "Fitted" and 2 "Semi-Fitted" enable cmbWaistEase, and 3 "Unfitted" disables it.
    ''' Any other iSelect leaves the fit and the ease combo unchanged.
    ''' </summary>
    Friend Sub EnableWaistFit(bEnabled As Boolean, iSelect As Integer)
        WaistFitBtns(1).Enabled = bEnabled
        WaistFitBtns(3).Enabled = bEnabled
        WaistFitBtns(2).Enabled = bEnabled

        If gbLoadStyle = False Then
            Select Case iSelect
                Case 1
                    udtStyle.WaistFit = 1
                    udtStyleText.WaistFit = "Fitted"
                    cmbWaistEase.Enabled = True
                Case 2
                    udtStyle.WaistFit = 2
                    udtStyleText.WaistFit = "Semi-Fitted"
                    cmbWaistEase.Enabled = True
                Case 3
                    udtStyle.WaistFit = 3
                    udtStyleText.WaistFit = "Unfitted"
                    cmbWaistEase.Enabled = False
            End Select
        End If
        ' Runs even while loading, so the button for the stored fit is always checked.
        WaistFitBtns(udtStyle.WaistFit).Checked = True

        ' For garment type 1, the "Fitting Skirt" and "Fitting Pants" styles cannot use fit 2, so
        ' that button is closed even when bEnabled is True.
        If giGarmentType = 1 Then
            Select Case udtStyleText.UStyle
                Case "Fitting Skirt", "Fitting Pants"
                    WaistFitBtns(2).Enabled = False
                Case Else
                    WaistFitBtns(2).Enabled = bEnabled
            End Select
        End If
    End Sub
    ''' <summary>
    ''' Applies the rules for the current inset panel. Both torso dart groups are switched off
    ''' first; inset 1 reopens their buttons 0 and 1 at the end, while inset 2 leaves them off.
    ''' bEnabled records whether the front neckline list stays usable, and inset 1 locks it.
    ''' </summary>
    Friend Sub SetInsetPanelStyles()
        Dim bEnabled As Boolean = True

        EnableBackTorsoDarts(False, 0)
        EnableFrontTorsoDarts(False, 0)

        Select Case udtStyle.InsetPanel
            ' Inset panel 2 keeps front and back closures and back necklines open and rebuilds the
            ' front neckline list by dart style. It also closes back darts and forces the waist
            ' fit to 1 "Fitted" with its buttons disabled.
            Case 2
                EnableBackDarts(False)
                EnableFrontClosures(True)
                EnableBackClosures(True)
                EnableBackNecklines(True)
                LoadFrontNecklinesByDartStyles()
                EnableWaistFit(False, 1)
                ResetFrontDartOption()
                ' Front necklines 8, 19, 20, 22 to 25, 29 and 33 are reset. The other listed
                ' codes, and any code not listed, keep the current neckline.
                Select Case udtStyle.FNeckline
                    Case 8, 19, 20, 22, 23, 24, 25, 29, 33
                        ResetFrontNecklineOption()
                    Case 21
                    Case 26
                    Case 27
                    Case 28
                    Case 30
                    Case 31
                    Case 32
                End Select
                ' Reads FNeckline after the possible reset above, so the closure is reset only if
                ' the neckline is still 29 at this point.
                If udtStyle.FNeckline = 29 Then ResetFrontClosureOption()
            ' Inset panel 1 resets the front neckline, darts and closure and closes front
            ' closures, front darts and back necklines. It keeps back closures and darts open and
            ' opens waist fit with fit 1 preselected.
            Case 1
                bEnabled = False
                ResetFrontNecklineOption()
                ResetFrontDartOption()
                ResetFrontClosureOption()

                EnableFrontClosures(False)
                EnableBackClosures(True)
                EnableBackNecklines(False)
                EnableFrontDarts(False)
                EnableBackDarts(True)
                EnableWaistFit(True, 1)
                cmbFNeckDepth.Enabled = True
                cmbBNeckDepth.Enabled = True
                cmbNeckWidth.Enabled = True
                FTorsoDartBtns(0).Enabled = True : FTorsoDartBtns(1).Enabled = True
                BTorsoDartBtns(0).Enabled = True : BTorsoDartBtns(1).Enabled = True
        End Select
        ' Pleat availability is refreshed after every inset change, whatever the panel code.
        EnablePleatsByStyle()

        lstFNeckStyles.Enabled = bEnabled
    End Sub
    ''' <summary>
    ''' Applies the chosen panel style. Both neckline lists are reloaded first so the per-panel
    ''' rules below work on fresh lists. bEnabled then decides whether the front neckline list can
    ''' be used; panel styles 1 and 2 lock it.
    ''' </summary>
    Friend Sub EnablePanelStyles()
        Dim bEnabled As Boolean = True

        LoadFrontNecklinesListBox()
        LoadBackNecklinesListBox()

        Select Case udtStyle.PanelStyle
            ' Panel style 2 opens inset panel choices: "Dolman" and "Kimono" bar inset 2 and move
            ' it to 1 "Front", while other styles open both inset buttons and ruching. Garment
            ' type 2 also loses hem shape and sweep, yokes are turned off, and SetInsetPanelStyles
            ' finishes the setup.
            Case 2
                bEnabled = False
                Select Case udtStyleText.UStyle
                    Case "Dolman", "Kimono"
                        InsetPanelBtns(2).Enabled = False
                        If udtStyle.InsetPanel = 2 Then
                            udtStyle.InsetPanel = 1
                            udtStyleText.InsetPanel = "Front"
                            InsetPanelBtns(udtStyle.InsetPanel).Checked = True
                        End If
                    Case Else
                        InsetPanelBtns(2).Enabled = True
                        InsetPanelBtns(1).Enabled = True
                        chkRuching.Enabled = True
                End Select

                If giGarmentType = 2 Then
                    EnableHemShape(False)
                    EnableHemlineSweep(False)
                End If
                EnableYokes(False)
                SetInsetPanelStyles()

            ' Panel style 1 closes front darts and closures, yokes, the inset panel buttons and
            ' ruching, clearing ruching in both the check box and udtStyle. Back darts are
            ' refreshed only when gbSetBackDarts is False.
            Case 1
                bEnabled = False
                EnableFrontDarts(False)
                If gbSetBackDarts = False Then EnableBackDartsByStyle()
                EnableFrontClosures(False)
                EnableNeckShape()
                EnableYokes(False)
                If giGarmentType = 2 Then EnableHemShape(False)
                ResetFrontDartOption()
                ResetFrontClosureOption()
                EnableFrontTorsoDartsByStyle()
                EnableBackTorsoDartsByStyle()
                cmbNeckWidth.Enabled = True
                InsetPanelBtns(1).Enabled = False
                InsetPanelBtns(2).Enabled = False
                chkRuching.Enabled = False
                chkRuching.Checked = False
                udtStyle.Ruching = False

            ' Panel style 0 returns the inset panel to 1 "Front" and clears ruching. It then
            ' refreshes necklines, closures, back darts and yokes, plus hem shape and sweep for
            ' garment type 2; each ByStyle call that has a gbSet flag runs only while that flag is
            ' False.
            Case 0
                ResetFrontDartOption()

                udtStyle.InsetPanel = 1
                udtStyleText.InsetPanel = "Front"
                InsetPanelBtns(udtStyle.InsetPanel).Checked = True

                If gbSetFrontNeck = False Then EnableFrontNecklinesByStyle()
                If gbSetFrontClosure = False Then EnableFrontClosuresByStyle()
                If gbSetBackClosure = False Then EnableBackClosuresByStyle()
                If gbSetBackDarts = False Then EnableBackDartsByStyle()
                EnableYokesByStyle()
                If giGarmentType = 2 Then
                    If gbSetHemShape = False Then EnableHemShapeByStyle()
                    EnableHemSweepByStyle()
                End If
                InsetPanelBtns(1).Enabled = False
                InsetPanelBtns(2).Enabled = False
                chkRuching.Enabled = False
                chkRuching.Checked = False
                udtStyle.Ruching = False
        End Select
        ' Runs for every panel code, after the panel-specific rules.
        EnablePleatsByStyle()

        lstFNeckStyles.Enabled = bEnabled
    End Sub
    ''' <summary>
    ''' Acts only for upper length 0. The "Deco", "Criss Cross" and "Infinity" styles are replaced
    ''' by style 1 "Classic", and the main style list selection is moved to match.
    ''' </summary>
    Friend Sub EnableJumpsuitBodices()
        If udtStyle.ULength <> 0 Then Exit Sub

        Select Case udtStyleText.UStyle
            Case "Deco", "Criss Cross", "Infinity"
                udtStyle.UStyle = 1
                udtStyleText.UStyle = "Classic"
                lstMainStyles.SelectedItem = udtStyleText.UStyle
        End Select
    End Sub
    ''' <summary>
    ''' Sets every yoke control to bEnabled, and sets both yoke flags and check boxes to the same
    ''' value, so enabling turns both front and back yokes on. Yoke style 1 "Straight" and seam 3
    ''' "Armscye" are always restored, even while loading.
    ''' </summary>
    Friend Sub EnableYokes(bEnabled As Boolean)
        Try
            cmbFYokeDepth.Enabled = bEnabled
            cmbBYokeDepth.Enabled = bEnabled
            chkFYoke.Enabled = bEnabled
            chkBYoke.Enabled = bEnabled
            udtStyle.FYoke = bEnabled
            udtStyle.BYoke = bEnabled
            chkFYoke.Checked = bEnabled
            chkBYoke.Checked = bEnabled
            YokeStyleBtns(1).Enabled = bEnabled
            YokeStyleBtns(2).Enabled = bEnabled
            YokeStyleBtns(3).Enabled = bEnabled
            YokeStyleBtns(4).Enabled = bEnabled
            YokeSeamBtns(3).Enabled = bEnabled
            YokeSeamBtns(2).Enabled = bEnabled
            YokeSeamBtns(1).Enabled = bEnabled
            YokeSeamBtns(4).Enabled = bEnabled
            YokeSeamBtns(5).Enabled = bEnabled
            udtStyle.YokeStyle = 1
            udtStyleText.YokeStyle = "Straight"
            YokeStyleBtns(udtStyle.YokeStyle).Checked = True
            udtStyle.YokeSeam = 3
            udtStyleText.YokeSeam = "Armscye"
            YokeSeamBtns(udtStyle.YokeSeam).Checked = True
        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sProcName, ex)
        End Try
    End Sub
    ''' <summary>
    ''' Rebuilds the front neckline list and aligns the yoke controls with the front yoke flag;
    ''' bEnabled is True when either yoke is on.
    ''' </summary>
    Friend Sub EnableFrontYokes()
        Dim bEnabled As Boolean
        Try
            LoadFrontNecklinesListBox()
            If udtStyle.FYoke Or udtStyle.BYoke Then bEnabled = True

            ' A front yoke closes the front darts, but for any style except "Sundress", seam 3
            ' reopens dart buttons 0 and 8. Without a front yoke the darts are reopened.
            If udtStyle.FYoke = True Then
                EnableFrontDarts(False)
                Select Case udtStyleText.UStyle
                    Case "Sundress"

                    Case Else
                        Select Case udtStyle.YokeSeam
                            Case 3
                                UFDartBtns(0).Enabled = True
                                UFDartBtns(8).Enabled = True
                        End Select
                End Select
            Else
                EnableFrontDarts(True)
            End If

            If udtStyle.FYoke = True Or udtStyle.BYoke = True Then bEnabled = True

            YokeStyleBtns(1).Enabled = bEnabled
            YokeStyleBtns(2).Enabled = bEnabled
            YokeStyleBtns(3).Enabled = bEnabled
            ' Yoke style 4 starts closed. It is reopened below only for seam 3 with a front yoke,
            ' or for "Dolman" with a front yoke.
            YokeStyleBtns(4).Enabled = False
            YokeSeamBtns(1).Enabled = bEnabled
            YokeSeamBtns(2).Enabled = bEnabled
            YokeSeamBtns(3).Enabled = bEnabled
            YokeSeamBtns(4).Enabled = bEnabled
            ' Seam 5 is offered only with a front yoke; without one, a stored seam 5 falls back to
            ' 3 "Armscye".
            YokeSeamBtns(5).Enabled = udtStyle.FYoke

            If udtStyle.FYoke = False And udtStyle.YokeSeam = 5 Then

                udtStyle.YokeSeam = 3
                udtStyleText.YokeSeam = "Armscye"
                YokeSeamBtns(udtStyle.YokeSeam).Checked = True
            End If

            cmbYokeGathers.Enabled = bEnabled
            ' Seam 3 never uses a front yoke depth, so the combo is closed; other seams follow
            ' bEnabled.
            If udtStyle.YokeSeam = 3 Then
                cmbFYokeDepth.Enabled = False
            Else
                cmbFYokeDepth.Enabled = bEnabled
            End If
            ' With a front yoke, seam 1 zeroes the front torso dart count and checks button 0.
            ' Seams other than 3 cannot keep yoke style 4 and fall back to 1 "Straight".
            If udtStyle.FYoke = True Then
                Select Case udtStyle.YokeSeam
                    Case 3
                        YokeStyleBtns(4).Enabled = True
                        cmbFYokeDepth.Enabled = False
                    Case 1
                        udtStyle.NumFTorsoDarts = 0
                        FTorsoDartBtns(udtStyle.NumFTorsoDarts).Checked = True
                        If udtStyle.YokeStyle = 4 Then
                            udtStyle.YokeStyle = 1
                            udtStyleText.YokeStyle = "Straight"
                            YokeStyleBtns(udtStyle.YokeStyle).Checked = True
                        End If
                    Case Else
                        If udtStyle.YokeStyle = 4 Then
                            udtStyle.YokeStyle = 1
                            udtStyleText.YokeStyle = "Straight"
                            YokeStyleBtns(udtStyle.YokeStyle).Checked = True
                        End If
                End Select
            End If
            ' Front closures are refreshed from the style only when the yoke style is not 4 and
            ' gbSetFrontClosure is False.
            If udtStyle.YokeStyle <> 4 Then
                If gbSetFrontClosure = False Then EnableFrontClosuresByStyle()
            End If
            ' "Sundress" and "Dolman" lock all seam buttons and force seam 1 "Chest". This happens
            ' after the seam checks above, which therefore saw the earlier seam. With a front yoke
            ' the neckline is reset; without one it is refreshed from the style when
            ' gbSetFrontNeck is False.
            Select Case udtStyleText.UStyle
                Case "Sundress"
                    YokeSeamBtns(1).Enabled = False
                    YokeSeamBtns(2).Enabled = False
                    YokeSeamBtns(3).Enabled = False
                    YokeSeamBtns(4).Enabled = False
                    YokeSeamBtns(5).Enabled = False
                    YokeStyleBtns(4).Enabled = False
                    udtStyle.YokeSeam = 1
                    udtStyleText.YokeSeam = "Chest"
                    YokeSeamBtns(udtStyle.YokeSeam).Checked = True
                    If udtStyle.FYoke = True Then
                        ResetFrontNecklineOption()
                    Else
                        If gbSetFrontNeck = False Then EnableFrontNecklinesByStyle()
                    End If

                Case "Dolman"
                    YokeSeamBtns(1).Enabled = False
                    YokeSeamBtns(2).Enabled = False
                    YokeSeamBtns(3).Enabled = False
                    YokeSeamBtns(4).Enabled = False
                    YokeSeamBtns(5).Enabled = False
                    udtStyle.YokeSeam = 1
                    udtStyleText.YokeSeam = "Chest"
                    YokeSeamBtns(udtStyle.YokeSeam).Checked = True
                    If udtStyle.FYoke Then
                        YokeStyleBtns(4).Enabled = True
                        ResetFrontNecklineOption()
                    Else
                        If gbSetFrontNeck = False Then EnableFrontNecklinesByStyle()
                    End If

                ' Other styles reopen seam buttons 1 to 4 when either yoke is on, and seam 5 only
                ' with a front yoke.
                Case Else
                    If udtStyle.FYoke = True Or udtStyle.BYoke = True Then bEnabled = True
                    YokeSeamBtns(1).Enabled = bEnabled
                    YokeSeamBtns(2).Enabled = bEnabled
                    YokeSeamBtns(3).Enabled = bEnabled
                    YokeSeamBtns(4).Enabled = bEnabled
                    YokeSeamBtns(5).Enabled = udtStyle.FYoke
                    If udtStyle.FYoke Then
                        ResetFrontNecklineOption()
                    Else
                        If gbSetFrontNeck = False Then EnableFrontNecklinesByStyle()
                    End If
            End Select
        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sProcName, ex)
        End Try
    End Sub
    ''' <summary>
    ''' Back counterpart of EnableFrontYokes: aligns the yoke, back dart, back closure and back
    ''' neckline controls with the back yoke flag, with bEnabled True when either yoke is on.
    ''' </summary>
    Friend Sub EnableBackYokes()
        Dim bEnabled As Boolean
        Try
            If udtStyle.FYoke = True Or udtStyle.BYoke = True Then bEnabled = True

            ' A back yoke closes the back darts, but for any style except "Sundress", seam 3
            ' reopens back dart buttons 0 and 1.
            If udtStyle.BYoke = True Then
                EnableBackDarts(False)
                Select Case udtStyleText.UStyle
                    Case "Sundress"

                    Case Else
                        Select Case udtStyle.YokeSeam
                            Case 3
                                UBDartBtns(0).Enabled = True
                                UBDartBtns(1).Enabled = True
                        End Select
                End Select
            Else
                EnableBackDarts(True)
            End If

            YokeStyleBtns(1).Enabled = bEnabled
            YokeStyleBtns(2).Enabled = bEnabled
            YokeStyleBtns(3).Enabled = bEnabled
            YokeStyleBtns(4).Enabled = False

            cmbYokeGathers.Enabled = bEnabled
            ' With a back yoke, seam 3 closes back necklines and offers style 4 only if a front
            ' yoke is also on. Seam 1 and other seams drop style 4 to 1 "Straight", and seam 1
            ' also zeroes the back torso dart count.
            If udtStyle.BYoke = True Then
                Select Case udtStyle.YokeSeam
                    Case 3
                        EnableBackNecklines(False)
                        YokeStyleBtns(4).Enabled = udtStyle.FYoke
                    Case 1
                        YokeStyleBtns(4).Enabled = False
                        If udtStyle.YokeStyle = 4 Then
                            udtStyle.YokeStyle = 1
                            udtStyleText.YokeStyle = "Straight"
                            YokeStyleBtns(udtStyle.YokeStyle).Checked = True
                        End If
                        udtStyle.NumBTorsoDarts = 0
                        BTorsoDartBtns(udtStyle.NumBTorsoDarts).Checked = True
                    Case Else
                        YokeStyleBtns(4).Enabled = False
                        If udtStyle.YokeStyle = 4 Then
                            udtStyle.YokeStyle = 1
                            udtStyleText.YokeStyle = "Straight"
                            YokeStyleBtns(udtStyle.YokeStyle).Checked = True
                        End If
                End Select
            End If

            ' "Dolman" locks seam buttons 1 to 4; seam 5 is not touched here.
            Select Case udtStyleText.UStyle
                Case "Dolman"
                    YokeSeamBtns(1).Enabled = False
                    YokeSeamBtns(2).Enabled = False
                    YokeSeamBtns(3).Enabled = False
                    YokeSeamBtns(4).Enabled = False
                Case Else
                    YokeSeamBtns(1).Enabled = bEnabled
                    YokeSeamBtns(2).Enabled = bEnabled
                    YokeSeamBtns(3).Enabled = bEnabled
                    YokeSeamBtns(4).Enabled = bEnabled
            End Select

            ' Back closures are refreshed first. Closure button 4 is then closed while a back yoke
            ' is on, and a chosen closure 4 is reset.
            If gbSetBackClosure = False Then EnableBackClosuresByStyle()
            BClosureBtns(4).Enabled = Not udtStyle.BYoke
            If udtStyle.BYoke = True And udtStyle.BClosure = 4 Then ResetBackClosureOption()

            ' With a back yoke, seam 3 closes the back yoke depth. Yoke style 1 disables back
            ' necklines; other styles refresh them from the style when gbSetBackNeck is False and
            ' reset back necklines 7 and 14. Without a back yoke the necklines are simply
            ' refreshed.
            If udtStyle.BYoke = True Then

                If udtStyle.YokeSeam = 3 Then
                    cmbBYokeDepth.Enabled = False
                Else
                    cmbBYokeDepth.Enabled = bEnabled
                End If
                Select Case udtStyle.YokeStyle
                    Case 1
                        EnableBackNecklines(False)
                    Case Else
                        If gbSetBackNeck = False Then EnableBackNecklinesByStyle()
                        Select Case udtStyle.BNeckline
                            Case 7, 14
                                ResetBackNecklineOption()
                        End Select
                End Select
            Else
                If gbSetBackNeck = False Then EnableBackNecklinesByStyle()
            End If
        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sProcName, ex)
        End Try
    End Sub
    ''' <summary>
    ''' Reacts to a yoke seam change. Dart options and the front yoke depth are refreshed and the
    ''' front neckline list reopened first. Each seam case then sets the yoke style buttons and the
    ''' depth and gathers combos, and the final front neckline refresh sees those seam-specific
    ''' results.
    ''' </summary>
    Friend Sub EnableYokeSeams()
        Try
            LoadFrontNecklinesListBox()
            If gbSetFrontDarts = False Then EnableFrontDartsByStyle()
            If gbSetBackDarts = False Then EnableBackDartsByStyle()
            ' Runs before the seam cases below, which may overwrite udtSetting.FYokeDepth.
            ChangeFrontYokeDepth()
            lstFNeckStyles.Enabled = True

            Select Case udtStyle.YokeSeam
                ' Seam 5 allows no gathers and no style 4, and a front yoke resets the front
                ' darts.
                Case 5
                    cmbFYokeDepth.Enabled = udtStyle.FYoke
                    cmbBYokeDepth.Enabled = udtStyle.BYoke
                    cmbYokeGathers.Enabled = False
                    YokeStyleBtns(1).Enabled = True
                    YokeStyleBtns(2).Enabled = True
                    YokeStyleBtns(3).Enabled = True
                    YokeStyleBtns(4).Enabled = False
                    If udtStyle.FYoke = True Then ResetFrontDartOption()
                    If udtStyle.YokeStyle = 4 Then
                        udtStyle.YokeStyle = 1
                        udtStyleText.YokeStyle = "Straight"
                        YokeStyleBtns(udtStyle.YokeStyle).Checked = True
                    End If
                    ' Front yoke depth becomes half of udtMeas.Cf; for example, Cf 14 gives 7,
                    ' shown as 7 times dUnits rounded to RoundUnits.
                    udtSetting.FYokeDepth = udtMeas.Cf / 2
                    cmbFYokeDepth.Text = Math.Round((udtSetting.FYokeDepth * udtGlobal.dUnits), udtGlobal.RoundUnits).ToString
                    udtSetting.YokeGathers = 0
                    cmbYokeGathers.Text = "0"
                    cmbShoulderDartPos.Enabled = True
                    ' For garment types 3 and 5, seam 5 closes midriff styles and upper length
                    ' buttons 2 and 3, moving a length of 2 or 3 back to 1 "Waist Length"; seam 1
                    ' below does the same.
                    Select Case giGarmentType
                        Case 3, 5
                            EnableMidriffStyles(False)
                            ULengthBtns(3).Enabled = False
                            ULengthBtns(2).Enabled = False
                            Select Case udtStyle.ULength
                                Case 2, 3
                                    udtStyle.ULength = 1
                                    udtStyleText.ULength = "Waist Length"
                                    ULengthBtns(udtStyle.ULength).Checked = True
                            End Select
                    End Select
                ' Seam 4 locks the front neckline list, both depth combos, the gathers combo and
                ' every yoke style button, forcing style 1 "Straight".
                Case 4
                    lstFNeckStyles.Enabled = False
                    cmbFYokeDepth.Enabled = False
                    cmbBYokeDepth.Enabled = False
                    cmbYokeGathers.Enabled = False
                    YokeStyleBtns(1).Enabled = False
                    YokeStyleBtns(3).Enabled = False
                    YokeStyleBtns(2).Enabled = False
                    YokeStyleBtns(4).Enabled = False
                    udtStyle.YokeStyle = 1
                    udtStyleText.YokeStyle = "Straight"
                    YokeStyleBtns(udtStyle.YokeStyle).Checked = True
                ' Seam 3 opens all four yoke styles and closes both depth combos. Gathers are
                ' allowed only when the front dart code is 0.
                Case 3

                    YokeStyleBtns(1).Enabled = True
                    YokeStyleBtns(3).Enabled = True
                    YokeStyleBtns(2).Enabled = True
                    YokeStyleBtns(4).Enabled = True
                    cmbFYokeDepth.Enabled = False
                    cmbBYokeDepth.Enabled = False
                    If udtStyle.FDarts = 0 Then cmbYokeGathers.Enabled = True Else cmbYokeGathers.Enabled = False
                ' Seam 1 bars style 4. With a front yoke it closes front torso darts and resets
                ' front darts; with a back yoke it closes back torso darts and sets back darts to
                ' 0 "No Darts".
                Case 1
                    YokeStyleBtns(1).Enabled = True
                    YokeStyleBtns(3).Enabled = True
                    YokeStyleBtns(2).Enabled = True
                    YokeStyleBtns(4).Enabled = False
                    cmbFYokeDepth.Enabled = udtStyle.FYoke
                    cmbBYokeDepth.Enabled = udtStyle.BYoke
                    cmbYokeGathers.Enabled = True
                    If udtStyle.YokeStyle = 4 Then
                        udtStyle.YokeStyle = 1
                        udtStyleText.YokeStyle = "Straight"
                        YokeStyleBtns(udtStyle.YokeStyle).Checked = True
                    End If
                    ' Seam 1 requires depths from 3 to 5. A depth outside that range, such as 2.5
                    ' or 6, becomes 3, while 4 stays as it is.
                    If udtSetting.FYokeDepth < 3 Or udtSetting.FYokeDepth > 5 Then udtSetting.FYokeDepth = 3
                    cmbFYokeDepth.Text = Math.Round((udtSetting.FYokeDepth * udtGlobal.dUnits), udtGlobal.RoundUnits).ToString
                    If udtSetting.BYokeDepth < 3 Or udtSetting.BYokeDepth > 5 Then udtSetting.BYokeDepth = 3
                    cmbBYokeDepth.Text = Math.Round((udtSetting.BYokeDepth * udtGlobal.dUnits), udtGlobal.RoundUnits).ToString
                    If udtStyle.FYoke Then
                        EnableFrontTorsoDarts(False, 0)
                        ResetFrontDartOption()
                    End If
                    If udtStyle.BYoke Then
                        EnableBackTorsoDarts(False, 0)
                        udtStyle.BDarts = 0
                        udtStyleText.BDarts = "No Darts"
                        UBDartBtns(udtStyle.BDarts).Checked = True
                    End If
                    Select Case giGarmentType
                        Case 3, 5
                            EnableMidriffStyles(False)
                            ULengthBtns(2).Enabled = False
                            ULengthBtns(3).Enabled = False
                            Select Case udtStyle.ULength
                                Case 2, 3
                                    udtStyle.ULength = 1
                                    udtStyleText.ULength = "Waist Length"
                                    ULengthBtns(udtStyle.ULength).Checked = True
                            End Select
                    End Select
                ' Seam 2 bars styles 3 and 4, falling back to 1 "Straight", and applies the same
                ' 3-to-5 depth rule as seam 1. Back darts become 0 with a back yoke, but torso
                ' darts are not touched.
                Case 2
                    cmbFYokeDepth.Enabled = udtStyle.FYoke
                    cmbBYokeDepth.Enabled = udtStyle.BYoke
                    cmbYokeGathers.Enabled = True
                    YokeStyleBtns(1).Enabled = True
                    YokeStyleBtns(2).Enabled = True
                    YokeStyleBtns(3).Enabled = False
                    YokeStyleBtns(4).Enabled = False
                    If udtStyle.YokeStyle = 3 Or udtStyle.YokeStyle = 4 Then
                        udtStyle.YokeStyle = 1
                        udtStyleText.YokeStyle = "Straight"
                        YokeStyleBtns(udtStyle.YokeStyle).Checked = True
                    End If
                    If udtSetting.FYokeDepth < 3 Or udtSetting.FYokeDepth > 5 Then udtSetting.FYokeDepth = 3
                    cmbFYokeDepth.Text = Math.Round((udtSetting.FYokeDepth * udtGlobal.dUnits), udtGlobal.RoundUnits).ToString
                    If udtSetting.BYokeDepth < 3 Or udtSetting.BYokeDepth > 5 Then udtSetting.BYokeDepth = 3
                    cmbBYokeDepth.Text = Math.Round((udtSetting.BYokeDepth * udtGlobal.dUnits), udtGlobal.RoundUnits).ToString
                    If udtStyle.FYoke Then ResetFrontDartOption()
                    If udtStyle.BYoke Then
                        udtStyle.BDarts = 0
                        udtStyleText.BDarts = "No Darts"
                        UBDartBtns(udtStyle.BDarts).Checked = True
                    End If
            End Select

            ' The final front neckline refresh runs only while gbSetFrontNeck is False.
            If gbSetFrontNeck = False Then EnableFrontNecklinesByStyle()

        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sProcName, ex)
        End Try
    End Sub
    ''' <summary>
    ''' Adjusts dart and closure options for the current yoke style. For each yoke that is on, style
    ''' 1 with seam 3 reopens front dart buttons 0 and 8 or back dart buttons 0 and 1, while other
    ''' seams close those buttons and reset the darts. Styles 2 and 3 close and reset the darts for
    ''' each yoke on, and style 4 closes and resets front closures.
    ''' </summary>
    Friend Sub EnableYokeSeamStyles()

        Select Case udtStyle.YokeStyle
            Case 1
                If udtStyle.FYoke = True Then
                    Select Case udtStyle.YokeSeam
                        Case 3
                            UFDartBtns(0).Enabled = True
                            UFDartBtns(8).Enabled = True
                        Case Else
                            UFDartBtns(0).Enabled = False
                            UFDartBtns(8).Enabled = False
                            ResetFrontDartOption()
                    End Select
                End If
                If udtStyle.BYoke = True Then
                    Select Case udtStyle.YokeSeam
                        Case 3
                            UBDartBtns(0).Enabled = True
                            UBDartBtns(1).Enabled = True
                        Case Else
                            UBDartBtns(0).Enabled = False
                            UBDartBtns(1).Enabled = False
                            ResetBackDartOption()
                    End Select
                End If
            Case 2, 3
                If udtStyle.FYoke = True Then
                    EnableFrontDarts(False)
                    ResetFrontDartOption()
                End If
                If udtStyle.BYoke = True Then
                    EnableBackDarts(False)
                    ResetBackDartOption()
                End If
            Case 4
                EnableFrontClosures(False)
                ResetFrontClosureOption()
        End Select
    End Sub
    ''' <summary>
    ''' The pleat width combo is decided twice and the second test wins. A front kick pleat alone
    ''' opens cmbKickPleat but leaves the width combo closed, because no box pleat is set; a box
    ''' pleat alone opens only the width combo.
    ''' </summary>
    Friend Sub EnablePleatSettings()
        If udtStyle.FKickPleat = True Or udtStyle.BKickPleat = True Then
            cmbKickPleat.Enabled = True
            cmbPleatWidth.Enabled = True
        Else
            cmbKickPleat.Enabled = False
            cmbPleatWidth.Enabled = False
        End If
        If udtStyle.CbBoxPleat = True Or udtStyle.CFBoxPleat = True Or udtStyle.SsBoxPleat = True Then
            cmbPleatWidth.Enabled = True
        Else
            cmbPleatWidth.Enabled = False
        End If
    End Sub
    ''' <summary>
    ''' Toggles the front and back armhole shaping controls; a fresh disable returns the shaping to
    ''' its defaults through ResetArmShape.
    ''' </summary>
    Friend Sub EnableArmShape(bEnabled As Boolean)
        btnFArmReset.Enabled = bEnabled
        btnBArmReset.Enabled = bEnabled
        seFArmLeftRight.Enabled = bEnabled
        seBArmLeftRight.Enabled = bEnabled
        seFArmUpDown.Enabled = bEnabled
        seBArmUpDown.Enabled = bEnabled

        If bEnabled = False And gbLoadStyle = False Then ResetArmShape()
    End Sub
    ''' <summary>
    ''' Toggles the crotch shaping controls in the same way, resetting through ResetCrotchShape on a
    ''' fresh disable.
    ''' </summary>
    Friend Sub EnableCrotchShape(bEnabled As Boolean)
        btnFPantReset.Enabled = bEnabled
        btnBPantReset.Enabled = bEnabled
        seFPantLeftRight.Enabled = bEnabled
        seBPantLeftRight.Enabled = bEnabled
        seFPantUpDown.Enabled = bEnabled
        seBPantUpDown.Enabled = bEnabled

        If bEnabled = False And gbLoadStyle = False Then ResetCrotchShape()
    End Sub
    ''' <summary>
    ''' Front neckline codes in the first list open both the front and back neck shaping controls.
    ''' Back codes in the second list then open only the back controls, and codes in neither list
    ''' change nothing. The reset runs only if neither list matched; for example, front 3 with back
    ''' 4 keeps the back controls open and skips the reset.
    ''' </summary>
    Friend Sub EnableNeckShape()
        Dim bEnabled As Boolean

        Select Case udtStyle.FNeckline
            Case 2, 5, 6, 16, 17, 19, 28, 35, 42, 47
                bEnabled = True
        End Select

        btnFNeckReset.Enabled = bEnabled
        btnBNeckReset.Enabled = bEnabled
        seFNeckLeftRight.Enabled = bEnabled
        seBNeckLeftRight.Enabled = bEnabled
        seFNeckUpDown.Enabled = bEnabled
        seBNeckUpDown.Enabled = bEnabled

        Select Case udtStyle.BNeckline
            Case 4, 20, 21, 23, 25, 26, 27, 31, 32,
                 36, 37, 40, 41, 42, 44, 45
                bEnabled = True
                btnBNeckReset.Enabled = bEnabled
                seBNeckLeftRight.Enabled = bEnabled
                seBNeckUpDown.Enabled = bEnabled
            Case 22
            Case 24
            Case 28
            Case 29
            Case 30
            Case 33
            Case 34
            Case 35
            Case 38
            Case 39
            Case 43
        End Select

        If bEnabled = False And gbLoadStyle = False Then ResetNeckShape()
    End Sub
    ''' <summary>
    ''' Copies the default neck height and width from udtDefault into udtSetting for front and back
    ''' and shows them in the spin editors. Nothing changes while a style is loading, so callers
    ''' that skip the gbLoadStyle test still keep loaded values.
    ''' </summary>
    Friend Sub ResetNeckShape()
        If gbLoadStyle = False Then
            udtSetting.FNeckHeight = udtDefault.FNeckHeight
            udtSetting.FNeckWidth = udtDefault.FNeckWidth
            seFNeckUpDown.Text = udtDefault.FNeckHeight.ToString
            seFNeckLeftRight.Text = udtDefault.FNeckWidth.ToString

            udtSetting.BNeckHeight = udtDefault.BNeckHeight
            udtSetting.BNeckWidth = udtDefault.BNeckWidth
            seBNeckUpDown.Text = udtDefault.BNeckHeight.ToString
            seBNeckLeftRight.Text = udtDefault.BNeckWidth.ToString
        End If
    End Sub
    ''' <summary>
    ''' Uses the same pattern for the chest level and width behind armhole shaping, and also clears
    ''' gbArmholeFlag.
    ''' </summary>
    Friend Sub ResetArmShape()
        If gbLoadStyle = False Then
            udtSetting.FChestLevel = udtDefault.FChestLevel
            udtSetting.FChestWidth = udtDefault.FChestWidth
            seFArmUpDown.Text = udtDefault.FChestLevel.ToString
            seFArmLeftRight.Text = udtDefault.FChestWidth.ToString

            udtSetting.BChestLevel = udtDefault.BChestLevel
            udtSetting.BChestWidth = udtDefault.BChestWidth
            seBArmUpDown.Text = udtDefault.BChestLevel.ToString
            seBArmLeftRight.Text = udtDefault.BChestWidth.ToString

            gbArmholeFlag = False
        End If
    End Sub
    ''' <summary>
    ''' Uses the same pattern for crotch height and width, and also clears gbCrotchToolFlag.
    ''' </summary>
    Friend Sub ResetCrotchShape()
        If gbLoadStyle = False Then
            udtSetting.FCrotchHeight = udtDefault.FCrotchHeight
            udtSetting.FCrotchWidth = udtDefault.FCrotchWidth
            seFPantUpDown.Text = udtDefault.FCrotchHeight.ToString
            seFPantLeftRight.Text = udtDefault.FCrotchWidth.ToString

            udtSetting.BCrotchHeight = udtDefault.BCrotchHeight
            udtSetting.BCrotchWidth = udtDefault.BCrotchWidth
            seBPantUpDown.Text = udtDefault.BCrotchHeight.ToString
            seBPantLeftRight.Text = udtDefault.BCrotchWidth.ToString

            gbCrotchToolFlag = False
        End If
    End Sub
End Module
