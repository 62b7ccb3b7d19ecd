' Fills the DevExpress combo boxes and checks the option buttons for each garment type before a
' pattern is edited, reading and writing only shared globals such as udtDefault, udtStyle,
' udtSetting and udtMeas. Each garment routine first replaces zero options in udtDefault with a
' starting choice, checks the button in each button array at the current option's index, calls the
' shared section loaders in a fixed sequence, and then builds that garment's length list from body
' measurements. When udtGlobal.iUnits is 0 the lists hold whole unscaled values in steps of 1.
' When it is 1, the bounds are multiplied by udtGlobal.dUnits, rounded, and stepped by 3. Any
' exception inside a routine ends that routine and is passed to GeneralError with the routine's
' name.
Option Strict Off
Option Explicit On

Imports DevExpress.XtraEditors
Module modComboBoxes
    '************************************************************************************************
    'All of the Loading of lists in ComboBoxes should be in this module.
    '
    Friend Sub LoadSloperComboBoxes()

        ' A FacingWidth of 0 is treated as unset and becomes 2. This runs before the Try, so it
        ' still applies if a later step throws.
        If udtSetting.FacingWidth = 0 Then udtSetting.FacingWidth = 2

        Try
            ' Zero options are treated as unset and given a first choice, so later code that reads
            ' these fields never sees option 0.
            If udtDefault.PantCrotchCut = 0 Then udtDefault.PantCrotchCut = 1
            If udtDefault.NumBWaistDarts = 0 Then udtDefault.NumBWaistDarts = 1
            If udtDefault.WaistFit = 0 Then udtDefault.WaistFit = 1

            ' Each button array is indexed directly by the stored option number. Empty slots are
            ' skipped by the IsNot Nothing test, but an index outside the array's bounds throws,
            ' and the Catch then skips every loader below. This first array is indexed from
            ' udtDefault and the next two from udtStyle.
            If UBDartBtns(udtDefault.BDarts) IsNot Nothing Then UBDartBtns(udtDefault.BDarts).Checked = True
            If FWaistDartBtns(udtStyle.NumFTorsoDarts) IsNot Nothing Then FWaistDartBtns(udtStyle.NumFTorsoDarts).Checked = True
            If BWaistDartBtns(udtStyle.NumBTorsoDarts) IsNot Nothing Then BWaistDartBtns(udtStyle.NumBTorsoDarts).Checked = True

            ' The sloper set calls no hemline, yoke, detail, pocket, sleeve or collar loaders, and
            ' it builds no length list of its own.
            LoadSeamsCombo()
            LoadEaseComboBoxes()
            LoadNecklineComboBoxes()
            LoadShapeSettings()
            LoadDartComboBoxes()
            LoadShoulderComboBoxes()
            LoadUpperComboBoxes()
            LoadLowerComboBoxes()
            LoadCrotchComboBoxes()

        Catch ex As Exception
            ' GetCurrentMethod().Name yields the name of this routine, so GeneralError can report
            ' where the exception came from.
            Dim st As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(st, ex)
        End Try
    End Sub
    ''' <summary>
    ''' Blouse set: it checks the torso dart buttons, runs the shared loaders including sleeve and
    ''' collar, and then builds cmbLength, which is measured from Cb down to between a third of
    ''' HipDepth and 4 above KneeDepth.
    ''' </summary>
    Friend Sub LoadBlouseComboBoxes()

        Try
            If FTorsoDartBtns(udtStyle.NumFTorsoDarts) IsNot Nothing Then FTorsoDartBtns(udtStyle.NumFTorsoDarts).Checked = True
            If BTorsoDartBtns(udtStyle.NumBTorsoDarts) IsNot Nothing Then BTorsoDartBtns(udtStyle.NumBTorsoDarts).Checked = True
            If udtDefault.WaistFit = 0 Then udtDefault.WaistFit = 1
            LoadSeamsCombo()
            LoadEaseComboBoxes()
            LoadNecklineComboBoxes()
            LoadShapeSettings()
            LoadDartComboBoxes()
            LoadShoulderComboBoxes()
            LoadHemlineComboBoxes()
            LoadYokeComboBoxes()
            LoadDetailsComboBoxes()
            LoadUpperComboBoxes()
            LoadPocketComboBoxes()
            LoadSleeveComboBoxes()
            LoadCollarComboBoxes()

            ' Every list below is rebuilt only when its combo exists, and Items.Clear keeps
            ' repeated calls from stacking duplicate entries.
            If cmbLength IsNot Nothing Then

                cmbLength.Properties.Items.Clear()

                ' This caps only the upper end. If the finished length would pass the top of the
                ' list (KneeDepth - 4), it is pulled back to KneeDepth - 5. The Cb terms cancel
                ' except for rounding. Example: Cb 16, KneeDepth 22, FinLength 20 gives 36 > 34,
                ' so FinLength becomes 17 and the shown text is 33. A short FinLength is not
                ' raised, so the text can fall below the first item.
                If CInt(udtMeas.Cb + udtSetting.FinLength) > CInt(udtMeas.Cb + udtSetting.KneeDepth - 4.0) Then udtSetting.FinLength = CInt(udtSetting.KneeDepth - 5.0)
                Select Case udtGlobal.iUnits
                    Case 0
                        ' Example: Cb 16, HipDepth 9, KneeDepth 22 gives whole values 19 through
                        ' 34, which is 16 items. CInt uses banker's rounding, so a bound ending in
                        ' .5 goes to the even integer.
                        For length As Double = CInt(udtMeas.Cb + udtSetting.HipDepth / 3) To CInt(udtMeas.Cb + udtSetting.KneeDepth - 4.0)
                            cmbLength.Properties.Items.Add(length)
                        Next length
                        cmbLength.Text = CInt(udtMeas.Cb + udtSetting.FinLength).ToString

                    Case 1
                        ' Both bounds are scaled and rounded before stepping by 3, so the last
                        ' item can stop short of the upper bound. Example: with bounds 19 and 34
                        ' and dUnits 2.5, the ends are 47.5→48 and 85, so the items are 48, 51, …
                        ' 84.
                        For length As Double = CInt((udtMeas.Cb + udtSetting.HipDepth / 3) * udtGlobal.dUnits) To CInt((udtMeas.Cb + udtSetting.KneeDepth - 4.0) * udtGlobal.dUnits) Step 3.0
                            cmbLength.Properties.Items.Add(Math.Round(length, udtGlobal.RoundUnits))
                        Next length
                        ' The scaled text is not snapped to the 3-step grid, so it can be a value
                        ' that is not among the items, which the combo still shows as typed text.
                        cmbLength.Text = CInt((udtMeas.Cb + udtSetting.FinLength) * udtGlobal.dUnits).ToString
                End Select
            End If

        Catch ex As Exception
            Dim st As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(st, ex)
        End Try
    End Sub
    ''' <summary>
    ''' Dress set: it sets defaults for both waist-dart counts and for both length options, checks
    ''' the torso, waist, skirt and pant buttons, runs the full loader list, and then builds one to
    ''' three length lists depending on giGarmentType.
    ''' </summary>
    Friend Sub LoadDressComboBoxes()

        Try

            ' The defaults are written to udtDefault, but the skirt button below is indexed by
            ' udtStyle.SkirtLenOption, so these two defaults do not choose which skirt button is
            ' checked.
            If udtDefault.NumFWaistDarts = 0 Then udtDefault.NumFWaistDarts = 1
            If udtDefault.NumBWaistDarts = 0 Then udtDefault.NumBWaistDarts = 1
            If udtDefault.SkirtLenOption = 0 Then udtDefault.SkirtLenOption = 2
            If udtDefault.SheathLenOption = 0 Then udtDefault.SheathLenOption = 2
            If udtDefault.WaistFit = 0 Then udtDefault.WaistFit = 1

            If FTorsoDartBtns(udtStyle.NumFTorsoDarts) IsNot Nothing Then FTorsoDartBtns(udtStyle.NumFTorsoDarts).Checked = True
            If BTorsoDartBtns(udtStyle.NumBTorsoDarts) IsNot Nothing Then BTorsoDartBtns(udtStyle.NumBTorsoDarts).Checked = True
            If FWaistDartBtns(udtDefault.NumFWaistDarts) IsNot Nothing Then FWaistDartBtns(udtDefault.NumFWaistDarts).Checked = True
            If BWaistDartBtns(udtDefault.NumBWaistDarts) IsNot Nothing Then BWaistDartBtns(udtDefault.NumBWaistDarts).Checked = True
            If SkirtLengthBtns(udtStyle.SkirtLenOption) IsNot Nothing Then SkirtLengthBtns(udtStyle.SkirtLenOption).Checked = True
            ' PantLengthOption receives no default here, so a zero value indexes slot 0 of
            ' PantLengthBtns.
            If PantLengthBtns(udtDefault.PantLengthOption) IsNot Nothing Then PantLengthBtns(udtDefault.PantLengthOption).Checked = True

            LoadSeamsCombo()
            LoadEaseComboBoxes()
            LoadNecklineComboBoxes()
            LoadShapeSettings()
            LoadDartComboBoxes()
            LoadShoulderComboBoxes()
            LoadSleeveComboBoxes()
            LoadCollarComboBoxes()
            LoadHemlineComboBoxes()
            LoadYokeComboBoxes()
            LoadDetailsComboBoxes()
            LoadUpperComboBoxes()
            LoadPocketComboBoxes()
            LoadLowerComboBoxes()

            ' Garment types 16, 19 and 20 get three lists (overall, skirt and pant). Every other
            ' type fills cmbLength only, and that list is measured without Cb.
            Select Case giGarmentType

                Case 16, 19, 20
                    If cmbLength IsNot Nothing Then
                        cmbLength.Properties.Items.Clear()

                        Select Case udtGlobal.iUnits
                            Case 0
                                ' Example: Cb 16, KneeDepth 22, gdSideseam 40 gives 16 + 11 = 27
                                ' up to CInt(60) = 60, which is 34 items. Cb and half of KneeDepth
                                ' are rounded separately here, but rounded together in the scaled
                                ' branch.
                                For length As Double = CInt(udtMeas.Cb) + CInt(udtSetting.KneeDepth / 2) To CInt(udtMeas.Cb + gdSideseam + 4.0)
                                    cmbLength.Properties.Items.Add(length)
                                Next length
                                cmbLength.Text = CInt(udtMeas.Cb + udtSetting.FinLength).ToString
                            Case 1
                                ' The items in this branch are added without Math.Round, unlike
                                ' the other scaled lists. Because the bounds are CInt values and
                                ' the step is 3, they are whole numbers anyway.
                                For length As Double = CInt((udtMeas.Cb + udtSetting.KneeDepth / 2) * udtGlobal.dUnits) To CInt((udtMeas.Cb + (gdSideseam + 4.0)) * udtGlobal.dUnits) Step 3.0
                                    cmbLength.Properties.Items.Add(length)
                                Next length
                                cmbLength.Text = CInt((udtMeas.Cb + udtSetting.FinLength) * udtGlobal.dUnits).ToString
                        End Select
                    End If

                    If cmbSkirtLength IsNot Nothing Then
                        cmbSkirtLength.Properties.Items.Clear()

                        Select Case udtGlobal.iUnits
                            Case 0
                                ' The skirt list is measured without Cb and starts at a third of
                                ' KneeDepth, while the scaled branch starts at KneeDepth - 5. The
                                ' two unit modes therefore begin at different body points.
                                ' Example: KneeDepth 21, gdSideseam 40 gives 7 to 44.
                                For length As Double = CInt(udtSetting.KneeDepth / 3) To CInt(gdSideseam + 4.0)
                                    cmbSkirtLength.Properties.Items.Add(length)
                                Next length
                                ' SkirtFinLength is shown as stored, with no rounding, so a
                                ' fractional value appears with decimals.
                                cmbSkirtLength.Text = udtSetting.SkirtFinLength.ToString
                            Case 1
                                For length As Double = CInt((udtSetting.KneeDepth - 5.0) * udtGlobal.dUnits) To CInt((gdSideseam + 4.0) * udtGlobal.dUnits) Step 3.0
                                    cmbSkirtLength.Properties.Items.Add(Math.Round(length, udtGlobal.RoundUnits))
                                Next length
                                cmbSkirtLength.Text = CInt(udtSetting.SkirtFinLength * udtGlobal.dUnits).ToString
                        End Select
                    End If

                    If cmbPantLength IsNot Nothing Then
                        cmbPantLength.Properties.Items.Clear()

                        Select Case udtGlobal.iUnits
                            Case 0
                                ' The pant list runs from half the inseam to 4 past it. Example:
                                ' giInseam 30 gives 15 through 34, which is 20 items. The upper
                                ' bound needs no CInt, being integer arithmetic already.
                                For length As Double = CInt(giInseam / 2) To (giInseam + 4)
                                    cmbPantLength.Properties.Items.Add(length)
                                Next length
                                cmbPantLength.Text = (udtSetting.PantsFinLength).ToString
                            Case 1

                                ' Example: giInseam 30 and dUnits 2.5 give 15 × 2.5 = 37.5→38 up
                                ' to 85, so the items are 38, 41, … 83.
                                For length As Double = CInt((giInseam) / 2 * udtGlobal.dUnits) To CInt((giInseam + 4) * udtGlobal.dUnits) Step 3.0
                                    cmbPantLength.Properties.Items.Add(Math.Round(length, udtGlobal.RoundUnits))
                                Next length
                                cmbPantLength.Text = CInt(udtSetting.PantsFinLength * udtGlobal.dUnits).ToString
                        End Select
                    End If

                Case Else
                    If cmbLength IsNot Nothing Then
                        cmbLength.Properties.Items.Clear()

                        Select Case udtGlobal.iUnits
                            Case 0
                                ' Example: HipDepth 9, gdSideseam 40 gives CInt(4.5) = 4 (banker's
                                ' rounding) through 44. The text uses FinLength directly, so this
                                ' list and its value do not include Cb.
                                For length As Double = CInt(udtSetting.HipDepth / 2) To CInt(gdSideseam + 4.0)
                                    cmbLength.Properties.Items.Add(length)
                                Next length
                                cmbLength.Text = udtSetting.FinLength.ToString
                            Case 1
                                For length As Double = CInt((udtSetting.HipDepth) / 2 * udtGlobal.dUnits) To CInt((gdSideseam + 4.0) * udtGlobal.dUnits) Step 3.0
                                    cmbLength.Properties.Items.Add(Math.Round(length, udtGlobal.RoundUnits))
                                Next length
                                cmbLength.Text = CInt(udtSetting.FinLength * udtGlobal.dUnits).ToString
                        End Select
                    End If
            End Select

        Catch ex As Exception
            Dim st As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(st, ex)
        End Try
    End Sub
    ''' <summary>
    ''' Jacket set: it follows the blouse sequence and has the same capped cmbLength list, plus a
    ''' check of the jacket-length button.
    ''' </summary>
    Friend Sub LoadJacketComboBoxes()

        Try
            ' The starting choice for SheathLenOption is 1 here, 2 in the dress routine and 3 in
            ' the sheath routine. Because the field is shared, whichever routine runs first fixes
            ' it.
            If udtDefault.SheathLenOption = 0 Then udtDefault.SheathLenOption = 1
            If udtDefault.WaistFit = 0 Then udtDefault.WaistFit = 1

            If FTorsoDartBtns(udtStyle.NumFTorsoDarts) IsNot Nothing Then FTorsoDartBtns(udtStyle.NumFTorsoDarts).Checked = True
            If BTorsoDartBtns(udtStyle.NumBTorsoDarts) IsNot Nothing Then BTorsoDartBtns(udtStyle.NumBTorsoDarts).Checked = True
            ' The jacket-length buttons are indexed by udtStyle.SheathLenOption, not by the
            ' udtDefault field defaulted above.
            If JacketLengthBtns(udtStyle.SheathLenOption) IsNot Nothing Then JacketLengthBtns(udtStyle.SheathLenOption).Checked = True

            LoadSeamsCombo()
            LoadEaseComboBoxes()
            LoadNecklineComboBoxes()
            LoadShapeSettings()
            LoadDartComboBoxes()
            LoadShoulderComboBoxes()
            LoadHemlineComboBoxes()
            LoadYokeComboBoxes()
            LoadDetailsComboBoxes()
            LoadUpperComboBoxes()
            LoadPocketComboBoxes()
            LoadSleeveComboBoxes()
            LoadCollarComboBoxes()

            If cmbLength IsNot Nothing Then

                cmbLength.Properties.Items.Clear()

                ' This is the same upper cap as the blouse list: a FinLength beyond KneeDepth - 4
                ' is reset to KneeDepth - 5 so that the shown value lies inside the list.
                If CInt(udtMeas.Cb + udtSetting.FinLength) > CInt(udtMeas.Cb + udtSetting.KneeDepth - 4.0) Then udtSetting.FinLength = CInt(udtSetting.KneeDepth - 5.0)
                Select Case udtGlobal.iUnits
                    Case 0
                        For length As Double = CInt(udtMeas.Cb + udtSetting.HipDepth / 3) To CInt(udtMeas.Cb + udtSetting.KneeDepth - 4.0)
                            cmbLength.Properties.Items.Add(length)
                        Next length
                        cmbLength.Text = CInt(udtMeas.Cb + udtSetting.FinLength).ToString

                    Case 1
                        For length As Double = CInt((udtMeas.Cb + udtSetting.HipDepth / 3) * udtGlobal.dUnits) To CInt((udtMeas.Cb + udtSetting.KneeDepth - 4.0) * udtGlobal.dUnits) Step 3.0
                            cmbLength.Properties.Items.Add(Math.Round(length, udtGlobal.RoundUnits))
                        Next length
                        cmbLength.Text = CInt((udtMeas.Cb + udtSetting.FinLength) * udtGlobal.dUnits).ToString
                End Select
            End If

        Catch ex As Exception
            Dim st As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(st, ex)
        End Try
    End Sub
    ''' <summary>
    ''' Jumpsuit set: it applies the pant defaults, checks length, crotch-cut and all four
    ''' dart-count buttons, runs every section loader, and then builds cmbLength from a computed
    ''' crotch level down to 4 past the inseam.
    ''' </summary>
    Friend Sub LoadJumpsuitComboBoxes()
        ' The variable is declared at routine level because both the unscaled and the scaled For
        ' loops reuse it.
        Dim length As Double

        Try
            If udtDefault.WaistFit = 0 Then udtDefault.WaistFit = 1
            ' A pant length option of 0 becomes 5, and that value then selects the checked length
            ' button.
            If udtDefault.PantLengthOption = 0 Then udtDefault.PantLengthOption = 5
            If udtDefault.PantCrotchCut = 0 Then udtDefault.PantCrotchCut = 1
            If udtDefault.NumBWaistDarts = 0 Then udtDefault.NumBWaistDarts = 1

            If JumpsuitLengthBtns(udtDefault.PantLengthOption) IsNot Nothing Then JumpsuitLengthBtns(udtDefault.PantLengthOption).Checked = True
            If CrotchCutBtns(udtDefault.PantCrotchCut) IsNot Nothing Then CrotchCutBtns(udtDefault.PantCrotchCut).Checked = True
            ' Unlike the blouse, dress, jacket and sheath routines, the torso dart buttons here
            ' are indexed from udtDefault, not udtStyle.
            If FTorsoDartBtns(udtDefault.NumFTorsoDarts) IsNot Nothing Then FTorsoDartBtns(udtDefault.NumFTorsoDarts).Checked = True
            If BTorsoDartBtns(udtDefault.NumBTorsoDarts) IsNot Nothing Then BTorsoDartBtns(udtDefault.NumBTorsoDarts).Checked = True
            If FWaistDartBtns(udtDefault.NumFWaistDarts) IsNot Nothing Then FWaistDartBtns(udtDefault.NumFWaistDarts).Checked = True
            If BWaistDartBtns(udtDefault.NumBWaistDarts) IsNot Nothing Then BWaistDartBtns(udtDefault.NumBWaistDarts).Checked = True

            LoadSeamsCombo()
            LoadEaseComboBoxes()
            LoadNecklineComboBoxes()
            LoadShapeSettings()
            LoadDartComboBoxes()
            LoadShoulderComboBoxes()
            LoadHemlineComboBoxes()
            LoadYokeComboBoxes()
            LoadDetailsComboBoxes()
            LoadUpperComboBoxes()
            LoadLowerComboBoxes()
            LoadCrotchComboBoxes()
            LoadPocketComboBoxes()
            LoadSleeveComboBoxes()
            LoadCollarComboBoxes()

            If cmbLength IsNot Nothing Then

                cmbLength.Properties.Items.Clear()

                ' The crotch level is a quarter of the eased hip circumference times gdFCrotch.
                ' Example: HipCir 38, HipEase 2, gdFCrotch 0.7 gives 10 × 0.7 = 7, so the list
                ' starts at 7.
                Dim iCrotchLevel As Double = (((udtMeas.HipCir + udtSetting.HipEase) / 4) * gdFCrotch)

                Select Case udtGlobal.iUnits
                    Case 0

                        ' Example: a start of 7 and giInseam 30 give 7 through 34, which is 28
                        ' items. If the crotch level is above giInseam + 4, the loop adds nothing
                        ' and the list stays empty.
                        For length = CInt(iCrotchLevel) To (giInseam + 4)
                            cmbLength.Properties.Items.Add(length)
                        Next length
                        ' The text is PantsFinLength as stored, so it is not measured from the
                        ' same origin as the list's lower bound.
                        cmbLength.Text = (udtSetting.PantsFinLength).ToString

                    Case 1

                        For length = CInt((iCrotchLevel) * udtGlobal.dUnits) To CInt((giInseam + 4) * udtGlobal.dUnits) Step 3.0
                            cmbLength.Properties.Items.Add(Math.Round(length, udtGlobal.RoundUnits))
                        Next length
                        cmbLength.Text = CInt(udtSetting.PantsFinLength * udtGlobal.dUnits).ToString
                End Select
            End If

        Catch ex As Exception
            Dim st As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(st, ex)
        End Try
    End Sub
    ''' <summary>
    ''' Pants set: the same defaults and length list as the jumpsuit, but with no neckline,
    ''' shoulder, upper, sleeve or collar loaders, and no torso dart buttons.
    ''' </summary>
    Friend Sub LoadPantsComboBoxes()
        Dim length As Double

        Try
            If udtDefault.WaistFit = 0 Then udtDefault.WaistFit = 1
            If udtDefault.PantLengthOption = 0 Then udtDefault.PantLengthOption = 5
            If udtDefault.PantCrotchCut = 0 Then udtDefault.PantCrotchCut = 1
            If udtDefault.NumBWaistDarts = 0 Then udtDefault.NumBWaistDarts = 1

            If PantLengthBtns(udtDefault.PantLengthOption) IsNot Nothing Then PantLengthBtns(udtDefault.PantLengthOption).Checked = True
            If CrotchCutBtns(udtDefault.PantCrotchCut) IsNot Nothing Then CrotchCutBtns(udtDefault.PantCrotchCut).Checked = True
            If FWaistDartBtns(udtDefault.NumFWaistDarts) IsNot Nothing Then FWaistDartBtns(udtDefault.NumFWaistDarts).Checked = True
            If BWaistDartBtns(udtDefault.NumBWaistDarts) IsNot Nothing Then BWaistDartBtns(udtDefault.NumBWaistDarts).Checked = True

            LoadSeamsCombo()
            LoadEaseComboBoxes()
            LoadShapeSettings()
            LoadDartComboBoxes()
            LoadHemlineComboBoxes()
            LoadYokeComboBoxes()
            LoadDetailsComboBoxes()
            LoadLowerComboBoxes()
            LoadCrotchComboBoxes()
            LoadPocketComboBoxes()

            If cmbLength IsNot Nothing Then

                cmbLength.Properties.Items.Clear()

                ' This uses the same crotch-level formula as the jumpsuit. The list starts where
                ' the crotch level falls and ends 4 past the inseam.
                Dim iCrotchLevel As Double = (((udtMeas.HipCir + udtSetting.HipEase) / 4) * gdFCrotch)

                Select Case udtGlobal.iUnits
                    Case 0

                        For length = CInt(iCrotchLevel) To (giInseam + 4)
                            cmbLength.Properties.Items.Add(length)
                        Next length
                        cmbLength.Text = (udtSetting.PantsFinLength).ToString

                    Case 1

                        ' Example: crotch level 7, giInseam 30 and dUnits 2.5 give 17.5→18 up to
                        ' 85, so the items are 18, 21, … 84.
                        For length = CInt((iCrotchLevel) * udtGlobal.dUnits) To CInt((giInseam + 4) * udtGlobal.dUnits) Step 3.0
                            cmbLength.Properties.Items.Add(Math.Round(length, udtGlobal.RoundUnits))
                        Next length
                        cmbLength.Text = CInt(udtSetting.PantsFinLength * udtGlobal.dUnits).ToString
                End Select
            End If

        Catch ex As Exception
            Dim st As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(st, ex)
        End Try
    End Sub
    ''' <summary>
    ''' Sheath set: it checks the torso and sheath-length buttons, runs the bodice and skirt
    ''' loaders, and lists lengths from Cb plus half of HipDepth to Cb plus the side seam plus 4.
    ''' </summary>
    Friend Sub LoadSheathComboBoxes()

        Try
            ' A sheath length option of 0 becomes 3, but the button checked below is indexed by
            ' udtStyle.SheathLenOption.
            If udtDefault.SheathLenOption = 0 Then udtDefault.SheathLenOption = 3
            If udtDefault.WaistFit = 0 Then udtDefault.WaistFit = 1

            If FTorsoDartBtns(udtStyle.NumFTorsoDarts) IsNot Nothing Then FTorsoDartBtns(udtStyle.NumFTorsoDarts).Checked = True
            If BTorsoDartBtns(udtStyle.NumBTorsoDarts) IsNot Nothing Then BTorsoDartBtns(udtStyle.NumBTorsoDarts).Checked = True
            If SheathLengthBtns(udtStyle.SheathLenOption) IsNot Nothing Then SheathLengthBtns(udtStyle.SheathLenOption).Checked = True

            LoadSeamsCombo()
            LoadEaseComboBoxes()
            LoadNecklineComboBoxes()
            LoadShapeSettings()
            LoadDartComboBoxes()
            LoadShoulderComboBoxes()
            LoadHemlineComboBoxes()
            LoadYokeComboBoxes()
            LoadDetailsComboBoxes()
            LoadUpperComboBoxes()
            LoadLowerComboBoxes()
            LoadPocketComboBoxes()
            LoadSleeveComboBoxes()
            LoadCollarComboBoxes()

            If cmbLength IsNot Nothing Then
                cmbLength.Properties.Items.Clear()
                Select Case udtGlobal.iUnits

                    Case 0
                        ' Example: Cb 16, HipDepth 9, gdSideseam 40 gives CInt(20.5) = 20
                        ' (banker's rounding) through 60, which is 41 items. No cap is applied, so
                        ' a FinLength past the list still shows as typed text.
                        For length As Double = CInt(udtMeas.Cb + (udtSetting.HipDepth / 2)) To CInt(udtMeas.Cb + CInt(gdSideseam + 4.0))
                            cmbLength.Properties.Items.Add(length)
                        Next length
                        cmbLength.Text = CInt(udtMeas.Cb + udtSetting.FinLength).ToString

                    Case 1
                        For length As Double = CInt((udtMeas.Cb + udtSetting.HipDepth / 2) * udtGlobal.dUnits) To CInt((udtMeas.Cb + (gdSideseam + 4.0)) * udtGlobal.dUnits) Step 3.0
                            cmbLength.Properties.Items.Add(Math.Round(length, udtGlobal.RoundUnits))
                        Next length
                        cmbLength.Text = CInt((udtMeas.Cb + udtSetting.FinLength) * udtGlobal.dUnits).ToString
                End Select
            End If

        Catch ex As Exception
            Dim st As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(st, ex)
        End Try
    End Sub
    ''' <summary>
    ''' Skirt set: it applies the waist-dart and skirt-length defaults, runs only the lower-body
    ''' loaders, and lists lengths that are not measured from Cb.
    ''' </summary>
    Friend Sub LoadSkirtComboBoxes()

        Try
            If udtDefault.NumFWaistDarts = 0 Then udtDefault.NumFWaistDarts = 1
            If udtDefault.NumBWaistDarts = 0 Then udtDefault.NumBWaistDarts = 1
            If udtDefault.SkirtLenOption = 0 Then udtDefault.SkirtLenOption = 2
            If udtDefault.WaistFit = 0 Then udtDefault.WaistFit = 1

            If FWaistDartBtns(udtDefault.NumFWaistDarts) IsNot Nothing Then FWaistDartBtns(udtDefault.NumFWaistDarts).Checked = True
            If BWaistDartBtns(udtDefault.NumBWaistDarts) IsNot Nothing Then BWaistDartBtns(udtDefault.NumBWaistDarts).Checked = True
            ' The skirt-length button is indexed by udtStyle.SkirtLenOption, so the udtDefault
            ' default above does not choose it.
            If SkirtLengthBtns(udtStyle.SkirtLenOption) IsNot Nothing Then SkirtLengthBtns(udtStyle.SkirtLenOption).Checked = True

            LoadSeamsCombo()
            LoadEaseComboBoxes()
            LoadDartComboBoxes()
            LoadHemlineComboBoxes()
            LoadLowerComboBoxes()
            LoadDetailsComboBoxes()
            LoadYokeComboBoxes()
            LoadPocketComboBoxes()

            If cmbLength IsNot Nothing Then
                cmbLength.Properties.Items.Clear()
                Select Case udtGlobal.iUnits

                    Case 0
                        ' The unscaled list starts at a third of KneeDepth, while the scaled one
                        ' starts at KneeDepth - 5. Example: KneeDepth 21, gdSideseam 40 gives 7
                        ' through 44 in unscaled units.
                        For length As Double = CInt(udtSetting.KneeDepth / 3) To CInt(gdSideseam + 4.0)
                            cmbLength.Properties.Items.Add(length)
                        Next length
                        cmbLength.Text = (udtSetting.FinLength).ToString

                    Case 1
                        For length As Double = CInt((udtSetting.KneeDepth - 5.0) * udtGlobal.dUnits) To CInt((gdSideseam + 4.0) * udtGlobal.dUnits) Step 3.0
                            cmbLength.Properties.Items.Add(Math.Round(length, udtGlobal.RoundUnits))
                        Next length
                        cmbLength.Text = CInt(udtSetting.FinLength * udtGlobal.dUnits).ToString
                End Select
            End If

        Catch ex As Exception
            Dim st As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(st, ex)
        End Try
    End Sub
    ''' <summary>
    ''' Historic set: it sets no defaults and checks no buttons. It runs the loaders, then fills the
    ''' bodice and skirt length lists with a 20-unit margin past the side seam, and then fills six
    ''' accessory lists over fixed ranges.
    ''' </summary>
    Friend Sub LoadHistoricComboBoxes()
        ' The single Double counter is shared by all eight lists below. Each loop sets its own
        ' start value before it runs.
        Dim j As Double

        Try
            LoadSeamsCombo()
            LoadEaseComboBoxes()
            LoadNecklineComboBoxes()
            LoadShapeSettings()
            LoadDartComboBoxes()
            LoadShoulderComboBoxes()
            LoadSleeveComboBoxes()
            LoadCollarComboBoxes()
            LoadHemlineComboBoxes()
            LoadYokeComboBoxes()
            LoadDetailsComboBoxes()
            LoadUpperComboBoxes()
            LoadLowerComboBoxes()

            ' Despite the names, these are simply the lower and upper bounds of the bodice list.
            ' Example: Cb 16, HipDepth 9, gdSideseam 40 gives 19 through 76.
            Dim inSeam As Double = CInt(udtMeas.Cb + udtSetting.HipDepth / 3)
            Dim outSeam As Double = CInt(udtMeas.Cb + CInt(gdSideseam + 20.0))

            If cmbBodiceLength IsNot Nothing Then
                cmbBodiceLength.Properties.Items.Clear()
                Select Case udtGlobal.iUnits

                    Case 0
                        For j = inSeam To outSeam
                            cmbBodiceLength.Properties.Items.Add(j)
                        Next j
                        ' The cap runs after the list is built and only changes FinLength: a
                        ' length past Cb + side seam + 4 is reset to the side seam itself, which
                        ' is still inside the 20-unit list margin.
                        If CInt(udtMeas.Cb + udtSetting.FinLength) > CInt(udtMeas.Cb + (gdSideseam + 4.0)) Then udtSetting.FinLength = CInt(gdSideseam)
                        cmbBodiceLength.Text = CInt(udtMeas.Cb + udtSetting.FinLength).ToString

                    Case 1
                        For j = CInt(inSeam * udtGlobal.dUnits) To CInt(outSeam * udtGlobal.dUnits) Step 3.0
                            cmbBodiceLength.Properties.Items.Add(Math.Round(j, udtGlobal.RoundUnits))
                        Next j
                        If CInt(udtMeas.Cb + udtSetting.FinLength) > CInt(udtMeas.Cb + (gdSideseam + 4.0)) Then udtSetting.FinLength = CInt(gdSideseam)
                        cmbBodiceLength.Text = CInt((udtMeas.Cb + udtSetting.FinLength) * udtGlobal.dUnits).ToString
                End Select
            End If

            ' The bounds are reused for the skirt list, which starts at KneeDepth and is not
            ' measured from Cb. Example: KneeDepth 22, gdSideseam 40 gives 22 through 60.
            inSeam = CInt(udtSetting.KneeDepth)
            outSeam = CInt(gdSideseam + 20.0)

            If cmbSkirtLength IsNot Nothing Then
                cmbSkirtLength.Properties.Items.Clear()

                Select Case udtGlobal.iUnits
                    Case 0
                        For j = inSeam To outSeam
                            cmbSkirtLength.Properties.Items.Add(j)
                        Next j
                        ' This cap compares FinLength without Cb, while the text below adds Cb, so
                        ' the shown value sits Cb above the list's own origin.
                        If udtSetting.FinLength > CInt(gdSideseam + 4.0) Then udtSetting.FinLength = CInt(gdSideseam)
                        cmbSkirtLength.Text = CInt(udtMeas.Cb + udtSetting.FinLength).ToString

                    Case 1
                        For j = CInt(inSeam * udtGlobal.dUnits) To CInt(outSeam * udtGlobal.dUnits) Step 3.0
                            cmbSkirtLength.Properties.Items.Add(Math.Round(j, udtGlobal.RoundUnits))
                        Next j
                        If udtSetting.FinLength > CInt(gdSideseam + 4.0) Then udtSetting.FinLength = CInt(gdSideseam)
                        cmbSkirtLength.Text = CInt((udtMeas.Cb + udtSetting.FinLength) * udtGlobal.dUnits).ToString
                End Select
            End If

            ' Each accessory list has fixed bounds. The unscaled lists step by 1 (cmbACircum by
            ' 0.5), and the scaled ones use fixed values that are not derived from dUnits.
            If cmbADepth IsNot Nothing Then

                cmbADepth.Properties.Items.Clear()

                Select Case udtGlobal.iUnits
                    Case 0
                        j = 1.0#
                        ' Unscaled depth holds 1 through 20 (20 items), and the scaled branch
                        ' holds 3 through 60 in steps of 3 (also 20 items).
                        Do While j <= 20.0#
                            cmbADepth.Properties.Items.Add(j)
                            j = j + 1.0#
                        Loop
                        ' Both branches multiply Depth by dUnits, so the unscaled text is scaled
                        ' too. The diameter, width, circumference and length boxes scale only in
                        ' the scaled branch.
                        cmbADepth.Text = CInt(udtAccess.Depth * udtGlobal.dUnits).ToString

                    Case 1
                        j = 3.0#
                        Do While j <= 60.0#
                            cmbADepth.Properties.Items.Add(j)
                            j = j + 3.0#
                        Loop
                        cmbADepth.Text = CInt(udtAccess.Depth * udtGlobal.dUnits).ToString
                End Select
            End If
            If cmbADiameter IsNot Nothing Then
                cmbADiameter.Properties.Items.Clear()

                Select Case udtGlobal.iUnits

                    Case 0
                        j = 1.0#
                        Do While j <= 20.0#
                            cmbADiameter.Properties.Items.Add(j)
                            j = j + 1.0#
                        Loop
                        cmbADiameter.Text = CInt(udtAccess.Diameter).ToString

                    Case 1
                        j = 3.0#
                        Do While j <= 60.0#
                            cmbADiameter.Properties.Items.Add(j)
                            j = j + 3.0#
                        Loop
                        cmbADiameter.Text = CInt(udtAccess.Diameter * udtGlobal.dUnits).ToString
                End Select
            End If
            If cmbAHeight IsNot Nothing Then
                cmbAHeight.Properties.Items.Clear()

                Select Case udtGlobal.iUnits

                    Case 0
                        j = 1.0#
                        ' Height holds 1 through 40 (40 items) unscaled, and 3 through 99 in steps
                        ' of 3 (33 items) scaled. Like depth, both branches scale the shown Height
                        ' by dUnits.
                        Do While j <= 40.0#
                            cmbAHeight.Properties.Items.Add(j)
                            j = j + 1.0#
                        Loop
                        cmbAHeight.Text = CInt(udtAccess.Height * udtGlobal.dUnits).ToString

                    Case 1
                        j = 3.0#
                        Do While j <= 99.0#
                            cmbAHeight.Properties.Items.Add(j)
                            j = j + 3.0#
                        Loop
                        cmbAHeight.Text = CInt(udtAccess.Height * udtGlobal.dUnits).ToString
                End Select
            End If
            If cmbAWidth IsNot Nothing Then
                cmbAWidth.Properties.Items.Clear()
                Select Case udtGlobal.iUnits

                    Case 0
                        j = 1.0#
                        ' Width holds 1 through 30 (30 items) unscaled, and 3 through 75 in steps
                        ' of 3 (25 items) scaled.
                        Do While j <= 30.0#
                            cmbAWidth.Properties.Items.Add(j)
                            j = j + 1.0#
                        Loop
                        cmbAWidth.Text = CInt(udtAccess.Width).ToString

                    Case 1
                        j = 3.0#
                        Do While j <= 75.0#
                            cmbAWidth.Properties.Items.Add(j)
                            j = j + 3.0#
                        Loop
                        cmbAWidth.Text = CInt(udtAccess.Width * udtGlobal.dUnits).ToString
                End Select
            End If
            If cmbACircum IsNot Nothing Then
                cmbACircum.Properties.Items.Clear()

                Select Case udtGlobal.iUnits

                    Case 0
                        ' Circumference goes from 7 to 30 in half steps, which is 47 items. CInt
                        ' on the text drops the half, so the shown value is always whole.
                        j = 7.0#
                        Do While j <= 30.0#
                            cmbACircum.Properties.Items.Add(j)
                            j = j + 0.5#
                        Loop
                        cmbACircum.Text = CInt(udtAccess.Circum).ToString

                    Case 1
                        j = 18.0#
                        Do While j <= 76.0#
                            cmbACircum.Properties.Items.Add(j)
                            ' The 1.3 step is summed repeatedly without Math.Round, so the items
                            ' are 18, 19.3, 20.6 and so on up to about 75.2, which is 45 items.
                            ' Floating-point accumulation can leave tiny fractions in the later
                            ' values.
                            j = j + 1.3#
                        Loop
                        cmbACircum.Text = CInt(udtAccess.Circum * udtGlobal.dUnits).ToString
                End Select
            End If
            If cmbALength IsNot Nothing Then
                cmbALength.Properties.Items.Clear()

                Select Case udtGlobal.iUnits

                    Case 0
                        ' Length holds 5 through 50 (46 items) unscaled, and 12 through 126 in
                        ' steps of 3 (39 items) scaled, because the next value, 129, passes the
                        ' 127 limit.
                        j = 5.0#
                        Do While j <= 50.0#
                            cmbALength.Properties.Items.Add(j)
                            j = j + 1.0#
                        Loop
                        cmbALength.Text = CInt(udtAccess.Length).ToString

                    Case 1
                        j = 12.0#
                        Do While j <= 127.0#
                            cmbALength.Properties.Items.Add(j)
                            j = j + 3.0#
                        Loop
                        cmbALength.Text = CInt(udtAccess.Length * udtGlobal.dUnits).ToString
                End Select
            End If
        Catch ex As Exception
            Dim st As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(st, ex)
        End Try
    End Sub

End Module
