''' <summary>
''' Builds the factory fit defaults in udtDefault from body measurements and the garment type, then
''' copies them into udtShell. LoadFactoryFitDefaultSettings first backfills the globals gdShWrist,
''' gdSideseam and gdWristCir when they are zero, derives lengths and circumferences from them, and
''' ends by calling LoadShellDefaultsRecord. LoadShellDefaultSettings only reads udtDefault, so it
''' gives factory values only after the first method has run.
''' </summary>
Module modFitDefaultSettings
	Friend Sub LoadFactoryFitDefaultSettings()
		With udtDefault
			.FitNotes = String.Empty

			' allow for no MMA graphic elements
			If gdShWrist = DZERO Then
				' For example, a height of 70 gives 24.5.
				gdShWrist = udtMeas.Height * 0.35
			End If
			If gdSideseam = DZERO Then
				' For example, height 70 and Cb 17 give 45 before rounding.
				gdSideseam = RoundNum(udtMeas.Height - udtMeas.Cb - 8)
			End If
			If gdWristCir = DZERO Then
				gdWristCir = 8
			End If

			' fit issues
			.ZeroEase = DTRUE
			.FChestLevel = DZERO
			.FChestWidth = DZERO
			.BChestLevel = DZERO
			.BChestWidth = DZERO
			.FCrotchHeight = DZERO
			.BCrotchHeight = DZERO
			.FCrotchWidth = DZERO
			.BCrotchWidth = DZERO

			' set individual defaults
			Select Case giGarmentType
				' Types 10 and 12 get zero ease. Types 1, 6 and 11 get ease. Types 7, 8, 9 and any
				' other type leave the ease and neck fields as they already were.
				Case 10, 12
					.ChestEase = DZERO
					.WaistEase = DZERO
					.HipEase = DZERO
					.CrotchEase = DZERO
					.FNeckDepth = DONE
					.BNeckDepth = DONE
					.NeckPoint = DZERO
					.NeckWidth = DONE
				Case 1, 6, 11
					.ChestEase = DTWO
					.WaistEase = DONE
					.HipEase = DTWO
					.CrotchEase = DHALF
					.FNeckDepth = DQUARTER
					.BNeckDepth = DQUARTER
					.NeckPoint = DZERO
					.NeckWidth = DQUARTER
				Case 7
				Case 8
				Case 9
			End Select

			.SideArmPoint = DZERO
			.SideWaistPoint = DZERO
			.SideHipPoint = DZERO
			.ArmDrop = DZERO
			.ShoulderLength = DZERO
			.ShoulderPoint = DZERO
			.ShoulderHeight = DZERO
			.DartOverride = DZERO
			.SSMove = DZERO
			.PantHemMove = DZERO

			.CfDrop = DZERO
			.CbDrop = DZERO
			.SsDrop = DZERO

			.FCrotchExt = DZERO
			.BCrotchExt = DZERO

			.WildCut = DFALSE
			.LowWaist = udtMeas.WaistCir
			.HipShape = DZERO
			.HipDepth = 8

			' set sleeve and cuff length; MMA standard
			.ShellSleeveLength = gdShWrist - 6
			.ShellSleeveHemCir = 9

			'pants
			.ShellPantLength = giInseam
			' A hip circumference of 40 gives 15.
			.ShellPantHemCir = udtMeas.HipCir * 0.4 - 1

			' This relies on the gdSideseam backfill above; 45 gives 25.5.
			.ShellKneeDepth = gdSideseam / 2 + 3
			.ShellKneeWidth = .5

			' This must follow the HipDepth and ShellKneeDepth assignments. Types 11 and 12 finish
			' at the hip depth of 8, and all others finish at the knee depth.
			Select Case giGarmentType
			   Case 11, 12
					.ShellFinLength = .HipDepth
				Case Else
					.ShellFinLength = .ShellKneeDepth
			End Select

			' save to database
			LoadShellDefaultsRecord()
		End With
	End Sub	   ' LoadFactoryFitDefaultSettings


	''' <summary>
	''' This is a field-by-field copy with no calculation, except that NeckPoint is split into front
	''' and back values.
	''' </summary>
	Friend Sub LoadShellDefaultSettings()

      With udtShell
         .ChestEase = udtDefault.ChestEase
         .WaistEase = udtDefault.WaistEase
         .HipEase = udtDefault.HipEase
         .CrotchEase = udtDefault.CrotchEase
         .CrotchWidth = udtDefault.CrotchWidth

         .FinLength = udtDefault.ShellFinLength
         .SleeveLength = udtDefault.ShellSleeveLength
         .SleeveHem = udtDefault.ShellSleeveHemCir

         .FNeckDepth = udtDefault.FNeckDepth
         .BNeckDepth = udtDefault.BNeckDepth
         .NeckPoint = udtDefault.NeckPoint
         .NeckWidth = udtDefault.NeckWidth

         ' The front point is always the negation of NeckPoint and the back point equals it, so
         ' 0.25 gives front -0.25 and back 0.25, and -0.25 gives front 0.25 and back -0.25.
         If .NeckPoint = DZERO Then
            .FNeckPoint = DZERO
            .BNeckPoint = DZERO
         ElseIf .NeckPoint > DZERO Then
				.FNeckPoint = -.NeckPoint
				.BNeckPoint = .NeckPoint
         ElseIf .NeckPoint < DZERO Then
				.FNeckPoint = System.Math.Abs(.NeckPoint)
				.BNeckPoint = .NeckPoint
         End If

         .ArmDropSetting = udtDefault.ArmDrop
         .DartOverride = udtDefault.DartOverride

         .SideArmPoint = udtDefault.SideArmPoint
         .SideWaistPoint = udtDefault.SideWaistPoint
         .SideHipPoint = udtDefault.SideHipPoint

         .LowWaist = udtDefault.LowWaist
         .CfDrop = udtDefault.CfDrop
         .CbDrop = udtDefault.CbDrop
         .SsDrop = udtDefault.SsDrop
         .SsMove = udtDefault.SSMove
         .PantHemMove = udtDefault.PantHemMove

         .FCrotchExt = udtDefault.FCrotchExt
         .BCrotchExt = udtDefault.BCrotchExt
         .LowHipDepth = udtDefault.HipShape
         .HipDepth = udtDefault.HipDepth

         .KneeDepth = udtDefault.ShellKneeDepth
         .KneeWidth = udtDefault.ShellKneeWidth
         .PantsFinLength = udtDefault.ShellPantLength
         .PantsHemCir = udtDefault.ShellPantHemCir
         .WildCut = udtDefault.WildCut

         .FChestLevel = udtDefault.FChestLevel
         .BChestLevel = udtDefault.BChestLevel
         .FChestWidth = udtDefault.FChestWidth
         .BChestWidth = udtDefault.BChestWidth
         .FCrotchHeight = udtDefault.FCrotchHeight
         .BCrotchHeight = udtDefault.BCrotchHeight
         .FCrotchWidth = udtDefault.FCrotchWidth
         .BCrotchWidth = udtDefault.BCrotchWidth
      End With
   End Sub	  ' LoadShellDefaultSettings


End Module
