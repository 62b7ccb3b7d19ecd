''' <summary>
''' Sets up the historic pattern form for the style named in udtStyleText.UStyle. Each of the four
''' procedures handles its own group of style names: it enables the input controls and option
''' buttons that style uses and writes its default choices into the shared udtStyle record (numeric
''' codes) and udtStyleText record (display text). Controls are only switched on or off case by
''' case, so any control a case does not name keeps the Enabled state it had before the call, and a
''' style name that no case lists changes almost nothing. Where a default is stored, the matching
''' radio button is checked by using the stored code as the index into its button array, so the
''' field must be written before the Checked line. After the Select Case, the first three procedures
''' apply a shared neckline guard for sleeve style 22 with no front closure, each procedure sets the
''' style lists from local flags, and any exception goes to GeneralError with the procedure's name.
''' </summary>
Module modHistoricEnableControls

    ''' <summary>
    ''' Handles the styles from Egyptian Sheath through the 15th-century gowns, the mantles,
    ''' surcotes, cyclas, kalasiris and pellisons. It reads udtStyleText.UStyle once, runs the
    ''' matching case, then applies the sleeve-22 neckline guard, disables front neckline button 37
    ''' and sets the three list controls' Enabled state from the local flags. If an exception is
    ''' raised inside Try, every change made before it stays in place and the exception is passed to
    ''' GeneralError rather than to the caller.
    ''' </summary>
    Friend Sub EnableHistoricPMB01Controls()
        ' Boolean locals start as False, so a style list stays disabled unless the chosen case
        ' sets its flag to True. No case in this procedure assigns bEnableCollars, so
        ' lstCollarStyles ends disabled for every style handled here, even when a case enables
        ' cmbCollar or stores a collar default.
        Dim bEnableSleeves As Boolean
        Dim bEnableCollars As Boolean
        Dim bEnableCuffs As Boolean

        Try

            ' The sloper tab is switched on before any case runs, so a style gets it by default.
            ' Mantle 1 is the only case here that turns it off again, and it also clears
            ' udtGlobal.ShowSloper.
            tbSloper.Enabled = True

            ' Only the exact display text stored for the style is compared. A name that matches no
            ' Case skips straight to the guard below, so it gets only the sloper tab, the guard
            ' and the list settings.
            Select Case udtStyleText.UStyle
                Case "Egyptian Sheath"
                    ' The group helpers run before the individual enables, so a later
                    ' single-control line can override what a helper set. For this style, back
                    ' closures and neck finishes are switched on and front closures and necklines
                    ' off. The hem sweep helper is not called, so those buttons keep their
                    ' previous state.
                    EnableHistoricBackClosures(True)
                    EnableHistoricFrontClosures(False)
                    EnableHistoricNeckFinishes(True)
                    EnableHistoricNecklines(False)

                    cmbBodiceLength.Enabled = True
                    cmbFlare.Enabled = True
                    cmbCollar.Enabled = True
                    txtSleeveLength.Enabled = True
                    cmbArmhole.Enabled = True
                    cmbChestEase.Enabled = True
                    cmbFNeckDepth.Enabled = True
                    cmbBNeckDepth.Enabled = True
                    cmbNeckWidth.Enabled = True
                    ' Each default is written twice, once as a code in udtStyle and once as text
                    ' in udtStyleText. The pairs are kept side by side, so a change to one needs
                    ' the matching change to the other. Across the file, WaistFit 1 is paired with
                    ' "Fitted" and 2 with "Unfitted". ArmholeType 7 with SleeveStyle 22 recurs in
                    ' most of the cases below, and SleeveStyle 22 is the value the guard after End
                    ' Select tests.
                    udtStyle.WaistFit = 2
                    udtStyleText.WaistFit = "Unfitted"
                    udtStyle.ArmholeType = 7
                    udtStyle.SleeveStyle = 22
                    udtStyleText.SleeveStyle = "Dolman"
                    ' This is the only case in this procedure that stores a collar default.
                    ' Because bEnableCollars stays False, the collar list is still disabled when
                    ' the procedure ends.
                    udtStyle.CollarStyle = 13
                    udtStyleText.CollarStyle = "Egyptian"

                Case "Roman Dalmatic"
                    ' This case also calls EnableHistoricHemSweep, here with False, so hem sweep
                    ' buttons are governed by that helper. Egyptian Sheath leaves them untouched.
                    EnableHistoricBackClosures(False)
                    EnableHistoricFrontClosures(True)
                    EnableHistoricNeckFinishes(True)
                    EnableHistoricNecklines(True)
                    EnableHistoricHemSweep(False)

                    udtStyle.WaistFit = 2
                    udtStyleText.WaistFit = "Unfitted"
                    udtStyle.ArmholeType = 7
                    ' SleeveStyle keeps the code 22 while its text reads "Dalmatic". The same code
                    ' is stored with the texts Dolman, Flared, Bliaut, Sleeve 1 and Houppelande in
                    ' other cases, so the text alone does not identify the code the guard tests.
                    udtStyle.SleeveStyle = 22
                    udtStyleText.SleeveStyle = "Dalmatic"

                    cmbBodiceLength.Enabled = True
                    cmbFlare.Enabled = True
                    txtSleeveHemCir.Enabled = True
                    txtSleeveLength.Enabled = True
                    cmbArmhole.Enabled = True
                    cmbChestEase.Enabled = True
                    cmbFNeckDepth.Enabled = True
                    cmbBNeckDepth.Enabled = True
                    cmbNeckWidth.Enabled = True

                Case "Romanesque Gown"
                    ' Romanesque Gown, Byzantine Stola and 11th Tunic call all five group helpers
                    ' with True and differ only in the single controls and defaults that follow.
                    EnableHistoricBackClosures(True)
                    EnableHistoricFrontClosures(True)
                    EnableHistoricNeckFinishes(True)
                    EnableHistoricNecklines(True)
                    EnableHistoricHemSweep(True)

                    cmbBodiceLength.Enabled = True
                    cmbFlare.Enabled = True
                    txtSleeveLength.Enabled = True
                    txtSleeveHemCir.Enabled = True
                    cmbArmhole.Enabled = True
                    cmbChestEase.Enabled = True
                    cmbFNeckDepth.Enabled = True
                    cmbBNeckDepth.Enabled = True
                    cmbNeckWidth.Enabled = True
                    udtStyle.WaistFit = 2
                    udtStyleText.WaistFit = "Unfitted"
                    udtStyle.ArmholeType = 7
                    udtStyle.SleeveStyle = 22
                    udtStyleText.SleeveStyle = "Dolman"

                Case "Byzantine Stola"
                    EnableHistoricBackClosures(True)
                    EnableHistoricFrontClosures(True)
                    EnableHistoricNeckFinishes(True)
                    EnableHistoricNecklines(True)
                    EnableHistoricHemSweep(True)

                    cmbBodiceLength.Enabled = True
                    cmbFlare.Enabled = True
                    txtSleeveHemCir.Enabled = True
                    txtSleeveLength.Enabled = True
                    cmbArmhole.Enabled = True
                    cmbChestEase.Enabled = True
                    cmbFNeckDepth.Enabled = True
                    cmbBNeckDepth.Enabled = True
                    cmbNeckWidth.Enabled = True
                    udtStyle.WaistFit = 2
                    udtStyleText.WaistFit = "Unfitted"
                    udtStyle.ArmholeType = 7
                    udtStyle.SleeveStyle = 22
                    ' The only difference from Romanesque Gown is the sleeve text, "Flared"
                    ' instead of "Dolman". The code is 22 in both.
                    udtStyleText.SleeveStyle = "Flared"

                Case "11th Tunic"
                    EnableHistoricBackClosures(True)
                    EnableHistoricFrontClosures(True)
                    EnableHistoricNeckFinishes(True)
                    EnableHistoricNecklines(True)
                    EnableHistoricHemSweep(True)

                    ' These front and back closure indexes are enabled after the two group helpers
                    ' have run, so they end enabled whatever those helpers did to them.
                    UClosureBtns(0).Enabled = True
                    UClosureBtns(3).Enabled = True
                    UClosureBtns(1).Enabled = True
                    BClosureBtns(0).Enabled = True
                    BClosureBtns(3).Enabled = True
                    BClosureBtns(1).Enabled = True
                    cmbBodiceLength.Enabled = True
                    cmbFlare.Enabled = True
                    txtSleeveHemCir.Enabled = True
                    txtSleeveLength.Enabled = True
                    cmbArmhole.Enabled = True
                    cmbChestEase.Enabled = True
                    cmbFNeckDepth.Enabled = True
                    cmbBNeckDepth.Enabled = True
                    cmbNeckWidth.Enabled = True
                    ' 11th Tunic is the first case in this procedure to store the fitted waist.
                    ' The earlier styles store WaistFit 2.
                    udtStyle.WaistFit = 1
                    udtStyleText.WaistFit = "Fitted"
                    udtStyle.ArmholeType = 7
                    udtStyle.SleeveStyle = 22
                    udtStyleText.SleeveStyle = "Dolman"

                Case "11th Gown"
                    EnableHistoricBackClosures(True)
                    EnableHistoricFrontClosures(True)
                    EnableHistoricNeckFinishes(True)
                    EnableHistoricNecklines(True)
                    EnableHistoricHemSweep(True)
                    ' The sleeve seam buttons, the sleeve list load and bEnableSleeves go
                    ' together. The list is filled here but only enabled at the end of the
                    ' procedure, through the flag, so a case that loads the list without setting
                    ' the flag leaves it disabled.
                    EnableHistoricSleeveSeams(True)
                    LoadHistoricSleevesListBox()
                    bEnableSleeves = True

                    cmbBodiceLength.Enabled = True
                    cmbFlare.Enabled = True
                    txtSleeveHemCir.Enabled = True
                    txtSleeveLength.Enabled = True
                    cmbArmhole.Enabled = True
                    cmbChestEase.Enabled = True
                    cmbFNeckDepth.Enabled = True
                    cmbBNeckDepth.Enabled = True
                    cmbNeckWidth.Enabled = True

                    ' The sleeve seam code 7 is stored without checking SleeveSeamBtns(7). 12th
                    ' Early Gown and Pellison 2 store the same code and also check that button.
                    ' DolmanSleeveStyle is set only in the cases that store the text "Sleeve 1".
                    udtStyle.SleeveSeam = 7
                    udtStyleText.SleeveSeam = "Cut On"
                    udtStyle.WaistFit = 1
                    udtStyleText.WaistFit = "Fitted"
                    udtStyle.ArmholeType = 7
                    udtStyle.SleeveStyle = 22
                    udtStyle.DolmanSleeveStyle = 1
                    udtStyleText.SleeveStyle = "Sleeve 1"


                Case "12th Bliaut 1"
                    ' 12th Bliaut 1 and 12th Bliaut 2 do not call EnableHistoricHemSweep. The hem
                    ' sweep default that Bliaut 1 stores below is therefore checked on a button
                    ' whose Enabled state comes from earlier calls.
                    EnableHistoricBackClosures(True)
                    EnableHistoricFrontClosures(True)
                    EnableHistoricNeckFinishes(True)
                    EnableHistoricNecklines(True)

                    cmbSleeveGathers.Enabled = True
                    txtSleeveHemCir.Enabled = True
                    txtSleeveLength.Enabled = True
                    cmbSkirtLength.Enabled = True
                    cmbBodiceLength.Enabled = True
                    cmbWaistEase.Enabled = True
                    cmbHipEase.Enabled = True
                    cmbArmhole.Enabled = True
                    cmbChestEase.Enabled = True
                    cmbFNeckDepth.Enabled = True
                    cmbBNeckDepth.Enabled = True
                    cmbNeckWidth.Enabled = True

                    udtStyle.WaistFit = 1
                    udtStyleText.WaistFit = "Fitted"
                    ' The order of these steps matters. FNeckline must hold 28 before it is used
                    ' as the index of the button to check. ChangeHistoricFrontNeckDepth runs only
                    ' after both steps, so any read of udtStyle.FNeckline inside it sees 28 rather
                    ' than the previous style's value.
                    udtStyle.FNeckline = 28
                    udtStyleText.FNeckline = "Jeweled Vee"
                    FNeckBtns(udtStyle.FNeckline).Checked = True
                    ChangeHistoricFrontNeckDepth()
                    udtStyle.ArmholeType = 7
                    udtStyle.SleeveStyle = 22
                    udtStyleText.SleeveStyle = "Bliaut"
                    ' HemlineSweep 1 indexes HemSweepBtns in the same way as the neckline. If the
                    ' field were assigned after the Checked line, the button for the old code
                    ' would be checked instead.
                    udtStyle.HemlineSweep = 1
                    udtStyleText.HemlineSweep = "Straight"
                    HemSweepBtns(udtStyle.HemlineSweep).Checked = True

                Case "12th Bliaut 2"
                    EnableHistoricBackClosures(True)
                    EnableHistoricFrontClosures(True)
                    EnableHistoricNeckFinishes(True)
                    EnableHistoricNecklines(True)

                    cmbSleeveGathers.Enabled = True
                    txtSleeveLength.Enabled = True
                    txtSleeveHemCir.Enabled = True
                    cmbBodiceLength.Enabled = True
                    ' 12th Bliaut 2 enables the train length box instead of the skirt length,
                    ' waist ease and hip ease controls that Bliaut 1 enables.
                    txtTrainLength.Enabled = True
                    cmbArmhole.Enabled = True
                    cmbChestEase.Enabled = True
                    cmbFNeckDepth.Enabled = True
                    cmbBNeckDepth.Enabled = True
                    cmbNeckWidth.Enabled = True
                    udtStyle.WaistFit = 1
                    udtStyleText.WaistFit = "Fitted"
                    udtStyle.FNeckline = 28
                    udtStyleText.FNeckline = "Jeweled Vee"
                    FNeckBtns(udtStyle.FNeckline).Checked = True
                    ChangeHistoricFrontNeckDepth()
                    udtStyle.ArmholeType = 7
                    udtStyle.SleeveStyle = 22
                    udtStyleText.SleeveStyle = "Bliaut"

                Case "12th Bliaut 3"
                    EnableHistoricBackClosures(True)
                    EnableHistoricFrontClosures(True)
                    EnableHistoricNeckFinishes(True)
                    EnableHistoricNecklines(True)
                    EnableHistoricHemSweep(True)

                    ' Unlike the other two bliauts, 12th Bliaut 3 does not enable txtSleeveLength
                    ' and stores no front neckline, so the neckline stays as it was unless the
                    ' guard below changes it.
                    txtSleeveHemCir.Enabled = True
                    cmbSleeveGathers.Enabled = True
                    txtTrainLength.Enabled = True
                    cmbBodiceLength.Enabled = True
                    cmbArmhole.Enabled = True
                    cmbChestEase.Enabled = True
                    cmbFNeckDepth.Enabled = True
                    cmbBNeckDepth.Enabled = True
                    cmbNeckWidth.Enabled = True

                    udtStyle.WaistFit = 1
                    udtStyleText.WaistFit = "Fitted"
                    udtStyle.ArmholeType = 7
                    udtStyle.SleeveStyle = 22
                    udtStyleText.SleeveStyle = "Bliaut"

                Case "12th Bliaut Corsage"
                    EnableHistoricBackClosures(True)
                    EnableHistoricFrontClosures(True)
                    ' Neck finishes are switched off as a group here, but the default stored below
                    ' is still NeckFinish 1 with its button checked. Checking a button does not
                    ' depend on it being enabled.
                    EnableHistoricNeckFinishes(False)
                    EnableHistoricNecklines(True)
                    AllFormSettings.EnableArmShape(True)

                    cmbBodiceLength.Enabled = True
                    cmbWaistEase.Enabled = True
                    cmbHipEase.Enabled = True
                    cmbArmhole.Enabled = True
                    cmbChestEase.Enabled = True
                    cmbFNeckDepth.Enabled = True
                    cmbBNeckDepth.Enabled = True
                    cmbNeckWidth.Enabled = True

                    udtStyle.WaistFit = 1
                    udtStyleText.WaistFit = "Fitted"
                    ' Neck finish buttons 2 and 3 are disabled after EnableHistoricNeckFinishes
                    ' has run, so they stay off whatever that helper did.
                    NeckFinishBtns(2).Enabled = False
                    NeckFinishBtns(3).Enabled = False
                    ' This is the only case in the procedure that stores ArmholeType 1. With
                    ' SleeveStyle 0 the guard after End Select cannot fire for this style, and no
                    ' sleeve text is written, so udtStyleText.SleeveStyle keeps its previous text.
                    udtStyle.SleeveStyle = 0
                    udtStyle.ArmholeType = 1
                    udtStyle.FNeckline = 28
                    udtStyleText.FNeckline = "Jeweled Vee"
                    FNeckBtns(udtStyle.FNeckline).Checked = True
                    udtStyle.NeckFinish = 1
                    udtStyleText.NeckFinish = "Neck Facing"
                    NeckFinishBtns(udtStyle.NeckFinish).Checked = True
                    udtStyle.HemlineSweep = 1
                    udtStyleText.HemlineSweep = "Straight"
                    HemSweepBtns(udtStyle.HemlineSweep).Checked = True

                Case "12th Early Gown"
                    EnableHistoricBackClosures(True)
                    EnableHistoricFrontClosures(True)
                    EnableHistoricNeckFinishes(True)
                    EnableHistoricNecklines(True)
                    ' The sleeve seam code is stored and then used as the index of SleeveSeamBtns,
                    ' so the field must be assigned first. The flag set just above enables the
                    ' sleeve list that was loaded here.
                    EnableHistoricSleeveSeams(True)
                    LoadHistoricSleevesListBox()
                    bEnableSleeves = True

                    cmbBodiceLength.Enabled = True
                    cmbWaistEase.Enabled = True
                    txtSleeveLength.Enabled = True
                    txtTrainLength.Enabled = True
                    cmbArmhole.Enabled = True
                    cmbChestEase.Enabled = True
                    cmbFNeckDepth.Enabled = True
                    cmbBNeckDepth.Enabled = True
                    cmbNeckWidth.Enabled = True

                    udtStyle.ArmholeType = 7
                    udtStyle.SleeveStyle = 22
                    udtStyle.DolmanSleeveStyle = 1
                    udtStyleText.SleeveStyle = "Sleeve 1"
                    udtStyle.SleeveSeam = 7
                    udtStyleText.SleeveSeam = "Cut On"
                    SleeveSeamBtns(udtStyle.SleeveSeam).Checked = True
                    udtStyle.WaistFit = 1
                    udtStyleText.WaistFit = "Fitted"

                Case "12th Late Gown"
                    EnableHistoricBackClosures(True)
                    EnableHistoricFrontClosures(True)
                    EnableHistoricNeckFinishes(True)
                    EnableHistoricNecklines(True)

                    ' 12th Late Gown and 13th Gown enable the same sleeve, train, flare and neck
                    ' controls. 13th Gown also explicitly turns off waist and hip ease.
                    txtSleeveLength.Enabled = True
                    txtSleeveHemCir.Enabled = True
                    txtTrainLength.Enabled = True
                    cmbFlare.Enabled = True
                    cmbBodiceLength.Enabled = True
                    cmbArmhole.Enabled = True
                    cmbChestEase.Enabled = True
                    cmbFNeckDepth.Enabled = True
                    cmbBNeckDepth.Enabled = True
                    cmbNeckWidth.Enabled = True

                    udtStyle.WaistFit = 1
                    udtStyleText.WaistFit = "Fitted"
                    udtStyle.ArmholeType = 7
                    udtStyle.SleeveStyle = 22
                    udtStyleText.SleeveStyle = "Dolman"

                Case "13th Gown"
                    EnableHistoricBackClosures(True)
                    EnableHistoricFrontClosures(True)
                    EnableHistoricNeckFinishes(True)
                    EnableHistoricNecklines(True)

                    ' These are the only explicit disables of waist and hip ease in this
                    ' procedure. Because controls are otherwise only switched on, this keeps an
                    ' earlier enabled state for them from carrying into this style.
                    cmbWaistEase.Enabled = False
                    cmbHipEase.Enabled = False
                    txtSleeveLength.Enabled = True
                    txtSleeveHemCir.Enabled = True
                    txtTrainLength.Enabled = True
                    cmbFlare.Enabled = True
                    cmbBodiceLength.Enabled = True
                    cmbArmhole.Enabled = True
                    cmbChestEase.Enabled = True
                    cmbFNeckDepth.Enabled = True
                    cmbBNeckDepth.Enabled = True
                    cmbNeckWidth.Enabled = True

                    udtStyle.WaistFit = 1
                    udtStyleText.WaistFit = "Fitted"
                    udtStyle.ArmholeType = 7
                    udtStyle.SleeveStyle = 22
                    udtStyleText.SleeveStyle = "Dolman"

                Case "14th Cotehardie"
                    EnableHistoricBackClosures(True)
                    EnableHistoricFrontClosures(True)
                    EnableHistoricNeckFinishes(True)
                    EnableHistoricNecklines(True)
                    EnableHistoricHemSweep(True)
                    ' AllFormSettings.EnableArmShape is called for the styles that also enable the
                    ' shoulder height, length and point combos. Each such case in this procedure
                    ' pairs the call with those three controls.
                    AllFormSettings.EnableArmShape(True)

                    cmbShoulderHeight.Enabled = True
                    cmbShoulderLength.Enabled = True
                    cmbShoulderPoint.Enabled = True
                    cmbBodiceLength.Enabled = True
                    cmbWaistEase.Enabled = True
                    cmbFlare.Enabled = True
                    txtSleeveLength.Enabled = True
                    cmbArmhole.Enabled = True
                    cmbChestEase.Enabled = True
                    cmbFNeckDepth.Enabled = True
                    cmbBNeckDepth.Enabled = True
                    cmbNeckWidth.Enabled = True
                    ' The back dart code 0 and the text "No Darts" are stored together. The front
                    ' dart fields are left as they were for this style.
                    udtStyle.BDarts = 0
                    udtStyleText.BDarts = "No Darts"
                    udtStyle.WaistFit = 1
                    udtStyleText.WaistFit = "Fitted"
                    ' SleeveCuff 20 is stored as a code only, so udtStyleText.SleeveCuff keeps its
                    ' previous text. 14th Kirtle, below, stores the same code together with the
                    ' text "Facing".
                    udtStyle.SleeveStyle = 3
                    udtStyle.SleeveCuff = 20
                    udtStyleText.SleeveStyle = "Lappet"

                Case "14th Kirtle"
                    EnableHistoricBackClosures(True)
                    EnableHistoricFrontClosures(True)
                    EnableHistoricNeckFinishes(True)
                    EnableHistoricNecklines(True)
                    EnableHistoricHemSweep(True)
                    AllFormSettings.EnableArmShape(True)
                    ' The cuff list is loaded and its flag set, so lstSleeveCuffStyles is enabled
                    ' at the end of the procedure for this style.
                    LoadHistoricSleeveCuffsListBox()
                    bEnableCuffs = True

                    cmbShoulderHeight.Enabled = True
                    cmbShoulderLength.Enabled = True
                    cmbShoulderPoint.Enabled = True
                    cmbBodiceLength.Enabled = True
                    cmbWaistEase.Enabled = True
                    cmbFlare.Enabled = True
                    txtSleeveHemCir.Enabled = True
                    txtSleeveLength.Enabled = True
                    cmbArmhole.Enabled = True
                    cmbChestEase.Enabled = True
                    cmbFNeckDepth.Enabled = True
                    cmbBNeckDepth.Enabled = True
                    cmbNeckWidth.Enabled = True
                    udtStyle.BDarts = 0
                    udtStyleText.BDarts = "No Darts"
                    udtStyle.WaistFit = 1
                    udtStyleText.WaistFit = "Fitted"
                    udtStyle.SleeveStyle = 5
                    udtStyleText.SleeveStyle = "Kirtle"
                    udtStyle.SleeveCuff = 20
                    udtStyleText.SleeveCuff = "Facing"
                    udtStyle.SleeveSeam = 1
                    udtStyleText.SleeveSeam = "Tapered"

                Case "14th Side Lace Gown"
                    EnableHistoricBackClosures(True)
                    EnableHistoricFrontClosures(True)
                    EnableHistoricNeckFinishes(True)
                    EnableHistoricNecklines(True)
                    AllFormSettings.EnableArmShape(True)
                    ' Here the defaults are written before the control enables. Neither group
                    ' reads the other, so their order can be swapped without changing the result.
                    udtStyle.WaistFit = 2
                    udtStyleText.WaistFit = "Unfitted"
                    udtStyle.SleeveStyle = 0
                    udtStyleText.SleeveStyle = "Sleeveless"

                    cmbShoulderHeight.Enabled = True
                    cmbShoulderLength.Enabled = True
                    cmbShoulderPoint.Enabled = True
                    cmbBodiceLength.Enabled = True
                    txtTrainLength.Enabled = True
                    cmbFlare.Enabled = True
                    cmbChestEase.Enabled = True
                    cmbArmhole.Enabled = True
                    cmbFNeckDepth.Enabled = True
                    cmbBNeckDepth.Enabled = True
                    cmbNeckWidth.Enabled = True

                Case "14th Sideless Gown 1"
                    EnableHistoricBackClosures(True)
                    EnableHistoricFrontClosures(True)
                    EnableHistoricNeckFinishes(True)
                    EnableHistoricNecklines(True)

                    ' 14th Sideless Gown 1 enables neither cmbArmhole nor the arm shape, and it
                    ' stores SleeveStyle 0 without any sleeve text.
                    cmbBodiceLength.Enabled = True
                    cmbFlare.Enabled = True
                    txtTrainLength.Enabled = True
                    cmbChestEase.Enabled = True
                    cmbFNeckDepth.Enabled = True
                    cmbBNeckDepth.Enabled = True
                    cmbNeckWidth.Enabled = True
                    udtStyle.SleeveStyle = 0
                    udtStyle.WaistFit = 2
                    udtStyleText.WaistFit = "Unfitted"

                Case "14th Sideless Gown 2"
                    EnableHistoricBackClosures(True)
                    EnableHistoricFrontClosures(True)
                    ' No neck finish or neckline helper is called for 14th Sideless Gown 2. Only
                    ' neck finish buttons 1 and 2 are switched off, and every other neck finish
                    ' and neckline button keeps its prior state.
                    NeckFinishBtns(1).Enabled = False
                    NeckFinishBtns(2).Enabled = False

                    cmbBodiceLength.Enabled = True
                    cmbFlare.Enabled = True
                    txtTrainLength.Enabled = True
                    cmbChestEase.Enabled = True
                    cmbFNeckDepth.Enabled = True
                    cmbBNeckDepth.Enabled = True
                    cmbNeckWidth.Enabled = True
                    udtStyle.SleeveStyle = 0
                    udtStyleText.SleeveStyle = "No Sleeve"
                    udtStyle.WaistFit = 2
                    udtStyleText.WaistFit = "Unfitted"

                Case "15th Houppelande"
                    EnableHistoricBackClosures(True)
                    ' 15th Houppelande switches front closures off as a group while enabling back
                    ' closures. The guard's UClosure test depends on the code stored before the
                    ' call, because this case does not write UClosure.
                    EnableHistoricFrontClosures(False)
                    EnableHistoricNeckFinishes(True)
                    EnableHistoricNecklines(True)
                    AllFormSettings.EnableArmShape(True)

                    cmbShoulderHeight.Enabled = True
                    cmbShoulderLength.Enabled = True
                    cmbShoulderPoint.Enabled = True
                    cmbBodiceLength.Enabled = True
                    cmbCollar.Enabled = True
                    txtTrainLength.Enabled = True
                    cmbFlare.Enabled = True
                    txtSleeveHemCir.Enabled = True
                    txtSleeveLength.Enabled = True
                    cmbChestEase.Enabled = True
                    cmbArmhole.Enabled = True
                    cmbFNeckDepth.Enabled = True
                    cmbBNeckDepth.Enabled = True
                    cmbNeckWidth.Enabled = True
                    udtStyle.WaistFit = 2
                    udtStyleText.WaistFit = "Unfitted"
                    udtStyle.SleeveStyle = 4
                    udtStyleText.SleeveStyle = "Houppelande"
                    udtStyle.SleeveSeam = 6
                    udtStyleText.SleeveSeam = "Flared"

                Case "15th Gown"
                    ' 15th Gown calls no group helper and stores no udtStyle or udtStyleText
                    ' defaults, so the style keeps every code stored before the call. It enables
                    ' only back closure buttons 1 and 16 directly, and the cuff list through the
                    ' flag.
                    LoadHistoricSleeveCuffsListBox()

                    AllFormSettings.EnableArmShape(True)
                    BClosureBtns(1).Enabled = True
                    BClosureBtns(16).Enabled = True
                    cmbShoulderHeight.Enabled = True
                    cmbShoulderLength.Enabled = True
                    cmbShoulderPoint.Enabled = True
                    bEnableCuffs = True

                    cmbCollar.Enabled = True
                    txtTrainLength.Enabled = True
                    cmbSkirtLength.Enabled = True
                    cmbRaiseWaist.Enabled = True
                    cmbWaistEase.Enabled = True
                    txtSleeveLength.Enabled = True
                    cmbChestEase.Enabled = True
                    cmbWaistEase.Enabled = True
                    cmbArmhole.Enabled = True
                    cmbFNeckDepth.Enabled = True
                    cmbNeckWidth.Enabled = True

                Case "15th Kirtle"
                    LoadHistoricSleeveCuffsListBox()

                    AllFormSettings.EnableArmShape(True)
                    BClosureBtns(1).Enabled = True
                    BClosureBtns(16).Enabled = True
                    cmbShoulderHeight.Enabled = True
                    cmbShoulderLength.Enabled = True
                    cmbShoulderPoint.Enabled = True
                    bEnableCuffs = True

                    cmbBodiceLength.Enabled = True
                    txtTrainLength.Enabled = True
                    cmbFlare.Enabled = True
                    txtSleeveHemCir.Enabled = True
                    txtSleeveLength.Enabled = True
                    cmbChestEase.Enabled = True
                    cmbArmhole.Enabled = True
                    cmbFNeckDepth.Enabled = True
                    cmbBNeckDepth.Enabled = True
                    cmbNeckWidth.Enabled = True
                    ' The front dart code 8 and back dart code 5 are stored with matching text.
                    ' Both torso dart counts are set to 1, and the six dart length and dart point
                    ' combos are enabled to go with them.
                    udtStyle.FDarts = 8
                    udtStyleText.FDarts = "Shoulder Princess"
                    udtStyle.BDarts = 5
                    udtStyleText.BDarts = "Shoulder Princess"
                    udtStyle.NumFTorsoDarts = 1
                    udtStyle.NumBTorsoDarts = 1
                    cmbFUDartLength.Enabled = True
                    cmbFLDartLength.Enabled = True
                    cmbBUDartLength.Enabled = True
                    cmbBLDartLength.Enabled = True
                    cmbDartPtVert.Enabled = True
                    cmbDartPtHorz.Enabled = True

                Case "15th Late Gown"
                    EnableHistoricBackClosures(True)
                    EnableHistoricFrontClosures(True)
                    EnableHistoricNeckFinishes(True)
                    EnableHistoricNecklines(True)
                    EnableHistoricHemSweep(True)
                    AllFormSettings.EnableArmShape(True)

                    cmbShoulderHeight.Enabled = True
                    cmbShoulderLength.Enabled = True
                    cmbShoulderPoint.Enabled = True
                    cmbBodiceLength.Enabled = True
                    txtTrainLength.Enabled = True
                    cmbFlare.Enabled = True
                    ' The sleeve hem circumference box is turned off explicitly here, while the
                    ' sleeve flare, elbow circumference and elbow depth combos are turned on.
                    txtSleeveHemCir.Enabled = False
                    txtSleeveLength.Enabled = True
                    cmbSleeveFlare.Enabled = True
                    cmbSleeveElbowCir.Enabled = True
                    cmbSleeveElbowDepth.Enabled = True
                    cmbChestEase.Enabled = True
                    cmbArmhole.Enabled = True
                    cmbFNeckDepth.Enabled = True
                    cmbBNeckDepth.Enabled = True
                    cmbNeckWidth.Enabled = True
                    cmbFUDartLength.Enabled = True
                    cmbFLDartLength.Enabled = True
                    cmbDartPtVert.Enabled = True
                    cmbDartPtHorz.Enabled = True
                    ' The front dart code 1 is stored with "Side". Only the front dart length
                    ' combos are enabled here, not the back ones, which matches back darts being
                    ' set to 0.
                    udtStyle.FDarts = 1
                    udtStyleText.FDarts = "Side"
                    udtStyle.BDarts = 0
                    udtStyleText.BDarts = "No Darts"
                    udtStyle.SleeveStyle = 2
                    udtStyleText.SleeveStyle = "Set In"
                    udtStyle.SleeveSeam = 6
                    udtStyleText.SleeveSeam = "Flared"

                Case "Cyclas"
                    EnableHistoricBackClosures(True)
                    EnableHistoricFrontClosures(True)
                    EnableHistoricNeckFinishes(True)
                    EnableHistoricNecklines(True)

                    txtTrainLength.Enabled = True
                    cmbFlare.Enabled = True
                    cmbBodiceLength.Enabled = True
                    cmbChestEase.Enabled = True
                    cmbArmhole.Enabled = True
                    cmbFNeckDepth.Enabled = True
                    cmbBNeckDepth.Enabled = True
                    cmbNeckWidth.Enabled = True
                    ' Cyclas stores ArmholeType 7 and SleeveStyle 22 but no sleeve text, so
                    ' udtStyleText.SleeveStyle keeps its previous value while the guard below can
                    ' still fire.
                    udtStyle.ArmholeType = 7
                    udtStyle.SleeveStyle = 22

                Case "Kalasiris"
                    ' Kalasiris calls no back closure helper and enables no back neck depth, so
                    ' those controls keep their prior state.
                    EnableHistoricFrontClosures(True)
                    EnableHistoricNeckFinishes(True)
                    EnableHistoricNecklines(True)

                    cmbBodiceLength.Enabled = True
                    cmbFNeckDepth.Enabled = True
                    cmbNeckWidth.Enabled = True
                    udtStyle.HemlineSweep = 1
                    udtStyleText.HemlineSweep = "Straight"
                    HemSweepBtns(udtStyle.HemlineSweep).Checked = True

                Case "Mantle 1"
                    ' This overrides the sloper tab enable at the top of the procedure. Clearing
                    ' udtGlobal.ShowSloper as well keeps the shared setting in line with the
                    ' disabled tab.
                    tbSloper.Enabled = False
                    udtGlobal.ShowSloper = False
                    udtStyle.NeckFinish = 3
                    udtStyleText.NeckFinish = "Binding"
                    cmbBodiceLength.Enabled = True
                Case "Mantle 2"
                    ' Mantle 2 keeps the sloper tab on and enables back closure buttons 0 and 1
                    ' directly. Both mantles store NeckFinish 3 without checking its button.
                    BClosureBtns(0).Enabled = True
                    BClosureBtns(1).Enabled = True
                    cmbBodiceLength.Enabled = True
                    udtStyle.NeckFinish = 3
                    udtStyleText.NeckFinish = "Binding"

                Case "Surcote 1"
                    ' Surcote 1 calls none of the group helpers, so all closure, neckline and neck
                    ' finish buttons stay as they were before the call.
                    txtSleeveLength.Enabled = True
                    txtSleeveHemCir.Enabled = True
                    txtTrainLength.Enabled = True
                    cmbFlare.Enabled = True
                    cmbBodiceLength.Enabled = True
                    cmbChestEase.Enabled = True
                    cmbArmhole.Enabled = True
                    cmbBNeckDepth.Enabled = True
                    cmbNeckWidth.Enabled = True
                    udtStyle.ArmholeType = 7
                    udtStyle.SleeveStyle = 22
                    udtStyleText.SleeveStyle = "Dolman"

                Case "Surcote 2"
                    EnableHistoricBackClosures(False)
                    EnableHistoricFrontClosures(True)
                    EnableHistoricNeckFinishes(True)
                    EnableHistoricNecklines(True)
                    udtStyle.ArmholeType = 7
                    udtStyle.SleeveStyle = 22
                    udtStyleText.SleeveStyle = "Dolman"
                    cmbFlare.Enabled = True
                    txtSleeveHemCir.Enabled = True
                    txtSleeveLength.Enabled = True
                    cmbBodiceLength.Enabled = True
                    cmbChestEase.Enabled = True
                    cmbArmhole.Enabled = True
                    cmbFNeckDepth.Enabled = True
                    cmbBNeckDepth.Enabled = True
                    cmbNeckWidth.Enabled = True

                Case "Pellison 1"
                    EnableHistoricBackClosures(True)
                    EnableHistoricFrontClosures(True)
                    EnableHistoricNeckFinishes(True)
                    EnableHistoricNecklines(True)
                    udtStyle.WaistFit = 1
                    udtStyleText.WaistFit = "Fitted"
                    cmbBodiceLength.Enabled = True
                    cmbWaistEase.Enabled = True
                    txtSleeveHemCir.Enabled = True
                    txtSleeveLength.Enabled = True
                    cmbFlare.Enabled = True
                    cmbChestEase.Enabled = True
                    cmbArmhole.Enabled = True
                    cmbFNeckDepth.Enabled = True
                    cmbBNeckDepth.Enabled = True
                    cmbNeckWidth.Enabled = True
                    udtStyle.ArmholeType = 7
                    udtStyle.SleeveStyle = 22
                    udtStyleText.SleeveStyle = "Dalmatic"

                Case "Pellison 2"
                    EnableHistoricBackClosures(True)
                    EnableHistoricFrontClosures(True)
                    EnableHistoricNeckFinishes(True)
                    EnableHistoricNecklines(True)
                    ' Pellison 2 is the only case in this procedure that turns the hem sweep
                    ' helper off while turning the sleeve seam buttons on.
                    EnableHistoricHemSweep(False)
                    EnableHistoricSleeveSeams(True)
                    LoadHistoricSleevesListBox()
                    udtStyle.SleeveSeam = 7
                    udtStyleText.SleeveSeam = "Cut On"
                    SleeveSeamBtns(udtStyle.SleeveSeam).Checked = True
                    bEnableSleeves = True

                    txtSleeveLength.Enabled = True
                    txtSleeveHemCir.Enabled = True
                    cmbFlare.Enabled = True
                    cmbBodiceLength.Enabled = True
                    cmbChestEase.Enabled = True
                    cmbWaistEase.Enabled = True
                    cmbArmhole.Enabled = True
                    cmbFNeckDepth.Enabled = True
                    cmbBNeckDepth.Enabled = True
                    cmbNeckWidth.Enabled = True
                    udtStyle.WaistFit = 1
                    udtStyleText.WaistFit = "Fitted"
                    ' The sleeve text "Houppelande" is stored alongside SleeveStyle 22 here. In
                    ' 15th Houppelande the same text goes with SleeveStyle 4.
                    udtStyleText.SleeveStyle = "Houppelande"
                    udtStyle.ArmholeType = 7
                    udtStyle.SleeveStyle = 22
            End Select

            ' This runs after every case, including an unmatched style, and VB's And evaluates
            ' both comparisons. When the stored sleeve style is 22 and no front closure code is
            ' set, front neckline button 5 is disabled. A neckline already at 5 is then moved to
            ' code 1 with the text "Round" and button 1 checked, so the stored code never points
            ' at the disabled button. For example, Egyptian Sheath stores SleeveStyle 22 and
            ' leaves UClosure alone. If UClosure was 0 and FNeckline 5 on entry, the neckline ends
            ' as 1, while with UClosure 3 nothing changes.
            If udtStyle.SleeveStyle = 22 And udtStyle.UClosure = 0 Then
                FNeckBtns(5).Enabled = False
                If udtStyle.FNeckline = 5 Then
                    udtStyle.FNeckline = 1
                    udtStyleText.FNeckline = "Round"
                    FNeckBtns(udtStyle.FNeckline).Checked = True
                End If
            End If

            ' This runs after the case and the guard, so front neckline button 37 ends disabled
            ' for every style this procedure handles, and no case here can leave it enabled.
            FNeckBtns(37).Enabled = False

            'Enable style lists
            lstSleeveStyles.Enabled = bEnableSleeves
            ' The list controls get their Enabled state from the flags on every call. A list left
            ' enabled by an earlier style is therefore switched off again when the current case
            ' does not set its flag.
            lstSleeveCuffStyles.Enabled = bEnableCuffs
            lstCollarStyles.Enabled = bEnableCollars

        Catch ex As Exception
            ' The procedure's own name is read by reflection, so GeneralError is told where the
            ' failure happened. Nothing is rethrown, so the caller cannot tell that the setup
            ' stopped partway.
            Dim strProcedure As String = System.Reflection.MethodBase.GetCurrentMethod.Name
            GeneralError(strProcedure, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Handles the 16th- to 19th-century gowns, the cloak and surcotes 3 and 4. It follows the same
    ''' pattern as EnableHistoricPMB01Controls. This procedure has no collar flag and no button 37
    ''' step, and it sets only the sleeve and cuff lists' Enabled state at the end.
    ''' </summary>
    Friend Sub EnableHistoricPMB02Controls()

        ' Both flags start as False, so only cases that set them enable the sleeve or cuff list.
        ' 16th Late Gown selects a cuff item without setting bEnableCuffs, so that list ends
        ' disabled with its item selected.
        Dim bEnableSleeves As Boolean
        Dim bEnableCuffs As Boolean

        ' This line sits outside Try, so an exception here reaches the caller instead of
        ' GeneralError. No case in this procedure turns the sloper tab back off.
        tbSloper.Enabled = True

        'Set up design options
        Try
            Select Case udtStyleText.UStyle
                Case "16th Early Gown"
                    ' 16th Early Gown turns on hem sweep and both closure groups but calls no
                    ' neckline or neck finish helper. The neck finish and front neckline defaults
                    ' below are checked on buttons whose Enabled state comes from earlier calls.
                    EnableHistoricHemSweep(True)
                    EnableHistoricBackClosures(True)
                    EnableHistoricFrontClosures(True)
                    AllFormSettings.EnableArmShape(True)

                    udtStyle.NeckFinish = 1
                    udtStyleText.NeckFinish = "Neck Facing"
                    NeckFinishBtns(udtStyle.NeckFinish).Checked = True
                    udtStyle.FNeckline = 6
                    udtStyleText.FNeckline = "Square"
                    FNeckBtns(udtStyle.FNeckline).Checked = True
                    ' The back neckline code is stored with its text, but no button array is
                    ' touched for it. Only front necklines have a button checked in this
                    ' procedure.
                    udtStyle.BNeckline = 6
                    udtStyleText.BNeckline = "Square"
                    udtStyle.FDarts = 1
                    udtStyleText.FDarts = "Side"
                    udtStyle.SleeveStyle = 9
                    udtStyleText.SleeveStyle = "Dalmatic"
                    cmbShoulderHeight.Enabled = True
                    cmbShoulderLength.Enabled = True
                    cmbShoulderPoint.Enabled = True
                    cmbBodiceLength.Enabled = True
                    txtTrainLength.Enabled = True
                    cmbFlare.Enabled = True
                    cmbSleeveCapHeight.Enabled = True
                    txtSleeveHemCir.Enabled = True
                    cmbSleeveElbowDepth.Enabled = True
                    cmbSleeveElbowCir.Enabled = True
                    txtSleeveLength.Enabled = True
                    cmbChestEase.Enabled = True
                    cmbArmhole.Enabled = True
                    cmbFNeckDepth.Enabled = True
                    cmbBNeckDepth.Enabled = True
                    cmbNeckWidth.Enabled = True

                Case "16th Empire Gown"
                    EnableHistoricHemSweep(False)
                    ' The sleeve list is loaded and bEnableSleeves is set, so lstSleeveStyles ends
                    ' enabled. The cuff list is neither loaded nor enabled for this style.
                    LoadHistoricSleevesListBox()
                    AllFormSettings.EnableArmShape(True)
                    BClosureBtns(1).Enabled = True
                    BClosureBtns(16).Enabled = True
                    cmbShoulderHeight.Enabled = True
                    cmbShoulderLength.Enabled = True
                    cmbShoulderPoint.Enabled = True
                    ' The bodice length code 3 is stored with the text "Empire", and cmbRaiseWaist
                    ' is enabled alongside it. Other waist and bodice controls keep their prior
                    ' state.
                    udtStyle.ULength = 3
                    udtStyleText.ULength = "Empire"

                    bEnableSleeves = True

                    cmbRaiseWaist.Enabled = True
                    cmbChestEase.Enabled = True
                    cmbArmhole.Enabled = True
                    cmbNeckWidth.Enabled = True
                    txtTrainLength.Enabled = True
                    txtSleeveHemCir.Enabled = True
                    txtSleeveLength.Enabled = True
                    cmbSleeveElbowDepth.Enabled = True
                    cmbSkirtLength.Enabled = True
                    cmbFUDartLength.Enabled = True
                    cmbDartPtVert.Enabled = True
                    cmbDartPtHorz.Enabled = True

                Case "16th Mid Gown"
                    BClosureBtns(16).Enabled = True
                    BClosureBtns(1).Enabled = True
                    udtStyle.FNeckline = 6
                    udtStyleText.FNeckline = "Square"
                    FNeckBtns(udtStyle.FNeckline).Checked = True
                    udtStyle.BNeckline = 6
                    udtStyleText.BNeckline = "Square"
                    txtTrainLength.Enabled = True
                    cmbFlare.Enabled = True
                    cmbSleeveCapHeight.Enabled = True
                    txtSleeveHemCir.Enabled = True
                    cmbSleeveElbowDepth.Enabled = True
                    cmbSleeveElbowCir.Enabled = True
                    cmbSkirtLength.Enabled = True
                    cmbShoulderHeight.Enabled = True
                    cmbShoulderLength.Enabled = True
                    cmbShoulderPoint.Enabled = True
                    cmbChestEase.Enabled = True
                    cmbArmhole.Enabled = True
                    cmbFNeckDepth.Enabled = True
                    cmbBNeckDepth.Enabled = True
                    cmbNeckWidth.Enabled = True
                    ' The front dart code 9 and the front waist style code 3 are stored with
                    ' matching text. The back dart code 0 is written without text, so
                    ' udtStyleText.BDarts keeps the previous style's wording.
                    udtStyle.FDarts = 9
                    udtStyleText.FDarts = "Armscye Princess"
                    udtStyle.BDarts = 0
                    udtStyle.SleeveStyle = 9
                    udtStyleText.SleeveStyle = "Houppelande"
                    udtStyle.SleeveSeam = 8
                    udtStyleText.SleeveSeam = "Sewn On"
                    udtStyle.FWaistStyle = 3
                    udtStyleText.FWaistStyle = "Pointed Down"
                    udtStyle.NumFTorsoDarts = 1
                    udtStyle.NumBTorsoDarts = 1
                    cmbFUDartLength.Enabled = True
                    cmbFLDartLength.Enabled = True
                    cmbDartPtVert.Enabled = True
                    cmbDartPtHorz.Enabled = True

                Case "16th Late Gown"
                    BClosureBtns(1).Enabled = True
                    BClosureBtns(16).Enabled = True
                    udtStyle.FNeckline = 6
                    udtStyleText.FNeckline = "Square Neck"
                    FNeckBtns(udtStyle.FNeckline).Checked = True
                    udtStyle.BNeckline = 6
                    udtStyleText.BNeckline = "Square Neck"
                    udtStyle.FWaistStyle = 3
                    udtStyleText.FWaistStyle = "Pointed Down"
                    udtStyle.FDarts = 8
                    udtStyleText.FDarts = "Shoulder Princess"
                    udtStyle.BDarts = 6
                    udtStyleText.BDarts = "Armscye Princess"
                    udtStyle.SleeveSeam = 1
                    udtStyleText.SleeveSeam = "Tapered"
                    udtStyle.SleeveHemShape = 1
                    udtStyleText.SleeveHemShape = "Straight"

                    txtTrainLength.Enabled = True
                    cmbCollar.Enabled = True
                    cmbSleeveCapHeight.Enabled = True
                    txtSleeveLength.Enabled = True
                    txtSleeveHemCir.Enabled = True
                    cmbSleeveCuffWidth.Enabled = True
                    cmbSkirtLength.Enabled = True
                    cmbSleeveCuffWidth.Enabled = True
                    txtSleeveLength.Enabled = True
                    cmbChestEase.Enabled = True
                    cmbArmhole.Enabled = True
                    cmbFNeckDepth.Enabled = True
                    cmbBNeckDepth.Enabled = True
                    cmbNeckWidth.Enabled = True
                    udtStyle.NumFTorsoDarts = 1
                    udtStyle.NumBTorsoDarts = 1
                    ' Only the sleeve text is written here, with no SleeveStyle code, so
                    ' udtStyle.SleeveStyle keeps the code stored before the call and the guard
                    ' below can still see it.
                    udtStyleText.SleeveStyle = "Set In"
                    txtSleeveHemCir.Enabled = True
                    ' The cuff list is pointed at "Ruffle" by its text. Because this case never
                    ' sets bEnableCuffs, the list ends disabled with that item selected.
                    udtStyle.SleeveCuff = 16
                    udtStyleText.SleeveCuff = "Ruffle"
                    lstSleeveCuffStyles.SelectedItem = udtStyleText.SleeveCuff
                    cmbFUDartLength.Enabled = True
                    cmbFLDartLength.Enabled = True
                    cmbBUDartLength.Enabled = True
                    cmbBLDartLength.Enabled = True
                    cmbDartPtVert.Enabled = True
                    cmbDartPtHorz.Enabled = True

                Case "17th Early Gown 1"
                    AllFormSettings.EnableArmShape(True)
                    BClosureBtns(1).Enabled = True
                    BClosureBtns(16).Enabled = True

                    udtStyle.FDarts = 8
                    udtStyleText.FDarts = "Shoulder Princess"
                    udtStyle.BDarts = 6
                    udtStyleText.BDarts = "Armscye Princess"
                    udtStyle.SleeveStyle = 8
                    udtStyleText.SleeveStyle = "Puff"
                    udtStyle.SleeveCuff = 11
                    udtStyleText.SleeveCuff = "Stand out"
                    udtStyle.SleeveSeam = 3
                    udtStyleText.SleeveSeam = "Curved"

                    txtTrainLength.Enabled = True
                    cmbCollar.Enabled = True
                    cmbSkirtLength.Enabled = True
                    txtSleeveHemCir.Enabled = True
                    txtSleeveLength.Enabled = True
                    ' Bodice length is turned off explicitly here and in 17th Mid Gown, the only
                    ' two cases in this procedure that do so. Every other case only enables it or
                    ' leaves it alone.
                    cmbBodiceLength.Enabled = False
                    cmbChestEase.Enabled = True
                    cmbArmhole.Enabled = True
                    cmbFNeckDepth.Enabled = True
                    cmbBNeckDepth.Enabled = True
                    cmbNeckWidth.Enabled = True
                    ' Both torso dart counts are set to 0 here while all six dart combos are
                    ' enabled. The other 17th-century cases set both counts to 1.
                    udtStyle.NumFTorsoDarts = 0
                    udtStyle.NumBTorsoDarts = 0
                    cmbFUDartLength.Enabled = True
                    cmbFLDartLength.Enabled = True
                    cmbBUDartLength.Enabled = True
                    cmbBLDartLength.Enabled = True
                    cmbDartPtVert.Enabled = True
                    cmbDartPtHorz.Enabled = True

                Case "17th Early Gown 2"
                    ' 17th Early Gown 2 loads the cuff list and sets its flag but touches no
                    ' closure buttons and stores no neckline.
                    LoadHistoricSleeveCuffsListBox()
                    'Set default settings for general style

                    udtStyle.SleeveStyle = 8
                    udtStyleText.SleeveStyle = "Puff"
                    udtStyle.SleeveSeam = 1
                    udtStyleText.SleeveSeam = "Tapered"

                    udtStyle.FDarts = 9
                    udtStyleText.FDarts = "Armscye Princess"
                    udtStyle.NumFTorsoDarts = 1
                    udtStyle.NumBTorsoDarts = 1

                    bEnableCuffs = True

                    cmbFlare.Enabled = True
                    cmbCollar.Enabled = True
                    txtSleeveLength.Enabled = True
                    txtSleeveHemCir.Enabled = True
                    cmbBodiceLength.Enabled = True
                    cmbSkirtLength.Enabled = True
                    txtTrainLength.Enabled = True
                    cmbChestEase.Enabled = True
                    cmbArmhole.Enabled = True
                    cmbFNeckDepth.Enabled = True
                    cmbBNeckDepth.Enabled = True
                    cmbNeckWidth.Enabled = True
                    cmbFUDartLength.Enabled = True
                    cmbFLDartLength.Enabled = True
                    cmbBUDartLength.Enabled = True
                    cmbBLDartLength.Enabled = True
                    cmbDartPtVert.Enabled = True
                    cmbDartPtHorz.Enabled = True

                Case "17th Mid Gown"
                    LoadHistoricSleeveCuffsListBox()
                    BClosureBtns(1).Enabled = True
                    BClosureBtns(16).Enabled = True
                    bEnableCuffs = True

                    cmbBodiceLength.Enabled = False
                    cmbSkirtLength.Enabled = True
                    txtSleeveLength.Enabled = True
                    cmbSleeveGathers.Enabled = True
                    cmbSleeveCuffLength.Enabled = True
                    cmbSleeveCuffWidth.Enabled = True
                    txtTrainLength.Enabled = True
                    cmbChestEase.Enabled = True
                    cmbArmhole.Enabled = True
                    cmbFNeckDepth.Enabled = True
                    cmbBNeckDepth.Enabled = True
                    cmbNeckWidth.Enabled = True
                    ' The front neckline code 2 is stored before it is used as the button index.
                    ' The back neckline code 2 gets text only.
                    udtStyle.FNeckline = 2
                    udtStyleText.FNeckline = "Scoop Neck"
                    FNeckBtns(udtStyle.FNeckline).Checked = True
                    udtStyle.BNeckline = 2
                    udtStyleText.BNeckline = "Scoop Neck"
                    udtStyle.SleeveSeam = 2
                    udtStyleText.SleeveSeam = "Straight"
                    udtStyle.SleeveStyle = 8
                    udtStyleText.SleeveStyle = "Puff"
                    udtStyle.SleeveHemShape = 3
                    udtStyleText.SleeveHemShape = "Gathered"
                    udtStyle.FDarts = 9
                    udtStyleText.FDarts = "Armscye Princess"
                    udtStyle.FWaistStyle = 3
                    udtStyleText.FWaistStyle = "Pointed Down"
                    udtStyle.NumFTorsoDarts = 1
                    udtStyle.NumBTorsoDarts = 1
                    cmbFUDartLength.Enabled = True
                    cmbFLDartLength.Enabled = True
                    cmbBUDartLength.Enabled = True
                    cmbBLDartLength.Enabled = True
                    cmbDartPtVert.Enabled = True
                    cmbDartPtHorz.Enabled = True

                Case "17th Mantua"
                    AllFormSettings.EnableArmShape(True)
                    LoadHistoricSleeveCuffsListBox()
                    ' Each closure code is stored before it indexes its button array. Storing
                    ' UClosure 3 also means the sleeve-22 guard below cannot fire for this style.
                    udtStyle.UClosure = 3
                    udtStyleText.UClosure = "Front Zipper"
                    UClosureBtns(udtStyle.UClosure).Checked = True
                    udtStyle.BClosure = 1
                    udtStyleText.BClosure = "Back Zipper"
                    BClosureBtns(udtStyle.BClosure).Checked = True
                    udtStyle.SleeveCuff = 3
                    udtStyleText.SleeveCuff = "Band Cuff"
                    ' Unlike 16th Late Gown, this case sets bEnableCuffs, so the cuff list is both
                    ' enabled and selected on "Band Cuff".
                    lstSleeveCuffStyles.SelectedItem = udtStyleText.SleeveCuff

                    bEnableCuffs = True

                    cmbBodiceLength.Enabled = True
                    txtSleeveLength.Enabled = True
                    cmbSleeveCuffLength.Enabled = True
                    cmbSleeveCuffWidth.Enabled = True
                    cmbSleeveGathers.Enabled = True
                    txtTrainLength.Enabled = True
                    cmbCfWaistDepth.Enabled = True
                    cmbChestEase.Enabled = True
                    cmbArmhole.Enabled = True
                    cmbFNeckDepth.Enabled = True
                    cmbBNeckDepth.Enabled = True
                    cmbNeckWidth.Enabled = True
                    ' PleatWidth is written through the modStructures qualifier here and in 18th
                    ' Early Gown, 18th Late Gown and Surcote 3. These are settings values stored
                    ' alongside the style defaults.
                    modStructures.udtSetting.PleatWidth = 2
                    udtStyle.NumFTorsoDarts = 1
                    udtStyle.NumBTorsoDarts = 1

                Case "18th Early Gown"
                    AllFormSettings.EnableArmShape(True)
                    LoadHistoricSleeveCuffsListBox()
                    ' The front closure code 15 is stored and checked, and BClosure 0 with "No
                    ' Closure" is checked on back button 0. A non-zero UClosure rules out the
                    ' neckline guard below.
                    udtStyle.UClosure = 15
                    udtStyleText.UClosure = "Front Opening"
                    UClosureBtns(udtStyle.UClosure).Checked = True
                    udtStyle.BClosure = 0
                    udtStyleText.BClosure = "No Closure"
                    BClosureBtns(udtStyle.BClosure).Checked = True
                    udtStyle.WaistFit = 2
                    udtStyleText.WaistFit = "Unfitted"

                    bEnableCuffs = True

                    cmbSleeveCuffLength.Enabled = True
                    cmbSleeveCuffWidth.Enabled = True
                    cmbSleeveGathers.Enabled = True
                    txtSleeveLength.Enabled = True
                    txtTrainLength.Enabled = True
                    cmbBodiceLength.Enabled = True
                    cmbChestEase.Enabled = True
                    cmbArmhole.Enabled = True
                    cmbFNeckDepth.Enabled = True
                    cmbBNeckDepth.Enabled = True
                    cmbNeckWidth.Enabled = True
                    ' The sleeve seam code 2 is stored without text or a button check, so
                    ' udtStyleText.SleeveSeam keeps its previous wording.
                    udtStyle.SleeveSeam = 2
                    modStructures.udtSetting.PleatWidth = 2
                    udtStyle.BNeckline = 6
                    udtStyleText.BNeckline = "Square"

                Case "18th Late Gown"
                    AllFormSettings.EnableArmShape(True)
                    LoadHistoricSleeveCuffsListBox()
                    udtStyle.FNeckline = 6
                    udtStyleText.FNeckline = "Square"
                    FNeckBtns(udtStyle.FNeckline).Checked = True
                    udtStyle.BNeckline = 6
                    udtStyleText.BNeckline = "Square"
                    udtStyle.UClosure = 15
                    udtStyleText.UClosure = "Front Opening"
                    UClosureBtns(udtStyle.UClosure).Checked = True
                    udtStyle.BClosure = 0
                    udtStyleText.BClosure = "No Closure"
                    BClosureBtns(udtStyle.BClosure).Checked = True
                    udtStyle.WaistFit = 1
                    udtStyleText.WaistFit = "Fitted"

                    bEnableCuffs = True

                    txtSleeveHemCir.Enabled = True
                    txtSleeveLength.Enabled = True
                    cmbSleeveCuffLength.Enabled = True
                    cmbSleeveCuffWidth.Enabled = True
                    cmbSleeveCapHeight.Enabled = True
                    txtTrainLength.Enabled = True
                    cmbBodiceLength.Enabled = True
                    cmbChestEase.Enabled = True
                    cmbArmhole.Enabled = True
                    cmbFNeckDepth.Enabled = True
                    cmbBNeckDepth.Enabled = True
                    cmbNeckWidth.Enabled = True
                    modStructures.udtSetting.PleatWidth = 2

                Case "18th Chemise Reine"
                    ' 18th Chemise Reine enables just these two controls and stores no defaults,
                    ' so all other controls and codes stay as they were.
                    txtTrainLength.Enabled = True
                    cmbBodiceLength.Enabled = True

                Case "19th Early Gown"
                    ' The sleeve and cuff lists are both loaded and both flags set, so this is the
                    ' only case in this procedure that ends with both lists enabled.
                    LoadHistoricSleevesListBox()
                    LoadHistoricSleeveCuffsListBox()
                    bEnableSleeves = True
                    bEnableCuffs = True
                    udtStyle.FNeckline = 6
                    udtStyleText.FNeckline = "Square Neck"
                    FNeckBtns(udtStyle.FNeckline).Checked = True
                    udtStyle.BNeckline = 6
                    udtStyleText.BNeckline = "Square Neck"
                    ' A collar code and its text are stored, but this procedure does not change
                    ' lstCollarStyles, so the collar list keeps whatever state it had.
                    udtStyle.CollarStyle = 12
                    udtStyleText.CollarStyle = "Ruffle"

                    bEnableCuffs = True

                    cmbSkirtLength.Enabled = True
                    cmbCollar.Enabled = True
                    cmbCollar.Enabled = True
                    txtSleeveLength.Enabled = True
                    cmbSleeveCuffLength.Enabled = True
                    cmbSleeveCuffWidth.Enabled = True
                    cmbSleeveGathers.Enabled = True
                    cmbBodiceGathers.Enabled = True
                    cmbSkirtGathers.Enabled = True
                    cmbRaiseWaist.Enabled = True
                    txtTrainLength.Enabled = True
                    cmbChestEase.Enabled = True
                    cmbArmhole.Enabled = True
                    cmbFNeckDepth.Enabled = True
                    cmbBNeckDepth.Enabled = True
                    cmbNeckWidth.Enabled = True
                    cmbBUDartLength.Enabled = True
                    cmbBLDartLength.Enabled = True

                Case "19th Mid Gown 1"
                    LoadHistoricSleeveCuffsListBox()
                    ' The collar helper is called in the three 19th-century gown cases. Back
                    ' closure buttons 3 and 1 are enabled directly, without a back closure helper
                    ' call.
                    EnableHistoricCollars(True)
                    AllFormSettings.EnableArmShape(True)

                    BClosureBtns(3).Enabled = True
                    BClosureBtns(1).Enabled = True
                    udtStyle.NeckFinish = 1
                    udtStyleText.NeckFinish = "Facing"
                    ' Here the neck finish button is checked with the literal index 1 rather than
                    ' through udtStyle.NeckFinish. The two must be changed together to stay in
                    ' step.
                    NeckFinishBtns(1).Checked = True
                    udtStyle.SleeveStyle = 18
                    udtStyleText.SleeveStyle = "Gigot"
                    udtStyle.NumFTorsoDarts = 1
                    udtStyle.NumBTorsoDarts = 1

                    bEnableCuffs = True

                    cmbCollar.Enabled = True
                    txtSleeveLength.Enabled = True
                    txtSleeveHemCir.Enabled = True
                    cmbSkirtLength.Enabled = True
                    cmbSkirtGathers.Enabled = True
                    txtSleeveHemCir.Enabled = True
                    cmbSleeveCuffLength.Enabled = True
                    cmbSleeveCuffWidth.Enabled = True
                    cmbChestEase.Enabled = True
                    cmbWaistEase.Enabled = True
                    cmbArmhole.Enabled = True
                    cmbFNeckDepth.Enabled = True
                    cmbBNeckDepth.Enabled = True
                    cmbNeckWidth.Enabled = True
                    cmbFUDartLength.Enabled = True
                    cmbFLDartLength.Enabled = True
                    cmbBUDartLength.Enabled = True
                    cmbBLDartLength.Enabled = True
                    cmbDartPtVert.Enabled = True
                    cmbDartPtHorz.Enabled = True

                Case "19th Mid Gown 2"
                    LoadHistoricSleeveCuffsListBox()
                    EnableHistoricCollars(True)

                    BClosureBtns(3).Enabled = True
                    BClosureBtns(1).Enabled = True
                    ' The front and back waist style codes are set to 3 without text, so
                    ' udtStyleText keeps the waist style wording from earlier calls.
                    udtStyle.FWaistStyle = 3
                    udtStyle.BWaistStyle = 3
                    udtStyle.NumFTorsoDarts = 1
                    udtStyle.NumBTorsoDarts = 1
                    udtStyle.NeckFinish = 1
                    udtStyleText.NeckFinish = "Facing"
                    NeckFinishBtns(1).Checked = True

                    bEnableCuffs = True

                    cmbCollar.Enabled = True
                    txtSleeveLength.Enabled = True
                    txtSleeveHemCir.Enabled = True
                    cmbSleeveCuffLength.Enabled = True
                    cmbSleeveCuffWidth.Enabled = True
                    cmbSkirtGathers.Enabled = True
                    cmbSleeveCapHeight.Enabled = True
                    cmbSkirtLength.Enabled = True
                    cmbChestEase.Enabled = True
                    cmbWaistEase.Enabled = True
                    cmbArmhole.Enabled = True
                    cmbFNeckDepth.Enabled = True
                    cmbBNeckDepth.Enabled = True
                    cmbNeckWidth.Enabled = True
                    cmbFUDartLength.Enabled = True
                    cmbFLDartLength.Enabled = True
                    cmbBUDartLength.Enabled = True
                    cmbBLDartLength.Enabled = True
                    cmbDartPtVert.Enabled = True
                    cmbDartPtHorz.Enabled = True

                Case "19th Late Gown"
                    LoadHistoricSleeveCuffsListBox()
                    EnableHistoricCollars(True)
                    AllFormSettings.EnableArmShape(True)

                    ' The front closure code 1 is stored and button 1 checked by literal index.
                    ' Because UClosure is non-zero, the guard below cannot fire.
                    udtStyle.UClosure = 1
                    udtStyleText.UClosure = "Front Buttons"
                    UClosureBtns(1).Checked = True
                    udtStyle.HemlineTreatment = 1
                    udtStyleText.HemlineTreatment = "Ruffles"
                    ' The upper front dart length and shoulder dart position in udtSetting are
                    ' zeroed for this style, while the dart combos are still enabled so the user
                    ' can set them again.
                    udtSetting.UFDartLength = 0
                    udtSetting.ShoulderDartPos = 0
                    udtStyle.NumFTorsoDarts = 1
                    udtStyle.NumBTorsoDarts = 1

                    bEnableCuffs = True

                    cmbSleeveCapHeight.Enabled = True
                    cmbSleeveElbowDepth.Enabled = True
                    txtSleeveLength.Enabled = True
                    txtSleeveHemCir.Enabled = True
                    cmbCollar.Enabled = True
                    cmbFlare.Enabled = True
                    txtTrainLength.Enabled = True
                    cmbSkirtLength.Enabled = True
                    cmbChestEase.Enabled = True
                    cmbWaistEase.Enabled = True
                    cmbArmhole.Enabled = True
                    cmbFNeckDepth.Enabled = True
                    cmbBNeckDepth.Enabled = True
                    cmbNeckWidth.Enabled = True
                    cmbFUDartLength.Enabled = True
                    cmbFLDartLength.Enabled = True
                    cmbBUDartLength.Enabled = True
                    cmbBLDartLength.Enabled = True
                    cmbDartPtVert.Enabled = True
                    cmbDartPtHorz.Enabled = True

                Case "Cloak"
                    ' Cloak enables only the three neck combos and stores no defaults.
                    cmbFNeckDepth.Enabled = True
                    cmbBNeckDepth.Enabled = True
                    cmbNeckWidth.Enabled = True

                Case "Surcote 3"
                    AllFormSettings.EnableArmShape(True)
                    ' Surcote 3 and Surcote 4 are the same except for PleatWidth, which only
                    ' Surcote 3 sets, to 1. Surcote 4 leaves PleatWidth at whatever it was before
                    ' the call.
                    udtStyle.UClosure = 15
                    udtStyleText.UClosure = "Front Opening"
                    UClosureBtns(udtStyle.UClosure).Checked = True
                    udtStyle.WaistFit = 2
                    udtStyleText.WaistFit = "Unfitted"

                    modStructures.udtSetting.PleatWidth = 1
                    cmbFlare.Enabled = True
                    cmbFlare.Enabled = True
                    cmbCollar.Enabled = True

                    txtSleeveLength.Enabled = True
                    txtSleeveHemCir.Enabled = True
                    cmbBodiceLength.Enabled = True

                    cmbChestEase.Enabled = True
                    cmbArmhole.Enabled = True
                    cmbFNeckDepth.Enabled = True
                    cmbBNeckDepth.Enabled = True
                    cmbNeckWidth.Enabled = True

                Case "Surcote 4"
                    AllFormSettings.EnableArmShape(True)
                    udtStyle.UClosure = 15
                    udtStyleText.UClosure = "Front Opening"
                    UClosureBtns(udtStyle.UClosure).Checked = True
                    udtStyle.WaistFit = 2
                    udtStyleText.WaistFit = "Unfitted"

                    cmbFlare.Enabled = True
                    cmbFlare.Enabled = True
                    cmbCollar.Enabled = True
                    txtSleeveLength.Enabled = True
                    txtSleeveHemCir.Enabled = True
                    cmbBodiceLength.Enabled = True
                    cmbChestEase.Enabled = True
                    cmbArmhole.Enabled = True
                    cmbFNeckDepth.Enabled = True
                    cmbBNeckDepth.Enabled = True
                    cmbNeckWidth.Enabled = True
            End Select

            ' This is the same guard as in EnableHistoricPMB01Controls. No case in this procedure
            ' stores SleeveStyle 22, so the guard fires only when 22 was already stored before the
            ' call and UClosure is 0. Cases that store UClosure 15, 3 or 1 rule it out.
            If udtStyle.SleeveStyle = 22 And udtStyle.UClosure = 0 Then
                FNeckBtns(5).Enabled = False
                If udtStyle.FNeckline = 5 Then
                    udtStyle.FNeckline = 1
                    udtStyleText.FNeckline = "Round"
                    FNeckBtns(udtStyle.FNeckline).Checked = True
                End If
            End If

            'Enable style lists
            lstSleeveStyles.Enabled = bEnableSleeves
            ' No collar list step follows here, so lstCollarStyles is left exactly as the caller
            ' had it.
            lstSleeveCuffStyles.Enabled = bEnableCuffs

        Catch ex As Exception
            ' The method name from reflection identifies this procedure to GeneralError. Changes
            ' made before the exception remain in place.
            Dim strProcedure As String = System.Reflection.MethodBase.GetCurrentMethod.Name
            GeneralError(strProcedure, ex)
        End Try

    End Sub

    ''' <summary>
    ''' Handles chemises, shifts, partlets, corsets, farthingales, hoops, bustles, drawers,
    ''' stomachers and pads. Before the Try, it turns on the sloper tab and resets the length label
    ''' to "Skirt Length:". The matching case then enables controls and stores defaults, the
    ''' sleeve-22 guard runs, and the sleeve and cuff lists are set from their flags. The collar
    ''' list is given a selected item rather than an Enabled state.
    ''' </summary>
    Friend Sub EnableHistoricPMB03Controls()

        Dim bEnableSleeves As Boolean
        Dim bEnableCuffs As Boolean

        ' This line and the label reset after it sit outside Try, so an exception in them reaches
        ' the caller. Several cases below turn the sloper tab off again.
        tbSloper.Enabled = True

        'Set length title to default
        frmHistoric.lblLength.Text = "Skirt Length:"

        ' The label is reset before every case, so the Pants Length text that Drawers and
        ' Combination set does not stay on the form for later styles.
        Try

            Select Case udtStyleText.UStyle
                Case "Classic Chemise"
                    LoadHistoricSleevesListBox()
                    LoadHistoricSleeveCuffsListBox()
                    EnableHistoricNecklines(True)
                    EnableHistoricNeckFinishes(True)
                    EnableHistoricFrontClosures(True)
                    EnableHistoricBackClosures(True)
                    EnableHistoricHemSweep(True)
                    ' ArmholeType 7 is stored without a SleeveStyle code, so whether the guard
                    ' below fires for Classic Chemise depends on the sleeve code stored before the
                    ' call.
                    udtStyle.ArmholeType = 7
                    udtStyle.SleeveHemShape = 3
                    udtStyleText.SleeveHemShape = "Gathered"
                    udtStyle.WaistFit = 2
                    udtStyleText.WaistFit = "Unfitted"

                    bEnableSleeves = True
                    bEnableCuffs = True

                    cmbFlare.Enabled = True
                    txtSleeveLength.Enabled = True
                    cmbBodiceLength.Enabled = True
                    cmbChestEase.Enabled = True
                    cmbFNeckDepth.Enabled = True
                    cmbBNeckDepth.Enabled = True
                    cmbNeckWidth.Enabled = True

                Case "Dolman Chemise"
                    LoadHistoricSleeveCuffsListBox()
                    EnableHistoricNecklines(True)
                    EnableHistoricNeckFinishes(True)
                    EnableHistoricFrontClosures(True)
                    EnableHistoricBackClosures(True)
                    EnableHistoricHemSweep(True)
                    udtStyle.ArmholeType = 7
                    ' Dolman Chemise and Yoked Chemise store SleeveStyle 22 but no front closure
                    ' code. The guard below therefore fires only if UClosure was 0 before the
                    ' call.
                    udtStyle.SleeveStyle = 22
                    udtStyleText.SleeveStyle = "Dolman"

                    udtStyle.WaistFit = 2
                    udtStyleText.WaistFit = "Unfitted"

                    ' Waist and hip ease are switched off explicitly for this style, so an enabled
                    ' state left by a fitted style does not carry over.
                    cmbWaistEase.Enabled = False
                    cmbHipEase.Enabled = False

                    bEnableCuffs = True

                    cmbFlare.Enabled = True
                    txtSleeveHemCir.Enabled = True
                    txtSleeveLength.Enabled = True
                    cmbBodiceLength.Enabled = True
                    cmbChestEase.Enabled = True
                    cmbArmhole.Enabled = True
                    cmbFNeckDepth.Enabled = True
                    cmbBNeckDepth.Enabled = True
                    cmbNeckWidth.Enabled = True

                Case "Yoked Chemise"
                    LoadHistoricSleeveCuffsListBox()
                    EnableHistoricHemSweep(True)
                    ' Both closure groups are switched off as a whole and no single button is
                    ' re-enabled, unlike the partlets and the chemisette below.
                    EnableHistoricFrontClosures(False)
                    EnableHistoricBackClosures(False)

                    udtStyle.ArmholeType = 7
                    udtStyle.SleeveStyle = 22
                    udtStyleText.SleeveStyle = "Dolman"

                    bEnableCuffs = True

                    cmbFlare.Enabled = True
                    cmbSleeveCuffLength.Enabled = True
                    cmbSleeveCuffWidth.Enabled = True
                    cmbBodiceLength.Enabled = True
                    txtSleeveLength.Enabled = True
                    cmbChestEase.Enabled = True
                    cmbArmhole.Enabled = True

                Case "Raglan Chemise"
                    LoadHistoricSleeveCuffsListBox()
                    EnableHistoricHemSweep(True)
                    EnableHistoricFrontClosures(True)

                    ' The neckline code 37 is stored and button 37 checked. This procedure has no
                    ' step that disables button 37, and SleeveStyle 21 keeps the guard from
                    ' changing the neckline.
                    udtStyle.FNeckline = 37 'raglan
                    udtStyleText.FNeckline = "Gathered"
                    FNeckBtns(udtStyle.FNeckline).Checked = True
                    udtStyle.SleeveStyle = 21
                    udtStyleText.SleeveStyle = "Raglan"
                    udtStyle.WaistFit = 2
                    udtStyleText.WaistFit = "Unfitted"

                    bEnableCuffs = True

                    txtSleeveHemCir.Enabled = True
                    txtSleeveLength.Enabled = True
                    cmbSleeveCuffLength.Enabled = True
                    cmbSleeveCuffWidth.Enabled = True
                    cmbBodiceLength.Enabled = True
                    cmbChestEase.Enabled = True
                    cmbArmhole.Enabled = True
                    cmbFNeckDepth.Enabled = True

                Case "Shift"
                    EnableHistoricNecklines(True)
                    EnableHistoricFrontClosures(True)
                    EnableHistoricBackClosures(True)
                    EnableHistoricHemSweep(True)
                    EnableHistoricNeckFinishes(True)
                    LoadHistoricSleeveCuffsListBox()
                    AllFormSettings.EnableArmShape(True)

                    udtStyle.WaistFit = 2
                    udtStyleText.WaistFit = "Unfitted"
                    udtStyle.ArmholeType = 7
                    udtStyle.SleeveStyle = 1
                    udtStyleText.SleeveStyle = "Gathered"

                    ' The sleeve list is selected by text, but this case loads only the cuff list.
                    ' The selection takes effect only if "Gathered" is already among the sleeve
                    ' list's items.
                    lstSleeveStyles.SelectedItem = udtStyleText.SleeveStyle
                    udtStyle.SleeveSeam = 2
                    udtStyleText.SleeveSeam = "Straight"

                    bEnableSleeves = True
                    bEnableCuffs = True

                    cmbSleeveGathers.Enabled = True
                    cmbBodiceLength.Enabled = True
                    txtSleeveLength.Enabled = True
                    cmbChestEase.Enabled = True
                    cmbArmhole.Enabled = True
                    cmbFNeckDepth.Enabled = True
                    cmbBNeckDepth.Enabled = True
                    cmbNeckWidth.Enabled = True

                Case "Chemisette"
                    ' Both closure groups are switched off first, so the front buttons 1 and 18
                    ' enabled after them are the only closure choices this case turns on. The
                    ' stored default of 1 is one of them, and back closure 0 is checked even
                    ' though it is disabled.
                    EnableHistoricCollars(True)
                    EnableHistoricNecklines(True)
                    EnableHistoricFrontClosures(False)
                    EnableHistoricBackClosures(False)

                    UClosureBtns(1).Enabled = True
                    UClosureBtns(18).Enabled = True
                    udtStyle.UClosure = 1
                    udtStyleText.UClosure = "Button Front"
                    UClosureBtns(udtStyle.UClosure).Checked = True
                    udtStyle.BClosure = 0
                    udtStyleText.BClosure = "No Closure"
                    BClosureBtns(udtStyle.BClosure).Checked = True

                    cmbBodiceLength.Enabled = True
                    cmbFNeckDepth.Enabled = True
                    cmbBNeckDepth.Enabled = True

                Case "Partlet"
                    EnableHistoricCollars(True)
                    EnableHistoricFrontClosures(False)
                    EnableHistoricBackClosures(False)
                    AllFormSettings.EnableArmShape(True)

                    UClosureBtns(1).Enabled = True
                    UClosureBtns(18).Enabled = True
                    ' The partlets store UClosure 18 instead of 1, picking the other of the two
                    ' front buttons enabled just above.
                    udtStyle.UClosure = 18
                    udtStyleText.UClosure = "Front Hooks"
                    UClosureBtns(udtStyle.UClosure).Checked = True
                    udtStyle.BClosure = 0
                    udtStyleText.BClosure = "No Closure"
                    BClosureBtns(udtStyle.BClosure).Checked = True

                    cmbBodiceLength.Enabled = True
                    cmbChestEase.Enabled = True
                    cmbArmhole.Enabled = True
                    cmbFNeckDepth.Enabled = True
                    cmbBNeckDepth.Enabled = True
                    cmbNeckWidth.Enabled = True
                    ' The collar default is stored as text, and the collar list selection at the
                    ' end of the procedure uses it, so the list shows No Collar for the three
                    ' partlet styles.
                    udtStyle.CollarStyle = 0
                    udtStyleText.CollarStyle = "No Collar"
                    udtStyle.SleeveStyle = 27
                    udtStyleText.SleeveStyle = "Cut On Cap"

                Case "Sleeveless Partlet"
                    EnableHistoricCollars(True)
                    EnableHistoricFrontClosures(False)
                    EnableHistoricBackClosures(False)
                    AllFormSettings.EnableArmShape(True)

                    UClosureBtns(1).Enabled = True
                    UClosureBtns(18).Enabled = True
                    udtStyle.UClosure = 18
                    udtStyleText.UClosure = "Front Hooks"
                    UClosureBtns(udtStyle.UClosure).Checked = True
                    udtStyle.BClosure = 0
                    udtStyleText.BClosure = "No Closure"
                    BClosureBtns(udtStyle.BClosure).Checked = True

                    cmbBodiceLength.Enabled = True
                    cmbShoulderHeight.Enabled = True
                    cmbShoulderLength.Enabled = True
                    cmbShoulderPoint.Enabled = True
                    cmbChestEase.Enabled = True
                    cmbArmhole.Enabled = True
                    cmbFNeckDepth.Enabled = True
                    cmbBNeckDepth.Enabled = True
                    cmbNeckWidth.Enabled = True

                    udtStyle.CollarStyle = 0
                    udtStyleText.CollarStyle = "No Collar"
                    udtStyle.SleeveStyle = 0
                    udtStyleText.SleeveStyle = "No Sleeve"

                Case "Gathered Partlet"
                    ' Gathered Partlet calls no collar helper, so the collar controls keep their
                    ' prior state. The code is still set to 0 with the text "No Collar".
                    EnableHistoricFrontClosures(False)
                    EnableHistoricBackClosures(False)
                    AllFormSettings.EnableArmShape(True)

                    UClosureBtns(1).Enabled = True
                    UClosureBtns(18).Enabled = True
                    udtStyle.UClosure = 18
                    udtStyleText.UClosure = "Front Hooks"
                    UClosureBtns(udtStyle.UClosure).Checked = True
                    udtStyle.BClosure = 0
                    udtStyleText.BClosure = "No Closure"
                    BClosureBtns(udtStyle.BClosure).Checked = True

                    cmbBodiceLength.Enabled = True
                    cmbShoulderHeight.Enabled = True
                    cmbShoulderLength.Enabled = True
                    cmbShoulderPoint.Enabled = True
                    cmbChestEase.Enabled = True
                    cmbArmhole.Enabled = True
                    cmbFNeckDepth.Enabled = True
                    cmbBNeckDepth.Enabled = True
                    cmbNeckWidth.Enabled = True

                    ' The front neckline code 1 is stored with the text "Gathered". If the guard
                    ' below resets a neckline at 5, it writes code 1 with "Round" instead.
                    udtStyle.FNeckline = 1
                    udtStyleText.FNeckline = "Gathered"
                    FNeckBtns(udtStyle.FNeckline).Checked = True
                    udtStyle.BNeckline = 1
                    udtStyleText.BNeckline = "Gathered"
                    udtStyle.CollarStyle = 0
                    udtStyleText.CollarStyle = "No Collar"
                    udtStyle.SleeveStyle = 0
                    udtStyleText.SleeveStyle = "No Sleeve"

                Case "Bliaut Corset"
                    ' Bliaut Corset calls no group helper. It enables two back and two front
                    ' closure buttons directly, plus the lacing adjustment checkbox, without
                    ' storing any defaults.
                    BClosureBtns(0).Enabled = True
                    BClosureBtns(16).Enabled = True
                    UClosureBtns(17).Enabled = True
                    UClosureBtns(0).Enabled = True
                    chkLacingAdj.Enabled = True
                    cmbBodiceLength.Enabled = True
                    cmbChestEase.Enabled = True
                    cmbWaistEase.Enabled = True
                    cmbHipEase.Enabled = True
                Case "Renaissance Stay"
                    ' Renaissance Stay turns the sloper tab off and clears ShowSloper. It stores
                    ' back closure 16 and checks that button, and it enables corset tab buttons 1
                    ' and 2.
                    tbSloper.Enabled = False
                    udtGlobal.ShowSloper = False
                    udtStyle.BClosure = 16
                    udtStyleText.BClosure = "Back Lacing"
                    BClosureBtns(udtStyle.BClosure).Checked = True
                    cmbCfWaistDepth.Enabled = True
                    cmbChestEase.Enabled = True
                    cmbWaistEase.Enabled = True
                    cmbCfLength.Enabled = True
                    CorsetTabBtns(1).Enabled = True
                    CorsetTabBtns(2).Enabled = True
                Case "Waist Cincher"
                    EnableHistoricFrontClosures(True)
                    EnableHistoricBackClosures(True)

                    ' These buttons are disabled after both closure helpers have enabled their
                    ' groups, so the waist cincher ends with those four closure choices
                    ' unavailable.
                    BClosureBtns(3).Enabled = False
                    UClosureBtns(1).Enabled = False
                    BClosureBtns(0).Enabled = False
                    UClosureBtns(0).Enabled = False

                    cmbChestEase.Enabled = True
                    cmbWaistEase.Enabled = True
                    cmbHipEase.Enabled = True
                    cmbCfLength.Enabled = True
                    cmbDartPtVert.Enabled = True
                    cmbDartPtHorz.Enabled = True
                    cmbDartOverride.Enabled = True
                    cmbBodiceLength.Enabled = True

                Case "Wheel Farthingale"
                    ' Wheel Farthingale, Pocket Hoop, the non-petticoat bustles, Drawers, the
                    ' stomachers and the pads all turn the sloper tab off and clear
                    ' udtGlobal.ShowSloper as a pair.
                    tbSloper.Enabled = False
                    udtGlobal.ShowSloper = False
                    cmbACircum.Enabled = True
                    cmbAWidth.Enabled = True
                ' One case handles several style names, which all enable only the skirt length
                ' control.
                Case "Panier", "Hoop Skirt", "Crinoline", "Petticoat"
                    cmbSkirtLength.Enabled = True
                Case "Dirndl"
                    cmbSkirtLength.Enabled = True
                    cmbSkirtGathers.Enabled = True
                Case "Pocket Hoop"
                    tbSloper.Enabled = False
                    udtGlobal.ShowSloper = False
                    cmbSkirtLength.Enabled = True
                Case "Petticoat Bustle"
                    cmbSkirtLength.Enabled = True
                    cmbSkirtGathers.Enabled = True
                    cmbRuffleWidth.Enabled = True
                    cmbRuffleGathers.Enabled = True
                    cmbFlare.Enabled = True
                    ' The waistband width in udtSetting is set to 1, and the hemline treatment
                    ' code 1 is stored with "Ruffles", for the petticoat bustle.
                    udtSetting.WaistbandWidth = 1
                    udtStyle.HemlineTreatment = 1
                    udtStyleText.HemlineTreatment = "Ruffles"
                Case "Ruffled Bustle"
                    tbSloper.Enabled = False
                    udtGlobal.ShowSloper = False
                    cmbSkirtLength.Enabled = True
                    cmbWaistEase.Enabled = True
                    cmbHipEase.Enabled = True
                    cmbRuffleWidth.Enabled = True
                    cmbRuffleGathers.Enabled = True
                    udtSetting.WaistbandWidth = 1
                    ' Ruffled Bustle stores UClosure 1 with no text or button check. That non-zero
                    ' value also keeps the guard below from firing.
                    udtStyle.UClosure = 1
                Case "Ruched Bustle"
                    tbSloper.Enabled = False
                    udtGlobal.ShowSloper = False
                    cmbSkirtLength.Enabled = True
                    cmbWaistEase.Enabled = True
                    cmbRuffleWidth.Enabled = True
                    cmbRuffleGathers.Enabled = True
                Case "Half Bustle"
                    tbSloper.Enabled = False
                    udtGlobal.ShowSloper = False
                    cmbFlare.Enabled = True
                    cmbSkirtLength.Enabled = True
                    cmbWaistEase.Enabled = True
                    cmbHipEase.Enabled = True
                    cmbRuffleWidth.Enabled = True
                    cmbRuffleGathers.Enabled = True
                    udtStyle.HemlineTreatment = 1
                    udtStyleText.HemlineTreatment = "Ruffles"
                Case "Drawers"
                    tbSloper.Enabled = False
                    udtGlobal.ShowSloper = False
                    cmbSkirtLength.Enabled = True
                    cmbCrotchEase.Enabled = True
                    udtStyle.PantLegStyle = 2
                    udtStyleText.PantLegStyle = "Tapered"
                    ' The length label switches to "Pants Length:" for Drawers and Combination.
                    ' The reset before Try restores "Skirt Length:" on the next call.
                    frmHistoric.lblLength.Text = "Pants Length:"
                    cmbSkirtLength.Enabled = True
                Case "Combination"
                    EnableHistoricFrontClosures(False)
                    EnableHistoricBackClosures(False)
                    EnableHistoricNeckFinishes(True)
                    AllFormSettings.EnableArmShape(True)
                    ' Neck finish button 2 is disabled after the neck finish helper has enabled
                    ' the group, so it stays unavailable for Combination.
                    NeckFinishBtns(2).Enabled = False
                    cmbFUDartLength.Enabled = True
                    cmbFLDartLength.Enabled = True
                    cmbShoulderHeight.Enabled = True
                    cmbShoulderLength.Enabled = True
                    cmbShoulderPoint.Enabled = True
                    cmbWaistEase.Enabled = True
                    cmbHipEase.Enabled = True
                    cmbCrotchEase.Enabled = True
                    cmbChestEase.Enabled = True
                    cmbArmhole.Enabled = True
                    cmbFNeckDepth.Enabled = True
                    cmbBNeckDepth.Enabled = True
                    cmbNeckWidth.Enabled = True
                    frmHistoric.lblLength.Text = "Pants Length:"
                    cmbSkirtLength.Enabled = True

                ' The stomacher styles enable only the accessory length and width combos.
                Case "Triangle Stomacher", "Square Stomacher", "Shaped Stomacher", "Arrow Stomacher", "Tabbed Stomacher", "Butterfly Stomacher"
                    tbSloper.Enabled = False
                    udtGlobal.ShowSloper = False
                    cmbALength.Enabled = True
                    cmbAWidth.Enabled = True

                Case "Pad 1", "Pad 2", "Pad 3", "Pad 4", "Pad 5", "Pad 6", "Roll Pad"
                    tbSloper.Enabled = False
                    udtGlobal.ShowSloper = False
                    cmbACircum.Enabled = True
                    cmbAWidth.Enabled = True

                ' These two case groups differ only at the end. The second group turns off back
                ' neck depth and neck width, while the first enables them.
                Case "16th Late Corset", "17th Corset 2"
                    EnableHistoricFrontClosures(False)
                    EnableHistoricBackClosures(True)

                    BClosureBtns(0).Enabled = False
                    BClosureBtns(3).Enabled = False

                    cmbFNeckDepth.Enabled = True
                    cmbBNeckDepth.Enabled = True
                    cmbNeckWidth.Enabled = True

                Case "18th Corset", "16th Early Corset 1", "16th Early Corset 2", "17th Corset 1"

                    EnableHistoricFrontClosures(False)
                    EnableHistoricBackClosures(True)

                    BClosureBtns(0).Enabled = False
                    BClosureBtns(3).Enabled = False

                    cmbFNeckDepth.Enabled = True
                    cmbBNeckDepth.Enabled = False
                    cmbNeckWidth.Enabled = False
            End Select

            ' This is the same guard as in the other procedures. Dolman Chemise and Yoked Chemise
            ' store SleeveStyle 22 without any UClosure, so for them the result depends on the
            ' front closure code left by an earlier call.
            If udtStyle.SleeveStyle = 22 And udtStyle.UClosure = 0 Then
                FNeckBtns(5).Enabled = False
                If udtStyle.FNeckline = 5 Then
                    udtStyle.FNeckline = 1
                    udtStyleText.FNeckline = "Round"
                    FNeckBtns(udtStyle.FNeckline).Checked = True
                End If
            End If

            lstSleeveStyles.Enabled = bEnableSleeves
            lstSleeveCuffStyles.Enabled = bEnableCuffs
            ' This procedure selects the collar entry that matches the stored collar text, instead
            ' of setting lstCollarStyles.Enabled. For the partlets that entry is No Collar.
            lstCollarStyles.SelectedItem = udtStyleText.CollarStyle
        Catch ex As Exception
            Dim strProcedure As String = System.Reflection.MethodBase.GetCurrentMethod.Name
            GeneralError(strProcedure, ex)
        End Try

    End Sub

    ''' <summary>
    ''' Handles the headwear styles. It turns the sloper tab off, switches all five accessory
    ''' measurement combos and their udtAccess flags off, and then lets the matching case re-enable
    ''' a subset. Copying each combo's Enabled state back into udtAccess keeps the flags in step
    ''' with the visible controls.
    ''' </summary>
    Friend Sub EnableHistoricPMB04Controls()

        tbSloper.Enabled = False
        ' None of these flags is assigned in this procedure, so the sleeve, cuff and collar lists
        ' all end disabled for every headwear style.
        Dim bEnableSleeves As Boolean
        Dim bEnableCuffs As Boolean
        Dim bEnableCollars As Boolean

        'Disable design text boxes
        Try

            ' All five combos are cleared first so each style starts from none enabled. Without
            ' this, a combo enabled for the previous style would stay on for a style whose case
            ' does not name it.
            cmbALength.Enabled = False
            cmbAHeight.Enabled = False
            cmbAWidth.Enabled = False
            cmbADepth.Enabled = False
            cmbACircum.Enabled = False
            ' The flags are cleared here as well. If an exception stops the procedure before the
            ' copy below, they still match the disabled combos.
            udtAccess.bLength = False
            udtAccess.bHeight = False
            udtAccess.bDepth = False
            udtAccess.bWidth = False
            udtAccess.bCircum = False

            ' A name matching no case leaves all five combos disabled, and the copy below then
            ' leaves all five flags False.
            Select Case udtStyleText.UStyle
                Case "Tailed Cap"
                    cmbALength.Enabled = True
                    cmbAHeight.Enabled = True
                    cmbADepth.Enabled = True
                ' One case covers six style names that all use length and width only.
                Case "Barbette", "Fillet", "Snood 1", "Snood 2", "Wimple", "Gorget"
                    cmbALength.Enabled = True
                    cmbAWidth.Enabled = True
                Case "Coif 1"
                    cmbACircum.Enabled = True
                    cmbAHeight.Enabled = True
                Case "Coif 2", "Coif 3", "Coif 4"
                    cmbAHeight.Enabled = True
                    cmbADepth.Enabled = True
                Case "Hennin", "Liripipe Hood"
                    cmbACircum.Enabled = True
                    cmbAHeight.Enabled = True
                    cmbAWidth.Enabled = True
                    cmbALength.Enabled = True
                Case "Templers", "Bucket Templers"
                    cmbAHeight.Enabled = True
                    cmbAWidth.Enabled = True
                    cmbADepth.Enabled = True
            End Select

            ' Each flag takes the final Enabled state of its combo. For example, "Coif 1" enables
            ' circumference and height, so bCircum and bHeight become True and bLength, bDepth and
            ' bWidth stay False.
            udtAccess.bLength = cmbALength.Enabled
            udtAccess.bHeight = cmbAHeight.Enabled
            udtAccess.bDepth = cmbADepth.Enabled
            udtAccess.bWidth = cmbAWidth.Enabled
            udtAccess.bCircum = cmbACircum.Enabled

            'Enable style lists
            lstSleeveStyles.Enabled = bEnableSleeves
            lstSleeveCuffStyles.Enabled = bEnableCuffs
            lstCollarStyles.Enabled = bEnableCollars

        Catch ex As Exception
            ' This is the same error path as the other procedures. The reflected name tells
            ' GeneralError which procedure failed, and combo and flag changes made before the
            ' exception remain in place.
            Dim strProcedure As String = System.Reflection.MethodBase.GetCurrentMethod.Name
            GeneralError(strProcedure, ex)
        End Try

    End Sub
End Module
