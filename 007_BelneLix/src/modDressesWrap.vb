' Builds the front pattern piece of a wrap garment in the active CAD drawing. The variants cover
' dresses and sheaths, each with a side bust dart, with no darts, or with an armscye princess
' seam. Each sub follows the same order. It reads measurements and settings into module fields,
' gets the neck and shoulder points from CalcNeckShoulderPoints, and derives the armhole points.
' It then draws the center front, shoulder, armhole and side seam, and finishes with the wrapped
' front edge, hem, seams and label. The module fields are shared by every sub, so one call can
' leave values that a later call reads. The princess variants draw the side front on layer 102 and
' then move it away from the front on layer 100.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Module modDressesWrap
	
	''' <summary>
	''' These module-level fields are private to the module and shared by all six subs. Each sub
	''' rewrites the ones it computes, and any field a sub does not set keeps the value left by an
	''' earlier call.
	''' </summary>
	Dim SideFrontFinLength As Double
	Dim SideBackFinLength As Double
	Dim FArmDepth As Point2d
	
	Dim ArmscyeTop As Point2d
	Dim ArmscyeBottom As Point2d
	
	Dim ShoulderLeft As Point2d
	Dim ShoulderRight As Point2d
	Dim NeckPt As Point2d
	Dim ShoulderPt As Point2d
	Dim LArmMid As Point2d
	Dim UarmMid As Point2d
	
	''' <summary>
	''' Angle that CalcAngle returns at FUDartPoint between SideTop and SideBottom. The no-dart subs
	''' set it to 0. The dart variants pass it to LinePt to turn points about the bust point.
	''' </summary>
	Dim SideDartAngle As Double
	
	Dim SideDartCenter As Point2d
	Dim SideDartPt As Point2d
	Dim SideTop As Point2d
	
	Dim SideBottom As Point2d
	
	
	Dim WaistLeftDart As Point2d
	Dim WaistRightDart As Point2d
	
	Dim BChest As Double
	
	Dim dpP0 As Point2d
	
	Dim dpP1 As Point2d
	Dim FChest As Double
	Dim Depth As Double
	Dim FWaist As Double
	Dim FSideWaist As Point2d
	Dim FUDartPoint As Point2d
	Dim FLDartPoint As Point2d
	
	
	Dim LegLength As Double
	Dim P0 As Point2d
	Dim P1 As Point2d
	
	Dim P2 As Point2d
	Dim FrontFinLength As Double
	Dim BackFinLength As Double
	
	
	Dim FWDart As Double
	Dim FHip As Double
	Dim BHip As Double
	Dim SideBottomLength As Double
	Dim SideTopLength As Double
	Dim BustAdj As Double
	Dim BWaist As Double
	Dim HemAllowance As Double
	
	
	''' <summary>
	''' The hem corner at the wrap edge. It takes X from RFSideWaist and Y from the finished front
	''' length.
	''' </summary>
	Dim CfHem As Point2d
	
	
	''' <summary>
	''' The side-waist point carried to the other side of center front: X becomes -FSideWaist.X - 1
	''' and Y stays the same.
	''' </summary>
	Dim RFSideWaist As Point2d
	
	''' <summary>
	''' Draws a wrap dress front with a side bust dart on layer 100. Case 3 of FDarts turns the side
	''' waist and the left empire dart point by the dart angle instead of drawing a split side seam.
	''' </summary>
	Friend Sub DressWrapSideDartFront()
		' These locals shadow the module fields of the same names, so this sub leaves the module's
		' RFSideWaist and CfHem untouched.
		Dim RFSideWaist As Point2d
		Dim CfHem As Point2d
		Try
			gActiveCAD.SetLayer(-1, CSng(100))
			gActiveCAD.SetColor(-1, colUFront)
			giFBodySide = 0
			
			GetDressWaistLength(FrontFinLength, BackFinLength)
			' The dart point must be read before CalcAngle and CalcEmpireFrontDarts, which both
			' take FUDartPoint.
			GetFrontDartPoint(FUDartPoint, FLDartPoint)
			
			BustCupAdjustment(BustAdj)
			
			GetChest(FChest, BChest)
			GetWaist(FWaist, BWaist)
			GetHip(FHip, BHip)
			
			CalcNeckline()
			CalcNeckShoulderPoints(BustAdj)
			
			HemAllowance = udtSetting.SeamAll
			' Example: Cf = 15 gives Depth = 10.
			Depth = udtMeas.Cf / 3 * 2
			
			' Fills SideTop, SideBottom, FSideWaist, FArmDepth and the dart center and point in
			' one call. The angle and empire darts below depend on these outputs.
			CalcSheathSideBustDart(SideTop, SideBottom, FSideWaist, FArmDepth, SideDartCenter, SideDartPt)
			CalcEmpireFrontDarts(SideBottom, FUDartPoint, FrontFinLength, FWaist, FHip, FSideWaist)
			
			SideDartAngle = CalcAngle(FUDartPoint, SideTop, SideBottom)
			' The armhole depth is lowered by twice the bust cup adjustment only after the dart
			' geometry is built, so the dart points keep the unadjusted depth.
			FArmDepth.Y = FArmDepth.Y + BustAdj * 2
			GetEmpireFinLength(FrontFinLength, BackFinLength)
			
			NeckPt.X = gdpFNeckPt.X
			NeckPt.Y = gdpFNeckPt.Y
			
			ShoulderPt.X = gdpFShldPt.X
			
			ShoulderPt.Y = gdpFShldPt.Y
			
			' When a shoulder length is set, the shoulder point is first moved by 0.25 in Y and
			' then relocated along the neck-to-shoulder line by the negated ShoulderLength.
			If udtSetting.ShoulderLength > 0 Then
				
				ShoulderPt.Y = gdpFShldPt.Y + 0.25
				
			End If
			
			Locate(ShoulderPt, NeckPt, - udtSetting.ShoulderLength, ShoulderPt)
			
			UarmMid.X = ShoulderPt.X + 0.125
			
			UarmMid.Y = ShoulderPt.Y - 0.75
			
			' The chest-width point sits 0.25 past the upper armhole point in X, less FChestWidth.
			ArmscyeTop.X = UarmMid.X + 0.25 - udtSetting.FChestWidth
			
			' Y is the midpoint between shoulder and arm depth, shifted by FChestLevel. Example:
			' shoulder Y 16 and arm depth Y 8 give 12 + FChestLevel.
			ArmscyeTop.Y = ShoulderPt.Y - (ShoulderPt.Y - FArmDepth.Y) / 2 + udtSetting.FChestLevel
			
			LArmMid.X = FArmDepth.X + 0.25
			
			LArmMid.Y = FArmDepth.Y
			
			' With no dart in the armhole, the bottom armhole point equals the top one, so
			' DrawFrontArmhole gets a single unbroken curve.
			ArmscyeBottom.X = ArmscyeTop.X
			
			ArmscyeBottom.Y = ArmscyeTop.Y
			
			DrawBustPt()
			
			dpP0.X = 0
			
			dpP0.Y = 0
			
			dpP1.X = 0
			
			dpP1.Y = udtMeas.Cf / 2
			
			DrawCF(dpP0, dpP1)
			
			' The neck point moves toward the shoulder by NeckWidth only after the shoulder point
			' is final, because Locate uses the shoulder point as its direction.
			Locate(NeckPt, ShoulderPt, udtSetting.NeckWidth, NeckPt)
			
			DrawFrontShoulderLine(NeckPt, ShoulderPt, ShoulderRight, ShoulderLeft)
			
			DrawFrontArmhole(NeckPt, ShoulderPt, FChest, FArmDepth, UarmMid, ArmscyeTop, ArmscyeBottom)
			
			' gdpFSideWaist.X is published here. Only case 3 below also updates Y after moving the
			' point.
			gdpFSideWaist.X = FSideWaist.X
			
			Select Case udtStyle.FDarts
				
				Case 1
					
					' The side seam is drawn in two lines that skip the dart opening between
					' SideTop and SideBottom. Its length is the sum of the two parts, for example
					' 3 + 4 = 7.
					AddLineBP(FArmDepth, SideTop)
					
					AddLineBP(SideBottom, FSideWaist)
					
					SideTopLength = LINELENGTH(FArmDepth, SideTop)
					
					SideBottomLength = LINELENGTH(SideBottom, FSideWaist)
					
					gdFSideseamLength = SideTopLength + SideBottomLength
					
				Case 2
					
					AddLineBP(FArmDepth, SideTop)
					
					AddLineBP(SideBottom, FSideWaist)
					
					SideTopLength = LINELENGTH(FArmDepth, SideTop)
					
					SideBottomLength = LINELENGTH(SideBottom, FSideWaist)
					
					gdFSideseamLength = SideTopLength + SideBottomLength
					
				Case 3
					
					' The side waist is recomputed with LinePt from FUDartPoint, using its own
					' distance and the negated dart angle. The side seam is then drawn as one line
					' to the moved point.
					LegLength = LINELENGTH(FSideWaist, FUDartPoint)
					
					LinePt(FUDartPoint, FSideWaist, LegLength, - SideDartAngle, FSideWaist)
					
					AddLineBP(FArmDepth, FSideWaist)
					
					gdpFSideWaist.X = FSideWaist.X
					
					gdpFSideWaist.Y = FSideWaist.Y
					
					gdFSideseamLength = LINELENGTH(FArmDepth, FSideWaist)
					
					' The left empire dart point gets the same turn about FUDartPoint, so it stays
					' consistent with the moved side waist.
					LegLength = LINELENGTH(gdpEmpireFLDart, FUDartPoint)
					
					LinePt(FUDartPoint, gdpEmpireFLDart, LegLength, - SideDartAngle, gdpEmpireFLDart)
					
				Case Else
					
					AddLineBP(FArmDepth, FSideWaist)
					
					gdFSideseamLength = LINELENGTH(FArmDepth, FSideWaist)
					
			End Select 
			
			DrawFrontUpperDarts(NeckPt, FUDartPoint, SideTop, SideBottom, ShoulderLeft, ShoulderRight, ArmscyeTop, ArmscyeBottom, SideDartCenter, SideDartPt, FArmDepth)
			
			EmpireFrontWaistline()
			
			' Example: FSideWaist.X = -7 gives RFSideWaist.X = 6, so the front edge crosses center
			' front (X = 0) to the wrap side.
			RFSideWaist.X = - FSideWaist.X - 1
			
			RFSideWaist.Y = FSideWaist.Y
			
			dpP0.X = 1 + udtSetting.FNeckWidth
			
			' Middle point for the wrap neckline arc from the neck point to RFSideWaist, offset
			' from center front by FNeckWidth and FNeckHeight.
			dpP0.Y = udtMeas.Cf / 2 + udtSetting.FNeckHeight
			
			AddArcBP(NeckPt, dpP0, RFSideWaist)
			
			' The neck length is set to a fixed 4 rather than measured from the arc just drawn.
			gdFNeckLength = 4
			
			CfHem.X = RFSideWaist.X
			
			CfHem.Y = FrontFinLength
			
			dpP0.X = 0
			
			dpP0.Y = CfHem.Y
			
			' The hem runs from center front (X = 0) out to the wrap corner at the finished front
			' length.
			AddLineBP(dpP0, CfHem)
			
			' Seam allowance is added only when SeamAll is positive and giGarmentType is not 5.
			If giGarmentType <> 5 And udtSetting.SeamAll > 0 Then
				
				AddSeams(100, colUFront, True)
				
			End If 
			
			dpP0.X = FArmDepth.X + 4
			
			dpP0.Y = FArmDepth.Y
			
			gsPieceName = "Front"
			
			DrawStyleText(dpP0, 100)
			
		Catch ex As Exception
			
			GeneralError(System.Reflection.MethodInfo.GetCurrentMethod.Name, ex)
			
		End Try
		
	End Sub
	
	
	''' <summary>
	''' Draws a dartless wrap dress front. The armhole depth comes from chest and hip points rather
	''' than from a dart calculation, and the side waist is widened to absorb any torso dart widths.
	''' </summary>
	Friend Sub DressWrapNoDartsFront()
		Dim SideWaistLength As Double
		Dim FrontDartWidth As Double
		Try
			
			gActiveCAD.SetLayer(- 1, CSng(100))
			gActiveCAD.SetColor(- 1, colUFront)
			
			GetDressWaistLength(FrontFinLength, BackFinLength)
			BustCupAdjustment(BustAdj)
			GetChest(FChest, BChest)
			GetHip(FHip, BHip)
			GetWaist(FWaist, BWaist)
			CalcNeckline()
			CalcNeckShoulderPoints(BustAdj)
			
			Depth = udtMeas.Cf / 3 * 2
			' Example: Cf = 15 and Cb = 16 give Depth = 10, SideWaistLength = 10 + 1 - 8 = 3, and
			' then Depth = 10 - (3 - 0.375) = 7.375.
			SideWaistLength = Depth + 1 - udtMeas.Cb / 2
			Depth = Depth - (SideWaistLength - 0.375)
			
			SideDartAngle = 0
			
			dpP0.X = - FChest
			
			dpP0.Y = Depth
			dpP1.X = - FHip
			
			dpP1.Y = FrontFinLength
			
			' FArmDepth comes from Locate on the line from (-FChest, Depth) toward (-FHip,
			' FrontFinLength) with Armdrop. It is then shifted 0.5 in Y.
			Locate(dpP0, dpP1, udtSetting.Armdrop, FArmDepth)
			FArmDepth.Y = FArmDepth.Y + 0.5
			If udtStyle.NumFTorsoDarts > 0 Then
				' FrontDartWidth stays 0 unless torso darts are requested.
				FrontDartWidth = GetFrontDartWidth(FWaist, FHip)
			End If
			
			If udtStyle.NumFTorsoDarts = 0 Then
				
				FSideWaist.X = - FWaist 
			Else 
				' Example: FWaist 7, dart width 1 and 2 darts give FSideWaist.X = -9.
				FSideWaist.X = - (FWaist + FrontDartWidth * (udtStyle.NumFTorsoDarts))
			End If
			
			' The side waist sits off the waist line by the blousing amount.
			FSideWaist.Y = - udtSetting.Blousing
			
			GetEmpireFinLength(FrontFinLength, BackFinLength)
			
			NeckPt.X = gdpFNeckPt.X
			
			NeckPt.Y = gdpFNeckPt.Y
			
			ShoulderPt.X = gdpFShldPt.X
			ShoulderPt.Y = gdpFShldPt.Y
			
			If udtSetting.ShoulderLength > 0 Then
				ShoulderPt.Y = gdpFShldPt.Y + 0.25
			End If
			
			Locate(ShoulderPt, NeckPt, - udtSetting.ShoulderLength, ShoulderPt)
			
			' The shoulder length is stored before NeckPt is moved by NeckWidth, so it measures
			' from the unmoved neck point.
			gdFShLth = LINELENGTH(NeckPt, ShoulderPt)
			
			UarmMid.X = ShoulderPt.X + 0.125
			UarmMid.Y = ShoulderPt.Y - 0.75
			ArmscyeTop.X = UarmMid.X + 0.25 - udtSetting.FChestWidth
			ArmscyeTop.Y = ShoulderPt.Y - (ShoulderPt.Y - FArmDepth.Y) / 2 + udtSetting.FChestLevel
			
			ArmscyeBottom.X = ArmscyeTop.X
			ArmscyeBottom.Y = ArmscyeTop.Y
			
			DrawBustPt()
			
			dpP0.X = 0
			dpP0.Y = 0
			
			dpP1.X = 0
			dpP1.Y = udtMeas.Cf / 2
			
			DrawCF(dpP0, dpP1)
			
			Locate(NeckPt, ShoulderPt, udtSetting.NeckWidth, NeckPt)
			
			DrawFrontShoulderLine(NeckPt, ShoulderPt, ShoulderRight, ShoulderLeft)
			
			DrawFrontArmhole(NeckPt, ShoulderPt, FChest, FArmDepth, UarmMid, ArmscyeTop, ArmscyeBottom)
			
			' WaistFit 3 puts the side waist straight below the armhole depth before gdpFSideWaist
			' is published and the side seam is drawn.
			If udtStyle.WaistFit = 3 Then
				FSideWaist.X = FArmDepth.X
			End If
			
			gdpFSideWaist.X = FSideWaist.X
			
			gdpFSideWaist.Y = FSideWaist.Y
			
			AddLineBP(FArmDepth, FSideWaist)
			
			gdFSideseamLength = LINELENGTH(FArmDepth, FSideWaist)
			
			EmpireFrontWaistline()
			
			'Draw CF hemLine
			RFSideWaist.X = - FSideWaist.X - 1
			' RFSideWaist.X was set just above as -FSideWaist.X - 1. Both values go into the
			' module fields here, because this sub declares no locals for them.
			RFSideWaist.Y = FSideWaist.Y
			
			dpP0.X = 1 + udtSetting.FNeckWidth
			dpP0.Y = udtMeas.Cf / 2 + udtSetting.FNeckHeight
			AddArcBP(NeckPt, dpP0, RFSideWaist)
			
			gdFNeckLength = 4
			
			CfHem.X = RFSideWaist.X
			CfHem.Y = FrontFinLength
			
			dpP0.X = 0
			dpP0.Y = CfHem.Y
			AddLineBP(dpP0, CfHem)
			
			If udtSetting.SeamAll > 0 Then
				AddSeams(100, colUFront, True)
			End If 
			
			' The label is placed relative to the shoulder point and Depth, not the arm depth.
			dpP0.X = ShoulderPt.X + 2
			dpP0.Y = Depth + 4
			
			gsPieceName = "Front"
			DrawStyleText(dpP0, 100)
			
		Catch ex As Exception
			
			GeneralError(System.Reflection.MethodInfo.GetCurrentMethod.Name, ex)
			
		End Try
		
	End Sub
	
	
	''' <summary>
	''' Draws a wrap dress front with a princess seam from the armhole to the bust point. The front
	''' goes on layer 100 and the side front on layer 102, which is moved away at the end.
	''' </summary>
	Friend Sub DressWrapArmscyePrincessFront()
		Try
			
			gActiveCAD.SetLayer(- 1, CSng(100))
			
			gActiveCAD.SetColor(- 1, colUFront)
			
			GetDressWaistLength(FrontFinLength, BackFinLength)
			GetFrontDartPoint(FUDartPoint, FLDartPoint)
			
			BustCupAdjustment(BustAdj)
			
			GetChest(FChest, BChest)
			
			GetWaist(FWaist, BWaist)
			GetHip(FHip, BHip)
			
			CalcNeckline()
			CalcNeckShoulderPoints(BustAdj)
			
			HemAllowance = udtSetting.SeamAll
			
			CalcSheathSideBustDart(SideTop, SideBottom, FSideWaist, FArmDepth, SideDartCenter, SideDartPt)
			SideDartAngle = CalcAngle(FUDartPoint, SideTop, SideBottom)
			
			FArmDepth.Y = FArmDepth.Y + BustAdj * 2
			
			Depth = udtMeas.Cf / 3 * 2
			
			CalcEmpireFrontDarts(SideBottom, FUDartPoint, FrontFinLength, FWaist, FHip, FSideWaist)
			' Copies the empire dart legs that CalcEmpireFrontDarts left in the globals. They
			' become the ends of the princess seam at the waist.
			WaistRightDart.X = gdpEmpireFRDart.X
			
			WaistRightDart.Y = gdpEmpireFRDart.Y
			WaistLeftDart.X = gdpEmpireFLDart.X
			
			WaistLeftDart.Y = gdpEmpireFLDart.Y
			
			GetEmpireFinLength(FrontFinLength, BackFinLength)
			
			NeckPt.X = gdpFNeckPt.X
			
			NeckPt.Y = gdpFNeckPt.Y
			
			ShoulderPt.X = gdpFShldPt.X
			
			ShoulderPt.Y = gdpFShldPt.Y
			
			If udtSetting.ShoulderLength > 0 Then
				
				ShoulderPt.Y = gdpFShldPt.Y + 0.25
				
			End If
			
			Locate(ShoulderPt, NeckPt, - udtSetting.ShoulderLength, ShoulderPt)
			
			gdFShLth = LINELENGTH(NeckPt, ShoulderPt)
			UarmMid.X = ShoulderPt.X + 0.125
			
			UarmMid.Y = ShoulderPt.Y - 0.75
			
			ArmscyeTop.X = UarmMid.X + 0.25 - udtSetting.FChestWidth
			
			ArmscyeTop.Y = ShoulderPt.Y - (ShoulderPt.Y - FArmDepth.Y) / 2 + udtSetting.FChestLevel
			
			' ShoulderRight is placed at half the shoulder length plus ShoulderDartPos. Example:
			' length 5 and position 0.5 place it 3 from the neck point.
			LegLength = LINELENGTH(NeckPt, ShoulderPt)
			LegLength = LegLength / 2 + udtSetting.ShoulderDartPos
			Locate(NeckPt, ShoulderPt, LegLength, ShoulderRight)
			
			LegLength = LINELENGTH(FUDartPoint, ArmscyeTop)
			' LinePt is given FUDartPoint, each point's own distance from it, and SideDartAngle.
			' It gives ArmscyeBottom, LArmMid and FArmDepth for the side front, so those points
			' follow the dart angle.
			LinePt(FUDartPoint, ArmscyeTop, LegLength, SideDartAngle, ArmscyeBottom)
			
			LegLength = LINELENGTH(FUDartPoint, LArmMid)
			LinePt(FUDartPoint, LArmMid, LegLength, SideDartAngle, LArmMid)
			LegLength = LINELENGTH(FUDartPoint, FArmDepth)
			LinePt(FUDartPoint, FArmDepth, LegLength, SideDartAngle, FArmDepth)
			
			dpP0.X = 0
			dpP0.Y = 0
			
			dpP1.X = 0
			dpP1.Y = udtMeas.Cf / 2
			
			DrawCF(dpP0, dpP1)
			
			Locate(NeckPt, ShoulderPt, udtSetting.NeckWidth, NeckPt)
			
			DrawFrontShoulderLine(NeckPt, ShoulderPt, ShoulderRight, ShoulderLeft)
			
			' Only the upper armhole belongs to the front piece. The lower part is drawn later on
			' layer 102.
			DrawUpperFrontArmhole(NeckPt, ShoulderPt, UarmMid, ArmscyeTop)
			
			AddLineBP(ArmscyeTop, FUDartPoint)
			
			' The match markings are placed 2 along each front seam from the bust point.
			Locate(FUDartPoint, ArmscyeTop, 2, P0)
			
			Locate(FUDartPoint, WaistRightDart, 2, P1)
			
			FilledRectangleMarking(P0)
			
			FilledRectangleMarking(P1)
			
			DrawBustPt()
			
			If udtStyle.WaistFit = 3 Then
				FSideWaist.X = FArmDepth.X
			End If
			
			'Draw CF hemline
			RFSideWaist.X = - FSideWaist.X - 1
			RFSideWaist.Y = FSideWaist.Y
			
			dpP0.X = 1 + udtSetting.FNeckWidth
			dpP0.Y = udtMeas.Cf / 2 + udtSetting.FNeckHeight
			
			AddArcBP(NeckPt, dpP0, RFSideWaist)
			
			gdFNeckLength = 4
			CfHem.X = RFSideWaist.X
			
			CfHem.Y = FrontFinLength
			
			dpP0.X = 0
			dpP0.Y = CfHem.Y
			
			AddLineBP(dpP0, CfHem)
			
			' Everything from here to the labels is drawn on the side-front layer and color.
			gActiveCAD.SetLayer(- 1, CSng(102))
			
			gActiveCAD.SetColor(- 1, colUSFront)
			
			DrawLowerFrontArmhole(ArmscyeBottom, FArmDepth)
			Locate(FUDartPoint, ArmscyeBottom, 2, P0)
			
			Locate(FUDartPoint, WaistLeftDart, 2, P1)
			
			' P2 lies 1.75 toward the left waist dart. It serves as the middle point of the side
			' front's curve over the bust.
			Locate(FUDartPoint, WaistLeftDart, 1.75, P2)
			
			FilledRectangleMarking(P0)
			
			FilledRectangleMarking(P1)
			
			AddLineBP(ArmscyeBottom, P0)
			
			AddArcBP(P0, P2, P1)
			
			FilledRectangleMarking(P0)
			
			FilledRectangleMarking(P1)
			
			' The grainline runs vertically 3 beyond the arm depth, from the arm depth down to 3
			' past the finished length.
			dpP0.X = FArmDepth.X + 3
			
			dpP0.Y = FArmDepth.Y
			
			dpP1.X = FArmDepth.X + 3
			
			dpP1.Y = FrontFinLength + 3
			
			DrawGrainline(dpP0, dpP1)
			
			If udtStyle.WaistFit = 3 Then
				
				FSideWaist.X = FArmDepth.X
				
				gdpFSideWaist.X = FSideWaist.X
				
			End If
			
			' The side seam length is taken after any WaistFit 3 move of FSideWaist, so it
			' measures to the moved point.
			AddLineBP(FArmDepth, FSideWaist)
			
			gdFSideseamLength = LINELENGTH(FArmDepth, FSideWaist)
			
			' EmpirePrincessFrontWaistline is given P1, the left-dart marking point, and
			' FUDartPoint.
			EmpirePrincessFrontWaistline(P1, FUDartPoint)
			
			dpP0.X = ShoulderRight.X + 2
			
			dpP0.Y = FArmDepth.Y - 1
			gsPieceName = "Front"
			
			DrawStyleText(dpP0, 100)
			
			dpP0.X = FArmDepth.X + 4
			dpP0.Y = FArmDepth.Y - 1
			
			gsPieceName = "Side Front"
			
			DrawText(dpP0, 102)
			
			' Seams are added to both layers before SeparatePieces, so the allowance moves with
			' each piece.
			If udtSetting.SeamAll > 0 Then
				
				AddSeams(100, colUFront, True)
				
			End If 
			
			If udtSetting.SeamAll > 0 Then
				AddSeams(102, colUSFront, True)
			End If 
			
			' GetSeparatePiecesFrontOffset fills dpP0 with the offset that SeparatePieces applies
			' to layer 102.
			GetSeparatePiecesFrontOffset(dpP0)
			SeparatePieces(102, dpP0)
			
		Catch ex As Exception
			
			GeneralError(System.Reflection.MethodInfo.GetCurrentMethod.Name, ex)
			
		End Try
		
	End Sub
	
	
	''' <summary>
	''' Draws a sheath wrap front with a side bust dart. Unlike the dress variant, it draws a
	''' vertical wrap edge down to the hem, separate hem seam lines, optional waist darts and a
	''' skirt.
	''' </summary>
	Friend Sub SheathWrapSideDartFront()
		Dim RFSideWaist As Point2d
		Dim CfHem As Point2d
		Try
			
			gActiveCAD.SetLayer(- 1, CSng(100))
			
			gActiveCAD.SetColor(- 1, colUFront)
			giFBodySide = 0
			
			' Besides the lengths, this call also fills HemAllowance, which the hem seam lines use
			' below.
			GetSkirtFinLength(FrontFinLength, BackFinLength, SideFrontFinLength, SideBackFinLength, HemAllowance)
			
			GetFrontDartPoint(FUDartPoint, FLDartPoint)
			
			BustCupAdjustment(BustAdj)
			
			GetChest(FChest, BChest)
			GetWaist(FWaist, BWaist)
			GetHip(FHip, BHip)
			
			CalcNeckline()
			CalcNeckShoulderPoints(BustAdj)
			
			Depth = udtMeas.Cf / 3 * 2
			CalcSheathSideBustDart(SideTop, SideBottom, FSideWaist, FArmDepth, SideDartCenter, SideDartPt)
			SideDartAngle = CalcAngle(FUDartPoint, SideTop, SideBottom)
			
			FArmDepth.Y = FArmDepth.Y + BustAdj * 2
			
			NeckPt.X = gdpFNeckPt.X
			
			NeckPt.Y = gdpFNeckPt.Y
			
			ShoulderPt.X = gdpFShldPt.X
			
			ShoulderPt.Y = gdpFShldPt.Y
			
			If udtSetting.ShoulderLength > 0 Then
				
				ShoulderPt.Y = gdpFShldPt.Y + 0.25
				
			End If
			
			Locate(ShoulderPt, NeckPt, - udtSetting.ShoulderLength, ShoulderPt)
			
			gdFShLth = LINELENGTH(NeckPt, ShoulderPt)
			UarmMid.X = ShoulderPt.X + 0.125
			
			UarmMid.Y = ShoulderPt.Y - 0.75
			
			ArmscyeTop.X = UarmMid.X + 0.25 - udtSetting.FChestWidth
			
			ArmscyeTop.Y = ShoulderPt.Y - (ShoulderPt.Y - FArmDepth.Y) / 2 + udtSetting.FChestLevel
			
			LArmMid.X = FArmDepth.X + 0.25
			
			LArmMid.Y = FArmDepth.Y
			
			' FDarts 4 to 7 let CalcUpperFrontDarts set ArmscyeBottom and the shoulder dart
			' points. The other cases leave the armhole unsplit.
			Select Case udtStyle.FDarts
				
				Case 4, 5, 6, 7
					
					CalcUpperFrontDarts(NeckPt, ShoulderPt, FUDartPoint, UarmMid, LArmMid, FArmDepth, SideDartAngle, ShoulderRight, ShoulderLeft, ArmscyeTop, ArmscyeBottom)
					
				Case Else
					
					ArmscyeBottom.X = ArmscyeTop.X
					
					ArmscyeBottom.Y = ArmscyeTop.Y
					
			End Select 
			
			DrawBustPt()
			
			dpP0.X = 0
			
			' Center front is drawn from half the finished length up to Cf / 2.
			dpP0.Y = FrontFinLength / 2
			
			dpP1.X = 0
			
			dpP1.Y = udtMeas.Cf / 2
			
			DrawCF(dpP0, dpP1)
			
			Locate(NeckPt, ShoulderPt, udtSetting.NeckWidth, NeckPt)
			
			DrawFrontShoulderLine(NeckPt, ShoulderPt, ShoulderRight, ShoulderLeft)
			
			DrawFrontArmhole(NeckPt, ShoulderPt, FChest, FArmDepth, UarmMid, ArmscyeTop, ArmscyeBottom)
			
			Select Case udtStyle.FDarts
				
				Case 1
					
					AddLineBP(FArmDepth, SideTop)
					
					' The lower side seam is drawn only for WaistFit 1 or 2, but its length still
					' counts toward gdFSideseamLength.
					Select Case udtStyle.WaistFit
						
						Case 1 To 2
							
							AddLineBP(SideBottom, FSideWaist)
							
					End Select 
					
					SideTopLength = LINELENGTH(FArmDepth, SideTop)
					
					SideBottomLength = LINELENGTH(SideBottom, FSideWaist)
					
					gdFSideseamLength = SideTopLength + SideBottomLength
					
					' With WaistFit 3, FSideWaist is moved to the dart bottom only after the seam
					' length is stored, so the stored length keeps the original waist point.
					If udtStyle.WaistFit = 3 Then
						
						If udtStyle.FDarts = 0 Then
							
							FSideWaist.X = FArmDepth.X
							
							FSideWaist.Y = FArmDepth.Y
							
						Else
							
							FSideWaist.X = SideBottom.X
							
							FSideWaist.Y = SideBottom.Y
							
						End If
						
					End If
					
				Case 2
					
					AddLineBP(FArmDepth, SideTop)
					
					Select Case udtStyle.WaistFit
						
						Case 1 To 2
							
							AddLineBP(SideBottom, FSideWaist)
							
					End Select 
					
					SideTopLength = LINELENGTH(FArmDepth, SideTop)
					
					SideBottomLength = LINELENGTH(SideBottom, FSideWaist)
					
					gdFSideseamLength = SideTopLength + SideBottomLength
					
					If udtStyle.WaistFit = 3 Then
						
						FSideWaist.X = SideBottom.X
						
						FSideWaist.Y = SideBottom.Y
						
					End If
				Case Else
					
					Select Case udtStyle.WaistFit
						
						Case 1 To 2
							
							AddLineBP(FArmDepth, FSideWaist)
							
					End Select 
					
					gdFSideseamLength = LINELENGTH(FArmDepth, FSideWaist)
					
					If udtStyle.WaistFit = 3 Then
						
						FSideWaist.X = FArmDepth.X
						
						FSideWaist.Y = FArmDepth.Y
						
					End If
					
			End Select 
			
			DrawFrontUpperDarts(NeckPt, FUDartPoint, SideTop, SideBottom, ShoulderLeft, ShoulderRight, ArmscyeTop, ArmscyeBottom, SideDartCenter, SideDartPt, FArmDepth)
			
			RFSideWaist.X = - FSideWaist.X - 1
			
			RFSideWaist.Y = FSideWaist.Y
			
			dpP0.X = 1 + udtSetting.FNeckWidth
			
			dpP0.Y = udtMeas.Cf / 2 + udtSetting.FNeckHeight
			
			AddArcBP(NeckPt, dpP0, RFSideWaist)
			
			gdFNeckLength = 4
			
			CfHem.X = RFSideWaist.X
			
			CfHem.Y = FrontFinLength
			
			' The wrap edge drops vertically from RFSideWaist to the hem corner at the same X.
			AddLineBP(RFSideWaist, CfHem)
			
			dpP0.X = 0
			
			dpP0.Y = CfHem.Y
			
			DrawHemline(dpP0, CfHem)
			
			' The hem seam lines are offset by SeamAll in X and raised by HemAllowance. Example: X
			' 6 and SeamAll 0.625 give 6.625; length 24 and allowance 1.5 give 22.5.
			If udtSetting.SeamAll > 0 Then
				
				dpP0.X = RFSideWaist.X + udtSetting.SeamAll
				
				dpP0.Y = RFSideWaist.Y
				
				dpP1.X = RFSideWaist.X + udtSetting.SeamAll
				
				dpP1.Y = CfHem.Y - HemAllowance
				
				DrawHemlineSeam(dpP0, dpP1)
				
				dpP0.X = 0
				
				dpP0.Y = CfHem.Y - HemAllowance
				dpP1.X = RFSideWaist.X + udtSetting.SeamAll
				
				dpP1.Y = CfHem.Y - HemAllowance
				
				DrawHemlineSeam(dpP0, dpP1)
				
			End If 
			
			If udtStyle.NumFTorsoDarts > 0 Then
				SheathFrontWaistDarts()
			End If
			
			' The skirt and the layer seams are skipped when giGarmentType is 5.
			If giGarmentType <> 5 Then
				DrawSheathFrontSkirt(FSideWaist, FHip)
			End If
			
			If giGarmentType <> 5 And udtSetting.SeamAll > 0 Then
				
				AddSeams(100, colUFront, True)
			End If 
			
			dpP0.X = FArmDepth.X + 4
			
			dpP0.Y = FArmDepth.Y
			
			gsPieceName = "Front"
			
			DrawStyleText(dpP0, 100)
			
		Catch ex As Exception
			
			GeneralError(System.Reflection.MethodInfo.GetCurrentMethod.Name, ex)
			
		End Try
		
	End Sub
	
	
	''' <summary>
	''' Draws a dartless sheath wrap front with a side waist from GetFrontSideWaist and no bust
	''' dart. The wrap edge, hem seams, skirt and seams follow the same steps as the side-dart
	''' sheath.
	''' </summary>
	Friend Sub SheathWrapNoDartsFront()
		Try
			
			gActiveCAD.SetLayer(- 1, CSng(100))
			gActiveCAD.SetColor(- 1, colUFront)
			
			GetSkirtFinLength(FrontFinLength, BackFinLength, SideFrontFinLength, SideBackFinLength, HemAllowance)
			
			BustCupAdjustment(BustAdj)
			
			GetChest(FChest, BChest)
			
			GetHip(FHip, BHip)
			
			GetWaist(FWaist, BWaist)
			
			CalcNeckline()
			
			CalcNeckShoulderPoints(BustAdj)
			
			' Only the X from GetFrontSideWaist is kept; Y is forced to 0 a few steps later.
			GetFrontSideWaist(FChest, FWaist, FHip, FSideWaist)
			
			Depth = udtMeas.Cf / 3 * 2
			
			Dim SideWaistLength As Double = Depth + 1 - udtMeas.Cb / 2
			
			Depth = Depth - (SideWaistLength - 0.375)
			
			SideDartAngle = 0
			
			dpP0.X = - FChest
			
			dpP0.Y = Depth
			
			dpP1.X = - FHip
			
			dpP1.Y = FrontFinLength
			
			Locate(dpP0, dpP1, udtSetting.Armdrop, FArmDepth)
			
			FArmDepth.Y = FArmDepth.Y + 0.5
			
			FSideWaist.Y = 0
			
			' The side seam length is measured straight from the shifted arm depth to the side
			' waist.
			gdFSideseamLength = LINELENGTH(FArmDepth, FSideWaist)
			
			NeckPt.X = gdpFNeckPt.X
			
			NeckPt.Y = gdpFNeckPt.Y
			
			ShoulderPt.X = gdpFShldPt.X
			
			ShoulderPt.Y = gdpFShldPt.Y
			
			If udtSetting.ShoulderLength > 0 Then
				
				ShoulderPt.Y = gdpFShldPt.Y + 0.25
				
			End If
			
			Locate(ShoulderPt, NeckPt, - udtSetting.ShoulderLength, ShoulderPt)
			
			gdFShLth = LINELENGTH(NeckPt, ShoulderPt)
			
			UarmMid.X = ShoulderPt.X + 0.125
			
			UarmMid.Y = ShoulderPt.Y - 0.75
			
			ArmscyeTop.X = UarmMid.X + 0.25 - udtSetting.FChestWidth
			
			ArmscyeTop.Y = ShoulderPt.Y - (ShoulderPt.Y - FArmDepth.Y) / 2 + udtSetting.FChestLevel
			
			ArmscyeBottom.X = ArmscyeTop.X
			
			ArmscyeBottom.Y = ArmscyeTop.Y
			
			DrawBustPt()
			
			dpP0.X = 0
			
			dpP0.Y = FrontFinLength / 2
			dpP1.X = 0
			
			dpP1.Y = udtMeas.Cf / 2
			
			DrawCF(dpP0, dpP1)
			
			Locate(NeckPt, ShoulderPt, udtSetting.NeckWidth, NeckPt)
			
			DrawFrontShoulderLine(NeckPt, ShoulderPt, ShoulderRight, ShoulderLeft)
			
			DrawFrontArmhole(NeckPt, ShoulderPt, FChest, FArmDepth, UarmMid, ArmscyeTop, ArmscyeBottom)
			
			AddLineBP(FArmDepth, FSideWaist)
			
			' Draw CF hemline
			RFSideWaist.X = - FSideWaist.X - 1
			
			RFSideWaist.Y = FSideWaist.Y
			
			dpP0.X = 1 + udtSetting.FNeckWidth
			
			dpP0.Y = udtMeas.Cf / 2 + udtSetting.FNeckHeight
			
			AddArcBP(NeckPt, dpP0, RFSideWaist)
			
			gdFNeckLength = 4
			CfHem.X = RFSideWaist.X
			CfHem.Y = FrontFinLength
			
			AddLineBP(RFSideWaist, CfHem)
			
			dpP0.X = 0
			dpP0.Y = CfHem.Y
			
			DrawHemline(dpP0, CfHem)
			
			If udtSetting.SeamAll > 0 Then
				
				dpP0.X = RFSideWaist.X + udtSetting.SeamAll
				
				dpP0.Y = RFSideWaist.Y
				
				dpP1.X = RFSideWaist.X + udtSetting.SeamAll
				
				dpP1.Y = CfHem.Y - HemAllowance
				
				DrawHemlineSeam(dpP0, dpP1)
				
				dpP0.X = 0
				
				dpP0.Y = CfHem.Y - HemAllowance
				dpP1.X = RFSideWaist.X + udtSetting.SeamAll
				
				dpP1.Y = CfHem.Y - HemAllowance
				
				DrawHemlineSeam(dpP0, dpP1)
				
			End If 
			
			If udtStyle.NumFTorsoDarts > 0 Then
				SheathFrontWaistDarts()
			End If
			
			If giGarmentType <> 5 Then
				DrawSheathFrontSkirt(FSideWaist, FHip)
			End If
			
			If giGarmentType <> 5 And udtSetting.SeamAll > 0 Then
				
				AddSeams(100, colUFront, True)
				
			End If 
			
			' The label is placed from the shoulder point and Depth, as in the dartless dress.
			dpP0.X = ShoulderPt.X + 2
			dpP0.Y = Depth + 4
			gsPieceName = "Front"
			
			DrawStyleText(dpP0, 100)
			
		Catch ex As Exception
			
			GeneralError(System.Reflection.MethodInfo.GetCurrentMethod.Name, ex)
			
		End Try
		
	End Sub
	
	
	''' <summary>
	''' Draws a sheath wrap front with an armscye princess seam. The waist dart legs are derived
	''' here from FWDart rather than read from empire dart globals, and a princess skirt is drawn
	''' when giGarmentType is not 5.
	''' </summary>
	Friend Sub SheathWrapArmscyePrincessFront()
		Try
			
			gActiveCAD.SetLayer(- 1, CSng(100))
			
			gActiveCAD.SetColor(- 1, colUFront)
			
			GetSkirtFinLength(FrontFinLength, BackFinLength, SideFrontFinLength, SideBackFinLength, HemAllowance)
			
			GetFrontDartPoint(FUDartPoint, FLDartPoint)
			
			BustCupAdjustment(BustAdj)
			
			GetChest(FChest, BChest)
			
			GetWaist(FWaist, BWaist)
			GetHip(FHip, BHip)
			GetFrontDartPoint(FUDartPoint, FLDartPoint)
			
			FWDart = GetFrontDartWidth(FWaist, FHip)
			
			CalcNeckline()
			CalcNeckShoulderPoints(BustAdj)
			
			Depth = udtMeas.Cf / 3 * 2
			
			CalcSheathSideBustDart(SideTop, SideBottom, FSideWaist, FArmDepth, SideDartCenter, SideDartPt)
			SideDartAngle = CalcAngle(FUDartPoint, SideTop, SideBottom)
			
			FArmDepth.Y = FArmDepth.Y + BustAdj * 2
			
			' The waist dart legs straddle the bust point by half the dart width at waist level.
			' Example: FUDartPoint.X = -4 and FWDart = 1 give -3.5 and -4.5.
			WaistRightDart.X = FUDartPoint.X + FWDart / 2
			
			WaistRightDart.Y = 0
			
			WaistLeftDart.X = FUDartPoint.X - FWDart / 2
			
			WaistLeftDart.Y = 0
			
			' This WaistFit 3 move uses FArmDepth before LinePt turns it, so RFSideWaist and the
			' wrap edge use the unturned X.
			If udtStyle.WaistFit = 3 Then
				FSideWaist.X = FArmDepth.X
			End If
			
			NeckPt.X = gdpFNeckPt.X
			
			NeckPt.Y = gdpFNeckPt.Y
			
			ShoulderPt.X = gdpFShldPt.X
			
			ShoulderPt.Y = gdpFShldPt.Y
			
			If udtSetting.ShoulderLength > 0 Then
				
				ShoulderPt.Y = gdpFShldPt.Y + 0.25
				
			End If
			
			Locate(ShoulderPt, NeckPt, - udtSetting.ShoulderLength, ShoulderPt)
			
			gdFShLth = LINELENGTH(NeckPt, ShoulderPt)
			UarmMid.X = ShoulderPt.X + 0.125
			
			UarmMid.Y = ShoulderPt.Y - 0.75
			
			ArmscyeTop.X = UarmMid.X + 0.25 - udtSetting.FChestWidth
			
			ArmscyeTop.Y = ShoulderPt.Y - (ShoulderPt.Y - FArmDepth.Y) / 2 + udtSetting.FChestLevel
			
			LArmMid.X = FArmDepth.X + 0.25
			
			LArmMid.Y = FArmDepth.Y
			
			LegLength = LINELENGTH(NeckPt, ShoulderPt)
			
			LegLength = LegLength / 2 + udtSetting.ShoulderDartPos
			
			Locate(NeckPt, ShoulderPt, LegLength, ShoulderRight)
			
			LegLength = LINELENGTH(FUDartPoint, ArmscyeTop)
			
			LinePt(FUDartPoint, ArmscyeTop, LegLength, SideDartAngle, ArmscyeBottom)
			
			LegLength = LINELENGTH(FUDartPoint, LArmMid)
			
			LinePt(FUDartPoint, LArmMid, LegLength, SideDartAngle, LArmMid)
			
			LegLength = LINELENGTH(FUDartPoint, FArmDepth)
			
			LinePt(FUDartPoint, FArmDepth, LegLength, SideDartAngle, FArmDepth)
			
			dpP0.X = 0
			
			dpP0.Y = FrontFinLength / 2
			dpP1.X = 0
			
			dpP1.Y = udtMeas.Cf / 2
			
			DrawCF(dpP0, dpP1)
			
			Locate(NeckPt, ShoulderPt, udtSetting.NeckWidth, NeckPt)
			
			DrawFrontShoulderLine(NeckPt, ShoulderPt, ShoulderRight, ShoulderLeft)
			
			DrawBustPt()
			DrawUpperFrontArmhole(NeckPt, ShoulderPt, UarmMid, ArmscyeTop)
			
			AddLineBP(ArmscyeTop, FUDartPoint)
			
			AddLineBP(FUDartPoint, WaistRightDart)
			
			' Each waist notch points 0.25 outward from its dart leg: rightward on the front,
			' leftward on the side front.
			dpP1.X = WaistRightDart.X + 0.25
			
			dpP1.Y = WaistRightDart.Y
			
			DrawNotch(WaistRightDart, dpP1)
			
			Locate(FUDartPoint, ArmscyeTop, 2, P0)
			
			Locate(FUDartPoint, WaistRightDart, 2, P1)
			
			FilledRectangleMarking(P0)
			
			FilledRectangleMarking(P1)
			
			'Draw CF hemline
			RFSideWaist.X = - FSideWaist.X - 1
			
			RFSideWaist.Y = FSideWaist.Y
			
			dpP0.X = 1 + udtSetting.FNeckWidth
			
			dpP0.Y = udtMeas.Cf / 2 + udtSetting.FNeckHeight
			
			AddArcBP(NeckPt, dpP0, RFSideWaist)
			
			gdFNeckLength = 4
			CfHem.X = RFSideWaist.X
			CfHem.Y = FrontFinLength
			
			AddLineBP(RFSideWaist, CfHem)
			
			dpP0.X = 0
			dpP0.Y = CfHem.Y
			
			DrawHemline(dpP0, CfHem)
			
			If udtSetting.SeamAll > 0 Then
				
				dpP0.X = RFSideWaist.X + udtSetting.SeamAll
				
				dpP0.Y = RFSideWaist.Y
				
				dpP1.X = RFSideWaist.X + udtSetting.SeamAll
				
				dpP1.Y = CfHem.Y - HemAllowance
				
				DrawHemlineSeam(dpP0, dpP1)
				
				dpP0.X = 0
				
				dpP0.Y = CfHem.Y - HemAllowance
				dpP1.X = RFSideWaist.X + udtSetting.SeamAll
				
				dpP1.Y = CfHem.Y - HemAllowance
				
				DrawHemlineSeam(dpP0, dpP1)
				
			End If 
			
			gActiveCAD.SetLayer(- 1, CSng(102))
			
			gActiveCAD.SetColor(- 1, colUSFront)
			
			DrawLowerFrontArmhole(ArmscyeBottom, FArmDepth)
			
			Locate(FUDartPoint, ArmscyeBottom, 2, P0)
			
			Locate(FUDartPoint, WaistLeftDart, 2, P1)
			
			Locate(FUDartPoint, WaistLeftDart, 1.75, P2)
			
			' The side front's princess edge runs from the lower armhole to P0, then curves
			' through P2 to P1. A short line joins the left waist dart to P1.
			AddLineBP(ArmscyeBottom, P0)
			AddLineBP(WaistLeftDart, P1)
			
			dpP1.X = WaistLeftDart.X - 0.25
			
			dpP1.Y = WaistLeftDart.Y
			
			DrawNotch(WaistLeftDart, dpP1)
			
			AddArcBP(P0, P2, P1)
			
			FilledRectangleMarking(P0)
			
			FilledRectangleMarking(P1)
			
			' The side seam length is stored before the WaistFit branch below can move FSideWaist.
			gdFSideseamLength = LINELENGTH(FArmDepth, FSideWaist)
			
			' The grainline sits 1 beyond the side waist in X and runs from arm depth to 3 past
			' the finished length.
			dpP0.X = FSideWaist.X + 1
			
			dpP0.Y = FArmDepth.Y
			dpP1.X = dpP0.X
			dpP1.Y = FrontFinLength + 3
			
			DrawGrainline(dpP0, dpP1)
			
			' Only WaistFit 1 or 2 draws the side seam. WaistFit 3 collapses the side waist onto
			' the arm depth before the skirt is drawn.
			If udtStyle.WaistFit = 1 Or udtStyle.WaistFit = 2 Then
				AddLineBP(FArmDepth, FSideWaist)
			ElseIf udtStyle.WaistFit = 3 Then
				
				FSideWaist.X = FArmDepth.X
				
				FSideWaist.Y = FArmDepth.Y
				
			End If
			
			If udtStyle.NumFTorsoDarts > 0 Then
				
				SheathFrontWaistDarts()
				
			End If
			
			If giGarmentType <> 5 Then
				' The princess skirt continues from the bust point, both waist dart legs and the
				' final side waist.
				DrawSheathPrincessFrontSkirt(FUDartPoint, WaistRightDart, WaistLeftDart, FSideWaist, FHip)
			End If
			
			dpP0.X = ShoulderRight.X + 2
			
			dpP0.Y = FArmDepth.Y - 1
			gsPieceName = "Front"
			DrawStyleText(dpP0, 100)
			
			dpP0.X = FArmDepth.X + 4
			dpP0.Y = FArmDepth.Y - 1
			
			gsPieceName = "Side Front"
			
			DrawText(dpP0, 102)
			
			' Unlike the dress princess variant, seams on both layers are skipped when
			' giGarmentType is 5.
			If giGarmentType <> 5 And udtSetting.SeamAll > 0 Then
				
				AddSeams(100, colUFront, True)
			End If 
			
			If giGarmentType <> 5 And udtSetting.SeamAll > 0 Then
				
				AddSeams(102, colUSFront, True)
			End If 
			
			' The side front on layer 102 is moved by the offset that GetSeparatePiecesFrontOffset
			' writes into dpP0.
			GetSeparatePiecesFrontOffset(dpP0)
			SeparatePieces(102, dpP0)
			
		Catch ex As Exception
			
			GeneralError(System.Reflection.MethodInfo.GetCurrentMethod.Name, ex)
			
		End Try
		
	End Sub
	
	
End Module
