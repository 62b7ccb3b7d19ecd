Option Strict Off
Option Explicit On
Partial Module modCollars

#Region "Cut-on Band Collar Without Seam Allowance"

	''' <summary>
	''' Drafts from centre back at X 0 to centre front at the summed neck lengths. It reuses
	''' module-level points, which each call overwrites.
	''' </summary>
	Friend Sub CutOnBandCollar()
		'************************************************************************
		'* Procedure Name    : CutOnBandCollar                                  *
		'* Arguments         : Nothing                                          *
		'* Returns           : nada
		'* Purpose           : Dibuja la Banda de Collaras para la corte 		  	*
		'*                     																					*
		'************************************************************************
		Dim dNeckSpread As Double
		Dim dCfNeckLength As Double
		Dim dBandHeight As Double

		gActiveCAD.SetLayer(-1, Layer.UCollar)
		gActiveCAD.SetColor(-1, colUCollar)

		dBandHeight = udtSetting.CollarWidth
		' The spread is twice the collar width and the marking line runs at half of it, e.g. width
		' 1.5 gives spread 3 with the marking at Y 1.5.
		dNeckSpread = udtSetting.CollarWidth * 2
		dCfNeckLength = gdBNeckLength + gdFNeckLength
		CfNeckPt.X = gdBNeckLength + gdFNeckLength 'X direction
		CfNeckPt.Y = udtSetting.CollarBandHeight / 2 'Y direction
		ShldNeckPt.X = gdBNeckLength 'X direction
		ShldNeckPt.Y = 0 'Y direction

		DrawCollarCB(dNeckSpread)

		dpP0.X = 0 'X direction
		dpP0.Y = 0 'Y direction
		AddLineBP(dpP0, ShldNeckPt)

		dpP0.X = ShldNeckPt.X + 0.25 'X direction
		dpP0.Y = 0 'Y direction
		AddArcBP(ShldNeckPt, dpP0, CfNeckPt)

		' P0 is first a point on the neck arc half the spread from centre front. LinePt then
		' writes its result back into P0, so that first value only sets the direction for the
		' square turn at centre front.
		LocatePtArc(CfNeckPt, dpP0, ShldNeckPt, dNeckSpread / 2, P0)
		LinePt(CfNeckPt, P0, dNeckSpread / 2, -gdRAngle, P0)
		AddLineBP(CfNeckPt, P0)

		dpP0.X = P0.X - 1 'X direction
		dpP0.Y = dNeckSpread / 2 'Y direction
		AddLineBP(P0, dpP0)

		dpP0.X = P0.X - 1 'X direction
		dpP0.Y = dNeckSpread / 2 'Y direction
		dpP1.X = P0.X - 1 'X direction
		dpP1.Y = dNeckSpread + 1 'Y direction
		AddLineBP(dpP0, dpP1)

		dpP0.X = 0 'X direction
		dpP0.Y = dNeckSpread 'Y direction
		dpP1.X = 1 'X direction
		dpP1.Y = dNeckSpread 'Y direction
		dpP2.X = P0.X - 1 'X direction
		dpP2.Y = dNeckSpread + 1 'Y direction
		AddArcBP(dpP0, dpP1, dpP2)

		dpP0.X = 0 'X direction
		dpP0.Y = dNeckSpread / 2 'Y direction
		dpP1.X = P0.X - 1 'X direction
		dpP1.Y = dNeckSpread / 2 'Y direction
		DrawMarkings(dpP0, dpP1)

		dpP0.X = gdBNeckLength 'X direction
		dpP0.Y = 0 'Y direction
		FilledCircleMarking(dpP0)

		DrawDiamondMarking(CfNeckPt)

		If udtSetting.SeamAll > 0 Then
			AddSeams(Layer.UCollar, colUCollar, True)
		End If

		dpP0.X = gdBNeckLength 'X direction
		dpP0.Y = udtSetting.CollarWidth / 2 'Y direction
		gsPieceName = udtStyleText.CollarStyle & " Collar"
		DrawText(dpP0, Layer.UCollar)
	End Sub

#End Region

End Module
