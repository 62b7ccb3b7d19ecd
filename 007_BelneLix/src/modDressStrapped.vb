Option Strict Off
Option Explicit On
''' <summary>
''' All fields are module level and shared by every sub. Values persist between calls, so each sub
''' must set a point before reading it.
''' </summary>
Module modDressStrapped
	
	Private FLDartPoint As modStructures.Point2d
	Private FUDartPoint As modStructures.Point2d

	Private BLDartPoint As modStructures.Point2d

	Private BackFinLength As Double

	Private BArmDepth As modStructures.Point2d
	Private BUDartPoint As modStructures.Point2d
	Private DartPt As modStructures.Point2d
	Private FArmDepth As modStructures.Point2d

	Private ArmscyeTop As modStructures.Point2d
	Private ArmscyeBottom As modStructures.Point2d
	Private ShoulderRight As modStructures.Point2d
	Private NeckPt As modStructures.Point2d
	Private ShoulderPt As modStructures.Point2d
	Private LArmMid As modStructures.Point2d
	Private UarmMid As modStructures.Point2d
	''' <summary>
	''' SideDartAngle is set in each front routine before StrappedFrontNecklines reads it.
	''' </summary>
	Private SideDartAngle As Double
	Private SideDartCenter As modStructures.Point2d
	Private SideDartPt As modStructures.Point2d
	Private SideTop As modStructures.Point2d
	Private SideBottom As modStructures.Point2d
	Private WaistLeftDart As modStructures.Point2d
	Private WaistRightDart As modStructures.Point2d
	Private BChest As Double
	Private BSideWaist As modStructures.Point2d
	Private dpP0 As modStructures.Point2d
	Private dpP1 As modStructures.Point2d
	Private FChest As Double
	Private Depth As Double
	Private FWaist As Double
	Private FSideWaist As modStructures.Point2d
	Private LegLength As Double
	Private P0 As modStructures.Point2d
	Private P1 As modStructures.Point2d
	Private P2 As modStructures.Point2d
	Private FrontFinLength As Double
	Private FHip As Double
	Private BHip As Double

	Private SideBottomLength As Double
	Private SideTopLength As Double
	Private BustAdj As Double
	Private BWaist As Double
	
	Friend Sub StrappedDressFront()
		
		Try
			gActiveCAD.SetLayer(-1, 100)
			gActiveCAD.SetColor(-1, colUFront)
			
			
			'~~~ Get the side length and back length.
			Call modSheathHemlineShapes.GetDressWaistLength(FrontFinLength, BackFinLength)
			
			'~~~ Get front waist dart point.
			Call modDartCalculations.GetFrontDartPoint(FUDartPoint, FLDartPoint)
			
			'~~~ Get cup size adjustment.
			Call modDartCalculations.BustCupAdjustment(BustAdj)
			
			'~~~ Get front and back chest and waist.
			Call modDartCalculations.GetChest(FChest, BChest)
			Call modDartCalculations.GetWaist(FWaist, BWaist)
			Call modDartCalculations.GetHip(FHip, BHip)
			
			'~~~ Calculate Perpendicular Side Bust Dart.
			Call modDartCalculations.CalcSheathSideBustDart(SideTop, SideBottom, FSideWaist, FArmDepth, SideDartCenter, SideDartPt)
			SideDartAngle = CalcAngle(FUDartPoint, SideTop, SideBottom)
			
			'~~Add Cup adjustment to front armscye depth point
			FArmDepth.Y = FArmDepth.Y + (BustAdj * 2)
			
			' For example, Cb 16 gives Depth 8.
			Depth = udtMeas.Cb / 2
			
			'~~~ Create sloper darts.
			Call modDartCalculations.CalcEmpireFrontDarts(SideBottom, FUDartPoint, FrontFinLength, FWaist, FHip, FSideWaist)
			
			'~~~ Get finish lengths
			Call GetEmpireFinLength(FrontFinLength, BackFinLength)
			
			'~~~ Remove Blousing from side waist point.
			FSideWaist.Y = FSideWaist.Y - udtSetting.Blousing
			
			'~~~ Draw Necklines and get neck and shoulder points.
			Call StrappedFrontNecklines(SideDartAngle, FrontFinLength, BustAdj, 100, colUFront)
			NeckPt.X = gdpFNeckPt.X
			NeckPt.Y = gdpFNeckPt.Y
			ShoulderPt.X = gdpFShldPt.X
			ShoulderPt.Y = gdpFShldPt.Y
			
			'~~~ Draw UPPER Front of Armhole and Armscye discription
			UarmMid.X = ShoulderPt.X + 0.125
			UarmMid.Y = ShoulderPt.Y - 0.75
			
			' Net X is ShoulderPt.X + 0.375 - FChestWidth. The back mirrors this with -0.375 +
			' BChestWidth.
			ArmscyeTop.X = UarmMid.X + 0.25 - udtSetting.FChestWidth
			' ArmscyeTop sits halfway between the shoulder and the armhole depth, then shifts by
			' FChestLevel. For example, shoulder Y 14 and depth Y 6 give 14 - 8 / 2 = 10, plus the
			' level.
			ArmscyeTop.Y = (ShoulderPt.Y - ((ShoulderPt.Y - FArmDepth.Y) / 2)) + udtSetting.FChestLevel
			LArmMid.X = ArmscyeTop.X
			LArmMid.Y = ArmscyeTop.Y - 0.25
			
			'~~~ Create bust point marking
			Call modDartCalculations.DrawBustPt()
			
			'~~~ Draw UPPER Front of Armhole
			UarmMid.X = gdpFShldPt.X + 0.125
			UarmMid.Y = gdpFShldPt.Y - 0.75
			
			' - Add Y_line from Shoulder point to end of X_line from armscyeint (Squaring shoulder end)
			Call AddLineBP(ArmscyeTop, gdpFArmscyeInt)
			' The upper arc is only measured, not drawn. Its length plus gdFArmBot gives
			' gdFArmLength.
			gdFArmTop = LENGTHOFARC(gdpFShldPt, UarmMid, ArmscyeTop)
			
			'~~~ Add shoulder strap
			dpP0.X = gdpFArmscyeInt.X + udtSetting.StrapWidth
			' The front strap runs StrapWidth toward +X from the armscye intersection. The back
			' strap runs toward -X.
			dpP0.Y = gdpFArmscyeInt.Y
			
			Call AddLineBP(gdpFArmscyeInt, dpP0)
			
			'~~~ Draw UPPER Front of Armhole
			Call AddArcBP(ArmscyeTop, LArmMid, FArmDepth)
			gdFArmBot = LENGTHOFARC(ArmscyeTop, LArmMid, FArmDepth)
			gdFArmLength = gdFArmTop + gdFArmBot
			
			'~~~ Draw marking point.
			Call FilledRectangleMarking(ArmscyeTop)
			
			'~~~ Create side darts.
			Select Case udtStyle.FDarts
				Case 1 ' Curved Back side dart
					'~~~ Add Side Dart.
					AddLineBP(FArmDepth, SideTop)
					' Only the two seam segments outside the dart count toward gdFSideseamLength.
					' The dart legs are excluded.
					SideTopLength = LINELENGTH(FArmDepth, SideTop)
					
					'~~~ Draw dart legs.
					DrawDartLeg(SideDartPt, SideTop)
					DrawDartLeg(SideDartPt, SideBottom)
					
					'~~~ Adjust dart end
					TrueSideDartEnd(SideDartCenter, SideDartPt, SideTop, SideBottom)
					
					'~~~ Add front sideseam.
					If udtStyle.WaistFit = 3 Then
						FSideWaist.X = SideBottom.X
					End If
					
					Call modFunctionCalls.AddLineBP(SideBottom, FSideWaist)
					SideBottomLength = modCalculations.LINELENGTH(SideBottom, FSideWaist)
					gdFSideseamLength = SideTopLength + SideBottomLength
					
					
				Case 2 ' Side Lapped Dart
					'~~~ Add Side Dart.
					AddLineBP(FArmDepth, SideTop)
					SideTopLength = LINELENGTH(FArmDepth, SideTop)
					AddLineBP(SideDartPt, SideTop)
					AddLineBP(SideDartPt, SideBottom)
					
					'~~~ Add front sideseam.
					If udtStyle.WaistFit = 3 Then
						FSideWaist.X = SideBottom.X
					End If
					
					AddLineBP(SideBottom, FSideWaist)
					SideBottomLength = LINELENGTH(SideBottom, FSideWaist)
					gdFSideseamLength = SideTopLength + SideBottomLength
					
				Case Else
					If udtStyle.WaistFit = 3 Then
						FSideWaist.X = FArmDepth.X
					End If
					
					AddLineBP(FArmDepth, FSideWaist)
					gdFSideseamLength = LINELENGTH(FArmDepth, FSideWaist)
			End Select
			
			' The global is copied only after the WaistFit adjustment, so it holds the final side
			' waist point.
			gdpFSideWaist.X = FSideWaist.X
			gdpFSideWaist.Y = FSideWaist.Y
			
			'~~~ Create Front Waistline
			Call EmpireFrontWaistline()
			
			'~~~ Draw Front Seam allowance.
			If udtSetting.SeamAll > 0 Then Call AddSeams(100, colUFront, True)
			
			'~~~ Draw a text point on the piece
			dpP0.X = FArmDepth.X + 4
			dpP0.Y = FArmDepth.Y - 2
			gsPieceName = "Front"
			Call DrawStyleText(dpP0, 100)
			
			' The belt is drawn only for ULength 2.
			If udtStyle.ULength = 2 Then
				' Draw belt.
				BeltFront()
				
			End If
			
		Catch ex As Exception
			' Any exception is passed to GeneralError with this sub's name and is not rethrown.
			' The drawing stops partway.
			Dim ProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
			GeneralError(ProcName, ex)
		End Try
		
	End Sub
	
	Friend Sub StrappedDressFrontDarts()
		
		Try
			gActiveCAD.SetLayer(-1, 100)
			gActiveCAD.SetColor(-1, colUFront)
			
			
			'~~~ Get the side length and back length.
			Call modSheathHemlineShapes.GetDressWaistLength(FrontFinLength, BackFinLength)
			
			'~~~ Get front waist dart point.
			Call modDartCalculations.GetFrontDartPoint(FUDartPoint, FLDartPoint)
			
			'~~~ Get cup size adjustment.
			Call modDartCalculations.BustCupAdjustment(BustAdj)
			
			'~~~ Get front and back chest and waist.
			Call modDartCalculations.GetChest(FChest, BChest)
			Call modDartCalculations.GetWaist(FWaist, BWaist)
			Call modDartCalculations.GetHip(FHip, BHip)
			
			'~~~ Calculate Perpendicular Side Bust Dart.
			Call modDartCalculations.CalcSheathSideBustDart(SideTop, SideBottom, FSideWaist, FArmDepth, SideDartCenter, SideDartPt)
			SideDartAngle = CalcAngle(FUDartPoint, SideTop, SideBottom)
			
			'~~Add Cup adjustment to front armscye depth point
			FArmDepth.Y = FArmDepth.Y + (BustAdj * 2)
			
			Depth = udtMeas.Cb / 2
			
			'~~~ Create sloper darts.
			Call modDartCalculations.CalcEmpireFrontDarts(SideBottom, FUDartPoint, FrontFinLength, FWaist, FHip, FSideWaist)
			
			'~~~ Get finish lengths
			Call GetEmpireFinLength(FrontFinLength, BackFinLength)
			
			'~~~ Remove Blousing from side waist point.
			FSideWaist.Y = FSideWaist.Y - udtSetting.Blousing
			
			'~~~ Draw Necklines and get neck and shoulder points.
			Call StrappedFrontNecklines(SideDartAngle, FrontFinLength, BustAdj, 100, colUFront)
			NeckPt.X = gdpFNeckPt.X
			NeckPt.Y = gdpFNeckPt.Y
			ShoulderPt.X = gdpFShldPt.X
			ShoulderPt.Y = gdpFShldPt.Y
			
			'~~~ Drop armhole to armscye dart end, angle waistline dart to armscye
			UarmMid.X = ShoulderPt.X + 0.125
			UarmMid.Y = ShoulderPt.Y - 0.75
			
			ArmscyeTop.X = UarmMid.X + 0.25 - udtSetting.FChestWidth
			' This uses FArmDepth before its rotation below, so the armhole notch level follows
			' the unrotated depth.
			ArmscyeTop.Y = (ShoulderPt.Y - ((ShoulderPt.Y - FArmDepth.Y) / 2)) + udtSetting.FChestLevel
			LArmMid.X = ArmscyeTop.X
			LArmMid.Y = ArmscyeTop.Y - 0.25
			
			'~~~ Get shoulder line length.
			gdFShLth = LINELENGTH(NeckPt, ShoulderPt)
			
			'~~~ Get half shoulder length.
			LegLength = LINELENGTH(NeckPt, ShoulderPt)
			
			'~~~ Add dart depth.
			LegLength = (LegLength / 2) + udtSetting.ShoulderDartPos
			
			'~~~ Get shoulder dart point.
			Call modCalculations.Locate(NeckPt, ShoulderPt, LegLength, ShoulderRight)
			
			'~~~ Drop armhole to armscye dart end and angle to front waist dart.
			' - Get the length of the armhole line.
			LegLength = LINELENGTH(FUDartPoint, ArmscyeTop)
			
			' - Get the coordinates for the point on the new angle.
			Call modCalculations.LinePt(FUDartPoint, ArmscyeTop, LegLength, SideDartAngle, ArmscyeBottom)
			
			' - Get the length of the armhole line.
			LegLength = LINELENGTH(FUDartPoint, LArmMid)
			
			' - Get the coordinates for the point on the new angle.
			Call modCalculations.LinePt(FUDartPoint, LArmMid, LegLength, SideDartAngle, LArmMid)
			
			' - Get the length of the armhole line.
			LegLength = LINELENGTH(FUDartPoint, FArmDepth)
			
			' - Get the coordinates for the point on the new angle.
			Call modCalculations.LinePt(FUDartPoint, FArmDepth, LegLength, SideDartAngle, FArmDepth)
			
			'~~~ Create bust point marking
			Call modDartCalculations.DrawBustPt()
			
			'~~~ Draw UPPER Front of Armhole
			UarmMid.X = gdpFShldPt.X + 0.125
			UarmMid.Y = gdpFShldPt.Y - 0.75
			
			Call AddLineBP(ArmscyeTop, gdpFArmscyeInt)
			gdFArmTop = LENGTHOFARC(gdpFShldPt, UarmMid, ArmscyeTop)
			
			dpP0.X = gdpFArmscyeInt.X + udtSetting.StrapWidth
			dpP0.Y = gdpFArmscyeInt.Y
			Call AddLineBP(gdpFArmscyeInt, dpP0)
			
			'~~~ Draw UPPER Front of Armhole
			Call AddArcBP(ArmscyeBottom, LArmMid, FArmDepth)
			gdFArmBot = LENGTHOFARC(ArmscyeBottom, LArmMid, FArmDepth)
			gdFArmLength = gdFArmTop + gdFArmBot
			
			'~~~ Draw marking point.
			Call FilledRectangleMarking(ArmscyeTop)
			
			' TrueDartEnd yields DartPt, where both dart legs end.
			Call modDartCalculations.TrueDartEnd(ArmscyeTop, ArmscyeBottom, FArmDepth, FUDartPoint, DartPt)
			Call DrawDartLeg(ArmscyeTop, DartPt)
			Call DrawDartLeg(ArmscyeBottom, DartPt)
			
			If udtStyle.WaistFit = 3 Then
				FSideWaist.X = FArmDepth.X
			End If
			
			gdpFSideWaist.X = FSideWaist.X
			gdpFSideWaist.Y = FSideWaist.Y
			
			Call AddLineBP(FArmDepth, FSideWaist)
			gdFSideseamLength = LINELENGTH(FArmDepth, FSideWaist)
			
			'~~~ Create Front Waistline
			Call EmpireFrontWaistline()
			
			'~~~ Draw Front Seam allowance.
			If udtSetting.SeamAll > 0 Then Call AddSeams(100, colUFront, True)
			
			'~~~ Draw a text point on the piece
			dpP0.X = FArmDepth.X + 2
			' The label sits at the dart point height, inside the piece.
			dpP0.Y = FUDartPoint.Y
			gsPieceName = "Front"
			Call DrawStyleText(dpP0, 100)
			
			If udtStyle.ULength = 2 Then
				' Draw belt.
				BeltFront()
				
			End If
			
		Catch ex As Exception
			Dim ProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
			GeneralError(ProcName, ex)
		End Try
		
	End Sub
	''' <summary>
	''' Unlike the front routines, this sub has no handler, so exceptions reach the caller.
	''' </summary>
	Friend Sub StrappedDressBack()
		
		gActiveCAD.SetLayer(-1, 104)
		gActiveCAD.SetColor(-1, colUBack)
		
		'~~~ Get the side length and back length.
		Call GetDressWaistLength(FrontFinLength, BackFinLength)
		
		'~~~ Get back waist dart point.
		Call GetBackDartPoint(BUDartPoint, BLDartPoint)
		
		'~~~ Get front and back chest and waist.
		Call GetChest(FChest, BChest)
		Call GetWaist(FWaist, BWaist)
		Call GetHip(FHip, BHip)
		
		Call GetBackSideWaist(BChest, BWaist, BHip, BSideWaist)
		
		Depth = udtMeas.Cb / 2
		
		BArmDepth.X = -(gdBodyWidth - BChest)
		BArmDepth.Y = Depth
		
		'~~~ Create sloper darts.
		Call CalcEmpireBackDarts(BArmDepth, BUDartPoint, BackFinLength, BWaist, BHip, BSideWaist)
		
		'~~~ Get the coordinates for the back PT(Base point).
		BArmDepth.X = -(gdBodyWidth - BChest)
		BArmDepth.Y = Depth
		
		' The side waist starts below zero by the blousing amount. Locate then places it
		' BackFinLength along the line toward BArmDepth.
		BSideWaist.Y = -udtSetting.Blousing
		Call modCalculations.Locate(BSideWaist, BArmDepth, BackFinLength, BSideWaist)
		
		' The back side seam is set to gdFSideseamLength, which only the front routines assign. A
		' front routine must run first, or the back takes a stale or zero length.
		Call modCalculations.Locate(BSideWaist, BArmDepth, gdFSideseamLength, BArmDepth)
		
		'~~~ Get side and back empire finishing length
		Call GetEmpireFinLength(FrontFinLength, BackFinLength)
		
		'~~~ Maintain back waistline
		If udtStyle.BWaistStyle = 1 Then BSideWaist.Y = BackFinLength
		
		gdpBSideWaist.X = BSideWaist.X
		gdpBSideWaist.Y = BSideWaist.Y
		
		Call StrappedBackNecklines(BackFinLength, 104, colUBack)
		
		ShoulderPt.X = gdpBShldPt.X
		ShoulderPt.Y = gdpBShldPt.Y
		
		'~~~ Get armhole depeth.
		Call modCalculations.Locate(BSideWaist, BArmDepth, gdFSideseamLength, BArmDepth)
		
		'~~~ Locate the Upper backarmhole dartpoint
		ShoulderPt.X = gdpBShldPt.X
		ShoulderPt.Y = gdpBShldPt.Y
		
		'~~~ Draw UPPER Back of Armhole
		UarmMid.X = ShoulderPt.X - 0.125
		UarmMid.Y = ShoulderPt.Y - 0.75
		
		'~~~ draw strap
		ArmscyeTop.X = UarmMid.X - 0.25 + udtSetting.BChestWidth
		ArmscyeTop.Y = (ShoulderPt.Y - ((ShoulderPt.Y - BArmDepth.Y) / 2)) + udtSetting.BChestLevel
		
		' - Add Y_line from Shoulder point to end of X_line from armscyeint
		' (Squaring shoulder end)
		Call AddLineBP(gdpBArmscyeInt, ArmscyeTop)
		gdBArmTop = LENGTHOFARC(gdpBShldPt, UarmMid, ArmscyeTop)
		
		'~~~ Add shoulder strap
		dpP0.X = gdpBArmscyeInt.X - udtSetting.StrapWidth
		dpP0.Y = gdpBArmscyeInt.Y
		
		Call AddLineBP(gdpBArmscyeInt, dpP0)
		
		' Locate moved BArmDepth along the side seam. X is reset to the back chest line while the
		' new Y is kept. For example, gdBodyWidth 10 and BChest 9 give X = -1.
		BArmDepth.X = -(gdBodyWidth - BChest)
		
		'~~~ Draw UPPER back of Armhole
		dpP1.X = ArmscyeTop.X
		dpP1.Y = ArmscyeTop.Y - 0.25
		Call AddArcBP(ArmscyeTop, dpP1, BArmDepth)
		
		gdBArmBot = LENGTHOFARC(ArmscyeTop, dpP1, BArmDepth)
		gdBArmLength = gdBArmTop + gdBArmBot
		
		Call FilledCircleMarking(ArmscyeTop)
		
		'~~~ Adjust waist if plus fit is selected.
		If udtStyle.WaistFit = 3 Then
			BSideWaist.X = BArmDepth.X
		End If
		
		gdpBSideWaist.X = BSideWaist.X
		gdpBSideWaist.Y = BSideWaist.Y
		
		Call AddLineBP(BArmDepth, BSideWaist)
		
		Call EmpireBackWaistline()
		
		dpP0.X = -(gdBodyWidth - 3)
		dpP0.Y = Depth + 2
		gsPieceName = "Back"
		Call DrawText(dpP0, 104)
		
		'~~~ Draw Back Seam allowance.
		If udtSetting.SeamAll > 0 Then Call AddSeams(104, colUBack, True)
		
		'~~~ Separate back pieces to show grainline.
		Call GetSeparatePiecesBackOffset(dpP0)
		Call SeparatePieces(104, dpP0)
		' The separation offset is kept in gdBackXOffset for later use.
		gdBackXOffset = dpP0.X
		
		If udtStyle.ULength = 2 Then
			' Draw belt.
			BeltBack()
		End If
		
	End Sub
	
	Friend Sub StrappedDressArmscyePrincessFront()
		
		Try
			gActiveCAD.SetLayer(-1, 100)
			gActiveCAD.SetColor(-1, colUFront)
			
			'~~~ Get the side length and back length.
			Call GetDressWaistLength(FrontFinLength, BackFinLength)
			
			'~~~ Get cup size adjustment.
			Call BustCupAdjustment(BustAdj)
			
			'~~~ Get front and back chest and waist.
			Call GetChest(FChest, BChest)
			Call GetWaist(FWaist, BWaist)
			Call GetHip(FHip, BHip)
			
			'~~~ Get front waist dart point.
			Call GetFrontDartPoint(FUDartPoint, FLDartPoint)
			
			'~~~ Calculate Perpendicular Side Bust Dart.
			Call CalcSheathSideBustDart(SideTop, SideBottom, FSideWaist, FArmDepth, SideDartCenter, SideDartPt)
			SideDartAngle = CalcAngle(FUDartPoint, SideTop, SideBottom)
			
			'~~Add Cup adjustment to front armscye depth point
			FArmDepth.Y = FArmDepth.Y + (BustAdj * 2)
			
			Depth = udtMeas.Cb / 2
			
			'~~~ Create sloper Darts.
			Call CalcEmpireFrontDarts(SideBottom, FUDartPoint, FrontFinLength, FWaist, FHip, FSideWaist)
			
			'~~~ Remove Blousing from side waist point.
			FSideWaist.Y = FSideWaist.Y - udtSetting.Blousing
			
			'~~~ Get side points.
			WaistRightDart.X = gdpEmpireFRDart.X
			WaistRightDart.Y = gdpEmpireFRDart.Y
			WaistLeftDart.X = gdpEmpireFLDart.X
			WaistLeftDart.Y = gdpEmpireFLDart.Y
			
			'~~~ Get finish lengths
			Call GetEmpireFinLength(FrontFinLength, BackFinLength)
			
			'~~~ Adjust waist if plus fit is selected.
			If udtStyle.WaistFit = 3 Then
				FSideWaist.X = FArmDepth.X
			End If
			
			'~~~ Draw Necklines and get neck and shoulder points.
			Call StrappedFrontNecklines(SideDartAngle, FrontFinLength, BustAdj, 100, colUFront)
			NeckPt.X = gdpFNeckPt.X
			NeckPt.Y = gdpFNeckPt.Y
			ShoulderPt.X = gdpFShldPt.X
			ShoulderPt.Y = gdpFShldPt.Y
			
			'~~~~ Drop armhole to armscye dart end, angle waistline dart to armscye
			UarmMid.X = ShoulderPt.X + 0.125
			UarmMid.Y = ShoulderPt.Y - 0.75
			
			ArmscyeTop.X = UarmMid.X + 0.25 - udtSetting.FChestWidth
			ArmscyeTop.Y = (ShoulderPt.Y - ((ShoulderPt.Y - FArmDepth.Y) / 2)) + udtSetting.FChestLevel
			LArmMid.X = ArmscyeTop.X
			LArmMid.Y = ArmscyeTop.Y - 0.25
			
			'~~~ Get shoulder line length.
			gdFShLth = LINELENGTH(NeckPt, ShoulderPt)
			
			'~~~ Get half shoulder length.
			LegLength = LINELENGTH(NeckPt, ShoulderPt)
			
			'~~~ Add dart depth.
			LegLength = (LegLength / 2) + udtSetting.ShoulderDartPos
			
			'~~~ Get shoulder dart point.
			Call modCalculations.Locate(NeckPt, ShoulderPt, LegLength, ShoulderRight)
			
			'~~~ Drop armhole to armscye dart end and angle to front waist dart.
			' - Get the length of the armhole line.
			LegLength = LINELENGTH(FUDartPoint, ArmscyeTop)
			
			' - Get the coordinates for the point on the new angle.
			LinePt(FUDartPoint, ArmscyeTop, LegLength, SideDartAngle, ArmscyeBottom)
			
			' - Get the length of the armhole line.
			LegLength = LINELENGTH(FUDartPoint, LArmMid)
			
			' - Get the coordinates for the point on the new angle.
			LinePt(FUDartPoint, LArmMid, LegLength, SideDartAngle, LArmMid)
			
			' - Get the length of the armhole line.
			LegLength = LINELENGTH(FUDartPoint, FArmDepth)
			
			' - Get the coordinates for the point on the new angle.
			LinePt(FUDartPoint, FArmDepth, LegLength, SideDartAngle, FArmDepth)
			
			'~~~ Draw UPPER front armscye
			UarmMid.X = gdpFShldPt.X + 0.125
			UarmMid.Y = gdpFShldPt.Y - 0.75
			
			' - Add Y_line from Shoulder point to end of X_line from armscyeint
			Call AddLineBP(ArmscyeTop, gdpFArmscyeInt)
			gdFArmTop = LENGTHOFARC(gdpFShldPt, UarmMid, ArmscyeTop)
			
			'~~~ Add shoulder strap
			dpP0.X = gdpFArmscyeInt.X + udtSetting.StrapWidth
			dpP0.Y = gdpFArmscyeInt.Y
			
			Call AddLineBP(gdpFArmscyeInt, dpP0)
			
			Call FilledRectangleMarking(ArmscyeTop)
			
			Call AddLineBP(ArmscyeTop, FUDartPoint)
			Call AddLineBP(WaistRightDart, FUDartPoint)
			
			' The notch on the front piece points +0.25 in X. The side front notch below points
			' -0.25.
			dpP1.X = WaistRightDart.X + 0.25
			dpP1.Y = WaistRightDart.Y
			Call DrawNotch(WaistRightDart, dpP1)
			
			'~~~ Get dart markings points.
			Call Locate(FUDartPoint, ArmscyeTop, 2, P0)
			Call Locate(FUDartPoint, WaistRightDart, 2, P1)
			
			Call FilledRectangleMarking(P0)
			Call FilledRectangleMarking(P1)
			
			'~~~ Draw sloper.
			gActiveCAD.SetLayer(-1, 102)
			gActiveCAD.SetColor(-1, colUSFront)
			
			Call AddArcBP(ArmscyeBottom, LArmMid, FArmDepth)
			gdFArmBot = LENGTHOFARC(ArmscyeBottom, LArmMid, FArmDepth)
			gdFArmLength = gdFArmTop + gdFArmBot
			
			Call AddLineBP(FArmDepth, FSideWaist)
			
			'~~~ Get darts coordinates.
			Call modCalculations.Locate(FUDartPoint, ArmscyeBottom, 2, P0)
			Call modCalculations.Locate(FUDartPoint, WaistLeftDart, 2, P1)
			' P2 lies 1.75 along, between the two markings. It is the middle point of the arc, so
			' the side front edge curves between them.
			Call modCalculations.Locate(FUDartPoint, WaistLeftDart, 1.75, P2)
			
			'~~~ Draw marking points.
			Call FilledRectangleMarking(P0)
			Call FilledRectangleMarking(P1)
			
			Call AddLineBP(ArmscyeBottom, P0)
			Call AddLineBP(WaistLeftDart, P1)
			
			dpP1.X = WaistLeftDart.X - 0.25
			dpP1.Y = WaistLeftDart.Y
			Call DrawNotch(WaistLeftDart, dpP1)
			
			Call AddArcBP(P0, P2, P1)
			Call FilledRectangleMarking(P0)
			Call FilledRectangleMarking(P1)
			
			gdFSideseamLength = LINELENGTH(FArmDepth, FSideWaist)
			
			'~~~ Front grain line
			dpP0.X = FArmDepth.X + 3
			dpP0.Y = FArmDepth.Y
			dpP1.X = FArmDepth.X + 3
			' The grainline runs 3 right of the armhole depth, from that height down to 3 past the
			' finish length.
			dpP1.Y = FrontFinLength + 3
			Call DrawGrainline(dpP0, dpP1)
			
			gdpFSideWaist.X = FSideWaist.X
			gdpFSideWaist.Y = FSideWaist.Y
			
			Call EmpirePrincessFrontWaistline(WaistLeftDart, WaistRightDart)
			
			'~~~ Add Text
			dpP0.X = FUDartPoint.X + 0.5
			dpP0.Y = FUDartPoint.Y
			gsPieceName = "Front"
			Call DrawStyleText(dpP0, 100)
			
			dpP0.X = FArmDepth.X + 4
			dpP0.Y = FArmDepth.Y - 1
			gsPieceName = "Side Front"
			Call DrawText(dpP0, 102)
			
			'~~~ Draw Front and Side Front Seam allowance.
			If udtSetting.SeamAll > 0 Then Call AddSeams(100, colUFront, True)
			If udtSetting.SeamAll > 0 Then Call AddSeams(102, colUSFront, True)
			
			' Only layer 102 is moved, so the side front is separated from the front.
			Call GetSeparatePiecesFrontOffset(dpP0)
			Call SeparatePieces(102, dpP0)
			
			If udtStyle.ULength = 2 Then
				' Draw belt.
				BeltFront()
				
			End If
			
		Catch ex As Exception
			Dim ProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
			GeneralError(ProcName, ex)
		End Try
		
	End Sub
	
	Friend Sub StrappedDressArmscyePrincessBack()
		
		gActiveCAD.SetLayer(-1, 104)
		gActiveCAD.SetColor(-1, colUBack)
		
		'~~~ Get the side length and back length.
		Call GetDressWaistLength(FrontFinLength, BackFinLength)
		
		'~~~ Get back waist dart point.
		Call GetBackDartPoint(BUDartPoint, BLDartPoint)
		
		'~~~ Get front and back chest and waist.
		Call GetChest(FChest, BChest)
		Call GetWaist(FWaist, BWaist)
		Call GetHip(FHip, BHip)
		
		Call GetBackSideWaist(BChest, BWaist, BHip, BSideWaist)
		
		Depth = udtMeas.Cb / 2
		
		' Here BArmDepth is set before CalcEmpireBackDarts reads it. StrappedDressBack sets it
		' before and again after.
		BArmDepth.X = -(gdBodyWidth - BChest)
		BArmDepth.Y = Depth
		
		'~~~ Create sloper darts.
		Call CalcEmpireBackDarts(BArmDepth, BUDartPoint, BackFinLength, BWaist, BHip, BSideWaist)
		
		'~~~ Get armscye Depth.
		Call modCalculations.Locate(BSideWaist, BArmDepth, gdFSideseamLength, BArmDepth)
		
		'~~~ Remove Blousing from waist point.
		BSideWaist.Y = BSideWaist.Y - udtSetting.Blousing
		
		Call StrappedBackNecklines(BackFinLength, 104, colUBack)
		
		ShoulderPt.X = gdpBShldPt.X
		ShoulderPt.Y = gdpBShldPt.Y
		
		'~~~ Draw UPPER Back of Armhole
		UarmMid.X = ShoulderPt.X - 0.125
		UarmMid.Y = ShoulderPt.Y - 0.75
		
		'~~~ draw strap
		ArmscyeTop.X = UarmMid.X - 0.25 + udtSetting.BChestWidth
		ArmscyeTop.Y = (ShoulderPt.Y - ((ShoulderPt.Y - BArmDepth.Y) / 2)) + udtSetting.BChestLevel
		
		LArmMid.X = ArmscyeTop.X
		LArmMid.Y = ArmscyeTop.Y - 0.25
		
		' - Add Y_line from Shoulder point to end of X_line from armscyeint
		' (Squaring shoulder end)
		Call AddLineBP(gdpBArmscyeInt, ArmscyeTop)
		gdBArmTop = LENGTHOFARC(gdpBShldPt, UarmMid, ArmscyeTop)
		
		'~~~ Add shoulder strap
		dpP0.X = gdpBArmscyeInt.X - udtSetting.StrapWidth
		dpP0.Y = gdpBArmscyeInt.Y
		
		Call AddLineBP(gdpBArmscyeInt, dpP0)
		
		'~~~ Draw UPPER back of Armhole
		dpP1.X = BUDartPoint.X + 0.1
		dpP1.Y = BUDartPoint.Y + 0.25
		' The same upper back arc is drawn on layer 104 here and on layer 105 below, so both the
		' back and the side back carry this edge.
		Call AddArcBP(ArmscyeTop, dpP1, BUDartPoint)
		Call modMarkings.FilledCircleMarking(BUDartPoint)
		
		gActiveCAD.SetLayer(-1, 105)
		gActiveCAD.SetColor(-1, colUSBack)
		
		'~~~ Draw sloper.
		Call DrawLowerBackArmhole(ArmscyeTop, BArmDepth)
		
		dpP1.X = BUDartPoint.X + 0.1
		dpP1.Y = BUDartPoint.Y + 0.25
		Call AddArcBP(ArmscyeTop, dpP1, BUDartPoint)
		Call FilledCircleMarking(BUDartPoint)
		
		'~~~ Adjust waist if plus fit is selected.
		If udtStyle.WaistFit = 3 Then
			BSideWaist.X = BArmDepth.X
		End If
		
		gdpBSideWaist.X = BSideWaist.X
		gdpBSideWaist.Y = BSideWaist.Y
		
		Call AddLineBP(BArmDepth, BSideWaist)
		
		dpP0.X = BArmDepth.X - 3
		dpP0.Y = BArmDepth.Y
		dpP1.X = BArmDepth.X - 3
		dpP1.Y = FrontFinLength + 3
		Call DrawGrainline(dpP0, dpP1)
		
		Call EmpirePrincessBackWaistline()
		
		dpP0.X = -(gdBodyWidth - 1)
		dpP0.Y = Depth
		gsPieceName = "Back"
		Call DrawText(dpP0, 104)
		
		dpP0.X = (BUDartPoint.X + 2)
		dpP0.Y = (BUDartPoint.Y + 1)
		gsPieceName = "Side Back"
		Call DrawText(dpP0, 105)
		
		'~~~ Draw Back Seam allowance.
		If udtSetting.SeamAll > 0 Then Call AddSeams(104, colUBack, True)
		If udtSetting.SeamAll > 0 Then Call AddSeams(105, colUSBack, True)
		
		'~~~ Separate back pieces to show grainline.
		Call GetSeparatePiecesBackOffset(dpP0)
		' The side back is moved first and its offset is kept. The back then moves 3 further left
		' and not at all in Y. For example, an offset X of -20 moves the back by -23.
		Call SeparatePieces(105, dpP0)
		gdSideBackXOffset = dpP0.X
		dpP0.X = dpP0.X - 3
		dpP0.Y = 0
		Call SeparatePieces(104, dpP0)
		gdBackXOffset = dpP0.X
		
		If udtStyle.ULength = 2 Then
			' Draw belt.
			BeltBack()
		End If
		
	End Sub

End Module
