''' <summary>
''' Resets the shared default-fit record to factory values for the current garment type, then copies
''' those defaults into the shared shell record. LoadFactoryFitDefaultSettings reads body
''' measurements, giGarmentType and the module-level shoulder-to-wrist, sideseam and wrist values,
''' then fills ease, neck, dart and length fields. It finishes by calling LoadShellDefaultsRecord.
''' LoadShellDefaultSettings reads only udtDefault, so udtDefault must be filled before it runs.
''' </summary>
Module modFitDefaultSettings
	Friend Sub LoadFactoryFitDefaultSettings()
		' 11/30/06 - Cleared the fit note fields
		udtDefault.FitNotes = ""

		udtDefault.ZeroEase = True

		' Each of these three globals is derived only when it is still zero, so a value already
		' set elsewhere is kept. For example, Height 60 gives gdShWrist 18, and Cb 16 gives
		' gdSideseam RoundNum(37).
		If gdShWrist = 0 Then gdShWrist = udtMeas.Height * 0.3
		If gdSideseam = 0 Then gdSideseam = RoundNum(udtMeas.Height - udtMeas.Cb - 7)
		If gdWristCir = 0 Then gdWristCir = 8

		' Chest and crotch level and width adjustments all start at zero.
		udtDefault.FChestLevel = 0
		udtDefault.FChestWidth = 0
		udtDefault.BChestLevel = 0
		udtDefault.BChestWidth = 0
		udtDefault.FCrotchHeight = 0
		udtDefault.BCrotchHeight = 0
		udtDefault.FCrotchWidth = 0
		udtDefault.BCrotchWidth = 0
		' Seam allowance defaults to 0.375, and facing and hem widths to 1.
		udtDefault.SeamAll = 0.375
		udtDefault.FacingWidth = 1.0
		udtDefault.HemWidth = 1.0

		' Types 6 and 8 set ease but leave the neck fields untouched. A type not listed here
		' leaves every ease and neck field at its previous value.
		Select Case giGarmentType
			Case 2, 4
				'Shirt/Blouse.  try sloper preferences
				udtDefault.ChestEase = 2.0
				udtDefault.WaistEase = 2.0
				udtDefault.HipEase = 2.0
				'crotch ease not needed for shirt/blouse
				udtDefault.CrotchEase = 0.5
				'note that center back neck depth (arc) is CNDepth + BNDepth.
				udtDefault.FNeckDepth = 0.25
				udtDefault.BNeckDepth = 0.25
				udtDefault.NeckPoint = 0
				udtDefault.NeckWidth = 0.25
			Case 1, 3, 5
				'try sloper preferences
				udtDefault.ChestEase = 2.0
				udtDefault.WaistEase = 0.5
				udtDefault.HipEase = 2.0
				udtDefault.CrotchEase = 0.5
				udtDefault.FNeckDepth = 0.25
				udtDefault.BNeckDepth = 0.25
				udtDefault.NeckPoint = 0
				udtDefault.NeckWidth = 0.25
			Case 6, 8
				udtDefault.ChestEase = 2.0
				udtDefault.WaistEase = 0.5
				udtDefault.HipEase = 2.0
				udtDefault.CrotchEase = 0.5
			Case 13, 14
				udtDefault.ChestEase = 2
				udtDefault.WaistEase = 2
				udtDefault.HipEase = 2.0
				udtDefault.CrotchEase = 0.5
				udtDefault.FNeckDepth = 1
				udtDefault.BNeckDepth = 1
				udtDefault.NeckPoint = 0
				udtDefault.NeckWidth = 1
		End Select
		udtDefault.SideArmPoint = 0
		udtDefault.ArmDrop = 0

		udtDefault.ShoulderLength = 0
		udtDefault.ShoulderPoint = 0
		udtDefault.ShoulderHeight = 0

		udtDefault.LFDartLength = 2
		udtDefault.LBDartLength = 3
		udtDefault.UFDartLength = 1
        udtDefault.UBDartLength = 1
        udtDefault.FDartPosition = 2
		udtDefault.BDartPosition = 2
		' Torso dart positions sit a quarter of the front or back width in, so FWidth 18 gives
		' RoundNum(4.5).
		udtDefault.FTorsoDartPosition = RoundNum(udtMeas.FWidth / 4)
		udtDefault.BTorsoDartPosition = RoundNum(udtMeas.BWidth / 4)
		udtDefault.NumFTorsoDarts = 0
		udtDefault.NumBTorsoDarts = 0
		udtDefault.NumFWaistDarts = 0
		udtDefault.NumBWaistDarts = 1
		udtDefault.SSMove = 0
		udtDefault.CfDrop = 0
		udtDefault.CbDrop = 0
		udtDefault.SsDrop = 0
		udtDefault.FCrotchExt = 0
		udtDefault.BCrotchExt = 0
		udtDefault.WildCut = False
		udtDefault.PantCrotchCut = 1
		udtDefault.LowWaist = udtMeas.WaistCir
		udtDefault.HipShape = 0
        ' HipDepth is one-eighth of height rounded to one decimal, so Height 64 gives 8.0.
        udtDefault.HipDepth = Math.Round(udtMeas.Height / 8, 1)
        ' Depends on gdSideseam having been filled above, so the zero checks must stay ahead of
        ' this line.
        udtDefault.KneeDepth = gdSideseam * 0.5
		udtDefault.ShellFinLength = udtDefault.HipDepth
        ' Sleeve length is shoulder-to-wrist less 6, so gdShWrist 18 gives 12.
        udtDefault.ShellSleeveLength = gdShWrist - 6
		udtDefault.ShellSleeveHemCir = 7
		udtDefault.ShellPantLength = giInseam
		' Pant hem circumference is 40% of hip circumference less 1, so HipCir 40 gives 15.
		udtDefault.ShellPantHemCir = udtMeas.HipCir * 0.4 - 1
		udtDefault.ShellKneeDepth = gdSideseam * 0.5
		udtDefault.ShellKneeWidth = 0.5
		' Sets the final fin length: shirts and blouses (2, 4) keep hip depth, and every other
		' type uses knee depth.
		Select Case giGarmentType
			Case 2, 4
				'Shirt/Blouse.  try sloper preferences
				udtDefault.ShellFinLength = udtDefault.HipDepth
			Case Else
				udtDefault.ShellFinLength = udtDefault.KneeDepth
		End Select

		' Load the shell default record from the database
		LoadShellDefaultsRecord()
	End Sub
	''' <summary>
	''' Copies udtDefault into udtShell field by field. CrotchWidth is fixed at 2 rather than
	''' copied, and NeckPoint is also split into front and back values.
	''' </summary>
	Friend Sub LoadShellDefaultSettings()
		udtShell.ShoulderHeight = udtDefault.ShoulderHeight

		udtShell.ShoulderLength = udtDefault.ShoulderLength
		udtShell.ShoulderPoint = udtDefault.ShoulderPoint
		udtShell.ChestEase = udtDefault.ChestEase
		udtShell.WaistEase = udtDefault.WaistEase
		udtShell.HipEase = udtDefault.HipEase
		udtShell.CrotchEase = udtDefault.CrotchEase
		udtShell.CrotchWidth = 2
		udtShell.FinLength = udtDefault.ShellFinLength
		udtShell.SleeveLength = udtDefault.ShellSleeveLength
		udtShell.SleeveHem = udtDefault.ShellSleeveHemCir
		udtShell.FNeckDepth = udtDefault.FNeckDepth
		udtShell.BNeckDepth = udtDefault.BNeckDepth
		udtShell.NeckPoint = udtDefault.NeckPoint
		udtShell.NeckWidth = udtDefault.NeckWidth
		' Every branch gives FNeckPoint = -NeckPoint and BNeckPoint = NeckPoint. For example, 0.5
		' gives front -0.5 and back 0.5, while -0.5 gives front 0.5 and back -0.5.
		If udtShell.NeckPoint = 0 Then
			udtShell.FNeckPoint = 0
			udtShell.BNeckPoint = 0
		ElseIf udtShell.NeckPoint > 0 Then
			udtShell.FNeckPoint = -udtShell.NeckPoint
			udtShell.BNeckPoint = udtShell.NeckPoint
		ElseIf udtShell.NeckPoint < 0 Then
			udtShell.FNeckPoint = Math.Abs(udtShell.NeckPoint)
			udtShell.BNeckPoint = udtShell.NeckPoint
		End If
		udtShell.ArmDropSetting = udtDefault.ArmDrop
		udtShell.LFDartLength = udtDefault.LFDartLength
		udtShell.LBDartLength = udtDefault.LBDartLength
        udtShell.UFDartLength = udtDefault.UFDartLength
        udtShell.UBDartLength = udtDefault.UBDartLength
        udtShell.FDartPosition = udtDefault.FDartPosition
		udtShell.BDartPosition = udtDefault.BDartPosition
		udtShell.FTorsoDartPosition = udtDefault.FTorsoDartPosition
		udtShell.BTorsoDartPosition = udtDefault.BTorsoDartPosition
		udtShell.NumFTorsoDarts = udtDefault.NumFTorsoDarts
		udtShell.NumBTorsoDarts = udtDefault.NumBTorsoDarts
		udtShell.NumFWaistDarts = udtDefault.NumFWaistDarts
		udtShell.NumBWaistDarts = udtDefault.NumBWaistDarts
		udtShell.SideArmPoint = udtDefault.SideArmPoint
		udtShell.LowWaist = udtDefault.LowWaist
		udtShell.CfDrop = udtDefault.CfDrop
		udtShell.CbDrop = udtDefault.CbDrop
		udtShell.SsDrop = udtDefault.SsDrop
		udtShell.SsMove = udtDefault.SSMove
		udtShell.FCrotchExt = udtDefault.FCrotchExt
		udtShell.BCrotchExt = udtDefault.BCrotchExt
		' HipShape from the defaults lands in the shell's LowHipDepth field.
		udtShell.LowHipDepth = udtDefault.HipShape
		udtShell.HipDepth = udtDefault.HipDepth
		' Knee depth and width come from the shell-prefixed defaults, not from
		' udtDefault.KneeDepth.
		udtShell.KneeDepth = udtDefault.ShellKneeDepth
		udtShell.KneeWidth = udtDefault.ShellKneeWidth
		udtShell.PantsFinLength = udtDefault.ShellPantLength
		udtShell.PantsHemCir = udtDefault.ShellPantHemCir
		udtShell.WildCut = udtDefault.WildCut
		udtShell.FChestLevel = udtDefault.FChestLevel
		udtShell.BChestLevel = udtDefault.BChestLevel
		udtShell.FChestWidth = udtDefault.FChestWidth
		udtShell.BChestWidth = udtDefault.BChestWidth
		' LoadFactoryFitDefaultSettings does not set these four neck fields, so they carry
		' whatever udtDefault already held.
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
