' Draws the front waist darts of a sheath as constant-width pleats, each made of two parallel legs
' and a center line, using DrawDartLeg and DrawDartCenter. It first decides from the garment type
' and length style whether the darts continue below the waist and how far the waist ends drop. It
' then loads lengths, dart points, waist and hip values through shared module state. A first pleat
' is drawn for certain front dart styles, and up to three more repeat beside it, each moved
' sideways and shortened at both ends. FUDartPoint, FLDartPoint and gbFDartHemInt are left changed
' when the routine returns.
Option Strict Off
Option Explicit On

Partial Module modSheathWaistDarts
	
	Friend Sub SheathFrontWaistPleats()
		
		Dim tmpShift As Double
		Dim tmpDiff As Double
		
		Dim NoHip As Boolean
		
		Dim dH As Double
		
		Dim dpInt As Point2d
		Dim dDist As Double
		
		' The flag is cleared first because, for garments that are neither NoHip nor type 3 at
		' length 4, nothing below sets it. Every later branch reads it to decide where the lower
		' legs end.
		gbFDartHemInt = False
		
		' NoHip True lets the pleats continue below the waist to a lower point, and dH is the
		' shared Y of the waist ends. Garment types not listed keep NoHip False and dH 0, so only
		' the part above the waist is drawn.
		Select Case giGarmentType
			Case 2, 4, 7
				
				NoHip = True
				dH = 0
				
			' Lengths 0 and 4 turn NoHip on, and lengths 1 and 2 lower the waist ends by the
			' blousing or raise-waist setting. Any length without a case keeps dH at 0; for
			' example, ULength 0 gives NoHip with dH 0.
			Case 3, 16, 19, 20
				
				Select Case udtStyle.ULength
					Case 0, 4
						NoHip = True
				End Select
				Select Case udtStyle.ULength
					Case 1
						dH = -(udtSetting.Blousing)
					Case 2
						dH = -(udtSetting.RaiseWaist)
					Case 4
						dH = 0
				End Select
				
			' Unlike the group above, length 4 here keeps NoHip False, so those pleats stop at the
			' waist.
			Case 5
				
				If udtStyle.ULength = 0 Then
					NoHip = True
				End If
				
				Select Case udtStyle.ULength
					Case 1
						dH = -udtSetting.Blousing
					Case 2
						dH = -udtSetting.RaiseWaist
					Case Else
						dH = 0
				End Select
				
		End Select
		
		' Nothing else in this routine sets the lengths, dart points, waist and hip values used
		' below, so these calls must come before any point is placed.
		GetSkirtFinLength(FrontFinLength, BackFinLength, SideFrontFinLength, SideBackFinLength)
		GetFrontDartPoint(FUDartPoint, FLDartPoint)
		GetWaist(FWaist, BWaist)
		GetHip(FHip, BHip)
		BustCupAdjustment(BustAdj)
		
		Select Case giFBodySide
			Case 0
				' Side 0 builds the half at negative X and side 1 mirrors it at positive X. The
				' waist point sits 0.75 inside the hip width.
				FSideWaist.X = -(FHip - 0.75)
				FSideWaist.Y = FrontFinLength
				FSideHip.X = -(FHip)
				FSideHip.Y = -(udtSetting.HipDepth)
			Case 1
				FSideWaist.X = FHip - 0.75
				FSideWaist.Y = FrontFinLength
				FSideHip.X = FHip
				FSideHip.Y = -(udtSetting.HipDepth)
		End Select
		
		' Other styles are floored at 0.125, so a tiny or negative computed width still gives a
		' visible pleat.
		Select Case udtStyleText.UStyle
			Case "Dress Shirt"
				FWDart = 0.5
			Case Else
				FWDart = GetFrontDartWidth(FWaist, FHip)
				If FWDart < 0.125 Then FWDart = 0.125
		End Select
		
		' CfHem and FSideHem form the hem line that FindInt and GetFrontDartPointHemInt intersect
		' with the dart.
		FSideHem.X = -(FHip)
		FSideHem.Y = SideFrontFinLength
		
		CfHem.X = 0
		CfHem.Y = FrontFinLength
		
		'Place waist dart
		WaistLeftDart.Y = dH
		' Both waist ends sit FWDart/2 either side of FUDartPoint.X, so the pleat is centered on
		' it; FUDartPoint.X = -4 with FWDart 1 gives -4.5 and -3.5.
		WaistRightDart.Y = dH
		
		Select Case giFBodySide
			Case 0
				WaistLeftDart.X = FUDartPoint.X - FWDart / 2
				WaistRightDart.X = FUDartPoint.X + FWDart / 2
			Case 1
				WaistLeftDart.X = FUDartPoint.X - FWDart / 2
				WaistRightDart.X = FUDartPoint.X + FWDart / 2
		End Select
		
		If giGarmentType = 3 And udtStyle.ULength = 4 Then
			Select Case udtStyle.FWaistStyle
				Case 1 'constant width--one dart
					' Y grows upward (the hip is at -HipDepth), so a hem above -LFDartLength means
					' the hem cuts the dart; the lower point is then set 0.5 above the hem.
					If CfHem.Y > -udtSetting.LFDartLength Then
						FLDartPoint.Y = CfHem.Y + 0.5
						gbFDartHemInt = True
					End If
				Case 2, 3
					' gbFDartHemInt is reset just before and read right after this call, so only
					' this call can have set it; FDartPt gives the hem point.
					GetFrontDartPointHemInt(WaistRightDart, FLDartPoint, CfHem, FSideHem, FDartPt)
					If gbFDartHemInt Then FLDartPoint.Y = FDartPt.Y + 0.5
			End Select
		Else
			' Other NoHip garments only record whether the hem cuts the dart; FLDartPoint is left
			' as loaded, and the legs are clipped with FindInt later.
			If NoHip Then
				If CfHem.Y > -udtSetting.LFDartLength Then
					gbFDartHemInt = True
				Else
					gbFDartHemInt = False
				End If
			End If
		End If
		
		' The waist ends are symmetric, so dDist equals FWDart. It stays fixed for every pleat, so
		' all pleats keep the same width after shifting.
		dDist = System.Math.Abs(WaistLeftDart.X - WaistRightDart.X)
		
		' Legs run parallel from the waist ends up to FUDartPoint's height. A point wrapped in
		' parentheses is passed as a copy, so DrawDartLeg cannot change it through a ByRef
		' parameter.
		Select Case udtStyle.FDarts
			Case 8, 9, 12, 13
				
				'right leg
				dpInt.X = FUDartPoint.X + dDist / 2
				dpInt.Y = FUDartPoint.Y
				DrawDartLeg((dpInt), WaistRightDart)
				
				'left leg
				dpInt.X = FUDartPoint.X - dDist / 2
				DrawDartLeg((dpInt), WaistLeftDart)
				
				dpP1.X = FUDartPoint.X
				dpP1.Y = WaistRightDart.Y
				DrawDartLeg((FUDartPoint), dpP1)
				
				' Type 3 at length 4 drops straight legs to FLDartPoint.Y. Other hem-crossing
				' cases end both legs on the hem, and otherwise the legs run down to FLDartPoint.
				If NoHip = True Then
					If gbFDartHemInt = True Then
						If giGarmentType = 3 And udtStyle.ULength = 4 Then
							'Right leg
							dpInt.X = WaistRightDart.X
							dpInt.Y = FLDartPoint.Y
							DrawDartLeg((WaistRightDart), dpInt)
							'left leg
							dpInt.X = WaistLeftDart.X
							dpInt.Y = FLDartPoint.Y
							DrawDartLeg((WaistLeftDart), dpInt)
							'hem
							dpP0.X = FUDartPoint.X
							dpP0.Y = WaistRightDart.Y
							dpP1.X = FUDartPoint.X
							dpP1.Y = dpInt.Y
							DrawDartLeg((dpP0), dpP1)
						Else
							FindInt(WaistRightDart, FLDartPoint, CfHem, FSideHem, gdpRightDartInt1)
							FindInt(WaistLeftDart, FLDartPoint, CfHem, FSideHem, gdpLeftDartInt1)
							' The left Y is forced to the right one so both legs end on one
							' horizontal line even where the hem slopes between CfHem and
							' FSideHem.
							gdpLeftDartInt1.Y = gdpRightDartInt1.Y
							'right leg
							dpInt.X = FLDartPoint.X + dDist / 2
							dpInt.Y = gdpRightDartInt1.Y
							DrawDartLeg((WaistRightDart), dpInt)
							'left leg
							dpInt.X = FLDartPoint.X - dDist / 2
							dpInt.Y = gdpLeftDartInt1.Y
							DrawDartLeg((WaistLeftDart), dpInt)
							'hem
							dpP0.X = FUDartPoint.X
							dpP0.Y = WaistRightDart.Y
							dpP1.X = FUDartPoint.X
							dpP1.Y = gdpRightDartInt1.Y
							DrawDartLeg((dpP0), dpP1)
						End If
					Else
						'right leg
						dpInt.X = FLDartPoint.X + dDist / 2
						dpInt.Y = FLDartPoint.Y
						DrawDartLeg((dpInt), WaistRightDart)
						'left leg
						dpInt.X = FLDartPoint.X - dDist / 2
						dpInt.Y = FLDartPoint.Y
						DrawDartLeg((dpInt), WaistLeftDart)
						'hem
						dpP0.X = FUDartPoint.X
						dpP0.Y = WaistRightDart.Y
						DrawDartCenter(dpP0, FLDartPoint)
					End If
				End If
				
		End Select
		
		' Types 3 and 5, except at length 4, switch to layer 102 and the front colour for styles
		' 8, 9 and 12; style 13 does not switch.
		Select Case giGarmentType
			Case 3, 5
				If udtStyle.ULength <> 4 Then
					Select Case udtStyle.FDarts
						Case 8, 9, 12
							gActiveCAD.SetLayer(-1, 102)
							gActiveCAD.SetColor(-1, colUSFront)
					End Select
				End If
		End Select
		
		' tmpShift is half a spacing that narrows as the count rises, and tmpDiff is how much each
		' extra pleat shrinks at each end; 3 darts give 1.75 and 0.75. Any other count leaves both
		' at 0, so the Y steps below change nothing and no extra pleat is drawn.
		Select Case udtStyle.NumFTorsoDarts
			Case 2
				tmpShift = 4.5 / 2
				tmpDiff = 1
			Case 3
				tmpShift = 3.5 / 2
				tmpDiff = 0.75
			Case 4
				tmpShift = 2.5 / 2
				tmpDiff = 0.5
		End Select
		
		' Each extra pleat moves the upper point down by tmpDiff and, unless the hem cuts the
		' dart, the lower point up. The changes accumulate, so with 3 darts the third pleat's top
		' is 1.5 lower than the first's.
		FUDartPoint.Y = FUDartPoint.Y - tmpDiff
		
		'No darts in last segment
		If gbFDartHemInt = False Then
			FLDartPoint.Y = FLDartPoint.Y + tmpDiff
		End If
		
		Select Case udtStyle.NumFTorsoDarts
			Case 2, 3, 4
				Select Case giFBodySide
					Case 0
						WaistLeftDart.X = WaistLeftDart.X - tmpShift
						WaistRightDart.X = WaistRightDart.X - tmpShift
						' Both sides leave FUDartPoint.X and FLDartPoint.X equal to the old
						' FLDartPoint.X moved by tmpShift, so the upper point is realigned over
						' the lower one. With FLDartPoint.X = -4 and shift 1.75, the second pleat
						' sits at -5.75 and the third at -7.5.
						FUDartPoint.X = FLDartPoint.X - tmpShift
						FLDartPoint.X = FUDartPoint.X
					Case 1
						WaistLeftDart.X = WaistLeftDart.X + tmpShift
						WaistRightDart.X = WaistRightDart.X + tmpShift
						FUDartPoint.X = FLDartPoint.X + tmpShift
						FLDartPoint.X = FLDartPoint.X + tmpShift
						' On side 1 the first pleat's hem intersections are copied, shifted, into
						' the Int2 pair, which later pleats shift again.
						gdpLeftDartInt2.X = gdpLeftDartInt1.X + tmpShift
						gdpRightDartInt2.X = gdpRightDartInt1.X + tmpShift
				End Select
				
				'right leg
				dpInt.X = FUDartPoint.X + dDist / 2
				dpInt.Y = FUDartPoint.Y
				DrawDartLeg((dpInt), WaistRightDart)
				
				'left leg
				dpInt.X = FUDartPoint.X - dDist / 2
				dpInt.Y = FUDartPoint.Y
				DrawDartLeg((dpInt), WaistLeftDart)
				
				dpP1.X = FUDartPoint.X
				dpP1.Y = WaistRightDart.Y
				DrawDartLeg((FUDartPoint), dpP1)
				
				'If No Hip set then set them in at SWC
				If NoHip Then
					If gbFDartHemInt Then
						If giGarmentType = 3 And udtStyle.ULength = 4 Then
							'Right leg
							dpInt.X = WaistRightDart.X
							dpInt.Y = FLDartPoint.Y
							DrawDartLeg((WaistRightDart), dpInt)
							'left leg
							dpInt.X = WaistLeftDart.X
							dpInt.Y = FLDartPoint.Y
							DrawDartLeg((WaistLeftDart), dpInt)
							'hem
							dpP0.X = FUDartPoint.X
							dpP0.Y = WaistRightDart.Y
							dpP1.X = FUDartPoint.X
							dpP1.Y = dpInt.Y
							DrawDartLeg((dpP0), dpP1)
						Else
							' Hem-crossing pleats end their legs at the shifted Int2 points rather
							' than new intersections. The center line runs from FUDartPoint to the
							' point LocateMid1 returns for the two leg ends.
							DrawDartLeg((WaistRightDart), gdpRightDartInt2)
							DrawDartLeg((WaistLeftDart), gdpLeftDartInt2)
							WaistDartCenter = LocateMid1(gdpRightDartInt2, gdpLeftDartInt2)
							DrawDartCenter(FUDartPoint, WaistDartCenter)
						End If
					Else
						'right leg
						dpInt.X = FLDartPoint.X + dDist / 2
						dpInt.Y = FLDartPoint.Y
						DrawDartLeg((dpInt), WaistRightDart)
						
						'left leg
						dpInt.X = FLDartPoint.X - dDist / 2
						dpInt.Y = FLDartPoint.Y
						DrawDartLeg((dpInt), WaistLeftDart)
						
						DrawDartCenter(FUDartPoint, FLDartPoint)
					End If
				End If
		End Select
		
		FUDartPoint.Y = FUDartPoint.Y - tmpDiff
		
		'no darts in last segment
		If gbFDartHemInt = False Then
			FLDartPoint.Y = FLDartPoint.Y + tmpDiff
		End If
		
		' The third pleat repeats the shift-and-shrink step from the second pleat's positions, so
		' it appears only for 3 or 4 darts.
		Select Case udtStyle.NumFTorsoDarts
			Case 3, 4
				Select Case giFBodySide
					Case 0
						WaistLeftDart.X = WaistLeftDart.X - tmpShift
						WaistRightDart.X = WaistRightDart.X - tmpShift
						FUDartPoint.X = FLDartPoint.X - tmpShift
						FLDartPoint.X = FUDartPoint.X
					Case 1
						WaistLeftDart.X = WaistLeftDart.X + tmpShift
						WaistRightDart.X = WaistRightDart.X + tmpShift
						FUDartPoint.X = FLDartPoint.X + tmpShift
						FLDartPoint.X = FLDartPoint.X + tmpShift
						gdpLeftDartInt2.X = gdpLeftDartInt2.X + tmpShift
						gdpRightDartInt2.X = gdpRightDartInt2.X + tmpShift
				End Select
				
				'right leg
				dpInt.X = FUDartPoint.X + dDist / 2
				dpInt.Y = FUDartPoint.Y
				DrawDartLeg((dpInt), WaistRightDart)
				
				'left leg
				dpInt.X = FUDartPoint.X - dDist / 2
				dpInt.Y = FUDartPoint.Y
				DrawDartLeg((dpInt), WaistLeftDart)
				
				dpP1.X = FUDartPoint.X
				dpP1.Y = WaistRightDart.Y
				DrawDartLeg((FUDartPoint), dpP1)
				
				If NoHip Then
					If gbFDartHemInt Then
						If giGarmentType = 3 And udtStyle.ULength = 4 Then
							'Right leg
							dpInt.X = WaistRightDart.X
							dpInt.Y = FLDartPoint.Y
							DrawDartLeg((WaistRightDart), dpInt)
							'left leg
							dpInt.X = WaistLeftDart.X
							dpInt.Y = FLDartPoint.Y
							DrawDartLeg((WaistLeftDart), dpInt)
							'hem
							dpP0.X = FUDartPoint.X
							dpP0.Y = WaistRightDart.Y
							dpP1.X = FUDartPoint.X
							dpP1.Y = dpInt.Y
							DrawDartLeg((dpP0), dpP1)
						Else
							DrawDartLeg((WaistRightDart), gdpRightDartInt2)
							DrawDartLeg((WaistLeftDart), gdpLeftDartInt2)
							WaistDartCenter = LocateMid1(gdpRightDartInt2, gdpLeftDartInt2)
							DrawDartCenter(FUDartPoint, WaistDartCenter)
						End If
					Else
						'right leg
						dpInt.X = FLDartPoint.X + dDist / 2
						dpInt.Y = FLDartPoint.Y
						DrawDartLeg((dpInt), WaistRightDart)
						
						'left leg
						dpInt.X = FLDartPoint.X - dDist / 2
						dpInt.Y = FLDartPoint.Y
						DrawDartLeg((dpInt), WaistLeftDart)
						
						DrawDartCenter(FUDartPoint, FLDartPoint)
					End If
				End If
		End Select
		
		FUDartPoint.Y = FUDartPoint.Y - tmpDiff
		
		'No darts in last segment
		If gbFDartHemInt = False Then
			FLDartPoint.Y = FLDartPoint.Y + tmpDiff
		End If
		
		' The fourth pleat is drawn only when four torso darts are requested, again stepped from
		' the third pleat's positions.
		Select Case udtStyle.NumFTorsoDarts
			Case 4
				Select Case giFBodySide
					Case 0
						WaistLeftDart.X = WaistLeftDart.X - tmpShift
						WaistRightDart.X = WaistRightDart.X - tmpShift
						FUDartPoint.X = FLDartPoint.X - tmpShift
						FLDartPoint.X = FUDartPoint.X
					Case 1
						WaistLeftDart.X = WaistLeftDart.X + tmpShift
						WaistRightDart.X = WaistRightDart.X + tmpShift
						FUDartPoint.X = FLDartPoint.X + tmpShift
						FLDartPoint.X = FLDartPoint.X + tmpShift
						gdpLeftDartInt2.X = gdpLeftDartInt2.X + tmpShift
						gdpRightDartInt2.X = gdpRightDartInt2.X + tmpShift
				End Select
				'right leg
				dpInt.X = FUDartPoint.X + dDist / 2
				dpInt.Y = FUDartPoint.Y
				DrawDartLeg((dpInt), WaistRightDart)
				
				'left leg
				dpInt.X = FUDartPoint.X - dDist / 2
				dpInt.Y = FUDartPoint.Y
				DrawDartLeg((dpInt), WaistLeftDart)
				
				dpP1.X = FUDartPoint.X
				dpP1.Y = WaistRightDart.Y
				DrawDartLeg((FUDartPoint), dpP1)
				
				If NoHip Then
					If gbFDartHemInt Then
						If giGarmentType = 3 And udtStyle.ULength = 4 Then
							'Right leg
							dpInt.X = WaistRightDart.X
							dpInt.Y = FLDartPoint.Y
							DrawDartLeg((WaistRightDart), dpInt)
							'left leg
							dpInt.X = WaistLeftDart.X
							dpInt.Y = FLDartPoint.Y
							DrawDartLeg((WaistLeftDart), dpInt)
							'hem
							dpP0.X = FUDartPoint.X
							dpP0.Y = WaistRightDart.Y
							dpP1.X = FUDartPoint.X
							dpP1.Y = dpInt.Y
							DrawDartLeg((dpP0), dpP1)
						Else
							DrawDartLeg((WaistRightDart), gdpRightDartInt2)
							DrawDartLeg((WaistLeftDart), gdpLeftDartInt2)
							WaistDartCenter = LocateMid1(gdpRightDartInt2, gdpLeftDartInt2)
							DrawDartCenter(FUDartPoint, WaistDartCenter)
						End If
					Else
						'right leg
						dpInt.X = FLDartPoint.X + dDist / 2
						dpInt.Y = FLDartPoint.Y
						DrawDartLeg((dpInt), WaistRightDart)
						
						'left leg
						dpInt.X = FLDartPoint.X - dDist / 2
						dpInt.Y = FLDartPoint.Y
						DrawDartLeg((dpInt), WaistLeftDart)
						
						DrawDartCenter(FUDartPoint, FLDartPoint)
					End If
				End If
		End Select
	End Sub
	
End Module
