' Moves fit default values between the fit-defaults form controls, the udtDefault structure, the
' working udtSetting and udtStyle globals, and the udtShell overlay structure.
' SaveFitDefaultGlobals reads the form into udtDefault, dividing displayed figures by
' udtGlobal.dUnits. It then pushes the values into udtSetting through SetNewFitDefaultsGlobals and
' writes a record for each garment type whose gbSave flag is set.
' ResetFitGarmentDefaultsFormControls runs the other way, multiplying by dUnits to refill the
' controls. OpenFitDefaultsWithSettings fills udtDefault back from udtSetting for the groups that
' fit giGarmentType. All four methods share module-level globals, so the order of calls decides
' which values each one sees.
Imports DevExpress.XtraEditors

Module modFitDefaultSaveGlobals

	'Saves the default globals into the default global structures
	Friend Sub SaveFitDefaultGlobals()
		Try
			With udtDefault

				.FitNotes = rtfNotes.Text
				' Each value is cast to DevExpress TextEdit to read Text, then divided by
				' udtGlobal.dUnits and rounded to udtGlobal.RoundUnits decimals; the reset method
				' multiplies back. With dUnits 2 and RoundUnits 2, a typed 3 is stored as 1.5.
				' Math.Round rounds midpoints to even by default, so 0.125 becomes 0.12.
				.ChestEase = Math.Round(CDbl(CType(cmbChestEase, TextEdit).Text) / udtGlobal.dUnits, udtGlobal.RoundUnits)
				.WaistEase = Math.Round(CDbl(CType(cmbWaistEase, TextEdit).Text) / udtGlobal.dUnits, udtGlobal.RoundUnits)
				.HipEase = Math.Round(CDbl(CType(cmbHipEase, TextEdit).Text) / udtGlobal.dUnits, udtGlobal.RoundUnits)
				.CrotchEase = Math.Round(CDbl(CType(cmbCrotchEase, TextEdit).Text) / udtGlobal.dUnits, udtGlobal.RoundUnits)
				.SideArmPoint = Math.Round(CDbl(CType(cmbSideArmPoint, TextEdit).Text) / udtGlobal.dUnits, udtGlobal.RoundUnits)
				.ArmDrop = Math.Round(CDbl(CType(cmbArmhole, TextEdit).Text) / udtGlobal.dUnits, udtGlobal.RoundUnits)
				.TummyAdj = Math.Round(CDbl(CType(cmbTummyAdj, TextEdit).Text) / udtGlobal.dUnits, udtGlobal.RoundUnits)
				.ShoulderHeight = Math.Round(CDbl(CType(cmbShoulderHeight, TextEdit).Text) / udtGlobal.dUnits, udtGlobal.RoundUnits)
				.ShoulderLength = Math.Round(CDbl(CType(cmbShoulderLength, TextEdit).Text) / udtGlobal.dUnits, udtGlobal.RoundUnits)
				.ShoulderPoint = Math.Round(CDbl(CType(cmbShoulderPoint, TextEdit).Text) / udtGlobal.dUnits, udtGlobal.RoundUnits)
				.FNeckDepth = Math.Round(CDbl(CType(cmbFNeckDepth, TextEdit).Text) / udtGlobal.dUnits, udtGlobal.RoundUnits)
				.BNeckDepth = Math.Round(CDbl(CType(cmbBNeckDepth, TextEdit).Text) / udtGlobal.dUnits, udtGlobal.RoundUnits)
				.NeckWidth = Math.Round(CDbl(CType(cmbNeckWidth, TextEdit).Text) / udtGlobal.dUnits, udtGlobal.RoundUnits)
				.NeckSplit = Math.Round(CDbl(CType(cmbNeckSplit, TextEdit).Text) / udtGlobal.dUnits, udtGlobal.RoundUnits)
				.NeckPoint = Math.Round(CDbl(CType(cmbNeckPoint, TextEdit).Text) / udtGlobal.dUnits, udtGlobal.RoundUnits)
				.UFDartLength = Math.Round(CDbl(CType(cmbFUDartLength, TextEdit).Text) / udtGlobal.dUnits, udtGlobal.RoundUnits)
				.UBDartLength = Math.Round(CDbl(CType(cmbBUDartLength, TextEdit).Text) / udtGlobal.dUnits, udtGlobal.RoundUnits)
				.LFDartLength = Math.Round(CDbl(CType(cmbFLDartLength, TextEdit).Text) / udtGlobal.dUnits, udtGlobal.RoundUnits)
				.LBDartLength = Math.Round(CDbl(CType(cmbBLDartLength, TextEdit).Text) / udtGlobal.dUnits, udtGlobal.RoundUnits)
				.BShoulderDartLength = Math.Round(CDbl(CType(cmbBShoulderDartLen, TextEdit).Text) / udtGlobal.dUnits, udtGlobal.RoundUnits)
				.FDartPosition = Math.Round(CDbl(CType(cmbFDartPosition, TextEdit).Text) / udtGlobal.dUnits, udtGlobal.RoundUnits)
				.BDartPosition = Math.Round(CDbl(CType(cmbBDartPosition, TextEdit).Text) / udtGlobal.dUnits, udtGlobal.RoundUnits)
				.DartWidth = Math.Round(CDbl(CType(cmbDartWidth, TextEdit).Text) / udtGlobal.dUnits, udtGlobal.RoundUnits)
				.FTorsoDartPosition = Math.Round(CDbl(CType(cmbFTorsoDartPosition, TextEdit).Text) / udtGlobal.dUnits, udtGlobal.RoundUnits)
				.BTorsoDartPosition = Math.Round(CDbl(CType(cmbBTorsoDartPosition, TextEdit).Text) / udtGlobal.dUnits, udtGlobal.RoundUnits)
				.SSMove = Math.Round(CDbl(CType(cmbSsMove, TextEdit).Text) / udtGlobal.dUnits, udtGlobal.RoundUnits)
				.PantHemMove = Math.Round(CDbl(CType(cmbPantHemMove, TextEdit).Text) / udtGlobal.dUnits, udtGlobal.RoundUnits)
				.CfDrop = Math.Round(CDbl(CType(cmbCfDrop, TextEdit).Text) / udtGlobal.dUnits, udtGlobal.RoundUnits)
				.CbDrop = Math.Round(CDbl(CType(cmbCbDrop, TextEdit).Text) / udtGlobal.dUnits, udtGlobal.RoundUnits)
				.SsDrop = Math.Round(CDbl(CType(cmbSsDrop, TextEdit).Text) / udtGlobal.dUnits, udtGlobal.RoundUnits)
				.FCrotchExt = Math.Round(CDbl(CType(cmbFCrotchExt, TextEdit).Text) / udtGlobal.dUnits, udtGlobal.RoundUnits)
				.BCrotchExt = Math.Round(CDbl(CType(cmbBCrotchExt, TextEdit).Text) / udtGlobal.dUnits, udtGlobal.RoundUnits)
				.LowWaist = Math.Round(CDbl(CType(cmbLowWaist, TextEdit).Text) / udtGlobal.dUnits, udtGlobal.RoundUnits)
				.HipShape = Math.Round(CDbl(CType(cmbHipShape, TextEdit).Text) / udtGlobal.dUnits, udtGlobal.RoundUnits)
				.HipDepth = Math.Round(CDbl(CType(cmbHipDepth, TextEdit).Text) / udtGlobal.dUnits, udtGlobal.RoundUnits)

				' The spin-edit offsets are stored exactly as typed, with no dUnits division and
				' no rounding. ResetFitGarmentDefaultsFormControls writes them back the same way.
				.FChestLevel = CDbl(seFArmUpDown.Text)
				.BChestLevel = CDbl(seBArmUpDown.Text)
				.FChestWidth = CDbl(seFArmLeftRight.Text)
				.BChestWidth = CDbl(seBArmLeftRight.Text)
				.FCrotchHeight = CDbl(seFPantUpDown.Text)
				.FCrotchWidth = CDbl(seFPantLeftRight.Text)
				.BCrotchHeight = CDbl(seBPantUpDown.Text)
				.BCrotchWidth = CDbl(seBPantLeftRight.Text)

				'temp fin length is total length - CB
				.ShellFinLength = ((CDbl(CType(cmbShellLength, TextEdit).Text) / udtGlobal.dUnits) - udtMeas.Cb)
				' The fin length above is stored unrounded, minus udtMeas.Cb as it is.
				' The reset adds udtMeas.Cb back. Both need
				' udtMeas loaded, and the round trip only holds while Cb is unchanged.
				.ShellSleeveLength = Math.Round(CDbl(CType(cmbShellSleeveLength, TextEdit).Text) / udtGlobal.dUnits, udtGlobal.RoundUnits)
				.ShellSleeveHemCir = Math.Round(CDbl(CType(cmbShellSleeveHemCir, TextEdit).Text) / udtGlobal.dUnits, udtGlobal.RoundUnits)
				.ShellKneeWidth = Math.Round(CDbl(CType(cmbShellKneeWidth, TextEdit).Text) / udtGlobal.dUnits, udtGlobal.RoundUnits)
				.ShellKneeDepth = Math.Round(CDbl(CType(cmbShellKneeDepth, TextEdit).Text) / udtGlobal.dUnits, udtGlobal.RoundUnits)
				' The typed pant length is divided with its fraction; the Integer field rounds the
				' result. Unlike its neighbours, the result is not passed through Math.Round.
				.ShellPantLength = (CDbl(CType(cmbShellPantLength, TextEdit).Text) / udtGlobal.dUnits)
				' The hem circumference is rounded to RoundUnits here, but the reset shows it
				' through CInt. The control is therefore refilled with a whole number even when
				' RoundUnits allows decimals.
				.ShellPantHemCir = Math.Round(CDbl(CType(cmbShellPantHemCir, TextEdit).Text) / udtGlobal.dUnits, udtGlobal.RoundUnits)

			End With

			'sets new global values based on the saved defaults
			SetNewFitDefaultsGlobals()


			'save for whichever garment type was in use
			If gbSaveDefaults Then
				' The same udtDefault is written once per enabled flag, with only GarmentType
				' changed before each write. FitDefaults uses the Temp check, update and save
				' routines, while the garment types below use the FitDefaults record routines.
				' Each branch updates an existing record if the check finds one and otherwise
				' saves a new one.
				udtDefault.GarmentType = enGarmentType.FitDefaults
				If CheckforTempFitDefaultsRecord() = True Then
					UpdateTempFitDefaults()
				Else
					SaveTempFitDefaults()
				End If
			End If

			If gbSaveSlopers Then
				' Only the sloper save refreshes udtShell, and it does so after
				' SetNewFitDefaultsGlobals has already updated udtSetting. The Tops, Jackets,
				' Jumpsuits and Pants saves leave udtShell as it was.
				udtDefault.GarmentType = enGarmentType.Slopers
				SetSloperOverlayGlobals()

				If CheckforFitDefaultsRecord() = True Then
					UpdateFitDefaultsRecord()
				Else
					SaveFitDefaultsRecord()
				End If

			End If

			' Tops, Jackets, Jumpsuits and Pants share the same record routines and differ only in
			' the GarmentType written just before the check.
			If gbSaveTops Then
				udtDefault.GarmentType = enGarmentType.Tops

				If CheckforFitDefaultsRecord() = True Then
					UpdateFitDefaultsRecord()
				Else
					SaveFitDefaultsRecord()
				End If

			End If

			If gbSaveJackets Then
				udtDefault.GarmentType = enGarmentType.Jackets

				If CheckforFitDefaultsRecord() = True Then
					UpdateFitDefaultsRecord()
				Else
					SaveFitDefaultsRecord()
				End If

			End If


			If gbSaveJumpsuits Then
				udtDefault.GarmentType = enGarmentType.Jumpsuits


				If CheckforFitDefaultsRecord() = True Then
					UpdateFitDefaultsRecord()
				Else
					SaveFitDefaultsRecord()
				End If

			End If

			' Pants is the last block, so when gbSavePants is set, udtDefault.GarmentType is left
			' as Pants after this method returns.
			If gbSavePants Then
				udtDefault.GarmentType = enGarmentType.Pants


				If CheckforFitDefaultsRecord() = True Then
					UpdateFitDefaultsRecord()
				Else
					SaveFitDefaultsRecord()
				End If

			End If

		Catch ex As Exception
			' GetCurrentMethod inside the Catch yields this method's name, which is passed to
			' GeneralError with the exception. The exception is not rethrown, so callers cannot
			' tell a failed save from a successful one.
			Dim strModule As String = System.Reflection.MethodBase.GetCurrentMethod().Name
			GeneralError(strModule, ex)
		End Try

	End Sub

	'Sets the new globals based on the saved globals
	Friend Sub SetNewFitDefaultsGlobals()
		' Copies udtDefault into udtSetting, with dart counts and WildCut going to udtStyle, then
		' derives signed front and back values. Fields that SaveFitDefaultGlobals does not read
		' from the form, such as the dart counts, pass on whatever udtDefault already held.
		With udtSetting
			'These settings are used for everything
			.ChestEase = udtDefault.ChestEase
			.WaistEase = udtDefault.WaistEase
			.HipEase = udtDefault.HipEase
			.CrotchEase = udtDefault.CrotchEase

			.SideArmPoint = udtDefault.SideArmPoint

			.Armdrop = udtDefault.ArmDrop
			.ArmDropSetting = udtDefault.ArmDrop
			.TummyAdj = udtDefault.TummyAdj

			.ShoulderLength = udtDefault.ShoulderLength
			.ShoulderPoint = udtDefault.ShoulderPoint
			.ShoulderHeight = udtDefault.ShoulderHeight
			' The two slopes are recomputed from udtMeas plus the ShoulderHeight assigned just
			' above, so this must stay after that line and needs udtMeas loaded. For example,
			' FSlope 10 with ShoulderHeight 0.5 gives gdFSlope 10.5.
			gdFSlope = udtMeas.FSlope + udtSetting.ShoulderHeight
			gdBSlope = udtMeas.BSlope + udtSetting.ShoulderHeight
			.FNeckDepth = udtDefault.FNeckDepth
			.BNeckDepth = udtDefault.BNeckDepth
			.NeckWidth = udtDefault.NeckWidth
			.NeckSplit = udtDefault.NeckSplit
			.NeckPoint = udtDefault.NeckPoint

			.UFDartLength = udtDefault.UFDartLength
			.UBDartLength = udtDefault.UBDartLength
			.LFDartLength = udtDefault.LFDartLength
			.LBDartLength = udtDefault.LBDartLength
			.BShoulderDartLength = udtDefault.BShoulderDartLength
			.DartWidth = udtDefault.DartWidth

			.FDartPosition = udtDefault.FDartPosition
			.BDartPosition = udtDefault.BDartPosition
			.DartWidth = udtDefault.DartWidth
			.FTorsoDartPosition = udtDefault.FTorsoDartPosition
			.BTorsoDartPosition = udtDefault.BTorsoDartPosition

			' The dart counts and the back-dart choice live in udtStyle rather than udtSetting.
			' OpenFitDefaultsWithSettings reads them back from udtStyle.
			udtStyle.NumFWaistDarts = udtDefault.NumFWaistDarts
			udtStyle.NumBWaistDarts = udtDefault.NumBWaistDarts
			udtStyle.NumFTorsoDarts = udtDefault.NumFTorsoDarts
			udtStyle.NumBTorsoDarts = udtDefault.NumBTorsoDarts
			udtStyle.BDarts = udtDefault.BDarts

			.SSMove = udtDefault.SSMove
			.PantHemMove = udtDefault.PantHemMove
			.CfDrop = udtDefault.CfDrop
			.CbDrop = udtDefault.CbDrop
			.SsDrop = udtDefault.SsDrop
			.FCrotchExt = udtDefault.FCrotchExt
			.BCrotchExt = udtDefault.BCrotchExt
			.LowWaist = udtDefault.LowWaist
			.HipShape = udtDefault.HipShape
			.HipDepth = udtDefault.HipDepth
			udtStyle.WildCut = udtDefault.WildCut

			.FChestLevel = udtDefault.FChestLevel
			.BChestLevel = udtDefault.BChestLevel
			.FChestWidth = udtDefault.FChestWidth
			.BChestWidth = udtDefault.BChestWidth
			.FCrotchHeight = udtDefault.FCrotchHeight
			.BCrotchHeight = udtDefault.BCrotchHeight
			.FCrotchWidth = udtDefault.FCrotchWidth
			.BCrotchWidth = udtDefault.BCrotchWidth

			'sets the sloper values so they work together
			If .NeckPoint = 0 Then
				.FNeckPoint = 0
				.BNeckPoint = 0
			' Every branch ends with the front value as the negation and the back value equal to
			' the setting. NeckPoint 0.25 gives F -0.25 and B 0.25, while -0.25 gives F 0.25
			' through Abs and B -0.25; the zero branch fits the same rule.
			ElseIf .NeckPoint > 0 Then
				.FNeckPoint = -.NeckPoint
				.BNeckPoint = .NeckPoint
			ElseIf .NeckPoint < 0 Then
				.FNeckPoint = System.Math.Abs(.NeckPoint)
				.BNeckPoint = .NeckPoint
			End If

			If .ShoulderPoint = 0 Then
				.FShoulderPoint = 0
				.BShoulderPoint = 0
			' Same mirror as the neck point: ShoulderPoint 0.5 gives FShoulderPoint -0.5 and
			' BShoulderPoint 0.5.
			ElseIf .ShoulderPoint > 0 Then
				.FShoulderPoint = -.ShoulderPoint
				.BShoulderPoint = .ShoulderPoint
			ElseIf .ShoulderPoint < 0 Then
				.FShoulderPoint = System.Math.Abs(.ShoulderPoint)
				.BShoulderPoint = .ShoulderPoint
			End If

			If .NeckSplit = 0 Then
				.FNeckSplit = 0
				.BNeckSplit = 0
			ElseIf .NeckSplit > 0 Then
				.FNeckSplit = -.NeckSplit
				.BNeckSplit = .NeckSplit
			' Negative Abs of a negative split is the split itself, so -0.5 gives F 0.5 and B
			' -0.5, the same mirror as the other two.
			ElseIf .NeckSplit < 0 Then
				.FNeckSplit = System.Math.Abs(.NeckSplit)
				.BNeckSplit = -System.Math.Abs(.NeckSplit)
			End If

		End With

	End Sub

	''' <summary>
	''' Refills udtDefault from udtSetting and udtStyle, the reverse of SetNewFitDefaultsGlobals,
	''' copying only the groups that apply to giGarmentType. Upper-body values go for slopers,
	''' jumpsuits, tops and jackets; crotch and knee values for slopers, jumpsuits and pants; drops,
	''' waist darts and dart positions for pants alone. Waist and hip ease, the lower dart lengths
	''' and hip depth are copied for every type, so a type in no Case, such as FitDefaults, gets
	''' only those.
	''' </summary>
	Friend Sub OpenFitDefaultsWithSettings()

		Select Case giGarmentType
			Case enGarmentType.Slopers, enGarmentType.Jumpsuits, enGarmentType.Tops, enGarmentType.Jackets

				udtDefault.ChestEase = udtSetting.ChestEase
				udtDefault.SideArmPoint = udtSetting.SideArmPoint
				udtDefault.ArmDrop = udtSetting.Armdrop
				udtDefault.TummyAdj = udtSetting.TummyAdj

				udtDefault.ShoulderHeight = udtSetting.ShoulderHeight
				udtDefault.ShoulderLength = udtSetting.ShoulderLength
				udtDefault.ShoulderPoint = udtSetting.ShoulderPoint

				udtDefault.FNeckDepth = udtSetting.FNeckDepth
				udtDefault.BNeckDepth = udtSetting.BNeckDepth
				udtDefault.NeckWidth = udtSetting.NeckWidth
				udtDefault.NeckSplit = udtSetting.NeckSplit
				udtDefault.NeckPoint = udtSetting.NeckPoint

				udtDefault.UFDartLength = udtSetting.UFDartLength
				udtDefault.UBDartLength = udtSetting.UBDartLength
				udtDefault.BShoulderDartLength = udtSetting.BShoulderDartLength

				udtDefault.BDarts = udtStyle.BDarts
				udtDefault.NumFTorsoDarts = udtStyle.NumFTorsoDarts
				udtDefault.NumBTorsoDarts = udtStyle.NumBTorsoDarts
				' Only the back torso dart position is copied in this group; the front torso dart
				' position in udtDefault is left as it was.
				udtDefault.BTorsoDartPosition = udtSetting.BTorsoDartPosition

				udtDefault.FChestLevel = udtSetting.FChestLevel
				udtDefault.BChestLevel = udtSetting.BChestLevel
				udtDefault.FChestWidth = udtSetting.FChestWidth
				udtDefault.BChestWidth = udtSetting.BChestWidth
		End Select

		udtDefault.WaistEase = udtSetting.WaistEase
		udtDefault.HipEase = udtSetting.HipEase

		Select Case giGarmentType
			Case enGarmentType.Slopers, enGarmentType.Jumpsuits, enGarmentType.Pants

				udtDefault.CrotchEase = udtSetting.CrotchEase
				udtDefault.FCrotchExt = udtSetting.FCrotchExt
				udtDefault.BCrotchExt = udtSetting.BCrotchExt
				udtDefault.WildCut = udtStyle.WildCut
				' These are udtDefault.KneeWidth and KneeDepth, filled from udtSetting.KneeCir and
				' KneeDepth. They are separate fields from the ShellKneeWidth and ShellKneeDepth
				' that the form shows.
				udtDefault.KneeWidth = udtSetting.KneeCir
				' A zero knee depth is replaced in udtSetting itself with half of gdSideseam plus
				' 3, so gdSideseam 40 gives 23. This needs gdSideseam set first, and calling the
				' method changes the working settings, not only udtDefault.
				If udtSetting.KneeDepth = 0 Then udtSetting.KneeDepth = (gdSideseam / 2) + 3
				udtDefault.KneeDepth = udtSetting.KneeDepth

				udtDefault.FCrotchHeight = udtSetting.FCrotchHeight
				udtDefault.BCrotchHeight = udtSetting.BCrotchHeight
				udtDefault.FCrotchWidth = udtSetting.FCrotchWidth
				udtDefault.BCrotchWidth = udtSetting.BCrotchWidth

		End Select

		'these values for pants only
		Select Case giGarmentType
			Case enGarmentType.Pants

				udtDefault.SSMove = udtSetting.SSMove
				udtDefault.PantHemMove = udtSetting.PantHemMove
				udtDefault.CfDrop = udtSetting.CfDrop
				udtDefault.CbDrop = udtSetting.CbDrop
				udtDefault.SsDrop = udtSetting.SsDrop
				udtDefault.LowWaist = udtSetting.LowWaist
				udtDefault.HipShape = udtSetting.HipShape
				udtDefault.FDartPosition = udtSetting.FDartPosition
				udtDefault.BDartPosition = udtSetting.BDartPosition

				udtDefault.NumFWaistDarts = udtStyle.NumFWaistDarts
				udtDefault.NumBWaistDarts = udtStyle.NumBWaistDarts
		End Select

		' The lower front and back dart lengths are copied whatever the garment type.
		udtDefault.LFDartLength = udtSetting.LFDartLength
		udtDefault.LBDartLength = udtSetting.LBDartLength

		'Needed for placing the NewPoint47 for the Hip Depth
		If udtSetting.HipDepth = 0 Then udtSetting.HipDepth = 8
		' The line above writes the fallback 8 into udtSetting.HipDepth when it is zero, before
		' the copy. As with knee depth, this alters the working settings as a side effect.
		udtDefault.HipDepth = udtSetting.HipDepth

	End Sub

	'Resets the Fit garment Defaults form
	Friend Sub ResetFitGarmentDefaultsFormControls()
		' Each stored value is multiplied by udtGlobal.dUnits and rounded to RoundUnits, the
		' inverse of the division in SaveFitDefaultGlobals, so with dUnits 2 a stored 1.5 shows as
		' 3. Any exception stops the remaining assignments, and GeneralError reports it.
		Try

			CType(cmbChestEase, TextEdit).Text = Math.Round(udtDefault.ChestEase * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
			CType(cmbWaistEase, TextEdit).Text = Math.Round(udtDefault.WaistEase * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
			CType(cmbHipEase, TextEdit).Text = Math.Round(udtDefault.HipEase * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
			CType(cmbCrotchEase, TextEdit).Text = Math.Round(udtDefault.CrotchEase * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
			CType(cmbSideArmPoint, TextEdit).Text = Math.Round(udtDefault.SideArmPoint * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
			CType(cmbArmhole, TextEdit).Text = Math.Round(udtDefault.ArmDrop * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
			CType(cmbTummyAdj, TextEdit).Text = Math.Round(udtDefault.TummyAdj * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString

			CType(cmbShoulderHeight, TextEdit).Text = Math.Round(udtDefault.ShoulderHeight * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
			CType(cmbShoulderLength, TextEdit).Text = Math.Round(udtDefault.ShoulderLength * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
			CType(cmbShoulderPoint, TextEdit).Text = Math.Round(udtDefault.ShoulderPoint * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
			CType(cmbFNeckDepth, TextEdit).Text = Math.Round(udtDefault.FNeckDepth * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
			CType(cmbBNeckDepth, TextEdit).Text = Math.Round(udtDefault.BNeckDepth * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
			CType(cmbNeckWidth, TextEdit).Text = Math.Round(udtDefault.NeckWidth * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
			CType(cmbNeckPoint, TextEdit).Text = Math.Round(udtDefault.NeckPoint * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
			CType(cmbNeckSplit, TextEdit).Text = Math.Round(udtDefault.NeckSplit * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString

			CType(cmbFUDartLength, TextEdit).Text = Math.Round(udtDefault.UFDartLength * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
			CType(cmbBUDartLength, TextEdit).Text = Math.Round(udtDefault.UBDartLength * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
			CType(cmbFLDartLength, TextEdit).Text = Math.Round(udtDefault.LFDartLength * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
			CType(cmbBLDartLength, TextEdit).Text = Math.Round(udtDefault.LBDartLength * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
			CType(cmbBShoulderDartLen, TextEdit).Text = Math.Round(udtDefault.BShoulderDartLength * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
			CType(cmbFDartPosition, TextEdit).Text = Math.Round(udtDefault.FDartPosition * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString()
			CType(cmbBDartPosition, TextEdit).Text = Math.Round(udtDefault.BDartPosition * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString()
			CType(cmbFTorsoDartPosition, TextEdit).Text = Math.Round(udtDefault.FTorsoDartPosition * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
			CType(cmbBTorsoDartPosition, TextEdit).Text = Math.Round(udtDefault.BTorsoDartPosition * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString

			CType(cmbSsMove, TextEdit).Text = Math.Round(udtDefault.SSMove * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
			CType(cmbPantHemMove, TextEdit).Text = Math.Round(udtDefault.PantHemMove * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
			CType(cmbCfDrop, TextEdit).Text = Math.Round(udtDefault.CfDrop * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
			CType(cmbCbDrop, TextEdit).Text = Math.Round(udtDefault.CbDrop * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
			CType(cmbSsDrop, TextEdit).Text = Math.Round(udtDefault.SsDrop * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
			CType(cmbFCrotchExt, TextEdit).Text = Math.Round(udtDefault.FCrotchExt * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
			CType(cmbBCrotchExt, TextEdit).Text = Math.Round(udtDefault.BCrotchExt * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
			CType(cmbLowWaist, TextEdit).Text = Math.Round(udtDefault.LowWaist * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
			CType(cmbHipShape, TextEdit).Text = Math.Round(udtDefault.HipShape * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
			CType(cmbHipDepth, TextEdit).Text = Math.Round(udtDefault.HipDepth * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString


			' WildCut and ZeroEase are shown from udtDefault, but SaveFitDefaultGlobals does not
			' read these two check boxes back into udtDefault.
			chkWildCut.Checked = udtDefault.WildCut
			chkZeroEase.Checked = udtDefault.ZeroEase
			' The spin edits get the raw stored values with no unit conversion, matching how the
			' save reads them.
			seFArmUpDown.Text = udtDefault.FChestLevel.ToString
			seFArmLeftRight.Text = udtDefault.FChestWidth.ToString
			seBArmUpDown.Text = udtDefault.BChestLevel.ToString
			seBArmLeftRight.Text = udtDefault.BChestWidth.ToString
			seFPantUpDown.Text = udtDefault.FCrotchHeight.ToString
			seFPantLeftRight.Text = udtDefault.FCrotchWidth.ToString
			seBPantUpDown.Text = udtDefault.BCrotchHeight.ToString
			seBPantLeftRight.Text = udtDefault.BCrotchWidth.ToString

			'ADD CB to the temp fin length to get Top length
			CType(cmbShellLength, TextEdit).Text = CInt(CInt(udtDefault.ShellFinLength + udtMeas.Cb) * udtGlobal.dUnits).ToString
			CType(cmbShellSleeveLength, TextEdit).Text = Math.Round(udtDefault.ShellSleeveLength * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
			CType(cmbShellSleeveHemCir, TextEdit).Text = Math.Round(udtDefault.ShellSleeveHemCir * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
			CType(cmbShellKneeWidth, TextEdit).Text = Math.Round(udtDefault.ShellKneeWidth * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
			CType(cmbShellKneeDepth, TextEdit).Text = Math.Round(udtDefault.ShellKneeDepth * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
			'leave pants length at regular length for TOPS
			CType(cmbShellPantLength, TextEdit).Text = CInt(udtDefault.ShellPantLength * udtGlobal.dUnits).ToString
			CType(cmbShellPantHemCir, TextEdit).Text = CInt(udtDefault.ShellPantHemCir * udtGlobal.dUnits).ToString

			' Each button set is indexed by the stored count, and only a non-Nothing entry at that
			' index is checked. This method clears no other entry, so a count without a button
			' leaves the group unchanged.
			If DFTorsoDartBtns(udtDefault.NumFTorsoDarts) Is Nothing = False Then DFTorsoDartBtns(udtDefault.NumFTorsoDarts).Checked = True
			If DBTorsoDartBtns(udtDefault.NumBTorsoDarts) Is Nothing = False Then DBTorsoDartBtns(udtDefault.NumBTorsoDarts).Checked = True
			If DFWaistDartBtns(udtDefault.NumFWaistDarts) Is Nothing = False Then DFWaistDartBtns(udtDefault.NumFWaistDarts).Checked = True
			If DBWaistDartBtns(udtDefault.NumBWaistDarts) Is Nothing = False Then DBWaistDartBtns(udtDefault.NumBWaistDarts).Checked = True
			If DBDartBtns(udtDefault.BDarts) Is Nothing = False Then DBDartBtns(udtDefault.BDarts).Checked = True

		Catch ex As Exception
			Dim strModule As String = System.Reflection.MethodBase.GetCurrentMethod().Name
			GeneralError(strModule, ex)
		End Try
	End Sub

	''' <summary>
	''' Copies udtDefault into udtShell for the sloper overlay, renaming some fields: ArmDrop
	''' becomes ArmDropSetting, BDarts becomes UpperBackDart, HipShape becomes LowHipDepth, and the
	''' Shell knee and pant fields drop their Shell prefix. It reads only udtDefault, so it must run
	''' after udtDefault is filled, as SaveFitDefaultGlobals does before the sloper save.
	''' </summary>
	Friend Sub SetSloperOverlayGlobals()

		With udtDefault

			udtShell.ChestEase = .ChestEase
			udtShell.WaistEase = .WaistEase
			udtShell.HipEase = .HipEase
			udtShell.CrotchEase = .CrotchEase
			' FinLength receives ShellFinLength as stored, already the typed length minus
			' udtMeas.Cb, not the total length shown in the form.
			udtShell.FinLength = .ShellFinLength
			udtShell.SleeveLength = .ShellSleeveLength
			udtShell.SleeveHem = .ShellSleeveHemCir
			udtShell.FNeckDepth = .FNeckDepth
			udtShell.BNeckDepth = .BNeckDepth
			' NeckPoint, NeckSplit and ShoulderPoint are copied into udtShell before their splits,
			' because the splits below read from udtShell. Each split mirrors
			' SetNewFitDefaultsGlobals, so NeckPoint 0.3 gives FNeckPoint -0.3 and BNeckPoint 0.3.
			udtShell.NeckPoint = .NeckPoint
			udtShell.NeckWidth = .NeckWidth
			udtShell.NeckSplit = .NeckSplit
			' SaveFitDefaultGlobals never fills SleeveCapHeight, so udtShell gets whatever value
			' udtDefault already held.
			udtShell.SleeveCapHeight = .SleeveCapHeight

			'sets the sloper values so they work together
			If udtShell.NeckPoint = 0 Then
				udtShell.FNeckPoint = 0
				udtShell.BNeckPoint = 0
			ElseIf udtShell.NeckPoint > 0 Then
				udtShell.FNeckPoint = -udtShell.NeckPoint
				udtShell.BNeckPoint = udtShell.NeckPoint
			ElseIf udtShell.NeckPoint < 0 Then
				udtShell.FNeckPoint = System.Math.Abs(udtShell.NeckPoint)
				udtShell.BNeckPoint = udtShell.NeckPoint
			End If

			If udtShell.NeckSplit = 0 Then
				udtShell.FNeckSplit = 0
				udtShell.BNeckSplit = 0
			ElseIf udtShell.NeckSplit > 0 Then
				udtShell.FNeckSplit = -udtShell.NeckSplit
				udtShell.BNeckSplit = udtShell.NeckSplit
			ElseIf udtShell.NeckSplit < 0 Then
				udtShell.FNeckSplit = System.Math.Abs(udtShell.NeckSplit)
				udtShell.BNeckSplit = udtShell.NeckSplit
			End If

			udtShell.ShoulderLength = .ShoulderLength
			udtShell.ShoulderPoint = .ShoulderPoint
			udtShell.ShoulderHeight = .ShoulderHeight

			'sets the FShoulder Point to the sloper values instead of the definition
			If udtShell.ShoulderPoint = 0 Then
				udtShell.FShoulderPoint = 0
				udtShell.BShoulderPoint = 0
			ElseIf udtShell.ShoulderPoint > 0 Then
				udtShell.FShoulderPoint = -udtShell.ShoulderPoint
				udtShell.BShoulderPoint = udtShell.ShoulderPoint
			ElseIf udtShell.ShoulderPoint < 0 Then
				udtShell.FShoulderPoint = System.Math.Abs(udtShell.ShoulderPoint)
				udtShell.BShoulderPoint = udtShell.ShoulderPoint
			End If

			udtShell.ArmDropSetting = .ArmDrop
			udtShell.TummyAdj = .TummyAdj

			udtShell.LFDartLength = .LFDartLength
			udtShell.LBDartLength = .LBDartLength
			udtShell.UFDartLength = .UFDartLength
			udtShell.UBDartLength = .UBDartLength
			udtShell.FDartPosition = .FDartPosition
			udtShell.BDartPosition = .BDartPosition
			udtShell.BTorsoDartPosition = .BTorsoDartPosition

			udtShell.UpperBackDart = .BDarts
			udtShell.BShoulderDartLength = .BShoulderDartLength
			udtShell.NumFTorsoDarts = .NumFTorsoDarts
			udtShell.NumBTorsoDarts = .NumBTorsoDarts
			udtShell.NumFWaistDarts = .NumFWaistDarts
			udtShell.NumBWaistDarts = .NumBWaistDarts

			udtShell.SideArmPoint = .SideArmPoint
			udtShell.LowWaist = .LowWaist

			udtShell.SsMove = .SSMove
			udtShell.PantHemMove = .PantHemMove
			udtShell.CfDrop = .CfDrop
			udtShell.CbDrop = .CbDrop
			udtShell.SsDrop = .SsDrop
			udtShell.FCrotchExt = .FCrotchExt
			udtShell.BCrotchExt = .BCrotchExt
			' The hip shape value feeds udtShell.LowHipDepth, while HipDepth keeps its own name.
			udtShell.LowHipDepth = .HipShape
			udtShell.HipDepth = .HipDepth
			udtShell.KneeDepth = .ShellKneeDepth
			udtShell.KneeWidth = .ShellKneeWidth

			udtShell.PantsFinLength = .ShellPantLength
			udtShell.PantsHemCir = .ShellPantHemCir

			udtShell.WildCut = .WildCut

			' The chest and crotch offsets reach udtShell in the units they were typed in, because
			' neither the save nor this copy converts them.
			udtShell.FChestWidth = .FChestWidth
			udtShell.BChestWidth = .BChestWidth
			udtShell.FChestLevel = .FChestLevel
			udtShell.BChestLevel = .BChestLevel
			udtShell.FCrotchHeight = .FCrotchHeight
			udtShell.BCrotchHeight = .BCrotchHeight
			udtShell.FCrotchWidth = .FCrotchWidth
			udtShell.BCrotchWidth = .BCrotchWidth

		End With

	End Sub

End Module
