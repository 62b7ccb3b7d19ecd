''' <summary>
''' Fills the shared setting, default and style records with factory values for a garment design,
''' deriving many of them from body measurements in udtMeas and from the shared lengths gdShWrist,
''' gdSideseam and gdWristCir. LoadFactoryDesignDefaultSettings is the entry point: it seeds those
''' lengths, writes values into udtSetting and udtDefault, then calls the pant, sleeve, general and
''' shirt loaders. The order matters because the sleeve loader reads udtSetting.SleeveElbowDepth and
''' the shirt loader reads udtSetting.KneeDepth, so both must already be written.
''' </summary>
Module modDesignDefaultSettings

    Friend Sub LoadFactoryDesignDefaultSettings()

        udtSetting.StretchType = 0

        GetStretchReduction()

        udtSetting.ZipperType = 0

        ' Zero means the length is not yet set, so each derived length is filled only when zero
        ' and a nonzero value from earlier is kept.
        If gdShWrist = 0 Then
            ' For example, height 64 gives 64 * 0.35 = 22.4 before RoundNum.
            gdShWrist = RoundNum(udtMeas.Height * 0.35)
        End If

        If gdSideseam = 0 Then
            ' For example, height 64 and Cb 16 give 64 - 16 - 8 = 40.
            gdSideseam = RoundNum(udtMeas.Height - udtMeas.Cb - 8)
        End If

        If gdWristCir = 0 Then
            gdWristCir = RoundNum(udtMeas.Bicep - 1)
        End If

        ' Skirts get ePullon, and every other garment type gets eFitted, in both udtStyle and
        ' udtDefault.
        Select Case giGarmentType
            Case Is = ENUM_GarmentType.Skirt
                udtStyle.WaistFit = eWaistFit.ePullon
                udtStyleText.WaistFit = "Fitted"
                udtDefault.WaistFit = eWaistFit.ePullon
            Case Else
                udtStyle.WaistFit = eWaistFit.eFitted
                udtStyleText.WaistFit = "UnFitted"
                udtDefault.WaistFit = eWaistFit.eFitted
        End Select

        udtSetting.CollarBandHeight = 0.5
        udtSetting.CollarBandWidth = 1.0

        udtSetting.CasingWidth = 1
        udtSetting.CrotchWidth = 2

        udtSetting.SeamAll = 0.625
        udtSetting.FacingWidth = 2

        udtSetting.HemWidth = 2
        udtSetting.Blousing = ENUM_Blousing.None
        udtSetting.RaiseWaist = 0.0
        udtSetting.BeltWidth = 2

        ' udtDefault.ShellSleeveHemCir is not assigned anywhere in this routine, so it carries
        ' whatever value it held on entry.
        udtSetting.SleeveHemCir = udtDefault.ShellSleeveHemCir
        udtSetting.SleeveHemWidth = 2
        ' The elbow depth is a third of the shoulder-to-wrist length, so 22.4 gives about 7.47;
        ' the sleeve loader later derives the short and elbow lengths from it.
        udtSetting.SleeveElbowDepth = gdShWrist / 3
        udtSetting.SleeveElbowCir = 10
        udtSetting.SleeveFlare = 4
        udtSetting.SleeveCuffWidth = 2
        udtSetting.SleeveCuffLength = RoundNum(gdWristCir + 1.5)
        udtSetting.SleeveCapHeight = 0
        udtSetting.SleeveGathers = 3
        udtStyle.SleeveLenOption = LenOpt.Elbow

        udtSetting.CollarWidth = 2

        udtSetting.WaistbandWidth = 1

        ' The knee depth is half the side seam plus 3, so 40 gives 23; the shirt loader reads this
        ' value.
        udtSetting.KneeDepth = RoundNum(gdSideseam / 2 + 3)
        udtSetting.KneeCir = 0.5
        udtSetting.PantFlare = 5
        udtStyle.PantLenOption = 5
        udtSetting.HemFlare = 5
        udtSetting.CfExtension = 0
        udtSetting.CbExtension = 0
        udtSetting.StrapWidth = 2

        udtSetting.FrontHemDepth = 3

        udtSetting.UPocketHeight = 4
        udtSetting.UPocketWidth = 3
        udtSetting.LPocketHeight = 4
        udtSetting.LPocketWidth = 3
        udtSetting.UFLapHeight = 2
        udtSetting.UFlapWidth = 3

        udtSetting.PktOpen = 1
        ' Pocket and bag depths follow udtSetting.HipDepth, which this module never sets. A
        ' HipDepth below 5 gives a bag depth of 3; otherwise the depth is 14 - HipDepth, so 8
        ' gives 6.
        udtSetting.PktDepth = udtSetting.HipDepth - 1

        If udtSetting.HipDepth - 1 < 4 Then
            udtSetting.BagDepth = 3
        Else
            udtSetting.BagDepth = 14 - udtSetting.HipDepth
        End If

        ' udtDefault gets largely the same values as udtSetting, but here PantFlare is 4 rather
        ' than 5 and KneeDepth is not rounded.
        udtDefault.SeamAll = 0.625
        udtDefault.FacingWidth = 2

        udtDefault.HemWidth = 2
        udtDefault.SleeveHemCir = udtMeas.Bicep - 1
        udtDefault.SleeveHemWidth = 2
        udtDefault.SleeveElbowDepth = gdShWrist / 3
        udtDefault.SleeveElbowCir = 10
        udtDefault.SleeveFlare = 4
        udtDefault.SleeveCuffWidth = 2
        udtDefault.SleeveCuffLength = 7
        udtDefault.SleeveCuffLength = RoundNum(gdWristCir + 1.5)
        udtDefault.SleeveCapHeight = 0
        udtDefault.SleeveGathers = 3
        udtDefault.SleeveLengthOption = LenOpt.Elbow

        udtDefault.CollarWidth = 2

        udtDefault.PantCrotchCut = 1
        udtDefault.WaistbandWidth = 1

        udtDefault.KneeDepth = gdSideseam / 2 + 3
        udtDefault.KneeWidth = 0.5
        udtDefault.PantFlare = 4
        udtDefault.PantLengthOption = 5
        udtDefault.HemFlare = 5
        udtDefault.CfExtension = 0
        udtDefault.CbExtension = 0

        udtDefault.PktOpen = 1
        udtDefault.PktDepth = udtSetting.HipDepth - 1
        If udtSetting.HipDepth - 1 < 4 Then
            udtDefault.BagDepth = 3
        Else
            udtDefault.BagDepth = 14 - udtSetting.HipDepth
        End If

        ' The sleeve loader must run after SleeveElbowDepth is set above, and the shirt loader
        ' after KneeDepth and gdSideseam.
        LoadPantFactoryDefaultSettings()

        LoadSleeveFactoryDefaultSettings()

        LoadFactorySettings()

        LoadShirtFactoryDefaultSettings()
        GetSleeveLength()
        GetPantLength()
        GetDefaultSleeveLength()
        GetDefaultPantLength()

        ' The finished length comes from ShirtShortLen, which the shirt loader set from HipDepth.
        udtSetting.FinLength = udtDefault.ShirtShortLen
        udtDefault.ShirtFinLength = udtDefault.ShirtShortLen
        udtDefault.FinLength = udtDefault.ShirtShortLen
        udtStyle.SheathLenOption = LenOpt.Short
        udtDefault.ShirtLengthOption = LenOpt.Short

        ' For a dress, a side seam of 40 gives a godet 20 high and 3 wide; every other type gets a
        ' fixed 5 by 5.
        Select Case giGarmentType
            Case Is = ENUM_GarmentType.Dress
                udtSetting.GodetHeight = gdSideseam / 2
                udtSetting.GodetWidth = 3
            Case Else
                udtSetting.GodetHeight = 5
                udtSetting.GodetWidth = 5

        End Select

        udtSetting.SleeveHemCir = udtSetting.SleeveHemCir

    End Sub
    Friend Sub LoadFactorySettings()

        udtSetting.CfWaistDepth = 3
        udtSetting.CbWaistDepth = 3
        udtSetting.ShoulderDartPos = 0
        udtSetting.FYokeDepth = 3
        udtSetting.BYokeDepth = 3
        ' This reads udtDefault.HipDepth, not udtSetting.HipDepth as the pocket settings do.
        udtSetting.LYokeDepth = udtDefault.HipDepth / 2

        udtSetting.ButtonWidth = 0.5
        udtSetting.PleatWidth = 2
        udtStyle.NumPleats = 20
        udtSetting.PantPanelWidth = 5
        udtSetting.SleevePleatWidth = 1
        udtSetting.RuffleWidth = 2
        udtSetting.KickPleatHeight = 7
        udtSetting.FrontHemDepth = 3

        udtSetting.PantCuffWidth = 1
        udtSetting.CollarSpread = 2
        udtSetting.CollarPoint = 2

        udtSetting.NotchAngle = 80
        udtSetting.NotchWidth = 2
        udtSetting.NotchDepth = 2
        udtSetting.LapelAngle = -15
        udtSetting.LapelWidth = 2
        udtSetting.NotchPoint = 2
        udtSetting.PeakDepth = 1

    End Sub
    Friend Sub LoadShirtFactoryDefaultSettings()

        ' The lengths run from hip to floor. For example, with a side seam of 40 and a knee depth
        ' of 23, thigh is 11.5, calf 28.5, ankle 38 and floor 40.
        udtDefault.ShirtShortLen = udtSetting.HipDepth
        udtDefault.ShirtThighLen = udtSetting.KneeDepth / 2
        udtDefault.ShirtKneeLen = udtSetting.KneeDepth
        udtDefault.ShirtCalfLen = gdSideseam - udtSetting.KneeDepth / 2
        udtDefault.ShirtAnkleLen = gdSideseam - 2
        udtDefault.ShirtFloorLen = gdSideseam

    End Sub
    Friend Sub LoadPantFactoryDefaultSettings()
        ' For example, an inseam of 30 gives shorts 10, bermuda 13, knee 15, capri 27 and ankle
        ' 30.
        udtDefault.PantShortsLen = giInseam / 2 - 5
        udtDefault.PantBermudaLen = giInseam / 2 - 2
        udtDefault.PantKneeLen = giInseam / 2
        udtDefault.PantCapriLen = giInseam - 3
        udtDefault.PantAnkleLen = giInseam

        ' For example, a hip circumference of 40 gives hems of shorts 22, bermuda 21, knee 17,
        ' capri 14 and ankle 15.
        udtDefault.PantShortsHem = udtMeas.HipCir * 0.5 + 2
        udtDefault.PantBermudaHem = udtMeas.HipCir * 0.5 + 1
        udtDefault.PantKneeHem = udtMeas.HipCir * 0.4 + 1
        udtDefault.PantCapriHem = udtMeas.HipCir * 0.4 - 2
        udtDefault.PantAnkleHem = udtMeas.HipCir * 0.4 - 1
    End Sub
    Friend Sub LoadSleeveFactoryDefaultSettings()
        ' Short and elbow lengths depend on udtSetting.SleeveElbowDepth; the three-quarter and
        ' wrist lengths subtract 9 and 6 from gdShWrist, so 22.4 gives 13.4 and 16.4.
        udtDefault.SleeveShortLen = udtSetting.SleeveElbowDepth - 2
        udtDefault.SleeveElbowLen = udtSetting.SleeveElbowDepth
        udtDefault.SleeveThreeQtrLen = gdShWrist - 9
        udtDefault.SleeveWristLen = gdShWrist - 6
        ' Only the short sleeve hem is wider than the bicep, by 1; the other three hems are the
        ' bicep less 1.
        udtDefault.SleeveShortHem = udtMeas.Bicep + 1
        udtDefault.SleeveElbowHem = udtMeas.Bicep - 1
        udtDefault.SleeveThreeQtrHem = udtMeas.Bicep - 1
        udtDefault.SleeveWristHem = udtMeas.Bicep - 1
    End Sub
End Module
