' Drafts armhole facing pattern pieces for sheath bodices: full-armhole, square, halter/strapless
' and upper-dart variants, "Combo" versions drawn on a layer and colour the caller chooses, and a
' straight armhole binding strip. Each routine copies the bodice points it needs from global gdp*
' values into the module's shared Point2d fields. It offsets them by udtSetting.FacingWidth to get
' the facing's inner edge and emits the outline through AddLineBP and AddArcBP. The non-Combo
' front routines end by calling a back routine chosen by udtStyleText.UStyle, so one call draws
' both the layer 119 front and the layer 120 back. Most Combo routines stop at outlines and
' notches and leave out the grainline, seams and label. The fields are module-wide, so a value
' left by one routine is still there when the next one runs.
Option Strict Off
Option Explicit On
Module modArmholeFacings
	
	''' <summary>
	''' Working points shared by every routine here. Routines copy bodice points from the globals
	''' into these fields and then move them in place, for example shortening NeckPt along the
	''' shoulder. Most reshaping therefore happens on the copies; the sign flip of gdpFArmDepth.X
	''' and gdpFSideWaist.X is the exception that writes back to the globals.
	''' </summary>
	Private BArmDepth As modStructures.Point2d
	Private NeckPt As modStructures.Point2d
	Private ShoulderPt As modStructures.Point2d
	Private UarmMid As modStructures.Point2d
	Private ArmscyeTop As modStructures.Point2d
	Private LArmMid As modStructures.Point2d
	Private FArmDepth As modStructures.Point2d
	Private BSideWaist As modStructures.Point2d
	''' <summary>
	''' dpP0 and dpP1 are reused within one routine for unrelated short-lived points. These are
	''' inner-edge corners, grainline ends, the label anchor and the SeparatePieces offset, in that
	''' order, so each assignment overwrites the previous use.
	''' </summary>
	Private dpP0 As modStructures.Point2d
	Private dpP1 As modStructures.Point2d
	Private FSideWaist As modStructures.Point2d
	''' <summary>
	''' Inner-edge points of the facing. Their roles differ per routine: P1 is the bend point of a
	''' curve in one routine and an inner corner in another.
	''' </summary>
	Private P0 As modStructures.Point2d
	Private P1 As modStructures.Point2d
	Private P2 As modStructures.Point2d
	Private P3 As modStructures.Point2d
	
	''' <summary>
	''' Section widths filled by GetChest, GetWaist and GetHip in ComboSheathArmholeFacingBack; BHip
	''' sets the back side-waist X there when WaistFit is not 2. FWaist and FHip are also passed to
	''' CalcEmpireFrontDarts by the upper-dart routines.
	''' </summary>
	Private BWaist As Double
	Private FHip As Double
	Private BHip As Double
	Private BChest As Double
	Private FChest As Double
	Private FWaist As Double
	
	''' <summary>
	''' FUDartPoint and FLDartPoint come from GetFrontDartPoint. FUDartPoint is the pivot about
	''' which the upper-dart routines re-project armhole points. SideDartAngle is the angle
	''' CalcAngle measures at that pivot between SideTop and SideBottom.
	''' </summary>
	Private FUDartPoint As modStructures.Point2d
	Private FLDartPoint As modStructures.Point2d
	Private SideDartAngle As Double
	
	''' <summary>
	''' Filled by CalcUpperFrontDarts. For FDarts 4, ComboSheathUpperDartsArmholeFacingFront
	''' recomputes ShoulderRight and ShoulderLeft itself and uses ArmscyeBottom to hold the turned
	''' ArmscyeTop.
	''' </summary>
	Private ShoulderRight As modStructures.Point2d
	Private ShoulderLeft As modStructures.Point2d
	Private ArmscyeBottom As modStructures.Point2d
	
	''' <summary>
	''' Side bust dart geometry returned by CalcSheathSideBustDart. SideTop and SideBottom are read
	''' afterwards to measure SideDartAngle.
	''' </summary>
	Private SideTop As modStructures.Point2d
	Private SideBottom As modStructures.Point2d
	Private SideDartCenter As modStructures.Point2d
	Private SideDartPt As modStructures.Point2d
	''' <summary>
	''' Set by BustCupAdjustment in the upper-dart routines; twice this value is added to
	''' FArmDepth.Y. The field starts at zero and keeps its last value between calls.
	''' ComboSheathArmholeFacingFront reads it without calling BustCupAdjustment itself.
	''' </summary>
	Private BustAdj As Double
	
	''' <summary>
	''' Draws the front armhole facing on layer 119 and then the back. FDarts 4 to 7 hand the whole
	''' job to SheathUpperDartsArmholeFacingFront, which also chains to a back routine, so the back
	''' is drawn once on either path.
	''' </summary>
	Friend Sub SheathArmholeFacingFront()
		Select Case modStructures.udtStyle.FDarts
			Case 4, 5, 6, 7
				SheathUpperDartsArmholeFacingFront()
			Case Else
				
				gActiveCAD.SetLayer(-1, 119)
				gActiveCAD.SetColor(-1, colSleeve)
				' Forces the front arm-depth and side-waist X to be non-positive and writes the
				' result back into the globals. A second call finds them already negative and
				' leaves them unchanged.
				If gdpFArmDepth.X > 0 Then gdpFArmDepth.X = -gdpFArmDepth.X
				If gdpFSideWaist.X > 0 Then gdpFSideWaist.X = -gdpFSideWaist.X
				FArmDepth.X = gdpFArmDepth.X
				FArmDepth.Y = gdpFArmDepth.Y
				' WaistFit 2 puts the side-waist point straight below arm depth, at the same X,
				' giving a vertical side line; other fits take the bodice's side-waist X. Y is set
				' to 0 so the direction for Locate runs down from arm depth to that level.
				If modStructures.udtStyle.WaistFit = 2 Then
					FSideWaist.X = gdpFArmDepth.X
				Else
					FSideWaist.X = gdpFSideWaist.X
				End If
				FSideWaist.Y = 0
				' Locate measures FacingWidth from FArmDepth toward the side-waist point and
				' writes the result back into FSideWaist. The facing's side edge therefore ends
				' FacingWidth down the side seam.
				Locate(FArmDepth, FSideWaist, modStructures.udtSetting.FacingWidth, FSideWaist)
				NeckPt.X = gdpFNeckPt.X
				NeckPt.Y = gdpFNeckPt.Y
				ShoulderPt.X = gdpFShldPt.X
				ShoulderPt.Y = gdpFShldPt.Y
				' CalcFrontShoulderPt adjusts the freshly loaded NeckPt and ShoulderPt.
				' CalcFrontArmhole then fills the armhole curve points from FArmDepth. Every arc
				' drawn below depends on both calls, so they must come before any AddArcBP.
				CalcFrontShoulderPt(NeckPt, ShoulderPt)
				CalcFrontArmhole(FArmDepth, UarmMid, ArmscyeTop, LArmMid, ArmscyeTop)
				
				' Shortens the shoulder line to the facing: NeckPt becomes the point that distance
				' from ShoulderPt toward the neck, using the smaller of gdFShLth and FacingWidth.
				' A shoulder of 5 with FacingWidth 2.5 keeps 2.5 of shoulder; a shoulder of 2
				' keeps 2.
				If gdFShLth < modStructures.udtSetting.FacingWidth Then
					Locate(ShoulderPt, NeckPt, gdFShLth, NeckPt)
				Else
					Locate(ShoulderPt, NeckPt, modStructures.udtSetting.FacingWidth, NeckPt)
				End If
				
				' Outer edge, traced from the neck side. It is the shortened shoulder, two arcs
				' that meet at ArmscyeTop (also marked with the filled rectangle), then the side
				' seam down to the shortened FSideWaist.
				AddLineBP(NeckPt, ShoulderPt)
				AddArcBP(ShoulderPt, UarmMid, ArmscyeTop)
				AddArcBP(ArmscyeTop, LArmMid, FArmDepth)
				FilledRectangleMarking(ArmscyeTop)
				AddLineBP(FArmDepth, FSideWaist)
				
				' P0 is ArmscyeTop moved FacingWidth in +X, the direction used for every front
				' inner edge; P1, 0.25 below P0, is the middle point of the arc from FSideWaist to
				' P0. With ArmscyeTop at (-7, 12) and FacingWidth 2, P0 is (-5, 12) and P1 is (-5,
				' 11.75).
				P0.X = ArmscyeTop.X + modStructures.udtSetting.FacingWidth
				P0.Y = ArmscyeTop.Y
				P1.X = P0.X
				P1.Y = P0.Y - 0.25
				AddLineBP(P0, NeckPt)
				AddArcBP(FSideWaist, P1, P0)
				
				' The grainline runs vertically through the middle of the facing band, from 2
				' above to 1 below ArmscyeTop, 3 long in all.
				dpP0.X = ArmscyeTop.X + (modStructures.udtSetting.FacingWidth / 2)
				dpP0.Y = ArmscyeTop.Y + 2
				dpP1.X = ArmscyeTop.X + (modStructures.udtSetting.FacingWidth / 2)
				dpP1.Y = ArmscyeTop.Y - 1
				
				DrawGrainline(dpP0, dpP1)
				' Seam allowance is added only when SeamAll is positive, on the same layer and
				' colour set at the top. DrawText receives only the anchor and layer, so
				' gsPieceName must be set before it is called.
				If modStructures.udtSetting.SeamAll > 0 Then AddSeams(119, colSleeve, True)
				'Add the text/name to the pattern piece
				dpP0.X = ShoulderPt.X + 0.5
				dpP0.Y = ShoulderPt.Y - 1
				gsPieceName = "Armhole Facing Front"
				DrawText(dpP0, 119)
				
				' These four UStyle names draw the back from the left-back gdpLB* points through
				' the BothSides routine; every other style uses the standard back points. The
				' square and halter fronts test the same four names.
				Select Case modStructures.udtStyleText.UStyle
					Case "Arcs 1", "Asymmetry 1", "Flower Power 1", "Rectangles 1"
						SheathArmholeFacingBackBothSides()
					Case Else
						SheathArmholeFacingBack()
				End Select
		End Select
	End Sub
	
	''' <summary>
	''' Front facing for FDarts 4 to 7. The order matters. BustCupAdjustment and GetFrontDartPoint
	''' feed CalcSheathSideBustDart and CalcEmpireFrontDarts. Their SideTop and SideBottom give
	''' SideDartAngle, which CalcUpperFrontDarts needs to reshape the shoulder and armhole.
	''' </summary>
	Friend Sub SheathUpperDartsArmholeFacingFront()
		gActiveCAD.SetLayer(-1, 119)
		gActiveCAD.SetColor(-1, colSleeve)
		BustCupAdjustment(BustAdj)
		GetFrontDartPoint(FUDartPoint, FLDartPoint)
		CalcSheathSideBustDart(SideTop, SideBottom, FSideWaist, FArmDepth, SideDartCenter, SideDartPt)
		CalcEmpireFrontDarts(SideBottom, FUDartPoint, 0, FWaist, FHip, FSideWaist)
		SideDartAngle = CalcAngle(FUDartPoint, SideTop, SideBottom)
		' Raises the arm depth by twice the bust adjustment before the armhole is built from it; a
		' BustAdj of 0.25 moves it up 0.5.
		FArmDepth.Y = FArmDepth.Y + (BustAdj * 2)
		NeckPt.X = gdpFNeckPt.X
		NeckPt.Y = gdpFNeckPt.Y
		ShoulderPt.X = gdpFShldPt.X
		ShoulderPt.Y = gdpFShldPt.Y
		CalcFrontShoulderPt(NeckPt, ShoulderPt)
		CalcFrontArmhole(FArmDepth, UarmMid, ArmscyeTop, LArmMid, ArmscyeTop)
		
		Select Case modStructures.udtStyle.FDarts
			Case 4, 5, 6, 7
				' Reshapes the shoulder and armhole points for the dart styles and fills
				' ShoulderRight, ShoulderLeft and ArmscyeBottom.
				CalcUpperFrontDarts(NeckPt, ShoulderPt, FUDartPoint, UarmMid, LArmMid, FArmDepth, SideDartAngle, ShoulderRight, ShoulderLeft, ArmscyeTop, ArmscyeBottom)
		End Select
		
		If gdFShLth < modStructures.udtSetting.FacingWidth Then
			Locate(ShoulderPt, NeckPt, gdFShLth, NeckPt)
		Else
			Locate(ShoulderPt, NeckPt, modStructures.udtSetting.FacingWidth, NeckPt)
		End If
		
		
		' The side edge is shortened only here, after the dart calculations, because
		' CalcSheathSideBustDart and CalcEmpireFrontDarts both receive FSideWaist.
		Locate(FArmDepth, FSideWaist, modStructures.udtSetting.FacingWidth, FSideWaist)
		
		AddLineBP(NeckPt, ShoulderPt)
		AddArcBP(ShoulderPt, UarmMid, ArmscyeTop)
		AddArcBP(ArmscyeTop, LArmMid, FArmDepth)
		FilledRectangleMarking(ArmscyeTop)
		AddLineBP(FArmDepth, FSideWaist)
		
		P0.X = ArmscyeTop.X + modStructures.udtSetting.FacingWidth
		P0.Y = ArmscyeTop.Y
		
		' For FDarts 4, 6 and 7, P1 starts 0.25 from FSideWaist toward FArmDepth and is then
		' turned by -gdRAngle with LinePt, giving a bend point near the side seam. FDarts 5 uses
		' the point 0.25 below P0, as the plain front does.
		Select Case modStructures.udtStyle.FDarts
			Case 4, 6, 7
				Locate(FSideWaist, FArmDepth, 0.25, P1)
				LinePt(FSideWaist, P1, 0.25, -gdRAngle, P1)
			Case Else
				P1.X = P0.X
				P1.Y = P0.Y - 0.25
		End Select
		
		
		' The line from P0 to NeckPt closes the top of the inner edge. The arc from FSideWaist
		' through P1 to P0 closes the bottom.
		AddLineBP(P0, NeckPt)
		AddArcBP(FSideWaist, P1, P0)
		
		dpP0.X = ArmscyeTop.X + (modStructures.udtSetting.FacingWidth / 2)
		dpP0.Y = ArmscyeTop.Y + 2
		dpP1.X = ArmscyeTop.X + (modStructures.udtSetting.FacingWidth / 2)
		dpP1.Y = ArmscyeTop.Y - 1
		
		DrawGrainline(dpP0, dpP1)
		If modStructures.udtSetting.SeamAll > 0 Then AddSeams(119, colSleeve, True)
		'Add the text/name to the pattern piece
		dpP0.X = ShoulderPt.X + 0.5
		dpP0.Y = ShoulderPt.Y - 1
		gsPieceName = "Armhole Facing Front"
		DrawText(dpP0, 119)
		
		Select Case modStructures.udtStyleText.UStyle
			Case "Arcs 1", "Asymmetry 1", "Flower Power 1", "Rectangles 1"
				SheathArmholeFacingBackBothSides()
			Case Else
				SheathArmholeFacingBack()
		End Select
	End Sub
	
	''' <summary>
	''' Back facing built from the left-back gdpLB* points for the four asymmetric styles. The
	''' armhole is worked out here, not by a shared armhole routine: UarmMid sits 0.125 in from and
	''' 0.75 below the shoulder. ArmscyeTop sits halfway down from shoulder to arm depth, shifted by
	''' BChestWidth and BChestLevel.
	''' </summary>
	Friend Sub SheathArmholeFacingBackBothSides()
		gActiveCAD.SetLayer(-1, 120)
		gActiveCAD.SetColor(-1, colUSleeve)
		
		BArmDepth.X = gdpLBArmDepth.X
		BArmDepth.Y = gdpLBArmDepth.Y
		BSideWaist.X = gdpLBSideWaist.X
		BSideWaist.Y = gdpLBSideWaist.Y
		
		ShoulderPt.X = gdpLBShoulderPt.X
		ShoulderPt.Y = gdpLBShoulderPt.Y
		NeckPt.X = gdpLBNeckPt.X
		NeckPt.Y = gdpLBNeckPt.Y
		
		If gdFShLth < modStructures.udtSetting.FacingWidth Then
			Locate(ShoulderPt, NeckPt, gdFShLth, NeckPt)
		Else
			Locate(ShoulderPt, NeckPt, modStructures.udtSetting.FacingWidth, NeckPt)
		End If
		
		AddLineBP(NeckPt, ShoulderPt)
		
		UarmMid.X = ShoulderPt.X - 0.125
		UarmMid.Y = ShoulderPt.Y - 0.75
		' Example: ShoulderPt (6, 16), BArmDepth.Y 8, BChestWidth 1 and BChestLevel 0 give UarmMid
		' (5.875, 15.25). ArmscyeTop is then (6.625, 12): X = 5.875 - 0.25 + 1, Y = 16 - (16 - 8)
		' / 2.
		ArmscyeTop.X = UarmMid.X - 0.25 + modStructures.udtSetting.BChestWidth
		ArmscyeTop.Y = ShoulderPt.Y - ((ShoulderPt.Y - BArmDepth.Y) / 2) + modStructures.udtSetting.BChestLevel
		
		LArmMid.X = ArmscyeTop.X
		LArmMid.Y = ArmscyeTop.Y - 0.25
		
		AddArcBP(ShoulderPt, UarmMid, ArmscyeTop)
		
		' P2 starts 0.25 from UarmMid at gdRAngle to the UarmMid-ShoulderPt line. Locate then
		' places it FacingWidth from UarmMid in that same direction, giving the inner-edge point
		' opposite the upper armhole.
		LinePt(UarmMid, ShoulderPt, 0.25, gdRAngle, P2)
		Locate(UarmMid, P2, modStructures.udtSetting.FacingWidth, P2)
		
		' The inner edge runs from NeckPt to P2, then to the point FacingWidth in -X from
		' ArmscyeTop. The back subtracts FacingWidth where the front adds it.
		AddLineBP(NeckPt, P2)
		dpP1.X = ArmscyeTop.X - modStructures.udtSetting.FacingWidth
		dpP1.Y = ArmscyeTop.Y
		AddLineBP(P2, dpP1)
		AddArcBP(ArmscyeTop, LArmMid, BArmDepth)
		FilledCircleMarking(ArmscyeTop)
		
		' Here the side edge is shortened after the upper outline is drawn;
		' SheathArmholeFacingBack does it before loading the shoulder.
		Locate(BArmDepth, BSideWaist, modStructures.udtSetting.FacingWidth, BSideWaist)
		AddLineBP(BArmDepth, BSideWaist)
		' dpP1, 0.25 below dpP0, is the middle point of the lower inner curve that ends at the
		' shortened side waist.
		dpP0.X = ArmscyeTop.X - modStructures.udtSetting.FacingWidth
		dpP0.Y = ArmscyeTop.Y
		dpP1.X = ArmscyeTop.X - modStructures.udtSetting.FacingWidth
		dpP1.Y = ArmscyeTop.Y - 0.25
		AddArcBP(dpP0, dpP1, BSideWaist)
		
		' The grainline is 1 in -X from ArmscyeTop and runs from 1 above to 2 below it.
		dpP0.X = ArmscyeTop.X - 1
		dpP0.Y = ArmscyeTop.Y + 1
		dpP1.X = ArmscyeTop.X - 1
		dpP1.Y = ArmscyeTop.Y - 2
		DrawGrainline(dpP0, dpP1)
		If modStructures.udtSetting.SeamAll > 0 Then AddSeams(120, colUSleeve, True)
		
		' The label X is UarmMid.X - (FacingWidth - 0.25); with FacingWidth 2 it sits 1.75 in -X
		' from UarmMid, inside the band.
		dpP0.X = UarmMid.X - (modStructures.udtSetting.FacingWidth - 0.25)
		dpP0.Y = ShoulderPt.Y - 1
		gsPieceName = "Armhole Facing Back"
		DrawText(dpP0, 120)
		
		' Layer 120 is offset by (-4, 0) through SeparatePieces; the square and halter backs use
		' (-8, 0), and front layer 119 is not offset in these routines.
		dpP0.X = -4
		dpP0.Y = 0
		SeparatePieces(120, dpP0)
		
	End Sub
	
	''' <summary>
	''' Standard back facing. It has the same outline as the both-sides version but uses gdpB*
	''' points, and its side-waist point is chosen by WaistFit and shortened before the shoulder is
	''' loaded.
	''' </summary>
	Friend Sub SheathArmholeFacingBack()
		gActiveCAD.SetLayer(-1, 120)
		gActiveCAD.SetColor(-1, colUSleeve)
		
		BArmDepth.X = gdpBArmDepth.X
		BArmDepth.Y = gdpBArmDepth.Y
		' As at the front, WaistFit 2 puts the side-waist point straight below arm depth at Y 0
		' before Locate shortens it.
		If modStructures.udtStyle.WaistFit = 2 Then
			BSideWaist.X = BArmDepth.X
		Else
			BSideWaist.X = gdpBSideWaist.X
		End If
		BSideWaist.Y = 0
		
		Locate(BArmDepth, BSideWaist, modStructures.udtSetting.FacingWidth, BSideWaist)
		
		ShoulderPt.X = gdpBShldPt.X
		ShoulderPt.Y = gdpBShldPt.Y
		NeckPt.X = gdpBNeckPt.X
		NeckPt.Y = gdpBNeckPt.Y
		
		If gdFShLth < modStructures.udtSetting.FacingWidth Then
			Locate(ShoulderPt, NeckPt, gdFShLth, NeckPt)
		Else
			Locate(ShoulderPt, NeckPt, modStructures.udtSetting.FacingWidth, NeckPt)
		End If
		
		AddLineBP(NeckPt, ShoulderPt)
		
		UarmMid.X = ShoulderPt.X - 0.125
		UarmMid.Y = ShoulderPt.Y - 0.75
		ArmscyeTop.X = UarmMid.X - 0.25 + modStructures.udtSetting.BChestWidth
		ArmscyeTop.Y = ShoulderPt.Y - ((ShoulderPt.Y - BArmDepth.Y) / 2) + modStructures.udtSetting.BChestLevel
		
		LArmMid.X = ArmscyeTop.X
		LArmMid.Y = ArmscyeTop.Y - 0.25
		
		AddArcBP(ShoulderPt, UarmMid, ArmscyeTop)
		
		LinePt(UarmMid, ShoulderPt, 0.25, gdRAngle, P2)
		Locate(UarmMid, P2, modStructures.udtSetting.FacingWidth, P2)
		
		AddLineBP(NeckPt, P2)
		dpP1.X = ArmscyeTop.X - modStructures.udtSetting.FacingWidth
		dpP1.Y = ArmscyeTop.Y
		AddLineBP(P2, dpP1)
		AddArcBP(ArmscyeTop, LArmMid, BArmDepth)
		FilledCircleMarking(ArmscyeTop)
		
		AddLineBP(BArmDepth, BSideWaist)
		dpP0.X = ArmscyeTop.X - modStructures.udtSetting.FacingWidth
		dpP0.Y = ArmscyeTop.Y
		dpP1.X = ArmscyeTop.X - modStructures.udtSetting.FacingWidth
		dpP1.Y = ArmscyeTop.Y - 0.25
		AddArcBP(dpP0, dpP1, BSideWaist)
		
		dpP0.X = ArmscyeTop.X - 1
		dpP0.Y = ArmscyeTop.Y + 1
		dpP1.X = ArmscyeTop.X - 1
		dpP1.Y = ArmscyeTop.Y - 2
		DrawGrainline(dpP0, dpP1)
		If modStructures.udtSetting.SeamAll > 0 Then AddSeams(120, colUSleeve, True)
		
		dpP0.X = UarmMid.X - (modStructures.udtSetting.FacingWidth - 0.25)
		dpP0.Y = ShoulderPt.Y - 1
		gsPieceName = "Armhole Facing Back"
		DrawText(dpP0, 120)
		
		dpP0.X = -4
		dpP0.Y = 0
		SeparatePieces(120, dpP0)
		
	End Sub
	
	''' <summary>
	''' Square armhole front. The armhole is a short arc from the shoulder to LArmMid at arm-depth
	''' height, then a straight line to FArmDepth. The facing's bottom edge is level, FacingWidth
	''' below arm depth, rather than running down the side seam.
	''' </summary>
	Friend Sub SheathSquareArmholeFacingFront()
		gActiveCAD.SetLayer(-1, 119)
		gActiveCAD.SetColor(-1, colSleeve)
		
		If gdpFArmDepth.X > 0 Then gdpFArmDepth.X = -gdpFArmDepth.X
		FArmDepth.X = gdpFArmDepth.X
		FArmDepth.Y = gdpFArmDepth.Y
		FSideWaist.X = gdpFArmDepth.X
		FSideWaist.Y = FArmDepth.Y - modStructures.udtSetting.FacingWidth
		NeckPt.X = gdpFNeckPt.X
		NeckPt.Y = gdpFNeckPt.Y
		ShoulderPt.X = gdpFShldPt.X
		ShoulderPt.Y = gdpFShldPt.Y
		
		UarmMid.X = ShoulderPt.X
		UarmMid.Y = ShoulderPt.Y - 0.75
		' LArmMid sits 1 to the -X side of the shoulder, or 1 to the +X side when giFBodySide is
		' 1, always at arm-depth height; P3 below follows its X.
		LArmMid.X = ShoulderPt.X - 1
		LArmMid.Y = FArmDepth.Y
		If giFBodySide = 1 Then
			LArmMid.X = ShoulderPt.X + 1
			LArmMid.Y = FArmDepth.Y
		End If
		AddArcBP(ShoulderPt, UarmMid, LArmMid)
		AddLineBP(FArmDepth, LArmMid)
		
		' P2 is UarmMid moved FacingWidth in +X, and P3 is LArmMid moved FacingWidth in +X at the
		' bottom level. With ShoulderPt (-4, 16), FacingWidth 2 and giFBodySide not 1, LArmMid.X
		' is -5, P2 is (-2, 15.25) and P3.X is -3, 2 below arm depth.
		P2.X = UarmMid.X + modStructures.udtSetting.FacingWidth
		P2.Y = UarmMid.Y
		P3.X = LArmMid.X + modStructures.udtSetting.FacingWidth
		P3.Y = FSideWaist.Y
		
		If gdFShLth < modStructures.udtSetting.FacingWidth Then
			Locate(ShoulderPt, NeckPt, gdFShLth, NeckPt)
		Else
			Locate(ShoulderPt, NeckPt, modStructures.udtSetting.FacingWidth, NeckPt)
		End If
		
		AddLineBP(NeckPt, ShoulderPt)
		' The inner edge is one arc from the shortened NeckPt through P2 to P3. The lines
		' FArmDepth to FSideWaist and FSideWaist to P3 close the bottom.
		AddArcBP(NeckPt, P2, P3)
		AddLineBP(FArmDepth, FSideWaist)
		AddLineBP(FSideWaist, P3)
		
		' The grainline is centred in the band and runs from 3 below the shoulder down to 2 above
		' the facing's bottom edge.
		dpP0.X = ShoulderPt.X + (modStructures.udtSetting.FacingWidth / 2)
		dpP0.Y = ShoulderPt.Y - 3
		dpP1.X = dpP0.X
		dpP1.Y = P3.Y + 2
		
		DrawGrainline(dpP0, dpP1)
		
		If modStructures.udtSetting.SeamAll > 0 Then AddSeams(119, colSleeve, True)
		
		'Add the text/name to the pattern piece
		dpP0.X = ShoulderPt.X + 0.5
		dpP0.Y = ShoulderPt.Y - 1
		gsPieceName = "Armhole Facing Front"
		DrawText(dpP0, 119)
		
		Select Case modStructures.udtStyleText.UStyle
			Case "Arcs 1", "Asymmetry 1", "Flower Power 1", "Rectangles 1"
				SheathSquareArmholeFacingBackBothSides()
			Case Else
				SheathSquareArmholeFacingBack()
		End Select
		
	End Sub
	
	''' <summary>
	''' Square armhole back, mirrored from the front. LArmMid defaults to +1 from the shoulder and
	''' switches to -1 when giBBodySide is 1, and the inner-edge points subtract FacingWidth.
	''' </summary>
	Friend Sub SheathSquareArmholeFacingBack()
		gActiveCAD.SetLayer(-1, 120)
		gActiveCAD.SetColor(-1, colUSleeve)
		
		BArmDepth.X = gdpBArmDepth.X
		BArmDepth.Y = gdpBArmDepth.Y
		BSideWaist.X = BArmDepth.X
		BSideWaist.Y = BArmDepth.Y - modStructures.udtSetting.FacingWidth
		ShoulderPt.X = gdpBShldPt.X
		ShoulderPt.Y = gdpBShldPt.Y
		NeckPt.X = gdpBNeckPt.X
		NeckPt.Y = gdpBNeckPt.Y
		
		UarmMid.X = ShoulderPt.X
		UarmMid.Y = ShoulderPt.Y - 0.75
		LArmMid.X = ShoulderPt.X + 1
		LArmMid.Y = BArmDepth.Y
		
		If giBBodySide = 1 Then
			LArmMid.X = ShoulderPt.X - 1
			LArmMid.Y = BArmDepth.Y
		End If
		
		AddArcBP(ShoulderPt, UarmMid, LArmMid)
		AddLineBP(BArmDepth, LArmMid)
		
		P2.X = UarmMid.X - modStructures.udtSetting.FacingWidth
		P2.Y = UarmMid.Y
		P3.X = LArmMid.X - modStructures.udtSetting.FacingWidth
		P3.Y = BSideWaist.Y
		
		If gdFShLth < modStructures.udtSetting.FacingWidth Then
			Locate(ShoulderPt, NeckPt, gdFShLth, NeckPt)
		Else
			Locate(ShoulderPt, NeckPt, modStructures.udtSetting.FacingWidth, NeckPt)
		End If
		
		AddLineBP(NeckPt, ShoulderPt)
		AddArcBP(NeckPt, P2, P3)
		AddLineBP(BArmDepth, BSideWaist)
		AddLineBP(BSideWaist, P3)
		
		dpP0.X = ShoulderPt.X - (modStructures.udtSetting.FacingWidth / 2)
		dpP0.Y = ShoulderPt.Y - 3
		dpP1.X = dpP0.X
		dpP1.Y = P3.Y + 2
		
		DrawGrainline(dpP0, dpP1)
		
		If modStructures.udtSetting.SeamAll > 0 Then AddSeams(120, colUSleeve, True)
		
		'Add the text/name to the pattern piece
		dpP0.X = ShoulderPt.X - (modStructures.udtSetting.FacingWidth - 0.25)
		dpP0.Y = ShoulderPt.Y - 1
		gsPieceName = "Armhole Facing Back"
		DrawText(dpP0, 120)
		
		dpP0.X = -8
		dpP0.Y = 0
		SeparatePieces(120, dpP0)
	End Sub
	
	''' <summary>
	''' Square back for the four asymmetric styles. The BSideWaist loaded from gdpLBSideWaist is
	''' replaced below by the point FacingWidth under BArmDepth. LArmMid stays at +1 with no
	''' giBBodySide test, and the inner edge is one straight line from NeckPt to P2 rather than an
	''' arc.
	''' </summary>
	Friend Sub SheathSquareArmholeFacingBackBothSides()
		gActiveCAD.SetLayer(-1, 120)
		gActiveCAD.SetColor(-1, colUSleeve)
		
		BArmDepth.X = gdpLBArmDepth.X
		BArmDepth.Y = gdpLBArmDepth.Y
		BSideWaist.X = gdpLBSideWaist.X
		BSideWaist.Y = gdpLBSideWaist.Y
		ShoulderPt.X = gdpLBShoulderPt.X
		ShoulderPt.Y = gdpLBShoulderPt.Y
		NeckPt.X = gdpLBNeckPt.X
		NeckPt.Y = gdpLBNeckPt.Y
		
		UarmMid.X = ShoulderPt.X
		UarmMid.Y = ShoulderPt.Y - 0.75
		LArmMid.X = ShoulderPt.X + 1
		LArmMid.Y = BArmDepth.Y
		
		
		BSideWaist.X = BArmDepth.X
		BSideWaist.Y = BArmDepth.Y - modStructures.udtSetting.FacingWidth
		' P2 is LArmMid moved FacingWidth in -X at the facing's bottom level; it is both the inner
		' edge's end and the bottom corner.
		P2.X = LArmMid.X - modStructures.udtSetting.FacingWidth
		P2.Y = BSideWaist.Y
		
		If gdFShLth < modStructures.udtSetting.FacingWidth Then
			Locate(ShoulderPt, NeckPt, gdFShLth, NeckPt)
		Else
			Locate(ShoulderPt, NeckPt, modStructures.udtSetting.FacingWidth, NeckPt)
		End If
		
		AddLineBP(NeckPt, ShoulderPt)
		
		AddArcBP(ShoulderPt, UarmMid, LArmMid)
		AddLineBP(NeckPt, P2)
		AddLineBP(BArmDepth, LArmMid)
		AddLineBP(BArmDepth, BSideWaist)
		AddLineBP(BSideWaist, P2)
		
		dpP0.X = ShoulderPt.X - (modStructures.udtSetting.FacingWidth / 2)
		dpP0.Y = ShoulderPt.Y - 3
		dpP1.X = dpP0.X
		dpP1.Y = P2.Y + 2
		
		DrawGrainline(dpP0, dpP1)
		
		If modStructures.udtSetting.SeamAll > 0 Then AddSeams(120, colUSleeve, True)
		
		'Add the text/name to the pattern piece
		dpP0.X = ShoulderPt.X - (modStructures.udtSetting.FacingWidth - 0.25)
		dpP0.Y = ShoulderPt.Y - 1
		gsPieceName = "Armhole Facing Back"
		DrawText(dpP0, 120)
		
		dpP0.X = -8
		dpP0.Y = 0
		SeparatePieces(120, dpP0)
	End Sub
	
	''' <summary>
	''' Halter and strapless front. The outer edge is one arc from the shoulder through UarmMid,
	''' 0.75 below it, straight to FArmDepth, with no separate lower curve. The facing bottom lies
	''' FacingWidth below arm depth.
	''' </summary>
	Friend Sub SheathHalterArmholeFacingFront() 'Facing for halter and strapless armholes
		gActiveCAD.SetLayer(-1, 119)
		gActiveCAD.SetColor(-1, colSleeve)
		
		If gdpFArmDepth.X > 0 Then gdpFArmDepth.X = -gdpFArmDepth.X
		FArmDepth.X = gdpFArmDepth.X
		FArmDepth.Y = gdpFArmDepth.Y
		FSideWaist.X = gdpFArmDepth.X
		FSideWaist.Y = FArmDepth.Y - modStructures.udtSetting.FacingWidth
		NeckPt.X = gdpFNeckPt.X
		NeckPt.Y = gdpFNeckPt.Y
		ShoulderPt.X = gdpFShldPt.X
		ShoulderPt.Y = gdpFShldPt.Y
		
		UarmMid.X = ShoulderPt.X
		UarmMid.Y = ShoulderPt.Y - 0.75
		
		AddArcBP(ShoulderPt, UarmMid, FArmDepth)
		
		' P2 and P3 are UarmMid and FArmDepth moved FacingWidth in +X, with P3 dropped to the
		' bottom level. The inner arc runs from NeckPt through P2 to P3.
		P2.X = UarmMid.X + modStructures.udtSetting.FacingWidth
		P2.Y = UarmMid.Y
		P3.X = FArmDepth.X + modStructures.udtSetting.FacingWidth
		P3.Y = FSideWaist.Y
		
		If gdFShLth < modStructures.udtSetting.FacingWidth Then
			Locate(ShoulderPt, NeckPt, gdFShLth, NeckPt)
		Else
			Locate(ShoulderPt, NeckPt, modStructures.udtSetting.FacingWidth, NeckPt)
		End If
		
		AddLineBP(NeckPt, ShoulderPt)
		AddArcBP(NeckPt, P2, P3)
		AddLineBP(FArmDepth, FSideWaist)
		AddLineBP(FSideWaist, P3)
		
		' This grainline spans 1 to 3 below the shoulder, 2 long, centred in the band.
		dpP0.X = ShoulderPt.X + (modStructures.udtSetting.FacingWidth / 2)
		dpP0.Y = ShoulderPt.Y - 1
		dpP1.X = dpP0.X
		dpP1.Y = ShoulderPt.Y - 3
		
		DrawGrainline(dpP0, dpP1)
		
		If modStructures.udtSetting.SeamAll > 0 Then AddSeams(119, colSleeve, True)
		
		'Add the text/name to the pattern piece
		dpP0.X = ShoulderPt.X + 0.5
		dpP0.Y = ShoulderPt.Y - 1
		gsPieceName = "Armhole Facing Front"
		DrawText(dpP0, 119)
		
		Select Case modStructures.udtStyleText.UStyle
			Case "Arcs 1", "Asymmetry 1", "Flower Power 1", "Rectangles 1"
				SheathHalterArmholeFacingBackBothSides()
			Case Else
				SheathHalterArmholeFacingBack()
		End Select
	End Sub
	
	''' <summary>
	''' Halter and strapless back, mirrored from the front: inner-edge points subtract FacingWidth,
	''' and the layer is offset by (-8, 0).
	''' </summary>
	Friend Sub SheathHalterArmholeFacingBack() 'Facing for halter and strapless armholes
		gActiveCAD.SetLayer(-1, 120)
		gActiveCAD.SetColor(-1, colUSleeve)
		
		BArmDepth.X = gdpBArmDepth.X
		BArmDepth.Y = gdpBArmDepth.Y
		BSideWaist.X = BArmDepth.X
		BSideWaist.Y = BArmDepth.Y - modStructures.udtSetting.FacingWidth
		ShoulderPt.X = gdpBShldPt.X
		ShoulderPt.Y = gdpBShldPt.Y
		NeckPt.X = gdpBNeckPt.X
		NeckPt.Y = gdpBNeckPt.Y
		
		UarmMid.X = ShoulderPt.X
		UarmMid.Y = ShoulderPt.Y - 0.75
		
		AddArcBP(ShoulderPt, UarmMid, BArmDepth)
		
		P2.X = UarmMid.X - modStructures.udtSetting.FacingWidth
		P2.Y = UarmMid.Y
		P3.X = BArmDepth.X - modStructures.udtSetting.FacingWidth
		P3.Y = BSideWaist.Y
		
		If gdFShLth < modStructures.udtSetting.FacingWidth Then
			Locate(ShoulderPt, NeckPt, gdFShLth, NeckPt)
		Else
			Locate(ShoulderPt, NeckPt, modStructures.udtSetting.FacingWidth, NeckPt)
		End If
		
		AddLineBP(NeckPt, ShoulderPt)
		AddArcBP(NeckPt, P2, P3)
		AddLineBP(BArmDepth, BSideWaist)
		AddLineBP(BSideWaist, P3)
		
		dpP0.X = ShoulderPt.X - (modStructures.udtSetting.FacingWidth / 2)
		dpP0.Y = ShoulderPt.Y - 1
		dpP1.X = dpP0.X
		dpP1.Y = ShoulderPt.Y - 3
		
		DrawGrainline(dpP0, dpP1)
		
		If modStructures.udtSetting.SeamAll > 0 Then AddSeams(120, colUSleeve, True)
		
		'Add the text/name to the pattern piece
		dpP0.X = ShoulderPt.X - (modStructures.udtSetting.FacingWidth - 0.25)
		dpP0.Y = ShoulderPt.Y - 1
		gsPieceName = "Armhole Facing Back"
		DrawText(dpP0, 120)
		
		dpP0.X = -8
		dpP0.Y = 0
		SeparatePieces(120, dpP0)
	End Sub
	
	''' <summary>
	''' Halter back for the asymmetric styles. The outer arc passes through ArmscyeTop, placed
	''' BChestWidth in +X from the shoulder and 0.25 below it, rather than through UarmMid. The side
	''' edge is the left-back side seam shortened to FacingWidth.
	''' </summary>
	Friend Sub SheathHalterArmholeFacingBackBothSides()
		gActiveCAD.SetLayer(-1, 120)
		gActiveCAD.SetColor(-1, colUSleeve)
		
		BArmDepth.X = gdpLBArmDepth.X
		BArmDepth.Y = gdpLBArmDepth.Y
		BSideWaist.X = gdpLBSideWaist.X
		BSideWaist.Y = gdpLBSideWaist.Y
		
		Locate(BArmDepth, BSideWaist, modStructures.udtSetting.FacingWidth, BSideWaist)
		
		ShoulderPt.X = gdpLBShoulderPt.X
		ShoulderPt.Y = gdpLBShoulderPt.Y
		NeckPt.X = gdpLBNeckPt.X
		NeckPt.Y = gdpLBNeckPt.Y
		
		ArmscyeTop.X = ShoulderPt.X + modStructures.udtSetting.BChestWidth
		ArmscyeTop.Y = ShoulderPt.Y - 0.25
		
		' P1 is ArmscyeTop moved FacingWidth in -X, and P2 is BArmDepth moved FacingWidth in -X at
		' the shortened side-waist height. The inner arc runs from NeckPt through P1 to P2.
		P1.X = ArmscyeTop.X - modStructures.udtSetting.FacingWidth
		P1.Y = ArmscyeTop.Y
		P2.X = BArmDepth.X - modStructures.udtSetting.FacingWidth
		P2.Y = BSideWaist.Y
		
		If gdFShLth < modStructures.udtSetting.FacingWidth Then
			Locate(ShoulderPt, NeckPt, gdFShLth, NeckPt)
		Else
			Locate(ShoulderPt, NeckPt, modStructures.udtSetting.FacingWidth, NeckPt)
		End If
		
		AddLineBP(NeckPt, ShoulderPt)
		AddArcBP(ShoulderPt, ArmscyeTop, BArmDepth)
		AddArcBP(NeckPt, P1, P2)
		AddLineBP(BArmDepth, BSideWaist)
		AddLineBP(BSideWaist, P2)
		dpP0.X = ShoulderPt.X - (modStructures.udtSetting.FacingWidth / 2)
		dpP0.Y = ShoulderPt.Y - 1
		dpP1.X = dpP0.X
		dpP1.Y = ShoulderPt.Y - 3
		
		DrawGrainline(dpP0, dpP1)
		
		If modStructures.udtSetting.SeamAll > 0 Then AddSeams(120, colUSleeve, True)
		
		'Add the text/name to the pattern piece
		dpP0.X = ShoulderPt.X - (modStructures.udtSetting.FacingWidth - 0.25)
		dpP0.Y = ShoulderPt.Y - 1
		gsPieceName = "Armhole Facing Back"
		DrawText(dpP0, 120)
		
		dpP0.X = -8
		dpP0.Y = 0
		SeparatePieces(120, dpP0)
	End Sub
	
	''' <summary>
	''' Combo front facing on the caller's layer and colour; it draws the outline and armhole notch
	''' but no grainline, seams or label. FDarts 4, 6 and 7 delegate and exit. FDarts 5 and every
	''' other value take the same side-bust-dart path here, whereas SheathArmholeFacingFront sends 5
	''' to the upper-dart routine.
	''' </summary>
	Friend Sub ComboSheathArmholeFacingFront(ByVal iLayerNum As Integer, ByVal LayerColor As System.Drawing.Color)
		Dim NeckOpeningWidth As Double
		Dim ShoulderDip As Double
		Dim CfNeckPoint As modStructures.Point2d
		Dim CfWaistPt As modStructures.Point2d
		Select Case modStructures.udtStyle.FDarts
			Case 5
				CalcSheathSideBustDart(SideTop, SideBottom, FSideWaist, FArmDepth, SideDartCenter, SideDartPt)
				FArmDepth.Y = FArmDepth.Y + (BustAdj * 2)
			Case 4, 6, 7
				ComboSheathUpperDartsArmholeFacingFront(iLayerNum, LayerColor)
				Exit Sub
			Case Else
				CalcSheathSideBustDart(SideTop, SideBottom, FSideWaist, FArmDepth, SideDartCenter, SideDartPt)
				FArmDepth.Y = FArmDepth.Y + (BustAdj * 2)
		End Select
		
		'Set Right side points
		gActiveCAD.SetLayer(-1, iLayerNum)
		gActiveCAD.SetColor(-1, LayerColor)
		' NeckOpeningWidth from GetExtensions is read only by the Bateau_Boat branch below.
		Call GetExtensions(NeckOpeningWidth, ShoulderDip)
		
		' CfWaistPt starts FacingWidth straight below the centre-front neck point and marks where
		' the default branch's inner edge meets centre front.
		GetCfNeckPoint(CfNeckPoint)
		CfWaistPt.X = CfNeckPoint.X
		CfWaistPt.Y = CfNeckPoint.Y - modStructures.udtSetting.FacingWidth
		
		If modStructures.udtStyle.WaistFit = 2 Then
			FSideWaist.X = gdpFArmDepth.X
		Else
			FSideWaist.X = gdpFSideWaist.X
		End If
		FSideWaist.Y = 0
		Locate(FArmDepth, FSideWaist, modStructures.udtSetting.FacingWidth, FSideWaist)
		NeckPt.X = gdpFNeckPt.X
		NeckPt.Y = gdpFNeckPt.Y
		ShoulderPt.X = gdpFShldPt.X
		ShoulderPt.Y = gdpFShldPt.Y
		
		' ShoulderPt is reset to gdFShLth from gdpFNeckPt along the neck-to-shoulder line. Unlike
		' the non-Combo fronts, NeckPt is not shortened here and no shoulder line is drawn.
		Locate(gdpFNeckPt, gdpFShldPt, gdFShLth, ShoulderPt)
		
		CalcFrontArmhole(FArmDepth, UarmMid, ArmscyeTop, LArmMid, ArmscyeBottom)
		
		' The UnderArmBust neckline skips the upper armhole arc. The lower arc, the notch and the
		' side edge are drawn for every neckline.
		Select Case modStructures.udtStyle.FNeckline
			Case modEnumerations.enumStyleNeckline.UnderArmBust
			Case Else
				AddArcBP(ShoulderPt, UarmMid, ArmscyeTop)
		End Select
		
		AddArcBP(ArmscyeTop, LArmMid, FArmDepth)
		
		FilledRectangleMarking(ArmscyeTop)
		AddLineBP(FArmDepth, FSideWaist)
		
		' Set starting point
		Select Case modStructures.udtStyle.FNeckline
			' For these codes the centre-front reference becomes gdpCfWaistPt, so the heights
			' below are measured from it. CfWaistPt was already derived from the neck point, and
			' each of these codes also appears in one of the numbered straight-line cases below.
			Case 41, 42, 43, 46, 47, 48, 52, 55
				CfNeckPoint.X = gdpCfWaistPt.X
				CfNeckPoint.Y = gdpCfWaistPt.Y
		End Select
		
		
		' Drawing the neckline
		Select Case modStructures.udtStyle.FNeckline
			' Halter, HeartNeckline/VNeckHalter, Bateau_Boat and VW_NECKLINE share one lower inner
			' curve: from FSideWaist through P0, 0.25 lower, to P3, which is FacingWidth in +X
			' from ArmscyeTop. They differ only in where the straight line from P3 ends.
			Case modEnumerations.enumStyleNeckline.Halter
				P0.X = ArmscyeTop.X + modStructures.udtSetting.FacingWidth
				P0.Y = ArmscyeTop.Y - 0.25
				P3.X = ArmscyeTop.X + modStructures.udtSetting.FacingWidth
				P3.Y = ArmscyeTop.Y
				AddArcBP(FSideWaist, P0, P3)
				' Halter ends FacingWidth in -X of the centre-front reference at its height.
				' HeartNeckline and VNeckHalter end at X = -FacingWidth, FacingWidth below it.
				dpP0.X = CfNeckPoint.X - modStructures.udtSetting.FacingWidth
				dpP0.Y = CfNeckPoint.Y
				AddLineBP(P3, dpP0)
				
			Case modEnumerations.enumStyleNeckline.HeartNeckline, modEnumerations.enumStyleNeckline.VNeckHalter
				P0.X = ArmscyeTop.X + modStructures.udtSetting.FacingWidth
				P0.Y = ArmscyeTop.Y - 0.25
				P3.X = ArmscyeTop.X + modStructures.udtSetting.FacingWidth
				P3.Y = ArmscyeTop.Y
				AddArcBP(FSideWaist, P0, P3)
				dpP0.X = -modStructures.udtSetting.FacingWidth
				dpP0.Y = CfNeckPoint.Y - modStructures.udtSetting.FacingWidth
				AddLineBP(P3, dpP0)
				
			' Code 51 draws one line from FSideWaist to X = -2 × FacingWidth, Y = CfNeckPoint.Y -
			' FacingWidth - 2 + FNeckHeight. FacingWidth 2, FNeckHeight 1 and a neck Y of 14 give
			' (-4, 11).
			Case 51
				CfWaistPt.X = -(modStructures.udtSetting.FacingWidth * 2)
				CfWaistPt.Y = CfNeckPoint.Y - modStructures.udtSetting.FacingWidth - 2 + modStructures.udtSetting.FNeckHeight
				AddLineBP(FSideWaist, CfWaistPt)
				
			' These codes draw one line from FSideWaist to a point FacingWidth below the
			' centre-front reference: at ShoulderPt.X for the first list and at X 0 for the
			' second. Select Case takes the first matching Case, so a code also matched by an
			' earlier enum Case takes that branch.
			Case 41, 43, 46, 47, 48, 52, 54
				dpP0.X = ShoulderPt.X
				dpP0.Y = CfNeckPoint.Y - modStructures.udtSetting.FacingWidth
				AddLineBP(FSideWaist, dpP0)
				
			Case 2, 3, 5, 6, 9, 10, 15, 16, 17, 18, 19, 26, 27, 28, 38, 40, 42, 44, 45, 49, 50, 53, 55, 58
				dpP0.X = 0
				dpP0.Y = CfNeckPoint.Y - modStructures.udtSetting.FacingWidth
				AddLineBP(FSideWaist, dpP0)
				
			Case modEnumerations.enumStyleNeckline.Bateau_Boat
				P0.X = ArmscyeTop.X + modStructures.udtSetting.FacingWidth
				P0.Y = ArmscyeTop.Y - 0.25
				P3.X = ArmscyeTop.X + modStructures.udtSetting.FacingWidth
				P3.Y = ArmscyeTop.Y
				AddArcBP(FSideWaist, P0, P3)
				' Bateau_Boat ends its line at (NeckOpeningWidth - 3, 0), and VW_NECKLINE ends at
				' the origin.
				dpP0.X = NeckOpeningWidth - 3
				dpP0.Y = 0
				AddLineBP(P3, dpP0)
				
			Case modEnumerations.enumStyleNeckline.VW_NECKLINE
				P0.X = ArmscyeTop.X + modStructures.udtSetting.FacingWidth
				P0.Y = ArmscyeTop.Y - 0.25
				P3.X = ArmscyeTop.X + modStructures.udtSetting.FacingWidth
				P3.Y = ArmscyeTop.Y
				AddArcBP(FSideWaist, P0, P3)
				dpP0.X = 0
				dpP0.Y = 0
				AddLineBP(P3, dpP0)
				
			' FacingPocket ends at X = -FacingWidth, (FNeckDepth / 2 - 1) below the centre-front
			' reference; an FNeckDepth of 6 puts it 2 below.
			Case modEnumerations.enumStyleNeckline.FacingPocket
				'The width needs to be reversed back to the original so it doesn't cause a conflict error
				Dim PocketLengthCalc As Double = modStructures.udtSetting.FNeckDepth / 2
				dpP1.X = -modStructures.udtSetting.FacingWidth
				dpP1.Y = CfNeckPoint.Y - (PocketLengthCalc - 1)
				AddLineBP(FSideWaist, dpP1)
				
			' Default: P3 is FacingWidth in +X of ArmscyeTop at CfWaistPt's height, and P0, 0.25
			' below, bends the curve from FSideWaist. The final line runs from CfWaistPt to (P3.X,
			' CfWaistPt.Y). For back zipper or back buttons, CfWaistPt.X first moves FacingWidth
			' further in -X.
			Case Else
				P3.X = ArmscyeTop.X + modStructures.udtSetting.FacingWidth
				P3.Y = CfWaistPt.Y
				P0.X = P3.X
				P0.Y = P3.Y - 0.25
				AddArcBP(FSideWaist, P0, P3)
				Select Case modStructures.udtStyle.UClosure
					Case modEnumerations.enumStyleClosure.BackZipper, modEnumerations.enumStyleClosure.BackButtons
						CfWaistPt.X = CfNeckPoint.X - modStructures.udtSetting.FacingWidth
						dpP0.X = P3.X
						dpP0.Y = CfWaistPt.Y
						AddLineBP(P3, dpP0)
						AddLineBP(CfWaistPt, dpP0)
						
					Case Else
						dpP0.X = P3.X
						dpP0.Y = CfWaistPt.Y
						AddLineBP(P3, dpP0)
						AddLineBP(CfWaistPt, dpP0)
				End Select
		End Select
		
	End Sub
	
	''' <summary>
	''' Combo front for the upper-dart styles. It computes the dart geometry as
	''' SheathUpperDartsArmholeFacingFront does, then passes each shoulder and armhole point to
	''' LinePt with its own distance from FUDartPoint and the negated SideDartAngle. The outline is
	''' drawn from those re-projected points. Neckline branches match ComboSheathArmholeFacingFront
	''' except the two straight-line lists.
	''' </summary>
	Friend Sub ComboSheathUpperDartsArmholeFacingFront(ByVal iLayerNum As Integer, ByVal LayerColor As System.Drawing.Color)
		Dim NeckOpeningWidth As Double
		Dim ShoulderDip As Double
		Dim CfNeckPoint As modStructures.Point2d
		Dim CfWaistPt As modStructures.Point2d
		gActiveCAD.SetLayer(-1, iLayerNum)
		gActiveCAD.SetColor(-1, LayerColor)
		BustCupAdjustment(BustAdj)
		GetFrontDartPoint(FUDartPoint, FLDartPoint)
		CalcSheathSideBustDart(SideTop, SideBottom, FSideWaist, FArmDepth, SideDartCenter, SideDartPt)
		CalcEmpireFrontDarts(SideBottom, FUDartPoint, 0, FWaist, FHip, FSideWaist)
		SideDartAngle = CalcAngle(FUDartPoint, SideTop, SideBottom)
		FArmDepth.Y = FArmDepth.Y + (BustAdj * 2)
		
		'Set Right side points
		Call GetExtensions(NeckOpeningWidth, 0)
		
		GetCfNeckPoint(CfNeckPoint)
		CfWaistPt.X = CfNeckPoint.X
		CfWaistPt.Y = CfNeckPoint.Y - modStructures.udtSetting.FacingWidth
		
		' CalcFrontShoulderPt and CalcFrontArmhole build the shoulder and armhole points;
		' CalcUpperFrontDarts then adjusts them for FDarts 4, 6 and 7.
		CalcFrontShoulderPt(NeckPt, ShoulderPt)
		CalcFrontArmhole(FArmDepth, UarmMid, ArmscyeTop, LArmMid, ArmscyeTop)
		
		Select Case modStructures.udtStyle.FDarts
			Case 4, 6, 7
				CalcUpperFrontDarts(NeckPt, ShoulderPt, FUDartPoint, UarmMid, LArmMid, FArmDepth, SideDartAngle, ShoulderRight, ShoulderLeft, ArmscyeTop, ArmscyeBottom)
		End Select
		
		' The sign is flipped so the LinePt calls below turn points the opposite way to the
		' measured dart angle. ShoulderDip is reused as a scratch length for each call.
		SideDartAngle = -SideDartAngle
		Select Case modStructures.udtStyle.FDarts
			Case 4
				
				' The dart sits ShoulderDartPos past the middle of the shoulder, as in CalcUpperFrontDarts.
				ShoulderDip = (LINELENGTH(NeckPt, ShoulderPt) / 2) + modStructures.udtSetting.ShoulderDartPos 'Fraction of the shoulder
				Locate(NeckPt, ShoulderPt, ShoulderDip, ShoulderRight) 'Shoulder point on set shoulder length at dip of dart
				' UarmMid and ShoulderPt are each turned in place about FUDartPoint. The turned
				' ShoulderRight is stored in ShoulderLeft, leaving ShoulderRight as measured.
				ShoulderDip = LINELENGTH(FUDartPoint, UarmMid)
				LinePt(FUDartPoint, UarmMid, ShoulderDip, SideDartAngle, UarmMid)
				ShoulderDip = LINELENGTH(FUDartPoint, ShoulderPt)
				LinePt(FUDartPoint, ShoulderPt, ShoulderDip, SideDartAngle, ShoulderPt)
				ShoulderDip = LINELENGTH(FUDartPoint, ShoulderRight)
				LinePt(FUDartPoint, ShoulderRight, ShoulderDip, SideDartAngle, ShoulderLeft) 'Dart point extended, gets Right dart width
			' For these codes only UarmMid is turned; ShoulderPt is replaced by gdpFacingFShldPt,
			' which is not turned.
			Case 6, 7, 12
				
				ShoulderDip = LINELENGTH(FUDartPoint, UarmMid)
				LinePt(FUDartPoint, UarmMid, ShoulderDip, SideDartAngle, UarmMid)
				ShoulderPt.X = gdpFacingFShldPt.X
				ShoulderPt.Y = gdpFacingFShldPt.Y
		End Select
		' ArmscyeTop, LArmMid and FArmDepth are turned for every FDarts value. The turned
		' ArmscyeTop is written to ArmscyeBottom first and copied back, while LArmMid and
		' FArmDepth are turned in place.
		ShoulderDip = LINELENGTH(FUDartPoint, ArmscyeTop)
		LinePt(FUDartPoint, ArmscyeTop, ShoulderDip, SideDartAngle, ArmscyeBottom)
		ShoulderDip = LINELENGTH(FUDartPoint, LArmMid)
		LinePt(FUDartPoint, LArmMid, ShoulderDip, SideDartAngle, LArmMid)
		ShoulderDip = LINELENGTH(FUDartPoint, FArmDepth)
		LinePt(FUDartPoint, FArmDepth, ShoulderDip, SideDartAngle, FArmDepth)
		ArmscyeTop.X = ArmscyeBottom.X
		ArmscyeTop.Y = ArmscyeBottom.Y
		
		' The shoulder and side edges are shortened after the rotation, so both start from the
		' turned points.
		If gdFShLth < modStructures.udtSetting.FacingWidth Then
			Locate(ShoulderPt, NeckPt, gdFShLth, NeckPt)
		Else
			Locate(ShoulderPt, NeckPt, modStructures.udtSetting.FacingWidth, NeckPt)
		End If
		
		Locate(FArmDepth, FSideWaist, modStructures.udtSetting.FacingWidth, FSideWaist)
		Select Case modStructures.udtStyle.FNeckline
			Case modEnumerations.enumStyleNeckline.UnderArmBust
			Case Else
				AddArcBP(ShoulderPt, UarmMid, ArmscyeTop)
		End Select
		AddArcBP(ArmscyeTop, LArmMid, FArmDepth)
		FilledRectangleMarking(ArmscyeTop)
		AddLineBP(FArmDepth, FSideWaist)
		
		' Set starting point
		Select Case modStructures.udtStyle.FNeckline
			Case 41, 42, 43, 46, 47, 48, 52, 55
				CfNeckPoint.X = gdpCfWaistPt.X
				CfNeckPoint.Y = gdpCfWaistPt.Y
				
		End Select
		
		
		' Drawing the neckline.
		Select Case modStructures.udtStyle.FNeckline
			Case modEnumerations.enumStyleNeckline.Halter
				P0.X = ArmscyeTop.X + modStructures.udtSetting.FacingWidth
				P0.Y = ArmscyeTop.Y - 0.25
				P3.X = ArmscyeTop.X + modStructures.udtSetting.FacingWidth
				P3.Y = ArmscyeTop.Y
				AddArcBP(FSideWaist, P0, P3)
				dpP0.X = CfNeckPoint.X - modStructures.udtSetting.FacingWidth
				dpP0.Y = CfNeckPoint.Y
				AddLineBP(P3, dpP0)
			Case modEnumerations.enumStyleNeckline.HeartNeckline, modEnumerations.enumStyleNeckline.VNeckHalter
				P0.X = ArmscyeTop.X + modStructures.udtSetting.FacingWidth
				P0.Y = ArmscyeTop.Y - 0.25
				P3.X = ArmscyeTop.X + modStructures.udtSetting.FacingWidth
				P3.Y = ArmscyeTop.Y
				AddArcBP(FSideWaist, P0, P3)
				dpP0.X = -modStructures.udtSetting.FacingWidth
				dpP0.Y = CfNeckPoint.Y - modStructures.udtSetting.FacingWidth
				AddLineBP(P3, dpP0)
				
			Case 51
				CfWaistPt.X = -(modStructures.udtSetting.FacingWidth * 2)
				CfWaistPt.Y = CfNeckPoint.Y - modStructures.udtSetting.FacingWidth - 2 + modStructures.udtSetting.FNeckHeight
				AddLineBP(FSideWaist, CfWaistPt)
				
			' Unlike ComboSheathArmholeFacingFront, both straight-line lists end at X =
			' -FacingWidth, FacingWidth below the centre-front reference.
			Case 41, 43, 46, 47, 48, 52, 54
				dpP0.X = -modStructures.udtSetting.FacingWidth
				dpP0.Y = CfNeckPoint.Y - modStructures.udtSetting.FacingWidth
				AddLineBP(FSideWaist, dpP0)
				
			Case 2, 3, 5, 6, 9, 10, 15, 16, 17, 18, 19, 26, 27, 28, 38, 40, 42, 44, 45, 49, 50, 53, 55, 58
				dpP0.X = -modStructures.udtSetting.FacingWidth
				dpP0.Y = CfNeckPoint.Y - modStructures.udtSetting.FacingWidth
				AddLineBP(FSideWaist, dpP0)
				
			Case modEnumerations.enumStyleNeckline.Bateau_Boat
				P0.X = ArmscyeTop.X + modStructures.udtSetting.FacingWidth
				P0.Y = ArmscyeTop.Y - 0.25
				P3.X = ArmscyeTop.X + modStructures.udtSetting.FacingWidth
				P3.Y = ArmscyeTop.Y
				AddArcBP(FSideWaist, P0, P3)
				dpP0.X = NeckOpeningWidth - 3
				dpP0.Y = 0
				AddLineBP(P3, dpP0)
				
			Case modEnumerations.enumStyleNeckline.VW_NECKLINE
				P0.X = ArmscyeTop.X + modStructures.udtSetting.FacingWidth
				P0.Y = ArmscyeTop.Y - 0.25
				P3.X = ArmscyeTop.X + modStructures.udtSetting.FacingWidth
				P3.Y = ArmscyeTop.Y
				AddArcBP(FSideWaist, P0, P3)
				dpP0.X = 0
				dpP0.Y = 0
				AddLineBP(P3, dpP0)
				
			Case modEnumerations.enumStyleNeckline.FacingPocket
				'The width needs to be reversed back to the original so it doesn't cause a conflict error
				Dim PocketLengthCalc As Double = modStructures.udtSetting.FNeckDepth / 2
				dpP1.X = -modStructures.udtSetting.FacingWidth
				dpP1.Y = CfNeckPoint.Y - (PocketLengthCalc - 1)
				AddLineBP(FSideWaist, dpP1)
				
			Case Else
				P3.X = ArmscyeTop.X + modStructures.udtSetting.FacingWidth
				P3.Y = CfWaistPt.Y
				P0.X = P3.X
				P0.Y = P3.Y - 0.25
				AddArcBP(FSideWaist, P0, P3)
				Select Case modStructures.udtStyle.UClosure
					Case modEnumerations.enumStyleClosure.BackZipper, modEnumerations.enumStyleClosure.BackButtons
						CfWaistPt.X = CfNeckPoint.X - modStructures.udtSetting.FacingWidth
						dpP0.X = P3.X
						dpP0.Y = CfWaistPt.Y
						AddLineBP(P3, dpP0)
						AddLineBP(CfWaistPt, dpP0)
						
					Case Else
						dpP0.X = P3.X
						dpP0.Y = CfWaistPt.Y
						AddLineBP(P3, dpP0)
						AddLineBP(CfWaistPt, dpP0)
				End Select
		End Select
	End Sub
	
	''' <summary>
	''' Combo back facing on the caller's layer. It loads the body widths, builds the armhole as the
	''' sheath backs do and levels the inner edge's top with a corner FacingWidth below the
	''' centre-back neck point. BNeckline decides whether the upper arc and the inner line from P2
	''' are drawn, and how the lower inner curve runs.
	''' </summary>
	Friend Sub ComboSheathArmholeFacingBack(ByVal iLayerNum As Integer, ByVal LayerColor As System.Drawing.Color)
		Dim CbNeckPt As modStructures.Point2d
		Dim CbFacingCorner As modStructures.Point2d
		
		gActiveCAD.SetLayer(-1, iLayerNum)
		gActiveCAD.SetColor(-1, LayerColor)
		
		GetCbNeckPoint(CbNeckPt)
		GetChest(FChest, BChest)
		GetWaist(FWaist, BWaist)
		GetHip(FHip, BHip)
		
		BArmDepth.X = gdpBArmDepth.X
		BArmDepth.Y = gdpBArmDepth.Y
		
		ShoulderPt.X = gdpBShldPt.X
		ShoulderPt.Y = gdpBShldPt.Y
		NeckPt.X = gdpBNeckPt.X
		NeckPt.Y = gdpBNeckPt.Y
		
		' FNeckline 22 and 23 keep the full gdpBShldPt. Every other code places ShoulderPt
		' gdFShLth from the back neck point along the shoulder.
		Select Case modStructures.udtStyle.FNeckline
			Case 22, 23
			Case Else
				Locate(gdpBNeckPt, gdpBShldPt, gdFShLth, ShoulderPt)
		End Select
		
		UarmMid.X = ShoulderPt.X - 0.125
		UarmMid.Y = ShoulderPt.Y - 0.75
		ArmscyeTop.X = UarmMid.X - 0.25 + modStructures.udtSetting.BChestWidth
		ArmscyeTop.Y = ShoulderPt.Y - ((ShoulderPt.Y - BArmDepth.Y) / 2) + modStructures.udtSetting.BChestLevel
		
		LArmMid.X = ArmscyeTop.X
		LArmMid.Y = ArmscyeTop.Y - 0.25
		
		CbFacingCorner.X = CbNeckPt.X
		CbFacingCorner.Y = CbNeckPt.Y - modStructures.udtSetting.FacingWidth
		
		AddArcBP(ArmscyeTop, LArmMid, BArmDepth)
		
		' P2 is found as in SheathArmholeFacingBack, then its Y is forced to CbFacingCorner.Y.
		' Only its X comes from the offset direction, and the inner top edge runs level with the
		' centre-back facing corner.
		LinePt(UarmMid, ShoulderPt, 0.25, gdRAngle, P2)
		Locate(UarmMid, P2, modStructures.udtSetting.FacingWidth, P2)
		
		P2.Y = CbFacingCorner.Y
		
		FilledCircleMarking(ArmscyeTop)
		
		' WaistFit 2 puts the side waist below arm depth. Otherwise X = -(gdBodyWidth - (BHip -
		' 0.75)) at Y 0; gdBodyWidth 10 and BHip 9 give -(10 - 8.25) = -1.75. Either point is then
		' shortened to FacingWidth from arm depth.
		If modStructures.udtStyle.WaistFit = 2 Then
			BSideWaist.X = BArmDepth.X
			BSideWaist.Y = 0
		Else
			BSideWaist.X = -(gdBodyWidth - (BHip - 0.75))
			BSideWaist.Y = 0
		End If
		
		Locate(BArmDepth, BSideWaist, modStructures.udtSetting.FacingWidth, BSideWaist)
		AddLineBP(BArmDepth, BSideWaist)
		
		' Drawing the neckline.
		Select Case modStructures.udtStyle.BNeckline
			' BNeckline 16 draws a line from ArmscyeTop to gdpBArmscyeInt in place of the upper
			' arc. The listed codes draw the arc only, and all other codes also draw the line from
			' P2 to the point FacingWidth in -X of ArmscyeTop.
			Case 16
				AddLineBP(ArmscyeTop, gdpBArmscyeInt)
			Case 2, 3, 5, 6, 31, 33, 34, 41, 42
				AddArcBP(ShoulderPt, UarmMid, ArmscyeTop)
			Case Else
				AddArcBP(ShoulderPt, UarmMid, ArmscyeTop)
				dpP1.X = ArmscyeTop.X - modStructures.udtSetting.FacingWidth
				dpP1.Y = ArmscyeTop.Y
				AddLineBP(P2, dpP1)
		End Select
		
		' Drawing the neckline.
		Select Case modStructures.udtStyle.BNeckline
			' Lower inner curve. Code 16 bends through a point 0.25 below P2; the listed codes
			' bend through a point 0.25 in -X of BSideWaist; the rest start FacingWidth in -X of
			' ArmscyeTop. Every branch then joins CbFacingCorner to P2, first moving the corner
			' FacingWidth in +X for front zipper or front buttons.
			Case 16
				dpP1.X = P2.X
				dpP1.Y = P2.Y - 0.25
				AddArcBP(P2, dpP1, BSideWaist)
				Select Case modStructures.udtStyle.BClosure
					Case modEnumerations.enumStyleClosure.FrontZipper, modEnumerations.enumStyleClosure.FrontButtons
						CbFacingCorner.X = CbNeckPt.X + modStructures.udtSetting.FacingWidth
						AddLineBP(CbFacingCorner, P2)
					Case Else
						AddLineBP(CbFacingCorner, P2)
				End Select
				
			Case 2, 3, 5, 6, 31, 33, 34, 41, 42
				dpP1.X = BSideWaist.X - 0.25
				dpP1.Y = BSideWaist.Y
				AddArcBP(P2, dpP1, BSideWaist)
				Select Case modStructures.udtStyle.BClosure
					Case modEnumerations.enumStyleClosure.FrontZipper, modEnumerations.enumStyleClosure.FrontButtons
						CbFacingCorner.X = CbNeckPt.X + modStructures.udtSetting.FacingWidth
						AddLineBP(CbFacingCorner, P2)
					Case Else
						AddLineBP(CbFacingCorner, P2)
				End Select
			Case Else 'Turn the corner to the BSideWaist for the other styles.
				dpP0.X = ArmscyeTop.X - modStructures.udtSetting.FacingWidth
				dpP0.Y = ArmscyeTop.Y
				dpP1.X = ArmscyeTop.X - modStructures.udtSetting.FacingWidth
				dpP1.Y = ArmscyeTop.Y - 0.25
				AddArcBP(dpP0, dpP1, BSideWaist)
				Select Case modStructures.udtStyle.BClosure
					Case modEnumerations.enumStyleClosure.FrontZipper, modEnumerations.enumStyleClosure.FrontButtons
						CbFacingCorner.X = CbNeckPt.X + modStructures.udtSetting.FacingWidth
						AddLineBP(CbFacingCorner, P2)
					Case Else
						AddLineBP(CbFacingCorner, P2)
				End Select
		End Select
		
	End Sub
	
	''' <summary>
	''' Combo back for the asymmetric styles, built from the gdpLB* points. The inner top edge runs
	''' from CbFacingCorner level across to P2, FacingWidth in -X of UarmMid. Unlike the other Combo
	''' routines it adds a grainline, seams, label and separation, using layer 120 and colUSleeve
	''' whatever iLayerNum and LayerColor are.
	''' </summary>
	Friend Sub ComboSheathArmholeFacingBackBothSides(ByVal iLayerNum As Integer, ByVal LayerColor As System.Drawing.Color)
		gActiveCAD.SetLayer(-1, iLayerNum)
		gActiveCAD.SetColor(-1, LayerColor)
		
		Dim CbNeckPt, CbFacingCorner As modStructures.Point2d
		GetCbNeckPoint(CbNeckPt)
		CbFacingCorner.X = CbNeckPt.X
		CbFacingCorner.Y = CbNeckPt.Y - modStructures.udtSetting.FacingWidth
		
		BArmDepth.X = gdpLBArmDepth.X
		BArmDepth.Y = gdpLBArmDepth.Y
		BSideWaist.X = gdpLBSideWaist.X
		BSideWaist.Y = gdpLBSideWaist.Y
		ShoulderPt.X = gdpLBShoulderPt.X
		ShoulderPt.Y = gdpLBShoulderPt.Y
		NeckPt.X = gdpLBNeckPt.X
		NeckPt.Y = gdpLBNeckPt.Y
		
		AddLineBP(NeckPt, ShoulderPt)
		
		UarmMid.X = ShoulderPt.X - 0.125
		UarmMid.Y = ShoulderPt.Y - 0.75
		ArmscyeTop.X = UarmMid.X - 0.25 + modStructures.udtSetting.BChestWidth
		ArmscyeTop.Y = ShoulderPt.Y - ((ShoulderPt.Y - BArmDepth.Y) / 2) + modStructures.udtSetting.BChestLevel
		
		LArmMid.X = ArmscyeTop.X
		LArmMid.Y = ArmscyeTop.Y - 0.25
		
		AddArcBP(ShoulderPt, UarmMid, ArmscyeTop)
		
		P2.X = UarmMid.X - modStructures.udtSetting.FacingWidth
		P2.Y = CbFacingCorner.Y
		AddLineBP(CbFacingCorner, P2)
		dpP1.X = ArmscyeTop.X - modStructures.udtSetting.FacingWidth
		dpP1.Y = ArmscyeTop.Y
		AddLineBP(P2, dpP1)
		AddArcBP(ArmscyeTop, LArmMid, BArmDepth)
		FilledCircleMarking(ArmscyeTop)
		
		Locate(BArmDepth, BSideWaist, modStructures.udtSetting.FacingWidth, BSideWaist)
		AddLineBP(BArmDepth, BSideWaist)
		
		dpP0.X = ArmscyeTop.X - modStructures.udtSetting.FacingWidth
		dpP0.Y = ArmscyeTop.Y
		dpP1.X = ArmscyeTop.X - modStructures.udtSetting.FacingWidth
		dpP1.Y = ArmscyeTop.Y - 0.25
		AddArcBP(dpP0, dpP1, BSideWaist)
		
		dpP0.X = ArmscyeTop.X - 1
		dpP0.Y = ArmscyeTop.Y + 1
		dpP1.X = ArmscyeTop.X - 1
		dpP1.Y = ArmscyeTop.Y - 2
		DrawGrainline(dpP0, dpP1)
		If modStructures.udtSetting.SeamAll > 0 Then AddSeams(120, colUSleeve, True)
		
		dpP0.X = UarmMid.X - (modStructures.udtSetting.FacingWidth - 0.25)
		dpP0.Y = ShoulderPt.Y - 1
		gsPieceName = "Armhole Facing Back"
		DrawText(dpP0, 120)
		
		dpP0.X = -4
		dpP0.Y = 0
		SeparatePieces(120, dpP0)
		
	End Sub
	
	''' <summary>
	''' Combo halter front. ShoulderPt is shortened to gdFShLth from NeckPt and no shoulder line is
	''' drawn. The inner edge is straight: from CfWaistPt across to P2, FacingWidth in +X of
	''' UarmMid, then down to P3 and back to FSideWaist, FacingWidth below arm depth.
	''' </summary>
	Friend Sub ComboHalterArmholeFacingFront(ByVal iLayerNum As Integer, ByVal LayerColor As System.Drawing.Color)
		gActiveCAD.SetLayer(-1, iLayerNum)
		gActiveCAD.SetColor(-1, LayerColor)
		
		Dim CfNeckPoint, CfWaistPt As modStructures.Point2d
		GetCfNeckPoint(CfNeckPoint)
		CfWaistPt.X = CfNeckPoint.X
		CfWaistPt.Y = CfNeckPoint.Y - modStructures.udtSetting.FacingWidth
		
		If gdpFArmDepth.X > 0 Then gdpFArmDepth.X = -gdpFArmDepth.X
		FArmDepth.X = gdpFArmDepth.X
		FArmDepth.Y = gdpFArmDepth.Y
		FSideWaist.X = gdpFArmDepth.X
		FSideWaist.Y = FArmDepth.Y - modStructures.udtSetting.FacingWidth
		NeckPt.X = gdpFNeckPt.X
		NeckPt.Y = gdpFNeckPt.Y
		ShoulderPt.X = gdpFShldPt.X
		ShoulderPt.Y = gdpFShldPt.Y
		
		Locate(NeckPt, ShoulderPt, gdFShLth, ShoulderPt)
		
		UarmMid.X = ShoulderPt.X
		UarmMid.Y = ShoulderPt.Y - 0.75
		
		AddArcBP(ShoulderPt, UarmMid, FArmDepth)
		
		P2.X = UarmMid.X + modStructures.udtSetting.FacingWidth
		P2.Y = CfWaistPt.Y
		P3.X = FArmDepth.X + modStructures.udtSetting.FacingWidth
		P3.Y = FSideWaist.Y
		
		AddLineBP(P2, P3)
		AddLineBP(CfWaistPt, P2)
		AddLineBP(FArmDepth, FSideWaist)
		AddLineBP(FSideWaist, P3)
		
	End Sub
	
	''' <summary>
	''' Combo halter back, mirrored from the front. It keeps the full back shoulder point, shortens
	''' NeckPt by the smaller of gdFShLth and FacingWidth, and draws the shoulder line.
	''' </summary>
	Friend Sub ComboHalterArmholeFacingBack(ByVal iLayerNum As Integer, ByVal LayerColor As System.Drawing.Color)
		gActiveCAD.SetLayer(-1, iLayerNum)
		gActiveCAD.SetColor(-1, LayerColor)
		
		Dim CbNeckPt, CbFacingCorner As modStructures.Point2d
		GetCbNeckPoint(CbNeckPt)
		CbFacingCorner.X = CbNeckPt.X
		CbFacingCorner.Y = CbNeckPt.Y - modStructures.udtSetting.FacingWidth
		
		BArmDepth.X = gdpBArmDepth.X
		BArmDepth.Y = gdpBArmDepth.Y
		
		BSideWaist.X = BArmDepth.X
		BSideWaist.Y = BArmDepth.Y - modStructures.udtSetting.FacingWidth
		
		ShoulderPt.X = gdpBShldPt.X
		ShoulderPt.Y = gdpBShldPt.Y
		NeckPt.X = gdpBNeckPt.X
		NeckPt.Y = gdpBNeckPt.Y
		
		UarmMid.X = ShoulderPt.X
		UarmMid.Y = ShoulderPt.Y - 0.75
		
		AddArcBP(ShoulderPt, UarmMid, BArmDepth)
		
		P2.X = UarmMid.X - modStructures.udtSetting.FacingWidth
		P2.Y = CbFacingCorner.Y
		P3.X = BArmDepth.X - modStructures.udtSetting.FacingWidth
		P3.Y = BSideWaist.Y
		
		If gdFShLth < modStructures.udtSetting.FacingWidth Then
			Locate(ShoulderPt, NeckPt, gdFShLth, NeckPt)
		Else
			Locate(ShoulderPt, NeckPt, modStructures.udtSetting.FacingWidth, NeckPt)
		End If
		
		AddLineBP(NeckPt, ShoulderPt)
		
		AddLineBP(P2, P3)
		AddLineBP(CbFacingCorner, P2)
		AddLineBP(BArmDepth, BSideWaist)
		AddLineBP(BSideWaist, P3)
		
	End Sub
	
	''' <summary>
	''' Combo halter back for the asymmetric styles. The left-back side seam is shortened to
	''' FacingWidth, and the shoulder line runs from the unshortened NeckPt.
	''' </summary>
	Friend Sub ComboSheathHalterArmholeFacingBackBothSides(ByVal iLayerNum As Integer, ByVal LayerColor As System.Drawing.Color)
		gActiveCAD.SetLayer(-1, iLayerNum)
		gActiveCAD.SetColor(-1, LayerColor)
		Dim CbNeckPt, CbFacingCorner As modStructures.Point2d
		
		GetCbNeckPoint(CbNeckPt)
		CbFacingCorner.X = CbNeckPt.X
		CbFacingCorner.Y = CbNeckPt.Y - modStructures.udtSetting.FacingWidth
		
		BArmDepth.X = gdpLBArmDepth.X
		BArmDepth.Y = gdpLBArmDepth.Y
		BSideWaist.X = gdpLBSideWaist.X
		BSideWaist.Y = gdpLBSideWaist.Y
		Locate(BArmDepth, BSideWaist, modStructures.udtSetting.FacingWidth, BSideWaist)
		ShoulderPt.X = gdpLBShoulderPt.X
		ShoulderPt.Y = gdpLBShoulderPt.Y
		NeckPt.X = gdpLBNeckPt.X
		NeckPt.Y = gdpLBNeckPt.Y
		
		UarmMid.X = ShoulderPt.X
		UarmMid.Y = ShoulderPt.Y - 0.75
		P2.X = UarmMid.X - modStructures.udtSetting.FacingWidth
		P2.Y = CbFacingCorner.Y
		P3.X = BArmDepth.X - modStructures.udtSetting.FacingWidth
		P3.Y = BSideWaist.Y
		
		AddLineBP(NeckPt, ShoulderPt)
		AddArcBP(ShoulderPt, UarmMid, BArmDepth)
		AddLineBP(P2, P3)
		AddLineBP(CbFacingCorner, P2)
		AddLineBP(BArmDepth, BSideWaist)
		AddLineBP(BSideWaist, P3)
	End Sub
	
	''' <summary>
	''' Combo square front. Its outer edge matches SheathSquareArmholeFacingFront after the shoulder
	''' is set to gdFShLth, but the inner edge is straight: from CfFacingCorner across to P2, down
	''' to P3, then to FSideWaist.
	''' </summary>
	Friend Sub ComboSheathSquareArmholeFacingFront(ByVal iLayerNum As Integer, ByVal LayerColor As System.Drawing.Color)
		gActiveCAD.SetLayer(-1, iLayerNum)
		gActiveCAD.SetColor(-1, LayerColor)
		
		Dim CfNeckPoint, CfFacingCorner As modStructures.Point2d
		GetCfNeckPoint(CfNeckPoint)
		
		CfFacingCorner.X = CfNeckPoint.X
		CfFacingCorner.Y = CfNeckPoint.Y - modStructures.udtSetting.FacingWidth
		
		If gdpFArmDepth.X > 0 Then gdpFArmDepth.X = -gdpFArmDepth.X
		FArmDepth.X = gdpFArmDepth.X
		FArmDepth.Y = gdpFArmDepth.Y
		FSideWaist.X = gdpFArmDepth.X
		FSideWaist.Y = FArmDepth.Y - modStructures.udtSetting.FacingWidth
		NeckPt.X = gdpFNeckPt.X
		NeckPt.Y = gdpFNeckPt.Y
		ShoulderPt.X = gdpFShldPt.X
		ShoulderPt.Y = gdpFShldPt.Y
		
		Locate(NeckPt, ShoulderPt, gdFShLth, ShoulderPt)
		
		UarmMid.X = ShoulderPt.X
		UarmMid.Y = ShoulderPt.Y - 0.75
		LArmMid.X = ShoulderPt.X - 1
		LArmMid.Y = FArmDepth.Y
		If giFBodySide = 1 Then
			LArmMid.X = ShoulderPt.X + 1
			LArmMid.Y = FArmDepth.Y
		End If
		AddArcBP(ShoulderPt, UarmMid, LArmMid)
		AddLineBP(FArmDepth, LArmMid)
		
		P2.X = UarmMid.X + modStructures.udtSetting.FacingWidth
		P2.Y = CfFacingCorner.Y
		P3.X = LArmMid.X + modStructures.udtSetting.FacingWidth
		P3.Y = FSideWaist.Y
		
		AddLineBP(P2, P3)
		AddLineBP(CfFacingCorner, P2)
		AddLineBP(FArmDepth, FSideWaist)
		AddLineBP(FSideWaist, P3)
		
	End Sub
	
	''' <summary>
	''' Combo square back, mirrored from the front: LArmMid defaults to +1 from the shoulder,
	''' switches with giBBodySide, and the shoulder is shortened by the smaller of gdFShLth and
	''' FacingWidth.
	''' </summary>
	Friend Sub ComboSheathSquareArmholeFacingBack(ByVal iLayerNum As Integer, ByVal LayerColor As System.Drawing.Color)
		gActiveCAD.SetLayer(-1, iLayerNum)
		gActiveCAD.SetColor(-1, LayerColor)
		
		Dim CbNeckPoint, CbFacingCorner As modStructures.Point2d
		GetCbNeckPoint(CbNeckPoint)
		
		CbFacingCorner.X = CbNeckPoint.X
		CbFacingCorner.Y = CbNeckPoint.Y - modStructures.udtSetting.FacingWidth
		
		BArmDepth.X = gdpBArmDepth.X
		BArmDepth.Y = gdpBArmDepth.Y
		BSideWaist.X = BArmDepth.X
		BSideWaist.Y = BArmDepth.Y - modStructures.udtSetting.FacingWidth
		ShoulderPt.X = gdpBShldPt.X
		ShoulderPt.Y = gdpBShldPt.Y
		NeckPt.X = gdpBNeckPt.X
		NeckPt.Y = gdpBNeckPt.Y
		
		UarmMid.X = ShoulderPt.X
		UarmMid.Y = ShoulderPt.Y - 0.75
		LArmMid.X = ShoulderPt.X + 1
		LArmMid.Y = BArmDepth.Y
		If giBBodySide = 1 Then
			LArmMid.X = ShoulderPt.X - 1
			LArmMid.Y = BArmDepth.Y
		End If
		AddArcBP(ShoulderPt, UarmMid, LArmMid)
		AddLineBP(BArmDepth, LArmMid)
		
		P2.X = UarmMid.X - modStructures.udtSetting.FacingWidth
		P2.Y = CbFacingCorner.Y
		P3.X = LArmMid.X - modStructures.udtSetting.FacingWidth
		P3.Y = BSideWaist.Y
		
		If gdFShLth < modStructures.udtSetting.FacingWidth Then
			Locate(ShoulderPt, NeckPt, gdFShLth, NeckPt)
		Else
			Locate(ShoulderPt, NeckPt, modStructures.udtSetting.FacingWidth, NeckPt)
		End If
		
		AddLineBP(NeckPt, ShoulderPt)
		
		AddLineBP(P2, P3)
		AddLineBP(CbFacingCorner, P2)
		AddLineBP(BArmDepth, BSideWaist)
		AddLineBP(BSideWaist, P3)
		
	End Sub
	
	''' <summary>
	''' Combo square back for the asymmetric styles. BSideWaist from gdpLBSideWaist is replaced by
	''' the point FacingWidth below BArmDepth. UarmMid and LArmMid are set twice, and the second
	''' set, with its giBBodySide test, decides the final values. NeckPt is not shortened.
	''' </summary>
	Friend Sub ComboSheathSquareArmholeFacingBackBothSides(ByVal iLayerNum As Integer, ByVal LayerColor As System.Drawing.Color)
		gActiveCAD.SetLayer(-1, iLayerNum)
		gActiveCAD.SetColor(-1, LayerColor)
		
		Dim CbNeckPt, CbFacingCorner As modStructures.Point2d
		GetCbNeckPoint(CbNeckPt)
		
		CbFacingCorner.X = CbNeckPt.X
		CbFacingCorner.Y = CbNeckPt.Y - modStructures.udtSetting.FacingWidth
		
		BArmDepth.X = gdpLBArmDepth.X
		BArmDepth.Y = gdpLBArmDepth.Y
		BSideWaist.X = gdpLBSideWaist.X
		BSideWaist.Y = gdpLBSideWaist.Y
		ShoulderPt.X = gdpLBShoulderPt.X
		ShoulderPt.Y = gdpLBShoulderPt.Y
		NeckPt.X = gdpLBNeckPt.X
		NeckPt.Y = gdpLBNeckPt.Y
		
		UarmMid.X = ShoulderPt.X
		UarmMid.Y = ShoulderPt.Y - 0.75
		LArmMid.X = ShoulderPt.X + 1
		LArmMid.Y = BArmDepth.Y
		
		BSideWaist.X = BArmDepth.X
		BSideWaist.Y = BArmDepth.Y - modStructures.udtSetting.FacingWidth
		
		UarmMid.X = ShoulderPt.X
		UarmMid.Y = ShoulderPt.Y - 0.75
		LArmMid.X = ShoulderPt.X + 1
		LArmMid.Y = BArmDepth.Y
		If giBBodySide = 1 Then
			LArmMid.X = ShoulderPt.X - 1
			LArmMid.Y = BArmDepth.Y
		End If
		AddArcBP(ShoulderPt, UarmMid, LArmMid)
		AddLineBP(BArmDepth, LArmMid)
		
		P2.X = UarmMid.X - modStructures.udtSetting.FacingWidth
		P2.Y = CbFacingCorner.Y
		P3.X = LArmMid.X - modStructures.udtSetting.FacingWidth
		P3.Y = BSideWaist.Y
		
		AddLineBP(NeckPt, ShoulderPt)
		AddLineBP(P2, P3)
		AddLineBP(CbFacingCorner, P2)
		AddLineBP(BArmDepth, BSideWaist)
		AddLineBP(BSideWaist, P3)
	End Sub
	
	''' <summary>
	''' Armhole binding strip: a rectangle 1 wide and iPcLth long with one corner at the origin, a
	''' bias grainline and a label on layer 119.
	''' </summary>
	Friend Sub BoundArmholeFacing()
		Dim iPcLth As Double
		' SleeveStyle 42 uses Bicep + 2, so a Bicep of 11 gives 13. Every other style uses the
		' front plus back armhole lengths, so 8.5 and 9 give 17.5.
		Select Case modStructures.udtStyle.SleeveStyle
			Case 42
				iPcLth = modStructures.udtMeas.Bicep + 2
			Case Else
				iPcLth = gdFArmLength + gdBArmLength
		End Select
		
		gActiveCAD.SetLayer(-1, 119)
		gActiveCAD.SetColor(-1, colSleeve)
		
		' Four lines form the strip: bottom (0,0)-(1,0), left edge up to iPcLth, top
		' (0,iPcLth)-(1,iPcLth), and right edge back down.
		dpP0.X = 0 'start point
		dpP0.Y = 0
		dpP1.X = 1 'end point
		dpP1.Y = 0
		AddLineBP(dpP0, dpP1)
		
		dpP0.X = 0 'start point
		dpP0.Y = iPcLth
		dpP1.X = 0 'end point
		dpP1.Y = 0
		AddLineBP(dpP0, dpP1)
		
		dpP0.X = 0 'start point
		dpP0.Y = iPcLth
		dpP1.X = 1 'end point
		dpP1.Y = iPcLth
		AddLineBP(dpP0, dpP1)
		
		dpP0.X = 1 'start point
		dpP0.Y = iPcLth
		dpP1.X = 1 'end point
		dpP1.Y = 0
		AddLineBP(dpP0, dpP1)
		
		' A grainline 1.25 long at X 0.75 is passed to DrawBiasGrainline with -gd45Angle.
		dpP0.X = 0.75
		dpP0.Y = 2
		dpP1.X = 0.75
		dpP1.Y = 3.25
		DrawBiasGrainline(dpP0, dpP1, -gd45Angle)
		
		dpP0.X = 0.25
		dpP0.Y = 1
		
		gsPieceName = "Armhole Binding"
		DrawText(dpP0, 119)
		
		' AddSeams gets False as its third argument here, where the facings pass True.
		If modStructures.udtSetting.SeamAll > 0 Then AddSeams(119, colSleeve, False)
		
		' Only SleeveStyle 42 offsets layer 119, by (15, 0).
		Select Case modStructures.udtStyle.SleeveStyle
			Case 42
				dpP0.X = 15 '-x
				dpP0.Y = 0 '-y
				SeparatePieces(119, dpP0)
		End Select
	End Sub
	
End Module
