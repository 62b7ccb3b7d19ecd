' Draws the front and back pieces of a tiered chevron skirt into the active CAD drawing, each on
' its own layer (108 front, 112 back) and colour. Each sub builds a four-sided outline from the
' hip split and the finished length less the yoke depth. It tags the centre and waist lines with
' XData and adds seams and labels. The two subs share module-level points, gsPieceName, dpP0,
' glEHandle0 and bReturnVal. The front finishes by calling the back, and the back ends with
' SeparatePieces.
Option Strict Off
Option Explicit On

Partial Module modSkirtStyles
	
	Friend Sub ChevronSkirtFront()
		Dim LDart1 As Point2d
		Dim DartPt1 As Point2d
		Dim LDart2 As Point2d
		
		gActiveCAD.SetLayer(-1, 108)
		
		gActiveCAD.SetColor(-1, colLFront)
		
		GetHip(FHip, BHip)
		CfWaistPt.X = 0#
		' Centre front sits 4 below the side waist, which gives the chevron its slope. For
		' example, a finished length of 24 and a yoke depth of 4 put the side waist at Y 20 and
		' the centre front waist at Y 16.
		CfWaistPt.Y = udtSetting.SkirtFinLength - udtSetting.LYokeDepth - 4
		
		FSideWaist.X = - FHip
		FSideWaist.Y = udtSetting.SkirtFinLength - udtSetting.LYokeDepth
		
		' The divisor (1.5, 1.335 or 1.25 for 1 to 3 tiers) places the lower edge, which keeps the
		' same 4 drop toward centre. With side waist Y 20 and one tier, DartPt1.Y is 13.33 and
		' LDart1.Y is 9.33. Any other tier count matches no case, so the locals keep their initial
		' values.
		Select Case udtStyle.NumTiers
			
			Case 1
				
				CfHem.X = 0#
				CfHem.Y = FSideWaist.Y - 4
				
				LDart1.X = 0#
				LDart1.Y = FSideWaist.Y / 1.5 - 4
				
				LDart2.X = - FHip
				LDart2.Y = FSideWaist.Y
				
				DartPt1.X = - FHip
				DartPt1.Y = FSideWaist.Y / 1.5
			Case 2
				
				CfHem.X = 0#
				CfHem.Y = FSideWaist.Y - 4
				
				LDart1.X = 0#
				LDart1.Y = FSideWaist.Y / 1.335 - 4
				
				LDart2.X = - FHip
				LDart2.Y = FSideWaist.Y
				
				DartPt1.X = - FHip
				DartPt1.Y = FSideWaist.Y / 1.335
			Case 3
				
				CfHem.X = 0#
				CfHem.Y = FSideWaist.Y - 4
				
				LDart1.X = 0#
				LDart1.Y = FSideWaist.Y / 1.25 - 4
				
				LDart2.X = - FHip
				LDart2.Y = FSideWaist.Y
				
				DartPt1.X = - FHip
				DartPt1.Y = FSideWaist.Y / 1.25
				
		End Select
		' Closures 0, 4 and 5 draw the centre front with DrawCF and tag it as a mirror line. Every
		' other closure draws a plain line.
		Select Case udtStyle.LClosure
			
			Case 0, 4, 5
				DrawCF(CfWaistPt, LDart1)
				bReturnVal = gActiveCAD.Last(glEHandle0)
				If bReturnVal = True Then
					Call SetMirrorLineXData(glEHandle0)
				End If
			Case Else
				AddLineBP(CfWaistPt, LDart1)
		End Select
		
		AddLineBP(FSideWaist, CfWaistPt)
		' gActiveCAD.Last returns the handle of the newest entity, so this must directly follow
		' the waist line above. If Last fails, the copy count is skipped.
		Select Case udtStyle.NumTiers
			Case 1
				bReturnVal = gActiveCAD.Last(glEHandle0)
				If bReturnVal = True Then
					Call SetNumCopiesXData(glEHandle0, 2)
				End If
			Case 2
				bReturnVal = gActiveCAD.Last(glEHandle0)
				If bReturnVal = True Then
					Call SetNumCopiesXData(glEHandle0, 3)
				End If
			Case 3
				bReturnVal = gActiveCAD.Last(glEHandle0)
				If bReturnVal = True Then
					Call SetNumCopiesXData(glEHandle0, 4)
				End If
		End Select
		AddLineBP(FSideWaist, DartPt1)
		AddLineBP(LDart1, DartPt1)
		
		' Seams are added only when SeamAll is positive, on the same layer and colour as the
		' outline.
		If udtSetting.SeamAll > 0 Then
			AddSeams(108, colLFront)
		End If
		
		dpP0.X = - 3
		' The name label sits just below the centre front waist, and the cut label sits a further
		' 1.5 below it.
		dpP0.Y = CfWaistPt.Y - 0.25
		gsPieceName = "Skirt Front"
		DrawText(dpP0, 108)
		
		dpP0.Y = dpP0.Y - 1.5
		Select Case udtStyle.NumTiers
			Case 1
				Select Case udtStyle.LClosure
					' Closures 0, 4 and 5 cut the front on the fold; every other closure cuts
					' it flat.
					Case 0, 4, 5
						gsPieceName = "Cut 3 On Fold"
					Case Else
						gsPieceName = "Cut 3"
				End Select
			Case 2
				Select Case udtStyle.LClosure
					Case 0, 4, 5
						gsPieceName = "Cut 4 On Fold"
					Case Else
						gsPieceName = "Cut 4"
				End Select
			Case 3
				Select Case udtStyle.LClosure
					Case 0, 4, 5
						gsPieceName = "Cut 5 On Fold"
					Case Else
						gsPieceName = "Cut 5"
				End Select
		End Select
		
		DrawTextToAngle(dpP0, 0)
		ChevronSkirtBack ' have to call Sub prior to the separation of the pieces so that it is calculated twice.
	End Sub
	
	Friend Sub ChevronSkirtBack()
		Dim RDart1 As Point2d
		Dim RDart2 As Point2d
		Dim DartPt2 As Point2d
		
		gActiveCAD.SetLayer(-1, 112)
		
		gActiveCAD.SetColor(-1, colLBack)
		
		GetHip(FHip, BHip)
		CbWaistPt.Y = udtSetting.SkirtFinLength - udtSetting.LYokeDepth - 4
		
		' The back lies left of the front. Centre back is at -gdBodyWidth and the side at
		' -(gdBodyWidth - BHip). For example, a body width of 20 and BHip of 9 give -20 and -11,
		' so the piece is 9 wide.
		BSideWaist.X = - (gdBodyWidth - BHip)
		BSideWaist.Y = udtSetting.SkirtFinLength - udtSetting.LYokeDepth
		
		Select Case udtStyle.NumTiers
			
			Case 1
				CbWaistPt.X = - gdBodyWidth
				CbHem.X = - gdBodyWidth
				CbHem.Y = BSideWaist.Y - 4
				
				RDart1.X = - gdBodyWidth
				RDart1.Y = BSideWaist.Y / 1.5 - 4
				
				RDart2.X = - (gdBodyWidth - BHip)
				RDart2.Y = BSideWaist.Y
				
				DartPt2.X = - (gdBodyWidth - BHip)
				DartPt2.Y = BSideWaist.Y / 1.5
			Case 2
				CbWaistPt.X = - gdBodyWidth
				CbHem.X = - gdBodyWidth
				CbHem.Y = BSideWaist.Y - 4
				
				RDart1.X = - gdBodyWidth
				RDart1.Y = BSideWaist.Y / 1.335 - 4
				
				RDart2.X = - (gdBodyWidth - BHip)
				RDart2.Y = BSideWaist.Y
				
				DartPt2.X = - (gdBodyWidth - BHip)
				DartPt2.Y = BSideWaist.Y / 1.335
			Case 3
				CbWaistPt.X = - gdBodyWidth
				CbHem.X = - gdBodyWidth
				CbHem.Y = BSideWaist.Y - 4
				
				RDart1.X = - gdBodyWidth
				RDart1.Y = BSideWaist.Y / 1.25 - 4
				
				RDart2.X = - (gdBodyWidth - BHip)
				RDart2.Y = BSideWaist.Y
				
				DartPt2.X = - (gdBodyWidth - BHip)
				DartPt2.Y = BSideWaist.Y / 1.25
				
		End Select
		
		' On the back only closure 4 draws a plain centre line. Every other value, including 0 and
		' 5, goes through DrawCB with a mirror tag, and the cut labels below follow the same
		' split.
		Select Case udtStyle.LClosure
			Case 4
				AddLineBP(CbWaistPt, RDart1)
			Case Else
				DrawCB(CbWaistPt, RDart1)
				bReturnVal = gActiveCAD.Last(glEHandle0)
				If bReturnVal = True Then
					Call SetMirrorLineXData(glEHandle0)
				End If
		End Select
		
		AddLineBP(BSideWaist, CbWaistPt)
		Select Case udtStyle.NumTiers
			Case 1
				bReturnVal = gActiveCAD.Last(glEHandle0)
				If bReturnVal = True Then
					Call SetNumCopiesXData(glEHandle0, 2)
				End If
			Case 2
				bReturnVal = gActiveCAD.Last(glEHandle0)
				If bReturnVal = True Then
					Call SetNumCopiesXData(glEHandle0, 3)
				End If
			Case 3
				bReturnVal = gActiveCAD.Last(glEHandle0)
				If bReturnVal = True Then
					Call SetNumCopiesXData(glEHandle0, 4)
				End If
		End Select
		
		AddLineBP(BSideWaist, DartPt2)
		AddLineBP(RDart1, DartPt2)
		
		If udtSetting.SeamAll > 0 Then
			AddSeams(112, colLBack)
		End If
		
		dpP0.X = - (gdBodyWidth - 2)
		dpP0.Y = CbWaistPt.Y - 0.25
		gsPieceName = "Skirt Back"
		
		DrawText(dpP0, 112)
		' Copy counts are set in XData as 2, 3 or 4 on the front and the back, as the labels say Cut
		' 3, 4 or 5.
		dpP0.Y = dpP0.Y - 1.5
		Select Case udtStyle.NumTiers
			Case 1
				Select Case udtStyle.LClosure
					Case 4
						gsPieceName = "Cut 3"
					Case Else
						gsPieceName = "Cut 3 On Fold"
				End Select
			Case 2
				Select Case udtStyle.LClosure
					Case 4
						gsPieceName = "Cut 4"
					Case Else
						gsPieceName = "Cut 4 On Fold"
				End Select
			Case 3
				Select Case udtStyle.LClosure
					Case 4
						gsPieceName = "Cut 5"
					Case Else
						gsPieceName = "Cut 5 On Fold"
				End Select
		End Select
		
		DrawTextToAngle(dpP0, 0)
		' SeparatePieces runs last, once both outlines and labels exist, using the back layer and
		' the point (-4, 0).
		dpP0.X = - 4
		dpP0.Y = 0
		SeparatePieces(112, dpP0)
	End Sub
	'*********************************************************************
	'* Date: 15/02/05             FLOUNCES
	'*********************************************************************
	
End Module
