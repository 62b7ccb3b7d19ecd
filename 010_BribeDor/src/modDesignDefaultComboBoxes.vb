' Fills the size combo boxes of the design-defaults screen with lists of selectable values, then
' shows the stored default for each box as its text. Each section follows the same pattern: clear
' the items, branch on udtGlobal.iUnits, add values from a lower bound up to an inclusive upper
' bound, and set Text from the matching udtDefault field. Mode 0 uses the stored value as it is,
' while mode 1 first scales it by udtGlobal.dUnits. Many bounds come from measurements in udtMeas
' and udtSetting and from globals such as gdSideseam, gdShWrist, gdWristCir, gdThighCir and
' giInseam, so those must be loaded before these Subs run. Each Sub has a single Try block that
' passes any exception to GeneralError along with the Sub's own name.
Imports DevExpress.XtraEditors.Controls
Imports PLUSManaged

Module modDesignDefaultComboBoxes
    ''' <summary>
    ''' Builds the seam, hem-width and facing-width boxes, which are named without a form qualifier.
    ''' If udtGlobal.iUnits is neither 0 nor 1, each box is cleared and left empty, and its Text is
    ''' not touched.
    ''' </summary>
    Friend Sub LoadDesignDefaultEaseComboBoxes()

        Dim dSize As Double

        ' An exception in one section skips every later section. Boxes whose Clear has not yet run
        ' keep the items from any earlier call.
        Try
            ' Seam settings combobox
            cmbSeams.Properties.Items.Clear()

            Select Case udtGlobal.iUnits
                Case 0
                    dSize = 0
                    ' Stepping from 0 by 0.125 gives 11 values, 0 through 1.25. The value 0.125 is
                    ' exact in binary floating point, so the sum lands exactly on 1.25 and the <=
                    ' test includes it.
                    Do While dSize <= 1.25
                        cmbSeams.Properties.Items.Add(dSize)
                        dSize = dSize + 0.125
                    Loop
                    ' Mode 0 shows SeamAll as it is. Mode 1 shows it through ConvertINCM. Either
                    ' way, only the displayed text changes; udtDefault.SeamAll itself is not
                    ' modified here.
                    cmbSeams.Text = udtDefault.SeamAll.ToString
                Case 1
                    ' Mode 1 adds a fixed list of nine items as Strings rather than Doubles. Code
                    ' that reads SelectedItem from this box therefore gets a String in this mode.
                    ' Each literal's ToString follows the current culture, so the decimal
                    ' separator can differ between machines.
                    cmbSeams.Properties.Items.Add(0.ToString)
                    cmbSeams.Properties.Items.Add(0.3.ToString)
                    cmbSeams.Properties.Items.Add(0.6.ToString)
                    cmbSeams.Properties.Items.Add(1.ToString)
                    cmbSeams.Properties.Items.Add(1.3.ToString)
                    cmbSeams.Properties.Items.Add(1.6.ToString)
                    cmbSeams.Properties.Items.Add(2.ToString)
                    cmbSeams.Properties.Items.Add(2.3.ToString)
                    cmbSeams.Properties.Items.Add(3.ToString)
                    cmbSeams.Text = ConvertINCM(udtDefault.SeamAll).ToString()
            End Select

            ' Hem width combobox
            cmbHemWidth.Properties.Items.Clear()
            ' A zero hem width is replaced by 2 inside udtDefault itself. The fallback therefore
            ' stays in the shared defaults after this call, not only on screen.
            If udtDefault.HemWidth = 0 Then udtDefault.HemWidth = 2

            Select Case udtGlobal.iUnits
                Case 0
                    dSize = 0.5
                    ' Gives 0.5, 1, 1.5, 2, 2.5 and 3: six values, all exact in binary, so 3 is
                    ' included.
                    Do While dSize <= 3
                        cmbHemWidth.Properties.Items.Add(dSize)
                        dSize = dSize + 0.5
                    Loop
                    cmbHemWidth.Text = udtDefault.HemWidth.ToString
                Case 1
                    dSize = 1.5
                    ' Gives 1.5, 3, 4.5, 6 and 7.5: five values.
                    Do While dSize <= 7.5
                        cmbHemWidth.Properties.Items.Add(dSize)
                        dSize = dSize + 1.5
                    Loop
                    ' The text is the stored width times dUnits passed through RoundNum. The list
                    ' is not searched, so the shown text need not match any item.
                    cmbHemWidth.Text = RoundNum(udtDefault.HemWidth * udtGlobal.dUnits).ToString
            End Select

            ' Facing width combobox
            cmbFacings.Properties.Items.Clear()
            ' Uses the same zero fallback of 2 as the hem width, again written back into
            ' udtDefault.
            If udtDefault.FacingWidth = 0 Then udtDefault.FacingWidth = 2

            Select Case udtGlobal.iUnits
                Case 0
                    dSize = 1.5
                    ' Gives ten values, 1.5 through 6 in steps of 0.5.
                    Do While dSize <= 6
                        cmbFacings.Properties.Items.Add(dSize)
                        dSize = dSize + 0.5
                    Loop
                    cmbFacings.Text = udtDefault.FacingWidth.ToString
                Case 1
                    dSize = 3.75
                    ' The start of 3.75 is not a multiple of the step. The list runs 3.75, 5.25,
                    ' 6.75, 8.25, 9.75, 11.25, 12.75 and 14.25 (eight values), because 14.25 + 1.5
                    ' = 15.75 passes the bound of 15.
                    Do While dSize <= 15
                        cmbFacings.Properties.Items.Add(dSize)
                        dSize = dSize + 1.5
                    Loop
                    cmbFacings.Text = RoundNum(udtDefault.FacingWidth * udtGlobal.dUnits).ToString
            End Select
        Catch ex As Exception
            ' The reported name comes from reflection on the running method, so it follows the Sub
            ' if it is renamed.
            GeneralError(System.Reflection.MethodBase.GetCurrentMethod().Name, ex)
        End Try
    End Sub


    ''' <summary>
    ''' Builds the crotch-extension, collar, knee, waistband, flare, pocket and sleeve elbow, hem,
    ''' cap and cuff boxes. It also checks the stored pant-length, sleeve-length and crotch-cut
    ''' option buttons.
    ''' </summary>
    Friend Sub LoadDesignDefaultComboBoxes()

        Dim dSize As Double

        Try
            ' A zero in any of these option fields gets a fixed fallback, written into udtDefault.
            ' This must happen before the three lookups below, which use PantLengthOption,
            ' SleeveLengthOption and PantCrotchCut as keys.
            If udtDefault.PantLengthOption = 0 Then udtDefault.PantLengthOption = 5
            If udtDefault.PantCrotchCut = 0 Then udtDefault.PantCrotchCut = 1
            If udtDefault.SleeveLengthOption = 0 Then udtDefault.SleeveLengthOption = 4
            If udtDefault.ShirtLengthOption = 0 Then udtDefault.ShirtLengthOption = 3
            If udtDefault.WaistFit = 0 Then udtDefault.WaistFit = 1

            ' Each button collection is indexed by the stored option value. Checked is set only
            ' when the lookup returns something other than Nothing.
            If DPantLengthBtns.Item(udtDefault.PantLengthOption) IsNot Nothing Then DPantLengthBtns.Item(udtDefault.PantLengthOption).Checked = True
            If DSleeveLengthBtns.Item(udtDefault.SleeveLengthOption) IsNot Nothing Then DSleeveLengthBtns.Item(udtDefault.SleeveLengthOption).Checked = True
            If DCrotchCutBtns.Item(udtDefault.PantCrotchCut) IsNot Nothing Then DCrotchCutBtns.Item(udtDefault.PantCrotchCut).Checked = True

            ' Front crotch extension combobox
            cmbCfExtension.Properties.Items.Clear()

            Select Case udtGlobal.iUnits
                Case 0
                    dSize = 0
                    ' The expression 1 / 2 uses VB's floating-point division, giving 0.5 rather
                    ' than 0. The list is 0 through 3: seven values.
                    Do While dSize <= 3
                        cmbCfExtension.Properties.Items.Add(dSize)
                        dSize = dSize + 1 / 2
                    Loop
                    cmbCfExtension.Text = udtDefault.CfExtension.ToString
                Case 1
                    dSize = 0
                    ' Mode 1 gives 0, 1.5, 3, 4.5, 6 and 7.5: six values.
                    Do While dSize <= 7.5
                        cmbCfExtension.Properties.Items.Add(dSize)
                        dSize = dSize + 1.5
                    Loop
                    cmbCfExtension.Text = RoundNum(udtDefault.CfExtension * udtGlobal.dUnits).ToString
            End Select

            ' Back crotch extension combobox
            cmbCbExtension.Properties.Items.Clear()

            ' The back extension uses exactly the same ranges as the front one; only the stored
            ' field shown differs.
            Select Case udtGlobal.iUnits
                Case 0
                    dSize = 0
                    Do While dSize <= 3
                        cmbCbExtension.Properties.Items.Add(dSize)
                        dSize = dSize + 1 / 2
                    Loop
                    cmbCbExtension.Text = udtDefault.CbExtension.ToString
                Case 1
                    dSize = 0
                    Do While dSize <= 7.5
                        cmbCbExtension.Properties.Items.Add(dSize)
                        dSize = dSize + 1.5
                    Loop
                    cmbCbExtension.Text = RoundNum(udtDefault.CbExtension * udtGlobal.dUnits).ToString
            End Select

            ' Collar width combobox
            cmbCollar.Properties.Items.Clear()

            Select Case udtGlobal.iUnits
                Case 0
                    dSize = 1 / 2
                    ' Mode 0 gives twelve values, 0.5 through 6. Mode 1 below gives ten values,
                    ' 1.5 through 15 in steps of 1.5.
                    Do While dSize <= 6
                        cmbCollar.Properties.Items.Add(dSize)
                        dSize = dSize + 1 / 2
                    Loop
                    cmbCollar.Text = udtDefault.CollarWidth.ToString
                Case 1
                    dSize = 1.5
                    Do While dSize <= 15
                        cmbCollar.Properties.Items.Add(dSize)
                        dSize = dSize + 1.5
                    Loop
                    cmbCollar.Text = RoundNum(udtDefault.CollarWidth * udtGlobal.dUnits).ToString
            End Select

            ' Knee depth comboBox
            cmbKneeDepth.Properties.Items.Clear()

            Select Case udtGlobal.iUnits
                Case 0
                    ' The knee-depth range scales with gdSideseam, from a third to two thirds of
                    ' it, each bound rounded by CInt using banker's rounding. For gdSideseam 40,
                    ' 13.33 becomes 13 and 26.67 becomes 27, so the list runs 13, 13.5, …, 27: 29
                    ' values.
                    Dim dLower As Double = CInt(gdSideseam / 3)
                    Dim dUpper As Double = CInt(gdSideseam / 1.5)

                    dSize = dLower
                    Do While dSize <= dUpper
                        cmbKneeDepth.Properties.Items.Add(dSize)
                        dSize = dSize + 1 / 2
                    Loop
                    cmbKneeDepth.Text = udtDefault.KneeDepth.ToString
                Case 1
                    ' Mode 1 scales before rounding, so both bounds are whole numbers in mode-1
                    ' units and the items step by 1.5 from the lower one. The Text uses CInt here
                    ' instead of RoundNum, so it always shows a whole number.
                    Dim dLower As Double = CInt(gdSideseam / 3 * udtGlobal.dUnits)
                    Dim dUpper As Double = CInt(gdSideseam / 1.5 * udtGlobal.dUnits)

                    dSize = dLower
                    Do While dSize <= dUpper
                        cmbKneeDepth.Properties.Items.Add(dSize)
                        dSize = dSize + 1.5
                    Loop
                    cmbKneeDepth.Text = CInt(udtDefault.KneeDepth * udtGlobal.dUnits).ToString
            End Select

            ' Knee width comboBox
            cmbKneeWidth.Properties.Items.Clear()

            Select Case udtGlobal.iUnits
                Case 0
                    dSize = 0
                    ' Mode 0 gives 21 quarter steps from 0 to 5. Mode 1 below gives 26 half steps
                    ' from 0 to 12.5.
                    Do While dSize <= 5
                        cmbKneeWidth.Properties.Items.Add(dSize)
                        dSize = dSize + 1 / 4
                    Loop
                    cmbKneeWidth.Text = udtDefault.KneeWidth.ToString
                Case 1
                    dSize = 0
                    Do While dSize <= 12.5
                        cmbKneeWidth.Properties.Items.Add(dSize)
                        dSize = dSize + 1 / 2
                    Loop
                    cmbKneeWidth.Text = RoundNum(udtDefault.KneeWidth * udtGlobal.dUnits).ToString
            End Select

            ' waistband width combobox
            cmbWaistband.Properties.Items.Clear()

            Select Case udtGlobal.iUnits
                Case 0
                    dSize = 1 / 2
                    ' Mode 0 gives eleven quarter steps, 0.5 through 3. Mode 1 gives 13 half
                    ' steps, 1.5 through 7.5.
                    Do While dSize <= 3
                        cmbWaistband.Properties.Items.Add(dSize)
                        dSize = dSize + 1 / 4
                    Loop
                    cmbWaistband.Text = udtDefault.WaistbandWidth.ToString
                Case 1
                    dSize = 1.5
                    Do While dSize <= 7.5
                        cmbWaistband.Properties.Items.Add(dSize)
                        dSize = dSize + 1 / 2
                    Loop
                    cmbWaistband.Text = RoundNum(udtDefault.WaistbandWidth * udtGlobal.dUnits).ToString
            End Select

            ' pant flare combobox
            cmbFlare.Properties.Items.Clear()

            Select Case udtGlobal.iUnits
                Case 0
                    dSize = 3
                    ' Mode 0 gives the whole numbers 3 through 10: eight values. Mode 1 gives 6
                    ' through 30 in steps of 3: nine values. Its Text is rounded with CInt.
                    Do While dSize <= 10
                        cmbFlare.Properties.Items.Add(dSize)
                        dSize = dSize + 1
                    Loop
                    cmbFlare.Text = udtDefault.PantFlare.ToString
                Case 1
                    dSize = 6
                    Do While dSize <= 30
                        cmbFlare.Properties.Items.Add(dSize)
                        dSize = dSize + 3
                    Loop
                    cmbFlare.Text = CInt(udtDefault.PantFlare * udtGlobal.dUnits).ToString
            End Select

            ' pkt opening/depth/bag combobox
            cmbPktOpen.Properties.Items.Clear()
            ' All three pocket boxes are cleared together before the branch. In each mode, their
            ' Text values are set only after all three lists are built.
            cmbPktDepth.Properties.Items.Clear()
            cmbPktBag.Properties.Items.Clear()

            Select Case udtGlobal.iUnits
                Case 0
                    ' The opening's upper bound is (HipCir + HipEase) / 8 − 1, left unrounded. For
                    ' HipCir 38 and HipEase 2, 40 / 8 − 1 = 4, giving 1, 1.5, …, 4: seven values.
                    ' A result below 1 leaves the list empty, while Text is still set.
                    Dim dHipPocketUpper As Double = (udtMeas.HipCir + udtDefault.HipEase) / 8 - 1

                    dSize = 1
                    Do While dSize <= dHipPocketUpper
                        cmbPktOpen.Properties.Items.Add(dSize)
                        dSize = dSize + 1 / 2
                    Loop

                    ' udtSetting.HipDepth is rounded by CInt first, then quartered for the lower
                    ' bound and reduced by a half for the upper one. For HipDepth 8, the range is
                    ' 2 to 7.5 in quarter steps: 23 values.
                    Dim dHipPocketDepthLower As Double = CInt(udtSetting.HipDepth) / 4
                    Dim dHipPocketDepthUpper As Double = CInt(udtSetting.HipDepth) - 1 / 2

                    dSize = dHipPocketDepthLower
                    Do While dSize <= dHipPocketDepthUpper
                        cmbPktDepth.Properties.Items.Add(dSize)
                        dSize = dSize + 1 / 4
                    Loop

                    ' The bag ceiling is CInt(14 − udtDefault.HipDepth). For HipDepth 8 that is 6,
                    ' giving 1 through 6 in quarters: 21 values. At HipDepth 13 only 1 is listed.
                    ' At 13.5 or more, banker's rounding yields 0 or less and the list stays
                    ' empty.
                    Dim intPocketBagMaxSize As Double = CInt(14 - udtDefault.HipDepth)
                    dSize = 1
                    Do While dSize <= intPocketBagMaxSize
                        cmbPktBag.Properties.Items.Add(dSize)
                        dSize = dSize + 1 / 4
                    Loop

                    cmbPktOpen.Text = udtDefault.PktOpen.ToString
                    cmbPktDepth.Text = udtDefault.PktDepth.ToString
                    cmbPktBag.Text = udtDefault.BagDepth.ToString
                Case 1
                    ' In mode 1 the opening list is fixed rather than derived from the hip: 2.5,
                    ' 4, 5.5 and 7, since the next step, 8.5, passes 7.5.
                    dSize = 2.5
                    Do While dSize <= 7.5
                        cmbPktOpen.Properties.Items.Add(dSize)
                        dSize = dSize + 1.5
                    Loop

                    ' Mode 1 depth runs from a third of udtDefault.HipDepth to HipDepth − 1. Both
                    ' bounds are scaled by dUnits and passed through RoundNum, and the items step
                    ' by 0.5.
                    Dim intPocketDepthLower As Double = RoundNum((udtDefault.HipDepth / 3) * udtGlobal.dUnits)
                    Dim intPocketDepthUpper As Double = RoundNum((udtDefault.HipDepth - 1) * udtGlobal.dUnits)

                    dSize = intPocketDepthLower
                    Do While dSize <= intPocketDepthUpper
                        cmbPktDepth.Properties.Items.Add(dSize)
                        dSize = dSize + 1 / 2
                    Loop

                    ' The mode 1 bag list starts at a fixed 3 and rises by 0.5 up to the scaled,
                    ' CInt-rounded ceiling. A ceiling below 3 leaves it empty.
                    Dim intPocketBagMaxSize As Double = CInt((14 - udtDefault.HipDepth) * udtGlobal.dUnits)
                    dSize = 3
                    Do While dSize <= intPocketBagMaxSize
                        cmbPktBag.Properties.Items.Add(dSize)
                        dSize = dSize + 1 / 2
                    Loop

                    cmbPktOpen.Text = (RoundNum((udtDefault.PktOpen * udtGlobal.dUnits))).ToString
                    cmbPktDepth.Text = (RoundNum((udtDefault.PktDepth * udtGlobal.dUnits))).ToString
                    cmbPktBag.Text = (RoundNum((udtDefault.BagDepth * udtGlobal.dUnits))).ToString
            End Select

            ' sleeve elbow circumference width combobox
            cmbSleeveElbowCir.Properties.Items.Clear()

            Select Case udtGlobal.iUnits
                Case 0
                    ' Elbow circumference runs from half the bicep to the bicep plus 3. For Bicep
                    ' 12, that is 6 to 15 in half steps: 19 values.
                    Dim intBicepLower As Double = udtMeas.Bicep / 2
                    Dim intBicepUpper As Double = udtMeas.Bicep + 3

                    dSize = intBicepLower
                    Do While dSize <= intBicepUpper
                        cmbSleeveElbowCir.Properties.Items.Add(dSize)
                        dSize = dSize + 1 / 2
                    Loop
                    cmbSleeveElbowCir.Text = udtDefault.SleeveElbowCir.ToString
                Case 1
                    ' Mode 1 scales both bounds through RoundNum and also passes each item through
                    ' RoundNum as it is added, while dSize itself keeps its unrounded sum.
                    Dim intBicepLower As Double = RoundNum((udtMeas.Bicep / 2) * udtGlobal.dUnits)
                    Dim intBicepUpper As Double = RoundNum((udtMeas.Bicep + 3) * udtGlobal.dUnits)

                    dSize = intBicepLower
                    Do While dSize <= intBicepUpper
                        cmbSleeveElbowCir.Properties.Items.Add(RoundNum(dSize))
                        dSize = dSize + 1 / 2
                    Loop
                    cmbSleeveElbowCir.Text = RoundNum(udtDefault.SleeveElbowCir * udtGlobal.dUnits).ToString
            End Select

            ' sleeve elbow depth width combobox
            cmbSleeveElbowDepth.Properties.Items.Clear()

            Select Case udtGlobal.iUnits
                Case 0
                    ' The mode 0 ceiling is CInt(gdShWrist − 10). For gdShWrist 23, that gives 3
                    ' through 13: eleven values. A ceiling below 3 leaves the box empty.
                    Dim intElbowDepthUpper As Double = CInt(gdShWrist - 10)

                    dSize = 3
                    Do While dSize <= intElbowDepthUpper
                        cmbSleeveElbowDepth.Properties.Items.Add(dSize)
                        dSize = dSize + 1
                    Loop

                    cmbSleeveElbowDepth.Text = udtDefault.SleeveElbowDepth.ToString
                Case 1
                    ' Mode 1 subtracts 8 rather than 10 before CInt, then scales by dUnits and
                    ' passes the result through RoundNum. Items start at 6 and rise by 3.
                    Dim intElbowDepthUpper As Double = RoundNum(CInt(gdShWrist - 8) * udtGlobal.dUnits)

                    dSize = 6
                    Do While dSize <= intElbowDepthUpper
                        cmbSleeveElbowDepth.Properties.Items.Add(RoundNum(dSize))
                        dSize = dSize + 3
                    Loop

                    cmbSleeveElbowDepth.Text = CInt(udtDefault.SleeveElbowDepth * udtGlobal.dUnits).ToString
            End Select

            ' sleeve hem width combobox
            cmbSleeveHemWidth.Properties.Items.Clear()

            Select Case udtGlobal.iUnits
                Case 0
                    dSize = 1 / 2
                    Do While dSize <= 3
                        cmbSleeveHemWidth.Properties.Items.Add(dSize)
                        dSize = dSize + 1 / 2
                    Loop

                    cmbSleeveHemWidth.Text = udtDefault.SleeveHemWidth.ToString
                Case 1
                    ' In mode 1, both bounds are the fixed mode-0 limits 0.5 and 3 scaled by
                    ' dUnits through RoundNum, and the step is a whole 1.
                    Dim dLower As Double = RoundNum(1 / 2 * udtGlobal.dUnits)
                    Dim dUpper As Double = RoundNum(3 * udtGlobal.dUnits)
                    dSize = dLower
                    Do While dSize <= dUpper
                        cmbSleeveHemWidth.Properties.Items.Add(dSize)
                        dSize = dSize + 1
                    Loop

                    cmbSleeveHemWidth.Text = RoundNum(udtDefault.SleeveHemWidth * udtGlobal.dUnits).ToString
            End Select

            ' Sleeve cap height combox
            cmbSleeveCapHeight.Properties.Items.Clear()

            Select Case udtGlobal.iUnits
                Case 0
                    ' Cap height allows negative values. Mode 0 runs from −3 to 1.5 in quarter
                    ' steps (19 values). Mode 1 runs from −7.5 to 3.5 in half steps (23 values).
                    dSize = -3
                    Do While dSize <= 3 / 2
                        cmbSleeveCapHeight.Properties.Items.Add(dSize)
                        dSize = dSize + 1 / 4
                    Loop
                    cmbSleeveCapHeight.Text = udtDefault.SleeveCapHeight.ToString
                Case 1
                    dSize = -7.5
                    Do While dSize <= 3.5
                        cmbSleeveCapHeight.Properties.Items.Add(dSize)
                        dSize = dSize + 1 / 2
                    Loop
                    cmbSleeveCapHeight.Text = RoundNum(udtDefault.SleeveCapHeight * udtGlobal.dUnits).ToString
            End Select

            ' sleeve cuff width combobox
            cmbSleeveCuffWidth.Properties.Items.Clear()

            Select Case udtGlobal.iUnits
                Case 0
                    dSize = 1 / 2
                    ' Mode 0 gives ten values, 0.5 through 5. Mode 1 below gives 1.5, 3, …, 12
                    ' (eight values), because 13.5 passes 12.5.
                    Do While dSize <= 5
                        cmbSleeveCuffWidth.Properties.Items.Add(dSize)
                        dSize = dSize + 1 / 2
                    Loop

                    cmbSleeveCuffWidth.Text = udtDefault.SleeveCuffWidth.ToString
                Case 1
                    dSize = 1.5
                    Do While dSize <= 12.5
                        cmbSleeveCuffWidth.Properties.Items.Add(dSize)
                        dSize = dSize + 1.5
                    Loop

                    cmbSleeveCuffWidth.Text = RoundNum(udtDefault.SleeveCuffWidth * udtGlobal.dUnits).ToString
            End Select

            ' sleeve cuff length combobox
            cmbSleeveCuffLength.Properties.Items.Clear()

            Select Case udtGlobal.iUnits
                Case 0
                    ' The list starts at CInt(gdWristCir) (held in intCuffMax) and ends at
                    ' CInt(Bicep + 3) (held in intCuffValue). For gdWristCir 7 and Bicep 12, the
                    ' range is 7 to 15 in half steps: 17 values. If the wrist rounds above the
                    ' bicep bound, the list stays empty.
                    Dim intCuffMax As Double = CInt(gdWristCir)
                    Dim intCuffValue As Double = CInt(udtMeas.Bicep + 3)

                    dSize = intCuffMax
                    Do While dSize <= intCuffValue
                        cmbSleeveCuffLength.Properties.Items.Add(dSize)
                        dSize = dSize + 1 / 2
                    Loop

                    cmbSleeveCuffLength.Text = udtDefault.SleeveCuffLength.ToString
                Case 1
                    Dim intCuffMax As Double = CInt(gdWristCir * udtGlobal.dUnits)
                    Dim intCuffValue As Double = CInt((udtMeas.Bicep + 3) * udtGlobal.dUnits)

                    dSize = intCuffMax
                    Do While dSize <= intCuffValue
                        cmbSleeveCuffLength.Properties.Items.Add(dSize)
                        dSize = dSize + 3 / 2
                    Loop
                    cmbSleeveCuffLength.Text = RoundNum(udtDefault.SleeveCuffLength * udtGlobal.dUnits).ToString
            End Select
        Catch ex As Exception
            GeneralError(System.Reflection.MethodBase.GetCurrentMethod().Name, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Builds the pant length and hem-finish boxes and the sleeve length and hem boxes, all reached
    ''' through frmDefaults. Unlike the other two Subs, it writes no fallback values into
    ''' udtDefault.
    ''' </summary>
    Friend Sub LoadDefaultSleevePantSettings()

        ' intSize is a Double despite its name, so the half and one-and-a-half steps below keep
        ' their fractions.
        Dim intSize As Double

        Try
            ' Equals (HipCir + HipEase) / 16, taking HipEase from udtSetting. It is computed once
            ' and used as the lower length bound for all five pant-length boxes. For HipCir 38 and
            ' HipEase 2, it is 2.5.
            Dim dAnklePlus As Double = 1 / 4 * ((udtMeas.HipCir + udtSetting.HipEase) / 4)

            ' Pant ankle hem length comboBox
            frmDefaults.cmbPantAnkle.Properties.Items.Clear()
            Select Case udtGlobal.iUnits
                Case 0
                    ' CInt uses banker's rounding, so the example's 2.5 becomes 2, not 3. With
                    ' giInseam 30 the ceiling is 34, and the list holds 2 through 34: 33 values.
                    Dim intAnkleLenMax As Double = CInt(dAnklePlus)
                    Dim intAnkleLenValue As Double = CInt(giInseam + 4)

                    intSize = intAnkleLenMax
                    Do While intSize <= intAnkleLenValue
                        frmDefaults.cmbPantAnkle.Properties.Items.Add(intSize)
                        intSize = intSize + 1
                    Loop

                    frmDefaults.cmbPantAnkle.Text = udtDefault.PantAnkleLen.ToString
                Case 1
                    ' Mode 1 scales before rounding and steps by 3. A scaled start above the
                    ' scaled ceiling leaves the list empty.
                    Dim intAnkleLenMax As Double = CInt(dAnklePlus * udtGlobal.dUnits)
                    Dim intAnkleLenValue As Double = CInt((giInseam + 4) * udtGlobal.dUnits)

                    intSize = intAnkleLenMax
                    Do While intSize <= intAnkleLenValue
                        frmDefaults.cmbPantAnkle.Properties.Items.Add(intSize)
                        intSize = intSize + 3
                    Loop

                    frmDefaults.cmbPantAnkle.Text = CInt(udtDefault.PantAnkleLen * udtGlobal.dUnits).ToString
            End Select

            ' Pant ankle hem hem width finish comboBox
            frmDefaults.cmbPantAnkleHem.Properties.Items.Clear()
            Select Case udtGlobal.iUnits
                Case 0
                    ' Each hem-finish list starts at a fixed 10 and ends at CInt(gdThighCir + 3).
                    ' For gdThighCir 22, that gives 10 through 25: 16 values. A thigh below about
                    ' 6.5 leaves it empty. The Text is CInt-rounded in both modes, so a fractional
                    ' stored hem shows as a whole number.
                    Dim intSelectionMax As Double = CInt(gdThighCir + 3)

                    intSize = 10
                    Do While intSize <= intSelectionMax
                        frmDefaults.cmbPantAnkleHem.Properties.Items.Add(intSize)
                        intSize = intSize + 1
                    Loop

                    frmDefaults.cmbPantAnkleHem.Text = CInt(udtDefault.PantAnkleHem).ToString
                Case 1
                    Dim intSelectionMax As Double = CInt((gdThighCir + 3) * udtGlobal.dUnits)

                    ' Mode 1 starts at a fixed 24 and rises by 3 to the scaled ceiling.
                    intSize = 24
                    Do While intSize <= intSelectionMax
                        frmDefaults.cmbPantAnkleHem.Properties.Items.Add(intSize)
                        intSize = intSize + 3
                    Loop

                    frmDefaults.cmbPantAnkleHem.Text = CInt(udtDefault.PantAnkleHem * udtGlobal.dUnits).ToString
            End Select

            ' Pant bermuda length comboBox
            frmDefaults.cmbPantBermuda.Properties.Items.Clear()
            ' The bermuda, capri, knee and shorts length boxes repeat the ankle-length bounds
            ' exactly; only the udtDefault field shown differs. Changing the range means editing
            ' all five sections.
            Select Case udtGlobal.iUnits
                Case 0
                    Dim intAnkleLenMax As Double = CInt(dAnklePlus)
                    Dim intAnkleLenValue As Double = CInt(giInseam + 4)

                    intSize = intAnkleLenMax
                    Do While intSize <= intAnkleLenValue
                        frmDefaults.cmbPantBermuda.Properties.Items.Add(intSize)
                        intSize = intSize + 1
                    Loop

                    frmDefaults.cmbPantBermuda.Text = udtDefault.PantBermudaLen.ToString
                Case 1
                    Dim intAnkleLenMax As Double = CInt(dAnklePlus * udtGlobal.dUnits)
                    Dim intAnkleLenValue As Double = CInt((giInseam + 4) * udtGlobal.dUnits)

                    intSize = intAnkleLenMax
                    Do While intSize <= intAnkleLenValue
                        frmDefaults.cmbPantBermuda.Properties.Items.Add(intSize)
                        intSize = intSize + 3
                    Loop

                    frmDefaults.cmbPantBermuda.Text = CInt(udtDefault.PantBermudaLen * udtGlobal.dUnits).ToString
            End Select

            ' Pant bermuda hem width finish comboBox
            frmDefaults.cmbPantBermudaHem.Properties.Items.Clear()
            ' The bermuda, capri, knee and shorts hem boxes likewise repeat the ankle-hem bounds
            ' and steps.
            Select Case udtGlobal.iUnits
                Case 0
                    Dim intSelectionMax As Double = CInt(gdThighCir + 3)

                    intSize = 10
                    Do While intSize <= intSelectionMax
                        frmDefaults.cmbPantBermudaHem.Properties.Items.Add(intSize)
                        intSize = intSize + 1
                    Loop

                    frmDefaults.cmbPantBermudaHem.Text = CInt(udtDefault.PantBermudaHem).ToString
                Case 1
                    Dim intSelectionMax As Double = CInt((gdThighCir + 3) * udtGlobal.dUnits)

                    intSize = 24
                    Do While intSize <= intSelectionMax
                        frmDefaults.cmbPantBermudaHem.Properties.Items.Add(intSize)
                        intSize = intSize + 3
                    Loop

                    frmDefaults.cmbPantBermudaHem.Text = CInt(udtDefault.PantBermudaHem * udtGlobal.dUnits).ToString
            End Select

            ' Pant capri length comboBox
            frmDefaults.cmbPantCapri.Properties.Items.Clear()
            Select Case udtGlobal.iUnits
                Case 0
                    Dim intAnkleLenMax As Double = CInt(dAnklePlus)
                    Dim intAnkleLenValue As Double = CInt(giInseam + 4)

                    intSize = intAnkleLenMax
                    Do While intSize <= intAnkleLenValue
                        frmDefaults.cmbPantCapri.Properties.Items.Add(intSize)
                        intSize = intSize + 1
                    Loop

                    frmDefaults.cmbPantCapri.Text = udtDefault.PantCapriLen.ToString
                Case 1
                    Dim intAnkleLenMax As Double = CInt(dAnklePlus * udtGlobal.dUnits)
                    Dim intAnkleLenValue As Double = CInt((giInseam + 4) * udtGlobal.dUnits)

                    intSize = intAnkleLenMax
                    Do While intSize <= intAnkleLenValue
                        frmDefaults.cmbPantCapri.Properties.Items.Add(intSize)
                        intSize = intSize + 3
                    Loop

                    frmDefaults.cmbPantCapri.Text = CInt(udtDefault.PantCapriLen * udtGlobal.dUnits).ToString
            End Select

            ' Pant capri hem width finish comboBox
            frmDefaults.cmbPantCapriHem.Properties.Items.Clear()
            Select Case udtGlobal.iUnits
                Case 0
                    Dim intSelectionMax As Double = CInt(gdThighCir + 3)

                    intSize = 10
                    Do While intSize <= intSelectionMax
                        frmDefaults.cmbPantCapriHem.Properties.Items.Add(intSize)
                        intSize = intSize + 1
                    Loop

                    frmDefaults.cmbPantCapriHem.Text = CInt(udtDefault.PantCapriHem).ToString
                Case 1
                    Dim intSelectionMax As Double = CInt((gdThighCir + 3) * udtGlobal.dUnits)

                    intSize = 24
                    Do While intSize <= intSelectionMax
                        frmDefaults.cmbPantCapriHem.Properties.Items.Add(intSize)
                        intSize = intSize + 3
                    Loop

                    frmDefaults.cmbPantCapriHem.Text = CInt(udtDefault.PantCapriHem * udtGlobal.dUnits).ToString
            End Select

            ' Pant knee length comboBox
            frmDefaults.cmbPantKnee.Properties.Items.Clear()
            Select Case udtGlobal.iUnits
                Case 0
                    Dim intAnkleLenMax As Double = CInt(dAnklePlus)
                    Dim intAnkleLenValue As Double = CInt(giInseam + 4)

                    intSize = intAnkleLenMax
                    Do While intSize <= intAnkleLenValue
                        frmDefaults.cmbPantKnee.Properties.Items.Add(intSize)
                        intSize = intSize + 1
                    Loop

                    frmDefaults.cmbPantKnee.Text = udtDefault.PantKneeLen.ToString
                Case 1
                    Dim intAnkleLenMax As Double = CInt(dAnklePlus * udtGlobal.dUnits)
                    Dim intAnkleLenValue As Double = CInt((giInseam + 4) * udtGlobal.dUnits)

                    intSize = intAnkleLenMax
                    Do While intSize <= intAnkleLenValue
                        frmDefaults.cmbPantKnee.Properties.Items.Add(intSize)
                        intSize = intSize + 3
                    Loop

                    frmDefaults.cmbPantKnee.Text = CInt(udtDefault.PantKneeLen * udtGlobal.dUnits).ToString
            End Select

            ' Pant knee hem width finish comboBox
            frmDefaults.cmbPantKneeHem.Properties.Items.Clear()
            Select Case udtGlobal.iUnits
                Case 0
                    Dim intSelectionMax As Double = CInt(gdThighCir + 3)
                    intSize = 10
                    Do While intSize <= intSelectionMax
                        frmDefaults.cmbPantKneeHem.Properties.Items.Add(intSize)
                        intSize = intSize + 1
                    Loop

                    frmDefaults.cmbPantKneeHem.Text = CInt(udtDefault.PantKneeHem).ToString
                Case 1
                    Dim intSelectionMax As Double = CInt((gdThighCir + 3) * udtGlobal.dUnits)

                    intSize = 24
                    Do While intSize <= intSelectionMax
                        frmDefaults.cmbPantKneeHem.Properties.Items.Add(intSize)
                        intSize = intSize + 3
                    Loop

                    frmDefaults.cmbPantKneeHem.Text = CInt(udtDefault.PantKneeHem * udtGlobal.dUnits).ToString
            End Select

            ' Pant shorts length comboBox
            frmDefaults.cmbPantShorts.Properties.Items.Clear()
            Select Case udtGlobal.iUnits
                Case 0
                    Dim intAnkleLenMax As Double = CInt(dAnklePlus)
                    Dim intAnkleLenValue As Double = CInt(giInseam + 4)

                    intSize = intAnkleLenMax
                    Do While intSize <= intAnkleLenValue
                        frmDefaults.cmbPantShorts.Properties.Items.Add(intSize)
                        intSize = intSize + 1
                    Loop

                    frmDefaults.cmbPantShorts.Text = udtDefault.PantShortsLen.ToString
                Case 1
                    Dim intAnkleLenMax As Double = CInt(dAnklePlus * udtGlobal.dUnits)
                    Dim intAnkleLenValue As Double = CInt((giInseam + 4) * udtGlobal.dUnits)

                    intSize = intAnkleLenMax
                    Do While intSize <= intAnkleLenValue
                        frmDefaults.cmbPantShorts.Properties.Items.Add(intSize)
                        intSize = intSize + 3
                    Loop

                    frmDefaults.cmbPantShorts.Text = CInt(udtDefault.PantShortsLen * udtGlobal.dUnits).ToString
            End Select

            ' Pant shorts hem width finish comboBox
            frmDefaults.cmbPantShortsHem.Properties.Items.Clear()
            Select Case udtGlobal.iUnits
                Case 0
                    Dim intSelectionMax As Double = CInt(gdThighCir + 3)

                    intSize = 10
                    Do While intSize <= intSelectionMax
                        frmDefaults.cmbPantShortsHem.Properties.Items.Add(intSize)
                        intSize = intSize + 1
                    Loop

                    frmDefaults.cmbPantShortsHem.Text = CInt(udtDefault.PantShortsHem).ToString
                Case 1
                    Dim intSelectionMax As Double = CInt((gdThighCir + 3) * udtGlobal.dUnits)

                    intSize = 24
                    Do While intSize <= intSelectionMax
                        frmDefaults.cmbPantShortsHem.Properties.Items.Add(intSize)
                        intSize = intSize + 3
                    Loop

                    frmDefaults.cmbPantShortsHem.Text = CInt(udtDefault.PantShortsHem * udtGlobal.dUnits).ToString
            End Select

            ' Sleeve short length comboBox
            frmDefaults.cmbSleeveShort.Properties.Items.Clear()

            Select Case (udtGlobal.iUnits)
                Case 0
                    ' The mode 0 short-sleeve ceiling is left unrounded, while the elbow and
                    ' three-quarter sections use CInt. For gdShWrist 23.8, the ceiling is 28.8, so
                    ' the last item here is 28.5; under CInt it would be 29.
                    Dim intSellLenMax As Double = (gdShWrist + 5)
                    intSize = 2
                    Do While intSize <= intSellLenMax
                        frmDefaults.cmbSleeveShort.Properties.Items.Add(intSize)
                        intSize = intSize + 1 / 2
                    Loop
                    frmDefaults.cmbSleeveShort.Text = udtDefault.SleeveShortLen.ToString
                Case 1
                    Dim intSellLenMax As Double = RoundNum((gdShWrist + 5) * udtGlobal.dUnits)
                    intSize = 5
                    Do While intSize <= intSellLenMax
                        frmDefaults.cmbSleeveShort.Properties.Items.Add(intSize)
                        ' The expression 1 / 2 * 3 evaluates left to right as (1 / 2) * 3 = 1.5,
                        ' so mode 1 lists rise by 1.5 from 5.
                        intSize = intSize + 1 / 2 * 3
                    Loop
                    frmDefaults.cmbSleeveShort.Text = RoundNum(udtDefault.SleeveShortLen * udtGlobal.dUnits).ToString
            End Select

            ' Sleeve short hem circumference comboBox
            frmDefaults.cmbSleeveShortHem.Properties.Items.Clear()
            Select Case udtGlobal.iUnits
                Case 0
                    ' Hem circumference runs from a fixed 5 up to CInt(Bicep + 5) in half steps.
                    ' For Bicep 12 the ceiling is 17, giving 25 values.
                    Dim intSelectionMax As Double = CInt(udtMeas.Bicep + 5)
                    intSize = 5
                    Do While intSize <= intSelectionMax
                        frmDefaults.cmbSleeveShortHem.Properties.Items.Add(intSize)
                        intSize = intSize + 1 / 2
                    Loop
                    frmDefaults.cmbSleeveShortHem.Text = udtDefault.SleeveShortHem.ToString
                Case 1
                    Dim intSelectionMax As Double = CInt((udtMeas.Bicep + 5) * udtGlobal.dUnits)
                    ' The mode 1 hem starts at 12.5 and also rises by (1 / 2) * 3 = 1.5.
                    intSize = 12.5
                    Do While intSize <= intSelectionMax
                        frmDefaults.cmbSleeveShortHem.Properties.Items.Add(intSize)
                        intSize = intSize + 1 / 2 * 3
                    Loop
                    frmDefaults.cmbSleeveShortHem.Text = RoundNum(udtDefault.SleeveShortHem * udtGlobal.dUnits).ToString
            End Select

            ' Sleeve elbow length comboBox
            frmDefaults.cmbSleeveElbowLen.Properties.Items.Clear()
            Select Case udtGlobal.iUnits
                Case 0
                    ' The elbow length takes the same start and step as the short sleeve, but its
                    ' ceiling is rounded with CInt.
                    Dim intSellLenMax As Double = CInt(gdShWrist + 5)
                    intSize = 2
                    Do While intSize <= intSellLenMax
                        frmDefaults.cmbSleeveElbowLen.Properties.Items.Add(intSize)
                        intSize = intSize + 1 / 2
                    Loop
                    frmDefaults.cmbSleeveElbowLen.Text = udtDefault.SleeveElbowLen.ToString
                Case 1
                    Dim intSellLenMax As Double = CInt((gdShWrist + 5) * udtGlobal.dUnits)
                    intSize = 5
                    Do While intSize <= intSellLenMax
                        frmDefaults.cmbSleeveElbowLen.Properties.Items.Add(intSize)
                        intSize = intSize + 1 / 2 * 3
                    Loop
                    frmDefaults.cmbSleeveElbowLen.Text = RoundNum(udtDefault.SleeveElbowLen * udtGlobal.dUnits).ToString
            End Select

            ' Sleeve elbow hem circumference comboBox
            frmDefaults.cmbSleeveElbowHem.Properties.Items.Clear()
            Select Case udtGlobal.iUnits
                Case 0
                    Dim intSelectionMax As Double = CInt(udtMeas.Bicep + 5)

                    intSize = 5
                    Do While intSize <= intSelectionMax
                        frmDefaults.cmbSleeveElbowHem.Properties.Items.Add(intSize)
                        intSize = intSize + 1 / 2
                    Loop
                    frmDefaults.cmbSleeveElbowHem.Text = udtDefault.SleeveElbowHem.ToString
                Case 1
                    Dim intSelectionMax As Double = CInt((udtMeas.Bicep + 5) * udtGlobal.dUnits)

                    intSize = 12.5
                    Do While intSize <= intSelectionMax
                        frmDefaults.cmbSleeveElbowHem.Properties.Items.Add(intSize)
                        intSize = intSize + 1 / 2 * 3
                    Loop
                    frmDefaults.cmbSleeveElbowHem.Text = RoundNum(udtDefault.SleeveElbowHem * udtGlobal.dUnits).ToString
            End Select

            ' Sleeve three-quarter length comboBox
            frmDefaults.cmbSleeveThree.Properties.Items.Clear()

            Select Case udtGlobal.iUnits
                Case 0
                    ' The three-quarter length uses the same CInt ceiling as the elbow length.
                    Dim intSellLenMax As Double = CInt(gdShWrist + 5)
                    intSize = 2
                    Do While intSize <= intSellLenMax
                        frmDefaults.cmbSleeveThree.Properties.Items.Add(intSize)
                        intSize = intSize + 1 / 2
                    Loop
                    frmDefaults.cmbSleeveThree.Text = udtDefault.SleeveThreeQtrLen.ToString
                Case 1
                    Dim intSellLenMax As Double = CInt((gdShWrist + 5) * udtGlobal.dUnits)
                    intSize = 5
                    Do While intSize <= intSellLenMax
                        frmDefaults.cmbSleeveThree.Properties.Items.Add(intSize)
                        intSize = intSize + 1 / 2 * 3
                    Loop
                    frmDefaults.cmbSleeveThree.Text = RoundNum(udtDefault.SleeveThreeQtrLen * udtGlobal.dUnits).ToString
            End Select

            ' Sleeve three-quarter hem circumference comboBox
            frmDefaults.cmbSleeveThreeHem.Properties.Items.Clear()

            Select Case udtGlobal.iUnits
                Case 0
                    Dim intSelectionMax As Double = CInt(udtMeas.Bicep + 5)
                    intSize = 5
                    Do While intSize <= intSelectionMax
                        frmDefaults.cmbSleeveThreeHem.Properties.Items.Add(intSize)
                        intSize = intSize + 1 / 2
                    Loop
                    frmDefaults.cmbSleeveThreeHem.Text = udtDefault.SleeveThreeQtrHem.ToString
                Case 1
                    ' This mode 1 ceiling goes through RoundNum, where the short and elbow hem
                    ' sections use CInt.
                    Dim intSelectionMax As Double = RoundNum((udtMeas.Bicep + 5) * udtGlobal.dUnits)
                    intSize = 12.5
                    Do While intSize <= intSelectionMax
                        frmDefaults.cmbSleeveThreeHem.Properties.Items.Add(intSize)
                        intSize = intSize + 1 / 2 * 3
                    Loop
                    frmDefaults.cmbSleeveThreeHem.Text = RoundNum(udtDefault.SleeveThreeQtrHem * udtGlobal.dUnits).ToString
            End Select

            ' Sleeve long length comboBox
            frmDefaults.cmbSleeveWrist.Properties.Items.Clear()

            Select Case udtGlobal.iUnits
                Case 0
                    ' As with the short sleeve, the long-sleeve ceiling in mode 0 is not rounded.
                    Dim intSellLenMax As Double = (gdShWrist + 5)
                    intSize = 2
                    Do While intSize <= intSellLenMax
                        frmDefaults.cmbSleeveWrist.Properties.Items.Add(intSize)
                        intSize = intSize + 1 / 2
                    Loop

                    frmDefaults.cmbSleeveWrist.Text = udtDefault.SleeveWristLen.ToString
                Case 1
                    Dim intSellLenMax As Double = CInt((gdShWrist + 5) * udtGlobal.dUnits)
                    intSize = 5
                    Do While intSize <= intSellLenMax
                        frmDefaults.cmbSleeveWrist.Properties.Items.Add(intSize)
                        intSize = intSize + 1 / 2 * 3
                    Loop
                    frmDefaults.cmbSleeveWrist.Text = RoundNum(udtDefault.SleeveWristLen * udtGlobal.dUnits).ToString
            End Select

            ' Sleeve long hem circumference comboBox
            frmDefaults.cmbSleeveWristHem.Properties.Items.Clear()
            Select Case udtGlobal.iUnits
                Case 0
                    ' The mode 0 wrist-hem ceiling goes through RoundNum, where the other mode 0
                    ' hem ceilings use CInt.
                    Dim intSelectionMax As Double = RoundNum(udtMeas.Bicep + 5)
                    intSize = 5
                    Do While intSize <= intSelectionMax
                        frmDefaults.cmbSleeveWristHem.Properties.Items.Add(intSize)
                        intSize = intSize + 1 / 2
                    Loop
                    frmDefaults.cmbSleeveWristHem.Text = udtDefault.SleeveWristHem.ToString
                Case 1
                    Dim intSelectionMax As Double = RoundNum((udtMeas.Bicep + 5) * udtGlobal.dUnits)
                    intSize = 12.5
                    Do While intSize <= intSelectionMax
                        frmDefaults.cmbSleeveWristHem.Properties.Items.Add(intSize)
                        intSize = intSize + 1 / 2 * 3
                    Loop
                    frmDefaults.cmbSleeveWristHem.Text = RoundNum(udtDefault.SleeveWristHem * udtGlobal.dUnits).ToString
            End Select
        Catch ex As Exception
            ' As in the other Subs, a failure here leaves the boxes after the failing section with
            ' their earlier contents.
            GeneralError(System.Reflection.MethodBase.GetCurrentMethod().Name, ex)
        End Try
    End Sub
End Module
