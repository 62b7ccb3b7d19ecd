Module modSheathRaglanStyles

	' Sheath-Style RAGLAN DRAFTING INSTRUCTIONS
	' LADIES Shirt Blocks - Torso Front - Front Raglan No Dart
	' pictured in File: Sht-Frgl-F.bmp 
	Private BArmDepth As Point2d
	Private FSideHem As Point2d
	Private BSideHem As Point2d
	Private FArmDepth As Point2d
	Private ArmscyeTop As Point2d
	Private ShoulderPt As Point2d
	Private LArmMid As Point2d
	Private UarmMid As Point2d
	Private BSideWaist As Point2d
	Private BHip, BChest As Double
	Private HemAllowance As Double
	Private FrontFinLength As Double
	Private dpP0, dpP1 As Point2d
	Private FChest As Double
	Private Depth As Double
	Private FHip As Double
	Private FWaist As Double
	Private BWaist As Double
	Private FSideWaist As Point2d
	Private P0 As Point2d
	' checked through Step 15 1/8/2009
	Friend Sub SheathRaglanNoDartFront()
		
		Try
			Call gActiveCAD.SetLayer(-1, 100)
			Call gActiveCAD.SetColor(-1, colUFront)
			Call GetShirtFinLength(FrontFinLength, HemAllowance)
			Call GetChest(FChest, BChest)
			Call GetWaist(FWaist, BWaist)
			Call GetHip(FHip, BHip)
			Call GetFrontSideWaist(FChest, FWaist, FHip, FSideWaist)
			
			' Sheath-Style RAGLAN DRAFTING INSTRUCTIONS - SEPARATE FRONT AND BACK
			' LADIES Shirt Blocks - Torso Front
			' pictured in File: Sht-Frgl-F"RaglanNoDartF"
			Depth = (udtMeas.Cf / 3) * 2
			' Depth first becomes 2/3 of Cf, but the adjustment removes that term and leaves Cb/2
			' - 5/8; for example, Cb = 16 gives Depth = 7.375 whatever Cf is.
			Dim depthAdjust As Double = (Depth + 1) - (udtMeas.Cb / 2)
			' Figure out adjustment needed for Armscye Depth of Back
			Depth = Depth - (depthAdjust - 3 / 8)
			' 1 to 5 
			' Draw bottom of Front block first
			dpP0.X = -FChest
			dpP0.Y = Depth
			dpP1.X = -FHip
			dpP1.Y = FrontFinLength
			' 1 - Locate ARMSCYE DEPTH for FRONT BLOCK
			Call Locate(dpP0, dpP1, udtSetting.Armdrop, FArmDepth)
			' The back shifts BArmDepth by the same 1/2 after locating it, which keeps both side
			' seams level.
			FArmDepth.Y = FArmDepth.Y + 1 / 2
			' 20 - Locate Original HEM POINT for Front Block
			FSideHem.X = -FHip
			FSideHem.Y = FrontFinLength
			
			' 2  - Draw SIDESEAM LINE
			gdFSideseamLength = LINELENGTH(FArmDepth, FSideHem)
			' Calculate Front Length using FARMDEPTH Location
			' THE 'CHEST WIDTH" parameters are used for adjustment here like the MH block
			ArmscyeTop.X = gdpFShldPt.X + 1 / 4 - udtSetting.FChestWidth
			' 8  - Locate point BELOW Armscye Depth point
			ArmscyeTop.Y = ((udtMeas.Cf - Depth) / 2) + Depth + udtSetting.FChestLevel
			Call RaglanNecklines(FrontFinLength, FrontFinLength, HemAllowance, 100, colUFront)
			' 3  - Draw RAGLAN ARMHOLE LINE
			' Locate new points for center of armhole on front line 
			Call gActiveCAD.SetLayer(-1, 100)
			Call gActiveCAD.SetColor(-1, colUFront)
			dpP1.X = gdpFShldPt.X + 1 / 8
			dpP1.Y = gdpFShldPt.Y - 3 / 4
			
			' gdFArmLength is set only by CalcRaglanSleeveFrontArmhole, which runs after this
			' drafting, so the value read here is the one left from before this call.
			Call LocatePtArc(FArmDepth, dpP1, gdpFShldPt, gdFArmLength / 2 - 1, gdpFMidArm)
			' This distance is 1/4 shorter than the one for gdpFMidArm.
			Call LocatePtArc(FArmDepth, dpP1, gdpFShldPt, gdFArmLength / 2 - 5 / 4, gdpFLowerArm)
			Call LocateMid(gdpFMidArm, gdpRaglanFMidNeck, gdpFMidChest)
			' provide for Scye mid point adjustment  9/15/2008
			Locate(gdpFMidChest, gdpFMidArm, 3 / 8, P0)
			Call LinePt(gdpFMidChest, P0, 3 / 8, -gdRAngle, gdpFMidChest)
			'  Armhole line for pivot
			Call AddArcBP(gdpRaglanFMidNeck, gdpFMidChest, gdpFMidArm)
			' Draw Curved Line for Lower Arm
			Call AddArcBP(gdpFMidArm, gdpFLowerArm, FArmDepth)
			gdFUpperArmLength = LENGTHOFARC(gdpRaglanFMidNeck, gdpFMidChest, gdpFMidArm)
			gdFLowerArmLength = LENGTHOFARC(gdpFMidArm, gdpFLowerArm, FArmDepth)
			
			' 5  - In the center draw ARROWOUT
			Call FilledRectangleMarking(gdpFMidArm)
			
			' from DrawTorsoFrontRaglanStyles
			
			' 6  - Check for Front DARTS
			' a - Draw WAIST DART LINE
			' b - Draw DART CENTERLINE from the Waist Line pg 96
			If udtStyle.NumFTorsoDarts > 0 Then
				Call DrawFrontWaistDarts()
			End If
			' Side darts are drawn only when there is no tummy adjustment, so a tummy adjustment
			' replaces them.
			If udtStyle.WaistFit <> 3 And udtSetting.TummyAdj = 0 Then
				Call DrawFrontSideDarts(FArmDepth, FSideHem)
			End If
			' Check for Tummy Adjustment
			If udtSetting.TummyAdj > 0 Then
				dpP0.X = ArmscyeTop.X
				dpP0.Y = -udtSetting.FinLength
				gdTummyAdjAngle = INCHtoRAD(ArmscyeTop, dpP0, udtSetting.TummyAdj)
			End If
			
			Call DrawTorsoFront(FArmDepth, ArmscyeTop)
			
			' from DrawTorsoFrontRaglanStyles Not BoatCollar and saffron styles
			If giGarmentType <> 5 And udtSetting.SeamAll > 0 Then
				Call AddSeams(100, colUFront, True)
			End If
			
			' Write Text on Pattern
			dpP0.X = gdpFShldPt.X
			dpP0.Y = FArmDepth.Y
			gsPieceName = "Front"
			Call DrawStyleText(dpP0, 100)
			
			' The back is drafted before the front armhole length is calculated. It overwrites the
			' shared module fields Depth, ArmscyeTop, UarmMid and dpP0, so front steps that read
			' them must stay above this call. Its exceptions are caught by the Try in this sub.
			Call SheathRaglanNoDartBack()
			' Done with DrawTorsoFrontRaglan Graphics
			Call CalcRaglanSleeveFrontArmhole(FArmDepth)
		Catch ex As Exception
			Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod.Name
			GeneralError(sProcName, ex)
		End Try
	End Sub
	' above checked through Step 16 1/8/2009	
	Friend Sub SheathRaglanNoDartBack()
		' intended for Raglan Sleeve
		' Draw bottom of block first
		Dim depthAdjust As Double
		Call gActiveCAD.SetLayer(-1, 104)
		Call gActiveCAD.SetColor(-1, colUBack)
		Call GetShirtFinLength(FrontFinLength, HemAllowance)
		Call GetChest(FChest, BChest)
		Call GetWaist(FWaist, BWaist)
		Call GetHip(FHip, BHip)
		Call CalcNeckline()
		Call CalcNeckShoulderPoints()
		Call GetBackSideWaist(BChest, BWaist, BHip, BSideWaist)
		' Sheath-Style RAGLAN DRAFTING INSTRUCTIONS
		' LADIES Shirt Block 1/8/2009
		' Torso Back - File: Sht-Frgl-B.bmp
		' Or Sleeves (last page of drafting instructions)	
		Depth = (udtMeas.Cf / 3) * 2
		depthAdjust = (Depth + 1) - (udtMeas.Cb / 2)
		' Figure out adjustment needed for Armscye Depth of Back
		Depth = Depth - (depthAdjust - 3 / 8)
		
		' STEP 3  
		' CALCULATE back shoulder width 
		' BACK SHOULDER WIDTH (-)    7/24/2009
		UarmMid.X = gdpBShldPt.X - 1 / 2 + udtSetting.BChestWidth
		UarmMid.Y = (gdpBShldPt.Y - 2.5) + udtSetting.BChestLevel - udtSetting.Armdrop
		
		' STEP 4 - LOCATE ARMSCYE TOP by PITCH for Back Block
		ArmscyeTop.X = UarmMid.X
		' The back armscye top sits 0.6 of the way from the shoulder down to Depth, not halfway as
		' on the front; for example, shoulder Y 20 and Depth 8 give 12.8 before the level
		' settings.
		ArmscyeTop.Y = (gdpBShldPt.Y - ((gdpBShldPt.Y - Depth) * 0.6)) + udtSetting.BChestLevel - udtSetting.Armdrop
		' Locate original Sideseam Bottom of back Block
		BSideHem.X = -(gdBodyWidth - BHip)
		' The back hem uses the front finished length, so both hems end at the same Y.
		BSideHem.Y = FrontFinLength
		' For 3 to 4  
		' 3 - Measure to Waist Point and Draw Sideseam Line like the Front Block
		'   to the Back Length Line
		If udtStyle.FDarts = 0 Then
			BArmDepth.X = -(gdBodyWidth - BChest)
			BArmDepth.Y = Depth
			' LOCATE ARMSCYE DEPTH FOR Back BLOCK
			Locate(BArmDepth, BSideWaist, udtSetting.Armdrop, BArmDepth)
			BArmDepth.Y = BArmDepth.Y + 1 / 2
		Else
			' This branch uses the front sideseam length, so the back sideseam matches the front.
			Call Locate(BSideWaist, BArmDepth, gdFSideseamLength, BArmDepth)
		End If
		' STEP 5 - Backarmhole
		Call LocatePtArc(BArmDepth, UarmMid, gdpBShldPt, gdBArmLength / 2 - 1, gdpBMidArm)

		' converted to back 3/18/2008
		Call LocatePtArc(BArmDepth, UarmMid, gdpBShldPt, gdBArmLength / 2 - 5 / 4, gdpBLowerArm)
		Call LocateMid(gdpBMidArm, gdpRaglanBMidNeck, gdpBMidChest)
		' Provide for Scye midpoint adjustment
		Locate(gdpBMidChest, gdpBMidArm, 3 / 8, P0)
		Call LinePt(gdpBMidChest, P0, 3 / 8, gdRAngle, gdpBMidChest)
		Call AddArcBP(gdpRaglanBMidNeck, gdpBMidChest, gdpBMidArm)
		gdBUpperArmLength = LENGTHOFARC(gdpRaglanBMidNeck, gdpBMidChest, gdpBMidArm)
		' Draw Curved Line for Lower Arm
		Call AddArcBP(gdpBMidArm, gdpBLowerArm, BArmDepth)
		gdBLowerArmLength = LENGTHOFARC(gdpBMidArm, gdpBLowerArm, BArmDepth)
		' circle at arm breakpoint for back raglan pivot point
		Call FilledCircleMarking(gdpBMidArm)
		' End of Neckline and ShoulderRaglan calculations
		' Check for DARTS	
		' Not applicable to "nipped" waist - do not produce side seam darts at all
		If udtStyle.NumBTorsoDarts > 0 Then
			Call DrawBackWaistDarts()
		End If
		If udtStyle.WaistFit <> 3 And udtSetting.TummyAdj = 0 Then
			Call DrawBackSideDarts(BArmDepth, BSideHem)
		End If
		' From function DrawTorsoBackRaglanStyles
		Call DrawTorsoBack(BArmDepth)
		dpP0.X = -(gdBodyWidth - 3)
		dpP0.Y = Depth + 2
		' Write Text on Pattern
		gsPieceName = "Back"
		Call DrawText(dpP0, 104)
		
		' from DrawTorsoBackRaglanStyles Not BoatCollar and Not saffron2 styles
		If giGarmentType <> 5 And udtSetting.SeamAll > 0 Then
			Call AddSeams(104, colUBack, True)
		End If
		' dpP0 is reused here as the offset output, after the text has been placed.
		Call GetSeparatePiecesBackOffset(dpP0)
		Call SeparatePieces(104, dpP0)
		gdBackXOffset = dpP0.X
		CalcRaglanSleeveBackArmhole(BArmDepth)
		
	End Sub
	
	Friend Sub CalcRaglanSleeveFrontArmhole(ByVal FArmDepth As Point2d)
		' intended for Raglan Sleeve
		' calculate front armhole length
		ShoulderPt.X = gdpFShldPt.X
		ShoulderPt.Y = gdpFShldPt.Y
		' Transfer of Back quadratic with ARMSCYEPT 
		'  ARM 8 i.e calculating frontarmhole 
		'  rotate the quadratic Measuring from the corner Meas(M) Meas @, measure to M
		
		UarmMid.X = ShoulderPt.X + 1 / 8
		UarmMid.Y = ShoulderPt.Y - 3 / 4
		' LOCATE ARMSCYE TOP by PITCH  
		ArmscyeTop.X = UarmMid.X + 1 / 4 - udtSetting.FChestWidth
		' The front armhole top lies halfway between the shoulder and FArmDepth; for example, Y 20
		' and 8 give 14 plus FChestLevel.
		ArmscyeTop.Y = (ShoulderPt.Y - ((ShoulderPt.Y - FArmDepth.Y) / 2)) + udtSetting.FChestLevel
		LArmMid.X = FArmDepth.X + 1 / 4
		LArmMid.Y = FArmDepth.Y
		gdFArmTop = LENGTHOFARC(ShoulderPt, UarmMid, ArmscyeTop)
		gdFArmBot = LENGTHOFARC(ArmscyeTop, LArmMid, FArmDepth)
		' This total is read as gdFArmLength when the front is drafted again.
		gdFArmLength = gdFArmTop + gdFArmBot
	End Sub
	
	Friend Sub CalcRaglanSleeveBackArmhole(ByVal BArmDepth As Point2d)
		' intended for Raglan Sleeve
		CalcNeckShoulderPoints()
		' calculate back armhole length
		ShoulderPt.X = gdpBShldPt.X
		ShoulderPt.Y = gdpBShldPt.Y
		' Transfer of Back quadratic with ARMSCYEPT 
		'  ARM 8 i.e calculating backarmhole 
		'  rotate the quadratic Measuring from the corner Meas(M) Meas @, measure to M
		UarmMid.X = ShoulderPt.X - 1 / 8
		UarmMid.Y = ShoulderPt.Y - 3 / 4
		' LOCATE ARMSCYE TOP by PITCH  
		ArmscyeTop.X = UarmMid.X - 1 / 4 + udtSetting.BChestWidth
		ArmscyeTop.Y = (ShoulderPt.Y - ((ShoulderPt.Y - BArmDepth.Y) / 2)) + udtSetting.BChestLevel
		LArmMid.X = ArmscyeTop.X
		LArmMid.Y = ArmscyeTop.Y - 1 / 4
		gdBArmTop = LENGTHOFARC(ShoulderPt, UarmMid, ArmscyeTop)
		gdBArmBot = LENGTHOFARC(ArmscyeTop, LArmMid, BArmDepth)
		' Needed to calculate back armhole scye
		gdBArmLength = gdBArmTop + gdBArmBot
	End Sub
End Module
