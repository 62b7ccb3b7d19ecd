' Draws cape, lantern, bishop and bell sleeve pattern pieces on CAD layer 119, plus layer 120 for
' the lantern's lower sleeve, and keeps its working points and lengths in shared module-level
' fields rather than locals. The lantern, bishop and bell routines share one flow: set a cap
' height from the ease-adjusted armhole lengths, place the cap top and the underarm points, draw
' the cap arcs and the flared underarm seams, then draw the wrist curve, grainline, name text and
' optional seams. Their cap and wrist results go into globals such as gdBCapLength, gdFCapLength
' and gdFinWrist. The cape routine works differently: it must first run BustCupAdjustment,
' CalcNeckline and CalcNeckShoulderPoints so that the gdp neck and shoulder points it reads are
' current.
Option Strict Off
Option Explicit On

Imports PLUSManaged

Partial Module modSleeves
	
	Friend Sub CapeSleeve()
		
		Dim cb As Double 'extned bottom
		Dim FShldPt As modStructures.Point2d 'front sholder point
		Dim FNeck As modStructures.Point2d 'front neck point
		Dim BNeckPt As modStructures.Point2d 'back neck point
		Dim BNeck As modStructures.Point2d
		Dim BShldPt As modStructures.Point2d
		Dim Pt0 As modStructures.Point2d
		Dim Pt1 As modStructures.Point2d
		Dim Pt2 As modStructures.Point2d
		Dim pt3 As modStructures.Point2d
		Dim pt4 As modStructures.Point2d
		Dim A As Double
		
		Dim seam As Double
		
		
		seam = modStructures.udtSetting.SeamAll
		
		'get back shoulder slope amounts
		Dim Bse As Double ' Back shoulder slope end
		Dim BsS As Double ' Back shoulder slope start
		Dim ChestAmt As Double
		
		' Bse is filled here before CalcNeckShoulderPoints is given it, so these three calls must
		' stay in this order.
		modDartCalculations.BustCupAdjustment(Bse)
		
		Call modNecklineCalculations.CalcNeckline()
		Call modNecklineCalculations.CalcNeckShoulderPoints(Bse)
		'call to get shoulder points
		Call GetChest(BsS, ChestAmt)
		Call modSleeves.GetSleeveCapline(FCapline, BCapline, CapHeight)
		
		' Cap is built from FCapline, BCapline and CapHeight as they stand after GetSleeveCapline,
		' so that call must come first.
		Cap = (BCapline + FCapline) / 2 * CapHeight
		
		' cb is the hem height below zero; pt3 at (-gdBodyWidth, cb) is the bottom of the center
		' back, where the hem arc later starts.
		cb = (0 - modStructures.udtSetting.FinLength)
		
		'draw back
		BNeckPt.X = (-gdBodyWidth)
		BNeckPt.Y = udtMeas.Cb - modStructures.udtSetting.BNeckDepth
		pt3.X = (-gdBodyWidth)
		pt3.Y = cb
		FNeck.X = gdpFNeckPt.X
		FNeck.Y = gdpFNeckPt.Y
		BNeck.X = gdpBNeckPt.X
		BNeck.Y = gdpBNeckPt.Y
		FShldPt.X = gdpFShldPt.X
		FShldPt.Y = gdpFShldPt.Y
		BShldPt.X = gdpBShldPt.X
		BShldPt.Y = gdpBShldPt.Y
		
		'front armhole
		pt4.X = (-BsS)
		pt4.Y = udtMeas.Cf / 3 * 2
		Call modArmholeCalculations.GetFrontArmholePoints(FShldPt, pt4, Pt1, Pt0, Pt2)
		
		Call modNecklineClosuresBack.DrawAlternateCenterBack(BNeckPt, cb, A, 119, modLayerConstants.colSleeve)
		
		
		Call modLIBGlobals.gActiveCAD.SetLayer(-1, 119)
		Call modLIBGlobals.gActiveCAD.SetColor(-1, modLayerConstants.colSleeve)
		dpP0.X = BNeckPt.X + 0.5
		dpP0.Y = BNeckPt.Y
		' The curve starts at the center back neck; the point 0.5 to the right at the same height,
		' passed between the ends, sets how it leaves the center line before reaching BNeck.
		Call modFunctionCalls.AddArcBP(BNeckPt, dpP0, BNeck)
		
		Dim Line0 As Double
		
		' The back shoulder line is cut to the front shoulder length Line0, so the two shoulder
		' seams match.
		Line0 = modCalc.LINELENGTH((FNeck), (FShldPt))
		
		Call modCalc.Locate(BNeck, BShldPt, Line0, BShldPt)
		Call modFunctionCalls.AddLineBP(BNeck, BShldPt)
		
		Dim X As Double
		Dim Y As Double
		
		' X and Y are absolute gaps, so the front pieces below always shift toward smaller X and
		' Y. This lands FShldPt on BShldPt only when the front shoulder lies above and right of
		' the back one; for example, front (5, 20) and back (-3, 19) give X = 8 and Y = 1, moving
		' the front shoulder to (-3, 19).
		X = System.Math.Abs(FShldPt.X - BShldPt.X)
		Y = System.Math.Abs(FShldPt.Y - BShldPt.Y)
		
		FShldPt.X = FShldPt.X - X
		FShldPt.Y = FShldPt.Y - Y
		
		FNeck.X = FNeck.X - X
		FNeck.Y = FNeck.Y - Y
		
		Pt0.X = Pt0.X - X
		Pt0.Y = Pt0.Y - Y
		
		Pt1.X = Pt1.X - X
		Pt1.Y = Pt1.Y - Y
		
		Dim ANGLE As Double
		
		' ANGLE is π less the angle CalcAngle returns for the shifted front shoulder, front neck
		' and back neck, so the turn below swings the armhole relative to the joined shoulder
		' line.
		ANGLE = modCalc.DEG2RAD(180) - modCalc.CalcAngle(FShldPt, FNeck, BNeck)
		' The armhole points keep their own distance from the shoulder, turned by -ANGLE in radians.
		Call modCalc.LinePt(FShldPt, Pt0, modCalc.LINELENGTH((FShldPt), (Pt0)), -ANGLE, Pt0) 'side 1
		
		Call modCalc.LinePt(FShldPt, Pt1, modCalc.LINELENGTH((FShldPt), (Pt1)), -ANGLE, Pt1) 'side 1
		
		Call modFunctionCalls.AddArcBP(FShldPt, Pt0, Pt1)
		Call modMarkings.CircleMarking(Pt1)
		' P0 sits 0.25 from Pt1 toward the shoulder; pt9 is then placed gdRAngle off that
		' direction only to fix a heading, and the next Locate stretches it to SleeveLength + Cap
		' from Pt1.
		Call modCalc.Locate(Pt1, FShldPt, 0.25, P0)
		Dim pt9 As modStructures.Point2d
		Call modCalc.LinePt(Pt1, P0, 0.25, gdRAngle, pt9)
		Call modCalc.Locate(Pt1, pt9, modStructures.udtSetting.SleeveLength + Cap, pt9)
		Call modFunctionCalls.AddLineBP(Pt1, pt9)
		dpP0.X = pt3.X + 0.25
		dpP0.Y = pt3.Y
		' The hem arc joins the center back bottom pt3 to the sleeve end pt9, with its helper
		' point 0.25 to the right of pt3.
		Call modFunctionCalls.AddArcBP(pt3, dpP0, pt9)
		
		'add name text
		dpP0.X = BNeckPt.X + 2
		dpP0.Y = BNeckPt.Y - 4
		gsPieceName = modStructures.udtStyleText.SleeveStyle
		Call modText.DrawText((dpP0), 119)
		
		' Seam allowance is added only when SeamAll is above zero; zero or a negative value leaves
		' the net outline alone.
		If modStructures.udtSetting.SeamAll > 0 Then Call AddSeams(119, modLayerConstants.colSleeve, True)
		
	End Sub
	
	Friend Sub LanternSleeve()
		
		'* PROCEDURE:  LanternSleeve()
		'* PURPOSE:    Create a Pattern for a Lantern Sleeve.
		Try
			
			gbShirtSleeve = False
			
			
			FCapline = gdFArmLength + udtSetting.SleeveCapEase 'add ease to length
			
			BCapline = gdBArmLength + udtSetting.SleeveCapEase 'add ease to length
			
			' ArmholeType 1, 2 and 3 pick cap factors 0.7, 0.5 and 0.3 less gdCapIncrement; any
			' other value leaves CapHeight as it was set earlier.
			Select Case udtStyle.ArmholeType
				Case 1
					CapHeight = 0.7 - gdCapIncrement
				Case 2
					CapHeight = 0.5 - gdCapIncrement
				Case 3
					CapHeight = 0.3 - gdCapIncrement
			End Select 
			
			'calculate sleeve cap height
			Cap = (BCapline + FCapline) / 2 * CapHeight
			' For example, capline lengths 10 and 9 with type 2, no increment and no extra height
			' give Cap = 9.5 × 0.5 = 4.75, then BBicep = √(100 − 22.56) ≈ 8.80 and FBicep = √(81 −
			' 22.56) ≈ 7.64. If Cap exceeds either capline length, Math.Sqrt returns NaN.
			Cap = Cap + udtSetting.SleeveCapHeight
			
			BBicep = System.Math.Sqrt((BCapline ^ 2) - (Cap ^ 2))
			FBicep = System.Math.Sqrt((FCapline ^ 2) - (Cap ^ 2))
			Bicep = BBicep + FBicep
			
			' The wrist line is at y = 0 and the underarm at y = SleeveLength, so the cap top
			' rises Cap + ShoulderHeight above the underarm.
			SlvLength = Cap + udtSetting.SleeveLength + udtSetting.ShoulderHeight 
			UArmLength = udtSetting.SleeveLength
			
			Cap0.X = 0
			Cap0.Y = SlvLength
			BUArmPt.X = (-BBicep)
			BUArmPt.Y = UArmLength
			BWristPt.X = (-BBicep)
			BWristPt.Y = BUArmPt.Y - udtSetting.SleeveLength
			
			FUarmPt.X = FBicep
			FUarmPt.Y = UArmLength
			FWristPt.X = FBicep
			FWristPt.Y = BUArmPt.Y - udtSetting.SleeveLength
			
			modLIBGlobals.gActiveCAD.SetLayer(-1, 119)
			modLIBGlobals.gActiveCAD.SetColor(-1, modLayerConstants.colSleeve)
			
			
			'cap
			LegLength = LINELENGTH(BUArmPt, Cap0)
			' Cap1 lies a third of the way from the back underarm to the cap top. DartAngle comes
			' from Cap1, its drop to the wrist line and the value 2; scaled by 2.5, it flares the
			' two underarm seams by equal and opposite turns.
			Call Locate(BUArmPt, Cap0, LegLength / 3, Cap1)
			
			dpP0.X = Cap1.X
			dpP0.Y = 0
			DartAngle = INCHtoRAD(Cap1, dpP0, 2)
			
			dpP1.X = BUArmPt.X + 0.25
			dpP1.Y = BUArmPt.Y
			Call AddArcBP(BUArmPt, dpP1, Cap1)
			
			' The back cap length is the sum of its two arcs; the lower arc's length is also
			' subtracted from gdBArmBot so that the notch lands that far along the upper arc from
			' Cap1.
			BCap1 = lengthofarc((BUArmPt), dpP1, Cap1)
			Call EaseCircleMarking(Cap1)
			
			dpP1.X = -0.25
			dpP1.Y = SlvLength
			Call AddArcBP(Cap0, dpP1, Cap1)
			BCap2 = lengthofarc(Cap0, dpP1, Cap1)
			
			gdBCapLength = BCap1 + BCap2
			
			Call LocatePtArc(Cap1, dpP1, Cap0, gdBArmBot - BCap1, P0)
			Call FilledCircleMarking(P0)
			
			' The wrist ends are pulled up to three quarters of the underarm length; with
			' SleeveLength 20, the underarm is at y 20 and the wrist at y 5, leaving room for the
			' lower sleeve.
			Call Locate(FUarmPt, FWristPt, UArmLength * 0.75, FWristPt)
			Call Locate(BUArmPt, BWristPt, UArmLength * 0.75, BWristPt)
			
			LegLength = LINELENGTH(BUArmPt, BWristPt)
			Call LinePt(BUArmPt, BWristPt, LegLength, -(DartAngle * 2.5), BWristPt)
			Call AddLineBP(BUArmPt, BWristPt)
			
			LegLength = LINELENGTH(FUarmPt, Cap0)
			Call Locate(FUarmPt, Cap0, LegLength / 3, Cap2)
			
			dpP1.X = 0.25
			dpP1.Y = SlvLength
			Call AddArcBP(Cap0, dpP1, Cap2)
			FCap1 = lengthofarc(Cap0, dpP1, Cap2)
			
			dpP1.X = FUarmPt.X - 0.25
			dpP1.Y = FUarmPt.Y
			Call AddArcBP(Cap2, dpP1, FUarmPt)
			FCap2 = lengthofarc(Cap2, dpP1, FUarmPt)
			gdFCapLength = FCap1 + FCap2
			
			Call EaseCircleMarking(Cap2)
			
			dpP0.X = 0.25
			dpP0.Y = SlvLength
			' The front notch is placed the same way as the back one, but from gdFArmBot, and is
			' marked with a rectangle instead of a circle so front and back can be told apart.
			Call LocatePtArc(Cap2, dpP0, Cap0, gdFArmBot - FCap2, dpP0)
			Call FilledRectangleMarking(dpP0)
			
			LegLength = LINELENGTH(FUarmPt, FWristPt)
			Call LinePt(FUarmPt, FWristPt, LegLength, DartAngle * 2.5, FWristPt)
			Call AddLineBP(FUarmPt, FWristPt)
			
			dpP0.X = FWristPt.X - 0.25
			dpP0.Y = FWristPt.Y
			dpP1.X = 0#
			dpP1.Y = BWristPt.Y - 1
			' Each wrist half is an arc from its flared wrist point to (0, wrist − 1); the
			' measured lengths WristArc1 (front) and WristArc2 (back) later size the lower
			' sleeve's top edge.
			Call AddArcBP(FWristPt, dpP0, dpP1)
			
			Dim WristArc1 As Double
			WristArc1 = lengthofarc(FWristPt, dpP0, dpP1)
			
			dpP0.X = BWristPt.X + 0.25
			dpP0.Y = BWristPt.Y - 0.1
			dpP1.X = 0#
			dpP1.Y = BWristPt.Y - 1
			Call AddArcBP(BWristPt, dpP0, dpP1)
			
			Dim WristArc2 As Double
			
			WristArc2 = lengthofarc(BWristPt, dpP0, dpP1)
			
			'draw grainline
			dpP0.X = 0
			dpP0.Y = SlvLength - 2
			dpP1.X = 0#
			dpP1.Y = BWristPt.Y + 1
			Call DrawGrainline((dpP0), (dpP1))
			
			'add name text
			dpP0.X = -2
			dpP0.Y = SlvLength - 3
			gsPieceName = modStructures.udtStyleText.SleeveStyle & " Upper Sleeve"
			Call modText.DrawText((dpP0), 119)
			
			'****************************************************************************************************
			'DRAW LOWER SLEEVE
			'****************************************************************************************************
			Call CalcSleeveCapDiff(FUarmPt, BUArmPt, SlvLength, CapDiff)
			
			modLIBGlobals.gActiveCAD.SetLayer(-1, 120)
			modLIBGlobals.gActiveCAD.SetColor(-1, modLayerConstants.colUSleeve)
			
			Dim ELBTEMP As modStructures.Point2d
			ELBTEMP.X = -((modStructures.udtSetting.SleeveHemCir / 2) + (UArmLength * 0.25))
			ELBTEMP.Y = 0
			
			dpP1.X = -0.25
			dpP1.Y = 8
			dpP2.X = 0#
			dpP2.Y = 8
			' Each top corner of the lower sleeve is moved along an arc from (0, 8) until that arc
			' matches the matching upper wrist arc, back on the left and front on the right, so
			' the two pieces sew together at equal lengths.
			Call LocatePtArc(dpP2, dpP1, ELBTEMP, WristArc2, ELBTEMP)
			
			Dim ELBTEMP2 As modStructures.Point2d
			ELBTEMP2.X = (modStructures.udtSetting.SleeveHemCir / 2) + (UArmLength * 0.25)
			ELBTEMP2.Y = 0
			
			dpP1.X = 0.25
			dpP1.Y = 8
			Call LocatePtArc(dpP2, dpP1, ELBTEMP2, WristArc1, ELBTEMP2)
			
			Call AddArcBP(ELBTEMP, dpP2, ELBTEMP2)
			
			dpP0.X = -(modStructures.udtSetting.SleeveHemCir / 2)
			dpP0.Y = 0
			dpP1.X = 0#
			dpP1.Y = 2
			dpP2.X = (modStructures.udtSetting.SleeveHemCir / 2)
			dpP2.Y = 0
			' The hem spans SleeveHemCir with its middle raised to y = 2, and straight side seams
			' join the hem ends to the top corners.
			Call AddArcBP(dpP0, dpP1, dpP2)
			
			dpP0.X = -(modStructures.udtSetting.SleeveHemCir / 2)
			dpP0.Y = 0
			Call AddLineBP(ELBTEMP, dpP0)
			dpP0.X = (modStructures.udtSetting.SleeveHemCir / 2)
			dpP0.Y = 0
			Call AddLineBP(ELBTEMP2, dpP0)
			
			gdSleeveSloperYOffset = SlvLength
			
			' Both underarm points share one height, so gdBicepWidth equals BBicep + FBicep.
			gdBicepWidth = LINELENGTH(BUArmPt, FUarmPt)
			
			'draw grain line
			dpP0.X = 0
			dpP0.Y = 8
			dpP1.X = 0#
			dpP1.Y = 2
			Call DrawGrainline((dpP0), (dpP1))
			
			'add name text
			dpP0.X = -2
			dpP0.Y = 4
			gsPieceName = modStructures.udtStyleText.SleeveStyle & " Lower Sleeve"
			Call modText.DrawText((dpP0), 120)
			
			If modStructures.udtSetting.SeamAll > 0 Then Call AddSeams(119, modLayerConstants.colSleeve, True)
			If modStructures.udtSetting.SeamAll > 0 Then Call AddSeams(120, modLayerConstants.colUSleeve, True)
			
			'separate layer for sleeve so we can print easy
			dpP0.X = 0
			dpP0.Y = -6
			' After seams are added to both layers, layer 120 is handed to SeparatePieces with the
			' offset (0, −6).
			Call modMarkings.SeparatePieces(120, dpP0)
			
		Catch ex As Exception
			' Any exception is reported through GeneralError under this routine's name; whatever
			' was drawn before the failing step stays drawn.
			Call GeneralError(System.Reflection.MethodBase.GetCurrentMethod.Name, ex)
		End Try
		
	End Sub
	
	
	Friend Sub BishopSleeve()
		
		'* PROCEDURE:  BishopSleeve()
		'* PURPOSE:    Create a Pattern for a Bishop Sleeve.
		Dim Pt4 As modStructures.Point2d
		Dim Pt5 As modStructures.Point2d
		
		Try
			
			Dim Wr1 As Double
			Dim Wr2 As Double
			gbShirtSleeve = False
			
			Dim UnitVal As Double
			
			FCapline = gdFArmLength + modStructures.udtSetting.SleeveCapEase 'add ease to length
			
			BCapline = gdBArmLength + modStructures.udtSetting.SleeveCapEase 'add ease to length
			
			Select Case modStructures.udtStyle.ArmholeType
				Case 1
					CapHeight = 0.7 - gdCapIncrement
				Case 2
					CapHeight = 0.5 - gdCapIncrement
				Case 3
					CapHeight = 0.3 - gdCapIncrement
			End Select
			
			'calculate sleeve cap height
			Cap = (BCapline + FCapline) / 2 * CapHeight
			Cap = Cap + modStructures.udtSetting.SleeveCapHeight
			
			BBicep = System.Math.Sqrt((BCapline ^ 2) - (Cap ^ 2))
			FBicep = System.Math.Sqrt((FCapline ^ 2) - (Cap ^ 2))
			Bicep = BBicep + FBicep
			
			SlvLength = Cap + modStructures.udtSetting.SleeveLength + modStructures.udtSetting.ShoulderHeight
			UArmLength = modStructures.udtSetting.SleeveLength
			
			Cap0.X = 0
			Cap0.Y = SlvLength
			BUArmPt.X = -BBicep
			BUArmPt.Y = UArmLength
			BWristPt.X = -BBicep
			BWristPt.Y = BUArmPt.Y - modStructures.udtSetting.SleeveLength
			
			FUarmPt.X = FBicep
			FUarmPt.Y = UArmLength
			FWristPt.X = FBicep
			FWristPt.Y = BUArmPt.Y - modStructures.udtSetting.SleeveLength
			
			' UnitVal sets how far the underarm seams flare: 1.5 when the underarm length is under
			' half the default wrist length, otherwise 2.5.
			If (UArmLength < (modDefaultsStructures.udtDefault.SleeveWristLen / 2)) Then
				UnitVal = 1.5
			Else
				UnitVal = 2.5
			End If
			
			modLIBGlobals.gActiveCAD.SetLayer(-1, 119)
			modLIBGlobals.gActiveCAD.SetColor(-1, modLayerConstants.colSleeve)
			
			
			'cap 
			LegLength = LINELENGTH(BUArmPt, Cap0)
			Call Locate(BUArmPt, Cap0, LegLength / 3, Cap1)
			
			dpP0.X = Cap1.X
			dpP0.Y = 0
			DartAngle = INCHtoRAD(Cap1, dpP0, 2)
			
			dpP1.X = BUArmPt.X + 0.25
			dpP1.Y = BUArmPt.Y
			Call AddArcBP(BUArmPt, dpP1, Cap1)
			
			BCap1 = lengthofarc((BUArmPt), dpP1, Cap1)
			Call EaseCircleMarking(Cap1)
			
			dpP1.X = -0.25
			dpP1.Y = SlvLength
			Call AddArcBP(Cap0, dpP1, Cap1)
			BCap2 = lengthofarc(Cap0, dpP1, Cap1)
			
			gdBCapLength = BCap1 + BCap2
			
			Call LocatePtArc(Cap1, dpP1, Cap0, gdBArmBot - BCap1, P0)
			Call FilledCircleMarking(P0)
			
			Call Locate(FUarmPt, FWristPt, UArmLength * 0.75, FWristPt)
			Call Locate(BUArmPt, BWristPt, UArmLength * 0.75, BWristPt)
			
			LegLength = LINELENGTH(BUArmPt, BWristPt)
			Call LinePt(BUArmPt, BWristPt, LegLength, -(DartAngle * UnitVal), BWristPt)
			Call AddLineBP(BUArmPt, BWristPt)
			
			LegLength = LINELENGTH(FUarmPt, Cap0)
			Call Locate(FUarmPt, Cap0, LegLength / 3, Cap2)
			
			dpP1.X = 0.25
			dpP1.Y = SlvLength
			Call AddArcBP(Cap0, dpP1, Cap2)
			FCap1 = lengthofarc(Cap0, dpP1, Cap2)
			
			dpP1.X = FUarmPt.X - 0.25
			dpP1.Y = FUarmPt.Y
			Call AddArcBP(Cap2, dpP1, FUarmPt)
			FCap2 = lengthofarc(Cap2, dpP1, FUarmPt)
			gdFCapLength = FCap1 + FCap2
			
			Call EaseCircleMarking(Cap2)
			
			dpP0.X = 0.25
			dpP0.Y = SlvLength
			Call LocatePtArc(Cap2, dpP0, Cap0, gdFArmBot - FCap2, dpP0)
			Call FilledRectangleMarking(dpP0)
			
			LegLength = LINELENGTH(FUarmPt, FWristPt)
			Call LinePt(FUarmPt, FWristPt, LegLength, DartAngle * UnitVal, FWristPt)
			Call AddLineBP(FUarmPt, FWristPt)
			
			dpP0.X = FWristPt.X - 0.25
			dpP0.Y = FWristPt.Y
			dpP1.X = 0#
			dpP1.Y = BWristPt.Y - 1
			Call AddArcBP(FWristPt, dpP0, dpP1)
			
			Wr1 = lengthofarc(FWristPt, dpP0, dpP1)
			
			dpP0.X = BWristPt.X + 0.25
			dpP0.Y = BWristPt.Y - 0.1
			dpP1.X = 0#
			dpP1.Y = BWristPt.Y - 1
			Call AddArcBP(BWristPt, dpP0, dpP1)
			
			Wr2 = lengthofarc(BWristPt, dpP0, dpP1)
			
			'draw grainline
			dpP0.X = 0
			dpP0.Y = SlvLength - 2
			dpP1.X = 0#
			dpP1.Y = BWristPt.Y + 1
			Call DrawGrainline((dpP0), (dpP1))
			
			' gdFinWrist is the finished wrist length, front arc plus back arc, and it sets where
			' the placket or cuff marks fall.
			gdFinWrist = Wr1 + Wr2
			
			If (udtStyle.SleevePlacket > 0) Then
				
				dpP1.X = BWristPt.X + 0.25
				dpP1.Y = BWristPt.Y - 0.1
				dpP0.X = 0#
				dpP0.Y = BWristPt.Y - 1
				' The opening starts gdFinWrist / 3 − 0.5 along the back wrist curve from the back
				' corner; for a 12 wrist, that is 3.5 in.
				Call LocatePtArc(BWristPt, dpP1, dpP0, (gdFinWrist / 3) - 0.5, Pt5) 'thumb ease
				Call Locate(Pt5, dpP0, 0.25, Pt4) 'notch
				' Only the texts "Tailored" and "Bias Bound" draw anything; any other placket text
				' leaves just the located points.
				Select Case udtStyleText.SleevePlacket
					Case "Tailored"
						
						Dim taill As Double
						
						' A tailored placket gets a 4.5 slash line straight up from Pt5, labelled
						' at its midpoint with text turned by gdRAngle.
						taill = 4.5
						
						dpP1.X = Pt5.X
						dpP1.Y = Pt5.Y + taill
						Call DrawDartLeg((Pt5), (dpP1))
						
						'add label
						dpP0.X = Pt5.X + 0.5
						dpP0.Y = Pt5.Y + (taill / 2)
						gsPieceName = "Slash Line"
						Call modText.DrawTextToAngle((dpP0), gdRAngle)
						
					Case "Bias Bound"
						
						' A bias-bound placket draws three lines, from Pt5, from 0.125 right of it
						' and from the notch Pt4, which all meet 3 above the front wrist.
						dpP1.X = Pt5.X
						dpP1.Y = FWristPt.Y + 3
						Call DrawDartLeg((Pt5), (dpP1))
						
						dpP0.X = Pt5.X + 0.125
						dpP0.Y = Pt5.Y
						dpP1.X = Pt5.X
						dpP1.Y = FWristPt.Y + 3
						Call DrawDartLeg((dpP0), (dpP1))
						
						dpP1.X = Pt5.X
						dpP1.Y = FWristPt.Y + 3
						Call DrawDartLeg((Pt4), (dpP1))
						
				End Select
				
			Else
				
				
				' A cuff is checked only when no placket is set; its two circle marks sit one unit
				' apart along the back wrist curve.
				If (udtStyle.SleeveCuff > 0) Then
					
					
					dpP1.X = BWristPt.X + 0.25
					dpP1.Y = BWristPt.Y - 0.1
					dpP0.X = 0#
					dpP0.Y = BWristPt.Y - 1
					Call LocatePtArc(BWristPt, dpP1, dpP0, (gdFinWrist / 3) - 0.5, Pt5)
					Call LocatePtArc(Pt5, dpP1, dpP0, 1, Pt4)
					
					Call CircleMarking(Pt5)
					Call CircleMarking(Pt4)
					
				End If
				
			End If
			
			'add name text
			dpP0.X = -2
			dpP0.Y = SlvLength - 3
			gsPieceName = modStructures.udtStyleText.SleeveStyle & " Sleeve"
			Call modText.DrawText((dpP0), 119)
			
			' CapDiff is worked out here from the underarm points and cap top, but this routine
			' draws nothing with it.
			Call CalcSleeveCapDiff(FUarmPt, BUArmPt, SlvLength, CapDiff)
			
			If modStructures.udtSetting.SeamAll > 0 Then Call AddSeams(119, modLayerConstants.colSleeve, True)
			
		Catch ex As Exception
			Call GeneralError(System.Reflection.MethodBase.GetCurrentMethod.Name, ex)
		End Try
		
	End Sub
	
	
#Region "Bell Sleeve"
	
	Friend Sub BellSleeve()
		
		Try
			
			gbShirtSleeve = False
			
			FCapline = gdFArmLength + udtSetting.SleeveCapEase 'add ease to length
			
			BCapline = gdBArmLength + udtSetting.SleeveCapEase 'add ease to length
			
			Select Case udtStyle.ArmholeType
				Case 1
					CapHeight = 0.7 - gdCapIncrement
				Case 2
					CapHeight = 0.5 - gdCapIncrement
				Case 3
					CapHeight = 0.3 - gdCapIncrement
			End Select 
			
			'calculate sleeve cap height
			Cap = (BCapline + FCapline) / 2 * CapHeight
			Cap = Cap + udtSetting.SleeveCapHeight
			
			BBicep = System.Math.Sqrt((BCapline ^ 2) - (Cap ^ 2))
			FBicep = System.Math.Sqrt((FCapline ^ 2) - (Cap ^ 2))
			Bicep = BBicep + FBicep
			
			SlvLength = Cap + udtSetting.SleeveLength + udtSetting.ShoulderHeight 
			UArmLength = udtSetting.SleeveLength
			
			Cap0.X = 0
			Cap0.Y = SlvLength
			BUArmPt.X = (-BBicep)
			BUArmPt.Y = UArmLength
			BWristPt.X = (-BBicep)
			' Unlike the other sleeves, the wrist stays at y = 0, so the flared seams run the full
			' underarm length.
			BWristPt.Y = 0
			
			FUarmPt.X = FBicep
			FUarmPt.Y = BUArmPt.Y
			FWristPt.X = FBicep
			FWristPt.Y = BWristPt.Y
			
			
			' UnitVal uses the same threshold as the bishop sleeve, picking 1.5 or 2.5 as the
			' flare factor.
			Dim UnitVal As Double
			
			If (UArmLength < (udtDefault.SleeveWristLen / 2)) Then
				UnitVal = 1.5
			Else
				UnitVal = 2.5
			End If
			
			modLIBGlobals.gActiveCAD.SetLayer(-1, 119)
			modLIBGlobals.gActiveCAD.SetColor(-1, modLayerConstants.colSleeve)
			
			
			'cap
			LegLength = LINELENGTH(BUArmPt, Cap0)
			Call Locate(BUArmPt, Cap0, LegLength / 3, Cap1)
			
			dpP0.X = Cap1.X
			dpP0.Y = 0
			' DartAngle is needed on every path because it drives the seam flare below, even when
			' the cap is a single arc.
			DartAngle = INCHtoRAD(Cap1, dpP0, 2)
			
			Select Case udtStyle.ArmholeType
				' Armhole type 3 draws the cap as one arc from back to front underarm through the
				' cap top; each half is credited half its length, and no notches are placed.
				Case 3
					dpP0.X = 0
					dpP0.Y = SlvLength
					Call AddArcBP(BUArmPt, dpP0, FUarmPt)
					
					gdFCapLength = lengthofarc(BUArmPt, dpP0, FUarmPt) / 2
					gdBCapLength = gdFCapLength
					
				Case Else
					dpP1.X = BUArmPt.X + 0.25
					dpP1.Y = BUArmPt.Y
					Call AddArcBP(BUArmPt, dpP1, Cap1)
					
					BCap1 = lengthofarc((BUArmPt), dpP1, Cap1)
					Call EaseCircleMarking(Cap1)
					
					dpP1.X = -0.25
					dpP1.Y = SlvLength
					Call AddArcBP(Cap0, dpP1, Cap1)
					BCap2 = lengthofarc(Cap0, dpP1, Cap1)
					
					gdBCapLength = BCap1 + BCap2
					
					Call LocatePtArc(Cap1, dpP1, Cap0, gdBArmBot - BCap1, P0)
					Call FilledCircleMarking(P0)
					
					LegLength = LINELENGTH(FUarmPt, Cap0)
					Call Locate(FUarmPt, Cap0, LegLength / 3, Cap2)
					
					dpP1.X = 0.25
					dpP1.Y = SlvLength
					Call AddArcBP(Cap0, dpP1, Cap2)
					FCap1 = lengthofarc(Cap0, dpP1, Cap2)
					
					dpP1.X = FUarmPt.X - 0.25
					dpP1.Y = FUarmPt.Y
					Call AddArcBP(Cap2, dpP1, FUarmPt)
					FCap2 = lengthofarc(Cap2, dpP1, FUarmPt)
					gdFCapLength = FCap1 + FCap2
					
					Call EaseCircleMarking(Cap2)
					
					dpP0.X = 0.25
					dpP0.Y = SlvLength
					Call LocatePtArc(Cap2, dpP0, Cap0, gdFArmBot - FCap2, dpP0)
					Call FilledRectangleMarking(dpP0)
					
			End Select 
			
			
			LegLength = LINELENGTH(BUArmPt, BWristPt)
			Call LinePt(BUArmPt, BWristPt, LegLength, -(DartAngle * UnitVal), BWristPt)
			Call AddLineBP(BUArmPt, BWristPt)
			
			
			LegLength = LINELENGTH(FUarmPt, FWristPt)
			Call LinePt(FUarmPt, FWristPt, LegLength, DartAngle * UnitVal, FWristPt)
			Call AddLineBP(FUarmPt, FWristPt)
			
			dpP1.X = 0#
			dpP1.Y = BWristPt.Y - 1
			' The hem is one arc from back to front wrist, dipping through (0, wrist − 1). It uses
			' the wrist points as moved by the flare, and its length becomes gdFinWrist.
			Call AddArcBP(BWristPt, dpP1, FWristPt)
			
			gdSleeveSloperYOffset = SlvLength
			gdFinWrist = lengthofarc(BWristPt, dpP1, FWristPt)
			
			'draw grainline
			dpP0.X = 0
			dpP0.Y = SlvLength - 2
			dpP1.X = 0#
			dpP1.Y = BWristPt.Y + 1
			Call DrawGrainline((dpP0), (dpP1))
			
			'add name text
			dpP0.X = -2
			dpP0.Y = SlvLength - 3
			gsPieceName = modStructures.udtStyleText.SleeveStyle & " Sleeve"
			Call modText.DrawText((dpP0), 119)
			
			Call CalcSleeveCapDiff(FUarmPt, BUArmPt, SlvLength, CapDiff)
			' CapDiff moves the cap-top notch left of center; the notch runs 0.25 down from the
			' top line.
			dpP0.X = -CapDiff
			dpP0.Y = SlvLength
			dpP1.X = -CapDiff
			dpP1.Y = SlvLength - 0.25
			Call DrawNotch(dpP0, dpP1)
			
			' Seam allowance is added only when SeamAll is above zero; zero or a negative value
			' leaves the net outline alone.
			If modStructures.udtSetting.SeamAll > 0 Then Call AddSeams(119, modLayerConstants.colSleeve, True)
			
		Catch ex As Exception
			' Any exception is reported through GeneralError under this routine's name; whatever
			' was drawn before the failing step stays drawn.
			Call GeneralError(System.Reflection.MethodBase.GetCurrentMethod.Name, ex)
		End Try
		
	End Sub
#End Region 'Bell Sleeve

End Module
