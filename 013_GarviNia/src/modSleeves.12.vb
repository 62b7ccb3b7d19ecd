Option Strict Off
Option Explicit On
Partial Module modSleeves

	'****************************************************************************************
	'Dart Elbow (front only) Split Sleeve patterns. The Elbow Dist is added to the Back and Front underarm.
	'A dart is taken on the front only for the Elbow Dist.
	Friend Sub DartedSplitSleeve()

		Try

			'Flag for Shirt Sleeve layout
			gbShirtSleeve = False

			'Standard Arm Measurments
			'Given...
			' UArmLength - From Shoulder to Elbow
			' Bicep - Width of upper bicep.  Can be adjusted for a tight fitting sleeve.
			' ... FBicep + BBicep
			' Cap - Cap Height.  Slightly longer front and back cap should be easy to ease.
			' FElbow - Front Elbow.
			' BElbow - Back Elbow.
			'
			'-------------------------------------------------------
			Call GetSleeveCapline(FCapline, BCapline, CapHeight)

			' Cap height is the average of the two caplines times the CapHeight ratio, plus the
			' user's extra. For example, caplines of 10 and 9 with a ratio of 0.5 give 4.75 plus
			' SleeveCapHeight.
			Cap = ((BCapline + FCapline) / 2 * CapHeight) + udtSetting.SleeveCapHeight

			'Calculate the bicep and bust Width.
			BBicep = Math.Sqrt(Math.Pow(BCapline, 2) - Math.Pow(Cap, 2))
			' Each bicep half is the base of a right triangle with the capline as hypotenuse and
			' Cap as height. For example, a capline of 10 and a Cap of 6 give Sqrt(100 - 36) = 8.
			' If Cap exceeds a capline, Math.Sqrt returns NaN and every point built from that half
			' is NaN.
			FBicep = Math.Sqrt(Math.Pow(FCapline, 2) - Math.Pow(Cap, 2))

			Bicep = BBicep + FBicep
			If Bicep > udtMeas.Bicep Then
				Elbow = udtMeas.Bicep - 0.125
			Else
				Elbow = Bicep - 0.25
			End If

			FElbow = udtSetting.SleeveElbowCir / 2
			BElbow = udtSetting.SleeveElbowCir / 2

			' Y grows toward the cap. The underarm line sits at UArmLength and the wrist at
			' UArmLength - SleeveLength, which is 0. The cap top is Cap + ShoulderHeight above the
			' underarm. Back points use negative X and front points positive X.
			SlvLength = Cap + udtSetting.SleeveLength + udtSetting.ShoulderHeight
			UArmLength = udtSetting.SleeveLength
			' Center of the Sleeve
			CenterBicep = -(BBicep - (Bicep / 2))

			'Calculated...
			'   Bicep - Front and Back Bicep
			'    ... BBicep - Back Bicep

			ShldElbow = UArmLength - udtSetting.SleeveElbowDepth

			'Construction points
			dpP0.X = -(BBicep - (BBicep / 8))
			dpP0.Y = UArmLength
			dpP1.X = -(Bicep / 8)
			dpP1.Y = SlvLength

			'CONCP1 and CONCP2 must be passed as a point on the LineSegment to Locate.  Distance is also required.
			'Back Cap
			Distance = BBicep / 8
			Locate(dpP0, dpP1, Distance, Cap1)

			' Front Cap
			PtA.X = -(BBicep - (BBicep / 2))
			PtA.Y = UArmLength
			PtB.X = -(Elbow / 4)
			PtB.Y = ShldElbow
			PtC.X = -(Bicep / 8)
			PtC.Y = SlvLength
			PtD.X = -(BBicep - (BBicep / 8))
			PtD.Y = UArmLength

			FindInt(PtA, PtB, PtC, PtD, Cap2)
			Locate(Cap2, PtA, -0.25, Cap2)

			dpP0.X = -(Bicep / 8)
			dpP0.Y = SlvLength
			dpP1.X = -(BBicep - (BBicep / 8))
			dpP1.Y = UArmLength

			'Back Ease Cap
			Distance = Bicep / 8
			Locate(dpP0, dpP1, Distance, Cap3)

			dpP0.X = FBicep / 2 + FBicep / 4
			dpP0.Y = UArmLength
			dpP1.X = Bicep / 8
			dpP1.Y = SlvLength

			'Back Ease Cap
			Distance = FBicep / 4
			Locate(dpP0, dpP1, Distance, Cap4)

			dpP0.X = Bicep / 8
			dpP0.Y = SlvLength
			dpP1.X = FBicep / 2 + FBicep / 4
			dpP1.Y = UArmLength

			'Back Ease Cap
			Distance = Bicep / 8
			Locate(dpP0, dpP1, Distance, Cap5)

			'Calculate the hemline based on sleeve style
			Dim dHem As Double

			Select Case udtStyle.SleeveCuff
				Case CuffOptions.CuffOmit
					dHem = udtSetting.SleeveHemCir
				Case Else
					dHem = udtSetting.SleeveCuffLength
			End Select
			' The half wrist is 5/8 of the hem. For example, a hem of 10 gives 6.25.
			dHalfWrist = (dHem / 2) + (dHem / 8)

			'Underarm points
			BUArmPt.X = -BBicep
			BUArmPt.Y = UArmLength
			BElbowPt.X = -BElbow
			BElbowPt.Y = ShldElbow
			BWristPt.X = -dHalfWrist
			BWristPt.Y = BUArmPt.Y - udtSetting.SleeveLength

			FUarmPt.X = FBicep
			FUarmPt.Y = UArmLength
			FElbowPt.X = FElbow
			FElbowPt.Y = ShldElbow
			FWristPt.X = dHalfWrist
			FWristPt.Y = BUArmPt.Y - udtSetting.SleeveLength

			'-----------------------------------------------------------------------------
			' SIDE OF PATTERN
			'-----------------------------------------------------------------------------
			'
			gActiveCAD.SetLayer(-1, 119)       ' Leave option at -1 to not change symbol option
			' Layer 119 holds the back piece and layer 120 the front piece, matching the labels
			' drawn below.
			gActiveCAD.SetColor(-1, colSleeve)

			''Default the ease at the center.

			dpP1.X = -(BBicep - 0.25)
			dpP1.Y = BUArmPt.Y
			AddArcBP((BUArmPt), dpP1, ((Cap1)))
			BCap1 = LENGTHOFARC(BUArmPt, dpP1, ((Cap1)))

			' The same 0.23 offset from Cap2 is repeated for every line that meets there. All
			' copies must stay equal, or the cap and dart lines will not join.
			dpP0.X = Cap2.X + 0.23
			dpP0.Y = Cap2.Y
			AddLineBP((Cap1), dpP0)
			BCap2 = LINELENGTH((Cap1), dpP0)

			' Ease and notch markings are only drawn when the armhole is not lined.
			If udtStyle.ArmholeType <> ArmholeStyleEnum.LinedArmhole Then
				Locate((Cap1), (Cap3), 1.5, dpEasePt)
				EaseCircleMarking(dpEasePt)
			End If

			' This replaces the wrist X set above, so the back underarm curve ends half a unit
			' outside the elbow point.
			BWristPt.X = BElbowPt.X - 0.5
			BWristPt.Y = BUArmPt.Y - udtSetting.SleeveLength
			AddArcBP((BUArmPt), BElbowPt, BWristPt)

			'Move the back wrist point toward the center of the sleeve to be the notch position
			Dim dpNotchPt As New Point2d
			dpNotchPt.X = BWristPt.X + (dHem / 4)
			dpNotchPt.Y = BWristPt.Y

			'Draw the cuff line
			AddLineBP(BWristPt, dpNotchPt)
			Dim dpFrontWrist As Point2d
			' The back cuff segment is dHem/4 and the front segment is dHem*0.75, so together they
			' equal the hem. For example, 2.5 + 7.5 = 10. This matches gdFinWrist below.
			dpFrontWrist.X = FWristPt.X - (dHem * 0.75)
			dpFrontWrist.Y = FWristPt.Y

			'Add the dart
			DartPoint = LocateMid1(dpNotchPt, dpFrontWrist)

			' The dart point sits halfway between the two cuff points, raised to elbow height.
			DartPoint.Y = BElbowPt.Y
			'Draw the dart legs and Intersects the notch point.
			AddLineBP(dpNotchPt, DartPoint)

			' Draw dart leg.  Get the dart leg down as far as possible
			Select Case udtStyleText.SleeveTreatment
				' The style strings must match the SleeveTreatment text exactly. Any other value
				' draws no markings.
				Case "Back Flounce Inset", "Back Ruffle Inset", "Back Wing Inset"
					'Now draw the insert
					CircleMarking(DartPoint)
					' For inset styles the dart length is the lower leg only. The Dart Seam styles
					' below add the upper leg as well.
					gdDartLength = LINELENGTH(DartPoint, dpNotchPt)
				Case Else
			End Select

			'Put a circle and a legth on the back leg of the back dart
			Select Case udtStyleText.SleeveTreatment
				Case "Back Flounce Inset", "Back Ruffle Inset", "Back Wing Inset", "Dart Seam Flounce", "Dart Seam Ruffle"
					Locate(dpNotchPt, DartPoint, 1.0, dpP1)
					CircleMarking(dpP1)
				Case Else
			End Select

			dpP1.X = Cap2.X + 0.23
			dpP1.Y = Cap2.Y
			AddLineBP(DartPoint, dpP1)
			' Put a circle and a length on the back leg of the dart.
			Select Case udtStyleText.SleeveTreatment
				Case "Dart Seam Flounce", "Dart Seam Ruffle"
					LegLength = LINELENGTH(DartPoint, dpNotchPt)
					gdDartLength = LegLength + LINELENGTH(DartPoint, dpP1)
				Case Else
			End Select


			'Put the underlarm grainline on.
			dpP2.X = BWristPt.X + 1.5
			dpP2.Y = BElbowPt.Y + 1.0
			dpP1.X = BWristPt.X + 1.5
			dpP1.Y = UArmLength - 1.0
			DrawGrainline(dpP2, dpP1)

			gActiveCAD.SetLayer(-1, 120)       ' Leave option at -1 to not change symbol option
			gActiveCAD.SetColor(-1, colUSleeve)

			AddArcBP((FUarmPt), FElbowPt, FWristPt)

			AddLineBP(FWristPt, dpFrontWrist)
			gdFinWrist = dHem

			AddLineBP(dpFrontWrist, DartPoint)

			' Draw the front leg of the dart.
			Select Case udtStyleText.SleeveTreatment
				Case "Back Flounce Inset", "Back Ruffle Inset", "Back Wing Inset"
					CircleMarking(DartPoint)
				Case Else
			End Select
			Select Case udtStyleText.SleeveTreatment
				Case "Dart Seam Flounce", "Dart Seam Ruffle", "Back Flounce Inset", "Back Ruffle Inset", "Back Wing Inset"
					Locate(dpFrontWrist, DartPoint, 1.0, dpP1)
					CircleMarking(dpP1)
				Case Else
			End Select

			dpP1.X = Cap2.X + 0.23
			dpP1.Y = Cap2.Y
			' Draw the front leg of the dart.
			AddLineBP(DartPoint, dpP1)

			' Draw the back ears.
			dpP0.X = Cap2.X + 0.23
			dpP0.Y = Cap2.Y

			AddLineBP(dpP0, Cap3)
			LegLength = LINELENGTH(dpP0, Cap3)

			dpP0.X = 0
			dpP0.Y = SlvLength
			dpP1.X = -0.25
			dpP1.Y = SlvLength
			AddArcBP((dpP0), dpP1, ((Cap3)))
			' The back ear length includes the straight leg measured just above.
			BCap3 = LENGTHOFARC(dpP0, dpP1, ((Cap3))) + LegLength
			' The back cap length is the sum of the underarm curve, the straight line and the ear.
			gdBCapLength = BCap1 + BCap2 + BCap3

			' Draw the front ears.
			dpP0.X = 0
			dpP0.Y = SlvLength
			dpP1.X = 0.25
			dpP1.Y = SlvLength
			AddArcBP(dpP0, dpP1, ((Cap5)))
			FCap1 = LENGTHOFARC(dpP0, dpP1, ((Cap5)))

			AddLineBP((Cap4), (Cap5))
			FCap2 = LINELENGTH((Cap4), (Cap5))

			dpP1.X = FBicep - 0.25
			dpP1.Y = UArmLength
			AddArcBP((Cap4), dpP1, FUarmPt)

			FCap3 = LENGTHOFARC((Cap4), dpP1, FUarmPt)
			gdFCapLength = FCap1 + FCap2 + FCap3

			If udtStyle.ArmholeType <> ArmholeStyleEnum.LinedArmhole Then
				EaseCircleMarking(Cap4)
				' The distance is what remains of gdFArmBot after the curve FCap3. The mark
				' therefore lands gdFArmBot along the cap from the underarm, as long as that
				' exceeds FCap3.
				Locate((Cap4), (Cap5), gdFArmBot - FCap3, dpP1)
				FilledRectangleMarking(dpP1)
			End If

			If udtStyle.ArmholeType <> ArmholeStyleEnum.LinedArmhole Then
				dpP0.X = Cap2.X + 0.23
				dpP0.Y = Cap2.Y
				' This is the back counterpart of the front mark, measured from Cap1 after
				' subtracting the back underarm curve.
				Locate((Cap1), dpP0, gdBArmBot - BCap1, P0)
				FilledCircleMarking(P0)
			End If

			CalcSleeveCapDiff(FUarmPt, BUArmPt, SlvLength, CapDiff)

			'Cap Diff increases with the increase of the elbow ease.
			dpP0.X = -CapDiff
			dpP0.Y = BWristPt.Y + 1.0
			dpP1.X = -CapDiff
			dpP1.Y = SlvLength - 2
			DrawGrainline(dpP0, dpP1)

			'Notch in the front cap.
			dpP0.X = -CapDiff
			dpP0.Y = SlvLength
			dpP1.X = -CapDiff
			dpP1.Y = SlvLength - 0.25
			DrawNotch(dpP0, dpP1)

			' Write PieceName
			dpP0.X = -1.0
			dpP0.Y = SlvLength - 3.0
			gsPieceName = udtStyleText.SleeveStyle & " Sleeve Front"
			DrawText(dpP0, 120)

			dpP0.X = Cap1.X
			dpP0.Y = Cap2.Y - 5.0
			gsPieceName = udtStyleText.SleeveStyle & " Sleeve Back"
			DrawText(dpP0, 119)

			' Seam allowances are added to each layer only when SeamAll is positive.
			If udtSetting.SeamAll > 0 Then AddSeams(119, colSleeve, True)
			If udtSetting.SeamAll > 0 Then AddSeams(120, colUSleeve, True)

			' Separate pieces for an easy to see view of the pattern pieces.
			dpP0.X = -3.0
			dpP0.Y = 0.0
			SeparatePieces(119, dpP0)

			' Draw the dart leg for the diff dart.
			Select Case udtStyleText.SleeveTreatment
				Case "Dart Seam Flounce", "Dart Seam Ruffle", "Back Flounce Inset", "Back Ruffle Inset", "Back Wing Inset"
					DrawSleeveTreatment(SlvLength, FUarmPt, BUArmPt, XOffset)  'SUB Routine is in modCollectionsSleeves

				Case Else
			End Select

		Catch ex As Exception
			GeneralError(System.Reflection.MethodBase.GetCurrentMethod().Name, ex)
		End Try
	End Sub

	Friend Sub ShortCapSleeve()

		Try

			'Flag for Shirt Sleeve layout
			gbShirtSleeve = False

			'Given...
			' UArmLength - From Shoulder to Elbow
			' Bicep - Width of upper bicep.  Can be adjusted for a tight fitting sleeve.
			' ... FBicep + BBicep
			' Cap - Cap Height.  Slightly longer front and back cap should be easy to ease.
			'-------------------------------------------------------

			'Calculate Cap height and shape the Sleeve
			FCapline = gdFArmLength + udtSetting.SleeveCapEase
			' The caplines are the armhole lengths plus the cap ease.
			BCapline = gdBArmLength + udtSetting.SleeveCapEase

			'Changed the CapHeight to User edited
			Select Case udtStyle.ArmholeType
				Case ArmholeStyleEnum.FittedArmhole
					CapHeight = 0.4 - gdCapIncrement
				Case ArmholeStyleEnum.LinedArmhole
					CapHeight = 0.2 - gdCapIncrement
				Case Else
					CapHeight = 0.6 - gdCapIncrement
			End Select
			'---------------------------------------------------------------
			'
			Cap = ((BCapline + FCapline) / 2 * CapHeight) + udtSetting.SleeveCapHeight

			' Calculate the bicep and bust Width.
			BBicep = Math.Sqrt(Math.Pow(BCapline, 2) - Math.Pow(Cap, 2))
			FBicep = Math.Sqrt(Math.Pow(FCapline, 2) - Math.Pow(Cap, 2))

			Bicep = BBicep + FBicep

			' Cap is dropped only after the bicep widths are computed, so the widths use the
			' undropped height. Moving this line above would change them.
			Cap = Cap - 0.5		'drop the cap by 1/2 inch for a tighter fit

			' Here's a LITTLE formula that goes WAY into default values.  This
			' adjusment limits the Front Elbow ease to something SLIGHTLY reasonable.
			' The reason that I'd like to place a LIMIT on the elbow ease is this.
			' Often I'll make a pattern that's roomy through the armhole.  The UARM
			' can easily be too small.  The purpose of the ELBOW EASE is to allow
			'reasonable movment in the elbow without turning the sleeve into a series
			'of friendly waves.

			If Bicep > udtMeas.Bicep Then
				Elbow = udtMeas.Bicep - (1 / 8)
			Else
				Elbow = Bicep - (2 / 8)
			End If

			FElbow = udtSetting.SleeveElbowCir / 2
			BElbow = udtSetting.SleeveElbowCir / 2


			SlvLength = Cap + udtSetting.SleeveLength + udtSetting.ShoulderHeight
			UArmLength = udtSetting.SleeveLength
			' Center of the Sleeve
			CenterBicep = -(BBicep - (Bicep / 2))
			ShldElbow = UArmLength - udtSetting.SleeveElbowDepth

			'Half of the hem circumference.
			dHalfWrist = Bicep / 2
			'-------------------------------------------------------
			'Calculated...
			'   Bicep - Front and Back Bicep
			'   BBicep - Back Bicep


			'Construction points
			dpP0.X = -(BBicep - (BBicep / 8))
			dpP0.Y = UArmLength
			dpP1.X = -(Bicep / 8)
			dpP1.Y = SlvLength

			'CONCP1 and CONCP2 must be passed as a point on the LineSegment to Locate.  Distance is also required.
			' Back Cap
			Distance = BBicep / 8
			Locate(dpP0, dpP1, Distance, Cap1)

			' Front Cap
			PtA.X = -(BBicep - (BBicep / 2))
			PtA.Y = UArmLength
			PtB.X = -(Elbow / 4)
			PtB.Y = ShldElbow
			PtC.X = -(Bicep / 8)
			PtC.Y = SlvLength
			PtD.X = -(BBicep - (BBicep / 8))
			PtD.Y = UArmLength

			FindInt(PtA, PtB, PtC, PtD, Cap2)
			Locate(Cap2, PtA, -0.25, Cap2)

			dpP0.X = -(Bicep / 8)
			dpP0.Y = SlvLength
			dpP1.X = -(BBicep - (BBicep / 8))
			dpP1.Y = UArmLength
			'Back Ease Cap
			Distance = Bicep / 8
			Locate(dpP0, dpP1, Distance, Cap3)

			dpP0.X = FBicep / 2 + FBicep / 4
			dpP0.Y = UArmLength
			dpP1.X = Bicep / 8
			dpP1.Y = SlvLength
			'Back Ease Cap
			Distance = FBicep / 4
			Locate(dpP0, dpP1, Distance, Cap4)

			dpP0.X = Bicep / 8
			dpP0.Y = SlvLength
			dpP1.X = FBicep / 2 + FBicep / 4
			dpP1.Y = UArmLength
			'Back Ease Cap
			Distance = Bicep / 8
			Locate(dpP0, dpP1, Distance, Cap5)

			'Underarm points
			BUArmPt.X = -(BBicep)
			BUArmPt.Y = UArmLength
			BElbowPt.X = -(BElbow)
			BElbowPt.Y = ShldElbow
			FUarmPt.X = FBicep
			FUarmPt.Y = UArmLength
			FElbowPt.X = FElbow
			FElbowPt.Y = ShldElbow

			' The short sleeve hem is level with Cap4.
			FWristPt.X = Cap4.X
			FWristPt.Y = Cap4.Y

			MidHem.X = 0
			' The hem curves half a unit toward the cap at the center.
			MidHem.Y = FWristPt.Y + 0.5

			'-----------------------------------------------------------------------------
			' SIDE OF PATTERN
			'-----------------------------------------------------------------------------
			gActiveCAD.SetLayer(-1, 119)       ' Leave option at -1 to not change symbol option
			gActiveCAD.SetColor(-1, colSleeve)

			dpP0.X = 0
			dpP0.Y = FWristPt.Y

			' The back hem end is where the back cap line crosses the horizontal line through the
			' front hem end.
			FindInt(Cap3, Cap1, FWristPt, dpP0, BWristPt)
			AddLineBP(BWristPt, Cap3)
			BCap2 = LINELENGTH(BWristPt, Cap3)
			dpP0.X = 0
			dpP0.Y = SlvLength
			dpP1.X = -0.25
			dpP1.Y = SlvLength

			AddArcBP((dpP0), dpP1, ((Cap3)))
			BCap3 = LENGTHOFARC(dpP0, dpP1, ((Cap3)))

			'the length of the bottom of the sleeve
			gdBCapLength = BCap2 + BCap3

			Locate((Cap3), BWristPt, gdBArmTop - BCap3, P0)
			FilledCircleMarking(P0)

			dpP0.X = 0
			dpP0.Y = SlvLength
			dpP1.X = 0.25
			dpP1.Y = SlvLength

			AddArcBP(dpP0, dpP1, ((Cap5)))
			FCap1 = LENGTHOFARC(dpP0, dpP1, ((Cap5)))

			LocatePtArc(dpP0, dpP1, Cap5, gdFArmTop, P0)
			FilledRectangleMarking(P0)

			AddLineBP((Cap4), (Cap5))
			FCap2 = LINELENGTH((Cap4), (Cap5))

			gdFCapLength = FCap1 + FCap2

			AddArcBP(BWristPt, MidHem, FWristPt)

			' CapDiff is zero, so the grainline and notch sit on the center line.
			CapDiff = 0

			dpP0.X = 0
			dpP0.Y = SlvLength - 1
			dpP1.X = 0
			dpP1.Y = SlvLength - 2
			DrawGrainline(dpP0, dpP1)

			dpP0.X = 0
			dpP0.Y = SlvLength
			dpP1.X = 0
			dpP1.Y = SlvLength - 0.25
			DrawNotch(dpP0, dpP1)


			dpP0.X = -1.0
			dpP0.Y = SlvLength - 1.0
			gsPieceName = udtStyleText.SleeveStyle & " Sleeve"
			DrawText(dpP0, 119)


			If udtSetting.SeamAll > 0 Then AddSeams(119, colSleeve, True)

		Catch ex As Exception
			GeneralError(System.Reflection.MethodBase.GetCurrentMethod().Name, ex)
		End Try
	End Sub

	' This module generates the half circle sleeve pattern.
	Friend Sub HalfCircleSleeve()
		Try

			'Flag for Shirt Sleeve layout
			gbShirtSleeve = False

			gActiveCAD.SetLayer(-1, 119)       ' Leave option at -1 to not change symbol option
			gActiveCAD.SetColor(-1, colSleeve)

			' Rather than HemCircle being 1/4 of the Arms and Shoulder + HeadChest + Shoulder + Arms,
			' Lets make the Hemcircle 1/4 of the UArm Plus Shoulder.
			Dim iBasic As Integer
			Dim HemRadius As Double
			' The radius is (F + B) / pi, so the half circle's length, pi * r, equals the armhole
			' length. For example, 18.85 gives r of about 6.
			HemRadius = CDbl((gdFArmLength + gdBArmLength) / 6.28318530717958 * 2.0)
			' CInt rounds to the nearest whole number, with halves going to even. For example,
			' 22.5 becomes 22.
			iBasic = CInt(udtSetting.SleeveLength)

			dpP0.X = -HemRadius
			dpP0.Y = iBasic
			dpP1.X = 0
			dpP1.Y = iBasic - HemRadius
			dpP2.X = HemRadius
			dpP2.Y = iBasic
			' This is the inner half circle, centered at (0, iBasic), forming the armhole edge.
			AddArcBP((dpP0), dpP1, dpP2)

			dpP0.X = -HemRadius
			dpP0.Y = iBasic
			dpP1.X = -(HemRadius + iBasic)
			dpP1.Y = iBasic
			AddLineBP(dpP0, dpP1)

			dpP0.X = HemRadius
			dpP0.Y = iBasic
			dpP1.X = HemRadius + iBasic
			dpP1.Y = iBasic
			AddLineBP(dpP0, dpP1)

			dpP0.X = -(HemRadius + iBasic)
			dpP0.Y = iBasic
			dpP1.X = 0
			dpP1.Y = -HemRadius
			dpP2.X = iBasic + HemRadius
			dpP2.Y = iBasic
			' The outer arc is concentric with radius HemRadius + iBasic. The point (0,
			' -HemRadius) lies on it, so the sleeve length equals the ring width.
			AddArcBP((dpP0), dpP1, ((dpP2)))

			' The label position is fixed and does not depend on the radius.
			dpP0.X = 5
			dpP0.Y = iBasic - 10

			'Now put the name inside.
			gsPieceName = "Half Circle Sleeve"
			DrawStyleText(dpP0, 119)

			If udtSetting.SeamAll > 0 Then AddSeams(119, colSleeve, True)

		Catch ex As Exception
			GeneralError(System.Reflection.MethodBase.GetCurrentMethod().Name, ex)
		End Try
	End Sub
End Module
