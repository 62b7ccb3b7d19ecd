' Rebuilds the value lists of the measurement combo boxes held in modGlobalControls after a
' garment style or setting changes, and pulls the matching value in modStructures.udtSetting back
' into the range that list offers. Each routine reads style codes from udtStyle (or the style name
' in udtStyleText), clears its combo box, fills it with evenly spaced values and then shows the
' stored setting as the box text. Settings are kept unscaled: when udtGlobal.iUnits is 1, both the
' list bounds and the shown value are multiplied by udtGlobal.dUnits and rounded to
' udtGlobal.RoundUnits places, while iUnits 0 shows raw values. Several routines read gbLoadStyle
' to decide whether a stored setting is kept or reset to a default, so that flag must be set
' before they run. ChangeFrontNeckDepth also calls ResetNeckShape, and the finished length
' routines set gbLengthChanged for later code.
Imports DevExpress.XtraEditors

''' <summary>
''' Every member is a Friend Sub with no return value, so all results travel through the shared
''' udtSetting fields and the combo boxes in modGlobalControls.
''' </summary>
Module modChangeSettings

    ''' <summary>
    ''' No Try block here, so an exception while filling the lists reaches the caller instead of
    ''' GeneralError. The width and height settings are clamped before the lists are built, so the
    ''' shown text reflects the clamped value.
    ''' </summary>
    Friend Sub ChangeCollarBand()

        'Purpose:  Rebuild the Combobox based on the collar style

        modGlobalControls.cmbCollarBandWidth.Properties.Items.Clear()
        ' Items.Add appends, so both lists are emptied first; without this a second call would
        ' duplicate every entry.
        modGlobalControls.cmbCollarBandHeight.Properties.Items.Clear()

        ' Codes 12, 27 and 100 get the large ranges (width from iMin to 12, height 10 to 16);
        ' every other collar style code falls to Case Else with fractional ranges of 2 or less.
        Select Case modStructures.udtStyle.CollarStyle
            Case 12, 27, 100
                ' Minimum band width is the two neck lengths plus 1, rounded by CInt with banker's
                ' rounding; for example 3.2 + 4.1 + 1 = 8.3 gives iMin 8.
                Dim iMin = CInt(gdBNeckLength + gdFNeckLength + 1)
                ' VB Or evaluates both tests; a width outside iMin..12 becomes 10. If iMin is
                ' above 12 the test is always true, so the width is forced to 10 and the list
                ' below stays empty.
                If modStructures.udtSetting.CollarBandWidth < iMin Or modStructures.udtSetting.CollarBandWidth > 12 Then modStructures.udtSetting.CollarBandWidth = 10
                ' Only a lower bound is enforced for height: anything under 10 becomes 14, larger
                ' values are kept as they are.
                If modStructures.udtSetting.CollarBandHeight < 10 Then modStructures.udtSetting.CollarBandHeight = 14

                ' Only iUnits 0 and 1 are handled; any other value leaves both lists empty after
                ' the Clear calls above.
                Select Case modStructures.udtGlobal.iUnits
                    Case 0
                        ' Half-unit steps from iMin to 12 inclusive; with iMin 8 the list is 8,
                        ' 8.5 … 12, nine entries.
                        For dCB = iMin To 12 Step 1 / 2
                            modGlobalControls.cmbCollarBandWidth.Properties.Items.Add(dCB)
                        Next dCB
                        ' Shows the stored width unscaled, which may be 10 from the clamp above
                        ' even when 10 is below iMin.
                        modGlobalControls.cmbCollarBandWidth.Text = modStructures.udtSetting.CollarBandWidth.ToString
                    Case 1
                        ' Start is the scaled minimum cut to a whole number by CInt, while the
                        ' upper bound 30 and step 1.3 are already in scaled units, so only the
                        ' start depends on the neck lengths.
                        For dCB = CInt(iMin * modStructures.udtGlobal.dUnits) To 30 Step 1.3
                            modGlobalControls.cmbCollarBandWidth.Properties.Items.Add(Math.Round(dCB, modStructures.udtGlobal.RoundUnits))
                        Next dCB
                        ' Stored value is multiplied by dUnits for display only; udtSetting itself
                        ' stays unscaled.
                        modGlobalControls.cmbCollarBandWidth.Text = Math.Round(udtSetting.CollarBandWidth * modStructures.udtGlobal.dUnits, modStructures.udtGlobal.RoundUnits).ToString
                End Select

                'height:
                Select Case modStructures.udtGlobal.iUnits
                    Case 0
                        ' Do…Loop Until runs the body before testing, so 10 is always added; the
                        ' list runs 10 to 16 in half steps, thirteen entries.
                        Dim dCBH As Double = 10
                        Do
                            modGlobalControls.cmbCollarBandHeight.Properties.Items.Add(dCBH)
                            dCBH = dCBH + 1 / 2
                        Loop Until dCBH > 16
                        modGlobalControls.cmbCollarBandHeight.Text = modStructures.udtSetting.CollarBandHeight.ToString
                    Case 1
                        ' Adds 25, 26.3 … 39.3, twelve entries; the repeated 1.3 additions pick up
                        ' binary rounding error, which Math.Round to RoundUnits hides in the list
                        ' text.
                        Dim dCBH As Double = 25
                        Do
                            modGlobalControls.cmbCollarBandHeight.Properties.Items.Add(Math.Round(dCBH, modStructures.udtGlobal.RoundUnits))
                            dCBH = dCBH + 1.3
                        Loop Until dCBH > 40
                        modGlobalControls.cmbCollarBandHeight.Text = Math.Round(udtSetting.CollarBandHeight * modStructures.udtGlobal.dUnits, modStructures.udtGlobal.RoundUnits).ToString
                End Select

            Case Else
                ' Narrow styles cap width at 2 and height at 1; oversized values fall back to 1
                ' and 0.5, but there is no lower bound.
                If modStructures.udtSetting.CollarBandWidth > 2 Then modStructures.udtSetting.CollarBandWidth = 1
                If modStructures.udtSetting.CollarBandHeight > 1 Then modStructures.udtSetting.CollarBandHeight = 1 / 2

                Select Case modStructures.udtGlobal.iUnits
                    Case 0
                        ' Eighth-unit steps are exact in binary floating point, so 0.5 to 2 gives
                        ' exactly thirteen entries ending at 2.
                        Dim dCBW As Double = 1 / 2
                        Do
                            modGlobalControls.cmbCollarBandWidth.Properties.Items.Add(dCBW)
                            dCBW = dCBW + 1 / 8
                        Loop Until dCBW > 2
                        modGlobalControls.cmbCollarBandWidth.Text = modStructures.udtSetting.CollarBandWidth.ToString
                    Case 1
                        ' Adds 1.3, 1.9 … 4.9, seven entries, stopping once the sum passes 5.
                        Dim dCBW As Double = 1.3
                        Do
                            modGlobalControls.cmbCollarBandWidth.Properties.Items.Add(Math.Round(dCBW, modStructures.udtGlobal.RoundUnits))
                            dCBW = dCBW + 0.6
                        Loop Until dCBW > 5
                        modGlobalControls.cmbCollarBandWidth.Text = Math.Round(udtSetting.CollarBandWidth * modStructures.udtGlobal.dUnits, modStructures.udtGlobal.RoundUnits).ToString
                End Select

                Select Case modStructures.udtGlobal.iUnits
                    Case 0
                        ' Starts at zero, so a zero-height band is selectable; 0 to 1 in eighths
                        ' gives nine entries.
                        Dim dCBH As Double = 0
                        Do
                            modGlobalControls.cmbCollarBandHeight.Properties.Items.Add(dCBH)
                            dCBH = dCBH + 1 / 8
                        Loop Until dCBH > 1
                        modGlobalControls.cmbCollarBandHeight.Text = modStructures.udtSetting.CollarBandHeight.ToString
                    Case 1
                        ' Adds 0, 0.3 … 2.1, about eight entries, with rounding applied because
                        ' 0.3 is not exact in binary.
                        Dim dCBH As Double = 0
                        Do
                            modGlobalControls.cmbCollarBandHeight.Properties.Items.Add(Math.Round(dCBH, modStructures.udtGlobal.RoundUnits))
                            dCBH = dCBH + 0.3
                        Loop Until dCBH > 2.3
                        modGlobalControls.cmbCollarBandHeight.Text = Math.Round(udtSetting.CollarBandHeight * modStructures.udtGlobal.dUnits, modStructures.udtGlobal.RoundUnits).ToString
                End Select
        End Select

    End Sub

    ''' <summary>
    ''' Collar width list depends first on the front neckline and only then on the collar style;
    ''' errors are caught and reported through GeneralError with this method's name.
    ''' </summary>
    Friend Sub ChangeCollarWidth()

        Try
            'Purpose:  Rebuild the cmbCollar ComboBox based on
            '                  neckline and collar style
            modGlobalControls.cmbCollar.Properties.Items.Clear()

            ' Front neckline 3 overrides collar style completely; the CollarStyle test below is
            ' reached only for other necklines.
            Select Case modStructures.udtStyle.FNeckline
                Case 3
                    ' Width is set to 1 unconditionally, even while gbLoadStyle is set, so a
                    ' loaded style's collar width is not kept for this neckline.
                    modStructures.udtSetting.CollarWidth = 1

                    Select Case modStructures.udtGlobal.iUnits
                        Case 0
                            ' Gives 1, 1.5 and 2; the stored width of 1 is the first entry.
                            Dim dCollarWidth As Double = 1
                            Do
                                modGlobalControls.cmbCollar.Properties.Items.Add(dCollarWidth)
                                dCollarWidth = dCollarWidth + 1 / 2
                            Loop Until dCollarWidth > 2
                            modGlobalControls.cmbCollar.Text =
                                modStructures.udtSetting.CollarWidth.ToString
                        Case 1
                            ' Gives 2.4, 3.7 and 5.0; the next sum, 6.3, exceeds 5.1 and ends the
                            ' loop.
                            Dim dCollarWidth As Double = 2.4
                            Do
                                modGlobalControls.cmbCollar.Properties.Items.Add(Math.Round(dCollarWidth, modStructures.udtGlobal.RoundUnits))
                                dCollarWidth = dCollarWidth + 1.3
                            Loop Until dCollarWidth > 5.1
                            modGlobalControls.cmbCollar.Text =
                                Math.Round(modStructures.udtSetting.CollarWidth *
                                           modStructures.udtGlobal.dUnits,
                                           modStructures.udtGlobal.RoundUnits).ToString
                    End Select

                Case Else
                    Select Case modStructures.udtStyle.CollarStyle
                        Case 14, 15
                            ' Collar styles 14 and 15 accept widths 4 to 12; anything outside is
                            ' reset to 6.
                            If modStructures.udtSetting.CollarWidth < 4 Or
                               modStructures.udtSetting.CollarWidth > 12 Then modStructures.udtSetting.CollarWidth = 6

                            Select Case modStructures.udtGlobal.iUnits
                                Case 0
                                    ' Do Until tests before the body, unlike the Do…Loop Until
                                    ' loops elsewhere; here it yields 4 to 12 in half steps,
                                    ' seventeen entries.
                                    Dim dSleeveCap As Double = 4
                                    Do Until dSleeveCap > 12
                                        modGlobalControls.cmbCollar.Properties.Items.Add(dSleeveCap)
                                        dSleeveCap = dSleeveCap + 1 / 2
                                    Loop
                                    modGlobalControls.cmbCollar.Text = modStructures.udtSetting.CollarWidth.ToString
                                Case 1
                                    ' Adds 10, 11.3 … 29.5, sixteen entries, before the sum passes
                                    ' 30.
                                    Dim dSleeveCap As Double = 10
                                    Do Until dSleeveCap > 30
                                        modGlobalControls.cmbCollar.Properties.Items.Add(Math.Round(dSleeveCap, modStructures.udtGlobal.RoundUnits))
                                        dSleeveCap = dSleeveCap + 1.3
                                    Loop
                                    modGlobalControls.cmbCollar.Text = Math.Round(udtSetting.CollarWidth * modStructures.udtGlobal.dUnits, modStructures.udtGlobal.RoundUnits).ToString
                            End Select

                        Case Else
                            ' Only an upper check: widths above 5 become 2, smaller values
                            ' including zero or negatives are kept.
                            If modStructures.udtSetting.CollarWidth > 5 Then modStructures.udtSetting.CollarWidth = 2

                            Select Case modStructures.udtGlobal.iUnits
                                Case 0
                                    ' Eighth steps from 0.5 to 6 give forty-five entries.
                                    Dim dCloseFoldWidth As Double = 1 / 2
                                    Do Until dCloseFoldWidth > 6
                                        modGlobalControls.cmbCollar.Properties.Items.Add(dCloseFoldWidth)
                                        dCloseFoldWidth = dCloseFoldWidth + 1 / 8
                                    Loop
                                    modGlobalControls.cmbCollar.Text = modStructures.udtSetting.CollarWidth.ToString
                                Case 1
                                    ' Adds 1.3, 1.6 … about 14.8, roughly forty-six entries,
                                    ' rounded for display because the 0.3 sums drift.
                                    Dim dCloseFoldWidth As Double = 1.3
                                    Do Until dCloseFoldWidth > 15
                                        modGlobalControls.cmbCollar.Properties.Items.Add(Math.Round(dCloseFoldWidth, modStructures.udtGlobal.RoundUnits))
                                        dCloseFoldWidth = dCloseFoldWidth + 0.3
                                    Loop
                                    modGlobalControls.cmbCollar.Text = Math.Round(udtSetting.CollarWidth * modStructures.udtGlobal.dUnits, modStructures.udtGlobal.RoundUnits).ToString
                            End Select
                    End Select
            End Select

        Catch ex As Exception
            ' GetCurrentMethod.Name yields this routine's name, so the error report names the
            ' routine that failed.
            Dim sCurrentMethod As String = Reflection.MethodBase.GetCurrentMethod.Name
            Call GeneralError(sCurrentMethod, ex)
        End Try

    End Sub

    ''' <summary>
    ''' Sleeve length list depends on sleeve style and the shoulder-to-wrist value gdShWrist; only
    ''' style 9 clamps the stored length.
    ''' </summary>
    Friend Sub ChangeSleeveLength()

        Try
            'Purpose:  Rebuild the cmbSleeveLength ComboBox based on
            '                  sleeve style
            modGlobalControls.cmbSleeveLength.Properties.Items.Clear()

            Select Case modStructures.udtStyle.SleeveStyle

                ' Lengths below CInt(gdShWrist - 8) are replaced by the default in
                ' udtDefault.SleeveWristLen; there is no upper clamp, so a stored length above the
                ' list range is still shown.
                Case 9
                    'Available length based on Wrist
                    If modStructures.udtSetting.SleeveLength < CInt(gdShWrist - 8) Then modStructures.udtSetting.SleeveLength = modDefaultStructures.udtDefault.SleeveWristLen

                    Select Case modStructures.udtGlobal.iUnits
                        Case 0
                            ' Bounds are rounded separately with CInt; with gdShWrist 23.4 the
                            ' list is 15 to 20 in half steps, eleven entries.
                            For iFinishedLength = CInt(gdShWrist - 8) To CInt(gdShWrist - 3) Step 1 / 2
                                modGlobalControls.cmbSleeveLength.Properties.Items.Add(iFinishedLength)
                            Next iFinishedLength
                            modGlobalControls.cmbSleeveLength.Text = modStructures.udtSetting.SleeveLength.ToString
                        Case 1
                            ' Both bounds are scaled by dUnits before CInt, so the list is a
                            ' whole-number-based range in display units stepping by 1.3.
                            For iFinishedLength = CInt((gdShWrist - 8) * modStructures.udtGlobal.dUnits) To CInt((gdShWrist - 3) * modStructures.udtGlobal.dUnits) Step 1.3
                                modGlobalControls.cmbSleeveLength.Properties.Items.Add(Math.Round(iFinishedLength, modStructures.udtGlobal.RoundUnits))
                            Next iFinishedLength
                            modGlobalControls.cmbSleeveLength.Text = Math.Round(udtSetting.SleeveLength * modStructures.udtGlobal.dUnits, modStructures.udtGlobal.RoundUnits).ToString
                    End Select

                ' No clamp in this branch: the stored length is shown as is, even if it lies
                ' outside the list.
                Case Else
                    'Available length based on Wrist
                    Select Case modStructures.udtGlobal.iUnits
                        Case 0
                            ' With gdShWrist 23.4 the list runs 2 to CInt(28.4) = 28 in half
                            ' steps, fifty-three entries.
                            For iFinishedLength = 2 To CInt(gdShWrist + 5) Step 1 / 2
                                modGlobalControls.cmbSleeveLength.Properties.Items.Add(iFinishedLength)
                            Next iFinishedLength
                            modGlobalControls.cmbSleeveLength.Text = modStructures.udtSetting.SleeveLength.ToString
                        Case 1
                            ' Fixed start of 5 in display units up to the scaled wrist bound plus
                            ' 5.
                            For iFinishedLength = 5 To CInt((gdShWrist + 5) * modStructures.udtGlobal.dUnits) Step 1.3
                                modGlobalControls.cmbSleeveLength.Properties.Items.Add(Math.Round(iFinishedLength, modStructures.udtGlobal.RoundUnits))
                            Next iFinishedLength
                            modGlobalControls.cmbSleeveLength.Text = Math.Round(modStructures.udtSetting.SleeveLength * modStructures.udtGlobal.dUnits, modStructures.udtGlobal.RoundUnits).ToString
                    End Select
            End Select

        Catch ex As Exception
            Dim sCurrentMethod As String = Reflection.MethodBase.GetCurrentMethod.Name
            Call GeneralError(sCurrentMethod, ex)
        End Try

    End Sub

    ''' <summary>
    ''' iHem picks the hem type; only 1 and 2 rebuild the list, any other value leaves
    ''' cmbSleeveHemCir cleared and empty.
    ''' </summary>
    Friend Sub ChangeSleeveHem(ByVal iHem As Integer)

        Try
            'Purpose:  Rebuild the cmbSleeveHemCir ComboBox based on
            '                  sleeve style
            modGlobalControls.cmbSleeveHemCir.Properties.Items.Clear()

            Select Case iHem
                Case 1
                    'Available hem based on Bicep
                    Select Case modStructures.udtGlobal.iUnits
                        Case 0
                            ' Upper bound is bicep plus 10 rounded by CInt; with Bicep 11.6 the
                            ' list is 5 to 22 in half steps, thirty-five entries. The stored
                            ' circumference is not clamped here.
                            For iHemCir = 5 To CInt(modStructures.udtMeas.Bicep + 10) Step 1 / 2
                                modGlobalControls.cmbSleeveHemCir.Properties.Items.Add(iHemCir)
                            Next iHemCir
                            modGlobalControls.cmbSleeveHemCir.Text = modStructures.udtSetting.SleeveHemCir.ToString
                        Case 1
                            For iHemCir = 13 To CInt((modStructures.udtMeas.Bicep + 10) * modStructures.udtGlobal.dUnits) Step 1.3
                                modGlobalControls.cmbSleeveHemCir.Properties.Items.Add(Math.Round(iHemCir, modStructures.udtGlobal.RoundUnits))
                            Next iHemCir
                            modGlobalControls.cmbSleeveHemCir.Text = Math.Round(udtSetting.SleeveHemCir * modStructures.udtGlobal.dUnits, modStructures.udtGlobal.RoundUnits).ToString
                    End Select

                Case 2  'Ribbing Hem
                    ' Hem circumference is raised to at least the rounded bicep; with Bicep 11.6 a
                    ' stored 9 becomes 12, while larger values are kept.
                    If modStructures.udtSetting.SleeveHemCir < CInt(modStructures.udtMeas.Bicep) Then modStructures.udtSetting.SleeveHemCir = CInt(modStructures.udtMeas.Bicep)

                    'Available hem based on Bicep
                    Select Case modStructures.udtGlobal.iUnits
                        Case 0
                            ' Same upper bound as Case 1 but starting at 4, so Bicep 11.6 gives 4
                            ' to 22, thirty-seven entries.
                            For iHemCir = 4 To CInt(modStructures.udtMeas.Bicep + 10) Step 1 / 2
                                modGlobalControls.cmbSleeveHemCir.Properties.Items.Add(iHemCir)
                            Next iHemCir
                            modGlobalControls.cmbSleeveHemCir.Text =
                                modStructures.udtSetting.SleeveHemCir.ToString
                        Case 1
                            ' Starts at 10 in display units, versus 13 for Case 1, and steps by
                            ' 1.3 up to the scaled bicep bound.
                            For iHemCir = 10 To CInt((modStructures.udtMeas.Bicep + 10) * modStructures.udtGlobal.dUnits) Step 1.3
                                modGlobalControls.cmbSleeveHemCir.Properties.Items.Add(Math.Round(iHemCir, modStructures.udtGlobal.RoundUnits))
                            Next iHemCir
                            modGlobalControls.cmbSleeveHemCir.Text =
                                Math.Round(udtSetting.SleeveHemCir *
                                           modStructures.udtGlobal.dUnits,
                                           modStructures.udtGlobal.RoundUnits).ToString
                    End Select

            End Select

        Catch ex As Exception
            Dim sCurrentMethod As String = Reflection.MethodBase.GetCurrentMethod.Name
            Call GeneralError(sCurrentMethod, ex)
        End Try

    End Sub

    ''' <summary>
    ''' FinLength is stored relative to the measurement Cb: the list and the shown text are Cb plus
    ''' a length, so the shown value is CInt(Cb + FinLength), not FinLength alone. iLength values
    ''' other than 1 to 3 leave the list empty.
    ''' </summary>
    Friend Sub ChangeFinishedLength(ByVal iLength As Integer)

        Try
            'Purpose:  Rebuild the cmbLength ComboBox
            '                  The variable iLength can take on
            '                  the following values:
            '                  1 = Hip Length
            '                  2 = Twist Length
            '                  3 = Knee Length

            modGlobalControls.cmbLength.Properties.Items.Clear()

            ' Each case also sets gbLengthChanged: False for case 1, True for cases 2 and 3, so
            ' later code can tell which length was chosen.
            Select Case iLength
                Case 1
                    ' Reads as (Not gbLoadStyle) Or (FinLength = 0): a loaded style keeps its
                    ' length unless it is zero, otherwise FinLength becomes the rounded HipDepth.
                    If Not gbLoadStyle Or udtSetting.FinLength = 0 Then modStructures.udtSetting.FinLength = CInt(modStructures.udtSetting.HipDepth)

                    Select Case modStructures.udtGlobal.iUnits
                        Case 0
                            ' With Cb 16, HipDepth 8 and gdSideseam 10 the list runs CInt(18.67) =
                            ' 19 to 26 in whole steps.
                            For iFinLength = CInt(modStructures.udtMeas.Cb + (modStructures.udtSetting.HipDepth / 3)) To CInt(modStructures.udtMeas.Cb + gdSideseam) Step 1
                                modGlobalControls.cmbLength.Properties.Items.Add(iFinLength)
                            Next iFinLength
                            ' Continuing the example, FinLength 8 shows as 24, the total from Cb
                            ' rather than the stored offset.
                            modGlobalControls.cmbLength.Text = CInt(modStructures.udtMeas.Cb + modStructures.udtSetting.FinLength).ToString
                        Case 1
                            ' Display units use whole steps of 3 over scaled bounds, and the shown
                            ' text is cut to a whole number by CInt rather than Math.Round.
                            For iFinLength = CInt((modStructures.udtMeas.Cb + (modStructures.udtSetting.HipDepth / 3)) * modStructures.udtGlobal.dUnits) To CInt((modStructures.udtMeas.Cb + gdSideseam) * modStructures.udtGlobal.dUnits) Step 3
                                modGlobalControls.cmbLength.Properties.Items.Add(iFinLength)
                            Next iFinLength
                            modGlobalControls.cmbLength.Text = CInt((modStructures.udtMeas.Cb + modStructures.udtSetting.FinLength) * modStructures.udtGlobal.dUnits).ToString
                    End Select
                    gbLengthChanged = False

                Case 2
                    ' Zero offset means the length equals Cb; a loaded style keeps its own offset.
                    If Not gbLoadStyle Then modStructures.udtSetting.FinLength = 0

                    Select Case modStructures.udtGlobal.iUnits
                        Case 0
                            ' Covers Cb to Cb + 7; with Cb 16 that is 16 to 23, and a zero offset
                            ' shows 16.
                            For iFinLength = CInt(modStructures.udtMeas.Cb) To CInt(modStructures.udtMeas.Cb + 7) Step 1
                                modGlobalControls.cmbLength.Properties.Items.Add(iFinLength)
                            Next iFinLength
                            modGlobalControls.cmbLength.Text = CInt(modStructures.udtMeas.Cb + modStructures.udtSetting.FinLength).ToString
                        Case 1
                            For iFinLength = CInt(modStructures.udtMeas.Cb * modStructures.udtGlobal.dUnits) To CInt((modStructures.udtMeas.Cb + 7) * modStructures.udtGlobal.dUnits) Step 3
                                modGlobalControls.cmbLength.Properties.Items.Add(iFinLength)
                            Next iFinLength
                            modGlobalControls.cmbLength.Text = CInt((modStructures.udtMeas.Cb + modStructures.udtSetting.FinLength) * modStructures.udtGlobal.dUnits).ToString
                    End Select
                    gbLengthChanged = True

                Case 3
                    ' Same keep-or-reset rule as Case 1, using KneeDepth as the default offset.
                    If Not gbLoadStyle Or udtSetting.FinLength = 0 Then modStructures.udtSetting.FinLength = CInt(modStructures.udtSetting.KneeDepth)

                    Select Case modStructures.udtGlobal.iUnits
                        Case 0
                            ' List starts three units above Cb + KneeDepth; with Cb 16 and
                            ' KneeDepth 20 it begins at 33 and runs to CInt(Cb + gdSideseam).
                            For iFinLength = CInt(modStructures.udtMeas.Cb + (modStructures.udtSetting.KneeDepth - 3)) To CInt(modStructures.udtMeas.Cb + gdSideseam) Step 1
                                modGlobalControls.cmbLength.Properties.Items.Add(iFinLength)
                            Next iFinLength
                            modGlobalControls.cmbLength.Text = CInt(modStructures.udtMeas.Cb + modStructures.udtSetting.FinLength).ToString
                        Case 1
                            For iFinLength = CInt((modStructures.udtMeas.Cb + (modStructures.udtSetting.KneeDepth - 3)) * modStructures.udtGlobal.dUnits) To CInt((modStructures.udtMeas.Cb + gdSideseam) * modStructures.udtGlobal.dUnits) Step 3
                                modGlobalControls.cmbLength.Properties.Items.Add(iFinLength)
                            Next iFinLength
                            modGlobalControls.cmbLength.Text = CInt((modStructures.udtMeas.Cb + modStructures.udtSetting.FinLength) * modStructures.udtGlobal.dUnits).ToString
                    End Select
                    gbLengthChanged = True
            End Select

        Catch ex As Exception
            Dim sCurrentMethod As String = Reflection.MethodBase.GetCurrentMethod.Name
            Call GeneralError(sCurrentMethod, ex)
        End Try

    End Sub

    ''' <summary>
    ''' Repeats the hip and case 2 branches of ChangeFinishedLength, but clears the list only inside
    ''' each case, so any iLength other than 1 or 2 leaves cmbLength and gbLengthChanged untouched.
    ''' </summary>
    Friend Sub ChangeFinishedHemLength(ByVal iLength As Integer)

        Try

            Select Case iLength
                Case 1
                    ' Clearing happens per case here, so an unmatched iLength keeps the previous
                    ' list rather than emptying it.
                    modGlobalControls.cmbLength.Properties.Items.Clear()
                    If Not gbLoadStyle Or udtSetting.FinLength = 0 Then modStructures.udtSetting.FinLength = CInt(modStructures.udtSetting.HipDepth)

                    Select Case modStructures.udtGlobal.iUnits
                        Case 0
                            For iFinLength = CInt(modStructures.udtMeas.Cb + (modStructures.udtSetting.HipDepth / 3)) To CInt(modStructures.udtMeas.Cb + gdSideseam) Step 1
                                modGlobalControls.cmbLength.Properties.Items.Add(iFinLength)
                            Next iFinLength
                            modGlobalControls.cmbLength.Text = CInt(modStructures.udtMeas.Cb + modStructures.udtSetting.FinLength).ToString
                        Case 1
                            For iFinLength = CInt((modStructures.udtMeas.Cb + (modStructures.udtSetting.HipDepth / 3)) * modStructures.udtGlobal.dUnits) To CInt((modStructures.udtMeas.Cb + gdSideseam) * modStructures.udtGlobal.dUnits) Step 3
                                modGlobalControls.cmbLength.Properties.Items.Add(iFinLength)
                            Next iFinLength
                            modGlobalControls.cmbLength.Text = CInt((modStructures.udtMeas.Cb + modStructures.udtSetting.FinLength) * modStructures.udtGlobal.dUnits).ToString
                    End Select
                    ' Matches ChangeFinishedLength: the hip length marks gbLengthChanged False.
                    gbLengthChanged = False

                Case 2
                    modGlobalControls.cmbLength.Properties.Items.Clear()
                    ' Same rule as ChangeFinishedLength case 2: the offset from Cb is zeroed
                    ' unless a style is loading.
                    If Not gbLoadStyle Then modStructures.udtSetting.FinLength = 0

                    Select Case modStructures.udtGlobal.iUnits
                        Case 0
                            For iFinLength = CInt(modStructures.udtMeas.Cb) To CInt(modStructures.udtMeas.Cb + 7) Step 1
                                modGlobalControls.cmbLength.Properties.Items.Add(iFinLength)
                            Next iFinLength
                            modGlobalControls.cmbLength.Text = CInt(modStructures.udtMeas.Cb + modStructures.udtSetting.FinLength).ToString
                        Case 1
                            For iFinLength = CInt(modStructures.udtMeas.Cb * modStructures.udtGlobal.dUnits) To CInt((modStructures.udtMeas.Cb + 7) * modStructures.udtGlobal.dUnits) Step 3
                                modGlobalControls.cmbLength.Properties.Items.Add(iFinLength)
                            Next iFinLength
                            modGlobalControls.cmbLength.Text = CInt((modStructures.udtMeas.Cb + modStructures.udtSetting.FinLength) * modStructures.udtGlobal.dUnits).ToString
                    End Select
                    ' Set True, as in ChangeFinishedLength, so later code treats the length as
                    ' changed from hip length.
                    gbLengthChanged = True

            End Select

        Catch ex As Exception
            Dim sCurrentMethod As String = Reflection.MethodBase.GetCurrentMethod.Name
            Call GeneralError(sCurrentMethod, ex)
        End Try

    End Sub

    ''' <summary>
    ''' Runs in two passes: the first decides whether neck shape is reset, the second rebuilds
    ''' cmbFNeckDepth and may clamp udtSetting.FNeckDepth. Codes 3 and 7 leave the list untouched.
    ''' </summary>
    Friend Sub ChangeFrontNeckDepth()

        Try
            'Purpose:  Rebuild the cmbFNeckDepth ComboBox based on
            '                  front neckline style
            Select Case modStructures.udtStyle.FNeckline
                ' Neckline 9 skips ResetNeckShape; every other front neckline calls it before the
                ' depth list is rebuilt.
                Case 9

                Case Else
                    Call ResetNeckShape()
            End Select

            Select Case modStructures.udtStyle.FNeckline
                Case 3  'Keyhole
                    ' Only the stored depth changes (to 1 unless loading); the combo box list and
                    ' text are left as they were.
                    If Not gbLoadStyle Then modStructures.udtSetting.FNeckDepth = 1

                Case 1, 14
                    modGlobalControls.cmbFNeckDepth.Properties.Items.Clear()

                    ' VB And evaluates both tests; only when not loading and depth exceeds 2 is
                    ' the default from udtDefault used. There is no lower bound, matching a list
                    ' that starts below zero.
                    If Not gbLoadStyle And modStructures.udtSetting.FNeckDepth > 2 Then
                        modStructures.udtSetting.FNeckDepth = modDefaultStructures.udtDefault.FNeckDepth
                    End If

                    Select Case modStructures.udtGlobal.iUnits
                        Case 0
                            ' Eighth steps from -0.5 to 2 give twenty-one entries, including 0.
                            Dim dFNeckDepth = -1 / 2
                            Do
                                modGlobalControls.cmbFNeckDepth.Properties.Items.Add(dFNeckDepth)
                                dFNeckDepth = dFNeckDepth + 1 / 8
                            Loop Until dFNeckDepth > 2
                            modGlobalControls.cmbFNeckDepth.Text = modStructures.udtSetting.FNeckDepth.ToString

                        Case 1
                            Dim dFNeckDepth = -1.2
                            Do
                                ' Starting at -1.2 and adding 0.3 four times leaves a tiny nonzero
                                ' sum instead of 0; snapping values within 0.1 of zero makes that
                                ' entry exactly 0.
                                If dFNeckDepth > -0.1 And dFNeckDepth < 0.1 Then
                                    dFNeckDepth = 0
                                End If

                                modGlobalControls.cmbFNeckDepth.Properties.Items.Add(Math.Round(dFNeckDepth, modStructures.udtGlobal.RoundUnits))
                                dFNeckDepth = dFNeckDepth + 0.3
                            Loop Until dFNeckDepth > 5.1
                            ' List spans about -1.2 to 5.1 in display units; the stored depth is
                            ' scaled and rounded to match.
                            modGlobalControls.cmbFNeckDepth.Text = Math.Round(udtSetting.FNeckDepth * modStructures.udtGlobal.dUnits, modStructures.udtGlobal.RoundUnits).ToString
                    End Select

                Case 11 'Square
                    modGlobalControls.cmbFNeckDepth.Properties.Items.Clear()

                    Dim dMaxNeck As Double
                    ' The maximum depth depends on ULength, and for other lengths on the style
                    ' name in udtStyleText.UStyle, so those must be current before this runs.
                    Dim dULength = modStructures.udtStyle.ULength
                    Select Case dULength
                        Case 1
                            ' CInt rounds the bound; Cf 15 gives a maximum of 14.
                            dMaxNeck = CInt(modStructures.udtMeas.Cf - 1)
                            ' Depth outside 4..max is set to one below the max; with Cf 15, a
                            ' depth of 3 or 16 becomes 13, while 10 is kept.
                            If modStructures.udtSetting.FNeckDepth < 4 Or modStructures.udtSetting.FNeckDepth > dMaxNeck Then modStructures.udtSetting.FNeckDepth = dMaxNeck - 1

                        Case Else
                            Dim sU = modStructures.udtStyleText.UStyle

                            Select Case sU
                                Case "Classic Vest"
                                    ' Classic Vest limits depth to half of Cf, rounded with
                                    ' banker's rounding: Cf 15 gives CInt(7.5) = 8, Cf 13 gives
                                    ' CInt(6.5) = 6; the lower bound is 6 instead of 4.
                                    dMaxNeck = CInt(modStructures.udtMeas.Cf / 2)
                                    If modStructures.udtSetting.FNeckDepth < 6 Or modStructures.udtSetting.FNeckDepth > dMaxNeck Then modStructures.udtSetting.FNeckDepth = dMaxNeck - 1
                                Case "Peplum", "Tail Coat", "Formal Vest", "Cropped", "Box"
                                    dMaxNeck = CInt(modStructures.udtMeas.Cf - 1)
                                    If modStructures.udtSetting.FNeckDepth < 4 Or modStructures.udtSetting.FNeckDepth > dMaxNeck Then modStructures.udtSetting.FNeckDepth = dMaxNeck - 1
                                Case Else
                                    ' Other style names allow down to Cf plus half HipDepth,
                                    ' unrounded, and the stored depth is not clamped in this
                                    ' branch.
                                    dMaxNeck = modStructures.udtMeas.Cf + modStructures.udtSetting.HipDepth / 2
                            End Select
                    End Select

                    Select Case modStructures.udtGlobal.iUnits
                        Case 0
                            ' Half steps from 1 to the maximum; with a maximum of 14 that is
                            ' twenty-seven entries.
                            For dNeck = 1 To dMaxNeck Step 1 / 2
                                modGlobalControls.cmbFNeckDepth.Properties.Items.Add(dNeck)
                            Next dNeck
                            modGlobalControls.cmbFNeckDepth.Text = modStructures.udtSetting.FNeckDepth.ToString
                        Case 1
                            ' Display units start at 2 and step 1.3 up to the scaled, CInt-rounded
                            ' maximum.
                            For dNeck = 2 To CInt(dMaxNeck * modStructures.udtGlobal.dUnits) Step 1.3
                                modGlobalControls.cmbFNeckDepth.Properties.Items.Add(Math.Round(dNeck, modStructures.udtGlobal.RoundUnits))
                            Next dNeck
                            modGlobalControls.cmbFNeckDepth.Text = Math.Round(udtSetting.FNeckDepth * modStructures.udtGlobal.dUnits, modStructures.udtGlobal.RoundUnits).ToString
                    End Select

                ' Matches the Square case except that the fallback style branch also clamps, to
                ' Cf, and the inch-style list starts at 4 instead of 1.
                Case 10
                    modGlobalControls.cmbFNeckDepth.Properties.Items.Clear()

                    Dim dMaxNeck As Double
                    Dim dULength = modStructures.udtStyle.ULength
                    Select Case dULength
                        Case 1
                            dMaxNeck = CInt(modStructures.udtMeas.Cf - 1)
                            If modStructures.udtSetting.FNeckDepth < 4 Or modStructures.udtSetting.FNeckDepth > dMaxNeck Then modStructures.udtSetting.FNeckDepth = dMaxNeck - 1
                        Case Else
                            Dim sU = modStructures.udtStyleText.UStyle

                            Select Case sU
                                Case "Classic Vest"
                                    dMaxNeck = CInt(modStructures.udtMeas.Cf / 2)
                                    If modStructures.udtSetting.FNeckDepth < 6 Or modStructures.udtSetting.FNeckDepth > dMaxNeck Then modStructures.udtSetting.FNeckDepth = dMaxNeck - 1
                                Case "Peplum", "Tail Coat", "Formal Vest", "Cropped", "Box"
                                    dMaxNeck = CInt(modStructures.udtMeas.Cf - 1)
                                    If modStructures.udtSetting.FNeckDepth < 4 Or modStructures.udtSetting.FNeckDepth > dMaxNeck Then modStructures.udtSetting.FNeckDepth = dMaxNeck - 1
                                Case Else
                                    dMaxNeck = modStructures.udtMeas.Cf + modStructures.udtSetting.HipDepth / 2
                                    ' For other style names a depth outside 4..max becomes Cf
                                    ' itself rather than max - 1.
                                    If modStructures.udtSetting.FNeckDepth < 4 Or modStructures.udtSetting.FNeckDepth > dMaxNeck Then modStructures.udtSetting.FNeckDepth = modStructures.udtMeas.Cf
                            End Select
                    End Select
                    Select Case modStructures.udtGlobal.iUnits
                        Case 0
                            ' Starting at 4 means entries below 4 are not offered, in line with
                            ' the lower bound of 4 used by most branches above.
                            For dNeck = 4 To dMaxNeck Step 1 / 2
                                modGlobalControls.cmbFNeckDepth.Properties.Items.Add(dNeck)
                            Next dNeck
                            modGlobalControls.cmbFNeckDepth.Text = modStructures.udtSetting.FNeckDepth.ToString
                        Case 1
                            For dNeck = 2 To CInt(dMaxNeck * modStructures.udtGlobal.dUnits) Step 1.3
                                modGlobalControls.cmbFNeckDepth.Properties.Items.Add(Math.Round(dNeck, modStructures.udtGlobal.RoundUnits))
                            Next dNeck
                            modGlobalControls.cmbFNeckDepth.Text = Math.Round(udtSetting.FNeckDepth * modStructures.udtGlobal.dUnits, modStructures.udtGlobal.RoundUnits).ToString
                    End Select

                ' V-neck leaves both the stored depth and cmbFNeckDepth untouched.
                Case 7
                    'V-Neck

                Case Else
                    modGlobalControls.cmbFNeckDepth.Properties.Items.Clear()
                    ' Unlike the clamps above, any depth is replaced with 5 unless a style is
                    ' loading.
                    If Not gbLoadStyle Then modStructures.udtSetting.FNeckDepth = 5

                    Select Case modStructures.udtGlobal.iUnits
                        Case 0
                            ' Whole steps from 1 to CInt(Cf + HipDepth / 2); with Cf 15 and
                            ' HipDepth 8 that is 1 to 19.
                            For dNeck As Double = 1 To CInt(modStructures.udtMeas.Cf + modStructures.udtSetting.HipDepth / 2) Step 1
                                modGlobalControls.cmbFNeckDepth.Properties.Items.Add(dNeck)
                            Next dNeck
                            modGlobalControls.cmbFNeckDepth.Text = modStructures.udtSetting.FNeckDepth.ToString
                        Case 1
                            ' Display units start at 3 and step by 3 up to the scaled, rounded
                            ' bound.
                            For dNeck As Double = 3 To CInt((modStructures.udtMeas.Cf + modStructures.udtSetting.HipDepth / 2) * modStructures.udtGlobal.dUnits) Step 3
                                modGlobalControls.cmbFNeckDepth.Properties.Items.Add(Math.Round(dNeck, modStructures.udtGlobal.RoundUnits))
                            Next dNeck
                            modGlobalControls.cmbFNeckDepth.Text = Math.Round(udtSetting.FNeckDepth * modStructures.udtGlobal.dUnits, modStructures.udtGlobal.RoundUnits).ToString
                    End Select
            End Select

        Catch ex As Exception
            Dim sCurrentMethod As String = Reflection.MethodBase.GetCurrentMethod.Name
            Call GeneralError(sCurrentMethod, ex)
        End Try

    End Sub

    ''' <summary>
    ''' Parallels ChangeFrontNeckDepth for the back neckline, but does not call ResetNeckShape;
    ''' codes 7 and 6 leave cmbBNeckDepth untouched.
    ''' </summary>
    Friend Sub ChangeBackNeckDepth()

        Try
            'Purpose:  Rebuild the cmbBNeckDepth ComboBox based on
            '                  back neckline style

            Select Case modStructures.udtStyle.BNeckline
                Case 7  'Keyhole
                    ' Only the stored depth is set; list and text are not refreshed for this
                    ' neckline.
                    If Not gbLoadStyle Then modStructures.udtSetting.BNeckDepth = 1

                Case 1, 100     'Juliet Scoop
                    modGlobalControls.cmbBNeckDepth.Properties.Items.Clear()

                    ' Threshold here is 1.5, lower than the front's 2, before the udtDefault value
                    ' is used.
                    If Not gbLoadStyle And modStructures.udtSetting.BNeckDepth > 1.5 Then
                        modStructures.udtSetting.BNeckDepth = modDefaultStructures.udtDefault.BNeckDepth
                    End If
                    Select Case modStructures.udtGlobal.iUnits
                        Case 0
                            ' Same -0.5 to 2 eighth-step list as the front scoop, twenty-one
                            ' entries.
                            Dim dBNeckDepth = -1 / 2
                            Do
                                modGlobalControls.cmbBNeckDepth.Properties.Items.Add(dBNeckDepth)
                                dBNeckDepth = dBNeckDepth + 1 / 8
                            Loop Until dBNeckDepth > 2
                            modGlobalControls.cmbBNeckDepth.Text =
                                modStructures.udtSetting.BNeckDepth.ToString

                        Case 1
                            Dim dBNeckDepth = -1.2
                            Do
                                If dBNeckDepth > -0.1 And dBNeckDepth < 0.1 Then
                                    dBNeckDepth = 0
                                End If

                                modGlobalControls.cmbBNeckDepth.Properties.Items.Add(Math.Round(dBNeckDepth, modStructures.udtGlobal.RoundUnits))
                                dBNeckDepth = dBNeckDepth + 0.3
                            Loop Until dBNeckDepth > 5.1
                            modGlobalControls.cmbBNeckDepth.Text =
                                Math.Round(modStructures.udtSetting.BNeckDepth *
                                           modStructures.udtGlobal.dUnits,
                                           modStructures.udtGlobal.RoundUnits).ToString
                    End Select

                ' V-neck does nothing, leaving the stored back depth and the list as they were.
                Case 6  'V-Neck
                Case Else
                    modGlobalControls.cmbBNeckDepth.Properties.Items.Clear()

                    ' Depth outside 2..5 always becomes 5; inside that range it is kept only while
                    ' a style is loading, so a loaded 3 stays 3 but an edited 3 becomes 5.
                    If udtSetting.BNeckDepth < 2 Or udtSetting.BNeckDepth > 5 Then
                        udtSetting.BNeckDepth = 5
                    Else

                        If Not gbLoadStyle Then udtSetting.BNeckDepth = 5
                    End If
                    Select Case udtGlobal.iUnits
                        Case 0
                            ' Half steps from 1 to CInt(Cb + HipDepth / 2); with Cb 16 and
                            ' HipDepth 8 that is 1 to 20, thirty-nine entries.
                            For dNeck = 1 To CInt(modStructures.udtMeas.Cb + modStructures.udtSetting.HipDepth / 2) Step 1 / 2
                                modGlobalControls.cmbBNeckDepth.Properties.Items.Add(dNeck)
                            Next dNeck
                            modGlobalControls.cmbBNeckDepth.Text = udtSetting.BNeckDepth.ToString
                        Case 1
                            ' Display units start at 2.3 and step 1.3 up to the scaled, rounded
                            ' bound.
                            For dNeck = 2.3 To CInt((modStructures.udtMeas.Cb + modStructures.udtSetting.HipDepth / 2) * udtGlobal.dUnits) Step 1.3
                                modGlobalControls.cmbBNeckDepth.Properties.Items.Add(Math.Round(dNeck, modStructures.udtGlobal.RoundUnits))
                            Next dNeck
                            modGlobalControls.cmbBNeckDepth.Text = Math.Round(udtSetting.BNeckDepth * udtGlobal.dUnits, modStructures.udtGlobal.RoundUnits).ToString
                    End Select
            End Select

        Catch ex As Exception
            Dim sCurrentMethod As String = Reflection.MethodBase.GetCurrentMethod.Name
            Call GeneralError(sCurrentMethod, ex)
        End Try

    End Sub

    ''' <summary>
    ''' Builds cmbNotchDepth from the current front neck depth, so it must run after FNeckDepth is
    ''' final; there is no Try block, so errors reach the caller.
    ''' </summary>
    Friend Sub ChangeNotchDepth()

        Dim iMaxDepth As Double
        ' With Cf 16, a front depth of 10 exceeds 8, so the maximum is CInt(8) = 8; a depth of 7
        ' gives CInt(7 - 4) = 3.
        If modStructures.udtSetting.FNeckDepth > modStructures.udtMeas.Cf / 2 Then
            iMaxDepth = CInt(modStructures.udtMeas.Cf / 2)
        Else
            ' A front depth of 5 or less makes the maximum 1 or below; with a maximum under 1 the
            ' loop below adds nothing.
            iMaxDepth = CInt(modStructures.udtSetting.FNeckDepth - 4)
        End If

        ' Only depths above the maximum are reset, to 1; values at or below it are kept.
        If modStructures.udtSetting.NotchDepth > iMaxDepth Then
            modStructures.udtSetting.NotchDepth = 1
        End If

        modGlobalControls.cmbNotchDepth.Properties.Items.Clear()
        Select Case modStructures.udtGlobal.iUnits
            Case 0
                ' Quarter steps from 1 to the maximum; a maximum of 8 gives twenty-nine entries. A
                ' For loop whose start exceeds its end runs zero times, leaving the list empty.
                For iUpperCollarDepth = 1 To iMaxDepth Step 1 / 4
                    modGlobalControls.cmbNotchDepth.Properties.Items.Add(iUpperCollarDepth)
                Next iUpperCollarDepth
                modGlobalControls.cmbNotchDepth.Text = modStructures.udtSetting.NotchDepth.ToString
            Case 1
                ' Upper bound is the scaled maximum rounded to RoundUnits places; entries start at
                ' 2.3 and step 0.6.
                For iUpperCollarDepth = 2.3 To Math.Round(iMaxDepth * modStructures.udtGlobal.dUnits, modStructures.udtGlobal.RoundUnits) Step 0.6
                    modGlobalControls.cmbNotchDepth.Properties.Items.Add(iUpperCollarDepth)
                Next iUpperCollarDepth
                modGlobalControls.cmbNotchDepth.Text =
                    Math.Round(modStructures.udtSetting.NotchDepth *
                               modStructures.udtGlobal.dUnits,
                               modStructures.udtGlobal.RoundUnits).ToString
        End Select

    End Sub

    ''' <summary>
    ''' Does nothing when cmbFYokeDepth is Nothing, so it can be called for layouts without that
    ''' control; the stored FYokeDepth is never clamped.
    ''' </summary>
    Friend Sub ChangeFrontYokeDepth()

        If Not modGlobalControls.cmbFYokeDepth Is Nothing Then
            modGlobalControls.cmbFYokeDepth.Properties.Items.Clear()
            Dim iStyleID = modStructures.udtStyle.YokeSeam

            Select Case iStyleID
                ' Shirt yoke ranges up to CInt(Cf); every other yoke seam code uses the fixed 2 to
                ' 5 range.
                Case 5  'Shirt Yoke

                    Select Case modStructures.udtGlobal.iUnits
                        Case 0
                            ' With Cf 15 this gives 2 to 15 in half steps, twenty-seven entries.
                            For dYokeDepth As Double = 2 To CInt(modStructures.udtMeas.Cf) Step 1 / 2
                                modGlobalControls.cmbFYokeDepth.Properties.Items.Add(dYokeDepth)
                            Next dYokeDepth
                            modGlobalControls.cmbFYokeDepth.Text = modStructures.udtSetting.FYokeDepth.ToString
                        Case 1
                            ' Starts at 2.3 in display units and steps 1.3 up to the scaled,
                            ' rounded Cf.
                            For dYokeDepth As Double = 2.3 To CInt(modStructures.udtMeas.Cf * modStructures.udtGlobal.dUnits) Step 1.3
                                modGlobalControls.cmbFYokeDepth.Properties.Items.Add(dYokeDepth)
                            Next dYokeDepth
                            modGlobalControls.cmbFYokeDepth.Text = Math.Round(udtSetting.FYokeDepth * modStructures.udtGlobal.dUnits, modStructures.udtGlobal.RoundUnits).ToString
                    End Select

                Case Else
                    'FRONT YOKE DEPTH
                    Select Case modStructures.udtGlobal.iUnits
                        Case 0
                            ' Fixed list of 2, 2.5 … 5, seven entries, independent of
                            ' measurements.
                            For dYokeDepth As Double = 2 To 5 Step 1 / 2
                                modGlobalControls.cmbFYokeDepth.Properties.Items.Add(dYokeDepth)
                            Next dYokeDepth
                            modGlobalControls.cmbFYokeDepth.Text = modStructures.udtSetting.FYokeDepth.ToString
                        Case 1
                            ' Gives 5, 6.3 … 12.8, seven entries, stopping before 13.
                            For dYokeDepth As Double = 5 To 13 Step 1.3
                                modGlobalControls.cmbFYokeDepth.Properties.Items.Add(dYokeDepth)
                            Next dYokeDepth
                            modGlobalControls.cmbFYokeDepth.Text =
                                Math.Round(modStructures.udtSetting.FYokeDepth *
                                           modStructures.udtGlobal.dUnits,
                                           modStructures.udtGlobal.RoundUnits).ToString
                    End Select

            End Select
        End If

    End Sub

    ''' <summary>
    ''' Only the three fitting styles below refill cmbWaistEase; for any other style name the box
    ''' keeps its current list and text. There is no clamp on WaistEase.
    ''' </summary>
    Friend Sub ChangeSloperEaseComboBoxes()
        'ZERO FOR TOP 9/20/2010

        'WAIST EASE
        Select Case modStructures.udtStyleText.UStyle
            ' Shirt and leotard fitting styles share a range with no zero ease.
            Case "Fitting Shirt", "Fitting Leotard"
                modGlobalControls.cmbWaistEase.Properties.Items.Clear()
                Select Case modStructures.udtGlobal.iUnits
                    Case 0
                        ' Quarter steps from 0.25 to 1 give four entries.
                        For Item As Double = 1 / 4 To 1 Step 1 / 4
                            modGlobalControls.cmbWaistEase.Properties.Items.Add(Item)
                        Next
                        modGlobalControls.cmbWaistEase.Text = udtSetting.WaistEase.ToString
                    Case 1
                        ' Gives about 0.5, 0.8 … 2.3, seven entries in display units.
                        For Item As Double = 1 / 2 To 2.5 Step 0.3
                            modGlobalControls.cmbWaistEase.Properties.Items.Add(Item)
                        Next
                        modGlobalControls.cmbWaistEase.Text =
                            Math.Round(udtSetting.WaistEase *
                                       modStructures.udtGlobal.dUnits,
                                       modStructures.udtGlobal.RoundUnits).ToString
                End Select

            ' Pants allow zero ease, unlike the shirt and leotard range.
            Case "Fitting Pants"
                modGlobalControls.cmbWaistEase.Properties.Items.Clear()
                Select Case modStructures.udtGlobal.iUnits
                    Case 0
                        ' Quarter steps from 0 to 1 give five entries.
                        For Item As Double = 0 To 1 Step 1 / 4
                            modGlobalControls.cmbWaistEase.Properties.Items.Add(Item)
                        Next
                        modGlobalControls.cmbWaistEase.Text = modStructures.udtSetting.WaistEase.ToString
                    Case 1
                        ' Gives 0, 0.3 … about 2.1, eight entries, ending before 2.3 is passed.
                        For Item As Double = 0 To 2.3 Step 0.3
                            modGlobalControls.cmbWaistEase.Properties.Items.Add(Item)
                        Next
                        modGlobalControls.cmbWaistEase.Text =
                            Math.Round(modStructures.udtSetting.WaistEase *
                                       modStructures.udtGlobal.dUnits,
                                       modStructures.udtGlobal.RoundUnits).ToString
                End Select
        End Select

    End Sub


End Module
