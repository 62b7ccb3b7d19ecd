''' <summary>
''' Enables or disables the groups of option buttons and combo boxes held in modGlobalControls for
''' front closure, back closure, hemline sweep, hem treatment and waist fit. Where a choice is no
''' longer allowed, it resets the numeric code in udtStyle and its text in udtStyleText, then checks
''' the button for that code. Each code doubles as the index into its button array, which keeps the
''' code and the checked button in step. The back closure, hemline sweep, hem treatment and waist
''' fit routines skip their resets while gbLoadStyle is True. All routines but the waist fit one
''' pass exceptions to GeneralError with the method name.
''' </summary>
Module modCollectionsEnableFormSettings
    Friend Sub EnableCollectionsFrontClosures(ByVal bEnabled As Boolean)
        'Description: Set default front closure codes, enable those
        '  closures that are allowed with the previous selections

        'Initial revision: 11/18/99

        Dim intIndex As Integer
        Try
            ' Only buttons 0 to 3, 5 and 15 follow bEnabled; other indices keep whatever state
            ' they already had.
            For intIndex = 0 To 3
                modGlobalControls.UClosureBtns(intIndex).Enabled = bEnabled
            Next intIndex
            modGlobalControls.UClosureBtns(5).Enabled = bEnabled
            modGlobalControls.UClosureBtns(15).Enabled = bEnabled
            ' The neckline code adds further limits on top of bEnabled. Codes listed as no change,
            ' and any code not listed, keep the button states set above.
            Select Case udtStyle.FNeckline
                Case 1, 2, 4, 6, 22, 23, 33, 35 'No change
                Case 43
                    'Disable the button closures.  Set the closure to
                    '   none if the closure is set to zipper or buttons.
                    modGlobalControls.UClosureBtns(1).Enabled = False
                    modGlobalControls.UClosureBtns(2).Enabled = False
                    modGlobalControls.UClosureBtns(3).Enabled = False
                    ' A closure of 1, 2 or 3 would now point at a disabled button, so it falls
                    ' back to 0. UClosure is assigned before indexing, so button 0 is the one
                    ' checked.
                    Select Case udtStyle.UClosure
                        Case 1, 2, 3
                            udtStyle.UClosure = 0
                            udtStyleText.UClosure = "No Closure"
                            modGlobalControls.UClosureBtns(udtStyle.UClosure).Checked = True
                        Case Else 'Do nothing
                    End Select
                Case 9, 10, 18, 42, 46, 47, 52, 55
                    'Disable the front zipper control.  Change the closure
                    '   if the closure is set to front zip.
                    modGlobalControls.UClosureBtns(2).Enabled = False
                    ' Only code 2 is moved; button 3 is still enabled in this branch. For example,
                    ' UClosure 2 becomes 3, and button 3 is checked.
                    Select Case udtStyle.UClosure
                        Case 2
                            udtStyle.UClosure = 3
                            udtStyleText.UClosure = "Front Zipper"
                            modGlobalControls.UClosureBtns(udtStyle.UClosure).Checked = True
                        Case Else 'No change
                    End Select
            End Select
            ' This runs after the neckline adjustments, so a code changed above counts. For
            ' example, a closure moved from 2 to 3 leaves the button combo disabled.
            Select Case udtStyle.UClosure
                Case 1, 2
                    modGlobalControls.cmbButton.Enabled = True
                Case Else
                    modGlobalControls.cmbButton.Enabled = False
            End Select
        Catch excError As Exception
            Dim strSource As String
            strSource = System.Reflection.MethodBase.GetCurrentMethod.Name
            GeneralError(strSource, excError)
        End Try

    End Sub
    Friend Sub EnableCollectionsBackClosures(ByVal bEnabled As Boolean)
        'Description: Set default back closure codes, enable those
        '  closures that are allowed with the previous selections

        'Initial revision: 11/18/99

        Try
            ' Only buttons 0, 1, 3 and 5 follow bEnabled. When disabling, button 0 is also
            ' disabled, yet the reset below still checks it.
            modGlobalControls.BClosureBtns(0).Enabled = bEnabled
            modGlobalControls.BClosureBtns(1).Enabled = bEnabled
            modGlobalControls.BClosureBtns(3).Enabled = bEnabled
            modGlobalControls.BClosureBtns(5).Enabled = bEnabled
            ' The code is reset to 0 only when the group is being disabled outside a style load.
            If (gbLoadStyle <> True And bEnabled = False) Then
                udtStyle.BClosure = 0
                udtStyleText.BClosure = "No Closure"
                modGlobalControls.BClosureBtns(udtStyle.BClosure).Checked = True
            End If
        Catch excError As Exception
            Dim strSource As String
            strSource = System.Reflection.MethodBase.GetCurrentMethod.Name
            GeneralError(strSource, excError)
        End Try

    End Sub

    Friend Sub EnableCollectionsHemlineSweep(ByVal bEnabled As Boolean)
        'Set default hemline sweep codes, enable those
        '  hem treatments that are allowed with the previous
        '  hemline sweep setting.

        'Initial revision: 11/18/99

        Try
            modGlobalControls.HemSweepBtns(1).Enabled = bEnabled
            modGlobalControls.HemSweepBtns(2).Enabled = bEnabled
            modGlobalControls.HemSweepBtns(3).Enabled = bEnabled
            ' Disabling outside a load forces the sweep back to code 1, and the flare combos go
            ' off with it.
            If (bEnabled = False And gbLoadStyle <> True) Then
                udtStyle.HemlineSweep = 1
                udtStyleText.HemlineSweep = "Straight"
                modGlobalControls.HemSweepBtns(udtStyle.HemlineSweep).Checked = True
                modGlobalControls.cmbFlare.Enabled = False
                modGlobalControls.cmbFlareDepth.Enabled = False
            End If
            ' This runs whatever bEnabled is. After the reset above the sweep is 1, so the flare
            ' combos stay off. With any code other than 2 and bEnabled True, the combos keep their
            ' previous state.
            If (udtStyle.HemlineSweep = 2) Then
                modGlobalControls.cmbFlare.Enabled = True
                modGlobalControls.cmbFlareDepth.Enabled = True
            End If
        Catch excError As Exception
            Dim strSource As String
            strSource = System.Reflection.MethodBase.GetCurrentMethod.Name
            GeneralError(strSource, excError)
        End Try

    End Sub
    Friend Sub EnableCollectionsHemTreatment(ByVal bEnabled As Boolean)
        'Enable those hemline sweep codes, enable those
        '  hem treatments that are allowed with the previous
        '  hemline sweep setting.

        'Initial revision: 11/18/99
        '04/30/14 - Disable godet button (8) if style is Jumpsuit.

        Dim intIndex As Integer
        Dim strLStyle As String
        Try
            ' Entries that are Nothing are skipped, so gaps in the HemBtns collection do not
            ' throw.
            For intIndex = 0 To modGlobalControls.HemBtns.Count - 1
                If Not modGlobalControls.HemBtns(intIndex) Is Nothing Then
                    modGlobalControls.HemBtns(intIndex).Enabled = bEnabled
                End If
            Next intIndex
            ' The pants hemline is cleared along with the hem treatment, and button 0 is checked
            ' for the reset treatment.
            If (bEnabled = False And gbLoadStyle <> True) Then
                udtStyle.HemlineTreatment = 0
                udtStyleText.HemlineTreatment = "None"
                udtStyle.PantsHemline = 0
                udtStyleText.PantsHemline = "None"
                modGlobalControls.HemBtns(udtStyle.HemlineTreatment).Checked = True

            End If
            ' Every godet and ruffle control is switched off first. The Select below then turns
            ' back on only those the current treatment needs, so a control left over from an
            ' earlier treatment cannot stay enabled. This happens even when bEnabled is True.
            modGlobalControls.GodetStyleBtns(1).Enabled = False
            modGlobalControls.GodetStyleBtns(2).Enabled = False
            modGlobalControls.GodetStyleBtns(3).Enabled = False
            modGlobalControls.cmbGodetHeight.Enabled = False
            modGlobalControls.cmbGodetWidth.Enabled = False
            modGlobalControls.cmbRuffleWidth.Enabled = False
            modGlobalControls.cmbRuffleGathers.Enabled = False

            Select Case udtStyle.HemlineTreatment
                Case 6
                    modGlobalControls.GodetStyleBtns(1).Enabled = True
                    modGlobalControls.GodetStyleBtns(2).Enabled = True
                    modGlobalControls.GodetStyleBtns(3).Enabled = True
                    modGlobalControls.cmbGodetHeight.Enabled = True
                    modGlobalControls.cmbGodetWidth.Enabled = True
                Case 1
                    modGlobalControls.cmbRuffleWidth.Enabled = True
                    modGlobalControls.cmbRuffleGathers.Enabled = True
                Case 2, 3, 7, 8, 9, 10
                    modGlobalControls.cmbRuffleWidth.Enabled = True
            End Select

            ' An LStyle of "Trimmed" enables ruffle width whatever the treatment code is.
            strLStyle = udtStyleText.LStyle
            Select Case strLStyle
                Case "Trimmed"
                    modGlobalControls.cmbRuffleWidth.Enabled = True
            End Select

            ' These run after the enabling loop, so they override bEnabled for the named buttons.
            ' The treatment already checked is not changed, even if its button is disabled here.
            Select Case giGarmentType
                Case 16, 19
                    modGlobalControls.HemBtns(8).Enabled = False
                Case 20
                    Select Case udtStyleText.LStyle
                        Case "Gathered"
                            modGlobalControls.HemBtns(2).Enabled = False
                            modGlobalControls.HemBtns(10).Enabled = False
                    End Select
            End Select
        Catch excError As Exception
            Dim strSource As String
            strSource = System.Reflection.MethodBase.GetCurrentMethod.Name
            GeneralError(strSource, excError)
        End Try

    End Sub
    Friend Sub EnableCollectionsWaistFit(ByVal bEnabled As Boolean, ByVal iSelect As Integer)
        'Set the default waist fit codes, enable those
        '  waist fits that are allowed with the previous waist fit setting.

        'Initial revision: 11/18/99

        Dim strTempWaist As String
        ' Only buttons 1 and 2 follow bEnabled. Button 3 is left as it is, even though iSelect 3
        ' can select it.
        modGlobalControls.WaistFitBtns(1).Enabled = bEnabled
        modGlobalControls.WaistFitBtns(2).Enabled = bEnabled
        ' For garment type 20, waist ease is allowed only when UStyle is "Kurti" or "Anarkali",
        ' and is otherwise forced off. All other garment types follow bEnabled.
        Select Case giGarmentType
            Case 20
                strTempWaist = udtStyleText.UStyle
                Select Case strTempWaist
                    Case "Kurti", "Anarkali"
                        modGlobalControls.cmbWaistEase.Enabled = bEnabled
                    Case Else
                        modGlobalControls.cmbWaistEase.Enabled = False
                End Select
            Case Else
                modGlobalControls.cmbWaistEase.Enabled = bEnabled
        End Select

        ' iSelect values 1 to 3 are copied into WaistFit unless a style is loading. Any other
        ' value leaves WaistFit unchanged.
        If gbLoadStyle <> True Then
            Select Case iSelect
                Case 1
                    udtStyle.WaistFit = 1
                Case 3
                    udtStyle.WaistFit = 3
                Case 2
                    udtStyle.WaistFit = 2
            End Select
        End If
        ' The text is taken from the checked button's caption rather than a literal. This routine
        ' has no Try block, so any exception here reaches the caller.
        modGlobalControls.WaistFitBtns(udtStyle.WaistFit).Checked = True
        udtStyleText.WaistFit = modGlobalControls.WaistFitBtns(udtStyle.WaistFit).Text

    End Sub


End Module
