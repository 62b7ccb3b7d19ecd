''' <summary>
''' Keeps a form's collar controls in step with the shared style state in udtStyle, udtStyleText and
''' udtSetting. It fills and enables the collar style list, enables only the width, band, lapel,
''' notch, roll, closure and lining controls that the current collar style uses, and resets choices
''' that no longer fit. EnableCollarsTab is the entry point: it loads the list, runs
''' SetCollarStyles, applies SetLiningOptions for garment type 4, and then shows the collar width.
''' SetCollarStyles disables everything through EnableCollarSettings(False) and then re-enables
''' controls case by case, so the order of its steps decides which state wins. It raises
''' gbSetCollars for the length of its pass, and while that flag is set LoadCollarsListBox does not
''' rebuild the list items; most procedures report exceptions through GeneralError instead of
''' rethrowing them.
''' </summary>
Module modCollarsNavigation

    ''' <summary>
    ''' Shows the collar options. The list is loaded here, before SetCollarStyles raises
    ''' gbSetCollars; LoadCollarsListBox does not rebuild the items while that flag is set. This
    ''' procedure has no error handler, so an exception from SetLiningOptions, which has none
    ''' either, reaches the caller.
    ''' </summary>
    Friend Sub EnableCollarsTab()

        LoadCollarsListBox()
        SetCollarStyles()
        ' Lining is decided after the collar pass. For garment type 4, the enabled state of
        ' LiningBtns(1) and (2) that remains is the one SetLiningOptions sets, even where a collar
        ' case set it first.
        If giGarmentType = 4 Then SetLiningOptions()

        ' A zero width is replaced with udtDefault.CollarWidth in the stored setting itself, not
        ' only in the box, so later readers of udtSetting see the default as well.
        If udtSetting.CollarWidth = 0 Then
            udtSetting.CollarWidth = udtDefault.CollarWidth
        End If

        ' The stored width is scaled by dUnits and rounded to RoundUnits decimals for display. For
        ' example, a width of 3 with dUnits 2.54 and RoundUnits 1 shows 7.6, rounded from 7.62.
        cmbCollar.Text = Math.Round(udtSetting.CollarWidth * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString

    End Sub

    ''' <summary>
    ''' Applies the rules of the current udtStyle.CollarStyle to the form in a fixed order. It
    ''' refreshes closures from the style, disables every collar control, recomputes width and band,
    ''' and adjusts by front neckline. It then enables controls per collar style and handles pleats,
    ''' the back neckline, back closure 4 and a final front-neckline override. Later steps can undo
    ''' earlier ones, so moving a block changes the result.
    ''' </summary>
    Friend Sub SetCollarStyles()

        Try
            ' Raised for the whole pass. While it is True, LoadCollarsListBox leaves the collar
            ' list items untouched and changes only their enabled state and selection.
            gbSetCollars = True

            ' Closure buttons are rebuilt from the style before the collar cases run. The cases
            ' below then switch individual closure buttons off on top of that fresh state, not on
            ' top of whatever a previous collar left.
            If Not gbSetFrontClosure Then EnableFrontClosuresByStyle()
            If Not gbSetBackClosure Then EnableBackClosuresByStyle()

            ' Every collar control starts disabled and the band is cleared here. Each case of the
            ' collar Select below enables only what its style uses. Case 42 relies on this order,
            ' because it sets CollarBand back to True after this call cleared it.
            EnableCollarSettings(False)

            ChangeCollarWidth()
            ChangeCollarBand()

            ' Stays False unless collar style 26, 27 or 28 sets it. It then drives the four roll
            ' buttons and, for style 26, the notch-style buttons.
            Dim bEnableRoll As Boolean
            ' This is the first pass, by front neckline. Further down, collars 26 and 28 force
            ' FNeckline 11 and collar 27 forces 12. So a neckline of 11 or 12 paired with any
            ' other collar style has its front neckline option reset and its neck depth recomputed
            ' here. Case 13 is listed empty so that it takes no action.
            Select Case udtStyle.FNeckline
                Case 13
                ' This enabling survives unless the collar case below turns it off, as case 31
                ' does. For 34 and 35 it is enabled again after the collar Select. Example:
                ' FNeckline 14 with collar 31 ends disabled, while FNeckline 34 with collar 31
                ' ends enabled.
                Case 14, 34, 35
                    cmbCollar.Enabled = True
                Case 11  'Lapel
                    If Not udtStyle.CollarStyle = 26 And Not udtStyle.CollarStyle = 28 Then
                        ResetFrontNecklineOption()
                        ChangeFrontNeckDepth()
                    End If
                Case 12  'Shawl Collar
                    If Not udtStyle.CollarStyle = 27 Then
                        ResetFrontNecklineOption()
                        ChangeFrontNeckDepth()
                    End If
            End Select

            ' This is the second pass, by collar style. Cases enable controls, or reset
            ' conflicting choices, on top of the all-disabled state plus whatever the neckline
            ' pass opened. A collar style not listed here leaves the controls as that pass set
            ' them.
            Select Case udtStyle.CollarStyle

                Case 44
                    cmbCollar.Enabled = True
                    cmbNotchWidth.Enabled = True

                Case 4, 6, 8, 12, 35, 45, 46, 47, 48, 49
                    cmbCollar.Enabled = True

                ' cmbCollar is already off after EnableCollarSettings. This turns it off again
                ' when front neckline 14 enabled it above.
                Case 31
                    cmbCollar.Enabled = False

                Case 1
                    chkCollarBand.Enabled = True
                    cmbCollar.Enabled = True
                    cmbCollarPoints.Enabled = True
                    cmbCollarSpread.Enabled = True
                    CollarStyleBtns(1).Enabled = True
                    CollarStyleBtns(2).Enabled = True
                    CollarStyleBtns(3).Enabled = True

                Case 2
                    cmbCollar.Enabled = True
                    cmbCollarPoints.Enabled = True
                    chkCollarBand.Enabled = True

                ' Forces a band. The style flag and the checkbox are set even though
                ' EnableCollarSettings just cleared them, and the band width and height boxes open
                ' with it.
                Case 42
                    udtStyle.CollarBand = True
                    chkCollarBand.Checked = True
                    cmbCollar.Enabled = True
                    cmbCollarPoints.Enabled = True
                    cmbCollarSpread.Enabled = True
                    cmbCollarBandWidth.Enabled = True
                    cmbCollarBandHeight.Enabled = True

                Case 30, 43
                    cmbCollar.Enabled = True
                    cmbCollarSpread.Enabled = True

                ' Back closures are opened wholesale and then button 4 is withdrawn. A style
                ' already on back closure 4, or on front closure 7 or 8, is reset because those
                ' buttons are now disabled.
                Case 13 To 15, 25, 34
                    AllFormSettings.EnableBackClosures(True)
                    cmbCollar.Enabled = True
                    BClosureBtns(4).Enabled = False
                    Select Case udtStyle.BClosure
                        Case 4
                            ResetBackClosureOption()
                    End Select
                    UClosureBtns(8).Enabled = False
                    UClosureBtns(7).Enabled = False
                    Select Case udtStyle.UClosure
                        Case 7, 8
                            ResetFrontClosureOption()
                    End Select

                ' Follows the same front-closure rule as the previous case, but back closures are
                ' disabled entirely instead of opened.
                Case 32
                    AllFormSettings.EnableBackClosures(False)
                    cmbCollar.Enabled = True
                    UClosureBtns(8).Enabled = False
                    UClosureBtns(7).Enabled = False
                    Select Case udtStyle.UClosure
                        Case 7, 8
                            ResetFrontClosureOption()
                    End Select

                ' All front closure buttons go off and none is re-enabled. A current front closure
                ' of 17 is kept as it is; any other value is reset.
                Case 33
                    EnableFrontClosures(False)
                    If Not udtStyle.UClosure = 17 Then
                        ResetFrontClosureOption()
                    End If

                ' Fixes the spread at -2 whatever the previous setting was, and shows it with the
                ' same scaling as the width. With dUnits 2.54 and RoundUnits 1 the box shows -5.1,
                ' from -5.08.
                Case 36
                    cmbCollar.Enabled = True
                    cmbCollarSpread.Enabled = True
                    udtSetting.CollarSpread = -2
                    cmbCollarSpread.Text = Math.Round(udtSetting.CollarSpread * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString

                ' Only front closures 0 and 5 stay selectable. The two Nots joined by And make the
                ' test true only when UClosure is neither 0 nor 5, so any other current closure is
                ' reset.
                Case 9
                    EnableFrontClosures(False)
                    AllFormSettings.EnableBackClosures(False)
                    cmbCollar.Enabled = True
                    UClosureBtns(0).Enabled = True
                    UClosureBtns(5).Enabled = True
                    If Not udtStyle.UClosure = 0 And Not udtStyle.UClosure = 5 Then
                        ResetFrontClosureOption()
                    End If

                    If giGarmentType = 4 Then  'Adult Necklines
                        LiningBtns(1).Enabled = False
                        LiningBtns(2).Enabled = False
                        ' For garment type 4, lining choices 1 and 2 are withdrawn and the lining
                        ' is forced to 1 with the text "Facings Only". The button checked is
                        ' indexed by the value just stored, so it is LiningBtns(1).
                        udtStyle.Lining = 1
                        udtStyleText.Lining = "Facings Only"
                        LiningBtns(udtStyle.Lining).Checked = True
                    End If

                ' Front closures 2, 7 and 8 are withdrawn and reset if currently chosen. The other
                ' front closure buttons keep the state EnableFrontClosuresByStyle gave them.
                Case 18, 21, 22, 24, 29, 41
                    cmbCollar.Enabled = True
                    UClosureBtns(2).Enabled = False
                    UClosureBtns(8).Enabled = False
                    UClosureBtns(7).Enabled = False
                    Select Case udtStyle.UClosure
                        Case 2, 7, 8
                            ResetFrontClosureOption()
                    End Select

                ' With back neckline 2, 3, 5 or 6 only the collar width opens. With any other back
                ' neckline only the band width and height open.
                Case 5
                    Select Case udtStyle.BNeckline
                        Case 2, 3, 5, 6
                            cmbCollar.Enabled = True
                        Case Else
                            cmbCollarBandWidth.Enabled = True
                            cmbCollarBandHeight.Enabled = True
                    End Select

                ' Works like case 33 but keeps front closure 0 instead of 17, and also opens the
                ' collar width.
                Case 63
                    EnableFrontClosures(False)
                    If Not udtStyle.UClosure = 0 Then
                        ResetFrontClosureOption()
                    End If
                    cmbCollar.Enabled = True

                Case 7
                    cmbCollar.Enabled = True
                    chkCollarBand.Enabled = True

                ' The opposite of case 9: closures 0 and 5 are withdrawn and reset if chosen,
                ' while the other closure buttons stay as the style set them.
                Case 37
                    cmbCollar.Enabled = True
                    UClosureBtns(0).Enabled = False
                    UClosureBtns(5).Enabled = False
                    If udtStyle.UClosure = 0 Or udtStyle.UClosure = 5 Then
                        ResetFrontClosureOption()
                    End If

                ' Only front closures 1, 2, 3 and 17 are offered. The empty Case keeps a value in
                ' that set, and anything else is reset.
                Case 10
                    EnableFrontClosures(False)
                    AllFormSettings.EnableBackClosures(False)
                    UClosureBtns(1).Enabled = True
                    UClosureBtns(2).Enabled = True
                    UClosureBtns(3).Enabled = True
                    UClosureBtns(17).Enabled = True
                    Select Case udtStyle.UClosure
                        Case 1 To 3, 17
                        Case Else
                            ResetFrontClosureOption()
                    End Select
                    cmbCollar.Enabled = True

                ' The front closure falls back unless it is already 0, and all closure buttons
                ' stay disabled. The button, points and band controls open, and garment type 4
                ' gets the same facings-only lining as case 9.
                Case 11, 40
                    EnableFrontClosures(False)
                    If Not udtStyle.UClosure = 0 Then
                        ResetFrontClosureOption()
                    End If
                    cmbButton.Enabled = True
                    cmbCollar.Enabled = True
                    cmbCollarPoints.Enabled = True
                    chkCollarBand.Enabled = True

                    If giGarmentType = 4 Then
                        LiningBtns(1).Enabled = False
                        LiningBtns(2).Enabled = False
                        udtStyle.Lining = 1
                        udtStyleText.Lining = "Facings Only"
                        LiningBtns(udtStyle.Lining).Checked = True
                    End If

                ' Back closures are switched off and only the band height and width open. Case 17
                ' below differs only in opening the height alone.
                Case 16, 39
                    AllFormSettings.EnableBackClosures(False)
                    cmbCollarBandHeight.Enabled = True
                    cmbCollarBandWidth.Enabled = True

                Case 17
                    AllFormSettings.EnableBackClosures(False)
                    cmbCollarBandHeight.Enabled = True

                ' Five front closure buttons are enabled, but only a current value of 2, 7 or 8
                ' triggers the reset. Any other value keeps the existing choice.
                Case 19
                    EnableFrontClosures(False)
                    AllFormSettings.EnableBackClosures(False)
                    cmbCollar.Enabled = True
                    UClosureBtns(1).Enabled = True
                    UClosureBtns(3).Enabled = True
                    UClosureBtns(0).Enabled = True
                    UClosureBtns(5).Enabled = True
                    UClosureBtns(17).Enabled = True
                    Select Case udtStyle.UClosure
                        Case 2, 7, 8
                            ResetFrontClosureOption()
                    End Select

                ' Closures 0 and 5 are enabled. A current value of 1, 2, 3, 7 or 17 is reset, and
                ' other values are left.
                Case 20
                    EnableFrontClosures(False)
                    AllFormSettings.EnableBackClosures(False)
                    UClosureBtns(0).Enabled = True
                    UClosureBtns(5).Enabled = True
                    Select Case udtStyle.UClosure
                        Case 1 To 3, 7, 17
                            ResetFrontClosureOption()
                    End Select
                    cmbCollar.Enabled = True

                ' A stricter form of case 20: anything other than 0 or 5 is reset, and garment
                ' type 4 gets facings-only lining.
                Case 50
                    EnableFrontClosures(False)
                    AllFormSettings.EnableBackClosures(False)
                    UClosureBtns(0).Enabled = True
                    UClosureBtns(5).Enabled = True
                    Select Case udtStyle.UClosure
                        Case 0, 5
                        Case Else
                            ResetFrontClosureOption()
                    End Select
                    cmbCollar.Enabled = True

                    If giGarmentType = 4 Then
                        LiningBtns(1).Enabled = False
                        LiningBtns(2).Enabled = False
                        udtStyle.Lining = 1
                        udtStyleText.Lining = "Facings Only"
                        LiningBtns(udtStyle.Lining).Checked = True
                    End If

                ' The front closure is reset unconditionally and no closure button is re-enabled.
                Case 3
                    EnableFrontClosures(False)
                    ResetFrontClosureOption()
                    cmbCollar.Enabled = True

                ' The notched collar forces front neckline 11 with the text "Lapel" and selects it
                ' in lstFNeckStyles, so that list matches the style record. Neck depth and notch
                ' depth are recalculated after the neckline is changed, and then the notch and
                ' lapel boxes open.
                Case 26  'Notched
                    udtStyle.FNeckline = 11
                    udtStyleText.FNeckline = "Lapel"
                    lstFNeckStyles.SelectedItem = udtStyleText.FNeckline
                    ChangeFrontNeckDepth()
                    ChangeNotchDepth()
                    cmbCollar.Enabled = True
                    cmbNotchWidth.Enabled = True
                    cmbNotchDepth.Enabled = True
                    cmbNotchAngle.Enabled = True
                    cmbLapelWidth.Enabled = True
                    cmbLapelAngle.Enabled = True
                    cmbNotchPoint.Enabled = True
                    ' For the upper style "Formal Vest", the three lapel buttons, the roll buttons
                    ' and the notch-style buttons stay off. LapelStyle is forced to 1
                    ' "Traditional" and checked through the button at that index. Every other
                    ' upper style gets all three lapel buttons and, through bEnableRoll, the roll
                    ' and notch-style buttons. The lapel shape buttons open in both cases.
                    Select Case udtStyleText.UStyle
                        Case "Formal Vest"
                            bEnableRoll = False
                            LapelBtns(1).Enabled = False
                            LapelBtns(2).Enabled = False
                            LapelBtns(3).Enabled = False
                            udtStyle.LapelStyle = 1
                            udtStyleText.LapelStyle = "Traditional"
                            LapelBtns(udtStyle.LapelStyle).Checked = True
                        Case Else
                            bEnableRoll = True
                            LapelBtns(1).Enabled = True
                            LapelBtns(2).Enabled = True
                            LapelBtns(3).Enabled = True
                    End Select
                    CollarRollBtns(1).Enabled = bEnableRoll
                    CollarRollBtns(2).Enabled = bEnableRoll
                    CollarRollBtns(3).Enabled = bEnableRoll
                    CollarRollBtns(4).Enabled = bEnableRoll
                    LapelShapeBtns(1).Enabled = True
                    LapelShapeBtns(2).Enabled = True
                    CollarNotchBtns(1).Enabled = bEnableRoll
                    CollarNotchBtns(2).Enabled = bEnableRoll

                ' The shawl collar forces front neckline 12 "Shawl", and the rolls follow the same
                ' Formal Vest rule as case 26. ShawlType 3 opens the three shawl notch buttons.
                ' ShawlType 2 or 3 opens notch width and depth and recomputes notch depth; any
                ' other shawl type gets neither.
                Case 27
                    udtStyle.FNeckline = 12
                    udtStyleText.FNeckline = "Shawl"
                    lstFNeckStyles.SelectedItem = udtStyleText.FNeckline
                    ChangeFrontNeckDepth()
                    cmbCollar.Enabled = True
                    Select Case udtStyleText.UStyle
                        Case "Formal Vest"
                            bEnableRoll = False
                        Case Else
                            bEnableRoll = True
                    End Select
                    CollarRollBtns(1).Enabled = bEnableRoll
                    CollarRollBtns(2).Enabled = bEnableRoll
                    CollarRollBtns(3).Enabled = bEnableRoll
                    CollarRollBtns(4).Enabled = bEnableRoll
                    If udtStyle.ShawlType = 3 Then
                        CollarShawlNotchBtns(1).Enabled = True
                        CollarShawlNotchBtns(2).Enabled = True
                        CollarShawlNotchBtns(3).Enabled = True
                    End If
                    If udtStyle.ShawlType = 2 Or udtStyle.ShawlType = 3 Then
                        cmbNotchWidth.Enabled = True
                        cmbNotchDepth.Enabled = True
                        ChangeNotchDepth()
                    End If

                ' Forces neckline 11 like case 26 but offers only lapel width and angle.
                ' LapelBtns(3) is always withdrawn, so a stored LapelStyle of 3 falls back to 1
                ' "Traditional". The notch-style buttons stay off whatever the upper style is.
                Case 28
                    udtStyle.FNeckline = 11
                    udtStyleText.FNeckline = "Lapel"
                    lstFNeckStyles.SelectedItem = udtStyleText.FNeckline
                    ChangeFrontNeckDepth()
                    cmbLapelWidth.Enabled = True
                    cmbLapelAngle.Enabled = True
                    Select Case udtStyleText.UStyle
                        Case "Formal Vest"
                            bEnableRoll = False
                            LapelBtns(1).Enabled = True
                            LapelBtns(2).Enabled = False
                            udtStyle.LapelStyle = 1
                            udtStyleText.LapelStyle = "Traditional"
                            LapelBtns(udtStyle.LapelStyle).Checked = True
                        Case Else
                            bEnableRoll = True
                            LapelBtns(1).Enabled = True
                            LapelBtns(2).Enabled = True
                    End Select
                    LapelBtns(3).Enabled = False
                    If udtStyle.LapelStyle = 3 Then
                        udtStyle.LapelStyle = 1
                        udtStyleText.LapelStyle = "Traditional"
                        LapelBtns(1).Checked = True
                    End If
                    CollarRollBtns(1).Enabled = bEnableRoll
                    CollarRollBtns(2).Enabled = bEnableRoll
                    CollarRollBtns(3).Enabled = bEnableRoll
                    CollarRollBtns(4).Enabled = bEnableRoll
                    LapelShapeBtns(1).Enabled = True
                    LapelShapeBtns(2).Enabled = True
                    CollarNotchBtns(1).Enabled = False
                    CollarNotchBtns(2).Enabled = False

            End Select

            ' Pleat options are refreshed only for garment types 2, 4 and 7.
            Select Case giGarmentType
                Case 2, 4, 7
                    EnablePleatsByStyle()
            End Select

            ' With a collar chosen (CollarStyle above 0), the back neckline decides what follows.
            ' Back necklines 2, 3, 5 and 6 refresh the back necklines and force front closure 0
            ' "No Closure" with its button checked. Back necklines 7 and 14 only refresh. Every
            ' other back neckline disables and resets the back necklines. With no collar, both
            ' back necklines and front closures are rebuilt from the style.
            If udtStyle.CollarStyle > 0 Then
                Select Case udtStyle.BNeckline
                    Case 2, 3, 5, 6 'Any 2 Back Open Necklines Load Open Necklines List
                        EnableBackNecklinesByStyle()
                        EnableFrontClosures(False)
                        udtStyle.UClosure = 0
                        udtStyleText.UClosure = "No Closure"
                        UClosureBtns(udtStyle.UClosure).Checked = True
                    Case 7, 14
                        EnableBackNecklinesByStyle()
                    Case Else
                        EnableBackNecklines(False)
                        ResetBackNecklineOption()
                End Select
            Else
                EnableBackNecklinesByStyle()
                EnableFrontClosuresByStyle()
            End If

            ' A chosen collar is never combined with back closure 4: its button is withdrawn and a
            ' current choice of 4 is reset. LoadCollarsListBox mirrors this by disabling the
            ' collar list when BClosure is 4.
            If udtStyle.CollarStyle > 0 Then
                BClosureBtns(4).Enabled = False
                If udtStyle.BClosure = 4 Then ResetBackClosureOption()
            End If

            ' Final override: front neckline 34 or 35 always ends with cmbCollar enabled, even
            ' after a collar case such as 31 turned it off.
            Select Case udtStyle.FNeckline
                Case 34, 35
                    cmbCollar.Enabled = True
            End Select

            gbSetCollars = False

        Catch ex As Exception
            ' The error is reported with the procedure's own name, taken through reflection, and
            ' is not rethrown. The caller continues with whatever controls were set before the
            ' failure.
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod.Name
            GeneralError(sProcName, ex)
        End Try

    End Sub

    ''' <summary>
    ''' Sets the Enabled state of every collar, band, roll, shawl-notch, lapel and notch control to
    ''' bEnabled. The band is always unchecked and udtStyle.CollarBand cleared whatever the
    ''' argument, so a call with True also drops a chosen band.
    ''' </summary>
    Friend Sub EnableCollarSettings(ByVal bEnabled As Boolean)

        Try

            chkCollarBand.Enabled = bEnabled
            chkCollarBand.Checked = False
            udtStyle.CollarBand = False
            cmbCollarBandHeight.Enabled = bEnabled
            cmbCollarBandWidth.Enabled = bEnabled
            CollarRollBtns(1).Enabled = bEnabled 'Shawl and Lapel Rolls
            CollarRollBtns(2).Enabled = bEnabled
            CollarRollBtns(3).Enabled = bEnabled
            CollarRollBtns(4).Enabled = bEnabled
            cmbCollar.Enabled = bEnabled
            cmbCollarPoints.Enabled = bEnabled
            cmbCollarSpread.Enabled = bEnabled
            CollarStyleBtns(1).Enabled = bEnabled
            CollarStyleBtns(2).Enabled = bEnabled
            CollarStyleBtns(3).Enabled = bEnabled
            CollarShawlNotchBtns(1).Enabled = bEnabled  'Shawl Notch Style
            CollarShawlNotchBtns(2).Enabled = bEnabled
            CollarShawlNotchBtns(3).Enabled = bEnabled
            LapelBtns(1).Enabled = bEnabled  'Lapel Point
            LapelBtns(2).Enabled = bEnabled  'Lapel Point
            LapelBtns(3).Enabled = bEnabled  'Lapel Point
            LapelShapeBtns(1).Enabled = bEnabled  'Lapel Shape
            LapelShapeBtns(2).Enabled = bEnabled  'Lapel Shape
            CollarNotchBtns(1).Enabled = bEnabled  'Notch Style
            CollarNotchBtns(2).Enabled = bEnabled  'Notch Style
            cmbNotchWidth.Enabled = bEnabled
            cmbNotchDepth.Enabled = bEnabled
            cmbNotchAngle.Enabled = bEnabled  'Lapel Options
            cmbPeakDepth.Enabled = bEnabled  'Lapel Options
            cmbLapelWidth.Enabled = bEnabled  'Lapel Options
            cmbLapelAngle.Enabled = bEnabled  'Lapel Options
            cmbNotchPoint.Enabled = bEnabled  'Lapel Options

        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod.Name
            GeneralError(sProcName, ex)
        End Try

    End Sub

    ''' <summary>
    ''' Leaves lining choices 1 and 2 open only when all of these hold: UStyle is one of the nine
    ''' listed names, HemShape is 1 or 6, FNeckline is not 29, and both CfExtension and CbExtension
    ''' are 0. Every other combination withdraws them and forces lining 1 "Facings Only". Example: a
    ''' "Box" with HemShape 1, FNeckline 3 and CfExtension 0.5 is forced to facings only. There is
    ''' no error handler here.
    ''' </summary>
    Friend Sub SetLiningOptions()

        Select Case udtStyleText.UStyle
            Case "Classic", "Box", "Panel", "Cropped", "Peplum", "Cape", "Capelet", "Dolman", "Kimono"
                Select Case udtStyle.HemShape
                    Case 1, 6
                        Select Case udtStyle.FNeckline
                            Case 29
                                LiningBtns(1).Enabled = False
                                LiningBtns(2).Enabled = False
                                udtStyle.Lining = 1
                                udtStyleText.Lining = "Facings Only"
                                LiningBtns(udtStyle.Lining).Checked = True
                            Case Else
                                ' Either extension being nonzero is enough. Not binds to each
                                ' comparison, so this reads as CfExtension <> 0 Or CbExtension <>
                                ' 0.
                                If Not udtSetting.CfExtension = 0 Or Not udtSetting.CbExtension = 0 Then
                                    LiningBtns(1).Enabled = False
                                    LiningBtns(2).Enabled = False
                                    udtStyle.Lining = 1
                                    udtStyleText.Lining = "Facings Only"
                                    LiningBtns(udtStyle.Lining).Checked = True
                                Else
                                    ' When the buttons are reopened the stored Lining value is not
                                    ' touched, so a lining already forced to 1 stays 1 here.
                                    LiningBtns(1).Enabled = True
                                    LiningBtns(2).Enabled = True
                                End If
                        End Select
                    Case Else
                        LiningBtns(1).Enabled = False
                        LiningBtns(2).Enabled = False
                        udtStyle.Lining = 1
                        udtStyleText.Lining = "Facings Only"
                        LiningBtns(udtStyle.Lining).Checked = True
                End Select
            Case Else
                LiningBtns(1).Enabled = False
                LiningBtns(2).Enabled = False
                udtStyle.Lining = 1
                udtStyleText.Lining = "Facings Only"
                LiningBtns(udtStyle.Lining).Checked = True
        End Select

    End Sub

    ''' <summary>
    ''' Decides whether the collar list is usable and which item is selected. It rebuilds the items
    ''' only for front neckline 1 with back neckline 2, 3, 5 or 6, or for back necklines 1, 7 and
    ''' 14, and only when gbSetCollars is False. A disabled list keeps whatever items it already
    ''' had; only its Enabled state changes.
    ''' </summary>
    Friend Sub LoadCollarsListBox()

        ' Starts enabled, and each rule below can only switch it off. Example: UStyle "Classic",
        ' FNeckline 3, BNeckline 1 and BClosure 0 pass every rule, so the list is rebuilt by
        ' LoadCollarsListBoxByNeckline and left enabled.
        Dim bEnabled As Boolean = True

        Try

            Select Case udtStyleText.UStyle
                Case "Tank", "Bolero", "Shrug", "Hoodie", "Hooded Wrap", "Scarf Wrap",
                    "Pinafore", "Pinafore Vest", "Bolero Vest", "Sundress", "Peasant", _
                    "Halter", "Tie Top", "Bib Top", "Formal Vest", "Ballerina", "Crossover Wrap",
                    "Layered Cape", "Deco Cape", "Pleated Shrug", "Petal Capelet", "Cloak"

                    bEnabled = False

                Case Else
                    Select Case udtStyle.FNeckline
                        Case 5, 7, 8, 13 To 15, 17, 26, 27, 29, 34, 35
                            bEnabled = False
                        Case Else
                            Select Case udtStyle.BNeckline
                                Case 2, 3, 5, 6  'Any 2 Back Open Necklines
                                    ' With an open back neckline, only front neckline 1 gets a
                                    ' list, built from the short open-back set. The current collar
                                    ' option is reset after each rebuild of this short list,
                                    ' whereas the neckline-based rebuild below keeps it.
                                    If udtStyle.FNeckline = 1 Then  'Bias Collar Load Open Necklines List
                                        If Not gbSetCollars Then
                                            LoadCollarsListBoxForOpenBackNecklines()
                                            ResetCollarOption()
                                        End If
                                    Else
                                        bEnabled = False
                                    End If
                                Case 1, 7, 14  'Regular Back Open Necklines
                                    If Not gbSetCollars Then LoadCollarsListBoxByNeckline()
                                Case Else  'Other Necklines
                                    bEnabled = False
                            End Select
                    End Select
            End Select
            ' Back closure 4 disables the list regardless of the rules above. SetCollarStyles
            ' withdraws back closure 4 whenever a collar is chosen, so the two are kept apart from
            ' both sides.
            If udtStyle.BClosure = 4 Then
                bEnabled = False
            End If
            lstCollarStyles.Enabled = bEnabled

            ' The selection is made even when the list is disabled. For front neckline 12 the list
            ' holds shawl type names, so the shawl type text is selected instead of the collar
            ' style text.
            Select Case udtStyle.FNeckline
                Case 12  'Shawl
                    lstCollarStyles.SelectedItem = udtStyleText.ShawlType
                Case Else
                    lstCollarStyles.SelectedItem = udtStyleText.CollarStyle
            End Select

        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod.Name
            GeneralError(sProcName, ex)
        End Try

    End Sub

    ''' <summary>
    ''' Clears the list. For back necklines 2, 3, 5 and 6 it offers four collars, plus "Back Tie"
    ''' only when the front closure is 0. Any other back neckline leaves the list empty. Each entry
    ''' uses image index 3.
    ''' </summary>
    Friend Sub LoadCollarsListBoxForOpenBackNecklines()

        Dim ImageIndex As Integer = 3

        Try

            lstCollarStyles.Items.Clear()
            Select Case udtStyle.BNeckline
                Case 2, 3, 5, 6  'Any 2 Back Open Necklines
                    lstCollarStyles.Items.Add("No Collar", ImageIndex)
                    lstCollarStyles.Items.Add("Band", ImageIndex)
                    lstCollarStyles.Items.Add("Mandarin", ImageIndex)
                    lstCollarStyles.Items.Add("Nehru", ImageIndex)
                    If udtStyle.UClosure = 0 Then lstCollarStyles.Items.Add("Back Tie", ImageIndex)
            End Select

        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod.Name
            GeneralError(sProcName, ex)
        End Try

    End Sub

    ''' <summary>
    ''' Clears the list and refills it according to udtStyle.FNeckline. Some entries depend on the
    ''' front closure, back closure, garment type or upper style. A front neckline not handled here,
    ''' such as 5, leaves the list empty, and every entry uses image index 3.
    ''' </summary>
    Friend Sub LoadCollarsListBoxByNeckline()

        Dim ImageIndex As Integer = 3

        Try

            lstCollarStyles.Items.Clear()
            Select Case udtStyle.FNeckline
                Case 1  'Bias
                    ' Front closures 7 and 8 get a fixed list of eleven entries. All other
                    ' closures get the longer list below, whose optional entries depend on the
                    ' closures.
                    Select Case udtStyle.UClosure
                        Case 7, 8  'Dress Shirt Collars
                            lstCollarStyles.Items.Add("No Collar", ImageIndex)
                            lstCollarStyles.Items.Add("Binding", ImageIndex)
                            lstCollarStyles.Items.Add("Convertible", ImageIndex)
                            lstCollarStyles.Items.Add("Shirt", ImageIndex)
                            lstCollarStyles.Items.Add("Band", ImageIndex)
                            lstCollarStyles.Items.Add("Cut On Band", ImageIndex)
                            lstCollarStyles.Items.Add("Wing Tip", ImageIndex)
                            lstCollarStyles.Items.Add("Stand/Fall", ImageIndex)
                            lstCollarStyles.Items.Add("Sport", ImageIndex)
                            lstCollarStyles.Items.Add("Ruffle", ImageIndex)
                            lstCollarStyles.Items.Add("Flounce", ImageIndex)
                        Case Else
                            lstCollarStyles.Items.Add("No Collar", ImageIndex)
                            lstCollarStyles.Items.Add("Binding", ImageIndex)
                            ' With no front closure, "Band" and "Cut On Band" appear only for back
                            ' closures 1 to 4. Front closures 1 and 2 add them along with "Dress
                            ' Shirt". Any other front closure omits all three.
                            Select Case udtStyle.UClosure
                                Case 0
                                    Select Case udtStyle.BClosure
                                        Case 1 To 4  'BC_OR to BC_NC
                                            lstCollarStyles.Items.Add("Band", ImageIndex)
                                            lstCollarStyles.Items.Add("Cut On Band", ImageIndex)
                                    End Select
                                Case 1, 2
                                    lstCollarStyles.Items.Add("Dress Shirt", ImageIndex)
                                    lstCollarStyles.Items.Add("Band", ImageIndex)
                                    lstCollarStyles.Items.Add("Cut On Band", ImageIndex)
                            End Select
                            lstCollarStyles.Items.Add("Convertible", ImageIndex)
                            lstCollarStyles.Items.Add("Shirt", ImageIndex)
                            lstCollarStyles.Items.Add("Mandarin", ImageIndex)
                            lstCollarStyles.Items.Add("Nehru", ImageIndex)
                            lstCollarStyles.Items.Add("Wing Tip", ImageIndex)
                            lstCollarStyles.Items.Add("Stand/Fall", ImageIndex)
                            lstCollarStyles.Items.Add("Darted", ImageIndex)
                            lstCollarStyles.Items.Add("Pleated", ImageIndex)
                            lstCollarStyles.Items.Add("Gathered", ImageIndex)
                            lstCollarStyles.Items.Add("Knit Band", ImageIndex)
                            ' Turtleneck, Henley and Tab need either a garment type other than 5
                            ' with no front closure, or front closure 5 with back closure 0.
                            ' Example: garment type 5 with UClosure 0 omits them, while the same
                            ' garment with UClosure 5 and BClosure 0 includes them.
                            If (Not giGarmentType = 5 And udtStyle.UClosure = 0) Or _
                                (udtStyle.UClosure = 5 And udtStyle.BClosure = 0) Then
                                lstCollarStyles.Items.Add("Turtleneck", ImageIndex)
                                lstCollarStyles.Items.Add("Henley", ImageIndex)
                                lstCollarStyles.Items.Add("Tab", ImageIndex)
                            End If
                            lstCollarStyles.Items.Add("Mock Turtleneck", ImageIndex)
                            lstCollarStyles.Items.Add("Sport", ImageIndex)
                            ' Not UClosure = 0 is already true whenever UClosure is 5, so the two
                            ' ties appear only for front closure 5 with back closure 0.
                            If Not udtStyle.UClosure = 0 And udtStyle.UClosure = 5 And udtStyle.BClosure = 0 Then
                                lstCollarStyles.Items.Add("Bow Tie", ImageIndex)
                                lstCollarStyles.Items.Add("Wrapped Tie", ImageIndex)
                            End If
                            lstCollarStyles.Items.Add("Flat", ImageIndex)
                            lstCollarStyles.Items.Add("Peter Pan", ImageIndex)
                            lstCollarStyles.Items.Add("Square", ImageIndex)
                            ' Hoods are offered only when there is no back closure.
                            If udtStyle.BClosure = 0 Then
                                lstCollarStyles.Items.Add("Fitted Hood", ImageIndex)
                                lstCollarStyles.Items.Add("Loose Hood", ImageIndex)
                                lstCollarStyles.Items.Add("Sport Hood", ImageIndex)
                            End If
                            lstCollarStyles.Items.Add("Ribbing", ImageIndex)
                            lstCollarStyles.Items.Add("Ruffle", ImageIndex)
                            lstCollarStyles.Items.Add("Flounce", ImageIndex)
                    End Select
                Case 28  'Camisole
                    lstCollarStyles.Items.Add("No Collar", ImageIndex)
                    lstCollarStyles.Items.Add("Convertible", ImageIndex)
                    lstCollarStyles.Items.Add("Shirt", ImageIndex)
                    lstCollarStyles.Items.Add("Mandarin", ImageIndex)
                    lstCollarStyles.Items.Add("Nehru", ImageIndex)
                    lstCollarStyles.Items.Add("Wing Tip", ImageIndex)
                    lstCollarStyles.Items.Add("Knit Band", ImageIndex)
                    lstCollarStyles.Items.Add("Darted", ImageIndex)
                    lstCollarStyles.Items.Add("Pleated", ImageIndex)
                    lstCollarStyles.Items.Add("Gathered", ImageIndex)
                    lstCollarStyles.Items.Add("Stand/Fall", ImageIndex)
                    lstCollarStyles.Items.Add("Sport", ImageIndex)
                    ' Uses the same tie rule as the bias list: the ties appear only for front
                    ' closure 5 with back closure 0.
                    If Not udtStyle.UClosure = 0 And udtStyle.UClosure = 5 And udtStyle.BClosure = 0 Then
                        lstCollarStyles.Items.Add("Bow Tie", ImageIndex)
                        lstCollarStyles.Items.Add("Wrapped Tie", ImageIndex)
                    End If
                    lstCollarStyles.Items.Add("Ruffle", ImageIndex)
                    lstCollarStyles.Items.Add("Flounce", ImageIndex)
                Case 3, 16  'Straight, Scuba
                    lstCollarStyles.Items.Add("No Collar", ImageIndex)
                    lstCollarStyles.Items.Add("Binding", ImageIndex)
                    lstCollarStyles.Items.Add("Convertible", ImageIndex)
                    lstCollarStyles.Items.Add("Shirt", ImageIndex)
                    lstCollarStyles.Items.Add("Mandarin", ImageIndex)
                    lstCollarStyles.Items.Add("Nehru", ImageIndex)
                    lstCollarStyles.Items.Add("Wing Tip", ImageIndex)
                    lstCollarStyles.Items.Add("Stand/Fall", ImageIndex)
                    lstCollarStyles.Items.Add("Draped", ImageIndex)
                    lstCollarStyles.Items.Add("Flounce", ImageIndex)
                    lstCollarStyles.Items.Add("Ribbing", ImageIndex)
                    ' And binds tighter than Or, so this has the same grouping as the bias-list
                    ' test: (garment type not 5 and no front closure) or (front closure 5 and no
                    ' back closure).
                    If Not giGarmentType = 5 And udtStyle.UClosure = 0 Or _
                        udtStyle.UClosure = 5 And udtStyle.BClosure = 0 Then
                        lstCollarStyles.Items.Add("Henley", ImageIndex)
                        lstCollarStyles.Items.Add("Crossover", ImageIndex)
                        lstCollarStyles.Items.Add("Inset Cowl", ImageIndex)
                    End If
                    lstCollarStyles.Items.Add("Italian", ImageIndex)
                    lstCollarStyles.Items.Add("Vee Neck", ImageIndex)
                    lstCollarStyles.Items.Add("Vee Notched", ImageIndex)
                    lstCollarStyles.Items.Add("Vee Star", ImageIndex)
                    lstCollarStyles.Items.Add("Vee Wing", ImageIndex)
                    lstCollarStyles.Items.Add("Vee Clover", ImageIndex)
                    lstCollarStyles.Items.Add("Sailor", ImageIndex)
                    lstCollarStyles.Items.Add("Sailor Inset", ImageIndex)
                Case 2 'Curved
                    lstCollarStyles.Items.Add("No Collar", ImageIndex)
                    lstCollarStyles.Items.Add("Binding", ImageIndex)
                    lstCollarStyles.Items.Add("Cowl", ImageIndex)
                    lstCollarStyles.Items.Add("Scoop Neck", ImageIndex)
                    lstCollarStyles.Items.Add("Ribbing", ImageIndex)
                    lstCollarStyles.Items.Add("Ruffle", ImageIndex)
                    lstCollarStyles.Items.Add("Flounce", ImageIndex)
                    ' Grouped as UClosure = 0 Or (UClosure = 5 And BClosure = 0), with no garment
                    ' type check. Example: UClosure 0 with BClosure 2 still adds Henley.
                    If udtStyle.UClosure = 0 Or udtStyle.UClosure = 5 And udtStyle.BClosure = 0 Then
                        lstCollarStyles.Items.Add("Henley", ImageIndex)
                    End If
                Case 4  'Square
                    lstCollarStyles.Items.Add("No Collar", ImageIndex)
                    lstCollarStyles.Items.Add("Binding", ImageIndex)
                    lstCollarStyles.Items.Add("Boat Neck", ImageIndex)
                Case 6  'Squoval
                    lstCollarStyles.Items.Add("No Collar", ImageIndex)
                    lstCollarStyles.Items.Add("Square Neck", ImageIndex)
                Case 21
                    Select Case udtStyle.UClosure
                        Case 7, 8  'PP or CenOpen OR
                            lstCollarStyles.Items.Add("No Collar", ImageIndex)
                            lstCollarStyles.Items.Add("Binding", ImageIndex)
                        Case Else
                            lstCollarStyles.Items.Add("No Collar", ImageIndex)
                            lstCollarStyles.Items.Add("Binding", ImageIndex)
                            lstCollarStyles.Items.Add("Ribbing", ImageIndex)
                            lstCollarStyles.Items.Add("Cowl", ImageIndex)
                            lstCollarStyles.Items.Add("Mock Turtleneck", ImageIndex)
                            ' Same grouping as the curved neckline: no front closure alone
                            ' qualifies, or front closure 5 with no back closure.
                            If udtStyle.UClosure = 0 Or udtStyle.UClosure = 5 And udtStyle.BClosure = 0 Then
                                lstCollarStyles.Items.Add("TurtleNeck", ImageIndex)
                                lstCollarStyles.Items.Add("Henley", ImageIndex)
                                lstCollarStyles.Items.Add("Tab", ImageIndex)
                            End If
                    End Select
                Case 30
                    lstCollarStyles.Items.Add("No Collar", ImageIndex)
                    lstCollarStyles.Items.Add("Convertible", ImageIndex)
                    lstCollarStyles.Items.Add("Shirt", ImageIndex)
                    lstCollarStyles.Items.Add("Mandarin", ImageIndex)
                    lstCollarStyles.Items.Add("Nehru", ImageIndex)
                    lstCollarStyles.Items.Add("Wing Tip", ImageIndex)
                    lstCollarStyles.Items.Add("Stand/Fall", ImageIndex)
                    lstCollarStyles.Items.Add("Sport", ImageIndex)
                    lstCollarStyles.Items.Add("Darted", ImageIndex)
                    lstCollarStyles.Items.Add("Pleated", ImageIndex)
                    lstCollarStyles.Items.Add("Gathered", ImageIndex)
                    lstCollarStyles.Items.Add("Knit Band", ImageIndex)
                    lstCollarStyles.Items.Add("Mock Turtleneck", ImageIndex)
                    lstCollarStyles.Items.Add("Flat", ImageIndex)
                    lstCollarStyles.Items.Add("Square", ImageIndex)
                    lstCollarStyles.Items.Add("Peter Pan", ImageIndex)
                    lstCollarStyles.Items.Add("Ruffle", ImageIndex)
                    lstCollarStyles.Items.Add("Flounce", ImageIndex)
                    If udtStyle.BClosure = 0 Then
                        lstCollarStyles.Items.Add("Fitted Hood", ImageIndex)
                        lstCollarStyles.Items.Add("Sport Hood", ImageIndex)
                        lstCollarStyles.Items.Add("Loose Hood", ImageIndex)
                    End If
                Case 24, 25
                    lstCollarStyles.Items.Add("No Collar", ImageIndex)
                    lstCollarStyles.Items.Add("Binding", ImageIndex)
                Case 9, 10, 18
                    lstCollarStyles.Items.Add("No Collar", ImageIndex)
                    lstCollarStyles.Items.Add("Binding", ImageIndex)
                    lstCollarStyles.Items.Add("Convertible", ImageIndex)
                    lstCollarStyles.Items.Add("Shirt", ImageIndex)
                    lstCollarStyles.Items.Add("Mandarin", ImageIndex)
                    lstCollarStyles.Items.Add("Band", ImageIndex)
                    lstCollarStyles.Items.Add("Nehru", ImageIndex)
                    lstCollarStyles.Items.Add("Wing Tip", ImageIndex)
                    lstCollarStyles.Items.Add("Knit Band", ImageIndex)
                    lstCollarStyles.Items.Add("Stand/Fall", ImageIndex)
                    lstCollarStyles.Items.Add("Sport", ImageIndex)
                    lstCollarStyles.Items.Add("Mock Turtleneck", ImageIndex)
                    lstCollarStyles.Items.Add("Darted", ImageIndex)
                    lstCollarStyles.Items.Add("Pleated", ImageIndex)
                    lstCollarStyles.Items.Add("Gathered", ImageIndex)
                    If udtStyle.BClosure = 0 Then
                        lstCollarStyles.Items.Add("Fitted Hood", ImageIndex)
                        lstCollarStyles.Items.Add("Loose Hood", ImageIndex)
                        lstCollarStyles.Items.Add("Sport Hood", ImageIndex)
                    End If
                Case 11  'Lapel
                    lstCollarStyles.Items.Add("Notched", ImageIndex)
                    ' "Notched" is always offered, and "Revere" for every upper style except
                    ' "Raglan".
                    If Not udtStyleText.UStyle = "Raglan" Then
                        lstCollarStyles.Items.Add("Revere", ImageIndex)
                    End If
                Case 12  'Shawl
                    ' The list holds shawl type names, which is why LoadCollarsListBox selects
                    ' udtStyleText.ShawlType rather than the collar style for front neckline 12.
                    lstCollarStyles.Items.Add("Standard", ImageIndex)
                    lstCollarStyles.Items.Add("Wing", ImageIndex)
                    lstCollarStyles.Items.Add("Notched", ImageIndex)
                    lstCollarStyles.Items.Add("Scalloped", ImageIndex)
            End Select

        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod.Name
            GeneralError(sProcName, ex)
        End Try

    End Sub

End Module
