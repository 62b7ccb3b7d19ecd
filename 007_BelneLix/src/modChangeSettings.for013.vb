' modChangeSettings routines of modChangeSettings.vb that 013 also compile (linked).

Partial Module modChangeSettings

	''' <summary>
	''' Refills cmbLength for the sheath length chosen by iLength and sets FinLength, which the list
	''' shows as Cb plus FinLength. With iUnits 0 the list holds whole values; with iUnits 1 both
	''' ends are multiplied by dUnits and the list steps by 3. gbLengthChanged ends False for case 1
	''' and the default case, and True for cases 2 to 4.
	''' </summary>
	Friend Sub ChangeFinishedSheathLength(ByVal iLength As Integer)
		Try
			Dim l As Integer

			modGlobalControls.cmbLength.Properties.Items.Clear()
			Select Case iLength
				Case 1
					' Case 1 caps the length above the knee. With Cb 16 and KneeDepth 22, a
					' FinLength of 20 gives 36, which is more than 34, so FinLength becomes 17. A
					' new style or a zero length then starts at the rounded HipDepth instead.
					If CInt(udtMeas.Cb + udtSetting.FinLength) > CInt(udtMeas.Cb + (udtSetting.KneeDepth - 4)) Then udtSetting.FinLength = udtSetting.KneeDepth - 5
					If gbLoadStyle = 0 Or udtSetting.FinLength = 0 Then udtSetting.FinLength = System.Math.Round((udtSetting.HipDepth))
					Select Case udtGlobal.iUnits
						Case 0
							' The choices run from Cb plus a third of HipDepth to Cb plus
							' KneeDepth less 4; for example, Cb 16, HipDepth 9 and KneeDepth 22
							' give 19 to 34.
							For l = System.Math.Round(udtMeas.Cb + udtSetting.HipDepth / 3) To System.Math.Round(udtMeas.Cb) + System.Math.Round(udtSetting.KneeDepth - 4)
								modGlobalControls.cmbLength.Properties.Items.Add(l)
							Next
							modGlobalControls.cmbLength.Text = System.Math.Round(udtMeas.Cb + udtSetting.FinLength).ToString
						Case 1
							For l = (System.Math.Round((udtMeas.Cb + udtSetting.HipDepth / 3) * udtGlobal.dUnits)) To System.Math.Round((udtMeas.Cb + (udtSetting.KneeDepth - 4)) * udtGlobal.dUnits) Step 3
								modGlobalControls.cmbLength.Properties.Items.Add(l)
							Next

							modGlobalControls.cmbLength.Text = System.Math.Round((udtMeas.Cb + udtSetting.FinLength) * udtGlobal.dUnits).ToString
					End Select

					gbLengthChanged = False
				Case 2
					' Case 2 offers only Cb to Cb plus 4 and zeroes FinLength for a new style.
					If gbLoadStyle = 0 Then udtSetting.FinLength = 0
					Select Case udtGlobal.iUnits
						Case 0
							For l = System.Math.Round(udtMeas.Cb) To System.Math.Round(udtMeas.Cb + 4)
								modGlobalControls.cmbLength.Properties.Items.Add(l)
							Next
						Case 1
							For l = System.Math.Round(udtMeas.Cb * udtGlobal.dUnits) To System.Math.Round((udtMeas.Cb + 4) * udtGlobal.dUnits) Step 3
								modGlobalControls.cmbLength.Properties.Items.Add(l)
							Next

							modGlobalControls.cmbLength.Text = System.Math.Round((udtMeas.Cb + udtSetting.FinLength) * udtGlobal.dUnits).ToString
					End Select

					gbLengthChanged = True
				Case 3
					modGlobalControls.cmbLength.Properties.Items.Clear()
					' Case 3 always fixes FinLength at 2, whether or not a style is being loaded.
					udtSetting.FinLength = 2
					Select Case udtGlobal.iUnits
						Case 0
							For l = System.Math.Round(udtMeas.Cb + 2) To System.Math.Round(udtMeas.Cb + 6)
								modGlobalControls.cmbLength.Properties.Items.Add(l)
							Next
						Case 1
							For l = System.Math.Round((udtMeas.Cb + 2) * udtGlobal.dUnits) To System.Math.Round((udtMeas.Cb + 6) * udtGlobal.dUnits) Step 3
								modGlobalControls.cmbLength.Properties.Items.Add(l)
							Next

							modGlobalControls.cmbLength.Text = System.Math.Round((udtMeas.Cb + udtSetting.FinLength) * udtGlobal.dUnits).ToString
					End Select

					gbLengthChanged = True
				Case 4
					' Case 4 reads HipDepth from udtDefault, not udtSetting, for both the length
					' and the list range.
					udtSetting.FinLength = udtDefault.HipDepth / 2
					Select Case udtGlobal.iUnits
						Case 0
							For l = System.Math.Round(udtMeas.Cb + udtDefault.HipDepth / 2) To System.Math.Round(udtMeas.Cb + (udtDefault.HipDepth + 3))
								modGlobalControls.cmbLength.Properties.Items.Add(l)
							Next
						Case 1
							For l = System.Math.Round((udtMeas.Cb + udtDefault.HipDepth / 2) * udtGlobal.dUnits) To System.Math.Round((udtMeas.Cb + (udtDefault.HipDepth + 3)) * udtGlobal.dUnits) Step 3
								modGlobalControls.cmbLength.Properties.Items.Add(l)
							Next

							modGlobalControls.cmbLength.Text = System.Math.Round((udtMeas.Cb + udtSetting.FinLength) * udtGlobal.dUnits).ToString
					End Select

					gbLengthChanged = True
				Case Else
					' The default case starts a new or zero length at the rounded KneeDepth and
					' lists choices up to Cb plus gdSideseam plus 4.
					If gbLoadStyle = 0 Or udtSetting.FinLength = 0 Then udtSetting.FinLength = System.Math.Round(udtSetting.KneeDepth)
					Select Case udtGlobal.iUnits
						Case 0
							For l = System.Math.Round(udtMeas.Cb) + System.Math.Round(udtSetting.HipDepth / 2) To System.Math.Round(udtMeas.Cb + gdSideseam + 4)
								modGlobalControls.cmbLength.Properties.Items.Add(l)
							Next
						Case 1
							For l = System.Math.Round((udtMeas.Cb + udtSetting.HipDepth / 2) * udtGlobal.dUnits) To System.Math.Round((udtMeas.Cb + (gdSideseam + 4)) * udtGlobal.dUnits) Step 3
								modGlobalControls.cmbLength.Properties.Items.Add(l)
							Next

							modGlobalControls.cmbLength.Text = System.Math.Round((udtMeas.Cb + udtSetting.FinLength) * udtGlobal.dUnits).ToString
					End Select

					gbLengthChanged = False
			End Select
		Catch ex As System.Exception
			Dim strProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name

			GeneralError(strProcName, ex)
		End Try

	End Sub

End Module
