Partial Module modSleeves
	'********************************************************************************************
	'Description:  This procedure draws a one piece sleeve.
	'
	'Assumptions:  The drawing has already been set up.  All external variables are already defined.
	'
	'Parameters:   None
	'
	'Returns:      None
	'
	'**** PLEASE UPDATE THE VERSION NUMBER AND DATE ANYTIME THIS ROUTINE IS CHANGED AND SAVED.  ****
	'********************************************************************************************
	Friend Sub FlangeSleeve()
		Try
			gbShirtSleeve = False			'Turn off shirt sleeve caps

			FCapline = gdFArmLength + 0.15 + udtSetting.SleeveCapEase
			BCapline = gdBArmLength + 0.15 + udtSetting.SleeveCapEase

			CapHeight = 0.7 - gdCapIncrement

			' For example, front and back armholes of 9 and 9.5 with an ease of 0.5 and no
			' increment give caplines of 9.65 and 10.15, and Cap = 9.9 * 0.7 + 0.5 = 7.43.
			Cap = (BCapline + FCapline) / 2 * CapHeight + udtSetting.SleeveCapEase

			'Bicep & Elbow Measurements
			BBicep = Math.Sqrt(BCapline ^ 2 - Cap ^ 2)            'Calculate the back bicep
			FBicep = Math.Sqrt(FCapline ^ 2 - Cap ^ 2)            'Calculate the front bicep
			Bicep = BBicep + FBicep								  'Calculate the full bicep

			' The elbow is kept just under whichever is smaller, the measured bicep or the drafted
			' bicep.
			If Bicep > udtMeas.Bicep Then
				Elbow = udtMeas.Bicep - 0.125			'Elbow
			Else
				Elbow = Bicep - 0.25					'Elbow
			End If

			FElbow = Elbow / 2							'Calculate be front elbow point
			BElbow = Elbow / 2							'Calculate the back elbow point

			'Length and Location Measurements
			SlvLength = Cap + udtSetting.SleeveLength + udtSetting.ShoulderHeight			'Total Sleeve Length
			UArmLength = SlvLength - Cap													'Length of the upper arm
			' The back lies at negative X and the front at positive X, with X = 0 at the cap top.
			' This is half the difference, for example (6.16 - 6.92) / 2 = -0.38.
			CenterBicep = -(BBicep - (Bicep / 2))			'Center of the bicep
			ShldElbow = UArmLength / 2 + 1				'Shoulder to Elbow

			dHalfWrist = udtSetting.SleeveHemCir / 4

			'Calculate the back Cap Points
			dpP0.X = -(BBicep - (BBicep / 8))				'Start of back 1st cap line
			dpP0.Y = UArmLength
			dpP1.X = -(Bicep / 8)					'End of back 1st cap line
			dpP1.Y = SlvLength
			Distance = BBicep / 8
			Locate(dpP0, dpP1, Distance, Cap1)
			' Shifts the point 4 outward to line up with BUArmPt, which sits 4 beyond the back
			' bicep. Those 4 units are the flange.
			Cap1.X = Cap1.X - 4

			PtA.X = -(BBicep - (BBicep / 2))		'ARMHOLE Top
			PtA.Y = UArmLength
			PtB.X = -(Elbow / 4)			'CAP Elbow
			PtB.Y = ShldElbow
			PtC.X = -(Bicep / 8)	'CHEST CURVE
			PtC.Y = SlvLength
			PtD.X = -(BBicep - (BBicep / 8))		'ARMHOLE Underarm
			PtD.Y = UArmLength
			FindInt(PtA, PtB, PtC, PtD, Cap2)
			Locate(Cap2, PtA, -0.25, Cap2)			'End of back 2nd Cap line
			Cap2.X = Cap2.X - 4

			dpP0.X = -(Bicep / 8)					'Start of back 3rd Cap line
			dpP0.Y = SlvLength
			dpP1.X = -(BBicep - (BBicep / 8))		'End of back 3rd Cap line
			dpP1.Y = UArmLength
			Distance = Bicep / 8
			Locate(dpP0, dpP1, Distance, Cap3)

			'Calculate the front Cap Points
			dpP0.X = FBicep / 2 + FBicep / 4				'Start of front 1st cap line
			dpP0.Y = UArmLength
			dpP1.X = Bicep / 8					'End of front 1st cap line
			dpP1.Y = SlvLength
			Distance = FBicep / 4
			Locate(dpP0, dpP1, Distance, Cap4)
			Cap4.X = Cap4.X + 4

			dpP0.X = Bicep / 8						'Start of front 2nd cap line
			dpP0.Y = SlvLength
			dpP1.X = FBicep / 2 + FBicep / 4				'End of front 2nd cap line
			dpP1.Y = UArmLength
			Distance = Bicep / 8
			Locate(dpP0, dpP1, Distance, Cap5)

			'Calculate the location of the points forming the sleeve
			BUArmPt.X = -BBicep - 4		'Back upper arm point
			BUArmPt.Y = UArmLength
			FUarmPt.X = FBicep + 4					'Front upper arm point
			FUarmPt.Y = UArmLength

			'Identical to the upper arm X
			BWristPt.X = BUArmPt.X
			BWristPt.Y = 0
			FWristPt.X = FUarmPt.X
			FWristPt.Y = 0

			'Sleeve body
			gActiveCAD.SetLayer(-1, 119)
			gActiveCAD.SetColor(-1, colSleeve)

			'Cap line
			dpP1.X = BUArmPt.X + 0.25
			dpP1.Y = BUArmPt.Y
			AddArcBP(BUArmPt, dpP1, Cap1)					'Back cap arc
			BCap1 = LENGTHOFARC(BUArmPt, dpP1, Cap1)
			' P0 is Cap3 pushed 4 to the back. The gap between Cap3 and P0 is the flange opening.
			P0.X = Cap3.X - 4								'Start of back 2nd cap line
			P0.Y = Cap3.Y
			AddLineBP(Cap1, P0)
			BCap2 = LINELENGTH(Cap1, P0)

			' The mark is measured along the line from Cap1. The arc length already used is
			' subtracted so that the mark sits gdBArmBot along the cap from the underarm.
			Locate(Cap1, P0, (gdBArmBot - BCap1), dpP0)					'Back quarter mark
			FilledCircleMarking(dpP0)

			dpP0.X = 0
			dpP0.Y = SlvLength
			dpP1.X = -0.25
			dpP1.Y = SlvLength
			AddArcBP(dpP0, dpP1, Cap3)								'Back cap arc
			BCap3 = LENGTHOFARC(dpP0, dpP1, Cap3)
			gdBCapLength = BCap1 + BCap2 + BCap3						'Distance from top of deck to top of cap

			' Closes the flange gap with a box as tall as the back top arc, BCap3.
			dpP0.X = Cap3.X				'Drop vertical line to sleeve bottom
			dpP0.Y = Cap3.Y + BCap3
			AddLineBP(Cap3, dpP0)
			dpP1.X = P0.X
			dpP1.Y = P0.Y + BCap3
			AddLineBP(P0, dpP1)
			AddLineBP(dpP0, dpP1)
			dpP0.X = P0.X
			dpP0.Y = BWristPt.Y
			DrawMarkings(P0, dpP0)
			dpP0.X = Cap3.X
			dpP0.Y = FWristPt.Y
			DrawMarkings(Cap3, dpP0)

			dpP0.X = 0
			dpP0.Y = SlvLength
			dpP1.X = 0.25
			dpP1.Y = SlvLength
			AddArcBP(dpP0, dpP1, Cap5)							'Front Cap arc
			FCap1 = LENGTHOFARC(dpP0, dpP1, Cap5)
			P1.X = Cap5.X + 4									'Start of front 2nd Cap line
			P1.Y = Cap5.Y

			AddLineBP(Cap4, P1)
			FCap2 = LINELENGTH(Cap4, P1)
			dpP1.X = FUarmPt.X - 0.25
			dpP1.Y = FUarmPt.Y
			AddArcBP(Cap4, dpP1, FUarmPt)						'Front Cap arc
			FCap3 = LENGTHOFARC(Cap4, dpP1, FUarmPt)
			gdFCapLength = FCap1 + FCap2 + FCap3				'Distance from front of deck to top of cap

			' Front box, as tall as the front top arc FCap1.
			dpP0.X = Cap5.X				'Drop vertical line to sleeve bottom
			dpP0.Y = Cap5.Y + FCap1
			AddLineBP(Cap5, dpP0)
			dpP1.X = P1.X
			dpP1.Y = P1.Y + FCap1
			AddLineBP(P1, dpP1)
			AddLineBP(dpP0, dpP1)

			dpP0.X = P1.X
			dpP0.Y = BWristPt.Y
			DrawMarkings(P1, dpP0)
			dpP0.X = Cap5.X
			dpP0.Y = FWristPt.Y
			DrawMarkings(Cap5, dpP0)

			' Front mark, offset by the front underarm arc length FCap3 in the same way.
			Locate(Cap4, P1, (gdFArmBot - FCap3), dpP1)					'Front quarter mark
			FilledRectangleMarking(dpP1)

			AddLineBP(BUArmPt, BWristPt)
			AddLineBP(FUArmPt, FWristPt)
			' A cuff value of 0 draws a hem, plus a hem allowance when seams are on. A value of 7
			' draws a hem and a rolled cuff. Any other value closes the wrist with a plain line.
			If udtStyle.SleeveCuff = 0 Then
				'Sleeve Hem
				DrawHemline(BWristPt, FWristPt)
				If udtSetting.SeamAll > 0 Then Call AddSleeveHem(FWristPt, BWristPt, udtSetting.SleeveHemWidth)
			ElseIf udtStyle.SleeveCuff = 7 Then
				DrawHemline(BWristPt, FWristPt)
				'The cuff is attached along the hemline
				Call StraightLegRolledCuff(BUArmPt, BWristPt, FWristPt)
			Else
				AddLineBP(BWristPt, FWristPt)
			End If

			'Shared
			gdFinWrist = LINELENGTH(BWristPt, FWristPt)		'Hem circumference
			CapDiff = 0
			gdCapDiff = 0
			gdSleeveSloperYOffset = SlvLength	'So the slope has a y offset

			dpP0.X = 0
			dpP0.Y = SlvLength - 2
			dpP1.X = 0
			dpP1.Y = BWristPt.Y + 1
			DrawGrainline(dpP0, dpP1)
			dpP0.X = -CapDiff							'Top of sleeve
			dpP0.Y = SlvLength
			dpP1.X = -CapDiff
			dpP1.Y = SlvLength - 0.25
			DrawNotch(dpP0, dpP1)
			dpP0.X = -1
			dpP0.Y = SlvLength - 3
			gsPieceName = udtStyleText.SleeveStyle & " Sleeve"
			DrawText(dpP0, 119)

			' Seams come last so they follow every outline already on layer 119.
			If udtSetting.SeamAll > 0 Then Call AddSeams(119, colSleeve, True)
		Catch ex As Exception
			'   Update the subroutine name
			Dim strProcName As String
			' The error is reported, not rethrown here, so any outlines already added stay on the
			' canvas.
			strProcName = System.Reflection.MethodBase.GetCurrentMethod().Name
			GeneralError(strProcName, ex)
		End Try
	End Sub

	Friend Sub DrapedSleeve()
		Try
			'Sleeve Body
			gActiveCAD.SetLayer(-1, 119)
			gActiveCAD.SetColor(-1, colSleeve)

			'This is a parallel ease sleeve
			gbShirtSleeve = False			'Turn off shirt sleeve caps

			FCapline = gdFArmLength
			BCapline = gdBArmLength

			CapHeight = 0.7

			Cap = (BCapline + FCapline) / 2 * CapHeight

			'Bicep & Elbow Measurements
			BBicep = Math.Sqrt(BCapline ^ 2 - Cap ^ 2)            'Calculate the back bicep
			FBicep = Math.Sqrt(FCapline ^ 2 - Cap ^ 2)            'Calculate the front bicep
			Bicep = BBicep + FBicep								  'Calculate the full bicep

			Dim dFullArm As Double
			Dim dFolding As Double

			' This equals gdFArmBot times the gather factor. For example, 4 and 1.5 give a
			' rectangle 6 tall, folded at 3.
			dFolding = gdFArmBot / 2 * udtSetting.SleeveGathers * 2
			' The rectangle is 3 wider than the full bicep.
			dFullArm = FBicep + BBicep + 3


			dpP0.X = 0				'Bottom corner
			dpP0.Y = 0
			dpP1.X = 0				'Top corner
			dpP1.Y = dFolding
			AddLineBP(dpP0, dpP1)
			dpP0.X = 0				'Bottom corner
			dpP0.Y = 0
			dpP1.X = dFullArm				'Top corner
			dpP1.Y = 0
			AddLineBP(dpP0, dpP1)
			dpP0.X = dFullArm			'Top corner
			dpP0.Y = 0
			dpP1.X = dFullArm				'Bottom corner
			dpP1.Y = dFolding
			AddLineBP(dpP0, dpP1)
			dpP0.X = dFullArm			'Bottom corner
			dpP0.Y = dFolding
			dpP1.X = 0				'Top corner
			dpP1.Y = dFolding
			AddLineBP(dpP0, dpP1)

			gdSleeveSloperYOffset = dFolding	'So the slope has a y offset

			dpP0.X = 0
			dpP0.Y = dFolding / 2
			dpP1.X = dFullArm
			dpP1.Y = dFolding / 2
			DrawMarkings(dpP0, dpP1)
			dpP0.X = 2
			dpP0.Y = dFolding - 1
			gsPieceName = udtStyleText.SleeveStyle & " Sleeve"
			DrawText(dpP0, 119)
			dpP0.X = 2
			dpP0.Y = dpP0.Y - 1
			gsPieceName = "Gather or pleat into lower bodice"
			DrawTextToAngle(dpP0, 0)
			dpP0.X = 2
			dpP0.Y = dpP0.Y - 0.25
			gsPieceName = "armhole to desired armhole depth"
			DrawTextToAngle(dpP0, 0)

			dpP0.X = 2
			dpP0.Y = dFolding / 2 + 0.25
			gsPieceName = "Foldline"
			DrawTextToAngle(dpP0, 0)

			If udtSetting.SeamAll > 0 Then Call AddSeams(119, colSleeve, True)
		Catch ex As Exception
			'   Update the subroutine name
			Dim strProcName As String
			strProcName = System.Reflection.MethodBase.GetCurrentMethod().Name
			GeneralError(strProcName, ex)
		End Try
	End Sub

	'********************************************************************************************
	'Description:  This procedure draws a one piece sleeve.
	'
	'Assumptions:  The drawing has already been set up.  All external variables are already defined.
	'
	'Parameters:   None
	'
	'Returns:      None
	'*********************************************************************************************
	Friend Sub SlitSleeve()
		Try
			Dim dBackHemWidth As Double
			Dim dFrontHemWidth As Double
			Dim dHemCircumference As Double

			Call GetSleeveCapline(FCapline, BCapline, CapHeight)

			Cap = (BCapline + FCapline) / 2 * CapHeight + udtSetting.SleeveCapHeight

			' A cap of 4 or less turns shirt sleeve caps on.
			If Cap <= 4 Then
				gbShirtSleeve = True
			Else
				gbShirtSleeve = False			'Turn off shirt sleeve caps
			End If

			'Bicep & Elbow Measurements
			BBicep = Math.Sqrt(BCapline ^ 2 - Cap ^ 2)            'Calculate the back bicep
			FBicep = Math.Sqrt(FCapline ^ 2 - Cap ^ 2)            'Calculate the front bicep
			Bicep = BBicep + FBicep								  'Calculate the full bicep

			If Bicep > udtMeas.Bicep Then
				Elbow = udtMeas.Bicep - 0.125			'Elbow
			Else
				Elbow = Bicep - 0.25					'Elbow
			End If

			' The elbow points come from the elbow setting, not from Elbow. Elbow is still used
			' for the cap construction point PtB.
			FElbow = udtSetting.SleeveElbowCir / 2 					'Calculate be front elbow point
			BElbow = udtSetting.SleeveElbowCir / 2 					'Calculate the back elbow point

			'Length and Location Measurements
			SlvLength = Cap + udtSetting.SleeveLength				'Total Sleeve Length
			' The wrist lands at Y = 0 because the wrist Y is UArmLength minus the same sleeve
			' length.
			UArmLength = udtSetting.SleeveLength					'Length of the upper arm
			CenterBicep = -(BBicep - (Bicep / 2))			'Center of the bicep
			ShldElbow = UArmLength - udtSetting.SleeveElbowDepth			'Shoulder to Elbow

			' The hem is capped at the bicep so the sleeve never flares past the upper arm. For
			' example, a bicep of 13 and a hem setting of 10 give 5 to each side.
			If Bicep > udtSetting.SleeveHemCir Then
				dHemCircumference = udtSetting.SleeveHemCir / 2
			Else
				dHemCircumference = Bicep / 2
			End If

			'Back Sleeve Cap Points
			dpP0.X = -(BBicep - (BBicep / 8))				'Start of back 1st cap line
			dpP0.Y = UArmLength
			dpP1.X = -(Bicep / 8)					'End of back 1st cap line
			dpP1.Y = SlvLength
			Distance = BBicep / 8
			Locate(dpP0, dpP1, Distance, Cap1)

			PtA.X = -(BBicep - (BBicep / 2))		'ARMHOLE Top
			PtA.Y = UArmLength
			PtB.X = -(Elbow / 4)			'CAP Elbow
			PtB.Y = ShldElbow
			PtC.X = -(Bicep / 8)	'CHEST CURVE
			PtC.Y = SlvLength
			PtD.X = -(BBicep - (BBicep / 8))		'ARMHOLE Underarm
			PtD.Y = UArmLength
			FindInt(PtA, PtB, PtC, PtD, Cap2)
			Locate(Cap2, PtA, -0.25, Cap2)			'End of back 2nd Cap line

			dpP0.X = -(Bicep / 8)					'Start of back 3rd Cap line
			dpP0.Y = SlvLength
			dpP1.X = -(BBicep - (BBicep / 8))		'End of back 3rd Cap line
			dpP1.Y = UArmLength
			Distance = Bicep / 8
			Locate(dpP0, dpP1, Distance, Cap3)

			'Calculate the front Cap Points
			dpP0.X = FBicep / 2 + FBicep / 4				'Start of front 1st cap line
			dpP0.Y = UArmLength
			dpP1.X = Bicep / 8					'End of front 1st cap line
			dpP1.Y = SlvLength
			Distance = FBicep / 4
			Locate(dpP0, dpP1, Distance, Cap4)

			dpP0.X = Bicep / 8						'Start of front 2nd cap line
			dpP0.Y = SlvLength
			dpP1.X = FBicep / 2 + FBicep / 4				'End of front 2nd cap line
			dpP1.Y = UArmLength
			Distance = Bicep / 8
			Locate(dpP0, dpP1, Distance, Cap5)

			'Calculate the location of the points forming the sleeve
			BUArmPt.X = -BBicep					'Back upper arm point
			BUArmPt.Y = UArmLength
			BElbowPt.X = -BElbow
			BElbowPt.Y = ShldElbow

			BWristPt.X = -dHemCircumference
			BWristPt.Y = BUArmPt.Y - udtSetting.SleeveLength

			FUarmPt.X = FBicep					'Front upper arm point
			FUarmPt.Y = UArmLength
			FElbowPt.X = FElbow
			FElbowPt.Y = ShldElbow
			FWristPt.X = dHemCircumference
			FWristPt.Y = BUArmPt.Y - udtSetting.SleeveLength

			'Sleeve Body
			gActiveCAD.SetLayer(-1, 119)
			gActiveCAD.SetColor(-1, colSleeve)

			' Armhole type 3 draws one arc from the cap top to each underarm and skips the
			' three-part cap. Its whole length goes to gdFCapLength, with gdBCapLength left at 0.
			Select Case udtStyle.ArmholeType
				Case 3
					'Normal Sleeve Setup
					dpP0.X = 0
					dpP0.Y = SlvLength
					dpP1.X = -0.25
					dpP1.Y = SlvLength
					AddArcBP(dpP0, dpP1, BUArmPt)								'Back cap arc

					gdFCapLength = LENGTHOFARC(BUArmPt, dpP0, FUarmPt)							'We are setting it so we can get gdbcaplength = 0
					gdBCapLength = 0
			End Select

			' All other armhole types build the cap from an arc, a line and an arc, with ease and
			' quarter marks.
			If udtStyle.ArmholeType <> 3 Then
				dpP1.X = -(BBicep - 0.25)
				dpP1.Y = BUArmPt.Y
				AddArcBP(BUArmPt, dpP1, Cap1)					'Back cap arc
				BCap1 = LENGTHOFARC(BUArmPt, dpP1, Cap1)
				AddLineBP(Cap1, Cap3)
				BCap2 = LINELENGTH(Cap1, Cap3)

				Locate(Cap1, Cap3, 1.5, dpEasePt)
				EaseCircleMarking(dpEasePt)

				Locate(Cap1, Cap3, (gdBArmBot - BCap1), P0)				'Back quarter mark
				FilledCircleMarking(P0)

				dpP0.X = 0
				dpP0.Y = SlvLength
				dpP1.X = -0.25
				dpP1.Y = SlvLength
				AddArcBP(dpP0, dpP1, Cap3)								'Back cap arc
				BCap3 = LENGTHOFARC(dpP0, dpP1, Cap3)

				gdBCapLength = BCap1 + BCap2 + BCap3						'Distance from top of deck to top of cap
			End If

			AddLineBP(BUArmPt, BWristPt)

			'Center Back
			LocateMid(BWristPt, FWristPt, P0)
			AddLineBP(BWristPt, P0)
			dBackHemWidth = LINELENGTH(BWristPt, P0)
			dpP0.X = 0
			dpP0.Y = SlvLength - 2
			dpP1.X = 0
			dpP1.Y = SlvLength
			AddLineBP(dpP0, dpP1)
			CircleMarking(dpP0)
			dpP0.X = 0
			dpP0.Y = SlvLength - 2
			dpP1.X = -0.25
			dpP1.Y = SlvLength / 2
			dpP2.X = 0
			dpP2.Y = P0.Y + 2
			' The slit edge bows 0.25 outward at half the sleeve length. The front piece bows the
			' same amount the other way.
			AddArcBP(dpP0, dpP1, dpP2)
			CircleMarking(dpP2)
			dpP0.X = 0										'Draw hipline
			dpP0.Y = P0.Y + 2
			AddLineBP(dpP0, P0)
			' Cuff placement mark, 3 up the slit from the hem centre.
			Locate(P0, dpP0, 3, P4)
			If udtStyle.SleeveCuff > 0 Then CircleMarking(P4)

			dpP0.X = -1
			dpP0.Y = BWristPt.Y + 1
			dpP1.X = -1
			dpP1.Y = SlvLength - 2
			DrawGrainline(dpP0, dpP1)

			'Sleeve Body
			gActiveCAD.SetLayer(-1, 120)
			gActiveCAD.SetColor(-1, colUSleeve)

			Select Case udtStyle.ArmholeType
				Case 3
					'Front
					dpP0.X = 0
					dpP0.Y = SlvLength
					dpP1.X = 0.25
					dpP1.Y = SlvLength
					AddArcBP(dpP0, dpP1, FUarmPt)								'Front Cap arc
			End Select


			If udtStyle.ArmholeType <> 3 Then
				dpP0.X = 0
				dpP0.Y = SlvLength
				dpP1.X = 0.25
				dpP1.Y = SlvLength
				AddArcBP(dpP0, dpP1, Cap5)							'Front Cap arc
				FCap1 = LENGTHOFARC(dpP0, dpP1, Cap5)
				AddLineBP(Cap4, Cap5)
				FCap2 = LINELENGTH(Cap4, Cap5)

				dpP1.X = FBicep - 0.25
				dpP1.Y = UArmLength
				AddArcBP(Cap4, dpP1, FUarmPt)					   'Front Cap arc
				FCap3 = LENGTHOFARC(Cap4, dpP1, FUarmPt)

				gdFCapLength = FCap1 + FCap2 + FCap3				'Distance from front of deck to top of cap

				EaseCircleMarking(Cap4)

				Locate(Cap4, Cap5, (gdFArmBot - FCap3), dpP1)					'Front quarter mark
				FilledRectangleMarking(dpP1)
			End If

			AddLineBP(FUArmPt, FWristPt)

			'Center Back
			AddLineBP(P0, FWristPt)
			dFrontHemWidth = LINELENGTH(P0, FWristPt)
			' Overwrites the hem setting with the width actually drawn, back half plus front half,
			' so later code reads the drawn value rather than the requested one.
			udtSetting.SleeveHemCir = dFrontHemWidth + dBackHemWidth

			dpP0.X = 0
			dpP0.Y = SlvLength - 2
			dpP1.X = 0
			dpP1.Y = SlvLength
			AddLineBP(dpP0, dpP1)
			CircleMarking(dpP0)
			dpP0.X = 0
			dpP0.Y = SlvLength - 2
			dpP1.X = 0.25
			dpP1.Y = SlvLength / 2
			dpP2.X = 0
			dpP2.Y = P0.Y + 2
			AddArcBP(dpP0, dpP1, dpP2)
			CircleMarking(dpP2)
			dpP0.X = 0										'Draw hipline
			dpP0.Y = P0.Y + 2
			AddLineBP(dpP0, P0)
			Locate(P0, dpP0, 3, P4)
			If udtStyle.SleeveCuff > 0 Then CircleMarking(P4)

			' Run only after both underarm points are fixed.
			Call CalcSleeveCapDiff(FUarmPt, BUarmPt, SlvLength, CapDiff)

			gdSleeveSloperYOffset = SlvLength	'So the slope has a y offset
			gdBicepWidth = LINELENGTH(BUArmPt, FUarmPt)

			dpP0.X = 1
			dpP0.Y = BWristPt.Y + 1
			dpP1.X = 1
			dpP1.Y = SlvLength - 2
			DrawGrainline(dpP0, dpP1)

			dpP0.X = FUarmPt.X - 3
			dpP0.Y = FUarmPt.Y - 1
			gsPieceName = udtStyleText.SleeveStyle & " Sleeve Front"
			DrawText(dpP0, 120)

			dpP0.X = Cap1.X
			dpP0.Y = Cap2.Y - 5
			gsPieceName = udtStyleText.SleeveStyle & " Sleeve Back"
			DrawText(dpP0, 119)

			If udtSetting.SeamAll > 0 Then Call AddSeams(119, colSleeve, True)
			If udtSetting.SeamAll > 0 Then Call AddSeams(120, colUSleeve, True)

			' Both pieces were drawn on the shared X = 0 line, so the back layer is separated by
			' this offset after its seams are added.
			dpP0.X = -3
			dpP0.Y = 0				   'Separate them a bit
			Call SeparatePieces(119, dpP0)

			' The wrist sits at Y = 0, so this is the full sleeve length.
			gdSleeveOverarmLength = SlvLength - BWristPt.Y
		Catch ex As Exception
			'   Update the subroutine name
			Dim strProcName As String
			strProcName = System.Reflection.MethodBase.GetCurrentMethod().Name
			GeneralError(strProcName, ex)
		End Try
	End Sub

End Module
