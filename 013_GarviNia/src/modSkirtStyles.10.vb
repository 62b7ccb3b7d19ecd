' Drafts skirt pattern pieces as CAD lines and arcs built from the shared measurement settings: a
' swirl front, an asymmetrical left front with its mirrored right front, a wrap-front facing, and
' the front and back of a straight darted dress skirt. Each routine picks a layer, fills the
' shared waist and hip points through GetSkirtDimensions, derives the hem points, and adds outline
' entities. It then adds seams, a label and sometimes a piece separation under one piece code
' (108, 109, 112 or 129). The points, the scratch points dpP0–dpP2 and P0–P2, LegLength and dAngle
' are module-level and reused step after step, so each one must be set before it is read, and
' later routines overwrite them.
Option Strict Off
Option Explicit On

Imports System.Math
Imports VB = Microsoft.VisualBasic
Imports DevExpress.XtraEditors

Partial Module modSkirtStyles
	
	'Used in Garment Shape 19 and Garment all other bodies 1 - 10, 13,14,15
	Friend Sub SwirlSkirt()
		
		' Any exception from the drafting steps goes to GeneralError with this method's name, so
		' it does not propagate to the caller.
		Try
			GetLayer(iLayerNum, colLayerColor, 1)
			
			' The finished length gets 3 added. For example, FinLength 24 gives 27, and the side
			' seam below the hip is later set to 27 minus HipDepth.
			Dim dSkirtLength As Double = udtSetting.FinLength + 3
			
			GetSkirtDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FSideHip, BSideHip, FCwd, BCwd, FWaist, BWaist, FDart, BDart)
			
			CalcOneFrontSkirtDartPoint(RDart1, LDart1, DartPt1)
			
			' This overrides the Y of the dart point just computed, putting it one HipDepth below
			' the side waist. The dart angle and both rotations that follow pivot on this point.
			DartPt1.Y = FSideWaist.Y - udtSetting.HipDepth
			
			'CALC ANGLE OF DART LEGS----------------------------------------------------------
			dAngle = CalcAngle(DartPt1, RDart1, LDart1)
			
			'LOCATE side seam WAIST ON FRONT--------------------------------------------------
			
			LegLength = LINELENGTH(FSideWaist, DartPt1)
			
			' LinePt gets DartPt1 as pivot, the side waist's current distance from DartPt1 as the
			' length, and the negated dart angle, and it writes back into FSideWaist. The side hip
			' is later treated the same way with a different angle.
			LinePt(DartPt1, FSideWaist, LegLength, -dAngle, FSideWaist)
			
			'----------------------------------------------------------------------------------
			
			dpP1.X = -0.25
			dpP1.Y = CfWaistPt.Y
			
			' dpP1, at 0.25 left of X 0 and at waist height, is the middle point for LocatePtArc,
			' which writes into FSideWaist again using FWaist.
			LocatePtArc(CfWaistPt, dpP1, FSideWaist, FWaist, FSideWaist)
			
			'Find Side Hip-side seam hip on front
			'--------------------------------------------------------------
			dpP1.X = 0
			dpP1.Y = 0
			
			' dpP1 is reset to the origin first because the previous step left it at (−0.25, waist
			' height), and INCHtoRAD takes it as an argument.
			dAngle = INCHtoRAD(CfWaistPt, dpP1, 8)
			
			LegLength = LINELENGTH(FSideHip, DartPt1)
			
			LinePt(DartPt1, FSideHip, LegLength, -dAngle, FSideHip)
			
			' After the rotation, the hip point is re-placed HipDepth along the line from the new
			' side waist.
			Locate(FSideWaist, FSideHip, udtSetting.HipDepth, FSideHip)
			
			dpP0.X = FSideHip.X
			' This provisional hem point lies straight below the side hip at Y 0 and only gives
			' LinePt the direction for FSideHem.
			dpP0.Y = 0 ' Front Hemline
			'------------------------------------------------------
			LegLength = LINELENGTH(DartPt1, dpP0)
			
			LinePt(DartPt1, dpP0, LegLength, -dAngle, FSideHem)
			
			' P0 is taken 0.25 along hip-to-hem before FSideHem is swung 35 degrees and
			' lengthened. As a result, the side arc bends through a point on the unswung
			' direction.
			Locate(FSideHip, FSideHem, 0.25, P0)
			
			dAngle = DEG2RAD(35)
			
			'CALC FSideHem sideseam lower hem------------------------------------
			LegLength = LINELENGTH(FSideHip, FSideHem)
			
			LinePt(FSideHip, FSideHem, LegLength, -dAngle, FSideHem)
			
			' Example: FinLength 24 and HipDepth 8 give dSkirtLength 27, so FSideHem ends 19 from
			' the side hip.
			Locate(FSideHip, FSideHem, dSkirtLength - udtSetting.HipDepth, FSideHem)
			
			'Calc swirl Line Endpoint----------------------------------------------
			
			Locate(FSideHip, FSideWaist, FWaist / 2, P1)
			' P1 starts half the front waist along the hip-to-waist line, then LinePt moves it by
			' gdRAngle at the same half-waist length. It becomes the end of the swirl line.
			LinePt(FSideHip, P1, FWaist / 2, -gdRAngle, P1)
			
			' The midpoint is written into CfWaistPt itself. Every later use, including the swirl
			' lines and the grainline and label heights, therefore uses the moved point.
			LocateMid(FSideWaist, CfWaistPt, CfWaistPt)
			
			' LegLength is measured from the midpoint, so P2 is 0.25 past P1.
			LegLength = LINELENGTH(CfWaistPt, P1)
			
			AddLineBP(CfWaistPt, FSideWaist)
			
			Locate(CfWaistPt, P1, LegLength + 0.25, P2)
			
			AddLineBP(CfWaistPt, P1)
			
			AddLineBP(FSideWaist, FSideHip)
			
			' The side seam below the hip is an arc from the side hip through P0 to the extended
			' hem point.
			AddArcBP(FSideHip, P0, FSideHem)
			
			FilledRectangleMarking((FSideHip))
			
			' The grainline sits 3 right of the side hip and runs from 2 to 6 below the moved
			' waist point.
			dpP0.X = FSideHip.X + 3
			dpP0.Y = CfWaistPt.Y - 2
			dpP1.X = FSideHip.X + 3
			dpP1.Y = CfWaistPt.Y - 6
			
			DrawGrainline(dpP0, dpP1)
			' The hem is an arc from the side hem through P2 to P1, the end of the swirl line.
			AddArcBP(FSideHem, P2, P1)
			
			'ADD TOCUT FOR FABRIC
			If udtSetting.SeamAll > 0 Then
				' Seams are added only when a seam allowance is set, under piece code 108, the
				' same code the label uses.
				AddSeams((108), colLFront, True)
			End If
			
			dpP0.X = FSideHip.X + 1
			dpP0.Y = CfWaistPt.Y - 4
			gsPieceName = "Swirl Skirt"
			
			DrawStyleText(dpP0, 108)
		Catch ex As Exception
			GeneralError(System.Reflection.MethodBase.GetCurrentMethod().Name, ex)
		End Try
	End Sub

	
	''' <summary>
	''' Drafts a left front and a mirrored right front on separate layers, then runs the waistline
	''' facing, the back and the godet with measurements taken here.
	''' </summary>
	Friend Sub AsymmetricalSkirtFront()
		
		Try
			GetLayer(iLayerNum, colLayerColor, 1)
			
			'-----------------------------------------------
			GetSkirtDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FSideHip, BSideHip, FCwd, BCwd, FWaist, BWaist, FDart, BDart)
			
			CalcFrontSkirtHemline(CfHem, FSideHip, FSideHem)
			
			giFBodySide = 0
			
			'Calculate median line aka godet height to waist
			Dim dHipWaist As Double = (udtSetting.HipDepth - udtSetting.CfDrop) / 2
			P0.X = CfWaistPt.X + FWaist / 2
			P0.Y = CfWaistPt.Y - dHipWaist - 4
			
			'Locate side seam WAIST on FRONT--------------------------------------------------
			dpP1.X = FSideHip.X
			dpP1.Y = FSideHip.Y + 0.25 ' remember side hip is now on vertical starts from front hemline
			
			LocatePtArc(FSideWaist, dpP1, FSideHip, dHipWaist, FSideWaist)
			
			P0.X = CfWaistPt.X + FWaist / 2
			' P0 sits half the front waist from centre front and dHipWaist below it. Both fronts
			' draw their waist line and centre line to it, and it also fixes CfHem.X.
			P0.Y = CfWaistPt.Y - dHipWaist
			
			'Shift Piece around to calculate the Back piece offset values
			'----------------------------------------------------------------------
			Dim p6 As modStructures.Point2d
			Dim P7 As modStructures.Point2d
			Dim P8 As modStructures.Point2d
			
			' for back
			p6.X = -FSideWaist.X
			p6.Y = FSideWaist.Y
			P7.X = -FSideHip.X
			P7.Y = FSideHip.Y
			P8.X = -FSideHem.X
			P8.Y = FSideHem.Y
			CfHem.X = P0.X
			
			'Piece is rotated around at end
			AddLineBP(P0, FSideWaist)
			' When the last entity's handle can be obtained, the waist line just drawn is passed
			' to SetDoNotCopyXData; the right front's waist line gets the same treatment.
			bReturnVal = gActiveCAD.Last(glEHandle0)
			If bReturnVal Then
				SetDoNotCopyXData(glEHandle0)
			End If
			
			'Godet Length
			Dim dGodet As Double
			dGodet = LINELENGTH(P0, FSideWaist)
			
			AddLineBP(P0, CfHem)
			' The centre-line length is stored in the shared settings before TriangleGodet runs at
			' the end of this routine.
			udtSetting.GodetHeight = LINELENGTH(P0, CfHem)
			
			dpP1.X = FSideHip.X
			dpP1.Y = FSideHip.Y + 0.25
			AddArcBP(FSideWaist, (dpP1), FSideHip) 'SIDE WAIST TO SIDEHIP
			FilledRectangleMarking((FSideHip))
			
			' With HemlineSweep 3, the hem point moves 1 from the hip (+1 here, −1 on the mirrored
			' side). Otherwise it sits straight below the hip at Y 0.
			If udtStyle.HemlineSweep = 3 Then
				FSideHem.X = FSideHip.X + 1
			Else
				FSideHem.X = FSideHip.X
			End If
			
			FSideHem.Y = 0
			
			AddLineBP(FSideHip, FSideHem)
			
			DrawHemline(FSideHem, CfHem)
			
			dpP0.X = -6
			dpP0.Y = CfHem.Y + 4
			gsPieceName = "Left Front"
			DrawStyleText(dpP0, 108)
			
			'ADD TOCUT FOR FABRIC
			If udtSetting.SeamAll > 0 Then
				
				' This tests the text field on udtStyleText, whereas the back routine tests a
				' numeric HemlineTreatment on udtStyle.
				If udtStyleText.HemlineTreatment = "None" Then
					DrawStraightFrontHemline(FSideHem)
					' Hem allowance runs HemWidth below the hem, from X 0 to SeamAll past CfHem,
					' with a vertical closing line at that offset.
					dpP0.X = 0
					dpP0.Y = CfHem.Y - udtSetting.HemWidth
					dpP1.X = CfHem.X + udtSetting.SeamAll
					dpP1.Y = CfHem.Y - udtSetting.HemWidth
					DrawHemlineSeam(dpP0, dpP1)
					
					dpP0.X = CfHem.X + udtSetting.SeamAll
					dpP0.Y = CfHem.Y
					dpP1.X = CfHem.X + udtSetting.SeamAll
					dpP1.Y = CfHem.Y - udtSetting.HemWidth
					DrawHemlineSeam(dpP0, dpP1)
				End If
				
				AddSeams((108), colLFront, True)
			End If
			
			'-------------------------------------------------
			GetLayer(iLayerNum, colLayerColor, 7)
			giFBodySide = 1
			'-------------------------------------------------
			
			AddLineBP(p6, P0)
			bReturnVal = gActiveCAD.Last(glEHandle0)
			If bReturnVal Then
				SetDoNotCopyXData(glEHandle0)
			End If
			
			Dim hipwst As Double
			' The mirrored waist length goes to the facing routine together with dGodet and
			' dHipWaist.
			hipwst = LINELENGTH(P0, p6)
			
			AddLineBP(P0, CfHem)
			
			dpP1.X = P7.X
			dpP1.Y = P7.Y + 0.25
			AddArcBP(p6, (dpP1), P7) 'SIDE WAIST TO SIDEHIP
			
			FilledRectangleMarking((P7))
			
			If udtStyle.HemlineSweep = 3 Then
				P8.X = P7.X - 1
			Else
				P8.X = P7.X
			End If
			
			P8.Y = 0
			
			AddLineBP(P7, P8)

			DrawHemline(P8, CfHem)
			
			dpP0.X = 6
			dpP0.Y = CfHem.Y + 4
			gsPieceName = "Right Front"
			
			DrawText(dpP0, 109)
			
			'ADD TOCUT FOR FABRIC
			If udtSetting.SeamAll > 0 Then
				
				If udtStyleText.HemlineTreatment = "None" Then
					
					' The right front's hem allowance spans from SeamAll left of CfHem to SeamAll
					' right of P8, with vertical closing lines at both ends.
					dpP0.X = CfHem.X - udtSetting.SeamAll
					dpP0.Y = P8.Y - udtSetting.HemWidth
					dpP1.X = P8.X + udtSetting.SeamAll
					dpP1.Y = P8.Y - udtSetting.HemWidth
					DrawHemlineSeam(dpP0, dpP1)
					
					dpP0.X = CfHem.X - udtSetting.SeamAll
					dpP0.Y = P8.Y
					dpP1.X = CfHem.X - udtSetting.SeamAll
					dpP1.Y = P8.Y - udtSetting.HemWidth
					DrawHemlineSeam(dpP0, dpP1)
					
					dpP0.X = P8.X + udtSetting.SeamAll
					dpP0.Y = P8.Y
					dpP1.X = P8.X + udtSetting.SeamAll
					dpP1.Y = P8.Y - udtSetting.HemWidth
					DrawHemlineSeam(dpP0, dpP1)
				End If
				
				
				AddSeams((109), colLSFront, True)
			End If
			
			'ADD DIVIDE LINE FOR PIECES
			GetSeparatePiecesFrontOffset(dpP0)
			' Piece 109 is separated using the front offset, after its seams have been added.
			SeparatePieces(109, dpP0)
			
			' The facing uses the three measurements from this routine. The back follows, then the
			' godet, which runs after GodetHeight has been stored.
			AsymmetricalYokeWaistlineFacing(dHipWaist, dGodet, hipwst)
			StraightDartedYokeSkirtBack()
			
			TriangleGodet()
		Catch ex As Exception
			GeneralError(System.Reflection.MethodBase.GetCurrentMethod().Name, ex)
		End Try
	End Sub


    ''' <summary>
    ''' Draws the front wrap facing for the current SkirtWrapShape under piece code 129. There is no
    ''' Try block, so exceptions reach the caller, and FExtension is ByVal, so changing it here
    ''' leaves the caller's value alone.
    ''' </summary>
    Friend Sub SkirtFrontFacing(ByVal CfWaistPt As modStructures.Point2d, ByVal CfHem As modStructures.Point2d, _
                                ByVal FSideHem As modStructures.Point2d, ByVal FExtension As Double)
        Dim p6 As Double
		
		GetLayer(iLayerNum, colLayerColor, 13)
		
		' The hemline is computed first; HemlineSweep 2 then recomputes the side points, and
		' HemlineSweep 3 shifts the side hem.
		CalcFrontSkirtHemline(CfHem, FSideHip, FSideHem)
		
		Select Case udtStyle.HemlineSweep
			Case 2
				GetSkirtDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FSideHip, BSideHip, FCwd, BCwd, FWaist, BWaist, FDart, BDart)
				
				CalcOneFrontSkirtDartPoint(RDart1, LDart1, DartPt1)
				
				CalcFrontFlaredSideseam(CfWaistPt, FSideWaist, FSideHip, FMidHip, FSideHem, FWaist, DartPt1, RDart1, LDart1)
				
			Case 3
				' The side hem moves 1 toward −X and is placed on Y 0.
				FSideHem.X = FSideHem.X - 1
				FSideHem.Y = 0
				
		End Select
		
		Select Case udtStyle.SkirtWrapShape
			
			'No Shape
			Case 4
				' Wrap shapes 4 and 2 draw the inner edge at X −1, from the waist down to
				' FacingWidth above the hem; shapes 5 and 3 use X 0.
				dpP0.X = -1
				dpP0.Y = CfWaistPt.Y ' Front Hemline
				dpP1.X = -1
				dpP1.Y = CfHem.Y + udtSetting.FacingWidth
				AddLineBP(dpP0, dpP1)
				'=============================================================================
				Select Case udtStyle.HemlineSweep
					
					'Cuirved
					Case 2
						' P0 lies FacingWidth from the side hem toward the side hip. The facing's
						' upper edge arcs from the inner edge to P0, and the hem arcs from CfHem
						' through a point 3 left of it.
						Locate(FSideHem, FSideHip, udtSetting.FacingWidth, P0)
						AddLineBP(P0, FSideHem)
						dpP0.X = -1
						dpP0.Y = CfHem.Y + udtSetting.FacingWidth
						dpP1.X = -4
						dpP1.Y = CfHem.Y + udtSetting.FacingWidth
						AddArcBP(dpP0, dpP1, P0)
						dpP0.X = CfHem.X - 3
						dpP0.Y = CfHem.Y
						AddArcBP(CfHem, dpP0, FSideHem)
						
						'Tapered
					Case 3
						' This branch relies on dpP1 still holding the inner edge's lower end, so
						' dpP0 shares its Y; setting dpP1 to anything else first would move this
						' edge.
						dpP0.X = FSideHem.X - 0.5
						dpP0.Y = dpP1.Y
						AddLineBP(dpP0, FSideHem)
						AddLineBP(dpP0, dpP1)
						AddLineBP(CfHem, FSideHem)
						'Straight and Flared
					Case Else
						dpP0.X = FSideHem.X
						dpP0.Y = dpP1.Y
						AddLineBP(dpP0, FSideHem)
						AddLineBP(dpP0, dpP1)
						AddLineBP(CfHem, FSideHem)
				End Select
				
				'---------------------------------------------------------------------------
				'END Of NO SHAPE
				dpP0.X = -1
				dpP0.Y = CfWaistPt.Y ' Front Hemline
				dpP1.X = FExtension
				dpP1.Y = CfWaistPt.Y
				AddLineBP(dpP0, dpP1)
				
				dpP0.X = FExtension
				dpP0.Y = CfWaistPt.Y
				dpP1.X = FExtension
				dpP1.Y = CfWaistPt.Y - 0.25
				dpP2.X = 0
				dpP2.Y = CfHem.Y
				' The extension edge drops from the waist at FExtension through a point 0.25 lower
				' and ends at X 0 on the hem line.
				AddArcBP(dpP0, dpP1, dpP2)
				
				'Mermaid
			Case 6
				GetHip(FHip, 0)
				
				' The side hem goes to −FHip on Y 0, and FExtension is replaced by twice
				' FDartPosition; for example, 1.5 gives 3.
				FSideHem.X = -FHip
				FSideHem.Y = 0
				FExtension = udtSetting.FDartPosition * 2
				'--------------------------------------------------
				dpP0.X = 0 ' Front Hemline
				dpP0.Y = CfWaistPt.Y
				dpP1.X = FExtension
				dpP1.Y = CfWaistPt.Y
				AddLineBP(dpP0, dpP1)
				
				dpP0.X = FExtension
				dpP0.Y = CfWaistPt.Y
				dpP1.X = FExtension
				dpP1.Y = CfWaistPt.Y - 0.25
				AddArcBP(dpP0, dpP1, FSideHem)
				
				dpP0.X = FSideHem.X
				dpP0.Y = FSideHem.Y + udtSetting.FacingWidth
				AddLineBP(dpP0, FSideHem)
				
				dpP0.X = FSideHem.X
				dpP0.Y = FSideHem.Y + udtSetting.FacingWidth
				dpP1.X = 0
				dpP1.Y = CfWaistPt.Y - 0.25
				dpP2.X = 0
				dpP2.Y = CfWaistPt.Y
				AddArcBP(dpP0, dpP1, dpP2)
				
				'Bell
			Case 5
				dpP1.X = 0
				dpP1.Y = CfHem.Y + udtSetting.FacingWidth
				AddLineBP(CfWaistPt, dpP1)
				'-------------------------------------------------------------
				Select Case udtStyle.HemlineSweep
					Case 2
						Locate(FSideHem, FSideHip, udtSetting.FacingWidth, P0)
						AddLineBP(P0, FSideHem)
						dpP0.X = 0
						dpP0.Y = CfHem.Y + udtSetting.FacingWidth
						dpP1.X = -3
						dpP1.Y = CfHem.Y + udtSetting.FacingWidth
						AddArcBP(dpP0, dpP1, P0)
						dpP0.X = CfHem.X - 3
						dpP0.Y = CfHem.Y
						AddArcBP(CfHem, dpP0, FSideHem)
						
						'Flared
					Case 3
						dpP0.X = FSideHem.X - 0.5
						dpP0.Y = dpP1.Y
						AddLineBP(dpP0, FSideHem)
						AddLineBP(dpP0, dpP1)
						AddLineBP(CfHem, FSideHem)
						'Straight
					Case Else
						dpP0.X = FSideHem.X
						dpP0.Y = dpP1.Y
						AddLineBP(dpP0, FSideHem)
						AddLineBP(dpP0, dpP1)
						AddLineBP(CfHem, FSideHem)
				End Select
				
				'END OF STRAIGHT, FLARED
				'------------------------------------------------------------
				dpP0.X = 0
				dpP0.Y = CfWaistPt.Y ' Front Hemline
				dpP1.X = FExtension
				dpP1.Y = CfWaistPt.Y
				AddLineBP(dpP0, dpP1)
				
				LegLength = LINELENGTH(CfWaistPt, CfHem)
				' The centre length is cut into ten steps. For example, a length of 30 gives steps
				' of 3, and each arc bulges 0.5 past FExtension at 1.5 down, so the ten arcs
				' descend 30 in total.
				p6 = LegLength / 10
				dpP0.X = FExtension
				dpP0.Y = CfWaistPt.Y
				For i As Integer = 1 To 10
					dpP1.X = FExtension + 0.5
					dpP1.Y = dpP0.Y - (p6) / 2
					dpP2.X = FExtension
					dpP2.Y = dpP0.Y - (p6)
					AddArcBP(dpP0, dpP1, dpP2)
					dpP0.Y = dpP0.Y - p6
				Next 
				
				dpP0.X = FExtension
				dpP0.Y = CfHem.Y
				' A horizontal line at hem height, out to FExtension, closes the scalloped edge.
				AddLineBP(CfHem, dpP0)
				
				'Tapered
			Case 2
				
				dpP0.X = -1
				dpP0.Y = CfWaistPt.Y ' Front Hemline
				dpP1.X = -1
				dpP1.Y = CfHem.Y + udtSetting.FacingWidth
				AddLineBP(dpP0, dpP1)
				
				'------------------------------------------------------------
				Select Case udtStyle.HemlineSweep
					
					Case 2
						Locate(FSideHem, FSideHip, udtSetting.FacingWidth, P0)
						AddLineBP(P0, FSideHem)
						dpP0.X = -1
						dpP0.Y = CfHem.Y + udtSetting.FacingWidth
						dpP1.X = -4
						dpP1.Y = CfHem.Y + udtSetting.FacingWidth
						AddArcBP(dpP0, dpP1, P0)
						dpP0.X = CfHem.X - 3
						dpP0.Y = CfHem.Y
						AddArcBP(CfHem, dpP0, FSideHem)
						
					Case 3
						dpP0.X = FSideHem.X - 0.5
						dpP0.Y = dpP1.Y
						AddLineBP(dpP0, FSideHem)
						AddLineBP(dpP0, dpP1)
						AddLineBP(CfHem, FSideHem)
					Case Else
						dpP0.X = FSideHem.X
						dpP0.Y = dpP1.Y
						AddLineBP(dpP0, FSideHem)
						AddLineBP(dpP0, dpP1)
						AddLineBP(CfHem, FSideHem)
				End Select
				'-----------------------------------------------------------------------
				'END OF STRAIGHT, FLARED, TAPERED
				dpP0.X = -1
				dpP0.Y = CfWaistPt.Y ' Front Hemline
				dpP1.X = FExtension
				dpP1.Y = CfWaistPt.Y
				AddLineBP(dpP0, dpP1)
				
				dpP0.X = FExtension
				dpP0.Y = CfWaistPt.Y
				dpP1.X = 0
				dpP1.Y = CfHem.Y
				' Here the extension edge is a straight line from the waist at FExtension to X 0
				' at hem height.
				AddLineBP(dpP0, dpP1)
				
				'Straight
			Case 3
				dpP1.X = 0
				dpP1.Y = CfHem.Y + udtSetting.FacingWidth
				AddLineBP(CfWaistPt, dpP1)
				
				'--------------------------------------------------------
				Select Case udtStyle.HemlineSweep
					Case 2
						Locate(FSideHem, FSideHip, udtSetting.FacingWidth, P0)
						AddLineBP(P0, FSideHem)
						dpP0.X = 0
						dpP0.Y = CfHem.Y + udtSetting.FacingWidth
						dpP1.X = -3
						dpP1.Y = CfHem.Y + udtSetting.FacingWidth
						AddArcBP(dpP0, dpP1, P0)
						dpP0.X = CfHem.X - 3
						dpP0.Y = CfHem.Y
						AddArcBP(CfHem, dpP0, FSideHem)
					Case 3
						dpP0.X = FSideHem.X - 0.5
						dpP0.Y = dpP1.Y
						
						AddLineBP(dpP0, FSideHem)
						AddLineBP(dpP0, dpP1)
						AddLineBP(CfHem, FSideHem)
						
					Case Else
						dpP0.X = FSideHem.X
						dpP0.Y = dpP1.Y
						AddLineBP(dpP0, FSideHem)
						AddLineBP(dpP0, dpP1)
						AddLineBP(CfHem, FSideHem)
				End Select
				
				'---------------------------------------------------------------
				'END STRAIGHT, TAPERED, FLARED, BELL, MERMAID
				dpP0.X = 0
				dpP0.Y = CfWaistPt.Y ' Front Hemline
				dpP1.X = FExtension
				dpP1.Y = CfWaistPt.Y
				AddLineBP(dpP0, dpP1)
				
				dpP0.X = FExtension
				dpP0.Y = CfWaistPt.Y
				dpP1.X = FExtension
				' The edge runs down to 3 above the hem, then arcs to half FExtension on the hem
				' line. For example, FExtension 4 ends at X 2, and the last line joins that point
				' back to CfHem.
				dpP1.Y = CfHem.Y + 3
				AddLineBP(dpP0, dpP1)
				dpP0.X = FExtension
				dpP0.Y = CfHem.Y + 3
				dpP1.X = FExtension
				dpP1.Y = CfHem.Y + 2.75
				dpP2.X = FExtension / 2
				dpP2.Y = CfHem.Y
				AddArcBP(dpP0, dpP1, dpP2)
				AddLineBP(CfHem, dpP2)
		End Select
		
		' This runs for every SkirtWrapShape. Values with no case above get only the grainline,
		' label, seams and separation.
		dpP0.X = 1
		dpP0.Y = CfWaistPt.Y - 2
		dpP1.X = 1
		dpP1.Y = CfHem.Y + 10
		
		DrawGrainline(dpP0, dpP1)
		
		dpP0.X = 1
		dpP0.Y = CfWaistPt.Y - 2
		gsPieceName = "Wrap Facing Front"
		
		DrawText(dpP0, 129)
		
		'ADD TO CUT FOR FABRIC
		If udtSetting.SeamAll > 0 Then
			
			AddSeams((129), colFacingFront, True)
		End If

        ' Garment type 6 separates the facing with an X offset of 35; all other types use 15.
        Select Case giGarmentType

            Case 6
                dpP0.X = 35
                dpP0.Y = 0

            Case Else
                dpP0.X = 15
                dpP0.Y = 0

        End Select

        SeparatePieces(129, dpP0)

    End Sub

    ''' <summary>
    ''' Drafts the straight darted dress skirt front under piece code 108. Seams and darts are drawn
    ''' before the outline, and the kick pleat and label come after the seam allowance.
    ''' </summary>
    Friend Sub DressStraightDartedSkirtFront()
		
		Try
			GetLayer(iLayerNum, colLayerColor, 1)
			
			GetSkirtDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FSideHip, BSideHip, FCwd, BCwd, FWaist, BWaist, FDart, BDart)
			
			Select Case udtStyle.HemShape
					
				' Hem shape 8 takes both hem points from the fish-tail helper; every other shape
				' uses CalcFrontSkirtHemline.
				case 8 'fish tail
					GetFrontFishTailHem(CfHem, FSideHem)
				Case Else
					CalcFrontSkirtHemline(CfHem, FSideHip, FSideHem)
			End Select
			
			SkirtFrontSeams(CfWaistPt, CfHem)
			
			If udtStyle.NumFWaistDarts > 0 Then
				DressFrontWaistDarts()
			End If

            AddLineBP(CfWaistPt, FSideWaist)

            dpP1.X = FSideHip.X
            dpP1.Y = FSideHip.Y + 0.25

            AddArcBP(FSideWaist, dpP1, FSideHip) 'SIDE WAIST TO SIDEHIP
            FilledRectangleMarking((FSideHip))

            ' The box pleat option replaces the plain hip-to-hem side line.
            If udtStyle.SsBoxPleat = True Then
                DrawSkirtFrontSideBoxPleat(FSideHip, FSideHem)
            Else
                AddLineBP(FSideHip, FSideHem)
            End If

            Select Case udtStyle.TrainStyle

                '---------------------------------------------
                Case 1 'cut on train
                    ' A cut-on train replaces the hem drawing. Otherwise, hem shape 6 moves CfHem
                    ' to X −3 before a straight hem, and other shapes go through
                    ' SkirtFrontHemShapes.
                    CutOnTrainStraightFront(CfHem, FSideHem)

                Case Else
                    If udtStyle.HemShape = 6 Then
                        '----------------------------------
                        CfHem.X = -3
                        AddLineBP(CfHem, FSideHem)
                    Else
                        SkirtFrontHemShapes(CfHem, FSideHem)
                    End If
            End Select

            If udtMeas.SeatedFigure = True Then
                DrawSkirtCrotchTuck(CfWaistPt, FSideHip)
            End If

			
			'ADD TO CUT FOR FABRIC
			If udtSetting.SeamAll > 0 Then
				AddSeams((108), colLFront, True)
			End If
			
			If udtStyle.FKickPleat = True Then
				DrawFrontKickPleat(0)
			End If
			
			dpP0.X = - 6
			dpP0.Y = CfWaistPt.Y - 4
			gsPieceName = "Skirt Front"
			DrawStyleText(dpP0, 108)
		Catch ex As Exception
			GeneralError(System.Reflection.MethodBase.GetCurrentMethod().Name, ex)
		End Try
	End Sub

	''' <summary>
	''' Back counterpart of the dress skirt front, under piece code 112. There is no Try block, so
	''' exceptions propagate to the caller.
	''' </summary>
	Friend Sub DressStraightDartedSkirtBack()
		
		GetLayer(iLayerNum, colLayerColor, 2)
		
		'-----------------------------------------------
		GetSkirtDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FSideHip, BSideHip, FCwd, BCwd, FWaist, BWaist, FDart, BDart)
		
		Select Case udtStyle.HemShape
				
			case 8 'fish tail
				GetBackFishTailHem(CbHem, BSideHem)
			Case Else
				CalcBackSkirtHemline(CbHem, BSideHip, BSideHem)
		End Select
		
		SkirtBackSeams(CbWaistPt, CbHem)
		
		If udtStyle.NumBWaistDarts > 0 Then
			DressBackWaistDarts()
		End If
		
		AddLineBP(CbWaistPt, BSideWaist)
		
		dpP1.X = BSideHip.X
		dpP1.Y = BSideHip.Y + 0.25 ' remember side hip is now on vertical starts from front hemline
		AddArcBP(BSideWaist, dpP1, BSideHip) 'SIDE WAIST TO SIDEHIP
		
		If udtStyle.SsBoxPleat = True Then
			DrawSkirtBackSideBoxPleat(BSideHip, BSideHem)
		Else
			AddLineBP(BSideHip, BSideHem)
		End If
		
		FilledRectangleMarking((BSideHip))
		
		' Train and hem shape choices mirror the front, except that hem shape 6 keeps CfHem where
		' it is.
		Select Case udtStyle.TrainStyle
				
			Case 1 'cut on train
				CutOnTrainStraightBack(CbHem, BSideHem)
			Case Else
				If udtStyle.HemShape = 6 Then
					AddLineBP(CbHem, BSideHem)
				Else
                    SkirtBackHemShapes(CbHem, BSideHem)
				End If
		End Select
		
		'ADD TO CUT FOR FABRIC
		If udtSetting.SeamAll > 0 Then
			AddSeams((112), colLBack, True)
		End If
		
		'------------------------------------------------------------------------
		Select Case giGarmentType
			
			' Garment types 3 and 16 need BClosure 1 for a kick pleat, and other types need
			' LClosure 4. Both cases also require HemlineTreatment 0 and BKickPleat.
			Case 3, 16
				If udtStyle.BClosure = 1 And udtStyle.HemlineTreatment = 0 And udtStyle.BKickPleat = True Then
					DrawBackKickPleat(0)
				End If
			Case Else
				
				If udtStyle.LClosure = 4 And udtStyle.HemlineTreatment = 0 And udtStyle.BKickPleat = True Then
					DrawBackKickPleat(0)
				End If
				
		End Select
		'-------------------------------------------------------------------------
		
		dpP0.X = -(gdBodyWidth - 2)
		dpP0.Y = CbWaistPt.Y - 4
		gsPieceName = "Skirt Back"
		DrawText(dpP0, 112)
		
		'ADD DIVIDE LINE FOR PIECES
		GetSeparatePiecesBackOffset(dpP0)
		' The back is separated using the back offset, after its seams and label have been added.
		SeparatePieces(112, dpP0)
	End Sub
	
End Module
