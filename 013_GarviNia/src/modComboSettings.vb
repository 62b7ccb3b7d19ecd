''' <summary>
''' Keeps the pattern settings consistent after a combo-box value changes, then updates the related
''' form controls. It enforces limits between related measurements, such as yoke depth versus hip
''' depth, flare depth versus finished length, and dart length versus extension. It also enables,
''' disables or resets dependent combos, option buttons and check boxes, and can change the current
''' style selections. All methods share the global setting, default, style, style-text and unit
''' records. Stored values are converted for display by multiplying by udtGlobal.dUnits, and pocket
''' sizes are read back by dividing by it. While gbLoadStyle is set, most methods keep the loaded
''' values instead of falling back to defaults or zero.
''' </summary>
Module modComboSettings
    ''' <summary>
    ''' Holds the text passed to CustomBox; only the flare-depth check assigns it.
    ''' </summary>
    Private sMsg As String = ""

    ''' <summary>
    ''' When the pants yoke reaches past the hip, the hip depth is moved down rather than the yoke
    ''' pulled up. For example, yoke 5 and hip 4 make the hip depth 6.
    ''' </summary>
    Friend Sub SetComboPantsYokeDepth()

        'combo pants yokes
        If udtSetting.LYokeDepth > udtSetting.HipDepth Then
            'change HipDepth
            udtSetting.HipDepth = udtSetting.LYokeDepth + 1
            ' Display text is the stored value times dUnits, rounded to RoundUnits decimals; with
            ' dUnits 2 and RoundUnits 1, a stored 3.25 shows as 6.5.
            cmbHipDepth.Text = Math.Round((udtSetting.HipDepth * udtGlobal.dUnits), udtGlobal.RoundUnits).ToString()
        End If

        ' A stretch yoke takes all three waist drops from the yoke depth, except when LWaist is 9.
        If udtStyleText.LStyle = "Stretch Yoke" And (udtStyle.LWaist <> 9) Then
            ResetWaistDropCombos(udtSetting.LYokeDepth, udtSetting.LYokeDepth, udtSetting.LYokeDepth)
        End If

    End Sub

    ''' <summary>
    ''' Stores the three drops first and then writes each combo's text from the stored value, so the
    ''' text always matches the setting.
    ''' </summary>
    Friend Sub ResetWaistDropCombos(ByVal dCfDrop As Double, ByVal dCbDrop As Double, dSsDrop As Double)
        udtSetting.CfDrop = dCfDrop
        udtSetting.CbDrop = dCbDrop
        udtSetting.SsDrop = dSsDrop
        cmbCfDrop.Text = Math.Round((udtSetting.CfDrop * udtGlobal.dUnits), udtGlobal.RoundUnits).ToString()
        cmbCbDrop.Text = Math.Round((udtSetting.CbDrop * udtGlobal.dUnits), udtGlobal.RoundUnits).ToString()
        cmbSsDrop.Text = Math.Round((udtSetting.SsDrop * udtGlobal.dUnits), udtGlobal.RoundUnits).ToString()
    End Sub

    ''' <summary>
    ''' When a style is loading, neither the value nor the Enabled state changes, even if bEnabled
    ''' is False. Outside a load, disabling zeroes the neck point and enabling restores the default.
    ''' </summary>
    Friend Sub ResetNeckPoint(ByVal bEnabled As Boolean)
        If Not bEnabled And Not gbLoadStyle Then
            udtSetting.NeckPoint = 0
            cmbNeckPoint.Enabled = False
        Else
            If Not gbLoadStyle Then
                udtSetting.NeckPoint = udtDefault.NeckPoint
                cmbNeckPoint.Enabled = True
            End If
        End If

        ' The text is refreshed in every branch before SetComboNeckPoint runs, because that method
        ' reads the sign from this text.
        cmbNeckPoint.Text = Math.Round((udtSetting.NeckPoint * udtGlobal.dUnits), udtGlobal.RoundUnits).ToString()
        SetComboNeckPoint()
    End Sub

    ''' <summary>
    ''' Any nonzero front extension sets the hem width to the seam allowance; zero restores the
    ''' default hem width.
    ''' </summary>
    Friend Sub SetComboCfExtension()
        If udtSetting.CfExtension <> 0 Then
            udtSetting.HemWidth = udtSetting.SeamAll

            ' A negative extension shortens the usable length, so the default dart is capped at
            ' 0.25 short of what remains. For example, FinLength 20, extension -5 and default dart
            ' 18 give 15 < 18, so the dart becomes 14.75.
            If udtSetting.CfExtension < 0 Then
                udtSetting.LFDartLength = udtDefault.LFDartLength
                If udtSetting.FinLength - Math.Abs(udtSetting.CfExtension) < udtSetting.LFDartLength Then udtSetting.LFDartLength = udtSetting.FinLength - Math.Abs(udtSetting.CfExtension) - 0.25
            Else
                udtSetting.LFDartLength = udtDefault.LFDartLength
            End If

            ' Math.Round with no digit count rounds to a whole number here, unlike the drop
            ' combos, which use RoundUnits.
            cmbFLDartLength.Text = Math.Round(udtSetting.LFDartLength * udtGlobal.dUnits).ToString()
        Else
            udtSetting.HemWidth = udtDefault.HemWidth
        End If

        ' For garment type 4, a nonzero extension forces lining option 1 and disables option 2. A
        ' zero extension only re-enables option 2 and leaves the current lining choice as it is.
        If giGarmentType = 4 Then
            If udtSetting.CfExtension <> 0 Then
                'change to facing facings only after extension is changed if lining is default
                LiningBtns(1).Enabled = True
                LiningBtns(2).Enabled = False
                udtStyle.Lining = 1
                udtStyleText.Lining = "Facings Only"
                ' The button is indexed by the lining number just stored, so it stays in step with
                ' udtStyle.Lining.
                LiningBtns(udtStyle.Lining).Checked = True
            Else
                LiningBtns(2).Enabled = True
            End If
        End If

    End Sub

    ''' <summary>
    ''' Mirrors the front-extension logic for the back: it sets the hem width, caps the back dart
    ''' against FinLength minus the extension, and applies the same lining rule for garment type 4.
    ''' </summary>
    Friend Sub SetComboCbExtension()
        If udtSetting.CbExtension <> 0 Then
            udtSetting.HemWidth = udtSetting.SeamAll

            If udtSetting.CbExtension < 0 Then
                udtSetting.LBDartLength = udtDefault.LBDartLength
                If udtSetting.FinLength - Math.Abs(udtSetting.CbExtension) < udtSetting.LBDartLength Then udtSetting.LBDartLength = udtSetting.FinLength - Math.Abs(udtSetting.CbExtension) - 0.25
            Else
                udtSetting.LBDartLength = udtDefault.LBDartLength
            End If

            'Set the dart length
            cmbBLDartLength.Text = Math.Round(udtSetting.LBDartLength * udtGlobal.dUnits).ToString()

        Else
            udtSetting.HemWidth = udtDefault.HemWidth
        End If

        If giGarmentType = 4 Then
            If udtSetting.CbExtension <> 0 Then
                'change to facing facings only after extension is changed if lining is default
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
    ''' When LWaist is 11, the front drop drives the back and side drops. The copy runs before the
    ''' wild-cut check, so that check sees the updated values.
    ''' </summary>
    Friend Sub SetComboCfDrop()
        Select Case udtStyle.LWaist
            Case 11
                udtSetting.CbDrop = udtSetting.CfDrop
                udtSetting.SsDrop = udtSetting.CfDrop
                cmbCbDrop.Text = Math.Round((udtSetting.CbDrop * udtGlobal.dUnits), udtGlobal.RoundUnits).ToString()
                cmbSsDrop.Text = Math.Round((udtSetting.SsDrop * udtGlobal.dUnits), udtGlobal.RoundUnits).ToString()
        End Select

        ' For the no-sideseam style of garment type 6, the wild-cut box is usable only when some
        ' drop is nonzero. When all three are zero, it is also unchecked.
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
    ''' Applies only the wild-cut availability check; a back-drop change copies nothing to the other
    ''' drops.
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
    ''' Side-drop changes are handled only for garment type 6. The two listed styles are
    ''' deliberately left unchanged.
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

                ' For any other style with LWaist 3, the side drop is copied to the front and back
                ' drops, and both combos show it.
                Case Else
                    If udtStyle.LWaist = 3 Then
                        udtSetting.CfDrop = udtSetting.SsDrop
                        udtSetting.CbDrop = udtSetting.SsDrop
                        cmbCfDrop.Text = Math.Round((udtSetting.SsDrop * udtGlobal.dUnits), udtGlobal.RoundUnits).ToString()
                        cmbCbDrop.Text = Math.Round((udtSetting.SsDrop * udtGlobal.dUnits), udtGlobal.RoundUnits).ToString()
                    End If
            End Select
        End If
    End Sub

    ''' <summary>
    ''' A positive flare selects the flared hemline sweep (2); zero or negative selects straight (1)
    ''' and disables the depth combo.
    ''' </summary>
    Friend Sub SetComboFlare()

        If udtSetting.HemFlare > 0 Then
            udtStyle.HemlineSweep = 2
            udtStyleText.HemlineSweep = "Flared"
            HemSweepBtns(udtStyle.HemlineSweep).Checked = True

            Select Case udtStyleText.LStyle
                ' For these styles the flare depth cannot be edited even when flare is on.
                Case "Double U Yoke", "Flared Hip Yoke", "Godet Insert", "Stepped Panel", "Eight Panel", "Yoked with Side Pleats", "Side Pleats", "Side Train", "Yoked with Side Train", "X Yoke"
                    cmbFlareDepth.Enabled = False
                Case Else
                    cmbFlareDepth.Enabled = True
            End Select

            ' Flare depth must stay at least 3 above the finished length. For example, FinLength
            ' 24 with depth 23 becomes 21.
            If udtSetting.FlareDepth > (udtSetting.FinLength - 3) Then
                udtSetting.FlareDepth = udtSetting.FinLength - 3
                ' CInt rounds to the nearest integer, with halves going to the even number.
                cmbFlareDepth.Text = CInt(udtSetting.FlareDepth * udtGlobal.dUnits).ToString()
            End If
        Else
            cmbFlareDepth.Enabled = False
            udtStyle.HemlineSweep = 1
            udtStyleText.HemlineSweep = "Straight"
            HemSweepBtns(udtStyle.HemlineSweep).Checked = True
        End If

    End Sub

    ''' <summary>
    ''' Applies the same 3-unit limit as SetComboFlare, but tells the user before clamping.
    ''' </summary>
    Friend Sub SetComboFlareDepth()
        If udtSetting.FlareDepth > (udtSetting.FinLength - 3) Then
            sMsg = "Flare depth cannot be lower than skirt length."
            CustomBox(sMsg, 1)
            udtSetting.FlareDepth = udtSetting.FinLength - 3
            cmbFlareDepth.Text = CInt(udtSetting.FlareDepth * udtGlobal.dUnits).ToString()
        End If
    End Sub

    ''' <summary>
    ''' For the eight-panel styles the yoke must lie strictly below the hip, so a yoke at or above
    ''' it is moved to hip depth + 1. Unlike the pants case, the yoke moves and the hip stays.
    ''' </summary>
    Friend Sub SetComboHipDepth()

        If (udtStyleText.LStyle = "Yoked Eight Panel") Or (udtStyleText.LStyle = "Eight Panel") Then
            If udtSetting.LYokeDepth <= udtSetting.HipDepth Then
                udtSetting.LYokeDepth = udtSetting.HipDepth + 1
                cmbLYokeDepth.Text = CInt(udtSetting.LYokeDepth * udtGlobal.dUnits).ToString()
            End If
        End If

        ' A deep-vee upper only needs the yoke to be at least the hip depth. After the eight-panel
        ' rule, this check can no longer trigger for those styles.
        Select Case udtStyleText.UStyle
            Case "Deep Vee"
                If udtSetting.LYokeDepth < udtSetting.HipDepth Then
                    udtSetting.LYokeDepth = udtSetting.HipDepth
                    cmbLYokeDepth.Text = CInt(udtSetting.LYokeDepth * udtGlobal.dUnits).ToString()
                End If
        End Select

    End Sub

    ''' <summary>
    ''' Applies the same two yoke-versus-hip rules as SetComboHipDepth, so whichever combo is
    ''' edited, the yoke is the value that gets adjusted.
    ''' </summary>
    Friend Sub SetComboLYokeDepth()
        If (udtStyleText.LStyle = "Yoked Eight Panel") Or (udtStyleText.LStyle = "Eight Panel") Then
            If udtSetting.LYokeDepth <= udtSetting.HipDepth Then
                udtSetting.LYokeDepth = udtSetting.HipDepth + 1
                cmbLYokeDepth.Text = CInt(udtSetting.LYokeDepth * udtGlobal.dUnits).ToString()
            End If
        End If

        Select Case udtStyleText.UStyle

            Case "Deep Vee"
                If udtSetting.LYokeDepth < udtSetting.HipDepth Then
                    udtSetting.LYokeDepth = udtSetting.HipDepth
                    cmbLYokeDepth.Text = CInt(udtSetting.LYokeDepth * udtGlobal.dUnits).ToString()
                End If
        End Select
    End Sub

    ''' <summary>
    ''' The sign comes from the combo text, but the size comes from udtSetting.NeckPoint, and front
    ''' and back always get opposite signs. For example, 0.5 gives front -0.5 and back 0.5. CDbl
    ''' raises an exception on non-numeric text.
    ''' </summary>
    Friend Sub SetComboNeckPoint()
        If CDbl(cmbNeckPoint.Text) = 0 Then
            udtSetting.FNeckPoint = 0
            udtSetting.BNeckPoint = 0
        ElseIf CDbl(cmbNeckPoint.Text) > 0.0 Then
            udtSetting.FNeckPoint = -udtSetting.NeckPoint
            udtSetting.BNeckPoint = udtSetting.NeckPoint
        ElseIf CDbl(cmbNeckPoint.Text) < 0.0 Then
            udtSetting.FNeckPoint = Math.Abs(udtSetting.NeckPoint)
            udtSetting.BNeckPoint = -Math.Abs(udtSetting.NeckPoint)
        End If

    End Sub

    ''' <summary>
    ''' Splits the neck value in the same way, using the stored setting instead of combo text. For
    ''' example, -0.25 gives front 0.25 and back -0.25.
    ''' </summary>
    Friend Sub SetComboNeckSplit()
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

    ''' <summary>
    ''' Back darts are removed once the neck width passes a quarter-inch short of half the shoulder
    ''' length. For example, ShLth 10 gives a limit of 4.75.
    ''' </summary>
    Friend Sub SetComboNeckWidth()

        'Reset as app resets the shoulder line at 1/4
        If udtSetting.NeckWidth > (udtMeas.ShLth / 2) - 0.25 Then
            EnableBackDarts(False)
            udtStyle.BDarts = 0
            udtStyleText.BDarts = "No Darts"

            If gsCollection <> "PMB05" Then UBDartBtns(udtStyle.BDarts).Checked = True
        Else
            ' Below the limit, darts are restored from the style unless gbSetBackDarts is already
            ' set; the PMB05 collection skips the dart buttons in both branches.
            If gsCollection <> "PMB05" Then
                If Not gbSetBackDarts Then Call EnableBackDartsByStyle()
            End If
        End If

    End Sub

    ''' <summary>
    ''' Only upper lengths 2 and 3 react to a raised waist.
    ''' </summary>
    Friend Sub SetComboRaiseWaist()
        If udtStyle.ULength = 2 Or udtStyle.ULength = 3 Then ChangeRaiseWaistline()
    End Sub

    ''' <summary>
    ''' Reads pockets 1 to 4 back from their combos by dividing by dUnits, the inverse of the
    ''' display conversion. For example, text 6 with dUnits 2 stores 3. Non-numeric text makes CDbl
    ''' raise an exception.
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

    ''' <summary>
    ''' Uses the same conversion for entries 5 to 8 of the same combo arrays.
    ''' </summary>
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
        ' When iUnits is 1, SeamAll is passed through ConvertCMIN before any comparison.
        If udtGlobal.iUnits = 1 Then udtSetting.SeamAll = ConvertCMIN(udtSetting.SeamAll)

        ' Garment types 1 and 9 skip the hem-width enabling altogether.
        If giGarmentType <> 1 And giGarmentType <> 9 Then

            If udtSetting.SeamAll > 0 Then
                ' PM-311 The Hem Width menu item is always enabled if the SeamAll is > 0
                cmbHemWidth.Enabled = True
                Select Case giGarmentType
                    Case 2 To 5, 7
                        cmbSleeveHemWidth.Enabled = True
                End Select

                ' A seam allowance with no hem width gets a hem width of 2; the combo text is not
                ' updated here.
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

    ''' <summary>
    ''' Shawl types 1 and 4 disable all notch controls. Type 2 enables only the width and depth
    ''' combos, and type 3 also enables the three notch buttons. Any other value leaves the controls
    ''' unchanged.
    ''' </summary>
    Friend Sub SetComboShawlCollarSettings()
        If udtStyle.ShawlType = 1 Then
            'Collar Only
            CollarShawlNotchBtns(1).Enabled = False
            CollarShawlNotchBtns(2).Enabled = False
            CollarShawlNotchBtns(3).Enabled = False

            cmbNotchWidth.Enabled = False
            cmbNotchDepth.Enabled = False

        ElseIf udtStyle.ShawlType = 2 Then
            'Shawl Draped
            CollarShawlNotchBtns(1).Enabled = False
            CollarShawlNotchBtns(2).Enabled = False
            CollarShawlNotchBtns(3).Enabled = False

            cmbNotchWidth.Enabled = True
            cmbNotchDepth.Enabled = True
            ' Runs only after the depth combo has been enabled.
            Call ChangeNotchDepth()

        ElseIf udtStyle.ShawlType = 3 Then
            'Shawl Collared
            CollarShawlNotchBtns(1).Enabled = True
            CollarShawlNotchBtns(2).Enabled = True
            CollarShawlNotchBtns(3).Enabled = True

            cmbNotchWidth.Enabled = True
            cmbNotchDepth.Enabled = True
            Call ChangeNotchDepth()

        ElseIf udtStyle.ShawlType = 4 Then
            'Collarless

            CollarShawlNotchBtns(1).Enabled = False
            CollarShawlNotchBtns(2).Enabled = False
            CollarShawlNotchBtns(3).Enabled = False

            cmbNotchWidth.Enabled = False
            cmbNotchDepth.Enabled = False
        End If

    End Sub

    ''' <summary>
    ''' Each of notch shapes 1 to 3 enables both notch combos; any other shape leaves them as they
    ''' are.
    ''' </summary>
    Friend Sub SetComboShawlNotchTypeSettings()

        If udtStyle.NotchShape = 1 Then
            cmbNotchWidth.Enabled = True
            cmbNotchDepth.Enabled = True
        ElseIf udtStyle.NotchShape = 2 Then
            cmbNotchWidth.Enabled = True
            cmbNotchDepth.Enabled = True
        ElseIf udtStyle.NotchShape = 3 Then
            cmbNotchWidth.Enabled = True
            cmbNotchDepth.Enabled = True
        End If

    End Sub

    Friend Sub SetComboSleeveLength()

        ' Below half of gdShWrist the sleeve gets hem type 2, otherwise type 1. For example, with
        ' gdShWrist 24 the split is at 12.
        If udtSetting.SleeveLength < (gdShWrist / 2) Then
            Call ChangeSleeveHem(2)
        Else
            Call ChangeSleeveHem(1)
        End If

        'Enable/Disable the Bell styles depending on the sleeve length
        If udtSetting.SleeveLength < gdShWrist * 0.67 Then
            SleeveSeamBtns(4).Enabled = False
            SleeveSeamBtns(5).Enabled = False
            SleeveSeamBtns(6).Enabled = False

            'if selected, then set to tapered to avoid crash/error
            Select Case udtStyle.SleeveSeam
                ' A current selection among the disabled seam styles falls back to style 1, so no
                ' disabled option stays selected.
                Case 4 To 6
                    udtStyle.SleeveSeam = 1
                    udtStyleText.SleeveSeam = "Tapered"
                    SleeveSeamBtns(udtStyle.SleeveSeam).Checked = True
            End Select
        Else
            SleeveSeamBtns(6).Enabled = True
            SleeveSeamBtns(4).Enabled = True
            SleeveSeamBtns(5).Enabled = True
        End If

    End Sub

    ''' <summary>
    ''' Any nonzero shoulder length disables back-dart buttons 1 to 4. The back-dart option is reset
    ''' only outside a style load.
    ''' </summary>
    Friend Sub SetComboShoulderLength()
        Try
            If udtSetting.ShoulderLength <> 0.0 Then
                UBDartBtns(1).Enabled = False
                UBDartBtns(2).Enabled = False
                UBDartBtns(3).Enabled = False
                UBDartBtns(4).Enabled = False

                If Not gbLoadStyle Then Call ResetBackDartOption()

            Else
                UBDartBtns(1).Enabled = True
                UBDartBtns(2).Enabled = True
                UBDartBtns(3).Enabled = True
                UBDartBtns(4).Enabled = True
            End If

            ' Garment type 1 always uses armhole 1; other types choose the armhole from the
            ' shoulder length.
            Select Case giGarmentType
                Case 1
                    udtStyle.ArmholeType = 1
                Case Else

                    ' Above 0.375, the armhole becomes type 2. Sleeves not in this list are
                    ' cleared to "No Sleeve" unless a style is loading, and front-dart option 5 is
                    ' disabled and reset if it was selected.
                    If udtSetting.ShoulderLength > 0.375 Then

                        udtStyle.ArmholeType = 2
                        Select Case udtStyle.SleeveStyle
                            Case 1, 2, 5, 6, 7, 9, 11, 12, 13, 15, 17, 25, 26, 28, 30, 31, 32, 33, 34, 36, 37

                            Case Else
                                If Not gbLoadStyle Then
                                    udtStyle.SleeveStyle = 0
                                    udtStyleText.SleeveStyle = "No Sleeve"
                                    lstSleeveStyles.SelectedItem = udtStyleText.SleeveStyle
                                End If

                        End Select

                        'front dart ease option
                        UFDartBtns(5).Enabled = False
                        If udtStyle.FDarts = 5 Then Call ResetFrontDartOption()

                    ElseIf udtSetting.ShoulderLength <= -0.25 Then
                        Select Case udtStyle.SleeveStyle

                            Case 8, 14, 18, 35, 43
                                'Ignore style as gigot will automatically update to have a normal armhole once
                                'the slight easeback is less than three eighths

                            Case Else
                                If Not gbLoadStyle Then
                                    udtStyle.SleeveStyle = 0
                                    udtStyleText.SleeveStyle = "No Sleeve"
                                    lstSleeveStyles.SelectedItem = udtStyleText.SleeveStyle
                                    udtStyle.ArmholeType = 4
                                End If
                                UFDartBtns(5).Enabled = True
                        End Select

                    Else
                        udtStyle.ArmholeType = 1
                        UFDartBtns(5).Enabled = True
                    End If

            End Select

        Catch ex As Exception
            ' Errors are passed to GeneralError together with this method's name.
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sProcName, ex)

        End Try
    End Sub

    ''' <summary>
    ''' Zeroes the two global adjustments and rebuilds both slopes as measurement plus shoulder
    ''' height. For example, FSlope 2 and height 0.5 give 2.5.
    ''' </summary>
    Friend Sub SetComboShoulderHeight()
        gdBicepArmDrop = 0
        gdCapIncrement = 0
        gdFSlope = udtMeas.FSlope + udtSetting.ShoulderHeight
        gdBSlope = udtMeas.BSlope + udtSetting.ShoulderHeight
    End Sub

    ''' <summary>
    ''' Front and back get opposite signs, as with the neck point. For example, 0.5 gives front -0.5
    ''' and back 0.5, and -0.5 gives front 0.5 and back -0.5.
    ''' </summary>
    Friend Sub SetComboShoulderPoint()
        If udtSetting.ShoulderPoint = 0.0 Then
            udtSetting.FShoulderPoint = 0
            udtSetting.BShoulderPoint = 0
        ElseIf udtSetting.ShoulderPoint > 0.0 Then
            udtSetting.FShoulderPoint = -udtSetting.ShoulderPoint
            udtSetting.BShoulderPoint = udtSetting.ShoulderPoint
        ElseIf udtSetting.ShoulderPoint < 0.0 Then
            udtSetting.FShoulderPoint = Math.Abs(udtSetting.ShoulderPoint)
            udtSetting.BShoulderPoint = udtSetting.ShoulderPoint
        End If
    End Sub
    ''' <summary>
    ''' While a style loads, the existing value is shown whatever bEnabled is. Outside a load,
    ''' disabling zeroes both the text and the value, and enabling restores the default.
    ''' </summary>
    Friend Sub EnableCfExtension(ByVal bEnabled As Boolean)
        cmbCfExtension.Enabled = bEnabled

        If Not bEnabled And Not gbLoadStyle Then
            cmbCfExtension.Text = "0"
            udtSetting.CfExtension = 0
        ElseIf gbLoadStyle Then
            'Preserve current value when loading a style
            cmbCfExtension.Text = Math.Round((udtSetting.CfExtension * udtGlobal.dUnits), udtGlobal.RoundUnits).ToString()
        Else
            cmbCfExtension.Text = Math.Round(udtDefault.CfExtension * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString()
            udtSetting.CfExtension = udtDefault.CfExtension
        End If

    End Sub

    ''' <summary>
    ''' Follows the same three cases as EnableCfExtension, applied to the back extension.
    ''' </summary>
    Friend Sub EnableCbExtension(ByVal bEnabled As Boolean)
        cmbCbExtension.Enabled = bEnabled
        If Not bEnabled And Not gbLoadStyle Then
            cmbCbExtension.Text = "0"
            udtSetting.CbExtension = 0
        ElseIf gbLoadStyle Then
            'Preserve current value when loading a style
            cmbCbExtension.Text = Math.Round(udtSetting.CbExtension * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString()
        Else
            cmbCbExtension.Text = Math.Round(udtDefault.CbExtension * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString()
            udtSetting.CbExtension = udtDefault.CbExtension
        End If
    End Sub

End Module
