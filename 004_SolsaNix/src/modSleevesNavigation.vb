''' <summary>
''' Sets which sleeve option controls are enabled and keeps the chosen sleeve options consistent
''' with the current style, seam, hem shape, cuff and detachable setting. SetSleeveStyles switches
''' on udtStyle.SleeveStyle and calls the Enable helpers first, so each case's later explicit
''' settings win over them. The other Set procedures each set controls from one option. Length, seam
''' and hem shape choices are each stored three ways: a code in udtStyle, a text in udtStyleText and
''' a checked button whose index equals the code, and every reset here updates all three. While
''' gbLoadStyle is True most resets are skipped, though several forced resets do not test it.
''' </summary>
Module modSleevesNavigation

    ' ***************************************************************************************************
    ' SetSleeveStyles: this procedure sets all of the sleeve menuItems.
    ' ***************************************************************************************************
    Friend Sub SetSleeveStyles()
        ' bEnable is a scratch flag that a case reuses to set several controls alike. As a local
        ' Boolean it starts False on every call, so a case that never assigns it, such as 29,
        ' disables whatever it is passed to.
        Dim bEnable As Boolean
        ' bFlag is the argument of the final LoadSleeveCuffsListBox call. Cases for styles that
        ' take no cuff clear it. An empty case, an unlisted style code and a few cuff-less cases
        ' such as 14, 18 and 38 leave it True.
        Dim bFlag As Boolean = True
        Dim lCurrentStyle As Integer

        ' Any exception below goes to GeneralError with this procedure's name, and the remaining
        ' steps are skipped, including the final cuff list load.
        Try

            ' Baseline for every style: all of these controls start disabled, so each case only
            ' turns back on what that style uses. A style with an empty case, or a code with no
            ' case at all, ends with all of them off.
            gbShirtSleeve = False
            ' The godet buttons stay off here for every style; in this module only
            ' SetSleeveHemShape turns them on, and only for hem shape 7.
            SleeveGodetBtns(1).Enabled = False
            SleeveGodetBtns(2).Enabled = False
            SleeveGodetBtns(3).Enabled = False
            cmbSleeveLength.Enabled = False
            cmbSleeveHemCir.Enabled = False
            cmbSleeveHemWidth.Enabled = False
            cmbSleeveCapHeight.Enabled = False
            cmbSleeveGathers.Enabled = False
            cmbSleeveFlare.Enabled = False
            cmbSleevePleatWidth.Enabled = False
            cmbSleeveElbowCir.Enabled = False
            cmbSleeveElbowDepth.Enabled = False
            ' The cap buttons are re-enabled per case and do not always follow cmbSleeveCapHeight.
            ' Code 41 turns the buttons on with the box off, and code 4 turns the box on with the
            ' buttons off.
            cmdCapUp.Enabled = False
            cmdCapDown.Enabled = False
            cmdCapReset.Enabled = False

            ' Sleeves are detachable capable
            If (Not gbLoadStyle) Then
                ' Skipped while a style is loading, so a loaded detachable or gusset choice is not
                ' cleared by the two tests below. The per-style switch further down still runs
                ' either way.
                lCurrentStyle = udtStyle.SleeveStyle
                ' Only codes 2, 29, 32 and 33 can keep a detachable sleeve. Any other code clears
                ' udtStyle.SleeveDetachable as well as the checkbox. This matters later because
                ' EnableSleeveHemShape and EnableSleeveUnderarmSeam both read that flag and
                ' override their buttons when it is True.
                Select Case lCurrentStyle
                    Case 2, 29, 32, 33
                        chkDetachableSleeve.Enabled = True
                    Case Else
                        ' If sleeve is not convertible, then make sure sleeve cannot be detachable
                        udtStyle.SleeveDetachable = False
                        chkDetachableSleeve.Checked = False
                        chkDetachableSleeve.Enabled = False
                End Select

                ' If sleeve is gusset capable
                Select Case udtStyle.SleeveStyle
                    ' Codes in this list only have the gusset checkbox enabled, and their current
                    ' gusset choice is kept. Every other code clears the checkbox and the stored
                    ' udtStyle.SleeveGusset flag.
                    Case 2, 3, 5, 6, 8, 9, 10, 11, 12, 14, 17, 18, 19, 22, 23, 24, 26, 29, 30, 31, 32, 35, 37, 38, 39, 40, 41, 100
                        chkSleeveGusset.Enabled = True
                    Case Else
                        chkSleeveGusset.Enabled = False
                        chkSleeveGusset.Checked = False
                        udtStyle.SleeveGusset = False
                End Select

            End If

            ' Runs before the per-style switch. Each case below sets its controls afterwards, so
            ' for any control both touch, the case has the last word.
            Call ChangeSleeveLength()

            ' Style Turn On/Off Sleeve Methods
            Select Case udtStyle.SleeveStyle

                ' Every case calls the Enable helpers first and then sets single controls, so the
                ' explicit lines override the helpers. Cases without EnableSleeveCuffs leave
                ' cmbSleeveCuffWidth and cmbSleeveCuffLength as they were before this call. Codes
                ' 0, 1 and 100 get no sleeve options. Disabling lengths, hem shapes and seams also
                ' resets a non-wrist length, the hem shape and the seam to wrist, Straight and
                ' Tapered, unless a style is loading.
                Case 0, 1, 100
                    bFlag = False
                    EnableSleeveLengths(False)
                    EnableSleeveHemShape(False)
                    EnableSleeveUnderarmSeam(False)

                ' Code 2 enables every option group and the cap controls, but keeps gathers and
                ' flare off.
                Case 2
                    EnableSleeveCuffs(True)
                    EnableSleeveLengths(True)
                    EnableSleeveHemShape(True)
                    EnableSleeveUnderarmSeam(True)

                    cmbSleeveLength.Enabled = True
                    ' The hem circumference box comes on only while no cuff is chosen (SleeveCuff
                    ' 0). This matches the Case Else of SetSleeveCuffStyles, which covers cuff 0
                    ' and turns that box on.
                    If (udtStyle.SleeveCuff = 0) Then
                        cmbSleeveHemCir.Enabled = True
                    End If

                    ' Hem width is enabled only when udtSetting.SeamAll is above zero. At zero or
                    ' below it keeps the disabled state from the baseline; this same test recurs
                    ' in most cases below.
                    If (udtSetting.SeamAll > 0#) Then
                        cmbSleeveHemWidth.Enabled = True
                    End If

                    cmbSleeveCapHeight.Enabled = True
                    cmbSleeveGathers.Enabled = False
                    cmbSleeveFlare.Enabled = False
                    cmdCapUp.Enabled = True
                    cmdCapDown.Enabled = True
                    cmdCapReset.Enabled = True

                ' Code 41 keeps cuffs but disables the length, hem shape and seam buttons. That
                ' resets a non-wrist length option to wrist outside a load. cmbSleeveLength is
                ' then re-enabled, so the length value stays editable while the option buttons are
                ' off.
                Case 41
                    EnableSleeveCuffs(True)
                    EnableSleeveLengths(False)
                    EnableSleeveHemShape(False)
                    EnableSleeveUnderarmSeam(False)
                    bEnable = True
                    cmbSleeveLength.Enabled = bEnable

                    If (udtStyle.SleeveCuff = 0) Then
                        cmbSleeveHemCir.Enabled = bEnable
                    End If

                    If (udtSetting.SeamAll > 0#) Then
                        cmbSleeveHemWidth.Enabled = True
                    End If

                    ' The cap height box stays off for code 41, while its up, down and reset
                    ' buttons are on through bEnable.
                    cmbSleeveCapHeight.Enabled = False
                    cmdCapUp.Enabled = bEnable
                    cmdCapDown.Enabled = bEnable
                    cmdCapReset.Enabled = bEnable

                ' Code 40 leaves hem shapes off but enables seams. For code 40,
                ' EnableSleeveUnderarmSeam itself then disables seam buttons 3 to 6 and forces
                ' seam 1 (Tapered), so only buttons 1 and 2 remain usable.
                Case 40
                    EnableSleeveCuffs(True)
                    EnableSleeveLengths(True)
                    EnableSleeveHemShape(False)
                    EnableSleeveUnderarmSeam(True)
                    bEnable = True
                    cmbSleeveLength.Enabled = bEnable

                    If (udtStyle.SleeveCuff = 0) Then
                        cmbSleeveHemCir.Enabled = bEnable
                    End If

                    If (udtSetting.SeamAll > 0#) Then
                        cmbSleeveHemWidth.Enabled = True
                    End If

                    cmbSleeveCapHeight.Enabled = False
                    cmdCapUp.Enabled = bEnable
                    cmdCapDown.Enabled = bEnable
                    cmdCapReset.Enabled = bEnable

                ' Code 22 sets the same boxes as code 2. It differs in that hem shapes and seams
                ' are disabled, which resets them to Straight and Tapered outside a load.
                Case 22
                    EnableSleeveCuffs(True)
                    EnableSleeveLengths(True)
                    EnableSleeveHemShape(False)
                    EnableSleeveUnderarmSeam(False)

                    cmbSleeveLength.Enabled = True
                    If (udtStyle.SleeveCuff = 0) Then
                        cmbSleeveHemCir.Enabled = True
                    End If

                    If (udtSetting.SeamAll > 0#) Then
                        cmbSleeveHemWidth.Enabled = True
                    End If

                    cmbSleeveCapHeight.Enabled = True
                    cmbSleeveGathers.Enabled = False
                    cmbSleeveFlare.Enabled = False
                    cmdCapUp.Enabled = True
                    cmdCapDown.Enabled = True
                    cmdCapReset.Enabled = True

                ' Code 3 ends with the same control states as code 2; the lines only differ in
                ' routing the True values through bEnable.
                Case 3
                    EnableSleeveCuffs(True)
                    EnableSleeveLengths(True)
                    EnableSleeveHemShape(True)
                    EnableSleeveUnderarmSeam(True)
                    bEnable = True

                    cmbSleeveLength.Enabled = bEnable

                    If (udtStyle.SleeveCuff = 0) Then
                        cmbSleeveHemCir.Enabled = bEnable
                    End If

                    If (udtSetting.SeamAll > 0#) Then
                        cmbSleeveHemWidth.Enabled = True
                    End If

                    cmbSleeveCapHeight.Enabled = bEnable
                    cmbSleeveGathers.Enabled = False
                    cmbSleeveFlare.Enabled = False
                    cmdCapUp.Enabled = bEnable
                    cmdCapDown.Enabled = bEnable
                    cmdCapReset.Enabled = bEnable

                ' Code 4 takes no cuff and no length, hem or seam options. Only the cap height box
                ' is re-enabled, and its buttons stay off.
                Case 4
                    bFlag = False
                    EnableSleeveLengths(False)
                    EnableSleeveHemShape(False)
                    EnableSleeveUnderarmSeam(False)
                    bEnable = False
                    cmbSleeveLength.Enabled = bEnable
                    cmbSleeveHemCir.Enabled = bEnable
                    cmbSleeveHemWidth.Enabled = False
                    cmbSleeveCapHeight.Enabled = True
                    cmbSleeveGathers.Enabled = bEnable
                    cmbSleeveFlare.Enabled = bEnable

                    cmdCapUp.Enabled = bEnable
                    cmdCapDown.Enabled = bEnable
                    cmdCapReset.Enabled = bEnable

                ' Code 5 takes no cuff. The length buttons and length box are on, as are cap
                ' height and, after bEnable is flipped to True, the cap buttons. The hem, gathers
                ' and flare boxes stay off.
                Case 5
                    bFlag = False
                    EnableSleeveLengths(True)
                    EnableSleeveHemShape(False)
                    EnableSleeveUnderarmSeam(False)
                    bEnable = False
                    cmbSleeveLength.Enabled = True
                    cmbSleeveHemCir.Enabled = bEnable
                    cmbSleeveHemWidth.Enabled = False
                    cmbSleeveCapHeight.Enabled = True
                    cmbSleeveGathers.Enabled = bEnable
                    cmbSleeveFlare.Enabled = bEnable
                    bEnable = True
                    cmdCapUp.Enabled = bEnable
                    cmdCapDown.Enabled = bEnable
                    cmdCapReset.Enabled = bEnable

                ' Code 12 ends like code 5, except that it keeps cuffs: bFlag stays True and
                ' EnableSleeveCuffs(True) turns the cuff boxes on.
                Case 12
                    EnableSleeveCuffs(True)
                    EnableSleeveLengths(True)
                    EnableSleeveHemShape(False)
                    EnableSleeveUnderarmSeam(False)
                    bEnable = False
                    cmbSleeveLength.Enabled = True
                    cmbSleeveHemCir.Enabled = bEnable
                    cmbSleeveHemWidth.Enabled = False
                    cmbSleeveCapHeight.Enabled = True
                    cmbSleeveGathers.Enabled = bEnable
                    cmbSleeveFlare.Enabled = bEnable
                    bEnable = True
                    cmdCapUp.Enabled = bEnable
                    cmdCapDown.Enabled = bEnable
                    cmdCapReset.Enabled = bEnable

                ' Code 6 keeps cuffs, lengths and all cap controls. Hem circumference and width
                ' follow the usual cuff and SeamAll tests, and gathers and flare stay off.
                Case 6
                    EnableSleeveCuffs(True)
                    EnableSleeveLengths(True)
                    EnableSleeveHemShape(False)
                    EnableSleeveUnderarmSeam(False)
                    bEnable = False
                    cmbSleeveLength.Enabled = True

                    If (udtStyle.SleeveCuff = 0) Then
                        cmbSleeveHemCir.Enabled = True
                    End If

                    If (udtSetting.SeamAll > 0#) Then
                        cmbSleeveHemWidth.Enabled = True
                    End If

                    cmbSleeveCapHeight.Enabled = True
                    cmbSleeveGathers.Enabled = bEnable
                    cmbSleeveFlare.Enabled = bEnable
                    cmdCapUp.Enabled = True
                    cmdCapDown.Enabled = True
                    cmdCapReset.Enabled = True

                ' Code 7 is set like code 4, except that the cap up, down and reset buttons are
                ' turned on.
                Case 7
                    bFlag = False
                    EnableSleeveLengths(False)
                    EnableSleeveHemShape(False)
                    EnableSleeveUnderarmSeam(False)
                    bEnable = False
                    cmbSleeveLength.Enabled = bEnable
                    cmbSleeveHemCir.Enabled = bEnable
                    cmbSleeveHemWidth.Enabled = False
                    cmbSleeveCapHeight.Enabled = True
                    cmbSleeveGathers.Enabled = bEnable
                    cmbSleeveFlare.Enabled = bEnable
                    cmdCapUp.Enabled = True
                    cmdCapDown.Enabled = True
                    cmdCapReset.Enabled = True

                ' Code 42 takes no cuff and re-enables only the gathers box. The shoulder length
                ' is also fixed and its box locked.
                Case 42
                    bFlag = False
                    EnableSleeveLengths(False)
                    EnableSleeveHemShape(False)
                    EnableSleeveUnderarmSeam(False)
                    cmbSleeveGathers.Enabled = True
                    bEnable = False
                    cmbSleeveLength.Enabled = bEnable
                    cmbSleeveHemCir.Enabled = bEnable
                    cmbSleeveHemWidth.Enabled = bEnable
                    cmbSleeveCapHeight.Enabled = bEnable
                    cmbSleeveFlare.Enabled = bEnable
                    cmdCapUp.Enabled = bEnable
                    cmdCapDown.Enabled = bEnable
                    cmdCapReset.Enabled = bEnable
                    ' The stored shoulder length is set to -0.5. For display it is multiplied by
                    ' udtGlobal.dUnits and rounded to udtGlobal.RoundUnits decimals; for example,
                    ' dUnits 2.54 and RoundUnits 1 give -1.27, shown as -1.3. The box is disabled
                    ' right after, so this value cannot be edited while this style is active.
                    udtSetting.ShoulderLength = -0.5
                    cmbShoulderLength.Text = Math.Round(udtSetting.ShoulderLength * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString()
                    cmbShoulderLength.Enabled = False

                ' Code 21 takes no cuff and leaves every sleeve box and cap button off, including
                ' cap height.
                Case 21
                    bFlag = False
                    EnableSleeveLengths(False)
                    EnableSleeveHemShape(False)
                    EnableSleeveUnderarmSeam(False)
                    bEnable = False
                    cmbSleeveLength.Enabled = bEnable
                    cmbSleeveHemCir.Enabled = bEnable
                    cmbSleeveHemWidth.Enabled = False
                    cmbSleeveCapHeight.Enabled = bEnable
                    cmbSleeveGathers.Enabled = bEnable
                    cmbSleeveFlare.Enabled = bEnable
                    cmdCapUp.Enabled = bEnable
                    cmdCapDown.Enabled = bEnable
                    cmdCapReset.Enabled = bEnable

                ' Code 8 enables every option group and gathers. The hem circumference box comes
                ' on whatever the cuff, and the cap controls and flare stay off.
                Case 8
                    EnableSleeveCuffs(True)
                    EnableSleeveLengths(True)
                    EnableSleeveHemShape(True)
                    EnableSleeveUnderarmSeam(True)
                    bEnable = False
                    cmbSleeveLength.Enabled = True
                    cmbSleeveHemCir.Enabled = True

                    If (udtSetting.SeamAll > 0#) Then
                        cmbSleeveHemWidth.Enabled = True
                    End If

                    cmbSleeveCapHeight.Enabled = bEnable
                    cmbSleeveGathers.Enabled = True
                    cmbSleeveFlare.Enabled = bEnable
                    cmdCapUp.Enabled = bEnable
                    cmdCapDown.Enabled = bEnable
                    cmdCapReset.Enabled = bEnable
                    ' As for code 42, the shoulder length is pinned at -0.5 in stored units,
                    ' rounded for display and locked.
                    udtSetting.ShoulderLength = -0.5
                    cmbShoulderLength.Text = Math.Round(udtSetting.ShoulderLength * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString()
                    cmbShoulderLength.Enabled = False

                ' Code 10 keeps cuffs, hem shapes and seams but turns the length buttons off.
                ' Further down, the length is overwritten with the default wrist length with no
                ' gbLoadStyle test, so this also happens while a style is loading.
                Case 10
                    EnableSleeveCuffs(True)
                    EnableSleeveLengths(False)
                    EnableSleeveHemShape(True)
                    EnableSleeveUnderarmSeam(True)
                    bEnable = True
                    ' Seam buttons 4 and 5 were just enabled by EnableSleeveUnderarmSeam(True) and
                    ' are switched off again here. A stored seam of 4 or 5 is then moved to 1
                    ' (Tapered) so that the checked seam is not a disabled button.
                    SleeveSeamBtns(4).Enabled = False
                    SleeveSeamBtns(5).Enabled = False
                    Select Case udtStyle.SleeveSeam
                        Case 4, 5
                            udtStyle.SleeveSeam = 1
                            udtStyleText.SleeveSeam = "Tapered"
                            SleeveSeamBtns(udtStyle.SleeveSeam).Checked = True
                    End Select

                    cmbSleeveLength.Enabled = False

                    If (udtStyle.SleeveCuff = 0) Then
                        cmbSleeveHemCir.Enabled = bEnable
                    End If

                    If (udtSetting.SeamAll > 0#) Then
                        cmbSleeveHemWidth.Enabled = True
                    End If

                    cmbSleeveCapHeight.Enabled = False
                    cmbSleeveGathers.Enabled = False
                    cmbSleeveFlare.Enabled = False
                    ' SleeveLength is replaced by udtDefault.SleeveWristLen and the box text is
                    ' recomputed with the same scale-and-round formula. The box itself was
                    ' disabled above, so the value cannot be edited afterwards.
                    udtSetting.SleeveLength = udtDefault.SleeveWristLen
                    cmbSleeveLength.Text = Math.Round(udtSetting.SleeveLength * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString()
                    cmdCapUp.Enabled = bEnable
                    cmdCapDown.Enabled = bEnable
                    cmdCapReset.Enabled = bEnable

                ' Code 11 is set like code 3, and in addition enables the pleat width box, which
                ' otherwise stays off from the baseline.
                Case 11
                    EnableSleeveCuffs(True)
                    EnableSleeveLengths(True)
                    EnableSleeveHemShape(True)
                    EnableSleeveUnderarmSeam(True)
                    bEnable = True
                    cmbSleeveLength.Enabled = bEnable

                    If (udtStyle.SleeveCuff = 0) Then
                        cmbSleeveHemCir.Enabled = bEnable
                    End If

                    If (udtSetting.SeamAll > 0#) Then
                        cmbSleeveHemWidth.Enabled = True
                    End If

                    cmbSleeveCapHeight.Enabled = True
                    cmbSleeveGathers.Enabled = False
                    cmbSleeveFlare.Enabled = False
                    cmbSleevePleatWidth.Enabled = True
                    cmdCapUp.Enabled = bEnable
                    cmdCapDown.Enabled = bEnable
                    cmdCapReset.Enabled = bEnable

                ' Code 13 takes no cuff. The length buttons and length box are on; the hem, cap
                ' height, gathers, flare boxes and cap buttons are all off. Codes 28 and 35 below
                ' are set exactly the same way.
                Case 13
                    bFlag = False
                    EnableSleeveLengths(True)
                    EnableSleeveHemShape(False)
                    EnableSleeveUnderarmSeam(False)
                    bEnable = False
                    cmbSleeveLength.Enabled = True
                    cmbSleeveHemCir.Enabled = bEnable
                    cmbSleeveHemWidth.Enabled = False
                    cmbSleeveCapHeight.Enabled = bEnable
                    cmbSleeveGathers.Enabled = bEnable
                    cmbSleeveFlare.Enabled = bEnable
                    cmdCapUp.Enabled = bEnable
                    cmdCapDown.Enabled = bEnable
                    cmdCapReset.Enabled = bEnable

                ' Code 28 repeats the code 13 settings line for line.
                Case 28
                    bFlag = False
                    EnableSleeveLengths(True)
                    EnableSleeveHemShape(False)
                    EnableSleeveUnderarmSeam(False)
                    bEnable = False
                    cmbSleeveLength.Enabled = True
                    cmbSleeveHemCir.Enabled = bEnable
                    cmbSleeveHemWidth.Enabled = False
                    cmbSleeveCapHeight.Enabled = bEnable
                    cmbSleeveGathers.Enabled = bEnable
                    cmbSleeveFlare.Enabled = bEnable
                    cmdCapUp.Enabled = bEnable
                    cmdCapDown.Enabled = bEnable
                    cmdCapReset.Enabled = bEnable

                ' Code 35 repeats the code 13 settings line for line.
                Case 35
                    bFlag = False
                    EnableSleeveLengths(True)
                    EnableSleeveHemShape(False)
                    EnableSleeveUnderarmSeam(False)
                    bEnable = False
                    cmbSleeveLength.Enabled = True
                    cmbSleeveHemCir.Enabled = bEnable
                    cmbSleeveHemWidth.Enabled = False
                    cmbSleeveCapHeight.Enabled = bEnable
                    cmbSleeveGathers.Enabled = bEnable
                    cmbSleeveFlare.Enabled = bEnable
                    cmdCapUp.Enabled = bEnable
                    cmdCapDown.Enabled = bEnable
                    cmdCapReset.Enabled = bEnable

                ' Codes 14 and 38 disable lengths, hem shapes and seams. The cuff is forced to No
                ' Cuff in udtStyle and udtStyleText only; the cuff list selection is not set here.
                ' bFlag is left True for these codes.
                Case 14, 38
                    EnableSleeveLengths(False)
                    EnableSleeveHemShape(False)
                    EnableSleeveUnderarmSeam(False)
                    udtStyle.SleeveCuff = 0
                    udtStyleText.SleeveCuff = "No Cuff"
                    bEnable = False
                    cmbSleeveLength.Enabled = bEnable

                    ' SleeveCuff was set to 0 just above, so this test always passes here and the
                    ' hem circumference box is enabled.
                    If (udtStyle.SleeveCuff = 0) Then
                        cmbSleeveHemCir.Enabled = True
                    End If

                    cmbSleeveHemWidth.Enabled = False
                    cmbSleeveCapHeight.Enabled = bEnable
                    cmbSleeveGathers.Enabled = bEnable
                    cmbSleeveFlare.Enabled = bEnable
                    cmdCapUp.Enabled = bEnable
                    cmdCapDown.Enabled = bEnable
                    cmdCapReset.Enabled = bEnable
                    udtSetting.ShoulderLength = -0.5
                    ' The shoulder length is pinned at -0.5 and the box locked. Here the text is
                    ' the plain product with dUnits, without the Math.Round used for codes 42 and
                    ' 8.
                    cmbShoulderLength.Text = (udtSetting.ShoulderLength * udtGlobal.dUnits).ToString()
                    cmbShoulderLength.Enabled = False

                ' Code 37 turns on elbow depth, the length box, cap height and the cap buttons,
                ' while elbow circumference, gathers and flare stay off. Lengths, hem shapes and
                ' seams are disabled, with their usual resets outside a load.
                Case 37
                    EnableSleeveLengths(False)
                    EnableSleeveHemShape(False)
                    EnableSleeveUnderarmSeam(False)
                    cmbSleeveElbowDepth.Enabled = True
                    cmbSleeveLength.Enabled = True

                    If (udtStyle.SleeveCuff = 0) Then
                        cmbSleeveHemCir.Enabled = True
                    End If

                    If (udtSetting.SeamAll > 0#) Then
                        cmbSleeveHemWidth.Enabled = True
                    End If

                    cmbSleeveCapHeight.Enabled = True
                    bEnable = False
                    cmbSleeveGathers.Enabled = bEnable
                    cmbSleeveFlare.Enabled = bEnable
                    cmbSleeveElbowCir.Enabled = bEnable
                    cmdCapUp.Enabled = True
                    cmdCapDown.Enabled = True
                    cmdCapReset.Enabled = True

                ' Code 39 keeps cuffs and lengths and disables hem shapes. Cap height, gathers and
                ' flare stay off, while the cap buttons come on through bEnable.
                Case 39
                    EnableSleeveCuffs(True)
                    EnableSleeveLengths(True)
                    EnableSleeveHemShape(False)
                    bEnable = True
                    cmbSleeveLength.Enabled = bEnable

                    If (udtStyle.SleeveCuff = 0) Then
                        cmbSleeveHemCir.Enabled = bEnable
                    End If

                    If (udtSetting.SeamAll > 0#) Then
                        cmbSleeveHemWidth.Enabled = True
                    End If

                    cmbSleeveCapHeight.Enabled = False
                    cmbSleeveGathers.Enabled = False
                    cmbSleeveFlare.Enabled = False
                    ' The seam helper is called late in this case. For code 39 it already disables
                    ' seam button 6 and forces seam 1. The lines that follow also switch off
                    ' buttons 4 and 5 and move any seam 4 to 6 to Tapered.
                    EnableSleeveUnderarmSeam(True)
                    SleeveSeamBtns(4).Enabled = False
                    SleeveSeamBtns(5).Enabled = False
                    SleeveSeamBtns(6).Enabled = False
                    Select Case udtStyle.SleeveSeam
                        Case 4, 5, 6
                            udtStyle.SleeveSeam = 1
                            udtStyleText.SleeveSeam = "Tapered"
                            SleeveSeamBtns(udtStyle.SleeveSeam).Checked = True
                    End Select
                    cmdCapUp.Enabled = bEnable
                    cmdCapDown.Enabled = bEnable
                    cmdCapReset.Enabled = bEnable

                ' Code 18 gets exactly the settings of codes 14 and 38: no cuff, a locked length,
                ' the hem circumference box on, and the shoulder length pinned at -0.5 unrounded.
                Case 18
                    EnableSleeveLengths(False)
                    EnableSleeveHemShape(False)
                    EnableSleeveUnderarmSeam(False)
                    udtStyle.SleeveCuff = 0
                    udtStyleText.SleeveCuff = "No Cuff"
                    bEnable = False
                    cmbSleeveLength.Enabled = bEnable

                    If (udtStyle.SleeveCuff = 0) Then
                        cmbSleeveHemCir.Enabled = True
                    End If

                    cmbSleeveHemWidth.Enabled = False
                    cmbSleeveCapHeight.Enabled = bEnable
                    cmbSleeveGathers.Enabled = bEnable
                    cmbSleeveFlare.Enabled = bEnable
                    cmdCapUp.Enabled = bEnable
                    cmdCapDown.Enabled = bEnable
                    cmdCapReset.Enabled = bEnable
                    udtSetting.ShoulderLength = -0.5
                    cmbShoulderLength.Text = (udtSetting.ShoulderLength * udtGlobal.dUnits).ToString()
                    cmbShoulderLength.Enabled = False

                ' Code 19 takes no cuff and disables hem shapes, lengths and seams. Only cap
                ' height and, with no cuff, hem circumference stay usable.
                Case 19
                    bFlag = False
                    EnableSleeveHemShape(False)
                    EnableSleeveLengths(False)
                    EnableSleeveUnderarmSeam(False)
                    ' The length is reset to the default wrist length here regardless of
                    ' gbLoadStyle, and the length box is then disabled.
                    udtSetting.SleeveLength = udtDefault.SleeveWristLen
                    cmbSleeveLength.Text = Math.Round(udtSetting.SleeveLength * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString()
                    bEnable = False
                    cmbSleeveLength.Enabled = bEnable

                    If (udtStyle.SleeveCuff = 0) Then
                        cmbSleeveHemCir.Enabled = True
                    End If

                    cmbSleeveHemWidth.Enabled = False
                    cmbSleeveCapHeight.Enabled = True
                    cmbSleeveGathers.Enabled = bEnable
                    cmbSleeveFlare.Enabled = bEnable
                    cmdCapUp.Enabled = bEnable
                    cmdCapDown.Enabled = bEnable
                    cmdCapReset.Enabled = bEnable

                ' Code 29 has all four helpers enable their groups. Specific hem shape and seam
                ' buttons are then narrowed below. bEnable is never assigned in this case, so it
                ' is still False and the cap buttons stay disabled.
                Case 29
                    EnableSleeveCuffs(True)
                    EnableSleeveLengths(True)
                    EnableSleeveUnderarmSeam(True)
                    EnableSleeveHemShape(True)
                    cmbSleeveLength.Enabled = True

                    If (udtStyle.SleeveCuff = 0) Then
                        cmbSleeveHemCir.Enabled = True
                    End If

                    If (udtSetting.SeamAll > 0#) Then
                        cmbSleeveHemWidth.Enabled = True
                    End If

                    cmbSleeveCapHeight.Enabled = False
                    cmbSleeveGathers.Enabled = False
                    cmbSleeveFlare.Enabled = False
                    ' Hem shape buttons 6 and 8 are switched off. The reset test that follows
                    ' compares udtStyleText.SleeveHemShape rather than the code, so it relies on
                    ' the text holding exactly "Pointed" or "Wing Tip".
                    SleeveHemShapeBtns(6).Enabled = False
                    SleeveHemShapeBtns(8).Enabled = False
                    Select Case udtStyleText.SleeveHemShape
                        Case "Pointed", "Wing Tip"
                            udtStyle.SleeveHemShape = 1
                            udtStyleText.SleeveHemShape = "Straight"
                            SleeveHemShapeBtns(udtStyle.SleeveHemShape).Checked = True
                    End Select
                    SleeveSeamBtns(4).Enabled = False
                    SleeveSeamBtns(5).Enabled = False
                    SleeveSeamBtns(6).Enabled = False
                    ' Seam buttons 4 to 6 are switched off, and a seam whose text is one of these
                    ' three strings is moved to code 1 and "Tapered", which checks button 1.
                    Select Case udtStyleText.SleeveSeam
                        Case "Wrist Dart", "Elbow Dart", "Flared"
                            udtStyle.SleeveSeam = 1
                            udtStyleText.SleeveSeam = "Tapered"
                            SleeveSeamBtns(udtStyle.SleeveSeam).Checked = True
                    End Select
                    cmdCapUp.Enabled = bEnable
                    cmdCapDown.Enabled = bEnable
                    cmdCapReset.Enabled = bEnable

                ' Code 32 keeps cuffs and lengths, and its hem and seam handling depends on
                ' udtStyleText.UStyle.
                Case 32
                    EnableSleeveCuffs(True)
                    EnableSleeveLengths(True)
                    ' For "Warm Up" the detachable option is cleared and locked, and hem shapes
                    ' and seams are disabled. The seam helper then resets the seam to Tapered
                    ' outside a load.
                    If udtStyleText.UStyle = "Warm Up" Then
                        chkDetachableSleeve.Enabled = False
                        chkDetachableSleeve.Checked = False
                        udtStyle.SleeveDetachable = False
                        EnableSleeveHemShape(False)
                        EnableSleeveUnderarmSeam(False)
                    Else
                        ' In the other branch, hem shapes are enabled unless
                        ' udtStyleText.RaglanStyle is "Two Piece". Seams are enabled, the
                        ' detachable checkbox is re-enabled, and seam buttons 4 and 5 are switched
                        ' back off.
                        Select Case udtStyleText.RaglanStyle
                            Case "Two Piece"
                                EnableSleeveHemShape(False)
                            Case Else
                                EnableSleeveHemShape(True)
                        End Select
                        EnableSleeveUnderarmSeam(True)
                        chkDetachableSleeve.Enabled = True
                        SleeveSeamBtns(4).Enabled = False
                        SleeveSeamBtns(5).Enabled = False
                    End If
                    ' Runs after both branches: a stored seam of 4 or 5 is moved to Tapered, so it
                    ' is not left on a disabled button even during a load.
                    Select Case udtStyle.SleeveSeam
                        Case 4, 5
                            udtStyle.SleeveSeam = 1
                            udtStyleText.SleeveSeam = "Tapered"
                            SleeveSeamBtns(udtStyle.SleeveSeam).Checked = True
                    End Select
                    cmbSleeveLength.Enabled = True

                    If (udtStyle.SleeveCuff = 0) Then
                        cmbSleeveHemCir.Enabled = True
                    End If

                    If (udtSetting.SeamAll > 0#) Then
                        cmbSleeveHemWidth.Enabled = True
                    End If

                    cmbSleeveCapHeight.Enabled = False
                    cmbSleeveGathers.Enabled = False
                    cmbSleeveFlare.Enabled = False
                    ' For code 32 every cap control stays off, including the up, down and reset
                    ' buttons.
                    cmdCapUp.Enabled = False
                    cmdCapDown.Enabled = False
                    cmdCapReset.Enabled = False

                ' Code 33 keeps cuffs and lengths and disables hem shapes and seams. Hem
                ' circumference and width follow the usual tests, and cap height, gathers, flare
                ' and the cap buttons are all off through bEnable.
                Case 33
                    EnableSleeveCuffs(True)
                    EnableSleeveLengths(True)
                    EnableSleeveHemShape(False)
                    EnableSleeveUnderarmSeam(False)
                    bEnable = False
                    cmbSleeveLength.Enabled = True

                    If (udtStyle.SleeveCuff = 0) Then
                        cmbSleeveHemCir.Enabled = True
                    End If

                    If (udtSetting.SeamAll > 0#) Then
                        cmbSleeveHemWidth.Enabled = True
                    End If

                    cmbSleeveCapHeight.Enabled = bEnable
                    cmbSleeveGathers.Enabled = bEnable
                    cmbSleeveFlare.Enabled = bEnable
                    cmdCapUp.Enabled = bEnable
                    cmdCapDown.Enabled = bEnable
                    cmdCapReset.Enabled = bEnable

                ' Code 34 repeats the code 33 settings line for line.
                Case 34
                    EnableSleeveCuffs(True)
                    EnableSleeveLengths(True)
                    EnableSleeveHemShape(False)
                    EnableSleeveUnderarmSeam(False)
                    bEnable = False
                    cmbSleeveLength.Enabled = True

                    If (udtStyle.SleeveCuff = 0) Then
                        cmbSleeveHemCir.Enabled = True
                    End If

                    If (udtSetting.SeamAll > 0#) Then
                        cmbSleeveHemWidth.Enabled = True
                    End If

                    cmbSleeveCapHeight.Enabled = bEnable
                    cmbSleeveGathers.Enabled = bEnable
                    cmbSleeveFlare.Enabled = bEnable
                    cmdCapUp.Enabled = bEnable
                    cmdCapDown.Enabled = bEnable
                    cmdCapReset.Enabled = bEnable

                ' Codes 25 and 27 take no cuff and switch every sleeve box and cap button off.
                Case 25, 27
                    bFlag = False
                    EnableSleeveLengths(False)
                    EnableSleeveHemShape(False)
                    EnableSleeveUnderarmSeam(False)
                    bEnable = False
                    cmbSleeveLength.Enabled = bEnable
                    cmbSleeveHemCir.Enabled = bEnable
                    cmbSleeveHemWidth.Enabled = False
                    cmbSleeveCapHeight.Enabled = bEnable
                    cmbSleeveGathers.Enabled = bEnable
                    cmbSleeveFlare.Enabled = bEnable

                    cmdCapUp.Enabled = False
                    cmdCapDown.Enabled = False
                    cmdCapReset.Enabled = False

                ' Code 9 keeps cuffs and disables hem shapes and seams. It turns on the length
                ' box, cap controls, elbow circumference and elbow depth.
                Case 9
                    EnableSleeveCuffs(True)
                    EnableSleeveLengths(False)
                    EnableSleeveHemShape(False)
                    EnableSleeveUnderarmSeam(False)
                    bEnable = True
                    cmbSleeveLength.Enabled = bEnable

                    If (udtStyle.SleeveCuff = 0) Then
                        cmbSleeveHemCir.Enabled = bEnable
                    End If

                    If (udtSetting.SeamAll > 0#) Then
                        cmbSleeveHemWidth.Enabled = True
                    End If

                    cmbSleeveCapHeight.Enabled = bEnable
                    cmbSleeveGathers.Enabled = False
                    cmbSleeveFlare.Enabled = False
                    cmbSleeveElbowCir.Enabled = True
                    cmbSleeveElbowDepth.Enabled = True
                    cmdCapUp.Enabled = bEnable
                    cmdCapDown.Enabled = bEnable
                    cmdCapReset.Enabled = bEnable
                    ' EnableSleeveLengths(False) above disabled all four length buttons.
                    ' Re-enabling 3 and 4 leaves only options 1 and 2 unavailable for this style.
                    SleeveLengthBtns(3).Enabled = True
                    SleeveLengthBtns(4).Enabled = True
                    ' A sleeve no longer than the elbow depth is moved to wrist length and option
                    ' 4. For example, SleeveLength 10 with SleeveElbowDepth 12 is replaced by
                    ' udtDefault.SleeveWristLen, and equal values also trigger the reset. This
                    ' test does not look at gbLoadStyle.
                    If udtSetting.SleeveLength <= udtSetting.SleeveElbowDepth Then
                        udtSetting.SleeveLength = udtDefault.SleeveWristLen
                        cmbSleeveLength.Text = Math.Round(udtSetting.SleeveLength * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString()
                        udtStyle.SleeveLenOption = 4
                        udtStyleText.SleeveLenOption = "Wrist"
                        SleeveLengthBtns(udtStyle.SleeveLenOption).Checked = True
                    End If

                ' Code 15 forces No Cuff in udtStyle and udtStyleText, so the hem circumference
                ' test that follows always passes. Its remaining boxes and buttons are turned on
                ' directly: lengths, cap controls and pleat width.
                Case 15
                    bFlag = False
                    EnableSleeveLengths(True)
                    EnableSleeveHemShape(False)
                    EnableSleeveUnderarmSeam(False)
                    udtStyle.SleeveCuff = 0
                    udtStyleText.SleeveCuff = "No Cuff"
                    cmbSleeveLength.Enabled = True

                    If (udtStyle.SleeveCuff = 0) Then
                        cmbSleeveHemCir.Enabled = True
                    End If

                    If (udtSetting.SeamAll > 0#) Then
                        cmbSleeveHemWidth.Enabled = True
                    End If

                    cmbSleeveCapHeight.Enabled = True
                    cmbSleeveGathers.Enabled = False
                    cmbSleeveFlare.Enabled = False
                    cmbSleevePleatWidth.Enabled = True
                    cmdCapUp.Enabled = True
                    cmdCapDown.Enabled = True
                    cmdCapReset.Enabled = True

                ' Code 24 takes no cuff. EnableSleeveHemShape(False) disables all hem buttons, and
                ' then only buttons 1 and 3 are turned back on.
                Case 24
                    bFlag = False
                    EnableSleeveLengths(False)
                    EnableSleeveHemShape(False)
                    EnableSleeveUnderarmSeam(False)
                    bEnable = True
                    SleeveHemShapeBtns(1).Enabled = True
                    SleeveHemShapeBtns(3).Enabled = True
                    cmbSleeveLength.Enabled = bEnable

                    ' Either way the hem circumference box ends disabled for code 24, because the
                    ' baseline already turned it off.
                    If (udtStyle.SleeveCuff = 0) Then
                        cmbSleeveHemCir.Enabled = False
                    End If

                    If (udtSetting.SeamAll > 0#) Then
                        cmbSleeveHemWidth.Enabled = True
                    End If

                    cmbSleeveCapHeight.Enabled = bEnable
                    cmbSleeveFlare.Enabled = True
                    ' Gathers are tied to the hem shape text. The box is on only when
                    ' udtStyleText.SleeveHemShape is exactly "Gathered".
                    If udtStyleText.SleeveHemShape = "Gathered" Then
                        cmbSleeveGathers.Enabled = True
                    Else
                        cmbSleeveGathers.Enabled = False
                    End If
                    cmbSleeveElbowCir.Enabled = True
                    cmbSleeveElbowDepth.Enabled = True
                    cmdCapUp.Enabled = bEnable
                    cmdCapDown.Enabled = bEnable
                    cmdCapReset.Enabled = bEnable
                    ' Length buttons 3 and 4 come back on here after the helper disabled them. For
                    ' code 24, EnableSleeveLengths itself has already moved an option of 1 or 2 to
                    ' wrist.
                    SleeveLengthBtns(3).Enabled = True
                    SleeveLengthBtns(4).Enabled = True
                    ' Same elbow-depth guard as code 9: a length at or below
                    ' udtSetting.SleeveElbowDepth is reset to the default wrist length and option
                    ' 4.
                    If udtSetting.SleeveLength <= udtSetting.SleeveElbowDepth Then
                        udtSetting.SleeveLength = udtDefault.SleeveWristLen
                        cmbSleeveLength.Text = Math.Round(udtSetting.SleeveLength * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString()
                        udtStyle.SleeveLenOption = 4
                        udtStyleText.SleeveLenOption = "Wrist"
                        SleeveLengthBtns(udtStyle.SleeveLenOption).Checked = True
                    End If

                ' Code 30 takes no cuff and forces No Cuff, so the hem circumference box comes on.
                ' The length box stays off, while cap height and the cap buttons are on. Note that
                ' the elbow-depth guard at the end still runs even though the length buttons stay
                ' disabled.
                Case 30
                    bFlag = False
                    EnableSleeveLengths(False)
                    EnableSleeveHemShape(False)
                    EnableSleeveUnderarmSeam(False)
                    udtStyle.SleeveCuff = 0
                    udtStyleText.SleeveCuff = "No Cuff"
                    bEnable = True
                    cmbSleeveLength.Enabled = False

                    If (udtStyle.SleeveCuff = 0) Then
                        cmbSleeveHemCir.Enabled = bEnable
                    End If

                    If (udtSetting.SeamAll > 0#) Then
                        cmbSleeveHemWidth.Enabled = True
                    End If

                    cmbSleeveCapHeight.Enabled = bEnable
                    cmbSleeveGathers.Enabled = False
                    cmbSleeveFlare.Enabled = False
                    cmdCapUp.Enabled = bEnable
                    cmdCapDown.Enabled = bEnable
                    cmdCapReset.Enabled = bEnable
                    ' Even though the length buttons and box stay off for this style, a length at
                    ' or below the elbow depth is still reset to wrist.
                    If udtSetting.SleeveLength <= udtSetting.SleeveElbowDepth Then
                        udtSetting.SleeveLength = udtDefault.SleeveWristLen
                        cmbSleeveLength.Text = Math.Round(udtSetting.SleeveLength * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString()
                        udtStyle.SleeveLenOption = 4
                        udtStyleText.SleeveLenOption = "Wrist"
                        SleeveLengthBtns(udtStyle.SleeveLenOption).Checked = True
                    End If

                ' Code 31 repeats the code 30 settings, including the forced No Cuff and the
                ' elbow-depth guard.
                Case 31
                    bFlag = False
                    EnableSleeveLengths(False)
                    EnableSleeveHemShape(False)
                    EnableSleeveUnderarmSeam(False)
                    udtStyle.SleeveCuff = 0
                    udtStyleText.SleeveCuff = "No Cuff"
                    bEnable = True
                    cmbSleeveLength.Enabled = False

                    If (udtStyle.SleeveCuff = 0) Then
                        cmbSleeveHemCir.Enabled = bEnable
                    End If

                    If (udtSetting.SeamAll > 0#) Then
                        cmbSleeveHemWidth.Enabled = True
                    End If

                    cmbSleeveCapHeight.Enabled = bEnable
                    cmbSleeveGathers.Enabled = False
                    cmbSleeveFlare.Enabled = False
                    cmdCapUp.Enabled = bEnable
                    cmdCapDown.Enabled = bEnable
                    cmdCapReset.Enabled = bEnable
                    If udtSetting.SleeveLength <= udtSetting.SleeveElbowDepth Then
                        udtSetting.SleeveLength = udtDefault.SleeveWristLen
                        cmbSleeveLength.Text = Math.Round(udtSetting.SleeveLength * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString()
                        udtStyle.SleeveLenOption = 4
                        udtStyleText.SleeveLenOption = "Wrist"
                        SleeveLengthBtns(udtStyle.SleeveLenOption).Checked = True
                    End If

                ' Code 26 takes no cuff but keeps the cuff code as it is. It enables the length
                ' box, cap controls, flare, elbow depth, elbow circumference and length buttons 3
                ' and 4, and applies the same elbow-depth guard.
                Case 26
                    bFlag = False
                    EnableSleeveLengths(False)
                    EnableSleeveHemShape(False)
                    EnableSleeveUnderarmSeam(False)
                    bEnable = True
                    cmbSleeveLength.Enabled = bEnable

                    If (udtStyle.SleeveCuff = 0) Then
                        cmbSleeveHemCir.Enabled = bEnable
                    End If

                    If (udtSetting.SeamAll > 0#) Then
                        cmbSleeveHemWidth.Enabled = True
                    End If

                    cmbSleeveCapHeight.Enabled = bEnable
                    cmbSleeveGathers.Enabled = False
                    cmbSleeveFlare.Enabled = True
                    cmbSleeveElbowDepth.Enabled = True
                    cmbSleeveElbowCir.Enabled = True
                    cmdCapUp.Enabled = bEnable
                    cmdCapDown.Enabled = bEnable
                    cmdCapReset.Enabled = bEnable
                    SleeveLengthBtns(3).Enabled = True
                    SleeveLengthBtns(4).Enabled = True
                    If udtSetting.SleeveLength <= udtSetting.SleeveElbowDepth Then
                        udtSetting.SleeveLength = udtDefault.SleeveWristLen
                        cmbSleeveLength.Text = Math.Round(udtSetting.SleeveLength * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString()
                        udtStyle.SleeveLenOption = 4
                        udtStyleText.SleeveLenOption = "Wrist"
                        SleeveLengthBtns(udtStyle.SleeveLenOption).Checked = True
                    End If

                ' Code 17 keeps cuffs and enables every option group. Hem width is enabled without
                ' the SeamAll test, while hem circumference is never touched and so stays off from
                ' the baseline. Flare is on, and cap height, gathers and the cap buttons are off.
                Case 17
                    EnableSleeveCuffs(True)
                    EnableSleeveLengths(True)
                    EnableSleeveHemShape(True)
                    EnableSleeveUnderarmSeam(True)
                    cmbSleeveLength.Enabled = True
                    cmbSleeveHemWidth.Enabled = True
                    cmbSleeveCapHeight.Enabled = False
                    cmbSleeveGathers.Enabled = False
                    cmbSleeveFlare.Enabled = True
                    cmdCapUp.Enabled = False
                    cmdCapDown.Enabled = False
                    cmdCapReset.Enabled = False

                ' Codes 16, 20, 23 and 36 have empty cases. The helpers are not called, every
                ' control from the baseline stays disabled, and bFlag stays True.
                Case 16

                Case 20

                Case 23

                Case 36

            End Select

            ' The cuff list is loaded with bFlag. For cases that called EnableSleeveCuffs(True),
            ' this is the second load in the same pass, since that helper already loaded it.
            Call LoadSleeveCuffsListBox(bFlag)

        Catch ex As Exception
            Call GeneralError(System.Reflection.MethodInfo.GetCurrentMethod.Name, ex)
        End Try

    End Sub  ' SetSleeves

    ' ***************************************************************************************************
    ' EnableSleeveLengths: this procedure toggles the sleeve lengths.
    ' ***************************************************************************************************
    Friend Sub EnableSleeveLengths(ByVal bEnabled As Boolean)
        ' when True enable the length options and when False sets length to wrist, but does not enable the options.
        Try
            ' All four length option buttons follow the argument. SetSleeveStyles cases 9, 24 and
            ' 26 then re-enable buttons 3 and 4 after calling this with False.
            SleeveLengthBtns(1).Enabled = bEnabled
            SleeveLengthBtns(2).Enabled = bEnabled
            SleeveLengthBtns(3).Enabled = bEnabled
            SleeveLengthBtns(4).Enabled = bEnabled

            ' Code 24 has its own rule: options 1 and 2 are always replaced by wrist, option 4,
            ' together with its button and the default wrist length. This applies even when
            ' bEnabled is True and even while a style is loading.
            Select Case udtStyle.SleeveStyle
                Case 24
                    If (udtStyle.SleeveLenOption = 1 Or udtStyle.SleeveLenOption = 2) Then
                        udtStyle.SleeveLenOption = 4
                        udtStyleText.SleeveLenOption = "Wrist"
                        SleeveLengthBtns(udtStyle.SleeveLenOption).Checked = True
                        udtSetting.SleeveLength = udtDefault.SleeveWristLen
                        cmbSleeveLength.Text = Math.Round(udtSetting.SleeveLength * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString()
                    End If

                Case Else
                    ' For other styles, a reset happens only when disabling outside a load. For
                    ' example, option 2 with bEnabled False becomes option 4 "Wrist", button 4 is
                    ' checked and the length is set to udtDefault.SleeveWristLen. Enabling never
                    ' changes the stored option.
                    If (bEnabled = False And gbLoadStyle = False) Then
                        If (udtStyle.SleeveLenOption <> 4) Then
                            ' If the sleeve length option is not wrist length then set the length to the wrist setting
                            udtStyle.SleeveLenOption = 4
                            udtStyleText.SleeveLenOption = "Wrist"
                            SleeveLengthBtns(udtStyle.SleeveLenOption).Checked = True
                            udtSetting.SleeveLength = udtDefault.SleeveWristLen
                            cmbSleeveLength.Text = Math.Round(udtSetting.SleeveLength * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString()
                        End If
                    End If
            End Select

        Catch ex As Exception
            Call GeneralError(System.Reflection.MethodInfo.GetCurrentMethod.Name, ex)
        End Try

    End Sub  ' EnableSleeveLengths

    ' ***************************************************************************************************
    ' EnableSleeveCuffs: this procedure enables/disables cuffs listbox.
    ' ***************************************************************************************************
    Friend Sub EnableSleeveCuffs(ByVal bEnabled As Boolean)
        ' If True enable Sleeve listbox

        Try

            ' Only the cuff width and length boxes are toggled here. The cuff style list is
            ' refreshed by the LoadSleeveCuffsListBox call at the end.
            cmbSleeveCuffWidth.Enabled = bEnabled
            cmbSleeveCuffLength.Enabled = bEnabled

            ' Disabling outside a style load clears the cuff to code 0 and selects the "No Cuff"
            ' text in lstSleeveCuffStyles, so the list and the stored text agree. During a load
            ' the stored cuff is kept.
            If (bEnabled = False And gbLoadStyle = False) Then
                udtStyle.SleeveCuff = 0
                udtStyleText.SleeveCuff = "No Cuff"

                ' Select the "No cuff" Style
                lstSleeveCuffStyles.SelectedItem = udtStyleText.SleeveCuff

            End If

            ' The list is reloaded on every call with the same flag, whether enabling or
            ' disabling.
            Call LoadSleeveCuffsListBox(bEnabled)

        Catch ex As Exception
            Call GeneralError(System.Reflection.MethodInfo.GetCurrentMethod.Name, ex)
        End Try

    End Sub

    ' ***************************************************************************************************
    ' EnableSleeveHemShape: this procedure enables/disables hemshape.
    ' ***************************************************************************************************
    Friend Sub EnableSleeveHemShape(ByVal bEnabled As Boolean)
        ' when True enable hemshapes,
        ' when False disable all except Straight and set Straight
        Try
            ' Buttons 3 and 8 are set first from the seam code. Seam 1 lets them follow the
            ' argument. Seam 2 turns off 8. Seam 3 turns off 3 and 8. Any other seam code leaves
            ' both as they were.
            Select Case udtStyle.SleeveSeam

                ' Seams 4 to 6 clear the local bEnabled, which is ByVal, so the caller's value is
                ' unchanged. From here on this call takes the disabled path, including the
                ' Straight reset below.
                Case 4, 5, 6
                    ' Disable sleeve hemshape selection for these three types of seams
                    bEnabled = False
                    SleeveHemShapeBtns(3).Enabled = bEnabled
                    SleeveHemShapeBtns(8).Enabled = bEnabled

                Case 3
                    SleeveHemShapeBtns(3).Enabled = False
                    SleeveHemShapeBtns(8).Enabled = False

                Case 2
                    SleeveHemShapeBtns(8).Enabled = False

                Case 1
                    ' The sleeve seam is tapered
                    SleeveHemShapeBtns(3).Enabled = bEnabled
                    SleeveHemShapeBtns(8).Enabled = bEnabled
            End Select

            ' The remaining buttons follow bEnabled, which may now be False because of the seam.
            ' For example, seam 5 with bEnabled True still disables all eight buttons and, outside
            ' a load, resets the shape to Straight.
            SleeveHemShapeBtns(1).Enabled = bEnabled
            SleeveHemShapeBtns(2).Enabled = bEnabled
            SleeveHemShapeBtns(4).Enabled = bEnabled
            SleeveHemShapeBtns(5).Enabled = bEnabled
            SleeveHemShapeBtns(6).Enabled = bEnabled
            SleeveHemShapeBtns(7).Enabled = bEnabled


            ' The reset to Straight, code 1, happens only when disabled outside a load. Button 1
            ' is checked even though it has just been disabled.
            If (bEnabled = False And gbLoadStyle = False) Then
                udtStyle.SleeveHemShape = 1
                udtStyleText.SleeveHemShape = "Straight"
                SleeveHemShapeBtns(udtStyle.SleeveHemShape).Checked = True
            End If


            ' A detachable sleeve overrides the settings above whatever the argument. Buttons 1, 2
            ' and 4 are turned on and 3 and 5 to 8 off. The stored hem shape is not checked
            ' against these buttons here.
            If udtStyle.SleeveDetachable = True Then
                bEnabled = True
                SleeveHemShapeBtns(1).Enabled = bEnabled
                SleeveHemShapeBtns(2).Enabled = bEnabled
                SleeveHemShapeBtns(4).Enabled = bEnabled
                bEnabled = False
                SleeveHemShapeBtns(3).Enabled = bEnabled
                SleeveHemShapeBtns(5).Enabled = bEnabled
                SleeveHemShapeBtns(6).Enabled = bEnabled
                SleeveHemShapeBtns(7).Enabled = bEnabled
                SleeveHemShapeBtns(8).Enabled = bEnabled

            End If

            ' This last check uses the seam text, not the code, and runs after every setting
            ' above. Any seam text other than "Tapered" leaves button 8 disabled, even for seam
            ' code 1.
            If udtStyleText.SleeveSeam <> "Tapered" Then
                ' Disable Tapered hem if Sleeve Seam option is not Tapered
                SleeveHemShapeBtns(8).Enabled = False
            End If

            Exit Sub
        Catch ex As Exception
            Call GeneralErrorNoDialog(System.Reflection.MethodInfo.GetCurrentMethod.Name, ex)
        End Try
    End Sub  ' EnableSleeveHemShape

    ''' <summary>
    ''' Sets the six seam buttons from the argument and resets to Tapered when disabling outside a
    ''' load. It then applies overrides for a detachable sleeve and for style codes 40 and 39, in
    ''' that order, so the later ones win.
    ''' </summary>
    Friend Sub EnableSleeveUnderarmSeam(ByVal bEnabled As Boolean)
        ' when True enable all seam options; when False disable all and set Tapered
        Try
            ' Buttons 1 to 6 all follow bEnabled. Code 1 is the Tapered seam that every reset in
            ' this module falls back to.
            SleeveSeamBtns(1).Enabled = bEnabled
            SleeveSeamBtns(2).Enabled = bEnabled  ' saves  1D shoulder code 7-11-02

            SleeveSeamBtns(3).Enabled = bEnabled
            SleeveSeamBtns(4).Enabled = bEnabled

            SleeveSeamBtns(5).Enabled = bEnabled
            SleeveSeamBtns(6).Enabled = bEnabled


            ' This reset is guarded by gbLoadStyle, so a loaded seam choice survives a disable.
            If (bEnabled = False And gbLoadStyle = False) Then
                udtStyle.SleeveSeam = 1
                udtStyleText.SleeveSeam = "Tapered"
                SleeveSeamBtns(udtStyle.SleeveSeam).Checked = True
            End If

            ' A detachable sleeve gets seam buttons 1 and 2 whatever the argument, and buttons 3
            ' to 6 always end off. The stored seam is not changed in this branch.
            If udtStyle.SleeveDetachable = True Then
                bEnabled = True

                SleeveSeamBtns(1).Enabled = bEnabled
                SleeveSeamBtns(2).Enabled = bEnabled  ' saves  1D shoulder code 7-11-02

                ' A UStyle text of exactly "Dolman" leaves only seam button 1 available for a
                ' detachable sleeve.
                If udtStyleText.UStyle = "Dolman" Then
                    bEnabled = False
                    SleeveSeamBtns(2).Enabled = bEnabled
                End If

                bEnabled = False
                SleeveSeamBtns(3).Enabled = bEnabled
                SleeveSeamBtns(4).Enabled = bEnabled
                SleeveSeamBtns(5).Enabled = bEnabled
                SleeveSeamBtns(6).Enabled = bEnabled
            End If
            ' Style 40 forces seam 1 with buttons 3 to 6 off. There is no gbLoadStyle test, so a
            ' loaded seam choice is replaced too.
            If udtStyle.SleeveStyle = 40 Then
                bEnabled = False
                SleeveSeamBtns(3).Enabled = bEnabled
                SleeveSeamBtns(4).Enabled = bEnabled
                SleeveSeamBtns(5).Enabled = bEnabled
                SleeveSeamBtns(6).Enabled = bEnabled
                udtStyle.SleeveSeam = 1
                udtStyleText.SleeveSeam = "Tapered"
                SleeveSeamBtns(udtStyle.SleeveSeam).Checked = True
            End If


            ' Style 39 forces seam 1 and disables only button 6, again regardless of loading.
            ' Buttons 4 and 5 keep the state set above; SetSleeveStyles case 39 switches them off
            ' afterwards.
            If udtStyle.SleeveStyle = 39 Then 'oct 2 02
                SleeveSeamBtns(6).Enabled = False 'oct 2 02
                udtStyle.SleeveSeam = 1 'oct 2 02
                udtStyleText.SleeveSeam = "Tapered" ' oct 2 02
                SleeveSeamBtns(udtStyle.SleeveSeam).Checked = True  'oct 2 02
            End If

        Catch ex As Exception
            Call GeneralErrorNoDialog(System.Reflection.MethodInfo.GetCurrentMethod.Name, ex)
        End Try
    End Sub  ' EnableSleeveUnderarmSeam

    ' ***************************************************************************************************
    ' SetSleeveUnderarmStyles:
    ' ***************************************************************************************************
    Friend Sub SetSleeveUnderarmStyles()

        ' (1) disable Elbow Depth, Elbow Darts, and Lower Bicep Width all the time
        ' (2) when Style is convertible enable the three length options
        ' (3) if Style is convertible and detachable, turn off Godets and Goodmorning hemshape
        ' (4) when Style is capable of Dart than enable the 1-pc, Darts, 2-pc for ShirtSleeve style
        ' (5) if the sleeve capable style then, the wristband girth will be enabled only
        ' and set the sleeve length and sleeve cap allowance sliders
        Dim bFlag As Boolean = True
        ' bEnableCuffs starts True and is cleared only for seam 6 below. It becomes the argument
        ' of the final EnableSleeveCuffs call.
        Dim bEnableCuffs As Boolean = True

        Try
            ' These two globals and the elbow and flare boxes are reset on every call. Seams 4 to
            ' 6 below turn the elbow boxes back on, and seam 6 turns flare back on.
            gdBicepArmDrop = 0   ' (1) disable mutton arm globals
            gdCapIncrement = 0   ' (1) disable mutton arm globals
            cmbSleeveElbowDepth.Enabled = False
            cmbSleeveFlare.Enabled = False
            cmbSleeveElbowCir.Enabled = False

            ' disable Elbow Depth and Lower Bicep Width, Cap Length and Sleeve Cap Length
            Select Case udtStyle.SleeveDetachable


                ' A detachable sleeve loses length options 1 and 2; otherwise they are re-enabled.
                ' The stored length option is changed here only by seams 4 to 6 below.
                Case True
                    ' if detachable sleeve then turn off the shorter length options
                    SleeveLengthBtns(1).Enabled = False
                    SleeveLengthBtns(2).Enabled = False
                Case Else
                    SleeveLengthBtns(1).Enabled = True
                    SleeveLengthBtns(2).Enabled = True
            End Select

            ' The detachable checkbox is re-enabled on every call. Seams 3 to 6 below switch it
            ' off again and clear the stored flag, but only for the listed styles.
            chkDetachableSleeve.Enabled = True
            SleeveLengthBtns(3).Enabled = True


            ' Hem shape button 8 is disabled first, and a stored shape 8 is reset to Straight even
            ' during a load. Only seam 1 on a non-detachable sleeve turns it back on below.
            SleeveHemShapeBtns(8).Enabled = False
            If (udtStyle.SleeveHemShape = 8) Then
                udtStyle.SleeveHemShape = 1
                udtStyleText.SleeveHemShape = "Straight"
                ' Change Menu Checking
                SleeveHemShapeBtns(udtStyle.SleeveHemShape).Checked = True

            End If
            ' Seam handling applies only to style codes 2, 3, 8, 10, 11, 32 and 39. Any other code
            ' gets only the common steps above and then EnableSleeveCuffs(True).
            Select Case udtStyle.SleeveStyle

                Case 2, 3, 8, 10, 11, 32, 39
                    Select Case udtStyle.SleeveSeam
                        ' For seams 1 to 3, style 32 with numeric udtStyle.RaglanStyle 2 keeps hem
                        ' shapes disabled; SetSleeveStyles case 32 decides instead on
                        ' udtStyleText.RaglanStyle. Seam 1 also enables the length and hem
                        ' circumference boxes.
                        Case 1    '(saves1-piece code)
                            ' Enable most hem shapes, and Length methods depend on Length option ie 1-piece
                            If (udtStyle.SleeveStyle = 32) And (udtStyle.RaglanStyle = 2) Then
                                EnableSleeveHemShape(False)
                            Else
                                EnableSleeveHemShape(True)
                            End If

                            cmbSleeveLength.Enabled = True
                            cmbSleeveHemCir.Enabled = True
                            ' This runs after EnableSleeveHemShape, so button 8 ends enabled on a
                            ' non-detachable sleeve even if that helper's seam-text check had just
                            ' turned it off.
                            If udtStyle.SleeveDetachable = False Then
                                SleeveHemShapeBtns(8).Enabled = True
                            End If

                        ' Seam 2 enables hem shapes and the length box as seam 1 does, but turns
                        ' the hem circumference box off.
                        Case 2  '(Saves2-piece code)
                            ' Enable most hem shapes, and Lengthmethodsdepend on Lengthoption ie 2-piece
                            If (udtStyle.SleeveStyle = 32) And (udtStyle.RaglanStyle = 2) Then
                                EnableSleeveHemShape(False)
                            Else
                                EnableSleeveHemShape(True)
                            End If

                            cmbSleeveLength.Enabled = True
                            cmbSleeveHemCir.Enabled = False

                        ' Seam 3 enables hem shapes, then removes shape 3 and moves a stored shape
                        ' 3 to Straight regardless of loading. The sleeve also stops being
                        ' detachable.
                        Case 3
                            ' Enable most hem shapes, and length methods depend on length option ie 2-piece
                            If (udtStyle.SleeveStyle = 32) And (udtStyle.RaglanStyle = 2) Then
                                EnableSleeveHemShape(False)
                            Else
                                EnableSleeveHemShape(True)
                            End If

                            ' EnableSleeveHemShape already disables button 3 for seam 3; this line
                            ' only repeats it for the case where that helper failed into its error
                            ' handler. The reset that follows has no load guard.
                            SleeveHemShapeBtns(3).Enabled = False
                            If (udtStyle.SleeveHemShape = 3) Then
                                udtStyle.SleeveHemShape = 1
                                udtStyleText.SleeveHemShape = "Straight"
                                ' Change Menu Checking
                                SleeveHemShapeBtns(udtStyle.SleeveHemShape).Checked = True
                            End If
                            cmbSleeveLength.Enabled = True
                            cmbSleeveHemCir.Enabled = True
                            chkDetachableSleeve.Enabled = False
                            chkDetachableSleeve.Checked = False
                            udtStyle.SleeveDetachable = False

                        ' Seam 4 disables hem shapes. The explicit Straight reset here applies
                        ' even while loading, unlike the helper's reset.
                        Case 4
                            EnableSleeveHemShape(False)
                            udtStyle.SleeveHemShape = 1
                            udtStyleText.SleeveHemShape = "Straight"
                            ' Change Menu Checking
                            SleeveHemShapeBtns(udtStyle.SleeveHemShape).Checked = True
                            ' The cuff is cleared to No Cuff and the list selection set, also
                            ' without a load guard. The length is then locked to wrist with
                            ' options 1 and 2 off, and the elbow boxes come on.
                            udtStyle.SleeveCuff = 0
                            udtStyleText.SleeveCuff = "No Cuff"
                            ' Select the "No cuff" Style
                            lstSleeveCuffStyles.SelectedItem = udtStyleText.SleeveCuff

                            cmbSleeveLength.Enabled = False
                            cmbSleeveHemCir.Enabled = True
                            cmbSleeveElbowDepth.Enabled = True
                            cmbSleeveElbowCir.Enabled = True

                            udtStyle.SleeveLenOption = 4
                            udtStyleText.SleeveLenOption = "Wrist"
                            SleeveLengthBtns(udtStyle.SleeveLenOption).Checked = True
                            udtSetting.SleeveLength = udtDefault.SleeveWristLen
                            cmbSleeveLength.Text = Math.Round(udtSetting.SleeveLength * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString()
                            SleeveLengthBtns(1).Enabled = False
                            SleeveLengthBtns(2).Enabled = False

                            chkDetachableSleeve.Enabled = False
                            chkDetachableSleeve.Checked = False
                            udtStyle.SleeveDetachable = False

                        ' Seam 5 repeats the seam 4 steps and also disables length button 3. Since
                        ' button 4 is not disabled here, wrist stays the only length option
                        ' available.
                        Case 5
                            EnableSleeveHemShape(False)
                            udtStyle.SleeveHemShape = 1
                            udtStyleText.SleeveHemShape = "Straight"
                            ' Change Menu Checking
                            SleeveHemShapeBtns(udtStyle.SleeveHemShape).Checked = True
                            ' Set listbox to No Cuff ! ! !
                            udtStyle.SleeveCuff = 0
                            udtStyleText.SleeveCuff = "No Cuff"
                            ' Select the "No cuff" Style
                            lstSleeveCuffStyles.SelectedItem = udtStyleText.SleeveCuff
                            cmbSleeveLength.Enabled = False
                            cmbSleeveHemCir.Enabled = True
                            cmbSleeveElbowDepth.Enabled = True
                            cmbSleeveElbowCir.Enabled = True

                            udtStyle.SleeveLenOption = 4
                            udtStyleText.SleeveLenOption = "Wrist"
                            SleeveLengthBtns(udtStyle.SleeveLenOption).Checked = True
                            udtSetting.SleeveLength = udtDefault.SleeveWristLen
                            cmbSleeveLength.Text = Math.Round(udtSetting.SleeveLength * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString()
                            SleeveLengthBtns(1).Enabled = False
                            SleeveLengthBtns(2).Enabled = False
                            ' After this, of the length buttons, only button 4 can be enabled, and
                            ' it is the one checked above.
                            SleeveLengthBtns(3).Enabled = False


                            chkDetachableSleeve.Enabled = False
                            chkDetachableSleeve.Checked = False
                            udtStyle.SleeveDetachable = False

                        ' Seam 6 repeats the seam 5 hem and length steps. It also clears
                        ' bEnableCuffs, so no cuff can be chosen, turns off hem circumference and
                        ' turns on flare.
                        Case 6
                            bEnableCuffs = False

                            EnableSleeveHemShape(False)
                            udtStyle.SleeveHemShape = 1
                            udtStyleText.SleeveHemShape = "Straight"
                            ' Change Menu Checking
                            SleeveHemShapeBtns(udtStyle.SleeveHemShape).Checked = True

                            cmbSleeveLength.Enabled = False
                            cmbSleeveHemCir.Enabled = False
                            cmbSleeveFlare.Enabled = True

                            cmbSleeveElbowDepth.Enabled = True
                            cmbSleeveElbowCir.Enabled = True

                            udtStyle.SleeveLenOption = 4
                            udtStyleText.SleeveLenOption = "Wrist"
                            SleeveLengthBtns(udtStyle.SleeveLenOption).Checked = True
                            udtSetting.SleeveLength = udtDefault.SleeveWristLen
                            cmbSleeveLength.Text = Math.Round(udtSetting.SleeveLength * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString()
                            SleeveLengthBtns(1).Enabled = False
                            SleeveLengthBtns(2).Enabled = False
                            SleeveLengthBtns(3).Enabled = False

                            chkDetachableSleeve.Enabled = False
                            chkDetachableSleeve.Checked = False
                            udtStyle.SleeveDetachable = False

                    End Select
            End Select

            ' With True this enables the cuff boxes and reloads the cuff list. With False, for
            ' seam 6, it also clears the cuff to No Cuff unless a style is loading.
            EnableSleeveCuffs(bEnableCuffs)

        Catch ex As Exception
            Call GeneralError(System.Reflection.MethodInfo.GetCurrentMethod.Name, ex)
        End Try
    End Sub

    ' ***************************************************************************************************
    ' SetSleeveHemShape:
    ' ***************************************************************************************************
    Friend Sub SetSleeveHemShape()
        ' bFlag becomes the EnableSleeveCuffs argument at the end. Hem shapes 5, 6 and 8 clear it,
        ' so those shapes take no cuff.
        Dim bFlag As Boolean = True
        Try
            gdBicepArmDrop = 0   ' (1) disable mutton arm globals
            gdCapIncrement = 0   ' (1) disable mutton arm globals

            ' Baseline for every hem shape: hem circumference on, gathers and godets off. The
            ' cases below change only what their shape needs.
            cmbSleeveHemCir.Enabled = True
            cmbSleeveGathers.Enabled = False
            SleeveGodetBtns(1).Enabled = False
            SleeveGodetBtns(2).Enabled = False
            SleeveGodetBtns(3).Enabled = False
            ' set the length to the length options
            If udtStyle.SleeveDetachable = False Then
                SleeveLengthBtns(1).Enabled = True
                SleeveLengthBtns(2).Enabled = True
            Else
                SleeveLengthBtns(1).Enabled = False
                SleeveLengthBtns(2).Enabled = False
            End If

            ' Length buttons 1 and 2 follow the detachable flag, as in SetSleeveUnderarmStyles,
            ' and 3 and 4 are turned on here. Only shape 8 below switches 3 off again.
            SleeveLengthBtns(3).Enabled = True

            SleeveLengthBtns(4).Enabled = True

            Select Case udtStyle.SleeveHemShape
                ' Shape 8 locks the length to wrist, option 4 with the default wrist length, with
                ' no gbLoadStyle test. It also turns off hem circumference and length buttons 1 to
                ' 3.
                Case 8
                    bFlag = False
                    cmbSleeveHemCir.Enabled = False
                    SleeveLengthBtns(1).Enabled = False
                    SleeveLengthBtns(2).Enabled = False
                    SleeveLengthBtns(3).Enabled = False
                    udtStyle.SleeveLenOption = 4
                    udtStyleText.SleeveLenOption = "Wrist"
                    SleeveLengthBtns(udtStyle.SleeveLenOption).Checked = True
                    udtSetting.SleeveLength = udtDefault.SleeveWristLen
                    cmbSleeveLength.Text = Math.Round(udtSetting.SleeveLength * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString()
                ' Shapes 5 and 6 clear the cuff directly, even while loading. The
                ' EnableSleeveCuffs(False) call below repeats that reset only outside a load.
                Case 5, 6
                    bFlag = False
                    cmbSleeveHemCir.Enabled = False
                    udtStyle.SleeveCuff = 0
                    udtStyleText.SleeveCuff = "No Cuff"
                    ' Select the "No cuff" Style
                    lstSleeveCuffStyles.SelectedItem = udtStyleText.SleeveCuff

                ' Shape 3 turns hem circumference off and enables gathers only for style code 24.
                Case 3
                    cmbSleeveHemCir.Enabled = False
                    If (udtStyle.SleeveStyle = 24) Then
                        cmbSleeveGathers.Enabled = True
                    End If

                ' Shape 7 is the only case that enables the godet buttons; every other shape
                ' leaves them off from the baseline above.
                Case 7
                    SleeveGodetBtns(1).Enabled = True
                    SleeveGodetBtns(2).Enabled = True
                    SleeveGodetBtns(3).Enabled = True
            End Select


            ' For every shape other than 5, 6 and 8, this enables the cuff boxes and reloads the
            ' cuff list with True.
            EnableSleeveCuffs(bFlag)

        Catch ex As Exception
            Call GeneralError(System.Reflection.MethodInfo.GetCurrentMethod.Name, ex)
        End Try
    End Sub

    ' ***************************************************************************************************
    ' SetSleeveConvertible:
    ' ***************************************************************************************************
    Friend Sub SetSleeveConvertible()
        Dim bFlag As Boolean = True
        ' When detachable, both helpers are called with False, but each reads the detachable flag.
        ' The result is not all-off: hem buttons 1, 2 and 4 and seam buttons 1 and 2 stay on (seam
        ' button 2 is off for "Dolman"). Outside a load, the stored shape and seam are reset to
        ' Straight and Tapered.
        Select Case udtStyle.SleeveDetachable
            Case True
                EnableSleeveHemShape(False)
                EnableSleeveUnderarmSeam(False)
                SleeveLengthBtns(1).Enabled = False
                SleeveLengthBtns(2).Enabled = False
                If (gbLoadStyle = False) Then
                    ' set the length to the Wrist Length
                    Select Case udtStyle.SleeveLenOption
                        ' Outside a load, only options 1 and 2 are moved to wrist along with the
                        ' default wrist length. Options 3 and 4 keep their current length value.
                        Case 1, 2
                            udtStyle.SleeveLenOption = 4
                            udtStyleText.SleeveLenOption = "Wrist"
                            SleeveLengthBtns(udtStyle.SleeveLenOption).Checked = True
                            udtSetting.SleeveLength = udtDefault.SleeveWristLen
                            cmbSleeveLength.Text = Math.Round(udtSetting.SleeveLength * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString()
                    End Select
                End If

            ' When not detachable, everything is re-enabled. EnableSleeveHemShape still applies
            ' its seam and seam-text limits on buttons 3 and 8, and EnableSleeveUnderarmSeam still
            ' forces Tapered for style codes 39 and 40.
            Case Else
                EnableSleeveHemShape(True)
                EnableSleeveUnderarmSeam(True)
                SleeveLengthBtns(1).Enabled = True
                SleeveLengthBtns(2).Enabled = True

        End Select

    End Sub

    ' ***************************************************************************************************
    ' SetSleeveCuffStyles: this procedure sets all of the enable or disable of the wristbracket girth,
    ' cuff width, cuff length, and cuff style.
    ' ***************************************************************************************************
    Friend Sub SetSleeveCuffStyles()

        Try
            ' Pleat width starts off on every call, and only cuff code 18 turns it back on. If
            ' this runs after SetSleeveStyles, it therefore overrides the pleat width that style
            ' codes 11 and 15 enable there.
            cmbSleevePleatWidth.Enabled = False
            Select Case udtStyle.SleeveCuff
                ' These codes use both cuff boxes and turn off both hem boxes. The case for code
                ' 14 and the case for code 2 below produce exactly the same four states.
                Case 1, 4, 12, 13, 19
                    '   Squared 01,Rounded 04, Pleated 12, Rectangular 13
                    cmbSleeveCuffLength.Enabled = True
                    cmbSleeveCuffWidth.Enabled = True
                    cmbSleeveHemCir.Enabled = False
                    cmbSleeveHemWidth.Enabled = False
                Case 14
                    '   Keyhole 14, Mitered 15
                    cmbSleeveCuffLength.Enabled = True
                    cmbSleeveCuffWidth.Enabled = True
                    cmbSleeveHemCir.Enabled = False
                    cmbSleeveHemWidth.Enabled = False

                Case 2
                    '   Butjonable Extended 02
                    cmbSleeveCuffLength.Enabled = True
                    cmbSleeveCuffWidth.Enabled = True
                    cmbSleeveHemCir.Enabled = False
                    cmbSleeveHemWidth.Enabled = False
                ' Code 18 uses only cuff width and pleat width and keeps hem circumference on,
                ' while cuff length and hem width stay off.
                Case 18
                    cmbSleeveCuffLength.Enabled = False
                    cmbSleeveCuffWidth.Enabled = True
                    cmbSleeveHemCir.Enabled = True
                    cmbSleeveHemWidth.Enabled = False
                    cmbSleevePleatWidth.Enabled = True

                ' These codes use cuff width only. Hem circumference stays on and hem width is
                ' off.
                Case 3, 5, 6, 7, 8, 9, 10, 11, 15, 16, 17
                    '   Slash Bingo 03 ,Pointed 05, Wing Tip 06, Tapered 07, Set-in 08, Keyhole 09, Button Slit 10, Slash 11, Unfinished 15, Gathered 16, Slash Points 17
                    cmbSleeveCuffLength.Enabled = False
                    cmbSleeveCuffWidth.Enabled = True
                    cmbSleeveHemCir.Enabled = True
                    cmbSleeveHemWidth.Enabled = False

                ' Code 24 uses cuff width only and, unlike the group above, also turns hem
                ' circumference off.
                Case 24 'Cap
                    cmbSleeveCuffLength.Enabled = False
                    cmbSleeveCuffWidth.Enabled = True
                    cmbSleeveHemCir.Enabled = False
                    cmbSleeveHemWidth.Enabled = False


                ' Case Else covers code 0, the No Cuff value set elsewhere in this module, and any
                ' unlisted code. Both cuff boxes go off and hem circumference comes on.
                Case Else
                    cmbSleeveCuffLength.Enabled = False
                    cmbSleeveCuffWidth.Enabled = False
                    cmbSleeveHemCir.Enabled = True
                    ' Hem width is turned on only when udtSetting.SeamAll is above zero. Otherwise
                    ' it keeps its current state.
                    If (udtSetting.SeamAll > 0#) Then
                        cmbSleeveHemWidth.Enabled = True
                    End If
            End Select


        Catch ex As Exception
            Call GeneralError(System.Reflection.MethodInfo.GetCurrentMethod.Name, ex)
        End Try

    End Sub


End Module
