' Draws one circle-skirt pattern piece on CAD layer 108 in the front colour, as a half,
' three-quarter or quarter circle layout. Each drawing routine gets the waist circumference, base
' radius r = circumference / 2π, finished length and closure codes from GetCircleSkirtRadius. It
' then scales r so that its waist arc comes out at half the circumference, and draws the waist and
' hem arcs about the centre (0, FinLength). The centre-back and centre-front edges come next, with
' extension strips when the closure codes ask for them, and then the label, optional seam
' allowances and optional piece separation. CbWaistPt, CfWaistPt, CbHem, CfHem, dpP0, dpP1, P0, P1
' and the two extensions are declared outside these routines, so each routine overwrites values
' that stay set after it returns.
Option Strict Off
Option Explicit On

Imports System.Math
Imports DevExpress.XtraEditors
Imports DevExpress.Utils

Partial Module modSkirtStyles
	
	'COMPLETE 07.02.02
	Friend Sub HalfCircleSkirt()
		' Lays out a quarter-circle piece of radius 2r whose waist arc is half the circumference.
		' For example, a circumference of 62.83 gives r = 10 and R = 20, a waist semicircle about
		' 62.83 long, and a kept quarter of about 31.42. LegLength first receives the
		' circumference and is then reused for arc lengths and for the Baroness hip offset.
		Dim dRadius, LegLength As Double
		Dim FinLength, Closure, BClosure As Integer
        Dim dpP2 As modStructures.Point2d

        ' Every line, arc and label below is drawn on the layer and colour set here, and AddSeams
        ' and SeparatePieces are later given the same layer 108.
        gActiveCAD.SetLayer(-1, 108) 'set layer for pattern layout
        gActiveCAD.SetColor(-1, colLFront) 'set colour

		' Fills FExtension and BExtension, the offsets used for the front and back extension
		' strips further down.
		GetExtensions(FExtension, BExtension)
		
		GetCircleSkirtRadius(dRadius, LegLength, FinLength, Closure, BClosure)
		
		' A semicircle of radius 2r is π·2r long, which equals the circumference; only half of it
		' is kept as the waist.
		dRadius = dRadius * 2
		
        ' CbWaistPt, the bottom point dpP1 and CfWaistPt all lie dRadius from (0, FinLength), so
        ' together they describe the lower waist semicircle.
        CbWaistPt.X = -dRadius
        CbWaistPt.Y = FinLength
		
        CfWaistPt.X = dRadius
        CfWaistPt.Y = FinLength
		
        dpP1.X = 0
        dpP1.Y = FinLength - dRadius
		
        LegLength = LENGTHOFARC(CbWaistPt, dpP1, CfWaistPt)
		
		'TRAP A THE RADIUSn ZERO TO NEGATIVE ERROR BY REDUCING dRADIUS SLIGHTLY AND RERUNning
		If Double.IsNaN(LegLength) Then
			' This is a single retry: the radius shrinks by 0.01, the bottom point moves with it,
			' and a second NaN is not checked.
			dRadius = dRadius - 0.01
			dpP1.X = 0
			dpP1.Y = FinLength - dRadius
			LegLength = LENGTHOFARC(CbWaistPt, dpP1, CfWaistPt)
		End If
		
        ' dpP2 is asked for a quarter of the semicircle's length from CfWaistPt, which is the
        ' middle of the quarter arc that is kept. CbWaistPt is then replaced by the middle of the
        ' semicircle, the bottom point, so the waist arc runs from there to CfWaistPt.
        LocatePtArc(CfWaistPt, dpP1, CbWaistPt, LegLength / 4, dpP2)
        LocateMidArc(CbWaistPt, dpP1, CfWaistPt, CbWaistPt)
		
        ' The hem lies FinLength further out: CfHem sits on the horizontal CF line at X = R +
        ' FinLength, and CbHem sits straight below the moved CbWaistPt at (0, -R). CbHem must be
        ' computed after LocateMidArc because it is derived from the moved point.
        CfHem.X = CfWaistPt.X + FinLength
        CfHem.Y = FinLength
		
        CbHem.X = CbWaistPt.X
        CbHem.Y = CbWaistPt.Y - FinLength
		
        AddArcBP(CbWaistPt, dpP2, CfWaistPt)
		
        ' The middle point passed to AddArcBP for the hem is CbHem shifted 0.25 along X.
        dpP1.X = CbHem.X + 0.25
        dpP1.Y = CbHem.Y
		
        AddArcBP(CbHem, dpP1, CfHem)
		
Hem:    
		' Back closure code 3 marks the CB line and boxes a strip BExtension wide to its left.
		' This CB edge is vertical, so a plain X shift is perpendicular to it. Any other code
		' draws CB as one line.
		If BClosure = 3 Then
            DrawCB(CbWaistPt, CbHem)
            dpP0.X = CbWaistPt.X - BExtension
            dpP0.Y = CbWaistPt.Y
			
            dpP1.X = CbHem.X - BExtension
            dpP1.Y = CbHem.Y
			
            AddLineBP(dpP0, dpP1)
            AddLineBP(CbWaistPt, dpP0)
            AddLineBP(CbHem, dpP1)
		Else
            AddLineBP(CbWaistPt, CbHem)
		End If
		
Waist: 
		
		' CF runs horizontally along Y = FinLength from CfWaistPt to CfHem, so front strips are +Y
		' offsets. Codes 1, 2, 7 and 13 mark CF and close a strip FExtension deep with its far
		' edge and two ends.
		Select Case Closure
			
			Case 1, 2, 7, 13
				
                DrawCF(CfWaistPt, CfHem)
				
                dpP0.X = CfWaistPt.X
                dpP0.Y = CfWaistPt.Y + FExtension
				
                dpP1.X = CfHem.X
                dpP1.Y = CfHem.Y + FExtension
				
                AddLineBP(dpP0, dpP1)
                dpP0.X = CfWaistPt.X
                dpP0.Y = CfWaistPt.Y + FExtension
                AddLineBP(CfWaistPt, dpP0)
				
                dpP1.X = CfHem.X
                dpP1.Y = CfHem.Y + FExtension
                AddLineBP(CfHem, dpP1)
				
			' Code 8 makes the strip one unit deeper than FExtension, then adds a second CF
			' marking at the plain FExtension offset inside it.
			Case 8
				
                DrawCF(CfWaistPt, CfHem)
				
                dpP0.X = CfWaistPt.X
                dpP0.Y = CfWaistPt.Y + FExtension + 1
				
                dpP1.X = CfHem.X
                dpP1.Y = CfHem.Y + FExtension + 1
				
                AddLineBP(dpP0, dpP1)
                dpP0.X = CfWaistPt.X
                dpP0.Y = CfWaistPt.Y + FExtension + 1
                AddLineBP(CfWaistPt, dpP0)
				
                dpP1.X = CfHem.X
                dpP1.Y = CfHem.Y + FExtension + 1
                AddLineBP(CfHem, dpP1)
				
                dpP0.X = CfWaistPt.X
                dpP0.Y = CfWaistPt.Y + FExtension
				
                dpP1.X = CfHem.X
                dpP1.Y = CfHem.Y + FExtension
				
                DrawCF(dpP0, dpP1)
				
			Case Else
				
				Select Case udtStyle.LWaist
					
					Case 15
						' BARONESS
						' WAISTBAND CAN MOVE UP OR DOWN ON ANY HALF CIRCLE SKIRT
						' BARONESS IS A 1/4 OF THE WAIST CIRCUMFERENCE
						
						LegLength = udtSetting.HipDepth - dRadius
						
                        ' LegLength is HipDepth - R, so R + (R + LegLength) reduces to R +
                        ' HipDepth. With R = 20 and HipDepth = 8, the CF mark and filled marker
                        ' end at X = 28, a plain line carries the edge on to the hem, and a strip
                        ' FExtension + 1 deep covers only the stretch from 20 to 28.
                        dpP0.X = dRadius + (dRadius + LegLength)
                        dpP0.Y = FinLength
						
						dpP1.X = dRadius + FinLength
                        dpP1.Y = FinLength
						
                        AddLineBP(dpP0, dpP1)
						
                        dpP0.X = dRadius + (dRadius + LegLength)
                        dpP0.Y = FinLength
						
                        dpP1.X = dRadius
                        dpP1.Y = FinLength
						
                        DrawCF(dpP0, dpP1)
						FilledRectangleMarking(dpP0)
						
                        dpP0.X = dRadius
                        dpP0.Y = FinLength + FExtension + 1
						
                        dpP1.X = dRadius + (dRadius + LegLength)
                        dpP1.Y = FinLength + FExtension + 1
                        AddLineBP(dpP0, dpP1)
						
                        dpP0.X = dRadius
                        dpP0.Y = FinLength
						
                        dpP1.X = dRadius
                        dpP1.Y = FinLength + FExtension + 1
                        AddLineBP(dpP0, dpP1)
						
                        dpP0.X = dRadius + (dRadius + LegLength)
                        dpP0.Y = FinLength + FExtension + 1
						
                        dpP1.X = dRadius + (dRadius + LegLength)
                        dpP1.Y = FinLength
                        AddLineBP(dpP0, dpP1)
						
					Case Else
                        ' Without a matching front closure or Baroness waist, the CF edge is a
                        ' single line from waist to hem.
                        AddLineBP(CfWaistPt, CfHem)
						
				End Select
				
		End Select
		
EndPiece: 
		
        ' The label origin is fixed at X = 5, ten units below the waist line's Y.
        dpP0.X = 5
        dpP0.Y = FinLength - 10
		
        gsPieceName = "Skirt Front/Back"
        DrawStyleText(dpP0, 108)
		
		' Seam allowances are added only when SeamAll is positive.
		If (udtSetting.SeamAll > 0) Then
			AddSeams(108, colLFront, True)
		End If
		
		Select Case udtStyleText.LStyle
			
			Case "Yoked", "Flounced"
                ' For Yoked and Flounced styles, dpP0 is overwritten with the offset written by
                ' GetSeparatePiecesFrontOffset, and SeparatePieces then works on layer 108 with
                ' it.
                GetSeparatePiecesFrontOffset(dpP0)
                SeparatePieces(108, dpP0)
				
		End Select
		
	End Sub
	
	'COMPLETE 07.02.02
	Friend Sub ThreeQtrCircleSkirt()
		' Lays out a 135-degree piece of radius 4r/3. For example, a circumference of 60 gives r ≈
		' 9.55, R ≈ 12.73 and a waist semicircle 40 long, of which three quarters (30, half the
		' circumference) is kept. dArcLength arrives holding the circumference and is later reused
		' for the hem length and the Baroness offset.
		Dim dRadius, dArcLength As Double
		Dim FinLength, Closure, BClosure As Integer
        Dim dpArcPt, dpP2 As modStructures.Point2d

        gActiveCAD.SetLayer(-1, 108) 'set layer for pattern layout
        gActiveCAD.SetColor(-1, colLFront) 'set colour

		GetExtensions(FExtension, BExtension)
		
		GetCircleSkirtRadius(dRadius, dArcLength, FinLength, Closure, BClosure)
		
		dRadius = dRadius * (4 / 3)
		
        CbWaistPt.X = -dRadius
        CbWaistPt.Y = FinLength
		
        CfWaistPt.X = dRadius
        CfWaistPt.Y = FinLength
		
        ' Both hem points start on the horizontal line through the centre at R + FinLength. CbHem
        ' is moved round later, once the hem length is known.
        CbHem.X = - (dRadius + FinLength)
        CbHem.Y = FinLength
		
        CfHem.X = dRadius + FinLength
        CfHem.Y = FinLength
		
		'CALCULATE DISTANCE AT THE BIAS
		'USING RADIUS DETERMINE WIDTH OF HALF CIRCLE SKIRT AT HIP
        dpP1.X = 0
        dpP1.Y = FinLength - dRadius
        ' From CfWaistPt, dpArcPt is placed C/3 along the waist semicircle and CbWaistPt C/2 along
        ' it. With C = 60 that is 20 and 30 of 40, so dpArcPt is the bottom point and CbWaistPt
        ' ends three quarters of the way round. The next call both reads and overwrites CbWaistPt,
        ' so it has to come after dpArcPt is found.
        LocatePtArc(CfWaistPt, dpP1, CbWaistPt, dArcLength / 3, dpArcPt)
        LocatePtArc(CfWaistPt, dpP1, CbWaistPt, dArcLength / 2, CbWaistPt)
		
		'CALCULATE DISTANCE AT THE HEM
        dpP1.X = 0
        ' (0, -R) is R + FinLength below the centre, so it shares a circle with CbHem and CfHem,
        ' and the hem semicircle is π(R + FinLength) long.
        dpP1.Y = -dRadius
        dArcLength = LENGTHOFARC(CbHem, dpP1, CfHem)
		
		'TRAP A THE RADIUSn ZERO TO NEGATIVE ERROR BY REDUCING dRADIUS SLIGHTLY AND RERUNning
		If Double.IsNaN(dArcLength) Then
			dRadius = dRadius - 0.01
            dpP1.X = 0
            dpP1.Y = -dRadius
            dArcLength = LENGTHOFARC(CbHem, dpP1, CfHem)
		End If
		
		' Half the hem semicircle gives its bottom point, dpP2, as the arc's middle. Three
		' quarters moves CbHem to the same 135 degrees the waist covers. LegLength is declared
		' outside this routine.
		LegLength = dArcLength - (dArcLength / 2)
		
        LocatePtArc(CfHem, dpP1, CbHem, LegLength, dpP2)
		
		LegLength = dArcLength - (dArcLength / 4)
		
        LocatePtArc(CfHem, dpP1, CbHem, LegLength, CbHem)
		
        AddArcBP(CbWaistPt, dpArcPt, CfWaistPt)
        AddArcBP(CbHem, dpP2, CfHem)
		
Hem:    
		' Here the CB edge is slanted, so each strip corner is found by giving Locate and LinePt
		' the distance BExtension and a right-angle turn, with opposite signs at the waist and hem
		' ends.
		If BClosure = 3 Then
			DrawCB(CbWaistPt, CbHem)

            Call Locate(CbWaistPt, CbHem, BExtension, P0)
			Call LinePt(CbWaistPt, P0, BExtension, - gdRAngle, P0)
			
            Call Locate(CbHem, CbWaistPt, BExtension, P1)
			Call LinePt(CbHem, P1, BExtension, gdRAngle, P1)
			
			
            AddLineBP(P0, P1)
            AddLineBP(CbWaistPt, P0)
            AddLineBP(CbHem, P1)
		Else
            AddLineBP(CbWaistPt, CbHem)
		End If
		
Waist: 
		
		' The front edge is still horizontal from (R, FinLength) to (R + FinLength, FinLength), so
		' the same +Y strips as the half-circle layout apply.
		Select Case Closure
			
			Case 1, 2, 7, 13
				
                DrawCF(CfWaistPt, CfHem)
				
                dpP0.X = CfWaistPt.X
                dpP0.Y = CfWaistPt.Y + FExtension
				
                dpP1.X = CfHem.X
                dpP1.Y = CfHem.Y + FExtension
				
                AddLineBP(dpP0, dpP1)
                dpP0.X = CfWaistPt.X
                dpP0.Y = CfWaistPt.Y + FExtension
                AddLineBP(CfWaistPt, dpP0)
				
                dpP1.X = CfHem.X
                dpP1.Y = CfHem.Y + FExtension
                AddLineBP(CfHem, dpP1)
				
			Case 8
				
                DrawCF(CfWaistPt, CfHem)
				
                dpP0.X = CfWaistPt.X
                dpP0.Y = CfWaistPt.Y + FExtension + 1
				
                dpP1.X = CfHem.X
                dpP1.Y = CfHem.Y + FExtension + 1
				
                AddLineBP(dpP0, dpP1)
                dpP0.X = CfWaistPt.X
                dpP0.Y = CfWaistPt.Y + FExtension + 1
                AddLineBP(CfWaistPt, dpP0)
				
                dpP1.X = CfHem.X
                dpP1.Y = CfHem.Y + FExtension + 1
                AddLineBP(CfHem, dpP1)
				
                dpP0.X = CfWaistPt.X
                dpP0.Y = CfWaistPt.Y + FExtension
				
                dpP1.X = CfHem.X
                dpP1.Y = CfHem.Y + FExtension
				
                DrawCF(dpP0, dpP1)
				
			Case Else
				
				Select Case udtStyle.LWaist
					
					Case 15
						' BARONESS
						' WAISTBAND CAN MOVE UP OR DOWN ON ANY HALF CIRCLE SKIRT
						' BARONESS IS A 1/4 OF THE WAIST CIRCUMFERENCE
						
						dArcLength = udtSetting.HipDepth - dRadius
						
                        ' This is the same Baroness layout as in HalfCircleSkirt, with dArcLength
                        ' holding HipDepth - R, so the marker lands at R + HipDepth.
                        dpP0.X = dRadius + (dRadius + dArcLength)
                        dpP0.Y = FinLength
                        dpP1.X = dRadius + FinLength
                        dpP1.Y = FinLength
                        AddLineBP(dpP0, dpP1)
						
                        dpP0.X = dRadius + (dRadius + dArcLength)
                        dpP0.Y = FinLength
                        dpP1.X = dRadius
                        dpP1.Y = FinLength
                        DrawCF(dpP0, dpP1)
                        FilledRectangleMarking(dpP0)
						
                        dpP0.X = dRadius
                        dpP0.Y = FinLength + FExtension + 1
                        dpP1.X = dRadius + (dRadius + dArcLength)
                        dpP1.Y = FinLength + FExtension + 1
                        AddLineBP(dpP0, dpP1)
						
                        dpP0.X = dRadius
                        dpP0.Y = FinLength
                        dpP1.X = dRadius
                        dpP1.Y = FinLength + FExtension + 1
                        AddLineBP(dpP0, dpP1)
						
                        dpP0.X = dRadius + (dRadius + dArcLength)
                        dpP0.Y = FinLength + FExtension + 1
                        dpP1.X = dRadius + (dRadius + dArcLength)
                        dpP1.Y = FinLength
                        AddLineBP(dpP0, dpP1)
						
					Case Else
                        AddLineBP(CfWaistPt, CfHem)
						
				End Select
				
		End Select
		
EndPiece: 
        ' The label uses the same fixed origin as the half-circle piece.
        dpP0.X = 5
        dpP0.Y = FinLength - 10
		
        gsPieceName = "Skirt Front/Back"
        DrawStyleText(dpP0, 108)
		
		If (udtSetting.SeamAll > 0) Then
			AddSeams(108, colLFront, True)
		End If
		
		Select Case udtStyleText.LStyle
			
			Case "Yoked", "Flounced"
                ' The style split works the same way as in HalfCircleSkirt, with dpP0 overwritten
                ' by the offset.
                GetSeparatePiecesFrontOffset(dpP0)
                SeparatePieces(108, dpP0)
				
		End Select
		
	End Sub
	
	'COMPLETE 07.02.02
	Friend Sub QuarterCircleSkirt()
		' Lays out a 45-degree piece of radius 4r. The semicircle through the waist points is 2C
		' long, its quarter is C, and the 45-degree waist arc is C/2. For example, C = 62.83 gives
		' r = 10, R = 40 and a waist arc of about 31.42.
		Dim dRadius, LegLength As Double
		Dim FinLength, Closure, BClosure As Integer
        Dim dpP2 As modStructures.Point2d

        gActiveCAD.SetLayer(-1, 108) 'set layer for pattern layout
        gActiveCAD.SetColor(-1, colLFront) 'set colour


		GetExtensions(FExtension, BExtension)
		
		GetCircleSkirtRadius(dRadius, LegLength, FinLength, Closure, BClosure)
		
		dRadius = dRadius * 4
		
        CbWaistPt.X = -dRadius
        CbWaistPt.Y = FinLength

        CfWaistPt.X = dRadius
        CfWaistPt.Y = FinLength

        dpP1.X = 0
        dpP1.Y = FinLength - dRadius

        LegLength = LENGTHOFARC(CbWaistPt, dpP1, CfWaistPt)

		'TRAP A THE RADIUSn ZERO TO NEGATIVE ERROR BY REDUCING dRADIUS SLIGHTLY AND RERUNning
        If Double.IsNaN(LegLength) Then
            dRadius = dRadius - 0.01
            dpP1.X = 0
            dpP1.Y = FinLength - dRadius
            LegLength = LENGTHOFARC(CbWaistPt, dpP1, CfWaistPt)
        End If

        ' The first pass matches HalfCircleSkirt: dpP2 becomes the middle of the quarter arc and
        ' CbWaistPt becomes the bottom point.
        LocatePtArc(CfWaistPt, dpP1, CbWaistPt, LegLength / 4, dpP2)
        LocateMidArc(CbWaistPt, dpP1, CfWaistPt, CbWaistPt)

        CfHem.X = CfWaistPt.X + FinLength
        CfHem.Y = FinLength

        ' CbHem is fixed at (0, -R) while CbWaistPt is still the bottom point. Computing it after
        ' the next LocateMidArc would put CbHem off the hem circle.
        CbHem.X = CbWaistPt.X
        CbHem.Y = CbWaistPt.Y - FinLength

        ' The second pass halves the arc again: LegLength becomes the quarter-arc length, dpP0
        ' lies a quarter of that from CfWaistPt (22.5 degrees), and CbWaistPt moves to 45 degrees.
        LegLength = LENGTHOFARC(CbWaistPt, dpP2, CfWaistPt)
        LocatePtArc(CfWaistPt, dpP2, CbWaistPt, LegLength / 4, dpP0)
        LocateMidArc(CbWaistPt, dpP2, CfWaistPt, CbWaistPt)

        ' The hem gets the same two steps, starting from (0, -R) with a middle point 0.25 along X.
        ' dpP1 ends 22.5 degrees from CfHem and CbHem ends at 45 degrees, matching the waist.
        dpP1.X = CbHem.X + 0.25
        dpP1.Y = CbHem.Y

        LegLength = LENGTHOFARC(CbHem, dpP1, CfHem)

        LocatePtArc(CfHem, dpP1, CbHem, LegLength / 4, dpP1)

        LocateMidArc(CbHem, dpP1, CfHem, CbHem)

        AddArcBP(CbWaistPt, dpP0, CfWaistPt)

        AddArcBP(CbHem, dpP1, CfHem)

		' The CB edge lies along the 45-degree radius, so the strip corners use right-angle
		' offsets as in ThreeQtrCircleSkirt rather than a plain X shift.
		If BClosure = 3 Then
			
            DrawCB(CbWaistPt, CbHem)
			
            Call Locate(CbWaistPt, CbHem, BExtension, P0)

			' The turn signs match those in ThreeQtrCircleSkirt: here the waist-side
			' point uses -gdRAngle.
			Call LinePt(CbWaistPt, P0, BExtension, - gdRAngle, P0)


			Call Locate(CbHem, CbWaistPt, BExtension, P1)

			Call LinePt(CbHem, P1, BExtension, gdRAngle, P1)

            AddLineBP(P0, P1)

            AddLineBP(CbWaistPt, P0)

            AddLineBP(CbHem, P1)
		Else
            AddLineBP(CbWaistPt, CbHem)
		End If
		
Waist: 
		
		' CF is again horizontal from CfWaistPt to CfHem, so the front strip rules match the other
		' two layouts.
		Select Case Closure
			
			Case 1, 2, 7, 13
                DrawCF(CfWaistPt, CfHem)
                dpP0.X = CfWaistPt.X
                dpP0.Y = CfWaistPt.Y + FExtension
                dpP1.X = CfHem.X
                dpP1.Y = CfHem.Y + FExtension
                AddLineBP(dpP0, dpP1)
                dpP0.X = CfWaistPt.X
                dpP0.Y = CfWaistPt.Y + FExtension
                AddLineBP(CfWaistPt, dpP0)
                dpP1.X = CfHem.X
                dpP1.Y = CfHem.Y + FExtension
                AddLineBP(CfHem, dpP1)
				
			Case 8
                DrawCF(CfWaistPt, CfHem)
                dpP0.X = CfWaistPt.X
                dpP0.Y = CfWaistPt.Y + FExtension + 1
                dpP1.X = CfHem.X
                dpP1.Y = CfHem.Y + FExtension + 1
                AddLineBP(dpP0, dpP1)
                dpP0.X = CfWaistPt.X
                dpP0.Y = CfWaistPt.Y + FExtension + 1
                AddLineBP(CfWaistPt, dpP0)
                dpP1.X = CfHem.X
                dpP1.Y = CfHem.Y + FExtension + 1
                AddLineBP(CfHem, dpP1)
                dpP0.X = CfWaistPt.X
                dpP0.Y = CfWaistPt.Y + FExtension
                dpP1.X = CfHem.X
                dpP1.Y = CfHem.Y + FExtension
                DrawCF(dpP0, dpP1)
				
			Case Else
				
				Select Case udtStyle.LWaist
					
					Case 15
						' BARONESS
						' WAISTBAND CAN MOVE UP OR DOWN ON ANY HALF CIRCLE SKIRT
						' BARONESS IS A 1/4 OF THE WAIST CIRCUMFERENCE
						
						LegLength = udtSetting.HipDepth - dRadius

                        ' The Baroness marker again lands at R + HipDepth, but R here is four
                        ' times the base radius.
                        dpP0.X = dRadius + (dRadius + LegLength)
                        dpP0.Y = FinLength

                        dpP1.X = dRadius + FinLength
                        dpP1.Y = FinLength

                        AddLineBP(dpP0, dpP1)

                        dpP0.X = dRadius + (dRadius + LegLength)
                        dpP0.Y = FinLength

                        dpP1.X = dRadius
                        dpP1.Y = FinLength

                        DrawCF(dpP0, dpP1)
                        FilledRectangleMarking(dpP0)

                        dpP0.X = dRadius
                        dpP0.Y = FinLength + FExtension + 1

                        dpP1.X = dRadius + (dRadius + LegLength)
                        dpP1.Y = FinLength + FExtension + 1

                        AddLineBP(dpP0, dpP1)

                        dpP0.X = dRadius
                        dpP0.Y = FinLength

                        dpP1.X = dRadius
                        dpP1.Y = FinLength + FExtension + 1

                        AddLineBP(dpP0, dpP1)

                        dpP0.X = dRadius + (dRadius + LegLength)
                        dpP0.Y = FinLength + FExtension + 1

                        dpP1.X = dRadius + (dRadius + LegLength)
                        dpP1.Y = FinLength

                        AddLineBP(dpP0, dpP1)

					Case Else
                        AddLineBP(CfWaistPt, CfHem)
						
				End Select
				
		End Select
		
EndPiece: 
		
		'ADD THE LABELS
        dpP0.X = CfWaistPt.X + 3
        ' The label is placed relative to CfWaistPt, at (R + 3, FinLength - 3), rather than at the
        ' fixed X = 5 the other layouts use.
        dpP0.Y = CfWaistPt.Y - 3

        gsPieceName = "Skirt Front/Back"
        DrawStyleText(dpP0, 108)


		
		'ADD SEAM ALLOWANCES TO BODY ONCE TO OVERWRITE BODY NOTCHES
		If (udtSetting.SeamAll > 0) Then
			AddSeams(108, colLFront, True)
		End If
		
		Select Case udtStyleText.LStyle
			
			Case "Yoked", "Flounced"
                ' Splitting for Yoked and Flounced styles overwrites dpP0 as in the other layouts.
                GetSeparatePiecesFrontOffset(dpP0)
                SeparatePieces(108, dpP0)
				
		End Select
		
	End Sub


    ''' <summary>
    ''' Chooses, by garment type, the circumference the circle is built on, and returns it in
    ''' dWaistCir with CRadius = dWaistCir / 2π, together with the length and closure codes. Callers
    ''' then rescale CRadius for their fraction of a circle. Any output not assigned on a path keeps
    ''' the caller's value: iBClosure is set only for type 3, and FrontFinLength is set only for the
    ''' LStyle values listed. With Option Strict Off, the Double sums assigned to Integer
    ''' FrontFinLength are rounded implicitly.
    ''' </summary>
    Private Sub GetCircleSkirtRadius(ByRef CRadius As Double, ByRef dWaistCir As Double, ByRef FrontFinLength As Integer, ByRef iClosure As Integer, ByRef iBClosure As Integer)


        Select Case giGarmentType


            ' Types 5 and 12 use twice the front-plus-back empire waist lengths, set the length to
            ' HipDepth + RaiseWaist, and return at once.
            Case 5, 12
                iClosure = udtStyle.UClosure
                dWaistCir = (gdEmpireFWaistLength + gdEmpireBWaistLength) * 2
                CRadius = dWaistCir / 6.28318530717958
                FrontFinLength = udtSetting.HipDepth + udtSetting.RaiseWaist
                Exit Sub


            Case 3
                iClosure = udtStyle.UClosure
                iBClosure = udtStyle.BClosure
                Select Case udtStyle.ULength
                    Case 1 'CUSTOM HIPS
                        dWaistCir = (gdFStWaistLen + gdBStWaistLen) * 2
                        'convert waist length into a radius
                        CRadius = dWaistCir / 2 / 6.28318530717958 * 2
                        ' Yoked styles lose HipDepth - RaiseWaist from the length, Circle keeps
                        ' FinLength, and any other LStyle leaves FrontFinLength unchanged.
                        Select Case udtStyleText.LStyle
                            Case "Yoked"
                                FrontFinLength = udtSetting.FinLength - (udtSetting.HipDepth - udtSetting.RaiseWaist)
                            Case "Circle"
                                FrontFinLength = udtSetting.FinLength
                        End Select
                    Case 2 'ELBOW,MIDCALF,ANKLE
                        dWaistCir = udtMeas.WaistCir + udtSetting.WaistEase

                        'convert waist length into a radius
                        CRadius = dWaistCir / 6.28318530717958

                        Select Case udtStyleText.LStyle
                            Case "Yoked"
                                FrontFinLength = udtSetting.FinLength - (udtSetting.HipDepth - udtSetting.RaiseWaist)
                            Case "Circle"
                                FrontFinLength = udtSetting.FinLength
                        End Select

                    Case 3 'EMPIRE
                        dWaistCir = (gdEmpireFWaistLength + gdEmpireBWaistLength) * 2

                        'convert waist length into a radius
                        CRadius = dWaistCir / 6.28318530717958

                        ' For the empire position, Yoked subtracts HipDepth, and every other style
                        ' adds RaiseWaist to the finished length.
                        Select Case udtStyleText.LStyle
                            Case "Yoked"
                                FrontFinLength = udtSetting.FinLength - udtSetting.HipDepth
                            Case Else
                                'for circle skirt   + Raise in empire position
                                FrontFinLength = udtSetting.FinLength + udtSetting.RaiseWaist
                        End Select

                    Case 4 'MINI
                        ' WaistFit 2 builds on the stitched waist lengths, and any other value
                        ' builds on hip plus ease. The length is reduced by HipDepth - RaiseWaist
                        ' whatever the style.
                        Select Case udtStyle.WaistFit
                            Case 2
                                dWaistCir = (gdFStWaistLen + gdBStWaistLen) * 2
                            Case Else
                                dWaistCir = udtMeas.HipCir + udtSetting.HipEase
                        End Select
                        'convert waist length into a radius
                        CRadius = dWaistCir / 6.28318530717958

                        'add in extra for front facing
                        FrontFinLength = udtSetting.FinLength - (udtSetting.HipDepth - udtSetting.RaiseWaist)
                End Select


            ' Types 8 and 14 take the lower closure code. In the Circle style they also set the
            ' shared front and back waist lengths to a quarter of the circumference.
            Case 8, 14
                iClosure = udtStyle.LClosure

                Select Case udtStyleText.LStyle


                    Case "Circle"
                        ' LWaist 3 or 10 builds on the hip plus ease, and other values on the
                        ' waist plus ease. For example, a waist of 70 with ease 2 gives 72, a
                        ' radius of about 11.46 and quarters of 18.
                        Select Case udtStyle.LWaist
                            Case 3, 10
                                dWaistCir = (udtMeas.HipCir + udtSetting.HipEase)
                                'adjust total waist for convert into a radius value
                                CRadius = dWaistCir / 6.28318530717958
                                gdFWaistLength = (udtMeas.HipCir + udtSetting.HipEase) / 4
                                gdBWaistLength = gdFWaistLength
                            Case Else
                                dWaistCir = (udtMeas.WaistCir + udtSetting.WaistEase)
                                'adjust total waist for convert into a radius value
                                CRadius = dWaistCir / 6.28318530717958
                                gdFWaistLength = dWaistCir / 4
                                gdBWaistLength = gdFWaistLength
                        End Select

                        FrontFinLength = udtSetting.FinLength

                    Case "Yoked"
                        ' Yoked lower styles build on the hip and subtract the yoke depth from the
                        ' length. This path leaves the shared waist lengths untouched.
                        dWaistCir = (udtMeas.HipCir + udtSetting.HipEase)
                        'adjust total waist for convert into a radius value
                        CRadius = dWaistCir / 6.28318530717958

                        FrontFinLength = udtSetting.FinLength - udtSetting.LYokeDepth

                End Select
        End Select

    End Sub

End Module
