''' <summary>
''' Keeps the skirt option controls (button arrays and combo boxes) consistent with the shared style
''' state in udtStyle, udtStyleText and udtSetting. It enables or disables choices according to the
''' current style, waist fit, waistline, yoke, gores, hem sweep and closure. Whenever a current
''' choice becomes unavailable, it forces a fallback by updating three things together: the numeric
''' index in udtStyle, the matching text in udtStyleText, and the Checked state of the button at
''' that index. The two entry sequences, ResetSkirtStyles and SetDressWaistSkirtStyles, first
''' disable broadly through EnableSkirtStyleSettings and then re-enable per style, so the order of
''' calls decides which setting wins. While gbLoadStyle is True, several steps keep existing values
''' instead of resetting them to defaults.
''' </summary>
Module modSkirtNavigation

	Friend Sub ResetSkirtStyles()
		' The order matters: EnableSkirtStyleSettings runs first and disables most controls, and
		' EnableInitialSkirtStyleSettings runs last and re-enables the ones for the current style.
		' Swapping them would let the blanket disable undo the style-specific choices. Any
		' exception goes to GeneralError with this method's name and is not rethrown.
		Try

			EnableSkirtStyleSettings()
			EnableSkirtWaistFitByStyle()
			EnableSkirtWaistlinesByStyle()
			EnableSkirtClosuresByStyle()
			EnableHemSweepByStyle()
			' Wrap shape and circle options are switched off here; EnableInitialSkirtStyleSettings
			' switches them back on for the "Wrap" and "Circle" styles.
			EnableSkirtWrapShape(False)
			' When gbSetHemShape or gbSetHemTreatment is True, the matching step is skipped, so
			' the existing hem shape or treatment selection is left untouched.
			If gbSetHemShape = False Then
				EnableHemShapeByStyle()
			End If
			If gbSetHemTreatment = False Then
				EnableHemlineTreatmentByStyle()
			End If
			EnableCenterExtensionByStyle()
			EnableTrainsByStyle()
			EnableSkirtPleatsByStyle()
			EnableCircleSkirts(False)

			EnableInitialSkirtStyleSettings()

		Catch ex As Exception
			GeneralError(Reflection.MethodBase.GetCurrentMethod().Name, ex)
		End Try
	End Sub

	Friend Sub SetSkirtWaistFitOptions()

		' Starts from every waistline and lower closure enabled, then narrows the choices by
		' WaistFit.
		EnableWaistlines(True)
		EnableSkirtLowerClosures(True)
		Select Case udtStyle.WaistFit
			' Under fit 1 or 2, waistlines 3 and 6 and closures 0 and 15 become unavailable. A
			' current selection among them falls back to waistline 1 "Casing" or closure 1 "Back
			' Zipper". For example, LWaist 6 with WaistFit 2 becomes 1.
			Case 1, 2
				WaistBtns(3).Enabled = False
				WaistBtns(6).Enabled = False
				LClosureBtns(0).Enabled = False
				LClosureBtns(15).Enabled = False
				Select Case udtStyle.LWaist
					Case 3, 6
						udtStyle.LWaist = 1
						udtStyleText.LWaistline = "Casing"
						WaistBtns(udtStyle.LWaist).Checked = True
				End Select
				Select Case udtStyle.LClosure
					Case 0, 15
						udtStyle.LClosure = 1
						udtStyleText.LClosure = "Back Zipper"
						LClosureBtns(udtStyle.LClosure).Checked = True
				End Select
				Select Case udtStyleText.LStyle
					Case "Puzzle", "Shirred"
						' Puzzle and Shirred styles also lose closure 6 under these fits, so a
						' selected 6 falls back to 1.
						LClosureBtns(6).Enabled = False
						If udtStyle.LClosure = 6 Then
							udtStyle.LClosure = 1
							udtStyleText.LClosure = "Back Zipper"
							LClosureBtns(udtStyle.LClosure).Checked = True
						End If
					Case Else
				End Select
			Case Else
				' EnableSkirtLowerClosures(False) also resets the closure to 0 when no style is
				' being loaded, and then applies its own waistline rules.
				EnableSkirtLowerClosures(False)
				WaistBtns(2).Enabled = False
				WaistBtns(7).Enabled = False
				WaistBtns(5).Enabled = False
				Select Case udtStyle.LWaist
					Case 2, 5, 7
						udtStyle.LWaist = 1
						udtStyleText.LWaistline = "Casing"
						WaistBtns(udtStyle.LWaist).Checked = True
				End Select

				' Puzzle, Shirred and Cabana re-enable a single closure button after the blanket
				' disable above.
				Select Case udtStyleText.LStyle
					Case "Puzzle", "Shirred"
						LClosureBtns(6).Enabled = True

					Case "Cabana"
						LClosureBtns(1).Enabled = True
				End Select

				Select Case udtStyle.LWaist
					' For waistlines 1 and 3, calling EnableSkirtLowerClosures(False) again
					' switches off closure buttons 1 and 6, including the ones just re-enabled for
					' Cabana, Puzzle and Shirred.
					Case 1, 3
						EnableSkirtLowerClosures(False)
				End Select
		End Select

	End Sub

	Friend Sub EnableInitialSkirtStyleSettings()

		' Expects EnableSkirtStyleSettings to have run first, because this only turns on the
		' controls each style needs. Some styles also force values, for example Gathered and
		' Pegged set WaistFit to 1 and Cabana sets the flounce.
		Select Case udtStyleText.LStyle
			Case "Gathered", "Pegged"
				cmbSkirtGathers.Enabled = True
				cmbHipDepth.Enabled = False
				udtStyle.WaistFit = 1
			Case "Wrap"
				EnableSkirtWrapShape(True)
			Case "Gored"
				GoreBtns(1).Enabled = True
				GoreBtns(2).Enabled = True
				' The front and back dart position combos are enabled only when giGarmentType is
				' 8.
				If giGarmentType = 8 Then
					cmbFDartPosition.Enabled = True
					cmbBDartPosition.Enabled = True
				End If
			Case "Eight Panel"
				cmbHipDepth.Enabled = False
				cmbFlare.Enabled = False
				cmbHipEase.Enabled = False
				cmbFlareDepth.Enabled = False
				cmbSkirtGathers.Enabled = False
				cmbHipDepth.Enabled = False
			Case "Circle"
				EnableCircleSkirts(True)
				cmbHipDepth.Enabled = False
				cmbFlare.Enabled = False
				cmbHipEase.Enabled = False
				cmbFlareDepth.Enabled = False
				cmbSkirtGathers.Enabled = False
				cmbHipDepth.Enabled = False
			Case "Handkerchief"
				cmbHipDepth.Enabled = False
				cmbFlare.Enabled = False
				cmbHipEase.Enabled = False
				cmbFlareDepth.Enabled = False
				cmbSkirtGathers.Enabled = False
				cmbHipDepth.Enabled = False

			Case "Yoked"
				EnableSkirtYokeStyles(True)
			Case "Inset Hem"
				InsetBtns(1).Enabled = True
				InsetBtns(2).Enabled = True
			Case "Tiered"
				TierBtns(1).Enabled = True
				TierBtns(2).Enabled = True
				TierBtns(3).Enabled = True
				cmbLYokeDepth.Enabled = True
				cmbHipDepth.Enabled = False
				cmbSkirtGathers.Enabled = True
			Case "Ruched"
				cmbSkirtGathers.Enabled = True
				If giGarmentType = 8 Then
					cmbFDartPosition.Enabled = True
					cmbBDartPosition.Enabled = True
				End If
			Case "Shirred"
				cmbHipDepth.Enabled = False
			Case "Flounced"
				TierBtns(1).Enabled = True
				TierBtns(2).Enabled = True
				TierBtns(3).Enabled = True
				SkirtFlounceBtns(1).Enabled = True
				SkirtFlounceBtns(2).Enabled = True
				SkirtFlounceBtns(3).Enabled = True
				SkirtFlounceBtns(4).Enabled = True
				SkirtFlounceBtns(5).Enabled = True
				cmbHipDepth.Enabled = False
			Case "Cabana"
				' The ruffle width is raised to a minimum of 5 in stored units. The combo shows
				' the stored value times udtGlobal.dUnits; with dUnits 2 it would show "10".
				cmbRuffleWidth.Enabled = True
				If udtSetting.RuffleWidth < 5 Then
					udtSetting.RuffleWidth = 5
					cmbRuffleWidth.Text = (udtSetting.RuffleWidth * udtGlobal.dUnits).ToString
				End If
				SkirtFlounceBtns(1).Enabled = True
				SkirtFlounceBtns(2).Enabled = True
				' Cabana always forces flounce 1, "Circular", and checks its button.
				udtStyle.SkirtFlounce = 1
				udtStyleText.SkirtFlounce = "Circular"
				SkirtFlounceBtns(udtStyle.SkirtFlounce).Checked = True
			Case "Chevron"
				'can't flounce chevron, only tier
				TierBtns(1).Enabled = True
				TierBtns(2).Enabled = True
				TierBtns(3).Enabled = True
			Case "Stretch Yoke"
				If giGarmentType = 8 Then
					cmbWaistband.Enabled = False
				End If
				cmbHipDepth.Enabled = False
			Case "Scarf Hem"
				cmbHipDepth.Enabled = False
				cmbFlareDepth.Enabled = True
				cmbFlare.Enabled = False
				If giGarmentType = 8 Then
					cmbSsMove.Enabled = False
				End If
		End Select

		' Runs after the per-style block, so the yoke depth ends up enabled only for these four
		' styles and is turned off for every other style, even if something enabled it earlier.
		Select Case udtStyleText.LStyle
			Case "Yoked", "Tiered", "Chevron", "Stretch Yoke"
				cmbLYokeDepth.Enabled = True
			Case Else
				cmbLYokeDepth.Enabled = False
		End Select
	End Sub

	Friend Sub EnableSkirtStyleSettings()

		' Sets the baseline before any per-style enabling: it disables most skirt controls and
		' turns off the yoke style and train option buttons.
		EnableSkirtYokeStyles(False)
		Select Case udtStyleText.LStyle
			' Flare stays disabled for these styles; the other styles keep whatever flare state
			' they already had.
			Case "Circle", "Inset Hem", "Handkerchief", "Tiered", "Flounced", "Sarong", "Asymmetrical", "Eight Panel", "Chevron"
				cmbFlare.Enabled = False
		End Select

		' For garment type 8, the waist drop and side seam move combos are enabled. Their values
		' are reset from udtDefault only when no style is being loaded. SSMove is shown rounded
		' after multiplying by udtGlobal.dUnits.
		If giGarmentType = 8 Then
			cmbCfDrop.Enabled = True
			cmbCbDrop.Enabled = True
			cmbSsDrop.Enabled = True
			If gbLoadStyle = False Then
				ResetWaistDropCombos(udtDefault.CfDrop, udtDefault.CbDrop, udtDefault.SsDrop)
			End If
			cmbSsMove.Enabled = True
			If gbLoadStyle = False Then
				udtSetting.SSMove = udtDefault.SSMove
			End If
			cmbSsMove.Text = RoundNum(udtSetting.SSMove * udtGlobal.dUnits).ToString
		End If

		' The pocket is always reset to 0, "No Pocket", even while a style is loading.
		udtStyle.LPocket = 0
		udtStyleText.LPocket = "No Pocket"
		LPockets(udtStyle.LPocket).Checked = True

		' Train style 1 is disabled here, so if it is selected it falls back to 0 "No Train".
		' Train styles 0 and 2 stay available.
		TrainStyleBtns(0).Enabled = True
		TrainStyleBtns(1).Enabled = False
		TrainStyleBtns(2).Enabled = True

		TrainHemBtns(1).Enabled = False
		TrainHemBtns(2).Enabled = False
		TrainHemBtns(3).Enabled = False

		TrainWaistBtns(1).Enabled = False
		TrainWaistBtns(2).Enabled = False
		TrainWaistBtns(3).Enabled = False

		If udtStyle.TrainStyle = 1 Then
			udtStyle.TrainStyle = 0
			udtStyleText.TrainStyle = "No Train"
			TrainStyleBtns(0).Checked = True
		End If

		InsetBtns(1).Enabled = False
		InsetBtns(2).Enabled = False

		GoreBtns(1).Enabled = False
		GoreBtns(2).Enabled = False

		TierBtns(1).Enabled = False
		TierBtns(2).Enabled = False
		TierBtns(3).Enabled = False

		SkirtFlounceBtns(1).Enabled = False
		SkirtFlounceBtns(2).Enabled = False
		SkirtFlounceBtns(3).Enabled = False
		SkirtFlounceBtns(4).Enabled = False
		SkirtFlounceBtns(5).Enabled = False
		cmbLYokeDepth.Enabled = False
		' Hip depth is the only combo enabled in this block; EnableInitialSkirtStyleSettings turns
		' it off again for the styles that don't use it.
		cmbHipDepth.Enabled = True
		cmbPleatWidth.Enabled = False
		cmbSkirtGathers.Enabled = False
		cmbKickPleat.Enabled = False
		cmbZipperType.Enabled = False
		cmbFLDartLength.Enabled = False
		cmbBLDartLength.Enabled = False
		cmbHemWidth.Enabled = False
		cmbRuffleGathers.Enabled = False
		cmbFHemDepth.Enabled = False
		cmbGodetHeight.Enabled = False
		cmbGodetWidth.Enabled = False
		cmbTrainLength.Enabled = False

		If giGarmentType = 8 Then
			cmbWaistband.Enabled = True
			cmbLowWaist.Enabled = True
			cmbButton.Enabled = False
			cmbFDartPosition.Enabled = False
			cmbBDartPosition.Enabled = False
		End If
	End Sub

	Friend Sub EnableCircleSkirts(ByVal bEnabled As Boolean)
		' Buttons 1 to 4 follow bEnabled, but ULength 4 keeps buttons 3 and 4 off even when
		' enabling.
		SkirtCircleBtns(1).Enabled = bEnabled
		SkirtCircleBtns(2).Enabled = bEnabled
		SkirtCircleBtns(3).Enabled = bEnabled
		SkirtCircleBtns(4).Enabled = bEnabled
		Select Case udtStyle.ULength
			Case 4
				SkirtCircleBtns(3).Enabled = False
				SkirtCircleBtns(4).Enabled = False
		End Select

		' CircleType is reset to 1, "Full Circle", on every call, whether enabling or disabling.
		udtStyle.CircleType = 1
		udtStyleText.CircleType = "Full Circle"
		SkirtCircleBtns(udtStyle.CircleType).Checked = True

	End Sub

	Friend Sub EnableSkirtClosuresByStyle()

		Select Case udtStyleText.LStyle
			' Puzzle and Shirred get closure 6 "Side Zipper" only when not loading, which
			' overrides the closure that EnableSkirtLowerClosures(False) just chose.
			Case "Puzzle", "Shirred"
				EnableSkirtLowerClosures(False)
				If gbLoadStyle = False Then
					udtStyle.LClosure = 6
					udtStyleText.LClosure = "Side Zipper"
					LClosureBtns(udtStyle.LClosure).Checked = True
				End If
			' These styles are set to closure 0 "No Closure" even while loading, although the
			' final WaistFit check below can still change it.
			Case "Wrap", "Slash Waist", "Stretch Yoke", "Sarong"
				EnableSkirtLowerClosures(False)
				udtStyle.LClosure = 0
				udtStyleText.LClosure = "No Closure"
				LClosureBtns(udtStyle.LClosure).Checked = True
			Case Else

				Select Case udtStyle.WaistFit
					Case 3
						EnableSkirtLowerClosures(False)
					Case Else
						EnableSkirtLowerClosures(True)
				End Select
		End Select
		' Closure 4 belongs to Wrap alone: Wrap is given 4, with its text read from the button
		' caption, and any other style holding 4 drops back to 0.
		If udtStyleText.LStyle = "Wrap" Then
			udtStyle.LClosure = 4
			udtStyleText.LClosure = LClosureBtns(udtStyle.LClosure).Text
			LClosureBtns(udtStyle.LClosure).Checked = True
		Else
			If udtStyle.LClosure = 4 Then
				udtStyle.LClosure = 0
				udtStyleText.LClosure = "No Closure"
				LClosureBtns(udtStyle.LClosure).Checked = True
			End If
		End If

		' WaistFit 1 or 2 never keeps closure 0. For example, Sarong with WaistFit 1 is first set
		' to 0 above and ends here as 1 "Back Zipper".
		Select Case udtStyle.WaistFit
			Case 1, 2
				LClosureBtns(0).Enabled = False
				Select Case udtStyle.LClosure
					Case 0
						udtStyle.LClosure = 1
						udtStyleText.LClosure = "Back Zipper"
						LClosureBtns(udtStyle.LClosure).Checked = True
				End Select
		End Select

	End Sub

	Friend Sub EnableSkirtWaistlinesByStyle()
		' For the listed styles, the waist drop and side seam move combos are disabled and all
		' three drops are reset to 0.
		Select Case udtStyleText.LStyle
			Case "Handkerchief", "Asymmetrical", "Circle", "Shirred", "Gathered", "Puzzle", "Eight Panel", "Sarong", "Scarf Hem", "Cabana", "Stretch Yoke", "Slash Waist"
				cmbSsMove.Enabled = False
				cmbCfDrop.Enabled = False
				cmbCbDrop.Enabled = False
				cmbSsDrop.Enabled = False
				ResetWaistDropCombos(0, 0, 0)
			Case Else
				cmbSsMove.Enabled = True
				cmbCfDrop.Enabled = True
				cmbCbDrop.Enabled = True
				cmbSsDrop.Enabled = True
		End Select

		Select Case udtStyleText.LStyle
			' Wrap and Slash Waist are forced to waistline 2 "Waistband" with every waistline
			' button disabled.
			Case "Wrap", "Slash Waist"
				EnableWaistlines(False)
				udtStyle.LWaist = 2
				udtStyleText.LWaistline = "Waistband"
			Case "Sarong", "Stretch Yoke"
				EnableWaistlines(False)
			Case "Yoked", "Asymmetrical"
				EnableWaistlines(True)
				WaistBtns(5).Enabled = False
				If udtStyle.LWaist = 5 Then
					udtStyle.LWaist = 1
					udtStyleText.LWaistline = "Casing"
				End If
			' Gathered does not call EnableWaistlines first, so it only disables buttons 5, 6 and
			' 7 on top of the current enabled states.
			Case "Gathered"
				WaistBtns(6).Enabled = False
				WaistBtns(5).Enabled = False
				WaistBtns(7).Enabled = False
				Select Case udtStyle.LWaist
					Case 5, 6, 7
						udtStyle.LWaist = 1
						udtStyleText.LWaistline = "Casing"
				End Select
			Case "Pegged", "Eight Panel", "Side Panel"
				EnableWaistlines(True)
				WaistBtns(5).Enabled = False
				WaistBtns(7).Enabled = False
				If udtStyle.LWaist = 5 Or udtStyle.LWaist = 7 Then
					udtStyle.LWaist = 1
					udtStyleText.LWaistline = "Casing"
				End If
			Case "Shirred"
				EnableWaistlines(False)
				udtStyle.LWaist = 2
				udtStyleText.LWaistline = "Waistband"
				WaistBtns(udtStyle.LWaist).Checked = True
			' Circle and Handkerchief fall back to waistline 2 "Waistband", while the earlier
			' branches fall back to 1 "Casing".
			Case "Circle", "Handkerchief"
				EnableWaistlines(True)
				WaistBtns(7).Enabled = False
				WaistBtns(5).Enabled = False
				If udtStyle.LWaist = 7 Or udtStyle.LWaist = 5 Then
					udtStyle.LWaist = 2
					udtStyleText.LWaistline = "Waistband"
				End If

			Case Else
				EnableWaistlines(True)
		End Select

		' One Checked update covers every branch, including the ones that changed LWaist without
		' checking a button.
		WaistBtns(udtStyle.LWaist).Checked = True

	End Sub

	Friend Sub SetSkirtYokeOptions()

		' Acts only for garment types 3 and 8; any other type leaves the controls unchanged.
		' Gathers and pleat width start disabled, and yoke 2 re-enables gathers.
		Select Case giGarmentType
			Case 3
				cmbSkirtGathers.Enabled = False
				cmbPleatWidth.Enabled = False
				Select Case udtStyle.LYoke
					Case 1
						EnableHemlineSweep(True)
						EnableHemShape(True)

					Case 3
						EnableHemlineSweep(True)
						EnableHemShape(True)
						' With yoke 3, hem shape 6 is not offered, so a selected 6 falls back to 1
						' "Straight".
						HemShapeBtns(6).Enabled = False
						If udtStyle.HemShape = 6 Then
							udtStyle.HemShape = 1
							udtStyleText.HemShape = "Straight"
							HemShapeBtns(udtStyle.HemShape).Checked = True
						End If
					Case 2
						EnableHemlineSweep(False)
						EnableHemShape(False)
						cmbSkirtGathers.Enabled = True
					Case 5, 6, 7
						EnableHemlineSweep(False)
						EnableHemShape(False)
				End Select

			Case 8
				cmbSkirtGathers.Enabled = False
				cmbPleatWidth.Enabled = False

				Select Case udtStyle.LYoke
					Case 1
						EnableHemlineSweep(True)
						EnableHemShape(True)
						EnableSkirtLowerClosures(True)
						cmbCfExtension.Enabled = True
						cmbCbExtension.Enabled = True
					Case 2
						EnableHemlineSweep(False)
						EnableHemShape(False)
						EnableSkirtLowerClosures(True)
						cmbSkirtGathers.Enabled = True
						cmbCfExtension.Enabled = True
						cmbCbExtension.Enabled = True
					Case 3
						EnableHemlineSweep(True)
						EnableHemTreatment(True)
						EnableHemShape(True)
						EnableSkirtLowerClosures(True)
						HemShapeBtns(6).Enabled = False

						If udtStyle.HemShape = 6 Then
							udtStyle.HemShape = 1
							udtStyleText.HemShape = "Straight"
							HemShapeBtns(udtStyle.HemShape).Checked = True
						End If
						cmbCfExtension.Enabled = True
						cmbCbExtension.Enabled = True
					Case 5, 6, 7
						EnableHemlineSweep(False)
						EnableHemShape(False)
						' Yokes 5 to 7 disable the closures and then force closure 1 "Back
						' Zipper". This overrides the closure that EnableSkirtLowerClosures(False)
						' picked.
						EnableSkirtLowerClosures(False)
						udtStyle.LClosure = 1
						udtStyleText.LClosure = "Back Zipper"
						LClosureBtns(udtStyle.LClosure).Checked = True
						cmbCfExtension.Enabled = False
						cmbCbExtension.Enabled = False
				End Select

		End Select
	End Sub

	Friend Sub SetSkirtGores()

		' Train style 1 is offered only with NumGores 1. With 2 gores it is disabled and reverted
		' to 0 "No Train". Type 8 also enables closure buttons 3 and 4 for either count.
		Select Case giGarmentType
			Case 3
				Select Case udtStyle.NumGores
					Case 1
						TrainStyleBtns(1).Enabled = True
					Case 2
						TrainStyleBtns(1).Enabled = False
						If udtStyle.TrainStyle = 1 Then
							udtStyle.TrainStyle = 0
							udtStyleText.TrainStyle = "No Train"
							TrainStyleBtns(udtStyle.TrainStyle).Checked = True
						End If
				End Select
			Case 8
				Select Case udtStyle.NumGores
					Case 1
						LClosureBtns(3).Enabled = True
						LClosureBtns(4).Enabled = True
						TrainStyleBtns(1).Enabled = True
					Case 2
						LClosureBtns(3).Enabled = True
						LClosureBtns(4).Enabled = True
						TrainStyleBtns(1).Enabled = False
						If udtStyle.TrainStyle = 1 Then
							udtStyle.TrainStyle = 0
							udtStyleText.TrainStyle = "No Train"
							TrainStyleBtns(udtStyle.TrainStyle).Checked = True
						End If
				End Select

		End Select
	End Sub

	Friend Sub SetSkirtHemSweepOptions()
		Try
			' Pleats and trains are refreshed first because their availability depends on
			' HemlineSweep and the train style.
			EnableSkirtPleatsByStyle()
			EnableTrainsByStyle()
			Select Case udtStyle.HemlineSweep
				Case 1
					If gbSetHemShape = False Then
						EnableHemShapeByStyle()
					End If
					' The wrap shape options come back only when the closure is 4, which
					' EnableSkirtClosuresByStyle reserves for the Wrap style.
					If udtStyle.LClosure = 4 Then
						EnableSkirtWrapShape(True)
					End If

					cmbFlare.Enabled = False
					cmbFlareDepth.Enabled = False
				Case 2
					' Sweep 2 turns off the hem shape, removes wrap shape 6, and always resets the
					' wrap shape to 1 "Straight", whatever it was before.
					EnableHemShape(False)
					WrapShapeBtns(6).Enabled = False
					udtStyle.SkirtWrapShape = 1
					udtStyleText.SkirtWrapShape = "Straight"
					WrapShapeBtns(1).Checked = True
					TrainStyleBtns(1).Enabled = False
					If udtStyle.TrainStyle = 1 Then
						udtStyle.TrainStyle = 0
						udtStyleText.TrainStyle = "No Train"
						TrainStyleBtns(udtStyle.TrainStyle).Checked = True
					End If
					Select Case udtStyleText.LStyle
						Case "Gored"
							cmbFlareDepth.Enabled = True
							' FlareDepth is capped at FinLength minus 3. With FinLength 20 and
							' FlareDepth 18 it becomes 17, then is shown as a whole number after
							' unit conversion.
							If udtSetting.FlareDepth > udtSetting.FinLength - 3 Then
								udtSetting.FlareDepth = udtSetting.FinLength - 3
								cmbFlareDepth.Text = CInt(udtSetting.FlareDepth * udtGlobal.dUnits).ToString
							End If
							cmbFDartPosition.Enabled = True
							cmbBDartPosition.Enabled = True

						Case "Yoked"
							If udtStyle.LYoke = 3 Then
								cmbFlareDepth.Enabled = True
							Else
								cmbFlareDepth.Enabled = False
							End If
						Case "Stretch Yoke"
							cmbFlareDepth.Enabled = False
						Case Else
							cmbFlareDepth.Enabled = True
					End Select
					cmbFlare.Enabled = True

			End Select
		Catch ex As Exception
			GeneralError(Reflection.MethodBase.GetCurrentMethod().Name, ex)
		End Try

	End Sub

	Friend Sub SetSkirtWaistlineOptions()
		Try
			cmbCfDrop.Enabled = True
			cmbCbDrop.Enabled = True
			cmbSsDrop.Enabled = True
			' Waistline 5 blocks train style 1 and checks the train text "Cut On" rather than the
			' index. Every other waistline rebuilds the train options through EnableTrainsByStyle.
			Select Case udtStyle.LWaist
				Case 5
					TrainStyleBtns(1).Enabled = False
					If udtStyleText.TrainStyle = "Cut On" Then
						udtStyle.TrainStyle = 0
						udtStyleText.TrainStyle = "No Train"
						TrainStyleBtns(udtStyle.TrainStyle).Checked = True
					End If
				Case Else
					EnableTrainsByStyle()
			End Select
			cmbWaistband.Enabled = True
			Select Case udtStyle.LWaist
				Case 2
					EnableWaistFit(True, 1)
					EnableSkirtLowerClosures(True)

				' Waistlines 1, 3 and 6 disable the closures except for Pegged. They also clear
				' the CF and CB box pleats in both the checkboxes and udtStyle, so the state and
				' the UI agree.
				Case 1, 3, 6

					Select Case udtStyleText.LStyle
						Case "Pegged"
							EnableWaistFit(True, 1)
							EnableSkirtLowerClosures(True)
						Case Else
							EnableWaistFit(True, 3)
							EnableSkirtLowerClosures(False)
					End Select
					chkCfBoxPleat.Enabled = False
					chkCfBoxPleat.Checked = False
					udtStyle.CFBoxPleat = False
					chkCbBoxPleat.Enabled = False
					chkCbBoxPleat.Checked = False
					udtStyle.CbBoxPleat = False
				' Waistlines 4 and above 7 fall through this Select with no change.
				Case 5, 7
					EnableWaistFit(False, 1)
					EnableSkirtLowerClosures(True)
			End Select
		Catch ex As Exception
			GeneralError(Reflection.MethodBase.GetCurrentMethod().Name, ex)
		End Try

	End Sub

	Friend Sub EnableSkirtPleatsByStyle()

		Try
			' Outside loading, all five pleats are disabled and cleared, both the checkbox and its
			' udtStyle flag. While loading, they keep their state and the code below only enables
			' more of them.
			If gbLoadStyle = False Then
				chkCfBoxPleat.Enabled = False
				chkFKickPleat.Enabled = False
				chkCbBoxPleat.Enabled = False
				chkBKickPleat.Enabled = False
				chkSfBoxPleat.Enabled = False

				chkCfBoxPleat.Checked = False
				chkFKickPleat.Checked = False
				chkCbBoxPleat.Checked = False
				chkBKickPleat.Checked = False
				chkSfBoxPleat.Checked = False

				udtStyle.CFBoxPleat = False
				udtStyle.CbBoxPleat = False
				udtStyle.FKickPleat = False
				udtStyle.BKickPleat = False
				udtStyle.SsBoxPleat = False

			End If
			' Pleats are offered only when HemShape is 1; any other shape leaves them all
			' disabled.
			If udtStyle.HemShape <> 1 Then
				Exit Sub
			End If

			' The closure picks which pleats can go with it. Closures 3, 4, 5 and 13 allow the CB
			' box pleat, closure 2 adds the front kick pleat, closure 1 allows the CF box and back
			' kick pleats, and closures 0 and 6 allow both box pleats. The side box pleat also
			' requires HemlineSweep 1 and is never offered for Gathered.
			Select Case udtStyle.LClosure

				Case 3, 4, 5, 13
					Select Case udtStyleText.LStyle
						Case "Yoked"
							Select Case udtStyleText.LYoke
								Case "Straight", "Gored"
									chkCbBoxPleat.Enabled = True
									If udtStyle.HemlineSweep = 1 Then
										chkSfBoxPleat.Enabled = True
									End If
							End Select
						Case "Classic", "Gored"
							' A train style of 1 blocks the CB box pleat for these closures.
							If udtStyle.TrainStyle <> 1 Then
								chkCbBoxPleat.Enabled = True
							End If
							If udtStyle.HemlineSweep = 1 Then
								chkSfBoxPleat.Enabled = True
							End If
						Case "Gathered"
							chkCbBoxPleat.Enabled = True
					End Select
				Case 2
					Select Case udtStyleText.LStyle
						Case "Yoked"
							Select Case udtStyleText.LYoke
								Case "Straight", "Gored"
									chkCbBoxPleat.Enabled = True
									chkFKickPleat.Enabled = True
									If udtStyle.HemlineSweep = 1 Then
										chkSfBoxPleat.Enabled = True
									End If
							End Select
						Case "Classic", "Gored"
							chkCbBoxPleat.Enabled = True
							chkFKickPleat.Enabled = True
							If udtStyle.HemlineSweep = 1 Then
								chkSfBoxPleat.Enabled = True
							End If
						Case "Gathered"
							chkCbBoxPleat.Enabled = True
							chkFKickPleat.Enabled = True
					End Select
				Case 1
					Select Case udtStyleText.LStyle
						Case "Yoked"
							Select Case udtStyleText.LYoke
								Case "Straight", "Gored"
									chkCfBoxPleat.Enabled = True
									chkBKickPleat.Enabled = True
									If udtStyle.HemlineSweep = 1 Then
										chkSfBoxPleat.Enabled = True
									End If
							End Select
						Case "Classic", "Gored"
							chkCfBoxPleat.Enabled = True
							chkBKickPleat.Enabled = True
							If udtStyle.HemlineSweep = 1 Then
								chkSfBoxPleat.Enabled = True
							End If
						Case "Gathered"
							chkCfBoxPleat.Enabled = True
							chkBKickPleat.Enabled = True
						Case "Asymmetrical"
							chkBKickPleat.Enabled = True
					End Select

				Case 0, 6
					Select Case udtStyleText.LStyle
						Case "Classic", "Gored"
							chkCfBoxPleat.Enabled = True
							chkCbBoxPleat.Enabled = True
							If udtStyle.HemlineSweep = 1 Then
								chkSfBoxPleat.Enabled = True
							End If
						Case "Gathered"
							chkCfBoxPleat.Enabled = True
							chkCbBoxPleat.Enabled = True
					End Select
			End Select
		Catch ex As Exception
			GeneralError(Reflection.MethodBase.GetCurrentMethod().Name, ex)
		End Try
	End Sub

	Friend Sub SetDressWaistSkirtStyles()

		Try
			' Follows the same pattern as ResetSkirtStyles but skips the waist fit, waistline,
			' closure and wrap shape steps. It uses the dress pleat rules and runs
			' EnableTrainsByStyle after the per-style settings.
			EnableSkirtStyleSettings()
			EnableHemSweepByStyle()
			If gbSetHemShape = False Then
				EnableHemShapeByStyle()
			End If
			If gbSetHemTreatment = False Then
				EnableHemlineTreatmentByStyle()
			End If
			EnableCenterExtensionByStyle()
			EnableDressSkirtPleatsByStyle()
			EnableInitialSkirtStyleSettings()
			EnableTrainsByStyle()

			' ULength 3 with any of these numeric LStyle values disables both the front and back
			' dress waist styles.
			If udtStyle.ULength = 3 Then
				Select Case udtStyle.LStyle
					Case 3, 5, 6, 7, 8, 10, 11, 13, 16
						EnableFrontDressWaistStyles(False)
						EnableBackDressWaistStyles(False)
					Case Else
				End Select
			End If
			' Runs last, so it overrides the circle state set by EnableInitialSkirtStyleSettings.
			' Here the circle options depend on the numeric LStyle 14, not on the style text.
			If udtStyle.LStyle = 14 Then
				EnableCircleSkirts(True)
			Else
				EnableCircleSkirts(False)
			End If

		Catch ex As Exception
			GeneralError(Reflection.MethodBase.GetCurrentMethod().Name, ex)
		End Try

	End Sub

	Friend Sub EnableSkirtLowerClosures(ByVal bEnabled As Boolean)
		Try
			' Only closures 0 to 6, 15 and 16 follow bEnabled; other closure buttons, such as 13,
			' keep their state.
			LClosureBtns(0).Enabled = bEnabled
			LClosureBtns(1).Enabled = bEnabled
			LClosureBtns(2).Enabled = bEnabled
			LClosureBtns(6).Enabled = bEnabled
			LClosureBtns(16).Enabled = bEnabled
			LClosureBtns(15).Enabled = bEnabled
			LClosureBtns(3).Enabled = bEnabled
			LClosureBtns(4).Enabled = bEnabled
			LClosureBtns(5).Enabled = bEnabled


			Select Case udtStyleText.LStyle
				Case "Pegged"
					LClosureBtns(16).Enabled = False
					If udtStyle.LClosure = 16 Then
						udtStyle.LClosure = 1
						udtStyleText.LClosure = "Back Zipper"
						LClosureBtns(udtStyle.LClosure).Checked = True
					End If
				Case Else
			End Select

			' When disabling outside loading, the closure is first reset to 0. The waistline
			' passes below may then replace it.
			If bEnabled = False And gbLoadStyle = False Then
				udtStyle.LClosure = 0
				udtStyleText.LClosure = "No Closure"
				LClosureBtns(udtStyle.LClosure).Checked = True
			End If


			' Waistlines 2, 5 and 7 never keep closure 0, and 5 and 7 also exclude 16, so those
			' fall back to 1 "Back Zipper".
			Select Case udtStyle.LWaist
				Case 2
					LClosureBtns(0).Enabled = False
					Select Case udtStyle.LClosure
						Case 0
							udtStyle.LClosure = 1
							udtStyleText.LClosure = "Back Zipper"
							LClosureBtns(udtStyle.LClosure).Checked = True
					End Select
				Case 5, 7
					LClosureBtns(0).Enabled = False
					LClosureBtns(16).Enabled = False
					Select Case udtStyle.LClosure
						Case 0, 16
							udtStyle.LClosure = 1
							udtStyleText.LClosure = "Back Zipper"
							LClosureBtns(udtStyle.LClosure).Checked = True
					End Select
				Case 1
					LClosureBtns(0).Enabled = False
				Case Else
			End Select


			' This last pass decides the closure. Waistlines 1, 3 and 6 always get 0, even while
			' loading, and the others turn 0 into 1. For example, bEnabled False with LWaist 2
			' goes 0 then 1, and button 1 ends up checked.
			Select Case udtStyle.LWaist
				Case 1, 3, 6
					udtStyle.LClosure = 0
				Case Else
					LClosureBtns(0).Enabled = False
					Select Case udtStyle.LClosure
						Case 0
							udtStyle.LClosure = 1
					End Select
			End Select
			LClosureBtns(udtStyle.LClosure).Checked = True


			' The text is read from the checked button's caption, so udtStyleText.LClosure always
			' matches the control.
			udtStyleText.LClosure = LClosureBtns(udtStyle.LClosure).Text
		Catch ex As Exception
			GeneralError(Reflection.MethodBase.GetCurrentMethod().Name, ex)
		End Try
	End Sub

End Module
