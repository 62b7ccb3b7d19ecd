' Drafts the front and back of a flared gored skirt with a waist casing as CAD geometry. Each half
' is split at a waist dart into a center piece and a side piece on separate layers: 108 and 109
' for the front, 112 and 113 for the back. Each routine gets body points from GetSkirtDimensions
' and places the dart on the waist line. It then draws the side piece by branching on how
' FlareDepth compares with zero, HipDepth and the dart length. The center piece is drawn last and
' reuses the flare angle and flare-start point that the branch left in shared module variables
' such as dAngle, dpP1 and LegLength, so the side-piece step must come first. Hem and waist
' lengths are stored in global totals, and seams, labels and piece separation finish each half.
Option Strict Off
Option Explicit On
Partial Module modSkirtsGored
	
	''' <summary>
	''' Draws the side front (layer 109) and then the center front (layer 108). Any exception is
	''' passed to GeneralError with this method's name.
	''' </summary>
	Friend Sub FlaredCasingGoredSkirtFront()
		Try
			Dim PointX As Point2d
			Dim PointXTemp As Point2d
			Dim pt1 As Point2d
			
			'Get dimensions
			GetSkirtDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FSideHip, BSideHip, FCwd, BCwd, FWaist, BWaist, FDart, BDart)
			
			' Fills PointX and FSideHem from FSideHip. PointX later serves as the center-front hem
			' corner.
			CalcFrontSkirtHemline(PointX, FSideHip, FSideHem)
			
			'Where waist dart is placed......
			Locate(CfWaistPt, FSideWaist, udtSetting.FDartPosition, RDart1)
			' Both dart legs start from the same waist point, so the dart takes no intake at the
			' waist. The two legs are drawn on different layers and become the touching edges of
			' the two pieces.
			LDart1.X = RDart1.X
			LDart1.Y = RDart1.Y
			
			'Make the length of the dart tip
			DartPt1.X = RDart1.X
			' The tip sits straight below the dart point. Y decreases going down the pattern, as
			' the grainline offsets below also show.
			DartPt1.Y = RDart1.Y - udtSetting.LFDartLength
			
			FCenterHem.X = DartPt1.X
			FCenterHem.Y = PointX.Y
			SideFrontHem.X = DartPt1.X
			SideFrontHem.Y = PointX.Y
			
			' Center Back Pattern Piece Within Inch Area
			gdpEmpireFRDart.X = RDart1.X
			gdpEmpireFLDart.X = LDart1.X
			
			'********************************************
			'DRAW FRONT CASING
			'********************************************
			gActiveCAD.SetLayer(-1, 108)
			gActiveCAD.SetColor(-1, colLFront)
			
			DrawSkirtGoredFrontCasing(CfWaistPt, FSideWaist, RDart1, FSideHip)
			
			'Draw Seam Indicators at FCwd and Shoulder Points
			SkirtFrontSeams(CfWaistPt, PointX)
			
			'********************************************
			'DRAW FRONT SIDE BODY
			'********************************************
			gActiveCAD.SetLayer(-1, 109)
			gActiveCAD.SetColor(-1, colLSFront)
			
			' FrontSide Dart
			FCenterHem.X = DartPt1.X
			' Both hem points are reset to Y = 0, which is the level the flared legs are aimed at.
			FCenterHem.Y = 0
			SideFrontHem.X = DartPt1.X
			SideFrontHem.Y = 0
			
			' Draw Dart
			If udtSetting.FlareDepth = 0 Then
				
				PointXTemp.X = DartPt1.X
				PointXTemp.Y = DartPt1.Y
				pt1.X = FSideWaist.X
				pt1.Y = FSideWaist.Y
				dpP1.X = FSideWaist.X
				dpP1.Y = SideFrontHem.Y
				
				' dAngle comes from a third of HemFlare over the vertical drop from the side waist
				' to Y = 0. It is a shared variable, and the center-piece code further down reuses
				' it.
				dAngle = INCHtoRAD(FSideWaist, dpP1, udtSetting.HemFlare / 3)
				
				AddLineBP(LDart1, DartPt1)
				' Place a notch on the Dart at the 3 Inch Mark.
				FilledRectangleMarking(DartPt1)
				
				'Bottom Side
				LegLength = LINELENGTH(FSideHem, FSideWaist)
				' The side seam gets -dAngle and the dart edge below gets +dAngle. The two edges
				' of the side piece therefore spread apart toward the hem.
				LinePt(FSideWaist, FSideHem, LegLength, -dAngle, FSideHem)
				AddLineBP(FSideWaist, FSideHem)
				
				'Top
				LegLength = LINELENGTH(PointXTemp, SideFrontHem)
				LinePt(PointXTemp, SideFrontHem, LegLength, dAngle, SideFrontHem)
				AddLineBP(PointXTemp, SideFrontHem)
				
			ElseIf udtSetting.FlareDepth < udtSetting.HipDepth Then
				
				PointXTemp.X = DartPt1.X
				PointXTemp.Y = DartPt1.Y
				
				dpP1.X = FSideHip.X
				dpP1.Y = FSideHip.Y + 0.25
				' The flare begins FlareDepth along the hip curve. That curve is an arc from the
				' side waist through a point 0.25 above the hip to the hip point, and pt1 receives
				' the point found on it.
				LocatePtArc(FSideWaist, dpP1, FSideHip, udtSetting.FlareDepth, pt1)
				
				dpP1.X = pt1.X
				dpP1.Y = pt1.Y + 0.25
				' Only the curve down to pt1 is drawn, bowed by a midpoint 0.25 above pt1. The
				' side seam is curved above the flare start and straight below it.
				AddArcBP(FSideWaist, dpP1, pt1)
				
				dpP1.X = pt1.X
				dpP1.Y = SideFrontHem.Y
				
				dAngle = INCHtoRAD(pt1, dpP1, udtSetting.HemFlare / 3)
				
				LegLength = LINELENGTH(pt1, dpP1)
				
				LinePt(pt1, dpP1, LegLength, -dAngle, FSideHem)
				
				AddLineBP(pt1, FSideHem)
				
				' With the flare starting above the hip, both cases flare the dart edge directly
				' from the dart tip.
				If udtSetting.FlareDepth >= udtSetting.LFDartLength Then
					
					PointXTemp.X = DartPt1.X
					PointXTemp.Y = DartPt1.Y
					
					LegLength = LINELENGTH(PointXTemp, SideFrontHem)
					LinePt(PointXTemp, SideFrontHem, LegLength, dAngle, SideFrontHem)
					
					AddLineBP(LDart1, DartPt1)
					AddLineBP(PointXTemp, SideFrontHem)
					
					FilledRectangleMarking(DartPt1)
				Else
					
					PointXTemp.X = DartPt1.X
					PointXTemp.Y = DartPt1.Y
					
					LegLength = LINELENGTH(PointXTemp, SideFrontHem)
					LinePt(PointXTemp, SideFrontHem, LegLength, dAngle, SideFrontHem)
					
					AddLineBP(LDart1, DartPt1)
					AddLineBP(PointXTemp, SideFrontHem)
					
					FilledRectangleMarking(DartPt1)
				End If
				
			ElseIf udtSetting.FlareDepth = udtSetting.HipDepth Then
				
				PointXTemp.X = DartPt1.X
				PointXTemp.Y = - udtSetting.LFDartLength
				pt1.X = FSideHip.X
				pt1.Y = FSideHip.Y
				dpP1.X = FSideHip.X
				dpP1.Y = FSideHip.Y + 0.25
				
				' Closure style 15 gets markings between waist and hip instead of a solid seam
				' line.
				Select Case udtStyle.LClosure
					Case 15
						DrawMarkings(FSideWaist, FSideHip)
					Case Else
						AddLineBP(FSideWaist, FSideHip)
				End Select
				
				dpP1.X = pt1.X
				dpP1.Y = SideFrontHem.Y
				
				dAngle = INCHtoRAD(pt1, dpP1, udtSetting.HemFlare / 3)
				
				LegLength = LINELENGTH(pt1, dpP1)
				LinePt(pt1, dpP1, LegLength, -dAngle, FSideHem)
				AddLineBP(pt1, FSideHem)
				
				' When the flare starts at or below the dart tip, the dart edge runs straight from
				' the tip down to hip level (PointXTemp) and only flares from there. Otherwise it
				' flares from the tip.
				If udtSetting.FlareDepth >= udtSetting.LFDartLength Then
					
					' Line the Hip Line
					PointXTemp.Y = FSideHip.Y
					
					LegLength = LINELENGTH(PointXTemp, SideFrontHem)
					LinePt(PointXTemp, SideFrontHem, LegLength, dAngle, SideFrontHem)
					AddLineBP(LDart1, DartPt1)
					AddLineBP(DartPt1, PointXTemp)
					AddLineBP(PointXTemp, SideFrontHem)
					
					FilledRectangleMarking(DartPt1)
				Else
					
					PointXTemp.Y = DartPt1.Y
					
					LegLength = LINELENGTH(PointXTemp, SideFrontHem)
					LinePt(PointXTemp, SideFrontHem, LegLength, dAngle, SideFrontHem)
					
					AddLineBP(LDart1, DartPt1)
					AddLineBP(PointXTemp, SideFrontHem)
					
					FilledRectangleMarking(DartPt1)
				End If
				
			ElseIf udtSetting.FlareDepth > udtSetting.HipDepth Then
				
				dpP1.X = FSideHip.X
				dpP1.Y = FSideHip.Y + 0.25
				
				Select Case udtStyle.LClosure
					Case 15
						DrawMarkings(FSideWaist, FSideHip)
					Case Else
						AddLineBP(FSideWaist, FSideHip)
				End Select
				
				' The flare starts FlareDepth - HipDepth below the hip, along the side-seam
				' direction. For example, FlareDepth 12 and HipDepth 8 put pt1 4 below FSideHip.
				' The LinePt call below then overwrites FSideHem with the flared end.
				Locate(FSideHip, FSideHem, udtSetting.FlareDepth - udtSetting.HipDepth, pt1)
				AddLineBP(FSideHip, pt1)
				
				dpP1.X = pt1.X
				dpP1.Y = SideFrontHem.Y
				dAngle = INCHtoRAD(pt1, dpP1, udtSetting.HemFlare / 3)
				LegLength = LINELENGTH(pt1, dpP1)
				
				LinePt(pt1, dpP1, LegLength, -dAngle, FSideHem)
				AddLineBP(pt1, FSideHem)
				
				AddLineBP(LDart1, DartPt1)
				FilledRectangleMarking(DartPt1)
				
				' The dart edge stays vertical down to pt1's level, so both edges of the side
				' piece begin flaring at the same height.
				PointXTemp.X = DartPt1.X
				PointXTemp.Y = pt1.Y
				AddLineBP(DartPt1, PointXTemp)
				
				LegLength = LINELENGTH(PointXTemp, SideFrontHem)
				LinePt(PointXTemp, SideFrontHem, LegLength, dAngle, SideFrontHem)
				AddLineBP(PointXTemp, SideFrontHem)
			End If
			
			' Calculate Front Waist Length
			gdFWaistLength = System.Math.Abs(RDart1.X) + LINELENGTH(LDart1, FSideWaist)
			
			' Draw GrainLine
			dpP0.X = LDart1.X - 2
			' The grainline runs parallel to the dart, 2 to its left. It goes from 2 below the
			' waist to 2 above the side hem.
			dpP0.Y = LDart1.Y - 2
			dpP1.X = LDart1.X - 2
			dpP1.Y = FSideHem.Y + 2
			DrawGrainline(dpP0, dpP1)
			
			dpP1.X = SideFrontHem.X - 3
			' A midpoint 3 in from the dart-side hem and 0.25 lower bows the hem. The same three
			' points are used to measure its length.
			dpP1.Y = SideFrontHem.Y - 0.25
			
			' Draw the hemline
			DrawHemline(FSideHem, SideFrontHem)
			
			' Compute the length of the FrontSide Hemline
			gdFHemline = LENGTHOFARC(SideFrontHem, dpP1, FSideHem)
			
			' Connect Waist Line of Front Side to Waist Line of Front.
			gActiveCAD.SetLayer(-1, 108)
			gActiveCAD.SetColor(-1, colLFront)
			
			' The center piece's dart edge reuses dAngle from the side-piece branch, with the sign
			' opposite to the matching side-piece edge. The two pieces therefore flare away from
			' each other along their shared seam.
			If udtSetting.FlareDepth = 0 Then
				AddLineBP(RDart1, DartPt1)
				FilledRectangleMarking(DartPt1)
				
				FCenterHem.X = DartPt1.X
				FCenterHem.Y = FCenterHem.Y
				LegLength = LINELENGTH(DartPt1, FCenterHem)
				LinePt(DartPt1, FCenterHem, LegLength, -dAngle, FCenterHem)
				AddLineBP(DartPt1, FCenterHem)
				
				' The center front edge is flared only with two gores. Otherwise PointX stays
				' where CalcFrontSkirtHemline put it.
				If udtStyle.NumGores = 2 Then
					LegLength = LINELENGTH(CfWaistPt, PointX)
					LinePt(CfWaistPt, PointX, LegLength, dAngle, PointX)
					AddLineBP(CfWaistPt, PointX)
				End If
			ElseIf udtSetting.FlareDepth <= udtSetting.LFDartLength Then
				
				AddLineBP(RDart1, DartPt1)
				FilledRectangleMarking(DartPt1)
				
				FCenterHem.X = DartPt1.X
				FCenterHem.Y = FCenterHem.Y
				LegLength = LINELENGTH(DartPt1, FCenterHem)
				LinePt(DartPt1, FCenterHem, LegLength, -dAngle, FCenterHem)
				AddLineBP(DartPt1, FCenterHem)
				
				If udtStyle.NumGores = 2 Then
					LegLength = LINELENGTH(CfWaistPt, PointX)
					LinePt(CfWaistPt, PointX, LegLength, dAngle, PointX)
					AddLineBP(CfWaistPt, PointX)
				End If
			Else
				
				AddLineBP(RDart1, DartPt1)
				FilledRectangleMarking(DartPt1)
				' PointXTemp still holds the point where the side piece's dart edge began to
				' flare. The center piece follows the same straight-then-flare path along the
				' dart.
				AddLineBP(DartPt1, PointXTemp)
				
				FCenterHem.X = PointXTemp.X
				FCenterHem.Y = FCenterHem.Y
				LegLength = LINELENGTH(PointXTemp, FCenterHem)
				LinePt(PointXTemp, FCenterHem, LegLength, -dAngle, FCenterHem)
				AddLineBP(PointXTemp, FCenterHem)
				
				If udtStyle.NumGores = 2 Then
					' Add point with x=0
					' connect the two
					dpP1.X = 0
					dpP1.Y = PointXTemp.Y
					AddLineBP(CfWaistPt, dpP1)
					LegLength = LINELENGTH(dpP1, PointX)
					LinePt(dpP1, PointX, LegLength, dAngle, PointX)
					AddLineBP(dpP1, PointX)
				End If
				
			End If
			
			' Draw Top
			Select Case udtStyleText.SkirtWrapShape
				Case "Straight"
					DrawMarkings(PointX, FCenterHem)
				Case Else
					AddLineBP(PointX, FCenterHem)
			End Select
			
			' The total front hem is the side-piece arc plus the center-piece hem segment plus
			' gdFHemlineExt.
			gdFHemline = gdFHemline + LINELENGTH(PointX, FCenterHem) + gdFHemlineExt
			
			'Locate and draw ease
			If udtSetting.SeamAll > 0 Then DrawFlaredGoredFrontHemline(PointX, DartPt1, DartPt1, FSideHip, FCenterHem, SideFrontHem, FSideHem)
			
			' Add Seams to Front Skirt
			' LFront to LSFront
			If udtSetting.SeamAll > 0 Then
				' Seam allowances are added per layer, center front first and then side front.
				AddSeams(108, colLFront, True)
				AddSeams(109, colLSFront, True)
			End If
			
			' Front Label
			dpP0.X = -2
			dpP0.Y = CfWaistPt.Y - 4
			gsPieceName = "Skirt Front"
			DrawStyleText(dpP0, 108)
			
			dpP0.X = FSideHip.X + 3
			dpP0.Y = CfWaistPt.Y - 4
			gsPieceName = "Skirt Side Front"
			DrawText(dpP0, 109)
			
			dpP0.X = - 10
			dpP0.Y = 0
			' SeparatePieces receives only the side front layer, with an offset of -10 in X. The
			' center front layer is not passed.
			SeparatePieces(109, dpP0)
			
		Catch ex As Exception
			' assign routine name
			Dim strRoutine As String
			' The method name is read through reflection so that GeneralError can report where the
			' failure happened.
			strRoutine = System.Reflection.MethodInfo.GetCurrentMethod.Name
			
			GeneralError(strRoutine, ex)
		End Try
	End Sub
	
	
	''' <summary>
	''' Mirrors the front for the back. The dart is placed from center back, the flare angle signs
	''' are swapped and notches are circles instead of rectangles. This method has no Try block, so
	''' exceptions reach the caller.
	''' </summary>
	Friend Sub FlaredCasingGoredSkirtBack()
		Dim PointX, pt1 As Point2d
		' Position
		gActiveCAD.SetLayer(-1, 112)
		gActiveCAD.SetColor(-1, colLBack)
		
		GetSkirtDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FSideHip, BSideHip, FCwd, BCwd, FWaist, BWaist, FDart, BDart)
		' Fills CbHem and BSideHem. CbHem.Y gives the first level for both back hem points, which
		' are reset to 0 further down.
		CalcBackSkirtHemline(CbHem, BSideHip, BSideHem)
		
		Locate(CbWaistPt, BSideWaist, udtSetting.BDartPosition, LDart1)
		' As on the front, both dart legs share one waist point and the tip lies LBDartLength
		' straight below it.
		RDart1.X = LDart1.X
		RDart1.Y = LDart1.Y
		
		DartPt1.X = RDart1.X
		DartPt1.Y = LDart1.Y - udtSetting.LBDartLength
		
		BCenterHem.X = DartPt1.X
		BCenterHem.Y = CbHem.Y
		SideBackHem.X = DartPt1.X
		SideBackHem.Y = CbHem.Y
		
		DrawSkirtGoredBackCasing(CbWaistPt, BSideWaist, LDart1, BSideHip)
		SkirtBackSeams(CbWaistPt, CbHem)
		
		'****************************************
		' DRAW SIDE BACK PIECE
		' ****************************************
		gActiveCAD.SetLayer(-1, 113)
		gActiveCAD.SetColor(-1, colLSBack)
		
		Select Case udtStyle.LWaist
			' For waist styles 1, 6, 9 and 12, the waist line from FSideWaist to the dart is drawn
			' on the side back layer.
			Case 1, 6, 9, 12
				' Draw Waist Line from the Front Waist to Dart
				AddLineBP(FSideWaist, LDart1)
		End Select
		
		BCenterHem.X = DartPt1.X
		BCenterHem.Y = 0
		SideBackHem.X = DartPt1.X
		SideBackHem.Y = 0
		
		' Draw Dart
		If udtSetting.FlareDepth = 0 Then
			
			PointX.X = DartPt1.X
			PointX.Y = DartPt1.Y
			pt1.X = BSideWaist.X
			pt1.Y = BSideWaist.Y
			dpP1.X = BSideWaist.X
			dpP1.Y = SideBackHem.Y
			
			dAngle = INCHtoRAD(BSideWaist, dpP1, udtSetting.HemFlare / 3)
			
			AddLineBP(RDart1, DartPt1)
			
			FilledCircleMarking(DartPt1)
			
			'Bottom Side
			LegLength = LINELENGTH(BSideHem, BSideWaist)
			' The back reverses the front's signs: the side seam gets +dAngle and the dart edge
			' gets -dAngle.
			LinePt(BSideWaist, BSideHem, LegLength, dAngle, BSideHem)
			
			AddLineBP(BSideWaist, BSideHem)
			
			'Top
			LegLength = LINELENGTH(PointX, SideBackHem)
			LinePt(PointX, SideBackHem, LegLength, -dAngle, SideBackHem)
			AddLineBP(PointX, SideBackHem)
			
		ElseIf udtSetting.FlareDepth < udtSetting.HipDepth Then
			
			PointX.X = DartPt1.X
			PointX.Y = DartPt1.Y
			
			dpP1.X = BSideHip.X
			dpP1.Y = BSideHip.Y + 0.25
			LocatePtArc(BSideWaist, dpP1, BSideHip, udtSetting.FlareDepth, pt1)
			
			dpP1.X = pt1.X
			dpP1.Y = pt1.Y + 0.25
			AddArcBP(BSideWaist, dpP1, pt1)
			
			dpP1.X = pt1.X
			dpP1.Y = SideBackHem.Y
			dAngle = INCHtoRAD(pt1, dpP1, udtSetting.HemFlare / 3)
			
			LegLength = LINELENGTH(pt1, dpP1)
			LinePt(pt1, dpP1, LegLength, dAngle, BSideHem)
			
			AddLineBP(pt1, BSideHem)
			
			AddLineBP(RDart1, DartPt1)
			
			If udtSetting.FlareDepth >= udtSetting.LBDartLength Then
				
				PointX.X = DartPt1.X
				PointX.Y = DartPt1.Y
				
				LegLength = LINELENGTH(PointX, SideBackHem)
				LinePt(PointX, SideBackHem, LegLength, -dAngle, SideBackHem)
				AddLineBP(PointX, SideBackHem)
				
				FilledCircleMarking(DartPt1)
			Else
				
				PointX.X = DartPt1.X
				PointX.Y = DartPt1.Y
				
				LegLength = LINELENGTH(PointX, SideBackHem)
				LinePt(PointX, SideBackHem, LegLength, -dAngle, SideBackHem)
				AddLineBP(PointX, SideBackHem)
			End If
			
		ElseIf udtSetting.FlareDepth = udtSetting.HipDepth Then
			
			dpP1.X = BSideHip.X
			dpP1.Y = BSideHip.Y + 0.25
			' pt1 is found here, but this branch starts the flare at BSideHip. pt1 is used
			' afterwards only when it is passed to DrawFlaredGoredBackHemline.
			LocatePtArc(BSideWaist, dpP1, BSideHip, udtSetting.FlareDepth, pt1)
			
			dpP1.X = BSideHip.X
			dpP1.Y = BSideHip.Y + 0.25
			Select Case udtStyle.LClosure
				Case 15
					DrawMarkings(BSideWaist, BSideHip)
				Case Else
					AddLineBP(BSideWaist, BSideHip)
			End Select
			
			dpP1.X = BSideHip.X
			dpP1.Y = SideBackHem.Y
			dAngle = INCHtoRAD(BSideHip, dpP1, udtSetting.HemFlare / 3)
			
			LegLength = LINELENGTH(BSideHip, dpP1)
			LinePt(BSideHip, dpP1, LegLength, dAngle, BSideHem)
			
			AddLineBP(BSideHip, BSideHem)
			
			If udtSetting.FlareDepth >= udtSetting.LBDartLength Then
				
				PointX.X = DartPt1.X
				' When the flare starts at or below the dart tip, the dart edge runs straight to
				' hip level before flaring.
				PointX.Y = BSideHip.Y
				
				LegLength = LINELENGTH(PointX, SideBackHem)
				LinePt(PointX, SideBackHem, LegLength, -dAngle, SideBackHem)
				
				AddLineBP(RDart1, DartPt1)
				AddLineBP(DartPt1, PointX)
				AddLineBP(PointX, SideBackHem)
				
				FilledCircleMarking(DartPt1)
			Else
				
				PointX.X = DartPt1.X
				PointX.Y = DartPt1.Y
				
				LegLength = LINELENGTH(PointX, SideBackHem)
				LinePt(PointX, SideBackHem, LegLength, -dAngle, SideBackHem)
				
				AddLineBP(RDart1, DartPt1)
				AddLineBP(PointX, SideBackHem)
				
				FilledCircleMarking(DartPt1)
			End If
			
		ElseIf udtSetting.FlareDepth > udtSetting.HipDepth Then
			
			dpP1.X = BSideHip.X
			dpP1.Y = BSideHip.Y + 0.25
			Select Case udtStyle.LClosure
				Case 15
					DrawMarkings(BSideWaist, BSideHip)
				Case Else
					AddLineBP(BSideWaist, BSideHip)
			End Select
			
			' The flare starts FlareDepth - HipDepth below BSideHip, along the side-seam
			' direction. BSideHem is then overwritten by the flared end.
			Locate(BSideHip, BSideHem, udtSetting.FlareDepth - udtSetting.HipDepth, pt1)
			
			AddLineBP(BSideHip, pt1)
			
			dpP1.X = pt1.X
			dpP1.Y = SideBackHem.Y
			
			dAngle = INCHtoRAD(pt1, dpP1, udtSetting.HemFlare / 3)
			LegLength = LINELENGTH(pt1, dpP1)
			
			LinePt(pt1, dpP1, LegLength, dAngle, BSideHem)
			
			AddLineBP(pt1, BSideHem)
			
			AddLineBP(RDart1, DartPt1)
			FilledCircleMarking(DartPt1)
			
			PointX.X = DartPt1.X
			PointX.Y = pt1.Y
			
			AddLineBP(DartPt1, PointX)
			
			LegLength = LINELENGTH(PointX, SideBackHem)
			
			Call LinePt(PointX, SideBackHem, LegLength, -dAngle, SideBackHem)
			AddLineBP(PointX, SideBackHem)
			
		End If
		
		' Draw Hemline
		dpP1.X = SideBackHem.X + 3
		dpP1.Y = SideBackHem.Y - 0.25
		DrawHemline(BSideHem, SideBackHem)
		' The hem arc's midpoint is 3 to the right of the dart-side hem (the front used -3) and
		' 0.25 lower. Its arc length starts the back hem total.
		gdBHemline = LENGTHOFARC(SideBackHem, dpP1, BSideHem)
		
		' Calculate Back Waist Length
		gdBWaistLength = gdBodyWidth - (System.Math.Abs(LDart1.X)) + LINELENGTH(RDart1, BSideWaist)
		
		dpP0.X = LDart1.X + 2
		dpP0.Y = LDart1.Y - 2
		dpP1.X = LDart1.X + 2
		dpP1.Y = BSideHem.Y + 2
		DrawGrainline(dpP0, dpP1)
		
		' Connect Dart to CenterBackHem
		gActiveCAD.SetLayer(-1, 112)
		gActiveCAD.SetColor(-1, colLBack)
		
		' Connects the center back piece along the dart, using dAngle from the side-piece branch
		' with the sign opposite to the side back's dart edge.
		If udtSetting.FlareDepth = 0 Then
			
			AddLineBP(LDart1, DartPt1)
			
			FilledCircleMarking(DartPt1)
			
			BCenterHem.X = DartPt1.X
			BCenterHem.Y = BCenterHem.Y
			
			LegLength = LINELENGTH(DartPt1, BCenterHem)
			Call LinePt(DartPt1, BCenterHem, LegLength, dAngle, BCenterHem)
			AddLineBP(DartPt1, BCenterHem)
			
			If udtStyle.NumGores = 2 Then
				LegLength = LINELENGTH(CbWaistPt, CbHem)
				Call LinePt(CbWaistPt, CbHem, LegLength, -dAngle, CbHem)
				AddLineBP(CbWaistPt, CbHem)
			End If
		ElseIf udtSetting.FlareDepth <= udtSetting.LBDartLength Then
			
			AddLineBP(LDart1, DartPt1)
			FilledCircleMarking(DartPt1)
			
			BCenterHem.X = DartPt1.X
			BCenterHem.Y = BCenterHem.Y
			
			LegLength = LINELENGTH(DartPt1, BCenterHem)
			Call LinePt(DartPt1, BCenterHem, LegLength, dAngle, BCenterHem)
			AddLineBP(DartPt1, BCenterHem)
			
			If udtStyle.NumGores = 2 Then
				LegLength = LINELENGTH(CbWaistPt, CbHem)
				Call LinePt(CbWaistPt, CbHem, LegLength, -dAngle, CbHem)
				AddLineBP(CbWaistPt, CbHem)
			End If
		Else
			
			AddLineBP(LDart1, DartPt1)
			FilledCircleMarking(DartPt1)
			
			' Only X is reset here. PointX.Y keeps the flare-start level written by the side-piece
			' branch, so that branch must run first.
			PointX.X = DartPt1.X
			
			AddLineBP(DartPt1, PointX)
			
			BCenterHem.X = PointX.X
			BCenterHem.Y = BCenterHem.Y
			
			LegLength = LINELENGTH(PointX, BCenterHem)
			Call LinePt(PointX, BCenterHem, LegLength, dAngle, BCenterHem)
			AddLineBP(PointX, BCenterHem)
			
			If udtStyle.NumGores = 2 Then
				' With two gores, the center back drops vertically from CbWaistPt to that level
				' and then flares to CbHem.
				dpP1.X = CbWaistPt.X
				dpP1.Y = PointX.Y
				AddLineBP(CbWaistPt, dpP1)
				LegLength = LINELENGTH(dpP1, CbHem)
				Call LinePt(dpP1, CbHem, LegLength, -dAngle, CbHem)
				AddLineBP(dpP1, CbHem)
			End If
		End If
		
		DrawHemline(CbHem, BCenterHem)
		' The total back hem is the side-piece arc plus the center-back hem segment plus
		' gdBHemlineExt.
		gdBHemline = gdBHemline + LINELENGTH(CbHem, BCenterHem) + gdBHemlineExt
		
		dpP0.X = LDart1.X + 2
		dpP0.Y = LDart1.Y - 2
		dpP1.X = LDart1.X + 2
		dpP1.Y = BSideHem.Y + 2
		
		' Locate and draw ease
		If udtSetting.SeamAll > 0 Then DrawFlaredGoredBackHemline(CbHem, DartPt1, DartPt1, pt1, BCenterHem, SideBackHem, BSideHem)
		
		' Add Seams to Back Skirt
		' LBack seamlines entirely to LSBack
		If udtSetting.SeamAll > 0 Then
			AddSeams(112, colLBack, True)
			' Seam allowances are added for the center back and then for the side back.
			AddSeams(113, colLSBack, True)
		End If
		
		' BACK LABEL
		dpP0.X = -(gdBodyWidth - 1)
		dpP0.Y = CbWaistPt.Y - 4
		gsPieceName = "Skirt Back"
		DrawText(dpP0, 112)
		
		dpP0.X = RDart1.X + 1
		dpP0.Y = CbWaistPt.Y - 4
		gsPieceName = "Skirt Side Back"
		DrawText(dpP0, 113)
		
		dpP0.X = - 20
		dpP0.Y = 0
		' The side back gets an offset of -20 in X and the center back gets -35, so the two back
		' layers are moved by different amounts.
		SeparatePieces(113, dpP0)
		
		dpP0.X = - 35
		dpP0.Y = 0
		SeparatePieces(112, dpP0)
	End Sub
End Module
