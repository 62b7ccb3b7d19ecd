' Sets up the toddler pattern-style screen for the garment named in udtStyleText.UStyle, and for
' skirts also the lower style in udtStyleText.LStyle, by enabling or disabling option controls and
' writing default values. ResetToddlerStyles is the entry point. It resets the neckline, sleeve
' and collar options and reloads the list boxes. EnableToddlerSettings then sets a baseline of
' enabled and disabled controls, per-style Select blocks switch option groups on or off, and
' EnableToddlerInitialStyleSettings finishes by writing per-style defaults into udtStyle,
' udtStyleText, udtSetting and the combo boxes. All state is shared through module-level records
' and the gbLoadStyle and gbToddlerStyleChanged flags, and most overwriting defaults are guarded
' by them. Call order matters because each later step can override the enabled state or values
' left by an earlier one.
Imports DevExpress.XtraEditors
Imports BriroRia.CSharp_Module
Imports BriroRia.Collar_Module
Imports BriroRia.Sleeve_Module
Imports DevExpress.UserSkins
Module modToddlerNavigation

    ''' <summary>
    ''' Rebuilds every toddler option for the current UStyle. The steps run from general to
    ''' specific, so the baseline set by EnableToddlerSettings is narrowed by the style blocks and
    ''' finally by EnableToddlerInitialStyleSettings.
    ''' </summary>
    Friend Sub ResetToddlerStyles()

        Call ResetFrontNecklineOption()
        Call ResetSleeveOption()
        Call ResetCollarOption()

        'Front Necklines
        Call LoadFrontNecklinesListBox()

        'Sleeves
        Call LoadToddlersSleeveListBox()
        'Sleeve Cuffs
        Call LoadToddlersSleeveCuffsListBox()

        'RIBBING CONTROLS
        Call EnableToddlerSettings()
        ' Pleat availability is decided from the udtStyle.UClosure value already stored, before
        ' the closure options are enabled further down.
        Call EnableToddlerPleatsByStyle()

        'ARMSHAPE CONTROLS
        Call EnableToddlerArmshapeByStyle()
        ' The armshape step runs before EnableToddlerInitialStyleSettings. On a style change it
        ' zeroes the arm drop, and the Vest and Jumper defaults below test for that zero.
        Call EnableNeckShape()

        ' Skirt yoke styles are only offered when the garment is a skirt and its lower style is
        ' "Yoked". Every other garment has both groups switched off.
        Select Case udtStyleText.UStyle
            Case "Skirt"
                Call EnableToddlerDressSkirts(True)

                Select Case udtStyleText.LStyle
                    Case "Yoked"
                        Call EnableToddlerSkirtYokeStyles(True)
                    Case Else
                        Call EnableToddlerSkirtYokeStyles(False)
                End Select

            Case Else
                Call EnableToddlerDressSkirts(False)
                Call EnableToddlerSkirtYokeStyles(False)
        End Select

        ' The placket checkbox is only unchecked, and udtStyle.ShoulderPlacket cleared, while
        ' gbLoadStyle is False, so a value read in while loading survives on a style without a
        ' placket.
        Select Case udtStyleText.UStyle
            Case "Shirt", "Tee Shirt", "Tank", "One Piece Dress", "Two Piece Dress", "Yoked Dress", "Jumper"
                chkShoulderPlacket.Enabled = True
            Case Else
                chkShoulderPlacket.Enabled = False
                If gbLoadStyle = False Then
                    chkShoulderPlacket.Checked = False
                    udtStyle.ShoulderPlacket = False
                End If
        End Select

        'Shoulder Length
        Select Case udtStyleText.UStyle
            Case "Shirt", "Tee Shirt", "Tank", "Vest", "One Piece Dress", "Two Piece Dress", "Yoked Dress", "Jumper", "Pinafore", "Princess", "Jumpsuit"
                cmbShoulderLength.Enabled = True
            Case Else
                ' While gbLoadStyle is True, nothing here changes, so the combo keeps whatever
                ' enabled state and text the earlier steps left.
                If gbLoadStyle = False Then
                    cmbShoulderLength.Enabled = False
                    ' The displayed text and udtSetting.ShoulderLength are zeroed together so the
                    ' shown value matches the stored setting.
                    cmbShoulderLength.Text = "0"
                    udtSetting.ShoulderLength = 0
                End If
        End Select

        'CRotch Shape
        Select Case udtStyleText.UStyle
            ' Crotch shape is only offered for the one-leg-per-side garments listed here.
            Case "Classic Pants", "Playsuit", "Overalls", "Panel Pants", "Sleeper"
                Call EnableCrotchShape(True)
            Case Else
                Call EnableCrotchShape(False)
        End Select

        'HEMOPTIONS
        Select Case udtStyleText.UStyle
            ' These styles get no hem treatment options. Every other style, including unknown
            ' names, gets them enabled.
            Case "Shrug", "Bloomers", "Bolero", "Leotard", "Briefs", "Dress Shirt"
                Call EnableToddlerHemTreatment(False)
            Case Else
                Call EnableToddlerHemTreatment(True)
        End Select

        'WAISTLINES
        Select Case udtStyleText.UStyle
            ' Skirt waistline choices depend on the skirt's lower style, which
            ' EnableToddlerSkirtWaistlinesByStyle reads from udtStyleText.LStyle.
            Case "Skirt"
                Call EnableToddlerSkirtWaistlinesByStyle()
            Case "Classic Pants", "Jeans", "Culottes"
                Call EnableToddlerWaistlines(True)
            Case Else
                Call EnableToddlerWaistlines(False)
        End Select

        Select Case udtStyleText.UStyle
            ' Length options are switched on for the leg-bearing styles named here and off for all
            ' others.
            Case "Classic Pants", "Jeans", "Panel Pants", "Tights", "Culottes", "Sweat Pants", "Skort", "Playsuit", "Overalls", "Bib Top"
                EnableLengthOptions(True)
            Case Else
                EnableLengthOptions(False)
        End Select

        'CLOSURES
        Select Case udtStyleText.UStyle
            ' Closures are only enabled for the garments listed. Pants such as "Jeans" fall to
            ' Case Else here, but EnableToddlerInitialStyleSettings still writes a closure value
            ' for them.
            Case "Skirt", "Shirt", "Tee Shirt", "Tank", "Raglan", "Kimono", "Sweatshirt", "Cape", "Capelet", "One Piece Dress", "Two Piece Dress", "Empire Waist Dress", "Drop Waist Dress", "Yoked Dress", "Jumper", "Pinafore", "Princess", "Playsuit", "Jumpsuit", "Tie Top"
                Call EnableToddlerClosures(True)
            Case Else
                Call EnableToddlerClosures(False)
        End Select

        'FRONT NECKLINES
        Select Case udtStyleText.UStyle
            ' Front necklines are turned off for lower-body garments and for a few tops with their
            ' own neck treatment. Any style not named keeps them enabled.
            Case "Skirt", "Raglan", "Tie Top", "Yoked Dress", "Sundress", "Playsuit", "Overalls", "Sleeper", "Shrug", "Bolero", "Dress Shirt", "Classic Pants", "Jeans", "Bloomers", "Panel Pants", "Briefs", "Tights", "Culottes", "Dojo Pants", "Sweat Pants", "Skort"
                Call EnableToddlerFrontNecklines(False)
            Case Else
                Call EnableToddlerFrontNecklines(True)
        End Select

        ''Hemline sweeps for Skirts
        Select Case udtStyleText.UStyle
            ' Hemline sweep is allowed for tops and dresses. A skirt gets it only for the
            ' "Straight" or "Gored" lower style.
            Case "Shirt", "Tee Shirt", "Tank", "One Piece Dress", "Two Piece Dress", "Empire Waist Dress", "Drop Waist Dress", "Jumper", "Princess", "Sundress", "Yoked Dress"
                Call EnableToddlerHemlineSweep(True)
            Case "Skirt"
                Select Case udtStyleText.LStyle
                    Case "Straight", "Gored"
                        Call EnableToddlerHemlineSweep(True)
                    Case Else
                        Call EnableToddlerHemlineSweep(False)
                End Select
            Case Else
                Call EnableToddlerHemlineSweep(False)
        End Select

        Select Case udtStyleText.UStyle
            Case "Classic Pants", "Jeans", "Skort", "Jumpsuit"
                Call EnableToddlerPantsLegStyle(True)
            Case Else
                Call EnableToddlerPantsLegStyle(False)
        End Select

        ' Leotard overrides the baseline from EnableToddlerSettings, which had cmbCrotchWidth
        ' disabled and cmbLength enabled.
        Select Case udtStyleText.UStyle
            Case "Leotard"
                EnableLeotardLegStyle(True)
                cmbCrotchWidth.Enabled = True
                cmbLength.Enabled = False
            Case Else
                EnableLeotardLegStyle(False)
        End Select

        ' Runs last so its per-style enablement and defaults take precedence over everything set
        ' above in this routine.
        Call EnableToddlerInitialStyleSettings()

    End Sub

    ''' <summary>
    ''' Writes starting values for the chosen UStyle and adjusts a few controls per style. Some
    ''' assignments are guarded by gbLoadStyle and others run every time. Any exception is caught
    ''' and passed to GeneralErrorNoDialog with this method's name, so a failure stops the remaining
    ''' defaults without a dialog.
    ''' </summary>
    Friend Sub EnableToddlerInitialStyleSettings()
        Try

            Select Case udtStyleText.UStyle
                Case "Shirt", "Princess", "Bolero"
                    If gbLoadStyle = False Then
                        udtStyle.ArmholeType = 1
                        udtSetting.ShoulderLength = udtDefault.ShoulderLength
                        ' Settings are stored in base units and shown multiplied by
                        ' udtGlobal.dUnits. For example, a default of 0.5 with dUnits 2 is shown
                        ' as RoundNum(1.0).
                        cmbShoulderLength.Text = RoundNum(udtSetting.ShoulderLength * udtGlobal.dUnits).ToString
                    End If
                Case "Casual Shirt"
                    If gbLoadStyle = False Then
                        udtStyle.ArmholeType = 5
                        udtSetting.ShoulderLength = udtDefault.ShoulderLength
                        cmbShoulderLength.Text = RoundNum(udtSetting.ShoulderLength * udtGlobal.dUnits).ToString
                    End If
                Case "Leotard"
                    If gbLoadStyle = False Then
                        udtStyle.ArmholeType = 1
                        udtSetting.ShoulderLength = udtDefault.ShoulderLength
                        cmbShoulderLength.Text = RoundNum(udtSetting.ShoulderLength * udtGlobal.dUnits).ToString
                    End If
                Case "Tee Shirt"
                    ' The armhole type is set even while loading. The shoulder length is only
                    ' raised to 0.5 when it is zero or negative, so a positive value is left
                    ' alone.
                    udtStyle.ArmholeType = 2
                    If gbLoadStyle = False Then
                        If udtSetting.ShoulderLength <= 0 Then
                            udtSetting.ShoulderLength = 0.5
                            cmbShoulderLength.Text = RoundNum(udtSetting.ShoulderLength * udtGlobal.dUnits).ToString

                        End If
                    End If
                Case "Tank"
                    ' No gbLoadStyle guard here. Any zero or positive shoulder length becomes
                    ' -0.75, for example 0.5 becomes -0.75, while an existing negative value such
                    ' as -1 is kept.
                    udtStyle.ArmholeType = 4
                    If udtSetting.ShoulderLength >= 0 Then
                        udtSetting.ShoulderLength = -0.75
                        cmbShoulderLength.Text = RoundNum(udtSetting.ShoulderLength * udtGlobal.dUnits).ToString
                    End If
                Case "Raglan"
                    ' The numeric sleeve and raglan codes and their display texts are set together
                    ' so udtStyle and udtStyleText describe the same sleeve.
                    udtStyle.ArmholeType = 6
                    udtStyle.SleeveStyle = 30
                    cmbArmhole.Enabled = True

                    udtStyle.RaglanStyle = EnumRaglanStyle.Onepiece

                    udtStyleText.SleeveStyle = "Raglan"
                    udtStyleText.RaglanStyle = "One Piece"


                Case "Kimono"
                    ' Kimono stores the same pattern as Raglan: an armhole type, a sleeve code and
                    ' the matching sleeve text, with cmbArmhole enabled.
                    udtStyle.ArmholeType = 7
                    udtStyle.SleeveStyle = 31
                    udtStyleText.SleeveStyle = "Kimono"
                    cmbArmhole.Enabled = True

                Case "Sweatshirt"
                    udtStyle.ArmholeType = 3
                    If gbLoadStyle = False Then
                        If udtSetting.ShoulderLength <= 0 Then
                            udtSetting.ShoulderLength = 0.5
                            cmbShoulderLength.Text = RoundNum(udtSetting.ShoulderLength * udtGlobal.dUnits).ToString
                        End If
                    End If
                    ' The arm drop default of 0.5 replaces any earlier value unless gbLoadStyle is
                    ' True. The ribbing hem treatment below is forced in both cases.
                    If gbLoadStyle = False Then
                        udtSetting.ArmDropSetting = 0.5
                        cmbArmhole.Text = RoundNum(udtSetting.ArmDropSetting * udtGlobal.dUnits).ToString
                    End If

                    udtStyle.HemlineTreatment = 10
                    udtStyleText.HemlineTreatment = "Ribbing"

                Case "Vest"
                    udtStyle.ArmholeType = 4
                    ' On a style change, EnableToddlerArmshapeByStyle has already zeroed
                    ' ArmDropSetting, so this test then passes and 0.5 is applied. A nonzero drop
                    ' is kept.
                    If udtSetting.ArmDropSetting = 0 Then
                        udtSetting.ArmDropSetting = 0.5
                        cmbArmhole.Text = RoundNum(udtSetting.ArmDropSetting * udtGlobal.dUnits).ToString
                    End If

                    ' The length shown is measured from the back neck, not from Cb plus a finished
                    ' length. CInt rounds half to even, so Cb 10, BNeckDepth 1.5 and dUnits 1 give
                    ' 8.5 and display "8". The later length block does not include Vest, so this
                    ' text stays.
                    udtSetting.FinLength = 0
                    cmbLength.Text = CInt((udtMeas.Cb - udtSetting.BNeckDepth) * udtGlobal.dUnits).ToString

                Case "Dress Shirt"
                    udtStyle.ArmholeType = 2
                    udtStyle.UClosure = EnumClosure.FrontButton
                    udtStyleText.UClosure = "Front Button"

                Case "Shrug"
                    ' Shrug stores the Kimono sleeve code with the text "Dolman" and locks the hem
                    ' width, armhole, length and button combos.
                    udtStyle.ArmholeType = 7
                    udtStyle.SleeveStyle = 31
                    udtStyleText.SleeveStyle = "Dolman"
                    cmbHemWidth.Enabled = False
                    cmbArmhole.Enabled = False
                    cmbLength.Enabled = False
                    cmbButton.Enabled = False

                Case "Jumpsuit"
                    ' The shoulder length is only zeroed while gbLoadStyle is False. The pant-leg
                    ' and crotch controls are enabled every time, because the baseline disabled
                    ' them.
                    If gbLoadStyle = False Then
                        udtStyle.ArmholeType = 1
                        udtSetting.ShoulderLength = 0
                        cmbShoulderLength.Text = "0"
                    End If
                    Call SetToddlerPantLegStyles()
                    cmbBCrotchExt.Enabled = True
                    cmbFCrotchExt.Enabled = True
                    cmbPantLength.Enabled = True
                    cmbCrotchEase.Enabled = True
                    cmbHemWidth.Enabled = False
                    cmbLength.Enabled = False

                ' Playsuit enables the pant and crotch combos and locks hem width and the garment
                ' length, like Jumpsuit but without touching the shoulder or leg styles.
                Case "Playsuit"
                    cmbBCrotchExt.Enabled = True
                    cmbFCrotchExt.Enabled = True
                    cmbPantLength.Enabled = True
                    cmbCrotchEase.Enabled = True
                    cmbHemWidth.Enabled = False
                    cmbLength.Enabled = False

                Case "Overalls"
                    cmbHemWidth.Enabled = False
                    cmbLength.Enabled = False
                    cmbButton.Enabled = False
                    cmbBCrotchExt.Enabled = True
                    cmbFCrotchExt.Enabled = True
                    cmbPantLength.Enabled = True
                    cmbCrotchEase.Enabled = True

                ' Sleeper is given the raglan armhole and sleeve codes, with cmbArmhole
                ' re-enabled, in addition to the pant controls.
                Case "Sleeper"
                    udtStyle.ArmholeType = 6
                    udtStyle.SleeveStyle = 30
                    udtStyleText.SleeveStyle = "Raglan"

                    cmbHemWidth.Enabled = False
                    cmbArmhole.Enabled = True
                    cmbBCrotchExt.Enabled = True
                    cmbFCrotchExt.Enabled = True
                    cmbPantLength.Enabled = True
                    cmbCrotchEase.Enabled = True

                    cmbLength.Enabled = False
                ' These dresses only set the armhole type, so they keep the baseline control
                ' states.
                Case "One Piece Dress", "Two Piece Dress", "Drop Waist Dress", "Empire Waist Dress"
                    udtStyle.ArmholeType = 1
                ' Yoked Dress re-enables the neck combos because the front-neckline step above
                ' switches front necklines off for this style.
                Case "Yoked Dress"
                    udtStyle.ArmholeType = 1
                    cmbArmhole.Enabled = False
                    cmbFNeckDepth.Enabled = True
                    cmbBNeckDepth.Enabled = True
                    cmbNeckWidth.Enabled = True
                    cmbNeckPoint.Enabled = True

                Case "Jumper"
                    udtStyle.ArmholeType = 4
                    ' Jumper applies the same sign rule as Tank for the shoulder and the same
                    ' zero-only arm drop default as Vest.
                    If udtSetting.ShoulderLength >= 0 Then
                        udtSetting.ShoulderLength = -0.75
                        cmbShoulderLength.Text = RoundNum(udtSetting.ShoulderLength * udtGlobal.dUnits).ToString
                    End If
                    If udtSetting.ArmDropSetting = 0 Then
                        udtSetting.ArmDropSetting = 0.5
                        cmbArmhole.Text = RoundNum(udtSetting.ArmDropSetting * udtGlobal.dUnits).ToString
                    End If

                Case "Pinafore"
                    udtStyle.ArmholeType = 4
                    ' Pinafore uses the Tank sign rule with -0.5 instead of -0.75, and no armhole
                    ' drop default.
                    If udtSetting.ShoulderLength >= 0 Then
                        udtSetting.ShoulderLength = -0.5
                        cmbShoulderLength.Text = RoundNum(udtSetting.ShoulderLength * udtGlobal.dUnits).ToString
                    End If

                Case "Skirt"
                    ' The skirt defaults apply only when not loading and the style has just
                    ' changed. DressSkirtBtns and WaistBtns are indexed by the enum value, so
                    ' checking the button keeps the UI in step with the stored choice.
                    If gbLoadStyle = False And gbToddlerStyleChanged = True Then
                        udtStyle.LStyle = EnumFullSkirtStyle.Straight
                        udtStyleText.LStyle = "Straight"
                        DressSkirtBtns(udtStyle.LStyle).Checked = True
                        udtStyle.WaistFit = EnumWaistFit.Unfitted
                        udtStyleText.WaistFit = "Unfitted"
                        udtStyle.LClosure = EnumClosure.NoClosure
                        udtStyleText.LClosure = "No Closure"
                        udtStyle.LWaist = EnumWaistline.FullElastic
                        udtStyleText.LWaistline = "Full Elastic"
                        WaistBtns(udtStyle.LWaist).Checked = True
                    End If
                    cmbSkirtLength.Enabled = True
                    cmbLength.Enabled = False

                Case "Classic Pants"
                    ' For pants-type garments LStyle is set to the garment name. This replaces the
                    ' "Straight" that EnableToddlerSettings stored on a style change, so later
                    ' LStyle tests see the pant style.
                    udtStyleText.LStyle = udtStyleText.UStyle
                    Call SetToddlerPantLegStyles()
                    cmbBCrotchExt.Enabled = True
                    cmbFCrotchExt.Enabled = True
                    cmbPantLength.Enabled = True
                    cmbCrotchEase.Enabled = True
                    cmbWaistband.Enabled = True
                    cmbLength.Enabled = False

                Case "Jeans"
                    ' Jeans always get the Zipper closure with the text "Front Zipper" and an
                    ' unfitted waist, regardless of gbLoadStyle.
                    udtStyleText.LStyle = udtStyleText.UStyle
                    udtStyle.LClosure = EnumClosure.Zipper
                    udtStyleText.LClosure = "Front Zipper"
                    udtStyle.WaistFit = EnumWaistFit.Unfitted
                    Call SetToddlerPantLegStyles()
                    cmbBCrotchExt.Enabled = True
                    cmbFCrotchExt.Enabled = True
                    cmbPantLength.Enabled = True
                    cmbCrotchEase.Enabled = True
                    cmbWaistband.Enabled = True
                    cmbLength.Enabled = False

                Case "Bloomers"
                    udtStyleText.LStyle = udtStyleText.UStyle
                    cmbCrotchWidth.Enabled = True
                    cmbWaistband.Enabled = False
                    cmbLength.Enabled = False
                    cmbHemWidth.Enabled = False

                Case "Panel Pants"
                    udtStyleText.LStyle = udtStyleText.UStyle
                    ' Panel Pants stores the straight leg code but writes its text to PanelStyle,
                    ' not PantLegStyle.
                    udtStyle.PantLegStyle = EnumPantStyle.straight
                    udtStyleText.PanelStyle = "Straight Cut"
                    Call SetToddlerPantLegStyles()
                    cmbBCrotchExt.Enabled = True
                    cmbFCrotchExt.Enabled = True
                    cmbPantLength.Enabled = True
                    cmbCrotchEase.Enabled = True
                    cmbWaistband.Enabled = True
                    cmbLength.Enabled = False
                    cmbHemWidth.Enabled = False

                Case "Briefs"
                    udtStyleText.LStyle = udtStyleText.UStyle
                    cmbLength.Enabled = False
                    cmbHemWidth.Enabled = False

                Case "Tights"
                    udtStyleText.LStyle = udtStyleText.UStyle
                    cmbPantLength.Enabled = True
                    cmbHemWidth.Enabled = False
                    ' Tights use the hem circumference combo in place of the disabled hem width.
                    cmbHemCir.Enabled = True
                    cmbLength.Enabled = False

                Case "Culottes"
                    udtStyleText.LStyle = udtStyleText.UStyle
                    cmbWaistband.Enabled = True
                    cmbPantLength.Enabled = True
                    cmbLength.Enabled = False
                    cmbHemWidth.Enabled = False

                Case "Dojo Pants", "Sweat Pants"
                    'pants
                    udtStyleText.LStyle = udtStyleText.UStyle
                    cmbPantLength.Enabled = True
                    cmbHemWidth.Enabled = False
                    cmbLength.Enabled = False
                    cmbWaistband.Enabled = True

                Case "Skort"
                    'skirt
                    udtStyleText.LStyle = udtStyleText.UStyle
                    ' Skort forces a fitted waist, a zipper closure and a straight leg, in both
                    ' code and text, every time this runs.
                    udtStyle.WaistFit = EnumWaistFit.Fitted
                    udtStyleText.WaistFit = "Fitted"
                    udtStyle.LClosure = EnumClosure.Zipper
                    udtStyleText.LClosure = "Front Zipper"
                    udtStyle.PantLegStyle = EnumPantStyle.straight
                    udtStyleText.PantLegStyle = "Straight"
                    Call SetToddlerPantLegStyles()
                    cmbBCrotchExt.Enabled = True
                    cmbFCrotchExt.Enabled = True
                    cmbPantLength.Enabled = True
                    cmbCrotchEase.Enabled = True
                    cmbWaistband.Enabled = True
                    cmbLength.Enabled = False
            End Select

            ' On any style change the lower pocket resets to none, even while loading, and the
            ' matching LPockets button is checked.
            If gbToddlerStyleChanged = True Then
                udtStyle.LPocket = EnumPocket.NoPocket
                udtStyleText.LPocket = "No Pocket"
                LPockets(udtStyle.LPocket).Checked = True
            End If

            ' These finished lengths are written unconditionally, even while loading. The length
            ' shown is (Cb + FinLength) * dUnits, so Cb 9 and HipDepth 4 with dUnits 1 display
            ' "13".
            Select Case udtStyleText.UStyle

                Case "Shirt", "Tee Shirt", "Tank", "Raglan", "Kimono", "Sweatshirt", "Dress Shirt"
                    udtSetting.FinLength = udtDefault.HipDepth
                    cmbLength.Text = CInt((udtMeas.Cb + udtSetting.FinLength) * udtGlobal.dUnits).ToString

                Case "One Piece Dress", "Two Piece Dress", "Yoked Dress", "Empire Waist Dress", "Drop Waist Dress", "Jumper", "Princess", "Sundress"
                    udtSetting.FinLength = udtDefault.KneeDepth
                    cmbLength.Text = CInt((udtMeas.Cb + udtSetting.FinLength) * udtGlobal.dUnits).ToString

            End Select

        Catch ex As Exception
            ' The method name comes from reflection so the error report names this routine.
            Dim MethodName As String = Reflection.MethodBase.GetCurrentMethod().Name
            Call GeneralErrorNoDialog(MethodName, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Two parts. When not loading and the style has changed, the style and skirt, hem, sleeve and
    ''' collar choices return to defaults. After that, and always, a fixed baseline of enabled and
    ''' disabled controls is applied, which later per-style routines narrow or widen.
    ''' </summary>
    Friend Sub EnableToddlerSettings()
        Try
            If gbLoadStyle = False And gbToddlerStyleChanged = True Then
                'First tab
                udtStyleText.LStyle = String.Empty
                udtStyle.WaistFit = EnumWaistFit.Unfitted
                udtStyleText.WaistFit = "Unfitted"

                'Second tab
                udtStyle.NumFWaistDarts = 0
                udtStyle.NumBWaistDarts = 0
                udtStyle.NumFTorsoDarts = 0
                udtStyle.NumBTorsoDarts = 0

                udtStyle.LStyle = EnumFullSkirtStyle.Straight
                udtStyleText.LStyle = "Straight"
                ' The radio-style button arrays are indexed by the stored value, so each checked
                ' button matches the value just set.
                DressSkirtBtns(udtStyle.LStyle).Checked = True
                udtStyle.HemlineSweep = 1
                udtStyleText.HemlineSweep = "Straight"
                HemSweepBtns(udtStyle.HemlineSweep).Checked = True
                udtStyle.HemlineTreatment = 0
                udtStyleText.HemlineTreatment = "None"
                HemBtns(udtStyle.HemlineTreatment).Checked = True

                'Sleeve and collar types by default
                udtStyle.CollarStyle = EnumCollarStyle.NoCollar
                udtStyleText.CollarStyle = "No Collar"

                udtStyle.SleeveStyle = EnumSleeveStyle.NoSleeve
                udtStyleText.SleeveStyle = "No Sleeve"

                ' The sleeve list selection is matched to the "No Sleeve" text just stored,
                ' keeping the list and udtStyleText in agreement.
                lstSleeveStyles.SelectedItem = udtStyleText.SleeveStyle

                ' The short default length is only applied when no finished length is stored yet.
                ' An existing nonzero FinLength is kept.
                If udtSetting.FinLength = 0 Then
                    udtSetting.FinLength = udtDefault.SheathShortLen
                    cmbLength.Text = CInt((udtMeas.Cb + udtSetting.FinLength) * udtGlobal.dUnits).ToString
                End If
            End If

            ' This baseline runs on every call, including while loading. Per-style code later
            ' re-enables what each garment needs, for example cmbPantLength for pants.
            cmbHemWidth.Enabled = True
            cmbChestEase.Enabled = True

            cmbWaistEase.Enabled = False
            cmbCrotchEase.Enabled = False

            cmbFNeckDepth.Enabled = True
            cmbBNeckDepth.Enabled = True
            cmbNeckWidth.Enabled = True
            cmbNeckPoint.Enabled = True
            cmbLength.Enabled = True
            cmbSkirtLength.Enabled = False
            cmbFlare.Enabled = False

            cmbArmhole.Enabled = True
            cmbShoulderLength.Enabled = True

            cmbButton.Enabled = False
            cmbWaistband.Enabled = False
            cmbSkirtGathers.Enabled = False

            cmbSleeveLength.Enabled = False
            cmbSleeveHemCir.Enabled = False
            cmbSleeveCapHeight.Enabled = False
            cmdCapDown.Enabled = False
            cmdCapReset.Enabled = False
            cmdCapUp.Enabled = False

            cmbCollar.Enabled = False
            cmbCollarBandHeight.Enabled = False
            cmbCollarBandWidth.Enabled = False

            cmbRuffleGathers.Enabled = False
            cmbRuffleWidth.Enabled = False

            cmbFootLength.Enabled = False

            cmbPleatWidth.Enabled = False

            cmbPantLength.Enabled = False
            cmbBCrotchExt.Enabled = False
            cmbFCrotchExt.Enabled = False

            cmbCrotchWidth.Enabled = False

            cmbHemCir.Enabled = False
            cmbKneeDepth.Enabled = False
            cmbKneeWidth.Enabled = False

        Catch ex As Exception
            Dim MethodName As String = Reflection.MethodBase.GetCurrentMethod().Name
            Call GeneralErrorNoDialog(MethodName, ex)
        End Try
    End Sub

#Region "ToddlerArmshapeControls"
    ''' <summary>
    ''' Clears the armhole for garments without one, chooses whether the arm-shape group is
    ''' available, and zeroes the arm drop on a style change.
    ''' </summary>
    Friend Sub EnableToddlerArmshapeByStyle()

        Select Case udtStyleText.UStyle
            Case "Cape", "Capelet", "Playsuit", "Overalls", "Tie Top", "Bib Top", "Sundress", "Skirt", "Classic Pants", "Jeans", "Bloomers", "Panel Pants", "Briefs", "Tights", "Culottes", "Dojo Pants", "Sweat Pants", "Skort"
                ' These styles get armhole type 0 and a zero drop, with the combo locked at "0".
                udtStyle.ArmholeType = 0
                cmbArmhole.Enabled = False
                udtSetting.Armdrop = 0
                cmbArmhole.Text = "0"
        End Select

        Select Case udtStyleText.UStyle
            Case "Shirt", "Tank", "Vest", "Dress Shirt", "Bolero", "One Piece Dress", "Two Piece Dress", "Yoked Dress", "Jumper", "Pinafore", "Princess", "Jumpsuit"
                cmbShoulderLength.Enabled = True
                Call AllFormSettings.EnableArmShape(True)
            ' Casual Shirt turns off arm shaping and zeroes the shoulder length, height, point and
            ' side arm point together, so no leftover shoulder geometry remains.
            Case "Casual Shirt"
                Call AllFormSettings.EnableArmShape(False)

                cmbShoulderLength.Enabled = False
                cmbShoulderLength.Text = "0"
                udtSetting.ShoulderLength = 0
                udtSetting.ShoulderHeight = 0
                udtSetting.ShoulderPoint = 0
                udtSetting.SideArmPoint = 0
            Case Else
                Call AllFormSettings.EnableArmShape(False)
        End Select

        ' This reset runs after the per-style block, so it also zeroes a drop kept above. It is
        ' what lets the zero tests in the Vest and Jumper defaults apply 0.5.
        If gbToddlerStyleChanged = True Then
            udtSetting.ArmDropSetting = 0
            udtSetting.Armdrop = 0
            cmbArmhole.Text = "0"
        End If

    End Sub
#End Region

    ''' <summary>
    ''' Chooses the waistline buttons for a skirt from its lower style, then derives the waist fit
    ''' from the stored waistline. cmbWaistband is enabled for every skirt.
    ''' </summary>
    Friend Sub EnableToddlerSkirtWaistlinesByStyle()

        cmbWaistband.Enabled = True
        Select Case udtStyleText.LStyle
            Case "Straight", "Yoked", "Gored"
                Call EnableToddlerWaistlines(True)
            ' All waistlines are disabled first, then only the waistband and full elastic buttons
            ' are re-enabled. The stored LWaist is left as it was.
            Case "Tiered", "Flounced"
                Call EnableToddlerWaistlines(False)
                WaistBtns(EnumWaistline.Waistband).Enabled = True
                WaistBtns(EnumWaistline.FullElastic).Enabled = True

            ' These full skirts are forced onto a waistband, both stored and checked in the UI.
            Case "Circle", "Handkerchief", "Gathered"
                Call EnableToddlerWaistlines(False)
                udtStyle.LWaist = EnumWaistline.Waistband
                udtStyleText.LWaistline = "Waistband"
                WaistBtns(udtStyle.LWaist).Checked = True
        End Select

        ' The fit follows the waistline: a waistband or curved waist gives "Fitted", and any
        ' elastic gives "Unfitted". DrawString, or an LStyle not listed above, leaves both the fit
        ' and the waistband text unchanged.
        Select Case udtStyle.LWaist
            Case EnumWaistline.Waistband, EnumWaistline.Curved
                udtStyle.WaistFit = EnumWaistFit.Fitted
                udtStyleText.WaistFit = "Fitted"
                cmbWaistband.Text = RoundNum(udtSetting.WaistbandWidth * udtGlobal.dUnits).ToString
            Case EnumWaistline.FullElastic, EnumWaistline.SideElastic, EnumWaistline.BackElastic
                udtStyle.WaistFit = EnumWaistFit.Unfitted
                udtStyleText.WaistFit = "Unfitted"
                cmbWaistband.Text = RoundNum(udtSetting.WaistbandWidth * udtGlobal.dUnits).ToString
            Case EnumWaistline.DrawString
        End Select
    End Sub

#Region "ToddlerPleats"
    ''' <summary>
    ''' Decides which centre box pleats can be used. A closure at the front blocks the front pleat,
    ''' and a closure at the back blocks the back pleat.
    ''' </summary>
    Friend Sub EnableToddlerPleatsByStyle()

        Select Case udtStyleText.UStyle
            Case "Shirt", "Tee Shirt", "Tank", "Raglan", "Tie Top", "Kimono", "Sweatshirt", "Yoked Dress", "One Piece Dress", "Sundress", "Jumper", "Princess"
                ' Only the enabled state changes here, so a pleat that was already checked stays
                ' in udtStyle even when its checkbox is disabled. Closure values not listed leave
                ' both checkboxes as they were.
                Select Case udtStyle.UClosure
                    Case EnumClosure.NoClosure
                        chkCfBoxPleat.Enabled = True
                        chkCbBoxPleat.Enabled = True
                    Case EnumClosure.FrontButton, EnumClosure.Zipper
                        chkCfBoxPleat.Enabled = False
                        chkCbBoxPleat.Enabled = True
                    Case EnumClosure.BackZipper
                        chkCfBoxPleat.Enabled = True
                        chkCbBoxPleat.Enabled = False
                    Case EnumClosure.BackButton
                        chkCfBoxPleat.Enabled = True
                        chkCbBoxPleat.Enabled = False
                End Select
            Case "Skirt"
                Select Case udtStyleText.LStyle
                    ' Full and layered skirts never get box pleats. Other skirt styles follow the
                    ' same closure rules as tops.
                    Case "Circle", "Handkerchief", "Gathered", "Tiered", "Flounced"
                        chkCfBoxPleat.Enabled = False
                        chkCbBoxPleat.Enabled = False
                    Case Else
                        Select Case udtStyle.UClosure
                            Case EnumClosure.NoClosure
                                chkCfBoxPleat.Enabled = True
                                chkCbBoxPleat.Enabled = True
                            Case EnumClosure.FrontButton, EnumClosure.Zipper
                                chkCfBoxPleat.Enabled = False
                                chkCbBoxPleat.Enabled = True
                            Case EnumClosure.BackZipper
                                chkCfBoxPleat.Enabled = True
                                chkCbBoxPleat.Enabled = False
                            Case EnumClosure.BackButton
                                chkCfBoxPleat.Enabled = True
                                chkCbBoxPleat.Enabled = False
                        End Select
                End Select
            ' For every other garment, both pleats are disabled, unchecked and cleared in
            ' udtStyle, so no pleat survives the switch.
            Case Else
                chkCfBoxPleat.Enabled = False
                chkCbBoxPleat.Enabled = False
                chkCfBoxPleat.Checked = False
                chkCbBoxPleat.Checked = False
                udtStyle.CFBoxPleat = False
                udtStyle.CbBoxPleat = False
        End Select


    End Sub

    ''' <summary>
    ''' cmbPleatWidth is enabled while either box pleat is set in udtStyle and disabled when neither
    ''' is.
    ''' </summary>
    Friend Sub EnableToddlerPleatSettings()

        If udtStyle.CbBoxPleat = True Or udtStyle.CFBoxPleat = True Then
            cmbPleatWidth.Enabled = True
        Else
            cmbPleatWidth.Enabled = False
        End If
    End Sub

#End Region

End Module
