' modLoadListBoxes routines of modLoadListBoxes.2.vb that 004 also compile (linked).
Imports DevExpress.XtraEditors
Imports System.Reflection

Partial Module modLoadListBoxes

	'*****************************************************************************************
	'Procedure : LoadDressSkirtsListBox
	'Purpose   : RESTORES THE LISTING OF SKIRT STYLES THAT CAN BE SELECTED AND LISTS
	'              ONLY THE ONES THAT ARE ALLOWED BASED ON OTHER PARAMETERS.
	'Called By : SIZESFINISHED, SIZESLOAD, CMBWAISTSTYLES_VALUECHANGED
	'Calls     : none
	'*****************************************************************************************
	Friend Sub LoadDressSkirtsListBox()
		' Rebuilds the skirt style list from scratch, offering only the styles allowed by the
		' current upper-body length, waist fit, closure, front and back waist styles and main
		' style text. The list is cleared first, so each call replaces the previous contents
		' instead of adding to them. Every item is added with the same value of i as its second
		' argument. No selection is made here. If anything throws, the list stays as far as it got
		' and the error is reported with this routine's name.
		Dim i = 4

		Try

			CType(lstSkirtStyles, ImageListBoxControl).Items.Clear()
			' The upper length picks the branch; lengths not named in a Case fall to the final
			' Case Else, which depends on the main style text instead.
			Select Case udtStyle.ULength
				Case eULengths.Waist, eULengths.BelowWaist
					Select Case (udtStyle.WaistFit)
						' Pleated is added only when NumFTorsoDarts is above 0, so body fit lists
						' 12 styles with front torso darts and 11 without.
						Case eFitTypes.BodyFit
							With lstSkirtStyles
								.Items.Add("Classic", i)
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
							' For any other waist fit the closure decides: no closure or sewn
							' gives 17 styles, Tiers gives 13, and any other closure gives 9.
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
				' At thigh length several styles need FWaistStyle equal to FBlock and BWaistStyle
				' equal to BBlock; And evaluates both sides every time, and if either differs
				' those items are left out.
				Case eULengths.Thigh
					Select Case udtStyle.UClosure
						' With both waist styles block this branch lists 13 styles; otherwise only
						' the 7 unconditional ones remain.
						Case eUclosures.NoClosure, eUclosures.Sewn
							With lstSkirtStyles
								.Items.Add("Classic", i)
								.Items.Add("Pleated", i)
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
						' A Tiers closure ignores the waist styles and always lists 12.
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
						' Other closures list 7 styles when both waist styles are block, else 5.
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
				' Knee length ignores the closure: 8 styles when both waist styles are block,
				' otherwise only Classic, Gathered and Gored.
				Case eULengths.Knee
					With lstSkirtStyles
						.Items.Add("Classic", i)
						If udtStyle.FWaistStyle = FBlock And udtStyle.BWaistStyle = BBlock Then .Items.Add("Knife Pleats", i)
						.Items.Add("Gathered", i)
						.Items.Add("Gored", i)
						If udtStyle.FWaistStyle = FBlock And udtStyle.BWaistStyle = BBlock Then .Items.Add("Circle", i)
						If udtStyle.FWaistStyle = FBlock And udtStyle.BWaistStyle = BBlock Then .Items.Add("Handkerchief", i)
						If udtStyle.FWaistStyle = FBlock And udtStyle.BWaistStyle = BBlock Then .Items.Add("Draped", i)
						If udtStyle.FWaistStyle = FBlock And udtStyle.BWaistStyle = BBlock Then .Items.Add("Wrap", i)

					End With

				' Any other upper length is decided by the main style text, so a Wrap Dress gets
				' only Classic and Gored.
				Case Else

					Select Case udtStyleText.UStyle
						Case "Wrap Dress"
							With lstSkirtStyles
								.Items.Add("Classic", i)
								.Items.Add("Gored", i)
							End With
						' Every other main style at these lengths gets the same 12 styles,
						' regardless of closure or waist styles.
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
