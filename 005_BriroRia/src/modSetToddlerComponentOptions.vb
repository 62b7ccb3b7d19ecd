' Turns the toddler style choices into control states and matching default values on the pattern
' form. Each routine reads numeric codes from udtStyle and text labels from udtStyleText, then
' writes code and label back together, for example closure 3 with "Front Zipper". It also enables
' or checks form combos and UClosureBtns, which is indexed by the closure code. Routines hand work
' to the EnableToddler helpers and to each other, so the routine called last decides shared fields
' such as closures. Lengths and widths are stored in udtSetting: display values multiply by
' udtGlobal.dUnits, and typed text divides by it.
#Region "Imports"
Imports DevExpress.LookAndFeel
Imports DevExpress.XtraEditors

Imports System.Drawing.Printing
Imports System.Reflection
#End Region
Module modSetToddlerComponentOptions

    ''' <summary>
    ''' Resets the tier count to 1, then runs three separate Select blocks on LStyle for sweep,
    ''' closures and hem treatment. A yoked style gets no hem-treatment call here;
    ''' SetToddlerSkirtYokeOptions covers that case.
    ''' </summary>
    Friend Sub SetToddlerSkirtStyles()
        udtStyle.NumTiers = 1
        ' Waistline choices are only enabled for a standalone skirt. Other upper styles keep
        ' whatever waistline state they already had.
        If udtStyleText.UStyle = "Skirt" Then EnableToddlerSkirtWaistlinesByStyle()
        EnableToddlerPleatsByStyle()
        If udtStyleText.LStyle = "Yoked" Then EnableToddlerSkirtYokeStyles(True) Else EnableToddlerSkirtYokeStyles(False)
        Select Case udtStyleText.LStyle
            Case "Straight", "Gored" : EnableToddlerHemlineSweep(True)
            Case Else : EnableToddlerHemlineSweep(False)
        End Select
        Select Case udtStyleText.LStyle
            Case "Tiered", "Flounced"
                EnableToddlerClosures(False)
            Case Else
                ' A standalone skirt with waist code 3 loses closures, which agrees with the
                ' 3/10/12 branch of SetToddlerSkirtWaistOptions.
                If udtStyleText.UStyle = "Skirt" And udtStyle.LWaist = 3 Then EnableToddlerClosures(False) Else EnableToddlerClosures(True)
        End Select
        Select Case udtStyleText.LStyle
            Case "Straight", "Gored" : EnableToddlerHemTreatment(True)
            Case "Gathered"
                EnableToddlerHemTreatment(True)
                ' Both statements after Then belong to the If, so the default of 2 and the combo
                ' text are set only when gathers are zero. For example, with dUnits of 2.54 the
                ' combo shows RoundNum(5.08).
                If udtSetting.SkirtGathers = 0 Then udtSetting.SkirtGathers = 2 : cmbSkirtGathers.Text = RoundNum(udtSetting.SkirtGathers * udtGlobal.dUnits).ToString
                cmbSkirtGathers.Enabled = True
            Case "Yoked"
                ' A yoked skirt always starts with yoke code 1, labelled "Gathered", and the
                ' matching yoke button is checked.
                udtStyle.LYoke = 1 : udtStyleText.LYoke = "Gathered"
                SkirtYokeBtns(udtStyle.LYoke).Checked = True
            Case "Circle", "Handkerchief", "Tiered", "Flounced"
                EnableToddlerHemTreatment(False)
        End Select

    End Sub

    ''' <summary>
    ''' Waist ease is disabled first, so only waist code 1 turns it back on. Code 2 and any unlisted
    ''' code leave WaistFit and the closures as they were. Exceptions are passed to GeneralError
    ''' together with this routine's name.
    ''' </summary>
    Friend Sub SetToddlerPantWaistOptions()
        Try
            cmbWaistEase.Enabled = False
            Select Case udtStyle.LWaist
                Case 1
                    udtStyle.WaistFit = 1
                    cmbWaistEase.Enabled = True
                    UClosureBtns(3).Enabled = True : UClosureBtns(4).Enabled = True
                    udtStyle.UClosure = 3 : udtStyleText.UClosure = "Front Zipper"
                    udtStyle.LClosure = 3 : udtStyleText.LClosure = "Front Zipper"
                    UClosureBtns(udtStyle.UClosure).Checked = True
                Case 4
                    udtStyle.WaistFit = 3
                    ' Waist code 4 forces front-zipper upper and lower closures and disables
                    ' buttons 3 and 4, so the user cannot switch away from that closure.
                    UClosureBtns(3).Enabled = False : UClosureBtns(4).Enabled = False
                    udtStyle.UClosure = 3 : udtStyleText.UClosure = "Front Zipper"
                    udtStyle.LClosure = 3 : udtStyleText.LClosure = "Front Zipper"
                    UClosureBtns(udtStyle.UClosure).Checked = True
                ' Closures are disabled here, but the stored closure codes are left as they are.
                ' The skirt version resets them to 0.
                Case 3, 10, 12
                    EnableToddlerClosures(False)
                    udtStyle.WaistFit = 3
                Case 2
            End Select

        Catch ex As Exception
            Dim strProcName As String = MethodInfo.GetCurrentMethod.Name
            GeneralError(strProcName, ex)
        End Try

    End Sub

    ''' <summary>
    ''' Follows the same pattern as the pant waist routine. Tiered or flounced skirts with a fitted
    ''' waist take the back zipper (4) instead of the front zipper (3).
    ''' </summary>
    Friend Sub SetToddlerSkirtWaistOptions()
        Try
            cmbWaistEase.Enabled = False
            Select Case udtStyle.LWaist
                Case 1 'Waist Fit
                    udtStyle.WaistFit = 1
                    cmbWaistEase.Enabled = True
                    Select Case udtStyleText.LStyle
                        Case "Tiered", "Flounced"
                            udtStyle.UClosure = 4 : udtStyleText.UClosure = "Back Zipper"
                            UClosureBtns(udtStyle.UClosure).Checked = True
                            udtStyle.LClosure = 4
                            udtStyleText.LClosure = "Back Zipper"
                        Case Else
                            ' Button 1 (front button) is enabled only on this path, alongside the
                            ' two zipper buttons.
                            UClosureBtns(1).Enabled = True
                            UClosureBtns(3).Enabled = True : UClosureBtns(4).Enabled = True
                            udtStyle.UClosure = 3 : udtStyleText.UClosure = "Front Zipper"
                            UClosureBtns(udtStyle.UClosure).Checked = True
                            udtStyle.LClosure = 3
                            udtStyleText.LClosure = "Front Zipper"
                    End Select
                Case 4
                    EnableToddlerClosures(False)
                    udtStyle.WaistFit = 3
                    udtStyle.UClosure = 3 : udtStyleText.UClosure = "Front Zipper"
                    UClosureBtns(udtStyle.UClosure).Checked = True
                    udtStyle.LClosure = 3
                    udtStyleText.LClosure = "Front Zipper"
                ' Elastic-style waists (codes 3, 10 and 12) clear the upper, back and lower
                ' closures to 0 "No Closure" and check button 0.
                Case 3, 10, 12
                    EnableToddlerClosures(False)
                    udtStyle.UClosure = 0 : udtStyleText.UClosure = "No Closure"
                    UClosureBtns(udtStyle.UClosure).Checked = True
                    udtStyle.BClosure = 0 : udtStyleText.BClosure = "No Closure"
                    udtStyle.LClosure = 0 : udtStyleText.LClosure = "No Closure"
                    udtStyle.WaistFit = 3
                Case 2
            End Select

        Catch ex As Exception
            Dim strProcName As String = MethodInfo.GetCurrentMethod.Name
            GeneralError(strProcName, ex)
        End Try

    End Sub

    ''' <summary>
    ''' A yoked skirt always disables sweep and hem treatment. Closure handling depends on the yoke
    ''' label, and any other label leaves the closures untouched.
    ''' </summary>
    Friend Sub SetToddlerSkirtYokeOptions()
        EnableToddlerHemlineSweep(False)
        EnableToddlerHemTreatment(False)
        Select Case udtStyleText.LYoke
            ' The colon puts the first statement on the Case line; the cmbSkirtGathers line still
            ' belongs to the "Gathered" case.
            Case "Gathered" : EnableToddlerClosures(True)
                cmbSkirtGathers.Enabled = True
            Case "Circle", "Handkerchief"
                EnableToddlerClosures(False)
                udtStyle.UClosure = 4 : udtStyleText.UClosure = "Back Zipper"
                udtStyle.LClosure = 4
                udtStyleText.LClosure = "Back Zipper"
                UClosureBtns(udtStyle.UClosure).Checked = True
        End Select
    End Sub

    ''' <summary>
    ''' Leg code 1 enables hem circumference and the knee combos. Code 3 swaps hem circumference for
    ''' flare, and code 4 disables all four. Other codes change nothing.
    ''' </summary>
    Friend Sub SetToddlerPantLegStyles()
        Select Case udtStyle.PantLegStyle
            Case 1
                EnableToddlerHemTreatment(True)
                cmbFlare.Enabled = False
                cmbHemCir.Enabled = True
                cmbKneeDepth.Enabled = True
                cmbKneeWidth.Enabled = True
            Case 3
                EnableToddlerHemTreatment(False)
                cmbFlare.Enabled = True
                cmbHemCir.Enabled = False
                cmbKneeDepth.Enabled = True
                cmbKneeWidth.Enabled = True
            Case 4
                EnableToddlerHemTreatment(True)
                cmbHemCir.Enabled = False
                cmbKneeDepth.Enabled = False
                cmbKneeWidth.Enabled = False
                cmbFlare.Enabled = False
        End Select

    End Sub

    ''' <summary>
    ''' Copies the upper closure into the lower and back closures. Back-closure codes differ from
    ''' upper codes: a back zipper is 4 for UClosure but 1 for BClosure. The button-size combo is
    ''' enabled only for codes 1 and 6. Collar and pleats are re-evaluated for every code, including
    ''' unlisted ones.
    ''' </summary>
    Friend Sub SetToddlerClosureOptions()
        Select Case udtStyle.UClosure
            Case 0
                udtStyle.LClosure = 0 : udtStyleText.LClosure = "No Closure"
                udtStyle.BClosure = 0 : udtStyleText.BClosure = "No Closure"
                cmbButton.Enabled = False
            Case 1
                udtStyle.LClosure = 1
                udtStyleText.LClosure = "Front Button"
                udtStyle.BClosure = 0 : udtStyleText.BClosure = "No Closure"
                cmbButton.Enabled = True
            Case 3
                udtStyle.LClosure = 3
                udtStyleText.LClosure = "Front Zipper"
                udtStyle.BClosure = 0 : udtStyleText.BClosure = "No Closure"
                cmbButton.Enabled = False
            Case 6
                udtStyle.BClosure = 3
                udtStyleText.BClosure = "Back Button"
                udtStyle.LClosure = 6
                cmbButton.Enabled = True
            Case 4
                udtStyle.LClosure = 4
                udtStyleText.LClosure = "Back Zipper"
                udtStyle.BClosure = 1
                udtStyleText.BClosure = "Back Zipper"
                cmbButton.Enabled = False
        End Select
        ResetCollarOption()
        EnableToddlerPleatsByStyle()

    End Sub

    Friend Sub SetToddlerHemTreatmentOptions()
        ' Hem width is reset to the general seam allowance on every call. The three combos are
        ' then disabled and re-enabled according to the hem treatment.
        udtSetting.HemWidth = udtSetting.SeamAll
        cmbFootLength.Enabled = False
        cmbRuffleGathers.Enabled = False
        cmbRuffleWidth.Enabled = False
        Select Case udtStyle.HemlineTreatment
            Case 0 : udtSetting.RuffleWidth = 0
            Case 1
                cmbRuffleGathers.Enabled = True
                cmbRuffleWidth.Enabled = True
                ' Converts the displayed ruffle width back to stored units; for example, "5" with
                ' dUnits 2.54 gives about 1.97. CDbl throws on non-numeric text, and this routine
                ' has no Try.
                udtSetting.RuffleWidth = CDbl(cmbRuffleWidth.Text) / udtGlobal.dUnits
            Case 2, 8
                cmbRuffleWidth.Enabled = True
                udtSetting.RuffleWidth = CDbl(cmbRuffleWidth.Text) / udtGlobal.dUnits
            ' Treatment 12 enables only the foot-length combo.
            Case 12 : cmbFootLength.Enabled = True
        End Select

        Select Case udtStyleText.UStyle
            ' Pant-type styles store their length in PantsFinLength. CInt rounds after the
            ' division, so "20" with dUnits 2.54 gives 7.87 and stores 8.
            Case "Classic Pants", "Pants", "Jeans", "Culottes", "Skort", "Dojo Pants", "Sweat Pants", "Panel Pants", "Playsuit", "Overalls", "Sleeper" : udtSetting.PantsFinLength = CInt(CInt(cmbPantLength.Text) / udtGlobal.dUnits)
            Case "Two Piece Dress", "Skirt" : udtSetting.FinLength = CInt(CInt(cmbSkirtLength.Text) / udtGlobal.dUnits)
            ' Other garments store the length less udtMeas.Cb. For example, "10" with dUnits 1 and
            ' Cb 4 stores 6.
            Case Else : udtSetting.FinLength = CInt(CInt(cmbLength.Text) / udtGlobal.dUnits) - CInt(udtMeas.Cb)
        End Select

    End Sub

    Friend Sub SetToddlerFrontNeckOptions()
        ChangeToddlerFrontNeckDepth()
        AllFormSettings.EnableNeckShape()
        cmbFNeckDepth.Enabled = True
        cmbBNeckDepth.Enabled = True
        ' The collar resets to none only when no saved style is being loaded, so a loaded collar
        ' survives.
        If gbLoadStyle = False Then
            udtStyle.CollarStyle = 0 'NO_COLLAR
            udtStyleText.CollarStyle = "No Collar"
        End If

        Select Case udtStyle.FNeckline
            ' These necklines cannot take a centre-front box pleat, so both the stored flag and
            ' the checkbox are cleared.
            Case 2, 3, 5, 11
                udtStyle.CFBoxPleat = False
                chkCfBoxPleat.Enabled = False
                chkCfBoxPleat.Checked = False
            Case Else 'non boxpleat necklines
                EnableToddlerPleatsByStyle()
        End Select
        Select Case udtStyle.FNeckline
            ' Neckline 11 always forces collar 26, even while loading. It then disables closures
            ' 0, 4 and 6 and moves any of those selections to front button 1.
            Case 11 'blouse_gol
                udtStyle.CollarStyle = 26
                udtStyleText.CollarStyle = "Notched Collar"
                UClosureBtns(0).Enabled = False
                UClosureBtns(6).Enabled = False
                UClosureBtns(4).Enabled = False
                Select Case udtStyle.UClosure
                    Case 0, 4, 6
                        udtStyle.UClosure = 1 : udtStyleText.UClosure = "Front Button"
                        UClosureBtns(udtStyle.UClosure).Checked = True
                End Select
            Case Else 'rest of necklines
                ' For other necklines, buttons are enabled by upper style only; the current
                ' closure selection is not changed.
                Select Case udtStyleText.UStyle
                    Case "Leotard"
                        UClosureBtns(0).Enabled = True : UClosureBtns(6).Enabled = False
                        UClosureBtns(4).Enabled = True
                    Case "Jumpsuit", "Vest"
                        UClosureBtns(0).Enabled = False : UClosureBtns(6).Enabled = False
                        UClosureBtns(4).Enabled = False
                    Case Else
                        UClosureBtns(0).Enabled = True : UClosureBtns(6).Enabled = True
                        UClosureBtns(4).Enabled = True
                End Select
        End Select
    End Sub

    Friend Sub SetToddlerHemSweepOptions()
        ' Sweep codes 1 and 3 disable flare, and other unlisted codes leave it alone.
        Select Case udtStyle.HemlineSweep
            Case 1, 3
                cmbFlare.Enabled = False
            Case 2
                cmbFlare.Enabled = True
                ' Both statements are governed by the If. A zero flare becomes 2, and the display
                ' uses CInt rather than RoundNum.
                If udtSetting.HemFlare = 0 Then udtSetting.HemFlare = 2 : cmbFlare.Text = CInt(udtSetting.HemFlare * udtGlobal.dUnits).ToString

        End Select

    End Sub

    Friend Sub SetToddlerBodiceLengthOptions()
        ' Length codes map to default depths: 4 or 5 to HipDepth, 0 to KneeDepth, and 1 to zero.
        ' The combo then shows the value times dUnits. Other codes leave FinLength and the combo
        ' as they were.
        Select Case udtStyle.ULength
            Case 4, 5 '4)"High Hip 2)"Low Hip"
                udtSetting.FinLength = CInt(udtDefault.HipDepth)
                cmbLength.Text = RoundNum(udtSetting.FinLength * udtGlobal.dUnits).ToString
            Case 0 '0)"Knee"
                udtSetting.FinLength = CInt(udtDefault.KneeDepth)
                cmbLength.Text = RoundNum(udtSetting.FinLength * udtGlobal.dUnits).ToString
            Case 1
                udtSetting.FinLength = 0     '3)"Under Arm"
                cmbLength.Text = RoundNum(udtSetting.FinLength * udtGlobal.dUnits).ToString
        End Select

    End Sub

    Friend Sub SetToddlerCollarWidth()
        ' Unit mode 0 shows the stored width as is. Mode 1 shows it times dUnits, but the default
        ' of 1 is written as the literal "2.5". Other unit modes change nothing.
        Select Case udtGlobal.iUnits
            Case 0
                If udtSetting.CollarWidth = 0 Then
                    cmbCollar.Text = "1" : udtSetting.CollarWidth = 1
                Else
                    cmbCollar.Text = CStr(udtSetting.CollarWidth)
                End If
            Case 1
                If udtSetting.CollarWidth = 0 Then
                    udtSetting.CollarWidth = 1 : cmbCollar.Text = "2.5"
                Else
                    cmbCollar.Text = (udtSetting.CollarWidth * udtGlobal.dUnits).ToString
                End If
        End Select

    End Sub

    ''' <summary>
    ''' Cuff codes 1, 3, 8 and 20 enable the length combo and leave the width combo in its previous
    ''' state.
    ''' </summary>
    Friend Sub SetToddlerSleeveCuffs()
        Select Case udtStyle.SleeveCuff
            Case 0
                cmbSleeveCuffLength.Enabled = False
                cmbSleeveCuffWidth.Enabled = False
            Case 1, 3, 8, 20
                cmbSleeveCuffLength.Enabled = True
            Case Else
                cmbSleeveCuffLength.Enabled = False
                cmbSleeveCuffWidth.Enabled = True
        End Select

    End Sub

    ''' <summary>
    ''' Only sleeve styles 2 and 8 react. Seam 1 enables length and hem circumference, seam 2
    ''' enables length only, and any other seam leaves both combos alone.
    ''' </summary>
    Friend Sub SetToddlerSleeveSeams()
        Select Case udtStyle.SleeveStyle
            Case 2, 8
                Select Case udtStyle.SleeveSeam
                    Case 1
                        cmbSleeveLength.Enabled = True
                        cmbSleeveHemCir.Enabled = True
                    Case 2
                        cmbSleeveLength.Enabled = True
                        cmbSleeveHemCir.Enabled = False
                End Select
        End Select

    End Sub

    ''' <summary>
    ''' Leg style 5 cannot be left without a closure, so button 0 is disabled and closures 0, 1 and
    ''' 6 move to front zipper 3. Other leg styles move button closures 1 and 6 to no closure.
    ''' Either move also clears the back closure.
    ''' </summary>
    Friend Sub SetToddlerLeotardLegStyle()
        Select Case udtStyle.LeotardLegStyle
            Case 5
                UClosureBtns(0).Enabled = False
                UClosureBtns(3).Enabled = True : UClosureBtns(4).Enabled = True
                Select Case udtStyle.UClosure
                    Case 0, 1, 6
                        udtStyle.UClosure = 3 : udtStyleText.UClosure = "Front Zipper"
                        UClosureBtns(udtStyle.UClosure).Checked = True
                        udtStyle.BClosure = 0 : udtStyleText.BClosure = "No Closure"
                End Select
            Case Else
                Select Case udtStyle.UClosure
                    Case 1, 6
                        udtStyle.UClosure = 0 : udtStyleText.UClosure = "No Closure"
                        UClosureBtns(udtStyle.UClosure).Checked = True
                        udtStyle.BClosure = 0 : udtStyleText.BClosure = "No Closure"
                End Select
        End Select
    End Sub
End Module
