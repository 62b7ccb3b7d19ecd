' Draws the front and back pattern pieces of empire-waist skirts through the active CAD document,
' all in one shared coordinate frame. A typical front routine picks a layer, derives side waist,
' hip and hem points from hip, waist and setting values, and draws the waist, dart and side lines.
' It then labels the piece, adds seam allowance when SeamAll is positive, and calls its matching
' back routine; the panel routine instead ends with a facing. The routines share the module's
' point and measurement fields, so a back routine can read values its front routine left behind,
' such as FSideHip.X or gdFHemline, and the flounced front reads BSideHip after its back is drawn.
' Each piece number is passed unchanged to that piece's label, AddSeams and SeparatePieces calls.
Option Strict Off
Option Explicit On

Imports CADEngineCameo.NET
Imports CADEngineCameo.General
''' <summary>
''' Coordinates throughout: the waist lies at Y = 0 and the hip at Y = -HipDepth; the front runs
''' from centre front at X = 0 toward negative X, and the back runs from its side toward centre back
''' at X = -gdBodyWidth.
''' </summary>
Module modEmpireSkirts
	
	''' <summary>
	''' Receives the result of gActiveCAD.Last in the flounced front, which decides whether the
	''' centre-front line just drawn gets mirror-line data.
	''' </summary>
	Private bReturnVal As Boolean
	''' <summary>
	''' Scratch points reused for temporary line ends, markings, label positions and separation
	''' offsets; each use overwrites the last, so nothing is carried between steps.
	''' </summary>
	Private dpP0, dpP1 As modStructures.Point2d
	''' <summary>
	''' Negative hem levels below the waist; the flounced and yoked routines also pass one of them
	''' to GetEmpireFinLength together with the waist Y of the piece being drawn.
	''' </summary>
	Private FrontFinLength, BackFinLength As Double
	
	''' <summary>
	''' The front side waist sits 0.75 toward centre front from its hip point, and the back one 0.75
	''' toward centre back, unless WaistFit = 2 moves both onto the bodice side-waist X.
	''' </summary>
	Private FSideWaist, BSideWaist As modStructures.Point2d
	Private CfWaistPt, CbWaistPt As modStructures.Point2d
	
	Private BSideHip As modStructures.Point2d
	Private FSideHip As modStructures.Point2d
	Private FSideHem As modStructures.Point2d
	Private CfHem As modStructures.Point2d
	Private CbHem As modStructures.Point2d
	Private BSideHem As modStructures.Point2d
	
	Private FUDartPoint As modStructures.Point2d
	Private FLDartPoint As modStructures.Point2d
	Private BUDartPoint As modStructures.Point2d
	Private BLDartPoint As modStructures.Point2d
	Private WaistRightDart As modStructures.Point2d
	''' <summary>
	''' Filled by GetHip and GetWaist; with centre front at X = 0 the front side hip lands at X =
	''' -FHip and the back side hip at -(gdBodyWidth - BHip).
	''' </summary>
	Private FHip As Double
	Private BHip As Double
	Private FWaist As Double
	Private BWaist As Double
	
	''' <summary>
	''' The panel routine measures the waist edge into it; the flounced routines measure the centre
	''' line into it and divide that line into tiers.
	''' </summary>
	Private LegLength As Double
	''' <summary>
	''' Tier division points in the flounced routines; only NumTiers + 1 of them are set in a run,
	''' so the higher ones may still hold values from an earlier run.
	''' </summary>
	Private P0, P1, P2, P3 As modStructures.Point2d
	
	''' <summary>
	''' Starts at -1 and is refilled by GetLayer, together with colLayerColor, at the start of every
	''' routine and whenever a routine switches to another piece's layer.
	''' </summary>
	Private iLayerNum As Integer = -1
	Private colLayerColor As System.Drawing.Color
	
	''' <summary>
	''' Builds the sheath front from hip and side-waist points, draws the waist around any front
	''' darts, and leaves the rest of the outline to DrawSheathFrontSkirt. It then chains into
	''' EmpireSheathSkirtBack, which reads FSideHip.X set here.
	''' </summary>
	Friend Sub EmpireSheathSkirtFront()
		
		modMarkings.GetLayer(iLayerNum, colLayerColor, 1)
		
		Call GetHip(FHip, BHip)
		
		' Example: FHip = 10 and HipDepth = 8 give FSideHip = (-10, -8) and FSideWaist = (-9.25,
		' 0).
		FSideHip.X = -FHip
		FSideHip.Y = -udtSetting.HipDepth
		FSideWaist.X = FSideHip.X + 0.75
		FSideWaist.Y = 0
		
		' The hemline is computed from the unmoved FSideHip, before the WaistFit = 2 step below
		' changes its X.
		Call CalcFrontSkirtHemline(CfHem, FSideHip, FSideHem)
		
		Call EmpireFrontSeams(CfWaistPt, CfHem, iLayerNum, colLayerColor)
		
		' WaistFit = 2 puts both side points on the bodice side-waist X, so the side edge between
		' them is vertical, and DrawSheathFrontSkirt receives the moved FSideWaist.
		If udtStyle.WaistFit = 2 Then
			FSideWaist.X = modLIBGlobals.gdpFSideWaist.X
			FSideHip.X = modLIBGlobals.gdpFSideWaist.X
		End If
		
		Call AddLineBP(modLIBGlobals.gdpFSideWaist, FSideWaist)
		
		' With no front darts the waist runs straight from centre front to the bodice side;
		' otherwise it stops at the right dart leg and resumes at the left one, leaving the gap
		' for the dart.
		Select Case udtStyle.NumFTorsoDarts
			Case 0
				Call AddLineBP(CfWaistPt, modLIBGlobals.gdpFSideWaist)
			Case Else
				Call AddLineBP(CfWaistPt, modLIBGlobals.gdpEmpireFRDart)
				Call AddLineBP(modLIBGlobals.gdpEmpireFLDart, modLIBGlobals.gdpFSideWaist)
		End Select
		
		' Closes the dart mouth between the two legs; the dart itself is drawn by the next block
		' on the same condition.
		If udtStyle.NumFTorsoDarts > 0 Then
			Call AddLineBP(modLIBGlobals.gdpEmpireFLDart, modLIBGlobals.gdpEmpireFRDart)
		End If
		
		If udtStyle.NumFTorsoDarts > 0 Then
			Call EmpireSkirtFrontWaistDarts(iLayerNum, colLayerColor)
		End If
		
		Call DrawSheathFrontSkirt(FSideWaist, FHip, iLayerNum, colLayerColor)
		
		' The label sits halfway across the hip width, 5 below the waist; with FHip = 10 that is
		' (-5, -5).
		dpP0.X = -(FHip / 2)
		dpP0.Y = -5
		
		gsPieceName = "Skirt Front"
		Call DrawStyleText(dpP0, 108)
		
		If udtSetting.SeamAll > 0 Then Call AddSeams(108, modLayerConstants.colLFront, True)
		
		' Only garment type 20 moves the front piece, 4 downward; any other type leaves it where
		' it was drawn.
		Select Case giGarmentType
			Case 20
				dpP0.X = 0
				dpP0.Y = -4
				Call SeparatePieces(108, dpP0)
			Case Else
				
				
		End Select
		
		' The back is drawn last, so it finds FSideHip already set by this routine.
		Call EmpireSheathSkirtBack()
		
	End Sub
	
	''' <summary>
	''' Back counterpart of the sheath front, with the side toward +X and centre back toward
	''' -gdBodyWidth. It is also callable on its own, in which case FSideHip holds whatever an
	''' earlier routine left.
	''' </summary>
	Friend Sub EmpireSheathSkirtBack()
		
		modMarkings.GetLayer(iLayerNum, colLayerColor, 2)
		
		Call GetHip(FHip, BHip)
		
		' Example: gdBodyWidth = 24 and BHip = 10 give BSideHip = (-14, -8) and BSideWaist =
		' (-14.75, 0), the 0.75 taken toward centre back.
		BSideHip.X = -(gdBodyWidth - BHip)
		BSideHip.Y = -udtSetting.HipDepth
		BSideWaist.X = BSideHip.X - 0.75
		BSideWaist.Y = 0
		
		Call CalcBackSkirtHemline(CbHem, BSideHip, BSideHem)
		
		Call EmpireBackSeams(CbWaistPt, CbHem, iLayerNum, colLayerColor)
		
		'Back layer
		
		Select Case udtStyle.NumBTorsoDarts
			Case 0
				Call AddLineBP(CbWaistPt, modLIBGlobals.gdpBSideWaist)
			Case Else
				Call AddLineBP(CbWaistPt, modLIBGlobals.gdpEmpireBLDart)
				Call AddLineBP(modLIBGlobals.gdpEmpireBRDart, modLIBGlobals.gdpBSideWaist)
		End Select
		
		' Unlike the front, the waist above is drawn before this move; the move changes only
		' BSideWaist and BSideHip, not the dart or bodice points used there.
		If udtStyle.WaistFit = 2 Then
			BSideWaist.X = modLIBGlobals.gdpBSideWaist.X
			BSideHip.X = modLIBGlobals.gdpBSideWaist.X
		End If
		
		If udtStyle.NumBTorsoDarts > 0 Then
			Call AddLineBP(modLIBGlobals.gdpEmpireBRDart, modLIBGlobals.gdpEmpireBLDart)
		End If
		
		If udtStyle.NumBTorsoDarts > 0 Then
			Call EmpireSkirtBackWaistDarts(iLayerNum, colLayerColor)
		End If
		
		' Drawn after the WaistFit step, so the joint ends at the moved side waist when WaistFit =
		' 2.
		Call AddLineBP(BSideWaist, modLIBGlobals.gdpBSideWaist)
		
		Call DrawSheathBackSkirt(BSideWaist, BHip, iLayerNum, colLayerColor)
		
		' The label sits 2 in from centre back; with gdBodyWidth = 24 that is X = -22.
		dpP0.X = -(gdBodyWidth - 2)
		dpP0.Y = -5
		
		gsPieceName = "Skirt Back"
		Call DrawText(dpP0, 112)
		
		If udtSetting.SeamAll > 0 Then Call AddSeams(112, modLayerConstants.colLBack, True)
		
		' Both branches separate the back by FSideHip.X from the front routine, e.g. -10 for FHip
		' = 10; only type 20 also moves it 4 down.
		Select Case giGarmentType
			Case 20
				dpP0.X = FSideHip.X
				dpP0.Y = -4
				Call SeparatePieces(112, dpP0)
			Case Else
				dpP0.X = FSideHip.X
				dpP0.Y = 0
				Call SeparatePieces(112, dpP0)
				
		End Select
		
	End Sub
	
	''' <summary>
	''' Splits the front into a centre panel on layer 1, ending at the right dart leg, and a side
	''' front on layer 7, running from the left dart leg to the side. DrawSheathPrincessFrontSkirt
	''' receives the lower dart point from GetFrontDartPoint plus both dart legs to shape both
	''' outlines.
	''' </summary>
	Friend Sub EmpireSheathPrincessSkirtFront()
		
		modMarkings.GetLayer(iLayerNum, colLayerColor, 1)
		
		Call GetFrontDartPoint(FUDartPoint, FLDartPoint)
		
		Call GetWaist(FWaist, BWaist)
		Call GetHip(FHip, BHip)
		
		FSideHip.X = -FHip
		FSideHip.Y = -udtSetting.HipDepth
		FSideWaist.X = FSideHip.X + 0.75
		FSideWaist.Y = 0
		
		Call CalcFrontSkirtHemline(CfHem, FSideHip, FSideHem)
		
		Call EmpireFrontSeams(CfWaistPt, CfHem, iLayerNum, colLayerColor)
		
		' Applies the layer and colour from GetLayer to the CAD document before the centre-panel
		' waist line is drawn.
		gActiveCAD.SetLayer(-1, iLayerNum)
		gActiveCAD.SetColor(-1, colLayerColor)
		
		Call AddLineBP(CfWaistPt, modLIBGlobals.gdpEmpireFRDart)
		
		' For a seated figure, a dart centre line crosses hip level between the centre-front X and
		' the dart-leg X, with markings 0.5 above and below it; with HipDepth = 8 these fall at Y
		' = -8, -7.5 and -8.5.
		If udtMeas.SeatedFigure = True Then
			dpP0.X = CfWaistPt.X
			dpP0.Y = FSideHip.Y
			dpP1.X = modLIBGlobals.gdpEmpireFRDart.X
			dpP1.Y = FSideHip.Y
			Call DrawDartCenter(dpP0, dpP1)
			
			dpP0.X = modLIBGlobals.gdpEmpireFRDart.X
			dpP0.Y = FSideHip.Y + 0.5
			dpP1.X = CfWaistPt.X
			dpP1.Y = FSideHip.Y + 0.5
			Call DrawMarkings(dpP0, dpP1)
			
			dpP0.X = modLIBGlobals.gdpEmpireFRDart.X
			dpP0.Y = FSideHip.Y - 0.5
			dpP1.X = CfWaistPt.X
			dpP1.Y = FSideHip.Y - 0.5
			Call DrawMarkings(dpP0, dpP1)
		End If
		
		' From here on, drawing goes to layer 7; the side waist joint and the waist from the left
		' dart leg belong to the side front.
		modMarkings.GetLayer(iLayerNum, colLayerColor, 7)
		
		If udtStyle.WaistFit = 2 Then
			FSideWaist.X = modLIBGlobals.gdpFSideWaist.X
			FSideHip.X = modLIBGlobals.gdpFSideWaist.X
		End If
		
		Call AddLineBP(modLIBGlobals.gdpFSideWaist, FSideWaist)
		
		Call AddLineBP(modLIBGlobals.gdpEmpireFLDart, modLIBGlobals.gdpFSideWaist)
		
		' The grainline runs 2 in from the side hip, from 2 below the waist to 2 above the hem;
		' with FSideHip.X = -10 it lies at X = -8.
		dpP0.X = FSideHip.X + 2
		dpP0.Y = FSideWaist.Y - 2
		dpP1.X = FSideHip.X + 2
		dpP1.Y = FSideHem.Y + 2
		Call DrawGrainline(dpP0, dpP1)
		
		' Draw the waist darts with arcs
		Call EmpireSkirtPrincessFrontWaistDarts(modLIBGlobals.gdpEmpireFRDart, modLIBGlobals.gdpEmpireFLDart, modLIBGlobals.gdpEmpireFRDart, modLIBGlobals.gdpEmpireFLDart)
		
		' FSideWaist has already been moved when WaistFit = 2, so the side-front outline follows
		' the moved side.
		Call DrawSheathPrincessFrontSkirt(FLDartPoint, modLIBGlobals.gdpEmpireFRDart, modLIBGlobals.gdpEmpireFLDart, FSideWaist, FHip)
		
		' Sheath Seam Allowance
		If udtSetting.SeamAll > 0 Then Call AddSeams(108, modLayerConstants.colLFront, True)
		' Pieces 108 and 109 get their allowances separately, each in its own colour.
		If udtSetting.SeamAll > 0 Then Call AddSeams(109, modLayerConstants.colLSFront, True)
		
		dpP0.X = WaistRightDart.X - 1
		dpP0.Y = -5
		
		' Lable Piece
		gsPieceName = "Skirt Front"
		Call DrawStyleText(dpP0, 108)
		
		' The side-front label sits 2 in from the side hip, 5 below the waist.
		dpP0.X = FSideHip.X + 2
		dpP0.Y = -5
		
		' Lable Piece
		gsPieceName = "Skirt Side Front"
		Call DrawText(dpP0, 109)
		
		' Type 20 moves both pieces 4 down, shifting the side front 3 toward the side as well;
		' other types move only the side front 3 toward the side.
		Select Case giGarmentType
			Case 20
				dpP0.X = 0
				dpP0.Y = -4
				Call SeparatePieces(108, dpP0)
				
				dpP0.X = -3
				dpP0.Y = -4
				Call SeparatePieces(109, dpP0)
			Case Else
				dpP0.X = -3
				dpP0.Y = 0
				Call SeparatePieces(109, dpP0)
		End Select
		
		'Back layer
		
		Call EmpireSheathPrincessSkirtBack()
		
	End Sub
	
	''' <summary>
	''' Mirrors the princess front: the back panel on layer 2 ends at the left dart leg, and the
	''' side back on layer 8 runs from the right dart leg to the side, both shaped by
	''' DrawSheathPrincessBackSkirt.
	''' </summary>
	Friend Sub EmpireSheathPrincessSkirtBack()
		
		'Back layer
		modMarkings.GetLayer(iLayerNum, colLayerColor, 2)
		
		Call GetBackDartPoint(BUDartPoint, BLDartPoint)
		
		Call GetHip(FHip, BHip)
		
		BSideHip.X = -(gdBodyWidth - BHip)
		BSideHip.Y = -udtSetting.HipDepth
		BSideWaist.X = BSideHip.X - 0.75
		BSideWaist.Y = 0
		
		Call CalcBackSkirtHemline(CbHem, BSideHip, BSideHem)
		
		Call EmpireBackSeams(CbWaistPt, CbHem, iLayerNum, colLayerColor)
		
		Call AddLineBP(CbWaistPt, modLIBGlobals.gdpEmpireBLDart)
		
		' Switches to layer 8 before the WaistFit step and the side lines, so those belong to the
		' side back.
		modMarkings.GetLayer(iLayerNum, colLayerColor, 8)
		
		If udtStyle.WaistFit = 2 Then
			BSideWaist.X = modLIBGlobals.gdpBSideWaist.X
			BSideHip.X = modLIBGlobals.gdpBSideWaist.X
		End If
		
		Call AddLineBP(BSideWaist, modLIBGlobals.gdpBSideWaist)
		
		Call AddLineBP(modLIBGlobals.gdpEmpireBRDart, modLIBGlobals.gdpBSideWaist)
		
		Call EmpireSkirtPrincessBackWaistDarts(modLIBGlobals.gdpEmpireBLDart, modLIBGlobals.gdpEmpireBRDart, modLIBGlobals.gdpEmpireBLDart, modLIBGlobals.gdpEmpireBRDart)
		
		' Draw the side back and back sheath skirt
		Call DrawSheathPrincessBackSkirt(BLDartPoint, modLIBGlobals.gdpEmpireBRDart, modLIBGlobals.gdpEmpireBLDart, BSideWaist, BHip)
		
		' The grainline is 2 in from the side hip toward centre back, spanning from 2 below the
		' waist to 2 above the hem.
		dpP0.X = BSideHip.X - 2
		dpP0.Y = BSideWaist.Y - 2
		dpP1.X = BSideHip.X - 2
		dpP1.Y = BSideHem.Y + 2
		Call DrawGrainline(dpP0, dpP1)
		
		If udtSetting.SeamAll > 0 Then
			Call AddSeams(112, modLayerConstants.colLBack, True)
			Call AddSeams(113, modLayerConstants.colLSBack, True)
		End If
		
		' The back label sits 1 in from centre back; the side-back label further down sits 4 in
		' from the side hip.
		dpP0.X = -(gdBodyWidth - 1)
		dpP0.Y = -5
		
		' Lable Piece
		gsPieceName = "Skirt Back"
		Call DrawText(dpP0, 112)
		
		dpP0.X = BSideHip.X - 4
		dpP0.Y = -5
		
		' Lable Piece
		gsPieceName = "Skirt Side Back"
		Call DrawText(dpP0, 113)
		
		' Both garment types shift the back by -14 and the side back by -11 on X; only type 20
		' also moves them 4 down.
		Select Case giGarmentType
			Case 20
				dpP0.X = -14
				dpP0.Y = -4
				Call SeparatePieces(112, dpP0)
				
				dpP0.X = -11
				dpP0.Y = -4
				Call SeparatePieces(113, dpP0)
			Case Else
				dpP0.X = -14
				dpP0.Y = 0
				Call SeparatePieces(112, dpP0)
				
				dpP0.X = -11
				dpP0.Y = 0
				Call SeparatePieces(113, dpP0)
				
		End Select
		
	End Sub
	
	''' <summary>
	''' Builds the gathered front as a rectangle whose width comes from the gathering ratio, with
	''' its top at RaiseWaist and its side dropping straight to the hem; hem shaping is handed to
	''' the train or hem-shape routines. It then chains into EmpireGatheredSkirtBack.
	''' </summary>
	Friend Sub EmpireSkirtGatheredFront()
		
		modMarkings.GetLayer(iLayerNum, colLayerColor, 1)
		
		FrontFinLength = -udtSetting.FinLength
		
		Dim SeamWidth As Double = udtSetting.SeamAll
		' A quarter of waist plus ease, scaled by the gathers ratio: SkirtGathers = 1.5, WaistCir
		' = 28 and WaistEase = 1 give 1.5 × 29 / 4 = 10.875, so the side sits at X = -10.875.
		Dim GathveAmount As Double = udtSetting.SkirtGathers * (udtMeas.WaistCir + udtSetting.WaistEase) / 4
		
		FSideHip.X = -GathveAmount
		FSideHip.Y = udtSetting.RaiseWaist
		
		FSideHem.X = FSideHip.X
		' The side hem is at full fin length, while centre front drops a further CfExtension, and
		' HemShape 2 lowers it again by FrontHemDepth; FinLength = 30, CfExtension = 2 and
		' FrontHemDepth = 3 give CfHem.Y = -35.
		FSideHem.Y = FrontFinLength
		CfHem.X = 0
		CfHem.Y = FrontFinLength - udtSetting.CfExtension
		
		Select Case udtStyle.HemShape
			Case 2
				CfHem.X = 0
				CfHem.Y = CfHem.Y - udtSetting.FrontHemDepth
		End Select
		
		Call EmpireFrontSeams(CfWaistPt, CfHem, iLayerNum, colLayerColor)
		
		'center front
		
		modMarkings.GetLayer(iLayerNum, colLayerColor, 1)
		
		' CfWaistPt is not assigned in this routine, so its value here comes from EmpireFrontSeams
		' or an earlier routine.
		Call AddLineBP(CfWaistPt, FSideHip)
		Call AddLineBP(FSideHip, FSideHem)
		
		' Rotate and move the hemline point for Front trains
		Select Case udtStyle.TrainStyle
			' TrainStyle 1 sends both hem points to CutOnTrainStraightFront; every other value
			' sends them to SkirtFrontHemShapes.
			Case 1 ' Straight style
				Call CutOnTrainStraightFront(CfHem, FSideHem)
			Case Else
				Call SkirtFrontHemShapes(CfHem, FSideHem)
				
		End Select
		
		' Lable Piece
		dpP0.X = -8
		' The label is placed 8 toward the side and 3 below the centre-front waist.
		dpP0.Y = CfWaistPt.Y - 3
		gsPieceName = "Skirt Front"
		Call DrawStyleText(dpP0, 108)
		
		If udtSetting.SeamAll > 0 Then Call AddSeams(108, modLayerConstants.colLFront, False)
		
		Select Case giGarmentType
			Case 20
				dpP0.X = 0
				dpP0.Y = -4
				Call SeparatePieces(108, dpP0)
			Case Else
				
				
		End Select
		
		Call EmpireGatheredSkirtBack()
		
	End Sub
	
	''' <summary>
	''' Builds the gathered back with centre back at -gdBodyWidth and the side GathveAmount toward
	''' +X from it, matching the front's width.
	''' </summary>
	Friend Sub EmpireGatheredSkirtBack()
		
		modMarkings.GetLayer(iLayerNum, colLayerColor, 2)
		BackFinLength = -udtSetting.FinLength
		
		Dim GathveAmount As Double = udtSetting.SkirtGathers * (udtMeas.WaistCir + udtSetting.WaistEase) / 4
		
		CbHem.X = -gdBodyWidth
		CbHem.Y = BackFinLength - udtSetting.CbExtension
		
		' Example: gdBodyWidth = 24 and GathveAmount = 10.875 put the side at X = -13.125.
		BSideHip.X = -(gdBodyWidth - GathveAmount)
		BSideHip.Y = udtSetting.RaiseWaist
		
		BSideHem.X = BSideHip.X
		BSideHem.Y = BackFinLength
		
		Select Case udtStyle.HemShape
			Case 2
				CbHem.X = -gdBodyWidth
				CbHem.Y = CbHem.Y - udtSetting.FrontHemDepth
		End Select
		
		Call EmpireBackSeams(CbWaistPt, CbHem, iLayerNum, colLayerColor)
		
		'Back layer
		gActiveCAD.SetLayer(-1, iLayerNum)
		gActiveCAD.SetColor(-1, colLayerColor)
		
		Call AddLineBP(CbWaistPt, BSideHip)
		
		Call AddLineBP(BSideHip, BSideHem)
		
		Select Case udtStyle.TrainStyle
			Case 1 ' Straight style
				Call CutOnTrainStraightBack(CbHem, BSideHem)
			Case Else
				Call SkirtBackHemShapes(CbHem, BSideHem)
				
				' Outside the straight train, a positive SeamAll adds two hemline lines at the
				' centre-back hem corner: one at SeamAll beyond centre back, running HemWidth
				' down, and one closing across at that depth.
				If udtSetting.SeamAll > 0 Then
					dpP0.X = CbHem.X - udtSetting.SeamAll
					dpP0.Y = CbHem.Y
					dpP1.X = CbHem.X - udtSetting.SeamAll
					dpP1.Y = CbHem.Y - udtSetting.HemWidth
					Call DrawHemlineSeam(dpP0, dpP1)
					
					dpP0.X = CbHem.X
					dpP0.Y = CbHem.Y - udtSetting.HemWidth
					dpP1.X = CbHem.X - udtSetting.SeamAll
					dpP1.Y = CbHem.Y - udtSetting.HemWidth
					Call DrawHemlineSeam(dpP0, dpP1)
				End If
		End Select
		
		
		If udtSetting.SeamAll > 0 Then Call AddSeams(112, modLayerConstants.colLBack, False)
		
		' Both types shift the back by 1.5 × GathveAmount on X, e.g. -16.3125 for 10.875; only
		' type 20 also moves it 4 down.
		Select Case giGarmentType
			Case 20
				dpP0.X = -(GathveAmount * 1.5)
				dpP0.Y = -4
				Call SeparatePieces(112, dpP0)
			Case Else
				dpP0.X = -(GathveAmount * 1.5)
				dpP0.Y = 0
				Call SeparatePieces(112, dpP0)
		End Select
		
	End Sub
	
	''' <summary>
	''' Draws one of eight panels with the hem at Y = 0 and the waist at Y = FinLength. Width grows
	''' symmetrically from FWaist/2 at the waist by (FHip - FWaist)/2 on each side at the hip and 2
	''' more at the hem. The routine ends by building the facing, and any exception is reported with
	''' this method's name.
	''' </summary>
	Friend Sub EmpirePanelSkirtFront()
		
		Try
			
			Dim FinLength As Double
			modMarkings.GetLayer(iLayerNum, colLayerColor, 1)
			
			FinLength = udtSetting.FinLength + 3
			
			Call GetWaist(FWaist, BWaist)
			Call GetHip(FHip, BHip)
			
			FSideHip.X = -FHip
			FSideHip.Y = -udtSetting.HipDepth
			FSideWaist.X = FSideHip.X + 0.75
			FSideWaist.Y = 0
			
			CfWaistPt.X = 0
			CfWaistPt.Y = udtSetting.FinLength
			
			FHip = Math.Abs(FSideHip.X)
			
			' Example: FWaist = 12 and FHip = 18 give FSideWaist.X = -6 and FSideHip.X = -9, and
			' ptHipDart.X = 3 below, so the hip spans 12 centred on X = -3, as the waist does.
			FSideWaist.X = CfWaistPt.X - (FWaist / 2)
			FSideWaist.Y = CfWaistPt.Y
			FSideHip.X = FSideWaist.X - ((FHip - FWaist) / 2)
			FSideHip.Y = FSideWaist.Y - udtSetting.HipDepth
			
			Dim ptHipDart As modStructures.Point2d
			ptHipDart.X = ((FHip - FWaist) / 2)
			ptHipDart.Y = FSideHip.Y
			
			FSideHem.X = FSideHip.X - 2
			FSideHem.Y = 0
			
			Dim ptHip As modStructures.Point2d
			ptHip.X = ptHipDart.X + 2
			
			ptHip.Y = FSideHem.Y
			
			' Both points share the same Y, so this is FWaist / 2, e.g. 6.
			LegLength = LINELENGTH(CfWaistPt, FSideWaist)
			
			' x becomes half the excess of one eighth of twice the summed waist lengths over the
			' panel waist; the raised line then measures exactly that eighth. With lengths 14 and
			' 14: 56 / 8 = 7, x = 0.5, running from X = 0.5 to -6.5.
			Dim x As Double = (gdEmpireFWaistLength + gdEmpireBWaistLength) * 2 / 8
			
			x = (x - LegLength) / 2
			
			dpP0.X = CfWaistPt.X + x
			dpP0.Y = CfWaistPt.Y + udtSetting.RaiseWaist
			dpP1.X = FSideWaist.X - x
			dpP1.Y = FSideWaist.Y + udtSetting.RaiseWaist
			Call AddLineBP(dpP0, dpP1)
			
			Call AddLineBP(dpP0, CfWaistPt)
			Call AddLineBP(dpP1, FSideWaist)
			
			' Circles mark the waist corners, filled rectangles the hip corners and filled circles
			' the hem corners.
			Call CircleMarking(CfWaistPt)
			Call CircleMarking(FSideWaist)
			
			Call AddLineBP(FSideWaist, FSideHip)
			Call AddLineBP(ptHipDart, CfWaistPt)
			
			Call AddLineBP(FSideHip, FSideHem)
			Call AddLineBP(ptHipDart, ptHip)
			
			Call FilledRectangleMarking(FSideHip)
			Call FilledRectangleMarking(ptHipDart)
			
			' The panel is symmetric about X = FSideWaist.X / 2, so the grainline runs down its
			' centre.
			dpP0.X = FSideWaist.X / 2
			dpP0.Y = CfWaistPt.Y - 2
			dpP1.X = FSideWaist.X / 2
			dpP1.Y = FSideHem.Y
			Call DrawGrainline(dpP0, dpP1)
			
			' The hem dips to a point 3 below the panel centre and is drawn as two lines from the
			' hem corners.
			dpP0.X = FSideWaist.X / 2
			dpP0.Y = FSideHem.Y - 3
			Call AddLineBP(FSideHem, dpP0)
			Call AddLineBP(ptHip, dpP0)
			
			Call FilledCircleMarking(FSideHem)
			Call FilledCircleMarking(ptHip)
			
			' Sheath Seam Allowance
			If udtSetting.SeamAll > 0 Then Call AddSeams(108, modLayerConstants.colLFront, True)
			
			dpP0.X = FSideHip.X + 1
			dpP0.Y = CfWaistPt.Y - 4
			
			' Lable Piece
			gsPieceName = "Eight Panel"
			Call DrawStyleText(dpP0, 108)
			
			' Only type 20 sets the offset to (0, -(FinLength + 4)); otherwise dpP0 still holds
			' the label position when SeparatePieces receives it.
			Select Case giGarmentType
				Case 20
					dpP0.X = 0
					dpP0.Y = -(udtSetting.FinLength + 4)
				Case Else
					
			End Select
			
			Call SeparatePieces(108, dpP0)
			
			' The facing is built from the hip and hem corners of this panel.
			Call EightPanelFacing(FSideHip, FSideHem, ptHipDart, ptHip)
			
			Exit Sub
			
		Catch ex As System.Exception
			Dim msg As String = System.Reflection.MethodBase.GetCurrentMethod.Name
			Call GeneralError(msg, ex)
			
		End Try
		
	End Sub
	
	Friend Sub EmpireFlouncedSkirtFront()
		
		Dim inc As Double
		
		Try
			Call GetLayer(iLayerNum, colLayerColor, 1)
			' CfWaistPt.Y is filled here together with BackFinLength, before CfWaistPt.X is reset
			' to 0.
			Call GetEmpireFinLength(CfWaistPt.Y, BackFinLength)
			
			Call GetHip(FHip, BHip)
			
			CfWaistPt.X = 0
			FrontFinLength = -udtSetting.FinLength
			
			FSideHip.X = -FHip
			FSideHip.Y = -udtSetting.HipDepth
			FSideWaist.X = FSideHip.X + 0.75
			FSideWaist.Y = 0
			
			Call CalcFrontSkirtHemline(CfHem, FSideHip, FSideHem)
			
			' The waist is split around the dart legs even with no darts; only the dart closing
			' line and the darts themselves depend on NumFTorsoDarts.
			Call AddLineBP(CfWaistPt, modLIBGlobals.gdpEmpireFRDart)
			
			Call AddLineBP(modLIBGlobals.gdpFSideWaist, FSideWaist)
			
			Call AddLineBP(modLIBGlobals.gdpEmpireFLDart, modLIBGlobals.gdpFSideWaist)
			
			If udtStyle.NumFTorsoDarts > 0 Then
				Call AddLineBP(modLIBGlobals.gdpEmpireFLDart, modLIBGlobals.gdpEmpireFRDart)
			End If
			
			If udtStyle.NumFTorsoDarts > 0 Then
				Call EmpireSkirtFrontWaistDarts(108, modLayerConstants.colLFront)
			End If
			
			dpP0.X = 0
			dpP0.Y = CfWaistPt.Y - udtSetting.RaiseWaist
			
			dpP1.X = 0
			dpP1.Y = FSideHem.Y
			
			' Measures centre front from RaiseWaist below the waist down to the hem computed
			' above.
			LegLength = LINELENGTH(dpP0, dpP1)
			
			' The skirt below the hip is divided into NumTiers + 2 equal steps; for LegLength =
			' 30, HipDepth = 8, RaiseWaist = 2 and one tier, inc = 24 / 3 = 8, with P0 and P1
			' located 8 and 16 along the line. Any other NumTiers leaves inc at 0 and FSideHem
			' unchanged.
			Select Case udtStyle.NumTiers
				Case 1
					inc = (LegLength - udtSetting.HipDepth + udtSetting.RaiseWaist) / 3
					
					dpP0.X = 0
					' Tier steps start HipDepth + RaiseWaist below the centre-front waist.
					dpP0.Y = CfWaistPt.Y - udtSetting.HipDepth - udtSetting.RaiseWaist
					dpP1.X = 0
					dpP1.Y = FSideHem.Y
					
					Call Locate(dpP0, dpP1, inc, P0)
					Call Locate(dpP0, dpP1, inc * 2, P1)
					
					'Draw measurement lines
					dpP0.X = CfWaistPt.X
					dpP0.Y = FSideHip.Y
					Call DrawMarkings(dpP0, FSideHip)
					
					dpP0.X = FSideHip.X
					dpP0.Y = P0.Y
					Call DrawMarkings(P0, dpP0)
					
					' The skirt body is cut at the last located point, and FSideHem is raised to
					' it; the length below goes to the flounce.
					dpP0.X = 0
					dpP0.Y = P1.Y
					Call AddLineBP(dpP0, P1)
					
					FSideHem.X = FSideHip.X
					FSideHem.Y = P1.Y
					
					Call DrawCF(CfWaistPt, P1)
					' Last must follow DrawCF directly so that glEHandle0 refers to the
					' centre-front line.
					bReturnVal = gActiveCAD.Last(glEHandle0)
					
					If bReturnVal = True Then
						Call SetMirrorLineXData(glEHandle0)
					End If
					
				Case 2
					inc = (LegLength - udtSetting.HipDepth + udtSetting.RaiseWaist) / 4
					
					dpP0.X = 0
					dpP0.Y = CfWaistPt.Y - udtSetting.HipDepth - udtSetting.RaiseWaist
					dpP1.X = 0
					dpP1.Y = FSideHem.Y
					
					Call Locate(dpP0, dpP1, inc, P0)
					Call Locate(dpP0, dpP1, inc * 2, P1)
					Call Locate(dpP0, dpP1, inc * 3, P2)
					
					'Draw measurement lines
					dpP0.X = 0
					dpP0.Y = FSideHip.Y
					Call DrawMarkings(dpP0, FSideHip)
					
					dpP0.X = FSideHip.X
					dpP0.Y = P0.Y
					Call DrawMarkings(P0, dpP0)
					
					dpP0.X = FSideHip.X
					dpP0.Y = P1.Y
					Call DrawMarkings(P1, dpP0)
					
					dpP0.X = 0
					dpP0.Y = P2.Y
					Call AddLineBP(dpP0, P2)
					
					FSideHem.X = FSideHip.X
					FSideHem.Y = P2.Y
					
					Call DrawCF(CfWaistPt, P2)
					bReturnVal = gActiveCAD.Last(glEHandle0)
					
					If bReturnVal = True Then
						Call SetMirrorLineXData(glEHandle0)
					End If
					
				Case 3
					inc = (LegLength - udtSetting.HipDepth + udtSetting.RaiseWaist) / 5
					
					dpP0.X = 0
					dpP0.Y = CfWaistPt.Y - udtSetting.HipDepth - udtSetting.RaiseWaist
					dpP1.X = 0
					dpP1.Y = FSideHem.Y
					
					Call Locate(dpP0, dpP1, inc, P0)
					Call Locate(dpP0, dpP1, inc * 2, P1)
					Call Locate(dpP0, dpP1, inc * 3, P2)
					Call Locate(dpP0, dpP1, inc * 4, P3)
					
					'Draw measurement lines
					dpP0.X = 0
					dpP0.Y = FSideHip.Y
					Call DrawMarkings(dpP0, FSideHip)
					
					dpP0.X = FSideHip.X
					dpP0.Y = P0.Y
					Call DrawMarkings(P0, dpP0)
					
					dpP0.X = FSideHip.X
					dpP0.Y = P1.Y
					Call DrawMarkings(P1, dpP0)
					
					dpP0.X = FSideHip.X
					dpP0.Y = P2.Y
					Call DrawMarkings(P2, dpP0)
					
					dpP0.X = 0
					dpP0.Y = P3.Y
					Call AddLineBP(dpP0, P3)
					
					FSideHem.X = FSideHip.X
					FSideHem.Y = P3.Y
					
					Call DrawCF(CfWaistPt, P3)
					bReturnVal = gActiveCAD.Last(glEHandle0)
					
					If bReturnVal = True Then
						Call SetMirrorLineXData(glEHandle0)
					End If
			End Select
			
			dpP1.X = FSideHip.X
			dpP1.Y = FSideHip.Y + 0.25
			' The side seam arcs from the side waist through a point 0.25 above the hip to the
			' hip.
			Call AddArcBP(FSideWaist, dpP1, FSideHip)
			
			Call FilledRectangleMarking(FSideHip)
			Call AddLineBP(FSideHip, FSideHem)
			
			dpP1.X = 0
			dpP1.Y = FSideHem.Y
			Call AddLineBP(FSideHem, dpP1)
			' The hem line is horizontal to X = 0, so gdFHemline equals the magnitude of
			' FSideHem.X.
			gdFHemline = LINELENGTH(FSideHem, dpP1)
			
			dpP0.X = -(FHip / 2)
			dpP0.Y = -5
			
			gsPieceName = "Skirt Front"
			Call DrawStyleText(dpP0, 108)
			
			If udtSetting.SeamAll > 0 Then Call AddSeams(108, modLayerConstants.colLFront, True)
			
			' The back is drawn before the flounce pieces, so BSideHip is set when PetalHemline
			' receives the back width.
			EmpireFlouncedSkirtBack()
			
			' The flounce routine is chosen by name and receives the tier step; any other text
			' adds no flounce. For Petal, gdBodyWidth = 24 and BSideHip.X = -14 give a back width
			' of 10.
			Select Case udtStyleText.SkirtFlounce
				Case "Flounce"
					Call CircularRuffles(inc)
				Case "Gathered"
					Call StraightRuffles(inc)
				Case "Pleated"
					Call KnifePleatedHem(inc)
				Case "Handkerchief"
					Call HandkerchiefFlounce(inc)
				Case "Petal"
					Call PetalHemline(inc, Math.Abs(FSideHip.X), gdBodyWidth - Math.Abs(BSideHip.X))
			End Select
			Exit Sub
			
		Catch ex As System.Exception
			Dim msg As String = System.Reflection.MethodBase.GetCurrentMethod.Name
			Call GeneralError(msg, ex)
			
		End Try
		
	End Sub
	
	''' <summary>
	''' Mirrors the flounced front along centre back at -gdBodyWidth, using the same tier division;
	''' the centre-back line is drawn with AddLineBP, so it gets no mirror data.
	''' </summary>
	Friend Sub EmpireFlouncedSkirtBack()
		
		
		Call GetLayer(iLayerNum, colLayerColor, 2)
		Call GetEmpireFinLength(FrontFinLength, CbWaistPt.Y)
		CbWaistPt.X = -gdBodyWidth
		Call GetHip(FHip, BHip)
		
		BSideHip.X = -(gdBodyWidth - BHip)
		BSideHip.Y = -udtSetting.HipDepth
		BSideWaist.X = BSideHip.X - 0.75
		BSideWaist.Y = 0
		
		Call CalcBackSkirtHemline(CbHem, BSideHip, BSideHem)
		
		Call AddLineBP(CbWaistPt, modLIBGlobals.gdpEmpireBLDart)
		
		Call AddLineBP(modLIBGlobals.gdpEmpireBRDart, modLIBGlobals.gdpBSideWaist)
		
		If udtStyle.NumBTorsoDarts > 0 Then
			Call AddLineBP(modLIBGlobals.gdpEmpireBRDart, modLIBGlobals.gdpEmpireBLDart)
		End If
		
		If udtStyle.NumBTorsoDarts > 0 Then
			Call EmpireSkirtBackWaistDarts(112, modLayerConstants.colLBack)
		End If
		
		Call AddLineBP(BSideWaist, modLIBGlobals.gdpBSideWaist)
		
		dpP0.X = -gdBodyWidth
		dpP0.Y = CbWaistPt.Y - udtSetting.RaiseWaist
		
		dpP1.X = -gdBodyWidth
		dpP1.Y = BSideHem.Y
		
		LegLength = LINELENGTH(dpP0, dpP1)
		
		Dim inc As Double
		
		Select Case udtStyle.NumTiers
			Case 1
				inc = (LegLength - udtSetting.HipDepth + udtSetting.RaiseWaist) / 3
				
				dpP0.X = -gdBodyWidth
				dpP0.Y = CbWaistPt.Y - udtSetting.HipDepth - udtSetting.RaiseWaist
				dpP1.X = -gdBodyWidth
				dpP1.Y = BSideHem.Y
				
				Call Locate(dpP0, dpP1, inc, P0)
				Call Locate(dpP0, dpP1, inc * 2, P1)
				
				'Draw measurement lines
				dpP0.X = -gdBodyWidth
				dpP0.Y = BSideHip.Y
				Call DrawMarkings(dpP0, BSideHip)
				
				dpP0.X = BSideHip.X
				dpP0.Y = P0.Y
				Call DrawMarkings(P0, dpP0)
				
				dpP0.X = -gdBodyWidth
				dpP0.Y = P1.Y
				Call AddLineBP(dpP0, P1)
				
				BSideHem.X = BSideHip.X
				BSideHem.Y = P1.Y
				
				Call AddLineBP(CbWaistPt, P1)
				
			Case 2
				inc = (LegLength - udtSetting.HipDepth + udtSetting.RaiseWaist) / 4
				
				dpP0.X = -gdBodyWidth
				dpP0.Y = CbWaistPt.Y - udtSetting.HipDepth - udtSetting.RaiseWaist
				dpP1.X = -gdBodyWidth
				dpP1.Y = BSideHem.Y
				
				Call Locate(dpP0, dpP1, inc, P0)
				Call Locate(dpP0, dpP1, inc * 2, P1)
				Call Locate(dpP0, dpP1, inc * 3, P2)
				
				'Draw measurement lines
				dpP0.X = -gdBodyWidth
				dpP0.Y = BSideHip.Y
				Call DrawMarkings(dpP0, BSideHip)
				
				dpP0.X = BSideHip.X
				dpP0.Y = P0.Y
				Call DrawMarkings(P0, dpP0)
				
				dpP0.X = BSideHip.X
				dpP0.Y = P1.Y
				Call DrawMarkings(P1, dpP0)
				
				dpP0.X = -gdBodyWidth
				dpP0.Y = P2.Y
				Call AddLineBP(dpP0, P2)
				
				BSideHem.X = BSideHip.X
				BSideHem.Y = P2.Y
				
				Call AddLineBP(CbWaistPt, P2)
				
			Case 3
				inc = (LegLength - udtSetting.HipDepth + udtSetting.RaiseWaist) / 5
				
				dpP0.X = -gdBodyWidth
				dpP0.Y = CbWaistPt.Y - udtSetting.HipDepth - udtSetting.RaiseWaist
				dpP1.X = -gdBodyWidth
				dpP1.Y = BSideHem.Y
				
				Call Locate(dpP0, dpP1, inc, P0)
				Call Locate(dpP0, dpP1, inc * 2, P1)
				Call Locate(dpP0, dpP1, inc * 3, P2)
				Call Locate(dpP0, dpP1, inc * 4, P3)
				
				'Draw measurement lines
				dpP0.X = -gdBodyWidth
				dpP0.Y = BSideHip.Y
				Call DrawMarkings(dpP0, BSideHip)
				
				dpP0.X = BSideHip.X
				dpP0.Y = P0.Y
				Call DrawMarkings(P0, dpP0)
				
				dpP0.X = BSideHip.X
				dpP0.Y = P1.Y
				Call DrawMarkings(P1, dpP0)
				
				dpP0.X = BSideHip.X
				dpP0.Y = P2.Y
				Call DrawMarkings(P2, dpP0)
				
				dpP0.X = -gdBodyWidth
				dpP0.Y = P3.Y
				Call AddLineBP(dpP0, P3)
				
				BSideHem.X = BSideHip.X
				BSideHem.Y = P3.Y
				
				Call AddLineBP(CbWaistPt, P3)
				
		End Select
		
		dpP1.X = BSideHip.X
		dpP1.Y = BSideHip.Y + 0.25
		Call AddArcBP(BSideWaist, dpP1, BSideHip)
		
		Call AddLineBP(BSideHip, BSideHem)
		Call FilledRectangleMarking(BSideHip)
		
		dpP1.X = -gdBodyWidth
		dpP1.Y = BSideHem.Y
		Call AddLineBP(BSideHem, dpP1)
		' Unlike the front, the back hemline length stored for the flounces includes
		' gdBHemlineExt.
		gdBHemline = LINELENGTH(BSideHem, dpP1) + gdBHemlineExt
		
		dpP0.X = -(gdBodyWidth - 2)
		dpP0.Y = -5
		
		gsPieceName = "Skirt Back"
		Call DrawText(dpP0, 112)
		
		If udtSetting.SeamAll > 0 Then Call AddSeams(112, modLayerConstants.colLBack, True)
		
		dpP0.X = BSideHip.X
		dpP0.Y = 0
		' The back is always separated by BSideHip.X, whatever the garment type.
		Call SeparatePieces(112, dpP0)
		
	End Sub
	
	''' <summary>
	''' Draws the front yoke, which ends at hip level; where and how the side seam meets the yoke
	''' bottom depends on the dart length, CfWaistPt.Y and WaistFit. It then chains into
	''' EmpireYokedSkirtBack.
	''' </summary>
	Friend Sub EmpireYokedSkirtFront()
		
		Call GetLayer(iLayerNum, colLayerColor, 3)
		
		Call GetEmpireFinLength(CfWaistPt.Y, BackFinLength)
		FrontFinLength = -udtSetting.FinLength
		
		Call GetHip(FHip, BHip)
		
		FSideHip.X = -FHip
		FSideHip.Y = -udtSetting.HipDepth
		FSideWaist.X = FSideHip.X + 0.75
		FSideWaist.Y = 0
		
		Call CalcFrontSkirtHemline(CfHem, FSideHip, FSideHem)
		
		' Only the X of the computed hem points is kept; both are lifted to hip level, -HipDepth.
		CfHem.Y = FSideHip.Y
		FSideHem.Y = CfHem.Y
		
		Call EmpireFrontSeams(CfWaistPt, CfHem, iLayerNum, colLayerColor)
		
		Call GetLayer(iLayerNum, colLayerColor, 3)
		
		Call AddLineBP(modLIBGlobals.gdpFSideWaist, FSideWaist)
		
		Call AddLineBP(CfWaistPt, modLIBGlobals.gdpEmpireFRDart)
		
		Call AddLineBP(modLIBGlobals.gdpEmpireFLDart, modLIBGlobals.gdpFSideWaist)
		
		If udtStyle.NumFTorsoDarts > 0 Then
			Call AddLineBP(modLIBGlobals.gdpEmpireFLDart, modLIBGlobals.gdpEmpireFRDart)
		End If
		
		If udtStyle.NumFTorsoDarts > 0 Then
			Call EmpireSkirtFrontWaistDarts(111, modLayerConstants.colLCFront)
		End If
		
		' With FSideHem.Y = -HipDepth, the branches reduce to: HipDepth < LFDartLength; otherwise
		' CfWaistPt.Y = 0; CfWaistPt.Y < 0; or CfWaistPt.Y > 0.
		If FSideHem.Y > -udtSetting.LFDartLength Then ' Top Yoke
			dpP1.X = FSideHip.X
			dpP1.Y = FSideHip.Y + 0.25
			' LocatePtArc receives the side-seam arc and the yoke depth; the point it fills keeps
			' its X, while its Y is reset to yoke level below.
			Call LocatePtArc(FSideWaist, dpP1, FSideHip, Math.Abs(udtSetting.LYokeDepth), FSideHem)
			
			FSideHem.Y = CfHem.Y ' Reset FSideHem
			
			' For WaistFit 1 or 3, the side is straight when the waist lies farther from centre
			' front than the yoke point or within 0.1 of it; otherwise it arcs through a point
			' 0.25 above that point.
			If udtStyle.WaistFit = 1 Or udtStyle.WaistFit = 3 Then
				If FSideWaist.X < FSideHem.X Then
					Call AddLineBP(FSideWaist, FSideHem)
				Else
					If Math.Abs(FSideHem.X - FSideWaist.X) < 0.1 Then
						Call AddLineBP(FSideWaist, FSideHem)
					Else
						dpP1.X = FSideHem.X
						dpP1.Y = FSideHem.Y + 0.25
						Call AddArcBP(FSideWaist, dpP1, FSideHem)
					End If
				End If
			Else
				Call AddLineBP(FSideWaist, FSideHem)
			End If
			
			Call FilledRectangleMarking(FSideHem)
			
		ElseIf FSideHem.Y = CfWaistPt.Y - udtSetting.HipDepth Then
			FSideHem.Y = CfHem.Y
			
			If udtStyle.WaistFit = 1 Or udtStyle.WaistFit = 3 Then
				If FSideWaist.X < FSideHem.X Then
					Call AddLineBP(FSideWaist, FSideHem)
				Else
					If Math.Abs(FSideHem.X - FSideWaist.X) < 0.1 Then
						Call AddLineBP(FSideWaist, FSideHem)
					Else
						dpP1.X = FSideHem.X
						dpP1.Y = FSideHem.Y + 0.25
						Call AddArcBP(FSideWaist, dpP1, FSideHem)
					End If
				End If
			Else
				Call AddLineBP(FSideWaist, FSideHem)
			End If
			
			Call FilledRectangleMarking(FSideHem)
			
		ElseIf FSideHem.Y > CfWaistPt.Y - udtSetting.HipDepth Then
			dpP1.X = FSideHip.X
			dpP1.Y = FSideHip.Y + 0.25
			' This branch passes LYokeDepth as it is, without Math.Abs.
			Call LocatePtArc(FSideWaist, dpP1, FSideHip, udtSetting.LYokeDepth, FSideHem)
			FSideHem.Y = CfHem.Y
			
			If udtStyle.WaistFit = 1 Or udtStyle.WaistFit = 3 Then
				If FSideWaist.X < FSideHem.X Then
					Call AddLineBP(FSideWaist, FSideHem)
				Else
					If Math.Abs(FSideHem.X - FSideWaist.X) < 0.1 Then
						Call AddLineBP(FSideWaist, FSideHem)
					Else
						dpP1.X = FSideHem.X
						dpP1.Y = FSideHem.Y + 0.25
						Call AddArcBP(FSideWaist, dpP1, FSideHem)
					End If
				End If
			Else
				Call AddLineBP(FSideWaist, FSideHem)
			End If
			
			Call FilledRectangleMarking(FSideHem)
			
		Else
			' Here the side runs to the hip point and then along hip level to FSideHem, since both
			' now share Y.
			FSideHem.Y = CfHem.Y
			
			dpP1.X = FSideHip.X
			dpP1.Y = FSideHip.Y + 0.25
			If udtStyle.WaistFit = 1 Or udtStyle.WaistFit = 3 Then
				If FSideWaist.X < FSideHem.X Then
					Call AddLineBP(FSideWaist, FSideHip)
				Else
					If Math.Abs(FSideHem.X - FSideWaist.X) < 0.1 Then
						Call AddLineBP(FSideWaist, FSideHip)
					Else
						Call AddArcBP(FSideWaist, dpP1, FSideHip)
					End If
				End If
			Else
				Call AddLineBP(FSideWaist, FSideHip)
			End If
			
			Call AddLineBP(FSideHip, FSideHem)
			Call FilledRectangleMarking(FSideHip)
			
		End If
		
		' Closes the yoke bottom along hip level from centre front to the side.
		Call AddLineBP(CfHem, FSideHem)
		
		dpP0.X = -(FHip / 2)
		dpP0.Y = -5
		
		gsPieceName = "Skirt Front"
		Call DrawStyleText(dpP0, 111)
		
		If udtSetting.SeamAll > 0 Then Call AddSeams(111, modLayerConstants.colLCFront, True)
		
		' The yoke is separated upward by twice RaiseWaist.
		dpP0.X = 0
		dpP0.Y = udtSetting.RaiseWaist * 2
		Call SeparatePieces(111, dpP0)
		
		'Back
		Call EmpireYokedSkirtBack()
		
	End Sub
	
	''' <summary>
	''' Mirrors the yoked front along centre back, using LBDartLength, layer 4 and piece 115; the
	''' side comparisons are reversed because the back's side lies toward +X.
	''' </summary>
	Friend Sub EmpireYokedSkirtBack()
		
		modMarkings.GetLayer(iLayerNum, colLayerColor, 4)
		Call GetEmpireFinLength(FrontFinLength, CbWaistPt.Y)
		
		Call GetHip(FHip, BHip)
		
		BSideHip.X = -(gdBodyWidth - BHip)
		BSideHip.Y = -udtSetting.HipDepth
		BSideWaist.X = BSideHip.X - 0.75
		BSideWaist.Y = 0
		
		Call CalcBackSkirtHemline(CbHem, BSideHip, BSideHem)
		
		CbHem.Y = BSideHip.Y
		BSideHem.Y = CbHem.Y
		
		Call EmpireBackSeams(CbWaistPt, CbHem, iLayerNum, colLayerColor)
		
		'Back layer
		
		Call AddLineBP(CbWaistPt, modLIBGlobals.gdpEmpireBLDart)
		Call AddLineBP(modLIBGlobals.gdpBSideWaist, BSideWaist)
		Call AddLineBP(modLIBGlobals.gdpEmpireBRDart, modLIBGlobals.gdpBSideWaist)
		
		If udtStyle.NumBTorsoDarts > 0 Then
			Call AddLineBP(modLIBGlobals.gdpEmpireBRDart, modLIBGlobals.gdpEmpireBLDart)
		End If
		
		If udtStyle.NumBTorsoDarts > 0 Then
			Call EmpireSkirtBackWaistDarts(115, modLayerConstants.colLCBack)
		End If
		
		If BSideHem.Y > -udtSetting.LBDartLength Then
			dpP1.X = BSideHip.X
			dpP1.Y = BSideHip.Y + 0.25
			Call LocatePtArc(BSideWaist, dpP1, BSideHip, Math.Abs(udtSetting.LYokeDepth), BSideHem)
			
			BSideHem.Y = CbHem.Y ' Reset BSideHem
			
			If udtStyle.WaistFit = 1 Or udtStyle.WaistFit = 3 Then
				' The waist lies farther from centre back than the yoke point when its X is
				' larger.
				If BSideWaist.X > BSideHem.X Then
					Call AddLineBP(BSideWaist, BSideHem)
				Else
					If Math.Abs(BSideHem.X - BSideWaist.X) < 0.1 Then
						Call AddLineBP(BSideWaist, BSideHem)
					Else
						dpP1.X = BSideHem.X
						dpP1.Y = BSideHem.Y + 0.25
						Call AddArcBP(BSideWaist, dpP1, BSideHem)
					End If
				End If
			Else
				Call AddLineBP(BSideWaist, BSideHem)
			End If
			
			Call FilledRectangleMarking(BSideHem)
			
		ElseIf BSideHem.Y = CbWaistPt.Y - udtSetting.HipDepth Then
			BSideHem.Y = CbHem.Y ' Reset BSideHem
			
			If udtStyle.WaistFit = 1 Or udtStyle.WaistFit = 3 Then
				If BSideWaist.X > BSideHem.X Then
					Call AddLineBP(BSideWaist, BSideHem)
				Else
					If Math.Abs(BSideHem.X - BSideWaist.X) < 0.1 Then
						Call AddLineBP(BSideWaist, BSideHem)
					Else
						dpP1.X = BSideHem.X
						dpP1.Y = BSideHem.Y + 0.25
						Call AddArcBP(BSideWaist, dpP1, BSideHem)
					End If
				End If
			Else
				Call AddLineBP(BSideWaist, BSideHem)
			End If
			
			Call FilledRectangleMarking(BSideHem)
			
		ElseIf BSideHem.Y > CbWaistPt.Y - udtSetting.HipDepth Then
			dpP1.X = BSideHip.X
			dpP1.Y = BSideHip.Y + 0.25
			Call LocatePtArc(BSideWaist, dpP1, BSideHip, udtSetting.LYokeDepth, BSideHem)
			
			BSideHem.Y = CbHem.Y ' Reset BSideHem
			
			If udtStyle.WaistFit = 1 Or udtStyle.WaistFit = 3 Then
				If BSideWaist.X > BSideHem.X Then
					Call AddLineBP(BSideWaist, BSideHem)
				Else
					If Math.Abs(BSideHem.X - BSideWaist.X) < 0.1 Then
						Call AddLineBP(BSideWaist, BSideHem)
					Else
						dpP1.X = BSideHem.X
						dpP1.Y = BSideHem.Y + 0.25
						Call AddArcBP(BSideWaist, dpP1, BSideHem)
					End If
				End If
			Else
				Call AddLineBP(BSideWaist, BSideHem)
			End If
			
			Call FilledRectangleMarking(BSideHem)
			
		Else
			BSideHem.Y = CbHem.Y ' Reset BSideHem
			
			dpP1.X = BSideHip.X
			dpP1.Y = BSideHip.Y + 0.25
			If udtStyle.WaistFit = 1 Or udtStyle.WaistFit = 3 Then
				' This branch compares against the hip X in dpP1 and has no 0.1 tolerance.
				If BSideWaist.X > dpP1.X Then
					Call AddLineBP(BSideWaist, BSideHip)
				Else
					Call AddArcBP(BSideWaist, dpP1, BSideHip)
				End If
			Else
				Call AddLineBP(BSideWaist, BSideHip)
			End If
			
			Call AddLineBP(BSideHip, BSideHem)
			Call FilledRectangleMarking(BSideHip)
			
		End If
		
		Call AddLineBP(CbHem, BSideHem)
		
		dpP0.X = -(gdBodyWidth - 2)
		dpP0.Y = -5
		
		gsPieceName = "Skirt Back"
		Call DrawText(dpP0, 115)
		
		If udtSetting.SeamAll > 0 Then Call AddSeams(115, modLayerConstants.colLCBack, True)
		
		' The offset X is -FHip, taken from GetHip.
		dpP0.X = -FHip
		dpP0.Y = udtSetting.RaiseWaist * 2
		Call SeparatePieces(115, dpP0)
		
	End Sub
	
	''' <summary>
	''' Draws a front whose hem runs diagonally from the hem point to a corner at twice the hip
	''' width, and stores that hem length in gdFHemline for EmpireScarfHemBack.
	''' </summary>
	Friend Sub EmpireScarfHemFront()
		
		Dim crScarfHem, SideHem As modStructures.Point2d
		
		modMarkings.GetLayer(iLayerNum, colLayerColor, 1)
		
		Call GetHip(FHip, BHip)
		
		FSideHip.X = -FHip
		FSideHip.Y = -udtSetting.HipDepth
		FSideWaist.X = FSideHip.X + 0.75
		FSideWaist.Y = 0
		
		' SideHem receives the first point CalcFrontSkirtHemline fills, the one other routines
		' call CfHem, and is passed to EmpireFrontSeams in that role.
		Call CalcFrontSkirtHemline(SideHem, FSideHip, crScarfHem)
		
		Call EmpireFrontSeams(CfWaistPt, SideHem, iLayerNum, colLayerColor)
		
		gActiveCAD.SetLayer(-1, iLayerNum)
		gActiveCAD.SetColor(-1, colLayerColor)
		
		If udtStyle.WaistFit = 2 Then
			FSideWaist.X = modLIBGlobals.gdpFSideWaist.X
			FSideHip.X = modLIBGlobals.gdpFSideWaist.X
		End If
		
		' Example: FHip = 10 puts the scarf corner at X = -20, keeping the Y CalcFrontSkirtHemline
		' gave it.
		crScarfHem.X = -(FHip * 2)
		
		' sheath waist line
		Call AddLineBP(modLIBGlobals.gdpFSideWaist, FSideWaist)
		
		Select Case udtStyle.NumFTorsoDarts
			Case 0
				Call AddLineBP(CfWaistPt, modLIBGlobals.gdpFSideWaist)
			Case Else
				Call AddLineBP(CfWaistPt, modLIBGlobals.gdpEmpireFRDart)
				Call AddLineBP(modLIBGlobals.gdpEmpireFLDart, modLIBGlobals.gdpFSideWaist)
		End Select
		
		If udtStyle.NumFTorsoDarts > 0 Then
			Call AddLineBP(modLIBGlobals.gdpEmpireFLDart, modLIBGlobals.gdpEmpireFRDart)
		End If
		
		If udtStyle.NumFTorsoDarts > 0 Then
			Call EmpireSkirtFrontWaistDarts(108, modLayerConstants.colLFront)
		End If
		
		' The side runs straight from the side waist to the scarf corner, bypassing the hip point.
		Call AddLineBP(FSideWaist, crScarfHem)
		Call AddLineBP(SideHem, crScarfHem)
		gdFHemline = LINELENGTH(SideHem, crScarfHem)
		
		dpP0.X = -(FHip / 2)
		dpP0.Y = -5
		
		gsPieceName = "Skirt Front"
		Call DrawStyleText(dpP0, 108)
		
		If udtSetting.SeamAll > 0 Then Call AddSeams(108, modLayerConstants.colLFront, True)
		
		EmpireScarfHemBack()
		
	End Sub
	
	''' <summary>
	''' Mirrors the scarf front and sizes its corner from gdFHemline, so it needs
	''' EmpireScarfHemFront to run first.
	''' </summary>
	Friend Sub EmpireScarfHemBack()
		
		Dim SideHem, crScarfHem As modStructures.Point2d
		
		modMarkings.GetLayer(iLayerNum, colLayerColor, 2)
		
		Call GetWaist(FWaist, BWaist)
		Call GetHip(FHip, BHip)
		
		BSideHip.X = -(gdBodyWidth - BHip)
		BSideHip.Y = -udtSetting.HipDepth
		BSideWaist.X = BSideHip.X - 0.75
		BSideWaist.Y = 0
		
		Call CalcBackSkirtHemline(SideHem, BSideHip, crScarfHem)
		' The corner lies gdFHemline toward +X from the back hem point, e.g. -24 + 20 = -4.
		crScarfHem.X = SideHem.X + gdFHemline
		
		Call EmpireBackSeams(CbWaistPt, SideHem, iLayerNum, colLayerColor)
		
		gActiveCAD.SetLayer(-1, iLayerNum)
		gActiveCAD.SetColor(-1, colLayerColor)
		
		Select Case udtStyle.NumBTorsoDarts
			Case 0
				Call AddLineBP(CbWaistPt, modLIBGlobals.gdpBSideWaist)
			Case Else
				Call AddLineBP(CbWaistPt, modLIBGlobals.gdpEmpireBLDart)
				Call AddLineBP(modLIBGlobals.gdpEmpireBRDart, modLIBGlobals.gdpBSideWaist)
		End Select
		
		
		If udtStyle.WaistFit = 2 Then
			BSideWaist.X = modLIBGlobals.gdpBSideWaist.X
			BSideHip.X = modLIBGlobals.gdpBSideWaist.X
		End If
		
		If udtStyle.NumBTorsoDarts > 0 Then
			Call AddLineBP(modLIBGlobals.gdpEmpireBRDart, modLIBGlobals.gdpEmpireBLDart)
		End If
		
		If udtStyle.NumBTorsoDarts > 0 Then
			Call EmpireSkirtBackWaistDarts(112, modLayerConstants.colLBack)
		End If
		
		Call AddLineBP(BSideWaist, modLIBGlobals.gdpBSideWaist)
		
		' As on the front, the side runs directly from the side waist to the scarf corner.
		Call AddLineBP(BSideWaist, crScarfHem)
		Call AddLineBP(SideHem, crScarfHem)
		
		dpP0.X = -(gdBodyWidth - 2)
		dpP0.Y = -5
		
		gsPieceName = "Skirt Back"
		Call DrawText(dpP0, 112)
		
		If udtSetting.SeamAll > 0 Then Call AddSeams(112, modLayerConstants.colLBack, True)
		
		' The back is separated 3 beyond centre back.
		dpP0.X = -(gdBodyWidth + 3)
		dpP0.Y = 0
		Call SeparatePieces(112, dpP0)
		
	End Sub
	
End Module
