''' <summary>
''' Sets up the infant pattern form whenever a style is chosen or reloaded. It resets component
''' options and list boxes, enables or disables closure, neckline, arm, crotch and other controls by
''' the style name, applies defaults for each style, and reads the chosen length back into the
''' settings. All state is shared globals: udtStyle holds numeric option codes, udtStyleText holds
''' the matching labels, and udtSetting holds sizes. The flags gbLengthChanged, gbInfantStyleChanged
''' and gbLoadStyle decide what gets reset. ResetInfantStyles is the main path, and the other
''' helpers rebuild length, sleeve-hem and neck-depth lists in cm or inches and gate sleeve controls
''' by sleeve code.
''' </summary>
Module modInfantNavigation

    ''' <summary>
    ''' Runs the whole style refresh in a fixed order: it restores the length list, resets
    ''' components and reloads their lists, sets the group enables by style name, then applies the
    ''' baseline settings followed by the settings for the current style.
    ''' </summary>
    Friend Sub ResetInfantStyles()

        ' Mode 2 of ChangeInfantFinishedLength, used for Skirt, leaves gbLengthChanged True. This
        ' step rebuilds the hip-based length list with mode 1, which clears the flag, so a style
        ' switched to from Skirt does not keep the knee-based list.
        If gbLengthChanged = True Then
            ChangeInfantFinishedLength(1)
        End If

        ' Sleeve and collar options are reset before the neckline, sleeve and cuff lists are
        ' reloaded, so the lists are filled from the reset codes.
        modResetComponentOptions.ResetSleeveOption()
        modResetComponentOptions.ResetCollarOption()
        LoadFrontNecklinesListBox()
        LoadInfantsSleeveListBox()
        LoadInfantsSleeveCuffsListBox()

        ' Both of the first two branches disable the closure buttons, and every other style
        ' enables them. EnableInfantClosures also clears both closure codes when the style has
        ' changed and no saved style is loading.
        Select Case udtStyleText.UStyle
            Case "Bloomers", "Overalls", "Panel Pants", "Pants", "Sleeper", "Swaddling", "Bunting", "Skirt"
                EnableInfantClosures(False)
            Case "Kimono", "Shrug"
                EnableInfantClosures(False)
            Case Else
                EnableInfantClosures(True)
        End Select

        ' The neckline depth and width combos and the neckline list are turned off for styles in
        ' this list. For all other styles they are turned on, unless neckline code 13 is set.
        Select Case udtStyleText.UStyle
            Case "Bloomers", "Kimono", "Overalls", "Pants", "Panel Pants", "Playsuit",
                 "Shrug", "Skirt", "Sleeper", "Swaddling", "Raglan", "Sundress", "Yoked Dress"
                EnableInfantFrontNecklines(False)
            Case Else
                EnableInfantFrontNecklines(True)
        End Select

        ' Arm shape stays available only for styles missing from this list, for example Shirt,
        ' Tank, the dresses, Cape and Crawler.
        Select Case udtStyleText.UStyle
            Case "Bloomers", "Bunting", "Kimono", "Overalls", "Panel Pants", "Pants", "Playsuit", "Shrug", "Skirt",
                 "Sleeper", "Swaddling", "Raglan", "Sundress", "Tee Shirt"
                AllFormSettings.EnableArmShape(False)
            Case Else
                AllFormSettings.EnableArmShape(True)
        End Select

        ' Crotch shape is enabled only for these five styles with a crotch. Bloomers and Swaddling
        ' are left out, and Bloomers gets its crotch combos in the per-style settings instead.
        Select Case udtStyleText.UStyle
            Case "Pants", "Playsuit", "Overalls", "Panel Pants", "Sleeper"
                AllFormSettings.EnableCrotchShape(True)
            Case Else
                AllFormSettings.EnableCrotchShape(False)
        End Select

        AllFormSettings.EnableNeckShape()
        ' EnableInfantSettings puts every control in a baseline state, and
        ' EnableInfantInitialStyleSettings then turns on what each style needs. Calling them in
        ' the other order would let the baseline undo those enables.
        EnableInfantSettings()

        EnableInfantInitialStyleSettings()

    End Sub

#Region "InitialSettings"

    ''' <summary>
    ''' Sets the hemline and lower-garment defaults, clears collar, sleeve and cuff after a style
    ''' change, and then sets armhole type, sleeve code, closures, hem buttons and length for each
    ''' style. It ends by reading the length combo back into the stored settings.
    ''' </summary>
    Friend Sub EnableInfantInitialStyleSettings()
        udtStyle.HemlineSweep = 1
        udtStyleText.HemlineSweep = "Straight"

        udtStyle.LWaist = 3
        udtStyleText.LWaistline = "Full Elastic"
        udtStyle.LStyle = 1
        udtStyleText.LStyle = "Straight"

        ' These resets run only when the style itself has changed, so a re-run for the same style
        ' keeps the collar, sleeve and cuff already chosen.
        If gbInfantStyleChanged = True Then
            udtStyle.CollarStyle = 0
            udtStyleText.CollarStyle = "No Collar"
            lstCollarStyles.SelectedItem = udtStyleText.CollarStyle

            udtStyle.SleeveStyle = 0
            udtStyleText.SleeveStyle = "No Sleeve"
            lstSleeveStyles.SelectedItem = udtStyleText.SleeveStyle

            udtStyle.SleeveCuff = 0
            udtStyleText.SleeveCuff = "No Cuff"
            lstSleeveCuffStyles.SelectedItem = udtStyleText.SleeveCuff
        End If

        ' UClosure 13 is the value the Kimono branch below sets. When another style follows, the
        ' closure returns to front button code 1, the back closure is cleared and the neckline
        ' becomes Jewel code 1.
        If udtStyle.UClosure = 13 Then
            udtStyle.UClosure = 1
            udtStyleText.UClosure = "Front Button"
            ' UClosureBtns is indexed by closure code, so the button at the code's index is the
            ' one checked.
            UClosureBtns(udtStyle.UClosure).Checked = True

            udtStyle.BClosure = 0
            udtStyleText.BClosure = "No Closure"
            udtStyle.FNeckline = 1
            udtStyleText.FNeckline = "Jewel"
            lstFNeckStyles.SelectedItem = udtStyleText.FNeckline

        End If

        'skirt is gathered

        udtStyle.LStyle = 1
        udtStyleText.LStyle = "Gathered"
        DressSkirtBtns(udtStyle.LStyle).Checked = True
        ' Hem button 12 starts disabled here, and only the Pants and Sleeper branches turn it back
        ' on. A stored treatment 12 falls back to 0 "None", so a disabled button does not stay
        ' selected.
        HemBtns(12).Enabled = False
        If udtStyle.HemlineTreatment = 12 Then

            udtStyle.HemlineTreatment = 0
            udtStyleText.HemlineTreatment = "None"
            HemBtns(udtStyle.HemlineTreatment).Checked = True
        End If

        ' Each branch sets the armhole type code and the controls and defaults one style needs.
        ' Styles not listed keep the values set above.
        Select Case udtStyleText.UStyle
            Case "Shirt"
                udtStyle.ArmholeType = 1
                chkLapShoulder.Enabled = True
                chkShoulderPlacket.Enabled = True
                ' A saved style keeps its stored shoulder length. A fresh Shirt selection takes
                ' the default.
                If gbLoadStyle = False Then
                    udtSetting.ShoulderLength = udtDefault.ShoulderLength
                End If
            Case "Tee Shirt"
                ' Tee Shirt forces a positive shoulder length. For example, -0.5 or 0 becomes 0.5,
                ' while 0.75 is kept.
                udtStyle.ArmholeType = 2 : If udtSetting.ShoulderLength <= 0 Then udtSetting.ShoulderLength = 0.5
            Case "Tank"
                ' Tank forces a negative shoulder length. For example, 0.25 becomes -0.5, while -1
                ' is kept.
                udtStyle.ArmholeType = 4 : If udtSetting.ShoulderLength >= 0 Then udtSetting.ShoulderLength = -0.5
            Case "Raglan"
                udtStyle.ArmholeType = 6
                udtStyle.SleeveStyle = 30
                cmbArmhole.Enabled = True
            Case "Kimono"
                ' Closure 13 and neckline 13 mark the Kimono. EnableInfantFrontNecklines keeps the
                ' depth combos off for neckline 13, and EnableInfantSleeveStyles keeps sleeve 31
                ' only when the style is Kimono or the armhole type is 7.
                udtStyle.UClosure = 13
                udtStyle.FNeckline = 13
                udtStyle.ArmholeType = 7
                udtStyle.SleeveStyle = 31
                udtStyleText.SleeveStyle = "Kimono"
                cmbArmhole.Enabled = True
                ' Hem buttons 0, 1, 2 and 8 are disabled, and any treatment above 0 resets to
                ' "None" so a disabled button is never left checked.
                HemBtns(0).Enabled = False : HemBtns(1).Enabled = False : HemBtns(2).Enabled = False
                HemBtns(8).Enabled = False
                If udtStyle.HemlineTreatment > 0 Then
                    udtStyle.HemlineTreatment = 0
                    udtStyleText.HemlineTreatment = "None"
                    HemBtns(udtStyle.HemlineTreatment).Checked = True
                End If
            Case "One Piece Dress"
                udtStyle.ArmholeType = 1
                chkLapShoulder.Enabled = True
                chkShoulderPlacket.Enabled = True
                ' Knee depth is capped by halving the side seam and rounding with CInt, which
                ' rounds halves to even. For example, a side seam of 25 with knee depth 30 gives
                ' CInt(12.5) = 12.
                If udtSetting.KneeDepth > gdSideseam Then udtSetting.KneeDepth = CInt(gdSideseam * 0.5)
                udtSetting.FinLength = udtSetting.KneeDepth
                ' The shown length is the sum of Cb and FinLength scaled by the unit factor and
                ' rounded. For example, Cb 20 and FinLength 12 with a factor of 1 show "32".
                cmbLength.Text = CInt((udtMeas.Cb + udtSetting.FinLength) * udtGlobal.dUnits).ToString
                HemBtns(8).Enabled = False
                If udtStyle.HemlineTreatment = 8 Then
                    udtStyle.HemlineTreatment = 0
                    udtStyleText.HemlineTreatment = "None"
                    HemBtns(udtStyle.HemlineTreatment).Checked = True
                End If
            Case "Two Piece Dress"
                udtStyle.ArmholeType = 1
                chkLapShoulder.Enabled = True
                chkShoulderPlacket.Enabled = True
                cmbSkirtGathers.Enabled = True
                udtSetting.FinLength = udtSetting.KneeDepth
                cmbLength.Text = CInt((udtMeas.Cb + udtSetting.FinLength) * udtGlobal.dUnits).ToString
                ' Skirt buttons 1 and 2 are off in the baseline, and only Two Piece Dress turns
                ' them on. Yoked Dress explicitly keeps them off.
                DressSkirtBtns(1).Enabled = True
                DressSkirtBtns(2).Enabled = True
                HemBtns(0).Enabled = False : HemBtns(1).Enabled = False : HemBtns(2).Enabled = False
                HemBtns(8).Enabled = False
                If udtStyle.HemlineTreatment > 0 Then
                    udtStyle.HemlineTreatment = 0
                    udtStyleText.HemlineTreatment = "None"
                    HemBtns(udtStyle.HemlineTreatment).Checked = True
                End If
            Case "Yoked Dress"
                udtStyle.ArmholeType = 1
                cmbArmhole.Enabled = False
                chkShoulderPlacket.Enabled = True
                cmbSkirtGathers.Enabled = True
                cmbFNeckDepth.Enabled = True
                cmbBNeckDepth.Enabled = True
                cmbNeckWidth.Enabled = True
                cmbNeckPoint.Enabled = True
                udtSetting.FinLength = udtSetting.KneeDepth
                cmbLength.Text = CInt((udtMeas.Cb + udtSetting.FinLength) * udtGlobal.dUnits).ToString
                DressSkirtBtns(1).Enabled = False
                DressSkirtBtns(2).Enabled = False
                HemBtns(0).Enabled = False : HemBtns(1).Enabled = False : HemBtns(2).Enabled = False
                HemBtns(8).Enabled = False
                If udtStyle.HemlineTreatment > 0 Then
                    udtStyle.HemlineTreatment = 0
                    udtStyleText.HemlineTreatment = "None"
                    HemBtns(udtStyle.HemlineTreatment).Checked = True
                End If

            Case "Sundress"
                ' Sundress gets neckline code 22, a flared sweep and no armhole. It disables hem
                ' buttons 8 and 12, but only treatment 8 is cleared if it was stored.
                udtStyle.FNeckline = 22
                udtStyleText.FNeckline = "Straight"
                udtStyle.ArmholeType = 0
                cmbArmhole.Enabled = False
                udtStyle.HemlineSweep = 2
                udtStyleText.HemlineSweep = "Flared"
                udtSetting.FinLength = udtSetting.KneeDepth
                cmbLength.Text = CInt((udtMeas.Cb + udtSetting.FinLength) * udtGlobal.dUnits).ToString
                HemBtns(8).Enabled = False
                HemBtns(12).Enabled = False
                If udtStyle.HemlineTreatment = 8 Then
                    udtStyle.HemlineTreatment = 0
                    udtStyleText.HemlineTreatment = "None"
                    HemBtns(udtStyle.HemlineTreatment).Checked = True
                End If
            Case "Skirt"
                ' Mode 2 builds the knee-based length list and sets gbLengthChanged. The next
                ' ResetInfantStyles then restores the hip-based list before any other style is
                ' applied.
                ChangeInfantFinishedLength(2)

                udtStyle.ArmholeType = 0
                cmbWaistband.Enabled = True
                cmbArmhole.Enabled = False
                HemBtns(0).Enabled = False : HemBtns(1).Enabled = False : HemBtns(2).Enabled = False
                HemBtns(8).Enabled = False
                HemBtns(12).Enabled = False
                If udtStyle.HemlineTreatment > 0 Then
                    udtStyle.HemlineTreatment = 0
                    udtStyleText.HemlineTreatment = "None"
                    HemBtns(udtStyle.HemlineTreatment).Checked = True
                End If
            Case "Pants"
                udtStyle.ArmholeType = 0
                ' Pants takes its length from cmbPantLength, so cmbLength is disabled while the
                ' crotch, ease and waistband combos are enabled. Hem button 12 is made available
                ' here.
                udtStyle.PantLegStyle = 1
                cmbBCrotchExt.Enabled = True
                cmbFCrotchExt.Enabled = True
                cmbPantLength.Enabled = True
                cmbCrotchEase.Enabled = True
                cmbWaistband.Enabled = True
                cmbHemWidth.Enabled = False
                cmbArmhole.Enabled = False : cmbLength.Enabled = False
                cmbButton.Enabled = False
                chkSnapCrotch.Enabled = True
                HemBtns(12).Enabled = True
            Case "Bloomers"
                udtStyle.ArmholeType = 0
                HemBtns(0).Enabled = False : HemBtns(1).Enabled = False : HemBtns(2).Enabled = False
                HemBtns(8).Enabled = False
                If udtStyle.HemlineTreatment > 0 Then
                    udtStyle.HemlineTreatment = 0
                    udtStyleText.HemlineTreatment = "None"
                    HemBtns(udtStyle.HemlineTreatment).Checked = True
                End If
                ' Bloomers is the only style that enables the crotch width combo. Its pant length
                ' combo stays off.
                cmbCrotchWidth.Enabled = True
                cmbBCrotchExt.Enabled = True
                cmbFCrotchExt.Enabled = True
                cmbCrotchEase.Enabled = True
                cmbWaistband.Enabled = True
                cmbPantLength.Enabled = False
                cmbArmhole.Enabled = False : cmbHemWidth.Enabled = False : cmbLength.Enabled = False
                cmbButton.Enabled = False
                chkSnapCrotch.Enabled = True
            Case "Playsuit"
                udtStyle.ArmholeType = 0
                cmbBCrotchExt.Enabled = True
                cmbFCrotchExt.Enabled = True
                cmbPantLength.Enabled = True
                cmbCrotchEase.Enabled = True
                cmbHemWidth.Enabled = False
                cmbLength.Enabled = False
                chkSnapCrotch.Enabled = True
                ' Playsuit measures its finished length to hip depth, and the shown value adds Cb
                ' in display units.
                udtSetting.FinLength = udtSetting.HipDepth
                cmbLength.Text = CInt((udtSetting.FinLength + udtMeas.Cb) * udtGlobal.dUnits).ToString
            Case "Overalls"
                udtStyle.ArmholeType = 0
                UClosureBtns(0).Enabled = True
                UClosureBtns(1).Enabled = True
                UClosureBtns(3).Enabled = True
                ' Closure code 6 is moved to front button 1 for Overalls, which matches button 6
                ' being left disabled while buttons 0, 1 and 3 are re-enabled.
                Select Case udtStyle.UClosure
                    Case 6
                        udtStyle.UClosure = 1
                        udtStyleText.UClosure = "Front Button"
                        UClosureBtns(1).Checked = True
                End Select
                cmbArmhole.Enabled = False
                cmbHemWidth.Enabled = False
                cmbLength.Enabled = False
                cmbButton.Enabled = False
                cmbBCrotchExt.Enabled = True
                cmbFCrotchExt.Enabled = True
                cmbPantLength.Enabled = True
                cmbCrotchEase.Enabled = True
                chkSnapCrotch.Enabled = True
            Case "Panel Pants"
                udtStyle.ArmholeType = 0
                udtStyle.PantLegStyle = 1
                cmbBCrotchExt.Enabled = True
                cmbFCrotchExt.Enabled = True
                cmbPantLength.Enabled = True
                cmbCrotchEase.Enabled = True
                cmbWaistband.Enabled = True
                cmbLength.Enabled = False
                cmbHemWidth.Enabled = False
                cmbArmhole.Enabled = False
                cmbLength.Enabled = False
                cmbButton.Enabled = False
                chkSnapCrotch.Enabled = True
            Case "Sleeper"
                ' Sleeper uses the raglan armhole 6 and sleeve 30 with a front zipper, code 3.
                ' EnableInfantSleeveStyles puts sleeve 30 back for armhole 6 even though the style
                ' is not Raglan.
                udtStyle.ArmholeType = 6
                udtStyle.SleeveStyle = 30
                udtStyleText.SleeveStyle = "Raglan"
                udtStyle.UClosure = 3
                udtStyleText.UClosure = "Front Zipper"
                UClosureBtns(udtStyle.UClosure).Checked = True
                HemBtns(12).Enabled = True
                cmbHemWidth.Enabled = False
                cmbArmhole.Enabled = True
                cmbBCrotchExt.Enabled = True
                cmbFCrotchExt.Enabled = True
                cmbPantLength.Enabled = True
                cmbCrotchEase.Enabled = True
                cmbLength.Enabled = False
                chkSnapCrotch.Enabled = True
                udtSetting.FinLength = udtSetting.HipDepth
                cmbLength.Text = CInt((udtSetting.FinLength + udtMeas.Cb) * udtGlobal.dUnits).ToString
            Case "Swaddling"
                udtStyle.ArmholeType = 0
                HemBtns(0).Enabled = False : HemBtns(1).Enabled = False : HemBtns(2).Enabled = False
                HemBtns(8).Enabled = False
                ' Swaddling resets the hem treatment unconditionally, not only when it was above
                ' 0.
                udtStyle.HemlineTreatment = 0
                udtStyleText.HemlineTreatment = "None"
                HemBtns(udtStyle.HemlineTreatment).Checked = True
                cmbHemWidth.Enabled = False
                cmbArmhole.Enabled = False
                cmbLength.Enabled = False
                cmbButton.Enabled = False
            Case "Bunting"
                ' Bunting uses armhole type 5 with sleeve 41, and EnableInfantSleeveStyles
                ' restores sleeve 41 for armhole 5.
                udtStyle.ArmholeType = 5
                udtStyle.SleeveStyle = 41
                udtStyleText.SleeveStyle = "Oversized"
                cmbHemWidth.Enabled = False
                udtStyle.UClosure = 3
                udtStyleText.UClosure = "Front Zipper"
                UClosureBtns(udtStyle.UClosure).Checked = True
            Case "Cape"
                udtStyle.ArmholeType = 0
                cmbArmhole.Enabled = False
                HemBtns(8).Enabled = False
                If udtStyle.HemlineTreatment = 8 Then
                    udtStyle.HemlineTreatment = 0
                    udtStyleText.HemlineTreatment = "None"
                    HemBtns(udtStyle.HemlineTreatment).Checked = True
                End If
            Case "Shrug"
                ' Shrug shares the Kimono armhole 7 and sleeve 31 codes but labels the sleeve
                ' "Dolman". Every hem button it touches is disabled and the treatment is forced to
                ' "None".
                udtStyle.ArmholeType = 7
                udtStyle.SleeveStyle = 31
                udtStyleText.SleeveStyle = "Dolman"
                HemBtns(0).Enabled = False : HemBtns(1).Enabled = False : HemBtns(2).Enabled = False
                HemBtns(8).Enabled = False : HemBtns(12).Enabled = False
                udtStyle.HemlineTreatment = 0
                udtStyleText.HemlineTreatment = "None"
                HemBtns(udtStyle.HemlineTreatment).Checked = True
                cmbHemWidth.Enabled = False
                cmbArmhole.Enabled = False
                cmbLength.Enabled = False
                cmbButton.Enabled = False
            Case "Crawler"
                udtStyle.ArmholeType = 1
                Call AllFormSettings.EnableArmShape(True)
                chkShoulderPlacket.Enabled = True
                chkLapShoulder.Enabled = True
                HemBtns(0).Enabled = False : HemBtns(1).Enabled = False : HemBtns(2).Enabled = False
                HemBtns(8).Enabled = False
                udtStyle.HemlineTreatment = 0
                udtStyleText.HemlineTreatment = "None"
                HemBtns(udtStyle.HemlineTreatment).Checked = True
                ' Crawler blocks closure buttons 1 and 6 and selects the front zipper, code 3. Its
                ' finished length comes from gdCrotchDepth rather than a setting.
                UClosureBtns(1).Enabled = False
                UClosureBtns(6).Enabled = False
                udtStyle.UClosure = 3
                udtStyleText.UClosure = "Front Zipper"
                UClosureBtns(udtStyle.UClosure).Checked = True
                cmbHemWidth.Enabled = False
                cmbLength.Enabled = False
                udtSetting.FinLength = gdCrotchDepth
                cmbLength.Text = CInt((udtSetting.FinLength + udtMeas.Cb) * udtGlobal.dUnits).ToString
        End Select


        ' Reads the shown length back into the stored setting. The combo text must hold a number,
        ' because CInt throws on empty or non-numeric text. Pants-type styles store the pant
        ' length as shown, and skirt stores the skirt length as shown. Two piece dress and all
        ' others subtract Cb, because cmbLength shows Cb plus FinLength.
        Select Case udtStyleText.UStyle
            Case "Pants", "Panel Pants", "Playsuit", "Overalls", "Sleeper"
                ' The combo text is divided by the unit factor as a floating value. For example,
                ' with a factor of 2, a text of "40" stores 20.
                udtSetting.PantsFinLength = (CInt(cmbPantLength.Text) / udtGlobal.dUnits)
            Case "Two Piece Dress"
                ' Unlike the Skirt case, the quotient is rounded with CInt before Cb is
                ' subtracted, and Cb is rounded too. For example, "33" with a factor of 1 and Cb
                ' 20.4 stores 33 - 20 = 13.
                udtSetting.SkirtFinLength = CInt(CInt(cmbLength.Text) / udtGlobal.dUnits) - CInt(udtMeas.Cb)
            Case "Skirt"
                udtSetting.SkirtFinLength = (CInt(cmbLength.Text) / udtGlobal.dUnits)
            Case Else
                ' FinLength is read back only when a hem treatment is set. Otherwise it keeps the
                ' value assigned earlier in this method.
                If udtStyle.HemlineTreatment > 0 Then
                    udtSetting.FinLength = CInt(CInt(cmbLength.Text) / udtGlobal.dUnits) - CInt(udtMeas.Cb)
                End If
        End Select
    End Sub

#End Region

#Region "Enable Components"

    ''' <summary>
    ''' Puts the form in a baseline state before the per-style pass. It turns off and unchecks lap
    ''' shoulder and snap crotch, disables the crotch, pant, waistband, gathers and collar combos,
    ''' and enables hem buttons 0, 1, 2 and 8 along with the length, hem width, button and armhole
    ''' combos. Any exception is passed to GeneralErrorNoDialog with this method's name, so it is
    ''' logged without a dialog.
    ''' </summary>
    Friend Sub EnableInfantSettings()
        Try
            chkLapShoulder.Enabled = False : chkLapShoulder.Checked = False
            udtStyle.LappedShoulder = False
            udtStyle.SnapCrotch = False
            chkSnapCrotch.Enabled = False : chkSnapCrotch.Checked = False
            DressSkirtBtns(1).Enabled = False
            DressSkirtBtns(2).Enabled = False
            HemBtns(0).Enabled = True : HemBtns(1).Enabled = True : HemBtns(2).Enabled = True
            HemBtns(8).Enabled = True
            HemBtns(12).Enabled = False
            cmbBCrotchExt.Enabled = False : cmbFCrotchExt.Enabled = False
            cmbPantLength.Enabled = False : cmbCrotchEase.Enabled = False
            cmbCrotchWidth.Enabled = False : cmbWaistband.Enabled = False : cmbLength.Enabled = True
            cmbHemWidth.Enabled = True
            cmbSkirtGathers.Enabled = False
            chkShoulderPlacket.Enabled = False
            ' The placket check and flag are cleared only for a fresh selection, so a saved style
            ' keeps its placket value even though the checkbox is disabled.
            If gbLoadStyle = False Then
                chkShoulderPlacket.Checked = False
                udtStyle.ShoulderPlacket = False
            End If
            cmbButton.Enabled = True : cmbArmhole.Enabled = True
            cmbCollar.Enabled = False : cmbCollarBandHeight.Enabled = False : cmbCollarBandWidth.Enabled = False
        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralErrorNoDialog(sProcName, ex)
        End Try

    End Sub

    ''' <summary>
    ''' Enables or disables the ruffle width and ruffle gathers combos together.
    ''' </summary>
    Friend Sub EnableInfantSkirtStyleSettings(ByVal bEnabled As Boolean)
        cmbRuffleWidth.Enabled = bEnabled
        cmbRuffleGathers.Enabled = bEnabled

    End Sub

    ''' <summary>
    ''' Enables or disables the pant length and crotch ease combos together.
    ''' </summary>
    Friend Sub EnableInfantPantsStyleSettings(ByVal bEnabled As Boolean)
        cmbPantLength.Enabled = bEnabled
        cmbCrotchEase.Enabled = bEnabled
    End Sub

    ''' <summary>
    ''' Enables or disables the neckline depth and width combos and the front neckline list, then
    ''' resets both neckline options.
    ''' </summary>
    Friend Sub EnableInfantFrontNecklines(ByVal bEnabled As Boolean)
        cmbFNeckDepth.Enabled = bEnabled
        cmbBNeckDepth.Enabled = bEnabled
        cmbNeckWidth.Enabled = bEnabled
        'disable if 'No neckline' is loaded
        If bEnabled = True Then
            ' Neckline code 13, set by the Kimono branch, keeps all three combos off even when
            ' bEnabled is True, while the neckline list still follows bEnabled.
            Select Case udtStyle.FNeckline
                Case 13
                    cmbFNeckDepth.Enabled = False
                    cmbBNeckDepth.Enabled = False
                    cmbNeckWidth.Enabled = False
            End Select
        End If
        ResetFrontNecklineOption()
        ResetBackNecklineOption()
        lstFNeckStyles.Enabled = bEnabled
    End Sub

    ''' <summary>
    ''' Enables or disables closure buttons 0, 1, 3 and 6. Other button indexes are not touched.
    ''' </summary>
    Friend Sub EnableInfantClosures(ByVal bEnabled As Boolean)
        UClosureBtns(0).Enabled = bEnabled
        UClosureBtns(1).Enabled = bEnabled
        UClosureBtns(3).Enabled = bEnabled
        UClosureBtns(6).Enabled = bEnabled
        ' The closure codes are cleared only on a fresh style change, because a loaded style must
        ' keep its saved closures. Checking button 0 then shows "No Closure".
        If gbInfantStyleChanged = True And gbLoadStyle = False Then
            udtStyle.UClosure = 0
            udtStyleText.UClosure = "No Closure"

            udtStyle.BClosure = 0
            udtStyleText.BClosure = "No Closure"

            UClosureBtns(udtStyle.UClosure).Checked = True
        End If

    End Sub

    ''' <summary>
    ''' Keeps lapped shoulder and shoulder placket mutually exclusive. If both flags are set, the
    ''' lapped shoulder is kept and the placket is cleared.
    ''' </summary>
    Friend Sub SetInfantShoulderOptions()
        If udtStyle.LappedShoulder = True Then
            udtStyle.ShoulderPlacket = False : chkShoulderPlacket.Enabled = False
            chkShoulderPlacket.Checked = False
        ElseIf udtStyle.ShoulderPlacket = True Then
            udtStyle.LappedShoulder = False : chkLapShoulder.Enabled = False
            chkLapShoulder.Checked = False
        End If
        ' Only Shirt and Crawler can get the lap shoulder checkbox back, and only while no placket
        ' is set.
        Select Case udtStyleText.UStyle
            Case "Shirt"
                If udtStyle.ShoulderPlacket = False Then chkLapShoulder.Enabled = True
            Case "Crawler"
                If udtStyle.ShoulderPlacket = False Then chkLapShoulder.Enabled = True
        End Select
        ' The placket checkbox is re-enabled whenever lapped shoulder is off, for any style.
        If udtStyle.LappedShoulder = False Then
            chkShoulderPlacket.Enabled = True
        End If

    End Sub

    ''' <summary>
    ''' Rebuilds the cmbLength list and resets FinLength. Mode 1 builds a hip-based list from Cb to
    ''' Cb plus gdSideseam and clears gbLengthChanged. Mode 2 builds a knee-based list without Cb
    ''' and sets gbLengthChanged. Any other value clears nothing and changes nothing.
    ''' </summary>
    Friend Sub ChangeInfantFinishedLength(ByVal iLength As Integer)
        Dim iSetting As Integer

        '1=length; 2=neckdepth
        Select Case iLength
            Case 1
                'style length
                cmbLength.Properties.Items.Clear()
                Select Case udtGlobal.iUnits
                    Case 0  'cm
                        ' In cm, items go up by 1. For example, Cb 20 and gdSideseam 15 list 20 to
                        ' 35, and the shown text is Cb plus HipDepth without a unit factor.
                        For iSetting = CInt(udtMeas.Cb) To udtMeas.Cb + gdSideseam
                            cmbLength.Properties.Items.Add(iSetting)
                        Next
                        cmbLength.Text = CInt(udtMeas.Cb + udtSetting.HipDepth).ToString
                        udtSetting.FinLength = udtSetting.HipDepth
                    Case 1  'in
                        ' In inches, both ends are scaled by the unit factor and items step by 3.
                        For iSetting = CInt(udtMeas.Cb * udtGlobal.dUnits) To ((udtMeas.Cb + gdSideseam) * udtGlobal.dUnits) Step 3
                            cmbLength.Properties.Items.Add(iSetting)
                        Next
                        cmbLength.Text = CInt((udtMeas.Cb + udtSetting.HipDepth) * udtGlobal.dUnits).ToString
                        udtSetting.FinLength = udtSetting.HipDepth
                End Select
                gbLengthChanged = False
            Case 2
                'hipdepth exceeds standard sizing
                cmbLength.Properties.Items.Clear()
                Select Case udtGlobal.iUnits
                    Case 0  'cm
                        ' The list starts 2 below knee depth and ends at gdSideseam. For example,
                        ' knee depth 12 and a side seam of 20 in cm list 10 to 20.
                        For iSetting = CInt(udtSetting.KneeDepth - 2) To CInt(gdSideseam)
                            cmbLength.Properties.Items.Add(iSetting)
                        Next
                        udtSetting.FinLength = udtSetting.KneeDepth
                        cmbLength.Text = udtSetting.FinLength.ToString
                    Case 1  'in
                        For iSetting = CInt((udtSetting.KneeDepth - 2) * udtGlobal.dUnits) To CInt(gdSideseam * udtGlobal.dUnits) Step 3
                            cmbLength.Properties.Items.Add(iSetting)
                        Next
                        udtSetting.FinLength = udtSetting.KneeDepth
                        cmbLength.Text = CInt(udtSetting.FinLength * udtGlobal.dUnits).ToString
                End Select
                gbLengthChanged = True
        End Select

    End Sub

    ''' <summary>
    ''' Rebuilds the sleeve hem circumference list. Mode 1 starts at a fixed 5 cm or 10 in, and mode
    ''' 2 starts at the bicep. Both end 4 above the bicep, with steps of 0.5 cm or 1.5 in. Any other
    ''' value leaves the list empty.
    ''' </summary>
    Friend Sub ChangeInfantSleeveHem(ByVal iHem As Integer)
        Dim rSetting As Double

        cmbSleeveHemCir.Properties.Items.Clear()
        Select Case iHem
            Case 1
                Select Case udtGlobal.iUnits
                    Case 0  'cm
                        ' For example, a bicep of 14 in cm gives items 5, 5.5 and so on up to 18,
                        ' and the current circumference is shown as stored.
                        For rSetting = 5 To (udtMeas.Bicep + 4) Step 0.5
                            cmbSleeveHemCir.Properties.Items.Add(rSetting)
                        Next
                        cmbSleeveHemCir.Text = udtSetting.SleeveHemCir
                    Case 1  'inches
                        For rSetting = 10 To CInt((udtMeas.Bicep + 4) * udtGlobal.dUnits) Step 1.5
                            cmbSleeveHemCir.Properties.Items.Add(rSetting)
                        Next
                        cmbSleeveHemCir.Text = CInt(udtSetting.SleeveHemCir * udtGlobal.dUnits).ToString
                End Select
            Case 2
                Select Case udtGlobal.iUnits
                    Case 0  'cm
                        For rSetting = udtMeas.Bicep To (udtMeas.Bicep + 4) Step 0.5
                            cmbSleeveHemCir.Properties.Items.Add(rSetting)
                        Next
                        ' In mode 2 the circumference is raised to at least the bicep. For
                        ' example, 12 with a bicep of 14 becomes 14, matching the list's first
                        ' item.
                        If udtSetting.SleeveHemCir < udtMeas.Bicep Then udtSetting.SleeveHemCir = udtMeas.Bicep
                        cmbSleeveHemCir.Text = udtSetting.SleeveHemCir.ToString
                    Case 1  'inches
                        For rSetting = CInt(udtMeas.Bicep * udtGlobal.dUnits) To CInt((udtMeas.Bicep + 4) * udtGlobal.dUnits) Step 1.5
                            cmbSleeveHemCir.Properties.Items.Add(rSetting)
                        Next
                        If udtSetting.SleeveHemCir < udtMeas.Bicep Then udtSetting.SleeveHemCir = udtMeas.Bicep
                        cmbSleeveHemCir.Text = CInt(udtSetting.SleeveHemCir * udtGlobal.dUnits).ToString
                End Select
        End Select

    End Sub

    ''' <summary>
    ''' Rebuilds the front neck depth list for the current neckline and sets a depth that fits it.
    ''' Neckline 4 leaves both the list and the depth unchanged.
    ''' </summary>
    Friend Sub ChangeInfantNeckDepth()
        Dim rDepth As Double

        Select Case udtStyle.FNeckline
            Case 1
                Select Case udtGlobal.iUnits
                    Case 0  'cm
                        cmbFNeckDepth.Properties.Items.Clear()
                        ' Neckline 1 gets a list that allows negative depths and a fixed depth of
                        ' 0.5, shown through RoundNum after scaling.
                        For rDepth = -0.5 To 1.5 Step 0.25
                            cmbFNeckDepth.Properties.Items.Add(rDepth)
                        Next
                        udtSetting.FNeckDepth = 0.5
                        cmbFNeckDepth.Text = modUtilties.RoundNum((udtSetting.FNeckDepth * udtGlobal.dUnits)).ToString
                    Case 1  'inches
                        cmbFNeckDepth.Properties.Items.Clear()
                        For rDepth = -1 To 4 Step 0.5
                            cmbFNeckDepth.Properties.Items.Add(rDepth)
                        Next
                        udtSetting.FNeckDepth = 0.5
                        cmbFNeckDepth.Text = modUtilties.RoundNum(udtSetting.FNeckDepth * udtGlobal.dUnits).ToString
                End Select
            Case 4
            Case Else
                Select Case udtGlobal.iUnits
                    Case 0  'cm
                        cmbFNeckDepth.Properties.Items.Clear()
                        For rDepth = 1 To 5 Step 0.5
                            cmbFNeckDepth.Properties.Items.Add(rDepth)
                        Next
                        ' In cm, a depth strictly between 2 and 5 is rounded to a whole number
                        ' with CInt, which rounds halves to even. For example, 3.5 becomes 4 and
                        ' 2.5 becomes 2. Depths above 5, exactly 5, or at most 2 become 2.
                        If udtSetting.FNeckDepth > 5 Then
                            cmbFNeckDepth.Text = "2"
                            udtSetting.FNeckDepth = 2
                        ElseIf udtSetting.FNeckDepth > 2 And udtSetting.FNeckDepth < 5 Then
                            udtSetting.FNeckDepth = CInt(udtSetting.FNeckDepth)
                            cmbFNeckDepth.Text = udtSetting.FNeckDepth.ToString
                        Else
                            cmbFNeckDepth.Text = "2"
                            udtSetting.FNeckDepth = 2
                        End If
                    Case 1  'inches
                        cmbFNeckDepth.Properties.Items.Clear()
                        ' In inches, the list is 2, 3.5, 5, 6.5, 8 and 9.5, and a depth above 2 is
                        ' rounded to a whole number.
                        For rDepth = 2 To 10 Step 1.5
                            cmbFNeckDepth.Properties.Items.Add(rDepth)
                        Next
                        If udtSetting.FNeckDepth > 2 Then
                            udtSetting.FNeckDepth = CInt(udtSetting.FNeckDepth)
                            cmbFNeckDepth.Text = udtSetting.FNeckDepth.ToString
                        Else
                            cmbFNeckDepth.Text = "5"
                            udtSetting.FNeckDepth = 2
                        End If
                End Select
        End Select

    End Sub

#End Region


#Region "SleeveStyleSettings"
    ''' <summary>
    ''' Reconciles the sleeve code with the style and armhole, reloads the sleeve list, and enables
    ''' it only for armhole types 1, 2 and 3.
    ''' </summary>
    Friend Sub EnableInfantSleeveStyles()
        Dim bEnabled As Boolean

        'reset
        If udtStyle.SleeveStyle = 41 And udtStyleText.UStyle <> "Crawler" Then
            udtStyle.SleeveStyle = 0
            udtStyleText.SleeveStyle = "No Sleeve"
        End If
        If udtStyle.SleeveStyle = 30 And udtStyleText.UStyle <> "Raglan" Then
            udtStyle.SleeveStyle = 0
            udtStyleText.SleeveStyle = "No Sleeve"
        End If
        If udtStyle.SleeveStyle = 31 And udtStyleText.UStyle <> "Kimono" Then
            udtStyle.SleeveStyle = 0
            udtStyleText.SleeveStyle = "No Sleeve"
        End If

        ' The armhole type can then set the code again: 6 gives 30, 7 gives 31 and 5 gives 41.
        ' Sleeper, Shrug and Bunting therefore keep their sleeves, while their text labels stay as
        ' they were.
        Select Case udtStyle.ArmholeType
            Case 1, 2, 3
                bEnabled = True
            Case 6
                udtStyle.SleeveStyle = 30
            Case 7
                udtStyle.SleeveStyle = 31
            Case 5
                udtStyle.SleeveStyle = 41
        End Select
        ' The list is reloaded after the code is final. bEnabled stays False for any armhole type
        ' other than 1, 2 or 3, which disables the list.
        LoadInfantsSleeveListBox()
        lstSleeveStyles.Enabled = bEnabled

    End Sub

    ''' <summary>
    ''' Enables sleeve controls from the sleeve code through four separate checks: cap buttons,
    ''' length, hem and cap-height combos, cuff list, and seam buttons. For example, code 8 turns
    ''' cap buttons off, length and hem on, cap height off, cuff list on and seam buttons on.
    ''' </summary>
    Friend Sub EnableInfantSleeveSettings()
        Select Case udtStyle.SleeveStyle
            Case 0, 1, 4, 8, 13, 25, 28, 30, 31, 41
                cmdCapUp.Enabled = False : cmdCapDown.Enabled = False : cmdCapReset.Enabled = False
            Case Else
                cmdCapUp.Enabled = True : cmdCapDown.Enabled = True : cmdCapReset.Enabled = True
        End Select
        Select Case udtStyle.SleeveStyle
            Case 0, 1, 25
                cmbSleeveLength.Enabled = False : cmbSleeveHemCir.Enabled = False
                cmbSleeveCapHeight.Enabled = False
            Case 4, 7
                cmbSleeveLength.Enabled = False : cmbSleeveHemCir.Enabled = False
                cmbSleeveCapHeight.Enabled = True
            Case 24
                cmbSleeveLength.Enabled = True : cmbSleeveHemCir.Enabled = False
                cmbSleeveCapHeight.Enabled = True
            Case 13, 28
                cmbSleeveLength.Enabled = True : cmbSleeveHemCir.Enabled = False
                cmbSleeveCapHeight.Enabled = False
            Case 30, 31, 41
                cmbSleeveLength.Enabled = True : cmbSleeveHemCir.Enabled = True
                cmbSleeveCapHeight.Enabled = False
            Case 8, 34
                cmbSleeveLength.Enabled = True : cmbSleeveHemCir.Enabled = True
                cmbSleeveCapHeight.Enabled = False
            Case Else
                cmbSleeveLength.Enabled = True : cmbSleeveHemCir.Enabled = True
                cmbSleeveCapHeight.Enabled = True
        End Select
        Select Case udtStyle.SleeveStyle
            Case 2, 8, 30, 31, 32
                lstSleeveCuffStyles.Enabled = True
            Case Else
                ' Whenever cuffs are not allowed, the stored cuff is also cleared so a hidden cuff
                ' is not kept with the sleeve.
                lstSleeveCuffStyles.Enabled = False : udtStyle.SleeveCuff = 0
                udtStyleText.SleeveCuff = "No Cuff"
        End Select

        Select Case udtStyle.SleeveStyle
            Case 0, 1, 4, 7, 13, 24, 25, 28, 30, 31
                ' Seam buttons 1 and 2 are turned on or off together, and the other indexes are
                ' not touched.
                SleeveSeamBtns(1).Enabled = False : SleeveSeamBtns(2).Enabled = False
            Case Else
                SleeveSeamBtns(1).Enabled = True : SleeveSeamBtns(2).Enabled = True
        End Select


    End Sub
#End Region

End Module
