' Supplies Fit Garments' default-loading routines under the names that other linked code calls.
' LoadFactoryFitDefaultSettings only forwards to LoadFactoryFitDefaultsSettings.
' LoadShellDefaultSettings copies the current defaults in udtDefault into the shell settings in
' udtShell, so the defaults must already be loaded when it runs. Several shell fields take
' differently named defaults (ArmDrop, HipShape and the Shell-prefixed lengths). CrotchWidth is
' fixed at 2, and the front and back neck points are derived from the single NeckPoint value.
Partial Module modFitDefaultSettings

	' The name 005's modFitDefaultsDBRecords calls; Fit Garments' own routine is LoadFactoryFitDefaultsSettings.
	Friend Sub LoadFactoryFitDefaultSettings()
		LoadFactoryFitDefaultsSettings()
	End Sub

	' The shell (fitting sloper) values taken from the current defaults, as 005's version does.
	Friend Sub LoadShellDefaultSettings()
		udtShell.ShoulderHeight = udtDefault.ShoulderHeight

		udtShell.ShoulderLength = udtDefault.ShoulderLength
		udtShell.ShoulderPoint = udtDefault.ShoulderPoint
		udtShell.ChestEase = udtDefault.ChestEase
		udtShell.WaistEase = udtDefault.WaistEase
		udtShell.HipEase = udtDefault.HipEase
		udtShell.CrotchEase = udtDefault.CrotchEase
		' Unlike the front and back crotch widths further down, this width is not read from the
		' defaults.
		udtShell.CrotchWidth = 2
		udtShell.FinLength = udtDefault.ShellFinLength
		udtShell.SleeveLength = udtDefault.ShellSleeveLength
		udtShell.SleeveHem = udtDefault.ShellSleeveHemCir
		udtShell.FNeckDepth = udtDefault.FNeckDepth
		udtShell.BNeckDepth = udtDefault.BNeckDepth
		udtShell.NeckPoint = udtDefault.NeckPoint
		udtShell.NeckWidth = udtDefault.NeckWidth
		' The back neck point always equals NeckPoint and the front one takes the opposite sign.
		' NeckPoint 0.5 gives FNeckPoint -0.5 and BNeckPoint 0.5, NeckPoint -0.5 gives FNeckPoint
		' 0.5 and BNeckPoint -0.5, and 0 gives 0 for both.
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
