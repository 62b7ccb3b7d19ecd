' Fills the sloper size combo boxes for the women, men and children figures from the shared
' measurement and setting records. Each of the three loaders runs the same sequence: it sets a
' zero facing width to 2, calls the ten sub-loaders in a fixed order, then builds the
' finished-length list and the inseam list. Both lists depend on udtGlobal.iUnits. Unit 0 lists
' whole numbers one apart, and unit 1 scales each bound by udtGlobal.dUnits and steps by 3. Any
' exception goes to GeneralError with the failing method's name.
Option Explicit On

Imports System.Math
Imports DrameTo.modLIBDeclarations
Imports DrameTo.modStructures

Module modComboBoxes

	''' <summary>
	''' Women's loader. Its length code matches the children's loader, and its loop counters are
	''' Double, so the list items are added as Double values.
	''' </summary>
	Friend Sub LoadWomenSloperComboBoxes()
		'load Women Sloper specific size comboboxes
		Try
			If udtSetting.FacingWidth = 0 Then udtSetting.FacingWidth = 2

			LoadSeamsCombo()

			LoadEaseComboBoxes()

			LoadNecklineComboBoxes()

			LoadShapeSettings()

			LoadDartComboBoxes()

			LoadShoulderComboBoxes()

			LoadUpperComboBoxes()

			LoadLowerComboBoxes()

			LoadCrotchComboBoxes()

			LoadStretchComboBoxes()
			'MODI 062224 BEGIN
			If Not cmbLength Is Nothing Then
				cmbLength.Properties.Items.Clear()
				Select Case udtGlobal.iUnits
					Case 0
						' The list runs from Cb plus a third of HipDepth up to Cb plus KneeDepth
						' less 4. For example, Cb 16, HipDepth 9 and KneeDepth 24 give 19 through
						' 36. CInt rounds halves to even, so a third that ends in .5 can round
						' either way.
						For ii As Double = CInt(CInt(udtMeas.Cb) + (udtSetting.HipDepth / 3)) To (CInt(udtMeas.Cb) + CInt(udtSetting.KneeDepth - 4))
							cmbLength.Properties.Items.Add(ii)
						Next ii
						' A finished length past the last item is pulled back to KneeDepth less 5,
						' one below the top of the list. With the numbers above, a FinLength of 22
						' (total 38) becomes 19 and is shown as 35.
						If (CInt(udtMeas.Cb) + udtSetting.FinLength > (CInt(udtMeas.Cb) + CInt(udtSetting.KneeDepth - 4))) Then
							udtSetting.FinLength = CInt(udtSetting.KneeDepth - 5)
						End If
						' The box shows Cb plus FinLength, so the stored setting stays relative to
						' Cb while the user sees the total.
						cmbLength.Text = (CInt(udtMeas.Cb + udtSetting.FinLength)).ToString
					Case 1

						' Bounds are scaled before rounding and stepped by 3, so the last item can
						' fall short of the upper bound. A range of 48 to 90 lists 48, 51 and so
						' on up to 90, but 48 to 89 stops at 87.
						For ii As Double = CInt((udtMeas.Cb + (udtSetting.HipDepth / 3)) * udtGlobal.dUnits) To CInt((udtMeas.Cb + (udtSetting.KneeDepth - 4)) * udtGlobal.dUnits) Step 3
							cmbLength.Properties.Items.Add(ii)
						Next ii
						' The clamp compares totals before scaling, and the box then shows the
						' total scaled by dUnits and rounded.
						If (CInt(udtMeas.Cb + udtSetting.FinLength) > CInt(udtMeas.Cb + (udtSetting.KneeDepth - 4))) Then
							udtSetting.FinLength = CInt(udtSetting.KneeDepth - 5)
						End If
						cmbLength.Text = (CInt((udtMeas.Cb + udtSetting.FinLength) * udtGlobal.dUnits).ToString)
				End Select
			End If
			If Not cmbInseamLength Is Nothing Then
				cmbInseamLength.Properties.Items.Clear()
				Select Case udtGlobal.iUnits
					Case 0
						' Inseam choices run from four below giInseam to four above it.
						' PantsFinLength is shown as it stands and is not compared against this
						' range.
						For ii As Double = (giInseam - 4) To (giInseam + 4)
							cmbInseamLength.Properties.Items.Add(ii)
						Next ii
						cmbInseamLength.Text = (udtSetting.PantsFinLength.ToString)
					Case 1
						' This is the same span scaled by dUnits in steps of 3, and the shown
						' value is PantsFinLength scaled and rounded.
						For ii As Double = CInt((giInseam - 4) * udtGlobal.dUnits) To CInt((giInseam + 4) * udtGlobal.dUnits) Step 3
							cmbInseamLength.Properties.Items.Add(ii)
						Next ii
						cmbInseamLength.Text = (CInt(udtSetting.PantsFinLength * udtGlobal.dUnits).ToString)
				End Select
			End If
			'MODI 062224 END
		Catch ex As Exception
			' The method's own name is passed so the error report shows which loader failed.
			Dim ProcName As String = Reflection.MethodBase.GetCurrentMethod().Name
			GeneralError(ProcName, ex)
		End Try
	End Sub
	''' <summary>
	''' Men's loader. It follows the same sequence, but the length bounds are kept in Integer
	''' variables and the loop counters are Integer, so the items are added as Integer values.
	''' </summary>
	Friend Sub LoadMenSloperComboBoxes()
		'load Men Sloper specific size comboboxes
		Try
			If udtSetting.FacingWidth = 0 Then udtSetting.FacingWidth = 2

			LoadSeamsCombo()

			LoadEaseComboBoxes()

			LoadNecklineComboBoxes()

			LoadShapeSettings()

			LoadDartComboBoxes()

			LoadShoulderComboBoxes()

			LoadUpperComboBoxes()

			LoadLowerComboBoxes()

			LoadCrotchComboBoxes()

			LoadStretchComboBoxes()

			Dim iStartLen As Integer
			Dim iEndLen As Integer
			'MODI 062224 BEGIN
			If Not cmbLength Is Nothing Then
				cmbLength.Properties.Items.Clear()
				Select Case udtGlobal.iUnits
					Case 0
						' The sum is rounded once: Cb 15.6 becomes 16, adding a HipDepth third of
						' 3.2 gives 19.2, and iStartLen stores 19.
						iStartLen = CInt(CInt(udtMeas.Cb) + (udtSetting.HipDepth / 3))
						iEndLen = CInt(udtMeas.Cb) + CInt(udtSetting.KneeDepth - 4)
						For ii As Integer = iStartLen To iEndLen
							cmbLength.Properties.Items.Add(ii)
						Next ii
						If (CInt(udtMeas.Cb) + udtSetting.FinLength > (CInt(udtMeas.Cb) + CInt(udtSetting.KneeDepth - 4))) Then
							udtSetting.FinLength = CInt(udtSetting.KneeDepth - 5)
						End If
						cmbLength.Text = (CInt(udtMeas.Cb + udtSetting.FinLength)).ToString
					Case 1
						' In unit 1 both bounds start from the unrounded Cb before scaling,
						' whereas unit 0 rounds Cb first.
						iStartLen = CInt((udtMeas.Cb + (udtSetting.HipDepth / 3)) * udtGlobal.dUnits)
						iEndLen = CInt((udtMeas.Cb + (udtSetting.KneeDepth - 4)) * udtGlobal.dUnits)
						For ii As Integer = iStartLen To iEndLen Step 3
							cmbLength.Properties.Items.Add(ii)
						Next ii
						If (CInt(udtMeas.Cb + udtSetting.FinLength) > CInt(udtMeas.Cb + (udtSetting.KneeDepth - 4))) Then
							udtSetting.FinLength = CInt(udtSetting.KneeDepth - 5)
						End If
						cmbLength.Text = (CInt((udtMeas.Cb + udtSetting.FinLength) * udtGlobal.dUnits).ToString)
				End Select
			End If

			If Not cmbInseamLength Is Nothing Then
				cmbInseamLength.Properties.Items.Clear()
				Select Case udtGlobal.iUnits
					Case 0
						' Nine whole-number choices are listed, for example 26 through 34 when
						' giInseam is 30.
						For ii As Integer = (giInseam - 4) To (giInseam + 4)
							cmbInseamLength.Properties.Items.Add(ii)
						Next ii
						cmbInseamLength.Text = (udtSetting.PantsFinLength.ToString)
					Case 1
						For ii As Integer = CInt((giInseam - 4) * udtGlobal.dUnits) To CInt((giInseam + 4) * udtGlobal.dUnits) Step 3
							cmbInseamLength.Properties.Items.Add(ii)
						Next ii
						cmbInseamLength.Text = (CInt(udtSetting.PantsFinLength * udtGlobal.dUnits).ToString)  'MODI 062224
				End Select
			End If
			'MODI 062224 END
		Catch ex As Exception
			Dim ProcName As String = Reflection.MethodBase.GetCurrentMethod().Name
			GeneralError(ProcName, ex)
		End Try
	End Sub
	''' <summary>
	''' Children's loader. Each step matches the women's loader.
	''' </summary>
	Friend Sub LoadChildrenSloperComboBoxes()
		'load Children Sloper specific size comboboxes
		Try
			If udtSetting.FacingWidth = 0 Then udtSetting.FacingWidth = 2

			LoadSeamsCombo()

			LoadEaseComboBoxes()

			LoadNecklineComboBoxes()

			LoadShapeSettings()

			LoadDartComboBoxes()

			LoadShoulderComboBoxes()

			LoadUpperComboBoxes()

			LoadLowerComboBoxes()

			LoadCrotchComboBoxes()

			LoadStretchComboBoxes()
			'MODI 062224 BEGIN
			If Not cmbLength Is Nothing Then
				cmbLength.Properties.Items.Clear()
				Select Case udtGlobal.iUnits
					Case 0
						For ii As Double = CInt(CInt(udtMeas.Cb) + (udtSetting.HipDepth / 3)) To (CInt(udtMeas.Cb) + CInt(udtSetting.KneeDepth - 4))
							cmbLength.Properties.Items.Add(ii)
						Next ii
						If (CInt(udtMeas.Cb) + udtSetting.FinLength > (CInt(udtMeas.Cb) + CInt(udtSetting.KneeDepth - 4))) Then
							udtSetting.FinLength = CInt(udtSetting.KneeDepth - 5)
						End If
						cmbLength.Text = (CInt(udtMeas.Cb + udtSetting.FinLength)).ToString
					Case 1

						For ii As Double = CInt((udtMeas.Cb + (udtSetting.HipDepth / 3)) * udtGlobal.dUnits) To CInt((udtMeas.Cb + (udtSetting.KneeDepth - 4)) * udtGlobal.dUnits) Step 3
							cmbLength.Properties.Items.Add(ii)
						Next ii
						If (CInt(udtMeas.Cb + udtSetting.FinLength) > CInt(udtMeas.Cb + (udtSetting.KneeDepth - 4))) Then
							udtSetting.FinLength = CInt(udtSetting.KneeDepth - 5)
						End If
						cmbLength.Text = (CInt((udtMeas.Cb + udtSetting.FinLength) * udtGlobal.dUnits).ToString)
				End Select
			End If

			If Not cmbInseamLength Is Nothing Then
				cmbInseamLength.Properties.Items.Clear()
				Select Case udtGlobal.iUnits
					Case 0
						For ii As Double = (giInseam - 4) To (giInseam + 4)
							cmbInseamLength.Properties.Items.Add(ii)
						Next ii
						cmbInseamLength.Text = (udtSetting.PantsFinLength.ToString)
					Case 1
						For ii As Double = CInt((giInseam - 4) * udtGlobal.dUnits) To CInt((giInseam + 4) * udtGlobal.dUnits) Step 3
							cmbInseamLength.Properties.Items.Add(ii)
						Next ii
						cmbInseamLength.Text = (CInt(udtSetting.PantsFinLength * udtGlobal.dUnits).ToString)
				End Select
			End If
			'MODI 062224 END
		Catch ex As Exception
			Dim ProcName As String = Reflection.MethodBase.GetCurrentMethod().Name
			GeneralError(ProcName, ex)
		End Try
	End Sub

End Module
