' Drafts sloper pattern pieces: bodice front and back, sleeve, skirt, pants and leotard. Each is
' built from body measurements (udtMeas) and shell settings (udtShell) as points in one 2D frame,
' then emitted as lines and three-point arcs on numbered CAD layers. Front pieces run from centre
' front at X = 0 toward negative X, and back pieces are measured inward from a centre back at
' minus the body width. The module-level fields below are shared scratch and hand-off state, so
' call order matters: front routines store shoulder length, sideseam lengths and armhole lengths
' that the back and sleeve routines read. GetSloperArmDrop lowers the armhole until the sleeve
' bicep check passes and then draws both bodice halves, so SleeveSloper should follow it.
Option Strict Off
Option Explicit On

Module modSloperStyles

	''' <summary>
	''' Module-level state shared by every routine; the same names are reused by the bodice, skirt,
	''' pants and leotard drafts, so each routine overwrites them and later code sees whatever the
	''' last routine left.
	''' </summary>
	Dim CbNeckPt, SideBottom As Point2d
	''' <summary>
	''' dPantSsLength is written by PantsSloperFront and read by PantsSloperBack;
	''' dSloperFSideseamLength is written by the front bodice routines and read by the back ones so
	''' both sideseams match.
	''' </summary>
	Dim dPantSsLength, SideBottomLength, dSloperFSideseamLength, dSloperShlth As Double
	Dim ArmscyeTop, FMidCrotch, BMidCrotch, FMidHip, BMidHip, FMidSideHip, BMidSideHip, FSideHip, BSideHip, CfWaistPt, BSideWaist As Point2d
	''' <summary>
	''' Waist seam lengths measured before any centre or side drop, kept so the drop's effect on the
	''' waist can be measured afterwards.
	''' </summary>
	Dim FWaistLenBefore, BWaistLenBefore As Double

	Dim FUDartPoint, BArmDepth, UarmMid, LArmMid As Point2d
	Dim SideLength As Double
	Dim BWaistLen As Double
	''' <summary>
	''' dSloperFShlth is the drafted front shoulder length; SheathSloperBack places the back
	''' shoulder at this same distance from the back neck point.
	''' </summary>
	Dim CfAtNeck, dSloperFShlth As Double
	Dim BCrotchPt, SloperFShoulderPt, FCrotchPt, Ss, Inseam As Point2d
	Dim LegLength As Double
	Dim P0, P1, P2, SideDartCenter, SideTop As Point2d
	Dim WaistRightDart, WaistLeftDart As Point2d

	Dim Cb, Fb, Bsw, Neck, BWaist, BShHt, BHip, dAngle As Double
	Dim SloperBShoulderPt As Point2d
	Dim FSideWaist As Point2d
	Dim DartLength, Distance As Double

	Dim FHip, BChest, ChestDiff As Double
	Dim SloperBNeckPt As Point2d
	'Leotard Variables
	Dim dpP0, dpP1, dpP2 As Point2d
	Dim FShHt, FChest, Ff, FSw, Depth As Double
	Dim FWaist, Crotch As Double
	Dim RiseA, RiseB As Double
	Dim FShRise, FWaistLen, BustAdj As Double
	Dim SloperFNeckPt, FArmDepth As Point2d

	''' <summary>
	''' gdSloperCapIncrement grows by 0.01 on each CalcSloperDropArmhole call and lowers the sleeve
	''' cap factor; SloperArmDrop keeps the last armhole drop the search tried.
	''' </summary>
	Dim gdSloperCapIncrement, SloperArmDrop As Double

	Dim CbWaistPt As Point2d
	Dim Sideseam, CFront, CBack As Double
	Dim FGrain, BGrain, FHem, BHem As Double
	Dim FCrotchExt, BCrotchExt As Double   '//extensionover the bodywidth 

	''' <summary>
	''' Searches for the armhole drop at which the sleeve clears the bicep, then draws the bodice
	''' with it. Starting from the user's ArmDropSetting, each pass lowers the armhole 1/8,
	''' recomputes both armhole lengths and reruns the bicep check. The loop stops once the check
	''' passes or ArmDrop goes above 4, so from a setting of 0 the largest drop tried is 4.125.
	''' </summary>
	Friend Sub GetSloperArmDrop()
		SloperArmDrop = 0
		gdSloperCapIncrement = 0
		' SloperArmDrop was just zeroed, so the first trial uses the user's setting alone.
		udtShell.ArmDrop = SloperArmDrop + udtShell.ArmDropSetting

		BodiceSloperFrontArmhole()
		Dim SloperDropArmHole = False
		CalcSloperDropArmhole(SloperDropArmHole)

		' The test runs before each pass: a check that already passes on the first call leaves
		' ArmDrop at the setting, and a setting above 4 skips the loop.
		Do Until Not SloperDropArmHole Or udtShell.ArmDrop > 4
			udtShell.ArmDrop = udtShell.ArmDrop + 0.125
			BodiceSloperFrontArmhole()
			CalcSloperDropArmhole(SloperDropArmHole)
			' Stays 0 if no extra drop was needed.
			SloperArmDrop = udtShell.ArmDrop

		Loop

		' The final drawing uses the udtShell.ArmDrop left by the search, and the front must
		' precede the back because the back reads the front's shoulder and sideseam lengths.
		SheathSloperFront()
		SheathSloperBack()
	End Sub

	''' <summary>
	''' Estimates the sleeve's width below the cap from the two armhole lengths and sets the flag
	''' True when that width, tapered toward the hem, is smaller than the measured bicep. Each call
	''' also raises gdSloperCapIncrement, so repeated calls flatten the cap and widen the sleeve.
	''' </summary>
	Friend Sub CalcSloperDropArmhole(ByRef SloperDropArmHole As Boolean)

		Try
			Dim dBArmBase As Double
			Dim dFArmBase As Double = gdSloperFArmLength + 0.15
			dBArmBase = gdSloperBArmLength + 0.15
			Dim dFArmThickness, dBArmThickness, dSideWidth, dHalfArm, dBicepCheck As Double
			' The increment is taken off twice, so the factor is 0.5 minus twice the increment:
			' 0.02 gives 0.46, the same value SleeveSloper uses.
			Dim dCapFactor As Double = 0.5 - gdSloperCapIncrement
			dCapFactor = dCapFactor - gdSloperCapIncrement

			' The cap rise is the factor times the longer armhole; the average applies only when
			' both are equal. Example: back 9.15 and front 8.15 with factor 0.5 give 4.575.
			dHalfArm = (dBArmBase + dFArmBase) / 2 * dCapFactor
			If dBArmBase > dFArmBase Then dHalfArm = dBArmBase * dCapFactor
			If dFArmBase > dBArmBase Then dHalfArm = dFArmBase * dCapFactor

			' Each thickness is the horizontal leg of a right triangle with the armhole as
			' hypotenuse and the cap rise as the other leg. With the numbers above: back
			' sqrt(83.72 - 20.93) = 7.92, front sqrt(66.42 - 20.93) = 6.74, side width 14.67. If
			' the rise exceeds an armhole length, Math.Sqrt returns NaN and the comparison below
			' comes out False.
			dBArmThickness = Math.Sqrt(dBArmBase ^ 2 - dHalfArm ^ 2)
			dFArmThickness = Math.Sqrt(dFArmBase ^ 2 - dHalfArm ^ 2)
			dSideWidth = dBArmThickness + dFArmThickness

			Dim dHemWidth As Double
			' The hem width is the default sleeve hem circumference when it is narrower than the
			' side width, otherwise the side width less 2.
			If dSideWidth > udtDefault.SleeveHemCir Then
				dHemWidth = udtDefault.SleeveHemCir
			Else
				dHemWidth = dSideWidth - 2
			End If

			' The bicep width is the side width less a fifth of the taper to the hem: side 14.67
			' and hem 10 give 14.67 - 0.93 = 13.74, so a 14 bicep sets the flag and the armhole
			' drops again.
			dBicepCheck = dSideWidth - (dSideWidth - dHemWidth) / 5
			' The increment happens after the width is computed, so after the search the stored
			' increment is one step past the factor used in the last check.
			gdSloperCapIncrement = gdSloperCapIncrement + 0.01
			If dBicepCheck < udtMeas.Bicep Then
				SloperDropArmHole = True
			Else
				SloperDropArmHole = False
			End If

			Exit Sub

		Catch ex As Exception
			Dim strProcName As String
			strProcName = System.Reflection.MethodBase.GetCurrentMethod().Name
			GeneralError(strProcName, ex)
			Exit Sub
		End Try

	End Sub

	''' <summary>
	''' Computes the front armhole curve and its lengths without drawing anything, then does the
	''' same for the back. This is the part of the bodice that GetSloperArmDrop reruns on each
	''' trial. Results go to the module's points and to gdSloperFArmTop, gdSloperFArmBot and
	''' gdSloperFArmLength.
	''' </summary>
	Friend Sub BodiceSloperFrontArmhole()

		SloperBustCupAdjustment(BustAdj)
		FSw = udtMeas.FWidth / 2
		' Shoulder height by Pythagoras, with the shoulder slope as hypotenuse and half the front
		' width as one leg: slope 17 and width 14 give sqrt(289 - 49) = 15.49, plus
		' ShoulderHeight.
		FShHt = Math.Sqrt(udtMeas.FSlope ^ 2 - FSw ^ 2) + udtShell.ShoulderHeight
		Depth = udtMeas.Cb / 2
		' With a front/back split, the back chest comes from the underbust plus 4, and any excess
		' of the full quarter chest over it goes to the front. Example: chest 36, underbust 30,
		' ease 2 gives BChest 9, quarter 9.5, ChestDiff 0.5 and FChest 10. Without the split,
		' ChestDiff keeps whatever value an earlier call left.
		If gbFBSplit Then
			BChest = (udtMeas.UnderBust + 4 + udtShell.ChestEase) / 4
			ChestDiff = (udtMeas.ChestCir + udtShell.ChestEase) / 4 - BChest
			If ChestDiff < 0 Then ChestDiff = 0
		End If
		FChest = (udtMeas.ChestCir + udtShell.ChestEase) / 4 + ChestDiff
		FChest = FChest + udtShell.SideArmPoint

		SloperFShoulderPt.X = -FSw
		SloperFShoulderPt.Y = FShHt + BustAdj * 2

		' The dart routine rebuilds FArmDepth from FChest and Depth and lowers it by
		' udtShell.ArmDrop, which is how each search trial changes the armhole length.
		CalcSloperSheathSideBustDart(FUDartPoint, SideTop, SideBottom, FSideWaist, FArmDepth, SideDartCenter)

		UarmMid.X = SloperFShoulderPt.X + 1 * 0.125
		UarmMid.Y = SloperFShoulderPt.Y - 0.75

		ArmscyeTop.X = UarmMid.X + 1 * 0.25 - udtShell.FChestWidth
		' The notch between the two armhole arcs sits halfway between shoulder and arm depth,
		' shifted by the chest level and lowered by ArmDropSetting. Example: shoulder Y 17, arm
		' depth Y 8 and no shifts give 12.5.
		ArmscyeTop.Y = SloperFShoulderPt.Y - (SloperFShoulderPt.Y - FArmDepth.Y) / 2 + udtShell.FChestLevel - udtShell.ArmDropSetting

		LArmMid.X = ArmscyeTop.X
		LArmMid.Y = ArmscyeTop.Y - 1 * 0.25

		gdSloperFArmTop = LENGTHOFARC(SloperFShoulderPt, UarmMid, ArmscyeTop)
		gdSloperFArmBot = LENGTHOFARC(ArmscyeTop, LArmMid, FArmDepth)
		gdSloperFArmLength = gdSloperFArmTop + gdSloperFArmBot
		' Stored for BodiceSloperBackArmhole, which sizes the back sideseam from it.
		dSloperFSideseamLength = LINELENGTH(FArmDepth, FSideWaist)

		BodiceSloperBackArmhole()

	End Sub

	''' <summary>
	''' Back counterpart of the front armhole calculation, measured from centre back at
	''' -gdSloperBodyWidth. It selects layer 196 and the sloper colour but adds no geometry. It
	''' fills gdSloperBArmTop, gdSloperBArmBot and gdSloperBArmLength for the arm-drop check and the
	''' sleeve.
	''' </summary>
	Friend Sub BodiceSloperBackArmhole()

		gActiveCAD.SetLayer(-1, 196)
		gActiveCAD.SetColor(-1, colSloper)

		If gbFBSplit = True Then
			BChest = (udtMeas.UnderBust + 4 + udtShell.ChestEase) / 4
		Else
			BChest = (udtMeas.ChestCir + udtShell.ChestEase) / 4
		End If
		BWaist = (udtMeas.WaistCir + udtShell.WaistEase) / 4
		' Either branch gives BChest - SideArmPoint, the mirror of the front's + SideArmPoint, so
		' the total chest is unchanged: 0.25 moves a quarter inch from back to front.
		If udtShell.SideArmPoint > 0 Then
			BChest = BChest - udtShell.SideArmPoint
		ElseIf udtShell.SideArmPoint < 0 Then
			BChest = BChest + System.Math.Abs(udtShell.SideArmPoint)
		End If
		Depth = udtMeas.Cb / 2
		Bsw = udtMeas.BWidth / 2
		' The back shoulder rises by the same twice-BustAdj as the front so the shoulder seams
		' stay level with each other.
		BShHt = Math.Sqrt(udtMeas.BSlope ^ 2 - Bsw ^ 2) + BustAdj * 2 + udtShell.ShoulderHeight

		SloperBShoulderPt.X = -(gdSloperBodyWidth - Bsw)
		SloperBShoulderPt.Y = BShHt
		BArmDepth.X = -(gdSloperBodyWidth - BChest)
		BArmDepth.Y = Depth

		BSideWaist.X = -(gdSloperBodyWidth - BWaist)
		BSideWaist.Y = 0
		' BHip is not computed here; it holds the value from the last routine that set it.
		BSideHip.X = -(gdSloperBodyWidth - BHip)
		BSideHip.Y = -udtShell.HipDepth

		' Re-places BArmDepth on the line from BSideWaist at the front sideseam length, so the
		' back sideseam matches the front whatever the chest widths are.
		Locate(BSideWaist, BArmDepth, dSloperFSideseamLength, BArmDepth)
		UarmMid.X = SloperBShoulderPt.X - 1 * 0.125
		UarmMid.Y = SloperBShoulderPt.Y - 3 * 0.25

		ArmscyeTop.X = UarmMid.X - 1 * 0.25 + udtShell.BChestWidth
		ArmscyeTop.Y = SloperBShoulderPt.Y - (SloperBShoulderPt.Y - BArmDepth.Y) / 2 + udtShell.BChestLevel - udtShell.ArmDropSetting

		LArmMid.X = ArmscyeTop.X
		LArmMid.Y = ArmscyeTop.Y - 1 * 0.25

		gdSloperBArmTop = LENGTHOFARC(SloperBShoulderPt, UarmMid, ArmscyeTop)
		gdSloperBArmBot = LENGTHOFARC(ArmscyeTop, LArmMid, BArmDepth)
		gdSloperBArmLength = gdSloperBArmTop + gdSloperBArmBot

	End Sub

	''' <summary>
	''' Draws the front bodice on layer 195: centre front, chest line, neck curve, shoulder, the two
	''' armhole arcs, sideseam, hip curve and waist line. It stores the front shoulder length,
	''' sideseam length and armhole lengths for SheathSloperBack and SleeveSloper. Errors are
	''' reported through GeneralError and drawing stops at that point.
	''' </summary>
	Friend Sub SheathSloperFront()

		Try
			gActiveCAD.SetLayer(-1, 195)
			gActiveCAD.SetColor(-1, colSloper)
			SloperBustCupAdjustment(BustAdj)

			' A zero finished length is replaced with the knee depth in the shared udtShell, so
			' later routines see the new value.
			If udtShell.FinLength = 0 Then
				udtShell.FinLength = udtShell.KneeDepth
			End If


			Depth = udtMeas.Cb / 2
			' Half the neck width from the neck circumference: NeckCir 14 gives (16 / 2 - 1) / 2 =
			' 3.5.
			Neck = ((udtMeas.NeckCir + 2) / 2 - 1) / 2
			FSw = udtMeas.FWidth / 2

			FShHt = udtMeas.Cb - 1.25 + udtShell.FShoulderPoint + udtShell.ShoulderHeight
			Ff = udtMeas.Cb + 1 + udtShell.FNeckPoint

			SloperFNeckPt.X = -Neck
			SloperFNeckPt.Y = Ff + gdDesignEase / 2
			SloperFShoulderPt.X = -FSw
			SloperFShoulderPt.Y = FShHt
			' Moves the neck point along the neck-to-shoulder line by NeckWidth, widening or
			' narrowing the neckline at the shoulder.
			Locate(SloperFNeckPt, SloperFShoulderPt, udtShell.NeckWidth, SloperFNeckPt)

			' Neck and shoulder are raised together by twice the bust adjustment, keeping the
			' shoulder slope while adding length over the bust.
			SloperFNeckPt.Y = SloperFNeckPt.Y + (BustAdj * 2)
			SloperFShoulderPt.Y = SloperFShoulderPt.Y + (BustAdj * 2)
			' Zero ShoulderLength keeps the drafted shoulder point. Any other value re-places it
			' along the neck-to-shoulder line by the negated amount, and only a positive value
			' first lifts it 0.25.
			If udtShell.ShoulderLength = 0 Then
			Else
				If udtShell.ShoulderLength > 0 Then
					SloperFShoulderPt.Y = SloperFShoulderPt.Y + 0.25

				End If

				Locate(SloperFShoulderPt, SloperFNeckPt, -udtShell.ShoulderLength, SloperFShoulderPt)

			End If

			' This length is reused by SheathSloperBack, so a change to the front shoulder carries
			' over to the back.
			dSloperFShlth = LINELENGTH(SloperFNeckPt, SloperFShoulderPt)

			' Same front/back split as in BodiceSloperFrontArmhole; FChest must be set before the
			' dart routine runs, because that routine reads it when gbFBSplit is False.
			If gbFBSplit Then
				BChest = (udtMeas.UnderBust + 4 + udtShell.ChestEase) / 4
				ChestDiff = (udtMeas.ChestCir + udtShell.ChestEase) / 4 - BChest
				If ChestDiff < 0 Then ChestDiff = 0
			End If
			FChest = (udtMeas.ChestCir + udtShell.ChestEase) / 4 + ChestDiff
			FWaist = (udtMeas.WaistCir + udtShell.WaistEase) / 4
			FHip = (udtMeas.HipCir + udtShell.HipEase) / 4

			FChest = FChest + udtShell.SideArmPoint
			FHip = FHip + udtShell.SideHipPoint

			FArmDepth.X = -FChest
			FArmDepth.Y = Depth
			FSideHip.X = -FHip
			FSideHip.Y = -udtShell.HipDepth

			' The dart routine rebuilds FArmDepth from FChest and Depth, lowers it by ArmDrop and
			' moves FSideWaist. The next call resets FSideWaist to (-FWaist, 0).
			CalcSloperSheathSideBustDart(FUDartPoint, SideTop, SideBottom, FSideWaist, FArmDepth, SideDartCenter)
			' The dart routine moved FArmDepth by ArmDrop, and the armhole is drawn from that point.
			GetSloperFrontSideWaist(FChest, FWaist, FHip, FSideWaist)
			' Arm depth is raised by twice BustAdj after the dart routine, so the armhole arc ends
			' at the bust-adjusted height.
			FArmDepth.Y = FArmDepth.Y + BustAdj * 2
			UarmMid.X = SloperFShoulderPt.X + 1 * 0.125
			UarmMid.Y = SloperFShoulderPt.Y - 0.75
			ArmscyeTop.X = UarmMid.X + 1 * 0.25 - udtShell.FChestWidth
			ArmscyeTop.Y = SloperFShoulderPt.Y - (SloperFShoulderPt.Y - FArmDepth.Y) / 2 + udtShell.FChestLevel - udtShell.ArmDropSetting

			LArmMid.X = ArmscyeTop.X
			LArmMid.Y = ArmscyeTop.Y - 1 * 0.25

			' Neck depth at centre front, raised by the same bust adjustment as the shoulder.
			CfAtNeck = udtMeas.Cf - udtShell.FNeckDepth + BustAdj * 2

			dpP0.X = 0
			dpP0.Y = 0
			dpP1.X = 0
			dpP1.Y = CfAtNeck
			AddLineBP(dpP0, dpP1)
			dpP0.X = 0
			dpP0.Y = FArmDepth.Y
			AddLineBP(dpP0, FArmDepth)

			dpP0.X = 0
			dpP0.Y = CfAtNeck
			dpP1.X = -0.25
			dpP1.Y = CfAtNeck
			' The neck curve leaves centre front horizontally, through a point 1/4 to the side at
			' the same height, and ends at the neck point.
			AddArcBP(dpP0, dpP1, SloperFNeckPt)

			AddLineBP(SloperFNeckPt, SloperFShoulderPt)
			AddArcBP(SloperFShoulderPt, UarmMid, ArmscyeTop)
			gdSloperFArmTop = LENGTHOFARC(SloperFShoulderPt, UarmMid, ArmscyeTop)
			AddArcBP(ArmscyeTop, LArmMid, FArmDepth)
			gdSloperFArmBot = LENGTHOFARC(ArmscyeTop, LArmMid, FArmDepth)
			gdSloperFArmLength = gdSloperFArmTop + gdSloperFArmBot
			AddLineBP(FArmDepth, FSideWaist)

			dSloperFSideseamLength = LINELENGTH(FArmDepth, FSideWaist)

			' Extends centre front from the waist down to hip depth, draws the side from waist to
			' hip as an arc through a point 1/4 above the side hip, then closes the hip line back
			' to centre front.
			dpP0.X = 0
			dpP0.Y = 0
			dpP1.X = 0
			dpP1.Y = FSideHip.Y
			AddLineBP(dpP0, dpP1)
			dpP1.X = FSideHip.X
			dpP1.Y = FSideHip.Y + 1 * 0.25
			AddArcBP(FSideWaist, dpP1, FSideHip)
			dpP1.X = 0
			dpP1.Y = FSideHip.Y
			AddLineBP(FSideHip, dpP1)

			' Waist line from centre front at the origin to the side waist left by the side-waist
			' call.
			CfWaistPt.X = 0
			CfWaistPt.Y = 0
			AddLineBP(CfWaistPt, FSideWaist)

			Exit Sub

		Catch ex As Exception
			Dim strProcName As String
			strProcName = System.Reflection.MethodBase.GetCurrentMethod().Name
			GeneralError(strProcName, ex)
			Exit Sub
		End Try

	End Sub

	''' <summary>
	''' Draws the back bodice on layer 196, measured inward from centre back at -gdSloperBodyWidth,
	''' then moves it aside. It reads dSloperFShlth and dSloperFSideseamLength from
	''' SheathSloperFront, so it must run after it for the shoulder and sideseam to match. BustAdj
	''' is also left by the front.
	''' </summary>
	Friend Sub SheathSloperBack()

		gActiveCAD.SetLayer(-1, 196)
		gActiveCAD.SetColor(-1, colSloper)

		If udtShell.FinLength = 0 Then
			udtShell.FinLength = udtShell.KneeDepth
		End If

		Cb = udtMeas.Cb
		Fb = Cb + 1 + udtShell.BNeckPoint
		Bsw = udtMeas.BWidth / 2
		Neck = ((udtMeas.NeckCir + 2) / 2 - 1) / 2
		' Back shoulder height uses a fixed 1.25 below Cb, adjusted by BShoulderPoint and
		' ShoulderHeight, rather than the slope measurement used by BodiceSloperBackArmhole.
		BShHt = Cb - 1.25 + udtShell.BShoulderPoint + udtShell.ShoulderHeight
		Depth = udtMeas.Cb / 2

		If gbFBSplit = True Then
			BChest = (udtMeas.UnderBust + 4 + udtShell.ChestEase) / 4
		Else
			BChest = (udtMeas.ChestCir + udtShell.ChestEase) / 4
		End If

		BWaist = (udtMeas.WaistCir + udtShell.WaistEase) / 4
		BHip = (udtMeas.HipCir + udtShell.HipEase) / 4

		' Either branch gives BChest - SideArmPoint and BHip - SideHipPoint, balancing the
		' additions made to the front.
		If udtShell.SideArmPoint > 0 Then
			BChest = BChest - udtShell.SideArmPoint
		ElseIf udtShell.SideArmPoint < 0 Then
			BChest = BChest + System.Math.Abs(udtShell.SideArmPoint)
		End If

		If udtShell.SideHipPoint > 0 Then
			BHip = BHip - udtShell.SideHipPoint
		ElseIf udtShell.SideHipPoint < 0 Then
			BHip = BHip + System.Math.Abs(udtShell.SideHipPoint)
		End If

		SloperBNeckPt.X = -(gdSloperBodyWidth - Neck)
		SloperBNeckPt.Y = Fb
		SloperBShoulderPt.X = -(gdSloperBodyWidth - Bsw)
		SloperBShoulderPt.Y = BShHt

		' The neck point is first moved by NeckWidth, then the shoulder is set at the front
		' shoulder length from it, so both shoulder seams are equal.
		Locate(SloperBNeckPt, SloperBShoulderPt, udtShell.NeckWidth, SloperBNeckPt)
		Locate(SloperBNeckPt, SloperBShoulderPt, dSloperFShlth, SloperBShoulderPt)

		' Any nonzero ShoulderLength lifts the back shoulder 0.25, whereas the front lifts only
		' for positive values.
		If udtShell.ShoulderLength = 0 Then
		Else
			SloperBShoulderPt.Y = SloperBShoulderPt.Y + 0.25
		End If

		' The bust rise is added to the back neck and shoulder only when the style has no front
		' darts.
		If udtStyle.FDarts = 0 Then
			SloperBNeckPt.Y = SloperBNeckPt.Y + BustAdj * 2
		End If
		If udtStyle.FDarts = 0 Then
			SloperBShoulderPt.Y = SloperBShoulderPt.Y + BustAdj * 2
		End If


		' Sets BSideWaist to (-(gdBodyWidth - BWaist), 0).
		GetSloperBackSideWaist(BChest, BWaist, BHip, BSideWaist)

		BSideHip.X = -(gdSloperBodyWidth - BHip)
		BSideHip.Y = -udtShell.HipDepth
		CbNeckPt.X = -gdSloperBodyWidth
		CbNeckPt.Y = Cb - udtShell.BNeckDepth
		If udtStyle.FDarts = 0 Then
			CbNeckPt.Y = CbNeckPt.Y + BustAdj * 2
		End If

		BArmDepth.X = -(gdSloperBodyWidth - BChest)
		BArmDepth.Y = Depth
		' The back arm depth is pulled to the front sideseam length from the side waist, as in
		' BodiceSloperBackArmhole.
		Locate(BSideWaist, BArmDepth, dSloperFSideseamLength, BArmDepth)

		UarmMid.X = SloperBShoulderPt.X - 1 * 0.125
		UarmMid.Y = SloperBShoulderPt.Y - 3 * 0.25
		ArmscyeTop.X = UarmMid.X - 1 * 0.25 + udtShell.BChestWidth
		ArmscyeTop.Y = SloperBShoulderPt.Y - (SloperBShoulderPt.Y - BArmDepth.Y) / 2 + udtShell.BChestLevel - udtShell.ArmDropSetting

		dpP0.X = -gdSloperBodyWidth
		dpP0.Y = 0
		dpP1.X = -gdSloperBodyWidth
		dpP1.Y = CbNeckPt.Y
		AddLineBP(dpP0, dpP1)

		dpP0.X = -gdBodyWidth
		dpP0.Y = BArmDepth.Y
		AddLineBP(dpP0, BArmDepth)

		' The back neck is a short straight run from centre back to a point 0.5 in (plus
		' BNeckWidth) and BNeckHeight up, then an arc through a point 3/4 in to the neck point.
		dpP0.X = -gdSloperBodyWidth
		dpP0.Y = CbNeckPt.Y
		dpP1.X = -(gdSloperBodyWidth - 1 * 0.5) + udtShell.BNeckWidth
		dpP1.Y = CbNeckPt.Y + udtShell.BNeckHeight
		AddLineBP(dpP0, dpP1)

		dpP0.X = -(gdSloperBodyWidth - 1 * 0.5) + udtShell.BNeckWidth
		dpP0.Y = CbNeckPt.Y + udtShell.BNeckHeight
		dpP1.X = -(gdSloperBodyWidth - 3 * 0.25) + udtShell.BNeckWidth
		dpP1.Y = CbNeckPt.Y + udtShell.BNeckHeight
		AddArcBP(dpP0, dpP1, SloperBNeckPt)
		AddLineBP(SloperBNeckPt, SloperBShoulderPt)
		AddArcBP(SloperBShoulderPt, UarmMid, ArmscyeTop)
		gdSloperBArmTop = LENGTHOFARC(SloperBShoulderPt, UarmMid, ArmscyeTop)

		LArmMid.X = ArmscyeTop.X
		LArmMid.Y = ArmscyeTop.Y - 1 * 0.25

		AddArcBP(ArmscyeTop, LArmMid, BArmDepth)
		gdSloperBArmBot = LENGTHOFARC(ArmscyeTop, LArmMid, BArmDepth)
		gdSloperBArmLength = gdSloperBArmTop + gdSloperBArmBot

		AddLineBP(BArmDepth, BSideWaist)

		' Centre back is extended from the waist to hip depth; the side is curved through a point
		' 1/4 above the side hip, and the hip line and waist line are closed to centre back.
		dpP0.X = -gdSloperBodyWidth
		dpP0.Y = 0
		dpP1.X = -gdSloperBodyWidth
		dpP1.Y = -udtShell.HipDepth
		AddLineBP(dpP0, dpP1)

		dpP1.X = BSideHip.X
		dpP1.Y = BSideHip.Y + 1 * 0.25
		AddArcBP(BSideWaist, dpP1, BSideHip)

		dpP1.X = -gdSloperBodyWidth
		dpP1.Y = -udtShell.HipDepth
		AddLineBP(BSideHip, dpP1)

		CbWaistPt.X = -gdSloperBodyWidth
		CbWaistPt.Y = 0
		AddLineBP(CbWaistPt, BSideWaist)

		' Leotards other than "Bodysuit" separate the piece and return early; every other case
		' reaches the identical SeparatePieces call below, so the piece is moved by
		' gdSloperXOffset in all cases.
		Select Case giGarmentType
			Case GarmentType.Leotard

				Select Case udtStyleText.UStyle

					Case Is = "Bodysuit"

					Case Else

						dpP0.X = gdSloperXOffset
						dpP0.Y = 0
						SeparatePieces(196, dpP0)

						Exit Sub

				End Select
			Case Else
		End Select
		dpP0.X = gdSloperXOffset
		dpP0.Y = 0
		SeparatePieces(196, dpP0)
	End Sub

	''' <summary>
	''' Drafts the sleeve on layer 199 from the armhole lengths and cap increment left by
	''' GetSloperArmDrop. The cap top sits at height ElbowPitch above the underarm line at
	''' SleeveLength, with back to negative X and front to positive X around X = 0. Underarm seams
	''' run down to a hem at Y = 0. The finished piece is moved so the cap top lands at
	''' gdSleeveSloperYOffset.
	''' </summary>
	Friend Sub SleeveSloper()

		Try

			gActiveCAD.SetLayer(-1, 199)
			gActiveCAD.SetColor(-1, colSloper)
			' Zero sleeve length or hem is replaced with the wrist defaults in the shared
			' udtShell.
			If udtShell.SleeveLength = 0 Then udtShell.SleeveLength = udtDefault.SleeveWristLen
			If udtShell.SleeveHem = 0 Then udtShell.SleeveHem = udtDefault.SleeveWristHem

			Dim BArmLength, FArmLength, BtmArmsThickness, SideWdAtElbow, ElbowPitch, SleeveLength, FArmsThickness As Double
			Dim SleeveHemStart, CircAtBiceps, SleevecenterBack As Double
			Dim SleeveHemWidth, BicepsWdAtSleeveLn, ArmAtBicepsMinusSlId As Double
			Dim BSlideMid, FSlideMid As Point2d
			Dim ElbowLinePtFront, ElbowLinePtBack As Point2d
			Dim BackBiceps, FrontBiceps, BottomBicepsFront As Point2d
			BArmLength = gdSloperBArmLength
			FArmLength = gdSloperFArmLength

			' Doubling the increment gives the same factor CalcSloperDropArmhole used: an
			' increment of 0.03 gives 0.44.
			Dim dTrueCapIncrement = 0.5 - gdSloperCapIncrement * 2

			Dim dHalfArm = (BArmLength + FArmLength) / 2 * dTrueCapIncrement '//measured diagonally from armscye to sleeve, with split on cap height

			' ElbowPitch is the cap top height. With armholes 9 and 8 and increment 0.02 it is 8.5
			' * 0.46 = 3.91 above the underarm line at SleeveLength.
			ElbowPitch = (BArmLength + FArmLength) / 2 * dTrueCapIncrement + udtShell.SleeveLength

			BtmArmsThickness = Math.Sqrt(BArmLength ^ 2 - dHalfArm ^ 2)   '//the part of arm that hangs below the level of seat of cap
			FArmsThickness = Math.Sqrt(FArmLength ^ 2 - dHalfArm ^ 2)   '//the part of arm that hangs below the level of seat of cap
			SideWdAtElbow = BtmArmsThickness + FArmsThickness   '// add back + front part below ,giving side width at one level below bicep 

			If SideWdAtElbow > udtMeas.Bicep Then
				CircAtBiceps = udtMeas.Bicep - 0.125  '//never allow 1/2 bicep width to be larger than 1/2 actual bicep

			Else
				CircAtBiceps = SideWdAtElbow - 1 * 0.25  '//if side width at one level below bicep is less than actual bicep circ,reduce by a quarter

			End If

			' Both halves equal half of CircAtBiceps; they give the back and front underarm X at
			' SleeveHemStart.
			BicepsWdAtSleeveLn = CircAtBiceps / 2

			ArmAtBicepsMinusSlId = CircAtBiceps / 2

			SleeveLength = udtShell.SleeveLength
			' The midpoint between the back underarm at -BtmArmsThickness and the front at
			' +FArmsThickness. With 7.92 and 6.74 it is -(7.92 - 7.33) = -0.59, and the hem is
			' centred on it.
			SleevecenterBack = -(BtmArmsThickness - (SideWdAtElbow / 2))
			' SleeveHemStart is half the sleeve length plus 1; the underarm points use it as their
			' Y.
			SleeveHemStart = SleeveLength / 2 + 1
			SleeveHemWidth = udtShell.SleeveHem / 2   '//split the circ into halves to get Front and Back

			' BSlideMid lies on the line from 7/8 of the back thickness at the underarm level
			' toward the cap point 1/8 of the side width left of centre, one eighth of the back
			' thickness along it.
			dpP0.X = -(BtmArmsThickness - (BtmArmsThickness / 8))
			dpP0.Y = SleeveLength
			dpP1.X = -(SideWdAtElbow / 8)
			dpP1.Y = ElbowPitch

			Distance = BtmArmsThickness / 8

			Locate(dpP0, dpP1, Distance, BSlideMid)

			Dim lineA1, lineA2, lineA3, lineA4 As Point2d

			lineA1.X = -(BtmArmsThickness - BtmArmsThickness / 2)
			lineA1.Y = SleeveLength
			lineA2.X = -(CircAtBiceps / 4)
			lineA2.Y = SleeveLength / 2 + 1

			lineA3.X = -(SideWdAtElbow / 8)
			lineA3.Y = ElbowPitch
			lineA4.X = -(BtmArmsThickness - BtmArmsThickness / 8)
			lineA4.Y = SleeveLength

			FindInt(lineA1, lineA2, lineA3, lineA4, BackBiceps)

			Locate(BackBiceps, lineA1, -0.25, BackBiceps)

			' FSlideMid is placed from the back-cap point toward the back underarm point, one
			' eighth of the side width along.
			dpP0.X = -(SideWdAtElbow / 8)
			dpP0.Y = ElbowPitch

			dpP1.X = -(BtmArmsThickness - BtmArmsThickness / 8)
			dpP1.Y = SleeveLength

			Distance = SideWdAtElbow / 8

			Locate(dpP0, dpP1, Distance, FSlideMid)

			' FrontBiceps is set from 3/4 of the front thickness at the underarm line toward the
			' front cap point, a quarter of the front thickness along; BottomBicepsFront runs the
			' other way.
			dpP0.X = (FArmsThickness / 2) + (FArmsThickness / 4)
			dpP0.Y = SleeveLength

			dpP1.X = (SideWdAtElbow / 8)
			dpP1.Y = ElbowPitch

			Distance = FArmsThickness / 4

			Locate(dpP0, dpP1, Distance, FrontBiceps)

			dpP0.X = (SideWdAtElbow / 8)
			dpP0.Y = ElbowPitch

			dpP1.X = (FArmsThickness / 2) + (FArmsThickness / 4)
			dpP1.Y = SleeveLength

			Distance = SideWdAtElbow / 8

			Locate(dpP0, dpP1, Distance, BottomBicepsFront)

			Dim BtmShPt1, BtmShPt2, BtmElbPt1, BtmElbPt2 As Point2d

			' Underarm ends of the cap: the back at -BtmArmsThickness and the front at
			' +FArmsThickness, both at height SleeveLength.
			BtmShPt1.X = -BtmArmsThickness
			BtmShPt1.Y = SleeveLength

			BtmElbPt1.X = -ArmAtBicepsMinusSlId
			BtmElbPt1.Y = SleeveHemStart

			BtmShPt2.X = FArmsThickness
			BtmShPt2.Y = SleeveLength

			BtmElbPt2.X = BicepsWdAtSleeveLn
			BtmElbPt2.Y = SleeveHemStart

			dpP1.X = BtmShPt1.X + 1 * 0.25
			dpP1.Y = BtmShPt1.Y
			' Each underarm arc starts horizontally through a point 1/4 inward and ends on a cap
			' segment.
			AddArcBP(BtmShPt1, dpP1, BSlideMid)
			AddLineBP(BSlideMid, FSlideMid)

			' Two arcs leave the cap top at (0, ElbowPitch) horizontally, one to each side,
			' joining the back and front cap segments.
			dpP0.X = 0
			dpP0.Y = ElbowPitch
			dpP1.X = -1 * 0.25
			dpP1.Y = ElbowPitch
			AddArcBP(dpP0, dpP1, FSlideMid)

			dpP0.X = 0
			dpP0.Y = ElbowPitch
			dpP1.X = 1 * 0.25
			dpP1.Y = ElbowPitch
			AddArcBP(dpP0, dpP1, BottomBicepsFront)

			AddLineBP(FrontBiceps, BottomBicepsFront)

			dpP1.X = BtmShPt2.X - 1 * 0.25
			dpP1.Y = BtmShPt2.Y
			AddArcBP(FrontBiceps, dpP1, BtmShPt2)

			' Hem ends start half the hem width either side of the sleeve centre at Y = 0 and are
			' then re-placed at SleeveLength from each underarm point, so both seams are exactly
			' the sleeve length.
			SleevecenterBack = -(BtmArmsThickness - (SideWdAtElbow / 2))
			ElbowLinePtBack.X = SleevecenterBack - SleeveHemWidth
			ElbowLinePtBack.Y = 0
			ElbowLinePtFront.X = SleevecenterBack + SleeveHemWidth
			ElbowLinePtFront.Y = 0
			Locate(BtmShPt1, ElbowLinePtBack, udtShell.SleeveLength, ElbowLinePtBack)
			Locate(BtmShPt2, ElbowLinePtFront, udtShell.SleeveLength, ElbowLinePtFront)

			' The front hem point takes the back's height so the hem line is level.
			ElbowLinePtFront.Y = ElbowLinePtBack.Y
			AddLineBP(BtmShPt1, ElbowLinePtBack)
			AddLineBP(BtmShPt2, ElbowLinePtFront)
			AddLineBP(ElbowLinePtBack, ElbowLinePtFront)
			' Moves layer 199 so the cap top at (0, ElbowPitch) goes to (0,
			' gdSleeveSloperYOffset).
			dpP0.X = 0
			dpP0.Y = ElbowPitch
			dpP1.X = 0
			dpP1.Y = gdSleeveSloperYOffset
			MoveSelectedPiece(199, dpP0, dpP1)

			Exit Sub

		Catch ex As Exception
			Dim strProcName As String
			strProcName = System.Reflection.MethodBase.GetCurrentMethod().Name
			GeneralError(strProcName, ex)
			Exit Sub
		End Try

	End Sub

	''' <summary>
	''' Draws the front skirt on layer 197 with the hem at Y = 0 and the waist near Y = FinLength.
	''' It then moves the piece down and draws the back. Both halves call GetSkirtSloperDimensions;
	''' its static adjustment keeps the second call from adding the drop allowance twice.
	''' </summary>
	Friend Sub SkirtSloperFront()

		Try
			gActiveCAD.SetLayer(-1, 197)
			gActiveCAD.SetColor(-1, colSloper)
			GetSkirtSloperDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FSideHip, BSideHip, FWaist, BWaist)
			dpP0.X = 0
			dpP0.Y = 0
			AddLineBP(dpP0, CfWaistPt)
			AddLineBP(CfWaistPt, FSideWaist)
			dpP0.X = 0
			dpP0.Y = FSideHip.Y
			AddLineBP(dpP0, FSideHip)
			dpP1.X = FSideHip.X
			dpP1.Y = FSideHip.Y + 0.25
			AddArcBP(FSideWaist, dpP1, FSideHip)
			dpP1.X = FSideHip.X
			dpP1.Y = 0
			AddLineBP(FSideHip, dpP1)
			dpP0.X = FSideHip.X
			dpP0.Y = 0
			dpP1.X = 0
			dpP1.Y = 0
			AddLineBP(dpP0, dpP1)

			dpP0.X = 0
			' The piece is lowered by its waist height plus 3: a 24 finished length with no drop
			' moves it by -27.
			dpP0.Y = -(CfWaistPt.Y + 3)
			SeparatePieces(197, dpP0)
			SkirtSloperBack()

			Exit Sub

		Catch ex As Exception
			Dim strProcName As String
			strProcName = System.Reflection.MethodBase.GetCurrentMethod().Name
			GeneralError(strProcName, ex)
			Exit Sub
		End Try

	End Sub

	''' <summary>
	''' Back skirt counterpart on layer 198, drawn from centre back and moved by gdSloperXOffset and
	''' the same vertical drop rule as the front.
	''' </summary>
	Friend Sub SkirtSloperBack()

		gActiveCAD.SetLayer(-1, 198)
		gActiveCAD.SetColor(-1, colSloper)
		GetSkirtSloperDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FSideHip, BSideHip, FWaist, BWaist)

		dpP1.X = CbWaistPt.X
		dpP1.Y = 0
		AddLineBP(CbWaistPt, dpP1)

		dpP0.X = -gdSloperBodyWidth
		dpP0.Y = BSideHip.Y
		AddLineBP(dpP0, BSideHip)
		AddLineBP(CbWaistPt, BSideWaist)
		dpP1.X = BSideHip.X
		dpP1.Y = BSideHip.Y + 0.25
		AddArcBP(BSideWaist, dpP1, BSideHip)
		dpP1.X = BSideHip.X
		dpP1.Y = 0
		AddLineBP(BSideHip, dpP1)

		dpP0.X = BSideHip.X
		dpP0.Y = 0
		dpP1.X = CbWaistPt.X
		dpP1.Y = 0
		AddLineBP(dpP0, dpP1)

		dpP0.X = gdSloperXOffset
		dpP0.Y = -(CbWaistPt.Y + 3)
		SeparatePieces(198, dpP0)

	End Sub

	''' <summary>
	''' Drafts the front pants on layer 197. It locates the side and inseam hem points, draws waist,
	''' hip, crotch curve, knee line, inseam, sideseam and hem, and records the side seam length in
	''' dPantSsLength for the back. The piece is moved by garment type and style, and
	''' PantsSloperBack is called last.
	''' </summary>
	Friend Sub PantsSloperFront()

		Try
			gActiveCAD.SetLayer(-1, 197)
			gActiveCAD.SetColor(-1, colSloper)
			GetPantSloperDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FSideHip, BSideHip, FCrotchPt, BCrotchPt, FWaist, BWaist, FGrain, BGrain, FHem, BHem, FCrotchExt, BCrotchExt)

			' The inseam hem is placed from the start of the crotch extension toward the inseam
			' side of the hem, at the finished length minus the crotch extension.
			dpP0.X = FCrotchExt - 0.75
			dpP0.Y = FCrotchPt.Y - FCrotchExt
			dpP1.X = FSideHip.X + FGrain + FHem / 2
			dpP1.Y = 0

			Locate(dpP0, dpP1, udtShell.PantsFinLength - FCrotchExt, Inseam)

			' Ss is found where a horizontal line through Inseam (P2 is 20 to its left) crosses
			' the side line from the dropped hip point to the side hem, so both hem points start
			' at the same height.
			P2.X = Inseam.X - 20
			P2.Y = Inseam.Y
			P0.X = FSideHip.X
			P0.Y = FSideWaist.Y - (udtShell.HipDepth + 1) + udtShell.SsDrop
			P1.X = FSideHip.X + FGrain - FHem / 2
			P1.Y = 0

			FindInt(Inseam, P2, P0, P1, Ss)

			' Only X is reset: the hem points sit at the grain line plus or minus half the hem,
			' shifted left by PantHemMove, and the grain is shifted with them.
			Inseam.X = FSideHip.X + FGrain + FHem / 2 - udtShell.PantHemMove
			Ss.X = FSideHip.X + FGrain - FHem / 2 - udtShell.PantHemMove
			FGrain = FGrain - udtShell.PantHemMove
			' Measured from the dropped hip point, this is the length the back sideseam must
			' match.
			dPantSsLength = LINELENGTH(P0, Ss)
			' Height of the knee line: side waist Y 40, knee depth 22 and no side drop give 18.
			Dim KneeDepth = FSideWaist.Y - udtShell.KneeDepth + udtShell.SsDrop
			AddLineBP(CfWaistPt, FSideWaist)
			FMidSideHip.X = FSideHip.X
			FMidSideHip.Y = FSideHip.Y + 0.25
			' WaistFit 3 draws the side from waist to hip as a straight line; other values use an
			' arc through a point 1/4 above the side hip.
			Select Case udtShell.WaistFit
				Case Is = 3
					AddLineBP(FSideWaist, FSideHip)
				Case Else
					AddArcBP(FSideWaist, FMidSideHip, FSideHip)
			End Select
			dpP0.X = FMidHip.X
			dpP0.Y = FSideHip.Y
			AddLineBP(dpP0, FSideHip)

			' The side runs straight down 1 plus LowHipDepth from the hip, then angles to the knee
			' at the grain minus half the hem minus KneeWidth, then to the side hem.
			dpP1.X = FSideHip.X
			dpP1.Y = FSideHip.Y - (1 + udtShell.LowHipDepth)
			AddLineBP(FSideHip, dpP1)
			AddArcBP(FMidHip, FMidCrotch, FCrotchPt)
			AddLineBP(CfWaistPt, FMidHip)
			dpP0.X = FSideHip.X
			dpP0.Y = FSideHip.Y - (1 + udtShell.LowHipDepth)
			dpP1.X = FSideHip.X + FGrain - FHem / 2 - udtShell.KneeWidth
			dpP1.Y = KneeDepth
			AddLineBP(dpP0, dpP1)
			dpP0.X = FSideHip.X + FGrain - FHem / 2 - udtShell.KneeWidth
			dpP0.Y = KneeDepth
			AddLineBP(dpP0, Ss)
			' The crotch curve ends at the inseam side of the knee line, passing a point 1/4 above
			' it.
			dpP1.X = FSideHip.X + FGrain + FHem / 2 + udtShell.KneeWidth
			dpP1.Y = KneeDepth + 1 * 0.25
			dpP2.X = FSideHip.X + FGrain + FHem / 2 + udtShell.KneeWidth
			dpP2.Y = KneeDepth
			AddArcBP(FCrotchPt, dpP1, dpP2)

			dpP0.X = FSideHip.X + FGrain + FHem / 2 + udtShell.KneeWidth
			dpP0.Y = KneeDepth
			AddLineBP(dpP0, Inseam)
			dpP0.X = FSideHip.X + FGrain + FHem / 2 + udtShell.KneeWidth
			dpP0.Y = KneeDepth
			dpP1.X = FSideHip.X + FGrain - FHem / 2 - udtShell.KneeWidth
			dpP1.Y = KneeDepth
			AddLineBP(dpP0, dpP1)
			AddLineBP(Inseam, Ss)
			' Only leotards and the listed lingerie styles are moved; other garment types and
			' unlisted lingerie styles stay where drawn.
			Select Case giGarmentType
				Case GarmentType.Leotard
					dpP0.X = 0
					dpP0.Y = gdSloperYOffset
					SeparatePieces(197, dpP0)
				Case GarmentType.Lingerie
					Select Case udtStyleText.LStyle
						Case Is = "Leggings"
							dpP0.X = 0
							dpP0.Y = -(udtSetting.PantsFinLength + gdCrotchDepth + udtDefault.CrotchEase + udtSetting.WaistbandWidth * 2)
							SeparatePieces(197, dpP0)
						Case "Sweat Pants", "Work Out", "Dojo Pants"
							SideLength = udtSetting.PantsFinLength + gdCrotchDepth + udtDefault.CrotchEase + udtSetting.WaistbandWidth * 2
							dpP0.X = 0
							' CFront comes from GetPantSloperDimensions, so sweat, work-out and
							' dojo pants are moved by the gap between it and the full side length.
							dpP0.Y = -(CFront - SideLength)
							SeparatePieces(197, dpP0)
						Case "Tap Pants"
							SideLength = udtSetting.PantsFinLength + gdCrotchDepth + udtDefault.CrotchEase
							dpP0.X = 0
							dpP0.Y = -(SideLength - gdSloperYOffset)
							SeparatePieces(197, dpP0)
					End Select

			End Select

			PantsSloperBack()

			Exit Sub

		Catch ex As Exception
			Dim strProcName As String
			strProcName = System.Reflection.MethodBase.GetCurrentMethod().Name
			GeneralError(strProcName, ex)
			Exit Sub
		End Try

	End Sub

	''' <summary>
	''' Drafts the back pants on layer 198 as the mirror of the front about the back body line. It
	''' must follow PantsSloperFront because it reads dPantSsLength.
	''' </summary>
	Friend Sub PantsSloperBack()

		gActiveCAD.SetLayer(-1, 198)
		gActiveCAD.SetColor(-1, colSloper)
		GetPantSloperDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FSideHip, BSideHip, FCrotchPt, BCrotchPt, FWaist, BWaist, FGrain, BGrain, FHem, BHem, FCrotchExt, BCrotchExt)

		BMidSideHip.X = BSideHip.X
		BMidSideHip.Y = BSideHip.Y + 0.25
		dpP0.X = BSideHip.X
		dpP0.Y = BSideWaist.Y - (udtShell.HipDepth + 1) + udtShell.SsDrop
		dpP1.X = BSideHip.X - BGrain + BHem / 2
		dpP1.Y = 0
		' The back side hem is placed from the dropped hip point toward the side hem at the front
		' sideseam length, so both sideseams are equal.
		Locate(dpP0, dpP1, dPantSsLength, Ss)
		' The back inseam hem is where a horizontal line through Ss (P2 is 20 to the right) meets
		' the line from the back crotch point to the inseam hem.
		P2.X = Ss.X + 20
		P2.Y = Ss.Y
		P0.X = -(gdBodyWidth + BCrotchExt)
		P0.Y = BCrotchPt.Y
		P1.X = BSideHip.X - BGrain - BHem / 2
		P1.Y = 0
		FindInt(Ss, P2, P0, P1, Inseam)
		' X values are snapped to the grain plus or minus half the back hem and shifted right by
		' PantHemMove, mirroring the front's leftward shift.
		Inseam.X = BSideHip.X - BGrain - BHem / 2 + udtShell.PantHemMove
		Ss.X = BSideHip.X - BGrain + BHem / 2 + udtShell.PantHemMove
		BGrain = BGrain - udtShell.PantHemMove
		Dim BKneeDepth = BSideWaist.Y - udtShell.KneeDepth + udtShell.SsDrop

		' A hip depth of 4 or less becomes 5; the hip points for this piece are already set, so
		' the new value affects later routines that read udtShell.HipDepth.
		If udtShell.HipDepth <= 4 Then udtShell.HipDepth = 4 + 1
		AddLineBP(CbWaistPt, BSideWaist)
		' WildCut styles always get a straight side from waist to hip, whatever the WaistFit.
		If udtStyle.WildCut Then
			AddLineBP(BSideWaist, BSideHip)
		Else
			Select Case udtShell.WaistFit
				Case Is = 3 '        low hip
					AddLineBP(BSideWaist, BSideHip)

				Case Else
					AddArcBP(BSideWaist, BMidSideHip, BSideHip)
			End Select
		End If

		dpP0.X = BMidHip.X
		dpP0.Y = BSideHip.Y
		AddLineBP(dpP0, BSideHip)
		dpP1.X = BSideHip.X
		dpP1.Y = BSideHip.Y - (1 + udtShell.LowHipDepth)
		AddLineBP(BSideHip, dpP1)

		dpP0.X = BSideHip.X
		dpP0.Y = BSideHip.Y - (1 + udtShell.LowHipDepth)
		' The back side runs down from the hip to the knee at the grain plus half the hem plus
		' KneeWidth, then to the side hem.
		dpP1.X = BSideHip.X - BGrain + BHem / 2 + udtShell.KneeWidth
		dpP1.Y = BKneeDepth
		AddLineBP(dpP0, dpP1)

		dpP0.X = BSideHip.X - BGrain + BHem / 2 + udtShell.KneeWidth
		dpP0.Y = BKneeDepth
		AddLineBP(dpP0, Ss)

		' The back crotch curve starts at the inseam end of the knee line and passes 1/4 above it.
		dpP0.X = BSideHip.X - BGrain - BHem / 2 - udtShell.KneeWidth
		dpP0.Y = BKneeDepth
		dpP1.X = BSideHip.X - BGrain - BHem / 2 - udtShell.KneeWidth
		dpP1.Y = BKneeDepth + 1 * 0.25
		AddArcBP(dpP0, dpP1, BCrotchPt)

		dpP1.X = BSideHip.X - BGrain - BHem / 2 - udtShell.KneeWidth
		dpP1.Y = BKneeDepth
		AddLineBP(Inseam, dpP1)
		dpP0.X = BSideHip.X - BGrain + BHem / 2 + udtShell.KneeWidth
		dpP0.Y = BKneeDepth
		dpP1.X = BSideHip.X - BGrain - BHem / 2 - udtShell.KneeWidth
		dpP1.Y = BKneeDepth
		AddLineBP(dpP0, dpP1)
		AddLineBP(Ss, Inseam)
		AddArcBP(BMidHip, BMidCrotch, BCrotchPt)
		AddLineBP(BMidHip, CbWaistPt)

		' "No Sideseam" and "Boxers" leave the back where drawn; other lingerie styles without a
		' case get the default move by gdSloperXOffset.
		Select Case giGarmentType
			Case GarmentType.Leotard
				dpP0.X = gdSloperXOffset
				dpP0.Y = gdSloperYOffset
				SeparatePieces(198, dpP0)
			Case GarmentType.Lingerie

				Select Case udtStyleText.LStyle
					Case Is = "Leggings"
						dpP0.X = 0
						dpP0.Y = -(udtSetting.PantsFinLength + gdCrotchDepth + udtDefault.CrotchEase + udtSetting.WaistbandWidth * 2)
						SeparatePieces(198, dpP0)
					Case "Sweat Pants", "Work Out", "Dojo Pants"
						SideLength = udtSetting.PantsFinLength + gdCrotchDepth + udtDefault.CrotchEase + udtSetting.WaistbandWidth * 2
						dpP0.X = gdSloperXOffset
						dpP0.Y = -(CFront - SideLength)
						SeparatePieces(198, dpP0)
					Case "No Sideseam"

					Case "Boxers"

					Case "Tap Pants"
						SideLength = udtSetting.PantsFinLength + gdCrotchDepth + udtDefault.CrotchEase
						dpP0.X = gdSloperXOffset
						dpP0.Y = -(SideLength - gdSloperYOffset)
						SeparatePieces(198, dpP0)
					Case Else
						dpP0.X = gdSloperXOffset
						dpP0.Y = 0
						SeparatePieces(198, dpP0)
				End Select

		End Select

	End Sub

	''' <summary>
	''' Computes skirt points with the hem at Y = 0 and the waist at FinLength: front from X = 0
	''' leftward and back from -gdBodyWidth. The waist width follows WaistFit, SsMove shifts width
	''' from back to front, and positive drops lower the waist. When drops change the total waist
	''' seam length, twice the change is added to udtShell.LowWaist for later drafting.
	''' </summary>
	Friend Sub GetSkirtSloperDimensions(ByRef CfWaistPt As Point2d, ByRef CbWaistPt As Point2d, ByRef FSideWaist As Point2d, ByRef BSideWaist As Point2d, ByRef FSideHip As Point2d, ByRef BSideHip As Point2d, ByRef FWaist As Double, ByRef BWaist As Double)

		If udtShell.FinLength = 0 Then
			udtShell.FinLength = udtShell.KneeDepth
		End If

		' The static pair remembers the last adjustment and the LowWaist it produced. The
		' adjustment is removed only if LowWaist still holds that exact value; otherwise the
		' changed LowWaist is kept and the memory is cleared.
		Static dDropWaistAdj As Double, dDropWaistVal As Double
		If dDropWaistAdj <> 0 And udtShell.LowWaist = dDropWaistVal Then udtShell.LowWaist = udtShell.LowWaist - dDropWaistAdj
		dDropWaistAdj = 0
		' A zero LowWaist falls back to the full waist measurement, written into the shared
		' udtShell.
		If udtShell.LowWaist = 0 Then
			udtShell.LowWaist = udtMeas.WaistCir
		End If

		Sideseam = udtShell.FinLength

		FWaist = (udtShell.LowWaist + udtShell.WaistEase) / 4
		BWaist = (udtShell.LowWaist + udtShell.WaistEase) / 4
		FHip = (udtMeas.HipCir + udtShell.HipEase) / 4
		BHip = (udtMeas.HipCir + udtShell.HipEase) / 4
		' WaistFit 2 sets the waist halfway to the hip and 3 sets it equal to the hip. Example:
		' LowWaist 28 with ease 1 gives 7.25, and hip 38 with ease 2 gives 10; fit 2 gives 8.625
		' and fit 3 gives 10.
		Select Case udtShell.WaistFit
			Case 2
				FWaist = FWaist + (FHip - FWaist) / 2
				BWaist = BWaist + (BHip - BWaist) / 2
			Case 3
				FWaist = FHip
				BWaist = BHip
			Case Else
				FWaist = (udtShell.LowWaist + udtShell.WaistEase) / 4
				BWaist = (udtShell.LowWaist + udtShell.WaistEase) / 4
		End Select

		' Both nonzero branches give front + SsMove and back - SsMove: 0.5 moves half an inch of
		' waist and hip from back to front.
		If udtShell.SsMove = 0 Then
		ElseIf udtShell.SsMove > 0 Then
			FWaist = FWaist + udtShell.SsMove
			BWaist = BWaist - udtShell.SsMove
		ElseIf udtShell.SsMove < 0 Then
			FWaist = FWaist + udtShell.SsMove
			BWaist = BWaist + System.Math.Abs(udtShell.SsMove)
		End If

		If udtShell.SsMove = 0 Then
		ElseIf udtShell.SsMove > 0 Then
			FHip = FHip + udtShell.SsMove
			BHip = BHip - udtShell.SsMove
		ElseIf udtShell.SsMove < 0 Then
			FHip = FHip + udtShell.SsMove
			BHip = BHip + System.Math.Abs(udtShell.SsMove)
		End If

		' Centre front, centre back and side all start at the finished length, so before any drop
		' the waist is a straight line.
		CFront = udtShell.FinLength
		CBack = udtShell.FinLength
		Sideseam = udtShell.FinLength

		CfWaistPt.X = 0
		CfWaistPt.Y = CFront
		CbWaistPt.X = -gdBodyWidth
		CbWaistPt.Y = CBack
		FSideWaist.X = -FWaist
		FSideWaist.Y = Sideseam
		BSideWaist.X = -(gdBodyWidth - BWaist)
		BSideWaist.Y = Sideseam
		FSideHip.X = -FHip
		FSideHip.Y = FSideWaist.Y - udtShell.HipDepth
		BSideHip.X = -(gdBodyWidth - BHip)
		BSideHip.Y = BSideWaist.Y - udtShell.HipDepth

		FWaistLenBefore = LINELENGTH(CfWaistPt, FSideWaist)
		BWaistLenBefore = LINELENGTH(CbWaistPt, BSideWaist)

		' Only positive drops apply, and they lower centre front or centre back straight down.
		If udtShell.CfDrop > 0 Then
			CfWaistPt.X = 0
			CfWaistPt.Y = CFront - udtShell.CfDrop
		End If

		If udtShell.CbDrop > 0 Then
			CbWaistPt.X = -gdBodyWidth
			CbWaistPt.Y = CBack - udtShell.CbDrop
		End If

		' A positive side drop moves each side waist toward its side hip by SsDrop.
		If 0 < udtShell.SsDrop Then
			Locate(FSideWaist, FSideHip, udtShell.SsDrop, FSideWaist)
			Locate(BSideWaist, BSideHip, udtShell.SsDrop, BSideWaist)
		End If

		FWaistLen = LINELENGTH(CfWaistPt, FSideWaist)
		BWaistLen = LINELENGTH(CbWaistPt, BSideWaist)

		If FWaistLen = FWaistLenBefore And BWaistLen = BWaistLenBefore Then
		Else
			' Each call adds twice the change in front plus back waist seam length to
			' udtShell.LowWaist. For example, if the drops lengthen front from 7.25 to 7.35 and back
			' from 7.25 to 7.40, LowWaist grows by (14.75 - 14.5) * 2 = 0.5. The next call takes
			' that off first, so the front and SkirtSloperBack start from the same waist.
			dDropWaistAdj = (FWaistLen + BWaistLen - (FWaistLenBefore + BWaistLenBefore)) * 2
			udtShell.LowWaist = udtShell.LowWaist + dDropWaistAdj
			dDropWaistVal = udtShell.LowWaist
		End If

	End Sub

	''' <summary>
	''' Builds dress-skirt points with the centre waist 1/8 below FinLength and the side waist inset
	''' from the hip by sDart. Example: quarter hip 10 and sDart 1.5 put the front side waist at X =
	''' -8.5. Front and back side hips share the front waist height, which equals the back's because
	''' both are FinLength.
	''' </summary>
	Friend Sub GetDressSkirtSloperDimensions(ByRef FSideWaist As Point2d, ByRef BSideWaist As Point2d, ByRef CfWaistPt As Point2d, ByRef CbWaistPt As Point2d, ByRef FSideHip As Point2d, ByRef BSideHip As Point2d, ByRef FWaist As Double, ByRef BWaist As Double, ByRef FCwd As Double, ByRef BCwd As Double, ByRef sDart As Double)

		Sideseam = udtShell.FinLength
		FWaist = (udtMeas.WaistCir + udtShell.WaistEase) / 4
		BWaist = (udtMeas.WaistCir + udtShell.WaistEase) / 4
		FHip = (udtMeas.HipCir + udtShell.HipEase) / 4
		BHip = (udtMeas.HipCir + udtShell.HipEase) / 4
		Sideseam = udtShell.FinLength
		CfWaistPt.X = 0
		CfWaistPt.Y = udtShell.FinLength - 0.125
		CbWaistPt.X = -gdBodyWidth
		CbWaistPt.Y = udtShell.FinLength - 0.125
		FSideWaist.X = -(FHip - sDart)
		FSideWaist.Y = udtShell.FinLength
		BSideWaist.X = -(gdBodyWidth - (BHip - sDart))
		BSideWaist.Y = udtShell.FinLength
		FSideHip.X = -FHip
		FSideHip.Y = FSideWaist.Y - udtShell.HipDepth
		BSideHip.X = -(gdBodyWidth - BHip)
		BSideHip.Y = FSideWaist.Y - udtShell.HipDepth
		dpP0.X = -FCwd
		dpP0.Y = CfWaistPt.Y
		dpP1.X = -(FCwd + 1 * 0.25)
		dpP1.Y = CfWaistPt.Y
		LENGTHOFARC(dpP0, dpP1, FSideWaist)
		dpP0.X = -(gdBodyWidth - BCwd)
		dpP0.Y = CbWaistPt.Y
		dpP1.X = -(gdBodyWidth - (BCwd + 1 * 0.25))
		dpP1.Y = CbWaistPt.Y
		LENGTHOFARC(dpP0, dpP1, BSideWaist)

	End Sub

	''' <summary>
	''' Computes every point the pants front and back draw. The leotard branch takes waist and hip
	''' from the sloper helpers and puts the waist at gdSideseam; other garments use LowWaist,
	''' WaistFit and SsMove as the skirt does. Crotch extensions are widened until the leg fits the
	''' thigh, grain and hem widths are set, drops are applied and the crotch curve control points
	''' are placed.
	''' </summary>
	Friend Sub GetPantSloperDimensions(ByRef CfWaistPt As Point2d, ByRef CbWaistPt As Point2d,
		ByRef FSideWaist As Point2d, ByRef BSideWaist As Point2d,
		ByRef FSideHip As Point2d, ByRef BSideHip As Point2d,
		ByRef FCrotchPt As Point2d, ByRef BCrotchPt As Point2d,
		ByRef FWaist As Double, ByRef BWaist As Double,
		ByRef FGrain As Double, ByRef BGrain As Double,
		ByRef FHem As Double, ByRef BHem As Double,
		ByRef FCrotchExt As Double, ByRef BCrotchExt As Double)

		If udtShell.LowWaist = 0 Then
			udtShell.LowWaist = udtMeas.WaistCir
		End If

		Select Case giGarmentType
			Case GarmentType.Leotard
				' For leotards the hips come from GetSloperHip, which also resets the module's
				' FChest and BChest, and the waists from GetSloperWaist.
				SloperBustCupAdjustment(BustAdj)

				GetSloperHip(FHip, BHip)

				GetSloperWaist(FWaist, BWaist)

				Sideseam = gdSideseam

				CFront = Sideseam - 1 / 8
				CBack = Sideseam - 1 / 4

			Case Else
				FWaist = (udtShell.LowWaist + udtShell.WaistEase) / 4
				BWaist = (udtShell.LowWaist + udtShell.WaistEase) / 4
				FHip = (udtMeas.HipCir + udtShell.HipEase) / 4
				BHip = (udtMeas.HipCir + udtShell.HipEase) / 4
				' WaistFit values other than 2 and 3 keep the low-waist quarter.
				Select Case udtShell.WaistFit
					Case Is = 2
						FWaist = FWaist + (FHip - FWaist) / 2
						BWaist = BWaist + (BHip - BWaist) / 2
					Case Is = 3
						FWaist = FHip
						BWaist = BHip
				End Select
				If udtShell.SsMove > 0 Then
					FWaist = FWaist + udtShell.SsMove
					BWaist = BWaist - udtShell.SsMove
				ElseIf udtShell.SsMove < 0 Then
					FWaist = FWaist + udtShell.SsMove
					BWaist = BWaist + System.Math.Abs(udtShell.SsMove)
				End If

				If udtShell.SsMove > 0 Then
					FHip = FHip + udtShell.SsMove
					BHip = BHip - udtShell.SsMove
				ElseIf udtShell.SsMove < 0 Then
					FHip = FHip + udtShell.SsMove
					BHip = BHip + System.Math.Abs(udtShell.SsMove)
				End If

				CFront = gdSideseam
				CBack = gdSideseam
				Sideseam = CFront

		End Select

		' Crotch extensions are proportions of each quarter hip set by gdFCrotch and gdBCrotch;
		' the back loses a fixed 0.75 before the user's adjustment.
		FCrotchExt = (FHip) * gdFCrotch + udtShell.FCrotchExt

		BCrotchExt = (BHip) * gdBCrotch - (0.5 + 1 / 4) + udtShell.BCrotchExt

		Dim dTotalCrotchExt = (FHip + BHip) + (FCrotchExt + BCrotchExt)

		Dim dCheckThigh = dTotalCrotchExt - (gdThighCir + 5 / 2)


		' The leg width across hips and extensions must reach the thigh plus 2.5; any shortfall is
		' split equally. Example: hips 10 + 10 and extensions 2 + 3 make 25; a thigh of 24 needs
		' 26.5, so each extension grows 0.75.
		If dTotalCrotchExt < (gdThighCir + 5 / 2) Then
			FCrotchExt = FCrotchExt + Math.Abs(dCheckThigh / 2)
			BCrotchExt = BCrotchExt + Math.Abs(dCheckThigh / 2)

		End If
		' FGrain is the distance from the side hip to the midpoint of the leg width: hip 10 and
		' extension 2 give 6, putting the grain at X = -4.
		FGrain = (FHip + FCrotchExt) / 2
		' The body widths cancel, so BGrain is (BCrotchExt + BHip) / 2, the back counterpart of
		' FGrain.
		BGrain = ((gdBodyWidth + BCrotchExt) - (gdBodyWidth - BHip)) / 2
		' The front hem is 1/4 narrower and the back 1/4 wider than half the hem circumference: 16
		' gives 7.75 and 8.25.
		FHem = udtShell.PantsHemCir / 2 - 1 / 4
		BHem = udtShell.PantsHemCir / 2 + 1 / 4

		' Half the sideseam move is applied at the hem, so the hem shift is smaller than at waist
		' and hip.
		If udtShell.SsMove > 0 Then
			FHem = FHem + udtShell.SsMove / 2
			BHem = BHem - udtShell.SsMove / 2
		ElseIf udtShell.SsMove < 0 Then
			FHem = FHem + udtShell.SsMove / 2
			BHem = BHem + System.Math.Abs(udtShell.SsMove / 2)
		End If

		Select Case giGarmentType

			Case GarmentType.Leotard

				CfWaistPt.X = 0
				CfWaistPt.Y = gdSideseam
				CbWaistPt.X = -gdBodyWidth
				CbWaistPt.Y = gdSideseam
				' The side waist helpers set X; Y is then forced to the leotard's sideseam height.
				GetFrontSideWaist(FChest, FWaist, FSideWaist)
				FSideWaist.Y = gdSideseam
				GetBackSideWaist(BChest, BWaist, BSideWaist)
				BSideWaist.Y = gdSideseam

				' Both crotch points sit the crotch depth plus ease below their side waists, at
				' the crotch extension beyond each centre line.
				Crotch = gdCrotchDepth + udtShell.CrotchEase
				FCrotchPt.X = FCrotchExt
				FCrotchPt.Y = FSideWaist.Y - Crotch
				BCrotchPt.X = -(gdBodyWidth + BCrotchExt)
				BCrotchPt.Y = BSideWaist.Y - Crotch

				' Leotard mid-hip points sit on the centre lines halfway down the hip depth; other
				' garments use the full hip depth.
				FMidHip.X = 0
				FMidHip.Y = gdSideseam - udtShell.HipDepth / 2
				BMidHip.X = -gdBodyWidth
				BMidHip.Y = gdSideseam - udtShell.HipDepth / 2

			Case Else

				CfWaistPt.X = 0
				CfWaistPt.Y = CFront
				CbWaistPt.X = -gdBodyWidth
				CbWaistPt.Y = CBack
				FSideWaist.X = -FWaist
				FSideWaist.Y = Sideseam
				BSideWaist.X = -(gdBodyWidth - BWaist)
				BSideWaist.Y = Sideseam
				Crotch = gdCrotchDepth + udtShell.CrotchEase
				FCrotchPt.X = FCrotchExt
				FCrotchPt.Y = FSideWaist.Y - Crotch
				BCrotchPt.X = -(gdBodyWidth + BCrotchExt)
				BCrotchPt.Y = BSideWaist.Y - Crotch

				FMidHip.X = 0
				FMidHip.Y = FSideWaist.Y - udtShell.HipDepth
				BMidHip.X = CbWaistPt.X
				BMidHip.Y = BSideWaist.Y - udtShell.HipDepth

		End Select

		FSideHip.X = -FHip
		FSideHip.Y = FSideWaist.Y - udtShell.HipDepth
		BSideHip.X = -(gdBodyWidth - BHip)
		BSideHip.Y = BSideWaist.Y - udtShell.HipDepth

		FWaistLenBefore = LINELENGTH(CfWaistPt, FSideWaist)
		BWaistLenBefore = LINELENGTH(CbWaistPt, BSideWaist)

		' Nonzero drops move each centre waist toward its mid-hip point and each side waist toward
		' its side hip.
		If udtShell.CfDrop = 0 Then
		Else
			Locate(CfWaistPt, FMidHip, udtShell.CfDrop, CfWaistPt)
		End If

		If udtShell.CbDrop = 0 Then
		Else
			Locate(CbWaistPt, BMidHip, udtShell.CbDrop, CbWaistPt)
		End If

		If udtShell.SsDrop = 0 Then
		Else
			Locate(FSideWaist, FSideHip, udtShell.SsDrop, FSideWaist)
			Locate(BSideWaist, BSideHip, udtShell.SsDrop, BSideWaist)
		End If

		Select Case giGarmentType
			Case GarmentType.Leotard
				' Each mid-crotch point lies on the line through the mid-hip and the centre waist,
				' a quarter inch from the mid-hip on the side away from the waist.
				Locate(FMidHip, CfWaistPt, -1 / 4, FMidCrotch)
				Locate(BMidHip, CbWaistPt, -1 / 4, BMidCrotch)
			Case Else
				' For non-leotards the mid-hip is re-placed at a full quarter hip from the side
				' hip along the hip line, before the mid-crotch point is set and the user's crotch
				' width and height offsets are added.
				Locate(FSideHip, FMidHip, FHip, FMidHip)
				Locate(FMidHip, CfWaistPt, -1 / 4, FMidCrotch)

				Locate(BSideHip, BMidHip, BHip, BMidHip)
				Locate(BMidHip, CbWaistPt, -1 / 4, BMidCrotch)

				FMidHip.X = FMidHip.X + udtShell.FCrotchWidth
				FMidHip.Y = FMidHip.Y + udtShell.FCrotchHeight
				BMidHip.X = BMidHip.X + udtShell.BCrotchWidth
				BMidHip.Y = BMidHip.Y + udtShell.BCrotchHeight
				FMidCrotch.X = FMidCrotch.X + udtShell.FCrotchWidth
				FMidCrotch.Y = FMidCrotch.Y + udtShell.FCrotchHeight

				BMidCrotch.X = BMidCrotch.X + udtShell.BCrotchWidth
				BMidCrotch.Y = BMidCrotch.Y + udtShell.BCrotchHeight

		End Select

	End Sub

	''' <summary>
	''' Builds the front side bust dart by rotating waist shaping around the bust point. The side
	''' waist and a waist dart leg turn by half the waist dart angle, and the dart legs are set
	''' where the bust line meets the sideseam. The legs are then equalized, optionally overridden,
	''' and narrowed when the lower side is short. Last, the arm depth is lowered by ArmDrop. All
	''' results are returned ByRef or left in module fields such as dAngle and P0.
	''' </summary>
	Friend Sub CalcSloperSheathSideBustDart(ByRef DartPoint As Point2d, ByRef SideTop As Point2d, ByRef SideBottom As Point2d, ByRef FSideWaist As Point2d, ByRef FArmDepth As Point2d, ByRef SideDartCenter As Point2d)

		SloperBustCupAdjustment(BustAdj)
		If gbFBSplit Then
			BChest = (udtMeas.UnderBust + 4 + udtShell.ChestEase) / 4
			ChestDiff = (udtMeas.ChestCir + udtShell.ChestEase) / 4 - BChest
			If ChestDiff < 0 Then ChestDiff = 0
			FChest = (udtMeas.ChestCir + udtShell.ChestEase) / 4 + ChestDiff
			FChest = FChest + udtShell.SideArmPoint
		End If

		FHip += udtShell.SideHipPoint

		Dim WaistDartAngle, Dart90 As Double

		' FWaist is a local here, so the module's FWaist is not changed by this routine.
		Dim FWaist As Double = (udtMeas.WaistCir + udtShell.WaistEase) / 4
		BWaist = (udtMeas.WaistCir + udtShell.WaistEase) / 4
		FHip = (udtMeas.HipCir + udtShell.HipEase) / 4
		BHip = (udtMeas.HipCir + udtShell.HipEase) / 4


		' Cb is the same for both F&B
		Depth = udtMeas.Cb / 2 'points are the same for F&B
		FArmDepth.X = -FChest
		FArmDepth.Y = Depth

		FSideWaist.X = -FWaist
		FSideWaist.Y = 0

		' Dart point from the bust measurements, 1 above Cb minus bust depth, raised by BustAdj.
		DartPoint.X = -udtMeas.BustPoint
		DartPoint.Y = udtMeas.Cb + 1 - udtMeas.BustDepth + BustAdj

		' Armhole notch estimate, used only to turn DartOverride into an angle.
		Dim ArmscyePt As Point2d
		ArmscyePt.X = SloperFShoulderPt.X + 0.375 - udtSetting.FChestWidth
		ArmscyePt.Y = SloperFShoulderPt.Y - (SloperFShoulderPt.Y - FArmDepth.Y) / 2 + udtShell.FChestLevel

		' Only half the waist dart angle is moved into the side dart.
		CalcWaistDartAngle(WaistLeftDart, WaistRightDart, WaistDartAngle)
		WaistDartAngle = WaistDartAngle / 2

		' SideTop is where the sideseam (arm depth to side waist) crosses the horizontal through
		' the dart point.
		dpP1.X = DartPoint.X - 1
		dpP1.Y = DartPoint.Y

		FindInt(FArmDepth, FSideWaist, DartPoint, dpP1, SideTop)

		' SideBottom, the waist dart leg and the side waist are each turned about the dart point
		' by the half angle, keeping their distances from it.
		DartLength = LINELENGTH(DartPoint, SideTop)
		LinePt(DartPoint, SideTop, DartLength, WaistDartAngle, SideBottom)
		LegLength = LINELENGTH(WaistLeftDart, DartPoint)
		LinePt(DartPoint, WaistLeftDart, LegLength, WaistDartAngle, WaistLeftDart)

		LegLength = LINELENGTH(FSideWaist, DartPoint)
		LinePt(DartPoint, FSideWaist, LegLength, WaistDartAngle, FSideWaist)
		' The top leg is raised by twice BustAdj, then both legs are lengthened to the dart length
		' plus half BustAdj.
		SideTop.Y = SideTop.Y + BustAdj * 2

		Locate(DartPoint, SideTop, DartLength + BustAdj / 2, SideTop)
		Locate(DartPoint, SideBottom, DartLength + BustAdj / 2, SideBottom)
		' SideBottom is lowered by the rotated side waist's height before the next call resets the
		' side waist to (-FWaist, 0).
		SideBottom.Y = SideBottom.Y - FSideWaist.Y
		GetSloperFrontSideWaist(FChest, FWaist, FHip, FSideWaist)

		' Turning the raised arm depth by the full dart angle gives P0; SideBottom becomes the
		' point where its dart leg meets the line from P0 to the side waist, so it lies on the new
		' lower sideseam.
		dAngle = CalcAngle(DartPoint, SideTop, SideBottom)

		dpP0.X = FArmDepth.X
		dpP0.Y = FArmDepth.Y + BustAdj * 2

		LegLength = LINELENGTH(dpP0, DartPoint)

		LinePt(DartPoint, dpP0, LegLength, dAngle, P0)
		FindInt(DartPoint, SideBottom, P0, FSideWaist, SideBottom)

		' With WaistFit 3 the side waist is pulled out to the lower dart leg's X, giving a
		' straight side.
		If udtShell.WaistFit = 3 Then FSideWaist.X = SideBottom.X

		' A nonzero override turns the top leg back by the angle INCHtoRAD gives for twice the
		' override, measured with the dart point and armhole notch.
		If udtShell.DartOverride = 0 Then
		Else
			Dart90 = INCHtoRAD(DartPoint, ArmscyePt, udtShell.DartOverride * 2)
			LegLength = LINELENGTH(DartPoint, SideTop)
			LinePt(DartPoint, SideTop, LegLength, -Dart90, SideTop)
		End If

		' The top leg is set to the same length as the bottom leg so the dart closes cleanly.
		LegLength = LINELENGTH(DartPoint, SideBottom)
		Locate(DartPoint, SideTop, LegLength, SideTop)

		SideBottomLength = LINELENGTH(SideBottom, FSideWaist)

		' When less than 2.5 of sideseam remains below the dart, both legs turn by a quarter of
		' the dart angle, moving the dart away from the waist.
		If SideBottomLength < 2.5 Then
			Dim dDartRotateAngleAdj As Double
			dDartRotateAngleAdj = CalcAngle(DartPoint, SideTop, SideBottom)

			LegLength = LINELENGTH(DartPoint, SideTop)
			LinePt(DartPoint, SideTop, LegLength, -dDartRotateAngleAdj / 4, SideTop)
			LegLength = LINELENGTH(DartPoint, SideBottom)
			LinePt(DartPoint, SideBottom, LegLength, -dDartRotateAngleAdj / 4, SideBottom)
		End If

		' The dart centre starts midway between the legs and is moved to where the dart's centre
		' line meets a line from SideBottom turned by pi minus the angle at SideBottom.
		LocateMid(SideTop, SideBottom, SideDartCenter)

		dAngle = CalcAngle(SideBottom, DartPoint, FSideWaist)
		LegLength = LINELENGTH(DartPoint, SideBottom)
		Dim pt1 As Point2d 'newpoint
		LinePt(SideBottom, DartPoint, LegLength, 3.14159265358979 - dAngle, pt1)
		FindInt(DartPoint, SideDartCenter, SideBottom, pt1, SideDartCenter)

		' Arm depth moves toward SideTop by ArmDrop, lowering the armhole along the sideseam.
		Locate(FArmDepth, SideTop, udtShell.ArmDrop, FArmDepth)

		' The override rotation applied to SideTop is applied to the arm depth too, keeping the
		' upper sideseam attached to the dart.
		If udtShell.DartOverride = 0 Then
		Else
			LegLength = LINELENGTH(DartPoint, FArmDepth)
			LinePt(DartPoint, FArmDepth, LegLength, -Dart90, FArmDepth)
		End If

	End Sub

	''' <summary>
	''' Quarter waist for front and back, with half of SideWaistPoint moved from back to front.
	''' Example: waist 28, ease 2 gives 7.5; SideWaistPoint 0.5 gives 7.75 front and 7.25 back.
	''' </summary>
	Friend Sub GetSloperWaist(ByRef FWaist As Double, ByRef BWaist As Double)

		FWaist = (udtMeas.WaistCir + udtShell.WaistEase) / 4
		BWaist = (udtMeas.WaistCir + udtShell.WaistEase) / 4

		If udtShell.SideWaistPoint > 0 Then
			FWaist = FWaist + udtShell.SideWaistPoint / 2
			BWaist = BWaist - udtShell.SideWaistPoint / 2
		ElseIf udtShell.SideWaistPoint < 0 Then
			FWaist = FWaist + udtShell.SideWaistPoint / 2
			BWaist = BWaist + System.Math.Abs(udtShell.SideWaistPoint / 2)

		End If

	End Sub

	''' <summary>
	''' Quarter hips returned ByRef; it also resets the module's FChest and BChest. It reads
	''' udtStyle.WaistFit, whereas most routines here use udtShell.WaistFit.
	''' </summary>
	Friend Sub GetSloperHip(ByRef FHip As Double, ByRef BHip As Double)

		FChest = (udtMeas.ChestCir + udtShell.ChestEase) / 4
		BChest = (udtMeas.ChestCir + udtShell.ChestEase) / 4
		FHip = (udtMeas.HipCir + udtShell.HipEase) / 4
		BHip = (udtMeas.HipCir + udtShell.HipEase) / 4

		Select Case udtStyle.WaistFit '   this section compares the front Chest vs. Hip and sets them equal
			Case Is = 3
				' Chest and hip are set to the larger of the two: front chest 9.5 and front hip 10
				' both become 10, with the back taking the back hip.
				If FHip > FChest Then
					FChest = FHip
					BChest = BHip
				ElseIf FChest > FHip Then
					FHip = FChest
					BHip = BChest
				Else
					FChest = FHip
					BChest = BHip
				End If
			Case Else
				' The front/back split applies only when chest and hip are not equalized.
				If gbFBSplit Then
					BChest = (udtMeas.UnderBust + 4 + udtShell.ChestEase) / 4
					Dim dChestDiff As Double = (udtMeas.ChestCir + udtShell.ChestEase) / 4 - BChest
					If dChestDiff < 0 Then dChestDiff = 0
					FChest = FChest + dChestDiff
				End If
		End Select

		' The full SideArmPoint and SideHipPoint move from back to front; the waist helper moves
		' only half.
		If udtShell.SideArmPoint > 0 Then
			FChest = FChest + udtShell.SideArmPoint
			BChest = BChest - udtShell.SideArmPoint
		ElseIf udtShell.SideArmPoint < 0 Then
			FChest = FChest + udtShell.SideArmPoint
			BChest = BChest + System.Math.Abs(udtShell.SideArmPoint)

		End If

		If udtShell.SideHipPoint > 0 Then
			FHip = FHip + udtShell.SideHipPoint
			BHip = BHip - udtShell.SideHipPoint
		ElseIf udtShell.SideHipPoint < 0 Then
			FHip = FHip + udtShell.SideHipPoint
			BHip = BHip + System.Math.Abs(udtShell.SideHipPoint)
		End If

	End Sub

	''' <summary>
	''' Puts the front side waist on the waist line Y = 0 at X = -FWaist for every WaistFit value,
	''' e.g. FWaist 7.25 gives (-7.25, 0). Callers use it to reset a side waist that dart rotation
	''' has moved.
	''' </summary>
	Friend Sub GetSloperFrontSideWaist(ByVal FChest As Double, ByVal FWaist As Double, ByVal FHip As Double, ByRef FSideWaist As Point2d)

		Select Case udtShell.WaistFit
			Case 1
				FSideWaist.X = -FWaist
			Case 2
				FSideWaist.X = -(FHip - 1.5)
			Case 3
				FSideWaist.X = -FChest
		End Select
		FSideWaist.X = -FWaist
		FSideWaist.Y = 0


	End Sub

	''' <summary>
	''' Puts the back side waist on Y = 0 at -(gdBodyWidth - BWaist) for every WaistFit value: body
	''' width 20 and BWaist 7.25 give -12.75.
	''' </summary>
	Friend Sub GetSloperBackSideWaist(ByVal BChest As Double, ByVal BWaist As Double, ByVal BHip As Double, ByRef BSideWaist As Point2d)

		Select Case udtShell.WaistFit
			Case 1
				BSideWaist.X = -(gdBodyWidth - BWaist)
			Case 2
				BSideWaist.X = -(gdBodyWidth - (BHip - 1.5))
			Case 3
				BSideWaist.X = -(gdBodyWidth - BChest)
		End Select
		BSideWaist.X = -(gdBodyWidth - BWaist)
		BSideWaist.Y = 0

	End Sub


	''' <summary>
	''' Drafts the leotard front on layer 195 from the neck down through the crotch, with the waist
	''' at Y = 0. It sets the armhole lengths and front sideseam length for the back, then draws the
	''' back. Arm depth is lowered directly by udtShell.ArmDrop rather than through the dart
	''' routine.
	''' </summary>
	Friend Sub SloperLeotardFront()


		Try
			Dim RearBaseExt, Qf, FrontBaseExt As Double
			' Shoulder length from half the front width less the neck diameter (circumference over
			' pi), less 0.625, rounded to 2 places: width 14 and neck 14 give (14 - 4.456) / 2 -
			' 0.625 = 4.15.
			dSloperShlth = Math.Round((udtMeas.FWidth - udtMeas.NeckCir / 3.14159265358979) / 2 - (0.5 + 1 / 8), 2)

			gActiveCAD.SetLayer(-1, 195)
			gActiveCAD.SetColor(-1, colSloper)
			BustCupAdjustment(BustAdj)
			Ff = udtMeas.Cb + 1 + udtShell.FNeckPoint
			FSw = udtMeas.FWidth / 2
			Depth = udtMeas.Cb / 2
			' Unlike SheathSloperFront, the shoulder height comes from the slope measurement, with
			' no fixed offset from Cb.
			FShHt = Math.Sqrt(udtMeas.FSlope ^ 2 - FSw ^ 2)
			RiseA = Ff - FShHt
			' RiseB is the squared horizontal run of the shoulder; when RiseA exceeds the shoulder
			' length it is negative and Math.Sqrt gives NaN for the neck X.
			RiseB = dSloperShlth ^ 2 - RiseA ^ 2 '// SqrLength minus R1 squared
			FShRise = FSw - Math.Sqrt(RiseB)
			' Half the crotch length less 1.25 sets the crotch depth below the waist, and the side
			' curve turns half of that less 1 below: crotch length 30 gives 13.75 and 5.875.
			Crotch = (udtMeas.CrotchLength / 2) - (1 + 1 / 4)
			FrontBaseExt = (Crotch / 2) - 1

			RearBaseExt = udtShell.CrotchWidth / 2
			SloperFNeckPt.X = -FShRise
			SloperFNeckPt.Y = Ff + BustAdj * 2
			SloperFShoulderPt.X = -FSw
			SloperFShoulderPt.Y = FShHt + BustAdj * 2
			Locate(SloperFNeckPt, SloperFShoulderPt, udtShell.NeckWidth, SloperFNeckPt)

			FChest = (udtMeas.ChestCir + udtShell.ChestEase) / 4
			FWaist = (udtMeas.WaistCir + udtShell.WaistEase) / 4
			FHip = (udtMeas.HipCir + udtShell.HipEase) / 4
			FChest = FChest + udtShell.SideArmPoint
			FHip = FHip + udtShell.SideHipPoint

			GetSloperFrontSideWaist(FChest, FWaist, FHip, FSideWaist)
			FSideHip.X = -FHip
			FSideHip.Y = -udtShell.HipDepth
			FArmDepth.X = -FChest
			' Arm depth is lowered by ArmDrop and raised by twice BustAdj directly.
			FArmDepth.Y = Depth - udtShell.ArmDrop + BustAdj * 2
			WaistLeftDart.X = FUDartPoint.X - Qf / 2
			WaistLeftDart.Y = 0
			WaistRightDart.X = FUDartPoint.X + Qf / 2
			WaistRightDart.Y = 0
			UarmMid.X = SloperFShoulderPt.X + 1 * 0.125
			UarmMid.Y = SloperFShoulderPt.Y - 0.75
			ArmscyeTop.X = UarmMid.X + 1 * 0.25 - udtShell.FChestWidth
			ArmscyeTop.Y = SloperFShoulderPt.Y - (SloperFShoulderPt.Y - FArmDepth.Y) / 2 + udtShell.FChestLevel
			LArmMid.X = ArmscyeTop.X
			LArmMid.Y = ArmscyeTop.Y - 1 * 0.25
			CfAtNeck = udtMeas.Cf - udtShell.FNeckDepth + BustAdj * 2
			dpP0.X = 0
			dpP0.Y = 0
			dpP1.X = 0
			dpP1.Y = CfAtNeck
			AddLineBP(dpP0, dpP1)
			dpP0.X = 0
			dpP0.Y = FArmDepth.Y
			AddLineBP(dpP0, FArmDepth)
			dpP0.X = 0
			dpP0.Y = FSideWaist.Y
			AddLineBP(dpP0, FSideWaist)

			dpP0.X = 0
			dpP0.Y = CfAtNeck
			dpP1.X = -0.25
			dpP1.Y = CfAtNeck
			AddArcBP(dpP0, dpP1, SloperFNeckPt)
			AddLineBP(SloperFNeckPt, SloperFShoulderPt)

			AddArcBP(SloperFShoulderPt, UarmMid, ArmscyeTop)
			gdSloperFArmTop = LENGTHOFARC(SloperFShoulderPt, UarmMid, ArmscyeTop)
			AddArcBP(ArmscyeTop, LArmMid, FArmDepth)
			gdSloperFArmBot = LENGTHOFARC(ArmscyeTop, LArmMid, FArmDepth)
			gdSloperFArmLength = gdSloperFArmTop + gdSloperFArmBot

			AddLineBP(FArmDepth, FSideWaist)
			dSloperFSideseamLength = LINELENGTH(FArmDepth, FSideWaist)

			' The side curves from the waist to hip width at FrontBaseExt - 1/8 below the waist,
			' then curves inward through a point 1/4 in to the crotch base at -RearBaseExt.
			dpP1.X = -FHip
			dpP1.Y = -(FrontBaseExt - 1 / 2)
			dpP2.X = -FHip
			dpP2.Y = -(FrontBaseExt - 1 / 8)
			AddArcBP(FSideWaist, dpP1, dpP2)
			dpP0.X = -FHip
			dpP0.Y = -(FrontBaseExt - 1 / 8)
			dpP1.X = -(FHip - 1 / 4)
			dpP1.Y = dpP0.Y
			dpP2.X = -RearBaseExt
			dpP2.Y = -Crotch
			AddArcBP(dpP0, dpP1, dpP2)

			' Centre front runs from the waist to crotch depth, and the crotch base runs from
			' there to -RearBaseExt.
			dpP0.X = 0
			dpP0.Y = 0
			dpP1.X = 0
			dpP1.Y = -Crotch
			AddLineBP(dpP0, dpP1)
			dpP0.X = 0
			dpP0.Y = -Crotch
			dpP1.X = -RearBaseExt
			dpP1.Y = -Crotch
			AddLineBP(dpP0, dpP1)
			SloperLeotardBack()

			Exit Sub

		Catch ex As Exception
			Dim strProcName As String
			strProcName = System.Reflection.MethodBase.GetCurrentMethod().Name
			GeneralError(strProcName, ex)
			Exit Sub
		End Try

	End Sub

	''' <summary>
	''' Draws the leotard back on layer 196 from centre back at -gdSloperBodyWidth, then moves it by
	''' gdSloperXOffset. It reads dSloperFSideseamLength from SloperLeotardFront, so it must follow
	''' it.
	''' </summary>
	Friend Sub SloperLeotardBack()

		Dim BackBaseExt, RearBaseExt As Double

		gActiveCAD.SetLayer(-1, 196)
		gActiveCAD.SetColor(-1, colSloper)
		BChest = (udtMeas.ChestCir + udtShell.ChestEase) / 4
		BWaist = (udtMeas.WaistCir + udtShell.WaistEase) / 4
		BHip = (udtMeas.HipCir + udtShell.HipEase) / 4
		' Both branches give BChest - SideArmPoint and BHip - SideHipPoint, balancing the front.
		If udtShell.SideArmPoint > 0 Then
			BChest = BChest - udtShell.SideArmPoint
		ElseIf udtShell.SideArmPoint < 0 Then
			BChest = BChest + Math.Abs(udtShell.SideArmPoint)
		End If

		If udtShell.SideHipPoint > 0 Then
			BHip = BHip - udtShell.SideHipPoint
		ElseIf udtShell.SideHipPoint < 0 Then
			BHip = BHip + Math.Abs(udtShell.SideHipPoint)
		End If

		' Cb is the same for both F&B
		Cb = udtMeas.Cb
		Fb = Cb + 1 + udtShell.BNeckPoint
		Bsw = udtMeas.BWidth / 2
		Neck = ((udtMeas.NeckCir + 2) / 2 - 1) / 2
		BShHt = Math.Sqrt(udtMeas.BSlope ^ 2 - Bsw ^ 2)
		Depth = udtMeas.Cb / 2
		Crotch = (udtMeas.CrotchLength / 2) - (1 + 1 / 4)
		BackBaseExt = (Crotch / 2) - 1
		RearBaseExt = udtSetting.CrotchWidth / 2

		SloperBNeckPt.X = -(gdSloperBodyWidth - Neck)
		SloperBNeckPt.Y = Fb
		SloperBShoulderPt.X = -(gdSloperBodyWidth - Bsw)
		SloperBShoulderPt.Y = BShHt

		Locate(SloperBNeckPt, SloperBShoulderPt, udtShell.NeckWidth, SloperBNeckPt)

		GetSloperBackSideWaist(BChest, BWaist, BHip, BSideWaist)

		BArmDepth.X = -(gdBodyWidth - BChest)
		BArmDepth.Y = Depth
		' The back arm depth is pulled to the front sideseam length from the side waist so both
		' sideseams match.
		Locate(BSideWaist, BArmDepth, dSloperFSideseamLength, BArmDepth)

		BSideHip.X = -(gdSloperBodyWidth - BHip)
		BSideHip.Y = -udtShell.HipDepth

		CbNeckPt.X = -gdSloperBodyWidth
		CbNeckPt.Y = Cb - udtShell.BNeckDepth
		UarmMid.X = SloperBShoulderPt.X - 1 * 0.125
		UarmMid.Y = SloperBShoulderPt.Y - 3 * 0.25
		ArmscyeTop.X = UarmMid.X - 1 * 0.25 + udtShell.BChestWidth
		ArmscyeTop.Y = SloperBShoulderPt.Y - (SloperBShoulderPt.Y - BArmDepth.Y) / 2 + udtShell.BChestLevel

		LArmMid.X = ArmscyeTop.X
		LArmMid.Y = ArmscyeTop.Y - 1 * 0.25

		' Centre back slants from 1 in at the waist out to the body line at the neck, and the
		' waist line starts from that inset point.
		dpP0.X = -(gdSloperBodyWidth - 1)
		dpP0.Y = 0
		dpP1.X = -gdSloperBodyWidth
		dpP1.Y = CbNeckPt.Y
		AddLineBP(dpP0, dpP1)
		dpP0.X = -gdSloperBodyWidth
		dpP0.Y = BArmDepth.Y
		AddLineBP(dpP0, BArmDepth)
		dpP0.X = -(gdSloperBodyWidth - 1)
		dpP0.Y = BSideWaist.Y
		AddLineBP(dpP0, BSideWaist)

		dpP0.X = -gdSloperBodyWidth
		dpP0.Y = CbNeckPt.Y
		dpP1.X = -(gdSloperBodyWidth - 1 * 0.5) + udtShell.BNeckWidth
		dpP1.Y = CbNeckPt.Y + udtShell.BNeckHeight
		AddLineBP(dpP0, dpP1)

		dpP0.X = -(gdSloperBodyWidth - 1 * 0.5) + udtShell.BNeckWidth
		dpP0.Y = CbNeckPt.Y + udtShell.BNeckHeight
		dpP1.X = -(gdSloperBodyWidth - 3 * 0.25) + udtShell.BNeckWidth
		dpP1.Y = CbNeckPt.Y + udtShell.BNeckHeight
		AddArcBP(dpP0, dpP1, SloperBNeckPt)
		AddLineBP(SloperBNeckPt, SloperBShoulderPt)
		AddArcBP(SloperBShoulderPt, UarmMid, ArmscyeTop)
		gdSloperBArmTop = LENGTHOFARC(SloperBShoulderPt, UarmMid, ArmscyeTop)
		AddArcBP(ArmscyeTop, LArmMid, BArmDepth)
		gdSloperBArmBot = LENGTHOFARC(ArmscyeTop, LArmMid, BArmDepth)
		gdSloperBArmLength = gdSloperBArmTop + gdSloperBArmBot
		AddLineBP(BArmDepth, BSideWaist)

		' The back side curves to hip width, then through two design points 1.75 and 2.75 inside
		' the hip line, reaching the crotch base 1/4 above crotch depth.
		dpP1.X = -(gdSloperBodyWidth - BHip)
		dpP1.Y = -(BackBaseExt - 1 / 2)
		dpP2.X = -(gdSloperBodyWidth - BHip)
		dpP2.Y = -(BackBaseExt - 1 / 8)
		AddArcBP(BSideWaist, dpP1, dpP2)
		dpP0.X = -(gdSloperBodyWidth - BHip)
		dpP0.Y = -(BackBaseExt - 1 / 8)
		dpP1.X = -(gdSloperBodyWidth - (BHip - 1 * 1.75))
		dpP1.Y = -(BackBaseExt + 9 / 4)
		dpP2.X = -(gdSloperBodyWidth - (BHip - 11 / 4))
		dpP2.Y = -(BackBaseExt + 11 / 4)   'design adjustment for hip
		AddArcBP(dpP0, dpP1, dpP2)

		dpP0.X = -(gdSloperBodyWidth - (BHip - 11 / 4))
		dpP0.Y = -(BackBaseExt + 11 / 4)   'design adjustment for hip
		dpP1.X = -(gdSloperBodyWidth - RearBaseExt - 1 / 4)
		dpP1.Y = -(Crotch - 1 / 2)
		dpP2.X = -(gdSloperBodyWidth - RearBaseExt)
		dpP2.Y = -(Crotch - 1 / 4)

		AddArcBP(dpP0, dpP1, dpP2)

		dpP0.X = -(gdBodyWidth - RearBaseExt)
		dpP0.Y = -Crotch
		dpP1.X = -(gdBodyWidth - RearBaseExt)
		dpP1.Y = -(Crotch - 1 / 4)
		AddLineBP(dpP0, dpP1)

		' The lower centre back slants from the 1 in inset at the waist out to the body line at
		' crotch depth, where the crotch base closes the piece.
		dpP0.X = -(gdSloperBodyWidth - 1)
		dpP0.Y = 0
		dpP1.X = -gdSloperBodyWidth
		dpP1.Y = -Crotch
		AddLineBP(dpP0, dpP1)

		dpP0.X = -(gdSloperBodyWidth - RearBaseExt)
		dpP0.Y = -Crotch
		dpP1.X = -gdSloperBodyWidth
		dpP1.Y = -Crotch
		AddLineBP(dpP0, dpP1)

		dpP0.X = gdSloperXOffset
		dpP0.Y = 0
		SeparatePieces(196, dpP0)

	End Sub

End Module
