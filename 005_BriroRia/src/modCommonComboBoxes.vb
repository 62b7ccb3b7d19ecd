' Fills the DevExpress combo boxes on the garment screens with drop-down choices and shows the
' current setting in each, with one Load routine per area: ease, lower and upper torso, neckline,
' darts, shoulders, hemline, details, yokes, crotch, stretch, sleeves, collars, pockets and
' accessories. Lengths are stored in inches in udtSetting, udtAccess and udtMeas. Each routine
' branches on udtGlobal.iUnits, either listing inch steps directly or listing centimeter steps and
' multiplying the stored value by udtGlobal.dUnits before RoundNum or CInt. Many ranges depend on
' giGarmentType, udtGlobal.ProgramFlag and derived globals such as gdSideseam, gdCrotchDepth and
' gdShWrist, so those must be set before a loader runs. Some loaders write defaults or clamps back
' into udtSetting, and a few combos (strap width, hip depth, pocket slots 1 and 5) are filled by
' more than one routine, so the routine called last decides their list.
Imports System.Math
Imports System
Imports CADEngineCameo.NET
Imports System.Drawing.Color
Imports DevExpress.XtraRichEdit

''' <summary>
''' All loaders are Friend members of this module and work on shared globals (udtSetting, udtMeas,
''' udtGlobal, udtStyle and the combo variables) instead of parameters. The only result passed back
''' to a caller goes through DefaultBustCupAdjustment's ByRef argument.
''' </summary>
Module modCommonComboBoxes

    ''' <summary>
    ''' Rebuilds the seam allowance list for the current units and shows udtSetting.SeamAll in it.
    ''' LoadAccessoriesComboBoxes calls it after setting a zero SeamAll to its default. There is no
    ''' Try block, so any exception, for example from cmbSeams being Nothing, goes to the caller.
    ''' </summary>
    Friend Sub LoadSeamsCombo()
        'Load the Seam Allowance combo box with the default values
        'This code applies to all garments, all styles
        'Note Seam Allowance and Tuck amount are kept in inches regardless of the current units

        cmbSeams.Properties.Items.Clear()                                                       'Start with a clean combo box
        ' Only INCHES and CENTIMETERS are handled. Any other iUnits value leaves the list empty
        ' after the Clear and leaves the text unchanged.
        Select Case udtGlobal.iUnits
            Case INCHES
                ' This gives eleven Double items: 0, 0.125, 0.25 and so on up to 1.25. Eighths are
                ' exact in binary and the For end is inclusive, so 1.25 itself is listed.
                For dSeam As Double = 0.0 To 1.25 Step 0.125                                    'Load seams from zero to 1 1/4 inches by 1/8"
                    cmbSeams.Properties.Items.Add(dSeam)
                Next
                ' The stored value is shown as it is, so the text need not match a list entry. A
                ' saved 0.3 would show as 0.3 even though no such item exists.
                cmbSeams.Text = udtSetting.SeamAll.ToString                                     'Show the last used or default seam
            ' The centimeter branch adds nine fixed values as strings, while the inch branch adds
            ' Double items. Code that reads the selected item back has to allow for both types.
            Case CENTIMETERS
                'If it is initial startup, we cant load this until the parameter files have been read and converted to current units
                cmbSeams.Properties.Items.Add(0.ToString)
                cmbSeams.Properties.Items.Add(0.3.ToString)
                cmbSeams.Properties.Items.Add(0.6.ToString)
                cmbSeams.Properties.Items.Add(1.0.ToString)
                cmbSeams.Properties.Items.Add(1.3.ToString)
                cmbSeams.Properties.Items.Add(1.6.ToString)
                cmbSeams.Properties.Items.Add(2.0.ToString)
                cmbSeams.Properties.Items.Add(2.3.ToString)
                cmbSeams.Properties.Items.Add(3.0.ToString)

                ' Here ConvertINCM does the inch-to-centimeter change. Every other loader in this
                ' module multiplies by udtGlobal.dUnits instead.
                cmbSeams.Text = ConvertINCM(udtSetting.SeamAll).ToString                        'SETTING.SeamALL is held in INCHES
        End Select
    End Sub

    ''' <summary>
    ''' Loads the chest, waist, hip and crotch ease lists, plus the hem width and facing width
    ''' lists. Garment types 1 and 13 get shorter ease ranges than other types. Crotch ease is
    ''' loaded only for the garment types listed in its block, and facings only for some ProgramFlag
    ''' values. In other cases those two combos keep whatever items and text they already had.
    ''' </summary>
    Friend Sub LoadEaseComboBoxes()
        'This combo has common sizes adapted to all garment types if possiblein a dropdown list
        'There is also a box set on the screen for user entry of any value.
        'If the user entry is larger than available in the dropdown, it will circle to the top,
        'unless the dropdowns is bigger in the prior sizes and can be reselected by using the dropdown.
        'The value coming in is in INCHES always
        'To display in CM, divide by Units (2.54) After Rounding

        'The most a user will need of ease is about 10 inches, unless playing with designs.
        Dim dEase As Double
        ' dEase is shared by every loop below. Each For starts it again from its own lower bound,
        ' so no value carries from one combo to the next.
        Try
            ' Each control is tested for Nothing, so this routine can run when only some of these
            ' combos exist.
            If Not cmbChestEase Is Nothing Then                                         'Chest Ease
                ' Types 1 and 13 cap chest ease at 3 inches or 7.5 cm. Every other type goes up to
                ' 10 inches or 25 cm.
                Select Case giGarmentType
                    Case 1, 13
                        cmbChestEase.Properties.Items.Clear()
                        Select Case udtGlobal.iUnits
                            Case INCHES
                                ' Seven items: 0 to 3 in half-inch steps.
                                For dEase = 0.0 To 3 Step 0.5
                                    cmbChestEase.Properties.Items.Add(dEase)
                                Next

                                cmbChestEase.Text = udtSetting.ChestEase.ToString
                            Case CENTIMETERS
                                ' Six items: 0, 1.5, 3, 4.5, 6 and 7.5.
                                For dEase = 0.0 To 7.5 Step 1.5
                                    cmbChestEase.Properties.Items.Add(dEase)
                                Next

                                ' The inch setting is multiplied by dUnits and then rounded. With
                                ' a factor of 2.54, a 2 inch ease shows as RoundNum(5.08), which
                                ' need not be one of the 1.5 cm steps in the list.
                                cmbChestEase.Text = RoundNum(udtSetting.ChestEase * udtGlobal.dUnits).ToString        'Put Ease in CM
                        End Select
                    Case Else
                        cmbChestEase.Properties.Items.Clear()
                        Select Case udtGlobal.iUnits
                            Case INCHES
                                ' 21 items: 0 to 10 in half-inch steps.
                                For dEase = 0.0 To 10 Step 0.5
                                    cmbChestEase.Properties.Items.Add(dEase)
                                Next

                                cmbChestEase.Text = udtSetting.ChestEase.ToString
                            Case CENTIMETERS
                                ' 1.5 does not divide 25, so the list stops at 24 and has 17
                                ' items. A converted 10 inch ease (25.4 with a 2.54 factor) still
                                ' shows as text beyond the last item.
                                For dEase = 0.0 To 25.0 Step 1.5
                                    cmbChestEase.Properties.Items.Add(dEase)
                                Next

                                cmbChestEase.Text = RoundNum(udtSetting.ChestEase * udtGlobal.dUnits).ToString        'Put Ease in CM
                        End Select
                End Select
            End If

            ' Waist ease uses quarter-inch or half-centimeter steps. Clear runs before the garment
            ' test here, so the list is always rebuilt.
            If Not cmbWaistEase Is Nothing Then                                         'Waist Ease
                cmbWaistEase.Properties.Items.Clear()
                Select Case giGarmentType
                    Case 1, 13
                        Select Case udtGlobal.iUnits
                            Case INCHES
                                ' Five items: 0, 0.25, 0.5, 0.75 and 1.
                                For dEase = 0.0 To 1 Step 0.25
                                    cmbWaistEase.Properties.Items.Add(dEase)
                                Next

                                cmbWaistEase.Text = udtSetting.WaistEase.ToString
                            Case CENTIMETERS
                                ' Six items: 0 to 2.5 in half-centimeter steps.
                                For dEase = 0.0 To 2.5 Step 0.5
                                    cmbWaistEase.Properties.Items.Add(dEase)
                                Next

                                cmbWaistEase.Text = RoundNum(udtSetting.WaistEase * udtGlobal.dUnits).ToString        'Put Waist Ease in CM
                        End Select
                    Case Else
                        Select Case udtGlobal.iUnits
                            Case INCHES
                                ' 21 items: 0 to 5 in quarter-inch steps.
                                For dEase = 0.0 To 5.0 Step 0.25
                                    cmbWaistEase.Properties.Items.Add(dEase)
                                Next

                                cmbWaistEase.Text = udtSetting.WaistEase.ToString
                            Case CENTIMETERS
                                ' 26 items: 0 to 12.5 in half-centimeter steps.
                                For dEase = 0.0 To 12.5 Step 0.5
                                    cmbWaistEase.Properties.Items.Add(dEase)
                                Next

                                cmbWaistEase.Text = RoundNum(udtSetting.WaistEase * udtGlobal.dUnits).ToString        'Put Waist Ease in CM
                        End Select
                End Select
            End If

            ' Hip ease follows the same pattern as chest ease, with types 1 and 13 capped at 6
            ' inches or 15 cm.
            If Not cmbHipEase Is Nothing Then                                           'Hip Ease
                cmbHipEase.Properties.Items.Clear()
                Select Case giGarmentType
                    Case 1, 13
                        Select Case udtGlobal.iUnits
                            Case INCHES
                                ' 13 items: 0 to 6 in half-inch steps.
                                For dEase = 0.0 To 6.0 Step 0.5
                                    cmbHipEase.Properties.Items.Add(dEase)
                                Next

                                cmbHipEase.Text = udtSetting.HipEase.ToString
                            Case CENTIMETERS
                                ' Eleven items: 0 to 15 in 1.5 cm steps, ending exactly on 15.
                                For dEase = 0.0 To 15.0 Step 1.5
                                    cmbHipEase.Properties.Items.Add(dEase)
                                Next

                                cmbHipEase.Text = RoundNum(udtSetting.HipEase * udtGlobal.dUnits).ToString
                        End Select
                    Case Else
                        Select Case udtGlobal.iUnits
                            Case INCHES
                                ' 21 items: 0 to 10 in half-inch steps. The centimeter list below
                                ' again stops at 24, giving 17 items.
                                For dEase = 0.0 To 10.0 Step 0.5
                                    cmbHipEase.Properties.Items.Add(dEase)
                                Next

                                cmbHipEase.Text = udtSetting.HipEase.ToString
                            Case CENTIMETERS
                                For dEase = 0.0 To 25.0 Step 1.5
                                    cmbHipEase.Properties.Items.Add(dEase)
                                Next

                                cmbHipEase.Text = RoundNum(udtSetting.HipEase * udtGlobal.dUnits).ToString
                        End Select
                End Select
            End If

            ' Crotch ease applies only to the listed garment types. For any other type Clear is
            ' never called, so this combo keeps its earlier items and text.
            If Not cmbCrotchEase Is Nothing Then                                        'Crotch Ease
                Select Case giGarmentType
                    Case 1, 5, 6, 11, 13, 14, 20, 100
                        cmbCrotchEase.Properties.Items.Clear()
                        Select Case udtGlobal.iUnits
                            Case INCHES
                                ' Nine items: 0 to 2 in quarter-inch steps. The centimeter list
                                ' gives eleven items, 0 to 5 in half steps.
                                For dEase = 0.0 To 2.0 Step 0.25
                                    cmbCrotchEase.Properties.Items.Add(dEase)
                                Next

                                cmbCrotchEase.Text = udtSetting.CrotchEase.ToString

                            Case CENTIMETERS
                                For dEase = 0.0 To 5.0 Step 0.5
                                    cmbCrotchEase.Properties.Items.Add(dEase)
                                Next

                                cmbCrotchEase.Text = RoundNum(udtSetting.CrotchEase * udtGlobal.dUnits).ToString
                        End Select
                End Select
            End If

            ' Hem width has no garment-type branch. Only the units decide its list.
            If Not cmbHemWidth Is Nothing Then
                cmbHemWidth.Properties.Items.Clear()
                ' A zero hem width is replaced by 2 inches and written back to udtSetting. The
                ' default therefore stays for any later code that reads the setting, not just for
                ' this display.
                If udtSetting.HemWidth = 0.0 Then udtSetting.HemWidth = 2.0
                Select Case udtGlobal.iUnits
                    Case INCHES
                        ' Six items: 0.5 to 3 inches. The centimeter list gives five items, 1.5 to
                        ' 7.5.
                        For dEase = 0.5 To 3.0 Step 0.5
                            cmbHemWidth.Properties.Items.Add(dEase)
                        Next
                        cmbHemWidth.Text = udtSetting.HemWidth.ToString
                    Case CENTIMETERS
                        For dEase = 1.5 To 7.5 Step 1.5
                            cmbHemWidth.Properties.Items.Add(dEase)
                        Next
                        cmbHemWidth.Text = RoundNum(udtSetting.HemWidth * udtGlobal.dUnits).ToString
                End Select
            End If

            ' Facings are loaded only for ProgramFlag 1, 2, 3 and 5. Under any other flag the
            ' combo is neither cleared nor set.
            If Not cmbFacings Is Nothing Then                                        'Facings
                Select Case udtGlobal.ProgramFlag
                    Case 1, 2, 3, 5   'These pieces have neckline treatments
                        cmbFacings.Properties.Items.Clear()
                        Select Case udtGlobal.iUnits
                            Case INCHES
                                ' Ten items: 1.5 to 6 in half-inch steps.
                                For dEase = 1.5 To 6.0 Step 0.5
                                    cmbFacings.Properties.Items.Add(dEase)
                                Next

                                cmbFacings.Text = udtSetting.FacingWidth.ToString

                            Case CENTIMETERS
                                ' Starting at 4 and stepping by 1.5 gives 4, 5.5 and so on up to
                                ' 14.5, which is eight items. The bound of 15 itself is never
                                ' reached.
                                For dEase = 4.0 To 15.0 Step 1.5
                                    cmbFacings.Properties.Items.Add(dEase)
                                Next

                                cmbFacings.Text = RoundNum(udtSetting.FacingWidth * udtGlobal.dUnits).ToString
                        End Select

                End Select
            End If
        Catch ex As Exception
            ' An exception in any block skips every combo after it. The routine's own name, taken
            ' by reflection, is passed to GeneralError so the report shows where the failure came
            ' from.
            Dim strProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(strProcName, ex)
        End Try

    End Sub
    ''' <summary>
    ''' Fills the lower-torso adjustment lists. Several ranges come from measurements rather than
    ''' constants: knee depth from gdSideseam, the three drops and hip depth from gdCrotchDepth, and
    ''' the low-waist list from udtMeas.WaistCir. Those values must be set before this runs, or the
    ''' lists come out empty or offset.
    ''' </summary>
    Friend Sub LoadLowerComboBoxes()
        'Common combo boxes used for all designs on the Lower Torso
        'The value coming in is in INCHES always
        Try
            ' The signed range lets the hem move either way: 17 items from -2 to 2 in quarter
            ' inches, or 21 items from -5 to 5 cm in half steps.
            If Not cmbPantHemMove Is Nothing Then                                       'Pant Hem Move
                cmbPantHemMove.Properties.Items.Clear()
                Select Case udtGlobal.iUnits
                    Case INCHES
                        For dEase As Double = -2.0 To 2.0 Step 0.25
                            cmbPantHemMove.Properties.Items.Add(dEase)
                        Next

                        cmbPantHemMove.Text = udtSetting.PantHemMove.ToString
                    Case CENTIMETERS
                        For dEase As Double = -5.0 To 5.0 Step 0.5
                            cmbPantHemMove.Properties.Items.Add(dEase)
                        Next

                        cmbPantHemMove.Text = RoundNum(udtSetting.PantHemMove * udtGlobal.dUnits).ToString
                End Select
            End If

            If Not cmbKneeDepth Is Nothing Then                                        'Knee Depth
                cmbKneeDepth.Properties.Items.Clear()

                Select Case udtGlobal.iUnits
                    Case INCHES
                        ' The bounds are a third and two thirds of the side seam, each rounded by
                        ' CInt. With gdSideseam 42 this gives 14 to 28 in half-inch steps, 29
                        ' items. CInt rounds halves to even, so a bound of 10.5 becomes 10.
                        For dEase As Double = CInt(gdSideseam / 3.0) To CInt(gdSideseam / 1.5) Step 0.5
                            cmbKneeDepth.Properties.Items.Add(dEase)
                        Next

                        cmbKneeDepth.Text = udtSetting.KneeDepth.ToString
                    Case CENTIMETERS
                        ' The centimeter loop uses an Integer counter with a step of 1. With
                        ' gdSideseam 42 and a 2.54 factor, CInt(35.56) to CInt(71.12) gives 36 to
                        ' 71, which is 36 items.
                        For dEase As Integer = CInt(gdSideseam / 3.0 * udtGlobal.dUnits) To CInt(gdSideseam / 1.5 * udtGlobal.dUnits)
                            cmbKneeDepth.Properties.Items.Add(dEase)
                        Next

                        cmbKneeDepth.Text = RoundNum(udtSetting.KneeDepth * udtGlobal.dUnits).ToString
                End Select
            End If

            ' Knee width is listed from zero: 21 inch items or 26 centimeter items. Its text comes
            ' from udtSetting.KneeCir.
            If Not cmbKneeWidth Is Nothing Then                                        'Knee Width
                cmbKneeWidth.Properties.Items.Clear()

                Select Case udtGlobal.iUnits
                    Case INCHES
                        For dEase As Double = 0 To 5.0 Step 0.25
                            cmbKneeWidth.Properties.Items.Add(dEase)
                        Next

                        cmbKneeWidth.Text = udtSetting.KneeCir.ToString
                    Case CENTIMETERS
                        For dEase As Double = 0 To 12.5 Step 0.5
                            cmbKneeWidth.Properties.Items.Add(dEase)
                        Next

                        cmbKneeWidth.Text = RoundNum(udtSetting.KneeCir * udtGlobal.dUnits).ToString
                End Select
            End If

            If Not cmbLowWaist Is Nothing Then
                cmbLowWaist.Properties.Items.Clear()
                Select Case udtGlobal.iUnits
                    Case INCHES
                        ' The list is centered on the body waist. WaistCir 30 gives 20 to 40 in
                        ' quarter-inch steps, 81 items. The start is not rounded, so a WaistCir of
                        ' 30.3 gives 20.3, 20.55 and so on rather than quarter marks.
                        For dEase As Double = udtMeas.WaistCir - 10.0 To udtMeas.WaistCir + 10.0 Step 0.25
                            cmbLowWaist.Properties.Items.Add(dEase)
                        Next

                        cmbLowWaist.Text = udtSetting.LowWaist.ToString

                    Case CENTIMETERS
                        ' Here both ends are rounded after conversion, and the step is half a
                        ' centimeter.
                        For dEase As Double = RoundNum((udtMeas.WaistCir - 10.0) * udtGlobal.dUnits) To RoundNum((udtMeas.WaistCir + 10.0) * udtGlobal.dUnits) Step 0.5
                            cmbLowWaist.Properties.Items.Add(dEase)
                        Next

                        cmbLowWaist.Text = RoundNum(udtSetting.LowWaist * udtGlobal.dUnits).ToString

                End Select

            End If

            ' 0 to 10 inches in quarter steps (41 items), or 0 to 25 cm in half steps (51 items).
            If Not cmbHipShape Is Nothing Then                                  'Hip Shape
                cmbHipShape.Properties.Items.Clear()
                Select Case udtGlobal.iUnits
                    Case INCHES
                        For dEase = 0.0 To 10 Step 0.25
                            cmbHipShape.Properties.Items.Add(dEase)
                        Next

                        cmbHipShape.Text = udtSetting.HipShape.ToString

                    Case CENTIMETERS
                        For dEase = 0.0 To 25 Step 0.5
                            cmbHipShape.Properties.Items.Add(dEase)
                        Next

                        cmbHipShape.Text = RoundNum(udtSetting.HipShape * udtGlobal.dUnits).ToString
                End Select
            End If

            ' Eighth-inch steps from -2 to 2 give 33 items. The centimeter branch uses half steps
            ' from -5 to 5, 21 items.
            If Not cmbSsMove Is Nothing Then                                  'SS Move
                cmbSsMove.Properties.Items.Clear()
                Select Case udtGlobal.iUnits
                    Case INCHES
                        For dEase As Double = -2.0 To 2.0 Step 0.125
                            cmbSsMove.Properties.Items.Add(dEase)
                        Next

                        cmbSsMove.Text = udtSetting.SSMove.ToString
                    Case CENTIMETERS
                        For dEase As Double = -5.0 To 5.0 Step 0.5
                            cmbSsMove.Properties.Items.Add(dEase)
                        Next

                        cmbSsMove.Text = RoundNum(udtSetting.SSMove * udtGlobal.dUnits).ToString
                End Select
            End If

            ' The lower bound is fixed at -3 inches and the upper bound is two thirds of
            ' gdCrotchDepth. gdCrotchDepth 10.5 gives 7, so the list is -3 to 7 in quarter steps,
            ' 41 items. A zero gdCrotchDepth still leaves -3 to 0, 13 items.
            If Not cmbCfDrop Is Nothing Then                                  'CF Drop
                cmbCfDrop.Properties.Items.Clear()
                Select Case udtGlobal.iUnits
                    Case INCHES
                        For dEase As Double = -3.0 To gdCrotchDepth / 1.5 Step 0.25
                            cmbCfDrop.Properties.Items.Add(dEase)
                        Next

                        cmbCfDrop.Text = udtSetting.CfDrop.ToString
                    Case CENTIMETERS
                        ' The centimeter upper bound is the same two thirds of gdCrotchDepth,
                        ' converted and rounded. The steps are half centimeters from -7.
                        For dEase As Double = -7.0 To RoundNum(gdCrotchDepth / 1.5 * udtGlobal.dUnits) Step 0.5
                            cmbCfDrop.Properties.Items.Add(dEase)
                        Next

                        cmbCfDrop.Text = RoundNum(udtSetting.CfDrop * udtGlobal.dUnits).ToString
                End Select
            End If

            ' The CB drop uses the same range rule as the CF drop. Only the setting read, CbDrop,
            ' is different.
            If Not cmbCbDrop Is Nothing Then                                  'CB Drop
                cmbCbDrop.Properties.Items.Clear()
                Select Case udtGlobal.iUnits
                    Case INCHES
                        For dEase As Double = -3.0 To gdCrotchDepth / 1.5 Step 0.25
                            cmbCbDrop.Properties.Items.Add(dEase)
                        Next

                        cmbCbDrop.Text = udtSetting.CbDrop.ToString
                    Case CENTIMETERS
                        For dEase As Double = -7.0 To RoundNum(gdCrotchDepth / 1.5 * udtGlobal.dUnits) Step 0.5
                            cmbCbDrop.Properties.Items.Add(dEase)
                        Next

                        cmbCbDrop.Text = RoundNum(udtSetting.CbDrop * udtGlobal.dUnits).ToString
                End Select
            End If

            ' The SS drop uses that same range rule again and reads SsDrop.
            If Not cmbSsDrop Is Nothing Then                                  'SS Drop
                cmbSsDrop.Properties.Items.Clear()
                Select Case udtGlobal.iUnits
                    Case INCHES
                        For dEase As Double = -3.0 To gdCrotchDepth / 1.5 Step 0.25
                            cmbSsDrop.Properties.Items.Add(dEase)
                        Next

                        cmbSsDrop.Text = udtSetting.SsDrop.ToString
                    Case CENTIMETERS
                        For dEase As Double = -7.0 To RoundNum(gdCrotchDepth / 1.5 * udtGlobal.dUnits) Step 0.5
                            cmbSsDrop.Properties.Items.Add(dEase)
                        Next

                        cmbSsDrop.Text = RoundNum(udtSetting.SsDrop * udtGlobal.dUnits).ToString
                End Select
            End If

            ' Eleven items: 0.5 to 3 inches in quarter steps. The centimeter list has five items,
            ' 1.5 to 7.5 in steps of 1.5.
            If Not cmbWaistband Is Nothing Then                                  'Waist band
                cmbWaistband.Properties.Items.Clear()
                Select Case udtGlobal.iUnits
                    Case INCHES
                        For dEase As Double = 0.5 To 3.0 Step 0.25
                            cmbWaistband.Properties.Items.Add(dEase)
                        Next

                        cmbWaistband.Text = udtSetting.WaistbandWidth.ToString
                    Case CENTIMETERS
                        For dEase As Double = 1.5 To 7.5 Step 1.5
                            cmbWaistband.Properties.Items.Add(dEase)
                        Next

                        cmbWaistband.Text = RoundNum(udtSetting.WaistbandWidth * udtGlobal.dUnits).ToString
                End Select
            End If

            ' Hip depth runs from 2 inches (or 5 cm) up to gdCrotchDepth. If gdCrotchDepth is
            ' below that start the loop adds nothing and only the text is set. LoadUpperComboBoxes
            ' fills this same combo with the same ranges unless the garment type is 5.
            If Not cmbHipDepth Is Nothing Then                                  'Hip Depth - basically UpTo Crotch Depth
                cmbHipDepth.Properties.Items.Clear()
                Select Case udtGlobal.iUnits
                    Case INCHES
                        For dEase As Double = 2 To gdCrotchDepth Step 0.25
                            cmbHipDepth.Properties.Items.Add(dEase)
                        Next

                        ' Unlike most inch fields in this module, the hip depth text is passed
                        ' through RoundNum before it is shown.
                        cmbHipDepth.Text = RoundNum(udtSetting.HipDepth).ToString
                    Case CENTIMETERS
                        For dEase As Double = 5 To RoundNum(gdCrotchDepth * udtGlobal.dUnits) Step 0.5
                            cmbHipDepth.Properties.Items.Add(dEase)
                        Next

                        cmbHipDepth.Text = RoundNum(udtSetting.HipDepth * udtGlobal.dUnits).ToString()
                End Select
            End If
        Catch ex As Exception
            ' The error is reported under this routine's name. Combos after the failing block keep
            ' the items they had before the call.
            Dim strProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(strProcName, ex)
        End Try
    End Sub
    ''' <summary>
    ''' Fills the upper-torso lists: armhole drop, center front length, side arm, waist and hip
    ''' points, hip depth, blousing, raised waist, front and back mid-waist depths, tummy, bodice
    ''' gathers, strap width and torso circumference. Each reads an inch value from udtSetting and,
    ''' in centimeter mode, shows it multiplied by dUnits.
    ''' </summary>
    Friend Sub LoadUpperComboBoxes()
        'This code is common for the women's garments and uses similar combo boxes
        'Common combo boxes used for all designs on the Upper Torso
        'Note all values are in inches
        'These code are for user interface conversion only
        'Since we are circling the interface code, not adding anything to the choice; unit conversions are skipped here

        Try
            If Not cmbArmhole Is Nothing Then
                cmbArmhole.Properties.Items.Clear()
                Select Case udtGlobal.iUnits
                    Case INCHES
                        ' 25 items: -2 to 4 in quarter-inch steps. The centimeter branch clears
                        ' again before adding its own 31 items, -5 to 10 in half steps.
                        For dEase As Double = -2.0 To 4.0 Step 0.25
                            cmbArmhole.Properties.Items.Add(dEase)
                        Next

                        cmbArmhole.Text = udtSetting.ArmDropSetting.ToString
                    Case CENTIMETERS
                        cmbArmhole.Properties.Items.Clear()
                        For dEase As Double = -5.0 To 10.0 Step 0.5
                            cmbArmhole.Properties.Items.Add(dEase)
                        Next

                        cmbArmhole.Text = RoundNum(udtSetting.ArmDropSetting * udtGlobal.dUnits).ToString
                End Select
            End If

            If Not cmbCfLength Is Nothing Then
                cmbCfLength.Properties.Items.Clear()
                Select Case udtGlobal.iUnits
                    Case INCHES
                        ' 25 items: -1 to 2 in eighth-inch steps. The centimeter list runs -2.5 to
                        ' 5 in quarter steps, 31 items.
                        For dEase As Double = -1.0 To 2.0 Step 0.125
                            cmbCfLength.Properties.Items.Add(dEase)
                        Next

                        cmbCfLength.Text = udtSetting.CfLength.ToString
                    Case CENTIMETERS
                        For dEase As Double = -2.5 To 5.0 Step 0.25
                            cmbCfLength.Properties.Items.Add(dEase)
                        Next

                        ' This text uses CInt rather than RoundNum, so it is always a whole
                        ' number. For example, 0.5 inch times 2.54 is 1.27, which shows as 1. CInt
                        ' also rounds halves to even.
                        cmbCfLength.Text = CInt(udtSetting.CfLength * udtGlobal.dUnits).ToString
                End Select
            End If

            If Not cmbSideArmPoint Is Nothing Then                                  'Arm Point
                cmbSideArmPoint.Properties.Items.Clear()
                Select Case udtGlobal.iUnits
                    Case INCHES
                        ' Symmetric about zero: 17 inch items or 21 centimeter items.
                        For dEase As Double = -2.0 To 2.0 Step 0.25
                            cmbSideArmPoint.Properties.Items.Add(dEase)
                        Next

                        cmbSideArmPoint.Text = udtSetting.SideArmPoint.ToString
                    Case CENTIMETERS
                        For dEase As Double = -5.0 To 5.0 Step 0.5
                            cmbSideArmPoint.Properties.Items.Add(dEase)
                        Next

                        cmbSideArmPoint.Text = RoundNum(udtSetting.SideArmPoint * udtGlobal.dUnits).ToString
                End Select
            End If

            If Not cmbSideWaistPoint Is Nothing Then                                  'Side Waist Point
                cmbSideWaistPoint.Properties.Items.Clear()
                Select Case udtGlobal.iUnits
                    Case INCHES
                        ' Nine inch items from -1 to 1 in quarter steps, or eleven centimeter
                        ' items from -2.5 to 2.5 in half steps.
                        For dEase As Double = -1.0 To 1.0 Step 0.25
                            cmbSideWaistPoint.Properties.Items.Add(dEase)
                        Next

                        cmbSideWaistPoint.Text = udtSetting.SideWaistPoint.ToString
                    Case CENTIMETERS
                        For dEase As Double = -2.5 To 2.5 Step 0.5
                            cmbSideWaistPoint.Properties.Items.Add(dEase)
                        Next

                        cmbSideWaistPoint.Text = RoundNum(udtSetting.SideWaistPoint * udtGlobal.dUnits).ToString
                End Select
            End If

            If Not cmbSideHipPoint Is Nothing Then                                  'Hip Point
                cmbSideHipPoint.Properties.Items.Clear()
                Select Case udtGlobal.iUnits
                    Case INCHES
                        ' The hip point uses the same ranges as the side waist point.
                        For dEase As Double = -1.0 To 1.0 Step 0.25
                            cmbSideHipPoint.Properties.Items.Add(dEase)
                        Next

                        cmbSideHipPoint.Text = udtSetting.SideHipPoint.ToString
                    Case CENTIMETERS
                        For dEase As Double = -2.5 To 2.5 Step 0.5
                            cmbSideHipPoint.Properties.Items.Add(dEase)
                        Next

                        cmbSideHipPoint.Text = RoundNum(udtSetting.SideHipPoint * udtGlobal.dUnits).ToString
                End Select
            End If

            'For Body Suits and All-in-one Sleepers
            If giGarmentType <> 5 Then
                ' This block is skipped for garment type 5. Otherwise it matches the hip depth
                ' block in LoadLowerComboBoxes, so either routine may be the one that leaves its
                ' items.
                If Not cmbHipDepth Is Nothing Then                                  'Hip Depth
                    cmbHipDepth.Properties.Items.Clear()
                    Select Case udtGlobal.iUnits
                        Case INCHES
                            For dEase As Double = 2.0 To gdCrotchDepth Step 0.25
                                cmbHipDepth.Properties.Items.Add(dEase)
                            Next

                            cmbHipDepth.Text = RoundNum(udtSetting.HipDepth).ToString

                        Case CENTIMETERS
                            For dEase As Double = 5.0 To RoundNum(gdCrotchDepth * udtGlobal.dUnits) Step 0.5
                                cmbHipDepth.Properties.Items.Add(dEase)
                            Next

                            cmbHipDepth.Text = RoundNum(udtSetting.HipDepth * udtGlobal.dUnits).ToString
                    End Select
                End If
            End If
            If Not cmbBlousing Is Nothing Then                                  'Blousing
                cmbBlousing.Properties.Items.Clear()
                Select Case udtGlobal.iUnits
                    Case INCHES
                        ' Integer items 0 to 4 in inches. The centimeter branch uses 0, 3, 6, 9
                        ' and 12.
                        For iBlouse As Integer = 0 To 4
                            cmbBlousing.Properties.Items.Add(iBlouse)
                        Next

                        cmbBlousing.Text = udtSetting.Blousing.ToString

                    Case CENTIMETERS
                        For iBlouse As Integer = 0 To 12 Step 3
                            cmbBlousing.Properties.Items.Add(iBlouse)
                        Next

                        ' CInt gives a whole number to match the integer list. One inch of
                        ' blousing with a 2.54 factor is 2.54, which shows as 3.
                        cmbBlousing.Text = CInt(udtSetting.Blousing * udtGlobal.dUnits).ToString
                End Select
            End If

            If Not cmbRaiseWaist Is Nothing Then                                  'Raise Waist
                cmbRaiseWaist.Properties.Items.Clear()
                Select Case udtGlobal.iUnits
                    Case INCHES
                        ' 17 inch items from 0 to 4, or 21 centimeter items from 0 to 10.
                        For dEase As Double = 0.0 To 4.0 Step 0.25
                            cmbRaiseWaist.Properties.Items.Add(dEase)
                        Next

                        cmbRaiseWaist.Text = udtSetting.RaiseWaist.ToString
                    Case CENTIMETERS
                        For dEase As Double = 0.0 To 10.0 Step 0.5
                            cmbRaiseWaist.Properties.Items.Add(dEase)
                        Next

                        cmbRaiseWaist.Text = RoundNum(udtSetting.RaiseWaist * udtGlobal.dUnits).ToString
                End Select
            End If

            If Not cmbCfWaistDepth Is Nothing Then                                  'Front MidWaist
                cmbCfWaistDepth.Properties.Items.Clear()
                Select Case udtGlobal.iUnits
                    Case INCHES
                        ' 17 items: 1 to 5 in quarter-inch steps. The centimeter list runs 2.5 to
                        ' 10 in half steps, 16 items.
                        For dEase As Double = 1.0 To 5.0 Step 0.25
                            cmbCfWaistDepth.Properties.Items.Add(dEase)
                        Next

                        cmbCfWaistDepth.Text = udtSetting.CfWaistDepth.ToString()
                    Case CENTIMETERS
                        For dEase As Double = 2.5 To 10.0 Step 0.5
                            cmbCfWaistDepth.Properties.Items.Add(dEase)
                        Next

                        cmbCfWaistDepth.Text = RoundNum(udtSetting.CfWaistDepth * udtGlobal.dUnits).ToString()
                End Select
            End If

            If Not cmbCbWaistDepth Is Nothing Then                                  'Back MidWaist
                cmbCbWaistDepth.Properties.Items.Clear()
                Select Case udtGlobal.iUnits
                    Case INCHES
                        ' The back uses the same ranges as the front and reads CbWaistDepth.
                        For dEase As Double = 1.0 To 5.0 Step 0.25
                            cmbCbWaistDepth.Properties.Items.Add(dEase)
                        Next

                        cmbCbWaistDepth.Text = udtSetting.CbWaistDepth.ToString()
                    Case CENTIMETERS
                        For dEase As Double = 2.5 To 10.0 Step 0.5
                            cmbCbWaistDepth.Properties.Items.Add(dEase)
                        Next
                        cmbCbWaistDepth.Text = RoundNum(udtSetting.CbWaistDepth * udtGlobal.dUnits).ToString()
                End Select
            End If

            If Not cmbTummyAdj Is Nothing Then                                  'TummyAdj
                cmbTummyAdj.Properties.Items.Clear()
                Select Case udtGlobal.iUnits
                    Case INCHES
                        ' 31 inch items from 0 to 15 in half steps. The centimeter list runs 0 to
                        ' 40 in half steps, 81 items.
                        For dEase As Double = 0.0 To 15.0 Step 0.5
                            cmbTummyAdj.Properties.Items.Add(dEase)
                        Next
                        cmbTummyAdj.Text = udtSetting.TummyAdj.ToString()
                    Case CENTIMETERS
                        For dEase As Double = 0.0 To 40.0 Step 0.5
                            cmbTummyAdj.Properties.Items.Add(dEase)
                        Next
                        cmbTummyAdj.Text = RoundNum(udtSetting.TummyAdj * udtGlobal.dUnits).ToString()
                End Select
            End If

            If Not cmbBodiceGathers Is Nothing Then                                  'Bodice Gathers
                cmbBodiceGathers.Properties.Items.Clear()

                Select Case udtGlobal.iUnits
                    Case INCHES
                        ' 19 items: 1 to 10 in half-inch steps. In centimeters, 2.5 to 25 in steps
                        ' of 1.5 lands exactly on 25, giving 16 items.
                        For dEase As Double = 1.0 To 10.0 Step 0.5
                            cmbBodiceGathers.Properties.Items.Add(dEase)
                        Next

                        cmbBodiceGathers.Text = udtSetting.BodiceGathers.ToString
                    Case CENTIMETERS
                        For dEase As Double = 2.5 To 25.0 Step 1.5
                            cmbBodiceGathers.Properties.Items.Add(dEase)
                        Next

                        cmbBodiceGathers.Text = RoundNum(udtSetting.BodiceGathers * udtGlobal.dUnits).ToString
                End Select
            End If

            ' LoadDetailsComboBoxes also fills cmbStrapWidth, starting at 0.25 inch. Whichever of
            ' the two routines runs last decides the list shown.
            If Not cmbStrapWidth Is Nothing Then                                  'Strap Width
                cmbStrapWidth.Properties.Items.Clear()
                ' A value under 1 inch is raised to this list's lowest item and saved back into
                ' udtSetting, not just displayed.
                If udtSetting.StrapWidth < 1.0 Then udtSetting.StrapWidth = 1.0            'Hits an extreme case

                Select Case udtGlobal.iUnits
                    Case INCHES
                        ' Five inch items: 1 to 3 in half steps.
                        For dEase As Double = 1.0 To 3.0 Step 0.5
                            cmbStrapWidth.Properties.Items.Add(dEase)
                        Next

                        cmbStrapWidth.Text = udtSetting.StrapWidth.ToString
                    Case CENTIMETERS
                        ' 2.5, 4, 5.5 and 7 are the four centimeter items. The next step, 8.5,
                        ' passes the 7.5 bound.
                        For dEase As Double = 2.5 To 7.5 Step 1.5
                            cmbStrapWidth.Properties.Items.Add(dEase)
                        Next

                        cmbStrapWidth.Text = RoundNum(udtSetting.StrapWidth * udtGlobal.dUnits).ToString
                End Select
            End If
            ' Like the low-waist list, this is built around udtMeas.WaistCir: a 30 inch waist
            ' gives 20 to 40 in quarter steps.
            If Not cmbTorsoCir Is Nothing Then                                  'Waist Cir
                cmbTorsoCir.Properties.Items.Clear()
                Select Case udtGlobal.iUnits
                    Case INCHES
                        For dEase As Double = udtMeas.WaistCir - 10.0 To udtMeas.WaistCir + 10.0 Step 0.25
                            cmbTorsoCir.Properties.Items.Add(dEase)
                        Next

                        cmbTorsoCir.Text = udtSetting.TorsoCir.ToString

                    Case CENTIMETERS
                        ' In centimeters neither end is rounded and the step is 1. A 30 inch waist
                        ' with a 2.54 factor gives 50.8, 51.8 and so on up to 100.8, which is 51
                        ' items, while the text is rounded.
                        For dEase As Double = (udtMeas.WaistCir - 10.0) * udtGlobal.dUnits To (udtMeas.WaistCir + 10.0) * udtGlobal.dUnits Step 1.0
                            cmbTorsoCir.Properties.Items.Add(dEase)
                        Next

                        cmbTorsoCir.Text = RoundNum(udtSetting.TorsoCir * udtGlobal.dUnits).ToString
                End Select
            End If

            If Not cmbBodiceGathers Is Nothing Then
                cmbBodiceGathers.Properties.Items.Clear()
                Select Case udtGlobal.iUnits
                    Case INCHES
                        For dEase As Double = 1.0 To 10.0 Step 0.5
                            cmbBodiceGathers.Properties.Items.Add(dEase)
                        Next

                        cmbBodiceGathers.Text = udtSetting.BodiceGathers.ToString

                    Case CENTIMETERS
                        For dEase As Double = 2.5 To 25.0 Step 1.5
                            cmbBodiceGathers.Properties.Items.Add(dEase)
                        Next

                        cmbBodiceGathers.Text = RoundNum(udtSetting.BodiceGathers * udtGlobal.dUnits).ToString
                End Select

            End If
        Catch ex As Exception
            Dim strProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            ' Failures are reported under this routine's name. Blocks after the failing one are
            ' not run.
            GeneralError(strProcName, ex)
        End Try

    End Sub

    ''' <summary>
    ''' Fills the neck depth, split, width and point lists. Front and back depth ranges depend on
    ''' TOP_FLAG and garment type 12. The neck width's upper bound dMax comes from the garment type
    ''' or the shoulder length. dMax is shared by several blocks and is reassigned before each use.
    ''' </summary>
    Friend Sub LoadNecklineComboBoxes()
        Dim dMax As Double

        Try
            If Not cmbFNeckDepth Is Nothing Then                                  'Front Neck Depth
                cmbFNeckDepth.Properties.Items.Clear()
                Select Case udtGlobal.ProgramFlag
                    Case TOP_FLAG
                        ' Under TOP_FLAG, only garment 12 uses a depth range from 3 inches up to
                        ' three quarters of udtMeas.Cf. Every other case uses the small signed
                        ' range.
                        Select Case giGarmentType
                            Case 12
                                ' A depth under 3 is raised to 3 and saved, so it matches the
                                ' list's first item.
                                If udtSetting.FNeckDepth < 3.0 Then udtSetting.FNeckDepth = 3   'Hits an extreme case
                                Select Case udtGlobal.iUnits
                                    Case INCHES
                                        ' Cf 14 gives a dMax of 10.5, so the list is 3 to 10.5 in
                                        ' quarter steps, 31 items. A dMax under 3 adds nothing.
                                        dMax = RoundNum(udtMeas.Cf * 0.75)
                                        For dEase As Double = 3.0 To dMax Step 0.25
                                            cmbFNeckDepth.Properties.Items.Add(dEase)
                                        Next

                                        cmbFNeckDepth.Text = udtSetting.FNeckDepth.ToString
                                    Case CENTIMETERS
                                        ' The value is converted before it is rounded. The list
                                        ' starts at 7.5 cm and goes up in half steps.
                                        dMax = RoundNum(udtMeas.Cf * 0.75 * udtGlobal.dUnits)
                                        For dEase As Double = 7.5 To dMax Step 0.5
                                            cmbFNeckDepth.Properties.Items.Add(dEase)
                                        Next

                                        cmbFNeckDepth.Text = RoundNum(udtSetting.FNeckDepth * udtGlobal.dUnits).ToString
                                End Select
                            Case Else
                                Select Case udtGlobal.iUnits
                                    Case INCHES
                                        ' 21 items: -0.5 to 2 in eighth-inch steps. The centimeter
                                        ' branch uses 1.5 to 5 in quarter steps, 15 items.
                                        For dEase As Double = -0.5 To 2.0 Step 0.125
                                            cmbFNeckDepth.Properties.Items.Add(dEase)
                                        Next

                                        cmbFNeckDepth.Text = udtSetting.FNeckDepth.ToString
                                    Case CENTIMETERS
                                        For dEase As Double = 1.5 To 5.0 Step 0.25
                                            cmbFNeckDepth.Properties.Items.Add(dEase)
                                        Next

                                        cmbFNeckDepth.Text = RoundNum(udtSetting.FNeckDepth * udtGlobal.dUnits).ToString
                                End Select

                        End Select

                    ' Any ProgramFlag other than TOP_FLAG uses the same signed range as tops that
                    ' are not garment 12.
                    Case Else
                        Select Case udtGlobal.iUnits
                            Case INCHES
                                For dEase As Double = -0.5 To 2.0 Step 0.125
                                    cmbFNeckDepth.Properties.Items.Add(dEase)
                                Next

                                cmbFNeckDepth.Text = udtSetting.FNeckDepth.ToString
                            Case CENTIMETERS
                                For dEase As Double = 1.5 To 5.0 Step 0.25
                                    cmbFNeckDepth.Properties.Items.Add(dEase)
                                Next

                                cmbFNeckDepth.Text = RoundNum(udtSetting.FNeckDepth * udtGlobal.dUnits).ToString
                        End Select
                End Select
            End If

            ' The back neck depth follows the front neck depth rules, reading and clamping
            ' BNeckDepth.
            If Not cmbBNeckDepth Is Nothing Then                                  'Back Neck Depth
                cmbBNeckDepth.Properties.Items.Clear()
                Select Case udtGlobal.ProgramFlag
                    Case TOP_FLAG
                        Select Case giGarmentType
                            Case 12
                                If udtSetting.BNeckDepth < 3.0 Then udtSetting.BNeckDepth = 3   'Hits an extreme case
                                Select Case udtGlobal.iUnits
                                    Case INCHES
                                        ' dMax here is also taken from udtMeas.Cf, the same
                                        ' measurement the front depth uses.
                                        dMax = RoundNum(udtMeas.Cf * 0.75)
                                        For dEase As Double = 3.0 To dMax Step 0.25
                                            cmbBNeckDepth.Properties.Items.Add(dEase)
                                        Next

                                        cmbBNeckDepth.Text = udtSetting.BNeckDepth.ToString
                                    Case CENTIMETERS
                                        dMax = RoundNum(udtMeas.Cf * 0.75 * udtGlobal.dUnits)
                                        For dEase As Double = 7.5 To dMax Step 0.5
                                            cmbBNeckDepth.Properties.Items.Add(dEase)
                                        Next

                                        cmbBNeckDepth.Text = RoundNum(udtSetting.BNeckDepth * udtGlobal.dUnits).ToString
                                End Select
                            Case Else
                                Select Case udtGlobal.iUnits
                                    Case INCHES
                                        For dEase As Double = -0.5 To 2 Step 0.125
                                            cmbBNeckDepth.Properties.Items.Add(dEase)
                                        Next

                                        cmbBNeckDepth.Text = udtSetting.BNeckDepth.ToString
                                    Case CENTIMETERS
                                        For dEase As Double = 1.5 To 5.0 Step 0.25
                                            cmbBNeckDepth.Properties.Items.Add(dEase)
                                        Next

                                        cmbBNeckDepth.Text = RoundNum(udtSetting.BNeckDepth * udtGlobal.dUnits).ToString
                                End Select

                        End Select

                    Case Else
                        Select Case udtGlobal.iUnits
                            Case INCHES
                                For dEase As Double = -0.5 To 2 Step 0.125
                                    cmbBNeckDepth.Properties.Items.Add(dEase)
                                Next

                                cmbBNeckDepth.Text = udtSetting.BNeckDepth.ToString
                            Case CENTIMETERS
                                For dEase As Double = 1.5 To 5.0 Step 0.25
                                    cmbBNeckDepth.Properties.Items.Add(dEase)
                                Next

                                cmbBNeckDepth.Text = RoundNum(udtSetting.BNeckDepth * udtGlobal.dUnits).ToString
                        End Select

                End Select

            End If

            ' 17 inch items from -1 to 1 in eighth steps, or 21 centimeter items from -2.5 to 2.5
            ' in quarter steps.
            If Not cmbNeckSplit Is Nothing Then                                  'Neck Split
                cmbNeckSplit.Properties.Items.Clear()
                Select Case udtGlobal.iUnits
                    Case INCHES
                        For dEase As Double = -1.0 To 1.0 Step 0.125
                            cmbNeckSplit.Properties.Items.Add(dEase)
                        Next

                        cmbNeckSplit.Text = udtSetting.NeckSplit.ToString
                    Case CENTIMETERS
                        For dEase As Double = -2.5 To 2.5 Step 0.25
                            cmbNeckSplit.Properties.Items.Add(dEase)
                        Next
                        cmbNeckSplit.Text = RoundNum(udtSetting.NeckSplit * udtGlobal.dUnits).ToString()
                End Select
            End If
            If Not cmbNeckWidth Is Nothing Then                                  'Neck Width
                cmbNeckWidth.Properties.Items.Clear()
                ' Garment 1 caps neck width at 2 inches, and types 13 and 14 at 1 inch. Other
                ' types use the shoulder length less half an inch, so ShLth 5 gives 4.5.
                Select Case giGarmentType
                    Case 1
                        dMax = 2.0
                    Case 13, 14
                        dMax = 1.0
                    Case Else
                        dMax = RoundNum(udtMeas.ShLth - 0.5)
                End Select

                Select Case udtGlobal.ProgramFlag
                    Case TOP_FLAG
                        Select Case udtGlobal.iUnits
                            Case INCHES
                                ' The list starts at 0.25 in eighth-inch steps. A dMax of 2 gives
                                ' 15 items, and a dMax of 4.5 gives 35.
                                For Inc As Double = 0.25 To dMax Step 0.125
                                    cmbNeckWidth.Properties.Items.Add(Inc)
                                Next

                                cmbNeckWidth.Text = udtSetting.NeckWidth.ToString
                            Case CENTIMETERS
                                ' dMax is in inches, so it is converted and rounded for the top of
                                ' the list. The bottom is 0.5 cm.
                                For Cm As Double = 0.5 To RoundNum(dMax * udtGlobal.dUnits) Step 0.25
                                    cmbNeckWidth.Properties.Items.Add(Cm)
                                Next

                                cmbNeckWidth.Text = RoundNum(udtSetting.NeckWidth * udtGlobal.dUnits).ToString
                        End Select
                    Case Else
                        Select Case udtGlobal.iUnits
                            Case INCHES
                                ' Outside TOP_FLAG the list starts below zero, at -0.75 inch or -2
                                ' cm. A dMax of 2 gives 23 inch items.
                                For dEase As Double = -0.75 To dMax Step 0.125
                                    cmbNeckWidth.Properties.Items.Add(dEase)
                                Next

                                cmbNeckWidth.Text = udtSetting.NeckWidth.ToString
                            Case CENTIMETERS
                                For dEase As Double = -2.0 To RoundNum(dMax * udtGlobal.dUnits) Step 0.25
                                    cmbNeckWidth.Properties.Items.Add(dEase)
                                Next

                                cmbNeckWidth.Text = RoundNum(udtSetting.NeckWidth * udtGlobal.dUnits).ToString
                        End Select

                End Select
            End If
            ' The neck point uses the same ranges as the neck split, reading NeckPoint.
            If Not cmbNeckPoint Is Nothing Then                                  'Neck Point
                cmbNeckPoint.Properties.Items.Clear()
                Select Case udtGlobal.iUnits
                    Case INCHES
                        For dEase As Double = -1.0 To 1.0 Step 0.125
                            cmbNeckPoint.Properties.Items.Add(dEase)
                        Next

                        cmbNeckPoint.Text = udtSetting.NeckPoint.ToString
                    Case CENTIMETERS
                        For dEase As Double = -2.5 To 2.5 Step 0.25
                            cmbNeckPoint.Properties.Items.Add(dEase)
                        Next

                        cmbNeckPoint.Text = RoundNum(udtSetting.NeckPoint * udtGlobal.dUnits).ToString
                End Select
            End If
        Catch ex As Exception
            Dim strProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            ' Reported under this routine's name. Later neckline combos are left as they were.
            GeneralError(strProcName, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Fills the dart lists: upper and lower dart lengths, dart positions, override, back shoulder
    ''' dart, bust cup adjustment, dart point, torso dart positions, side and shoulder dart
    ''' positions, and dart width. Lower dart lengths and the side dart position are bounded by
    ''' udtSetting.HipDepth, the torso positions by gdFrontChest, and the shoulder dart position by
    ''' udtMeas.ShLth. When no style is being loaded, it also recomputes udtSetting.BustCupAdj.
    ''' </summary>
    Friend Sub LoadDartComboBoxes()
        Try
            If Not cmbFUDartLength Is Nothing Then                                  'F Dart Length
                cmbFUDartLength.Properties.Items.Clear()
                ' Under TOP_FLAG, upper dart lengths run to 2 inches (9 items) or 5 cm (11 items).
                ' Otherwise they run to 4 inches (17 items) or 10 cm (21 items).
                Select Case udtGlobal.ProgramFlag
                    Case TOP_FLAG
                        Select Case udtGlobal.iUnits
                            Case INCHES
                                For dEase As Double = 0 To 2.0 Step 0.25
                                    cmbFUDartLength.Properties.Items.Add(dEase)
                                Next

                                cmbFUDartLength.Text = udtSetting.UFDartLength.ToString
                            Case CENTIMETERS
                                For dEase As Double = 0 To 5.0 Step 0.5
                                    cmbFUDartLength.Properties.Items.Add(dEase)
                                Next

                                cmbFUDartLength.Text = RoundNum(udtSetting.UFDartLength * udtGlobal.dUnits).ToString
                        End Select
                    Case Else
                        Select Case udtGlobal.iUnits
                            Case INCHES
                                For dEase As Double = 0.0 To 4.0 Step 0.25
                                    cmbFUDartLength.Properties.Items.Add(dEase)
                                Next

                                cmbFUDartLength.Text = udtSetting.UFDartLength.ToString
                            Case CENTIMETERS
                                For dEase As Double = 0 To 10.0 Step 0.5
                                    cmbFUDartLength.Properties.Items.Add(dEase)
                                Next

                                cmbFUDartLength.Text = RoundNum(udtSetting.UFDartLength * udtGlobal.dUnits).ToString
                        End Select

                End Select

            End If

            ' The back upper dart length uses the same flag rule and reads UBDartLength.
            If Not cmbBUDartLength Is Nothing Then                                  'B Dart Length
                cmbBUDartLength.Properties.Items.Clear()
                Select Case udtGlobal.ProgramFlag
                    Case TOP_FLAG
                        Select Case udtGlobal.iUnits
                            Case INCHES
                                For dEase As Double = 0 To 2.0 Step 0.25
                                    cmbBUDartLength.Properties.Items.Add(dEase)
                                Next

                                cmbBUDartLength.Text = udtSetting.UBDartLength.ToString
                            Case CENTIMETERS
                                For dEase As Double = 0 To 5.0 Step 0.5
                                    cmbBUDartLength.Properties.Items.Add(dEase)
                                Next

                                cmbBUDartLength.Text = RoundNum(udtSetting.UBDartLength * udtGlobal.dUnits).ToString
                        End Select
                    Case Else           'Covered by input boxes
                        Select Case udtGlobal.iUnits
                            Case INCHES
                                For dEase As Double = 0 To 4.0 Step 0.25
                                    cmbBUDartLength.Properties.Items.Add(dEase)
                                Next

                                cmbBUDartLength.Text = udtSetting.UBDartLength.ToString
                            Case CENTIMETERS
                                For dEase As Double = 0 To 10.0 Step 0.5
                                    cmbBUDartLength.Properties.Items.Add(dEase)
                                Next

                                cmbBUDartLength.Text = RoundNum(udtSetting.UBDartLength * udtGlobal.dUnits).ToString
                        End Select

                End Select

            End If

            If Not cmbFLDartLength Is Nothing Then                                  'F dart Length
                cmbFLDartLength.Properties.Items.Clear()
                Select Case udtGlobal.iUnits
                    Case INCHES
                        ' The upper bound is the saved hip depth. HipDepth 8 gives 2 to 8 in
                        ' quarter steps, 25 items, and a HipDepth below 2 leaves the list empty. A
                        ' changed hip depth reaches this list only after udtSetting is updated and
                        ' this routine runs again.
                        For dEase As Double = 2 To udtSetting.HipDepth Step 0.25
                            cmbFLDartLength.Properties.Items.Add(dEase)
                        Next
                        cmbFLDartLength.Text = udtSetting.LFDartLength.ToString
                    Case CENTIMETERS
                        For dEase As Double = 5 To RoundNum(udtSetting.HipDepth * udtGlobal.dUnits) Step 0.5
                            cmbFLDartLength.Properties.Items.Add(dEase)
                        Next

                        cmbFLDartLength.Text = RoundNum(udtSetting.LFDartLength * udtGlobal.dUnits).ToString
                End Select
            End If

            If Not cmbBLDartLength Is Nothing Then                                  'B Dart Length
                cmbBLDartLength.Properties.Items.Clear()
                Select Case udtGlobal.iUnits
                    Case INCHES
                        ' The back lower dart length uses the same HipDepth bound and reads
                        ' LBDartLength.
                        For dEase As Double = 2 To udtSetting.HipDepth Step 0.25
                            cmbBLDartLength.Properties.Items.Add(dEase)
                        Next
                        cmbBLDartLength.Text = udtSetting.LBDartLength.ToString
                    Case CENTIMETERS
                        For dEase As Double = 5 To RoundNum(udtSetting.HipDepth * udtGlobal.dUnits) Step 0.5
                            cmbBLDartLength.Properties.Items.Add(dEase)
                        Next

                        cmbBLDartLength.Text = RoundNum(udtSetting.LBDartLength * udtGlobal.dUnits).ToString
                End Select
            End If

            If Not cmbFDartPosition Is Nothing Then                                  'Front Dart Position
                cmbFDartPosition.Properties.Items.Clear()
                Select Case udtGlobal.iUnits
                    Case INCHES
                        ' 29 items: 1 to 8 in quarter-inch steps. The centimeter list runs 2.5 to
                        ' 20 in half steps, 36 items.
                        For dEase As Double = 1.0 To 8.0 Step 0.25
                            cmbFDartPosition.Properties.Items.Add(dEase)
                        Next

                        cmbFDartPosition.Text = udtSetting.FDartPosition.ToString
                    Case CENTIMETERS
                        For dEase As Double = 2.5 To 20.0 Step 0.5
                            cmbFDartPosition.Properties.Items.Add(dEase)
                        Next

                        cmbFDartPosition.Text = RoundNum(udtSetting.FDartPosition * udtGlobal.dUnits).ToString
                End Select
            End If

            If Not cmbBDartPosition Is Nothing Then                                  'Back Dart Position
                cmbBDartPosition.Properties.Items.Clear()
                Select Case udtGlobal.iUnits
                    Case INCHES
                        ' The back dart position uses the front's ranges and reads BDartPosition.
                        For dEase As Double = 1.0 To 8.0 Step 0.25
                            cmbBDartPosition.Properties.Items.Add(dEase)
                        Next

                        cmbBDartPosition.Text = udtSetting.BDartPosition.ToString
                    Case CENTIMETERS
                        For dEase As Double = 2.5 To 20.0 Step 0.5
                            cmbBDartPosition.Properties.Items.Add(dEase)
                        Next

                        cmbBDartPosition.Text = RoundNum(udtSetting.BDartPosition * udtGlobal.dUnits).ToString
                End Select
            End If

            If Not cmbDartOverride Is Nothing Then                                  'Dart Override
                cmbDartOverride.Properties.Items.Clear()
                Select Case udtGlobal.iUnits
                    Case INCHES
                        ' Signed eighths give 17 items; signed quarter centimeters give 21.
                        For dEase As Double = -1.0 To 1.0 Step 0.125
                            cmbDartOverride.Properties.Items.Add(dEase)
                        Next

                        cmbDartOverride.Text = udtSetting.DartOverride.ToString
                    Case CENTIMETERS
                        For dEase As Double = -2.5 To 2.5 Step 0.25
                            cmbDartOverride.Properties.Items.Add(dEase)
                        Next

                        cmbDartOverride.Text = RoundNum(udtSetting.DartOverride * udtGlobal.dUnits).ToString
                End Select
            End If

            If Not cmbBShoulderDartLen Is Nothing Then                                  'B Shoulder Dart Length
                cmbBShoulderDartLen.Properties.Items.Clear()
                Select Case udtGlobal.iUnits
                    Case INCHES
                        ' 13 items: 2 to 5 in quarter-inch steps. The centimeter list runs 5 to
                        ' 12.5 in half steps, 16 items.
                        For dEase As Double = 2.0 To 5.0 Step 0.25
                            cmbBShoulderDartLen.Properties.Items.Add(dEase)
                        Next

                        cmbBShoulderDartLen.Text = udtSetting.BShoulderDartLength.ToString
                    Case CENTIMETERS
                        For dEase As Double = 5.0 To 12.5 Step 0.5
                            cmbBShoulderDartLen.Properties.Items.Add(dEase)
                        Next

                        cmbBShoulderDartLen.Text = RoundNum(udtSetting.BShoulderDartLength * udtGlobal.dUnits).ToString
                End Select
            End If

            If Not cmbBustCupAdj Is Nothing Then                                  'BustCup Adjustment
                'If it is a load style command, don't reset the info!
                If Not gbLoadStyle Then
                    'Value is now set by cup, guessed in here and recorded
                    DefaultBustCupAdjustment(udtSetting.BustCupAdj)                                     'Do a default adjustment based on the Chest Circumference and size
                End If
                ' The list is built after any recalculation, so the text shows the new value. With
                ' ChestCir 40 and UnderBust 32, DefaultBustCupAdjustment sets 0.375.
                cmbBustCupAdj.Properties.Items.Clear()
                Select Case udtGlobal.iUnits
                    Case INCHES
                        ' 13 items: -0.5 to 1 in eighth-inch steps. The centimeter list runs -1.25
                        ' to 2.5 in quarter steps, 16 items. A computed adjustment above 1 inch,
                        ' such as 1.125, still shows as text.
                        For dEase As Double = -0.5 To 1.0 Step 0.125
                            cmbBustCupAdj.Properties.Items.Add(dEase)
                        Next

                        cmbBustCupAdj.Text = udtSetting.BustCupAdj.ToString
                    Case CENTIMETERS
                        For dEase As Double = -1.25 To 2.50 Step 0.25
                            cmbBustCupAdj.Properties.Items.Add(dEase)
                        Next

                        cmbBustCupAdj.Text = RoundNum(udtSetting.BustCupAdj * udtGlobal.dUnits).ToString
                End Select
            End If

            If Not cmbDartPtVert Is Nothing Then                                  'Dart Point
                cmbDartPtVert.Properties.Items.Clear()
                Select Case udtGlobal.iUnits
                    Case INCHES
                        ' 37 items: 6 to 15 in quarter-inch steps. The centimeter list runs 15 to
                        ' 38 in half steps, 47 items.
                        For dEase As Double = 6.0 To 15.0 Step 0.25
                            cmbDartPtVert.Properties.Items.Add(dEase)
                        Next

                        cmbDartPtVert.Text = udtSetting.DartPtVert.ToString
                    Case CENTIMETERS
                        For dEase As Double = 15.0 To 38.0 Step 0.5
                            cmbDartPtVert.Properties.Items.Add(dEase)
                        Next

                        cmbDartPtVert.Text = RoundNum(udtSetting.DartPtVert * udtGlobal.dUnits).ToString
                End Select
            End If

            If Not cmbDartPtHorz Is Nothing Then                                  'Dart Point
                cmbDartPtHorz.Properties.Items.Clear()
                Select Case udtGlobal.iUnits
                    Case INCHES
                        ' 25 items: 2 to 8 in quarter-inch steps. The centimeter list runs 5 to 20
                        ' in half steps, 31 items.
                        For dEase As Double = 2.0 To 8.0 Step 0.25
                            cmbDartPtHorz.Properties.Items.Add(dEase)
                        Next

                        cmbDartPtHorz.Text = udtSetting.DartPtHorz.ToString
                    Case CENTIMETERS
                        For dEase As Double = 5.0 To 20.0 Step 0.5
                            cmbDartPtHorz.Properties.Items.Add(dEase)
                        Next

                        cmbDartPtHorz.Text = RoundNum(udtSetting.DartPtHorz * udtGlobal.dUnits).ToString
                End Select
            End If

            If Not cmbFTorsoDartPosition Is Nothing Then                                  'Front Torso Dart Position
                cmbFTorsoDartPosition.Properties.Items.Clear()
                ' ProgramFlag 1 and 3 use the fixed range of 1 to 8 inches. Any other flag ends
                ' the list at half of gdFrontChest.
                Select Case udtGlobal.ProgramFlag
                    Case 1, 3
                        Select Case udtGlobal.iUnits
                            Case INCHES
                                For dEase As Double = 1.0 To 8.0 Step 0.25
                                    cmbFTorsoDartPosition.Properties.Items.Add(dEase)
                                Next

                                cmbFTorsoDartPosition.Text = udtSetting.FTorsoDartPosition.ToString
                            Case CENTIMETERS
                                For dEase As Double = 2.5 To 20.0 Step 0.5
                                    cmbFTorsoDartPosition.Properties.Items.Add(dEase)
                                Next

                                cmbFTorsoDartPosition.Text = RoundNum(udtSetting.FTorsoDartPosition * udtGlobal.dUnits).ToString
                        End Select
                    Case Else
                        Select Case udtGlobal.iUnits
                            Case INCHES
                                ' gdFrontChest 18 gives RoundNum(9), so the list is 1 to 9 in
                                ' quarter steps, 33 items. If half of gdFrontChest rounds below 1,
                                ' the list stays empty.
                                For dEase As Double = 1.0 To RoundNum(gdFrontChest / 2) Step 0.25
                                    cmbFTorsoDartPosition.Properties.Items.Add(dEase)
                                Next

                                cmbFTorsoDartPosition.Text = udtSetting.FTorsoDartPosition.ToString
                            Case CENTIMETERS
                                For dEase As Double = 2.5 To RoundNum(gdFrontChest / 2 * udtGlobal.dUnits) Step 0.5
                                    cmbFTorsoDartPosition.Properties.Items.Add(dEase)
                                Next

                                cmbFTorsoDartPosition.Text = RoundNum(udtSetting.FTorsoDartPosition * udtGlobal.dUnits).ToString
                        End Select
                End Select

            End If

            ' The back torso position uses the same flag split, and its variable upper bound is
            ' also half of gdFrontChest.
            If Not cmbBTorsoDartPosition Is Nothing Then                                  'B Torso Dart Position
                cmbBTorsoDartPosition.Properties.Items.Clear()
                Select Case udtGlobal.ProgramFlag
                    Case 1, 3
                        Select Case udtGlobal.iUnits
                            Case INCHES
                                For dEase As Double = 1.0 To 8.0 Step 0.25
                                    cmbBTorsoDartPosition.Properties.Items.Add(dEase)
                                Next

                                cmbBTorsoDartPosition.Text = udtSetting.BTorsoDartPosition.ToString
                            Case CENTIMETERS
                                For dEase As Double = 2.5 To 20.0 Step 0.5
                                    cmbBTorsoDartPosition.Properties.Items.Add(dEase)
                                Next

                                cmbBTorsoDartPosition.Text = RoundNum(udtSetting.BTorsoDartPosition * udtGlobal.dUnits).ToString
                        End Select
                    Case Else
                        Select Case udtGlobal.iUnits
                            Case INCHES
                                For dEase As Double = 1.0 To RoundNum(gdFrontChest / 2) Step 0.25
                                    cmbBTorsoDartPosition.Properties.Items.Add(dEase)
                                Next

                                cmbBTorsoDartPosition.Text = udtSetting.BTorsoDartPosition.ToString
                            Case CENTIMETERS
                                For dEase As Double = 2.5 To RoundNum(gdFrontChest / 2 * udtGlobal.dUnits) Step 0.5
                                    cmbBTorsoDartPosition.Properties.Items.Add(dEase)
                                Next

                                cmbBTorsoDartPosition.Text = RoundNum(udtSetting.BTorsoDartPosition * udtGlobal.dUnits).ToString
                        End Select
                End Select
            End If
            If Not cmbSideDartPos Is Nothing Then                                  'Backwaist dart
                cmbSideDartPos.Properties.Items.Clear()
                Select Case udtGlobal.iUnits
                    Case INCHES
                        ' The list runs from minus the hip depth up to 3 inches. HipDepth 8 gives
                        ' -8 to 3 in quarter steps, 45 items. A HipDepth off the quarter grid,
                        ' such as 7.9, moves every item off that grid too.
                        For dEase As Double = -udtSetting.HipDepth To 3.0 Step 0.25
                            cmbSideDartPos.Properties.Items.Add(dEase)
                        Next

                        cmbSideDartPos.Text = udtSetting.SideDartPos.ToString
                    Case CENTIMETERS
                        ' Centimeters start at the rounded negative hip depth and end at 7.5 in
                        ' half steps.
                        For dEase As Double = RoundNum(-udtSetting.HipDepth * udtGlobal.dUnits) To 7.5 Step 0.5
                            cmbSideDartPos.Properties.Items.Add(dEase)
                        Next

                        cmbSideDartPos.Text = RoundNum(udtSetting.SideDartPos * udtGlobal.dUnits).ToString
                End Select
            End If
            If Not cmbShoulderDartPos Is Nothing Then                                  'PosShoulder dart
                cmbShoulderDartPos.Properties.Items.Clear()
                ' Under TOP_FLAG the range is fixed at -1 to 3 inches. Otherwise it is centered on
                ' zero and reaches half of the shoulder length less a quarter inch on each side.
                Select Case udtGlobal.ProgramFlag
                    Case TOP_FLAG
                        Select Case udtGlobal.iUnits
                            Case INCHES
                                For dEase As Double = -1.0 To 3.0 Step 0.25
                                    cmbShoulderDartPos.Properties.Items.Add(dEase)
                                Next

                                cmbShoulderDartPos.Text = udtSetting.ShoulderDartPos.ToString
                            Case CENTIMETERS
                                For dEase As Double = -2.5 To 7.5 Step 0.5
                                    cmbShoulderDartPos.Properties.Items.Add(dEase)
                                Next

                                cmbShoulderDartPos.Text = RoundNum(udtSetting.ShoulderDartPos * udtGlobal.dUnits).ToString
                        End Select
                    Case Else
                        Select Case udtGlobal.iUnits
                            Case INCHES
                                ' ShLth 5.25 gives RoundNum(2.5), so the list is -2.5 to 2.5 in
                                ' quarter steps, 21 items. Both ends use the same rounded half,
                                ' which keeps the list symmetric.
                                For dEase As Double = -RoundNum((udtMeas.ShLth - 0.25) / 2) To RoundNum((udtMeas.ShLth - 0.25) / 2) Step 0.25
                                    cmbShoulderDartPos.Properties.Items.Add(dEase)
                                Next

                                cmbShoulderDartPos.Text = udtSetting.ShoulderDartPos.ToString
                            Case CENTIMETERS
                                For dEase As Double = RoundNum(-((udtMeas.ShLth - 0.25) / 2) * udtGlobal.dUnits) To RoundNum((udtMeas.ShLth - 0.25) / 2 * udtGlobal.dUnits) Step 0.5
                                    cmbShoulderDartPos.Properties.Items.Add(dEase)
                                Next

                                cmbShoulderDartPos.Text = RoundNum(udtSetting.ShoulderDartPos * udtGlobal.dUnits).ToString
                        End Select
                End Select
            End If
            If Not cmbDartWidth Is Nothing Then                                  'Dart Width
                cmbDartWidth.Properties.Items.Clear()
                Select Case udtGlobal.iUnits
                    Case INCHES
                        ' Twelve items: 0.25 to 3 in quarter-inch steps. The centimeter list runs
                        ' 0.5 to 7.5 in half steps, 15 items.
                        For dEase As Double = 0.25 To 3.0 Step 0.25
                            cmbDartWidth.Properties.Items.Add(dEase)
                        Next

                        cmbDartWidth.Text = udtSetting.DartWidth.ToString
                    Case CENTIMETERS
                        For dEase As Double = 0.5 To 7.5 Step 0.5
                            cmbDartWidth.Properties.Items.Add(dEase)
                        Next

                        cmbDartWidth.Text = RoundNum(udtSetting.DartWidth * udtGlobal.dUnits).ToString
                End Select
            End If
        Catch ex As Exception
            Dim strProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            ' Reported under this routine's name. Combos after the failing block keep their old
            ' contents.
            GeneralError(strProcName, ex)
        End Try

    End Sub

    ''' <summary>
    ''' Fills the shoulder height, length and point lists with fixed signed ranges. None of them
    ''' depends on garment type or measurements.
    ''' </summary>
    Friend Sub LoadShoulderComboBoxes()
        Try
            If Not cmbShoulderHeight Is Nothing Then                                  'Shoulder Height
                cmbShoulderHeight.Properties.Items.Clear()
                Select Case udtGlobal.iUnits
                    Case INCHES
                        ' 17 items: -1 to 1 in eighth-inch steps. The centimeter list runs -2.5 to
                        ' 2.5 in quarter steps, 21 items.
                        For dEase As Double = -1.0 To 1.0 Step 0.125
                            cmbShoulderHeight.Properties.Items.Add(dEase)
                        Next

                        cmbShoulderHeight.Text = udtSetting.ShoulderHeight.ToString
                    Case CENTIMETERS
                        For dEase As Double = -2.5 To 2.5 Step 0.25
                            cmbShoulderHeight.Properties.Items.Add(dEase)
                        Next

                        cmbShoulderHeight.Text = RoundNum(udtSetting.ShoulderHeight * udtGlobal.dUnits).ToString
                End Select
            End If

            If Not cmbShoulderLength Is Nothing Then                                  'Shoulder Length
                cmbShoulderLength.Properties.Items.Clear()
                Select Case udtGlobal.iUnits
                    Case INCHES
                        ' 33 items: -2 to 2 in eighth-inch steps. The centimeter list runs -5 to 5
                        ' in quarter steps, 41 items.
                        For dEase As Double = -2.0 To 2.0 Step 0.125
                            cmbShoulderLength.Properties.Items.Add(dEase)
                        Next

                        cmbShoulderLength.Text = udtSetting.ShoulderLength.ToString
                    Case CENTIMETERS
                        For dEase As Double = -5.0 To 5.0 Step 0.25
                            cmbShoulderLength.Properties.Items.Add(dEase)
                        Next

                        cmbShoulderLength.Text = RoundNum(udtSetting.ShoulderLength * udtGlobal.dUnits).ToString
                End Select
            End If

            If Not cmbShoulderPoint Is Nothing Then                                  'Shoulder Point
                cmbShoulderPoint.Properties.Items.Clear()
                Select Case udtGlobal.iUnits
                    Case INCHES
                        ' The shoulder point uses the same ranges as shoulder length and reads
                        ' ShoulderPoint.
                        For dEase As Double = -2.0 To 2.0 Step 0.125
                            cmbShoulderPoint.Properties.Items.Add(dEase)
                        Next

                        cmbShoulderPoint.Text = udtSetting.ShoulderPoint.ToString
                    Case CENTIMETERS
                        For dEase As Double = -5.0 To 5.0 Step 0.25
                            cmbShoulderPoint.Properties.Items.Add(dEase)
                        Next

                        cmbShoulderPoint.Text = RoundNum(udtSetting.ShoulderPoint * udtGlobal.dUnits).ToString
                End Select
            End If
        Catch ex As Exception
            Dim strProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            ' Reported under this routine's name.
            GeneralError(strProcName, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Fills the hem extension, ruffle, godet, flare, hem depth, pleat, kick pleat, train, cuff,
    ''' pant flare and hem circumference lists. Several ranges depend on gdSideseam, giInseam,
    ''' udtSetting.HipDepth and udtMeas.HipCir. Integer loops with CInt text are used where whole
    ''' units are listed.
    ''' </summary>
    Friend Sub LoadHemlineComboBoxes()
        Dim dEase As Double
        Dim dMax As Double
        ' The smallest godet width, in inches. It starts the inch godet-width list and is also the
        ' width set for garment type 100.
        Const GODET_MIN As Double = 3

        ' These two lines sit before the Try and run on every call. For garment type 100, any
        ' saved godet height and width are replaced each time: gdSideseam 42 gives a height of 21,
        ' and the width becomes 3.
        If giGarmentType = 100 Then udtSetting.GodetHeight = gdSideseam / 2   'Initial Load
        If giGarmentType = 100 Then udtSetting.GodetWidth = GODET_MIN             'Initial Load.... No Godet less than 2 inches
        Try
            If Not cmbCfExtension Is Nothing Then                                  'Center Front Extension UPDATE BOTH CB
                cmbCfExtension.Properties.Items.Clear()
                ' Garment 12 gets -3 to 3 inches in half steps (13 items), or -7.5 to 7.5 cm in
                ' steps of 1.5 (11 items).
                Select Case giGarmentType
                    Case 12    'Narrower range for shorts/slacks
                        Select Case udtGlobal.iUnits
                            Case INCHES
                                For dEase = -3.0 To 3.0 Step 0.5
                                    cmbCfExtension.Properties.Items.Add(dEase)
                                Next

                                cmbCfExtension.Text = udtSetting.CfExtension.ToString
                            Case CENTIMETERS
                                For dEase = -7.5 To 7.5 Step 1.5
                                    cmbCfExtension.Properties.Items.Add(dEase)
                                Next

                                cmbCfExtension.Text = RoundNum(udtSetting.CfExtension * udtGlobal.dUnits).ToString
                        End Select
                    Case Else
                        Select Case udtGlobal.iUnits
                            Case INCHES
                                ' 41 items: -10 to 10 in half-inch steps.
                                For dEase = -10 To 10.0 Step 0.5
                                    cmbCfExtension.Properties.Items.Add(dEase)
                                Next

                                cmbCfExtension.Text = udtSetting.CfExtension.ToString
                            Case CENTIMETERS
                                ' -25 plus multiples of 1.5 never reaches 25, so the list ends at
                                ' 24.5 with 34 items and is not symmetric.
                                For dEase = -25.0 To 25.0 Step 1.5
                                    cmbCfExtension.Properties.Items.Add(dEase)
                                Next

                                cmbCfExtension.Text = RoundNum(udtSetting.CfExtension * udtGlobal.dUnits).ToString
                        End Select
                End Select
            End If

            ' The CB extension follows the CF extension rules exactly and reads CbExtension.
            If Not cmbCbExtension Is Nothing Then                                  'CB Extension
                cmbCbExtension.Properties.Items.Clear()
                Select Case giGarmentType
                    Case 12    'Narrower range for shorts/slacks
                        Select Case udtGlobal.iUnits
                            Case INCHES
                                For dEase = -3.0 To 3.0 Step 0.5
                                    cmbCbExtension.Properties.Items.Add(dEase)
                                Next

                                cmbCbExtension.Text = udtSetting.CbExtension.ToString
                            Case CENTIMETERS
                                For dEase = -7.5 To 7.5 Step 1.5
                                    cmbCbExtension.Properties.Items.Add(dEase)
                                Next

                                cmbCbExtension.Text = RoundNum(udtSetting.CbExtension * udtGlobal.dUnits).ToString
                        End Select
                    Case Else
                        Select Case udtGlobal.iUnits
                            Case INCHES
                                For dEase = -10 To 10 Step 0.5
                                    cmbCbExtension.Properties.Items.Add(dEase)
                                Next

                                cmbCbExtension.Text = udtSetting.CbExtension.ToString

                            Case CENTIMETERS
                                For dEase = -25 To 25 Step 1.5
                                    cmbCbExtension.Properties.Items.Add(dEase)
                                Next

                                cmbCbExtension.Text = RoundNum(udtSetting.CbExtension * udtGlobal.dUnits).ToString
                        End Select
                End Select
            End If

            If Not cmbRuffleWidth Is Nothing Then
                Select Case giGarmentType
                    ' For garment types 5 and 6 the ruffle width is bounded by giInseam. giInseam
                    ' 30 gives a dMax of 26, so the list is 3 to 26 in half steps, 47 items.
                    Case 5, 6
                        cmbRuffleWidth.Properties.Items.Clear()
                        Select Case udtGlobal.iUnits
                            Case INCHES
                                dMax = giInseam - 4     'Changed from Pants Length 5/4/11
                                For dEase = 3.0 To dMax Step 0.5
                                    cmbRuffleWidth.Properties.Items.Add(dEase)
                                Next

                                cmbRuffleWidth.Text = udtSetting.RuffleWidth.ToString
                            Case CENTIMETERS
                                ' The centimeter top is giInseam less 3, converted and rounded.
                                ' The list starts at 7.5 and steps by 1.5.
                                dMax = RoundNum((giInseam - 3) * udtGlobal.dUnits)
                                For dEase = 7.5 To dMax Step 1.5
                                    cmbRuffleWidth.Properties.Items.Add(dEase)
                                Next

                                cmbRuffleWidth.Text = RoundNum(udtSetting.RuffleWidth * udtGlobal.dUnits).ToString
                        End Select
                    Case Else
                        cmbRuffleWidth.Properties.Items.Clear()
                        Select Case udtGlobal.iUnits
                            Case INCHES
                                ' 28 items: 1.5 to 15 in half-inch steps. The centimeter list runs
                                ' from 3.5 in steps of 1.5 and ends at 36.5, 23 items.
                                For dEase = 1.5 To 15.0 Step 0.5
                                    cmbRuffleWidth.Properties.Items.Add(dEase)
                                Next

                                cmbRuffleWidth.Text = udtSetting.RuffleWidth.ToString
                            Case CENTIMETERS
                                For dEase = 3.5 To 37.5 Step 1.5
                                    cmbRuffleWidth.Properties.Items.Add(dEase)
                                Next

                                cmbRuffleWidth.Text = RoundNum(udtSetting.RuffleWidth * udtGlobal.dUnits).ToString
                        End Select

                End Select
            End If
            '****************************OBSOLETE
            If Not cmbRuffleGathers Is Nothing Then
                ' Eight items: 1.5 to 5 in half-inch steps. The centimeter list is 3.5, 5, 6.5, 8,
                ' 9.5, 11 and 12.5.
                cmbRuffleGathers.Properties.Items.Clear()
                Select Case udtGlobal.iUnits
                    Case INCHES
                        For dEase = 1.5 To 5.0 Step 0.5
                            cmbRuffleGathers.Properties.Items.Add(dEase)
                        Next

                        cmbRuffleGathers.Text = udtSetting.RuffleGathers.ToString
                    Case CENTIMETERS
                        For dEase = 3.5 To 12.5 Step 1.5
                            cmbRuffleGathers.Properties.Items.Add(dEase)
                        Next

                        cmbRuffleGathers.Text = RoundNum(udtSetting.RuffleGathers * udtGlobal.dUnits).ToString
                End Select
            End If
            If Not cmbGodetWidth Is Nothing Then
                Select Case udtGlobal.iUnits
                    Case INCHES
                        cmbGodetWidth.Properties.Items.Clear()
                        ' The inch list starts at GODET_MIN: 3 to 15 in half steps, 25 items. The
                        ' centimeter list runs 7.5 to 37.5 in steps of 1.5, 21 items.
                        For dEase = GODET_MIN To 15.0 Step 0.5
                            cmbGodetWidth.Properties.Items.Add(dEase)
                        Next

                        cmbGodetWidth.Text = udtSetting.GodetWidth.ToString
                    Case CENTIMETERS
                        cmbGodetWidth.Properties.Items.Clear()
                        For dEase = 7.5 To 37.5 Step 1.5
                            cmbGodetWidth.Properties.Items.Add(dEase)
                        Next

                        cmbGodetWidth.Text = RoundNum(udtSetting.GodetWidth * udtGlobal.dUnits).ToString
                End Select

            End If
            If Not cmbGodetHeight Is Nothing Then
                Select Case udtGlobal.iUnits
                    Case INCHES
                        cmbGodetHeight.Properties.Items.Clear()
                        ' The list goes up to the full side seam. gdSideseam 42 gives 3 to 42 in
                        ' half steps, 79 items.
                        For dEase = 3.0 To gdSideseam Step 0.5
                            cmbGodetHeight.Properties.Items.Add(dEase)
                        Next
                        cmbGodetHeight.Text = udtSetting.GodetHeight.ToString
                    Case CENTIMETERS
                        cmbGodetHeight.Properties.Items.Clear()
                        ' Starts at 7.5 cm and steps by 1.5 up to the converted side seam.
                        For dEase = 7.5 To RoundNum(gdSideseam * udtGlobal.dUnits) Step 1.5
                            cmbGodetHeight.Properties.Items.Add(dEase)
                        Next

                        cmbGodetHeight.Text = RoundNum(udtSetting.GodetHeight * udtGlobal.dUnits).ToString
                End Select
            End If

            If Not cmbFlare Is Nothing Then                                  'Flare
                cmbFlare.Properties.Items.Clear()
                Select Case udtGlobal.iUnits
                    Case INCHES
                        ' Whole numbers 1 to 10. The centimeter list is 3 to 24 in steps of 3,
                        ' eight items, and its text uses CInt so it stays whole.
                        For iEase As Integer = 1 To 10 Step 1
                            cmbFlare.Properties.Items.Add(iEase)
                        Next

                        cmbFlare.Text = udtSetting.HemFlare.ToString
                    Case CENTIMETERS
                        For iEase As Integer = 3 To 24 Step 3
                            cmbFlare.Properties.Items.Add(iEase)
                        Next

                        cmbFlare.Text = CInt(udtSetting.HemFlare * udtGlobal.dUnits).ToString
                End Select
            End If
            '*************************OBSOLETE NOW
            If Not cmbFlareDepth Is Nothing Then                                  'Flare Depth
                cmbFlareDepth.Properties.Items.Clear()
                Select Case udtGlobal.iUnits
                    Case INCHES
                        ' 0 up to CInt(gdSideseam) in whole inches. The centimeter list steps by 3
                        ' up to the converted side seam, which is held in the local Max.
                        For iEase As Integer = 0 To CInt(gdSideseam) Step 1
                            cmbFlareDepth.Properties.Items.Add(iEase)
                        Next

                        cmbFlareDepth.Text = udtSetting.FlareDepth.ToString
                    Case CENTIMETERS
                        Dim Max As Integer = CInt(gdSideseam * udtGlobal.dUnits)
                        For iEase As Integer = 0 To Max Step 3
                            cmbFlareDepth.Properties.Items.Add(iEase)
                        Next

                        cmbFlareDepth.Text = CInt(udtSetting.FlareDepth * udtGlobal.dUnits).ToString
                End Select
            End If
            If Not cmbFHemDepth Is Nothing Then                                  'Front Hem Depth
                cmbFHemDepth.Properties.Items.Clear()
                Select Case udtGlobal.iUnits
                    Case INCHES
                        ' Whole inches 1 to 25. The centimeter branch steps a Double from 2.5 by
                        ' 3, giving 2.5, 5.5 and so on up to 59.5, 20 items.
                        For iEase As Integer = 1 To 25 Step 1
                            cmbFHemDepth.Properties.Items.Add(iEase)
                        Next

                        cmbFHemDepth.Text = udtSetting.FrontHemDepth.ToString
                    Case CENTIMETERS
                        For dEase = 2.5 To 62.0 Step 3.0
                            cmbFHemDepth.Properties.Items.Add(dEase)
                        Next

                        ' CInt makes this text a whole number.
                        cmbFHemDepth.Text = CInt(udtSetting.FrontHemDepth * udtGlobal.dUnits).ToString
                End Select
            End If
            If Not cmbPleatWidth Is Nothing Then                                  'Pleat Width
                cmbPleatWidth.Properties.Items.Clear()
                ' A pleat width under 0.5 is reset to 2 inches and saved. A width of exactly 0.5
                ' is kept.
                If udtSetting.PleatWidth < 0.5 Then udtSetting.PleatWidth = 2.0       'New setup, set to 2"
                Select Case udtGlobal.iUnits
                    Case INCHES
                        ' Ten items: 0.5 to 5 in half-inch steps. The centimeter list runs 1.5 to
                        ' 12 in steps of 1.5, eight items.
                        For dEase = 0.5 To 5 Step 0.5
                            cmbPleatWidth.Properties.Items.Add(dEase)
                        Next

                        cmbPleatWidth.Text = udtSetting.PleatWidth.ToString
                    Case CENTIMETERS
                        For dEase = 1.5 To 12.5 Step 1.5
                            cmbPleatWidth.Properties.Items.Add(dEase)
                        Next

                        cmbPleatWidth.Text = RoundNum(udtSetting.PleatWidth * udtGlobal.dUnits).ToString
                End Select
            End If

            If Not cmbSkirtPleatWidth Is Nothing Then                                  'Skirt Pleat Width
                cmbSkirtPleatWidth.Properties.Items.Clear()
                ' Skirt pleats use the same reset rule and the same ranges as the pleat width
                ' above.
                If udtSetting.SkirtPleatWidth < 0.5 Then udtSetting.SkirtPleatWidth = 2.0       'New setup, set to 2"
                Select Case udtGlobal.iUnits
                    Case INCHES
                        For dEase = 0.5 To 5 Step 0.5
                            cmbSkirtPleatWidth.Properties.Items.Add(dEase)
                        Next

                        cmbSkirtPleatWidth.Text = udtSetting.SkirtPleatWidth.ToString
                    Case CENTIMETERS
                        For dEase = 1.5 To 12.5 Step 1.5
                            cmbSkirtPleatWidth.Properties.Items.Add(dEase)
                        Next

                        cmbSkirtPleatWidth.Text = RoundNum(udtSetting.SkirtPleatWidth * udtGlobal.dUnits).ToString
                End Select
            End If
            If Not cmbKickPleat Is Nothing Then                                  'Kick Pleat Height
                cmbKickPleat.Properties.Items.Clear()
                Select Case udtGlobal.iUnits
                    Case INCHES
                        ' Whole inches 6 to 25, 20 items. The centimeter list runs 15 to 63 in
                        ' steps of 3, 17 items.
                        For iEase As Integer = 6 To 25 Step 1
                            cmbKickPleat.Properties.Items.Add(iEase)
                        Next

                        cmbKickPleat.Text = udtSetting.KickPleatHeight.ToString

                    Case CENTIMETERS
                        For iEase As Integer = 15 To 65 Step 3
                            cmbKickPleat.Properties.Items.Add(iEase)
                        Next

                        cmbKickPleat.Text = CInt(udtSetting.KickPleatHeight * udtGlobal.dUnits).ToString
                End Select
            End If

            If Not cmbTrainLength Is Nothing Then                                  'Train Length
                cmbTrainLength.Properties.Items.Clear()
                Select Case udtGlobal.iUnits
                    Case INCHES
                        ' From CInt(HipDepth) up to twice the side seam in whole inches. HipDepth
                        ' 8 and gdSideseam 42 give 8 to 84, 77 items.
                        For iEase As Integer = CInt(udtSetting.HipDepth) To CInt(gdSideseam * 2) Step 1
                            cmbTrainLength.Properties.Items.Add(iEase)
                        Next

                        cmbTrainLength.Text = udtSetting.TrainLength.ToString

                    Case CENTIMETERS
                        ' The centimeter bounds are converted, passed through CInt, and stepped by
                        ' 3.
                        For iEase As Integer = CInt(udtSetting.HipDepth * udtGlobal.dUnits) To CInt(gdSideseam * 2 * udtGlobal.dUnits) Step 3
                            cmbTrainLength.Properties.Items.Add(iEase)
                        Next

                        cmbTrainLength.Text = CInt(udtSetting.TrainLength * udtGlobal.dUnits).ToString
                End Select
            End If

            If Not cmbCuffWidth Is Nothing Then                                  'Cuff Width
                cmbCuffWidth.Properties.Items.Clear()
                Select Case udtGlobal.iUnits
                    Case INCHES
                        ' Twelve inch items from 0.25 to 3, or 15 centimeter items from 0.5 to
                        ' 7.5.
                        For dEase = 0.25 To 3.0 Step 0.25
                            cmbCuffWidth.Properties.Items.Add(dEase)
                        Next

                        cmbCuffWidth.Text = udtSetting.PantCuffWidth.ToString

                    Case CENTIMETERS
                        For dEase = 0.5 To 7.5 Step 0.5
                            cmbCuffWidth.Properties.Items.Add(dEase)
                        Next

                        cmbCuffWidth.Text = RoundNum(udtSetting.PantCuffWidth * udtGlobal.dUnits).ToString
                End Select
            End If
            If Not cmbPantFlare Is Nothing Then                                  'Pant Flare
                cmbPantFlare.Properties.Items.Clear()
                Select Case udtGlobal.iUnits
                    Case INCHES
                        ' Whole inches 3 to 10, eight items. The centimeter list runs 6 to 24 in
                        ' steps of 3, seven items.
                        For iEase As Integer = 3 To 10 Step 1
                            cmbPantFlare.Properties.Items.Add(iEase)
                        Next

                        cmbPantFlare.Text = udtSetting.PantFlare.ToString
                    Case CENTIMETERS
                        For iEase As Integer = 6 To 24 Step 3
                            cmbPantFlare.Properties.Items.Add(iEase)
                        Next

                        cmbPantFlare.Text = CInt(udtSetting.PantFlare * udtGlobal.dUnits).ToString
                End Select

            End If
            If Not cmbHemCir Is Nothing Then                                  'Hem Cir
                cmbHemCir.Properties.Items.Clear()
                Select Case udtGlobal.iUnits
                    Case INCHES
                        ' From 10 inches up to half the hip. HipCir 40 gives 10 to 20, eleven
                        ' items. If CInt(HipCir / 2) is under 10, the list is left empty.
                        For iEase As Integer = 10 To CInt(udtMeas.HipCir / 2) Step 1
                            cmbHemCir.Properties.Items.Add(iEase)
                        Next

                        cmbHemCir.Text = udtSetting.PantHemCir.ToString
                    Case CENTIMETERS
                        ' Centimeters start at 24 and step by 3 up to the converted half hip.
                        For iEase As Integer = 24 To CInt(udtMeas.HipCir * udtGlobal.dUnits / 2) Step 3
                            cmbHemCir.Properties.Items.Add(iEase)
                        Next

                        cmbHemCir.Text = CInt(udtSetting.PantHemCir * udtGlobal.dUnits).ToString
                End Select

            End If
        Catch ex As Exception
            Dim strProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            ' Reported under this routine's name. Combos after the failing block are not reloaded.
            GeneralError(strProcName, ex)
        End Try

    End Sub
    ''' <summary>
    ''' Fills the strap, casing, belt, button, pleat count, panel width and skirt gather lists. The
    ''' pleat count is read from udtStyle rather than udtSetting and has no unit branch.
    ''' </summary>
    Friend Sub LoadDetailsComboBoxes()
        Try
            ' This strap list runs from 0.25 up to 2 inches, unlike the 1 to 3 inch list in
            ' LoadUpperComboBoxes, and no lower clamp is applied here.
            If Not cmbStrapWidth Is Nothing Then                                  'Strap Width
                Select Case udtGlobal.iUnits
                    Case INCHES
                        cmbStrapWidth.Properties.Items.Clear()
                        ' 15 items in eighth-inch steps. The centimeter list runs 0.25 to 5 in
                        ' quarter steps, 20 items.
                        For dEase As Double = 0.25 To 2.0 Step 0.125
                            cmbStrapWidth.Properties.Items.Add(dEase)
                        Next

                        cmbStrapWidth.Text = udtSetting.StrapWidth.ToString
                    Case CENTIMETERS
                        cmbStrapWidth.Properties.Items.Clear()
                        For dEase As Double = 0.25 To 5.0 Step 0.25
                            cmbStrapWidth.Properties.Items.Add(dEase)
                        Next

                        cmbStrapWidth.Text = RoundNum(udtSetting.StrapWidth * udtGlobal.dUnits).ToString
                End Select
            End If

            If Not cmbCasingWidth Is Nothing Then                                  'Casing Width
                cmbCasingWidth.Properties.Items.Clear()
                Select Case udtGlobal.iUnits
                    Case INCHES
                        ' Four inch items from 0.5 to 2. The centimeter list is 1, 2.5 and 4.
                        For dEase As Double = 0.5 To 2.0 Step 0.5
                            cmbCasingWidth.Properties.Items.Add(dEase)
                        Next

                        cmbCasingWidth.Text = udtSetting.CasingWidth.ToString
                    Case CENTIMETERS
                        For dEase As Double = 1.0 To 5.0 Step 1.5
                            cmbCasingWidth.Properties.Items.Add(dEase)
                        Next

                        cmbCasingWidth.Text = RoundNum(udtSetting.CasingWidth * udtGlobal.dUnits).ToString
                End Select

            End If
            If Not cmbBeltWidth Is Nothing Then                                  'Belt Width
                cmbBeltWidth.Properties.Items.Clear()
                ' A belt width over 4 inches, which is above the list's top item, is reset to 2
                ' and saved.
                If udtSetting.BeltWidth > 4.0 Then udtSetting.BeltWidth = 2.0                       'New setup, set to 2"
                Select Case udtGlobal.iUnits
                    Case INCHES
                        ' 15 items: 0.5 to 4 in quarter-inch steps. The centimeter list runs 1.5
                        ' to 10 in half steps, 18 items.
                        For dEase As Double = 0.5 To 4.0 Step 0.25
                            cmbBeltWidth.Properties.Items.Add(dEase)
                        Next

                        cmbBeltWidth.Text = udtSetting.BeltWidth.ToString
                    Case CENTIMETERS
                        For dEase As Double = 1.5 To 10.0 Step 0.5
                            cmbBeltWidth.Properties.Items.Add(dEase)
                        Next

                        ' The centimeter text is a whole number from CInt, though the list holds
                        ' half-centimeter items.
                        cmbBeltWidth.Text = CInt(udtSetting.BeltWidth * udtGlobal.dUnits).ToString
                End Select
            End If

            If Not cmbButton Is Nothing Then                                  'Buttons
                cmbButton.Properties.Items.Clear()
                Select Case udtGlobal.iUnits
                    Case INCHES
                        ' 40 items in eighth-inch steps up to 5 inches, or 50 centimeter items in
                        ' quarter steps up to 12.5.
                        For dEase As Double = 0.125 To 5.0 Step 0.125
                            cmbButton.Properties.Items.Add(dEase)
                        Next

                        cmbButton.Text = udtSetting.ButtonWidth.ToString
                    Case CENTIMETERS
                        For dEase As Double = 0.25 To 12.5 Step 0.25
                            cmbButton.Properties.Items.Add(dEase)
                        Next

                        cmbButton.Text = RoundNum(udtSetting.ButtonWidth * udtGlobal.dUnits).ToString
                End Select
            End If
            If Not cmbNumPleats Is Nothing Then                                  'Number Pleats
                cmbNumPleats.Properties.Items.Clear()
                ' Pleat counts are 8, 12 and so on up to 40 in steps of 4, nine items. Counts have
                ' no units, so there is no unit branch.
                Dim Max As Integer = 40          'Double the usual
                For iEase = 8 To Max Step 4
                    cmbNumPleats.Properties.Items.Add(iEase)
                Next

                cmbNumPleats.Text = udtStyle.NumPleats.ToString
            End If
            If Not cmbPanelWidth Is Nothing Then                                  'Panel Width
                cmbPanelWidth.Properties.Items.Clear()
                Select Case udtGlobal.iUnits
                    Case INCHES
                        ' From 2 inches up to a third of the waist. WaistCir 30 gives 2 to 10,
                        ' nine items.
                        For iEase = 2 To CInt(udtMeas.WaistCir / 3) Step 1
                            cmbPanelWidth.Properties.Items.Add(iEase)
                        Next

                        cmbPanelWidth.Text = udtSetting.PantPanelWidth.ToString
                    Case CENTIMETERS
                        ' Centimeters start at 5 and step by 3 up to the converted third of the
                        ' waist.
                        For iEase = 5 To CInt(udtMeas.WaistCir / 3 * udtGlobal.dUnits) Step 3
                            cmbPanelWidth.Properties.Items.Add(iEase)
                        Next

                        cmbPanelWidth.Text = CInt(udtSetting.PantPanelWidth * udtGlobal.dUnits).ToString
                End Select
            End If
            If Not cmbSkirtGathers Is Nothing Then
                cmbSkirtGathers.Properties.Items.Clear()
                Select Case udtGlobal.iUnits
                    Case INCHES
                        ' Eight items: 1.5 to 5 in half-inch steps. The centimeter list runs 3 to
                        ' 12 in steps of 1.5, seven items.
                        For dEase = 1.5 To 5 Step 0.5
                            cmbSkirtGathers.Properties.Items.Add(dEase)
                        Next

                        cmbSkirtGathers.Text = udtSetting.SkirtGathers.ToString

                    Case CENTIMETERS
                        For dEase = 3.0 To 12.5 Step 1.5
                            cmbSkirtGathers.Properties.Items.Add(dEase)
                        Next

                        cmbSkirtGathers.Text = RoundNum(udtSetting.SkirtGathers * udtGlobal.dUnits).ToString
                End Select
            End If
        Catch ex As Exception
            Dim strProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            ' Reported under this routine's name.
            GeneralError(strProcName, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Fills the yoke gather list and the front, back and lower yoke depth lists. The lower yoke
    ''' range comes from the hip and knee depth settings for garment types 5 and 6, and from hip
    ''' depth alone for other types.
    ''' </summary>
    Friend Sub LoadYokeComboBoxes()
        Try
            If Not cmbYokeGathers Is Nothing Then
                cmbYokeGathers.Properties.Items.Clear()
                Select Case udtGlobal.iUnits
                    Case INCHES
                        ' Seven items: 0 to 3 in half-inch steps. The centimeter list runs 0 to
                        ' 7.5 in steps of 1.5, six items.
                        For dEase As Double = 0.0 To 3.0 Step 0.5
                            cmbYokeGathers.Properties.Items.Add(dEase)
                        Next
                        cmbYokeGathers.Text = udtSetting.YokeGathers.ToString
                    Case CENTIMETERS
                        For dEase As Double = 0.0 To 7.5 Step 1.5
                            cmbYokeGathers.Properties.Items.Add(dEase)
                        Next

                        cmbYokeGathers.Text = RoundNum(udtSetting.YokeGathers * udtGlobal.dUnits).ToString
                End Select
            End If

            If Not cmbFYokeDepth Is Nothing Then                                  'Front Yoke
                cmbFYokeDepth.Properties.Items.Clear()
                Select Case udtGlobal.iUnits
                    Case INCHES
                        ' Seven items: 2 to 5 in half-inch steps. The centimeter list runs 5 to
                        ' 12.5 in steps of 1.5, six items.
                        For iEase = 2 To 5 Step 0.5
                            cmbFYokeDepth.Properties.Items.Add(iEase)
                        Next

                        cmbFYokeDepth.Text = udtSetting.FYokeDepth.ToString
                    Case CENTIMETERS
                        For iEase = 5 To 12.5 Step 1.5
                            cmbFYokeDepth.Properties.Items.Add(iEase)
                        Next

                        cmbFYokeDepth.Text = RoundNum(udtSetting.FYokeDepth * udtGlobal.dUnits).ToString
                End Select
            End If

            ' The back yoke depth uses the front's ranges and reads BYokeDepth.
            If Not cmbBYokeDepth Is Nothing Then                                  'Back Yoke
                cmbBYokeDepth.Properties.Items.Clear()
                Select Case udtGlobal.iUnits
                    Case INCHES
                        For iEase = 2 To 5 Step 0.5
                            cmbBYokeDepth.Properties.Items.Add(iEase)
                        Next

                        cmbBYokeDepth.Text = udtSetting.BYokeDepth.ToString
                    Case CENTIMETERS
                        For iEase = 5 To 12.5 Step 1.5
                            cmbBYokeDepth.Properties.Items.Add(iEase)
                        Next

                        cmbBYokeDepth.Text = RoundNum(udtSetting.BYokeDepth * udtGlobal.dUnits).ToString
                End Select
            End If

            'Lower Yoke Starts at the Hip inside range
            If Not cmbLYokeDepth Is Nothing Then                                  'Lower Yoke
                cmbLYokeDepth.Properties.Items.Clear()
                Select Case giGarmentType
                    Case 5, 6
                        Select Case udtGlobal.iUnits
                            Case INCHES
                                ' From half the hip depth to half the knee depth in whole steps.
                                ' HipDepth 8 and KneeDepth 22 give 4 to 11, eight items. CInt
                                ' rounds each end, with halves going to even.
                                For iEase = CInt(udtSetting.HipDepth / 2) To CInt(udtSetting.KneeDepth / 2) Step 1
                                    cmbLYokeDepth.Properties.Items.Add(iEase)
                                Next

                                cmbLYokeDepth.Text = udtSetting.LYokeDepth.ToString

                            Case CENTIMETERS
                                ' The same halves, converted before CInt, stepping by 1 cm.
                                For iEase = CInt(udtSetting.HipDepth / 2 * udtGlobal.dUnits) To CInt(udtSetting.KneeDepth / 2 * udtGlobal.dUnits) Step 1
                                    cmbLYokeDepth.Properties.Items.Add(iEase)
                                Next

                                cmbLYokeDepth.Text = RoundNum(udtSetting.LYokeDepth * udtGlobal.dUnits).ToString
                        End Select
                    Case Else
                        Select Case udtGlobal.iUnits
                            Case INCHES
                                ' From a quarter of the hip depth up to the hip depth. HipDepth 8
                                ' gives 2 to 8, seven items.
                                For iEase = CInt(udtSetting.HipDepth / 4) To CInt(udtSetting.HipDepth) Step 1
                                    cmbLYokeDepth.Properties.Items.Add(iEase)
                                Next

                                cmbLYokeDepth.Text = udtSetting.LYokeDepth.ToString

                            Case CENTIMETERS
                                ' Centimeters start at half the converted hip depth and step by 3.
                                For iEase = CInt(udtSetting.HipDepth / 2 * udtGlobal.dUnits) To CInt(udtSetting.HipDepth * udtGlobal.dUnits) Step 3
                                    cmbLYokeDepth.Properties.Items.Add(iEase)
                                Next

                                cmbLYokeDepth.Text = RoundNum(udtSetting.LYokeDepth * udtGlobal.dUnits).ToString
                        End Select

                End Select

            End If
        Catch ex As Exception
            Dim strProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            ' Reported under this routine's name.
            GeneralError(strProcName, ex)
        End Try
    End Sub
    ''' <summary>
    ''' Fills the front and back crotch extension and crotch width lists, and sets the wild-cut
    ''' check box from udtStyle.
    ''' </summary>
    Friend Sub LoadCrotchComboBoxes()
        Try
            If Not cmbFCrotchExt Is Nothing Then
                cmbFCrotchExt.Properties.Items.Clear()
                Select Case udtGlobal.iUnits
                    Case INCHES
                        ' 17 items: -1 to 3 in quarter-inch steps. The centimeter list runs -2.5
                        ' to 7.5 in half steps, 21 items.
                        For dEase As Double = -1.0 To 3.0 Step 0.25
                            cmbFCrotchExt.Properties.Items.Add(dEase)
                        Next
                        cmbFCrotchExt.Text = udtSetting.FCrotchExt.ToString
                    Case CENTIMETERS
                        For dEase As Double = -2.5 To 7.5 Step 0.5
                            cmbFCrotchExt.Properties.Items.Add(dEase)
                        Next

                        cmbFCrotchExt.Text = RoundNum(udtSetting.FCrotchExt * udtGlobal.dUnits).ToString
                End Select
            End If

            ' The back extension mirrors the front and reads BCrotchExt.
            If Not cmbBCrotchExt Is Nothing Then
                cmbBCrotchExt.Properties.Items.Clear()
                Select Case udtGlobal.iUnits
                    Case INCHES
                        For dEase As Double = -1.0 To 3.0 Step 0.25
                            cmbBCrotchExt.Properties.Items.Add(dEase)
                        Next
                        cmbBCrotchExt.Text = udtSetting.BCrotchExt.ToString
                    Case CENTIMETERS
                        For dEase As Double = -2.5 To 7.5 Step 0.5
                            cmbBCrotchExt.Properties.Items.Add(dEase)
                        Next

                        cmbBCrotchExt.Text = RoundNum(udtSetting.BCrotchExt * udtGlobal.dUnits).ToString
                End Select
            End If

            If Not cmbCrotchWidth Is Nothing Then
                cmbCrotchWidth.Properties.Items.Clear()
                Select Case udtGlobal.iUnits
                    Case INCHES
                        ' 25 items: 1 to 4 in eighth-inch steps. The centimeter list runs 2.5 to
                        ' 10 in half steps, 16 items.
                        For dEase As Double = 1.0 To 4.0 Step 0.125
                            cmbCrotchWidth.Properties.Items.Add(dEase)
                        Next

                        cmbCrotchWidth.Text = udtSetting.CrotchWidth.ToString
                    Case CENTIMETERS
                        For dEase As Double = 2.5 To 10.0 Step 0.5
                            cmbCrotchWidth.Properties.Items.Add(dEase)
                        Next

                        cmbCrotchWidth.Text = RoundNum(udtSetting.CrotchWidth * udtGlobal.dUnits).ToString
                End Select
            End If

            ' This is a Boolean flag, not a measurement, so no unit conversion applies.
            If Not chkWildCut Is Nothing Then
                chkWildCut.Checked = udtStyle.WildCut
            End If
        Catch ex As Exception
            Dim strProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            ' Reported under this routine's name.
            GeneralError(strProcName, ex)
        End Try

    End Sub

    ''' <summary>
    ''' Fills the fabric stretch lists with fixed text choices and selects No Stretch. Unlike most
    ''' loaders it has no Try block and reads no saved setting, so an earlier choice is not restored
    ''' here.
    ''' </summary>
    Friend Sub LoadStretchComboBoxes()
        If Not cmbStretch Is Nothing Then
            cmbStretch.Properties.Items.Clear()
            ' Types 16 and 18 get only the first four choices. All other types get eight.
            Select Case giGarmentType
                Case 16, 18
                    'No Stretch
                    cmbStretch.Properties.Items.Add("No Stretch")
                    cmbStretch.Properties.Items.Add("Stretch Woven")
                    cmbStretch.Properties.Items.Add("Stable")
                    cmbStretch.Properties.Items.Add("Moderate")
                Case Else
                    'No Stretch
                    cmbStretch.Properties.Items.Add("No Stretch")
                    cmbStretch.Properties.Items.Add("Stretch Woven")
                    cmbStretch.Properties.Items.Add("Stable")
                    cmbStretch.Properties.Items.Add("Moderate")
                    cmbStretch.Properties.Items.Add("Stretch")
                    cmbStretch.Properties.Items.Add("Super Stretch")
                    cmbStretch.Properties.Items.Add("Two-Way Stretch")
                    cmbStretch.Properties.Items.Add("Four-Way Stretch")

            End Select
            ' Always shows No Stretch, which is the first item of either list.
            cmbStretch.Text = "No Stretch"
        End If

        'Not sure if I need this anymore
        Select Case giGarmentType
            ' Garment 10 fills five bra stretch combos, indexes 0 to 4, each with the eight
            ' choices. Only the array is tested for Nothing, not each element.
            Case 10
                If Not cmbBraStretch Is Nothing Then
                    For g As Integer = 0 To 4
                        Call cmbBraStretch(g).Properties.Items.Clear()
                        cmbBraStretch(g).Properties.Items.Add("No Stretch")
                        cmbBraStretch(g).Properties.Items.Add("Stretch Woven")
                        cmbBraStretch(g).Properties.Items.Add("Stable")
                        cmbBraStretch(g).Properties.Items.Add("Moderate")
                        cmbBraStretch(g).Properties.Items.Add("Stretch")
                        cmbBraStretch(g).Properties.Items.Add("Super Stretch")
                        cmbBraStretch(g).Properties.Items.Add("Two-Way Stretch")
                        cmbBraStretch(g).Properties.Items.Add("Four-Way Stretch")

                        cmbBraStretch(g).Text = "No Stretch"
                    Next
                End If
            ' For garment 12, the panty stretch list is loaded only when ProgramFlag is 4.
            Case 12      'Load down the bottom of the screen at this point????
                If Not cmbPantyStretch Is Nothing Then
                    If udtGlobal.ProgramFlag = 4 Then      'Only Panty allowed so far
                        Call cmbPantyStretch.Properties.Items.Clear()
                        cmbPantyStretch.Properties.Items.Add("No Stretch")
                        cmbPantyStretch.Properties.Items.Add("Stretch Woven")
                        cmbPantyStretch.Properties.Items.Add("Stable")
                        cmbPantyStretch.Properties.Items.Add("Moderate")
                        cmbPantyStretch.Properties.Items.Add("Stretch")
                        cmbPantyStretch.Properties.Items.Add("Super Stretch")
                        cmbPantyStretch.Properties.Items.Add("Two-Way Stretch")
                        cmbPantyStretch.Properties.Items.Add("Four-Way Stretch")

                        cmbPantyStretch.Text = "No Stretch"
                    End If
                End If
            ' For types 16 and 18 this rebuilds the same four items the first block added. Here
            ' cmbStretch is used without a Nothing test, so it must exist for those types.
            Case 16, 18
                cmbStretch.Properties.Items.Clear()
                cmbStretch.Properties.Items.Add("No Stretch")
                cmbStretch.Properties.Items.Add("Stretch Woven")
                cmbStretch.Properties.Items.Add("Stable")
                cmbStretch.Properties.Items.Add("Moderate")
        End Select
    End Sub
    ''' <summary>
    ''' Copies crotch, neck and armhole shape offsets from udtSetting into the shape editors as
    ''' plain text. No unit conversion is applied, and there is no Try block.
    ''' </summary>
    Friend Sub LoadShapeSettings()
        '****************Transfer Stuff to Screen****************
        Select Case giGarmentType
            ' The crotch editors are set for types 1, 5, 6 and 14, each one only if it exists.
            Case 1, 5, 6, 14
                If Not seFPantUpDown Is Nothing Then seFPantUpDown.Text = udtSetting.FCrotchHeight.ToString
                If Not seFPantLeftRight Is Nothing Then seFPantLeftRight.Text = udtSetting.FCrotchWidth.ToString

                If Not seBPantUpDown Is Nothing Then seBPantUpDown.Text = udtSetting.BCrotchHeight.ToString
                If Not seBPantLeftRight Is Nothing Then seBPantLeftRight.Text = udtSetting.BCrotchWidth.ToString

        End Select


        'Three tabs
        Select Case giGarmentType
            ' The neck and armhole editors are set for types 1, 2, 3, 4, 5 and 7 without Nothing
            ' tests, so all eight controls must exist for those types. Types 1 and 5 pass through
            ' both blocks.
            Case 1, 2, 3, 4, 5, 7
                seFNeckUpDown.Text = udtSetting.FNeckHeight.ToString
                seFNeckLeftRight.Text = udtSetting.FNeckWidth.ToString
                seBNeckUpDown.Text = udtSetting.BNeckHeight.ToString
                seBNeckLeftRight.Text = udtSetting.BNeckWidth.ToString
                seFArmUpDown.Text = udtSetting.FChestLevel.ToString
                seBArmUpDown.Text = udtSetting.BChestLevel.ToString
                seFArmLeftRight.Text = udtSetting.FChestWidth.ToString
                seBArmLeftRight.Text = udtSetting.BChestWidth.ToString
        End Select
    End Sub

    ''' <summary>
    ''' Fills the sleeve length, hem circumference, cap height, elbow, flare, pleat, hem, cuff and
    ''' gather lists. Ranges are built from gdShWrist, gdWristCir and udtMeas.Bicep. Garment types
    ''' 13 and 14 are treated separately, and types 16 and 19 are too for hem circumference.
    ''' </summary>
    Friend Sub LoadSleeveComboBoxes()

        Try
            ' dEase is the loop variable shared by every list below.
            Dim dEase As Double

            ' Checks the radio button whose index is udtStyle.SleeveLenOption. An index outside
            ' SleeveLengthBtns raises an exception that the Catch reports, and every combo below
            ' is then skipped.
            If Not SleeveLengthBtns(udtStyle.SleeveLenOption) Is Nothing Then SleeveLengthBtns(udtStyle.SleeveLenOption).Checked = True
            If Not cmbSleeveLength Is Nothing Then
                cmbSleeveLength.Properties.Items.Clear()
                Select Case giGarmentType           'All sleeve info derived during full set;
                    Case 13, 14
                        Select Case udtGlobal.iUnits
                            Case INCHES
                                ' For types 13 and 14 the list runs from 3 to CInt(gdShWrist + 2)
                                ' in half steps. gdShWrist 23 gives 3 to 25, 45 items.
                                For dEase = 3 To CInt(gdShWrist + 2) Step 0.5   'Reset end L. MIDDLE ESTIMATE
                                    cmbSleeveLength.Properties.Items.Add(dEase)
                                Next

                                cmbSleeveLength.Text = udtSetting.SleeveLength.ToString
                            Case CENTIMETERS
                                ' Centimeters start at 7 and step by 1.5 up to the converted
                                ' gdShWrist + 2.
                                For dEase = 7 To RoundNum((gdShWrist + 2) * udtGlobal.dUnits) Step 1.5   'Reset end L. MIDDLE ESTIMATE
                                    cmbSleeveLength.Properties.Items.Add(dEase)
                                Next

                                cmbSleeveLength.Text = RoundNum(udtSetting.SleeveLength * udtGlobal.dUnits).ToString
                        End Select
                    Case Else
                        Select Case udtGlobal.iUnits
                            Case INCHES
                                ' Other types run from 2 to CInt(gdShWrist + 5). gdShWrist 23
                                ' gives 2 to 28 in half steps, 53 items.
                                For dEase = 2 To CInt(gdShWrist + 5) Step 0.5   'Reset end L. MIDDLE ESTIMATE; Maternity Boyfriend style is longer
                                    cmbSleeveLength.Properties.Items.Add(dEase)
                                Next

                                ' Here the inch text is rounded, while the 13 and 14 branch shows
                                ' the raw value.
                                cmbSleeveLength.Text = RoundNum(udtSetting.SleeveLength).ToString
                            Case CENTIMETERS
                                For dEase = 5 To RoundNum((gdShWrist + 5) * udtGlobal.dUnits) Step 1.5   'Reset end L; Maternity Boyfriend style is longer
                                    cmbSleeveLength.Properties.Items.Add(dEase)
                                Next

                                cmbSleeveLength.Text = RoundNum(udtSetting.SleeveLength * udtGlobal.dUnits).ToString
                        End Select
                End Select
            End If

            If Not cmbSleeveHemCir Is Nothing Then
                cmbSleeveHemCir.Properties.Items.Clear()
                Dim Max As Double
                Select Case giGarmentType
                    Case 13, 14
                        ' For types 13 and 14, a hem circumference more than 1 inch over
                        ' gdWristCir is pulled back to gdWristCir and saved. With a wrist of 7, a
                        ' saved 9 becomes 7 while a saved 8 stays.
                        If udtSetting.SleeveHemCir > gdWristCir + 1 Then udtSetting.SleeveHemCir = gdWristCir     'initial start from Sleeve Set
                        Select Case udtGlobal.iUnits
                            Case INCHES
                                ' Max is CInt(Bicep + 5). Bicep 12 gives 17, so the list is 2 to
                                ' 17 in half steps, 31 items.
                                Max = CInt(udtMeas.Bicep + 5)
                                For dEase = 2 To Max Step 0.5
                                    cmbSleeveHemCir.Properties.Items.Add(dEase)
                                Next

                                cmbSleeveHemCir.Text = udtSetting.SleeveHemCir.ToString
                            Case CENTIMETERS
                                Max = CInt((udtMeas.Bicep + 5) * udtGlobal.dUnits)
                                For dEase = 5 To Max Step 1.5
                                    cmbSleeveHemCir.Properties.Items.Add(dEase)
                                Next

                                cmbSleeveHemCir.Text = RoundNum(udtSetting.SleeveHemCir * udtGlobal.dUnits).ToString
                        End Select        'Typically have range based on bicep size
                    Case 16, 19
                        Select Case udtGlobal.iUnits
                            Case INCHES
                                ' Types 16 and 19 start at 4 inches and reach the bicep plus 10.
                                ' Bicep 12 gives 4 to 22, 37 items.
                                Max = RoundNum(udtMeas.Bicep + 10)                              'Wider Range
                                For dEase = 4 To Max Step 0.5
                                    cmbSleeveHemCir.Properties.Items.Add(dEase)
                                Next

                                cmbSleeveHemCir.Text = udtSetting.SleeveHemCir.ToString
                            Case CENTIMETERS
                                Max = RoundNum((udtMeas.Bicep + 10) * udtGlobal.dUnits)                              'Wider Range
                                For dEase = 10 To Max Step 1.5
                                    cmbSleeveHemCir.Properties.Items.Add(dEase)
                                Next

                                cmbSleeveHemCir.Text = RoundNum(udtSetting.SleeveHemCir * udtGlobal.dUnits).ToString
                        End Select        'Typically have range based on bicep size
                    Case Else
                        Select Case udtGlobal.iUnits
                            Case INCHES
                                ' Same range as types 16 and 19. Only the inch text differs,
                                ' because it is rounded here.
                                Max = RoundNum(udtMeas.Bicep + 10)                              'Wider Range
                                For dEase = 4 To Max Step 0.5
                                    cmbSleeveHemCir.Properties.Items.Add(dEase)
                                Next

                                cmbSleeveHemCir.Text = RoundNum(udtSetting.SleeveHemCir).ToString
                            Case CENTIMETERS
                                Max = RoundNum((udtMeas.Bicep + 10) * udtGlobal.dUnits)                              'Wider Range
                                For dEase = 10 To Max Step 1.5
                                    cmbSleeveHemCir.Properties.Items.Add(dEase)
                                Next

                                cmbSleeveHemCir.Text = RoundNum(udtSetting.SleeveHemCir * udtGlobal.dUnits).ToString
                        End Select        'Typically have range based on bicep size
                End Select
            End If
            If Not cmbSleeveCapHeight Is Nothing Then
                cmbSleeveCapHeight.Properties.Items.Clear()
                Select Case udtGlobal.iUnits
                    Case INCHES
                        ' 19 items: -3 to 1.5 in quarter-inch steps. The centimeter list runs -7.5
                        ' to 4 in half steps, 24 items.
                        For dEase = -3 To 1.5 Step 0.25
                            cmbSleeveCapHeight.Properties.Items.Add(dEase)
                        Next

                        cmbSleeveCapHeight.Text = udtSetting.SleeveCapHeight.ToString
                    Case CENTIMETERS
                        For dEase = -7.5 To 4.0 Step 0.5
                            cmbSleeveCapHeight.Properties.Items.Add(dEase)
                        Next

                        cmbSleeveCapHeight.Text = RoundNum(udtSetting.SleeveCapHeight * udtGlobal.dUnits).ToString
                End Select
            End If

            If Not cmbSleeveElbowCir Is Nothing Then
                cmbSleeveElbowCir.Properties.Items.Clear()
                Select Case udtGlobal.iUnits
                    Case INCHES
                        ' Min is CInt of half the bicep and Max is the bicep plus 3. Bicep 12
                        ' gives 6 to 15 in half steps, 19 items. Bicep 13 gives CInt(6.5) = 6,
                        ' because halves round to even.
                        Dim Min As Integer = CInt(udtMeas.Bicep / 2)            'Smallest and largest typical Elbow circumference in Inches
                        Dim Max As Double = udtMeas.Bicep + 3
                        For dEase = Min To Max Step 0.5     'Just over half bicep? to 3 inches over bicep?
                            cmbSleeveElbowCir.Properties.Items.Add(dEase)
                        Next

                        cmbSleeveElbowCir.Text = udtSetting.SleeveElbowCir.ToString
                    Case CENTIMETERS
                        ' Both ends are converted and rounded, and each item is passed through
                        ' RoundNum before it is added.
                        Dim Min As Double = RoundNum(udtMeas.Bicep / 2 * udtGlobal.dUnits)            'Smallest and largest typical Elbow circumference in CM
                        Dim Max As Double = RoundNum((udtMeas.Bicep + 3) * udtGlobal.dUnits)
                        For dEase = Min To Max Step 1.5     'Just over half bicep? to 3 inches over bicep?
                            cmbSleeveElbowCir.Properties.Items.Add(RoundNum(dEase))
                        Next

                        cmbSleeveElbowCir.Text = RoundNum(udtSetting.SleeveElbowCir * udtGlobal.dUnits).ToString
                End Select
            End If

            If Not cmbSleeveElbowDepth Is Nothing Then
                cmbSleeveElbowDepth.Properties.Items.Clear()
                'Range depends on sleeve length
                Select Case udtGlobal.iUnits
                    Case INCHES
                        ' From 3 to CInt(gdShWrist - 10) in steps of 1. gdShWrist 23 gives 3 to
                        ' 13, eleven items. An upper bound under 3 leaves the list empty.
                        For dEase = 3 To CInt(gdShWrist - 10) Step 1      'Small to large
                            cmbSleeveElbowDepth.Properties.Items.Add(dEase)
                        Next

                        cmbSleeveElbowDepth.Text = udtSetting.SleeveElbowDepth.ToString
                    Case CENTIMETERS
                        ' Centimeters start at 7 and step by 3, and the text uses CInt.
                        For dEase = 7.0 To CInt((gdShWrist - 10) * udtGlobal.dUnits) Step 3      'Small to large
                            cmbSleeveElbowDepth.Properties.Items.Add(RoundNum(dEase))
                        Next

                        cmbSleeveElbowDepth.Text = CInt(udtSetting.SleeveElbowDepth * udtGlobal.dUnits).ToString
                End Select
            End If
            If Not cmbSleeveFlare Is Nothing Then
                cmbSleeveFlare.Properties.Items.Clear()
                Select Case udtGlobal.iUnits
                    Case INCHES
                        ' Whole numbers 1 to 10. The centimeter list runs 2.5 to 23.5 in steps of
                        ' 3, eight items, each rounded by RoundNum.
                        For dEase = 1 To 10 Step 1
                            cmbSleeveFlare.Properties.Items.Add(dEase)
                        Next

                        cmbSleeveFlare.Text = udtSetting.SleeveFlare.ToString
                    Case CENTIMETERS
                        For dEase = 2.5 To 25 Step 3
                            cmbSleeveFlare.Properties.Items.Add(RoundNum(dEase))
                        Next

                        cmbSleeveFlare.Text = CInt(udtSetting.SleeveFlare * udtGlobal.dUnits).ToString
                End Select
            End If

            If Not cmbSleevePleatWidth Is Nothing Then
                cmbSleevePleatWidth.Properties.Items.Clear()
                Select Case udtGlobal.iUnits
                    Case INCHES
                        ' 16 items: 0.25 to 4 in quarter-inch steps. The centimeter list runs 0.5
                        ' to 10 in half steps, 20 items.
                        For dEase = 0.25 To 4 Step 0.25
                            cmbSleevePleatWidth.Properties.Items.Add(dEase)
                        Next

                        cmbSleevePleatWidth.Text = udtSetting.SleevePleatWidth.ToString
                    Case CENTIMETERS
                        For dEase = 0.5 To 10 Step 0.5
                            cmbSleevePleatWidth.Properties.Items.Add(dEase)
                        Next

                        cmbSleevePleatWidth.Text = RoundNum(udtSetting.SleevePleatWidth * udtGlobal.dUnits).ToString
                End Select
            End If

            If Not cmbSleeveHemWidth Is Nothing Then
                cmbSleeveHemWidth.Properties.Items.Clear()
                Select Case udtGlobal.iUnits
                    Case INCHES
                        ' Six items: 0.5 to 3 in half-inch steps. The centimeter list runs 1.5 to
                        ' 7.5 in steps of 1.5, five items.
                        For dEase = 0.5 To 3 Step 0.5
                            cmbSleeveHemWidth.Properties.Items.Add(dEase)
                        Next

                        cmbSleeveHemWidth.Text = udtSetting.SleeveHemWidth.ToString
                    Case CENTIMETERS
                        For dEase = 1.5 To 7.5 Step 1.5
                            cmbSleeveHemWidth.Properties.Items.Add(dEase)
                        Next

                        cmbSleeveHemWidth.Text = RoundNum(udtSetting.SleeveHemWidth * udtGlobal.dUnits).ToString
                End Select
            End If

            If Not cmbSleeveCuffWidth Is Nothing Then
                cmbSleeveCuffWidth.Properties.Items.Clear()
                Select Case udtGlobal.iUnits
                    Case INCHES
                        ' Ten items: 0.5 to 5 in half-inch steps. The centimeter list runs 1.5 to
                        ' 12 in steps of 1.5, eight items.
                        For dEase = 0.5 To 5 Step 0.5
                            cmbSleeveCuffWidth.Properties.Items.Add(dEase)
                        Next

                        cmbSleeveCuffWidth.Text = udtSetting.SleeveCuffWidth.ToString
                    Case CENTIMETERS
                        For dEase = 1.5 To 12.5 Step 1.5
                            cmbSleeveCuffWidth.Properties.Items.Add(dEase)
                        Next

                        cmbSleeveCuffWidth.Text = RoundNum(udtSetting.SleeveCuffWidth * udtGlobal.dUnits).ToString
                End Select
            End If

            If Not cmbSleeveCuffLength Is Nothing Then
                cmbSleeveCuffLength.Properties.Items.Clear()
                Select Case udtGlobal.iUnits
                    Case INCHES
                        ' From the wrist up to the bicep plus 3, with both ends passed through
                        ' CInt. A wrist of 7 and Bicep 12 give 7 to 15 in half steps, 17 items.
                        Dim Min As Integer = CInt(gdWristCir)
                        Dim Max As Double = CInt(udtMeas.Bicep + 3)
                        For dEase = Min To Max Step 0.5
                            cmbSleeveCuffLength.Properties.Items.Add(dEase)
                        Next

                        cmbSleeveCuffLength.Text = udtSetting.SleeveCuffLength.ToString
                    Case CENTIMETERS
                        ' The centimeter ends are converted and then passed through CInt, and the
                        ' step is 1.5.
                        Dim Min As Integer = CInt(gdWristCir * udtGlobal.dUnits)
                        Dim Max As Double = CInt((udtMeas.Bicep + 3) * udtGlobal.dUnits)
                        For dEase = Min To Max Step 1.5
                            cmbSleeveCuffLength.Properties.Items.Add(dEase)
                        Next

                        cmbSleeveCuffLength.Text = RoundNum(udtSetting.SleeveCuffLength * udtGlobal.dUnits).ToString
                End Select
            End If
            If Not cmbSleeveGathers Is Nothing Then
                cmbSleeveGathers.Properties.Items.Clear()
                Select Case udtGlobal.iUnits
                    Case INCHES
                        ' Seven items: 2 to 5 in half-inch steps. The centimeter list runs 5 to
                        ' 12.5 in steps of 1.5, six items.
                        For dEase = 2 To 5 Step 0.5
                            cmbSleeveGathers.Properties.Items.Add(dEase)
                        Next

                        cmbSleeveGathers.Text = udtSetting.SleeveGathers.ToString
                    Case CENTIMETERS
                        For dEase = 5 To 12.5 Step 1.5
                            cmbSleeveGathers.Properties.Items.Add(dEase)
                        Next

                        cmbSleeveGathers.Text = RoundNum(udtSetting.SleeveGathers * udtGlobal.dUnits).ToString
                End Select
            End If
        Catch ex As Exception
            Dim strProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            ' Reported under this routine's name. Sleeve combos after the failing block keep their
            ' old contents.
            GeneralError(strProcName, ex)
        End Try
    End Sub
    ''' <summary>
    ''' Fills the collar width, band width and height, point, spread, notch, lapel and peak lists.
    ''' Band width and height are cleaned up before any combo is loaded. For garment types 13 and 14
    ''' they are then forced to fixed values whenever their combos exist. The two angle lists have
    ''' no unit branch.
    ''' </summary>
    Friend Sub LoadCollarComboBoxes()
        Try
            Dim dEase As Double

            '*******Just a clean up, have to work with what we have here
            If udtSetting.CollarBandWidth > 2.0 Then udtSetting.CollarBandWidth = 1.0
            ' A band height over 1 inch drops to 0.5. This runs first, so it does not undo the
            ' larger values that types 13 and 14 are given below.
            If udtSetting.CollarBandHeight > 1.0 Then udtSetting.CollarBandHeight = 0.5

            If Not cmbCollar Is Nothing Then
                cmbCollar.Properties.Items.Clear()              '"Standing collar nearly as wide as it is high on shirt";standing collar nearly as wide as it is high on jacket
                Select Case giGarmentType
                    ' Types 13 and 14 get 0.5 to 3 inches in half steps (six items), or 1.5 to 7.5
                    ' cm (five items).
                    Case 13, 14
                        Select Case udtGlobal.iUnits
                            Case INCHES
                                For dEase = 0.5 To 3 Step 0.5
                                    cmbCollar.Properties.Items.Add(dEase)
                                Next

                                cmbCollar.Text = udtSetting.CollarWidth.ToString
                            Case CENTIMETERS
                                For dEase = 1.5 To 7.5 Step 1.5
                                    cmbCollar.Properties.Items.Add(dEase)
                                Next

                                cmbCollar.Text = RoundNum(udtSetting.CollarWidth * udtGlobal.dUnits).ToString
                        End Select
                    Case Else
                        Select Case udtGlobal.iUnits
                            Case INCHES
                                ' 45 items: 0.5 to 6 in eighth-inch steps. The centimeter list
                                ' runs 1.5 to 15 in quarter steps, 55 items.
                                For dEase = 0.5 To 6 Step 0.125
                                    cmbCollar.Properties.Items.Add(dEase)
                                Next

                                cmbCollar.Text = udtSetting.CollarWidth.ToString
                            Case CENTIMETERS
                                For dEase = 1.5 To 15.0 Step 0.25
                                    cmbCollar.Properties.Items.Add(dEase)
                                Next

                                cmbCollar.Text = RoundNum(udtSetting.CollarWidth * udtGlobal.dUnits).ToString
                        End Select
                End Select
            End If

            If Not cmbCollarBandWidth Is Nothing Then                '"Standing collar nearly as wide as it is high on shirt";standing collar nearly as wide as it is high on jacket
                cmbCollarBandWidth.Properties.Items.Clear()
                Select Case giGarmentType
                    Case 13
                        ' Type 13 always sets the band width to 5 inches and saves it, replacing
                        ' any stored value.
                        udtSetting.CollarBandWidth = 5.0                        'Hits an extreme case
                        Select Case udtGlobal.iUnits
                            Case INCHES
                                ' 19 items: 3 to 12 in half-inch steps. The centimeter list runs
                                ' 7.5 to 30 in steps of 1.5, 16 items.
                                For dEase = 3.0 To 12 Step 0.5
                                    cmbCollarBandWidth.Properties.Items.Add(dEase)
                                Next

                                cmbCollarBandWidth.Text = udtSetting.CollarBandWidth.ToString
                            Case CENTIMETERS
                                For dEase = 7.5 To 30.0 Step 1.5
                                    cmbCollarBandWidth.Properties.Items.Add(dEase)
                                Next

                                cmbCollarBandWidth.Text = RoundNum(udtSetting.CollarBandWidth * udtGlobal.dUnits).ToString
                        End Select
                    Case 14
                        ' Type 14 forces 6 inches. Its list runs 6 to 12 in half steps (13 items),
                        ' or 15 to 30 cm in steps of 1.5 (11 items).
                        udtSetting.CollarBandWidth = 6.0                        'Hits an extreme case
                        Select Case udtGlobal.iUnits
                            Case INCHES
                                For dEase = 6.0 To 12 Step 0.5
                                    cmbCollarBandWidth.Properties.Items.Add(dEase)
                                Next

                                cmbCollarBandWidth.Text = udtSetting.CollarBandWidth.ToString
                            Case CENTIMETERS
                                For dEase = 15.0 To 30.0 Step 1.5
                                    cmbCollarBandWidth.Properties.Items.Add(dEase)
                                Next

                                cmbCollarBandWidth.Text = RoundNum(udtSetting.CollarBandWidth * udtGlobal.dUnits).ToString
                        End Select
                    Case Else
                        Select Case udtGlobal.iUnits
                            Case INCHES
                                ' 13 items: 0.5 to 2 in eighth-inch steps. The centimeter list is
                                ' 1.5, 3 and 4.5.
                                For dEase = 0.5 To 2.0 Step 0.125
                                    cmbCollarBandWidth.Properties.Items.Add(dEase)
                                Next

                                cmbCollarBandWidth.Text = udtSetting.CollarBandWidth.ToString
                            Case CENTIMETERS
                                For dEase = 1.5 To 5.0 Step 1.5
                                    cmbCollarBandWidth.Properties.Items.Add(dEase)
                                Next

                                cmbCollarBandWidth.Text = RoundNum(udtSetting.CollarBandWidth * udtGlobal.dUnits).ToString
                        End Select
                End Select
            End If                        'Startup~ min whn fold over width increase of 0.75             Doesn't much change

            If Not cmbCollarBandHeight Is Nothing Then                        'Height is the cuff like height of the collar in the back and along the top
                cmbCollarBandHeight.Properties.Items.Clear()
                Select Case giGarmentType
                    Case 13
                        ' Type 13 forces a band height of 7 inches. Its list runs 4 to 12 in half
                        ' steps (17 items), or from 10 cm in steps of 1.5 up to 29.5 (14 items).
                        udtSetting.CollarBandHeight = 7.0                        'Hits an extreme case
                        Select Case udtGlobal.iUnits
                            Case INCHES
                                For dEase = 4.0 To 12 Step 0.5
                                    cmbCollarBandHeight.Properties.Items.Add(dEase)
                                Next

                                cmbCollarBandHeight.Text = udtSetting.CollarBandHeight.ToString
                            Case CENTIMETERS
                                For dEase = 10.0 To 30.0 Step 1.5
                                    cmbCollarBandHeight.Properties.Items.Add(dEase)
                                Next

                                cmbCollarBandHeight.Text = RoundNum(udtSetting.CollarBandHeight * udtGlobal.dUnits).ToString
                        End Select
                    Case 14
                        ' Type 14 forces 8 inches. Its list runs 7 to 16 in half steps (19 items),
                        ' or 17.5 to 40 cm in steps of 1.5, ending exactly on 40 (16 items).
                        udtSetting.CollarBandHeight = 8.0                        'Hits an extreme case
                        Select Case udtGlobal.iUnits
                            Case INCHES
                                For dEase = 7.0 To 16 Step 0.5
                                    cmbCollarBandHeight.Properties.Items.Add(dEase)
                                Next

                                cmbCollarBandHeight.Text = udtSetting.CollarBandHeight.ToString
                            Case CENTIMETERS
                                For dEase = 17.5 To 40.0 Step 1.5
                                    cmbCollarBandHeight.Properties.Items.Add(dEase)
                                Next
                                cmbCollarBandHeight.Text = RoundNum(udtSetting.CollarBandHeight * udtGlobal.dUnits).ToString
                        End Select
                    Case Else
                        Select Case udtGlobal.iUnits
                            Case INCHES
                                ' Nine items: 0 to 1 in eighth-inch steps. The centimeter list
                                ' runs 0 to 2.5 in quarter steps, eleven items. The 1 inch top
                                ' matches the ceiling of the cleanup at the start of this routine.
                                For dEase = 0.0 To 1 Step 0.125
                                    cmbCollarBandHeight.Properties.Items.Add(dEase)
                                Next

                                cmbCollarBandHeight.Text = udtSetting.CollarBandHeight.ToString
                            Case CENTIMETERS
                                For dEase = 0.0 To 2.5 Step 0.25
                                    cmbCollarBandHeight.Properties.Items.Add(dEase)
                                Next

                                cmbCollarBandHeight.Text = RoundNum(udtSetting.CollarBandHeight * udtGlobal.dUnits).ToString
                        End Select
                End Select

            End If

            If Not cmbCollarPoints Is Nothing Then                  'Dist from CF to Collar Tip
                cmbCollarPoints.Properties.Items.Clear()
                Select Case udtGlobal.iUnits
                    Case INCHES
                        ' 17 items: 1 to 3 in eighth-inch steps. The centimeter list runs 2.5 to
                        ' 7.5 in quarter steps, 21 items.
                        For dEase = 1.0 To 3 Step 0.125
                            cmbCollarPoints.Properties.Items.Add(dEase)
                        Next

                        cmbCollarPoints.Text = udtSetting.CollarPoint.ToString
                    Case CENTIMETERS
                        For dEase = 2.5 To 7.5 Step 0.25
                            cmbCollarPoints.Properties.Items.Add(dEase)
                        Next

                        cmbCollarPoints.Text = RoundNum(udtSetting.CollarPoint * udtGlobal.dUnits).ToString
                End Select
            End If

            If Not cmbCollarSpread Is Nothing Then                  'Angle between tips is degrees; length between tips is inches
                cmbCollarSpread.Properties.Items.Clear()
                Select Case udtGlobal.iUnits
                    Case INCHES
                        ' 65 items: -4 to 4 in eighth-inch steps.
                        For dEase = -4.0 To 4.0 Step 0.125
                            cmbCollarSpread.Properties.Items.Add(dEase)
                        Next

                        cmbCollarSpread.Text = udtSetting.CollarSpread.ToString
                    Case CENTIMETERS        'In degrees
                        ' 81 items: -10 to 10 in quarter steps. The text is still the stored value
                        ' multiplied by dUnits and rounded.
                        For dEase = -10.0 To 10.0 Step 0.25
                            cmbCollarSpread.Properties.Items.Add(dEase)
                        Next

                        cmbCollarSpread.Text = RoundNum(udtSetting.CollarSpread * udtGlobal.dUnits).ToString
                End Select

            End If
            If Not cmbNotchWidth Is Nothing Then                'Dist from Collar Point to Opposite edge of Collar; Usually largest on double breasted
                cmbNotchWidth.Properties.Items.Clear()
                Select Case udtGlobal.iUnits
                    Case INCHES
                        ' 31 items: 0.25 to 4 in eighth-inch steps. The centimeter list runs 0.5
                        ' to 10 in quarter steps, 39 items.
                        For dEase = 0.25 To 4 Step 0.125
                            cmbNotchWidth.Properties.Items.Add(dEase)
                        Next

                        cmbNotchWidth.Text = udtSetting.NotchWidth.ToString
                    Case CENTIMETERS
                        For dEase = 0.5 To 10.0 Step 0.25
                            cmbNotchWidth.Properties.Items.Add(dEase)
                        Next

                        cmbNotchWidth.Text = RoundNum(udtSetting.NotchWidth * udtGlobal.dUnits).ToString
                End Select
            End If
            If Not cmbNotchDepth Is Nothing Then            'Height from lapel roll to Collar Point
                cmbNotchDepth.Properties.Items.Clear()
                Select Case udtGlobal.iUnits
                    Case INCHES
                        ' 25 items: 1 to 4 in eighth-inch steps. The centimeter list runs 2.5 to
                        ' 10 in quarter steps, 31 items.
                        For dEase = 1 To 4 Step 0.125
                            cmbNotchDepth.Properties.Items.Add(dEase)
                        Next

                        cmbNotchDepth.Text = udtSetting.NotchDepth.ToString
                    Case CENTIMETERS
                        For dEase = 2.5 To 10.0 Step 0.25
                            cmbNotchDepth.Properties.Items.Add(dEase)
                        Next

                        cmbNotchDepth.Text = RoundNum(udtSetting.NotchDepth * udtGlobal.dUnits).ToString
                End Select
            End If

            If Not cmbNotchAngle Is Nothing Then                'Angle between leg and hip
                cmbNotchAngle.Properties.Items.Clear()
                ' An angle, so one list serves both units: 0 to 90 in steps of 5, 19 items, with
                ' the text not converted.
                For dEase = 0.0 To 90.0 Step 5
                    cmbNotchAngle.Properties.Items.Add(dEase)
                Next

                cmbNotchAngle.Text = udtSetting.NotchAngle.ToString
            End If

            If Not cmbLapelWidth Is Nothing Then                    'Overall Lapel Width
                cmbLapelWidth.Properties.Items.Clear()
                Select Case udtGlobal.iUnits
                    Case INCHES
                        ' The lapel width uses the notch width ranges and reads LapelWidth.
                        For dEase = 0.25 To 4 Step 0.125
                            cmbLapelWidth.Properties.Items.Add(dEase)
                        Next

                        cmbLapelWidth.Text = udtSetting.LapelWidth.ToString
                    Case CENTIMETERS
                        For dEase = 0.5 To 10.0 Step 0.25
                            cmbLapelWidth.Properties.Items.Add(dEase)
                        Next

                        cmbLapelWidth.Text = RoundNum(udtSetting.LapelWidth * udtGlobal.dUnits).ToString
                End Select
            End If

            If Not cmbLapelAngle Is Nothing Then                    'Collar; Plays into the roll level along with the Lapel Roll
                cmbLapelAngle.Properties.Items.Clear()
                ' 13 items: -30 to 30 in steps of 5, shown without conversion like the notch
                ' angle.
                For dEase = -30.0 To 30.0 Step 5.0
                    cmbLapelAngle.Properties.Items.Add(dEase)
                Next

                cmbLapelAngle.Text = udtSetting.LapelAngle.ToString
            End If

            If Not cmbNotchPoint Is Nothing Then
                cmbNotchPoint.Properties.Items.Clear()
                Select Case udtGlobal.iUnits
                    Case INCHES
                        ' 31 inch items in eighth steps from 0.25 to 4, or 39 centimeter items in
                        ' quarter steps from 0.5 to 10.
                        For dEase = 0.25 To 4.0 Step 0.125
                            cmbNotchPoint.Properties.Items.Add(dEase)
                        Next

                        cmbNotchPoint.Text = udtSetting.NotchPoint.ToString
                    Case CENTIMETERS
                        For dEase = 0.5 To 10.0 Step 0.25
                            cmbNotchPoint.Properties.Items.Add(dEase)
                        Next

                        cmbNotchPoint.Text = RoundNum(udtSetting.NotchPoint * udtGlobal.dUnits).ToString
                End Select
            End If
            If Not cmbPeakDepth Is Nothing Then                'Distance from Edge to Notch; Basically Lapel Width
                cmbPeakDepth.Properties.Items.Clear()
                Select Case udtGlobal.iUnits
                    Case INCHES
                        ' The peak depth uses the same ranges as the notch point and reads
                        ' PeakDepth.
                        For dEase = 0.25 To 4.0 Step 0.125
                            cmbPeakDepth.Properties.Items.Add(dEase)
                        Next

                        cmbPeakDepth.Text = udtSetting.PeakDepth.ToString
                    Case CENTIMETERS
                        For dEase = 0.5 To 10.0 Step 0.25
                            cmbPeakDepth.Properties.Items.Add(dEase)
                        Next

                        cmbPeakDepth.Text = RoundNum(udtSetting.PeakDepth * udtGlobal.dUnits).ToString
                End Select
            End If
        Catch ex As Exception
            Dim strProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            ' Reported under this routine's name.
            GeneralError(strProcName, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Fills eight pocket style combos: slots 1 to 4 with pocket types and 5 to 8 with flap types.
    ''' It then fills their height and width combos, the lower pocket height, and the pocket
    ''' opening, depth and bag lists. The pocket arrays and these other combos are used without
    ''' Nothing tests, so every slot from 1 to 8 must exist. Any failure goes to GeneralError and
    ''' stops the rest.
    ''' </summary>
    Friend Sub LoadPocketComboBoxes()
        Try
            Dim dEase As Double
            '*************Load containers with different options
            For g As Integer = 1 To 8
                ' All eight slots are cleared first, so neither loop below adds to old items.
                cmbPocket(g).Properties.Items.Clear()               'Clean start
            Next
            For g As Integer = 1 To 4
                'Most general first
                cmbPocket(g).Properties.Items.Add("No Pocket")
                ' These 25 pocket choices are the same list that LoadAccessoriesComboBoxes gives
                ' slot 1.
                cmbPocket(g).Properties.Items.Add("Accordion")
                cmbPocket(g).Properties.Items.Add("Angled")
                cmbPocket(g).Properties.Items.Add("Banded")
                cmbPocket(g).Properties.Items.Add("Baseball")
                cmbPocket(g).Properties.Items.Add("Bellows")
                cmbPocket(g).Properties.Items.Add("Box")
                cmbPocket(g).Properties.Items.Add("Cargo")
                cmbPocket(g).Properties.Items.Add("Chevron")
                cmbPocket(g).Properties.Items.Add("Diamond")
                cmbPocket(g).Properties.Items.Add("Gathered")
                cmbPocket(g).Properties.Items.Add("Gusset")
                cmbPocket(g).Properties.Items.Add("Hoodie")
                cmbPocket(g).Properties.Items.Add("Jeans")
                cmbPocket(g).Properties.Items.Add("Patch")
                cmbPocket(g).Properties.Items.Add("Pleated Horizontal")
                cmbPocket(g).Properties.Items.Add("Pleated Vertical")
                cmbPocket(g).Properties.Items.Add("Pointed")
                cmbPocket(g).Properties.Items.Add("Round")
                cmbPocket(g).Properties.Items.Add("Scalloped")
                cmbPocket(g).Properties.Items.Add("Tab")
                cmbPocket(g).Properties.Items.Add("Tucked")
                cmbPocket(g).Properties.Items.Add("Tulip")
                cmbPocket(g).Properties.Items.Add("Vee Patch")
                cmbPocket(g).Properties.Items.Add("Zip Patch")
            Next
            '****************Flaps
            For g As Integer = 5 To 8
                ' The 14 flap choices for slots 5 to 8 match the flap list that
                ' LoadAccessoriesComboBoxes gives slot 5.
                cmbPocket(g).Properties.Items.Add("No Flap")
                cmbPocket(g).Properties.Items.Add("Angled")
                cmbPocket(g).Properties.Items.Add("Bellows")
                cmbPocket(g).Properties.Items.Add("Chevron")
                cmbPocket(g).Properties.Items.Add("Diamond")
                cmbPocket(g).Properties.Items.Add("Round")
                cmbPocket(g).Properties.Items.Add("Pleated")
                cmbPocket(g).Properties.Items.Add("Pointed")
                cmbPocket(g).Properties.Items.Add("Rectangle")
                cmbPocket(g).Properties.Items.Add("Scalloped")
                cmbPocket(g).Properties.Items.Add("Tab")
                cmbPocket(g).Properties.Items.Add("Triangle")
                cmbPocket(g).Properties.Items.Add("Tucked")
                cmbPocket(g).Properties.Items.Add("Tulip")
            Next
            '****************
            'Set to the default or last used data
            cmbPocket(1).Text = udtStyleText.Pocket1
            ' Each slot's text comes from its own udtStyleText field, one field per slot.
            cmbPocket(2).Text = udtStyleText.Pocket2
            cmbPocket(3).Text = udtStyleText.Pocket3
            cmbPocket(4).Text = udtStyleText.Pocket4
            cmbPocket(5).Text = udtStyleText.Pocket5
            cmbPocket(6).Text = udtStyleText.Pocket6
            cmbPocket(7).Text = udtStyleText.Pocket7
            cmbPocket(8).Text = udtStyleText.Pocket8
            '********************Dimensions
            For g As Integer = 1 To 8
                cmbPocketHeight(g).Properties.Items.Clear()         'Clear Dimension Combos
                cmbPocketWidth(g).Properties.Items.Clear()
            Next
            ' Pocket slots 1 to 4 share one dimension range: 2 to 15 inches in half steps (27
            ' items), or 5 to 36.5 cm in steps of 1.5 (22 items).
            For g As Integer = 1 To 4
                Select Case udtGlobal.iUnits
                    Case INCHES
                        For dEase = 2 To 15 Step 0.5
                            cmbPocketHeight(g).Properties.Items.Add(dEase)
                            cmbPocketWidth(g).Properties.Items.Add(dEase)
                        Next
                    Case CENTIMETERS
                        'If it is initial startup, we cant load this until the parameter files have been read and converted to current units

                        For dEase = 5 To 37.5 Step 1.5
                            cmbPocketHeight(g).Properties.Items.Add(dEase)
                            cmbPocketWidth(g).Properties.Items.Add(dEase)
                        Next
                End Select
                ' All four pocket slots show the same upper pocket height and width. The text is
                ' multiplied by dUnits in both unit modes.
                cmbPocketHeight(g).Text = RoundNum(udtSetting.UPocketHeight * udtGlobal.dUnits).ToString
                cmbPocketWidth(g).Text = RoundNum(udtSetting.UPocketWidth * udtGlobal.dUnits).ToString
            Next
            For g As Integer = 5 To 8
                Select Case udtGlobal.iUnits
                    Case INCHES
                        For dEase = 2 To 15 Step 0.5
                            cmbPocketHeight(g).Properties.Items.Add(dEase)        ' Reuse height list
                            cmbPocketWidth(g).Properties.Items.Add(dEase)        ' Reuse width list
                        Next
                    Case CENTIMETERS
                        For dEase = 5 To 37.5 Step 1.5
                            cmbPocketHeight(g).Properties.Items.Add(dEase)        ' Reuse height list
                            cmbPocketWidth(g).Properties.Items.Add(dEase)        ' Reuse width list
                        Next
                End Select
                ' Every flap slot from 5 to 8 shows UFLapHeight and UFlapWidth.
                cmbPocketHeight(g).Text = RoundNum(udtSetting.UFLapHeight * udtGlobal.dUnits).ToString
                cmbPocketWidth(g).Text = RoundNum(udtSetting.UFlapWidth * udtGlobal.dUnits).ToString

            Next
            '*******************Load Lower pocket height combo with data
            cmbLPocketHeight.Properties.Items.Clear()
            ' The lower pocket height uses the same range as the pocket slots and shows
            ' LPocketHeight.
            Select Case udtGlobal.iUnits
                Case INCHES
                    For dEase = 2 To 15 Step 0.5
                        cmbLPocketHeight.Properties.Items.Add(dEase)      ' Reuse height list
                    Next
                Case CENTIMETERS
                    For dEase = 5 To 37.5 Step 1.5
                        cmbLPocketHeight.Properties.Items.Add(dEase)      ' Reuse height list
                    Next
            End Select
            cmbLPocketHeight.Text = RoundNum(udtSetting.LPocketHeight * udtGlobal.dUnits).ToString

            'Added later into the program, start by clearing out any old values
            cmbPktOpen.Properties.Items.Clear()
            cmbPktDepth.Properties.Items.Clear()
            cmbPktBag.Properties.Items.Clear()
            Select Case udtGlobal.iUnits
                Case INCHES
                    ' The opening runs from 1 inch up to an eighth of the hip plus hip ease, less
                    ' 1. HipCir 40 and HipEase 2 give 4.25, so the list is 1 to 4 in half steps,
                    ' seven items.
                    Dim Max As Double = (udtMeas.HipCir + udtSetting.HipEase) / 8 - 1
                    For dEase = 1.0 To Max Step 0.5
                        cmbPktOpen.Properties.Items.Add(dEase)
                    Next

                    ' Depth starts at a quarter of the whole-inch hip depth and ends half an inch
                    ' short of it. HipDepth 8 gives 2 to 7.5 in quarter steps, 23 items.
                    Max = CInt(udtSetting.HipDepth) / 4
                    For dEase = Max To CInt(udtSetting.HipDepth) - 0.5 Step 0.25
                        cmbPktDepth.Properties.Items.Add(dEase)
                    Next

                    ' Bag depth runs up to the distance from the hip depth to 14 inches. HipDepth
                    ' 8 gives 6, so the list is 1 to 6 in quarter steps, 21 items. A HipDepth of
                    ' 13 or more leaves at most one item.
                    Max = CInt((14.0 - udtSetting.HipDepth))            'Distance from Hip to 14 inches below has a range of 0 to whatever
                    For dEase = 1.0 To Max Step 0.25
                        cmbPktBag.Properties.Items.Add(dEase)
                    Next

                    'Initial input is in inches settings
                    cmbPktOpen.Text = udtSetting.PktOpen.ToString
                    cmbPktDepth.Text = udtSetting.PktDepth.ToString
                    cmbPktBag.Text = udtSetting.BagDepth.ToString

                Case CENTIMETERS
                    ' In centimeters the opening list is a fixed 2.5, 4, 5.5 and 7, not tied to
                    ' the hip.
                    For dEase = 2.5 To 7.5 Step 1.5
                        cmbPktOpen.Properties.Items.Add(dEase)              'Length of openign around the pocket
                    Next

                    ' Depth in centimeters runs from a third of the hip depth up to the hip depth
                    ' less 1 inch, both converted and rounded.
                    Dim Min As Double = RoundNum(udtSetting.HipDepth / 3 * udtGlobal.dUnits)
                    Dim Max As Double = RoundNum((udtSetting.HipDepth - 1) * udtGlobal.dUnits)            'Just less than the hip depth
                    For dEase = Min To Max Step 0.5             'Just less than hip depth
                        cmbPktDepth.Properties.Items.Add(dEase)
                    Next

                    ' Bag depth starts at 3 cm and ends at the converted distance from the hip
                    ' depth to 14 inches.
                    Max = CInt((14 - udtSetting.HipDepth) * udtGlobal.dUnits)                               'Only to 14 inches
                    For dEase = 3.0 To Max Step 0.5
                        cmbPktBag.Properties.Items.Add(dEase)           'Bag depth
                    Next

                    cmbPktOpen.Text = RoundNum(udtSetting.PktOpen * udtGlobal.dUnits).ToString             'Currently in inches
                    cmbPktDepth.Text = RoundNum(udtSetting.PktDepth * udtGlobal.dUnits).ToString
                    cmbPktBag.Text = RoundNum(udtSetting.BagDepth * udtGlobal.dUnits).ToString
            End Select

        Catch ex As Exception
            Dim strProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            ' Reported under this routine's name. Pocket combos after the failing step keep their
            ' old contents.
            GeneralError(strProcName, ex)
        End Try

    End Sub
    ''' <summary>
    ''' Fills the accessory size lists and reloads pocket slot 1 and flap slot 5 with their
    ''' dimensions. The accessory lists have no iUnits branch: every bound and shown value is
    ''' multiplied by dUnits, so the same code serves both units. There is no Try block, and the
    ''' controls are used without Nothing tests.
    ''' </summary>
    Friend Sub LoadAccessoriesComboBoxes()
        '*******************************SEAMS TO ACCESSORIES*******************************
        ' This default comes before LoadSeamsCombo sets its text, so a zero seam is shown as the
        ' 0.5 that is stored.
        If udtSetting.SeamAll = 0.0 Then udtSetting.SeamAll = 0.5

        ' The seam combo is refreshed here too, after the zero default above has been saved.
        Call LoadSeamsCombo()             'Seams are the same everywhere

        Dim dEase As Double
        'We have star inch and max inch sizes which must be changed if units is centimeters
        'If setup files were written in centimeters, we can read them in and then convert any time the units are changed to cms
        'Always have a conversion unit when the other units are chosen.
        'Combo box needs a clean start before loading anything
        cmbOpenHeight.Properties.Items.Clear()

        'Load one at a time
        Dim Min As Double = RoundNum(1 * udtGlobal.dUnits)            'Smallest and largest Height listed
        ' Open height spans 1 to 8 inches multiplied by dUnits, in 0.5 steps. A factor of 1 gives
        ' 15 items; a factor of 2.54 gives RoundNum(2.54) to RoundNum(20.32).
        Dim Max As Double = RoundNum(8 * udtGlobal.dUnits)
        For dEase = Min To Max Step 0.5
            cmbOpenHeight.Properties.Items.Add(dEase)   'Scroll combo
        Next

        cmbOpenHeight.Text = RoundNum(udtAccess.OpenHeight * udtGlobal.dUnits).ToString     'Put Last Setting here

        '********************************************************ACCESSORIES input values
        '********************For Modified Openings
        cmbOpenWidth.Properties.Items.Clear()               'Combo box needs a clean start inserting anything

        ' Open width reuses Min and Max with the same 1 to 8 span.
        Min = RoundNum(1 * udtGlobal.dUnits)            'Smallest and largest Height listed
        Max = RoundNum(8 * udtGlobal.dUnits)
        For dEase = Min To Max Step 0.5
            cmbOpenWidth.Properties.Items.Add(dEase)        'Scroll combo
        Next

        cmbOpenWidth.Text = RoundNum(udtAccess.OpenWidth * udtGlobal.dUnits).ToString
        '********************************************************
        cmbADepth.Properties.Items.Clear()               'Depth
        ' The depth bounds are passed through CInt, and the loop steps by 1 with a Double counter.
        ' A factor of 2.54 gives 3 to 51, 49 items.
        Dim iMin As Integer = CInt(1 * udtGlobal.dUnits)            'Smallest and largest Height listed
        Dim iMax As Integer = CInt(20 * udtGlobal.dUnits)       '? What it is should be based on the screen available space

        For dEase = iMin To iMax                             'Changed to Integer 1/30/11
            cmbADepth.Properties.Items.Add(dEase)       'Scroll combo
        Next

        cmbADepth.Text = CInt(udtAccess.Depth * udtGlobal.dUnits).ToString
        '***************************************************
        cmbADiameter.Properties.Items.Clear()               'Diameter
        ' Diameter uses the same 1 to 20 span as depth.
        iMin = CInt(1 * udtGlobal.dUnits)            'Smallest and largest Height listed
        iMax = CInt(20 * udtGlobal.dUnits)       '? What it is should be based on the screen available space

        For dEase = iMin To iMax                          'Changed to Integer 1/30/11
            cmbADiameter.Properties.Items.Add(dEase)       'Scroll combo
        Next

        cmbADiameter.Text = CInt(udtAccess.Diameter * udtGlobal.dUnits).ToString
        '************************************************
        cmbAHeight.Properties.Items.Clear()               'Height
        ' Height spans 1 to 40 inches multiplied by dUnits, in whole steps.
        iMin = CInt(1 * udtGlobal.dUnits)            'Smallest and largest Height listed
        iMax = CInt(40 * udtGlobal.dUnits)       '? What it is should be based on the screen available space

        For dEase = iMin To iMax
            cmbAHeight.Properties.Items.Add(dEase)       'Scroll combo
        Next

        cmbAHeight.Text = CInt(udtAccess.Height * udtGlobal.dUnits).ToString
        '**************************************************
        cmbAWidth.Properties.Items.Clear()               'Width
        ' Width spans 1 to 30 inches multiplied by dUnits, in whole steps.
        iMin = CInt(1 * udtGlobal.dUnits)            'Smallest and largest Height listed
        iMax = CInt(30 * udtGlobal.dUnits)       '? What it is should be based on the screen available space

        For dEase = iMin To iMax
            cmbAWidth.Properties.Items.Add(dEase)       'Scroll combo
        Next

        cmbAWidth.Text = CInt(udtAccess.Width * udtGlobal.dUnits).ToString
        '****************************************
        cmbACircum.Properties.Items.Clear()               'Circumference
        ' The circumference bounds are passed through CInt into the Double Min and Max, then
        ' stepped by 0.5. A factor of 1 gives 7 to 30, 47 items; a factor of 2.54 gives 18 to 76,
        ' 117 items.
        Min = CInt(7 * udtGlobal.dUnits)            'Smallest and largest Height listed
        Max = CInt(30 * udtGlobal.dUnits)       '? What it is should be based on the screen available space

        For dEase = Min To Max Step 0.5                        'Changed 1/30/11
            cmbACircum.Properties.Items.Add(dEase)       'Scroll combo
        Next

        cmbACircum.Text = CInt(udtAccess.Circum * udtGlobal.dUnits).ToString
        '****************************************************
        cmbALength.Properties.Items.Clear()               'Length of tails on a tie
        ' Tie length spans 5 to 50 inches multiplied by dUnits, in whole steps, which is 46 items
        ' for a factor of 1.
        Min = CInt(5 * udtGlobal.dUnits)            'Smallest and largest tie length
        Max = CInt(50 * udtGlobal.dUnits)       '? What it is should be based on the screen available space

        For dEase = Min To Max                        'Changed 1/30/11
            cmbALength.Properties.Items.Add(dEase)       'Scroll combo
        Next

        cmbALength.Text = CInt(udtAccess.Length * udtGlobal.dUnits).ToString

        '******************POCKET TO ACCESS*********************POCKET

        'The pocket current tab names are not set in any scheme, so just set here
        'Don't want the chest pocket to have a shirt type opening
        cmbPocket(1).Properties.Items.Clear()               'Combo box needs a clean start if value is changed
        ' Only slots 1 and 5 are rebuilt here. The other pocket slots keep whatever
        ' LoadPocketComboBoxes last put in them.
        cmbPocket(5).Properties.Items.Clear()               'Combo box needs a clean start if value is changed
        '**************This is a subset of all pockets
        cmbPocket(1).Properties.Items.Add("No Pocket")
        cmbPocket(1).Properties.Items.Add("Accordion")
        cmbPocket(1).Properties.Items.Add("Angled")
        cmbPocket(1).Properties.Items.Add("Banded")
        cmbPocket(1).Properties.Items.Add("Baseball")
        cmbPocket(1).Properties.Items.Add("Bellows")
        cmbPocket(1).Properties.Items.Add("Box")
        cmbPocket(1).Properties.Items.Add("Cargo")
        cmbPocket(1).Properties.Items.Add("Chevron")
        cmbPocket(1).Properties.Items.Add("Diamond")
        cmbPocket(1).Properties.Items.Add("Gathered")
        cmbPocket(1).Properties.Items.Add("Gusset")
        cmbPocket(1).Properties.Items.Add("Hoodie")
        cmbPocket(1).Properties.Items.Add("Jeans")
        cmbPocket(1).Properties.Items.Add("Patch")
        cmbPocket(1).Properties.Items.Add("Pleated Horizontal")
        cmbPocket(1).Properties.Items.Add("Pleated Vertical")
        cmbPocket(1).Properties.Items.Add("Pointed")
        cmbPocket(1).Properties.Items.Add("Round")
        cmbPocket(1).Properties.Items.Add("Scalloped")
        cmbPocket(1).Properties.Items.Add("Tab")
        cmbPocket(1).Properties.Items.Add("Tucked")
        cmbPocket(1).Properties.Items.Add("Tulip")
        cmbPocket(1).Properties.Items.Add("Vee Patch")
        cmbPocket(1).Properties.Items.Add("Zip Patch")
        '***************This is a subset of all flaps
        cmbPocket(5).Properties.Items.Add("No Flap")
        cmbPocket(5).Properties.Items.Add("Angled")
        cmbPocket(5).Properties.Items.Add("Bellows")
        cmbPocket(5).Properties.Items.Add("Chevron")
        cmbPocket(5).Properties.Items.Add("Diamond")
        cmbPocket(5).Properties.Items.Add("Round")
        cmbPocket(5).Properties.Items.Add("Pleated")
        cmbPocket(5).Properties.Items.Add("Pointed")
        cmbPocket(5).Properties.Items.Add("Rectangle")
        cmbPocket(5).Properties.Items.Add("Scalloped")
        cmbPocket(5).Properties.Items.Add("Tab")
        cmbPocket(5).Properties.Items.Add("Triangle")
        cmbPocket(5).Properties.Items.Add("Tucked")
        cmbPocket(5).Properties.Items.Add("Tulip")

        ' The texts come from udtStyleText, as in LoadPocketComboBoxes.
        cmbPocket(1).Text = udtStyleText.Pocket1          'Last or default loading Pocket1
        cmbPocket(5).Text = udtStyleText.Pocket5          'Last or default loading Pocket5
        'Default or last values and extremes
        dEase = 0
        '***************************************************   This is a very large value at the moment
        cmbPocketHeight(1).Properties.Items.Clear()      'Heights and Widths of the top pocket
        cmbPocketWidth(1).Properties.Items.Clear()       'Pocket container dimensions

        ' Slot 1 gets the same 27 inch items as in LoadPocketComboBoxes. The centimeter list here
        ' runs to 38, one item more (23) than the list there, which ends at 36.5.
        Select Case udtGlobal.iUnits
            Case INCHES
                For dEase = 2 To 15 Step 0.5
                    cmbPocketHeight(1).Properties.Items.Add(dEase)    'First tab is Top
                    cmbPocketWidth(1).Properties.Items.Add(dEase)    'Dimension combos are shared for all pockets
                Next
            Case CENTIMETERS        'Probably not needed
                'If it is initial startup, we cant load this until the parameter files have been read and converted to current units
                For dEase = 5 To 38 Step 1.5
                    cmbPocketHeight(1).Properties.Items.Add(dEase)
                    cmbPocketWidth(1).Properties.Items.Add(dEase)    'Dimension combos are shared for all pockets

                Next
        End Select
        ' Both texts are multiplied by dUnits whichever branch was taken above.
        cmbPocketHeight(1).Text = RoundNum(udtSetting.UPocketHeight * udtGlobal.dUnits).ToString
        cmbPocketWidth(1).Text = RoundNum(udtSetting.UPocketWidth * udtGlobal.dUnits).ToString

        'Flap values
        cmbPocketHeight(5).Properties.Items.Clear()      'Keep in same tab, but use unique set for the flap
        cmbPocketWidth(5).Properties.Items.Clear()
        ' The flap slot gets the same ranges and shows UFLapHeight and UFlapWidth.
        Select Case udtGlobal.iUnits
            Case INCHES
                For dEase = 2 To 15 Step 0.5
                    cmbPocketHeight(5).Properties.Items.Add(dEase)    'Drop down list for flap height is used for second tab
                    cmbPocketWidth(5).Properties.Items.Add(dEase)    'Dimension combos are shared for all pockets
                Next
            Case CENTIMETERS        'Probably not needed
                'If it is initial startup, we cant load this until the parameter files have been read and converted to current units
                For dEase = 5 To 38 Step 1.5
                    cmbPocketHeight(5).Properties.Items.Add(dEase)    'Drop down list for Height to be used for Tab B
                    cmbPocketWidth(5).Properties.Items.Add(dEase)    'Dimension combos are shared for all pockets
                Next
        End Select
        cmbPocketHeight(5).Text = RoundNum(udtSetting.UFLapHeight * udtGlobal.dUnits).ToString
        cmbPocketWidth(5).Text = RoundNum(udtSetting.UFlapWidth * udtGlobal.dUnits).ToString

    End Sub

    ''' <summary>
    ''' Estimates a bust cup adjustment from how far the chest exceeds a band of under-bust plus 4.
    ''' It returns the result through BustAdj and also saves it to udtSetting.BustCupAdj.
    ''' LoadDartComboBoxes calls it with udtSetting.BustCupAdj itself when no style is being loaded.
    ''' </summary>
    Friend Sub DefaultBustCupAdjustment(ByRef BustAdj As Double)
        'At very high sizes, bust adjustments were too small - Fix added
        'One way to add this is to have a rudimentary combination of band and cup size that come up with reasonable adjustmens
        'We cant get that information unless we input it, so lets figure out something to come up with numbers

        Dim CupAdj As Integer
        'Calculate a Direct Bust Cup adjustment currently used and return the value for use in the combo box
        'Start with A cup at 37 bust
        Dim BandSize As Double = udtMeas.UnderBust + 4
        ' CInt rounds the difference, with halves going to even. UnderBust 32 gives a band of 36,
        ' and ChestCir 38.5 then gives CInt(2.5) = 2.
        CupAdj = CInt(udtMeas.ChestCir - BandSize)           'A Cup
        'After that each size larger increases by 3/4 inch overall, or 3/8" per side
        Select Case CupAdj
            ' Differences from -1 to 2 use fixed values. Anything else, including differences
            ' below -1, goes to the formula.
            Case -1                         'AA
                BustAdj = -0.375
            Case 0                          'A
                BustAdj = -0.25              'was 0.1875
            Case 1                          'B
                BustAdj = -0.1875             'was -0.125
            Case 2                          'C
                BustAdj = 0                 'was 0.0625
            Case Else
                ' Each step past 2 adds 0.1875. A difference of 4 gives 0.375 and 6 gives 0.75,
                ' while a difference of -2 gives -0.75.
                BustAdj = (CupAdj - 2) * 0.375 / 2           'Start with the C
        End Select
        ' The value is saved here as well as being passed back to the caller through BustAdj.
        udtSetting.BustCupAdj = BustAdj
    End Sub

End Module
