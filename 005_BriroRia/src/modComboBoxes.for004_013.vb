' modComboBoxes routines of modComboBoxes.vb that 004, 013 also compile each (linked).
Imports System.Math
Imports System.Reflection
Imports DevExpress.XtraEditors

Partial Module modComboBoxes

    ''' <summary>
    ''' This loader runs every sub-loader and fixes two sleeve settings. It then fills the pant
    ''' length, total length and foot length lists. Each block is skipped on its own when its
    ''' control is Nothing.
    ''' </summary>
    Friend Sub LoadInfantComboBoxes()
        Try 'load the combo boxes
            LoadSeamsCombo()
            LoadEaseComboBoxes()
            LoadNecklineComboBoxes()
            LoadSleeveComboBoxes()
            LoadCollarComboBoxes()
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
            LoadStretchComboBoxes()
            ' These two values are set after the sub-loaders have run, so any sub-loader that
            ' reads them gets the previous values. LoadToddlerComboBoxes sets them before its
            ' sub-loaders.
            udtSetting.SleeveGathers = 2
            udtSetting.SleeveHemWidth = 1
            If cmbPantLength IsNot Nothing Then
                ' This is the same hip-based minimum as the jumpsuit pant list, and it is not used
                ' by the other lists below.
                Dim lBasicLength As Double = (udtMeas.HipCir + udtSetting.HipEase) / 4 * gdFCrotch
                cmbPantLength.Properties.Items.Clear()
                Dim i As Double
                Select Case udtGlobal.iUnits
                    Case 0
                        Dim lMin As Double = CInt(lBasicLength)
                        Dim lMax As Double = giInseam + 4
                        For i = lMin To lMax
                            cmbPantLength.Properties.Items.Add(i)
                        Next
                        cmbPantLength.Text = udtSetting.PantsFinLength.ToString
                    Case 1
                        Dim lMin As Double = CInt(lBasicLength * udtGlobal.dUnits)
                        Dim lMax As Double = CInt((giInseam + 4) * udtGlobal.dUnits)
                        For i = lMin To lMax Step 3
                            cmbPantLength.Properties.Items.Add(Round(i, udtGlobal.RoundUnits))
                        Next
                        cmbPantLength.Text = CInt(udtSetting.PantsFinLength * udtGlobal.dUnits).ToString
                End Select
            End If
            If cmbLength IsNot Nothing Then
                cmbLength.Properties.Items.Clear()
                Dim i As Double
                Select Case udtGlobal.iUnits
                    Case 0
                        ' The total length list runs from Cb to Cb plus the side seam. With Cb
                        ' 10.4 and gdSideseam 12.7, min is 10 and max is CInt(10 + 12.7) = 23,
                        ' which is 14 entries.
                        Dim lMin As Double = CInt(udtMeas.Cb)
                        Dim lMax As Double = CInt(CInt(udtMeas.Cb) + gdSideseam)
                        For i = lMin To lMax
                            cmbLength.Properties.Items.Add(i)
                        Next
                        cmbLength.Text = CInt(udtMeas.Cb + udtSetting.FinLength).ToString
                    Case 1
                        Dim lMin As Double = CInt(udtMeas.Cb * udtGlobal.dUnits)
                        Dim lMax As Double = CInt((udtMeas.Cb + gdSideseam) * udtGlobal.dUnits)
                        ' In unit mode 1 this list steps by 1, not by 3 as the pant list does.
                        ' With the numbers above and dUnits 2 it runs from CInt(20.8) = 21 to
                        ' CInt(46.2) = 46, which is 26 entries.
                        For i = lMin To lMax
                            cmbLength.Properties.Items.Add(Round(i, udtGlobal.RoundUnits))
                        Next
                        cmbLength.Text = CInt((udtMeas.Cb + udtSetting.FinLength) * udtGlobal.dUnits).ToString
                End Select
            End If
            If cmbFootLength IsNot Nothing Then
                cmbFootLength.Properties.Items.Clear()
                ' FootLength is reset to 5 on every load, replacing any earlier value, before the
                ' text is built from it.
                udtSetting.FootLength = 5
                Dim i As Double
                Select Case udtGlobal.iUnits
                    Case 0
                        ' These bounds are fixed and do not depend on any measurement.
                        For i = 2 To 10 'leave it here
                            cmbFootLength.Properties.Items.Add(i)
                        Next
                        cmbFootLength.Text = udtSetting.FootLength.ToString
                    Case 1
                        ' Mode 1 gives 5, 8, 11, 14, 17, 20, 23 and stops because the next step,
                        ' 26, passes 25. That is seven entries.
                        For i = 5 To 25 Step 3 'leave it here
                            cmbFootLength.Properties.Items.Add(Round(i, udtGlobal.RoundUnits))
                        Next
                        cmbFootLength.Text = CInt(udtSetting.FootLength * udtGlobal.dUnits).ToString
                End Select
            End If
        Catch ex As Exception
            ' The failing method's name is passed to GeneralErrorNoDialog, and none of the steps
            ' after the failure run.
            Dim name As String = MethodBase.GetCurrentMethod().Name
            GeneralErrorNoDialog(name, ex)
        End Try
    End Sub

    ''' <summary>
    ''' This has the same blocks as the infant loader plus a skirt length list. The waist fit, pant
    ''' length and crotch cut defaults are seeded first, and the sleeve values are set before the
    ''' sub-loaders run.
    ''' </summary>
    Friend Sub LoadToddlerComboBoxes()
        Try 'load the combo boxes
            ' These are seeded in udtDefault only, and this method itself checks no buttons with
            ' them.
            If udtDefault.WaistFit = 0 Then udtDefault.WaistFit = 3
            If udtDefault.PantLengthOption = 0 Then udtDefault.PantLengthOption = 5
            If udtDefault.PantCrotchCut = 0 Then udtDefault.PantCrotchCut = 1
            udtSetting.SleeveGathers = 2
            udtSetting.SleeveHemWidth = 1
            LoadSeamsCombo()
            LoadEaseComboBoxes()
            LoadNecklineComboBoxes()
            LoadSleeveComboBoxes()
            LoadCollarComboBoxes()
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
            LoadStretchComboBoxes()
            If cmbPantLength IsNot Nothing Then
                Dim lBasicLength As Double = (udtMeas.HipCir + udtSetting.HipEase) / 4 * gdFCrotch
                cmbPantLength.Properties.Items.Clear()
                Dim i As Double
                Select Case udtGlobal.iUnits
                    Case 0
                        Dim lMin As Double = CInt(lBasicLength)
                        Dim lMax As Double = giInseam + 4
                        For i = lMin To lMax
                            cmbPantLength.Properties.Items.Add(i)
                        Next
                        cmbPantLength.Text = udtSetting.PantsFinLength.ToString
                    Case 1
                        Dim lMin As Double = CInt(lBasicLength * udtGlobal.dUnits)
                        Dim lMax As Double = CInt((giInseam + 4) * udtGlobal.dUnits)
                        For i = lMin To lMax Step 3
                            cmbPantLength.Properties.Items.Add(Round(i, udtGlobal.RoundUnits))
                        Next
                        cmbPantLength.Text = CInt(udtSetting.PantsFinLength * udtGlobal.dUnits).ToString
                End Select
            End If
            If cmbSkirtLength IsNot Nothing Then
                cmbSkirtLength.Properties.Items.Clear()
                Dim i As Double
                Select Case udtGlobal.iUnits
                    Case 0
                        ' The bottom of the skirt list depends on the unit mode: a third of
                        ' KneeDepth in mode 0, and KneeDepth - 5 scaled by dUnits in mode 1. The
                        ' top is the side seam plus 4 in both modes. E.g. KneeDepth 15 and
                        ' gdSideseam 12.7 give 5 to 17 in mode 0.
                        Dim lMin As Double = CInt(udtSetting.KneeDepth / 3)
                        Dim lMax As Double = CInt(gdSideseam + 4)
                        For i = lMin To lMax
                            cmbSkirtLength.Properties.Items.Add(i)
                        Next
                        ' The text comes from SkirtFinLength, not FinLength, and is shown
                        ' unrounded in mode 0.
                        cmbSkirtLength.Text = udtSetting.SkirtFinLength.ToString 'set the text equal to the measurement if it doesn't exist in the list otherwise
                    Case 1
                        Dim lMin As Double = CInt((udtSetting.KneeDepth - 5) * udtGlobal.dUnits)
                        Dim lMax As Double = CInt((gdSideseam + 4) * udtGlobal.dUnits)
                        For i = lMin To lMax Step 3
                            cmbSkirtLength.Properties.Items.Add(Round(i, udtGlobal.RoundUnits))
                        Next
                        cmbSkirtLength.Text = CInt(udtSetting.SkirtFinLength * udtGlobal.dUnits).ToString 'set the text equal to the measurement if it doesn't exist in the list otherwise
                End Select
            End If
            If cmbLength IsNot Nothing Then
                cmbLength.Properties.Items.Clear()
                Dim i As Double
                Select Case udtGlobal.iUnits
                    Case 0
                        ' This is the same Cb-based total length list as in the infant loader. It
                        ' is filled after the skirt list, but neither depends on the other.
                        Dim lMin As Double = CInt(udtMeas.Cb)
                        Dim lMax As Double = CInt(CInt(udtMeas.Cb) + gdSideseam)
                        For i = lMin To lMax
                            cmbLength.Properties.Items.Add(i)
                        Next
                        cmbLength.Text = CInt(udtMeas.Cb + udtSetting.FinLength).ToString
                    Case 1
                        Dim lMin As Double = CInt((udtMeas.Cb) * udtGlobal.dUnits)
                        Dim lMax As Double = CInt((udtMeas.Cb + gdSideseam) * udtGlobal.dUnits)
                        For i = lMin To lMax
                            cmbLength.Properties.Items.Add(Round(i, udtGlobal.RoundUnits))
                        Next
                        cmbLength.Text = CInt((udtMeas.Cb + udtSetting.FinLength) * udtGlobal.dUnits).ToString
                End Select
            End If
            If cmbFootLength IsNot Nothing Then
                cmbFootLength.Properties.Items.Clear()
                ' As in the infant loader, FootLength is forced to 5 here, so any value stored
                ' before this call is replaced.
                udtSetting.FootLength = 5
                Dim i As Double
                Select Case udtGlobal.iUnits
                    Case 0
                        For i = 2 To 10 'leave it here
                            cmbFootLength.Properties.Items.Add(i)
                        Next
                        cmbFootLength.Text = udtSetting.FootLength.ToString
                    Case 1
                        ' The counters are whole numbers, so Round leaves each value unchanged,
                        ' and the list is 5 to 23 in steps of 3.
                        For i = 5 To 25 Step 3 'leave it here
                            cmbFootLength.Properties.Items.Add(Round(i, udtGlobal.RoundUnits))
                        Next
                        cmbFootLength.Text = CInt(udtSetting.FootLength * udtGlobal.dUnits).ToString
                End Select
            End If
        Catch ex As Exception
            Dim name As String = MethodBase.GetCurrentMethod().Name
            GeneralErrorNoDialog(name, ex)
        End Try
    End Sub

End Module
