''' <summary>
''' Resets the fit defaults in udtDefault to factory values for the current garment type, copying a
''' few of them into udtSetting. LoadFactoryFitDefaultsSettings first fills any zero wrist, sideseam
''' and wrist-circumference values, because later lengths such as knee depth are derived from them.
''' Unless a style is being loaded, it also calls DefaultBustCupAdjustment. That routine maps the
''' gap between chest and under-bust-plus-four to a cup adjustment and stores it in udtSetting.
''' </summary>
Module modFitDefaultSettings
    Friend Sub LoadFactoryFitDefaultsSettings()
        udtDefault.FitNotes = ""

        If Not gbLoadStyle Then
            ' The argument is udtSetting.BustCupAdj itself, passed by reference, so the callee
            ' writes it both through the parameter and directly. When a style is loading, the
            ' existing adjustment is left untouched.
            Call DefaultBustCupAdjustment(udtSetting.BustCupAdj)
        End If

        If udtMeas.ShWrist = 0 Then
            udtMeas.ShWrist = udtMeas.Height * 0.35
        End If
        ' This is filled before KneeDepth is derived from it below; for example, Height 66 and Cb
        ' 16 give 42.
        If gdSideseam = 0 Then
            gdSideseam = udtMeas.Height - udtMeas.Cb - 8
        End If
        If gdWristCir = 0 Then
            gdWristCir = 10
        End If

        udtDefault.FChestLevel = 0
        udtDefault.FChestWidth = 0
        udtDefault.BChestLevel = 0
        udtDefault.BChestWidth = 0
        udtDefault.FCrotchHeight = 0
        udtDefault.BCrotchHeight = 0
        udtDefault.FCrotchWidth = 0
        udtDefault.BCrotchWidth = 0

        Select Case giGarmentType
            Case eFGGarmentType.eJacket
                udtDefault.FNeckDepth = 1
                udtDefault.BNeckDepth = 1
                udtDefault.NeckWidth = 1
            Case Else
                udtDefault.FNeckDepth = 0.25
                udtDefault.BNeckDepth = 0.25
                udtDefault.NeckWidth = 0.25
        End Select
        ' Garment types not listed here leave the ease values as they were.
        Select Case giGarmentType
            Case eFGGarmentType.eTrouser, eFGGarmentType.eSkirt, eFGGarmentType.eShorts, eFGGarmentType.eJacket
                udtDefault.ChestEase = 2.5
                udtDefault.WaistEase = 2.5
                udtDefault.HipEase = 2.5
                udtDefault.CrotchEase = 0.5
            Case eFGGarmentType.eCulotte, eFGGarmentType.eOvercoat, eFGGarmentType.eCoat
                udtDefault.ChestEase = 2.5
                udtDefault.WaistEase = 0.75
                udtDefault.HipEase = 2.5
                udtDefault.CrotchEase = 0.5
            Case eFGGarmentType.eOverallsCoverall, eFGGarmentType.eJumpsuit
                udtDefault.ChestEase = 2.5
                udtDefault.WaistEase = 0.75
                udtDefault.HipEase = 2.5
                udtDefault.CrotchEase = 0.75
        End Select
        udtDefault.SideArmPoint = 0
        udtDefault.SideWaistPoint = 0
        udtDefault.SideHipPoint = 0
        udtDefault.ArmDrop = 0
        udtDefault.ShoulderLength = 0
        udtDefault.ShoulderHeight = 0
        udtDefault.ShoulderPoint = 0
        udtDefault.SleeveCapHeight = 0
        udtDefault.NeckPoint = 0
        udtDefault.NeckSplit = 0

        udtDefault.DartPtVert = udtMeas.BustDepth
        udtDefault.DartPtHorz = udtMeas.BustPoint / 2
        ' The dart point is copied into udtSetting as well, so any earlier dart-point settings are
        ' overwritten.
        udtSetting.DartPtVert = udtDefault.DartPtVert
        udtSetting.DartPtHorz = udtDefault.DartPtHorz
        udtDefault.LFDartLength = 3
        udtDefault.LBDartLength = 6
        udtDefault.UFDartLength = 1
        udtDefault.UBDartLength = 1
        udtDefault.BTorsoDartPosition = 3
        udtDefault.BShoulderDartLength = 3
        udtDefault.DartOverride = 0
        udtDefault.FDartPosition = 3 'eBust
        udtDefault.BDartPosition = 3 'eBust
        udtDefault.NumFTorsoDarts = 1
        udtDefault.NumBTorsoDarts = 1
        udtDefault.NumFWaistDarts = 1
        udtDefault.NumBWaistDarts = 1
        udtDefault.BDarts = 1
        udtDefault.BackShoulderDartName = "Shoulder"
        udtDefault.SSMove = 0
        udtDefault.PantHemMove = 0
        udtDefault.CfDrop = 0
        udtDefault.CbDrop = 0
        udtDefault.SsDrop = 0
        udtDefault.FCrotchExt = 0
        udtDefault.BCrotchExt = 0
        udtDefault.WildCut = False
        udtDefault.LowWaist = udtMeas.WaistCir
        udtDefault.HipShape = 0
        udtDefault.HipDepth = 8
        ' With a sideseam of 42 this gives 42 / 2 + 3 = 24.
        udtDefault.KneeDepth = (gdSideseam) / 2 + 3
        udtDefault.KneeWidth = 0.5
        ' CInt rounds to the nearest integer, with halves going to even; a hip of 40 gives 40 *
        ' 0.4 - 1 = 15.
        udtDefault.PantHemCir = CInt(udtMeas.HipCir * 0.4 - 1)

        ' This depends on HipDepth being set above; a depth of 8 gives 4 for overalls and 7 for
        ' everything else.
        Select Case giGarmentType
            Case eFGGarmentType.eOverallsCoverall
                udtSetting.LYokeDepth = udtDefault.HipDepth / 2
            Case Else
                udtSetting.LYokeDepth = udtDefault.HipDepth - 1
        End Select
    End Sub

    Friend Sub DefaultBustCupAdjustment(ByRef BustAdj As Double)
        Dim iii, i As Integer
        Dim BustSize As Double

        BustSize = udtMeas.UnderBust + 4
        ' CInt rounds half to even, so a gap of 0.5 becomes 0 and a gap of 1.5 becomes 2.
        iii = CInt(udtMeas.ChestCir - BustSize)
        Select Case iii
            Case -1
                BustAdj = -0.375
            Case 0
                BustAdj = -0.25
            Case 1 'used to be .5
                BustAdj = -0.1875
            Case 2 'used to be .75
                BustAdj = 0
            ' Gaps above 2 add 0.1875 per inch, so a gap of 4 gives 0.375. Gaps below -1 go
            ' negative the same way, so -3 gives -5 * 0.1875 = -0.9375.
            Case Else
                i = iii - 2
                BustAdj = i * 0.375 / 2
        End Select
        udtSetting.BustCupAdj = BustAdj
    End Sub

End Module
