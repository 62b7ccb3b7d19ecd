''' <summary>
''' Each procedure clears one combo and refills it for the current unit system. Stored settings are
''' on the inch scale. Centimetre lists are built as their own ranges and do not match the inch
''' entries one for one. A stored value is multiplied by dUnits only to show it in centimetres.
''' </summary>
Module modChangeSettings
    Friend Sub ChangeCollarBand()
        cmbCollarBandWidth.Properties.Items.Clear()
        cmbCollarBandHeight.Properties.Items.Clear()
        Select Case udtStyle.CollarStyle
            Case 16, 17, 39
                ' CInt rounds to the nearest whole number, with halves going to the even number.
                ' For example, neck lengths 3.2 and 2.5 plus 1 give 6.7, which becomes 7. If this
                ' minimum is above 12, the inch width list stays empty.
                Dim iMinCB As Integer = CInt(gdBNeckLength + gdFNeckLength + 1)
                ' The width is kept between iMinCB and 12. Any value outside that range goes back
                ' to 10, even when 10 is below iMinCB.
                If udtSetting.CollarBandWidth < iMinCB Or udtSetting.CollarBandWidth > 12 Then
                    udtSetting.CollarBandWidth = 10 ' Default
                End If
                If udtSetting.CollarBandHeight < 10 Then
                    udtSetting.CollarBandHeight = 14 ' Default.
                End If
                Select Case udtGlobal.iUnits
                    Case 0 ' Inches
                        ' The end value is included when the steps reach it. For example, a
                        ' minimum of 7 gives 7, 7.5 and so on up to 12, which is 11 entries.
                        For i As Double = iMinCB To 12 Step 0.5
                            cmbCollarBandWidth.Properties.Items.Add(i)
                        Next
                        cmbCollarBandWidth.Text = udtSetting.CollarBandWidth.ToString
                    Case 1 ' centimeters
                        ' The centimetre minimum is rounded to a whole number, but the top stays
                        ' fixed at 30 whatever the inch limit is.
                        Dim dMinCB As Double = CInt(iMinCB * udtGlobal.dUnits)
                        For i As Double = dMinCB To 30 Step 1.3
                            cmbCollarBandWidth.Properties.Items.Add(Math.Round(i, udtGlobal.RoundUnits))
                        Next
                        cmbCollarBandWidth.Text = Math.Round(udtSetting.CollarBandWidth * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
                End Select
                Select Case udtGlobal.iUnits
                    Case 0 ' Inches
                        For i As Double = 10 To 16 Step 0.5
                            cmbCollarBandHeight.Properties.Items.Add(i)
                        Next
                        cmbCollarBandHeight.Text = udtSetting.CollarBandHeight.ToString
                    Case 1 ' centimeters
                        For i As Double = 25 To 40 Step 1.3
                            cmbCollarBandHeight.Properties.Items.Add(Math.Round(i, udtGlobal.RoundUnits))
                        Next
                        cmbCollarBandHeight.Text = Math.Round(udtSetting.CollarBandHeight * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
                End Select
            Case Else ' Kimono, V-Neck, Wrap-around, Envelope, Sweetheart, or straight-bound
                ' Only values above the small range are pulled down. Values already below it are
                ' kept.
                If udtSetting.CollarBandWidth > 2 Then udtSetting.CollarBandWidth = 1
                If udtSetting.CollarBandHeight > 1 Then udtSetting.CollarBandHeight = 0.5
                Select Case udtGlobal.iUnits
                    Case 0 ' Inches
                        For i As Double = 0.5 To 2 Step 0.125
                            cmbCollarBandWidth.Properties.Items.Add(i)
                        Next
                        cmbCollarBandWidth.Text = udtSetting.CollarBandWidth.ToString
                    Case 1 ' centimeters
                        ' Double steps stop at the last value not past the end. Here that gives
                        ' 1.3, 1.9, 2.5, 3.1, 3.7, 4.3 and 4.9, which is 7 entries.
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
                        For i As Double = 0 To 2.3 Step 0.3
                            cmbCollarBandHeight.Properties.Items.Add(Math.Round(i, udtGlobal.RoundUnits))
                        Next
                        cmbCollarBandHeight.Text = Math.Round(udtSetting.CollarBandHeight * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
                End Select
        End Select
    End Sub

    Friend Sub ChangeCollarWidth()
        Try
            cmbCollar.Properties.Items.Clear()
            Select Case udtStyle.FNeckline
                Case 21 ' Tunic
                    Select Case udtGlobal.iUnits
                        Case 0 ' Inches
                            For i As Double = 1 To 2 Step 0.5
                                cmbCollar.Properties.Items.Add(i)
                            Next
                            cmbCollar.Text = udtSetting.CollarWidth.ToString ' probably never used
                        Case 1 ' centimeters
                            ' With 1.3 steps this gives only 2.4, 3.7 and 5.0. The 5.1 end is
                            ' never reached.
                            For i As Double = 2.4 To 5.1 Step 1.3
                                cmbCollar.Properties.Items.Add(Math.Round(i, udtGlobal.RoundUnits))
                            Next
                            cmbCollar.Text = Math.Round(udtSetting.CollarWidth * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
                    End Select
                    udtSetting.CollarWidth = 1
                Case Else
                    Select Case udtStyle.CollarStyle
                        Case 19, 20
                            ' Shirt collar
                            If udtSetting.CollarWidth < 4 Or udtSetting.CollarWidth > 12 Then
                                udtSetting.CollarWidth = 6
                            End If
                            Select Case udtGlobal.iUnits
                                Case 0 ' Inches
                                    For i As Double = 4 To 12 Step 0.5
                                        cmbCollar.Properties.Items.Add(i)
                                    Next
                                    cmbCollar.Text = udtSetting.CollarWidth.ToString
                                Case 1 ' centimeters
                                    For i As Double = 10 To 30 Step 1.3
                                        cmbCollar.Properties.Items.Add(Math.Round(i, udtGlobal.RoundUnits))
                                    Next
                                    cmbCollar.Text = Math.Round(udtSetting.CollarWidth * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
                            End Select
                        Case Else ' Peter Pan? (12), Clyde (14), sailor (15), tubular (18)
                            ' Only an upper limit applies here. Widths of 5 or less are kept as
                            ' they are.
                            If udtSetting.CollarWidth > 5 Then udtSetting.CollarWidth = 2
                            Select Case udtGlobal.iUnits
                                Case 0 ' Inches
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
            Dim ProcedureName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(ProcedureName, ex)
        End Try
    End Sub

    ''' <summary>
    ''' iLength picks the list: 1 is body, 2 is torso, 3 is pants, and any other value is back or
    ''' front length. FinLength holds only the part beyond Cb. The combo lists and shows the full
    ''' length, Cb + FinLength.
    ''' </summary>
    Friend Sub ChangeFinishedLength(ByVal iLength As Integer)
        Try
            cmbLength.Properties.Items.Clear()
            Select Case iLength
                Case 1 ' Body or Torso Length

                    Dim iMin As Integer
                    Dim iMax As Integer
                    Dim iMinB As Integer
                    Dim iMaxB As Integer
                    Select Case udtGlobal.iUnits
                        Case 0 ' Inches
                            ' For example, Cb 16 and HipDepth 8 give 16 + 2.67, which rounds to
                            ' 19. KneeDepth 22 gives a top of 16 + 18 = 34, so the list runs 19 to
                            ' 34.
                            iMin = CInt(CInt(udtMeas.Cb) + udtSetting.HipDepth / 3)
                            iMax = CInt(udtMeas.Cb) + CInt(udtSetting.KneeDepth - 4) ' foundation can be longer than regular
                            For i As Integer = iMin To iMax
                                cmbLength.Properties.Items.Add(i)
                            Next

                        Case 1 ' centimeters
                            iMinB = CInt((udtMeas.Cb + udtSetting.HipDepth / 3) * udtGlobal.dUnits)
                            iMaxB = CInt((udtMeas.Cb + (udtSetting.KneeDepth - 4)) * udtGlobal.dUnits)
                            For i As Integer = iMinB To iMaxB Step 3
                                cmbLength.Properties.Items.Add(i)
                            Next
                    End Select
                    ' A stored length past the list top is pulled to KneeDepth - 5, one unit under
                    ' the top.
                    If CInt(udtMeas.Cb + udtSetting.FinLength) > CInt((udtMeas.Cb + (udtSetting.KneeDepth - 4))) Then
                        udtSetting.FinLength = CInt((udtSetting.KneeDepth - 5))
                    End If

                    ' This runs after the clamp above and replaces FinLength with HipDepth unless
                    ' a style is loading. So the clamp only matters while loading a style, or when
                    ' FinLength is 0.
                    If gbLoadStyle = False Or udtSetting.FinLength = 0 Then
                        udtSetting.FinLength = CInt(udtSetting.HipDepth)
                    End If
                    cmbLength.Text = CInt((udtMeas.Cb + udtSetting.FinLength) * udtGlobal.dUnits).ToString
                    ' gbLengthChanged is set False here and in the back/front case, and True for
                    ' torso and pants lengths.
                    gbLengthChanged = False

                Case 2 ' Torso Length
                    Dim iMin As Integer
                    Dim iMax As Integer
                    Select Case udtGlobal.iUnits
                        Case 0 ' Inches
                            iMin = CInt(udtMeas.Cb)
                            ' The torso list runs only from Cb to Cb + 4.
                            iMax = CInt(udtMeas.Cb + 4)
                            For i As Integer = iMin To iMax
                                cmbLength.Properties.Items.Add(i)
                            Next
                        Case 1 ' centimeters
                            iMin = CInt(udtMeas.Cb * udtGlobal.dUnits)
                            iMax = CInt((udtMeas.Cb + 4) * udtGlobal.dUnits)
                            For i As Integer = iMin To iMax Step 3
                                cmbLength.Properties.Items.Add(i)
                            Next
                    End Select
                    ' Outside a style load the offset is 0, so the combo shows Cb itself.
                    If gbLoadStyle = False Then udtSetting.FinLength = 0
                    cmbLength.Text = CInt((udtMeas.Cb + udtSetting.FinLength) * udtGlobal.dUnits).ToString
                    gbLengthChanged = True

                Case 3 ' Pants Length
                    Dim iMin As Integer
                    Dim iMax As Integer
                    Select Case udtGlobal.iUnits
                        Case 0 ' Inches
                            iMin = CInt(udtMeas.Cb + (udtSetting.KneeDepth - 3)) ' foundation will be longer than regular
                            iMax = CInt(udtMeas.Cb + gdSideseam)
                            For i As Integer = iMin To iMax
                                cmbLength.Properties.Items.Add(i)
                            Next
                        Case 1 ' centimeters
                            iMin = CInt((udtMeas.Cb + (udtSetting.KneeDepth - 3)) * udtGlobal.dUnits)
                            iMax = CInt((udtMeas.Cb + gdSideseam) * udtGlobal.dUnits)
                            ' This case steps by whole centimetres, while the other length cases
                            ' step by 3.
                            For i As Integer = iMin To iMax
                                cmbLength.Properties.Items.Add(i)
                            Next
                    End Select
                    If gbLoadStyle = False Then
                        udtSetting.FinLength = CInt(udtSetting.KneeDepth)
                    End If
                    cmbLength.Text = CInt((udtMeas.Cb + udtSetting.FinLength) * udtGlobal.dUnits).ToString
                    gbLengthChanged = True
                Case Else ' Back or Front Length.
                    Dim iMin As Integer
                    Dim iMax As Integer
                    Dim iMinB As Integer
                    Dim iMaxB As Integer

                    Select Case udtGlobal.iUnits
                        Case 0 ' Inches
                            ' For example, Cb 16 and HipDepth 8 give 16 + 4 = 20. With gdSideseam
                            ' 40 the top is 60.
                            iMin = CInt(udtMeas.Cb) + CInt(udtSetting.HipDepth / 2)
                            iMax = CInt(udtMeas.Cb + gdSideseam + 4) ' foundation
                            For i As Integer = iMin To iMax
                                cmbLength.Properties.Items.Add(i)
                            Next
                        Case 1 ' centimeters
                            iMinB = CInt((udtMeas.Cb + udtSetting.HipDepth / 2) * udtGlobal.dUnits)
                            iMaxB = CInt(((udtMeas.Cb + (gdSideseam + 4)) * udtGlobal.dUnits))
                            For i As Integer = iMinB To iMaxB Step 3
                                cmbLength.Properties.Items.Add(i)
                            Next
                    End Select
                    ' A stored length of 0 is also replaced, even while a style is loading.
                    If gbLoadStyle = False Or udtSetting.FinLength = 0 Then
                        udtSetting.FinLength = CInt(udtSetting.KneeDepth)
                    End If
                    cmbLength.Text = CInt((udtMeas.Cb + udtSetting.FinLength) * udtGlobal.dUnits).ToString
                    gbLengthChanged = False
            End Select
        Catch ex As Exception
            Dim ProcedureName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(ProcedureName, ex)
        End Try
    End Sub

    Friend Sub ChangeSleeveLength()
        Try
            cmbSleeveLength.Properties.Items.Clear()
            Select Case udtStyle.SleeveStyle
                Case 40
                    ' Only a value below the list minimum is replaced. Values above the top are
                    ' kept as they are.
                    If udtSetting.SleeveLength < CInt(gdShWrist - 8) Then udtSetting.SleeveLength = udtDefault.SleeveWristLen
                    Select Case udtGlobal.iUnits
                        Case 0 ' Inches
                            ' For example, gdShWrist 23.4 gives CInt(15.4) = 15 up to CInt(20.4) =
                            ' 20 in half steps, which is 11 entries.
                            For i As Double = CInt(gdShWrist - 8) To CInt(gdShWrist - 3) Step 0.5 ' - 8 in the Cal, - 7.5 for minimal
                                cmbSleeveLength.Properties.Items.Add(i)
                            Next
                            cmbSleeveLength.Text = udtSetting.SleeveLength.ToString
                        Case 1 ' centimeters
                            For i As Double = CInt((gdShWrist - 8) * udtGlobal.dUnits) To CInt((gdShWrist - 3) * udtGlobal.dUnits) Step 1.3
                                cmbSleeveLength.Properties.Items.Add(Math.Round(i, udtGlobal.RoundUnits))
                            Next
                            cmbSleeveLength.Text = Math.Round(udtSetting.SleeveLength * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
                    End Select
                Case Else
                    Select Case udtGlobal.iUnits
                        Case 0 ' Inches
                            ' Other sleeve styles get no range check on the stored length, so the
                            ' text can show a value that is not in the list.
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
    ''' Only iHem 1 (flared) and 2 (fitted) fill the list. Any other value leaves the combo empty
    ''' after the Clear.
    ''' </summary>
    Friend Sub ChangeSleeveHem(ByVal iHem As Integer)
        Try
            cmbSleeveHemCir.Properties.Items.Clear()
            Select Case iHem
                Case 1 ' Flared 
                    Select Case udtGlobal.iUnits
                        Case 0 ' Inches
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
                    ' A fitted hem is never stored smaller than the rounded bicep. The list still
                    ' starts at 4, below that floor.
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

    Friend Sub ChangeFinishedPantLength()
        Try
            ' This returns before Clear, so the call does nothing when the combo does not exist.
            If cmbLength Is Nothing Then Exit Sub
            cmbLength.Properties.Items.Clear()
            Dim dMin, dMax As Double
            Select Case udtStyleText.LStyle
                Case "Pegged" ' Pencil, Straight, Bell, Bootleg, Jeans, Pedal Pushers, City CLites(Culottes)
                    ' Pants Length
                    ' Calculate current maximum based on inseam length.
                    If udtSetting.PantsFinLength < CInt(udtSetting.KneeDepth) Then
                        udtSetting.PantsFinLength = giInseam
                    End If
                    Select Case udtGlobal.iUnits
                        Case 0 ' Inches
                            dMin = CInt(udtSetting.KneeDepth)
                            dMax = giInseam + 4
                            For i As Double = dMin To dMax
                                cmbLength.Properties.Items.Add(i)
                            Next
                            cmbLength.Text = udtSetting.PantsFinLength.ToString
                        Case 1 ' centimeters
                            dMin = CInt(udtSetting.KneeDepth * udtGlobal.dUnits)
                            dMax = CInt((giInseam + 4) * udtGlobal.dUnits)
                            ' No Step is given, so the centimetre list goes in whole centimetres.
                            For i As Double = dMin To dMax
                                cmbLength.Properties.Items.Add(Math.Round(i, udtGlobal.RoundUnits))
                            Next
                            ' The centimetre text is rounded to a whole number, while the list
                            ' items are rounded to RoundUnits places.
                            cmbLength.Text = CInt(udtSetting.PantsFinLength * udtGlobal.dUnits).ToString
                    End Select
                Case Else
                    ' For example, HipCir 40 and HipEase 2 give 42 / 4 = 10.5, which is multiplied
                    ' by gdFCrotch and then rounded to give the list start.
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

    Friend Sub ChangeFrontNeckDepth()
        Try
            Select Case udtStyle.FNeckline
                ' Only these three necklines skip ResetNeckShape. Every other neckline calls it
                ' first, before its depth range is set below.
                Case 5, 6, 35 ' Straight (No Yoke), Contour, Off the shoulder
                Case Else ' Everything else
                    AllFormSettings.ResetNeckShape()
            End Select
            Select Case udtStyle.FNeckline ' Calculate the max and min based on the previous settings.
                Case 21 ' Tunic neck
                    ' This case and the one below set only the value. The combo list and its text
                    ' are left as they were.
                    If gbLoadStyle = False Then udtSetting.FNeckDepth = 1
                Case 24, 25 ' V-Neck with Wood Burst
                    cmbFNeckDepth.Properties.Items.Clear()
                    Select Case udtGlobal.iUnits
                        Case 0 ' Inches
                            For i As Double = 1 To 4 Step 0.125
                                cmbFNeckDepth.Properties.Items.Add(i)
                            Next
                        Case 1 ' centimeters
                            For i As Double = 2.5 To 10 Step 0.25
                                cmbFNeckDepth.Properties.Items.Add(i)
                            Next
                    End Select
                    ' Depths above 4 go back to 1 unless a style is loading. The combo text is not
                    ' set in this case.
                    If gbLoadStyle = False And udtSetting.FNeckDepth > 4 Then
                        udtSetting.FNeckDepth = 1
                    End If

                Case 37 ' manual 1/2 style neck
                    cmbFNeckDepth.Properties.Items.Clear()
                    ' notch depth is handled elsewhere.
                    Dim dMax As Double = CInt((udtMeas.Cf - 3) * udtGlobal.dUnits)
                    ' The top is in the current unit system, but there is no branch by unit, so
                    ' the same whole-number list starts at 4 in both systems.
                    For i As Double = 4 To dMax
                        cmbFNeckDepth.Properties.Items.Add(i)
                    Next
                    If udtSetting.FNeckDepth < 4 Or udtSetting.FNeckDepth > udtMeas.Cf / 2 Then ' Cf is a bust measurement. The back neck depth is normally 
                        udtSetting.FNeckDepth = 5 ' calculated as half the bust. As a front neck
                        ' depth, 1 cannot be greater than the bust. 5 is a reasonable default for a smaller bust.
                    End If
                Case 1, 30, 33 ' Bateau(Jewel), Scoop, Square
                    cmbFNeckDepth.Properties.Items.Clear()
                    ' Only depths above 2 are reset. A loaded style keeps its value.
                    If gbLoadStyle = False And udtSetting.FNeckDepth > 2 Then 'Reset the neck depth - unless the key pressed is to load the style.
                        udtSetting.FNeckDepth = udtDefault.FNeckDepth
                    End If
                    Select Case udtGlobal.iUnits
                        Case 0 ' Inches
                            For i As Double = -0.5 To 2 Step 0.125
                                cmbFNeckDepth.Properties.Items.Add(i)
                            Next
                            cmbFNeckDepth.Text = udtSetting.FNeckDepth.ToString
                        Case 1 ' centimeters
                            For i As Double = -1.2 To 5.1 Step 0.3
                                ' Repeated 0.3 steps can land a hair off zero instead of on it, so
                                ' the value is snapped to exactly 0 so the list holds a true 0.
                                ' Later entries then count on from that 0.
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
                            For i As Double = 0 To 1.0 Step 0.125
                                cmbFNeckDepth.Properties.Items.Add(i)
                            Next
                        Case 1 ' centimeters
                            cmbFNeckDepth.Properties.Items.Clear()
                            For i As Double = 0 To 2.5 Step 0.25
                                cmbFNeckDepth.Properties.Items.Add(i)
                            Next
                    End Select
                    ' Depths above 1 are reset to 0 unless a style is loading.
                    If gbLoadStyle = False And udtSetting.FNeckDepth > 1 Then
                        udtSetting.FNeckDepth = 0
                    End If
                Case 11, 12 ' Shirt, Dress with waist raised, Bell.
                    ' The maximum depth for the shirt-dress depends upon the waist depth.
                    cmbFNeckDepth.Properties.Items.Clear()
                    Dim dMax As Double
                    ' These limits and resets apply even while a style is loading, unlike most
                    ' other neckline cases.
                    Select Case udtStyle.ULength ' So, the neckdepth combobox changes with the ushape and style, which
                        ' is the function of the next again lines of code.
                        Case 1 ' Standard
                            ' For example, Cf 17 gives a top of 16, and an out-of-range depth
                            ' becomes 15.
                            dMax = CInt(udtMeas.Cf - 1)
                            If udtSetting.FNeckDepth < 4 Or udtSetting.FNeckDepth > dMax Then
                                udtSetting.FNeckDepth = dMax - 1
                            End If
                        Case 2, 3 ' Raised Waistline and Empire
                            ' For example, Cf 17 with RaiseWaist 3 gives a top of 14, and an
                            ' out-of-range depth becomes 13.
                            dMax = CInt(udtMeas.Cf - udtSetting.RaiseWaist)
                            If udtSetting.FNeckDepth < 4 Or udtSetting.FNeckDepth > dMax Then
                                udtSetting.FNeckDepth = dMax - 1
                            End If
                        Case Else
                            Select Case udtStyleText.UStyle
                                Case "Peplum", "Cropped", "Crop Top", "Formal Vest", "Box", "Classic Vest"
                                    dMax = udtMeas.Cf - 1
                                    If udtSetting.FNeckDepth < 4 Or udtSetting.FNeckDepth > dMax Then
                                        udtSetting.FNeckDepth = dMax - 1
                                    End If
                                Case Else
                                    ' This top is not rounded, so the inch list stops at the last
                                    ' half step under it, and out-of-range depths become Cf.
                                    dMax = (udtMeas.Cf + udtSetting.HipDepth / 2)
                                    If udtSetting.FNeckDepth < 4 Or udtSetting.FNeckDepth > dMax Then
                                        udtSetting.FNeckDepth = udtMeas.Cf
                                    End If
                            End Select
                    End Select
                    Select Case udtGlobal.iUnits
                        Case 0 ' Inches
                            For i As Double = 4 To dMax Step 0.5
                                cmbFNeckDepth.Properties.Items.Add(i)
                            Next
                            cmbFNeckDepth.Text = udtSetting.FNeckDepth.ToString
                        Case 1 ' centimeters
                            Dim dMaxB As Double = CInt(dMax * udtGlobal.dUnits)
                            For i As Double = 10 To dMaxB Step 1.3
                                cmbFNeckDepth.Properties.Items.Add(Math.Round(i, udtGlobal.RoundUnits))
                            Next
                            cmbFNeckDepth.Text = Math.Round(udtSetting.FNeckDepth * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
                    End Select
                ' Halter and boat necks leave the list and value unchanged.
                Case 4, 7 ' Halter Neck, Boat Neck
                Case Else
                    cmbFNeckDepth.Properties.Items.Clear()
                    Select Case udtStyleText.UStyle
                        Case "Sundress"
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
                                    For i As Double = 0 To 8 Step 1.3
                                        cmbFNeckDepth.Properties.Items.Add(Math.Round(i, udtGlobal.RoundUnits))
                                    Next
                                    cmbFNeckDepth.Text = Math.Round(udtSetting.FNeckDepth * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
                            End Select
                        Case "Flounced"
                            ' For example, Cf 17 and RaiseWaist 3 give a top of 14. A deeper
                            ' stored value is halved to CInt(7) = 7. Otherwise the depth is 3
                            ' unless a style is loading.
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
                                    For i As Double = 3 To CInt((udtMeas.Cf - udtSetting.RaiseWaist) * udtGlobal.dUnits) Step 3
                                        cmbFNeckDepth.Properties.Items.Add(i)
                                    Next
                                    cmbFNeckDepth.Text = Math.Round(udtSetting.FNeckDepth * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
                            End Select
                        Case Else
                            If gbLoadStyle = False Then
                                ' For example, Cf 17 gives 5.67, which rounds to 6.
                                udtSetting.FNeckDepth = CInt(udtMeas.Cf / 3)
                            End If
                            Select Case udtGlobal.iUnits
                                Case 0 ' Inches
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

    Friend Sub ChangeBackNeckDepth()
        Try
            ' Back necklines follow the front pattern: the value is set only for a pointed yoke,
            ' and a strapless neck changes nothing.
            Select Case udtStyle.BNeckline
                Case 17 ' Pointed Yoke
                    If gbLoadStyle = False Then
                        udtSetting.BNeckDepth = 1
                    End If
                Case 1, 10, 11 ' Jewel, Boat Neck
                    cmbBNeckDepth.Properties.Items.Clear()
                    Select Case udtGlobal.iUnits ' Metric max is 5 - in inches, this is 2 "
                        Case 0 ' Inches
                            For i As Double = -0.5 To 2 Step 0.125
                                cmbBNeckDepth.Properties.Items.Add(i)
                            Next
                        Case 1 ' centimeters
                            For i As Double = -1.5 To 5 Step 0.25
                                cmbBNeckDepth.Properties.Items.Add(i)
                            Next
                    End Select
                    ' Depths above 1.5 go back to the default unless a style is loading. The combo
                    ' text is not set here.
                    If gbLoadStyle = False And udtSetting.BNeckDepth > 1.5 Then
                        udtSetting.BNeckDepth = udtDefault.BNeckDepth
                    End If
                Case 4 'Strapless "
                Case Else
                    Select Case udtStyleText.UStyle
                        Case "Flounced"
                            ' For example, Cf 17 and RaiseWaist 3 give a limit of 13. A deeper
                            ' stored value becomes CInt(7) = 7.
                            If udtSetting.BNeckDepth > CInt(udtMeas.Cf - (udtSetting.RaiseWaist + 1)) Then
                                udtSetting.BNeckDepth = CInt((udtMeas.Cf - udtSetting.RaiseWaist) / 2)
                            Else
                                If gbLoadStyle = False Then
                                    udtSetting.BNeckDepth = 3
                                End If
                            End If
                            Select Case udtGlobal.iUnits
                                Case 0 ' Inches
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
                                udtSetting.BNeckDepth = 5
                            End If
                            Select Case udtGlobal.iUnits
                                Case 0 ' Inches
                                    ' This range uses Cb, while the flounced range above uses Cf.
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

    Friend Sub ChangeRaiseWaistline()
        If cmbRaiseWaist Is Nothing Then
            Exit Sub
        End If
        cmbRaiseWaist.Properties.Items.Clear()
        Dim dMin, dMax As Double
        ' Any other waist length leaves the combo empty after the Clear.
        Select Case udtStyle.ULength
            Case 2, 3 ' Raised waistline or Empire
                ' This equals Cf - DartPtVert - 0.25, rounded. For example, Cf 17 and DartPtVert
                ' 10 give 6.75, which becomes 7.
                dMax = CInt(udtMeas.Cf + 2.75 - udtSetting.DartPtVert - 3)
                If udtSetting.RaiseWaist > dMax Then udtSetting.RaiseWaist = dMax
                ' After these two checks RaiseWaist is above 0 and at most dMax. A zero or
                ' negative value goes to the highest allowed raise.
                If udtSetting.RaiseWaist <= 0 Then
                    udtSetting.RaiseWaist = dMax
                End If
                Select Case udtGlobal.iUnits
                    Case 0 ' Inches
                        dMin = dMax
                        For i As Double = 1 To dMin Step 0.25
                            cmbRaiseWaist.Properties.Items.Add(i)
                        Next
                        cmbRaiseWaist.Text = udtSetting.RaiseWaist.ToString
                    Case 1 ' centimeters
                        ' dMax is converted only after the clamp above, so the clamp compares inch
                        ' values.
                        dMax = CInt(dMax * udtGlobal.dUnits)
                        For i As Double = 2.3 To dMax Step 0.6
                            cmbRaiseWaist.Properties.Items.Add(i)
                        Next
                        cmbRaiseWaist.Text = Math.Round(udtSetting.RaiseWaist * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
                End Select
            Case 4 ' Hip-Hugger - Lower than hips - a negative raised waist 
                ' The raise is forced to 0 every time, even while a style is loading.
                udtSetting.RaiseWaist = 0
                ' For example, HipDepth 8 gives a list top of 6, so the inch list runs -2 to 6 in
                ' half steps.
                dMax = CInt(udtSetting.HipDepth - 2) ' assume waist is 2 inches narrower than hip - does not have its own measurement,
                ' but the drop from the hips can be determined by one half the difference between hip & waist measurements
                Select Case udtGlobal.iUnits
                    Case 0 ' Inches
                        dMin = -2
                        For i As Double = dMin To dMax Step 0.5
                            cmbRaiseWaist.Properties.Items.Add(i)
                        Next
                        cmbRaiseWaist.Text = udtSetting.RaiseWaist.ToString
                    Case 1 ' centimeters
                        dMax = Math.Round(dMax * udtGlobal.dUnits, udtGlobal.RoundUnits)
                        dMin = -5
                        For i As Double = dMin To dMax Step 1.3
                            If (i > -0.1) And (i < 0.1) Then i = 0
                            cmbRaiseWaist.Properties.Items.Add(i)
                        Next
                        cmbRaiseWaist.Text = Math.Round(udtSetting.RaiseWaist * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
                End Select
        End Select
    End Sub

    Friend Sub ChangeSloperEaseComboBoxes()
        ' Other styles leave the waist-ease combo untouched, without even a Clear. The stored ease
        ' is never range-checked here.
        Select Case udtStyleText.UStyle
            Case "Fitting Top", "Fitting Leotard"
                cmbWaistEase.Properties.Items.Clear()
                Select Case udtGlobal.iUnits
                    Case 0 ' Inches
                        For i As Double = 0.25 To 1 Step 0.25
                            cmbWaistEase.Properties.Items.Add(i)
                        Next
                        cmbWaistEase.Text = udtSetting.WaistEase.ToString
                    Case 1 ' centimeters
                        For i As Double = 0.5 To 2.5 Step 0.5
                            cmbWaistEase.Properties.Items.Add(i)
                        Next
                        cmbWaistEase.Text = Math.Round(udtSetting.WaistEase * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
                End Select
            Case "Fitting Skirt", "Fitting Pants"
                cmbWaistEase.Properties.Items.Clear()
                Select Case udtGlobal.iUnits
                    Case 0 ' Inches
                        For i As Double = 0 To 1 Step 0.25
                            cmbWaistEase.Properties.Items.Add(i)
                        Next
                        cmbWaistEase.Text = udtSetting.WaistEase.ToString
                    Case 1 ' centimeters
                        For i As Double = 0 To 2.5 Step 0.5
                            cmbWaistEase.Properties.Items.Add(i)
                        Next
                        cmbWaistEase.Text = Math.Round(udtSetting.WaistEase * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
                End Select
        End Select
    End Sub

    Friend Sub ChangeNotchDepth()
        Dim dMinB, dMaxB As Double

        ' The notch can reach half of Cf only when the neck is deeper than that. Otherwise it must
        ' stay 4 above the neck depth. For example, Cf 17 with depth 10 gives CInt(8.5) = 8, and
        ' depth 7 gives 3.
        If udtSetting.FNeckDepth > udtMeas.Cf / 2 Then
            dMaxB = CInt(udtMeas.Cf / 2)
        Else
            ' A neck depth under 5 gives a top below 1, which leaves the inch list empty.
            dMaxB = CInt(udtSetting.FNeckDepth - 4)
        End If
        ' A notch past the limit goes back to 1. The limit is checked in inches, before the
        ' centimetre conversion below.
        If udtSetting.NotchDepth > dMaxB Then udtSetting.NotchDepth = 1
        cmbNotchDepth.Properties.Items.Clear()
        Select Case udtGlobal.iUnits
            Case 0 ' Inches
                dMinB = 1
                For i As Double = dMinB To dMaxB Step 0.25
                    cmbNotchDepth.Properties.Items.Add(i)
                Next
                cmbNotchDepth.Text = udtSetting.NotchDepth.ToString
            Case 1 ' centimeters
                dMaxB = Math.Round(dMaxB * udtGlobal.dUnits, udtGlobal.RoundUnits)
                For i As Double = 2.3 To dMaxB Step 0.6
                    cmbNotchDepth.Properties.Items.Add(i)
                Next
                cmbNotchDepth.Text = Math.Round(udtSetting.NotchDepth * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
        End Select
    End Sub

    Friend Sub ChangeFrontYokeDepth()
        If cmbFYokeDepth Is Nothing Then Exit Sub
        cmbFYokeDepth.Properties.Items.Clear()
        ' Only yoke seam 5 lets the depth grow with Cf. All other seams use a fixed 2 to 5 inch
        ' range. The stored depth is never clamped.
        Select Case udtStyle.YokeSeam
            Case 5 ' Yoke
                Select Case udtGlobal.iUnits
                    Case 0 ' Inches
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
                        For i As Double = 5 To 13 Step 1.3
                            cmbFYokeDepth.Properties.Items.Add(i)
                        Next
                        cmbFYokeDepth.Text = Math.Round(udtSetting.FYokeDepth * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
                End Select
        End Select
    End Sub
End Module
