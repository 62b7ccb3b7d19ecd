''' <summary>
''' Sets which collar-tab controls are enabled, and which collar styles are listed, from the current
''' selections held in shared globals (udtStyle, udtStyleText, udtSetting, giGarmentType).
''' EnableCollarsTab is the entry point: it fills the style list, then SetCollarStyles disables
''' every collar control through EnableCollarSettings(False) and re-enables only those the chosen
''' collar style uses, sometimes forcing the neckline, lapel, closure or lining choice as well.
''' SetCollarStyles sets gbSetCollars to True while it runs, and LoadCollarsListBox rebuilds the
''' list only when that flag is False. Measurements are stored in internal units and shown
''' multiplied by udtGlobal.dUnits, rounded to udtGlobal.RoundUnits places.
''' </summary>
Module modCollarsNavigation
    ''' <summary>
    ''' Builds the list first and then applies styles. For giGarmentType 4, SetLiningOptions runs
    ''' last, so its enabling of LiningBtns(1) and (2) is what stands, even where collar styles 9,
    ''' 10 or 28 disabled those buttons.
    ''' </summary>
    Friend Sub EnableCollarsTab()
        LoadCollarsListBox()
        SetCollarStyles()
        If giGarmentType = 4 Then
            SetLiningOptions()
        End If
        ' A zero width is treated as unset and replaced by the default before display, so a stored
        ' width of 0 is never shown.
        If udtSetting.CollarWidth = 0 Then udtSetting.CollarWidth = udtDefault.CollarWidth
        ' Converts to display units, e.g. CollarWidth 3 with dUnits 2.54 and RoundUnits 1 gives
        ' 7.62, rounded to "7.6".
        cmbCollar.Text = Math.Round(udtSetting.CollarWidth * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
    End Sub
    ''' <summary>
    ''' Works in two passes over the same controls: a neckline pass, then a collar-style pass. Both
    ''' run after everything has been disabled, so a control ends up enabled only if some case turns
    ''' it on.
    ''' </summary>
    Friend Sub SetCollarStyles()
        Try
            gbSetCollars = True
            ' Front and back closures are re-derived from the style only when their own
            ' in-progress flags are False, in the same way gbSetCollars guards the list rebuild.
            If gbSetFrontClosure = False Then EnableFrontClosuresByStyle()
            If gbSetBackClosure = False Then EnableBackClosuresByStyle()
            ' This is the baseline: every collar control is disabled, and the band is unchecked in
            ' both the checkbox and udtStyle.CollarBand. Without it, controls enabled for an
            ' earlier collar style would stay enabled.
            EnableCollarSettings(False)
            ChangeCollarWidth()
            ChangeCollarBand()
            ' Neckline 10 is kept only with collar style 18 or 19, and neckline 11 only with style
            ' 20; any other pairing resets the front neckline and recomputes the neck depth.
            ' Styles 18, 19 and 20 below force the neckline back to 10 or 11.
            Select Case udtStyle.FNeckline
                Case 13, 15
                    cmbCollar.Enabled = True
                Case 10
                    If udtStyle.CollarStyle = 18 Or udtStyle.CollarStyle = 19 Then
                    Else
                        ResetFrontNecklineOption()
                        ChangeFrontNeckDepth()
                    End If
                Case 11
                    If udtStyle.CollarStyle = 20 Then
                    Else
                        ResetFrontNecklineOption()
                        ChangeFrontNeckDepth()
                    End If
            End Select
            ' EnableRoll stays False unless case 18, 20 or 19 sets it, and only those cases read
            ' it.
            Dim EnableRoll As Boolean
            Select Case udtStyle.CollarStyle
                Case 31
                    cmbCollar.Enabled = True
                    cmbNotchWidth.Enabled = True
                Case 4, 6, 8, 32, 33, 34, 35
                    cmbCollar.Enabled = True
                Case 1
                    chkCollarBand.Enabled = True
                    cmbCollar.Enabled = True
                    cmbCollarPoints.Enabled = True
                    cmbCollarSpread.Enabled = True
                    CollarStyleBtns(1).Enabled = True
                    CollarStyleBtns(2).Enabled = True
                Case 2
                    cmbCollar.Enabled = True
                    cmbCollarPoints.Enabled = True
                    chkCollarBand.Enabled = True
                Case 26
                    ' Style 26 forces the band on. This has to follow EnableCollarSettings, which
                    ' has just cleared CollarBand.
                    udtStyle.CollarBand = True
                    chkCollarBand.Checked = True
                    cmbCollar.Enabled = True
                    cmbCollarPoints.Enabled = True
                    cmbCollarSpread.Enabled = True
                    cmbCollarBandWidth.Enabled = True
                    cmbCollarBandHeight.Enabled = True
                Case 21
                    cmbCollar.Enabled = True
                    cmbCollarSpread.Enabled = True
                    ' Style 21 always overwrites the spread with -2 and shows it converted, e.g.
                    ' with dUnits 1 and RoundUnits 2 the box shows "-2".
                    udtSetting.CollarSpread = -2
                    cmbCollarSpread.Text = Math.Round(udtSetting.CollarSpread * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
                ' Disables both closure groups. For garment type 4 it locks the lining to value 1,
                ' "Facings Only"; the value doubles as the LiningBtns index that gets checked.
                Case 9
                    EnableFrontClosures(False)
                    EnableBackClosures(False)
                    cmbCollar.Enabled = True
                    If giGarmentType = 4 Then
                        LiningBtns(1).Enabled = False
                        LiningBtns(2).Enabled = False
                        udtStyle.Lining = 1
                        udtStyleText.Lining = "Facings Only"
                        LiningBtns(udtStyle.Lining).Checked = True
                    End If
                Case 5
                    cmbCollarBandWidth.Enabled = True
                    cmbCollarBandHeight.Enabled = True
                Case 7
                    cmbCollar.Enabled = True
                    chkCollarBand.Enabled = True
                Case 3
                    cmbCollar.Enabled = True
                    ' Front closure 0 is unavailable for this style, so a current UClosure of 0 is
                    ' reset.
                    UClosureBtns(0).Enabled = False
                    If udtStyle.UClosure = 0 Then
                        ResetFrontClosureOption()
                    End If
                ' Front closures are disabled, and any UClosure other than 0 is reset; the button
                ' combo is enabled only for these two styles. Lining is locked for garment type 4,
                ' as in style 9.
                Case 10, 28
                    EnableFrontClosures(False)
                    If udtStyle.UClosure <> 0 Then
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
                Case 12, 27
                    EnableBackClosures(False)
                    cmbCollarBandHeight.Enabled = True
                    cmbCollarBandWidth.Enabled = True
                Case 14
                    ' Disables every front closure, then re-enables only 0, 1, 3 and 14. UClosure
                    ' 2, 4 or 5 are not among them, so those selections are reset.
                    EnableFrontClosures(False)
                    EnableBackClosures(False)
                    cmbCollar.Enabled = True
                    UClosureBtns(1).Enabled = True
                    UClosureBtns(3).Enabled = True
                    UClosureBtns(0).Enabled = True
                    UClosureBtns(14).Enabled = True
                    Select Case udtStyle.UClosure
                        Case 2, 4, 5
                            ResetFrontClosureOption()
                    End Select
                Case 15
                    EnableFrontClosures(False)
                    EnableBackClosures(False)
                    ' Here the front closure is reset unconditionally, not only when the current
                    ' value is disallowed.
                    ResetFrontClosureOption()
                    cmbCollar.Enabled = True
                Case 25
                    EnableFrontClosures(False)
                    ResetFrontClosureOption()
                    cmbCollar.Enabled = True
                ' These styles keep the other front closures and disable only 2, 4 and 5,
                ' resetting UClosure if it holds one of them.
                Case 11, 16, 17, 22, 24, 29
                    cmbCollar.Enabled = True
                    UClosureBtns(2).Enabled = False
                    UClosureBtns(4).Enabled = False
                    UClosureBtns(5).Enabled = False
                    Select Case udtStyle.UClosure
                        Case 2, 4, 5
                            ResetFrontClosureOption()
                    End Select
                Case 18
                    ' Notched-lapel style: forces neckline 10 ("Lapel"), selects it in the
                    ' neckline list and recomputes neck and notch depth before enabling the lapel
                    ' and notch controls.
                    udtStyle.FNeckline = 10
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
                    ' For "Formal Vest", all three lapel buttons are disabled and LapelStyle is
                    ' forced to 1 ("Traditional"); roll and notch buttons then follow EnableRoll,
                    ' which is False here.
                    Select Case udtStyleText.UStyle
                        Case "Formal Vest"
                            EnableRoll = False
                            LapelBtns(1).Enabled = False
                            LapelBtns(2).Enabled = False
                            LapelBtns(3).Enabled = False
                            udtStyle.LapelStyle = 1
                            udtStyleText.LapelStyle = "Traditional"
                            LapelBtns(udtStyle.LapelStyle).Checked = True
                        Case Else
                            EnableRoll = True
                            LapelBtns(1).Enabled = True
                            LapelBtns(2).Enabled = True
                            LapelBtns(3).Enabled = True
                    End Select
                    CollarRollBtns(1).Enabled = EnableRoll
                    CollarRollBtns(2).Enabled = EnableRoll
                    CollarRollBtns(3).Enabled = EnableRoll
                    CollarRollBtns(4).Enabled = EnableRoll
                    LapelShapeBtns(1).Enabled = True
                    LapelShapeBtns(2).Enabled = True
                    CollarNotchBtns(1).Enabled = EnableRoll
                    CollarNotchBtns(2).Enabled = EnableRoll
                ' Forces neckline 11 ("Shawl"). ShawlType 3 enables the three shawl-notch buttons;
                ' ShawlType 2 or 3 enables notch width and depth and recomputes notch depth.
                Case 20 'shawl
                    udtStyle.FNeckline = 11
                    udtStyleText.FNeckline = "Shawl"
                    lstFNeckStyles.SelectedItem = udtStyleText.FNeckline
                    cmbCollar.Enabled = True
                    Select Case udtStyleText.UStyle
                        Case "Formal Vest" 'weskit
                            EnableRoll = False
                        Case Else
                            EnableRoll = True
                    End Select
                    CollarRollBtns(1).Enabled = EnableRoll
                    CollarRollBtns(2).Enabled = EnableRoll
                    CollarRollBtns(3).Enabled = EnableRoll
                    CollarRollBtns(4).Enabled = EnableRoll
                    If udtStyle.ShawlType = 3 Then
                        CollarShawlNotchBtns(1).Enabled = True ' shawl notched
                        CollarShawlNotchBtns(2).Enabled = True ' shawl notched
                        CollarShawlNotchBtns(3).Enabled = True ' shawl notched
                    End If
                    If udtStyle.ShawlType = 2 Or udtStyle.ShawlType = 3 Then
                        cmbNotchWidth.Enabled = True
                        cmbNotchDepth.Enabled = True
                        ChangeNotchDepth()
                    End If
                Case 19
                    ' Like case 18, but lapel button 3 is always disabled, the notch buttons are
                    ' always off and notch depth is not recomputed.
                    udtStyle.FNeckline = 10
                    udtStyleText.FNeckline = "Lapel"
                    lstFNeckStyles.SelectedItem = udtStyleText.FNeckline
                    ChangeFrontNeckDepth()
                    cmbLapelWidth.Enabled = True
                    cmbLapelAngle.Enabled = True
                    Select Case udtStyleText.UStyle
                        Case "Formal Vest"
                            EnableRoll = False
                            LapelBtns(1).Enabled = True
                            LapelBtns(2).Enabled = False
                            udtStyle.LapelStyle = 1
                            udtStyleText.LapelStyle = "Traditional"
                            LapelBtns(udtStyle.LapelStyle).Checked = True
                        Case Else
                            EnableRoll = True
                            LapelBtns(1).Enabled = True
                            LapelBtns(2).Enabled = True
                    End Select
                    LapelBtns(3).Enabled = False
                    ' Because LapelBtns(3) was just disabled, a stored LapelStyle 3 is replaced by
                    ' 1, so the stored style stays selectable.
                    If udtStyle.LapelStyle = 3 Then
                        udtStyle.LapelStyle = 1
                        udtStyleText.LapelStyle = "Traditional"
                        LapelBtns(1).Checked = True
                    End If
                    CollarRollBtns(1).Enabled = EnableRoll
                    CollarRollBtns(2).Enabled = EnableRoll
                    CollarRollBtns(3).Enabled = EnableRoll
                    CollarRollBtns(4).Enabled = EnableRoll
                    LapelShapeBtns(1).Enabled = True
                    LapelShapeBtns(2).Enabled = True
                    CollarNotchBtns(1).Enabled = False
                    CollarNotchBtns(2).Enabled = False
            End Select
            ' Pleats are re-enabled after the collar cases, so any pleat logic sees the collar and
            ' closure values forced above.
            EnablePleatsByStyle()
            ' With any collar style above 0, back closure 4 is disabled and cleared if selected.
            ' LoadCollarsListBox treats BClosure 4 as "no collar", so the two exclude each other.
            If udtStyle.CollarStyle > 0 Then
                BClosureBtns(4).Enabled = False
                If udtStyle.BClosure = 4 Then
                    ResetBackClosureOption()
                End If
            End If
            gbSetCollars = False
        Catch ex As Exception
            ' Reports failures by method name through GeneralError rather than letting them reach
            ' the caller.
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            Call GeneralError(sProcName, ex)
        End Try
    End Sub
    ''' <summary>
    ''' Sets every collar-tab control to bEnabled. Whatever bEnabled is, it also unchecks the band
    ''' and clears udtStyle.CollarBand, so any call discards the band choice.
    ''' </summary>
    Friend Sub EnableCollarSettings(ByVal bEnabled As Boolean)
        chkCollarBand.Enabled = bEnabled
        chkCollarBand.Checked = False
        udtStyle.CollarBand = False
        cmbCollarBandHeight.Enabled = bEnabled
        cmbCollarBandWidth.Enabled = bEnabled
        CollarRollBtns(1).Enabled = bEnabled
        CollarRollBtns(2).Enabled = bEnabled
        CollarRollBtns(3).Enabled = bEnabled
        CollarRollBtns(4).Enabled = bEnabled
        cmbCollar.Enabled = bEnabled
        cmbCollarPoints.Enabled = bEnabled
        cmbCollarSpread.Enabled = bEnabled
        CollarStyleBtns(1).Enabled = bEnabled
        CollarStyleBtns(2).Enabled = bEnabled
        CollarShawlNotchBtns(1).Enabled = bEnabled
        CollarShawlNotchBtns(2).Enabled = bEnabled
        CollarShawlNotchBtns(3).Enabled = bEnabled
        LapelBtns(1).Enabled = bEnabled
        LapelBtns(2).Enabled = bEnabled
        LapelBtns(3).Enabled = bEnabled
        LapelShapeBtns(1).Enabled = bEnabled
        LapelShapeBtns(2).Enabled = bEnabled
        CollarNotchBtns(1).Enabled = bEnabled
        CollarNotchBtns(2).Enabled = bEnabled
        cmbNotchWidth.Enabled = bEnabled
        cmbNotchDepth.Enabled = bEnabled
        cmbNotchAngle.Enabled = bEnabled
        cmbPeakDepth.Enabled = bEnabled
        cmbLapelWidth.Enabled = bEnabled
        cmbLapelAngle.Enabled = bEnabled
        cmbNotchPoint.Enabled = bEnabled
    End Sub
    ''' <summary>
    ''' Lining buttons 1 and 2 stay enabled only when the style name is in the list, HemShape is 1
    ''' or 4, and both extensions are zero. Every other path disables them and forces Lining 1,
    ''' "Facings Only". Example: "Blazer", HemShape 4, CfExtension 0.5 gives facings only.
    ''' </summary>
    Friend Sub SetLiningOptions()

        Select Case udtStyleText.UStyle
            Case "Classic", "Box", "Panel", "Peplum", "Cape", "Dolman", "Kimono", "Trench Coat", "Tail Coat", "Blazer"
                Select Case udtStyle.HemShape
                    Case 1, 4
                        If udtSetting.CfExtension <> 0 Or udtSetting.CbExtension <> 0 Then
                            LiningBtns(1).Enabled = False
                            LiningBtns(2).Enabled = False
                            udtStyle.Lining = 1
                            udtStyleText.Lining = "Facings Only"
                            ' The lining value is used directly as the button index, so the
                            ' checked button matches udtStyle.Lining.
                            LiningBtns(udtStyle.Lining).Checked = True
                        Else
                            LiningBtns(1).Enabled = True
                            LiningBtns(2).Enabled = True
                        End If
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
    ''' The list is rebuilt only for allowed styles and necklines, and only when gbSetCollars is
    ''' False. When the list is disabled, its existing items are left in place.
    ''' </summary>
    Friend Sub LoadCollarsListBox()
        Dim bEnable As Boolean = True
        Try
            Select Case udtStyleText.UStyle
                Case "Bolero Vest", "Wrap Shirt", "Hoodie", "Formal Vest", "Bolero", "Hooded Wrap"
                    bEnable = False
                Case Else
                    Select Case udtStyle.FNeckline
                        Case 8, 9, 12, 13, 15, 17
                            bEnable = False
                        Case Else
                            If gbSetCollars = False Then LoadCollarsListBoxByNeckline()
                    End Select
            End Select
            ' Checked after the style and neckline tests, so BClosure 4 disables the list even
            ' where they allowed it.
            Select Case udtStyle.BClosure
                Case 4
                    bEnable = False 'no collar
            End Select
            lstCollarStyles.Enabled = bEnable
            ' For the shawl neckline the list holds shawl types, so the selection is matched by
            ' ShawlType text instead of CollarStyle text.
            Select Case udtStyle.FNeckline
                Case 11 'shawl
                    lstCollarStyles.SelectedItem = udtStyleText.ShawlType
                Case Else
                    lstCollarStyles.SelectedItem = udtStyleText.CollarStyle
            End Select
        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            Call GeneralError(sProcName, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Clears the list, then adds collar names for the current neckline in display order, filtered
    ''' by front and back closure, garment type and style name. Necklines with no case, such as 8 or
    ''' 12, leave the list empty. Every entry is added with the same iImage value of 3.
    ''' </summary>
    Friend Sub LoadCollarsListBoxByNeckline()
        Dim iImage As Integer = 3
        Try
            lstCollarStyles.Items.Clear()
            Select Case udtStyle.FNeckline
                Case 1
                    Select Case udtStyle.UClosure
                        ' Front closure 4 or 5 gets a fixed list with no Mandarin, Nehru,
                        ' turtleneck or hood entries.
                        Case 4, 5
                            lstCollarStyles.Items.Add("No Collar", iImage)
                            lstCollarStyles.Items.Add("Binding", iImage)
                            lstCollarStyles.Items.Add("Convertible", iImage)
                            lstCollarStyles.Items.Add("Shirt", iImage)
                            lstCollarStyles.Items.Add("Dress Shirt", iImage)
                            lstCollarStyles.Items.Add("Band", iImage)
                            lstCollarStyles.Items.Add("Cut On Band", iImage)
                            lstCollarStyles.Items.Add("Wing Tip", iImage)
                            lstCollarStyles.Items.Add("Stand/Fall", iImage)
                            lstCollarStyles.Items.Add("Sport", iImage)
                        Case Else
                            lstCollarStyles.Items.Add("No Collar", iImage)
                            lstCollarStyles.Items.Add("Binding", iImage)
                            ' UClosure 0 adds the band entries only with BClosure 1 to 4. UClosure
                            ' 1 or 2 always adds Dress Shirt and both bands; any other value adds
                            ' neither.
                            Select Case udtStyle.UClosure
                                Case 0
                                    Select Case udtStyle.BClosure
                                        Case 1 To 4
                                            lstCollarStyles.Items.Add("Band", iImage)
                                            lstCollarStyles.Items.Add("Cut On Band", iImage)
                                        Case Else
                                    End Select
                                Case 1, 2
                                    lstCollarStyles.Items.Add("Dress Shirt", iImage)
                                    lstCollarStyles.Items.Add("Band", iImage)
                                    lstCollarStyles.Items.Add("Cut On Band", iImage)
                            End Select
                            lstCollarStyles.Items.Add("Convertible", iImage)
                            lstCollarStyles.Items.Add("Shirt", iImage)
                            lstCollarStyles.Items.Add("Mandarin", iImage)
                            lstCollarStyles.Items.Add("Nehru", iImage)
                            lstCollarStyles.Items.Add("Wing Tip", iImage)
                            lstCollarStyles.Items.Add("Stand/Fall", iImage)
                            lstCollarStyles.Items.Add("Knit Band", iImage)
                            ' Turtleneck, Henley and Tab need either a garment type other than 5
                            ' with UClosure 0, or UClosure 7 with BClosure 0. For example, garment
                            ' type 5 with UClosure 0 leaves them out.
                            If (giGarmentType <> 5 And udtStyle.UClosure = 0) Or (udtStyle.UClosure = 7 And udtStyle.BClosure = 0) Then
                                lstCollarStyles.Items.Add("Turtleneck", iImage)
                                lstCollarStyles.Items.Add("Henley", iImage)
                                lstCollarStyles.Items.Add("Tab", iImage)
                            End If
                            lstCollarStyles.Items.Add("Mock Turtleneck", iImage)
                            lstCollarStyles.Items.Add("Sport", iImage)
                            ' Hood and ribbing entries are offered only when there is no back
                            ' closure (BClosure 0).
                            If udtStyle.BClosure = 0 Then
                                lstCollarStyles.Items.Add("Fitted Hood", iImage)
                                lstCollarStyles.Items.Add("Sport Hood", iImage)
                                lstCollarStyles.Items.Add("Ribbing", iImage)
                            End If
                    End Select
                Case 2
                    lstCollarStyles.Items.Add("No Collar", iImage)
                    lstCollarStyles.Items.Add("Convertible", iImage)
                    lstCollarStyles.Items.Add("Shirt", iImage)
                    lstCollarStyles.Items.Add("Mandarin", iImage)
                    lstCollarStyles.Items.Add("Nehru", iImage)
                    lstCollarStyles.Items.Add("Wing Tip", iImage)
                    lstCollarStyles.Items.Add("Knit Band", iImage)
                    lstCollarStyles.Items.Add("Stand/Fall", iImage)
                    lstCollarStyles.Items.Add("Sport", iImage)
                Case 5, 6
                    lstCollarStyles.Items.Add("No Collar", iImage)
                    lstCollarStyles.Items.Add("Binding", iImage)
                    lstCollarStyles.Items.Add("Convertible", iImage)
                    lstCollarStyles.Items.Add("Shirt", iImage)
                    lstCollarStyles.Items.Add("Mandarin", iImage)
                    lstCollarStyles.Items.Add("Nehru", iImage)
                    lstCollarStyles.Items.Add("Wing Tip", iImage)
                    lstCollarStyles.Items.Add("Stand/Fall", iImage)
                    lstCollarStyles.Items.Add("Ribbing", iImage)
                    ' Same gate as for neckline 1, here controlling Henley and Crossover.
                    If (giGarmentType <> 5 And udtStyle.UClosure = 0) Or (udtStyle.UClosure = 7 And udtStyle.BClosure = 0) Then
                        lstCollarStyles.Items.Add("Henley", iImage)
                        lstCollarStyles.Items.Add("Crossover", iImage)
                    End If
                    lstCollarStyles.Items.Add("Italian", iImage)
                    lstCollarStyles.Items.Add("Vee Neck", iImage)
                    lstCollarStyles.Items.Add("Vee Notched", iImage)
                    lstCollarStyles.Items.Add("Vee Star", iImage)
                    lstCollarStyles.Items.Add("Vee Wing", iImage)
                    lstCollarStyles.Items.Add("Vee Clover", iImage)
                    lstCollarStyles.Items.Add("Sailor", iImage)
                    lstCollarStyles.Items.Add("Sailor Inset", iImage)
                Case 4
                    Select Case udtStyleText.UStyle
                        Case "Banded Tank"
                            lstCollarStyles.Items.Add("No Collar", iImage)
                            lstCollarStyles.Items.Add("Binding", iImage)
                        Case Else
                            lstCollarStyles.Items.Add("No Collar", iImage)
                            lstCollarStyles.Items.Add("Binding", iImage)
                            lstCollarStyles.Items.Add("Mock Cowl", iImage)
                            lstCollarStyles.Items.Add("Scoop Neck", iImage)
                            lstCollarStyles.Items.Add("Ribbing", iImage)
                            ' Unlike necklines 1, 5 and 6, this gate has no garment-type test, so
                            ' UClosure 0 alone admits Henley.
                            If udtStyle.UClosure = 0 Or (udtStyle.UClosure = 7 And udtStyle.BClosure = 0) Then
                                lstCollarStyles.Items.Add("Henley", iImage)
                            End If
                    End Select
                Case 7
                    lstCollarStyles.Items.Add("No Collar", iImage)
                    lstCollarStyles.Items.Add("Binding", iImage)
                    lstCollarStyles.Items.Add("Boat Neck", iImage)
                Case 3
                    Select Case udtStyle.UClosure
                        Case 4, 5
                            lstCollarStyles.Items.Add("No Collar", iImage)
                            lstCollarStyles.Items.Add("Binding", iImage)
                        Case Else
                            lstCollarStyles.Items.Add("No Collar", iImage)
                            lstCollarStyles.Items.Add("Binding", iImage)
                            lstCollarStyles.Items.Add("Ribbing", iImage)
                            lstCollarStyles.Items.Add("Cowl", iImage)
                            lstCollarStyles.Items.Add("Mock Turtleneck", iImage)
                            ' Same gate without the garment-type test, admitting TurtleNeck,
                            ' Henley and Tab.
                            If udtStyle.UClosure = 0 Or (udtStyle.UClosure = 7 And udtStyle.BClosure = 0) Then
                                lstCollarStyles.Items.Add("TurtleNeck", iImage)
                                lstCollarStyles.Items.Add("Henley", iImage)
                                lstCollarStyles.Items.Add("Tab", iImage)
                            End If
                    End Select
                Case 14
                    lstCollarStyles.Items.Add("No Collar", iImage)
                    lstCollarStyles.Items.Add("Convertible", iImage)
                    lstCollarStyles.Items.Add("Shirt", iImage)
                    lstCollarStyles.Items.Add("Mandarin", iImage)
                    lstCollarStyles.Items.Add("Nehru", iImage)
                    lstCollarStyles.Items.Add("Wing Tip", iImage)
                    lstCollarStyles.Items.Add("Stand/Fall", iImage)
                    lstCollarStyles.Items.Add("Sport", iImage)
                    lstCollarStyles.Items.Add("Knit Band", iImage)
                    lstCollarStyles.Items.Add("Mock Turtleneck", iImage)
                    lstCollarStyles.Items.Add("Peter Pan", iImage)
                    If udtStyle.BClosure = 0 Then
                        lstCollarStyles.Items.Add("Fitted Hood", iImage)
                        lstCollarStyles.Items.Add("Sport Hood", iImage)
                    End If
                Case 10 'lapel
                    lstCollarStyles.Items.Add("Notched", iImage)
                    ' Revere is offered with Notched except for the "Raglan" style.
                    If udtStyleText.UStyle <> "Raglan" Then lstCollarStyles.Items.Add("Revere", iImage)
                Case 11 'shawl
                    ' Shawl neckline lists shawl types; LoadCollarsListBox selects among them by
                    ' ShawlType text.
                    lstCollarStyles.Items.Add("Standard", iImage)
                    lstCollarStyles.Items.Add("Wing", iImage)
                    lstCollarStyles.Items.Add("Notched", iImage)
            End Select
        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            Call GeneralError(sProcName, ex)
        End Try
    End Sub
End Module
