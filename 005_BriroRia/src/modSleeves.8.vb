' Drafts three sleeve styles: a one-piece raglan, a sleeve split into back and front pieces, and a
' ruched sleeve cut as back, mid and front pieces. Each routine works out cap height and back and
' front bicep widths from the cap lines, places cap points Cap1 to Cap5 (and Cap6 in the raglan)
' with Locate and FindInt, then draws arcs, lines, markings, grainlines and labels onto numbered
' CAD layers. Coordinates pass through shared module fields such as dpP0, dpP1, P0 and the Cap
' points, which are overwritten block after block, so every block must set its inputs just before
' the call that reads them. All three store gdSleeveSloperYOffset and gdBicepWidth at the end, and
' any exception goes to GeneralError with the routine's name.
Option Strict Off
Option Explicit On

Partial Module modSleeves
	
	''' <summary>
	''' Builds the raglan sleeve by moving the bodice's shoulder, neck and chest reference points
	''' onto the sleeve cap and drawing the darts that result.
	''' </summary>
	Friend Sub RaglanOnePieceSleeve()
		
		Try 'ErrorHandler
			
			' Each cap line is the bodice arm length plus a fixed 0.15 plus the cap ease setting.
			FCapline = gdFArmLength + 0.15 + udtSetting.SleeveCapEase
			BCapline = gdBArmLength + 0.15 + udtSetting.SleeveCapEase
			
			CapHeight = (0.7 - gdCapIncrement)
			' Worked example: FCapline 8, BCapline 9, CapHeight 0.6 and SleeveCapHeight 0 give Cap
			' = 8.5 * 0.6 = 5.1, BBicep = Sqrt(81 - 26.01) ≈ 7.42 and FBicep = Sqrt(64 - 26.01) ≈
			' 6.16. If Cap is longer than a cap line, Math.Sqrt receives a negative number and
			' returns NaN, which then spreads into every point below.
			Cap = (BCapline + FCapline) / 2 * CapHeight + udtSetting.SleeveCapHeight
			BBicep = System.Math.Sqrt(BCapline ^ 2 - Cap ^ 2)
			FBicep = System.Math.Sqrt(FCapline ^ 2 - Cap ^ 2)
			Bicep = BBicep + FBicep
			' Elbow feeds only PtB.X; it is the measured bicep less 0.125 when the drafted bicep
			' is wider, otherwise the drafted bicep less 0.25.
			If Bicep > udtMeas.Bicep Then
				Elbow = udtMeas.Bicep - 0.125
			Else
				Elbow = Bicep - 0.25
			End If
			FElbow = udtSetting.SleeveElbowCir / 2
			BElbow = udtSetting.SleeveElbowCir / 2
			' Only the raglan adds ShoulderHeight to the sleeve length, which raises every point
			' placed at SlvLength.
			SlvLength = Cap + udtSetting.SleeveLength + udtSetting.ShoulderHeight
			UArmLength = udtSetting.SleeveLength
			' Equals (FBicep - BBicep) / 2, the midpoint between the underarm points at -BBicep
			' and FBicep; with the example widths it is about -0.63.
			CenterBicep = -(BBicep - Bicep / 2)
			ShldElbow = UArmLength - udtSetting.SleeveElbowDepth
			Wrist = udtSetting.SleeveHemCir / 4
			
			dpP0.X = -(BBicep - BBicep / 8)
			dpP0.Y = UArmLength
			dpP1.X = -(Bicep / 8)
			dpP1.Y = SlvLength
			Distance = BBicep / 8
			' Cap1 comes from a point seven eighths of the back bicep out on the underarm line, a
			' point at the top level at x = -Bicep/8, and a distance of BBicep/8; Locate writes
			' its result into its last argument.
			Locate(dpP0, dpP1, Distance, Cap1)
			
			'Pt A
			PtA.X = -(BBicep - BBicep / 2)
			PtA.Y = UArmLength
			'Pt B
			PtB.X = -(Elbow / 4)
			PtB.Y = ShldElbow
			'Pt C
			PtC.X = -(Bicep / 8)
			PtC.Y = SlvLength
			'Pt D
			PtD.X = -(BBicep - BBicep / 8)
			PtD.Y = UArmLength
			' Cap2 is the crossing of line A-B with line C-D, then Locate is called again with
			' -0.25 toward PtA, writing back into Cap2.
			FindInt(PtA, PtB, PtC, PtD, Cap2)
			Locate(Cap2, PtA, -0.25, Cap2)
			
			dpP0.X = -(Bicep / 8)
			dpP0.Y = SlvLength 'Add extra ease for insert
			dpP1.X = -(BBicep - BBicep / 8)
			dpP1.Y = UArmLength
			Distance = Bicep / 8
			' Cap3 uses the same two points as Cap1 in reverse order, starting from the top end
			' with distance Bicep/8.
			Locate(dpP0, dpP1, Distance, Cap3)
			
			dpP0.X = FBicep / 2 + FBicep / 4
			dpP0.Y = UArmLength
			dpP1.X = Bicep / 8
			dpP1.Y = SlvLength
			Distance = FBicep / 4
			' The front cap points start at three quarters of FBicep, mirroring the back ones on
			' the positive X side.
			Locate(dpP0, dpP1, Distance, Cap4)
			
			dpP0.X = Bicep / 8
			dpP0.Y = SlvLength
			dpP1.X = FBicep / 2 + FBicep / 4
			dpP1.Y = UArmLength
			Distance = Bicep / 8
			Locate(dpP0, dpP1, Distance, Cap5)
			
			'Points at underarm and elbow seams
			BUArmPt.X = -BBicep
			BUArmPt.Y = UArmLength
			BElbowPt.X = -BElbow
			BElbowPt.Y = ShldElbow
			
			FUarmPt.X = FBicep
			FUarmPt.Y = UArmLength
			FElbowPt.X = FElbow
			FElbowPt.Y = ShldElbow
			
			Dim ptB4 As Point2d
			ptB4.X = 0
			' ptB4 sits on the centre line, gdFShLth above the top of the cap, and is the point
			' the dart tops are pulled toward below.
			ptB4.Y = FUarmPt.Y + Cap + gdFShLth
			
			gActiveCAD.SetLayer(-1, 119)
			gActiveCAD.SetColor(-1, colSleeve)
			
			'Back sleeve cap and distance
			dpP1.X = BUArmPt.X + 0.25
			dpP1.Y = BUArmPt.Y
			BCap1 = LENGTHOFARC(BUArmPt, dpP1, Cap1)
			' The arc to Cap1 already uses BCap1 of the back lower arm length, so only the
			' remainder is passed to Locate; for example 4 - 1.2 = 2.8.
			Locate(Cap1, Cap3, (gdBLowerArmLength - BCap1), Cap2)
			LocatePtArc(BUArmPt, Cap1, Cap2, gdBLowerArmLength, Cap2)
			
			'find original dart angle and adjust new dart legs to match dart angle
			Dim dChangeX As Double = Cap2.X - gdpBMidArm.X
			Dim dChangeY As Double = Cap2.Y - gdpBMidArm.Y
			dpP1.X = gdpBShldPt.X + dChangeX
			dpP1.Y = gdpBShldPt.Y + dChangeY
			dpP2.X = 0
			dpP2.Y = SlvLength + 0.25
			' The top reference for the angle is 0.25 above the sleeve top; the front side uses
			' 1.25.
			dAngle = CalcAngle(Cap2, dpP1, dpP2)
			'find back dart
			Dim ptB3, ptB5 As Point2d
			ptB3.X = gdpBMidNeck.X + dChangeX
			ptB3.Y = gdpBMidNeck.Y + dChangeY
			' DartPoint is read but not set in this routine, so its current value decides both
			' back leg lengths.
			LegLength = LINELENGTH(DartPoint, ptB3)
			LinePt(Cap2, ptB3, LegLength, dAngle, ptB3)
			
			ptB5.X = gdpBMidChest.X + dChangeX
			ptB5.Y = gdpBMidChest.Y + dChangeY
			LegLength = LINELENGTH(DartPoint, ptB5)
			LinePt(Cap2, ptB5, LegLength, dAngle, ptB5)
			
			'Back sleeve dart
			ptB3.X = ptB3.X + CenterBicep
			ptB5.X = ptB5.X + CenterBicep / 2
			
			'Front sleeve cap
			dpP1.X = FUarmPt.X - 0.25
			dpP1.Y = FUarmPt.Y
			FCap3 = LENGTHOFARC(Cap4, dpP1, FUarmPt)
			Locate(Cap4, Cap5, (gdFLowerArmLength - FCap3), Cap6)
			LocatePtArc(FUarmPt, dpP1, Cap6, gdFLowerArmLength, Cap6)
			
			'find original dart angle and adjust new dart legs to match dart angle
			dChangeX = Cap6.X - gdpFMidArm.X
			dChangeY = Cap6.Y - gdpFMidArm.Y
			dpP1.X = gdpFShldPt.X + dChangeX
			dpP1.Y = gdpFShldPt.Y + dChangeY
			dpP2.X = 0
			dpP2.Y = SlvLength + 1.25
			dAngle = CalcAngle(Cap6, dpP1, dpP2)
			
			'find front dart
			Dim ptF4, ptF6 As Point2d
			ptF4.X = gdpFMidNeck.X + dChangeX
			ptF4.Y = gdpFMidNeck.Y + dChangeY
			LegLength = LINELENGTH(DartPoint, ptF4)
			LinePt(Cap6, ptF4, LegLength, dAngle, ptF4)
			ptF6.X = gdpFMidChest.X + dChangeX
			ptF6.Y = gdpFMidChest.Y + dChangeY
			LegLength = LINELENGTH(DartPoint, ptF6)
			LinePt(Cap6, ptF6, LegLength, dAngle, ptF6)
			
			'Balance front and back dart legs
			'Front sleeve dart
			ptF4.X = ptF4.X + CenterBicep
			ptF6.X = ptF6.X + CenterBicep / 2
			
			Dim ptE3, ptE1 As Point2d
			Dim ptCenter As Point2d
			' ptCenter is the midpoint of the two upper dart legs, and ptE1 and ptE3 are taken 2
			' units from them toward ptB4.
			LocateMid(ptF4, ptB3, ptCenter)
			Locate(ptB3, ptB4, 2, ptE1)
			Locate(ptF4, ptB4, 2, ptE3)
			
			'Length of intersect lines will help achieve optimum arm position
			LegLength = LINELENGTH(ptE1, ptCenter)
			Locate(ptCenter, ptE3, LegLength, ptE3)
			
			'Raise dart tops to keep intersecting lines from being on top of armhole any  longer than arm position
			LocateMid(ptE3, ptE1, P0) 'Get length of dart legs and ensure intersect line length is same as line or very close
			
			' Both ends collapse onto the midpoint P0, so the preceding length match affects the
			' result only through where P0 lands.
			ptE3.X = P0.X
			ptE3.Y = P0.Y
			ptE1.X = P0.X
			ptE1.Y = P0.Y
			
			' Each upper leg is set 1 unit from the shared P0, then rebuilt from its cap point at
			' the upper arm length, which fixes its final length.
			Locate(ptE3, ptF4, 1, ptF4)
			Locate(ptE1, ptB3, 1, ptB3)
			
			Locate(Cap6, ptF4, gdFUpperArmLength, ptF4)
			Locate(Cap2, ptB3, gdBUpperArmLength, ptB3)
			
			' ptCenter is reused as the lower end of the centre line, ShLth below ptF4 on the
			' bicep midpoint; Int1 is where the line between the dart tops crosses that vertical.
			ptCenter.X = CenterBicep
			ptCenter.Y = ptF4.Y - udtMeas.ShLth
			dpP0.X = ptCenter.X
			dpP0.Y = FWristPt.Y
			FindInt(ptB3, ptF4, ptCenter, dpP0, Int1)
			
			'Back sleeve dart
			ptB3.X = ptB3.X - 0.25
			dpP0.X = Int1.X - 0.25
			dpP0.Y = Int1.Y
			AddLineBP(ptB3, dpP0)
			' Adds to the running neck length rather than replacing it.
			gdBNeckLength = gdBNeckLength + LINELENGTH(ptB3, dpP0)
			AddLineBP(dpP0, ptCenter)
			
			'Front sleeve dart
			ptF4.X = ptF4.X + 0.25
			dpP0.X = Int1.X + 0.25
			dpP0.Y = Int1.Y
			AddLineBP(ptF4, dpP0)
			gdFNeckLength = gdFNeckLength + LINELENGTH(ptF4, dpP0)
			AddLineBP(dpP0, ptCenter)
			
			' The back cap gets a filled circle and the front cap a filled rectangle.
			FilledCircleMarking(Cap2)
			
			AddArcBP(BUArmPt, Cap1, Cap2)
			AddLineBP(ptB3, Cap2)
			
			FilledRectangleMarking(Cap6)
			
			dpP1.X = FUarmPt.X - 0.25
			dpP1.Y = FUarmPt.Y
			AddArcBP(FUarmPt, dpP1, Cap6)
			AddLineBP(ptF4, Cap6)
			
			DrawSleeveUnderarmSeam(SlvLength, 0)
			
			dpP0.X = 0
			dpP0.Y = SlvLength - 3
			dpP1.X = 0
			dpP1.Y = SlvLength - 8
			' The bias grainline runs 3 to 8 units below the sleeve top on the centre line, at
			' minus the stored 45-degree angle.
			DrawBiasGrainline(dpP0, dpP1, -gd45Angle)
			
			'Write the description
			dpP0.X = ptCenter.X
			dpP0.Y = 5
			gsPieceName = udtStyleText.SleeveStyle & " Sleeve"
			DrawText(dpP0, 119)
			
			If udtSetting.SeamAll > 0 Then
				
				AddSeams(119, colSleeve, True)
				
			End If
			
			' A detachable sleeve also labels layer 126, seams it when seams are on, and moves it
			' 5 units down.
			If udtStyle.SleeveDetachable = True Then
				
				dpP0.X = -1
				dpP0.Y = FWristPt.Y + 4
				gsPieceName = udtStyleText.SleeveStyle & " Lower Sleeve"
				DrawText(dpP0, 126)
				
				If udtSetting.SeamAll > 0 Then
					
					AddSeams(126, colSleeveShort, True)
					
				End If
				dpP0.X = 0
				dpP0.Y = -5
				SeparatePieces(126, dpP0)
			End If
			
			' Both cap differences are zeroed for this style.
			gdCapDiff = 0
			gdBCapDiff = 0
			
			gdSleeveSloperYOffset = SlvLength
			' Both underarm points share the same Y, so this width equals BBicep + FBicep.
			gdBicepWidth = LINELENGTH(BUArmPt, FUarmPt)
			
		Catch excp As Exception
			GeneralError(Reflection.MethodBase.GetCurrentMethod().Name, excp)
		End Try
		
	End Sub
	
	''' <summary>
	''' Drafts the sleeve as a back piece on layer 119 and a front piece on layer 120, joined along
	''' a seam from PtB2 down to the wrist.
	''' </summary>
	Friend Sub SplitSleeve()
		
		Try 'ErrorHandler
			
			' GetSleeveCapline supplies the cap lines and cap height used in the same formulas as
			' the raglan.
			GetSleeveCapline(FCapline, BCapline, CapHeight)
			
			Cap = (BCapline + FCapline) / 2 * CapHeight + udtSetting.SleeveCapHeight
			BBicep = System.Math.Sqrt(BCapline ^ 2 - Cap ^ 2)
			FBicep = System.Math.Sqrt(FCapline ^ 2 - Cap ^ 2)
			Bicep = BBicep + FBicep
			If Bicep > udtMeas.Bicep Then
				Elbow = udtMeas.Bicep - 0.125
			Else
				Elbow = Bicep - 0.25
			End If
			FElbow = udtSetting.SleeveElbowCir / 2
			BElbow = udtSetting.SleeveElbowCir / 2
			' Unlike the raglan, no shoulder height is added to the sleeve length.
			SlvLength = Cap + udtSetting.SleeveLength
			UArmLength = udtSetting.SleeveLength
			CenterBicep = -(BBicep - Bicep / 2)
			ShldElbow = UArmLength - udtSetting.SleeveElbowDepth
			' Wrist is half of whichever is smaller, bicep or hem; bicep 13.58 with hem 10 gives
			' 5.
			If Bicep > udtSetting.SleeveHemCir Then
				Wrist = udtSetting.SleeveHemCir / 2
			Else
				Wrist = Bicep / 2
			End If
			
			dpP0.X = -(BBicep - BBicep / 8)
			dpP0.Y = UArmLength
			dpP1.X = -(Bicep / 8)
			dpP1.Y = SlvLength
			Distance = BBicep / 8
			Locate(dpP0, dpP1, Distance, Cap1)
			
			'Pt A
			PtA.X = -(BBicep - BBicep / 2)
			PtA.Y = UArmLength
			'Pt B
			PtB.X = -(Elbow / 4)
			PtB.Y = ShldElbow
			'Pt C
			PtC.X = -(Bicep / 8)
			PtC.Y = SlvLength
			'Pt D
			PtD.X = -(BBicep - BBicep / 8)
			PtD.Y = UArmLength
			FindInt(PtA, PtB, PtC, PtD, Cap2)
			Locate(Cap2, PtA, -0.25, Cap2)
			
			dpP0.X = -(Bicep / 8)
			dpP0.Y = SlvLength 'Add extra ease for insert
			dpP1.X = -(BBicep - BBicep / 8)
			dpP1.Y = UArmLength
			Distance = Bicep / 8
			Locate(dpP0, dpP1, Distance, Cap3)
			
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
			
			'Points at underarm and elbow seams
			BUArmPt.X = -BBicep
			BUArmPt.Y = UArmLength
			BElbowPt.X = -BElbow
			BElbowPt.Y = ShldElbow
			
			FUarmPt.X = FBicep
			FUarmPt.Y = UArmLength
			FElbowPt.X = FElbow
			FElbowPt.Y = ShldElbow
			
			
			
			'Get Wrist Points
			GetWristPts(0, BWristPt, FWristPt)
			
			Dim PtB2 As Point2d
			
			'Get cap diff
			gActiveCAD.SetLayer(-1, 119)
			gActiveCAD.SetColor(-1, colSleeve)
			dpP1.X = -(BBicep - 0.25)
			dpP1.Y = SlvLength - Cap
			AddArcBP(BUArmPt, dpP1, Cap1)
			BCap1 = LENGTHOFARC(BUArmPt, dpP1, Cap1)
			
			dpP0.X = Cap2.X + 0.23
			dpP0.Y = Cap2.Y
			' PtB2 is aimed 0.23 to the right of Cap2, at the length left over from gdBArmBot once
			' the arc is counted.
			Locate(Cap1, dpP0, (gdBArmBot - BCap1), PtB2)
			AddLineBP(Cap1, PtB2)
			BCap2 = LINELENGTH(Cap1, PtB2)
			
			' Ease and balance markings are left off when ArmholeType is 3.
			If udtStyle.ArmholeType <> 3 Then
				Locate(Cap1, Cap3, 1.5, dpEasePt)
				EaseCircleMarking(dpEasePt)
				FilledCircleMarking(PtB2)
			End If
			
			AddLineBP(BUArmPt, BWristPt)
			' P0 lies two thirds of Wrist from the back wrist point, moved 0.5 left; it is the
			' lower end of the split seam.
			Locate(BWristPt, FWristPt, Wrist * 2 / 3, P0)
			P0.X = P0.X - 0.5
			AddLineBP(BWristPt, P0)
			AddLineBP(PtB2, P0)
			
			dpP0.X = BWristPt.X
			dpP0.Y = ShldElbow
			dpP1.X = BWristPt.X
			dpP1.Y = BWristPt.Y + 1
			DrawGrainline(dpP0, dpP1)
			
			'Front sleeve
			'Get cap diff
			gActiveCAD.SetLayer(-1, 120)
			gActiveCAD.SetColor(-1, colUSleeve)
			dpP0.X = 0
			dpP0.Y = SlvLength
			dpP1.X = -0.25
			dpP1.Y = SlvLength
			AddArcBP(dpP0, dpP1, PtB2)
			BCap3 = LENGTHOFARC(dpP0, dpP1, PtB2)
			' The back cap length is the arc, the straight run to PtB2, and the top arc down to
			' PtB2, which is drawn on the front layer.
			gdBCapLength = BCap1 + BCap2 + BCap3
			
			dpP0.X = 0
			dpP0.Y = SlvLength
			dpP1.X = 0.25
			dpP1.Y = SlvLength
			AddArcBP(dpP0, dpP1, Cap5)
			FCap1 = LENGTHOFARC(dpP0, dpP1, Cap5)
			
			AddLineBP(Cap4, Cap5)
			FCap2 = LINELENGTH(Cap4, Cap5)
			
			dpP1.X = FBicep - 0.25
			dpP1.Y = UArmLength
			AddArcBP(Cap4, dpP1, FUarmPt)
			FCap3 = LENGTHOFARC(Cap4, dpP1, FUarmPt)
			gdFCapLength = FCap1 + FCap2 + FCap3
			
			If udtStyle.ArmholeType <> 3 Then
				EaseCircleMarking(Cap4)
				Locate(Cap4, Cap5, (gdFArmBot - FCap3), dpP1)
				FilledRectangleMarking(dpP1)
			End If
			
			
			AddLineBP(FUarmPt, FWristPt)
			AddLineBP(P0, FWristPt)
			' PtB2 to P0 is drawn on both layers so each piece has the split seam.
			AddLineBP(PtB2, P0)
			
			'Calc Cap Diff
			CalcSleeveCapDiff(FUarmPt, BUArmPt, SlvLength, CapDiff)
			
			gdSleeveSloperYOffset = SlvLength
			gdBicepWidth = LINELENGTH(BUArmPt, FUarmPt)
			
			'Draw grainline
			dpP0.X = 1
			dpP0.Y = BWristPt.Y + 1
			dpP1.X = 1
			dpP1.Y = SlvLength - 2
			DrawGrainline(dpP0, dpP1)
			
			'Create Slash
			dpP0.X = 0
			dpP0.Y = SlvLength
			dpP1.X = 0
			dpP1.Y = SlvLength - 0.25
			DrawNotch(dpP0, dpP1)
			
			'Draw sleeve text
			dpP0.X = -1
			dpP0.Y = SlvLength - 3
			gsPieceName = "Sleeve Front"
			DrawText(dpP0, 120)
			
			dpP0.X = Cap1.X
			dpP0.Y = Cap2.Y - 5
			gsPieceName = "Sleeve Back"
			DrawText(dpP0, 119)
			
			If udtSetting.SeamAll > 0 Then
				AddSeams(119, colSleeve, True)
			End If
			
			If udtSetting.SeamAll > 0 Then
				AddSeams(120, colUSleeve, True)
			End If
			
			dpP0.X = -3
			dpP0.Y = 0
			' Only the back piece is moved, 3 units left.
			SeparatePieces(119, dpP0)
			
		Catch excp As Exception
			GeneralError(Reflection.MethodBase.GetCurrentMethod().Name, excp)
		End Try
		
	End Sub
	
	''' <summary>
	''' Drafts a ruched sleeve as back (119), mid (120) and front (101) pieces, with the mid piece
	''' running between Cap3 and Cap5.
	''' </summary>
	Friend Sub RuchedSleeve()
		
		'January 14, 2008
		Try 'ErrorHandler
			
			' Clears the shirt-sleeve flag before drafting.
			gbShirtSleeve = False
			
			GetSleeveCapline(FCapline, BCapline, CapHeight)
			
			Cap = (BCapline + FCapline) / 2 * CapHeight + udtSetting.SleeveCapHeight
			BBicep = System.Math.Sqrt(BCapline ^ 2 - Cap ^ 2)
			FBicep = System.Math.Sqrt(FCapline ^ 2 - Cap ^ 2)
			Bicep = BBicep + FBicep
			If Bicep > udtMeas.Bicep Then
				Elbow = udtMeas.Bicep - 0.125
			Else
				Elbow = Bicep - 0.25
			End If
			FElbow = udtSetting.SleeveElbowCir / 2
			BElbow = udtSetting.SleeveElbowCir / 2
			SlvLength = Cap + udtSetting.SleeveLength
			UArmLength = udtSetting.SleeveLength
			CenterBicep = -(BBicep - Bicep / 2)
			ShldElbow = UArmLength - udtSetting.SleeveElbowDepth
			Wrist = udtSetting.SleeveHemCir / 2
			
			dpP0.X = -(BBicep - BBicep / 8)
			dpP0.Y = UArmLength
			dpP1.X = -(Bicep / 8)
			dpP1.Y = SlvLength
			Distance = BBicep / 8
			Locate(dpP0, dpP1, Distance, Cap1)
			
			'Pt A
			PtA.X = -(BBicep - BBicep / 2)
			PtA.Y = UArmLength
			'Pt B
			PtB.X = -(Elbow / 4)
			PtB.Y = ShldElbow
			'Pt C
			PtC.X = -(Bicep / 8)
			PtC.Y = SlvLength
			'Pt D
			PtD.X = -(BBicep - BBicep / 8)
			PtD.Y = UArmLength
			FindInt(PtA, PtB, PtC, PtD, Cap2)
			Locate(Cap2, PtA, -0.25, Cap2)
			
			dpP0.X = -(Bicep / 8)
			dpP0.Y = SlvLength 'Add extra ease for insert
			dpP1.X = -(BBicep - BBicep / 8)
			dpP1.Y = UArmLength
			Distance = Bicep / 8
			Locate(dpP0, dpP1, Distance, Cap3)
			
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
			
			'Points at underarm and elbow seams
			BUArmPt.X = -BBicep
			BUArmPt.Y = UArmLength
			BElbowPt.X = -BElbow
			BElbowPt.Y = ShldElbow
			
			FUarmPt.X = FBicep
			FUarmPt.Y = UArmLength
			FElbowPt.X = FElbow
			FElbowPt.Y = ShldElbow
			
			Dim PtB1, PtF1 As Point2d
			' The wrist spans HemCir centred on CenterBicep, and PtB1 and PtF1 sit a third of
			' HemCir in from each end; with HemCir 12 and centre C the marks fall at C-6, C-2, C+2
			' and C+6, giving three equal 4-unit parts.
			BWristPt.X = CenterBicep - Wrist
			' BUArmPt.Y equals SleeveLength, so the wrist line lies at Y = 0.
			BWristPt.Y = BUArmPt.Y - udtSetting.SleeveLength
			FWristPt.X = CenterBicep + Wrist
			FWristPt.Y = BUArmPt.Y - udtSetting.SleeveLength
			Locate(BWristPt, FWristPt, (udtSetting.SleeveHemCir / 3), PtB1)
			Locate(FWristPt, BWristPt, (udtSetting.SleeveHemCir / 3), PtF1)
			
			'Back sleeve cap and distance
			gActiveCAD.SetLayer(-1, 119)
			gActiveCAD.SetColor(-1, colSleeve)
			dpP1.X = BUArmPt.X + 0.25
			dpP1.Y = BUArmPt.Y
			AddArcBP(BUArmPt, dpP1, Cap1)
			'Get cap diff
			BCap1 = LENGTHOFARC(BUArmPt, dpP1, Cap1)
			
			'Draw cap line
			AddLineBP(Cap1, Cap3)
			
			BCap2 = LINELENGTH(Cap1, Cap3)
			
			Locate(Cap1, Cap3, 1.5, dpEasePt)
			EaseCircleMarking(dpEasePt)
			
			' P0 here is the back balance point, the part of gdBArmBot beyond the underarm arc,
			' measured along Cap1 to Cap3.
			Locate(Cap1, Cap3, (gdBArmBot - BCap1), P0)
			
			FilledCircleMarking(P0)
			
			
			AddLineBP(BUArmPt, BWristPt)
			AddLineBP(Cap3, PtB1)
			AddLineBP(BWristPt, PtB1)
			
			'Write Description
			dpP0.X = P0.X
			dpP0.Y = SlvLength - 4
			dpP1.X = dpP0.X
			' The grainline's lower end is taken from gdShWrist, not from the wrist points.
			dpP1.Y = gdShWrist - (udtSetting.SleeveLength - 2)
			DrawGrainline(dpP0, dpP1)
			
			dpP0.X = dpP0.X - 2
			dpP0.Y = SlvLength - 6
			gsPieceName = udtStyleText.SleeveStyle & " Back Sleeve"
			DrawText(dpP0, 119)
			
			
			'Front sleeve
			'Get cap diff
			gActiveCAD.SetLayer(-1, 120)
			gActiveCAD.SetColor(-1, colUSleeve)
			
			dpP0.X = 0
			dpP0.Y = SlvLength
			dpP1.X = -0.25
			dpP1.Y = SlvLength
			AddArcBP(dpP0, dpP1, Cap3)
			'Get cap diff
			BCap3 = LENGTHOFARC(dpP0, dpP1, Cap3)
			
			' Here BCap2 is the full Cap1 to Cap3 line, because the back cap ends at Cap3.
			gdBCapLength = BCap1 + BCap2 + BCap3
			
			dpP0.X = 0
			dpP0.Y = SlvLength
			dpP1.X = 0.25
			dpP1.Y = SlvLength
			AddArcBP(dpP0, dpP1, Cap5)
			FCap1 = LENGTHOFARC(dpP0, dpP1, Cap5)
			
			'Back mid sleeve bottom
			P0.X = PtB1.X
			' The mid piece's lower corners are the inner wrist marks moved down by SlvLength;
			' with PtB1.Y at 0 they land at Y = -SlvLength.
			P0.Y = PtB1.Y - SlvLength
			
			P1.X = PtF1.X
			P1.Y = PtF1.Y - SlvLength
			
			AddLineBP(Cap3, P0)
			AddLineBP(Cap5, P1)
			
			AddLineBP(P0, P1)
			
			'Draw grainline
			dpP0.X = 0
			dpP0.Y = SlvLength - 2
			dpP1.X = 0
			dpP1.Y = BWristPt.Y + 1
			DrawGrainline(dpP0, dpP1)
			
			dpP0.X = -1
			dpP0.Y = SlvLength - 3
			gsPieceName = udtStyleText.SleeveStyle & " Mid Sleeve"
			DrawText(dpP0, 120)
			
			' The front piece goes on layer 101 in the front bodice colour.
			gActiveCAD.SetLayer(-1, 101)
			gActiveCAD.SetColor(-1, colUCFront)
			
			AddLineBP(Cap4, Cap5)
			FCap2 = LINELENGTH(Cap4, Cap5)
			
			EaseCircleMarking(Cap4)
			
			dpP1.X = FUarmPt.X - 0.25
			dpP1.Y = FUarmPt.Y
			
			AddArcBP(Cap4, dpP1, FUarmPt)
			FCap3 = LENGTHOFARC(Cap4, dpP1, FUarmPt)
			gdFCapLength = FCap1 + FCap2 + FCap3
			
			Locate(Cap4, Cap5, (gdFArmBot - FCap3), dpP1)
			FilledRectangleMarking(dpP1)
			
			AddLineBP(FUarmPt, FWristPt)
			AddLineBP(Cap5, PtF1)
			AddLineBP(FWristPt, PtF1)
			
			' dpP1 still holds the front balance point, so the grainline and label are lined up on
			' its X.
			dpP0.X = dpP1.X
			dpP0.Y = SlvLength - 4
			dpP1.X = dpP0.X
			dpP1.Y = BWristPt.Y + 1
			DrawGrainline(dpP0, dpP1)
			
			dpP0.Y = SlvLength - 6
			gsPieceName = udtStyleText.SleeveStyle & " Front Sleeve"
			DrawText(dpP0, 101)
			
			'Calc Cap Diff
			CalcSleeveCapDiff(FUarmPt, BUArmPt, SlvLength, CapDiff)
			
			gActiveCAD.SetLayer(-1, 120)
			gActiveCAD.SetColor(-1, colUSleeve)
			'Draw back sleeve notch
			dpP0.X = -CapDiff
			dpP0.Y = SlvLength
			dpP1.X = -CapDiff
			dpP1.Y = SlvLength - 0.25
			DrawNotch(dpP0, dpP1)
			
			gdSleeveSloperYOffset = SlvLength
			gdBicepWidth = LINELENGTH(BUArmPt, FUarmPt)
			
			If udtSetting.SeamAll > 0 Then
				AddSeams(119, colSleeve, True)
			End If
			
			If udtSetting.SeamAll > 0 Then
				AddSeams(120, colUSleeve, True)
			End If
			
			If udtSetting.SeamAll > 0 Then
				AddSeams(101, colUCFront, True)
			End If
			
			dpP0.X = -6
			dpP0.Y = 0
			' The back piece moves 6 units left and the front 6 units right; the mid piece stays
			' in place.
			SeparatePieces(119, dpP0)
			
			dpP0.X = 6
			dpP0.Y = 0
			SeparatePieces(101, dpP0)
			
		Catch excp As Exception
			GeneralError(Reflection.MethodBase.GetCurrentMethod().Name, excp)
		End Try
		
	End Sub
End Module
