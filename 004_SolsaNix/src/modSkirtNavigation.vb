''' <summary>
''' Sets the skirt form's style controls whenever a skirt front or back is chosen, keeping the
''' numeric choices in udtStyle, their display text in udtStyleText and the button arrays (indexed
''' by the same numbers) in step. ResetSkirtStyles runs the steps in order: EnableSkirtStyleSettings
''' applies broad defaults, EnableCircleSkirts(False) turns off circle options,
''' EnableInitialSkirtStyleSettings applies per-style exceptions, and its own rules for hem, waist
''' and closures come last. Because later steps override earlier ones, reordering the calls changes
''' which controls end up enabled. When gbLoadStyle is set, several defaults are skipped so the
''' values of a loading style survive.
''' </summary>
Module modSkirtNavigation
    Friend Sub ResetSkirtStyles()
        Try
            ' This module resets all styllistics when a new skirt front/back selected

            ' User Friendly style options
            EnableSkirtStyleSettings() ' Enable all style options

            ' Developer options
            EnableCircleSkirts(False)

            ' This call must come after EnableSkirtStyleSettings. That call re-enabled controls
            ' and reset the sweep to 1, and the per-style exceptions here must land on top of
            ' those defaults.
            Call EnableInitialSkirtStyleSettings() ' Enable style options for new garment style 
            ' The hem sweep the style settings left (Straight, Flared for the Flared style) shown on its button.
            HemSweepBtns(udtStyle.HemlineSweep).Checked = True

            ' EnableSkirtStyleSettings already turned hem treatment on, so only the six listed
            ' styles actually change state here.
            Select Case udtStyleText.LStyle
                Case "Circle", "Handkerchief", "Slash Waist", "Scarf Hem", "Sarong", "Cabana"
                    AllFormSettings.EnableHemTreatment(False)

                Case Else
                    AllFormSettings.EnableHemTreatment(True)
            End Select

            ' Waist Fit
            Select Case udtStyleText.LStyle
                Case "One Seam"
                    ' One Seam ignores the waistline choice and always gets waist fit disabled
                    ' with 3.
                    AllFormSettings.EnableWaistFit(False, 3)

                Case "Circle", "Handkerchief", "Slash Waist", "Sarong", "Stretch Yoke"
                    AllFormSettings.EnableWaistFit(False, 1) ' CASING

                Case Else
                    ' Only LWaist 2, 5 or 100 picks 1. For example, Classic sets LWaist to 1 when
                    ' not loading, which falls to Case Else and gives EnableWaistFit(True, 3).
                    Select Case udtStyle.LWaist
                        Case 2, 5, 100 ' 2 = drawstring, 5 = elastic, 100 = Hem treatement options
                            AllFormSettings.EnableWaistFit(True, 1) ' casing

                        Case Else
                            AllFormSettings.EnableWaistFit(True, 3) ' none
                    End Select
            End Select

            ' ***
            Select Case udtStyleText.LStyle
                Case "Stretch Yoke", "Sarong"
                    ' This reverses the EnableWaistlines(True) done by EnableSkirtStyleSettings,
                    ' for these two styles only.
                    EnableWaistlines(False)
            End Select

            Select Case udtStyleText.LStyle
                Case "Side Panel"
                    ' EnableSkirtStyleSettings disabled panel width for every style, so only Side
                    ' Panel gets it back.
                    cmbPanelWidth.Enabled = True
            End Select

            ' Lower Closures
            Select Case udtStyleText.LStyle
                Case "Sarong"
                    EnableLowerClosures(False)

                Case Else
                    ' The branch depends on udtStyle.WaistFit, which no method in this module
                    ' assigns.
                    If udtStyle.WaistFit = 3 Then ' 3 = none
                        EnableLowerClosures(False)
                    Else
                        EnableLowerClosures(True)
                        ' Button index matches the LClosure value: 0 is "No Closure" and 3 is
                        ' "Back Zipper". A fitted waist must have a closure, so none is disabled
                        ' and back zipper replaces a choice of none.
                        LClosureBtns(0).Enabled = False ' disable none
                        ' An existing closure choice other than 0 is kept, so only an empty choice
                        ' is replaced.
                        If udtStyle.LClosure = 0 Then
                            udtStyle.LClosure = 3
                            udtStyleText.LClosure = "Back Zipper"
                            LClosureBtns(udtStyle.LClosure).Checked = True
                        End If
                    End If
            End Select
        Catch ex As Exception
            ' Reflection supplies this routine's name for GeneralError's report. The exception is
            ' not rethrown, so any steps after the failing line are skipped silently.
            Dim strProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(strProcName, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Per-style exceptions applied on top of EnableSkirtStyleSettings' defaults. ResetSkirtStyles
    ''' can still override them afterwards, for example by disabling waistlines for Stretch Yoke.
    ''' </summary>
    Friend Sub EnableInitialSkirtStyleSettings()
        Try
            ' This module enables initial user friendly and developer options on selection of a skirt front
            ' it should be reviewed when a new skirt style is added

            ' Style group
            Select Case udtStyleText.LStyle
                Case "Classic"
                    ' While a saved style loads, its waistline is left as loaded, and only a fresh
                    ' Classic choice is forced to casing.
                    If Not gbLoadStyle Then
                        WaistBtns(1).Checked = True ' casing
                        udtStyle.LWaist = 1
                        udtStyleText.LWaistline = "Casing"
                    End If

                Case "Flared"
                    ' This overrides the straight sweep set by EnableSkirtStyleSettings.
                    ' ResetSkirtStyles then checks HemSweepBtns(2).
                    udtStyle.HemlineSweep = 2
                    udtStyleText.HemlineSweep = "Flared"

                Case "Slash Waist"
                    cmbHipDepth.Enabled = False
                    cmbFlare.Enabled = False
                    cmbHipEase.Enabled = False
                    cmbSkirtGathers.Enabled = False
                    cmbHipDepth.Enabled = False

                Case "Circle", "Flounced"
                    ' This re-enables the circle buttons that ResetSkirtStyles just turned off,
                    ' and also resets the circle type to full circle.
                    EnableCircleSkirts(True)
                    cmbHipDepth.Enabled = False
                    cmbFlare.Enabled = False
                    cmbHipEase.Enabled = False
                    cmbSkirtGathers.Enabled = False
                    cmbHipDepth.Enabled = False

                Case "Handkerchief"
                    cmbHipDepth.Enabled = False
                    cmbFlare.Enabled = False
                    cmbHipEase.Enabled = False
                    cmbSkirtGathers.Enabled = False
                    cmbHipDepth.Enabled = False

                Case "Scarf Hem"
                    cmbHipDepth.Enabled = False
                    cmbSsMove.Enabled = False
                    cmbCfDrop.Enabled = False
                    cmbCbDrop.Enabled = False
                    cmbSsDrop.Enabled = False

                Case "Sarong"
                    cmbSsMove.Enabled = False
                    cmbCfDrop.Enabled = False
                    cmbCbDrop.Enabled = False
                    cmbSsDrop.Enabled = False

                Case "Side Panel"
                    cmbFDartPosition.Enabled = True
                    cmbBDartPosition.Enabled = True
                    LClosureBtns(4).Enabled = False
                    ' Trace: a Side Panel with LClosure 4 drops to 0 here. If LWaist is 1, the
                    ' busk check below then turns that 0 into 3, Back Zipper.
                    If udtStyle.LClosure = 4 Then ' side panel disabled
                        udtStyle.LClosure = 0
                        udtStyleText.LClosure = "No Closure"
                        LClosureBtns(udtStyle.LClosure).Checked = True
                    End If

                Case "Stretch Yoke"
                    ' The closure is cleared unconditionally here, but the busk check below, or
                    ' the WaistFit check in ResetSkirtStyles, can still turn it into 3.
                    udtStyle.LClosure = 0
                    udtStyleText.LClosure = "No Closure"
                    LClosureBtns(udtStyle.LClosure).Checked = True
                    cmbLYokeDepth.Enabled = True
                    cmbWaistband.Enabled = False
                    cmbHipDepth.Enabled = False

                Case "One Seam"
                    cmbLowWaist.Enabled = False
                    cmbHipDepth.Enabled = False
                    cmbCfDrop.Enabled = False
                    cmbCbDrop.Enabled = False
                    cmbSsDrop.Enabled = False

                Case "Cabana"
                    cmbCfDrop.Enabled = False
                    cmbCbDrop.Enabled = False
                    cmbSsDrop.Enabled = False
            End Select

            ' Default to possible busk selection
            If udtStyle.LWaist = 1 And udtStyle.LClosure = 0 Then
                udtStyle.LClosure = 3 ' back zipper
                udtStyleText.LClosure = "Back Zipper"
                LClosureBtns(udtStyle.LClosure).Checked = True
            End If

            ' Yoke options
            Select Case udtStyleText.LStyle
                ' Case Else disables yoke depth for every style not listed. Stretch Yoke keeps the
                ' enable it set above because it is in this list.
                Case "Yoked", "Tiered", "Chevron", "Stretch Yoke"
                    cmbLYokeDepth.Enabled = True

                Case Else
                    cmbLYokeDepth.Enabled = False
            End Select
        Catch ex As Exception
            Dim strProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(strProcName, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Broad defaults shared by all skirt styles: it enables most combos, disables the
    ''' style-specific ones, and resets hem shape, sweep and length. It restores the default name,
    ''' waist drops and side seam move only when no style is loading.
    ''' </summary>
    Friend Sub EnableSkirtStyleSettings()
        Try
            If Not gbLoadStyle Then ResetStyleName(True)

            EnableSkirtLengthOptions(True)  ' possible set to float

            EnableLowerClosures(True)
            ' SetWaistFitOptions runs against the current udtStyle.WaistFit before the waist fit
            ' control is re-enabled with the default. It may rewrite LClosure or LWaist.
            SetWaistFitOptions() ' ***
            AllFormSettings.EnableWaistFit(True, udtDefault.WaistFit) 'Waist Fit ***
            EnableWaistlines(True) 'Waistline
            AllFormSettings.EnableHemTreatment(True)

            cmbFDartPosition.Enabled = False ' Disable side panel option
            cmbBDartPosition.Enabled = False ' Disable side panel option

            udtStyle.HemShape = 1 ' Straight
            udtStyleText.HemShape = "Straight"

            udtStyle.HemlineSweep = 1 'Straight
            udtStyleText.HemlineSweep = "Straight"

            ' Hemline and developer options
            udtStyle.ULength = 0  ' *** Skirt Length  03/29/2025
            cmbSkirtLength.Enabled = True

            cmbHipDepth.Enabled = True
            cmbWaistband.Enabled = True
            cmbRuffleWidth.Enabled = False
            cmbGodetHeight.Enabled = False
            cmbGodetWidth.Enabled = False
            cmbPanelWidth.Enabled = False

            cmbLYokeDepth.Enabled = False

            ' Zipper type for back closure
            cmbZipperType.Enabled = True

            ' Waist drops
            cmbCfDrop.Enabled = True
            cmbCbDrop.Enabled = True
            cmbSsDrop.Enabled = True
            If Not gbLoadStyle Then ResetWaistDropCombos(udtDefault.CfDrop, udtDefault.CbDrop, udtDefault.SsDrop)

            ' Side seam move
            cmbSsMove.Enabled = True
            If Not gbLoadStyle Then udtSetting.SSMove = udtDefault.SSMove
            ' The stored SSMove is multiplied by udtGlobal.dUnits and rounded for display. The
            ' text is refreshed even while loading, so the combo shows the loaded value.
            cmbSsMove.Text = RoundNum(CDbl(udtSetting.SSMove * udtGlobal.dUnits)).ToString
        Catch ex As Exception
            Dim strProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(strProcName, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Turns circle buttons 1 to 4 on or off. With ULength 3, buttons 3 and 4 stay off whatever
    ''' bEnabled is.
    ''' </summary>
    Friend Sub EnableCircleSkirts(bEnabled As Boolean)
        ' This module sets skirt circle options to enabled/disable

        Try
            SkirtCircleBtns(1).Enabled = bEnabled ' full circle
            SkirtCircleBtns(2).Enabled = bEnabled ' one panel
            SkirtCircleBtns(3).Enabled = bEnabled ' two panels
            SkirtCircleBtns(4).Enabled = bEnabled ' three panels

            Select Case udtStyle.ULength
                Case 3
                    SkirtCircleBtns(3).Enabled = False ' two panels skirt to high hip cannot be done
                    SkirtCircleBtns(4).Enabled = False ' three panels
            End Select

            ' The selection is reset even when disabling, so any earlier circle choice is dropped
            ' to full circle each time this runs.
            udtStyle.CircleType = 1 ' full circle
            udtStyleText.CircleType = "Full Circle"
            SkirtCircleBtns(udtStyle.CircleType).Checked = True
        Catch ex As Exception
            Dim strProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(strProcName, ex)
        End Try
    End Sub

    ''' <summary>
    ''' WaistFit 1 or 2 requires a closure and allows waist button 2. Any other value turns closures
    ''' off and converts a drawstring waistline (2) to casing (1).
    ''' </summary>
    Friend Sub SetWaistFitOptions()
        Try
            Select Case udtStyle.WaistFit
                Case 1, 2 ' normal, contour
                    EnableLowerClosures(True)
                    LClosureBtns(0).Enabled = False ' disable none
                    WaistBtns(2).Enabled = True

                    Select Case udtStyle.LClosure
                        Case 0
                            udtStyle.LClosure = 3
                            udtStyleText.LClosure = "Back Zipper"
                            LClosureBtns(udtStyle.LClosure).Checked = True
                    End Select

                Case Else
                    EnableLowerClosures(False)
                    WaistBtns(2).Enabled = False
                    Select Case udtStyle.LWaist
                        Case 2 ' drawstring (skirt with drawstring casing, no option)
                            udtStyle.LWaist = 1  ' casing
                            udtStyleText.LWaistline = "Casing"
                            WaistBtns(udtStyle.LWaist).Checked = True
                    End Select
            End Select

            ' ***
            Select Case giGarmentType
                ' Only garment types 6 and 8 touch waist ease. For other types, cmbWaistEase keeps
                ' whatever state it had.
                Case 6, 8
                    Select Case udtStyle.WaistFit
                        Case 3
                            cmbWaistEase.Enabled = False ' no ease

                        Case Else
                            cmbWaistEase.Enabled = True
                    End Select
            End Select
        Catch ex As Exception
            Dim strProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(strProcName, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Applies closure and waist fit rules for the chosen waistline. It has no Try block, so an
    ''' exception here reaches the caller rather than GeneralError.
    ''' </summary>
    Friend Sub SetSkirtWaistlineOptions()
        Select Case udtStyle.LWaist
            Case 2 ' drawstring (skirt with drawstring casing, no option)
                AllFormSettings.EnableWaistFit(False, 1) ' casing
                EnableLowerClosures(True) ' possible set to none
                LClosureBtns(0).Enabled = False ' disable none
                ' Unlike the check in ResetSkirtStyles, this always replaces the closure, even a
                ' choice other than none.
                udtStyle.LClosure = 3 ' back zipper
                udtStyleText.LClosure = "Back Zipper"
                LClosureBtns(udtStyle.LClosure).Checked = True

            Case 3 ' none
                AllFormSettings.EnableWaistFit(False, 3) ' none
                EnableLowerClosures(False)
                udtStyle.LClosure = 0
                udtStyleText.LClosure = "No Closure"
                LClosureBtns(udtStyle.LClosure).Checked = True

            Case Else
                AllFormSettings.EnableWaistFit(True, udtDefault.WaistFit) 'Waist Fit
                ' Closures follow the WaistFit already held in udtStyle, not udtDefault.WaistFit
                ' passed just above.
                Select Case udtStyle.WaistFit
                    Case 3 ' none
                        EnableLowerClosures(False)
                    Case Else
                        EnableLowerClosures(True)
                End Select
        End Select
    End Sub
End Module
