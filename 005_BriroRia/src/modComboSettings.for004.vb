' modComboSettings routines of modComboSettings.vb that 004 also compile (linked).
Option Explicit On
Imports BriroRia.modGlobalControls
Imports BriroRia.modStructures
Imports BriroRia.modDefaultsStructures
Imports BriroRia.modUtilties
Imports BriroRia.modLIBGlobals
Imports BriroRia.modChangeSettings
Imports BriroRia.modDartsNavigation
Imports BriroRia.modErrorCodes
Imports BriroRia.modChangeMeasurements

Partial Module modComboSettings

    ''' <summary>
    ''' Stores the three waist drops in internal units and shows each one in its combo as RoundNum
    ''' of the value times udtGlobal.dUnits. Nothing is read back from the combos here.
    ''' </summary>
    Friend Sub ResetWaistDropCombos(ByVal dCfDrop As Double, ByVal dCbDrop As Double, ByVal dSsDrop As Double)
        udtSetting.CfDrop = dCfDrop
        udtSetting.CbDrop = dCbDrop
        udtSetting.SsDrop = dSsDrop
        cmbCfDrop.Text = RoundNum(udtSetting.CfDrop * udtGlobal.dUnits).ToString
        cmbCbDrop.Text = RoundNum(udtSetting.CbDrop * udtGlobal.dUnits).ToString
        cmbSsDrop.Text = RoundNum(udtSetting.SsDrop * udtGlobal.dUnits).ToString
    End Sub

    ''' <summary>
    ''' A nonzero front extension replaces the hem width with the seam allowance and recomputes the
    ''' front dart length. Zero restores the default hem width and leaves the dart combo untouched.
    ''' </summary>
    Friend Sub SetComboCfExtension()
        If udtSetting.CfExtension <> 0 Then
            udtSetting.HemWidth = udtSetting.SeamAll
            If udtSetting.CfExtension < 0 Then
                udtSetting.LFDartLength = udtDefault.LFDartLength
                ' With a negative extension the dart is capped at the finished length, less the
                ' extension's size, less 0.25. For example, FinLength 20, CfExtension -4 and a
                ' default of 18 give 20 - 4 = 16, which is below 18, so the length becomes 15.75.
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
        ' For garment type 4, any extension forces lining choice 1 and disables choice 2. Removing
        ' the extension only re-enables choice 2 and keeps the current lining.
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
    ''' Mirrors SetComboCfExtension for the back, with the same hem width rule, the same 0.25 cap on
    ''' the back dart length and the same lining override for garment type 4.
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
        ' Waist style 11 ties all three drops to the front drop. This copy runs before the wild
        ' cut check so that the check sees the copied values.
        Select Case udtStyle.LWaist
            Case Is = 11
                udtSetting.CbDrop = udtSetting.CfDrop
                udtSetting.SsDrop = udtSetting.CfDrop
                cmbCbDrop.Text = RoundNum(udtSetting.CbDrop * udtGlobal.dUnits).ToString
                cmbSsDrop.Text = RoundNum(udtSetting.SsDrop * udtGlobal.dUnits).ToString
        End Select

        If giGarmentType = 6 Then
            Select Case udtStyleText.LStyle
                Case "No Sideseam"
                    ' For "No Sideseam" the wild cut option needs some drop. With all three drops
                    ' at zero it is disabled and unchecked; otherwise it is only enabled, not
                    ' checked.
                    If udtSetting.CfDrop = 0 And udtSetting.CbDrop = 0 And udtSetting.SsDrop = 0 Then
                        chkWildCut.Enabled = False
                        chkWildCut.Checked = False
                    Else
                        chkWildCut.Enabled = True
                    End If
            End Select
        End If
    End Sub

    ''' <summary>
    ''' Only repeats the wild cut check; the back drop is not copied to the other drops.
    ''' </summary>
    Friend Sub SetComboCbDrop()
        If giGarmentType = 6 Then
            Select Case udtStyleText.LStyle
                Case "No Sideseam"
                    If udtSetting.CfDrop = 0 And udtSetting.CbDrop = 0 And udtSetting.SsDrop = 0 Then
                        chkWildCut.Enabled = False
                        chkWildCut.Checked = False
                    Else
                        chkWildCut.Enabled = True
                    End If
            End Select
        End If
    End Sub

    ''' <summary>
    ''' Outside garment type 6 this does nothing. "Classic Jeans" and "Pull On" are also left alone,
    ''' so the side drop is read from its combo only for the other styles.
    ''' </summary>
    Friend Sub SetComboSsDrop()
        If giGarmentType = 6 Then
            Select Case udtStyleText.LStyle
                Case "Classic Jeans", "Pull On"
                Case "No Sideseam"
                    If udtSetting.CfDrop = 0 And udtSetting.CbDrop = 0 And udtSetting.SsDrop = 0 Then
                        chkWildCut.Enabled = False
                        chkWildCut.Checked = False
                    Else
                        chkWildCut.Enabled = True
                    End If
                Case Else
                    Select Case udtStyle.LWaist
                        Case Is = 3
                            ' The combo text is divided by dUnits to get internal units, and CDbl
                            ' throws on text that is not a number. Waist style 3 then copies the
                            ' side drop to the front and back drops and to their combos.
                            udtSetting.SsDrop = CDbl(cmbSsDrop.Text) / udtGlobal.dUnits
                            cmbCfDrop.Text = RoundNum(udtSetting.SsDrop * udtGlobal.dUnits).ToString
                            cmbCbDrop.Text = RoundNum(udtSetting.SsDrop * udtGlobal.dUnits).ToString
                            udtSetting.CfDrop = udtSetting.SsDrop
                            udtSetting.CbDrop = udtSetting.SsDrop
                        Case Else
                            udtSetting.SsDrop = CDbl(cmbSsDrop.Text) / udtGlobal.dUnits
                    End Select
            End Select
        End If
    End Sub

    Friend Sub SetComboPantsYokeDepth()
        ' Keeps the hip line below the yoke: a yoke depth of 9 with a hip depth of 8 moves the hip
        ' depth to 10, while equal depths are left as they are.
        If udtSetting.LYokeDepth > udtSetting.HipDepth Then
            udtSetting.HipDepth = udtSetting.LYokeDepth + 1
            cmbHipDepth.Text = RoundNum(udtSetting.HipDepth * udtGlobal.dUnits).ToString
        End If

        ' A stretch yoke sets all three waist drops to the yoke depth unless waist style 9 is
        ' selected.
        If udtStyleText.LStyle = "Stretch Yoke" And udtStyle.LWaist <> 9 Then
            ResetWaistDropCombos(udtSetting.LYokeDepth, udtSetting.LYokeDepth, udtSetting.LYokeDepth)
        End If
    End Sub

    Friend Sub SetComboFlare()
        ' A positive flare selects sweep 2 and a zero or negative flare selects sweep 1. The flare
        ' depth combo is never toggled for garment type 14.
        If udtSetting.HemFlare > 0 Then
            udtStyle.HemlineSweep = 2
            udtStyleText.HemlineSweep = "Flared"
            HemSweepBtns(udtStyle.HemlineSweep).Checked = True
            If giGarmentType <> 14 Then cmbFlareDepth.Enabled = True

            ' Flare depth may not exceed FinLength minus 3. FinLength 20 and FlareDepth 18 give
            ' 17, which is shown through CInt and so appears as a whole number.
            If udtSetting.FlareDepth > udtSetting.FinLength - 3 Then
                udtSetting.FlareDepth = udtSetting.FinLength - 3
                cmbFlareDepth.Text = CInt(udtSetting.FlareDepth * udtGlobal.dUnits).ToString
            End If
        Else
            If giGarmentType <> 14 Then cmbFlareDepth.Enabled = False
            udtStyle.HemlineSweep = 1
            udtStyleText.HemlineSweep = "Straight"
            HemSweepBtns(udtStyle.HemlineSweep).Checked = True
        End If
    End Sub

    ''' <summary>
    ''' Disabling outside a style load zeroes the neck point and disables its combo. Otherwise the
    ''' default is applied, and the combo is enabled only when bEnabled is set. The text is written
    ''' before SetComboNeckPoint runs because that routine reads its sign from the text.
    ''' </summary>
    Friend Sub ResetNeckPoint(ByVal bEnabled As Boolean)
        If bEnabled = False And gbLoadStyle = False Then
            udtSetting.NeckPoint = 0
            cmbNeckPoint.Enabled = False
        Else
            udtSetting.NeckPoint = udtDefault.NeckPoint
            If bEnabled Then cmbNeckPoint.Enabled = True
        End If

        cmbNeckPoint.Text = RoundNum(udtSetting.NeckPoint * udtGlobal.dUnits).ToString

        SetComboNeckPoint()
    End Sub

    ''' <summary>
    ''' The sign comes from the combo text and the size from udtSetting.NeckPoint. A text of 0.5
    ''' with NeckPoint 0.5 gives front -0.5 and back 0.5, and a negative text gives a positive front
    ''' and a negative back.
    ''' </summary>
    Friend Sub SetComboNeckPoint()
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
        ' Back darts are dropped once the neck width passes half the shoulder length less 0.25.
        ' With ShLth 5 the limit is 2.25, so a width of 2.3 clears the back darts. Below the
        ' limit, the darts are re-enabled by style unless gbSetBackDarts is set.
        If udtSetting.NeckWidth > udtMeas.ShLth / 2 - 0.25 Then
            EnableBackDarts(False)
            If udtStyle.BDarts <> 0 Then
                udtStyle.BDarts = 0
                udtStyleText.BDarts = "No Darts"
                UBDartBtns(0).Checked = True
            End If
        Else
            If gbSetBackDarts = False Then EnableBackDartsByStyle()
        End If
    End Sub

    ''' <summary>
    ''' Pocket combos 1 to 4 feed the pocket sizes here, and combos 5 to 8 feed the flap sizes in
    ''' SetComboFlapSize. If a text is not numeric, CDbl throws before the later fields are set.
    ''' </summary>
    Friend Sub SetComboPocketSize()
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
        ' With iUnits 1, the seam allowance goes through ConvertCMIN before it is tested. Garment
        ' types 1, 9 and 12 then skip all hem combo changes.
        If udtGlobal.iUnits = 1 Then udtSetting.SeamAll = ConvertCMIN(udtSetting.SeamAll)
        If giGarmentType <> 1 And giGarmentType <> 12 And giGarmentType <> 9 Then
            If udtSetting.SeamAll > 0 Then
                cmbHemWidth.Enabled = True
                Select Case giGarmentType
                    Case 2 To 5, 7
                        cmbSleeveHemWidth.Enabled = True
                End Select
                ' A positive seam allowance with no hem width gives a hem width of 2.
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

    Friend Sub SetComboShoulderLength()
        Try
            Select Case giGarmentType
                Case 1
                    udtStyle.ArmholeType = 1
                Case Else
                    ' Above 0.375 the armhole becomes type 2 and only the listed sleeve codes
                    ' survive. At -0.25 or below, the listed codes keep both sleeve and armhole
                    ' unchanged, and any other sleeve is cleared with armhole type 4. Values in
                    ' between, such as 0 or exactly 0.375, give type 1.
                    If udtSetting.ShoulderLength > 0.375 Then
                        udtStyle.ArmholeType = 2
                        Select Case udtStyle.SleeveStyle
                            Case 1, 2, 5, 6, 7, 9, 11, 12, 13, 17, 21, 22, 24, 25, 26, 27, 28, 42, 43, 45, 100
                            Case Else
                                udtStyle.SleeveStyle = 0
                                udtStyleText.SleeveStyle = "No Sleeve"
                        End Select
                    ElseIf udtSetting.ShoulderLength <= -0.25 Then
                        Select Case udtStyle.SleeveStyle
                            Case 8, 14, 18, 34, 44
                            Case Else
                                udtStyle.SleeveStyle = 0
                                udtStyleText.SleeveStyle = "No Sleeve"
                                udtStyle.ArmholeType = 4
                        End Select
                    Else
                        udtStyle.ArmholeType = 1
                    End If
            End Select
            ' Moves the sleeve list, when it exists, to the possibly changed sleeve text so that
            ' the list and the style agree.
            If Not lstSleeveStyles Is Nothing Then lstSleeveStyles.SelectedItem = udtStyleText.SleeveStyle
        Catch excError As Exception
            Dim sMeth As String = System.Reflection.MethodBase.GetCurrentMethod.Name
            GeneralError(sMeth, excError)
        End Try
    End Sub

    Friend Sub SetComboShoulderHeight()
        ' Resets the bicep drop and cap increment globals and rebuilds each slope as the measured
        ' slope plus the shoulder height; for example, FSlope 2 and height 0.5 give 2.5.
        gdBicepArmDrop = 0
        gdCapIncrement = 0
        gdFSlope = udtMeas.FSlope + udtSetting.ShoulderHeight
        gdBSlope = udtMeas.BSlope + udtSetting.ShoulderHeight
    End Sub

    Friend Sub SetComboShoulderPoint()
        ' Reads udtSetting.ShoulderPoint rather than combo text. 0.5 gives front -0.5 and back
        ' 0.5, and -0.5 gives front 0.5 and back -0.5.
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

End Module
