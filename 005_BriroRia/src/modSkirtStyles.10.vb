Option Strict Off
Option Explicit On

Partial Module modSkirtStyles
	
	Friend Sub ChevronSkirtFront()
		' These locals hide the module fields of the same names, so the dart points passed to
		' DrawElasticFrontSkirtDarts in FlouncedSkirtFront are never set here.
		Dim LDart1 As Point2d
		Dim DartPt1 As Point2d
		Dim LDart2 As Point2d
		
		gActiveCAD.SetLayer(-1, 108)
		
		gActiveCAD.SetColor(-1, colLFront)
		
		GetHip(FHip, BHip)
		CfWaistPt.X = 0#
		CfWaistPt.Y = udtSetting.SkirtFinLength - udtSetting.LYokeDepth - 4
		
		FSideWaist.X = - FHip
		FSideWaist.Y = udtSetting.SkirtFinLength - udtSetting.LYokeDepth
		
		' Only one to three tiers are handled; any other count leaves the dart points at zero and
		' sets no copy count.
		Select Case udtStyle.NumTiers
			
			Case 1
				
				CfHem.X = 0#
				CfHem.Y = FSideWaist.Y - 4
				
				LDart1.X = 0#
				' More tiers raise the dart point toward the waist. With FSideWaist.Y = 24 it
				' lands at 16, 17.98 or 19.2 for one, two or three tiers.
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
		' Each copy count must be set right after the waist line is added, because Last reads
		' whichever entity was drawn most recently.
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
		
		If udtSetting.SeamAll > 0 Then
			AddSeams(108, colLFront)
		End If
		
		dpP0.X = - 3
		dpP0.Y = CfWaistPt.Y - 0.25
		gsPieceName = "Skirt Front"
		DrawText(dpP0, 108)
		
		dpP0.Y = dpP0.Y - 1.5
		Select Case udtStyle.NumTiers
			Case 1
				Select Case udtStyle.LClosure
					' Closures 4 and 5 cut the front on the fold; every other closure cuts it
					' flat.
					Case 4, 5
						gsPieceName = "Cut 3 On Fold"
					Case Else
						gsPieceName = "Cut 3"
				End Select
			Case 2
				Select Case udtStyle.LClosure
					Case 4, 5
						gsPieceName = "Cut 4 On Fold"
					Case Else
						gsPieceName = "Cut 4"
				End Select
			Case 3
				Select Case udtStyle.LClosure
					Case 4, 5
						gsPieceName = "Cut 5 On Fold"
					Case Else
						gsPieceName = "Cut 5"
				End Select
		End Select
		
		DrawTextToAngle(dpP0, 0)
		' The back is drawn while the front is still on the sheet, so the SeparatePieces call at
		' the end of ChevronSkirtBack moves both layers apart after both are built.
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
		
		' Closure 4 gives a plain centre back line; every other closure draws a fold line marked
		' as a mirror line.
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
					Call SetNumCopiesXData(glEHandle0, 5)
				End If
			Case 2
				bReturnVal = gActiveCAD.Last(glEHandle0)
				If bReturnVal = True Then
					Call SetNumCopiesXData(glEHandle0, 6)
				End If
			Case 3
				bReturnVal = gActiveCAD.Last(glEHandle0)
				If bReturnVal = True Then
					Call SetNumCopiesXData(glEHandle0, 7)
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
		' Copy counts are set in XData as 2, 3 or 4 on the front and 5, 6 or 7 on the back, while
		' the labels say Cut 3, 4 or 5.
		dpP0.Y = dpP0.Y - 1.5
		Select Case udtStyle.NumTiers
			Case 1
				Select Case udtStyle.LClosure
					' The back labels are the reverse of the front: closure 4 is cut flat and
					' every other closure is cut on the fold.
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
		dpP0.X = - 4
		dpP0.Y = 0
		SeparatePieces(112, dpP0)
	End Sub
	'*********************************************************************
	'* Date: 15/02/05             FLOUNCES
	'*********************************************************************
	
	Friend Sub FlouncedSkirtFront()
		Dim dFlounceHeight As Double
		
		Try
			gActiveCAD.SetLayer(-1, 108)
			
			gActiveCAD.SetColor(-1, colLFront)
			
			Select Case giGarmentType
				Case 3
					' The two dimension routines take the same outputs in different orders, so
					' each argument list must keep its own order.
					Call GetDressSkirtDimensions(FSideWaist, BSideWaist, CfWaistPt, CbWaistPt, FSideHip, BSideHip, FWaist, BWaist, FCwd, BCwd, FDart, BDart)
				Case Else
					Call GetSkirtDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FSideHip, BSideHip, FCwd, BCwd, FWaist, BWaist, FDart, BDart)
			End Select
			
			Select Case udtStyle.LWaist
				Case 3
					Call DrawSkirtFrontCasing((CfWaistPt), (FSideWaist), (FSideHip))
				Case 8
					Call DrawElasticFrontSkirtDarts(FSideWaist, RDart1, LDart1, DartPt1, RDart2, LDart2, DartPt2)
				Case Else
					If udtStyle.NumFWaistDarts = 1 Then
						Call DrawOneFrontSkirtDart()
					ElseIf udtStyle.NumFWaistDarts = 2 Then 
						Call DrawTwoFrontSkirtDarts()
					ElseIf udtStyle.NumFWaistDarts = 3 Then 
						Call DrawThreeFrontSkirtDarts()
					Else
						AddLineBP(CfWaistPt, FSideWaist)
						gdFWaistLength = LINELENGTH(CfWaistPt, FSideWaist)
					End If
			End Select
			
			' The layer and colour are set again because the waist routines above may have left a
			' different layer or colour active.
			gActiveCAD.SetLayer(-1, 108)
			
			gActiveCAD.SetColor(-1, colLFront)

			FSideHem.X = FSideHip.X
			FSideHem.Y = 0#
			
			dpP0.X = 0#
			dpP0.Y = CfWaistPt.Y
			dpP1.X = 0#
			dpP1.Y = FSideHem.Y
			' The hem starts at Y = 0, so LegLength equals CfWaistPt.Y.
			LegLength = LINELENGTH(dpP0, dpP1)
			Select Case udtStyle.NumTiers
				
				Case 1
					
					' The length below the hip is split into tiers plus two equal bands. With
					' LegLength 30 and HipDepth 8 and one tier, each band is 7.33. Tier marks go
					' at 7.33 and the hem at 14.67 below the hip, and the last band becomes the
					' flounce.
					dFlounceHeight = (LegLength - udtSetting.HipDepth) / 3
					
					dpP0.X = 0#
					dpP0.Y = CfWaistPt.Y - udtSetting.HipDepth
					dpP1.X = 0#
					dpP1.Y = FSideHem.Y
					' The extra parentheses pass copies, so Locate cannot change dpP0 or dpP1 even
					' through a ByRef parameter.
					Call Locate((dpP0), (dpP1), dFlounceHeight, P0)
					Call Locate((dpP0), (dpP1), dFlounceHeight * 2, P1)
					
					dpP0.X = 0#
					dpP0.Y = FSideHip.Y
					Call DrawMarkings((dpP0), (FSideHip))
					dpP0.X = FSideHip.X
					dpP0.Y = P0.Y
					Call DrawMarkings((P0), (dpP0))
					
					FSideHem.X = FSideHip.X
					FSideHem.Y = P1.Y
					Call DrawCF((CfWaistPt), (P1))
					
					' The mirror tag must come right after the centre front line is drawn, before
					' the short seam allowance extensions are added.
					bReturnVal = gActiveCAD.Last(glEHandle0)
					If bReturnVal = True Then
						Call SetMirrorLineXData(glEHandle0)
					End If
					
					dpP0.X = CfWaistPt.X
					dpP0.Y = CfWaistPt.Y + udtSetting.SeamAll
					
					DrawCF(CfWaistPt, dpP0)
					
					dpP0.X = CfWaistPt.X
					dpP0.Y = P1.Y - udtSetting.SeamAll
					DrawCF(P1, dpP0)
					
				Case 2
					
					dFlounceHeight = (LegLength - udtSetting.HipDepth) / 4
					
					dpP0.X = 0#
					dpP0.Y = CfWaistPt.Y - udtSetting.HipDepth
					dpP1.X = 0#
					dpP1.Y = FSideHem.Y
					Call Locate((dpP0), (dpP1), dFlounceHeight, P0)
					Call Locate((dpP0), (dpP1), dFlounceHeight * 2, P1)
					Call Locate((dpP0), (dpP1), dFlounceHeight * 3, P2)
					
					dpP0.X = 0#
					dpP0.Y = FSideHip.Y
					Call DrawMarkings((dpP0), (FSideHip))
					dpP0.X = FSideHip.X
					dpP0.Y = P0.Y
					Call DrawMarkings((P0), (dpP0))
					dpP0.X = FSideHip.X
					dpP0.Y = P1.Y
					Call DrawMarkings((P1), (dpP0))
					
					FSideHem.X = FSideHip.X
					FSideHem.Y = P2.Y
					Call DrawCF((CfWaistPt), (P2))
					
					bReturnVal = gActiveCAD.Last(glEHandle0)
					If bReturnVal = True Then
						Call SetMirrorLineXData(glEHandle0)
					End If
					
					dpP0.X = CfWaistPt.X
					dpP0.Y = CfWaistPt.Y + udtSetting.SeamAll
					
					DrawCF(CfWaistPt, dpP0)
					
					dpP0.X = CfWaistPt.X
					dpP0.Y = P2.Y - udtSetting.SeamAll
					DrawCF(P2, dpP0)
					
				Case 3
					
					dFlounceHeight = (LegLength - udtSetting.HipDepth) / 5
					
					dpP0.X = 0#
					dpP0.Y = CfWaistPt.Y - udtSetting.HipDepth
					dpP1.X = 0#
					dpP1.Y = FSideHem.Y
					Call Locate((dpP0), (dpP1), dFlounceHeight, P0)
					Call Locate((dpP0), (dpP1), dFlounceHeight * 2, P1)
					Call Locate((dpP0), (dpP1), dFlounceHeight * 3, P2)
					Call Locate((dpP0), (dpP1), dFlounceHeight * 4, P3)
					
					dpP0.X = 0#
					dpP0.Y = FSideHip.Y
					Call DrawMarkings((dpP0), (FSideHip))
					dpP0.X = FSideHip.X
					dpP0.Y = P0.Y
					Call DrawMarkings((P0), (dpP0))
					dpP0.X = FSideHip.X
					dpP0.Y = P1.Y
					Call DrawMarkings((P1), (dpP0))
					dpP0.X = FSideHip.X
					dpP0.Y = P2.Y
					Call DrawMarkings((P2), (dpP0))
					
					FSideHem.X = FSideHip.X
					FSideHem.Y = P3.Y
					Call DrawCF((CfWaistPt), (P3))
					
					bReturnVal = gActiveCAD.Last(glEHandle0)
					If bReturnVal = True Then
						Call SetMirrorLineXData(glEHandle0)
					End If
					
					dpP0.X = CfWaistPt.X
					dpP0.Y = CfWaistPt.Y + udtSetting.SeamAll
					
					DrawCF(CfWaistPt, dpP0)
					
					dpP0.X = CfWaistPt.X
					dpP0.Y = P3.Y - udtSetting.SeamAll
					DrawCF(P3, dpP0)
					
			End Select
			
			' Waist fit 3 gives a straight side from waist to hem; every other fit curves through
			' a point 0.25 above the hip.
			Select Case udtStyle.WaistFit
				Case 3
					AddLineBP(FSideWaist, FSideHem)
				Case Else
					dpP1.X = FSideHip.X
					dpP1.Y = FSideHip.Y + 0.25
					Call AddArcBP((FSideWaist), (dpP1), (FSideHip))
					AddLineBP(FSideHip, FSideHem)
			End Select
			
			Call FilledRectangleMarking((FSideHip))
			
			dpP1.X = 0#
			dpP1.Y = FSideHem.Y
			AddLineBP(FSideHem, dpP1)
			gdFHemline = LINELENGTH(FSideHem, dpP1)
			
			If udtSetting.SeamAll > 0 Then
				dpP0.X = CfWaistPt.X
				dpP0.Y = CfWaistPt.Y + udtSetting.SeamAll
				
				Call DrawCF(CfWaistPt, dpP0)
				
				Call AddSeams(108, colLFront, True)
			End If
			
			dpP0.X = FSideHip.X / 2
			dpP0.Y = CfWaistPt.Y - 4
			gsPieceName = "Skirt Front"
			
			Call DrawStyleText(dpP0, 108)
			
			' The back is drawn before the flounce, and the flounce routine uses dFlounceHeight.
			' If the tier count is outside one to three, that height is 0.
			FlouncedSkirtBack()
			
			Select Case udtStyleText.SkirtFlounce
				Case "Circular"
					CircularRuffles(dFlounceHeight)
				Case "Gathered"
					StraightRuffles(dFlounceHeight)
				Case "Pleated"
					KnifePleatedHem(dFlounceHeight)
				Case "Handkerchief"
					HandkerchiefFlounce(dFlounceHeight)
				Case "Petal"
					' The front width is the absolute hip X. The back width is taken from
					' gdBodyWidth, because back pieces are placed with centre back at X =
					' -gdBodyWidth.
					PetalHemline(dFlounceHeight, Math.Abs(FSideHip.X), gdBodyWidth - Math.Abs(BSideHip.X))
			End Select
			
		Catch ex As Exception
			Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
			GeneralError(sProcName, ex)
		End Try
	End Sub
	
End Module
