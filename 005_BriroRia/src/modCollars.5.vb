' Drafts four collar pieces (V-neck, square, flat and bell) on CAD layer 116 in colUCollar. They
' are built from bodice neck and shoulder points (gdpFNeckPt, gdpBNeckPt, gdpFShldPt, gdpBShldPt)
' and gdBodyWidth, which must already be set. Each Sub repeats the same setup: it derives
' ShldNeckPt, then finds an angle dAngle from the front and back shoulder angles. Each back point
' is then passed to LinePt with its distance from ShldNeckPt and dAngle, so the back half meets
' the front at ShldNeckPt. Points live in module-level variables that every Sub overwrites. The
' order is: neck edge first (tagged via gActiveCAD.Last), then outer edge, center-back line,
' grainline, label, and seams last.
Partial Module modCollars

    ''' <summary>
    ''' V-neck collar: the neck edge is a straight line from ShldNeckPt to a center-front point, and
    ''' the front edge is squared off it by CollarWidth.
    ''' </summary>
    Friend Sub VNeckCollar()

        gActiveCAD.SetLayer(-1L, 116L)
		gActiveCAD.SetColor(-1L, colUCollar)

        Call GetExtensions(FExtension, BExtension)
		' FExtension becomes the X of the center-front start point below; neckline style 29 forces
		' that point onto X = 0.
		If udtStyle.FNeckline = 29 Then FExtension = 0.0#
		' Ff - Cf is fixed at 2.75 and Fb - Cb at 1 + BNeckDepth, so YOffset is always 1.75 -
		' BNeckDepth. For example, Cf = 6, Cb = 4, BNeckDepth = 0.5 gives Ff = 8.75, Depth = 4, Cb
		' = 6.375, Fb = 7.875 and YOffset = 1.25.
		Ff = udtMeas.Cf + 2.75
		Depth = udtMeas.Cf / 3 * 2
		Cb = Depth + 1 - udtMeas.Cb / 2 + udtMeas.Cb - 0.625
		Fb = Cb + 1 + udtSetting.BNeckDepth
		YOffset = Ff - udtMeas.Cf - (Fb - Cb)
		BackNeck = gdBodyWidth - Math.Abs(gdpBNeckPt.X)
		ShldNeckPt.X = gdpFNeckPt.X
		ShldNeckPt.Y = udtSetting.CollarWidth + (Ff - udtMeas.Cf)
		'
		'  Collar Style
		'
		dpP0.X = FExtension: dpP0.Y = udtMeas.Cf - udtSetting.FNeckDepth
		P0.X = 0.0#: P0.Y = 0.0#
		P1.X = 0.0#: P1.Y = 1.0#
		' P0 and P1 define the line X = 0, crossed with the line from dpP0 to gdpFNeckPt; that
		' distance is reused as LegLength when Locate places CfNeckPt from dpP1 toward ShldNeckPt.
		Call FindInt(dpP0, gdpFNeckPt, P0, P1, CfNeckPt)
		LegLength = LINELENGTH(CfNeckPt, dpP0)
		dpP1.X = 0.0#
		dpP1.Y = udtSetting.CollarWidth - udtSetting.FNeckDepth
		Call Locate(dpP1, ShldNeckPt, LegLength, CfNeckPt)

		dpP0.X = gdpFNeckPt.X - 2.0#
		dpP0.Y = gdpFNeckPt.Y
		' FAngle is taken at the front neck point against a point 2 to its left; BAngle at the
		' back neck point against a point 2 to its right. Only absolute values reach dAngle.
		FAngle = CalcAngle(gdpFNeckPt, dpP0, gdpFShldPt)
		dpP0.X = gdpBNeckPt.X + 2.0#
		dpP0.Y = gdpBNeckPt.Y
		dpP1.X = gdpBNeckPt.X
		dpP1.Y = gdpBNeckPt.Y
		BAngle = CalcAngle(dpP1, gdpBShldPt, dpP0)
		Dim dAngleOffset As Double
		' dAngleOffset is never assigned, so it adds 0 and dAngle is DEG2RAD(180) plus both
		' absolute angles.
		dAngle = DEG2RAD(180) + Math.Abs(FAngle) + Math.Abs(BAngle) + dAngleOffset

		' The neck edge is added first so gActiveCAD.Last returns its handle; the copy count 3 is
		' written only when Last succeeds.
		Call AddLineBP(ShldNeckPt, CfNeckPt)
		bReturnVal = gActiveCAD.Last(glEHandle0)
		If bReturnVal Then Call SetNumCopiesXData(glEHandle0, 3)
		Call FilledRectangleMarking(ShldNeckPt)
		'
		'  Collar Width
		'
		Call Locate(CfNeckPt, ShldNeckPt, udtSetting.CollarWidth, P0)
		' CfStylePt lies CollarWidth from CfNeckPt at gdRAngle to the neck line, forming the front
		' edge.
		Call LinePt(CfNeckPt, P0, udtSetting.CollarWidth, gdRAngle, CfStylePt)
		Call AddLineBP(CfNeckPt, CfStylePt)

		' Back points share one X, gdpFNeckPt.X - BackNeck. The point 0.5 further right becomes
		' the middle point of the back neck arc.
		dpP0.X = gdpFNeckPt.X - BackNeck
		dpP0.Y = udtSetting.CollarWidth + YOffset
		LegLength = LINELENGTH(ShldNeckPt, dpP0)
		Call LinePt(ShldNeckPt, dpP0, LegLength, dAngle, CbNeckPt)
		dpP1.X = gdpFNeckPt.X - BackNeck + 0.5
		dpP1.Y = udtSetting.CollarWidth + YOffset
		LegLength = LINELENGTH(ShldNeckPt, dpP1)
		Call LinePt(ShldNeckPt, dpP1, LegLength, dAngle, dpP1)
		Call AddArcBP(CbNeckPt, dpP1, ShldNeckPt)
		' P2 is 0.25 along the arc, turned at gdRAngle, pushed out to CollarWidth, then moved 0.1
		' in X; it is the middle of the outer arc.
		Call LocatePtArc(CbNeckPt, dpP1, ShldNeckPt, 0.25, P0)
		Call LinePt(P0, CbNeckPt, 0.25, gdRAngle, P2)
		Call Locate(P0, P2, udtSetting.CollarWidth, P2)
		Call LocatePtArc(ShldNeckPt, dpP1, CbNeckPt, 0.25, P0)
		P2.X = P2.X - 0.1

		dpP1.X = gdpFNeckPt.X - BackNeck
		' With no CollarWidth term, this point starts CollarWidth below the one used for CbNeckPt,
		' making the center-back line span the collar width.
		dpP1.Y = 0.0# + YOffset
		LegLength = LINELENGTH(ShldNeckPt, dpP1)
		Call LinePt(ShldNeckPt, dpP1, LegLength, dAngle, CbStylePt)
		Call AddLineBP(CbNeckPt, CbStylePt)

		' P3 is the outer shoulder corner: CollarWidth along the neck line, then CollarWidth at
		' -gdRAngle; the outer arc and front line both start there.
		Call Locate(ShldNeckPt, CfNeckPt, udtSetting.CollarWidth, P3)
		Call LinePt(ShldNeckPt, P3, udtSetting.CollarWidth, -gdRAngle, P3)
		Call AddArcBP(P3, P2, CbStylePt)
		Call AddLineBP(P3, CfStylePt)

		' Each grainline end starts 0.5 along the center-back line from its own end and is pushed
		' 0.5 to the same side. Both ends are then drawn 0.25 toward each other.
		Call Locate(CbNeckPt, CbStylePt, 0.5, P4)
		Call Locate(CbStylePt, CbNeckPt, 0.5, P5)
		Call LinePt(CbNeckPt, P4, 0.5, gdRAngle, P4)
		Call LinePt(CbStylePt, P5, 0.5, -gdRAngle, P5)
		Call Locate(P4, P5, 0.25, P4)
		Call Locate(P5, P4, 0.25, P5)
		Call DrawGrainline(P4, P5)

		dpP0.X = P3.X + 1.5
		dpP0.Y = udtSetting.CollarWidth
		' gsPieceName is set before DrawText so the label carries the current collar style.
		gsPieceName = udtStyleText.CollarStyle & " Collar"
		Call DrawText(dpP0, 116L)
		' Seam allowance is added only when SeamAll is positive.
		If udtSetting.SeamAll > 0.0# Then Call AddSeams(116, colUCollar, True)

	End Sub

	''' <summary>
	''' Square collar: one neck arc ends at CfNeckPt, and the front is a CollarWidth drop joined by
	''' a horizontal line to a vertical from the outer corner P0.
	''' </summary>
	Friend Sub SquareCollar()

		gActiveCAD.SetLayer(-1L, 116L)
		gActiveCAD.SetColor(-1L, colUCollar)
		Ff = udtMeas.Cf + 2.75
		Depth = udtMeas.Cf / 3 * 2
		Cb = Depth + 1 - udtMeas.Cb / 2 + udtMeas.Cb - 0.625
		Fb = Cb + 1 + udtSetting.BNeckDepth
		YOffset = Ff - udtMeas.Cf - (Fb - Cb)
		BackNeck = gdBodyWidth - Math.Abs(gdpBNeckPt.X)
		ShldNeckPt.X = gdpFNeckPt.X
		ShldNeckPt.Y = udtSetting.CollarWidth + (Ff - udtMeas.Cf)

		dpP0.X = gdpFNeckPt.X - 2.0#
		dpP0.Y = gdpFNeckPt.Y
		FAngle = CalcAngle(gdpFNeckPt, dpP0, gdpFShldPt)
		dpP0.X = gdpBNeckPt.X + 2.0#
		dpP0.Y = gdpBNeckPt.Y
		dpP1.X = gdpBNeckPt.X
		dpP1.Y = gdpBNeckPt.Y
		BAngle = CalcAngle(dpP1, gdpBShldPt, dpP0)
		Dim dAngleOffset As Double
		dAngle = DEG2RAD(180) + Math.Abs(FAngle) + Math.Abs(BAngle) + dAngleOffset

		' This CfNeckPt is a seed that LocatePtArc then overwrites. The distance given,
		' gdFNeckLength + gdBNeckLength, ties the neck arc to both bodice neck lengths.
		CfNeckPt.X = 0.0#: CfNeckPt.Y = udtSetting.CollarWidth - udtSetting.FNeckDepth
		dpP0.X = gdpFNeckPt.X - BackNeck
		dpP0.Y = udtSetting.CollarWidth + YOffset
		LegLength = LINELENGTH(ShldNeckPt, dpP0)
		Call LinePt(ShldNeckPt, dpP0, LegLength, dAngle, CbNeckPt)

		Call LocatePtArc(CbNeckPt, ShldNeckPt, CfNeckPt, gdFNeckLength + gdBNeckLength, CfNeckPt)
		Call AddArcBP(CbNeckPt, ShldNeckPt, CfNeckPt)
		bReturnVal = gActiveCAD.Last(glEHandle0)
		If bReturnVal Then Call SetNumCopiesXData(glEHandle0, 3)

		Call DrawDiamondMarking(CfNeckPt)
		' dpP0 still holds the unplaced back point and dpP1 still holds gdpBNeckPt here.
		Call LocatePtArc(dpP0, dpP1, ShldNeckPt, 0.25, P0)
		Call LinePt(P0, dpP0, 0.25, -gdRAngle, P3)
		Call Locate(P0, P3, udtSetting.CollarWidth, P3)
		Call FilledRectangleMarking(ShldNeckPt)

		dpP1.X = CfNeckPt.X
		dpP1.Y = CfNeckPt.Y - udtSetting.CollarWidth
		Call AddLineBP(CfNeckPt, dpP1)
		dpP1.X = gdpFNeckPt.X - BackNeck + 0.5
		dpP1.Y = udtSetting.CollarWidth + YOffset
		LegLength = LINELENGTH(ShldNeckPt, dpP1)
		Call LinePt(ShldNeckPt, dpP1, LegLength, dAngle, dpP1)
		Call LocatePtArc(CbNeckPt, dpP1, ShldNeckPt, 0.25, P0)
		Call LinePt(P0, CbNeckPt, 0.25, gdRAngle, P2)
		Call Locate(P0, P2, udtSetting.CollarWidth, P2)
		' P0 is 0.25 along the arc from ShldNeckPt, turned at gdRAngle and set CollarWidth out. It
		' is the corner where the outer arc meets the square front.
		Call LocatePtArc(ShldNeckPt, dpP1, CbNeckPt, 0.25, P0)
		Call LinePt(ShldNeckPt, P0, 0.25, gdRAngle, P0)
		Call Locate(ShldNeckPt, P0, udtSetting.CollarWidth, P0)


		dpP1.X = gdpFNeckPt.X - BackNeck
		dpP1.Y = 0.0# + YOffset
		LegLength = LINELENGTH(ShldNeckPt, dpP1)
		Call LinePt(ShldNeckPt, dpP1, LegLength, dAngle, CbStylePt)
		Call AddLineBP(CbNeckPt, CbStylePt)
		Call AddArcBP(P0, P2, CbStylePt)
		' The bottom edge lies at CfNeckPt.Y - CollarWidth, matching the center-front drop drawn
		' above, so the front closes.
		dpP0.X = P0.X
		dpP0.Y = CfNeckPt.Y - udtSetting.CollarWidth
		Call AddLineBP(P0, dpP0)
		dpP1.X = CfNeckPt.X
		dpP1.Y = CfNeckPt.Y - udtSetting.CollarWidth
		Call AddLineBP(dpP0, dpP1)


		Call Locate(CbNeckPt, CbStylePt, 0.5, P4)
		Call Locate(CbStylePt, CbNeckPt, 0.5, P5)
		Call LinePt(CbNeckPt, P4, 0.5, gdRAngle, P4)
		Call LinePt(CbStylePt, P5, 0.5, -gdRAngle, P5)
		Call Locate(P4, P5, 0.25, P4)
		Call Locate(P5, P4, 0.25, P5)
		Call DrawGrainline(P4, P5)

		dpP0.X = P0.X + 0.5
		dpP0.Y = udtSetting.CollarWidth
		gsPieceName = udtStyleText.CollarStyle & " Collar"
		Call DrawText(dpP0, 116L)
		If udtSetting.SeamAll > 0.0# Then Call AddSeams(116, colUCollar, True)

	End Sub

	''' <summary>
	''' Flat collar: same neck arc as the square collar, but it uses local CfNeckPt0, so the shared
	''' CfNeckPt is not changed.
	''' </summary>
	Friend Sub FlatCollar()

		gActiveCAD.SetLayer(-1L, 116L)
		gActiveCAD.SetColor(-1L, colUCollar)

		Ff = udtMeas.Cf + 2.75
		Depth = udtMeas.Cf / 3 * 2
		Cb = Depth + 1 - udtMeas.Cb / 2 + udtMeas.Cb - 0.625
		Fb = Cb + 1 + udtSetting.BNeckDepth
		YOffset = Ff - udtMeas.Cf - (Fb - Cb)
		BackNeck = gdBodyWidth - Math.Abs(gdpBNeckPt.X)
		ShldNeckPt.X = gdpFNeckPt.X
		ShldNeckPt.Y = udtSetting.CollarWidth + (Ff - udtMeas.Cf)

		dpP0.X = gdpFNeckPt.X - 2.0#
		dpP0.Y = gdpFNeckPt.Y
		FAngle = CalcAngle(gdpFNeckPt, dpP0, gdpFShldPt)
		dpP0.X = gdpBNeckPt.X + 2.0#
		dpP0.Y = gdpBNeckPt.Y
		dpP1.X = gdpBNeckPt.X
		dpP1.Y = gdpBNeckPt.Y
		BAngle = CalcAngle(dpP1, gdpBShldPt, dpP0)
		Dim dAngleOffset As Double
		dAngle = DEG2RAD(180) + Math.Abs(FAngle) + Math.Abs(BAngle) + dAngleOffset

		Dim CfNeckPt0 As New modStructures.Point2d With {
		.X = 0.0#,
		.Y = udtSetting.CollarWidth - udtSetting.FNeckDepth
		}
		dpP0.X = gdpFNeckPt.X - BackNeck
		dpP0.Y = udtSetting.CollarWidth + YOffset
		LegLength = LINELENGTH(ShldNeckPt, dpP0)
		Call LinePt(ShldNeckPt, dpP0, LegLength, dAngle, CbNeckPt)


		Call LocatePtArc(CbNeckPt, ShldNeckPt, CfNeckPt0, gdFNeckLength + gdBNeckLength, CfNeckPt0)
		Call AddArcBP(CbNeckPt, ShldNeckPt, CfNeckPt0)
		bReturnVal = gActiveCAD.Last(glEHandle0)
		If bReturnVal Then Call SetNumCopiesXData(glEHandle0, 3)

		Call FilledRectangleMarking(ShldNeckPt)

		dpP1.X = CfNeckPt0.X - 1.0#
		' CollarWidth cancels, so this corner is (CfNeckPt0.X - 1, -FNeckDepth); for example,
		' FNeckDepth = 2 gives Y = -2 for any width.
		dpP1.Y = udtSetting.CollarWidth - udtSetting.FNeckDepth - udtSetting.CollarWidth
		Call AddLineBP(CfNeckPt0, dpP1)

		Call DrawDiamondMarking(CfNeckPt0)

		dpP1.X = gdpFNeckPt.X - BackNeck + 0.5
		dpP1.Y = udtSetting.CollarWidth + YOffset
		LegLength = LINELENGTH(ShldNeckPt, dpP1)
		Call LinePt(ShldNeckPt, dpP1, LegLength, dAngle, dpP1)

		Call LocatePtArc(ShldNeckPt, dpP1, CbNeckPt, 0.25, P0)
		Call LinePt(ShldNeckPt, P0, 0.25, gdRAngle, P0)
		Call Locate(ShldNeckPt, P0, udtSetting.CollarWidth, P0)

		dpP1.X = gdpFNeckPt.X - BackNeck
		dpP1.Y = YOffset
		LegLength = LINELENGTH(ShldNeckPt, dpP1)
		Call LinePt(ShldNeckPt, dpP1, LegLength, dAngle, CbStylePt)
		Call AddLineBP(CbNeckPt, CbStylePt)


		dpP1.X = CfNeckPt0.X - 1.0#
		' Rebuilt with the same formula because dpP1 was reused; the outer arc must start exactly
		' where the center-front line ended.
		dpP1.Y = udtSetting.CollarWidth - udtSetting.FNeckDepth - udtSetting.CollarWidth

		Call AddArcBP(dpP1, P0, CbStylePt)

		Call Locate(CbNeckPt, CbStylePt, 0.5, P4)
		Call Locate(CbStylePt, CbNeckPt, 0.5, P5)
		Call LinePt(CbNeckPt, P4, 0.5, gdRAngle, P4)
		Call LinePt(CbStylePt, P5, 0.5, -gdRAngle, P5)
		Call Locate(P4, P5, 0.25, P4)
		Call Locate(P5, P4, 0.25, P5)
		Call DrawGrainline(P4, P5)

		dpP0.X = P0.X + 1.5
		dpP0.Y = udtSetting.CollarWidth
		gsPieceName = udtStyleText.CollarStyle & " Collar"
		Call DrawText(dpP0, 116L)
		If udtSetting.SeamAll > 0.0# Then Call AddSeams(116, colUCollar, True)


	End Sub

	''' <summary>
	''' Bell collar: the neck edge is two fixed-offset arcs from X = 0 to ShldNeckPt plus the back
	''' arc. The outer edge is three arcs meeting at P1 and at (P1.X - 2, CollarWidth - 3).
	''' </summary>
	Friend Sub BellCollar()

        gActiveCAD.SetLayer(-1L, 116L)
        gActiveCAD.SetColor(-1L, colUCollar)


        Ff = udtMeas.Cf + 2.75
        Depth = udtMeas.Cf / 3 * 2
        Cb = Depth + 1 - udtMeas.Cb / 2 + udtMeas.Cb - 0.625
        Fb = Cb + 1 + udtSetting.BNeckDepth
        YOffset = Ff - udtMeas.Cf - (Fb - Cb)
        BackNeck = gdBodyWidth - Math.Abs(gdpBNeckPt.X)
        ShldNeckPt.X = gdpFNeckPt.X
        ShldNeckPt.Y = udtSetting.CollarWidth + (Ff - udtMeas.Cf)

        dpP0.X = gdpFNeckPt.X - 2.0#
        dpP0.Y = gdpFNeckPt.Y
        FAngle = CalcAngle(gdpFNeckPt, dpP0, gdpFShldPt)
        dpP0.X = gdpBNeckPt.X + 2.0#
        dpP0.Y = gdpBNeckPt.Y
        dpP1.X = gdpBNeckPt.X
        dpP1.Y = gdpBNeckPt.Y
        BAngle = CalcAngle(dpP1, gdpBShldPt, dpP0)
        Dim dAngleOffset As Double
        dAngle = DEG2RAD(180) + Math.Abs(FAngle) + Math.Abs(BAngle) + dAngleOffset

        dpP0.X = 0.0#
        dpP0.Y = udtSetting.CollarWidth - udtSetting.FNeckDepth
        dpP1.X = -0.25
        dpP1.Y = udtSetting.CollarWidth - udtSetting.FNeckDepth
        ' dpP2 is the shared end of both front neck arcs, so the second arc repeats these exact
        ' coordinates.
        dpP2.X = gdpFNeckPt.X + 0.6875
        dpP2.Y = udtSetting.CollarWidth + 0.8125 - udtSetting.FNeckDepth
        Call AddArcBP(dpP0, dpP1, dpP2)
        bReturnVal = gActiveCAD.Last(glEHandle0)
        ' Only the first front arc gets the copy count.
        If bReturnVal Then Call SetNumCopiesXData(glEHandle0, 3)
        dpP0.X = gdpFNeckPt.X + 0.6875
        dpP0.Y = udtSetting.CollarWidth + 0.8125 - udtSetting.FNeckDepth
        dpP1.X = gdpFNeckPt.X + 0.25 - 0.1
        dpP1.Y = udtSetting.CollarWidth + 1.75 - udtSetting.FNeckDepth
        Call AddArcBP(dpP0, dpP1, ShldNeckPt)
        Call FilledRectangleMarking(ShldNeckPt)

        dpP0.X = gdpFNeckPt.X - BackNeck
        dpP0.Y = udtSetting.CollarWidth + YOffset
        LegLength = LINELENGTH(ShldNeckPt, dpP0)
        Call LinePt(ShldNeckPt, dpP0, LegLength, dAngle, CbNeckPt)
        dpP1.X = gdpFNeckPt.X - BackNeck + 0.5
        dpP1.Y = udtSetting.CollarWidth + YOffset
        LegLength = LINELENGTH(ShldNeckPt, dpP1)
        Call LinePt(ShldNeckPt, dpP1, LegLength, dAngle, dpP1)
        Call AddArcBP(CbNeckPt, dpP1, ShldNeckPt)
        Call LocatePtArc(CbNeckPt, dpP1, ShldNeckPt, 0.25, P0)
        Call LinePt(P0, CbNeckPt, 0.25, gdRAngle, P2)
        Call Locate(P0, P2, udtSetting.CollarWidth, P2)

        dpP1.X = gdpFNeckPt.X - BackNeck
        dpP1.Y = YOffset
        LegLength = LINELENGTH(ShldNeckPt, dpP1)
        Call LinePt(ShldNeckPt, dpP1, LegLength, dAngle, CbStylePt)
        Call AddLineBP(CbNeckPt, CbStylePt)

        ' P1 is CollarWidth left of ShldNeckPt; the back outer arc ends there and the front outer
        ' arc begins there.
        P1.X = ShldNeckPt.X - udtSetting.CollarWidth
        P1.Y = ShldNeckPt.Y
        Call AddArcBP(CbStylePt, P2, P1)

        dpP0.X = P1.X - 2.0#
        dpP0.Y = udtSetting.CollarWidth - 3.0#
 		dpP1.X = P1.X - 0.5
        dpP1.Y = P1.Y - 0.25
        Call AddArcBP(dpP0, dpP1, P1)
        dpP0.X = 0.0#
        dpP0.Y = udtSetting.CollarWidth - udtSetting.FNeckDepth
        dpP1.X = -0.25
        dpP1.Y = udtSetting.CollarWidth - 0.5
        ' Must equal the start of the previous arc so the front outer edge stays continuous.
        dpP2.X = P1.X - 2.0#
        dpP2.Y = udtSetting.CollarWidth - 3.0#
        Call AddArcBP(dpP0, dpP1, dpP2)

        Call Locate(CbNeckPt, CbStylePt, 0.5, P4)
        Call Locate(CbStylePt, CbNeckPt, 0.5, P5)
        Call LinePt(CbNeckPt, P4, 0.5, gdRAngle, P4)
        Call LinePt(CbStylePt, P5, 0.5, -gdRAngle, P5)
        Call Locate(P4, P5, 0.25, P4)
        Call Locate(P5, P4, 0.25, P5)
        Call DrawGrainline(P4, P5)
        ' Label sits 1.5 right of P1.
        dpP0.X = P1.X + 1.5
        dpP0.Y = udtSetting.CollarWidth
        gsPieceName = udtStyleText.CollarStyle & " Collar"
        Call DrawText(dpP0, 116L)
        If udtSetting.SeamAll > 0.0# Then Call AddSeams(116, colUCollar, True)

	End Sub


End Module
