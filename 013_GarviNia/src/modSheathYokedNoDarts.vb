' Drafts the front and back bodice pieces of a sheath that uses a yoke instead of darts, in
' shoulder, armscye, chest and neckline variants, plus a tuxedo-style front yoke. Each front
' method gathers the chest, waist, hip and extension widths, places the arm-depth point, builds
' the armhole and the yoke seam, opens the lower piece for yoke gathers, then adds the side seam,
' optional waist darts, the skirt extension, a label and seam allowances. Each back method mirrors
' this from a center back at X = -gdBodyWidth, and ends by separating the back piece and keeping
' its X offset in gdBackXOffset. The back methods take their side seam length from
' gdFSideseamLength, which the front methods write, so a back matches whichever front ran last.
' Working points live in module-level fields that keep their values between calls; the front
' methods report exceptions through GeneralError, while the back methods let them reach the
' caller.
Option Strict Off
Option Explicit On
Module modSheathYokedNoDarts
	
	'Local Variables
	Dim YokeDepth As Double
	
	''' <summary>
	''' Working points shared by every drafting method here, filled mostly by helper calls that
	''' write into their last arguments; they keep their values from one call to the next.
	''' </summary>
	Dim FArmDepth As Point2d, BArmDepth As Point2d
	Dim SideTop As Point2d, SideBottom As Point2d
	Dim ShoulderPt As Point2d, NeckPt As Point2d, BNeckPt As Point2d
	Dim UArmMid As Point2d, LArmMid As Point2d
	''' <summary>
	''' Intermediate value in the front chest-line calculation only; see the trace where Depth is
	''' adjusted.
	''' </summary>
	Dim CbWaist As Double
	Dim FSideWaist As Point2d
	Dim BSideWaist As Point2d
	Dim ArmscyeTop As Point2d
	Dim dpP0 As Point2d
	Dim dpP1 As Point2d
	Dim dpP2 As Point2d
	Dim P0 As Point2d
	Dim FChest As Double, BChest As Double
	''' <summary>
	''' Chest-line level: Cb / 2 on the back and Cb / 2 - 0.625 on the front after adjustment;
	''' several labels are also placed at this Y.
	''' </summary>
	Dim Depth As Double
	''' <summary>
	''' Angle from INCHtoRAD, used to swing points about the side waist to add yoke gathers on
	''' non-fitted styles.
	''' </summary>
	Dim FWaist As Double, LegLength As Double, FHip As Double, BHip As Double, dAngle As Double, BustAdj As Double, BWaist As Double
	Dim FExtension As Double, BExtension As Double
	Dim FrontFinLength As Double, BackFinLength As Double
	Dim SideFrontFinLength As Double, SideBackFinLength As Double
	Dim CfPt As Point2d, YokeCFPt As Point2d, CfHem As Point2d
	Dim CbPt As Point2d, CbHem As Point2d, YokeCbPt As Point2d
	Dim YokeSsPt As Point2d
	''' <summary>
	''' Layer number and color from GetLayer, passed on to the skirt drafting helpers.
	''' </summary>
	Dim iLayerNum As Integer
	Dim colLayerColor As System.Drawing.Color
	
	''' <summary>
	''' Front with a yoke seam from center front to the shoulder point; with Cf 15, FNeckDepth 3 and
	''' FYokeDepth 2, the center front neck point is at Y 12 and the yoke level at Y 10.
	''' </summary>
	Friend Sub SheathNoDartShoulderYokeFront()
		
		
		Try
			' The finished lengths come first because FrontFinLength ends the side line that
			' places the arm depth below.
			GetSkirtFinLength(FrontFinLength, BackFinLength, SideFrontFinLength, SideBackFinLength)
			
			'Calculate Bust Cup Adjustment
			BustCupAdjustment(BustAdj)
			
			'Get Front and Back Chest
			GetChest(FChest, BChest)
			GetWaist(FWaist, BWaist)
			GetHip(FHip, BHip)
			GetExtensions(FExtension, BExtension)
			CalcNeckline()
			CalcNeckShoulderPoints(BustAdj)
			GetFrontSideWaist(FChest, FWaist, FHip, FSideWaist)
			'To Calculate Front Outline Anchor at Waist
			Depth = (udtMeas.Cf / 3) * 2
			' if wl <> bcwl thn correct
			CbWaist = Depth + 1 - (udtMeas.Cb / 2)
			' Substituting CbWaist gives Depth = Cb / 2 - 0.625, whatever Cf is: with Cf 15 and Cb
			' 16, Depth starts at 10, CbWaist is 10 + 1 - 8 = 3, and Depth becomes 10 - 2.625 =
			' 7.375, which is 0.625 short of the back's Cb / 2 of 8.
			Depth = Depth - (CbWaist - 0.375)
			dpP0.X = -FChest : dpP0.Y = Depth
			dpP1.X = -FHip : dpP1.Y = FrontFinLength
			' The arm depth is placed Armdrop along the line from the chest point (-FChest, Depth)
			' toward the hip point at the finished length, so it follows the slope of the side
			' line, and it is then moved 0.5 in Y.
			Locate(dpP0, dpP1, udtSetting.Armdrop, FArmDepth)
			FArmDepth.Y = FArmDepth.Y + 0.5
			
			'Drafting Front Garment Side Seams
			gdFSideseamLength = LINELENGTH(FArmDepth, FSideWaist)
			
			'Draft Front Armhole
			CalcFrontShoulderPt(NeckPt, ShoulderPt)
			CalcFrontArmhole(FArmDepth, UArmMid, ArmscyeTop, LArmMid, ArmscyeTop)
			' Same yoke level as on the center front line, FYokeDepth short of the neck point;
			' ShoulderYokeFront receives it together with the neck and shoulder points.
			YokeDepth = udtMeas.Cf - udtSetting.FNeckDepth - udtSetting.FYokeDepth
			
			'Draft Front Yoke
			ShoulderYokeFront(NeckPt, ShoulderPt, BustAdj, YokeDepth)
			
			CfPt.X = 0 : CfPt.Y = udtMeas.Cf - udtSetting.FNeckDepth
			CfHem.X = 0 : CfHem.Y = FrontFinLength - udtSetting.CfExtension
			YokeCFPt.X = 0 : YokeCFPt.Y = YokeDepth
			
			'Draw Center Front Lines
			
			GetLayer(iLayerNum, colLayerColor, 1)
			DrawAlternateCenterFront(YokeCFPt, FrontFinLength, FExtension, idRule100, colUFront)
			
			' Yoke gathers widen the lower front along the yoke seam. A fitted waist shifts the
			' shoulder, armhole and arm-depth points sideways by YokeGathers, so the side seam
			' moves parallel; any other fit swings the same points about the side waist, so the
			' waist stays put and the extra width grows toward the top.
			Select Case udtStyle.WaistFit
				Case modStructures.EWaistFit.cnstWaistFitted
					
					If udtSetting.YokeGathers <> 0 Then
						ShoulderPt.X = ShoulderPt.X - udtSetting.YokeGathers
						UArmMid.X = UArmMid.X - udtSetting.YokeGathers
						ArmscyeTop.X = ArmscyeTop.X - udtSetting.YokeGathers
						FArmDepth.X = FArmDepth.X - udtSetting.YokeGathers
					End If
					
				Case Else
					
					If udtSetting.YokeGathers <> 0 Then
						' INCHtoRAD turns the gather amount measured at FArmDepth into an angle
						' about FSideWaist; LinePt then re-places each point at its own distance
						' from the side waist, turned by that angle.
						dAngle = INCHtoRAD(FSideWaist, FArmDepth, udtSetting.YokeGathers)
						LegLength = LINELENGTH(ShoulderPt, FSideWaist)
						LinePt(FSideWaist, ShoulderPt, LegLength, dAngle, ShoulderPt)
						LegLength = LINELENGTH(UArmMid, FSideWaist)
						LinePt(FSideWaist, UArmMid, LegLength, dAngle, UArmMid)
						LegLength = LINELENGTH(ArmscyeTop, FSideWaist)
						LinePt(FSideWaist, ArmscyeTop, LegLength, dAngle, ArmscyeTop)
						' After rotation the armscye top is set halfway between shoulder and arm
						' depth, plus FChestLevel: shoulder Y 2 and arm depth Y 9 give 2 - (-3.5)
						' = 5.5, and a chest level of 0.5 makes it 6.
						ArmscyeTop.Y = ShoulderPt.Y - (((ShoulderPt.Y - FArmDepth.Y) / 2)) + udtSetting.FChestLevel
						LegLength = LINELENGTH(FArmDepth, FSideWaist)
						LinePt(FSideWaist, FArmDepth, LegLength, dAngle, FArmDepth)
					End If
					
			End Select
			
			' A curved yoke gets a middle point 0.25 in from center front at the yoke level, so
			' the arc from the shoulder reaches YokeCFPt close to level; every other style draws a
			' straight seam.
			Select Case udtStyle.YokeStyle
				Case modStructures.EYokeStyle.cnstYokeCurved
					
					dpP1.X = -0.25 : dpP1.Y = YokeCFPt.Y
					Call AddArcBP(ShoulderPt, dpP1, YokeCFPt)
					
				Case Else
					Call AddLineBP(YokeCFPt, ShoulderPt)
			End Select
			
			' The upper armhole runs from the shoulder through UArmMid to the armscye top, and its
			' arc length goes to gdFArmTop.
			Call AddArcBP(ShoulderPt, UArmMid, ArmscyeTop)
			gdFArmTop = LENGTHOFARC(ShoulderPt, UArmMid, ArmscyeTop)
			' The lower armhole's middle point is set to the armscye top's X and 0.25 less in Y,
			' replacing whatever LArmMid held from CalcFrontArmhole.
			LArmMid.X = ArmscyeTop.X
			LArmMid.Y = ArmscyeTop.Y - 0.25
			Call AddArcBP(ArmscyeTop, LArmMid, FArmDepth)
			gdFArmBot = LENGTHOFARC(ArmscyeTop, LArmMid, FArmDepth)
			' Total front armhole length is the sum of the two arc lengths, held in globals
			' declared outside this module.
			gdFArmLength = gdFArmTop + gdFArmBot
			' The front armscye top gets a filled rectangle marking; the back methods use a filled
			' circle.
			FilledRectangleMarking(ArmscyeTop)
			
			'Garment side seam
			gdFSideseamLength = LINELENGTH(FSideWaist, FArmDepth)
			
			'Drafting Front Waist Darts
			DrawSheathFrontSideseam(FArmDepth, SideTop, SideBottom, FSideWaist)
			
			' Waist darts are drafted only when the style asks for at least one.
			If udtStyle.NumFTorsoDarts > 0 Then SheathFrontWaistDarts()
			
			'Drafting Front Adaption
			If giGarmentType <> modStructures.ECategory.cnstCategoryShorts Then DrawSheathFrontSkirt(FSideWaist, FHip, iLayerNum, colLayerColor)
			
			' The label goes 4 units in from center front at chest level, with gsPieceName set
			' beside the anchor for the label call.
			dpP0.X = -4 : dpP0.Y = Depth : gsPieceName = "Front"
			DrawStyleText(dpP0, idRule100)
			
			' Seam allowances are added only for garments other than shorts and only when SeamAll
			' is positive.
			If giGarmentType <> modStructures.ECategory.cnstCategoryShorts And udtSetting.SeamAll > 0 Then AddSeams(idRule100, colUFront, True)
			
		Catch ex As Exception
			' The exception is reported under this method's own name, read through reflection, and
			' goes no further.
			GeneralError(System.Reflection.MethodBase.GetCurrentMethod.Name, ex)
		End Try
		
	End Sub
	
	''' <summary>
	''' Mirrors the shoulder-yoke front: center back lies at X = -gdBodyWidth, the chest line is Cb
	''' / 2, and the side seam length comes from gdFSideseamLength, written by the front.
	''' </summary>
	Friend Sub SheathNoDartShoulderYokeBack()
		
		
		'Call this function for front/back length calculations
		GetSkirtFinLength(FrontFinLength, BackFinLength, SideFrontFinLength, SideBackFinLength)
		
		'Get Front and Back Chest
		GetChest(FChest, BChest)
		GetHip(FHip, BHip)
		GetBackSideWaist(BChest, BWaist, BHip, BSideWaist)
		Depth = udtMeas.Cb / 2
		' Back chest width is measured in from center back, so with gdBodyWidth 20 and BChest 9
		' the arm depth lands at X = -11.
		BArmDepth.X = -(gdBodyWidth - BChest) : BArmDepth.Y = Depth
		
		BNeckPt.X = gdpBNeckPt.X : BNeckPt.Y = gdpBNeckPt.Y
		ShoulderPt.X = gdpBShldPt.X : ShoulderPt.Y = gdpBShldPt.Y
		' The back shoulder point is re-placed along the back neck-to-shoulder line at distance
		' gdFShLth. Next the arm depth slides from the back side waist by gdFSideseamLength, so
		' the back side seam equals the front, and its X is then reset to the chest width so only
		' the new Y is kept.
		Locate(BNeckPt, ShoulderPt, gdFShLth, ShoulderPt)
		
		'Drafting Back Side Wiast Point and Back Armscye Depth Point
		Locate(BSideWaist, BArmDepth, gdFSideseamLength, BArmDepth)
		
		'Drawing Back Garment Side Seams
		BArmDepth.X = -(gdBodyWidth - BChest)
		
		'Draft Back Armhole
		CalcBackArmhole(ShoulderPt, BArmDepth, UArmMid, ArmscyeTop, LArmMid, ArmscyeTop)
		' Back yoke level is BYokeDepth short of the center back neck point, Cb - BNeckDepth.
		YokeDepth = udtMeas.Cb - udtSetting.BNeckDepth - udtSetting.BYokeDepth
		
		'Getting Back Extension
		GetExtensions(FExtension, BExtension)
		
		ShoulderYokeBack(BNeckPt, ShoulderPt, YokeDepth)
		CbPt.X = -gdBodyWidth : CbPt.Y = YokeDepth
		CbHem.X = -gdBodyWidth : CbHem.Y = BackFinLength - udtSetting.CbExtension
		YokeCbPt.X = -gdBodyWidth : YokeCbPt.Y = YokeDepth
		GetLayer(iLayerNum, colLayerColor, 2)
		DrawAlternateCenterBack(YokeCbPt, BackFinLength, BExtension, idRule104, colUBack)
		' The gather logic mirrors the front: the fitted case shifts by +YokeGathers and also puts
		' the arm depth back on the chest line Depth, while other fits rotate by -dAngle, the
		' opposite turn to the front.
		Select Case udtStyle.WaistFit
			Case modStructures.EWaistFit.cnstWaistFitted
				
				ShoulderPt.X = ShoulderPt.X + udtSetting.YokeGathers
				UArmMid.X = UArmMid.X + udtSetting.YokeGathers
				ArmscyeTop.X = ArmscyeTop.X + udtSetting.YokeGathers
				BArmDepth.X = BArmDepth.X + udtSetting.YokeGathers
				BArmDepth.Y = Depth
				
			Case Else
				
				dAngle = INCHtoRAD(BSideWaist, BArmDepth, udtSetting.YokeGathers)
				LegLength = LINELENGTH(ShoulderPt, BSideWaist)
				LinePt(BSideWaist, ShoulderPt, LegLength, -dAngle, ShoulderPt)
				LegLength = LINELENGTH(UArmMid, BSideWaist)
				LinePt(BSideWaist, UArmMid, LegLength, -dAngle, UArmMid)
				LegLength = LINELENGTH(ArmscyeTop, BSideWaist)
				LinePt(BSideWaist, ArmscyeTop, LegLength, -dAngle, ArmscyeTop)
				' The armscye top is set halfway between shoulder and arm depth plus BChestLevel,
				' as on the front.
				ArmscyeTop.Y = ShoulderPt.Y - (((ShoulderPt.Y - BArmDepth.Y) / 2)) + udtSetting.BChestLevel
				LegLength = LINELENGTH(BArmDepth, BSideWaist)
				LinePt(BSideWaist, BArmDepth, LegLength, -dAngle, BArmDepth)
				
		End Select
		
		Select Case udtStyle.YokeStyle
			Case modStructures.EYokeStyle.cnstYokeCurved
				
				' A curved back yoke gets a middle point 0.25 in from center back at the yoke
				' level.
				dpP1.X = -(gdBodyWidth - 0.25) : dpP1.Y = YokeCbPt.Y
				Call AddArcBP(ShoulderPt, dpP1, YokeCbPt)
				
			Case Else
				Call AddLineBP(YokeCbPt, ShoulderPt)
		End Select
		
		Call AddArcBP(ShoulderPt, UArmMid, ArmscyeTop)
		gdBArmTop = LENGTHOFARC(ShoulderPt, UArmMid, ArmscyeTop)
		' The lower back armhole uses the scratch point dpP1, at the armscye top's X and 0.25 less
		' in Y, as its middle point.
		dpP1.X = ArmscyeTop.X
		dpP1.Y = ArmscyeTop.Y - 0.25
		Call AddArcBP(ArmscyeTop, dpP1, BArmDepth)
		gdBArmBot = LENGTHOFARC(ArmscyeTop, dpP1, BArmDepth)
		' The back armhole length is the sum of both arcs and is kept in globals, as on the front.
		gdBArmLength = gdBArmTop + gdBArmBot
		FilledCircleMarking(ArmscyeTop)
		
		'Drawing Back Garment Side seams
		DrawSheathBackSideseam(BArmDepth, BSideWaist)
		
		If udtStyle.NumBTorsoDarts > 0 Then SheathBackWaistDarts()
		
		'Drafting Back Adaption
		If giGarmentType <> modStructures.ECategory.cnstCategoryShorts Then DrawSheathBackSkirt(BSideWaist, BHip, iLayerNum, colLayerColor)
		
		' The label goes 2 units in from center back at chest level.
		dpP0.X = -(gdBodyWidth - 2) : dpP0.Y = Depth : gsPieceName = "Back"
		DrawText(dpP0, idRule104)
		If giGarmentType <> modStructures.ECategory.cnstCategoryShorts And udtSetting.SeamAll > 0 Then AddSeams(idRule104, colUBack, True)
		' GetSeparatePiecesBackOffset fills dpP0 with an offset, SeparatePieces is called with it
		' for the back rule, and its X is kept in gdBackXOffset.
		GetSeparatePiecesBackOffset(dpP0)
		SeparatePieces(idRule104, dpP0)
		gdBackXOffset = dpP0.X
		
	End Sub
	
	''' <summary>
	''' The yoke seam ends at the armscye top instead of the shoulder, so the shoulder and upper
	''' armhole go to ArmscyeYokeFront, and only the lower arc is drawn and measured here.
	''' </summary>
	Friend Sub SheathNoDartArmscyeYokeFront()
		
		' These locals hide the module-level points of the same names, so the values set here stay
		' inside this method.
		Dim CfPt As Point2d, YokeCFPt As Point2d, CfHem As Point2d
		
		Try
			
			GetSkirtFinLength(FrontFinLength, BackFinLength)
			'Calculate Bust Cup Adjustment
			BustCupAdjustment(BustAdj)
			'Get Front and Back Chest
			GetChest(FChest, BChest)
			GetHip(FHip, BHip)
			GetWaist(FWaist, BWaist)
			GetExtensions(FExtension, BExtension)
			CalcNeckline()
			CalcNeckShoulderPoints(BustAdj)
			GetFrontSideWaist(FChest, FWaist, FHip, FSideWaist)
			
			'To Calculate Front Outline Anchor at Waist
			Depth = (udtMeas.Cf / 3) * 2
			' if wl <> bcwl thn correct
			CbWaist = Depth + 1 - (udtMeas.Cb / 2)
			Depth = Depth - (CbWaist - 0.375)
			dpP0.X = -FChest : dpP0.Y = Depth
			dpP1.X = -FHip : dpP1.Y = FrontFinLength
			Locate(dpP0, dpP1, udtSetting.Armdrop, FArmDepth)
			FArmDepth.Y = FArmDepth.Y + 0.5
			
			'Drafting Front Garment Side Seams
			gdFSideseamLength = LINELENGTH(FArmDepth, FSideWaist)
			
			'Draft Front Armhole
			CalcFrontShoulderPt(NeckPt, ShoulderPt)
			CalcFrontArmhole(FArmDepth, UArmMid, ArmscyeTop, LArmMid, ArmscyeTop)
			
			'Calculate Yoke Depth
			If udtStyle.YokeStyle = 1 Then ' pointed
				' Style value 1 is taken as pointed: the yoke level equals the armscye top's Y.
				' Otherwise it sits FYokeDepth short of it; an armscye top at Y 6 with FYokeDepth
				' 1.5 gives 4.5.
				YokeDepth = ArmscyeTop.Y
			Else
				YokeDepth = ArmscyeTop.Y - udtSetting.FYokeDepth
			End If
			
			'Draft Front Yoke
			ArmscyeYokeFront(ShoulderPt, ArmscyeTop, UArmMid, BustAdj, YokeDepth)
			
			CfPt.X = 0 : CfPt.Y = YokeDepth
			CfHem.X = 0 : CfHem.Y = FrontFinLength - udtSetting.CfExtension
			YokeCFPt.X = 0 : YokeCFPt.Y = YokeDepth
			
			'Draw Center Front Lines
			
			GetLayer(iLayerNum, colLayerColor, 1)
			DrawAlternateCenterFront(CfPt, FrontFinLength, FExtension, idRule100, colUFront)
			
			' Only the armscye top and arm depth move for gathers, since the shoulder part of the
			' armhole belongs to the yoke in this variant.
			Select Case udtStyle.WaistFit
				Case modStructures.EWaistFit.cnstWaistFitted
					
					ArmscyeTop.X = ArmscyeTop.X - udtSetting.YokeGathers
					FArmDepth.X = FArmDepth.X - udtSetting.YokeGathers
					
				Case Else
					
					dAngle = INCHtoRAD(FSideWaist, FArmDepth, udtSetting.YokeGathers)
					LegLength = LINELENGTH(ArmscyeTop, FSideWaist)
					LinePt(FSideWaist, ArmscyeTop, LegLength, dAngle, ArmscyeTop)
					ArmscyeTop.Y = ShoulderPt.Y - (((ShoulderPt.Y - FArmDepth.Y) / 2)) + udtSetting.FChestLevel
					LegLength = LINELENGTH(FArmDepth, FSideWaist)
					LinePt(FSideWaist, FArmDepth, LegLength, dAngle, FArmDepth)
			End Select
			
			Select Case udtStyle.YokeStyle
				Case modStructures.EYokeStyle.cnstYokePointed
					
					' A pointed yoke puts the armscye top back on the yoke level after the gather
					' step may have moved it, so the seam and armhole meet at that point.
					ArmscyeTop.Y = YokeDepth
					Call AddLineBP(YokeCFPt, ArmscyeTop)
					
				Case modStructures.EYokeStyle.cnstYokeCurved
					
					dpP1.X = -0.25 : dpP1.Y = YokeCFPt.Y
					Call AddArcBP(ArmscyeTop, dpP1, YokeCFPt)
					
				Case Else
					
					Call AddLineBP(YokeCFPt, ArmscyeTop)
			End Select
			
			LArmMid.X = ArmscyeTop.X
			LArmMid.Y = ArmscyeTop.Y - 0.25
			Call AddArcBP(ArmscyeTop, LArmMid, FArmDepth)
			gdFArmBot = LENGTHOFARC(ArmscyeTop, LArmMid, FArmDepth)
			' Only the lower arc is measured here, so gdFArmLength adds it to gdFArmTop as that
			' global stands.
			gdFArmLength = gdFArmTop + gdFArmBot
			FilledRectangleMarking(ArmscyeTop)
			
			'Drafting Front Waist Darts
			DrawSheathFrontSideseam(FArmDepth, SideTop, SideBottom, FSideWaist)
			
			If udtStyle.NumFTorsoDarts > 0 Then SheathFrontWaistDarts()
			
			'Drafting Front Adaption
			If giGarmentType <> modStructures.ECategory.cnstCategoryShorts Then DrawSheathFrontSkirt(FSideWaist, FHip, iLayerNum, colLayerColor)
			
			' The label sits 2 units from the yoke level, which is lower on this piece than the
			' chest line.
			dpP0.X = -4 : dpP0.Y = YokeCFPt.Y - 2 : gsPieceName = "Front"
			DrawStyleText(dpP0, idRule100)
			If giGarmentType <> modStructures.ECategory.cnstCategoryShorts And udtSetting.SeamAll > 0 Then AddSeams(idRule100, colUFront, True)
			
		Catch ex As Exception
			GeneralError(System.Reflection.MethodBase.GetCurrentMethod.Name, ex)
		End Try
		
	End Sub
	
	Friend Sub SheathNoDartArmscyeYokeBack()
		
		' These locals hide the module-level points of the same names for the length of this
		' method.
		Dim CbPt As Point2d, CbHem As Point2d, YokeCbPt As Point2d
		
		'Call this function for front/back length calculations
		GetSkirtFinLength(FrontFinLength, BackFinLength)
		'Get Front and Back Chest
		GetChest(FChest, BChest)
		GetHip(FHip, BHip)
		GetBackSideWaist(BChest, BWaist, BHip, BSideWaist)
		Depth = udtMeas.Cb / 2
		BArmDepth.X = -(gdBodyWidth - BChest) : BArmDepth.Y = Depth
		
		BNeckPt.X = gdpBNeckPt.X : BNeckPt.Y = gdpBNeckPt.Y
		ShoulderPt.X = gdpBShldPt.X : ShoulderPt.Y = gdpBShldPt.Y
		Locate(BNeckPt, ShoulderPt, gdFShLth, ShoulderPt)
		
		'Drafting Back Side Wiast Point and Back Armscye Depth Point
		Locate(BSideWaist, BArmDepth, gdFSideseamLength, BArmDepth)
		
		'Drawing Back Garment Side Seams
		BArmDepth.X = -(gdBodyWidth - BChest)
		
		'Draft Back Armhole
		CalcBackArmhole(ShoulderPt, BArmDepth, UArmMid, ArmscyeTop, LArmMid, ArmscyeTop)
		
		'Calculate Yoke Depth
		If udtStyle.YokeStyle = 1 Then ' pointed
			' Same pointed rule as the front, using BYokeDepth for the other styles.
			YokeDepth = ArmscyeTop.Y
		Else
			YokeDepth = ArmscyeTop.Y - udtSetting.BYokeDepth
		End If
		GetExtensions(FExtension, BExtension)
		
		'Draft Back Yoke
		ArmscyeYokeBack(BNeckPt, ShoulderPt, UArmMid, ArmscyeTop, YokeDepth)
		
		CbPt.X = -gdBodyWidth : CbPt.Y = YokeDepth
		CbHem.X = -gdBodyWidth : CbHem.Y = BackFinLength - udtSetting.CbExtension
		YokeCbPt.X = -gdBodyWidth : YokeCbPt.Y = YokeDepth
		
		'Draw Center Back Lines
		GetLayer(iLayerNum, colLayerColor, 2)
		DrawAlternateCenterBack(YokeCbPt, BackFinLength, BExtension, idRule104, colUBack)
		
		Select Case udtStyle.WaistFit
			Case modStructures.EWaistFit.cnstWaistFitted
				
				' Only the armscye top and arm depth shift; the fitted case also returns the arm
				' depth to the chest line.
				ArmscyeTop.X = ArmscyeTop.X + udtSetting.YokeGathers
				BArmDepth.X = BArmDepth.X + udtSetting.YokeGathers
				BArmDepth.Y = Depth
				
			Case Else
				
				dAngle = INCHtoRAD(BSideWaist, BArmDepth, udtSetting.YokeGathers)
				LegLength = LINELENGTH(ArmscyeTop, BSideWaist)
				LinePt(BSideWaist, ArmscyeTop, LegLength, -dAngle, ArmscyeTop)
				' The re-levelled armscye top is halfway between shoulder and arm depth plus
				' BChestLevel, as in the shoulder variant.
				ArmscyeTop.Y = ShoulderPt.Y - (((ShoulderPt.Y - BArmDepth.Y) / 2)) + udtSetting.BChestLevel
				LegLength = LINELENGTH(BArmDepth, BSideWaist)
				LinePt(BSideWaist, BArmDepth, LegLength, -dAngle, BArmDepth)
				
		End Select
		
		Select Case udtStyle.YokeStyle
			Case modStructures.EYokeStyle.cnstYokePointed
				
				' A pointed back yoke puts the armscye top back on the yoke level before the
				' straight seam is drawn.
				ArmscyeTop.Y = YokeDepth
				Call AddLineBP(YokeCbPt, ArmscyeTop)
				
			Case modStructures.EYokeStyle.cnstYokeCurved
				
				dpP1.X = -(gdBodyWidth - 0.25) : dpP1.Y = YokeCbPt.Y
				Call AddArcBP(ArmscyeTop, dpP1, YokeCbPt)
				
			Case Else
				
				Call AddLineBP(YokeCbPt, ArmscyeTop)
		End Select
		
		dpP1.X = ArmscyeTop.X
		dpP1.Y = ArmscyeTop.Y - 0.25
		Call AddArcBP(ArmscyeTop, dpP1, BArmDepth)
		gdBArmBot = LENGTHOFARC(ArmscyeTop, dpP1, BArmDepth)
		' As on the front, only the lower back arc is measured, and gdBArmTop is used as it
		' stands.
		gdBArmLength = gdBArmTop + gdBArmBot
		FilledCircleMarking(ArmscyeTop)
		
		'Drawing Back Garment Side seam
		DrawSheathBackSideseam(BArmDepth, BSideWaist)
		
		If udtStyle.NumBTorsoDarts > 0 Then SheathBackWaistDarts()
		
		'Drafting Back Adaption
		If giGarmentType <> modStructures.ECategory.cnstCategoryShorts Then DrawSheathBackSkirt(BSideWaist, BHip, iLayerNum, colLayerColor)
		
		dpP0.X = -(gdBodyWidth - 2) : dpP0.Y = Depth : gsPieceName = "Back"
		DrawText(dpP0, idRule104)
		If giGarmentType <> modStructures.ECategory.cnstCategoryShorts And udtSetting.SeamAll > 0 Then AddSeams(idRule104, colUBack, True)
		GetSeparatePiecesBackOffset(dpP0)
		SeparatePieces(idRule104, dpP0)
		gdBackXOffset = dpP0.X
		
	End Sub
	
	''' <summary>
	''' The yoke seam crosses to a point on the side seam instead of the armhole; the armhole points
	''' go to ChestYokeFront, and this method draws no armhole arcs of its own.
	''' </summary>
	Friend Sub SheathNoDartChestYokeFront()
		
		
		Try
			'Call this function for front/back length calculations
			GetSkirtFinLength(FrontFinLength, BackFinLength, SideFrontFinLength, SideBackFinLength)
			
			'Calculate Bust Cup Adjustment
			BustCupAdjustment(BustAdj)
			
			'Get Front and Back Chest/Waist/Hip
			GetChest(FChest, BChest)
			GetWaist(FWaist, BWaist)
			GetHip(FHip, BHip)
			GetExtensions(FExtension, BExtension)
			CalcNeckline()
			CalcNeckShoulderPoints(BustAdj)
			GetFrontSideWaist(FChest, FWaist, FHip, FSideWaist)
			
			'To Calculate Front Outline Anchor at Waist
			Depth = (udtMeas.Cf / 3) * 2
			' if wl <> bcwl thn correct
			CbWaist = Depth + 1 - (udtMeas.Cb / 2)
			Depth = Depth - (CbWaist - 0.375)
			dpP0.X = -FChest : dpP0.Y = Depth
			dpP1.X = -FHip : dpP1.Y = FrontFinLength
			Locate(dpP0, dpP1, udtSetting.Armdrop, FArmDepth)
			FArmDepth.Y = FArmDepth.Y + 0.5
			
			'Drafting Front Garment Side Seams
			gdFSideseamLength = LINELENGTH(FArmDepth, FSideWaist)
			
			'Draft Front Armhole
			CalcFrontShoulderPt(NeckPt, ShoulderPt)
			CalcFrontArmhole(FArmDepth, UArmMid, ArmscyeTop, LArmMid, ArmscyeTop)
			
			'Draft Front SideSeam Yoke Depth Point
			Locate(FArmDepth, FSideWaist, udtSetting.FYokeDepth, YokeSsPt)
			
			CfPt.X = 0 : CfPt.Y = udtMeas.Cf - udtSetting.FNeckDepth
			CfHem.X = 0 : CfHem.Y = FrontFinLength - udtSetting.CfExtension
			' YokeSsPt was placed FYokeDepth along the side seam from the arm depth toward the
			' side waist, and the center front end of the yoke starts level with it.
			YokeCFPt.X = 0 : YokeCFPt.Y = YokeSsPt.Y
			
			'Draft Front Yoke
			ChestYokeFront(ShoulderPt, YokeSsPt, ArmscyeTop, UArmMid, LArmMid, FArmDepth, BustAdj)
			
			'Draw Center From Lines
			YokeSsPt.X = YokeSsPt.X - udtSetting.YokeGathers
			' The side point has just moved by YokeGathers. Curved and cut styles raise the center
			' front end by FYokeDepth from the side point's Y, giving a sloped seam, while other
			' styles keep it level.
			Select Case udtStyle.YokeStyle
				Case modStructures.EYokeStyle.cnstYokeCurved, modStructures.EYokeStyle.cnstYokeCut
					YokeCFPt.Y = YokeSsPt.Y - udtSetting.FYokeDepth
			End Select
			
			Call GetLayer(iLayerNum, colLayerColor, 1)
			DrawAlternateCenterFront(YokeCFPt, FrontFinLength, FExtension, idRule100, colUFront)
			
			Select Case udtStyle.YokeStyle
				Case modStructures.EYokeStyle.cnstYokeCurved
					
					dpP1.X = -0.25 : dpP1.Y = YokeCFPt.Y
					' The curved seam runs from the side point through a middle point 0.25 in from
					' center front to the center front end.
					Call AddArcBP(YokeSsPt, dpP1, YokeCFPt)
					
				Case Else
					
					Call AddLineBP(YokeCFPt, YokeSsPt)
			End Select
			
			'Garment side seam
			Call DrawSheathFrontSideseam(YokeSsPt, SideTop, SideBottom, FSideWaist)
			' With the yoke point on the side seam, the recorded side seam length is the sum of
			' the two straight pieces through it; the back methods read this value.
			gdFSideseamLength = LINELENGTH(FArmDepth, YokeSsPt) + LINELENGTH(YokeSsPt, FSideWaist)
			
			If udtStyle.NumFTorsoDarts > 0 Then SheathFrontWaistDarts()
			
			If giGarmentType <> modStructures.ECategory.cnstCategoryShorts Then DrawSheathFrontSkirt(FSideWaist, FHip, iLayerNum, colLayerColor)
			
			' The label sits 1 unit from the center front yoke level.
			dpP0.X = -4 : dpP0.Y = YokeCFPt.Y - 1 : gsPieceName = "Front"
			DrawStyleText(dpP0, idRule100)
			If giGarmentType <> modStructures.ECategory.cnstCategoryShorts And udtSetting.SeamAll > 0 Then AddSeams(idRule100, colUFront, True)
			
		Catch ex As Exception
			GeneralError(System.Reflection.MethodBase.GetCurrentMethod.Name, ex)
		End Try
		
	End Sub
	
	''' <summary>
	''' Back of the chest yoke: the yoke point is placed BYokeDepth along the back side seam from
	''' the arm depth, and the yoke meets center back level with it or raised by BYokeDepth.
	''' </summary>
	Friend Sub SheathNoDartChestYokeBack()
		
		'Call this function for front/back length calculations
		GetSkirtFinLength(FrontFinLength, BackFinLength, SideFrontFinLength, SideBackFinLength)
		
		'Get Front and Back Chest/Waist/Hip
		GetChest(FChest, BChest)
		GetWaist(FWaist, BWaist)
		GetHip(FHip, BHip)
		
		GetBackSideWaist(BChest, BWaist, BHip, BSideWaist)
		Depth = udtMeas.Cb / 2
		BArmDepth.X = -(gdBodyWidth - BChest) : BArmDepth.Y = Depth
		
		BNeckPt.X = gdpBNeckPt.X : BNeckPt.Y = gdpBNeckPt.Y
		ShoulderPt.X = gdpBShldPt.X : ShoulderPt.Y = gdpBShldPt.Y
		Locate(BNeckPt, ShoulderPt, gdFShLth, ShoulderPt)
		
		'Drafting Back Side Wiast Point and Back Armscye Depth Point
		Locate(BSideWaist, BArmDepth, gdFSideseamLength, BArmDepth)
		
		'Drawing Back Garment Side Seams
		BArmDepth.X = -(gdBodyWidth - BChest)
		
		'Draft Back Armhole
		CalcBackArmhole(ShoulderPt, BArmDepth, UArmMid, ArmscyeTop, LArmMid, ArmscyeTop)
		
		'Getting Back Extension
		GetExtensions(FExtension, BExtension)
		
		'Draft Back Side Seam Yoke Depth Point
		Locate(BArmDepth, BSideWaist, udtSetting.BYokeDepth, YokeSsPt)
		
		' CbPt and CbHem are set here; the center back line itself is drawn from YokeCbPt.
		CbPt.X = -gdBodyWidth : CbPt.Y = YokeDepth
		CbHem.X = -gdBodyWidth : CbHem.Y = BackFinLength - udtSetting.CbExtension
		YokeCbPt.X = -gdBodyWidth : YokeCbPt.Y = YokeSsPt.Y
		
		'Draft Back Yoke
		ChestYokeBack(BNeckPt, ShoulderPt, YokeSsPt, UArmMid, ArmscyeTop, BArmDepth)
		
		'Draw Center Back Lines
		YokeSsPt.X = YokeSsPt.X + udtSetting.YokeGathers
		
		Select Case udtStyle.YokeStyle
			Case modStructures.EYokeStyle.cnstYokeCurved, modStructures.EYokeStyle.cnstYokeCut
				YokeCbPt.Y = YokeSsPt.Y - udtSetting.BYokeDepth
		End Select
		
		GetLayer(iLayerNum, colLayerColor, 2)
		DrawAlternateCenterBack(YokeCbPt, BackFinLength, BExtension, idRule104, colUBack)
		
		' The cut style draws a straight seam, the curved style an arc whose middle point is 0.25
		' in from center back, and every other style a straight seam as well.
		Select Case udtStyle.YokeStyle
			Case modStructures.EYokeStyle.cnstYokeCut
				
				Call AddLineBP(YokeCbPt, YokeSsPt)
				
			Case modStructures.EYokeStyle.cnstYokeCurved
				
				dpP1.X = -(gdBodyWidth - 0.25) : dpP1.Y = YokeCbPt.Y
				Call AddArcBP(YokeCbPt, dpP1, YokeSsPt)
				
			Case Else
				
				dpP0.X = -gdBodyWidth : dpP0.Y = YokeSsPt.Y
				Call AddLineBP(YokeCbPt, YokeSsPt)
		End Select
		
		'Drawing Back Garment Side seams
		DrawSheathBackSideseam(YokeSsPt, BSideWaist)
		
		If udtStyle.NumBTorsoDarts > 0 Then SheathBackWaistDarts()
		
		'Drafting Back Adaption
		If giGarmentType <> modStructures.ECategory.cnstCategoryShorts Then DrawSheathBackSkirt(BSideWaist, BHip, iLayerNum, colLayerColor)
		
		' The label sits 5 units from the center back yoke level.
		dpP0.X = -(gdBodyWidth - 2) : dpP0.Y = YokeCbPt.Y - 5 : gsPieceName = "Back"
		DrawText(dpP0, idRule104)
		If giGarmentType <> modStructures.ECategory.cnstCategoryShorts And udtSetting.SeamAll > 0 Then AddSeams(idRule104, colUBack, True)
		GetSeparatePiecesBackOffset(dpP0)
		SeparatePieces(idRule104, dpP0)
		gdBackXOffset = dpP0.X
		
	End Sub
	
	''' <summary>
	''' The yoke seam runs straight from the center front neck point to the armscye top, so the
	''' neckline depth sets the yoke's center front end.
	''' </summary>
	Friend Sub SheathNoDartNeckYokeFront()
		
		
		Try
			'Call this function for front/back length calculations
			GetSkirtFinLength(FrontFinLength, BackFinLength, SideFrontFinLength, SideBackFinLength)
			
			'Calculate Bust Cup Adjustment
			BustCupAdjustment(BustAdj)
			
			'Get Front and Back Chest
			GetChest(FChest, BChest)
			GetWaist(FWaist, BWaist)
			GetHip(FHip, BHip)
			GetExtensions(FExtension, BExtension)
			CalcNeckline()
			CalcNeckShoulderPoints(BustAdj)
			GetFrontSideWaist(FChest, FWaist, FHip, FSideWaist)
			
			'To Calculate Front Armdepth
			Depth = (udtMeas.Cf / 3) * 2
			' if wl <> bcwl thn correct
			CbWaist = Depth + 1 - (udtMeas.Cb / 2)
			Depth = Depth - (CbWaist - 0.375)
			dpP0.X = -FChest : dpP0.Y = Depth
			dpP1.X = -FHip : dpP1.Y = FrontFinLength
			Locate(dpP0, dpP1, udtSetting.Armdrop, FArmDepth)
			FArmDepth.Y = FArmDepth.Y + 0.5
			
			'Drafting Front Garment Side Seams
			gdFSideseamLength = LINELENGTH(FArmDepth, FSideWaist)
			
			'Draft Front Armhole
			CalcFrontShoulderPt(NeckPt, ShoulderPt)
			CalcFrontArmhole(FArmDepth, UArmMid, ArmscyeTop, LArmMid, ArmscyeTop)
			
			'Draft Front Neckline Depth Point
			CfPt.X = 0 : CfPt.Y = udtMeas.Cf - udtSetting.FNeckDepth + BustAdj * 2
			CfHem.X = 0 : CfHem.Y = FrontFinLength - udtSetting.CfExtension
			YokeCFPt.X = 0 : YokeCFPt.Y = CfPt.Y
			
			'Draft Front Yoke
			NecklineYokeFront(ShoulderPt, ArmscyeTop, UArmMid, BustAdj, CfPt.Y)
			
			GetLayer(iLayerNum, colLayerColor, 1)
			DrawAlternateCenterFront(YokeCFPt, FrontFinLength, FExtension, idRule100, colUFront)
			
			' Only the armscye top and arm depth take the gathers, as in the armscye variant.
			Select Case udtStyle.WaistFit
				Case modStructures.EWaistFit.cnstWaistFitted
					
					ArmscyeTop.X = ArmscyeTop.X - udtSetting.YokeGathers
					FArmDepth.X = FArmDepth.X - udtSetting.YokeGathers
					
				Case Else
					
					dAngle = INCHtoRAD(FSideWaist, FArmDepth, udtSetting.YokeGathers)
					LegLength = LINELENGTH(ArmscyeTop, FSideWaist)
					LinePt(FSideWaist, ArmscyeTop, LegLength, dAngle, ArmscyeTop)
					ArmscyeTop.Y = ShoulderPt.Y - (((ShoulderPt.Y - FArmDepth.Y) / 2)) + udtSetting.FChestLevel
					LegLength = LINELENGTH(FArmDepth, FSideWaist)
					LinePt(FSideWaist, FArmDepth, LegLength, dAngle, FArmDepth)
			End Select
			
			' A straight yoke seam from the center front neck point to the possibly moved armscye
			' top.
			Call AddLineBP(YokeCFPt, ArmscyeTop)
			
			LArmMid.X = ArmscyeTop.X
			LArmMid.Y = ArmscyeTop.Y - 0.25
			Call AddArcBP(ArmscyeTop, LArmMid, FArmDepth)
			gdFArmBot = LENGTHOFARC(ArmscyeTop, LArmMid, FArmDepth)
			' Only the lower arc is measured here, so the total uses gdFArmTop as it stands.
			gdFArmLength = gdFArmTop + gdFArmBot
			FilledRectangleMarking(ArmscyeTop)
			
			DrawSheathFrontSideseam(FArmDepth, SideTop, SideBottom, FSideWaist)
			
			If udtStyle.NumFTorsoDarts > 0 Then SheathFrontWaistDarts()
			
			'Drawing Front Adaption
			If giGarmentType <> modStructures.ECategory.cnstCategoryShorts Then DrawSheathFrontSkirt(FSideWaist, FHip, iLayerNum, colLayerColor)
			
			dpP0.X = -4 : dpP0.Y = Depth : gsPieceName = "Front"
			DrawStyleText(dpP0, idRule100)
			If giGarmentType <> modStructures.ECategory.cnstCategoryShorts And udtSetting.SeamAll > 0 Then AddSeams(idRule100, colUFront, True)
			
		Catch ex As Exception
			GeneralError(System.Reflection.MethodBase.GetCurrentMethod.Name, ex)
		End Try
		
	End Sub
	
	''' <summary>
	''' Back of the neckline yoke: the seam runs from the center back neck point to the armscye top.
	''' </summary>
	Friend Sub SheathNoDartNeckYokeBack()
		
		
		'Call this function for front/back length calculations
		GetSkirtFinLength(FrontFinLength, BackFinLength, SideFrontFinLength, SideBackFinLength)
		
		'Get Front and Back Chest
		GetChest(FChest, BChest)
		GetWaist(FWaist, BWaist)
		GetHip(FHip, BHip)
		GetBackSideWaist(BChest, BWaist, BHip, BSideWaist)
		Depth = udtMeas.Cb / 2
		BArmDepth.X = -(gdBodyWidth - BChest) : BArmDepth.Y = Depth
		
		'Calculatimg Back ShoulderPoint
		BNeckPt.X = gdpBNeckPt.X : BNeckPt.Y = gdpBNeckPt.Y
		ShoulderPt.X = gdpBShldPt.X : ShoulderPt.Y = gdpBShldPt.Y
		Locate(BNeckPt, ShoulderPt, gdFShLth, ShoulderPt)
		
		'Drafting Back Side Wiast Point and Back Armscye Depth Point
		Locate(BSideWaist, BArmDepth, gdFSideseamLength, BArmDepth)
		
		'Drawing Back Garment Side Seams
		BArmDepth.X = -(gdBodyWidth - BChest)
		
		'Draft Back Armhole Calculations
		CalcBackArmhole(ShoulderPt, BArmDepth, UArmMid, ArmscyeTop, LArmMid, ArmscyeTop)
		
		'Calculate Yoke Depth
		If udtStyle.YokeStyle = 1 Then ' pointed
			YokeDepth = ArmscyeTop.Y
		Else
			YokeDepth = ArmscyeTop.Y - udtSetting.BYokeDepth
		End If
		' The center back neck point is Cb - BNeckDepth and is what NecklineYokeBack receives and
		' what the center back line starts from.
		CbPt.X = -gdBodyWidth : CbPt.Y = udtMeas.Cb - udtSetting.BNeckDepth
		CbHem.X = -gdBodyWidth : CbHem.Y = BackFinLength - udtSetting.CbExtension
		YokeCbPt.X = -gdBodyWidth : YokeCbPt.Y = YokeDepth
		
		'Drawing Center Back Lines
		GetExtensions(FExtension, BExtension)
		
		NecklineYokeBack(BNeckPt, ShoulderPt, UArmMid, ArmscyeTop, CbPt.Y)
		DrawAlternateCenterBack(CbPt, BackFinLength, BExtension, idRule104, colUBack)
		GetLayer(iLayerNum, colLayerColor, 2)
		
		' The fitted case shifts and puts the arm depth back on the chest line; other fits rotate
		' by -dAngle without re-levelling the armscye top afterwards.
		Select Case udtStyle.WaistFit
			Case modStructures.EWaistFit.cnstWaistFitted
				
				ArmscyeTop.X = ArmscyeTop.X + udtSetting.YokeGathers
				BArmDepth.X = BArmDepth.X + udtSetting.YokeGathers
				BArmDepth.Y = Depth
				
			Case Else
				
				dAngle = INCHtoRAD(BSideWaist, BArmDepth, udtSetting.YokeGathers)
				LegLength = LINELENGTH(ArmscyeTop, BSideWaist)
				LinePt(BSideWaist, ArmscyeTop, LegLength, -dAngle, ArmscyeTop)
				LegLength = LINELENGTH(BArmDepth, BSideWaist)
				LinePt(BSideWaist, BArmDepth, LegLength, -dAngle, BArmDepth)
				
		End Select
		
		' A straight back yoke seam, then the lower armhole with its middle point 0.25 less in Y
		' than the armscye top.
		Call AddLineBP(CbPt, ArmscyeTop)
		dpP1.X = ArmscyeTop.X
		dpP1.Y = ArmscyeTop.Y - 0.25
		Call AddArcBP(ArmscyeTop, dpP1, BArmDepth)
		gdBArmBot = LENGTHOFARC(ArmscyeTop, dpP1, BArmDepth)
		gdBArmLength = gdBArmTop + gdBArmBot
		FilledCircleMarking(ArmscyeTop)
		
		'Drawing Back Sheath Garment Side Seams
		DrawSheathBackSideseam(BArmDepth, BSideWaist)
		
		If udtStyle.NumBTorsoDarts > 0 Then SheathBackWaistDarts()
		
		'Drafting Back Adaption
		If giGarmentType <> modStructures.ECategory.cnstCategoryShorts Then DrawSheathBackSkirt(BSideWaist, BHip, iLayerNum, colLayerColor)
		
		' The label goes 2 units in from center back at chest level.
		dpP0.X = -(gdBodyWidth - 2) : dpP0.Y = Depth : gsPieceName = "Back"
		DrawText(dpP0, idRule104)
		If giGarmentType <> modStructures.ECategory.cnstCategoryShorts And udtSetting.SeamAll > 0 Then AddSeams(idRule104, colUBack, True)
		GetSeparatePiecesBackOffset(dpP0)
		SeparatePieces(idRule104, dpP0)
		gdBackXOffset = dpP0.X
		
	End Sub
	
	''' <summary>
	''' Tuxedo front: the yoke takes only the inner half of the shoulder, and its seam drops from
	''' the neck-shoulder midpoint to the yoke level, then runs across to center front.
	''' </summary>
	Friend Sub SheathTuxedoYoke()
		
		Dim P1 As Point2d
		
		Try
			'Call this function for front/back length calculations
			GetSkirtFinLength(FrontFinLength, BackFinLength, SideFrontFinLength, SideBackFinLength)
			
			'Calculate Bust Cup Adjustment
			BustCupAdjustment(BustAdj)
			
			'Get Front and Back Chest
			GetChest(FChest, BChest)
			GetWaist(FWaist, BWaist)
			GetHip(FHip, BHip)
			GetExtensions(FExtension, BExtension)
			CalcNeckline()
			CalcNeckShoulderPoints(BustAdj)
			GetFrontSideWaist(FChest, FWaist, FHip, FSideWaist)
			
			'To Calculate Front Outline Anchor at Waist
			Depth = (udtMeas.Cf / 3) * 2
			' if wl <> bcwl thn correct
			CbWaist = Depth + 1 - (udtMeas.Cb / 2)
			Depth = Depth - (CbWaist - 0.375)
			dpP0.X = -FChest : dpP0.Y = Depth
			dpP1.X = -FHip : dpP1.Y = FrontFinLength
			Locate(dpP0, dpP1, udtSetting.Armdrop, FArmDepth)
			FArmDepth.Y = FArmDepth.Y + 0.5
			
			'Drafting Front Garment Side Seams
			gdFSideseamLength = LINELENGTH(FArmDepth, FSideWaist)
			
			'Draft Front Armhole
			CalcFrontShoulderPt(NeckPt, ShoulderPt)
			CalcFrontArmhole(FArmDepth, UArmMid, ArmscyeTop, LArmMid, ArmscyeTop)
			' P1 is the midpoint of the front shoulder line, where the yoke seam leaves the
			' shoulder.
			LocateMid(NeckPt, ShoulderPt, P1)
			' Yoke level is FYokeDepth short of the center front neck point, as in the shoulder
			' variant.
			YokeDepth = udtMeas.Cf - udtSetting.FNeckDepth - udtSetting.FYokeDepth
			
			'Draft Front Yoke
			TuxedoYokeFront(NeckPt, P1, BustAdj, YokeDepth)
			
			CfPt.X = 0 : CfPt.Y = udtMeas.Cf - udtSetting.FNeckDepth
			CfHem.X = 0 : CfHem.Y = FrontFinLength - udtSetting.CfExtension
			YokeCFPt.X = 0 : YokeCFPt.Y = YokeDepth
			
			'Draw Center Front Lines
			
			GetLayer(iLayerNum, colLayerColor, 1)
			DrawAlternateCenterFront(YokeCFPt, FrontFinLength, FExtension, idRule100, colUFront)
			
			'Vertical Line
			Select Case udtStyle.WaistFit
				Case modStructures.EWaistFit.cnstWaistFitted
					
					If udtSetting.YokeGathers <> 0 Then
						ShoulderPt.X = ShoulderPt.X - udtSetting.YokeGathers
						UArmMid.X = UArmMid.X - udtSetting.YokeGathers
						ArmscyeTop.X = ArmscyeTop.X - udtSetting.YokeGathers
						FArmDepth.X = FArmDepth.X - udtSetting.YokeGathers
					End If
					
				Case Else
					
					If udtSetting.YokeGathers <> 0 Then
						dAngle = INCHtoRAD(FSideWaist, FArmDepth, udtSetting.YokeGathers)
						LegLength = LINELENGTH(ShoulderPt, FSideWaist)
						LinePt(FSideWaist, ShoulderPt, LegLength, dAngle, ShoulderPt)
						LegLength = LINELENGTH(UArmMid, FSideWaist)
						LinePt(FSideWaist, UArmMid, LegLength, dAngle, UArmMid)
						LegLength = LINELENGTH(ArmscyeTop, FSideWaist)
						LinePt(FSideWaist, ArmscyeTop, LegLength, dAngle, ArmscyeTop)
						ArmscyeTop.Y = ShoulderPt.Y - (((ShoulderPt.Y - FArmDepth.Y) / 2)) + udtSetting.FChestLevel
						LegLength = LINELENGTH(FArmDepth, FSideWaist)
						LinePt(FSideWaist, FArmDepth, LegLength, dAngle, FArmDepth)
					End If
					
			End Select
			
			' The outer half of the shoulder, from the shoulder point to P1, is drawn on this
			' piece.
			Call AddLineBP(ShoulderPt, P1)
			
			Select Case udtStyle.YokeStyle
				Case modStructures.EYokeStyle.cnstYokeCurved
					
					' The curved style starts from a point 1 unit outward from P1 at the yoke
					' level; with P1 at X -3 that is X -2, 2 units from center front. P0 lies that
					' same 2 units along the line from there toward P1. A straight line joins P0
					' to P1, and an arc through a point 0.25 in from center front joins P0 to the
					' center front.
					dpP0.X = P1.X + 1 : dpP0.Y = YokeDepth
					dpP1.X = 0 : dpP1.Y = YokeDepth
					LegLength = LINELENGTH(dpP0, dpP1)
					Locate(dpP0, P1, LegLength, P0)
					Call AddLineBP(P0, P1)
					dpP2.X = -0.25 : dpP2.Y = YokeDepth
					Call AddArcBP(dpP1, dpP2, P0)
					
				Case modStructures.EYokeStyle.cnstYokeCut
					'New Option
					dpP0.X = 0 : dpP0.Y = YokeDepth
					' The cut style draws one straight seam from center front at the yoke level
					' directly to P1.
					Call AddLineBP(dpP0, P1)
					
				Case Else
					
					' Other styles drop straight from P1 to a corner 1 unit outward at the yoke
					' level, then run level to center front.
					dpP0.X = P1.X + 1 : dpP0.Y = YokeDepth
					dpP1.X = 0 : dpP1.Y = YokeDepth
					Call AddLineBP(dpP0, P1)
					Call AddLineBP(dpP0, dpP1)
			End Select
			
			Call AddArcBP(ShoulderPt, UArmMid, ArmscyeTop)
			gdFArmTop = LENGTHOFARC(ShoulderPt, UArmMid, ArmscyeTop)
			LArmMid.X = ArmscyeTop.X
			LArmMid.Y = ArmscyeTop.Y - 0.25
			Call AddArcBP(ArmscyeTop, LArmMid, FArmDepth)
			gdFArmBot = LENGTHOFARC(ArmscyeTop, LArmMid, FArmDepth)
			gdFArmLength = gdFArmTop + gdFArmBot
			FilledRectangleMarking(ArmscyeTop)
			
			'Draft Front Waist Darts
			DrawSheathFrontSideseam(FArmDepth, SideTop, SideBottom, FSideWaist)
			
			If udtStyle.NumFTorsoDarts > 0 Then SheathFrontWaistDarts()
			
			'Drafting Front Adaption
			If giGarmentType <> modStructures.ECategory.cnstCategoryShorts Then DrawSheathFrontSkirt(FSideWaist, FHip, iLayerNum, colLayerColor)
			
			' The label is placed 3 units from the arm depth at chest level.
			dpP0.X = FArmDepth.X + 3 : dpP0.Y = Depth : gsPieceName = "Front"
			DrawStyleText(dpP0, idRule100)
			If giGarmentType <> modStructures.ECategory.cnstCategoryShorts And udtSetting.SeamAll > 0 Then AddSeams(idRule100, colUFront, True)
			
		Catch ex As Exception
			GeneralError(System.Reflection.MethodBase.GetCurrentMethod.Name, ex)
		End Try
		
	End Sub
	
End Module
