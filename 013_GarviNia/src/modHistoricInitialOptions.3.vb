' Sets up the starting pattern settings for a historic garment style, chosen by the name in
' udtStyleText.UStyle. The matching Case writes fixed values, or values derived from measurements,
' into the shared udtSetting record, and sometimes into udtStyle and udtStyleText. It then copies
' each value into its form control. Stored values stay in base units, and each displayed value is
' that value times udtGlobal.dUnits, rounded with CInt, with RoundNum or not at all. A few cases
' also call ChangeHistoricFinishedLength and ChangeHistoricFrontNeckDepth, so the order of steps
' in those cases matters. Any exception goes to GeneralError, and values already assigned stay in
' place.
Partial Module modHistoricInitialOptions
    ''' <summary>
    ''' Only the style named in udtStyleText.UStyle is handled. A name that matches no Case falls
    ''' through the Select and changes neither settings nor controls. Settings that a case does not
    ''' mention keep whatever they held before, so the result depends on what was loaded earlier.
    ''' Within each case a field is assigned before its control, so the text shown reflects the
    ''' newly stored value.
    ''' </summary>
    Friend Sub InitialHistoricPMB01Settings()
        ' This is filled only in the Catch block, with this routine's name for the error report.
        Dim sError As String

        Try

            ' Rounding differs by control. The flare, collar, train and bodice boxes go through
            ' CInt, which rounds halves to the nearest even number. The sleeve and armhole boxes
            ' go through RoundNum. The neck boxes get the raw scaled Double, so they can show
            ' decimals.
            Select Case udtStyleText.UStyle

                ' Besides lengths, this style picks option indexes: sleeve length option 3 with
                ' the short default length, and hemline sweep 2. Index 2 is set together with its
                ' text "Flared" and the radio button HemSweepBtns(2), so the stored index, its
                ' label and the checked button agree.
                Case "Egyptian Sheath"
                    udtSetting.CollarWidth = 4
                    cmbCollar.Text = CInt(udtSetting.CollarWidth * udtGlobal.dUnits).ToString
                    udtStyle.SleeveLenOption = 3
                    udtSetting.SleeveLength = udtDefault.SleeveShortLen
                    txtSleeveLength.Text = RoundNum(udtSetting.SleeveLength * udtGlobal.dUnits).ToString
                    udtStyle.HemlineSweep = 2
                    udtStyleText.HemlineSweep = "Flared"
                    HemSweepBtns(udtStyle.HemlineSweep).Checked = True
                    udtSetting.HemFlare = 3
                    cmbFlare.Text = CInt(udtSetting.HemFlare * udtGlobal.dUnits).ToString
                    udtSetting.FinLength = udtDefault.SheathMaxiLen
                    ' The bodice box shows the whole length measured from Cb, so udtMeas.Cb is
                    ' added to the stored FinLength before scaling. For example, Cb 16 and
                    ' SheathMaxiLen 40 at dUnits 1 display 56.
                    cmbBodiceLength.Text = CInt((udtMeas.Cb + udtSetting.FinLength) * udtGlobal.dUnits).ToString
                    ' The train is forced to 0 rather than only set when empty, so any train
                    ' entered earlier is cleared for this style.
                    udtSetting.TrainLength = 0
                    txtTrainLength.Text = CInt(udtSetting.TrainLength * udtGlobal.dUnits).ToString

                ' This case uses the same finished length as the sheath, with a wider flare of 7
                ' and a fixed sleeve hem of 30. Collar and sleeve length carry over unchanged.
                Case "Roman Dalmatic"
                    udtSetting.HemFlare = 7
                    cmbFlare.Text = CInt(udtSetting.HemFlare * udtGlobal.dUnits).ToString
                    udtSetting.SleeveHemCir = 30
                    txtSleeveHemCir.Text = RoundNum(udtSetting.SleeveHemCir * udtGlobal.dUnits).ToString
                    udtSetting.TrainLength = 0
                    txtTrainLength.Text = CInt(udtSetting.TrainLength * udtGlobal.dUnits).ToString
                    udtSetting.FinLength = udtDefault.SheathMaxiLen
                    cmbBodiceLength.Text = CInt((udtMeas.Cb + udtSetting.FinLength) * udtGlobal.dUnits).ToString

                ' Only flare and finished length are set. Sleeve hem, train and neck values keep
                ' what was stored before.
                Case "Romanesque Gown"
                    udtSetting.HemFlare = 7
                    cmbFlare.Text = CInt(udtSetting.HemFlare * udtGlobal.dUnits).ToString
                    udtSetting.FinLength = udtDefault.SheathMaxiLen
                    cmbBodiceLength.Text = CInt((udtMeas.Cb + udtSetting.FinLength) * udtGlobal.dUnits).ToString

                Case "Byzantine Stola"
                    udtSetting.HemFlare = 7
                    cmbFlare.Text = CInt(udtSetting.HemFlare * udtGlobal.dUnits).ToString
                    udtSetting.SleeveHemCir = 25
                    txtSleeveHemCir.Text = RoundNum(udtSetting.SleeveHemCir * udtGlobal.dUnits).ToString
                    udtSetting.TrainLength = 0
                    txtTrainLength.Text = CInt(udtSetting.TrainLength * udtGlobal.dUnits).ToString
                    udtSetting.FinLength = udtDefault.SheathMaxiLen
                    cmbBodiceLength.Text = CInt((udtMeas.Cb + udtSetting.FinLength) * udtGlobal.dUnits).ToString

                ' This is the only case that takes FinLength from the midi default.
                Case "11th Tunic"
                    udtSetting.FinLength = udtDefault.SheathMidiLen
                    cmbBodiceLength.Text = CInt((udtMeas.Cb + udtSetting.FinLength) * udtGlobal.dUnits).ToString
                    udtSetting.HemFlare = 7
                    cmbFlare.Text = CInt(udtSetting.HemFlare * udtGlobal.dUnits).ToString
                    udtSetting.SleeveHemCir = 25
                    txtSleeveHemCir.Text = RoundNum(udtSetting.SleeveHemCir * udtGlobal.dUnits).ToString
                    udtSetting.TrainLength = 0
                    txtTrainLength.Text = CInt(udtSetting.TrainLength * udtGlobal.dUnits).ToString

                ' This case uses the default wrist hem for the sleeve, and it leaves the train as
                ' it was rather than zeroing it.
                Case "11th Gown"
                    udtSetting.HemFlare = 7
                    cmbFlare.Text = CInt(udtSetting.HemFlare * udtGlobal.dUnits).ToString
                    udtSetting.SleeveHemCir = udtDefault.SleeveWristHem
                    txtSleeveHemCir.Text = RoundNum(udtSetting.SleeveHemCir * udtGlobal.dUnits).ToString
                    udtSetting.FinLength = udtDefault.SheathMaxiLen
                    cmbBodiceLength.Text = CInt((udtMeas.Cb + udtSetting.FinLength) * udtGlobal.dUnits).ToString

                ' ChangeHistoricFinishedLength runs before any assignment in this case, so it
                ' comes before the values set below.
                Case "12th Bliaut 1"
                    ChangeHistoricFinishedLength()
                    udtSetting.SleeveGathers = 2
                    cmbSleeveGathers.Text = CInt(udtSetting.SleeveGathers * udtGlobal.dUnits).ToString
                    udtSetting.SleeveLength = udtDefault.SleeveWristLen
                    txtSleeveLength.Text = RoundNum(udtSetting.SleeveLength * udtGlobal.dUnits).ToString
                    ' The sleeve hem circumference is twice the maxi length plus Cb. For example,
                    ' SheathMaxiLen 40 and Cb 16 give (40 + 16) × 2 = 112. Bliaut 2 and 3 use the
                    ' same formula.
                    udtSetting.SleeveHemCir = (udtDefault.SheathMaxiLen + udtMeas.Cb) * 2
                    txtSleeveHemCir.Text = RoundNum(udtSetting.SleeveHemCir * udtGlobal.dUnits).ToString
                    udtSetting.FNeckDepth = 8
                    cmbFNeckDepth.Text = (udtSetting.FNeckDepth * udtGlobal.dUnits).ToString
                    udtSetting.SkirtFinLength = udtDefault.SkirtMaxiLen
                    ' The skirt box goes through RoundNum here, while the 15th Gown case shows the
                    ' same field through CInt.
                    cmbSkirtLength.Text = RoundNum(udtSetting.SkirtFinLength * udtGlobal.dUnits).ToString
                    ' CInt turns HipDepth into a whole number, rounding halves to even. A HipDepth
                    ' of 8.5 becomes 8 and 9.5 becomes 10, and Cb is then added for the bodice
                    ' box.
                    udtSetting.FinLength = CInt(udtSetting.HipDepth)
                    cmbBodiceLength.Text = CInt((udtMeas.Cb + udtSetting.FinLength) * udtGlobal.dUnits).ToString

                Case "12th Bliaut 2"
                    ' This case differs from Bliaut 1 in taking FinLength from the skirt maxi
                    ' default, and in adding flare 15 and a train of 8. The skirt length box is
                    ' left untouched.
                    ChangeHistoricFinishedLength()
                    udtSetting.SleeveGathers = 2
                    cmbSleeveGathers.Text = CInt(udtSetting.SleeveGathers * udtGlobal.dUnits).ToString
                    udtSetting.SleeveLength = udtDefault.SleeveWristLen
                    txtSleeveLength.Text = RoundNum(udtSetting.SleeveLength * udtGlobal.dUnits).ToString
                    udtSetting.SleeveHemCir = (udtDefault.SheathMaxiLen + udtMeas.Cb) * 2
                    txtSleeveHemCir.Text = RoundNum(udtSetting.SleeveHemCir * udtGlobal.dUnits).ToString
                    udtSetting.FNeckDepth = 8
                    cmbFNeckDepth.Text = (udtSetting.FNeckDepth * udtGlobal.dUnits).ToString
                    udtSetting.FinLength = udtDefault.SkirtMaxiLen
                    cmbBodiceLength.Text = CInt((udtMeas.Cb + udtSetting.FinLength) * udtGlobal.dUnits).ToString
                    udtSetting.HemFlare = 15
                    cmbFlare.Text = CInt(udtSetting.HemFlare * udtGlobal.dUnits).ToString
                    udtSetting.TrainLength = 8
                    txtTrainLength.Text = CInt(udtSetting.TrainLength * udtGlobal.dUnits).ToString

                ' Bliaut 3 makes no helper call and keeps the earlier neck depth. Its train is
                ' forced to 8 whatever value came before.
                Case "12th Bliaut 3"
                    udtSetting.SleeveGathers = 2
                    cmbSleeveGathers.Text = CInt(udtSetting.SleeveGathers * udtGlobal.dUnits).ToString
                    udtSetting.TrainLength = 8
                    txtTrainLength.Text = CInt(udtSetting.TrainLength * udtGlobal.dUnits).ToString
                    udtSetting.HemFlare = 15
                    cmbFlare.Text = CInt(udtSetting.HemFlare * udtGlobal.dUnits).ToString
                    udtSetting.SleeveHemCir = (udtDefault.SheathMaxiLen + udtMeas.Cb) * 2
                    txtSleeveHemCir.Text = RoundNum(udtSetting.SleeveHemCir * udtGlobal.dUnits).ToString
                    udtSetting.FinLength = udtDefault.SheathMaxiLen
                    cmbBodiceLength.Text = CInt((udtMeas.Cb + udtSetting.FinLength) * udtGlobal.dUnits).ToString

                ' The neck depth, the hip-depth length and a zero train are stored and shown
                ' first. Only after that do the three helper calls run.
                Case "12th Bliaut Corsage"
                    udtSetting.FNeckDepth = 8
                    cmbFNeckDepth.Text = (udtSetting.FNeckDepth * udtGlobal.dUnits).ToString
                    udtSetting.FinLength = CInt(udtSetting.HipDepth)
                    cmbBodiceLength.Text = CInt((udtMeas.Cb + udtSetting.FinLength) * udtGlobal.dUnits).ToString
                    udtSetting.TrainLength = 0
                    txtTrainLength.Text = CInt(udtSetting.TrainLength * udtGlobal.dUnits).ToString
                    ' ChangeHistoricFinishedLength is called both before and after
                    ' ChangeHistoricFrontNeckDepth. Reordering or dropping one of these calls
                    ' changes which values each call follows.
                    ChangeHistoricFinishedLength()
                    ChangeHistoricFrontNeckDepth()
                    ChangeHistoricFinishedLength()

                ' The train becomes 8 only while it is still 0, so a nonzero train the user
                ' already set survives a style change. Most later cases use the same guard.
                Case "12th Early Gown"
                    udtSetting.SleeveLength = udtDefault.SleeveWristLen
                    txtSleeveLength.Text = RoundNum(udtSetting.SleeveLength * udtGlobal.dUnits).ToString
                    ' This uses the knee default instead of the maxi default, giving a smaller hem
                    ' circumference than the bliaut formula. For example, knee 25 and Cb 16 give
                    ' 82. Surcote 1 uses the same expression.
                    udtSetting.SleeveHemCir = (udtDefault.SheathKneeLen + udtMeas.Cb) * 2
                    txtSleeveHemCir.Text = RoundNum(udtSetting.SleeveHemCir * udtGlobal.dUnits).ToString
                    If udtSetting.TrainLength = 0 Then udtSetting.TrainLength = 8
                    txtTrainLength.Text = CInt(udtSetting.TrainLength * udtGlobal.dUnits).ToString
                    udtSetting.HemFlare = 7
                    cmbFlare.Text = CInt(udtSetting.HemFlare * udtGlobal.dUnits).ToString
                    udtSetting.FinLength = udtDefault.SheathMaxiLen
                    cmbBodiceLength.Text = CInt((udtMeas.Cb + udtSetting.FinLength) * udtGlobal.dUnits).ToString

                ' The settings here match 13th Gown exactly: a wrist-length sleeve with the wrist
                ' hem default, flare 18 and a conditional train.
                Case "12th Late Gown"
                    udtSetting.SleeveLength = udtDefault.SleeveWristLen
                    txtSleeveLength.Text = RoundNum(udtSetting.SleeveLength * udtGlobal.dUnits).ToString
                    udtSetting.SleeveHemCir = udtDefault.SleeveWristHem
                    txtSleeveHemCir.Text = RoundNum(udtSetting.SleeveHemCir * udtGlobal.dUnits).ToString
                    udtSetting.HemFlare = 18
                    cmbFlare.Text = CInt(udtSetting.HemFlare * udtGlobal.dUnits).ToString
                    If udtSetting.TrainLength = 0 Then udtSetting.TrainLength = 8
                    txtTrainLength.Text = CInt(udtSetting.TrainLength * udtGlobal.dUnits).ToString
                    udtSetting.FinLength = udtDefault.SheathMaxiLen
                    cmbBodiceLength.Text = CInt((udtMeas.Cb + udtSetting.FinLength) * udtGlobal.dUnits).ToString

                Case "13th Gown"
                    udtSetting.SleeveLength = udtDefault.SleeveWristLen
                    txtSleeveLength.Text = RoundNum(udtSetting.SleeveLength * udtGlobal.dUnits).ToString
                    udtSetting.SleeveHemCir = udtDefault.SleeveWristHem
                    txtSleeveHemCir.Text = RoundNum(udtSetting.SleeveHemCir * udtGlobal.dUnits).ToString
                    udtSetting.HemFlare = 18
                    cmbFlare.Text = CInt(udtSetting.HemFlare * udtGlobal.dUnits).ToString
                    If udtSetting.TrainLength = 0 Then udtSetting.TrainLength = 8
                    txtTrainLength.Text = CInt(udtSetting.TrainLength * udtGlobal.dUnits).ToString
                    udtSetting.FinLength = udtDefault.SheathMaxiLen
                    cmbBodiceLength.Text = CInt((udtMeas.Cb + udtSetting.FinLength) * udtGlobal.dUnits).ToString

                ' The 14th Cotehardie and 14th Kirtle cases store identical values: flare 40 and a
                ' neckline 3 deep front and back and 3 wide. Neither touches the train or the
                ' sleeves.
                Case "14th Cotehardie"
                    udtSetting.HemFlare = 40
                    cmbFlare.Text = CInt(udtSetting.HemFlare * udtGlobal.dUnits).ToString
                    udtSetting.FinLength = udtDefault.SheathMaxiLen
                    cmbBodiceLength.Text = CInt((udtMeas.Cb + udtSetting.FinLength) * udtGlobal.dUnits).ToString
                    udtSetting.FNeckDepth = 3
                    udtSetting.BNeckDepth = 3
                    udtSetting.NeckWidth = 3
                    ' The neck boxes receive the scaled Double without rounding, so with dUnits
                    ' 1.5 a depth of 3 appears as 4.5.
                    cmbFNeckDepth.Text = (udtSetting.FNeckDepth * udtGlobal.dUnits).ToString
                    cmbBNeckDepth.Text = (udtSetting.BNeckDepth * udtGlobal.dUnits).ToString
                    cmbNeckWidth.Text = (udtSetting.NeckWidth * udtGlobal.dUnits).ToString

                Case "14th Kirtle"
                    udtSetting.HemFlare = 40
                    cmbFlare.Text = CInt(udtSetting.HemFlare * udtGlobal.dUnits).ToString
                    udtSetting.FinLength = udtDefault.SheathMaxiLen
                    cmbBodiceLength.Text = CInt((udtMeas.Cb + udtSetting.FinLength) * udtGlobal.dUnits).ToString
                    udtSetting.FNeckDepth = 3
                    udtSetting.BNeckDepth = 3
                    udtSetting.NeckWidth = 3
                    cmbFNeckDepth.Text = (udtSetting.FNeckDepth * udtGlobal.dUnits).ToString
                    cmbBNeckDepth.Text = (udtSetting.BNeckDepth * udtGlobal.dUnits).ToString
                    cmbNeckWidth.Text = (udtSetting.NeckWidth * udtGlobal.dUnits).ToString

                ' Unlike the later gowns, this case forces the train to 8 even when a different
                ' train was already set.
                Case "14th Side Lace Gown"
                    udtSetting.FNeckDepth = 2
                    udtSetting.BNeckDepth = 2
                    udtSetting.NeckWidth = 2
                    cmbFNeckDepth.Text = (udtSetting.FNeckDepth * udtGlobal.dUnits).ToString
                    cmbBNeckDepth.Text = (udtSetting.BNeckDepth * udtGlobal.dUnits).ToString
                    cmbNeckWidth.Text = (udtSetting.NeckWidth * udtGlobal.dUnits).ToString
                    udtSetting.TrainLength = 8
                    txtTrainLength.Text = CInt(udtSetting.TrainLength * udtGlobal.dUnits).ToString
                    udtSetting.HemFlare = 25
                    cmbFlare.Text = CInt(udtSetting.HemFlare * udtGlobal.dUnits).ToString
                    udtSetting.FinLength = udtDefault.SheathMaxiLen
                    cmbBodiceLength.Text = CInt((udtMeas.Cb + udtSetting.FinLength) * udtGlobal.dUnits).ToString

                Case "14th Sideless Gown 1"
                    udtSetting.FinLength = udtDefault.SheathMaxiLen
                    cmbBodiceLength.Text = CInt((udtMeas.Cb + udtSetting.FinLength) * udtGlobal.dUnits).ToString
                    If udtSetting.TrainLength = 0 Then udtSetting.TrainLength = 8
                    txtTrainLength.Text = CInt(udtSetting.TrainLength * udtGlobal.dUnits).ToString
                    udtSetting.HemFlare = 25
                    cmbFlare.Text = CInt(udtSetting.HemFlare * udtGlobal.dUnits).ToString

                ' This differs from Sideless Gown 1 only by also setting a front neck depth of 5.
                Case "14th Sideless Gown 2"
                    udtSetting.FNeckDepth = 5
                    cmbFNeckDepth.Text = (udtSetting.FNeckDepth * udtGlobal.dUnits).ToString
                    udtSetting.FinLength = udtDefault.SheathMaxiLen
                    cmbBodiceLength.Text = CInt((udtMeas.Cb + udtSetting.FinLength) * udtGlobal.dUnits).ToString
                    If udtSetting.TrainLength = 0 Then udtSetting.TrainLength = 8
                    txtTrainLength.Text = CInt(udtSetting.TrainLength * udtGlobal.dUnits).ToString
                    udtSetting.HemFlare = 25
                    cmbFlare.Text = CInt(udtSetting.HemFlare * udtGlobal.dUnits).ToString

                ' This case sets collar 2, flare 30, a sleeve hem of 40 and a neckline 2 deep and
                ' 2 wide, and keeps any existing train.
                Case "15th Houppelande"
                    udtSetting.FinLength = udtDefault.SheathMaxiLen
                    cmbBodiceLength.Text = CInt((udtMeas.Cb + udtSetting.FinLength) * udtGlobal.dUnits).ToString
                    udtSetting.CollarWidth = 2
                    cmbCollar.Text = CInt(udtSetting.CollarWidth * udtGlobal.dUnits).ToString
                    If udtSetting.TrainLength = 0 Then udtSetting.TrainLength = 8
                    txtTrainLength.Text = CInt(udtSetting.TrainLength * udtGlobal.dUnits).ToString
                    udtSetting.HemFlare = 30
                    cmbFlare.Text = CInt(udtSetting.HemFlare * udtGlobal.dUnits).ToString
                    ' The numeric sleeve style and its text are changed together so they stay
                    ' matched. No sleeve-style control is updated in this case.
                    udtStyle.SleeveStyle = 4 'houppelande sleeve style
                    udtStyleText.SleeveStyle = "Houppelande"
                    udtSetting.SleeveHemCir = 40
                    txtSleeveHemCir.Text = RoundNum(udtSetting.SleeveHemCir * udtGlobal.dUnits).ToString
                    udtSetting.FNeckDepth = 2
                    udtSetting.BNeckDepth = 2
                    udtSetting.NeckWidth = 2
                    cmbFNeckDepth.Text = (udtSetting.FNeckDepth * udtGlobal.dUnits).ToString
                    cmbBNeckDepth.Text = (udtSetting.BNeckDepth * udtGlobal.dUnits).ToString
                    cmbNeckWidth.Text = (udtSetting.NeckWidth * udtGlobal.dUnits).ToString

                ' Only the front neck depth and the neck width are set here; the back neck depth
                ' keeps its earlier value.
                Case "15th Gown"
                    udtSetting.CollarWidth = 2
                    cmbCollar.Text = CInt(udtSetting.CollarWidth * udtGlobal.dUnits).ToString
                    udtSetting.FinLength = udtDefault.SheathMaxiLen
                    cmbBodiceLength.Text = CInt((udtMeas.Cb + udtSetting.FinLength) * udtGlobal.dUnits).ToString
                    If udtSetting.TrainLength = 0 Then udtSetting.TrainLength = 8
                    txtTrainLength.Text = CInt(udtSetting.TrainLength * udtGlobal.dUnits).ToString
                    udtSetting.FNeckDepth = 5
                    udtSetting.NeckWidth = 3
                    cmbFNeckDepth.Text = (udtSetting.FNeckDepth * udtGlobal.dUnits).ToString
                    cmbNeckWidth.Text = (udtSetting.NeckWidth * udtGlobal.dUnits).ToString
                    udtSetting.SkirtFinLength = udtDefault.SkirtMaxiLen
                    cmbSkirtLength.Text = CInt(udtSetting.SkirtFinLength * udtGlobal.dUnits).ToString
                    ' RaiseWaist is reset in the stored settings only; no control shows it in this
                    ' routine.
                    udtSetting.RaiseWaist = 0

                Case "15th Kirtle"
                    udtSetting.FinLength = udtDefault.SheathMaxiLen
                    cmbBodiceLength.Text = CInt((udtMeas.Cb + udtSetting.FinLength) * udtGlobal.dUnits).ToString
                    If udtSetting.TrainLength = 0 Then udtSetting.TrainLength = 8
                    txtTrainLength.Text = CInt(udtSetting.TrainLength * udtGlobal.dUnits).ToString
                    udtSetting.HemFlare = 25
                    cmbFlare.Text = CInt(udtSetting.HemFlare * udtGlobal.dUnits).ToString
                    udtSetting.FNeckDepth = 5
                    udtSetting.BNeckDepth = 5
                    udtSetting.NeckWidth = 3
                    cmbFNeckDepth.Text = (udtSetting.FNeckDepth * udtGlobal.dUnits).ToString
                    cmbBNeckDepth.Text = (udtSetting.BNeckDepth * udtGlobal.dUnits).ToString
                    cmbNeckWidth.Text = (udtSetting.NeckWidth * udtGlobal.dUnits).ToString

                Case "15th Late Gown"
                    udtSetting.FNeckDepth = 5
                    udtSetting.BNeckDepth = 5
                    ' The neck width is half the shoulder length, rounded by CInt with halves to
                    ' even. ShLth 13 gives 6.5 → 6, and ShLth 15 gives 7.5 → 8.
                    udtSetting.NeckWidth = CInt(udtMeas.ShLth / 2)
                    cmbFNeckDepth.Text = (udtSetting.FNeckDepth * udtGlobal.dUnits).ToString
                    cmbBNeckDepth.Text = (udtSetting.BNeckDepth * udtGlobal.dUnits).ToString
                    cmbNeckWidth.Text = (udtSetting.NeckWidth * udtGlobal.dUnits).ToString
                    udtSetting.SleeveFlare = 25
                    ' CInt runs before RoundNum, so RoundNum always receives a whole number. With
                    ' dUnits 1.5, a flare of 25 gives 37.5, which CInt makes 38.
                    cmbSleeveFlare.Text = RoundNum(CInt(udtSetting.SleeveFlare * udtGlobal.dUnits)).ToString
                    ' The sleeve runs 10 base units past the default wrist length.
                    udtSetting.SleeveLength = udtDefault.SleeveWristLen + 10
                    txtSleeveLength.Text = RoundNum(CInt(udtSetting.SleeveLength * udtGlobal.dUnits)).ToString
                    udtSetting.FinLength = udtDefault.SheathMaxiLen
                    cmbBodiceLength.Text = CInt((udtMeas.Cb + udtSetting.FinLength) * udtGlobal.dUnits).ToString
                    If udtSetting.TrainLength = 0 Then udtSetting.TrainLength = 8
                    txtTrainLength.Text = CInt(udtSetting.TrainLength * udtGlobal.dUnits).ToString
                    udtSetting.HemFlare = 25
                    cmbFlare.Text = CInt(udtSetting.HemFlare * udtGlobal.dUnits).ToString

                ' This case gets flare 25 and maxi length, and keeps any existing train while
                ' filling an empty one with 8.
                Case "Cyclas"
                    If udtSetting.TrainLength = 0 Then udtSetting.TrainLength = 8
                    txtTrainLength.Text = CInt(udtSetting.TrainLength * udtGlobal.dUnits).ToString
                    udtSetting.HemFlare = 25
                    cmbFlare.Text = CInt(udtSetting.HemFlare * udtGlobal.dUnits).ToString
                    udtSetting.FinLength = udtDefault.SheathMaxiLen
                    cmbBodiceLength.Text = CInt((udtMeas.Cb + udtSetting.FinLength) * udtGlobal.dUnits).ToString

                ' For this style and for the mantles and surcotes below, the bodice box shows
                ' FinLength alone, without adding udtMeas.Cb. The displayed number is therefore Cb
                ' smaller than other cases would show for the same stored length.
                Case "Kalasiris"
                    udtSetting.FinLength = udtDefault.SheathMaxiLen
                    cmbBodiceLength.Text = CInt(udtSetting.FinLength * udtGlobal.dUnits).ToString

                Case "Mantle 1"
                    udtSetting.CollarWidth = 1
                    ' With dUnits 2.5, a collar of 1 scales to 2.5, which CInt rounds to 2.
                    cmbCollar.Text = CInt(udtSetting.CollarWidth * udtGlobal.dUnits).ToString
                    udtSetting.FinLength = udtDefault.SheathMaxiLen
                    cmbBodiceLength.Text = CInt(udtSetting.FinLength * udtGlobal.dUnits).ToString

                ' A back neck depth of 1.5 is the only fractional constant in this routine, and
                ' the neck box shows it unrounded.
                Case "Mantle 2"
                    udtSetting.FNeckDepth = 2
                    udtSetting.BNeckDepth = 1.5
                    ' The neck width is the shoulder length less one, rounded by CInt. For
                    ' example, ShLth 14.6 gives 13.6 → 14.
                    udtSetting.NeckWidth = CInt(udtMeas.ShLth - 1)
                    cmbFNeckDepth.Text = (udtSetting.FNeckDepth * udtGlobal.dUnits).ToString
                    cmbBNeckDepth.Text = (udtSetting.BNeckDepth * udtGlobal.dUnits).ToString
                    cmbNeckWidth.Text = (udtSetting.NeckWidth * udtGlobal.dUnits).ToString
                    udtSetting.CollarWidth = 1
                    cmbCollar.Text = CInt(udtSetting.CollarWidth * udtGlobal.dUnits).ToString
                    udtSetting.FinLength = udtDefault.SheathMaxiLen
                    cmbBodiceLength.Text = CInt(udtSetting.FinLength * udtGlobal.dUnits).ToString

                ' This case sets a flare of 10 and the knee-based sleeve hem formula. The neck,
                ' train and collar values carry over.
                Case "Surcote 1"
                    udtSetting.HemFlare = 10
                    cmbFlare.Text = CInt(udtSetting.HemFlare * udtGlobal.dUnits).ToString
                    udtSetting.SleeveHemCir = (udtDefault.SheathKneeLen + udtMeas.Cb) * 2
                    txtSleeveHemCir.Text = RoundNum(udtSetting.SleeveHemCir * udtGlobal.dUnits).ToString
                    udtSetting.FinLength = udtDefault.SheathMaxiLen
                    cmbBodiceLength.Text = CInt(udtSetting.FinLength * udtGlobal.dUnits).ToString

                ' The armhole drop of 2 goes through RoundNum in the armhole box. Pellison 1 sets
                ' the same drop.
                Case "Surcote 2"
                    udtSetting.ArmDropSetting = 2
                    cmbArmhole.Text = RoundNum(udtSetting.ArmDropSetting * udtGlobal.dUnits).ToString
                    udtSetting.HemFlare = 7
                    cmbFlare.Text = CInt(udtSetting.HemFlare * udtGlobal.dUnits).ToString
                    udtSetting.SleeveHemCir = 20
                    txtSleeveHemCir.Text = RoundNum(udtSetting.SleeveHemCir * udtGlobal.dUnits).ToString
                    udtSetting.FinLength = udtDefault.SheathMaxiLen
                    cmbBodiceLength.Text = CInt(udtSetting.FinLength * udtGlobal.dUnits).ToString

                ' Both pellisons are knee length, with Cb added for display, flare 7 and a sleeve
                ' hem of 30. Pellison 1 has a wrist-length sleeve and an armhole drop of 2.
                ' Pellison 2 has a three-quarter sleeve and leaves the armhole unchanged.
                Case "Pellison 1"
                    udtSetting.FNeckDepth = 2
                    udtSetting.BNeckDepth = 2
                    udtSetting.NeckWidth = 2
                    cmbFNeckDepth.Text = (udtSetting.FNeckDepth * udtGlobal.dUnits).ToString
                    cmbBNeckDepth.Text = (udtSetting.BNeckDepth * udtGlobal.dUnits).ToString
                    cmbNeckWidth.Text = (udtSetting.NeckWidth * udtGlobal.dUnits).ToString
                    udtSetting.ArmDropSetting = 2
                    cmbArmhole.Text = RoundNum(udtSetting.ArmDropSetting * udtGlobal.dUnits).ToString
                    udtSetting.SleeveHemCir = 30
                    txtSleeveHemCir.Text = RoundNum(udtSetting.SleeveHemCir * udtGlobal.dUnits).ToString
                    udtSetting.SleeveLength = udtDefault.SleeveWristLen
                    ' RoundNum here receives a value that CInt has already made whole. Pellison
                    ' 2's sleeve box passes the raw product instead.
                    txtSleeveLength.Text = RoundNum(CInt(udtSetting.SleeveLength * udtGlobal.dUnits)).ToString
                    udtSetting.HemFlare = 7
                    cmbFlare.Text = CInt(udtSetting.HemFlare * udtGlobal.dUnits).ToString
                    udtSetting.FinLength = udtDefault.SheathKneeLen
                    cmbBodiceLength.Text = CInt((udtMeas.Cb + udtSetting.FinLength) * udtGlobal.dUnits).ToString

                Case "Pellison 2"
                    udtSetting.FNeckDepth = 2
                    udtSetting.BNeckDepth = 2
                    udtSetting.NeckWidth = 2
                    cmbFNeckDepth.Text = (udtSetting.FNeckDepth * udtGlobal.dUnits).ToString
                    cmbBNeckDepth.Text = (udtSetting.BNeckDepth * udtGlobal.dUnits).ToString
                    cmbNeckWidth.Text = (udtSetting.NeckWidth * udtGlobal.dUnits).ToString
                    udtSetting.SleeveLength = udtDefault.SleeveThreeQtrLen
                    txtSleeveLength.Text = RoundNum(udtSetting.SleeveLength * udtGlobal.dUnits).ToString
                    udtSetting.SleeveHemCir = 30
                    txtSleeveHemCir.Text = RoundNum(udtSetting.SleeveHemCir * udtGlobal.dUnits).ToString
                    udtSetting.HemFlare = 7
                    cmbFlare.Text = CInt(udtSetting.HemFlare * udtGlobal.dUnits).ToString
                    udtSetting.FinLength = udtDefault.SheathKneeLen
                    cmbBodiceLength.Text = CInt((udtMeas.Cb + udtSetting.FinLength) * udtGlobal.dUnits).ToString

            End Select

        Catch ex As Exception

            ' GetCurrentMethod().Name yields InitialHistoricPMB01Settings, so the report names
            ' this routine whichever case failed.
            sError = System.Reflection.MethodBase.GetCurrentMethod().Name

            ' The exception is handed to GeneralError and not rethrown, so the caller goes on.
            ' Fields and controls assigned before the failing line in that case stay changed, and
            ' later ones keep their old values.
            GeneralError(sError, ex)

        End Try

    End Sub

End Module
