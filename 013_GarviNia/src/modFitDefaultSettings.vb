Option Explicit On

Module modFitDefaultSettings
	'
	' Purpose: This module contains the code to load the default data
	'          structure for its default styling information.
	'
	'--------------------------------------------------------------------------------
	'
	' Loads the factory default fitting data record settings,
	' dependant upon garment type only, into the various defaults
	' data record structures/variables used globally throughout
	' the system. This loads those non-styled based fit default settings
	'
	Friend Sub LoadFactoryFitDefaultSettings()

		' When a style is being loaded, the bust cup adjustment already in udtSetting is left
		' untouched.
		If Not gbLoadStyle Then
			' Load the default bust cup adjustment based upon
			' a created model's bra cup size
			DefaultBustCupAdjustment(udtSetting.BustCupAdj)
		End If

		' This fill must run before ShellSleeveLength is derived from gdShWrist. Example: height
		' 170 gives 59.5 before RoundNum.
		If gdShWrist = 0.0# Then
			' If the measurement set does not have an measurement value
			' for the "ShWrist" measurement, then create one and set it to
			' be the original 35% of height value
			gdShWrist = RoundNum(udtMeas.Height * 0.35)
		End If

		' This must run before both knee depths are derived from gdSideseam. Example: height 170
		' and Cb 42 give 120, so KneeDepth becomes 120 / 2 + 3 = 63.
		If gdSideseam = 0.0# Then
			' If the measurement set does not have an measurement value
			' for the "Underarm Length to Crotch" measurement, then create one
			' and set it to be the original Cb height minus 8 centimeters as
			' came from the headless male model.
			gdSideseam = RoundNum(udtMeas.Height - udtMeas.Cb - 8.0#)
		End If

		If gdWristCir = 0.0# Then
			' If the measurement set does not have an measurement value
			' for the "Wrist Circumference" measurement, then create one
			' and set it to be the original 10 centimeters
			gdWristCir = 10.0#
		End If

		' Set the default WaistFit style to be a standard fit style setting
		If udtDefault.WaistFit = 0 Then
			' Only a zero WaistFit is replaced, so an existing choice survives. The fields below
			' are reset every time.
			udtDefault.WaistFit = 1
		End If

		' Set the Front and Back Chest levels and widths
		udtDefault.FChestLevel = 0.0#
		udtDefault.FChestWidth = 0.0#
		udtDefault.BChestLevel = 0.0#
		udtDefault.BChestWidth = 0.0#

		' Set the Front and Back Crotch levels and widths
		udtDefault.FCrotchHeight = 0.0#
		udtDefault.BCrotchHeight = 0.0#
		udtDefault.FCrotchWidth = 0.0#
		udtDefault.BCrotchWidth = 0.0#

		' Set the defaults FNeckDepth, BNeckDepth and NeckWidth settings
		Select Case giGarmentType

			Case 14

				udtDefault.FNeckDepth = 1.0#
				udtDefault.BNeckDepth = 1.0#
				udtDefault.NeckWidth = 1.0#

			Case Else

				udtDefault.FNeckDepth = 0.25
				udtDefault.BNeckDepth = 0.25
				udtDefault.NeckWidth = 0.25

		End Select

		' Define the defaults garment type based fit data setting variables
		Select Case giGarmentType

			' Garment types in no Case here, such as 9 to 13, 15 and 17, keep whatever eases
			' udtDefault already held.
			Case 2, 4, 7, 14

				' This table contained the following old original SheerWaistEase settings
				udtDefault.ChestEase = 2.5
				udtDefault.WaistEase = 2.5
				udtDefault.HipEase = 2.5
				udtDefault.CrotchEase = 0.5

			Case 1, 3, 5, 16, 19, 20

				' This table contained the following old original SheerWaistEase settings
				udtDefault.ChestEase = 2.5
				udtDefault.WaistEase = 0.75
				udtDefault.HipEase = 2.5
				udtDefault.CrotchEase = 0.5

			Case 6, 8, 18

				' This table contained the following old original SheerWaistEase settings
				udtDefault.ChestEase = 2.5
				udtDefault.WaistEase = 0.75
				udtDefault.HipEase = 2.5
				udtDefault.CrotchEase = 0.75

		End Select

		' Set the default SideArmPoint, SideWaistPoint and SideHipPoint default offset settings
		udtDefault.SideArmPoint = 0.0#
		udtDefault.SideWaistPoint = 0.0#
		udtDefault.SideHipPoint = 0.0#

		' Set the default UnderArmLength offset setting
		udtDefault.ArmDrop = 0.0#

		udtDefault.ShoulderLength = 0.0#
		udtDefault.ShoulderHeight = 0.0#
		udtDefault.ShoulderPoint = 0.0#
		udtDefault.SleeveCapHeight = 0.0#
		udtDefault.NeckPoint = 0.0#
		udtDefault.NeckSplit = 0.0#
		' Set the Dart related defaults data settings
		udtDefault.BustDepth = RoundNum(udtMeas.Cf / 3.0# * 2.0# + 2.0#)
		' Example: FWidth 34 gives 8.5.
		udtDefault.BustPoint = RoundNum(udtMeas.FWidth / 4.0#)
		udtDefault.LFDartLength = 3.0#
		udtDefault.LBDartLength = 6.0#
		udtDefault.UFDartLength = 1.0#
		udtDefault.UBDartLength = 1.0#
		udtDefault.BTorsoDartPosition = 3.0#
		udtDefault.BShoulderDartLength = 3.0#
		udtDefault.DartOverride = 0.0#
		udtDefault.FDartPosition = 3.0#
		udtDefault.BDartPosition = 3.0#
		udtDefault.BDarts = 1
		' Create the default 3/4 sloper back shoulder dart name
		udtDefault.BackShoulderDartName = "Shoulder"

		' Load the default back shift moves
		udtDefault.SSMove = 0.0#
		udtDefault.PantHemMove = 0.0#

		' Set the default garment to have zero drop on the CF, CB and SS
		udtDefault.CfDrop = 0.0#
		udtDefault.CbDrop = 0.0#
		udtDefault.SsDrop = 0.0#

		' Set the default of the front and back crotch extensions to be zero
		udtDefault.FCrotchExt = 0.0#
		udtDefault.BCrotchExt = 0.0#

		' Set the default style to be a normal garment, not a wild flare/cut
		udtDefault.WildCut = False

		' Set the default low waist measurement to be the measured
		' waist circumference
		udtDefault.LowWaist = udtMeas.WaistCir

		' Set the default low hip profile
		udtDefault.HipShape = 0.0#

		' Set the default HipDepth setting
		udtDefault.HipDepth = 8.0#

		' Set the Knee location settings.
		udtDefault.KneeDepth = gdSideseam / 2.0# + 3.0#
		udtDefault.KneeWidth = 0.5

		' Load the factory default pant hem circumference setting
		udtDefault.PantHemCir = CInt(udtMeas.HipCir * 0.4 - 1.0#)

		' Load the factory default Shell and Lining related data settings
		udtDefault.ShellSleeveLength = CInt(gdShWrist - 6.0#)
		udtDefault.ShellSleeveHemCir = 9.0#
		udtDefault.ShellPantLength = giInseam
		' CInt makes this a whole number. Example: hip 100 gives 100 * 0.4 - 1 = 39.
		udtDefault.ShellPantHemCir = CInt(udtMeas.HipCir * 0.4 - 1.0#)
		udtDefault.ShellKneeDepth = gdSideseam / 2.0# + 3.0#
		udtDefault.ShellKneeWidth = 0.5

		' Set default number of darts settings
		Select Case giGarmentType

			Case 1

				' The test reads the eases from udtSetting, not the udtDefault eases assigned
				' above, so the dart count depends on udtSetting at call time. Example: hip 100 +
				' 2.5 less waist 88 + 0.75 gives 13.75, which is at least 10, so every count
				' becomes 2.
				If (udtMeas.HipCir + udtSetting.HipEase) - (udtMeas.WaistCir + udtSetting.WaistEase) >= 10.0# Then
					udtDefault.NumFTorsoDarts = 2
					udtDefault.NumBTorsoDarts = 2
					udtDefault.NumFWaistDarts = 2
					udtDefault.NumBWaistDarts = 2
				Else
					udtDefault.NumFTorsoDarts = 1
					udtDefault.NumBTorsoDarts = 1
					udtDefault.NumFWaistDarts = 1
					udtDefault.NumBWaistDarts = 1
				End If

			Case Else

				udtDefault.NumFTorsoDarts = 1
				udtDefault.NumBTorsoDarts = 1
				udtDefault.NumFWaistDarts = 1
				udtDefault.NumBWaistDarts = 1

		End Select

		Select Case giGarmentType

			Case 2, 4
				' HipDepth and KneeDepth must already be set. CInt rounds halves to even, so a
				' knee depth of 62.5 gives 62 and 63.5 gives 64.
				udtDefault.ShellFinLength = CInt(udtDefault.HipDepth)

			Case Else
				udtDefault.ShellFinLength = CInt(udtDefault.KneeDepth)

		End Select

		Select Case giGarmentType
			Case 6
				' This writes udtSetting, not udtDefault. With the default HipDepth of 8 it gives
				' 4 for type 6 and 7 otherwise.
				udtSetting.LYokeDepth = udtDefault.HipDepth / 2.0#
			Case Else
				udtSetting.LYokeDepth = udtDefault.HipDepth - 1.0#
		End Select

		' This is called only after every udtDefault field above has been assigned.
		LoadShellDefaultsRecord()

	End Sub

	'
	' This procedure loads the default shell settings related to a
	' dart tabulation and fitting aspects related to a dart tabulation
	'
	Friend Sub LoadShellDefaultSettings()

		' Load the default fitting default settings from the defaults table
		udtShell.BraCupSize = udtMeas.BraCupSize
		' Underbust is computed by a call rather than copied from udtDefault.
		udtShell.UnderBust = GetShellUnderbustMeasurement()
		udtShell.ChestEase = udtDefault.ChestEase
		udtShell.WaistEase = udtDefault.WaistEase
		udtShell.HipEase = udtDefault.HipEase
		udtShell.CrotchEase = udtDefault.CrotchEase
		udtShell.FinLength = udtDefault.ShellFinLength
		udtShell.SleeveLength = udtDefault.ShellSleeveLength
		udtShell.SleeveHem = udtDefault.ShellSleeveHemCir
		udtShell.FNeckDepth = udtDefault.FNeckDepth
		udtShell.BNeckDepth = udtDefault.BNeckDepth
		udtShell.NeckPoint = udtDefault.NeckPoint

		udtShell.NeckWidth = udtDefault.NeckWidth
		udtShell.NeckSplit = udtDefault.NeckSplit

		' Set the neckpoints based upon the values
		If udtShell.NeckPoint = 0.0# Then
			' Front takes the negated value and back keeps it as is, so the two are always
			' opposite. Example: 0.5 gives front -0.5 and back 0.5; -0.5 gives front 0.5 and back
			' -0.5.
			udtShell.FNeckPoint = 0.0#
			udtShell.BNeckPoint = 0.0#
		ElseIf udtShell.NeckPoint > 0.0# Then
			udtShell.FNeckPoint = (-udtShell.NeckPoint)
			udtShell.BNeckPoint = (udtShell.NeckPoint)
		ElseIf udtShell.NeckPoint < 0.0# Then
			udtShell.FNeckPoint = Math.Abs(udtShell.NeckPoint)
			udtShell.BNeckPoint = (udtShell.NeckPoint)
		End If

		' Set the neck split based upon the values
		If udtShell.NeckSplit = 0.0# Then
			udtShell.FNeckSplit = 0.0#
			udtShell.BNeckSplit = 0.0#
		ElseIf udtShell.NeckSplit > 0.0# Then
			udtShell.FNeckSplit = (-udtShell.NeckSplit)
			udtShell.BNeckSplit = (udtShell.NeckSplit)
		ElseIf udtShell.NeckSplit < 0.0# Then
			udtShell.FNeckSplit = Math.Abs(udtShell.NeckSplit)
			udtShell.BNeckSplit = (udtShell.NeckSplit)
		End If

		' Since these are the defaults to be used for determining
		' how the fitting offsets are modified, they will not be
		' effective until the fitting offsets are changed. The default
		' fitting offsets will document what the model was in the
		' models documentation file. * NOTE: The fit settings variables
		' are not the same as the default settings.
		If udtShell.ShoulderPoint = 0.0# Then
			' ShoulderPoint is read from udtShell itself, never copied from udtDefault here, so
			' the split uses whatever udtShell already held.
			udtShell.FShoulderPoint = 0.0#
			udtShell.BShoulderPoint = 0.0#
		ElseIf udtShell.ShoulderPoint > 0.0# Then
			udtShell.FShoulderPoint = (-udtShell.ShoulderPoint)
			udtShell.BShoulderPoint = (udtShell.ShoulderPoint)
		ElseIf udtShell.ShoulderPoint < 0.0# Then
			udtShell.FShoulderPoint = Math.Abs(udtShell.ShoulderPoint)
			udtShell.BShoulderPoint = (udtShell.ShoulderPoint)
		End If

		udtShell.ArmDropSetting = udtDefault.ArmDrop

		udtShell.DartOverride = udtDefault.DartOverride
		udtShell.BustDepth = udtDefault.BustDepth
		udtShell.BustPoint = udtDefault.BustPoint
		udtShell.LFDartLength = udtDefault.LFDartLength
		udtShell.LBDartLength = udtDefault.LBDartLength
		udtShell.UFDartLength = udtDefault.UFDartLength
		udtShell.UBDartLength = udtDefault.UBDartLength
		udtShell.FDartPosition = udtDefault.FDartPosition
		udtShell.BDartPosition = udtDefault.BDartPosition
		udtShell.BTorsoDartPosition = udtDefault.BTorsoDartPosition
		' UpperBackDart is filled from the BDarts count.
		udtShell.UpperBackDart = udtDefault.BDarts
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

		' LowHipDepth is filled from HipShape.
		udtShell.LowHipDepth = udtDefault.HipShape

		udtShell.HipDepth = udtDefault.HipDepth
		' The shell takes the Shell knee values, not KneeDepth and KneeWidth.
		udtShell.KneeDepth = udtDefault.ShellKneeDepth
		udtShell.KneeWidth = udtDefault.ShellKneeWidth

		udtShell.PantsFinLength = udtDefault.ShellPantLength
		udtShell.PantsHemCir = udtDefault.ShellPantHemCir

		udtShell.WildCut = udtDefault.WildCut

		' Set the Front and Back Chest levels and widths
		udtShell.FChestLevel = udtDefault.FChestLevel
		udtShell.BChestLevel = udtDefault.BChestLevel
		udtShell.FChestWidth = udtDefault.FChestWidth
		udtShell.BChestWidth = udtDefault.BChestWidth


		' Set the Front and Back Crotch levels and widths
		udtShell.FCrotchHeight = udtDefault.FCrotchHeight
		udtShell.BCrotchHeight = udtDefault.BCrotchHeight
		udtShell.FCrotchWidth = udtDefault.FCrotchWidth
		udtShell.BCrotchWidth = udtDefault.BCrotchWidth

	End Sub

End Module
