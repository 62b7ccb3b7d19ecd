' Sets which combo boxes, check boxes and option buttons on the style form are enabled after a
' garment type, style, yoke, hem, pleat or neckline choice changes, and resets choices that are no
' longer available. Every routine works on shared module-level state: numeric choices in udtStyle,
' their labels in udtStyleText, measurements in udtSetting, defaults in udtDefault, and button
' arrays indexed by those same numeric codes, so each code must stay a valid index into its array.
' Most resets are skipped while gbLoadStyle is True, which keeps stored choices and only
' recomputes enabled states, though some routines reset regardless. The routines call one another,
' and several calls to the ...ByStyle routines are skipped while the matching gbSet flag is True.
' Shown values are internal settings multiplied by udtGlobal.dUnits and rounded.
Imports DevExpress.XtraEditors
Module modEnableFormSettings

    ''' <summary>
    ''' Prepares the form for the current garment type: clears the option groups, picks a default
    ''' zipper, enables the general upper-body combos, then applies per-type rules for types 5, 4
    ''' and 2. Exceptions are passed to GeneralError with this method's name, so a failing step
    ''' stops the rest of the enabling.
    ''' </summary>
    Friend Sub EnableUpperStyleSettings()
        Try
            ' The option resets and the hem sweep default run only when gbLoadStyle is False, so
            ' stored option choices are kept while it is True. The zipper and enabled states below
            ' are applied either way.
            If gbLoadStyle = False Then
                Call ResetStyleName(True)
                Call ResetFrontNecklineOption()
                Call ResetBackNecklineOption()
                Call ResetFrontDartOption()
                Call ResetBackDartOption()
                Call ResetFrontClosureOption()
                Call ResetBackClosureOption()
                Call ResetCollarOption()
                Call ResetSleeveOption()
                ' Garment type 5 keeps its current hemline sweep. Every other type goes back to
                ' sweep code 1, and its button is checked through the same index.
                If giGarmentType <> 5 Then
                    udtStyle.HemlineSweep = 1
                    udtStyleText.HemlineSweep = "Straight"
                    HemSweepBtns(udtStyle.HemlineSweep).Checked = True
                End If
            End If
            ' The zipper is forced on every call, even while gbLoadStyle is True. Type 4 gets code
            ' 3 and every other type gets code 0, with the combo text kept in step with the
            ' number.
            Select Case giGarmentType
                Case 4
                    udtSetting.ZipperType = 3
                    cmbZipperType.Text = "Separating"
                Case Else
                    udtSetting.ZipperType = 0
                    cmbZipperType.Text = "Centered"
            End Select
            cmbFNeckDepth.Enabled = True
            cmbBNeckDepth.Enabled = True
            cmbNeckWidth.Enabled = True
            cmbNeckPoint.Enabled = True
            cmbNeckSplit.Enabled = True
            cmbArmhole.Enabled = True
            cmbSideArmPoint.Enabled = True
            cmbDartWidth.Enabled = True
            cmbShoulderLength.Enabled = True
            cmbShoulderPoint.Enabled = True
            cmbShoulderHeight.Enabled = True
            cmbLength.Enabled = True
            cmbFlare.Enabled = True
            cmbFLDartLength.Enabled = True
            cmbBLDartLength.Enabled = True
            cmbFUDartLength.Enabled = True
            cmbBUDartLength.Enabled = True
            cmbChestEase.Enabled = True
            ' Waist ease, hip ease and pleat width start disabled here. EnableWaistFit and
            ' EnablePleatSettings turn them back on when the fit or pleat choices allow it.
            cmbWaistEase.Enabled = False
            cmbHipEase.Enabled = False
            cmbPleatWidth.Enabled = False
            ' For garment type 1, facings and hem width are not touched here, so they keep
            ' whatever enabled state they already had.
            If giGarmentType <> 1 Then cmbFacings.Enabled = True
            If giGarmentType <> 1 Then cmbHemWidth.Enabled = True
            If giGarmentType = 2 Then cmbCasingWidth.Enabled = False
            ' The button combo is enabled only for upper closure codes 1, 2 and 4.
            Select Case udtStyle.UClosure
                Case 1, 2, 4
                    cmbButton.Enabled = True
                Case Else
                    cmbButton.Enabled = False
            End Select
            Select Case giGarmentType
                Case 5
                    ' The style label is compared as an exact, case-sensitive string. Only
                    ' "Leotard" switches off the pant lengths and crotch cut, and
                    ' EnableInitialStyleSettings then disables further leg controls for that
                    ' style.
                    If udtStyleText.UStyle = "Leotard" Then
                        Call EnablePantLengths(False)
                        Call EnablePantsCrotchCut(False)
                    Else
                        Call EnablePantLengths(True)
                        Call EnablePantsCrotchCut(True)
                    End If
                    cmbCrotchEase.Enabled = True
                    cmbCrotchWidth.Enabled = False
                    cmbFCrotchExt.Enabled = True
                    cmbBCrotchExt.Enabled = True
                    chkPantGusset.Enabled = True
                    cmbLength.Enabled = True
                    cmbHipDepth.Enabled = True
                    cmbHipShape.Enabled = True
                    cmbKneeDepth.Enabled = True
                    cmbKneeWidth.Enabled = True
                    cmbHemCir.Enabled = True
                    cmbPantHemMove.Enabled = True
                    ' All four bikini style buttons start disabled for type 5.
                    ' EnableInitialStyleSettings re-enables them only for the Leotard style.
                    BikiniStyleBtns(1).Enabled = False
                    BikiniStyleBtns(2).Enabled = False
                    BikiniStyleBtns(3).Enabled = False
                    BikiniStyleBtns(4).Enabled = False
                    udtSetting.PantHemMove = udtDefault.PantHemMove
                    ' The stored hem move is in internal units. It is shown as value × dUnits
                    ' rounded to RoundUnits decimals; for example, 1.25 with dUnits 2.54 and
                    ' RoundUnits 1 displays "3.2".
                    cmbPantHemMove.Text = Math.Round(udtSetting.PantHemMove * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
                Case 4
                    ' Type 4 has no raised waist, kick pleat or belts. Both the check boxes and
                    ' the udtStyle flags are cleared so the form and the stored state agree.
                    udtSetting.RaiseWaist = 0
                    cmbRaiseWaist.Text = "0"
                    cmbRaiseWaist.Enabled = False
                    cmbKickPleat.Enabled = False
                    cmbBeltWidth.Enabled = False
                    chkBeltFront.Checked = False
                    udtStyle.BeltedFront = False
                    chkBeltBack.Checked = False
                    udtStyle.BeltedBack = False
                    Select Case udtStyleText.UStyle
                        Case "Box"
                            ' For the Box style the current tummy text is read back into internal
                            ' units. Math.Round with no digit count gives a whole number, so "2"
                            ' with dUnits 2.54 becomes 2 / 2.54 ≈ 0.79, which rounds to 1. CDbl
                            ' throws on non-numeric text, and the Catch below handles it.
                            udtSetting.TummyAdj = Math.Round(CDbl(cmbTummyAdj.Text) / udtGlobal.dUnits)
                        Case Else
                            cmbTummyAdj.Enabled = False
                            cmbTummyAdj.Text = "0"
                            udtSetting.TummyAdj = 0
                    End Select
                Case 2
                    ' Type 2 clears casing in three places (enabled state, udtStyle flag and check
                    ' box) and locks the hemline sweep buttons, leaving the sweep code as set
                    ' above.
                    chkCasing.Enabled = False
                    udtStyle.Casing = False
                    chkCasing.Checked = False
                    cmbTummyAdj.Enabled = True
                    cmbCfExtension.Enabled = True
                    cmbCbExtension.Enabled = True
                    HemSweepBtns(1).Enabled = False
                    HemSweepBtns(2).Enabled = False
            End Select
        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            Call GeneralError(sProcName, ex)
        End Try
    End Sub
    ''' <summary>
    ''' Applies style-specific adjustments keyed on the exact style label, after
    ''' EnableUpperStyleSettings has set the general state. Labels not listed change nothing. There
    ''' is no Try block, so an exception goes to the caller.
    ''' </summary>
    Friend Sub EnableInitialStyleSettings()
        Select Case udtStyleText.UStyle
            Case "Classic Vest", "Formal Vest"
                ' Vests get one front and one back torso dart, with the buttons checked through
                ' the same count used as an index, and ChangeFinishedLength(2).
                udtStyle.NumFTorsoDarts = 1
                FTorsoDartBtns(udtStyle.NumFTorsoDarts).Checked = True
                udtStyle.NumBTorsoDarts = 1
                BTorsoDartBtns(udtStyle.NumBTorsoDarts).Checked = True
                Call ChangeFinishedLength(2)
            Case "Dress Shirt"
                cmbBYokeDepth.Enabled = True
                cmbFYokeDepth.Enabled = False
            Case "Bolero Vest"
                cmbLength.Enabled = False
                ' Bolero and Bolero Vest force the neck width to 1.0 internal units and refresh
                ' the combo with the RoundUnits rounding used elsewhere.
                udtSetting.NeckWidth = 1.0#
                cmbNeckWidth.Text = Math.Round(udtSetting.NeckWidth * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
            Case "Wrap Shirt"
                cmbLength.Enabled = False
            Case "Bolero"
                cmbLength.Enabled = False
                cmbButton.Enabled = False
                udtStyle.CollarStyle = 0
                udtSetting.NeckWidth = 1.0#
                cmbNeckWidth.Text = Math.Round(udtSetting.NeckWidth * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
            Case "Tail Coat"
                ' Tail Coat disables the peplum buttons, belts and belt width through
                ' EnablePeplumStyles(False), then re-enables the two belt check boxes. The order
                ' matters: reversing these lines would leave the belts disabled.
                EnablePeplumStyles(False)
                Call ChangeFinishedLength(3)
                cmbRaiseWaist.Enabled = True
                chkBeltFront.Enabled = True
                chkBeltBack.Enabled = True
            Case "Peplum"
                EnablePeplumStyles(True)
                cmbRaiseWaist.Enabled = True
                chkBeltFront.Enabled = True
                chkBeltBack.Enabled = True
            Case "Jeans"
                Call ChangeFinishedHemLength(2)
            Case "Trench Coat"
                ' Trench Coat sets sweep code 2 and a flare of 3. These combos use Math.Round
                ' without RoundUnits, so they show whole numbers; 3 × 2.54 = 7.62 shows as "8".
                udtStyle.HemlineSweep = 2
                udtSetting.HemFlare = 3
                cmbFlare.Text = Math.Round(udtSetting.HemFlare * udtGlobal.dUnits).ToString
                cmbFlare.Enabled = True
                udtSetting.ShoulderHeight = udtDefault.ShoulderHeight
                cmbShoulderHeight.Text = Math.Round(udtSetting.ShoulderHeight * udtGlobal.dUnits).ToString
                udtSetting.ArmDropSetting = 1
                cmbArmhole.Text = Math.Round(udtSetting.ArmDropSetting * udtGlobal.dUnits).ToString
            Case "Leotard"
                ' Leotard switches off leg style, hemlines and crotch cut, opens the four bikini
                ' buttons and crotch width, and turns off the gusset both in the form and in
                ' udtStyle.
                Call EnablePantsLegStyle(False)
                Call EnablePantsHemlines(False)
                Call EnablePantsCrotchCut(False)
                BikiniStyleBtns(1).Enabled = True
                BikiniStyleBtns(2).Enabled = True
                BikiniStyleBtns(3).Enabled = True
                BikiniStyleBtns(4).Enabled = True
                cmbCrotchWidth.Enabled = True
                cmbHipEase.Enabled = False
                cmbWaistEase.Enabled = False
                cmbCrotchEase.Enabled = False
                chkPantGusset.Enabled = False
                chkPantGusset.Checked = False
                udtStyle.PantGusset = False
                cmbShoulderLength.Enabled = False
                cmbLength.Enabled = False
                cmbKneeDepth.Enabled = False
                cmbKneeWidth.Enabled = False
                cmbHemCir.Enabled = False
                cmbHipShape.Enabled = False
                cmbHipDepth.Enabled = False
                cmbPantHemMove.Enabled = False
                cmbFCrotchExt.Enabled = False
                cmbBCrotchExt.Enabled = False
            Case "Bodysuit"
                ' Bodysuit disables every pant leg style and then re-enables only buttons 1 and 3.
                ' This call must come before those two lines.
                Call EnablePantsLegStyle(False)
                Call EnablePantsCrotchCut(False)
                PantLegStyleBtns(1).Enabled = True
                PantLegStyleBtns(3).Enabled = True
                chkPantGusset.Enabled = False
                chkPantGusset.Checked = False
                udtStyle.PantGusset = False
                cmbPantHemMove.Enabled = False
                cmbHipShape.Enabled = False
                cmbFCrotchExt.Enabled = False
                cmbBCrotchExt.Enabled = False
        End Select
    End Sub
    ''' <summary>
    ''' Enables or disables both back shape buttons. When disabling while gbLoadStyle is False, a
    ''' "Shaped" choice falls back to code 1 "Straight". Any other choice is left as it is.
    ''' </summary>
    Friend Sub EnableCbShape(bEnabled As Boolean)
        CbStyleBtns(1).Enabled = bEnabled
        CbStyleBtns(2).Enabled = bEnabled
        If bEnabled = False And gbLoadStyle = False Then
            If udtStyleText.CbBackStyle = "Shaped" Then
                udtStyle.CbBackStyle = 1
                udtStyleText.CbBackStyle = "Straight"
                CbStyleBtns(udtStyle.CbBackStyle).Checked = True
            End If
        End If
    End Sub
    ''' <summary>
    ''' Works out whether the shoulder placket is allowed. It starts from a list of styles that
    ''' allow it, then back dart codes 8 and 9 or front neckline codes 11, 13 and 15 veto it. Each
    ''' later test can only turn the flag off, never back on.
    ''' </summary>
    Friend Sub EnableShoulderPlacketByStyle()
        Dim bFlag As Boolean = False
        Try

            Select Case udtStyleText.UStyle

                Case "Classic", "Sleeveless", "Tee Shirt", "Tank", "Dolman", "Peplum", "Side Placket"

                    bFlag = True

                Case Else
            End Select
            Select Case udtStyle.BDarts
                Case 8, 9
                    bFlag = False
                Case Else
            End Select
            Select Case udtStyle.FNeckline
                Case 11, 13, 15
                    bFlag = False
                Case Else
            End Select
            chkShoulderPlacket.Enabled = bFlag
            ' A disallowed placket is also unchecked and cleared in udtStyle, but only while
            ' gbLoadStyle is False. While it is True, a stored placket stays checked on a disabled
            ' box.
            If bFlag = False And gbLoadStyle = False Then
                chkShoulderPlacket.Checked = False
                udtStyle.ShoulderPlacket = False
            End If
        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            Call GeneralError(sProcName, ex)
        End Try
    End Sub
    ''' <summary>
    ''' Sets all hem shape buttons on or off, then applies neckline and front dart limits. Any limit
    ''' that blocks the current shape puts it back to code 1 "Straight".
    ''' </summary>
    Friend Sub EnableHemShape(bEnabled As Boolean)
        Try
            Dim Ctr As Integer
            ' The loop starts at index 1, so element 0 of HemShapeBtns is never changed. Nothing
            ' entries are skipped.
            For Ctr = 1 To HemShapeBtns.Count - 1
                If HemShapeBtns(Ctr) IsNot Nothing Then
                    HemShapeBtns(Ctr).Enabled = bEnabled
                End If
            Next
            ' Disabling resets the shape only while gbLoadStyle is False. The neckline and dart
            ' checks below run even while it is True, so they can still change a stored shape.
            If gbLoadStyle = False And bEnabled = False Then
                udtStyle.HemShape = 1
                udtStyleText.HemShape = "Straight"
                HemShapeBtns(udtStyle.HemShape).Checked = True
            End If
            Select Case udtStyle.FNeckline
                ' Front necklines 12 and 13 block shapes 4 and 5. Front dart codes 1 and 2 block
                ' shape 4. Either test alone can force the shape back to 1.
                Case 12, 13
                    HemShapeBtns(5).Enabled = False
                    HemShapeBtns(4).Enabled = False
                    Select Case udtStyle.HemShape
                        Case 4, 5
                            udtStyle.HemShape = 1
                            udtStyleText.HemShape = "Straight"
                            HemShapeBtns(1).Checked = True
                        Case Else
                    End Select
                Case Else
            End Select
            Select Case udtStyle.FDarts
                Case 1, 2
                    HemShapeBtns(4).Enabled = False
                    Select Case udtStyle.HemShape
                        Case 4
                            udtStyle.HemShape = 1
                            udtStyleText.HemShape = "Straight"
                            HemShapeBtns(udtStyle.HemShape).Checked = True
                        Case Else
                    End Select
                Case Else
            End Select
        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            Call GeneralError(sProcName, ex)
        End Try
    End Sub
    ''' <summary>
    ''' Enables the three waist fit buttons. While gbLoadStyle is False it also stores iSelect as
    ''' the fit; values outside 1–3 leave the fit unchanged. The current fit is then checked, and
    ''' ease combos are enabled for every fit except 3.
    ''' </summary>
    Friend Sub EnableWaistFit(bEnabled As Boolean, iSelect As Integer)
        WaistFitBtns(1).Enabled = bEnabled
        WaistFitBtns(3).Enabled = bEnabled
        WaistFitBtns(2).Enabled = bEnabled
        If gbLoadStyle = False Then
            Select Case iSelect
                Case 1
                    udtStyle.WaistFit = 1
                    udtStyleText.WaistFit = "Fitted"
                Case 2
                    udtStyle.WaistFit = 2
                    udtStyleText.WaistFit = "Semi-Fitted"
                Case 3
                    udtStyle.WaistFit = 3
                    udtStyleText.WaistFit = "Unfitted"
            End Select
        End If
        ' WaistFit is used directly as a button index, so it must already be 1, 2 or 3 when this
        ' line runs, loaded or not.
        WaistFitBtns(udtStyle.WaistFit).Checked = True
        ' Fit 3 disables waist and hip ease. Every shown caller passes iSelect 3, so outside a
        ' load those callers always end with the eases disabled.
        Select Case udtStyle.WaistFit
            Case 3
                cmbWaistEase.Enabled = False
                cmbHipEase.Enabled = False
            Case Else
                cmbWaistEase.Enabled = True
                cmbHipEase.Enabled = True
        End Select
    End Sub
    ''' <summary>
    ''' Enables or disables all peplum buttons from index 1 up, together with both belt check boxes
    ''' and the belt width. It does not change any stored choice.
    ''' </summary>
    Friend Sub EnablePeplumStyles(bEnabled As Boolean)
        Try
            Dim Ctr As Integer
            For Ctr = 1 To PeplumBtns.Count - 1
                If PeplumBtns(Ctr) IsNot Nothing Then
                    PeplumBtns(Ctr).Enabled = bEnabled
                End If
            Next
            chkBeltBack.Enabled = bEnabled
            chkBeltFront.Enabled = bEnabled
            cmbBeltWidth.Enabled = bEnabled
        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            Call GeneralError(sProcName, ex)
        End Try
    End Sub
    ''' <summary>
    ''' Enables both sweep buttons. Disabling while gbLoadStyle is False resets the sweep to code 1
    ''' and disables flare. Whatever happens, a sweep of 2 re-enables flare afterwards.
    ''' </summary>
    Friend Sub EnableHemlineSweep(bEnabled As Boolean)
        Try
            HemSweepBtns(1).Enabled = bEnabled
            HemSweepBtns(2).Enabled = bEnabled
            If bEnabled = False And gbLoadStyle = False Then
                udtStyle.HemlineSweep = 1
                udtStyleText.HemlineSweep = "Straight"
                HemSweepBtns(udtStyle.HemlineSweep).Checked = True
                cmbFlare.Enabled = False
            End If
            ' When enabling with sweep 1, the flare combo keeps its previous enabled state,
            ' because only code 2 touches it here.
            If udtStyle.HemlineSweep = 2 Then cmbFlare.Enabled = True
        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            Call GeneralError(sProcName, ex)
        End Try
    End Sub
    ''' <summary>
    ''' Unlike the hem shape loop, this loop starts at index 0, because treatment 0 "None" has a
    ''' button of its own. It is the button checked after a reset.
    ''' </summary>
    Friend Sub EnableHemTreatment(bEnabled As Boolean)
        Try
            Dim Ctr As Integer
            For Ctr = 0 To HemBtns.Count - 1
                If HemBtns(Ctr) IsNot Nothing Then
                    HemBtns(Ctr).Enabled = bEnabled
                End If
            Next
            If bEnabled = False And gbLoadStyle = False Then
                udtStyle.HemlineTreatment = 0
                udtStyleText.HemlineTreatment = "None"
                If HemBtns(udtStyle.HemlineTreatment) IsNot Nothing Then HemBtns(udtStyle.HemlineTreatment).Checked = True
            End If
            ' The ruffle width is disabled first and then enabled only for treatments 2 and 4, so
            ' it always ends up matching the current treatment.
            cmbRuffleWidth.Enabled = False
            Select Case udtStyle.HemlineTreatment
                Case 2, 4
                    cmbRuffleWidth.Enabled = True
                Case Else
            End Select
        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            Call GeneralError(sProcName, ex)
        End Try
    End Sub
    ''' <summary>
    ''' Another placket check that uses a block list instead of an allow list: every style not named
    ''' allows the placket, and front necklines 11, 13 and 15 still veto it. There are no back dart
    ''' tests and no Try block.
    ''' </summary>
    Friend Sub EnableShoulderPlacket()
        Dim bFlag As Boolean
        Select Case udtStyleText.UStyle
            Case "Raglan", "Warm Up Jacket", "Bolero Vest", "Classic Vest", "Bolero", "Kimono", "Dress Shirt", "Bib Top", "Shrug", "Cape", "Poncho", "Hooded Wrap", "Formal Vest", "Hoodie", "Wrap Shirt", "Banded Tank"
                bFlag = False
            Case Else
                bFlag = True
        End Select
        Select Case udtStyle.FNeckline
            Case 11, 13, 15
                bFlag = False
            Case Else
        End Select
        chkShoulderPlacket.Enabled = bFlag
        If bFlag = False And gbLoadStyle = False Then
            chkShoulderPlacket.Checked = False
            udtStyle.ShoulderPlacket = False
        End If
    End Sub
    ''' <summary>
    ''' Enables or disables both yokes together. The yoke flags and check boxes are set to bEnabled
    ''' even while gbLoadStyle is True, and style 1 "Straight" with seam 3 "Armscye" is always
    ''' selected.
    ''' </summary>
    Friend Sub EnableYokes(bEnabled As Boolean)
        Try
            cmbFYokeDepth.Enabled = bEnabled
            cmbBYokeDepth.Enabled = bEnabled
            chkFYoke.Enabled = bEnabled
            chkBYoke.Enabled = bEnabled
            udtStyle.FYoke = bEnabled
            udtStyle.BYoke = bEnabled
            chkFYoke.Checked = bEnabled
            chkBYoke.Checked = bEnabled

            YokeStyleBtns(1).Enabled = bEnabled
            YokeStyleBtns(2).Enabled = bEnabled
            YokeStyleBtns(3).Enabled = bEnabled
            YokeStyleBtns(4).Enabled = bEnabled
            YokeSeamBtns(3).Enabled = bEnabled
            YokeSeamBtns(2).Enabled = bEnabled
            YokeSeamBtns(1).Enabled = bEnabled
            YokeSeamBtns(4).Enabled = bEnabled
            YokeSeamBtns(5).Enabled = bEnabled
            udtStyle.YokeStyle = 1
            udtStyleText.YokeStyle = "Straight"
            YokeStyleBtns(udtStyle.YokeStyle).Checked = True
            udtStyle.YokeSeam = 3
            udtStyleText.YokeSeam = "Armscye"
            YokeSeamBtns(udtStyle.YokeSeam).Checked = True
            ' Dress Shirt keeps back yoke depth editable even when yokes are disabled, which
            ' matches the back-yoke-only setup in EnableInitialStyleSettings.
            If udtStyleText.UStyle = "Dress Shirt" Then
                cmbBYokeDepth.Enabled = True
            End If
        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            Call GeneralError(sProcName, ex)
        End Try
    End Sub
    ''' <summary>
    ''' Runs after the front yoke choice changes. It reloads the front neckline list, sets the yoke
    ''' style, seam and depth controls, then either resets the front neckline and darts (front yoke
    ''' on) or restores them by style (front yoke off).
    ''' </summary>
    Friend Sub EnableFrontYokes()
        Dim bEnabled As Boolean = False
        Call LoadFrontNecklinesListBox()
        ' Yoke style buttons are usable if either yoke is on, but seam 5 is offered only when
        ' there is a front yoke.
        If udtStyle.FYoke = True Or udtStyle.BYoke = True Then
            bEnabled = True
        End If
        YokeStyleBtns(1).Enabled = bEnabled
        YokeStyleBtns(2).Enabled = bEnabled
        YokeStyleBtns(3).Enabled = bEnabled
        YokeStyleBtns(4).Enabled = bEnabled
        cmbFYokeDepth.Enabled = bEnabled
        YokeSeamBtns(5).Enabled = udtStyle.FYoke
        ' With no front yoke the seam goes back to 3 "Armscye", even while gbLoadStyle is True,
        ' because this reset has no load guard.
        If udtStyle.FYoke = False Then
            udtStyle.YokeSeam = 3
            udtStyleText.YokeSeam = "Armscye"
            YokeSeamBtns(udtStyle.YokeSeam).Checked = True
        End If
        Select Case udtStyleText.UStyle
            ' Dolman allows no seam choice and no yoke style 4. The seam is pinned to 3, and front
            ' darts are not touched on this path.
            Case "Dolman"
                YokeStyleBtns(4).Enabled = False
                YokeSeamBtns(3).Enabled = False
                YokeSeamBtns(2).Enabled = False
                YokeSeamBtns(1).Enabled = False
                YokeSeamBtns(4).Enabled = False
                YokeSeamBtns(5).Enabled = False
                udtStyle.YokeSeam = 3
                udtStyleText.YokeSeam = "Armscye"
                YokeSeamBtns(udtStyle.YokeSeam).Checked = True
                If udtStyle.FYoke = True Then
                    Call ResetFrontNecklineOption()
                ElseIf gbSetFrontNeck = False Then
                    Call EnableFrontNecklinesByStyle()
                End If
            Case Else
                If udtStyle.FYoke = True Or udtStyle.BYoke = True Then
                    bEnabled = True
                End If
                YokeSeamBtns(3).Enabled = bEnabled
                YokeSeamBtns(2).Enabled = bEnabled
                YokeSeamBtns(1).Enabled = bEnabled
                YokeSeamBtns(4).Enabled = bEnabled
                YokeSeamBtns(5).Enabled = udtStyle.FYoke
                If udtStyle.FYoke = True Then
                    ' A front yoke turns off the front darts. Yoke style 4 then stays available
                    ' only while the seam is 3, the same rule EnableBackYokes applies.
                    Call EnableFrontDarts(False)
                    Select Case udtStyle.YokeSeam
                        Case 1, 2, 4, 5
                            YokeStyleBtns(4).Enabled = False
                        Case 3
                            YokeStyleBtns(4).Enabled = True
                        Case Else
                    End Select
                    Call ResetFrontNecklineOption()
                Else
                    If gbSetFrontNeck = False Then
                        Call EnableFrontNecklinesByStyle()
                    End If
                    If gbSetFrontDarts = False Then
                        Call EnableFrontDartsByStyle()
                    End If
                End If
        End Select
    End Sub
    ''' <summary>
    ''' Runs after the back yoke choice changes. It sets the yoke style and seam buttons, then the
    ''' back closures and depth, and finally either disables the back neckline and darts (back yoke
    ''' on) or restores them by style.
    ''' </summary>
    Friend Sub EnableBackYokes()
        Dim bEnabled As Boolean = False
        If udtStyle.FYoke = True Or udtStyle.BYoke = True Then
            bEnabled = True
        End If
        YokeStyleBtns(1).Enabled = bEnabled
        YokeStyleBtns(2).Enabled = bEnabled
        YokeStyleBtns(3).Enabled = bEnabled
        YokeStyleBtns(4).Enabled = bEnabled
        ' Yoke style 4 needs both a front yoke and seam 3. Either test failing disables it, even
        ' though the loop above had enabled it.
        If udtStyle.FYoke = False Then
            YokeStyleBtns(4).Enabled = False
        End If
        If udtStyle.YokeSeam <> 3 Then
            YokeStyleBtns(4).Enabled = False
        End If
        Select Case udtStyleText.UStyle
            Case "Dolman"
                YokeStyleBtns(4).Enabled = False
                YokeSeamBtns(3).Enabled = False
                YokeSeamBtns(2).Enabled = False
                YokeSeamBtns(1).Enabled = False
                YokeSeamBtns(4).Enabled = False
                YokeSeamBtns(5).Enabled = False
            Case Else
                YokeSeamBtns(3).Enabled = bEnabled
                YokeSeamBtns(2).Enabled = bEnabled
                YokeSeamBtns(1).Enabled = bEnabled
                YokeSeamBtns(4).Enabled = bEnabled
                YokeSeamBtns(5).Enabled = udtStyle.FYoke
        End Select
        ' All back closures are re-enabled before closure 4 is blocked for a back yoke. If closure
        ' 4 was already chosen with a back yoke, the back closure option is reset.
        Call EnableBackClosures(True)
        BClosureBtns(4).Enabled = Not udtStyle.BYoke
        If udtStyle.BYoke = True And udtStyle.BClosure = 4 Then Call ResetBackClosureOption()
        cmbBYokeDepth.Enabled = bEnabled
        If udtStyle.BYoke = True Then
            Call EnableBackNecklines(False)
            Call EnableBackDarts(False)
            ' With a back yoke the back darts are disabled, then UB dart buttons 0 and 1 are
            ' re-enabled for seams 1, 3 and 5. Seams 2 and 4 leave them disabled.
            Select Case udtStyle.YokeSeam
                Case 1, 3, 5
                    UBDartBtns(0).Enabled = True
                    UBDartBtns(1).Enabled = True
                Case Else
            End Select
        Else
            If gbSetBackNeck = False Then
                Call EnableBackNecklinesByStyle()
            End If
            If gbSetBackDarts = False Then
                Call EnableBackDartsByStyle()
            End If
        End If
    End Sub
    ''' <summary>
    ''' Runs after the yoke seam changes. It restores dart defaults for sides with no yoke, adjusts
    ''' waist fit, applies the seam's rules for depth and yoke style, and finally sets the front
    ''' neckline list and resets the front neckline.
    ''' </summary>
    Friend Sub EnableYokeSeams()
        Dim bFrontNeckEnabled As Boolean = True

        Try
            Call LoadFrontNecklinesListBox()
            If gbSetFrontDarts = False And udtStyle.FYoke = False Then
                Call EnableFrontDartsByStyle()
            End If
            ' Darts are restored only for a side with no yoke whose darts were not already set. A
            ' yoked back then has its darts disabled after ChangeFrontYokeDepth.
            If gbSetBackDarts = False And udtStyle.BYoke = False Then
                Call EnableBackDartsByStyle()
            End If
            Call ChangeFrontYokeDepth()
            If udtStyle.BYoke = True Then
                Call EnableBackDarts(False)
            End If

            ' Seam 1 locks waist fit. Every other seam unlocks it. Both paths pass 3, so the fit
            ' becomes "Unfitted" whenever gbLoadStyle is False.
            Select Case udtStyle.YokeSeam
                Case 1
                    Call EnableWaistFit(False, 3)
                Case Else
                    Call EnableWaistFit(True, 3)
            End Select
            Select Case udtStyle.YokeSeam
                Case 5
                    cmbFYokeDepth.Enabled = udtStyle.FYoke
                    cmbBYokeDepth.Enabled = udtStyle.BYoke
                    YokeStyleBtns(1).Enabled = True
                    YokeStyleBtns(2).Enabled = True
                    YokeStyleBtns(3).Enabled = True
                    YokeStyleBtns(4).Enabled = False
                    If udtStyle.YokeStyle = 4 Then
                        udtStyle.YokeStyle = 1
                        udtStyleText.YokeStyle = "Straight"
                        YokeStyleBtns(udtStyle.YokeStyle).Checked = True
                    End If
                    If udtStyle.FYoke = True Then
                        Call ResetFrontDartOption()
                    End If

                    ' Seam 5 sets the front yoke depth to half of udtMeas.Cf and shows it as a
                    ' whole number; for example, Cf 9 gives 4.5, which displays as "11" with
                    ' dUnits 2.54. Yoke gathers are cleared.
                    udtSetting.FYokeDepth = udtMeas.Cf / 2
                    cmbFYokeDepth.Text = Math.Round(udtSetting.FYokeDepth * udtGlobal.dUnits).ToString
                    udtSetting.YokeGathers = 0
                    cmbShoulderDartPos.Enabled = True
                    UBDartBtns(0).Enabled = True
                    UBDartBtns(1).Enabled = True
                Case 4
                    ' Seam 4 keeps bFrontNeckEnabled False, so the front neckline list is disabled
                    ' at the end. All yoke styles are locked and the style is pinned to 1.
                    bFrontNeckEnabled = False
                    cmbFYokeDepth.Enabled = False
                    cmbBYokeDepth.Enabled = False
                    YokeStyleBtns(1).Enabled = False
                    YokeStyleBtns(2).Enabled = False
                    YokeStyleBtns(3).Enabled = False
                    YokeStyleBtns(4).Enabled = False
                    udtStyle.YokeStyle = 1
                    udtStyleText.YokeStyle = "Straight"
                    YokeStyleBtns(udtStyle.YokeStyle).Checked = True
                Case 3
                    cmbFYokeDepth.Enabled = False
                    cmbBYokeDepth.Enabled = False
                    YokeStyleBtns(1).Enabled = True
                    YokeStyleBtns(2).Enabled = True
                    YokeStyleBtns(3).Enabled = True
                    YokeStyleBtns(4).Enabled = True
                    UBDartBtns(0).Enabled = True
                    UBDartBtns(1).Enabled = True
                Case 1
                    YokeStyleBtns(1).Enabled = True
                    YokeStyleBtns(3).Enabled = True
                    YokeStyleBtns(2).Enabled = True
                    YokeStyleBtns(4).Enabled = False
                    If udtStyle.YokeStyle = 4 Then
                        udtStyle.YokeStyle = 1
                        udtStyleText.YokeStyle = "Straight"
                        YokeStyleBtns(udtStyle.YokeStyle).Checked = True
                    End If
                    cmbFYokeDepth.Enabled = udtStyle.FYoke
                    cmbBYokeDepth.Enabled = udtStyle.BYoke
                    ' Seam 1 keeps both depths within 3 to 5 internal units: 2.5 or 6 becomes 3,
                    ' while 4 stays 4. Each value is then shown as a rounded whole number.
                    If udtSetting.FYokeDepth < 3 Or udtSetting.FYokeDepth > 5 Then udtSetting.FYokeDepth = 3
                    cmbFYokeDepth.Text = Math.Round(udtSetting.FYokeDepth * udtGlobal.dUnits).ToString
                    If udtSetting.BYokeDepth < 3 Or udtSetting.BYokeDepth > 5 Then udtSetting.BYokeDepth = 3
                    cmbBYokeDepth.Text = Math.Round(udtSetting.BYokeDepth * udtGlobal.dUnits).ToString
                    If udtStyle.FYoke = True Then
                        Call EnableFrontTorsoDarts(False)
                        Call ResetFrontDartOption()
                    End If
                    ' A back yoke on seam 1 disables back torso darts and sets back darts to code
                    ' 0 "No Darts", checking button 0.
                    If udtStyle.BYoke = True Then
                        Call EnableBackTorsoDarts(False)
                        udtStyle.BDarts = 0
                        udtStyleText.BDarts = "No Darts"
                        UBDartBtns(udtStyle.BDarts).Checked = True
                    End If
                Case 2

                    cmbFYokeDepth.Enabled = udtStyle.FYoke
                    cmbBYokeDepth.Enabled = udtStyle.BYoke
                    YokeStyleBtns(2).Enabled = True
                    YokeStyleBtns(3).Enabled = True
                    YokeStyleBtns(4).Enabled = False
                    YokeStyleBtns(1).Enabled = False
                    ' Seam 2 allows only yoke styles 2 and 3. A current style of 1 or 4 moves to 3
                    ' "Vee".
                    If udtStyle.YokeStyle = 1 Or udtStyle.YokeStyle = 4 Then
                        udtStyle.YokeStyle = 3
                        udtStyleText.YokeStyle = "Vee"
                        YokeStyleBtns(udtStyle.YokeStyle).Checked = True
                    End If
            End Select
            ' These last two steps run for every seam and ignore gbLoadStyle, so the front
            ' neckline is reset after any seam change.
            lstFNeckStyles.Enabled = bFrontNeckEnabled
            Call ResetFrontNecklineOption()

        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            Call GeneralError(sProcName, ex)
        End Try
    End Sub
    ''' <summary>
    ''' Yoke styles 2 and 3 reset the dart option on each yoked side. Front yoke depth is editable
    ''' except for seam 3 with style 1.
    ''' </summary>
    Friend Sub EnableYokeSeamStyles()
        Select Case udtStyle.YokeStyle
            Case 2, 3
                If udtStyle.FYoke = True Then
                    Call ResetFrontDartOption()
                End If
                If udtStyle.BYoke = True Then
                    Call ResetBackDartOption()
                End If
        End Select
        If udtStyle.YokeSeam = 3 And udtStyle.YokeStyle = 1 Then
            cmbFYokeDepth.Enabled = False
        Else
            cmbFYokeDepth.Enabled = True
        End If
    End Sub
    ''' <summary>
    ''' Sweep 1 unlocks waist fit and disables flare. Sweep 2 locks waist fit, enables flare and
    ''' gives a zero flare the value 3. Both call EnableWaistFit with 3, and any other sweep changes
    ''' nothing.
    ''' </summary>
    Friend Sub EnableHemSweepSettings()
        Select Case udtStyle.HemlineSweep
            Case 1
                Call EnableWaistFit(True, 3)
                cmbFlare.Enabled = False
            Case 2
                Call EnableWaistFit(False, 3)
                cmbFlare.Enabled = True
                If udtSetting.HemFlare = 0 Then
                    udtSetting.HemFlare = 3
                    ' CInt rounds halves to the nearest even number, so 3 × 2.5 = 7.5 shows as
                    ' "8", while 3 × 2.5 would also round to 8 through Math.Round. This is a
                    ' whole-number display, unlike the RoundUnits form.
                    cmbFlare.Text = CInt(udtSetting.HemFlare * udtGlobal.dUnits).ToString
                End If
        End Select
    End Sub
    ''' <summary>
    ''' Runs after the hem shape changes. It restores front closures by style unless they are
    ''' already set, applies the rules for each shape code, and always ends with
    ''' EnablePleatsByStyle.
    ''' </summary>
    Friend Sub EnableHemShapeSettings()
        Try

            If gbSetFrontClosure = False Then Call EnableFrontClosuresByStyle()
            Select Case udtStyle.HemShape
                Case 1
                    ' Shape 1 restores sweep, treatment and centre extensions from the style, with
                    ' treatment skipped when gbSetHemTreatment is True. It disables front hem
                    ' depth.
                    Call EnableHemSweepByStyle()
                    If gbSetHemTreatment = False Then Call EnableHemlineTreatmentByStyle()
                    Call EnableCenterExtensionByStyle()
                    cmbFHemDepth.Enabled = False
                Case 2
                    ' Shapes 2 to 5 disable hemline sweep, treatment and the centre front
                    ' extension. Shape 2 also disables the centre back extension; shapes 3 to 5
                    ' enable it.
                    Call EnableHemlineSweep(False)
                    Call EnableHemTreatment(False)
                    Call EnableCfExtension(False)
                    Call EnableCbExtension(False)
                    cmbFHemDepth.Enabled = True
                Case 3
                    Call EnableHemlineSweep(False)
                    Call EnableHemTreatment(False)
                    Call EnableCfExtension(False)
                    Call EnableCbExtension(True)
                    ' Negating both sides means this test is FinLength <= LFDartLength. For
                    ' example, FinLength 8 with LFDartLength 10 disables both front torso dart
                    ' buttons and resets the count to 0, checking button 0.
                    If -udtSetting.FinLength >= -udtSetting.LFDartLength Then
                        FTorsoDartBtns(1).Enabled = False
                        FTorsoDartBtns(2).Enabled = False
                        If udtStyle.NumFTorsoDarts <> 0 Then
                            udtStyle.NumFTorsoDarts = 0
                            FTorsoDartBtns(udtStyle.NumFTorsoDarts).Checked = True
                        End If
                    Else
                        FTorsoDartBtns(1).Enabled = True
                        FTorsoDartBtns(2).Enabled = True
                    End If
                    cmbFHemDepth.Enabled = True
                Case 4
                    Call EnableHemlineSweep(False)
                    Call EnableHemTreatment(False)
                    Call EnableCfExtension(False)
                    Call EnableCbExtension(True)
                    ' Shape 4 allows only upper closures 1 to 3. Any other current closure is
                    ' reset through ResetFrontClosureOption.
                    Call EnableFrontClosures(False)
                    UClosureBtns(1).Enabled = True
                    UClosureBtns(2).Enabled = True
                    UClosureBtns(3).Enabled = True
                    Select Case udtStyle.UClosure
                        Case 1, 2, 3
                        Case Else
                            Call ResetFrontClosureOption()
                    End Select
                    cmbFHemDepth.Enabled = False
                Case 5
                    Call EnableHemlineSweep(False)
                    Call EnableHemTreatment(False)
                    Call EnableCfExtension(False)
                    Call EnableCbExtension(True)
                    ' Shape 5 zeroes the tummy adjustment in both the setting and the combo, then
                    ' locks it.
                    udtSetting.TummyAdj = 0
                    cmbTummyAdj.Text = "0"
                    cmbTummyAdj.Enabled = False
            End Select
            Call EnablePleatsByStyle()
        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            Call GeneralError(sProcName, ex)
        End Try
    End Sub
    ''' <summary>
    ''' Sets pleat controls from the pleat flags. For garment type 4, kick pleats first control the
    ''' kick pleat and pleat width combos. The box pleat test then decides the final pleat width
    ''' state, so a kick pleat alone leaves the width disabled.
    ''' </summary>
    Friend Sub EnablePleatSettings()

        If giGarmentType = 4 Then
            If udtStyle.FKickPleat = True Or udtStyle.BKickPleat = True Then
                cmbKickPleat.Enabled = True
                cmbPleatWidth.Enabled = True
            Else
                cmbKickPleat.Enabled = False
                cmbPleatWidth.Enabled = False
            End If

        End If
        If udtStyle.CbBoxPleat = True Or udtStyle.CFBoxPleat = True Then
            cmbPleatWidth.Enabled = True
        Else
            cmbPleatWidth.Enabled = False
        End If
        ' A centre back box pleat and a back kick pleat exclude each other: whichever is set
        ' disables the other's check box. With neither set, EnablePleatsByStyle decides the state.
        If udtStyle.CbBoxPleat = True Then
            chkBKickPleat.Enabled = False
        ElseIf udtStyle.BKickPleat = True Then
            chkCbBoxPleat.Enabled = False
        Else
            Call EnablePleatsByStyle()
        End If
    End Sub
    ''' <summary>
    ''' Enables both armhole reset buttons and all four armhole spinners. Disabling while
    ''' gbLoadStyle is False puts the armhole shape back to its defaults through ResetArmShape.
    ''' </summary>
    Friend Sub EnableArmShape(bEnabled As Boolean)
        btnFArmReset.Enabled = bEnabled
        btnBArmReset.Enabled = bEnabled
        seFArmLeftRight.Enabled = bEnabled
        seBArmLeftRight.Enabled = bEnabled
        seFArmUpDown.Enabled = bEnabled
        seBArmUpDown.Enabled = bEnabled
        If bEnabled = False And gbLoadStyle = False Then Call ResetArmShape()
    End Sub
    ''' <summary>
    ''' Same pattern for the crotch shape spinners and reset buttons. Disabling outside a load calls
    ''' ResetCrotchShape.
    ''' </summary>
    Friend Sub EnableCrotchShape(bEnabled As Boolean)
        btnFPantReset.Enabled = bEnabled
        btnBPantReset.Enabled = bEnabled
        seFPantLeftRight.Enabled = bEnabled
        seBPantLeftRight.Enabled = bEnabled
        seFPantUpDown.Enabled = bEnabled
        seBPantUpDown.Enabled = bEnabled
        If bEnabled = False And gbLoadStyle = False Then Call ResetCrotchShape()
    End Sub
    ''' <summary>
    ''' Neck shape editing is allowed only for front neckline codes 2, 4, 6, 8 and 9. Any other code
    ''' disables the controls and, while gbLoadStyle is False, resets the neck shape.
    ''' </summary>
    Friend Sub EnableNeckShape()
        Dim bEnabled As Boolean = False
        Select Case udtStyle.FNeckline
            Case 2, 4, 6, 8, 9
                bEnabled = True
            Case Else
        End Select
        btnFNeckReset.Enabled = bEnabled
        btnBNeckReset.Enabled = bEnabled
        seFNeckLeftRight.Enabled = bEnabled
        Select Case udtStyle.FNeckline
            ' Neckline 8 allows front width only: every back control is disabled, and the front
            ' up/down spinner keeps its previous enabled state because this branch does not set
            ' it.
            Case 8
                btnBNeckReset.Enabled = False
                seBNeckLeftRight.Enabled = False
                seBNeckUpDown.Enabled = False
            Case Else
                seBNeckLeftRight.Enabled = bEnabled
                seFNeckUpDown.Enabled = bEnabled
                seBNeckUpDown.Enabled = bEnabled
        End Select
        If bEnabled = False And gbLoadStyle = False Then Call ResetNeckShape()
    End Sub
    ''' <summary>
    ''' Copies the default front and back neck height and width into udtSetting and the spinners.
    ''' The spinner text is the raw default, with no dUnits conversion. The load guard is repeated
    ''' so direct callers also keep stored values.
    ''' </summary>
    Friend Sub ResetNeckShape()
        If gbLoadStyle = False Then
            udtSetting.FNeckHeight = udtDefault.FNeckHeight
            udtSetting.FNeckWidth = udtDefault.FNeckWidth
            seFNeckUpDown.Text = udtDefault.FNeckHeight.ToString
            seFNeckLeftRight.Text = udtDefault.FNeckWidth.ToString
            udtSetting.BNeckHeight = udtDefault.BNeckHeight
            udtSetting.BNeckWidth = udtDefault.BNeckWidth
            seBNeckUpDown.Text = udtDefault.BNeckHeight.ToString
            seBNeckLeftRight.Text = udtDefault.BNeckWidth.ToString
        End If
    End Sub
    ''' <summary>
    ''' Restores the default chest level and width on both sides, then clears gbArmholeFlag so the
    ''' armhole is treated as not yet edited.
    ''' </summary>
    Friend Sub ResetArmShape()
        If gbLoadStyle = False Then
            udtSetting.FChestLevel = udtDefault.FChestLevel
            udtSetting.FChestWidth = udtDefault.FChestWidth
            seFArmUpDown.Text = udtDefault.FChestLevel.ToString
            seFArmLeftRight.Text = udtDefault.FChestWidth.ToString
            udtSetting.BChestLevel = udtDefault.BChestLevel
            udtSetting.BChestWidth = udtDefault.BChestWidth
            seBArmUpDown.Text = udtDefault.BChestLevel.ToString
            seBArmLeftRight.Text = udtDefault.BChestWidth.ToString
            gbArmholeFlag = False
        End If
    End Sub
    ''' <summary>
    ''' Restores the default crotch height and width on both sides and clears gbCrotchToolFlag. Like
    ''' the other resets, it does nothing while gbLoadStyle is True.
    ''' </summary>
    Friend Sub ResetCrotchShape()
        If gbLoadStyle = False Then
            udtSetting.FCrotchHeight = udtDefault.FCrotchHeight
            udtSetting.FCrotchWidth = udtDefault.FCrotchWidth
            seFPantUpDown.Text = udtDefault.FCrotchHeight.ToString
            seFPantLeftRight.Text = udtDefault.FCrotchWidth.ToString
            udtSetting.BCrotchHeight = udtDefault.BCrotchHeight
            udtSetting.BCrotchWidth = udtDefault.BCrotchWidth
            seBPantUpDown.Text = udtDefault.BCrotchHeight.ToString
            seBPantLeftRight.Text = udtDefault.BCrotchWidth.ToString
            gbCrotchToolFlag = False
        End If
    End Sub

End Module
