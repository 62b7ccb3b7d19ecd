''' <summary>
''' Builds the factory fit defaults in udtDefault and then copies them into the shell settings
''' record udtShell. LoadFactoryFitDefaultSettings sets fixed ease, dart and neck values and derives
''' lengths from udtMeas and the globals gdShWrist, gdSideseam and giInseam. It must run after
''' udtMeas is filled, because several defaults scale with the body measurements.
''' LoadShellDefaultSettings copies udtDefault field by field and turns each single signed neck or
''' shoulder offset into opposite front and back values.
''' </summary>
Module modFitDefaultSettings
  '********************************************************************************
  ' Completely resets the defaults as if the program was just installed.
  ' If you make any changes to the defaults, please update this procedure so the
  ' built in defaults preserves all the default values.
  '********************************************************************************
  Friend Sub LoadFactoryFitDefaultSettings()

    GetTummyAdjustment()

    udtDefault.FitNotes = ""
    ' The bust cup adjustment is reset only when gbLoadStyle is False; it writes into udtSetting
    ' rather than udtDefault.
    If gbLoadStyle = False Then DefaultBustCupAdjustment(udtSetting.BustCupAdj)

    udtDefault.FrontDartName = "No Darts"
    ' Each of these three globals is derived only while it is zero, so a value already set is
    ' kept; for example, a height of 64 gives a shoulder-to-wrist length of 22.4.
    If gdShWrist = 0 Then gdShWrist = udtMeas.Height * 0.35
    ' Side seam is height minus Cb minus 8; for example, 64 - 16 - 8 gives 40. KneeDepth and
    ' ShellKneeDepth below depend on it, so it must be set first.
    If gdSideseam = 0 Then gdSideseam = RoundNum(udtMeas.Height - udtMeas.Cb - 8)
    If gdWristCir = 0 Then gdWristCir = 10
    udtDefault.ChestEase = 2
    udtDefault.WaistEase = 1
    udtDefault.HipEase = 2
    udtDefault.CrotchEase = 0.5
    udtDefault.FDarts = 0
    udtDefault.WaistFit = 1
    udtDefault.ZeroEase = True
    udtDefault.FChestLevel = 0
    udtDefault.FChestWidth = 0
    udtDefault.BChestLevel = 0
    udtDefault.BChestWidth = 0
    udtDefault.FCrotchHeight = 0
    udtDefault.BCrotchHeight = 0
    udtDefault.FCrotchWidth = 0
    udtDefault.BCrotchWidth = 0
    udtDefault.SideArmPoint = 0
    udtDefault.SideWaistPoint = 0
    udtDefault.SideHipPoint = 0

    udtDefault.ArmDrop = 0
    udtDefault.ShoulderLength = 0
    udtDefault.ShoulderPoint = 0
    udtDefault.ShoulderHeight = 0
    udtDefault.FNeckDepth = 1 / 4 'Uniform Neck Relief
    udtDefault.BNeckDepth = 1 / 4 'Uniform Neck Relief
    udtDefault.NeckPoint = 0
    udtDefault.NeckWidth = 1 / 4
    udtDefault.CollarWidth = 2

    ' The vertical dart point sits two thirds down Cf plus 2; for example, a Cf of 15 gives 15 / 3
    ' * 2 + 2 = 12.
    udtDefault.DartPtVert = RoundNum(udtMeas.Cf / 3 * 2 + 2)
    udtDefault.DartPtHorz = RoundNum(udtMeas.FWidth / 4)

    udtDefault.LFDartLength = 3
    udtDefault.LBDartLength = 6
    udtDefault.UFDartLength = 1
    udtDefault.UBDartLength = 1
    udtDefault.BTorsoDartPosition = 3
    udtDefault.BShoulderDartLength = 3
    udtDefault.DartOverride = 0
    udtDefault.FDartPosition = 3
    udtDefault.BDartPosition = 3
    udtDefault.BTorsoDartPosition = 3
    udtDefault.NumFTorsoDarts = 0
    udtDefault.NumBTorsoDarts = 0
    udtDefault.NumFWaistDarts = 0
    udtDefault.NumBWaistDarts = 0
    udtDefault.BackDarts = 0
    udtDefault.SSMove = 0
    udtDefault.PantHemMove = 0
    udtDefault.CfDrop = 0
    udtDefault.CbDrop = 0
    udtDefault.SsDrop = 0
    udtDefault.FCrotchExt = 0
    udtDefault.BCrotchExt = 0
    udtDefault.WildCut = False
    udtDefault.PantCrotchCut = 1    'Pants have squared crotch curve
    ' The low waist starts equal to the measured waist circumference, so it adds no drop until it
    ' is changed.
    udtDefault.LowWaist = udtMeas.WaistCir

    'Special Defaults
    udtDefault.HipShape = 0
    udtDefault.HipDepth = 8
    ' Knee depth is half the side seam plus 3; for example, a side seam of 40 gives 23.
    udtDefault.KneeDepth = RoundNum(gdSideseam / 2 + 3)
    'Special Defaults - Shell
    udtDefault.ShellSleeveLength = CInt(gdShWrist - 6)
    udtDefault.ShellSleeveHemCir = 9
    udtDefault.ShellPantLength = giInseam
    ' The pant hem is 40% of the hip less 1; for example, a hip of 40 gives 15.
    udtDefault.ShellPantHemCir = CInt(udtMeas.HipCir * 0.4 - 1)
    udtDefault.ShellKneeDepth = RoundNum(gdSideseam / 2 + 3)
    udtDefault.ShellKneeWidth = 1 / 2

    ' Garment types 2 and 4 finish at hip depth (8 by default); every other type finishes at the
    ' knee depth computed above.
    Select Case giGarmentType
      Case 2, 4
        udtDefault.ShellFinLength = CInt(udtDefault.HipDepth)
      Case Else
        udtDefault.ShellFinLength = CInt(udtDefault.KneeDepth)
    End Select

    ' This runs only after every udtDefault field above is set, so the stored record sees the full
    ' reset.
    LoadShellDefaultsRecord()

  End Sub

  ''' <summary>
  ''' Copies the current udtDefault values into udtShell. It does not recompute anything from the
  ''' measurements except the bra cup size and the underbust.
  ''' </summary>
  Friend Sub LoadShellDefaultSettings()
    udtShell.BraCupSize = udtMeas.BraCupSize
    udtShell.UnderBust = GetShellUnderbustMeasurement()
    udtShell.FDarts = udtDefault.FDarts
    udtShell.ChestEase = udtDefault.ChestEase
    udtShell.WaistEase = udtDefault.WaistEase
    udtShell.HipEase = udtDefault.HipEase
    udtShell.CrotchEase = udtDefault.CrotchEase
    udtShell.WaistFit = udtDefault.WaistFit
    udtShell.FinLength = udtDefault.ShellFinLength
    udtShell.SleeveLength = udtDefault.ShellSleeveLength
    udtShell.SleeveHem = udtDefault.ShellSleeveHemCir
    udtShell.FNeckDepth = udtDefault.FNeckDepth
    udtShell.BNeckDepth = udtDefault.BNeckDepth
    udtShell.NeckPoint = udtDefault.NeckPoint
    udtShell.NeckWidth = udtDefault.NeckWidth
    ' A positive neck point of 0.5 gives front -0.5 and back 0.5, and -0.5 gives front 0.5 and
    ' back -0.5. The back always equals NeckPoint and the front is its negation.
    If udtShell.NeckPoint = 0 Then
      udtShell.FNeckPoint = 0
      udtShell.BNeckPoint = 0
    ElseIf udtShell.NeckPoint > 0 Then
      udtShell.FNeckPoint = udtShell.NeckPoint * -1
      udtShell.BNeckPoint = udtShell.NeckPoint
    ElseIf udtShell.NeckPoint < 0 Then
      udtShell.FNeckPoint = System.Math.Abs(udtShell.NeckPoint)
      udtShell.BNeckPoint = udtShell.NeckPoint
    End If

    udtShell.ShoulderLength = udtDefault.ShoulderLength
    udtShell.ShoulderPoint = udtDefault.ShoulderPoint
    udtShell.ShoulderHeight = udtDefault.ShoulderHeight
    ' The shoulder point is split the same way: the back keeps the signed value and the front gets
    ' the opposite sign.
    If udtShell.ShoulderPoint = 0 Then
      udtShell.FShoulderPoint = 0
      udtShell.BShoulderPoint = 0
    ElseIf udtShell.ShoulderPoint > 0 Then
      udtShell.FShoulderPoint = udtShell.ShoulderPoint * -1
      udtShell.BShoulderPoint = udtShell.ShoulderPoint
    ElseIf udtShell.ShoulderPoint < 0 Then
      udtShell.FShoulderPoint = System.Math.Abs(udtShell.ShoulderPoint)
      udtShell.BShoulderPoint = udtShell.ShoulderPoint
    End If

    udtShell.ArmDropSetting = udtDefault.ArmDrop
    udtShell.DartOverride = udtDefault.DartOverride
    ' The vertical and horizontal dart point defaults feed the shoulder-to-bust and bust apex
    ' fields.
    udtShell.ShldBust = udtDefault.DartPtVert
    udtShell.BustApex = udtDefault.DartPtHorz
    udtShell.LFDartLength = udtDefault.LFDartLength
    udtShell.LBDartLength = udtDefault.LBDartLength
    udtShell.UFDartLength = udtDefault.UFDartLength
    udtShell.UBDartLength = udtDefault.UBDartLength
    udtShell.FDartPosition = udtDefault.FDartPosition
    udtShell.BDartPosition = udtDefault.BDartPosition
    udtShell.BTorsoDartPosition = udtDefault.BTorsoDartPosition
    udtShell.NumFTorsoDarts = udtDefault.NumFTorsoDarts
    udtShell.NumBTorsoDarts = udtDefault.NumBTorsoDarts
    udtShell.NumFWaistDarts = udtDefault.NumFWaistDarts
    udtShell.NumBWaistDarts = udtDefault.NumBWaistDarts
    udtShell.SideArmPoint = udtDefault.SideArmPoint
    udtShell.SideWaistPoint = udtDefault.SideWaistPoint
    udtShell.SideHipPoint = udtDefault.SideHipPoint
    udtShell.LowWaist = udtDefault.LowWaist
    udtShell.CfDrop = udtDefault.CfDrop
    udtShell.CbDrop = udtDefault.CbDrop
    udtShell.SsDrop = udtDefault.SsDrop
    udtShell.SsMove = udtDefault.SSMove
    udtShell.PantHemMove = udtDefault.PantHemMove
    udtShell.FCrotchExt = udtDefault.FCrotchExt
    udtShell.BCrotchExt = udtDefault.BCrotchExt
    ' LowHipDepth takes the HipShape default, which the factory reset sets to 0.
    udtShell.LowHipDepth = udtDefault.HipShape
    udtShell.HipDepth = udtDefault.HipDepth
    udtShell.KneeDepth = udtDefault.ShellKneeDepth
    udtShell.KneeWidth = udtDefault.ShellKneeWidth
    udtShell.PantsFinLength = udtDefault.ShellPantLength
    udtShell.PantsHemCir = udtDefault.ShellPantHemCir
    udtShell.WildCut = udtDefault.WildCut
    udtShell.FChestLevel = udtDefault.FChestLevel
    udtShell.BChestLevel = udtDefault.BChestLevel
    udtShell.FChestWidth = udtDefault.FChestWidth
    udtShell.BChestWidth = udtDefault.BChestWidth
    ' LoadFactoryFitDefaultSettings does not assign the front and back neck width and height
    ' fields, so these copy whatever udtDefault already holds.
    udtShell.FNeckWidth = udtDefault.FNeckWidth
    udtShell.FNeckHeight = udtDefault.FNeckHeight
    udtShell.BNeckWidth = udtDefault.BNeckWidth
    udtShell.BNeckHeight = udtDefault.BNeckHeight
    udtShell.FCrotchHeight = udtDefault.FCrotchHeight
    udtShell.BCrotchHeight = udtDefault.BCrotchHeight
    udtShell.FCrotchWidth = udtDefault.FCrotchWidth
    udtShell.BCrotchWidth = udtDefault.BCrotchWidth
  End Sub
End Module
