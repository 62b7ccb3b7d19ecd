''' <summary>
''' Drafts the pant leg below the hip: the length routines place the side-seam and inseam hem
''' points, and the drawing routines add the seams and the turned-up hem allowance.
''' GetPantDimensions fills the module-level points and numbers, and every routine reuses them as
''' scratch, so one call can see values left by another. SlackFrontPantLength must run before
''' SlackBackPantLength, because it stores the front side-seam length in gdPantSsLength and the back
''' reads it. Ss and Inseam come back ByRef, already shifted by PantHemMove.
''' </summary>
Module modPantLengths
	Dim FMidCrotch As Point2d, BMidCrotch As Point2d, FMidHip As Point2d
	Dim BMidHip As Point2d, CfWaistPt As Point2d, CbWaistPt As Point2d
	Dim FSideWaist As Point2d, BSideWaist As Point2d, CrotchPt As Point2d
	Dim BCrotchPt As Point2d, FWaist As Double, BWaist As Double
	Dim SDart As Double, DartAngle As Double, FGrain As Double, BGrain As Double
	Dim FHem As Double, BHem As Double, FCrotchExt As Double, BCrotchExt As Double
	Dim dpP0 As Point2d, dpP1 As Point2d, dpP2 As Point2d
	Dim P0 As Point2d, P1 As Point2d, P2 As Point2d, FDart As Double, BDart As Double
	Dim FSideHip As Point2d, BSideHip As Point2d

	Friend Sub SlackFrontPantLength(ByRef Ss As Point2d, ByRef Inseam As Point2d)

		GetPantDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FMidHip, BMidHip, FSideHip, BSideHip, CrotchPt, BCrotchPt, FMidCrotch, BMidCrotch, FWaist, BWaist, FGrain, BGrain, FHem, BHem, FCrotchExt, BCrotchExt, FDart, BDart, SDart)

		' The crotch end of the inseam sits FCrotchExt less 0.75 across and FCrotchExt below the
		' crotch line; DrawPantsFrontHemline rebuilds the same point with SeamAll added.
		dpP0.X = FCrotchExt - 0.75 : dpP0.Y = CrotchPt.Y - FCrotchExt

		dpP1.X = FSideHip.X + FGrain + FHem / 2 : dpP1.Y = 0

		' Locate gets the line from the crotch end to the hem point at Y 0 and the finished length
		' less the crotch extension, and writes Inseam.
		Locate(dpP0, dpP1, udtSetting.PantsFinLength - FCrotchExt, Inseam)

		'LAY The Side Seam
		P0.X = FSideHip.X + FGrain - FHem / 2 + udtSetting.KneeCir '45.156
		P0.Y = FSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop 'set back
		P1.X = FSideHip.X + FGrain - FHem / 2 : P1.Y = 0
		'Ss point
		P2.X = Inseam.X - 20 : P2.Y = Inseam.Y
		FindInt(Inseam, P2, P0, P1, Ss)
		'Ss point
		Inseam.X = FSideHip.X + FGrain + FHem / 2                '47.029
		Ss.X = FSideHip.X + FGrain - FHem / 2                    '45.156

		' Measured before the hem shift below.
		gdPantSsLength = LINELENGTH(P0, Ss)    'Assign Ss

		' The front moves toward smaller X by PantHemMove, and the back moves toward larger X.
		Ss.X = Ss.X - udtSetting.PantHemMove
		Inseam.X = Inseam.X - udtSetting.PantHemMove
	End Sub

	Friend Sub SlackBackPantLength(ByRef Ss As Point2d, ByRef Inseam As Point2d)

		GetPantDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FMidHip, BMidHip, FSideHip, _
		BSideHip, CrotchPt, BCrotchPt, FMidCrotch, BMidCrotch, FWaist, BWaist, FGrain, BGrain, _
		FHem, BHem, FCrotchExt, BCrotchExt, FDart, BDart, SDart)

		' The back knee point mirrors the front: it sits KneeCir toward smaller X from the side
		' hem point, at the same knee height.
		dpP0.X = BSideHip.X - BGrain + BHem / 2 - udtSetting.KneeCir : dpP0.Y = BSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop
		dpP1.X = BSideHip.X - BGrain + BHem / 2 : dpP1.Y = 0
		' Uses the front side-seam length, so both side seams get the same length.
		Locate(dpP0, dpP1, gdPantSsLength, Ss)

		' BACK
		' LAY Inseam
		P0.X = -(gdBodyWidth + BCrotchExt) : P0.Y = BCrotchPt.Y        ' -2.036 5.957 3.108
		P1.X = BSideHip.X - BGrain - BHem / 2 : P1.Y = 0
		' A horizontal through Ss, reaching 20 to the right, is cut against the line from the back
		' crotch point to the inseam hem point, which gives Inseam level with Ss.
		P2.X = Ss.X + 20 : P2.Y = Ss.Y
		FindInt(Ss, P2, P0, P1, Inseam)
		Inseam.X = BSideHip.X - BGrain - BHem / 2
		Ss.X = BSideHip.X - BGrain + BHem / 2
		Ss.X = Ss.X + udtSetting.PantHemMove
		Inseam.X = Inseam.X + udtSetting.PantHemMove
	End Sub

	''' <summary>
	''' The parameters FSideHip, FCrotchExt and CrotchPt hide the module fields of the same names,
	''' so the caller's values are used here; dpP0, dpP1, P0 to P2 and DartAngle are overwritten.
	''' </summary>
	Friend Sub DrawPantsFrontHemline(ByRef Ss As Point2d, ByRef FSideHip As Point2d, ByRef Inseam As Point2d, ByRef FCrotchExt As Double, ByRef CrotchPt As Point2d)


		' With no seam allowance, nothing is drawn.
		If udtSetting.SeamAll > 0 Then

			dpP0.X = Ss.X - udtSetting.SeamAll : dpP0.Y = Ss.Y
			dpP1.X = FSideHip.X - udtSetting.SeamAll : dpP1.Y = FSideHip.Y - (1 + udtSetting.HipShape)
			Locate(dpP0, dpP1, udtSetting.HemWidth, P0)
			dpP1.X = dpP0.X - udtSetting.HemWidth : dpP1.Y = Ss.Y

			' A slanted seam passes the angle between the seam and the horizontal, doubled, to
			' LinePt; when P0 keeps the corner's X the seam is vertical, and the hem edge drops
			' straight down by HemWidth.
			If P0.X - dpP0.X <> 0 Then
				DartAngle = CalcAngle(dpP0, P0, dpP1)
				LinePt(dpP0, P0, udtSetting.HemWidth, DartAngle * 2, P1)
			Else
				P1.X = dpP0.X : P1.Y = dpP0.Y - udtSetting.HemWidth
			End If

			dpP0.X = Ss.X - udtSetting.SeamAll : dpP0.Y = Ss.Y
			DrawHemlineSeam(dpP0, P1)
			dpP0.X = Inseam.X + udtSetting.SeamAll : dpP0.Y = Inseam.Y
			dpP1.X = FCrotchExt - 0.75 + udtSetting.SeamAll : dpP1.Y = CrotchPt.Y - FCrotchExt
			Locate(dpP0, dpP1, udtSetting.HemWidth, P0)
			dpP1.X = dpP0.X - udtSetting.HemWidth : dpP1.Y = Ss.Y
			If P0.X - dpP0.X <> 0 Then
				DartAngle = CalcAngle(dpP0, P0, dpP1)
				LinePt(dpP0, P0, udtSetting.HemWidth, DartAngle * 2, P2)
			Else
				P2.X = dpP0.X : P2.Y = dpP0.Y - udtSetting.HemWidth
			End If
			' Joins the two folded corners into the hem edge, then closes the inseam side.
			DrawHemlineSeam(P1, P2)
			dpP0.X = Inseam.X + udtSetting.SeamAll : dpP0.Y = Inseam.Y
			DrawHemlineSeam(dpP0, P2)
		End If

	End Sub

	Friend Sub DrawPantsBackHemline(ByRef Ss As Point2d, ByRef Inseam As Point2d, ByRef BSideHip As Point2d)

		Dim SsHemPt As Point2d, InHemPt As Point2d

		If udtSetting.SeamAll > 0 Then

			dpP0.X = Ss.X + udtSetting.SeamAll : dpP0.Y = Ss.Y
			dpP1.X = BSideHip.X + udtSetting.SeamAll : dpP1.Y = BSideHip.Y - (1 + udtSetting.HipShape)
			Locate(dpP0, dpP1, udtSetting.HemWidth, P0)
			dpP1.X = dpP0.X - udtSetting.HemWidth : dpP1.Y = Ss.Y
			If P0.X - dpP0.X <> 0 Then
				DartAngle = CalcAngle(dpP0, P0, dpP1)
				LinePt(dpP0, P0, udtSetting.HemWidth, DartAngle * 2, SsHemPt)
			Else
				SsHemPt.X = dpP0.X : SsHemPt.Y = dpP0.Y - udtSetting.HemWidth
			End If
			dpP0.X = Ss.X + udtSetting.SeamAll : dpP0.Y = Ss.Y
			DrawHemlineSeam(dpP0, SsHemPt)
			' The back inseam corner does not follow the seam slope: it is 1 in from Inseam, at
			' the side corner's height.
			InHemPt.X = Inseam.X - 1 : InHemPt.Y = SsHemPt.Y
			dpP0.X = Inseam.X - udtSetting.SeamAll : dpP0.Y = Inseam.Y
			DrawHemlineSeam(dpP0, InHemPt)
			DrawHemlineSeam(SsHemPt, InHemPt)
		End If

	End Sub

	Friend Sub DrawPantsFrontSSInseam(ByRef FSideHip As modStructures.Point2d, ByRef FSideWaist As modStructures.Point2d, ByRef FCrotchExt As Double, ByRef CrotchPt As modStructures.Point2d, ByRef FGrain As Double, ByRef FHem As Double, ByRef Ss As modStructures.Point2d, ByRef Inseam As modStructures.Point2d)

		Dim p5Y0 As Double
		p5Y0 = FSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop
		' FGrain is ByRef, so the caller's value loses PantHemMove on every call, which lines the
		' knee points up with the shifted hem points.
		FGrain = FGrain - udtSetting.PantHemMove
		' When the finished length reaches below the knee, each seam bends at knee height p5Y0 and
		' the inseam arcs from CrotchPt to the knee through a point 0.25 above it; otherwise the
		' side seam runs straight from hip to Ss and the arc ends at Inseam.
		If udtSetting.PantsFinLength > (udtSetting.KneeDepth - gdCrotchDepth) Then 'cannot be the same as "9" because finished pants length would show knee
			dpP0.X = FSideHip.X : dpP0.Y = FSideHip.Y - (1 + udtSetting.HipShape)
			dpP1.X = FSideHip.X + FGrain - FHem / 2 - udtSetting.KneeCir : dpP1.Y = p5Y0
			AddLineBP(dpP0, dpP1)
			dpP0.X = FSideHip.X + FGrain - FHem / 2 - udtSetting.KneeCir : dpP0.Y = p5Y0
			AddLineBP(dpP0, Ss)
			dpP1.X = FSideHip.X + FGrain + FHem / 2 + udtSetting.KneeCir : dpP1.Y = p5Y0 + 0.25
			dpP2.X = FSideHip.X + FGrain + FHem / 2 + udtSetting.KneeCir : dpP2.Y = p5Y0
			AddArcBP(CrotchPt, dpP1, dpP2)
			dpP0.X = FSideHip.X + FGrain + FHem / 2 + udtSetting.KneeCir : dpP0.Y = p5Y0
			AddLineBP(dpP0, Inseam)
		Else
			dpP0.X = FSideHip.X : dpP0.Y = FSideHip.Y - (1 + udtSetting.HipShape)
			AddLineBP(dpP0, Ss)                      'draws SS
			dpP0.X = FCrotchExt : dpP0.Y = CrotchPt.Y
			dpP1.X = Inseam.X : dpP1.Y = Inseam.Y + 0.25
			AddArcBP(dpP0, dpP1, Inseam)
		End If

		DrawHemline(Ss, Inseam)

	End Sub

	Friend Sub DrawPantsBackSSInseam(ByRef BSideHip As modStructures.Point2d, ByRef BSideWaist As modStructures.Point2d, ByRef BCrotchPt As modStructures.Point2d, ByRef BGrain As Double, ByRef BHem As Double, ByRef Ss As modStructures.Point2d, ByRef Inseam As modStructures.Point2d)

		Dim BKneeWdLn As Double

		BKneeWdLn = BSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop
		' BGrain is subtracted from BSideHip.X, so lowering it moves the back points toward larger
		' X, which matches the back hem shift.
		BGrain = BGrain - udtSetting.PantHemMove

		If udtSetting.PantsFinLength > (udtSetting.KneeDepth - gdCrotchDepth) Then 'cannot be the same as "9" because finished pants length would show knee
			dpP0.X = BSideHip.X : dpP0.Y = BSideHip.Y - (1 + udtSetting.HipShape)
			dpP1.X = BSideHip.X - BGrain + BHem / 2 + udtSetting.KneeCir : dpP1.Y = BKneeWdLn
			AddLineBP(dpP0, dpP1)
			dpP0.X = BSideHip.X - BGrain + BHem / 2 + udtSetting.KneeCir : dpP0.Y = BKneeWdLn
			AddLineBP(dpP0, Ss)
			dpP0.X = BSideHip.X - BGrain - BHem / 2 - udtSetting.KneeCir : dpP0.Y = BKneeWdLn
			dpP1.X = BSideHip.X - BGrain - BHem / 2 - udtSetting.KneeCir : dpP1.Y = BKneeWdLn + 0.25
			AddArcBP(dpP0, dpP1, BCrotchPt)
			dpP1.X = BSideHip.X - BGrain - BHem / 2 - udtSetting.KneeCir : dpP1.Y = BKneeWdLn
			' The knee-to-hem inseam is drawn from Inseam upward, the reverse of the front.
			AddLineBP(Inseam, dpP1)
		Else
			dpP0.X = BSideHip.X : dpP0.Y = BSideHip.Y - (1 + udtSetting.HipShape)
			AddLineBP(dpP0, Ss)
			dpP1.X = Inseam.X : dpP1.Y = Inseam.Y + 0.25
			AddArcBP(Inseam, dpP1, BCrotchPt)
		End If
		' Both branches end with the same hemline call on the final Ss and Inseam.
		DrawHemline(Ss, Inseam)

	End Sub

End Module
