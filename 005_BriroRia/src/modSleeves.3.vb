' Draws three sleeve patterns into the active CAD drawing on the sleeve layer. The first is a flat
' circle sleeve made of two circles. The other two are a puff sleeve and a leg-of-mutton sleeve,
' each drafted as a cap from the armhole lengths and then spread by rotating points about two
' pivots. All three methods share module-level working points (dpP0, dpP1, Cap1–Cap5, PtA–PtD) and
' settings, and overwrite them step by step, so the order of assignments matters. Each method
' resets gdCapDiff and labels the piece. The puff and leg-of-mutton methods also publish
' gdSleeveSloperYOffset and gdBicepWidth, and add seams when SeamAll is positive.
Option Strict Off
Option Explicit On

Imports CADEngineCAMEO

Partial Module modSleeves
	
	Friend Sub OffsetCircleSleeve()
		gActiveCAD.SetLayer(-1, LayerNumbers.SleeveLayer)
		gActiveCAD.SetColor(-1, colSleeve)
		
		' The inner circle's circumference is the whole armhole (back plus front), so its radius
		' is that length over 2π. For example, a total of 18 gives a radius of about 2.865.
		CircleLength = gdBArmLength + gdFArmLength
		CRadius = CircleLength / 6.28318530717958
		CCenter.X = 0
		CCenter.Y = 0
		CCircum.X = 0
		CCircum.Y = CRadius
		Call AddCircleBP(CCenter, CCircum)
		
		' The outer circle is centered on the inner circle's lowest point (0, -CRadius), and its
		' point lies SleeveLength + 2·CRadius away. Its top therefore sits exactly SleeveLength
		' above the inner circle's top.
		dpP0.X = CCenter.X
		dpP0.Y = CCenter.Y - CRadius
		CCircum.Y = (udtSetting.SleeveLength + CRadius)
		Call AddCircleBP(dpP0, CCircum)
		
		
		' Seam circles are drawn as offsets: the inner one shrinks by SeamAll and the outer one
		' grows by SeamAll. Last fetches the handle of the entity just added so it can be
		' recolored from the sleeve color to the seam color.
		If udtSetting.SeamAll > 0 Then
			CCircum.Y = CRadius - udtSetting.SeamAll
			Call AddCircleBP(CCenter, CCircum)
			bReturnVal = gActiveCAD.Last(glEHandle0)
			gActiveCAD.SetColor(glEHandle0, colSeams)
			
			dpP0.X = CCenter.X
			dpP0.Y = CCenter.Y - CRadius
			CCircum.Y = (udtSetting.SleeveLength + CRadius + udtSetting.SeamAll)
			Call AddCircleBP(dpP0, CCircum)
			bReturnVal = gActiveCAD.Last(glEHandle0)
			gActiveCAD.SetColor(glEHandle0, colSeams)
		End If
		
		' The label is placed 2 units to the right of the inner circle's edge.
		dpP0.X = CRadius + 2
		dpP0.Y = 0
		gsPieceName = (udtStyleText.SleeveStyle & " Sleeve")
		Call DrawText(dpP0, LayerNumbers.SleeveLayer)
		
		gdCapDiff = 0
		gdBCapDiff = 0
	End Sub
	
	Friend Sub PuffSleeve()
		Try 
			gbShirtSleeve = False
			FCapline = gdFArmLength
			BCapline = gdBArmLength
			
			' Full and three-quarter sleeves override the gathers setting with 2.5 and use a lower
			' cap fraction. Every other type keeps the configured gathers and a 0.7 fraction.
			Select Case giGarmentType ' 13 Full Sleeve, 14 Three Quarter Sleeve
				Case GarmentTypes.Sleeve_Full, GarmentTypes.Sleeve_Three_Quarter
					udtSetting.SleeveGathers = 2.5
					CapHeight = 0.5 - gdCapIncrement
                Case Else
                    CapHeight = 0.7 - gdCapIncrement
			End Select
			
			' Cap height is the mean cap line times the fraction, and each half bicep follows by
			' Pythagoras. For example, BCapline 9, FCapline 8 and fraction 0.7 give Cap = 5.95,
			' BBicep ≈ 6.753 and FBicep ≈ 5.348. If Cap exceeds a cap line, Math.Sqrt returns NaN.
			Cap = (((BCapline + FCapline) / 2) * CapHeight)
			BBicep = System.Math.Sqrt(System.Math.Pow(BCapline, 2) - System.Math.Pow(Cap, 2))
			FBicep = System.Math.Sqrt(System.Math.Pow(FCapline, 2) - System.Math.Pow(Cap, 2))
			Bicep = BBicep + FBicep
			' The elbow width is limited by the measured bicep when the drafted bicep is wider.
			If Bicep > udtMeas.Bicep Then
				Elbow = udtMeas.Bicep - 0.125
			Else
				Elbow = Bicep - 0.25
			End If
			
			FElbow = (udtSetting.SleeveElbowCir / 2)
			BElbow = (udtSetting.SleeveElbowCir / 2)
			
			' Coordinates put the wrist at y = 0, the underarm at y = SleeveLength and the cap top
			' at SlvLength, with x = 0 as the center line. The back lies at negative x and the
			' front at positive x.
			SlvLength = Cap + udtSetting.SleeveLength
			UArmLength = udtSetting.SleeveLength
			CenterBicep = -(BBicep - (Bicep / 2))
			ShldElbow = UArmLength - udtSetting.SleeveElbowDepth
			
			If udtStyle.SleeveCuff > 0 Then
				
				' Wrist is a half-width chosen per cuff type. For example, a tennis cuff with
				' SleeveHemCir 10 gives (10 + 1) / 2 = 5.5. Round convertible cuffs add 1 unless
				' the placket is Tailored or Bias Bound.
				Select Case udtStyle.SleeveCuff
					Case CuffTypes.Cuff_Square_Convertible
						Wrist = udtSetting.SleeveCuffLength / 2
						
					Case CuffTypes.Cuff_Round_Convertible, CuffTypes.Cuff_Round_Convertible_Dec_3, CuffTypes.Cuff_Round_Convertible_Ply_2, CuffTypes.Cuff_Round_Convertible_Pointed_Split, CuffTypes.Cuff_Round_Convertible_Square_Corner_Single_Button, CuffTypes.Cuff_Point_Square_Corner_single
						Select Case udtStyleText.SleevePlacket
							Case "Tailored", "Bias Bound"
								Wrist = udtSetting.SleeveCuffLength / 2
							Case Else
								Wrist = (udtSetting.SleeveCuffLength + 1) / 2
						End Select
						
					Case CuffTypes.Cuff_Round_Tennis
						Wrist = (udtSetting.SleeveHemCir + 1) / 2
						
					Case Else
						Wrist = udtSetting.SleeveHemCir / 2
						
				End Select
            Else
                    Wrist = udtSetting.SleeveHemCir / 2
			End If
			
			' Cap1 to Cap5 are guide points on the cap. Each comes from Locate on a line between a
			' bicep-side point at underarm height and a point Bicep/8 off center at the cap top.
			dpP0.X = -(BBicep - (BBicep / 8))
			dpP0.Y = UArmLength
			dpP1.X = -(Bicep / 8)
			dpP1.Y = SlvLength
			Distance = BBicep / 8
			Call Locate(dpP0, dpP1, Distance, Cap1)
			
			PtA.X = -(BBicep - (BBicep / 2))
			PtA.Y = UArmLength
			PtB.X = -(Elbow / 4)
			PtB.Y = ShldElbow
			PtC.X = -(Bicep / 8)
			PtC.Y = SlvLength
			PtD.X = -(BBicep - (BBicep / 8))
			PtD.Y = UArmLength
			' Cap2 is the intersection of line PtA–PtB with line PtC–PtD. It is then shifted by
			' -0.25 with respect to PtA.
			Call modCalculations.FindInt(PtA, PtB, PtC, PtD, Cap2)
			Call modCalculations.Locate(Cap2, PtA, -0.25, Cap2)
			
			dpP0.X = -(Bicep / 8)
			dpP0.Y = SlvLength
			dpP1.X = -(BBicep - (BBicep / 8))
			dpP1.Y = UArmLength
			Distance = Bicep / 8
			Call Locate(dpP0, dpP1, Distance, Cap3)
			
			dpP0.X = (FBicep / 2) + (FBicep / 4)
			dpP0.Y = UArmLength
			dpP1.X = Bicep / 8
			dpP1.Y = SlvLength
			Distance = FBicep / 4
			Call Locate(dpP0, dpP1, Distance, Cap4)
			
			dpP0.X = Bicep / 8
			dpP0.Y = SlvLength
			dpP1.X = (FBicep / 2) + (FBicep / 4)
			dpP1.Y = UArmLength
			Distance = Bicep / 8
			Call Locate(dpP0, dpP1, Distance, Cap5)
			
			BUArmPt.X = -BBicep
			BUArmPt.Y = UArmLength
			BElbowPt.X = -BElbow
			BElbowPt.Y = ShldElbow
			BWristPt.X = -Wrist
			BWristPt.Y = (BUArmPt.Y - udtSetting.SleeveLength)
			
			FUarmPt.X = FBicep
			FUarmPt.Y = UArmLength
			FElbowPt.X = FElbow
			FElbowPt.Y = ShldElbow
			FWristPt.X = Wrist
			FWristPt.Y = (BUArmPt.Y - udtSetting.SleeveLength)
			
			' Gathers scale the armhole top length, and the excess is split four ways. For
			' example, tops summing to 10 with factor 2.5 give 25, so GAmount = (25 - 10) / 4 =
			' 3.75. INCHtoRAD turns that amount into an angle measured at Pivot1 against Cap2.
			Gathers = ((gdBArmTop + gdFArmTop) * udtSetting.SleeveGathers)
			GAmount = (Gathers - (gdBArmTop + gdFArmTop)) / 4
			Pivot1.X = Cap2.X
			Pivot1.Y = 0
			Pivot2.X = Cap4.X
			Pivot2.Y = 0
			DartAngle = modCalculations.INCHtoRAD(Pivot1, Cap2, GAmount)

			gActiveCAD.SetLayer(-1, LayerNumbers.SleeveLayer)
			gActiveCAD.SetColor(-1, colSleeve)

			' Each back point is rotated about Pivot1 by 1.5 × DartAngle, keeping its distance
			' from the pivot. Front points later use Pivot2 and the negative angle to spread the
			' other way. A point must be rotated before it is drawn or measured.
			LegLength = modCalculations.LINELENGTH(Pivot1, BUArmPt)
			modCalculations.LinePt(Pivot1, BUArmPt, LegLength, DartAngle * 1.5, BUArmPt)
			LegLength = modCalculations.LINELENGTH(Pivot1, Cap1)
			modCalculations.LinePt(Pivot1, Cap1, LegLength, DartAngle * 1.5, Cap1)
			dpP1.X = BUArmPt.X + 0.25
			dpP1.Y = BUArmPt.Y + 0.1
			Call AddArcBP(BUArmPt, dpP1, Cap1)
			BCap1 = modCalculations.LENGTHOFARC(BUArmPt, dpP1, Cap1)

			LegLength = modCalculations.LINELENGTH(Pivot1, Cap2)
			modCalculations.LinePt(Pivot1, Cap2, LegLength, DartAngle * 1.5, Cap2)

			LegLength = modCalculations.LINELENGTH(Pivot1, Cap3)
			modCalculations.LinePt(Pivot1, Cap3, LegLength, DartAngle * 1.5, Cap3)
			Call AddLineBP(Cap1, Cap3)
			' The back notch sits along Cap1→Cap3 so that the arc plus this distance equals
			' gdBArmBot.
			Call Locate(Cap1, Cap3, (gdBArmBot - BCap1), P0)
			Call FilledCircleMarking(P0)
			
			' The cap top is raised 2 above SlvLength, and each half of the crown is drawn as an
			' arc from the center.
			dpP0.X = 0
			dpP0.Y = SlvLength + 2
			dpP1.X = -0.25
			dpP1.Y = SlvLength + 2
			Call AddArcBP(dpP0, dpP1, Cap3)
			
			dpP0.X = 0
			dpP0.Y = SlvLength + 2
			dpP1.X = 0.25
			dpP1.Y = SlvLength + 2
            LegLength = modCalculations.LINELENGTH(Pivot2, Cap5)
            modCalculations.LinePt(Pivot2, Cap5, LegLength, -DartAngle * 1.5, Cap5)
			Call AddArcBP(dpP0, dpP1, Cap5)
			
			LegLength = modCalculations.LINELENGTH(Pivot2, Cap4)
            modCalculations.LinePt(Pivot2, Cap4, LegLength, -DartAngle * 1.5, Cap4)
			Call AddLineBP(Cap4, Cap5)
			FCap2 = modCalculations.LINELENGTH(Cap4, Cap5)
			
			LegLength = modCalculations.LINELENGTH(Pivot2, FUarmPt)
            modCalculations.LinePt(Pivot2, FUarmPt, LegLength, -DartAngle * 1.5, FUarmPt)
			dpP1.X = FUarmPt.X - 0.25
			dpP1.Y = FUarmPt.Y + 0.1
			Call AddArcBP(Cap4, dpP1, FUarmPt)
			FCap3 = modCalculations.LENGTHOFARC(FUarmPt, dpP1, Cap4)
			
			' The front notch mirrors the back one, matching gdFArmBot with a rectangle marking.
			Call Locate(Cap4, Cap5, (gdFArmBot - FCap3), dpP1)
			Call FilledRectangleMarking(dpP1)
			
			' The wrist points get the same rotation so that the shared points are final before
			' the underarm seam is drawn.
			LegLength = modCalculations.LINELENGTH(Pivot2, FWristPt)
            modCalculations.LinePt(Pivot2, FWristPt, LegLength, -DartAngle * 1.5, FWristPt)
			
			LegLength = modCalculations.LINELENGTH(Pivot1, BWristPt)
            modCalculations.LinePt(Pivot1, BWristPt, LegLength, DartAngle * 1.5, BWristPt)
			
			Call DrawSleeveUnderarmSeam(SlvLength, 0)
			
			dpP0.X = 0
			dpP0.Y = SlvLength - 2
			dpP1.X = 0
			dpP1.Y = BWristPt.Y + 1
			Call DrawGrainline(dpP0, dpP1)
			
			dpP0.X = 0
			dpP0.Y = SlvLength + 2
			dpP1.X = 0
			dpP1.Y = (SlvLength + 2) - 0.25
			Call DrawNotch(dpP0, dpP1)
			
			dpP0.X = -1
			dpP0.Y = SlvLength - 3
			gsPieceName = (udtStyleText.SleeveStyle & " Sleeve")
			Call DrawText(dpP0, LayerNumbers.SleeveLayer)
			
			If udtSetting.SeamAll > 0 Then
				Call AddSeams(LayerNumbers.SleeveLayer, colSleeve, True)
			End If
			
			' These globals pass the sleeve's top offset and its bicep width (the distance between
			' the rotated underarm points) to later steps.
			gdCapDiff = 0
			gdSleeveSloperYOffset = SlvLength
			gdBicepWidth = modCalculations.LINELENGTH(BUArmPt, FUarmPt)
			
		Catch ex As Exception
			' Errors are reported under this method's name. Entities already added stay in the
			' drawing.
			Call GeneralError(System.Reflection.MethodBase.GetCurrentMethod.Name, ex)
		End Try
	End Sub
	
	Friend Sub LegOMuttonSleeve()
		Try 
			gbShirtSleeve = False
			' Unlike the puff sleeve, the cap lines gain 0.15 plus cap ease, and the cap adds the
			' SleeveCapHeight setting. SlvLength also includes ShoulderHeight. Wrist is a quarter
			' of the hem circumference.
			FCapline = gdFArmLength + 0.15 + udtSetting.SleeveCapEase
			BCapline = gdBArmLength + 0.15 + udtSetting.SleeveCapEase
			CapHeight = 0.7 - gdCapIncrement
			Cap = (((BCapline + FCapline) / 2) * CapHeight) + udtSetting.SleeveCapHeight
			BBicep = System.Math.Sqrt(System.Math.Pow(BCapline, 2) - System.Math.Pow(Cap, 2))
			FBicep = System.Math.Sqrt(System.Math.Pow(FCapline, 2) - System.Math.Pow(Cap, 2))
			Bicep = BBicep + FBicep
			If Bicep > udtMeas.Bicep Then
				Elbow = udtMeas.Bicep - 0.125
			Else
				Elbow = Bicep - 0.25
			End If
			
			FElbow = Elbow / 2
			BElbow = Elbow / 2
			
			SlvLength = Cap + udtSetting.SleeveLength + udtSetting.ShoulderHeight
			UArmLength = udtSetting.SleeveLength
			CenterBicep = -(BBicep - (Bicep / 2))
			ShldElbow = UArmLength - udtSetting.SleeveElbowDepth
			Wrist = udtSetting.SleeveHemCir / 4
			
			gActiveCAD.SetLayer(-1, LayerNumbers.SleeveLayer)
			gActiveCAD.SetColor(-1, colSleeve)
			
			dpP0.X = -(BBicep - (BBicep / 8))
			dpP0.Y = UArmLength
			dpP1.X = -(Bicep / 8)
			dpP1.Y = SlvLength
			Distance = BBicep / 8
			Call Locate(dpP0, dpP1, Distance, Cap1)
			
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
			Distance = Bicep / 8
			Locate(dpP0, dpP1, Distance, Cap3)
			
			dpP0.X = (FBicep / 2) + (FBicep / 4)
			dpP0.Y = UArmLength
			dpP1.X = Bicep / 8
			dpP1.Y = SlvLength
			Distance = FBicep / 4
			Locate(dpP0, dpP1, Distance, Cap4)
			
			dpP0.X = Bicep / 8
			dpP0.Y = SlvLength
			dpP1.X = (FBicep / 2) + (FBicep / 4)
			dpP1.Y = UArmLength
			Distance = Bicep / 8
			Locate(dpP0, dpP1, Distance, Cap5)
			
			Cap0.X = 0
			Cap0.Y = SlvLength

			BUArmPt.X = -BBicep
			BUArmPt.Y = UArmLength
			BElbowPt.X = -BElbow
			BElbowPt.Y = ShldElbow
			
			FUarmPt.X = FBicep
			FUarmPt.Y = UArmLength
			FElbowPt.X = FElbow
			FElbowPt.Y = ShldElbow
			' The front wrist sits three wrist quarters to the right of the bicep center.
			FWristPt.X = CenterBicep + (Wrist * 3)
			FWristPt.Y = (BUArmPt.Y - udtSetting.SleeveLength)
			
			BElbowLength = modCalculations.LINELENGTH(BUArmPt, BElbowPt)
			' FUarmPt is moved along the line from the front elbow so that the front
			' underarm-to-elbow length equals the back one.
			Locate(FElbowPt, FUarmPt, BElbowLength, FUarmPt)
			dpP0.X = 0
			dpP0.Y = SlvLength
			dpP1.X = 0
			dpP1.Y = 0
			' The spread angle comes from a fixed 8 units measured over the full center line, not
			' from the gathers setting. The pivots sit 3 units from each underarm toward its
			' elbow.
			DartAngle = INCHtoRAD(dpP0, dpP1, 8)
			Locate(BUArmPt, BElbowPt, 3, Pivot1)
			Locate(FUarmPt, FElbowPt, 3, Pivot2)
			LegLength = LINELENGTH(Pivot1, BUArmPt)
			LinePt(Pivot1, BUArmPt, LegLength, DartAngle, BUArmPt)
			dpP1.X = BUArmPt.X + 0.25
			dpP1.Y = BUArmPt.Y
			LegLength = LINELENGTH(Pivot1, Cap1)
			LinePt(Pivot1, Cap1, LegLength, DartAngle, Cap1)
			Call AddArcBP(BUArmPt, dpP1, Cap1)
			BCap1 = LENGTHOFARC(BUArmPt, dpP1, Cap1)
			LegLength = LINELENGTH(Pivot1, Cap2)
			LinePt(Pivot1, Cap2, LegLength, DartAngle, Cap2)
			LegLength = LINELENGTH(Pivot1, Cap3)
			LinePt(Pivot1, Cap3, LegLength, DartAngle, Cap3)
			Call AddLineBP(Cap1, Cap3)
			' The three back segments are summed into gdBCapLength, and the front ones into
			' gdFCapLength.
			BCap2 = LINELENGTH(Cap1, Cap3)
			Call Locate(Cap1, Cap3, (gdBArmBot - BCap1), P0)
			Call FilledCircleMarking(P0)
			' The crown is raised 3 here, compared with 2 in the puff sleeve.
			Cap0.Y = Cap0.Y + 3
			dpP1.X = -0.25
			dpP1.Y = SlvLength + 3
			Call AddArcBP(Cap0, dpP1, Cap3)
			BCap3 = LENGTHOFARC(Cap0, dpP1, Cap3)
			gdBCapLength = BCap1 + BCap2 + BCap3
			dpP1.X = 0.25
			dpP1.Y = SlvLength + 3
			LegLength = LINELENGTH(Pivot2, Cap5)
			LinePt(Pivot2, Cap5, LegLength, -DartAngle, Cap5)
			Call AddArcBP(Cap0, dpP1, Cap5)
			FCap1 = LENGTHOFARC(Cap0, dpP1, Cap5)
			LegLength = LINELENGTH(Pivot2, Cap4)
			LinePt(Pivot2, Cap4, LegLength, -DartAngle, Cap4)
			Call AddLineBP(Cap4, Cap5)
			FCap2 = LINELENGTH(Cap4, Cap5)
			LegLength = LINELENGTH(Pivot2, FUarmPt)
			LinePt(Pivot2, FUarmPt, LegLength, -DartAngle, FUarmPt)
			dpP1.X = FUarmPt.X - 0.25
			dpP1.Y = FUarmPt.Y
			Call AddArcBP(Cap4, dpP1, FUarmPt)
			FCap3 = LENGTHOFARC(Cap4, dpP1, FUarmPt)
			gdFCapLength = FCap1 + FCap2 + FCap3
			Call Locate(Cap4, Cap5, (gdFArmBot - FCap3), dpP1)
			Call FilledRectangleMarking(dpP1)
			Call AddLineBP(FUarmPt, FElbowPt)
			Call AddLineBP(FElbowPt, FWristPt)
			LegLength = LINELENGTH(FElbowPt, FWristPt)
			' P0 lies Wrist along the line from the origin toward the back elbow midpoint. P1 and
			' P2 are that same direction rotated by ±gdRAngle at distance Wrist, and they anchor
			' the lower back sleeve and the hem curve.
			dpP0.X = 0
			dpP0.Y = 0
			dpP1.X = -(BElbow / 2)
			dpP1.Y = ShldElbow
			Call Locate(dpP0, dpP1, Wrist, P0)
			Call modCalculations.LinePt(dpP0, P0, Wrist, gdRAngle, P1)
			Call modCalculations.LinePt(dpP0, P0, Wrist, -gdRAngle, P2)
			Call AddLineBP(BUArmPt, BElbowPt)
			' P3 is first placed the front elbow-to-wrist length from P1 toward BElbowPt. It is
			' then pulled toward the dart apex so both dart legs have the same length as
			' apex–BElbowPt.
			Call modCalculations.Locate(P1, BElbowPt, LegLength, P3)
			dpP0.X = -(BElbow - (BElbow / 2))
			dpP0.Y = ShldElbow
			LegLength = LINELENGTH(dpP0, BElbowPt)
			Call modCalculations.Locate(dpP0, P3, LegLength, P3)
			
			dpP0.X = -(BElbow - (BElbow / 2))
			dpP0.Y = ShldElbow
			Call modMarkings.DrawDartLeg(dpP0, BElbowPt)
			Call modMarkings.DrawDartLeg(dpP0, P3)
			Call modFunctionCalls.AddLineBP(P1, P3)
			' The hem is an arc from P1 through P2 ending Wrist to the right of P2, and a line
			' joins that end to the front wrist.
			dpP1.X = P2.X + Wrist
			dpP1.Y = P2.Y
			Call modFunctionCalls.AddArcBP(P1, P2, dpP1)
			dpP1.X = P2.X + Wrist
			dpP1.Y = P2.Y
			Call modFunctionCalls.AddLineBP(FWristPt, dpP1)
			Call modCalculations.LocateMid(BElbowPt, P3, P0)
			dpP0.X = -(BElbow - (BElbow / 2))
			dpP0.Y = ShldElbow
			' The line from P3 at π minus the angle is intersected with the apex-to-midpoint line
			' to find Int1. Int1 is the peak of the dart cap that closes the elbow dart.
			dAngle = CalcAngle(dpP0, P3, P1)
			LegLength = LINELENGTH(dpP0, P3)
			Call modCalculations.LinePt(P3, dpP0, LegLength, 3.14159265358979 - dAngle, P1)
			Call modCalculations.FindInt(dpP0, P0, P3, P1, Int1)
			Call modFunctionCalls.AddLineBP(P3, Int1)
			Call modFunctionCalls.AddLineBP(BElbowPt, Int1)
			dpP0.X = -(BElbow - (BElbow / 2))
			dpP0.Y = ShldElbow
			Call modMarkings.DrawDartCenter(dpP0, Int1)
			
			' The grainline runs along x = 0, from 1 above the hem to 2 below the original cap
			' top.
			dpP0.X = 0
			dpP0.Y = P2.Y + 1
			dpP1.X = 0
			dpP1.Y = SlvLength - 2
			Call modMarkings.DrawGrainline(dpP0, dpP1)
			
			dpP0.X = 0
			dpP0.Y = SlvLength + 3
			dpP1.X = 0
			dpP1.Y = (SlvLength + 3) - 0.25
			Call modMarkings.DrawNotch(dpP0, dpP1)
			
			gdCapDiff = 0
			gdSleeveSloperYOffset = SlvLength
			gdBicepWidth = modCalculations.LINELENGTH(BUArmPt, FUarmPt)
			
			dpP0.X = -1
			dpP0.Y = SlvLength - 3
			gsPieceName = (udtStyleText.SleeveStyle & " Sleeve")
			Call DrawText(dpP0, LayerNumbers.SleeveLayer)
			
			If udtSetting.SeamAll > 0 Then
				Call AddSeams(LayerNumbers.SleeveLayer, colSleeve, True)
			End If
		Catch ex As Exception
			Call GeneralError(System.Reflection.MethodBase.GetCurrentMethod.Name, ex)
		End Try
	End Sub
End Module
