' Computes the centre-front and centre-back neck points for the collection patterns, choosing by
' neckline style. Several front styles add twice the bust-cup adjustment to the height.
Option Strict Off
Option Explicit On
Module modCollectionsNeckCalculations
	Private FUDartpoint, FLDartPoint As Point2d
	Private BustAdj As Double

	Friend Sub GetCollectionsCfNeckPoint(ByRef CfNeckPt As Point2d)
		'returns the CF neck point for the upper torso pattern
		BustCupAdjustment(BustAdj)
		GetFrontDartPoint(FUDartpoint, FLDartPoint)
		Select Case udtStyle.FNeckline
			Case miFNArmscyeInt
				CalcFrontUpperArmscyeInt(CfNeckPt)
			Case 7, 31
				CfNeckPt.X = 0
				' For example, Cf 14 and BustAdj 0.5 give a height of 14 + 1 + 1 = 16 for styles 7
				' and 31.
				CfNeckPt.Y = udtMeas.Cf + 1 + BustAdj * 2
			Case miFWrap
				CfNeckPt.X = 0
				CfNeckPt.Y = udtMeas.Cf - 4 + BustAdj * 2
			Case miScoop, miFUnderarmInt
				CfNeckPt.X = 0
				CfNeckPt.Y = udtMeas.Cf + 0.5 + BustAdj * 2
			Case miMCollar
				CfNeckPt.X = 0
				CfNeckPt.Y = (udtMeas.Cf - udtSetting.CollarWidth)
			Case miFV, miFVGap, miFVOverlap
				CfNeckPt.X = 0
				' For example, Cf 14, ButtonWidth 1 and FNeckDepth 3 give (14 - 0.5) - 2 - 3 =
				' 8.5.
				CfNeckPt.Y = (udtMeas.Cf - 0.5) - (udtSetting.ButtonWidth + 1) - udtSetting.FNeckDepth

			Case Else
				Select Case udtStyleText.UStyle
					Case "Oversized Kimono"
						CfNeckPt.X = 0
						CfNeckPt.Y = gdpFNeckPt.Y - udtSetting.SleeveHemCir / 2
					Case Else

						CfNeckPt.X = 0
						CfNeckPt.Y = udtMeas.Cf - udtSetting.FNeckDepth + BustAdj * 2
				End Select
		End Select
	End Sub


	Friend Sub GetCollectionsCbNeckPoint(ByRef CbNeckPt As Point2d)

		' Only miBNArmscyeInt sets the point; any other back neckline leaves CbNeckPt as the
		' caller passed it.
		Select Case udtStyle.BNeckline
			Case miBNArmscyeInt
				CalcBackUpperArmscyeInt(CbNeckPt)
		End Select
	End Sub

End Module
