''' <summary>
''' Fills the shared udtSetting, udtDefault, udtStyle and udtStyleText records with starting pattern
''' values taken from body measurements and the global garment type. LoadFactoryDefaultSettings is
''' the entry point. It fills in missing wrist, side seam and wrist circumference values, then sets
''' general, sleeve, collar, pant and pocket values, then calls the pant, sleeve, general, sheath
''' and skirt loaders and the Get...Length routines, and last picks a starting sheath or skirt
''' length by garment type. The order matters: each loader reads values set before it, and the final
''' Select reads sheath lengths only after LoadSheathFactoryDefaultSettings has filled them.
''' </summary>
Module modDesignDefaultSettings
    Friend Sub LoadFactoryDefaultSettings()

        'GENERAL SETTINGS
        udtDefault.Notes = String.Empty
        ' Both records get stretch type 0 before GetStretchReduction is called.
        udtDefault.StretchType = 0
        udtSetting.StretchType = udtDefault.StretchType
        GetStretchReduction()

        ' Each of these three globals is filled only while it is zero, so a value already set
        ' survives a reload. Height 60 gives gdShWrist 18; Height 60 with Cb 16 gives RoundNum(37)
        ' for the side seam.
        If gdShWrist = 0 Then gdShWrist = udtMeas.Height * 0.3
        If gdSideseam = 0 Then gdSideseam = RoundNum(udtMeas.Height - udtMeas.Cb - 7)
        If gdWristCir = 0 Then gdWristCir = 8

        udtSetting.ZipperType = 0
        udtSetting.SeamAll = 0.375
        udtSetting.FacingWidth = 1
        udtSetting.HemWidth = 1
        udtSetting.Blousing = 0
        udtSetting.RaiseWaist = 2
        udtSetting.BeltWidth = 2
        udtSetting.FootLength = 5

        udtSetting.SleeveHemCir = 6
        udtSetting.SleeveHemWidth = 1
        ' Elbow depth is a third of the shoulder-to-wrist length, rounded by CInt to the nearest
        ' whole number with halves going to even, so gdShWrist 20 gives 6.67 and then 7.
        udtSetting.SleeveElbowDepth = CInt(gdShWrist / 3)
        udtSetting.SleeveElbowCir = 5
        udtSetting.SleeveFlare = 3
        udtSetting.SleeveCuffWidth = 2
        ' Cuff length is wrist circumference plus 1.5, so the fallback wrist of 8 gives
        ' RoundNum(9.5).
        udtSetting.SleeveCuffLength = RoundNum(gdWristCir + 1.5)
        udtSetting.SleeveCapHeight = 0
        udtSetting.SleeveGathers = 3
        udtStyle.SleeveLenOption = 4

        udtSetting.CollarWidth = 2
        udtSetting.CollarBandWidth = 1
        udtSetting.CollarBandHeight = 0.5

        udtSetting.CrotchWidth = 2
        udtSetting.WaistbandWidth = 1
        ' Knee depth is half the side seam; a side seam of 37 gives 18.5, which CInt rounds to the
        ' even 18.
        udtSetting.KneeDepth = CInt(gdSideseam * 0.5)
        udtSetting.KneeCir = 0.5
        udtStyle.PantLenOption = 5
        udtSetting.FlareDepth = 0
        udtSetting.CfExtension = 0
        udtSetting.CbExtension = 0
        udtSetting.GodetWidth = 5
        udtSetting.GodetHeight = 5

        udtSetting.UPocketHeight = 3
        udtSetting.UPocketWidth = 2
        udtSetting.LPocketHeight = 3
        udtSetting.LPocketWidth = 2
        udtSetting.UFLapHeight = 1
        udtSetting.UFlapWidth = 2

        udtSetting.StrapWidth = 2
        ' Toddler sizing overrides the strap width set just above.
        If gbToddlerChart Then udtSetting.StrapWidth = 1

        udtSetting.FrontHemDepth = 3
        udtSetting.BackHemDepth = 3

        udtSetting.PktOpen = 1
        ' HipDepth is read, not set, in this module. Bag depth is fixed at 3 when HipDepth is
        ' below 5, otherwise 10 minus HipDepth, so HipDepth 5 gives 5 and HipDepth 7 gives 3.
        udtSetting.PktDepth = CInt(udtSetting.HipDepth - 1)
        If udtSetting.HipDepth - 1 < 4 Then
            udtSetting.BagDepth = 3
        Else
            udtSetting.BagDepth = CInt(10 - udtSetting.HipDepth)
        End If

        ' The udtDefault values mostly match udtSetting, but not all of them: SleeveHemWidth is 2
        ' here against 1, and knee ease goes to KneeWidth rather than KneeCir.
        udtDefault.SeamAll = 0.375
        udtDefault.FacingWidth = 1
        udtDefault.HemWidth = 1

        udtDefault.SleeveHemCir = 6
        udtDefault.SleeveHemWidth = 2
        udtDefault.SleeveElbowDepth = CInt(gdShWrist / 3)
        udtDefault.SleeveElbowCir = 5
        udtDefault.SleeveFlare = 3
        udtDefault.SleeveCuffWidth = 2
        udtDefault.SleeveCuffLength = 6
        udtDefault.SleeveCuffLength = RoundNum(gdWristCir + 1.5)
        udtDefault.SleeveCapHeight = 0
        udtDefault.SleeveGathers = 3
        udtDefault.SleeveLengthOption = 4

        udtDefault.CollarWidth = 2

        udtDefault.PantCrotchCut = 1
        udtDefault.WaistFit = 3
        udtDefault.WaistbandWidth = 1
        udtDefault.KneeDepth = CInt(gdSideseam * 0.5)
        udtDefault.KneeWidth = 0.5
        udtDefault.PantLengthOption = 5
        udtDefault.FlareDepth = 0
        udtDefault.CfExtension = 0
        udtDefault.CbExtension = 0

        udtDefault.PktOpen = 1
        ' The default pocket values also come from udtSetting.HipDepth, so they equal the setting
        ' values set above.
        udtDefault.PktDepth = CInt(udtSetting.HipDepth - 1)
        If udtSetting.HipDepth - 1 < 4 Then
            udtDefault.BagDepth = 3
        Else
            udtDefault.BagDepth = CInt(10 - udtSetting.HipDepth)
        End If

        udtDefault.HemFlare = 2
        udtDefault.PantFlare = 4
        udtSetting.HemFlare = udtDefault.HemFlare
        udtSetting.PantFlare = udtDefault.PantFlare

        ' Garment type 14 changes only the udtSetting sleeve values; udtDefault keeps the general
        ' ones. gdWristCir is overwritten with 5, so the cuff becomes RoundNum(6.5), and because
        ' the value is no longer zero it stays 5 on later calls to this routine.
        If giGarmentType = 14 Then
            udtSetting.SleeveHemCir = 4
            udtSetting.SleeveHemWidth = 1
            udtSetting.SleeveFlare = 2
            udtSetting.SleeveCuffWidth = 1
            gdWristCir = 5
            udtSetting.SleeveCuffLength = RoundNum(gdWristCir + 1.5)
            udtSetting.SleeveGathers = 2
        End If

        ' These loaders depend on values set above: the sleeve loader reads SleeveElbowDepth, and
        ' the sheath and skirt loaders read KneeDepth and gdSideseam. The length routines are
        ' called only after all loaders have run.
        LoadPantFactoryDefaultSettings()
        LoadSleeveFactoryDefaultSettings()
        LoadFactorySettings()
        LoadSheathFactoryDefaultSettings()
        LoadSkirtFactoryDefaultSettings()

        GetSleeveLength()
        GetPantLength()
        GetDefaultSleeveLength()
        GetDefaultPantLength()
        GetSheathLength()
        GetSkirtLength()
        GetDefaultSheathLength()
        GetDefaultSkirtLength()

        ' Types 1, 2, 4, 13 and 14 start at the short sheath length, which equals hip depth; types
        ' 13 and 14 also set the skirt finished length to knee depth. Every other type starts at
        ' knee length and sets SkirtFinLength and SktFinLength, but not FinLength.
        Select Case giGarmentType
            Case 1, 2, 4
                udtSetting.FinLength = udtDefault.SheathShortLen
                udtDefault.SheathFinLength = udtDefault.SheathShortLen
                udtDefault.FinLength = udtDefault.SheathShortLen
                udtStyle.SheathLenOption = 1
                udtStyleText.SheathLenOption = "Short"
                udtDefault.SheathLenOption = 1
                udtDefault.SheathLengthName = "Short"
            Case 13, 14
                udtSetting.SkirtFinLength = CInt(udtDefault.KneeDepth)
                udtSetting.FinLength = udtDefault.SheathShortLen
                udtDefault.SheathFinLength = udtDefault.SheathShortLen
                udtDefault.FinLength = udtDefault.SheathShortLen
                udtStyle.SheathLenOption = 1
                udtStyleText.SheathLenOption = "Short"
                udtDefault.SheathLenOption = 1
                udtDefault.SheathLengthName = "Short"
            Case Else
                udtSetting.SkirtFinLength = udtDefault.SheathKneeLen
                udtDefault.SheathFinLength = udtDefault.SheathKneeLen
                udtDefault.SktFinLength = udtDefault.SheathKneeLen
                udtStyle.SheathLenOption = 3
                udtStyleText.SheathLenOption = "Knee"
                udtDefault.SheathLenOption = 3
                udtDefault.SheathLengthName = "Knee"
        End Select

        ' A zero option counts as unset and becomes 2 "Knee"; a choice already made is kept.
        If udtStyle.SkirtLenOption = 0 Then
            udtStyle.SkirtLenOption = 2
            udtStyleText.SkirtLenOption = "Knee"
        End If

        If udtDefault.SkirtLenOption = 0 Then
            udtDefault.SkirtLenOption = 2
            udtDefault.SkirtLengthName = "Knee"
        End If

        udtDefault.SeamAll = udtDefault.SeamAll
    End Sub

    Friend Sub LoadFactorySettings()

        'GENERAL STYLE
        ' Bottom Waist Curve depth for darts
        ' Front Yoke Depth for Yokes
        ' Back Yoke Depth for Yokes
        ' Gathers on Yoke bottom

        udtSetting.CfWaistDepth = 3
        ' Only udtSetting is written in this routine; its one derived value reads
        ' udtDefault.HipDepth.
        udtSetting.CbWaistDepth = 3
        udtSetting.ShoulderDartPos = 0

        udtSetting.FYokeDepth = 3
        udtSetting.BYokeDepth = 3

        Select Case giGarmentType
            Case 6
                ' Garment type 6 places the lower yoke at half the hip depth, other types at one
                ' above it, so HipDepth 8 gives 4 or 7.
                udtSetting.LYokeDepth = RoundNum(udtDefault.HipDepth / 2)
            Case Else
                udtSetting.LYokeDepth = RoundNum(udtDefault.HipDepth - 1)
        End Select

        udtSetting.ButtonWidth = 0.5
        udtSetting.PleatWidth = 2
        udtStyle.NumPleats = 20 ' Substitiute the number of pleats for the masking line
        udtSetting.SkirtGathers = 2.5
        udtSetting.PantPanelWidth = 5
        udtSetting.SleevePleatWidth = 1
        udtSetting.GodetHeight = 5
        udtSetting.RuffleWidth = 2

        '3/19/03 Revised
        udtSetting.RuffleGathers = 2.5
        udtSetting.KickPleatHeight = 7
        udtSetting.FrontHemDepth = 3
        udtSetting.PantCuffWidth = 1

        Select Case giGarmentType
            ' The suit jacket uses 1 where other garments use 2 for the collar, notch and lapel
            ' sizes; the angles and PeakDepth are the same in both cases.
            Case 14 ' Suit Jacket
                udtSetting.CollarSpread = 1
                udtSetting.CollarPoint = 1
                udtSetting.NotchAngle = 80
                udtSetting.NotchWidth = 1
                udtSetting.NotchDepth = 1
                udtSetting.LapelAngle = -15
                udtSetting.LapelWidth = 1
                udtSetting.NotchPoint = 1
                udtSetting.PeakDepth = 1

            Case Else
                udtSetting.CollarSpread = 2
                udtSetting.CollarPoint = 2
                udtSetting.NotchAngle = 80
                udtSetting.NotchWidth = 2
                udtSetting.NotchDepth = 2
                udtSetting.LapelAngle = -15
                udtSetting.LapelWidth = 2
                udtSetting.NotchPoint = 2
                udtSetting.PeakDepth = 1
        End Select
    End Sub


    Friend Sub LoadSheathFactoryDefaultSettings()


        ' Each sheath length comes from hip depth, knee depth or side seam. With KneeDepth 18 and
        ' gdSideseam 37, mini is 9, knee 18, midi CInt(32.5) = 32, maxi 35 and floor 37.
        udtDefault.SheathShortLen = CInt(udtSetting.HipDepth)

        udtDefault.SheathMiniLen = CInt(udtSetting.KneeDepth / 2)
        udtDefault.SheathKneeLen = CInt(udtSetting.KneeDepth)
        udtDefault.SheathMidiLen = CInt(gdSideseam - udtSetting.KneeDepth / 4)
        udtDefault.SheathMaxiLen = CInt(gdSideseam - 2)
        udtDefault.SheathFloorLen = CInt(gdSideseam)
    End Sub

    Friend Sub LoadSkirtFactoryDefaultSettings()


        'Changed Maxi to 2 inches above Floor
        udtDefault.SkirtMiniLen = CInt(udtSetting.KneeDepth / 2)
        udtDefault.SkirtKneeLen = CInt(udtSetting.KneeDepth)

        udtDefault.SkirtMidiLen = CInt(gdSideseam - udtSetting.KneeDepth / 4)
        udtDefault.SkirtMaxiLen = CInt(gdSideseam - 2)
        udtDefault.SkirtFloorLen = CInt(gdSideseam)
    End Sub

    Friend Sub LoadPantFactoryDefaultSettings()

        ' With an inseam of 28, the lengths are shorts 9, bermuda 12, knee 14, capri 25 and ankle
        ' 28.
        udtDefault.PantShortsLen = CInt(giInseam / 2 - 5)
        udtDefault.PantBermudaLen = CInt(giInseam / 2 - 2)
        udtDefault.PantKneeLen = CInt(giInseam / 2)
        udtDefault.PantCapriLen = giInseam - 3
        udtDefault.PantAnkleLen = giInseam

        ' Hem widths scale with hip circumference; HipCir 40 gives shorts 22, bermuda 21, knee 17,
        ' capri 14 and ankle 15.
        udtDefault.PantShortsHem = CInt(udtMeas.HipCir * 0.5 + 2)

        udtDefault.PantBermudaHem = CInt(udtMeas.HipCir * 0.5 + 1)
        udtDefault.PantKneeHem = CInt(udtMeas.HipCir * 0.4 + 1)
        udtDefault.PantCapriHem = CInt(udtMeas.HipCir * 0.4 - 2)
        udtDefault.PantAnkleHem = CInt(udtMeas.HipCir * 0.4 - 1)

    End Sub

    Friend Sub LoadSleeveFactoryDefaultSettings()

        ' Only the three-quarter and wrist lengths and the wrist hem differ by type. With
        ' gdShWrist 18, type 13 gets 14 and 17 with a wrist hem of 4, while other types get 9 and
        ' 12 with a wrist hem of 8. The short and elbow lengths come from SleeveElbowDepth, which
        ' must already be set.
        If giGarmentType = 13 Then
            udtDefault.SleeveShortLen = CInt(udtSetting.SleeveElbowDepth - 2)
            udtDefault.SleeveElbowLen = CInt(udtSetting.SleeveElbowDepth)
            udtDefault.SleeveThreeQtrLen = CInt(gdShWrist - 4)
            udtDefault.SleeveWristLen = CInt(gdShWrist - 1)

            udtDefault.SleeveShortHem = CInt(udtMeas.Bicep + 1)
            udtDefault.SleeveElbowHem = CInt(udtMeas.Bicep - 1)
            udtDefault.SleeveThreeQtrHem = CInt(udtMeas.Bicep - 1)
            udtDefault.SleeveWristHem = 4
        Else
            udtDefault.SleeveShortLen = CInt(udtSetting.SleeveElbowDepth - 2)
            udtDefault.SleeveElbowLen = CInt(udtSetting.SleeveElbowDepth)
            udtDefault.SleeveThreeQtrLen = CInt(gdShWrist - 9)
            udtDefault.SleeveWristLen = CInt(gdShWrist - 6)

            udtDefault.SleeveShortHem = CInt(udtMeas.Bicep + 1)
            udtDefault.SleeveElbowHem = CInt(udtMeas.Bicep - 1)
            udtDefault.SleeveThreeQtrHem = CInt(udtMeas.Bicep - 1)
            udtDefault.SleeveWristHem = 8
        End If

    End Sub

End Module
