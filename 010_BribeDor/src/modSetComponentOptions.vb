Module modSetComponentOptions

    'Set component settings based on Peplum style
	'If previously set, disable option
	Friend Sub SetPeplumStyles()

		If gbSetBackClosure = False Then EnableBackClosuresByStyle()

		'Disable for all styles
		UClosureBtns(0).Enabled = False
		UClosureBtns(7).Enabled = False

		'Reset closure option if set and disabled
		With udtStyle
			' Clear a closure left on button 0 or 7, so the stored choice never names a disabled
			' button.
			Select Case .UClosure
				Case 0, 7
					ResetFrontClosureOption()
			End Select
		End With

		'Enable waistband option
		With udtStyle
			' Gathered, below, disables this button again even when a belt is set.
			If .BeltedFront = True Or .BeltedBack = True Then
				MidriffBtns(2).Enabled = True
			End If
		End With


		Select Case udtStyleText.PeplumStyle

			Case "Waistband"
				EnableHemTreatment(False)
				chkBeltBack.Enabled = False
				chkBeltFront.Enabled = False
				chkBeltBack.Checked = False
				chkBeltFront.Checked = False
				' The stored belt flags are cleared here as well as the check boxes.
				udtStyle.BeltedBack = False
				udtStyle.BeltedFront = False

			Case "Graduated", "Handkerchief"
				EnableBackClosures(False)
				EnableHemTreatment(False)
				chkBeltBack.Enabled = True
				chkBeltFront.Enabled = True

			Case "Pleated", "Flounce", "Petal", "Split"
				EnableHemTreatment(False)
				chkBeltBack.Enabled = True
				chkBeltFront.Enabled = True

			Case "Straight"
				' SetHemTreatmentOptions raises this flag while it runs, so the hemline treatment
				' is not re-derived in the middle of it.
				If gbSetHemTreatment = False Then EnableHemlineTreatmentByStyle()
				chkBeltBack.Enabled = True
				chkBeltFront.Enabled = True

			Case "Gathered"
				EnableHemTreatment(False)
				HemBtns(0).Enabled = True
				HemBtns(1).Enabled = True
				' Only treatments 0 and 1 survive a Gathered peplum; anything higher reverts to 0,
				' "None".
				If udtStyle.HemlineTreatment > 1 Then
					udtStyle.HemlineTreatment = 0
					udtStyleText.HemlineTreatment = "None"
					HemBtns(udtStyle.HemlineTreatment).Checked = True
				End If
				MidriffBtns(2).Enabled = False
				chkBeltBack.Enabled = True
				chkBeltFront.Enabled = True

		End Select

	End Sub

	'Enable waist style options
	Friend Sub SetWaistFitOptions()

		Select Case udtStyle.WaistFit

			Case 3
				'Disable Waist and Hip Ease options if waist is contoured
				cmbWaistEase.Enabled = False
				cmbHipEase.Enabled = False
				' Garment type 5 leaves the casing control untouched in both branches.
				If giGarmentType <> 5 Then chkCasing.Enabled = True
				If gbSetHemShape = False Then EnableHemShapeByStyle()

			Case Else
				'Enable Waist and Hip Ease options if waist is not contoured
				cmbWaistEase.Enabled = True
				cmbHipEase.Enabled = True
				If giGarmentType <> 5 Then
					chkCasing.Enabled = False
					chkCasing.Checked = False
					udtStyle.Casing = False
				End If
				'Disable Body Contoured option if waist style is not Contoured
				HemShapeBtns(5).Enabled = False
				' Falling back to HemShape 1 keeps the stored shape, its text and the checked
				' button in step, because the button index equals the stored value.
				If udtStyle.HemShape = 5 Then
					udtStyle.HemShape = 1
					udtStyleText.HemShape = "Straight"
					HemShapeBtns(udtStyle.HemShape).Checked = True
				End If

		End Select

	End Sub

	'Set style based on Hemline Treatment
	Friend Sub SetHemTreatmentOptions()

		Try

			gbSetHemTreatment = True

			'Disable ruffle width
			cmbRuffleWidth.Enabled = False

			Select Case udtStyleText.HemlineTreatment

				Case "None"
					EnableHemShapeByStyle()

				Case Else
					EnableHemShape(False)
					cmbRuffleWidth.Enabled = True

			End Select

			gbSetHemTreatment = False

		Catch eX As Exception
			Dim sMethodName As String = System.Reflection.MethodInfo.GetCurrentMethod.Name : GeneralError(sMethodName, eX)
		End Try

	End Sub

End Module
