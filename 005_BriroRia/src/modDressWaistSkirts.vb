' Draws waist-length skirt patterns in the active CAD drawing: straight, flared, princess,
' knife-pleated, gored and ten-gored. The routines share the module-level Point2d fields and
' lengths below, so one routine's results can feed the next. Front pieces have center front at X =
' 0 and run toward negative X. Back pieces end at center back, X = -gdBodyWidth. The waist sits at
' Y = FinLength and the hem at the negative extension below Y = 0. Each piece is drawn on its own
' numbered layer with its own color, then gets hem shapes, seam allowances when SeamAll > 0, a
' label, and an offset passed to SeparatePieces. The princess, gored and ten-gored front routines
' each call their back routine last, and that routine reuses FinLength and BSideWaist.X from the
' front.
Imports CADEngineCameo.NET
Imports DevExpress.XtraBars
Imports DevExpress.XtraEditors
Imports DevExpress.XtraNavBar
Imports DevExpress.Utils
Module modDressWaistSkirts
	''' <summary>
	''' Scratch point reused for hip-notch positions, hem-curve middle points, label positions and
	''' SeparatePieces offsets. Its value is only meaningful right after it is set.
	''' </summary>
	Private dpP0 As modStructures.Point2d
	Private dpP1 As modStructures.Point2d
	''' <summary>
	''' Filled by GetFrontDartPoint in the princess front routine; only its X is used, as the
	''' vertical princess seam line.
	''' </summary>
	Private FUDartPoint As modStructures.Point2d
	Private FLDartPoint As modStructures.Point2d
	Private SidePanelHem As modStructures.Point2d
	Private SideBackHem As modStructures.Point2d
	Private BSidePivot As modStructures.Point2d
	Private FPanelHem As modStructures.Point2d
	Private BPanelHem As modStructures.Point2d
	Private SideFrontHem As modStructures.Point2d
	Private SideFrontHip As modStructures.Point2d
	Private FSidePivot As modStructures.Point2d
	''' <summary>
	''' Point the gore edges swing from. It sits at the waist seam point when FlareDepth is 0,
	''' otherwise FlareDepth below it. Side and panel edges reuse its Y so all gores pivot at the
	''' same level.
	''' </summary>
	Private CenterPivot As modStructures.Point2d
	Private FCenterHem As modStructures.Point2d
	Private BCenterHem As modStructures.Point2d
	''' <summary>
	''' Gore seam tops on the waist line. In the front routines WaistRightDart is the seam nearest
	''' center front; in the back routines WaistLeftDart is the seam nearest center back, so the two
	''' names swap roles between front and back.
	''' </summary>
	Private WaistLeftDart As modStructures.Point2d
	Private WaistRightDart As modStructures.Point2d
	Private FSideWaist As modStructures.Point2d
	Private BSideWaist As modStructures.Point2d
	''' <summary>
	''' Front and back waist and hip amounts, filled at the start of the straight and flared
	''' routines and used for dart widths and the flared hip line.
	''' </summary>
	Private FWaist As Double
	Private BWaist As Double
	Private FHip As Double
	Private BHip As Double
	''' <summary>
	''' Y of the waist line for every piece, copied from SkirtFinLength by each front routine and
	''' read again by the back routines they call.
	''' </summary>
	Private FinLength As Double
	Private CfWaistPt As modStructures.Point2d
	Private CbWaistPt As modStructures.Point2d
	Private CfHem As modStructures.Point2d
	Private CbHem As modStructures.Point2d
	''' <summary>
	''' Flare rotation angle in radians for the gore edges, derived from half of HemFlare; it is
	''' recomputed in each gored routine before use.
	''' </summary>
	Private dAngle As Double
	''' <summary>
	''' Reused scratch length for LinePt and for the gore seam positions; it holds no value between
	''' steps.
	''' </summary>
	Private LegLength As Double
	Private FSideHip As modStructures.Point2d
	Private FSideHem As modStructures.Point2d
	Private BSideHip As modStructures.Point2d
	Private BSideHem As modStructures.Point2d
	
	
	''' <summary>
	''' Straight skirt: the front is drawn on layer 108 and the back on layer 112, with the side
	''' seams set out by the dart intake.
	''' </summary>
	Friend Sub WaistLengthSkirtStraight()
		Dim dFarcLength As Double
		Dim dBarcLength As Double

		' Waist and hip halves for front and back, passed to the dart-width functions next.
		Call modDartCalculations.GetWaist(FWaist, BWaist)
		Call modDartCalculations.GetHip(FHip, BHip)
		
		dFarcLength = modSheathWaistDarts.GetFrontWaistDartWidth(FWaist, FHip)
		dBarcLength = modSheathWaistDarts.GetBackWaistDartWidth(BWaist, BHip)
		
		' The front side waist moves out by the total width of the front waist darts. For example,
		' with gdFStWaistLen 7, dart width 1 and one dart, X = -(7 + 1) = -8.
		FSideWaist.X = - (modLIBGlobals.gdFStWaistLen + dFarcLength * modStructures.udtStyle.NumFWaistDarts)
		' The back side waist is measured from center back at -gdBodyWidth. With body width 20,
		' gdBStWaistLen 7, dart width 1 and one dart, X = -(20 - 7 - 1) = -12, which puts it 8
		' from center back.
		BSideWaist.X = - (modLIBGlobals.gdBodyWidth - modLIBGlobals.gdBStWaistLen - dBarcLength * modStructures.udtStyle.NumBWaistDarts)

		
		' The waist line is placed at Y = FinLength and the center front hem at -CfExtension, so
		' the center front length is FinLength + CfExtension.
		FinLength = modStructures.udtSetting.SkirtFinLength
		CfWaistPt.X = 0#
		CfWaistPt.Y = FinLength
		CfHem.X = 0#
		CfHem.Y = - modStructures.udtSetting.CfExtension
		
		FSideWaist.Y = CfWaistPt.Y
		FSideHip.X = FSideWaist.X
		FSideHip.Y = CfWaistPt.Y - modStructures.udtSetting.HipDepth
		' Sweep style 3 pulls the front side hem 1 unit toward center front (X becomes less
		' negative), tapering the side seam below the hip.
		If modStructures.udtStyle.HemlineSweep = 3 Then
			FSideHem.X = FSideHip.X + 1
		Else
			FSideHem.X = FSideHip.X
		End If
		FSideHem.Y = CfHem.Y
		
		gActiveCAD.SetLayer((-1), 108)
		gActiveCAD.SetColor((-1), colLFront)
		
		' Center-front seam treatment from waist to hem. Front torso darts are added only when
		' NumFTorsoDarts is above zero.
		Call modSkirtStyles.SkirtFrontSeams(CfWaistPt, CfHem)
		If modStructures.udtStyle.NumFTorsoDarts > 0 Then Call modSheathWaistDarts.JumpsuitFrontWaistDarts(CfWaistPt)
		
		Call modFunctionCalls.AddLineBP(CfWaistPt, FSideWaist)
		' The hip notch is placed HipDepth along the side seam from the side waist and marked with
		' a filled rectangle.
		Call modCalculations.Locate(FSideWaist, FSideHem, modStructures.udtSetting.HipDepth, dpP0)
		Call modMarkings.FilledRectangleMarking(dpP0)
		' With SsBoxPleat set, the side-seam box pleat is drawn in place of the plain side seam.
		If modStructures.udtStyle.SsBoxPleat Then
			Call DrawSkirtFrontSsBoxPleat(FSideWaist, FSideHem)
		Else
			Call modFunctionCalls.AddLineBP(FSideWaist, FSideHem)
		End If
		
		Call modSkirtHemlineShapes.SkirtFrontHemShapes(CfHem, FSideHem)
		' Seated-figure option adds a crotch tuck between center front waist and the side hip.
		If modStructures.udtMeas.SeatedFigure Then Call modSkirtStyles.DrawSkirtCrotchTuck(CfWaistPt, FSideHip)
		If modStructures.udtSetting.SeamAll > 0# Then Call modMarkings.AddSeams(108, colLFront)
		
		' The front label goes 4 units in from center front and 4 units below the waist.
		dpP0.X = - 4
		dpP0.Y = CfWaistPt.Y - 4
		gsPieceName = "Skirt Front"
		Call modText.DrawStyleText(dpP0, 108)
		
		gActiveCAD.SetLayer((-1), 112)
		gActiveCAD.SetColor((-1), colLBack)
		
		' The back piece mirrors the front, anchored at center back X = -gdBodyWidth on the same
		' waist and hem levels.
		CbWaistPt.X = - gdBodyWidth
		CbWaistPt.Y = FinLength
		CbHem.X = - gdBodyWidth
		CbHem.Y = - modStructures.udtSetting.CbExtension
		
		BSideWaist.Y = CbWaistPt.Y
		BSideHip.X = BSideWaist.X
		BSideHip.Y = CbWaistPt.Y - modStructures.udtSetting.HipDepth
		' Sweep style 3 moves the back side hem 1 unit toward center back (more negative X),
		' matching the front taper.
		If modStructures.udtStyle.HemlineSweep = 3 Then
			BSideHem.X = BSideHip.X - 1
		Else
			BSideHem.X = BSideHip.X
		End If
		BSideHem.Y = CbHem.Y
		
		Call modSkirtStyles.SkirtBackSeams(CbWaistPt, CbHem)
		If modStructures.udtStyle.NumBTorsoDarts > 0 Then Call modSheathWaistDarts.JumpsuitBackWaistDarts(CbWaistPt)
		
		Call modFunctionCalls.AddLineBP(CbWaistPt, BSideWaist)
		' Back hip notch, HipDepth along the back side seam from the waist.
		Call modCalculations.Locate(BSideWaist, BSideHem, modStructures.udtSetting.HipDepth, dpP0)
		Call modCalculations.Locate(BSideWaist, BSideHem, modStructures.udtSetting.HipDepth, dpP0)
		Call modMarkings.FilledRectangleMarking(dpP0)
		If modStructures.udtStyle.SsBoxPleat Then
			Call DrawSkirtBackSsBoxPleat(BSideWaist, BSideHem)
		Else
			Call modFunctionCalls.AddLineBP(BSideWaist, BSideHem)
		End If
		
		Call modSkirtHemlineShapes.SkirtBackHemShapes(CbHem, BSideHem)
		If modStructures.udtSetting.SeamAll > 0# Then Call modMarkings.AddSeams(112, colLBack, True)
		
		dpP0.X = - ((gdBodyWidth) - 2)
		dpP0.Y = CbWaistPt.Y - 4
		gsPieceName = "Skirt Back"
		Call modText.DrawText(dpP0, 112)

		' The back layer is given an offset of 10 units toward negative X for SeparatePieces.
		dpP0.X = - 10#
		dpP0.Y = 0#
		Call modMarkings.SeparatePieces(112, dpP0)
		
	End Sub
	''' <summary>
	''' Flared skirt without waist darts: each side seam runs from the straight waist length past
	''' the hip width and is rotated outward by the hem flare.
	''' </summary>
	Friend Sub WaistLengthSkirtFlared()
		Dim dFlareAngle As Double
		
		Call modDartCalculations.GetWaist(FWaist, BWaist)
		Call modDartCalculations.GetHip(FHip, BHip)
		
		FSideWaist.X = - gdFStWaistLen
		BSideWaist.X = - (gdBodyWidth - gdBStWaistLen)

		FinLength = modStructures.udtSetting.SkirtFinLength
		CfWaistPt.X = 0#
		CfWaistPt.Y = FinLength
		CfHem.X = 0#
		CfHem.Y = - modStructures.udtSetting.CfExtension
		
		FSideWaist.Y = CfWaistPt.Y
		' The front side hip is set at the full front hip amount from center front, so the side
		' seam slants out from waist to hip before flaring.
		FSideHip.X = - FHip
		FSideHip.Y = CfWaistPt.Y - modStructures.udtSetting.HipDepth
		FSideHem.X = FSideHip.X
		FSideHem.Y = CfHem.Y
		
		Call modSkirtStyles.SkirtFrontSeams(CfWaistPt, CfHem)
		
		gActiveCAD.SetLayer((-1), 108)
		gActiveCAD.SetColor((-1), colLFront)
		Call modFunctionCalls.AddLineBP(CfWaistPt, FSideWaist)
		
		' The flare angle is derived from HemFlare over the side waist-to-hem line. The front uses
		' the negative angle and the back the positive, because the two side seams face opposite
		' ways.
		dFlareAngle = modCalculations.INCHtoRAD(FSideWaist, FSideHem, modStructures.udtSetting.HemFlare)
		LegLength = modCalculations.LINELENGTH(FSideHip, FSideWaist)
		
		' The side hem is found by rotating the waist-to-hip direction by the flare angle. Its
		' length is then reset so the side seam measures SkirtFinLength from the side waist.
		Call modCalculations.LinePt(FSideWaist, FSideHip, LegLength, - dFlareAngle, FSideHem)
		Call modCalculations.Locate(FSideWaist, FSideHem, modStructures.udtSetting.SkirtFinLength, FSideHem)
		Call modFunctionCalls.AddLineBP(FSideWaist, FSideHem)
		
		' FSideHip is moved onto the flared seam, HipDepth down from the waist, so the hip notch
		' and any crotch tuck use the seam's real hip point.
		Call modCalculations.Locate(FSideWaist, FSideHem, modStructures.udtSetting.HipDepth, FSideHip)
		Call modMarkings.FilledRectangleMarking(FSideHip)

		If modStructures.udtMeas.SeatedFigure Then Call modSkirtStyles.DrawSkirtCrotchTuck(CfWaistPt, FSideHip)
		
		' A point 0.25 in from the center front hem, used as the middle point of the hem curve so
		' the curve starts along the hem level at center front.
		dpP1.X = CfHem.X - 0.25
		dpP1.Y = CfHem.Y
		
		Call modMarkings.DrawHemlineCurve(CfHem, dpP1, FSideHem)
		' The front hem length is the arc through the same three points plus gdFHemlineExt, kept
		' in the global for later use.
		gdFHemline = modCalculations.LENGTHOFARC(CfHem, dpP1, FSideHem) + gdFHemlineExt

		If modStructures.udtSetting.SeamAll > 0# Then
			' The flared hem facing is drawn only with seam allowances; AddSeams for layer 108
			' follows it.
			Call modPantLengths.DrawFlaredFrontHemline(FSideWaist, FSideHem, CfHem)
			Call modMarkings.AddSeams(108, colLFront)
		End If
		
		dpP0.X = - 4
		dpP0.Y = CfWaistPt.Y - 4
		gsPieceName = "Skirt Front"
		Call modText.DrawStyleText(dpP0, 108)
		
		gActiveCAD.SetLayer((-1), 112)
		gActiveCAD.SetColor((-1), colLBack)
		
		CbWaistPt.X = - gdBodyWidth
		CbWaistPt.Y = FinLength
		CbHem.X = - gdBodyWidth
		CbHem.Y = - modStructures.udtSetting.CbExtension
		
		BSideWaist.Y = CbWaistPt.Y
		' The back side hip is measured from center back by BHip, so X = -(gdBodyWidth - BHip).
		BSideHip.X = - (gdBodyWidth - BHip)
		BSideHip.Y = CbWaistPt.Y - modStructures.udtSetting.HipDepth
		BSideHem.X = BSideHip.X
		BSideHem.Y = CbHem.Y
		
		Call modSkirtStyles.SkirtBackSeams(CbWaistPt, CbHem)
		
		Call modFunctionCalls.AddLineBP(CbWaistPt, BSideWaist)
		
		dFlareAngle = modCalculations.INCHtoRAD(BSideWaist, BSideHem, modStructures.udtSetting.HemFlare)
		' The back uses the waist-to-hip distance as the rotation length, then the positive flare
		' angle, then the same SkirtFinLength reset as the front.
		LegLength = modCalculations.LINELENGTH(BSideWaist, BSideHip)
		Call modCalculations.LinePt(BSideWaist, BSideHip, LegLength, dFlareAngle, BSideHem)
		Call modCalculations.Locate(BSideWaist, BSideHem, modStructures.udtSetting.SkirtFinLength, BSideHem)
		Call modFunctionCalls.AddLineBP(BSideWaist, BSideHem)
		Call modCalculations.Locate(BSideWaist, BSideHem, modStructures.udtSetting.HipDepth, dpP0)
		Call modMarkings.FilledRectangleMarking(dpP0)
		
		' Middle hem-curve point 0.25 toward the side from the center back hem, mirroring the
		' front.
		dpP1.X = CbHem.X + 0.25
		dpP1.Y = CbHem.Y
		Call modMarkings.DrawHemlineCurve(CbHem, dpP1, BSideHem)
		gdBHemline = modCalculations.LENGTHOFARC(CbHem, dpP1, BSideHem) + gdBHemlineExt

		If modStructures.udtSetting.SeamAll > 0# Then Call modPantLengths.DrawFlaredBackHemline(BSideWaist, BSideHem, CbHem)
		If modStructures.udtSetting.SeamAll > 0# Then Call modMarkings.AddSeams(112, colLBack)
		
		dpP0.X = - ((gdBodyWidth) - 2)
		dpP0.Y = CbWaistPt.Y - 4
		gsPieceName = "Skirt Back"
		Call modText.DrawText(dpP0, 112)
		
		' The back offset grows with the flare. For example, HemFlare 2 gives an X offset of -12.
		dpP0.X = - (modStructures.udtSetting.HemFlare * 6)
		dpP0.Y = 0#
		Call modMarkings.SeparatePieces(112, dpP0)
		
	End Sub
	''' <summary>
	''' Princess skirt front: a vertical seam at the front dart point splits the front into a center
	''' panel on layer 108 and a side panel on layer 109. The back is drawn last.
	''' </summary>
	Friend Sub WaistLengthSkirtPrincessFront()
		
		Call modDartCalculations.GetFrontDartPoint(FUDartPoint, FLDartPoint)
		
		' BSideWaist.X is set here for the back routine called at the end, which does not set it
		' itself.
		FSideWaist.X = - gdFStWaistLen
		BSideWaist.X = - (gdBodyWidth - gdBStWaistLen)

		FinLength = modStructures.udtSetting.SkirtFinLength
		CfWaistPt.X = 0#
		CfWaistPt.Y = FinLength
		CfHem.X = 0#
		CfHem.Y = - modStructures.udtSetting.CfExtension
		
		FSideWaist.Y = CfWaistPt.Y
		FSideHip.X = FSideWaist.X
		FSideHip.Y = CfWaistPt.Y - modStructures.udtSetting.HipDepth
		If modStructures.udtStyle.HemlineSweep = 3 Then
			FSideHem.X = FSideHip.X + 1
		Else
			FSideHem.X = FSideHip.X
		End If
		FSideHem.Y = CfHem.Y
		
		gActiveCAD.SetLayer((-1), 108)
		gActiveCAD.SetColor((-1), colLFront)
		Call modSkirtStyles.SkirtFrontSeams(CfWaistPt, CfHem)
		
		' The princess seam runs straight down from the waist to the hem at the dart point's X.
		FCenterHem.X = FUDartPoint.X
		FCenterHem.Y = CfHem.Y
		WaistRightDart.X = FUDartPoint.X
		WaistRightDart.Y = CfWaistPt.Y
		
		Call modFunctionCalls.AddLineBP(WaistRightDart, FCenterHem)
		Call modFunctionCalls.AddLineBP(CfWaistPt, WaistRightDart)
	
		dpP0.X = FUDartPoint.X + 0.5
		dpP0.Y = CfWaistPt.Y - 2
		gsPieceName = "Skirt Front"
		Call modText.DrawText(dpP0, 108)
		
		' The same princess seam is drawn again on layer 109 so the side front piece has its own
		' copy of the shared edge.
		gActiveCAD.SetLayer((-1), 109)
		gActiveCAD.SetColor((-1), colLSFront)
		Call modFunctionCalls.AddLineBP(WaistRightDart, FCenterHem)
		
		If modStructures.udtStyle.SsBoxPleat Then
			' In this routine the box pleat starts at the side hip rather than at the side waist.
			Call DrawSkirtFrontSsBoxPleat(FSideHip, FSideHem)
		Else
			Call modFunctionCalls.AddLineBP(FSideWaist, FSideHem)
		End If
		
		Call modCalculations.Locate(FSideWaist, FSideHem, modStructures.udtSetting.HipDepth, dpP0)
		Call modMarkings.FilledRectangleMarking(dpP0)

		Call modFunctionCalls.AddLineBP(WaistRightDart, FSideWaist)
		' WaistLeftDart is not assigned in this routine, so it carries whatever value the last
		' routine left in the shared field.
		Call SkirtFrontPrincessHemShapes(CfHem, FCenterHem, WaistRightDart, WaistLeftDart, WaistRightDart, FSideHip, FSideHem)
		If modStructures.udtSetting.SeamAll > 0# Then Call modMarkings.AddSeams(108, colLFront)
		If modStructures.udtSetting.SeamAll > 0# Then Call modMarkings.AddSeams(109, colLSFront)
		
		dpP0.X = FSideWaist.X + 1
		dpP0.Y = CfWaistPt.Y - 2
		gsPieceName = "Skirt Side Front"
		Call modText.DrawText(dpP0, 109)
		
		' Side front offset of 3 units toward negative X for SeparatePieces.
		dpP0.X = - 3#
		dpP0.Y = 0#
		Call modMarkings.SeparatePieces(109, dpP0)
		
		' The back is drawn next, reusing FinLength and BSideWaist.X set above.
		Call WaistLengthSkirtPrincessBack()
		
	End Sub
	''' <summary>
	''' Princess back: the seam at BTorsoDartPosition from center back splits the back into the
	''' center back piece (layer 112) and the side back piece (layer 113). It relies on FinLength
	''' and BSideWaist.X already being set.
	''' </summary>
	Friend Sub WaistLengthSkirtPrincessBack()
		
		gActiveCAD.SetLayer((-1), 112)
		gActiveCAD.SetColor((-1), colLBack)
		
		CbWaistPt.X = - gdBodyWidth
		CbWaistPt.Y = FinLength
		CbHem.X = - gdBodyWidth
		CbHem.Y = - modStructures.udtSetting.CbExtension
		
		Call modSkirtStyles.SkirtBackSeams(CbWaistPt, CbHem)
		
		BSideWaist.Y = CbWaistPt.Y
		BSideHip.X = BSideWaist.X
		BSideHip.Y = CbWaistPt.Y - modStructures.udtSetting.HipDepth
		' The back princess seam is BTorsoDartPosition from center back. With body width 20 and
		' position 4, X = -16 at both the waist and the hem.
		BCenterHem.X = - (gdBodyWidth - modStructures.udtSetting.BTorsoDartPosition)
		BCenterHem.Y = CbHem.Y
		' This first BSideHem.X is replaced by the sweep branch below, which applies the 1-unit
		' taper for style 3.
		BSideHem.X = BSideWaist.X
		BSideHem.Y = CbHem.Y
		WaistLeftDart.X = - (gdBodyWidth - modStructures.udtSetting.BTorsoDartPosition)
		WaistLeftDart.Y = CbWaistPt.Y
		If modStructures.udtStyle.HemlineSweep = 3 Then
			BSideHem.X = BSideHip.X - 1
		Else
			BSideHem.X = BSideHip.X
		End If
		BSideHem.Y = CbHem.Y
		
		Call modFunctionCalls.AddLineBP(CbWaistPt, WaistLeftDart)
		
		dpP0.X = - (gdBodyWidth - 1)
		dpP0.Y = CbWaistPt.Y - 2
		gsPieceName = "Skirt Back"
		Call modText.DrawText(dpP0, 112)
		
		gActiveCAD.SetLayer((-1), 113)
		gActiveCAD.SetColor((-1), colLSBack)
		
		Call modFunctionCalls.AddLineBP(BSideWaist, WaistLeftDart)
		Call modFunctionCalls.AddLineBP(BCenterHem, WaistLeftDart)
		If modStructures.udtStyle.SsBoxPleat Then
			Call DrawSkirtBackSsBoxPleat(BSideHip, BSideHem)
		Else
			Call modFunctionCalls.AddLineBP(BSideWaist, BSideHem)
		End If
		
		Call modCalculations.Locate(BSideWaist, BSideHem, modStructures.udtSetting.HipDepth, dpP0)
		Call modMarkings.FilledRectangleMarking(dpP0)
		
		' WaistRightDart is not assigned here. When this routine is reached from the front
		' routine, it still holds the top of the front princess seam.
		Call modSkirtHemlineShapes.SkirtBackPrincessHemShapes(CbHem, BCenterHem, WaistLeftDart, WaistRightDart, WaistLeftDart, BSideHip, BSideHem)
		If modStructures.udtSetting.SeamAll > 0# Then Call modMarkings.AddSeams(113, colLSBack)
		If modStructures.udtSetting.SeamAll > 0# Then Call modMarkings.AddSeams(112, colLBack, True)
		
		dpP0.X = - ((gdBodyWidth) - 5)
		dpP0.Y = CbWaistPt.Y - 2
		gsPieceName = "Skirt Side Back"
		Call modText.DrawText(dpP0, 113)
		
		' Side back moves by -6 and the center back piece by -8 along X, so each piece gets a
		' different offset.
		dpP0.X = - 6#
		dpP0.Y = 0#
		Call modMarkings.SeparatePieces(113, dpP0)
		
		dpP0.X = - 8#
		dpP0.Y = 0#
		Call modMarkings.SeparatePieces(112, dpP0)
		
	End Sub
	''' <summary>
	''' Knife-pleated skirt drawn as one rectangle from X = 0 to the pattern width and from the hem
	''' at Y = 0 to the waist at FinLength, with pleat centers and fold lines marked.
	''' </summary>
	Friend Sub WaistLengthKnifePleatedSkirt()
		
		Dim i As Integer
		Dim dPleatDepth As Double
		Dim dPleatWidth As Double
		Dim iNumPleats As Integer
		Dim dPleatPosition As Double
		Dim dPattWidth As Double
		Dim udtPleatPt As modStructures.Point2d
		' This local FinLength hides the module field, so this routine leaves the shared FinLength
		' unchanged.
		Dim FinLength As Double
		
		gActiveCAD.SetLayer((-1), 108)
		gActiveCAD.SetColor((-1), colLFront)
		
		' The waist width used is the average of the front and back straight waist lengths. Unlike
		' the other routines, this one runs toward positive X.
		FSideWaist.X = (gdFStWaistLen + gdBStWaistLen) / 2
		
		FinLength = modStructures.udtSetting.SkirtFinLength
		
		' NumPleats is divided by 4 and one is removed, so the full pleats drawn inside the loop
		' number one less than a quarter of the total. For example, 16 gives 3. Values of 4 or
		' less give 0 or fewer, and the loop then draws no full pleats.
		iNumPleats = CInt((modStructures.udtStyle.NumPleats / 4) - 1)
		dPleatWidth = modStructures.udtSetting.PleatWidth
		dPleatDepth = FSideWaist.X / iNumPleats
		' The width adds one pleat width for each full pleat plus one more for the half pleats at
		' the two edges. For example, waist 7, 3 pleats and PleatWidth 2 give 7 + 4 * 2 = 15.
		dPattWidth = FSideWaist.X + ((iNumPleats + 1) * dPleatWidth)
		
		dpP0.X = 0#
		dpP0.Y = FinLength
		dpP1.X = 0#
		dpP1.Y = 0#
		
		Call modFunctionCalls.AddLineBP(dpP0, dpP1)
		
		dpP0.X = 0#
		dpP0.Y = FinLength
		dpP1.X = dPattWidth
		dpP1.Y = FinLength
		
		Call modFunctionCalls.AddLineBP(dpP0, dpP1)
		
		dpP0.X = dPattWidth
		dpP0.Y = FinLength
		dpP1.X = dPattWidth
		dpP1.Y = 0#
		
		Call modFunctionCalls.AddLineBP(dpP0, dpP1)
		
		dpP0.X = dPattWidth
		dpP0.Y = 0#
		dpP1.X = 0#
		dpP1.Y = 0#
		' The bottom edge is drawn as a hemline from the right edge back to the origin.
		Call modMarkings.DrawHemline(dpP0, dpP1)
		
		' Half-pleat fold lines sit PleatWidth/2 in from each edge, so the two edge halves join
		' into a full pleat when pieces are sewn together.
		dpP0.X = modStructures.udtSetting.PleatWidth / 2
		dpP0.Y = 0#
		dpP1.X = modStructures.udtSetting.PleatWidth / 2
		dpP1.Y = FinLength
		
		Call modMarkings.DrawDartLeg(dpP0, dpP1)
		
		dpP0.X = dPattWidth - (modStructures.udtSetting.PleatWidth / 2)
		dpP0.Y = FinLength
		dpP1.X = dPattWidth - (modStructures.udtSetting.PleatWidth / 2)
		dpP1.Y = 0#
		
		Call modMarkings.DrawDartLeg(dpP0, dpP1)
		
		
		' Pleat centers are evenly spaced at dPattWidth/(iNumPleats + 1). With width 15 and 3
		' pleats they fall at 3.75, 7.5 and 11.25.
		udtPleatPt.X = dPattWidth / (iNumPleats + 1)
		udtPleatPt.Y = FinLength
		
		' Each pass draws one pleat center line and two fold lines PleatWidth/2 either side.
		' dPleatPosition starts at zero and grows by one spacing each time.
		For i = 1 To iNumPleats
			dpP0.X = udtPleatPt.X + dPleatPosition
			dpP0.Y = FinLength
			dpP1.X = udtPleatPt.X + dPleatPosition
			dpP1.Y = 0#
			Call modMarkings.DrawPleatCenter(dpP0, dpP1)
			
			dpP0.X = udtPleatPt.X - (modStructures.udtSetting.PleatWidth / 2) + dPleatPosition
			dpP0.Y = FinLength
			dpP1.X = udtPleatPt.X - (modStructures.udtSetting.PleatWidth / 2) + dPleatPosition
			dpP1.Y = 0#
			Call modMarkings.DrawDartLeg(dpP0, dpP1)
			
			dpP0.X = udtPleatPt.X + (modStructures.udtSetting.PleatWidth / 2) + dPleatPosition
			dpP0.Y = FinLength
			dpP1.X = udtPleatPt.X + (modStructures.udtSetting.PleatWidth / 2) + dPleatPosition
			dpP1.Y = 0#
			Call modMarkings.DrawDartLeg(dpP0, dpP1)
			
			dPleatPosition = dPleatPosition + (dPattWidth / (iNumPleats + 1))
			
		Next i
		' The seam allowance outline is a rectangle grown by SeamAll on the sides and top, with
		' the hem allowance HemWidth below Y = 0.
		If modStructures.udtSetting.SeamAll > 0# Then
			
			dpP0.X = - modStructures.udtSetting.SeamAll
			dpP0.Y = FinLength + modStructures.udtSetting.SeamAll
			dpP1.X = - modStructures.udtSetting.SeamAll
			dpP1.Y = - modStructures.udtSetting.HemWidth
			Call modFunctionCalls.AddLineBP(dpP0, dpP1)
			
			dpP0.X = - modStructures.udtSetting.SeamAll
			dpP0.Y = FinLength + modStructures.udtSetting.SeamAll
			dpP1.X = dPattWidth + modStructures.udtSetting.SeamAll
			dpP1.Y = FinLength + modStructures.udtSetting.SeamAll
			Call modFunctionCalls.AddLineBP(dpP0, dpP1)
			
			dpP0.X = dPattWidth + modStructures.udtSetting.SeamAll
			dpP0.Y = FinLength + modStructures.udtSetting.SeamAll
			dpP1.X = dPattWidth + modStructures.udtSetting.SeamAll
			dpP1.Y = - modStructures.udtSetting.HemWidth
			Call modFunctionCalls.AddLineBP(dpP0, dpP1)
			
			dpP0.X = dPattWidth + modStructures.udtSetting.SeamAll
			dpP0.Y = - modStructures.udtSetting.HemWidth
			dpP1.X = - modStructures.udtSetting.SeamAll
			dpP1.Y = - modStructures.udtSetting.HemWidth
			Call modFunctionCalls.AddLineBP(dpP0, dpP1)
			
		End If
		
		dpP0.X = 10
		dpP0.Y = FinLength - 10
		gsPieceName = "Skirt Front/Back"
		Call modText.DrawStyleText(dpP0, 108)
		
		' The cutting note is placed 0.375 below the piece label, at angle zero.
		dpP0.Y = dpP0.Y - 0.375
		gsPieceName = "Cut 4 or Cut 2 on Fold"
		Call modText.DrawTextToAngle(dpP0, 0#)
		
	End Sub
	''' <summary>
	''' The back routine runs inside this Try, so its exceptions are also reported under this
	''' routine's name.
	''' </summary>
	Friend Sub WaistLengthSkirtFlaredGoredFront()
		
		' Flared two-gore front: one gore seam splits the front into a center front gore on layer
		' 108 and a side front gore on layer 109. The two edges of the seam swing apart by the
		' flare angle.
		Try
			gActiveCAD.SetLayer((-1), 108)
			gActiveCAD.SetColor((-1), colLFront)
			FSideWaist.X = - gdFStWaistLen
			BSideWaist.X = - (gdBodyWidth - gdBStWaistLen)
			
			FinLength = modStructures.udtSetting.SkirtFinLength
			CfWaistPt.X = 0#
			CfWaistPt.Y = FinLength
			CfHem.X = 0#
			CfHem.Y = - modStructures.udtSetting.CfExtension
			
			FSideWaist.Y = CfWaistPt.Y
			FSideHip.X = FSideWaist.X
			FSideHip.Y = CfWaistPt.Y - modStructures.udtSetting.HipDepth
			FSideHem.X = FSideHip.X
			FSideHem.Y = CfHem.Y
			
			Call modSkirtStyles.SkirtFrontSeams(CfWaistPt, CfHem)
			
			' For waist styles above 1, the gore seam lies BustPoint along the actual waist line
			' from center front. Otherwise it lies at X = -BustPoint on the waist level. Both seam
			' points are the same point, shared by the two gores.
			If modStructures.udtStyle.FWaistStyle > 1 Then
				Call modCalculations.Locate(CfWaistPt, FSideWaist, modStructures.udtMeas.BustPoint, WaistRightDart)
				WaistLeftDart.X = WaistRightDart.X
				WaistLeftDart.Y = WaistRightDart.Y
			Else
				WaistRightDart.X = - modStructures.udtMeas.BustPoint
				WaistRightDart.Y = CfWaistPt.Y
				WaistLeftDart.X = - modStructures.udtMeas.BustPoint
				WaistLeftDart.Y = CfWaistPt.Y
			End If
			
			FCenterHem.X = WaistRightDart.X
			FCenterHem.Y = CfHem.Y
			' Half of HemFlare goes to each side of the gore seam, so the seam opens by the full
			' flare at the hem.
			dAngle = modCalculations.INCHtoRAD(WaistRightDart, FCenterHem, modStructures.udtSetting.HemFlare / 2)
			
			Call modFunctionCalls.AddLineBP(CfWaistPt, WaistRightDart)
			Call modMarkings.FilledCircleMarking(WaistRightDart)
			' With FlareDepth 0 the edge pivots at the waist. Otherwise a straight segment drops
			' FlareDepth below the waist and the flare starts from CenterPivot.
			If modStructures.udtSetting.FlareDepth = 0 Then
				CenterPivot.X = WaistRightDart.X
				CenterPivot.Y = WaistRightDart.Y
				LegLength = modCalculations.LINELENGTH(WaistRightDart, FCenterHem)
				' The center gore edge turns by -dAngle; the side gore edge below turns by
				' +dAngle, so the two copies of the seam swing apart.
				Call modCalculations.LinePt(WaistRightDart, FCenterHem, LegLength, - dAngle, FCenterHem)
				Call modFunctionCalls.AddLineBP(WaistRightDart, FCenterHem)
			Else
				CenterPivot.X = WaistRightDart.X
				CenterPivot.Y = WaistRightDart.Y - modStructures.udtSetting.FlareDepth
				Call modFunctionCalls.AddLineBP(WaistRightDart, CenterPivot)
				LegLength = modCalculations.LINELENGTH(CenterPivot, FCenterHem)
				Call modCalculations.LinePt(CenterPivot, FCenterHem, LegLength, - dAngle, FCenterHem)
				Call modFunctionCalls.AddLineBP(CenterPivot, FCenterHem)
			End If
			
			dpP0.X = CfHem.X - 0.25
			dpP0.Y = CfHem.Y
			
			Call modMarkings.DrawHemlineCurve(CfHem, dpP0, FCenterHem)
			' The center gore hem arc starts the running front hem length; the side gore arc and
			' the extension are added below.
			gdFHemline = modCalculations.LENGTHOFARC(CfHem, dpP0, FCenterHem)
			
			gActiveCAD.SetLayer((-1), 109)
			gActiveCAD.SetColor((-1), colLSFront)
			
			Call modFunctionCalls.AddLineBP(WaistLeftDart, FSideWaist)
			Call modMarkings.FilledRectangleMarking(FSideWaist)
			Call modMarkings.FilledCircleMarking(WaistLeftDart)
			
			' Despite its name, SideFrontHip is only the hem-level point straight below the seam,
			' used as the direction to rotate from.
			SideFrontHip.X = WaistLeftDart.X
			SideFrontHip.Y = CfHem.Y
			
			If modStructures.udtSetting.FlareDepth = 0 Then
				FSidePivot.X = WaistLeftDart.X
				FSidePivot.Y = WaistLeftDart.Y
				LegLength = modCalculations.LINELENGTH(WaistLeftDart, SideFrontHip)
				Call modCalculations.LinePt(WaistLeftDart, SideFrontHip, LegLength, dAngle, SideFrontHem)
				Call modFunctionCalls.AddLineBP(WaistLeftDart, SideFrontHem)
				
			Else
				FSidePivot.X = WaistLeftDart.X
				FSidePivot.Y = WaistLeftDart.Y - modStructures.udtSetting.FlareDepth
				Call modFunctionCalls.AddLineBP(WaistLeftDart, FSidePivot)
				LegLength = modCalculations.LINELENGTH(FSidePivot, SideFrontHip)
				Call modCalculations.LinePt(FSidePivot, SideFrontHip, LegLength, dAngle, SideFrontHem)
				Call modFunctionCalls.AddLineBP(FSidePivot, SideFrontHem)
			End If
			
			' The side seam is rotated the same way as the center front edge. With no flare depth
			' it is then trimmed to SkirtFinLength from the side waist; with a flare depth it
			' pivots at the same level as CenterPivot.
			If modStructures.udtSetting.FlareDepth = 0 Then
				FSidePivot.X = FSideWaist.X
				FSidePivot.Y = FSideWaist.Y
				LegLength = modCalculations.LINELENGTH(FSidePivot, FSideHip)
				Call modCalculations.LinePt(FSidePivot, FSideHip, LegLength, - dAngle, FSideHem)
				
				Call modCalculations.Locate(FSideWaist, FSideHem, modStructures.udtSetting.SkirtFinLength, FSideHem)
				Call modFunctionCalls.AddLineBP(FSidePivot, FSideHem)
			Else
				FSidePivot.X = FSideWaist.X
				FSidePivot.Y = CenterPivot.Y
				
				Call modFunctionCalls.AddLineBP(FSideWaist, FSidePivot)
				LegLength = modCalculations.LINELENGTH(FSidePivot, FSideHem)
				Call modCalculations.LinePt(FSidePivot, FSideHem, LegLength, - dAngle, FSideHem)
				Call modFunctionCalls.AddLineBP(FSidePivot, FSideHem)
			End If
			
			' The side gore hem curve runs from the side seam hem through a point below the gore
			' seam to the side gore's seam-side hem.
			dpP0.X = WaistRightDart.X
			dpP0.Y = CfHem.Y
			
			Call modMarkings.DrawHemlineCurve(FSideHem, dpP0, SideFrontHem)
			gdFHemline = gdFHemline + modCalculations.LENGTHOFARC(FSideHem, dpP0, SideFrontHem) + gdFHemlineExt
			
			If modStructures.udtSetting.SeamAll > 0# Then Call modSkirtLengths.DrawFlaredGoredFrontHemline(CfHem, WaistRightDart, WaistLeftDart, FSideHip, FCenterHem, SideFrontHem, FSideHem)
			 
			If modStructures.udtSetting.SeamAll > 0# Then
				Call modMarkings.AddSeams(108, colLFront, True)
				Call modMarkings.AddSeams(109, colLSFront, True)
			End If
			
			dpP0.X = - 3#
			dpP0.Y = FSideHem.Y + 2
			gsPieceName = "Skirt Front"
			Call modText.DrawText(dpP0, 108)
			
			dpP0.X = FSideHip.X + 1
			dpP0.Y = FSideHem.Y + 2
			gsPieceName = "Skirt Side Front"
			Call modText.DrawText(dpP0, 109)
			
			' Side front offset scales with flare. For example, HemFlare 4 gives -10.
			dpP0.X = - 2.5 * modStructures.udtSetting.HemFlare
			dpP0.Y = 0#
			Call modMarkings.SeparatePieces(109, dpP0)
			
			Call WaistLengthSkirtFlaredGoredBack()
			
		Catch ex As Exception
							
			Dim strMethodName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
			' The exception is reported and not rethrown, so the caller continues as if the draft
			' finished.
			Call modErrorCodes.GeneralError(strMethodName, ex)

		End Try
		
	End Sub
	''' <summary>
	''' Uses FinLength and BSideWaist.X as set by WaistLengthSkirtFlaredGoredFront, which calls this
	''' routine last.
	''' </summary>
	Friend Sub WaistLengthSkirtFlaredGoredBack()
		
		gActiveCAD.SetLayer((-1), 112)
		gActiveCAD.SetColor((-1), colLBack)
		
		' Center back and hem levels are set here, with FinLength taken from the front routine.
		CbWaistPt.X = - gdBodyWidth
		CbWaistPt.Y = FinLength
		CbHem.X = - gdBodyWidth
		CbHem.Y = - modStructures.udtSetting.CbExtension
		
		BSideWaist.Y = CbWaistPt.Y
		BSideHip.X = BSideWaist.X
		BSideHip.Y = CbWaistPt.Y - modStructures.udtSetting.HipDepth
		If modStructures.udtStyle.HemlineSweep = 3 Then
			BSideHem.X = BSideHip.X - 1
		Else
			BSideHem.X = BSideHip.X
		End If
		BSideHem.Y = CbHem.Y
		
		Call modSkirtStyles.SkirtBackSeams(CbWaistPt, CbHem)
		
		' For waist styles above 1, the gore seam lies BTorsoDartPosition along the waist from
		' center back; otherwise it lies at that distance on the waist level. Both names share the
		' one point.
		If modStructures.udtStyle.BWaistStyle > 1 Then
			Call modCalculations.Locate(CbWaistPt, BSideWaist, modStructures.udtSetting.BTorsoDartPosition, WaistRightDart)
			WaistLeftDart.X = WaistRightDart.X
			WaistLeftDart.Y = WaistRightDart.Y
		Else
			WaistLeftDart.X = - (gdBodyWidth - modStructures.udtSetting.BTorsoDartPosition)
			WaistLeftDart.Y = CbWaistPt.Y
			WaistRightDart.X = - (gdBodyWidth - modStructures.udtSetting.BTorsoDartPosition)
			WaistRightDart.Y = CbWaistPt.Y
		End If
		
		
		BCenterHem.X = WaistLeftDart.X
		BCenterHem.Y = CbHem.Y
		' Same half-flare as the front. Here the center back gore edge turns by +dAngle and the
		' side back edge by -dAngle, mirroring the front because the back runs the other way.
		dAngle = modCalculations.INCHtoRAD(WaistLeftDart, BCenterHem, modStructures.udtSetting.HemFlare / 2)
		Call modFunctionCalls.AddLineBP(CbWaistPt, WaistLeftDart)
		Call modMarkings.FilledCircleMarking(WaistLeftDart)
		
		If modStructures.udtSetting.FlareDepth = 0 Then
			CenterPivot.X = WaistLeftDart.X
			CenterPivot.Y = WaistLeftDart.Y
			LegLength = modCalculations.LINELENGTH(WaistLeftDart, BCenterHem)
			
			' The center back gore edge keeps its original length after rotation about the waist
			' point or CenterPivot.
			Call modCalculations.LinePt(WaistLeftDart, BCenterHem, LegLength, dAngle, BCenterHem)
			Call modFunctionCalls.AddLineBP(BCenterHem, WaistLeftDart)
		Else
			
			CenterPivot.X = WaistLeftDart.X
			CenterPivot.Y = WaistLeftDart.Y - modStructures.udtSetting.FlareDepth
			LegLength = modCalculations.LINELENGTH(CenterPivot, BCenterHem)
			
			Call modCalculations.LinePt(CenterPivot, BCenterHem, LegLength, dAngle, BCenterHem)
			Call modFunctionCalls.AddLineBP(WaistLeftDart, CenterPivot)
			Call modFunctionCalls.AddLineBP(BCenterHem, CenterPivot)
		End If
		
		dpP1.X = CbHem.X + 0.25
		dpP1.Y = CbHem.Y
		
		Call modMarkings.DrawHemlineCurve(CbHem, dpP1, BCenterHem)
		' gdHemLength holds the center back gore's hem arc until it is added into gdBHemline
		' below.
		gdHemLength = modCalculations.LENGTHOFARC(CbHem, dpP1, BCenterHem)
		
		gActiveCAD.SetLayer((-1), 113)
		gActiveCAD.SetColor((-1), colLSBack)
		
		
		SideBackHem.X = WaistRightDart.X
		SideBackHem.Y = CbHem.Y
		
		Call modFunctionCalls.AddLineBP(WaistRightDart, BSideWaist)
		Call modMarkings.FilledRectangleMarking(BSideWaist)
		Call modMarkings.FilledCircleMarking(WaistRightDart)
		
		If modStructures.udtSetting.FlareDepth = 0 Then
			BSidePivot.X = WaistRightDart.X
			BSidePivot.Y = WaistRightDart.Y
			LegLength = modCalculations.LINELENGTH(WaistRightDart, SideBackHem)
			Call modCalculations.LinePt(WaistRightDart, SideBackHem, LegLength, - dAngle, SideBackHem)
			Call modFunctionCalls.AddLineBP(WaistRightDart, SideBackHem)
		Else
			BSidePivot.X = WaistRightDart.X
			BSidePivot.Y = WaistRightDart.Y - modStructures.udtSetting.FlareDepth
			Call modFunctionCalls.AddLineBP(WaistRightDart, BSidePivot)
			LegLength = modCalculations.LINELENGTH(BSidePivot, SideBackHem)
			Call modCalculations.LinePt(BSidePivot, SideBackHem, LegLength, - dAngle, SideBackHem)
			Call modFunctionCalls.AddLineBP(BSidePivot, SideBackHem)
		End If
		
		' The back side seam follows the same rule as the front: it is trimmed to SkirtFinLength
		' when there is no flare depth, and pivots at CenterPivot's level otherwise.
		If modStructures.udtSetting.FlareDepth = 0 Then
			BSidePivot.X = BSideWaist.X
			BSidePivot.Y = BSideWaist.Y
			LegLength = modCalculations.LINELENGTH(BSidePivot, BSideHip)
			Call modCalculations.LinePt(BSidePivot, BSideHip, LegLength, dAngle, BSideHem)
			Call modCalculations.Locate(BSideWaist, BSideHem, modStructures.udtSetting.SkirtFinLength, BSideHem)
			Call modFunctionCalls.AddLineBP(BSidePivot, BSideHem)
		Else
			BSidePivot.X = BSideWaist.X
			BSidePivot.Y = CenterPivot.Y
			Call modFunctionCalls.AddLineBP(BSideWaist, BSidePivot)
			LegLength = modCalculations.LINELENGTH(BSidePivot, BSideHem)
			Call modCalculations.LinePt(BSidePivot, BSideHem, LegLength, dAngle, BSideHem)
			Call modFunctionCalls.AddLineBP(BSidePivot, BSideHem)
		End If
		
		' The middle point of the side back hem curve is 3 units toward the side and 0.25 below
		' the seam-side hem.
		dpP1.X = SideBackHem.X + 3
		dpP1.Y = SideBackHem.Y - 0.25
		
		Call modMarkings.DrawHemlineCurve(BSideHem, dpP1, SideBackHem)
		' The back hem total is the side gore arc plus the center back arc plus gdBHemlineExt.
		gdBHemline = modCalculations.LENGTHOFARC(BSideHem, dpP1, SideBackHem) + gdHemLength + gdBHemlineExt
		
		If modStructures.udtSetting.SeamAll > 0# Then Call modSkirtLengths.DrawFlaredGoredBackHemline(CbHem, WaistLeftDart, WaistRightDart, BSideHip, BCenterHem, SideBackHem, BSideHem)
		
		If modStructures.udtSetting.SeamAll > 0# Then
			Call modMarkings.AddSeams(112, colLBack, True)
			Call modMarkings.AddSeams(113, colLSBack, True)
		End If
		
		dpP0.X = - ((gdBodyWidth) - modStructures.udtSetting.BTorsoDartPosition)
		dpP0.Y = BSideHem.Y + 2
		gsPieceName = "Skirt Side Back"
		Call modText.DrawText(dpP0, 113)
		
		
		dpP0.X = - ((gdBodyWidth) - 1)
		dpP0.Y = BSideHem.Y + 2
		gsPieceName = "Skirt Back"
		Call modText.DrawText(dpP0, 112)
		
		' The offsets are -6 and -9 times HemFlare, so the center back piece moves farther than
		' the side back piece.
		dpP0.X = - 6 * (modStructures.udtSetting.HemFlare)
		dpP0.Y = 0#
		Call modMarkings.SeparatePieces(113, dpP0)
		
		dpP0.X = - 9 * (modStructures.udtSetting.HemFlare)
		dpP0.Y = 0#
		Call modMarkings.SeparatePieces(112, dpP0)
		
	End Sub
	''' <summary>
	''' The back routine runs inside this Try, so an exception there is reported under this routine's name.
	''' </summary>
	Friend Sub WaistLengthSkirtFlaredTenGoredFront()
		
		' Flared ten-gore front: two gore seams split the front into center front (108), center
		' front panel (109) and side front (110). Each seam's two edges swing apart by half the
		' flare.
		Try
			gActiveCAD.SetLayer((-1), 108)
			gActiveCAD.SetColor((-1), colLFront)
			FSideWaist.X = - gdFStWaistLen
			' BSideWaist.X is set here for the back routine called at the end.
			BSideWaist.X = - (gdBodyWidth - gdBStWaistLen)
			
			FinLength = modStructures.udtSetting.SkirtFinLength
			CfWaistPt.X = 0#
			CfWaistPt.Y = FinLength
			CfHem.X = 0#
			CfHem.Y = - modStructures.udtSetting.CfExtension
			
			FSideWaist.Y = CfWaistPt.Y
			FSideHip.X = FSideWaist.X
			FSideHip.Y = CfWaistPt.Y - modStructures.udtSetting.HipDepth
			If modStructures.udtStyle.HemlineSweep = 3 Then
				FSideHem.X = FSideHip.X + 1
			Else
				FSideHem.X = FSideHip.X
			End If
			FSideHem.Y = CfHem.Y
			
			' The second seam lies halfway between the first seam and the side. For example, with
			' waist length 8 and BustPoint 3.5, (8 - 3.5) / 2 = 2.25 from the side gives X =
			' -5.75. Both branches give the same point when the waist is level.
			If modStructures.udtStyle.FWaistStyle > 1 Then
				Call modCalculations.Locate(CfWaistPt, FSideWaist, modStructures.udtMeas.BustPoint, WaistRightDart)
				LegLength = modCalculations.LINELENGTH(FSideWaist, CfWaistPt)
				LegLength = (LegLength - modStructures.udtMeas.BustPoint) / 2
				Call modCalculations.Locate(FSideWaist, CfWaistPt, LegLength, WaistLeftDart)
			Else
				WaistRightDart.X = - modStructures.udtMeas.BustPoint
				WaistRightDart.Y = CfWaistPt.Y
				LegLength = modCalculations.LINELENGTH(FSideWaist, CfWaistPt)
				LegLength = LegLength - (modStructures.udtMeas.BustPoint)
				WaistLeftDart.X = FSideWaist.X + (LegLength / 2)
				WaistLeftDart.Y = CfWaistPt.Y
			End If
			FCenterHem.X = WaistRightDart.X
			FCenterHem.Y = CfHem.Y
			FPanelHem.X = WaistLeftDart.X
			FPanelHem.Y = CfHem.Y
			
			Call modSkirtStyles.SkirtFrontSeams(CfWaistPt, CfHem)
			
			' One angle is shared by all edges; the sign chooses the swing direction. The side of
			' a seam nearer center front uses -dAngle.
			dAngle = modCalculations.INCHtoRAD(WaistRightDart, FCenterHem, modStructures.udtSetting.HemFlare / 2)
			Call modFunctionCalls.AddLineBP(CfWaistPt, WaistRightDart)
			If modStructures.udtSetting.FlareDepth = 0 Then
				CenterPivot.X = WaistRightDart.X
				CenterPivot.Y = WaistRightDart.Y
				LegLength = modCalculations.LINELENGTH(WaistRightDart, FCenterHem)
				Call modCalculations.LinePt(WaistRightDart, FCenterHem, LegLength, - dAngle, FCenterHem)
				Call modFunctionCalls.AddLineBP(WaistRightDart, FCenterHem)
			Else
				CenterPivot.X = WaistRightDart.X
				CenterPivot.Y = WaistRightDart.Y - modStructures.udtSetting.FlareDepth
				Call modFunctionCalls.AddLineBP(WaistRightDart, CenterPivot)
				LegLength = modCalculations.LINELENGTH(CenterPivot, FCenterHem)
				Call modCalculations.LinePt(CenterPivot, FCenterHem, LegLength, - dAngle, FCenterHem)
				Call modFunctionCalls.AddLineBP(CenterPivot, FCenterHem)
			End If
			
			dpP0.X = CfHem.X - 0.25
			dpP0.Y = CfHem.Y
			
			Call modMarkings.DrawHemlineCurve(CfHem, dpP0, FCenterHem)
			' The running front hem length starts with the center front arc; the panel and side
			' arcs follow, and the extension is added last.
			gdFHemline = modCalculations.LENGTHOFARC(CfHem, dpP0, FCenterHem)
			
			gActiveCAD.SetLayer((-1), 109)
			gActiveCAD.SetColor((-1), colLSFront)
			
			' Waist line of the middle panel, between the two gore seams.
			Call modFunctionCalls.AddLineBP(WaistLeftDart, WaistRightDart)
			' The hem-level point under the first seam is the rotation direction for the panel's
			' center-front edge, which turns by +dAngle.
			SideFrontHip.X = WaistRightDart.X
			SideFrontHip.Y = CfHem.Y
			If modStructures.udtSetting.FlareDepth = 0 Then
				FSidePivot.X = WaistRightDart.X
				FSidePivot.Y = WaistRightDart.Y
				LegLength = modCalculations.LINELENGTH(WaistRightDart, SideFrontHip)
				Call modCalculations.LinePt(WaistRightDart, SideFrontHip, LegLength, dAngle, SideFrontHem)
				Call modFunctionCalls.AddLineBP(WaistRightDart, SideFrontHem)
			Else
				FSidePivot.X = WaistRightDart.X
				FSidePivot.Y = WaistRightDart.Y - modStructures.udtSetting.FlareDepth
				Call modFunctionCalls.AddLineBP(WaistRightDart, FSidePivot)
				LegLength = modCalculations.LINELENGTH(FSidePivot, SideFrontHip)
				Call modCalculations.LinePt(FSidePivot, SideFrontHip, LegLength, dAngle, SideFrontHem)
				Call modFunctionCalls.AddLineBP(FSidePivot, SideFrontHem)
			End If
			' The panel's side edge at the second seam turns by -dAngle.
			If modStructures.udtSetting.FlareDepth = 0 Then
				FSidePivot.X = WaistLeftDart.X
				FSidePivot.Y = WaistLeftDart.Y
				LegLength = modCalculations.LINELENGTH(FSidePivot, FPanelHem)
				Call modCalculations.LinePt(FSidePivot, FPanelHem, LegLength, - dAngle, FPanelHem)
				Call modFunctionCalls.AddLineBP(FSidePivot, FPanelHem)
			Else
				' With a flare depth, this gore edge drops from the second gore seam to the shared pivot
				' level before flaring.
				FSidePivot.X = WaistLeftDart.X
				FSidePivot.Y = CenterPivot.Y
				Call modFunctionCalls.AddLineBP(WaistLeftDart, FSidePivot)
				LegLength = modCalculations.LINELENGTH(FSidePivot, FPanelHem)
				Call modCalculations.LinePt(FSidePivot, FPanelHem, LegLength, - dAngle, FPanelHem)
				Call modFunctionCalls.AddLineBP(FSidePivot, FPanelHem)
			End If
			
			dpP0.X = WaistRightDart.X
			dpP0.Y = CfHem.Y
			
			Call modMarkings.DrawHemlineCurve(FPanelHem, dpP0, SideFrontHem)
			' Adds the center panel's hem arc, drawn through a point below the first seam.
			gdFHemline = gdFHemline + modCalculations.LENGTHOFARC(FPanelHem, dpP0, SideFrontHem)
			
			gActiveCAD.SetLayer((-1), 110)
			gActiveCAD.SetColor((-1), colLSSFront)
			Call modFunctionCalls.AddLineBP(WaistLeftDart, FSideWaist)
			' SideFrontHip is reused as the hem-level point under the second seam, for the side
			' gore's seam edge.
			SideFrontHip.X = WaistLeftDart.X
			SideFrontHip.Y = CfHem.Y
			If modStructures.udtSetting.FlareDepth = 0 Then
				FSidePivot.X = WaistLeftDart.X
				FSidePivot.Y = WaistLeftDart.Y
				LegLength = modCalculations.LINELENGTH(WaistLeftDart, SideFrontHip)
				Call modCalculations.LinePt(WaistLeftDart, SideFrontHip, LegLength, dAngle, SidePanelHem)
				Call modFunctionCalls.AddLineBP(WaistLeftDart, SidePanelHem)
			Else
				FSidePivot.X = WaistLeftDart.X
				FSidePivot.Y = WaistLeftDart.Y - modStructures.udtSetting.FlareDepth
				Call modFunctionCalls.AddLineBP(WaistLeftDart, FSidePivot)
				LegLength = modCalculations.LINELENGTH(FSidePivot, SideFrontHip)
				Call modCalculations.LinePt(FSidePivot, SideFrontHip, LegLength, dAngle, SidePanelHem)
				Call modFunctionCalls.AddLineBP(FSidePivot, SidePanelHem)
			End If
			
			' The side seam pivots at the side waist, or at CenterPivot's level when there is a
			' flare depth, and turns by -dAngle like the other center-front-facing edges.
			If modStructures.udtSetting.FlareDepth = 0 Then
				FSidePivot.X = FSideWaist.X
				FSidePivot.Y = FSideWaist.Y
				LegLength = modCalculations.LINELENGTH(FSidePivot, FSideHem)
				Call modCalculations.LinePt(FSidePivot, FSideHem, LegLength, - dAngle, FSideHem)
				Call modFunctionCalls.AddLineBP(FSidePivot, FSideHem)
			Else
				FSidePivot.X = FSideWaist.X
				FSidePivot.Y = CenterPivot.Y
				Call modFunctionCalls.AddLineBP(FSideWaist, FSidePivot)
				LegLength = modCalculations.LINELENGTH(FSidePivot, FSideHem)
				Call modCalculations.LinePt(FSidePivot, FSideHem, LegLength, - dAngle, FSideHem)
				Call modFunctionCalls.AddLineBP(FSidePivot, FSideHem)
			End If
			
			dpP0.X = WaistLeftDart.X
			dpP0.Y = CfHem.Y
			Call modMarkings.DrawHemlineCurve(FSideHem, dpP0, SidePanelHem)
			' The side gore arc and gdFHemlineExt complete the front hem length.
			gdFHemline = gdFHemline + modCalculations.LENGTHOFARC(FSideHem, dpP0, SidePanelHem) + gdFHemlineExt
			
			If modStructures.udtSetting.SeamAll > 0# Then Call modSkirtLengths.DrawFlaredPrincessPanelFrontHemline(CfHem, WaistRightDart, WaistRightDart, FSideWaist, WaistLeftDart, FCenterHem, SideFrontHem, FSideHem, FPanelHem, SidePanelHem)
	 
			If modStructures.udtSetting.SeamAll > 0# Then
				Call modMarkings.AddSeams(108, colLFront, True)
				Call modMarkings.AddSeams(109, colLSFront, True)
				Call modMarkings.AddSeams(110, colLSSFront, True)
			End If
			
			dpP0.X = - 3#
			dpP0.Y = CfWaistPt.Y - 2
			gsPieceName = "Skirt Front"
			Call modText.DrawText(dpP0, 108)
			
			dpP0.X = WaistLeftDart.X + 0.5
			dpP0.Y = CfWaistPt.Y - 2
			gsPieceName = "Skirt Center Front"
			Call modText.DrawText(dpP0, 109)
			
			dpP0.X = FSideHip.X + 0.5
			dpP0.Y = CfWaistPt.Y - 2
			gsPieceName = "Skirt Side Front"
			Call modText.DrawText(dpP0, 110)
			
			' The panels get increasing offsets, -2.5 and -4.5 times HemFlare, so the pieces are
			' spread apart.
			dpP0.X = - (2.5 * modStructures.udtSetting.HemFlare)
			dpP0.Y = 0#
			Call modMarkings.SeparatePieces(109, dpP0)
			
			dpP0.X = - (4.5 * modStructures.udtSetting.HemFlare)
			dpP0.Y = 0#
			Call modMarkings.SeparatePieces(110, dpP0)
			
			Call WaistLengthSkirtFlaredTenGoredBack()
			
		Catch ex As Exception
			
			Dim strMethodName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
			Call modErrorCodes.GeneralError(strMethodName, ex)

		End Try
	End Sub
	''' <summary>
	''' Flared ten-gore back: center back (112), center back panel (113) and side back (114), using
	''' FinLength and BSideWaist.X from the front routine.
	''' </summary>
	Friend Sub WaistLengthSkirtFlaredTenGoredBack()
		
		CbWaistPt.X = - gdBodyWidth
		CbWaistPt.Y = FinLength
		CbHem.X = - gdBodyWidth
		CbHem.Y = - modStructures.udtSetting.CbExtension
		
		BSideWaist.Y = CbWaistPt.Y
		BSideHip.X = BSideWaist.X
		BSideHip.Y = CbWaistPt.Y - modStructures.udtSetting.HipDepth
		' These first gore and hem positions are replaced by the waist-style branch and the
		' reassignments after it.
		BCenterHem.X = - (gdBodyWidth - modStructures.udtSetting.BTorsoDartPosition)
		BCenterHem.Y = CbHem.Y
		BSideHem.X = BSideWaist.X
		BSideHem.Y = CbHem.Y
		WaistLeftDart.X = - (gdBodyWidth - modStructures.udtSetting.BTorsoDartPosition)
		WaistLeftDart.Y = CbWaistPt.Y
		If modStructures.udtStyle.HemlineSweep = 3 Then
			BSideHem.X = BSideHip.X - 1
		Else
			BSideHem.X = BSideHip.X
		End If
		BSideHem.Y = CbHem.Y
		
		' WaistLeftDart is the seam BTorsoDartPosition from center back. WaistRightDart is halfway
		' from the side to that seam. For example, side at -12, center back at -20 and position 3
		' give (8 - 3) / 2 = 2.5, so X = -14.5.
		If modStructures.udtStyle.BWaistStyle > 1 Then
			Call modCalculations.Locate(CbWaistPt, BSideWaist, modStructures.udtSetting.BTorsoDartPosition, WaistLeftDart)
			LegLength = modCalculations.LINELENGTH(BSideWaist, CbWaistPt)
			LegLength = (LegLength - modStructures.udtSetting.BTorsoDartPosition) / 2
			Call modCalculations.Locate(BSideWaist, CbWaistPt, LegLength, WaistRightDart)
		Else
			WaistLeftDart.X = - (gdBodyWidth - modStructures.udtSetting.BTorsoDartPosition)
			WaistLeftDart.Y = CbWaistPt.Y
			LegLength = modCalculations.LINELENGTH(BSideWaist, CbWaistPt)
			LegLength = LegLength - (modStructures.udtSetting.BTorsoDartPosition)
			WaistRightDart.X = BSideWaist.X - (LegLength / 2)
			' CfWaistPt.Y equals FinLength, the same level as CbWaistPt.Y.
			WaistRightDart.Y = CfWaistPt.Y
		End If
		
		BCenterHem.X = WaistLeftDart.X
		BCenterHem.Y = BSideHem.Y
		BPanelHem.X = WaistRightDart.X
		BPanelHem.Y = CbHem.Y
		
		gActiveCAD.SetLayer((-1), 112)
		gActiveCAD.SetColor((-1), colLBack)
		
		Call modSkirtStyles.SkirtBackSeams(CbWaistPt, CbHem)
		
		' Half-flare angle again. On the back, the edge nearer center back turns by +dAngle and
		' the other edge of the same seam by -dAngle.
		dAngle = modCalculations.INCHtoRAD(WaistLeftDart, BCenterHem, modStructures.udtSetting.HemFlare / 2)
		Call modFunctionCalls.AddLineBP(CbWaistPt, WaistLeftDart)
		If modStructures.udtSetting.FlareDepth = 0 Then
			CenterPivot.X = WaistLeftDart.X
			CenterPivot.Y = WaistLeftDart.Y
			LegLength = modCalculations.LINELENGTH(WaistLeftDart, BCenterHem)
			Call modCalculations.LinePt(WaistLeftDart, BCenterHem, LegLength, dAngle, BCenterHem)
			Call modFunctionCalls.AddLineBP(BCenterHem, WaistLeftDart)
		Else
			CenterPivot.X = WaistLeftDart.X
			CenterPivot.Y = WaistLeftDart.Y - modStructures.udtSetting.FlareDepth
			LegLength = modCalculations.LINELENGTH(CenterPivot, BCenterHem)
			Call modCalculations.LinePt(CenterPivot, BCenterHem, LegLength, dAngle, BCenterHem)
			Call modFunctionCalls.AddLineBP(WaistLeftDart, CenterPivot)
			Call modFunctionCalls.AddLineBP(BCenterHem, CenterPivot)
		End If
		dpP1.X = CbHem.X + 0.25
		dpP1.Y = CbHem.Y
		
		Call modMarkings.DrawHemlineCurve(CbHem, dpP1, BCenterHem)
		' gdHemLength keeps the center back arc until the panel arc is added into gdBHemline.
		gdHemLength = modCalculations.LENGTHOFARC(CbHem, dpP1, BCenterHem)
		
		gActiveCAD.SetLayer((-1), 113)
		gActiveCAD.SetColor((-1), colLSBack)
		
		SideBackHem.X = WaistLeftDart.X
		SideBackHem.Y = CbHem.Y
		' Waist line of the center back panel, between the two back gore seams.
		Call modFunctionCalls.AddLineBP(WaistRightDart, WaistLeftDart)
		If modStructures.udtSetting.FlareDepth = 0 Then
			BSidePivot.X = WaistLeftDart.X
			BSidePivot.Y = WaistLeftDart.Y
			LegLength = modCalculations.LINELENGTH(WaistLeftDart, SideBackHem)
			Call modCalculations.LinePt(WaistLeftDart, SideBackHem, LegLength, - dAngle, SideBackHem)
			Call modFunctionCalls.AddLineBP(WaistLeftDart, SideBackHem)
		Else
			BSidePivot.X = WaistLeftDart.X
			BSidePivot.Y = WaistLeftDart.Y - modStructures.udtSetting.FlareDepth
			Call modFunctionCalls.AddLineBP(WaistLeftDart, BSidePivot)
			LegLength = modCalculations.LINELENGTH(BSidePivot, SideBackHem)
			Call modCalculations.LinePt(BSidePivot, SideBackHem, LegLength, - dAngle, SideBackHem)
			Call modFunctionCalls.AddLineBP(BSidePivot, SideBackHem)
		End If
		
		If modStructures.udtSetting.FlareDepth = 0 Then
			BSidePivot.X = WaistRightDart.X
			BSidePivot.Y = WaistRightDart.Y
			LegLength = modCalculations.LINELENGTH(BSidePivot, BPanelHem)
			Call modCalculations.LinePt(BSidePivot, BPanelHem, LegLength, dAngle, BPanelHem)
			Call modFunctionCalls.AddLineBP(BSidePivot, BPanelHem)
		Else
			BSidePivot.X = WaistRightDart.X
			BSidePivot.Y = CenterPivot.Y
			Call modFunctionCalls.AddLineBP(WaistRightDart, BSidePivot)
			LegLength = modCalculations.LINELENGTH(BSidePivot, BPanelHem)
			Call modCalculations.LinePt(BSidePivot, BPanelHem, LegLength, dAngle, BPanelHem)
			Call modFunctionCalls.AddLineBP(BSidePivot, BPanelHem)
		End If
		
		' Middle point of the panel hem curve, 1 unit toward center back and 0.25 below the panel
		' hem at the second seam.
		dpP1.X = BPanelHem.X - 1
		dpP1.Y = BPanelHem.Y - 0.25
		
		Call modMarkings.DrawHemlineCurve(BPanelHem, dpP1, SideBackHem)
		' gdBHemline is reset here to panel arc plus center back arc plus extension; the side back
		' arc is added next.
		gdBHemline = modCalculations.LENGTHOFARC(BPanelHem, dpP1, SideBackHem) + gdHemLength + gdBHemlineExt
		
		gActiveCAD.SetLayer((-1), 114)
		gActiveCAD.SetColor((-1), colLSSBack)
		
		SidePanelHem.X = WaistRightDart.X
		SidePanelHem.Y = CbHem.Y
		Call modFunctionCalls.AddLineBP(WaistRightDart, BSideWaist)
		
		If modStructures.udtSetting.FlareDepth = 0 Then
			BSidePivot.X = WaistRightDart.X
			BSidePivot.Y = WaistRightDart.Y
			LegLength = modCalculations.LINELENGTH(WaistRightDart, SidePanelHem)
			Call modCalculations.LinePt(WaistRightDart, SidePanelHem, LegLength, - dAngle, SidePanelHem)
			Call modFunctionCalls.AddLineBP(WaistRightDart, SidePanelHem)
		Else
			BSidePivot.X = WaistRightDart.X
			BSidePivot.Y = WaistRightDart.Y - modStructures.udtSetting.FlareDepth
			Call modFunctionCalls.AddLineBP(WaistRightDart, BSidePivot)
			LegLength = modCalculations.LINELENGTH(BSidePivot, SidePanelHem)
			Call modCalculations.LinePt(BSidePivot, SidePanelHem, LegLength, - dAngle, SidePanelHem)
			Call modFunctionCalls.AddLineBP(BSidePivot, SidePanelHem)
		End If
		
		' The back side seam pivots at the side waist, or at CenterPivot's level with a flare
		' depth, and turns by +dAngle.
		If modStructures.udtSetting.FlareDepth = 0 Then
			BSidePivot.X = BSideWaist.X
			BSidePivot.Y = BSideWaist.Y
			LegLength = modCalculations.LINELENGTH(BSidePivot, BSideHem)
			Call modCalculations.LinePt(BSidePivot, BSideHem, LegLength, dAngle, BSideHem)
			Call modFunctionCalls.AddLineBP(BSidePivot, BSideHem)
		Else
			BSidePivot.X = BSideWaist.X
			BSidePivot.Y = CenterPivot.Y
			Call modFunctionCalls.AddLineBP(BSideWaist, BSidePivot)
			LegLength = modCalculations.LINELENGTH(BSidePivot, BSideHem)
			Call modCalculations.LinePt(BSidePivot, BSideHem, LegLength, dAngle, BSideHem)
			Call modFunctionCalls.AddLineBP(BSidePivot, BSideHem)
		End If
		
		dpP1.X = BSideHem.X - 3
		dpP1.Y = BSideHem.Y - 0.25
		
		Call modMarkings.DrawHemlineCurve(BSideHem, dpP1, SidePanelHem)
		gdBHemline = gdBHemline + modCalculations.LENGTHOFARC(BSideHem, dpP1, SidePanelHem)
		
		If modStructures.udtSetting.SeamAll > 0# Then Call modSkirtLengths.DrawFlaredPrincessPanelBackHemline(CbHem, WaistLeftDart, WaistLeftDart, BSideWaist, WaistRightDart, BCenterHem, SideBackHem, BSideHem, BPanelHem, SidePanelHem)
		
		If modStructures.udtSetting.SeamAll > 0# Then
			Call modMarkings.AddSeams(112, colLBack, True)
			Call modMarkings.AddSeams(113, colLSBack, True)
			Call modMarkings.AddSeams(114, colLSSBack, True)
		End If
		
		
		dpP0.X = WaistLeftDart.X + 0.5
		dpP0.Y = CbWaistPt.Y - 2
		gsPieceName = "Skirt Center Back"
		Call modText.DrawText(dpP0, 113)
		
		dpP0.X = WaistRightDart.X + 0.5
		dpP0.Y = CbWaistPt.Y - 2
		gsPieceName = "Skirt Side Back"
		Call modText.DrawText(dpP0, 114)
		
		dpP0.X = - ((gdBodyWidth) - 0.5)
		dpP0.Y = CbWaistPt.Y - 2
		gsPieceName = "Skirt Back"
		Call modText.DrawText(dpP0, 112)
		
		' Offsets of -6, -8 and -10 times HemFlare place the side, panel and center back pieces at
		' different distances.
		dpP0.X = - 6 * (modStructures.udtSetting.HemFlare)
		dpP0.Y = 0#
		Call modMarkings.SeparatePieces(114, dpP0)
		
		dpP0.X = - 8 * (modStructures.udtSetting.HemFlare)
		dpP0.Y = 0#
		Call modMarkings.SeparatePieces(113, dpP0)
		
		dpP0.X = - 10 * (modStructures.udtSetting.HemFlare)
		dpP0.Y = 0#
		Call modMarkings.SeparatePieces(112, dpP0)
		
	End Sub
	''' <summary>
	''' FinLength is set here for WaistLengthSkirtTenGoredBack, which is called last.
	''' </summary>
	Friend Sub WaistLengthSkirtTenGoredFront()
		
		FSideWaist.X = - gdFStWaistLen
		BSideWaist.X = - (gdBodyWidth - gdBStWaistLen)
		FinLength = modStructures.udtSetting.SkirtFinLength
		CfWaistPt.X = 0#
		CfWaistPt.Y = FinLength
		CfHem.X = 0#
		CfHem.Y = - modStructures.udtSetting.CfExtension
		
		FSideWaist.Y = CfWaistPt.Y
		FSideHip.X = FSideWaist.X
		FSideHip.Y = CfWaistPt.Y - modStructures.udtSetting.HipDepth
		If modStructures.udtStyle.HemlineSweep = 3 Then
			FSideHem.X = FSideHip.X + 1
		Else
			FSideHem.X = FSideHip.X
		End If
		FSideHem.Y = CfHem.Y
		
		' The seam positions follow the same rule as the flared ten-gore front: one at BustPoint
		' from center front, the other halfway between it and the side.
		If modStructures.udtStyle.FWaistStyle > 1 Then
			Call modCalculations.Locate(CfWaistPt, FSideWaist, modStructures.udtMeas.BustPoint, WaistRightDart)
			LegLength = modCalculations.LINELENGTH(FSideWaist, CfWaistPt)
			LegLength = (LegLength - modStructures.udtMeas.BustPoint) / 2
			Call modCalculations.Locate(FSideWaist, CfWaistPt, LegLength, WaistLeftDart)

		Else
			WaistRightDart.X = - modStructures.udtMeas.BustPoint
			WaistRightDart.Y = CfWaistPt.Y
			LegLength = modCalculations.LINELENGTH(FSideWaist, CfWaistPt)
			LegLength = LegLength - (modStructures.udtMeas.BustPoint)
			WaistLeftDart.X = FSideWaist.X + (LegLength / 2)
			WaistLeftDart.Y = CfWaistPt.Y
		End If
		FCenterHem.X = WaistRightDart.X
		FCenterHem.Y = CfHem.Y
		FPanelHem.X = WaistLeftDart.X
		FPanelHem.Y = CfHem.Y
		
		gActiveCAD.SetLayer((-1), 108)
		gActiveCAD.SetColor((-1), colLFront)
		
		Call modSkirtStyles.SkirtFrontSeams(CfWaistPt, CfHem)
		' The center front waist line starts at X = 0 on the waist level, the same point as
		' CfWaistPt.
		dpP0.X = 0#
		dpP0.Y = CfWaistPt.Y
		Call modFunctionCalls.AddLineBP(dpP0, WaistRightDart)
		
		dpP0.X = WaistRightDart.X + 0.5
		dpP0.Y = CfWaistPt.Y - 2
		gsPieceName = "Skirt Front"
		Call modText.DrawText(dpP0, 108)
		
		gActiveCAD.SetLayer((-1), 109)
		gActiveCAD.SetColor((-1), colLSFront)
		
		Call modFunctionCalls.AddLineBP(WaistRightDart, WaistLeftDart)
		
		dpP0.X = WaistLeftDart.X + 0.5
		dpP0.Y = CfWaistPt.Y - 2
		gsPieceName = "Skirt Center Front"
		Call modText.DrawText(dpP0, 109)
		
		gActiveCAD.SetLayer((-1), 110)
		gActiveCAD.SetColor((-1), colLSSFront)
		
		Call modFunctionCalls.AddLineBP(WaistLeftDart, FSideWaist)
		If modStructures.udtStyle.SsBoxPleat Then
			Call DrawSkirtFrontSsBoxPleat(FSideWaist, FSideHem)
		Else
			Call modFunctionCalls.AddLineBP(FSideWaist, FSideHem)
		End If
		
		dpP0.X = FSideWaist.X + 0.5
		dpP0.Y = CfWaistPt.Y - 2
		gsPieceName = "Skirt Side Front"
		Call modText.DrawText(dpP0, 110)
		
		' All hem shapes for the three front pieces come from this one call, which receives the
		' center, panel and side hem points and both seam tops.
		Call modSheathHemlineShapes.SkirtFrontPrincessPanelHemShapes(CfHem, FCenterHem, FPanelHem, WaistRightDart, WaistRightDart, WaistLeftDart, WaistLeftDart, WaistRightDart, WaistLeftDart, FSideHem)
		
		If modStructures.udtSetting.SeamAll > 0# Then Call modMarkings.AddSeams(108, colLFront)
		If modStructures.udtSetting.SeamAll > 0# Then Call modMarkings.AddSeams(109, colLSFront)
		If modStructures.udtSetting.SeamAll > 0# Then Call modMarkings.AddSeams(110, colLSSFront)
		
		' Unflared pieces use fixed offsets: -6 for the center panel and -9 for the side piece.
		dpP0.X = - 6#
		dpP0.Y = 0#
		Call modMarkings.SeparatePieces(109, dpP0)
		
		dpP0.X = - 9#
		dpP0.Y = 0#
		Call modMarkings.SeparatePieces(110, dpP0)
		
		Call WaistLengthSkirtTenGoredBack()
		
	End Sub
	''' <summary>
	''' Unflared ten-gore back, using FinLength and BSideWaist.X from the front routine. It splits
	''' the back into center back (112), center back panel (113) and side back (114).
	''' </summary>
	Friend Sub WaistLengthSkirtTenGoredBack()
		
		CbWaistPt.X = - gdBodyWidth
		CbWaistPt.Y = FinLength
		CbHem.X = - gdBodyWidth
		CbHem.Y = - modStructures.udtSetting.CbExtension
		
		BSideWaist.Y = CbWaistPt.Y
		BSideHip.X = BSideWaist.X
		BSideHip.Y = CbWaistPt.Y - modStructures.udtSetting.HipDepth
		' BCenterHem and BSideHem start at the waist level here, but both Y values are replaced by
		' the hem level before use.
		BCenterHem.X = - (gdBodyWidth - modStructures.udtSetting.BTorsoDartPosition)
		BCenterHem.Y = FinLength
		BSideHem.X = BSideWaist.X
		BSideHem.Y = FinLength
		WaistLeftDart.X = - (gdBodyWidth - modStructures.udtSetting.BTorsoDartPosition)
		WaistLeftDart.Y = CbWaistPt.Y
		If modStructures.udtStyle.HemlineSweep = 3 Then
			BSideHem.X = BSideHip.X - 1
		Else
			BSideHem.X = BSideHip.X
		End If
		BSideHem.Y = CbHem.Y
		
		' The seam positions follow the same rule as the flared ten-gore back: one at
		' BTorsoDartPosition from center back, the other halfway between it and the side.
		If modStructures.udtStyle.BWaistStyle > 1 Then
			Call modCalculations.Locate(CbWaistPt, BSideWaist, modStructures.udtSetting.BTorsoDartPosition, WaistLeftDart)
			LegLength = modCalculations.LINELENGTH(BSideWaist, CbWaistPt)
			LegLength = (LegLength - modStructures.udtSetting.BTorsoDartPosition) / 2
			Call modCalculations.Locate(BSideWaist, CbWaistPt, LegLength, WaistRightDart)
		Else
			WaistLeftDart.X = - (gdBodyWidth - modStructures.udtSetting.BTorsoDartPosition)
			WaistLeftDart.Y = CbWaistPt.Y
			LegLength = modCalculations.LINELENGTH(BSideWaist, CbWaistPt)
			LegLength = LegLength - (modStructures.udtSetting.BTorsoDartPosition)
			WaistRightDart.X = BSideWaist.X - (LegLength / 2)
			WaistRightDart.Y = CfWaistPt.Y
		End If
		BCenterHem.X = WaistLeftDart.X
		BCenterHem.Y = BSideHem.Y
		BPanelHem.X = WaistRightDart.X
		BPanelHem.Y = CbHem.Y
		
		gActiveCAD.SetLayer((-1), 112)
		gActiveCAD.SetColor((-1), colLBack)
		
		Call modSkirtStyles.SkirtBackSeams(CbWaistPt, CbHem)
		
		' The center back waist line starts at center back on the waist level, the same point as
		' CbWaistPt.
		dpP0.X = - gdBodyWidth
		dpP0.Y = CbWaistPt.Y
		Call modFunctionCalls.AddLineBP(dpP0, WaistLeftDart)
		
		dpP0.X = - ((gdBodyWidth) - 0.5)
		dpP0.Y = CbWaistPt.Y - 2
		gsPieceName = "Skirt Back"
		Call modText.DrawText(dpP0, 112)
		
		gActiveCAD.SetLayer((-1), 113)
		gActiveCAD.SetColor((-1), colLSBack)
		
		Call modFunctionCalls.AddLineBP(WaistRightDart, WaistLeftDart)
		
		dpP0.X = WaistLeftDart.X + 0.5
		dpP0.Y = CbWaistPt.Y - 2
		gsPieceName = "Skirt Center Back"
		Call modText.DrawText(dpP0, 113)
		
		gActiveCAD.SetLayer((-1), 114)
		gActiveCAD.SetColor((-1), colLSSBack)
		
		Call modFunctionCalls.AddLineBP(WaistRightDart, BSideWaist)
		If modStructures.udtStyle.SsBoxPleat Then
			Call DrawSkirtBackSsBoxPleat(BSideWaist, BSideHem)
		Else
			Call modFunctionCalls.AddLineBP(BSideWaist, BSideHem)
		End If
		
		dpP0.X = WaistRightDart.X + 0.5
		dpP0.Y = CbWaistPt.Y - 2
		gsPieceName = "Skirt Side Back"
		Call modText.DrawText(dpP0, 114)
		
		' Hem shapes for all three back pieces come from this one call, with the center-back-side
		' seam passed before the side seam.
		Call modSheathHemlineShapes.SkirtBackPrincessPanelHemShapes(CbHem, BCenterHem, BPanelHem, WaistLeftDart, WaistLeftDart, WaistRightDart, WaistRightDart, WaistLeftDart, WaistRightDart, BSideHem)
		
		If modStructures.udtSetting.SeamAll > 0# Then
			Call modMarkings.AddSeams(112, colLBack)
			Call modMarkings.AddSeams(113, colLSBack)
			Call modMarkings.AddSeams(114, colLSSBack)
		End If
		
		' Fixed back offsets of -13, -18 and -21 move the side, panel and center back pieces clear
		' of each other.
		dpP0.X = - 13#
		dpP0.Y = 0#
		Call modMarkings.SeparatePieces(114, dpP0)
		
		dpP0.X = - 18#
		dpP0.Y = 0#
		Call modMarkings.SeparatePieces(113, dpP0)
		
		dpP0.X = - 21#
		dpP0.Y = 0#
		Call modMarkings.SeparatePieces(112, dpP0)
		
	End Sub

End Module
