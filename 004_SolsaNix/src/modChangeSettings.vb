' Rebuilds the choice lists of the collar, sleeve and neckline combo boxes, and pulls the matching
' shared settings back into each style's allowed range before showing them. Each method clears a
' list and picks a case from the style codes in udtStyle; the neckline methods also use the style
' name in udtStyleText.UStyle. The method may then overwrite the value in udtSetting, fills the
' list with a stepped range and finally writes the setting into the box text. When
' udtGlobal.iUnits is 0 the stored numbers are listed and shown as they are. When it is 1, listed
' and shown values are scaled by udtGlobal.dUnits and rounded to udtGlobal.RoundUnits places,
' while udtSetting keeps the unscaled number. Many corrections apply only while gbLoadStyle is
' False, so values read in with a loaded style survive, and ranges built from udtMeas, gdShWrist
' or the neck lengths need those set first.
Imports DevExpress.XtraEditors
Imports System.Reflection

Module modChangeSettings


#Region "Collars"
    ''' <summary>
    ''' Refills the band width and height lists for the current collar style. Unlike the other
    ''' methods here it has no Try block, so an exception reaches the caller. Style codes 16, 17 and
    ''' 39 get a width range whose lower end comes from the two neck lengths; every other code gets
    ''' small fixed ranges.
    ''' </summary>
    Friend Sub ChangeCollarBand()

        cmbCollarBandWidth.Properties.Items.Clear()
        cmbCollarBandHeight.Properties.Items.Clear()

        ' iTemp holds the smallest band width allowed for the larger collar styles; dTemp is the
        ' loop counter for every list.
        Dim iTemp As Integer
        Dim dTemp As Double

        ' Only the three listed codes take the measurement-based branch; any other value,
        ' including an unset 0, falls to Case Else.
        Select Case udtStyle.CollarStyle

            Case 16, 17, 39
                ' Back plus front neck length plus 1, rounded by CInt, which rounds halves to
                ' even: 3.2 + 4.1 + 1 = 8.3 gives 8, and 3.5 + 4.0 + 1 = 8.5 also gives 8.
                iTemp = CInt(gdBNeckLength + gdFNeckLength + 1)

                ' A width below that minimum or above 12 is replaced by the larger of 10 and the
                ' minimum, so with iTemp = 8 a stored 7 becomes 10, and with iTemp = 14 it becomes
                ' 14.
                If udtSetting.CollarBandWidth < iTemp Or udtSetting.CollarBandWidth > 12 Then
                    udtSetting.CollarBandWidth = Math.Max(10, iTemp)
                End If

                ' Only a low height is corrected; a high value is left as stored.
                If udtSetting.CollarBandHeight < 10 Then udtSetting.CollarBandHeight = 14

                ' Each box has its own unit switch; an iUnits value other than 0 or 1 leaves that
                ' box's list empty and its text unchanged.
                Select Case udtGlobal.iUnits
                    Case 0
                        ' Half steps from the minimum up to 12: iTemp = 8 gives 8, 8.5 … 12, nine
                        ' entries. If iTemp is above 12 the loop body never runs and the list
                        ' stays empty.
                        For dTemp = iTemp To 12.0 Step 0.5
                            cmbCollarBandWidth.Properties.Items.Add(dTemp)
                        Next dTemp
                        ' The text is the stored value itself and may fall between list entries,
                        ' since it is assigned independently of the list.
                        cmbCollarBandWidth.Text = udtSetting.CollarBandWidth.ToString

                    Case 1
                        ' The lower end is the minimum scaled by dUnits and rounded to a whole
                        ' number, then stepped by 1.3 up to 30; with iTemp = 8 and a dUnits of 2
                        ' the entries start 16, 17.3, 18.6. Each entry is rounded on adding, but
                        ' the counter keeps the unrounded sum.
                        For dTemp = CInt(iTemp * udtGlobal.dUnits) To 30.0 Step 1.3
                            cmbCollarBandWidth.Properties.Items.Add(Math.Round(dTemp, udtGlobal.RoundUnits))
                        Next dTemp
                        cmbCollarBandWidth.Text = Math.Round((udtSetting.CollarBandWidth * udtGlobal.dUnits), udtGlobal.RoundUnits).ToString

                End Select


                Select Case udtGlobal.iUnits
                    Case 0
                        ' Fixed half steps 10 through 16, thirteen entries.
                        For dTemp = 10.0 To 16.0 Step 0.5
                            cmbCollarBandHeight.Properties.Items.Add(dTemp)
                        Next dTemp
                        cmbCollarBandHeight.Text = udtSetting.CollarBandHeight.ToString

                    Case 1
                        ' 25 to 40 by 1.3 gives twelve entries, the last 39.3.
                        For dTemp = 25.0 To 40.0 Step 1.3
                            cmbCollarBandHeight.Properties.Items.Add(Math.Round(dTemp, udtGlobal.RoundUnits))
                        Next dTemp
                        cmbCollarBandHeight.Text = Math.Round((udtSetting.CollarBandHeight * udtGlobal.dUnits), udtGlobal.RoundUnits).ToString

                End Select

            ' All other collar styles use small bands: a width over 2 becomes 1 and a height over
            ' 1 becomes 0.5. Values below the list's lower end are left unchanged.
            Case Else
                If udtSetting.CollarBandWidth > 2 Then udtSetting.CollarBandWidth = 1
                If udtSetting.CollarBandHeight > 1 Then udtSetting.CollarBandHeight = 0.5

                Select Case udtGlobal.iUnits
                    Case 0

                        ' Eighth steps from 0.5 to 2, thirteen entries.
                        For dTemp = 0.5 To 2.0 Step 0.125
                            cmbCollarBandWidth.Properties.Items.Add(dTemp)
                        Next dTemp
                        cmbCollarBandWidth.Text = udtSetting.CollarBandWidth.ToString

                    Case 1

                        ' Gives 1.3, 1.9, 2.5, 3.1, 3.7, 4.3 and 4.9; the next sum, 5.5, passes
                        ' the end.
                        For dTemp = 1.3 To 5.0 Step 0.6
                            cmbCollarBandWidth.Properties.Items.Add(Math.Round(dTemp, udtGlobal.RoundUnits))
                        Next dTemp

                        cmbCollarBandWidth.Text = Math.Round((udtSetting.CollarBandWidth * udtGlobal.dUnits), udtGlobal.RoundUnits).ToString

                End Select


                Select Case udtGlobal.iUnits
                    Case 0
                        ' 0 to 1 in eighths, nine entries, so a height of 0 can be picked here.
                        For dTemp = 0 To 1.0 Step 0.125
                            cmbCollarBandHeight.Properties.Items.Add(dTemp)
                        Next dTemp
                        cmbCollarBandHeight.Text = udtSetting.CollarBandHeight.ToString

                    Case 1
                        ' 0, 0.3 … 2.1, eight entries; 2.4 passes the end of 2.3.
                        For dTemp = 0 To 2.3 Step 0.3
                            cmbCollarBandHeight.Properties.Items.Add(Math.Round(dTemp, udtGlobal.RoundUnits))
                        Next dTemp
                        cmbCollarBandHeight.Text = Math.Round((udtSetting.CollarBandHeight * udtGlobal.dUnits), udtGlobal.RoundUnits).ToString

                End Select
        End Select
    End Sub

    ''' <summary>
    ''' Refills the collar width list. A front neckline of 15 overrides the collar style: the width
    ''' is forced to 1 and the method returns early. Otherwise collar styles 19 and 20 get a 4 to 12
    ''' range and all others a narrower one.
    ''' </summary>
    Friend Sub ChangeCollarWidth()
        Dim dTemp As Double

        Try

            ' Cleared before any branch, so every path, including the early return, starts from an
            ' empty list.
            cmbCollar.Properties.Items.Clear()
            Select Case udtStyle.FNeckline
                Case 15
                    ' Set without the gbLoadStyle check used by the neckline methods, so a width
                    ' loaded with a style is replaced too.
                    udtSetting.CollarWidth = 1
                    Select Case udtGlobal.iUnits
                        Case 0
                            ' Three entries: 1, 1.5 and 2.
                            For dTemp = 1.0 To 2.0 Step 0.5
                                cmbCollar.Properties.Items.Add(dTemp)
                            Next dTemp
                            cmbCollar.Text = udtSetting.CollarWidth.ToString

                        Case 1
                            ' Three entries: 2.4, 3.7 and 5.0.
                            For dTemp = 2.4 To 5.1 Step 1.3
                                cmbCollar.Properties.Items.Add(Math.Round(dTemp, udtGlobal.RoundUnits))
                            Next
                            cmbCollar.Text = Math.Round((udtSetting.CollarWidth * udtGlobal.dUnits), udtGlobal.RoundUnits).ToString

                    End Select

                    ' Leaves before the collar style select, so that select never runs for this
                    ' neckline.
                    Exit Sub

            End Select

            Select Case udtStyle.CollarStyle

                Case 19, 20
                    ' A width outside 4 to 12 becomes 6; in-range values, including loaded ones,
                    ' are kept.
                    If udtSetting.CollarWidth < 4 Or udtSetting.CollarWidth > 12 Then udtSetting.CollarWidth = 6

                    Select Case udtGlobal.iUnits

                        Case 0
                            For dTemp = 4.0 To 12.0 Step 0.5
                                cmbCollar.Properties.Items.Add(dTemp)
                            Next dTemp
                            cmbCollar.Text = udtSetting.CollarWidth.ToString

                        Case 1
                            ' 10 to 30 by 1.3, sixteen entries, the last 29.5.
                            For dTemp = 10.0 To 30.0 Step 1.3
                                cmbCollar.Properties.Items.Add(Math.Round(dTemp, udtGlobal.RoundUnits))
                            Next dTemp

                            cmbCollar.Text = Math.Round((udtSetting.CollarWidth * udtGlobal.dUnits), udtGlobal.RoundUnits).ToString

                    End Select

                Case Else
                    ' Only an over-wide value is corrected, to 2; smaller values are left as
                    ' stored.
                    If udtSetting.CollarWidth > 5 Then udtSetting.CollarWidth = 2

                    Select Case udtGlobal.iUnits

                        Case 0
                            ' Eighth steps from 0.5 to 6, forty-five entries.
                            For dTemp = 0.5 To 6.0 Step 0.125
                                cmbCollar.Properties.Items.Add(dTemp)
                            Next dTemp
                            cmbCollar.Text = udtSetting.CollarWidth.ToString

                        Case 1
                            ' 1.3 to 15 by 0.3, forty-six entries, the last about 14.8.
                            For dTemp = 1.3 To 15.0 Step 0.3
                                cmbCollar.Properties.Items.Add(Math.Round(dTemp, udtGlobal.RoundUnits))
                            Next dTemp
                            cmbCollar.Text = Math.Round((udtSetting.CollarWidth * udtGlobal.dUnits), udtGlobal.RoundUnits).ToString

                    End Select
            End Select


        Catch ex As Exception
            ' The method name is read through reflection at run time and passed with the exception
            ' to GeneralError, so renaming the method changes what is reported.
            Dim strProcName As String = MethodBase.GetCurrentMethod.Name
            GeneralError(strProcName, ex)
        End Try
    End Sub
#End Region

#Region "Sleeve"
    ''' <summary>
    ''' Refills the sleeve length list from gdShWrist. Sleeve style 37 limits the choices to a
    ''' window from 8 below to 3 below that figure. Every other style lists from a small fixed start
    ''' to 5 above it and does not correct the stored length.
    ''' </summary>
    Friend Sub ChangeSleeveLength()
        Dim dTemp As Double

        Try

            cmbSleeveLength.Properties.Items.Clear()

            Select Case udtStyle.SleeveStyle
                Case 37
                    ' The bound matches the list start; with gdShWrist = 23.4, a length below 15
                    ' is replaced by udtDefault.SleeveWristLen. There is no upper check, and the
                    ' check also runs while a style is loading.
                    If udtSetting.SleeveLength < CInt(gdShWrist - 8) Then udtSetting.SleeveLength = udtDefault.SleeveWristLen

                    Select Case udtGlobal.iUnits
                        Case 0
                            ' Both ends are rounded with CInt before stepping: gdShWrist = 23.4
                            ' gives 15 to 20 (CInt of 20.4) in half steps, eleven entries.
                            For dTemp = CInt(gdShWrist - 8) To CInt(gdShWrist - 3) Step 0.5
                                cmbSleeveLength.Properties.Items.Add(dTemp)
                            Next
                            cmbSleeveLength.Text = udtSetting.SleeveLength.ToString

                        Case 1
                            ' Each end is scaled first and then rounded, so this window need not
                            ' equal the unit-0 list times dUnits.
                            For dTemp = CInt((gdShWrist - 8) * udtGlobal.dUnits) To CInt((gdShWrist - 3) * udtGlobal.dUnits) Step 1.3
                                cmbSleeveLength.Properties.Items.Add(Math.Round(dTemp, udtGlobal.RoundUnits))
                            Next
                            cmbSleeveLength.Text = Math.Round((udtSetting.SleeveLength * udtGlobal.dUnits), udtGlobal.RoundUnits).ToString

                    End Select

                Case Else

                    Select Case udtGlobal.iUnits

                        Case 0
                            ' Starts at 2 and ends at CInt(gdShWrist + 5), for example 28 when
                            ' gdShWrist is 23.4, which gives fifty-three half steps.
                            For dTemp = 2 To CInt(gdShWrist + 5) Step 0.5
                                cmbSleeveLength.Properties.Items.Add(dTemp)
                            Next
                            cmbSleeveLength.Text = udtSetting.SleeveLength.ToString

                        Case 1
                            ' The start of 5 is fixed in the scaled unit rather than derived from
                            ' the unit-0 start.
                            For dTemp = 5 To CInt((gdShWrist + 5) * udtGlobal.dUnits) Step 1.3
                                cmbSleeveLength.Properties.Items.Add(Math.Round(dTemp, udtGlobal.RoundUnits))
                            Next
                            cmbSleeveLength.Text = Math.Round((udtSetting.SleeveLength * udtGlobal.dUnits), udtGlobal.RoundUnits).ToString

                    End Select

            End Select

        Catch ex As Exception
            Dim strProcName As String = MethodBase.GetCurrentMethod.Name
            GeneralError(strProcName, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Refills the sleeve hem circumference list; iHem chooses between two ranges based on
    ''' udtMeas.Bicep. Any other iHem leaves the list cleared and empty and the text unchanged.
    ''' </summary>
    Friend Sub ChangeSleeveHem(iHem As Integer)
        Dim dTemp As Double

        Try

            cmbSleeveHemCir.Properties.Items.Clear()

            Select Case iHem
                Case 1
                    Select Case udtGlobal.iUnits

                        Case 0
                            ' Half steps from 5 to CInt(Bicep + 10): Bicep 11.6 gives an end of 22
                            ' and thirty-five entries.
                            For dTemp = 5.0 To CInt(udtMeas.Bicep + 10) Step 0.5
                                cmbSleeveHemCir.Properties.Items.Add(dTemp)
                            Next
                            ' This branch applies no correction, so the shown value can lie
                            ' outside the listed range.
                            cmbSleeveHemCir.Text = udtSetting.SleeveHemCir.ToString

                        Case 1
                            For dTemp = 13.0 To CInt((udtMeas.Bicep + 10) * udtGlobal.dUnits) Step 1.3
                                cmbSleeveHemCir.Properties.Items.Add(Math.Round(dTemp, udtGlobal.RoundUnits))
                            Next
                            cmbSleeveHemCir.Text = Math.Round((udtSetting.SleeveHemCir * udtGlobal.dUnits), udtGlobal.RoundUnits).ToString

                    End Select

                Case 2
                    ' A hem smaller than the bicep rounded by CInt is raised to it: Bicep 11.6
                    ' turns a hem of 10 into 12. This runs regardless of gbLoadStyle.
                    If udtSetting.SleeveHemCir < CInt(udtMeas.Bicep) Then udtSetting.SleeveHemCir = CInt(udtMeas.Bicep)

                    Select Case udtGlobal.iUnits

                        Case 0
                            ' Same end as iHem 1 but starting at 4, giving two more half steps at
                            ' the low end.
                            For dTemp = 4.0 To CInt(udtMeas.Bicep + 10) Step 0.5
                                cmbSleeveHemCir.Properties.Items.Add(dTemp)
                            Next
                            cmbSleeveHemCir.Text = udtSetting.SleeveHemCir.ToString

                        Case 1
                            For dTemp = 10.0 To CInt((udtMeas.Bicep + 10) * udtGlobal.dUnits) Step 1.3
                                cmbSleeveHemCir.Properties.Items.Add(Math.Round(dTemp, udtGlobal.RoundUnits))
                            Next
                            cmbSleeveHemCir.Text = Math.Round((udtSetting.SleeveHemCir * udtGlobal.dUnits), udtGlobal.RoundUnits).ToString

                    End Select

            End Select

        Catch ex As Exception
            Dim strProcName As String = MethodBase.GetCurrentMethod.Name
            GeneralError(strProcName, ex)
        End Try
    End Sub
#End Region


#Region "Necklines"
    ''' <summary>
    ''' Refills the front neck depth list and corrects udtSetting.FNeckDepth for the current front
    ''' neckline. For some necklines the choice also depends on udtStyleText.UStyle or
    ''' udtStyle.ULength. A few necklines only force a value or do nothing, and then the list keeps
    ''' what an earlier call put there.
    ''' </summary>
    Friend Sub ChangeFrontNeckDepth()

        Dim dTemp As Double

        Try

            ' ResetNeckShape runs first, before any depth changes, for every neckline except 8, 9,
            ' 24 and 100, which skip it.
            Select Case udtStyle.FNeckline

                Case 8, 9, 24, 100

                Case Else
                    ResetNeckShape()

            End Select

            ' A second pass on the same neckline code chooses the depth range; 100 skips the reset
            ' above but has its own range here.
            Select Case udtStyle.FNeckline

                Case 1, 30, 32
                    cmbFNeckDepth.Properties.Items.Clear()

                    If gbLoadStyle = False And udtSetting.FNeckDepth < 3 Or udtSetting.FNeckDepth > 8 Then
                        udtSetting.FNeckDepth = 5
                    End If

                    ' Within these necklines the style name picks one of three ranges, matched
                    ' against exact literal strings.
                    Select Case udtStyleText.UStyle
                        Case "16th Early Corset 1", "16th Early Corset 2", "16th Late Corset", "17th Corset 1", "18th Corset"

                            Select Case udtGlobal.iUnits
                                Case 0
                                    ' Quarter steps 3 to 8, twenty-one entries.
                                    For dTemp = 3.0 To 8.0 Step 0.25
                                        cmbFNeckDepth.Properties.Items.Add(dTemp)
                                    Next
                                    cmbFNeckDepth.Text = udtSetting.FNeckDepth.ToString

                                Case 1
                                    ' A 0.6 step from 8 reaches 20 only if the accumulated
                                    ' floating-point sums land on or under it, so the last entry
                                    ' is 19.4 or 20.
                                    For dTemp = 8 To 20 Step 0.6
                                        cmbFNeckDepth.Properties.Items.Add(Math.Round(dTemp, udtGlobal.RoundUnits))
                                    Next
                                    cmbFNeckDepth.Text = Math.Round((udtSetting.FNeckDepth * udtGlobal.dUnits), udtGlobal.RoundUnits).ToString

                            End Select

                        Case "Strapless", "Bustier"
                            Select Case udtStyleText.UStyle
                                Case "Strapless"
                                    Select Case udtStyle.FNeckline
                                        Case 4, 8
                                            If gbLoadStyle = False And udtSetting.FNeckDepth < 3 Then
                                                udtSetting.FNeckDepth = 3
                                            End If
                                    End Select

                                Case Else
                                    If gbLoadStyle = False And udtSetting.FNeckDepth < 3 Then udtSetting.FNeckDepth = 3

                            End Select
                            Select Case udtGlobal.iUnits
                                Case 0
                                    For dTemp = 3.0 To 8.0 Step 0.25
                                        cmbFNeckDepth.Properties.Items.Add(dTemp)
                                    Next
                                    cmbFNeckDepth.Text = udtSetting.FNeckDepth.ToString

                                Case 1
                                    ' Steps by whole units here, 8 through 20, thirteen entries.
                                    For dTemp = 8 To 20 Step 1
                                        cmbFNeckDepth.Properties.Items.Add(Math.Round(dTemp, udtGlobal.RoundUnits))
                                    Next
                                    cmbFNeckDepth.Text = Math.Round((udtSetting.FNeckDepth * udtGlobal.dUnits), udtGlobal.RoundUnits).ToString

                            End Select
                        Case Else
                            Select Case udtStyleText.UStyle
                                Case "Strapless"
                                    Select Case udtStyle.FNeckline
                                        Case 4, 8
                                            If gbLoadStyle = False And udtSetting.FNeckDepth < 1 Then
                                                udtSetting.FNeckDepth = 2
                                            End If
                                    End Select

                                Case Else
                                    ' For other styles a depth of 2 or more is replaced by
                                    ' udtDefault.FNeckDepth unless a style is loading; smaller and
                                    ' negative values stay.
                                    If gbLoadStyle = False And udtSetting.FNeckDepth >= 2 Then udtSetting.FNeckDepth = udtDefault.FNeckDepth

                            End Select
                            Select Case udtGlobal.iUnits
                                Case 0
                                    ' The range includes negatives: -0.5 to 2 in eighths,
                                    ' twenty-one entries.
                                    For dTemp = -0.5 To 2.0 Step 0.125
                                        cmbFNeckDepth.Properties.Items.Add(dTemp)
                                    Next
                                    cmbFNeckDepth.Text = udtSetting.FNeckDepth.ToString

                                Case 1
                                    For dTemp = -1.2 To 5.1 Step 0.3
                                        ' Adding 0.3 four times to -1.2 leaves a tiny non-zero
                                        ' remainder instead of 0. Snapping it gives a clean 0
                                        ' entry, and because dTemp is the loop counter the
                                        ' following steps continue from exactly 0.
                                        If dTemp > -0.1 And dTemp < 0.1 Then dTemp = 0
                                        cmbFNeckDepth.Properties.Items.Add(Math.Round(dTemp, udtGlobal.RoundUnits))
                                    Next
                                    cmbFNeckDepth.Text = Math.Round((udtSetting.FNeckDepth * udtGlobal.dUnits), udtGlobal.RoundUnits).ToString

                            End Select
                    End Select

                Case 38
                    cmbFNeckDepth.Properties.Items.Clear()

                    If gbLoadStyle = False And udtSetting.FNeckDepth < 2 Or udtSetting.FNeckDepth > 4 Then
                        udtSetting.FNeckDepth = 3
                    End If

                    Select Case udtGlobal.iUnits

                        Case 0
                            For dTemp = 2.0 To 4.0 Step 0.25
                                cmbFNeckDepth.Properties.Items.Add(dTemp)
                            Next
                            cmbFNeckDepth.Text = udtSetting.FNeckDepth.ToString

                        Case 1
                            ' 5 to 10 by 0.6, nine entries, the last 9.8.
                            For dTemp = 5 To 10 Step 0.6
                                cmbFNeckDepth.Properties.Items.Add(Math.Round(dTemp, udtGlobal.RoundUnits))
                            Next
                            cmbFNeckDepth.Text = Math.Round((udtSetting.FNeckDepth * udtGlobal.dUnits), udtGlobal.RoundUnits).ToString

                    End Select

                Case 13, 44
                    cmbFNeckDepth.Properties.Items.Clear()

                    ' The parentheses make the reset to 5 for values outside 3 to 8 apply only
                    ' when no style is loading.
                    If gbLoadStyle = False And (udtSetting.FNeckDepth > 8 Or udtSetting.FNeckDepth < 3) Then
                        udtSetting.FNeckDepth = 5
                    End If

                    Select Case udtGlobal.iUnits

                        Case 0
                            For dTemp = 3.0 To 8.0 Step 0.25
                                cmbFNeckDepth.Properties.Items.Add(dTemp)
                            Next
                            cmbFNeckDepth.Text = udtSetting.FNeckDepth.ToString

                        Case 1
                            ' Starts at 7, whereas necklines 1, 30 and 32 start their scaled list
                            ' at 8.
                            For dTemp = 7 To 20 Step 0.6
                                cmbFNeckDepth.Properties.Items.Add(Math.Round(dTemp, udtGlobal.RoundUnits))
                            Next
                            cmbFNeckDepth.Text = Math.Round((udtSetting.FNeckDepth * udtGlobal.dUnits), udtGlobal.RoundUnits).ToString

                    End Select

                Case 25, 26
                    cmbFNeckDepth.Properties.Items.Clear()

                    ' Only values above 4 are replaced, with 1; a loaded value is kept.
                    If gbLoadStyle = False And (udtSetting.FNeckDepth > 4) Then
                        udtSetting.FNeckDepth = 1
                    End If

                    Select Case udtGlobal.iUnits
                        Case 0
                            ' Eighth steps 1 to 4, twenty-five entries.
                            For dTemp = 1.0 To 4.0 Step 0.125
                                cmbFNeckDepth.Properties.Items.Add(dTemp)
                            Next
                            cmbFNeckDepth.Text = udtSetting.FNeckDepth.ToString

                        Case 1
                            ' 2.3 to 10 by 0.3, twenty-six entries, the last 9.8.
                            For dTemp = 2.3 To 10 Step 0.3
                                cmbFNeckDepth.Properties.Items.Add(Math.Round(dTemp, udtGlobal.RoundUnits))
                            Next
                            cmbFNeckDepth.Text = Math.Round((udtSetting.FNeckDepth * udtGlobal.dUnits), udtGlobal.RoundUnits).ToString

                    End Select

                Case 100
                    cmbFNeckDepth.Properties.Items.Clear()

                    If gbLoadStyle = False And udtSetting.FNeckDepth > 5 Or udtSetting.FNeckDepth < 3 Then
                        udtSetting.FNeckDepth = 3
                    End If

                    Select Case udtGlobal.iUnits
                        Case 0

                            ' Quarter steps 3 to 5, nine entries.
                            For dTemp = 3.0 To 5.0 Step 0.25
                                cmbFNeckDepth.Properties.Items.Add(dTemp)
                            Next
                            cmbFNeckDepth.Text = udtSetting.FNeckDepth.ToString

                        Case 1
                            For dTemp = 7 To 13 Step 0.6
                                cmbFNeckDepth.Properties.Items.Add(Math.Round(dTemp, udtGlobal.RoundUnits))
                            Next
                            cmbFNeckDepth.Text = Math.Round((udtSetting.FNeckDepth * udtGlobal.dUnits), udtGlobal.RoundUnits).ToString

                    End Select

                Case 15
                    ' Only the stored depth changes; the list and text are not rebuilt for this
                    ' neckline.
                    If gbLoadStyle = False Then udtSetting.FNeckDepth = 1

                Case 18
                    cmbFNeckDepth.Properties.Items.Clear()

                    ' A depth under 3 becomes 2 when not loading; for Sundress it is then
                    ' overwritten with 0 just below.
                    If gbLoadStyle = False And (udtSetting.FNeckDepth < 3) Then
                        udtSetting.FNeckDepth = 2
                    End If

                    Select Case udtStyleText.UStyle
                        Case "Sundress"
                            If gbLoadStyle = False Then udtSetting.FNeckDepth = 0

                            Select Case udtGlobal.iUnits
                                Case 0
                                    ' 0 to 8 in halves, seventeen entries.
                                    For dTemp = 0 To 8.0 Step 0.5
                                        cmbFNeckDepth.Properties.Items.Add(dTemp)
                                    Next
                                    cmbFNeckDepth.Text = udtSetting.FNeckDepth.ToString

                                Case 1
                                    ' 0 to 20 by 1.3, sixteen entries, the last 19.5.
                                    For dTemp = 0 To 20.0 Step 1.3
                                        cmbFNeckDepth.Properties.Items.Add(Math.Round(dTemp, udtGlobal.RoundUnits))
                                    Next
                                    cmbFNeckDepth.Text = Math.Round((udtSetting.FNeckDepth * udtGlobal.dUnits), udtGlobal.RoundUnits).ToString

                            End Select


                        Case Else

                            Select Case udtGlobal.iUnits
                                Case 0
                                    ' 0 to 2 in eighths, seventeen entries.
                                    For dTemp = 0 To 2 Step 0.125
                                        cmbFNeckDepth.Properties.Items.Add(dTemp)
                                    Next
                                    cmbFNeckDepth.Text = udtSetting.FNeckDepth.ToString

                                Case 1
                                    For dTemp = 0 To 5 Step 0.3
                                        cmbFNeckDepth.Properties.Items.Add(Math.Round(dTemp, udtGlobal.RoundUnits))
                                    Next
                                    cmbFNeckDepth.Text = Math.Round((udtSetting.FNeckDepth * udtGlobal.dUnits), udtGlobal.RoundUnits).ToString

                            End Select
                    End Select

                ' Necklines 6 and 16 leave both the setting and the list untouched.
                Case 6, 16

                Case 36, 39, 42, 58
                    cmbFNeckDepth.Properties.Items.Clear()

                    ' No gbLoadStyle guard: a depth under 2 or over half of udtMeas.Cf is set to 5
                    ' even for a loaded style. With Cf = 14 the accepted range is 2 to 7.
                    If udtSetting.FNeckDepth < 2 Or udtSetting.FNeckDepth > (udtMeas.Cf / 2) Then
                        udtSetting.FNeckDepth = 5
                    End If

                    Select Case udtGlobal.iUnits

                        Case 0
                            ' Whole steps from 2 to CInt(Cf - 3); Cf = 14 gives 2 through 11, ten
                            ' entries.
                            For dTemp = 2 To CInt(udtMeas.Cf - 3.0) Step 1.0
                                cmbFNeckDepth.Properties.Items.Add(dTemp)
                            Next
                            cmbFNeckDepth.Text = udtSetting.FNeckDepth.ToString

                        Case 1
                            ' The scaled list starts at 5 and steps by 3.
                            For dTemp = 5 To CInt((udtMeas.Cf - 3) * udtGlobal.dUnits) Step 3.0
                                cmbFNeckDepth.Properties.Items.Add(Math.Round(dTemp, udtGlobal.RoundUnits))
                            Next
                            cmbFNeckDepth.Text = Math.Round((udtSetting.FNeckDepth * udtGlobal.dUnits), udtGlobal.RoundUnits).ToString

                    End Select

                Case 45, 46
                    cmbFNeckDepth.Properties.Items.Clear()

                    ' Same rule as the previous group but with a floor of 4.
                    If udtSetting.FNeckDepth < 4 Or udtSetting.FNeckDepth > (udtMeas.Cf / 2) Then
                        udtSetting.FNeckDepth = 5
                    End If

                    Select Case udtGlobal.iUnits

                        Case 0
                            ' With Cf = 14 this gives 4 through 11, eight entries.
                            For dTemp = 4 To CInt(udtMeas.Cf - 3.0) Step 1.0
                                cmbFNeckDepth.Properties.Items.Add(dTemp)
                            Next
                            cmbFNeckDepth.Text = udtSetting.FNeckDepth.ToString

                        Case 1
                            For dTemp = 10 To CInt((udtMeas.Cf - 3) * udtGlobal.dUnits) Step 3.0
                                cmbFNeckDepth.Properties.Items.Add(Math.Round(dTemp, udtGlobal.RoundUnits))
                            Next
                            cmbFNeckDepth.Text = Math.Round((udtSetting.FNeckDepth * udtGlobal.dUnits), udtGlobal.RoundUnits).ToString

                    End Select

                Case Else
                    cmbFNeckDepth.Properties.Items.Clear()

                    ' Necklines not handled above are split by style name.
                    Select Case udtStyleText.UStyle

                        Case "17th Corset 2"
                            ' Only a value above 8 is pulled back to 4, and only when not loading.
                            If gbLoadStyle = False And udtSetting.FNeckDepth > 8 Then
                                udtSetting.FNeckDepth = 4
                            End If

                            Select Case udtGlobal.iUnits

                                Case 0
                                    ' Quarter steps 1 to 8, twenty-nine entries.
                                    For dTemp = 1.0 To 8.0 Step 0.25
                                        cmbFNeckDepth.Properties.Items.Add(dTemp)
                                    Next
                                    cmbFNeckDepth.Text = udtSetting.FNeckDepth.ToString

                                Case 1
                                    ' 2.3 to 20 by 0.6, thirty entries, the last about 19.7.
                                    For dTemp = 2.3 To 20 Step 0.6
                                        cmbFNeckDepth.Properties.Items.Add(Math.Round(dTemp, udtGlobal.RoundUnits))
                                    Next
                                    cmbFNeckDepth.Text = Math.Round((udtSetting.FNeckDepth * udtGlobal.dUnits), udtGlobal.RoundUnits).ToString

                            End Select

                        Case "Sundress"
                            ' Sundress gets 0 whenever no style is loading; a loaded depth is
                            ' kept.
                            If gbLoadStyle = False Then udtSetting.FNeckDepth = 0

                            Select Case udtGlobal.iUnits

                                Case 0
                                    ' 0 to 3 in halves, seven entries.
                                    For dTemp = 0 To 3.0 Step 0.5
                                        cmbFNeckDepth.Properties.Items.Add(dTemp)
                                    Next
                                    cmbFNeckDepth.Text = udtSetting.FNeckDepth.ToString

                                Case 1
                                    ' 0, 1.3 … 7.8, seven entries.
                                    For dTemp = 0 To 8 Step 1.3
                                        cmbFNeckDepth.Properties.Items.Add(Math.Round(dTemp, udtGlobal.RoundUnits))
                                    Next
                                    cmbFNeckDepth.Text = Math.Round((udtSetting.FNeckDepth * udtGlobal.dUnits), udtGlobal.RoundUnits).ToString

                            End Select

                        Case Else
                            ' Unguarded bound: a depth under 2 or over Cf - 1 becomes 5, whether
                            ' or not a style is loading.
                            If udtSetting.FNeckDepth < 2 Or udtSetting.FNeckDepth > (udtMeas.Cf - 1) Then
                                udtSetting.FNeckDepth = 5
                            End If

                            ' Runs after the bound check, so for Off Shoulder a depth set outside
                            ' a style load always ends at 3.
                            If udtStyleText.UStyle = "Off Shoulder" And gbLoadStyle = False Then udtSetting.FNeckDepth = 3

                            ' Length codes 1, 2 and 4 tighten the upper bound to half of Cf and
                            ' end the list at Cf - 2. Other lengths let the list reach past Cf by
                            ' half of udtSetting.HipDepth.
                            Select Case udtStyle.ULength
                                Case 1, 2, 4
                                    If udtSetting.FNeckDepth < 2 Or udtSetting.FNeckDepth > (udtMeas.Cf / 2) Then
                                        udtSetting.FNeckDepth = 5
                                    End If

                                    Select Case udtGlobal.iUnits

                                        Case 0
                                            ' With Cf = 14 this gives 1 through 12, twelve
                                            ' entries.
                                            For dTemp = 1 To CInt(udtMeas.Cf - 2) Step 1.0
                                                cmbFNeckDepth.Properties.Items.Add(dTemp)
                                            Next
                                            cmbFNeckDepth.Text = udtSetting.FNeckDepth.ToString

                                        Case 1
                                            For dTemp = 3 To CInt((udtMeas.Cf - 2) * udtGlobal.dUnits) Step 3.0
                                                cmbFNeckDepth.Properties.Items.Add(Math.Round(dTemp, udtGlobal.RoundUnits))
                                            Next
                                            cmbFNeckDepth.Text = Math.Round((udtSetting.FNeckDepth * udtGlobal.dUnits), udtGlobal.RoundUnits).ToString

                                    End Select

                                Case Else

                                    Select Case udtGlobal.iUnits

                                        Case 0
                                            ' HipDepth / 2 is computed before the addition: Cf =
                                            ' 14 with HipDepth 8 gives an end of 18 and eighteen
                                            ' entries.
                                            For dTemp = 1 To CInt(udtMeas.Cf + udtSetting.HipDepth / 2) Step 1.0
                                                cmbFNeckDepth.Properties.Items.Add(dTemp)
                                            Next
                                            cmbFNeckDepth.Text = udtSetting.FNeckDepth.ToString

                                        Case 1
                                            For dTemp = 3.0 To CInt((udtMeas.Cf + udtSetting.HipDepth / 2) * udtGlobal.dUnits) Step 3.0
                                                cmbFNeckDepth.Properties.Items.Add(Math.Round(dTemp, udtGlobal.RoundUnits))
                                            Next
                                            cmbFNeckDepth.Text = Math.Round((udtSetting.FNeckDepth * udtGlobal.dUnits), udtGlobal.RoundUnits).ToString

                                    End Select
                            End Select

                    End Select

            End Select

        Catch ex As Exception
            Dim strProcName As String = MethodBase.GetCurrentMethod.Name
            GeneralError(strProcName, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Refills the back neck depth list and corrects udtSetting.BNeckDepth for the current back
    ''' neckline. It follows the same pattern as the front neck method but does not call
    ''' ResetNeckShape. Necklines 8 and 4 leave the list as it was.
    ''' </summary>
    Friend Sub ChangeBackNeckDepth()
        Dim dTemp As Double

        Try

            Select Case udtStyle.BNeckline

                Case 8
                    ' Forces 1 when not loading; the list is not rebuilt.
                    If gbLoadStyle = False Then udtSetting.BNeckDepth = 1

                Case 1, 7, 11, 42, 43
                    cmbBNeckDepth.Properties.Items.Clear()

                    ' Only values above 1.5 go back to udtDefault.BNeckDepth; smaller values,
                    ' including negatives, are kept.
                    If gbLoadStyle = False And udtSetting.BNeckDepth > 1.5 Then
                        udtSetting.BNeckDepth = udtDefault.BNeckDepth
                    End If

                    Select Case udtGlobal.iUnits

                        Case 0
                            ' -0.5 to 2 in eighths, twenty-one entries, the same range the front
                            ' neck uses for its shallow styles.
                            For dTemp = -0.5 To 2 Step 0.125
                                cmbBNeckDepth.Properties.Items.Add(dTemp)
                            Next
                            cmbBNeckDepth.Text = udtSetting.BNeckDepth.ToString

                        Case 1
                            For dTemp = -1.2 To 5.1 Step 0.3
                                ' Snaps the floating-point sum near zero to an exact 0, as in the
                                ' front neck list.
                                If dTemp > -0.1 And dTemp < 0.1 Then dTemp = 0

                                cmbBNeckDepth.Properties.Items.Add(Math.Round(dTemp, udtGlobal.RoundUnits))
                            Next
                            cmbBNeckDepth.Text = Math.Round((udtSetting.BNeckDepth * udtGlobal.dUnits), udtGlobal.RoundUnits).ToString

                    End Select

                Case 37
                    cmbBNeckDepth.Properties.Items.Clear()

                    If gbLoadStyle = False And udtSetting.BNeckDepth > 8 Or udtSetting.BNeckDepth < 3 Then
                        udtSetting.BNeckDepth = 5
                    End If

                    Select Case udtGlobal.iUnits

                        Case 0
                            ' Quarter steps 3 to 8, twenty-one entries.
                            For dTemp = 3 To 8 Step 0.25
                                cmbBNeckDepth.Properties.Items.Add(dTemp)
                            Next
                            cmbBNeckDepth.Text = udtSetting.BNeckDepth.ToString

                        Case 1
                            For dTemp = 7 To 20 Step 0.6
                                cmbBNeckDepth.Properties.Items.Add(Math.Round(dTemp, udtGlobal.RoundUnits))
                            Next

                            cmbBNeckDepth.Text = Math.Round((udtSetting.BNeckDepth * udtGlobal.dUnits), udtGlobal.RoundUnits).ToString

                    End Select

                Case 35
                    cmbBNeckDepth.Properties.Items.Clear()

                    ' A value above 4 becomes 3 when not loading; nothing raises a low value.
                    If gbLoadStyle = False And udtSetting.BNeckDepth > 4 Then
                        udtSetting.BNeckDepth = 3
                    End If

                    Select Case udtGlobal.iUnits

                        Case 0
                            ' Quarter steps 2 to 4, nine entries.
                            For dTemp = 2 To 4.0 Step 0.25
                                cmbBNeckDepth.Properties.Items.Add(dTemp)
                            Next
                            cmbBNeckDepth.Text = udtSetting.BNeckDepth.ToString

                        Case 1
                            For dTemp = 5 To 10 Step 0.6
                                cmbBNeckDepth.Properties.Items.Add(Math.Round(dTemp, udtGlobal.RoundUnits))
                            Next
                            cmbBNeckDepth.Text = Math.Round((udtSetting.BNeckDepth * udtGlobal.dUnits), udtGlobal.RoundUnits).ToString

                    End Select

                Case 16
                    cmbBNeckDepth.Properties.Items.Clear()

                    ' A value above 1 becomes 0 when not loading.
                    If gbLoadStyle = False And udtSetting.BNeckDepth > 1 Then
                        udtSetting.BNeckDepth = 0
                    End If

                    Select Case udtGlobal.iUnits
                        Case 0
                            ' 0 to 1 in eighths, nine entries.
                            For dTemp = 0 To 1 Step 0.125
                                cmbBNeckDepth.Properties.Items.Add(dTemp)
                            Next
                            cmbBNeckDepth.Text = udtSetting.BNeckDepth.ToString

                        Case 1
                            For dTemp = 0 To 2.3 Step 0.3
                                cmbBNeckDepth.Properties.Items.Add(Math.Round(dTemp, udtGlobal.RoundUnits))
                            Next
                            cmbBNeckDepth.Text = Math.Round((udtSetting.BNeckDepth * udtGlobal.dUnits), udtGlobal.RoundUnits).ToString

                    End Select

                Case 44
                    cmbBNeckDepth.Properties.Items.Clear()

                    ' When not loading, the depth is set to udtMeas.Cb rounded by CInt, so Cb 16.5
                    ' gives 16. The list below is bounded by udtMeas.Cf instead.
                    If gbLoadStyle = False Then udtSetting.BNeckDepth = CInt(udtMeas.Cb)

                    Select Case udtGlobal.iUnits

                        Case 0
                            ' Whole steps from 6 to CInt(udtMeas.Cf); Cf = 14 gives nine entries.
                            For dTemp = 6 To CInt(udtMeas.Cf) Step 1.0
                                cmbBNeckDepth.Properties.Items.Add(dTemp)
                            Next
                            cmbBNeckDepth.Text = udtSetting.BNeckDepth.ToString

                        Case 1
                            For dTemp = 15 To CInt(udtMeas.Cf * udtGlobal.dUnits) Step 3
                                cmbBNeckDepth.Properties.Items.Add(Math.Round(dTemp, udtGlobal.RoundUnits))
                            Next

                            cmbBNeckDepth.Text = Math.Round((udtSetting.BNeckDepth * udtGlobal.dUnits), udtGlobal.RoundUnits).ToString

                    End Select

                ' Neckline 4 leaves both setting and list untouched.
                Case 4

                Case Else
                    cmbBNeckDepth.Properties.Items.Clear()

                    Select Case udtStyleText.UStyle

                        Case "17th Corset 2"
                            ' This style gets no correction; the stored depth is shown as it is.
                            Select Case udtGlobal.iUnits

                                Case 0
                                    For dTemp = 2.0 To 5.0 Step 0.25
                                        cmbBNeckDepth.Properties.Items.Add(dTemp)
                                    Next
                                    cmbBNeckDepth.Text = udtSetting.BNeckDepth.ToString

                                Case 1
                                    For dTemp = 5 To 10.0 Step 0.6
                                        cmbBNeckDepth.Properties.Items.Add(Math.Round(dTemp, udtGlobal.RoundUnits))
                                    Next
                                    cmbBNeckDepth.Text = Math.Round((udtSetting.BNeckDepth * udtGlobal.dUnits), udtGlobal.RoundUnits).ToString

                            End Select


                        Case "16th Late Corset"
                            Select Case udtGlobal.iUnits

                                Case 0
                                    ' The end is not rounded with CInt, so Cb = 15.7 lists 2 to
                                    ' 13.5 in half steps, twenty-four entries.
                                    For dTemp = 2 To udtMeas.Cb - 2 Step 0.5
                                        cmbBNeckDepth.Properties.Items.Add(dTemp)
                                    Next
                                    cmbBNeckDepth.Text = udtSetting.BNeckDepth.ToString

                                Case 1
                                    For dTemp = 5 To CInt((udtMeas.Cb - 2) * udtGlobal.dUnits) Step 1.3
                                        cmbBNeckDepth.Properties.Items.Add(Math.Round(dTemp, udtGlobal.RoundUnits))
                                    Next
                                    cmbBNeckDepth.Text = Math.Round((udtSetting.BNeckDepth * udtGlobal.dUnits), udtGlobal.RoundUnits).ToString

                            End Select

                        Case Else

                            ' A style name of Leotard or Bodysuit or a giGarmentType of Leotard is
                            ' enough on its own to take this branch.
                            If udtStyleText.UStyle = "Leotard" Or udtStyleText.UStyle = "Bodysuit" Or giGarmentType = enumGarmentType.Leotard Then
                                ' Unguarded: a depth under 2 or beyond Cb becomes 5, even for a
                                ' loaded style.
                                If udtSetting.BNeckDepth < 2 Or udtSetting.BNeckDepth > udtMeas.Cb Then
                                    udtSetting.BNeckDepth = 5
                                End If

                                Select Case udtGlobal.iUnits

                                    Case 0
                                        ' The end is Cb - 2 without CInt; Cb = 15 gives 1 to 13 in
                                        ' halves, twenty-five entries.
                                        For dTemp = 1 To (udtMeas.Cb - 2.0) Step 0.5
                                            cmbBNeckDepth.Properties.Items.Add(dTemp)
                                        Next
                                        cmbBNeckDepth.Text = udtSetting.BNeckDepth.ToString

                                    Case 1
                                        For dTemp = 2.3 To CInt((udtMeas.Cb - 2) * udtGlobal.dUnits) Step 1.3
                                            cmbBNeckDepth.Properties.Items.Add(Math.Round(dTemp, udtGlobal.RoundUnits))
                                        Next
                                        cmbBNeckDepth.Text = Math.Round((udtSetting.BNeckDepth * udtGlobal.dUnits), udtGlobal.RoundUnits).ToString

                                End Select
                            Else
                                ' A depth below 2 is always reset to 5; otherwise the reset
                                ' happens only when not loading. So outside a style load this
                                ' branch always leaves 5, and during a load only depths of 2 or
                                ' more survive.
                                If udtSetting.BNeckDepth < 2 Then

                                    udtSetting.BNeckDepth = 5
                                Else
                                    If gbLoadStyle = False Then udtSetting.BNeckDepth = 5

                                End If

                                Select Case udtGlobal.iUnits
                                    Case 0
                                        ' Ends at Cf + HipDepth / 2 without rounding; Cf = 14 and
                                        ' HipDepth = 7 give 1 to 17.5, thirty-four entries.
                                        For dTemp = 1 To (udtMeas.Cf + udtSetting.HipDepth / 2) Step 0.5
                                            cmbBNeckDepth.Properties.Items.Add(dTemp)
                                        Next
                                        cmbBNeckDepth.Text = udtSetting.BNeckDepth.ToString

                                    Case 1
                                        For dTemp = 2.3 To CInt((udtMeas.Cf + udtSetting.HipDepth / 2) * udtGlobal.dUnits) Step 1.3
                                            cmbBNeckDepth.Properties.Items.Add(Math.Round(dTemp, udtGlobal.RoundUnits))
                                        Next
                                        cmbBNeckDepth.Text = Math.Round((udtSetting.BNeckDepth * udtGlobal.dUnits), udtGlobal.RoundUnits).ToString

                                End Select
                            End If

                    End Select

            End Select
        Catch ex As Exception
            ' Reports the failure the same way as the other methods, with the name found by
            ' reflection.
            Dim strProcName As String = MethodBase.GetCurrentMethod.Name
            GeneralError(strProcName, ex)
        End Try
    End Sub
#End Region

End Module
