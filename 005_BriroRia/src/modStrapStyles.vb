' Draws flat trim pieces for a coat pattern (a belt, sleeve straps, epaulettes, belt loops and
' plain straps), each on its own CAD layer and colour. Every routine follows one order: select the
' layer and colour, size the piece from measurements or settings, outline it, add seam allowance
' only when SeamAll is positive, centre the piece name, then call SeparatePieces with a placement
' point. The module-level points dpP0 and dpP1 are shared scratch endpoints, so each segment
' reassigns all four coordinates before its draw call. Pieces extend leftward from X = 0.
Option Strict Off
Option Explicit On

Module modStrapStyles
	''' <summary>
	''' Scratch endpoints shared by every routine; draw calls read whatever values they hold at that
	''' moment.
	''' </summary>
	Private dpP0, dpP1 As modStructures.Point2d


	'Trench Coat Belt
	Friend Sub TrenchCoatBelt()
		Dim lWaistband As Double
		Dim lStrapLength As Double
		
		gActiveCAD.SetLayer(- 1, 144)
		gActiveCAD.SetColor(- 1, colFBelt)
		
		' Belt length is three quarters of the waist circumference, e.g. WaistCir 30 gives 22.5;
		' height is twice StrapWidth, e.g. 1.5 gives 3.
		lWaistband = udtMeas.WaistCir * 1.5 / 2 'waist circumfrence
		lStrapLength = udtSetting.StrapWidth * 2
		
		'draw waistband
		dpP0.X = 0
		dpP0.Y = 0
		dpP1.X = 0
		dpP1.Y = lStrapLength
		AddLineBP(dpP0, dpP1)
		
		' The left end gets markings rather than an outline line, stretched by SeamAll past the
		' top and bottom edges.
		dpP0.X = - lWaistband
		dpP0.Y = 0 - udtSetting.SeamAll
		dpP1.X = - lWaistband
		dpP1.Y = lStrapLength + udtSetting.SeamAll
		DrawMarkings(dpP0, dpP1)
		
		dpP0.X = 0
		dpP0.Y = 0
		dpP1.X = - lWaistband
		dpP1.Y = 0
		AddLineBP(dpP0, dpP1)
		
		dpP0.X = 0
		dpP0.Y = lStrapLength
		dpP1.X = - lWaistband
		dpP1.Y = lStrapLength
		AddLineBP(dpP0, dpP1)
		
		If udtSetting.SeamAll > 0 Then
			' With zero or negative SeamAll no seam allowance is added and the piece stays at its
			' cut-line outline.
			AddSeams(144, colFBelt, False)
		End If
		
		'draw piece name
		dpP0.X = - (lWaistband / 2)
		dpP0.Y = lStrapLength / 2
		gsPieceName = "Belt"
		DrawText(dpP0, 144)
		
		'separate pieces
		dpP0.X = 0
		' Placement point passed to SeparatePieces; the other routines add StrapWidth multiples to
		' this Y offset.
		dpP0.Y = udtMeas.Cf + 5
		SeparatePieces(144, dpP0)
		
	End Sub


	'Trench Coat Sleeve Straps
	Friend Sub TrenchCoatSleeveStraps()
		Dim dSlTab, lStrapLength As Double
		
		gActiveCAD.SetLayer(- 1, 124)
		gActiveCAD.SetColor(- 1, colCuff)
		
		' Sleeve strap size is fixed at 12 by 3 and does not depend on measurements.
		dSlTab = 12 ' size of sleeve tab.  Length
		lStrapLength = 3 'width
		
		'draw strap
		dpP0.X = 0
		dpP0.Y = 0
		dpP1.X = 0
		dpP1.Y = lStrapLength
		AddLineBP(dpP0, dpP1)
		
		dpP0.X = 0 - dSlTab
		dpP0.Y = 0
		dpP1.X = 0 - dSlTab
		dpP1.Y = lStrapLength
		AddLineBP(dpP0, dpP1)
		
		dpP0.X = 0
		dpP0.Y = 0
		dpP1.X = - dSlTab
		dpP1.Y = 0
		AddLineBP(dpP0, dpP1)
		
		dpP0.X = 0
		dpP0.Y = lStrapLength
		dpP1.X = - dSlTab
		dpP1.Y = lStrapLength
		AddLineBP(dpP0, dpP1)
		
		If udtSetting.SeamAll > 0 Then
			AddSeams(124, colCuff, False)
		End If
		
		'draw piece name
		dpP0.X = - (dSlTab / 2)
		dpP0.Y = lStrapLength / 2
		gsPieceName = "Sleeve Straps"
		DrawText(dpP0, 124)
		
		'separate pieces
		dpP0.X = 0
		dpP0.Y = udtMeas.Cf + 5 + (udtSetting.StrapWidth * 5)
		SeparatePieces(124, dpP0)
		
	End Sub


	'Trench Coat Epaulettes
	Friend Sub TrenchCoatEpaulettes()
		Dim dStrapLength, dShWidth As Double
		
		gActiveCAD.SetLayer(- 1, 143)
		gActiveCAD.SetColor(- 1, colStraps)
		
		' Epaulette length follows the front shoulder length; width is fixed at 1.5.
		dStrapLength = gdFShLth
		dShWidth = 1.5
		
		'draw strap
		dpP0.X = 0
		dpP0.Y = 0
		' The right end is pointed: lines from both corners meet at (1, 0.75), one unit past X =
		' 0.
		dpP1.X = 1
		dpP1.Y = dShWidth / 2
		AddLineBP(dpP0, dpP1)
		
		dpP0.X = 0
		dpP0.Y = dShWidth
		dpP1.X = 1
		dpP1.Y = dShWidth / 2
		AddLineBP(dpP0, dpP1)
		
		dpP0.X = 0 - dStrapLength
		dpP0.Y = 0
		dpP1.X = 0 - dStrapLength
		dpP1.Y = dShWidth
		AddLineBP(dpP0, dpP1)
		
		dpP0.X = 0
		dpP0.Y = 0
		dpP1.X = - dStrapLength
		dpP1.Y = 0
		AddLineBP(dpP0, dpP1)
		
		dpP0.X = 0
		dpP0.Y = dShWidth
		dpP1.X = - dStrapLength
		dpP1.Y = dShWidth
		AddLineBP(dpP0, dpP1)
		
		If udtSetting.SeamAll > 0 Then
			AddSeams(143, colStraps, False)
		End If
		
		'draw piece name
		dpP0.X = - (dStrapLength / 2)
		dpP0.Y = dShWidth / 2
		gsPieceName = "Epaulette"
		DrawText(dpP0, 143)
		
		'separate pieces
		dpP0.X = 0
		dpP0.Y = udtMeas.Cf + 5 + (udtSetting.StrapWidth * 3)
		SeparatePieces(143, dpP0)
		
		
	End Sub


	'Trench Coat Belt Loops
	Friend Sub TrenchCoatBeltLoops()
		Dim dStrapLength, dStrapWidth As Double
		
		gActiveCAD.SetLayer(- 1, 135)
		gActiveCAD.SetColor(- 1, colWaistband)
		
		' Loop length is StrapWidth plus 1, e.g. 1.5 gives 2.5, with fixed width 1.
		dStrapLength = udtSetting.StrapWidth + 1
		dStrapWidth = 1
		
		'draw strap
		dpP0.X = 0
		dpP0.Y = 0
		dpP1.X = 0
		dpP1.Y = dStrapWidth
		AddLineBP(dpP0, dpP1)
		dpP0.X = 0 - dStrapLength
		dpP0.Y = 0
		dpP1.X = 0 - dStrapLength
		dpP1.Y = dStrapWidth
		AddLineBP(dpP0, dpP1)
		
		dpP0.X = 0
		dpP0.Y = 0
		dpP1.X = - dStrapLength
		dpP1.Y = 0
		AddLineBP(dpP0, dpP1)
		dpP0.X = 0
		dpP0.Y = dStrapWidth
		dpP1.X = - dStrapLength
		dpP1.Y = dStrapWidth
		AddLineBP(dpP0, dpP1)
		
		If udtSetting.SeamAll > 0 Then
			AddSeams(135, colWaistband, False)
		End If
		
		'draw piece name
		dpP0.X = - (dStrapLength / 1.5)
		dpP0.Y = dStrapWidth / 2
		gsPieceName = "Belt Loops"
		DrawText(dpP0, 135)
		
		'separate pieces
		dpP0.X = - (dStrapLength * 3)
		dpP0.Y = udtMeas.Cf + 5 + (udtSetting.StrapWidth * 3)
		SeparatePieces(135, dpP0)
	End Sub


	'Straight Straps
	Friend Sub StraightStraps()
		Dim dStrapLength, dCf, dCf_Cb, dStrapWidth As Double
		
		gActiveCAD.SetLayer(- 1, 143)
		gActiveCAD.SetColor(- 1, colStraps)
		
		dCf = udtMeas.Cf + 2.75
		dCf_Cb = udtMeas.Cb * 0.44
		' Example: Cf 14 and Cb 16 give (16.75 - 7.04) * 2 = 19.42; if Cb * 0.44 exceeds Cf + 2.75
		' the length turns negative and the strap is drawn to the right of X = 0.
		dStrapLength = (dCf - dCf_Cb) * 2
		dStrapWidth = udtSetting.StrapWidth
		
		'draw strap
		dpP0.X = 0
		dpP0.Y = 0
		dpP1.X = 0
		dpP1.Y = dStrapWidth
		AddLineBP(dpP0, dpP1)
		dpP0.X = 0 - dStrapLength
		dpP0.Y = 0
		dpP1.X = 0 - dStrapLength
		dpP1.Y = dStrapWidth
		AddLineBP(dpP0, dpP1)
		
		dpP0.X = 0
		dpP0.Y = 0
		dpP1.X = - dStrapLength
		dpP1.Y = 0
		AddLineBP(dpP0, dpP1)
		dpP0.X = 0
		dpP0.Y = dStrapWidth
		dpP1.X = - dStrapLength
		dpP1.Y = dStrapWidth
		AddLineBP(dpP0, dpP1)
		
		If udtSetting.SeamAll > 0 Then
			AddSeams(143, colStraps, False)
		End If
		
		'draw piece name
		dpP0.X = - (dStrapLength / 2)
		dpP0.Y = dStrapWidth / 2
		gsPieceName = "Straps"
		DrawText(dpP0, 143)
		
		'separate pieces
		dpP0.X = 0
		dpP0.Y = udtMeas.Cf + 5
		SeparatePieces(143, dpP0)
		
	End Sub

End Module
