' Drafts the front and back skirt pieces for the decorative X-yoke, double-U-yoke, U-yoke and
' straight darted styles. Each routine first fills module-level points from GetSkirtDimensions and
' the hemline calculators, then derives yoke and panel points. It draws each piece into the layer
' chosen by the latest GetLayer call, then adds seams, labels and piece separation keyed by a
' shared piece id such as 128 - 20. Points like P0, P1, dpP0 and dpP1 are shared scratch fields
' that are reassigned between drawings, so the order of assignments and draw calls decides which
' coordinates each piece gets.
Option Strict Off
Option Explicit On

Partial Module modDecoSkirts
	
	'*************SKIRT SEPARATION VARIABLES*****************
	
	
	
	
	
	Friend Sub DecoXYokeSkirtFront()
		
		Try 
		'Deco X Pieces
		
		modMarkings.GetLayer(iLayerNum, colLayerColor, 1)
		
		modCalcSkirtDarts.GetSkirtDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FSideHip, BSideHip, FCwd, BCwd, FWaist, BWaist, FDart, BDart)
		modCalcSkirtDarts.CalcOneFrontSkirtDartPoint(RDart1, LDart1, DartPt1)
		
		'TO PUT SIDEHEM EVEN WITH CFHEM POINT
		modCalcSkirtLengths.CalcFrontSkirtHemline(CfHem, FSideHip, FSideHem)
		' FMidHip sits 0.25 above the side hip and serves as the middle point for the waist-to-hip
		' side arc. FSideHem is forced straight below the hip and level with CfHem, so the side
		' seam starts vertical before the flare routine adjusts the points.
		FMidHip.X = FSideHip.X
		FMidHip.Y = FSideHip.Y + 0.25
		FSideHem.X = FSideHip.X
		FSideHem.Y = CfHem.Y
		dAngle = modCalc.INCHtoRAD(FSideHip, FSideHem, modStructures.udtSetting.HemFlare)
		modSkirtsFlared.CalcFrontFlaredSideseam(CfWaistPt, FSideWaist, FSideHip, FMidHip, FSideHem, FWaist, DartPt1, RDart1, LDart1)
		
		
		'YOKE POINTS
		modFunctionCalls.LocatePtArc(FSideWaist, FMidHip, FSideHip, udtSetting.LYokeDepth, SsYokePt)
		' The centre-front yoke point drops 3 more than the side depth, giving the deep point of
		' the X at centre front.
		CfYokePt.X = CfWaistPt.X
		CfYokePt.Y = CfWaistPt.Y - (udtSetting.LYokeDepth + 3)
		
		dpP0.X = CfWaistPt.X
		dpP0.Y = CfWaistPt.Y - udtSetting.LYokeDepth
		' P0 is the midpoint between a point LYokeDepth down centre front and the side yoke point,
		' so it marks the outer end of the upper X arm.
		modCalc.LocateMid(dpP0, SsYokePt, P0)
		LegLength = modCalc.LINELENGTH(P0, CfYokePt)
		' The negative distance puts P1 on the far side of CfYokePt from P0. Negating X mirrors it
		' back across x = 0, so CfYokePt–P0 and CfYokePt–P1 form the two arms of the X. For
		' example, CfYokePt (0,-8) and P0 (4,-6) give (-4,-10), and then P1 = (4,-10).
		modCalc.Locate(CfYokePt, P0, -LegLength, P1)
		P1.X = -P1.X
		P1.Y = P1.Y
		
		
		' dpP1, 0.25 left of the centre hem, is only an arc middle point. FCenterHem is the
		' midpoint of the hem arc, and CenterHemPt0 lies 0.25 along it from the side, serving as
		' the middle point when the side panel's hem arc is drawn.
		dpP1.X = CfHem.X - 0.25
		dpP1.Y = CfHem.Y
		modCalc.LocateMidArc(CfHem, dpP1, FSideHem, FCenterHem)
		modFunctionCalls.LocatePtArc(FSideHem, dpP1, CfHem, 0.25, CenterHemPt0)
		
		
		modSkirtClosures.SkirtYokeFrontSeams(CfWaistPt, CfYokePt, iLayerNum, colLayerColor)
		
		' The waist arc bows through a point 0.25 left of centre front. Its length goes to
		' gdFWaistLength for use by other code.
		dpP1.X = -0.25
		dpP1.Y = CfWaistPt.Y
		modFunctionCalls.AddArcBP(CfWaistPt, dpP1, FSideWaist)
		modLIBGlobals.gdFWaistLength = modCalc.LENGTHOFARC(CfWaistPt, dpP1, FSideWaist)
		
		modFunctionCalls.AddLineBP(CfYokePt, P0)
		modFunctionCalls.AddLineBP(P0, SsYokePt)
		modFunctionCalls.AddLineBP(FSideWaist, SsYokePt)
		modMarkings.CircleMarking(CfYokePt)
		modMarkings.RectangleMarking(P0)
		
		
		' The side front panel goes on its own layer. It repeats the yoke's lower edge as its top
		' and runs the X leg down to the unrotated FCenterHem.
		modMarkings.GetLayer(iLayerNum, colLayerColor, 7)
		modFunctionCalls.AddLineBP(CfYokePt, P0)
		
		modFunctionCalls.AddLineBP(P0, SsYokePt)
		
		modFunctionCalls.AddLineBP(CfYokePt, P1)
		modFunctionCalls.AddLineBP(P1, FCenterHem)
		
		modFunctionCalls.AddArcBP(SsYokePt, FMidHip, FSideHip)
		
		
		modFunctionCalls.AddLineBP(FSideHip, FSideHem)
		modMarkings.FilledRectangleMarking(FSideHip)
		modFunctionCalls.AddArcBP(FSideHem, CenterHemPt0, FCenterHem)
		
		modMarkings.CircleMarking(CfYokePt)
		modMarkings.FilledCircleMarking(P1)
		modMarkings.RectangleMarking(P0)
		
		
		' The grainline starts 1 right of and 2 below the side hip and runs straight down to y =
		' 2.
		dpP0.X = FSideHip.X + 1
		dpP0.Y = FSideHip.Y - 2
		dpP1.X = dpP0.X
		dpP1.Y = 2
		modMarkings.DrawGrainline(dpP0, dpP1)
		
		'Have straight across with curve on FCenterHem
		modMarkings.GetLayer(iLayerNum, colLayerColor, 3)
		
		
		modSkirtClosures.SkirtYokeFrontSeams(CfYokePt, CfHem, iLayerNum, colLayerColor)
		
		modFunctionCalls.AddLineBP(CfYokePt, P1)
		' LinePt keeps the P1-to-hem length and rotates FCenterHem by twice the flare angle, which
		' flares the centre panel. The side panel was already drawn with the original point, so
		' this overwrite must stay after it.
		LegLength = modCalc.LINELENGTH(P1, FCenterHem)
		modCalc.LinePt(P1, FCenterHem, LegLength, -(dAngle * 2), FCenterHem)
		modFunctionCalls.AddLineBP(P1, FCenterHem)
		
		dpP1.X = CfHem.X - 0.25
		dpP1.Y = CfHem.Y
		modFunctionCalls.AddArcBP(FCenterHem, dpP1, CfHem)
		
		' The hemline total uses the full CfHem–FSideHem arc through dpP1 plus the stored
		' extension, not the rotated centre panel edge.
		modLIBGlobals.gdFHemline = modCalc.LENGTHOFARC(CfHem, dpP1, FSideHem) + modLIBGlobals.gdFHemlineExt
		modMarkings.CircleMarking(CfYokePt)
		
		modMarkings.FilledCircleMarking(P1)
		
		' Seam allowances are added to all three pieces only when SeamAll is positive, and each
		' uses its own layer colour.
		If modStructures.udtSetting.SeamAll > 0 Then modMarkings.AddSeams((128 - 20), modLayerConstants.colLFront, True)
		If modStructures.udtSetting.SeamAll > 0 Then modMarkings.AddSeams((128 - 17), modLayerConstants.colLCFront, True)
		If modStructures.udtSetting.SeamAll > 0 Then modMarkings.AddSeams((128 - 19), modLayerConstants.colLSFront, True)
		
		dpP0.X = -3
		dpP0.Y = CfWaistPt.Y - 1
		' gsPieceName is read by the text routine, so it must be set before each label call. The
		' piece id passed alongside matches the one used for seams and separation.
		modLIBGlobals.gsPieceName = "Skirt Yoke Front"
		modText.DrawStyleText(dpP0, 128 - 20)
		
		dpP0.X = -3
		dpP0.Y = P1.Y - 1
		modLIBGlobals.gsPieceName = "Skirt Center Front"
		modText.DrawText(dpP0, 128 - 17)
		
		dpP0.X = FSideHip.X + 2
		dpP0.Y = FSideHip.Y
		modLIBGlobals.gsPieceName = "Skirt Side Front"
		modText.DrawText(dpP0, 128 - 19)
		
		' SeparatePieces shifts the centre panel and the side panel by different offsets so they
		' no longer overlap the yoke, which is left in place.
		dpP0.X = 7
		dpP0.Y = -4
		modMarkings.SeparatePieces(128 - 17, dpP0)
		
		dpP0.X = 0
		dpP0.Y = -4
		modMarkings.SeparatePieces(128 - 19, dpP0)
		
		
		Catch ex As Exception
		Dim ProcName As String = System.Reflection.MethodBase.GetCurrentMethod.Name()
		modErrorCodes.GeneralError(ProcName, ex)
		End Try
		
	End Sub
	
	
	
	Friend Sub DecoDoubleUYokeSkirtFront()
		
		Try 
		'Deco Double U  Pieces
		
		modMarkings.GetLayer(iLayerNum, colLayerColor, 1)
		
		
		modCalcSkirtDarts.GetSkirtDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FSideHip, BSideHip, FCwd, BCwd, FWaist, BWaist, FDart, BDart)
		modCalcSkirtDarts.CalcOneFrontSkirtDartPoint(RDart1, LDart1, DartPt1)
		
		'TO PUT SIDEHEM EVEN WITH CFHEM POINT
		modCalcSkirtLengths.CalcFrontSkirtHemline(CfHem, FSideHip, FSideHem)
		FMidHip.X = FSideHip.X
		FMidHip.Y = FSideHip.Y + 0.25
		FSideHem.X = FSideHip.X
		FSideHem.Y = CfHem.Y
		dAngle = modCalc.INCHtoRAD(FSideHip, FSideHem, modStructures.udtSetting.HemFlare)
		modSkirtsFlared.CalcFrontFlaredSideseam(CfWaistPt, FSideWaist, FSideHip, FMidHip, FSideHem, FWaist, DartPt1, RDart1, LDart1)
		
		
		'YOKE POINTS
		modFunctionCalls.LocatePtArc(FSideWaist, FMidHip, FSideHip, modStructures.udtSetting.LYokeDepth / 2, SsYokePt)
		CfYokePt.X = CfWaistPt.X
		CfYokePt.Y = CfWaistPt.Y - modStructures.udtSetting.LYokeDepth
		
		dpP0.X = CfWaistPt.X
		dpP0.Y = CfWaistPt.Y - modStructures.udtSetting.LYokeDepth / 2
		modCalc.LocateMid(dpP0, SsYokePt, P0)
		LegLength = modCalc.LINELENGTH(P0, CfYokePt)
		' As in the X yoke, P1 mirrors P0 through CfYokePt. Subtracting 0.5 before negating shifts
		' it an extra 0.5 outward.
		modCalc.Locate(CfYokePt, P0, -LegLength, P1)
		P1.X = -(P1.X - 0.5)
		P1.Y = P1.Y
		
		dpP1.X = CfHem.X - 0.25
		dpP1.Y = CfHem.Y
		modCalc.LocateMidArc(CfHem, dpP1, FSideHem, FCenterHem)
		modFunctionCalls.LocatePtArc(FSideHem, dpP1, CfHem, 0.25, CenterHemPt0)
		
		' P1R lies on centre front 2 below the yoke point and is the bottom of the second U band.
		P1R.X = CfWaistPt.X
		P1R.Y = CfYokePt.Y - 2
		
		modMarkings.GetLayer(iLayerNum, colLayerColor, 1)
		
		'Put the yoke and top of center front together so that no seam lines are drawn
		modSkirtClosures.SkirtYokeFrontSeams(CfWaistPt, CfYokePt, iLayerNum, colLayerColor)
		
		dpP1.X = -0.25
		dpP1.Y = CfWaistPt.Y
		modFunctionCalls.AddArcBP(CfWaistPt, dpP1, FSideWaist)
		
		modLIBGlobals.gdFWaistLength = modCalc.LENGTHOFARC(CfWaistPt, dpP1, FSideWaist)
		
		' PanelStyle 3 gives a squared corner: a horizontal line from CfYokePt to a point 1 right
		' of P0, then up to P0. Any other style curves from CfYokePt through a point 0.25 left of
		' it to P0.
		Select Case (modStructures.udtStyle.PanelStyle)
			Case 3
				dpP0.X = P0.X + 1
				dpP0.Y = CfYokePt.Y
				modFunctionCalls.AddLineBP(P0, dpP0)
				modFunctionCalls.AddLineBP(CfYokePt, dpP0)
			Case Else
				P0Center.X = CfYokePt.X - 0.25
				P0Center.Y = CfYokePt.Y
				modFunctionCalls.AddArcBP(CfYokePt, P0Center, P0)
		End Select
		
		modFunctionCalls.AddLineBP(P0, SsYokePt)
		modFunctionCalls.AddLineBP(FSideWaist, SsYokePt)
		modMarkings.CircleMarking(CfYokePt)
		modMarkings.RectangleMarking(P0)
		
		modMarkings.GetLayer(iLayerNum, colLayerColor, 7)
		
		' The band between the yoke and P1R is drawn on its own layer, with the yoke's lower edge
		' repeated as its top.
		modSkirtClosures.SkirtYokeFrontSeams(CfYokePt, P1R, iLayerNum, colLayerColor)
		
		
		Select Case (modStructures.udtStyle.PanelStyle)
			Case 3
				dpP0.X = P0.X + 1
				dpP0.Y = CfYokePt.Y
				modFunctionCalls.AddLineBP(P0, dpP0)
				modFunctionCalls.AddLineBP(CfYokePt, dpP0)
			Case Else
				modFunctionCalls.AddArcBP(CfYokePt, P0Center, P0)
		End Select
		
		modFunctionCalls.AddLineBP(P0, SsYokePt)
		
		Select Case (modStructures.udtStyle.PanelStyle)
			Case 3
				P1.X = P0.X + 1
				P1.Y = P1R.Y
				modFunctionCalls.AddLineBP(P1R, P1)
			Case Else
				P1Center.X = P1R.X - 0.25
				P1Center.Y = P1R.Y
				modFunctionCalls.AddArcBP(P1, P1Center, P1R)
		End Select
		
		modFunctionCalls.AddLineBP(P1, FCenterHem)
		
		modFunctionCalls.AddArcBP(SsYokePt, FMidHip, FSideHip)
		
		
		modFunctionCalls.AddLineBP(FSideHip, FSideHem)
		modMarkings.FilledRectangleMarking(FSideHip)
		modFunctionCalls.AddArcBP(FSideHem, CenterHemPt0, FCenterHem)
		
		modMarkings.CircleMarking(CfYokePt)
		modMarkings.FilledCircleMarking(P1)
		modMarkings.RectangleMarking(P0)
		modMarkings.DrawDiamondMarking(P1R)
		
		
		dpP0.X = FSideHip.X + 1
		dpP0.Y = FSideHip.Y - 2
		dpP1.X = dpP0.X
		dpP1.Y = 2
		modMarkings.DrawGrainline(dpP0, dpP1)
		
		'Have straight across with curve on FCenterHem
		modMarkings.GetLayer(iLayerNum, colLayerColor, 3)
		
		modSkirtClosures.SkirtYokeFrontSeams(P1R, CfHem, iLayerNum, colLayerColor)
		
		Select Case (modStructures.udtStyle.PanelStyle)
			Case 3
				modFunctionCalls.AddLineBP(P1R, P1)
			Case Else
				modFunctionCalls.AddArcBP(P1, P1Center, P1R)
		End Select
		
		LegLength = modCalc.LINELENGTH(P1, FCenterHem)
		' The lower panel's hem point is swung by twice the flare angle around P1, exactly as in
		' the X yoke.
		modCalc.LinePt(P1, FCenterHem, LegLength, -(dAngle * 2), FCenterHem)
		modFunctionCalls.AddLineBP(P1, FCenterHem)
		
		dpP1.X = CfHem.X - 0.25
		dpP1.Y = CfHem.Y
		modFunctionCalls.AddArcBP(FCenterHem, dpP1, CfHem)
		
		modLIBGlobals.gdFHemline = modCalc.LENGTHOFARC(CfHem, dpP1, FSideHem) + modLIBGlobals.gdFHemlineExt
		modMarkings.DrawDiamondMarking(P1R)
		
		modMarkings.FilledCircleMarking(P1)
		
		
		If modStructures.udtSetting.SeamAll > 0 Then modMarkings.AddSeams((128 - 20), modLayerConstants.colLFront, True)
		If modStructures.udtSetting.SeamAll > 0 Then modMarkings.AddSeams((128 - 17), modLayerConstants.colLCFront, True)
		If modStructures.udtSetting.SeamAll > 0 Then modMarkings.AddSeams((128 - 19), modLayerConstants.colLSFront, True)
		
		dpP0.X = -3
		dpP0.Y = CfWaistPt.Y - 1
		modLIBGlobals.gsPieceName = "Skirt Yoke Front"
		modText.DrawStyleText(dpP0, 128 - 20)
		
		dpP0.X = -3
		dpP0.Y = P1.Y - 1
		modLIBGlobals.gsPieceName = "Skirt Center Front"
		modText.DrawText(dpP0, 128 - 17)
		
		dpP0.X = FSideHip.X + 2
		dpP0.Y = FSideHip.Y
		modLIBGlobals.gsPieceName = "Skirt Side Front"
		modText.DrawText(dpP0, 128 - 19)
		
		dpP0.X = 7
		dpP0.Y = -4
		modMarkings.SeparatePieces(128 - 17, dpP0)
		
		' The side panel is offset by -1 in X here, where the X-yoke routine uses 0.
		dpP0.X = -1
		dpP0.Y = -4
		modMarkings.SeparatePieces(128 - 19, dpP0)
		
		Catch ex As Exception
		Dim ProcName As String = System.Reflection.MethodBase.GetCurrentMethod.Name()
		modErrorCodes.GeneralError(ProcName, ex)
		End Try
		
	End Sub
	
	
	
	
	
	Friend Sub DecoUYokeSkirtFront()
		
		
		Try 
		'Deco U Pieces
		
		modMarkings.GetLayer(iLayerNum, colLayerColor, 1)
		
		
		modCalcSkirtDarts.GetSkirtDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FSideHip, BSideHip, FCwd, BCwd, FWaist, BWaist, FDart, BDart)
		
		'TO PUT SIDEHEM EVEN WITH CFHEM POINT
		modCalcSkirtLengths.CalcFrontSkirtHemline(CfHem, FSideHip, FSideHem)
		' The waist line depends on LWaist: casing styles 2, 3, 5 and 12, elastic darts for 8, and
		' otherwise one to three front darts or a plain straight waist when the dart count is
		' anything else.
		modDartCalculations.GetHip(FHip, BHip)
		FMidHip.X = FSideHip.X
		FMidHip.Y = FSideHip.Y + 0.25
		
		Select Case modStructures.udtStyle.LWaist
			Case 2, 3, 5, 12
				modWaistCasings.DrawSkirtFrontCasing(CfWaistPt, FSideWaist, FSideHip)
				
			Case 8
				modCalcSkirtDarts.DrawElasticFrontSkirtDarts(FSideWaist, RDart1, LDart1, DartPt1, RDart2, LDart2, DartPt2)
				
			Case Else
				If modStructures.udtStyle.NumFWaistDarts = 1 Then
					modCalcSkirtDarts.DrawOneFrontSkirtDart()
				ElseIf udtStyle.NumFWaistDarts = 2 Then 
					modCalcSkirtDarts.DrawTwoFrontSkirtDarts()
				ElseIf udtStyle.NumFWaistDarts = 3 Then 
					modCalcSkirtDarts.DrawThreeFrontSkirtDarts()
				Else
					modFunctionCalls.AddLineBP(CfWaistPt, FSideWaist)
				End If
		End Select
		
		
		'YOKE POINTS
		modFunctionCalls.LocatePtArc(FSideWaist, FMidHip, FSideHip, modStructures.udtSetting.LYokeDepth / 3, SsYokePt)
		CfYokePt.X = CfWaistPt.X
		CfYokePt.Y = CfWaistPt.Y - modStructures.udtSetting.LYokeDepth
		P0Center.X = CfYokePt.X - 0.25
		P0Center.Y = CfYokePt.Y
		
		dpP0.X = CfWaistPt.X
		dpP0.Y = CfWaistPt.Y - modStructures.udtSetting.LYokeDepth / 3
		LegLength = modCalc.LINELENGTH(dpP0, SsYokePt)
		modCalc.Locate(SsYokePt, dpP0, LegLength / 3, P0)
		
		modSkirtClosures.SkirtYokeFrontSeams(CfWaistPt, CfYokePt, iLayerNum, colLayerColor)
		modFunctionCalls.AddArcBP(CfYokePt, P0Center, P0)
		
		modFunctionCalls.AddLineBP(P0, SsYokePt)
		modFunctionCalls.AddLineBP(FSideWaist, SsYokePt)
		modMarkings.CircleMarking(CfYokePt)
		modMarkings.RectangleMarking(P0)
		
		modMarkings.GetLayer(iLayerNum, colLayerColor, 7)
		modMarkings.DrawCF(CfYokePt, CfHem)
		modMarkings.CircleMarking(CfYokePt)
		modFunctionCalls.AddArcBP(CfYokePt, P0Center, P0)
		modFunctionCalls.AddLineBP(P0, SsYokePt)
		
		modFunctionCalls.AddArcBP(SsYokePt, FMidHip, FSideHip)
		modMarkings.FilledRectangleMarking(FSideHip)
		
		modMarkings.RectangleMarking(P0)
		
		modFunctionCalls.AddLineBP(FSideHip, FSideHem)
		
		' P0 is reused here after its yoke marking. It now sits PleatWidth right of the yoke
		' point, and P1 lies below it at hem level, outlining the centre-front pleat extension.
		P0.X = CfYokePt.X + modStructures.udtSetting.PleatWidth
		P0.Y = CfYokePt.Y
		
		P1.X = P0.X
		P1.Y = CfHem.Y
		modFunctionCalls.AddLineBP(CfYokePt, P0)
		
		modMarkings.DrawMarkings(P0, P1)
		modMarkings.DrawHemline(CfHem, P1)
		
		modDrawHemShapes.SkirtFrontHemShapes(CfHem, FSideHem)
		
		' With seams on, the pleat edge gets a seam allowance and the hem gets a fold line
		' HemWidth above CfHem, running from centre front out to the pleat edge.
		If modStructures.udtSetting.SeamAll > 0 Then
			modMarkings.DrawVerticalCenterSeams(P0, modStructures.udtSetting.SeamAll, True, 1)
			
			dpP0.X = CfHem.X
			dpP0.Y = CfHem.Y - modStructures.udtSetting.HemWidth
			dpP1.X = P1.X
			dpP1.Y = dpP0.Y
			modMarkings.DrawHemline(dpP0, dpP1)
			
			modMarkings.DrawVerticalCenterSeams(P1, modStructures.udtSetting.HemWidth, False,  1)
		End If
		
		' The U yoke produces only two pieces, so seams, labels and separation apply only to the
		' yoke and front ids.
		If modStructures.udtSetting.SeamAll > 0 Then modMarkings.AddSeams((128 - 20), modLayerConstants.colLFront, True)
		
		If modStructures.udtSetting.SeamAll > 0 Then modMarkings.AddSeams((128 - 19), modLayerConstants.colLSFront, True)
		
		dpP0.X = -3
		dpP0.Y = CfWaistPt.Y - 2
		modLIBGlobals.gsPieceName = "Skirt Yoke Front"
		modText.DrawStyleText(dpP0, 128 - 20)
		
		dpP0.X = -3
		dpP0.Y = CfYokePt.Y - 2
		modLIBGlobals.gsPieceName = "Skirt Front"
		modText.DrawText(dpP0, 128 - 19)
		
		dpP0.X = 0
		dpP0.Y = -5
		modMarkings.SeparatePieces(128 - 19, dpP0)
		
		Catch ex As Exception
		Dim ProcName As String = System.Reflection.MethodBase.GetCurrentMethod.Name()
		modErrorCodes.GeneralError(ProcName, ex)
		End Try
		
	End Sub
	
	
	
	
	
	Friend Sub DecoStraightDartedSkirtFront()
		
		Try 
		
		modMarkings.GetLayer(iLayerNum, colLayerColor, 1)
		
		
		modCalcSkirtDarts.GetSkirtDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FSideHip, BSideHip, FCwd, BCwd, FWaist, BWaist, FDart, BDart)
		
		modCalcSkirtLengths.CalcFrontSkirtHemline(CfHem, FSideHip, FSideHem)
		' The straight front is one piece, so centre-front seams run straight from waist to hem,
		' and the waist uses the same LWaist and dart-count choice as the U yoke.
		modSkirtClosures.SkirtFrontSeams(CfWaistPt, CfHem)
		
		
		Select Case modStructures.udtStyle.LWaist
			Case 2, 3, 5, 12
				modWaistCasings.DrawSkirtFrontCasing(CfWaistPt, FSideWaist, FSideHip)
				
			Case 8
				modCalcSkirtDarts.DrawElasticFrontSkirtDarts(FSideWaist, RDart1, LDart1, DartPt1, RDart2, LDart2, DartPt2)
				
			Case Else
				If modStructures.udtStyle.NumFWaistDarts = 1 Then
					modCalcSkirtDarts.DrawOneFrontSkirtDart()
				ElseIf modStructures.udtStyle.NumFWaistDarts = 2 Then 
					modCalcSkirtDarts.DrawTwoFrontSkirtDarts()
				ElseIf modStructures.udtStyle.NumFWaistDarts = 3 Then 
					modCalcSkirtDarts.DrawThreeFrontSkirtDarts()
				Else
					modFunctionCalls.AddLineBP(CfWaistPt, FSideWaist)
				End If
		End Select
		
		FMidHip.X = FSideHip.X
		FMidHip.Y = FSideHip.Y + 0.25
		
		modFunctionCalls.AddArcBP(FSideWaist, FMidHip, FSideHip)
		modMarkings.FilledRectangleMarking(FSideHip)
		
		modFunctionCalls.AddLineBP(FSideHip, FSideHem)
		modDrawHemShapes.SkirtFrontHemShapes(CfHem, FSideHem)
		' Seated figures get an extra hip dart between the side waist and side hip.
		If modStructures.udtMeas.SeatedFigure Then modSlackStyles.DrawFrontHipDart(FSideWaist, FSideHip)
		
		If modStructures.udtSetting.SeamAll > 0 Then modMarkings.AddSeams((128 - 20), modLayerConstants.colLFront, True)
		
		dpP0.X = -6
		dpP0.Y = CfWaistPt.Y - 4
		modLIBGlobals.gsPieceName = "Skirt Front"
		modText.DrawStyleText(dpP0, 128 - 20)
		' The kick pleat is drawn last, after the label, and only when FKickPleat is set.
		If modStructures.udtStyle.FKickPleat Then modMarkings.DrawFrontKickPleat(0)
		
		Catch ex As Exception
		Dim ProcName As String = System.Reflection.MethodBase.GetCurrentMethod.Name()
		modErrorCodes.GeneralError(ProcName, ex)
		End Try
		
	End Sub
	
	Friend Sub DecoStraightDartedSkirtBack()
		
		' The back piece uses layer 2 and mirrors the straight front: back hemline, centre-back
		' seams, waist treatment chosen by LWaist and NumBWaistDarts, side arc and hem shapes.
		modMarkings.GetLayer(iLayerNum, colLayerColor, 2)
		
		modCalcSkirtDarts.GetSkirtDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FSideHip, BSideHip, FCwd, BCwd, FWaist, BWaist, FDart, BDart)
		
		
		modCalcSkirtLengths.CalcBackSkirtHemline(CbHem, BSideHip, BSideHem)

		modSkirtClosures.SkirtBackSeams(CbWaistPt, CbHem)

		Select Case modStructures.udtStyle.LWaist
			Case 2, 3, 5, 12
				modWaistCasings.DrawSkirtBackCasing(CbWaistPt, BSideWaist, BSideHip)
				
			Case 8
				modCalcSkirtDarts.DrawElasticBackSkirtDarts(BSideWaist)
				
			Case Else
				Select Case modStructures.udtStyle.NumBWaistDarts
					Case 1
						modCalcSkirtDarts.DrawOneBackSkirtDart()
					Case 2
						modCalcSkirtDarts.DrawTwoBackSkirtDarts()
					Case 3
						modCalcSkirtDarts.DrawThreeBackSkirtDarts()
					Case Else
						modFunctionCalls.AddLineBP(CbWaistPt, BSideWaist)
				End Select
		End Select
		
		BMidHip.X = BSideHip.X
		BMidHip.Y = BSideHip.Y + 0.25
		modFunctionCalls.AddArcBP(BSideWaist, BMidHip, BSideHip)
		modFunctionCalls.AddLineBP(BSideHip, BSideHem)
		modMarkings.FilledRectangleMarking(BSideHip)
		
		modDrawHemShapes.SkirtBackHemShapes(CbHem, BSideHem)
		If modStructures.udtMeas.SeatedFigure Then modSlackStyles.DrawBackHipDart(BSideWaist, BSideHip)
		
		If modStructures.udtSetting.SeamAll > 0 Then modMarkings.AddSeams(128 - 15, modLayerConstants.colLBack, True)
		' Garment types 3 and 16 need BClosure = 1 for a back kick pleat, while others need
		' LClosure = 4. Both also need HemlineTreatment 0 and BKickPleat set.
		Select Case modLIBGlobals.giGarmentType
			Case 3, 16
				If modStructures.udtStyle.BClosure = 1 And modStructures.udtStyle.HemlineTreatment = 0 And modStructures.udtStyle.BKickPleat Then modMarkings.DrawBackKickPleat(0)
			Case Else
				If modStructures.udtStyle.LClosure = 4 And modStructures.udtStyle.HemlineTreatment = 0 And modStructures.udtStyle.BKickPleat Then modMarkings.DrawBackKickPleat(0)
		End Select
		
		' The label is placed 2 inside the negated body width.
		dpP0.X = -(modLIBGlobals.gdBodyWidth - 2)
		dpP0.Y = CbWaistPt.Y - 4
		modLIBGlobals.gsPieceName = "Skirt Back"
		modText.DrawText(dpP0, 128 - 15)
		
		' The back piece is shifted in X by the front side-hip X, with no vertical offset.
		dpP0.X = FSideHip.X
		dpP0.Y = 0
		modMarkings.SeparatePieces(128 - 15, dpP0)
		
	End Sub
	
	
	
End Module
