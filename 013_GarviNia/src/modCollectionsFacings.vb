' Draws the front facing pieces for sheath crossover styles, with one routine per piece. Each
' routine calls GetLayer with the piece's layer constant. It then builds the outline from the
' shared front neck, shoulder and hem points and the udtSetting widths using AddLineBP, and places
' the piece name. Seam allowance is added only when udtSetting.SeamAll is positive. The
' module-level points are scratch values reassigned inside each routine, and errors go to
' GeneralError with the routine's name.
Option Strict Off
Option Explicit On
Module modCollectionsFacings
	'dp functions
	Private CfNeckPt, CfHem, dpP0, dpP1, P0, ShoulderPt As Point2d
	Private FExtension As Double
	Private iLayerNum As Integer
	Private colLayerColor As System.Drawing.Color

	Friend Sub SheathPleatedCrossoverFacingFront()
		Try
			Dim dpP0 As Point2d
			GetLayer(iLayerNum, colLayerColor, miFFacing)
			GetCfNeckPoint(CfNeckPt)
			' The crossover extension sits at DartPtHorz less 1, plus half the button width plus
			' 0.5; e.g. DartPtHorz 3 and ButtonWidth 1 give 3 - 1 + 1 = 3.
			FExtension = udtSetting.DartPtHorz - 1 + (udtSetting.ButtonWidth / 2 + 0.5)
			dpP0.X = FExtension
			dpP0.Y = -(udtSetting.LYokeDepth / 2)
			CfHem.X = CfNeckPt.X
			CfHem.Y = -udtSetting.FinLength
			' FindInt derives P0 from the front neck point, the extension point and the
			' centre-front line down to the hem; CfHem is then moved onto P0.X so the centre edge
			' drops straight from P0.
			FindInt(gdpFNeckPt, dpP0, CfNeckPt, CfHem, P0)
			CfHem.X = P0.X
			CfHem.Y = -udtSetting.FinLength
			AddLineBP((gdpFNeckPt), (gdpCfNeckPt))
			DrawCF(P0, CfHem)
			AddLineBP(gdpCfNeckPt, gdpCfHem)
			' ShoulderPt lies FacingWidth along the neck-to-shoulder line, setting the facing's
			' width at the shoulder.
			Locate(gdpFNeckPt, gdpFShldPt, udtSetting.FacingWidth, ShoulderPt)
			AddLineBP(gdpFNeckPt, ShoulderPt)
			' The inner edge runs FacingWidth left of P0, from neck level down to hem level.
			dpP0.X = P0.X - udtSetting.FacingWidth
			dpP0.Y = gdpCfNeckPt.Y
			AddLineBP(ShoulderPt, dpP0)
			dpP1.X = P0.X - udtSetting.FacingWidth
			dpP1.Y = CfHem.Y
			AddLineBP(dpP0, dpP1)
			AddLineBP(gdpCfHem, dpP1)
			'text displaying the name of the piece
			dpP0.X = P0.X
			dpP0.Y = P0.Y - 2
			gsPieceName = "Facing Front"

			DrawText(dpP0, 129)
			'Add seam allowances

			If udtSetting.SeamAll > 0 Then    'add normal seam allowance
				AddSeams(129, colFacingFront, True)
			End If

		Catch ex As Exception
			Dim st As String = System.Reflection.MethodInfo.GetCurrentMethod.Name
			GeneralError(st, ex)
		End Try
	End Sub


	Friend Sub SheathCrossoverFacingFront()
		Try

			GetLayer(iLayerNum, colLayerColor, miFFacing)
			AddLineBP(gdpFNeckPt, gdpNeckTop)
			Locate(gdpFNeckPt, gdpFShldPt, udtSetting.FacingWidth, ShoulderPt)
			AddLineBP(gdpFNeckPt, ShoulderPt)
			CfHem.X = gdpNeckTop.X
			CfHem.Y = -udtSetting.FinLength
			AddLineBP(gdpNeckTop, CfHem)
			dpP0.X = gdpNeckTop.X - udtSetting.FacingWidth
			dpP0.Y = gdpNeckTop.Y
			AddLineBP(ShoulderPt, dpP0)
			dpP1.X = gdpNeckTop.X - udtSetting.FacingWidth
			dpP1.Y = CfHem.Y
			AddLineBP(dpP0, dpP1)
			AddLineBP(CfHem, dpP1)
			dpP0.X = dpP1.X + 0.5
			dpP0.Y = gdpNeckTop.Y - 2
			gsPieceName = "Left Facing Front"
			DrawText(dpP0, iLayerNum)
			'Add seam allowances
			If udtSetting.SeamAll > 0 Then    'add normal seam allowance
				AddSeams(iLayerNum, colLayerColor, True)
			End If

		Catch ex As Exception
			Dim st As String = System.Reflection.MethodInfo.GetCurrentMethod.Name
			GeneralError(st, ex)
		End Try
	End Sub


	Friend Sub SheathCrossoverFacingRightFront()
		Try

			GetLayer(iLayerNum, colLayerColor, miFFacingRight)
			AddLineBP(gdpFNeckPt, gdpCfHem)
			Locate(gdpFNeckPt, gdpFShldPt, udtSetting.FacingWidth, ShoulderPt)
			AddLineBP(gdpFNeckPt, ShoulderPt)
			dpP1.X = gdpCfHem.X - udtSetting.FacingWidth
			dpP1.Y = gdpCfHem.Y
			AddLineBP(ShoulderPt, dpP1)
			AddLineBP(gdpCfHem, dpP1)
			dpP0.X = dpP1.X + 0.5
			dpP0.Y = gdpCfHem.Y + 2
			gsPieceName = "Right Facing Front"
			DrawText(dpP0, iLayerNum)
			'Add seam allowances
			If udtSetting.SeamAll > 0 Then    'add normal seam allowance
				AddSeams(iLayerNum, colLayerColor, True)
			End If
			' The right piece is offset 20 along X before FlipSelectedVertical mirrors it into the
			' opposite-side counterpart of the left facing.
			dpP0.X = 20
			dpP0.Y = 0
			SeparatePieces(iLayerNum, dpP0)
			FlipSelectedVertical(iLayerNum)

		Catch ex As Exception
			Dim st As String = System.Reflection.MethodInfo.GetCurrentMethod.Name
			GeneralError(st, ex)
		End Try
	End Sub
End Module
