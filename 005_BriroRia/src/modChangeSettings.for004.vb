' modChangeSettings routines of modChangeSettings.vb that 004 also compile (linked).

Partial Module modChangeSettings

    ''' <summary>
    ''' Rebuilds the raise-waist choices for the bodice length in udtStyle.ULength and keeps
    ''' udtSetting.RaiseWaist within them. Any ULength other than 2, 3 or 4 only empties the list.
    ''' </summary>
    Friend Sub ChangeRaiseWaistline()
        ' When the combo box is Nothing the routine returns before clearing it, so the setting is
        ' not limited either.
        If cmbRaiseWaist Is Nothing Then
            Exit Sub
        End If
        cmbRaiseWaist.Properties.Items.Clear()
        Dim dMin, dMax As Double
        Select Case udtStyle.ULength
            Case 2, 3 ' Raised waistline or Empire
                ' The upper limit is the centre front less the dart point depth and a net 0.25,
                ' rounded to a whole unit. For example, Cf 15 and DartPtVert 5 give 9.75, which
                ' rounds to 10, so the inch list runs 1, 1.25 … 10.
                dMax = CInt(udtMeas.Cf + 2.75 - udtSetting.DartPtVert - 3)
                If udtSetting.RaiseWaist > dMax Then udtSetting.RaiseWaist = dMax
                ' A zero or negative value starts at the maximum, not the minimum.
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
                        ' The setting stays in the unit shown directly by the inches branch. Only
                        ' the list limit and the displayed text are scaled by udtGlobal.dUnits.
                        dMax = CInt(dMax * udtGlobal.dUnits)
                        For i As Double = 2.3 To dMax Step 0.6
                            cmbRaiseWaist.Properties.Items.Add(i)
                        Next
                        cmbRaiseWaist.Text = Math.Round(udtSetting.RaiseWaist * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
                End Select
            Case 4 ' Hip-Hugger - Lower than hips - a negative raised waist
                ' Hip-hugger always restarts from zero, so any earlier raise value is discarded
                ' each time this runs.
                udtSetting.RaiseWaist = 0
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
                            ' An entry within 0.1 of zero is listed as exactly 0. Because this
                            ' assigns the loop counter, the later entries continue from 0.
                            If (i > -0.1) And (i < 0.1) Then i = 0
                            cmbRaiseWaist.Properties.Items.Add(i)
                        Next
                        cmbRaiseWaist.Text = Math.Round(udtSetting.RaiseWaist * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
                End Select
        End Select
    End Sub

    Friend Sub ChangeNotchDepth()
        Dim dMinB, dMaxB As Double

        ' The notch limit is half the centre front when the neck is deeper than that, otherwise
        ' the neck depth less 4. For example, Cf 14 with FNeckDepth 9 gives 7, and FNeckDepth 6
        ' gives 2.
        If udtSetting.FNeckDepth > udtMeas.Cf / 2 Then
            dMaxB = CInt(udtMeas.Cf / 2)
        Else
            dMaxB = CInt(udtSetting.FNeckDepth - 4)
        End If
        ' An out-of-range notch falls back to 1, the first inch entry, not to the maximum. A
        ' maximum below 1 leaves the inch list empty.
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

End Module
