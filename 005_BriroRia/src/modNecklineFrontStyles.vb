' Draws the front-neckline variants of a pattern piece into the active CAD drawing, with one
' Friend Sub per style. Each routine sets the layer and colour and takes the centre-front neck
' point from GetCfNeckPoint. It then derives construction points from udtSetting and udtMeas
' offsets and emits the outline through AddLineBP and AddArcBP. The module-level points are
' scratch storage that each routine overwrites, so callers should not rely on them after a routine
' returns. Several routines write results to the globals gdFNeckLength, gdpCfWaistPt and
' gdpFNeckPt, and some read gdpFNeckPt first, so that global must already hold the front neck
' point.
Option Strict Off
Option Explicit On

Module modNecklineFrontStyles
	
	''' <summary>
	''' Scratch points shared by the routines below. Routines that declare their own local P0, P1 or
	''' P2 shadow these, so in those routines the module copies are left untouched.
	''' </summary>
	Private dpP0 As modStructures.Point2d
	Private dpP1 As modStructures.Point2d
	Private dpP2 As modStructures.Point2d
	Private P0 As modStructures.Point2d
	Private P1 As modStructures.Point2d
	Private P2 As modStructures.Point2d
	Private P3 As modStructures.Point2d
	Private CenterTop As modStructures.Point2d
	Private CenterBottom As modStructures.Point2d
	Dim FExtension As Double
	Dim BExtension As Double
	''' <summary>
	''' Reused length whose meaning depends on the routine: the centre-front drop in the petal
	''' style, a horizontal run in the notched square and the chord from centre front to the neck
	''' point in the scalloped style.
	''' </summary>
	Dim LegLength As Double
	''' <summary>
	''' Each routine except the pointed sweetheart refreshes CfNeckPt through GetCfNeckPoint.
	''' CfWaistPt is the lower centre-front end of the deeper styles and is copied to gdpCfWaistPt.
	''' </summary>
	Dim CfNeckPt As modStructures.Point2d
	Dim CfWaistPt As modStructures.Point2d

	''' <summary>
	''' Builds a bell from three arcs. The first runs from the shoulder neck point to P0, the second
	''' from a point 0.5 inside and 1 above the centre-front neck point up to P0, and the third
	''' closes from that point back to CfNeckPt.
	''' </summary>
	Friend Sub DrawFrontBellNeckline(ByVal FNeckPt As modStructures.Point2d, ByVal iLayerNum As Integer, ByVal LayerColor As System.Drawing.Color)
		Call gActiveCAD.SetLayer(-1, iLayerNum)
		Call gActiveCAD.SetColor(-1, LayerColor)
		Call GetCfNeckPoint(CfNeckPt)
		' With FNeckWidth and FNeckHeight both 0 and CfNeckPt.Y = 10, P0 sits 0.5 right of FNeckPt
		' at Y 12. Each setting moves P0 one for one, left and up.
		P0.X = FNeckPt.X + 0.5 - udtSetting.FNeckWidth
		P0.Y = CfNeckPt.Y + 2 + udtSetting.FNeckHeight
		dpP1.X = FNeckPt.X + 0.625 - udtSetting.FNeckWidth
		dpP1.Y = P0.Y + 1
		Call AddArcBP(FNeckPt, dpP1, P0)
		' dpP0 is the shared end of the second and third arcs. dpP1 is overwritten before each arc
		' as its middle point, so these steps must stay in this order.
		dpP0.X = CfNeckPt.X - 0.5
		dpP0.Y = CfNeckPt.Y + 1
		dpP1.X = CfNeckPt.X - 1
		dpP1.Y = dpP0.Y
		Call AddArcBP(dpP0, dpP1, P0)
		dpP1.X = CfNeckPt.X - 0.25
		dpP1.Y = CfNeckPt.Y
		Call AddArcBP(CfNeckPt, dpP1, dpP0)
		
	End Sub
	
	''' <summary>
	''' The keyhole point P0 and its bend point P1 come from LocatePtArc, which is called twice on
	''' the same three points with distances 0.5 and 0.75. The arc from FNeckPt then runs through P1
	''' to P0.
	''' </summary>
	Friend Sub DrawFrontDiagonalKeyholeNeckline(ByVal FNeckPt As modStructures.Point2d, ByVal iLayerNum As Integer, ByVal LayerColor As System.Drawing.Color)
		Call gActiveCAD.SetLayer(-1, iLayerNum)
		Call gActiveCAD.SetColor(-1, LayerColor)
		Call GetCfNeckPoint(CfNeckPt)
		' The reference point is on X 0, 0.5 below the udtMeas.Cf measurement, and dpP1 lies 0.5
		' to its left.
		dpP0.X = 0
		dpP0.Y = udtMeas.Cf - 0.5
		dpP1.X = dpP0.X - 0.5
		dpP1.Y = dpP0.Y
		Call LocatePtArc(dpP0, dpP1, FNeckPt, 0.5, P0)
		Call LocatePtArc(dpP0, dpP1, FNeckPt, 0.75, P1)
		Call AddArcBP(FNeckPt, P1, P0)
		' The bend point is 0.25 left of P0 and 0.25 below it. It shapes the arc that closes from
		' P0 back to the centre-front neck point.
		dpP1.X = P0.X - 0.25
		dpP1.Y = P0.Y - 0.25
		Call AddArcBP(CfNeckPt, dpP1, P0)
	End Sub
	
	''' <summary>
	''' Draws four straight lines forming two points: FNeckPt to CenterTop, CenterTop out to a point
	''' 0.5 left of centre front, that point down to CenterBottom, and CenterBottom across to centre
	''' front.
	''' </summary>
	Friend Sub DrawFrontDoublePointedNeckline(ByVal FNeckPt As modStructures.Point2d, ByVal iLayerNum As Integer, ByVal LayerColor As System.Drawing.Color)
		Call gActiveCAD.SetLayer(-1, iLayerNum)
		Call gActiveCAD.SetColor(-1, LayerColor)
		Call GetCfNeckPoint(CfNeckPt)
		Call GetExtensions(FExtension, BExtension)
		CenterTop.X = FNeckPt.X - 1 - udtSetting.FNeckWidth
		CenterTop.Y = CfNeckPt.Y + udtSetting.FNeckHeight
		dpP1.X = CfNeckPt.X - 0.5
		dpP1.Y = CenterTop.Y
		' For example, FNeckDepth 4 puts CenterBottom 2 below CenterTop and 1 to its right.
		' CfWaistPt sits on centre front at the same height.
		CenterBottom.X = CenterTop.X + 1
		CenterBottom.Y = CenterTop.Y - udtSetting.FNeckDepth / 2
		CfWaistPt.X = CfNeckPt.X
		CfWaistPt.Y = CenterBottom.Y
		gdpCfWaistPt.X = CfWaistPt.X
		gdpCfWaistPt.Y = CfWaistPt.Y
		Call AddLineBP(FNeckPt, CenterTop)
		Call AddLineBP(dpP1, CenterTop)
		Call AddLineBP(dpP1, CenterBottom)
		Call AddLineBP(CfWaistPt, CenterBottom)
		
	End Sub
	
	''' <summary>
	''' With CfNeckPt.Y = 10, CenterTop is at 7, CfWaistPt at 1 and HeartCenter at 4. P2 then lies 3
	''' (dBulge) left of centre front at Y 4, where the upper lobe arc meets the straight line down
	''' to the waist point.
	''' </summary>
	Friend Sub DrawFrontHeartNeckline(ByVal FNeckPt As modStructures.Point2d, ByVal iLayerNum As Integer, ByVal LayerColor As System.Drawing.Color)
		Dim dBulge As Double
		Dim HeartCenter As modStructures.Point2d
		dBulge = 3
		
		Call gActiveCAD.SetLayer(-1, iLayerNum)
		Call gActiveCAD.SetColor(-1, LayerColor)
		Call GetCfNeckPoint(CfNeckPt)
		CenterTop.X = CfNeckPt.X
		CenterTop.Y = CfNeckPt.Y - 3
		CfWaistPt.X = CfNeckPt.X
		CfWaistPt.Y = CenterTop.Y - 6
		Call LocateMid(CenterTop, CfWaistPt, HeartCenter)
		gdpCfWaistPt.X = CfWaistPt.X
		gdpCfWaistPt.Y = CfWaistPt.Y
		dpP1.X = CfNeckPt.X - 0.5
		dpP1.Y = CfNeckPt.Y
		' The centre-front neck arc bends through a point 0.5 left of CfNeckPt. gdFNeckLength
		' measures only this arc.
		Call AddArcBP(CfNeckPt, dpP1, FNeckPt)
		gdFNeckLength = LENGTHOFARC(CfNeckPt, dpP1, FNeckPt)
		' Closure codes 0 and 5 get a plain centre-front line. Any other code is drawn through
		' DrawCF and later gains the button extension, so this test and the one further down must
		' stay in step.
		If udtStyle.UClosure = 0 Or udtStyle.UClosure = 5 Then
			Call AddLineBP(CfNeckPt, CenterTop)
		Else
			Call DrawCF(CfNeckPt, CenterTop)
		End If
		' The lobe arc leaves CenterTop through a point 0.25 left of centre front and 0.25 above
		' CenterTop.
		P1.X = CfNeckPt.X - 0.25
		P1.Y = CenterTop.Y + 0.25
		P2.X = CfNeckPt.X - dBulge
		P2.Y = HeartCenter.Y
		Call AddArcBP(CenterTop, P1, P2)
		Call AddLineBP(CfWaistPt, P2)
		Call CircleMarking(CenterTop)
		Call CircleMarking(CfWaistPt)
		Call CircleMarking(CfNeckPt)
		If udtStyle.UClosure <> 0 And udtStyle.UClosure <> 5 Then
			
			Call DrawTriangleNeckButtonExtension(CfNeckPt)

		End If
	End Sub
	
	''' <summary>
	''' CenterTop is measured from udtMeas.Cf and not from CfNeckPt. For example, Cf 20 and
	''' ButtonWidth 1 give CenterTop.Y = 17.5. FNeckDepth 5 then puts CfWaistPt at 12.5, and P1 lies
	''' 3 left at 17.5, closing the triangle CenterTop, P1, CfWaistPt.
	''' </summary>
	Friend Sub DrawFrontInvertedTriangleNeckline(ByVal FNeckPt As modStructures.Point2d, ByVal iLayerNum As Integer, ByVal LayerColor As System.Drawing.Color)
		Dim CfNeckCurveMiddlePoint As modStructures.Point2d
		Dim dBowWidth As Double
		dBowWidth = 3
		Call gActiveCAD.SetLayer(-1, iLayerNum)
		Call gActiveCAD.SetColor(-1, LayerColor)
		Call GetCfNeckPoint(CfNeckPt)
		Call GetExtensions(FExtension, BExtension)
		CenterTop.X = CfNeckPt.X
		CenterTop.Y = udtMeas.Cf - 0.5 - (udtSetting.ButtonWidth + 1)
		CfWaistPt.X = CfNeckPt.X
		CfWaistPt.Y = CenterTop.Y - udtSetting.FNeckDepth
		P1.X = CfNeckPt.X - dBowWidth
		P1.Y = CenterTop.Y
		CfNeckCurveMiddlePoint.X = CfNeckPt.X - 0.5
		CfNeckCurveMiddlePoint.Y = CfNeckPt.Y
		gdpCfWaistPt.X = CfWaistPt.X
		gdpCfWaistPt.Y = CfWaistPt.Y
		Call AddArcBP(CfNeckPt, CfNeckCurveMiddlePoint, FNeckPt)
		gdFNeckLength = LENGTHOFARC(CfNeckPt, CfNeckCurveMiddlePoint, FNeckPt)
		If udtStyle.UClosure = 0 Or udtStyle.UClosure = 5 Then
			Call AddLineBP(CfNeckPt, CenterTop)
		Else
			Call DrawCF(CfNeckPt, CenterTop)
		End If
		Call AddLineBP(CenterTop, P1)
		Call AddLineBP(CfWaistPt, P1)
		Call CircleMarking(CenterTop)
		Call CircleMarking(CfNeckPt)
		Call CircleMarking(CfWaistPt)
		If udtStyle.UClosure <> 0 And udtStyle.UClosure <> 5 Then
			
			Call DrawTriangleNeckButtonExtension(CfNeckPt)

		End If
	End Sub
	
	''' <summary>
	''' H sets how far apart the two legs start along the neck line, and W sets how far the tip lies
	''' from the line. With zero settings H is 1 and W is 2.
	''' </summary>
	Friend Sub DrawFrontNotchedVeeNeckline(ByVal FNeckPt As modStructures.Point2d, ByVal iLayerNum As Integer, ByVal LayerColor As System.Drawing.Color)
		Dim P1 As modStructures.Point2d
		Dim P2 As modStructures.Point2d
		Dim VEnd As modStructures.Point2d
		Dim Notch As modStructures.Point2d
		Dim H As Double
		Dim W As Double
		
		H = 1 + udtSetting.FNeckHeight
		W = 2 + udtSetting.FNeckWidth
		
		Call gActiveCAD.SetLayer(-1, iLayerNum)
		Call gActiveCAD.SetColor(-1, LayerColor)
		Call GetExtensions(FExtension, BExtension)
		Call GetCfNeckPoint(CfNeckPt)
		' P0 is the midpoint of the straight neck line. VEnd is first placed W toward centre
		' front, then passed to LinePt as both its direction point and its result with -gdRAngle,
		' giving the tip of the V.
		Call LocateMid(FNeckPt, CfNeckPt, P0)
		Call Locate(P0, CfNeckPt, W, VEnd)
		Call LinePt(P0, VEnd, W, -gdRAngle, VEnd)
		' The legs start H/2 on either side of P0. For example, H = 1 puts each leg start 0.5 from
		' the midpoint.
		Call Locate(P0, FNeckPt, H / 2, P1)
		Call Locate(P0, CfNeckPt, H / 2, P2)
		' The notch is a short step 0.5 left of centre front at neck level before the outline
		' closes to CfNeckPt.
		Notch.X = CfNeckPt.X - 0.5
		Notch.Y = CfNeckPt.Y
		Call AddLineBP(FNeckPt, P1)
		Call AddLineBP(P1, VEnd)
		Call AddLineBP(P2, VEnd)
		Call AddLineBP(P2, Notch)
		Call AddLineBP(Notch, CfNeckPt)
		' The recorded neck length is the straight chord from centre front to FNeckPt, not the
		' drawn V path. gdpFNeckPt is then updated for the routines that read it.
		gdFNeckLength = LINELENGTH(CfNeckPt, FNeckPt)
		gdpFNeckPt.X = FNeckPt.X
		gdpFNeckPt.Y = FNeckPt.Y
	End Sub
	
	''' <summary>
	''' For CfNeckPt at (0, 20), ButtonWidth 1 and FNeckDepth 4, TopMiddleButton is at (0, 18) and
	''' BottomMiddleButton at (0, 14). VCenter is at (-4, 16), so the oval reaches H to the left.
	''' </summary>
	Friend Sub DrawFrontOvalNeckline(ByVal FNeckPt As modStructures.Point2d, ByVal iLayerNum As Integer, ByVal LayerColor As System.Drawing.Color)
		Dim H As Double
		Dim TopMiddleButton As modStructures.Point2d

		Dim BottomMiddleButton As modStructures.Point2d
		Dim VCenter As modStructures.Point2d
		Dim NeckCurve As modStructures.Point2d
		Dim v As modStructures.Point2d
		Dim BottomCurve As modStructures.Point2d
		
		H = udtSetting.FNeckDepth
		
		Call gActiveCAD.SetLayer(-1, iLayerNum)
		Call gActiveCAD.SetColor(-1, LayerColor)
		Call GetExtensions(FExtension, BExtension)
		Call GetCfNeckPoint(CfNeckPt)
		TopMiddleButton.X = CfNeckPt.X
		TopMiddleButton.Y = CfNeckPt.Y - (udtSetting.ButtonWidth + 1)
		BottomMiddleButton.X = CfNeckPt.X
		BottomMiddleButton.Y = TopMiddleButton.Y - H
		VCenter.X = CfNeckPt.X - H
		VCenter.Y = TopMiddleButton.Y - H / 2
		CfWaistPt.X = CfNeckPt.X
		CfWaistPt.Y = BottomMiddleButton.Y
		gdpCfWaistPt.X = CfWaistPt.X
		gdpCfWaistPt.Y = CfWaistPt.Y
		NeckCurve.X = CfNeckPt.X - 0.5
		NeckCurve.Y = CfNeckPt.Y
		v.X = TopMiddleButton.X - 0.5
		v.Y = TopMiddleButton.Y
		BottomCurve.X = BottomMiddleButton.X - 0.5
		BottomCurve.Y = BottomMiddleButton.Y
		Call AddArcBP(CfNeckPt, NeckCurve, FNeckPt)
		gdFNeckLength = LENGTHOFARC(CfNeckPt, NeckCurve, FNeckPt)
		If udtStyle.UClosure = 0 Or udtStyle.UClosure = 5 Then
			Call AddLineBP(CfNeckPt, TopMiddleButton)
		Else
			Call DrawCF(CfNeckPt, TopMiddleButton)
		End If
		' Both oval arcs bend through points 0.5 left of their centre-front ends and meet at
		' VCenter.
		Call AddArcBP(TopMiddleButton, v, VCenter)
		Call AddArcBP(BottomMiddleButton, BottomCurve, VCenter)
		Call CircleMarking(TopMiddleButton)
		Call CircleMarking(CfNeckPt)
		Call CircleMarking(CfWaistPt)
		If udtStyle.UClosure <> 0 And udtStyle.UClosure <> 5 Then
			
			Call DrawTriangleNeckButtonExtension(CfNeckPt)

		End If
	End Sub
	
	''' <summary>
	''' W defaults to 4. P1 and P2 sit W/2 left of centre front, at CenterTop height and at
	''' CfWaistPt height, giving the square CenterTop, P1, P2, CfWaistPt.
	''' </summary>
	Friend Sub DrawFrontOpenSquareNeckline(ByVal FNeckPt As modStructures.Point2d, ByVal iLayerNum As Integer, ByVal LayerColor As System.Drawing.Color)
		Dim TopMiddleButton As modStructures.Point2d

		Dim Curve As modStructures.Point2d
		Dim W As Double
		W = 4 + udtSetting.FNeckWidth
		Call gActiveCAD.SetLayer(-1, iLayerNum)
		Call gActiveCAD.SetColor(-1, LayerColor)
		Call GetCfNeckPoint(CfNeckPt)
		Call GetExtensions(FExtension, BExtension)
		CenterTop.X = CfNeckPt.X
		CenterTop.Y = CfNeckPt.Y - (udtSetting.ButtonWidth + 1)
		CfWaistPt.X = CfNeckPt.X
		CfWaistPt.Y = CenterTop.Y - udtSetting.FNeckDepth
		gdpCfWaistPt.X = CfWaistPt.X
		gdpCfWaistPt.Y = CfWaistPt.Y
		Call LocateMid(CenterTop, CfWaistPt, TopMiddleButton)
		P1.X = CfNeckPt.X - W / 2
		P1.Y = CenterTop.Y
		P2.X = CfNeckPt.X - W / 2
		P2.Y = CfWaistPt.Y
		Curve.X = CfNeckPt.X - 0.5
		Curve.Y = CfNeckPt.Y
		Call AddArcBP(CfNeckPt, Curve, FNeckPt)
		gdFNeckLength = LENGTHOFARC(CfNeckPt, Curve, FNeckPt)
		If (udtStyle.UClosure = 0 Or udtStyle.UClosure = 5) Then
			Call AddLineBP(CfNeckPt, CenterTop)
		Else
			Call DrawCF(CfNeckPt, CenterTop)
		End If
		Call AddLineBP(CenterTop, P1)
		Call AddLineBP(P1, P2)
		Call AddLineBP(CfWaistPt, P2)
		Call CircleMarking(CenterTop)
		Call CircleMarking(CfNeckPt)
		Call CircleMarking(CfWaistPt)
		If udtStyle.UClosure <> 0 And udtStyle.UClosure <> 5 Then
			
			Call DrawTriangleNeckButtonExtension(CfNeckPt)

		End If
	End Sub
	
	''' <summary>
	''' FrontFinLength is passed ByVal, so zeroing it for ULength 0, 1 or 4 affects only this call.
	''' </summary>
	Friend Sub DrawFrontPetalNeckline(ByVal FNeckPt As modStructures.Point2d, ByVal FrontFinLength As Double, ByVal iLayerNum As Integer, ByVal LayerColor As System.Drawing.Color)
		Dim MidNeck As modStructures.Point2d
		Dim Temp As modStructures.Point2d
		Dim Curve As modStructures.Point2d
		Dim W As Double
		W = 3
		Call gActiveCAD.SetLayer(-1, iLayerNum)
		Call gActiveCAD.SetColor(-1, LayerColor)
		Select Case udtStyle.ULength
			Case 0, 1, 4
				FrontFinLength = 0
		End Select
		Call GetExtensions(FExtension, BExtension)
		Call GetCfNeckPoint(CfNeckPt)
		dpP1.X = CfNeckPt.X - 0.5
		dpP1.Y = CfNeckPt.Y
		LegLength = LENGTHOFARC(CfNeckPt, dpP1, FNeckPt)
		' MidNeck and P1 come from LocatePtArc on the centre-front neck arc with 1 and 1.25.
		' gdFNeckLength then covers only the arc from MidNeck to FNeckPt, because the petal
		' replaces the part nearer centre front.
		Call LocatePtArc(CfNeckPt, dpP1, FNeckPt, 1, MidNeck)
		Call LocatePtArc(CfNeckPt, dpP1, FNeckPt, 1.25, P1)
		gdFNeckLength = LENGTHOFARC(MidNeck, P1, FNeckPt)
		CfWaistPt.X = CfNeckPt.X
		' CfWaistPt ends up halfway between CfNeckPt and the height FrontFinLength. For example,
		' CfNeckPt.Y = 16 with a fin length of 0 gives 8.
		CfWaistPt.Y = FrontFinLength
		Call LocateMid(CfNeckPt, CfWaistPt, CfWaistPt)
		gdpCfWaistPt.X = CfWaistPt.X
		gdpCfWaistPt.Y = CfWaistPt.Y
		LegLength = LINELENGTH(CfNeckPt, CfWaistPt)
		' Temp is a quarter of the way down centre front, and Curve sits 0.25 left of it. P0 is
		' the midpoint of MidNeck and Curve, and P2, the petal tip, is placed W (3) out from P0 by
		' LinePt with gdRAngle.
		Call Locate(CfNeckPt, CfWaistPt, LegLength / 4, Temp)
		Curve.X = CfNeckPt.X - 0.25
		Curve.Y = Temp.Y
		Call LocateMid(MidNeck, Curve, P0)
		Call Locate(P0, MidNeck, W, P2)
		Call LinePt(P0, P2, W, gdRAngle, P2)
		' Four arcs: the remaining neck arc, the centre-front curve from the waist point up to
		' Curve, and two arcs from MidNeck and Curve that meet at the tip P2.
		Call AddArcBP(MidNeck, P1, FNeckPt)
		dpP1.X = CfWaistPt.X - 0.25
		dpP1.Y = CfWaistPt.Y + 0.25
		Call AddArcBP(CfWaistPt, dpP1, Curve)
		dpP1.X = MidNeck.X - 1
		dpP1.Y = MidNeck.Y - 0.25
		Call AddArcBP(MidNeck, dpP1, P2)
		dpP1.X = Curve.X - 1
		dpP1.Y = Curve.Y - 0.25
		Call AddArcBP(Curve, dpP1, P2)
	End Sub
	
	Friend Sub DrawFrontPointedNeckline(ByVal FNeckPt As modStructures.Point2d, ByVal iLayerNum As Integer, ByVal LayerColor As System.Drawing.Color)
		Dim MidNeck As modStructures.Point2d
		Call gActiveCAD.SetLayer(-1, iLayerNum)
		Call gActiveCAD.SetColor(-1, LayerColor)
		Call GetCfNeckPoint(CfNeckPt)
		Call GetExtensions(FExtension, BExtension)
		' The X coordinate comes from the global gdpFNeckPt rather than the FNeckPt argument, so
		' that global must be set before this call. With zero settings the peak is 0.5 left of it
		' and 1 above the centre-front neck level.
		MidNeck.X = gdpFNeckPt.X - 0.5 + udtSetting.FNeckWidth
		MidNeck.Y = CfNeckPt.Y + 1 + udtSetting.FNeckHeight
		Call AddLineBP(FNeckPt, MidNeck)
		Call AddLineBP(CfNeckPt, MidNeck)
		
	End Sub
	
	Friend Sub DrawFrontPointedUpNeckline(ByVal FNeckPt As modStructures.Point2d, ByVal iLayerNum As Integer, ByVal LayerColor As System.Drawing.Color)
		
		Dim TopTriangle As modStructures.Point2d
		
		Dim Height As Double
		Dim Width As Double
		
		Height = 2 + udtSetting.FNeckHeight
		Width = 1 + udtSetting.FNeckWidth
		
		Call gActiveCAD.SetLayer(-1, iLayerNum)
		Call gActiveCAD.SetColor(-1, LayerColor)
		Call GetCfNeckPoint(CfNeckPt)
		' TopTriangle lies Height below the centre-front neck level (2 with zero settings) and
		' Width to the right of FNeckPt (1 with zero settings). The two lines join it to both neck
		' ends.
		TopTriangle.X = FNeckPt.X + Width
		TopTriangle.Y = CfNeckPt.Y - Height
		Call AddLineBP(FNeckPt, TopTriangle)
		Call AddLineBP(TopTriangle, CfNeckPt)
		gdFNeckLength = LINELENGTH(CfNeckPt, FNeckPt)
		gdpFNeckPt.X = FNeckPt.X
		gdpFNeckPt.Y = FNeckPt.Y

	End Sub
	
	Friend Sub DrawFrontNotchedSquareNeckline(ByVal FNeckPt As modStructures.Point2d, ByVal iLayerNum As Integer, ByVal LayerColor As System.Drawing.Color)
		Dim P0 As modStructures.Point2d
		Dim H, W As Double
		Dim Temp As modStructures.Point2d
		
		W = 2 + udtSetting.FNeckWidth
		H = 3 + udtSetting.FNeckHeight
		Call gActiveCAD.SetLayer(-1, iLayerNum)
		Call gActiveCAD.SetColor(-1, LayerColor)
		Call GetCfNeckPoint(CfNeckPt)
		' P0 starts from the global gdpFNeckPt and is then replaced by a point H from it toward
		' FNeckPt. The later steps use this relocated P0.
		P0.X = gdpFNeckPt.X + 1 + udtSetting.FNeckWidth
		P0.Y = CfNeckPt.Y + udtSetting.FNeckHeight
		Call Locate(P0, FNeckPt, H, P0)
		dpP0.X = CfNeckPt.X
		dpP0.Y = P0.Y
		' LegLength is the horizontal gap from centre front to P0 at P0's height. Temp sits
		' halfway along it, so a gap of 4 puts the inner corner 2 left of centre front.
		LegLength = LINELENGTH(dpP0, P0)
		Temp.X = CfNeckPt.X - LegLength / 2
		Temp.Y = P0.Y
		Call AddLineBP(FNeckPt, P0)
		gdFNeckLength = LINELENGTH(FNeckPt, P0)
		Call AddLineBP(P0, Temp)
		Call AddLineBP(CfNeckPt, Temp)
		gdpFNeckPt.X = FNeckPt.X
		gdpFNeckPt.Y = FNeckPt.Y
	End Sub
	
	Friend Sub DrawFrontPointedSweetheartNeckline(ByVal FNeckPt As modStructures.Point2d, ByVal iLayerNum As Integer, ByVal LayerColor As System.Drawing.Color)
		Dim CF As modStructures.Point2d
		Dim LowerFrontNeckPoint As modStructures.Point2d
		Dim InnerBottomPoint As modStructures.Point2d
		Dim OuterMidPoint As modStructures.Point2d
		Dim W As Double
		W = 1.5
		Call gActiveCAD.SetLayer(-1, iLayerNum)
		Call gActiveCAD.SetColor(-1, LayerColor)
		' This style reads the centre-front point into a local CF and leaves the module-level
		' CfNeckPt untouched.
		Call GetCfNeckPoint(CF)
		LowerFrontNeckPoint.X = gdpFNeckPt.X + 0.5 + udtSetting.FNeckWidth
		LowerFrontNeckPoint.Y = udtMeas.Cf - udtSetting.FNeckDepth + 2 + udtSetting.FNeckHeight
		' For example, LowerFrontNeckPoint at (4, 10) and FNeckPt at (8, 18) give InnerBottomPoint
		' (6, 14) and OuterMidPoint (5, 12). The offsets then move OuterMidPoint to (6.5, 12.5),
		' forming the sweetheart point.
		Call LocateMid(LowerFrontNeckPoint, FNeckPt, InnerBottomPoint)
		Call LocateMid(InnerBottomPoint, LowerFrontNeckPoint, OuterMidPoint)
		OuterMidPoint.X = OuterMidPoint.X + W
		OuterMidPoint.Y = OuterMidPoint.Y + 0.5
		P1.X = LowerFrontNeckPoint.X + 0.25
		P1.Y = LowerFrontNeckPoint.Y
		Call AddLineBP(FNeckPt, InnerBottomPoint)
		Call AddLineBP(InnerBottomPoint, OuterMidPoint)
		Call AddLineBP(OuterMidPoint, LowerFrontNeckPoint)
		' The closing arc bends through a point 0.25 right of LowerFrontNeckPoint on its way to
		' centre front.
		Call AddArcBP(LowerFrontNeckPoint, P1, CF)
		gdpFNeckPt.X = FNeckPt.X
		gdpFNeckPt.Y = FNeckPt.Y

	End Sub
	
	''' <summary>
	''' Follows the same layout as the open square, but each outer corner is replaced by a short arc
	''' that starts and ends 1 from the corner.
	''' </summary>
	Friend Sub DrawFrontRoundedSquareNeckline(ByVal FNeckPt As modStructures.Point2d, ByVal iLayerNum As Integer, ByVal LayerColor As System.Drawing.Color)
		Dim TopMiddleButton As modStructures.Point2d
		Dim W As Double
		W = 4 + udtSetting.FNeckWidth
		Call gActiveCAD.SetLayer(-1, iLayerNum)
		Call gActiveCAD.SetColor(-1, LayerColor)
		Call GetCfNeckPoint(CfNeckPt)
		Call GetExtensions(FExtension, BExtension)
		CenterTop.X = CfNeckPt.X
		CenterTop.Y = CfNeckPt.Y - (udtSetting.ButtonWidth + 1)
		CfWaistPt.X = CfNeckPt.X
		CfWaistPt.Y = CenterTop.Y - udtSetting.FNeckDepth
		gdpCfWaistPt.X = CfWaistPt.X
		gdpCfWaistPt.Y = CfWaistPt.Y
		Call LocateMid(CenterTop, CfWaistPt, TopMiddleButton)
		P1.X = CfNeckPt.X - W / 2
		P1.Y = CenterTop.Y
		P2.X = CfNeckPt.X - W / 2
		P2.Y = CfWaistPt.Y
		dpP1.X = CfNeckPt.X - 0.5
		dpP1.Y = CfNeckPt.Y
		Call AddArcBP(CfNeckPt, dpP1, FNeckPt)
		gdFNeckLength = LENGTHOFARC(CfNeckPt, dpP1, FNeckPt)
		If udtStyle.UClosure = 0 Or udtStyle.UClosure = 5 Then
			Call AddLineBP(CfNeckPt, CenterTop)
		Else
			Call DrawCF(CfNeckPt, CenterTop)
		End If
		' Upper corner: the top edge stops at dpP0, 1 right of P1. The arc runs from there to P3,
		' 1 below P1, bending through a point 0.25 above P3.
		dpP0.X = P1.X + 1
		dpP0.Y = P1.Y
		P3.X = P1.X
		P3.Y = P1.Y - 1
		Call AddLineBP(CenterTop, dpP0)
		dpP1.X = P3.X
		dpP1.Y = P3.Y + 0.25
		Call AddArcBP(dpP0, dpP1, P3)
		' Lower corner: the arc runs from 1 right of P2 to 1 above P2, bending through a point
		' 0.25 left of its start. The side line P3 to dpP2 then joins the two corner arcs.
		dpP0.X = P2.X + 1
		dpP0.Y = P2.Y
		dpP2.X = P2.X
		dpP2.Y = P2.Y + 1
		dpP1.X = dpP0.X - 0.25
		dpP1.Y = dpP0.Y
		Call AddArcBP(dpP0, dpP1, dpP2)
		Call AddLineBP(P3, dpP2)
		Call AddLineBP(CfWaistPt, dpP0)
		Call CircleMarking(CenterTop)
		Call CircleMarking(CfNeckPt)
		Call CircleMarking(CfWaistPt)
		If udtStyle.UClosure <> 0 And udtStyle.UClosure <> 5 Then
			
			Call DrawTriangleNeckButtonExtension(CfNeckPt)

		End If
	End Sub
	
	Friend Sub DrawFrontScallopedNeckline(ByVal FNeckPt As modStructures.Point2d, ByVal iLayerNum As Integer, ByVal LayerColor As System.Drawing.Color)
		Dim FirstFrontNeckCurvePoint As modStructures.Point2d
		Dim SecondFrontNeckCurvePoint As modStructures.Point2d
		Dim W As Double
		W = 0.25
		Call gActiveCAD.SetLayer(-1, iLayerNum)
		Call gActiveCAD.SetColor(-1, LayerColor)
		Call GetCfNeckPoint(CfNeckPt)
		' The straight neck chord is split into thirds. For example, a chord of 6 gives division
		' points 2 from each end.
		LegLength = LINELENGTH(CfNeckPt, FNeckPt)
		Call Locate(CfNeckPt, FNeckPt, LegLength / 3, SecondFrontNeckCurvePoint)
		Call Locate(FNeckPt, CfNeckPt, LegLength / 3, FirstFrontNeckCurvePoint)
		' Each scallop's bend point starts W (0.25) along its third. LinePt with -gdRAngle then
		' places it W off the chord, so all three arcs bulge to the same side.
		Call Locate(CfNeckPt, SecondFrontNeckCurvePoint, W, P0)
		Call Locate(SecondFrontNeckCurvePoint, FirstFrontNeckCurvePoint, W, P1)
		Call Locate(FirstFrontNeckCurvePoint, FNeckPt, W, P2)
		Call LinePt(P0, CfNeckPt, W, -gdRAngle, P0)
		Call LinePt(P1, SecondFrontNeckCurvePoint, W, -gdRAngle, P1)
		Call LinePt(P2, FirstFrontNeckCurvePoint, W, -gdRAngle, P2)
		Call AddArcBP(CfNeckPt, P0, SecondFrontNeckCurvePoint)
		Call AddArcBP(SecondFrontNeckCurvePoint, P1, FirstFrontNeckCurvePoint)
		Call AddArcBP(FNeckPt, P2, FirstFrontNeckCurvePoint)
	End Sub
	
	Friend Sub DrawFrontStarNeckline(ByVal FNeckPt As modStructures.Point2d, ByVal iLayerNum As Integer, ByVal LayerColor As System.Drawing.Color)
		Dim Star As modStructures.Point2d
		Dim X_Renamed As modStructures.Point2d
		Dim Y_Renamed As modStructures.Point2d
		Dim H As Double
		Dim W As Double
		
		H = 2 + udtSetting.FNeckHeight
		W = 2 + udtSetting.FNeckWidth
		
		Call gActiveCAD.SetLayer(-1, iLayerNum)
		Call gActiveCAD.SetColor(-1, LayerColor)
		Call GetExtensions(FExtension, BExtension)
		Call GetCfNeckPoint(CfNeckPt)
		' Uses the same construction as the notched vee, with H and W both defaulting to 2. The
		' legs return straight to FNeckPt and CfNeckPt with no notch.
		Call LocateMid(FNeckPt, CfNeckPt, P0)
		Call Locate(P0, CfNeckPt, W, Star)
		Call LinePt(P0, Star, W, -gdRAngle, Star)
		Call Locate(P0, FNeckPt, H / 2, X_Renamed)
		Call Locate(P0, CfNeckPt, H / 2, Y_Renamed)
		Call AddLineBP(X_Renamed, Star)
		Call AddLineBP(Star, Y_Renamed)
		Call AddLineBP(FNeckPt, X_Renamed)
		Call AddLineBP(CfNeckPt, Y_Renamed)
	End Sub
	
	Friend Sub DrawFrontTeardropNeckline(ByVal FNeckPt As modStructures.Point2d, ByVal iLayerNum As Integer, ByVal LayerColor As System.Drawing.Color)
		Dim VTemp As modStructures.Point2d
		Dim DoubleMidPoint As modStructures.Point2d
		Dim W As Double
		W = 2
		Call gActiveCAD.SetLayer(-1, iLayerNum)
		Call gActiveCAD.SetColor(-1, LayerColor)
		Call GetCfNeckPoint(CfNeckPt)
		Call GetExtensions(FExtension, BExtension)
		CenterTop.X = CfNeckPt.X
		CenterTop.Y = CfNeckPt.Y - (udtSetting.ButtonWidth + 1)
		CfWaistPt.X = CfNeckPt.X
		CfWaistPt.Y = CenterTop.Y - udtSetting.FNeckDepth
		gdpCfWaistPt.X = CfWaistPt.X
		gdpCfWaistPt.Y = CfWaistPt.Y
		VTemp.X = CfNeckPt.X - 0.5
		VTemp.Y = CfNeckPt.Y
		Call LocateMid(CenterTop, CfWaistPt, DoubleMidPoint)
		' P2 lies W (2) left of centre front, halfway between CenterTop and CfWaistPt. A straight
		' edge runs from CenterTop to P2, and an arc returns to the waist point through a point
		' 0.25 left of it.
		P2.X = CfNeckPt.X - W
		P2.Y = DoubleMidPoint.Y
		P1.X = CfWaistPt.X - 0.25
		P1.Y = CfWaistPt.Y
		Call AddArcBP(CfNeckPt, VTemp, FNeckPt)
		gdFNeckLength = LENGTHOFARC(CfNeckPt, VTemp, FNeckPt)
		If udtStyle.UClosure = 0 Or udtStyle.UClosure = 5 Then
			Call AddLineBP(CfNeckPt, CenterTop)
		Else
			Call DrawCF(CfNeckPt, CenterTop)
		End If
		Call AddLineBP(CenterTop, P2)
		Call AddArcBP(CfWaistPt, P1, P2)
		Call CircleMarking(CenterTop)
		Call CircleMarking(CfNeckPt)
		Call CircleMarking(CfWaistPt)
		If udtStyle.UClosure <> 0 And udtStyle.UClosure <> 5 Then
			
			Call DrawTriangleNeckButtonExtension(CfNeckPt)

		End If
	End Sub
	
	Friend Sub DrawFrontTunicNeckline(ByVal FNeckPt As modStructures.Point2d, ByVal iLayerNum As Integer, ByVal LayerColor As System.Drawing.Color)
		Dim P0 As modStructures.Point2d
		Dim BottomCenter As modStructures.Point2d
		Dim W As Double
		W = 0.5
		Call gActiveCAD.SetLayer(-1, iLayerNum)
		Call gActiveCAD.SetColor(-1, LayerColor)
		Call GetCfNeckPoint(CfNeckPt)
		' P0 is measured from udtMeas.Cf and sits 0.5 left of centre front with zero settings.
		' BottomCenter shares its X, 0.5 above the centre-front neck level.
		P0.X = CfNeckPt.X - W + udtSetting.FNeckWidth
		P0.Y = udtMeas.Cf - 0.5 + udtSetting.FNeckHeight
		BottomCenter.X = P0.X
		BottomCenter.Y = CfNeckPt.Y + W
		' A "Raglan" style bends the neck arc through a point 0.25 left of P0. Any other style
		' bends it through a point 0.25 below FNeckPt.
		Select Case udtStyleText.UStyle
			Case "Raglan"
				dpP1.X = P0.X - 0.25
				dpP1.Y = P0.Y

			Case Else
				dpP1.X = FNeckPt.X
				dpP1.Y = FNeckPt.Y - 0.25
		End Select
		Call AddArcBP(P0, dpP1, FNeckPt)
		gdFNeckLength = LENGTHOFARC(P0, dpP1, FNeckPt)
		Call DrawMarkings(P0, BottomCenter)
		Call DrawMarkings(BottomCenter, CfNeckPt)
		dpP0.X = CfNeckPt.X
		dpP0.Y = P0.Y
		Call AddLineBP(P0, dpP0)
		Call DrawMarkings(CfNeckPt, dpP0)
		' With a positive SeamAll, an extra marking rises from dpP0 by that allowance. A zero or
		' negative value draws nothing further.
		If (udtSetting.SeamAll > 0) Then
			dpP1.X = CfNeckPt.X
			dpP1.Y = P0.Y + udtSetting.SeamAll
			Call DrawMarkings(dpP0, dpP1)
		End If
	End Sub
End Module
