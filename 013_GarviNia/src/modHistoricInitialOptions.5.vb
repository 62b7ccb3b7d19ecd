' Seeds the starting option values for historic garment styles, choosing a branch by the style
' name in udtStyleText.UStyle. Each branch writes defaults into the shared udtSetting, udtAccess
' or udtStyle structures. Many defaults are derived from body measurements in udtMeas or from
' stock values in udtDefault. Each stored value is then copied into its combo box or text box
' after being multiplied by udtGlobal.dUnits, so stored values and displayed values differ by that
' factor. For the corset styles, gbLoadStyle decides whether defaults overwrite what a loaded
' style already holds or whether only controls and closures are set.
Partial Module modHistoricInitialOptions

    ''' <summary>
    ''' The steps run in a fixed order: the sloper button is enabled, the bust cup adjustment is
    ''' cleared, and then at most one style branch runs. A style name with no matching Case changes
    ''' nothing beyond those first two steps. Most branches set a field and then write its control,
    ''' and the two must move together. If a default changes in only one place, the form and the
    ''' stored setting disagree.
    ''' </summary>
    Friend Sub InitialHistoricPMB03Settings()

        'Ensure Sloper button is always turned on in Pattern Making mode
        tbSloper.Enabled = True

        ' This is zeroed for every style, including names with no Case below, so no earlier bust
        ' cup value carries into the style being set up.
        udtSetting.BustCupAdj = 0

        ' Any exception in a branch goes to GeneralError along with this method's name. Fields and
        ' controls assigned before the failing line keep their new values, so a style can end up
        ' only partly applied.
        Try
            ' Matching is on the exact style text. Comma-separated Case lists let the six
            ' stomacher names share one branch, and likewise both early 16th-century corset names.
            Select Case udtStyleText.UStyle
                Case "Classic Chemise"
                    ' FinLength stores only the length beyond the centre back measurement. The
                    ' bodice box on the next line adds udtMeas.Cb back in for display.
                    udtSetting.FinLength = udtDefault.SheathMaxiLen
                    ' The displayed bodice length is (Cb + FinLength) × dUnits, rounded by CInt.
                    ' For example, Cb 16 and FinLength 40 with dUnits 1 shows 56, and with dUnits
                    ' 2.5 shows 140. CInt rounds halves to the even neighbour.
                    cmbBodiceLength.Text = CInt((udtMeas.Cb + udtSetting.FinLength) * udtGlobal.dUnits).ToString
                    udtSetting.HemFlare = 10
                    ' Flare is shown as a whole number. With dUnits 1.5, a flare of 10 shows 15,
                    ' and a flare of 7 gives 10.5, which shows as 10 because CInt rounds ties to
                    ' even.
                    cmbFlare.Text = CInt(udtSetting.HemFlare * udtGlobal.dUnits).ToString
                    udtSetting.SleeveLength = udtDefault.SleeveWristLen
                    ' Sleeve length text is formatted through RoundNum rather than CInt, unlike
                    ' the bodice and flare boxes above it.
                    txtSleeveLength.Text = RoundNum(CDbl(udtSetting.SleeveLength * udtGlobal.dUnits)).ToString
                    udtSetting.FNeckDepth = 2
                    ' Neck values are displayed as the raw scaled product with no rounding. A
                    ' multiplier that is not a whole number can therefore put decimals in these
                    ' boxes; for example, 2 × 1.27 shows 2.54.
                    cmbFNeckDepth.Text = (udtSetting.FNeckDepth * udtGlobal.dUnits).ToString
                    udtSetting.BNeckDepth = 2
                    cmbBNeckDepth.Text = (udtSetting.BNeckDepth * udtGlobal.dUnits).ToString
                    udtSetting.NeckWidth = 2
                    cmbNeckWidth.Text = (udtSetting.NeckWidth * udtGlobal.dUnits).ToString

                Case "Dolman Chemise"
                    ' A chest ease of 12 is double the 6 used by the Raglan Chemise and Shift
                    ' branches. Classic Chemise and Yoked Chemise leave ChestEase at whatever it
                    ' already held.
                    udtSetting.ChestEase = 12
                    cmbChestEase.Text = CInt(udtSetting.ChestEase * udtGlobal.dUnits).ToString
                    ' The midi default is used here, while the Classic, Yoked and Raglan chemises
                    ' use the maxi default. The bodice box formula is the same in every case.
                    udtSetting.FinLength = udtDefault.SheathMidiLen
                    cmbBodiceLength.Text = CInt((udtMeas.Cb + udtSetting.FinLength) * udtGlobal.dUnits).ToString
                    udtSetting.HemFlare = 10
                    cmbFlare.Text = CInt(udtSetting.HemFlare * udtGlobal.dUnits).ToString
                    udtSetting.SleeveLength = udtDefault.SleeveWristLen
                    txtSleeveLength.Text = RoundNum(CDbl(udtSetting.SleeveLength * udtGlobal.dUnits)).ToString
                    ' Only this branch takes the sleeve hem circumference from
                    ' udtDefault.SleeveWristHem. Raglan Chemise uses a fixed 24, and the other
                    ' branches leave SleeveHemCir untouched.
                    udtSetting.SleeveHemCir = udtDefault.SleeveWristHem
                    txtSleeveHemCir.Text = RoundNum(CDbl(udtSetting.SleeveHemCir * udtGlobal.dUnits)).ToString
                    udtSetting.FNeckDepth = 2
                    cmbFNeckDepth.Text = (udtSetting.FNeckDepth * udtGlobal.dUnits).ToString
                    udtSetting.BNeckDepth = 2
                    cmbBNeckDepth.Text = (udtSetting.BNeckDepth * udtGlobal.dUnits).ToString
                    udtSetting.NeckWidth = 2
                    cmbNeckWidth.Text = (udtSetting.NeckWidth * udtGlobal.dUnits).ToString

                Case "Yoked Chemise"
                    ' Yoked Chemise gets less flare (7) than the Classic and Dolman chemises (10).
                    ' It also receives cuff settings, which those two branches do not set.
                    udtSetting.HemFlare = 7
                    cmbFlare.Text = CInt(udtSetting.HemFlare * udtGlobal.dUnits).ToString
                    udtSetting.FNeckDepth = 2
                    cmbFNeckDepth.Text = (udtSetting.FNeckDepth * udtGlobal.dUnits).ToString
                    udtSetting.BNeckDepth = 2
                    cmbBNeckDepth.Text = (udtSetting.BNeckDepth * udtGlobal.dUnits).ToString
                    udtSetting.NeckWidth = 2
                    cmbNeckWidth.Text = (udtSetting.NeckWidth * udtGlobal.dUnits).ToString
                    udtSetting.SleeveLength = udtDefault.SleeveWristLen
                    txtSleeveLength.Text = RoundNum(CDbl(udtSetting.SleeveLength * udtGlobal.dUnits)).ToString
                    udtSetting.FinLength = udtDefault.SheathMaxiLen
                    cmbBodiceLength.Text = CInt((udtMeas.Cb + udtSetting.FinLength) * udtGlobal.dUnits).ToString
                    ' The cuff length reuses the default wrist hem circumference, so the cuff
                    ' matches the default wrist size. The cuff width below is fixed at 1 for every
                    ' body.
                    udtSetting.SleeveCuffLength = udtDefault.SleeveWristHem
                    cmbSleeveCuffLength.Text = RoundNum(CDbl(udtSetting.SleeveCuffLength * udtGlobal.dUnits)).ToString
                    udtSetting.SleeveCuffWidth = 1
                    cmbSleeveCuffWidth.Text = RoundNum(CDbl(udtSetting.SleeveCuffWidth * udtGlobal.dUnits)).ToString

                Case "Raglan Chemise"
                    udtSetting.ChestEase = 6
                    cmbChestEase.Text = CInt(udtSetting.ChestEase * udtGlobal.dUnits).ToString
                    udtSetting.HemFlare = 7
                    cmbFlare.Text = CInt(udtSetting.HemFlare * udtGlobal.dUnits).ToString
                    udtSetting.FNeckDepth = 2
                    cmbFNeckDepth.Text = (udtSetting.FNeckDepth * udtGlobal.dUnits).ToString
                    udtSetting.BNeckDepth = 2
                    cmbBNeckDepth.Text = (udtSetting.BNeckDepth * udtGlobal.dUnits).ToString
                    udtSetting.NeckWidth = 2
                    cmbNeckWidth.Text = (udtSetting.NeckWidth * udtGlobal.dUnits).ToString
                    udtSetting.SleeveLength = udtDefault.SleeveWristLen
                    txtSleeveLength.Text = RoundNum(CDbl(udtSetting.SleeveLength * udtGlobal.dUnits)).ToString
                    ' The hem circumference here is a fixed 24, not derived from any measurement,
                    ' so it stays the same for every body size.
                    udtSetting.SleeveHemCir = 24
                    txtSleeveHemCir.Text = RoundNum(CDbl(udtSetting.SleeveHemCir * udtGlobal.dUnits)).ToString
                    udtSetting.FinLength = udtDefault.SheathMaxiLen
                    cmbBodiceLength.Text = CInt((udtMeas.Cb + udtSetting.FinLength) * udtGlobal.dUnits).ToString
                    udtSetting.SleeveCuffLength = udtDefault.SleeveWristHem
                    cmbSleeveCuffLength.Text = RoundNum(CDbl(udtSetting.SleeveCuffLength * udtGlobal.dUnits)).ToString
                    udtSetting.SleeveCuffWidth = 1
                    cmbSleeveCuffWidth.Text = RoundNum(CDbl(udtSetting.SleeveCuffWidth * udtGlobal.dUnits)).ToString

                Case "Shift"
                    udtSetting.ChestEase = 6
                    cmbChestEase.Text = CInt(udtSetting.ChestEase * udtGlobal.dUnits).ToString
                    udtSetting.FinLength = udtDefault.SheathMidiLen
                    cmbBodiceLength.Text = CInt((udtMeas.Cb + udtSetting.FinLength) * udtGlobal.dUnits).ToString
                    udtSetting.HemFlare = 8
                    cmbFlare.Text = CInt(udtSetting.HemFlare * udtGlobal.dUnits).ToString
                    udtSetting.FNeckDepth = 2
                    cmbFNeckDepth.Text = (udtSetting.FNeckDepth * udtGlobal.dUnits).ToString
                    udtSetting.BNeckDepth = 2
                    cmbBNeckDepth.Text = (udtSetting.BNeckDepth * udtGlobal.dUnits).ToString
                    udtSetting.NeckWidth = 3
                    cmbNeckWidth.Text = (udtSetting.NeckWidth * udtGlobal.dUnits).ToString
                    ' The Shift sleeve is the wrist default plus 4. For example, a default of 23
                    ' gives 27, which is then scaled and passed through RoundNum.
                    udtSetting.SleeveLength = udtDefault.SleeveWristLen + 4
                    txtSleeveLength.Text = RoundNum(CDbl(udtSetting.SleeveLength * udtGlobal.dUnits)).ToString
                    ' Sleeve gathers are displayed through CInt. A scaled value of 2.5 would show
                    ' as 2, because CInt rounds ties to even.
                    udtSetting.SleeveGathers = 2
                    cmbSleeveGathers.Text = CInt(udtSetting.SleeveGathers * udtGlobal.dUnits).ToString

                Case "Chemisette"
                    udtSetting.FNeckDepth = 2
                    udtSetting.BNeckDepth = 2
                    udtSetting.NeckWidth = 2
                    cmbFNeckDepth.Text = (udtSetting.FNeckDepth * udtGlobal.dUnits).ToString
                    cmbBNeckDepth.Text = (udtSetting.BNeckDepth * udtGlobal.dUnits).ToString
                    cmbNeckWidth.Text = (udtSetting.NeckWidth * udtGlobal.dUnits).ToString
                    udtSetting.CollarWidth = 2
                    cmbCollar.Text = CInt(udtSetting.CollarWidth * udtGlobal.dUnits).ToString
                    ' FinLength is assigned before ChangeHistoricFinishedLength is called. Unlike
                    ' the chemise branches, this branch never writes cmbBodiceLength directly.
                    udtSetting.FinLength = 2
                    ChangeHistoricFinishedLength()

                ' Partlet neck values are a quarter of the chemise ones. FinLength is not assigned
                ' in any of the three partlet branches, so it keeps whatever value it held before
                ' this method ran.
                Case "Partlet"
                    udtSetting.FNeckDepth = 0.5
                    udtSetting.BNeckDepth = 0.5
                    udtSetting.NeckWidth = 0.5
                    cmbFNeckDepth.Text = (udtSetting.FNeckDepth * udtGlobal.dUnits).ToString
                    cmbBNeckDepth.Text = (udtSetting.BNeckDepth * udtGlobal.dUnits).ToString
                    cmbNeckWidth.Text = (udtSetting.NeckWidth * udtGlobal.dUnits).ToString
                    ChangeHistoricFinishedLength()

                Case "Sleeveless Partlet"
                    udtSetting.FNeckDepth = 0.5
                    udtSetting.BNeckDepth = 0.5
                    udtSetting.NeckWidth = 0.5
                    cmbFNeckDepth.Text = (udtSetting.FNeckDepth * udtGlobal.dUnits).ToString
                    cmbBNeckDepth.Text = (udtSetting.BNeckDepth * udtGlobal.dUnits).ToString
                    cmbNeckWidth.Text = (udtSetting.NeckWidth * udtGlobal.dUnits).ToString
                    ChangeHistoricFinishedLength()

                ' These values are the same as in the other two partlet branches. A change to the
                ' partlet neck defaults has to be made in all three.
                Case "Gathered Partlet"
                    udtSetting.FNeckDepth = 0.5
                    udtSetting.BNeckDepth = 0.5
                    udtSetting.NeckWidth = 0.5
                    cmbFNeckDepth.Text = (udtSetting.FNeckDepth * udtGlobal.dUnits).ToString
                    cmbBNeckDepth.Text = (udtSetting.BNeckDepth * udtGlobal.dUnits).ToString
                    cmbNeckWidth.Text = (udtSetting.NeckWidth * udtGlobal.dUnits).ToString
                    ChangeHistoricFinishedLength()

                Case "Bliaut Corset"
                    ' The helper runs first, and FinLength is overwritten on the next line. Any
                    ' FinLength the helper sets is therefore replaced by the hip depth default for
                    ' this style.
                    ChangeHistoricFinishedLength()
                    ' The hip depth default is rounded to a whole number before storing. 8.5
                    ' becomes 8 and 9.5 becomes 10, because halves go to the even neighbour.
                    udtSetting.FinLength = CInt(udtDefault.HipDepth)
                    ' Only 30% of Cb is added here, where the chemise branches add all of it. For
                    ' example, Cb 16 and FinLength 8 with dUnits 1 gives 4.8 + 8 = 12.8, which
                    ' shows as 13.
                    cmbBodiceLength.Text = CInt(((udtMeas.Cb * 0.3) + udtSetting.FinLength) * udtGlobal.dUnits).ToString
                    ' All three eases are zeroed for a close fit. Their boxes are written without
                    ' rounding, so they show 0 at any multiplier.
                    udtSetting.ChestEase = 0
                    cmbChestEase.Text = (udtSetting.ChestEase * udtGlobal.dUnits).ToString
                    udtSetting.WaistEase = 0
                    cmbWaistEase.Text = (udtSetting.WaistEase * udtGlobal.dUnits).ToString
                    udtSetting.HipEase = 0
                    cmbHipEase.Text = (udtSetting.HipEase * udtGlobal.dUnits).ToString

                Case "Renaissance Stay"
                    ' The centre front waist depth of 5 matches the value used by the non-load
                    ' branch of 16th Late Corset.
                    udtSetting.CfWaistDepth = 5
                    cmbCfWaistDepth.Text = (udtSetting.CfWaistDepth * udtGlobal.dUnits).ToString
                    udtSetting.ChestEase = 0
                    cmbChestEase.Text = (udtSetting.ChestEase * udtGlobal.dUnits).ToString
                    udtSetting.WaistEase = 0
                    cmbWaistEase.Text = (udtSetting.WaistEase * udtGlobal.dUnits).ToString
                    ' Sets CF length according to body length magic constant of 2/3 unitcorset
                    udtSetting.CfLength = CInt(udtMeas.Cf * 0.67)
                    cmbCfLength.Text = (udtSetting.CfLength * udtGlobal.dUnits).ToString

                Case "Waist Cincher"
                    ' The sheath length helper runs with argument 3 before the eases are cleared.
                    ' The three ease settings are then zeroed as in the Bliaut Corset branch.
                    ChangeHistoricFinishedSheathLength(3)
                    udtSetting.ChestEase = 0
                    cmbChestEase.Text = (udtSetting.ChestEase * udtGlobal.dUnits).ToString
                    udtSetting.WaistEase = 0
                    cmbWaistEase.Text = (udtSetting.WaistEase * udtGlobal.dUnits).ToString
                    udtSetting.HipEase = 0
                    cmbHipEase.Text = (udtSetting.HipEase * udtGlobal.dUnits).ToString

                Case "Wheel Farthingale"
                    ' The circumference is 2.5 times the waist. For example, WaistCir 28 gives 70.
                    ' The value is stored unrounded, while the box shows it through RoundNum; the
                    ' width below is a fixed 8.
                    udtAccess.Circum = udtMeas.WaistCir * 2.5
                    cmbACircum.Text = RoundNum(CDbl(udtAccess.Circum * udtGlobal.dUnits)).ToString
                    udtAccess.Width = 8
                    cmbAWidth.Text = CInt(udtAccess.Width * udtGlobal.dUnits).ToString

                Case "Panier"
                    ' Panier takes its length from the general udtDefault.FinLength, whereas Hoop
                    ' Skirt uses the knee length default. Both add a waist ease of 10, displayed
                    ' through RoundNum.
                    udtSetting.SkirtFinLength = udtDefault.FinLength
                    cmbSkirtLength.Text = CInt(udtSetting.SkirtFinLength * udtGlobal.dUnits).ToString
                    udtSetting.WaistEase = 10
                    cmbWaistEase.Text = RoundNum(CDbl(udtSetting.WaistEase * udtGlobal.dUnits)).ToString

                Case "Hoop Skirt"
                    udtSetting.SkirtFinLength = udtDefault.SheathKneeLen
                    cmbSkirtLength.Text = CInt(udtSetting.SkirtFinLength * udtGlobal.dUnits).ToString
                    udtSetting.WaistEase = 10
                    cmbWaistEase.Text = RoundNum(CDbl(udtSetting.WaistEase * udtGlobal.dUnits)).ToString

                Case "Pocket Hoop"
                    ' Pocket Hoop uses a fixed length of 20 and does not depend on any default or
                    ' measurement.
                    udtSetting.SkirtFinLength = 20
                    cmbSkirtLength.Text = CInt(udtSetting.SkirtFinLength * udtGlobal.dUnits).ToString

                Case "Crinoline"
                    ' Crinoline, Petticoat and Dirndl set only the skirt length, each to the same
                    ' knee-length default, and touch nothing else.
                    udtSetting.SkirtFinLength = udtDefault.SheathKneeLen
                    cmbSkirtLength.Text = CInt(udtSetting.SkirtFinLength * udtGlobal.dUnits).ToString

                Case "Petticoat"
                    udtSetting.SkirtFinLength = udtDefault.SheathKneeLen
                    cmbSkirtLength.Text = CInt(udtSetting.SkirtFinLength * udtGlobal.dUnits).ToString

                Case "Dirndl"
                    udtSetting.SkirtFinLength = udtDefault.SheathKneeLen
                    cmbSkirtLength.Text = CInt(udtSetting.SkirtFinLength * udtGlobal.dUnits).ToString

                Case "Petticoat Bustle"
                    udtSetting.SkirtGathers = 2
                    ' Skirt gathers go through RoundNum and ruffle width through CInt. Ruffle
                    ' gathers are written unrounded, so 2.5 at dUnits 1 shows as 2.5 rather than
                    ' the 2 that CInt would give.
                    cmbSkirtGathers.Text = RoundNum(CDbl(udtSetting.SkirtGathers * udtGlobal.dUnits)).ToString
                    udtSetting.RuffleWidth = 6
                    cmbRuffleWidth.Text = CInt(udtSetting.RuffleWidth * udtGlobal.dUnits).ToString
                    udtSetting.RuffleGathers = 2.5
                    cmbRuffleGathers.Text = (udtSetting.RuffleGathers * udtGlobal.dUnits).ToString
                    ' The flare of 15 is the largest in this method, against 12 for Half Bustle
                    ' and 7 to 10 for the chemises.
                    udtSetting.HemFlare = 15
                    cmbFlare.Text = CInt(udtSetting.HemFlare * udtGlobal.dUnits).ToString
                    udtSetting.SkirtFinLength = udtDefault.SheathMaxiLen
                    cmbSkirtLength.Text = CInt(udtSetting.SkirtFinLength * udtGlobal.dUnits).ToString

                Case "Ruffled Bustle"
                    udtSetting.RuffleWidth = 2
                    cmbRuffleWidth.Text = CInt(udtSetting.RuffleWidth * udtGlobal.dUnits).ToString
                    udtSetting.RuffleGathers = 2.5
                    cmbRuffleGathers.Text = (udtSetting.RuffleGathers * udtGlobal.dUnits).ToString
                    ' The length is 1.5 times udtSetting.HipDepth, the current setting rather than
                    ' udtDefault.HipDepth. HipDepth 9 gives 13.5, which is stored as 14, while
                    ' HipDepth 7 gives 10.5, which is stored as 10 because CInt rounds ties to
                    ' even.
                    udtSetting.SkirtFinLength = CInt(udtSetting.HipDepth + (udtSetting.HipDepth / 2))
                    cmbSkirtLength.Text = CInt(udtSetting.SkirtFinLength * udtGlobal.dUnits).ToString

                Case "Ruched Bustle"
                    ' The formula is the same as for Ruffled Bustle, and it is set first here. The
                    ' order does not matter, because none of these assignments reads another.
                    udtSetting.SkirtFinLength = CInt(udtSetting.HipDepth + (udtSetting.HipDepth / 2))
                    cmbSkirtLength.Text = CInt(udtSetting.SkirtFinLength * udtGlobal.dUnits).ToString
                    udtSetting.RuffleWidth = 2
                    cmbRuffleWidth.Text = CInt(udtSetting.RuffleWidth * udtGlobal.dUnits).ToString
                    udtSetting.RuffleGathers = 2.5
                    cmbRuffleGathers.Text = (udtSetting.RuffleGathers * udtGlobal.dUnits).ToString

                Case "Half Bustle"
                    ' Half Bustle uses lighter skirt gathers (1.5) and a wider ruffle (3) than
                    ' Petticoat Bustle, but the same ruffle gathers of 2.5 and the maxi length.
                    udtSetting.SkirtGathers = 1.5
                    cmbSkirtGathers.Text = RoundNum(CDbl(udtSetting.SkirtGathers * udtGlobal.dUnits)).ToString
                    udtSetting.RuffleWidth = 3
                    cmbRuffleWidth.Text = CInt(udtSetting.RuffleWidth * udtGlobal.dUnits).ToString
                    udtSetting.RuffleGathers = 2.5
                    cmbRuffleGathers.Text = (udtSetting.RuffleGathers * udtGlobal.dUnits).ToString
                    udtSetting.HemFlare = 12
                    cmbFlare.Text = CInt(udtSetting.HemFlare * udtGlobal.dUnits).ToString
                    udtSetting.SkirtFinLength = udtDefault.SheathMaxiLen
                    cmbSkirtLength.Text = CInt(udtSetting.SkirtFinLength * udtGlobal.dUnits).ToString

                Case "Drawers"
                    ' The hem circumference is stored without updating any control. The pants
                    ' length is shown in cmbSkirtLength, which these pants branches share with the
                    ' skirt branches.
                    udtSetting.PantHemCir = 16
                    udtSetting.PantsFinLength = udtDefault.PantAnkleLen
                    cmbSkirtLength.Text = CInt(udtSetting.PantsFinLength * udtGlobal.dUnits).ToString

                Case "Combination"
                    udtSetting.PantHemCir = 20
                    ' Dart counts go to udtStyle rather than udtSetting, so they change the
                    ' drafted style itself. No control on the form is updated for them.
                    udtStyle.NumFTorsoDarts = 2
                    udtStyle.NumFWaistDarts = 2
                    ' The front dart length is one less than the hip depth setting, so HipDepth 8
                    ' gives 7. The pants length is 5 shorter than the ankle default.
                    udtSetting.LFDartLength = udtSetting.HipDepth - 1
                    udtSetting.PantsFinLength = udtDefault.PantAnkleLen - 5
                    cmbSkirtLength.Text = CInt(udtSetting.PantsFinLength * udtGlobal.dUnits).ToString
                    udtSetting.FNeckDepth = 2
                    udtSetting.BNeckDepth = 2
                    udtSetting.NeckWidth = 2
                    cmbFNeckDepth.Text = (udtSetting.FNeckDepth * udtGlobal.dUnits).ToString
                    cmbBNeckDepth.Text = (udtSetting.BNeckDepth * udtGlobal.dUnits).ToString
                    cmbNeckWidth.Text = (udtSetting.NeckWidth * udtGlobal.dUnits).ToString

                Case "Triangle Stomacher", "Square Stomacher", "Shaped Stomacher", "Arrow Stomacher", "Tabbed Stomacher", "Butterfly Stomacher"
                    ' The stomacher length is the centre front measurement minus 4. For example,
                    ' Cf 14 gives 10, which shows as CInt(10 × dUnits). The width is a fixed 12
                    ' for all six shapes.
                    udtAccess.Length = udtMeas.Cf - 4
                    cmbALength.Text = CInt(udtAccess.Length * udtGlobal.dUnits).ToString
                    udtAccess.Width = 12
                    cmbAWidth.Text = CInt(udtAccess.Width * udtGlobal.dUnits).ToString

                Case "Pad 1"
                    ' Pad 1 stores 0.75 × HipCir unrounded and rounds only for display. For
                    ' example, HipCir 38 gives 28.5, which is stored as is and shown as 28.
                    udtAccess.Circum = udtMeas.HipCir * 0.75
                    cmbACircum.Text = CInt(udtAccess.Circum * udtGlobal.dUnits).ToString
                    udtAccess.Width = 4
                    cmbAWidth.Text = CInt(udtAccess.Width * udtGlobal.dUnits).ToString

                Case "Pad 2"
                    ' Pads 2 to 6 use fixed circumference and width pairs that do not depend on
                    ' any measurement.
                    udtAccess.Circum = 8
                    cmbACircum.Text = CInt(udtAccess.Circum * udtGlobal.dUnits).ToString
                    udtAccess.Width = 6
                    cmbAWidth.Text = CInt(udtAccess.Width * udtGlobal.dUnits).ToString

                Case "Pad 3"
                    udtAccess.Circum = 22
                    cmbACircum.Text = CInt(udtAccess.Circum * udtGlobal.dUnits).ToString
                    udtAccess.Width = 4
                    cmbAWidth.Text = CInt(udtAccess.Width * udtGlobal.dUnits).ToString

                Case "Pad 4"
                    udtAccess.Circum = 24
                    cmbACircum.Text = CInt(udtAccess.Circum * udtGlobal.dUnits).ToString
                    udtAccess.Width = 6
                    cmbAWidth.Text = CInt(udtAccess.Width * udtGlobal.dUnits).ToString

                Case "Pad 5"
                    udtAccess.Circum = 22
                    cmbACircum.Text = CInt(udtAccess.Circum * udtGlobal.dUnits).ToString
                    udtAccess.Width = 6
                    cmbAWidth.Text = CInt(udtAccess.Width * udtGlobal.dUnits).ToString

                Case "Pad 6"
                    udtAccess.Circum = 8
                    cmbACircum.Text = CInt(udtAccess.Circum * udtGlobal.dUnits).ToString
                    udtAccess.Width = 2
                    cmbAWidth.Text = CInt(udtAccess.Width * udtGlobal.dUnits).ToString

                Case "Roll Pad"
                    ' Unlike Pad 1, the stored value is rounded as well. HipCir 38 gives 28.5,
                    ' which is stored as 28, so later calculations see a whole number.
                    udtAccess.Circum = CInt(udtMeas.HipCir * 0.75)
                    cmbACircum.Text = CInt(udtAccess.Circum * udtGlobal.dUnits).ToString
                    udtAccess.Width = 4
                    cmbAWidth.Text = CInt(udtAccess.Width * udtGlobal.dUnits).ToString

                Case "16th Early Corset 1", "16th Early Corset 2"
                    ' The enum, its text and the radio button are set together. UClosureBtns and
                    ' BClosureBtns are indexed by the enum value, so the button order in those
                    ' arrays must follow eUClosure and eBClosure.
                    udtStyle.UClosure = eUClosure.CutOnFold
                    udtStyleText.UClosure = "Cut On Fold"
                    UClosureBtns(udtStyle.UClosure).Checked = True
                    udtStyle.BClosure = eBClosure.BackLacing
                    udtStyleText.BClosure = "Back Lacing"
                    BClosureBtns(udtStyle.BClosure).Checked = True
                    udtSetting.FNeckDepth = 5
                    cmbFNeckDepth.Text = RoundNum(udtSetting.FNeckDepth * udtGlobal.dUnits).ToString
                    ' The strap width is assigned whether or not a style is loading, and no
                    ' control shows it.
                    udtSetting.StrapWidth = 0.5
                    ' The option controls are enabled even when a style is loading, so the loaded
                    ' values can still be edited.
                    cmbDartOverride.Enabled = True
                    cmbCfLength.Enabled = True
                    cmbCfWaistDepth.Enabled = True
                    cmbChestEase.Enabled = True
                    cmbWaistEase.Enabled = True
                    ' When gbLoadStyle is True, the block below is skipped and the values from the
                    ' loaded style stay in place. Only the closures, strap width and enabled
                    ' controls are applied.
                    If gbLoadStyle = False Then
                        ' Sets CF length according to body length magic constant of 2/3 unitcorset
                        udtSetting.CfLength = CInt(udtMeas.Cf * 0.67)
                        cmbCfLength.Text = (udtSetting.CfLength * udtGlobal.dUnits).ToString
                        udtSetting.CfWaistDepth = 3
                        cmbCfWaistDepth.Text = CInt(udtSetting.CfWaistDepth * udtGlobal.dUnits).ToString
                        udtSetting.ChestEase = 0
                        cmbChestEase.Text = (udtSetting.ChestEase * udtGlobal.dUnits).ToString
                        udtSetting.WaistEase = 0
                        cmbWaistEase.Text = (udtSetting.WaistEase * udtGlobal.dUnits).ToString
                    End If

                Case "16th Late Corset"
                    ' Armhole and neckline choices are set as enum values only. Their udtStyleText
                    ' entries are left as they were.
                    udtStyle.ArmholeType = eArmhole.Narrow
                    udtStyle.FNeckline = eFNeckline.Narrow
                    udtStyle.BNeckline = eBNeckline.SquareCut
                    udtStyle.UClosure = eUClosure.CutOnFold
                    udtStyleText.UClosure = "Cut On Fold"
                    UClosureBtns(udtStyle.UClosure).Checked = True
                    udtStyle.BClosure = eBClosure.BackLacing
                    udtStyleText.BClosure = "Back Lacing"
                    BClosureBtns(udtStyle.BClosure).Checked = True
                    udtStyle.NumFTorsoDarts = 1
                    udtStyle.NumBTorsoDarts = 1
                    ' These three neck settings are assigned whether or not a style is loading.
                    ' When gbLoadStyle is True they replace the loaded values, and their combo
                    ' boxes are left as they were.
                    udtSetting.FNeckDepth = 0
                    udtSetting.BNeckDepth = 7
                    udtSetting.NeckWidth = 4
                    ' Load Options settings
                    cmbCfWaistDepth.Enabled = True
                    cmbChestEase.Enabled = True
                    cmbWaistEase.Enabled = True

                    If gbLoadStyle = False Then
                        ' The non-load path raises the front neck depth from 0 to 5. It then
                        ' writes all three neck boxes through RoundNum.
                        udtSetting.FNeckDepth = 5
                        cmbFNeckDepth.Text = RoundNum(udtSetting.FNeckDepth * udtGlobal.dUnits).ToString
                        udtSetting.BNeckDepth = 7
                        cmbBNeckDepth.Text = RoundNum(udtSetting.BNeckDepth * udtGlobal.dUnits).ToString
                        udtSetting.NeckWidth = 4
                        cmbNeckWidth.Text = RoundNum(udtSetting.NeckWidth * udtGlobal.dUnits).ToString
                        udtSetting.CfWaistDepth = 5
                        cmbCfWaistDepth.Text = (udtSetting.CfWaistDepth * udtGlobal.dUnits).ToString
                        udtSetting.ChestEase = 0
                        cmbChestEase.Text = (udtSetting.ChestEase * udtGlobal.dUnits).ToString
                        udtSetting.WaistEase = 0
                        cmbWaistEase.Text = (udtSetting.WaistEase * udtGlobal.dUnits).ToString
                    End If

                Case "17th Corset 1"
                    udtStyle.UClosure = eUClosure.CutOnFold
                    udtStyleText.UClosure = "Cut On Fold"
                    UClosureBtns(udtStyle.UClosure).Checked = True
                    udtStyle.BClosure = eBClosure.BackLacing
                    udtStyleText.BClosure = "Back Lacing"
                    BClosureBtns(udtStyle.BClosure).Checked = True
                    ' Load Options settings
                    cmbCfWaistDepth.Enabled = True
                    cmbCfLength.Enabled = True
                    cmbChestEase.Enabled = True
                    cmbWaistEase.Enabled = True
                    If gbLoadStyle = False Then
                        udtSetting.CfWaistDepth = 3
                        cmbCfWaistDepth.Text = CInt(udtSetting.CfWaistDepth * udtGlobal.dUnits).ToString
                        cmbCfLength.Enabled = True
                        ' Sets CF length according to body length magic constant of 2/3 unitcorset
                        udtSetting.CfLength = CInt(udtMeas.Cf * 0.67)
                        cmbCfLength.Text = (udtSetting.CfLength * udtGlobal.dUnits).ToString
                        udtSetting.ChestEase = 0
                        cmbChestEase.Text = (udtSetting.ChestEase * udtGlobal.dUnits).ToString
                        udtSetting.WaistEase = 0
                        cmbWaistEase.Text = (udtSetting.WaistEase * udtGlobal.dUnits).ToString
                    End If

                Case "17th Corset 2"
                    udtStyle.UClosure = eUClosure.CutOnFold
                    udtStyleText.UClosure = "Cut On Fold"
                    UClosureBtns(udtStyle.UClosure).Checked = True
                    udtStyle.BClosure = eBClosure.BackLacing
                    udtStyleText.BClosure = "Back Lacing"
                    BClosureBtns(udtStyle.BClosure).Checked = True
                    ' The front neckline's text and enum are both set. The back neckline gets only
                    ' its enum.
                    udtStyleText.FNeckline = "Scoop Neck"
                    udtStyle.FNeckline = eFNeckline.Scoop
                    udtStyle.BNeckline = eBNeckline.Scoop
                    cmbChestEase.Enabled = True
                    cmbWaistEase.Enabled = True
                    If gbLoadStyle = False Then
                        ' The front dart choice is applied only when no style is loading, so a
                        ' loaded style keeps its own dart setting.
                        udtStyle.FDarts = eFDart.BCSeamDarts
                        udtSetting.FNeckDepth = 4
                        cmbFNeckDepth.Text = RoundNum(udtSetting.FNeckDepth * udtGlobal.dUnits).ToString
                        udtSetting.NeckWidth = 1
                        cmbNeckWidth.Text = RoundNum(udtSetting.NeckWidth * udtGlobal.dUnits).ToString
                        udtSetting.BNeckDepth = 5
                        cmbBNeckDepth.Text = RoundNum(udtSetting.BNeckDepth * udtGlobal.dUnits).ToString
                        udtSetting.ChestEase = 0
                        cmbChestEase.Text = (udtSetting.ChestEase * udtGlobal.dUnits).ToString
                        udtSetting.WaistEase = 0
                        cmbWaistEase.Text = (udtSetting.WaistEase * udtGlobal.dUnits).ToString
                    End If

                Case "18th Corset"
                    udtStyle.UClosure = eUClosure.CutOnFold
                    udtStyleText.UClosure = "Cut On Fold"
                    UClosureBtns(udtStyle.UClosure).Checked = True
                    udtStyle.BClosure = eBClosure.BackLacing
                    udtStyleText.BClosure = "Back Lacing"
                    BClosureBtns(udtStyle.BClosure).Checked = True
                    cmbDartOverride.Enabled = True
                    cmbChestEase.Enabled = True
                    cmbWaistEase.Enabled = True
                    cmbCfLength.Enabled = True
                    cmbCfWaistDepth.Enabled = True
                    ' Within this method, only this branch enables and fills the centre back waist
                    ' depth box.
                    cmbCbWaistDepth.Enabled = True
                    cmbChestEase.Enabled = True
                    cmbWaistEase.Enabled = True
                    If gbLoadStyle = False Then
                        ' Here the strap width is set only outside a style load. The early corset
                        ' branch sets it every time.
                        udtSetting.StrapWidth = 0.5
                        udtSetting.ChestEase = 0
                        cmbChestEase.Text = (udtSetting.ChestEase * udtGlobal.dUnits).ToString
                        udtSetting.WaistEase = 0
                        cmbWaistEase.Text = (udtSetting.WaistEase * udtGlobal.dUnits).ToString
                        ' Sets CF length according to body length magic constant of 2/3 unitcorset
                        udtSetting.CfLength = CInt(udtMeas.Cf * 0.67)
                        cmbCfLength.Text = (udtSetting.CfLength * udtGlobal.dUnits).ToString
                        udtSetting.CfWaistDepth = 3
                        cmbCfWaistDepth.Text = CInt(udtSetting.CfWaistDepth * udtGlobal.dUnits).ToString
                        ' The centre back waist depth matches the centre front depth of 3 set just
                        ' above.
                        udtSetting.CbWaistDepth = 3
                        cmbCbWaistDepth.Text = CInt(udtSetting.CbWaistDepth * udtGlobal.dUnits).ToString
                        udtSetting.ChestEase = 0
                        cmbChestEase.Text = (udtSetting.ChestEase * udtGlobal.dUnits).ToString
                        udtSetting.WaistEase = 0
                        cmbWaistEase.Text = (udtSetting.WaistEase * udtGlobal.dUnits).ToString
                    End If

            End Select

        Catch ex As Exception
            ' Unforeseen Error
            Call GeneralError(System.Reflection.MethodBase.GetCurrentMethod.Name, ex)
        End Try
    End Sub

End Module
