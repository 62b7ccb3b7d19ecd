''' <summary>
''' Rebuilds the drop-down choices of the garment measurement combo boxes and brings the matching
''' stored settings back into range when a style choice changes. Most routines clear their combo box
''' and pick a range from the style codes in udtStyle, the style names in udtStyleText, and the body
''' measurements in udtMeas and globals. They then reset an out-of-range or stale value in
''' udtSetting to a default, fill the list and show the current value. Settings are held in inch
''' units. When udtGlobal.iUnits is 1, list bounds and the shown value are multiplied by
''' udtGlobal.dUnits and rounded to udtGlobal.RoundUnits; when it is 0 the inch values are used
''' directly. While gbLoadStyle is True, several routines keep the loaded value instead of applying
''' their reset default, and the routines with Try blocks hand errors to GeneralError under their
''' own method name.
''' </summary>
Module modChangeSettings
    ''' <summary>
    ''' Fills both cmbCollarBandWidth and cmbCollarBandHeight. Collar styles 16, 17 and 39 get a
    ''' wide band whose width starts at the combined neck lengths, and every other style gets a
    ''' narrow range. There is no Try block, so an exception reaches the caller.
    ''' </summary>
    Friend Sub ChangeCollarBand()
        cmbCollarBandWidth.Properties.Items.Clear()
        cmbCollarBandHeight.Properties.Items.Clear()
        Select Case udtStyle.CollarStyle
            Case 16, 17, 39
                ' The minimum band width is the back neck length plus the front neck length plus
                ' 1, rounded to a whole number by CInt (banker's rounding on .5). Example: 3.2 +
                ' 3.6 + 1 = 7.8 gives 8, so the inch list runs 8, 8.5, … 12 (9 entries).
                Dim iMinCB As Integer = CInt(gdBNeckLength + gdFNeckLength + 1)
                ' A width below that minimum or above 12 becomes 10. If iMinCB itself is above 12,
                ' this test is always true, the inch loop adds nothing and the width becomes 10.
                If udtSetting.CollarBandWidth < iMinCB Or udtSetting.CollarBandWidth > 12 Then
                    udtSetting.CollarBandWidth = 10 ' Default
                End If
                ' Height is checked only against a lower bound, so a stored height above 16 is
                ' kept even though the inch list stops at 16.
                If udtSetting.CollarBandHeight < 10 Then
                    udtSetting.CollarBandHeight = 14 ' Default.
                End If
                Select Case udtGlobal.iUnits
                    Case 0 ' Inches
                        ' Half-inch steps are exact in binary, so the Double loop reaches 12
                        ' exactly and includes it.
                        For i As Double = iMinCB To 12 Step 0.5
                            cmbCollarBandWidth.Properties.Items.Add(i)
                        Next
                        cmbCollarBandWidth.Text = udtSetting.CollarBandWidth.ToString
                    Case 1 ' centimeters
                        ' The centimetre minimum converts the whole-inch iMinCB and rounds again
                        ' with CInt, so the list starts on a whole centimetre.
                        Dim dMinCB As Double = CInt(iMinCB * udtGlobal.dUnits)
                        ' Each pass adds 1.3 and the loop stops before passing 30, so 30 is listed
                        ' only if a step lands on it. Math.Round trims the drift that repeated 1.3
                        ' additions leave.
                        For i As Double = dMinCB To 30 Step 1.3
                            cmbCollarBandWidth.Properties.Items.Add(Math.Round(i, udtGlobal.RoundUnits))
                        Next
                        ' The shown text is the stored inch value converted with dUnits, so it can
                        ' fall between list entries rather than match one.
                        cmbCollarBandWidth.Text = Math.Round(udtSetting.CollarBandWidth * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
                End Select
                Select Case udtGlobal.iUnits
                    Case 0 ' Inches
                        For i As Double = 10 To 16 Step 0.5
                            cmbCollarBandHeight.Properties.Items.Add(i)
                        Next
                        cmbCollarBandHeight.Text = udtSetting.CollarBandHeight.ToString
                    Case 1 ' centimeters
                        ' From 25 the entries are 25, 26.3, … 39.3 (12 entries). The next step,
                        ' 40.6, would pass 40, so 40 is not listed.
                        For i As Double = 25 To 40 Step 1.3
                            cmbCollarBandHeight.Properties.Items.Add(Math.Round(i, udtGlobal.RoundUnits))
                        Next
                        cmbCollarBandHeight.Text = Math.Round(udtSetting.CollarBandHeight * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
                End Select
            Case Else ' Kimono, V-Neck, Wrap-around, Envelope, Sweetheart, or straight-bound
                ' For narrow bands only values above the range are reset: width over 2 becomes 1
                ' and height over 1 becomes 0.5. A smaller value, such as a 0.25 width, stays as
                ' stored.
                If udtSetting.CollarBandWidth > 2 Then udtSetting.CollarBandWidth = 1
                If udtSetting.CollarBandHeight > 1 Then udtSetting.CollarBandHeight = 0.5
                Select Case udtGlobal.iUnits
                    Case 0 ' Inches
                        ' Eighths are exact in binary, so this gives 13 entries from 0.5 to 2
                        ' inclusive.
                        For i As Double = 0.5 To 2 Step 0.125
                            cmbCollarBandWidth.Properties.Items.Add(i)
                        Next
                        cmbCollarBandWidth.Text = udtSetting.CollarBandWidth.ToString
                    Case 1 ' centimeters
                        For i As Double = 1.3 To 5 Step 0.6
                            cmbCollarBandWidth.Properties.Items.Add(Math.Round(i, udtGlobal.RoundUnits))
                        Next
                        cmbCollarBandWidth.Text = Math.Round(udtSetting.CollarBandWidth * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
                End Select
                Select Case udtGlobal.iUnits
                    Case 0 ' Inches
                        For i As Double = 0 To 1 Step 0.125
                            cmbCollarBandHeight.Properties.Items.Add(i)
                        Next
                        cmbCollarBandHeight.Text = udtSetting.CollarBandHeight.ToString
                    Case 1 ' centimeters
                        ' Entries are 0, 0.3, … 2.1 (8 entries). Rounding hides the drift; for
                        ' example, seven accumulated 0.3 steps land just under 2.1.
                        For i As Double = 0 To 2.3 Step 0.3
                            cmbCollarBandHeight.Properties.Items.Add(Math.Round(i, udtGlobal.RoundUnits))
                        Next
                        cmbCollarBandHeight.Text = Math.Round(udtSetting.CollarBandHeight * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
                End Select
        End Select
    End Sub

    ''' <summary>
    ''' Sets up cmbCollar. The front neckline is checked before the collar style, so a tunic
    ''' neckline (21) wins over any CollarStyle value.
    ''' </summary>
    Friend Sub ChangeCollarWidth()
        Try
            cmbCollar.Properties.Items.Clear()
            Select Case udtStyle.FNeckline
                Case 21 ' Tunic
                    ' The tunic collar width is forced to 1 on every call, with no check of
                    ' gbLoadStyle, so a loaded width is replaced too.
                    udtSetting.CollarWidth = 1
                    Select Case udtGlobal.iUnits
                        Case 0 ' Inches
                            For i As Double = 1 To 2 Step 0.5
                                cmbCollar.Properties.Items.Add(i)
                            Next
                            cmbCollar.Text = udtSetting.CollarWidth.ToString ' probably never used
                        Case 1 ' centimeters
                            ' Gives 2.4, 3.7 and 5.0; the next step, 6.3, passes 5.1.
                            For i As Double = 2.4 To 5.1 Step 1.3
                                cmbCollar.Properties.Items.Add(Math.Round(i, udtGlobal.RoundUnits))
                            Next
                            cmbCollar.Text = Math.Round(udtSetting.CollarWidth * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
                    End Select
                Case Else
                    Select Case udtStyle.CollarStyle
                        Case 19, 20
                            ' Shirt collar
                            If udtSetting.CollarWidth < 4 Or udtSetting.CollarWidth > 12 Then
                                ' A width outside 4 to 12 becomes 6. The test uses the stored inch
                                ' value whichever unit is displayed.
                                udtSetting.CollarWidth = 6
                            End If
                            Select Case udtGlobal.iUnits
                                Case 0 ' Inches
                                    For i As Double = 4 To 12 Step 0.5
                                        cmbCollar.Properties.Items.Add(i)
                                    Next
                                    cmbCollar.Text = udtSetting.CollarWidth.ToString
                                Case 1 ' centimeters
                                    ' From 10 in steps of 1.3 the last entry is 29.5 (16 entries),
                                    ' so 30 is not listed.
                                    For i As Double = 10 To 30 Step 1.3
                                        cmbCollar.Properties.Items.Add(Math.Round(i, udtGlobal.RoundUnits))
                                    Next
                                    cmbCollar.Text = Math.Round(udtSetting.CollarWidth * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
                            End Select
                        Case Else ' Peter Pan? (12), Clyde (14), sailor (15), tubular (18)
                            ' Only widths above 5 are reset, to 2. A width below the 0.5 list
                            ' minimum is kept.
                            If udtSetting.CollarWidth > 5 Then udtSetting.CollarWidth = 2
                            Select Case udtGlobal.iUnits
                                Case 0 ' Inches
                                    ' Gives 45 entries, 0.5 to 6 in eighths.
                                    For i As Double = 0.5 To 6 Step 0.125
                                        cmbCollar.Properties.Items.Add(i)
                                    Next
                                    cmbCollar.Text = udtSetting.CollarWidth.ToString
                                Case 1 ' centimeters
                                    For i As Double = 1.3 To 15 Step 0.3
                                        cmbCollar.Properties.Items.Add(Math.Round(i, udtGlobal.RoundUnits))
                                    Next
                                    cmbCollar.Text = Math.Round(udtSetting.CollarWidth * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
                            End Select
                    End Select
            End Select
        Catch ex As Exception
            ' GetCurrentMethod().Name yields this routine's own name, so GeneralError reports
            ' which routine failed. Nothing in this Catch rethrows, and the combo may be left
            ' partly filled.
            Dim ProcedureName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(ProcedureName, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Sleeve style 40 gets a narrow band tied to gdShWrist. Any other style runs from 2 inches up
    ''' to 5 beyond gdShWrist.
    ''' </summary>
    Friend Sub ChangeSleeveLength()
        Try
            cmbSleeveLength.Properties.Items.Clear()
            Select Case udtStyle.SleeveStyle
                Case 40
                    ' A length below the band's lower end is replaced by
                    ' udtDefault.SleeveWristLen. A value above the upper end is left as it is.
                    If udtSetting.SleeveLength < CInt(gdShWrist - 8) Then udtSetting.SleeveLength = udtDefault.SleeveWristLen
                    Select Case udtGlobal.iUnits
                        Case 0 ' Inches
                            ' Example: gdShWrist 23.3 gives CInt(15.3) = 15 to CInt(20.3) = 20,
                            ' which is eleven half-inch entries.
                            For i As Double = CInt(gdShWrist - 8) To CInt(gdShWrist - 3) Step 0.5 ' - 8 in the Cal, - 7.5 for minimal
                                cmbSleeveLength.Properties.Items.Add(i)
                            Next
                            cmbSleeveLength.Text = udtSetting.SleeveLength.ToString
                        Case 1 ' centimeters
                            ' The centimetre bounds convert the unrounded inch bounds and then
                            ' round, so they are not exactly the rounded inch bounds times dUnits.
                            For i As Double = CInt((gdShWrist - 8) * udtGlobal.dUnits) To CInt((gdShWrist - 3) * udtGlobal.dUnits) Step 1.3
                                cmbSleeveLength.Properties.Items.Add(Math.Round(i, udtGlobal.RoundUnits))
                            Next
                            cmbSleeveLength.Text = Math.Round(udtSetting.SleeveLength * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
                    End Select
                Case Else
                    Select Case udtGlobal.iUnits
                        Case 0 ' Inches
                            ' This branch resets no stored value. Example: gdShWrist 23.3 lists 2
                            ' to 28 in half inches.
                            For i As Double = 2 To CInt(gdShWrist + 5) Step 0.5
                                cmbSleeveLength.Properties.Items.Add(i)
                            Next
                            cmbSleeveLength.Text = udtSetting.SleeveLength.ToString
                        Case 1 ' centimeters
                            For i As Double = 5 To CInt((gdShWrist + 5) * udtGlobal.dUnits) Step 1.3
                                cmbSleeveLength.Properties.Items.Add(Math.Round(i, udtGlobal.RoundUnits))
                            Next
                            cmbSleeveLength.Text = Math.Round(udtSetting.SleeveLength * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
                    End Select
            End Select
        Catch ex As Exception
            Dim ProcedureName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(ProcedureName, ex)
        End Try
    End Sub

    ''' <summary>
    ''' iHem chooses the hem shape: 1 is flared and 2 is fitted. Any other value clears
    ''' cmbSleeveHemCir, leaves it empty and leaves its text unchanged.
    ''' </summary>
    Friend Sub ChangeSleeveHem(ByVal iHem As Integer)
        Try
            cmbSleeveHemCir.Properties.Items.Clear()
            Select Case iHem
                Case 1 ' Flared 
                    Select Case udtGlobal.iUnits
                        Case 0 ' Inches
                            ' Flared hems accept any stored value. The list runs from 5 to the
                            ' bicep plus 10, rounded.
                            For i As Double = 5 To CInt(udtMeas.Bicep + 10) Step 0.5
                                cmbSleeveHemCir.Properties.Items.Add(i)
                            Next
                            cmbSleeveHemCir.Text = udtSetting.SleeveHemCir.ToString
                        Case 1 ' centimeters
                            For i As Double = 13 To CInt((udtMeas.Bicep + 10) * udtGlobal.dUnits) Step 1.3
                                cmbSleeveHemCir.Properties.Items.Add(Math.Round(i, udtGlobal.RoundUnits))
                            Next
                            cmbSleeveHemCir.Text = Math.Round(udtSetting.SleeveHemCir * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
                    End Select
                Case 2 ' Fitted
                    ' A fitted hem cannot be smaller than the bicep rounded to whole inches.
                    ' Example: a bicep of 11.6 lifts a stored 10 to 12, though entries from 4 are
                    ' still listed.
                    If udtSetting.SleeveHemCir < CInt(udtMeas.Bicep) Then udtSetting.SleeveHemCir = CInt(udtMeas.Bicep)
                    Select Case udtGlobal.iUnits
                        Case 0 ' Inches
                            For i As Double = 4 To CInt(udtMeas.Bicep + 10) Step 0.5
                                cmbSleeveHemCir.Properties.Items.Add(i)
                            Next
                            cmbSleeveHemCir.Text = udtSetting.SleeveHemCir.ToString
                        Case 1 ' centimeters
                            For i As Double = 10 To CInt((udtMeas.Bicep + 10) * udtGlobal.dUnits) Step 1.3
                                cmbSleeveHemCir.Properties.Items.Add(Math.Round(i, udtGlobal.RoundUnits))
                            Next
                            cmbSleeveHemCir.Text = Math.Round(udtSetting.SleeveHemCir * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
                    End Select
            End Select
        Catch ex As Exception
            Dim ProcedureName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(ProcedureName, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Only the exact style text "Pegged" takes the knee-based range. Every other LStyle uses a
    ''' minimum derived from hip size and gdFCrotch.
    ''' </summary>
    Friend Sub ChangeFinishedPantLength()
        Try
            ' Exits quietly while cmbLength is Nothing, so the routine can be called before that
            ' control exists.
            If cmbLength Is Nothing Then Exit Sub
            cmbLength.Properties.Items.Clear()
            Dim dMin, dMax As Double
            Select Case udtStyleText.LStyle
                Case "Pegged" ' Pencil, Straight, Bell, Bootleg, Jeans, Pedal Pushers, City CLites(Culottes)
                    ' Pants Length
                    ' Calculate current maximum based on inseam length.
                    If udtSetting.PantsFinLength < CInt(udtSetting.KneeDepth) Then
                        ' A length shorter than the rounded knee depth is replaced by giInseam. A
                        ' longer length is kept even past giInseam + 4.
                        udtSetting.PantsFinLength = giInseam
                    End If
                    Select Case udtGlobal.iUnits
                        Case 0 ' Inches
                            ' The loop has no Step, so it counts by 1. Example: KneeDepth 22.4 and
                            ' giInseam 30 list 22 to 34 in whole inches (13 entries).
                            dMin = CInt(udtSetting.KneeDepth)
                            dMax = giInseam + 4
                            For i As Double = dMin To dMax
                                cmbLength.Properties.Items.Add(i)
                            Next
                            cmbLength.Text = udtSetting.PantsFinLength.ToString
                        Case 1 ' centimeters
                            dMin = CInt(udtSetting.KneeDepth * udtGlobal.dUnits)
                            dMax = CInt((giInseam + 4) * udtGlobal.dUnits)
                            For i As Double = dMin To dMax
                                cmbLength.Properties.Items.Add(Math.Round(i, udtGlobal.RoundUnits))
                            Next
                            ' The centimetre text uses CInt rather than Math.Round with
                            ' RoundUnits, so the length shows as a whole centimetre, matching the
                            ' whole-number list.
                            cmbLength.Text = CInt(udtSetting.PantsFinLength * udtGlobal.dUnits).ToString
                    End Select
                Case Else
                    ' The minimum is a quarter of hip plus ease, times gdFCrotch, rounded.
                    ' Example: HipCir 38, HipEase 2 and gdFCrotch 1.5 give 40 / 4 × 1.5 = 15. This
                    ' branch never resets PantsFinLength.
                    Dim iMin As Integer = CInt((udtMeas.HipCir + udtSetting.HipEase) / 4 * gdFCrotch)
                    Select Case udtGlobal.iUnits
                        Case 0 ' Inches
                            For i As Double = iMin To CInt(giInseam + 4)
                                cmbLength.Properties.Items.Add(i)
                            Next
                            cmbLength.Text = udtSetting.PantsFinLength.ToString
                        Case 1 ' centimeters
                            dMin = CInt(iMin * udtGlobal.dUnits)
                            dMax = CInt(((giInseam + 4) * udtGlobal.dUnits))
                            ' Centimetre entries step by 3, while the inch list steps by 1.
                            For i As Double = dMin To dMax Step 3
                                cmbLength.Properties.Items.Add(Math.Round(i, udtGlobal.RoundUnits))
                            Next
                            cmbLength.Text = CInt(udtSetting.PantsFinLength * udtGlobal.dUnits).ToString
                    End Select
            End Select
        Catch ex As Exception
            Dim ProcedureName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(ProcedureName, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Makes two passes over udtStyle.FNeckline: the first decides whether the neck shape is reset,
    ''' and the second sets FNeckDepth and fills cmbFNeckDepth. The cases differ in what they touch:
    ''' 21 only sets the value, 4 and 7 touch nothing, and 24, 25, 37 and 22 fill the list without
    ''' setting its text.
    ''' </summary>
    Friend Sub ChangeFrontNeckDepth()
        Try
            Select Case udtStyle.FNeckline
                ' Necklines 5, 6 and 35 keep their current neck shape. Every other value calls
                ' ResetNeckShape before the depth is worked out.
                Case 5, 6, 35 ' Straight (No Yoke), Contour, Off the shoulder
                Case Else ' Everything else
                    AllFormSettings.ResetNeckShape()
            End Select
            Select Case udtStyle.FNeckline ' Calculate the max and min based on the previous settings.
                Case 21 ' Tunic neck
                    ' The tunic depth becomes 1 unless a style is loading. cmbFNeckDepth is
                    ' neither cleared nor refilled here, so it keeps the previous neckline's
                    ' entries.
                    If gbLoadStyle = False Then udtSetting.FNeckDepth = 1
                Case 24, 25 ' V-Neck with Wood Burst
                    cmbFNeckDepth.Properties.Items.Clear()
                    Select Case udtGlobal.iUnits
                        Case 0 ' Inches
                            ' Gives 25 entries, 1 to 4 in eighths. The centimetre list uses 0.25
                            ' steps, which are exact in binary, so it needs no rounding.
                            For i As Double = 1 To 4 Step 0.125
                                cmbFNeckDepth.Properties.Items.Add(i)
                            Next
                        Case 1 ' centimeters
                            For i As Double = 2.5 To 10 Step 0.25
                                cmbFNeckDepth.Properties.Items.Add(i)
                            Next
                    End Select
                    ' The reset comes after the list is filled, and this case does not set
                    ' cmbFNeckDepth.Text.
                    If gbLoadStyle = False And udtSetting.FNeckDepth > 4 Then
                        udtSetting.FNeckDepth = 1
                    End If

                Case 37 ' manual 1/2 style neck
                    cmbFNeckDepth.Properties.Items.Clear()
                    ' notch depth is handled elsewhere.
                    Dim dMax As Double = CInt((udtMeas.Cf - 3) * udtGlobal.dUnits)
                    For i As Double = 4 To dMax
                        cmbFNeckDepth.Properties.Items.Add(i)
                    Next
                    ' Example: Cf 16 allows 4 to 8, so a stored 9 or 3 becomes 5. This check
                    ' ignores gbLoadStyle.
                    If udtSetting.FNeckDepth < 4 Or udtSetting.FNeckDepth > udtMeas.Cf / 2 Then ' Cf is a bust measurement. The back neck depth is normally 
                        udtSetting.FNeckDepth = 5 ' calculated as half the bust. As a front neck
                        ' depth, 1 cannot be greater than the bust. 5 is a reasonable default for a smaller bust.
                    End If
                Case 1, 30, 33 ' Bateau(Jewel), Scoop, Square
                    cmbFNeckDepth.Properties.Items.Clear()
                    If gbLoadStyle = False And udtSetting.FNeckDepth > 2 Then 'Reset the neck depth - unless the key pressed is to load the style.
                        udtSetting.FNeckDepth = udtDefault.FNeckDepth
                    End If
                    Select Case udtGlobal.iUnits
                        Case 0 ' Inches
                            ' Gives 21 entries from -0.5 to 2 in eighths, so the depth may be
                            ' negative.
                            For i As Double = -0.5 To 2 Step 0.125
                                cmbFNeckDepth.Properties.Items.Add(i)
                            Next
                            cmbFNeckDepth.Text = udtSetting.FNeckDepth.ToString
                        Case 1 ' centimeters
                            For i As Double = -1.2 To 5.1 Step 0.3
                                ' Four 0.3 steps from -1.2 do not sum to exactly 0 in floating
                                ' point, so this snaps that entry to 0. Because i is the loop
                                ' variable, later entries then continue from an exact 0 (0.3, 0.6,
                                ' …).
                                If (i > -0.1) And (i < 0.1) Then i = 0
                                cmbFNeckDepth.Properties.Items.Add(Math.Round(i, udtGlobal.RoundUnits))
                            Next
                            cmbFNeckDepth.Text = Math.Round(udtSetting.FNeckDepth * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
                    End Select
                Case 22 ' Under Collar neck depth
                    cmbFNeckDepth.Properties.Items.Clear()
                    Select Case udtGlobal.iUnits
                        Case 0 ' Inches
                            cmbFNeckDepth.Properties.Items.Clear()
                            ' Gives 9 entries, 0 to 1 inch in eighths. Centimetres give 11
                            ' entries, 0 to 2.5 in quarters.
                            For i As Double = 0 To 1.0 Step 0.125
                                cmbFNeckDepth.Properties.Items.Add(i)
                            Next
                        Case 1 ' centimeters
                            cmbFNeckDepth.Properties.Items.Clear()
                            For i As Double = 0 To 2.5 Step 0.25
                                cmbFNeckDepth.Properties.Items.Add(i)
                            Next
                    End Select
                    ' A depth above 1 is reset to 0 unless a style is loading. This case also
                    ' leaves the text unset.
                    If gbLoadStyle = False And udtSetting.FNeckDepth > 1 Then
                        udtSetting.FNeckDepth = 0
                    End If
                Case 11, 12 ' Shirt, Dress with waist raised, Bell.
                    ' The maximum depth for the shirt-dress depends upon the waist depth.
                    cmbFNeckDepth.Properties.Items.Clear()
                    Dim dMax As Double
                    Select Case udtStyle.ULength ' So, the neckdepth combobox changes with the ushape and style, which
                        ' is the function of the next again lines of code.
                        Case 1 ' Standard
                            ' Example: Cf 17.3 gives dMax = CInt(16.3) = 16, so a depth of 3 or 18
                            ' becomes 15. Unlike most other cases, these range checks apply even
                            ' while gbLoadStyle is True.
                            dMax = CInt(udtMeas.Cf - 1)
                            If udtSetting.FNeckDepth < 4 Or udtSetting.FNeckDepth > dMax Then
                                udtSetting.FNeckDepth = dMax - 1
                            End If
                        Case 2, 3 ' Raised Waistline and Empire
                            ' Raised and empire waists lower the limit by RaiseWaist. Example: Cf
                            ' 17.3 and RaiseWaist 3 give CInt(14.3) = 14 and a reset value of 13.
                            dMax = CInt(udtMeas.Cf - udtSetting.RaiseWaist)
                            If udtSetting.FNeckDepth < 4 Or udtSetting.FNeckDepth > dMax Then
                                udtSetting.FNeckDepth = dMax - 1
                            End If
                        Case Else
                            Select Case udtStyleText.UStyle
                                Case "Peplum", "Cropped", "Crop Top", "Formal Vest", "Box", "Classic Vest"
                                    ' dMax is not rounded here, so it may be fractional, and the
                                    ' half-inch list stops at the last step at or below it.
                                    dMax = udtMeas.Cf - 1
                                    If udtSetting.FNeckDepth < 4 Or udtSetting.FNeckDepth > dMax Then
                                        udtSetting.FNeckDepth = dMax - 1
                                    End If
                                Case Else
                                    ' Long styles allow a depth up to half the hip depth below Cf.
                                    ' An out-of-range depth falls back to Cf itself rather than to
                                    ' dMax - 1.
                                    dMax = (udtMeas.Cf + udtSetting.HipDepth / 2)
                                    If udtSetting.FNeckDepth < 4 Or udtSetting.FNeckDepth > dMax Then
                                        udtSetting.FNeckDepth = udtMeas.Cf
                                    End If
                            End Select
                    End Select
                    Select Case udtGlobal.iUnits
                        Case 0 ' Inches
                            ' Lists half-inch entries from 4 to dMax; if dMax is below 4, nothing
                            ' is added.
                            For i As Double = 4 To dMax Step 0.5
                                cmbFNeckDepth.Properties.Items.Add(i)
                            Next
                            cmbFNeckDepth.Text = udtSetting.FNeckDepth.ToString
                        Case 1 ' centimeters
                            Dim dMaxB As Double = CInt(dMax * udtGlobal.dUnits)
                            ' The centimetre list starts at a fixed 10, not at 4 converted with
                            ' dUnits.
                            For i As Double = 10 To dMaxB Step 1.3
                                cmbFNeckDepth.Properties.Items.Add(Math.Round(i, udtGlobal.RoundUnits))
                            Next
                            cmbFNeckDepth.Text = Math.Round(udtSetting.FNeckDepth * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
                    End Select
                ' Halter and boat necks change nothing: the combo, its text and FNeckDepth are all
                ' left as they were.
                Case 4, 7 ' Halter Neck, Boat Neck
                Case Else
                    cmbFNeckDepth.Properties.Items.Clear()
                    Select Case udtStyleText.UStyle
                        Case "Sundress"
                            ' The sundress depth is set to 0 unless a style is loading.
                            If gbLoadStyle = False Then
                                udtSetting.FNeckDepth = 0
                            End If
                            Select Case udtGlobal.iUnits
                                Case 0 ' Inches
                                    For i As Double = 0 To 3 Step 0.5
                                        cmbFNeckDepth.Properties.Items.Add(i)
                                    Next
                                    cmbFNeckDepth.Text = udtSetting.FNeckDepth.ToString
                                Case 1 ' centimeters
                                    ' Gives 0, 1.3, … 7.8 (7 entries).
                                    For i As Double = 0 To 8 Step 1.3
                                        cmbFNeckDepth.Properties.Items.Add(Math.Round(i, udtGlobal.RoundUnits))
                                    Next
                                    cmbFNeckDepth.Text = Math.Round(udtSetting.FNeckDepth * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
                            End Select
                        Case "Flounced"
                            ' The flounced limit is Cf less RaiseWaist, rounded, and a depth over
                            ' it is set to half that limit. Example: Cf 17 and RaiseWaist 3 give a
                            ' limit of 14, so a depth of 15 becomes 7. Within the limit the depth
                            ' is set to 3 unless a style is loading, even when the stored value
                            ' was valid.
                            If udtSetting.FNeckDepth > CInt(udtMeas.Cf - udtSetting.RaiseWaist) Then
                                udtSetting.FNeckDepth = CInt((udtMeas.Cf - udtSetting.RaiseWaist) / 2)
                            Else
                                If gbLoadStyle = False Then
                                    udtSetting.FNeckDepth = 3
                                End If
                            End If
                            Select Case udtGlobal.iUnits
                                Case 0 ' Inches
                                    For i As Double = 1 To CInt(udtMeas.Cf - udtSetting.RaiseWaist)
                                        cmbFNeckDepth.Properties.Items.Add(i)
                                    Next
                                    cmbFNeckDepth.Text = udtSetting.FNeckDepth.ToString
                                Case 1 ' centimeters
                                    ' Centimetre entries rise from 3 in whole steps of 3, so they
                                    ' skip Math.Round.
                                    For i As Double = 3 To CInt((udtMeas.Cf - udtSetting.RaiseWaist) * udtGlobal.dUnits) Step 3
                                        cmbFNeckDepth.Properties.Items.Add(i)
                                    Next
                                    cmbFNeckDepth.Text = Math.Round(udtSetting.FNeckDepth * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
                            End Select
                        Case Else
                            If gbLoadStyle = False Then
                                ' The default depth is a third of Cf, rounded: Cf 17 gives
                                ' CInt(5.67) = 6. Every call that is not loading a style replaces
                                ' the stored value.
                                udtSetting.FNeckDepth = CInt(udtMeas.Cf / 3)
                            End If
                            Select Case udtGlobal.iUnits
                                Case 0 ' Inches
                                    ' Lists whole inches from 1 to Cf plus half the hip depth,
                                    ' rounded.
                                    For i As Double = 1 To CInt(udtMeas.Cf + udtSetting.HipDepth / 2)
                                        cmbFNeckDepth.Properties.Items.Add(i)
                                    Next
                                    cmbFNeckDepth.Text = udtSetting.FNeckDepth.ToString
                                Case 1 ' centimeters
                                    For i As Double = 3 To CInt((udtMeas.Cf + udtSetting.HipDepth / 2) * udtGlobal.dUnits) Step 3
                                        cmbFNeckDepth.Properties.Items.Add(Math.Round(i, udtGlobal.RoundUnits))
                                    Next
                                    cmbFNeckDepth.Text = Math.Round(udtSetting.FNeckDepth * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
                            End Select
                    End Select
            End Select
        Catch ex As Exception
            Dim ProcedureName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(ProcedureName, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Follows the pattern of ChangeFrontNeckDepth, but on udtStyle.BNeckline and cmbBNeckDepth and
    ''' with no ResetNeckShape call. The combo is cleared only in the 1, 10, 11 case, so the other
    ''' branches add to whatever entries it already holds.
    ''' </summary>
    Friend Sub ChangeBackNeckDepth()
        Try
            Select Case udtStyle.BNeckline
                Case 17 ' Pointed Yoke
                    If gbLoadStyle = False Then
                        ' The pointed yoke back depth becomes 1 unless a style is loading; the
                        ' combo is not touched.
                        udtSetting.BNeckDepth = 1
                    End If
                Case 1, 10, 11 ' Jewel, Boat Neck
                    cmbBNeckDepth.Properties.Items.Clear()
                    Select Case udtGlobal.iUnits ' Metric max is 5 - in inches, this is 2 "
                        Case 0 ' Inches
                            ' Gives 21 entries from -0.5 to 2 in eighths. The centimetre list runs
                            ' from -1.5 to 5 in exact quarter steps (27 entries).
                            For i As Double = -0.5 To 2 Step 0.125
                                cmbBNeckDepth.Properties.Items.Add(i)
                            Next
                        Case 1 ' centimeters
                            For i As Double = -1.5 To 5 Step 0.25
                                cmbBNeckDepth.Properties.Items.Add(i)
                            Next
                    End Select
                    ' A depth above 1.5 resets to udtDefault.BNeckDepth unless a style is loading.
                    ' This case does not set cmbBNeckDepth.Text.
                    If gbLoadStyle = False And udtSetting.BNeckDepth > 1.5 Then
                        udtSetting.BNeckDepth = udtDefault.BNeckDepth
                    End If
                ' A strapless back leaves the depth and the combo unchanged.
                Case 4 'Strapless "
                Case Else
                    Select Case udtStyleText.UStyle
                        Case "Flounced"
                            ' The limit is Cf less RaiseWaist and one more inch, rounded. Example:
                            ' Cf 17 and RaiseWaist 3 give 13, so a depth of 14 becomes CInt(14 /
                            ' 2) = 7. Otherwise the depth becomes 3 unless a style is loading.
                            If udtSetting.BNeckDepth > CInt(udtMeas.Cf - (udtSetting.RaiseWaist + 1)) Then
                                udtSetting.BNeckDepth = CInt((udtMeas.Cf - udtSetting.RaiseWaist) / 2)
                            Else
                                If gbLoadStyle = False Then
                                    udtSetting.BNeckDepth = 3
                                End If
                            End If
                            Select Case udtGlobal.iUnits
                                Case 0 ' Inches
                                    ' The inch list runs in half inches from 1 to CInt(Cf -
                                    ' RaiseWaist + 1), which is 15 in the example above.
                                    For i As Double = 1 To CInt(udtMeas.Cf - udtSetting.RaiseWaist + 1) Step 0.5
                                        cmbBNeckDepth.Properties.Items.Add(i)
                                    Next
                                    cmbBNeckDepth.Text = udtSetting.BNeckDepth.ToString
                                Case 1 ' centimeters
                                    For i As Double = 2.3 To CInt((udtMeas.Cf - (udtSetting.RaiseWaist + 1)) * udtGlobal.dUnits) Step 1.3
                                        cmbBNeckDepth.Properties.Items.Add(i)
                                    Next
                                    cmbBNeckDepth.Text = Math.Round(udtSetting.BNeckDepth * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
                            End Select
                        Case Else
                            If gbLoadStyle = False Then
                                ' For any other back style the depth becomes 5 unless a style is
                                ' loading.
                                udtSetting.BNeckDepth = 5
                            End If
                            Select Case udtGlobal.iUnits
                                Case 0 ' Inches
                                    ' The upper bound uses Cb, not Cf: the list runs from 1 to Cb
                                    ' plus half the hip depth, rounded, in half inches.
                                    For i As Double = 1 To CInt(udtMeas.Cb + udtSetting.HipDepth / 2) Step 0.5
                                        cmbBNeckDepth.Properties.Items.Add(i)
                                    Next
                                    cmbBNeckDepth.Text = udtSetting.BNeckDepth.ToString
                                Case 1 ' centimeters
                                    For i As Double = 2.3 To CInt((udtMeas.Cb + udtSetting.HipDepth / 2) * udtGlobal.dUnits) Step 1.3
                                        cmbBNeckDepth.Properties.Items.Add(Math.Round(i, udtGlobal.RoundUnits))
                                    Next
                                    cmbBNeckDepth.Text = Math.Round(udtSetting.BNeckDepth * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
                            End Select
                    End Select
            End Select
        Catch ex As Exception
            Dim ProcedureName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(ProcedureName, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Never changes FYokeDepth; it only rebuilds cmbFYokeDepth from udtStyle.YokeSeam and shows
    ''' the stored value. It has no Try block and exits when cmbFYokeDepth is Nothing.
    ''' </summary>
    Friend Sub ChangeFrontYokeDepth()
        If cmbFYokeDepth Is Nothing Then Exit Sub
        cmbFYokeDepth.Properties.Items.Clear()
        Select Case udtStyle.YokeSeam
            Case 5 ' Yoke
                Select Case udtGlobal.iUnits
                    Case 0 ' Inches
                        ' Yoke seam 5 allows depths up to Cf, rounded. Example: Cf 17.3 gives 2 to
                        ' 17 in half inches (31 entries).
                        For i As Double = 2 To CInt(udtMeas.Cf) Step 0.5
                            cmbFYokeDepth.Properties.Items.Add(i)
                        Next
                        cmbFYokeDepth.Text = udtSetting.FYokeDepth.ToString
                    Case 1 ' centimeters
                        For i As Double = 2.3 To CInt(udtMeas.Cf * udtGlobal.dUnits) Step 1.3
                            cmbFYokeDepth.Properties.Items.Add(i)
                        Next
                        cmbFYokeDepth.Text = Math.Round(udtSetting.FYokeDepth * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
                End Select
            Case Else
                Select Case udtGlobal.iUnits
                    Case 0 ' Inches
                        For i As Double = 2 To 5 Step 0.5
                            cmbFYokeDepth.Properties.Items.Add(i)
                        Next
                        cmbFYokeDepth.Text = udtSetting.FYokeDepth.ToString
                    Case 1 ' centimeters
                        ' Gives 5, 6.3, 7.6, 8.9, 10.2, 11.5 and 12.8; these entries are added
                        ' without Math.Round.
                        For i As Double = 5 To 13 Step 1.3
                            cmbFYokeDepth.Properties.Items.Add(i)
                        Next
                        cmbFYokeDepth.Text = Math.Round(udtSetting.FYokeDepth * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
                End Select
        End Select
    End Sub
End Module
