''' <summary>
''' Builds factory fit defaults and then copies them into the working shell settings.
''' LoadFactoryFitDefaultSettings fills the shared udtDefault record from body measurements in
''' udtMeas and the current giGarmentType. It also seeds gdShWrist, gdSideseam and gdWristCir, but
''' only while each is still zero. LoadShellDefaultSettings then reads udtDefault field by field
''' into udtShell, splitting each signed neck and shoulder offset into front and back parts, so it
''' should run after udtDefault has been filled.
''' </summary>
Module modFitDefaultSettings
    ''' <summary>
    ''' Resets udtDefault's fit fields to fixed factory values or to values derived from
    ''' measurements. Ease depends on garment type, and neck depth and width depend on whether the
    ''' garment is type 15.
    ''' </summary>
    Friend Sub LoadFactoryFitDefaultSettings()
        Dim dTummy As Double

        ' udtDefault.TummyAdj is read only after GetTummyAdjustment runs, so the call has to come
        ' first.
        GetTummyAdjustment() : dTummy = udtDefault.TummyAdj

        With udtDefault

            .FitNotes = ""
            .ZeroEase = True

            'get default records
            If gdShWrist = 0 Then
                ' Zero means unset, so a value already stored is kept across calls. For example,
                ' Height 66 gives 66 * 0.35 = 23.1 before RoundNum.
                gdShWrist = RoundNum(udtMeas.Height * 0.35)
            End If
            If gdSideseam = 0 Then
                ' Height 66 with Cb 17 gives 66 - 17 - 8 = 41 before rounding.
                gdSideseam = RoundNum(udtMeas.Height - udtMeas.Cb - 8)
            End If
            If gdWristCir = 0 Then
                ' The wrist defaults to one less than the bicep, so bicep 12 gives 11. This value
                ' later feeds ShellSleeveHemCir.
                gdWristCir = udtMeas.Bicep - 1
            End If

            .FChestLevel = 0
            .FChestWidth = 0
            .BChestLevel = 0
            .BChestWidth = 0

            .FCrotchHeight = 0
            .BCrotchHeight = 0
            .FCrotchWidth = 0
            .BCrotchWidth = 0

            ' Types 1, 5 and 6 get a much smaller waist ease (0.75) than types 2, 4 and 15 (2.5).
            Select Case giGarmentType
                Case 2, 4, 15 'chemise ;ladies dress, ladies vest
                    .ChestEase = 2.5
                    .WaistEase = 2.5
                    .HipEase = 2.5
                    .CrotchEase = 0.5

                Case 1, 5   '1 gentlemens shirt 5. sport / ladies shirt
                    .ChestEase = 2.5
                    .WaistEase = 0.75
                    .HipEase = 2.5
                    .CrotchEase = 0.5

                Case 6
                    .ChestEase = 2.5
                    .WaistEase = 0.75
                    .HipEase = 2.5
                    .CrotchEase = 0.75

                ' Type 3, and any type not listed, gets no ease here, so the four ease fields keep
                ' whatever udtDefault already held.
                Case 3
            End Select

            .SideArmPoint = 0

            'shoulder and sleeve 
            .DartWidth = 0.5


            .ArmDrop = 0

            .ShoulderPoint = 0
            .NeckPoint = 0
            .NeckSplit = 0
            ' Type 15 gets a neck depth and width of 1, and every other type gets 0.25.
            Select Case giGarmentType
                Case 15
                    .FNeckDepth = 1
                    .BNeckDepth = 1
                    .NeckWidth = 1
                Case Else
                    .FNeckDepth = 0.25
                    .BNeckDepth = 0.25
                    .NeckWidth = 0.25
            End Select

            ' darts across the board
            .LFDartLength = 3
            .LBDartLength = 3
            .UFDartLength = 6
            .UBDartLength = 6
            .FTorsoDartPosition = 3
            .BTorsoDartPosition = 3
            .BShoulderDartLength = 3
            .ShoulderLength = 0
            .ShoulderPoint = 0
            .ShoulderHeight = 0
            .FDartPosition = 3
            .BDartPosition = 3
            .BTorsoDartPosition = 3
            .NumFTorsoDarts = 0
            .NumBTorsoDarts = 0
            .NumFWaistDarts = 1
            .NumBWaistDarts = 1
            .BDarts = 1 ' shaped upper-back darts
            .BackShoulderDartName = "Shoulder"

            'setup fit settings
            .SSMove = 0
            .PantHemMove = 0
            .CfDrop = 0
            .CbDrop = 0
            .SsDrop = 0

            .FCrotchExt = 0
            .BCrotchExt = 0
            .WildCut = False


            .PantCrotchCut = 1
            .LowWaist = udtMeas.WaistCir
            .HipShape = 0
            .HipDepth = 8
            ' Half the sideseam plus 3, so a sideseam of 41 gives 23.5.
            .KneeDepth = gdSideseam / 2 + 3

            ' pattern settings page
            .ShellFinLength = .HipDepth
            ' gdShWrist less 6, so 23 gives 17.
            .ShellSleeveLength = gdShWrist - 6
            .ShellSleeveHemCir = gdWristCir
            .ShellPantLength = giInseam
            ' Forty percent of the hip less 1, so a hip of 40 gives 15.
            .ShellPantHemCir = udtMeas.HipCir * 0.4 - 1
            .ShellKneeDepth = gdSideseam / 2 + 3
            .ShellKneeWidth = 0.5
            ' Every branch replaces the ShellFinLength set above. Types 2 and 4 take
            ' CInt(HipDepth), which is 8. Other types take KneeDepth through CInt, which rounds
            ' halves to even, so 23.5 becomes 24 and 22.5 becomes 22.
            Select Case giGarmentType
                Case 2, 4  'chemise; ladies dress 
                    .ShellFinLength = CInt(.HipDepth)
                Case Else
                    .ShellFinLength = CInt(.KneeDepth)


            End Select
            LoadShellDefaultsRecord()

        End With
    End Sub

    ''' <summary>
    ''' Copies straight from udtDefault, so calling it before udtDefault is filled copies whatever
    ''' that record holds. FNeckWidth, FNeckHeight, BNeckWidth and BNeckHeight are copied even
    ''' though the factory loader above leaves them untouched.
    ''' </summary>
    Friend Sub LoadShellDefaultSettings()

        With udtShell
            .ShoulderLength = udtDefault.ShoulderLength
            .ShoulderPoint = udtDefault.ShoulderPoint
            .ShoulderHeight = udtDefault.ShoulderHeight
            .ChestEase = udtDefault.ChestEase
            .WaistEase = udtDefault.WaistEase
            .HipEase = udtDefault.HipEase
            .CrotchEase = udtDefault.CrotchEase

            .FinLength = udtDefault.ShellFinLength
            .SleeveLength = udtDefault.ShellSleeveLength
            .SleeveHem = udtDefault.ShellSleeveHemCir

            .FNeckDepth = udtDefault.FNeckDepth
            .BNeckDepth = udtDefault.BNeckDepth
            .NeckPoint = udtDefault.NeckPoint
            .NeckWidth = udtDefault.NeckWidth
            .NeckSplit = udtDefault.NeckSplit

            ' One signed offset is split so the back gets the value and the front its negation,
            ' and all three branches reduce to that. NeckPoint 0.5 gives a front of -0.5 and a
            ' back of 0.5, while -0.25 gives a front of 0.25 and a back of -0.25.
            If .NeckPoint = 0 Then
                .FNeckPoint = 0
                .BNeckPoint = 0
            ElseIf .NeckPoint > 0 Then
                .FNeckPoint = -.NeckPoint
                .BNeckPoint = .NeckPoint
            ElseIf .NeckPoint < 0 Then
                .FNeckPoint = Math.Abs(.NeckPoint)
                .BNeckPoint = .NeckPoint
            End If

            ' Same split as the neck point: NeckSplit 0.75 gives a front of -0.75 and a back of
            ' 0.75.
            If .NeckSplit = 0 Then
                .FNeckSplit = 0
                .BNeckSplit = 0
            ElseIf .NeckSplit > 0 Then
                .FNeckSplit = -.NeckSplit
                .BNeckSplit = .NeckSplit
            ElseIf .NeckSplit < 0 Then
                .FNeckSplit = Math.Abs(.NeckSplit)
                .BNeckSplit = .NeckSplit
            End If

            ' Same split for the shoulder point. With the factory value of 0, both sides are 0.
            If .ShoulderPoint = 0 Then
                .FShoulderPoint = 0
                .BShoulderPoint = 0
            ElseIf .ShoulderPoint > 0 Then
                .FShoulderPoint = -.ShoulderPoint
                .BShoulderPoint = .ShoulderPoint
            ElseIf .ShoulderPoint < 0 Then
                .FShoulderPoint = Math.Abs(.ShoulderPoint)
                .BShoulderPoint = .ShoulderPoint
            End If

            .ArmDropSetting = udtDefault.ArmDrop

            .LFDartLength = udtDefault.LFDartLength
            .LBDartLength = udtDefault.LBDartLength
            .UFDartLength = udtDefault.UFDartLength
            .UBDartLength = udtDefault.UBDartLength
            .FDartPosition = udtDefault.FDartPosition
            .BDartPosition = udtDefault.BDartPosition
            .FTorsoDartPosition = udtDefault.FTorsoDartPosition
            .BTorsoDartPosition = udtDefault.BTorsoDartPosition
            .UpperBackDart = udtDefault.BDarts

            .NumFTorsoDarts = udtDefault.NumFTorsoDarts
            .NumBTorsoDarts = udtDefault.NumBTorsoDarts
            .NumFWaistDarts = udtDefault.NumFWaistDarts
            .NumBWaistDarts = udtDefault.NumBWaistDarts

            .SideArmPoint = udtDefault.SideArmPoint
            .LowWaist = udtDefault.LowWaist
            .CfDrop = udtDefault.CfDrop
            .CbDrop = udtDefault.CbDrop
            .SsDrop = udtDefault.SsDrop
            .SsMove = udtDefault.SSMove
            .PantHemMove = udtDefault.PantHemMove
            .FCrotchExt = udtDefault.FCrotchExt
            .BCrotchExt = udtDefault.BCrotchExt
            ' The HipShape default is stored as LowHipDepth here.
            .LowHipDepth = udtDefault.HipShape
            .HipDepth = udtDefault.HipDepth
            ' Knee depth comes from ShellKneeDepth, not from udtDefault.KneeDepth. Both start at
            ' the same sideseam-based value, but they are separate fields.
            .KneeDepth = udtDefault.ShellKneeDepth
            .KneeWidth = udtDefault.ShellKneeWidth
            ' Pant length comes from ShellPantLength, which the factory loader sets from giInseam.
            .PantsFinLength = udtDefault.ShellPantLength
            .PantsHemCir = udtDefault.ShellPantHemCir
            .WildCut = udtDefault.WildCut
            .FChestLevel = udtDefault.FChestLevel
            .BChestLevel = udtDefault.BChestLevel
            .FChestWidth = udtDefault.FChestWidth
            .BChestWidth = udtDefault.BChestWidth

            .FNeckWidth = udtDefault.FNeckWidth
            .FNeckHeight = udtDefault.FNeckHeight

            .BNeckWidth = udtDefault.BNeckWidth
            .BNeckHeight = udtDefault.BNeckHeight

            .FCrotchHeight = udtDefault.FCrotchHeight
            .BCrotchHeight = udtDefault.BCrotchHeight
            .FCrotchWidth = udtDefault.FCrotchWidth
            .BCrotchWidth = udtDefault.BCrotchWidth

        End With
    End Sub

End Module
