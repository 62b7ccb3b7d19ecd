' Drafts infant pattern pieces on CAD layers: a fitted hood band on layer 116 and front and back
' neckline facings on layers 129 and 139. The subs share module-level points and lengths, and each
' resets them before use. InfantNecklineFacings draws the front facing, then calls
' InfantBackNecklineFacings, which calls DrawInfantCenterBackFacing. That last sub reads
' BackFinLength, so its caller must set that value first. The facing subs end by switching back to
' the front facing layer and colour.
Option Strict Off
Option Explicit On
Module modInfantComponents
	
	''' <summary>
	''' Scratch points reloaded before every AddLineBP, AddArcBP or LocatePtArc call, so no value
	''' carries between drawing steps.
	''' </summary>
	Dim dpP0 As modStructures.Point2d
	Dim dpP1 As modStructures.Point2d
	Dim dpP2 As modStructures.Point2d
	
	Dim BShoulderPt As modStructures.Point2d
	
	Dim FExtension As Double
	Dim BExtension As Double
	Dim HemAllowance As Double
	
	Dim CfHem As modStructures.Point2d
	
	Dim CfNeckPt As modStructures.Point2d
	Dim FNeckPt As modStructures.Point2d
	
	Dim FrontFinLength As Double
	Dim BackFinLength As Double
	
	Dim CbNeckPt As modStructures.Point2d
	
	
	Friend Sub InfantFittedHood()
		
		Dim OFPt As modStructures.Point2d
		Dim SBPt As modStructures.Point2d
		Dim OBPt As modStructures.Point2d
		
		gActiveCAD.SetLayer(-1, 116)
		gActiveCAD.SetColor(-1, colUCollar)
		
		' The hood is built from the centre back neck at the origin, running along +X.
		CbNeckPt.X = 0
		CbNeckPt.Y = 0
		
		OBPt.X = gdBNeckLength
		OBPt.Y = CbNeckPt.Y
		dpP0.X = gdBNeckLength
		dpP0.Y = CbNeckPt.Y
		dpP1.X = gdBNeckLength + 0.25
		dpP1.Y = CbNeckPt.Y
		
		' LocatePtArc gets the back-neck end, a point 0.25 past it, and a target at the full neck
		' length 0.5 below. It writes the front point to OFPt, and SBPt sits CollarBandHeight
		' above that.
		dpP2.X = gdFNeckLength + gdBNeckLength
		dpP2.Y = -0.5
		LocatePtArc(dpP0, dpP1, dpP2, gdFNeckLength, OFPt)
		SBPt.X = OFPt.X
		SBPt.Y = OFPt.Y + udtSetting.CollarBandHeight
		
		AddLineBP(CbNeckPt, OBPt)
		
		FilledRectangleMarking(OBPt)
		
		dpP0.X = gdBNeckLength
		dpP0.Y = OBPt.Y
		dpP1.X = gdBNeckLength + 0.25
		dpP1.Y = OBPt.Y
		AddArcBP(dpP0, dpP1, OFPt)
		
		DrawCF(OFPt, SBPt)
		DrawDiamondMarking(OFPt)
		
		' The top edge is a line from OFPt.X back to half that X, then an arc to the origin; with
		' OFPt.X = 8, the line spans 8 to 4.
		dpP0.X = OFPt.X
		dpP0.Y = SBPt.Y
		dpP1.X = OFPt.X * 0.5
		dpP1.Y = SBPt.Y
		AddLineBP(dpP0, dpP1)
		
		dpP0.X = OFPt.X * 0.5
		dpP0.Y = SBPt.Y
		dpP1.X = OFPt.X * 0.5 - 0.25
		dpP1.Y = SBPt.Y
		AddArcBP(dpP0, dpP1, CbNeckPt)
		
		' These three lines close a tab one unit wide past the front point, from band top down to
		' OFPt.
		dpP0.X = OFPt.X
		dpP0.Y = SBPt.Y
		dpP1.X = OFPt.X + 1
		dpP1.Y = SBPt.Y
		AddLineBP(dpP0, dpP1)
		
		dpP0.X = OFPt.X + 1
		dpP0.Y = SBPt.Y
		dpP1.X = OFPt.X + 1
		dpP1.Y = OFPt.Y
		AddLineBP(dpP0, dpP1)
		
		dpP0.X = OFPt.X + 1
		dpP0.Y = OFPt.Y
		AddLineBP(dpP0, OFPt)
		
		dpP0.X = 4
		dpP0.Y = SBPt.Y / 2
		gsPieceName = "Fitted Hood"
		DrawText(dpP0, 116)
		
		' Seams are added only for a positive SeamAll, here and in the facing subs.
		If udtSetting.SeamAll > 0 Then
			AddSeams(116, colUCollar, True)
		End If
	End Sub
	
	
	Friend Sub InfantNecklineFacings()
		
		GetCfNeckPoint(CfNeckPt)
		
		GetCbNeckPoint(CbNeckPt)
		
		'Define the front and back facing length
		
		FrontFinLength = -udtSetting.FinLength
		' FinLength is negated so the facing bottom sits below the origin; CfExtension is
		' subtracted later to push the front edges lower still.
		BackFinLength = -udtSetting.FinLength
		
		CalcNeckline()
		
		GetFacingExtensions(FExtension, BExtension)
		GetHemAllowance(HemAllowance)
		
		DrawFrontNeckline(FrontFinLength - udtSetting.CfExtension, 129, colFacingFront)
		
		DrawInfantCenterFrontFacing(FrontFinLength, FExtension)
		
		DrawFacingFrontShoulderLine(CfNeckPt)
		
		DrawLowerOutsideEdge(CfNeckPt, FrontFinLength - udtSetting.CfExtension)
		
		If udtSetting.SeamAll > 0 Then
			AddSeams(129, colFacingFront, True)
		End If
		
		InfantBackNecklineFacings()
		
	End Sub
	
	Friend Sub InfantBackNecklineFacings()
		
		GetCbNeckPoint(CbNeckPt)
		GetExtensions(FExtension, BExtension)
		CalcNeckline()
		
		' Closure 6 with lengths 0, 1 or 4 ends at -FinLength, and other closures with those
		' lengths end at 0. Any other length uses RaiseWaist; for example, closure 3 with length 2
		' gives RaiseWaist.
		Select Case udtStyle.UClosure
			Case 6
				Select Case udtStyle.ULength
					Case 0, 1, 4
						BackFinLength = -udtSetting.FinLength
					Case Else
						BackFinLength = udtSetting.RaiseWaist
				End Select
			Case Else
				Select Case udtStyle.ULength
					Case 0, 1, 4
						BackFinLength = 0
					Case Else
						BackFinLength = udtSetting.RaiseWaist
				End Select
		End Select
		
		' Overwrites the HemAllowance that InfantNecklineFacings got from GetHemAllowance.
		HemAllowance = udtSetting.SeamAll
		
		DrawBackNeckline(BackFinLength - udtSetting.CbExtension, 139, colFacingBack)
		
		DrawInfantCenterBackFacing(BExtension)
		
		DrawFacingBackShoulderLine()
		
		gActiveCAD.SetLayer(-1, 139)
		gActiveCAD.SetColor(-1, colFacingBack)
		
		' For closure 6, the inner edge arcs from a point FacingWidth right of and below centre
		' back to the shoulder point, found FacingWidth along neck-to-shoulder. It then drops to
		' BackFinLength and returns to centre back.
		If udtStyle.UClosure = 6 Then
			'  Locate facing shoulder point
			BShoulderPt.X = gdpBShldPt.X
			BShoulderPt.Y = gdpBShldPt.Y
			Locate(gdpBNeckPt, BShoulderPt, udtSetting.FacingWidth, BShoulderPt)
			
			dpP0.X = CbNeckPt.X + udtSetting.FacingWidth
			dpP0.Y = CbNeckPt.Y - udtSetting.FacingWidth
			dpP1.X = dpP0.X + 0.25
			dpP1.Y = CbNeckPt.Y - udtSetting.FacingWidth
			AddArcBP(dpP0, dpP1, BShoulderPt)
			
			dpP0.X = CbNeckPt.X + udtSetting.FacingWidth
			dpP0.Y = CbNeckPt.Y - udtSetting.FacingWidth
			dpP1.X = CbNeckPt.X + udtSetting.FacingWidth
			dpP1.Y = BackFinLength
			AddLineBP(dpP0, dpP1)
			
			dpP0.X = CbNeckPt.X
			dpP0.Y = BackFinLength
			dpP1.X = CbNeckPt.X + udtSetting.FacingWidth
			dpP1.Y = BackFinLength
			AddLineBP(dpP0, dpP1)
		Else
			DrawBackUpperOutsideEdge(CbNeckPt, BackFinLength)
		End If
		
		If udtSetting.SeamAll > 0 Then
			AddSeams(139, colFacingBack, True)
		End If
		
		gActiveCAD.SetLayer(-1, 129)
		gActiveCAD.SetColor(-1, colFacingFront)
	End Sub
	
	Friend Sub DrawInfantCenterFrontFacing(ByVal FrontFinLength As Double, ByVal FExtension As Double)
		gActiveCAD.SetLayer(-1, 129)
		gActiveCAD.SetColor(-1, colFacingFront)
		
		GetCfNeckPoint(CfNeckPt)
		
		FNeckPt.X = gdpFNeckPt.X
		FNeckPt.Y = gdpFNeckPt.Y
		
		CfHem.X = 0
		CfHem.Y = FrontFinLength
		
		HemAllowance = udtSetting.SeamAll
		
		' Closures 0, 4, 6 and 3 stop FacingWidth below the neck with zero hem allowance. Closures
		' 1, 2 and 8 keep CfHem at FrontFinLength and pass HemAllowance, and any other value draws
		' no closure edge.
		Select Case udtStyle.UClosure
			Case 0, 4, 6
				CfHem.X = 0
				CfHem.Y = CfNeckPt.Y - udtSetting.FacingWidth
				DrawFrontNoClosure(FExtension, CfNeckPt, CfHem, 0, 129, colFacingFront)
			Case 1, 2
				DrawSingleBreastedClosure(FExtension, CfNeckPt, CfHem, HemAllowance, 129, colFacingFront)
			Case 3
				CfHem.X = 0
				CfHem.Y = CfNeckPt.Y - udtSetting.FacingWidth
				DrawFrontZipperClosure(FExtension, CfNeckPt, CfHem, 0, 129, colFacingFront)
			Case 8
				DrawButtonPlacketClosure(FExtension, CfNeckPt, CfHem, HemAllowance, 129, colFacingFront)
		End Select
		
		' The label sits left of centre front, just inside the facing width.
		dpP0.X = -(udtSetting.FacingWidth - 0.25)
		dpP0.Y = CfNeckPt.Y - 0.5
		gsPieceName = "Neck Facing Front"
		
		DrawText(dpP0, 129)
	End Sub
	
	Friend Sub DrawInfantCenterBackFacing(ByVal BExtension As Double)
		
		Dim BHem As modStructures.Point2d
		' This local CbNeckPt hides the module field, so GetCbNeckPoint here leaves the module
		' value unchanged.
		Dim CbNeckPt As modStructures.Point2d
		Dim BNeckPt As modStructures.Point2d
		
		gActiveCAD.SetLayer(-1, 139)
		gActiveCAD.SetColor(-1, colFacingBack)
		
		GetHemAllowance(HemAllowance)
		GetCbNeckPoint(CbNeckPt)
		
		' Closure 6 runs the centre back down to the BackFinLength InfantBackNecklineFacings chose
		' for the style, where its outside edge lines end.
		Select Case udtStyle.UClosure
			' For closure 6, DrawBackSingleBreastedClosure takes BExtension; the other closures
			' use DrawBackNoClosure, which ignores it.
			Case 6
				BHem.X = CbNeckPt.X
				BHem.Y = BackFinLength
			Case Else
				BHem.X = CbNeckPt.X
				BHem.Y = CbNeckPt.Y - udtSetting.FacingWidth
		End Select
		
		BNeckPt.X = gdpBNeckPt.X
		BNeckPt.Y = gdpBNeckPt.Y
		
		Select Case udtStyle.UClosure
			Case 6
				DrawBackSingleBreastedClosure(BExtension, CbNeckPt, BHem, HemAllowance)
			Case Else
				DrawBackNoClosure(CbNeckPt, BHem, HemAllowance)
		End Select
		
		dpP0.X = CbNeckPt.X + 1
		dpP0.Y = CbNeckPt.Y - udtSetting.FacingWidth / 4
		
		gsPieceName = "Neck Facing Back"
		DrawText(dpP0, 139)
		
		gActiveCAD.SetLayer(-1, 129)
		gActiveCAD.SetColor(-1, colFacingFront)
	End Sub
End Module
