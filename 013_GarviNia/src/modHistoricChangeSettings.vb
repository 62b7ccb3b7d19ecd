''' <summary>
''' Rebuilds the choice lists of the bodice length, skirt length and front and back neck depth combo
''' boxes for historic styles, and picks the armhole and sleeve types from the shoulder length. Each
''' method branches on the current style name or neckline number and fills its combo from
''' measurements in udtMeas and settings in udtSetting. Values are scaled by udtGlobal.dUnits,
''' always for some lists and only when udtGlobal.iUnits is 1 for others, and defaults are written
''' back into udtSetting where a style needs them. gbLoadStyle decides whether a stored setting is
''' kept or replaced, and several methods set gbLengthChanged. Every method traps exceptions and
''' passes its own name with the exception to GeneralError instead of rethrowing.
''' </summary>
Module modHistoricChangeSettings

    ''' <summary>
    ''' Fills cmbBodiceLength with whole-number lengths for the current style, with both bounds
    ''' multiplied by udtGlobal.dUnits. The Integer loop bounds are rounded from Doubles: Partlet
    ''' with udtMeas.Cb = 15 and dUnits = 1 runs from 11.25, rounded to 11, up to 15, giving five
    ''' items.
    ''' </summary>
    Friend Sub ChangeHistoricFinishedLength()
        Try
            ' Cleared first so that each call replaces the list rather than adding to it.
            cmbBodiceLength.Properties.Items.Clear()
            Select Case udtStyleText.UStyle
                Case "Partlet", "Gathered Partlet", "Sleeveless Partlet"
                    For i As Integer = udtMeas.Cb * 0.75 * udtGlobal.dUnits To udtMeas.Cb * udtGlobal.dUnits
                        cmbBodiceLength.Properties.Items.Add(CInt(i))
                    Next
                    ' Partlet styles overwrite the stored finish length with three quarters of
                    ' udtMeas.Cb rounded to whole, so Cb = 15 gives CInt(11.25) = 11. With dUnits
                    ' 1 the shown text then equals the first list item.
                    udtSetting.FinLength = CInt(udtMeas.Cb * 0.75)
                    cmbBodiceLength.Text = CInt(udtSetting.FinLength * udtGlobal.dUnits).ToString
                    gbLengthChanged = True
                ' Bliaut Corset only rebuilds the range, from 30 percent of Cb plus 5 up to Cb
                ' plus 12. The combo text and udtSetting.FinLength stay as they were.
                Case "Bliaut Corset"
                    For i As Integer = (udtMeas.Cb * 0.3 + 5) * udtGlobal.dUnits To (udtMeas.Cb + 12) * udtGlobal.dUnits
                        cmbBodiceLength.Properties.Items.Add(CInt(i))
                    Next
                    gbLengthChanged = True
                ' Chemisette offers Cb through Cb + 5 and shows the lower end.
                ' udtSetting.FinLength is not touched here.
                Case "Chemisette"
                    For i As Integer = udtMeas.Cb * udtGlobal.dUnits To (udtMeas.Cb + 5) * udtGlobal.dUnits
                        cmbBodiceLength.Properties.Items.Add(CInt(i))
                    Next
                    cmbBodiceLength.Text = CInt(udtMeas.Cb * udtGlobal.dUnits).ToString
                    gbLengthChanged = True
                ' The range runs from Cb plus a third of HipDepth to Cb plus KneeDepth. With Cb
                ' 16, HipDepth 9, KneeDepth 22 and dUnits 1 it lists 19 to 38, and the text shows
                ' Cb plus the stored finish length.
                Case "12th Bliaut Corsage", "12th Bliaut 1"
                    For i As Integer = (udtMeas.Cb + (udtSetting.HipDepth / 3)) * udtGlobal.dUnits To (udtMeas.Cb + udtSetting.KneeDepth) * udtGlobal.dUnits
                        cmbBodiceLength.Properties.Items.Add(CInt(i))
                    Next
                    cmbBodiceLength.Text = CInt((udtMeas.Cb + udtSetting.FinLength) * udtGlobal.dUnits).ToString
                    gbLengthChanged = True
                ' The default range runs from Cb + HipDepth to Cb + gdSideseam + 20. This is the
                ' only branch here that sets gbLengthChanged to False. If the start exceeds the
                ' end, the loop adds nothing and only the text is set.
                Case Else
                    For i As Integer = (udtMeas.Cb + udtSetting.HipDepth) * udtGlobal.dUnits To (udtMeas.Cb + (gdSideseam + 20)) * udtGlobal.dUnits
                        cmbBodiceLength.Properties.Items.Add(CInt(i))
                    Next
                    cmbBodiceLength.Text = CInt(((udtMeas.Cb + udtSetting.FinLength) * udtGlobal.dUnits)).ToString
                    gbLengthChanged = False
            End Select
        Catch ex As Exception
            ' The exception is not rethrown. GeneralError gets this method's name from reflection,
            ' and any items added before the failure stay in the combo.
            Dim sProcName As String = System.Reflection.MethodInfo.GetCurrentMethod.Name()
            GeneralError(sProcName, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Fills cmbSkirtLength. PaneledCorset gets a fixed 3 to 12 range scaled by udtGlobal.dUnits;
    ''' every other style gets a range from udtSetting.KneeDepth to gdSideseam + 20.
    ''' </summary>
    Friend Sub ChangeHistoricFinishedSkirtFinLength()
        Try
            cmbSkirtLength.Properties.Items.Clear()
            Select Case udtStyleText.UStyle
                Case "PaneledCorset"
                    For i As Integer = 3 * udtGlobal.dUnits To 12 * udtGlobal.dUnits
                        cmbSkirtLength.Properties.Items.Add(CInt(i))
                    Next
                    gbLengthChanged = True
                Case Else
                    For i As Integer = udtSetting.KneeDepth * udtGlobal.dUnits To (gdSideseam + 20) * udtGlobal.dUnits
                        cmbSkirtLength.Properties.Items.Add(CInt(i))
                    Next
                    ' The shown length is udtMeas.Cb plus udtSetting.FinLength, the same sum the
                    ' default bodice branch shows.
                    cmbSkirtLength.Text = CInt((udtMeas.Cb + udtSetting.FinLength) * udtGlobal.dUnits).ToString
                    gbLengthChanged = False
            End Select
        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodInfo.GetCurrentMethod.Name()
            GeneralError(sProcName, ex)
        End Try
    End Sub

    ''' <summary>
    ''' iLength picks one of three options: 1 runs from Cb plus a third of HipDepth to Cb +
    ''' gdSideseam, 2 from Cb to Cb + 4, and 3 from Cb + 2 to Cb + 6. Any other value changes
    ''' nothing. Each option builds the list unscaled when udtGlobal.iUnits is 0 and multiplied by
    ''' udtGlobal.dUnits when it is 1.
    ''' </summary>
    Friend Sub ChangeHistoricFinishedSheathLength(ByVal iLength As Integer)
        Try
            Select Case iLength
                Case 1
                    ' A zero finish length is replaced by HipDepth rounded to whole. For example,
                    ' Cb 16 with HipDepth 8.5 gives CInt(8.5) = 8 under round-half-to-even, and
                    ' the text shows 24.
                    If udtSetting.FinLength = 0 Then
                        udtSetting.FinLength = CInt(udtSetting.HipDepth)
                    End If
                    Select Case udtGlobal.iUnits
                        Case 0
                            cmbBodiceLength.Properties.Items.Clear()
                            ' The loop bounds are converted to Integer, so Cb 16 with HipDepth 8
                            ' starts at 18.67 rounded to 19.
                            For i As Integer = udtMeas.Cb + (udtSetting.HipDepth / 3) To udtMeas.Cb + gdSideseam
                                cmbBodiceLength.Properties.Items.Add(CInt(i))
                            Next
                            cmbBodiceLength.Text = CInt(udtMeas.Cb + udtSetting.FinLength).ToString
                        Case 1
                            cmbBodiceLength.Properties.Items.Clear()
                            For i As Integer = (udtMeas.Cb + (udtSetting.HipDepth / 3)) * udtGlobal.dUnits To (udtMeas.Cb + gdSideseam) * udtGlobal.dUnits
                                cmbBodiceLength.Properties.Items.Add(CInt(i))
                            Next
                            cmbBodiceLength.Text = CInt((udtMeas.Cb + udtSetting.FinLength) * udtGlobal.dUnits).ToString
                    End Select
                    ' Option 1 clears gbLengthChanged while options 2 and 3 set it. The flag is
                    ' written even when iUnits is neither 0 nor 1 and the list was left alone.
                    gbLengthChanged = False
                Case 2
                    Select Case udtGlobal.iUnits
                        Case 0
                            cmbBodiceLength.Properties.Items.Clear()
                            For i As Integer = udtMeas.Cb To udtMeas.Cb + 4
                                cmbBodiceLength.Properties.Items.Add(CInt(i))
                            Next
                            cmbBodiceLength.Text = CInt(udtMeas.Cb).ToString
                            ' Option 2 stores a finish length of 0 and shows Cb itself, the bottom
                            ' of its range.
                            udtSetting.FinLength = 0
                        Case 1
                            cmbBodiceLength.Properties.Items.Clear()
                            For i As Integer = udtMeas.Cb * udtGlobal.dUnits To (udtMeas.Cb + 4) * udtGlobal.dUnits
                                cmbBodiceLength.Properties.Items.Add(CInt(i))
                            Next
                            cmbBodiceLength.Text = CInt(udtMeas.Cb * udtGlobal.dUnits).ToString
                            udtSetting.FinLength = 0
                    End Select
                    gbLengthChanged = True
                Case 3
                    Select Case udtGlobal.iUnits
                        Case 0
                            cmbBodiceLength.Properties.Items.Clear()
                            For i As Integer = udtMeas.Cb + 2 To udtMeas.Cb + 6
                                cmbBodiceLength.Properties.Items.Add(CInt(i))
                            Next
                            ' Option 3 shows the middle of its range, Cb + 4, while storing a
                            ' finish length of 6. For example, Cb 16 lists 18 to 22 and shows 20.
                            cmbBodiceLength.Text = CInt(udtMeas.Cb + 4).ToString
                            udtSetting.FinLength = 6
                        Case 1
                            cmbBodiceLength.Properties.Items.Clear()
                            For i As Integer = (udtMeas.Cb + 2) * udtGlobal.dUnits To (udtMeas.Cb + 6) * udtGlobal.dUnits
                                cmbBodiceLength.Properties.Items.Add(CInt(i))
                            Next
                            cmbBodiceLength.Text = CInt(((udtMeas.Cb + 4) * udtGlobal.dUnits)).ToString
                            udtSetting.FinLength = 6
                    End Select
                    gbLengthChanged = True
            End Select
        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodInfo.GetCurrentMethod.Name()
            GeneralError(sProcName, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Rebuilds cmbFNeckDepth for udtStyle.FNeckline, with nested choices by style name and unit
    ''' mode. Outside style loading, it replaces udtSetting.FNeckDepth with a default in several
    ''' branches.
    ''' </summary>
    Friend Sub ChangeHistoricFrontNeckDepth()
        Try
            'reset back neck
            ResetNeckShape()
            'change front neck
            cmbFNeckDepth.Properties.Items.Clear()
            ' dMin is the running value of each Do While list. Steps of 0.25, 0.125 and 1 add
            ' exactly in binary, so an upper bound lying on the step grid is included.
            Dim dMin As Double
            Select Case udtStyle.FNeckline
                Case 1, 32, 37
                    Select Case udtStyleText.UStyle
                        ' 17th Corset 2 lists 1 to 8 in quarters (29 items) in unit mode 0. In
                        ' mode 1 it lists 2.5 to 19.5 in whole steps (18 items), since 20 is never
                        ' hit when starting from 2.5.
                        Case "17th Corset 2"
                            Select Case udtGlobal.iUnits
                                Case 0
                                    dMin = 1
                                    Do While dMin <= 8
                                        cmbFNeckDepth.Properties.Items.Add(dMin)
                                        dMin += 0.25
                                    Loop
                                Case 1
                                    dMin = 2.5
                                    Do While dMin <= 20
                                        cmbFNeckDepth.Properties.Items.Add(dMin)
                                        dMin += 1
                                    Loop
                            End Select
                            ' When no style is loading, a stored depth above 8 is cut back to 4.
                            ' The test uses the stored value in both unit modes.
                            If gbLoadStyle = False And udtSetting.FNeckDepth > 8 Then
                                udtSetting.FNeckDepth = 4
                            End If
                        ' These corset styles share a list of 3 to 8 in quarters (21 items) or 7.5
                        ' to 19.5 in whole steps (13 items). The text and stored depth are left as
                        ' they are.
                        Case "Bustier", "16th Late Corset", "16th Early Corset 1", "16th Early Corset 2", "17th Corset 1", "18th Corset"
                            Select Case udtGlobal.iUnits
                                Case 0
                                    dMin = 3
                                    Do While dMin <= 8
                                        cmbFNeckDepth.Properties.Items.Add(dMin)
                                        dMin += 0.25
                                    Loop
                                Case 1
                                    dMin = 7.5
                                    Do While dMin <= 20
                                        cmbFNeckDepth.Properties.Items.Add(dMin)
                                        dMin += 1
                                    Loop
                            End Select
                        ' Other styles with these necklines list -0.5 to 5 in eighths (45 items)
                        ' or -1 to 25 (27 items), so a negative depth can be picked.
                        Case Else
                            Select Case udtGlobal.iUnits
                                Case 0
                                    dMin = -0.5
                                    Do While dMin <= 5
                                        cmbFNeckDepth.Properties.Items.Add(dMin)
                                        dMin += 0.125
                                    Loop
                                    ' A loading style keeps its stored depth; otherwise
                                    ' udtDefault.FNeckDepth replaces it before display.
                                    If gbLoadStyle Then
                                        cmbFNeckDepth.Text = udtSetting.FNeckDepth.ToString
                                    Else
                                        udtSetting.FNeckDepth = udtDefault.FNeckDepth
                                        cmbFNeckDepth.Text = udtSetting.FNeckDepth.ToString
                                    End If
                                Case 1
                                    dMin = -1
                                    Do While dMin <= 25
                                        cmbFNeckDepth.Properties.Items.Add(dMin)
                                        dMin += 1
                                    Loop
                                    If gbLoadStyle Then
                                        cmbFNeckDepth.Text = (udtSetting.FNeckDepth * udtGlobal.dUnits).ToString
                                    Else
                                        udtSetting.FNeckDepth = udtDefault.FNeckDepth
                                        cmbFNeckDepth.Text = (udtSetting.FNeckDepth * udtGlobal.dUnits).ToString
                                    End If
                            End Select
                    End Select
                ' Necklines 11 and 12 start at 4 and run to Cf plus half of HipDepth. In mode 0
                ' the step is 0.5 and the end is not rounded, so Cf 14 with HipDepth 9 lists 4 to
                ' 18.5 (30 items). If the end is below 4, the list stays empty.
                Case 11, 12
                    Select Case udtGlobal.iUnits
                        Case 0
                            For i As Double = 4 To udtMeas.Cf + (udtSetting.HipDepth / 2) Step 0.5
                                cmbFNeckDepth.Properties.Items.Add(i)
                            Next
                            ' A stored depth above 4 is kept. One of 4 or less is kept only while
                            ' loading; otherwise it is replaced by 8.
                            If udtSetting.FNeckDepth > 4 Then
                                cmbFNeckDepth.Text = udtSetting.FNeckDepth.ToString
                            ElseIf gbLoadStyle = True Then
                                cmbFNeckDepth.Text = udtSetting.FNeckDepth.ToString
                            Else
                                cmbFNeckDepth.Text = "8"
                                udtSetting.FNeckDepth = 8
                            End If
                        Case 1
                            ' In mode 1 the end is scaled, rounded to whole with CInt, and stepped
                            ' by 1.
                            For i As Double = 4 To CInt((udtMeas.Cf + (udtSetting.HipDepth / 2)) * udtGlobal.dUnits)
                                cmbFNeckDepth.Properties.Items.Add(i)
                            Next
                            If udtSetting.FNeckDepth > 4 Then
                                ' The stored depth is rounded to whole before display under
                                ' round-half-to-even, so 6.5 becomes 6.
                                udtSetting.FNeckDepth = CInt(udtSetting.FNeckDepth)
                                cmbFNeckDepth.Text = (udtSetting.FNeckDepth * udtGlobal.dUnits).ToString
                            Else
                                If gbLoadStyle = True Then
                                    cmbFNeckDepth.Text = (udtSetting.FNeckDepth * udtGlobal.dUnits).ToString
                                Else
                                    cmbFNeckDepth.Text = "20"
                                    udtSetting.FNeckDepth = 8
                                End If
                            End If
                    End Select
                ' Neckline 27 lists 5 to Cf in halves, or 12 to the scaled Cf in whole steps. It
                ' then shows the stored depth times udtGlobal.dUnits in either unit mode, with no
                ' default applied.
                Case 27
                    Select Case udtGlobal.iUnits
                        Case 0
                            For i As Double = 5 To udtMeas.Cf Step 0.5
                                cmbFNeckDepth.Properties.Items.Add(i)
                            Next
                        Case 1
                            For i As Double = 12 To CInt(udtMeas.Cf * udtGlobal.dUnits)
                                cmbFNeckDepth.Properties.Items.Add(i)
                            Next
                    End Select

                    cmbFNeckDepth.Text = (udtSetting.FNeckDepth * udtGlobal.dUnits).ToString
                ' Every other neckline lists from 1 up to Cf plus half of HipDepth. The
                ' keep-or-default rule uses 2 as its limit and 5 as the default.
                Case Else
                    Select Case udtGlobal.iUnits
                        Case 0
                            For i As Double = 1 To udtMeas.Cf + (udtSetting.HipDepth / 2) Step 0.5
                                cmbFNeckDepth.Properties.Items.Add(i)
                            Next
                            If udtSetting.FNeckDepth > 2 Then
                                cmbFNeckDepth.Text = udtSetting.FNeckDepth.ToString
                            Else
                                If gbLoadStyle = True Then
                                    cmbFNeckDepth.Text = udtSetting.FNeckDepth.ToString
                                Else
                                    udtSetting.FNeckDepth = 5
                                    cmbFNeckDepth.Text = "5"
                                End If
                            End If
                        Case 1
                            For i As Double = 1 To CInt((udtMeas.Cf + (udtSetting.HipDepth / 2)) * udtGlobal.dUnits)
                                cmbFNeckDepth.Properties.Items.Add(i)
                            Next
                            If udtSetting.FNeckDepth > 2 Then
                                udtSetting.FNeckDepth = CDbl(udtSetting.FNeckDepth)
                                cmbFNeckDepth.Text = (udtSetting.FNeckDepth * udtGlobal.dUnits).ToString
                            Else
                                If gbLoadStyle = True Then
                                    cmbFNeckDepth.Text = (udtSetting.FNeckDepth * udtGlobal.dUnits).ToString
                                Else
                                    ' The shown text is worked out from the stored depth, scaled
                                    ' to the display units.
                                    udtSetting.FNeckDepth = 5
                                    cmbFNeckDepth.Text = (udtSetting.FNeckDepth * udtGlobal.dUnits).ToString
                                End If
                            End If
                    End Select
            End Select
        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodInfo.GetCurrentMethod.Name()
            GeneralError(sProcName, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Rebuilds cmbBNeckDepth from udtStyle.BNeckline. Neckline 1 gets a fixed list that can go
    ''' below zero; every other neckline gets a list chosen by style name.
    ''' </summary>
    Friend Sub ChangeHistoricBackNeckDepth()
        Try
            cmbBNeckDepth.Properties.Items.Clear()
            Dim dMin As Double
            Select Case udtStyle.BNeckline
                Case 1
                    Select Case udtGlobal.iUnits
                        Case 0
                            ' Mode 0 lists -0.5 to 5 in eighths (45 items) and mode 1 lists -1 to
                            ' 10 (12 items). Loading keeps the stored depth; otherwise
                            ' udtDefault.BNeckDepth replaces it.
                            dMin = -0.5
                            Do While dMin <= 5
                                cmbBNeckDepth.Properties.Items.Add(dMin)
                                dMin += 0.125
                            Loop
                            If gbLoadStyle Then
                                cmbBNeckDepth.Text = udtSetting.BNeckDepth.ToString
                            Else
                                udtSetting.BNeckDepth = udtDefault.BNeckDepth
                                cmbBNeckDepth.Text = udtSetting.BNeckDepth.ToString
                            End If
                        Case 1
                            dMin = -1
                            Do While dMin <= 10
                                cmbBNeckDepth.Properties.Items.Add(dMin)
                                dMin += 1
                            Loop
                            If gbLoadStyle Then
                                cmbBNeckDepth.Text = (udtSetting.BNeckDepth * udtGlobal.dUnits).ToString
                            Else
                                udtSetting.BNeckDepth = udtDefault.BNeckDepth
                                cmbBNeckDepth.Text = (udtSetting.BNeckDepth * udtGlobal.dUnits).ToString
                            End If
                    End Select
                Case Else 'back necklines with depth
                    cmbBNeckDepth.Properties.Items.Clear()
                    Select Case udtStyleText.UStyle
                        ' 17th Corset 2 gets 2 to 5 in quarters (13 items) or 5 to 10 in halves
                        ' (11 items). Neither the text nor the stored depth is set here.
                        Case "17th Corset 2"
                            Select Case udtGlobal.iUnits
                                Case 0
                                    dMin = 2
                                    Do While dMin <= 5
                                        cmbBNeckDepth.Properties.Items.Add(dMin)
                                        dMin += 0.25
                                    Loop
                                Case 1
                                    dMin = 5
                                    Do While dMin <= 10
                                        cmbBNeckDepth.Properties.Items.Add(dMin)
                                        dMin += 0.5
                                    Loop
                            End Select
                        ' 16th Late Corset runs up to udtMeas.Cb less 2, so Cb 16 in mode 0 gives
                        ' 2 to 14 in halves (25 items). With Cb below 4 the list stays empty.
                        Case "16th Late Corset"
                            Select Case udtGlobal.iUnits
                                Case 0
                                    For i As Double = 2 To udtMeas.Cb - 2 Step 0.5
                                        cmbBNeckDepth.Properties.Items.Add(i)
                                    Next
                                Case 1
                                    For i As Double = 5 To CInt((udtMeas.Cb - 2) * udtGlobal.dUnits)
                                        cmbBNeckDepth.Properties.Items.Add(i)
                                    Next
                            End Select
                        ' The range ends at Cf plus half of HipDepth, as on the front neck. The
                        ' default used when not loading is 5 in mode 0, and in mode 1 a stored 6
                        ' shown as "15".
                        Case Else
                            Select Case udtGlobal.iUnits
                                Case 0
                                    For i As Double = 1 To udtMeas.Cf + (udtSetting.HipDepth / 2) Step 0.5
                                        cmbBNeckDepth.Properties.Items.Add(i)
                                    Next
                                    If udtSetting.BNeckDepth > 2 Then
                                        ' A stored depth above 2 is rounded to whole under
                                        ' round-half-to-even, so 5.5 becomes 6 and 4.5 becomes 4.
                                        udtSetting.BNeckDepth = CInt(udtSetting.BNeckDepth)
                                        cmbBNeckDepth.Text = udtSetting.BNeckDepth.ToString
                                    Else
                                        If gbLoadStyle Then
                                            cmbBNeckDepth.Text = udtSetting.BNeckDepth.ToString
                                        Else
                                            cmbBNeckDepth.Text = "5"
                                            udtSetting.BNeckDepth = 5
                                        End If
                                    End If
                                Case 1
                                    For i As Double = 1 To CInt((udtMeas.Cf + (udtSetting.HipDepth / 2)) * udtGlobal.dUnits)
                                        cmbBNeckDepth.Properties.Items.Add(i)
                                    Next
                                    If udtSetting.BNeckDepth > 2 Then
                                        udtSetting.BNeckDepth = CInt(udtSetting.BNeckDepth)
                                        cmbBNeckDepth.Text = (udtSetting.BNeckDepth * udtGlobal.dUnits).ToString
                                    Else
                                        If gbLoadStyle Then
                                            cmbBNeckDepth.Text = (udtSetting.BNeckDepth * udtGlobal.dUnits).ToString
                                        Else
                                            cmbBNeckDepth.Text = "15"
                                            udtSetting.BNeckDepth = 6
                                        End If
                                    End If
                            End Select
                    End Select
            End Select
        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodInfo.GetCurrentMethod.Name()
            GeneralError(sProcName, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Derives udtStyle.ArmholeType from udtSetting.ShoulderLength and clears sleeve and dart
    ''' choices tied to the chosen band. It then refreshes the style through UpdateHistoricStyle.
    ''' </summary>
    Friend Sub SetHistoricShoulderPoint()
        Try
            'sleeves
            Select Case udtStyleText.UStyle
                ' These two styles get armhole type 7 whatever the shoulder length.
                Case "SleevelessChemise", "Shift"
                    udtStyle.ArmholeType = 7
                Case Else
                    ' There are three bands. Above 0.375 gives type 2, at or below -0.25 gives
                    ' type 4, and anything between, 0.375 itself included, gives type 1. For
                    ' example, 0.5 gives 2, 0 gives 1 and -0.25 gives 4.
                    If udtSetting.ShoulderLength > 0.375 Then
                        udtStyle.ArmholeType = 2
                        Select Case udtStyle.SleeveStyle
                            ' These sleeve styles are kept with the type 2 armhole; any other is
                            ' reset to -1.
                            Case 1, 2, 5, 12, 25, 26
                            Case Else
                                udtStyle.SleeveStyle = -1
                        End Select
                        'darts
                        If udtStyle.FDarts = 5 Then
                            udtStyle.FDarts = 16
                        End If
                    ElseIf udtSetting.ShoulderLength <= -0.25 Then
                        ' The type 4 band clears the sleeve style whatever it was.
                        udtStyle.SleeveStyle = -1
                        udtStyle.ArmholeType = 4
                    Else
                        udtStyle.ArmholeType = 1
                    End If
            End Select
            ' This runs after every branch, so the new types reach UpdateHistoricStyle; an
            ' exception raised above skips it.
            UpdateHistoricStyle()
        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodInfo.GetCurrentMethod.Name()
            GeneralError(sProcName, ex)
        End Try
    End Sub

End Module
