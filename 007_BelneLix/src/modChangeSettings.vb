''' <summary>
''' Each routine rebuilds one settings combo on modGlobalControls. It clears the items, may move a
''' udtSetting value back into a range chosen from udtStyle codes, udtStyleText names and body
''' measurements, fills the list, then shows the stored value as Text. Values stay stored in the
''' base unit; when udtGlobal.iUnits is 1 the list steps in the converted unit and Text is the value
''' times dUnits, rounded to RoundUnits. Any iUnits other than 0 or 1 adds no items and sets no
''' Text. The settings feed one another: the front neck depth reads RaiseWaist and the notch depth
''' reads FNeckDepth, so running them in that order keeps the bounds consistent.
''' </summary>
Module modChangeSettings

	''' <summary>
	''' Rebuilds both collar-band combos from udtStyle.CollarStyle and clears both lists first, so
	''' repeated calls never stack items. There is no error handler here, so an exception from a
	''' control or a measurement reaches the caller.
	''' </summary>
	Friend Sub ChangeCollarBand()
		Dim l As Integer
		Dim dMax As Double

		modGlobalControls.cmbCollarBandWidth.Properties.Items.Clear()
		modGlobalControls.cmbCollarBandHeight.Properties.Items.Clear()
		Select Case udtStyle.CollarStyle
			' The hoods: 10 is the Sport Hood in this file's numbers; the screens' collar list (005's GetCollarTag) gives it 39
			Case 10, 16, 17, 39
				' Assigning to the Integer l rounds the neck sum, and Math.Round rounds halves to
				' even. For example, 3.2 + 4.1 + 1 = 8.3 gives 8, while a sum of 6.5 would give 6,
				' not 7.
				l = System.Math.Round(gdBNeckLength + gdFNeckLength + 1)
				' The width must lie between l and 12. With l = 8, a stored 7 or 13 becomes 10. If
				' l exceeds 12, every width is reset and the width loop below runs zero times,
				' leaving that list empty.
				If udtSetting.CollarBandWidth < l Or udtSetting.CollarBandWidth > 12 Then udtSetting.CollarBandWidth = 10
				' Height has only a lower bound: anything under 10 becomes 14, and larger values
				' are kept even when they pass the list's top of 16.
				If udtSetting.CollarBandHeight < 10 Then udtSetting.CollarBandHeight = 14

				Select Case udtGlobal.iUnits
					Case 0
						' Step 0.5 is exact in binary, so l, l + 0.5, … 12 are added without
						' rounding; l = 8 gives nine items.
						For dMax = l To 12 Step 0.5
							modGlobalControls.cmbCollarBandWidth.Properties.Items.Add(dMax)
						Next

						modGlobalControls.cmbCollarBandWidth.Text = udtSetting.CollarBandWidth.ToString

					Case 1
						' The converted list starts at l converted and rounded, then steps by 1.3.
						' Because 1.3 has no exact binary form, each item is rounded to RoundUnits
						' so accumulated error does not show.
						For dMax = System.Math.Round(l * udtGlobal.dUnits) To 30 Step 1.3
							modGlobalControls.cmbCollarBandWidth.Properties.Items.Add(System.Math.Round((dMax), udtGlobal.RoundUnits))
						Next

						' Only the display is converted; udtSetting.CollarBandWidth itself stays
						' in the base unit.
						modGlobalControls.cmbCollarBandWidth.Text = System.Math.Round(udtSetting.CollarBandWidth * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString

				End Select

				Select Case udtGlobal.iUnits
					Case 0
						' 10 to 16 by 0.5 gives thirteen items.
						For dMax = 10 To 16 Step 0.5
							modGlobalControls.cmbCollarBandHeight.Properties.Items.Add(dMax)
						Next

						modGlobalControls.cmbCollarBandHeight.Text = udtSetting.CollarBandHeight.ToString

					Case 1
						For dMax = 25 To 40 Step 1.3
							modGlobalControls.cmbCollarBandHeight.Properties.Items.Add(System.Math.Round((dMax), udtGlobal.RoundUnits))
						Next

						modGlobalControls.cmbCollarBandHeight.Text = System.Math.Round(udtSetting.CollarBandHeight * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
				End Select

			' Other collar styles use narrow bands: width above 2 becomes 1 and height above 1
			' becomes 0.5. Nothing raises low values, so a stored 0 or a negative value is kept.
			Case Else
				If udtSetting.CollarBandWidth > 2 Then udtSetting.CollarBandWidth = 1
				If udtSetting.CollarBandHeight > 1 Then udtSetting.CollarBandHeight = 0.5
				Select Case udtGlobal.iUnits
					Case 0
						' 0.5 to 2 by the exact step 0.125 gives thirteen items.
						For dMax = 0.5 To 2 Step 0.125
							modGlobalControls.cmbCollarBandWidth.Properties.Items.Add(dMax)
						Next

						modGlobalControls.cmbCollarBandWidth.Text = udtSetting.CollarBandWidth.ToString

					Case 1
						For dMax = 1.3 To 5 Step 0.6
							modGlobalControls.cmbCollarBandWidth.Properties.Items.Add(System.Math.Round((dMax), udtGlobal.RoundUnits))
						Next

						modGlobalControls.cmbCollarBandWidth.Text = System.Math.Round(udtSetting.CollarBandWidth * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
				End Select

				Select Case udtGlobal.iUnits
					Case 0
						' 0 to 1 by 0.125 gives nine items, starting at zero.
						For dMax = 0 To 1 Step 0.125
							modGlobalControls.cmbCollarBandHeight.Properties.Items.Add(dMax)
						Next

						modGlobalControls.cmbCollarBandHeight.Text = udtSetting.CollarBandHeight.ToString

					Case 1
						' 0, 0.3, … 2.1 are the values not above 2.3; each is rounded because 0.3
						' is inexact in binary.
						For dMax = 0 To 2.3 Step 0.3
							modGlobalControls.cmbCollarBandHeight.Properties.Items.Add(System.Math.Round((dMax), udtGlobal.RoundUnits))
						Next

						modGlobalControls.cmbCollarBandHeight.Text = System.Math.Round(udtSetting.CollarBandHeight * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
				End Select

		End Select

	End Sub

	''' <summary>
	''' Fills cmbCollar. The front neckline is tested before the collar style, so the collar style
	''' matters only when FNeckline is not 31. If an exception occurs after the clear, the combo can
	''' be left empty while GeneralError reports it.
	''' </summary>
	Friend Sub ChangeCollarWidth()
		Try
			Dim d As Double

			modGlobalControls.cmbCollar.Properties.Items.Clear()
			Select Case udtStyle.FNeckline
				Case 31
					' For front neckline 31 the stored width is always 1, whatever it was before,
					' and the combo shows it.
					udtSetting.CollarWidth = 1

					Select Case udtGlobal.iUnits
						Case 0
							' This yields 1, 1.5 and 2. The converted list below gives 2.4, 3.7
							' and 5.0, since the next step, 6.3, passes 5.1.
							For d = 1 To 2 Step 0.5
								modGlobalControls.cmbCollar.Properties.Items.Add(d)
							Next

							modGlobalControls.cmbCollar.Text = udtSetting.CollarWidth.ToString

						Case 1
							For d = 2.4 To 5.1 Step 1.3
								modGlobalControls.cmbCollar.Properties.Items.Add(System.Math.Round((d), udtGlobal.RoundUnits))
							Next

							modGlobalControls.cmbCollar.Text = System.Math.Round(udtSetting.CollarWidth * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
					End Select

				Case Else
					Select Case udtStyle.CollarStyle
						Case 19, 20
							' The valid range is 4 to 12, so 3.5 or 12.5 becomes 6 while 4 and 12
							' are kept.
							If udtSetting.CollarWidth < 4 Or udtSetting.CollarWidth > 12 Then udtSetting.CollarWidth = 6
							Select Case udtGlobal.iUnits
								Case 0
									For d = 4 To 12 Step 0.5
										modGlobalControls.cmbCollar.Properties.Items.Add(d)
									Next

									modGlobalControls.cmbCollar.Text = udtSetting.CollarWidth.ToString

								Case 1
									For d = 10 To 30 Step 1.3
										modGlobalControls.cmbCollar.Properties.Items.Add(System.Math.Round((d), udtGlobal.RoundUnits))
									Next

									modGlobalControls.cmbCollar.Text = System.Math.Round(udtSetting.CollarWidth * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
							End Select

						Case Else
							' Only an upper cap applies: anything above 5 becomes 2, and small
							' values are kept as they are.
							If udtSetting.CollarWidth > 5 Then udtSetting.CollarWidth = 2
							Select Case udtGlobal.iUnits
								Case 0
									For d = 0.5 To 6 Step 0.125
										modGlobalControls.cmbCollar.Properties.Items.Add(d)
									Next

									modGlobalControls.cmbCollar.Text = udtSetting.CollarWidth.ToString

								Case 1
									For d = 1.3 To 15 Step 0.3
										modGlobalControls.cmbCollar.Properties.Items.Add(System.Math.Round((d), udtGlobal.RoundUnits))
									Next

									modGlobalControls.cmbCollar.Text = System.Math.Round(udtSetting.CollarWidth * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
							End Select

					End Select

			End Select
		Catch ex As System.Exception
			' The procedure name from reflection labels the error passed to GeneralError. The same
			' pattern closes each method here that has a Try block.
			Dim strProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name

			GeneralError(strProcName, ex)
		End Try

	End Sub

	''' <summary>
	''' Builds whole-number finished-length choices that run up to four past giInseam. When
	''' cmbLength is Nothing the whole routine is skipped, so PantsFinLength is not adjusted either.
	''' </summary>
	Friend Sub ChangeFinishedPantLength()
		Try
			If Not modGlobalControls.cmbLength Is Nothing Then
				Dim d As Double

				modGlobalControls.cmbLength.Properties.Items.Clear()
				Select Case udtStyleText.LStyle
					Case "Tiered", "Puzzle", "Pegged", "Chevron"
						' A length shorter than the rounded knee depth becomes giInseam. For
						' example, KneeDepth 22.6 rounds to 23, so a stored 20 becomes giInseam.
						If udtSetting.PantsFinLength < System.Math.Round(udtSetting.KneeDepth) Then udtSetting.PantsFinLength = giInseam
						Select Case udtGlobal.iUnits
							Case 0
								' With no Step the increment is 1; knee 23 and giInseam 30 give 23
								' to 34, twelve items.
								For d = System.Math.Round(udtSetting.KneeDepth) To giInseam + 4
									modGlobalControls.cmbLength.Properties.Items.Add(d)
								Next

								modGlobalControls.cmbLength.Text = udtSetting.PantsFinLength.ToString
							Case 1
								For d = System.Math.Round(udtSetting.KneeDepth * udtGlobal.dUnits) To System.Math.Round((giInseam + 4) * udtGlobal.dUnits)
									modGlobalControls.cmbLength.Properties.Items.Add(d)
								Next

								' Text is rounded to a whole number here rather than to
								' RoundUnits, matching the whole-number list above.
								modGlobalControls.cmbLength.Text = System.Math.Round(udtSetting.PantsFinLength * udtGlobal.dUnits).ToString
						End Select

					Case Else
						Dim dFrontCrotchLen As Double

						' The lower end is a quarter of hip plus ease, scaled by gdFCrotch and
						' rounded; HipCir 38 and HipEase 2 give 10 before scaling. This branch
						' applies no clamp, so the stored length is shown even if it lies outside
						' the list.
						dFrontCrotchLen = System.Math.Round((udtMeas.HipCir + udtSetting.HipEase) / 4 * gdFCrotch)
						Select Case udtGlobal.iUnits
							Case 0
								For d = dFrontCrotchLen To giInseam + 4
									modGlobalControls.cmbLength.Properties.Items.Add(d)
								Next

								modGlobalControls.cmbLength.Text = udtSetting.PantsFinLength.ToString
							Case 1
								' The converted list steps by 3 from the converted lower bound, so
								' its last item is the largest step not above the converted top.
								For d = System.Math.Round(dFrontCrotchLen * udtGlobal.dUnits) To System.Math.Round((giInseam + 4) * udtGlobal.dUnits) Step 3
									modGlobalControls.cmbLength.Properties.Items.Add(d)
								Next

								modGlobalControls.cmbLength.Text = System.Math.Round(udtSetting.PantsFinLength * udtGlobal.dUnits).ToString
						End Select

				End Select

			End If

		Catch ex As System.Exception
			Dim strProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name

			GeneralError(strProcName, ex)
		End Try

	End Sub

	''' <summary>
	''' Chooses the front neck depth range by FNeckline, then by UStyle text and ULength. Most
	''' resets run only while gbLoadStyle is 0. Several conditions mix And with Or, and because And
	''' binds first, their Or part applies whatever gbLoadStyle is.
	''' </summary>
	Friend Sub ChangeFrontNeckDepth()
		Try
			Dim d As Double
			Dim h As Double

			' This first Select only calls ResetNeckShape for these four necklines. The next
			' Select has no case for them, so their depth list comes from its Case Else.
			Select Case udtStyle.FNeckline
				Case 5, 6, 35, 42
					AllFormSettings.ResetNeckShape()

			End Select

			Select Case udtStyle.FNeckline
				Case 1, 30, 37
					modGlobalControls.cmbFNeckDepth.Properties.Items.Clear()
					' This reads as (gbLoadStyle = 0 And depth < 3) Or depth > 8, so a depth over
					' 8 becomes 5 even when gbLoadStyle is not 0.
					If gbLoadStyle = 0 And udtSetting.FNeckDepth < 3 Or udtSetting.FNeckDepth > 8 Then udtSetting.FNeckDepth = 5
					Select Case udtStyleText.UStyle
						Case "16th Early Corset 1",
							 "16th Early Corset 2",
							 "16th Late Corset",
							 "17th Corset 1",
							 "18th Corset"
							Select Case udtGlobal.iUnits
								Case 0
									' 3 to 8 by 0.25 gives 21 exact items.
									For d = 3 To 8 Step 0.25
										modGlobalControls.cmbFNeckDepth.Properties.Items.Add(d)
									Next

									modGlobalControls.cmbFNeckDepth.Text = udtSetting.FNeckDepth.ToString

								Case 1
									For d = 8 To 20 Step 0.6
										modGlobalControls.cmbFNeckDepth.Properties.Items.Add(System.Math.Round((d), udtGlobal.RoundUnits))
									Next
									modGlobalControls.cmbFNeckDepth.Text = System.Math.Round(udtSetting.FNeckDepth * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
							End Select

						Case "Strapless", "Bustier"
							If udtStyleText.UStyle = "Strapless" Then
								Select Case udtStyle.FNeckline
									Case 3, 5
										If gbLoadStyle = 0 And udtSetting.FNeckDepth < 3 Then udtSetting.FNeckDepth = 3
								End Select

							Else
								If gbLoadStyle = 0 And udtSetting.FNeckDepth < 3 Then udtSetting.FNeckDepth = 3
							End If

							Select Case udtGlobal.iUnits
								Case 0
									For d = 3 To 8 Step 0.25
										modGlobalControls.cmbFNeckDepth.Properties.Items.Add(d)
									Next

									modGlobalControls.cmbFNeckDepth.Text = udtSetting.FNeckDepth.ToString

								Case 1
									' Without a Step, this converted list runs 8, 9, … 20 in whole
									' units.
									For d = 8 To 20
										modGlobalControls.cmbFNeckDepth.Properties.Items.Add(System.Math.Round((d), udtGlobal.RoundUnits))
									Next

									modGlobalControls.cmbFNeckDepth.Text = System.Math.Round(udtSetting.FNeckDepth * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
							End Select

						Case Else
							If udtStyleText.UStyle = "Strapless" Then
								Select Case udtStyle.FNeckline
									Case 3, 5
										If gbLoadStyle = 0 And udtSetting.FNeckDepth < 1 Then udtSetting.FNeckDepth = 2
								End Select

							Else
								' For other styles with gbLoadStyle 0, any depth of 2 or more
								' returns to udtDefault.FNeckDepth. Combined with the earlier
								' reset, a stored 9 first becomes 5 and then the default.
								If gbLoadStyle = 0 And udtSetting.FNeckDepth >= 2 Then udtSetting.FNeckDepth = udtDefault.FNeckDepth
							End If

							Select Case udtGlobal.iUnits
								Case 0
									' -0.5 to 2 by 0.125 gives 21 items, including the negative
									' ones.
									For d = -0.5 To 2 Step 0.125
										modGlobalControls.cmbFNeckDepth.Properties.Items.Add(d)
									Next

									modGlobalControls.cmbFNeckDepth.Text = udtSetting.FNeckDepth.ToString

								Case 1
									For d = -1.2 To 5.1 Step 0.3
										' Adding 0.3 four times to -1.2 need not land exactly on
										' zero, so the fifth value is forced to 0 and the list
										' shows 0 rather than a tiny residue. Later items continue
										' from that 0: 0.3, 0.6, and so on.
										If d > -0.1 And d < 0.1 Then d = 0
										modGlobalControls.cmbFNeckDepth.Properties.Items.Add(System.Math.Round((d), udtGlobal.RoundUnits))
									Next
									modGlobalControls.cmbFNeckDepth.Text = System.Math.Round(udtSetting.FNeckDepth * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
							End Select
					End Select

				Case 50
					modGlobalControls.cmbFNeckDepth.Properties.Items.Clear()
					' The valid range is 2 to 4, otherwise 3. The upper limit applies whatever
					' gbLoadStyle is.
					If gbLoadStyle = 0 And udtSetting.FNeckDepth < 2 Or udtSetting.FNeckDepth > 4 Then udtSetting.FNeckDepth = 3
					Select Case udtGlobal.iUnits
						Case 0
							For d = 2 To 4 Step 0.25
								modGlobalControls.cmbFNeckDepth.Properties.Items.Add(d)
							Next

							modGlobalControls.cmbFNeckDepth.Text = udtSetting.FNeckDepth.ToString

						Case 1
							For d = 5 To 10 Step 0.6
								modGlobalControls.cmbFNeckDepth.Properties.Items.Add(System.Math.Round((d), udtGlobal.RoundUnits))
							Next

							modGlobalControls.cmbFNeckDepth.Text = System.Math.Round(udtSetting.FNeckDepth * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
					End Select

				Case 19, 58
					modGlobalControls.cmbFNeckDepth.Properties.Items.Clear()
					' Here the Or part is the lower bound, so any depth under 5 becomes 5 whatever
					' gbLoadStyle is. Depths over 8 become 5 only when gbLoadStyle is 0.
					If gbLoadStyle = 0 And udtSetting.FNeckDepth > 8 Or udtSetting.FNeckDepth < 5 Then udtSetting.FNeckDepth = 5
					Select Case udtGlobal.iUnits
						Case 0
							For d = 3 To 8 Step 0.25
								modGlobalControls.cmbFNeckDepth.Properties.Items.Add(d)
							Next

							modGlobalControls.cmbFNeckDepth.Text = udtSetting.FNeckDepth.ToString

						Case 1
							For d = 7 To 20 Step 0.6
								modGlobalControls.cmbFNeckDepth.Properties.Items.Add(System.Math.Round((d), udtGlobal.RoundUnits))
							Next

							modGlobalControls.cmbFNeckDepth.Text = System.Math.Round(udtSetting.FNeckDepth * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
					End Select

				Case 24, 25
					modGlobalControls.cmbFNeckDepth.Properties.Items.Clear()
					' Only an upper cap applies: over 4 becomes 1, and values below 1 are kept.
					If gbLoadStyle = 0 And udtSetting.FNeckDepth > 4 Then udtSetting.FNeckDepth = 1
					Select Case udtGlobal.iUnits
						Case 0
							For d = 1 To 4 Step 0.125
								modGlobalControls.cmbFNeckDepth.Properties.Items.Add(d)
							Next

							modGlobalControls.cmbFNeckDepth.Text = udtSetting.FNeckDepth.ToString

						Case 1
							For d = 2.3 To 10 Step 0.3
								modGlobalControls.cmbFNeckDepth.Properties.Items.Add(System.Math.Round((d), udtGlobal.RoundUnits))
							Next

							modGlobalControls.cmbFNeckDepth.Text = System.Math.Round(udtSetting.FNeckDepth * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
					End Select

				Case 43
					modGlobalControls.cmbFNeckDepth.Properties.Items.Clear()
					' The range is 3 to 5; a depth under 3 is reset to 3 even when gbLoadStyle is
					' not 0.
					If gbLoadStyle = 0 And udtSetting.FNeckDepth > 5 Or udtSetting.FNeckDepth < 3 Then udtSetting.FNeckDepth = 3
					Select Case udtGlobal.iUnits
						Case 0
							For d = 3 To 5 Step 0.25
								modGlobalControls.cmbFNeckDepth.Properties.Items.Add(d)
							Next

							modGlobalControls.cmbFNeckDepth.Text = udtSetting.FNeckDepth.ToString

						Case 1
							For d = 7 To 13 Step 0.6
								modGlobalControls.cmbFNeckDepth.Properties.Items.Add(System.Math.Round((d), udtGlobal.RoundUnits))
							Next

							modGlobalControls.cmbFNeckDepth.Text = System.Math.Round(udtSetting.FNeckDepth * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
					End Select

				Case 31
					' Neckline 31 sets only the stored depth. The combo is neither cleared nor
					' refilled and keeps whatever items it held.
					If gbLoadStyle = 0 Then udtSetting.FNeckDepth = 1

				Case 22
					modGlobalControls.cmbFNeckDepth.Properties.Items.Clear()
					' A depth under 3 becomes 2. The Sundress branch below then overrides it with
					' 0 when gbLoadStyle is 0.
					If gbLoadStyle = 0 And udtSetting.FNeckDepth < 3 Then udtSetting.FNeckDepth = 2
					Select Case udtStyleText.UStyle
						Case "Sundress"
							If gbLoadStyle = 0 Then udtSetting.FNeckDepth = 0
							Select Case udtGlobal.iUnits
								Case 0
									For d = 0 To 8 Step 0.5
										modGlobalControls.cmbFNeckDepth.Properties.Items.Add(d)
									Next

									modGlobalControls.cmbFNeckDepth.Text = udtSetting.FNeckDepth.ToString

								Case 1
									For d = 0 To 20 Step 1.3
										modGlobalControls.cmbFNeckDepth.Properties.Items.Add(System.Math.Round((d), udtGlobal.RoundUnits))
									Next

									modGlobalControls.cmbFNeckDepth.Text = System.Math.Round(udtSetting.FNeckDepth * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
							End Select

						Case Else
							Select Case udtGlobal.iUnits
								Case 0
									For d = 0 To 2 Step 0.125
										modGlobalControls.cmbFNeckDepth.Properties.Items.Add(d)
									Next

									modGlobalControls.cmbFNeckDepth.Text = udtSetting.FNeckDepth.ToString

								Case 1
									For d = 0 To 5 Step 0.3
										modGlobalControls.cmbFNeckDepth.Properties.Items.Add(System.Math.Round((d), udtGlobal.RoundUnits))
									Next

									modGlobalControls.cmbFNeckDepth.Text = System.Math.Round(udtSetting.FNeckDepth * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
							End Select
					End Select

				Case 11, 12
					modGlobalControls.cmbFNeckDepth.Properties.Items.Clear()
					' h is the deepest value offered, and the stored depth must lie between half
					' of Cf and h or it is replaced.
					Select Case udtStyle.ULength
						Case 1
							' For example, Cf 15 gives h = 14, so depths from 7.5 to 14 are kept
							' and others become 13.
							h = System.Math.Round(udtMeas.Cf - 1)
							If udtSetting.FNeckDepth < udtMeas.Cf / 2 Or udtSetting.FNeckDepth > h Then udtSetting.FNeckDepth = h - 1
						Case 2, 3
							' This bound reads RaiseWaist as it is at call time. If
							' ChangeRaiseWaistline later changes RaiseWaist, this list keeps the
							' bound from the old value.
							h = System.Math.Round(udtMeas.Cf - udtSetting.RaiseWaist)
							If udtSetting.FNeckDepth < udtMeas.Cf / 2 Or udtSetting.FNeckDepth > h Then udtSetting.FNeckDepth = h - 1

						Case Else
							Select Case udtStyleText.UStyle
								Case "Peplum", "Cropped", "Crop Top", "Box", "Classic Vest"
									h = System.Math.Round(udtMeas.Cf - 1)
									If udtSetting.FNeckDepth < udtMeas.Cf / 2 Or udtSetting.FNeckDepth > h Then udtSetting.FNeckDepth = h - 1

								Case Else
									' Longer bodices reach past Cf by half the hip depth. h is not
									' rounded here, and an out-of-range depth becomes Cf itself.
									h = udtMeas.Cf + udtSetting.HipDepth / 2
									If udtSetting.FNeckDepth < udtMeas.Cf / 2 Or udtSetting.FNeckDepth > h Then udtSetting.FNeckDepth = udtMeas.Cf
							End Select
					End Select

					Select Case udtGlobal.iUnits
						Case 0
							' The list runs from 4 to h by 0.5; when h is fractional, the last
							' item is the largest half-step not above it.
							For d = 4 To h Step 0.5
								modGlobalControls.cmbFNeckDepth.Properties.Items.Add(d)
							Next

							modGlobalControls.cmbFNeckDepth.Text = udtSetting.FNeckDepth.ToString

						Case 1
							For d = 10 To System.Math.Round((h * udtGlobal.dUnits)) Step 1.3
								modGlobalControls.cmbFNeckDepth.Properties.Items.Add(System.Math.Round((d), udtGlobal.RoundUnits))
							Next
							modGlobalControls.cmbFNeckDepth.Text = System.Math.Round(udtSetting.FNeckDepth * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
					End Select

				' Necklines 4 and 7 leave both the stored depth and the combo unchanged.
				Case 4, 7
				Case 45, 47, 51, 56
					modGlobalControls.cmbFNeckDepth.Properties.Items.Clear()
					' The depth must lie between 2 and half of Cf, otherwise it becomes 5; with Cf
					' 15 that range is 2 to 7.5.
					If udtSetting.FNeckDepth < 2 Or udtSetting.FNeckDepth > udtMeas.Cf / 2 Then udtSetting.FNeckDepth = 5
					Select Case udtGlobal.iUnits
						Case 0
							' Whole-number items run from 2 to Cf minus 3, rounded; with Cf 15
							' that is 2 to 12.
							For d = 2 To System.Math.Round(udtMeas.Cf - 3)
								modGlobalControls.cmbFNeckDepth.Properties.Items.Add(d)
							Next

							modGlobalControls.cmbFNeckDepth.Text = udtSetting.FNeckDepth.ToString
						Case 1
							' The converted list starts at 5 and steps by 3 up to the converted
							' top.
							For d = 5 To System.Math.Round((udtMeas.Cf - 3) * udtGlobal.dUnits) Step 3
								modGlobalControls.cmbFNeckDepth.Properties.Items.Add(System.Math.Round((d), udtGlobal.RoundUnits))
							Next
							modGlobalControls.cmbFNeckDepth.Text = System.Math.Round(udtSetting.FNeckDepth * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
					End Select

				Case 59, 60
					modGlobalControls.cmbFNeckDepth.Properties.Items.Clear()
					' This is the same pattern with a lower bound of 4, and the lists start at 4
					' and at 10.
					If udtSetting.FNeckDepth < 4 Or udtSetting.FNeckDepth > udtMeas.Cf / 2 Then udtSetting.FNeckDepth = 5
					Select Case udtGlobal.iUnits
						Case 0
							For d = 4 To System.Math.Round(udtMeas.Cf - 3)
								modGlobalControls.cmbFNeckDepth.Properties.Items.Add(d)
							Next

							modGlobalControls.cmbFNeckDepth.Text = udtSetting.FNeckDepth.ToString
						Case 1
							For d = 10 To System.Math.Round((udtMeas.Cf - 3) * udtGlobal.dUnits) Step 3
								modGlobalControls.cmbFNeckDepth.Properties.Items.Add(System.Math.Round((d), udtGlobal.RoundUnits))
							Next
							modGlobalControls.cmbFNeckDepth.Text = System.Math.Round(udtSetting.FNeckDepth * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
					End Select

				Case Else
					modGlobalControls.cmbFNeckDepth.Properties.Items.Clear()
					Select Case udtStyleText.UStyle
						Case "17th Corset 2"
							' Only an upper cap applies here: over 8 becomes 4 when gbLoadStyle is
							' 0.
							If gbLoadStyle = 0 And udtSetting.FNeckDepth > 8 Then udtSetting.FNeckDepth = 4
							Select Case udtGlobal.iUnits
								Case 0
									For d = 1 To 8 Step 0.25
										modGlobalControls.cmbFNeckDepth.Properties.Items.Add(d)
									Next

									modGlobalControls.cmbFNeckDepth.Text = udtSetting.FNeckDepth.ToString

								Case 1
									For d = 2.3 To 20 Step 0.6
										modGlobalControls.cmbFNeckDepth.Properties.Items.Add(System.Math.Round((d), udtGlobal.RoundUnits))
									Next

									modGlobalControls.cmbFNeckDepth.Text = System.Math.Round(udtSetting.FNeckDepth * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
							End Select

						Case "Sundress"
							' With gbLoadStyle 0 the depth is forced to 0, the first item of both
							' lists.
							If gbLoadStyle = 0 Then udtSetting.FNeckDepth = 0
							Select Case udtGlobal.iUnits
								Case 0
									For d = 0 To 3 Step 0.5
										modGlobalControls.cmbFNeckDepth.Properties.Items.Add(d)
									Next

									modGlobalControls.cmbFNeckDepth.Text = udtSetting.FNeckDepth.ToString

								Case 1
									For d = 0 To 8 Step 1.3
										modGlobalControls.cmbFNeckDepth.Properties.Items.Add(System.Math.Round((d), udtGlobal.RoundUnits))
									Next

									modGlobalControls.cmbFNeckDepth.Text = System.Math.Round(udtSetting.FNeckDepth * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
							End Select

						Case Else
							' The first bound for these styles is 2 to Cf minus 1. Off Shoulder
							' then takes 3 when gbLoadStyle is 0, whatever that check left.
							If udtSetting.FNeckDepth < 2 Or udtSetting.FNeckDepth > udtMeas.Cf - 1 Then udtSetting.FNeckDepth = 5
							If udtStyleText.UStyle = "Off Shoulder" And gbLoadStyle = 0 Then udtSetting.FNeckDepth = 3
							Select Case udtStyle.ULength
								Case 1, 2, 3
									' Short lengths tighten the top to half of Cf. With Cf 15, a
									' depth of 10 passes the earlier check but becomes 5 here.
									If udtSetting.FNeckDepth < 2 Or udtSetting.FNeckDepth > udtMeas.Cf / 2 Then udtSetting.FNeckDepth = 5

									Select Case udtGlobal.iUnits
										Case 0
											For d = 1 To System.Math.Round(udtMeas.Cf - 2)
												modGlobalControls.cmbFNeckDepth.Properties.Items.Add(d)
											Next

											modGlobalControls.cmbFNeckDepth.Text = udtSetting.FNeckDepth.ToString
										Case 1
											For d = 3 To System.Math.Round((udtMeas.Cf - 2) * udtGlobal.dUnits) Step 3
												modGlobalControls.cmbFNeckDepth.Properties.Items.Add(System.Math.Round((d), udtGlobal.RoundUnits))
											Next
											modGlobalControls.cmbFNeckDepth.Text = System.Math.Round(udtSetting.FNeckDepth * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
									End Select

								Case Else
									Select Case udtGlobal.iUnits
										Case 0
											' Longer lengths keep the wider bound, and items run
											' in whole units up to Cf plus half the hip depth,
											' rounded.
											For d = 1 To System.Math.Round(udtMeas.Cf + udtSetting.HipDepth / 2)
												modGlobalControls.cmbFNeckDepth.Properties.Items.Add(d)
											Next

											modGlobalControls.cmbFNeckDepth.Text = udtSetting.FNeckDepth.ToString
										Case 1
											For d = 3 To System.Math.Round((udtMeas.Cf + udtSetting.HipDepth / 2) * udtGlobal.dUnits) Step 3
												modGlobalControls.cmbFNeckDepth.Properties.Items.Add(System.Math.Round((d), udtGlobal.RoundUnits))
											Next
											modGlobalControls.cmbFNeckDepth.Text = System.Math.Round(udtSetting.FNeckDepth * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
									End Select

							End Select

					End Select

			End Select

		Catch ex As System.Exception
			Dim strProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name

			GeneralError(strProcName, ex)
		End Try
	End Sub

	''' <summary>
	''' Builds cmbBNeckDepth by BNeckline in the same way as the front depth. Most resets require
	''' gbLoadStyle 0, and the And/Or conditions again apply their Or part regardless of it.
	''' </summary>
	Friend Sub ChangeBackNeckDepth()
		Try
			Dim d As Double

			Select Case udtStyle.BNeckline
				Case 17
					' Sets only the stored depth; the combo is not cleared and keeps its previous
					' items.
					If gbLoadStyle = 0 Then udtSetting.BNeckDepth = 1

				Case 1, 10, 11, 43
					modGlobalControls.cmbBNeckDepth.Properties.Items.Clear()
					' Over 1.5 returns to udtDefault.BNeckDepth. The list matches the shallow
					' front-neck list, from -0.5 to 2.
					If gbLoadStyle = 0 And udtSetting.BNeckDepth > 1.5 Then udtSetting.BNeckDepth = udtDefault.BNeckDepth
					Select Case udtGlobal.iUnits
						Case 0
							For d = -0.5 To 2 Step 0.125
								modGlobalControls.cmbBNeckDepth.Properties.Items.Add(d)
							Next

							modGlobalControls.cmbBNeckDepth.Text = udtSetting.BNeckDepth.ToString

						Case 1
							For d = -1.2 To 5.1 Step 0.3
								' The value that should be zero is forced to exactly 0 before it
								' is added, as in the front list.
								If d > -0.1 And d < 0.1 Then d = 0
								modGlobalControls.cmbBNeckDepth.Properties.Items.Add(System.Math.Round((d), udtGlobal.RoundUnits))
							Next

							modGlobalControls.cmbBNeckDepth.Text = System.Math.Round(udtSetting.BNeckDepth * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
					End Select

				Case 39
					modGlobalControls.cmbBNeckDepth.Properties.Items.Clear()
					' The lower bound applies whatever gbLoadStyle is: any depth under 3 becomes
					' 5.
					If gbLoadStyle = 0 And udtSetting.BNeckDepth > 8 Or udtSetting.BNeckDepth < 3 Then udtSetting.BNeckDepth = 5
					Select Case udtGlobal.iUnits
						Case 0
							For d = 3 To 8 Step 0.25
								modGlobalControls.cmbBNeckDepth.Properties.Items.Add(d)
							Next

							modGlobalControls.cmbBNeckDepth.Text = udtSetting.BNeckDepth.ToString

						Case 1
							For d = 7 To 20 Step 0.6
								modGlobalControls.cmbBNeckDepth.Properties.Items.Add(System.Math.Round((d), udtGlobal.RoundUnits))
							Next

							modGlobalControls.cmbBNeckDepth.Text = System.Math.Round(udtSetting.BNeckDepth * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
					End Select

				Case 33
					modGlobalControls.cmbBNeckDepth.Properties.Items.Clear()
					' Over 4 becomes 3; values under 2 are kept even though the list starts at 2.
					If gbLoadStyle = 0 And udtSetting.BNeckDepth > 4 Then udtSetting.BNeckDepth = 3
					Select Case udtGlobal.iUnits
						Case 0
							For d = 2 To 4 Step 0.25
								modGlobalControls.cmbBNeckDepth.Properties.Items.Add(d)
							Next

							modGlobalControls.cmbBNeckDepth.Text = udtSetting.BNeckDepth.ToString

						Case 1
							For d = 5 To 10 Step 0.6
								modGlobalControls.cmbBNeckDepth.Properties.Items.Add(System.Math.Round((d), udtGlobal.RoundUnits))
							Next

							modGlobalControls.cmbBNeckDepth.Text = System.Math.Round(udtSetting.BNeckDepth * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
					End Select

				Case 16
					modGlobalControls.cmbBNeckDepth.Properties.Items.Clear()
					' Over 1 becomes 0, and the list offers 0 to 1 by 0.125.
					If gbLoadStyle = 0 And udtSetting.BNeckDepth > 1 Then udtSetting.BNeckDepth = 0
					Select Case udtGlobal.iUnits
						Case 0
							For d = 0 To 1 Step 0.125
								modGlobalControls.cmbBNeckDepth.Properties.Items.Add(d)
							Next

							modGlobalControls.cmbBNeckDepth.Text = udtSetting.BNeckDepth.ToString

						Case 1
							For d = 0 To 2.3 Step 0.3
								modGlobalControls.cmbBNeckDepth.Properties.Items.Add(System.Math.Round((d), udtGlobal.RoundUnits))
							Next

							modGlobalControls.cmbBNeckDepth.Text = System.Math.Round(udtSetting.BNeckDepth * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
					End Select

				Case 35
					modGlobalControls.cmbBNeckDepth.Properties.Items.Clear()
					' With gbLoadStyle 0 the depth becomes Cb rounded, while the list runs in
					' whole units from 6 to Cf rounded.
					If gbLoadStyle = 0 Then udtSetting.BNeckDepth = System.Math.Round(udtMeas.Cb)
					Select Case udtGlobal.iUnits
						Case 0
							For d = 6 To System.Math.Round(udtMeas.Cf)
								modGlobalControls.cmbBNeckDepth.Properties.Items.Add(d)
							Next

							modGlobalControls.cmbBNeckDepth.Text = udtSetting.BNeckDepth.ToString
						Case 1
							For d = 15 To System.Math.Round(udtMeas.Cf * udtGlobal.dUnits) Step 3
								modGlobalControls.cmbBNeckDepth.Properties.Items.Add(System.Math.Round((d), udtGlobal.RoundUnits))
							Next

							modGlobalControls.cmbBNeckDepth.Text = System.Math.Round(udtSetting.BNeckDepth * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
					End Select

				' BNeckline 4 leaves both the stored depth and the combo unchanged.
				Case 4
				Case 7, 14, 18, 27, 32, 37, 38, 41, 42
					modGlobalControls.cmbBNeckDepth.Properties.Items.Clear()
					' The out-of-range test uses Cb, but the replacement is half of Cf rounded,
					' and only when gbLoadStyle is 0. For example, Cb 16 allows 4 to 14, so a 15
					' becomes Round(Cf / 2).
					If udtSetting.BNeckDepth < 4 Or udtSetting.BNeckDepth > System.Math.Round(udtMeas.Cb - 2) Then
						If gbLoadStyle = 0 Then udtSetting.BNeckDepth = System.Math.Round(udtMeas.Cf / 2)
					End If
					Select Case udtGlobal.iUnits
						Case 0
							' Cb minus 1 is not rounded, so with Cb 16.3 the last half-step item
							' is 15.
							For d = 4 To udtMeas.Cb - 1 Step 0.5
								modGlobalControls.cmbBNeckDepth.Properties.Items.Add(d)
							Next

							modGlobalControls.cmbBNeckDepth.Text = udtSetting.BNeckDepth.ToString

						Case 1
							For d = 10 To System.Math.Round((udtMeas.Cb - 1) * udtGlobal.dUnits) Step 1.3
								modGlobalControls.cmbBNeckDepth.Properties.Items.Add(System.Math.Round((d), udtGlobal.RoundUnits))
							Next

							modGlobalControls.cmbBNeckDepth.Text = System.Math.Round(udtSetting.BNeckDepth * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
					End Select

				Case Else
					modGlobalControls.cmbBNeckDepth.Properties.Items.Clear()
					Select Case udtStyleText.UStyle
						Case "Off Shoulder"
							' Every other back neckline is reset when gbLoadStyle is 0, with no
							' range test: 3 for Off Shoulder, otherwise 5.
							If gbLoadStyle = 0 Then udtSetting.BNeckDepth = 3
						Case Else
							If gbLoadStyle = 0 Then udtSetting.BNeckDepth = 5
					End Select

					Select Case udtGlobal.iUnits
						Case 0
							' Items run by 0.5 from 1 up to Cb plus half the hip depth, rounded.
							For d = 1 To System.Math.Round(udtMeas.Cb + udtSetting.HipDepth / 2) Step 0.5
								modGlobalControls.cmbBNeckDepth.Properties.Items.Add(d)
							Next
							modGlobalControls.cmbBNeckDepth.Text = udtSetting.BNeckDepth.ToString
						Case 1
							For d = 2.3 To System.Math.Round((udtMeas.Cb + udtSetting.HipDepth / 2) * udtGlobal.dUnits) Step 1.3
								modGlobalControls.cmbBNeckDepth.Properties.Items.Add(System.Math.Round((d), udtGlobal.RoundUnits))
							Next
							modGlobalControls.cmbBNeckDepth.Text = System.Math.Round(udtSetting.BNeckDepth * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
					End Select
			End Select
		Catch ex As System.Exception
			Dim strProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name

			GeneralError(strProcName, ex)
		End Try
	End Sub

	''' <summary>
	''' Offers sleeve lengths measured against gdShWrist. Only style 16 adjusts the stored length.
	''' </summary>
	Friend Sub ChangeSleeveLength()
		Try
			Dim d As Double

			modGlobalControls.cmbSleeveLength.Properties.Items.Clear()
			Select Case udtStyle.SleeveStyle
				Case 16
					' Style 16 offers a band from 8 to 3 below gdShWrist, and a length shorter
					' than its lower end becomes udtDefault.SleeveWristLen. There is no upper cap.
					' For example, gdShWrist 23.4 gives 15 to 20, eleven items.
					If udtSetting.SleeveLength < System.Math.Round((gdShWrist - 8)) Then udtSetting.SleeveLength = udtDefault.SleeveWristLen
					Select Case udtGlobal.iUnits
						Case 0
							For d = System.Math.Round((gdShWrist - 8)) To System.Math.Round((gdShWrist - 3)) Step 0.5
								modGlobalControls.cmbSleeveLength.Properties.Items.Add(d)
							Next

							modGlobalControls.cmbSleeveLength.Text = udtSetting.SleeveLength.ToString

						Case 1
							For d = System.Math.Round((gdShWrist - 8) * udtGlobal.dUnits) To System.Math.Round((gdShWrist - 3) * udtGlobal.dUnits) Step 1.3
								modGlobalControls.cmbSleeveLength.Properties.Items.Add(System.Math.Round((d), udtGlobal.RoundUnits))
							Next

							modGlobalControls.cmbSleeveLength.Text = System.Math.Round(udtSetting.SleeveLength * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
					End Select

				Case Else
					Select Case udtGlobal.iUnits
						Case 0
							' Other styles offer 2 up to 5 past gdShWrist, and the stored length
							' is shown unadjusted.
							For d = 2 To System.Math.Round((gdShWrist + 5)) Step 0.5
								modGlobalControls.cmbSleeveLength.Properties.Items.Add(d)
							Next

							modGlobalControls.cmbSleeveLength.Text = udtSetting.SleeveLength.ToString

						Case 1
							For d = 5 To System.Math.Round((gdShWrist + 5) * udtGlobal.dUnits) Step 1.3
								modGlobalControls.cmbSleeveLength.Properties.Items.Add(System.Math.Round((d), udtGlobal.RoundUnits))
							Next

							modGlobalControls.cmbSleeveLength.Text = System.Math.Round(udtSetting.SleeveLength * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
					End Select

			End Select

		Catch ex As System.Exception
			Dim strProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name

			GeneralError(strProcName, ex)
		End Try

	End Sub

	''' <summary>
	''' iHem selects the hem variant. Any value other than 1 or 2 leaves cmbSleeveHemCir cleared and
	''' empty, with SleeveHemCir untouched.
	''' </summary>
	Friend Sub ChangeSleeveHem(ByVal iHem As Integer)
		Try
			Dim d As Double

			modGlobalControls.cmbSleeveHemCir.Properties.Items.Clear()
			Select Case iHem
				Case 1
					Select Case udtGlobal.iUnits
						Case 0
							' Variant 1 offers 5 up to the bicep plus 10, rounded, and does not
							' adjust the stored circumference.
							For d = 5 To System.Math.Round((udtMeas.Bicep + 10)) Step 0.5
								modGlobalControls.cmbSleeveHemCir.Properties.Items.Add(d)
							Next

							modGlobalControls.cmbSleeveHemCir.Text = udtSetting.SleeveHemCir.ToString

						Case 1
							For d = 13 To System.Math.Round((udtMeas.Bicep + 10) * udtGlobal.dUnits) Step 1.3
								modGlobalControls.cmbSleeveHemCir.Properties.Items.Add(System.Math.Round((d), udtGlobal.RoundUnits))
							Next

							modGlobalControls.cmbSleeveHemCir.Text = System.Math.Round(udtSetting.SleeveHemCir * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
					End Select

				Case 2
					' Variant 2 may not be narrower than the rounded bicep. With Bicep 11.6, a hem
					' of 10 becomes 12 and the list runs from 4 to 22.
					If udtSetting.SleeveHemCir < System.Math.Round(udtMeas.Bicep) Then udtSetting.SleeveHemCir = System.Math.Round(udtMeas.Bicep)
					Select Case udtGlobal.iUnits
						Case 0
							For d = 4 To System.Math.Round(udtMeas.Bicep + 10) Step 0.5
								modGlobalControls.cmbSleeveHemCir.Properties.Items.Add(d)
							Next

							modGlobalControls.cmbSleeveHemCir.Text = udtSetting.SleeveHemCir.ToString

						Case 1
							For d = 10 To System.Math.Round((udtMeas.Bicep + 10) * udtGlobal.dUnits) Step 1.3
								modGlobalControls.cmbSleeveHemCir.Properties.Items.Add(System.Math.Round((d), udtGlobal.RoundUnits))
							Next

							modGlobalControls.cmbSleeveHemCir.Text = System.Math.Round(udtSetting.SleeveHemCir * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
					End Select
			End Select

		Catch ex As System.Exception
			Dim strProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name

			GeneralError(strProcName, ex)
		End Try

	End Sub

	''' <summary>
	''' Only ULength 2, 3 and 4 fill the list; other lengths leave the combo cleared and RaiseWaist
	''' unchanged. The routine is skipped when cmbRaiseWaist is Nothing and has no error handler.
	''' </summary>
	Friend Sub ChangeRaiseWaistline()
		Dim d As Double
		Dim h As Double

		If Not modGlobalControls.cmbRaiseWaist Is Nothing Then
			modGlobalControls.cmbRaiseWaist.Properties.Items.Clear()
			Select Case udtStyle.ULength
				Case 2, 3
					' h equals Cf minus DartPtVert minus 0.25, rounded. Cf 15 and DartPtVert 9
					' give 5.75, so h is 6.
					h = System.Math.Round((udtMeas.Cf + 2.75) - udtSetting.DartPtVert - 3)
					If udtSetting.RaiseWaist > h Then udtSetting.RaiseWaist = h
					' A value of 0 or below is also replaced by h, so when h is positive the raise
					' ends up above 0 and no greater than h.
					If udtSetting.RaiseWaist <= 0 Then udtSetting.RaiseWaist = h
					Select Case udtGlobal.iUnits
						Case 0
							For d = 1 To h Step 0.25
								modGlobalControls.cmbRaiseWaist.Properties.Items.Add(d)
							Next

							modGlobalControls.cmbRaiseWaist.Text = udtSetting.RaiseWaist.ToString

						Case 1
							For d = 2.3 To System.Math.Round(h * udtGlobal.dUnits) Step 0.6
								modGlobalControls.cmbRaiseWaist.Properties.Items.Add(d)
							Next

							modGlobalControls.cmbRaiseWaist.Text = System.Math.Round(udtSetting.RaiseWaist * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
					End Select

				Case 4
					' ULength 4 always resets RaiseWaist to 0 and offers -2 up to the hip depth
					' minus 2, rounded.
					udtSetting.RaiseWaist = 0
					h = System.Math.Round(udtSetting.HipDepth - 2)
					Select Case udtGlobal.iUnits
						Case 0
							For d = -2 To h Step 0.5
								modGlobalControls.cmbRaiseWaist.Properties.Items.Add(d)
							Next

							modGlobalControls.cmbRaiseWaist.Text = udtSetting.RaiseWaist.ToString

						Case 1
							For d = -5 To System.Math.Round(h * udtGlobal.dUnits, udtGlobal.RoundUnits) Step 1.3
								If d > -0.1 And d < 0.1 Then d = 0
								modGlobalControls.cmbRaiseWaist.Properties.Items.Add(d)
							Next

							modGlobalControls.cmbRaiseWaist.Text = System.Math.Round(udtSetting.RaiseWaist * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
					End Select

			End Select

		End If

	End Sub

	''' <summary>
	''' dMax is derived from FNeckDepth, so the result depends on the front depth already being set.
	''' The clamp on NotchDepth runs even when cmbNotchDepth is Nothing.
	''' </summary>
	Friend Sub ChangeNotchDepth()
		Dim d As Double
		Dim dMax As Double

		' With Cf 15, a depth of 9 exceeds 7.5, so dMax is Round(7.5) = 8 (half to even). A depth
		' of 6 gives 6 − 4 = 2.
		If udtSetting.FNeckDepth > udtMeas.Cf / 2 Then
			dMax = System.Math.Round(udtMeas.Cf / 2)
		Else
			dMax = System.Math.Round(udtSetting.FNeckDepth - 4)
		End If

		' A notch over dMax becomes 1. When FNeckDepth is 4 or less, dMax is 0 or below, a
		' positive notch still becomes 1, and the loop from 1 below runs zero times.
		If udtSetting.NotchDepth > dMax Then udtSetting.NotchDepth = 1
		If Not modGlobalControls.cmbNotchDepth Is Nothing Then
			modGlobalControls.cmbNotchDepth.Properties.Items.Clear()

			Select Case udtGlobal.iUnits
				Case 0
					For d = 1 To dMax Step 0.25
						modGlobalControls.cmbNotchDepth.Properties.Items.Add(d)
					Next

					modGlobalControls.cmbNotchDepth.Text = udtSetting.NotchDepth.ToString

				Case 1
					For d = 2.3 To System.Math.Round(dMax * udtGlobal.dUnits, udtGlobal.RoundUnits) Step 0.6
						modGlobalControls.cmbNotchDepth.Properties.Items.Add(d)
					Next

					modGlobalControls.cmbNotchDepth.Text = System.Math.Round(udtSetting.NotchDepth * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
			End Select

		End If

	End Sub

	''' <summary>
	''' YokeSeam 5 allows depths from 2 up to Cf; other seams offer 2 to 5. FYokeDepth itself is
	''' never adjusted, only shown. The routine is skipped when cmbFYokeDepth is Nothing.
	''' </summary>
	Friend Sub ChangeFrontYokeDepth()
		Dim d As Double

		If Not modGlobalControls.cmbFYokeDepth Is Nothing Then
			modGlobalControls.cmbFYokeDepth.Properties.Items.Clear()
			Select Case udtStyle.YokeSeam
				Case 5
					Select Case udtGlobal.iUnits
						Case 0
							For d = 2 To System.Math.Round(udtMeas.Cf) Step 0.5
								modGlobalControls.cmbFYokeDepth.Properties.Items.Add(d)
							Next

							modGlobalControls.cmbFYokeDepth.Text = udtSetting.FYokeDepth.ToString

						Case 1
							For d = 2.3 To System.Math.Round(udtMeas.Cf * udtGlobal.dUnits) Step 1.3
								modGlobalControls.cmbFYokeDepth.Properties.Items.Add(d)
							Next

							modGlobalControls.cmbFYokeDepth.Text = System.Math.Round(udtSetting.FYokeDepth * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
					End Select

				Case Else
					Select Case udtGlobal.iUnits
						Case 0
							For d = 2 To 5 Step 0.5
								modGlobalControls.cmbFYokeDepth.Properties.Items.Add(d)
							Next

							modGlobalControls.cmbFYokeDepth.Text = udtSetting.FYokeDepth.ToString

						Case 1
							' This gives 5 to 12.8 in steps of 1.3, and these items are added
							' without Math.Round.
							For d = 5 To 13 Step 1.3
								modGlobalControls.cmbFYokeDepth.Properties.Items.Add(d)
							Next

							modGlobalControls.cmbFYokeDepth.Text = System.Math.Round(udtSetting.FYokeDepth * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
					End Select

			End Select

		End If

	End Sub

End Module
