' Computes dart positions and quarter-girth widths for front and back bodice, sheath and blouse
' patterns from the shared records udtMeas, udtSetting, udtStyle and udtStyleText and the global
' garment and body-side selectors. The Get* routines turn circumferences into quarter widths and
' also publish them to gd* globals; the Calc* routines call them first, then build dart points
' with the geometry helpers and return results through ByRef points and gdp* globals. Many
' routines reuse the module-level scratch fields (dpP0, dpP1, P0–P4, LegLength, dAngle,
' WaistLeftDart, WaistRightDart), so a value left by one call should not be relied on by another.
' The True* routines and DrawBustPt add entities to the active CAD document once positions are
' known.
Option Strict Off
Option Explicit On
Module modDartCalculations
	
	''' <summary>
	''' Back waist dart width from GetSheathBackDartWidth, set by the sheath side-dart routines and
	''' subtracted when they place the side waist.
	''' </summary>
	Private BWDart As Double
	
	''' <summary>
	''' Status output of the FindArcInt call in CalcBackArmscyeDarts.
	''' </summary>
	Private lReturnVal As Long
	Private Distance As Double
	''' <summary>
	''' Module-level dart leg ends used by the Empire routines and CalcWaistDartAngle; several
	''' procedures declare ByRef parameters with these same names, and inside those procedures the
	''' parameters hide these fields.
	''' </summary>
	Dim WaistLeftDart, WaistRightDart As modStructures.Point2d
	Dim FArmDepth As modStructures.Point2d
	Private BChest As Double
	''' <summary>
	''' Scratch points rewritten by most routines as endpoints for FindInt, LinePt and Locate; treat
	''' them as temporaries within one call.
	''' </summary>
	Dim dpP0, dpP1, dpP2 As modStructures.Point2d
	''' <summary>
	''' Girth quarters and lengths shared between routines. GetChest, GetHip and CalcWaistDartAngle
	''' write FChest, BChest, FHip, BHip, BWaist or Depth here, so the last of these calls decides
	''' what a later line reads.
	''' </summary>
	Private FChest, Depth, FWaist, BWaist, DartLength As Double
	Dim FSideWaist As modStructures.Point2d
	Dim FWaistToSide As Double
    ''' <summary>
    ''' Cwd holds the front waist dart width from CWDart; BWaistDart holds the back dart width set
    ''' in CalcWaistDartAngle and later read by CalcSheathBackSideseam; dAngle is a scratch angle.
    ''' </summary>
    Dim BWaistDart, Cwd, dAngle As Double
    Dim MidShlth As modStructures.Point2d
    Dim LegLength As Double
    Dim BShLth As Double
    ''' <summary>
    ''' P0, P1, P2, P4 and Int1 are shared outputs of the geometry helpers; NewBShldArm holds the
    ''' rotated shoulder point in the back shoulder dart routines.
    ''' </summary>
    Dim NewBShldArm, Int1, P0, P1, P2, P4 As modStructures.Point2d
    Private FWDart, FHip, BHip, SideBottomLength, BustAdj As Double
	''' <summary>
	''' Places the Empire front dart legs and side waist at height FrontFinLength and publishes them
	''' in gdpFSideWaist, gdpEmpireFRDart and gdpEmpireFLDart, with X mirrored when giFBodySide is
	''' 1. The incoming FSideWaist is used as the far end of the side line in the first intersection
	''' and is then replaced. The dart is centred on FUDartPoint.X with half of GetFrontDartWidth on
	''' each side.
	''' </summary>
	Friend Sub CalcEmpireFrontDarts(ByVal SideBottom As modStructures.Point2d, ByVal FUDartPoint As modStructures.Point2d, ByVal FrontFinLength As Double, ByVal FWaist As Double, ByVal FHip As Double, ByRef FSideWaist As modStructures.Point2d)
		Dim p2 As modStructures.Point2d
	
		' The extra parentheses pass copies, so GetFrontDartWidth cannot change FWaist or FHip
		' even if it takes them ByRef.
		FWDart = GetFrontDartWidth((FWaist), (FHip))
		p2.X = 0
		p2.Y = FrontFinLength
		dpP0.X = - 20
		dpP0.Y = FrontFinLength
		' A horizontal line at Y = FrontFinLength, from x = 0 to x = -20, is intersected with the
		' SideBottom–FSideWaist side line and the result becomes the new FSideWaist.
		FindInt(SideBottom, FSideWaist, p2, dpP0, FSideWaist)
		
		' Example: FWDart 1.5 and FUDartPoint.X -3.5 give legs at X -4.25 and -2.75; a zero or
		' negative width puts both legs on the dart point's X instead.
		If FWDart > 0 Then
			WaistLeftDart.X = FUDartPoint.X - FWDart / 2
			WaistLeftDart.Y = 0
			WaistRightDart.X = FUDartPoint.X + FWDart / 2
			WaistRightDart.Y = 0
			' Locate WaistDartPoints to the designated length...
			If udtStyle.ULength = 3 Or udtStyle.ULength = 2 Then
				' Only ULength 2 or 3 re-place the legs relative to FUDartPoint with
				' FrontFinLength; other lengths keep them at Y = 0 until the Y overwrite further
				' down.
				Locate(WaistRightDart, FUDartPoint, FrontFinLength, WaistRightDart)
				Locate(WaistLeftDart, FUDartPoint, FrontFinLength, WaistLeftDart)
			End If
		Else
			WaistLeftDart.X = FUDartPoint.X
			WaistRightDart.X = FUDartPoint.X
		End If
		
		Select Case giGarmentType
			Case 20
				Select Case udtStyleText.UStyle
					Case "Sari Blouse Overlapped"
						' FArmDepth here is the module field, not a parameter of this routine, so
						' an earlier routine must have set it before this style is drafted.
						FSideWaist.X = - FWaist
						FSideWaist.Y = 0
						Locate(FSideWaist, FArmDepth, FrontFinLength, FSideWaist)
					Case "Sari Blouse Classic", "Sari Blouse Four Dart", "Sari Blouse Halter", "Sari Blouse Three Dart", "Katori Blouse Single", "Katori Blouse Double"
						' These styles rebuild both legs from Y = 0 whatever the earlier FWDart
						' test chose, so their dart width is FWDart even when that is zero or
						' negative.
						WaistLeftDart.X = FUDartPoint.X - FWDart / 2
						WaistLeftDart.Y = 0
						WaistRightDart.X = FUDartPoint.X + FWDart / 2
						WaistRightDart.Y = 0
						p2.X = 0
						' Belt line: a horizontal line BeltWidth below FrontFinLength, from centre
						' front at x = 0 toward the side.
						p2.Y = FrontFinLength - udtSetting.BeltWidth
						dpP0.X = - 20
						dpP0.Y = FrontFinLength - udtSetting.BeltWidth
						' P2 is the side seam at the belt line, and P0 and P1 are the right and
						' left legs placed with the belt-line length; all three feed only the
						' belt-line length below.
						FindInt(SideBottom, FSideWaist, p2, dpP0, P2)
						Locate(WaistRightDart, FUDartPoint, FrontFinLength - udtSetting.BeltWidth, P0)
						Locate(WaistLeftDart, FUDartPoint, FrontFinLength - udtSetting.BeltWidth, P1)
						Locate(WaistRightDart, FUDartPoint, FrontFinLength, WaistRightDart)
						Locate(WaistLeftDart, FUDartPoint, FrontFinLength, WaistLeftDart)
						dpP0.X = 0
						dpP0.Y = P0.Y
						' The belt-line length leaves out the dart intake: centre front to right
						' leg plus side seam to left leg. With all points at one height, P0.X
						' -2.75, P1.X -4.25 and P2.X -8 give 2.75 + 3.75 = 6.5.
						gdEmpireFWaistLen = LINELENGTH(dpP0, P0) + LINELENGTH(P2, P1)
					Case Else
						If udtStyle.WaistFit = 1 Then
							' With WaistFit 1 and no front torso darts, the side waist comes in to
							' the plain front waist quarter.
							If udtStyle.NumFTorsoDarts = 0 Then FSideWaist.X = - FWaist
						End If
				End Select
			Case Else
                If udtStyle.WaistFit = 1 Then
                    If udtStyle.NumFTorsoDarts = 0 Then FSideWaist.X = - FWaist
                End If
		End Select
		
		' All three points are forced onto Y = FrontFinLength whatever branch ran, so only the X
		' values found above carry through.
		FSideWaist.Y = FrontFinLength
		WaistRightDart.Y = FrontFinLength
		WaistLeftDart.Y = FrontFinLength
		
		' Side 1 mirrors X into the globals; any other side value leaves the globals unchanged.
		Select Case giFBodySide
			Case 0
				gdpFSideWaist.X = FSideWaist.X
				gdpFSideWaist.Y = FSideWaist.Y
				gdpEmpireFRDart.X = WaistRightDart.X
				gdpEmpireFRDart.Y = WaistRightDart.Y
				gdpEmpireFLDart.X = WaistLeftDart.X
				gdpEmpireFLDart.Y = WaistLeftDart.Y
			Case 1
				gdpFSideWaist.X = - FSideWaist.X
				gdpFSideWaist.Y = FSideWaist.Y
				gdpEmpireFRDart.X = - WaistRightDart.X
				gdpEmpireFRDart.Y = WaistRightDart.Y
				gdpEmpireFLDart.X = - WaistLeftDart.X
				gdpEmpireFLDart.Y = WaistLeftDart.Y
		End Select
		
	End Sub
	''' <summary>
	''' Only garment type 20 changes FSideWaist here; for other types the incoming point is
	''' published as it came. Unlike CalcEmpireFrontDarts, FArmDepth is a parameter, and the
	''' Pinafore style is grouped with Overlapped.
	''' </summary>
	Friend Sub CalcSariFrontSideWaist(ByVal FArmDepth As modStructures.Point2d, ByVal FrontFinLength As Double, ByVal FWaist As Double, ByRef FSideWaist As modStructures.Point2d)
		Select Case giGarmentType
			Case 20
				Select Case udtStyleText.UStyle
					Case "Sari Blouse Overlapped", "Sari Blouse Pinafore"
						FSideWaist.X = - FWaist
						FSideWaist.Y = 0
						Locate(FSideWaist, FArmDepth, FrontFinLength, FSideWaist)
					Case Else
						If udtStyle.WaistFit = 1 Then
							If udtStyle.NumFTorsoDarts = 0 Then FSideWaist.X = - FWaist
						End If
				End Select
		End Select
		
		' Publishes the side waist, with X mirrored when giFBodySide is 1 and nothing written for
		' other side values.
		Select Case giFBodySide
			Case 0
				gdpFSideWaist.X = FSideWaist.X
				gdpFSideWaist.Y = FSideWaist.Y
			Case 1
				gdpFSideWaist.X = - FSideWaist.X
				gdpFSideWaist.Y = FSideWaist.Y
		End Select
		
	End Sub
	''' <summary>
	''' Back counterpart of CalcEmpireFrontDarts. Back X values are measured in from centre back at
	''' x = -gdBodyWidth, and results go to gdpBSideWaist and gdpEmpireB* without any body-side
	''' mirroring.
	''' </summary>
	Friend Sub CalcEmpireBackDarts(ByVal BArmDepth As modStructures.Point2d, ByVal BUDartPoint As modStructures.Point2d, ByVal BackFinLength As Double, ByVal BWaist As Double, ByVal BHip As Double, ByRef BSideWaist As modStructures.Point2d)
		'French darts for Empire bodice.
		Dim WDart As Double

        WDart = GetBackDartWidth(BWaist, BHip)
        ' Side waist sits at the back hip less 0.75 from centre back: gdBodyWidth 20 and BHip 10
        ' give X = -(20 - 9.25) = -10.75.
        BSideWaist.X = -(gdBodyWidth - (BHip - 0.75))
        BSideWaist.Y = BackFinLength
        If udtStyle.ULength = 2 Or udtStyle.ULength = 3 Then
            Locate(BSideWaist, BArmDepth, BackFinLength, BSideWaist)
        End If

        If WDart > 0 Then
			WaistLeftDart.X = BUDartPoint.X - WDart / 2
			WaistLeftDart.Y = 0
			WaistRightDart.X = BUDartPoint.X + WDart / 2
			WaistRightDart.Y = 0
			' Locate WaistDartPoints to the designated length...
			If udtStyle.ULength = 3 Or udtStyle.ULength = 2 Then
				Locate(WaistRightDart, BUDartPoint, BackFinLength, WaistRightDart)
				Locate(WaistLeftDart, BUDartPoint, BackFinLength, WaistLeftDart)
			End If
		Else
			WaistLeftDart.X = BUDartPoint.X
			WaistRightDart.X = BUDartPoint.X
		End If
		
		Select Case giGarmentType
			Case 20
				Select Case udtStyleText.UStyle
					Case "Sari Blouse Overlapped", "Sari Blouse Pinafore"
						' Overlapped and Pinafore move the side waist to the back waist quarter,
						' then re-place it against BArmDepth at the finished length.
						BSideWaist.X = - (gdBodyWidth - BWaist)
						BSideWaist.Y = 0
						Locate(BSideWaist, BArmDepth, BackFinLength, BSideWaist)
					Case "Sari Blouse Classic", "Sari Blouse Halter", "Katori Blouse Single", "Katori Blouse Double"
						Select Case udtStyle.BNeckline
							' For back necklines 26, 28, 36 or 46 the dart takes the whole
							' hip-to-waist excess: BHip 10 and BWaist 7 give 10 - 0.75 - 7 = 2.25.
							Case 26, 28, 36, 46
								WDart = BHip - 0.75 - BWaist
						End Select
						WaistLeftDart.X = BUDartPoint.X - WDart / 2
						WaistLeftDart.Y = 0
						WaistRightDart.X = BUDartPoint.X + WDart / 2
						WaistRightDart.Y = 0
						' Belt line runs from centre back (-gdBodyWidth) to x = 0; the side line
						' runs from BArmDepth down to the back hip side at Y = 0, and their
						' intersection P2 is the belt-line side point.
						dpP0.X = - gdBodyWidth
						dpP0.Y = BackFinLength - udtSetting.BeltWidth
						dpP1.X = 0
						dpP1.Y = BackFinLength - udtSetting.BeltWidth
						dpP2.X = - (gdBodyWidth - (BHip - 0.75))
						dpP2.Y = 0
						FindInt(BArmDepth, dpP2, dpP0, dpP1, P2)
						' Unlike the front, P0 comes from the left leg and P1 from the right, so
						' the length below runs from centre back to the left leg and from the side
						' point to the right leg.
						Locate(WaistLeftDart, BUDartPoint, BackFinLength - udtSetting.BeltWidth, P0)
						Locate(WaistRightDart, BUDartPoint, BackFinLength - udtSetting.BeltWidth, P1)
						Locate(WaistRightDart, BUDartPoint, BackFinLength, WaistRightDart)
						Locate(WaistLeftDart, BUDartPoint, BackFinLength, WaistLeftDart)
						dpP0.X = - gdBodyWidth
						dpP0.Y = P0.Y
						gdEmpireBWaistLen = LINELENGTH(dpP0, P0) + LINELENGTH(P2, P1)
						' Dart width is measured between the final legs at the finished length,
						' before the Y overwrite below.
						gdEmpireBDartWidth = LINELENGTH(WaistRightDart, WaistLeftDart)
					Case Else
						If udtStyle.WaistFit = 1 Then
							If udtStyle.NumBTorsoDarts = 0 Then BSideWaist.X = - (gdBodyWidth - BWaist)
						End If
				End Select
            Case Else
                If udtStyle.WaistFit = 1 Then
                    If udtStyle.NumBTorsoDarts = 0 Then BSideWaist.X = - (gdBodyWidth - BWaist)
                End If
		End Select
		
		' As on the front, all three points are forced onto BackFinLength, so only their X values
		' carry through.
		BSideWaist.Y = BackFinLength
		WaistRightDart.Y = BackFinLength
		WaistLeftDart.Y = BackFinLength
		
		gdpBSideWaist.X = BSideWaist.X
		gdpBSideWaist.Y = BSideWaist.Y
		gdpEmpireBRDart.X = WaistRightDart.X
		gdpEmpireBRDart.Y = WaistRightDart.Y
		gdpEmpireBLDart.X = WaistLeftDart.X
		gdpEmpireBLDart.Y = WaistLeftDart.Y
		
	End Sub
	''' <summary>
	''' Copies the bust cup setting into the caller's variable; the Calc* routines call it first
	''' with the module BustAdj, which then raises the dart point and side top.
	''' </summary>
	Friend Sub BustCupAdjustment(ByRef BustAdj As Double)
		
		BustAdj = udtSetting.BustCupAdj
		
	End Sub
	''' <summary>
	''' Marks the upper front dart point with a small circle in the marking colour.
	''' GetFrontDartPoint supplies the centre, and the second point is 0.125 directly below it.
	''' </summary>
	Friend Sub DrawBustPt()
		Dim lSaveEntity As Long
		Dim pt2, pt1 As modStructures.Point2d

		GetFrontDartPoint(pt2, pt1)
		Dim p2 As modStructures.Point2d
		p2.X = pt2.X
		p2.Y = pt2.Y - 0.125
		AddCircleBP(pt2, p2)
		' Save the entity current
		lSaveEntity = -1
		' Last is passed -1; only when it returns True is the value left in lSaveEntity made the
		' current entity and given colMarking.
		If gActiveCAD.Last(lSaveEntity) Then
			gActiveCAD.SetCurrentEntity((lSaveEntity))
			gActiveCAD.SetColor((lSaveEntity), colMarking)
		End If
	End Sub
	
	''' <summary>
	''' Builds a temporary front from the dart point pt1, the side waist and the right leg, then
	''' places the left leg so both legs share DartLength, and returns the angle at pt1 between
	''' them. As a side effect it overwrites the module fields Depth, BChest, FChest, BWaist,
	''' FWaist, Cwd, BWaistDart, FSideWaist, FWaistToSide, DartLength and P0, which its callers may
	''' read afterwards.
	''' </summary>
	Friend Sub CalcWaistDartAngle(ByRef WaistLeftDart As modStructures.Point2d, ByRef WaistRightDart As modStructures.Point2d, ByRef WaistDartAngle As Double)
		
		' Calculate the waist dart angle, so the right bottom dart leg has the same
		' length as the left bottom dart leg
		
		Dim Chest As Double = udtMeas.ChestCir + udtSetting.ChestEase
		Dim tmpWaist As Double
		tmpWaist = udtMeas.WaistCir + udtSetting.WaistEase
		' Caps the waist at six below the eased chest so the dart cannot exceed that intake: chest
		' 38 and waist 34 give 32.
		If tmpWaist > Chest - 6 Then
			tmpWaist = Chest - 6
		End If

		' Depth is two-thirds of Cf, e.g. Cf 15 gives 10.
		Depth = udtMeas.Cf / 3 * 2
		Dim CClA, CVelsaNia, SideDepth As Double

		CClA = udtMeas.ChestCir / 2
		' Back chest is a quarter of underbust plus 4, and the front gets the excess of the eased
		' chest quarter over it: chest 38 and underbust 30 give BChest 8.5, excess 1 and FChest
		' 10.5. CClA uses the chest without ease.
		BChest = (udtMeas.UnderBust + 4) / 4
		CVelsaNia = Chest / 4 - BChest
		FChest = Chest / 4 + CVelsaNia

		' The front waist gets 0.375 more than the back: a waist of 30 gives BWaist 7.125 and
		' FWaist 7.875.
		BWaist = tmpWaist / 4 - 0.375

		FWaist = tmpWaist / 4 + 0.375

		Cwd = CWDart(tmpWaist)
        ' Example: Depth 10 and Cb 16 give SideDepth 10 + 1 - 8 = 3.
        SideDepth = Depth + 1 - (udtMeas.Cb / 2)
        Dim pt1 As New modStructures.Point2d
		pt1.X = - udtSetting.DartPtHorz
		pt1.Y = udtMeas.Cf + 2.75 - udtSetting.DartPtVert
		' Keeps the dart narrower than the dart point's horizontal offset: DartPtHorz 2.5 and Cwd
		' 2.625 give Cwd 2.375.
		If Cwd >= udtSetting.DartPtHorz Then Cwd = - pt1.X - 0.125
		BWaistDart = GetSheathBackDartWidth()

		' Side waist X is half chest less back waist and back dart: CClA 18, BWaist 7.125 and dart
		' 0.6875 give -10.1875.
		FSideWaist.X = - (CClA - BWaist - BWaistDart)
		FSideWaist.Y = SideDepth - 0.375

		' The front waist still owed between the right leg and the side seam once the dart width
		' is taken off.
		FWaistToSide = FWaist - Cwd
		WaistRightDart.X = - Cwd
		WaistRightDart.Y = 0
		DartLength = LINELENGTH(pt1, WaistRightDart)
		Locate(FSideWaist, WaistRightDart, FWaistToSide, P0)
		Locate(pt1, P0, DartLength, WaistLeftDart)
		WaistDartAngle = CalcAngle(pt1, WaistLeftDart, WaistRightDart)
		
	End Sub
	''' <summary>
	''' Builds the knit sheath front: side dart legs SideTop and SideBottom meeting at DartPoint,
	''' the truing point SideDartCenter and the dart end SideDartPt. The waist dart angle from
	''' CalcWaistDartAngle is halved, and the side and waist points are rotated about DartPoint by
	''' it, moving waist intake into the side dart. FSideWaist, FArmDepth and DartPoint are rebuilt
	''' here, so their incoming values are not used.
	''' </summary>
	Public Sub CalcSheathSideBustDartKnits(ByRef DartPoint As modStructures.Point2d, ByRef SideTop As modStructures.Point2d, ByRef SideBottom As modStructures.Point2d, ByRef FSideWaist As modStructures.Point2d, ByRef FArmDepth As modStructures.Point2d, ByRef SideDartCenter As modStructures.Point2d, ByRef SideDartPt As modStructures.Point2d)
		
		Dim WaistDartAngle, FrontBust, FrontWaist, WaistStrap As Double

		BustCupAdjustment(BustAdj)
		' GetChest and GetHip both write the module FChest, BChest, FHip and BHip; GetHip
		' recomputes the chest from scratch, so its values are the ones kept.
		GetChest(FChest, BChest)
		GetWaist(FrontWaist, BWaist)
		GetHip(FHip, BHip)
		GetFrontSideWaist((FChest), (FrontWaist), (FHip), FSideWaist)
		' Depth here is half of Cb rather than two-thirds of Cf; CalcWaistDartAngle below resets
		' Depth, so only FArmDepth.Y keeps this value.
		Depth = udtMeas.Cb / 2
		FArmDepth.X = - FChest
		FArmDepth.Y = Depth
		FSideWaist.X = - FrontWaist
		FSideWaist.Y = 0
		DartPoint.X = - udtSetting.DartPtHorz
		' BustAdj raises the dart point once here; the side top later gets twice BustAdj.
		DartPoint.Y = udtMeas.Cb + 1 - udtSetting.DartPtVert + BustAdj
		Dim BustPt As New modStructures.Point2d
		' BustPt sits halfway down from the front shoulder to the arm depth, shifted by the chest
		' width and level settings; it is read only by the DartOverride step. Shoulder Y 16 and
		' arm depth Y 8 give Y 12 plus FChestLevel.
		BustPt.X = gdpFShldPt.X + 0.375 - udtSetting.FChestWidth
		BustPt.Y = gdpFShldPt.Y - (gdpFShldPt.Y - FArmDepth.Y) / 2 + udtSetting.FChestLevel

		' The dart legs passed here are the module fields, and the call also resets FChest, which
		' the GetFrontSideWaist calls below then use.
		CalcWaistDartAngle(WaistLeftDart, WaistRightDart, WaistDartAngle)
		WaistDartAngle = WaistDartAngle / 2

		' A horizontal line through DartPoint meets the armhole-to-waist side seam at SideTop.
		dpP1.X = DartPoint.X - 1
		dpP1.Y = DartPoint.Y
		FindInt(FArmDepth, FSideWaist, DartPoint, dpP1, SideTop)
	
		DartLength = LINELENGTH(DartPoint, SideTop)
		' SideBottom is SideTop swung about DartPoint by the half angle, opening the side dart by
		' that amount.
		LinePt(DartPoint, SideTop, DartLength, WaistDartAngle, SideBottom)
		LegLength = LINELENGTH(WaistLeftDart, DartPoint)
		' The left waist leg and the side waist are swung by the same angle so the waist side of
		' the pattern rotates as one piece.
		LinePt(DartPoint, WaistLeftDart, LegLength, WaistDartAngle, WaistLeftDart)
		LegLength = LINELENGTH(FSideWaist, DartPoint)
		LinePt(DartPoint, FSideWaist, LegLength, WaistDartAngle, FSideWaist)

        ' Bust cup adjustment lifts SideTop by twice BustAdj and lengthens both legs by half of
        ' it: BustAdj 0.5 lifts 1 and adds 0.25.
        SideTop.Y = SideTop.Y + BustAdj * 2
		Locate(DartPoint, SideTop, DartLength + (BustAdj / 2), SideTop)
		Locate(DartPoint, SideBottom, DartLength + (BustAdj / 2), SideBottom)

		Select Case udtStyle.FDarts
			Case 2
            ' They have princess and other darts...so in this case, find the
            ' side bottom at a point 2" down, not on the opposite waistdart end as in
            ' other patterns.
            GetFrontSideWaist((FChest), (FrontWaist), (FHip), FSideWaist)
			SideBottomLength = LINELENGTH(SideBottom, FSideWaist)
			If SideBottomLength < 2 Then
				' The offset is 2, or half the gap when the gap is under 2: a gap of 1.5 gives
				' 0.75.
				Distance = SideBottomLength / 2
			Else
				Distance = 2
			End If
			FrontBust = CalcAngle(DartPoint, SideTop, SideBottom)
			Locate(FSideWaist, SideBottom, Distance, SideBottom)
			LegLength = LINELENGTH(SideBottom, DartPoint)
			LinePt(DartPoint, SideBottom, LegLength, - FrontBust, SideTop)
		End Select

        ' Lowers SideBottom by FSideWaist.Y; after the FDarts 2 branch that Y is 0, otherwise it
        ' is the rotated side waist's height.
        SideBottom.Y = SideBottom.Y - FSideWaist.Y

        ' Determine side dart angle from back of chest dart.
        GetFrontSideWaist((FChest), (FrontWaist), (FHip), FSideWaist)
        dAngle = CalcAngle(DartPoint, SideTop, SideBottom)
        dpP0.X = FArmDepth.X
        dpP0.Y = FArmDepth.Y + BustAdj * 2
        LegLength = LINELENGTH(dpP0, DartPoint)
        LinePt(DartPoint, dpP0, LegLength, dAngle, P0)
        FindInt(DartPoint, SideBottom, P0, FSideWaist, SideBottom)

        If udtStyle.WaistFit = 2 Then
            ' For WaistFit 2 the side waist drops straight below SideBottom.
            FSideWaist.X = SideBottom.X
        End If

        If udtSetting.DartOverride <> 0 Then
            ' WaistStrap converts twice DartOverride into an angle about DartPoint toward BustPt;
            ' the same angle is applied to FArmDepth at the end so armhole and side top stay
            ' together.
            WaistStrap = INCHtoRAD(DartPoint, BustPt, udtSetting.DartOverride * 2)
            LegLength = LINELENGTH(DartPoint, SideTop)
            LinePt(DartPoint, SideTop, LegLength, - WaistStrap, SideTop)
        End If
        LegLength = LINELENGTH(DartPoint, SideBottom)
        ' SideTop is pulled or pushed along its leg to match the SideBottom leg length so the dart
        ' legs sew evenly.
        Locate(DartPoint, SideTop, LegLength, SideTop)

        ' Factor in case that side dart is so short on the back pattern
        ' that the side dart will be inside the front dart.
        SideBottomLength = LINELENGTH(SideBottom, FSideWaist)
        ' When SideBottom sits closer than 2.5 to the side waist, both legs turn by a quarter of
        ' the dart angle: 0.2 radians turns each by -0.05.
        If SideBottomLength < 2.5 Then
            FrontBust = CalcAngle(DartPoint, SideTop, SideBottom)
            LegLength = LINELENGTH(DartPoint, SideTop)
            LinePt(DartPoint, SideTop, LegLength, -(FrontBust / 4), SideTop)
            LegLength = LINELENGTH(DartPoint, SideBottom)
            LinePt(DartPoint, SideBottom, LegLength, -(FrontBust / 4), SideBottom)
        End If
        ' Truing: P4 reflects DartPoint across SideBottom's side-seam angle (π minus dAngle), and
        ' the dart centre is moved to where that line meets DartPoint's centre line; the dart end
        ' then lies UFDartLength from DartPoint toward it.
        LocateMid(SideTop, SideBottom, SideDartCenter)

        dAngle = CalcAngle(SideBottom, DartPoint, FSideWaist)
        LegLength = LINELENGTH(DartPoint, SideBottom)
        LinePt(SideBottom, DartPoint, LegLength, 3.14159265358979 - dAngle, P4)
        FindInt(DartPoint, SideDartCenter, SideBottom, P4, SideDartCenter)
        Locate(DartPoint, SideDartCenter, udtSetting.UFDartLength, SideDartPt)

        ' The arm depth point moves toward SideTop by Armdrop.
        Locate(FArmDepth, SideTop, udtSetting.Armdrop, FArmDepth)
        If udtSetting.DartOverride <> 0 Then
            LegLength = LINELENGTH(DartPoint, FArmDepth)
            LinePt(DartPoint, FArmDepth, LegLength, - WaistStrap, FArmDepth)
        End If

    End Sub
    ''' <summary>
    ''' Decides whether the back needs a shoulder dart from gdBShldDiff, the back shoulder length
    ''' less the front, then places the legs gdpLeftBackDt and gdpRightBackDt and the point
    ''' gdpBShoulderDtPt around MidShlth on the back shoulder. The dart geometry is built even when
    ''' the flag stays False.
    ''' </summary>
    Friend Sub CalcBackShoulderDarts()
        
        gbBackShoulderDart = False
        Select Case giGarmentType
            Case 4  'Dress.
                gdpBShldPt.Y = gdpBShldPt.Y + 0.25
                ' Dresses lift the back shoulder point 0.25 and set the shoulder to the front
                ' shoulder length plus 0.5.
                Locate(gdpBNeckPt, gdpBShldPt, gdFshLth + 0.5, gdpBShldPt)
            Case Else
                Select Case udtStyle.BDarts
                    Case 5, 8
                        If udtSetting.ShoulderLength <> 0 Then
                            gdpBShldPt.Y = gdpBShldPt.Y + 0.25
                            ' Back dart styles 5 and 8 with a shoulder length setting set the back
                            ' shoulder to the front length.
                            Locate(gdpBNeckPt, gdpBShldPt, gdFshLth, gdpBShldPt)
                        End If
                End Select
        End Select
        LegLength = LINELENGTH(gdpBNeckPt, gdpBShldPt)
        ' The dart sits at half the shoulder plus ShoulderDartPos from the neck: a 5.5 shoulder
        ' and 0.25 give 3.0.
        LegLength = (LegLength / 2) + udtSetting.ShoulderDartPos
        Locate(gdpBNeckPt, gdpBShldPt, LegLength, MidShlth)
        BShLth = LINELENGTH(gdpBNeckPt, gdpBShldPt)
        ' Example: back 5.5 and front 5.0 give 0.5 of excess for the dart to take up.
        gdBShldDiff = BShLth - gdFshLth
        
        Select Case giGarmentType
            Case 4  'Dress.
                Select Case udtStyle.BDarts
                    Case 5, 8
                        ' These styles drop the difference to 0, giving the legs below no spread.
                        gdBShldDiff = 0
                    Case Else
                        ' The flag needs more than 0.24 of excess; smaller differences still build
                        ' the geometry below but leave the flag False.
                        If gdBShldDiff > 0.24 Then
                            gbBackShoulderDart = True
                        End If
                End Select
            Case Else
                Select Case udtStyle.BDarts
                    Case 5, 8
                        If udtSetting.ShoulderLength <> 0 Then
                            gdBShldDiff = 0
                        Else
                            If gdBShldDiff > 0.24 Then
                                gbBackShoulderDart = True
                            End If
                        End If
                    Case Else
                        If gdBShldDiff > 0.24 Then
                            gbBackShoulderDart = True
                        End If
                End Select
        End Select
        
        dpP0.X = - gdBodyWidth
        dpP0.Y = 0
        ' Dart point lies BShoulderDartLength from MidShlth toward the centre-back waist at
        ' (-gdBodyWidth, 0).
        Locate(MidShlth, dpP0, udtSetting.BShoulderDartLength, gdpBShoulderDtPt)
        ' Each leg is half the difference out from MidShlth: 0.5 gives 0.25 toward the neck and
        ' 0.25 toward the shoulder tip.
        Locate(MidShlth, gdpBNeckPt, gdBShldDiff / 2, gdpLeftBackDt)
        LegLength = LINELENGTH(gdpLeftBackDt, gdpBShoulderDtPt)
        Locate(MidShlth, gdpBShldPt, gdBShldDiff / 2, gdpRightBackDt)
        ' The right leg is set to the left leg's length from the dart point so both legs match.
        Locate(gdpBShoulderDtPt, gdpRightBackDt, LegLength, gdpRightBackDt)
        dAngle = CalcAngle(gdpBShoulderDtPt, gdpRightBackDt, gdpLeftBackDt)
        LegLength = LINELENGTH(gdpBShoulderDtPt, gdpBShldPt)
        ' The shoulder tip swung by the dart angle gives NewBShldArm, the shoulder line as it lies
        ' with the dart closed; the left leg is then moved onto the neck-to-NewBShldArm line.
        LinePt(gdpBShoulderDtPt, gdpBShldPt, LegLength, dAngle, NewBShldArm)
        FindInt(gdpBNeckPt, NewBShldArm, gdpLeftBackDt, gdpBShoulderDtPt, gdpLeftBackDt)
        LegLength = LINELENGTH(gdpBShoulderDtPt, gdpLeftBackDt)
        ' Legs are matched again after the left leg moved.
        Locate(gdpBShoulderDtPt, gdpRightBackDt, LegLength, gdpRightBackDt)
    End Sub
    ''' <summary>
    ''' Builds the back shoulder dart and then moves its legs into the neckline. Cb is a copy
    ''' reduced by BNeckDepth. DartPoint is an input that sets the final dart direction, and
    ''' BShoulderNeck returns the neck point swung by the dart angle.
    ''' </summary>
    Friend Sub CalcBackNecklineDarts(ByRef DartPoint As modStructures.Point2d, ByVal Cb As Double, ByRef BShoulderNeck As modStructures.Point2d)
        
        Cb = Cb - udtSetting.BNeckDepth
        MidShlth = LocateMid1(gdpBNeckPt, gdpBShldPt)
        ' A shoulder length setting sets the difference to 0; the test below then raises anything
        ' up to 0.25 to 0.25 and sets the flag True on either path.
        If udtSetting.ShoulderLength <> 0 Then
            gdBShldDiff = 0
        Else
            BShLth = LINELENGTH(gdpBNeckPt, gdpBShldPt)
            gdBShldDiff = BShLth - gdFshLth
            
        End If
        
        If gdBShldDiff > 0.25 Then
            gbBackShoulderDart = True
        Else
            gdBShldDiff = 0.25
            gbBackShoulderDart = True
        End If
        
        If gbBackShoulderDart = False Then
            BShoulderNeck.X = gdpBNeckPt.X
            BShoulderNeck.Y = gdpBNeckPt.Y
        Else
            dpP0.X = - gdBodyWidth
            dpP0.Y = 0
            
            Locate(MidShlth, dpP0, udtSetting.BShoulderDartLength, gdpBShoulderDtPt)
            Locate(MidShlth, gdpBNeckPt, gdBShldDiff / 2, gdpLeftBackDt)
            LegLength = LINELENGTH(gdpLeftBackDt, gdpBShoulderDtPt)
            Locate(MidShlth, gdpBShldPt, gdBShldDiff / 2, gdpRightBackDt)
            Locate(gdpBShoulderDtPt, gdpRightBackDt, LegLength, gdpRightBackDt)
            dAngle = CalcAngle(gdpBShoulderDtPt, gdpRightBackDt, gdpLeftBackDt)
            
            ' The neck point swung by minus the dart angle becomes BShoulderNeck.
            LegLength = LINELENGTH(gdpBShoulderDtPt, gdpBNeckPt)
            LinePt(gdpBShoulderDtPt, gdpBNeckPt, LegLength, - dAngle, BShoulderNeck)
            ' Two neck guide points 0.5 and 0.75 in from centre back at the lowered neck height;
            ' LocateMidArc uses them with the neck point to put the new left leg on the neckline.
            dpP0.X = - (gdBodyWidth - 0.5) + udtSetting.BNeckWidth
            dpP0.Y = Cb + udtSetting.BNeckHeight
            dpP1.X = - (gdBodyWidth - 0.75) + udtSetting.BNeckWidth
            dpP1.Y = Cb + udtSetting.BNeckHeight
            LocateMidArc(dpP0, dpP1, gdpBNeckPt, gdpLeftBackDt)
            LegLength = LINELENGTH(gdpBShoulderDtPt, gdpLeftBackDt)
            ' The right leg is the left leg swung by minus the dart angle, and the dart point is
            ' then placed BShoulderDartLength from the midpoint of the legs toward DartPoint.
            LinePt(gdpBShoulderDtPt, gdpLeftBackDt, LegLength, - dAngle, gdpRightBackDt)
            P0 = LocateMid1(gdpLeftBackDt, gdpRightBackDt)
            Locate(P0, DartPoint, udtSetting.BShoulderDartLength, gdpBShoulderDtPt)
        End If
        
    End Sub
	''' <summary>
	''' Builds the back shoulder dart, closes it, and carries its intake to centre back: neck,
	''' centre-back neck and centre-back points are swung about the dart point, ending with the legs
	''' on the centre-back line. The dart point is fixed at 3 from MidShlth rather than
	''' BShoulderDartLength. Cb is a copy reduced by BNeckDepth, and the global gdpBNeckPt is
	''' overwritten.
	''' </summary>
	Friend Sub CalcBackCenterDarts(ByVal Cb As Double, ByRef BShoulderNeck As modStructures.Point2d)
		
		Cb = Cb - udtSetting.BNeckDepth
		MidShlth = LocateMid1(gdpBNeckPt, gdpBShldPt)
		BShLth = LINELENGTH(gdpBNeckPt, gdpBShldPt)
		gdBShldDiff = BShLth - gdFshLth
		' The difference is raised to at least 0.25 and the flag ends True on both paths.
		If gdBShldDiff >= 0.25 Then
			gbBackShoulderDart = True
		Else
			gdBShldDiff = 0.25
			gbBackShoulderDart = True
		End If
		
		If gbBackShoulderDart = False Then
			BShoulderNeck.X = gdpBNeckPt.X
			BShoulderNeck.Y = gdpBNeckPt.Y
		Else
			dpP0.X = - gdBodyWidth
			dpP0.Y = 0
			Locate(MidShlth, dpP0,3, gdpBShoulderDtPt)
			Locate(MidShlth, gdpBNeckPt, gdBShldDiff / 2, gdpLeftBackDt)
			LegLength = LINELENGTH(gdpLeftBackDt, gdpBShoulderDtPt)
			
			Locate(MidShlth, gdpBShldPt, gdBShldDiff / 2, gdpRightBackDt)
			Locate(gdpBShoulderDtPt, gdpRightBackDt, LegLength, gdpRightBackDt)
			dAngle = CalcAngle(gdpBShoulderDtPt, gdpRightBackDt, gdpLeftBackDt)
			LegLength = LINELENGTH(gdpBShoulderDtPt, gdpBShldPt)
			LinePt(gdpBShoulderDtPt, gdpBShldPt, LegLength, dAngle, NewBShldArm)
            FindInt(gdpBNeckPt, NewBShldArm, gdpLeftBackDt, gdpBShoulderDtPt, gdpLeftBackDt)
			
			LegLength = LINELENGTH(gdpBShoulderDtPt, gdpLeftBackDt)
			Locate(gdpBShoulderDtPt, gdpRightBackDt, LegLength, gdpRightBackDt)
			' The legs are passed in the opposite order from the earlier angle call, and the
			' rotations below use this result.
			dAngle = CalcAngle(gdpBShoulderDtPt, gdpLeftBackDt, gdpRightBackDt)
			LegLength = LINELENGTH(gdpBShoulderDtPt, gdpBNeckPt)
			' Rewrites the global back neck point, so later routines see the moved neck.
			LinePt(gdpBShoulderDtPt, gdpBNeckPt, LegLength, dAngle, gdpBNeckPt)

			dpP0.X = - gdBodyWidth
			dpP0.Y = Cb
			LegLength = LINELENGTH(gdpBShoulderDtPt, dpP0)
			' gdpCbNeck and gdpBDartMidNeck are the centre-back neck and a point 0.5 in from it,
			' both swung by the dart angle.
			LinePt(gdpBShoulderDtPt, dpP0, LegLength, dAngle, gdpCbNeck)
			dpP0.X = - (gdBodyWidth - 0.5)
			dpP0.Y = Cb
			LegLength = LINELENGTH(gdpBShoulderDtPt, dpP0)
			LinePt(gdpBShoulderDtPt, dpP0, LegLength, dAngle, gdpBDartMidNeck)
			dpP0.X = - gdBodyWidth
			dpP0.Y = gdpBShoulderDtPt.Y
			LegLength = LINELENGTH(gdpBShoulderDtPt, dpP0)
			' The right leg is a point on the centre-back line at the dart point's height swung by
			' the angle, and the left leg is that centre-back point itself.
			LinePt(gdpBShoulderDtPt, dpP0, LegLength, dAngle, gdpRightBackDt)
			gdpLeftBackDt.X = - gdBodyWidth
			gdpLeftBackDt.Y = gdpBShoulderDtPt.Y
		End If
		
	End Sub
	''' <summary>
	''' Builds and closes the back shoulder dart, then reopens it into the armhole: the shoulder tip
	''' is swung to close the dart, the left leg is found on the armhole, and the right leg is the
	''' left swung back. The dart point is finally set BShoulderDartLength from the legs' midpoint
	''' toward it.
	''' </summary>
	Friend Sub CalcBackArmscyeDarts()
		
		MidShlth = LocateMid1(gdpBNeckPt, gdpBShldPt)
		BShLth = LINELENGTH(gdpBNeckPt, gdpBShldPt)
		gdBShldDiff = BShLth - gdFshLth
		If gdBShldDiff >= 0.25 Then
			gbBackShoulderDart = True
		Else
			' The difference is raised to at least 0.25, so the flag is always True when the block
			' below is tested.
			gdBShldDiff = 0.25
			gbBackShoulderDart = True
		End If
		
		If gbBackShoulderDart = True Then
			dpP0.X = - gdBodyWidth
			dpP0.Y = 0
			Locate(MidShlth, dpP0,3, gdpBShoulderDtPt)
			Locate(MidShlth, gdpBNeckPt, gdBShldDiff / 2, gdpLeftBackDt)
			LegLength = LINELENGTH(gdpLeftBackDt, gdpBShoulderDtPt)
			Locate(MidShlth, gdpBShldPt, gdBShldDiff / 2, gdpRightBackDt)
			Locate(gdpBShoulderDtPt, gdpRightBackDt, LegLength, gdpRightBackDt)
			dAngle = CalcAngle(gdpBShoulderDtPt, gdpRightBackDt, gdpLeftBackDt)
			LegLength = LINELENGTH(gdpBShoulderDtPt, gdpBShldPt)
			LinePt(gdpBShoulderDtPt, gdpBShldPt, LegLength, dAngle, NewBShldArm)
            FindInt(gdpBNeckPt, NewBShldArm, gdpLeftBackDt, gdpBShoulderDtPt, gdpLeftBackDt)
			
			LegLength = LINELENGTH(gdpBShoulderDtPt, gdpLeftBackDt)
			Locate(gdpBShoulderDtPt, gdpRightBackDt, LegLength, gdpRightBackDt)
			LegLength = LINELENGTH(gdpBShoulderDtPt, gdpLeftBackDt)
			Locate(gdpBShoulderDtPt, gdpRightBackDt, LegLength, gdpRightBackDt)
			dAngle = CalcAngle(gdpBShoulderDtPt, gdpLeftBackDt, gdpRightBackDt)
			LegLength = LINELENGTH(gdpBShoulderDtPt, gdpBShldPt)
			' Swinging the shoulder tip by minus the angle closes the shoulder dart and rewrites
			' the global shoulder point.
			LinePt(gdpBShoulderDtPt, gdpBShldPt, LegLength, - dAngle, gdpBShldPt)
			' Two armhole guide points at the back chest width, 5 and 6.5 below the new shoulder,
			' adjusted by BChestLevel and Armdrop.
			dpP0.X = gdpBShldPt.X - 0.5 + udtSetting.BChestWidth
			dpP0.Y = gdpBShldPt.Y - 5 + udtSetting.BChestLevel - udtSetting.Armdrop
			dpP1.X = gdpBShldPt.X - 0.5 + udtSetting.BChestWidth
			dpP1.Y = gdpBShldPt.Y - 6.5 + udtSetting.BChestLevel - udtSetting.Armdrop
			P0.X = 0
			P0.Y = gdpBShoulderDtPt.Y
			' gdpLeftBackDt comes from FindArcInt given the dart point, a horizontal point at x =
			' 0, the shoulder and both guides; P0 is passed both as input and as output.
			FindArcInt(gdpBShoulderDtPt, P0, gdpBShldPt, dpP0, dpP1, gdpLeftBackDt, P0, lReturnVal)
			LegLength = LINELENGTH(gdpBShoulderDtPt, gdpLeftBackDt)
			LinePt(gdpBShoulderDtPt, gdpLeftBackDt, LegLength, - dAngle, gdpRightBackDt)
			Dim BShoulderNeck As modStructures.Point2d
			BShoulderNeck = LocateMid1(gdpLeftBackDt, gdpRightBackDt)
			' The dart point is re-placed BShoulderDartLength from the midpoint of the armhole
			' legs toward the old dart point.
			Locate(BShoulderNeck, gdpBShoulderDtPt, udtSetting.BShoulderDartLength, gdpBShoulderDtPt)
		End If
		
	End Sub
	''' <summary>
	''' Same as CalcBackArmscyeDarts up to closing the shoulder dart, but the intake goes to a
	''' princess seam: ArmscyeTop is swung by minus the dart angle about the dart point instead of
	''' new legs being built on the armhole.
	''' </summary>
	Friend Sub CalcBackArmscyePrincessDarts(ByRef ArmscyeTop As modStructures.Point2d)
		
		MidShlth = LocateMid1(gdpBNeckPt, gdpBShldPt)
		BShLth = LINELENGTH(gdpBNeckPt, gdpBShldPt)
		gdBShldDiff = BShLth - gdFshLth
		If gdBShldDiff >= 0.25 Then
			gbBackShoulderDart = True
		Else
			gdBShldDiff = 0.25
			gbBackShoulderDart = True
		End If
		
		If gbBackShoulderDart = True Then
			dpP0.X = - gdBodyWidth
			dpP0.Y = 0
			Locate(MidShlth, dpP0, 3, gdpBShoulderDtPt)
			Locate(MidShlth, gdpBNeckPt, gdBShldDiff / 2, gdpLeftBackDt)
			LegLength = LINELENGTH(gdpLeftBackDt, gdpBShoulderDtPt)
			Locate(MidShlth, gdpBShldPt, gdBShldDiff / 2, gdpRightBackDt)
			Locate(gdpBShoulderDtPt, gdpRightBackDt, LegLength, gdpRightBackDt)
			dAngle = CalcAngle(gdpBShoulderDtPt, gdpRightBackDt, gdpLeftBackDt)
			LegLength = LINELENGTH(gdpBShoulderDtPt, gdpBShldPt)
			LinePt(gdpBShoulderDtPt, gdpBShldPt, LegLength, dAngle, NewBShldArm)
            FindInt(gdpBNeckPt, NewBShldArm, gdpLeftBackDt, gdpBShoulderDtPt, gdpLeftBackDt)
            LegLength = LINELENGTH(gdpBShoulderDtPt, gdpLeftBackDt)
			Locate(gdpBShoulderDtPt, gdpRightBackDt, LegLength, gdpRightBackDt)
			LegLength = LINELENGTH(gdpBShoulderDtPt, gdpLeftBackDt)
			Locate(gdpBShoulderDtPt, gdpRightBackDt, LegLength, gdpRightBackDt)
			dAngle = CalcAngle(gdpBShoulderDtPt, gdpLeftBackDt, gdpRightBackDt)
			LegLength = LINELENGTH(gdpBShoulderDtPt, gdpBShldPt)
			LinePt(gdpBShoulderDtPt, gdpBShldPt, LegLength, - dAngle, gdpBShldPt)
			LegLength = LINELENGTH(gdpBShoulderDtPt, ArmscyeTop)
			LinePt(gdpBShoulderDtPt, ArmscyeTop, LegLength, - dAngle, ArmscyeTop)
		End If
		
	End Sub
	''' <summary>
	''' Chooses the front waist dart width from a table of waist bands, each upper bound inclusive;
	''' every band test is evaluated, so the last matching one sets the width. A waist of 28 falls
	''' in the band above 26.5 up to 28.5 and gives 2.625; anything above 58.5 gives 4.625.
	''' </summary>
	Friend Function CWDart(ByVal WaistCir As Double) As Double
		
		' Calculate the waist dart for the basic blazer.
		
		Dim DartWid As Double
		DartWid = 0
		If WaistCir = 0 Then
			DartWid = 0
		End If
		' A zero waist also passes this test, so it yields 1.625 before the cap below.
		If WaistCir <= 17.5 Then
			DartWid = 1.625
		End If
		If WaistCir > 17.5 And WaistCir <= 19 Then
			DartWid = 1.75
		End If
		If WaistCir > 19 And WaistCir <= 21.5 Then
			DartWid = 1.875
		End If
		If WaistCir > 21.5 And WaistCir <= 22.5 Then
			DartWid = 2
		End If
		If WaistCir > 22.5 And WaistCir <= 23.5 Then
			DartWid = 2.125
		End If
		If WaistCir > 23.5 And WaistCir <= 24.5 Then
			DartWid = 2.25
		End If
		If WaistCir > 24.5 And WaistCir <= 25.5 Then
			DartWid = 2.375
		End If
		
		If WaistCir > 25.5 And WaistCir <= 26.5 Then
			DartWid = 2.5
		End If
		
		If WaistCir > 26.5 And WaistCir <= 28.5 Then
			DartWid = 2.625
		End If
		
		If WaistCir > 28.5 And WaistCir <= 30.5 Then
			DartWid = 2.75
		End If
		
		If WaistCir > 30.5 And WaistCir <= 32.5 Then
			DartWid = 2.875
		End If
		If WaistCir > 32.5 And WaistCir <= 34.5 Then DartWid = 3
		If WaistCir > 34.5 And WaistCir <= 36.5 Then DartWid = 3.125
		If WaistCir > 36.5 And WaistCir <= 38.5 Then DartWid = 3.25
		If WaistCir > 38.5 And WaistCir <= 40.5 Then DartWid = 3.375
		If WaistCir > 40.5 And WaistCir <= 42.5 Then DartWid = 3.5
		If WaistCir > 42.5 And WaistCir <= 44.5 Then DartWid = 3.625
		If WaistCir > 44.5 And WaistCir <= 46.5 Then DartWid = 3.75
		If WaistCir > 46.5 And WaistCir <= 48.5 Then DartWid = 3.875
		If WaistCir > 48.5 And WaistCir <= 50.5 Then DartWid = 4
		If WaistCir > 50.5 And WaistCir <= 52.5 Then DartWid = 4.125
		If WaistCir > 52.5 And WaistCir <= 54.5 Then DartWid = 4.25
		If WaistCir > 54.5 And WaistCir <= 56.5 Then DartWid = 4.375
		If WaistCir > 56.5 And WaistCir <= 58.5 Then DartWid = 4.5
		If WaistCir > 58.5 Then DartWid = 4.625

        ' Keeps the dart 0.125 inside the dart point's horizontal offset: DartPtHorz 2.5 turns
        ' 2.625 into 2.375.
        If DartWid >= udtSetting.DartPtHorz Then
            DartWid = udtSetting.DartPtHorz - 0.125
        End If

        CWDart = DartWid
		
	End Function
	''' <summary>
	''' Computes front and back chest and hip quarters and publishes them to gdFrontChest,
	''' gdBackChest, gdFrontHip and gdBackHip. Only the chest values are ByRef parameters; FHip and
	''' BHip here are the module fields.
	''' </summary>
	Friend Sub GetChest(ByRef FChest As Double, ByRef BChest As Double)
		
		' A zero StretchReduction is replaced by 1 in the shared settings record, so the change
		' stays for later calls.
		If udtSetting.StretchReduction = 0 Then udtSetting.StretchReduction = 1
		' Eased quarter scaled by StretchReduction: chest 36, ease 2 and factor 1 give 9.5.
		FChest = ((udtMeas.ChestCir + udtSetting.ChestEase) / 4) * udtSetting.StretchReduction
		BChest = ((udtMeas.ChestCir + udtSetting.ChestEase) / 4) * udtSetting.StretchReduction
		FHip = ((udtMeas.HipCir + udtSetting.HipEase) / 4) * udtSetting.StretchReduction
		BHip = ((udtMeas.HipCir + udtSetting.HipEase) / 4) * udtSetting.StretchReduction
		' For WaistFit 2 the chest and hip take the larger of the two front values so the side
		' seam runs straight.
		If udtStyle.WaistFit = 2 Then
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
		Else
			' Otherwise the back chest comes from the underbust plus 4 and is not scaled, and the
			' front gains the excess: underbust 30 and ease 2 give BChest 9; 9.5 - 9 = 0.5 raises
			' FChest to 10.
			BChest = ((udtMeas.UnderBust + 4) + udtSetting.ChestEase) / 4
			Dim Diff As Double
			Diff = ((udtMeas.ChestCir + udtSetting.ChestEase) / 4) - BChest
			If Diff < 0 Then Diff = 0
			FChest = FChest + Diff
		End If
		
		' Add dexterity to the chest and hip girths.
		If udtSetting.SideArmPoint > 0 Then
			FChest = FChest + udtSetting.SideArmPoint
			BChest = BChest - udtSetting.SideArmPoint
		ElseIf udtSetting.SideArmPoint < 0 Then
			FChest = FChest + udtSetting.SideArmPoint
			BChest = BChest + Math.Abs(udtSetting.SideArmPoint)
		End If
		
		' SideHipPoint shifts the hip the same way as SideArmPoint shifts the chest.
		If udtSetting.SideHipPoint > 0 Then
			FHip = FHip + udtSetting.SideHipPoint
			BHip = BHip - udtSetting.SideHipPoint
		ElseIf udtSetting.SideHipPoint < 0 Then
			FHip = FHip + udtSetting.SideHipPoint
			BHip = BHip + Math.Abs(udtSetting.SideHipPoint)
		End If
		
		gdFrontChest = FChest
		gdBackChest = BChest
		gdFrontHip = FHip
		gdBackHip = BHip
		
	End Sub
	''' <summary>
	''' Eased, scaled waist quarters with half of SideWaistPoint moved between front and back: waist
	''' 28, ease 1 and point 0.5 give 7.25 each, then front 7.5 and back 7.0.
	''' </summary>
	Friend Sub GetWaist(ByRef FWaist As Double, ByRef BWaist As Double)

		If udtSetting.StretchReduction = 0 Then udtSetting.StretchReduction = 1
        FWaist = ((udtMeas.WaistCir + udtSetting.WaistEase) / 4) * udtSetting.StretchReduction
        BWaist = ((udtMeas.WaistCir + udtSetting.WaistEase) / 4) * udtSetting.StretchReduction
		
		If udtSetting.SideWaistPoint > 0 Then
			FWaist = FWaist + udtSetting.SideWaistPoint / 2
			BWaist = BWaist - udtSetting.SideWaistPoint / 2
		ElseIf udtSetting.SideWaistPoint < 0 Then
			FWaist = FWaist + udtSetting.SideWaistPoint / 2
			BWaist = BWaist + Math.Abs(udtSetting.SideWaistPoint / 2)
		End If
		
	End Sub
	''' <summary>
	''' Same calculation as GetChest but with the hip values as parameters; the chest results go to
	''' the module FChest and BChest, so calling it after GetChest replaces that routine's chest
	''' values with the same formulas.
	''' </summary>
	Friend Sub GetHip(ByRef FHip As Double, ByRef BHip As Double)
		
		' Get the hip girth from the measurement database
		
		If udtSetting.StretchReduction = 0 Then udtSetting.StretchReduction = 1
		FChest = ((udtMeas.ChestCir + udtSetting.ChestEase) / 4) * udtSetting.StretchReduction
		BChest = ((udtMeas.ChestCir + udtSetting.ChestEase) / 4) * udtSetting.StretchReduction
        FHip = ((udtMeas.HipCir + udtSetting.HipEase) / 4) * udtSetting.StretchReduction
        BHip = ((udtMeas.HipCir + udtSetting.HipEase) / 4) * udtSetting.StretchReduction

        If udtStyle.WaistFit = 2 Then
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
        Else
            BChest = ((udtMeas.UnderBust + 4) + udtSetting.ChestEase) / 4
            Dim Diff As Double
            Diff = ((udtMeas.ChestCir + udtSetting.ChestEase) / 4) - BChest
            If Diff < 0 Then Diff = 0
            FChest = FChest + Diff
        End If

        ' Add dexterity to the chest and hip girths.
        If udtSetting.SideArmPoint > 0 Then
            FChest = FChest + udtSetting.SideArmPoint
            BChest = BChest - udtSetting.SideArmPoint
        ElseIf udtSetting.SideArmPoint < 0 Then
            FChest = FChest + udtSetting.SideArmPoint
            BChest = BChest + Math.Abs(udtSetting.SideArmPoint)
        End If

        If udtSetting.SideHipPoint > 0 Then
            FHip = FHip + udtSetting.SideHipPoint
            BHip = BHip - udtSetting.SideHipPoint
        ElseIf udtSetting.SideHipPoint < 0 Then
            FHip = FHip + udtSetting.SideHipPoint
            BHip = BHip + Math.Abs(udtSetting.SideHipPoint)
        End If

        gdFrontChest = FChest
        gdBackChest = BChest
        gdFrontHip = FHip
        gdBackHip = BHip

    End Sub
    ''' <summary>
    ''' Plain scaled quarters with no underbust split. Unlike GetChest, the side point shifts come
    ''' before the WaistFit 2 balancing, so the larger of the shifted chest and hip is copied over
    ''' both: front chest 9.5 and hip 10.25 become 10.25 each.
    ''' </summary>
    Friend Sub GetTShirtChest(ByRef FChest As Double, ByRef BChest As Double, ByRef FHip As Double, ByRef BHip As Double)

		' Get T-shirt chest girths...may coincide with hip girths.
		If udtSetting.StretchReduction = 0 Then udtSetting.StretchReduction = 1
		FChest = ((udtMeas.ChestCir + udtSetting.ChestEase) / 4) * udtSetting.StretchReduction
		BChest = ((udtMeas.ChestCir + udtSetting.ChestEase) / 4) * udtSetting.StretchReduction
        FHip = ((udtMeas.HipCir + udtSetting.HipEase) / 4) * udtSetting.StretchReduction
		BHip = ((udtMeas.HipCir + udtSetting.HipEase) / 4) * udtSetting.StretchReduction
		If udtSetting.SideArmPoint = 0 Then
		ElseIf udtSetting.SideArmPoint > 0 Then
			FChest = FChest + udtSetting.SideArmPoint
			BChest = BChest - udtSetting.SideArmPoint
		ElseIf udtSetting.SideArmPoint < 0 Then
			FChest = FChest + udtSetting.SideArmPoint
			BChest = BChest + Math.Abs(udtSetting.SideArmPoint)
		End If
		
		If udtSetting.SideHipPoint = 0 Then
		ElseIf udtSetting.SideHipPoint > 0 Then
			FHip = FHip + udtSetting.SideHipPoint
			BHip = BHip - udtSetting.SideHipPoint
		ElseIf udtSetting.SideHipPoint < 0 Then
			FHip = FHip + udtSetting.SideHipPoint
			BHip = BHip + Math.Abs(udtSetting.SideHipPoint)
		End If
		
		If udtStyle.WaistFit = 2 Then
			If FChest > FHip Then
				FHip = FChest
				BHip = BChest
			ElseIf FHip > FChest Then 
				FChest = FHip
				BChest = BHip
			Else
				FHip = FChest
				BHip = BChest
			End If

        End If
		
		gdFrontChest = FChest
		gdBackChest = BChest
		gdFrontHip = FHip
        gdBackHip = BHip

    End Sub
	''' <summary>
	''' Returns the back sideseam length from the adjusted arm depth to the back hip side at Y = 0.
	''' It first calls CalcNeckline and CalcNeckShoulderPoints, then reads the module FArmDepth and
	''' BWaistDart, so those must hold the front arm depth and the last CalcWaistDartAngle result.
	''' </summary>
	Friend Function CalcSheathBackSideseam() As Double
		
		Dim CClA, Diff As Double
		Dim ChestEase, WaistEase, HipEase As Double
		
		CalcNeckline()
		CalcNeckShoulderPoints(BustAdj)
		
		Depth = udtMeas.Cf / 3 * 2

        BChest = ((udtMeas.UnderBust + 4) + ChestEase) / 4
        Diff = ((udtMeas.ChestCir + ChestEase) / 4) - BChest
        If Diff < 0 Then Diff = 0
        FChest = ((udtMeas.ChestCir + ChestEase) / 4) + Diff
        FWaist = ((udtMeas.WaistCir + WaistEase) / 4) + 0.375
        BWaist = ((udtMeas.WaistCir + WaistEase) / 4) - 0.375
        FHip = ((udtMeas.HipCir + HipEase) / 4) + 0.5
        BHip = ((udtMeas.HipCir + HipEase) / 4) - 0.5
		CClA = (udtMeas.ChestCir + ChestEase) / 2
		
		FSideWaist.X = - (CClA - BWaistDart - BWaist)
        ' Side waist height is Depth + 1 - Cb / 2, the same side depth CalcWaistDartAngle uses
        ' without its 0.375 drop.
        FSideWaist.Y = Depth + 1 - (udtMeas.Cb / 2)

        LegLength = LINELENGTH(FArmDepth, FSideWaist)
		' P1 is FArmDepth swung about the side waist by gdRAngle, and P0 is where the
		' P1–side-waist line meets the hip line at Y = 0.
		LinePt(FSideWaist, FArmDepth, LegLength, gdRAngle, P1)
		dpP0.X = - (CClA - (BHip - 0.75))
		dpP0.Y = 0
		dpP1.X = - CClA
		dpP1.Y = 0
		FindInt(dpP0, dpP1, P1, FSideWaist, P0)
		
		' If that hip point lands left of centre back (-CClA), P1 is nudged up 0.1 and the
		' intersection is taken once more.
		If P0.X < dpP1.X Then
			P1.Y = P1.Y + 0.1
			FindInt(dpP0, dpP1, P1, FSideWaist, P0)
		End If
		
		'Adjust pattern for back sloper.
		dpP0.X = - (CClA - (udtMeas.BWidth / 2 - 0.5))
		' Back guide point is 70% of the way down from the back shoulder to Depth, less Armdrop,
		' at half the back width minus 0.5 from centre back.
		dpP0.Y = gdpBShldPt.Y - (gdpBShldPt.Y - Depth) * 0.7 - udtSetting.Armdrop
		dAngle = CalcAngle(dpP0, FSideWaist, P0)
		dAngle = dAngle / 2
		dpP0.X = - (CClA - (udtMeas.BWidth / 2 - 0.5))
		dpP0.Y = gdpBShldPt.Y - (gdpBShldPt.Y - Depth) * 0.7 - udtSetting.Armdrop
		LegLength = LINELENGTH(dpP0, FArmDepth)
		' FArmDepth is swung by half the angle only when the hip side point lies left of it;
		' otherwise it is kept.
		If - (CClA - (BHip - 0.75)) >= FArmDepth.X Then
		Else
			LinePt(dpP0, FArmDepth, LegLength, - dAngle, FArmDepth)
		End If
		
		' Locate back hip point and find sideseam length.
		dpP0.X = - (CClA - (BHip - 0.75))
		dpP0.Y = 0
		CalcSheathBackSideseam = LINELENGTH(FArmDepth, dpP0)
		
	End Function
	''' <summary>
	''' Builds the bodice front side bust dart and also trues the waist dart. It follows
	''' CalcSheathSideBustDartKnits but uses a local dart point pt1, an underbust-based Depth, a
	''' waist-fit-dependent angle and extra steps that keep SideTop above SideBottom and true the
	''' waist dart centre into WaistDartCenter and WaistDartPt.
	''' </summary>
	Public Sub CalcBodiceSideBustDart(ByRef WaistLeftDart As modStructures.Point2d, ByRef WaistRightDart As modStructures.Point2d, ByRef SideTop As modStructures.Point2d, ByRef SideBottom As modStructures.Point2d, ByRef FSideWaist As modStructures.Point2d, ByRef FArmDepth As modStructures.Point2d, ByRef SideDartCenter As modStructures.Point2d, ByRef SideDartPt As modStructures.Point2d, ByRef WaistDartCenter As modStructures.Point2d, ByRef WaistDartPt As modStructures.Point2d)
		
		Dim WaistDartAngle, FrontWaist, FrontBust, WaistStrap As Double

        BustCupAdjustment(BustAdj)
		GetChest(FChest, BChest)
		GetWaist(FrontWaist, BWaist)
		Depth = udtMeas.Cf / 3 * 2
		
		Dim pt1 As New modStructures.Point2d
		pt1.X = - udtSetting.DartPtHorz
        pt1.Y = udtMeas.Cf + 2.75 - udtSetting.DartPtVert + BustAdj
		
		' FHip here is the module field last set by GetChest; the sign is flipped below.
		FSideWaist.X = FHip - 0.75
        FSideWaist.Y = Depth + 1 - (udtMeas.Cb / 2)
		
		Dim BustPt As New modStructures.Point2d
		BustPt.X = - (udtMeas.FWidth / 2 - 0.25) + udtSetting.FChestWidth
		' Bust point Y sits halfway between Depth and Cf, shifted by FChestLevel, Armdrop and
		' twice BustAdj; only DartOverride reads it.
		BustPt.Y = (udtMeas.Cf - Depth) / 2 + Depth + udtSetting.FChestLevel - udtSetting.Armdrop + BustAdj * 2
		FArmDepth.X = - FChest
		FArmDepth.Y = Depth
		FSideWaist.X = - (FSideWaist.X)
		FSideWaist.Y = FSideWaist.Y

        CalcWaistDartAngle(WaistLeftDart, WaistRightDart, WaistDartAngle)

        ' Dart styles 8, 9 and 12, and any style whose WaistFit is neither 1 nor 3, use half the
        ' waist dart angle; WaistFit 1 or 3 with other styles keep the full angle.
        Select Case udtStyle.FDarts
            Case 8, 9, 12
                WaistDartAngle = WaistDartAngle / 2
            Case Else
                If udtStyle.WaistFit = 1 Or udtStyle.WaistFit = 3 Then
                Else
                    WaistDartAngle = WaistDartAngle / 2
                End If
        End Select

        ' Keeps the left leg at least 0.125 left of the right leg so the dart cannot cross itself.
        If WaistLeftDart.X > WaistRightDart.X Then WaistLeftDart.X = WaistRightDart.X - 0.125

		dpP1.X = FSideWaist.X + 0.25
		dpP1.Y = FSideWaist.Y
		If udtStyleText.UStyle <> "Victorian" Then
			' Except for the Victorian style, the side waist is re-placed from the left leg with
			' FrontWaist - 3, using a point 0.25 to its right as a guide.
			LocatePtArc(WaistLeftDart, dpP1, FSideWaist, FrontWaist - 3, FSideWaist)
		End If
		
		dpP1.X = pt1.X - 1
		dpP1.Y = pt1.Y
		FindInt(FArmDepth, FSideWaist, pt1, dpP1, SideTop)
		
		DartLength = LINELENGTH(pt1, SideTop)
		LinePt(pt1, SideTop, DartLength, WaistDartAngle, SideBottom)
		LegLength = LINELENGTH(WaistLeftDart, pt1)
		LinePt(pt1, WaistLeftDart, LegLength, WaistDartAngle, WaistLeftDart)
		LegLength = LINELENGTH(FSideWaist, pt1)
		LinePt(pt1, FSideWaist, LegLength, WaistDartAngle, FSideWaist)
		
		SideTop.Y = SideTop.Y + BustAdj * 2
		Locate(pt1, SideTop, DartLength + (BustAdj / 2), SideTop)
		Locate(pt1, SideBottom, DartLength + (BustAdj / 2), SideBottom)

        ' As in the knit version, the raised arm depth point is swung by the side dart angle into
        ' P0 and SideBottom is moved onto the line from P0 to the side waist.
        dAngle = CalcAngle(pt1, SideTop, SideBottom)
        dpP0.X = FArmDepth.X
        dpP0.Y = FArmDepth.Y + BustAdj * 2
        LegLength = LINELENGTH(dpP0, pt1)
        LinePt(pt1, dpP0, LegLength, dAngle, P0)
        FindInt(pt1, SideBottom, P0, FSideWaist, SideBottom)


        If udtSetting.DartOverride <> 0 Then
            WaistStrap = INCHtoRAD(pt1, BustPt, udtSetting.DartOverride * 2)
            LegLength = LINELENGTH(pt1, SideTop)
            LinePt(pt1, SideTop, LegLength, - WaistStrap, SideTop)
        End If
        LegLength = LINELENGTH(pt1, SideBottom)
        Locate(pt1, SideTop, LegLength, SideTop)

        Select Case udtStyle.FDarts
            Case 2
                ' They have princess and other darts...so in this case, find the
                ' side bottom at a point 2" down, not on the opposite waistdart end as in
                ' other patterns.
                SideBottomLength = LINELENGTH(SideBottom, FSideWaist)
                If SideBottomLength < 2 Then
                    Distance = SideBottomLength / 2
                Else
                    Distance = 2
                End If
                FrontBust = CalcAngle(pt1, SideTop, SideBottom)
                ' SideBottom moves Distance from the side waist, and SideTop is then set by
                ' swinging it back by the dart angle.
                Locate(FSideWaist, SideBottom, Distance, SideBottom)
                LegLength = LINELENGTH(SideBottom, pt1)
                LinePt(pt1, SideBottom, LegLength, - FrontBust, SideTop)
        End Select

        ' Factor in the lower side dart end point from the front waistline.
        If SideTop.Y < SideBottom.Y Then
            SideTop.Y = SideBottom.Y + 0.125
        End If

        If udtStyle.WaistFit = 2 Then
            FSideWaist.X = SideBottom.X
        End If

        ' Take care of the case where the side dart end is shorter than the front dart
        SideBottomLength = LINELENGTH(SideBottom, FSideWaist)
        Select Case udtStyle.FDarts
            ' Only dart style 1 narrows a short side dart, turning both legs by half the dart
            ' angle, where the sheath versions use a quarter.
            Case 1
                If SideBottomLength < 2.5 Then
                    FrontBust = CalcAngle(pt1, SideTop, SideBottom)
                    LegLength = LINELENGTH(pt1, SideTop)
                    LinePt(pt1, SideTop, LegLength, -(FrontBust / 2), SideTop)
                    LegLength = LINELENGTH(pt1, SideBottom)
                    LinePt(pt1, SideBottom, LegLength, -(FrontBust / 2), SideBottom)
                End If
        End Select
        SideDartCenter = LocateMid1(SideTop, SideBottom)
        dAngle = CalcAngle(SideBottom, pt1, FSideWaist)

        LegLength = LINELENGTH(pt1, SideBottom)
        LinePt(SideBottom, pt1, LegLength, 3.14159265358979 - dAngle, P4)
        FindInt(pt1, SideDartCenter, SideBottom, P4, SideDartCenter)

        Locate(pt1, SideDartCenter, udtSetting.UFDartLength, SideDartPt)

        ' The waist dart is trued like the side dart, with centre front at the origin taking the
        ' side seam's role.
        WaistDartCenter = LocateMid1(WaistRightDart, WaistLeftDart)
        dpP0.X = 0
        dpP0.Y = 0
        dAngle = CalcAngle(WaistRightDart, pt1, dpP0)
        LegLength = LINELENGTH(pt1, WaistRightDart)
        LinePt(WaistRightDart, pt1, LegLength, 3.14159265358979 - dAngle, P1)
        FindInt(pt1, WaistDartCenter, WaistRightDart, P1, WaistDartCenter)

        Locate(pt1, WaistDartCenter, udtSetting.UFDartLength, WaistDartPt)

        ' The arm depth is raised by twice BustAdj before moving Armdrop toward SideTop.
        dpP0.X = FArmDepth.X
        dpP0.Y = FArmDepth.Y + BustAdj * 2
        Locate(dpP0, SideTop, udtSetting.Armdrop, FArmDepth)

        If udtSetting.DartOverride <> 0 Then
            LegLength = LINELENGTH(pt1, FArmDepth)
            LinePt(pt1, FArmDepth, LegLength, - WaistStrap, FArmDepth)
        End If

    End Sub
    ''' <summary>
    ''' Sheath front side bust dart. The dart point pt2 comes from GetFrontDartPoint, so its X sign
    ''' follows giFBodySide, and dpP1 only receives the lower dart point before being reused. Raglan
    ''' styles switch to the T-shirt girths. After the dart is built the side waist is reset to the
    ''' hip side at Y = 0, and the final SideBottom is published to gdpSideBottom.
    ''' </summary>
    Friend Sub CalcSheathSideBustDart(ByRef SideTop As modStructures.Point2d, ByRef SideBottom As modStructures.Point2d, ByRef FSideWaist As modStructures.Point2d, ByRef FArmDepth As modStructures.Point2d, ByRef SideDartCenter As modStructures.Point2d, ByRef SideDartPt As modStructures.Point2d)

        Dim WaistDartAngle, FrontWaist, FrontBust, WaistStrap As Double
        Dim SideDepth As Double
        Dim pt2 As modStructures.Point2d
        BustCupAdjustment(BustAdj)
        GetFrontDartPoint(pt2, dpP1)
        GetChest(FChest, BChest)
        GetWaist(FrontWaist, BWaist)
        GetHip(FHip, BHip)
        If udtStyleText.UStyle = "Raglan" Then GetTShirtChest(FChest, BChest, FHip, BHip)
        Depth = udtMeas.Cf / 3 * 2
        SideDepth = Depth + 1 - (udtMeas.Cb / 2)
        Cwd = CWDart((udtMeas.WaistCir + udtSetting.WaistEase))
        BWDart = GetSheathBackDartWidth()
        ' gdBodyWidth - BWaist - BWDart gives the positive distance, and the sign is flipped a few
        ' lines down.
        FSideWaist.X = gdBodyWidth - BWaist - BWDart
        FSideWaist.Y = SideDepth - 0.375

        Dim BustPt As New modStructures.Point2d
        BustPt.X = - (udtMeas.FWidth / 2 - 0.25) + udtSetting.FChestWidth
        BustPt.Y = (udtMeas.Cf - Depth) / 2 + Depth + udtSetting.FChestLevel + BustAdj * 2

        FArmDepth.X = - FChest
        FArmDepth.Y = Depth
		FSideWaist.X = - (FSideWaist.X)
		FSideWaist.Y = FSideWaist.Y

        CalcWaistDartAngle(WaistLeftDart, WaistRightDart, WaistDartAngle)

        WaistDartAngle = WaistDartAngle / 2
		dpP1.X = FSideWaist.X + 0.25
		dpP1.Y = FSideWaist.Y
		' The side waist is re-placed from the left leg with FrontWaist less the front dart width
		' Cwd.
		LocatePtArc(WaistLeftDart, dpP1, FSideWaist, FrontWaist - Cwd, FSideWaist)
		dpP1.X = pt2.X - 1
		dpP1.Y = pt2.Y
		FindInt(FArmDepth, FSideWaist, pt2, dpP1, SideTop)
		
		DartLength = LINELENGTH(pt2, SideTop)
		LinePt(pt2, SideTop, DartLength, WaistDartAngle, SideBottom)
		LegLength = LINELENGTH(WaistLeftDart, pt2)
		LinePt(pt2, WaistLeftDart, LegLength, WaistDartAngle, WaistLeftDart)
		LegLength = LINELENGTH(FSideWaist, pt2)
		LinePt(pt2, FSideWaist, LegLength, WaistDartAngle, FSideWaist)
		
		SideTop.Y = SideTop.Y + BustAdj * 2
		Locate(pt2, SideTop, DartLength + (BustAdj / 2), SideTop)
        Locate(pt2, SideBottom, DartLength + (BustAdj / 2), SideBottom)
        SideBottom.Y = SideBottom.Y - FSideWaist.Y
        ' After lowering SideBottom, the side waist is moved to the hip side at Y = 0 as the
        ' target for the final SideBottom intersection.
        FSideWaist.X = - (FHip - 0.75)
        FSideWaist.Y = 0
        dAngle = CalcAngle(pt2, SideTop, SideBottom)
        dpP0.X = FArmDepth.X
        dpP0.Y = FArmDepth.Y + BustAdj * 2
        LegLength = LINELENGTH(dpP0, pt2)
        LinePt(pt2, dpP0, LegLength, dAngle, P0)
        FindInt(pt2, SideBottom, P0, FSideWaist, SideBottom)

        If udtStyle.WaistFit = 2 Then FSideWaist.X = SideBottom.X

        ' Take care of earlier problem with dolman sleeves and WO
        If udtStyle.FDarts = 16 Then
            dAngle = WaistDartAngle / 2
            LegLength = LINELENGTH(pt2, SideTop)
            LinePt(pt2, SideTop, LegLength, dAngle, SideTop)
        End If
        Select Case udtStyle.FDarts
            Case 2
                FrontBust = CalcAngle(pt2, SideTop, SideBottom)
                ' Dart style 2 moves SideBottom to the midpoint between it and the side waist,
                ' then sets SideTop by swinging it back by the dart angle.
                LocateMid(FSideWaist, SideBottom, SideBottom)
                LegLength = LINELENGTH(SideBottom, pt2)
                LinePt(pt2, SideBottom, LegLength, - FrontBust, SideTop)
        End Select

        If udtSetting.DartOverride <> 0 Then
            WaistStrap = INCHtoRAD(pt2, BustPt, udtSetting.DartOverride * 2)
            LegLength = LINELENGTH(pt2, SideTop)
            LinePt(pt2, SideTop, LegLength, - WaistStrap, SideTop)
        End If
        LegLength = LINELENGTH(pt2, SideBottom)
        Locate(pt2, SideTop, LegLength, SideTop)

        ' Factor in case that side dart is so short on the back pattern
        ' that the side dart will be inside the front dart.
        SideBottomLength = LINELENGTH(SideBottom, FSideWaist)
        If SideBottomLength < 2.5 Then
            FrontBust = CalcAngle(pt2, SideTop, SideBottom)
            LegLength = LINELENGTH(pt2, SideTop)
            LinePt(pt2, SideTop, LegLength, -(FrontBust / 4), SideTop)
            LegLength = LINELENGTH(pt2, SideBottom)
            LinePt(pt2, SideBottom, LegLength, -(FrontBust / 4), SideBottom)
        End If

        SideDartCenter = LocateMid1(SideTop, SideBottom)

        dAngle = CalcAngle(SideBottom, pt2, FSideWaist)
        LegLength = LINELENGTH(pt2, SideBottom)
        LinePt(SideBottom, pt2, LegLength, 3.14159265358979 - dAngle, P4)
        FindInt(pt2, SideDartCenter, SideBottom, P4, SideDartCenter)
        Locate(pt2, SideDartCenter, udtSetting.UFDartLength, SideDartPt)

        ' Armdrop moves the arm depth only when it is nonzero.
        If udtSetting.Armdrop <> 0 Then
            Locate(FArmDepth, SideTop, udtSetting.Armdrop, FArmDepth)
        End If

        If udtSetting.DartOverride <> 0 Then
            LegLength = LINELENGTH(pt2, FArmDepth)
            LinePt(pt2, FArmDepth, LegLength, - WaistStrap, FArmDepth)

        End If
        gdpSideBottom.X = SideBottom.X
        gdpSideBottom.Y = SideBottom.Y

    End Sub
	''' <summary>
	''' Builds the opposite half of an asymmetric sheath by mirroring points across x = 0, swinging
	''' them about FUDartPoint by minus SideDartAngle, and opening a French dart from the mirrored
	''' dart point: FrenchTop is SideTop swung by plus the angle, and FrenchBottom is FrenchTop
	''' swung again.
	''' </summary>
	Friend Sub CalcSheathAsymmetricDarts(ByVal SideTop As modStructures.Point2d, ByVal SideBottom As modStructures.Point2d, ByVal FUDartPoint As modStructures.Point2d, ByVal SideDartAngle As Double, ByVal FArmDepth As modStructures.Point2d, ByVal FSideWaist As modStructures.Point2d, ByVal ArmscyeBottom As modStructures.Point2d, ByVal LArmMid As modStructures.Point2d, ByRef FrenchTop As modStructures.Point2d, ByRef FrenchBottom As modStructures.Point2d, ByRef RArmscyeBottom As modStructures.Point2d, ByRef RLArmMid As modStructures.Point2d, ByRef RFArmDepth As modStructures.Point2d, ByRef RFSideWaist As modStructures.Point2d, ByRef RFUDartpoint As modStructures.Point2d)
		
		Dim RFSideTop, RFSideBottom As modStructures.Point2d

        RFUDartpoint.X = - FUDartPoint.X
        RFUDartpoint.Y = FUDartPoint.Y
        RFSideTop.X = - SideTop.X
        RFSideTop.Y = SideTop.Y
        RFSideBottom.X = - SideBottom.X
        RFSideBottom.Y = SideBottom.Y
        RArmscyeBottom.X = - ArmscyeBottom.X
        RArmscyeBottom.Y = ArmscyeBottom.Y
        RLArmMid.X = - LArmMid.X
        RLArmMid.Y = LArmMid.Y
		RFArmDepth.X = - FArmDepth.X
		RFArmDepth.Y = FArmDepth.Y
        RFSideWaist.X = - FSideWaist.X
        RFSideWaist.Y = FSideWaist.Y

        ' Each leg length is measured from the mirrored point to FUDartPoint before that point is
        ' swung, so the swing keeps its distance from FUDartPoint.
        LegLength = LINELENGTH(RArmscyeBottom, FUDartPoint)
        LinePt(FUDartPoint, RArmscyeBottom, LegLength, - SideDartAngle, RArmscyeBottom)
        LegLength = LINELENGTH(RLArmMid, FUDartPoint)
        LinePt(FUDartPoint, RLArmMid, LegLength, - SideDartAngle, RLArmMid)
		LegLength = LINELENGTH(RFArmDepth, FUDartPoint)
		LinePt(FUDartPoint, RFArmDepth, LegLength, - SideDartAngle, RFArmDepth)
        LegLength = LINELENGTH(RFSideWaist, FUDartPoint)
		LinePt(FUDartPoint, RFSideWaist, LegLength, - SideDartAngle, RFSideWaist)
        LegLength = LINELENGTH(RFUDartpoint, FUDartPoint)
        LinePt(FUDartPoint, RFUDartpoint, LegLength, - SideDartAngle, RFUDartpoint)

        ' Both French legs use the swung mirrored dart point, so they depend on the rotations
        ' above running first.
        LegLength = LINELENGTH(SideTop, RFUDartpoint)
        LinePt(RFUDartpoint, SideTop, LegLength, SideDartAngle, FrenchTop)
        LegLength = LINELENGTH(FrenchTop, RFUDartpoint)
        LinePt(RFUDartpoint, FrenchTop, LegLength, SideDartAngle, FrenchBottom)

    End Sub
    ''' <summary>
    ''' Front darts that meet at centre front. CfInt is where the centre-front line x = 0 (Cf down
    ''' to 0) crosses the line from the mirrored dart point to the side waist. The left leg and
    ''' FrenchTop swing about FUDartPoint by minus SideDartAngle, while RFSideWaist, RightDartLeg
    ''' and FrenchBottom swing about the mirrored dart point by plus the angle.
    ''' </summary>
    Friend Sub CalcIntersectingFrontDarts(ByVal SideTop As modStructures.Point2d, ByVal SideBottom As modStructures.Point2d, ByVal FUDartPoint As modStructures.Point2d, ByVal SideDartAngle As Double, ByVal FSideWaist As modStructures.Point2d, ByRef FrenchTop As modStructures.Point2d, ByRef FrenchBottom As modStructures.Point2d, ByRef RFSideWaist As modStructures.Point2d, ByRef LeftDartLeg As modStructures.Point2d, ByRef RightDartLeg As modStructures.Point2d, ByRef CfInt As modStructures.Point2d)

        Dim RFUDartPoint, RFSideTop, RFSideBottom, p3, p4 As New modStructures.Point2d

        p3.X = 0
        p3.Y = udtMeas.Cf
        p4.X = 0
        p4.Y = 0

        RFUDartPoint.X = - FUDartPoint.X
        RFUDartPoint.Y = FUDartPoint.Y
        RFSideTop.X = - SideTop.X
        RFSideTop.Y = SideTop.Y
        RFSideBottom.X = - SideBottom.X
        RFSideBottom.Y = SideBottom.Y

        RFSideWaist.X = - FSideWaist.X
        RFSideWaist.Y = FSideWaist.Y
        FindInt(p3, p4, RFUDartPoint, FSideWaist, CfInt)
        LegLength = LINELENGTH(CfInt, FUDartPoint)
        LinePt(FUDartPoint, CfInt, LegLength, - SideDartAngle, LeftDartLeg)
        LegLength = LINELENGTH(FSideWaist, FUDartPoint)
        ' FrenchTop is the side waist swung about the dart point, not a point on the side seam
        ' above it.
        LinePt(FUDartPoint, FSideWaist, LegLength, - SideDartAngle, FrenchTop)

        LegLength = LINELENGTH(RFSideWaist, RFUDartPoint)
        LinePt(RFUDartPoint, RFSideWaist, LegLength, SideDartAngle, RFSideWaist)
        LegLength = LINELENGTH(CfInt, RFUDartPoint)
        LinePt(RFUDartPoint, CfInt, LegLength, SideDartAngle, RightDartLeg)
        LegLength = LINELENGTH(FSideWaist, RFUDartPoint)
        LinePt(RFUDartPoint, FSideWaist, LegLength, SideDartAngle, FrenchBottom)

    End Sub

    ''' <summary>
    ''' Lining version of the sheath side bust dart. DartPoint is built directly with a negative X
    ''' from DartPtHorz rather than from GetFrontDartPoint, BustPt subtracts Armdrop, and the dart
    ''' style 2 and 16 branches are not applied.
    ''' </summary>
    Friend Sub CalcLiningSheathSideBustDart(ByRef DartPoint As modStructures.Point2d, ByRef SideTop As modStructures.Point2d, ByRef SideBottom As modStructures.Point2d, ByRef FSideWaist As modStructures.Point2d, ByRef FArmDepth As modStructures.Point2d, ByRef SideDartCenter As modStructures.Point2d, ByRef SideDartPt As modStructures.Point2d)
		
		Dim WaistDartAngle, FrontBust, FrontWaist As Double
		Dim WaistStrap As Double
		
		BustCupAdjustment(BustAdj)
		GetChest(FChest, BChest)
		GetWaist(FrontWaist, BWaist)
		GetHip(FHip, BHip)
		If udtStyleText.UStyle = "Raglan" Then GetTShirtChest(FChest, BChest, FHip, BHip)
        Depth = udtMeas.Cf / 3 * 2

        DartPoint.X = - udtSetting.DartPtHorz
        DartPoint.Y = udtMeas.Cf + 2.75 - udtSetting.DartPtVert + BustAdj
        Cwd = CWDart((udtMeas.WaistCir + udtSetting.WaistEase))
        ' Keeps the front dart 0.125 narrower than the dart point's distance from centre front.
        If Cwd >= - DartPoint.X Then
            Cwd = - DartPoint.X - 0.125
        End If
        BWDart = GetSheathBackDartWidth()
        FSideWaist.X = gdBodyWidth - BWaist - BWDart
        FSideWaist.Y = Depth + 1 - (udtMeas.Cb / 2)
        Dim BustPt As New modStructures.Point2d
        BustPt.X = - (udtMeas.FWidth / 2 - 0.25) + udtSetting.FChestWidth
        BustPt.Y = (udtMeas.Cf - Depth) / 2 + Depth + udtSetting.FChestLevel - udtSetting.Armdrop + BustAdj * 2

        FArmDepth.X = - FChest
		FArmDepth.Y = Depth
		FSideWaist.X = - (FSideWaist.X)
		FSideWaist.Y = FSideWaist.Y

        CalcWaistDartAngle(WaistLeftDart, WaistRightDart, WaistDartAngle)
        WaistDartAngle = WaistDartAngle / 2

        dpP1.X = FSideWaist.X + 0.25
		dpP1.Y = FSideWaist.Y
		LocatePtArc(WaistLeftDart, dpP1, FSideWaist, FrontWaist - Cwd, FSideWaist)
		dpP1.X = DartPoint.X - 1
		dpP1.Y = DartPoint.Y
		FindInt(FArmDepth, FSideWaist, DartPoint, dpP1, SideTop)
		
		DartLength = LINELENGTH(DartPoint, SideTop)
		LinePt(DartPoint, SideTop, DartLength, WaistDartAngle, SideBottom)
		LegLength = LINELENGTH(WaistLeftDart, DartPoint)
		LinePt(DartPoint, WaistLeftDart, LegLength, WaistDartAngle, WaistLeftDart)
		LegLength = LINELENGTH(FSideWaist, DartPoint)
		LinePt(DartPoint, FSideWaist, LegLength, WaistDartAngle, FSideWaist)
		
		SideTop.Y = SideTop.Y + BustAdj * 2
		Locate(DartPoint, SideTop, DartLength + (BustAdj / 2), SideTop)
		Locate(DartPoint, SideBottom, DartLength + (BustAdj / 2), SideBottom)

		SideBottom.Y = SideBottom.Y - FSideWaist.Y
		FSideWaist.X = - (FHip - 0.75)
		FSideWaist.Y = 0
		dAngle = CalcAngle(DartPoint, SideTop, SideBottom)
		dpP0.X = FArmDepth.X
		dpP0.Y = FArmDepth.Y + BustAdj * 2
		LegLength = LINELENGTH(dpP0, DartPoint)
		LinePt(DartPoint, dpP0, LegLength, dAngle, P0)
		' SideBottom ends on the line from the swung arm depth point P0 to the hip side at Y = 0.
		FindInt(DartPoint, SideBottom, P0, FSideWaist, SideBottom)

		If udtStyle.WaistFit = 2 Then FSideWaist.X = SideBottom.X

		If udtSetting.DartOverride <> 0 Then
			WaistStrap = INCHtoRAD(DartPoint, BustPt, udtSetting.DartOverride * 2)
			LegLength = LINELENGTH(DartPoint, SideTop)
			LinePt(DartPoint, SideTop, LegLength, - WaistStrap, SideTop)
		End If
		LegLength = LINELENGTH(DartPoint, SideBottom)
		Locate(DartPoint, SideTop, LegLength, SideTop)

        ' Factor in case that side dart is so short on the back pattern
        ' that the side dart will be inside the front dart.
        SideBottomLength = LINELENGTH(SideBottom, FSideWaist)
        If SideBottomLength < 2.5 Then
            FrontBust = CalcAngle(DartPoint, SideTop, SideBottom)
            LegLength = LINELENGTH(DartPoint, SideTop)
            LinePt(DartPoint, SideTop, LegLength, -(FrontBust / 4), SideTop)
            LegLength = LINELENGTH(DartPoint, SideBottom)
            LinePt(DartPoint, SideBottom, LegLength, -(FrontBust / 4), SideBottom)
        End If

        SideDartCenter = LocateMid1(SideTop, SideBottom)

        dAngle = CalcAngle(SideBottom, DartPoint, FSideWaist)
        LegLength = LINELENGTH(DartPoint, SideBottom)
        LinePt(SideBottom, DartPoint, LegLength, 3.14159265358979 - dAngle, P4)
        FindInt(DartPoint, SideDartCenter, SideBottom, P4, SideDartCenter)
        Locate(DartPoint, SideDartCenter, udtSetting.UFDartLength, SideDartPt)

        If udtSetting.Armdrop <> 0 Then
			Locate(FArmDepth, SideTop, udtSetting.Armdrop, FArmDepth)
		End If
		
		If udtSetting.DartOverride <> 0 Then
			LegLength = LINELENGTH(DartPoint, FArmDepth)
			LinePt(DartPoint, FArmDepth, LegLength, - WaistStrap, FArmDepth)
        End If

    End Sub
    ''' <summary>
    ''' Draws the side dart centre and both legs to SideDartCenter; the points must already be trued
    ''' by a Calc* routine.
    ''' </summary>
    Friend Sub TrueSideDartEnd(ByRef SideDartCenter As modStructures.Point2d, ByRef SideDartPt As modStructures.Point2d, ByRef SideTop As modStructures.Point2d, ByRef SideBottom As modStructures.Point2d)
		
		DrawDartCenter(SideDartCenter, SideDartPt)
		AddLineBP(SideTop, SideDartCenter)
		AddLineBP(SideBottom, SideDartCenter)
		
	End Sub
	''' <summary>
	''' Trues a general dart: the centre is moved to where DartPoint's centre line meets the
	''' reflection through DartBottom, DartPt is set UFDartLength from DartPoint toward it, and the
	''' centre and legs are drawn. Dart style 7 uses the fixed angle gdRAngle instead of measuring
	''' the angle at DartBottom.
	''' </summary>
	Friend Sub TrueDartEnd(ByRef DartTop As modStructures.Point2d, ByRef DartBottom As modStructures.Point2d, ByRef IntPt As modStructures.Point2d, ByRef DartPoint As modStructures.Point2d, ByRef DartPt As modStructures.Point2d)
		
		Dim Center As modStructures.Point2d
		Center = LocateMid1(DartTop, DartBottom)
        If udtStyle.FDarts = 7 Then
            dAngle = gdRAngle
        Else
            dAngle = CalcAngle(DartBottom, DartPoint, IntPt)
        End If
        LegLength = LINELENGTH(DartPoint, DartBottom)
		LinePt(DartBottom, DartPoint, LegLength, 3.14159265358979 - dAngle, P4)
		FindInt(DartPoint, Center, DartBottom, P4, Center)
		Locate(DartPoint, Center, udtSetting.UFDartLength, DartPt)
		
		DrawDartCenter(Center, DartPt)
		AddLineBP(DartTop, Center)
		AddLineBP(DartBottom, Center)
		
	End Sub
	''' <summary>
	''' Draws the waist dart centre and both legs to WaistDartCenter without moving any point.
	''' </summary>
	Friend Sub TrueWaistDartEnd(ByRef WaistDartPt As modStructures.Point2d, ByRef WaistDartCenter As modStructures.Point2d, ByRef WaistRightDart As modStructures.Point2d, ByRef WaistLeftDart As modStructures.Point2d)
		
		DrawDartCenter(WaistDartPt, WaistDartCenter)
		AddLineBP(WaistRightDart, WaistDartCenter)
		AddLineBP(WaistLeftDart, WaistDartCenter)
		
	End Sub
	
	''' <summary>
	''' Sets the back shoulder dart length (BShoulderDartLength for component 1, FacingWidth
	''' otherwise), trues the dart at the shoulder line and draws it. Int1, the trued centre, is
	''' where the dart centre line meets the line from the left leg to the dart point reflected
	''' across the neck side.
	''' </summary>
	Friend Sub TrueBackShoulderDart()
		
		Dim MidDart As modStructures.Point2d

		MidDart = LocateMid1(gdpRightBackDt, gdpLeftBackDt)
		Select Case giComponentFlag
			Case 1
				Locate(MidDart, gdpBShoulderDtPt, udtSetting.BShoulderDartLength, gdpBShoulderDtPt)
			Case Else
				Locate(MidDart, gdpBShoulderDtPt, udtSetting.FacingWidth, gdpBShoulderDtPt)
		End Select
		
		P0 = LocateMid1(gdpLeftBackDt, gdpRightBackDt)
		dAngle = CalcAngle(gdpLeftBackDt, gdpBNeckPt, gdpBShoulderDtPt)
		LegLength = LINELENGTH(gdpLeftBackDt, gdpBShoulderDtPt)
		' P1 is the dart point swung about the left leg by π plus the neck angle.
		LinePt(gdpLeftBackDt, gdpBShoulderDtPt, LegLength, 3.14159265358979 + dAngle, P1)
        FindInt(gdpBShoulderDtPt, P0, gdpLeftBackDt, P1, Int1)
		DrawDartCenter(gdpBShoulderDtPt, Int1)
        If giGarmentType = 1 Then   'Overblouse.
            ' Overblouse back dart style 2 matches the leg lengths and draws legs with
            ' DrawDartLeg; every other case draws plain lines to Int1.
            If udtStyle.BDarts = 2 Then
                LegLength = LINELENGTH(gdpLeftBackDt, gdpBShoulderDtPt)
                Locate(gdpBShoulderDtPt, gdpRightBackDt, LegLength, gdpRightBackDt)
                DrawDartLeg(gdpLeftBackDt, Int1)
                DrawDartLeg(gdpRightBackDt, Int1)
            Else
                AddLineBP(gdpLeftBackDt, Int1)
                AddLineBP(gdpRightBackDt, Int1)
            End If
        Else
            AddLineBP(gdpLeftBackDt, Int1)
            AddLineBP(gdpRightBackDt, Int1)
        End If

    End Sub
    ''' <summary>
    ''' Same truing as TrueBackShoulderDart, but the returned dart end BShldDartPt lies FacingWidth
    ''' from Int1 toward the dart point, and gdpBShoulderDtPt is not moved.
    ''' </summary>
    Friend Sub TrueFacingBackShoulderDart(ByRef BShldDartPt As modStructures.Point2d)

        P0 = LocateMid1(gdpLeftBackDt, gdpRightBackDt)
        dAngle = CalcAngle(gdpLeftBackDt, gdpBNeckPt, gdpBShoulderDtPt)
        LegLength = LINELENGTH(gdpLeftBackDt, gdpBShoulderDtPt)
        LinePt(gdpLeftBackDt, gdpBShoulderDtPt, LegLength, 3.14159265358979 + dAngle, P1)
        FindInt(gdpBShoulderDtPt, P0, gdpLeftBackDt, P1, Int1)
        Locate(Int1, gdpBShoulderDtPt, udtSetting.FacingWidth, BShldDartPt)
        DrawDartCenter(BShldDartPt, Int1)

        AddLineBP(gdpLeftBackDt, Int1)
        AddLineBP(gdpRightBackDt, Int1)

    End Sub
    ''' <summary>
    ''' Draws both waist dart legs to a point 0.125 below their midpoint, and the dart centre line
    ''' from BWaistDartPt to that point.
    ''' </summary>
    Friend Sub TrueBackWaistDart(ByRef WaistLeftDart As modStructures.Point2d, ByRef WaistRightDart As modStructures.Point2d, ByRef BWaistDartPt As modStructures.Point2d)
        
        Dim WaistDartCenter As modStructures.Point2d

        WaistDartCenter = LocateMid1(WaistLeftDart, WaistRightDart)
        dpP1.X = WaistDartCenter.X
        dpP1.Y = WaistDartCenter.Y - 0.125
        AddLineBP(WaistLeftDart, dpP1)

        dpP1.X = WaistDartCenter.X
        dpP1.Y = WaistDartCenter.Y - 0.125
        AddLineBP(WaistRightDart, dpP1)

        dpP1.X = WaistDartCenter.X
        dpP1.Y = WaistDartCenter.Y - 0.125
        DrawDartCenter(BWaistDartPt, dpP1)

    End Sub
    ''' <summary>
    ''' Sets the back arm depth at the front sideseam length from the back side waist, then fixes
    ''' its X at the back chest quarter from centre back using the module BChest, and publishes it
    ''' to gdpBArmDepth.
    ''' </summary>
    Friend Sub CalcBackArmDepth(ByVal gdFSideseamLength As Double, ByVal BSideWaist As modStructures.Point2d, ByRef BArmDepth As modStructures.Point2d)

        Locate(BSideWaist, BArmDepth, gdFSideseamLength, BArmDepth)
        BArmDepth.X = - (gdBodyWidth - BChest)
        gdpBArmDepth.X = BArmDepth.X
        gdpBArmDepth.Y = BArmDepth.Y
    End Sub
    ''' <summary>
    ''' Measures the front waistline into gdFWaistLength: P0 lies CfNeck.Y along the centre front
    ''' from the neck, and a horizontal line from P0 toward the side (x decreasing) is cut by the
    ''' side seam FArmDepth–SideHem.
    ''' </summary>
    Friend Sub MeasureFrontWaistline(ByRef CfNeck As modStructures.Point2d, ByRef CfHem As modStructures.Point2d, ByRef FArmDepth As modStructures.Point2d, ByRef SideHem As modStructures.Point2d)
		
		Locate(CfNeck, CfHem, CfNeck.Y, P0)
		dpP0.X = P0.X - 1
		dpP0.Y = P0.Y
        FindInt(dpP0, P0, FArmDepth, SideHem, Int1)
        gdFWaistLength = LINELENGTH(P0, Int1)
		
	End Sub
	''' <summary>
	''' Back counterpart: the horizontal guide runs toward +x because the back is drafted from
	''' centre back at -gdBodyWidth. The parameter named gdpBArmDepth is the caller's argument and
	''' hides any global of that name here.
	''' </summary>
	Friend Sub MeasureBackWaistline(ByRef CbNeck As modStructures.Point2d, ByRef CbHem As modStructures.Point2d, ByRef gdpBArmDepth As modStructures.Point2d, ByRef BSideHem As modStructures.Point2d)
		
		Locate(CbNeck, CbHem, CbNeck.Y, P0)
		dpP0.X = P0.X + 1
		dpP0.Y = P0.Y
        FindInt(dpP0, P0, gdpBArmDepth, BSideHem, Int1)
        gdBWaistLength = LINELENGTH(P0, Int1)
		
	End Sub
	''' <summary>
	''' Maternity quarters with fixed front/back splits of 0.375 at the waist and 0.5 at the hip, no
	''' StretchReduction, no side point shifts and no globals written.
	''' </summary>
	Friend Sub GetMaternityChestWaistHip(ByRef FChest As Double, ByRef BChest As Double, ByRef FWaist As Double, ByRef BWaist As Double, ByRef FHip As Double, ByRef BHip As Double)
		
        BChest = ((udtMeas.UnderBust + 4) + udtSetting.ChestEase) / 4
		Dim Diff As Double
        Diff = ((udtMeas.ChestCir + udtSetting.ChestEase) / 4) - BChest
		' A negative excess is clamped to 0 so the front chest never drops below the eased
		' quarter.
		If Diff < 0 Then Diff = 0
        FChest = ((udtMeas.ChestCir + udtSetting.ChestEase) / 4) + Diff
        FWaist = ((udtMeas.WaistCir + udtSetting.WaistEase) / 4) + 0.375
		BWaist = ((udtMeas.WaistCir + udtSetting.WaistEase) / 4) - 0.375
        FHip = ((udtMeas.HipCir + udtSetting.HipEase) / 4) + 0.5
        BHip = ((udtMeas.HipCir + udtSetting.HipEase) / 4) - 0.5

        If udtStyle.HemlineSweep = 1 Then
            ' With HemlineSweep 1 the widest front value wins: waist quarter 10.375 above chest 10
            ' and hip 10.25 sets chest and hip to the waist values; when chest and hip tie and the
            ' waist is not widest, nothing changes.
            If FWaist > FChest And FWaist > FHip Then
                FChest = FWaist
                BChest = BWaist
                FHip = FWaist
                BHip = BWaist
            ElseIf FChest > FHip Then
                FHip = FChest
                BHip = BChest
            ElseIf FHip > FChest Then 
                FChest = FHip
                BChest = BHip
            End If
		End If
		
	End Sub
	''' <summary>
	''' Returns the upper and lower front dart points for the current front side: X is -DartPtHorz
	''' for side 0 and +DartPtHorz for side 1, and any other side value leaves both outputs as
	''' passed in.
	''' </summary>
	Friend Sub GetFrontDartPoint(ByRef FUDartPoint As modStructures.Point2d, ByRef FLDartPoint As modStructures.Point2d)
		
		' Assign locations side to side
		Dim CntrFront As Double
		' CntrFront receives the bust cup adjustment, raising the upper point: Cf 15, DartPtVert 1
		' and adjustment 0.25 give Y 17.
		BustCupAdjustment(CntrFront)
		Select Case giFBodySide
			Case 0
				FUDartPoint.X = - udtSetting.DartPtHorz
				FUDartPoint.Y = udtMeas.Cf + 2.75 - udtSetting.DartPtVert + CntrFront
				FLDartPoint.X = FUDartPoint.X
				' The lower dart point sits straight below the upper one at -LFDartLength.
				FLDartPoint.Y = - udtSetting.LFDartLength
			Case 1
				FUDartPoint.X = udtSetting.DartPtHorz
				FUDartPoint.Y = udtMeas.Cf + 2.75 - udtSetting.DartPtVert + CntrFront
				FLDartPoint.X = FUDartPoint.X
				FLDartPoint.Y = - udtSetting.LFDartLength
		End Select
		
	End Sub
    ''' <summary>
    ''' Places the upper and lower back dart points. GetWaist and GetHip also rewrite the module
    ''' FWaist, FHip, FChest and BChest. The upper point's Y works out to Cb / 2 - 1 - UBDartLength,
    ''' since BodyDepth cancels: Cb 16 and UBDartLength 3 give 4.
    ''' </summary>
    Friend Sub GetBackDartPoint(ByRef BUDartPoint As modStructures.Point2d, ByRef BLDartPoint As modStructures.Point2d)
        
        Dim BackWaist, BackHip As Double
        Dim FullWaistDart As Double

        GetWaist(FWaist, BackWaist)
        GetHip(FHip, BackHip)
        Dim BodyDepth As Double = udtMeas.Cf / 3 * 2
        Dim DartEndLine As Double
        DartEndLine = BodyDepth + 1 - (udtMeas.Cb / 2)

        Select Case giGarmentType
                Case 3      'Bodice.
                    ' A bodice with ULength 2 or 3 halves the hip-to-waist excess when it has back
                    ' darts, whatever their count; other bodice lengths divide by the dart count.
                    If udtStyle.ULength = 3 Or udtStyle.ULength = 2 Then
                        If udtStyle.NumBTorsoDarts > 0 Then
                            FullWaistDart = (BackHip - 0.75 - BackWaist) / 2
                        Else
                            FullWaistDart = 0
                        End If
                    Else
                        FullWaistDart = (BackHip - 0.75 - BackWaist) / udtStyle.NumBTorsoDarts
                    End If
                Case Else
                    If udtStyle.NumBTorsoDarts > 0 Then
                        FullWaistDart = (BackHip - 0.75 - BackWaist) / udtStyle.NumBTorsoDarts
                    Else
                        FullWaistDart = 0
                    End If
            End Select
            If udtStyle.NumBTorsoDarts > 0 Then
                Select Case giBBodySide
                    Case 0
                        ' Side 0 puts the dart centre BTorsoDartPosition plus half the dart in
                        ' from centre back: gdBodyWidth 20, position 3, BackHip 10, BackWaist 7
                        ' and 2 darts give (10 - 0.75 - 7) / 2 = 1.125 and X = -(20 - 3 - 0.5625)
                        ' = -16.4375.
                        BUDartPoint.X = - (gdBodyWidth - udtSetting.BTorsoDartPosition - FullWaistDart / 2)
                        BUDartPoint.Y = BodyDepth - DartEndLine - udtSetting.UBDartLength
                        BLDartPoint.X = BUDartPoint.X
                        BLDartPoint.Y = - udtSetting.LBDartLength
                    Case 1
                        ' Side 1 adds the position and half dart past -gdBodyWidth, placing the
                        ' dart on the other side of centre back.
                        BUDartPoint.X = - (gdBodyWidth + udtSetting.BTorsoDartPosition + FullWaistDart / 2)
                        BUDartPoint.Y = BodyDepth - DartEndLine - udtSetting.UBDartLength
                        BLDartPoint.X = BUDartPoint.X
                        BLDartPoint.Y = - udtSetting.LBDartLength
                End Select
        Else
            ' With no back torso darts the dart centre sits at BTorsoDartPosition alone.
            Select Case giBBodySide
                Case 0
                    BUDartPoint.X = - (gdBodyWidth - udtSetting.BTorsoDartPosition)
                    BUDartPoint.Y = BodyDepth - DartEndLine - udtSetting.UBDartLength
                    BLDartPoint.X = BUDartPoint.X
                    BLDartPoint.Y = - udtSetting.LBDartLength
                Case 1
                    BUDartPoint.X = - (gdBodyWidth + udtSetting.BTorsoDartPosition)
                    BUDartPoint.Y = BodyDepth - DartEndLine - udtSetting.UBDartLength
                    BLDartPoint.X = BUDartPoint.X
                    BLDartPoint.Y = - udtSetting.LBDartLength
            End Select
        End If

    End Sub
	''' <summary>
	''' Sets the front side waist X by waist fit and garment type, stores the matching front waist
	''' width in gdFrontWaist, and always leaves Y at 0. The dart width is subtracted only when
	''' front torso darts exist; otherwise it stays 0.
	''' </summary>
	Friend Sub GetFrontSideWaist(ByVal FChest As Double, ByVal FWaist As Double, ByVal FHip As Double, ByRef FSideWaist As modStructures.Point2d)
		
		Dim FWaistDart As Double
		
		If udtStyle.NumFTorsoDarts > 0 Then FWaistDart = GetFrontDartWidth((FWaist), (FHip))
		
		' A WaistFit other than 1, 2 or 3 leaves the incoming X and gdFrontWaist untouched unless
		' a garment override below applies.
		Select Case udtStyle.WaistFit
			Case 1
				Select Case giGarmentType
					Case 2, 7
						FSideWaist.X = - (FHip - 0.75)
						
					Case Else
						If udtStyle.NumFTorsoDarts > 0 Then
							FSideWaist.X = - (FHip - 0.75)
						Else
							FSideWaist.X = - FWaist
						End If
				End Select
				gdFrontWaist = FWaist
				
			Case 3
				FSideWaist.X = - (FHip - 0.5)
				' Example: FHip 10 and dart 1.5 give a side at -9.5 and a waist of 8.
				gdFrontWaist = FHip - 0.5 - FWaistDart
				
			Case 2
				Select Case giGarmentType
					Case 6, 8
						FSideWaist.X = - FHip
						gdFrontWaist = FHip
						
					Case Else
						FSideWaist.X = - FChest
						gdFrontWaist = FChest - FWaistDart
						
				End Select
				
		End Select
		
		' Set waist sideseam to the seam side.
		Select Case giGarmentType
			Case 5
				If udtStyle.WaistFit = 2 Then
					' Garment type 5 with WaistFit 2 takes the module FArmDepth.X, so the arm
					' depth must be set before this call; types 5, 16 and 19 otherwise use the hip
					' less 0.75.
					FSideWaist.X = FArmDepth.X
				Else
					FSideWaist.X = - (FHip - 0.75)
				End If
			Case 16, 19
				FSideWaist.X = - (FHip - 0.75)
		End Select
		
		FSideWaist.Y = 0
		
	End Sub
	''' <summary>
	''' Back counterpart of GetFrontSideWaist: X values are measured from centre back at
	''' -gdBodyWidth, the width goes to gdBackWaist, and Y is left at 0.
	''' </summary>
	Friend Sub GetBackSideWaist(ByVal BChest As Double, ByVal BWaist As Double, ByVal BHip As Double, ByRef BSideWaist As modStructures.Point2d)
		
		Dim BWaistDart As Double
		
		If udtStyle.NumBTorsoDarts > 0 Then BWaistDart = GetBackDartWidth((BWaist), (BHip))
		
		Select Case udtStyle.WaistFit
			Case 1
                Select Case giGarmentType
                    Case 2, 7
                        BSideWaist.X = - (gdBodyWidth - (BHip - 0.75))
                    Case Else
                        If udtStyle.NumBTorsoDarts > 0 Then
                            BSideWaist.X = - (gdBodyWidth - (BHip - 0.75))
                        Else
                            BSideWaist.X = - (gdBodyWidth - BWaist)
                        End If
                End Select
                gdBackWaist = BWaist

            Case 3
                BSideWaist.X = - (gdBodyWidth - (BHip - 0.5))
                gdBackWaist = BHip - 0.5 - BWaistDart

            Case 2
                Select Case giGarmentType
                    Case 6, 8
                        BSideWaist.X = - (gdBodyWidth - BHip)
                        gdBackWaist = BHip
                    Case Else
                        BSideWaist.X = - (gdBodyWidth - BChest)
                        gdBackWaist = BChest - BWaistDart
                End Select

        End Select
        ' Set waist sideseam to the seam side.
        Select Case giGarmentType
            Case 5
                ' Garment type 5 with WaistFit 2 keeps the X chosen above.
                If udtStyle.WaistFit = 2 Then
                Else
                    BSideWaist.X = - (gdBodyWidth - (BHip - 0.75))
                End If
            Case 16, 19
                BSideWaist.X = - (gdBodyWidth - (BHip - 0.75))
        End Select
        BSideWaist.Y = 0

    End Sub
    ''' <summary>
    ''' Straight front for unfitted styles: chest and hip become the larger quarter plus a quarter
    ''' of the chest ease. Chest 36, hip 40, no side point and ease 2 give 9 and 10, so both become
    ''' 10.5. SideArmPoint shifts both chest and hip.
    ''' </summary>
    Friend Sub GetFrontChestHipStraight(ByRef Chest As Double, ByRef Hip As Double)

        ' Add dexterity to the chest and hip girths.
        If udtSetting.SideArmPoint = 0 Then
            Chest = udtMeas.ChestCir / 4
            Hip = udtMeas.HipCir / 4
        ElseIf udtSetting.SideArmPoint > 0 Then
            Chest = (udtMeas.ChestCir / 4) + udtSetting.SideArmPoint
            Hip = (udtMeas.HipCir / 4) + udtSetting.SideArmPoint
        ElseIf udtSetting.SideArmPoint < 0 Then
            Chest = (udtMeas.ChestCir / 4) + udtSetting.SideArmPoint
            Hip = (udtMeas.HipCir / 4) + udtSetting.SideArmPoint
        End If

        If Hip > Chest Then
            Hip = Hip + (udtSetting.ChestEase / 4)
            Chest = Hip
        ElseIf Chest > Hip Then
            Chest = Chest + (udtSetting.ChestEase / 4)
            Hip = Chest
        Else
            Chest = Chest + (udtSetting.ChestEase / 4)
            Hip = Chest
        End If

        gdFrontChest = Chest
        gdFrontHip = Hip

    End Sub
    ''' <summary>
    ''' Straight back: same as the front but SideArmPoint is subtracted, so a positive 0.25 takes
    ''' 0.25 off both back quarters.
    ''' </summary>
    Friend Sub GetBackChestHipStraight(ByRef Chest As Double, ByRef Hip As Double)
        
        ' Add dexterity to the chest and hip girths.
        If udtSetting.SideArmPoint = 0 Then
            Chest = udtMeas.ChestCir / 4
            Hip = udtMeas.HipCir / 4
        ElseIf udtSetting.SideArmPoint > 0 Then
            Chest = (udtMeas.ChestCir / 4) - udtSetting.SideArmPoint
            Hip = (udtMeas.HipCir / 4) - udtSetting.SideArmPoint
        ElseIf udtSetting.SideArmPoint < 0 Then
            Chest = (udtMeas.ChestCir / 4) + Math.Abs(udtSetting.SideArmPoint)
            Hip = (udtMeas.HipCir / 4) + Math.Abs(udtSetting.SideArmPoint)
        End If
        If Hip > Chest Then
            Hip = Hip + (udtSetting.ChestEase / 4)
            Chest = Hip
        ElseIf Chest > Hip Then
            Chest = Chest + (udtSetting.ChestEase / 4)
            Hip = Chest
        Else
            Chest = Chest + (udtSetting.ChestEase / 4)
            Hip = Chest
        End If

        gdBackChest = Chest
        gdBackHip = Hip

    End Sub
    ''' <summary>
    ''' Chooses the back dart width from the chest-minus-waist difference in bands one unit wide,
    ''' adding 0.0625 per band: a difference of 8 falls in the band above 7 up to 8 and gives
    ''' 0.6875. Zero gives 0.125, anything above 15 gives 1.1875, and a negative difference reaches
    ''' the final Else and gives 0.
    ''' </summary>
    Friend Function GetSheathBackDartWidth() As Double

        ' Creating an 8, 10, 14, and 18 dart width.
        Dim PocketWidth As Double

        PocketWidth = udtMeas.ChestCir - udtMeas.WaistCir

        If PocketWidth = 0 Then
            GetSheathBackDartWidth = 0.125
        ElseIf PocketWidth > 0 And PocketWidth <= 1 Then        '8
            GetSheathBackDartWidth = 0.25
        ElseIf PocketWidth > 1 And PocketWidth <= 2 Then
            GetSheathBackDartWidth = 0.3125
        ElseIf PocketWidth > 2 And PocketWidth <= 3 Then        '10
            GetSheathBackDartWidth = 0.375
        ElseIf PocketWidth > 3 And PocketWidth <= 4 Then
            GetSheathBackDartWidth = 0.4375
        ElseIf PocketWidth > 4 And PocketWidth <= 5 Then        '12
            GetSheathBackDartWidth = 0.5
        ElseIf PocketWidth > 5 And PocketWidth <= 6 Then
            GetSheathBackDartWidth = 0.5625                     '14
        ElseIf PocketWidth > 6 And PocketWidth <= 7 Then
            GetSheathBackDartWidth = 0.625
        ElseIf PocketWidth > 7 And PocketWidth <= 8 Then        '16
            GetSheathBackDartWidth = 0.6875
        ElseIf PocketWidth > 8 And PocketWidth <= 9 Then
            GetSheathBackDartWidth = 0.75
        ElseIf PocketWidth > 9 And PocketWidth <= 10 Then       '18
            GetSheathBackDartWidth = 0.8125
        ElseIf PocketWidth > 10 And PocketWidth <= 11 Then      '20
            GetSheathBackDartWidth = 0.875
        ElseIf PocketWidth > 11 And PocketWidth <= 12 Then
            GetSheathBackDartWidth = 0.9375
        ElseIf PocketWidth > 12 And PocketWidth <= 13 Then      '22
            GetSheathBackDartWidth = 1
        ElseIf PocketWidth > 13 And PocketWidth <= 14 Then
            GetSheathBackDartWidth = 1.0625
        ElseIf PocketWidth > 14 And PocketWidth <= 15 Then      '24
            GetSheathBackDartWidth = 1.125
        ElseIf PocketWidth > 15 Then                            '26
            GetSheathBackDartWidth = 1.1875
        Else
            GetSheathBackDartWidth = 0
        End If

    End Function
	
End Module
