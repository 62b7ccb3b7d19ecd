' Draws mantle pattern pieces into the active CAD drawing on layer 100 in the front color.
' TwelveMantle sets neck points from the body measurements and uses the neckline helpers to get
' the neck lengths. It then draws the neck arc, the center-front and center-back edges, and the
' hem arc. ElevenMantle draws a fixed-shape piece sized by fin length plus two seam allowances.
' Both reuse the module-level scratch points and add seams last when SeamAll is positive.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Module modCloakStyles
	
	Private dpP0, dpP1, dpP2 As modStructures.Point2d
	
	Private FExtension As Double
	Private CfNeckPt, CbNeckPt, CfHem, CbHem As modStructures.Point2d
	Private FrontFinLength As Integer
	
	
	'Draws mantle in 12" width
	Friend Sub TwelveMantle()
		
		modLIBGlobals.gActiveCAD.SetLayer( - 1, 100)
		modLIBGlobals.gActiveCAD.SetColor( - 1, modLayerConstants.colUFront)
		
		'Draw the neckline
		CfNeckPt.X = 0
		CfNeckPt.Y = modStructures.udtMeas.Cf - modStructures.udtSetting.FNeckDepth
		CbNeckPt.X = - modLIBGlobals.gdBodyWidth
		CbNeckPt.Y = modStructures.udtMeas.Cb - modStructures.udtSetting.BNeckDepth
		' Negated so the front hem sits below the origin at y = -FinLength.
		FrontFinLength = - modStructures.udtSetting.FinLength
		modNecklineCalculations.CalcNeckline()
		modNecklineCalculations.CalcNeckShoulderPoints(0)
		
		modNecklineCalculations.GetExtensions(FExtension, 0)
		
		modNecklineCalculations.CalcNeckLength(CfNeckPt, CbNeckPt)
		
		CfHem.X = 15
		CfHem.Y = FrontFinLength
		dpP1.x = - 0.25
		dpP1.Y = CfNeckPt.Y
		modFunctionCalls.LocatePtArc(CfNeckPt, dpP1, modLIBGlobals.gdpFNeckPt, modLIBGlobals.gdFNeckLength + modLIBGlobals.gdBNeckLength, CbNeckPt)
		
		' Back edge runs leftward, e.g. CbNeckPt (-10, 5) with FinLength 20 gives CbHem (-35, 5).
		CbHem.X = CbNeckPt.X - (CbNeckPt.Y + modStructures.udtSetting.FinLength)
		CbHem.Y = CbNeckPt.Y
		modFunctionCalls.AddLineBP(CfNeckPt, CfHem)
		dpP1.X = CbNeckPt.X
		dpP1.Y = CbNeckPt.Y - 0.25
		modFunctionCalls.AddArcBP(CfNeckPt, dpP1, CbNeckPt)
		
		' BClosure 0 treats center back as a fold: with seams, markings go inward by SeamAll at
		' each end and a fold label half an inch below the midpoint; other values draw a plain
		' edge.
		Select Case modStructures.udtStyle.BClosure
			Case 0
				modMarkings.DrawCB(CbNeckPt, CbHem)
				If modStructures.udtSetting.SeamAll > 0 Then
					dpP0.x = CbNeckPt.X + modStructures.udtSetting.SeamAll
					dpP0.Y = CbNeckPt.Y
					modMarkings.DrawMarkings(CbNeckPt, dpP0)
					dpP0.x = CbHem.X - modStructures.udtSetting.SeamAll
					dpP0.Y = CbHem.Y
					modMarkings.DrawMarkings(CbHem, dpP0)
					dpP0.x = (CbNeckPt.X + CbHem.X) / 2
					dpP0.Y = CbNeckPt.Y - 0.5
					modLIBGlobals.gsPieceName = "Place on Fold"
					modFunctionCalls.AddTextBP(dpP0, modLIBGlobals.gsPieceName)
				End If
			Case Else
				modFunctionCalls.AddLineBP(CbNeckPt, CbHem)
		End Select
		
		dpP1.x = CfHem.X - 0.25
		dpP1.Y = CfHem.Y
		modFunctionCalls.AddArcBP(CfHem, dpP1, CbHem)
		
		'Place text
		dpP0.x = -5
		dpP0.Y = CfNeckPt.Y - 3
		modLIBGlobals.gsPieceName = "Mantle Front/Back"
		modText.DrawStyleText(dpP0, 100)
		
		' Runs after every outline entity exists, so seams are built from the finished layer 100
		' outline.
		If modStructures.udtSetting.SeamAll > 0 Then modMarkings.AddSeams(100, modLayerConstants.colUFront, True)
	End Sub
	
	Friend Sub ElevenMantle()
		Dim j As Double
		
		modLIBGlobals.gActiveCAD.SetLayer( - 1, 100)
		modLIBGlobals.gActiveCAD.SetColor( - 1, modLayerConstants.colUFront)
		
		' E.g. FinLength 20 and SeamAll 0.5 give j = 21, the length of the left edge.
		j = modStructures.udtSetting.FinLength + modStructures.udtSetting.SeamAll * 2
		
		dpP0.X = 0
		dpP0.Y = 0
		dpP1.X = 12
		dpP1.Y = 0
		modFunctionCalls.AddLineBP(dpP0, dpP1)
		dpP0.X = j * 0.75
		dpP0.Y = - 0.25
		modFunctionCalls.AddTextBP(dpP0, "Place on Fold")
		dpP0.X = 22
		dpP0.Y = 0
		dpP1.X = j
		dpP1.Y = 0
		modFunctionCalls.AddLineBP(dpP0, dpP1)
		dpP0.X = 12
		dpP0.Y = 0
		dpP1.X = 16
		dpP1.Y = - 4
		dpP2.X = 22
		dpP2.Y = 0
		modFunctionCalls.AddArcBP(dpP0, dpP1, dpP2)
		' Splits the neck arc evenly, so the front and back lengths together equal the drawn arc.
		modLIBGlobals.gdFNeckLength = modCalc.LENGTHOFARC(dpP0, dpP1, dpP2) / 2
		modLIBGlobals.gdBNeckLength = modLIBGlobals.gdFNeckLength
		
		dpP0.X = 0
		dpP0.Y = 0
		dpP1.X = 0
		dpP1.Y = - j
		modFunctionCalls.AddLineBP(dpP0, dpP1)
		dpP0.X = j
		dpP0.Y = 0
		dpP1.X = 0.25
		dpP1.Y = - j
		dpP2.X = 0
		dpP2.Y = - j
		modFunctionCalls.AddArcBP(dpP0, dpP1, dpP2)
		
		dpP0.X = j / 2
		dpP0.Y = -(j / 2)
		modLIBGlobals.gsPieceName = "Mantle"
		modText.DrawText(dpP0, 100)
		If modStructures.udtSetting.SeamAll > 0 Then modMarkings.AddSeams(100, modLayerConstants.colUFront, True)
	End Sub
End Module
