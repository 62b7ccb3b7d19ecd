Option Strict Off
Option Explicit On
''' <summary>
''' All six subs share the private fields below. Each sub resets the ones it uses, but values carry
''' from one call to the next. The back shoulder subs also read gdFShLth, which only the front subs
''' set, so a front sub must run before ShoulderGoredBack.
''' </summary>
Module modClassicGoredStyles
	
	' purpose of this module is to draw all variations
	' of a gored torso
	
	Private NeckPt As modStructures.Point2d
	Private ShoulderPt As modStructures.Point2d
	Private dDartWidth As Double
	Private FSideHem As modStructures.Point2d
	Private BSideHem As modStructures.Point2d
	Private dpP0 As modStructures.Point2d
	Private dpP1 As modStructures.Point2d
	Private Depth As Double
	Private FChest As Double
	Private BChest As Double
	Private FWaist As Double
	Private BWaist As Double
	Private FHip As Double
	Private BHip As Double
	Private FArmDepth As modStructures.Point2d
	Private BArmDepth As modStructures.Point2d
	Private ArmscyeTop As modStructures.Point2d
	Private UArmMid As modStructures.Point2d
	Private LArmMid As modStructures.Point2d
	Private FinLength As Double
	Private HemAllowance As Double
	Private MidShlth As modStructures.Point2d
	Private WaistRightDart As modStructures.Point2d
	Private WaistLeftDart As modStructures.Point2d
	Private P0 As modStructures.Point2d
	Private P1 As modStructures.Point2d
	Private LegLength As Double
	Private FSideWaist As modStructures.Point2d
	Private BSideWaist As modStructures.Point2d
	
	
	''' <summary>
	''' Front of a style line from mid-shoulder to the waist darts. Layer 100 gets the Front piece
	''' and layer 102 the Side Front, which is then moved off for lining/underlining.
	''' </summary>
	Friend Sub ShoulderGoredFront()
		
		Try
			
			' layer/color
			gActiveCAD.SetLayer(-1, 100)
			gActiveCAD.SetColor(-1, colUFront)
			
			' get variables
			Call GetShirtFinLength(FinLength, HemAllowance)
			Call GetChest(FChest, BChest)
			Call GetWaist(FWaist, BWaist)
			Call GetHip(FHip, BHip)
			
			' establish waist points
			Call GetFrontSideWaist(FChest, FWaist, FHip, FSideWaist)
			
			' calculate distance from neck to armhole intersection point
			Depth = udtMeas.Cf - (udtMeas.Cb / 3) - 1
			' Depth above is Cf less a third of Cb less 1: Cf 16 and Cb 15 give 16 - 5 - 1 = 10.
			' The underarm corner sits Armdrop below that, at the chest width.
			FArmDepth.X = - FChest
			FArmDepth.Y = Depth - udtSetting.Armdrop
			
			FSideHem.X = - FHip
			FSideHem.Y = FinLength
			gdFSideseamLength = LINELENGTH(FArmDepth, FSideHem)
			
			' calculate points for darts
			dDartWidth = GetFrontDartWidth
			' The two dart legs straddle FTorsoDartPosition by dDartWidth each way. Position 4 and
			' width 0.5 give X -3.5 for the right leg and -4.5 for the left. The right leg bounds
			' the Front and the left leg the Side Front.
			WaistRightDart.X = - (udtSetting.FTorsoDartPosition - dDartWidth)
			WaistRightDart.Y = 0
			WaistLeftDart.X = - (udtSetting.FTorsoDartPosition + dDartWidth)
			WaistLeftDart.Y = 0
			
			' draw neckline
			DrawNecklineFront(FinLength, HemAllowance, 100, colUFront)
			
			NeckPt.X = gdpFNeckPt.X
			NeckPt.Y = gdpFNeckPt.Y
			
			' locate shoulder point
			ShoulderPt.X = gdpFShldPt.X
			ShoulderPt.Y = gdpFShldPt.Y
			' The 0.25 raise applies only when a shoulder length is set. gdFShLth keeps the result
			' so the back subs can match it.
			If udtSetting.ShoulderLength > 0 Then ShoulderPt.Y = gdpFShldPt.Y + 0.25
			Locate(ShoulderPt, NeckPt, - udtSetting.ShoulderLength, ShoulderPt)
			gdFShLth = LINELENGTH(NeckPt, ShoulderPt)
			
			ArmscyeTop.X = ShoulderPt.X + 0.25 - udtSetting.FChestWidth
			' ArmscyeTop.Y lies halfway between Depth and Cf, plus FChestLevel. Cf 16 and Depth 10
			' give 13 plus the level.
			ArmscyeTop.Y = (udtMeas.Cf - Depth) / 2 + Depth + udtSetting.FChestLevel
			
			LegLength = LINELENGTH(NeckPt, ShoulderPt)
			' The seam starts half the shoulder length out from the neck, shifted by
			' ShoulderDartPos. A 5 shoulder with a 0.5 shift puts it 3 from the neck.
			LegLength = (LegLength / 2) + udtSetting.ShoulderDartPos
			Locate(NeckPt, ShoulderPt, LegLength, MidShlth)
			AddLineBP(NeckPt, MidShlth)
			
			' P0 is the arc's middle point, 0.25 in Y past the dart leg. Each piece's arc gets its
			' own P0 from its own leg.
			P0.X = WaistRightDart.X
			P0.Y = WaistRightDart.Y + 0.25
			
			AddArcBP(MidShlth, P0, WaistRightDart)
			
			dpP0.X = - 3
			dpP0.Y = Depth + 2
			gsPieceName = "Front"
			DrawStyleText(dpP0, 100)
			
			' Everything from here until the seams goes on the Side Front layer, including the
			' outer shoulder and the armhole.
			gActiveCAD.SetLayer(-1, 102)
			gActiveCAD.SetColor(-1, colUSFront)
			
			' draw sideseam
			AddLineBP(MidShlth, ShoulderPt)
			
			P0.X = WaistLeftDart.X
			P0.Y = WaistLeftDart.Y + 0.25
			
			AddArcBP(MidShlth, P0, WaistLeftDart)
			
			' draw armhole
			Call DrawFrontArmhole(NeckPt, ShoulderPt, FChest, FArmDepth)
			
			' draw grainline
			dpP0.X = - FChest + 3
			dpP0.Y = FinLength + 3
			dpP1.X = - FChest + 3
			dpP1.Y = Depth
			DrawGrainline(dpP0, dpP1)
			
			' draw waist darts
			' fitted doesn't need them
			If udtStyle.WaistFit <> 3 Then
				Call DrawFrontSideDarts(FArmDepth, FSideHem)
			End If
			
			' draw waist height/torso length
			Call DrawGoredTorsoFront(FArmDepth, ArmscyeTop)
			
			' name sideseams
			dpP0.X = FArmDepth.X + 3
			dpP0.Y = FArmDepth.Y - 1
			gsPieceName = "Side Front"
			DrawText(dpP0, 102)
			
			' add seams if requested
			If giGarmentType <> 5 And udtSetting.SeamAll > 0 Then AddSeams(100, colUFront, True)
			If giGarmentType <> 5 And udtSetting.SeamAll > 0 Then AddSeams(102, colUSFront, True)
			
			' separate the pieces for lining/underlining
			Call GetSeparatePiecesFrontOffset(dpP0)
			' Only the Side Front is moved; the Front stays where it was drafted.
			Call SeparatePieces(102, dpP0)
			
			
		Catch excep As Exception
			GeneralError(System.Reflection.MethodBase.GetCurrentMethod.Name, excep)
		End Try
		
	End Sub
	
	''' <summary>
	''' Back of the shoulder style line. Unlike the front subs it has no Try, so errors go to the
	''' caller instead of GeneralError.
	''' </summary>
	Friend Sub ShoulderGoredBack()
		
		' layer/color
		gActiveCAD.SetLayer(- 1, 104)
		gActiveCAD.SetColor(- 1, colUBack)
		
		' get variables
		Call GetShirtFinLength(FinLength, HemAllowance)
		Call GetChest(FChest, BChest)
		Call GetWaist(FWaist, BWaist)
		Call GetHip(FHip, BHip)
		
		' calculate waist mid point
		Call GetBackSideWaist(BChest, BWaist, BHip, BSideWaist)
		
		' calculate distance from neck to armhole intersection point
		Depth = udtMeas.Cf - (udtMeas.Cb / 3) - 1
		' Back X values are measured back from gdBodyWidth. A body width of 20 and a BChest of 9
		' give an underarm X of -11.
		BArmDepth.X = - (gdBodyWidth - BChest)
		BArmDepth.Y = Depth - udtSetting.Armdrop
		
		BSideHem.X = - (gdBodyWidth - BHip)
		BSideHem.Y = FinLength
		
		' draw neckline
		DrawNecklineBack(FinLength, HemAllowance, 104, colUBack)
		
		' Layer 104 is set again after DrawNecklineBack so the lines that follow land on the Back
		' piece.
		gActiveCAD.SetLayer(- 1, 104)
		gActiveCAD.SetColor(- 1, colUBack)
		
		' calculate points for darts
		dDartWidth = GetBackDartWidth
		' These legs mirror the front ones. Width 20, position 4 and dart 0.5 give a right leg at
		' -15.5 and a left leg at -16.5. Here the left leg bounds the Back (104) and the right leg
		' the Side Back (105).
		WaistRightDart.X = - (gdBodyWidth - (udtSetting.BTorsoDartPosition + dDartWidth))
		WaistRightDart.Y = 0
		WaistLeftDart.X = - (gdBodyWidth - (udtSetting.BTorsoDartPosition - dDartWidth))
		WaistLeftDart.Y = 0
		
		NeckPt.X = gdpBNeckPt.X
		NeckPt.Y = gdpBNeckPt.Y
		
		ShoulderPt.X = gdpBShldPt.X
		ShoulderPt.Y = gdpBShldPt.Y
		
		If udtSetting.ShoulderLength = 0 Then
		Else
			ShoulderPt.Y = ShoulderPt.Y + 0.25
		End If
		
		Locate(NeckPt, ShoulderPt, gdFShLth, ShoulderPt)
		' Uses the front shoulder length so the back seam starts at the same distance as the front
		' one. The point is located along the neck to adjusted ShoulderPt line.
		LegLength = (gdFShLth / 2) + udtSetting.ShoulderDartPos
		Locate(NeckPt, ShoulderPt, LegLength, MidShlth)
		AddLineBP(NeckPt, MidShlth)
		
		P0.X = WaistLeftDart.X
		P0.Y = WaistLeftDart.Y + 0.25
		
		AddArcBP(MidShlth, P0, WaistLeftDart)
		gActiveCAD.SetLayer(- 1, 105)
		gActiveCAD.SetColor(- 1, colUSBack)
		AddLineBP(MidShlth, ShoulderPt)
		P0.X = WaistRightDart.X
		P0.Y = WaistRightDart.Y + 0.25
		AddArcBP(MidShlth, P0, WaistRightDart)
		
		Call DrawBackArmhole(NeckPt, ShoulderPt, BArmDepth)
		
		' draw waist darts
		' fitted doesn't need them
		If udtStyle.WaistFit <> 3 Then
			Call DrawBackSideDarts(BArmDepth, BSideHem)
		End If
		
		' draw waist height/torso length
		Call DrawGoredTorsoBack(BArmDepth)
		
		' draw grainline
		dpP0.X = BArmDepth.X - 3
		dpP0.Y = BArmDepth.Y
		dpP1.X = BArmDepth.X - 3
		dpP1.Y = FinLength + 3
		DrawGrainline(dpP0, dpP1)
		
		dpP0.X = - (gdBodyWidth - 1)
		dpP0.Y = Depth
		
		gsPieceName = "Back"
		
		DrawText(dpP0, 104)
		
		dpP0.X = BArmDepth.X - 4
		dpP0.Y = BArmDepth.Y - 1
		
		gsPieceName = "Side Back"
		
		DrawText(dpP0, 105)
		
		If giGarmentType <> 5 And udtSetting.SeamAll > 0 Then AddSeams(104, colUBack, True)
		If giGarmentType <> 5 And udtSetting.SeamAll > 0 Then AddSeams(105, colUSBack, True)
		
		' The Side Back is moved first and its offset recorded. The Back then goes 4 further left
		' with Y reset to 0, and that offset is recorded too.
		Call GetSeparatePiecesBackOffset(dpP0)
		Call SeparatePieces(105, dpP0)
		gdSideBackXOffset = dpP0.X
		dpP0.X = dpP0.X - 4
		dpP0.Y = 0
		Call SeparatePieces(104, dpP0)
		gdBackXOffset = dpP0.X
		
	End Sub
	
	''' <summary>
	''' Front of a style line that starts on the armhole. The armhole is split at ArmscyeTop into an
	''' upper part on the Front and a lower part on the Side Front.
	''' </summary>
	Friend Sub ArmscyeGoredFront()
		
		Try
			
			' layer/color
			gActiveCAD.SetLayer(-1, 100)
			gActiveCAD.SetColor(-1, colUFront)
			
			' get variables
			Call GetShirtFinLength(FinLength, HemAllowance)
			Call GetChest(FChest, BChest)
			Call GetWaist(FWaist, BWaist)
			Call GetHip(FHip, BHip)
			
			' establish waist points
			Call GetFrontSideWaist(FChest, FWaist, FHip, FSideWaist)
			
			' calculate distance from neck to armhole intersection point
			Depth = udtMeas.Cf - (udtMeas.Cb / 3) - 1
			FArmDepth.X = - FChest
			FArmDepth.Y = Depth - udtSetting.Armdrop
			
			FSideHem.X = - FHip
			FSideHem.Y = FinLength
			gdFSideseamLength = LINELENGTH(FArmDepth, FSideHem)
			
			' calculate points for darts
			dDartWidth = GetFrontDartWidth
			WaistRightDart.X = - (udtSetting.FTorsoDartPosition - dDartWidth)
			WaistRightDart.Y = 0
			WaistLeftDart.X = - (udtSetting.FTorsoDartPosition + dDartWidth)
			WaistLeftDart.Y = 0
			
			' draw neckline - pattern is drawn from center front down
			Call DrawNecklineFront(FinLength, HemAllowance, 100, colUFront)
			
			NeckPt.X = gdpFNeckPt.X
			NeckPt.Y = gdpFNeckPt.Y
			
			' locate shoulder point
			ShoulderPt.X = gdpFShldPt.X
			ShoulderPt.Y = gdpFShldPt.Y
			If udtSetting.ShoulderLength > 0 Then ShoulderPt.Y = gdpFShldPt.Y + 0.25
			Locate(ShoulderPt, NeckPt, - udtSetting.ShoulderLength, ShoulderPt)
			gdFShLth = LINELENGTH(NeckPt, ShoulderPt)
			
			' draw shoulderline on front
			Call DrawFrontShoulderLine(NeckPt, ShoulderPt, MidShlth, MidShlth)
			
			' get x/y coords for upper armhole points/arch
			UArmMid.X = ShoulderPt.X + 0.125
			UArmMid.Y = ShoulderPt.Y - 0.75
			
			ArmscyeTop.X = UArmMid.X + 0.25 - udtSetting.FChestWidth
			' Halfway between the shoulder and underarm heights, plus FChestLevel and minus
			' Armdrop. Shoulder Y 16 and underarm Y 8 give 12 plus level minus drop.
			ArmscyeTop.Y = ShoulderPt.Y - ((ShoulderPt.Y - FArmDepth.Y) / 2) + udtSetting.FChestLevel - udtSetting.Armdrop
			Call GetFrontLowerArmholePoint(ArmscyeTop, FArmDepth, LArmMid)
			
			' draw upper front armhole
			Call DrawUpperFrontArmhole(ShoulderPt, UArmMid, ArmscyeTop)
			
			' draw back torso side of style line
			dpP0.X = - (FChest / 2)
			dpP0.Y = Depth
			' P0 is 2 from ArmscyeTop toward the mid-chest point at Depth. Both style-line arcs
			' pass through it, so the two pieces leave the armhole along the same curve.
			Locate(ArmscyeTop, dpP0, 2, P0)
			
			AddArcBP(ArmscyeTop, P0, WaistRightDart)
			
			dpP0.X = - 3
			dpP0.Y = FArmDepth.Y
			gsPieceName = "Front"
			DrawStyleText(dpP0, 100)
			
			' The matching Side Front arc below reuses ArmscyeTop and P0 but ends on the other
			' dart leg.
			gActiveCAD.SetLayer(- 1, 102)
			gActiveCAD.SetColor(- 1, colUSFront)
			
			' draw front torso side of style line
			AddArcBP(ArmscyeTop, P0, WaistLeftDart)
			
			' draw lower front armhole
			Call DrawLowerFrontArmhole(ArmscyeTop, LArmMid, FArmDepth)
			
			' draw grainline
			dpP0.X = - FChest + 2
			dpP0.Y = FinLength + 3
			dpP1.X = - FChest + 2
			dpP1.Y = Depth
			DrawGrainline(dpP0, dpP1)
			
			' draw waist darts
			' fitted doesn't need them
			If udtStyle.WaistFit <> 3 Then
				Call DrawFrontSideDarts(FArmDepth, FSideHem)
			End If
			
			' draw waist height/torso length
			Call DrawGoredTorsoFront(FArmDepth, ArmscyeTop)
			
			' name sideseams
			dpP0.X = FArmDepth.X + 3
			dpP0.Y = FArmDepth.Y - 1
			gsPieceName = "Side Front"
			DrawText(dpP0, 102)
			
			' add seams if requested
			If giGarmentType <> 5 And udtSetting.SeamAll > 0 Then AddSeams(100, colUFront, True)
			If giGarmentType <> 5 And udtSetting.SeamAll > 0 Then AddSeams(102, colUSFront, True)
			
			' separate the pieces for lining/underlining
			Call GetSeparatePiecesFrontOffset(dpP0)
			Call SeparatePieces(102, dpP0)
			
			
		Catch excep As Exception
			GeneralError(System.Reflection.MethodBase.GetCurrentMethod.Name, excep)
		End Try
		
	End Sub
	
	''' <summary>
	''' Back of the armhole style line. The piece, label and separation logic are the same as
	''' ShoulderGoredBack, and there is also no Try here.
	''' </summary>
	Friend Sub ArmscyeGoredBack()
		
		' layer/color
		gActiveCAD.SetLayer(- 1, 104)
		gActiveCAD.SetColor(- 1, colUBack)
		
		' get variables
		Call GetShirtFinLength(FinLength, HemAllowance)
		Call GetChest(FChest, BChest)
		Call GetWaist(FWaist, BWaist)
		Call GetHip(FHip, BHip)
		
		' calculate waist mid point
		Call GetBackSideWaist(BChest, BWaist, BHip, BSideWaist)
		
		' draw neckline
		DrawNecklineBack(FinLength, HemAllowance, 104, colUBack)
		
		gActiveCAD.SetLayer(- 1, 104)
		gActiveCAD.SetColor(- 1, colUBack)
		
		' calculate distance from neck to armhole intersection point
		Depth = udtMeas.Cf - (udtMeas.Cb / 3) - 1
		BArmDepth.X = - (gdBodyWidth - BChest)
		BArmDepth.Y = Depth - udtSetting.Armdrop
		
		BSideHem.X = - (gdBodyWidth - BHip)
		BSideHem.Y = FinLength
		
		' calculate points for darts
		dDartWidth = GetBackDartWidth
		WaistRightDart.X = - (gdBodyWidth - (udtSetting.BTorsoDartPosition + dDartWidth))
		WaistRightDart.Y = 0
		WaistLeftDart.X = - (gdBodyWidth - (udtSetting.BTorsoDartPosition - dDartWidth))
		WaistLeftDart.Y = 0
		
		' get neck/shoulder line
		ShoulderPt.X = gdpBShldPt.X
		ShoulderPt.Y = gdpBShldPt.Y
		Call DrawBackShoulderLine(NeckPt, ShoulderPt)
		
		' draw upper back armhole
		' get x/y coords for upper armhole points/arch
		UArmMid.X = ShoulderPt.X - 0.125
		UArmMid.Y = ShoulderPt.Y - 0.75
		ArmscyeTop.X = UArmMid.X - 0.25 + udtSetting.BChestWidth
		' Unlike the front, Armdrop is not subtracted here.
		ArmscyeTop.Y = ShoulderPt.Y - ((ShoulderPt.Y - BArmDepth.Y) / 2) + udtSetting.BChestLevel
		Call GetBackLowerArmholePoint(ArmscyeTop, BArmDepth, LArmMid)
		Call DrawUpperBackArmhole(ShoulderPt, UArmMid, ArmscyeTop)
		dpP0.X = - (gdBodyWidth - (BChest / 2))
		dpP0.Y = Depth
		Locate(ArmscyeTop, dpP0, 2, P0)
		
		' add arcs to back torso side of style line
		AddArcBP(ArmscyeTop, P0, WaistLeftDart)
		' P0 is kept from above, so both back arcs share it. The dpP0 set below is not used by the
		' arc.
		gActiveCAD.SetLayer(- 1, 105)
		gActiveCAD.SetColor(- 1, colUSBack)
		dpP0.X = - (gdBodyWidth - (BChest / 2))
		dpP0.Y = Depth
		
		' add arcs to front torso side of style line
		AddArcBP(ArmscyeTop, P0, WaistRightDart)
		
		Call DrawLowerBackArmhole(ArmscyeTop, LArmMid, BArmDepth)
		
		' draw waist darts
		' fitted doesn't need them
		If udtStyle.WaistFit <> 3 Then
			Call DrawBackSideDarts(BArmDepth, BSideHem)
		End If
		
		' draw waist height/torso length
		Call DrawGoredTorsoBack(BArmDepth)
		
		' draw grainline
		dpP0.X = BArmDepth.X - 3
		dpP0.Y = BArmDepth.Y
		dpP1.X = BArmDepth.X - 3
		dpP1.Y = FinLength + 3
		DrawGrainline(dpP0, dpP1)
		
		dpP0.X = - (gdBodyWidth - 1)
		dpP0.Y = Depth
		gsPieceName = "Back"
		DrawText(dpP0, 104)
		
		dpP0.X = BArmDepth.X - 4
		dpP0.Y = BArmDepth.Y - 1
		gsPieceName = "Side Back"
		DrawText(dpP0, 105)
		
		If giGarmentType <> 5 And udtSetting.SeamAll > 0 Then AddSeams(104, colUBack, True)
		If giGarmentType <> 5 And udtSetting.SeamAll > 0 Then AddSeams(105, colUSBack, True)
		
		Call GetSeparatePiecesBackOffset(dpP0)
		Call SeparatePieces(105, dpP0)
		gdSideBackXOffset = dpP0.X
		dpP0.X = dpP0.X - 4
		dpP0.Y = 0
		Call SeparatePieces(104, dpP0)
		gdBackXOffset = dpP0.X
		
	End Sub
	
	''' <summary>
	''' Front of a style line from the neckline at gdpMidFNeckPt to the waist dart legs.
	''' </summary>
	Friend Sub NecklineGoredFront()
		
		Try
			
			' layer/color
			gActiveCAD.SetLayer(-1, 100)
			gActiveCAD.SetColor(-1, colUFront)
			
			' get variables
			Call GetShirtFinLength(FinLength, HemAllowance)
			Call GetChest(FChest, BChest)
			Call GetWaist(FWaist, BWaist)
			Call GetHip(FHip, BHip)
			
			' establish waist points
			Call GetFrontSideWaist(FChest, FWaist, FHip, FSideWaist)
			
			' calculate distance from neck to armhole intersection point
			Depth = udtMeas.Cf - (udtMeas.Cb / 3) - 1
			FArmDepth.X = - FChest
			FArmDepth.Y = Depth - udtSetting.Armdrop
			
			FSideHem.X = - FHip
			FSideHem.Y = FinLength
			gdFSideseamLength = LINELENGTH(FArmDepth, FSideHem)
			
			' calculate points for darts
			dDartWidth = GetFrontDartWidth
			WaistRightDart.X = - (udtSetting.FTorsoDartPosition - dDartWidth)
			WaistRightDart.Y = 0
			WaistLeftDart.X = - (udtSetting.FTorsoDartPosition + dDartWidth)
			WaistLeftDart.Y = 0
			
			' draw neckline
			Call DrawNecklineFront(FinLength, HemAllowance, 100, colUFront)
			
			dpP0.X = WaistRightDart.X
			dpP0.Y = udtSetting.UFDartLength
			' P0 is 3 along the line from the neck point toward the dart leg at UFDartLength. It
			' is used only when darts are drawn; with no torso darts both edges are straight
			' lines.
			Locate(gdpMidFNeckPt, dpP0, 3, P0)
			
			' draw dart to waist
			Select Case udtStyle.NumFTorsoDarts
				Case 0
					AddLineBP(gdpMidFNeckPt, WaistRightDart)
				Case Else
					AddArcBP(gdpMidFNeckPt, P0, WaistRightDart)
			End Select
			
			dpP0.X = - 3
			dpP0.Y = Depth + 2
			gsPieceName = "Front"
			DrawStyleText(dpP0, 100)
			
			' P0 still holds the value from above, so the Side Front edge follows the same curve
			' as the Front edge.
			gActiveCAD.SetLayer(-1, 102)
			gActiveCAD.SetColor(-1, colUSFront)
			
			NeckPt.X = gdpFNeckPt.X
			NeckPt.Y = gdpFNeckPt.Y
			
			' locate shoulder point
			ShoulderPt.X = gdpFShldPt.X
			ShoulderPt.Y = gdpFShldPt.Y
			If udtSetting.ShoulderLength > 0 Then ShoulderPt.Y = gdpFShldPt.Y + 0.25
			Locate(ShoulderPt, NeckPt, - udtSetting.ShoulderLength, ShoulderPt)
			gdFShLth = LINELENGTH(NeckPt, ShoulderPt)
			
			ArmscyeTop.X = ShoulderPt.X + 0.25 - udtSetting.FChestWidth
			ArmscyeTop.Y = (udtMeas.Cf - Depth) / 2 + Depth + udtSetting.FChestLevel
			
			' add line from center front waist to neckline
			Select Case udtStyle.NumFTorsoDarts
				Case 0
					AddLineBP(gdpMidFNeckPt, WaistLeftDart)
				Case Else
					AddArcBP(gdpMidFNeckPt, P0, WaistLeftDart)
			End Select
			
			' draw shoulderline on front
			Call DrawFrontShoulderLine(NeckPt, ShoulderPt, MidShlth, MidShlth)
			
			' draw armhole
			Call DrawFrontArmhole(NeckPt, ShoulderPt, FChest, FArmDepth)
			
			' draw grainline
			dpP0.X = - FChest + 2
			dpP0.Y = FinLength + 3
			dpP1.X = - FChest + 2
			dpP1.Y = Depth
			DrawGrainline(dpP0, dpP1)
			
			' draw waist darts
			' fitted doesn't need them
			If udtStyle.WaistFit <> 3 Then
				Call DrawFrontSideDarts(FArmDepth, FSideHem)
			End If
			
			' draw waist height/torso length
			Call DrawGoredTorsoFront(FArmDepth, ArmscyeTop)
			
			' name sideseams
			dpP0.X = FArmDepth.X + 3
			dpP0.Y = FArmDepth.Y - 1
			gsPieceName = "Side Front"
			DrawText(dpP0, 102)
			
			' add seams if requested
			If giGarmentType <> 5 And udtSetting.SeamAll > 0 Then AddSeams(100, colUFront, True)
			If giGarmentType <> 5 And udtSetting.SeamAll > 0 Then AddSeams(102, colUSFront, True)
			
			' separate the pieces for lining/underlining
			Call GetSeparatePiecesFrontOffset(dpP0)
			Call SeparatePieces(102, dpP0)
			
		Catch excep As Exception
			GeneralError(System.Reflection.MethodBase.GetCurrentMethod.Name, excep)
		End Try
		
	End Sub
	
	''' <summary>
	''' Front of a style line from the center point gdpMidFCenterPt. Each edge is a straight run, an
	''' arc, and a straight run up from the dart leg.
	''' </summary>
	Friend Sub CenterGoredFront()
		
		Try
			
			' layer/color
			gActiveCAD.SetLayer(-1, 100)
			gActiveCAD.SetColor(-1, colUFront)
			
			' get variables
			Call GetShirtFinLength(FinLength, HemAllowance)
			Call GetChest(FChest, BChest)
			Call GetWaist(FWaist, BWaist)
			Call GetHip(FHip, BHip)
			
			' establish waist points
			Call GetFrontSideWaist(FChest, FWaist, FHip, FSideWaist)
			
			' calculate distance from neck to armhole intersection point
			Depth = udtMeas.Cf - (udtMeas.Cb / 3) - 1
			FArmDepth.X = - FChest
			FArmDepth.Y = Depth - udtSetting.Armdrop
			
			FSideHem.X = - FHip
			FSideHem.Y = FinLength
			gdFSideseamLength = LINELENGTH(FArmDepth, FSideHem)
			
			' calculate points for darts
			dDartWidth = GetFrontDartWidth
			WaistRightDart.X = - (udtSetting.FTorsoDartPosition - dDartWidth)
			WaistRightDart.Y = 0
			WaistLeftDart.X = - (udtSetting.FTorsoDartPosition + dDartWidth)
			WaistLeftDart.Y = 0
			
			' draw neckline
			Call DrawNecklineFront(FinLength, HemAllowance, 100, colUFront)
			
			' P0 is midway from the center point to the dart leg's X at the same height.
			dpP0.X = WaistRightDart.X
			dpP0.Y = gdpMidFCenterPt.Y
			LocateMid(dpP0, gdpMidFCenterPt, P0)
			' P1 is midway between (dart X - dDartWidth, Depth) and (dart X, center Y). Dart X
			' -3.5, width 0.5, Depth 10 and center Y 14 give (-3.75, 12).
			dpP0.X = WaistRightDart.X - dDartWidth
			dpP0.Y = Depth
			dpP1.X = WaistRightDart.X
			dpP1.Y = gdpMidFCenterPt.Y
			LocateMid(dpP0, dpP1, P1)
			
			''add dart line from center point to waist so as not 
			''to interfere with shoulder seam mark distances
			AddLineBP(gdpMidFCenterPt, P0)
			' The arc's middle point is 0.25 past P1 in Y.
			dpP0.X = P1.X
			dpP0.Y = P1.Y + 0.25
			AddArcBP(P0, dpP0, P1)
			AddLineBP(WaistRightDart, P1)
			
			dpP0.X = - 3
			dpP0.Y = Depth + 2
			gsPieceName = "Front"
			DrawStyleText(dpP0, 100)
			
			gActiveCAD.SetLayer(-1, 102)
			gActiveCAD.SetColor(-1, colUSFront)
			
			NeckPt.X = gdpFNeckPt.X
			NeckPt.Y = gdpFNeckPt.Y
			
			' locate shoulder point
			ShoulderPt.X = gdpFShldPt.X
			ShoulderPt.Y = gdpFShldPt.Y
			If udtSetting.ShoulderLength > 0 Then ShoulderPt.Y = gdpFShldPt.Y + 0.25
			Locate(ShoulderPt, NeckPt, - udtSetting.ShoulderLength, ShoulderPt)
			gdFShLth = LINELENGTH(NeckPt, ShoulderPt)
			
			' draw shoulderline on front
			Call DrawFrontShoulderLine(NeckPt, ShoulderPt, MidShlth, MidShlth)
			
			' draw armhole
			Call DrawFrontArmhole(NeckPt, ShoulderPt, FChest, FArmDepth)
			
			ArmscyeTop.X = ShoulderPt.X + 0.25 - udtSetting.FChestWidth
			ArmscyeTop.Y = (udtMeas.Cf - Depth) / 2 + Depth + udtSetting.FChestLevel
			
			''draw dart to waist
			AddLineBP(gdpMidFCenterPt, P0)
			' P0 and P1 are unchanged since the Front edge. The subs called in between are outside
			' this module and cannot touch its private fields, so the Side Front edge matches the
			' Front edge.
			dpP0.X = P1.X
			dpP0.Y = P1.Y + 0.25
			AddArcBP(P0, dpP0, P1)
			AddLineBP(WaistLeftDart, P1)
			
			' draw grainline
			dpP0.X = - FChest + 2
			dpP0.Y = FinLength + 3
			dpP1.X = - FChest + 2
			dpP1.Y = Depth
			DrawGrainline(dpP0, dpP1)
			
			' draw waist darts
			' fitted doesn't need them
			If udtStyle.WaistFit <> 3 Then
				Call DrawFrontSideDarts(FArmDepth, FSideHem)
			End If
			
			' draw waist height/torso length
			Call DrawGoredTorsoFront(FArmDepth, ArmscyeTop)
			
			' name sideseams
			dpP0.X = FArmDepth.X + 3
			dpP0.Y = FArmDepth.Y - 1
			gsPieceName = "Side Front"
			DrawText(dpP0, 102)
			
			' add seams if requested
			If giGarmentType <> 5 And udtSetting.SeamAll > 0 Then AddSeams(100, colUFront, True)
			If giGarmentType <> 5 And udtSetting.SeamAll > 0 Then AddSeams(102, colUSFront, True)
			
			' separate the pieces for lining/underlining
			Call GetSeparatePiecesFrontOffset(dpP0)
			Call SeparatePieces(102, dpP0)
			
		Catch excep As Exception
			GeneralError(System.Reflection.MethodBase.GetCurrentMethod.Name, excep)
		End Try
		
	End Sub
	
End Module
