' modLoadListBoxes routines of modLoadListBoxes.2.vb that 004, 007, 013 also compile each (linked).
Imports DevExpress.XtraEditors
Imports System.Reflection

Partial Module modLoadListBoxes

	'*****************************************************************************************
	'Procedure : LoadInfantsSleeveListBox
	'Purpose   : RESTORES THE LIST OF BABY LEVEL SLEEVES THAT MAY APPLY.
	'Called By :     SIZESLOAD AND CMBFNECKLINE_ITEMSELECTED
	'Calls     :
	'*****************************************************************************************
	Friend Sub LoadInfantsSleeveListBox()
		' Rebuilds the sleeve and sleeve cuff lists for infant and toddler garments from the
		' current style state. Each routine clears its list before adding items, so repeated calls
		' replace the contents, and every item in a list gets the same second argument (5 for
		' sleeves, 7 for cuffs). The two sleeve routines reselect the stored sleeve style text
		' after rebuilding, while the cuff routines leave selection alone. The toddler sleeve
		' routine can also reset the stored sleeve style, so it changes state that later code
		' reads, not just the list.
		Dim i As Integer = 5

		Try
				CType(lstSleeveStyles, ImageListBoxControl).Items.Clear()
				' Halter and single-strap armholes get only 3 sleeve choices; every other armhole
				' type gets 8.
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

			' Clearing the list drops the selection, so the stored sleeve text is selected again
			' once the new items are in place.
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
		' The infant cuff list holds the same 9 items every time; iCount is only the second
		' argument to each Add.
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
		Dim i As Integer = 5

		Try

				CType(lstSleeveStyles, ImageListBoxControl).Items.Clear()
				' Toddler choices depend on the armhole: halter or single strap gives 3, strapless
				' gives its own 3 including Oversized, and every other type gives 11.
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

						' Strapless with any main style other than Casual Shirt or Straight Arm
						' forces the stored sleeve to none and zeroes gdCapDiff, so the reselect
						' below picks No Sleeve, which this list holds.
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

			' Runs after any strapless reset above, so the selection follows the updated text.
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
		Dim iCount As Integer = 7
		Try

			' The toddler cuff list starts with 11 fixed items; Casing may be appended last.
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

			' Both arms apply the same test, so Casing is added only when the sleeve has a disk
			' seam and a straight hem, whatever the sleeve style.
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

End Module
