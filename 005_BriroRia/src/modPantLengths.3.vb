' Draws the side seam and inseam of the front and back boyfriend pants panels, choosing the inseam
' shape from whether the finished length stops above the knee. Short pants get one curved inseam
' to the Inseam point; longer pants curve to a knee-level hem point and then run straight to
' Inseam. Both subs write the module-level scratch points dpP0, dpP1 and P0, and on standing
' figures store the hemline length in gdFHemline or gdBHemline.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Partial Module modPantLengths
	Friend Sub DrawBoyfriendPantsFrontSSInseam(ByVal FSideHip As modStructures.Point2d, ByVal FSideWaist As modStructures.Point2d, ByVal FCrotchExt As Double, ByVal FCrotchPt As modStructures.Point2d, ByVal FHem As Double, ByRef Ss As modStructures.Point2d, ByRef Inseam As modStructures.Point2d)
		Dim dKneeY As Double
		If udtSetting.PantsFinLength < udtSetting.KneeDepth - gdCrotchDepth Then
			' The side seam is skipped for "No Ss Boyfriend", and "Side Placket" gets markings
			' instead of a seam line.
			If udtStyleText.LStyle <> "No Ss Boyfriend" Then
				If udtStyleText.LStyle = "Side Placket" Then
					DrawMarkings(FSideHip, Ss)
				Else
					AddLineBP(FSideHip, Ss)
				End If
			End If
			dpP0.X = FCrotchExt
			dpP0.Y = FCrotchPt.Y
			dpP1.X = Inseam.X
			' The arc's middle point shares the end's X and sits 0.25 higher.
			dpP1.Y = Inseam.Y + 0.25
			AddArcBP(dpP0, dpP1, Inseam)
			If udtStyle.PantGusset Then
				' Places the notch half the gusset length along the arc and circles the crotch
				' point.
				LocatePtArc(dpP0, dpP1, Inseam, gdGussetLength / 2, P0)
				FilledCircleMarking(P0)
				CircleMarking(FCrotchPt)
			End If
		Else
			' Example: waist Y 40, knee depth 22, Ss drop 0.5 gives a knee Y of 18.5.
			dKneeY = FSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop
			If udtStyleText.LStyle <> "No Ss Boyfriend" Then
				If udtStyleText.LStyle = "Side Placket" Then
					DrawMarkings(FSideHip, Ss)
				Else
					AddLineBP(FSideHip, Ss)
				End If
			End If
			Dim Hem As modStructures.Point2d
			' The front hem point lies FHem to the right of the side seam, e.g. Ss.X 10 and FHem 8
			' give 18.
			Hem.X = Ss.X + FHem
			Hem.Y = dKneeY
			dpP1.X = Hem.X
			dpP1.Y = dKneeY + 0.25
			AddArcBP(FCrotchPt, dpP1, Hem)
			If udtStyle.PantGusset Then
				LocatePtArc(FCrotchPt, dpP1, Hem, gdGussetLength / 2, P0)
				FilledCircleMarking(P0)
				CircleMarking(FCrotchPt)
			End If
			AddLineBP(Hem, Inseam)
		End If
		If udtMeas.SeatedFigure = False Then
			DrawHemline(Ss, Inseam)
			gdFHemline = LINELENGTH(Ss, Inseam)
		End If
	End Sub
	Friend Sub DrawBoyfriendPantsBackSSInseam(ByVal BSideHip As modStructures.Point2d, ByVal BCrotchPt As modStructures.Point2d, ByVal BHem As Double, ByRef Ss As modStructures.Point2d, ByRef Inseam As modStructures.Point2d)
		Dim dKneeY As Double
		If udtSetting.PantsFinLength < udtSetting.KneeDepth - gdCrotchDepth Then
			If udtStyleText.LStyle <> "No Ss Boyfriend" Then
				If udtStyleText.LStyle = "Side Placket" Then
					DrawMarkings(BSideHip, Ss)
				Else
					AddLineBP(BSideHip, Ss)
				End If
			End If
			dpP1.X = Inseam.X
			dpP1.Y = Inseam.Y + 0.25
			AddArcBP(Inseam, dpP1, BCrotchPt)
			If udtStyle.PantGusset Then
				' The gusset point is measured from the crotch end, even though the arc is drawn
				' starting at Inseam.
				LocatePtArc(BCrotchPt, dpP1, Inseam, gdGussetLength / 2, P0)
				FilledCircleMarking(P0)
				CircleMarking(BCrotchPt)
			End If
		Else
			dKneeY = FSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop
			If udtStyleText.LStyle <> "No Ss Boyfriend" Then
				If udtStyleText.LStyle = "Side Placket" Then
					DrawMarkings(BSideHip, Ss)
				Else
					AddLineBP(BSideHip, Ss)
				End If
			End If
			Dim Hem As modStructures.Point2d
			' The back hem point lies BHem to the left of the side seam, mirroring the front.
			Hem.X = Ss.X - BHem
			Hem.Y = dKneeY
			dpP1.X = Hem.X
			dpP1.Y = dKneeY + 0.25
			AddArcBP(Hem, dpP1, BCrotchPt)
			If udtStyle.PantGusset Then
				LocatePtArc(BCrotchPt, dpP1, Hem, gdGussetLength / 2, P0)
				FilledCircleMarking(P0)
				CircleMarking(BCrotchPt)
			End If
			AddLineBP(Inseam, Hem)
		End If
		If udtMeas.SeatedFigure = False Then
			DrawHemline(Ss, Inseam)
			gdBHemline = LINELENGTH(Ss, Inseam)
		End If
	End Sub
End Module
