' Draws decorative skirt pattern pieces: a back skirt with a side-panel seam, the side panel
' insert, and front and back straight skirts with slits for pointed godets, plus the godet pieces
' themselves. Each routine selects a layer, loads the shared waist and hip points through
' GetSkirtDimensions, draws the waist finish, then outlines, markings, optional seam allowance and
' a label, and ends with SeparatePieces under that piece's number. The routines share module-level
' points such as CenterPt0, CenterPt1, SidePt0 to SidePt2, the hem points and P0R. The godet
' routines therefore depend on values the skirt routines leave behind, which is why
' DecoGodetInsertStraightSkirtFront calls CenterPointedGodet and SidePointedGodet last. dpP0 is
' scratch, reused for arc middle points, label positions and offsets.
Option Strict Off
Option Explicit On

Imports CADEngineCameo.NET

Partial Module modDecoSkirts
	
	'Layer values
	
	Friend Sub DecoSideInsertSkirtBack()
		
		' Layer index 2 is used for back pieces here; the front routine uses 1 and the insert
		' pieces use 3 and 7.
		GetLayer(iLayerNum, colLayerColor, 2)
		
		' Every later coordinate is derived from the waist and hip points this call fills in, so
		' it must run before any drawing.
		GetSkirtDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FSideHip, BSideHip, FCwd, BCwd, FWaist, BWaist, FDart, BDart)
		
		' The hemline comes first because SkirtBackSeams and the panel lines below need CbHem and
		' BSideHem.
		CalcBackSkirtHemline(CbHem, BSideHip, BSideHem)
		SkirtBackSeams(CbWaistPt, CbHem)
		
		' Waist codes 2, 3, 5 and 12 get a casing and code 8 gets elastic darts. Other codes draw
		' one to three darts by count, or a plain waistline when the count is anything else,
		' including 0.
		Select Case udtStyle.LWaist
			Case 2, 3, 5, 12
				DrawSkirtBackCasing(CbWaistPt, BSideWaist, BSideHip)
			Case 8
				DrawElasticBackSkirtDarts(BSideWaist)
			Case Else
				If udtStyle.NumBWaistDarts = 1 Then
					DrawOneBackSkirtDart()
				ElseIf udtStyle.NumBWaistDarts = 2 Then 
					DrawTwoBackSkirtDarts()
				ElseIf udtStyle.NumBWaistDarts = 3 Then 
					DrawThreeBackSkirtDarts()
				Else
					AddLineBP(CbWaistPt, BSideWaist)
				End If
		End Select
		
		' BMidHip is 0.25 off the side hip point, so the three-point arc from the side waist bows
		' slightly to form the hip curve.
		BMidHip.X = BSideHip.X
		BMidHip.Y = BSideHip.Y + 0.25
		AddArcBP(BSideWaist, BMidHip, BSideHip)
		FilledRectangleMarking(BSideHip)
		
		' In every style P0L sits one third of BHip in from the side hip; with BHip 18 it is 6
		' units in. Style 3 keeps P0L at hip level and the others drop it 3 units. Style 2 reaches
		' it by an arc through a point 0.25 in from the side hip, not a straight line.
		Select Case udtStyle.PanelStyle
			Case 3
				P0L.X = BSideHip.X - (BHip / 3)
				P0L.Y = BSideHip.Y
				CenterPt1.X = P0L.X
				CenterPt1.Y = BSideHem.Y
				AddLineBP(BSideHip, P0L)
				AddLineBP(P0L, CenterPt1)
				
			Case 2
				P0L.X = BSideHip.X - (BHip / 3)
				P0L.Y = BSideHip.Y - 3
				CenterPt1.X = P0L.X
				CenterPt1.Y = BSideHem.Y
				dpP0.X = BSideHip.X - 0.25
				dpP0.Y = BSideHip.Y
				AddArcBP(BSideHip, dpP0, P0L)
				AddLineBP(P0L, CenterPt1)
				
			Case Else
				P0L.X = BSideHip.X - (BHip / 3)
				P0L.Y = BSideHip.Y - 3
				CenterPt1.X = P0L.X
				CenterPt1.Y = BSideHem.Y
				AddLineBP(BSideHip, P0L)
				AddLineBP(P0L, CenterPt1)
				
		End Select
		
		' The circle marks the panel point for matching against the side panel insert.
		CircleMarking(P0L)
		' Hem shaping runs from the centre back hem to the foot of the panel line, not to the side
		' seam.
		SkirtBackHemShapes(CbHem, CenterPt1)
		
		' Seam allowance is added only when SeamAll is positive. Piece number 112 ties seams,
		' label and separation to the same back piece.
		If udtSetting.SeamAll > 0 Then AddSeams(112, colLBack)
		' The label goes 2 units inside the negated body width and 4 units below the centre back
		' waist.
		dpP0.X = -(gdBodyWidth - 2)
		dpP0.Y = CbWaistPt.Y - 4
		gsPieceName = "Skirt Back"
		DrawText(dpP0, 112)

		
		' The back is shifted by the front side hip X so it clears the front piece.
		dpP0.X = FSideHip.X
		dpP0.Y = 0
		SeparatePieces(112, dpP0)
		
	End Sub
	
	''' <summary>
	''' Inside this sub, FSideHip and FSideHem are the passed copies, while P0R and CenterPt0 are
	''' read as they were left before the call.
	''' </summary>
	Private Sub SidePanelInsert(ByVal FSideHip As Point2d, ByVal FSideHem As Point2d)
		
		GetLayer(iLayerNum, colLayerColor, 3)
		DrawMarkings(FSideHip, FSideHem)
		
		' Style 2 curves the top edge through a point 0.25 beyond the side hip, matching the
		' rounded seam of the same style on the skirt.
		Select Case udtStyle.PanelStyle
			Case 2
				dpP0.X = FSideHip.X + 0.25
				dpP0.Y = FSideHip.Y
				AddArcBP(FSideHip, dpP0, P0R)
			Case Else
				AddLineBP(FSideHip, P0R)
		End Select
		
		' The HemFlare setting becomes an angle at P0R. LegLength, the original leg's length, is
		' passed to LinePt with that angle to place FCenterHem.
		dAngle = INCHtoRAD(P0R, CenterPt0, udtSetting.HemFlare)
		LegLength = LINELENGTH(P0R, CenterPt0)
		'Get CenterHem End Point
		LinePt(P0R, CenterPt0, LegLength, dAngle, FCenterHem)
		AddLineBP(P0R, FCenterHem)
		dpP0.X = FSideHem.X + 0.25
		dpP0.Y = FSideHem.Y
		' The hem is an arc from the side hem through a point 0.25 to its right, ending at the
		' flared foot.
		AddArcBP(FSideHem, dpP0, FCenterHem)
		CircleMarking(P0R)
		If udtSetting.SeamAll > 0 Then AddSeams(111, colLCFront)
		' Both ends of the fold edge get vertical seam marks, with False passed for the hem end.
		If udtSetting.SeamAll > 0 Then DrawVerticalCenterSeams(FSideHip, udtSetting.SeamAll)
		If udtSetting.SeamAll > 0 Then DrawVerticalCenterSeams(FSideHem, udtSetting.SeamAll, False)
		
		gsPieceName = "Side Panel"
		dpP0.X = FSideHip.X + 1
		dpP0.Y = P0R.Y - 3
		DrawText(dpP0, 111)
		dpP0.X = FSideHip.X + 0.125
		dpP0.Y = P0R.Y - 3
		' The place-on-fold note sits 0.125 in from the side hip, at the same height as the label.
		DrawPlaceOnFoldText(dpP0, gdRAngle)
		
		' The insert is moved by a fixed 16 units.
		dpP0.X = 16
		dpP0.Y = 0
		SeparatePieces(111, dpP0)
		
	End Sub
	
	Friend Sub DecoGodetInsertStraightSkirtFront()
		' Any exception is reported to GeneralError with this method's name; the back godet
		' routine has no such wrapper.
		Try
			
			GetLayer(iLayerNum, colLayerColor, 1)
			GetSkirtDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FSideHip, BSideHip, FCwd, BCwd, FWaist, BWaist, FDart, BDart)
			
			CalcFrontSkirtHemline(CfHem, FSideHip, FSideHem)
			SkirtFrontSeams(CfWaistPt, CfHem)
			
			Select Case udtStyle.LWaist
				Case 2, 3, 5, 12
					DrawSkirtFrontCasing(CfWaistPt, FSideWaist, FSideHip)
				Case 8
					DrawElasticFrontSkirtDarts(FSideWaist, RDart1, LDart1, DartPt1, RDart2, LDart2, DartPt2)
				Case Else
					If udtStyle.NumFWaistDarts = 1 Then
						DrawOneFrontSkirtDart()
					ElseIf udtStyle.NumFWaistDarts = 2 Then 
						DrawTwoFrontSkirtDarts()
					ElseIf udtStyle.NumFWaistDarts = 3 Then 
						DrawThreeFrontSkirtDarts()
					Else
						AddLineBP(CfWaistPt, FSideWaist)
					End If
			End Select
			
			dYokeDepth = udtSetting.LYokeDepth
			
			' Example with yoke depth 8, pleat width 4, CfWaistPt (0,0) and FSideHip.X 10:
			' CenterPt0 is (0,-5), CenterPt1 is (-2,-4), SidePt0 is (7,-8), SidePt1 is (3,-8) and
			' the apex SidePt2 is (5,-9). Each slit is one pleat width across, and each apex lies
			' 1 unit beyond its slit top.
			CenterPt0.X = CfWaistPt.X
			CenterPt0.Y = CfWaistPt.Y - ((dYokeDepth / 2) + 1)
			CenterPt1.X = CfWaistPt.X - (udtSetting.PleatWidth / 2)
			CenterPt1.Y = CfWaistPt.Y - (dYokeDepth / 2)
			
			CenterHemPt0.X = CfWaistPt.X - (udtSetting.PleatWidth / 2)
			CenterHemPt0.Y = CfHem.Y
			SidePt0.X = (FSideHip.X / 2) + (udtSetting.PleatWidth / 2)
			SidePt0.Y = CfWaistPt.Y - dYokeDepth
			SidePt1.X = (FSideHip.X / 2) - (udtSetting.PleatWidth / 2)
			SidePt1.Y = CfWaistPt.Y - dYokeDepth
			SidePt2.X = (FSideHip.X / 2)
			SidePt2.Y = CfWaistPt.Y - (dYokeDepth + 1)
			SideHemPt0.X = (FSideHip.X / 2) + (udtSetting.PleatWidth / 2)
			SideHemPt0.Y = CfHem.Y
			SideHemPt1.X = (FSideHip.X / 2) - (udtSetting.PleatWidth / 2)
			SideHemPt1.Y = CfHem.Y
			
			' Style 2 moves CenterPt0 to the other side of CenterPt1's level, -3 instead of -5 in
			' the example, and mirrors CenterPt1 across centre front into dpP0. LocatePtArc then
			' overwrites dpP0 with the point a quarter of the arc length from CenterPt1, which
			' serves as the arc's middle point.
			Select Case udtStyle.PanelStyle
				Case 2
					CenterPt0.X = CfWaistPt.X
					CenterPt0.Y = CenterPt1.Y + 1
					dpP0.X = CfWaistPt.X + (udtSetting.PleatWidth / 2)
					dpP0.Y = CenterPt1.Y
					LegLength = LENGTHOFARC(CenterPt1, CenterPt0, dpP0)
					LocatePtArc(CenterPt1, CenterPt0, dpP0, LegLength / 4, dpP0)
					DrawArcMarkings(CenterPt1, dpP0, CenterPt0)
					DrawMarkings(CenterPt1, CenterHemPt0)
					DrawDiamondMarking(CenterPt0)
					RectangleMarking(CenterPt1)
					RectangleMarking(CenterHemPt0)
					dpP0.X = SidePt2.X
					dpP0.Y = SidePt1.Y + 1
					AddArcBP(SidePt0, dpP0, SidePt1)
					AddLineBP(SidePt0, SideHemPt0)
					AddLineBP(SidePt1, SideHemPt1)
					FilledCircleMarking(SidePt0)
					FilledCircleMarking(SidePt1)
					FilledCircleMarking(SideHemPt0)
					FilledCircleMarking(SideHemPt1)
				Case Else
					DrawMarkings(CenterPt0, CenterPt1)
					DrawMarkings(CenterPt1, CenterHemPt0)
					DrawDiamondMarking(CenterPt0)
					RectangleMarking(CenterPt1)
					RectangleMarking(CenterHemPt0)
					' Without style 2, each slit top is two straight lines meeting at the apex
					' SidePt2.
					AddLineBP(SidePt0, SidePt2)
					AddLineBP(SidePt1, SidePt2)
					AddLineBP(SidePt0, SideHemPt0)
					AddLineBP(SidePt1, SideHemPt1)
					FilledCircleMarking(SidePt0)
					FilledCircleMarking(SidePt1)
					FilledCircleMarking(SideHemPt0)
					FilledCircleMarking(SideHemPt1)
			End Select
			
			' The hip curve is built the same way as on the back, 0.25 off the side hip.
			FMidHip.X = FSideHip.X
			FMidHip.Y = FSideHip.Y + 0.25
			AddArcBP(FSideWaist, FMidHip, FSideHip)
			FilledRectangleMarking(FSideHip)
			AddLineBP(FSideHip, FSideHem)
			
			' The hem is drawn as two segments that meet the slit feet at SideHemPt0 and
			' SideHemPt1.
			AddLineBP(CfHem, SideHemPt0)
			AddLineBP(SideHemPt1, FSideHem)
			
			If udtSetting.SeamAll > 0 Then AddSeams(108, colLFront)
			
			dpP0.X = -6
			dpP0.Y = CfWaistPt.Y - 4
			gsPieceName = "Skirt Front"
			DrawStyleText(dpP0, 108)
			
			' These run last because they read CenterPt0, CenterPt1, the side points and CfHem
			' exactly as this routine left them.
			CenterPointedGodet()
			SidePointedGodet()
		Catch ex As Exception
			Dim st As String = System.Reflection.MethodBase.GetCurrentMethod.Name
			GeneralError(st, ex)
		End Try
	End Sub

	Friend Sub DecoGodetInsertStraightSkirtBack()
		
		GetLayer(iLayerNum, colLayerColor, 2)
		
		GetSkirtDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FSideHip, BSideHip, FCwd, BCwd, FWaist, BWaist, FDart, BDart)


		' GetHip supplies BHip, which places the back slit.
		GetHip(FHip, BHip)
		
		CalcBackSkirtHemline(CbHem, BSideHip, BSideHem)
		SkirtBackSeams(CbWaistPt, CbHem)
		
		Select Case udtStyle.LWaist
			Case 2, 3, 5, 12
				DrawSkirtBackCasing(CbWaistPt, BSideWaist, BSideHip)
			Case 8
				DrawElasticBackSkirtDarts(BSideWaist)
			Case Else
				If udtStyle.NumBWaistDarts = 1 Then
					DrawOneBackSkirtDart()
				ElseIf udtStyle.NumBWaistDarts = 2 Then 
					DrawTwoBackSkirtDarts()
				ElseIf udtStyle.NumBWaistDarts = 3 Then 
					DrawThreeBackSkirtDarts()
				Else
					AddLineBP(CbWaistPt, BSideWaist)
				End If
		End Select
		
		dYokeDepth = udtSetting.LYokeDepth
		
		CenterPt0.X = CbWaistPt.X
		CenterPt0.Y = CbWaistPt.Y - ((dYokeDepth / 2) + 1)
		' The back mirrors the front: the centre offset is added instead of subtracted. The side
		' slit is centred at BSideHip.X minus half of BHip; with 20 and 18 that is 11.
		CenterPt1.X = CbWaistPt.X + (udtSetting.PleatWidth / 2)
		CenterPt1.Y = CbWaistPt.Y - (dYokeDepth / 2)
		CenterHemPt0.X = CbWaistPt.X + (udtSetting.PleatWidth / 2)
		CenterHemPt0.Y = CbHem.Y
		SidePt0.X = (BSideHip.X - (BHip / 2)) - (udtSetting.PleatWidth / 2)
		SidePt0.Y = CbWaistPt.Y - dYokeDepth
		SidePt1.X = (BSideHip.X - (BHip / 2)) + (udtSetting.PleatWidth / 2)
		SidePt1.Y = CbWaistPt.Y - dYokeDepth
		SidePt2.X = (BSideHip.X - (BHip / 2))
		SidePt2.Y = CbWaistPt.Y - (dYokeDepth + 1)
		
		SideHemPt0.X = (BSideHip.X - (BHip / 2)) - (udtSetting.PleatWidth / 2)
		SideHemPt0.Y = CbHem.Y
		SideHemPt1.X = (BSideHip.X - (BHip / 2)) + (udtSetting.PleatWidth / 2)
		SideHemPt1.Y = CbHem.Y
		
		Select Case udtStyle.PanelStyle
			Case 2
				CenterPt0.X = CbWaistPt.X
				CenterPt0.Y = CenterPt1.Y + 1
				dpP0.X = CbWaistPt.X - (udtSetting.PleatWidth / 2)
				dpP0.Y = CenterPt1.Y
				LegLength = LENGTHOFARC(CenterPt1, CenterPt0, dpP0)
				LocatePtArc(CenterPt1, CenterPt0, dpP0, LegLength / 4, dpP0)
				
				DrawArcMarkings(CenterPt1, dpP0, CenterPt0)
				DrawMarkings(CenterPt1, CenterHemPt0)
				DrawDiamondMarking(CenterPt0)
				RectangleMarking(CenterPt1)
				RectangleMarking(CenterHemPt0)
				dpP0.X = SidePt2.X
				dpP0.Y = SidePt1.Y + 1
				AddArcBP(SidePt0, dpP0, SidePt1)
				AddLineBP(SidePt0, SideHemPt0)
				AddLineBP(SidePt1, SideHemPt1)
				FilledCircleMarking(SidePt0)
				FilledCircleMarking(SidePt1)
				FilledCircleMarking(SideHemPt0)
				FilledCircleMarking(SideHemPt1)
				
			Case Else
				DrawMarkings(CenterPt0, CenterPt1)
				DrawMarkings(CenterPt1, CenterHemPt0)
				DrawDiamondMarking(CenterPt0)
				RectangleMarking(CenterPt1)
				RectangleMarking(CenterHemPt0)
				AddLineBP(SidePt0, SidePt2)
				AddLineBP(SidePt1, SidePt2)
				AddLineBP(SidePt0, SideHemPt0)
				AddLineBP(SidePt1, SideHemPt1)
				FilledCircleMarking(SidePt0)
				FilledCircleMarking(SidePt1)
				FilledCircleMarking(SideHemPt0)
				FilledCircleMarking(SideHemPt1)
				
		End Select
		
		BMidHip.X = BSideHip.X
		BMidHip.Y = BSideHip.Y + 0.25
		AddArcBP(BSideWaist, BMidHip, BSideHip)
		
		AddLineBP(BSideHip, BSideHem)
		FilledRectangleMarking(BSideHip)
		
		AddLineBP(CbHem, SideHemPt0)
		AddLineBP(SideHemPt1, BSideHem)
		If udtSetting.SeamAll > 0 Then AddSeams(112, colLBack)
		dpP0.X = -(gdBodyWidth - 2)
		dpP0.Y = CbWaistPt.Y - 4
		gsPieceName = "Skirt Back"
		DrawText(dpP0, 112)
		
		' The back's offset comes from GetSeparatePiecesBackOffset rather than the front side hip
		' X used by the side-insert back.
		GetSeparatePiecesBackOffset(dpP0)
		SeparatePieces(112, dpP0)
	End Sub
	
	Private Sub CenterPointedGodet()
		
		GetLayer(iLayerNum, colLayerColor, 3)
		' The centre-front line is drawn from CenterPt0 before style 2 recomputes it, which yields
		' the same values the front routine set.
		DrawCF(CenterPt0, CfHem)
		Select Case udtStyle.PanelStyle
			Case 2
				CenterPt0.X = CfWaistPt.X
				CenterPt0.Y = CenterPt1.Y + 1
				dpP0.X = CfWaistPt.X + (udtSetting.PleatWidth / 2)
				dpP0.Y = CenterPt1.Y
				LegLength = LENGTHOFARC(CenterPt1, CenterPt0, dpP0)
				LocatePtArc(CenterPt1, CenterPt0, dpP0, LegLength / 4, dpP0)
				AddArcBP(CenterPt1, dpP0, CenterPt0)
			Case Else
				AddLineBP(CenterPt0, CenterPt1)
		End Select
		
		dAngle = INCHtoRAD(CenterPt1, CenterHemPt0, udtSetting.HemFlare)
		LegLength = LINELENGTH(CenterPt1, CenterHemPt0)
		'Get CenterHem End Point
		LinePt(CenterPt1, CenterHemPt0, LegLength, -dAngle, P0)
		AddLineBP(CenterPt1, P0)
		dpP0.X = CfHem.X - 0.25
		dpP0.Y = CfHem.Y
		' The hem arc passes 0.25 to the left of CfHem and ends at the flared foot P0.
		AddArcBP(CfHem, dpP0, P0)
		DrawDiamondMarking(CenterPt0)
		RectangleMarking(CenterPt1)
		RectangleMarking(P0)
		
		If udtSetting.SeamAll > 0 Then AddSeams(111, colLCFront)
		If udtSetting.SeamAll > 0 Then DrawVerticalCenterSeams(CenterPt0, udtSetting.SeamAll)
		If udtSetting.SeamAll > 0 Then DrawVerticalCenterSeams(CfHem, udtSetting.SeamAll, False)
		
		gsPieceName = "Center Godet"
		dpP0.X = CenterPt0.X - 2
		dpP0.Y = CenterHemPt0.Y + 2
		DrawText(dpP0, 111)
		dpP0.X = CenterPt0.X
		dpP0.Y = CenterHemPt0.Y + 4
		DrawPlaceOnFoldText(dpP0, gdRAngle)
		
		' The centre godet is moved by a fixed 8 units.
		dpP0.X = 8
		dpP0.Y = 0
		SeparatePieces(111, dpP0)
		
	End Sub
	
	Private Sub SidePointedGodet()
		
		GetLayer(iLayerNum, colLayerColor, 7)
		Select Case udtStyle.PanelStyle
			Case 2
				dpP0.X = SidePt2.X
				dpP0.Y = SidePt1.Y + 1
				AddArcBP(SidePt0, dpP0, SidePt1)
			Case Else
				AddLineBP(SidePt0, SidePt2)
				AddLineBP(SidePt1, SidePt2)
		End Select
		
		' Each slit edge is flared by the same HemFlare, with opposite signs for SidePt0 and
		' SidePt1, so the godet widens equally on both sides of the apex.
		dAngle = INCHtoRAD(SidePt0, SideHemPt0, udtSetting.HemFlare)
		LegLength = LINELENGTH(SidePt0, SideHemPt0)
		'Get CenterHem End Point
		LinePt(SidePt0, SideHemPt0, LegLength, dAngle, P0)
		
		dAngle = INCHtoRAD(SidePt1, SideHemPt1, udtSetting.HemFlare)
		LegLength = LINELENGTH(SidePt1, SideHemPt1)
		'Get CenterHem End Point
		LinePt(SidePt1, SideHemPt1, LegLength, -dAngle, P1)
		
		AddLineBP(SidePt0, P0)
		AddLineBP(SidePt1, P1)
		
		FilledCircleMarking(SidePt0)
		FilledCircleMarking(SidePt1)
		FilledCircleMarking(P0)
		FilledCircleMarking(P1)
		
		' The hem arc dips 0.25 at the apex's X between the two flared feet. The marking from the
		' apex to that point gives the centre line.
		dpP0.X = SidePt2.X
		dpP0.Y = SideHemPt0.Y - 0.25
		AddArcBP(P0, dpP0, P1)
		DrawMarkings(SidePt2, dpP0)
		If udtSetting.SeamAll > 0 Then AddSeams(109, colLSFront)
		gsPieceName = "Side Godet"
		dpP0.X = SidePt2.X - 2
		dpP0.Y = SideHemPt0.Y + 2
		DrawText(dpP0, 109)
		
		' The side godet is moved by a fixed 20 units.
		dpP0.X = 20
		dpP0.Y = 0
		SeparatePieces(109, dpP0)
	End Sub
	
	''' <summary>
	''' This works like SidePointedGodet but takes its points as parameters, with CenterPt0 as the
	''' apex. Its parameters hide the module-level points of the same names.
	''' </summary>
	Private Sub DecoGodet(ByVal SidePt0 As Point2d, ByVal SidePt1 As Point2d, ByVal CenterPt0 As Point2d, ByVal SideHemPt0 As Point2d, ByVal SideHemPt1 As Point2d)
		
		GetLayer(iLayerNum, colLayerColor, 7)
		Select Case udtStyle.PanelStyle
			Case 2
				dpP0.X = SidePt2.X
				dpP0.Y = SidePt1.Y + 1
				' In style 2 the top is a single arc through the apex CenterPt0.
				AddArcBP(SidePt0, CenterPt0, SidePt1)
			Case Else
				AddLineBP(SidePt0, CenterPt0)
				AddLineBP(SidePt1, CenterPt0)
		End Select
		
		dAngle = INCHtoRAD(SidePt0, SideHemPt0, udtSetting.HemFlare)
		LegLength = LINELENGTH(SidePt0, SideHemPt0)
		'Get CenterHem End Point
		LinePt(SidePt0, SideHemPt0, LegLength, dAngle, P0)
		
		dAngle = INCHtoRAD(SidePt1, SideHemPt1, udtSetting.HemFlare)
		LegLength = LINELENGTH(SidePt1, SideHemPt1)
		'Get CenterHem End Point
		LinePt(SidePt1, SideHemPt1, LegLength, -dAngle, P1)
		
		AddLineBP(SidePt0, P0)
		AddLineBP(SidePt1, P1)
		
		FilledCircleMarking(SidePt0)
		FilledCircleMarking(SidePt1)
		FilledCircleMarking(P0)
		FilledCircleMarking(P1)
		
		dpP0.X = CenterPt0.X
		dpP0.Y = SideHemPt0.Y - 0.25
		AddArcBP(P0, dpP0, P1)
		DrawMarkings(CenterPt0, dpP0)
		If udtSetting.SeamAll > 0 Then AddSeams(109, colLSFront)
		gsPieceName = "Godet"
		dpP0.X = CenterPt0.X - 0.25
		dpP0.Y = SideHemPt0.Y + 2
		DrawText(dpP0, 109)
		
		' Unlike the other pieces, this one is moved 4 units along Y rather than along X.
		dpP0.X = 0
		dpP0.Y = -4
		SeparatePieces(109, dpP0)
	End Sub
	
End Module
