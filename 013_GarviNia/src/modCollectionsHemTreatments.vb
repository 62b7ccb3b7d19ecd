' Draws the inset and godet pieces for hem treatments. These are fixed-size diamond and teardrop
' side insets, front and back insets built from the body's centre lines, and godets whose legs are
' turned by an angle derived from udtSetting.HemFlare. Each routine follows the same order: pick a
' layer, draw the outline with AddLineBP and AddArcBP, add seam allowance when SeamAll is
' positive, place the piece name, then call SeparatePieces with a fixed offset. Godet and panel
' routines take their corner points from the caller, and in those that test it,
' udtStyle.PanelStyle 2 turns the top edge into an arc. The module fields are scratch points
' shared by every routine.
Option Strict Off
Option Explicit On
Module modCollectionsHemTreatments
	'dp functions
	Private dpP0 As Point2d
	Private dpP1 As Point2d
	Private dpP2 As Point2d
	Private LegLength, dAngle As Double
	Private CbNeckPt, CfNeckPt, CfWaistPt, CbWaistPt, FCenterHem, SidePt2, P0, P1 As Point2d
	Private iLayerNum As Integer = -1
	Private colLayerColor As System.Drawing.Color

	Friend Sub DiamondSideseamInset()
		' The four edges join (0,3), (3,0), (0,-3) and (-3,0), giving a diamond 6 wide and 6 tall
		' centred on the origin.
		GetLayer(iLayerNum, colLayerColor, miSSInsert)
		dpP0.X = 0
		dpP0.Y = 3
		dpP1.X = 3
		dpP1.Y = 0
		AddLineBP(dpP0, dpP1)
		dpP0.X = 0
		dpP0.Y = -3
		dpP1.X = 3
		dpP1.Y = 0
		AddLineBP(dpP0, dpP1)
		dpP0.X = 0
		dpP0.Y = 3
		dpP1.X = -3
		dpP1.Y = 0
		AddLineBP(dpP0, dpP1)
		dpP0.X = 0
		dpP0.Y = -3
		dpP1.X = -3
		dpP1.Y = 0
		AddLineBP(dpP0, dpP1)
		gsPieceName = "Side Inset"
		dpP0.X = -1
		dpP0.Y = 1
		DrawText(dpP0, iLayerNum)
		'Add seam allowances
		If udtSetting.SeamAll > 0 Then    'add normal seam allowance
			AddSeams(iLayerNum, colLayerColor, True)
		End If
		dpP0.X = 6
		dpP0.Y = -8
		SeparatePieces(iLayerNum, dpP0)
	End Sub
	Friend Sub DiamondInsetFront()
		Try

			giFBodySide = 0
			GetLayer(iLayerNum, colLayerColor, miFFInsert)
			GetCfNeckPoint(CfNeckPt)
			' Forcing X to 0 and lowering Y by 1 puts the insert's top point on the centre-front
			' line, just below the neck.
			CfNeckPt.X = 0
			CfNeckPt.Y = CfNeckPt.Y - 1
			' dpP0 mirrors gdpCenterTop across X = 0, and dpP1 mirrors CfNeckPt, which already
			' lies on X = 0 and so is the same point. The outline therefore closes: neck point,
			' centre top, centre bottom, mirrored top, and back to the neck point.
			dpP0.X = -gdpCenterTop.X
			dpP0.Y = gdpCenterTop.Y
			dpP1.X = -CfNeckPt.X
			dpP1.Y = CfNeckPt.Y
			DrawCF(CfNeckPt, gdpCenterBottom)
			AddLineBP(CfNeckPt, gdpCenterTop)
			AddLineBP(gdpCenterTop, gdpCenterBottom)
			AddLineBP(gdpCenterBottom, dpP0)
			AddLineBP(dpP0, dpP1)
			' Seams, label and SeparatePieces all use miUppCenterFront and colUCFront.
			If udtSetting.SeamAll > 0 Then    'add normal seam allowance
				AddSeams(miUppCenterFront, colUCFront, True)
			End If
			dpP0.X = gdpCenterTop.X + 1
			dpP0.Y = gdpCenterTop.Y
			gsPieceName = "Front Insert"

			DrawText(dpP0, miUppCenterFront)
			dpP0.X = 6
			dpP0.Y = 0
			SeparatePieces(miUppCenterFront, dpP0)

		Catch ex As Exception
			Dim st As String = System.Reflection.MethodInfo.GetCurrentMethod.Name
			GeneralError(st, ex)
		End Try
	End Sub

	Friend Sub DiamondInsetBack()
		giBBodySide = 0
		' The centre-back line of the insert sits at X = -gdBodyWidth and runs from neck depth (Cb
		' - BNeckDepth) down to the waist at Y = 0.
		CbNeckPt.X = -gdBodyWidth
		CbNeckPt.Y = udtMeas.Cb - udtSetting.BNeckDepth

		CbWaistPt.X = -gdBodyWidth
		CbWaistPt.Y = 0
		GetLayer(iLayerNum, colLayerColor, miBBInsert)
		DrawCB(CbNeckPt, CbWaistPt)
		dpP0.X = 0
		dpP0.Y = CbNeckPt.Y
		' FindInt gets the back neck point, the centre-back waist and the horizontal through
		' CbNeckPt (dpP0 is at X = 0, same height), and returns P0.
		FindInt(gdpBNeckPt, CbWaistPt, CbNeckPt, dpP0, P0)
		' dpP0 is placed LegLength on the far side of the centre back, so the triangle P0, dpP0,
		' CbWaistPt is symmetric about it; e.g. CbNeckPt.X -8 and P0.X -5 give LegLength 3 and
		' dpP0.X -11.
		LegLength = LINELENGTH(CbNeckPt, P0)
		dpP0.X = CbNeckPt.X - LegLength
		dpP0.Y = P0.Y
		AddLineBP(P0, dpP0)
		AddLineBP(dpP0, CbWaistPt)
		AddLineBP(CbWaistPt, P0)
		If udtSetting.SeamAll > 0 Then    'add normal seam allowance
			AddSeams(miUppCenterBack, colUCBack, True)
		End If
		dpP0.X = CbNeckPt.X + 1
		dpP0.Y = CbNeckPt.Y - 1
		gsPieceName = "Back Insert"

		DrawText(dpP0, miUppCenterBack)
		' The offset follows gdBackXOffset, 4 less, rather than a fixed number.
		dpP0.X = gdBackXOffset - 4
		dpP0.Y = 0
		SeparatePieces(miUppCenterBack, dpP0)
	End Sub

	Friend Sub TeardropInsetFront()
		Try

			giFBodySide = 0
			GetLayer(iLayerNum, colLayerColor, miFFInsert)
			Dim tPt As Point2d
			' CfNeckPt is recomputed here and forced onto X = 0, so the tip does not depend on
			' call order.
			GetCfNeckPoint(CfNeckPt)
			CfNeckPt.X = 0
			' The tip is 1 below the neck height Y. Straight sides run from it to (-2, Y-4) and
			' (2, Y-4), and each side then arcs through (±0.25, Y-8) to the bottom point (0, Y-8).
			tPt.X = CfNeckPt.X
			tPt.Y = CfNeckPt.Y - 1
			dpP0.X = -2
			dpP0.Y = CfNeckPt.Y - 4
			AddLineBP(tPt, dpP0)
			dpP1.X = -0.25
			dpP1.Y = dpP0.Y - 4
			dpP2.X = 0
			dpP2.Y = dpP0.Y - 4
			AddArcBP(dpP0, dpP1, dpP2)
			dpP0.X = 2
			dpP0.Y = CfNeckPt.Y - 4
			AddLineBP(tPt, dpP0)
			dpP1.X = 0.25
			dpP1.Y = dpP0.Y - 4
			dpP2.X = 0
			dpP2.Y = dpP0.Y - 4
			AddArcBP(dpP0, dpP1, dpP2)
			If udtSetting.SeamAll > 0 Then    'add normal seam allowance
				AddSeams(miUppCenterFront, colUCFront, True)
			End If
			dpP0.X = 0
			dpP0.Y = CfNeckPt.Y - 4
			gsPieceName = "Front Teardrop Insert"
			DrawText(dpP0, miUppCenterFront)
			dpP0.X = 6
			dpP0.Y = 8
			SeparatePieces(miUppCenterFront, dpP0)

		Catch ex As Exception
			Dim st As String = System.Reflection.MethodInfo.GetCurrentMethod.Name
			GeneralError(st, ex)
		End Try
	End Sub

	Friend Sub TeardropSideseamInset()
		GetLayer(iLayerNum, colLayerColor, miSSInsert)
		' The pointed end is at (4,0), with straight edges to (0,2) and (0,-2); the round end is
		' an arc from (0,2) through (-4,0) to (0,-2).
		dpP0.X = 0
		dpP0.Y = 2
		dpP1.X = 4
		dpP1.Y = 0
		AddLineBP(dpP0, dpP1)
		dpP0.X = 0
		dpP0.Y = -2
		dpP1.X = 4
		dpP1.Y = 0
		AddLineBP(dpP0, dpP1)
		dpP0.X = 0
		dpP0.Y = 2
		dpP1.X = -4
		dpP1.Y = 0
		dpP2.X = 0
		dpP2.Y = -2
		AddArcBP(dpP0, dpP1, dpP2)
		gsPieceName = "Side Inset"
		dpP0.X = -1
		dpP0.Y = 1
		DrawText(dpP0, iLayerNum)
		'Add seam allowances
		If udtSetting.SeamAll > 0 Then    'add normal seam allowance
			AddSeams(iLayerNum, colLayerColor, True)
		End If
		dpP0.X = 6
		dpP0.Y = -8
		SeparatePieces(iLayerNum, dpP0)
	End Sub

	Friend Sub SidePointedGodet(ByVal SidePt0 As Point2d, ByVal SidePt1 As Point2d, ByVal SidePt2 As Point2d, ByVal SideHemPt0 As Point2d, ByVal SideHemPt1 As Point2d)
		GetLayer(iLayerNum, colLayerColor, miUSFront)
		' With PanelStyle 2, the top is an arc from SidePt0 to SidePt1 through a point under
		' SidePt2, 1 above SidePt1; otherwise two straight edges meet at SidePt2.
		Select Case udtStyle.PanelStyle
			Case 2
				dpP0.X = SidePt2.X
				dpP0.Y = SidePt1.Y + 1
				AddArcBP(SidePt0, dpP0, SidePt1)
			Case Else
				AddLineBP(SidePt0, SidePt2)
				AddLineBP(SidePt1, SidePt2)
		End Select
		' Each leg keeps its length from its top point but is turned by the angle INCHtoRAD
		' derives from HemFlare. The second leg uses the negated angle, so the two legs turn in
		' opposite directions.
		dAngle = INCHtoRAD(SidePt0, SideHemPt0, udtSetting.HemFlare)     'note positive makes larger
		LegLength = LINELENGTH(SidePt0, SideHemPt0)
		LinePt(SidePt0, SideHemPt0, LegLength, dAngle, P0)
		dAngle = INCHtoRAD(SidePt1, SideHemPt1, udtSetting.HemFlare)
		LegLength = LINELENGTH(SidePt1, SideHemPt1)
		LinePt(SidePt1, SideHemPt1, LegLength, -dAngle, P1)
		AddLineBP(SidePt0, P0)
		AddLineBP(SidePt1, P1)
		FilledCircleMarking(SidePt0)
		FilledCircleMarking(SidePt1)
		FilledCircleMarking(P0)
		FilledCircleMarking(P1)
		' The hem arc joins P0 and P1 through a point under SidePt2, 0.25 below SideHemPt0.
		dpP0.X = SidePt2.X
		dpP0.Y = SideHemPt0.Y - 0.25
		AddArcBP(P0, dpP0, P1)
		DrawMarkings(SidePt2, dpP0)
		'Add seam allowances
		If udtSetting.SeamAll > 0 Then    'add normal seam allowance
			AddSeams(miUppSideFront, colUSFront, True)
		End If
		gsPieceName = "Side Godet"
		dpP0.X = SidePt2.X - 2
		dpP0.Y = SideHemPt0.Y + 2
		DrawText(dpP0, miUppSideFront)
		dpP0.X = 24
		dpP0.Y = 0
		SeparatePieces(miUppSideFront, dpP0)
	End Sub
	Friend Sub DecoGodet(ByVal SidePt0 As Point2d, ByVal SidePt1 As Point2d, ByVal CenterPt0 As Point2d, ByVal SideHemPt0 As Point2d, ByVal SideHemPt1 As Point2d)
		GetLayer(iLayerNum, colLayerColor, miUSFront)
		' The construction matches SidePointedGodet except that the top point is CenterPt0; with
		' PanelStyle 2, the top arc passes through CenterPt0 itself.
		Select Case udtStyle.PanelStyle
			Case 2
				dpP0.X = SidePt2.X
				dpP0.Y = SidePt1.Y + 1
				AddArcBP(SidePt0, CenterPt0, SidePt1)
			Case Else
				AddLineBP(SidePt0, CenterPt0)
				AddLineBP(SidePt1, CenterPt0)
		End Select
		dAngle = INCHtoRAD(SidePt0, SideHemPt0, udtSetting.HemFlare)
		LegLength = LINELENGTH(SidePt0, SideHemPt0)
		LinePt(SidePt0, SideHemPt0, LegLength, dAngle, P0)
		dAngle = INCHtoRAD(SidePt1, SideHemPt1, udtSetting.HemFlare)
		LegLength = LINELENGTH(SidePt1, SideHemPt1)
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
		'Add seam allowances
		If udtSetting.SeamAll > 0 Then    'add normal seam allowance
			AddSeams(miUppSideFront, colUSFront, True)
		End If
		gsPieceName = "Godet"
		dpP0.X = CenterPt0.X - 0.25
		dpP0.Y = SideHemPt0.Y + 2
		DrawText(dpP0, miUppSideFront)
		dpP0.X = 0
		dpP0.Y = -4
		SeparatePieces(miUppSideFront, dpP0)
	End Sub

	Friend Sub CenterPointedGodet(ByVal CenterPt0 As Point2d, ByVal CenterPt1 As Point2d, ByVal CenterHemPt0 As Point2d, ByVal CfHem As Point2d)
		GetLayer(iLayerNum, colLayerColor, miFFInsert)
		DrawCF(CenterPt0, CfHem)
		Select Case udtStyle.PanelStyle
			Case 2
				' In this branch, the arc's middle point becomes the point LocatePtArc finds a
				' quarter of LENGTHOFARC's length along the provisional arc from CenterPt1.
				CenterPt0.X = CfWaistPt.X
				CenterPt0.Y = CenterPt1.Y + 1
				dpP0.X = CfWaistPt.X + udtSetting.PleatWidth / 2
				dpP0.Y = CenterPt1.Y
				LegLength = LENGTHOFARC(CenterPt1, CenterPt0, dpP0)
				LocatePtArc(CenterPt1, CenterPt0, dpP0, LegLength / 4, dpP0)
				AddArcBP(CenterPt1, dpP0, CenterPt0)
			Case Else
				AddLineBP(CenterPt0, CenterPt1)
		End Select
		' Only the outer leg from CenterPt1 is flared; the centre edge from CenterPt0 to CfHem is
		' drawn only by DrawCF.
		dAngle = INCHtoRAD(CenterPt1, CenterHemPt0, udtSetting.HemFlare)
		LegLength = LINELENGTH(CenterPt1, CenterHemPt0)
		LinePt(CenterPt1, CenterHemPt0, LegLength, -dAngle, P0)
		AddLineBP(CenterPt1, P0)
		' The hem arc runs from CfHem, through a point 0.25 left of it, to the flared end P0.
		dpP0.X = CfHem.X - 0.25
		dpP0.Y = CfHem.Y
		AddArcBP(CfHem, dpP0, P0)
		DrawDiamondMarking(CenterPt0)
		RectangleMarking(CenterPt1)
		RectangleMarking(P0)
		'Add seam allowances
		If udtSetting.SeamAll > 0 Then    'add normal seam allowance
			AddSeams(miUppCenterFront, colUCFront, True)
		End If
		' Besides the normal allowance, DrawVerticalCenterSeams is called at the top point with
		' True and at the hem point with False.
		If udtSetting.SeamAll > 0 Then  'Draw seam lines down center if pleats
			DrawVerticalCenterSeams(CenterPt0, udtSetting.SeamAll, True, 1)
		End If
		If udtSetting.SeamAll > 0 Then  'Draw seam lines down center if pleats
			DrawVerticalCenterSeams(CfHem, udtSetting.SeamAll, False, 1)
		End If
		gsPieceName = "Center Godet"
		dpP0.X = CenterPt0.X - 2
		dpP0.Y = CenterHemPt0.Y + 2
		DrawText(dpP0, miUppCenterFront)
		'add text for on fold
		dpP0.X = CenterPt0.X
		dpP0.Y = CenterHemPt0.Y + 4
		' The place-on-fold text sits 4 above CenterHemPt0, at angle gdRAngle.
		DrawPlaceOnFoldText(dpP0, gdRAngle)

		dpP0.X = 12
		dpP0.Y = 0
		SeparatePieces(miUppCenterFront, dpP0)
	End Sub
	Friend Sub SidePanelInsert(ByVal FSideHip As Point2d, ByVal FSideHem As Point2d, ByVal P0R As Point2d, ByVal CenterPt0 As Point2d)
		GetLayer(iLayerNum, colLayerColor, miFFInsert)
		DrawMarkings(FSideHip, FSideHem)
		Select Case udtStyle.PanelStyle
			Case 2
				dpP0.X = FSideHip.X + 0.25
				dpP0.Y = FSideHip.Y
				AddArcBP(FSideHip, dpP0, P0R)
			Case Else
				AddLineBP(FSideHip, P0R)
		End Select
		' Only the P0R-to-CenterPt0 leg is flared; its end becomes FCenterHem, which the hem arc
		' from FSideHem then reaches.
		dAngle = INCHtoRAD(P0R, CenterPt0, udtSetting.HemFlare)
		LegLength = LINELENGTH(P0R, CenterPt0)
		LinePt(P0R, CenterPt0, LegLength, dAngle, FCenterHem)
		AddLineBP(P0R, FCenterHem)
		dpP0.X = FSideHem.X + 0.25
		dpP0.Y = FSideHem.Y
		AddArcBP(FSideHem, dpP0, FCenterHem)
		CircleMarking(P0R)
		'Add seam allowances
		If udtSetting.SeamAll > 0 Then    'add normal seam allowance
			AddSeams(miUppCenterFront, colUCFront, True)
		End If
		If udtSetting.SeamAll > 0 Then  'Draw seam lines down center if pleats
			DrawVerticalCenterSeams(FSideHip, udtSetting.SeamAll, True, 1)
		End If
		If udtSetting.SeamAll > 0 Then  'Draw seam lines down center if pleats
			DrawVerticalCenterSeams(FSideHem, udtSetting.SeamAll, False, 1)
		End If
		gsPieceName = "Side Panel"
		dpP0.X = FSideHip.X + 1
		dpP0.Y = P0R.Y - 3
		DrawText(dpP0, miUppCenterFront)
		dpP0.X = FSideHip.X + 0.125
		dpP0.Y = P0R.Y - 3
		DrawPlaceOnFoldText(dpP0, gdRAngle)
		dpP0.X = 16
		dpP0.Y = 0
		SeparatePieces(miUppCenterFront, dpP0)
	End Sub

	Friend Sub WYokeGodet(ByVal SideYokePt As Point2d, ByVal FSideHem As Point2d, ByVal P0R As Point2d, ByVal FCenterHem As Point2d)
		GetLayer(iLayerNum, colLayerColor, miFFInsert)
		DrawMarkings(SideYokePt, FSideHem)
		dpP0.X = SideYokePt.X + .25
		dpP0.Y = SideYokePt.Y
		AddArcBP(SideYokePt, dpP0, P0R)
		dAngle = INCHtoRAD(P0R, FCenterHem, udtSetting.HemFlare)
		LegLength = LINELENGTH(P0R, FCenterHem)
		' FCenterHem is first turned by the flare angle, then Locate places it LegLength +
		' FrontHemDepth from P0R; e.g. a leg of 10 with FrontHemDepth 1.5 ends 11.5 from P0R.
		LinePt(P0R, FCenterHem, LegLength, dAngle, FCenterHem)
		Locate(P0R, FCenterHem, LegLength + udtSetting.FrontHemDepth, FCenterHem)

		AddLineBP(P0R, FCenterHem)

		dpP0.X = FSideHem.X + 0.25
		dpP0.Y = FSideHem.Y
		AddArcBP(FSideHem, dpP0, FCenterHem)
		DrawDiamondMarking(P0R)
		'Add seam allowances
		If udtSetting.SeamAll > 0 Then    'add normal seam allowance
			AddSeams(miUppCenterFront, colUCFront, True)
		End If
		If udtSetting.SeamAll > 0 Then  'Draw seam lines down center if pleats
			DrawVerticalCenterSeams(SideYokePt, udtSetting.SeamAll, True, 1)
		End If
		If udtSetting.SeamAll > 0 Then  'Draw seam lines down center if pleats
			DrawVerticalCenterSeams(FSideHem, udtSetting.SeamAll, False, 1)
		End If
		gsPieceName = "W Yoke Overlay"
		dpP0.X = SideYokePt.X + 1
		dpP0.Y = P0R.Y - 3
		DrawText(dpP0, miUppCenterFront)
		dpP0.X = SideYokePt.X + 0.125
		dpP0.Y = P0R.Y - 3
		DrawPlaceOnFoldText(dpP0, gdRAngle)
		dpP0.X = 18
		dpP0.Y = 0
		SeparatePieces(miUppCenterFront, dpP0)
	End Sub
End Module
