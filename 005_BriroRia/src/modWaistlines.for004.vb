' modWaistlines routines of modWaistlines.vb that 004 also compile (linked).
Option Strict Off
Option Explicit On

Partial Module modWaistlines

	''' <summary>
	''' Draws a fly extension on the flyfront layer, offset 1.5 right of centre front. It runs from
	''' the waist down to 1.5 above mid-hip, then an arc returns it to FMidHip itself.
	''' </summary>
	Friend Sub CutOnFlyFront(ByVal CfWaistPt As modStructures.Point2d, ByVal FMidHip As modStructures.Point2d)

		Dim dOverlap As Double

		' The same 1.5 offset is applied at the waist and at the hip, so the outer fly edge runs
		' parallel to the CF waist to mid-hip line.
		dOverlap = 1.5

		gActiveCAD.SetLayer(-1, modLayerConstants.layFlyFront)
		gActiveCAD.SetColor(-1, modLayerConstants.colLFront)

		dpP1.X = CfWaistPt.X + dOverlap
		dpP1.Y = CfWaistPt.Y
		AddLineBP(CfWaistPt, dpP1)
		dpP0.X = CfWaistPt.X + dOverlap
		dpP0.Y = CfWaistPt.Y
		dpP1.X = FMidHip.X + dOverlap
		dpP1.Y = FMidHip.Y + 1.5
		AddLineBP(dpP0, dpP1)

		dpP0.X = FMidHip.X + dOverlap
		dpP0.Y = FMidHip.Y + 1.5
		dpP1.X = FMidHip.X + dOverlap
		dpP1.Y = FMidHip.Y + 1
		dpP1.X = FMidHip.X + 0.25
		dpP1.Y = FMidHip.Y
		' The arc is set by three points: the fly edge 1.5 above the hip, a point 0.25 right of
		' FMidHip at hip level, and FMidHip.
		AddArcBP(dpP0, dpP1, FMidHip)

	End Sub

	''' <summary>
	''' Draws a folded waistband as a rectangle along -X. Its height is 2 × WaistbandWidth and its
	''' length is twice the front plus back waist length, plus FExtension past each end. For
	''' example, with a front of 7, a back of 8 and FExtension 1, the band runs from X=1 to X=-31
	''' with its centre at X=-15.
	''' </summary>
	Friend Sub JeansJacketWaistband()

		gActiveCAD.SetLayer(-1, modLayerConstants.layWaistband)
		gActiveCAD.SetColor(-1, modLayerConstants.colWaistband)

		Call GetExtensions(FExtension, BExtension)

		' Closure codes 1 and 2 mark centre front at both ends of the band, at X=0 and at
		' X=-2(F+B). Each mark gets its label just inside the lower edge.
		If modStructures.udtStyle.UClosure = 1 Or modStructures.udtStyle.UClosure = 2 Then
			' Draw CF's
			dpP0.X = 0
			dpP0.Y = modStructures.udtSetting.WaistbandWidth * 2
			dpP1.X = 0
			dpP1.Y = 0
			DrawCF(dpP0, dpP1)
			dpP0.X = -0.125
			dpP0.Y = 0.125
			DrawCFText(dpP0)

			dpP0.X = -(((gdFWaistLength + gdBWaistLength) * 2))
			dpP0.Y = 0
			dpP1.X = -(((gdFWaistLength + gdBWaistLength) * 2))
			dpP1.Y = modStructures.udtSetting.WaistbandWidth * 2
			DrawCF(dpP0, dpP1)
			dpP0.X = -(((gdFWaistLength + gdBWaistLength) * 2))
			dpP0.Y = 0.125
			DrawCFText(dpP0)
		End If

		dpP0.X = FExtension
		dpP0.Y = 0
		dpP1.X = -(((gdFWaistLength + gdBWaistLength) * 2) + FExtension)
		dpP1.Y = 0
		AddLineBP(dpP0, dpP1)

		dpP0.X = -(((gdFWaistLength + gdBWaistLength) * 2) + FExtension)
		dpP0.Y = 0
		dpP1.X = -(((gdFWaistLength + gdBWaistLength) * 2) + FExtension)
		dpP1.Y = modStructures.udtSetting.WaistbandWidth * 2
		AddLineBP(dpP0, dpP1)

		dpP0.X = -(((gdFWaistLength + gdBWaistLength) * 2) + FExtension)
		dpP0.Y = modStructures.udtSetting.WaistbandWidth * 2
		dpP1.X = 0 + FExtension
		dpP1.Y = modStructures.udtSetting.WaistbandWidth * 2
		AddLineBP(dpP0, dpP1)

		dpP0.X = FExtension
		dpP0.Y = modStructures.udtSetting.WaistbandWidth * 2
		dpP1.X = FExtension
		dpP1.Y = 0
		AddLineBP(dpP0, dpP1)

		' There are short 0.25 notches on the lower edge at each side seam, at -F and at -(2(F+B)
		' - F). In the example above these fall at -7 and -23.
		dpP0.X = -gdFWaistLength
		dpP0.Y = 0
		dpP1.X = -gdFWaistLength
		dpP1.Y = 0.25
		DrawNotch(dpP0, dpP1)

		dpP0.X = -(((gdFWaistLength + gdBWaistLength) * 2) - gdFWaistLength)
		dpP0.Y = 0
		dpP1.X = -(((gdFWaistLength + gdBWaistLength) * 2) - gdFWaistLength)
		dpP1.Y = 0.25
		DrawNotch(dpP0, dpP1)

		' The centre back notch at -(F+B), which is -15 in the example, spans the full folded
		' height.
		dpP0.X = -(gdFWaistLength + gdBWaistLength)
		dpP0.Y = 0
		dpP1.X = -(gdFWaistLength + gdBWaistLength)
		dpP1.Y = modStructures.udtSetting.WaistbandWidth * 2
		DrawNotch(dpP0, dpP1)

		If modStructures.udtSetting.SeamAll > 0 Then AddSeams(modLayerConstants.layWaistband, modLayerConstants.colWaistband, False)

		dpP0.X = -4
		dpP0.Y = modStructures.udtSetting.WaistbandWidth
		modLIBGlobals.gsPieceName = "Waistband"
		modText.DrawText(dpP0, modLayerConstants.layWaistband)

		' The band is moved below the other pieces, by 8 plus FinLength.
		dpP0.X = 0
		dpP0.Y = -(8 + modStructures.udtSetting.FinLength)
		Call SeparatePieces(modLayerConstants.layWaistband, dpP0)

	End Sub

	''' <summary>
	''' Builds the same folded band layout as JeansJacketWaistband, with three differences. Its
	''' height comes from BeltWidth, FExtension is zeroed for closure codes 11 and 12, and the band
	''' is moved down only by 3 plus FinLength.
	''' </summary>
	Friend Sub PeplumWaistband()

		gActiveCAD.SetLayer(-1, modLayerConstants.layWaistband)
		gActiveCAD.SetColor(-1, modLayerConstants.colWaistband)

		Call GetExtensions(FExtension, BExtension)

		'Added check if Center Back closure design
		If modStructures.udtStyle.UClosure = 12 Or modStructures.udtStyle.UClosure = 11 Then FExtension = 0

		If modStructures.udtStyle.UClosure = 1 Or modStructures.udtStyle.UClosure = 2 Then
			' Draw CF's
			dpP0.X = 0
			dpP0.Y = modStructures.udtSetting.BeltWidth * 2
			dpP1.X = 0
			dpP1.Y = 0
			DrawCF(dpP0, dpP1)
			dpP0.X = -0.125
			dpP0.Y = 0.125
			DrawCFText(dpP0)

			dpP0.X = -(((gdFWaistLength + gdBWaistLength) * 2))
			dpP0.Y = 0
			dpP1.X = -(((gdFWaistLength + gdBWaistLength) * 2))
			dpP1.Y = modStructures.udtSetting.BeltWidth * 2
			DrawCF(dpP0, dpP1)
			dpP0.X = -(((gdFWaistLength + gdBWaistLength) * 2))
			dpP0.Y = 0.125
			DrawCFText(dpP0)
		End If

		dpP0.X = FExtension
		dpP0.Y = 0
		dpP1.X = -(((gdFWaistLength + gdBWaistLength) * 2) + FExtension)
		dpP1.Y = 0
		AddLineBP(dpP0, dpP1)
		' The lower edge is tagged so it is not copied, but only when Last reports the line just
		' added.
		bReturnVal = gActiveCAD.Last(glEHandle0)
		If bReturnVal = True Then Call SetDoNotCopyXData(glEHandle0)

		dpP0.X = -(((gdFWaistLength + gdBWaistLength) * 2) + FExtension)
		dpP0.Y = 0
		dpP1.X = -(((gdFWaistLength + gdBWaistLength) * 2) + FExtension)
		dpP1.Y = modStructures.udtSetting.BeltWidth * 2
		AddLineBP(dpP0, dpP1)

		dpP0.X = -(((gdFWaistLength + gdBWaistLength) * 2) + FExtension)
		dpP0.Y = modStructures.udtSetting.BeltWidth * 2
		dpP1.X = 0 + FExtension
		dpP1.Y = modStructures.udtSetting.BeltWidth * 2
		AddLineBP(dpP0, dpP1)

		dpP0.X = FExtension
		dpP0.Y = modStructures.udtSetting.BeltWidth * 2
		dpP1.X = FExtension
		dpP1.Y = 0
		AddLineBP(dpP0, dpP1)

		dpP0.X = -gdFWaistLength
		dpP0.Y = 0
		dpP1.X = -gdFWaistLength
		dpP1.Y = 0.25
		DrawNotch(dpP0, dpP1)

		dpP0.X = -(((gdFWaistLength + gdBWaistLength) * 2) - gdFWaistLength)
		dpP0.Y = 0
		dpP1.X = -(((gdFWaistLength + gdBWaistLength) * 2) - gdFWaistLength)
		dpP1.Y = 0.25
		DrawNotch(dpP0, dpP1)

		dpP0.X = -(gdFWaistLength + gdBWaistLength)
		dpP0.Y = 0
		dpP1.X = -(gdFWaistLength + gdBWaistLength)
		dpP1.Y = modStructures.udtSetting.BeltWidth * 2
		DrawNotch(dpP0, dpP1)

		If modStructures.udtSetting.SeamAll > 0 Then AddSeams(modLayerConstants.layWaistband, modLayerConstants.colWaistband, False)

		dpP0.X = -4
		dpP0.Y = modStructures.udtSetting.BeltWidth
		modLIBGlobals.gsPieceName = "Waistband"
		modText.DrawText(dpP0, modLayerConstants.layWaistband)

		dpP0.X = 0
		dpP0.Y = -(3 + modStructures.udtSetting.FinLength)
		Call SeparatePieces(modLayerConstants.layWaistband, dpP0)

	End Sub

End Module
