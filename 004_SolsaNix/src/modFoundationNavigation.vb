''' <summary>
''' Keeps the foundation-garment style screen consistent with the chosen style. Each option is held
''' three ways that must agree: a numeric index in udtStyle, a display name in udtStyleText, and the
''' checked radio button at that same index in a button array. ResetFoundationStyles writes defaults
''' and then switches on the controls that the style named in udtStyleText.UStyle allows, so it
''' relies on EnableFoundationControls first setting the disabled baseline. The Set*Options handlers
''' each react to one changed option and adjust the options that depend on it. When gbLoadStyle is
''' set, stored values are kept and only control states change.
''' </summary>
Module modFoundationNavigation
    Friend Sub ResetFoundationStyles()
        Try

            ' Defaults are written only when gbLoadStyle is False. When a saved style is being
            ' loaded, the indexes already in udtStyle survive, and only the enabling logic further
            ' down runs.
            If Not gbLoadStyle Then
                ResetStyleName(True)
                ' The index doubles as the slot in the button array. Setting BraUpperCupStyle = 1
                ' therefore checks BraUpperCupBtns(1), so the index, the text and the button must
                ' be changed together.
                udtStyle.BraUpperCupStyle = 1
                udtStyleText.BraUpperCupStyle = "Full Cup"
                BraUpperCupBtns(udtStyle.BraUpperCupStyle).Checked = True

                udtStyle.BraNumCupSeams = 1
                udtStyleText.BraNumCupSeams = "Two Piece Cup"
                BraNumSeamsBtns(udtStyle.BraNumCupSeams).Checked = True

                udtStyle.BraCupSeam = 1
                udtStyleText.BraCupSeam = "Horizontal Cut"
                BraSeamBtns(udtStyle.BraCupSeam).Checked = True

                udtStyle.BraBackStyle = 1
                udtStyleText.BraBackStyle = "Scoop"
                BraBackBtns(udtStyle.BraBackStyle).Checked = True

                udtStyle.BraLowerBand = 1
                udtStyleText.BraLowerBand = "Full Band"
                BraLowerBandBtns(udtStyle.BraLowerBand).Checked = True

                ' The cup shape default comes from udtDefault rather than a literal.
                ' GetBraCupShapeText derives the text from the index, so it has to run after the
                ' index is assigned.
                udtStyle.BraCupShape = udtDefault.BraCupShape
                GetBraCupShapeText()
                BraCupShapeBtns(udtStyle.BraCupShape).Checked = True

                udtStyle.BraClosure = 1
                udtStyleText.BraClosure = "Back Hooks"
                BraClosureBtns(udtStyle.BraClosure).Checked = True

                udtStyle.Styleline = 1
                udtStyleText.Styleline = "Straight"
                BraStyleBtns(udtStyle.Styleline).Checked = True

                'Shoulder Strap
                udtStyle.StrapStyle = 1
                udtStyleText.StrapStyle = "Straight"
                StrapBtns(udtStyle.StrapStyle).Checked = True

                ' Nursing and mastectomy are cleared both in udtStyle and on their checkboxes, so
                ' the flags and the UI start out agreeing.
                udtStyle.NursingStyle = False
                chkNursing.Checked = False
                chkMastectomy.Checked = False
                udtStyle.Mastectomy = False
                ' The crotch controls start disabled, and only the Body Shaper branch below turns
                ' them back on.
                cmbCrotchWidth.Enabled = False
                chkCrotchPanel.Enabled = False
            End If

            ' Cup shape applies only to the two wired/unwired bra styles. For any other style,
            ' EnableBraCupShape(False) also puts the shape back to the udtDefault value unless a
            ' style is loading.
            Select Case udtStyleText.UStyle
                Case "Underwire Bra", "Unwired Bra"
                    EnableBraCupShape(True)
                Case Else
                    EnableBraCupShape(False)
            End Select

            ' In the corset group, the five per-panel stretch combos are locked to No Stretch,
            ' while the single cmbStretch is enabled instead. The second group locks the per-panel
            ' combos and leaves cmbStretch to the style branches below. Every other style gets
            ' per-panel stretch and loses cmbStretch.
            Select Case udtStyleText.UStyle
                Case "Corset Stay 1", "Corset Stay 2", "16th Early Corset 1", "16th Early Corset 2", "16th Late Corset", "17th Corset 1",
                     "17th Corset 2", "18th Corset"
                    EnableBraStretch(False)
                    cmbStretch.Enabled = True
                Case "No Bra", "Pasties", "Decollete", "Teddy", "Body Shaper", "Bustier", "Waist Cincher", "Bra Top Corset"
                    EnableBraStretch(False)
                Case Else
                    EnableBraStretch(True)
                    cmbStretch.Enabled = False
            End Select

            'Closure
            EnableBraClosures(False)

            ' The sloper toggle is on by default, and the Corset Stay branch turns it back off.
            frmFoundation.tbSloper.Enabled = True

            ' Each branch only adds permissions on top of the baseline left by
            ' EnableFoundationControls. Styles with no branch keep everything that baseline
            ' disabled.
            Select Case udtStyleText.UStyle
                Case "No Bra"
                    StrapBtns(0).Enabled = False
                    StrapBtns(1).Enabled = False
                    StrapBtns(2).Enabled = False
                Case "Underwire Bra"
                    chkNursing.Enabled = True
                    chkMastectomy.Enabled = True

                    BraLowerBandBtns(1).Enabled = True
                    BraLowerBandBtns(2).Enabled = True
                    BraClosureBtns(1).Enabled = True
                    BraClosureBtns(2).Enabled = True
                    BraClosureBtns(4).Enabled = True
                    ' Closure 3 is offered only with lower band 2. Example: with band 1 and
                    ' closure 3 selected, the button is disabled and the closure falls back to 1
                    ' (Back Hooks).
                    If udtStyle.BraLowerBand = 2 Then
                        BraClosureBtns(3).Enabled = True
                    Else
                        BraClosureBtns(3).Enabled = False
                        If udtStyle.BraClosure = 3 Then
                            udtStyle.BraClosure = 1
                            udtStyleText.BraClosure = "Back Hooks"
                            BraClosureBtns(udtStyle.BraClosure).Checked = True
                        End If

                    End If

                    ' This branch never enables closures 5 or 6. EnableBraClosures already set the
                    ' closure to 1 unless loading, so this fallback only changes a value restored
                    ' from a saved style.
                    Select Case udtStyle.BraClosure
                        Case 5, 6
                            udtStyle.BraClosure = 1
                            udtStyleText.BraClosure = "Back Hooks"
                            BraClosureBtns(1).Checked = True
                    End Select

                    BraUpperCupBtns(1).Enabled = True
                    BraUpperCupBtns(2).Enabled = True
                    BraUpperCupBtns(3).Enabled = True
                    BraBackBtns(1).Enabled = True
                    BraBackBtns(2).Enabled = True
                    BraBackBtns(3).Enabled = True
                    BraNumSeamsBtns(1).Enabled = True
                    BraNumSeamsBtns(2).Enabled = True
                    BraSeamBtns(1).Enabled = True
                    BraSeamBtns(2).Enabled = True
                    cmbDartOverride.Enabled = True

                    cmbBraHeight.Enabled = True
                    cmbUnderarmHeight.Enabled = True
                    cmbCfHeight.Enabled = True

                    'Width Settings
                    cmbCfWidth.Enabled = True
                    cmbCbHeight.Enabled = True
                    cmbStrapWidth.Enabled = True

                    cmbBraBand.Enabled = True
                    cmbFStrapOffset.Enabled = True
                    cmbBStrapOffset.Enabled = True

                Case "Unwired Bra"
                    chkNursing.Enabled = True
                    chkMastectomy.Enabled = True

                    BraSeamBtns(1).Enabled = True
                    BraSeamBtns(2).Enabled = True
                    BraNumSeamsBtns(1).Enabled = True
                    BraNumSeamsBtns(2).Enabled = True
                    BraBackBtns(1).Enabled = True
                    BraBackBtns(2).Enabled = True
                    BraBackBtns(3).Enabled = True

                    ' Both lower-band buttons are disabled and button 1 is checked; this branch
                    ' does not write udtStyle.BraLowerBand itself.
                    BraLowerBandBtns(1).Enabled = False
                    BraLowerBandBtns(2).Enabled = False
                    BraLowerBandBtns(1).Checked = True
                    BraClosureBtns(1).Enabled = True
                    BraClosureBtns(2).Enabled = True
                    BraClosureBtns(4).Enabled = True
                    ' Unwired bras allow closures 1, 2 and 4. A loaded 3, 5 or 6 is moved to Back
                    ' Hooks.
                    Select Case udtStyle.BraClosure
                        Case 3, 5, 6
                            udtStyle.BraClosure = 1
                            udtStyleText.BraClosure = "Back Hooks"
                            BraClosureBtns(1).Checked = True
                    End Select
                    BraUpperCupBtns(1).Enabled = True
                    BraUpperCupBtns(2).Enabled = True
                    BraUpperCupBtns(3).Enabled = True
                    cmbDartOverride.Enabled = True

                    cmbBraHeight.Enabled = True
                    cmbUnderarmHeight.Enabled = True
                    cmbCfHeight.Enabled = True
                    cmbCfWidth.Enabled = True
                    cmbCbHeight.Enabled = True
                    cmbStrapWidth.Enabled = True
                    cmbBraBand.Enabled = True
                    cmbFStrapOffset.Enabled = True
                    cmbBStrapOffset.Enabled = True

                    ' Cup seam 2 excludes mastectomy, the same rule SetBraSeamOptions applies. The
                    ' flag is cleared too, so a loaded style cannot keep it.
                    Select Case udtStyle.BraCupSeam
                        Case 2
                            chkMastectomy.Enabled = False
                            udtStyle.Mastectomy = False
                            chkMastectomy.Checked = False
                    End Select
                ' Full Coverage uses the same closure set as Unwired, 1, 2 and 4, but it enables
                ' cmbStretch and none of the upper-cup or seam buttons.
                Case "Full Coverage Bra"
                    cmbStretch.Enabled = True
                    chkMastectomy.Enabled = True
                    BraClosureBtns(1).Enabled = True
                    BraClosureBtns(2).Enabled = True
                    BraClosureBtns(4).Enabled = True

                    Select Case udtStyle.BraClosure
                        Case 3, 5, 6
                            udtStyle.BraClosure = 1
                            udtStyleText.BraClosure = "Back Hooks"
                            BraClosureBtns(1).Checked = True
                    End Select

                    cmbDartOverride.Enabled = True
                    cmbCfWidth.Enabled = True
                    cmbCfHeight.Enabled = True
                    cmbBraHeight.Enabled = True
                    cmbCbHeight.Enabled = True
                    cmbStrapWidth.Enabled = True
                    cmbBraBand.Enabled = True
                    cmbFStrapOffset.Enabled = True

                ' Longline, Seamless, Pasties and Decollete each enable only the few combos
                ' listed. All other controls stay at the disabled baseline.
                Case "Longline Bra"
                    cmbDartOverride.Enabled = True
                    cmbStretch.Enabled = True

                    cmbFStrapOffset.Enabled = True


                Case "Seamless Bra"

                    cmbDartOverride.Enabled = True
                    cmbBraHeight.Enabled = True

                Case "Pasties"
                    cmbStretch.Enabled = True
                    cmbBraHeight.Enabled = True

                Case "Decollete"
                    cmbDartOverride.Enabled = True
                    cmbStretch.Enabled = True


                Case "Teddy"

                    StrapBtns(1).Enabled = True
                    StrapBtns(2).Enabled = True
                    BraStyleBtns(1).Enabled = True
                    BraStyleBtns(2).Enabled = True
                    BraStyleBtns(3).Enabled = True
                    cmbDartOverride.Enabled = True
                    cmbStretch.Enabled = True
                    cmbStrapWidth.Enabled = True

                Case "Body Shaper"
                    ' Body Shaper is the only branch that turns on the leotard leg style controls,
                    ' which EnableFoundationControls switched off.
                    AllFormSettings.EnableLeotardLegStyle(True)
                    BraStyleBtns(1).Enabled = True
                    BraStyleBtns(2).Enabled = True
                    StrapBtns(1).Enabled = True
                    StrapBtns(2).Enabled = True
                    cmbStretch.Enabled = True
                    cmbCrotchWidth.Enabled = True
                    cmbStrapWidth.Enabled = True
                    chkCrotchPanel.Enabled = True
                ' These corsets have no straps and always get closure 5 (Back Lacing), even while
                ' loading. Only closures 1 and 5 are selectable.
                Case "16th Early Corset 1", "16th Early Corset 2"
                    StrapBtns(0).Enabled = False
                    StrapBtns(1).Enabled = False
                    StrapBtns(2).Enabled = False
                    BraClosureBtns(1).Enabled = True
                    BraClosureBtns(5).Enabled = True
                    udtStyle.BraClosure = 5
                    udtStyleText.BraClosure = "Back Lacing"
                    BraClosureBtns(udtStyle.BraClosure).Checked = True
                    ' StrapWidth is set to 0.5 outside the gbLoadStyle guard, so it overwrites a
                    ' loaded value too.
                    udtSetting.StrapWidth = 0.5
                    cmbDartOverride.Enabled = True
                    cmbCfLength.Enabled = True
                    cmbCfWaistDepth.Enabled = True
                    cmbChestEase.Enabled = True
                    cmbWaistEase.Enabled = True

                    If Not gbLoadStyle Then
                        ' The front length default is 67% of the Cf measurement. Example: Cf 12
                        ' gives CfLength 8.04, which is shown multiplied by udtGlobal.dUnits.
                        udtSetting.CfLength = udtMeas.Cf * 0.67
                        cmbCfLength.Text = (udtSetting.CfLength * udtGlobal.dUnits).ToString
                        udtSetting.CfWaistDepth = 3
                        ' Only the waist depth display is rounded with CInt. With a dUnits of 2.5,
                        ' 3 × 2.5 = 7.5, and CInt rounds half to even, giving "8".
                        cmbCfWaistDepth.Text = CInt(udtSetting.CfWaistDepth * udtGlobal.dUnits).ToString
                        udtSetting.ChestEase = 0
                        cmbChestEase.Text = (udtSetting.ChestEase * udtGlobal.dUnits).ToString
                        udtSetting.WaistEase = 0
                        cmbWaistEase.Text = (udtSetting.WaistEase * udtGlobal.dUnits).ToString
                    End If
                Case "16th Late Corset"

                    ' The armhole, neckline, dart count and neck settings here are assigned
                    ' outside the gbLoadStyle guard, so they replace loaded values as well.
                    udtStyle.ArmholeType = 1
                    udtStyle.FNeckline = 1
                    udtStyle.BNeckline = 6
                    StrapBtns(0).Enabled = False
                    StrapBtns(1).Enabled = False
                    StrapBtns(2).Enabled = False
                    BraClosureBtns(1).Enabled = True
                    BraClosureBtns(5).Enabled = True
                    udtStyle.BraClosure = 5
                    udtStyleText.BraClosure = "Back Lacing"
                    BraClosureBtns(udtStyle.BraClosure).Checked = True
                    udtStyle.NumFTorsoDarts = 1
                    udtStyle.NumBTorsoDarts = 1

                    udtSetting.FNeckDepth = 0

                    udtSetting.BNeckDepth = 7

                    udtSetting.NeckWidth = 4

                    cmbCfWaistDepth.Enabled = True

                    cmbChestEase.Enabled = True
                    cmbWaistEase.Enabled = True

                    If Not gbLoadStyle Then
                        udtSetting.CfWaistDepth = 5
                        cmbCfWaistDepth.Text = (udtSetting.CfWaistDepth * udtGlobal.dUnits).ToString
                        udtSetting.ChestEase = 0
                        cmbChestEase.Text = (udtSetting.ChestEase * udtGlobal.dUnits).ToString
                        udtSetting.WaistEase = 0
                        cmbWaistEase.Text = (udtSetting.WaistEase * udtGlobal.dUnits).ToString
                    End If
                ' Same strap and closure rules as the 16th Early corsets. Here the CF length combo
                ' is filled from BustCupAdj, computed as 0.67 × Cf.
                Case "17th Corset 1"

                    StrapBtns(0).Enabled = False
                    StrapBtns(1).Enabled = False
                    StrapBtns(2).Enabled = False
                    BraClosureBtns(1).Enabled = True
                    BraClosureBtns(5).Enabled = True
                    udtStyle.BraClosure = 5
                    udtStyleText.BraClosure = "Back Lacing"
                    BraClosureBtns(udtStyle.BraClosure).Checked = True

                    cmbCfWaistDepth.Enabled = True
                    cmbCfLength.Enabled = True
                    cmbChestEase.Enabled = True
                    cmbWaistEase.Enabled = True
                    If Not gbLoadStyle Then
                        udtSetting.CfWaistDepth = 3
                        cmbCfWaistDepth.Text = CInt(udtSetting.CfWaistDepth * udtGlobal.dUnits).ToString

                        cmbCfLength.Enabled = True
                        udtSetting.BustCupAdj = udtMeas.Cf * 0.67
                        cmbCfLength.Text = (udtSetting.BustCupAdj * udtGlobal.dUnits).ToString

                        udtSetting.ChestEase = 0
                        cmbChestEase.Text = (udtSetting.ChestEase * udtGlobal.dUnits).ToString
                        udtSetting.WaistEase = 0
                        cmbWaistEase.Text = (udtSetting.WaistEase * udtGlobal.dUnits).ToString
                    End If
                Case "17th Corset 2"

                    StrapBtns(0).Enabled = False
                    StrapBtns(1).Enabled = False
                    StrapBtns(2).Enabled = False
                    BraClosureBtns(5).Enabled = True
                    BraClosureBtns(1).Enabled = True
                    ' A closure already at 5 or 6 is kept, and anything else becomes 5. When not
                    ' loading, the closure is 1 at this point, so it always ends up at 5.
                    If udtStyle.BraClosure <> 5 And udtStyle.BraClosure <> 6 Then
                        udtStyle.BraClosure = 5
                        udtStyleText.BraClosure = "Back Lacing"
                        BraClosureBtns(udtStyle.BraClosure).Checked = True
                    End If
                    ' The neckline indexes and front neckline text are set on every call. The dart
                    ' count and neck measurements below are set only when not loading.
                    udtStyleText.FNeckline = "Scoop Neck"
                    udtStyle.FNeckline = 3
                    udtStyle.BNeckline = 3
                    cmbChestEase.Enabled = True
                    cmbWaistEase.Enabled = True
                    If Not gbLoadStyle Then

                        udtStyle.FDarts = 2
                        udtSetting.FNeckDepth = 4
                        udtSetting.BNeckDepth = 4
                        udtSetting.NeckWidth = 1
                        udtSetting.ChestEase = 0
                        cmbChestEase.Text = (udtSetting.ChestEase * udtGlobal.dUnits).ToString
                        udtSetting.WaistEase = 0
                        cmbWaistEase.Text = (udtSetting.WaistEase * udtGlobal.dUnits).ToString
                    End If
                ' The 18th Corset also enables the CB waist depth combo. Both waist depths default
                ' to 3 when not loading.
                Case "18th Corset"
                    StrapBtns(0).Enabled = False
                    StrapBtns(1).Enabled = False
                    StrapBtns(2).Enabled = False

                    BraClosureBtns(1).Enabled = True
                    BraClosureBtns(5).Enabled = True
                    udtStyle.BraClosure = 5
                    udtStyleText.BraClosure = "Back Lacing"
                    BraClosureBtns(udtStyle.BraClosure).Checked = True

                    cmbDartOverride.Enabled = True
                    cmbChestEase.Enabled = True
                    cmbWaistEase.Enabled = True

                    cmbCfLength.Enabled = True
                    cmbCfWaistDepth.Enabled = True
                    cmbCbWaistDepth.Enabled = True
                    cmbChestEase.Enabled = True
                    cmbWaistEase.Enabled = True
                    If Not gbLoadStyle Then
                        ' Unlike the 16th Early corsets, the 0.5 strap width is applied here only
                        ' when not loading.
                        udtSetting.StrapWidth = 0.5
                        udtSetting.ChestEase = 0
                        cmbChestEase.Text = (udtSetting.ChestEase * udtGlobal.dUnits).ToString
                        udtSetting.WaistEase = 0
                        cmbWaistEase.Text = (udtSetting.WaistEase * udtGlobal.dUnits).ToString
                        udtSetting.BustCupAdj = udtMeas.Cf * 0.67
                        cmbCfLength.Text = (udtSetting.BustCupAdj * udtGlobal.dUnits).ToString
                        udtSetting.CfWaistDepth = 3
                        cmbCfWaistDepth.Text = CInt(udtSetting.CfWaistDepth * udtGlobal.dUnits).ToString
                        udtSetting.CbWaistDepth = 3
                        cmbCbWaistDepth.Text = CInt(udtSetting.CbWaistDepth * udtGlobal.dUnits).ToString

                        udtSetting.ChestEase = 0
                        cmbChestEase.Text = (udtSetting.ChestEase * udtGlobal.dUnits).ToString
                        udtSetting.WaistEase = 0
                        cmbWaistEase.Text = (udtSetting.WaistEase * udtGlobal.dUnits).ToString
                    End If

                ' Bustier and Bra Top Corset share this branch. Both lose straps and get styleline
                ' 1 (Straight); closures 2 and 6 are offered only for Bustier.
                Case "Bustier", "Bra Top Corset"
                    StrapBtns(0).Enabled = False
                    StrapBtns(1).Enabled = False
                    StrapBtns(2).Enabled = False
                    udtStyle.Styleline = 1
                    BraStyleBtns(1).Checked = True
                    udtStyleText.Styleline = "Straight"

                    BraClosureBtns(1).Enabled = True
                    BraClosureBtns(5).Enabled = True
                    If udtStyleText.UStyle <> "Bra Top Corset" Then BraClosureBtns(6).Enabled = True
                    If udtStyleText.UStyle <> "Bra Top Corset" Then BraClosureBtns(2).Enabled = True

                    ' Only closures 3 and 4 are moved to Back Lacing here. SetBraStylelineOptions
                    ' applies the stricter Bra Top Corset rule that also moves 2 and 6.
                    Select Case udtStyle.BraClosure
                        Case 3, 4
                            udtStyle.BraClosure = 5
                            udtStyleText.BraClosure = "Back Lacing"
                            BraClosureBtns(udtStyle.BraClosure).Checked = True
                    End Select

                    cmbStretch.Enabled = True
                    cmbChestEase.Enabled = True
                    cmbWaistEase.Enabled = True
                    cmbHipEase.Enabled = True

                    cmbCfWaistDepth.Enabled = True
                    cmbCbWaistDepth.Enabled = True

                    cmbCfLength.Enabled = True
                    cmbLength.Enabled = True

                    If Not gbLoadStyle Then
                        udtSetting.ChestEase = 0
                        cmbChestEase.Text = (udtSetting.ChestEase * udtGlobal.dUnits).ToString
                        udtSetting.WaistEase = 0
                        cmbWaistEase.Text = (udtSetting.WaistEase * udtGlobal.dUnits).ToString
                        udtSetting.HipEase = 0
                        cmbHipEase.Text = (udtSetting.HipEase * udtGlobal.dUnits).ToString
                        udtSetting.CfWaistDepth = 3
                        cmbCfWaistDepth.Text = (udtSetting.CfWaistDepth * udtGlobal.dUnits).ToString

                        udtSetting.CbWaistDepth = 1
                        cmbCbWaistDepth.Text = (udtSetting.CbWaistDepth * udtGlobal.dUnits).ToString
                        udtSetting.BustCupAdj = udtMeas.Cf * 0.67
                        cmbCfLength.Text = (udtSetting.BustCupAdj * udtGlobal.dUnits).ToString
                    End If

                ' The Waist Cincher permits closures 1, 2, 5 and 6 and moves a loaded 3 or 4 to
                ' Back Lacing. Its eases default to zero.
                Case "Waist Cincher"
                    StrapBtns(0).Enabled = False
                    StrapBtns(1).Enabled = False
                    StrapBtns(2).Enabled = False

                    BraClosureBtns(1).Enabled = True
                    BraClosureBtns(5).Enabled = True
                    BraClosureBtns(6).Enabled = True
                    BraClosureBtns(2).Enabled = True
                    Select Case udtStyle.BraClosure
                        Case 3, 4
                            udtStyle.BraClosure = 5
                            udtStyleText.BraClosure = "Back Lacing"
                            BraClosureBtns(udtStyle.BraClosure).Checked = True
                    End Select
                    cmbStretch.Enabled = True

                    cmbChestEase.Enabled = True
                    cmbWaistEase.Enabled = True
                    cmbHipEase.Enabled = True
                    If Not gbLoadStyle Then
                        udtSetting.ChestEase = 0
                        cmbChestEase.Text = (udtSetting.ChestEase * udtGlobal.dUnits).ToString
                        udtSetting.WaistEase = 0
                        cmbWaistEase.Text = (udtSetting.WaistEase * udtGlobal.dUnits).ToString
                        udtSetting.HipEase = 0
                        cmbHipEase.Text = (udtSetting.HipEase * udtGlobal.dUnits).ToString

                    End If

                Case "Corset Stay 1", "Corset Stay 2"

                    ' Corset stays have no sloper, so the toggle is disabled and ShowSloper is
                    ' cleared as well.
                    frmFoundation.tbSloper.Enabled = False
                    udtGlobal.ShowSloper = False
                    StrapBtns(0).Enabled = False
                    StrapBtns(1).Enabled = False
                    StrapBtns(2).Enabled = False
                    BraClosureBtns(1).Enabled = True
                    BraClosureBtns(5).Enabled = True
                    BraClosureBtns(6).Enabled = True
                    ' Same keep-5-or-6 rule as 17th Corset 2, but here button 6 is also enabled,
                    ' so a loaded 6 remains selectable.
                    If udtStyle.BraClosure <> 5 And udtStyle.BraClosure <> 6 Then
                        udtStyle.BraClosure = 5
                        udtStyleText.BraClosure = "Back Lacing"
                        BraClosureBtns(udtStyle.BraClosure).Checked = True
                    End If
                    cmbCfWaistDepth.Enabled = True
                    cmbCfLength.Enabled = True
                    cmbChestEase.Enabled = True
                    cmbWaistEase.Enabled = True
                    If Not gbLoadStyle Then
                        udtSetting.CfWaistDepth = 5
                        cmbCfWaistDepth.Text = (udtSetting.CfWaistDepth * udtGlobal.dUnits).ToString
                        udtSetting.BustCupAdj = udtMeas.Cf * 0.67
                        cmbCfLength.Text = (udtSetting.BustCupAdj * udtGlobal.dUnits).ToString
                        udtSetting.ChestEase = 0
                        cmbChestEase.Text = (udtSetting.ChestEase * udtGlobal.dUnits).ToString
                        udtSetting.WaistEase = 0
                        cmbWaistEase.Text = (udtSetting.WaistEase * udtGlobal.dUnits).ToString
                    End If

            End Select

        Catch ex As Exception
            ' Any exception is passed to GeneralError with this method's name instead of leaving
            ' the method directly. Controls updated before the failure keep their new state.
            Dim sProcName As String = Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sProcName, ex)

        End Try

    End Sub
    ''' <summary>
    ''' Sets the baseline before the style rules run. It disables every style-dependent combo and
    ''' the option buttons at indexes 1 and up, and enables the three strap buttons. Closure, cup
    ''' shape and per-panel stretch controls are not touched here; their Enable* helpers handle
    ''' them.
    ''' </summary>
    Friend Sub EnableFoundationControls()
        AllFormSettings.EnableLeotardLegStyle(False)

        chkNursing.Enabled = False
        chkMastectomy.Enabled = False

        BraStyleBtns(1).Enabled = False
        BraStyleBtns(2).Enabled = False
        BraStyleBtns(3).Enabled = False

        BraUpperCupBtns(1).Enabled = False
        BraUpperCupBtns(2).Enabled = False
        BraUpperCupBtns(3).Enabled = False

        BraLowerBandBtns(1).Enabled = False
        BraLowerBandBtns(2).Enabled = False

        BraNumSeamsBtns(1).Enabled = False
        BraNumSeamsBtns(2).Enabled = False

        BraSeamBtns(1).Enabled = False
        BraSeamBtns(2).Enabled = False

        BraBackBtns(1).Enabled = False
        BraBackBtns(2).Enabled = False
        BraBackBtns(3).Enabled = False

        StrapBtns(0).Enabled = True
        StrapBtns(1).Enabled = True
        StrapBtns(2).Enabled = True

        cmbBraHeight.Enabled = False
        cmbUnderarmHeight.Enabled = False
        cmbCfHeight.Enabled = False
        cmbCfWidth.Enabled = False
        cmbCbHeight.Enabled = False
        cmbStrapWidth.Enabled = False
        cmbBraBand.Enabled = False
        cmbFStrapOffset.Enabled = False

        cmbBStrapOffset.Enabled = False
        cmbStretch.Enabled = False

        cmbDartOverride.Enabled = False
        cmbCfLength.Enabled = False

        cmbCfWaistDepth.Enabled = False
        cmbCbWaistDepth.Enabled = False
        cmbChestEase.Enabled = False
        cmbWaistEase.Enabled = False
        cmbHipEase.Enabled = False
        cmbLength.Enabled = False

    End Sub
    ''' <summary>
    ''' Strips straps and restricts closures for the two strapless corset styles, setting StrapStyle
    ''' 0 (No Straps). For any other style, nothing changes.
    ''' </summary>
    Friend Sub SetBraStylelineOptions()
        Select Case udtStyleText.UStyle
            Case "Bra Top Corset"
                ' This disables all closures and, when not loading, resets to 1. Closures 1 and 5
                ' are then re-enabled, so those are the only choices left.
                EnableBraClosures(False)

                BraClosureBtns(2).Enabled = False

                BraClosureBtns(3).Enabled = False
                BraClosureBtns(4).Enabled = False
                BraClosureBtns(6).Enabled = False
                BraClosureBtns(5).Enabled = True
                BraClosureBtns(1).Enabled = True
                ' Closures 2, 3, 4 and 6 move to 5. When not loading, the closure is already 1
                ' from EnableBraClosures, so this affects loaded styles.
                Select Case udtStyle.BraClosure
                    Case 2, 3, 4, 6
                        udtStyle.BraClosure = 5
                        udtStyleText.BraClosure = "Back Lacing"
                        BraClosureBtns(udtStyle.BraClosure).Checked = True
                End Select
                ' Strap buttons 1 and 2 are disabled, while button 0 stays available and is the
                ' one checked.
                StrapBtns(1).Enabled = False
                StrapBtns(2).Enabled = False

                udtStyle.StrapStyle = 0
                udtStyleText.StrapStyle = "No Straps"
                StrapBtns(udtStyle.StrapStyle).Checked = True
            Case "Bustier"
                ' Bustier does not call EnableBraClosures. Buttons 3 and 4 keep whatever enabled
                ' state they had, and only a selected 3 or 4 is moved to Back Lacing.
                BraClosureBtns(5).Enabled = True
                BraClosureBtns(6).Enabled = True
                BraClosureBtns(1).Enabled = True
                BraClosureBtns(2).Enabled = True

                Select Case udtStyle.BraClosure
                    Case 3, 4
                        udtStyle.BraClosure = 5
                        udtStyleText.BraClosure = "Back Lacing"
                        BraClosureBtns(udtStyle.BraClosure).Checked = True
                End Select
                StrapBtns(1).Enabled = False
                StrapBtns(2).Enabled = False
                udtStyle.StrapStyle = 0
                udtStyleText.StrapStyle = "No Straps"
                StrapBtns(udtStyle.StrapStyle).Checked = True
        End Select

    End Sub
    ''' <summary>
    ''' Reacts to the cup seam choice; values other than 1 and 2 change nothing. Seam 1 re-enables
    ''' nursing even when SetUpperCupOptions had disabled it for upper cup 1, so whichever of these
    ''' two handlers runs last decides that checkbox.
    ''' </summary>
    Friend Sub SetBraSeamOptions()
        Select Case udtStyle.BraCupSeam
            Case 1
                BraUpperCupBtns(3).Enabled = True
                chkMastectomy.Enabled = True

                chkNursing.Enabled = True

                BraNumSeamsBtns(1).Enabled = True
                BraNumSeamsBtns(2).Enabled = True
            Case 2
                BraUpperCupBtns(3).Enabled = False

                BraNumSeamsBtns(1).Enabled = False
                BraNumSeamsBtns(2).Enabled = False

                ' Seam 2 clears mastectomy and nursing both on the checkboxes and in udtStyle, so
                ' the model cannot keep a flag whose control is disabled.
                chkMastectomy.Enabled = False
                chkMastectomy.Checked = False
                udtStyle.Mastectomy = False

                chkNursing.Enabled = False
                chkNursing.Checked = False
                udtStyle.NursingStyle = False

        End Select

    End Sub
    ''' <summary>
    ''' Nursing is allowed only with upper cup 2; cups 1 and 3 clear it. Upper cup 3 also excludes
    ''' seam option 2 and mastectomy. Values outside 1–3 change nothing.
    ''' </summary>
    Friend Sub SetUpperCupOptions()
        Select Case udtStyle.BraUpperCupStyle
            Case 1
                BraSeamBtns(2).Enabled = True
                chkMastectomy.Enabled = True
                chkNursing.Enabled = False
                chkNursing.Checked = False
                udtStyle.NursingStyle = False
            Case 2
                BraSeamBtns(2).Enabled = True
                chkMastectomy.Enabled = True
                chkNursing.Enabled = True
            Case 3
                BraSeamBtns(2).Enabled = False
                chkMastectomy.Enabled = False
                chkMastectomy.Checked = False
                udtStyle.Mastectomy = False
                chkNursing.Enabled = False
                chkNursing.Checked = False
                udtStyle.NursingStyle = False
        End Select

    End Sub
    ''' <summary>
    ''' Lower band 2 unlocks closure 3 and fixes the band width. Band 1 locks closure 3 and lets the
    ''' band width be edited.
    ''' </summary>
    Friend Sub SetLowerBraBandOptions()

        Select Case udtStyle.BraLowerBand
            Case 1
                BraClosureBtns(3).Enabled = False
                ' Only the radio button is moved from 3 to 1 here; udtStyle.BraClosure is not
                ' written in this method.
                If BraClosureBtns(3).Checked = True Then BraClosureBtns(1).Checked = True
                cmbBraBand.Enabled = True
            Case 2
                BraClosureBtns(3).Enabled = True
                cmbBraBand.Enabled = False

                ' The band width is fixed at 0.5, then scaled by dUnits and passed through
                ' RoundNum for display.
                udtSetting.BraBand = 0.5
                cmbBraBand.Text = modUtilties.RoundNum(udtSetting.BraBand * udtGlobal.dUnits).ToString
        End Select

    End Sub
    ''' <summary>
    ''' Enables or disables all five per-panel stretch combos together. Disabling while not loading
    ''' also resets each one to its first item.
    ''' </summary>
    Friend Sub EnableBraStretch(bEnabled As Boolean)
        cmbBraStretch(0).Enabled = bEnabled
        cmbBraStretch(1).Enabled = bEnabled
        cmbBraStretch(2).Enabled = bEnabled
        cmbBraStretch(3).Enabled = bEnabled
        cmbBraStretch(4).Enabled = bEnabled
        If bEnabled = False And gbLoadStyle = False Then
            ' The Text assignment is followed by SelectedIndex = 0, which picks the first list
            ' item as the final value. Each combo therefore needs at least one item, or
            ' SelectedIndex throws.
            cmbBraStretch(0).Text = "No Stretch"
            cmbBraStretch(0).SelectedIndex = 0
            cmbBraStretch(1).Text = "No Stretch"
            cmbBraStretch(1).SelectedIndex = 0
            cmbBraStretch(2).Text = "No Stretch"
            cmbBraStretch(2).SelectedIndex = 0
            cmbBraStretch(3).Text = "No Stretch"
            cmbBraStretch(3).SelectedIndex = 0
            cmbBraStretch(4).Text = "No Stretch"
            cmbBraStretch(4).SelectedIndex = 0
        End If
    End Sub
    ''' <summary>
    ''' Cup shape buttons use indexes 0–4. Disabling while not loading restores
    ''' udtDefault.BraCupShape and re-derives its text, so the index and name stay matched.
    ''' </summary>
    Friend Sub EnableBraCupShape(bEnabled As Boolean)
        BraCupShapeBtns(0).Enabled = bEnabled
        BraCupShapeBtns(1).Enabled = bEnabled
        BraCupShapeBtns(2).Enabled = bEnabled
        BraCupShapeBtns(3).Enabled = bEnabled
        BraCupShapeBtns(4).Enabled = bEnabled
        If gbLoadStyle = False And bEnabled = False Then
            udtStyle.BraCupShape = udtDefault.BraCupShape
            GetBraCupShapeText()
            BraCupShapeBtns(udtStyle.BraCupShape).Checked = True
        End If
    End Sub
    ''' <summary>
    ''' Maps cup shape indexes 0–4 to display names. Any other index leaves udtStyleText.BraCupShape
    ''' unchanged, so a stale name can remain.
    ''' </summary>
    Friend Sub GetBraCupShapeText()
        Select Case udtStyle.BraCupShape
            Case 4
                udtStyleText.BraCupShape = "Roundest"
            Case 3
                udtStyleText.BraCupShape = "Round"
            Case 2
                udtStyleText.BraCupShape = "Oval"
            Case 1
                udtStyleText.BraCupShape = "Flat"
            Case 0
                udtStyleText.BraCupShape = "Minimizer"
        End Select
    End Sub
    ''' <summary>
    ''' Closure buttons use indexes 1–6, and index 0 is never touched here. Enabling leaves the
    ''' current selection alone, while disabling (when not loading) resets to 1 (Back Hooks).
    ''' </summary>
    Friend Sub EnableBraClosures(bEnabled As Boolean)
        BraClosureBtns(1).Enabled = bEnabled
        BraClosureBtns(2).Enabled = bEnabled
        BraClosureBtns(3).Enabled = bEnabled
        BraClosureBtns(4).Enabled = bEnabled
        BraClosureBtns(5).Enabled = bEnabled
        BraClosureBtns(6).Enabled = bEnabled

        'Closure
        If gbLoadStyle = False And bEnabled = False Then
            udtStyle.BraClosure = 1
            udtStyleText.BraClosure = "Back Hooks"
            BraClosureBtns(udtStyle.BraClosure).Checked = True
        End If
    End Sub
    ''' <summary>
    ''' Nursing forces upper cup 2 (Strap Tab) and locks all three upper-cup buttons and mastectomy.
    ''' Turning nursing off unlocks them but keeps the selected upper cup.
    ''' </summary>
    Friend Sub SetNursingStyleOptions()
        If udtStyle.NursingStyle = True Then
            chkMastectomy.Enabled = False
            BraUpperCupBtns(1).Enabled = False
            BraUpperCupBtns(2).Enabled = False
            BraUpperCupBtns(3).Enabled = False
            udtStyle.BraUpperCupStyle = 2
            udtStyleText.BraUpperCupStyle = "Strap Tab"
            BraUpperCupBtns(udtStyle.BraUpperCupStyle).Checked = True
        Else
            ' The off branch does not consult the style or cup seam. It re-enables mastectomy and
            ' upper cup 3 even where SetBraSeamOptions had disabled them for seam 2.
            chkMastectomy.Enabled = True

            BraUpperCupBtns(1).Enabled = True
            BraUpperCupBtns(2).Enabled = True
            BraUpperCupBtns(3).Enabled = True
        End If
    End Sub
    ''' <summary>
    ''' Mastectomy excludes upper cup 3 and nursing. Clearing it restores those two only for the two
    ''' bra styles that offer them.
    ''' </summary>
    Friend Sub SetMastectomyOptions()
        If udtStyle.Mastectomy = False Then
            If udtStyleText.UStyle = "Underwire Bra" Or udtStyleText.UStyle = "Unwired Bra" Then
                BraUpperCupBtns(3).Enabled = True
                chkNursing.Enabled = True
            End If
        Else
            BraUpperCupBtns(3).Enabled = False
            chkNursing.Enabled = False
            ' This tests the button's checked state rather than udtStyle.BraUpperCupStyle. It
            ' moves the selection to 1 (Full Cup) when cup 3 was chosen.
            If BraUpperCupBtns(3).Checked = True Then
                udtStyle.BraUpperCupStyle = 1
                udtStyleText.BraUpperCupStyle = "Full Cup"
                BraUpperCupBtns(udtStyle.BraUpperCupStyle).Checked = True
            End If
        End If
    End Sub
End Module
