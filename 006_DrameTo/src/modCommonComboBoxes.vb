' Fills the measurement-entry combo boxes on the pattern form with pick lists in the active
' measurement unit, then shows the current setting in each box. Each Load routine clears a box,
' picks a range by udtGlobal.iUnits (and, for some dart boxes, by udtGlobal.ProgramFlag), adds
' evenly spaced values, and writes the stored setting into Text. In inch mode the stored setting
' is shown as it is; in CM mode it is scaled by udtGlobal.dUnits and passed through RoundNum. Some
' ranges depend on body values such as udtMeas.WaistCir, gdCrotchDepth, gdFrontChest and
' udtSetting.HipDepth, so those must be set before the matching Load routine runs.
' LoadDartComboBoxes may first recompute udtSetting.BustCupAdj through DefaultBustCupAdjustment,
' so that value must be computed before the bust cup box's Text is written.
#Region " Imports "

Imports DevExpress
Imports DevExpress.XtraEditors
Imports PLUSManaged

#End Region

#Region " modComboBoxes "

''' <summary>
''' The input boxes that allow for user entry of style elements are combo boxes with a set list
''' of options that the user can select or type into and the program can change depending on the
''' type of measurements being used. This module allows that access.
''' </summary>

Module modCommonComboBoxes

#Region " Seam Combo Boxes "

    ''' <summary>
    ''' Loads the seam width combo box with available options.
    ''' </summary>
    Friend Sub LoadSeamsCombo()

        Dim i As Double
        ' Clearing first lets this routine run again, for example after the unit changes, without
        ' stacking a second copy of the list onto the first.
        cmbSeams.Properties.Items.Clear()

        ' Only INCH and CM have a case, and there is no Case Else. Any other unit value leaves the
        ' box cleared and empty, with its Text unchanged from before.
        Select Case udtGlobal.iUnits
            Case enumMeasUnits.INCH
                ' The loop control and step are Doubles, and 0.125 is an exact binary fraction, so
                ' the sum reaches 1.25 exactly and the end value is included: 0, 0.125, … 1.25, 11
                ' items in all.
                For i = 0 To 1.25 Step 0.125
                    cmbSeams.Properties.Items.Add(i)
                Next
                ' The box accepts typed text, so Text need not match a list item. A SeamAll of 0.3
                ' would show 0.3 even though the inch list steps by 0.125.
                cmbSeams.Text = udtSetting.SeamAll.ToString
            Case enumMeasUnits.CM
                ' In CM mode nine fixed values are added as strings from ToString rather than as
                ' Doubles, so their text follows the current culture's number format.
                cmbSeams.Properties.Items.Add(0.ToString)
                cmbSeams.Properties.Items.Add(0.3.ToString)
                cmbSeams.Properties.Items.Add(0.6.ToString)
                cmbSeams.Properties.Items.Add(1.ToString)
                cmbSeams.Properties.Items.Add(1.3.ToString)
                cmbSeams.Properties.Items.Add(1.6.ToString)
                cmbSeams.Properties.Items.Add(2.ToString)
                cmbSeams.Properties.Items.Add(2.3.ToString)
                cmbSeams.Properties.Items.Add(3.ToString)
                ' Unlike every other CM box in this module, the seam width is converted with
                ' ConvertINCM instead of RoundNum(value * udtGlobal.dUnits).
                cmbSeams.Text = ConvertINCM(udtSetting.SeamAll).ToString
        End Select

    End Sub

#End Region

#Region " Ease Combo Boxes "

    ''' <summary>
    ''' Loads all the ease related combo boxes that are present on the program's form.
    ''' </summary>
    Friend Sub LoadEaseComboBoxes()

        ' The single sSize counter is reused for every box below. Each block resets it to its own
        ' start value before looping, so the order of the blocks does not matter.
        Dim sSize As Double

        ' Any exception inside this Try stops the remaining boxes from loading. Boxes filled
        ' before the failure keep their lists, and the error is passed to GeneralError instead of
        ' reaching the caller.
        Try
            'Load cmbChestEase combo box.
            If Not cmbChestEase Is Nothing Then
                cmbChestEase.Properties.Items.Clear()
                ' Each ease box follows the same shape. Inch mode adds a fixed inch range and
                ' shows the stored setting unchanged; CM mode adds a wider range and shows the
                ' setting multiplied by udtGlobal.dUnits and passed through RoundNum.
                Select Case udtGlobal.iUnits
                    Case enumMeasUnits.INCH
                        sSize = 0
                        ' Do While tests before adding, so the start value is added and the loop
                        ' stops once the step passes the bound. With 0.5 steps this gives 0, 0.5,
                        ' … 3, which is 7 items.
                        Do While sSize <= 3
                            cmbChestEase.Properties.Items.Add(sSize)
                            sSize = sSize + 0.5
                        Loop
                        cmbChestEase.Text = udtSetting.ChestEase.ToString
                    Case enumMeasUnits.CM
                        sSize = 0
                        ' CM chest ease steps by 1.5: 0, 1.5, 3, 4.5, 6, 7.5. Since 1.5 is exact
                        ' in binary, 7.5 is reached exactly and included, giving 6 items.
                        Do While sSize <= 7.5
                            cmbChestEase.Properties.Items.Add(sSize)
                            sSize = sSize + 1.5
                        Loop
                        ' The stored chest ease is scaled to centimetres only for display. The
                        ' list above is built directly in centimetres rather than converted from
                        ' the inch list.
                        cmbChestEase.Text = RoundNum(udtSetting.ChestEase * udtGlobal.dUnits).ToString
                End Select
            End If
            '
            'Load cmbWaistEase combo box.
            If Not cmbWaistEase Is Nothing Then
                cmbWaistEase.Properties.Items.Clear()
                Select Case udtGlobal.iUnits
                    Case enumMeasUnits.INCH
                        sSize = 0
                        ' Waist ease in inches runs 0 to 1 in quarter steps, which is 5 items.
                        Do While sSize <= 1
                            cmbWaistEase.Properties.Items.Add(sSize)
                            sSize = sSize + 0.25
                        Loop
                        cmbWaistEase.Text = udtSetting.WaistEase.ToString
                    Case enumMeasUnits.CM
                        sSize = 0
                        ' In centimetres the waist ease runs 0 to 2.5 in half steps, which is 6
                        ' items.
                        Do While sSize <= 2.5
                            cmbWaistEase.Properties.Items.Add(sSize)
                            sSize = sSize + 0.5
                        Loop
                        cmbWaistEase.Text = RoundNum(udtSetting.WaistEase * udtGlobal.dUnits).ToString
                End Select
            End If
            '
            'Load cmbHipEase combo box.
            If Not cmbHipEase Is Nothing Then
                cmbHipEase.Properties.Items.Clear()
                Select Case udtGlobal.iUnits
                    Case enumMeasUnits.INCH
                        sSize = 0
                        ' Hip ease in inches runs 0 to 6 in half steps, which is 13 items.
                        Do While sSize <= 6
                            cmbHipEase.Properties.Items.Add(sSize)
                            sSize = sSize + 0.5
                        Loop
                        cmbHipEase.Text = udtSetting.HipEase.ToString
                    Case enumMeasUnits.CM
                        sSize = 0
                        ' In centimetres the hip ease steps by 1.5 from 0 and reaches 15 exactly,
                        ' giving 11 items.
                        Do While sSize <= 15
                            cmbHipEase.Properties.Items.Add(sSize)
                            sSize = sSize + 1.5
                        Loop
                        cmbHipEase.Text = RoundNum(udtSetting.HipEase * udtGlobal.dUnits).ToString
                End Select
            End If
            'Load cmbCrotchEase combo box.
            If Not cmbCrotchEase Is Nothing Then
                cmbCrotchEase.Properties.Items.Clear()
                Select Case udtGlobal.iUnits
                    Case enumMeasUnits.INCH
                        sSize = 0
                        ' Crotch ease in inches runs 0 to 2 by 0.25, which is 9 items.
                        Do While sSize <= 2
                            cmbCrotchEase.Properties.Items.Add(sSize)
                            sSize = sSize + 0.25
                        Loop
                        cmbCrotchEase.Text = udtSetting.CrotchEase.ToString
                    Case enumMeasUnits.CM
                        sSize = 0
                        ' In centimetres the crotch ease runs 0 to 5 by 0.5, which is 11 items.
                        Do While sSize <= 5
                            cmbCrotchEase.Properties.Items.Add(sSize)
                            sSize = sSize + 0.5
                        Loop
                        cmbCrotchEase.Text = RoundNum(udtSetting.CrotchEase * udtGlobal.dUnits).ToString
                End Select
            End If

        Catch e As Exception
            ' GetCurrentMethod.Name returns this routine's own name, so the report passed to
            ' GeneralError names LoadEaseComboBoxes without a hard-coded string.
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod.Name
            GeneralError(sProcName, e)
        End Try

    End Sub

#End Region

#Region " Lower Combo Boxes "

    ''' <summary>
    ''' Loads all of the combo boxes in the group box of the same name.
    ''' </summary>
    Friend Sub LoadLowerComboBoxes()

        Dim sSize As Double
        ' cWaistCir walks the low-waist range separately from sSize because its bounds come from
        ' the client's waist measurement, not from a fixed offset.
        Dim cWaistCir As Double

        Try
            'Load cmbPantHemMove combo box.
            If Not cmbPantHemMove Is Nothing Then
                cmbPantHemMove.Properties.Items.Clear()
                Select Case udtGlobal.iUnits
                    Case enumMeasUnits.INCH
                        sSize = -2
                        ' Pant hem move is a signed offset. In inches it runs −2 to 2 by 0.25,
                        ' which is 17 items with 0 in the middle.
                        Do While sSize <= 2
                            cmbPantHemMove.Properties.Items.Add(sSize)
                            sSize = sSize + 0.25
                        Loop
                        cmbPantHemMove.Text = udtSetting.PantHemMove.ToString
                    Case enumMeasUnits.CM
                        sSize = -5
                        Do While sSize <= 5
                            ' Math.Round to one decimal is applied to the −5 … 5 half steps (21
                            ' items). These values are already exact in binary, so the rounding
                            ' leaves them unchanged.
                            cmbPantHemMove.Properties.Items.Add(Math.Round(sSize, 1))
                            sSize = sSize + 0.5
                        Loop
                        cmbPantHemMove.Text = RoundNum(udtSetting.PantHemMove * udtGlobal.dUnits).ToString
                End Select
            End If
            '
            'Load cmbLowWaist combo box.
            If Not cmbLowWaist Is Nothing Then
                cmbLowWaist.Properties.Items.Clear()
                Select Case udtGlobal.iUnits
                    Case enumMeasUnits.INCH
                        ' The low waist list is centred on the waist measurement. With
                        ' udtMeas.WaistCir of 30 it runs 20 to 40 in quarter steps, which is 81
                        ' items.
                        cWaistCir = udtMeas.WaistCir - 10
                        ' The upper bound is computed once before the loop, so the loop compares
                        ' against a fixed value while cWaistCir grows.
                        Dim waistLimit As Double = udtMeas.WaistCir + 10
                        Do While cWaistCir <= waistLimit
                            cmbLowWaist.Properties.Items.Add(cWaistCir)
                            cWaistCir = cWaistCir + 0.25
                        Loop
                        cmbLowWaist.Text = udtSetting.LowWaist.ToString
                    Case enumMeasUnits.CM
                        ' In CM mode both ends are scaled and passed through RoundNum before
                        ' looping. Items are the rounded start plus multiples of 0.5, so they
                        ' carry whatever fraction the rounded start has.
                        cWaistCir = RoundNum((udtMeas.WaistCir - 10) * udtGlobal.dUnits)
                        Dim waistLimit As Double = RoundNum((udtMeas.WaistCir + 10) * udtGlobal.dUnits)
                        Do While cWaistCir <= waistLimit
                            cmbLowWaist.Properties.Items.Add(cWaistCir)
                            cWaistCir = cWaistCir + 0.5
                        Loop
                        ' Text shows the stored low waist setting scaled to centimetres. It can
                        ' differ from every list item when the rounded start is not on a
                        ' half-centimetre.
                        cmbLowWaist.Text = RoundNum(udtSetting.LowWaist * udtGlobal.dUnits).ToString
                End Select
            End If
            '
            'Load cmbHipShape combo box.
            If Not cmbHipShape Is Nothing Then
                cmbHipShape.Properties.Items.Clear()
                Select Case udtGlobal.iUnits
                    Case enumMeasUnits.INCH
                        sSize = 0
                        ' Hip shape in inches runs 0 to 10 by 0.25, which is 41 items.
                        Do While sSize <= 10
                            cmbHipShape.Properties.Items.Add(sSize)
                            sSize = sSize + 0.25
                        Loop
                        cmbHipShape.Text = udtSetting.HipShape.ToString
                    Case enumMeasUnits.CM
                        sSize = 0
                        ' In centimetres hip shape runs 0 to 25 by 0.5, which is 51 items.
                        Do While sSize <= 25
                            cmbHipShape.Properties.Items.Add(sSize)
                            sSize = sSize + 0.5
                        Loop
                        cmbHipShape.Text = RoundNum(udtSetting.HipShape * udtGlobal.dUnits).ToString
                End Select
            End If
            '
            'Load cmbSsMove combo box.
            If Not cmbSsMove Is Nothing Then
                cmbSsMove.Properties.Items.Clear()
                Select Case udtGlobal.iUnits
                    Case enumMeasUnits.INCH
                        sSize = -2
                        ' Side seam move in inches runs −2 to 2 in eighth steps, which is 33
                        ' items.
                        Do While sSize <= 2
                            cmbSsMove.Properties.Items.Add(sSize)
                            sSize = sSize + 0.125
                        Loop
                        cmbSsMove.Text = udtSetting.SSMove.ToString
                    Case enumMeasUnits.CM
                        sSize = -5
                        ' In centimetres it runs −5 to 5 by 0.25, which is 41 items.
                        Do While sSize <= 5
                            cmbSsMove.Properties.Items.Add(sSize)
                            sSize = sSize + 0.25
                        Loop
                        cmbSsMove.Text = RoundNum(udtSetting.SSMove * udtGlobal.dUnits).ToString
                End Select
            End If
            '
            'Load cmbCfDrop combo box.
            If Not cmbCfDrop Is Nothing Then
                cmbCfDrop.Properties.Items.Clear()
                Select Case udtGlobal.iUnits
                    Case enumMeasUnits.INCH
                        sSize = -3
                        ' The top of the drop list is two thirds of gdCrotchDepth. With
                        ' gdCrotchDepth of 10.5 the limit is 7 and the list runs −3 to 7 by 0.25,
                        ' 41 items. A limit below −3 leaves the list empty.
                        Dim cfDropLimit As Double = gdCrotchDepth / 1.5
                        Do While sSize <= cfDropLimit
                            cmbCfDrop.Properties.Items.Add(sSize)
                            sSize = sSize + 0.25
                        Loop
                        cmbCfDrop.Text = udtSetting.CfDrop.ToString
                    Case enumMeasUnits.CM
                        sSize = -7
                        ' In CM mode the same two-thirds limit is scaled and rounded, while the
                        ' start is a fixed −7 and the step is 0.5.
                        Dim cfDropLimit As Double = RoundNum(gdCrotchDepth / 1.5 * udtGlobal.dUnits)
                        Do While sSize <= cfDropLimit
                            cmbCfDrop.Properties.Items.Add(sSize)
                            sSize = sSize + 0.5
                        Loop
                        cmbCfDrop.Text = RoundNum(udtSetting.CfDrop * udtGlobal.dUnits).ToString
                End Select
            End If
            '
            'Load cmbCbDrop combo box.
            If Not cmbCbDrop Is Nothing Then
                cmbCbDrop.Properties.Items.Clear()
                Select Case udtGlobal.iUnits
                    Case enumMeasUnits.INCH
                        sSize = -3
                        ' Centre-back drop uses exactly the same range rule as the centre-front
                        ' drop above: −3 up to gdCrotchDepth / 1.5 in inches.
                        Dim cbDropLimit As Double = gdCrotchDepth / 1.5
                        Do While sSize <= cbDropLimit
                            cmbCbDrop.Properties.Items.Add(sSize)
                            sSize = sSize + 0.25
                        Loop
                        cmbCbDrop.Text = udtSetting.CbDrop.ToString
                    Case enumMeasUnits.CM
                        sSize = -7
                        ' The CM limit here is the same scaled and rounded two-thirds of
                        ' gdCrotchDepth as in the front drop box.
                        Dim cbDropLimit As Double = RoundNum(gdCrotchDepth / 1.5 * udtGlobal.dUnits)
                        Do While sSize <= cbDropLimit
                            cmbCbDrop.Properties.Items.Add(sSize)
                            sSize = sSize + 0.5
                        Loop
                        cmbCbDrop.Text = RoundNum(udtSetting.CbDrop * udtGlobal.dUnits).ToString
                End Select
            End If
            '
            'Load cmbSsDrop combo box.
            If Not cmbSsDrop Is Nothing Then
                cmbSsDrop.Properties.Items.Clear()
                Select Case udtGlobal.iUnits
                    Case enumMeasUnits.INCH
                        sSize = -3
                        ' Side seam drop shares the same gdCrotchDepth-based limit, so all three
                        ' drop boxes change together when the crotch depth changes.
                        Dim ssDropLimit As Double = gdCrotchDepth / 1.5
                        Do While sSize <= ssDropLimit
                            cmbSsDrop.Properties.Items.Add(sSize)
                            sSize = sSize + 0.25
                        Loop
                        cmbSsDrop.Text = udtSetting.SsDrop.ToString
                    Case enumMeasUnits.CM
                        sSize = -7
                        Dim ssDropLimit As Double = RoundNum(gdCrotchDepth / 1.5 * udtGlobal.dUnits)
                        Do While sSize <= ssDropLimit
                            cmbSsDrop.Properties.Items.Add(sSize)
                            sSize = sSize + 0.5
                        Loop
                        cmbSsDrop.Text = RoundNum(udtSetting.SsDrop * udtGlobal.dUnits).ToString
                End Select
            End If

        Catch e As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod.Name
            ' Errors are reported under this routine's own name, and any boxes after the failing
            ' one stay as they were.
            GeneralError(sProcName, e)
        End Try

    End Sub

#End Region

#Region " Upper Combo Boxes "

    ''' <summary>
    ''' Loads all the upper body combo boxes.
    ''' </summary>
    Friend Sub LoadUpperComboBoxes()

        Dim sSize As Double

        Try
            ' The option-button array is indexed by the stored cup shape. An index outside the
            ' array raises an exception that the Catch below reports, and none of the upper boxes
            ' then get loaded.
            If Not BraCupShapeBtns(udtStyle.BraCupShape) Is Nothing Then
                ' Only the stored shape's button is set here. Any unchecking of the other buttons
                ' is left to the controls themselves.
                BraCupShapeBtns(udtStyle.BraCupShape).Checked = True
            End If
            '
            'Load cmbArmhole combo box.
            If Not cmbArmhole Is Nothing Then
                cmbArmhole.Properties.Items.Clear()
                Select Case udtGlobal.iUnits
                    Case enumMeasUnits.INCH
                        sSize = -2
                        ' Armhole adjustment in inches runs −2 to 4 by 0.25, which is 25 items and
                        ' lopsided towards lowering.
                        Do While sSize <= 4
                            cmbArmhole.Properties.Items.Add(sSize)
                            sSize = sSize + 0.25
                        Loop
                        cmbArmhole.Text = udtSetting.ArmDropSetting.ToString
                    Case enumMeasUnits.CM
                        cmbArmhole.Properties.Items.Clear()
                        sSize = -5
                        ' In centimetres the armhole runs −5 to 10 by 0.5, which is 31 items.
                        Do While sSize <= 10
                            cmbArmhole.Properties.Items.Add(sSize)
                            sSize = sSize + 0.5
                        Loop
                        cmbArmhole.Text = RoundNum(udtSetting.ArmDropSetting * udtGlobal.dUnits).ToString
                End Select
            End If
            '
            'Load cmbSideArmPoint combo box.
            If Not cmbSideArmPoint Is Nothing Then
                cmbSideArmPoint.Properties.Items.Clear()
                Select Case udtGlobal.iUnits
                    Case enumMeasUnits.INCH
                        sSize = -2
                        ' Side arm point in inches runs −2 to 2 by 0.25, which is 17 items.
                        Do While sSize <= 2
                            cmbSideArmPoint.Properties.Items.Add(sSize)
                            sSize = sSize + 0.25
                        Loop
                        cmbSideArmPoint.Text = udtSetting.SideArmPoint.ToString
                    Case enumMeasUnits.CM
                        sSize = -5
                        ' In centimetres it runs −5 to 5 by 0.5, which is 21 items.
                        Do While sSize <= 5
                            cmbSideArmPoint.Properties.Items.Add(sSize)
                            sSize = sSize + 0.5
                        Loop
                        cmbSideArmPoint.Text = RoundNum(udtSetting.SideArmPoint * udtGlobal.dUnits).ToString
                End Select
            End If
            '
            'Load cmbSideWaistPoint combo box.
            If Not cmbSideWaistPoint Is Nothing Then
                cmbSideWaistPoint.Properties.Items.Clear()
                Select Case udtGlobal.iUnits
                    Case enumMeasUnits.INCH
                        sSize = -1
                        ' Side waist point in inches runs −1 to 1 by 0.25, which is 9 items.
                        Do While sSize <= 1
                            cmbSideWaistPoint.Properties.Items.Add(sSize)
                            sSize = sSize + 0.25
                        Loop
                        cmbSideWaistPoint.Text = udtSetting.SideWaistPoint.ToString
                    Case enumMeasUnits.CM
                        sSize = -2.5
                        ' In centimetres it runs −2.5 to 2.5 by 0.5, which is 11 items.
                        Do While sSize <= 2.5
                            cmbSideWaistPoint.Properties.Items.Add(sSize)
                            sSize = sSize + 0.5
                        Loop
                        cmbSideWaistPoint.Text = RoundNum(udtSetting.SideWaistPoint * udtGlobal.dUnits).ToString
                End Select
            End If
            '
            'Load cmbSideHipPoint combo box.
            If Not cmbSideHipPoint Is Nothing Then
                cmbSideHipPoint.Properties.Items.Clear()
                Select Case udtGlobal.iUnits
                    Case enumMeasUnits.INCH
                        sSize = -1
                        ' Side hip point uses the same ±1 inch quarter-step range as the side
                        ' waist point.
                        Do While sSize <= 1
                            cmbSideHipPoint.Properties.Items.Add(sSize)
                            sSize = sSize + 0.25
                        Loop
                        cmbSideHipPoint.Text = udtSetting.SideHipPoint.ToString
                    Case enumMeasUnits.CM
                        sSize = -2.5
                        ' In centimetres it uses the same −2.5 to 2.5 half steps as the side waist
                        ' box.
                        Do While sSize <= 2.5
                            cmbSideHipPoint.Properties.Items.Add(sSize)
                            sSize = sSize + 0.5
                        Loop
                        cmbSideHipPoint.Text = RoundNum(udtSetting.SideHipPoint * udtGlobal.dUnits).ToString
                End Select
            End If
            '
            'Load cmbHipDepth combo box.
            If Not cmbHipDepth Is Nothing Then
                cmbHipDepth.Properties.Items.Clear()
                Select Case udtGlobal.iUnits
                    Case enumMeasUnits.INCH
                        ' CInt rounds to the nearest whole number with halves going to the even
                        ' neighbour. A gdCrotchDepth of 9.5 gives 10, and 10.5 also gives 10.
                        Dim stopPoint As Integer = CInt(gdCrotchDepth)
                        ' The For end value is evaluated once. With stopPoint 10 the list is 2 to
                        ' 10 by 0.25, which is 33 items; a stopPoint below 2 adds nothing.
                        For sSize = 2 To stopPoint Step 0.25
                            cmbHipDepth.Properties.Items.Add(sSize)
                        Next
                        ' Unlike the other inch boxes, hip depth passes the stored value through
                        ' RoundNum even in inch mode.
                        cmbHipDepth.Text = RoundNum(udtSetting.HipDepth).ToString
                    Case enumMeasUnits.CM
                        ' The CM stop is the scaled crotch depth truncated to an Integer by CInt,
                        ' so the last item can fall short of the true scaled depth.
                        Dim stopPoint As Integer = CInt(gdCrotchDepth * udtGlobal.dUnits)
                        For sSize = 5 To stopPoint Step 0.5
                            cmbHipDepth.Properties.Items.Add(sSize)
                        Next
                        cmbHipDepth.Text = (RoundNum(udtSetting.HipDepth * udtGlobal.dUnits)).ToString
                End Select
            End If
            '
            'Load cmbTummyAdj combo box.
            If Not cmbTummyAdj Is Nothing Then
                cmbTummyAdj.Properties.Items.Clear()
                Select Case udtGlobal.iUnits
                    Case enumMeasUnits.INCH
                        sSize = 0
                        ' Tummy adjustment in inches runs 0 to 15 by 0.5, which is 31 items.
                        Do While sSize <= 15
                            cmbTummyAdj.Properties.Items.Add(sSize)
                            sSize = sSize + 0.5
                        Loop
                        cmbTummyAdj.Text = udtSetting.TummyAdj.ToString
                    Case enumMeasUnits.CM
                        sSize = 0
                        ' In centimetres the steps are 1.5, so the list ends at 39. The next
                        ' value, 40.5, fails the test against 40, giving 27 items.
                        Do While sSize <= 40
                            cmbTummyAdj.Properties.Items.Add(sSize)
                            sSize = sSize + 1.5
                        Loop
                        cmbTummyAdj.Text = RoundNum(udtSetting.TummyAdj * udtGlobal.dUnits).ToString
                End Select
            End If

        Catch e As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod.Name
            GeneralError(sProcName, e)
        End Try

    End Sub

#End Region

#Region " Neckline Combo Boxes "

    ''' <summary>
    ''' Loads all the neckline combo boxes.
    ''' </summary>
    Friend Sub LoadNecklineComboBoxes()

        Dim sSize As Double
        Dim half As Double

        Try
            'Load cmbFNeckDepth combo box.
            If Not cmbFNeckDepth Is Nothing Then
                cmbFNeckDepth.Properties.Items.Clear()
                Select Case udtGlobal.iUnits
                    Case enumMeasUnits.INCH
                        ' Front neck depth in inches is signed, running −0.5 to 2 in eighths,
                        ' which is 21 items.
                        sSize = -0.5
                        Do While sSize <= 2
                            cmbFNeckDepth.Properties.Items.Add(sSize)
                            sSize = sSize + 0.125
                        Loop
                        cmbFNeckDepth.Text = udtSetting.FNeckDepth.ToString
                    Case enumMeasUnits.CM
                        ' The CM range starts at a positive 1.5 and runs to 5 in quarter steps, 15
                        ' items, so it does not mirror the signed inch range.
                        sSize = 1.5
                        Do While sSize <= 5
                            cmbFNeckDepth.Properties.Items.Add(sSize)
                            sSize = sSize + 0.25
                        Loop
                        cmbFNeckDepth.Text = RoundNum(udtSetting.FNeckDepth * udtGlobal.dUnits).ToString
                End Select
            End If
            '
            'Load cmbBNeckDepth combo box.
            If Not cmbBNeckDepth Is Nothing Then
                cmbBNeckDepth.Properties.Items.Clear()
                Select Case udtGlobal.iUnits
                    Case enumMeasUnits.INCH
                        ' Back neck depth uses the same ranges as the front: −0.5 to 2 inches in
                        ' eighths, or 1.5 to 5 cm in quarters.
                        sSize = -0.5
                        Do While sSize <= 2
                            cmbBNeckDepth.Properties.Items.Add(sSize)
                            sSize = sSize + 0.125
                        Loop
                        cmbBNeckDepth.Text = udtSetting.BNeckDepth.ToString
                    Case enumMeasUnits.CM
                        sSize = 1.5
                        Do While sSize <= 5
                            cmbBNeckDepth.Properties.Items.Add(sSize)
                            sSize = sSize + 0.25
                        Loop
                        cmbBNeckDepth.Text = RoundNum(udtSetting.BNeckDepth * udtGlobal.dUnits).ToString
                End Select
            End If
            '
            'Load cmbNeckWidth combo box.
            If Not cmbNeckWidth Is Nothing Then
                cmbNeckWidth.Properties.Items.Clear()
                half = 1.0#
                Select Case udtGlobal.iUnits
                    Case enumMeasUnits.INCH
                        ' Neck width in inches runs −0.75 to 1 in eighths, which is 15 items.
                        sSize = -0.75
                        Do While sSize <= 1
                            cmbNeckWidth.Properties.Items.Add(sSize)
                            sSize = sSize + 0.125
                        Loop
                        cmbNeckWidth.Text = udtSetting.NeckWidth.ToString
                    Case enumMeasUnits.CM
                        ' In centimetres neck width runs −2 to 2.5 by 0.25, which is 19 items.
                        sSize = -2
                        Do While sSize <= 2.5
                            cmbNeckWidth.Properties.Items.Add(sSize)
                            sSize = sSize + 0.25
                        Loop
                        cmbNeckWidth.Text = RoundNum(udtSetting.NeckWidth * udtGlobal.dUnits).ToString
                End Select
            End If
            '
            'Load cmbNeckPoint combo box.
            If Not cmbNeckPoint Is Nothing Then
                cmbNeckPoint.Properties.Items.Clear()
                Select Case udtGlobal.iUnits
                    Case enumMeasUnits.INCH
                        ' Neck point in inches runs −1 to 1 in eighths, which is 17 items.
                        sSize = -1
                        Do While sSize <= 1
                            cmbNeckPoint.Properties.Items.Add(sSize)
                            sSize = sSize + 0.125
                        Loop
                        cmbNeckPoint.Text = udtSetting.NeckPoint.ToString
                    Case enumMeasUnits.CM
                        ' In centimetres neck point runs −2.5 to 2.5 by 0.25, which is 21 items.
                        sSize = -2.5
                        Do While sSize <= 2.5
                            cmbNeckPoint.Properties.Items.Add(sSize)
                            sSize = sSize + 0.25
                        Loop
                        cmbNeckPoint.Text = RoundNum(udtSetting.NeckPoint * udtGlobal.dUnits).ToString
                End Select
            End If

        Catch e As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod.Name
            GeneralError(sProcName, e)
        End Try

    End Sub

#End Region

#Region " Dart Combo Boxes "

    ''' <summary>
    ''' Loads all the dart-related combo boxes.
    ''' </summary>
    Friend Sub LoadDartComboBoxes()

        Dim sSize As Double
        ' dDiv holds the rounded half of gdFrontChest that bounds the torso dart position lists
        ' when the program type is not FFPRO or FFFLASH.
        Dim dDiv As Double

        Try
            'Load cmbFUDartLength combo box.
            If Not cmbFUDartLength Is Nothing Then
                cmbFUDartLength.Properties.Items.Clear()
                ' The upper front dart length range depends on the program type. FFSYM gets half
                ' the range that every other type gets.
                Select Case udtGlobal.ProgramFlag
                    Case enumProgramType.FFSYM
                        Select Case udtGlobal.iUnits
                            Case enumMeasUnits.INCH
                                sSize = 0
                                ' For FFSYM in inches the list is 0 to 2 by 0.25, 9 items; in
                                ' centimetres it is 0 to 5 by 0.5, 11 items.
                                Do While sSize <= 2
                                    cmbFUDartLength.Properties.Items.Add(sSize)
                                    sSize = sSize + 0.25
                                Loop
                                cmbFUDartLength.Text = udtSetting.UFDartLength.ToString
                            Case enumMeasUnits.CM
                                sSize = 0
                                Do While sSize <= 5
                                    cmbFUDartLength.Properties.Items.Add(sSize)
                                    sSize = sSize + 0.5
                                Loop
                                cmbFUDartLength.Text = RoundNum(udtSetting.UFDartLength * udtGlobal.dUnits).ToString
                        End Select
                    Case Else
                        Select Case udtGlobal.iUnits
                            Case enumMeasUnits.INCH
                                sSize = 0
                                ' For all other program types the inch list is 0 to 4, 17 items;
                                ' the CM list is 0 to 10, 21 items.
                                Do While sSize <= 4
                                    cmbFUDartLength.Properties.Items.Add(sSize)
                                    sSize = sSize + 0.25
                                Loop
                                cmbFUDartLength.Text = udtSetting.UFDartLength.ToString
                            Case enumMeasUnits.CM
                                sSize = 0
                                Do While sSize <= 10
                                    cmbFUDartLength.Properties.Items.Add(sSize)
                                    sSize = sSize + 0.5
                                Loop
                                cmbFUDartLength.Text = RoundNum(udtSetting.UFDartLength * udtGlobal.dUnits).ToString
                        End Select
                End Select
            End If
            '
            'Load cmbBUDartLength combo box.
            If Not cmbBUDartLength Is Nothing Then
                cmbBUDartLength.Properties.Items.Clear()
                ' The upper back dart length repeats the front's program-type split and ranges,
                ' but reads and shows UBDartLength.
                Select Case udtGlobal.ProgramFlag
                    Case enumProgramType.FFSYM
                        Select Case udtGlobal.iUnits
                            Case enumMeasUnits.INCH
                                sSize = 0
                                Do While sSize <= 2
                                    cmbBUDartLength.Properties.Items.Add(sSize)
                                    sSize = sSize + 0.25
                                Loop
                                cmbBUDartLength.Text = udtSetting.UBDartLength.ToString
                            Case enumMeasUnits.CM
                                sSize = 0
                                Do While sSize <= 5
                                    cmbBUDartLength.Properties.Items.Add(sSize)
                                    sSize = sSize + 0.5
                                Loop
                                cmbBUDartLength.Text = RoundNum(udtSetting.UBDartLength * udtGlobal.dUnits).ToString
                        End Select
                    Case Else
                        Select Case udtGlobal.iUnits
                            Case enumMeasUnits.INCH
                                sSize = 0
                                Do While sSize <= 4
                                    cmbBUDartLength.Properties.Items.Add(sSize)
                                    sSize = sSize + 0.25
                                Loop
                                cmbBUDartLength.Text = udtSetting.UBDartLength.ToString
                            Case enumMeasUnits.CM
                                sSize = 0
                                Do While sSize <= 10
                                    cmbBUDartLength.Properties.Items.Add(sSize)
                                    sSize = sSize + 0.5
                                Loop
                                cmbBUDartLength.Text = RoundNum(udtSetting.UBDartLength * udtGlobal.dUnits).ToString
                        End Select
                End Select
            End If
            '
            'Load cmbFLDartLength combo box.
            If Not cmbFLDartLength Is Nothing Then
                cmbFLDartLength.Properties.Items.Clear()
                Select Case udtGlobal.iUnits
                    Case enumMeasUnits.INCH
                        ' Lower dart lengths are capped by the stored hip depth. With HipDepth 7.6
                        ' the list is 2, 2.25 … 7.5, which is 23 items; a hip depth under 2 leaves
                        ' it empty.
                        Dim hipDepth As Double = udtSetting.HipDepth
                        For sSize = 2 To hipDepth Step 0.25
                            cmbFLDartLength.Properties.Items.Add(sSize)
                        Next
                        cmbFLDartLength.Text = udtSetting.LFDartLength.ToString
                    Case enumMeasUnits.CM
                        ' In CM mode the cap is the scaled hip depth passed through RoundNum, and
                        ' the list starts at 5 with half-centimetre steps.
                        Dim hipDepth As Double = RoundNum(udtSetting.HipDepth * udtGlobal.dUnits)
                        For sSize = 5 To hipDepth Step 0.5
                            cmbFLDartLength.Properties.Items.Add(sSize)
                        Next
                        cmbFLDartLength.Text = RoundNum(udtSetting.LFDartLength * udtGlobal.dUnits).ToString
                End Select
            End If
            '
            'Load cmbBLDartLength combo box.
            If Not cmbBLDartLength Is Nothing Then
                cmbBLDartLength.Properties.Items.Clear()
                Select Case udtGlobal.iUnits
                    Case enumMeasUnits.INCH
                        ' The back lower dart length uses the same HipDepth cap as the front.
                        ' Changing hip depth affects both lists the next time this routine runs.
                        Dim hipDepth As Double = udtSetting.HipDepth
                        For sSize = 2 To hipDepth Step 0.25
                            cmbBLDartLength.Properties.Items.Add(sSize)
                        Next
                        cmbBLDartLength.Text = udtSetting.LBDartLength.ToString
                    Case enumMeasUnits.CM
                        Dim hipDepth As Double = RoundNum(udtSetting.HipDepth * udtGlobal.dUnits)
                        For sSize = 5 To hipDepth Step 0.5
                            cmbBLDartLength.Properties.Items.Add(sSize)
                        Next
                        cmbBLDartLength.Text = RoundNum(udtSetting.LBDartLength * udtGlobal.dUnits).ToString
                End Select
            End If
            '
            'Load cmbFDartPosition combo box.
            If Not cmbFDartPosition Is Nothing Then
                cmbFDartPosition.Properties.Items.Clear()
                Select Case udtGlobal.iUnits
                    Case enumMeasUnits.INCH
                        sSize = 1
                        ' Front dart position in inches runs 1 to 8 by 0.25, which is 29 items.
                        Do While sSize <= 8
                            cmbFDartPosition.Properties.Items.Add(sSize)
                            sSize = sSize + 0.25
                        Loop
                        cmbFDartPosition.Text = udtSetting.FDartPosition.ToString
                    Case enumMeasUnits.CM
                        sSize = 2.5
                        ' In centimetres it runs 2.5 to 20 by 0.5, which is 36 items.
                        Do While sSize <= 20
                            cmbFDartPosition.Properties.Items.Add(sSize)
                            sSize = sSize + 0.5
                        Loop
                        cmbFDartPosition.Text = RoundNum(udtSetting.FDartPosition * udtGlobal.dUnits).ToString
                End Select
            End If
            '
            'Load cmbBDartPosition combo box.
            If Not cmbBDartPosition Is Nothing Then
                cmbBDartPosition.Properties.Items.Clear()
                Select Case udtGlobal.iUnits
                    Case enumMeasUnits.INCH
                        sSize = 1
                        ' Back dart position uses the same fixed ranges as the front dart
                        ' position.
                        Do While sSize <= 8
                            cmbBDartPosition.Properties.Items.Add(sSize)
                            sSize = sSize + 0.25
                        Loop
                        cmbBDartPosition.Text = udtSetting.BDartPosition.ToString
                    Case enumMeasUnits.CM
                        sSize = 2.5
                        Do While sSize <= 20
                            cmbBDartPosition.Properties.Items.Add(sSize)
                            sSize = sSize + 0.5
                        Loop
                        cmbBDartPosition.Text = RoundNum(udtSetting.BDartPosition * udtGlobal.dUnits).ToString
                End Select
            End If
            '
            'Load cmbDartOverride combo box.
            If Not cmbDartOverride Is Nothing Then
                cmbDartOverride.Properties.Items.Clear()
                Select Case udtGlobal.iUnits
                    Case enumMeasUnits.INCH
                        sSize = -1
                        ' Dart override in inches is a signed fine adjustment, running −1 to 1 in
                        ' eighths, which is 17 items.
                        Do While sSize <= 1
                            cmbDartOverride.Properties.Items.Add(sSize)
                            sSize = sSize + 0.125
                        Loop
                        cmbDartOverride.Text = udtSetting.DartOverride.ToString
                    Case enumMeasUnits.CM
                        sSize = -2.5
                        ' In centimetres it runs −2.5 to 2.5 by 0.25, which is 21 items.
                        Do While sSize <= 2.5
                            cmbDartOverride.Properties.Items.Add(sSize)
                            sSize = sSize + 0.25
                        Loop
                        cmbDartOverride.Text = RoundNum(udtSetting.DartOverride * udtGlobal.dUnits).ToString
                End Select
            End If
            '
            'Load cmbBShoulderDartLen combo box.
            If Not cmbBShoulderDartLen Is Nothing Then
                cmbBShoulderDartLen.Properties.Items.Clear()
                Select Case udtGlobal.iUnits
                    Case enumMeasUnits.INCH
                        sSize = 2
                        ' Back shoulder dart length in inches runs 2 to 5 by 0.25, which is 13
                        ' items.
                        Do While sSize <= 5
                            cmbBShoulderDartLen.Properties.Items.Add(sSize)
                            sSize = sSize + 0.25
                        Loop
                        '
                        cmbBShoulderDartLen.Text = udtSetting.BShoulderDartLength.ToString
                    Case enumMeasUnits.CM
                        sSize = 5
                        ' In centimetres it runs 5 to 12.5 by 0.5, which is 16 items.
                        Do While sSize <= 12.5
                            cmbBShoulderDartLen.Properties.Items.Add(sSize)
                            sSize = sSize + 0.5
                        Loop
                        '
                        cmbBShoulderDartLen.Text = RoundNum(udtSetting.BShoulderDartLength * udtGlobal.dUnits).ToString
                End Select
            End If
            '
            If Not cmbBustCupAdj Is Nothing Then
                ' When gbLoadStyle is False, the bust cup value is recomputed from measurements
                ' before the box is filled. When it is True, the stored value is kept and shown
                ' unchanged.
                If Not gbLoadStyle Then '//If user already selected a bust cup adjustment this is overridden.
                    ' The call must come before Text is set below, so that the box shows the
                    ' freshly computed default rather than the previous setting.
                    DefaultBustCupAdjustment(udtSetting.BustCupAdj)
                End If
                cmbBustCupAdj.Properties.Items.Clear()
                Select Case udtGlobal.iUnits
                    Case enumMeasUnits.INCH
                        ' Bust cup adjustment in inches starts at −0.5 and runs to 1 in eighths,
                        ' which is 13 items.
                        sSize = -1 / 2
                        Do While sSize <= 1
                            cmbBustCupAdj.Properties.Items.Add(sSize)
                            sSize = sSize + 0.125
                        Loop
                        cmbBustCupAdj.Text = udtSetting.BustCupAdj.ToString
                    Case enumMeasUnits.CM
                        ' In centimetres it starts at −1.25 and runs to 2.5 by 0.25, which is 16
                        ' items.
                        sSize = -5 / 4
                        Do While sSize <= 2.5
                            cmbBustCupAdj.Properties.Items.Add(sSize)
                            sSize = sSize + 0.25
                        Loop
                        cmbBustCupAdj.Text = RoundNum(udtSetting.BustCupAdj * udtGlobal.dUnits).ToString
                End Select
                '
            End If
            '
            'Load cmbDartPtVert combo box.
            If Not cmbDartPtVert Is Nothing Then
                cmbDartPtVert.Properties.Items.Clear()
                Select Case udtGlobal.iUnits
                    Case enumMeasUnits.INCH
                        sSize = 6
                        ' Vertical dart point in inches runs 6 to 15 by 0.25, which is 37 items.
                        Do While sSize <= 15
                            cmbDartPtVert.Properties.Items.Add(sSize)
                            sSize = sSize + 0.25
                        Loop
                        cmbDartPtVert.Text = udtSetting.DartPtVert.ToString
                    Case enumMeasUnits.CM
                        sSize = 15
                        ' In centimetres it runs 15 to 38 by 0.5, which is 47 items.
                        Do While sSize <= 38
                            cmbDartPtVert.Properties.Items.Add(sSize)
                            sSize = sSize + 0.5
                        Loop
                        cmbDartPtVert.Text = RoundNum(udtSetting.DartPtVert * udtGlobal.dUnits).ToString
                End Select
            End If
            '
            'Load cmbDartPtHorz combo box.
            If Not cmbDartPtHorz Is Nothing Then
                cmbDartPtHorz.Properties.Items.Clear()
                Select Case udtGlobal.iUnits
                    Case enumMeasUnits.INCH
                        sSize = 2
                        ' Horizontal dart point in inches runs 2 to 8 by 0.25, which is 25 items.
                        Do While sSize <= 8
                            cmbDartPtHorz.Properties.Items.Add(sSize)
                            sSize = sSize + 0.25
                        Loop
                        cmbDartPtHorz.Text = udtSetting.DartPtHorz.ToString
                    Case enumMeasUnits.CM
                        sSize = 5
                        ' In centimetres it runs 5 to 20 by 0.5, which is 31 items.
                        Do While sSize <= 20
                            cmbDartPtHorz.Properties.Items.Add(sSize)
                            sSize = sSize + 0.5
                        Loop
                        cmbDartPtHorz.Text = RoundNum(udtSetting.DartPtHorz * udtGlobal.dUnits).ToString
                End Select
            End If
            '
            'Load cmbFTorsoDartPosition combo box.
            If Not cmbFTorsoDartPosition Is Nothing Then
                cmbFTorsoDartPosition.Properties.Items.Clear()
                ' FFPRO and FFFLASH get fixed torso dart ranges. Every other program type bounds
                ' the list by half the front chest.
                Select Case udtGlobal.ProgramFlag
                    Case enumProgramType.FFPRO, enumProgramType.FFFLASH
                        Select Case udtGlobal.iUnits
                            Case enumMeasUnits.INCH
                                sSize = 1
                                Do While sSize <= 8
                                    cmbFTorsoDartPosition.Properties.Items.Add(sSize)
                                    sSize = sSize + 0.25
                                Loop
                                cmbFTorsoDartPosition.Text = udtSetting.FTorsoDartPosition.ToString
                            Case enumMeasUnits.CM
                                sSize = 2.5
                                Do While sSize <= 20
                                    cmbFTorsoDartPosition.Properties.Items.Add(sSize)
                                    sSize = sSize + 0.5
                                Loop
                                cmbFTorsoDartPosition.Text = RoundNum(udtSetting.FTorsoDartPosition * udtGlobal.dUnits).ToString
                        End Select
                    Case Else
                        Select Case udtGlobal.iUnits
                            Case enumMeasUnits.INCH
                                ' The bound is RoundNum of gdFrontChest / 2. A bound of 8 gives 1
                                ' to 8 by 0.25, 29 items; a bound below 1 leaves the list empty.
                                dDiv = RoundNum(gdFrontChest / 2)
                                sSize = 1
                                Do While sSize <= dDiv
                                    cmbFTorsoDartPosition.Properties.Items.Add(sSize)
                                    sSize = sSize + 0.25
                                Loop
                                cmbFTorsoDartPosition.Text = udtSetting.FTorsoDartPosition.ToString
                            Case enumMeasUnits.CM
                                ' In CM mode half the front chest is scaled before rounding, and
                                ' the list starts at 2.5 in half steps.
                                dDiv = RoundNum(gdFrontChest / 2 * udtGlobal.dUnits)
                                sSize = 2.5
                                Do While sSize <= dDiv
                                    cmbFTorsoDartPosition.Properties.Items.Add(sSize)
                                    sSize = sSize + 0.5
                                Loop
                                cmbFTorsoDartPosition.Text = RoundNum(udtSetting.FTorsoDartPosition * udtGlobal.dUnits).ToString
                        End Select
                End Select
            End If
            '
            'Load cmbBTorsoDartPosition combo box.
            If Not cmbBTorsoDartPosition Is Nothing Then
                cmbBTorsoDartPosition.Properties.Items.Clear()
                ' The back torso dart position repeats the front's program-type split exactly.
                Select Case udtGlobal.ProgramFlag
                    Case enumProgramType.FFPRO, enumProgramType.FFFLASH
                        Select Case udtGlobal.iUnits
                            Case enumMeasUnits.INCH
                                sSize = 1
                                Do While sSize <= 8
                                    cmbBTorsoDartPosition.Properties.Items.Add(sSize)
                                    sSize = sSize + 0.25
                                Loop
                                cmbBTorsoDartPosition.Text = udtSetting.BTorsoDartPosition.ToString
                            Case enumMeasUnits.CM
                                sSize = 2.5
                                Do While sSize <= 20
                                    cmbBTorsoDartPosition.Properties.Items.Add(sSize)
                                    sSize = sSize + 0.5
                                Loop
                                cmbBTorsoDartPosition.Text = RoundNum(udtSetting.BTorsoDartPosition * udtGlobal.dUnits).ToString
                        End Select
                    Case Else
                        Select Case udtGlobal.iUnits
                            Case enumMeasUnits.INCH
                                ' The back list is also bounded by gdFrontChest, not by a back
                                ' measurement, so both torso lists have the same length.
                                dDiv = RoundNum(gdFrontChest / 2)
                                sSize = 1
                                Do While sSize <= dDiv
                                    cmbBTorsoDartPosition.Properties.Items.Add(sSize)
                                    sSize = sSize + 0.25
                                Loop
                                cmbBTorsoDartPosition.Text = udtSetting.BTorsoDartPosition.ToString
                            Case enumMeasUnits.CM
                                dDiv = RoundNum(gdFrontChest / 2 * udtGlobal.dUnits)
                                sSize = 2.5
                                Do While sSize <= dDiv
                                    cmbBTorsoDartPosition.Properties.Items.Add(sSize)
                                    sSize = sSize + 0.5
                                Loop
                                cmbBTorsoDartPosition.Text = RoundNum(udtSetting.BTorsoDartPosition * udtGlobal.dUnits).ToString
                        End Select
                End Select
            End If
            '
            'Load cmbSideDartPos combo box.
            If Not cmbSideDartPos Is Nothing Then
                cmbSideDartPos.Properties.Items.Clear()
                Select Case udtGlobal.iUnits
                    Case enumMeasUnits.INCH
                        ' The side dart list starts at minus the hip depth and ends at 3. With
                        ' HipDepth 7.1 it runs −7.1, −6.85 … 2.9, which is 41 items, so its values
                        ' keep the hip depth's fraction.
                        sSize = -udtSetting.HipDepth
                        Do While sSize <= 3
                            cmbSideDartPos.Properties.Items.Add(sSize)
                            sSize = sSize + 0.25
                        Loop
                        cmbSideDartPos.Text = udtSetting.SideDartPos.ToString
                    Case enumMeasUnits.CM
                        ' In CM mode the negative start is the scaled hip depth passed through
                        ' RoundNum, and the fixed upper bound is 7.5.
                        sSize = RoundNum(-udtSetting.HipDepth * udtGlobal.dUnits)
                        Do While sSize <= 7.5
                            cmbSideDartPos.Properties.Items.Add(sSize)
                            sSize = sSize + 0.5
                        Loop
                        cmbSideDartPos.Text = RoundNum(udtSetting.SideDartPos * udtGlobal.dUnits).ToString
                End Select
            End If
            '
            'Load cmbShoulderDartPos combo box.
            If Not cmbShoulderDartPos Is Nothing Then
                cmbShoulderDartPos.Properties.Items.Clear()
                ' For FFSYM the shoulder dart position is a fixed lopsided range. Other program
                ' types get a range symmetric about zero, derived from shoulder length.
                Select Case udtGlobal.ProgramFlag
                    Case enumProgramType.FFSYM
                        Select Case udtGlobal.iUnits
                            Case enumMeasUnits.INCH
                                sSize = -1
                                Do While sSize <= 3
                                    cmbShoulderDartPos.Properties.Items.Add(sSize)
                                    sSize = sSize + 0.25
                                Loop
                                cmbShoulderDartPos.Text = udtSetting.ShoulderDartPos.ToString
                            Case enumMeasUnits.CM
                                sSize = -2.5
                                Do While sSize <= 7.5
                                    cmbShoulderDartPos.Properties.Items.Add(sSize)
                                    sSize = sSize + 0.5
                                Loop
                                cmbShoulderDartPos.Text = RoundNum(udtSetting.ShoulderDartPos * udtGlobal.dUnits).ToString
                        End Select
                    Case Else
                        Select Case udtGlobal.iUnits
                            Case enumMeasUnits.INCH
                                ' The range spans half the shoulder length less a quarter inch on
                                ' each side. ShLth 5.25 gives (5.25 − 0.25) / 2 = 2.5 before
                                ' RoundNum, so about −2.5 to 2.5, 21 items.
                                Dim sDart As Double = -RoundNum((udtMeas.ShLth - 0.25) / 2)
                                Dim eDart As Double = RoundNum((udtMeas.ShLth - 0.25) / 2)
                                Do While sDart <= eDart
                                    cmbShoulderDartPos.Properties.Items.Add(sDart)
                                    sDart = sDart + 0.25
                                Loop
                                cmbShoulderDartPos.Text = udtSetting.ShoulderDartPos.ToString
                            Case enumMeasUnits.CM
                                ' In CM mode both ends are scaled and rounded separately, and the
                                ' walk then steps by 0.5 from the rounded negative end.
                                Dim sDart As Double = RoundNum(-((udtMeas.ShLth - 0.25) / 2) * udtGlobal.dUnits)
                                Dim eDart As Double = RoundNum((udtMeas.ShLth - 0.25) / 2 * udtGlobal.dUnits)
                                Do While sDart <= eDart
                                    cmbShoulderDartPos.Properties.Items.Add(sDart)
                                    sDart = sDart + 0.5
                                Loop
                                cmbShoulderDartPos.Text = RoundNum(udtSetting.ShoulderDartPos * udtGlobal.dUnits).ToString
                        End Select
                End Select
            End If
            '
            'Load cmbDartWidth combo box.
            If Not cmbDartWidth Is Nothing Then
                cmbDartWidth.Properties.Items.Clear()
                Select Case udtGlobal.iUnits
                    Case enumMeasUnits.INCH
                        ' Dart width in inches starts at a quarter, not at zero, and runs to 3,
                        ' which is 12 items.
                        sSize = 1 / 4
                        Do While sSize <= 3
                            cmbDartWidth.Properties.Items.Add(sSize)
                            sSize = sSize + 0.25
                        Loop
                        cmbDartWidth.Text = udtSetting.DartWidth.ToString
                    Case enumMeasUnits.CM
                        ' In centimetres it starts at 0.5 and runs to 7.5, which is 15 items.
                        sSize = 1 / 2
                        Do While sSize <= 7.5
                            cmbDartWidth.Properties.Items.Add(sSize)
                            sSize = sSize + 0.5
                        Loop
                        cmbDartWidth.Text = RoundNum(udtSetting.DartWidth * udtGlobal.dUnits).ToString
                End Select
            End If

        Catch e As Exception
            ' A failure in any dart box stops the remaining dart boxes, including the bust cup box
            ' and its default computation if they had not yet been reached.
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod.Name
            GeneralError(sProcName, e)
        End Try

    End Sub

#End Region

#Region " Shoulder Combo Boxes "

    ''' <summary>
    ''' Loads all the shoulder related combo boxes.
    ''' </summary>
    Friend Sub LoadShoulderComboBoxes()

        Dim sSize As Double

        Try
            'Load cmbShoulderHeight combo box.
            If Not cmbShoulderHeight Is Nothing Then
                cmbShoulderHeight.Properties.Items.Clear()
                Select Case udtGlobal.iUnits
                    Case enumMeasUnits.INCH
                        sSize = -1
                        ' Shoulder height in inches runs −1 to 1 in eighths, which is 17 items.
                        Do While sSize <= 1
                            cmbShoulderHeight.Properties.Items.Add(sSize)
                            sSize = sSize + 0.125
                        Loop
                        cmbShoulderHeight.Text = udtSetting.ShoulderHeight.ToString
                    Case enumMeasUnits.CM
                        sSize = -2.5
                        ' In centimetres it runs −2.5 to 2.5 by 0.25, which is 21 items.
                        Do While sSize <= 2.5
                            cmbShoulderHeight.Properties.Items.Add(sSize)
                            sSize = sSize + 0.25
                        Loop
                        cmbShoulderHeight.Text = RoundNum(udtSetting.ShoulderHeight * udtGlobal.dUnits).ToString
                End Select
            End If
            '
            'Load cmbShoulderLength combo box.
            If Not cmbShoulderLength Is Nothing Then
                cmbShoulderLength.Properties.Items.Clear()
                Select Case udtGlobal.iUnits
                    Case enumMeasUnits.INCH
                        sSize = -2
                        ' Shoulder length in inches runs −2 to 2 in eighths, which is 33 items.
                        Do While sSize <= 2
                            cmbShoulderLength.Properties.Items.Add(sSize)
                            sSize = sSize + 0.125
                        Loop
                        cmbShoulderLength.Text = udtSetting.ShoulderLength.ToString
                    Case enumMeasUnits.CM
                        sSize = -5
                        ' In centimetres it runs −5 to 5 by 0.25, which is 41 items.
                        Do While sSize <= 5
                            cmbShoulderLength.Properties.Items.Add(sSize)
                            sSize = sSize + 0.25
                        Loop
                        cmbShoulderLength.Text = RoundNum(udtSetting.ShoulderLength * udtGlobal.dUnits).ToString
                End Select
            End If
            '
            'Load cmbShoulderPoint combo box.
            If Not cmbShoulderPoint Is Nothing Then
                cmbShoulderPoint.Properties.Items.Clear()
                Select Case udtGlobal.iUnits
                    Case enumMeasUnits.INCH
                        sSize = -2
                        ' Shoulder point uses the same ±2 inch and ±5 cm ranges and steps as
                        ' shoulder length.
                        Do While sSize <= 2
                            cmbShoulderPoint.Properties.Items.Add(sSize)
                            sSize = sSize + 0.125
                        Loop
                        cmbShoulderPoint.Text = udtSetting.ShoulderPoint.ToString
                    Case enumMeasUnits.CM
                        sSize = -5
                        Do While sSize <= 5
                            cmbShoulderPoint.Properties.Items.Add(sSize)
                            sSize = sSize + 0.25
                        Loop
                        cmbShoulderPoint.Text = RoundNum(udtSetting.ShoulderPoint * udtGlobal.dUnits).ToString
                End Select
            End If

        Catch e As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod.Name
            GeneralError(sProcName, e)
        End Try

    End Sub

#End Region

#Region " Crotch Combo Boxes "

    ''' <summary>
    ''' Loads all the combo boxes in the Crotch groupbox.
    ''' </summary>
    Friend Sub LoadCrotchComboBoxes()

        Dim sSize As Double

        Try
            'Load cmbFCrotchExt combo box.
            If Not cmbFCrotchExt Is Nothing Then
                cmbFCrotchExt.Properties.Items.Clear()
                Select Case udtGlobal.iUnits
                    Case enumMeasUnits.INCH
                        sSize = -1
                        ' Front crotch extension in inches runs −1 to 3 by 0.25, which is 17
                        ' items.
                        Do While sSize <= 3
                            cmbFCrotchExt.Properties.Items.Add(sSize)
                            sSize = sSize + 0.25
                        Loop
                        cmbFCrotchExt.Text = udtSetting.FCrotchExt.ToString
                    Case enumMeasUnits.CM
                        sSize = -2.5
                        ' In centimetres it runs −2.5 to 7.5 by 0.5, which is 21 items.
                        Do While sSize <= 7.5
                            cmbFCrotchExt.Properties.Items.Add(sSize)
                            sSize = sSize + 0.5
                        Loop
                        cmbFCrotchExt.Text = RoundNum(udtSetting.FCrotchExt * udtGlobal.dUnits).ToString
                End Select
            End If
            '
            'Load cmbBCrotchExt combo box.
            If Not cmbBCrotchExt Is Nothing Then
                cmbBCrotchExt.Properties.Items.Clear()
                Select Case udtGlobal.iUnits
                    Case enumMeasUnits.INCH
                        sSize = -1
                        ' The back crotch extension uses the same ranges as the front extension.
                        Do While sSize <= 3
                            cmbBCrotchExt.Properties.Items.Add(sSize)
                            sSize = sSize + 0.25
                        Loop
                        cmbBCrotchExt.Text = udtSetting.BCrotchExt.ToString
                    Case enumMeasUnits.CM
                        sSize = -2.5
                        Do While sSize <= 7.5
                            cmbBCrotchExt.Properties.Items.Add(sSize)
                            sSize = sSize + 0.5
                        Loop
                        cmbBCrotchExt.Text = RoundNum(udtSetting.BCrotchExt * udtGlobal.dUnits).ToString
                End Select
            End If
            '
            'Load cmbCrotchWidth combo box.
            If Not cmbCrotchWidth Is Nothing Then
                cmbCrotchWidth.Properties.Items.Clear()
                Select Case udtGlobal.iUnits
                    Case enumMeasUnits.INCH
                        sSize = 1
                        ' Crotch width in inches runs 1 to 4 in eighths, which is 25 items.
                        Do While sSize <= 4
                            cmbCrotchWidth.Properties.Items.Add(sSize)
                            sSize = sSize + 0.125
                        Loop
                        cmbCrotchWidth.Text = udtSetting.CrotchWidth.ToString
                    Case enumMeasUnits.CM
                        sSize = 2.5
                        ' In centimetres it runs 2.5 to 10 by 0.5, which is 16 items.
                        Do While sSize <= 10
                            cmbCrotchWidth.Properties.Items.Add(sSize)
                            sSize = sSize + 0.5
                        Loop
                        cmbCrotchWidth.Text = RoundNum(udtSetting.CrotchWidth * udtGlobal.dUnits).ToString
                End Select
            End If
            '
            If Not chkWildCut Is Nothing Then
                ' The wild cut checkbox is set from the style record, not from udtSetting, in the
                ' same pass as the crotch boxes.
                chkWildCut.Checked = udtStyle.WildCut
            End If

        Catch e As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod.Name
            GeneralError(sProcName, e)
        End Try

    End Sub

#End Region

#Region " Stretch Combo Boxes "

    ''' <summary>
    ''' Loads the stretch combo box with labels for each stretch setting.
    ''' </summary>
    Friend Sub LoadStretchComboBoxes()

        ' This routine has no Try block, so an exception here reaches the caller instead of
        ' GeneralError.
        If Not cmbStretch Is Nothing Then
            With cmbStretch.Properties
                .Items.Clear()
                ' The eight labels are fixed text and do not depend on the measurement unit.
                .Items.Add("No Stretch")
                .Items.Add("Stretch Woven")
                .Items.Add("Stable")
                .Items.Add("Moderate")
                .Items.Add("Stretch")
                .Items.Add("Super Stretch")
                .Items.Add("Two-Way Stretch")
                .Items.Add("Four-Way Stretch")
            End With
            ' Text is always reset to "No Stretch", whatever stretch setting was stored before.
            cmbStretch.Text = "No Stretch"
        End If

    End Sub

#End Region

#Region " Shape Combo Boxes "

    ''' <summary>
    ''' Loads the shape settings combo boxes with the default values.
    ''' </summary>
    Friend Sub LoadShapeSettings()

        ' The four pant spin edits are each checked for Nothing, so forms without them skip them.
        If Not seFPantUpDown Is Nothing Then
            seFPantUpDown.Text = udtSetting.FCrotchHeight.ToString
        End If

        If Not seFPantLeftRight Is Nothing Then
            seFPantLeftRight.Text = udtSetting.FCrotchWidth.ToString
        End If

        If Not seBPantUpDown Is Nothing Then
            seBPantUpDown.Text = udtSetting.BCrotchHeight.ToString
        End If

        If Not seBPantLeftRight Is Nothing Then
            seBPantLeftRight.Text = udtSetting.BCrotchWidth.ToString
        End If
        '
        seFArmUpDown.Text = udtSetting.FChestLevel.ToString
        ' These three arm spin edits, and seFArmUpDown above them, are written without a Nothing
        ' check and outside any Try. They must exist before this routine runs.
        seBArmUpDown.Text = udtSetting.BChestLevel.ToString
        seFArmLeftRight.Text = udtSetting.FChestWidth.ToString
        seBArmLeftRight.Text = udtSetting.BChestWidth.ToString

    End Sub

#End Region

    'This next block deals with bust cup adjustments:

#Region "Calculates Bust Cup Adj based on measuremnts"

    '//DEFAULT BUST CUP ADJ
    Friend Sub DefaultBustCupAdjustment(ByRef BustAdj As Double)

        ' cu holds the under-bust measurement plus 4, which is the reference the chest
        ' circumference is compared against.
        Dim cu As Double
        Dim tmp As Integer

        '//BUST CUP ADJ
        cu = udtMeas.UnderBust + 4 '//DEFAULT UB+4
        ' CInt rounds the difference to the nearest whole number with halves to even. A difference
        ' of 2.5 becomes 2 and 3.5 becomes 4, so the table below works on whole steps only.
        tmp = CInt(udtMeas.ChestCir - cu) '//CHEST-(UB+4)

        ' Differences of −1, 0 and 1 map to fixed negative reductions, and 2 means no adjustment.
        Select Case tmp '//YOU CAN CHANGE THIS VALUE
            Case -1
                BustAdj = -0.375
            Case 0
                BustAdj = -0.25
            Case 1
                BustAdj = -0.1875
            Case 2
                BustAdj = 0
            Case Else '//(>2)  (TMP - 2) * 0.375 / 2
                ' Above 2, each extra unit adds 0.1875. ChestCir 38 with UnderBust 30 gives cu 34,
                ' tmp 4, and (4 − 2) × 0.375 / 2 = 0.375. Differences below −1 also fall here: tmp
                ' −3 gives −0.9375.
                BustAdj = (tmp - 2) * 0.375 / 2
        End Select
        ' The result is written both through the ByRef argument and straight into
        ' udtSetting.BustCupAdj, so the stored setting changes even when the caller passes another
        ' variable.
        udtSetting.BustCupAdj = BustAdj

    End Sub

#End Region

End Module

#End Region
