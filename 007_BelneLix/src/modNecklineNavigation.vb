''' <summary>
''' All routines here read and write the shared udtStyle, udtStyleText and udtSetting and the form
''' controls. gbLoadStyle True means a saved style is being applied, and most forced resets are
''' skipped then so the saved values survive.
''' </summary>
Module modNecklineNavigation
    ''------------------------------------------------------------------------------
    '' Function:
    ''            SetFrontNeckStyles
    '' Purpose:    Set the style specifications for the front necklines
    '' Arguments:  None
    ''------------------------------------------------------------------------------
    Friend Sub SetFrontNeckStyles()

        Try

            ''Set this global to get the selection of the comboboxes to all work
            ''on selected style when changing default styles
            gbSetFrontNeck = True

            ''Here we take the liberty of setting the back neckline when a 
            ''specific front neckline is selected. If the store is loading a style
            ''whose front neckline requires setting a specific back neckline- the 
            ''back neckline will have already been set.
            If (gbLoadStyle = False And udtStyle.FNeckline = 31) Then
                udtStyle.BNeckline = 17
            End If
            ' Undoes the Crew pairing once the front neckline has moved off 31. Because it runs
            ' after the assignment above, it never fires for front 31 itself. The same pattern
            ' holds for 43 with 60 and 16 with 22 below, and all are skipped while loading.
            If (gbLoadStyle = False And udtStyle.BNeckline = 17 And udtStyle.FNeckline <> 31) Then
                ResetBackNecklineOption()
            End If

            If (gbLoadStyle = False And udtStyle.FNeckline = 60) Then
                udtStyle.BNeckline = 43
            End If

            If (gbLoadStyle = False And udtStyle.BNeckline = 43 And udtStyle.FNeckline <> 60) Then
                ResetBackNecklineOption()
            End If

            If (gbLoadStyle = False And udtStyle.FNeckline = 22) Then
                udtStyle.BNeckline = 16
            End If
            If (gbLoadStyle = False And udtStyle.BNeckline = 16 And udtStyle.FNeckline <> 22) Then
                ResetBackNecklineOption()
            End If

            ResetCollarOption()

            ''** Enable shoulder button for appropriate front neckline **'
            AllFormSettings.EnableShoulderPlacketByStyle()

            ''** Set Back Neckline when necessary **'
            Select Case udtStyle.BNeckline
                ' Clears the back necklines that the front-neckline Select below assigns (4, 10,
                ' 11, 13, 16), so a pairing left by an earlier front choice does not stick. This
                ' must run before that Select, which re-applies the pairing for the current front
                ' neckline.
                Case 4, 10, 11, 13, 16
                    ResetBackNecklineOption()
                Case 12
                Case 14
                Case 15
            End Select

            ''------------------------------------------------------------------------
            '' Changes for Panel Style
            ''------------------------------------------------------------------------
            Select Case udtStyle.PanelStyle

                Case 1
                    ''Do not allow Classic or Warmup if No Panels is selected
                    PanelStyleBtns(0).Enabled = False
                    PanelStyleBtns(1).Enabled = False
                    PanelStyleBtns(2).Enabled = False

                    udtStyle.PanelStyle = 0
                    udtStyleText.PanelStyle = "None"

                    ' PanelStyle is used directly as the button index, so it must stay within the
                    ' PanelStyleBtns range. Here it is 0, so button 0 is checked even though it
                    ' was just disabled.
                    PanelStyleBtns(udtStyle.PanelStyle).Checked = True

                Case 2
                    ' Panel style 2 is forced to None only when InsetPanel is 1. With any other
                    ' inset value it is left alone.
                    If udtStyle.InsetPanel = 1 Then

                        PanelStyleBtns(0).Enabled = False
                        PanelStyleBtns(1).Enabled = False
                        PanelStyleBtns(2).Enabled = False

                        udtStyle.PanelStyle = 0
                        udtStyleText.PanelStyle = "None"

                        PanelStyleBtns(udtStyle.PanelStyle).Checked = True

                    End If

            End Select

            ''** Set Back Neckline and closures to same style when necessary **'
            Select Case udtStyle.FNeckline
                Case 60
                    ''Set the Back Neckline to Tunic when Strapped Tunic is selected
                    udtStyle.BNeckline = 43
                    udtStyleText.BNeckline = "Tunic"

                Case 31
                    ''Set the Back Neckline to CrewNeck when Sleeveless is selected
                    udtStyle.BNeckline = 17
                    udtStyleText.BNeckline = "Crew"
                Case 29
                    udtStyle.UClosure = 10
                    udtStyle.LClosure = 10
                    udtStyleText.UClosure = "Vee Front"
                    udtStyleText.LClosure = "Vee Front"

                    cmbFHemDepth.Enabled = True
                Case 30, 43
                    udtStyle.UClosure = 11
                    udtStyle.LClosure = 11
                    udtStyleText.UClosure = "Diagonal"
                    udtStyleText.LClosure = "Diagonal"
                Case 17
                    ''Set the Back Neckline to Scoop when Turtle is selected
                    udtStyle.BNeckline = 4
                Case 4
                    ''Set the Back Neckline to Scoop when Scoop is selected
                    udtStyle.BNeckline = 4
                Case 15
                    ''Set the Back Neckline to Square when V Square is selected
                    udtStyle.BNeckline = 11
                    ''4 is button disabled- No Closure
                    BClosureBtns(4).Enabled = False
                    ' Resets only when the current choice is the button just disabled, so BClosure
                    ' never points at a disabled button.
                    If (udtStyle.BClosure = 4) Then
                        ResetBackClosureOption()
                    End If
                Case 7
                    ''Set the Back Neckline to Straight Across when Double Straight Across is selected
                    udtStyle.BNeckline = 10
                    ''4 is button disabled- No Closure
                    BClosureBtns(4).Enabled = False
                    If (udtStyle.BClosure = 4) Then
                        ResetBackClosureOption()
                    End If
                ' Collar 28 is left in place; any other collar becomes Notched (26).
                Case 11
                    ''Notched styles
                    If (udtStyle.CollarStyle <> 28) Then
                        ''let's set a default collar style
                        udtStyle.CollarStyle = 26
                        ''Set Default collar style
                        udtStyleText.CollarStyle = "Notched"
                    End If
                Case 12
                    udtStyle.CollarStyle = 27
                    udtStyleText.CollarStyle = "Shawl"
                Case 34, 35, 42
                    ''enable collar combo
                    cmbCollar.Enabled = True
                Case 13
                    ''Set the Closure to Surplice for wrap dress
                    udtStyle.UClosure = 12
                    udtStyleText.UClosure = "Surplice"
                    udtStyle.LClosure = 12
                    udtStyleText.LClosure = "Surplice"
                Case 14
                    udtStyle.UClosure = 13
                    udtStyleText.UClosure = "Band"
                    udtStyle.LClosure = 13
                    udtStyleText.LClosure = "Band"
                Case 22
                    udtStyle.BNeckline = 16
                    ChangeBackNeckDepth()
                Case 23
                    udtStyle.BNeckline = 13

            End Select

            ''** Reset the front closure when it no longer matches the front neckline **'
            Select Case udtStyle.UClosure
                ' Each closure here is kept only with the front neckline that sets it in the
                ' Select above: 12 with 13, 11 with 30 or 43, 10 with 29, and 13 with 14. Change
                ' both lists together. Only UClosure is tested.
                Case 12  '' Surplice Specifications
                    If udtStyle.FNeckline <> 13 Then
                        ResetFrontClosureOption()
                    End If
                Case 11  '' Diagonal Specifications
                    If udtStyle.FNeckline <> 30 And udtStyle.FNeckline <> 43 Then
                        ResetFrontClosureOption()
                    End If
                Case 10  ''Vee Front Specifications
                    If udtStyle.FNeckline <> 29 Then
                        ResetFrontClosureOption()
                    End If
                Case 13  ''Band Specifications
                    If udtStyle.FNeckline <> 14 Then
                        ResetFrontClosureOption()
                    End If
            End Select

            ''Enable front closure that match front neckline style
            If (gbSetFrontClosure = False) Then
                EnableFrontClosuresByStyle()
            End If
            ''Enable Back Closure that match front neckline style
            If (gbSetBackClosure = False) Then
                EnableBackClosuresByStyle()
            End If
            ''  Enabled back neckline styles.
            If (gbSetBackNeck = False) Then
                EnableBackNecklinesByStyle()
            End If
            If (gbSetFrontDarts = False) Then
                EnableFrontDartsByStyle()
            End If
            If (gbSetBackDarts = False) Then
                EnableBackDartsByStyle()
            End If
            If (gbSetHemShape = False) Then
                EnableHemShapeByStyle()
            End If
            If (gbSetHemTreatment = False) Then
                EnableHemlineTreatmentByStyle()
            End If
            ChangeCollarWidth()
            ChangeFrontNeckDepth()
            AllFormSettings.EnableNeckShape()
            EnableNecklineCombos()
            ' Runs after every collar change above, so the list shows the final collar text.
            lstCollarStyles.SelectedItem = udtStyleText.CollarStyle

            gbSetFrontNeck = False

        Catch ex As Exception
            Dim strProcName As String
            ''Get the name of this procedure for use in Error Handling modules
            strProcName = System.Reflection.MethodBase.GetCurrentMethod.Name
            ' GetCurrentMethod.Name supplies this routine's name for the report. The exception
            ' ends here and is not rethrown.
            GeneralError(strProcName, ex)
        End Try

    End Sub
    ''------------------------------------------------------------------------------
    '' Function:
    ''            SetBackNeckStyles
    '' Purpose:    Set the style specifications for the back necklines
    '' Arguments:  None
    '' Called By:  Startup.bas     - SetDefaultStyles()
    ''             Startup.Bas     - ResetToDefaultStyles()
    ''             Loadstyle.bas   - Load_Style_Click()
    ''------------------------------------------------------------------------------
    Friend Sub SetBackNeckStyles()
        ' This flag only decides the back darts at the end: True enables them, and False disables
        ' and resets them. It becomes True only for the back necklines in the second Select when
        ' ShoulderLength is 0. Any other back neckline leaves it False.
        Dim IsVeryShortDress As Boolean
        Try

            ''Set this global to get the selection of the comboboxes to all work
            ''on selected style when changing default styles
            gbSetBackNeck = True

            ''------------------------------------------------------------------------
            '' When the back necklines require the darts to be disabled, also disable closures
            ''------------------------------------------------------------------------

            Select Case udtStyle.BNeckline
                'scoop
                Case 1, 4, 17
                    ''Set the next avaialble closure button
                    ''If the style doesn't go through this sub the value is out of sequence
                    EnableBackClosuresByStyle()
                    'Straight Across
                Case 2, 3, 5, 6, 10, 18, 34, 36, 38, 39, 40, 43
                    ''Set the next avaialble closure button
                    ''If the style doesn't go through this sub the value is out of sequence
                    EnableBackClosuresByStyle()
                    ' Buttons 2 and 4 are disabled here. The Select below moves the stored closure
                    ' off either of them, so it always names an enabled button.
                    BClosureBtns(4).Enabled = False
                    BClosureBtns(2).Enabled = False
                    Select Case udtStyle.BClosure
                        Case 2, 4 'zipper or no closure
                            ResetBackClosureOption()
                    End Select
                    'Turtleneck
                Case 16
                    EnableBackDarts(False)
                    'Turtleneck-dress
                Case 19
                    EnableBackDarts(False)
                    modClosureNavigation.EnableBackClosures(False)
                    'changes made to accomodate CowlNeck
                    ResetBackDartOption()
                    ' Back 19 does not keep front 20 or 33, so those fronts are reset.
                    If udtStyle.FNeckline = 20 Or udtStyle.FNeckline = 33 Then ResetFrontNecklineOption() '' cowl neck
                    ' With back 19, front dart buttons 10 and 11 are disabled, and a front dart
                    ' already on 10 or 11 is reset.
                    UFDartBtns(11).Enabled = False
                    UFDartBtns(10).Enabled = False
                    'Side Drape 
                    Select Case udtStyle.FDarts
                        Case 10, 11
                            ResetFrontDartOption()
                    End Select
                    'Wide Square or Jewel Neck 
                Case 20, 21, 23, 24, 28, 30
                    ' For these back necklines the closures are disabled and always reset,
                    ' whatever the current choice.
                    modClosureNavigation.EnableBackClosures(False)
                    ResetBackClosureOption()
                    'Veronica Neck 
                Case 7, 14, 22, 25, 26, 27, 29, 31, 32, 33, 35, 37, 41, 42, 44, 45
                    modClosureNavigation.EnableBackClosures(True)
                    BClosureBtns(4).Enabled = False
                    BClosureBtns(2).Enabled = False
                    Select Case udtStyle.BClosure
                        Case 2, 4 'zipper or no closure
                            ResetBackClosureOption()
                    End Select
            End Select

            ''------------------------------------------------------------------------
            '' Dart settings for the back neckline
            ''======================================================================================
            Select Case udtStyle.BNeckline
                Case 1
                    If udtSetting.ShoulderLength = 0 Then IsVeryShortDress = True

                Case 2, 3, 5, 6, 18, 22, 29, 35, 36, 38, 39, 40, 44, 45
                    If udtSetting.ShoulderLength = 0 Then IsVeryShortDress = True
                ' These back necklines always clear the back darts, even when ShoulderLength is 0.
                Case 13, 16, 19, 24, 25, 26, 27, 28, 30, 33, 34
                    IsVeryShortDress = False
                    udtStyle.BDarts = 0
                    udtStyleText.BDarts = "No Darts"
                Case 20, 21, 23
                    If udtSetting.ShoulderLength = 0 Then IsVeryShortDress = True
            End Select


            ''------------------------------------------------------------------------
            ''       DO NOT ENABLE FRONT CLOSURES ON COLLARED STYLES
            ''------------------------------------------------------------------------
            ''Front Closure
            If (gbSetFrontClosure = False And udtStyle.CollarStyle = 0) Then  ''0= Closure
                EnableFrontClosuresByStyle()
            End If
            If (gbSetBackClosure = False) Then
                EnableBackClosuresByStyle()
            End If
            If (gbSetBackDarts = False) Then
                EnableBackDartsByStyle()
            End If
            ''Collars
            ResetCollarOption()

            ChangeBackNeckDepth()

            ''Enable the neckline combo and sliders
            EnableNecklineCombos()

            Select Case udtStyle.BNeckline
                Case 41, 42, 44
                    ''------------------------------------------------------------------------
                    ''      Turtles, Scoops and V's will use default number of torso darts
                    ''------------------------------------------------------------------------
                    Select Case udtStyle.ULength
                        ' Upper lengths 1 to 3 get no back torso or waist darts for these back
                        ' necklines, even during a load.
                        Case 1, 2, 3
                            udtStyle.NumBTorsoDarts = 0
                            udtStyle.NumBWaistDarts = 0
                        Case Else
                            ''This keeps the value from the Load Style
                            If (gbLoadStyle = False) Then
                                ' While loading, the dart counts from the saved style are kept;
                                ' otherwise the defaults are restored.
                                udtStyle.NumBTorsoDarts = udtDefault.NumBTorsoDarts
                            End If
                            If (gbLoadStyle = False) Then
                                udtStyle.NumBWaistDarts = udtDefault.NumBWaistDarts
                            End If
                    End Select
                Case 25, 26, 29, 31  ''No Sheeping in rules so set these to No Dart
                    udtStyle.NumBTorsoDarts = 0
                    udtStyle.NumBWaistDarts = 0
                Case 27, 28, 30
                    ''This keeps the value from the Load Style
                    If (gbLoadStyle = False) Then
                        udtStyle.NumBTorsoDarts = udtDefault.NumBTorsoDarts
                    End If
                    If (gbLoadStyle = False) Then
                        udtStyle.NumBWaistDarts = udtDefault.NumBWaistDarts
                    End If
                Case Else
                    ''This keeps the value from the Load Style
                    If (gbLoadStyle = False) Then
                        udtStyle.NumBTorsoDarts = udtDefault.NumBTorsoDarts
                    End If
                    If (gbLoadStyle = False) Then
                        udtStyle.NumBWaistDarts = udtDefault.NumBWaistDarts
                    End If
            End Select
            ''Darts
            BTorsoDartBtns(udtStyle.NumBTorsoDarts).Checked = True
            Select Case udtStyle.FNeckline
                ''------------------------------------------------------------------------
                ''  Set the camisole option to no closure always even for collarless styles
                Case 60
                    ' Runs after the closure resets above, so front 60 always ends with back
                    ' closure 0.
                    udtStyle.BClosure = 0
                    udtStyleText.BClosure = "No Closure"
            End Select
            ''------------------------------------------------------------------------
            ''       Disabling the form on the neckline should be based off of dart disabler from rules.
            ''------------------------------------------------------------------------
            EnableBackDarts(IsVeryShortDress)
            ' Darts switched off by EnableBackDarts(False) are also reset, so no dart choice
            ' survives on a disabled group.
            If Not IsVeryShortDress Then
                ResetBackDartOption()
            End If
            gbSetBackNeck = False

        Catch ex As Exception
            Dim strProcName As String
            ''Get the name of this procedure for use in Error Handling modules
            strProcName = System.Reflection.MethodBase.GetCurrentMethod.Name
            GeneralError(strProcName, ex)
        End Try

    End Sub
    ''------------------------------------------------------------------------------
    '' Function:
    ''            EnableFrontNecklinesByStyle
    '' Purpose:    To determine which necklines may be chosen based upon the body
    ''             and deck style.
    '' Arguments:  None
    '' Called By:  ChangeMenuStyle()
    ''             Change_Style_Click
    ''             Load_Style_Click()
    ''------------------------------------------------------------------------------
    Friend Sub EnableFrontNecklinesByStyle()

        ''Default is everything is enabled
        Dim bEnabled As Boolean = True

        Try
            ''This sets the neck width to the length of the original neck width so the scale does not
            ''change during a single change front neck depth event
            If udtSetting.NeckWidth > 2 Then
                ' Widths above 2 are replaced by the default before display. The shown text is the
                ' width times dUnits, rounded to RoundUnits decimals using Math.Round's default
                ' banker's rounding. With dUnits 2 and RoundUnits 1, a width of 1.25 shows as 2.5.
                udtSetting.NeckWidth = udtDefault.NeckWidth
            End If
            cmbNeckWidth.Text = Math.Round(udtSetting.NeckWidth * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString()

            Select Case udtStyleText.UStyle

                Case "Twist"
                    bEnabled = False
                    ResetBackNecklineOption()
                    ' Twist sets a fixed depth of 6 and a width of 1 after the width check above,
                    ' so these are the values shown.
                    udtSetting.FNeckDepth = 6
                    cmbFNeckDepth.Text = Math.Round(udtSetting.FNeckDepth * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString()
                    udtSetting.NeckWidth = 1
                    cmbNeckWidth.Text = Math.Round(udtSetting.NeckWidth * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString()
                Case "Ballet", "Scarf Wrap", "Deco", "Yoga Top", "Mock Wrap", "Infinity", "Bandeau", "Warm Up", "Wrap Dress", "Ballerina", "One Shoulder", "Criss Cross", "Shoulder Cut Out", "Shoulder Drape"
                    bEnabled = False
                Case "Cowl"
                    ' The cowl front (DressCowlFront) mirrors its second half from the neck point of
                    ' neckline 20 or 33 only, so the Cowl style opens on the Cowl neckline.
                    If udtStyle.FNeckline <> 20 And udtStyle.FNeckline <> 33 Then
                        udtStyle.FNeckline = 20
                        udtStyleText.FNeckline = "Cowl"
                        lstFNeckStyles.SelectedItem = udtStyleText.FNeckline
                    End If

            End Select
            ''========================================================================================
            ''Now reset the neck point based on the Rules
            Select Case udtStyleText.UStyle

                Case "Strapped", "Ballet", "Sundress", "Halter", "Dolman", "Raglan", "Kimono", "Ballerina", "Yoga Top", "Bandeau", "Shoulder Cut", "Shoulder Drape", "Warm Up", "Shrug"
                    ResetNeckPoint(False)

                Case Else
                    ResetNeckPoint(True)
            End Select
            With udtStyle
                ''========================================================================================
                '  Note: This logic is duplicated in EnableBackDartsbyStyle()
                Select Case udtStyle.FDarts
                    ' Front darts 6, 7 and 12 lock the front neckline list, just as the styles
                    ' above do.
                    Case 6, 7, 12
                        bEnabled = False
                    Case Else
                End Select
                ''========================================================================================
                ''GET A YOKE?
                ''Check for .FYoke and the YokeSeam

                If (.FYoke = True And udtStyle.YokeSeam = 4) Then
                    ' A front yoke with seam 4 locks the list whatever bEnabled says. The reset
                    ' below follows bEnabled alone, so the current neckline is kept in that case.
                    lstFNeckStyles.Enabled = False
                Else
                    lstFNeckStyles.Enabled = bEnabled
                End If

                ' Skipped during a load so the saved front neckline is kept.
                If bEnabled = False And gbLoadStyle = False Then
                    ResetFrontNecklineOption()
                End If
                ' These run after the list state is set, so EnableNecklineCombos sees the neckline
                ' as chosen or reset above.
                ChangeFrontNeckDepth()
                EnableNecklineCombos()
                AllFormSettings.EnableNeckShape()
                AllFormSettings.EnableShoulderPlacketByStyle()
            End With

        Catch ex As Exception
            '' //=====================================================================================
            '' Procedure Name:      EnableFrontNecklinesByStyle()
            ''
            '' Purpose:             Reset the neckline properties.
            ''
            '' Inputs:              None
            ''
            '' Return:              None
            '' Dependencies:        GeneralError() handles all errors for Pattern MAking and CADPRO code. 
            ''================================================================================
            Dim proc As String = System.Reflection.MethodBase.GetCurrentMethod.Name
            GeneralError(proc, ex)
        End Try
    End Sub

    ''------------------------------------------------------------------------------
    '' Function:
    ''            EnableBackNecklinesByStyle
    '' Purpose:    To determine which necklines may be chosen based upon the body
    ''             and deck style.
    '' Arguments:  None
    ''------------------------------------------------------------------------------
    Friend Sub EnableBackNecklinesByStyle()
        Try

            Select Case udtStyleText.UStyle

                Case "Classic", "Sleeveless", "Tee Shirt", "Ribbing Inset", "Side Placket", "Criss Cross", "Puzzle", "Deco", "Peplum", "Tank", "Dolman", "Kimono"
                    Select Case udtStyle.FNeckline
                        Case 8, 22, 23, 34, 35, 42
                            EnableBackNecklines(False)
                        Case Else
                            ' With a back yoke no call is made, so the back list keeps whatever
                            ' state it had.
                            If (udtStyle.BYoke = False) Then
                                EnableBackNecklines(True)
                            End If
                    End Select
                Case "Bandeau", "Ballerina", "Sundress", "One Shoulder", "Halter", "Shoulder Cut Out", "Shoulder Drape", "Scarf Wrap"
                    EnableBackNecklines(False)

                Case "Infinity", "Yoga Top", "Raglan", "Warm Up"
                    EnableBackNecklines(False)
                    ' Re-enabled after EnableBackNecklines, which sets the combos through
                    ' EnableNecklineCombos, so back depth stays editable for these styles.
                    cmbBNeckDepth.Enabled = True
                Case "Strapped"
                    EnableBackNecklines(True)

                    If gbLoadStyle = False Then
                        ' Strapped keeps back necklines 2 and 6. Any other is reset, except while
                        ' loading.
                        If udtStyle.BNeckline <> 2 And udtStyle.BNeckline <> 6 Then
                            ''This sets the Back Neckline to the front neckline
                            ResetBackNecklineOption()
                        End If
                    End If
                Case "Ballet"
                    EnableBackNecklines(False)

                    AllFormSettings.EnableNeckShape()
                    ResetBackNecklineOption()
                Case Else
            End Select

            ''============================================================================  
            '' Resets the back neckline for the front necklines that require it
            Select Case udtStyle.FNeckline
                Case 4, 12, 14, 17, 19, 20, 33, 34, 35, 42
                    ''----------------------------------------------------------------------
                    ''  Reset the value so we do not see the dart button on the back neckline
                    ''  This change will automatically reset the darts if required on the back. 
                    ResetBackNecklineOption()
                    Select Case udtStyle.FNeckline
                        '' 4 scoop-V scoop
                        '' 17 Turtle -V V
                        Case 4, 17
                            ' Runs after the reset so fronts 4 and 17 end with the back depth
                            ' locked.
                            cmbBNeckDepth.Enabled = False
                        Case Else
                            '' Do nothing
                    End Select
            End Select
            AllFormSettings.EnableNeckShape()
        Catch ex As Exception
            Dim proc As String = System.Reflection.MethodBase.GetCurrentMethod.Name
            GeneralError(proc, ex)
        End Try


    End Sub
    Friend Sub EnableBackNecklines(ByVal bEnabled As Boolean)
        Try

            Select Case udtStyle.FNeckline
                ' These front necklines override the argument: the back list is always disabled
                ' and the back neckline reset.
                Case 4, 7, 11, 12, 14, 15, 17, 19, 20, 22, 23, 31, 33, 34, 35, 42, 60
                    '' 23 - Added the CowlBack same as turtle back so DA does not come on
                    ''Both conditions should be there to disable the back neckline.
                    bEnabled = False
                    ResetBackNecklineOption()
            End Select
            If bEnabled = False And gbLoadStyle = False Then

                ''This sets the Back Neckline to the front neckline if the front neckline is disabled
                Select Case udtStyleText.UStyle
                    Case ("Strapped"), ("Ballet"), ("Sundress")
                        Select Case udtStyle.FNeckline
                            ' These fronts keep their back neckline. Front 31 with back 17 and
                            ' front 60 with back 43 are also kept, since they are the pairings
                            ' SetFrontNeckStyles sets.
                            Case (7), (15), (22), (23), (36)
                            Case Else
                                If gbLoadStyle = False Then
                                    ''This sets the combinations for Caminisole tops that when set
                                    ''Front is Cami Neck and Back is Cami Neck sets the back neckline to the general front neckline still
                                    If udtStyle.FNeckline = 31 And udtStyle.BNeckline = 17 Then

                                    ElseIf udtStyle.FNeckline = 60 And udtStyle.BNeckline = 43 Then
                                    Else
                                        ''This sets the Back Neckline to the front neckline
                                        ResetBackNecklineOption()
                                    End If
                                End If
                        End Select
                End Select
            End If
            EnableNecklineCombos()
            ' Set after the combos, so the list follows bEnabled after any override above.
            lstBNeckStyles.Enabled = bEnabled

        Catch ex As Exception
            '' //=====================================================================================
            '' Procedure Name:      EnableBackNecklines(bEnabled)  
            ''
            '' Purpose:             Back Neckline is conditionally (bEnabled) enabled or disabled based on the neckline value.
            ''
            '' Inputs:              Boolean bEnabled
            ''
            '' Return:              None
            '' Dependencies:        GeneralError() handles all errors for Pattern MAking and CADPRO code.
            '' Date created:        1/20/2011
            ''================================================================================
            Dim proc As String = System.Reflection.MethodBase.GetCurrentMethod.Name
            GeneralError(proc, ex)
        End Try
    End Sub
    ''------------------------------------------------------------------------------
    '' Function:
    ''            EnableNecklineCombos
    '' Purpose:    Enables or disables the neckline depth, width and point combos
    '' Arguments:  None
    '' Called By:  neckline.bas   -  EnableFrontNecklinesByStyle()
    ''             Neckline.bas   -  EnableBackNecklinesByStyle()
    ''             Startup.bas   -  SetDefaultStyles()
    ''             Startup.bas   -  ResetToDefaultStyles()
    ''             LoadStyle.bas -  Load_Style_Click()
    ''------------------------------------------------------------------------------
    Friend Sub EnableNecklineCombos()

        ' The three Selects run in order and later ones override earlier ones. The back-depth
        ' combo is decided again by the back neckline, and the upper-style Select has the final
        ' say over all four controls. There is no handler here, so errors reach the caller.
        Select Case udtStyle.FNeckline
            Case 31
                cmbFNeckDepth.Enabled = False
                cmbBNeckDepth.Enabled = False
            Case 22 'Wing Neck
                ResetNeckPoint(False)
                cmbFNeckDepth.Enabled = False
                cmbNeckPoint.Enabled = False
                cmbNeckWidth.Enabled = False
                ' The width is zeroed in the setting and in the text together, so the shown value
                ' matches.
                udtSetting.NeckWidth = 0
                cmbNeckWidth.Text = "0"
            Case 29 'Vee' Front
                ResetNeckPoint(True)
                cmbFNeckDepth.Enabled = False
                cmbNeckPoint.Enabled = True
                cmbNeckWidth.Enabled = True
            Case 14
                ResetNeckPoint(False)
                cmbFNeckDepth.Enabled = True
                cmbNeckWidth.Enabled = True
                cmbNeckPoint.Enabled = False
            Case 13 'Supplice
                ResetNeckPoint(False)
                cmbFNeckDepth.Enabled = False
                'Neck Point forced to neck WIdthCenter and disabled
                cmbNeckPoint.Enabled = False
                cmbNeckWidth.Enabled = True


            Case 20, 33
                ResetNeckPoint(False)
                cmbFNeckDepth.Enabled = False
                cmbNeckWidth.Enabled = False
                cmbNeckPoint.Enabled = False
                udtSetting.NeckWidth = 0
                cmbNeckWidth.Text = "0"
                ' Back depth becomes 1 and is shown as 1 times dUnits. With dUnits 2.54 and
                ' RoundUnits 2 it reads 2.54.
                udtSetting.BNeckDepth = 1
                cmbBNeckDepth.Text = Math.Round(1 * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString()
            Case 40, 46, 52
                cmbFNeckDepth.Enabled = False
            Case 4, 7, 15, 23
                ResetNeckPoint(False)
                cmbFNeckDepth.Enabled = False
                cmbBNeckDepth.Enabled = False
                cmbNeckWidth.Enabled = False
                cmbNeckPoint.Enabled = False


            Case Else
                ''This keeps the value from the Load Style
                If gbLoadStyle = False Then ResetNeckPoint(True)
                cmbFNeckDepth.Enabled = True
                cmbNeckWidth.Enabled = True
                cmbNeckPoint.Enabled = True
        End Select
        Select Case udtStyle.BNeckline
            Case 1, 2, 3, 5, 6, 7, 14, 17, 40, 42
                cmbBNeckDepth.Enabled = True
            Case 18, 22, 25, 27, 32, 36, 37, 38, 39, 41
                cmbBNeckDepth.Enabled = True
            Case Else
                cmbBNeckDepth.Enabled = False
        End Select

        Select Case udtStyleText.UStyle
            Case "Sundress"
                ResetNeckPoint(False)
                cmbFNeckDepth.Enabled = True
                cmbBNeckDepth.Enabled = False
                cmbNeckWidth.Enabled = False
                cmbNeckPoint.Enabled = False
            Case "Criss Cross", "Wrap Dress"
                ResetNeckPoint(False)
                cmbFNeckDepth.Enabled = False
                cmbBNeckDepth.Enabled = True
                cmbNeckWidth.Enabled = True
                cmbNeckPoint.Enabled = False
            Case "Ballerina", "One Shoulder", "Shoulder Cut Out", "Shoulder Drape"
                ResetNeckPoint(False)
                cmbFNeckDepth.Enabled = False
                cmbBNeckDepth.Enabled = False
                cmbNeckWidth.Enabled = True
                cmbNeckPoint.Enabled = False
            Case "Strapped"
                ResetNeckPoint(False)
                cmbFNeckDepth.Enabled = True
                cmbBNeckDepth.Enabled = True
                cmbNeckWidth.Enabled = False
                cmbNeckPoint.Enabled = False
            Case "Warm Up", "Infinity", "Ballet", "Scarf Wrap", "Wrap", "Bib Top", "Shrug", "Hoodie", "Hooded Wrap", "Strapless", "Bandeau", "Twist", "Peasant"
                ResetNeckPoint(False)
                cmbFNeckDepth.Enabled = False
                cmbBNeckDepth.Enabled = False
                cmbNeckWidth.Enabled = False
                cmbNeckPoint.Enabled = False
        End Select
    End Sub
    ''------------------------------------------------------------------------------
    '' Function:
    ''            SetNecklinesForLoadStyle
    '' Purpose:    called by LoadStyle.bas to setdefaults for the front and back necklines
    '' Arguments:  None
    '' Called By:  Loadstyle.bas
    ''------------------------------------------------------------------------------
    Friend Sub SetNecklinesForLoadStyle()

        ' These pairings must stay in step with the front-neckline Select in SetFrontNeckStyles.
        ' The closure-button resets for 15 and 7 and the back-depth change for 22 are not done
        ' here.
        Select Case udtStyle.FNeckline
            Case 31
                udtStyle.BNeckline = 17
                udtStyleText.BNeckline = "Crew"
            Case 60
                udtStyle.BNeckline = 43
                udtStyleText.BNeckline = "Tunic"
            Case 29  ''Sweetheart , Vee Front
                udtStyle.UClosure = 10
                udtStyle.LClosure = 10
                udtStyleText.UClosure = "Vee Front"
                udtStyleText.LClosure = "Vee Front"

            ''======================================================
            Case 30, 43
                udtStyle.UClosure = 11
                udtStyle.LClosure = 11

                udtStyleText.UClosure = "Diagonal"
                udtStyleText.LClosure = "Diagonal"
            ''======================================================

            Case 17
                udtStyle.BNeckline = 4
            Case 4
                udtStyle.BNeckline = 4
            Case 15
                udtStyle.BNeckline = 11
            Case 7
                udtStyle.BNeckline = 10
            Case 11
                If udtStyle.CollarStyle <> 28 Then
                    udtStyle.CollarStyle = 26   '' Notched Collar is 26
                    udtStyleText.CollarStyle = "Notched"
                End If
            ''======================================================
            Case 12    ''  Band Neck - Twist
                udtStyle.CollarStyle = 27
                udtStyleText.CollarStyle = "Shawl"
            Case 34, 35, 42
                ''enable collar combo
                cmbCollar.Enabled = True
            ''======================================================
            Case 13  ''  Vee_Neck - Surplice
                udtStyle.UClosure = 12
                udtStyleText.UClosure = "Surplice"
                udtStyle.LClosure = 12
                udtStyleText.LClosure = "Surplice"
            ''======================================================
            Case 14  ''  Sweetheart -  Band
                udtStyle.UClosure = 13
                udtStyleText.UClosure = "Band"
                udtStyle.LClosure = 13
                udtStyleText.LClosure = "Band"
            ''======================================================
            Case 22      ''  Grecian -  Grecian
                udtStyle.BNeckline = 16
            Case 23      ''  Cowl -  Turtle
                udtStyle.BNeckline = 13
            ''======================================================
        End Select
    End Sub
    ''=================================================================================================================

End Module
