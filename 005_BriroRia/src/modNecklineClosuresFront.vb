' Draws the center-front edge of a front pattern piece through the shared CAD object gActiveCAD.
' DrawCenterFront places the CF hem at x = 0, y = FinLength and stores the neck-to-hem length in
' gdCFLength. It then passes the neck and hem points to one closure routine, chosen by
' udtStyle.UClosure, and may add a box pleat afterwards. The module-level points dpP0 to dpP2 are
' scratch values that each drawing routine overwrites before every CAD call.
Option Strict Off
Option Explicit On
Module modNecklineClosuresFront
	
	''' <summary>
	''' Shared scratch points; every branch assigns the coordinates it uses before passing them on,
	''' so no value carries over between calls.
	''' </summary>
	Private dpP0, dpP1, dpP2 As modStructures.Point2d


	Private LegLength As Double
	Private P1, P0 As modStructures.Point2d
	Private dAngle As Double
	
	Private bReturnVal As Boolean

	' Draw the Center Front Closure
	'==================================================================================================
	' Parameters: FinLength - finished length of garment, fExtension: CF - SF length
	' Returns: none
	'==================================================================================================
	Friend Sub DrawCenterFront(ByVal FinLength As Double, ByVal FExtension As Double, ByVal HemAllowance As Double, ByVal iLayerNum As Integer, ByVal LayerColor As System.Drawing.Color)
		
		gActiveCAD.SetLayer(-1, iLayerNum)
		gActiveCAD.SetColor(-1, LayerColor)
		
		Dim CfNeckPt As modStructures.Point2d
		modNecklineCalculations.GetCfNeckPoint(CfNeckPt)
		
		Dim CfHem As modStructures.Point2d
		' Only the surplice closure receives this copy of gdpFNeckPt; every other closure starts
		' from the CF neck point.
		Dim FNeckPt As modStructures.Point2d
		FNeckPt.X = gdpFNeckPt.X
		FNeckPt.Y = gdpFNeckPt.Y
		
		' The CF line lies on the x = 0 axis, so FinLength 28 gives a hem point of (0, 28).
		CfHem.X = 0
		CfHem.Y = FinLength
		gdCFLength = modCalculations.LINELENGTH(CfNeckPt, CfHem)
		
		' UClosure values not listed here draw no closure, though the box pleat below can still be
		' drawn.
		Select Case udtStyle.UClosure
			Case 0, 4, 5, 6, 14
				DrawFrontNoClosure(FExtension, CfNeckPt, CfHem, HemAllowance, iLayerNum, LayerColor)
				
			Case 1, 2 '1 or 2 buttons
				DrawSingleBreastedClosure(FExtension, CfNeckPt, CfHem, HemAllowance, iLayerNum, LayerColor)
				
			Case 3, 17
				DrawFrontZipperClosure(FExtension, CfNeckPt, CfHem, HemAllowance, iLayerNum, LayerColor)
				
			Case 13
				DrawSurpliceClosure(FExtension, FNeckPt, CfHem, HemAllowance, iLayerNum, LayerColor)
				
			Case 8
				DrawButtonPlacketClosure(FExtension, CfNeckPt, CfHem, HemAllowance, iLayerNum, LayerColor)
				
			Case 7
				DrawHiddenPlacketClosure(FExtension, CfNeckPt, CfHem, HemAllowance, iLayerNum, LayerColor)
				
			Case 11
				' The vee closure is the only branch that gets no HemAllowance.
				DrawVeeFrontClosure(FExtension, CfNeckPt, CfHem, iLayerNum, LayerColor)
				
			Case 12
				DrawDiagonalClosure(FExtension, CfNeckPt, CfHem, HemAllowance, iLayerNum, LayerColor)
				
		End Select
		
		If udtStyle.CFBoxPleat And giComponentFlag <> 2 Then
			DrawCenterFrontBoxPleat(CfNeckPt, CfHem, HemAllowance)
		End If
	End Sub

	' Draws a Front Zipper Closure
	'==================================================================================================
	' Parameters: FExtension - wrap extension;  CfNeckPt, CfHem - points at CF Neck, Hem
	' Returns: none
	'==================================================================================================
	Friend Sub DrawFrontZipperClosure(ByVal FExtension As Double, ByVal CfNeckPt As modStructures.Point2d, ByVal CfHem As modStructures.Point2d, ByVal HemAllowance As Double, ByVal iLayerNum As Integer, ByVal LayerColor As System.Drawing.Color)

		gActiveCAD.SetLayer(-1, iLayerNum)
		gActiveCAD.SetColor(-1, LayerColor)
		
		' Component flag 2 draws only the plain CF line and its label, with no hem shaping and no
		' seam marks, and leaves gdFinCFLength unchanged.
		If giComponentFlag = 2 Then
			Call AddLineBP(CfHem, CfNeckPt)
			
			dpP0.X = -0.125 : dpP0.Y = CfNeckPt.Y - 1
			DrawCFText(dpP0)
		Else
			Select Case udtStyle.HemShape
				Case 6
					dpP0.X = CfHem.X : dpP0.Y = CfHem.Y + 3
					AddLineBP(dpP0, CfNeckPt)
					
					dpP0.X = FExtension : dpP0.Y = CfHem.Y + 3
					dpP1.X = -2.75 : dpP1.Y = CfHem.Y
					dpP2.X = -3 : dpP2.Y = CfHem.Y
					AddArcBP(dpP0, dpP1, dpP2)
				Case Else
					Call AddLineBP(CfHem, CfNeckPt)
			End Select
			
			' This is measured to CfHem itself, even when hem shape 6 drew the line to the shifted
			' end point.
			gdFinCFLength = LINELENGTH(CfHem, CfNeckPt)
			If giComponentFlag <> 2 Then
				dpP0.X = -0.125 : dpP0.Y = CfNeckPt.Y - 0.5
				DrawCFText(dpP0)
			End If

			' seam lines
			If udtSetting.SeamAll > 0 Then
				Select Case udtStyleText.UStyle
					Case "Classic Vest", "Formal Vest", "Pinafore", "Pinafore Vest", "Crop Top", "Cropped"
					Case Else

						' Only hem shape 1 gets marks, and garment types 3 and 5 and front
						' neckline 14 are excluded below.
						Select Case udtStyle.HemShape
							Case 1

								' draw hemline markings & seam allowance
								If giComponentFlag <> 2 Then
									If Not giGarmentType = 3 Then
										If Not udtStyle.FNeckline = 14 Then
											If Not giGarmentType = 5 Then
												Select Case giGarmentType
													Case 13, 14
														Select Case udtStyleText.UStyle
															Case "Sleeper", "Jumpsuit", "Playsuit", "Overalls"
															Case Else
																' For example, with FExtension 0.75, SeamAll 0.5,
																' HemAllowance 1.5 and hem y 28, this draws a
																' vertical mark from (1.25, 28) to (1.25, 26.5). The
																' next draws a horizontal mark from (0.75, 26.5) to
																' (1.25, 26.5).
																dpP0.X = FExtension + udtSetting.SeamAll : dpP0.Y = CfHem.Y
																dpP1.X = FExtension + udtSetting.SeamAll : dpP1.Y = CfHem.Y - HemAllowance
																DrawHemlineSeam(dpP0, dpP1)

																dpP0.X = FExtension : dpP0.Y = CfHem.Y - HemAllowance
																dpP1.X = FExtension + udtSetting.SeamAll : dpP1.Y = CfHem.Y - HemAllowance
																DrawHemlineSeam(dpP0, dpP1)
														End Select

													Case Else
														' These are the same two marks as above, drawn for
														' every garment type other than 13 and 14.
														dpP0.X = FExtension + udtSetting.SeamAll : dpP0.Y = CfHem.Y
														dpP1.X = FExtension + udtSetting.SeamAll : dpP1.Y = CfHem.Y - HemAllowance
														DrawHemlineSeam(dpP0, dpP1)

														dpP0.X = FExtension : dpP0.Y = CfHem.Y - HemAllowance
														dpP1.X = FExtension + udtSetting.SeamAll : dpP1.Y = CfHem.Y - HemAllowance
														DrawHemlineSeam(dpP0, dpP1)
												End Select
											End If
										End If
									End If
								End If

						End Select
				End Select
			End If
		End If
	End Sub

End Module
