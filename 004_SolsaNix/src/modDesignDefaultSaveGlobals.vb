' Moves design-default values between the defaults form's controls, the udtDefault record and the
' working udtSetting and udtStyle records, and saves udtDefault under one or more garment types.
' SaveDesignDefaultGlobals reads the controls, dividing display values by udtGlobal.dUnits. It
' then calls SetNewGlobals to push the values into the working records, and the save flags choose
' which records get written. OpenDesignDefaultsWithSettings runs the other way, copying the
' working records back into udtDefault according to giGarmentType. ResetDesignDefaultsFormControls
' multiplies by dUnits to refill the controls. All state lives in shared globals, and Option
' Strict Off lets control Text strings take part in arithmetic directly.
Option Strict Off
Option Explicit On

Imports System
Imports DevExpress.XtraEditors

Module modDesignDefaultSaveGlobals
	''' <summary>
	''' Each Text is converted implicitly. Blank or non-numeric text throws, and the Catch reports
	''' it through GeneralError. Fields already assigned stay changed, while nothing after the
	''' failure runs, including SetNewGlobals and every save.
	''' </summary>
	Friend Sub SaveDesignDefaultGlobals()

		Try

			' Only 0 and 1 are handled; any other iUnits leaves SeamAll as it was. In the standard
			' case the text is stored as typed, without dividing by dUnits or rounding.
			Select Case udtGlobal.iUnits
				Case 0  'standard

					udtDefault.SeamAll = cmbSeams.Text

				Case 1  'metric

					udtDefault.SeamAll = ConvertCMIN(cmbSeams.Text)

			End Select

			udtDefault.Notes = rtfNotes.Text
			' This is the display-to-stored conversion most fields use: divide by dUnits, then
			' round to RoundUnits decimals. With dUnits 2 and RoundUnits 1, text 5.4 stores 2.7.
			' ResetDesignDefaultsFormControls multiplies by dUnits again to show it.
			udtDefault.HemWidth = Math.Round(cmbHemWidth.Text / udtGlobal.dUnits, udtGlobal.RoundUnits)
			udtDefault.BraHeight = Math.Round(cmbBraHeight.Text / udtGlobal.dUnits, udtGlobal.RoundUnits)
			udtDefault.BraCbHeight = Math.Round(cmbCbHeight.Text / udtGlobal.dUnits, udtGlobal.RoundUnits)
			udtDefault.BraUnderarmHeight = Math.Round(cmbUnderarmHeight.Text / udtGlobal.dUnits, udtGlobal.RoundUnits)
			udtDefault.BraBand = Math.Round(cmbBraBand.Text / udtGlobal.dUnits, udtGlobal.RoundUnits)
			udtDefault.BraCfHeight = Math.Round(cmbCfHeight.Text / udtGlobal.dUnits, udtGlobal.RoundUnits)
			udtDefault.BraCfWidth = Math.Round(cmbCfWidth.Text / udtGlobal.dUnits, udtGlobal.RoundUnits)
			udtDefault.FStrapOffset = Math.Round(cmbFStrapOffset.Text / udtGlobal.dUnits, udtGlobal.RoundUnits)
			udtDefault.BStrapOffset = Math.Round(cmbBStrapOffset.Text / udtGlobal.dUnits, udtGlobal.RoundUnits)

			udtDefault.StrapWidth = Math.Round(cmbStrapWidth.Text / udtGlobal.dUnits, udtGlobal.RoundUnits)
			udtDefault.CrotchWidth = Math.Round(cmbCrotchWidth.Text / udtGlobal.dUnits, udtGlobal.RoundUnits)
			udtDefault.SleeveHemWidth = Math.Round(cmbSleeveHemWidth.Text / udtGlobal.dUnits, udtGlobal.RoundUnits)
			udtDefault.SleeveElbowDepth = Math.Round(cmbSleeveElbowDepth.Text / udtGlobal.dUnits, udtGlobal.RoundUnits)
			udtDefault.SleeveElbowCir = Math.Round(cmbSleeveElbowCir.Text / udtGlobal.dUnits, udtGlobal.RoundUnits)
			udtDefault.SleeveCuffWidth = Math.Round(cmbSleeveCuffWidth.Text / udtGlobal.dUnits, udtGlobal.RoundUnits)
			udtDefault.SleeveCuffLength = Math.Round(cmbSleeveCuffLength.Text / udtGlobal.dUnits, udtGlobal.RoundUnits)
			udtDefault.SleeveCapHeight = Math.Round(cmbSleeveCapHeight.Text / udtGlobal.dUnits, udtGlobal.RoundUnits)
			udtDefault.KneeWidth = Math.Round(cmbKneeWidth.Text / udtGlobal.dUnits, udtGlobal.RoundUnits)
			udtDefault.KneeDepth = Math.Round(cmbKneeDepth.Text / udtGlobal.dUnits, udtGlobal.RoundUnits)
			' CInt rounds the typed value to a whole number first, half to even, so 7.5 becomes 8
			' and with dUnits 2 stores 4. The quotient itself is not rounded afterwards.
			udtDefault.PantFlare = CInt(cmbPantFlare.Text) / udtGlobal.dUnits

			' When giGarmentType is 10, the Case Else below never sets SheathFinLength, so in that
			' case this fallback is what replaces a zero value.
			If udtDefault.SheathFinLength = 0 Then udtDefault.SheathFinLength = udtDefault.KneeDepth
			If udtDefault.FinLength = 0 Then udtDefault.FinLength = udtDefault.HipDepth

			udtDefault.CfExtension = Math.Round(cmbCfExtension.Text / udtGlobal.dUnits, udtGlobal.RoundUnits)
			udtDefault.CbExtension = Math.Round(cmbCbExtension.Text / udtGlobal.dUnits, udtGlobal.RoundUnits)
			udtDefault.PktOpen = Math.Round(cmbPktOpen.Text / udtGlobal.dUnits, udtGlobal.RoundUnits)
			udtDefault.PktDepth = Math.Round(cmbPktDepth.Text / udtGlobal.dUnits, udtGlobal.RoundUnits)
			udtDefault.BagDepth = Math.Round(cmbPktBag.Text / udtGlobal.dUnits, udtGlobal.RoundUnits)

			' These length and hem pairs are read from frmDefaults explicitly. Lengths go through
			' CInt, as PantFlare does, and hems go through the rounded conversion.
			udtDefault.PantAnkleLen = CInt(frmDefaults.cmbPantAnkle.Text) / udtGlobal.dUnits
			udtDefault.PantAnkleHem = Math.Round(frmDefaults.cmbPantAnkleHem.Text / udtGlobal.dUnits, udtGlobal.RoundUnits)
			udtDefault.PantBermudaLen = CInt(frmDefaults.cmbPantBermuda.Text) / udtGlobal.dUnits
			udtDefault.PantBermudaHem = Math.Round(frmDefaults.cmbPantBermudaHem.Text / udtGlobal.dUnits, udtGlobal.RoundUnits)
			udtDefault.PantCapriLen = CInt(frmDefaults.cmbPantCapri.Text) / udtGlobal.dUnits
			udtDefault.PantCapriHem = Math.Round(frmDefaults.cmbPantCapriHem.Text / udtGlobal.dUnits, udtGlobal.RoundUnits)
			udtDefault.PantKneeLen = CInt(frmDefaults.cmbPantKnee.Text) / udtGlobal.dUnits
			udtDefault.PantKneeHem = Math.Round(frmDefaults.cmbPantKneeHem.Text / udtGlobal.dUnits, udtGlobal.RoundUnits)
			udtDefault.PantShortsLen = CInt(frmDefaults.cmbPantShorts.Text) / udtGlobal.dUnits
			udtDefault.PantShortsHem = Math.Round(frmDefaults.cmbPantShortsHem.Text / udtGlobal.dUnits, udtGlobal.RoundUnits)
			' PantsFinLength and PantHemCir read the ankle controls without CInt or rounding, so
			' they differ from PantAnkleLen and PantAnkleHem when the text has a fraction. For
			' example, text 30.6 with dUnits 1 gives 31 for PantAnkleLen but 30.6 here.
			udtDefault.PantsFinLength = frmDefaults.cmbPantAnkle.Text / udtGlobal.dUnits

			udtDefault.PantHemCir = frmDefaults.cmbPantAnkleHem.Text / udtGlobal.dUnits
			udtDefault.SleeveElbowLen = Math.Round(frmDefaults.cmbSleeveElbowLen.Text / udtGlobal.dUnits, udtGlobal.RoundUnits)
			udtDefault.SleeveElbowHem = Math.Round(frmDefaults.cmbSleeveElbowHem.Text / udtGlobal.dUnits, udtGlobal.RoundUnits)
			udtDefault.SleeveShortLen = Math.Round(frmDefaults.cmbSleeveShortLen.Text / udtGlobal.dUnits, udtGlobal.RoundUnits)
			udtDefault.SleeveShortHem = Math.Round(frmDefaults.cmbSleeveShortHem.Text / udtGlobal.dUnits, udtGlobal.RoundUnits)
			udtDefault.SleeveThreeQtrLen = Math.Round(frmDefaults.cmbSleeveThreeQtrLen.Text / udtGlobal.dUnits, udtGlobal.RoundUnits)
			udtDefault.SleeveThreeQtrHem = Math.Round(frmDefaults.cmbSleeveThreeHem.Text / udtGlobal.dUnits, udtGlobal.RoundUnits)
			udtDefault.SleeveWristLen = Math.Round(frmDefaults.cmbSleeveWristLen.Text / udtGlobal.dUnits, udtGlobal.RoundUnits)
			udtDefault.SleeveWristHem = Math.Round(frmDefaults.cmbSleeveWristHem.Text / udtGlobal.dUnits, udtGlobal.RoundUnits)
			' Underarm length and sleeve hem circumference are filled from the wrist controls
			' rather than from controls of their own.
			udtDefault.SleeveUnderarmLength = Math.Round(frmDefaults.cmbSleeveWristLen.Text / udtGlobal.dUnits, udtGlobal.RoundUnits)
			udtDefault.SleeveHemCir = Math.Round(frmDefaults.cmbSleeveWristHem.Text / udtGlobal.dUnits, udtGlobal.RoundUnits)
			udtDefault.SkirtMiniLen = CInt(frmDefaults.cmbSkirtMini.Text) / udtGlobal.dUnits
			udtDefault.SkirtKneeLen = CInt(frmDefaults.cmbSkirtKnee.Text) / udtGlobal.dUnits
			udtDefault.SkirtMidiLen = CInt(frmDefaults.cmbSkirtMidi.Text) / udtGlobal.dUnits
			udtDefault.SkirtMaxiLen = CInt(frmDefaults.cmbSkirtMaxi.Text) / udtGlobal.dUnits
			udtDefault.SkirtFloorLen = CInt(frmDefaults.cmbSkirtFloor.Text) / udtGlobal.dUnits
			' FinLength is always set here from the knee skirt length, and for type 10 it is
			' replaced again by the Select Case below.
			udtDefault.FinLength = frmDefaults.cmbSkirtKnee.Text / udtGlobal.dUnits

			' Sheath lengths are stored as the typed length minus Cb rounded to a whole number.
			' With Cb 15.4 and dUnits 1, text 50 stores 50 − 15 = 35. The reset routine adds the
			' same CInt(Cb) back.
			udtDefault.SheathShortLen = frmDefaults.cmbSheathBlouse.Text / udtGlobal.dUnits - CInt(udtMeas.Cb)
			udtDefault.SheathMiniLen = frmDefaults.cmbSheathMini.Text / udtGlobal.dUnits - CInt(udtMeas.Cb)
			udtDefault.SheathKneeLen = frmDefaults.cmbSheathKnee.Text / udtGlobal.dUnits - CInt(udtMeas.Cb)
			udtDefault.SheathMidiLen = frmDefaults.cmbSheathMidi.Text / udtGlobal.dUnits - CInt(udtMeas.Cb)
			udtDefault.SheathMaxiLen = frmDefaults.cmbSheathMaxi.Text / udtGlobal.dUnits - CInt(udtMeas.Cb)
			udtDefault.SheathFloorLen = frmDefaults.cmbSheathFloor.Text / udtGlobal.dUnits - CInt(udtMeas.Cb)
			' Type 10 takes FinLength from the blouse length, and every other type takes
			' SheathFinLength from the knee length. The double CInt makes the result whole: text
			' 41 with dUnits 2 gives 20.5, CInt rounds that to 20, and then CInt(Cb) is
			' subtracted.
			Select Case giGarmentType

				Case 10
					udtDefault.FinLength = CInt(CInt(frmDefaults.cmbSheathBlouse.Text) / udtGlobal.dUnits) - CInt(udtMeas.Cb)
				Case Else
					udtDefault.SheathFinLength = CInt(CInt(frmDefaults.cmbSheathKnee.Text) / udtGlobal.dUnits) - CInt(udtMeas.Cb)
			End Select

			' Must run after every field above is filled, because it copies udtDefault into
			' udtSetting and udtStyle. It can also change udtDefault.KneeDepth before the saves
			' below write it.
			Call SetNewGlobals()

			' The save flags are independent. Each true flag stamps its own GarmentType into
			' udtDefault just before its check-then-update-or-insert pair, so the same values are
			' written once per chosen type. udtDefault.GarmentType ends as the last type stamped.
			' Type 0 uses the separate Temp routines.
			If gbSaveDefaults = True Then
				udtDefault.GarmentType = 0
				If CheckforTempDesignDefaultsRecord() = True Then
					Call UpdateTempDesignDefaults()
				Else
					Call SaveTempDesignDefaults()
				End If
			End If

			If gbSaveSlopers = True Then
				udtDefault.GarmentType = 1
				' Only the sloper save (type 1) calls SetSloperOverlayGlobals, and it does so
				' before the record check.
				Call SetSloperOverlayGlobals()
				If CheckforDesignDefaultsRecord() = True Then
					Call UpdateDesignDefaultsRecord()
				Else
					Call SaveDesignDefaultsRecord()
				End If

			End If


			If gbSaveFoundation = True Then

				udtDefault.GarmentType = 10
				If CheckforDesignDefaultsRecord() = True Then
					Call UpdateDesignDefaultsRecord()
				Else
					Call SaveDesignDefaultsRecord()
				End If
			End If

			If gbSaveActivewear = True Then

				udtDefault.GarmentType = 11
				If CheckforDesignDefaultsRecord() = True Then
					Call UpdateDesignDefaultsRecord()
				Else
					Call SaveDesignDefaultsRecord()
				End If
			End If

			If gbSavePants = True Then
				udtDefault.GarmentType = 6
				If CheckforDesignDefaultsRecord() = True Then
					Call UpdateDesignDefaultsRecord()
				Else
					Call SaveDesignDefaultsRecord()
				End If

			End If

			If gbSaveSwimwear = True Then
				udtDefault.GarmentType = 12
				If CheckforDesignDefaultsRecord() = True Then
					Call UpdateDesignDefaultsRecord()
				Else
					Call SaveDesignDefaultsRecord()
				End If
			End If

			' The bodywear defaults go into the chart's record of the garment type (the Defaults
			' columns 005's record routines leave out).
			Call UpdateBodywearDefaultsRecord()

		Catch ex As Exception
			' GetCurrentMethod supplies this Sub's name for GeneralError's report. The exception
			' is not rethrown, so callers see a normal return.
			Dim strProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
			Call GeneralError(strProcName, ex)
		End Try

	End Sub

	''' <summary>
	''' Copies udtDefault into the working udtSetting and udtStyle records, mapping KneeWidth into
	''' udtSetting.KneeCir and the length options into udtStyle. It has no handler of its own, so an
	''' error here propagates to the caller's Catch.
	''' </summary>
	Friend Sub SetNewGlobals()

		udtStyle.WaistFit = udtDefault.WaistFit
		udtSetting.SeamAll = udtDefault.SeamAll
		udtSetting.FacingWidth = udtDefault.FacingWidth
		udtSetting.HemWidth = udtDefault.HemWidth
		udtSetting.SleeveHemWidth = udtDefault.SleeveHemWidth
		udtSetting.SleeveElbowDepth = udtDefault.SleeveElbowDepth
		udtSetting.SleeveElbowCir = udtDefault.SleeveElbowCir
		udtSetting.SleeveCuffWidth = udtDefault.SleeveCuffWidth
		udtSetting.SleeveCuffLength = udtDefault.SleeveCuffLength
		udtSetting.SleeveCapHeight = udtDefault.SleeveCapHeight
		udtStyle.SleeveLenOption = udtDefault.SleeveLengthOption
		udtSetting.CollarWidth = udtDefault.CollarWidth
		udtSetting.WaistbandWidth = udtDefault.WaistbandWidth
		udtSetting.KneeCir = udtDefault.KneeWidth
		' A zero knee depth is replaced from gdSideseam in udtDefault itself, so a later save
		' keeps the computed value. For example, gdSideseam 40 gives 40 / 2 + 3 = 23.
		If udtDefault.KneeDepth = 0 Then
			udtDefault.KneeDepth = gdSideseam / 2 + 3
		End If
		udtSetting.KneeDepth = udtDefault.KneeDepth
		udtSetting.PantFlare = udtDefault.PantFlare

		udtStyle.CrotchCut = udtDefault.PantCrotchCut
		udtStyle.SheathLenOption = udtDefault.SheathLenOption
		udtStyle.SkirtLenOption = udtDefault.SkirtLenOption
		udtSetting.HemFlare = udtDefault.HemFlare

		udtStyle.PantLenOption = udtDefault.PantLengthOption
		udtSetting.CfExtension = udtDefault.CfExtension
		udtSetting.CbExtension = udtDefault.CbExtension
		udtSetting.PktOpen = udtDefault.PktOpen
		udtSetting.PktDepth = udtDefault.PktDepth
		udtSetting.BagDepth = udtDefault.BagDepth

		udtSetting.BraHeight = udtDefault.BraHeight
		udtSetting.BraCbHeight = udtDefault.BraCbHeight
		udtSetting.BraCfHeight = udtDefault.BraCfHeight
		udtSetting.BraCfWidth = udtDefault.BraCfWidth
		udtSetting.BraUnderarmHeight = udtDefault.BraUnderarmHeight
		udtSetting.BraBand = udtDefault.BraBand
		udtSetting.StrapWidth = udtDefault.StrapWidth
		udtSetting.FStrapOffset = udtDefault.FStrapOffset
		udtSetting.BStrapOffset = udtDefault.BStrapOffset

		udtSetting.CrotchWidth = udtDefault.CrotchWidth
		udtStyle.WaistFit = udtDefault.WaistFit

		' For type 11, the skirt, sheath and pant options copied above are overridden with 1, 1
		' and 5. Each is set before its own Get calls run. Type 6 only recomputes pant length, and
		' other types call nothing here.
		Select Case giGarmentType
			Case 11
				udtStyle.SkirtLenOption = 1
				Call GetDefaultSkirtLength()
				Call GetSkirtLength()
				udtStyle.SheathLenOption = 1
				Call GetDefaultSheathLength()
				Call GetSheathLength()
				udtStyle.PantLenOption = 5
				Call GetDefaultPantLength()
				Call GetPantLength()
				Call GetSleeveLength()

			Case 6
				Call GetPantLength()

		End Select

	End Sub
	
	''' <summary>
	''' Runs opposite to SetNewGlobals, pulling the working records back into udtDefault. Seam,
	''' facing, hem, extension and pocket values copy for every type. The bra group copies only for
	''' type 10, the sleeve, crotch and collar group only for 11, and the knee and pant group only
	''' for 6. Fields outside the current type's group keep whatever udtDefault held.
	''' </summary>
	Friend Sub OpenDesignDefaultsWithSettings()

		udtDefault.SeamAll = udtSetting.SeamAll
		udtDefault.FacingWidth = udtSetting.FacingWidth
		udtDefault.HemWidth = udtSetting.HemWidth

		Select Case giGarmentType
			Case 10

				udtDefault.BraHeight = udtSetting.BraHeight
				udtDefault.BraCbHeight = udtSetting.BraCbHeight
				udtDefault.BraCfHeight = udtSetting.BraCfHeight
				udtDefault.BraCfWidth = udtSetting.BraCfWidth
				udtDefault.BraUnderarmHeight = udtSetting.BraUnderarmHeight
				udtDefault.BraBand = udtSetting.BraBand
				udtDefault.StrapWidth = udtSetting.StrapWidth
				udtDefault.FStrapOffset = udtSetting.FStrapOffset
				udtDefault.BStrapOffset = udtSetting.BStrapOffset

		End Select

		Select Case giGarmentType
			Case 11

				udtDefault.SleeveHemWidth = udtSetting.SleeveHemWidth
				udtDefault.SleeveCapHeight = udtSetting.SleeveCapHeight
				udtDefault.SleeveElbowDepth = udtSetting.SleeveElbowDepth
				udtDefault.SleeveElbowCir = udtSetting.SleeveElbowCir
				udtDefault.SleeveCuffWidth = udtSetting.SleeveCuffWidth
				udtDefault.SleeveCuffLength = udtSetting.SleeveCuffLength
				udtDefault.CrotchWidth = udtSetting.CrotchWidth
				udtDefault.CollarWidth = udtSetting.CollarWidth

				udtDefault.SheathLenOption = udtStyle.SheathLenOption

				udtDefault.SleeveLengthOption = udtStyle.SleeveLenOption


		End Select

		Select Case giGarmentType
			Case 6

				' KneeCir maps back into KneeWidth, reversing SetNewGlobals' KneeWidth-to-KneeCir
				' copy.
				udtDefault.KneeWidth = udtSetting.KneeCir
				udtDefault.KneeDepth = udtSetting.KneeDepth
				udtDefault.PantFlare = udtSetting.PantFlare

				udtDefault.PantCrotchCut = udtStyle.CrotchCut
				udtDefault.WaistFit = udtStyle.WaistFit

				udtDefault.SkirtLenOption = udtStyle.SkirtLenOption

				udtDefault.PantLengthOption = udtStyle.PantLenOption

		End Select

		udtDefault.CfExtension = udtSetting.CfExtension
		udtDefault.CbExtension = udtSetting.CbExtension
		udtDefault.PktOpen = udtSetting.PktOpen
		udtDefault.PktDepth = udtSetting.PktDepth
		udtDefault.BagDepth = udtSetting.BagDepth

	End Sub


	Friend Sub ResetDesignDefaultsFormControls()
	'sets all the form controls to match the globals.
		Try

			' Each stored value is multiplied by dUnits and rounded to RoundUnits decimals for
			' display. For example, HemWidth 2.7 with dUnits 2 shows 5.4.
			cmbSeams.Text = Math.Round(udtDefault.SeamAll * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
			cmbHemWidth.Text = Math.Round(udtDefault.HemWidth * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
			cmbSleeveHemWidth.Text = Math.Round(udtDefault.SleeveHemWidth * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
			cmbSleeveElbowDepth.Text = Math.Round(udtDefault.SleeveElbowDepth * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
			cmbSleeveElbowCir.Text = Math.Round(udtDefault.SleeveElbowCir * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
			cmbSleeveCuffWidth.Text = Math.Round(udtDefault.SleeveCuffWidth * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
			cmbSleeveCuffLength.Text = Math.Round(udtDefault.SleeveCuffLength * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
			cmbSleeveCapHeight.Text = Math.Round(udtDefault.SleeveCapHeight * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString

			cmbCollar.Text = Math.Round(udtDefault.CollarWidth * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
			cmbKneeWidth.Text = Math.Round(udtDefault.KneeWidth * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
			cmbKneeDepth.Text = Math.Round(udtDefault.KneeDepth * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
			cmbPantFlare.Text = Math.Round(udtDefault.PantFlare * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString

			' The option values index the radio-button arrays directly. A value outside an array's
			' bounds throws, and the Catch then leaves every later control unchanged.
			DPantLengthBtns(udtDefault.PantLengthOption).Checked = True
			DSheathLengthBtns(udtDefault.SheathLenOption).Checked = True
			DSkirtLengthBtns(udtDefault.SkirtLenOption).Checked = True
			WaistFitBtns(udtDefault.WaistFit).Checked = True
			DSleeveLengthBtns(udtDefault.SleeveLengthOption).Checked = True

			cmbCrotchWidth.Text = Math.Round(udtDefault.CrotchWidth * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString

			cmbBraHeight.Text = Math.Round(udtDefault.BraHeight * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
			cmbCbHeight.Text = Math.Round(udtDefault.BraCbHeight * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
			cmbCfHeight.Text = Math.Round(udtDefault.BraCfHeight * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
			cmbCfWidth.Text = Math.Round(udtDefault.BraCfWidth * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
			cmbUnderarmHeight.Text = Math.Round(udtDefault.BraUnderarmHeight * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
			cmbBraBand.Text = Math.Round(udtDefault.BraBand * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
			cmbStrapWidth.Text = Math.Round(udtDefault.StrapWidth * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
			cmbFStrapOffset.Text = Math.Round(udtDefault.FStrapOffset * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
			cmbBStrapOffset.Text = Math.Round(udtDefault.BStrapOffset * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString

			cmbCfExtension.Text = Math.Round(udtDefault.CfExtension * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
			cmbCbExtension.Text = Math.Round(udtDefault.CbExtension * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString

			cmbPktOpen.Text = Math.Round(udtDefault.PktOpen * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
			cmbPktDepth.Text = Math.Round(udtDefault.PktDepth * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
			cmbPktBag.Text = Math.Round(udtDefault.BagDepth * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString

			' Adds the rounded Cb back to undo the offset. With Cb = 16.6 and a stored 23,
			' CInt(40) shows 40 again.
			DcmbSheathBlouseLen.Text = CInt((CInt(udtMeas.Cb) + udtDefault.SheathShortLen) * udtGlobal.dUnits).ToString
			DcmbSheathMiniLen.Text = CInt((CInt(udtMeas.Cb) + udtDefault.SheathMiniLen) * udtGlobal.dUnits).ToString
			DcmbSheathKneeLen.Text = CInt((CInt(udtMeas.Cb) + udtDefault.SheathKneeLen) * udtGlobal.dUnits).ToString
			DcmbSheathMidiLen.Text = CInt((CInt(udtMeas.Cb) + udtDefault.SheathMidiLen) * udtGlobal.dUnits).ToString
			DcmbSheathMaxiLen.Text = CInt((CInt(udtMeas.Cb) + udtDefault.SheathMaxiLen) * udtGlobal.dUnits).ToString
			DcmbSheathFloorLen.Text = CInt((CInt(udtMeas.Cb) + udtDefault.SheathFloorLen) * udtGlobal.dUnits).ToString

			' Skirt and pant lengths and hems go through CInt, so they always display as whole
			' numbers, matching the CInt the save applies to those lengths. Sleeve values keep
			' RoundUnits decimals.
			DcmbSkirtMiniLen.Text = CInt(udtDefault.SkirtMiniLen * udtGlobal.dUnits).ToString
			DcmbSkirtKneeLen.Text = CInt(udtDefault.SkirtKneeLen * udtGlobal.dUnits).ToString
			DcmbSkirtMidiLen.Text = CInt(udtDefault.SkirtMidiLen * udtGlobal.dUnits).ToString
			DcmbSkirtMaxiLen.Text = CInt(udtDefault.SkirtMaxiLen * udtGlobal.dUnits).ToString
			DcmbSkirtFloorLen.Text = CInt(udtDefault.SkirtFloorLen * udtGlobal.dUnits).ToString

			DcmbSleeveShortLen.Text = Math.Round(udtDefault.SleeveShortLen * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
			DcmbSleeveElbowLen.Text = Math.Round(udtDefault.SleeveElbowLen * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
			DcmbSleeveThreeQtrLen.Text = Math.Round(udtDefault.SleeveThreeQtrLen * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
			DcmbSleeveWristLen.Text = Math.Round(udtDefault.SleeveWristLen * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString

			DcmbSleeveShortHem.Text = Math.Round(udtDefault.SleeveShortHem * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
			DcmbSleeveElbowHem.Text = Math.Round(udtDefault.SleeveElbowHem * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
			DcmbSleeveThreeQtrHem.Text = Math.Round(udtDefault.SleeveThreeQtrHem * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
			DcmbSleeveWristHem.Text = Math.Round(udtDefault.SleeveWristHem * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString

			DcmbPantShortsHem.Text = CInt(udtDefault.PantShortsHem * udtGlobal.dUnits).ToString
			DcmbPantBermudaHem.Text = CInt(udtDefault.PantBermudaHem * udtGlobal.dUnits).ToString
			DcmbPantKneeHem.Text = CInt(udtDefault.PantKneeHem * udtGlobal.dUnits).ToString
			DcmbPantCapriHem.Text = CInt(udtDefault.PantCapriHem * udtGlobal.dUnits).ToString
			DcmbPantAnkleHem.Text = CInt(udtDefault.PantAnkleHem * udtGlobal.dUnits).ToString

			DcmbPantShortsLen.Text = CInt(udtDefault.PantShortsLen * udtGlobal.dUnits).ToString
			DcmbPantBermudaLen.Text = CInt(udtDefault.PantBermudaLen * udtGlobal.dUnits).ToString
			DcmbPantKneeLen.Text = CInt(udtDefault.PantKneeLen * udtGlobal.dUnits).ToString
			DcmbPantCapriLen.Text = CInt(udtDefault.PantCapriLen * udtGlobal.dUnits).ToString
			DcmbPantAnkleLen.Text = CInt(udtDefault.PantAnkleLen * udtGlobal.dUnits).ToString
		Catch ex As Exception
			' Reports through GeneralError as the save routine does. Controls set before the
			' failure keep their new text.
			Dim strProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
			Call GeneralError(strProcName, ex)
		End Try

	End Sub

End Module
