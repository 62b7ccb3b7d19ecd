' Drafts the Empire-line waist darts for skirt and jumpsuit patterns as line work in the active
' CAD drawing, front and back. Each skirt routine first passes the module fields to
' GetSkirtFinLength and to the front or back dart-point routine. It then compares a dart's upper Y
' with udtSetting.RaiseWaist to choose a raised, lowered or level waist case. Within each case,
' udtStyleText.LStyle chooses straight pleat lines or a pointed dart. The princess routines take
' their dart ends as arguments, and the jumpsuit routines place the dart tip a set dart length
' below gdSideseam. Working points such as P0, dpP1 and the dart tips are module-level, so they
' hold only the last routine's values.
Option Explicit On
Module modEmpireWaistDarts
	' this is for drawing the front Empire waist darts

	Private FrontFinLength, BackFinLength As Double
	Private SideFrontFinLength, SideBackFinLength As Double
	''' <summary>
	''' Scratch endpoints: every use sets both X and Y first, so no earlier value reaches a drawn
	''' line.
	''' </summary>
	Private dpP0, dpP1 As Point2d
	''' <summary>
	''' FLDartPoint and BLDartPoint are the tips the darts converge on; in the princess routines,
	''' parameters with the waist dart names hide these fields.
	''' </summary>
	Private WaistLeftDart, WaistRightDart, FLDartPoint, FUDartPoint, BLDartPoint, BUDartPoint As Point2d

	Private HemAllowance As Double
	''' <summary>
	''' Receives the LocateMid result and is the start of every centre line given to DrawDartCenter.
	''' </summary>
	Private P0 As Point2d

	''' <summary>
	''' Only the right upper Y picks the case: above RaiseWaist and when level, the dart sides run
	''' down to Y = 0; below it, they stop at the upper points.
	''' </summary>
	Friend Sub EmpireSkirtFrontWaistDarts(ByVal LayerNum As Long, ByVal LayerColor As Color)
		'              'U                   'L
		'  gdpEmpireFRDart(X,Y)     gdpEmpireFLDart(X,Y)
		' gdpSkirtFrontLeft(X,Y)   gdpSkirtFrontRight(X,Y)
		'		|                        /
		'		|                       /
		'		|                      /
		'		|                     /
		'		|                    /
		'		|                   /
		'		|                  /
		'======================================
		'		0(X),0(Y) gdpSkirtFront(X,Y) 

		Dim dpRor1, dpRer1 As Point2d
		Dim dpLor1, dpLer1 As Point2d

		gbFDartHemInt = False

		gActiveCAD.SetLayer(-1, LayerNum)
		gActiveCAD.SetColor(-1, LayerColor)

		' The branches below read FLDartPoint, which is passed to GetFrontDartPoint here, so these
		' calls must stay ahead of any drawing.
		GetSkirtFinLength(FrontFinLength, BackFinLength, SideFrontFinLength, SideBackFinLength, HemAllowance)
		GetFrontDartPoint(FUDartPoint, FLDartPoint)

		'---------------------------------------------------------------------------
		' Capture Points
		'	Front  Right Upper
		dpRor1.X = gdpEmpireFRDart.X
		dpRor1.Y = gdpEmpireFRDart.Y
		'	Front  Left Upper
		dpLor1.X = gdpEmpireFLDart.X
		dpLor1.Y = gdpEmpireFLDart.Y
		'	Front Right Lower
		dpRer1.X = dpRor1.X
		' Lower points keep the upper X and sit on Y = 0, which makes the dart sides vertical.
		dpRer1.Y = 0
		'	Front Left Lower
		dpLer1.X = dpLor1.X
		dpLer1.Y = 0

		' FRONT WAIST DARTS FOR WOMEN
		If (dpRor1.Y > udtSetting.RaiseWaist) Then
			' Waist is Raised
			' 	   FRUpper             FLUpper
			'     dpRor1(X,Y)         dpLor1(X,Y)
			'	  FRLower			    FLLower
			'     dpRer1(X,Y)     	dpLer1(X,Y)
			'	  |                        /
			'	  |                       /
			'	  |                      /
			'	  |                     /
			'     | 					 /
			'	  |                    /
			'	  |                   /
			'	  |                  /
			'     |                 /
			'     |                /
			'	-----------------/
			'                 0(X),0(Y) gdpSkirtFrontCenter(X,Yadditional Fin)
			'     
			Call DrawDartLeg(dpRor1, dpRer1)

			Call DrawDartLeg(dpLor1, dpLer1)

			If udtStyleText.LStyle = "Pleated" Then
				LocateMid(dpRor1, dpLor1, P0)
				' In this raised case the lower points are lifted to P0's height, so the pleat
				' lines start there and not at Y = 0.
				dpRer1.Y = P0.Y
				dpLer1.Y = P0.Y

				dpP1.X = dpRer1.X
				dpP1.Y = FLDartPoint.Y
				' Each pleat line runs straight down its own X to the tip's height; it does not
				' meet the tip itself.
				Call DrawDartLeg(dpRer1, dpP1)
				dpP1.X = dpLer1.X
				dpP1.Y = FLDartPoint.Y
				Call DrawDartLeg(dpLer1, dpP1)

				Call DrawDartCenter(P0, FLDartPoint)
			Else
				' Pointed dart: both sides converge on FLDartPoint from the Y = 0 ends of the
				' vertical legs.
				Call DrawDartLeg(FLDartPoint, dpRer1)
				Call DrawDartLeg(FLDartPoint, dpLer1)

				LocateMid(dpRor1, dpLor1, P0)
				Call DrawDartCenter(P0, FLDartPoint)

			End If

		ElseIf (dpRor1.Y < udtSetting.RaiseWaist) Then
			' Waist is DOWN
			If udtStyleText.LStyle = "Pleated" Then
				LocateMid(dpRor1, dpLor1, P0)

				dpRer1.Y = P0.Y
				dpLer1.Y = P0.Y
				dpP1.X = dpRer1.X
				dpP1.Y = FLDartPoint.Y

				Call DrawDartLeg(dpRer1, dpP1)
				dpP1.X = dpLer1.X
				dpP1.Y = FLDartPoint.Y
				Call DrawDartLeg(dpLer1, dpP1)


				Call DrawDartCenter(P0, FLDartPoint)
			Else

				' With the waist below the raise setting, the sides go straight from the upper
				' points to the tip, with no legs to Y = 0.
				Call DrawDartLeg(FLDartPoint, dpRor1)
				Call DrawDartLeg(FLDartPoint, dpLor1)
				LocateMid(dpRor1, dpLor1, P0)
				Call DrawDartCenter(P0, FLDartPoint)
			End If
		Else
			' Waist is Normal
			Call DrawDartLeg(dpRor1, dpRer1)
			' These are the same vertical sides as in the raised case, but the left one is drawn
			' from its lower end.
			Call DrawDartLeg(dpLer1, dpLor1)
			If udtStyleText.LStyle = "Pleated" Then

				' Unlike the raised case, the lower points are not moved here, so the pleat lines
				' start at Y = 0.
				dpP1.X = dpRer1.X
				dpP1.Y = FLDartPoint.Y
				Call DrawDartLeg(dpRer1, dpP1)
				dpP1.X = dpLer1.X
				dpP1.Y = FLDartPoint.Y
				Call DrawDartLeg(dpLer1, dpP1)
				LocateMid(dpRor1, dpLor1, P0)
				Call DrawDartCenter(P0, FLDartPoint)
			Else

				Call DrawDartLeg(FLDartPoint, dpRer1)
				Call DrawDartLeg(FLDartPoint, dpLer1)
				LocateMid(dpRor1, dpLor1, P0)

				Call DrawDartCenter(P0, FLDartPoint)
			End If
		End If

	End Sub



	''' <summary>
	''' Back counterpart of the front routine, using the Empire back dart globals directly as the
	''' upper points; the left back dart's Y chooses the case.
	''' </summary>
	Friend Sub EmpireSkirtBackWaistDarts(ByVal LayerNum As Long, ByVal LayerColor As Color)
		' Waist is Raised
		' 	   BRUpper             BLUpper
		'     dpRor1(X,Y)         dpLor1(X,Y)
		'	  BRLower			    BLLower
		'     dpRer1(X,Y)     	dpLer1(X,Y)
		'	  |                        /
		'	  |                       /
		'	  |                      /
		'	  |                     /
		'     | 					 /
		'	  |                    /
		'	  |                   /
		'	  |                  /
		'     |                 /
		'     |                /
		'	-----------------/
		'                 0(X),0(Y) gdpSkirtBackCenter(X,Yadditional Fin)
		'     

		' Capture Points
		gActiveCAD.SetLayer(-1, LayerNum)
		gActiveCAD.SetColor(-1, LayerColor)

		gbBDartHemInt = False
		' BackFinLength and SideBackFinLength each fill both the front and the back argument
		' positions.
		GetSkirtFinLength(BackFinLength, BackFinLength, SideBackFinLength, SideBackFinLength, HemAllowance)
		GetBackDartPoint(BUDartPoint, BLDartPoint)

		'					  'U                   'L
		'			gdpEmpireBRDart(X,Y)    gdpEmpireBLDart (X,Y)
		'			dpEmpireRearWaistDart(X,Y)    dpEmpireLeftWaistDart (X,Y)
		'							V1                   V2
		'							 gdpSkirtBackRight          gdpSkirtBackLeft
		' gdpSkirtFrontLeft(X,Y)   gdpSkirtFrontRight(X,Y)
		'		|                        /
		'		|                       /
		'		|                      /
		'		|                     /
		'		|                    /
		'		|                   /
		'		|                  /
		'======================================
		'		0(X),0(Y) gdpSkirtFront(X,Y) 

		Dim dpSr0, dpSl0 As Point2d


		' 	Skirt Right BACK Start
		dpSr0.X = gdpEmpireBRDart.X
		' The bases of the back dart sides lie on Y = 0 at each upper point's X.
		dpSr0.Y = 0

		'---------------------------------------------------------------------------
		'	Skirt Left BACK Back Start  = float values
		dpSl0.X = gdpEmpireBLDart.X
		dpSl0.Y = 0


		If gdpEmpireBLDart.Y > udtSetting.RaiseWaist Then
			Call DrawDartLeg(gdpEmpireBRDart, dpSr0)
			Call DrawDartLeg(gdpEmpireBLDart, dpSl0)
			If (udtStyleText.LStyle = "Pleated") Then
				LocateMid(gdpEmpireBRDart, gdpEmpireBLDart, P0)

				dpSr0.Y = P0.Y
				dpSl0.Y = P0.Y
				dpP1.X = dpSr0.X
				dpP1.Y = BLDartPoint.Y
				Call DrawDartLeg(dpSr0, dpP1)
				dpP1.X = dpSl0.X
				dpP1.Y = BLDartPoint.Y
				Call DrawDartLeg(dpSl0, dpP1)
				Call DrawDartCenter(P0, BLDartPoint)
			Else
				' Only this raised pointed branch draws its sides with DrawDartLegNew.
				Call DrawDartLegNew(BLDartPoint, dpSr0, 1, 1)
				Call DrawDartLegNew(BLDartPoint, dpSl0, 1, 1)
				LocateMid(gdpEmpireBRDart, gdpEmpireBLDart, P0)

				Call DrawDartCenter(P0, BLDartPoint)

			End If

		ElseIf (gdpEmpireBLDart.Y < udtSetting.RaiseWaist) Then
			' Waist is down
			If udtStyleText.LStyle = "Pleated" Then
				LocateMid(gdpEmpireBRDart, gdpEmpireBLDart, P0)
				dpSr0.Y = P0.Y
				dpSl0.Y = P0.Y
				dpP1.X = dpSr0.X
				dpP1.Y = BLDartPoint.Y
				Call DrawDartLeg(dpSr0, dpP1)
				dpP1.X = dpSl0.X
				dpP1.Y = BLDartPoint.Y
				Call DrawDartLeg(dpSl0, dpP1)
				Call DrawDartCenter(P0, BLDartPoint)
			Else
				' Lowered waist: the sides join the tip directly to the upper globals, with no
				' legs to Y = 0.
				Call DrawDartLeg(BLDartPoint, gdpEmpireBRDart)
				Call DrawDartLeg(BLDartPoint, gdpEmpireBLDart)
				LocateMid(gdpEmpireBRDart, gdpEmpireBLDart, P0)
				Call DrawDartCenter(P0, BLDartPoint)
			End If
		Else
			' Waist is normal
			Call DrawDartLeg(gdpEmpireBRDart, dpSr0)
			Call DrawDartLeg(dpSl0, gdpEmpireBLDart)
			If udtStyleText.LStyle = "Pleated" Then

				dpP1.X = dpSr0.X
				dpP1.Y = BLDartPoint.Y
				Call DrawDartLeg(dpSr0, dpP1)
				dpP1.X = dpSl0.X
				dpP1.Y = BLDartPoint.Y
				Call DrawDartLeg(dpSl0, dpP1)
				LocateMid(gdpEmpireBRDart, gdpEmpireBLDart, P0)
				Call DrawDartCenter(P0, BLDartPoint)
			Else
				Call DrawDartLeg(BLDartPoint, dpSr0)
				Call DrawDartLeg(BLDartPoint, dpSl0)
				LocateMid(gdpEmpireBRDart, gdpEmpireBLDart, P0)
				Call DrawDartCenter(P0, BLDartPoint)
			End If
		End If

	End Sub

	''' <summary>
	''' RWDart and LWDart give the X of the base points on Y = 0, while WaistRightDart compared with
	''' RWDart picks the case. Right-side lines go on layer 108 and left-side lines on layer 109.
	''' </summary>
	Friend Sub EmpireSkirtPrincessFrontWaistDarts(ByVal RWDart As Point2d, ByVal LWDart As Point2d, ByVal WaistRightDart As Point2d, ByVal WaistLeftDart As Point2d)
		'              'U                   'L
		'  gdpEmpireFRDart(X,Y)     gdpEmpireFLDart(X,Y)
		' gdpSkirtFrontLeft(X,Y)   gdpSkirtFrontRight(X,Y)
		'		|                        /
		'		|                       /
		'		|                      /
		'		|                     /
		'		|                    /
		'		|                   /
		'		|                  /
		'======================================
		'		0(X),0(Y) gdpSkirtFront(X,Y) 

		Dim StartFinLength, StartFinLengthLeft As Point2d
		' A local zero hem allowance is passed, so the module HemAllowance field is not the one
		' given to GetSkirtFinLength.
		Dim dHemAllowance As Double = 0

		gbFDartHemInt = False

		gActiveCAD.SetLayer(-1, 108)
		gActiveCAD.SetColor(-1, colLFront)

		GetSkirtFinLength(FrontFinLength, BackFinLength, SideFrontFinLength, SideBackFinLength, dHemAllowance)
		GetFrontDartPoint(FUDartPoint, FLDartPoint)

		StartFinLength.X = RWDart.X
		StartFinLength.Y = 0
		StartFinLengthLeft.X = LWDart.X
		StartFinLengthLeft.Y = 0
		' Example: with RWDart.Y at 0 and WaistRightDart.Y at 2, each side runs from its waist end
		' down to Y = 0 and from there to the tip.
		If WaistRightDart.Y > RWDart.Y Then
			gActiveCAD.SetLayer(-1, 108)
			gActiveCAD.SetColor(-1, colLFront)

			Call AddLineBP(WaistRightDart, StartFinLength)
			Call AddLineBP(FLDartPoint, StartFinLength)

			gActiveCAD.SetLayer(-1, 109)
			gActiveCAD.SetColor(-1, colLSFront)

			Call AddLineBP(WaistLeftDart, StartFinLengthLeft)
			Call AddLineBP(FLDartPoint, StartFinLengthLeft)


		ElseIf WaistRightDart.Y < RWDart.Y Then

			gActiveCAD.SetLayer(-1, 108)
			gActiveCAD.SetColor(-1, colLFront)

			' Lowered waist: only the tip-to-waist line is drawn on each layer.
			Call AddLineBP(FLDartPoint, WaistRightDart)

			gActiveCAD.SetLayer(-1, 109)
			gActiveCAD.SetColor(-1, colLSFront)

			Call AddLineBP(FLDartPoint, WaistLeftDart)

		Else
			' Waist is Normal
			gActiveCAD.SetLayer(-1, 108)
			gActiveCAD.SetColor(-1, colLFront)
			Call AddLineBP(RWDart, StartFinLength)
			Call AddLineBP(FLDartPoint, StartFinLength)

			gActiveCAD.SetLayer(-1, 109)
			gActiveCAD.SetColor(-1, colLSFront)

			Call AddLineBP(StartFinLengthLeft, LWDart)
			Call AddLineBP(FLDartPoint, StartFinLengthLeft)

		End If
		' Layer 108 with colLFront is left current for whatever is drawn next.
		gActiveCAD.SetLayer(-1, 108)
		gActiveCAD.SetColor(-1, colLFront)

	End Sub

	''' <summary>
	''' The left dart arguments come first here, and WaistLeftDart compared with LWDart picks the
	''' case. Right-side lines go on layer 113 with colLSBack, and left-side lines on layer 112 with
	''' colLBack.
	''' </summary>
	Friend Sub EmpireSkirtPrincessBackWaistDarts(ByVal LWDart As Point2d, ByVal RWDart As Point2d, ByVal WaistLeftDart As Point2d, ByVal WaistRightDart As Point2d)
		Dim StartFinLength, StartFinLengthLeft As Point2d
		Dim FBW As Double = (udtMeas.Cb * 0.44)

		gbBDartHemInt = False
		Dim dHemAllowance As Double = 0
		GetSkirtFinLength(BackFinLength, BackFinLength, SideBackFinLength, SideBackFinLength, dHemAllowance)
		GetBackDartPoint(BUDartPoint, BLDartPoint)

		StartFinLength.X = RWDart.X
		StartFinLength.Y = 0
		StartFinLengthLeft.X = LWDart.X
		StartFinLengthLeft.Y = 0
		' Raised: each side goes from its waist end down to Y = 0 and from there to BLDartPoint.
		If WaistLeftDart.Y > LWDart.Y Then
			gActiveCAD.SetLayer(-1, 113)
			gActiveCAD.SetColor(-1, colLSBack)

			Call AddLineBP(WaistRightDart, StartFinLength)
			Call AddLineBP(StartFinLength, BLDartPoint)

			gActiveCAD.SetLayer(-1, 112)
			gActiveCAD.SetColor(-1, colLBack)

			Call AddLineBP(WaistLeftDart, StartFinLengthLeft)
			Call AddLineBP(StartFinLengthLeft, BLDartPoint)

		ElseIf WaistLeftDart.Y < LWDart.Y Then
			gActiveCAD.SetLayer(-1, 113)
			gActiveCAD.SetColor(-1, colLSBack)

			Call AddLineBP(BLDartPoint, WaistRightDart)

			gActiveCAD.SetLayer(-1, 112)
			gActiveCAD.SetColor(-1, colLBack)

			Call AddLineBP(BLDartPoint, WaistLeftDart)

		Else
			' Waist is Normal
			gActiveCAD.SetLayer(-1, 113)
			gActiveCAD.SetColor(-1, colLSBack)
			Call AddLineBP(RWDart, StartFinLength)
			Call AddLineBP(StartFinLength, BLDartPoint)

			gActiveCAD.SetLayer(-1, 112)
			gActiveCAD.SetColor(-1, colLBack)

			Call AddLineBP(StartFinLengthLeft, LWDart)
			Call AddLineBP(StartFinLengthLeft, BLDartPoint)

		End If
		' Layer 112 with colLBack stays current when the routine returns.
		gActiveCAD.SetLayer(-1, 112)
		gActiveCAD.SetColor(-1, colLBack)

	End Sub

	'####************************************************************
	'			Jumpsuit Sheath Dress Draft
	'####************************************************************
	Friend Sub JumpsuitEmpirePantFrontWaistDarts()

		' Both dart ends sit on the line Y = gdSideseam, at the X of the Empire front dart
		' globals, and everything is drawn on layer 108.
		gActiveCAD.SetLayer(-1, 108)
		gActiveCAD.SetColor(-1, colLFront)

		WaistLeftDart.X = gdpEmpireFLDart.X
		WaistLeftDart.Y = gdSideseam
		WaistRightDart.X = gdpEmpireFRDart.X
		WaistRightDart.Y = gdSideseam

		' LocateMid supplies only FLDartPoint's X here, because its Y is overwritten on the next
		' line.
		LocateMid(WaistRightDart, WaistLeftDart, FLDartPoint)

		' The tip lies LFDartLength below the waist line; for example, gdSideseam 20 and
		' LFDartLength 5 give Y = 15.
		FLDartPoint.Y = -udtSetting.LFDartLength + gdSideseam

		dpP1.X = WaistRightDart.X
		' Vertical lines rise from each dart end by RaiseWaist above the waist line.
		dpP1.Y = udtSetting.RaiseWaist + gdSideseam
		Call DrawDartLeg(WaistRightDart, dpP1)

		dpP1.X = WaistLeftDart.X
		dpP1.Y = udtSetting.RaiseWaist + gdSideseam
		Call DrawDartLeg(WaistLeftDart, dpP1)
		Call DrawDartLeg(WaistRightDart, FLDartPoint)
		Call DrawDartLeg(WaistLeftDart, FLDartPoint)

		dpP0.X = FLDartPoint.X
		dpP0.Y = udtSetting.RaiseWaist + gdSideseam
		' The centre line runs from the tip straight up to the same raised height.
		Call DrawDartLeg(FLDartPoint, dpP0)
	End Sub

	''' <summary>
	''' No layer or colour is set here, so the back jumpsuit dart is drawn with whatever is current.
	''' </summary>
	Friend Sub JumpsuitEmpirePantBackWaistDarts()
		Dim dpPbr0, dpPbl0 As Point2d

		dpPbr0.X = -gdBodyWidth
		' Only this Y is read later: it is the top of both vertical dart lines, so those lines
		' rise to the back side waist height plus gdSideseam rather than by RaiseWaist.
		dpPbr0.Y = gdpBSideWaist.Y + gdSideseam

		dpPbl0.X = gdpBSideWaist.X
		dpPbl0.Y = gdpBSideWaist.Y + gdSideseam


		WaistLeftDart.X = gdpEmpireBLDart.X
		WaistLeftDart.Y = gdSideseam
		WaistRightDart.X = gdpEmpireBRDart.X
		WaistRightDart.Y = gdSideseam

		LocateMid(WaistRightDart, WaistLeftDart, BLDartPoint)

		' The tip lies LBDartLength below the waist line, and its X comes from LocateMid.
		BLDartPoint.Y = -udtSetting.LBDartLength + gdSideseam

		dpP0.X = WaistLeftDart.X
		dpP0.Y = dpPbr0.Y
		Call DrawDartLeg(dpP0, WaistLeftDart)
		dpP1.X = WaistRightDart.X
		dpP1.Y = dpPbr0.Y
		Call DrawDartLeg(WaistRightDart, dpP1)

		Call DrawDartLeg(WaistLeftDart, BLDartPoint)
		Call DrawDartLeg(WaistRightDart, BLDartPoint)
		dpP0.X = BLDartPoint.X
		' The centre line still rises by RaiseWaist, so its top can differ from the tops of the
		' two vertical side lines.
		dpP0.Y = udtSetting.RaiseWaist + gdSideseam
		Call DrawDartLeg(BLDartPoint, dpP0)

	End Sub

End Module
