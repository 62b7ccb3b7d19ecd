''' <summary>
''' Fills the dropdown lists of the defaults screen with candidate measurement values and shows each
''' current default in them, choosing inch or centimetre ranges by udtGlobal.iUnits, where 0 is
''' inches and 1 is cm. In the inch case a stored default in udtDefault is shown as it is. In the cm
''' case it is multiplied by udtGlobal.dUnits and then rounded with RoundNum or CInt. List bounds
''' come from body values in udtMeas and udtSetting and from globals such as gdSideseam, gdShWrist,
''' gdWristCir and gdThighCir. LoadDesignDefaultComboBoxes writes fallbacks into zero option fields
''' of udtDefault, and LoadDefaultSheathSkirtSettings later indexes the length-button arrays with
''' two of those fields without a Nothing check, so the first should run before the second. Any
''' exception stops a method where it occurs, goes to GeneralErrorNoDialog with the method name, and
''' leaves the lists after that point as they were.
''' </summary>
Module modDesignDefaultComboBoxes

    ''' <summary>
    ''' Fills the seam, hem width and facing width lists. Each list is cleared before it is filled,
    ''' so a repeated call does not pile up duplicate entries. If iUnits is neither 0 nor 1, no Case
    ''' matches, so the list is left empty and its text is not changed.
    ''' </summary>
    Friend Sub LoadDefaultEaseComboBoxes()
        ' The one running value d is reset before each loop, so no list depends on where the
        ' previous loop stopped.
        Dim d As Double = 0
        Try

            cmbSeams.Properties.Items.Clear()
            Select Case udtGlobal.iUnits
                Case 0 'inches
                    d = 0
                    ' Steps of 0.125 are exact in binary floating point, so d lands on 1.25
                    ' exactly. The list has eleven entries, from 0 through 1.25.
                    Do While d <= 1.25
                        cmbSeams.Properties.Items.Add(d)
                        d = d + 0.125
                    Loop
                    ' The default seam is shown as stored, with no rounding. The code does not
                    ' check that it matches one of the eleven entries.
                    cmbSeams.Text = udtDefault.SeamAll.ToString
                Case 1 'cm
                    ' The cm list is a fixed set of nine entries added as strings, while the inch
                    ' list above adds numbers. ToString follows the current culture, so the
                    ' decimal separator shown in 0.3 and the others depends on the machine's
                    ' settings.
                    cmbSeams.Properties.Items.Add(0.ToString)
                    cmbSeams.Properties.Items.Add(0.3.ToString)
                    cmbSeams.Properties.Items.Add(0.6.ToString)
                    cmbSeams.Properties.Items.Add(1.ToString)
                    cmbSeams.Properties.Items.Add(1.3.ToString)
                    cmbSeams.Properties.Items.Add(1.6.ToString)
                    cmbSeams.Properties.Items.Add(2.ToString)
                    cmbSeams.Properties.Items.Add(2.3.ToString)
                    cmbSeams.Properties.Items.Add(3.ToString)
                    ' The seam default goes through ConvertINCM, while the other lists in this
                    ' module scale their text by dUnits.
                    cmbSeams.Text = (ConvertINCM(udtDefault.SeamAll)).ToString
            End Select

            cmbHemWidth.Properties.Items.Clear()
            ' A zero hem width counts as unset and is replaced by 2 in udtDefault itself. Every
            ' later reader of that field sees the 2, not just this display.
            If udtDefault.HemWidth = 0 Then udtDefault.HemWidth = 2
            Select Case udtGlobal.iUnits
                Case 0 'inches
                    d = 0.5
                    ' From 0.5 to 3 in half steps gives six entries.
                    Do While d <= 3
                        cmbHemWidth.Properties.Items.Add(d)
                        d += 0.5
                    Loop
                    cmbHemWidth.Text = udtDefault.HemWidth.ToString
                Case 1 'cm
                    d = 1.5
                    ' The entries are 1.5, 3, 4.5, 6 and 7.5. The last one is reached exactly
                    ' because 1.5 is exact in binary.
                    Do While d <= 7.5
                        cmbHemWidth.Properties.Items.Add(d)
                        d += 1.5
                    Loop
                    ' With the fallback of 2, the text is RoundNum(2 * dUnits). The stored width
                    ' stays unchanged, and only the display is scaled.
                    cmbHemWidth.Text = RoundNum(udtDefault.HemWidth * udtGlobal.dUnits).ToString
            End Select

            cmbFacings.Properties.Items.Clear()
            ' The same rule as the hem width applies: a zero facing width becomes 2, written back
            ' into udtDefault.
            If udtDefault.FacingWidth = 0 Then udtDefault.FacingWidth = 2
            Select Case udtGlobal.iUnits
                Case 0 'inches
                    d = 1.5
                    ' From 1.5 to 6 in steps of 0.5 gives ten entries.
                    Do While d <= 6
                        cmbFacings.Properties.Items.Add(d)
                        d = d + 0.5
                    Loop
                    cmbFacings.Text = udtDefault.FacingWidth.ToString
                Case 1 'cm
                    d = 3.75
                    ' Starting at 3.75 and adding 1.5 gives 3.75, 5.25 and so on up to 14.25. The
                    ' next value, 15.75, passes 15, so 15 itself is never listed.
                    Do While d <= 15
                        cmbFacings.Properties.Items.Add(d)
                        d = d + 1.5
                    Loop
                    cmbFacings.Text = RoundNum(udtDefault.FacingWidth * udtGlobal.dUnits).ToString
            End Select

        Catch ex As Exception
            ' The current method's name is passed along with the exception. Lists filled before
            ' the failure keep their new items, and those after it are not touched.
            GeneralErrorNoDialog(System.Reflection.MethodInfo.GetCurrentMethod.Name, ex)
            Exit Sub
        End Try
    End Sub

    ''' <summary>
    ''' Sets fallback style options, ticks the matching length buttons, then fills the lists for
    ''' extensions, collar, flare, knee, waistband, pant flare, pockets and sleeve details. The knee
    ''' depth, pocket, elbow and cuff length ranges come from body measurements, so their entry
    ''' counts change with the person measured.
    ''' </summary>
    Friend Sub LoadDesignDefaultComboBoxes()
        Dim d As Double
        Try
            ' Zero counts as no choice made. Each option gets a fixed fallback written into
            ' udtDefault: pant length 5, crotch cut 1, sleeve length 4, skirt 2, sheath 3 and
            ' waist fit 1. The button arrays below are then indexed with that fallback rather than
            ' with 0.
            If udtDefault.PantLengthOption = 0 Then udtDefault.PantLengthOption = 5
            If udtDefault.PantCrotchCut = 0 Then udtDefault.PantCrotchCut = 1
            If udtDefault.SleeveLengthOption = 0 Then udtDefault.SleeveLengthOption = 4
            If udtDefault.SkirtLenOption = 0 Then udtDefault.SkirtLenOption = 2
            If udtDefault.SheathLenOption = 0 Then udtDefault.SheathLenOption = 3
            If udtDefault.WaistFit = 0 Then udtDefault.WaistFit = 1

            ' Each option value is used directly as an array index. An empty slot is skipped, but
            ' an index past the array's bounds throws, and the jump to the Catch leaves every list
            ' below unfilled.
            If DSkirtLengthBtns(udtDefault.SkirtLenOption) IsNot Nothing Then DSkirtLengthBtns(udtDefault.SkirtLenOption).Checked = True
            If DSheathLengthBtns(udtDefault.SheathLenOption) IsNot Nothing Then DSheathLengthBtns(udtDefault.SheathLenOption).Checked = True
            If DPantLengthBtns(udtDefault.PantLengthOption) IsNot Nothing Then DPantLengthBtns(udtDefault.PantLengthOption).Checked = True
            If DSleeveLengthBtns(udtDefault.SleeveLengthOption) IsNot Nothing Then DSleeveLengthBtns(udtDefault.SleeveLengthOption).Checked = True
            ' Waist fit received a fallback above, but no button is set for it in this method.
            If DCrotchCutBtns(udtDefault.PantCrotchCut) IsNot Nothing Then DCrotchCutBtns(udtDefault.PantCrotchCut).Checked = True

            cmbCfExtension.Properties.Items.Clear()
            Select Case udtGlobal.iUnits
                Case 0 'inches
                    d = 0
                    ' From 0 to 3 by 0.5 gives seven entries. The cm list below covers 0 to 7.5 by
                    ' 1.5, which is six entries.
                    Do While d <= 3
                        cmbCfExtension.Properties.Items.Add(d)
                        d += 0.5
                    Loop
                    ' Shown as stored, because no rounding is applied in inches.
                    cmbCfExtension.Text = udtDefault.CfExtension.ToString
                Case 1 'cm
                    d = 0
                    Do While d <= 7.5
                        cmbCfExtension.Properties.Items.Add(d)
                        d += 1.5
                    Loop
                    cmbCfExtension.Text = RoundNum(udtDefault.CfExtension * udtGlobal.dUnits).ToString
            End Select

            ' The back extension uses the same ranges as the front extension above and reads
            ' CbExtension only for the text.
            cmbCbExtension.Properties.Items.Clear()
            Select Case udtGlobal.iUnits
                Case 0 'inches
                    d = 0
                    Do While d <= 3
                        cmbCbExtension.Properties.Items.Add(d)
                        d += 0.5
                    Loop
                    cmbCbExtension.Text = udtDefault.CbExtension.ToString
                Case 1 'cm
                    d = 0
                    Do While d <= 7.5
                        cmbCbExtension.Properties.Items.Add(d)
                        d += 1.5
                    Loop
                    cmbCbExtension.Text = RoundNum(udtDefault.CbExtension * udtGlobal.dUnits).ToString
            End Select

            cmbCollar.Properties.Items.Clear()
            Select Case udtGlobal.iUnits
                Case 0 'inches
                    d = 0.5
                    ' From 0.5 to 6 by 0.5 gives twelve entries. The cm list runs from 1.5 to 15
                    ' by 1.5, which is ten entries.
                    Do While d <= 6
                        cmbCollar.Properties.Items.Add(d)
                        d += 0.5
                    Loop
                    cmbCollar.Text = udtDefault.CollarWidth.ToString
                Case 1 'cm
                    d = 1.5
                    Do While d <= 15
                        cmbCollar.Properties.Items.Add(d)
                        d += 1.5
                    Loop
                    cmbCollar.Text = RoundNum(udtDefault.CollarWidth * udtGlobal.dUnits).ToString
            End Select

            cmbFlare.Properties.Items.Clear()
            Select Case udtGlobal.iUnits
                Case 0 'inches
                    d = 0
                    ' Whole inches from 0 to 15 give sixteen entries.
                    Do While d <= 15
                        cmbFlare.Properties.Items.Add(d)
                        d += 1
                    Loop
                    cmbFlare.Text = udtDefault.HemFlare.ToString
                Case 1 'cm
                    ' The cm upper bound scales the 15-inch limit by dUnits and makes it a whole
                    ' number with CInt, which rounds halves to the nearest even integer. Stepping
                    ' by 3 from 0 then stops at the last multiple of 3 not above that bound.
                    Dim dMax As Double = CInt(15 * udtGlobal.dUnits)
                    d = 0
                    Do While d <= dMax
                        cmbFlare.Properties.Items.Add(d)
                        d += 3
                    Loop
                    ' The flare text is rounded with CInt, so it shows a whole number, while most
                    ' other cm texts in this method go through RoundNum.
                    cmbFlare.Text = (CInt(udtDefault.HemFlare * udtGlobal.dUnits)).ToString
            End Select

            cmbKneeDepth.Properties.Items.Clear()
            Select Case udtGlobal.iUnits
                Case 0 'inches
                    ' The range runs from a third to two thirds of gdSideseam, with each end
                    ' rounded by CInt. With gdSideseam 40, 13.33 rounds to 13 and 26.67 to 27,
                    ' giving 13, 13.5 and so on to 27, which is 29 entries. A gdSideseam of 0
                    ' leaves the single entry 0.
                    Dim dMin As Double = CInt(gdSideseam / 3)
                    Dim dMax As Double = CInt(gdSideseam / 1.5)
                    d = dMin
                    Do While d <= dMax
                        cmbKneeDepth.Properties.Items.Add(d)
                        d += 0.5
                    Loop
                    cmbKneeDepth.Text = udtDefault.KneeDepth.ToString
                Case 1 'cm
                    ' The cm bounds apply dUnits before CInt, so both ends are whole numbers, and
                    ' the list then steps by 1.5 from that whole-number start.
                    Dim dMin As Double = CInt(gdSideseam / 3 * udtGlobal.dUnits)
                    Dim dMax As Double = CInt(gdSideseam / 1.5 * udtGlobal.dUnits)
                    d = dMin
                    Do While d <= dMax
                        cmbKneeDepth.Properties.Items.Add(d)
                        d += 1.5
                    Loop
                    cmbKneeDepth.Text = RoundNum(udtDefault.KneeDepth * udtGlobal.dUnits).ToString
            End Select

            cmbKneeWidth.Properties.Items.Clear()
            Select Case udtGlobal.iUnits
                Case 0 'inches
                    d = 0
                    ' From 0 to 5 by quarters gives 21 entries. The cm list runs from 0 to 12.5 by
                    ' halves, which is 26 entries.
                    Do While d <= 5
                        cmbKneeWidth.Properties.Items.Add(d)
                        d += 0.25
                    Loop
                    cmbKneeWidth.Text = udtDefault.KneeWidth.ToString
                Case 1 'cm
                    d = 0
                    Do While d <= 12.5
                        cmbKneeWidth.Properties.Items.Add(d)
                        d += 0.5
                    Loop
                    cmbKneeWidth.Text = RoundNum(udtDefault.KneeWidth * udtGlobal.dUnits).ToString
            End Select

            cmbWaistband.Properties.Items.Clear()
            Select Case udtGlobal.iUnits
                Case 0 'inches
                    d = 0.5
                    ' From 0.5 to 3 by quarters gives eleven entries. The cm list runs from 1.5 to
                    ' 7.5 by halves, which is thirteen.
                    Do While d <= 3
                        cmbWaistband.Properties.Items.Add(d)
                        d += 0.25
                    Loop
                    cmbWaistband.Text = udtDefault.WaistbandWidth.ToString
                Case 1 'cm
                    d = 1.5
                    Do While d <= 7.5
                        cmbWaistband.Properties.Items.Add(d)
                        d += 0.5
                    Loop
                    cmbWaistband.Text = RoundNum(udtDefault.WaistbandWidth * udtGlobal.dUnits).ToString
            End Select

            cmbPantFlare.Properties.Items.Clear()
            Select Case udtGlobal.iUnits
                Case 0 'inches
                    d = 3
                    ' From 3 to 10 by whole inches gives eight entries. The cm list runs from 6 to
                    ' 24 by 3, which is seven entries, and its text is whole-number CInt output.
                    Do While d <= 10
                        cmbPantFlare.Properties.Items.Add(d)
                        d += 1
                    Loop
                    cmbPantFlare.Text = udtDefault.PantFlare.ToString
                Case 1 'cm
                    d = 6
                    Do While d <= 24
                        cmbPantFlare.Properties.Items.Add(d)
                        d += 3
                    Loop
                    cmbPantFlare.Text = CInt(udtDefault.PantFlare * udtGlobal.dUnits).ToString
            End Select

            ' All three pocket lists are cleared together before one Select fills them, so the
            ' three are rebuilt together on each call.
            cmbPktOpen.Properties.Items.Clear()
            cmbPktDepth.Properties.Items.Clear()
            cmbPktBag.Properties.Items.Clear()

            Select Case udtGlobal.iUnits
                Case 0 'inches
                    ' The opening limit is an eighth of hip circumference plus the default hip
                    ' ease, less 1. With HipCir 38 and HipEase 2, 40 / 8 - 1 = 4, so the list runs
                    ' from 1 to 4 by halves, which is seven entries. If the limit falls below 1,
                    ' the list stays empty.
                    Dim dMax As Double = ((udtMeas.HipCir + udtDefault.HipEase) / 8) - 1
                    d = 1
                    Do While d <= dMax
                        cmbPktOpen.Properties.Items.Add(d)
                        d += 0.5
                    Loop

                    ' CInt rounds HipDepth first, and the division by 4 then happens on a Double.
                    ' With HipDepth 8.4, the range runs from 8 / 4 = 2 up to 8 - 0.5 = 7.5 by
                    ' quarters, which is 23 entries.
                    Dim dMin As Double = CInt(udtSetting.HipDepth) / 4
                    dMax = CInt(udtSetting.HipDepth) - 0.5
                    d = dMin
                    Do While d <= dMax
                        cmbPktDepth.Properties.Items.Add(d)
                        d += 0.25
                    Loop

                    ' Bag depth tops out at 14 less the default hip depth, rounded. A hip depth of
                    ' 8 gives 6, so the list runs from 1 to 6 by quarters, which is 21 entries. A
                    ' hip depth of 13.5 gives 0.5, which CInt rounds to 0, leaving the list empty.
                    dMax = CInt(14 - udtDefault.HipDepth)
                    d = 1
                    Do While d <= dMax
                        cmbPktBag.Properties.Items.Add(d)
                        d += 0.25
                    Loop

                    ' The three texts are set only after all three lists are filled, and each
                    ' shows the stored value unrounded.
                    cmbPktOpen.Text = udtDefault.PktOpen.ToString
                    cmbPktDepth.Text = udtDefault.PktDepth.ToString
                    cmbPktBag.Text = udtDefault.BagDepth.ToString

                Case 1 'cm
                    ' The cm opening list is fixed at 2.5, 4, 5.5 and 7, because the next step of
                    ' 8.5 passes 7.5. Unlike the inch list, it does not depend on hip size.
                    d = 2.5
                    Do While d <= 7.5
                        cmbPktOpen.Properties.Items.Add(d)
                        d += 1.5
                    Loop

                    ' In cm, pocket depth runs from a third of the default hip depth to that depth
                    ' less 1. Both ends are scaled by dUnits and passed through RoundNum, and the
                    ' list steps by halves.
                    Dim dMin As Double = RoundNum(udtDefault.HipDepth / 3 * udtGlobal.dUnits)
                    Dim dMax As Double = RoundNum((udtDefault.HipDepth - 1) * udtGlobal.dUnits)
                    d = dMin
                    Do While d <= dMax
                        cmbPktDepth.Properties.Items.Add(d)
                        d += 0.5
                    Loop

                    ' The bag limit follows the inch formula, scaled by dUnits and rounded with
                    ' CInt. The list starts at a fixed 3 and steps by 0.5.
                    dMax = CInt((14 - udtDefault.HipDepth) * udtGlobal.dUnits)
                    d = 3
                    Do While d <= dMax
                        cmbPktBag.Properties.Items.Add(d)
                        d += 0.5
                    Loop

                    cmbPktOpen.Text = RoundNum(udtDefault.PktOpen * udtGlobal.dUnits).ToString
                    cmbPktDepth.Text = RoundNum(udtDefault.PktDepth * udtGlobal.dUnits).ToString
                    cmbPktBag.Text = RoundNum(udtDefault.BagDepth * udtGlobal.dUnits).ToString
            End Select

            cmbSleeveElbowCir.Properties.Items.Clear()
            Select Case udtGlobal.iUnits
                Case 0 'inches
                    ' Elbow circumference ranges from half the bicep to the bicep plus 3, with
                    ' both ends rounded. Bicep 11 gives 5.5, which CInt rounds to the even 6, up
                    ' to 14. The list runs from 6 to 14 by halves, which is 17 entries.
                    Dim dMin As Double = CInt(udtMeas.Bicep / 2)
                    Dim dMax As Double = CInt(udtMeas.Bicep + 3)
                    d = dMin
                    Do While d <= dMax
                        cmbSleeveElbowCir.Properties.Items.Add(d)
                        d += 0.5
                    Loop
                    cmbSleeveElbowCir.Text = udtDefault.SleeveElbowCir.ToString

                Case 1 'cm
                    Dim dMin As Double = CInt(udtMeas.Bicep / 2 * udtGlobal.dUnits)
                    Dim dMax As Double = CInt((udtMeas.Bicep + 3) * udtGlobal.dUnits)
                    d = dMin
                    Do While d <= dMax
                        ' Entries go through RoundNum as they are added, while d itself keeps its
                        ' exact value for the next step.
                        cmbSleeveElbowCir.Properties.Items.Add(RoundNum(d))
                        d += 1.5
                    Loop
                    cmbSleeveElbowCir.Text = RoundNum(udtDefault.SleeveElbowCir * udtGlobal.dUnits).ToString
            End Select

            cmbSleeveElbowDepth.Properties.Items.Clear()
            Select Case udtGlobal.iUnits
                Case 0 'inches
                    ' The inch limit is gdShWrist less 10, rounded. With gdShWrist 23, the list
                    ' runs from 3 to 13 by whole inches, which is eleven entries. At 12.5 or less,
                    ' CInt gives at most 2 and the list stays empty.
                    Dim dMax As Double = CInt(gdShWrist - 10)
                    d = 3
                    Do While d <= dMax
                        cmbSleeveElbowDepth.Properties.Items.Add(d)
                        d += 1
                    Loop
                    cmbSleeveElbowDepth.Text = udtDefault.SleeveElbowDepth.ToString

                Case 1 'cm
                    ' The cm limit is gdShWrist less 8, scaled by dUnits and rounded with CInt.
                    ' The list starts at 7 and steps by 3, and the text is a whole number from
                    ' CInt.
                    Dim dMax As Double = CInt((gdShWrist - 8) * udtGlobal.dUnits)
                    d = 7
                    Do While d <= dMax
                        cmbSleeveElbowDepth.Properties.Items.Add(RoundNum(d))
                        d += 3
                    Loop
                    cmbSleeveElbowDepth.Text = CInt(udtDefault.SleeveElbowDepth * udtGlobal.dUnits).ToString
            End Select

            cmbSleeveHemWidth.Properties.Items.Clear()
            Select Case udtGlobal.iUnits
                Case 0 'inches
                    d = 0.5
                    Do While d <= 3
                        cmbSleeveHemWidth.Properties.Items.Add(d)
                        d += 0.5
                    Loop
                    cmbSleeveHemWidth.Text = udtDefault.SleeveHemWidth.ToString

                Case 1 'cm
                    ' The cm hem list starts at half an inch scaled by dUnits and rounded, then
                    ' climbs by 1.5 while it does not pass 7.5.
                    Dim dMin As Double = RoundNum(0.5 * udtGlobal.dUnits)
                    d = dMin
                    Do While d <= 7.5
                        cmbSleeveHemWidth.Properties.Items.Add(d)
                        d += 1.5
                    Loop
                    cmbSleeveHemWidth.Text = RoundNum(udtDefault.SleeveHemWidth * udtGlobal.dUnits).ToString
            End Select

            cmbSleeveCapHeight.Properties.Items.Clear()
            Select Case udtGlobal.iUnits
                Case 0 'inches
                    ' Cap height may be negative: from -3 to 1.5 by quarters gives 19 entries.
                    d = -3
                    Do While d <= 1.5
                        cmbSleeveCapHeight.Properties.Items.Add(d)
                        d += 0.25
                    Loop
                    cmbSleeveCapHeight.Text = udtDefault.SleeveCapHeight.ToString

                Case 1 'cm
                    ' Starting at -7.5 and stepping by halves keeps every value on a whole or half
                    ' number. So 3.75 is never hit, the last entry is 3.5, and the list has 23
                    ' entries.
                    d = -7.5
                    Do While d <= 3.75
                        cmbSleeveCapHeight.Properties.Items.Add(d)
                        d += 0.5
                    Loop
                    cmbSleeveCapHeight.Text = RoundNum(udtDefault.SleeveCapHeight * udtGlobal.dUnits).ToString
            End Select

            cmbSleeveCuffWidth.Properties.Items.Clear()
            Select Case udtGlobal.iUnits
                Case 0 'inches
                    d = 0.5
                    ' From 0.5 to 5 by halves gives ten entries.
                    Do While d <= 5
                        cmbSleeveCuffWidth.Properties.Items.Add(d)
                        d += 0.5
                    Loop
                    cmbSleeveCuffWidth.Text = udtDefault.SleeveCuffWidth.ToString

                Case 1 'cm
                    d = 1.5
                    ' Starting at 1.5 and stepping by 1.5 reaches 12 and stops before 13.5, so
                    ' 12.5 is never listed and there are eight entries.
                    Do While d <= 12.5
                        cmbSleeveCuffWidth.Properties.Items.Add(d)
                        d += 1.5
                    Loop
                    cmbSleeveCuffWidth.Text = RoundNum(udtDefault.SleeveCuffWidth * udtGlobal.dUnits).ToString
            End Select

            cmbSleeveCuffLength.Properties.Items.Clear()
            Select Case udtGlobal.iUnits
                Case 0 'inches
                    ' Cuff length starts at the exact wrist circumference with no rounding. With
                    ' gdWristCir 6.3, the entries are 6.3, 6.8, 7.3 and so on, up to the bicep
                    ' plus 3.
                    Dim dMin As Double = gdWristCir
                    Dim dMax As Double = udtMeas.Bicep + 3
                    d = dMin
                    Do While d <= dMax
                        cmbSleeveCuffLength.Properties.Items.Add(d)
                        d += 0.5
                    Loop
                    cmbSleeveCuffLength.Text = udtDefault.SleeveCuffLength.ToString

                Case 1 'cm
                    ' Both cm bounds are put through RoundNum after scaling, and the list climbs
                    ' by 1.5.
                    Dim dMin As Double = RoundNum(gdWristCir * udtGlobal.dUnits)
                    Dim dMax As Double = RoundNum((udtMeas.Bicep + 3) * udtGlobal.dUnits)
                    d = dMin
                    Do While d <= dMax
                        cmbSleeveCuffLength.Properties.Items.Add(d)
                        d += 1.5
                    Loop
                    cmbSleeveCuffLength.Text = RoundNum(udtDefault.SleeveCuffLength * udtGlobal.dUnits).ToString
            End Select

        Catch ex As Exception
            ' A failure anywhere in this method leaves every list after that point as it was
            ' before the call.
            GeneralErrorNoDialog(System.Reflection.MethodInfo.GetCurrentMethod.Name, ex)
            Exit Sub
        End Try
    End Sub

    ''' <summary>
    ''' Fills the length and hem lists for five pant styles and four sleeve lengths on frmDefaults.
    ''' All pant length lists share one range and all pant hem lists share another, so only the
    ''' selected text differs between styles. The sleeve lists follow the same pattern, with limits
    ''' taken from gdShWrist, gdWristCir and udtMeas.Bicep.
    ''' </summary>
    Friend Sub LoadDefaultSleevePantSettings()
        'resize all the pant style options
        Dim d As Double
        Dim dMin As Double
        Dim dMax As Double

        Try
            ' dTQ is a quarter of a quarter of hip circumference plus the setting's hip ease. With
            ' HipCir 38 and HipEase 2, it is 40 / 4 * 0.25 = 2.5. CInt below rounds that half to
            ' the even 2, which becomes the first entry of every pant length list.
            Dim dTQ As Double = ((udtMeas.HipCir + udtSetting.HipEase) / 4) * 0.25

            'ankle
            frmDefaults.cmbPantAnkle.Properties.Items.Clear()
            Select Case udtGlobal.iUnits
                Case 0 'inches
                    dMin = CInt(dTQ)
                    ' The upper limit is giInseam plus 4 with no rounding. With giInseam 30 and
                    ' dTQ 2.5, the list runs from 2 to 34 by whole inches, which is 33 entries.
                    dMax = giInseam + 4
                    d = dMin
                    Do While d <= dMax
                        frmDefaults.cmbPantAnkle.Properties.Items.Add(d)
                        d += 1
                    Loop
                    ' Inch length texts are shown as stored, while the hem texts below are rounded
                    ' with CInt.
                    frmDefaults.cmbPantAnkle.Text = udtDefault.PantAnkleLen.ToString
                Case 1 'cm
                    ' Both cm bounds are scaled by dUnits and rounded to whole numbers before the
                    ' loop steps by 3.
                    dMin = CInt(dTQ * udtGlobal.dUnits)
                    dMax = CInt((giInseam + 4) * udtGlobal.dUnits)
                    d = dMin
                    Do While d <= dMax
                        frmDefaults.cmbPantAnkle.Properties.Items.Add(d)
                        d += 3
                    Loop
                    frmDefaults.cmbPantAnkle.Text = CInt(udtDefault.PantAnkleLen * udtGlobal.dUnits).ToString
            End Select

            'ankle hem
            frmDefaults.cmbPantAnkleHem.Properties.Items.Clear()
            Select Case udtGlobal.iUnits
                Case 0 'inches
                    ' Hem widths start at a fixed 10 and reach the thigh circumference plus 3,
                    ' rounded. With gdThighCir 22, the list runs from 10 to 25, which is sixteen
                    ' entries. A thigh below 6.5 leaves the list empty.
                    dMax = CInt(gdThighCir + 3)
                    d = 10
                    Do While d <= dMax
                        frmDefaults.cmbPantAnkleHem.Properties.Items.Add(d)
                        d += 1
                    Loop
                    ' CInt drops the fraction of the stored ankle hem by rounding half to even, so
                    ' a stored 14.5 appears as 14 and 15.5 as 16.
                    frmDefaults.cmbPantAnkleHem.Text = CInt(udtDefault.PantAnkleHem).ToString
                Case 1 'cm
                    dMax = CInt((gdThighCir + 3) * udtGlobal.dUnits)
                    ' The cm hem list starts at a fixed 24 and steps by 3 up to the scaled,
                    ' rounded thigh limit.
                    d = 24
                    Do While d <= dMax
                        frmDefaults.cmbPantAnkleHem.Properties.Items.Add(d)
                        d += 3
                    Loop
                    frmDefaults.cmbPantAnkleHem.Text = CInt(udtDefault.PantAnkleHem * udtGlobal.dUnits).ToString
            End Select

            'bermuda
            frmDefaults.cmbPantBermuda.Properties.Items.Clear()
            ' Bermuda, capri, knee and shorts repeat the ankle ranges block by block. A change to
            ' the ankle range does not carry over to these blocks.
            Select Case udtGlobal.iUnits
                Case 0 'inches
                    dMin = CInt(dTQ)
                    dMax = giInseam + 4
                    d = dMin
                    Do While d <= dMax
                        frmDefaults.cmbPantBermuda.Properties.Items.Add(d)
                        d += 1
                    Loop
                    ' Shown as stored in inches. Only the udtDefault field read for the text
                    ' differs from the ankle block.
                    frmDefaults.cmbPantBermuda.Text = udtDefault.PantBermudaLen.ToString
                Case 1 'cm
                    dMin = CInt(dTQ * udtGlobal.dUnits)
                    dMax = CInt((giInseam + 4) * udtGlobal.dUnits)
                    d = dMin
                    Do While d <= dMax
                        frmDefaults.cmbPantBermuda.Properties.Items.Add(d)
                        d += 3
                    Loop
                    frmDefaults.cmbPantBermuda.Text = CInt(udtDefault.PantBermudaLen * udtGlobal.dUnits).ToString
            End Select

            'bermuda hem
            frmDefaults.cmbPantBermudaHem.Properties.Items.Clear()
            ' The hem range has the same fixed start as the ankle hem, so a thigh below 6.5
            ' empties this list too.
            Select Case udtGlobal.iUnits
                Case 0 'inches
                    dMax = CInt(gdThighCir + 3)
                    d = 10
                    Do While d <= dMax
                        frmDefaults.cmbPantBermudaHem.Properties.Items.Add(d)
                        d += 1
                    Loop
                    ' Rounded to whole inches, like the other pant hems.
                    frmDefaults.cmbPantBermudaHem.Text = CInt(udtDefault.PantBermudaHem).ToString
                Case 1 'cm
                    dMax = CInt((gdThighCir + 3) * udtGlobal.dUnits)
                    d = 24
                    Do While d <= dMax
                        frmDefaults.cmbPantBermudaHem.Properties.Items.Add(d)
                        d += 3
                    Loop
                    frmDefaults.cmbPantBermudaHem.Text = CInt(udtDefault.PantBermudaHem * udtGlobal.dUnits).ToString
            End Select

            'capri
            frmDefaults.cmbPantCapri.Properties.Items.Clear()
            ' Capri uses the dTQ-based start and the giInseam-based limit unchanged.
            Select Case udtGlobal.iUnits
                Case 0 'inches
                    dMin = CInt(dTQ)
                    dMax = giInseam + 4
                    d = dMin
                    Do While d <= dMax
                        frmDefaults.cmbPantCapri.Properties.Items.Add(d)
                        d += 1
                    Loop
                    frmDefaults.cmbPantCapri.Text = udtDefault.PantCapriLen.ToString
                Case 1 'cm
                    dMin = CInt(dTQ * udtGlobal.dUnits)
                    dMax = CInt((giInseam + 4) * udtGlobal.dUnits)
                    d = dMin
                    Do While d <= dMax
                        frmDefaults.cmbPantCapri.Properties.Items.Add(d)
                        d += 3
                    Loop
                    frmDefaults.cmbPantCapri.Text = CInt(udtDefault.PantCapriLen * udtGlobal.dUnits).ToString
            End Select

            'capri hem
            frmDefaults.cmbPantCapriHem.Properties.Items.Clear()
            Select Case udtGlobal.iUnits
                Case 0 'inches
                    dMax = CInt(gdThighCir + 3)
                    d = 10
                    Do While d <= dMax
                        frmDefaults.cmbPantCapriHem.Properties.Items.Add(d)
                        d += 1
                    Loop
                    ' As with the ankle hem, a fractional stored capri hem is shown rounded half
                    ' to even.
                    frmDefaults.cmbPantCapriHem.Text = CInt(udtDefault.PantCapriHem).ToString
                Case 1 'cm
                    dMax = CInt((gdThighCir + 3) * udtGlobal.dUnits)
                    d = 24
                    Do While d <= dMax
                        frmDefaults.cmbPantCapriHem.Properties.Items.Add(d)
                        d += 3
                    Loop
                    frmDefaults.cmbPantCapriHem.Text = CInt(udtDefault.PantCapriHem * udtGlobal.dUnits).ToString
            End Select

            'knee 
            frmDefaults.cmbPantKnee.Properties.Items.Clear()
            ' The knee length list also reuses the shared pant length range, so its first entry is
            ' CInt(dTQ).
            Select Case udtGlobal.iUnits
                Case 0 'inches
                    dMin = CInt(dTQ)
                    dMax = giInseam + 4
                    d = dMin
                    Do While d <= dMax
                        frmDefaults.cmbPantKnee.Properties.Items.Add(d)
                        d += 1
                    Loop
                    frmDefaults.cmbPantKnee.Text = udtDefault.PantKneeLen.ToString
                Case 1 'cm
                    dMin = CInt(dTQ * udtGlobal.dUnits)
                    dMax = CInt((giInseam + 4) * udtGlobal.dUnits)
                    d = dMin
                    Do While d <= dMax
                        frmDefaults.cmbPantKnee.Properties.Items.Add(d)
                        d += 3
                    Loop
                    frmDefaults.cmbPantKnee.Text = CInt(udtDefault.PantKneeLen * udtGlobal.dUnits).ToString
            End Select

            'knee hem
            frmDefaults.cmbPantKneeHem.Properties.Items.Clear()
            Select Case udtGlobal.iUnits
                Case 0 'inches
                    dMax = CInt(gdThighCir + 3)
                    d = 10
                    Do While d <= dMax
                        frmDefaults.cmbPantKneeHem.Properties.Items.Add(d)
                        d += 1
                    Loop
                    frmDefaults.cmbPantKneeHem.Text = CInt(udtDefault.PantKneeHem).ToString
                Case 1 'cm
                    dMax = CInt((gdThighCir + 3) * udtGlobal.dUnits)
                    d = 24
                    Do While d <= dMax
                        frmDefaults.cmbPantKneeHem.Properties.Items.Add(d)
                        d += 3
                    Loop
                    frmDefaults.cmbPantKneeHem.Text = CInt(udtDefault.PantKneeHem * udtGlobal.dUnits).ToString
            End Select

            'shorts
            frmDefaults.cmbPantShorts.Properties.Items.Clear()
            ' The shorts list is bounded like the others and differs only in reading PantShortsLen
            ' for its text.
            Select Case udtGlobal.iUnits
                Case 0 'inches
                    dMin = CInt(dTQ)
                    dMax = giInseam + 4
                    d = dMin
                    Do While d <= dMax
                        frmDefaults.cmbPantShorts.Properties.Items.Add(d)
                        d += 1
                    Loop
                    frmDefaults.cmbPantShorts.Text = udtDefault.PantShortsLen.ToString
                Case 1 'cm
                    dMin = CInt(dTQ * udtGlobal.dUnits)
                    dMax = CInt((giInseam + 4) * udtGlobal.dUnits)
                    d = dMin
                    Do While d <= dMax
                        frmDefaults.cmbPantShorts.Properties.Items.Add(d)
                        d += 3
                    Loop
                    frmDefaults.cmbPantShorts.Text = CInt(udtDefault.PantShortsLen * udtGlobal.dUnits).ToString
            End Select

            'shorts hem
            frmDefaults.cmbPantShortsHem.Properties.Items.Clear()
            Select Case udtGlobal.iUnits
                Case 0 'inches
                    dMax = CInt(gdThighCir + 3)
                    d = 10
                    Do While d <= dMax
                        frmDefaults.cmbPantShortsHem.Properties.Items.Add(d)
                        d += 1
                    Loop
                    frmDefaults.cmbPantShortsHem.Text = CInt(udtDefault.PantShortsHem).ToString
                Case 1 'cm
                    dMax = CInt((gdThighCir + 3) * udtGlobal.dUnits)
                    d = 24
                    Do While d <= dMax
                        frmDefaults.cmbPantShortsHem.Properties.Items.Add(d)
                        d += 3
                    Loop
                    frmDefaults.cmbPantShortsHem.Text = CInt(udtDefault.PantShortsHem * udtGlobal.dUnits).ToString
            End Select


            'short sleeve
            frmDefaults.cmbSleeveShort.Properties.Items.Clear()
            Select Case udtGlobal.iUnits
                Case 0 'inches
                    ' The short sleeve limit is gdShWrist plus 2 without rounding. With gdShWrist
                    ' 23.3, the list runs from 2 to 25 by halves, which is 47 entries, because
                    ' 25.5 would pass 25.3.
                    dMax = gdShWrist + 2
                    d = 2
                    Do While d <= dMax
                        frmDefaults.cmbSleeveShort.Properties.Items.Add(d)
                        d += 0.5
                    Loop
                    frmDefaults.cmbSleeveShort.Text = udtDefault.SleeveShortLen.ToString
                Case 1 'cm
                    ' In cm the limit is scaled and rounded with CInt, and the entries start at 5
                    ' and step by 1.5.
                    dMax = CInt((gdShWrist + 2) * udtGlobal.dUnits)
                    d = 5
                    Do While d <= dMax
                        frmDefaults.cmbSleeveShort.Properties.Items.Add(d)
                        d += 1.5
                    Loop
                    frmDefaults.cmbSleeveShort.Text = RoundNum(udtDefault.SleeveShortLen * udtGlobal.dUnits).ToString
            End Select

            'short sleeve hem
            frmDefaults.cmbSleeveShortHem.Properties.Items.Clear()
            Select Case udtGlobal.iUnits
                Case 0 'inches
                    ' The short sleeve hem range rounds both ends with CInt. With gdWristCir 6.3
                    ' and Bicep 11, the list runs from 7 to 16 by halves, which is 19 entries.
                    dMin = CInt(gdWristCir + 1)
                    dMax = CInt(udtMeas.Bicep + 5)
                    d = dMin
                    Do While d <= dMax
                        frmDefaults.cmbSleeveShortHem.Properties.Items.Add(d)
                        d += 0.5
                    Loop
                    frmDefaults.cmbSleeveShortHem.Text = udtDefault.SleeveShortHem.ToString
                Case 1 'cm
                    dMin = CInt((gdWristCir + 1) * udtGlobal.dUnits)
                    dMax = CInt((udtMeas.Bicep + 5) * udtGlobal.dUnits)
                    d = dMin
                    Do While d <= dMax
                        frmDefaults.cmbSleeveShortHem.Properties.Items.Add(d)
                        d += 1.5
                    Loop
                    frmDefaults.cmbSleeveShortHem.Text = RoundNum(udtDefault.SleeveShortHem * udtGlobal.dUnits).ToString
            End Select

            'elbow sleeve
            frmDefaults.cmbSleeveElbowLen.Properties.Items.Clear()
            Select Case udtGlobal.iUnits
                Case 0 'inches
                    ' Elbow length uses the same limits as the short sleeve list.
                    dMax = gdShWrist + 2
                    d = 2
                    Do While d <= dMax
                        frmDefaults.cmbSleeveElbowLen.Properties.Items.Add(d)
                        d += 0.5
                    Loop
                    frmDefaults.cmbSleeveElbowLen.Text = udtDefault.SleeveElbowLen.ToString
                Case 1 'cm
                    dMax = CInt((gdShWrist + 2) * udtGlobal.dUnits)
                    d = 5
                    Do While d <= dMax
                        frmDefaults.cmbSleeveElbowLen.Properties.Items.Add(d)
                        d += 1.5
                    Loop
                    frmDefaults.cmbSleeveElbowLen.Text = RoundNum(udtDefault.SleeveElbowLen * udtGlobal.dUnits).ToString
            End Select

            'elbow sleeve hem
            frmDefaults.cmbSleeveElbowHem.Properties.Items.Clear()
            Select Case udtGlobal.iUnits
                Case 0 'inches
                    ' Here the lower bound is not rounded. With gdWristCir 6.3, the list starts at
                    ' 7.3, and the entries fall on 7.3, 7.8 and so on up to 15.8 when the rounded
                    ' bicep limit is 16.
                    dMin = gdWristCir + 1
                    dMax = CInt(udtMeas.Bicep + 5)
                    d = dMin
                    Do While d <= dMax
                        frmDefaults.cmbSleeveElbowHem.Properties.Items.Add(d)
                        d += 0.5
                    Loop
                    frmDefaults.cmbSleeveElbowHem.Text = udtDefault.SleeveElbowHem.ToString
                Case 1 'cm
                    dMin = CInt((gdWristCir + 1) * udtGlobal.dUnits)
                    dMax = CInt((udtMeas.Bicep + 5) * udtGlobal.dUnits)
                    d = dMin
                    Do While d <= dMax
                        frmDefaults.cmbSleeveElbowHem.Properties.Items.Add(d)
                        d += 1.5
                    Loop
                    frmDefaults.cmbSleeveElbowHem.Text = RoundNum(udtDefault.SleeveElbowHem * udtGlobal.dUnits).ToString
            End Select

            '3/4 sleeve
            frmDefaults.cmbSleeveThree.Properties.Items.Clear()
            Select Case udtGlobal.iUnits
                Case 0 'inches
                    ' The three-quarter length uses the same limits as the short and elbow sleeve
                    ' lengths.
                    dMax = gdShWrist + 2
                    d = 2
                    Do While d <= dMax
                        frmDefaults.cmbSleeveThree.Properties.Items.Add(d)
                        d += 0.5
                    Loop
                    frmDefaults.cmbSleeveThree.Text = udtDefault.SleeveThreeQtrLen.ToString
                Case 1 'cm
                    dMax = CInt((gdShWrist + 2) * udtGlobal.dUnits)
                    d = 5
                    Do While d <= dMax
                        frmDefaults.cmbSleeveThree.Properties.Items.Add(d)
                        d += 1.5
                    Loop
                    frmDefaults.cmbSleeveThree.Text = RoundNum(udtDefault.SleeveThreeQtrLen * udtGlobal.dUnits).ToString
            End Select

            '3/4 sleeve hem
            frmDefaults.cmbSleeveThreeHem.Properties.Items.Clear()
            Select Case udtGlobal.iUnits
                Case 0 'inches
                    ' The start is unrounded here as well, so the entries keep the fractional part
                    ' of the wrist circumference plus 1.
                    dMin = gdWristCir + 1
                    dMax = CInt(udtMeas.Bicep + 5)
                    d = dMin
                    Do While d <= dMax
                        frmDefaults.cmbSleeveThreeHem.Properties.Items.Add(d)
                        d += 0.5
                    Loop
                    frmDefaults.cmbSleeveThreeHem.Text = udtDefault.SleeveThreeQtrHem.ToString
                Case 1 'cm
                    dMin = CInt((gdWristCir + 1) * udtGlobal.dUnits)
                    dMax = CInt((udtMeas.Bicep + 5) * udtGlobal.dUnits)
                    d = dMin
                    Do While d <= dMax
                        frmDefaults.cmbSleeveThreeHem.Properties.Items.Add(d)
                        d += 1.5
                    Loop
                    frmDefaults.cmbSleeveThreeHem.Text = RoundNum(udtDefault.SleeveThreeQtrHem * udtGlobal.dUnits).ToString
            End Select

            'wrist length sleeve
            frmDefaults.cmbSleeveWrist.Properties.Items.Clear()
            Select Case udtGlobal.iUnits
                Case 0 'inches
                    ' The wrist-length limit is gdShWrist less 3, the only sleeve length list here
                    ' whose limit lies below gdShWrist. With gdShWrist 23, the list runs from 2 to
                    ' 20 by halves.
                    dMax = gdShWrist - 3
                    d = 2
                    Do While d <= dMax
                        frmDefaults.cmbSleeveWrist.Properties.Items.Add(d)
                        d += 0.5
                    Loop
                    frmDefaults.cmbSleeveWrist.Text = udtDefault.SleeveWristLen.ToString
                Case 1 'cm
                    ' This cm limit goes through RoundNum, while the other cm sleeve length limits
                    ' use CInt.
                    dMax = RoundNum((gdShWrist - 3) * udtGlobal.dUnits)
                    d = 5
                    Do While d <= dMax
                        frmDefaults.cmbSleeveWrist.Properties.Items.Add(d)
                        d += 1.5
                    Loop
                    frmDefaults.cmbSleeveWrist.Text = RoundNum(udtDefault.SleeveWristLen * udtGlobal.dUnits).ToString
            End Select

            'wrist length sleeve hem
            frmDefaults.cmbSleeveWristHem.Properties.Items.Clear()
            Select Case udtGlobal.iUnits
                Case 0 'inches
                    ' The unrounded start matches the elbow and three-quarter hems.
                    dMin = gdWristCir + 1
                    dMax = CInt(udtMeas.Bicep + 5)
                    d = dMin
                    Do While d <= dMax
                        frmDefaults.cmbSleeveWristHem.Properties.Items.Add(d)
                        d += 0.5
                    Loop
                    frmDefaults.cmbSleeveWristHem.Text = udtDefault.SleeveWristHem.ToString
                Case 1 'cm
                    dMin = CInt((gdWristCir + 1) * udtGlobal.dUnits)
                    dMax = CInt((udtMeas.Bicep + 5) * udtGlobal.dUnits)
                    d = dMin
                    Do While d <= dMax
                        frmDefaults.cmbSleeveWristHem.Properties.Items.Add(d)
                        d += 1.5
                    Loop
                    frmDefaults.cmbSleeveWristHem.Text = RoundNum(udtDefault.SleeveWristHem * udtGlobal.dUnits).ToString
            End Select

        Catch ex As Exception
            ' Any failure here leaves the lists after it unfilled. A throw in a pant block
            ' therefore also skips every sleeve list.
            GeneralErrorNoDialog(System.Reflection.MethodInfo.GetCurrentMethod.Name, ex)
            Exit Sub
        End Try
    End Sub

    ''' <summary>
    ''' Fills five skirt length lists and five sheath length lists, then ticks the stored sheath and
    ''' skirt buttons. The counter n is an Integer, so every entry is a whole number, and the cm
    ''' lists step by 3.
    ''' </summary>
    Friend Sub LoadDefaultSheathSkirtSettings()
        Dim n As Integer

        Try

            'skirt mini
            frmDefaults.cmbSkirtMini.Properties.Items.Clear()
            Select Case udtGlobal.iUnits
                Case 0 'inches
                    ' Skirt lengths run from the rounded hip depth to the rounded gdSideseam plus
                    ' 4. HipDepth 8 and gdSideseam 40 give 8 to 44, which is 37 entries. The loop
                    ' bound is recomputed on each pass but does not change inside the loop.
                    n = CInt(udtSetting.HipDepth)
                    Do While n <= CInt(gdSideseam + 4)
                        frmDefaults.cmbSkirtMini.Properties.Items.Add(n)
                        n += 1
                    Loop
                    ' The inch text is the stored value, which may carry a fraction even though
                    ' every entry is whole.
                    frmDefaults.cmbSkirtMini.Text = udtDefault.SkirtMiniLen.ToString
                Case 1 'cm
                    ' The cm bounds are scaled by dUnits before CInt, so the start is whole, and
                    ' the entries climb by 3.
                    n = CInt(udtSetting.HipDepth * udtGlobal.dUnits)
                    Do While n <= CInt((gdSideseam + 4) * udtGlobal.dUnits)
                        frmDefaults.cmbSkirtMini.Properties.Items.Add(n)
                        n += 3
                    Loop
                    frmDefaults.cmbSkirtMini.Text = CInt(udtDefault.SkirtMiniLen * udtGlobal.dUnits).ToString
            End Select

            'skirt knee
            frmDefaults.cmbSkirtKnee.Properties.Items.Clear()
            Select Case udtGlobal.iUnits
                Case 0 'inches
                    ' The knee, midi, maxi and floor skirt lists use the same range as the mini
                    ' list. Only the text read from udtDefault changes.
                    n = CInt(udtSetting.HipDepth)
                    Do While n <= CInt(gdSideseam + 4)
                        frmDefaults.cmbSkirtKnee.Properties.Items.Add(n)
                        n += 1
                    Loop
                    frmDefaults.cmbSkirtKnee.Text = udtDefault.SkirtKneeLen.ToString
                Case 1 'cm
                    n = CInt(udtSetting.HipDepth * udtGlobal.dUnits)
                    Do While n <= CInt((gdSideseam + 4) * udtGlobal.dUnits)
                        frmDefaults.cmbSkirtKnee.Properties.Items.Add(n)
                        n += 3
                    Loop
                    frmDefaults.cmbSkirtKnee.Text = CInt(udtDefault.SkirtKneeLen * udtGlobal.dUnits).ToString
            End Select

            'skirt midi
            frmDefaults.cmbSkirtMidi.Properties.Items.Clear()
            Select Case udtGlobal.iUnits
                Case 0 'inches
                    n = CInt(udtSetting.HipDepth)
                    Do While n <= CInt(gdSideseam + 4)
                        frmDefaults.cmbSkirtMidi.Properties.Items.Add(n)
                        n += 1
                    Loop
                    frmDefaults.cmbSkirtMidi.Text = udtDefault.SkirtMidiLen.ToString
                Case 1 'cm
                    n = CInt(udtSetting.HipDepth * udtGlobal.dUnits)
                    Do While n <= CInt((gdSideseam + 4) * udtGlobal.dUnits)
                        frmDefaults.cmbSkirtMidi.Properties.Items.Add(n)
                        n += 3
                    Loop
                    frmDefaults.cmbSkirtMidi.Text = CInt(udtDefault.SkirtMidiLen * udtGlobal.dUnits).ToString
            End Select

            'skirt maxi
            frmDefaults.cmbSkirtMaxi.Properties.Items.Clear()
            Select Case udtGlobal.iUnits
                Case 0 'inches
                    n = CInt(udtSetting.HipDepth)
                    Do While n <= CInt(gdSideseam + 4)
                        frmDefaults.cmbSkirtMaxi.Properties.Items.Add(n)
                        n += 1
                    Loop
                    frmDefaults.cmbSkirtMaxi.Text = udtDefault.SkirtMaxiLen.ToString
                Case 1 'cm
                    n = CInt(udtSetting.HipDepth * udtGlobal.dUnits)
                    Do While n <= CInt((gdSideseam + 4) * udtGlobal.dUnits)
                        frmDefaults.cmbSkirtMaxi.Properties.Items.Add(n)
                        n += 3
                    Loop
                    frmDefaults.cmbSkirtMaxi.Text = CInt(udtDefault.SkirtMaxiLen * udtGlobal.dUnits).ToString
            End Select

            'skirt floor
            frmDefaults.cmbSkirtFloor.Properties.Items.Clear()
            Select Case udtGlobal.iUnits
                Case 0 'inches
                    n = CInt(udtSetting.HipDepth)
                    Do While n <= CInt(gdSideseam + 4)
                        frmDefaults.cmbSkirtFloor.Properties.Items.Add(n)
                        n += 1
                    Loop
                    frmDefaults.cmbSkirtFloor.Text = udtDefault.SkirtFloorLen.ToString
                Case 1 'cm
                    n = CInt(udtSetting.HipDepth * udtGlobal.dUnits)
                    Do While n <= CInt((gdSideseam + 4) * udtGlobal.dUnits)
                        frmDefaults.cmbSkirtFloor.Properties.Items.Add(n)
                        n += 3
                    Loop
                    frmDefaults.cmbSkirtFloor.Text = CInt(udtDefault.SkirtFloorLen * udtGlobal.dUnits).ToString
            End Select

            'sheath blouse
            frmDefaults.cmbSheathBlouse.Properties.Items.Clear()
            Select Case udtGlobal.iUnits
                Case 0 'inches
                    ' Sheath ranges are measured from the rounded udtMeas.Cb. With Cb 16.4 and
                    ' HipDepth 8, the start is 16 + 2.67 = 18.67, rounded to 19. With gdSideseam
                    ' 40, the end is 16 + 40 + 4 = 60, so there are 42 entries.
                    n = CInt(CInt(udtMeas.Cb) + (udtSetting.HipDepth / 3))
                    Do While n <= CInt(CInt(udtMeas.Cb) + gdSideseam + 4)
                        frmDefaults.cmbSheathBlouse.Properties.Items.Add(n)
                        n += 1
                    Loop
                    ' Stored sheath lengths are added to the rounded Cb for display, so the text
                    ' is on the same scale as the entries. With Cb 16.4 and SheathShortLen 20, the
                    ' text shows 36.
                    frmDefaults.cmbSheathBlouse.Text = (CInt(udtMeas.Cb) + udtDefault.SheathShortLen).ToString
                Case 1 'cm
                    ' In cm, Cb is not rounded before the third of the hip depth is added. The
                    ' whole sum is scaled and then rounded once.
                    n = CInt((udtMeas.Cb + (udtSetting.HipDepth / 3)) * udtGlobal.dUnits)
                    Do While n <= CInt((udtMeas.Cb + gdSideseam + 4) * udtGlobal.dUnits)
                        frmDefaults.cmbSheathBlouse.Properties.Items.Add(n)
                        n += 3
                    Loop
                    ' Cb and the stored length are summed, scaled and rounded together.
                    frmDefaults.cmbSheathBlouse.Text = (CInt((udtMeas.Cb + udtDefault.SheathShortLen) * udtGlobal.dUnits)).ToString
            End Select

            'sheath mini
            frmDefaults.cmbSheathMini.Properties.Items.Clear()
            Select Case udtGlobal.iUnits
                Case 0 'inches
                    ' The mini, knee, midi, maxi and floor sheath lists copy the blouse range.
                    ' Each text adds its own stored length to Cb.
                    n = CInt(CInt(udtMeas.Cb) + (udtSetting.HipDepth / 3))
                    Do While n <= CInt(CInt(udtMeas.Cb) + gdSideseam + 4)
                        frmDefaults.cmbSheathMini.Properties.Items.Add(n)
                        n += 1
                    Loop
                    frmDefaults.cmbSheathMini.Text = (CInt(udtMeas.Cb) + udtDefault.SheathMiniLen).ToString
                Case 1 'cm
                    n = CInt((udtMeas.Cb + (udtSetting.HipDepth / 3)) * udtGlobal.dUnits)
                    Do While n <= CInt((udtMeas.Cb + gdSideseam + 4) * udtGlobal.dUnits)
                        frmDefaults.cmbSheathMini.Properties.Items.Add(n)
                        n += 3
                    Loop
                    frmDefaults.cmbSheathMini.Text = (CInt((udtMeas.Cb + udtDefault.SheathMiniLen) * udtGlobal.dUnits)).ToString
            End Select

            'sheath knee
            frmDefaults.cmbSheathKnee.Properties.Items.Clear()
            Select Case udtGlobal.iUnits
                Case 0 'inches
                    n = CInt(CInt(udtMeas.Cb) + (udtSetting.HipDepth / 3))
                    Do While n <= CInt(CInt(udtMeas.Cb) + gdSideseam + 4)
                        frmDefaults.cmbSheathKnee.Properties.Items.Add(n)
                        n += 1
                    Loop
                    frmDefaults.cmbSheathKnee.Text = (CInt(udtMeas.Cb) + udtDefault.SheathKneeLen).ToString
                Case 1 'cm
                    n = CInt((udtMeas.Cb + (udtSetting.HipDepth / 3)) * udtGlobal.dUnits)
                    Do While n <= CInt((udtMeas.Cb + gdSideseam + 4) * udtGlobal.dUnits)
                        frmDefaults.cmbSheathKnee.Properties.Items.Add(n)
                        n += 3
                    Loop
                    frmDefaults.cmbSheathKnee.Text = (CInt((udtMeas.Cb + udtDefault.SheathKneeLen) * udtGlobal.dUnits)).ToString
            End Select

            'sheath midi
            frmDefaults.cmbSheathMidi.Properties.Items.Clear()
            Select Case udtGlobal.iUnits
                Case 0 'inches
                    n = CInt(CInt(udtMeas.Cb) + (udtSetting.HipDepth / 3))
                    Do While n <= CInt(CInt(udtMeas.Cb) + gdSideseam + 4)
                        frmDefaults.cmbSheathMidi.Properties.Items.Add(n)
                        n += 1
                    Loop
                    frmDefaults.cmbSheathMidi.Text = (CInt(udtMeas.Cb) + udtDefault.SheathMidiLen).ToString
                Case 1 'cm
                    n = CInt((udtMeas.Cb + (udtSetting.HipDepth / 3)) * udtGlobal.dUnits)
                    Do While n <= CInt((udtMeas.Cb + gdSideseam + 4) * udtGlobal.dUnits)
                        frmDefaults.cmbSheathMidi.Properties.Items.Add(n)
                        n += 3
                    Loop
                    frmDefaults.cmbSheathMidi.Text = (CInt((udtMeas.Cb + udtDefault.SheathMidiLen) * udtGlobal.dUnits)).ToString
            End Select

            'sheath maxi
            frmDefaults.cmbSheathMaxi.Properties.Items.Clear()
            Select Case udtGlobal.iUnits
                Case 0 'inches
                    n = CInt(CInt(udtMeas.Cb) + (udtSetting.HipDepth / 3))
                    Do While n <= CInt(CInt(udtMeas.Cb) + gdSideseam + 4)
                        frmDefaults.cmbSheathMaxi.Properties.Items.Add(n)
                        n += 1
                    Loop
                    frmDefaults.cmbSheathMaxi.Text = (CInt(udtMeas.Cb) + udtDefault.SheathMaxiLen).ToString
                Case 1 'cm
                    n = CInt((udtMeas.Cb + (udtSetting.HipDepth / 3)) * udtGlobal.dUnits)
                    Do While n <= CInt((udtMeas.Cb + gdSideseam + 4) * udtGlobal.dUnits)
                        frmDefaults.cmbSheathMaxi.Properties.Items.Add(n)
                        n += 3
                    Loop
                    frmDefaults.cmbSheathMaxi.Text = (CInt((udtMeas.Cb + udtDefault.SheathMaxiLen) * udtGlobal.dUnits)).ToString
            End Select


            'sheath floor
            frmDefaults.cmbSheathFloor.Properties.Items.Clear()
            Select Case udtGlobal.iUnits
                Case 0 'inches
                    n = CInt(CInt(udtMeas.Cb) + (udtSetting.HipDepth / 3))
                    Do While n <= CInt(CInt(udtMeas.Cb) + gdSideseam + 4)
                        frmDefaults.cmbSheathFloor.Properties.Items.Add(n)
                        n += 1
                    Loop
                    ' The floor text adds SheathFloorLen to the rounded Cb, as the other sheath
                    ' texts do.
                    frmDefaults.cmbSheathFloor.Text = (CInt(udtMeas.Cb) + udtDefault.SheathFloorLen).ToString
                Case 1 'cm
                    n = CInt((udtMeas.Cb + (udtSetting.HipDepth / 3)) * udtGlobal.dUnits)
                    Do While n <= CInt((udtMeas.Cb + gdSideseam + 4) * udtGlobal.dUnits)
                        frmDefaults.cmbSheathFloor.Properties.Items.Add(n)
                        n += 3
                    Loop
                    frmDefaults.cmbSheathFloor.Text = (CInt((udtMeas.Cb + udtDefault.SheathFloorLen) * udtGlobal.dUnits)).ToString
            End Select


            ' These two lines index the button arrays directly. An empty slot or an out-of-range
            ' option throws into the Catch. Because the sheath button is set first, a failure
            ' there also skips the skirt button. All lists above are already filled by then.
            DSheathLengthBtns(udtDefault.SheathLenOption).Checked = True
            DSkirtLengthBtns(udtDefault.SkirtLenOption).Checked = True

        Catch ex As Exception
            ' The Catch passes the method name and exception on and does not rethrow, so the
            ' caller sees no failure.
            GeneralErrorNoDialog(System.Reflection.MethodInfo.GetCurrentMethod.Name, ex)
            Exit Sub
        End Try
    End Sub

End Module
