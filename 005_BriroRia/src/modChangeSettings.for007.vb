' modChangeSettings routines of modChangeSettings.vb that 007 also compile (linked).

Partial Module modChangeSettings

    ''' <summary>
    ''' Fills cmbLength with whole-number lengths measured as udtMeas.Cb plus udtSetting.FinLength,
    ''' and picks a default FinLength. iLength selects the range: 1 is body, 2 is torso, 3 is pants,
    ''' and any other value is back/front length.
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
                            ' The inch range runs from a third of the hip depth past Cb to four
                            ' less than the knee depth past it. For example, Cb 16, HipDepth 9 and
                            ' KneeDepth 22 give 19 to 34.
                            iMin = CInt(CInt(udtMeas.Cb) + udtSetting.HipDepth / 3)
                            iMax = CInt(udtMeas.Cb) + CInt(udtSetting.KneeDepth - 4) ' foundation can be longer than regular
                            For i As Integer = iMin To iMax
                                cmbLength.Properties.Items.Add(i)
                            Next

                        Case 1 ' centimeters
                            iMinB = CInt((udtMeas.Cb + udtSetting.HipDepth / 3) * udtGlobal.dUnits)
                            iMaxB = CInt((udtMeas.Cb + (udtSetting.KneeDepth - 4)) * udtGlobal.dUnits)
                            ' Centimetre lists step by 3, so the displayed text may fall between
                            ' listed entries.
                            For i As Integer = iMinB To iMaxB Step 3
                                cmbLength.Properties.Items.Add(i)
                            Next
                    End Select
                    ' A stored length past the end of the list is cut to KneeDepth − 5, one whole
                    ' unit inside the limit. With the example above the total becomes 33.
                    If CInt(udtMeas.Cb + udtSetting.FinLength) > CInt((udtMeas.Cb + (udtSetting.KneeDepth - 4))) Then
                        udtSetting.FinLength = CInt((udtSetting.KneeDepth - 5))
                    End If

                    ' Whenever no saved style is being loaded, or FinLength is zero, the length
                    ' resets to the hip depth. This also overrides the cut above. With the
                    ' example, the text shows CInt((16 + 9) * dUnits).
                    If gbLoadStyle = False Or udtSetting.FinLength = 0 Then
                        udtSetting.FinLength = CInt(udtSetting.HipDepth)
                    End If
                    ' The text is set after the list is built, so it shows the stored value
                    ' converted by udtGlobal.dUnits whether or not that value is one of the
                    ' entries.
                    cmbLength.Text = CInt((udtMeas.Cb + udtSetting.FinLength) * udtGlobal.dUnits).ToString
                    ' Body and back/front lengths clear gbLengthChanged, while torso and pants
                    ' lengths set it.
                    gbLengthChanged = False

                Case 2 ' Torso Length
                    Dim iMin As Integer
                    Dim iMax As Integer
                    Select Case udtGlobal.iUnits
                        Case 0 ' Inches
                            ' Torso choices span Cb to Cb + 4.
                            iMin = CInt(udtMeas.Cb)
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
                    ' Outside style loading the extra length is dropped, so the torso ends exactly
                    ' at Cb. A loaded value is kept as it is, even when it lies outside the list.
                    If gbLoadStyle = False Then udtSetting.FinLength = 0
                    cmbLength.Text = CInt((udtMeas.Cb + udtSetting.FinLength) * udtGlobal.dUnits).ToString
                    gbLengthChanged = True

                Case 3 ' Pants Length
                    Dim iMin As Integer
                    Dim iMax As Integer
                    Select Case udtGlobal.iUnits
                        Case 0 ' Inches
                            ' Pants run from three less than the knee depth to the full side seam
                            ' in gdSideseam. This centimetre loop steps by 1, not 3.
                            iMin = CInt(udtMeas.Cb + (udtSetting.KneeDepth - 3)) ' foundation will be longer than regular
                            iMax = CInt(udtMeas.Cb + gdSideseam)
                            For i As Integer = iMin To iMax
                                cmbLength.Properties.Items.Add(i)
                            Next
                        Case 1 ' centimeters
                            iMin = CInt((udtMeas.Cb + (udtSetting.KneeDepth - 3)) * udtGlobal.dUnits)
                            iMax = CInt((udtMeas.Cb + gdSideseam) * udtGlobal.dUnits)
                            For i As Integer = iMin To iMax
                                cmbLength.Properties.Items.Add(i)
                            Next
                    End Select
                    ' The default pants length is the knee depth rounded to a whole unit. Unlike
                    ' the body and back/front cases, a zero FinLength from a loaded style is kept.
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
                            ' The back/front range starts half the hip depth past Cb and ends four
                            ' past the side seam length.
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
                    ' This follows the same default rule as body length, but falls back to the
                    ' knee depth instead of the hip depth.
                    If gbLoadStyle = False Or udtSetting.FinLength = 0 Then
                        udtSetting.FinLength = CInt(udtSetting.KneeDepth)
                    End If
                    cmbLength.Text = CInt((udtMeas.Cb + udtSetting.FinLength) * udtGlobal.dUnits).ToString
                    gbLengthChanged = False
            End Select
        Catch ex As Exception
            ' Any exception is reported under this method's name through GeneralError. Items
            ' already added stay in the list.
            Dim ProcedureName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(ProcedureName, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Refills cmbWaistEase only for the four fitting styles named below. For any other
    ''' udtStyleText.UStyle, the list and its text are left unchanged.
    ''' </summary>
    Friend Sub ChangeSloperEaseComboBoxes()
        Select Case udtStyleText.UStyle
            Case "Fitting Top", "Fitting Leotard"
                cmbWaistEase.Properties.Items.Clear()
                Select Case udtGlobal.iUnits
                    Case 0 ' Inches
                        ' Tops and leotards offer at least 0.25 of waist ease in inches (0.5 in
                        ' centimetres), up to 1 or 2.5.
                        For i As Double = 0.25 To 1 Step 0.25
                            cmbWaistEase.Properties.Items.Add(i)
                        Next
                        cmbWaistEase.Text = udtSetting.WaistEase.ToString
                    Case 1 ' centimeters
                        For i As Double = 0.5 To 2.5 Step 0.5
                            cmbWaistEase.Properties.Items.Add(i)
                        Next
                        ' The centimetre text is the stored ease scaled by dUnits and rounded to
                        ' udtGlobal.RoundUnits places.
                        cmbWaistEase.Text = Math.Round(udtSetting.WaistEase * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
                End Select
            Case "Fitting Skirt", "Fitting Pants"
                cmbWaistEase.Properties.Items.Clear()
                Select Case udtGlobal.iUnits
                    Case 0 ' Inches
                        ' Skirts and pants also allow zero waist ease; otherwise the range matches
                        ' the one for tops.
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

End Module
