''' <summary>
''' Turns lower pocket style buttons and the pocket size lists on or off for the current garment and
''' style. It reads and writes the shared udtStyle, udtStyleText and udtSetting state.
''' </summary>
Module modPocketNavigation
    '******************************************************************************************
    'Procedure:		EnablePocketsTab
    'Description:	Enables the pocket style buttons for the selected garment type.
    '               IMPORTANT: IT MUST BE CALLED AFTER SETTING THE GARMENT TYPE.
    'Called By:
    '******************************************************************************************
    Friend Sub EnablePocketsTab()

        ' Jumpsuits are filtered by upper length, pants without rise by lower style, and every
        ' other garment by upper style. giGarmentType must already hold the new garment when this
        ' runs.
        Select Case giGarmentType

            Case gtJumpsuit
                EnableIntegratedJumpsuitPockets()

            Case gtPantsNoRise
                EnableIntegratedPantsPockets()

            Case Else
                EnableIntegratedPocketStyles()

        End Select

        'If this button got disabled by the algorithms then re-enable it if a lower pocket is selected.
        If udtStyle.LPocket > 0 Then cmbLPocketHeight.Enabled = True

    End Sub

    '******************************************************************************************
    'Procedure:	    EnableLowerPockets
    'Description:   Enables the Lower Pocket Settings based on the selected Lower Body Pocket
    '               Style.  if the controls are enabled, the default values are displayed.
    'Parameters:    Control: cmbPktOpen, cmbPktDepth, cmbPktBag, cmbLPocketHeight
    'Called By:     EnablePocketSettings, frmPocketSettings.cmbPocketWidth_SelectedIndexChanged,
    '               lstGarmentOptions.DrawItem, lstGarmentSpecs.DrawItem
    '******************************************************************************************
    Friend Sub EnableLowerPockets()

        Try
            ' All four are Double even though they are named like integers. The 0.25 and 0.6 steps
            ' below need a counter that can hold fractions; an integer counter would round each
            ' step away, and the loops would not advance.
            Dim iCnt, iMin, iMax, iBagDepth As Double

            'By default disable all pocket settings.
            cmbLPocketHeight.Enabled = False
            cmbPktOpen.Enabled = False
            cmbPktDepth.Enabled = False
            cmbPktBag.Enabled = False

            Select Case udtStyle.LPocket

                Case 3
                    cmbPktBag.Enabled = True
                    ' Only the bag list is rebuilt for this style. The opening list keeps whatever
                    ' entries an earlier call left in it.
                    cmbPktBag.Properties.Items.Clear()

                    ' Defaults are forced only when no style is being loaded. A loaded style keeps
                    ' its stored values, even if they fall outside the lists built below.
                    If gbLoadStyle = False Then
                        If udtSetting.BagDepth > 7 Then udtSetting.BagDepth = 4
                    End If

                    'Build the Bag Depth values for the lower flap bag.
                    Select Case udtGlobal.iUnits
                        Case MEAS_US
                            iCnt = 1

                            ' From 1 to 7 in steps of 1/4 gives 25 entries. 0.25 adds exactly in
                            ' binary, so the last entry is exactly 7.
                            Do While iCnt <= 7
                                cmbPktBag.Properties.Items.Add(iCnt)
                                iCnt += 0.25
                            Loop
                            ' The opening text is filled in even though its box stays disabled for
                            ' this style.
                            cmbPktOpen.Text = udtSetting.PktOpen.ToString
                            cmbPktBag.Text = udtSetting.BagDepth.ToString

                        Case MEAS_METRIC
                            iCnt = 2.3

                            ' 0.6 is not exact in binary, so entries can carry tiny rounding
                            ' errors. The last entry is about 2.3 + 21 × 0.6 = 14.9, giving 22
                            ' entries.
                            Do While iCnt <= 15
                                cmbPktBag.Properties.Items.Add(iCnt)
                                iCnt += 0.6
                            Loop
                            ' Stored settings are in inches, since the US branch shows them
                            ' unconverted. Metric text multiplies by dUnits and rounds to
                            ' RoundUnits places. With a dUnits of 2.5, a bag depth of 4 shows as
                            ' 10.
                            cmbPktOpen.Text = Math.Round(udtSetting.PktOpen * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
                            cmbPktBag.Text = Math.Round(udtSetting.BagDepth * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString

                    End Select

                Case 1
                    'Patch Pockets, Panel Pockets, Zippered Welts, and Welts - Open Width, Bag Depth
                    cmbPktOpen.Enabled = True
                    cmbPktBag.Enabled = True

                    If gbLoadStyle = False Then
                        'Force defaults.
                        If udtSetting.PktOpen < 5 Then udtSetting.PktOpen = 5
                        ' Any bag depth above 2 is pulled down to 2, the lowest US list entry. A
                        ' smaller value is kept as it is.
                        If udtSetting.BagDepth > 2 Then udtSetting.BagDepth = 2
                    End If

                    ' The lists are cleared before refilling, so repeated calls do not stack
                    ' duplicate entries.
                    cmbPktOpen.Properties.Items.Clear()
                    cmbPktBag.Properties.Items.Clear()
                    ' An iUnits value other than MEAS_US or MEAS_METRIC leaves the cleared lists
                    ' empty and the texts unchanged.
                    Select Case udtGlobal.iUnits
                        Case MEAS_US
                            ' From 3 to 7 in steps of 1/4 gives 17 entries.
                            iCnt = 3
                            'Opening size range: from 3 to 7, increments of 1/4".
                            Do While iCnt <= 7
                                cmbPktOpen.Properties.Items.Add(iCnt)
                                iCnt += 0.25
                            Loop

                            'Bag depth range: from 2 to 10, increments of 1/4".
                            iCnt = 2
                            ' From 2 to 10 in steps of 1/4 gives 33 entries.
                            Do While iCnt <= 10
                                cmbPktBag.Properties.Items.Add(iCnt)
                                iCnt += 0.25
                            Loop
                            cmbPktOpen.Text = udtSetting.PktOpen.ToString
                            cmbPktBag.Text = udtSetting.BagDepth.ToString

                        Case MEAS_METRIC
                            iCnt = 7.5
                            'Opening size range: from 7.5 to 15, increments of 0.6.
                            Do While iCnt <= 15
                                cmbPktOpen.Properties.Items.Add(iCnt)
                                iCnt += 0.6
                            Loop

                            'Bag depth range: from 5 to 25, increments of 0.6.
                            iCnt = 5
                            ' From 5 to 25 in 0.6 steps gives 34 entries, the last near 24.8.
                            Do While iCnt <= 25
                                cmbPktBag.Properties.Items.Add(iCnt)
                                iCnt += 0.6
                            Loop
                            cmbPktOpen.Text = Math.Round(udtSetting.PktOpen * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
                            cmbPktBag.Text = Math.Round(udtSetting.BagDepth * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
                    End Select

                Case 2
                    'Barrel Pocket - Pocket Height, Open Size, Bag Depth
                    cmbLPocketHeight.Enabled = True
                    cmbPktOpen.Enabled = True
                    cmbPktBag.Enabled = True

                    If gbLoadStyle = False Then
                        'Force defaults.
                        If udtSetting.PktOpen < 5 Then udtSetting.PktOpen = 5
                        If udtSetting.BagDepth < 5 Then udtSetting.BagDepth = 5
                    End If
                    ' Set back to 1 on every call, unless a style is loading.
                    If gbLoadStyle = False Then udtSetting.LPocketHeight = 1
                    cmbLPocketHeight.Text = Math.Round(udtSetting.LPocketHeight * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString

                    cmbPktOpen.Properties.Items.Clear()
                    cmbPktBag.Properties.Items.Clear()
                    Select Case udtGlobal.iUnits
                        Case MEAS_US
                            'Opening size range: from 3 to 7, increments of 1/4".
                            iCnt = 3
                            Do While iCnt <= 7
                                cmbPktOpen.Properties.Items.Add(iCnt)
                                iCnt += 0.25
                            Loop

                            'Bag depth range: from 2 to 10, increments of 1/4".
                            iCnt = 2
                            Do While iCnt <= 10
                                cmbPktBag.Properties.Items.Add(iCnt)
                                iCnt += 0.25
                            Loop
                            cmbPktOpen.Text = udtSetting.PktOpen.ToString
                            cmbPktBag.Text = udtSetting.BagDepth.ToString

                        Case MEAS_METRIC
                            'Opening size range: from 7.6 to 15, increments of 0.6.
                            iCnt = 7.6
                            Do While iCnt <= 15
                                cmbPktOpen.Properties.Items.Add(iCnt)
                                iCnt += 0.6
                            Loop

                            'Bag depth range: from 5 to 25, increments of 0.6.
                            iCnt = 5
                            Do While iCnt <= 25
                                cmbPktBag.Properties.Items.Add(iCnt)
                                iCnt += 0.6
                            Loop
                            cmbPktOpen.Text = Math.Round(udtSetting.PktOpen * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
                            cmbPktDepth.Text = Math.Round(udtSetting.PktDepth * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
                            cmbPktBag.Text = Math.Round(udtSetting.BagDepth * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
                    End Select

                Case 5
                    'Handwarmer Pocket: Open Width, Pocket Depth, Bag Depth.
                    cmbPktOpen.Enabled = True
                    cmbPktDepth.Enabled = True
                    cmbPktBag.Enabled = True

                    If gbLoadStyle = False Then
                        'Force defaults.
                        If udtSetting.PktOpen > 3 Then udtSetting.PktOpen = 1
                        ' The depth is raised to at least HipDepth - 0.5, the unrounded top of the
                        ' US depth list. HipDepth 8 gives a minimum depth of 7.5.
                        If udtSetting.PktDepth < udtSetting.HipDepth - 0.5 Then udtSetting.PktDepth = udtSetting.HipDepth - 0.5
                        If udtSetting.BagDepth < 3 Then udtSetting.BagDepth = 3
                    End If

                    'Populate the values based on the units.
                    cmbPktOpen.Properties.Items.Clear()
                    cmbPktDepth.Properties.Items.Clear()
                    cmbPktBag.Properties.Items.Clear()
                    Select Case udtGlobal.iUnits
                        Case MEAS_US
                            ' CInt rounds a half to the nearest even number. A hip plus ease of 39
                            ' gives 39/6 - 1 = 5.5, which rounds to 6; 45 gives 6.5, which also
                            ' rounds to 6. With 42, the bound is exactly 6, and the opening list
                            ' runs from 1 to 6 in 21 entries.
                            iMax = CInt((udtMeas.HipCir + udtSetting.HipEase) / 6 - 1)
                            'Opening size range: from 1 to HalfCircumference/6 -1, increments of 1/4".
                            iCnt = 1
                            Do While iCnt <= iMax
                                cmbPktOpen.Properties.Items.Add(iCnt)
                                iCnt += 0.25
                            Loop

                            'Pocket Depth range: from HpDp/3 to HpDp - 0.5, increments of 1/4".
                            iMin = CInt(udtSetting.HipDepth / 3)
                            iMax = CInt(udtSetting.HipDepth - 0.5)
                            iCnt = iMin
                            Do While iCnt <= iMax
                                cmbPktDepth.Properties.Items.Add(iCnt)
                                iCnt += 0.25
                            Loop

                            'Bag Depth range: from 1 to 14-HpDp, increments of 1/4".
                            iBagDepth = CInt(14 - udtSetting.HipDepth)
                            iCnt = 1
                            Do While iCnt <= iBagDepth
                                cmbPktBag.Properties.Items.Add(iCnt)
                                iCnt += 0.25
                            Loop
                            cmbPktOpen.Text = udtSetting.PktOpen.ToString
                            cmbPktDepth.Text = udtSetting.PktDepth.ToString
                            cmbPktBag.Text = udtSetting.BagDepth.ToString

                        Case MEAS_METRIC
                            'Opening size range: from 3 to (HalfCir/6 - 1) * 2.5.
                            iMax = ((udtMeas.HipCir + udtSetting.HipEase) / 6 - 1) * udtGlobal.dUnits
                            iCnt = 3
                            Do While iCnt <= iMax
                                cmbPktOpen.Properties.Items.Add(iCnt)
                                iCnt += 0.6
                            Loop

                            'Pocket Depth range: from HpDp/3 * 2.5 to (HpDp - 1) * 2.5
                            iMin = CInt(udtSetting.HipDepth / 3 * udtGlobal.dUnits)
                            ' This top is HipDepth - 1, while the US depth list above stops at
                            ' HipDepth - 0.5.
                            iMax = CInt((udtSetting.HipDepth - 1) * udtGlobal.dUnits)
                            iCnt = iMin
                            Do While iCnt <= iMax
                                cmbPktDepth.Properties.Items.Add(iCnt)
                                iCnt += 0.6
                            Loop

                            'Bag Depth range: from 3 to (14-HpDp) * 2.5, increments of 0.6.
                            iBagDepth = CInt((14 - udtSetting.HipDepth) * udtGlobal.dUnits)
                            iCnt = 3
                            Do While iCnt <= iBagDepth
                                cmbPktBag.Properties.Items.Add(iCnt)
                                iCnt += 0.6
                            Loop
                            cmbPktOpen.Text = Math.Round(udtSetting.PktOpen * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
                            cmbPktDepth.Text = Math.Round(udtSetting.PktDepth * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
                            cmbPktBag.Text = Math.Round(udtSetting.BagDepth * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
                    End Select

                Case 8
                    'Jetted Pocket: Pocket Height, Open size, Bag Depth.
                    cmbLPocketHeight.Enabled = True
                    cmbPktOpen.Enabled = True
                    cmbPktBag.Enabled = True

                    If gbLoadStyle = False Then
                        'Force defaults: Pocket Open, Bag Depth.
                        If udtSetting.PktOpen < 5 Then udtSetting.PktOpen = 5
                        If udtSetting.BagDepth < 3 Then udtSetting.BagDepth = 3
                    End If

                    cmbPktOpen.Properties.Items.Clear()
                    cmbPktBag.Properties.Items.Clear()

                    Select Case udtGlobal.iUnits
                        Case MEAS_US
                            iCnt = 3
                            'Opening size range: from 3 to 7, increments of 1/4".
                            Do While iCnt <= 7
                                cmbPktOpen.Properties.Items.Add(iCnt)
                                iCnt += 0.25
                            Loop

                            ' From 1 to 5 in steps of 1/4 gives 17 entries.
                            iCnt = 1
                            'Bag depth range: from 1  to 5, increments of 1/4".
                            Do While iCnt <= 5
                                cmbPktBag.Properties.Items.Add(iCnt)
                                iCnt += 0.25
                            Loop
                            cmbPktOpen.Text = udtSetting.PktOpen.ToString
                            cmbPktBag.Text = udtSetting.BagDepth.ToString

                        Case MEAS_METRIC
                            'Opening size range: from 7.5 to 15, increments of 0.6.
                            iCnt = 7.5
                            Do While iCnt <= 15
                                cmbPktOpen.Properties.Items.Add(iCnt)
                                iCnt += 0.6
                            Loop

                            'Bag depth range: from 2 to 25, increments of 0.6.
                            iCnt = 2
                            Do While iCnt <= 25
                                cmbPktBag.Properties.Items.Add(iCnt)
                                iCnt += 0.6
                            Loop
                            cmbPktOpen.Text = Math.Round(udtSetting.PktOpen * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
                            cmbPktBag.Text = Math.Round(udtSetting.BagDepth * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
                    End Select

                Case 7
                    'Slanted or Curved Slash Pocket: Opening size, Pocket Depth, and Bag Depth.
                    cmbPktOpen.Enabled = True
                    cmbPktDepth.Enabled = True
                    cmbPktBag.Enabled = True

                    If gbLoadStyle = False Then
                        'Force defaults: Pocket Open, Pocket Depth, Bag Depth.
                        If udtSetting.PktOpen < 3 Then udtSetting.PktOpen = 4
                        If udtSetting.PktDepth < 4 Then udtSetting.PktDepth = 5
                        ' Any bag depth above 4 drops to 2.
                        If udtSetting.BagDepth > 4 Then udtSetting.BagDepth = 2
                    End If

                    cmbPktOpen.Properties.Items.Clear()
                    cmbPktDepth.Properties.Items.Clear()
                    cmbPktBag.Properties.Items.Clear()

                    Select Case udtGlobal.iUnits
                        Case MEAS_US
                            'Opening size range: from 3 to (HalfCircumference/6 -1), increments of 1/4".
                            iMax = CInt((udtMeas.HipCir + udtSetting.HipEase) / 6 - 1)
                            iCnt = 3
                            Do While iCnt <= iMax
                                cmbPktOpen.Properties.Items.Add(iCnt)
                                iCnt += 0.25
                            Loop

                            'Pocket Depth range: from 4 to HpDp - 1, increments of 1/4".
                            iMax = CInt(udtSetting.HipDepth - 1)
                            iCnt = 4
                            Do While iCnt <= iMax
                                cmbPktDepth.Properties.Items.Add(iCnt)
                                iCnt += 0.25
                            Loop

                            'Bag Depth range: from 1 to 14-HpDp, increments of 1/4".
                            iBagDepth = CInt(14 - udtSetting.HipDepth)
                            iCnt = 1
                            Do While iCnt <= iBagDepth
                                cmbPktBag.Properties.Items.Add(iCnt)
                                iCnt += 0.25
                            Loop

                            cmbPktOpen.Text = udtSetting.PktOpen.ToString
                            cmbPktDepth.Text = udtSetting.PktDepth.ToString
                            cmbPktBag.Text = udtSetting.BagDepth.ToString

                        Case MEAS_METRIC
                            'Opening size range: from 7.5 to 15, increments of 0.6.
                            iCnt = 7.5
                            Do While iCnt <= 15
                                cmbPktOpen.Properties.Items.Add(iCnt)
                                iCnt += 0.6
                            Loop

                            'Pocket Depth range: from 10 to (HpDp-1) * 2.5, increments of 0.6.
                            iMax = CInt((udtSetting.HipDepth - 1) * udtGlobal.dUnits)
                            iCnt = 10

                            Do While iCnt <= iMax
                                cmbPktDepth.Properties.Items.Add(iCnt)
                                iCnt += 0.6
                            Loop

                            'Bag Depth range: from 3 to (14-HpDp) * 2.5, increments of 0.6.
                            iBagDepth = CInt((14 - udtSetting.HipDepth) * udtGlobal.dUnits)
                            iCnt = 3
                            Do While iCnt <= iBagDepth
                                cmbPktBag.Properties.Items.Add(iCnt)
                                iCnt += 0.6
                            Loop

                            cmbPktOpen.Text = Math.Round(udtSetting.PktOpen * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
                            cmbPktDepth.Text = Math.Round(udtSetting.PktDepth * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
                            cmbPktBag.Text = Math.Round(udtSetting.BagDepth * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
                    End Select

                ' Styles 6 and 9 share the same controls, defaults and ranges.
                Case 6, 9
                    'Angle Cut Pocket: Open size, Pocket Depth, Bag Depth.
                    cmbPktOpen.Enabled = True
                    cmbPktDepth.Enabled = True
                    cmbPktBag.Enabled = True

                    If gbLoadStyle = False Then
                        'Force defaults: Pocket Open, Pocket Depth, Bag Depth.
                        If udtSetting.PktOpen < 3 Then udtSetting.PktOpen = 4
                        ' Depths above 3 drop to 3, which lies inside the US depth list starting
                        ' at 2.
                        If udtSetting.PktDepth > 3 Then udtSetting.PktDepth = 3
                        If udtSetting.BagDepth > 2 Then udtSetting.BagDepth = 2
                    End If

                    cmbPktOpen.Properties.Items.Clear()
                    cmbPktDepth.Properties.Items.Clear()
                    cmbPktBag.Properties.Items.Clear()

                    Select Case udtGlobal.iUnits
                        Case MEAS_US
                            'Opening size range: from 3 to (HalfCircumference/6 -1), increments of 1/4".
                            iMax = CInt((udtMeas.HipCir + udtSetting.HipEase) / 6 - 1)
                            iCnt = 3
                            Do While iCnt <= iMax
                                cmbPktOpen.Properties.Items.Add(iCnt)
                                iCnt += 0.25
                            Loop

                            'Pocket Depth range: from 2 to HpDp - 1/2, increments of 1/4".
                            iMax = CInt(udtSetting.HipDepth - 0.5)
                            iCnt = 2
                            Do While iCnt <= iMax
                                cmbPktDepth.Properties.Items.Add(iCnt)
                                iCnt += 0.25
                            Loop

                            'Bag Depth range: from 1 to 14 - HpDp, increments of 1/4".
                            iBagDepth = CInt(14 - udtSetting.HipDepth)
                            iCnt = 1
                            Do While iCnt <= iBagDepth
                                cmbPktBag.Properties.Items.Add(iCnt)
                                iCnt += 0.25
                            Loop

                            cmbPktOpen.Text = udtSetting.PktOpen.ToString
                            cmbPktDepth.Text = udtSetting.PktDepth.ToString
                            cmbPktBag.Text = udtSetting.BagDepth.ToString

                        Case MEAS_METRIC
                            'Opening size range: from 7.5 to (HalfCir/6 - 1) * 2.5
                            iMax = CInt(((udtMeas.HipCir + udtSetting.HipEase) / 6 - 1) * udtGlobal.dUnits)
                            iCnt = 7.5
                            Do While iCnt <= iMax
                                cmbPktOpen.Properties.Items.Add(iCnt)
                                iCnt += 0.6
                            Loop

                            'Pocket Depth range: from 5 to (HpDp - 1/2) * 2.5, increments of 0.6.
                            iMax = CInt((udtSetting.HipDepth - 0.5) * udtGlobal.dUnits)
                            iCnt = 5

                            Do While iCnt <= iMax
                                cmbPktDepth.Properties.Items.Add(iCnt)
                                iCnt += 0.6
                            Loop

                            'Bag Depth range: from 2 to (14-HpDp) * 2.5, increments of 0.6.
                            iBagDepth = CInt((14 - udtSetting.HipDepth) * udtGlobal.dUnits)
                            iCnt = 2
                            Do While iCnt <= iBagDepth
                                cmbPktBag.Properties.Items.Add(iCnt)
                                iCnt += 0.6
                            Loop

                            cmbPktOpen.Text = Math.Round(udtSetting.PktOpen * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
                            cmbPktDepth.Text = Math.Round(udtSetting.PktDepth * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
                            cmbPktBag.Text = Math.Round(udtSetting.BagDepth * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
                    End Select

            End Select

            'If the Pants Yoke has a pocket, disable the quarter yoke front waist darts.
            Select Case giGarmentType
                ' For these garment types, pocket styles 6, 7, 9 and 10 block front waist dart
                ' buttons 2 and 3 and cap the dart count at 1.
                Case gtPantsNoRise, 8, 3, gtJumpsuit, gtPMB06
                    Select Case udtStyle.LPocket

                        Case 6, 7, 9, 10
                            FWaistDartBtns(2).Enabled = False
                            FWaistDartBtns(3).Enabled = False
                            If udtStyle.NumFWaistDarts > 1 Then
                                ' The count is set to 1 before it is used as the button index, so
                                ' button 1 ends up checked.
                                udtStyle.NumFWaistDarts = 1
                                FWaistDartBtns(udtStyle.NumFWaistDarts).Checked = True
                            End If

                        Case Else
                            ' Only gtPantsNoRise gets its dart buttons restored here. The other
                            ' garment types in this list keep whatever dart button state they had.
                            If giGarmentType = gtPantsNoRise Then EnablePantDartsByStyle()

                    End Select
            End Select
        Catch ex As Exception
            ' A failure is reported by method name through GeneralError, and the remaining steps
            ' are skipped. Controls changed before the failure keep the state they were given.
            GeneralError(System.Reflection.MethodBase.GetCurrentMethod().Name, ex)
        End Try
    End Sub

    '******************************************************************************************
    'Procedure:	    EnablePocketSettings
    'Description:   Enables the array pocket settings based on the selected pocket style.
    'Parameters:    Control: cmbPocketHeight, cmbPocketWidth
    'Called By:     cmbLPocketHeight_SelectedIndexChanged, frmPocketSettings.cmbPocketWidth_SelectedIndexChanged,
    '               frmPocketSettings_Load, lstGarmentOptions_DrawItem, lstGarmentSpecs_DrawItem
    '******************************************************************************************
    Friend Sub EnablePocketSettings()

        Try
            ' Index n of both control arrays follows udtStyle.Pocketn. A value of 0 means no
            ' pocket and disables both boxes. Index 0 of the arrays is never touched here.
            Select Case udtStyle.Pocket1
                Case 0
                    cmbPocketHeight(1).Enabled = False
                    cmbPocketWidth(1).Enabled = False
                Case Else
                    cmbPocketHeight(1).Enabled = True
                    cmbPocketWidth(1).Enabled = True
            End Select

            Select Case udtStyle.Pocket2
                Case 0
                    cmbPocketHeight(2).Enabled = False
                    cmbPocketWidth(2).Enabled = False
                Case Else
                    cmbPocketHeight(2).Enabled = True
                    cmbPocketWidth(2).Enabled = True
            End Select

            Select Case udtStyle.Pocket3
                Case 0
                    cmbPocketHeight(3).Enabled = False
                    cmbPocketWidth(3).Enabled = False
                Case Else
                    cmbPocketHeight(3).Enabled = True
                    cmbPocketWidth(3).Enabled = True
            End Select

            Select Case udtStyle.Pocket4
                Case 0
                    cmbPocketHeight(4).Enabled = False
                    cmbPocketWidth(4).Enabled = False
                Case Else
                    cmbPocketHeight(4).Enabled = True
                    cmbPocketWidth(4).Enabled = True
            End Select

            Select Case udtStyle.Pocket5
                Case 0
                    cmbPocketHeight(5).Enabled = False
                    cmbPocketWidth(5).Enabled = False
                Case Else
                    cmbPocketHeight(5).Enabled = True
                    cmbPocketWidth(5).Enabled = True
            End Select

            Select Case udtStyle.Pocket6
                Case 0
                    cmbPocketHeight(6).Enabled = False
                    cmbPocketWidth(6).Enabled = False
                Case Else
                    cmbPocketHeight(6).Enabled = True
                    cmbPocketWidth(6).Enabled = True
            End Select

            Select Case udtStyle.Pocket7
                Case 0
                    cmbPocketHeight(7).Enabled = False
                    cmbPocketWidth(7).Enabled = False
                Case Else
                    cmbPocketHeight(7).Enabled = True
                    cmbPocketWidth(7).Enabled = True
            End Select

            Select Case udtStyle.Pocket8
                Case 0
                    cmbPocketHeight(8).Enabled = False
                    cmbPocketWidth(8).Enabled = False
                Case Else
                    cmbPocketHeight(8).Enabled = True
                    cmbPocketWidth(8).Enabled = True
            End Select

        Catch ex As Exception
            GeneralError(System.Reflection.MethodBase.GetCurrentMethod().Name, ex)
        End Try
    End Sub

    '******************************************************************************************
    'Procedure:		EnableIntegratedJumpsuitPockets
    'Description:	Based on the upper length, enables or disables the appropriate
    '               Pocket Style buttons. Then if necessary, resets the pocket style to none
    '               and checks the default pocket style.
    'Called By:  EnablePocketsTab
    '******************************************************************************************
    Friend Sub EnableIntegratedJumpsuitPockets()
        ' Only upper length 1 allows buttons 4, 5, 6, 7 and 9. Buttons 3, 8 and 10 are not changed
        ' here.
        Select Case udtStyle.ULength
            Case 1
                LPockets(4).Enabled = True
                LPockets(5).Enabled = True
                LPockets(6).Enabled = True
                LPockets(7).Enabled = True
                LPockets(9).Enabled = True

            Case Else
                LPockets(4).Enabled = False
                LPockets(5).Enabled = False
                LPockets(6).Enabled = False
                LPockets(7).Enabled = False
                LPockets(9).Enabled = False

                'If the selected pocket is disabled, set the default pocket style to none and check the default pocket style.
                Select Case udtStyle.LPocket
                    Case 4, 5, 6, 7, 9
                        ' LPocket is set to 0 first, so the next lines set the matching text and
                        ' check the button at index 0.
                        udtStyle.LPocket = 0
                        udtStyleText.LPocket = "No Pocket"
                        LPockets(udtStyle.LPocket).Checked = True
                End Select
        End Select
    End Sub

    '******************************************************************************************
    'Procedure:		EnableIntegratedPantsPockets
    'Description:	Based on the selected lower style, enables or disables the appropriate
    '               Pocket Style buttons. Then if necessary, resets the pocket style to none
    '               and checks the default pocket style.
    'Parameters:	StyleText: LStyle
    'Called By:     EnablePocketsTab
    '******************************************************************************************
    Friend Sub EnableIntegratedPantsPockets()

        ' The match is on the exact lower style text. A renamed style string no longer matches and
        ' falls through to the LWaist check in Case Else.
        Select Case udtStyleText.LStyle
            Case "Classic Jeans", "Hip Huggers", "Pull On"
                ' The selection is reset before its button is disabled, so no disabled button is
                ' left checked.
                If udtStyle.LPocket = 4 Then    'Disallow Two-Piece Pockets.
                    udtStyle.LPocket = 0
                    udtStyleText.LPocket = "No Pocket"
                    LPockets(udtStyle.LPocket).Checked = True
                End If
                LPockets(4).Enabled = False     'Disable Two-Piece Pockets.
                LPockets(5).Enabled = True
                LPockets(6).Enabled = True
                LPockets(7).Enabled = True
                LPockets(9).Enabled = True

            Case "Sailor"
                'Hide the buttonholes.
                LPockets(10).Enabled = False

                LPockets(4).Enabled = False
                LPockets(5).Enabled = False
                LPockets(6).Enabled = False
                LPockets(7).Enabled = False
                LPockets(9).Enabled = False

                'If a pocket is disabled and checked, default the pocket to none.
                Select Case udtStyle.LPocket
                    Case 4, 5, 6, 7, 9, 10
                        udtStyle.LPocket = 0
                        udtStyleText.LPocket = "No Pocket"
                        LPockets(udtStyle.LPocket).Checked = True
                End Select

            Case "No Sideseam", "No Ss Boyfriend", "Running Shorts", "Bikini Briefs", "Boxers", "Panel", "Side Placket", "Tap Pants", "Wrap Pants", "Tights", "Leggings", "Bloomers"
                LPockets(10).Enabled = False             'Hide the buttonholes.

                LPockets(3).Enabled = False
                LPockets(4).Enabled = False
                LPockets(5).Enabled = False
                LPockets(6).Enabled = False
                LPockets(7).Enabled = False
                LPockets(9).Enabled = False

                'If a pocket is disabled and checked, default the pocket to none.
                Select Case udtStyle.LPocket
                    Case 3, 4, 5, 6, 7, 9, 10
                        udtStyle.LPocket = 0
                        udtStyleText.LPocket = "No Pocket"
                        LPockets(udtStyle.LPocket).Checked = True
                End Select

            Case "Sweat Pants", "Pegged", "Briefs", "Work Out", "Inset Panel", "Stretch Yoke"
                LPockets(4).Enabled = False
                LPockets(5).Enabled = False
                LPockets(6).Enabled = False
                LPockets(7).Enabled = False
                LPockets(9).Enabled = False

                'If a pocket is disabled and checked, default the pocket to none.
                Select Case udtStyle.LPocket
                    Case 4, 5, 6, 7, 9
                        udtStyle.LPocket = 0
                        udtStyleText.LPocket = "No Pocket"
                        LPockets(udtStyle.LPocket).Checked = True
                End Select

            Case Else
                ' When the lower style matches none of the lists, waist style 3 restricts the same
                ' buttons as the restricted style lists.
                Select Case udtStyle.LWaist
                    Case 3
                        LPockets(4).Enabled = False
                        LPockets(5).Enabled = False
                        LPockets(6).Enabled = False
                        LPockets(7).Enabled = False
                        LPockets(9).Enabled = False

                        'If a pocket is disabled and checked, default the pocket to none.
                        Select Case udtStyle.LPocket
                            Case 4, 5, 6, 7, 9
                                udtStyle.LPocket = 0
                                udtStyleText.LPocket = "No Pocket"
                                LPockets(udtStyle.LPocket).Checked = True
                        End Select
                    Case Else
                        LPockets(4).Enabled = True
                        LPockets(5).Enabled = True
                        LPockets(6).Enabled = True
                        LPockets(7).Enabled = True
                        LPockets(9).Enabled = True
                End Select
        End Select
    End Sub

    '******************************************************************************************
    'Procedure:		EnableIntegratedPocketStyles
    'Description:	Based on the selected upper style, enables or disables the appropriate
    '               Pocket Style buttons. Then if necessary, resets the pocket style to none
    '               and checks the default pocket style.
    'Parameters:	StyleText: UStyle
    'Called By:     EnablePocketsTab
    '******************************************************************************************
    Friend Sub EnableIntegratedPocketStyles()

        ' The match is on the exact upper style text. Case Else re-enables buttons 3, 8 and 10.
        Select Case udtStyleText.UStyle
            Case "Box", "Classic Vest", "Bolero Vest", "Formal Vest", "Bolero", "Side Placket", "Panel Shirt", "Wrap Shirt", "Tail Coat", "Poncho", "Cape"

                LPockets(3).Enabled = False
                LPockets(8).Enabled = False
                LPockets(10).Enabled = False
                Select Case udtStyle.LPocket
                    Case 3, 8, 10
                        udtStyle.LPocket = 0
                        udtStyleText.LPocket = "No Pocket"
                        LPockets(udtStyle.LPocket).Checked = True
                End Select
            Case Else
                LPockets(3).Enabled = True
                LPockets(8).Enabled = True
                LPockets(10).Enabled = True
        End Select
    End Sub

    ''' <summary>
    ''' A pocket list of a garment screen changed: the eight lists (1-4 pockets, 5-8 flaps) set udtStyle,
    ''' and the changed slot (iPocket, the list's Tag) takes its default size.
    ''' </summary>
    Friend Sub SetPocketsFromCombos(ByVal iPocket As Integer)
        Dim dHeight As Double = 0
        Dim dWidth As Double = 0
        udtStyle.Pocket1 = cmbPocket(1).SelectedIndex
        udtStyleText.Pocket1 = cmbPocket(1).Text
        udtStyle.Pocket2 = cmbPocket(2).SelectedIndex
        udtStyleText.Pocket2 = cmbPocket(2).Text
        udtStyle.Pocket3 = cmbPocket(3).SelectedIndex
        udtStyleText.Pocket3 = cmbPocket(3).Text
        udtStyle.Pocket4 = cmbPocket(4).SelectedIndex
        udtStyleText.Pocket4 = cmbPocket(4).Text
        udtStyle.Pocket5 = cmbPocket(5).SelectedIndex
        udtStyleText.Pocket5 = cmbPocket(5).Text
        udtStyle.Pocket6 = cmbPocket(6).SelectedIndex
        udtStyleText.Pocket6 = cmbPocket(6).Text
        udtStyle.Pocket7 = cmbPocket(7).SelectedIndex
        udtStyleText.Pocket7 = cmbPocket(7).Text
        udtStyle.Pocket8 = cmbPocket(8).SelectedIndex
        udtStyleText.Pocket8 = cmbPocket(8).Text
        giComponentFlag = 4
        EnablePocketSettings()
        If iPocket > 4 Then
            GetDefaultFlapSizes(cmbPocket(iPocket).Text, dHeight, dWidth)
        Else
            GetDefaultPocketSizes(cmbPocket(iPocket).Text, dHeight, dWidth)
        End If
        cmbPocketHeight(iPocket).Text = RoundNum(dHeight * udtGlobal.dUnits).ToString
        cmbPocketWidth(iPocket).Text = RoundNum(dWidth * udtGlobal.dUnits).ToString
        EnableSettingsByStyle(If(iPocket > 4, "FlapSize", "PktSize"))
    End Sub

End Module
