''' <summary>
''' Sets up the form for the fitting ("sloper") garment styles, switching on the style name held in
''' udtStyleText.UStyle. ResetSloperStyles puts each style's numeric codes in udtStyle and its
''' display text in udtStyleText back to the style's starting values, and the two are kept as
''' matching pairs. EnableSloperControls sets which measurement controls can be edited for that
''' style. SetSloperWaistFitOptions picks the lower waistline from the chosen waist fit. The first
''' two methods send any exception to GeneralError along with their own name, so a failure is
''' reported rather than thrown to the caller.
''' </summary>
Module modSloperNavigation
	Friend Sub ResetSloperStyles()

		Try

			' A style name not listed here matches no case, so the stored style values stay as
			' they are.
			Select Case udtStyleText.UStyle
				'Sloper Styles
				Case "Fitting Bra"
					AllFormSettings.EnableWaistFit(False, 1)
					udtStyle.BraBackStyle = 1
					udtStyleText.BraBackStyle = "Scoop"
					udtStyle.SleeveStyle = 0
					udtStyleText.SleeveStyle = "No Sleeve"
					' The default cup shape must be stored before GetBraCupShapeText and the
					' button lookup below run. Both read udtStyle.BraCupShape, and a value outside
					' the button array's range throws, which lands in the Catch.
					udtStyle.BraCupShape = udtDefault.BraCupShape
					GetBraCupShapeText()
					BraCupShapeBtns(udtStyle.BraCupShape).Checked = True
				' Leotard and Top share one reset, so a change here affects both styles.
				Case "Fitting Leotard", "Fitting Top"
					AllFormSettings.EnableWaistFit(True, udtDefault.WaistFit)
					udtStyle.ULength = 0
					udtStyleText.ULength = "No Waistline"
					udtStyle.BClosure = 1
					udtStyleText.BClosure = "Back Zipper"
					' The codes belong to each field, so the same label can have different
					' numbers: "Back Zipper" is 1 for BClosure but 3 for LClosure.
					udtStyle.LClosure = 3
					udtStyleText.LClosure = "Back Zipper"
					udtStyle.FDarts = 0
					udtStyleText.FDarts = "No Styleline"
					udtStyle.BDarts = 0
					udtStyleText.BDarts = "No Darts"
					udtStyle.FNeckline = 1
					udtStyleText.FNeckline = "Jewel"
					udtStyle.BNeckline = 1
					udtStyleText.BNeckline = "Jewel"
					udtStyle.LStyle = 0
					udtStyleText.LStyle = "No Skirt"
					udtStyle.HemlineSweep = 1
					udtStyleText.HemlineSweep = "Straight"
					udtStyle.LeotardLegStyle = 1
					udtStyleText.LeotardLegStyle = "Hip Cut"
					udtStyle.HemShape = 1
					udtStyleText.HemShape = "Straight"
					udtStyle.ArmholeType = 1
					udtStyle.SleeveStyle = 2
					udtStyleText.SleeveStyle = "Set In"
					udtStyle.SleeveSeam = 1
					udtStyleText.SleeveSeam = "Tapered"
					udtStyle.SleeveHemShape = 1
					udtStyleText.SleeveHemShape = "Straight"
					' The finished length starts from the default short sheath length held in
					' udtDefault.
					udtSetting.FinLength = udtDefault.SheathShortLen
				Case "Fitting Pants"
					' Waist fit 3 is passed here and also stored in udtStyle.WaistFit below.
					' Casing (LWaist 1) then matches what SetSloperWaistFitOptions gives for any
					' fit other than 1.
					AllFormSettings.EnableWaistFit(True, 3)
					udtStyle.LStyle = 1
					udtStyleText.LStyle = "Classic"
					udtStyle.PantLegStyle = 1
					udtStyleText.PantLegStyle = "Slim Cut"
					udtStyle.WaistFit = 3
					udtStyleText.WaistFit = "Unfitted"
					udtStyle.LWaist = 1
					udtStyleText.LWaistline = "Casing"
					udtStyle.WildCut = False
					' The stored flag and the check box are both cleared so the form shows the
					' reset value.
					chkWildCut.Checked = False
					udtSetting.WaistbandWidth = 1.5
			End Select
		Catch ex As Exception

			Dim MethodName As String = System.Reflection.MethodInfo.GetCurrentMethod.Name
			GeneralError(MethodName, ex)
		End Try

	End Sub
	Friend Sub EnableSloperControls()

		'****************************************************************************
		'Enables Toggle Sloper Controls
		'****************************************************************************
		Try

			' These six controls start disabled for every style, and each case enables only the
			' ones it needs. For a style that matches no case they stay off, and every other
			' control keeps its current state.
			chkMastectomy.Enabled = False
			cmbCrotchWidth.Enabled = False
			cmbPantHemMove.Enabled = False
			cmbSideArmPoint.Enabled = False
			cmbSideWaistPoint.Enabled = False
			cmbSideHipPoint.Enabled = False
			Select Case udtStyleText.UStyle
				' For the bra, the only controls enabled here are the mastectomy box and dart
				' override. Neck, shoulder, ease and pant controls are all turned off.
				Case "Fitting Bra"
					AllFormSettings.EnableArmShape(False)
					AllFormSettings.EnableCrotchShape(False)
					AllFormSettings.EnableWaistFit(False, 1)
					EnableBraCupShape(True)

					chkMastectomy.Enabled = True
					cmbFNeckDepth.Enabled = False
					cmbBNeckDepth.Enabled = False
					cmbNeckWidth.Enabled = False
					cmbNeckPoint.Enabled = False
					cmbShoulderPoint.Enabled = False
					cmbShoulderLength.Enabled = False
					cmbShoulderHeight.Enabled = False
					cmbDartOverride.Enabled = True
					cmbArmhole.Enabled = False
					cmbChestEase.Enabled = False
					cmbWaistEase.Enabled = False
					cmbHipEase.Enabled = False
					cmbCrotchEase.Enabled = False
					chkWildCut.Enabled = False
					cmbHipDepth.Enabled = False
					cmbStretch.Enabled = False
					cmbSsMove.Enabled = False

					cmbPantHemMove.Enabled = False
					cmbPantHemMove.Enabled = False
					cmbCfDrop.Enabled = False
					cmbCbDrop.Enabled = False
					cmbSsDrop.Enabled = False
					cmbFCrotchExt.Enabled = False
					cmbBCrotchExt.Enabled = False
					cmbHipShape.Enabled = False
					cmbLowWaist.Enabled = False


				' Leotard differs from Top only in also enabling crotch width. Neither case sets
				' waist fit here, so that state comes from ResetSloperStyles.
				Case "Fitting Leotard"

					AllFormSettings.EnableArmShape(True)
					AllFormSettings.EnableCrotchShape(False)
					EnableBraCupShape(False)

					cmbCrotchWidth.Enabled = True
					cmbDartOverride.Enabled = False
					cmbStretch.Enabled = True
					cmbFNeckDepth.Enabled = True
					cmbBNeckDepth.Enabled = True
					cmbNeckWidth.Enabled = True
					cmbNeckPoint.Enabled = True
					cmbShoulderHeight.Enabled = True
					cmbShoulderLength.Enabled = True
					cmbShoulderPoint.Enabled = True
					cmbArmhole.Enabled = True
					cmbSideArmPoint.Enabled = True
					cmbSideWaistPoint.Enabled = True
					cmbSideHipPoint.Enabled = True
					cmbChestEase.Enabled = True
					cmbWaistEase.Enabled = True
					cmbHipEase.Enabled = True
					cmbCrotchEase.Enabled = False
					chkWildCut.Enabled = False
					cmbSsMove.Enabled = False

					cmbPantHemMove.Enabled = False
					cmbPantHemMove.Enabled = False
					cmbCfDrop.Enabled = False
					cmbCbDrop.Enabled = False
					cmbSsDrop.Enabled = False
					cmbFCrotchExt.Enabled = False
					cmbBCrotchExt.Enabled = False
					cmbHipShape.Enabled = False
					cmbLowWaist.Enabled = False
					cmbHipDepth.Enabled = False

				Case "Fitting Top"

					AllFormSettings.EnableArmShape(True)
					EnableBraCupShape(False)

					AllFormSettings.EnableCrotchShape(False)
					cmbFNeckDepth.Enabled = True
					cmbBNeckDepth.Enabled = True
					cmbNeckWidth.Enabled = True
					cmbNeckPoint.Enabled = True
					cmbShoulderLength.Enabled = True
					cmbShoulderHeight.Enabled = True
					cmbShoulderPoint.Enabled = True
					cmbSideArmPoint.Enabled = True
					cmbSideWaistPoint.Enabled = True
					cmbSideHipPoint.Enabled = True
					cmbArmhole.Enabled = True
					cmbDartOverride.Enabled = False
					cmbStretch.Enabled = True
					cmbChestEase.Enabled = True
					cmbWaistEase.Enabled = True
					cmbHipEase.Enabled = True
					cmbCrotchEase.Enabled = False
					chkWildCut.Enabled = False
					cmbSsMove.Enabled = False

					cmbPantHemMove.Enabled = False
					cmbPantHemMove.Enabled = False
					cmbCfDrop.Enabled = False
					cmbCbDrop.Enabled = False
					cmbSsDrop.Enabled = False
					cmbFCrotchExt.Enabled = False
					cmbBCrotchExt.Enabled = False
					cmbHipShape.Enabled = False

					cmbHipDepth.Enabled = False
					cmbLowWaist.Enabled = False


				Case "Fitting Pants"

					' Pants enable waist fit with 3, the same value ResetSloperStyles stores for
					' this style.
					AllFormSettings.EnableWaistFit(True, 3)
					AllFormSettings.EnableArmShape(False)
					AllFormSettings.EnableCrotchShape(True)
					EnableBraCupShape(False)
					cmbStretch.Enabled = True

					cmbCrotchWidth.Enabled = False
					cmbCrotchEase.Enabled = True
					chkWildCut.Enabled = True

					cmbSsMove.Enabled = True

					cmbPantHemMove.Enabled = True
					cmbPantHemMove.Enabled = True
					cmbCfDrop.Enabled = True
					cmbCbDrop.Enabled = True
					cmbSsDrop.Enabled = True
					cmbFCrotchExt.Enabled = True
					cmbBCrotchExt.Enabled = True
					cmbHipShape.Enabled = True
					cmbLowWaist.Enabled = True
					cmbHipDepth.Enabled = True
					cmbFNeckDepth.Enabled = False
					cmbBNeckDepth.Enabled = False
					cmbNeckWidth.Enabled = False
					cmbNeckPoint.Enabled = False
					cmbShoulderLength.Enabled = False
					cmbShoulderHeight.Enabled = False
					cmbShoulderPoint.Enabled = False

					cmbDartOverride.Enabled = False
					cmbArmhole.Enabled = False
					cmbChestEase.Enabled = False
					' Pants keep waist and hip ease but not chest ease, because the upper-body
					' measurements are disabled.
					cmbWaistEase.Enabled = True
					cmbHipEase.Enabled = True


			End Select
		Catch ex As Exception

			Dim MethodName As String = System.Reflection.MethodInfo.GetCurrentMethod.Name
			GeneralError(MethodName, ex)
		End Try

	End Sub
	''' <summary>
	''' This has no Try block, so any exception goes straight to the caller. Example: WaistFit 1
	''' gives LWaist 2 "Waistband", and WaistFit 3 gives LWaist 1 "Casing". Only pants and skirt are
	''' handled, and other styles are left unchanged.
	''' </summary>
	Friend Sub SetSloperWaistFitOptions()

		Select Case udtStyleText.UStyle
			Case "Fitting Pants", "Fitting Skirt"
				Select Case udtStyle.WaistFit
					Case 1
						udtStyle.LWaist = 2
						udtStyleText.LWaistline = "Waistband"
					Case Else
						udtStyle.LWaist = 1
						udtStyleText.LWaistline = "Casing"
				End Select
		End Select

	End Sub
End Module
