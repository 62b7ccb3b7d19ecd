' Sets a historic style's starting pattern options, picked by the style name in
' udtStyleText.UStyle. For the chosen style it writes fixed numbers or udtDefault values into
' udtSetting (and, for two styles, udtAccess), then shows each value in its form control after
' multiplying by udtGlobal.dUnits. Each branch sets a field before the control that reads it, so a
' control always shows the value just stored. Train length and raised waist are only filled in
' when they are still zero, so an earlier nonzero choice survives. Any exception is passed to
' GeneralError instead of reaching the caller.
Partial Module modHistoricInitialOptions
    ''' <summary>
    ''' Works only on shared state: it reads udtStyleText, udtMeas, udtDefault and udtGlobal, and
    ''' writes udtSetting, udtAccess and the Text of the form controls. A style name with no
    ''' matching Case changes nothing, because there is no Case Else. Calling it twice for the same
    ''' style gives the same result, since every stored value is a constant, a default or a
    ''' measurement.
    ''' </summary>
    Friend Sub InitialHistoricPMB02Settings()
        ' Assignments run one at a time, so if a later step throws, the fields and controls set
        ' earlier in that branch keep their new values. Nothing is rolled back.
        Try
            'OPTIONS IN DESIRED MENU ORDER


            Select Case udtStyleText.UStyle
                ' TrainLength is checked for zero before the default of 8 is written, so a train
                ' length the user has already set is kept. A stored 12 stays 12. Every branch that
                ' sets a train repeats this test.
                Case "18th Chemise Reine"
                    If udtSetting.TrainLength = 0 Then
                        udtSetting.TrainLength = 8
                    End If
                    ' CInt rounds half to even. If dUnits were 1.5, a train of 8 gives 12.0 and
                    ' shows "12". A train of 7 gives 10.5 and shows "10", not "11".
                    txtTrainLength.Text = CInt(udtSetting.TrainLength * udtGlobal.dUnits).ToString
                    udtSetting.FinLength = udtDefault.SheathMaxiLen
                    ' The bodice control shows udtMeas.Cb plus FinLength, but only FinLength is
                    ' stored. With Cb 16 and FinLength 40, FinLength keeps 40 and the box shows 56
                    ' when dUnits is 1. Any code that reads this box back has to take Cb off
                    ' again.
                    cmbBodiceLength.Text = CInt((udtMeas.Cb + udtSetting.FinLength) * udtGlobal.dUnits).ToString
                ' Besides the train, this branch sets flare, neckline, a two-part sleeve (elbow
                ' depth and circumference, then full length and hem) and the bodice length.
                Case "16th Early Gown"
                    If udtSetting.TrainLength = 0 Then
                        udtSetting.TrainLength = 8
                    End If
                    txtTrainLength.Text = CInt(udtSetting.TrainLength * udtGlobal.dUnits).ToString
                    ' HemFlare is a fixed 25 here. It is 40 for the mid gown, 4 for the second
                    ' early 17th gown, 15 for the late 19th gown, and 10 or 20 for the surcotes.
                    udtSetting.HemFlare = 25
                    cmbFlare.Text = CInt(udtSetting.HemFlare * udtGlobal.dUnits).ToString
                    udtSetting.FNeckDepth = 5
                    udtSetting.BNeckDepth = 5
                    udtSetting.NeckWidth = 3
                    ' The neck controls show the plain product with no rounding. This keeps
                    ' fractional depths such as the 0.5 used by other branches: with dUnits 1.5,
                    ' 0.5 shows as "0.75", where CInt would show "1".
                    cmbFNeckDepth.Text = (udtSetting.FNeckDepth * udtGlobal.dUnits).ToString
                    cmbBNeckDepth.Text = (udtSetting.BNeckDepth * udtGlobal.dUnits).ToString
                    cmbNeckWidth.Text = (udtSetting.NeckWidth * udtGlobal.dUnits).ToString
                    udtSetting.SleeveHemCir = 40
                    ' Sleeve values go through RoundNum, not CInt, so their shown form can differ
                    ' from the CInt-rounded lengths in the same branch.
                    txtSleeveHemCir.Text = RoundNum(udtSetting.SleeveHemCir * udtGlobal.dUnits).ToString
                    ' The elbow depth and elbow circumference reuse the short-sleeve defaults. The
                    ' full sleeve length reuses the wrist default.
                    udtSetting.SleeveElbowDepth = udtDefault.SleeveShortLen
                    cmbSleeveElbowDepth.Text = RoundNum(udtSetting.SleeveElbowDepth * udtGlobal.dUnits).ToString
                    udtSetting.SleeveElbowCir = udtDefault.SleeveShortHem
                    cmbSleeveElbowCir.Text = RoundNum(udtSetting.SleeveElbowCir * udtGlobal.dUnits).ToString
                    udtSetting.SleeveLength = udtDefault.SleeveWristLen
                    txtSleeveLength.Text = RoundNum(udtSetting.SleeveLength * udtGlobal.dUnits).ToString
                    udtSetting.FinLength = udtDefault.SheathMaxiLen
                    cmbBodiceLength.Text = CInt((udtMeas.Cb + udtSetting.FinLength) * udtGlobal.dUnits).ToString
                ' This style stores its length in SkirtFinLength and shows it in cmbSkirtLength
                ' without adding udtMeas.Cb. FinLength and the bodice box are left as they were.
                Case "16th Empire Gown"
                    If udtSetting.TrainLength = 0 Then
                        udtSetting.TrainLength = 8
                    End If
                    txtTrainLength.Text = CInt(udtSetting.TrainLength * udtGlobal.dUnits).ToString
                    udtSetting.NeckWidth = 3
                    cmbNeckWidth.Text = (udtSetting.NeckWidth * udtGlobal.dUnits).ToString
                    ' The sleeve hem is a fixed 8, not udtDefault.SleeveWristHem. The two surcote
                    ' branches use the same fixed 8.
                    udtSetting.SleeveHemCir = 8
                    txtSleeveHemCir.Text = RoundNum(udtSetting.SleeveHemCir * udtGlobal.dUnits).ToString
                    udtSetting.SleeveLength = udtDefault.SleeveWristLen
                    txtSleeveLength.Text = RoundNum(udtSetting.SleeveLength * udtGlobal.dUnits).ToString
                    udtSetting.SkirtFinLength = udtDefault.SkirtMaxiLen
                    cmbSkirtLength.Text = CInt(udtSetting.SkirtFinLength * udtGlobal.dUnits).ToString
                ' The train default is applied last in this branch. Its order among the other
                ' steps does not matter, because no other value here reads TrainLength.
                Case "16th Mid Gown"
                    udtSetting.HemFlare = 40
                    cmbFlare.Text = CInt(udtSetting.HemFlare * udtGlobal.dUnits).ToString
                    udtSetting.FNeckDepth = 5
                    udtSetting.BNeckDepth = 5
                    udtSetting.NeckWidth = 3
                    cmbFNeckDepth.Text = (udtSetting.FNeckDepth * udtGlobal.dUnits).ToString
                    cmbBNeckDepth.Text = (udtSetting.BNeckDepth * udtGlobal.dUnits).ToString
                    cmbNeckWidth.Text = (udtSetting.NeckWidth * udtGlobal.dUnits).ToString
                    udtSetting.SleeveHemCir = 40
                    txtSleeveHemCir.Text = RoundNum(udtSetting.SleeveHemCir * udtGlobal.dUnits).ToString
                    udtSetting.SleeveLength = udtDefault.SleeveWristLen
                    txtSleeveLength.Text = RoundNum(udtSetting.SleeveLength * udtGlobal.dUnits).ToString
                    udtSetting.SleeveElbowDepth = udtDefault.SleeveShortLen
                    cmbSleeveElbowDepth.Text = RoundNum(udtSetting.SleeveElbowDepth * udtGlobal.dUnits).ToString
                    udtSetting.SleeveElbowCir = udtDefault.SleeveShortHem
                    cmbSleeveElbowCir.Text = RoundNum(udtSetting.SleeveElbowCir * udtGlobal.dUnits).ToString
                    udtSetting.SkirtFinLength = udtDefault.SkirtMaxiLen
                    cmbSkirtLength.Text = CInt(udtSetting.SkirtFinLength * udtGlobal.dUnits).ToString
                    If udtSetting.TrainLength = 0 Then
                        udtSetting.TrainLength = 8
                    End If
                    txtTrainLength.Text = CInt(udtSetting.TrainLength * udtGlobal.dUnits).ToString
                ' This style sets a collar and a sleeve cuff width of 2. Its sleeve hem is the
                ' wrist default instead of a fixed number.
                Case "16th Late Gown"
                    udtSetting.CollarWidth = 3
                    cmbCollar.Text = CInt(udtSetting.CollarWidth * udtGlobal.dUnits).ToString
                    udtSetting.FNeckDepth = 5
                    udtSetting.BNeckDepth = 5
                    udtSetting.NeckWidth = 3
                    cmbFNeckDepth.Text = (udtSetting.FNeckDepth * udtGlobal.dUnits).ToString
                    cmbBNeckDepth.Text = (udtSetting.BNeckDepth * udtGlobal.dUnits).ToString
                    cmbNeckWidth.Text = (udtSetting.NeckWidth * udtGlobal.dUnits).ToString
                    udtSetting.SleeveHemCir = udtDefault.SleeveWristHem
                    txtSleeveHemCir.Text = RoundNum(udtSetting.SleeveHemCir * udtGlobal.dUnits).ToString
                    udtSetting.SleeveLength = udtDefault.SleeveWristLen
                    txtSleeveLength.Text = RoundNum(udtSetting.SleeveLength * udtGlobal.dUnits).ToString
                    udtSetting.SleeveCuffWidth = 2
                    cmbSleeveCuffWidth.Text = CInt(udtSetting.SleeveCuffWidth * udtGlobal.dUnits).ToString
                    udtSetting.SkirtFinLength = udtDefault.SkirtMaxiLen
                    cmbSkirtLength.Text = CInt(udtSetting.SkirtFinLength * udtGlobal.dUnits).ToString
                    If udtSetting.TrainLength = 0 Then
                        udtSetting.TrainLength = 8
                    End If
                    txtTrainLength.Text = CInt(udtSetting.TrainLength * udtGlobal.dUnits).ToString
                ' The elbow depth below is computed from udtDefault.SleeveWristLen directly, not
                ' from udtSetting.SleeveLength. So it does not depend on SleeveLength being set
                ' first.
                Case "17th Early Gown 1"
                    udtSetting.SleeveGathers = 2
                    cmbSleeveGathers.Text = CInt(udtSetting.SleeveGathers * udtGlobal.dUnits).ToString
                    ' The elbow depth comes from the default wrist length that this branch stores
                    ' in SleeveLength a few lines below. A length of 23 gives 23 / 2 + 1 = 12.5,
                    ' which CInt rounds to the even 12.
                    udtSetting.SleeveElbowDepth = CInt(udtDefault.SleeveWristLen / 2 + 1)
                    ' The elbow depth is already whole after its own CInt, so this CInt only
                    ' rounds the product with dUnits.
                    cmbSleeveElbowDepth.Text = CInt(udtSetting.SleeveElbowDepth * udtGlobal.dUnits).ToString
                    udtSetting.SleeveHemCir = udtDefault.SleeveWristHem
                    txtSleeveHemCir.Text = RoundNum(udtSetting.SleeveHemCir * udtGlobal.dUnits).ToString
                    udtSetting.SleeveLength = udtDefault.SleeveWristLen
                    txtSleeveLength.Text = RoundNum(udtSetting.SleeveLength * udtGlobal.dUnits).ToString
                    If udtSetting.TrainLength = 0 Then
                        udtSetting.TrainLength = 8
                    End If
                    txtTrainLength.Text = CInt(udtSetting.TrainLength * udtGlobal.dUnits).ToString
                    ' In this branch the collar box shows the plain product without CInt. With
                    ' dUnits 1.5, 6 shows "9", and a fractional product would keep its decimals.
                    udtSetting.CollarWidth = 6
                    cmbCollar.Text = (udtSetting.CollarWidth * udtGlobal.dUnits).ToString
                    ' The neckline is set very small (0.5 deep front and back, 0.25 wide), next to
                    ' a wide collar of 6.
                    udtSetting.FNeckDepth = 0.5
                    udtSetting.BNeckDepth = 0.5
                    udtSetting.NeckWidth = 0.25
                    cmbFNeckDepth.Text = (udtSetting.FNeckDepth * udtGlobal.dUnits).ToString
                    cmbBNeckDepth.Text = (udtSetting.BNeckDepth * udtGlobal.dUnits).ToString
                    cmbNeckWidth.Text = (udtSetting.NeckWidth * udtGlobal.dUnits).ToString
                    udtSetting.SkirtFinLength = udtDefault.SkirtMaxiLen
                    cmbSkirtLength.Text = CInt(udtSetting.SkirtFinLength * udtGlobal.dUnits).ToString
                ' This branch sets no neckline and no train. Those udtSetting fields and their
                ' boxes keep whatever they held before.
                Case "17th Early Gown 2"
                    udtSetting.HemFlare = 4
                    cmbFlare.Text = CInt(udtSetting.HemFlare * udtGlobal.dUnits).ToString
                    udtSetting.CollarWidth = 6
                    cmbCollar.Text = CInt(udtSetting.CollarWidth * udtGlobal.dUnits).ToString
                    udtSetting.SleeveLength = udtDefault.SleeveElbowLen
                    txtSleeveLength.Text = RoundNum(udtSetting.SleeveLength * udtGlobal.dUnits).ToString
                    udtSetting.SleeveHemCir = udtDefault.SleeveElbowHem
                    txtSleeveHemCir.Text = RoundNum(udtSetting.SleeveHemCir * udtGlobal.dUnits).ToString
                    ' FinLength is taken from udtSetting.HipDepth, so HipDepth must already hold a
                    ' value when this runs. With HipDepth 8.5, CInt gives 8 (half to even); 9.5
                    ' would give 10.
                    udtSetting.FinLength = CInt(udtSetting.HipDepth)
                    cmbBodiceLength.Text = CInt((udtMeas.Cb + udtSetting.FinLength) * udtGlobal.dUnits).ToString
                    udtSetting.SkirtFinLength = udtDefault.SkirtMaxiLen
                    cmbSkirtLength.Text = CInt(udtSetting.SkirtFinLength * udtGlobal.dUnits).ToString
                ' The sleeve is the elbow-length default with gathers of 2. The neckline is 4 deep
                ' front and back and 1 wide.
                Case "17th Mid Gown"
                    udtSetting.SkirtFinLength = udtDefault.SkirtMaxiLen
                    cmbSkirtLength.Text = CInt(udtSetting.SkirtFinLength * udtGlobal.dUnits).ToString
                    udtSetting.SleeveLength = udtDefault.SleeveElbowLen
                    txtSleeveLength.Text = RoundNum(udtSetting.SleeveLength * udtGlobal.dUnits).ToString
                    udtSetting.SleeveGathers = 2
                    cmbSleeveGathers.Text = CInt(udtSetting.SleeveGathers * udtGlobal.dUnits).ToString
                    udtSetting.FNeckDepth = 4
                    cmbFNeckDepth.Text = (udtSetting.FNeckDepth * udtGlobal.dUnits).ToString
                    udtSetting.BNeckDepth = 4
                    cmbBNeckDepth.Text = (udtSetting.BNeckDepth * udtGlobal.dUnits).ToString
                    udtSetting.NeckWidth = 1
                    cmbNeckWidth.Text = (udtSetting.NeckWidth * udtGlobal.dUnits).ToString
                    If udtSetting.TrainLength = 0 Then
                        udtSetting.TrainLength = 8
                    End If
                    txtTrainLength.Text = CInt(udtSetting.TrainLength * udtGlobal.dUnits).ToString
                ' The cuff length comes from the short-sleeve hem default. Here it is shown as a
                ' plain product, while the 19th early gown passes it through RoundNum.
                Case "17th Mantua"
                    udtSetting.SleeveCuffLength = udtDefault.SleeveShortHem
                    cmbSleeveCuffLength.Text = (udtSetting.SleeveCuffLength * udtGlobal.dUnits).ToString
                    ' SleeveCapHeight is set to -1, and no control on this path mirrors it. Later
                    ' code sees it only through udtSetting.
                    udtSetting.SleeveCapHeight = -1
                    udtSetting.SleeveLength = udtDefault.SleeveThreeQtrLen
                    ' Here the sleeve length is shown with CInt, not RoundNum. The late 18th gown
                    ' does the same.
                    txtSleeveLength.Text = CInt(udtSetting.SleeveLength * udtGlobal.dUnits).ToString
                    udtSetting.SleeveGathers = 2
                    cmbSleeveGathers.Text = CInt(udtSetting.SleeveGathers * udtGlobal.dUnits).ToString
                    udtSetting.FinLength = udtDefault.SheathMaxiLen
                    cmbBodiceLength.Text = CInt((udtMeas.Cb + udtSetting.FinLength) * udtGlobal.dUnits).ToString
                    ' SkirtFinLength takes the same default as FinLength. No control is updated
                    ' for it in this branch.
                    udtSetting.SkirtFinLength = udtDefault.SheathMaxiLen
                    udtSetting.FNeckDepth = 0.5
                    cmbFNeckDepth.Text = (udtSetting.FNeckDepth * udtGlobal.dUnits).ToString
                    udtSetting.BNeckDepth = 2
                    cmbBNeckDepth.Text = (udtSetting.BNeckDepth * udtGlobal.dUnits).ToString
                    udtSetting.NeckWidth = 3
                    cmbNeckWidth.Text = (udtSetting.NeckWidth * udtGlobal.dUnits).ToString
                    udtSetting.CfWaistDepth = 5
                    cmbCfWaistDepth.Text = (udtSetting.CfWaistDepth * udtGlobal.dUnits).ToString
                    ' The udtAccess length is udtMeas.Cf minus 3. With Cf 14 it is 11. If Cf were
                    ' under 3 the result would be negative, and the code does not clamp it. The
                    ' width is a fixed 12.
                    udtAccess.Length = udtMeas.Cf - 3
                    cmbALength.Text = CInt(udtAccess.Length * udtGlobal.dUnits).ToString
                    udtAccess.Width = 12
                    cmbAWidth.Text = CInt(udtAccess.Width * udtGlobal.dUnits).ToString
                ' Same neckline as the late 18th gown (8 deep in front, 2 at back, 3 wide). It
                ' adds elbow-length gathered sleeves and the same udtAccess sizes as the mantua.
                Case "18th Early Gown"
                    udtSetting.SleeveGathers = 2
                    cmbSleeveGathers.Text = CInt(udtSetting.SleeveGathers * udtGlobal.dUnits).ToString
                    udtSetting.SleeveLength = udtDefault.SleeveElbowLen
                    txtSleeveLength.Text = RoundNum(udtSetting.SleeveLength * udtGlobal.dUnits).ToString
                    udtSetting.FNeckDepth = 8
                    udtSetting.BNeckDepth = 2
                    udtSetting.NeckWidth = 3
                    cmbFNeckDepth.Text = (udtSetting.FNeckDepth * udtGlobal.dUnits).ToString
                    cmbBNeckDepth.Text = (udtSetting.BNeckDepth * udtGlobal.dUnits).ToString
                    cmbNeckWidth.Text = (udtSetting.NeckWidth * udtGlobal.dUnits).ToString
                    udtSetting.FinLength = udtDefault.SheathMaxiLen
                    cmbBodiceLength.Text = CInt((udtMeas.Cb + udtSetting.FinLength) * udtGlobal.dUnits).ToString
                    If udtSetting.TrainLength = 0 Then
                        udtSetting.TrainLength = 8
                    End If
                    txtTrainLength.Text = CInt(udtSetting.TrainLength * udtGlobal.dUnits).ToString
                    udtAccess.Length = udtMeas.Cf - 3
                    cmbALength.Text = CInt(udtAccess.Length * udtGlobal.dUnits).ToString
                    udtAccess.Width = 12
                    cmbAWidth.Text = CInt(udtAccess.Width * udtGlobal.dUnits).ToString
                ' This branch has no gathers and no udtAccess values. Its sleeve runs to the wrist
                ' with the wrist hem default.
                Case "18th Late Gown"
                    udtSetting.FNeckDepth = 8
                    udtSetting.BNeckDepth = 2
                    udtSetting.NeckWidth = 3
                    cmbFNeckDepth.Text = (udtSetting.FNeckDepth * udtGlobal.dUnits).ToString
                    cmbBNeckDepth.Text = (udtSetting.BNeckDepth * udtGlobal.dUnits).ToString
                    cmbNeckWidth.Text = (udtSetting.NeckWidth * udtGlobal.dUnits).ToString
                    udtSetting.FinLength = udtDefault.SheathMaxiLen
                    cmbBodiceLength.Text = CInt((udtMeas.Cb + udtSetting.FinLength) * udtGlobal.dUnits).ToString
                    If udtSetting.TrainLength = 0 Then
                        udtSetting.TrainLength = 8
                    End If
                    txtTrainLength.Text = CInt(udtSetting.TrainLength * udtGlobal.dUnits).ToString
                    udtSetting.SleeveLength = udtDefault.SleeveWristLen
                    txtSleeveLength.Text = CInt(udtSetting.SleeveLength * udtGlobal.dUnits).ToString
                    udtSetting.SleeveHemCir = udtDefault.SleeveWristHem
                    txtSleeveHemCir.Text = RoundNum(udtSetting.SleeveHemCir * udtGlobal.dUnits).ToString
                ' This branch touches the most options, including bodice and skirt gathers.
                ' Gathers are scaled and passed through RoundNum like the sleeve values.
                Case "19th Early Gown"
                    udtSetting.CollarWidth = 2
                    cmbCollar.Text = CInt(udtSetting.CollarWidth * udtGlobal.dUnits).ToString
                    udtSetting.SleeveGathers = 2
                    cmbSleeveGathers.Text = CInt(udtSetting.SleeveGathers * udtGlobal.dUnits).ToString
                    udtSetting.SleeveCuffLength = udtDefault.SleeveShortHem
                    cmbSleeveCuffLength.Text = RoundNum(udtSetting.SleeveCuffLength * udtGlobal.dUnits).ToString
                    udtSetting.BodiceGathers = 5
                    cmbBodiceGathers.Text = RoundNum(udtSetting.BodiceGathers * udtGlobal.dUnits).ToString
                    udtSetting.SkirtGathers = 2
                    cmbSkirtGathers.Text = RoundNum(udtSetting.SkirtGathers * udtGlobal.dUnits).ToString
                    udtSetting.FinLength = udtDefault.SheathMaxiLen
                    cmbBodiceLength.Text = CInt((udtMeas.Cb + udtSetting.FinLength) * udtGlobal.dUnits).ToString
                    ' RaiseWaist works like TrainLength: 3 is written only when the stored value
                    ' is zero, so a raised waist the user already chose is kept.
                    If udtSetting.RaiseWaist = 0 Then
                        udtSetting.RaiseWaist = 3
                    End If
                    cmbRaiseWaist.Text = CInt(udtSetting.RaiseWaist * udtGlobal.dUnits).ToString
                    If udtSetting.TrainLength = 0 Then
                        udtSetting.TrainLength = 8
                    End If
                    txtTrainLength.Text = CInt(udtSetting.TrainLength * udtGlobal.dUnits).ToString
                    ' The sleeve length is the elbow default but the hem is the wrist default.
                    ' Each comes from its own udtDefault field.
                    udtSetting.SleeveLength = udtDefault.SleeveElbowLen
                    txtSleeveLength.Text = RoundNum(udtSetting.SleeveLength * udtGlobal.dUnits).ToString
                    udtSetting.SleeveHemCir = udtDefault.SleeveWristHem
                    txtSleeveHemCir.Text = RoundNum(udtSetting.SleeveHemCir * udtGlobal.dUnits).ToString
                    ' TorsoCir is the waist measurement plus 3, for example 28 gives 31. No
                    ' control shows it.
                    udtSetting.TorsoCir = udtMeas.WaistCir + 3
                    udtSetting.FNeckDepth = 4
                    cmbFNeckDepth.Text = (udtSetting.FNeckDepth * udtGlobal.dUnits).ToString
                    udtSetting.BNeckDepth = 4
                    cmbBNeckDepth.Text = (udtSetting.BNeckDepth * udtGlobal.dUnits).ToString
                    ' NeckWidth is based on udtMeas.ShLth minus 1 and rounded by CInt. ShLth 5.5
                    ' gives 4.5, which rounds to 4; ShLth 6.5 gives 5.5, which rounds to 6. The
                    ' box then shows the plain scaled product.
                    udtSetting.NeckWidth = CInt(udtMeas.ShLth - 1)
                    cmbNeckWidth.Text = (udtSetting.NeckWidth * udtGlobal.dUnits).ToString
                ' The two mid 19th gown branches are the same except for collar width, 8 here and
                ' 2 in the next. Both set SkirtFinLength from the sheath default, not the skirt
                ' default.
                Case "19th Mid Gown 1"
                    udtSetting.CollarWidth = 8
                    cmbCollar.Text = CInt(udtSetting.CollarWidth * udtGlobal.dUnits).ToString
                    udtSetting.SkirtGathers = 2
                    cmbSkirtGathers.Text = RoundNum(udtSetting.SkirtGathers * udtGlobal.dUnits).ToString
                    udtSetting.SkirtFinLength = udtDefault.SheathMaxiLen
                    ' This branch fills cmbSkirtLength from SkirtFinLength. It does not touch
                    ' cmbBodiceLength or FinLength.
                    cmbSkirtLength.Text = CInt(udtSetting.SkirtFinLength * udtGlobal.dUnits).ToString
                    udtSetting.FNeckDepth = 0.5
                    udtSetting.BNeckDepth = 0.5
                    udtSetting.NeckWidth = 0.5
                    cmbFNeckDepth.Text = (udtSetting.FNeckDepth * udtGlobal.dUnits).ToString
                    cmbBNeckDepth.Text = (udtSetting.BNeckDepth * udtGlobal.dUnits).ToString
                    cmbNeckWidth.Text = (udtSetting.NeckWidth * udtGlobal.dUnits).ToString
                Case "19th Mid Gown 2"
                    udtSetting.CollarWidth = 2
                    cmbCollar.Text = CInt(udtSetting.CollarWidth * udtGlobal.dUnits).ToString
                    udtSetting.SkirtGathers = 2
                    cmbSkirtGathers.Text = RoundNum(udtSetting.SkirtGathers * udtGlobal.dUnits).ToString
                    udtSetting.SkirtFinLength = udtDefault.SheathMaxiLen
                    cmbSkirtLength.Text = CInt(udtSetting.SkirtFinLength * udtGlobal.dUnits).ToString
                    udtSetting.FNeckDepth = 0.5
                    udtSetting.BNeckDepth = 0.5
                    udtSetting.NeckWidth = 0.5
                    cmbFNeckDepth.Text = (udtSetting.FNeckDepth * udtGlobal.dUnits).ToString
                    cmbBNeckDepth.Text = (udtSetting.BNeckDepth * udtGlobal.dUnits).ToString
                    cmbNeckWidth.Text = (udtSetting.NeckWidth * udtGlobal.dUnits).ToString
                ' Only this branch sets CbWaistDepth. Front and back waist depths are both 3, and
                ' the neckline is 2 on every side.
                Case "19th Late Gown"
                    udtSetting.SkirtFinLength = udtDefault.SheathMaxiLen
                    cmbSkirtLength.Text = CInt(udtSetting.SkirtFinLength * udtGlobal.dUnits).ToString
                    udtSetting.CollarWidth = 2
                    cmbCollar.Text = CInt(udtSetting.CollarWidth * udtGlobal.dUnits).ToString
                    udtSetting.HemFlare = 15
                    cmbFlare.Text = CInt(udtSetting.HemFlare * udtGlobal.dUnits).ToString
                    If udtSetting.TrainLength = 0 Then
                        udtSetting.TrainLength = 8
                    End If
                    txtTrainLength.Text = CInt(udtSetting.TrainLength * udtGlobal.dUnits).ToString
                    udtSetting.FNeckDepth = 2
                    cmbFNeckDepth.Text = (udtSetting.FNeckDepth * udtGlobal.dUnits).ToString
                    udtSetting.BNeckDepth = 2
                    cmbBNeckDepth.Text = (udtSetting.BNeckDepth * udtGlobal.dUnits).ToString
                    udtSetting.NeckWidth = 2
                    cmbNeckWidth.Text = (udtSetting.NeckWidth * udtGlobal.dUnits).ToString
                    udtSetting.CfWaistDepth = 3
                    cmbCfWaistDepth.Text = (udtSetting.CfWaistDepth * udtGlobal.dUnits).ToString
                    udtSetting.CbWaistDepth = 3
                    cmbCbWaistDepth.Text = (udtSetting.CbWaistDepth * udtGlobal.dUnits).ToString
                ' The cloak uses the same rule as the 19th early gown: NeckWidth is CInt of ShLth
                ' minus 1. It also has an elbow-length sleeve with a wrist-sized hem.
                Case "Cloak"
                    udtSetting.FinLength = udtDefault.SheathMaxiLen
                    cmbBodiceLength.Text = CInt((udtMeas.Cb + udtSetting.FinLength) * udtGlobal.dUnits).ToString
                    udtSetting.CollarWidth = 1
                    cmbCollar.Text = CInt(udtSetting.CollarWidth * udtGlobal.dUnits).ToString
                    udtSetting.FNeckDepth = 2
                    udtSetting.BNeckDepth = 2
                    udtSetting.NeckWidth = CInt(udtMeas.ShLth - 1)
                    cmbFNeckDepth.Text = (udtSetting.FNeckDepth * udtGlobal.dUnits).ToString
                    cmbBNeckDepth.Text = (udtSetting.BNeckDepth * udtGlobal.dUnits).ToString
                    cmbNeckWidth.Text = (udtSetting.NeckWidth * udtGlobal.dUnits).ToString
                    udtSetting.SleeveLength = udtDefault.SleeveElbowLen
                    txtSleeveLength.Text = RoundNum(udtSetting.SleeveLength * udtGlobal.dUnits).ToString
                    udtSetting.SleeveHemCir = udtDefault.SleeveWristHem
                    txtSleeveHemCir.Text = RoundNum(udtSetting.SleeveHemCir * udtGlobal.dUnits).ToString
                ' The two surcote branches differ only in flare (10 or 20) and collar width (2 or
                ' 5). Both leave the front neck depth as it was and set only the back depth.
                Case "Surcote 3"
                    udtSetting.HemFlare = 10
                    cmbFlare.Text = CInt(udtSetting.HemFlare * udtGlobal.dUnits).ToString
                    udtSetting.BNeckDepth = 1.5
                    cmbBNeckDepth.Text = (udtSetting.BNeckDepth * udtGlobal.dUnits).ToString
                    udtSetting.CollarWidth = 2
                    cmbCollar.Text = CInt(udtSetting.CollarWidth * udtGlobal.dUnits).ToString
                    udtSetting.SleeveLength = udtDefault.SleeveWristLen
                    txtSleeveLength.Text = RoundNum(udtSetting.SleeveLength * udtGlobal.dUnits).ToString
                    udtSetting.SleeveHemCir = 8
                    txtSleeveHemCir.Text = RoundNum(udtSetting.SleeveHemCir * udtGlobal.dUnits).ToString
                    udtSetting.FinLength = udtDefault.SheathMaxiLen
                    cmbBodiceLength.Text = CInt((udtMeas.Cb + udtSetting.FinLength) * udtGlobal.dUnits).ToString
                Case "Surcote 4"
                    udtSetting.HemFlare = 20
                    cmbFlare.Text = CInt(udtSetting.HemFlare * udtGlobal.dUnits).ToString
                    udtSetting.BNeckDepth = 1.5
                    cmbBNeckDepth.Text = (udtSetting.BNeckDepth * udtGlobal.dUnits).ToString
                    udtSetting.CollarWidth = 5
                    cmbCollar.Text = CInt(udtSetting.CollarWidth * udtGlobal.dUnits).ToString
                    udtSetting.SleeveLength = udtDefault.SleeveWristLen
                    txtSleeveLength.Text = RoundNum(udtSetting.SleeveLength * udtGlobal.dUnits).ToString
                    udtSetting.SleeveHemCir = 8
                    txtSleeveHemCir.Text = RoundNum(udtSetting.SleeveHemCir * udtGlobal.dUnits).ToString
                    udtSetting.FinLength = udtDefault.SheathMaxiLen
                    cmbBodiceLength.Text = CInt((udtMeas.Cb + udtSetting.FinLength) * udtGlobal.dUnits).ToString
            End Select

        Catch ex As Exception
            ' The procedure name is read through reflection at run time, so the text passed on
            ' stays the same as the method name.
            Dim strProcName As String = System.Reflection.MethodBase.GetCurrentMethod.Name
            ' The exception is handed to GeneralError and not rethrown, so the caller returns
            ' normally even when the branch stopped partway.
            GeneralError(strProcName, ex)
        End Try
    End Sub
End Module
