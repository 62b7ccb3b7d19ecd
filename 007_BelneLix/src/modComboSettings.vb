' Keeps the shared settings records (udtSetting, udtStyle, udtStyleText) and the form's combos,
' option buttons and checkboxes consistent after one setting changes. Each SetCombo routine reacts
' to one value: it clamps dependent values, copies mirrored values, enables or disables related
' controls and writes results back to combos. Displayed numbers are stored values times
' udtGlobal.dUnits, rounded through RoundNum, and combo text is divided by dUnits on the way back.
' gbLoadStyle stops several resets from overwriting values while a saved style loads.
' ResetNeckPoint relies on SetComboNeckPoint, and SetComboPantsYokeDepth on ResetWaistDropCombos.
Option Explicit On

Imports DevExpress.XtraEditors

Friend Module modComboSettings
    Friend Sub SetComboPantsYokeDepth()

        ' Hip depth must stay deeper than the yoke, so it is pushed one unit past it; yoke 4 and
        ' hip 3 gives hip 5, shown as 5 times dUnits.
        If udtSetting.LYokeDepth > udtSetting.HipDepth Then
            udtSetting.HipDepth = udtSetting.LYokeDepth + 1
            cmbHipDepth.Text = RoundNum((udtSetting.HipDepth) * udtGlobal.dUnits).ToString()
        End If

        ' For a Stretch Yoke style, unless LWaist is 4, all three waist drops follow the yoke
        ' depth.
        If udtStyleText.LStyle = "Stretch Yoke" And udtStyle.LWaist <> 4 Then
            ResetWaistDropCombos(udtSetting.LYokeDepth, udtSetting.LYokeDepth, udtSetting.LYokeDepth)
        End If

    End Sub
    ''' <summary>
    ''' Stores the three drops first, then refreshes each combo from the stored value, so the
    ''' display always matches udtSetting.
    ''' </summary>
    Friend Sub ResetWaistDropCombos(dCfDrop As Double, dCbDrop As Double, dSsDrop As Double)

        udtSetting.CfDrop = dCfDrop
        udtSetting.CbDrop = dCbDrop
        udtSetting.SsDrop = dSsDrop

        cmbCfDrop.Text = RoundNum(udtSetting.CfDrop * udtGlobal.dUnits).ToString()
        cmbCbDrop.Text = RoundNum(udtSetting.CbDrop * udtGlobal.dUnits).ToString()
        cmbSsDrop.Text = RoundNum(udtSetting.SsDrop * udtGlobal.dUnits).ToString()

    End Sub
    Friend Sub SetComboTummyAdjustment()

        ' A positive tummy adjustment forces waist fit 3 ("Unfitted") and checks its button. Zero
        ' or negative only calls EnableWaistFit with 1 and leaves the current waist fit as it is.
        If udtSetting.TummyAdj > 0 Then
            EnableWaistFit(False, 3)

            udtStyle.WaistFit = 3
            udtStyleText.WaistFit = "Unfitted"
            ' WaistBtns is indexed by the WaistFit number, so this checks the button that matches
            ' the forced value.
            WaistBtns(udtStyle.WaistFit).Checked = True
        Else
            EnableWaistFit(False, 1)
        End If

    End Sub
    Friend Sub SetComboStretchType()

        ' All stretch handling is done by GetStretchReduction.
        GetStretchReduction()

    End Sub
    Friend Sub SetComboCfExtension()

        ' Any nonzero front extension makes hem width equal the seam allowance. Zero restores the
        ' default hem width and leaves the dart length alone.
        If udtSetting.CfExtension <> 0 Then
            udtSetting.HemWidth = udtSetting.SeamAll

            ' A negative extension shortens the usable length, so the default dart is capped to
            ' end 0.25 short of it. FinLength 20, CfExtension -15 and default 6 give 20-15=5,
            ' below 6, so the dart becomes 4.75.
            If udtSetting.CfExtension < 0 Then
                udtSetting.LFDartLength = udtDefault.LFDartLength

                If udtSetting.FinLength - Math.Abs(udtSetting.CfExtension) < udtSetting.LFDartLength Then
                    udtSetting.LFDartLength = udtSetting.FinLength - Math.Abs(udtSetting.CfExtension) - 0.25
                End If
            Else
                udtSetting.LFDartLength = udtDefault.LFDartLength
            End If

            cmbFLDartLength.Text = RoundNum(udtSetting.LFDartLength * udtGlobal.dUnits).ToString()
        Else
            udtSetting.HemWidth = udtDefault.HemWidth
        End If

    End Sub
    ''' <summary>
    ''' Back counterpart of SetComboCfExtension, using CbExtension, LBDartLength and the back dart
    ''' combo.
    ''' </summary>
    Friend Sub SetComboCbExtension()

        If udtSetting.CbExtension <> 0 Then
            udtSetting.HemWidth = udtSetting.SeamAll

            If udtSetting.CbExtension < 0 Then
                udtSetting.LBDartLength = udtDefault.LBDartLength

                If udtSetting.FinLength - Math.Abs(udtSetting.CbExtension) < udtSetting.LBDartLength Then
                    udtSetting.LBDartLength = udtSetting.FinLength - Math.Abs(udtSetting.CbExtension) - 0.25
                End If
            Else
                udtSetting.LBDartLength = udtDefault.LBDartLength
            End If

            cmbBLDartLength.Text = RoundNum(udtSetting.LBDartLength * udtGlobal.dUnits).ToString()
        Else
            udtSetting.HemWidth = udtDefault.HemWidth
        End If

    End Sub
    Friend Sub SetComboCfDrop()

        ' In garment type 6 only "No Sideseam" acts; the other listed styles fall into empty
        ' cases. The wild cut checkbox is disabled and cleared when all three drops are zero.
        ' Otherwise it is enabled, and its checked state is left as the user set it.
        If giGarmentType = 6 Then 'Only enable wildcut in Pants Block.
            Select Case udtStyleText.LStyle
                Case Is = "Regular", "Stretch Yoke", "Ruffled", "Ruffled/Pleated", "Gathered", "Triple Pleats", "Cargo Pants"
                Case Is = "Straight Shorts", "Fitted Shorts", "Jeans"
                Case Is = "No Sideseam"
                    If udtSetting.CfDrop = 0 And udtSetting.CbDrop = 0 And udtSetting.SsDrop = 0 Then
                        chkWildCut.Enabled = False
                        chkWildCut.Checked = False
                    Else
                        chkWildCut.Enabled = True
                    End If
            End Select
        End If

        ' For a type 8 Wrap, the side seam drop is kept equal to the front drop.
        If giGarmentType = 8 Then
            Select Case udtStyleText.LStyle
                Case Is = "Wrap"
                    udtSetting.SsDrop = udtSetting.CfDrop
                    cmbSsDrop.Text = RoundNum(udtSetting.SsDrop * udtGlobal.dUnits).ToString()
            End Select
        End If

    End Sub
    ''' <summary>
    ''' Same wild cut rule as SetComboCfDrop. In the Wrap case the side seam still copies CfDrop,
    ''' not CbDrop.
    ''' </summary>
    Friend Sub SetComboCbDrop()

        If giGarmentType = 6 Then 'Only enable wildcut in Pants Block.
            Select Case udtStyleText.LStyle
                Case Is = "Regular", "Jeans", "Ruffled", "Ruffled/Pleated", "Gathered", "Triple Pleats", "Cargo Pants"
                Case Is = "Stretch Yoke"
                Case Is = "Straight Shorts", "Fitted Shorts"
                Case Is = "No Sideseam"
                    If udtSetting.CfDrop = 0 And udtSetting.CbDrop = 0 And udtSetting.SsDrop = 0 Then
                        chkWildCut.Enabled = False
                        chkWildCut.Checked = False
                    Else
                        chkWildCut.Enabled = True
                    End If
            End Select
        End If

        If giGarmentType = 8 Then
            Select Case udtStyleText.LStyle
                Case Is = "Wrap"
                    udtSetting.SsDrop = udtSetting.CfDrop
                    cmbSsDrop.Text = RoundNum(udtSetting.SsDrop * udtGlobal.dUnits).ToString()
            End Select
        End If

    End Sub
    ''' <summary>
    ''' Same rules again. For a Wrap, any side seam drop just entered is replaced by CfDrop.
    ''' </summary>
    Friend Sub SetComboSsDrop()

        If giGarmentType = 6 Then 'Only enable wildcut in Pants Block.
            Select Case udtStyleText.LStyle
                Case Is = "Regular", "Jeans", "Ruffled", "Ruffled/Pleated", "Gathered", "Triple Pleats", "Cargo Pants"
                Case Is = "Stretch Yoke"
                Case Is = "Straight Shorts", "Fitted Shorts"
                Case Is = "No Sideseam"
                    If udtSetting.CfDrop = 0 And udtSetting.CbDrop = 0 And udtSetting.SsDrop = 0 Then
                        chkWildCut.Enabled = False
                        chkWildCut.Checked = False
                    Else
                        chkWildCut.Enabled = True
                    End If
            End Select
        End If

        If giGarmentType = 8 Then
            Select Case udtStyleText.LStyle
                Case Is = "Wrap"
                    udtSetting.SsDrop = udtSetting.CfDrop
                    cmbSsDrop.Text = RoundNum(udtSetting.SsDrop * udtGlobal.dUnits).ToString()
            End Select
        End If

    End Sub
    Friend Sub SetComboFlare()

        ' A positive flare selects sweep 2 ("Flared") and enables the depth combo. The depth is
        ' capped at 3 above the finished length: FinLength 24 and FlareDepth 22 gives 21. CInt
        ' shows the capped value as a whole number, not through RoundNum.
        If udtSetting.HemFlare > 0 Then
            udtStyle.HemlineSweep = 2
            udtStyleText.HemlineSweep = "Flared"

            HemSweepBtns(udtStyle.HemlineSweep).Checked = True
            cmbFlareDepth.Enabled = True
            If udtSetting.FlareDepth > udtSetting.FinLength - 3 Then
                udtSetting.FlareDepth = udtSetting.FinLength - 3
                cmbFlareDepth.Text = CInt(udtSetting.FlareDepth * udtGlobal.dUnits).ToString()
            End If
        Else
            ' Zero or negative flare returns to sweep 1 ("Straight") and disables the depth combo;
            ' the stored depth is kept.
            cmbFlareDepth.Enabled = False
            udtStyle.HemlineSweep = 1
            udtStyleText.HemlineSweep = "Straight"

            HemSweepBtns(udtStyle.HemlineSweep).Checked = True
        End If

    End Sub
    Friend Sub SetComboFlareDepth()

        Dim sMessage As String

        ' Uses the same FinLength - 3 cap as SetComboFlare, but warns through CustomBox before
        ' clamping.
        If udtSetting.FlareDepth > udtSetting.FinLength - 3 Then
            sMessage = "Flare depth cannot be lower than skirt length."

            CustomBox(sMessage, 1)

            udtSetting.FlareDepth = udtSetting.FinLength - 3
            cmbFlareDepth.Text = CInt(udtSetting.FlareDepth * udtGlobal.dUnits).ToString()
        End If

    End Sub
    Friend Sub ResetNeckPoint(ByVal bEnabled As Boolean)

        ' Disabling outside a style load zeroes the neck point. Otherwise the default is applied,
        ' unless a style is loading. The combo is enabled only when bEnabled, so a disable during
        ' a load keeps both the stored value and the enabled state.
        If bEnabled = False And gbLoadStyle = False Then
            udtSetting.NeckPoint = 0
            cmbNeckPoint.Enabled = False
        Else
            If gbLoadStyle = False Then udtSetting.NeckPoint = udtDefault.NeckPoint
            If bEnabled Then cmbNeckPoint.Enabled = True
        End If

        ' The combo is written before SetComboNeckPoint runs because that routine reads its sign
        ' from this text.
        cmbNeckPoint.Text = RoundNum(udtSetting.NeckPoint * udtGlobal.dUnits).ToString()

        Call SetComboNeckPoint()

    End Sub
    Friend Sub SetComboNeckPoint()

        ' The sign comes from the combo text but the size comes from udtSetting.NeckPoint, so the
        ' two must agree. NeckPoint 0.5 gives front -0.5 and back 0.5; -0.5 gives front 0.5 and
        ' back -0.5. CDbl throws if the text is not numeric.
        If CDbl(cmbNeckPoint.Text) = 0 Then
            udtSetting.FNeckPoint = 0
            udtSetting.BNeckPoint = 0
        ElseIf CDbl(cmbNeckPoint.Text) > 0 Then
            udtSetting.FNeckPoint = -udtSetting.NeckPoint
            udtSetting.BNeckPoint = udtSetting.NeckPoint
        ElseIf CDbl(cmbNeckPoint.Text) < 0 Then
            udtSetting.FNeckPoint = Math.Abs(udtSetting.NeckPoint)
            udtSetting.BNeckPoint = -Math.Abs(udtSetting.NeckPoint)
        End If

    End Sub
    Friend Sub SetComboNeckWidth()

        '------------------------------------------------------------------------------
        'Purpose: Disables the back darts for backneck.
        '------------------------------------------------------------------------------
        If udtSetting.NeckWidth > (udtMeas.ShLth / 2) - 1 / 4 Then 'This should not include backneck dart.
            ' The limit is half the shoulder length less 1/4: ShLth 10 gives 4.75, so a neck width
            ' of 5 turns the back darts off.
            Call EnableBackDarts(False)
        Else
            'Prevents this from enabling back darts for dresses.  
            If gbSetBackDarts = False Then Call EnableBackDartsByStyle()
        End If

    End Sub
    Friend Sub SetComboPocketSize()

        ' Pocket entries 1 to 4 are read in display units and divided by dUnits, the inverse of
        ' how values are shown. Empty or non-numeric text makes CDbl throw.
        udtSetting.PktHeight1 = CDbl(cmbPocketHeight(1).Text) / udtGlobal.dUnits
        udtSetting.PktHeight2 = CDbl(cmbPocketHeight(2).Text) / udtGlobal.dUnits
        udtSetting.PktHeight3 = CDbl(cmbPocketHeight(3).Text) / udtGlobal.dUnits
        udtSetting.PktHeight4 = CDbl(cmbPocketHeight(4).Text) / udtGlobal.dUnits
        udtSetting.PktWidth1 = CDbl(cmbPocketWidth(1).Text) / udtGlobal.dUnits
        udtSetting.PktWidth2 = CDbl(cmbPocketWidth(2).Text) / udtGlobal.dUnits
        udtSetting.PktWidth3 = CDbl(cmbPocketWidth(3).Text) / udtGlobal.dUnits
        udtSetting.PktWidth4 = CDbl(cmbPocketWidth(4).Text) / udtGlobal.dUnits

    End Sub
    Friend Sub SetComboFlapSize()

        ' Entries 5 to 8 of the same combo arrays hold the flap sizes and are converted the same
        ' way.
        udtSetting.PktHeight5 = CDbl(cmbPocketHeight(5).Text) / udtGlobal.dUnits
        udtSetting.PktHeight6 = CDbl(cmbPocketHeight(6).Text) / udtGlobal.dUnits
        udtSetting.PktHeight7 = CDbl(cmbPocketHeight(7).Text) / udtGlobal.dUnits
        udtSetting.PktHeight8 = CDbl(cmbPocketHeight(8).Text) / udtGlobal.dUnits
        udtSetting.PktWidth5 = CDbl(cmbPocketWidth(5).Text) / udtGlobal.dUnits
        udtSetting.PktWidth6 = CDbl(cmbPocketWidth(6).Text) / udtGlobal.dUnits
        udtSetting.PktWidth7 = CDbl(cmbPocketWidth(7).Text) / udtGlobal.dUnits
        udtSetting.PktWidth8 = CDbl(cmbPocketWidth(8).Text) / udtGlobal.dUnits

    End Sub
    Friend Sub SetComboSeamAllowance()

        ' When iUnits is 1, the seam allowance is passed through ConvertCMIN before the checks
        ' below use it.
        If udtGlobal.iUnits = 1 Then
            udtSetting.SeamAll = ConvertCMIN(udtSetting.SeamAll)
        End If

        ' Garment types 1 and 9 leave the hem controls untouched. For the others, a positive seam
        ' allowance enables hem width, and sleeve hem width too for types 2 to 5 and 7. A zero hem
        ' width then becomes 2.
        If giGarmentType <> 1 And giGarmentType <> 9 Then
            If udtSetting.SeamAll > 0 Then
                cmbHemWidth.Enabled = True
                Select Case giGarmentType
                    Case 2 To 5, 7
                        cmbSleeveHemWidth.Enabled = True
                End Select
                If udtSetting.HemWidth = 0 Then udtSetting.HemWidth = 2

            Else
                cmbHemWidth.Enabled = False
                Select Case giGarmentType
                    Case 2 To 5, 7
                        cmbSleeveHemWidth.Enabled = False
                End Select
            End If
        End If

    End Sub
    Friend Sub SetComboShawlCollarSettings()

        '------------------------------------------------------------------------------
        'Purpose: Sets the Shawl Settings Display to disabled or enabled group.
        '------------------------------------------------------------------------------

        Select Case udtStyle.ShawlType
            ' Types 1 and 4 disable the notch shape buttons and both size combos. Type 2 enables
            ' only the sizes, and type 3 enables everything. ChangeNotchDepth runs only after the
            ' sizes are enabled. Any other value changes no control.
            Case 1
                CollarShawlNotchBtns(1).Enabled = False
                CollarShawlNotchBtns(2).Enabled = False
                CollarShawlNotchBtns(3).Enabled = False

                cmbNotchWidth.Enabled = False
                cmbNotchDepth.Enabled = False

            Case 2
                CollarShawlNotchBtns(1).Enabled = False
                CollarShawlNotchBtns(2).Enabled = False
                CollarShawlNotchBtns(3).Enabled = False

                cmbNotchWidth.Enabled = True
                cmbNotchDepth.Enabled = True
                Call ChangeNotchDepth()

            Case 3
                CollarShawlNotchBtns(1).Enabled = True
                CollarShawlNotchBtns(2).Enabled = True
                CollarShawlNotchBtns(3).Enabled = True

                cmbNotchWidth.Enabled = True
                cmbNotchDepth.Enabled = True
                Call ChangeNotchDepth()

            Case 4
                CollarShawlNotchBtns(1).Enabled = False
                CollarShawlNotchBtns(2).Enabled = False
                CollarShawlNotchBtns(3).Enabled = False

                cmbNotchWidth.Enabled = False
                cmbNotchDepth.Enabled = False

        End Select

    End Sub
    Friend Sub SetComboShawlNotchTypeSettings()

        '------------------------------------------------------------------------------
        'Purpose: Sets the Shawl Settings Display to disabled or enabled group.
        '------------------------------------------------------------------------------
        Select Case udtStyle.NotchShape

            ' Every listed shape enables both size combos, so the shape only matters when it falls
            ' outside 1 to 3, which leaves them unchanged.
            Case 1 'radius
                cmbNotchWidth.Enabled = True
                cmbNotchDepth.Enabled = True

            Case 2 'square
                cmbNotchWidth.Enabled = True
                cmbNotchDepth.Enabled = True

            Case 3 'shaped
                cmbNotchWidth.Enabled = True
                cmbNotchDepth.Enabled = True
        End Select

    End Sub
    Friend Sub SetComboShoulderLength()

        ' Any exception is passed to GeneralError with this method's name, and the routine
        ' returns.
        Try
            Select Case giGarmentType
                ' Garment type 1 always gets the standard armhole, whatever the shoulder length.
                Case 1
                    'Set Armhole type to standard.
                    udtStyle.ArmholeType = 1
                Case Else
                    ' There are three bands. Above 3/8 (e.g. 0.5) gives armhole 2 and clears
                    ' sleeves not in the fitting list. At or below -1/4 (e.g. -0.3) clears sleeves
                    ' outside the sloped-shoulder list and sets armhole 4. Between them (e.g. 0.1)
                    ' gives armhole 1.
                    If udtSetting.ShoulderLength > 3 / 8 Then
                        udtStyle.ArmholeType = 2

                        Select Case udtStyle.SleeveStyle
                            'List sleeves that can bust fit.
                            Case 1, 2, 5, 6, 7, 9, 11, 12, 13, 15, 17,
                                25, 26, 28, 30, 31, 32, 33, 34, 36, 37

                            Case Else
                                udtStyle.SleeveStyle = 0
                                udtStyleText.SleeveStyle = "No Sleeve"

                        End Select
                        ' Entries of UFDartBtns may be Nothing, so the button is checked first. If
                        ' front dart 5 was already chosen, ResetFrontDartOption replaces it.
                        If Not UFDartBtns(5) Is Nothing Then UFDartBtns(5).Enabled = False

                        If udtStyle.FDarts = 5 Then
                            Call ResetFrontDartOption()
                        End If

                    Else
                        If udtSetting.ShoulderLength <= -1 / 4 Then
                            Select Case udtStyle.SleeveStyle
                                ' For these sleeves the armhole type and the dart 5 button are
                                ' left as they were.
                                Case 8, 14, 18, 35, 48
                                    'Do nothing, allow for sleeves that work with extremely sloped 
                                    '   shoulders.
                                Case Else
                                    udtStyle.SleeveStyle = 0
                                    udtStyleText.SleeveStyle = "No Sleeve"
                                    udtStyle.ArmholeType = 4
                                    If Not UFDartBtns(5) Is Nothing Then UFDartBtns(5).Enabled = True
                            End Select
                        Else
                            udtStyle.ArmholeType = 1 'Having the elses in a line will rewrite any armholes that fall at (1/4, 3/8) sloped
                            If Not UFDartBtns(5) Is Nothing Then UFDartBtns(5).Enabled = True
                        End If

                    End If

            End Select
            ' Keeps the list selection on the sleeve text, which may just have become "No Sleeve".
            If Not lstSleeveStyles Is Nothing Then lstSleeveStyles.SelectedItem = udtStyleText.SleeveStyle
        Catch ex As Exception
            Dim sModule As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sModule, ex)
            Return
        End Try

    End Sub
    Friend Sub SetComboShoulderHeight()

        ' Clears the bicep drop and cap increment, then adds the shoulder height to both measured
        ' slopes: FSlope 2 and ShoulderHeight 0.25 give 2.25.
        gdBicepArmDrop = 0
        gdCapIncrement = 0
        gdFSlope = udtMeas.FSlope + udtSetting.ShoulderHeight
        gdBSlope = udtMeas.BSlope + udtSetting.ShoulderHeight

    End Sub
    Friend Sub SetComboShoulderPoint()

        ' Splits the value like the neck point, but reads udtSetting directly. 0.25 gives front
        ' -0.25 and back 0.25. -0.25 gives front 0.25 while the back keeps -0.25.
        If udtSetting.ShoulderPoint = 0 Then
            udtSetting.FShoulderPoint = 0
            udtSetting.BShoulderPoint = 0
        ElseIf udtSetting.ShoulderPoint > 0 Then
            udtSetting.FShoulderPoint = -udtSetting.ShoulderPoint
            udtSetting.BShoulderPoint = udtSetting.ShoulderPoint
        ElseIf udtSetting.ShoulderPoint < 0 Then
            udtSetting.FShoulderPoint = Math.Abs(udtSetting.ShoulderPoint)
            udtSetting.BShoulderPoint = udtSetting.ShoulderPoint
        End If

    End Sub
    Friend Sub EnableCfExtension(ByVal bEnabled As Boolean)

        ' The combo state always follows bEnabled. Disabling outside a style load zeroes the
        ' extension. Every other call, including a disable during a load, applies the default
        ' value.
        cmbCfExtension.Enabled = bEnabled

        If bEnabled = False And gbLoadStyle = False Then
            cmbCfExtension.Text = "0"
            udtSetting.CfExtension = 0
        Else
            cmbCfExtension.Text = RoundNum(udtDefault.CfExtension * udtGlobal.dUnits).ToString()
            udtSetting.CfExtension = udtDefault.CfExtension
        End If

    End Sub
    Friend Sub EnableCbExtension(ByVal bEnabled As Boolean)

        ' Back counterpart of EnableCfExtension, with the same gbLoadStyle rule.
        cmbCbExtension.Enabled = bEnabled

        If bEnabled = False And gbLoadStyle = False Then
            cmbCbExtension.Text = "0"
            udtSetting.CbExtension = 0
        Else
            cmbCbExtension.Text = RoundNum(udtDefault.CbExtension * udtGlobal.dUnits).ToString()
            udtSetting.CbExtension = udtDefault.CbExtension
        End If

    End Sub

End Module
