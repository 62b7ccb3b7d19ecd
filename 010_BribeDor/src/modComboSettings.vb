''' <summary>
''' Keeps the shared setting, style and style-text records in step with the form's combo boxes,
''' option buttons and check boxes after a pattern setting changes. Routines either read a combo's
''' text into a setting by dividing by udtGlobal.dUnits, or write a setting to a combo by
''' multiplying by dUnits and rounding with RoundNum, so settings hold one base unit while combos
''' show the chosen units. Many routines also enable or disable dependent controls and force a style
''' choice that the new value rules out. Shared flags such as giGarmentType, gbLoadStyle and
''' gbSetBackDarts pick the branch taken, and some routines chain into others, as ResetNeckPoint
''' does into SetComboNeckPoint.
''' </summary>
Module modComboSettings
    Friend Sub SetComboPantsYokeDepth()

        ' Only a yoke strictly deeper than the hip moves the hip, to one unit past the yoke: yoke
        ' 9 and hip 8 give hip 10, shown as RoundNum(10 * dUnits); equal depths are left alone.
        If udtSetting.LYokeDepth > udtSetting.HipDepth Then
            udtSetting.HipDepth = udtSetting.LYokeDepth + 1
            cmbHipDepth.Text = RoundNum(udtSetting.HipDepth * udtGlobal.dUnits).ToString
        End If

        Select Case udtStyleText.LStyle
            Case "Stretch Yoke"
                ' With a stretch yoke the front, back and side-seam drops all take the yoke depth,
                ' and the three combos are refreshed with it.
                ResetWaistDropCombos(udtSetting.LYokeDepth, udtSetting.LYokeDepth, udtSetting.LYokeDepth)
        End Select

    End Sub

    ''' <summary>
    ''' Takes base-unit values, not displayed ones: the settings are stored first and each combo
    ''' then shows its value multiplied by dUnits.
    ''' </summary>
    Friend Sub ResetWaistDropCombos(ByVal dCfDrop As Double, ByVal dCbDrop As Double, ByVal dSsDrop As Double)

        udtSetting.CfDrop = dCfDrop
        udtSetting.CbDrop = dCbDrop
        udtSetting.SsDrop = dSsDrop

        cmbCfDrop.Text = RoundNum(udtSetting.CfDrop * udtGlobal.dUnits).ToString
        cmbCbDrop.Text = RoundNum(udtSetting.CbDrop * udtGlobal.dUnits).ToString
        cmbSsDrop.Text = RoundNum(udtSetting.SsDrop * udtGlobal.dUnits).ToString

    End Sub

    Friend Sub SetComboCfExtension()

        ' A nonzero extension in either direction replaces the hem width with the seam allowance;
        ' a zero extension restores the default hem width.
        If udtSetting.CfExtension <> 0 Then
            udtSetting.HemWidth = udtSetting.SeamAll
            If udtSetting.CfExtension < 0 Then
                udtSetting.LFDartLength = udtDefault.LFDartLength
                ' A negative extension shortens the usable length, so the default dart is capped
                ' 0.25 short of it: FinLength 20, extension -5 and default dart 16 give 15 < 16,
                ' so the dart becomes 14.75.
                If udtSetting.FinLength - Math.Abs(udtSetting.CfExtension) < udtSetting.LFDartLength Then
                    udtSetting.LFDartLength = udtSetting.FinLength - Math.Abs(udtSetting.CfExtension) - 0.25
                End If
            Else
                udtSetting.LFDartLength = udtDefault.LFDartLength

            End If
            cmbFLDartLength.Text = RoundNum(udtSetting.LFDartLength * udtGlobal.dUnits).ToString
        Else
            udtSetting.HemWidth = udtDefault.HemWidth

        End If

        ' For garment type 4 an extension disables lining option 2 and forces lining 1, "Facings
        ' Only"; a zero extension re-enables option 2 but leaves the current lining choice as it
        ' is.
        If giGarmentType = 4 Then
            If udtSetting.CfExtension <> 0 Then
                LiningBtns(1).Enabled = True
                LiningBtns(2).Enabled = False
                udtStyle.Lining = 1
                udtStyleText.Lining = "Facings Only"
                LiningBtns(udtStyle.Lining).Checked = True
            Else
                LiningBtns(2).Enabled = True

            End If
        End If

    End Sub

    ''' <summary>
    ''' Same rules as SetComboCfExtension on the back side; both write HemWidth and the lining
    ''' buttons, so whichever of the two runs last decides them.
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
            cmbBLDartLength.Text = RoundNum(udtSetting.LBDartLength * udtGlobal.dUnits).ToString
        Else
            udtSetting.HemWidth = udtDefault.HemWidth

        End If

        If giGarmentType = 4 Then
            If udtSetting.CbExtension <> 0 Then
                LiningBtns(1).Enabled = True
                LiningBtns(2).Enabled = False
                udtStyle.Lining = 1
                udtStyleText.Lining = "Facings Only"
                LiningBtns(udtStyle.Lining).Checked = True
            Else
                LiningBtns(2).Enabled = True

            End If
        End If

    End Sub

    Friend Sub SetComboCfDrop()

        Select Case giGarmentType
            Case 6
                Select Case udtStyleText.LStyle
                    Case "No Sideseam"
                        ' Wild cut is usable only when at least one of the three drops is nonzero;
                        ' when all are zero the box is also unchecked, so a checked but disabled
                        ' state cannot remain.
                        If udtSetting.CfDrop = 0 And udtSetting.CbDrop = 0 And udtSetting.SsDrop = 0 Then
                            chkWildCut.Enabled = False
                            chkWildCut.Checked = False
                        Else
                            chkWildCut.Enabled = True
                        End If
                End Select

        End Select

    End Sub

    Friend Sub SetComboCbDrop()

        Select Case giGarmentType
            Case 6
                Select Case udtStyleText.LStyle
                    Case "No Sideseam"
                        If udtSetting.CfDrop = 0 And udtSetting.CbDrop = 0 And udtSetting.SsDrop = 0 Then
                            chkWildCut.Enabled = False
                            chkWildCut.Checked = False
                        Else
                            chkWildCut.Enabled = True

                        End If
                End Select

        End Select

    End Sub

    Friend Sub SetComboSsDrop()
        Select Case giGarmentType
            Case 6
                Select Case udtStyleText.LStyle
                    ' These two styles match an empty case, so no drop setting or combo is changed
                    ' for them.
                    Case "Classic Jeans", "Pull On"
                    Case "No Sideseam"
                        If udtSetting.CfDrop = 0 And udtSetting.CbDrop = 0 And udtSetting.SsDrop = 0 Then
                            chkWildCut.Enabled = False
                            chkWildCut.Checked = False
                        Else
                            chkWildCut.Enabled = True

                        End If
                    Case Else
                        ' For other type-6 styles the side-seam drop is read from its combo; waist
                        ' type 3 also copies it to the front and back drops, so a displayed 2 with
                        ' dUnits 1 sets all three drops and both other combos to 2.
                        Select Case udtStyle.LWaist
                            Case 3
                                ' The division converts the combo text to a number; text that is
                                ' not numeric raises an exception, which this routine does not
                                ' catch.
                                udtSetting.SsDrop = cmbSsDrop.Text / udtGlobal.dUnits
                                cmbCfDrop.Text = RoundNum(udtSetting.SsDrop * udtGlobal.dUnits).ToString
                                cmbCbDrop.Text = RoundNum(udtSetting.SsDrop * udtGlobal.dUnits).ToString
                                udtSetting.CfDrop = udtSetting.SsDrop
                                udtSetting.CbDrop = udtSetting.SsDrop
                            Case Else
                                udtSetting.SsDrop = cmbSsDrop.Text / udtGlobal.dUnits
                        End Select

                End Select

        End Select
    End Sub

    Friend Sub SetComboFlare()

        ' Any flare above zero selects sweep 2, "Flared"; zero or a negative flare selects 1,
        ' "Straight". The button array is indexed by the sweep value.
        If udtSetting.HemFlare > 0 Then
            udtStyle.HemlineSweep = 2
            udtStyleText.HemlineSweep = "Flared"
            HemSweepBtns(udtStyle.HemlineSweep).Checked = True
        Else
            udtStyle.HemlineSweep = 1
            udtStyleText.HemlineSweep = "Straight"
            HemSweepBtns(udtStyle.HemlineSweep).Checked = True
        End If

    End Sub

    Friend Sub ResetNeckPoint(ByVal bEnabled As Boolean)

        ' Outside style loading, disabling zeroes the neck point and disables the combo; otherwise
        ' the default is restored, and while loading with bEnabled False the combo keeps its
        ' enabled state but still shows the default.
        If bEnabled = False And gbLoadStyle = False Then
            udtSetting.NeckPoint = 0
            cmbNeckPoint.Enabled = False
        Else
            udtSetting.NeckPoint = udtDefault.NeckPoint
            If bEnabled Then cmbNeckPoint.Enabled = True
        End If

        ' The combo is written before SetComboNeckPoint runs because that routine tests the sign
        ' of the combo text.
        cmbNeckPoint.Text = RoundNum(udtSetting.NeckPoint * udtGlobal.dUnits).ToString

        Call SetComboNeckPoint()

    End Sub

    Friend Sub SetComboNeckPoint()

        ' Sign comes from the combo text but magnitude from udtSetting.NeckPoint, so the two must
        ' agree; when they do, front is always -NeckPoint and back +NeckPoint, e.g. 0.5 gives
        ' front -0.5 and back 0.5.
        If cmbNeckPoint.Text = 0 Then
            udtSetting.FNeckPoint = 0
            udtSetting.BNeckPoint = 0

        ElseIf cmbNeckPoint.Text > 0 Then
            udtSetting.FNeckPoint = -udtSetting.NeckPoint
            udtSetting.BNeckPoint = udtSetting.NeckPoint

        ElseIf cmbNeckPoint.Text < 0 Then
            udtSetting.FNeckPoint = Math.Abs(udtSetting.NeckPoint)
            udtSetting.BNeckPoint = -Math.Abs(udtSetting.NeckPoint)

        End If


    End Sub

    Friend Sub SetComboNeckSplit()

        ' Both signed branches end with front = -NeckSplit and back = NeckSplit: -0.25 gives front
        ' 0.25 and back -0.25.
        If udtSetting.NeckSplit = 0 Then
            udtSetting.FNeckSplit = 0
            udtSetting.BNeckSplit = 0

        ElseIf udtSetting.NeckSplit > 0 Then
            udtSetting.FNeckSplit = -udtSetting.NeckSplit
            udtSetting.BNeckSplit = udtSetting.NeckSplit

        ElseIf udtSetting.NeckSplit < 0 Then
            udtSetting.FNeckSplit = Math.Abs(udtSetting.NeckSplit)
            udtSetting.BNeckSplit = -Math.Abs(udtSetting.NeckSplit)

        End If


    End Sub

    Friend Sub SetComboNeckWidth()

        ' A neck wider than half the shoulder-line measure less 0.25 rules out back darts: ShLth
        ' 14 gives a limit of 6.75, so 7 disables them and forces "No Darts".
        If udtSetting.NeckWidth > udtMeas.ShLth / 2 - 0.25 Then
            EnableBackDarts(False)
            If udtStyle.BDarts <> 0 Then
                udtStyle.BDarts = 0
                udtStyleText.BDarts = "No Darts"
                UBDartBtns(0).Checked = True
            End If
        Else
            ' When gbSetBackDarts is set, the dart buttons keep their current state instead of
            ' being reset by style.
            If gbSetBackDarts = False Then
                Call EnableBackDartsByStyle()
            End If
        End If

    End Sub

    Friend Sub SetComboPocketSize()

        ' Pocket combos 1 to 4 hold pocket sizes and are converted from displayed units back to
        ' base units.
        udtSetting.PktHeight1 = cmbPocketHeight(1).Text / udtGlobal.dUnits
        udtSetting.PktHeight2 = cmbPocketHeight(2).Text / udtGlobal.dUnits
        udtSetting.PktHeight3 = cmbPocketHeight(3).Text / udtGlobal.dUnits
        udtSetting.PktHeight4 = cmbPocketHeight(4).Text / udtGlobal.dUnits

        udtSetting.PktWidth1 = cmbPocketWidth(1).Text / udtGlobal.dUnits
        udtSetting.PktWidth2 = cmbPocketWidth(2).Text / udtGlobal.dUnits
        udtSetting.PktWidth3 = cmbPocketWidth(3).Text / udtGlobal.dUnits
        udtSetting.PktWidth4 = cmbPocketWidth(4).Text / udtGlobal.dUnits


    End Sub
    Friend Sub SetComboFlapSize()

        ' Combos 5 to 8 of the same arrays hold flap sizes.
        udtSetting.PktHeight5 = cmbPocketHeight(5).Text / udtGlobal.dUnits
        udtSetting.PktHeight6 = cmbPocketHeight(6).Text / udtGlobal.dUnits
        udtSetting.PktHeight7 = cmbPocketHeight(7).Text / udtGlobal.dUnits
        udtSetting.PktHeight8 = cmbPocketHeight(8).Text / udtGlobal.dUnits

        udtSetting.PktWidth5 = cmbPocketWidth(5).Text / udtGlobal.dUnits
        udtSetting.PktWidth6 = cmbPocketWidth(6).Text / udtGlobal.dUnits
        udtSetting.PktWidth7 = cmbPocketWidth(7).Text / udtGlobal.dUnits
        udtSetting.PktWidth8 = cmbPocketWidth(8).Text / udtGlobal.dUnits


    End Sub

    Friend Sub SetComboSeamAllowance()

        ' With iUnits 1 the seam allowance is converted by ConvertCMIN before the zero test below.
        If udtGlobal.iUnits = 1 Then
            udtSetting.SeamAll = ConvertCMIN(udtSetting.SeamAll)
        End If

        ' Garment types 1 and 9 skip all hem-control changes; sleeve hem width is touched only for
        ' types 2, 3, 4, 5 and 7.
        If giGarmentType <> 1 And giGarmentType <> 9 Then
            If udtSetting.SeamAll > 0 Then
                cmbHemWidth.Enabled = True
                Select Case giGarmentType
                    Case 2, 3, 4, 5, 7
                        cmbSleeveHemWidth.Enabled = True
                    Case Else

                End Select
                ' A zero hem width becomes 2 once a seam allowance exists; when the allowance is
                ' zero or less the hem combos are disabled but HemWidth keeps its value.
                If udtSetting.HemWidth = 0 Then
                    udtSetting.HemWidth = 2
                End If

            Else
                cmbHemWidth.Enabled = False
                Select Case giGarmentType
                    Case 2, 3, 4, 5, 7
                        cmbSleeveHemWidth.Enabled = False
                    Case Else

                End Select
            End If
        End If

    End Sub

    Friend Sub SetComboShawlCollarSettings()
        ' Types 1 and 4 disable every notch control; 2 enables only the width and depth combos; 3
        ' enables all; 2 and 3 then run ChangeNotchDepth. Other values change nothing.
        Select Case udtStyle.ShawlType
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
        ' Each of shapes 1 to 3 enables both notch combos; any other shape leaves them unchanged.
        Select Case udtStyle.NotchShape
            Case 1
                cmbNotchWidth.Enabled = True
                cmbNotchDepth.Enabled = True
            Case 2
                cmbNotchWidth.Enabled = True
                cmbNotchDepth.Enabled = True
            Case 3
                cmbNotchWidth.Enabled = True
                cmbNotchDepth.Enabled = True
        End Select


    End Sub

    Friend Sub SetComboSleeveLength()

        ' Against a gdShWrist of 24, a sleeve under 12 gets hem 2, and under 16.08 seam option 4
        ' is disabled; a selected option 4 then falls back to 1, "Tapered".
        If udtSetting.SleeveLength < gdShWrist / 2 Then
            Call ChangeSleeveHem(2)
        Else
            Call ChangeSleeveHem(1)
        End If

        If udtSetting.SleeveLength < gdShWrist * 0.67 Then
            SleeveSeamBtns(4).Enabled = False
            Select Case udtStyle.SleeveSeam
                Case 4
                    udtStyle.SleeveSeam = 1
                    udtStyleText.SleeveSeam = "Tapered"
                    SleeveSeamBtns(udtStyle.SleeveSeam).Checked = True
            End Select
        Else
            SleeveSeamBtns(4).Enabled = True

        End If


    End Sub

    Friend Sub SetComboShoulderLength()

        Try
            ' Any nonzero shoulder length disables back-dart options 1 to 4, and a current choice
            ' among them is reset by ResetBackDartOption.
            If udtSetting.ShoulderLength <> 0 Then
                UBDartBtns(1).Enabled = False
                UBDartBtns(2).Enabled = False
                UBDartBtns(3).Enabled = False
                UBDartBtns(4).Enabled = False
                If udtStyle.BDarts > 0 And udtStyle.BDarts < 5 Then
                    Call ResetBackDartOption()
                End If
            Else
                UBDartBtns(1).Enabled = True
                UBDartBtns(2).Enabled = True
                UBDartBtns(3).Enabled = True
                UBDartBtns(4).Enabled = True
            End If


            ' Garment type 1 always gets armhole 1. Others get 2 above 0.375, with sleeve styles
            ' not listed reset to "No Sleeve", and 1 above -0.25 up to 0.375; at -0.25 or below
            ' ArmholeType is left unchanged.
            Select Case giGarmentType
                Case 1
                    udtStyle.ArmholeType = 1

                Case Else
                    If udtSetting.ShoulderLength > 0.375 Then
                        udtStyle.ArmholeType = 2
                        Select Case udtStyle.SleeveStyle
                            Case 1, 2, 3, 4, 5, 6, 7, 8, 10, 14, 100
                            Case Else
                                udtStyle.SleeveStyle = 0
                                udtStyleText.SleeveStyle = "No Sleeve"
                                lstSleeveStyles.SelectedItem = udtStyleText.SleeveStyle

                        End Select
                    ElseIf udtSetting.ShoulderLength > -0.25 Then
                        udtStyle.ArmholeType = 1
                    End If

            End Select


        Catch oErr As Exception
            ' Errors are reported to GeneralError under this method's name instead of propagating
            ' to the caller.
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod.Name
            Call GeneralError(sProcName, oErr)
        End Try


    End Sub

    Friend Sub SetComboShoulderHeight()

        ' Bicep drop and cap increment are cleared, and each slope is the measured slope plus the
        ' shoulder height: FSlope 2 and height 0.25 give 2.25.
        gdBicepArmDrop = 0
        gdCapIncrement = 0

        gdFSlope = udtMeas.FSlope + udtSetting.ShoulderHeight
        gdBSlope = udtMeas.BSlope + udtSetting.ShoulderHeight


    End Sub

    Friend Sub SetComboShoulderPoint()


        ' Every branch ends with front = -ShoulderPoint and back = ShoulderPoint; -0.5 gives front
        ' 0.5 and back -0.5.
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

        cmbCfExtension.Enabled = bEnabled

        ' Only a disable outside style loading zeroes the extension; enabling, or disabling while
        ' loading, restores the default value in both the setting and the combo.
        If bEnabled = False And gbLoadStyle = False Then
            cmbCfExtension.Text = "0"
            udtSetting.CfExtension = 0
        Else
            cmbCfExtension.Text = RoundNum(udtDefault.CfExtension * udtGlobal.dUnits).ToString
            udtSetting.CfExtension = udtDefault.CfExtension

        End If

    End Sub

    Friend Sub EnableCbExtension(ByVal bEnabled As Boolean)

        cmbCbExtension.Enabled = bEnabled

        ' Same rule as EnableCfExtension for the back extension.
        If bEnabled = False And gbLoadStyle = False Then
            cmbCbExtension.Text = "0"
            udtSetting.CbExtension = 0
        Else
            cmbCbExtension.Text = RoundNum(udtDefault.CbExtension * udtGlobal.dUnits).ToString
            udtSetting.CbExtension = udtDefault.CbExtension

        End If

    End Sub


End Module
