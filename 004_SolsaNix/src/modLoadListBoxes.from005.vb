' Members of 005's modLoadListBoxes that the code compiled into 004 calls and no module compiled into 004
' holds: copied from 005_BriroRia/src/modLoadListBoxes.2.vb as they stand.
Partial Module modLoadListBoxes


	'*****************************************************************************************
	'Procedure : LoadInfantsSleeveListBox
	'Purpose   : RESTORES THE LIST OF BABY LEVEL SLEEVES THAT MAY APPLY.
	'Called By :     SIZESLOAD AND CMBFNECKLINE_ITEMSELECTED
	'Calls     :
	'*****************************************************************************************
	Friend Sub LoadInfantsSleeveListBox()
		' For infant sleeves, a halter or single-strap armhole allows only No Sleeve, Binding and
		' Set In, and every other armhole gets the longer list. Every item uses image index 5, as
		' in the adult sleeve list.
		Dim i As Integer = 5

		Try
				CType(lstSleeveStyles, ImageListBoxControl).Items.Clear()
				Select Case udtStyle.ArmholeType
					Case eArmholeTypes.Halter, eArmholeTypes.StrapsSingle
						lstSleeveStyles.Items.Add("No Sleeve", i)
						lstSleeveStyles.Items.Add("Binding", i)
						lstSleeveStyles.Items.Add("Set In", i)
					Case Else
				lstSleeveStyles.Items.Add("No Sleeve", i)
				lstSleeveStyles.Items.Add("Binding", i)
						lstSleeveStyles.Items.Add("Set In", i)
						lstSleeveStyles.Items.Add("Petal", i)
						lstSleeveStyles.Items.Add("Full Cap", i)
						lstSleeveStyles.Items.Add("Puff", i)
						lstSleeveStyles.Items.Add("Half Circle", i)
						lstSleeveStyles.Items.Add("Ruffle", i)
				End Select

			CType(lstSleeveStyles, BaseListBoxControl).SelectedItem = udtStyleText.SleeveStyle

		Catch ex As Exception
			Dim sProcName As String = MethodBase.GetCurrentMethod().Name
			GeneralError(sProcName, ex)

		End Try

	End Sub


	'*****************************************************************************************
	'Procedure : LoadInfantsSleeveCuffsListBox
	'Purpose   : RESTORES THE LIST OF BABY LEVEL SLEEVE CUFFS THAT MAY APPLY.
	'Called By : SIZESLOAD AND CMBFNECKLINE_ITEMSELECTED
	'Calls     :
	'*****************************************************************************************
	Friend Sub LoadInfantsSleeveCuffsListBox()
		' Infant cuffs are one fixed list that no garment, seam or sleeve setting changes, and no
		' item is selected here. iCount is the image index, 7, as in the adult cuff list.
		Dim iCount As Integer = 7
		Try

			CType(lstSleeveCuffStyles, ImageListBoxControl).Items.Clear()
			With lstSleeveCuffStyles
				.Items.Add("No Cuff", iCount)
				.Items.Add("Facing", iCount)
				.Items.Add("Binding", iCount)
				.Items.Add("Barrel", iCount)
				.Items.Add("Ruffle", iCount)
				.Items.Add("Flounce", iCount)
				.Items.Add("Handkerchief", iCount)
				.Items.Add("Ribbing", iCount)
				.Items.Add("Mittens", iCount)
			End With

		Catch ex As Exception
			Dim sProcName As String = MethodBase.GetCurrentMethod().Name
			GeneralError(sProcName, ex)

		End Try

	End Sub


	'*****************************************************************************************
	'Procedure : LoadToddlersSleeveListBox
	'Purpose   : RESTORES THE LIST OF TODDLER LEVEL SLEEVES THAT MAY APPLY.
	'Called By :     SIZESLOAD AND CMBFNECKLINE_ITEMSELECTED
	'Calls     :
	'*****************************************************************************************
	Friend Sub LoadToddlersSleeveListBox()
		' Toddler sleeves depend on the armhole type only, and every item uses image index 5.
		Dim i As Integer = 5

		Try

				CType(lstSleeveStyles, ImageListBoxControl).Items.Clear()
				Select Case udtStyle.ArmholeType
					Case eArmholeTypes.Halter, eArmholeTypes.StrapsSingle
						lstSleeveStyles.Items.Add("No Sleeve", i)
						lstSleeveStyles.Items.Add("Binding", i)
						lstSleeveStyles.Items.Add("Set In", i)
					Case eArmholeTypes.Strapless
						With lstSleeveStyles
							.Items.Clear()
							.Items.Add("No Sleeve", i)
							.Items.Add("Binding", i)
							.Items.Add("Oversized", i)
						End With

						' A strapless armhole keeps the stored sleeve only for Casual Shirt and
						' Straight Arm. Any other style is reset to None / "No Sleeve" with
						' gdCapDiff cleared, and this happens before the selection below so that
						' "No Sleeve" is shown.
						If udtStyleText.UStyle <> "Casual Shirt" And udtStyleText.UStyle <> "Straight Arm" Then
							udtStyle.SleeveStyle = eSleeveStyles.None
							udtStyleText.SleeveStyle = "No Sleeve"
							gdCapDiff = 0
						End If
					Case Else
				lstSleeveStyles.Items.Add("No Sleeve", i)
				lstSleeveStyles.Items.Add("Binding", i)
						lstSleeveStyles.Items.Add("Facing", i)
						lstSleeveStyles.Items.Add("Set In", i)
						lstSleeveStyles.Items.Add("Petal", i)
						lstSleeveStyles.Items.Add("Full Cap", i)
						lstSleeveStyles.Items.Add("Puff", i)
						lstSleeveStyles.Items.Add("Puffed Cap", i)
						lstSleeveStyles.Items.Add("Half Circle", i)
						lstSleeveStyles.Items.Add("Ruffle", i)
						lstSleeveStyles.Items.Add("Flared", i)

				End Select

			CType(lstSleeveStyles, BaseListBoxControl).SelectedItem = udtStyleText.SleeveStyle

		Catch ex As Exception
			Dim sProcName As String = MethodBase.GetCurrentMethod().Name
			GeneralError(sProcName, ex)

		End Try

	End Sub


	'*****************************************************************************************
	'Procedure : LoadToddlersSleeveCuffsListBox
	'Purpose   : RESTORES THE LIST OF TODDLER LEVEL SLEEVE CUFFS THAT MAY APPLY.
	'Called By : SIZESLOAD AND CMBFNECKLINE_ITEMSELECTED
	'Calls     :
	'*****************************************************************************************
	Friend Sub LoadToddlersSleeveCuffsListBox()
		' Toddler cuffs start from a fixed list. Casing is appended last, only for a disk seam
		' with a straight hem, whatever the sleeve style is.
		Dim iCount As Integer = 7
		Try

			CType(lstSleeveCuffStyles, ImageListBoxControl).Items.Clear()
			With lstSleeveCuffStyles
				.Items.Add("No Cuff", iCount)
				.Items.Add("Facing", iCount)
				.Items.Add("Binding", iCount)
				.Items.Add("Barrel", iCount)
				.Items.Add("Shirt", iCount)
				.Items.Add("Mock French", iCount)
				.Items.Add("Ruffle", iCount)
				.Items.Add("Flounce", iCount)
				.Items.Add("Handkerchief", iCount)
				.Items.Add("Ribbing", iCount)
				.Items.Add("Mittens", iCount)
			End With

			Select Case udtStyle.SleeveStyle
				Case eSleeveStyles.Palazzo
					If udtStyle.SleeveSeam = eSleeveSeam.DiskSeam And udtStyle.SleeveHemShape = eSleeveHemShape.Straight Then
						lstSleeveCuffStyles.Items.Add("Casing", iCount)
					End If
				Case Else
					If udtStyle.SleeveSeam = eSleeveSeam.DiskSeam And udtStyle.SleeveHemShape = eSleeveHemShape.Straight Then
						lstSleeveCuffStyles.Items.Add("Casing", iCount)
					End If
			End Select

		Catch ex As Exception
			Dim sProcName As String = MethodBase.GetCurrentMethod().Name
			GeneralError(sProcName, ex)

		End Try

	End Sub


	'*****************************************************************************************
	'Procedure : LoadDressSkirtsListBox
	'Purpose   : RESTORES THE LISTING OF SKIRT STYLES THAT CAN BE SELECTED AND LISTS
	'              ONLY THE ONES THAT ARE ALLOWED BASED ON OTHER PARAMETERS.
	'Called By : SIZESFINISHED, SIZESLOAD, CMBWAISTSTYLES_VALUECHANGED
	'Calls     : none
	'*****************************************************************************************
	Friend Sub LoadDressSkirtsListBox()
		' Skirt choices depend first on bodice length, then on waist fit or closure. Every item
		' uses image index 4, and no item is selected here.
		Dim i = 4

		Try

			CType(lstSkirtStyles, ImageListBoxControl).Items.Clear()
			Select Case udtStyle.ULength
				Case eULengths.Waist, eULengths.BelowWaist
					Select Case (udtStyle.WaistFit)
						Case eFitTypes.BodyFit
							With lstSkirtStyles
								.Items.Add("Classic", i)
								' A body-fit skirt offers Pleated only with at least one front
								' torso dart; when NumFTorsoDarts = 0 it is left out.
								If udtStyle.NumFTorsoDarts > 0 Then .Items.Add("Pleated", i)
								.Items.Add("Knife Pleats", i)
								.Items.Add("Gathered", i)
								.Items.Add("Gored", i)
								.Items.Add("Circle", i)
								.Items.Add("Yoked", i)
								.Items.Add("Handkerchief", i)
								.Items.Add("Tiered", i)
								.Items.Add("Eight Panel", i)
								.Items.Add("Draped", i)
								.Items.Add("Wrap", i)
							End With
						Case Else
							Select Case udtStyle.UClosure
								Case eUclosures.NoClosure, eUclosures.Sewn
									With lstSkirtStyles
										.Items.Add("Classic", i)
										.Items.Add("Pleated", i)
										.Items.Add("Box Pleats", i)
										.Items.Add("Knife Pleats", i)
										.Items.Add("Gathered", i)
										.Items.Add("Gored", i)
										.Items.Add("Circle", i)
										.Items.Add("Yoked", i)
										.Items.Add("Scarf Hem", i)
										.Items.Add("Handkerchief", i)
										.Items.Add("Tiered", i)
										.Items.Add("Flounced", i)
										.Items.Add("Chevron", i)
										.Items.Add("Asymmetrical", i)
										.Items.Add("Eight Panel", i)
										.Items.Add("Draped", i)
										.Items.Add("Wrap", i)
									End With
								' The Tiers closure drops Flounced, Asymmetrical, Draped and Wrap
								' from the no-closure list.
								Case eUclosures.Tiers
									With lstSkirtStyles
										.Items.Add("Classic", i)
										.Items.Add("Pleated", i)
										.Items.Add("Box Pleats", i)
										.Items.Add("Knife Pleats", i)
										.Items.Add("Gathered", i)
										.Items.Add("Gored", i)
										.Items.Add("Circle", i)
										.Items.Add("Yoked", i)
										.Items.Add("Scarf Hem", i)
										.Items.Add("Handkerchief", i)
										.Items.Add("Tiered", i)
										.Items.Add("Chevron", i)
										.Items.Add("Eight Panel", i)
									End With
								Case Else

									With lstSkirtStyles
										.Items.Add("Classic", i)
										.Items.Add("Pleated", i)
										.Items.Add("Box Pleats", i)
										.Items.Add("Gathered", i)
										.Items.Add("Gored", i)
										.Items.Add("Circle", i)
										.Items.Add("Yoked", i)
										.Items.Add("Scarf Hem", i)
										.Items.Add("Handkerchief", i)
									End With


							End Select
					End Select
				Case eULengths.Thigh
					Select Case udtStyle.UClosure
						Case eUclosures.NoClosure, eUclosures.Sewn
							With lstSkirtStyles
								.Items.Add("Classic", i)
								.Items.Add("Pleated", i)
								' At thigh length the fuller skirts need both waist styles left as
								' blocks (FWaistStyle = FBlock and BWaistStyle = BBlock). Changing
								' either waist style removes them.
								If udtStyle.FWaistStyle = FBlock And udtStyle.BWaistStyle = BBlock Then .Items.Add("Knife Pleats", i)
								.Items.Add("Gathered", i)
								.Items.Add("Gored", i)
								If udtStyle.FWaistStyle = FBlock And udtStyle.BWaistStyle = BBlock Then .Items.Add("Circle", i)
								.Items.Add("Yoked", i)
								.Items.Add("Scarf Hem", i)
								If udtStyle.FWaistStyle = FBlock And udtStyle.BWaistStyle = BBlock Then .Items.Add("Handkerchief", i)
								If udtStyle.FWaistStyle = FBlock And udtStyle.BWaistStyle = BBlock Then .Items.Add("Flounced", i)
								If udtStyle.FWaistStyle = FBlock And udtStyle.BWaistStyle = BBlock Then .Items.Add("Eight Panel", i)
								If udtStyle.FWaistStyle = FBlock And udtStyle.BWaistStyle = BBlock Then .Items.Add("Draped", i)
								.Items.Add("Wrap", i)
							End With
						Case eUclosures.Tiers
							With lstSkirtStyles
								.Items.Add("Classic", i)
								.Items.Add("Pleated", i)
								.Items.Add("Knife Pleats", i)
								.Items.Add("Gathered", i)
								.Items.Add("Gored", i)
								.Items.Add("Circle", i)
								.Items.Add("Yoked", i)
								.Items.Add("Scarf Hem", i)
								.Items.Add("Handkerchief", i)
								.Items.Add("Tiered", i)
								.Items.Add("Chevron", i)
								.Items.Add("Eight Panel", i)
							End With
						Case Else
							With lstSkirtStyles
								.Items.Add("Classic", i)
								.Items.Add("Pleated", i)
								.Items.Add("Gathered", i)
								.Items.Add("Gored", i)
								If udtStyle.FWaistStyle = FBlock And udtStyle.BWaistStyle = BBlock Then .Items.Add("Circle", i)
								.Items.Add("Yoked", i)
								.Items.Add("Scarf Hem", i)
								If udtStyle.FWaistStyle = FBlock And udtStyle.BWaistStyle = BBlock Then .Items.Add("Handkerchief", i)
							End With

					End Select
				Case eULengths.Knee
					With lstSkirtStyles
						.Items.Add("Classic", i)
						' Knee length applies the same block-waist rule to every skirt except
						' Classic, Gathered and Gored.
						If udtStyle.FWaistStyle = FBlock And udtStyle.BWaistStyle = BBlock Then .Items.Add("Knife Pleats", i)
						.Items.Add("Gathered", i)
						.Items.Add("Gored", i)
						If udtStyle.FWaistStyle = FBlock And udtStyle.BWaistStyle = BBlock Then .Items.Add("Circle", i)
						If udtStyle.FWaistStyle = FBlock And udtStyle.BWaistStyle = BBlock Then .Items.Add("Handkerchief", i)
						If udtStyle.FWaistStyle = FBlock And udtStyle.BWaistStyle = BBlock Then .Items.Add("Draped", i)
						If udtStyle.FWaistStyle = FBlock And udtStyle.BWaistStyle = BBlock Then .Items.Add("Wrap", i)

					End With

				Case Else

					Select Case udtStyleText.UStyle
						' At the remaining lengths, Wrap Dress offers only Classic and Gored.
						Case "Wrap Dress"
							With lstSkirtStyles
								.Items.Add("Classic", i)
								.Items.Add("Gored", i)
							End With
						Case Else
							With lstSkirtStyles
								.Items.Add("Classic", i)
								.Items.Add("Pleated", i)
								.Items.Add("Knife Pleats", i)
								.Items.Add("Gathered", i)
								.Items.Add("Gored", i)
								.Items.Add("Circle", i)
								.Items.Add("Yoked", i)
								.Items.Add("Scarf Hem", i)
								.Items.Add("Handkerchief", i)
								.Items.Add("Tiered", i)
								.Items.Add("Chevron", i)
								.Items.Add("Eight Panel", i)
							End With

					End Select

			End Select

		Catch ex As Exception
			Dim sProcName As String = MethodBase.GetCurrentMethod().Name
			GeneralError(sProcName, ex)

		End Try

	End Sub

End Module
