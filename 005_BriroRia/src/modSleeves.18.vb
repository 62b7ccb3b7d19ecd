' Builds sleeve pattern pieces in the active CAD drawing: a puffed cap sleeve, a sleeve split into
' back and front halves with a button placket, an oval underarm gusset and two hem facings. Each
' routine derives its geometry from shared module state (armhole lengths, udtSetting and udtMeas
' values), writes the results into shared Point2d and Double variables, then draws lines and arcs
' on a numbered layer, adds markings, a label and optional seams, and places the piece with
' SeparatePieces. Sleeve drafts put the sleeve center on X = 0, the back half at negative X and
' the front at positive X, with the cap top at Y = SlvLength. DrawSleeveFacedZipperFacing reads
' BUArmPt, FUarmPt, BBicep and Bicep without setting them, so it depends on values left by an
' earlier sleeve draft.
Option Strict Off
Option Explicit On

Imports System.Math
Imports DevExpress.XtraRichEdit.API.Native
Partial Module modSleeves
	'********************************************************************************************
	'
	'     File Name:  modSleeves.VB(11)
	'
	'   Description:  SLEEVE ROUTINES
	'
	'    Written on:  October 1, 2003
	'
	'********************************************************************************************

	'*******************************************************************************************
	'*******************************************************************************************
	'**    PRIVATE VARIABLES
	'*******************************************************************************************
	'*******************************************************************************************
	Friend Sub PuffedCapSleeve()
		'********************************************************************************************
		'
		'     File Name:  Sleeve
		'
		'   Description:  This function provides the puffed cap sleeve
		'
		'    Written on:  July 10, 2005
		'********************************************************************************************

		Try
			gbShirtSleeve = False
			FCapline = gdFArmLength
			BCapline = gdBArmLength
			' Cap height is a fraction of the average capline; a larger gdCapIncrement gives a
			' lower cap.
			CapHeight = 0.7 - gdCapIncrement
			' Example: FCapline 9, BCapline 10 and gdCapIncrement 0.2 give CapHeight 0.5 and Cap =
			' 9.5 * 0.5 = 4.75.
			Cap = (BCapline + FCapline) / 2 * CapHeight
			' Each capline is the hypotenuse of a right triangle whose vertical leg is Cap, so
			' each half-bicep is the other leg: sqrt(100 - 22.5625) ≈ 8.80 for the back and
			' sqrt(81 - 22.5625) ≈ 7.64 for the front. If Cap exceeds a capline, Math.Sqrt returns
			' NaN and every point built from it is NaN too.
			BBicep = System.Math.Sqrt(System.Math.Pow(BCapline, 2) - System.Math.Pow(Cap, 2))
			FBicep = System.Math.Sqrt(System.Math.Pow(FCapline, 2) - System.Math.Pow(Cap, 2))
			Bicep = BBicep + FBicep
			' The elbow is kept just under the smaller of the drafted bicep and the measured
			' bicep: 1/8 below the measurement, or 1/4 below the draft.
			If Bicep > udtMeas.Bicep Then Elbow = udtMeas.Bicep - 0.125 Else Elbow = Bicep - 0.25
			FElbow = udtSetting.SleeveElbowCir / 2
			BElbow = udtSetting.SleeveElbowCir / 2
			' This cap top also includes ShoulderHeight, so it sits higher than the one in
			' CenterPlacketSleeve.
			SlvLength = Cap + udtSetting.SleeveLength + udtSetting.ShoulderHeight

			UArmLength = udtSetting.SleeveLength

			'---- Calculate locations on circles
			CenterBicep = -(BBicep - Bicep / 2)
			ShldElbow = UArmLength - udtSetting.SleeveElbowDepth

			'---- Locate points on cap arc
			dpP0.X = -(BBicep - BBicep / 8)
			dpP0.Y = UArmLength
			dpP1.X = -(Bicep / 8)
			dpP1.Y = SlvLength
			Distance = BBicep / 8

			' Cap1 lies BBicep/8 along the line from the point 7/8 of the way out on the back
			' bicep toward the point just back of the cap top. Cap3 is measured from the other end
			' of the same line.
			Locate(dpP0, dpP1, Distance, Cap1)
			PtA.X = -(BBicep - BBicep / 2)
			PtA.Y = UArmLength
			PtB.X = -(Elbow / 4)
			PtB.Y = ShldElbow
			PtC.X = -(Bicep / 8)
			PtC.Y = SlvLength
			PtD.X = -(BBicep - BBicep / 8)
			PtD.Y = UArmLength
			' Cap2 is where the line from the back mid-bicep to the elbow guide meets the Cap1
			' line. It is then moved 0.25 using a negative distance from PtA.
			FindInt(PtA, PtB, PtC, PtD, Cap2)
			Locate(Cap2, PtA, -0.25, Cap2)
			dpP0.X = -(Bicep / 8)
			dpP0.Y = SlvLength
			dpP1.X = -(BBicep - BBicep / 8)
			dpP1.Y = UArmLength
			Distance = Bicep / 8
			Locate(dpP0, dpP1, Distance, Cap3)

			'---- Front half of cap arc
			dpP0.X = FBicep / 2 + FBicep / 4
			dpP0.Y = UArmLength
			dpP1.X = Bicep / 8
			dpP1.Y = SlvLength
			Distance = FBicep / 4

			Locate(dpP0, dpP1, Distance, Cap4)

			dpP0.X = Bicep / 8
			dpP0.Y = SlvLength
			dpP1.X = FBicep / 2 + FBicep / 4
			dpP1.Y = UArmLength
			Distance = Bicep / 8

			Locate(dpP0, dpP1, Distance, Cap5)

			'---- Locate Armhole End Points
			BUArmPt.X = -BBicep
			BUArmPt.Y = UArmLength

			BElbowPt.X = -BElbow
			BElbowPt.Y = ShldElbow

			Wrist = udtSetting.SleeveHemCir / 2
			BWristPt.X = -Wrist
			BWristPt.Y = BUArmPt.Y - udtSetting.SleeveLength

			FUarmPt.X = FBicep
			FUarmPt.Y = UArmLength

			FElbowPt.X = FElbow
			FElbowPt.Y = ShldElbow

			FWristPt.X = Wrist
			FWristPt.Y = BUArmPt.Y - udtSetting.SleeveLength

			'----- Place Wristline Gathers
			Gathers = (gdBArmTop + gdFArmTop) * udtSetting.SleeveGathers
			' GAmount is a quarter of the extra top length the gather ratio adds. Example: top
			' lengths 4 + 4 = 8 and SleeveGathers 1.5 give Gathers 12 and GAmount (12 - 8) / 4 =
			' 1.
			GAmount = (Gathers - (gdBArmTop + gdFArmTop)) / 4
			Locate(FUarmPt, FWristPt, 1.0#, FWristPt)
			Locate(BUArmPt, BWristPt, 1.0#, BWristPt)
			FWristPt.X = FWristPt.X - 0.125
			BWristPt.X = BWristPt.X + 0.125

			'---- Locate Elbow Dart
			LinePt(BWristPt, BUArmPt, 0.5, -gdRAngle, MidHem)
			' Dropping the hem midpoint by 0.1 gives the hem arc a slight curve through MidHem.
			MidHem.Y = MidHem.Y - 0.1
			Pivot1.X = Cap2.X
			Pivot1.Y = 0.0#
			Pivot2.X = Cap4.X
			Pivot2.Y = 0.0#
			' Both pivots sit on Y = 0 under Cap2 and Cap4. DartAngle converts GAmount into an
			' angle about Pivot1 through Cap2, and the back and front points are later swung about
			' these pivots by 1.5 times that angle.
			DartAngle = INCHtoRAD(Pivot1, Cap2, GAmount)

			'---- Draw back half of sleeve
			gActiveCAD.SetLayer(-1, 119)
			gActiveCAD.SetColor(-1, colSleeve)

			'Add Back Wrist Line
			LegLength = LINELENGTH(Pivot1, BUArmPt)
			' Each point is placed again at its own distance from Pivot1, offset by the angle.
			' This spreads the back cap outward; the front points use the negated angle about
			' Pivot2, so the two halves open in opposite directions.
			LinePt(Pivot1, BUArmPt, LegLength, DartAngle * 1.5, BUArmPt)
			LegLength = LINELENGTH(Pivot1, Cap1)
			LinePt(Pivot1, Cap1, LegLength, DartAngle * 1.5, Cap1)

			dpP1.X = BUArmPt.X + 0.25
			dpP1.Y = BUArmPt.Y + 0.1
			AddArcBP(BUArmPt, dpP1, Cap1)
			BCap1 = LENGTHOFARC(BUArmPt, dpP1, Cap1)

			LegLength = LINELENGTH(Pivot1, Cap2)
			LinePt(Pivot1, Cap2, LegLength, DartAngle * 1.5, Cap2)
			LegLength = LINELENGTH(Pivot1, Cap3)
			LinePt(Pivot1, Cap3, LegLength, DartAngle * 1.5, Cap3)

			AddLineBP(Cap1, Cap3)
			' The filled circle marks where the back lower armhole length ends: gdBArmBot less the
			' arc already used by BCap1, measured on from Cap1 toward Cap3.
			Locate(Cap1, Cap3, gdBArmBot - BCap1, P0)
			FilledCircleMarking(P0)

			dpP0.X = 0.0#
			dpP0.Y = SlvLength + 2
			dpP1.X = -0.25
			dpP1.Y = SlvLength + 2
			AddArcBP(dpP0, dpP1, Cap3)

			dpP0.X = 0.0#
			dpP0.Y = SlvLength + 2
			dpP1.X = 0.25
			dpP1.Y = SlvLength + 2
			LegLength = LINELENGTH(Pivot2, Cap5)
			LinePt(Pivot2, Cap5, LegLength, -(DartAngle * 1.5), Cap5)
			AddArcBP(dpP0, dpP1, Cap5)
			LegLength = LINELENGTH(Pivot2, Cap4)
			LinePt(Pivot2, Cap4, LegLength, -(DartAngle * 1.5), Cap4)
			AddLineBP(Cap4, Cap5)
			FCap2 = LINELENGTH(Cap4, Cap5)

			LegLength = LINELENGTH(Pivot2, FUarmPt)
			LinePt(Pivot2, FUarmPt, LegLength, -(DartAngle * 1.5), FUarmPt)

			dpP1.X = FUarmPt.X - 0.25
			dpP1.Y = FUarmPt.Y + 0.1
			AddArcBP(Cap4, dpP1, FUarmPt)
			FCap3 = LENGTHOFARC(FUarmPt, dpP1, Cap4)

			' The front notch uses the same rule with gdFArmBot and FCap3. A rectangle marks the
			' front, against a circle on the back.
			Locate(Cap4, Cap5, gdFArmBot - FCap3, dpP1)
			FilledRectangleMarking(dpP1)

			LegLength = LINELENGTH(Pivot2, FWristPt)
			LinePt(Pivot2, FWristPt, LegLength, -(DartAngle * 1.5), FWristPt)
			LegLength = LINELENGTH(Pivot1, BWristPt)
			LinePt(Pivot1, BWristPt, LegLength, DartAngle * 1.5, BWristPt)

			' The rotations leave the two wrist points at different heights, so the front is
			' levelled to the back before the seams and hem arc are drawn.
			FWristPt.Y = BWristPt.Y
			AddLineBP(BUArmPt, BWristPt)
			AddLineBP(FUarmPt, FWristPt)

			AddArcBP(BWristPt, MidHem, FWristPt)

			dpP0.X = 0.0#
			dpP0.Y = SlvLength - 2
			dpP1.X = 0.0#
			dpP1.Y = BWristPt.Y + 1
			DrawGrainline(dpP0, dpP1)

			dpP0.X = 0.0#
			dpP0.Y = SlvLength + 2
			dpP1.X = 0.0#
			dpP1.Y = SlvLength + 2 - 0.25
			DrawNotch(dpP0, dpP1)

			dpP0.X = -1
			dpP0.Y = SlvLength - 3
			gsPieceName = udtStyleText.SleeveStyle & " Sleeve"
			DrawText(dpP0, 119)

			' The gdCap and gdSleeve globals set below are left for later routines. A puffed
			' sleeve reports no cap difference.
			If udtSetting.SeamAll > 0 Then AddSeams(119, colSleeve, True)

			gdCapDiff = 0
			gdSleeveSloperYOffset = SlvLength
			gdBicepWidth = LINELENGTH(BUArmPt, FUarmPt)

		Catch ex As System.Exception
			' A failure is reported under this method's name. Anything drawn before the exception
			' stays in the drawing.
			Dim sMessage As String = Reflection.MethodBase.GetCurrentMethod.Name
			GeneralError(sMessage, ex)
		End Try
	End Sub
	''' <summary>
	''' Drafts the cap and bicep as in PuffedCapSleeve, with the capline from GetSleeveCapline and
	''' an extra SleeveCapHeight. It then draws the back half on layer 119 and the front half on
	''' layer 120, split on the center line X = 0, each with its own placket extension. ArmholeType
	''' 3 gives a single cap arc. Any other type gives a three-segment cap whose lengths are summed
	''' into gdBCapLength and gdFCapLength. The back layer is then moved away from the front.
	''' </summary>
	Friend Sub CenterPlacketSleeve()
		'********************************************************************************************
		'
		'     File Name:  Sleeve
		'
		'   Description:  This function provides the center placket sleeves
		'
		'    Written on:  July 10, 2005
		'********************************************************************************************

		Dim MidHem As Point2d
		Dim SlvCtr As Point2d
		Try
			GetSleeveCapline(FCapline, BCapline, CapHeight)
			Cap = (BCapline + FCapline) / 2 * CapHeight + udtSetting.SleeveCapHeight
			BBicep = System.Math.Sqrt(System.Math.Pow(BCapline, 2) - System.Math.Pow(Cap, 2))
			FBicep = System.Math.Sqrt(System.Math.Pow(FCapline, 2) - System.Math.Pow(Cap, 2))
			Bicep = BBicep + FBicep
			If Bicep > udtMeas.Bicep Then Elbow = udtMeas.Bicep - 0.125 Else Elbow = Bicep - 0.25
			FElbow = udtSetting.SleeveElbowCir / 2
			BElbow = udtSetting.SleeveElbowCir / 2
			SlvLength = Cap + udtSetting.SleeveLength
			UArmLength = udtSetting.SleeveLength

			'---- Calculate locations on circles
			CenterBicep = -(BBicep - Bicep / 2)
			ShldElbow = UArmLength - udtSetting.SleeveElbowDepth

			' dHalfWrist is half of the smaller of the bicep and the hem circumference.
			If Bicep > udtSetting.SleeveHemCir Then dHalfWrist = udtSetting.SleeveHemCir / 2 Else dHalfWrist = Bicep / 2

			'---- Locate points on cap arc
			dpP0.X = -(BBicep - BBicep / 8)
			dpP0.Y = UArmLength
			dpP1.X = -(Bicep / 8)
			dpP1.Y = SlvLength
			Distance = BBicep / 8

			Locate(dpP0, dpP1, Distance, Cap1)
			PtA.X = -(BBicep - BBicep / 2)
			PtA.Y = UArmLength
			PtB.X = -(Elbow / 4)
			PtB.Y = ShldElbow
			PtC.X = -(Bicep / 8)
			PtC.Y = SlvLength
			PtD.X = -(BBicep - BBicep / 8)
			PtD.Y = UArmLength
			FindInt(PtA, PtB, PtC, PtD, Cap2)
			Locate(Cap2, PtA, -0.25, Cap2)
			dpP0.X = -(Bicep / 8)
			dpP0.Y = SlvLength
			dpP1.X = -(BBicep - BBicep / 8)
			dpP1.Y = UArmLength
			Distance = Bicep / 8
			Locate(dpP0, dpP1, Distance, Cap3)

			'---- Front half of cap arc
			dpP0.X = FBicep / 2 + FBicep / 4
			dpP0.Y = UArmLength
			dpP1.X = Bicep / 8
			dpP1.Y = SlvLength
			Distance = FBicep / 4

			Locate(dpP0, dpP1, Distance, Cap4)

			dpP0.X = Bicep / 8
			dpP0.Y = SlvLength
			dpP1.X = FBicep / 2 + FBicep / 4
			dpP1.Y = UArmLength
			Distance = Bicep / 8

			Locate(dpP0, dpP1, Distance, Cap5)

			'---- Locate Armhole End Points
			BUArmPt.X = -BBicep
			BUArmPt.Y = UArmLength

			BElbowPt.X = -BElbow
			BElbowPt.Y = ShldElbow

			FUarmPt.X = FBicep
			FUarmPt.Y = UArmLength

			FElbowPt.X = FElbow
			FElbowPt.Y = ShldElbow

			SlvCtr.X = 0.0#
			SlvCtr.Y = SlvLength

			GetWristPts(0.0#, BWristPt, FWristPt)

			gActiveCAD.SetLayer(-1, 119)
			gActiveCAD.SetColor(-1, colSleeve)

			'----- Draw back half of sleeve
			Select Case udtStyle.ArmholeType
				' For ArmholeType 3 only the front cap length is recorded, as the whole arc from
				' back underarm over the top to the front underarm; the back length is set to 0.
				Case 3
					dpP0.X = 0.0#
					dpP0.Y = SlvLength
					dpP1.X = -0.25
					dpP1.Y = SlvLength

					AddArcBP(dpP0, dpP1, BUArmPt)
					gdFCapLength = LENGTHOFARC(BUArmPt, dpP0, FUarmPt)
					gdBCapLength = 0
				' Back cap is an arc, a straight run from Cap1 to Cap3 and a top arc. The three
				' lengths are summed so the cap can be compared with the armhole.
				Case Else
					dpP1.X = -(BBicep - 0.25)
					dpP1.Y = SlvLength - Cap
					AddArcBP(BUArmPt, dpP1, Cap1)
					BCap1 = LENGTHOFARC(BUArmPt, dpP1, Cap1)
					AddLineBP(Cap1, Cap3)
					BCap2 = LINELENGTH(Cap1, Cap3)
					dpP1.X = -0.25
					dpP1.Y = SlvLength
					AddArcBP(SlvCtr, dpP1, Cap3)
					BCap3 = LENGTHOFARC(SlvCtr, dpP1, Cap3)

					gdBCapLength = BCap1 + BCap2 + BCap3

					' The ease marking sits 1.5 along the straight part of the back cap.
					Locate(Cap1, Cap3, 1.5, dpEasePt)
					EaseCircleMarking(dpEasePt)

					Locate(Cap1, Cap3, gdBArmBot - BCap1, P0)
					FilledCircleMarking(P0)
			End Select

			AddLineBP(BUArmPt, BWristPt)
			LocateMid(BWristPt, FWristPt, MidHem)
			' Forcing the hem midpoint onto the center line lets both halves meet at the same hem
			' point.
			MidHem.X = SlvCtr.X
			AddLineBP(BWristPt, MidHem)

			dpP0.X = BWristPt.X + 2
			dpP0.Y = BUArmPt.Y
			dpP1.X = dpP0.X
			dpP1.Y = BWristPt.Y + 1
			DrawGrainline(dpP0, dpP1)

			' The back half gets a rectangular extension of ButtonWidth + 0.25 toward +X, over the
			' front side of the center line. Example: ButtonWidth 0.5 gives 0.75.
			Dim ButtonPlacket As Double = udtSetting.ButtonWidth + 0.25

			DrawMarkings(SlvCtr, MidHem)
			dpP0.X = SlvCtr.X + ButtonPlacket
			dpP0.Y = SlvCtr.Y
			dpP1.X = dpP0.X
			dpP1.Y = MidHem.Y
			AddLineBP(SlvCtr, dpP0)
			AddLineBP(MidHem, dpP1)
			AddLineBP(dpP0, dpP1)

			dpP0.X = 0.0#
			dpP0.Y = SlvLength
			dpP1.X = 0.0#
			dpP1.Y = SlvLength - 0.25
			DrawCircleMarking(dpP0, dpP1)

			dpP0.X = 0.0#
			dpP0.Y = MidHem.Y
			dpP1.X = 0.0#
			dpP1.Y = MidHem.Y - 0.25
			DrawCircleMarking(dpP0, dpP1)

			gActiveCAD.SetLayer(-1, 120)
			gActiveCAD.SetColor(-1, colUSleeve)

			Select Case udtStyle.ArmholeType
				Case 3
					dpP0.X = 0.0#
					dpP0.Y = SlvLength
					dpP1.X = 0.25
					dpP1.Y = SlvLength

					AddArcBP(dpP0, dpP1, FUarmPt)
				Case Else
					dpP1.X = 0.25
					dpP1.Y = SlvLength
					AddArcBP(SlvCtr, dpP1, Cap5)
					FCap1 = LENGTHOFARC(SlvCtr, dpP1, Cap5)
					AddLineBP(Cap4, Cap5)
					FCap2 = LINELENGTH(Cap4, Cap5)
					dpP1.X = FBicep - 0.25
					dpP1.Y = UArmLength
					AddArcBP(Cap4, dpP1, FUarmPt)
					FCap3 = LENGTHOFARC(Cap4, dpP1, FUarmPt)

					gdFCapLength = FCap1 + FCap2 + FCap3

					EaseCircleMarking(Cap4)
					Locate(Cap4, Cap5, gdFArmBot - FCap3, dpP1)
					FilledRectangleMarking(dpP1)
			End Select

			AddLineBP(FUarmPt, FWristPt)
			AddLineBP(MidHem, FWristPt)

			' The front half gets a wider extension toward -X: ButtonWidth 0.5 gives 1.375, with a
			' marking line drawn at half that width, 0.6875.
			Dim Placket As Double = udtSetting.ButtonWidth * 2 + 0.375
			DrawMarkings(SlvCtr, MidHem)
			dpP0.X = SlvCtr.X - Placket
			dpP0.Y = SlvCtr.Y
			dpP1.X = dpP0.X
			dpP1.Y = MidHem.Y
			AddLineBP(SlvCtr, dpP0)
			AddLineBP(MidHem, dpP1)
			AddLineBP(dpP0, dpP1)
			dpP0.X = SlvCtr.X - Placket / 2
			dpP0.Y = SlvCtr.Y
			dpP1.X = dpP0.X
			dpP1.Y = MidHem.Y
			DrawMarkings(dpP0, dpP1)

			dpP0.X = 1
			dpP0.Y = BWristPt.Y + 1
			dpP1.X = 1
			dpP1.Y = SlvLength - 2
			DrawGrainline(dpP0, dpP1)

			dpP0.X = 0.0#
			dpP0.Y = SlvLength
			dpP1.X = 0.0#
			dpP1.Y = SlvLength - 0.25
			DrawCircleMarking(dpP0, dpP1)

			dpP0.X = 0.0#
			dpP0.Y = MidHem.Y
			dpP1.X = 0.0#
			dpP1.Y = MidHem.Y - 0.25
			DrawCircleMarking(dpP0, dpP1)

			dpP0.X = SlvCtr.X + 2
			dpP0.Y = SlvLength - 3
			gsPieceName = "Sleeve Front"
			DrawText(dpP0, 120)

			dpP0.X = SlvCtr.X - 3
			dpP0.Y = SlvLength - 3
			gsPieceName = "Sleeve Back"
			DrawText(dpP0, 119)

			' CalcSleeveCapDiff receives both underarm points and the cap height, and returns its
			' result in CapDiff.
			CalcSleeveCapDiff(FUarmPt, BUArmPt, SlvLength, CapDiff)

			If udtSetting.SeamAll > 0 Then AddSeams(119, colSleeve, True)
			If udtSetting.SeamAll > 0 Then AddSeams(120, colUSleeve, True)

			' Layer 119 is passed with an offset of -5 in X, setting the back half apart from the
			' front half drawn over the same center line.
			dpP0.X = -5
			dpP0.Y = 0
			SeparatePieces(119, dpP0)
		Catch ex As System.Exception
			Dim sMessage As String = Reflection.MethodBase.GetCurrentMethod.Name
			GeneralError(sMessage, ex)
		End Try
	End Sub

	''' <summary>
	''' Draws a lens-shaped gusset on layer 128. Its length is the sum of the front and back lower
	''' armhole lengths, and it is bounded by two arcs 3 units apart at the middle. This method has
	''' no Try block, so exceptions reach the caller.
	''' </summary>
	Friend Sub SleeveGusset()
		'********************************************************************************************
		'
		'     File Name: SleeveGusset
		'
		'   Description:  This function provides the sleeve gusset
		'
		'    Written on:  July 10, 2005
		'********************************************************************************************
		Dim P1 As Point2d
		Dim P2 As Point2d
		Dim dpTopCenter As Point2d
		Dim dpBotCenter As Point2d

		Dim dGussetHt As Double = 3.0

		gActiveCAD.SetLayer(-1, 128)
		gActiveCAD.SetColor(-1, colSleeveGusset)

		P1.X = 0
		P1.Y = 0
		' Example: gdFArmBot 3 and gdBArmBot 2.5 give a gusset 5.5 long, with arc centers at
		' (2.75, ±1.5).
		P2.X = gdFArmBot + gdBArmBot
		P2.Y = 0

		dpTopCenter.X = (gdFArmBot + gdBArmBot) / 2
		dpTopCenter.Y = dGussetHt / 2

		dpBotCenter.X = dpTopCenter.X
		dpBotCenter.Y = -(dGussetHt / 2)

		' P2 is located again by an arc length equal to the full gusset length. It is then forced
		' back onto Y = 0 so both arcs share the same end points.
		LocatePtArc(P1, dpTopCenter, P2, (gdFArmBot + gdBArmBot), P2)

		P2.Y = P1.Y
		AddArcBP(P1, dpTopCenter, P2)
		AddArcBP(P1, dpBotCenter, P2)

		' Circles at gdBArmBot along each arc split the gusset into back and front lengths to
		' match the sleeve notches.
		LocatePtArc(P1, dpTopCenter, P2, gdBArmBot, P0)
		CircleMarking(P0)
		LocatePtArc(P1, dpBotCenter, P2, gdBArmBot, P0)
		CircleMarking(P0)

		' A filled circle marks the back end and a filled rectangle marks the front end, matching
		' the markers on the sleeve caps.
		FilledCircleMarking(P1)
		FilledRectangleMarking(P2)

		dpP0.X = dpTopCenter.X - 1
		dpP0.Y = 0.5
		gsPieceName = "Sleeve Gusset"
		DrawText(dpP0, 128)

		'--- Draw the grainline ----
		DrawBiasGrainline(dpTopCenter, dpBotCenter, -gd45Angle)

		If udtSetting.SeamAll > 0 Then AddSeams(128, colSleeveGusset, True)

		' Sleeve style 40 places the gusset further out (22 instead of 8).
		Select Case udtStyle.SleeveStyle
			Case 40
				dpP0.X = 22.0#
				dpP0.Y = 0

			Case Else
				dpP0.X = 8.0#
				dpP0.Y = 0
		End Select
		SeparatePieces(128, dpP0)
	End Sub
	''' <summary>
	''' Draws the hem facing on layer 124 for the sleeve supplied by the caller. A shallow arc runs
	''' from the front wrist point to the center at X = 0 and a second arc runs from the back
	''' mid-wrist point, each bowed 0.25. A side edge runs 3 units up the seam toward NewMidBCap,
	''' and a closing line returns at that height.
	''' </summary>
	Friend Sub MockTwoPcSleeveFacing(ByVal MidBWrist As Point2d, ByVal FWristPt As Point2d, ByVal NewMidBCap As Point2d)
		'********************************************************************************************
		'
		'     File Name: MockTwoPcSleeveFacing
		'		Called by: TwoPcSleeve
		'
		'   Description:  This function provides the facing piece of mocked sleeve
		'
		'    Written on:  July 10, 2005
		'********************************************************************************************

		gActiveCAD.SetLayer(-1, 124)
		gActiveCAD.SetColor(-1, colCuff)

		dpP1.X = 2
		dpP1.Y = FWristPt.Y + 0.25
		dpP2.X = 0
		dpP2.Y = FWristPt.Y
		AddArcBP(FWristPt, dpP1, dpP2)

		' P0 is 3 along the front seam toward NewMidBCap, which sets the facing depth. P1 copies
		' that height at the back edge so the top of the facing is horizontal.
		Locate(FWristPt, NewMidBCap, 3, P0)
		AddLineBP(FWristPt, P0)

		dpP0.X = MidBWrist.X
		dpP0.Y = FWristPt.Y
		dpP1.X = -2
		dpP1.Y = FWristPt.Y - 0.25
		dpP2.X = 0
		dpP2.Y = FWristPt.Y
		AddArcBP(MidBWrist, dpP1, dpP2)
		P1.X = MidBWrist.X
		P1.Y = P0.Y
		AddLineBP(MidBWrist, P1)
		AddLineBP(P0, P1)

		' The grainline runs down from just under the facing top to 0.25 above Y = 0, 4.5 in from
		' the front wrist.
		dpP0.X = FWristPt.X - 4.5
		dpP0.Y = P1.Y - 0.5
		dpP1.X = dpP0.X
		dpP1.Y = 0.25
		DrawGrainline(dpP0, dpP1)

		dpP0.X = P1.X + 1.0#
		dpP0.Y = P1.Y - 0.5

		gsPieceName = "Sleeve Hem Facing"
		DrawText(dpP0, 124)

		If udtSetting.SeamAll > 0 Then AddSeams(124, colCuff, False)

		dpP0.X = 14.0#
		dpP0.Y = 0
		SeparatePieces(124, dpP0)
	End Sub

	Friend Sub DrawSleeveFacedZipperFacing(XOffset As Double)
		'********************************************************************************************
		'
		'     File Name:  modSleeves.DrawSleeveFacedZipperFacing
		'
		'   Description:  This function draws the sleeve hem facing for a faced zipper
		'
		'    Written on:  July 10, 2005
		'********************************************************************************************
		'--- This code supports the upper arm cut and sewn or rectangular shape
		Dim GrainPt1 As Point2d
		Dim GrainPt2 As Point2d
		Dim Dart As Point2d
		Dim Dart1 As Point2d
		Dim DartTop As Point2d
		Dim DartTop1 As Point2d
		Dim FacingLength As Double

		Try
			gActiveCAD.SetLayer(-1, 124)
			gActiveCAD.SetColor(-1, colCuff)

			' A zero pleat width is replaced with 1 in the shared settings, so later code reading
			' SleevePleatWidth also sees 1.
			If udtSetting.SleevePleatWidth = 0 Then udtSetting.SleevePleatWidth = 1

			CenterBicep = -(BBicep - Bicep / 2)

			' When the bicep is wider than the hem, the cuff style chooses the wrist width: styles
			' 1–4, 9 and 12–14 use half the cuff length, and 5–8, 10, 11 and 21 use half the hem
			' circumference.
			If Bicep > udtSetting.SleeveHemCir Then
				If udtStyle.SleeveCuff > 0 Then
					Select Case udtStyle.SleeveCuff
						Case 1, 2, 3, 4
							dHalfWrist = udtSetting.SleeveCuffLength / 2
						Case 9
							dHalfWrist = udtSetting.SleeveCuffLength / 2
						Case 12, 13, 14
							dHalfWrist = udtSetting.SleeveCuffLength / 2
						Case 5, 6, 7, 8
							dHalfWrist = udtSetting.SleeveHemCir / 2
						Case 10, 11
							dHalfWrist = udtSetting.SleeveHemCir / 2
						Case 21
							dHalfWrist = udtSetting.SleeveHemCir / 2
					End Select
				Else
					dHalfWrist = udtSetting.SleeveHemCir / 2
				End If
			Else
				dHalfWrist = Bicep / 2
			End If

			'----- Locate the wristline
			BWristPt.X = CenterBicep - dHalfWrist
			' Both wrist points start centered on the mid-bicep. XOffset widens only the front
			' side.
			BWristPt.Y = BUArmPt.Y - udtSetting.SleeveLength
			FWristPt.X = CenterBicep + dHalfWrist + XOffset
			FWristPt.Y = BUArmPt.Y - udtSetting.SleeveLength

			'-------------------------------------------------------------
			'--- Explanation of the algorithm to position the wrist points
			'---   involves circles and the wrist width.  Initially, the
			'---   wrist points are plotted both on the sleeve length.
			'---   This causes the points to create a new center of
			'---   circles.
			'-------------------------------------------------------------
			Locate(BUArmPt, BWristPt, udtSetting.SleeveLength, BWristPt)
			' Each wrist point is moved to SleeveLength from its underarm point along the seam
			' direction, then the front is levelled to the back.
			Locate(FUarmPt, FWristPt, udtSetting.SleeveLength, FWristPt)
			FWristPt.Y = BWristPt.Y
			'------ Add the wristband plus facing
			Select Case udtStyle.SleeveSeam
				' Seam types 1 and 2 give straight facing sides FacingWidth up each seam. Type 3
				' measures FacingWidth along an arc bowed 0.25 toward the underarm.
				Case 1, 2
					Locate(BWristPt, BUArmPt, udtSetting.FacingWidth, GrainPt2)
					AddLineBP(GrainPt2, BWristPt)
					Locate(FWristPt, FUarmPt, udtSetting.FacingWidth, GrainPt1)
					AddLineBP(GrainPt1, FWristPt)
					AddLineBP(BWristPt, FWristPt)
				Case 3
					dpP1.X = BWristPt.X
					dpP1.Y = BWristPt.Y + 0.25
					LocatePtArc(BWristPt, dpP1, BUArmPt, udtSetting.FacingWidth, GrainPt2)
					AddArcBP(GrainPt2, dpP1, BWristPt)
					dpP1.X = FWristPt.X
					dpP1.Y = FWristPt.Y + 0.25
					LocatePtArc(FWristPt, dpP1, FUarmPt, udtSetting.FacingWidth, GrainPt1)
					AddArcBP(GrainPt1, dpP1, FWristPt)
					AddLineBP(BWristPt, FWristPt)
			End Select

			FacingLength = LINELENGTH(FWristPt, BWristPt)
			' The tab opening starts a quarter of the wrist width less 1 from the back wrist and
			' is 1 + FacingWidth wide. Example: wrist 12 and FacingWidth 2 put it at 2 to 5, 3
			' wide.
			Locate(BWristPt, FWristPt, (FacingLength / 4) - 1, Dart)
			Locate(Dart, FWristPt, (1 + udtSetting.FacingWidth), Dart1)
			' The tab base is raised to the facing top (GrainPt2.Y) and rises 7 above it. The
			' facing's top edge is split around the tab.
			Dart.Y = GrainPt2.Y
			Dart1.Y = Dart.Y
			DartTop.X = Dart.X
			DartTop.Y = Dart.Y + 7
			DartTop1.X = Dart1.X
			DartTop1.Y = Dart.Y + 7
			AddLineBP(Dart, DartTop)
			AddLineBP(Dart1, DartTop1)
			AddLineBP(DartTop, DartTop1)
			AddLineBP(GrainPt2, Dart)
			AddLineBP(Dart1, GrainPt1)

			'----- show header
			LocateMid(Dart, Dart1, P0)
			P0.Y = BWristPt.Y
			P1.X = P0.X
			P1.Y = DartTop.Y - 1
			DrawMarkings(P0, P1)
			dpP0.X = P0.X - 0.5
			dpP0.Y = P0.Y
			dpP1.X = dpP0.X
			dpP1.Y = DartTop.Y - 0.5
			DrawMarkings(dpP0, dpP1)
			dpP0.X = P0.X + 0.5
			dpP0.Y = P0.Y
			dpP1.X = dpP0.X
			dpP1.Y = DartTop.Y - 0.5
			DrawMarkings(dpP0, dpP1)
			dpP0.X = P0.X - 0.5
			dpP0.Y = DartTop.Y - 0.5
			dpP1.X = P0.X + 0.5
			dpP1.Y = DartTop.Y - 0.5
			DrawMarkings(dpP0, dpP1)
			DrawMarkings(P1, dpP0)
			DrawMarkings(P1, dpP1)
			If udtSetting.SeamAll > 0 Then AddSeams(124, colCuff, True)

			dpP0.X = FWristPt.X - 2.5
			dpP0.Y = GrainPt1.Y - 0.5

			gsPieceName = "Sleeve Hem Facing"
			DrawText(dpP0, 124)

			' The facing is offset by twice the hem circumference, so the offset grows with the
			' sleeve.
			dpP0.X = udtSetting.SleeveHemCir * 2
			dpP0.Y = 0
			SeparatePieces(124, dpP0)

			' Drawing returns to sleeve layer 119, so calls that follow draw on the sleeve piece
			' rather than the facing.
			gActiveCAD.SetLayer(-1, 119)
			gActiveCAD.SetColor(-1, colSleeve)
		Catch ex As System.Exception
			Dim sMessage As String = Reflection.MethodBase.GetCurrentMethod.Name
			GeneralError(sMessage, ex)
		End Try
	End Sub

End Module
