' Drives the enabled, checked and reset state of the sleeve controls on the pattern form from the
' shared records udtStyle (numeric codes), udtStyleText (display text) and udtSetting
' (measurements). SetSleeveStyles is the broad pass keyed on the sleeve style number. It first
' disables a fixed set of inputs, then lets each style branch turn some back on and call the
' Enable helpers for lengths, hem shapes and underarm seams. The narrower Set procedures each
' react to one choice (underarm seam, hem shape, detachable flag, cuff, raglan style) and route
' through the same helpers, so a later helper call can undo an earlier enable. Whenever a choice
' is forced, the numeric code, its text and the checked button are changed together, and several
' of the resets are skipped while gbLoadStyle is True so loaded values are kept.
Option Strict On
Option Explicit On
Option Infer Off
Module modSleevesNavigation
	''---------------------------------------------------------------------------------------
	'' Procedure : SetSleeveStyles
	'' Purpose   : sets sleeve style buttons and options
	''---------------------------------------------------------------------------------------
	Friend Sub SetSleeveStyles()
		' Scratch flag reused inside the branches. Branches that never assign it, such as style
		' 20, read its default value False.
		Dim bEnabled As Boolean
		' Passed to LoadSleeveCuffsListBox near the end. Branches for styles that take no cuff
		' list clear it; every other style keeps True.
		Dim bLoadCuffs As Boolean

		bLoadCuffs = True							'start with loading all cuffs and adjust from there

		Try
			' Cleared on every pass. Nothing in this procedure sets it back to True.
			gbShirtSleeve = False					' turn off show shirt sleeve flag

			' Baseline: the godet buttons and the numeric sleeve inputs start disabled, so each
			' style branch below only turns on what that style allows. In this module the godets
			' are re-enabled only by SetSleeveHemShape for hem shape 7.
			SleeveGodetBtns(1).Enabled = False
			SleeveGodetBtns(2).Enabled = False
			SleeveGodetBtns(3).Enabled = False

			cmbSleeveLength.Enabled = False
			cmbSleeveHemCir.Enabled = False
			cmbSleeveHemWidth.Enabled = False
			cmbSleeveCapHeight.Enabled = False
			cmbSleeveGathers.Enabled = False
			cmbSleeveFlare.Enabled = False
			cmbSleevePleatWidth.Enabled = False

			' Within this procedure both elbow inputs come back on only for styles 9, 15, 30 and
			' 34, and only elbow depth comes back on for style 16.
			cmbSleeveElbowCir.Enabled = False
			cmbSleeveElbowDepth.Enabled = False

			' The cap buttons are switched separately from cmbSleeveCapHeight, so a branch can
			' leave the buttons on while the combo is off, as styles 44 and 46 do.
			cmdCapUp.Enabled = False
			cmdCapDown.Enabled = False
			cmdCapReset.Enabled = False

			'Set sleeve treatment to default
			udtStyle.SleeveTreatment = 0
			udtStyleText.SleeveTreatment = "No Treatment"

			'enable detachable sleeves only for certain styles and set false on others
			If gbLoadStyle = False Then
				' Skipped while gbLoadStyle is True, so a loaded style keeps its detachable and
				' gusset flags even when its style number is not in the lists below.
				Select Case udtStyle.SleeveStyle
					' Detachable is offered only for styles 2, 20, 21 and 22. For any other style
					' the flag, the checkbox and its enabled state are all cleared, so a later
					' SetSleeveConvertible takes the non-detachable path.
					Case 2, 20, 21, 22
						chkDetachableSleeve.Enabled = True
					Case Else
						udtStyle.SleeveDetachable = False
						chkDetachableSleeve.Checked = False
						chkDetachableSleeve.Enabled = False
				End Select

				' Enable sleeve gusset
				Select Case udtStyle.SleeveStyle
					' Style numbers that allow a gusset. For the rest, the flag in udtStyle is
					' cleared along with the checkbox, so the two stay in step.
					Case 2, 3, 5, 6, 8, 9, 10, 11, 14, 15, 16, 17, 18, 19, 20, 21, 24, 26, 30, 32, 33, 34, 35, 36, 38, 41, 44, 46, 47
						chkSleeveGusset.Enabled = True
					Case Else
						chkSleeveGusset.Enabled = False
						chkSleeveGusset.Checked = False
						udtStyle.SleeveGusset = False
				End Select
			End If

			' look for and load sleeve length buttons for certain sleeve styles
			Call ChangeSleeveLength()

			' Each branch first calls the three helpers, whose own resets (Tapered seam, Straight
			' hem, wrist length) run before the branch's explicit settings. The branch then
			' enables the inputs its style uses. A style number with no Case here keeps the
			' disabled baseline from above and still loads the full cuff list.
			Select Case udtStyle.SleeveStyle
				' Sleeveless: no lengths, hem shapes, seams or cuff list, and every numeric sleeve
				' input stays disabled from the baseline.
				Case 0, 1, 39		' Sleeveless options
					bLoadCuffs = False
					Call EnableSleeveLengths(False)
					Call EnableSleeveHemShape(False)
					Call EnableSleeveUnderarmSeam(False)

				Case 2		'Tailored Sleeve
					Call EnableSleeveLengths(True)
					Call EnableSleeveHemShape(True)

					Call EnableSleeveUnderarmSeam(True)

					cmbSleeveLength.Enabled = True

					' Hem circumference is editable only when no cuff is chosen (SleeveCuff 0).
					' With a cuff it stays disabled here, and SetSleeveCuffStyles decides its
					' state when the cuff changes.
					If udtStyle.SleeveCuff = 0 Then
						cmbSleeveHemCir.Enabled = True
					End If

					' Hem width needs a positive SeamAll. At zero or below it stays disabled from
					' the baseline.
					If udtSetting.SeamAll > 0 Then
						cmbSleeveHemWidth.Enabled = True
					End If

					cmbSleeveCapHeight.Enabled = True
					cmbSleeveGathers.Enabled = False
					cmbSleeveFlare.Enabled = False

					cmdCapUp.Enabled = True
					cmdCapDown.Enabled = True
					cmdCapReset.Enabled = True

				' Same inputs as the tailored sleeve, but hem shapes and underarm seams are
				' disabled, which resets them to Straight and Tapered unless a style is loading.
				Case 47   ' Tailored Capned
					Call EnableSleeveLengths(True)
					Call EnableSleeveHemShape(False)
					Call EnableSleeveUnderarmSeam(False)

					cmbSleeveLength.Enabled = True

					If udtStyle.SleeveCuff = 0 Then
						cmbSleeveHemCir.Enabled = True
					End If

					If udtSetting.SeamAll > 0 Then
						cmbSleeveHemWidth.Enabled = True
					End If

					cmbSleeveCapHeight.Enabled = True
					cmbSleeveGathers.Enabled = False
					cmbSleeveFlare.Enabled = False

					cmdCapUp.Enabled = True
					cmdCapDown.Enabled = True
					cmdCapReset.Enabled = True
				' The length combo stays usable although the length buttons are off. The cap
				' buttons are enabled while the cap height combo is not, so the reset near the end
				' sets the cap height to 0.
				Case 46 'Crop top
					Call EnableSleeveLengths(False)
					Call EnableSleeveHemShape(False)
					Call EnableSleeveUnderarmSeam(False)

					cmbSleeveLength.Enabled = True

					If udtStyle.SleeveCuff = 0 Then
						cmbSleeveHemCir.Enabled = True
					End If

					If udtSetting.SeamAll > 0 Then
						cmbSleeveHemWidth.Enabled = True
					End If

					cmbSleeveCapHeight.Enabled = False

					cmdCapUp.Enabled = True
					cmdCapDown.Enabled = True
					cmdCapReset.Enabled = True
				' EnableSleeveUnderarmSeam(True) is not a full enable for this style: its style 44
				' block disables seams 3 to 6 and forces Tapered, even during a load.
				Case 44		' cap sleeve
					Call EnableSleeveLengths(True)
					Call EnableSleeveHemShape(False)
					Call EnableSleeveUnderarmSeam(True)

					bEnabled = True

					cmbSleeveLength.Enabled = bEnabled

					If udtStyle.SleeveCuff = 0 Then
						cmbSleeveHemCir.Enabled = bEnabled
					End If

					If udtSetting.SeamAll > 0 Then
						cmbSleeveHemWidth.Enabled = True
					End If

					cmbSleeveCapHeight.Enabled = False

					cmdCapUp.Enabled = bEnabled
					cmdCapDown.Enabled = bEnabled
					cmdCapReset.Enabled = bEnabled

				' Lengths, hem inputs and cap height stay on, but hem shapes and seams are
				' disabled, which resets them unless a style is loading.
				Case 36 ' Armhole Sleeve
					Call EnableSleeveLengths(True)
					Call EnableSleeveHemShape(False)
					Call EnableSleeveUnderarmSeam(False)

					cmbSleeveLength.Enabled = True

					If udtStyle.SleeveCuff = 0 Then
						cmbSleeveHemCir.Enabled = True
					End If

					If udtSetting.SeamAll > 0 Then
						cmbSleeveHemWidth.Enabled = True
					End If

					cmbSleeveCapHeight.Enabled = True
					cmbSleeveGathers.Enabled = False
					cmbSleeveFlare.Enabled = False

					cmdCapUp.Enabled = True
					cmdCapDown.Enabled = True
					cmdCapReset.Enabled = True

				' Everything except gathers and flare is on, including hem shapes and all underarm
				' seams.
				Case 3		'full Straight Sleeve
					Call EnableSleeveLengths(True)
					Call EnableSleeveHemShape(True)
					Call EnableSleeveUnderarmSeam(True)

					bEnabled = True

					cmbSleeveLength.Enabled = bEnabled

					If udtStyle.SleeveCuff = 0 Then
						cmbSleeveHemCir.Enabled = bEnabled
					End If

					If udtSetting.SeamAll > 0 Then
						cmbSleeveHemWidth.Enabled = True
					End If

					cmbSleeveCapHeight.Enabled = bEnabled
					cmbSleeveGathers.Enabled = False
					cmbSleeveFlare.Enabled = False

					cmdCapUp.Enabled = bEnabled
					cmdCapDown.Enabled = bEnabled
					cmdCapReset.Enabled = bEnabled

				' Only the cap height combo stays on, so cap height survives the reset at the end.
				' The cap buttons, lengths and cuff list are all off.
				Case 4		' dolman
					bLoadCuffs = False
					Call EnableSleeveLengths(False)
					Call EnableSleeveHemShape(False)
					Call EnableSleeveUnderarmSeam(False)

					bEnabled = False

					cmbSleeveLength.Enabled = bEnabled
					cmbSleeveHemCir.Enabled = bEnabled
					cmbSleeveHemWidth.Enabled = False
					cmbSleeveCapHeight.Enabled = True
					cmbSleeveGathers.Enabled = bEnabled
					cmbSleeveFlare.Enabled = bEnabled

					cmdCapUp.Enabled = bEnabled
					cmdCapDown.Enabled = bEnabled
					cmdCapReset.Enabled = bEnabled

				' bEnabled is switched to True midway so the cap buttons come on while hem
				' circumference, gathers and flare stay off.
				Case 5		'Raglan Sleeve
					bLoadCuffs = False
					Call EnableSleeveLengths(True)
					Call EnableSleeveHemShape(False)
					Call EnableSleeveUnderarmSeam(False)

					bEnabled = False

					cmbSleeveLength.Enabled = True
					cmbSleeveHemCir.Enabled = bEnabled
					cmbSleeveHemWidth.Enabled = False
					cmbSleeveCapHeight.Enabled = True
					cmbSleeveGathers.Enabled = bEnabled
					cmbSleeveFlare.Enabled = bEnabled

					bEnabled = True

					cmdCapUp.Enabled = bEnabled
					cmdCapDown.Enabled = bEnabled
					cmdCapReset.Enabled = bEnabled

				' Same inputs as style 5, but bLoadCuffs stays True, so the cuff list is still
				' loaded.
				Case 26		' Raglan Kimono Sleeve
					Call EnableSleeveLengths(True)
					Call EnableSleeveHemShape(False)
					Call EnableSleeveUnderarmSeam(False)

					bEnabled = False

					cmbSleeveLength.Enabled = True
					cmbSleeveHemCir.Enabled = bEnabled
					cmbSleeveHemWidth.Enabled = False
					cmbSleeveCapHeight.Enabled = True
					cmbSleeveGathers.Enabled = bEnabled
					cmbSleeveFlare.Enabled = bEnabled

					bEnabled = True

					cmdCapUp.Enabled = bEnabled
					cmdCapDown.Enabled = bEnabled
					cmdCapReset.Enabled = bEnabled
				' Also disables the placket buttons, and EnableSleevePlacket(False) resets the
				' placket to 0 "No Placket" whatever cuff is chosen.
				Case 6		'Tailored Empire Sleeve
					Call EnableSleeveLengths(True)
					Call EnableSleeveHemShape(False)
					Call EnableSleeveUnderarmSeam(False)
					Call EnableSleevePlacket(False)

					bEnabled = False

					cmbSleeveLength.Enabled = True

					If udtStyle.SleeveCuff = 0 Then
						cmbSleeveHemCir.Enabled = True
					End If

					If udtSetting.SeamAll > 0 Then
						cmbSleeveHemWidth.Enabled = True
					End If

					cmbSleeveCapHeight.Enabled = True

					cmbSleeveGathers.Enabled = bEnabled
					cmbSleeveFlare.Enabled = bEnabled

					cmdCapUp.Enabled = True
					cmdCapDown.Enabled = True
					cmdCapReset.Enabled = True

				' The length buttons and length combo are off and no cuff list is loaded. Cap
				' height and its buttons stay available.
				Case 7		'Open Empire Sleeve
					bLoadCuffs = False
					Call EnableSleeveLengths(False)
					Call EnableSleeveHemShape(False)
					Call EnableSleeveUnderarmSeam(False)

					bEnabled = False

					cmbSleeveLength.Enabled = bEnabled
					cmbSleeveHemCir.Enabled = bEnabled
					cmbSleeveHemWidth.Enabled = False
					cmbSleeveCapHeight.Enabled = True

					cmbSleeveGathers.Enabled = bEnabled
					cmbSleeveFlare.Enabled = bEnabled

					cmdCapUp.Enabled = True
					cmdCapDown.Enabled = True
					cmdCapReset.Enabled = True

				' Gathers is the only numeric sleeve input left on. Because cap height is disabled
				' here, the reset at the end also zeroes it.
				Case 43
					bLoadCuffs = False
					Call EnableSleeveLengths(False)
					Call EnableSleeveHemShape(False)
					Call EnableSleeveUnderarmSeam(False)
					cmbSleeveGathers.Enabled = True
					bEnabled = False

					cmbSleeveLength.Enabled = bEnabled
					cmbSleeveHemCir.Enabled = bEnabled
					cmbSleeveHemWidth.Enabled = bEnabled
					cmbSleeveCapHeight.Enabled = bEnabled
					cmbSleeveFlare.Enabled = bEnabled

					cmdCapUp.Enabled = bEnabled
					cmdCapDown.Enabled = bEnabled
					cmdCapReset.Enabled = bEnabled

					udtSetting.ShoulderLength = -0.5
					' The shown value is the setting times udtGlobal.dUnits, rounded to RoundUnits
					' decimals. For example, -0.5 with dUnits 3 and RoundUnits 1 shows "-1.5".
					' Math.Round rounds midpoints to the even digit.
					cmbShoulderLength.Text = System.Math.Round(udtSetting.ShoulderLength * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
					cmbShoulderLength.Enabled = False

				' Every sleeve input, length button, hem shape, seam and the cuff list is off.
				Case 31		' Hooded Cape CRC
					bLoadCuffs = False
					Call EnableSleeveLengths(False)
					Call EnableSleeveHemShape(False)
					Call EnableSleeveUnderarmSeam(False)

					bEnabled = False

					cmbSleeveLength.Enabled = bEnabled
					cmbSleeveHemCir.Enabled = bEnabled
					cmbSleeveHemWidth.Enabled = False
					cmbSleeveCapHeight.Enabled = bEnabled
					cmbSleeveGathers.Enabled = bEnabled
					cmbSleeveFlare.Enabled = bEnabled

					cmdCapUp.Enabled = bEnabled
					cmdCapDown.Enabled = bEnabled
					cmdCapReset.Enabled = bEnabled

				' Seam button 5 is disabled after the helper enabled all six, so a current seam of
				' 5 is moved to 1 with its text and checked button kept in step.
				Case 8		' Drop shoulder Standard
					Call EnableSleeveLengths(True)
					Call EnableSleeveHemShape(True)
					Call EnableSleeveUnderarmSeam(True)

					SleeveSeamBtns(5).Enabled = False

					Select Case udtStyle.SleeveSeam
						Case 5
							udtStyle.SleeveSeam = 1
							udtStyleText.SleeveSeam = "Tapered"
							SleeveSeamBtns(udtStyle.SleeveSeam).Checked = True
					End Select

					bEnabled = False

					cmbSleeveLength.Enabled = True
					cmbSleeveHemCir.Enabled = True

					If udtSetting.SeamAll > 0 Then
						cmbSleeveHemWidth.Enabled = True
					End If

					cmbSleeveCapHeight.Enabled = bEnabled
					cmbSleeveGathers.Enabled = True
					cmbSleeveFlare.Enabled = bEnabled

					cmdCapUp.Enabled = bEnabled
					cmdCapDown.Enabled = bEnabled
					cmdCapReset.Enabled = bEnabled

					' As with style 43, the shoulder length is forced to -0.5 and its combo is
					' locked.
					udtSetting.ShoulderLength = -0.5
					cmbShoulderLength.Text = System.Math.Round(udtSetting.ShoulderLength * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
					cmbShoulderLength.Enabled = False
				' Length is fixed to the wrist default. EnableSleeveLengths(False) also moves the
				' length option to 4 unless a style is loading.
				Case 10    ' full puff
					Call EnableSleeveLengths(False)
					Call EnableSleeveHemShape(True)
					Call EnableSleeveUnderarmSeam(True)
					bEnabled = True
					' These two seam buttons are disabled after EnableSleeveUnderarmSeam(True)
					' enabled them, and the Select below moves a current seam 4 or 5 to 1.
					SleeveSeamBtns(4).Enabled = False
					SleeveSeamBtns(5).Enabled = False
					Select Case udtStyle.SleeveSeam
						Case 4, 5
							udtStyle.SleeveSeam = 1
							udtStyleText.SleeveSeam = "Tapered"
							SleeveSeamBtns(udtStyle.SleeveSeam).Checked = True
					End Select
					cmbSleeveLength.Enabled = False
					If udtStyle.SleeveCuff = 0 Then
						cmbSleeveHemCir.Enabled = bEnabled
					End If
					If udtSetting.SeamAll > 0 Then
						cmbSleeveHemWidth.Enabled = True
					End If
					cmbSleeveCapHeight.Enabled = False
					cmbSleeveGathers.Enabled = False
					cmbSleeveFlare.Enabled = False
					udtSetting.SleeveLength = udtDefault.SleeveWristLen
					cmbSleeveLength.Text = System.Math.Round(udtSetting.SleeveLength * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
					cmdCapUp.Enabled = bEnabled
					cmdCapDown.Enabled = bEnabled
					cmdCapReset.Enabled = bEnabled
				' Like the straight sleeve, but the pleat width input is also enabled.
				Case 11		'Full Poufed Sleeve
					Call EnableSleeveLengths(True)
					Call EnableSleeveHemShape(True)
					Call EnableSleeveUnderarmSeam(True)

					bEnabled = True

					cmbSleeveLength.Enabled = bEnabled

					If udtStyle.SleeveCuff = 0 Then
						cmbSleeveHemCir.Enabled = bEnabled
					End If

					If udtSetting.SeamAll > 0 Then
						cmbSleeveHemWidth.Enabled = True
					End If

					cmbSleeveCapHeight.Enabled = True
					cmbSleeveGathers.Enabled = False
					cmbSleeveFlare.Enabled = False
					cmbSleevePleatWidth.Enabled = True

					cmdCapUp.Enabled = bEnabled
					cmdCapDown.Enabled = bEnabled
					cmdCapReset.Enabled = bEnabled
				' Also passes False to EnableBackClosures. The UStyle check after this switch
				' separately clears the detachable option for the "Poncho" style text.
				Case 45  ' Poncho
					bLoadCuffs = False
					EnableBackClosures(False)
					Call EnableSleeveLengths(True)
					Call EnableSleeveHemShape(False)
					Call EnableSleeveUnderarmSeam(False)
					bEnabled = False
					cmbSleeveLength.Enabled = True
					cmbSleeveHemCir.Enabled = bEnabled
					cmbSleeveHemWidth.Enabled = False
					cmbSleeveCapHeight.Enabled = bEnabled
					cmbSleeveGathers.Enabled = bEnabled
					cmbSleeveFlare.Enabled = bEnabled
					cmdCapUp.Enabled = bEnabled
					cmdCapDown.Enabled = bEnabled
					cmdCapReset.Enabled = bEnabled
				' Only the length buttons and length combo remain. No cuff list is loaded.
				Case 12		' sleeve and cape
					bLoadCuffs = False
					Call EnableSleeveLengths(True)
					Call EnableSleeveHemShape(False)
					Call EnableSleeveUnderarmSeam(False)

					bEnabled = False

					cmbSleeveLength.Enabled = True
					cmbSleeveHemCir.Enabled = bEnabled
					cmbSleeveHemWidth.Enabled = False
					cmbSleeveCapHeight.Enabled = bEnabled
					cmbSleeveGathers.Enabled = bEnabled
					cmbSleeveFlare.Enabled = bEnabled

					cmdCapUp.Enabled = bEnabled
					cmdCapDown.Enabled = bEnabled
					cmdCapReset.Enabled = bEnabled

				' Same inputs as style 12: length only, no cuff list.
				Case 28		 '1/2 Poufed sleeve
					bLoadCuffs = False
					Call EnableSleeveLengths(True)
					Call EnableSleeveHemShape(False)
					Call EnableSleeveUnderarmSeam(False)

					bEnabled = False

					cmbSleeveLength.Enabled = True
					cmbSleeveHemCir.Enabled = bEnabled
					cmbSleeveHemWidth.Enabled = False
					cmbSleeveCapHeight.Enabled = bEnabled
					cmbSleeveGathers.Enabled = bEnabled
					cmbSleeveFlare.Enabled = bEnabled

					cmdCapUp.Enabled = bEnabled
					cmdCapDown.Enabled = bEnabled
					cmdCapReset.Enabled = bEnabled

				' Same inputs as style 12: length only, no cuff list.
				Case 13		'cape only sleevelength button
					bLoadCuffs = False
					Call EnableSleeveLengths(True)
					Call EnableSleeveHemShape(False)
					Call EnableSleeveUnderarmSeam(False)

					bEnabled = False

					cmbSleeveLength.Enabled = True
					cmbSleeveHemCir.Enabled = bEnabled
					cmbSleeveHemWidth.Enabled = False
					cmbSleeveCapHeight.Enabled = bEnabled
					cmbSleeveGathers.Enabled = bEnabled
					cmbSleeveFlare.Enabled = bEnabled

					cmdCapUp.Enabled = bEnabled
					cmdCapDown.Enabled = bEnabled
					cmdCapReset.Enabled = bEnabled

				' The cuff is cleared before the test below, so hem circumference is enabled. The
				' seam is then forced to 5 even though EnableSleeveUnderarmSeam(False) just set 1
				' and disabled all the seam buttons. The cuff list selection catches up at the end
				' of the procedure.
				Case 14, 35		'sleevelengthbtn CRC/Cape and VNK-14
					Call EnableSleeveLengths(False)
					Call EnableSleeveHemShape(False)
					Call EnableSleeveUnderarmSeam(False)

					'change sleeve cuff to no cuff and update buttons
					udtStyle.SleeveCuff = 0
					udtStyleText.SleeveCuff = "No Cuff"

					'Change sleeve seam to 5
					udtStyle.SleeveSeam = 5
					udtStyleText.SleeveSeam = "Elbow Dart"
					SleeveSeamBtns(udtStyle.SleeveSeam).Checked = True

					cmbSleeveLength.Enabled = False

					If udtStyle.SleeveCuff = 0 Then
						cmbSleeveHemCir.Enabled = True
					End If

					cmbSleeveHemWidth.Enabled = False
					cmbSleeveCapHeight.Enabled = True

					cmbSleeveGathers.Enabled = False
					cmbSleeveFlare.Enabled = False

					cmdCapUp.Enabled = False
					cmdCapDown.Enabled = False
					cmdCapReset.Enabled = False

					' Shoulder length is forced to -0.5 and locked, as for styles 8 and 43.
					udtSetting.ShoulderLength = -0.5
					cmbShoulderLength.Text = System.Math.Round(udtSetting.ShoulderLength * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
					cmbShoulderLength.Enabled = False

				' The cuff is cleared and the list selection updated right away. The length
				' buttons are disabled first, which moves the option to 4 unless loading, and then
				' buttons 3 and 4 are turned back on.
				Case 15 ' Capped Interlock Seam
					Call EnableSleeveLengths(False)
					Call EnableSleeveHemShape(False)
					Call EnableSleeveUnderarmSeam(False)
					udtStyle.SleeveCuff = 0
					udtStyleText.SleeveCuff = "No Cuff"
					lstSleeveCuffStyles.SelectedItem = udtStyleText.SleeveCuff
					cmbSleeveLength.Enabled = True
					If udtStyle.SleeveCuff = 0 Then
						cmbSleeveHemCir.Enabled = True
					End If
					If udtSetting.SeamAll > 0 Then
						cmbSleeveHemWidth.Enabled = True
					End If
					cmbSleeveCapHeight.Enabled = True
					cmbSleeveGathers.Enabled = False
					cmbSleeveFlare.Enabled = False

					cmbSleeveElbowCir.Enabled = True
					cmbSleeveElbowDepth.Enabled = True

					cmdCapUp.Enabled = True
					cmdCapDown.Enabled = True
					cmdCapReset.Enabled = True

					' Only the last two length options stay selectable for this style.
					SleeveLengthBtns(3).Enabled = True
					SleeveLengthBtns(4).Enabled = True

				' Elbow depth is on while elbow circumference, gathers and flare are off. The
				' length buttons are disabled, which moves the option to 4 unless a style is
				' loading.
				Case 16		 'VNK Maxi
					Call EnableSleeveLengths(False)
					Call EnableSleeveHemShape(False)
					Call EnableSleeveUnderarmSeam(False)

					cmbSleeveElbowDepth.Enabled = True
					cmbSleeveLength.Enabled = True

					If udtStyle.SleeveCuff = 0 Then
						cmbSleeveHemCir.Enabled = True
					End If

					If udtSetting.SeamAll > 0 Then
						cmbSleeveHemWidth.Enabled = True
					End If

					cmbSleeveCapHeight.Enabled = True
					bEnabled = False
					cmbSleeveGathers.Enabled = bEnabled
					cmbSleeveFlare.Enabled = bEnabled
					cmbSleeveElbowCir.Enabled = bEnabled

					cmdCapUp.Enabled = True
					cmdCapDown.Enabled = True
					cmdCapReset.Enabled = True

				' The seam helper is called after the other inputs are set. For style 17 it
				' disables seam 6 and forces Tapered on every call, even during a load, and the
				' lines after it also disable seams 4 and 5.
				Case 17 ' VNK Maxi with cuffs
					Call EnableSleeveLengths(True)
					Call EnableSleeveHemShape(False)
					bEnabled = True
					cmbSleeveLength.Enabled = bEnabled

					If udtStyle.SleeveCuff = 0 Then
						cmbSleeveHemCir.Enabled = bEnabled
					End If
					If udtSetting.SeamAll > 0 Then
						cmbSleeveHemWidth.Enabled = True
					End If
					cmbSleeveCapHeight.Enabled = False
					cmbSleeveGathers.Enabled = False
					cmbSleeveFlare.Enabled = False
					Call EnableSleeveUnderarmSeam(True)
					SleeveSeamBtns(4).Enabled = False
					SleeveSeamBtns(5).Enabled = False
					SleeveSeamBtns(6).Enabled = False
					Select Case udtStyle.SleeveSeam
						Case 4, 5, 6
							udtStyle.SleeveSeam = 1
							udtStyleText.SleeveSeam = "Tapered"
							SleeveSeamBtns(udtStyle.SleeveSeam).Checked = True
					End Select

					cmdCapUp.Enabled = bEnabled
					cmdCapDown.Enabled = bEnabled
					cmdCapReset.Enabled = bEnabled

				' Same handling as styles 14 and 35: no cuff, seam 5, locked length and shoulder
				' length. Here the cuff list selection is also updated at once.
				Case 18	 ' Wadded Armhole
					Call EnableSleeveLengths(False)
					Call EnableSleeveHemShape(False)
					Call EnableSleeveUnderarmSeam(False)
					udtStyle.SleeveCuff = 0
					udtStyleText.SleeveCuff = "No Cuff"
					lstSleeveCuffStyles.SelectedItem = udtStyleText.SleeveCuff

					udtStyle.SleeveSeam = 5
					udtStyleText.SleeveSeam = "Elbow Dart"
					SleeveSeamBtns(udtStyle.SleeveSeam).Checked = True

					cmbSleeveLength.Enabled = False

					If udtStyle.SleeveCuff = 0 Then
						cmbSleeveHemCir.Enabled = True
					End If

					cmbSleeveHemWidth.Enabled = False
					cmbSleeveCapHeight.Enabled = True

					cmbSleeveGathers.Enabled = False
					cmbSleeveFlare.Enabled = False

					cmdCapUp.Enabled = False
					cmdCapDown.Enabled = False
					cmdCapReset.Enabled = False

					udtSetting.ShoulderLength = -0.5
					cmbShoulderLength.Text = System.Math.Round(udtSetting.ShoulderLength * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
					cmbShoulderLength.Enabled = False
				' Length is fixed to udtDefault.SleeveWristLen and its combo is locked. No cuff
				' list is loaded, but hem circumference is still allowed when no cuff is set.
				Case 19		' Calf Sleeve
					bLoadCuffs = False
					Call EnableSleeveHemShape(False)
					Call EnableSleeveLengths(False)
					Call EnableSleeveUnderarmSeam(False)

					udtSetting.SleeveLength = udtDefault.SleeveWristLen
					cmbSleeveLength.Text = System.Math.Round(udtSetting.SleeveLength * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString


					bEnabled = False

					cmbSleeveLength.Enabled = bEnabled

					If udtStyle.SleeveCuff = 0 Then
						cmbSleeveHemCir.Enabled = True
					End If
					cmbSleeveHemWidth.Enabled = False
					cmbSleeveCapHeight.Enabled = True

					cmbSleeveGathers.Enabled = bEnabled
					cmbSleeveFlare.Enabled = bEnabled

					cmdCapUp.Enabled = bEnabled
					cmdCapDown.Enabled = bEnabled
					cmdCapReset.Enabled = bEnabled

				' Helpers are called with True, then individual buttons are disabled, so the style
				' can narrow the choices without losing the current selection where it is still
				' allowed.
				Case 20 'Tailored Kimono
					Call EnableSleeveLengths(True)
					Call EnableSleeveUnderarmSeam(True)
					Call EnableSleeveHemShape(True)

					cmbSleeveLength.Enabled = True

					If udtStyle.SleeveCuff = 0 Then
						cmbSleeveHemCir.Enabled = True
					End If
					If udtSetting.SeamAll > 0 Then
						cmbSleeveHemWidth.Enabled = True
					End If
					cmbSleeveCapHeight.Enabled = False
					cmbSleeveGathers.Enabled = False
					cmbSleeveFlare.Enabled = False

					' The resets for disabled hem shape and seam buttons match on the text in
					' udtStyleText, not on the numeric code, so they depend on the two records
					' agreeing.
					SleeveHemShapeBtns(6).Enabled = False
					SleeveHemShapeBtns(8).Enabled = False
					Select Case udtStyleText.SleeveHemShape
						Case "Pointed", "Wing Tip"
							udtStyle.SleeveHemShape = 1
							udtStyleText.SleeveHemShape = "Straight"
							SleeveHemShapeBtns(udtStyle.SleeveHemShape).Checked = True
					End Select

					SleeveSeamBtns(4).Enabled = False
					SleeveSeamBtns(5).Enabled = False
					SleeveSeamBtns(6).Enabled = False
					Select Case udtStyleText.SleeveSeam
						Case "Wrist Dart", "Elbow Dart", "Flared"
							udtStyle.SleeveSeam = 1
							udtStyleText.SleeveSeam = "Tapered"
							SleeveSeamBtns(udtStyle.SleeveSeam).Checked = True
					End Select

					' bEnabled is never assigned in this branch, so the cap buttons are disabled.
					cmdCapUp.Enabled = bEnabled
					cmdCapDown.Enabled = bEnabled
					cmdCapReset.Enabled = bEnabled

				' For "Warm Up" the detachable option and the hem and seam choices are all turned
				' off. Otherwise hem shapes depend on the raglan style text, and seams 4 and 5 are
				' disabled.
				Case 21		' convertible
					Call EnableSleeveLengths(True)
					If udtStyleText.UStyle = "Warm Up" Then
						chkDetachableSleeve.Enabled = False
						chkDetachableSleeve.Checked = False
						udtStyle.SleeveDetachable = False
						Call EnableSleeveHemShape(False)
						Call EnableSleeveUnderarmSeam(False)
					Else
						' "Two Piece" raglan keeps hem shapes off. Any other raglan text enables
						' them.
						Select Case udtStyleText.RaglanStyle
							Case "Two Piece"
								EnableSleeveHemShape(False)
							Case Else
								EnableSleeveHemShape(True)
						End Select
						EnableSleeveUnderarmSeam(True)
						chkDetachableSleeve.Enabled = True
						SleeveSeamBtns(4).Enabled = False
						SleeveSeamBtns(5).Enabled = False

					End If

					' Runs on both paths. On the "Warm Up" path the seam helper has already forced
					' seam 1 unless a style is loading.
					Select Case udtStyle.SleeveSeam
						Case 4, 5
							udtStyle.SleeveSeam = 1
							udtStyleText.SleeveSeam = "Tapered"
							SleeveSeamBtns(udtStyle.SleeveSeam).Checked = True
					End Select

					cmbSleeveLength.Enabled = True

					If udtStyle.SleeveCuff = 0 Then
						cmbSleeveHemCir.Enabled = True
					End If

					If udtSetting.SeamAll > 0 Then
						cmbSleeveHemWidth.Enabled = True
					End If

					cmbSleeveCapHeight.Enabled = False
					cmbSleeveGathers.Enabled = False
					cmbSleeveFlare.Enabled = False

					cmdCapUp.Enabled = False
					cmdCapDown.Enabled = False
					cmdCapReset.Enabled = False

				' Only the length and hem inputs stay on. Cap height is disabled, so it is zeroed
				' at the end.
				Case 22		' gathered burrito
					Call EnableSleeveLengths(True)
					Call EnableSleeveHemShape(False)
					Call EnableSleeveUnderarmSeam(False)

					bEnabled = False

					cmbSleeveLength.Enabled = True

					If udtStyle.SleeveCuff = 0 Then
						cmbSleeveHemCir.Enabled = True
					End If
					If udtSetting.SeamAll > 0 Then
						cmbSleeveHemWidth.Enabled = True
					End If
					cmbSleeveCapHeight.Enabled = bEnabled
					cmbSleeveGathers.Enabled = bEnabled
					cmbSleeveFlare.Enabled = bEnabled

					cmdCapUp.Enabled = bEnabled
					cmdCapDown.Enabled = bEnabled
					cmdCapReset.Enabled = bEnabled

				' Same inputs as style 22.
				Case 23		' Jacket body
					Call EnableSleeveLengths(True)
					Call EnableSleeveHemShape(False)
					Call EnableSleeveUnderarmSeam(False)

					bEnabled = False

					cmbSleeveLength.Enabled = True

					If udtStyle.SleeveCuff = 0 Then
						cmbSleeveHemCir.Enabled = True
					End If
					If udtSetting.SeamAll > 0 Then
						cmbSleeveHemWidth.Enabled = True
					End If
					cmbSleeveCapHeight.Enabled = bEnabled
					cmbSleeveGathers.Enabled = bEnabled
					cmbSleeveFlare.Enabled = bEnabled

					cmdCapUp.Enabled = bEnabled
					cmdCapDown.Enabled = bEnabled
					cmdCapReset.Enabled = bEnabled

				' These explicit hem and seam resets run even while gbLoadStyle is True, unlike
				' the resets inside the helpers just called.
				Case 24		' wide armhole
					bLoadCuffs = False
					Call EnableSleeveLengths(True)
					Call EnableSleeveHemShape(False)
					Call EnableSleeveUnderarmSeam(False)

					udtStyle.SleeveHemShape = 1
					udtStyleText.SleeveHemShape = "Straight"
					SleeveHemShapeBtns(udtStyle.SleeveHemShape).Checked = True

					udtStyle.SleeveSeam = 1
					udtStyleText.SleeveSeam = "Tapered"
					SleeveSeamBtns(udtStyle.SleeveSeam).Checked = True

					cmbSleeveLength.Enabled = True

					If udtStyle.SleeveCuff = 0 Then
						cmbSleeveHemCir.Enabled = True
					End If
					If udtSetting.SeamAll > 0 Then
						cmbSleeveHemWidth.Enabled = True
					End If
					cmbSleeveCapHeight.Enabled = False
					cmbSleeveGathers.Enabled = False
					cmbSleeveFlare.Enabled = False

					cmdCapUp.Enabled = False
					cmdCapDown.Enabled = False
					cmdCapReset.Enabled = False

				' Everything is off, including the cuff list.
				Case 25, 37  ' Waterfall or Zip Back V
					bLoadCuffs = False
					Call EnableSleeveLengths(False)
					Call EnableSleeveHemShape(False)
					Call EnableSleeveUnderarmSeam(False)

					bEnabled = False

					cmbSleeveLength.Enabled = bEnabled
					cmbSleeveHemCir.Enabled = bEnabled
					cmbSleeveHemWidth.Enabled = False
					cmbSleeveCapHeight.Enabled = bEnabled
					cmbSleeveGathers.Enabled = bEnabled
					cmbSleeveFlare.Enabled = bEnabled

					cmdCapUp.Enabled = False
					cmdCapDown.Enabled = False
					cmdCapReset.Enabled = False

				' Elbow inputs are on, and length buttons 3 and 4 are re-enabled after the helper
				' disabled all four.
				Case 9		 ' Wadded SS/CRC
					Call EnableSleeveLengths(False)
					Call EnableSleeveHemShape(False)
					Call EnableSleeveUnderarmSeam(False)

					bEnabled = True

					cmbSleeveLength.Enabled = bEnabled

					If udtStyle.SleeveCuff = 0 Then
						cmbSleeveHemCir.Enabled = bEnabled
					End If

					If udtSetting.SeamAll > 0 Then
						cmbSleeveHemWidth.Enabled = True
					End If

					cmbSleeveCapHeight.Enabled = bEnabled
					cmbSleeveGathers.Enabled = False
					cmbSleeveFlare.Enabled = False
					cmbSleeveElbowCir.Enabled = True
					cmbSleeveElbowDepth.Enabled = True

					cmdCapUp.Enabled = bEnabled
					cmdCapDown.Enabled = bEnabled
					cmdCapReset.Enabled = bEnabled

					SleeveLengthBtns(3).Enabled = True
					SleeveLengthBtns(4).Enabled = True

					' A length at or below the elbow depth is replaced by the wrist default. For
					' example, length 10 with elbow depth 12, or 12 with 12, becomes
					' udtDefault.SleeveWristLen with option 4 "Wrist". A length of 13 is kept.
					If udtSetting.SleeveLength <= udtSetting.SleeveElbowDepth Then
						udtSetting.SleeveLength = udtDefault.SleeveWristLen
						cmbSleeveLength.Text = System.Math.Round(udtSetting.SleeveLength * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
						udtStyle.SleeveLenOption = 4
						udtStyleText.SleeveLenOption = "Wrist"
						SleeveLengthBtns(udtStyle.SleeveLenOption).Checked = True
					End If

				' The cuff is cleared and the list selection is updated at once. The pleat width
				' input is enabled and the cuff list is still loaded.
				Case 29		' cuffed vnk
					Call EnableSleeveLengths(True)
					Call EnableSleeveHemShape(False)
					Call EnableSleeveUnderarmSeam(False)
					udtStyle.SleeveCuff = 0
					udtStyleText.SleeveCuff = "No Cuff"
					lstSleeveCuffStyles.SelectedItem = udtStyleText.SleeveCuff

					cmbSleeveLength.Enabled = True

					If udtStyle.SleeveCuff = 0 Then
						cmbSleeveHemCir.Enabled = True
					End If
					If udtSetting.SeamAll > 0 Then
						cmbSleeveHemWidth.Enabled = True
					End If
					cmbSleeveCapHeight.Enabled = True
					cmbSleeveGathers.Enabled = False
					cmbSleeveFlare.Enabled = False
					cmbSleevePleatWidth.Enabled = True

					cmdCapUp.Enabled = True
					cmdCapDown.Enabled = True
					cmdCapReset.Enabled = True

				' EnableSleeveLengths takes its style 30 path here, which ignores the False
				' argument's reset rule and moves only options 1 and 2 to 4.
				Case 30		' 1/2 Raglan sleeve
					bLoadCuffs = False
					Call EnableSleeveLengths(False)
					Call EnableSleeveHemShape(False)
					Call EnableSleeveUnderarmSeam(False)

					bEnabled = True

					' Hem shapes 1 and 3 are re-enabled after the helper disabled all eight.
					SleeveHemShapeBtns(1).Enabled = True
					SleeveHemShapeBtns(3).Enabled = True

					' With no cuff, hem circumference is disabled. With a cuff, it stays disabled
					' from the baseline.
					cmbSleeveLength.Enabled = bEnabled
					If udtStyle.SleeveCuff = 0 Then
						cmbSleeveHemCir.Enabled = False
					End If
					If udtSetting.SeamAll > 0 Then
						cmbSleeveHemWidth.Enabled = True
					End If
					cmbSleeveCapHeight.Enabled = bEnabled

					cmbSleeveFlare.Enabled = True
					' Gathers are available only when the hem shape text is "Gathered".
					Select Case udtStyleText.SleeveHemShape
						Case "Gathered"
							cmbSleeveGathers.Enabled = True
						Case Else
							cmbSleeveGathers.Enabled = False
					End Select

					cmbSleeveElbowCir.Enabled = True
					cmbSleeveElbowDepth.Enabled = True

					cmdCapUp.Enabled = bEnabled
					cmdCapDown.Enabled = bEnabled
					cmdCapReset.Enabled = bEnabled

					SleeveLengthBtns(3).Enabled = True
					SleeveLengthBtns(4).Enabled = True

					If udtSetting.SleeveLength <= udtSetting.SleeveElbowDepth Then
						udtSetting.SleeveLength = udtDefault.SleeveWristLen
						cmbSleeveLength.Text = System.Math.Round(udtSetting.SleeveLength * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
						udtStyle.SleeveLenOption = 4
						udtStyleText.SleeveLenOption = "Wrist"
						SleeveLengthBtns(udtStyle.SleeveLenOption).Checked = True
					End If

				' The cuff is cleared and the length combo is locked. The length then goes through
				' the same elbow-depth check as style 9.
				Case 32		' Tailored Long
					Call EnableSleeveLengths(False)
					Call EnableSleeveHemShape(False)
					Call EnableSleeveUnderarmSeam(False)
					udtStyle.SleeveCuff = 0
					udtStyleText.SleeveCuff = "No Cuff"
					lstSleeveCuffStyles.SelectedItem = udtStyleText.SleeveCuff

					bEnabled = True

					cmbSleeveLength.Enabled = False

					If udtStyle.SleeveCuff = 0 Then
						cmbSleeveHemCir.Enabled = bEnabled
					End If
					If udtSetting.SeamAll > 0 Then
						cmbSleeveHemWidth.Enabled = True
					End If
					cmbSleeveCapHeight.Enabled = bEnabled
					cmbSleeveGathers.Enabled = False
					cmbSleeveFlare.Enabled = False

					cmdCapUp.Enabled = bEnabled
					cmdCapDown.Enabled = bEnabled
					cmdCapReset.Enabled = bEnabled

					If udtSetting.SleeveLength <= udtSetting.SleeveElbowDepth Then
						udtSetting.SleeveLength = udtDefault.SleeveWristLen
						cmbSleeveLength.Text = System.Math.Round(udtSetting.SleeveLength * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
						udtStyle.SleeveLenOption = 4
						udtStyleText.SleeveLenOption = "Wrist"
						SleeveLengthBtns(udtStyle.SleeveLenOption).Checked = True
					End If

				' Same handling as style 32.
				Case 33		' Turtle Neck Tailored Long
					Call EnableSleeveLengths(False)
					Call EnableSleeveHemShape(False)
					Call EnableSleeveUnderarmSeam(False)
					udtStyle.SleeveCuff = 0
					udtStyleText.SleeveCuff = "No Cuff"
					lstSleeveCuffStyles.SelectedItem = udtStyleText.SleeveCuff

					bEnabled = True

					cmbSleeveLength.Enabled = False

					If udtStyle.SleeveCuff = 0 Then
						cmbSleeveHemCir.Enabled = bEnabled
					End If
					If udtSetting.SeamAll > 0 Then
						cmbSleeveHemWidth.Enabled = True
					End If
					cmbSleeveCapHeight.Enabled = bEnabled
					cmbSleeveGathers.Enabled = False
					cmbSleeveFlare.Enabled = False

					cmdCapUp.Enabled = bEnabled
					cmdCapDown.Enabled = bEnabled
					cmdCapReset.Enabled = bEnabled

					If udtSetting.SleeveLength <= udtSetting.SleeveElbowDepth Then
						udtSetting.SleeveLength = udtDefault.SleeveWristLen
						cmbSleeveLength.Text = System.Math.Round(udtSetting.SleeveLength * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
						udtStyle.SleeveLenOption = 4
						udtStyleText.SleeveLenOption = "Wrist"
						SleeveLengthBtns(udtStyle.SleeveLenOption).Checked = True
					End If

				' Flare and both elbow inputs are on. Length buttons 3 and 4 return after the
				' helper disabled them, and the elbow-depth length check applies.
				Case 34		' Armhole wrist-dartless
					bLoadCuffs = False
					Call EnableSleeveLengths(False)
					Call EnableSleeveHemShape(False)
					Call EnableSleeveUnderarmSeam(False)

					bEnabled = True

					cmbSleeveLength.Enabled = bEnabled
					If udtStyle.SleeveCuff = 0 Then
						cmbSleeveHemCir.Enabled = bEnabled
					End If
					If udtSetting.SeamAll > 0 Then
						cmbSleeveHemWidth.Enabled = True
					End If
					cmbSleeveCapHeight.Enabled = bEnabled

					cmbSleeveGathers.Enabled = False
					cmbSleeveFlare.Enabled = True
					cmbSleeveElbowDepth.Enabled = True
					cmbSleeveElbowCir.Enabled = True

					cmdCapUp.Enabled = bEnabled
					cmdCapDown.Enabled = bEnabled
					cmdCapReset.Enabled = bEnabled

					SleeveLengthBtns(3).Enabled = True
					SleeveLengthBtns(4).Enabled = True

					If udtSetting.SleeveLength <= udtSetting.SleeveElbowDepth Then
						udtSetting.SleeveLength = udtDefault.SleeveWristLen
						cmbSleeveLength.Text = System.Math.Round(udtSetting.SleeveLength * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
						udtStyle.SleeveLenOption = 4
						udtStyleText.SleeveLenOption = "Wrist"
						SleeveLengthBtns(udtStyle.SleeveLenOption).Checked = True
					End If
				' Seam and hem shape are forced to 1, and button 1 is checked directly, even
				' during a load. Hem circumference is left at its disabled baseline.
				Case 40  'Halter Dress
					bLoadCuffs = False
					Call EnableSleeveLengths(False)
					bEnabled = False
					Call EnableSleeveHemShape(bEnabled)
					Call EnableSleeveUnderarmSeam(bEnabled)
					udtStyle.SleeveSeam = 1
					udtStyleText.SleeveSeam = "Tapered"
					SleeveSeamBtns(1).Checked = True
					udtStyle.SleeveHemShape = 1
					udtStyleText.SleeveHemShape = "Straight"
					SleeveHemShapeBtns(1).Checked = True
					cmbSleeveLength.Enabled = bEnabled
					cmbSleeveHemWidth.Enabled = bEnabled
					cmbSleeveCapHeight.Enabled = bEnabled
					cmbSleeveGathers.Enabled = bEnabled
					cmbSleeveFlare.Enabled = False
					cmdCapUp.Enabled = True
					cmdCapDown.Enabled = True
					cmdCapReset.Enabled = True

				' Hem width is enabled here regardless of SeamAll, and hem circumference is never
				' enabled in this branch.
				Case 38		' Jacket 2-Piece
					Call EnableSleeveLengths(True)
					Call EnableSleeveHemShape(True)
					Call EnableSleeveUnderarmSeam(True)

					cmbSleeveLength.Enabled = True
					cmbSleeveHemWidth.Enabled = True
					cmbSleeveCapHeight.Enabled = False

					cmbSleeveGathers.Enabled = False
					cmbSleeveFlare.Enabled = True

					cmdCapUp.Enabled = False
					cmdCapDown.Enabled = False
					cmdCapReset.Enabled = False
				' Same as style 38 except gathers is on and flare is off.
				Case 42		' Base Dress
					Call EnableSleeveLengths(True)
					Call EnableSleeveHemShape(True)
					Call EnableSleeveUnderarmSeam(True)

					cmbSleeveLength.Enabled = True
					cmbSleeveHemWidth.Enabled = True
					cmbSleeveCapHeight.Enabled = False

					cmbSleeveGathers.Enabled = True
					cmbSleeveFlare.Enabled = False

					cmdCapUp.Enabled = False
					cmdCapDown.Enabled = False
					cmdCapReset.Enabled = False
			End Select

			' These overrides key on the style text rather than the sleeve style number and apply
			' after whichever branch ran.
			Select Case udtStyleText.UStyle
				Case "Swing Cape"
					cmbSleeveLength.Enabled = True
				Case "Poncho"
					chkDetachableSleeve.Enabled = False
					chkDetachableSleeve.Checked = False
					udtStyle.SleeveDetachable = False
			End Select

			' Reset cap height if caps not available
			If cmbSleeveCapHeight.Enabled = False Then
				udtSetting.SleeveCapHeight = 0
				cmbSleeveCapHeight.Text = "0"
			End If

			' The list is rebuilt before the selection is set, so the selection reflects any cuff
			' a branch cleared to "No Cuff".
			Call LoadSleeveCuffsListBox(bLoadCuffs)	   ' load cuff list
			lstSleeveCuffStyles.SelectedItem = udtStyleText.SleeveCuff

			' For the "Strapped" style text with any sleeve style above 0, the collar is forced to
			' 38 "Binding" on every pass, even during a load.
			Select Case udtStyleText.UStyle
				Case "Strapped"
					If udtStyle.SleeveStyle > 0 Then
						udtStyle.CollarStyle = 38
						udtStyleText.CollarStyle = "Binding"		'default collar/bodice/hem style
					End If
			End Select

		Catch ex As Exception
			' Any exception skips the remaining steps and is reported through GeneralError with
			' this procedure's name, leaving the controls partly updated.
			GeneralError(System.Reflection.MethodBase.GetCurrentMethod().Name, ex)
		End Try

	End Sub

	''---------------------------------------------------------------------------------------
	'' Procedure : EnableSleeveLengths
	'' Purpose   : enable/disable sleeve length buttons
	''---------------------------------------------------------------------------------------
	Friend Sub EnableSleeveLengths(ByVal bEnabled As Boolean)

		Try
			' All four length buttons follow the flag first. The style and style-text checks below
			' may then narrow them.
			SleeveLengthBtns(1).Enabled = bEnabled
			SleeveLengthBtns(2).Enabled = bEnabled
			SleeveLengthBtns(3).Enabled = bEnabled
			SleeveLengthBtns(4).Enabled = bEnabled

			Select Case udtStyle.SleeveStyle
				' For style 30 the flag and gbLoadStyle are ignored: options 1 and 2 always become
				' 4 with the wrist default length, and options 3 and 4 are kept.
				Case 30 ' 1/2 raglan sleeve
					Select Case udtStyle.SleeveLenOption
						Case 1, 2
							udtStyle.SleeveLenOption = 4
							udtStyleText.SleeveLenOption = "Wrist"
							SleeveLengthBtns(udtStyle.SleeveLenOption).Checked = True
							udtSetting.SleeveLength = udtDefault.SleeveWristLen
							cmbSleeveLength.Text = System.Math.Round(udtSetting.SleeveLength * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString

					End Select
				Case Else
					' When disabling outside a load, any option other than 4 is moved to 4 and the
					' length reset to the wrist default. An option already at 4 keeps its current
					' length, so a custom wrist length survives.
					If bEnabled = False And gbLoadStyle = False Then
						If udtStyle.SleeveLenOption <> 4 Then
							udtStyle.SleeveLenOption = 4
							udtStyleText.SleeveLenOption = "Wrist"
							SleeveLengthBtns(udtStyle.SleeveLenOption).Checked = True
							udtSetting.SleeveLength = udtDefault.SleeveWristLen
							cmbSleeveLength.Text = System.Math.Round(udtSetting.SleeveLength * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
						End If
					End If
			End Select

			Select Case udtStyleText.UStyle
				' For "Shrug" the first two length options are never selectable, even when
				' enabling. For example, option 2 becomes 4 with the wrist default length, while
				' option 3 is left alone.
				Case "Shrug"
					SleeveLengthBtns(1).Enabled = False
					SleeveLengthBtns(2).Enabled = False
					If udtStyle.SleeveLenOption = 1 Or udtStyle.SleeveLenOption = 2 Then
						udtStyle.SleeveLenOption = 4
						udtStyleText.SleeveLenOption = "Wrist"
						SleeveLengthBtns(udtStyle.SleeveLenOption).Checked = True
						udtSetting.SleeveLength = udtDefault.SleeveWristLen
						cmbSleeveLength.Text = System.Math.Round(udtSetting.SleeveLength * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
					End If
				' The length combo is enabled even when the buttons are disabled. A caller that
				' sets cmbSleeveLength.Enabled afterwards, as SetSleeveStyles does, overrides
				' this.
				Case "Square Hemline Top"
					cmbSleeveLength.Enabled = True
			End Select
		Catch ex As Exception
			GeneralError(System.Reflection.MethodBase.GetCurrentMethod().Name, ex)
		End Try

	End Sub

	''---------------------------------------------------------------------------------------
	'' Procedure : EnableSleeveCuffs
	'' Purpose   : enable/disable sleeve cuff controls
	''---------------------------------------------------------------------------------------
	Friend Sub EnableSleeveCuffs(ByVal bEnabled As Boolean)

		Try
			' The cuff width and length inputs simply follow the flag.
			cmbSleeveCuffWidth.Enabled = bEnabled
			cmbSleeveCuffLength.Enabled = bEnabled

			' Disabling outside a load clears the cuff to 0 "No Cuff". The list box selection is
			' not changed here.
			If bEnabled = False And gbLoadStyle = False Then
				' reset sleeve cuff
				udtStyle.SleeveCuff = 0
				udtStyleText.SleeveCuff = "No Cuff"
			End If
			' disable sleeve placket if sleeve cuff not selected
			If bEnabled = False And gbLoadStyle = False Then
				' The placket goes with the cuff: EnableSleevePlacket(False) also resets it to "No
				' Placket".
				Call EnableSleevePlacket(False)
			End If

			' The cuff list is reloaded on every call, during loads as well.
			Call LoadSleeveCuffsListBox(bEnabled)

		Catch ex As Exception
			GeneralError(System.Reflection.MethodBase.GetCurrentMethod().Name, ex)
		End Try

	End Sub

	''---------------------------------------------------------------------------------------
	'' Procedure : EnableSleevePlacket
	'' Purpose   : enable sleeve placket option buttons
	''---------------------------------------------------------------------------------------
	Friend Sub EnableSleevePlacket(ByVal bEnabled As Boolean)
		'enable/disable all placket buttons
		SleevePlacketBtns(0).Enabled = bEnabled
		' The placket buttons are indexed from 0, and index 0 is the one checked for "No Placket".
		SleevePlacketBtns(1).Enabled = bEnabled
		SleevePlacketBtns(2).Enabled = bEnabled
		SleevePlacketBtns(3).Enabled = bEnabled

		' reset to no placket if cuff not selected or placket disabled
		If bEnabled = False Or udtStyle.SleeveCuff = 0 Then
			' A placket needs a cuff. Even when called with True, a SleeveCuff of 0 forces placket
			' 0, with no gbLoadStyle guard. There is no Try block, so an error here reaches the
			' caller's handler.
			udtStyle.SleevePlacket = 0
			udtStyleText.SleevePlacket = "No Placket"
			SleevePlacketBtns(udtStyle.SleevePlacket).Checked = True
		End If
	End Sub

	''---------------------------------------------------------------------------------------
	'' Procedure : EnableSleeveHemShape
	'' Purpose   : enable/disable sleeve hem shape options
	''---------------------------------------------------------------------------------------

	Friend Sub EnableSleeveHemShape(ByVal bEnabled As Boolean)

		Try
			' The seam code limits hem shapes. With seam 3 to 6, a current shape 3 or 8 falls back
			' to 1 "Straight". With seam 2, only shape 8 does. These resets ignore gbLoadStyle.
			Select Case udtStyle.SleeveSeam
				Case 3, 4, 5, 6
					SleeveHemShapeBtns(3).Enabled = False
					SleeveHemShapeBtns(8).Enabled = False
					Select Case udtStyle.SleeveHemShape
						Case 3, 8
							udtStyle.SleeveHemShape = 1
							udtStyleText.SleeveHemShape = "Straight"
							SleeveHemShapeBtns(udtStyle.SleeveHemShape).Checked = True
					End Select
				Case 2
					SleeveHemShapeBtns(8).Enabled = False
					Select Case udtStyle.SleeveHemShape
						Case 8		' Wing tip
							udtStyle.SleeveHemShape = 1
							udtStyleText.SleeveHemShape = "Straight"
							SleeveHemShapeBtns(udtStyle.SleeveHemShape).Checked = True
					End Select
				Case 1
					SleeveHemShapeBtns(3).Enabled = bEnabled
					SleeveHemShapeBtns(8).Enabled = bEnabled
			End Select

			Select Case udtStyleText.UStyle

				Case "Side Placket"
					' "Side Placket" always disables hem shapes, which also triggers the Straight
					' reset below unless a style is loading.
					bEnabled = False

			End Select
			' All eight hem shape buttons follow the possibly overridden flag.
			SleeveHemShapeBtns(1).Enabled = bEnabled
			SleeveHemShapeBtns(2).Enabled = bEnabled
			SleeveHemShapeBtns(4).Enabled = bEnabled
			SleeveHemShapeBtns(5).Enabled = bEnabled
			SleeveHemShapeBtns(6).Enabled = bEnabled
			SleeveHemShapeBtns(7).Enabled = bEnabled
			SleeveHemShapeBtns(3).Enabled = bEnabled
			SleeveHemShapeBtns(8).Enabled = bEnabled

			If bEnabled = False And gbLoadStyle = False Then
				udtStyle.SleeveHemShape = 1
				udtStyleText.SleeveHemShape = "Straight"
				SleeveHemShapeBtns(udtStyle.SleeveHemShape).Checked = True
			End If
			' A detachable sleeve always gets buttons 1, 2 and 4 enabled and the rest disabled,
			' even when the caller passed False. By then, outside a load, the shape has already
			' been set to 1.
			If udtStyle.SleeveDetachable = True Then
				bEnabled = True
				SleeveHemShapeBtns(1).Enabled = bEnabled
				SleeveHemShapeBtns(2).Enabled = bEnabled
				SleeveHemShapeBtns(4).Enabled = bEnabled
				bEnabled = False
				SleeveHemShapeBtns(3).Enabled = bEnabled
				SleeveHemShapeBtns(5).Enabled = bEnabled
				SleeveHemShapeBtns(6).Enabled = bEnabled
				SleeveHemShapeBtns(7).Enabled = bEnabled
				SleeveHemShapeBtns(8).Enabled = bEnabled
			End If
			' Compares the seam text, not its code. Any seam whose text is not "Tapered" disables
			' the hem shape 8 button without changing a current shape 8.
			If udtStyleText.SleeveSeam <> "Tapered" Then
				SleeveHemShapeBtns(8).Enabled = False
			End If
		Catch ex As Exception
			' Errors here go to GeneralErrorNoDialog, not the GeneralError used by the Set
			' procedures.
			GeneralErrorNoDialog(System.Reflection.MethodBase.GetCurrentMethod().Name, ex)
		End Try

	End Sub

	''---------------------------------------------------------------------------------------
	'' Procedure : EnableSleeveUnderarmSeam
	'' Purpose   : enable/disable sleeve underarm seam options
	''---------------------------------------------------------------------------------------
	Friend Sub EnableSleeveUnderarmSeam(ByVal bEnabled As Boolean)

		Try
			' All six seam buttons follow the flag before the special cases below narrow them.
			SleeveSeamBtns(1).Enabled = bEnabled
			SleeveSeamBtns(2).Enabled = bEnabled
			SleeveSeamBtns(3).Enabled = bEnabled
			SleeveSeamBtns(4).Enabled = bEnabled
			SleeveSeamBtns(5).Enabled = bEnabled
			SleeveSeamBtns(6).Enabled = bEnabled

			' Disabling outside a load resets the seam to 1 "Tapered".
			If bEnabled = False And gbLoadStyle = False Then
				udtStyle.SleeveSeam = 1
				udtStyleText.SleeveSeam = "Tapered"
				SleeveSeamBtns(udtStyle.SleeveSeam).Checked = True
			End If
			' A detachable sleeve keeps only seams 1 and 2 (only 1 for the "Dolman" style text),
			' whatever flag was passed. The current seam is not changed in this block.
			If udtStyle.SleeveDetachable = True Then
				bEnabled = True
				SleeveSeamBtns(1).Enabled = bEnabled
				SleeveSeamBtns(2).Enabled = bEnabled
				If udtStyleText.UStyle = "Dolman" Then
					bEnabled = False
					SleeveSeamBtns(2).Enabled = bEnabled
				End If
				bEnabled = False
				SleeveSeamBtns(3).Enabled = bEnabled
				SleeveSeamBtns(4).Enabled = bEnabled
				SleeveSeamBtns(5).Enabled = bEnabled
				SleeveSeamBtns(6).Enabled = bEnabled
			End If
			' Style 44 always ends on Tapered with seams 3 to 6 off, even during a load and when
			' the caller passed True.
			If udtStyle.SleeveStyle = 44 Then
				bEnabled = False
				SleeveSeamBtns(3).Enabled = bEnabled
				SleeveSeamBtns(4).Enabled = bEnabled
				SleeveSeamBtns(5).Enabled = bEnabled
				SleeveSeamBtns(6).Enabled = bEnabled
				udtStyle.SleeveSeam = 1
				udtStyleText.SleeveSeam = "Tapered"
				SleeveSeamBtns(udtStyle.SleeveSeam).Checked = True
			End If
			' do not allow flared underarm seam when sleeve is gathered
			If udtStyle.SleeveStyle = 17 Then
				' Like style 44, this runs regardless of gbLoadStyle and of the flag passed in.
				SleeveSeamBtns(6).Enabled = False
				udtStyle.SleeveSeam = 1
				udtStyleText.SleeveSeam = "Tapered"
				SleeveSeamBtns(udtStyle.SleeveSeam).Checked = True
			End If
			Select Case udtStyleText.UStyle
				' "Side Placket" leaves at most seams 1 and 2 and forces Tapered.
				Case "Side Placket"
					SleeveSeamBtns(4).Enabled = False
					SleeveSeamBtns(5).Enabled = False
					SleeveSeamBtns(3).Enabled = False
					SleeveSeamBtns(6).Enabled = False
					udtStyle.SleeveSeam = 1
					udtStyleText.SleeveSeam = "Tapered"
					SleeveSeamBtns(udtStyle.SleeveSeam).Checked = True
			End Select
		Catch ex As Exception
			GeneralErrorNoDialog(System.Reflection.MethodBase.GetCurrentMethod().Name, ex)
		End Try

	End Sub

	''---------------------------------------------------------------------------------------
	'' Procedure : SetSleeveUnderarmStyles
	'' Purpose   : enables sleeve underarm style options based on sleeve style
	''---------------------------------------------------------------------------------------

	Friend Sub SetSleeveUnderarmStyles()
		Dim bEnabled As Boolean
		Dim bLoadCuffs As Boolean
		' bEnabled stays True unless seam 6 is handled below. It becomes the argument to
		' EnableSleeveCuffs at the end.
		bLoadCuffs = True					' set to load cuff list;
		bEnabled = True							' for enabling inputs

		Try
			' Both globals are zeroed on every call. SetSleeveHemShape does the same.
			gdBicepArmDrop = 0
			gdCapIncrement = 0
			' disable bicep controls
			cmbSleeveElbowDepth.Enabled = False
			cmbSleeveFlare.Enabled = False
			cmbSleeveElbowCir.Enabled = False

			' enable sleeve lengths
			Select Case udtStyle.SleeveDetachable
				Case True
					SleeveLengthBtns(1).Enabled = False
					SleeveLengthBtns(2).Enabled = False
				Case Else
					SleeveLengthBtns(1).Enabled = True
					SleeveLengthBtns(2).Enabled = True
			End Select
			SleeveLengthBtns(3).Enabled = True
			SleeveLengthBtns(4).Enabled = True
			chkDetachableSleeve.Enabled = True

			' Hem shape 8 starts disabled and a current 8 falls back to Straight. It is re-enabled
			' only for seam 1 on a non-detachable sleeve of the listed styles.
			SleeveHemShapeBtns(8).Enabled = False
			If udtStyle.SleeveHemShape = 8 Then
				udtStyle.SleeveHemShape = 1
				udtStyleText.SleeveHemShape = "Straight"
				SleeveHemShapeBtns(udtStyle.SleeveHemShape).Checked = True
			End If
			Select Case udtStyle.SleeveStyle
				' Styles outside this list skip the seam switch and only get the baseline above
				' plus EnableSleeveCuffs(True).
				Case 2, 3, 8, 10, 11, 17, 21		' 2 - Tailored Sleeve, 3 - Straight, 8 - Drop Shoulder, 11 - Full Puffed Sleeve, 17 - VNK Maxi with Cuff, 21 - Convertible
					Select Case udtStyle.SleeveSeam
						Case 1 ' Tapered underarm seam
							' Convertible style 21 with RaglanStyle 2 keeps hem shapes disabled.
							' The same test repeats for seams 2 and 3.
							If udtStyle.SleeveStyle = 21 And udtStyle.RaglanStyle = 2 Then
								EnableSleeveHemShape(False)
							Else
								EnableSleeveHemShape(True)
							End If
							cmbSleeveLength.Enabled = True
							cmbSleeveHemCir.Enabled = True
							If udtStyle.SleeveDetachable = False Then
								' Must come after EnableSleeveHemShape(True), which disables
								' button 8 whenever the seam text is not "Tapered".
								SleeveHemShapeBtns(8).Enabled = True
							End If
						Case 2	 ' parallel underarm seam
							If udtStyle.SleeveStyle = 21 And udtStyle.RaglanStyle = 2 Then
								EnableSleeveHemShape(False)
							Else
								EnableSleeveHemShape(True)
							End If

							cmbSleeveLength.Enabled = True		 ' allow hem width to be customized
							' Hem circumference is locked for this seam, while the length combo
							' stays editable.
							cmbSleeveHemCir.Enabled = False
						Case 3 'Wrist Dart
							If udtStyle.SleeveStyle = 21 And udtStyle.RaglanStyle = 2 Then
								EnableSleeveHemShape(False)
							Else
								EnableSleeveHemShape(True)
							End If

							' Hem shape 3 is not allowed with this seam, and the detachable option
							' is switched off and cleared.
							SleeveHemShapeBtns(3).Enabled = False
							If udtStyle.SleeveHemShape = 3 Then
								udtStyle.SleeveHemShape = 1
								udtStyleText.SleeveHemShape = "Straight"
								SleeveHemShapeBtns(udtStyle.SleeveHemShape).Checked = True
							End If

							cmbSleeveLength.Enabled = True		 ' allow hem width to be customized
							cmbSleeveHemCir.Enabled = True

							chkDetachableSleeve.Enabled = False
							chkDetachableSleeve.Checked = False
							udtStyle.SleeveDetachable = False

						Case 4	'Dolman underarm seam (armhole seam)
							' This seam forces no cuff, a locked wrist length, all length buttons
							' off and elbow inputs on. The hem shape helper's Straight reset is
							' skipped during a load, but the cuff and length resets here are not.
							EnableSleeveHemShape(False)

							udtStyle.SleeveCuff = 0
							udtStyleText.SleeveCuff = "No Cuff"
							lstSleeveCuffStyles.SelectedItem = udtStyleText.SleeveCuff

							cmbSleeveLength.Enabled = False		'disable sleeve length
							cmbSleeveHemCir.Enabled = True		 ' allow hem width to be customized
							cmbSleeveElbowDepth.Enabled = True
							cmbSleeveElbowCir.Enabled = True

							udtStyle.SleeveLenOption = 4
							udtStyleText.SleeveLenOption = "Wrist"
							SleeveLengthBtns(udtStyle.SleeveLenOption).Checked = True

							udtSetting.SleeveLength = udtDefault.SleeveWristLen
							cmbSleeveLength.Text = System.Math.Round(udtSetting.SleeveLength * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString

							SleeveLengthBtns(1).Enabled = False
							SleeveLengthBtns(2).Enabled = False
							SleeveLengthBtns(3).Enabled = False
							SleeveLengthBtns(4).Enabled = False

							chkDetachableSleeve.Enabled = False
							chkDetachableSleeve.Checked = False
							udtStyle.SleeveDetachable = False
						Case 5	 'Raglan underarm Seam
							' Same handling as seam 4: no cuff, wrist length locked, elbow inputs
							' on, detachable cleared.
							EnableSleeveHemShape(False)

							udtStyle.SleeveCuff = 0
							udtStyleText.SleeveCuff = "No Cuff"
							lstSleeveCuffStyles.SelectedItem = udtStyleText.SleeveCuff

							cmbSleeveLength.Enabled = False		 '  disable sleeve length
							cmbSleeveHemCir.Enabled = True		 ' allow hem width to be customized

							cmbSleeveElbowDepth.Enabled = True
							cmbSleeveElbowCir.Enabled = True

							udtStyle.SleeveLenOption = 4
							udtStyleText.SleeveLenOption = "Wrist"
							SleeveLengthBtns(udtStyle.SleeveLenOption).Checked = True

							udtSetting.SleeveLength = udtDefault.SleeveWristLen
							cmbSleeveLength.Text = System.Math.Round(udtSetting.SleeveLength * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString

							SleeveLengthBtns(1).Enabled = False
							SleeveLengthBtns(2).Enabled = False
							SleeveLengthBtns(3).Enabled = False
							SleeveLengthBtns(4).Enabled = False

							chkDetachableSleeve.Enabled = False
							chkDetachableSleeve.Checked = False
							udtStyle.SleeveDetachable = False

						Case 6	 ' Tailored Empire/CRC Underarm Seam
							' Clearing the flag makes EnableSleeveCuffs(False) disable the cuff
							' inputs and, outside a load, clear the cuff and placket.
							bEnabled = False

							EnableSleeveHemShape(False)
							cmbSleeveLength.Enabled = False		 ' disable sleeve length button
							cmbSleeveHemCir.Enabled = False		 ' disable wrist hem width
							cmbSleeveFlare.Enabled = True
							cmbSleeveElbowDepth.Enabled = True
							cmbSleeveElbowCir.Enabled = True

							udtStyle.SleeveLenOption = 4
							udtStyleText.SleeveLenOption = "Wrist"
							SleeveLengthBtns(udtStyle.SleeveLenOption).Checked = True

							udtSetting.SleeveLength = udtDefault.SleeveWristLen
							cmbSleeveLength.Text = System.Math.Round(udtSetting.SleeveLength * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
							SleeveLengthBtns(1).Enabled = False
							SleeveLengthBtns(2).Enabled = False
							SleeveLengthBtns(3).Enabled = False
							SleeveLengthBtns(4).Enabled = False

							chkDetachableSleeve.Enabled = False
							chkDetachableSleeve.Checked = False
							udtStyle.SleeveDetachable = False

					End Select
			End Select

			' Runs for every style and seam, so it also reloads the cuff list each time.
			Call EnableSleeveCuffs(bEnabled)

		Catch ex As Exception
			GeneralError(System.Reflection.MethodBase.GetCurrentMethod().Name, ex)
		End Try

	End Sub

	''---------------------------------------------------------------------------------------
	'' Procedure : SetSleeveHemShape
	'' Purpose   : enables sleeve hems based on sleeve hem treatment
	''---------------------------------------------------------------------------------------

	Friend Sub SetSleeveHemShape()
		Dim bLoadCuffs As Boolean
		bLoadCuffs = True					' set to load cuff list;

		Try
			gdBicepArmDrop = 0
			gdCapIncrement = 0
			' Baseline for a hem shape change: hem circumference on, gathers and godets off. The
			' branches below narrow this.
			cmbSleeveHemCir.Enabled = True
			cmbSleeveGathers.Enabled = False
			SleeveGodetBtns(1).Enabled = False
			SleeveGodetBtns(2).Enabled = False
			SleeveGodetBtns(3).Enabled = False

			' A detachable sleeve keeps length options 1 and 2 off, matching
			' SetSleeveUnderarmStyles.
			If udtStyle.SleeveDetachable = False Then
				SleeveLengthBtns(1).Enabled = True
				SleeveLengthBtns(2).Enabled = True
			Else
				SleeveLengthBtns(1).Enabled = False
				SleeveLengthBtns(2).Enabled = False
			End If

			SleeveLengthBtns(3).Enabled = True
			SleeveLengthBtns(4).Enabled = True

			Select Case udtStyle.SleeveHemShape
				Case 8	' wing tip

					' Wing tip: no cuff list, no placket, hem circumference locked, and every
					' length button off with the option fixed at 4 and the wrist default length.
					bLoadCuffs = False
					Call EnableSleevePlacket(False)
					cmbSleeveHemCir.Enabled = False

					SleeveLengthBtns(1).Enabled = False
					SleeveLengthBtns(2).Enabled = False
					SleeveLengthBtns(3).Enabled = False
					SleeveLengthBtns(4).Enabled = False

					udtStyle.SleeveLenOption = 4		' default to wrist length
					udtStyleText.SleeveLenOption = "Wrist"
					SleeveLengthBtns(udtStyle.SleeveLenOption).Checked = True

					udtSetting.SleeveLength = udtDefault.SleeveWristLen
					cmbSleeveLength.Text = System.Math.Round(udtSetting.SleeveLength * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
				Case 5, 6		' flared, Wadded CRC
					' The cuff and placket are cleared here even during a load.
					' EnableSleeveCuffs(False) at the end repeats the cuff reset only outside a
					' load.
					bLoadCuffs = False

					Call EnableSleevePlacket(False)
					cmbSleeveHemCir.Enabled = False

					udtStyle.SleeveCuff = 0
					udtStyleText.SleeveCuff = "No Cuff"
					lstSleeveCuffStyles.SelectedItem = udtStyleText.SleeveCuff

					udtStyle.SleevePlacket = 0
					udtStyleText.SleevePlacket = "No Placket"
					SleevePlacketBtns(udtStyle.SleevePlacket).Checked = True
				Case 3		' cuff
					' For style 30 only, gathers is enabled.
					cmbSleeveHemCir.Enabled = False
					If udtStyle.SleeveStyle = 30 Then   ' 1/2 Raglan Sleeve
						cmbSleeveGathers.Enabled = True
					End If
				Case 7		' godet
					' Godet buttons are offered only for this hem shape, and the cuff inputs are
					' disabled.
					bLoadCuffs = False

					SleeveGodetBtns(1).Enabled = True
					SleeveGodetBtns(2).Enabled = True
					SleeveGodetBtns(3).Enabled = True
			End Select

			' bLoadCuffs doubles as the cuff enable flag. False disables the cuff inputs and,
			' outside a load, clears the cuff and placket. True re-enables them and loads the
			' list.
			Call EnableSleeveCuffs(bLoadCuffs)

		Catch ex As Exception
			GeneralError(System.Reflection.MethodBase.GetCurrentMethod().Name, ex)
		End Try

	End Sub

	''---------------------------------------------------------------------------------------
	'' Procedure : SetSleeveConvertible
	'' Purpose   : set/disable detachable sleeve options
	''---------------------------------------------------------------------------------------
	Friend Sub SetSleeveConvertible()
		' Non-detachable path passes True to both helpers, which still apply their seam and style
		' based limits.
		Dim bEnabled As Boolean = True
		Select Case udtStyle.SleeveDetachable
			Case True
				' Disabling clears hem shape and seam to Straight and Tapered unless loading.
				' Because SleeveDetachable is True, each helper then re-enables its small
				' detachable subset.
				Call EnableSleeveHemShape(False)
				Call EnableSleeveUnderarmSeam(False)

				SleeveLengthBtns(1).Enabled = False
				SleeveLengthBtns(2).Enabled = False
				' Outside a load, length options 1 and 2 become 4 with the wrist default length.
				' Options 3 and 4 keep their length.
				If gbLoadStyle = False Then
					Select Case udtStyle.SleeveLenOption
						Case 1, 2
							udtStyle.SleeveLenOption = 4
							udtStyleText.SleeveLenOption = "Wrist"
							SleeveLengthBtns(udtStyle.SleeveLenOption).Checked = True

							udtSetting.SleeveLength = udtDefault.SleeveWristLen
							cmbSleeveLength.Text = System.Math.Round(udtSetting.SleeveLength * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
					End Select
				End If
			Case Else
				EnableSleeveHemShape(bEnabled)
				EnableSleeveUnderarmSeam(bEnabled)
				' Re-enables length options 1 and 2 without changing the current option.
				SleeveLengthBtns(1).Enabled = True
				SleeveLengthBtns(2).Enabled = True
		End Select
	End Sub

	''---------------------------------------------------------------------------------------
	'' Procedure : SetSleeveCuffStyles
	'' Purpose   : enables sleeve cuffs based on sleeve cuff treatment
	''---------------------------------------------------------------------------------------

	Friend Sub SetSleeveCuffStyles()

		Try
			' Pleat width is off by default and returns only for cuff 18.
			cmbSleevePleatWidth.Enabled = False
			Select Case udtStyle.SleeveCuff
				' Cuffs with length and width. EnableSleevePlacket(True) keeps the current placket
				' because the cuff code is not 0.
				Case 1, 4, 12, 13, 19			' 1 = single cuff, 4 = Shrug 2 cuff, 12 - Shrug 2 cuff, 13 - single cuff, 19 - single cuff
					cmbSleeveCuffLength.Enabled = True		 ' enable cuff length input
					cmbSleeveCuffWidth.Enabled = True		 ' enable cuff width input
					cmbSleeveHemCir.Enabled = False		 ' disable sleeve hem circumference input
					cmbSleeveHemWidth.Enabled = False

					Call EnableSleevePlacket(True)		 ' enable sleeve placket
				Case 14	'tailored cuff
					cmbSleeveCuffLength.Enabled = True		 ' enable cuff length input
					cmbSleeveCuffWidth.Enabled = True		 ' enable cuff width input
					cmbSleeveHemCir.Enabled = False		 ' disable sleeve hem circumference input
					cmbSleeveHemWidth.Enabled = False
					EnableSleevePlacket(True)		 ' enable sleeve placket
					' Placket button 1 is disabled for this cuff. The reset below matches the
					' placket text "Tailored", not a numeric code.
					SleevePlacketBtns(1).Enabled = False
					If udtStyleText.SleevePlacket = "Tailored" Then
						udtStyle.SleevePlacket = 0
						udtStyleText.SleevePlacket = "No Placket"
						SleevePlacketBtns(udtStyle.SleevePlacket).Checked = True
					End If

				Case 2			' folded cuff (no placket)
					cmbSleeveCuffLength.Enabled = True		 ' enable cuff length input
					cmbSleeveCuffWidth.Enabled = True		 ' enable cuff width input
					cmbSleeveHemCir.Enabled = False		 ' disable sleeve hem circumference input
					cmbSleeveHemWidth.Enabled = False

					' No placket with this cuff, so it is reset to 0.
					Call EnableSleevePlacket(False)		 ' disable sleeve placket
				Case 18	 ' shoop cuff
					cmbSleeveCuffLength.Enabled = False		 ' disable cuff length input
					cmbSleeveCuffWidth.Enabled = True		 ' enable cuff width input
					cmbSleeveHemCir.Enabled = True		 ' enable sleeve hem circumference input
					cmbSleeveHemWidth.Enabled = False
					cmbSleevePleatWidth.Enabled = True		' bottom fold/pleat width input
					Call EnableSleevePlacket(False)
				' Width-only cuffs keep hem circumference editable and reset the placket.
				Case 3, 5, 6, 7, 8, 9, 10, 11, 15, 16, 17, 21, 22 ' width only, cuff
					cmbSleeveCuffLength.Enabled = False		' disable cuff length input
					cmbSleeveCuffWidth.Enabled = True		 ' enable cuff width input
					cmbSleeveHemCir.Enabled = True		 ' enable sleeve hem circumference input
					cmbSleeveHemWidth.Enabled = False
					Call EnableSleevePlacket(False)		 ' disable sleeve placket

				' Width only, with both hem inputs locked and no placket.
				Case 24		'wide armhole
					cmbSleeveCuffLength.Enabled = False
					cmbSleeveCuffWidth.Enabled = True
					cmbSleeveHemCir.Enabled = False
					cmbSleeveHemWidth.Enabled = False

					Call EnableSleevePlacket(False)		' disable sleeve placket

				' Also catches cuff codes no branch lists, such as 20 and 23. When SeamAll is 0 or
				' less, hem width is left in whatever state it already had.
				Case Else		 ' No Cuff
					cmbSleeveCuffLength.Enabled = False
					cmbSleeveCuffWidth.Enabled = False
					' enable/disable sleeve hem widths
					cmbSleeveHemCir.Enabled = True

					Call EnableSleevePlacket(False)
					If udtSetting.SeamAll > 0 Then
						cmbSleeveHemWidth.Enabled = True
					End If
			End Select
		Catch ex As Exception
			GeneralError(System.Reflection.MethodBase.GetCurrentMethod().Name, ex)
		End Try

	End Sub

	''---------------------------------------------------------------------------------------
	'' Procedure : EnableRaglanSleeveStyles
	'' Purpose   : enable/disable sleeve styles for Raglan
	''---------------------------------------------------------------------------------------

	Friend Sub EnableRaglanSleeveStyles()

		Try
			' Detachable is enabled first. Raglan codes other than 1, 2 and 3 change nothing else.
			chkDetachableSleeve.Enabled = True
			Select Case udtStyle.RaglanStyle
				Case 1, 3		' 1 - one pc, 3 - two pc
					' Hem shapes are enabled, seams 4 and 5 are disabled and seam 6 is enabled. A
					' current seam of 4, 5 or 6 still falls back to 1.
					Call EnableSleeveHemShape(True)
					SleeveSeamBtns(4).Enabled = False
					SleeveSeamBtns(5).Enabled = False
					SleeveSeamBtns(6).Enabled = True

					Select Case udtStyle.SleeveSeam
						Case 4, 5, 6		'default to tapered if needed
							udtStyle.SleeveSeam = 1
							udtStyleText.SleeveSeam = "Tapered"
							SleeveSeamBtns(udtStyle.SleeveSeam).Checked = True
					End Select
				Case 2	 ' kimono; convert to ragland cut
					' Hem shapes are disabled, which resets to Straight unless loading. Buttons 1
					' and 7 are then turned back on, and the detachable option is cleared.
					Call EnableSleeveHemShape(False)
					SleeveSeamBtns(4).Enabled = False
					SleeveSeamBtns(5).Enabled = False
					SleeveSeamBtns(6).Enabled = True

					Select Case udtStyle.SleeveSeam
						Case 4, 5, 6		'default to tapered if needed
							udtStyle.SleeveSeam = 1
							udtStyleText.SleeveSeam = "Tapered"
							SleeveSeamBtns(udtStyle.SleeveSeam).Checked = True
					End Select

					SleeveHemShapeBtns(1).Enabled = True
					SleeveHemShapeBtns(7).Enabled = True

					chkDetachableSleeve.Enabled = False
					udtStyle.SleeveDetachable = False
					chkDetachableSleeve.Checked = False
			End Select
		Catch ex As Exception
			GeneralError(System.Reflection.MethodBase.GetCurrentMethod().Name, ex)
		End Try

	End Sub
End Module
