' Drafts the back of a contoured slack and the front and back of peg-top and wrap pants as CAD
' lines, arcs and markings on per-piece layers. Each routine first fills shared module points from
' GetPantDimensions, the pant-length routine and the knee-line routine, then builds the outline
' from those points. Along the way it records crotch, waist and knee widths in global lengths. It
' finishes with seam allowances, piece labels and piece separation. Scratch points such as dpP0,
' dpP1, P0, P1, Int1 and LegLength are shared and reused, so each value must be read before the
' next step overwrites it.
Option Strict Off
Option Explicit On

Imports CADEngineCameo.NET
Partial Module modSlackStyles
	
	
	
	''' <summary>
	''' Splits the back into two pieces at a vertical through the back grain position: the centre
	''' piece goes on layer 112 and the side piece on layer 113. It shares the waist intersection
	''' Int1 and the flare angle dAngle between both halves, so the side half must run after the
	''' centre half.
	''' </summary>
	Friend Sub ContourPantBack()
		
		' GET MEASUREMENTS AND POINTS
		modCalcPantDarts.GetPantDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FMidHip, BMidHip, FSideHip, BSideHip, FCrotchPt, BCrotchPt, FMidCrotch, BMidCrotch, FWaist, BWaist, FGrain, BGrain, FHem, BHem, FCrotchExt, BCrotchExt, FDart, BDart, SDart)
		
		' GET PANT LENGTHS
		modPantLengths.SlackBackPantLength(Ss, Inseam)
		
		' GET KNEELINE
		GetBackKneeLine(BSideWaist, BSideHip, BCrotchPt, BGrain, BHem, Ss, Inseam, SsAtKnee, InseamAtKnee)
		
		' BDart is fixed at half a unit here, replacing whatever GetPantDimensions returned.
		BDart = 0.5
		
		' Point on the grain vertical at crotch height; both leg arcs bulge 0.5 either side of it.
		Dim GrainAtCrotch As modStructures.Point2d
		GrainAtCrotch.X = BSideHip.X - BGrain
		GrainAtCrotch.Y = BCrotchPt.Y
		
		
		gActiveCAD.SetLayer(-1, 112) '(BACK)
		gActiveCAD.SetColor(-1, colLBack)
		
		' Aims the waist from centre back toward side-hip X at side-waist height. BSideWaist is
		' then recomputed by Locate along that line, using BWaist plus 0.5.
		dpP1.X = BSideHip.X
		dpP1.Y = BSideWaist.Y
		LegLength = modCalculations.LineLength(CbWaistPt, dpP1)
		modCalculations.Locate(CbWaistPt, dpP1, BWaist + 0.5, BSideWaist)
		
		' Vertical line on the grain X, running from 1 above the side hip down to side-seam hem
		' height. It is used only to find where the waist crosses the grain.
		P0.X = BSideHip.X - BGrain
		P0.Y = BSideHip.Y + 1
		P1.X = BSideHip.X - BGrain
		P1.Y = Ss.Y
		
		' Int1 is where the waist line meets the grain vertical. P1 is free to be overwritten
		' right after, and it becomes the waist point 0.25 on the side of Int1 away from centre
		' back.
		modCalculations.FindInt(CbWaistPt, dpP1, P0, P1, Int1)
		modCalculations.Locate(Int1, CbWaistPt, -0.25, P1)
		
		' P2 is 0.25 toward centre back, so the two waist ends of the style line sit 0.5 apart.
		modCalculations.Locate(Int1, CbWaistPt, 0.25, P2)
		dpP0.X = Int1.X
		dpP0.Y = BSideHip.Y + 1
		' The centre back piece ends at P2, and its style line drops to 1 above hip level at
		' Int1's X.
		modFunctionCalls.AddLineBP(P2, dpP0)
		modFunctionCalls.AddLineBP(CbWaistPt, P2)
		
		modFunctionCalls.AddArcBP(BMidHip, BMidCrotch, BCrotchPt)
		
		' Back crotch length is the straight centre-back segment plus the curved crotch arc.
		LegLength = modCalculations.LENGTHOFARC(BMidHip, BMidCrotch, BCrotchPt)
		modFunctionCalls.AddLineBP(BMidHip, CbWaistPt)
		modLIBGlobals.gdBCrotchLength = modCalculations.LineLength(CbWaistPt, BMidHip) + LegLength
		
		' The style seam curves from 1 above the hip, through 0.5 toward the inseam at crotch
		' height, to the grain at knee height. The mirror arc on the side piece uses +0.5.
		dpP0.X = BSideHip.X - BGrain
		dpP0.Y = BSideHip.Y + 1
		dpP1.X = GrainAtCrotch.X - 0.5
		
		dpP1.Y = GrainAtCrotch.Y
		
		dpP2.X = BSideHip.X - BGrain
		dpP2.Y = BSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop
		AddArcBP(dpP0, dpP1, dpP2)
		
		' The inseam curves from the crotch point through a point 0.25 above the knee, landing at
		' the inseam knee point. That point lies half the hem width plus KneeCir from the grain.
		dpP1.X = BSideHip.X - BGrain - BHem / 2 - udtSetting.KneeCir
		dpP1.Y = BSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop + 0.25
		dpP2.X = BSideHip.X - BGrain - BHem / 2 - udtSetting.KneeCir
		dpP2.Y = BSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop
		AddArcBP(BCrotchPt, dpP1, dpP2)
		
		dpP0.X = BSideHip.X - BGrain - BHem / 2 - udtSetting.KneeCir
		dpP0.Y = BSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop
		
		' Flare is applied by rotating the inseam hem point about the knee by the angle INCHtoRAD
		' gives for half of PantFlare. The result is written back into Inseam.
		dAngle = INCHtoRAD(dpP0, Inseam, udtSetting.PantFlare / 2)
		LegLength = LineLength(dpP0, Inseam)
		LinePt(dpP0, Inseam, LegLength, -dAngle, Inseam)
		AddLineBP(dpP0, Inseam)
		
		' The centre piece's knee line runs from the inseam to the style line. Its width is stored
		' now, and the side piece's part is added later.
		dpP1.X = Int1.X
		dpP1.Y = BSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop
		modMarkings.DrawKneeline(InseamAtKnee, dpP1)
		modLIBGlobals.gdBKneeWidth = LineLength(InseamAtKnee, dpP1)
		
		' Hem centre on the grain, 1.5 below side-seam hem height, rotated about the knee by the
		' same flare angle. The hem arc then joins it to the flared inseam.
		dpP0.X = BSideHip.X - BGrain
		dpP0.Y = BSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop
		dpP1.X = BSideHip.X - BGrain
		dpP1.Y = Ss.Y - 1.5
		LegLength = LineLength(dpP0, dpP1)
		LinePt(dpP0, dpP1, LegLength, dAngle, P0)
		AddLineBP(dpP0, P0)
		' Hem arc control point, 1 toward the inseam.
		dpP1.X = BSideHip.X - BGrain - 1
		dpP1.Y = P0.Y
		AddArcBP(P0, dpP1, Inseam)
		
		' Draw back grainline
		'*******************************
		dpP0.X = BSideHip.X - BGrain - 1.5
		dpP0.Y = BSideHip.Y + 1
		dpP1.X = BSideHip.X - BGrain - 1.5
		dpP1.Y = Ss.Y + 2
		DrawGrainline(dpP0, dpP1)
		
		'SIDE BACK
		gActiveCAD.SetLayer(-1, 113) '(SIDE BACK)
		gActiveCAD.SetColor(-1, colLSBack)
		' P1 still holds the waist point from the Int1 step; the side piece's waist runs from
		' there to BSideWaist.
		Call AddLineBP(P1, BSideWaist)
		dpP0.X = Int1.X
		dpP0.Y = BSideHip.Y + 1
		AddLineBP(P1, dpP0)
		dpP1.X = BSideHip.X
		dpP1.Y = BSideHip.Y + 0.25
		' Side hip curve with a control point 0.25 above the hip.
		Call AddArcBP(BSideHip, dpP1, BSideWaist)
		Call modMarkings.FilledRectangleMarking(BSideHip)
		
		' The side seam leaves the hip going straight down for 1 plus HipShape before angling to
		' the knee.
		dpP1.X = BSideHip.X
		dpP1.Y = BSideHip.Y - (1 + udtSetting.HipShape)
		AddLineBP(BSideHip, dpP1)
		
		' Mirror of the centre piece's style arc, bulging 0.5 to the side-seam side.
		dpP0.X = BSideHip.X - BGrain
		dpP0.Y = BSideHip.Y + 1
		dpP1.X = GrainAtCrotch.X + 0.5
		
		dpP1.Y = GrainAtCrotch.Y
		
		dpP2.X = BSideHip.X - BGrain
		dpP2.Y = BSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop
		AddArcBP(dpP0, dpP1, dpP2)
		
		dpP0.X = Int1.X
		dpP0.Y = BSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop
		DrawKneeline(dpP0, SsAtKnee)
		' Adds the side piece's knee span, so gdBKneeWidth holds the total across both pieces.
		modLIBGlobals.gdBKneeWidth = gdBKneeWidth + modCalculations.LineLength(dpP0, SsAtKnee)
		
		' Draw line from knee to side seam
		dpP0.X = BSideHip.X
		dpP0.Y = BSideHip.Y - (1 + udtSetting.HipShape)
		dpP1.X = BSideHip.X - BGrain + BHem / 2 + udtSetting.KneeCir
		dpP1.Y = BSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop
		AddLineBP(dpP0, dpP1)
		dpP0.X = BSideHip.X - BGrain + BHem / 2 + udtSetting.KneeCir
		dpP0.Y = BSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop
		
		' dAngle is recomputed for the side seam. Ss is rotated by +dAngle, opposite to the
		' inseam's rotation.
		dAngle = INCHtoRAD(dpP0, Ss, udtSetting.PantFlare / 2)
		LegLength = LineLength(dpP0, Ss)
		LinePt(dpP0, Ss, LegLength, dAngle, Ss)
		AddLineBP(dpP0, Ss)
		
		' Side hem centre, 1.5 below side-seam hem height, rotated by -dAngle. It is joined to Ss
		' through a control point 1 to the side.
		dpP0.X = BSideHip.X - BGrain
		dpP0.Y = BSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop
		dpP1.X = BSideHip.X - BGrain
		
		dpP1.Y = Ss.Y - 1.5
		LegLength = LineLength(dpP0, dpP1)
		LinePt(dpP0, dpP1, LegLength, -dAngle, P0)
		AddLineBP(dpP0, P0)
		dpP1.X = BSideHip.X - BGrain + 1
		dpP1.Y = P0.Y
		AddArcBP(Ss, dpP1, P0)
		
		' Draw back grainline
		'*******************************
		dpP0.X = BSideHip.X - BGrain + 2
		dpP0.Y = BSideHip.Y + 1
		dpP1.X = BSideHip.X - BGrain + 2
		dpP1.Y = Ss.Y + 2
		DrawGrainline(dpP0, dpP1)
		'********************************************************************************************************
		'DART
		If udtMeas.SeatedFigure = True Then modSlackStyles.DrawBackHipDart(BSideWaist, BSideHip)
		
		'ADD SEAMS
		If modStructures.udtSetting.SeamAll > 0 Then AddSeams(112, colLBack, True)
		' Seams are added per layer, so both back pieces get allowances only when SeamAll is
		' positive.
		If modStructures.udtSetting.SeamAll > 0 Then AddSeams(113, colLSBack, True)
		
		' Labels go at fixed offsets from body width, 2 above the centre-back waist; the side-back
		' label is 4 further along X.
		dpP0.X = -(modLIBGlobals.gdBodyWidth - 1)
		dpP0.Y = CbWaistPt.Y - 2
		gsPieceName = "Back"
		Call modText.DrawText(dpP0, 112)
		
		dpP0.X = -(modLIBGlobals.gdBodyWidth - 5)
		dpP0.Y = CbWaistPt.Y - 2
		gsPieceName = "Side Back"
		Call modText.DrawText(dpP0, 113)
		
		' The two layers are moved apart along X using offsets taken from the front side hip, 6
		' apart.
		dpP0.X = FSideHip.X - 6
		dpP0.Y = 0
		modMarkings.SeparatePieces(112, dpP0)
		
		dpP0.X = FSideHip.X
		dpP0.Y = 0
		modMarkings.SeparatePieces(113, dpP0)
		
	End Sub
	
	
	''' <summary>
	''' Builds a peg-top front by turning the waist-to-knee outline about two knee pivots. Below the
	''' knee it keeps the side seam and inseam straight. Any exception is passed to GeneralError
	''' with the method name.
	''' </summary>
	Friend Sub PegTopPantFront()
		Try
			gActiveCAD.SetLayer(-1, 108) '(FRONT)
			gActiveCAD.SetColor(-1, colLFront)
			
			' GET MEASUREMENTS AND POINTS
			modCalcPantDarts.GetPantDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FMidHip, BMidHip, FSideHip, BSideHip, FCrotchPt, BCrotchPt, FMidCrotch, BMidCrotch, FWaist, BWaist, FGrain, BGrain, FHem, BHem, FCrotchExt, BCrotchExt, FDart, BDart, SDart)
			
			' GET PANT LENGTHS
			modPantLengths.SlackFrontPantLength(Ss, Inseam)
			
			' GET KNEELINE
			GetFrontKneeLine(FSideWaist, FSideHip, FCrotchPt, FGrain, FHem, Ss, Inseam, SsAtKnee, InseamAtKnee)
			' Knee height: side-waist Y minus KneeDepth plus SsDrop; it is reused for all
			' knee-level points below.
			Dim SsDropKnee As Double
			SsDropKnee = FSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop
			' The recorded waist length is taken from the unrotated dimension, before the waist is
			' reshaped.
			gdFWaistLength = FWaist
			
			' Inseam-side knee pivot: grain plus half the hem width plus KneeCir. The side-seam
			' pivot is the same distance on the other side of the grain.
			INPivotPt.X = FSideHip.X + FGrain + FHem / 2 + udtSetting.KneeCir
			INPivotPt.Y = FSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop
			
			SsPivotPt.X = FSideHip.X + FGrain - FHem / 2 - udtSetting.KneeCir
			SsPivotPt.Y = FSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop
			
			'********************************************************************************
			' DRAW Front Waistline and sidehip
			'********************************************************************************
			
			dpP0.X = 0
			' Centre-front vertical at X = 0, from waist to crotch height, and the crotch-level
			' line to 0.25 short of the crotch extension.
			dpP0.Y = CfWaistPt.Y
			dpP1.X = 0
			dpP1.Y = FCrotchPt.Y
			
			P0.X = FCrotchExt - 0.25
			P0.Y = FCrotchPt.Y
			' Both lines meet at X = 0 on crotch height. FMidHip is located from that vertical and
			' CrotchInt, then raised a third of HipDepth.
			modCalculations.FindInt(dpP0, dpP1, FCrotchPt, P0, CrotchInt)
			modCalculations.LocateMid(dpP1, CrotchInt, FMidHip)
			modCalculations.LocateMid(FCrotchPt, CrotchInt, MidCrotch)
			FMidHip.Y = FMidHip.Y + udtSetting.HipDepth / 3
			
			dpP0.X = FSideHip.X + FGrain
			dpP0.Y = FSideHip.Y
			dpP1.X = FSideHip.X + FGrain
			dpP1.Y = Ss.Y + 2
			
			'WAIST DART AND SHAPE
			dAngle = INCHtoRAD(dpP1, dpP0, 4)
			' The side waist turns about the side-seam knee pivot by dAngle. The centre-front
			' waist turns about the inseam pivot by -dAngle, so the two edges move in opposite
			' senses.
			LegLength = LineLength(SsPivotPt, FSideWaist)
			LinePt(SsPivotPt, FSideWaist, LegLength, dAngle, FSideWaist)
			dpP0.X = 0
			dpP0.Y = CfWaistPt.Y
			LegLength = LineLength(INPivotPt, dpP0)
			LinePt(INPivotPt, dpP0, LegLength, -dAngle, CfWaistPt)
			dpP0.X = CfWaistPt.X - 0.25
			dpP0.Y = CfWaistPt.Y + 0.05
			' Waist curve control point sits 0.25 toward the side and 0.05 above the new
			' centre-front waist.
			AddArcBP(CfWaistPt, dpP0, FSideWaist)
			
			' Crotch waist to Crotchpt
			LegLength = LineLength(INPivotPt, FMidHip)
			' FMidHip is rotated like the centre front, so the front rise stays in line with the
			' turned waist.
			LinePt(INPivotPt, FMidHip, LegLength, -dAngle, FMidHip)
			' Closure style 9 gets a marked line instead of a drawn one, and later also the cut-on
			' fly.
			Select Case udtStyle.LClosure
				Case 9
					modMarkings.DrawMarkings(CfWaistPt, FMidHip)
				Case Else
					AddLineBP(CfWaistPt, FMidHip)
			End Select
			' Sidehip to crotchext line
			LegLength = LineLength(P0, FMidHip)
			dpP0.X = FCrotchExt
			dpP0.Y = FCrotchPt.Y
			LegLength = LineLength(INPivotPt, dpP0)
			' The crotch extension point turns about the same inseam pivot and is stored in P0.
			' Its curve uses a control point 0.25 inward and 0.1 up.
			LinePt(INPivotPt, dpP0, LegLength, -dAngle, P0)
			P1.X = P0.X - 0.25
			P1.Y = P0.Y + 0.1
			AddArcBP(FMidHip, P1, P0)
			' Front crotch length is the straight rise plus the crotch arc.
			gdFCrotchLength = LENGTHOFARC(FMidHip, P1, P0) + LineLength(CfWaistPt, FMidHip)
			
			' Inseam arc from the rotated crotch point to the inseam knee pivot, with its control
			' point 0.25 above the knee.
			dpP1.X = FSideHip.X + FGrain + FHem / 2 + udtSetting.KneeCir
			dpP1.Y = SsDropKnee + 0.25
			dpP2.X = FSideHip.X + FGrain + FHem / 2 + udtSetting.KneeCir
			dpP2.Y = SsDropKnee
			AddArcBP(P0, dpP1, dpP2)
			
			DrawKneeline(InseamAtKnee, SsAtKnee)
			gdFKneeWidth = LineLength(InseamAtKnee, SsAtKnee)
			
			' Side seam is two straight lines: rotated side waist to the side knee pivot, then
			' knee to hem.
			dpP1.X = FSideHip.X + FGrain - FHem / 2 - udtSetting.KneeCir
			dpP1.Y = SsDropKnee
			AddLineBP(FSideWaist, dpP1)
			dpP0.X = FSideHip.X + FGrain - FHem / 2 - udtSetting.KneeCir
			dpP0.Y = SsDropKnee
			AddLineBP(dpP0, Ss)
			
			dpP1.X = FSideHip.X + FGrain + FHem / 2 + udtSetting.KneeCir
			dpP1.Y = SsDropKnee
			AddLineBP(Inseam, dpP1)
			
			dpP0.X = FSideHip.X + FGrain
			dpP0.Y = FSideHip.Y
			dpP1.X = FSideHip.X + FGrain
			dpP1.Y = Ss.Y + 2
			DrawGrainline(dpP0, dpP1)
			
			DrawPantsFrontHemline(Ss, FSideHip, FSideWaist, Inseam)
			
			' Cut-on fly is drawn only for closure style 9, after the main outline.
			If udtStyle.LClosure = 9 Then
				CutOnFlyFront(CfWaistPt, FMidHip)
			End If
			
			'ADD SEAMS
			If udtSetting.SeamAll > 0 Then AddSeams(108, colLFront, True)
			
			dpP0.X = FSideHip.X / 2
			dpP0.Y = CfWaistPt.Y - (udtSetting.LFDartLength + 1)
			gsPieceName = "Front"
			Call modText.DrawStyleText(dpP0, 108)
			
		Catch ex As Exception
			
			' The current method's name is passed so the error report identifies the routine.
			Dim ProcName As String = System.Reflection.MethodInfo.GetCurrentMethod.Name
			modErrorCodes.GeneralError(ProcName, ex)
			
		End Try
		
	End Sub
	
	''' <summary>
	''' Back counterpart of the peg-top front with mirrored pivots and rotation signs. It has no
	''' exception handler of its own.
	''' </summary>
	Friend Sub PegTopPantBack()
		
		gActiveCAD.SetLayer(-1, 112) '(BACK)
		gActiveCAD.SetColor(-1, colLBack)
		
		' GET MEASUREMENTS AND POINTS
		modCalcPantDarts.GetPantDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FMidHip, BMidHip, FSideHip, BSideHip, FCrotchPt, BCrotchPt, FMidCrotch, BMidCrotch, FWaist, BWaist, FGrain, BGrain, FHem, BHem, FCrotchExt, BCrotchExt, FDart, BDart, SDart)
		
		' GET PANT LENGTHS
		modPantLengths.SlackBackPantLength(Ss, Inseam)
		
		' GET KNEELINE
		GetBackKneeLine(BSideWaist, BSideHip, BCrotchPt, BGrain, BHem, Ss, Inseam, SsAtKnee, InseamAtKnee)
		
		' Waist length is recorded before the waist is rotated.
		gdBWaistLength = BWaist
		
		' On the back the inseam pivot is on the minus side of the grain and the side-seam pivot
		' on the plus side.
		INPivotPt.X = BSideHip.X - BGrain - BHem / 2 - udtSetting.KneeCir
		INPivotPt.Y = BSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop
		
		SsPivotPt.X = BSideHip.X - BGrain + BHem / 2 + udtSetting.KneeCir
		SsPivotPt.Y = BSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop
		
		'********************************************************************************
		' DRAW BACK Waistline and sidehip
		'********************************************************************************
		
		dpP1.X = BCrotchPt.X + 0.25
		' Crotch-height line from the crotch point and a short vertical at centre-back X;
		' CrotchInt is where they meet.
		dpP1.Y = BCrotchPt.Y
		dpP2.X = CbWaistPt.X
		dpP2.Y = BSideHip.Y
		P0.X = CbWaistPt.X
		P0.Y = BSideHip.Y - 0.25
		modCalculations.FindInt(BCrotchPt, dpP1, dpP2, P0, CrotchInt)
		modCalculations.LocateMid(BCrotchPt, CrotchInt, MidCrotch)
		modCalculations.LocateMid(dpP2, CrotchInt, BMidHip)
		' MidCrotch is moved a third of the crotch span toward the crotch point. With CrotchInt.X
		' = 0 and BCrotchPt.X = 6, the midpoint 3 becomes 5, five sixths of the way.
		MidCrotch.X = MidCrotch.X + (BCrotchPt.X - CrotchInt.X) / 3
		
		dpP0.X = BSideHip.X - BGrain
		dpP0.Y = BSideHip.Y
		dpP1.X = BSideHip.X - BGrain
		dpP1.Y = Ss.Y + 2
		
		'WAIST DART AND SHAPE
		dAngle = INCHtoRAD(dpP1, dpP0, 4)
		' Signs are the reverse of the front: the side waist turns by -dAngle, and the centre back
		' by +dAngle about the inseam pivot.
		LegLength = LineLength(SsPivotPt, BSideWaist)
		LinePt(SsPivotPt, BSideWaist, LegLength, -dAngle, BSideWaist)
		dpP0.X = CbWaistPt.X
		dpP0.Y = CbWaistPt.Y
		LegLength = LineLength(INPivotPt, dpP0)
		' The rotated centre-back waist goes to P0, so CbWaistPt keeps its original position for
		' the label placement.
		LinePt(INPivotPt, dpP0, LegLength, dAngle, P0)
		dpP0.X = P0.X + 0.25
		dpP0.Y = P0.Y + 0.05
		AddArcBP(P0, dpP0, BSideWaist)
		LegLength = LineLength(INPivotPt, BMidHip)
		' Hip, mid-crotch and crotch points all turn by the same angle about the inseam pivot, so
		' the whole rise moves as one.
		LinePt(INPivotPt, BMidHip, LegLength, dAngle, BMidHip)
		AddLineBP(P0, BMidHip)
		LegLength = LineLength(P0, BMidHip)
		
		' Crotchpoint to Back verticle
		LegLength = LineLength(INPivotPt, MidCrotch)
		LinePt(INPivotPt, MidCrotch, LegLength, dAngle, MidCrotch)
		P1.X = MidCrotch.X + 0.25
		P1.Y = MidCrotch.Y
		AddArcBP(MidCrotch, P1, BMidHip)
		LegLength = LENGTHOFARC(MidCrotch, P1, BMidHip) + LegLength
		LegLength = LineLength(INPivotPt, BCrotchPt)
		LinePt(INPivotPt, BCrotchPt, LegLength, dAngle, BCrotchPt)
		AddLineBP(BCrotchPt, MidCrotch)
		' Back crotch length is the sum of the rise line, the seat arc and the lower crotch line.
		gdBCrotchLength = LineLength(P0, BMidHip) + LENGTHOFARC(MidCrotch, P1, BMidHip) + LineLength(BCrotchPt, MidCrotch)
		
		dpP1.X = BSideHip.X - BGrain - BHem / 2 - udtSetting.KneeCir
		dpP1.Y = BSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop + 0.25
		dpP2.X = BSideHip.X - BGrain - BHem / 2 - udtSetting.KneeCir
		dpP2.Y = BSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop
		AddArcBP(BCrotchPt, dpP1, dpP2)
		
		dpP1.X = BSideHip.X - BGrain + BHem / 2 + udtSetting.KneeCir
		dpP1.Y = BSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop
		' Side seam is straight from the rotated side waist to the knee pivot, then straight to
		' the hem.
		AddLineBP(BSideWaist, dpP1)
		dpP0.X = BSideHip.X - BGrain + BHem / 2 + udtSetting.KneeCir
		dpP0.Y = BSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop
		AddLineBP(dpP0, Ss)
		
		dpP0.X = BSideHip.X - BGrain - BHem / 2 - udtSetting.KneeCir
		dpP0.Y = BSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop
		AddLineBP(dpP0, Inseam)
		
		' Records the back knee span after drawing it.
		DrawBackKneeline(InseamAtKnee, SsAtKnee)
		gdBKneeWidth = LineLength(InseamAtKnee, SsAtKnee)
		
		
		dpP0.X = BSideHip.X - BGrain
		dpP0.Y = BSideHip.Y
		dpP1.X = BSideHip.X - BGrain
		dpP1.Y = Ss.Y + 2
		DrawGrainline(dpP0, dpP1)
		
		DrawPantsBackHemline(Ss, Inseam, BSideHip, BSideWaist)
		
		'ADD SEAMS
		If modStructures.udtSetting.SeamAll > 0 Then AddSeams(112, colLBack, True)
		
		dpP0.X = -(modLIBGlobals.gdBodyWidth - 2)
		dpP0.Y = CbWaistPt.Y - 2
		gsPieceName = "Back"
		Call modText.DrawText(dpP0, 112)
		
		' The back layer is shifted to a fixed X of -10.
		dpP0.X = -10
		dpP0.Y = 0
		SeparatePieces(112, dpP0)
		
		
	End Sub
	
	''' <summary>
	''' Drafts a wrap front and back in one pass on layers 108 and 112, widening each side by half
	''' the hip. The back's hem heights are set to the front's. Any exception is passed to
	''' GeneralError.
	''' </summary>
	Friend Sub WrapPantsFront()
		Try
			
			' GET MEASUREMENTS AND POINTS
			Dim BackWaist As Double
			Dim FrontWaist As Double
			Dim FHip As Double
			Dim BHip As Double
			gActiveCAD.SetLayer(-1, 108) '(FRONT)
			gActiveCAD.SetColor(-1, colLFront)
			' Waist measures go into local variables here, so the shared FWaist and BWaist are
			' left untouched. GetWaist then replaces the local values.
			modCalcPantDarts.GetPantDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FMidHip, BMidHip, FSideHip, BSideHip, FCrotchPt, BCrotchPt, FMidCrotch, BMidCrotch, FrontWaist, BackWaist, FGrain, BGrain, FHem, BHem, FCrotchExt, BCrotchExt, FDart, BDart, SDart)
			
			' GET PANT LENGTHS
			modPantLengths.SlackFrontPantLength(Ss, Inseam)
			
			' GET KNEELINE
			GetFrontKneeLine(FSideWaist, FSideHip, FCrotchPt, FGrain, FHem, Ss, Inseam, SsAtKnee, InseamAtKnee)
			' Saves the front hem heights before the back lengths overwrite Ss and Inseam. InSy
			' takes the side-seam Y for both.
			Dim Ssy As Point2d
			Dim InSy As Point2d
			
			Ssy.X = Ss.X
			Ssy.Y = Ss.Y
			InSy.X = Inseam.X
			InSy.Y = Ss.Y
			
			' ****************************************************************************************************
			' DRAW THE front  - DONT CHANGE ANYTHING UP TO THE WAISTLINE
			' WAISTLINE
			' DRAW LINE
			' SIDE HIP AND SHAPE
			'    SIDE LINE
			'    CROTCH DART AND LINE
			
			modDartCalculations.GetWaist(FrontWaist, BackWaist)
			' FHip and BHip are filled here and drive the widening steps below.
			modDartCalculations.GetHip(FHip, BHip)
			
			'following will set the crotchdart to waist when wrapping paper is added
			FSideHip.X = -(Math.Abs(FSideHip.X) + FHip / 2)
			' The side hip was just pushed out by half the front hip: X = -9 with FHip = 18
			' becomes -18. The side waist takes the same X, giving a vertical side line.
			FSideWaist.X = FSideHip.X
			AddLineBP(CfWaistPt, FSideWaist)
			gdFWaistLength = LineLength(CfWaistPt, FSideWaist)
			AddLineBP(FSideWaist, FSideHip)
			
			' * * * * * * * * * * * * * * * * * * * * * *
			' CROTCH
			AddArcBP(FMidHip, FMidCrotch, FCrotchPt)
			LegLength = LENGTHOFARC(FMidHip, FMidCrotch, FCrotchPt)
			AddLineBP(CfWaistPt, FMidHip)
			gdFCrotchLength = LineLength(CfWaistPt, FMidHip) + LegLength
			
			
			DrawPantsFrontSSInseam(FSideHip, FSideWaist, FCrotchExt, FCrotchPt, FGrain, FHem, Ss, Inseam)
			
			DrawPantsFrontHemline(Ss, FSideHip, FSideWaist, Inseam)
			
			' The knee line is drawn only when the finished length passes the knee, measured as
			' KneeDepth less the crotch depth.
			If udtSetting.PantsFinLength > udtSetting.KneeDepth - gdCrotchDepth Then
				DrawKneeline(InseamAtKnee, SsAtKnee)
				gdFKneeWidth = LineLength(InseamAtKnee, SsAtKnee)
			End If
			
			' Draw the front grainline  --------------------------------------------
			dpP0.X = FSideHip.X + FGrain
			' Because FSideHip was moved, the grainline moves with it.
			dpP0.Y = FSideHip.Y
			dpP1.X = FSideHip.X + FGrain
			dpP1.Y = Ss.Y + 2
			DrawGrainline(dpP0, dpP1)
			
			'ADD SEAMS
			If modStructures.udtSetting.SeamAll > 0 Then AddSeams(108, colLFront, True)
			
			dpP0.X = FSideHip.X + 5
			dpP0.Y = CfWaistPt.Y - (udtSetting.LFDartLength + 1)
			gsPieceName = "Front"
			Call modText.DrawStyleText(dpP0, 108)
			
			' ****************************************************************************************************
			' DRAW THE BACK
			gActiveCAD.SetLayer(-1, 112) '(BACK)
			gActiveCAD.SetColor(-1, colLBack)
			' Back lengths and knee points replace the front ones in the shared Ss, Inseam,
			' SsAtKnee and InseamAtKnee.
			modPantLengths.SlackBackPantLength(Ss, Inseam)
			GetBackKneeLine(BSideWaist, BSideHip, BCrotchPt, BGrain, BHem, Ss, Inseam, SsAtKnee, InseamAtKnee)
			' The back side hip moves by half the back hip the other way: X = -25 with BHip = 20
			' becomes -15.
			BSideHip.X = -(Math.Abs(BSideHip.X) - BHip / 2)
			BSideWaist.X = BSideHip.X
			
			'set the back to the front measurement
			'these are temporary and are only for folding paper
			Ss.Y = Ssy.Y
			Inseam.Y = InSy.Y
			
			' ****************************************************************************************************
			' DRAW THE BACK
			' WAISTLINE
			' DRAW LINE
			' SIDE HIP AND SHAPE
			'    SIDE LINE
			'    CROTCH DART AND LINE
			AddLineBP(CbWaistPt, BSideWaist)
			' Back waist length is the straight centre-back-to-side distance.
			gdBWaistLength = LineLength(CbWaistPt, BSideWaist)
			AddLineBP(BSideWaist, BSideHip)
			
			'Crotch line
			AddArcBP(BMidHip, BMidCrotch, BCrotchPt)
			LegLength = LENGTHOFARC(BMidHip, BMidCrotch, BCrotchPt)
			AddLineBP(BMidHip, CbWaistPt)
			' LegLength now holds the back crotch arc, as last set in this method, and is reused
			' when the waist lengths are adjusted below.
			gdBCrotchLength = LineLength(CbWaistPt, BMidHip) + LegLength
			
			' DRAW THE SIDESEAM AND INSEAM
			DrawPantsBackSSInseam(BSideHip, BSideWaist, BCrotchExt, BCrotchPt, BGrain, BHem, Ss, Inseam)
			DrawPantsBackHemline(Ss, Inseam, BSideHip, BSideWaist)
			
			' Draw the back grainline  --------------------------------------------
			dpP0.X = BSideHip.X - BGrain
			dpP0.Y = BSideHip.Y
			dpP1.X = BSideHip.X - BGrain
			dpP1.Y = Ss.Y + 2
			DrawGrainline(dpP0, dpP1)
			
			' Same finished-length test as the front decides whether the back knee line is drawn.
			If udtSetting.PantsFinLength > udtSetting.KneeDepth - gdCrotchDepth Then
				DrawKneeline(InseamAtKnee, SsAtKnee)
				gdBKneeWidth = LineLength(InseamAtKnee, SsAtKnee)
			End If
			
			
			'ADD SEAMS
			If modStructures.udtSetting.SeamAll > 0 Then AddSeams(112, colLBack, True)
			
			dpP0.X = BSideHip.X - 5
			' The back label uses the front's centre-front waist height.
			dpP0.Y = CfWaistPt.Y - (udtSetting.LFDartLength + 1)
			gsPieceName = "Back"
			Call modText.DrawText(dpP0, 112)
			
			'SEPARATE PIECES
			gdFWaistLength = gdFWaistLength + LegLength / 2
			gdBWaistLength = gdBWaistLength + LegLength / 2
			' The back is moved to minus twice the front hip, and that offset is kept in
			' gdSloperXOffset. For example, FHip = 18 gives -36.
			dpP0.X = -(FHip * 2)
			dpP0.Y = 0
			SeparatePieces(112, dpP0)
			gdSloperXOffset = dpP0.X
			
		Catch ex As Exception
			
			Dim ProcName As String = System.Reflection.MethodInfo.GetCurrentMethod.Name
			modErrorCodes.GeneralError(ProcName, ex)
			
		End Try
	End Sub
	
End Module
