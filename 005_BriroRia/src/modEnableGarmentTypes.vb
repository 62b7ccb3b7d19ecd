Option Explicit On

Friend Module modEnableGarmentTypes
    ' ***********************************************************************************************************
    ' modEnableGarmentTypes.vb - Enables structures and settings based on garment type
    ' ***********************************************************************************************************
    Friend Sub ResetStyles()
        ' ******************************************************************************************
        ' Sub ResetStyles - Steps through Original Styles and enables all button groups
        ' ******************************************************************************************
        '   Generates:  Enabled styles for checked buttons in original style
        '   Modules required:   None

        Try
            ' Type 12 skips EnableUpperStyleSettings; every other type gets it before the
            ' length change and the per-type passes below.
            Select Case giGarmentType
                Case 12
                    'Nothing to enable
                Case Else
                    AllFormSettings.EnableUpperStyleSettings()
            End Select
            ' The length is changed only when the finished length changed outside a style
            ' load, and only for types 2 and 4.
            If Not gbLoadStyle And gbLengthChanged And giGarmentType = 2 Then ChangeFinishedLength(1)
            If Not gbLoadStyle And gbLengthChanged And giGarmentType = 4 Then ChangeFinishedLength(1)
            ' This runs for every garment type, after the length change and before the
            ' type-specific passes.
            AllFormSettings.EnableInitialStyleSettings()
            Select Case giGarmentType
                Case 2 To 5
                    SetComboShoulderLength()
                    'Load Front Neckline Listbox with Components
                    LoadFrontNecklinesListBox()
                    udtStyle.ArmholeType = udtStyle.ArmholeType
                    ' When a gbSet flag is True, the matching ByStyle call is skipped, so that
                    ' group keeps its current state instead of being recomputed from the
                    ' style.
                    If Not gbSetFrontDarts Then
                        EnableFrontDartsByStyle()
                    End If
                    If Not gbSetBackDarts Then
                        EnableBackDartsByStyle()
                    End If
                    If Not gbSetFrontNeck Then
                        EnableFrontNecklinesByStyle()
                    End If
                    If Not gbSetBackNeck Then
                        EnableBackNecklinesByStyle()
                    End If
                    If Not gbSetFrontClosure Then
                        EnableFrontClosuresByStyle()
                    End If
                    If Not gbSetBackClosure Then
                        EnableBackClosuresByStyle()
                    End If
                    AllFormSettings.EnableShoulderPlacket()
                    ' Yokes are switched off before EnableYokesByStyle runs; keep this order.
                    AllFormSettings.EnableYokes(False)
                    EnableYokesByStyle()
                    EnableArmShapeByStyle()
                    EnableWaistCasingByStyle()
                    EnableWaistFitByStyle() 'Enables waist fit by closure choice
                    ' Type 5 skips hem sweep, hem shape, hem treatment and center extension.
                    ' Hem shape and hem treatment are also skipped when their gbSet flag is
                    ' True.
                    If Not giGarmentType = 5 Then
                        EnableHemSweepByStyle()
                    End If
                    If Not (giGarmentType = 5) And Not (gbSetHemShape) Then
                        EnableHemShapeByStyle()
                    End If
                    If Not (giGarmentType = 5) And Not (gbSetHemTreatment) Then
                        EnableHemlineTreatmentByStyle()
                    End If
                    If Not giGarmentType = 5 Then
                        EnableCenterExtensionByStyle()
                    End If
            End Select
            ' Pleats apply to types 2 and 4 only.
            Select Case giGarmentType
                Case 2, 4
                    EnablePleatsByStyle()
            End Select
            ' Center back shape is set only for type 4, and never while a style is loading.
            If Not gbLoadStyle And giGarmentType = 4 Then
                EnableCenterBackShapeByStyle()
            End If
            Select Case giGarmentType
                Case 3, 5
                    EnableDressWaistLengthsByStyle()
            End Select
            If giGarmentType = 3 Then
                ' For type 3 the skirt wrap shape follows LClosure: it is enabled only when
                ' LClosure is 2 and disabled for every other value.
                EnableCircleSkirts(False)
                If udtStyle.LClosure = 2 Then
                    AllFormSettings.EnableSkirtWrapShape(True)
                Else
                    AllFormSettings.EnableSkirtWrapShape(False)
                End If
            End If
            Select Case giGarmentType
                Case 4

                    ' Peplum styles are disabled unless the style text is exactly "Peplum".
                    ' For "Peplum", nothing here changes them.
                    If Not (udtStyleText.UStyle = "Peplum") Then
                        AllFormSettings.EnablePeplumStyles(False)
                    End If
                Case 12
                    ' For type 12, Tankini and Bikini turn on panty styles and turn off bodice
                    ' style 4, leg cut 5 and dart buttons 1 to 3. A current selection on a
                    ' disabled choice falls back to 1, and its code, text and checked button
                    ' are updated together so the three stay in step.
                    Select Case udtStyleText.UStyle
                        Case "Tankini", "Bikini"
                            AllFormSettings.EnablePantyStyles(True)
                            BodiceStyleBtns(4).Enabled = False
                            LeotardLegCutBtns(5).Enabled = False
                            If udtStyle.LeotardLegStyle = 5 Then
                                udtStyle.LeotardLegStyle = 1
                                udtStyleText.LeotardLegStyle = "Hip Cut"
                                LeotardLegCutBtns(udtStyle.LeotardLegStyle).Checked = True
                            End If
                            If udtStyle.BodiceStyle = 4 Then
                                udtStyle.BodiceStyle = 1
                                udtStyleText.BodiceStyle = "Tank"
                                BodiceStyleBtns(udtStyle.BodiceStyle).Checked = True
                            End If
                            UFDartBtns(1).Enabled = False
                            UFDartBtns(2).Enabled = False
                            UFDartBtns(3).Enabled = False
                            ' Styleline is forced to 1 "None" on every pass for these two
                            ' styles, not only when it sat on a disabled button.
                            udtStyle.Styleline = 1
                            udtStyleText.Styleline = "None"
                            UFDartBtns(udtStyle.Styleline).Checked = True
                        ' Other type 12 styles re-enable the same buttons but leave the
                        ' current selections as they are.
                        Case Else
                            AllFormSettings.EnablePantyStyles(False)
                            BodiceStyleBtns(4).Enabled = True
                            LeotardLegCutBtns(5).Enabled = True
                            UFDartBtns(1).Enabled = True
                            UFDartBtns(2).Enabled = True
                            UFDartBtns(3).Enabled = True
                    End Select
            End Select
            If giGarmentType = 5 Then
                ' For type 5, CbBackStyle is 2 for the leotard and bodysuit styles and 1
                ' otherwise. Only "Leotard" and "Skirted Leotard" get crotch width and leotard
                ' leg styles.
                Select Case udtStyleText.UStyle
                    Case "Leotard", "Skirted Leotard"
                        cmbCrotchWidth.Enabled = True
                        udtStyle.CbBackStyle = 2
                        AllFormSettings.EnableLeotardLegStyle(True)
                    Case "Bodysuit"
                        cmbCrotchWidth.Enabled = False
                        udtStyle.CbBackStyle = 2
                        AllFormSettings.EnableLeotardLegStyle(False)
                    Case Else
                        cmbCrotchWidth.Enabled = False
                        udtStyle.CbBackStyle = 1
                        AllFormSettings.EnableLeotardLegStyle(False)
                End Select
            End If
        Catch Ex As Exception
            ' An exception skips every later step in the Try, which can leave the screen
            ' partly updated. The method name is passed to GeneralError together with the
            ' exception.
            Dim s As String = Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(s, Ex)
        End Try
    End Sub

    ''' <summary>
    ''' ULength 0 makes no change in the Select below and disables lstSkirtStyles; lengths 1 to
    ''' 4 each filter LStyle. A removed LStyle always falls back to 1 "Classic". Since 1 is in
    ''' no exclusion list, a later pass never resets it again.
    ''' </summary>
    Friend Sub EnableDressSkirtStyles()
        ' **************************************************************************************************************
        ' Sub EnableDressSkirtStyles - Enables/disables lower and upper styles based on selected
        '                   style, length and closure
        ' **************************************************************************************************************
        '   Generates: None
        '   Modules required:   None

        Dim bLength As Boolean



        bLength = True
        If udtStyle.ULength = 0 Then bLength = False

        Select Case udtStyle.ULength
            Case 1, 2 'WAIST  HIP
                ' Wrap shape is enabled here only for waist and hip lengths with UClosure 2;
                ' nothing here disables it for other closures.
                If udtStyle.UClosure = 2 Then
                    AllFormSettings.EnableSkirtWrapShape(True)
                End If

                ' WaistFit 3 filters LStyle by a fixed list, while other fits filter it by
                ' closure. Both first call SetDressWaistSkirtDarts and apply the circle skirt
                ' hem rule.
                Select Case udtStyle.WaistFit
                    Case 3
                        SetDressWaistSkirtDarts()
                        ' A circle skirt cannot use hem sweep 2; a current sweep of 2 falls
                        ' back to 1 "Straight" with its text and button.
                        If udtStyle.LStyle = 2 Then 'Circle
                            HemSweepBtns(2).Enabled = False
                            If udtStyle.HemlineSweep = 2 Then
                                udtStyle.HemlineSweep = 1
                                udtStyleText.HemlineSweep = "Straight"
                                HemSweepBtns(udtStyle.HemlineSweep).Checked = True
                            End If
                        End If
                        ' The circle check above runs before this reset. If 2 were added to
                        ' this list, HemSweepBtns(2) would stay disabled for a skirt that is
                        ' no longer a circle.
                        Select Case udtStyle.LStyle
                            Case 6, 8, 9, 10, 12, 13, 14, 16, 19, 20
                                udtStyle.LStyle = 1
                                udtStyleText.LStyle = "Classic"
                        End Select
                    Case Else
                        SetDressWaistSkirtDarts()
                        If udtStyle.LStyle = 2 Then 'Circle
                            HemSweepBtns(2).Enabled = False
                            If udtStyle.HemlineSweep = 2 Then
                                udtStyle.HemlineSweep = 1
                                udtStyleText.HemlineSweep = "Straight"
                                HemSweepBtns(udtStyle.HemlineSweep).Checked = True
                            End If
                        End If
                        ' Closures 0 and 5 keep any LStyle, closure 3 removes 14, 16, 17 and
                        ' 18, and every other closure removes a longer list.
                        Select Case udtStyle.UClosure
                            Case 0, 5
                                'NO CLOSURE AND SARONG CAN HAVE KICK PLEAT
                            Case 3
                                Select Case udtStyle.LStyle
                                    Case 14, 16, 17, 18
                                        udtStyle.LStyle = 1
                                        udtStyleText.LStyle = "Classic"
                                End Select
                            Case Else
                                Select Case udtStyle.LStyle
                                    Case 7, 8, 12, 13, 14, 15, 16, 17, 18
                                        udtStyle.LStyle = 1
                                        udtStyleText.LStyle = "Classic"
                                End Select
                        End Select
                End Select
            Case 3 'HIGH HIP
                Select Case udtStyle.LStyle
                    Case 8, 9, 10, 12, 13, 14, 19
                        udtStyle.LStyle = 1
                        udtStyleText.LStyle = "Classic"
                End Select

                ' If either waist style is above 1, a further set of skirt styles is removed.
                If udtStyle.FWaistStyle > 1 Or udtStyle.BWaistStyle > 1 Then
                    Select Case udtStyle.LStyle
                        Case 3, 7, 11, 15, 16, 17
                            udtStyle.LStyle = 1
                            udtStyleText.LStyle = "Classic"
                    End Select
                End If

                Select Case udtStyle.UClosure
                    Case 0, 5
                        'NO CLOSURE AND SARONG CAN HAVE KICK PLEAT
                    Case 3
                        Select Case udtStyle.LStyle
                            Case 14, 16, 17, 18
                                udtStyle.LStyle = 1
                                udtStyleText.LStyle = "Classic"
                        End Select
                    Case Else
                        Select Case udtStyle.LStyle
                            Case 7, 8, 12, 13, 14, 15, 16, 17, 18
                                udtStyle.LStyle = 1
                                udtStyleText.LStyle = "Classic"
                        End Select
                End Select

                ' High hip and low hip lengths both turn off the upper front and back waist
                ' darts.
                EnableUpperFrontWaistDarts(False)
                EnableUpperBackWaistDarts(False)
            Case 4  'LOW HIP
                ' At low hip the circle skirt, LStyle 2, is removed as well.
                Select Case udtStyle.LStyle
                    Case 2, 6, 8, 9, 10, 12, 13, 14, 15, 16, 20
                        udtStyle.LStyle = 1
                        udtStyleText.LStyle = "Classic"
                End Select
                EnableUpperFrontWaistDarts(False)
                EnableUpperBackWaistDarts(False)
                ' At low hip, the waist dart counts are copied from the torso dart counts. A
                ' later change to torso darts does not reach these until this method runs
                ' again.
                udtStyle.NumFWaistDarts = udtStyle.NumFTorsoDarts
                udtStyle.NumBWaistDarts = udtStyle.NumBTorsoDarts
                If udtStyle.FWaistStyle > 1 Or udtStyle.BWaistStyle > 1 Then
                    Select Case udtStyle.LStyle
                        Case 3, 7, 11, 17, 18
                            udtStyle.LStyle = 1
                            udtStyleText.LStyle = "Classic"
                    End Select
                End If
        End Select

        ' Wrap Dress overrides the length rules above: hem sweep 3 is disabled and only hem
        ' shapes 1 and 6 stay available. EnableHemShape(False) must come before 1 and 6 are
        ' re-enabled, or it would turn them off again.
        If udtStyleText.UStyle = "Wrap Dress" Then
            HemSweepBtns(3).Enabled = False
            If udtStyle.HemlineSweep = 3 Then
                udtStyle.HemlineSweep = 1
                udtStyleText.HemlineSweep = "Straight"
                HemSweepBtns(udtStyle.HemlineSweep).Checked = True
            End If
            AllFormSettings.EnableHemShape(False)
            HemShapeBtns(1).Enabled = True
            HemShapeBtns(6).Enabled = True
            ' A hem shape other than 1 or 6 falls back to 1 "Straight", with its text and
            ' button updated together.
            If udtStyle.HemShape <> 1 And udtStyle.HemShape <> 6 Then
                udtStyle.HemShape = 1
                udtStyleText.HemShape = "Straight"
                HemShapeBtns(udtStyle.HemShape).Checked = True
            End If

        End If
        'UPDATES LISTBOX SO THAT ONLY ENABLED SELECTIONS SHOW
        LoadDressSkirtsListBox()

        'DISABLE LISTBOX IF NO SELECTION
        lstSkirtStyles.Enabled = bLength
        'THEN RESELECT CORRECT STYLE
        lstSkirtStyles.SelectedItem = udtStyleText.LStyle
    End Sub

    ''' <summary>
    ''' While a style is loading only ResetStyleName is skipped; every assignment below still
    ''' runs. So Maillot, Tankini and Bikini always get BodiceStyle 1 "Tank", and Tankini and
    ''' Bikini always get LeotardLegStyle 1 "Hip Cut", even for a loaded style.
    ''' </summary>
    Friend Sub EnableSwimwearStyles()
        ' ******************************************************************************************
        ' Sub EnableSwimWearStyles - enables/disables waist fit, darts, armholes and closures
        '       based on style chosen
        ' ******************************************************************************************
        '   Generates: None
        '   Modules required:   None
        Try
            If Not gbLoadStyle Then
                ResetStyleName(True)
            End If
            ' This compares the numeric UStyle, while the Select below uses the text. Any code
            ' other than 1 gets Styleline 1 "None".
            If udtStyle.UStyle <> 1 Then
                udtStyle.Styleline = 1
                udtStyleText.Styleline = "None"
                UFDartBtns(udtStyle.Styleline).Checked = True
            End If
            ' Waist ease is cleared for every swimwear style.
            udtSetting.WaistEase = 0
            ' These four boxes are enabled for every swimwear style, and nothing below
            ' disables them.
            cmbFNeckDepth.Enabled = True
            cmbBNeckDepth.Enabled = True
            cmbStrapWidth.Enabled = True
            cmbCrotchWidth.Enabled = True
            AllFormSettings.EnableNeckShape() 'BALCO BRA TOP MAILLOT TANKINI BIKINI
            AllFormSettings.ResetNeckShape() 'BALCO BRA TOP MAILLOT TANKINI BIKINI
            ' Styles not named here leave the bodice, leg cut and dart buttons as they were.
            Select Case udtStyleText.UStyle
                Case "Maillot"
                    AllFormSettings.EnablePantyStyles(False)
                    BodiceStyleBtns(3).Enabled = True
                    BodiceStyleBtns(4).Enabled = True
                    LeotardLegCutBtns(5).Enabled = True
                    udtStyle.BodiceStyle = 1
                    udtStyleText.BodiceStyle = "Tank"
                    BodiceStyleBtns(udtStyle.BodiceStyle).Checked = True
                    UFDartBtns(1).Enabled = True
                    UFDartBtns(2).Enabled = True
                    UFDartBtns(3).Enabled = True
                ' Tankini disables bodice style 4 but leaves button 3 as it was, while Bikini
                ' disables both 3 and 4. Only Maillot re-enables them.
                Case "Tankini"
                    AllFormSettings.EnablePantyStyles(True)
                    udtStyle.BodiceStyle = 1
                    udtStyleText.BodiceStyle = "Tank"
                    BodiceStyleBtns(udtStyle.BodiceStyle).Checked = True
                    UFDartBtns(1).Enabled = False
                    UFDartBtns(2).Enabled = False
                    UFDartBtns(3).Enabled = False
                    BodiceStyleBtns(4).Enabled = False
                    LeotardLegCutBtns(5).Enabled = False
                    udtStyle.LeotardLegStyle = 1
                    udtStyleText.LeotardLegStyle = "Hip Cut"
                    LeotardLegCutBtns(udtStyle.LeotardLegStyle).Checked = True
                Case "Bikini"
                    AllFormSettings.EnablePantyStyles(True)
                    udtStyle.BodiceStyle = 1
                    udtStyleText.BodiceStyle = "Tank"
                    BodiceStyleBtns(udtStyle.BodiceStyle).Checked = True
                    UFDartBtns(1).Enabled = False
                    UFDartBtns(2).Enabled = False
                    UFDartBtns(3).Enabled = False
                    BodiceStyleBtns(3).Enabled = False
                    BodiceStyleBtns(4).Enabled = False
                    LeotardLegCutBtns(5).Enabled = False
                    udtStyle.LeotardLegStyle = 1
                    udtStyleText.LeotardLegStyle = "Hip Cut"
                    LeotardLegCutBtns(udtStyle.LeotardLegStyle).Checked = True
            End Select
        Catch Ex As Exception
            Dim s As String = Reflection.MethodBase.GetCurrentMethod().Name
            ' Errors here go to GeneralErrorNoDialog rather than GeneralError.
            GeneralErrorNoDialog(s, Ex)
        End Try
    End Sub

    Friend Sub EnableAccessories()
        ' ******************************************************************************************
        ' Sub EnableAccessories - disables sewing pieces dwg parameters and increases zoom area
        ' ******************************************************************************************
        '   Generates: None
        '   Modules required:   None
        'IF A NEW SHAPE GETS CREATED OR LOADED FROM A STYLE FILE, INITIALIZE SETTINGS
        If Not gbLoadStyle Then
            ' This is skipped while a style is loading, so the loaded udtAccess sizes are the
            ' ones shown below.
            ResetStyleName(True) 'RESETS STYLE AND SETTING STRUCTURES TO PATTERN SET DEFAULTS
            ' This runs after ResetStyleName so that the per-accessory sizes are applied last.
            AccessoriesFactorySettings() 'RESETS GENERAL STRUCTER SPECIFIC DEFAULTS AS IDENTIFIED BY ACCESSORY STYLE
        End If

        ''POPULATE TEXT BOXES
        cmbALength.Enabled = False
        cmbAWidth.Enabled = False
        cmbADepth.Enabled = False
        cmbAHeight.Enabled = False
        cmbADiameter.Enabled = False
        cmbACircum.Enabled = False
        cmbOpenHeight.Enabled = False
        cmbOpenWidth.Enabled = False

        ' Each case enables and fills the boxes for that accessory's measurements. The b-flags
        ' at the end copy this Enabled state, so this Select must stay before them. A style
        ' with no case here, such as "Rain Hat" or "Garment Bag", keeps every box disabled and
        ' every flag False.
        Select Case udtStyleText.UStyle
            Case "Sun Hat"
                cmbACircum.Enabled = True
                cmbADepth.Enabled = True
                cmbAHeight.Enabled = True
                ' Sizes are stored in base units and shown multiplied by udtGlobal.dUnits.
                ' CInt rounds the product to a whole number, halves to even, so a Depth of 2
                ' with a dUnits of 1.25 gives 2.5, shown as "2".
                cmbACircum.Text = CInt(udtAccess.Circum * udtGlobal.dUnits).ToString
                cmbADepth.Text = CInt(udtAccess.Depth * udtGlobal.dUnits).ToString
                cmbAHeight.Text = CInt(udtAccess.Height * udtGlobal.dUnits).ToString
            Case "Bonnet"
                cmbADepth.Enabled = True
                cmbAHeight.Enabled = True
                cmbAWidth.Enabled = True
                cmbADepth.Text = CInt(udtAccess.Depth * udtGlobal.dUnits).ToString
                cmbAHeight.Text = CInt(udtAccess.Height * udtGlobal.dUnits).ToString
                cmbAWidth.Text = CInt(udtAccess.Width * udtGlobal.dUnits).ToString
            Case "Winter Hat"
                cmbACircum.Enabled = True
                cmbADepth.Enabled = True
                cmbACircum.Text = CInt(udtAccess.Circum * udtGlobal.dUnits).ToString
                cmbADepth.Text = CInt(udtAccess.Depth * udtGlobal.dUnits).ToString
            Case "Bow Tie"
                cmbAWidth.Enabled = True
                cmbAWidth.Text = CInt(udtAccess.Width * udtGlobal.dUnits).ToString
            Case "Tied Bow Tie"
                cmbAWidth.Enabled = True
                cmbAWidth.Text = CInt(udtAccess.Width * udtGlobal.dUnits).ToString

            Case "Cummerbund"
                cmbALength.Enabled = True
                cmbAWidth.Enabled = True
                cmbAWidth.Text = CInt(udtAccess.Width * udtGlobal.dUnits).ToString
                cmbALength.Text = CInt(udtAccess.Length * udtGlobal.dUnits).ToString
            Case "Booties"
                cmbALength.Enabled = True
                cmbALength.Text = CInt(udtAccess.Length * udtGlobal.dUnits).ToString
            Case "Scalloped Purse"
                cmbAHeight.Enabled = True
                cmbAWidth.Enabled = True
                cmbAHeight.Text = CInt(udtAccess.Height * udtGlobal.dUnits).ToString
                cmbAWidth.Text = CInt(udtAccess.Width * udtGlobal.dUnits).ToString
            Case "Bow Top Bag"
                cmbAHeight.Enabled = True
                cmbAWidth.Enabled = True
                cmbAHeight.Text = CInt(udtAccess.Height * udtGlobal.dUnits).ToString
                cmbAWidth.Text = CInt(udtAccess.Width * udtGlobal.dUnits).ToString

            Case "Ruffle Tie"
                cmbAWidth.Enabled = True
                cmbACircum.Enabled = True
                cmbACircum.Text = CInt(udtAccess.Circum * udtGlobal.dUnits).ToString
                cmbAWidth.Text = CInt(udtAccess.Width * udtGlobal.dUnits).ToString
            Case "Hand Warmer"
                cmbAHeight.Enabled = True
                cmbAWidth.Enabled = True
                cmbAHeight.Text = CInt(udtAccess.Height * udtGlobal.dUnits).ToString
                cmbAWidth.Text = CInt(udtAccess.Width * udtGlobal.dUnits).ToString
            Case "Gadget Case"
                cmbAHeight.Enabled = True
                cmbAWidth.Enabled = True
                cmbADepth.Enabled = True
                cmbAHeight.Text = CInt(udtAccess.Height * udtGlobal.dUnits).ToString
                cmbAWidth.Text = CInt(udtAccess.Width * udtGlobal.dUnits).ToString
                cmbADepth.Text = CInt(udtAccess.Depth * udtGlobal.dUnits).ToString
            Case "Bottle Carrier"
                cmbACircum.Enabled = True
                cmbAHeight.Enabled = True
                cmbACircum.Text = CInt(udtAccess.Circum * udtGlobal.dUnits).ToString
                cmbAHeight.Text = CInt(udtAccess.Height * udtGlobal.dUnits).ToString

            Case "Locker Caddy"
                cmbAHeight.Enabled = True
                cmbAWidth.Enabled = True
                cmbAHeight.Text = CInt(udtAccess.Height * udtGlobal.dUnits).ToString
                cmbAWidth.Text = CInt(udtAccess.Width * udtGlobal.dUnits).ToString
            Case "Bib"
                cmbALength.Enabled = True
                cmbAWidth.Enabled = True
                cmbACircum.Enabled = True
                cmbACircum.Text = CInt(udtAccess.Circum * udtGlobal.dUnits).ToString
                cmbALength.Text = CInt(udtAccess.Length * udtGlobal.dUnits).ToString
                cmbAWidth.Text = CInt(udtAccess.Width * udtGlobal.dUnits).ToString

            Case "Diaper Stacker"
                cmbAHeight.Enabled = True
                cmbADepth.Enabled = True
                cmbAWidth.Enabled = True
                cmbAHeight.Text = CInt(udtAccess.Height * udtGlobal.dUnits).ToString
                cmbADepth.Text = CInt(udtAccess.Depth * udtGlobal.dUnits).ToString
                cmbAWidth.Text = CInt(udtAccess.Width * udtGlobal.dUnits).ToString

            Case "Disposal Cover"
                cmbAHeight.Enabled = True
                cmbADiameter.Enabled = True
                cmbAHeight.Text = CInt(udtAccess.Height * udtGlobal.dUnits).ToString
                cmbADiameter.Text = CInt(udtAccess.Diameter * udtGlobal.dUnits).ToString

            Case "Changing Pad"
                cmbALength.Enabled = True
                cmbAWidth.Enabled = True
                cmbALength.Text = CInt(udtAccess.Length * udtGlobal.dUnits).ToString
                cmbAWidth.Text = CInt(udtAccess.Width * udtGlobal.dUnits).ToString
            Case "Car Seat Cover"
                cmbADepth.Enabled = True
                cmbALength.Enabled = True
                cmbAWidth.Enabled = True
                cmbADiameter.Enabled = True
                cmbADepth.Text = CInt(udtAccess.Depth * udtGlobal.dUnits).ToString
                cmbALength.Text = CInt(udtAccess.Length * udtGlobal.dUnits).ToString
                cmbAWidth.Text = CInt(udtAccess.Width * udtGlobal.dUnits).ToString
                cmbADiameter.Text = CInt(udtAccess.Diameter * udtGlobal.dUnits).ToString


            Case "Portable High Chair"
                cmbALength.Enabled = True
                cmbAWidth.Enabled = True
                cmbALength.Text = CInt(udtAccess.Length * udtGlobal.dUnits).ToString
                cmbAWidth.Text = CInt(udtAccess.Width * udtGlobal.dUnits).ToString
            Case "Diaper/Diaper Cover"
                cmbALength.Enabled = True
                cmbAWidth.Enabled = True
                cmbALength.Text = CInt(udtAccess.Length * udtGlobal.dUnits).ToString
                cmbAWidth.Text = CInt(udtAccess.Width * udtGlobal.dUnits).ToString
            Case "Diaper Bag"
                cmbAHeight.Enabled = True
                cmbADepth.Enabled = True
                cmbAWidth.Enabled = True
                cmbAHeight.Text = CInt(udtAccess.Height * udtGlobal.dUnits).ToString
                cmbADepth.Text = CInt(udtAccess.Depth * udtGlobal.dUnits).ToString
                cmbAWidth.Text = CInt(udtAccess.Width * udtGlobal.dUnits).ToString

        End Select
        'DISPLAY LENGTH AND WIDTH BASED ON FACTORY DEFAULTS, OPENING, AND UNITS STRUCTURE



        udtAccess.bCircum = cmbACircum.Enabled
        udtAccess.bDepth = cmbADepth.Enabled
        udtAccess.bDiameter = cmbADiameter.Enabled
        udtAccess.bHeight = cmbAHeight.Enabled
        udtAccess.bLength = cmbALength.Enabled
        udtAccess.bOpenHeight = cmbOpenHeight.Enabled
        udtAccess.bOpenWidth = cmbOpenWidth.Enabled
        udtAccess.bWidth = cmbAWidth.Enabled

    End Sub
    ''' <summary>
    ''' Fields not named for a style keep whatever value they already held; for example, Sun Hat
    ''' leaves Width and Length alone. A style with no case leaves udtAccess unchanged. The
    ''' pocket and flap settings are reset for every accessory.
    ''' </summary>
    Friend Sub AccessoriesFactorySettings()
        'One-size fits all factory defaults for each accessory (also adjust in segment arrays)
        udtStyle.Pocket1 = 0
        udtStyle.Pocket5 = 0
        udtStyleText.Pocket1 = "No Pocket"
        udtStyleText.Pocket5 = "No Flap"
        udtSetting.UPocketHeight = 4
        udtSetting.UPocketWidth = 3
        udtSetting.UFLapHeight = 2
        udtSetting.UFlapWidth = 3
        Select Case udtStyleText.UStyle
            Case "Sun Hat"
                udtAccess.Circum = 22
                udtAccess.Height = 6
                udtAccess.Depth = 2
            Case "Bonnet"
                udtAccess.Height = 6
                udtAccess.Width = 4
                udtAccess.Depth = 4
            Case "Winter Hat"
                udtAccess.Circum = 10
                udtAccess.Depth = 4
            Case "Rain Hat"
                udtAccess.Length = 25
                udtAccess.Depth = 12
                udtAccess.Width = 2

            Case "Bow Tie"
                udtAccess.Width = 3
            Case "Tied Bow Tie"
                udtAccess.Width = 3
            Case "Cummerbund"
                udtAccess.Width = 5
                udtAccess.Length = 30
            Case "Booties"
                udtAccess.Length = 6
            Case "Scalloped Purse"
                udtAccess.Height = 10
                udtAccess.Width = 12
            Case "Bow Top Bag"
                udtAccess.Height = 9
                udtAccess.Width = 16
            Case "Gathered Clutch"
                udtAccess.Height = 6
                udtAccess.Width = 10
                udtAccess.Depth = 2
            Case "Reticule"
                udtAccess.Height = 8
                udtAccess.Circum = 15
            Case "Clam Shell Purse"
                udtAccess.Height = 7
                udtAccess.Width = 3
            Case "Ruffle Tie"
                udtAccess.Width = 3
                udtAccess.Circum = 15
            Case "Garment Bag"
                udtAccess.Height = 30
                udtAccess.Width = 18
                udtAccess.Depth = 4
            Case "Bottle Carrier"
                udtAccess.Circum = 9
                udtAccess.Height = 8
            Case "Gadget Case"
                udtAccess.Height = 5
                udtAccess.Width = 4
                udtAccess.Depth = 2
            Case "Armband Case"
                udtAccess.Height = 5
                udtAccess.Width = 4
                udtAccess.Depth = 0.5
                udtAccess.Circum = 12
                udtAccess.OpenWidth = 3
                udtAccess.OpenHeight = 4
            Case "Hand Warmer"
                udtAccess.Height = 7
                udtAccess.Width = 12
            Case "Thumbed Mitts"
                udtAccess.Length = 12
                udtAccess.Circum = 8
            Case "Locker Caddy"
                udtAccess.Height = 36
                udtAccess.Width = 18
            Case "Bib"
                udtAccess.Circum = 6
                udtAccess.Length = 6
                udtAccess.Width = 5
            Case "Diaper Stacker"
                udtAccess.Height = 30
                udtAccess.Depth = 12
                udtAccess.Width = 15
            Case "Disposal Cover"
                udtAccess.Height = 25
                udtAccess.Diameter = 15
            Case "Changing Pad"
                udtAccess.Length = 25
                udtAccess.Width = 15
            Case "Car Seat Cover"
                udtAccess.Length = 25
                udtAccess.Width = 15
                udtAccess.Depth = 4
                udtAccess.Diameter = 6
            Case "Portable High Chair"
                udtAccess.Length = 38
                udtAccess.Width = 16
            Case "Diaper/Diaper Cover"
                udtAccess.Length = 20
                udtAccess.Width = 18
            Case "Diaper Bag"
                udtAccess.Height = 8
                udtAccess.Depth = 4
                udtAccess.Width = 12
        End Select
    End Sub
    ''' <summary>
    ''' This sets the same style-to-measurement table as EnableAccessories, but without touching
    ''' any control. The two lists must be changed together, or the summary will list different
    ''' measurements from the design screen.
    ''' </summary>
    Friend Sub EnableAccessoriesForSummary()
        ' ******************************************************************************************
        ' DETERMINES ACCESSORY MEASUREMENTS FOR DISPLAY ON SUMMARY FORM
        ' ******************************************************************************************
        'Default All components to False (not visible when calling Summary form)
        udtAccess.bLength = False
        udtAccess.bWidth = False
        udtAccess.bDepth = False
        udtAccess.bHeight = False
        udtAccess.bDiameter = False
        udtAccess.bCircum = False
        udtAccess.bOpenHeight = False
        udtAccess.bOpenWidth = False
        Select Case udtStyleText.UStyle
            Case "Sun Hat"
                udtAccess.bCircum = True
                udtAccess.bDepth = True
                udtAccess.bHeight = True
            Case "Bonnet"
                udtAccess.bDepth = True
                udtAccess.bHeight = True
                udtAccess.bWidth = True
            Case "Winter Hat"
                udtAccess.bCircum = True
                udtAccess.bDepth = True
            Case "Bow Tie"
                udtAccess.bWidth = True
            Case "Tied Bow Tie"
                udtAccess.bWidth = True
            Case "Cummerbund"
                udtAccess.bLength = True
                udtAccess.bWidth = True
            Case "Booties"
                udtAccess.bLength = True
            Case "Scalloped Purse"
                udtAccess.bHeight = True
                udtAccess.bWidth = True
            Case "Bow Top Bag"
                udtAccess.bHeight = True
                udtAccess.bWidth = True
            Case "Ruffle Tie"
                udtAccess.bWidth = True
                udtAccess.bCircum = True
            Case "Hand Warmer"
                udtAccess.bHeight = True
                udtAccess.bWidth = True
            Case "Gadget Case"
                udtAccess.bHeight = True
                udtAccess.bWidth = True
                udtAccess.bDepth = True
            Case "Bottle Carrier"
                udtAccess.bCircum = True
                udtAccess.bHeight = True
            Case "Locker Caddy"
                udtAccess.bHeight = True
                udtAccess.bWidth = True
            Case "Bib"
                udtAccess.bLength = True
                udtAccess.bWidth = True
                udtAccess.bCircum = True
            Case "Diaper Stacker"
                udtAccess.bHeight = True
                udtAccess.bDepth = True
                udtAccess.bWidth = True
            Case "Disposal Cover"
                udtAccess.bHeight = True
                udtAccess.bDiameter = True
            Case "Changing Pad"
                udtAccess.bLength = True
                udtAccess.bWidth = True
            Case "Car Seat Cover"
                udtAccess.bDepth = True
                udtAccess.bLength = True
                udtAccess.bWidth = True
                udtAccess.bDiameter = True
            Case "Portable High Chair"
                udtAccess.bLength = True
                udtAccess.bWidth = True
            Case "Diaper/Diaper Cover"
                udtAccess.bLength = True
                udtAccess.bWidth = True
            Case "Diaper Bag"
                udtAccess.bHeight = True
                udtAccess.bDepth = True
                udtAccess.bWidth = True
        End Select
    End Sub


    ''' <summary>
    ''' Crotch width and the center front and back extensions are reset on every call. A style
    ''' text that matches none of the cases leaves every other control as it was.
    ''' </summary>
    Friend Sub EnableSloperControls()
        'START EACH TIME WITH LENGTH OPTION SET TO DEFAULT AND ALL OPTIONS AVAILABLE

        cmbCrotchWidth.Enabled = False
        udtSetting.CfExtension = 0 ' Default
        udtSetting.CbExtension = 0  ' Default
        Select Case udtStyleText.UStyle

            ' This text must match exactly the UStyle text ResetStructures assigns for garment
            ' type 1 and the names ResetSloperStyles selects on.
            Case "Fitting Top" ' Style name for bodice Sloper, translated to German in appropriate language file
                EnableFrontWaistDarts(False)
                EnableBackWaistDarts(False)
                AllFormSettings.EnableArmShape(True)
                AllFormSettings.EnableCrotchShape(False)
                cmbFNeckDepth.Enabled = True
                cmbBNeckDepth.Enabled = True
                cmbNeckWidth.Enabled = True
                cmbNeckPoint.Enabled = True
                cmbFDartPosition.Enabled = False
                cmbBDartPosition.Enabled = False
                cmbFLDartLength.Enabled = False
                cmbBLDartLength.Enabled = False
                cmbShoulderLength.Enabled = True
                cmbShoulderHeight.Enabled = True
                cmbSideArmPoint.Enabled = True
                cmbArmhole.Enabled = True
                cmbChestEase.Enabled = True
                cmbCrotchEase.Enabled = False
                chkWildCut.Enabled = False

                cmbSsMove.Enabled = False
                cmbCfDrop.Enabled = False
                cmbCbDrop.Enabled = False
                cmbSsDrop.Enabled = False
                cmbFCrotchExt.Enabled = False
                cmbBCrotchExt.Enabled = False
                cmbHipShape.Enabled = False
                cmbHipDepth.Enabled = False
                cmbLowWaist.Enabled = False

            Case "Fitting Leotard" ' Style Name for a Playsuit Sloper
                EnableFrontWaistDarts(False)
                EnableBackWaistDarts(False)
                AllFormSettings.EnableArmShape(False)
                AllFormSettings.EnableCrotchShape(False)
                ' Only the leotard enables crotch width.
                cmbCrotchWidth.Enabled = True
                cmbFNeckDepth.Enabled = True
                cmbBNeckDepth.Enabled = True
                cmbNeckWidth.Enabled = True
                cmbNeckPoint.Enabled = True
                cmbFDartPosition.Enabled = False
                cmbBDartPosition.Enabled = False
                cmbFLDartLength.Enabled = False
                cmbBLDartLength.Enabled = False
                cmbShoulderHeight.Enabled = True

                cmbShoulderLength.Enabled = True
                ' Side arm point is disabled for the leotard, so its box and its setting are
                ' both forced to 0 rather than keeping a value that cannot be edited.
                cmbSideArmPoint.Enabled = False
                cmbArmhole.Enabled = True
                cmbSideArmPoint.Text = "0"
                udtSetting.SideArmPoint = 0
                cmbChestEase.Enabled = True

                cmbCrotchEase.Enabled = False
                chkWildCut.Enabled = False
                cmbSsMove.Enabled = False
                cmbCfDrop.Enabled = False
                cmbCbDrop.Enabled = False
                cmbSsDrop.Enabled = False
                cmbFCrotchExt.Enabled = False
                cmbBCrotchExt.Enabled = False
                cmbHipShape.Enabled = False
                cmbLowWaist.Enabled = False
                cmbHipDepth.Enabled = False
            Case "Fitting Skirt"  ' Style name for a skirt Sloper
                ' Skirt and pants enable front and back waist darts, while top and leotard
                ' disable them.
                EnableFrontWaistDarts(True)
                EnableBackWaistDarts(True)
                AllFormSettings.EnableArmShape(False)
                AllFormSettings.EnableCrotchShape(False)
                cmbCrotchEase.Enabled = False
                chkWildCut.Enabled = False

                cmbFNeckDepth.Enabled = False
                cmbBNeckDepth.Enabled = False
                cmbNeckWidth.Enabled = False
                cmbNeckPoint.Enabled = False
                cmbFDartPosition.Enabled = True
                cmbBDartPosition.Enabled = True
                cmbFLDartLength.Enabled = True
                cmbBLDartLength.Enabled = True
                cmbShoulderHeight.Enabled = False
                cmbShoulderLength.Enabled = False
                cmbSideArmPoint.Enabled = False
                cmbArmhole.Enabled = False
                cmbChestEase.Enabled = False

                cmbSsMove.Enabled = True
                cmbCfDrop.Enabled = True
                cmbCbDrop.Enabled = True
                cmbSsDrop.Enabled = True
                cmbFCrotchExt.Enabled = False
                cmbBCrotchExt.Enabled = False
                cmbHipShape.Enabled = False
                cmbLowWaist.Enabled = True
                cmbHipDepth.Enabled = True
            Case "Fitting Pants" 'Style name for pants Sloper
                EnableFrontWaistDarts(True)
                EnableBackWaistDarts(True)
                AllFormSettings.EnableArmShape(False)
                AllFormSettings.EnableCrotchShape(True)
                cmbCrotchEase.Enabled = True
                chkWildCut.Enabled = True
                cmbSsMove.Enabled = True
                cmbCfDrop.Enabled = True
                cmbCbDrop.Enabled = True
                cmbSsDrop.Enabled = True
                cmbFCrotchExt.Enabled = True
                cmbBCrotchExt.Enabled = True
                cmbHipShape.Enabled = True
                cmbLowWaist.Enabled = True
                cmbHipDepth.Enabled = True
                cmbFNeckDepth.Enabled = False
                cmbBNeckDepth.Enabled = False
                cmbNeckWidth.Enabled = False
                cmbNeckPoint.Enabled = False
                cmbFDartPosition.Enabled = True
                cmbBDartPosition.Enabled = True
                cmbFLDartLength.Enabled = True
                cmbBLDartLength.Enabled = True
                cmbShoulderHeight.Enabled = False
                cmbShoulderLength.Enabled = False
                cmbSideArmPoint.Enabled = False
                cmbArmhole.Enabled = False
                cmbChestEase.Enabled = False

        End Select

    End Sub

    ''' <summary>
    ''' Code fields in udtStyle and their text in udtStyleText are reset as pairs and must name
    ''' the same choice, for example UStyle 1 with "Classic". The garment-type overrides at the
    ''' end run after these defaults, so they take precedence.
    ''' </summary>
    Friend Sub ResetStructures()
        ' ******************************************************************************************
        ' Sub ResetStructures - Resets most structures prior to using a group or loading a style
        ' ******************************************************************************************
        '   Generates: None
        '   Modules required:   None
        Try
            ' These flags and cap values are cleared on every call, including while a style is
            ' loading.
            gbFlareCf = False
            gbArmholeFlag = False
            gbNeckFlag = False
            gbCrotchToolFlag = False
            gdCapDiff = 0 'RESET
            gdBCapDiff = 0 'RESET
            udtSetting.SleeveCapEase = 0 'RESET
            gdBicepArmDrop = 0 'RESET
            gdCapIncrement = 0 'RESET
            udtSetting.SSMove = 0 'RESET SETTINGS
            udtSetting.CfDrop = 0 'RESET SETTINGS
            udtSetting.CbDrop = 0 'RESET SETTINGS
            udtSetting.SsDrop = 0 'RESET SETTINGS
            udtSetting.FCrotchHeight = 0 'RESET SETTINGS
            udtSetting.BCrotchHeight = 0 'RESET SETTINGS
            udtSetting.FCrotchWidth = 0 'RESET SETTINGS
            udtSetting.BCrotchWidth = 0 'RESET SETTINGS
            udtSetting.FCrotchExt = 0 'RESET SETTINGS
            udtSetting.BCrotchExt = 0 'RESET SETTINGS
            giArmPieceType = PieceType.FRONT
            giNeckPieceType = PieceType.FRONT
            giPantPieceType = PieceType.FRONT
            udtStyle.UStyle = 1 '"Classic"
            udtStyle.LStyle = 1 '"Classic"
            udtStyle.LWaist = 1 '"Waistband"
            udtStyle.FNeckline = 1 '"Jewel"
            udtStyle.BNeckline = 1 '"Jewel"
            udtStyle.FDarts = 0 '"No Darts"
            udtStyle.BDarts = 0 '"No Darts"
            udtStyle.LDarts = 1 '"Darts"
            udtStyle.FWaistStyle = 1 '"Straight"
            udtStyle.BWaistStyle = 1 '"Straight"
            udtStyle.NumFTorsoDarts = 0 '"No Darts"
            udtStyle.NumBTorsoDarts = 0 '"No Darts"
            udtStyle.NumFWaistDarts = 1
            udtStyle.NumBWaistDarts = 1
            udtStyle.UYoke = 0 '"No Yoke"
            udtStyle.LYoke = 0 '"Straight"
            udtStyle.YokeSeam = 1 '"Armhole"
            udtStyle.YokeStyle = 1 '"Straight"
            udtStyle.FYoke = False
            udtStyle.BYoke = False
            udtStyle.CollarStyleLine = 1 '"Straight"
            udtStyle.CollarStyle = 0 '"No Collar"
            udtStyle.CollarRollType = 3 '"Roll"
            udtStyle.ShawlType = 1 '"Standard"
            udtStyle.NotchShape = 1 '"Straight"
            udtStyle.LapelStyle = 1 '"Traditional"
            udtStyle.LapelShape = 1 '"Straight"
            udtStyle.Lining = 1 '"Facings Only"
            udtStyle.CollarBand = False
            udtStyle.SleeveStyle = 0 '"No Sleeve"
            udtStyle.SleeveCuff = 0 '"No Cuff"
            udtStyle.SleevePlacket = 0 '"No Placket"
            udtStyle.SleeveHemShape = 1 '"Straight"
            udtStyle.SleeveGodetStyle = 1 '"Triangle"
            udtStyle.SleevePleat = 1 '"Vertical"
            udtStyle.SleeveSeam = 1 '"Tapered"
            udtStyle.RaglanStyle = 1 '"One Piece"
            udtStyle.ArmholeType = 1 '"1/4 Width"
            udtStyle.PeplumStyle = 1 '"Straight"
            udtStyle.KimonoStyle = 1 '"Rounded"
            udtStyle.DartStyle = 1 '"Tapered"
            udtStyle.SkirtWrapShape = 1 '"Straight"
            udtStyle.MidriffStyle = 1 '"Straight"
            udtStyle.CbBackStyle = 1 '"Straight"
            udtStyle.Styleline = 1 '"None"
            udtStyle.InsetPleats = 1 '"Side Panel"
            udtStyle.NumGores = 1 '"6 Gore"
            udtStyle.NumTiers = 1 '"3 Tiers"
            udtStyle.SkirtFlounce = 1 '"Circular"
            udtStyle.StrapStyle = 1
            udtStyle.CircleType = 1
            udtStyle.HemlineSweep = 1
            udtStyle.HemlineTreatment = 0
            udtStyle.HemShape = 1
            udtStyle.GodetStyle = 1
            udtStyle.FWaistPleats = False
            udtStyle.BWaistPleats = False
            udtStyle.BeltedFront = False
            udtStyle.BeltedBack = False
            udtStyle.CFBoxPleat = False
            udtStyle.CbBoxPleat = False
            udtStyle.SsBoxPleat = False
            udtStyle.FKickPleat = False
            udtStyle.BKickPleat = False
            udtStyle.BeltLoops = False
            udtStyle.SkortPanel = False
            udtStyle.LPocket = 0
            udtStyle.Pocket1 = 0
            udtStyle.Pocket2 = 0
            udtStyle.Pocket3 = 0
            udtStyle.Pocket4 = 0
            udtStyle.Pocket5 = 0
            udtStyle.Pocket6 = 0
            udtStyle.Pocket7 = 0
            udtStyle.Pocket8 = 0
            udtStyle.TrainStyle = 0
            udtStyle.TrainHemline = 1
            udtStyle.TrainWaist = 1
            udtStyle.LeotardLegStyle = 1
            udtStyle.PantLegStyle = 1
            udtStyle.PantsHemline = 0
            udtStyle.CrotchCut = 1
            udtStyle.WildCut = False
            udtStyle.SleeveDetachable = False
            udtStyle.SleeveGusset = False
            udtStyle.PantGusset = False
            udtStyle.KneePleat = False
            udtStyle.ShoulderPlacket = False
            udtSetting.StretchType = 0 'No stretch
            ' While a style is loading, the view file names, notes, swatch and fabric
            ' description are kept; everything else in this method is still reset.
            If Not gbLoadStyle Then
                ResetStyleName(True)
                udtStyle.FrontView = ""     'Erase graphic file names and notes
                udtStyle.SideView = ""      'Erase graphic file names and notes
                udtStyle.BackView = ""      'Erase graphic file names and notes
                udtStyle.Notes = ""         'Erase graphic file names and notes
                udtLayout.Swatch = ""       'Erase graphic file names and notes
                udtLayout.FabricDesc = ""   'Erase graphic file names and notes

            End If
            ' These text defaults run after the guarded block, so they replace any text
            ' ResetStyleName set.
            udtStyleText.UStyle = "Classic"
            udtStyleText.LStyle = "Classic"
            udtStyleText.UClosure = "Single Breasted"
            udtStyleText.FNeckline = "Jewel"
            udtStyleText.BNeckline = "Jewel"
            udtStyleText.FDarts = "No Darts"
            udtStyleText.BDarts = "No Darts"
            udtStyleText.LDarts = "Darts"
            udtStyleText.LWaistline = "Waistband"
            udtStyleText.CollarStyle = "No Collar"
            udtStyleText.CollarRollType = "Roll"
            udtStyleText.CollarStyleLine = "Straight"
            udtStyleText.ShawlType = "Standard"
            udtStyleText.NotchShape = "Straight"
            udtStyleText.LapelStyle = "Traditional"
            udtStyleText.LapelShape = "Straight"
            udtStyleText.Lining = "Facings Only"
            udtStyleText.SleeveStyle = "No Sleeve"
            udtStyleText.SleeveLenOption = "Wrist"
            udtStyleText.SleeveCuff = "No Cuff"
            udtStyleText.SleeveGodetStyle = "Triangle"
            udtStyleText.SleevePlacket = "No Placket"
            udtStyleText.SleeveHemShape = "Straight"
            udtStyleText.SleeveSeam = "Tapered"
            udtStyleText.SleevePleat = "Vertical"
            udtStyleText.RaglanStyle = "One Piece"
            udtStyleText.LPocket = "No Pocket"
            udtStyleText.Pocket1 = "No Pocket"
            udtStyleText.Pocket2 = "No Pocket"
            udtStyleText.Pocket3 = "No Pocket"
            udtStyleText.Pocket4 = "No Pocket"
            udtStyleText.Pocket5 = "No Flap"
            udtStyleText.Pocket6 = "No Flap"
            udtStyleText.Pocket7 = "No Flap"
            udtStyleText.Pocket8 = "No Flap"
            udtStyleText.MidriffStyle = "Straight"
            udtStyleText.GodetStyle = "Triangle"
            udtStyleText.HemShape = "Straight"
            udtStyleText.BHemShape = "Straight"
            udtStyleText.FWaistStyle = "Straight"
            udtStyleText.BWaistStyle = "Straight"
            udtStyleText.HemlineSweep = "Straight"
            udtStyleText.HemlineTreatment = "None"
            udtStyleText.PeplumStyle = "Straight"
            udtStyleText.KimonoStyle = "Rounded"
            udtStyleText.CbBackStyle = "Straight"
            udtStyleText.UYoke = "No Yoke"
            udtStyleText.LYoke = "Straight"
            udtStyleText.YokeSeam = "Armhole"
            udtStyleText.YokeStyle = "Straight"
            udtStyleText.TrainStyle = "No Train"
            udtStyleText.TrainWaist = "Fitted"
            udtStyleText.TrainHemline = "Straight"
            udtStyleText.SkirtWrapShape = "Straight"
            udtStyleText.InsetPleats = "Side Panel"
            udtStyleText.NumGores = "6 Gore"
            udtStyleText.NumTiers = "3 Tiers"
            udtStyleText.SkirtFlounce = "Circular"
            udtStyleText.CircleType = "Full"
            udtStyleText.PantLegStyle = "Slim Cut"
            udtStyleText.PantsHemline = "None"
            udtStyleText.CrotchCut = "Slack Cut"
            udtStyleText.LeotardLegStyle = "Hip Cut"
            udtStyleText.StretchFactor = "No Stretch"
            ' Garment types without a case here fall to Case Else.
            Select Case giGarmentType
                Case 1
                    udtSetting.FinLength = udtDefault.SheathShortLen
                    udtStyle.WaistFit = 3
                    udtStyleText.WaistFit = "Unfitted"
                    ' ResetSloperStyles and EnableSloperControls match on this exact text.
                    udtStyleText.UStyle = "Fitting Top"
                    udtStyleText.BDarts = "None"
                    udtStyle.ULength = 1
                    udtStyleText.ULength = "Waist Length"
                    udtStyle.UClosure = 0                            ' Fitting top has no closure,
                    udtStyleText.UClosure = "No Closure"
                    udtStyle.BClosure = 1  ' but is not sewn together at the center back, therefore has a back zipper.
                    udtStyleText.BClosure = "Back Zipper"
                    udtStyle.LClosure = 4
                    udtStyleText.LClosure = "Back Zipper"
                    udtStyle.SleeveStyle = 2
                    udtStyle.ArmholeType = 1
                Case 3  '   Sloper - Skirt
                    udtStyle.UClosure = 0
                    udtStyleText.UClosure = "No Closure"
                    udtStyle.BClosure = 1
                    udtStyleText.BClosure = "Back Zipper"
                    udtStyle.LClosure = 0
                    udtStyleText.LClosure = "No Closure"
                    udtStyle.ULength = 1
                    udtStyleText.ULength = "Waist Length"
                    udtStyle.WaistFit = 3
                    udtStyleText.WaistFit = "Unfitted"
                ' Types 6 and 8 set only the lower closure, length and waist fit here; the
                ' upper and back closure text keeps the general defaults above.
                Case 6, 8  ' Sloper - Leotard, Playsuit
                    udtStyle.LClosure = 4                            ' Leotard has two pieces sewn together at the CB.
                    udtStyleText.LClosure = "Back Zipper"    ' The CF and CB are cut as one style line.
                    udtStyle.ULength = 0
                    udtStyleText.ULength = "No Waistline"
                    udtStyle.WaistFit = 1
                    udtStyleText.WaistFit = "Fitted"
                Case 5 ' Sloper - Pants
                    udtStyle.UClosure = 1                             ' Single Breasted Closure
                    udtStyleText.UClosure = "Single Breasted"     ' Single Breasted Closure
                    udtStyle.BClosure = 0                             ' No Back Closure, but back fly is cut
                    udtStyleText.BClosure = "No Closure"    ' as part of the pants, so back closure is set to NO_CLOS and zipper set to BACK_ZIP
                    udtStyle.LClosure = 1                             ' L Closure is used for Fly
                    udtStyleText.LClosure = "Single Breasted"     ' Fly is at CF, so the closure is set to S_B
                    udtStyle.ULength = 0                              ' Pants have no upper garment, so the length
                    udtStyleText.ULength = "No Waistline"    ' is set to NO_LEN.
                    udtStyle.WaistFit = 3
                    udtStyleText.WaistFit = "Unfitted"
                    udtStyle.PantLenOption = 5
                    udtStyleText.PantLenOption = "Pant"
                    udtStyle.PantLegStyle = 1
                    udtStyleText.PantLegStyle = "Slim Cut"
                ' Pant Leg Style and Pant Length Option 
                Case 13, 14
                    ' Only codes are set for closure, length and fit here; the text fields
                    ' further down hold the matching defaults.
                    udtStyle.UClosure = 0                               ' No Opening, no Closure
                    udtStyle.LClosure = 0                               '
                    udtStyle.ULength = 0                                ' No Waistline
                    udtStyle.WaistFit = 3                               ' Unfitted
                    udtStyle.ArmholeType = 1                            ' Armhole
                    udtSetting.CollarPoint = 2                          ' Collar Point
                    udtSetting.CollarSpread = 2                         ' Collar Spread
                    ' FinLength is taken from HipDepth before the clamp further down, so it
                    ' keeps the unclamped value. CInt rounds halves to the nearest even
                    ' number, so a HipDepth of 8.5 gives 8 and 9.5 gives 10.
                    udtSetting.FinLength = CInt(udtSetting.HipDepth)
                    udtSetting.SkirtFinLength = CInt(udtSetting.KneeDepth)      '   Used for Waist Length on skirt
                    udtStyle.LappedShoulder = False                     ' Armhole Shoulder Type
                    udtSetting.PantPanelWidth = 2                       ' Ease for InseamToSS slope
                    udtStyleText.UStyle = "Shirt"                       ' Default Style Name
                    udtStyleText.UClosure = "No Closure"            ' Default Upper Closure
                    udtStyleText.LClosure = "No Closure"            ' Default Lower Closure
                    udtStyleText.FDarts = "No Style Line"           ' Default Dart Option
                    udtStyleText.WaistFit = "Unfitted"              ' Default Waist Fit
                    udtStyleText.ULength = "Waist Length"           ' Default Length
                    udtStyleText.LStyle = "Gathered"                ' Default Lower Pant Style
                    udtStyleText.InsetPleats = "Sideseam"           ' Default Pleats
                    ' HipDepth may be at most two less than the crotch depth. With
                    ' gdCrotchDepth 10, a HipDepth of 9 becomes 8, while 7.5 stays as it is.
                    If udtSetting.HipDepth > (gdCrotchDepth - 2) Then udtSetting.HipDepth = gdCrotchDepth - 2 ' Sets a Minimum funnel length
                    ' The pants finished length may be at most the sideseam minus the crotch
                    ' depth, stored as a whole number. With gdSideseam 40 and gdCrotchDepth 10
                    ' the limit is 30, so 32 becomes 30 and 28 stays.
                    If udtSetting.PantsFinLength > (gdSideseam - gdCrotchDepth) Then udtSetting.PantsFinLength = CInt(gdSideseam - gdCrotchDepth)
                    'UPDATE DISPLAYED VALUES
                    If Not cmbPantLength Is Nothing Then
                        ' The clamped length is stored whether or not cmbPantLength exists;
                        ' only the display waits for the box. The box shows the length times
                        ' dUnits as a whole number.
                        cmbPantLength.Text = CInt(udtSetting.PantsFinLength * udtGlobal.dUnits).ToString
                    End If
                ' Sloper - Maillot
                Case 12
                    udtStyle.UStyle = 1
                    udtStyle.LStyle = 1
                    udtStyle.BodiceStyle = 1
                    udtStyle.Styleline = 1
                    udtStyle.UClosure = 0
                    udtStyle.BClosure = 0
                    udtStyle.LClosure = 0
                    udtStyle.FNeckline = 2
                    udtStyle.BNeckline = 2
                    udtSetting.StrapWidth = 1
                    udtSetting.NeckWidth = 2
                    udtStyleText.UStyle = "Maillot"
                    udtStyleText.LStyle = "Briefs"
                    udtStyleText.Styleline = "None"
                    udtStyleText.BodiceStyle = "Tank"
                    udtStyleText.UClosure = "No Closure"
                    udtStyleText.BClosure = "No Closure"
                    udtStyleText.LClosure = "No Closure"
                    udtStyleText.FNeckline = "Scoop"
                    udtStyleText.BNeckline = "Scoop"
                Case 9
                    udtStyle.UStyle = 1
                    udtStyleText.UStyle = "Sun Hat" ' Default Style Name
                    ' udtStyleText.UStyle is set to "Sun Hat" on the line above because
                    ' AccessoriesFactorySettings picks its defaults from that text. If the two
                    ' lines were swapped, the sizes of the previous style text would be
                    ' applied, or none at all.
                    AccessoriesFactorySettings()
                Case Else       ' Initialize structures that are used globally for most garment types
                    udtStyle.UClosure = 1                             ' Single Breasted Closure
                    udtStyleText.UClosure = "Single Breasted"     ' Single Breasted Closure
                    udtStyle.BClosure = 0                             ' No Back Closure
                    udtStyleText.BClosure = "No Closure"
                    udtStyle.LClosure = 1
                    udtStyleText.LClosure = "Single Breasted"
                    udtStyle.ULength = 0
                    udtStyleText.ULength = "No Waistline"
                    udtStyle.WaistFit = 3
                    udtStyleText.WaistFit = "Unfitted"
            End Select
        Catch Ex As Exception
            Dim s As String = Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(s, Ex)
        End Try
    End Sub
    ''' <summary>
    ''' The fixed defaults of each fitting style below run even while a style is loading; only
    ''' ResetStyleName is skipped then. Skirt and pants set only waist fit, lower closure, lower
    ''' style, hem sweep and waistband, so length and upper closures keep whatever they held
    ''' before.
    ''' </summary>
    Friend Sub ResetSloperStyles()
        ' ******************************************************************************************
        ' Name:     ResetSloperStyles
        ' ******************************************************************************************

        If Not gbLoadStyle Then
            ResetStyleName(True) 'Sets structures back to group default values
        End If

        Select Case udtStyleText.UStyle
            Case "Fitting Top"
                udtStyle.ULength = 1                ' Waist length
                udtStyleText.ULength = "Waist Length"
                udtStyle.WaistFit = 3               ' Unfitted
                udtStyleText.WaistFit = "Unfitted"
                udtStyle.UClosure = 0               ' No Closure
                udtStyleText.UClosure = "No Closure"
                udtStyle.BClosure = 1
                udtStyleText.BClosure = "Back Zipper"
                udtStyle.LClosure = 0               ' No Closure
                udtStyleText.LClosure = "No Closure"
                udtStyle.FDarts = 0
                udtStyle.BDarts = 0
                udtStyleText.FDarts = "No Darts"
                udtStyle.NumFTorsoDarts = 0
                udtStyle.NumBTorsoDarts = 0
                udtStyle.FNeckline = 1
                udtStyle.BNeckline = 1
                udtStyle.HemShape = 1
                udtStyleText.HemShape = "Straight"
                udtStyleText.FNeckline = "Jewel"
                udtStyleText.BNeckline = "Jewel"
                udtStyle.LStyle = 1
                udtStyleText.LStyle = "Darted"
                udtStyle.HemlineSweep = 1
                udtStyleText.HemlineSweep = "Straight"
                udtSetting.FinLength = udtDefault.SheathShortLen
                udtStyle.ArmholeType = 1
                udtStyle.SleeveStyle = 2    ' Set in Sleeve
                udtStyleText.SleeveStyle = "Set In"
                udtStyle.SleeveSeam = 1                       ' Tapered
                udtStyleText.SleeveSeam = "Tapered"
                udtStyle.SleeveHemShape = 1                   'Straight Sleeve
                udtStyleText.SleeveHemShape = "Straight"
            Case "Fitting Leotard"
                udtStyle.ULength = 1                ' Waist length
                udtStyleText.ULength = "Waist Length"
                udtStyle.WaistFit = 3               ' Unfitted
                udtStyleText.WaistFit = "Unfitted"
                udtStyle.UClosure = 0               ' No Closure,
                udtStyleText.UClosure = "No Closure"
                udtStyle.BClosure = 1  ' but is not sewn together at the center back, therefore has a back zipper.
                udtStyleText.BClosure = "Back Zipper"
                udtStyle.LClosure = 4
                udtStyleText.LClosure = "Back Zipper"

                udtStyle.FDarts = 0
                udtStyle.BDarts = 0
                udtStyleText.FDarts = "No Darts"
                udtStyle.FNeckline = 1
                udtStyle.BNeckline = 1
                udtStyleText.FNeckline = "Jewel"
                udtStyleText.BNeckline = "Jewel"
                udtStyle.HemShape = 1
                udtStyleText.HemShape = "Straight"
                udtStyle.LStyle = 1
                udtStyleText.LStyle = "Darted"
                udtStyle.HemlineSweep = 1
                udtStyleText.HemlineSweep = "Straight"
                udtStyle.LeotardLegStyle = 1
                udtStyleText.LeotardLegStyle = "Hip Cut"

                udtSetting.FinLength = udtDefault.SheathShortLen
                ' The leotard uses armhole type 3, while the fitting top uses type 1.
                udtStyle.ArmholeType = 3
                udtStyle.SleeveStyle = 2
                udtStyleText.SleeveStyle = "Set In"    ' Set In Sleeve
                udtStyle.SleeveSeam = 1                       ' Tapered
                udtStyleText.SleeveSeam = "Tapered"
                udtStyle.SleeveHemShape = 1                   'Straight Sleeve
                udtStyleText.SleeveHemShape = "Straight"
            Case "Fitting Skirt"
                udtStyle.WaistFit = 1 ' Fitted Waist
                udtStyleText.WaistFit = "Fitted"  ' Fitted Waist
                udtStyle.LClosure = 4 ' Back Zipper Closure
                udtStyleText.LClosure = "Back Zipper" ' Back Zipper Closure
                udtStyle.LStyle = 1 ' Straight Skirt
                udtStyleText.LStyle = "Skirt" ' straight Skirt
                udtStyle.HemlineSweep = 1   'ALWAYS STRAIGHT
                udtStyleText.HemlineSweep = "Straight"
                udtSetting.WaistbandWidth = 1.5  ' Width of Waistband
                udtSetting.FinLength = udtDefault.SkirtKneeLen  ' Skirts end above the knee
            Case "Fitting Pants"
                udtStyle.WaistFit = 1    ' Fitted Waist
                udtStyleText.WaistFit = "Fitted"    ' Fitted Waist
                udtStyle.LClosure = 4    ' Back Zipper Closure
                udtStyleText.LClosure = "Back Zipper"    ' Back Zipper Closure
                udtStyle.LStyle = 1 ' Classic
                udtStyleText.LStyle = "Classic"    ' Classic
                udtStyle.PantLegStyle = 1 ' Slim Cut - no elastic band is sewn in the leg
                udtStyleText.PantLegStyle = "Slim Cut" ' Slim Cut - no elastic band is sewn in the leg
                udtSetting.WaistbandWidth = 1.5      ' Width of Waistband
        End Select
    End Sub
End Module
