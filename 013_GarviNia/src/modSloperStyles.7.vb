' Drafts sloper geometry from the measurement and shell records: waist dart placement and angle,
' skirt dart uptake, back shoulder darts, back arm depth, bust cup adjustment and neck and
' shoulder points. The routines exchange results through module-level values rather than return
' values. DrawSloperWomen sets SloperCf, SloperFWidth and the two slopes, which CalcSloperNeckline
' reads to set Ff, FSw, FShRise, FShHt, Fb, Bsw, BShHt and Neck. CalcSloperNeckShoulderPoints
' turns those into SloperFNeckPt, SloperBNeckPt and SloperBShoulderPt. The back shoulder dart
' routines then read those points, and the armscye variant also overwrites SloperBShoulderPt, so
' the call order matters.
Partial Module modSloperStyles
	
	Friend Sub CalcSloperWaistDartAngle(ByRef WaistLeftDart As modStructures.Point2d, ByRef WaistRightDart As modStructures.Point2d, ByRef WaistDartAngle As Double)
		
		Dim WC As Double
		Dim Waist As Double
		Dim HalfChest As Double
		
		Dim Pt1 As modStructures.Point2d
		
		' WC and Waist include ease, and the waist is capped 6 below the chest. For example, chest
		' 36 + 2 gives WC 38, so a waist of 34 is cut to 32, while a waist of 31 stays 31.
		WC = modStructures.udtMeas.ChestCir + modDefaultsStructures.udtShell.ChestEase
		Waist = modStructures.udtMeas.WaistCir + modDefaultsStructures.udtShell.WaistEase
		
		If Waist > WC - 6 Then Waist = WC - 6
		Ff = SloperCf + 2.75
		Depth = (SloperCf / 3) * 2
		HalfChest = modStructures.udtMeas.ChestCir / 2
		BChest = (modStructures.udtMeas.UnderBust + 4) / 4
		' The front quarter gains what the back quarter lacks. For example, WC 38 and underbust 30
		' give BChest 8.5, ChestDiff 1 and FChest 10.5, so front plus back still equals WC/2.
		ChestDiff = (WC / 4) - BChest
		FChest = (WC / 4) + ChestDiff '8/4/88
		BWaist = Waist / 4
		FWaist = Waist / 4
		
		Cwd = CWDart(Waist)
		' BHip must already hold a value from an earlier step, because it is read here but never
		' set in this routine.
		BWDart = GetBackDartWidth(BWaist, BHip)
		
		Pt1.X = -(udtShell.BustPoint / 1)
		' Pt1 is the bust apex. It sits BustPoint in from center front and BustDepth below the
		' front length, using the same +2.75 offset as Ff.
		Pt1.Y = (SloperCf + 2.75) - udtShell.BustDepth
		
		'RULE - Set C.F.D4 to default by -0.125.
		'Dart can never be within $bustpoint inches of Pt1.x
		If Cwd >= udtShell.BustPoint / 1 Then Cwd = -Pt1.X - 0.125
		
		FSideWaist.X = -(HalfChest - BWaist - BWDart)
		FSideWaist.Y = (Depth + 1) - (udtMeas.Cb / 2)
		
		' The right dart leg sits on the waist line at Y = 0, and its distance from the apex
		' becomes the length both legs share.
		WaistRightDart.X = -Cwd
		WaistRightDart.Y = 0
		DartLength = LINELENGTH(Pt1, WaistRightDart)
		
		' Locate the left waist dart.
		Locate(FSideWaist, WaistRightDart, FWaist - Cwd, P0)
		' The left leg is placed at the same DartLength from Pt1 so the legs are equal, and the
		' returned angle is measured at the apex between the two legs.
		Locate(Pt1, P0, DartLength, WaistLeftDart)
		WaistDartAngle = CalcAngle(Pt1, WaistLeftDart, WaistRightDart)
		
	End Sub

	Friend Sub CalcSloperSkirtDartUptake(ByRef FDart As Double, ByRef BDart As Double, ByRef SDart As Double)
		
		Dim dHB As Double
		Dim dFP As Double
		Dim dBP As Double
		Dim dSP As Double
		
		' dHB is the half-hip excess over the half-waist that the darts must absorb. Garment type
		' 5 uses the true waist, and every other type uses the shell's LowWaist.
		Select Case giGarmentType
			Case 5
				dHB = (((udtMeas.HipCir + udtShell.HipEase) / 2) - ((udtMeas.WaistCir + udtShell.WaistEase) / 2))
				
			Case Else
				dHB = (((udtMeas.HipCir + udtShell.HipEase) / 2) - ((udtShell.LowWaist + udtShell.WaistEase) / 2))
		End Select
		
		' In every branch the front, back and side shares add up to 1.0, and SsMove only moves 0.1
		' between front and back.
		If udtShell.SsMove = 0 Then
			dFP = 0.3
			dBP = 0.3
			dSP = 0.4
		ElseIf udtShell.SsMove < 0 Then 
			'More back, less front.
			dFP = 0.4
			dBP = 0.2
			dSP = 0.4
		ElseIf udtShell.SsMove > 0 Then 
			'More front, less back.
			dFP = 0.2
			dBP = 0.4
			dSP = 0.4
		End If
		' Worked example with SsMove 0: hip 40 + 2 and waist 30 + 1 give dHB 5.5, so FDart is 1.65
		' for one front dart and SDart is 5.5 × 0.4 / 2 = 1.1. A dart count of zero gives a
		' non-finite Double instead of raising an error.
		FDart = System.Math.Round(dHB * dFP / udtShell.NumFWaistDarts, 3)
		BDart = System.Math.Round(dHB * dBP / udtShell.NumBWaistDarts, 3)
		SDart = System.Math.Round(dHB * dSP / 2, 3)
		
	End Sub

	Friend Sub CalcSloperDressSkirtDartUptake(ByRef FDart As Double, ByRef BDart As Double, ByRef SDart As Double)
		
		' Waist Dart
		Dim dHB As Double
		Dim dFP As Double
		Dim dBP As Double
		Dim dSP As Double
		
		dHB = (((udtMeas.HipCir + udtShell.HipEase) / 2) - ((udtMeas.WaistCir + udtShell.WaistEase) / 2))
		
		Dim dWLeft As Double
		Dim dWRight As Double
		Dim dHLeft As Double
		Dim dHRight As Double
		
		Call GetWaist(dWLeft, dWRight)
		Call GetHip(dHLeft, dHRight)
		
		' This variant always uses fixed 0.33/0.33/0.34 shares, ignores SsMove and does not round
		' its results.
		dFP = (dHB * 0.33) / udtShell.NumFWaistDarts
		dBP = (dHB * 0.33) / udtShell.NumBWaistDarts
		dSP = (dHB * 0.34) / 2
		
		FDart = dFP
		BDart = dBP
		SDart = dSP
		
	End Sub

	Friend Sub SloperBackNecklineDarts(ByRef DartPoint As modStructures.Point2d, ByRef Cb As Double, ByRef BShoulderNeck As modStructures.Point2d)
		
		' Cb is passed ByRef, so the caller also sees the value lowered by the back neck depth.
		Cb = Cb - udtShell.BNeckDepth
		
		MidShlth = LocateMid1(SloperBNeckPt, SloperBShoulderPt)
		BShLth = LINELENGTH(SloperBNeckPt, SloperBShoulderPt)
        'Front shoulder less back
        gdBShldDiff = BShLth - gdFShLth

        ' The back shoulder's excess over the front shoulder becomes the dart width, with a
        ' minimum of 0.25. For example, 5.5 against 5.0 gives 0.5, which places each leg 0.25 from
        ' the shoulder midpoint.
        If gdBShldDiff > 0.25 Then
            gbBackShoulderDart = True
        Else
            gdBShldDiff = 0.25
            gbBackShoulderDart = True
        End If

        If gbBackShoulderDart = False Then
            BShoulderNeck.X = SloperBNeckPt.X
            BShoulderNeck.Y = SloperBNeckPt.Y
            Exit Sub
        End If
		
		dpP0.X = -gdBodyWidth
		dpP0.Y = 0
		' The dart point lies BShoulderDartLength from the shoulder midpoint, toward the waist at
		' X = -gdBodyWidth.
		Locate(MidShlth, dpP0, udtShell.BShoulderDartLength, gdpBShoulderDtPt)
		
		Locate(MidShlth, SloperBNeckPt, gdBShldDiff / 2, gdpLeftBackDt)
		LegLength = LINELENGTH(gdpLeftBackDt, gdpBShoulderDtPt)
		Locate(MidShlth, SloperBShoulderPt, gdBShldDiff / 2, gdpRightBackDt)
		' The right leg is moved to the same distance from the dart point as the left leg, so the
		' dart's legs are equal before the angle is taken.
		Locate(gdpBShoulderDtPt, gdpRightBackDt, LegLength, gdpRightBackDt)
		dAngle = CalcAngle(gdpBShoulderDtPt, gdpRightBackDt, gdpLeftBackDt)
		LegLength = LINELENGTH(gdpBShoulderDtPt, SloperBNeckPt)
		' The new neck point keeps its distance from the dart point but is turned by the negative
		' of the dart angle.
		LinePt(gdpBShoulderDtPt, SloperBNeckPt, LegLength, -dAngle, BShoulderNeck)
		dpP0.X = -(gdBodyWidth - 0.5)
		dpP0.Y = Cb
		dpP1.X = -(gdBodyWidth - 0.75)
		dpP1.Y = Cb
		' The left leg is redrawn on an arc through two points 0.5 and 0.75 inside the body width
		' at the lowered Cb and the neck point. The right leg is then rebuilt at the same angle.
		LocateMidArc(dpP0, dpP1, SloperBNeckPt, gdpLeftBackDt)
		LegLength = LINELENGTH(gdpBShoulderDtPt, gdpLeftBackDt)
		LinePt(gdpBShoulderDtPt, gdpLeftBackDt, LegLength, -dAngle, gdpRightBackDt)
		P0 = LocateMid1(gdpLeftBackDt, gdpRightBackDt)
		' Finally, the dart point is re-aimed from the midpoint of the legs toward the caller's
		' DartPoint.
		Locate(P0, DartPoint, udtShell.BShoulderDartLength, gdpBShoulderDtPt)
		
	End Sub

    Friend Sub SloperBackArmscyeDarts()

        MidShlth = LocateMid1(SloperBNeckPt, SloperBShoulderPt)
        BShLth = LINELENGTH(SloperBNeckPt, SloperBShoulderPt)
        'Front shoulder less back
        gdBShldDiff = BShLth - gdFShLth

        ' This uses >= where the neckline routine uses >, so a difference of exactly 0.25 is kept
        ' rather than reset. The result is 0.25 in both cases.
        If gdBShldDiff >= 0.25 Then
            gbBackShoulderDart = True
        Else
            gdBShldDiff = 0.25
            gbBackShoulderDart = True
        End If

        If gbBackShoulderDart Then
            dpP0.X = -gdBodyWidth
            dpP0.Y = 0
            Locate(MidShlth, dpP0, udtShell.BShoulderDartLength, gdpBShoulderDtPt)
            Locate(MidShlth, SloperBNeckPt, gdBShldDiff / 2, gdpLeftBackDt)
            LegLength = LINELENGTH(gdpLeftBackDt, gdpBShoulderDtPt)
            Locate(MidShlth, SloperBShoulderPt, gdBShldDiff / 2, gdpRightBackDt)
            Locate(gdpBShoulderDtPt, gdpRightBackDt, LegLength, gdpRightBackDt)
            dAngle = CalcAngle(gdpBShoulderDtPt, gdpRightBackDt, gdpLeftBackDt)
            LegLength = LINELENGTH(gdpBShoulderDtPt, SloperBShoulderPt)
            LinePt(gdpBShoulderDtPt, SloperBShoulderPt, LegLength, dAngle, NewBShldArm)
            FindInt(SloperBNeckPt, NewBShldArm, gdpLeftBackDt, gdpBShoulderDtPt, gdpLeftBackDt)
            LegLength = LINELENGTH(gdpBShoulderDtPt, gdpLeftBackDt)
            Locate(gdpBShoulderDtPt, gdpRightBackDt, LegLength, gdpRightBackDt)
            LegLength = LINELENGTH(gdpBShoulderDtPt, gdpLeftBackDt)
            Locate(gdpBShoulderDtPt, gdpRightBackDt, LegLength, gdpRightBackDt)
            dAngle = CalcAngle(gdpBShoulderDtPt, gdpLeftBackDt, gdpRightBackDt)
            LegLength = LINELENGTH(gdpBShoulderDtPt, SloperBShoulderPt)
            ' SloperBShoulderPt is overwritten with the rotated point, so a second call starts
            ' from the already moved shoulder.
            LinePt(gdpBShoulderDtPt, SloperBShoulderPt, LegLength, -dAngle, SloperBShoulderPt)
            ' Both guide points lie on one vertical line, 5 and 6.5 below the shoulder, shifted by
            ' BChestLevel and ArmDropSetting. The arc intersection through them sets the left leg
            ' on the armhole.
            dpP0.X = SloperBShoulderPt.X - 0.5 + udtShell.BChestWidth
            dpP0.Y = SloperBShoulderPt.Y - 5 + udtShell.BChestLevel - udtShell.ArmDropSetting
            dpP1.X = SloperBShoulderPt.X - 0.5 + udtShell.BChestWidth
            dpP1.Y = SloperBShoulderPt.Y - 6.5 + udtShell.BChestLevel - udtShell.ArmDropSetting
            P0.X = 0
            P0.Y = gdpBShoulderDtPt.Y
            FindArcInt(gdpBShoulderDtPt, P0, SloperBShoulderPt, dpP0, dpP1, gdpLeftBackDt, P0, lReturnVal)
            LegLength = LINELENGTH(gdpBShoulderDtPt, gdpLeftBackDt)
            LinePt(gdpBShoulderDtPt, gdpLeftBackDt, LegLength, -dAngle, gdpRightBackDt)
        End If
    End Sub
	
    Friend Sub CalcSloperBackArmDepth(ByVal dSloperFSideseamLength As Double, ByRef BSideWaist As Point2d, ByRef ArmscyeTop As Point2d, ByRef BArmDepth As Point2d)

        LegLength = LINELENGTH(BArmDepth, BSideWaist)
        LinePt(BSideWaist, BArmDepth, LegLength, gdRAngle, P1)
        dpP0.X = BSideWaist.X
        dpP0.Y = 0
        dpP1.X = -gdBodyWidth
        dpP1.Y = 0
        ' The intersection is taken against the waist line running from the side waist to X =
        ' -gdBodyWidth.
        FindInt(dpP0, dpP1, P1, BSideWaist, P0)

        ' If the intersection lands beyond -gdBodyWidth, P1 is raised by 0.1 and the intersection
        ' is tried once more, with no further check.
        If P0.X < dpP1.X Then
            P1.Y = P1.Y + 0.1
            FindInt(dpP0, dpP1, P1, BSideWaist, P0)
        End If

        ' Half of the angle at the side waist is used only in the Else branch, to turn the arm
        ' depth point about ArmscyeTop.
        dAngle = CalcAngle(ArmscyeTop, BSideWaist, P0)
        dAngle = dAngle / 2
        If BSideWaist.X >= BArmDepth.X Then
            dpP2.X = BArmDepth.X
            dpP2.Y = BArmDepth.Y
            P0.X = -(gdBodyWidth - (BHip - 0.75))
            P0.Y = 0
            Locate(P0, dpP2, dSloperFSideseamLength, BArmDepth)
        Else
            dpP2.X = BArmDepth.X
            dpP2.Y = BArmDepth.Y
            LegLength = LINELENGTH(ArmscyeTop, dpP2)
            LinePt(ArmscyeTop, dpP2, LegLength, -dAngle, BArmDepth)
            P0.X = -(gdBodyWidth - (BHip - 0.75))
            P0.Y = 0
            Locate(P0, BArmDepth, dSloperFSideseamLength, BArmDepth)
        End If
        ' X is always reset here, so from either branch only the Y found by Locate survives.
        BArmDepth.X = -(gdBodyWidth - BChest)
    End Sub

    Private Sub SloperBustCupAdjustment(ByRef BustAdj As Double)
        'Adjust bust point according to the cup size
        'Standard cup size [B = Full bust minus 4 inches]
        'Use bust minus 4 as a criteria for cup size adjustment
        'Subtract standard cup size from full bust
        Dim Bcup As Double
        Dim BraCupSizeMeasDiff As Integer

        Bcup = udtShell.UnderBust + 4
        ' CInt rounds half to even, so a difference of 2.5 becomes 2.
        BraCupSizeMeasDiff = CInt(udtMeas.ChestCir - Bcup)
        Select Case (BraCupSizeMeasDiff)
            Case -1
                BustAdj = -0.375
            Case 0
                BustAdj = -0.25
            Case 1
                BustAdj = -0.1875
            Case 2
                BustAdj = 0
            ' Differences above 2 grow by 0.1875 per inch, for example 4 gives 0.375. Differences
            ' below -1 fall through to this case as well and give negative values, for example -3
            ' gives -0.9375.
            Case Else
                BustAdj = ((BraCupSizeMeasDiff - 2) * 0.375) / 2
        End Select
    End Sub
	
    Friend Sub CalcSloperNeckline(ByRef Cb As Double)
        ' The shoulder length is half of the front width minus the neck diameter (circumference /
        ' π), less 0.625. For example, width 14 and neck 14 give 4.15.
        dSloperShlth = Math.Round((((SloperFWidth - (udtMeas.NeckCir / 3.14159265358979)) / 2) - 0.625), 2)
        Ff = SloperCf + 2.75 + udtShell.FNeckPoint
        FSw = SloperFWidth / 2
        ' This is Pythagoras with the slope as the hypotenuse and half the width as one leg, so
        ' the slope must be at least FSw or the result is NaN.
        FShHt = Math.Sqrt((SloperFSlope ^ 2) - (FSw ^ 2)) + udtShell.ShoulderHeight + udtShell.FShoulderPoint
        RiseA = Ff - FShHt
        RiseB = (dSloperShlth ^ 2) - (RiseA ^ 2)
        ' FShRise is the neck point's inset from the shoulder width. RiseB turns negative, and the
        ' result becomes NaN, when the rise exceeds the shoulder length.
        FShRise = FSw - Math.Sqrt(RiseB)
        Depth = (SloperCf / 3) * 2
        Cb = udtMeas.Cb
        Fb = Cb + 1 + udtShell.BNeckPoint
        Bsw = udtMeas.BWidth / 2
        BShHt = Math.Sqrt((SloperBSlope ^ 2) - ((udtMeas.BWidth / 2) ^ 2)) + udtShell.ShoulderHeight + udtShell.BShoulderPoint
        ' For example, neck 14 gives ((15 / 2) - 1) / 2 = 3.25.
        Neck = (((udtMeas.NeckCir + 1) / 2) - 1) / 2
        ' Both sign branches add half of the split, so any nonzero split widens or narrows by half
        ' its value.
        If udtShell.FNeckSplit < 0 Then FSw = FSw + (udtShell.FNeckSplit / 2)
        If udtShell.FNeckSplit < 0 Then FShRise = FShRise + (udtShell.FNeckSplit / 2)
        If udtShell.BNeckSplit > 0 Then Bsw = Bsw + udtShell.BNeckSplit / 2
        If udtShell.BNeckSplit > 0 Then Neck = Neck + udtShell.BNeckSplit / 2
        If udtShell.FNeckSplit > 0 Then FSw = FSw + (udtShell.FNeckSplit / 2)
        If udtShell.FNeckSplit > 0 Then FShRise = FShRise + (udtShell.FNeckSplit / 2)
        If udtShell.BNeckSplit < 0 Then Bsw = Bsw + udtShell.BNeckSplit / 2
        If udtShell.BNeckSplit < 0 Then Neck = Neck + udtShell.BNeckSplit / 2
    End Sub	

    Friend Sub CalcSloperNeckShoulderPoints(ByVal BustAdj As Double)
        Dim Point0, Point1, Point2 As Point2d
        Dim SideBShoulder As Point2d

        'Front Neck point
        Point0.X = -FShRise
        Point0.Y = Ff
        'Front Shoulder
        Point1.X = -FSw
        Point1.Y = FShHt
        'Back Neck point
        Point2.X = -(gdBodyWidth - (Neck - 0.25))
        Point2.Y = Fb
        'Back Shoulder
        SideBShoulder.X = -(gdBodyWidth - Bsw)
        SideBShoulder.Y = BShHt
        'Calculate front and back neck points using average neck width
        Locate(Point0, Point1, udtShell.NeckWidth, SloperFNeckPt)
        Locate(Point2, SideBShoulder, udtShell.NeckWidth, SloperBNeckPt)
        'Create front shoulder
        SloperFNeckPt.Y = SloperFNeckPt.Y + (BustAdj * 2)
        SloperFShoulderPt.X = -FSw
        SloperFShoulderPt.Y = FShHt + (BustAdj * 2)

        SloperBShoulderPt.X = SideBShoulder.X
        SloperBShoulderPt.Y = SideBShoulder.Y

    End Sub
	
    Private Sub DrawSloperWomen()
        SloperCf = udtMeas.Cb - 1.5
        SloperFWidth = udtMeas.FWidth
        SloperBSlope = udtMeas.Cb + 1.25
        SloperFSlope = SloperCf + 3

        ' For example, Cb 16 gives SloperCf 14.5, SloperBSlope 17.25 and SloperFSlope 17.5. These
        ' initial values already fall inside the clamp ranges below.
        If SloperBSlope < udtMeas.Cb + 0.5 Then SloperBSlope = udtMeas.Cb + 0.5
        If SloperBSlope > udtMeas.Cb + 2 Then SloperBSlope = udtMeas.Cb + 2
        If SloperCf > udtMeas.Cb Then SloperCf = udtMeas.Cb - 1.5
        If SloperFSlope < SloperCf + 2.5 Then SloperFSlope = SloperCf + 3
        If SloperFSlope > SloperCf + 3.5 Then SloperFSlope = SloperCf + 3
        ' The front width is kept no wider than the back width, dropping to 0.5 under it when it
        ' is larger.
        If SloperFWidth > udtMeas.BWidth Then SloperFWidth = udtMeas.BWidth - 0.5
    End Sub
End Module
