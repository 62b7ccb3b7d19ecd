' Drafts vest and tank pattern pieces into the active CAD drawing from udtMeas, udtSetting and
' udtStyle, in a frame where the waist lies on Y = 0, heights run upward, centre front is X = 0
' with the front extending to negative X, and centre back is X = -gdBodyWidth. Each front routine
' places points, draws lines and arcs on its layers, labels them, adds seams when SeamAll is
' positive and hands a layer to SeparatePieces with an offset point. The classic, lining, bolero
' and formal fronts then call their matching back, while the banded tank back is a separate entry.
' The private fields are scratch state shared by every routine and reassigned as each piece is
' drafted. gdFShLth, measured on each front, is passed to Locate on the back shoulder line so the
' shoulder seams match. FormalVestFromGifts stands apart, drafting a vest front, tab and belt from
' udtAccess sizes.
Option Strict Off
Option Explicit On

Imports CADEngineCameo
Module modVests
	''' <summary>
	''' Status slot passed as the last argument of every FindArcInt call.
	''' </summary>
	Private lReturnVal As Long = 0
	''' <summary>
	''' Holds the result of gActiveCAD.Last; the XData calls on glEHandle0 run only when it is True.
	''' </summary>
	Private bReturnVal As Boolean
	''' <summary>
	''' These points and lengths are shared scratch: each routine reassigns what it uses, and some
	''' values are read again several calls later, so a field must be set in the current routine
	''' before it is read unless the routine relies on its caller's order.
	''' </summary>
	Private CbNeckPt, CbHem As modStructures.Point2d
	Private NeckPt, ShoulderPt As modStructures.Point2d
	Private BNeckPt, FUDartPoint As modStructures.Point2d
	Private WaistRightDart, WaistLEftDart As modStructures.Point2d
	Private dpP0, dpP1, dpP2 As modStructures.Point2d
	Private FWDart, BWDart As Double
	Private FSideHem, BArmDepth, BSideWaist, ArmscyeTop As modStructures.Point2d
	Private UArmMid, LArmMid, FSideWaist, BSideHem, DartPoint As modStructures.Point2d
	Private FChest, Cwd, FSw, Depth As Double
	Private FWaist, BWaist, WDartLength, FrontFinLength As Double
	Private FNeckPt, FShoulderPt As modStructures.Point2d
	Private FinLength, FHip, BHip As Double
	Private LegLength As Double
	Private P0, P1, P2 As modStructures.Point2d
	Private Int1, Int2 As modStructures.Point2d
	''' <summary>
	''' Set by GetShirtFinLength in the banded tank and from SeamAll in the classic, bolero and
	''' formal fronts; ClassicVestBack reads it without setting it, so it relies on ClassicVestFront
	''' having run first, which that front's final call ensures.
	''' </summary>
	Private HemAllowance As Double
	Private Cb As Double
	Private FArmDepth As modStructures.Point2d
	Private BChest As Double
	
	''' <summary>
	''' Drafts the banded tank front as layer 100 for the body and layer 102 for the band around
	''' neck and armhole, with the inner curve from P0 to NeckKnotPoint drawn on both. It stores
	''' gdFSideseamLength, gdFShLth, gdFNeckLength and the armhole lengths in globals;
	''' BandedTankBack reads gdFShLth, so this front must run before the back. Exceptions are
	''' reported through GeneralError with this method's name.
	''' </summary>
	Friend Sub BandedTankFront()
        Try
            ' Fills FrontFinLength and HemAllowance; FrontFinLength becomes the hem Y for both the
            ' side and centre front, and the back makes the same call so both hems match.
            GetShirtFinLength(FrontFinLength, HemAllowance)

            GetChest(FChest, BChest)
            GetWaist(FWaist, BWaist)
            GetHip(FHip, BHip)

            CalcNeckline()
            CalcNeckShoulderPoints()

            ' Arm depth level above the waist: Cf 16 and Cb 18 give 16 - 6 - 1 = 9, and Armdrop
            ' then lowers FArmDepth.Y below that.
            Depth = (udtMeas.Cf) - (udtMeas.Cb / 3) - 1

            ' Widths are negated because the front grows toward negative X; the side seam runs
            ' from chest width at arm depth, through waist width at Y = 0, to hip width at the
            ' hem.
            FArmDepth.X = -FChest
            FArmDepth.Y = Depth - udtSetting.Armdrop
            FSideWaist.X = -FWaist
            FSideWaist.Y = 0
            FSideHem.X = -FHip
            FSideHem.Y = FrontFinLength

            ' SMarkPt2 and SMarkPt3 bound the centre front line: FNeckDepth below Cf at the top,
            ' and the hem less CfExtension at the bottom.
            Dim SMarkPt2 As Point2d
            SMarkPt2.X = 0
            SMarkPt2.Y = udtMeas.Cf - udtSetting.FNeckDepth

            Dim SMarkPt3 As Point2d
            SMarkPt3.X = 0
            SMarkPt3.Y = FrontFinLength - udtSetting.CfExtension

            gdFSideseamLength = LINELENGTH(FArmDepth, FSideHem)

            FNeckPt.X = gdpFNeckPt.X
            FNeckPt.Y = gdpFNeckPt.Y

            FShoulderPt.X = gdpFShldPt.X
            FShoulderPt.Y = gdpFShldPt.Y

            ' The shoulder point is repositioned by Locate with the negated ShoulderLength, and
            ' gdFShLth is measured afterward, so it records the adjusted shoulder that the back
            ' later matches.
            Call Locate(FShoulderPt, FNeckPt, -udtSetting.ShoulderLength, FShoulderPt)
            gdFShLth = LINELENGTH(FNeckPt, FShoulderPt)

            UArmMid.X = FShoulderPt.X + 0.125
            UArmMid.Y = FShoulderPt.Y - 0.75
            ArmscyeTop.X = FShoulderPt.X + 0.25 - udtSetting.FChestWidth
            ' The armhole top sits halfway between arm depth and Cf, raised by FChestLevel; with
            ' Cf 16 and Depth 9 this is 12.5 + FChestLevel.
            ArmscyeTop.Y = ((udtMeas.Cf - Depth) / 2) + Depth + udtSetting.FChestLevel
            LArmMid.X = FArmDepth.X + 0.25
            LArmMid.Y = FArmDepth.Y

            gActiveCAD.SetLayer(-1, 100)
            gActiveCAD.SetColor(-1, colUFront)

            Call DrawCF(SMarkPt2, SMarkPt3)
            ' Last puts the handle of the centre front line just drawn into glEHandle0 so it can
            ' be tagged as the mirror line; tagging is skipped when Last returns False.
            bReturnVal = gActiveCAD.Last(glEHandle0)
            If bReturnVal Then SetMirrorLineXData(glEHandle0)
            ' With seam allowance on, the centre front is extended by SeamAll above the neck mark
            ' and by HemAllowance below the hem mark, each as its own CF segment.
            If udtSetting.SeamAll > 0 Then
                dpP0.X = SMarkPt2.X
                dpP0.Y = SMarkPt2.Y + udtSetting.SeamAll
                Call DrawCF(SMarkPt2, dpP0)

                dpP0.Y = SMarkPt3.Y - HemAllowance
                Call DrawCF(SMarkPt3, dpP0)
            End If

            dpP1.X = -0.25
            dpP1.Y = SMarkPt2.Y

            dpP2.X = FNeckPt.X + 1 + udtSetting.FNeckWidth
            dpP2.Y = SMarkPt2.Y + 2.5 + udtSetting.FNeckHeight
            Dim NeckKnotPoint As Point2d
            ' NeckKnotPoint lies 2 toward centre front from the armhole top, at the same height;
            ' both the neck arc from SMarkPt2 and the band's inner arc from P0 end there.
            NeckKnotPoint.X = ArmscyeTop.X + 2
            NeckKnotPoint.Y = ArmscyeTop.Y
            Call AddArcBP(SMarkPt2, dpP1, NeckKnotPoint)

            ' LegLength here is the neck arc length; it is added to the straight FNeckPt to
            ' NeckKnotPoint segment so gdFNeckLength covers the whole front neck edge.
            LegLength = LENGTHOFARC(SMarkPt2, dpP1, NeckKnotPoint)

            gActiveCAD.SetLayer(-1, 102)
            gActiveCAD.SetColor(-1, colUSFront)

            Call AddLineBP(FNeckPt, NeckKnotPoint)

            gdFNeckLength = LINELENGTH(FNeckPt, NeckKnotPoint) + LegLength

            Call AddLineBP(FNeckPt, FShoulderPt)

            Call AddArcBP(FShoulderPt, UArmMid, ArmscyeTop)
            Call AddArcBP(ArmscyeTop, LArmMid, FArmDepth)

            ' P0 lies 2 below arm depth; the short vertical from FArmDepth to P0 closes the band's
            ' lower end, and the arc from P0 to NeckKnotPoint, with P1 0.25 inside, forms the
            ' band's inner edge.
            P0.X = FArmDepth.X
            P0.Y = FArmDepth.Y - 2
            Call AddLineBP(FArmDepth, P0)

            P1.X = P0.X + 0.25
            P1.Y = P0.Y
            Call AddArcBP(P0, P1, NeckKnotPoint)

            ' Armhole length is stored as its upper arc (shoulder to ArmscyeTop) plus its lower
            ' arc (ArmscyeTop to FArmDepth).
            gdFArmTop = LENGTHOFARC(FShoulderPt, UArmMid, ArmscyeTop)
            gdFArmBot = LENGTHOFARC(ArmscyeTop, LArmMid, FArmDepth)
            gdFArmLength = gdFArmTop + gdFArmBot

            gActiveCAD.SetLayer(-1, 100)
            gActiveCAD.SetColor(-1, colUFront)

            ' The inner curve is drawn again on layer 100 so the body layer and the band layer
            ' each hold the seam they share.
            Call AddArcBP(P0, P1, NeckKnotPoint)

            ' Side darts are drawn only when WaistFit is not 3 and no tummy adjustment is set;
            ' both conditions must hold.
            If udtStyle.WaistFit <> 3 And udtSetting.TummyAdj = 0 Then
                Call DrawFrontSideDarts(P0, FSideHem)
            End If
            Call DrawTorsoFront(P0, ArmscyeTop)
            If udtStyle.Casing Then Call DrawFrontWaistCasing(FChest)

            If udtSetting.SeamAll > 0 Then Call AddSeams(100, colUFront, True)
            If udtSetting.SeamAll > 0 Then Call AddSeams(102, colUSFront, True)

            dpP0.X = -4
            dpP0.Y = FArmDepth.Y

            gsPieceName = "Front"
            Call DrawStyleText(dpP0, 100)

            dpP0.X = ArmscyeTop.X + 0.25
            dpP0.Y = ArmscyeTop.Y

            gsPieceName = "Band Front"
            Call DrawText(dpP0, 102)

            dpP0.X = -3
            dpP0.Y = 3

            ' Only the band layer 102 goes to SeparatePieces, with the fixed point (-3, 3); the
            ' body stays where it was drafted.
            Call SeparatePieces(102, dpP0)

        Catch ex As Exception
            Dim ThisMethod As String = System.Reflection.MethodInfo.GetCurrentMethod().Name
            Call GeneralError(ThisMethod, ex)
        End Try
	End Sub
	
	''' <summary>
	''' Drafts the banded tank back as layer 104 for the body and layer 105 for the band, mirroring
	''' the front from centre back at X = -gdBodyWidth. It takes its shoulder length from gdFShLth
	''' set by BandedTankFront, stores the back armhole lengths in gdBArmTop, gdBArmBot and
	''' gdBArmLength, and keeps the band's final offset X in gdBackXOffset.
	''' </summary>
	Friend Sub BandedTankBack()
		Dim SMarkPt2, SMarkPt3, SMarkPt4 As modStructures.Point2d
		
		GetShirtFinLength(FrontFinLength, HemAllowance)
		GetChest(FChest, BChest)
		
		GetWaist(FWaist, BWaist)
		
		GetHip(FHip, BHip)
		
		Depth = (udtMeas.Cf) - (udtMeas.Cb / 3) - 1
		
		' Back X values are offsets from centre back: body width 20 and BChest 9 put the side at
		' -(20 - 9) = -11.
		BArmDepth.X = -(gdBodyWidth - BChest)
		BArmDepth.Y = Depth - udtSetting.Armdrop
		BSideWaist.X = -(gdBodyWidth - BWaist)
		BSideWaist.Y = 0
		BSideHem.X = -(gdBodyWidth - BHip)
        BSideHem.Y = FrontFinLength

        SMarkPt2.X = -gdBodyWidth
        SMarkPt2.Y = udtMeas.Cb - udtSetting.BNeckDepth

        SMarkPt3.X = -gdBodyWidth
        ' The back hem uses FrontFinLength so the front and back side seams end at the same Y.
        SMarkPt3.Y = FrontFinLength

        BNeckPt.X = gdpBNeckPt.X
        BNeckPt.Y = gdpBNeckPt.Y

        ShoulderPt.X = gdpBShldPt.X
        ShoulderPt.Y = gdpBShldPt.Y

        ' The back shoulder point is placed gdFShLth from BNeckPt along the neck-to-shoulder line,
        ' so the back shoulder seam equals the front one.
        Call Locate(BNeckPt, ShoulderPt, gdFShLth, ShoulderPt)

        ' SMarkPt4, 2 in from the shoulder at shoulder height, is where the back neck arc and the
        ' band's inner arc meet.
        SMarkPt4.X = ShoulderPt.X - 2
        SMarkPt4.Y = ShoulderPt.Y

        UArmMid.X = ShoulderPt.X - 0.125
        UArmMid.Y = ShoulderPt.Y - 0.75
        ArmscyeTop.X = UArmMid.X - 0.25 + udtSetting.BChestWidth
        ' ArmscyeTop sits halfway down from shoulder to arm depth, plus BChestLevel; shoulder Y 15
        ' and arm depth Y 8 give 11.5 + BChestLevel.
        ArmscyeTop.Y = ShoulderPt.Y - ((ShoulderPt.Y - BArmDepth.Y) / 2) + udtSetting.BChestLevel
        LArmMid.X = ArmscyeTop.X
        LArmMid.Y = ArmscyeTop.Y - 0.25

        gActiveCAD.SetLayer(-1, 104)
        gActiveCAD.SetColor(-1, colUBack)

        Call DrawCB(SMarkPt2, SMarkPt3)
        bReturnVal = gActiveCAD.Last(glEHandle0)
        If bReturnVal Then SetMirrorLineXData(glEHandle0)

        If udtSetting.SeamAll > 0 Then
            dpP0.X = SMarkPt2.X
            dpP0.Y = SMarkPt2.Y + udtSetting.SeamAll
            Call DrawCB(SMarkPt2, dpP0)

            dpP0.Y = SMarkPt3.Y - HemAllowance
            Call DrawCB(SMarkPt3, dpP0)
        End If

        dpP0.X = SMarkPt2.X + 0.25
        dpP0.Y = SMarkPt2.Y

        Call AddArcBP(SMarkPt2, dpP0, SMarkPt4)

        gActiveCAD.SetLayer(-1, 105)
        gActiveCAD.SetColor(-1, colUSBack)
        Call AddLineBP(SMarkPt4, BNeckPt)
        Call AddLineBP(BNeckPt, ShoulderPt)
        Call AddArcBP(ShoulderPt, UArmMid, ArmscyeTop)
        Call AddArcBP(ArmscyeTop, LArmMid, BArmDepth)

        LocateMidArc(ArmscyeTop, LArmMid, BArmDepth, P1)
        LegLength = LINELENGTH(ArmscyeTop, P1)
        Call LinePt(P1, ArmscyeTop, LegLength, gdRAngle, P1)

        ' P0 and P1 lie 2 below arm depth, with P1 0.25 toward centre back, and P2 is 2 toward
        ' centre back from ArmscyeTop; arc P0 to P2 and then arc P2 to SMarkPt4 form the band's
        ' inner edge from side to neck.
        P0.X = BArmDepth.X
        P0.Y = BArmDepth.Y - 2

        P1.X = BArmDepth.X - 0.25
        P1.Y = BArmDepth.Y - 2

        P2.X = ArmscyeTop.X - 2
        P2.Y = ArmscyeTop.Y

        Call AddArcBP(P0, P1, P2)
        dpP0.X = P2.X
        dpP0.Y = P2.Y + 0.25

        Call AddArcBP(P2, dpP0, SMarkPt4)

        Call AddLineBP(BArmDepth, P0)

        gdBArmTop = LENGTHOFARC(ShoulderPt, UArmMid, ArmscyeTop)
        gdBArmBot = LENGTHOFARC(ArmscyeTop, LArmMid, BArmDepth)
        gdBArmLength = gdBArmTop + gdBArmBot

        ' The inner-edge arcs are redrawn on layer 104 so the body and band layers each carry the
        ' shared seam.
        gActiveCAD.SetLayer(-1, 104)
        gActiveCAD.SetColor(-1, colUBack)
        dpP0.X = P2.X
        dpP0.Y = P2.Y + 0.25
        Call AddArcBP(P2, dpP0, SMarkPt4)
        Call AddArcBP(P0, P1, P2)

        ' Back waist darts depend only on the style's torso dart count, while side darts follow
        ' the same WaistFit and TummyAdj rule as the front.
        If udtStyle.NumBTorsoDarts > 0 Then Call DrawBackWaistDarts()

        If udtStyle.WaistFit <> 3 And udtSetting.TummyAdj = 0 Then
            Call DrawBackSideDarts(P0, BSideHem)
        End If

        Call DrawTorsoBack(P0)
        If udtStyle.Casing Then Call DrawBackWaistCasing(BChest)

        If udtSetting.SeamAll > 0 Then Call AddSeams(104, colUBack, True)
        If udtSetting.SeamAll > 0 Then Call AddSeams(105, colUSBack, True)

        dpP0.X = -(gdBodyWidth - 2)
        dpP0.Y = Depth

        gsPieceName = "Back"
        Call DrawText(dpP0, 104)

        dpP0.X = P2.X + 0.25
        dpP0.Y = ArmscyeTop.Y

        gsPieceName = "Band Back"
        Call DrawText(dpP0, 105)

        ' GetSeparatePiecesBackOffset supplies the body offset; the band goes 5 further along X at
        ' Y 3, and that X is kept in gdBackXOffset.
        Call GetSeparatePiecesBackOffset(dpP0)
        Call SeparatePieces(104, dpP0)
        dpP0.X = dpP0.X + 5
        dpP0.Y = 3
        Call SeparatePieces(105, dpP0)
        gdBackXOffset = dpP0.X
	End Sub
	
	''' <summary>
	''' Drafts the classic vest front on layer 100, with the hem below the waist, a dart that runs
	''' from its upper point down through the waist to the shaped hem, and a pointed lower front. It
	''' then calls ClassicVestBack, which relies on HemAllowance and gdFShLth set here, so errors
	''' from either are reported by this method's handler.
	''' </summary>
	Friend Sub ClassicVestFront()
		
		Try
			gActiveCAD.SetLayer(-1, 100)
			gActiveCAD.SetColor(-1, colUFront)
			
			' FinLength is negated so the hem lies below the waist at Y = 0, and WDartLength sits
			' 0.9 below the hem; a FinLength setting of 3 gives -3 and -3.9.
			FinLength = -(udtSetting.FinLength)
			HemAllowance = udtSetting.SeamAll
			WDartLength = FinLength - 1 + 0.1
			
			GetChest(FChest, BChest)
			GetWaist(FWaist, BWaist)
			GetHip(FHip, BHip)
			
			
			' Classic, lining and formal fronts subtract 2 here rather than 1, so their arm depth
			' sits one unit higher than in the banded tank and bolero before Armdrop applies.
			Depth = (udtMeas.Cf) - (udtMeas.Cb / 3) - 2
			
			FWDart = udtSetting.DartWidth
			
			FUDartPoint.X = -udtSetting.FTorsoDartPosition
			FUDartPoint.Y = udtSetting.UFDartLength
			
			FArmDepth.X = -FChest
			FArmDepth.Y = Depth
			
			dpP1.X = -FHip
			dpP1.Y = FinLength
			
			' FArmDepth is moved Armdrop along the line from the chest point toward the hip point
			' at the hem, so the drop follows the side seam slope; FSideHem then takes the moved
			' X.
			Call Locate(FArmDepth, dpP1, udtSetting.Armdrop, FArmDepth)
			FSideHem.X = FArmDepth.X
			FSideHem.Y = FinLength
			
			Call DrawNecklineFront(FinLength, HemAllowance, 100, colUFront)
			NeckPt.X = gdpFNeckPt.X
			NeckPt.Y = gdpFNeckPt.Y
			
			ShoulderPt.X = gdpFShldPt.X
			ShoulderPt.Y = gdpFShldPt.Y

			' When a shoulder length is set, the shoulder point is raised 0.25 before Locate
			' repositions it along the neck line.
			If udtSetting.ShoulderLength > 0 Then ShoulderPt.Y = gdpFShldPt.Y + 0.25
			
			Call Locate(ShoulderPt, NeckPt, -udtSetting.ShoulderLength, ShoulderPt)
			gdFShLth = LINELENGTH(NeckPt, ShoulderPt)
			
			UArmMid.X = ShoulderPt.X + 0.125
			UArmMid.Y = ShoulderPt.Y - 0.75
			ArmscyeTop.X = ShoulderPt.X + 0.25 - udtSetting.FChestWidth
			ArmscyeTop.Y = ((udtMeas.Cf - Depth) / 2) + Depth + udtSetting.FChestLevel
			
			Call GetFrontLowerArmholePoint(ArmscyeTop, FArmDepth, LArmMid)
			
			Call AddLineBP(NeckPt, ShoulderPt)
			
			Call AddArcBP(ShoulderPt, UArmMid, ArmscyeTop)
			Call AddArcBP(ArmscyeTop, LArmMid, FArmDepth)
			
			' With a tummy adjustment, FSideHem is rebuilt by LinePt from ArmscyeTop using its
			' current distance and the negated gdTummyAdjAngle, so every later hem arc and dart
			' crossing uses the shifted point.
			If udtSetting.TummyAdj > 0 Then
				LegLength = LINELENGTH(ArmscyeTop, FSideHem)
				Call LinePt(ArmscyeTop, FSideHem, LegLength, -gdTummyAdjAngle, FSideHem)
			End If
			dpP1.X = FArmDepth.X + 0.1
			dpP1.Y = FArmDepth.Y - 0.5
			
			Call AddArcBP(FArmDepth, dpP1, FSideHem)
			
			' The hem runs from (-0.5, FinLength - 2), 2 below the hem at centre front, to
			' FSideHem; its middle point is that start moved 0.25 toward FSideHem and raised 0.05.
			dpP0.X = -0.5
			dpP0.Y = FinLength - 2
			
			dpP1.X = -0.5
			dpP1.Y = FinLength - 2
			
			Call Locate(dpP1, FSideHem, 0.25, dpP1)
			dpP1.Y = dpP1.Y + 0.05
			
			Call AddArcBP(dpP0, dpP1, FSideHem)
			
			'DRAW SEAM DART LEG
			dpP0.X = FUDartPoint.X + FWDart / 2
			' The upper dart legs rise from the waist at half the dart width on either side of
			' FUDartPoint.X; FWDart 1 and a dart position of 4 put them at -3.5 and -4.5.
			dpP0.Y = 0
			Call DrawDartLeg(dpP0, FUDartPoint)

			'DRAW CUT DART LEG
			dpP0.X = FUDartPoint.X - (FWDart / 2)
			dpP0.Y = 0
			Call DrawDartLeg(dpP0, FUDartPoint)

			'DRAW SEAM DART LEG
			P0.X = FUDartPoint.X - (FWDart / 2)
			P0.Y = 0
			P1.X = FUDartPoint.X - (FWDart / 2)
			' P0 to P1 is a vertical along the dart leg reaching FinLength - 6.15, well below the
			' hem arc's lowest end at FinLength - 2, so FindArcInt can meet the arc.
			P1.Y = WDartLength - 0.25 - 5

			dpP0.X = -0.5
			dpP0.Y = FinLength - 2
			dpP1.X = -0.5
			dpP1.Y = FinLength - 2

			Call Locate(dpP1, FSideHem, 0.25, dpP1)
			dpP1.Y = dpP1.Y + 0.05

			' Int1 receives the crossing with the hem arc, and the lower dart leg is drawn from
			' the waist down to it.
			Call FindArcInt(P0, P1, dpP0, dpP1, FSideHem, Int1, Int2, lReturnVal)
			Call DrawDartLeg(P0, Int1)

			'DRAW CUT DART LEG
			P0.X = FUDartPoint.X + FWDart / 2
			P0.Y = 0
			P1.X = FUDartPoint.X + FWDart / 2
			P1.Y = WDartLength - 2
			' dpP0 and dpP1 still hold the hem arc points from the previous call, so this leg is
			' cut against the same arc; its vertical ends at FinLength - 2.9, still below the
			' arc's lowest end.
			Call FindArcInt(P0, P1, dpP0, dpP1, FSideHem, Int1, Int2, lReturnVal)

			'DRAW CUT DART LEG
			Call DrawDartLeg(P0, Int1)
			' A line from the dart point down to the last crossing height marks the dart's centre.
			dpP1.X = FUDartPoint.X
			dpP1.Y = Int1.Y
			Call DrawDartLeg(FUDartPoint, dpP1)
			
			dpP0.X = 0
			dpP0.Y = FinLength
			dpP1.X = -0.5
			dpP1.Y = FinLength - 2
			
			' This short line joins centre front at the hem to the hem's pointed start, closing
			' the front edge.
			Call AddLineBP(dpP0, dpP1)
			
			dpP0.X = -4
			dpP0.Y = Depth

			gsPieceName = "Front"
			Call DrawStyleText(dpP0, 100)
			
			If udtSetting.SeamAll > 0 Then Call AddSeams(100, colUFront, True)
			Call ClassicVestBack()
			
		Catch ex As Exception
			Dim ThisMethod As String = System.Reflection.MethodInfo.GetCurrentMethod().Name
			Call GeneralError(ThisMethod, ex)
		End Try
	End Sub
	
	''' <summary>
	''' Drafts the classic vest back on layer 104 from centre back at X = -gdBodyWidth, reusing
	''' HemAllowance and gdFShLth left by ClassicVestFront. Its dart rises to a peak at arm depth
	''' and has parallel legs down to the hem, and the offset used to place the piece is kept in
	''' gdBackXOffset.
	''' </summary>
	Friend Sub ClassicVestBack()
		gActiveCAD.SetLayer(-1, 104)
		gActiveCAD.SetColor(-1, colUBack)
		GetCbNeckPoint(CbNeckPt)
		
		GetChest(FChest, BChest)
		GetWaist(FWaist, BWaist)
		GetHip(FHip, BHip)
		
		FinLength = -(udtSetting.FinLength)
		WDartLength = FinLength + 0.1
		Cwd = udtSetting.BTorsoDartPosition
		Depth = (udtMeas.Cf) - (udtMeas.Cb / 3) - 2
		' Layer and colour are set again after DrawNecklineBack, before the rest of the back is
		' drawn.
		Call DrawNecklineBack(FinLength, HemAllowance, 104, colUBack)
		gActiveCAD.SetLayer(-1, 104)
		gActiveCAD.SetColor(-1, colUBack)
		BNeckPt.X = gdpBNeckPt.X
		BNeckPt.Y = gdpBNeckPt.Y
		
        ShoulderPt.X = gdpBShldPt.X
        ShoulderPt.Y = gdpBShldPt.Y

		BWDart = udtSetting.DartWidth
		
		dpP0.X = -(gdBodyWidth - BChest)
		dpP0.Y = Depth
		
		dpP1.X = -(gdBodyWidth - BHip)
		dpP1.Y = FinLength
		
		' As on the front, arm depth slides Armdrop along the chest-to-hip side line, and BSideHem
		' takes its X.
		Call Locate(dpP0, dpP1, udtSetting.Armdrop, BArmDepth)
		
		CbHem.X = -gdBodyWidth
		CbHem.Y = FinLength
		
		BSideHem.X = BArmDepth.X
		BSideHem.Y = FinLength
		
		
		dpP0.X = -gdBodyWidth
		dpP0.Y = udtMeas.Cb - udtSetting.BNeckDepth
		
		' Markings run from the centre back neck mark to a point 0.75 in from centre back and
		' SeamAll above the hem.
		dpP1.X = -(gdBodyWidth - 0.75)
        dpP1.Y = FinLength - udtSetting.SeamAll
		
        Call DrawMarkings(dpP0, dpP1)
		Call Locate(BNeckPt, ShoulderPt, gdFShLth, ShoulderPt)
		
		Call AddLineBP(BNeckPt, ShoulderPt)
		
		UArmMid.X = ShoulderPt.X - 0.125
		UArmMid.Y = ShoulderPt.Y - 0.75
		ArmscyeTop.X = UArmMid.X - 0.25 + udtSetting.BChestWidth
		ArmscyeTop.Y = ShoulderPt.Y - ((ShoulderPt.Y - BArmDepth.Y) / 2) + udtSetting.BChestLevel
		
		Call GetBackLowerArmholePoint(ArmscyeTop, BArmDepth, LArmMid)
		
		Call AddArcBP(ShoulderPt, UArmMid, ArmscyeTop)
		
		Call AddArcBP(ArmscyeTop, LArmMid, BArmDepth)
		
		' The side seam arc's middle point sits 0.15 toward centre back and 0.5 above the hem.
		dpP1.X = BSideHem.X - 0.15
		dpP1.Y = BSideHem.Y + 0.5
		
		dpP2.X = -(gdBodyWidth - BChest)
		dpP2.Y = FinLength
		
		Call AddArcBP(BArmDepth, dpP1, BSideHem)
		
		Call AddLineBP(CbHem, BSideHem)
		
		' The dart spans Cwd to Cwd + BWDart from centre back; body width 20, Cwd 3 and BWDart 1
		' put its sides at -17 and -16 and its centre at -16.5. Legs rise from Y 0.5 to the peak
		' at Depth, a centre line drops from the peak to SeamAll above the hem, and both sides
		' continue straight down from 0.5.
		dpP0.X = -(gdBodyWidth - Cwd - BWDart)
		dpP0.Y = 0.5
		
		dpP1.X = -(gdBodyWidth - Cwd - BWDart / 2)
		dpP1.Y = Depth
		
		Call DrawDartLeg(dpP0, dpP1)
		
		dpP0.X = -(gdBodyWidth - Cwd - BWDart / 2)
		dpP0.Y = Depth
		
		dpP1.X = -(gdBodyWidth - Cwd - BWDart / 2)
        dpP1.Y = FinLength - udtSetting.SeamAll
		
        Call DrawDartLeg(dpP0, dpP1)
		
		dpP0.X = -(gdBodyWidth - Cwd - BWDart / 2)
		dpP0.Y = Depth
		
		dpP1.X = -(gdBodyWidth - Cwd)
		dpP1.Y = 0.5
		
		Call DrawDartLeg(dpP0, dpP1)
		
		dpP0.X = -(gdBodyWidth - Cwd)
		dpP0.Y = 0.5
		
		dpP1.X = -(gdBodyWidth - Cwd)
        dpP1.Y = FinLength - udtSetting.SeamAll
		
		Call DrawDartLeg(dpP0, dpP1)
		
		dpP0.X = -(gdBodyWidth - Cwd - BWDart)
		dpP0.Y = 0.5
		
		dpP1.X = -(gdBodyWidth - Cwd - BWDart)
        dpP1.Y = FinLength - udtSetting.SeamAll
		
        Call DrawDartLeg(dpP0, dpP1)
		
		dpP0.X = -(gdBodyWidth - 2)
		dpP0.Y = Depth + 1

		gsPieceName = "Back"
		Call DrawText(dpP0, 104)
		
		If udtSetting.SeamAll > 0 Then Call AddSeams(104, colUBack, True)
		
		' The offset from GetSeparatePiecesBackOffset places layer 104 and is kept in
		' gdBackXOffset.
		Call GetSeparatePiecesBackOffset(dpP0)
		Call SeparatePieces(104, dpP0)
		
		gdBackXOffset = dpP0.X
	End Sub
	
	''' <summary>
	''' Drafts the classic vest front facing (layer 129) and lining (177) from one outline split at
	''' NeckKnotPoint, the shoulder midpoint, with a seam from there down to FUDartPoint. The facing
	''' keeps the inner shoulder half and centre front edge, and the lining takes the outer
	''' shoulder, the armhole and the side. Only the lining layer is separated before
	''' ClassicVestLiningBack is called.
	''' </summary>
	Friend Sub ClassicVestLiningFront()

        Dim NeckKnotPoint As Point2d
		
		Try
			gActiveCAD.SetLayer(-1, 129)
			gActiveCAD.SetColor(-1, colFacingFront)
			
			FinLength = -(udtSetting.FinLength)
			HemAllowance = udtSetting.SeamAll
			WDartLength = FinLength - 1 + 0.1
			
			GetChest(FChest, BChest)
			GetHip(FHip, BHip)
			
			GetWaist(FWaist, BWaist)
			
			Depth = (udtMeas.Cf) - (udtMeas.Cb / 3) - 2
			
			' Dart width is derived here instead of taken from DartWidth: FHip 10 and FWaist 8
			' give (10 - 0.75 - 8) / 2 = 0.625.
			FWDart = (FHip - 0.75 - FWaist) / 2
			FUDartPoint.X = -udtSetting.FTorsoDartPosition
			FUDartPoint.Y = udtSetting.UFDartLength
			
			dpP0.X = -FChest
			dpP0.Y = Depth
			
			dpP1.X = -FHip
			dpP1.Y = FinLength
			
			Call Locate(dpP0, dpP1, udtSetting.Armdrop, FArmDepth)
			
			' The neck and shoulder points used next are read from the globals after
			' LiningNecklines runs.
			Call LiningNecklines(FinLength, FinLength, HemAllowance)
			
			NeckPt.X = gdpFNeckPt.X
			NeckPt.Y = gdpFNeckPt.Y
			
			ShoulderPt.X = gdpFShldPt.X
			ShoulderPt.Y = gdpFShldPt.Y


			If udtSetting.ShoulderLength > 0 Then ShoulderPt.Y = gdpFShldPt.Y + 0.25
			
			Call Locate(ShoulderPt, NeckPt, -udtSetting.ShoulderLength, ShoulderPt)
			gdFShLth = LINELENGTH(NeckPt, ShoulderPt)
			
			' NeckKnotPoint is the midpoint of the adjusted shoulder, so each layer gets half the
			' shoulder length.
			Call LocateMid(NeckPt, ShoulderPt, NeckKnotPoint)
			
			Call AddLineBP(NeckPt, NeckKnotPoint)
			
			Call AddLineBP(FUDartPoint, NeckKnotPoint)
			
			WaistRightDart.X = FUDartPoint.X + FWDart / 2
			WaistRightDart.Y = 0
			
			Call AddLineBP(WaistRightDart, FUDartPoint)
			
			dpP0.X = -0.5
			dpP0.Y = FinLength - 2
			
			dpP1.X = -0.5
			dpP1.Y = FinLength - 2
			
			dpP2.X = -FChest
			dpP2.Y = FinLength
			
			Call Locate(dpP1, dpP2, 0.25, dpP1)
			dpP1.Y = dpP1.Y + 0.05
			
			P0.X = FUDartPoint.X - FWDart / 2
			P0.Y = 0
			P1.X = FUDartPoint.X - FWDart / 2
			P1.Y = WDartLength - 0.25 - 5
			
			' dpP2 at (-FChest, FinLength) is the far end of the hem arc used to cut the facing's
			' lower edge.
			Call FindArcInt(P0, P1, dpP0, dpP1, dpP2, Int1, Int2, lReturnVal)
			
			' Int1 keeps only the height of the crossing found on the left dart line; it is moved
			' to the right dart X and lowered 0.2, so the facing's side edge runs straight down
			' from WaistRightDart.
			Int1.X = WaistRightDart.X
			Int1.Y = Int1.Y - 0.2
			
			Call AddLineBP(WaistRightDart, Int1)
			
			dpP0.X = -0.5
			dpP0.Y = FinLength - 2
			
			Call AddLineBP(dpP0, Int1)
			
			dpP0.X = 0
			dpP0.Y = FinLength
			dpP1.X = -0.5
			dpP1.Y = FinLength - 2
			
			Call AddLineBP(dpP0, dpP1)
			
			gActiveCAD.SetLayer(-1, 177)
			gActiveCAD.SetColor(-1, colFacingSideFront)
			
			UArmMid.X = ShoulderPt.X + 0.125
			UArmMid.Y = ShoulderPt.Y - 0.75
			ArmscyeTop.X = ShoulderPt.X + 0.25 - udtSetting.FChestWidth
			' The lining armhole top is one unit lower than in ClassicVestFront, and the lower
			' armhole midpoint uses a fixed 0.25 inset at arm depth height.
			ArmscyeTop.Y = ((udtMeas.Cf - Depth) / 2) + Depth + udtSetting.FChestLevel - 1
			
			LArmMid.X = FArmDepth.X + 0.25
			LArmMid.Y = FArmDepth.Y
			
			Call AddLineBP(NeckKnotPoint, ShoulderPt)
			
			Call AddLineBP(FUDartPoint, NeckKnotPoint)
			
			Call AddArcBP(ShoulderPt, UArmMid, ArmscyeTop)
			
			Call AddArcBP(ArmscyeTop, LArmMid, FArmDepth)
			
			WaistLEftDart.X = FUDartPoint.X - FWDart / 2
			WaistLEftDart.Y = 0
			
			Call AddLineBP(WaistLEftDart, FUDartPoint)
			
			dpP0.X = -0.5
			dpP0.Y = FinLength - 2
			
			dpP1.X = -0.5
			dpP1.Y = FinLength - 2
			
			FSideWaist.X = -FChest
			FSideWaist.Y = FinLength
			
			Call Locate(dpP1, FSideWaist, 0.25, dpP1)
			dpP1.Y = dpP1.Y + 0.05
			
			P0.X = FUDartPoint.X - FWDart / 2
			P0.Y = 0
			P1.X = FUDartPoint.X - FWDart / 2
			P1.Y = WDartLength - 2
			
			' dpP2 still holds (-FChest, FinLength), the same point as FSideWaist, so this
			' crossing is against the hem arc just redefined.
			Call FindArcInt(P0, P1, dpP0, dpP1, dpP2, Int1, Int2, lReturnVal)
			
			Call AddLineBP(P0, Int1)
			
			dpP1.X = FSideWaist.X + 0.25
			dpP1.Y = FSideWaist.Y
			' The lining hem runs from the dart crossing to the side at FinLength, with its middle
			' point 0.25 in at hem height.
			Call AddArcBP(Int1, dpP1, FSideWaist)
			
			dpP1.X = FArmDepth.X + 0.15
			dpP1.Y = 0.5
			
			dpP2.X = FArmDepth.X
			dpP2.Y = FinLength
			
			Call AddArcBP(FArmDepth, dpP1, dpP2)
			
			dpP0.X = FArmDepth.X + 2
			dpP0.Y = FArmDepth.Y
			
			dpP1.X = FArmDepth.X + 2
			dpP1.Y = FSideWaist.Y + 1
			
			' The grainline is vertical, 2 in from arm depth, running from arm depth to one unit
			' above the hem.
			Call DrawGrainline(dpP0, dpP1)
			
			dpP0.X = -3
			dpP0.Y = Depth

			gsPieceName = "Facing Front"
			Call DrawText(dpP0, 129)
			
			dpP0.X = ArmscyeTop.X + 0.25
			dpP0.Y = Depth

			gsPieceName = "Lining Front"
			Call DrawText(dpP0, 177)
			
			If udtSetting.SeamAll > 0 Then Call AddSeams(129, colFacingFront, True)
			If udtSetting.SeamAll > 0 Then Call AddSeams(177, colFacingSideFront, True)
			
			' Only layer 177 is moved by the front offset; the facing stays where it was drafted.
			Call GetSeparatePiecesFrontOffset(dpP0)
			
			Call SeparatePieces(177, dpP0)
			
			Call ClassicVestLiningBack()
			
		Catch ex As Exception
			Dim ThisMethod As String = System.Reflection.MethodInfo.GetCurrentMethod().Name
			Call GeneralError(ThisMethod, ex)
		End Try
	End Sub
	
	''' <summary>
	''' Drafts the classic vest back facing (layer 178) and lining (139), split by an arc from
	''' NKnotPoint on the shoulder to a point below the centre back neck. It reads gdFShLth and
	''' FChest left by the front routines and takes the arm depth height from gdpFArmDepth.
	''' </summary>
	Friend Sub ClassicVestLiningBack()
		
		gActiveCAD.SetLayer(-1, 139)
		gActiveCAD.SetColor(-1, colFacingBack)
		
        GetChest(FChest, BChest)
        GetHip(FHip, BHip)
        GetWaist(FWaist, BWaist)
		
		FinLength = -(udtSetting.FinLength)
		WDartLength = FinLength + 0.1
		Cwd = udtSetting.BTorsoDartPosition
        Depth = (udtMeas.Cf) - (udtMeas.Cb / 3) - 2

        BNeckPt.X = gdpBNeckPt.X
        BNeckPt.Y = gdpBNeckPt.Y

        ShoulderPt.X = gdpBShldPt.X
        ShoulderPt.Y = gdpBShldPt.Y

        BArmDepth.X = -(gdBodyWidth - BChest)
		BArmDepth.Y = Depth
		
		dpP1.X = -(gdBodyWidth - BHip)
		dpP1.Y = FinLength
		
		Call Locate(BArmDepth, dpP1, udtSetting.Armdrop, BArmDepth)
		' Only the X of the Locate result is kept; the Y comes from gdpFArmDepth.
		BArmDepth.Y = gdpFArmDepth.Y
		
        gActiveCAD.SetLayer(-1, 178)
		gActiveCAD.SetColor(-1, colFacingSideBack)
		
		Dim NKnotPoint, BHem, BLHem As Point2d
		Dim FacingWidth As Double
		
		' Facing width is capped at half the shoulder less 0.25: gdFShLth 5 gives a limit of 2.25,
		' so a setting of 3 becomes 2.25 while a setting of 2 is kept.
		If (gdFShLth / 2) - 0.25 < udtSetting.FacingWidth Then
			FacingWidth = (gdFShLth / 2) - 0.25
		Else
			FacingWidth = udtSetting.FacingWidth
		End If
		
		Call Locate(BNeckPt, ShoulderPt, gdFShLth, ShoulderPt)
		
		Call Locate(BNeckPt, ShoulderPt, FacingWidth, NKnotPoint)
		
		Call AddLineBP(BNeckPt, NKnotPoint)
		
		BHem.X = -gdBodyWidth
		' The facing's centre back end lies udtSetting.FacingWidth below the back neck mark.
		BHem.Y = (udtMeas.Cb - udtSetting.BNeckDepth) - udtSetting.FacingWidth
		
		BLHem.X = BHem.X + 0.25
		BLHem.Y = BHem.Y
		
		Call AddArcBP(NKnotPoint, BLHem, BHem)
		
		gActiveCAD.SetLayer(-1, 139)
		gActiveCAD.SetColor(-1, colFacingBack)
		
		Call AddLineBP(NKnotPoint, ShoulderPt)
		
		' The split arc is drawn again on layer 139 so both layers carry it.
		Call AddArcBP(NKnotPoint, BLHem, BHem)
		UArmMid.X = ShoulderPt.X - 0.125
		UArmMid.Y = ShoulderPt.Y - 0.75
		ArmscyeTop.X = UArmMid.X - 0.25 + udtSetting.BChestWidth
		ArmscyeTop.Y = ShoulderPt.Y - ((ShoulderPt.Y - BArmDepth.Y) / 2) + udtSetting.BChestLevel
		
		Call GetBackLowerArmholePoint(ArmscyeTop, BArmDepth, LArmMid)
		
		Call AddArcBP(ShoulderPt, UArmMid, ArmscyeTop)
		
		' The armhole and side seam run from the back arm depth set above in this routine.
		Call AddArcBP(ArmscyeTop, LArmMid, BArmDepth)
		
		' This side seam is built from the front chest width FChest, with its middle point 0.15
		' further out at Y 0.5 and its end at the hem.
		dpP1.X = -(FChest + 0.15)
		dpP1.Y = 0.5
		
		dpP2.X = -FChest
		dpP2.Y = FinLength
		
		Call AddArcBP(BArmDepth, dpP1, dpP2)
		
		dpP0.X = -FChest
		dpP0.Y = FinLength
		
		dpP1.X = -gdBodyWidth
		dpP1.Y = FinLength
		
		Call AddLineBP(dpP0, dpP1)
		
		' The dart is built as in ClassicVestBack, except the peak is at UBDartLength instead of
		' Depth and the width is DartWidth directly.
		dpP0.X = -(gdBodyWidth - Cwd - udtSetting.DartWidth)
		dpP0.Y = 0.5
		
		dpP1.X = -(gdBodyWidth - Cwd - udtSetting.DartWidth / 2)
		dpP1.Y = udtSetting.UBDartLength
		
		Call DrawDartLeg(dpP0, dpP1)
		
		dpP0.X = -(gdBodyWidth - Cwd - udtSetting.DartWidth / 2)
		dpP0.Y = udtSetting.UBDartLength
		
		dpP1.X = -(gdBodyWidth - Cwd - udtSetting.DartWidth / 2)
        dpP1.Y = FinLength - udtSetting.SeamAll
		
        Call DrawDartLeg(dpP0, dpP1)
		
		dpP0.X = -(gdBodyWidth - Cwd - udtSetting.DartWidth / 2)
		dpP0.Y = udtSetting.UBDartLength
		
		dpP1.X = -(gdBodyWidth - Cwd)
		dpP1.Y = 0.5
		
		Call DrawDartLeg(dpP0, dpP1)
		
		dpP0.X = -(gdBodyWidth - Cwd)
		dpP0.Y = 0.5
		
		dpP1.X = -(gdBodyWidth - Cwd)
        dpP1.Y = FinLength - udtSetting.SeamAll
		
        Call DrawDartLeg(dpP0, dpP1)
		
		dpP0.X = -(gdBodyWidth - Cwd - udtSetting.DartWidth)
		dpP0.Y = 0.5
		
		dpP1.X = -(gdBodyWidth - Cwd - udtSetting.DartWidth)
        dpP1.Y = FinLength - udtSetting.SeamAll
		
        Call DrawDartLeg(dpP0, dpP1)
		
		If udtSetting.SeamAll > 0 Then Call AddSeams(139, colFacingBack, True)
		If udtSetting.SeamAll > 0 Then Call AddSeams(178, colFacingSideBack, True)
		
		dpP0.X = -(gdBodyWidth - 1)
		dpP0.Y = BHem.Y + 2

		gsPieceName = "Facing Back"
		Call DrawText(dpP0, 178)
		
		dpP0.X = -(gdBodyWidth - 3)
		dpP0.Y = Depth + 2

		gsPieceName = "Lining Back"
		Call DrawText(dpP0, 139)
		
		' Both layers use the back offset X, and the facing is then placed at Y 3.
		Call GetSeparatePiecesBackOffset(dpP0)
		Call SeparatePieces(139, dpP0)
		
		dpP0.Y = 3
		Call SeparatePieces(178, dpP0)
	End Sub
	
	''' <summary>
	''' Drafts a bolero front on layer 100 that ends at the waist (FinLength 0), with a curved front
	''' edge from the neck point down to a point at half the Cf height, then calls BoleroVestBack.
	''' It moves the shared gdpFShldPt in place and stores gdFShLth and gdFSideseamLength.
	''' </summary>
	Friend Sub BoleroVestFront()
		
		Try
			gActiveCAD.SetLayer(-1, 100)
			gActiveCAD.SetColor(-1, colUFront)
			
			GetChest(FChest, BChest)
			GetWaist(FWaist, BWaist)
			GetHip(FHip, BHip)
			
			FinLength = 0
			HemAllowance = udtSetting.SeamAll
			
			' FSw, half the front width plus design ease, is used only to place the piece label.
			FSw = (udtMeas.FWidth / 2) + gdDesignEase
			Depth = (udtMeas.Cf) - (udtMeas.Cb / 3) - 1
			DartPoint.X = -udtSetting.FTorsoDartPosition
			' Cf - Cf / 2 puts the front edge's turning point at half the centre front height: Cf
			' 16 gives 8.
			DartPoint.Y = udtMeas.Cf - (udtMeas.Cf / 2)
			
			FArmDepth.X = -FChest
			FArmDepth.Y = Depth - udtSetting.Armdrop
			
			Call CalcNeckShoulderPoints()
			
			' gdpFShldPt itself is overwritten, so later readers, including the back, see the
			' moved shoulder point.
			Call Locate(gdpFShldPt, gdpFNeckPt, 1, gdpFShldPt)
			
			ArmscyeTop.X = gdpFShldPt.X + 0.05 - udtSetting.FChestWidth
			' The armhole top is halfway from Depth up to shoulder height, then lowered by
			' Armdrop; Depth 9 and shoulder Y 15 give 12 - Armdrop + FChestLevel.
			ArmscyeTop.Y = Depth + ((gdpFShldPt.Y - Depth) / 2) - udtSetting.Armdrop + udtSetting.FChestLevel
			
			UArmMid.X = gdpFShldPt.X + 0.05
			UArmMid.Y = gdpFShldPt.Y - 0.25
			LArmMid.X = FArmDepth.X + 0.25
			LArmMid.Y = FArmDepth.Y
			
			dpP0.X = -0.5
			dpP0.Y = DartPoint.Y
			
			' dpP1 is placed 1 from dpP0 toward the neck point and then pushed 0.25 away from
			' centre front, giving the middle point of the neck-to-front curve.
			Call Locate(dpP0, gdpFNeckPt, 1, dpP1)
			
			dpP1.X = dpP1.X + 0.25
			
			Call AddArcBP(gdpFNeckPt, dpP1, dpP0)
			
			Call AddLineBP(gdpFNeckPt, gdpFShldPt)
			
			gdFShLth = LINELENGTH(gdpFNeckPt, gdpFShldPt)
			
			Call AddArcBP(gdpFShldPt, UArmMid, ArmscyeTop)
			Call AddArcBP(ArmscyeTop, LArmMid, FArmDepth)
			
			' The side seam moves 1 toward centre front between arm depth and waist, and the lower
			' edge arcs from the front point at half height to that waist point.
			FSideWaist.X = FArmDepth.X + 1
			FSideWaist.Y = 0
			Call AddLineBP(FArmDepth, FSideWaist)
			
			dpP0.X = -0.5
			dpP0.Y = DartPoint.Y
			
			dpP1.X = FSideWaist.X + 0.25
			dpP1.Y = FSideWaist.Y
			Call AddArcBP(dpP0, dpP1, FSideWaist)
			
			gdFSideseamLength = LINELENGTH(FArmDepth, FSideWaist)
			
			dpP0.X = -(FSw - 2)
			dpP0.Y = Depth + 2

			gsPieceName = "Front"
			Call DrawStyleText(dpP0, 100)
			
			If udtSetting.SeamAll > 0 Then Call AddSeams(100, colUFront, True)

			Call BoleroVestBack()
			
		Catch ex As Exception
			Dim ThisMethod As String = System.Reflection.MethodInfo.GetCurrentMethod().Name
			Call GeneralError(ThisMethod, ex)
		End Try
	End Sub
	
	''' <summary>
	''' Drafts the bolero back on layer 104, from centre back at X = -gdBodyWidth to a side seam
	''' that moves 1 toward centre back at the waist. It moves gdpBShldPt in place so the back
	''' shoulder equals gdFShLth from BoleroVestFront.
	''' </summary>
	Friend Sub BoleroVestBack()
		gActiveCAD.SetLayer(-1, 104)
		gActiveCAD.SetColor(-1, colUBack)
		
		Cb = udtMeas.Cb
		FinLength = 0
		
		GetChest(FChest, BChest)
		GetWaist(FWaist, BWaist)
		
		GetHip(FHip, BHip)
		
		Depth = (udtMeas.Cf) - (udtMeas.Cb / 3) - 1
		
        Call Locate(gdpBNeckPt, gdpBShldPt, gdFShLth, gdpBShldPt)
		
		UArmMid.X = gdpBShldPt.X - 0.15 + udtSetting.BChestWidth
		UArmMid.Y = (gdpBShldPt.Y - 0.75 + udtSetting.BChestLevel) - udtSetting.Armdrop
		
		ArmscyeTop.X = UArmMid.X - 0.1
        ' The armhole top is 40% of the way down from shoulder to Depth: shoulder Y 15 and Depth 9
        ' give 12.6 before BChestLevel and Armdrop.
        ArmscyeTop.Y = gdpBShldPt.Y - ((gdpBShldPt.Y - Depth) * 0.4) + udtSetting.BChestLevel - udtSetting.Armdrop
		
		BArmDepth.X = -(gdBodyWidth - BChest)
		BArmDepth.Y = Depth - udtSetting.Armdrop
		
		Call CalcNeckline()
		
		dpP0.X = -gdBodyWidth
		' Centre back starts 0.5 below Cb, and the neck arc leaves there sideways, with its middle
		' point 0.5 along at the same height.
		dpP0.Y = Cb - 0.5
		
		dpP1.X = -gdBodyWidth
		dpP1.Y = FinLength
		
		Call AddLineBP(dpP0, dpP1)
		
		dpP0.X = -gdBodyWidth
		dpP0.Y = Cb - 0.5
		
		dpP1.X = -gdBodyWidth + 0.5
		dpP1.Y = Cb - 0.5
		
		Call AddArcBP(dpP0, dpP1, gdpBNeckPt)
		
		Call AddLineBP(gdpBNeckPt, gdpBShldPt)
		
		Call AddArcBP(gdpBShldPt, UArmMid, ArmscyeTop)
		
		dpP1.X = ArmscyeTop.X
		dpP1.Y = ArmscyeTop.Y - 0.25
		
		Call AddArcBP(ArmscyeTop, dpP1, BArmDepth)
		
		BSideWaist.X = BArmDepth.X - 1
		BSideWaist.Y = 0
		
		Call AddLineBP(BArmDepth, BSideWaist)
		
		dpP0.X = -gdBodyWidth
		dpP0.Y = FinLength
		
		Call AddLineBP(dpP0, BSideWaist)
		
		dpP0.X = -(gdBodyWidth - 3)
		dpP0.Y = Depth + 2

		gsPieceName = "Back"
		Call DrawText(dpP0, 104)
		
		If udtSetting.SeamAll > 0 Then Call AddSeams(104, colUBack, True)
		
		Call GetSeparatePiecesBackOffset(dpP0)
		Call SeparatePieces(104, dpP0)
		
		gdBackXOffset = dpP0.X
	End Sub
	
	''' <summary>
	''' Drafts the formal vest front much like ClassicVestFront, but its lower armhole is
	''' straightened. After the optional tummy shift, a short vertical near the side hem replaces
	''' the arm depth point, and one arc runs from the shoulder to it. It then calls FormalVestBack,
	''' and errors from either are reported through GeneralError.
	''' </summary>
	Friend Sub FormalVest()
		
		Try
			gActiveCAD.SetLayer(-1, 100)
			gActiveCAD.SetColor(-1, colUFront)
			
			FinLength = -(udtSetting.FinLength)
			HemAllowance = udtSetting.SeamAll
			WDartLength = FinLength - 1 + 0.1
			
			GetChest(FChest, BChest)
			GetWaist(FWaist, BWaist)
			GetHip(FHip, BHip)
			
			Depth = (udtMeas.Cf) - (udtMeas.Cb / 3) - 2
			
			FWDart = udtSetting.DartWidth
			
			FUDartPoint.X = -udtSetting.FTorsoDartPosition
			FUDartPoint.Y = udtSetting.UFDartLength
			
			FArmDepth.X = -FChest
			FArmDepth.Y = Depth
			
			dpP1.X = -FHip
			dpP1.Y = FinLength
			
			Call Locate(FArmDepth, dpP1, udtSetting.Armdrop, FArmDepth)
			FSideHem.X = FArmDepth.X
			FSideHem.Y = FinLength
			
			Call DrawNecklineFront(FinLength, HemAllowance, 100, colUFront)
			NeckPt.X = gdpFNeckPt.X
			NeckPt.Y = gdpFNeckPt.Y
			
			ShoulderPt.X = gdpFShldPt.X
			ShoulderPt.Y = gdpFShldPt.Y
			
			If udtSetting.ShoulderLength > 0 Then ShoulderPt.Y = gdpFShldPt.Y + 0.25
			
			Call Locate(ShoulderPt, NeckPt, -udtSetting.ShoulderLength, ShoulderPt)
			gdFShLth = LINELENGTH(NeckPt, ShoulderPt)
			
			UArmMid.X = ShoulderPt.X + 0.125
			UArmMid.Y = ShoulderPt.Y - 0.75
			ArmscyeTop.X = ShoulderPt.X + 0.25 - udtSetting.FChestWidth
			ArmscyeTop.Y = ((udtMeas.Cf - Depth) / 2) + Depth + udtSetting.FChestLevel

			Call GetFrontLowerArmholePoint(ArmscyeTop, FArmDepth, LArmMid)
			
			Call AddLineBP(NeckPt, ShoulderPt)
			
			If udtSetting.TummyAdj > 0 Then
				LegLength = LINELENGTH(ArmscyeTop, FSideHem)
				Call LinePt(ArmscyeTop, FSideHem, LegLength, -gdTummyAdjAngle, FSideHem)
			End If
			
			' P0 is 2 from FSideHem toward arm depth, moved 0.5 outward, and the side seam is the
			' line from P0 to FSideHem.
			Call Locate(FSideHem, FArmDepth, 2, P0)
			P0.X = P0.X - 0.5
			Call AddLineBP(P0, FSideHem)

			' FArmDepth is replaced by the point 1 above P0, both ends of that short segment get X
			' markings, and the armhole arc ends at the new FArmDepth.
			FArmDepth.X = P0.X
			FArmDepth.Y = P0.Y + 1
			Call AddLineBP(FArmDepth, P0)

			Call XMarking(FArmDepth)
			Call XMarking(P0)

			Call AddArcBP(ShoulderPt, UArmMid, FArmDepth)
			
			dpP0.X = -0.5
			dpP0.Y = FinLength - 2
			
			dpP1.X = -0.5
			dpP1.Y = FinLength - 2
			
			Call Locate(dpP1, FSideHem, 0.25, dpP1)
			dpP1.Y = dpP1.Y + 0.05
			
			Call AddArcBP(dpP0, dpP1, FSideHem)
			
			'DRAW SEAM DART LEG
			dpP0.X = FUDartPoint.X + FWDart / 2
			dpP0.Y = 0
			Call DrawDartLeg(dpP0, FUDartPoint)

			'DRAW CUT DART LEG
			dpP0.X = FUDartPoint.X - (FWDart / 2)
			dpP0.Y = 0
			Call DrawDartLeg(dpP0, FUDartPoint)

			'DRAW SEAM DART LEG
			P0.X = FUDartPoint.X - (FWDart / 2)
			P0.Y = 0
			P1.X = FUDartPoint.X - (FWDart / 2)
			P1.Y = WDartLength - 0.25 - 5

			dpP0.X = -0.5
			dpP0.Y = FinLength - 2
			dpP1.X = -0.5
			dpP1.Y = FinLength - 2

			Call Locate(dpP1, FSideHem, 0.25, dpP1)
			dpP1.Y = dpP1.Y + 0.05

			Call FindArcInt(P0, P1, dpP0, dpP1, FSideHem, Int1, Int2, lReturnVal)
			Call DrawDartLeg(P0, Int1)

			'DRAW CUT DART LEG
			P0.X = FUDartPoint.X + FWDart / 2
			P0.Y = 0
			P1.X = FUDartPoint.X + FWDart / 2
			P1.Y = WDartLength - 2
			Call FindArcInt(P0, P1, dpP0, dpP1, FSideHem, Int1, Int2, lReturnVal)

			'DRAW CUT DART LEG
			Call DrawDartLeg(P0, Int1)
			dpP1.X = FUDartPoint.X
			dpP1.Y = Int1.Y
			Call DrawDartLeg(FUDartPoint, dpP1)
			
			dpP0.X = 0
			dpP0.Y = FinLength
			dpP1.X = -0.5
			dpP1.Y = FinLength - 2
			
			Call AddLineBP(dpP0, dpP1)
			
			dpP0.X = -4
			dpP0.Y = Depth
			
			gsPieceName = "Formal Vest"
			Call DrawStyleText(dpP0, 100)
			
			If udtSetting.SeamAll > 0 Then Call AddSeams(100, colUFront, True)
			Call FormalVestBack()
			
		Catch ex As Exception
			Dim ThisMethod As String = System.Reflection.MethodInfo.GetCurrentMethod().Name
			Call GeneralError(ThisMethod, ex)
		End Try
	End Sub
	
	''' <summary>
	''' Drafts a short back piece on layer 104 and a waist belt on layer 107. The back piece spans
	''' from the centre back neck mark down to FinLength, with a strip 3 wide to the left of centre
	''' back, and the belt is a rectangle BWaist + 3 long and 2 high.
	''' </summary>
	Friend Sub FormalVestBack()
		
		Dim AddWidth As Double
		
		Dim CalcPnt As Point2d
		
		gActiveCAD.SetLayer(-1, 104)
		gActiveCAD.SetColor(-1, colUBack)
		
		GetWaist(FWaist, BWaist)
		
		AddWidth = 3
		
		' FinLength is positive here and only one unit below CalcPnt, unlike the negated hem of
		' the fronts.
		FinLength = udtMeas.Cb - udtSetting.BNeckDepth - 1
		
		CalcPnt.X = -gdBodyWidth
		CalcPnt.Y = udtMeas.Cb - udtSetting.BNeckDepth
		
        BNeckPt.X = gdpBNeckPt.X
        BNeckPt.Y = gdpBNeckPt.Y

        ShoulderPt.X = gdpBShldPt.X
        ShoulderPt.Y = gdpBShldPt.Y

        dpP1.X = CalcPnt.X + 0.5
        dpP1.Y = CalcPnt.Y
		
		Call AddArcBP(CalcPnt, dpP1, BNeckPt)
		
		' The neck arc just drawn is tagged through SetNumCopiesXData with 3 when Last returns its
		' handle.
		bReturnVal = gActiveCAD.Last(glEHandle0)
		If bReturnVal Then SetNumCopiesXData(glEHandle0, 3)
		
		dpP1.X = CalcPnt.X
		dpP1.Y = FinLength
		
		Call DrawCB(CalcPnt, dpP1)
		
		' The back shoulder is set gdFShLth from BNeckPt, matching the front shoulder length.
		Call Locate(BNeckPt, ShoulderPt, gdFShLth, ShoulderPt)
		
		Call AddLineBP(BNeckPt, ShoulderPt)
		
		dpP0.X = CalcPnt.X
		dpP0.Y = FinLength
		
		dpP1.X = CalcPnt.X + 0.5
		dpP1.Y = FinLength
		
		' An arc from the lower centre back point, leaving sideways with its middle point 0.5
		' along, reaches the shoulder to close the piece.
		Call AddArcBP(dpP0, dpP1, ShoulderPt)
		
		' The strip to the left of centre back is AddWidth (3) wide and runs the piece's full
		' height.
		dpP1.X = CalcPnt.X - AddWidth
		dpP1.Y = CalcPnt.Y
		
		Call AddLineBP(CalcPnt, dpP1)
		
		dpP0.X = CalcPnt.X - AddWidth
		dpP0.Y = CalcPnt.Y
		dpP1.X = CalcPnt.X - AddWidth
		dpP1.Y = FinLength
		
		Call AddLineBP(dpP0, dpP1)
		
		dpP0.X = CalcPnt.X - AddWidth
		dpP0.Y = FinLength
		
		dpP1.X = CalcPnt.X
		dpP1.Y = FinLength
		
		Call AddLineBP(dpP0, dpP1)
		
		dpP0.X = -(gdBodyWidth - 1)
		dpP0.Y = CalcPnt.Y - 0.5

		gsPieceName = "Back"
		Call DrawText(dpP0, 104)
		
		If udtSetting.SeamAll > 0 Then Call AddSeams(104, colUBack, True)
		
		gActiveCAD.SetLayer(-1, 107)
		gActiveCAD.SetColor(-1, colUCBack)
		
		dpP0.X = 0
		dpP0.Y = 0
		dpP1.X = 0
		dpP1.Y = 0 + 2
		
		Call AddLineBP(dpP0, dpP1)
		
		dpP0.X = 0
		dpP0.Y = 0 + 2
		' Belt length is the back waist plus 3, so BWaist 8 gives a rectangle 11 long and 2 high.
		dpP1.X = BWaist + 3
		dpP1.Y = 0 + 2
		
		Call AddLineBP(dpP0, dpP1)
		
		dpP0.X = BWaist + 3
		dpP0.Y = 0 + 2
		dpP1.X = BWaist + 3
		dpP1.Y = 0
		
		Call AddLineBP(dpP0, dpP1)
		
		dpP0.X = 0
		dpP0.Y = 0
		dpP1.X = BWaist + 3
		dpP1.Y = 0
		
		Call AddLineBP(dpP0, dpP1)
		
		dpP0.X = 0 + 0
		dpP0.Y = 0 + 1
		dpP1.X = BWaist + 3
		dpP1.Y = 0 + 1
		
		' Markings run along the belt's mid height, with X markings at both ends of that line and
		' at both bottom corners.
		Call DrawMarkings(dpP0, dpP1)
		
		dpP0.X = BWaist + 3
		dpP0.Y = 0 + 1
		
		Call XMarking(dpP0)
		
		dpP0.X = BWaist + 3
		dpP0.Y = 0
		
		Call XMarking(dpP0)
		
		dpP0.X = 0
		dpP0.Y = 0 + 1
		
		Call XMarking(dpP0)
		
		dpP0.X = 0
		dpP0.Y = 0
		
		Call XMarking(dpP0)
		
		dpP0.X = 1.5
		dpP0.Y = 1.5

		gsPieceName = "Vest Belt"
		Call DrawText(dpP0, 107)
		
		If udtSetting.SeamAll > 0 Then Call AddSeams(107, colUCBack, False)
		
		dpP0.X = -25
		dpP0.Y = 5
		
		' The belt is placed at the fixed point (-25, 5); dpP0 is then refilled by
		' GetSeparatePiecesBackOffset for the back piece, whose X is kept in gdBackXOffset.
		Call SeparatePieces(107, dpP0)
		
		Call GetSeparatePiecesBackOffset(dpP0)
		Call SeparatePieces(104, dpP0)
		
		gdBackXOffset = dpP0.X
	End Sub
	
	
	''' <summary>
	''' Drafts accessory pieces from udtAccess sizes rather than the body outline: a vest front on
	''' layer 100, a 4 by 3 tab on layer 105 and a 10 by 3 belt on layer 107. Each piece is labelled
	''' with cut counts through DrawAccessoryText and placed at a fixed offset, and its seams are
	''' added with False where the body pieces pass True.
	''' </summary>
	Friend Sub FormalVestFromGifts()
		
		Dim tPnt1, tPnt2, tPnt3 As Point2d
		Dim dPnt1 As Point2d
		
		
		gActiveCAD.SetLayer(-1, 100)
		gActiveCAD.SetColor(-1, colUFront)
		
		GetChest(FChest, BChest)
		
		' Length is Cb plus the FinLength setting and Width is the front chest; Cb 17 and
		' FinLength 3 give a length of 20.
		udtAccess.Length = udtMeas.Cb + udtSetting.FinLength
		udtAccess.Width = FChest
		
		dPnt1.X = 0
		dPnt1.Y = udtMeas.Cf - udtSetting.FNeckDepth
		
		dpP0.X = 0
		dpP0.Y = 0
		
		dpP1.X = 0
		dpP1.Y = udtAccess.Length / 3
		
		Call DrawCF(dpP0, dPnt1)
		LegLength = LINELENGTH(dpP0, dPnt1)
		
		' Four small circles are set along the centre front at one to four fifths of LegLength
		' from the origin; LegLength 12 puts them at 2.4, 4.8, 7.2 and 9.6.
		Call Locate(dpP0, dpP1, LegLength / 5 * 1, P0)
		Call Locate(dpP0, dpP1, LegLength / 5 * 2, P1)
		Call Locate(dpP0, dpP1, LegLength / 5 * 3, P2)
		Call Locate(dpP0, dpP1, LegLength / 5 * 4, tPnt1)
		
		Call SmallCircleMarking(P0)
		Call SmallCircleMarking(P1)
		Call SmallCircleMarking(P2)
		Call SmallCircleMarking(tPnt1)
		
		dpP0.X = 0.75
		dpP0.Y = 0
		
		dpP1.X = 0.75
		dpP1.Y = dPnt1.Y
		
		Call AddLineBP(dpP0, dpP1)
		
		dpP0.X = 0.75
		dpP0.Y = dPnt1.Y
		
		dpP1.X = -(udtAccess.Width / 4)
        dpP1.Y = udtAccess.Length - 4
		
		Call AddLineBP(dpP0, dpP1)
		
        dpP0.X = -(udtAccess.Width / 4)
        dpP0.Y = udtAccess.Length - 4
		
        dpP1.X = -(udtAccess.Width / 4)
        dpP1.Y = udtAccess.Length - 3 + 0.25
		
		dpP2.X = -3
		dpP2.Y = udtAccess.Length + (udtAccess.Length / 12)
		
		Call AddArcBP(dpP0, dpP1, dpP2)
		
		' P2 keeps the midpoint of this arc for the button placement below.
		Call LocateMidArc(dpP0, dpP1, dpP2, P2)
		
        dpP0.X = -(udtAccess.Width / 4)
        dpP0.Y = udtAccess.Length - 4

        dpP1.X = -(udtAccess.Width / 4)
        dpP1.Y = udtAccess.Length - 3 + 0.25

        dpP2.X = -3
        dpP2.Y = udtAccess.Length + (udtAccess.Length / 12)

        ' P0 is found 2 along the arc from its dpP2 end, then LinePt rebuilds it 2 from dpP2 at
        ' the negated gdRAngle; P1 is the middle of the seam from dpP2 to P0.
        Call LocatePtArc(dpP2, dpP1, dpP0, 2, P0)
        Call LinePt(dpP2, P0, 2, -gdRAngle, P0)
		
		Call AddLineBP(dpP2, P0)
		
		dpP0.X = -3
        dpP0.Y = udtAccess.Length + (udtAccess.Length / 12)
		
		Call LocateMid(dpP0, P0, P1)
		
		' From the bottom of the 0.75 line the outline drops to (-Width/4, -Width/4), curves to
		' the side at (-Width, 1), rises to 2.5, and curves back up to P0.
		dpP0.X = 0.75
		dpP0.Y = 0
		
        dpP1.X = -(udtAccess.Width / 4)
        dpP1.Y = -(udtAccess.Width / 4)

		Call AddLineBP(dpP0, dpP1)
		
        dpP0.X = -(udtAccess.Width / 4)
        dpP0.Y = -(udtAccess.Width / 4)

        dpP1.X = -(udtAccess.Width - 0.5)
		dpP1.Y = 0.9
		
        dpP2.X = -udtAccess.Width
        dpP2.Y = 1
		
		Call AddArcBP(dpP0, dpP1, dpP2)
		
        dpP0.X = -udtAccess.Width
        dpP0.Y = 1
		
		dpP1.X = -udtAccess.Width
        dpP1.Y = 2.5
		
		Call AddLineBP(dpP0, dpP1)
		
        dpP0.X = -udtAccess.Width
        dpP0.Y = 2.5
		
        dpP1.X = -(udtAccess.Width - 0.25)
        dpP1.Y = 2.75
		
        dpP2.X = -(udtAccess.Width / 4 + 3)
        dpP2.Y = udtAccess.Length - 4
		
		Call AddArcBP(dpP0, dpP1, dpP2)
		
        dpP0.X = -(udtAccess.Width / 4 + 3)
        dpP0.Y = udtAccess.Length - 4

        dpP1.X = -(udtAccess.Width / 4 + 3)
        dpP1.Y = udtAccess.Length - 3.75
		
		Call AddArcBP(dpP0, dpP1, P0)
		
		Call LocateMidArc(dpP0, dpP1, P0, tPnt1)
		
		' tPnt2 is midway between the two arc midpoints, and three small circles sit on the line
		' from P1 to tPnt2 at a quarter, a half and three quarters; LegLength 8 puts them at 2, 4
		' and 6.
		Call LocateMid(P2, tPnt1, tPnt2)
		LegLength = LINELENGTH(P1, tPnt2)
		Call LocateMid(P1, tPnt2, P2)
		Call Locate(P1, tPnt2, LegLength / 4, tPnt1)
		Call Locate(tPnt2, P1, LegLength / 4, tPnt3)
		
		Call SmallCircleMarking(P2)
		Call SmallCircleMarking(tPnt1)
		Call SmallCircleMarking(tPnt3)
		
		dpP0.X = -udtAccess.Width
		dpP0.Y = 1.5
		
		Call XMarking(dpP0)
		
		dpP0.X = -udtAccess.Width
		dpP0.Y = 2.5
		
        dpP1.X = -(udtAccess.Width - 0.25)
        dpP1.Y = 2.75

        dpP2.X = -(udtAccess.Width / 4 + 3)
        dpP2.Y = udtAccess.Length - 4
		
		' Two filled circles divide the lower side arc into thirds; an arc length of 9 puts them 3
		' from each end.
		LegLength = LENGTHOFARC(dpP0, dpP1, dpP2)
		Call LocatePtArc(dpP0, dpP1, dpP2, LegLength / 3, P0)
		Call LocatePtArc(dpP2, dpP1, dpP0, LegLength / 3, P1)
		
		Call FilledCircleMarking(P0)
		Call FilledCircleMarking(P1)
		
		dpP0.X = -5
		dpP0.Y = 0
		
		dpP1.X = -5
        dpP1.Y = udtAccess.Length / 2
		
		Call DrawGrainline(dpP0, dpP1)
		
		If udtSetting.SeamAll > 0 Then Call AddSeams(100, colUFront, False)
		
		dpP0.X = -3
		dpP0.Y = 3

		gsPieceName = "Vest"
		Call DrawAccessoryText(dpP0, 100)
		
		dpP0.Y = dpP0.Y - 0.25

		gsPieceName = "Cut 2 Fabric"
		Call DrawAccessoryText(dpP0, 100)
		
		dpP0.Y = dpP0.Y - 0.25

		gsPieceName = "Cut 2 Lining"
		Call DrawAccessoryText(dpP0, 100)
		
		dpP0.Y = dpP0.Y - 0.25

		gsPieceName = "Cut 2 Interfacing"
		Call DrawAccessoryText(dpP0, 100)
		
		gActiveCAD.SetLayer(-1, 105)
		gActiveCAD.SetColor(-1, colUSBack)
		
		' The tab is a 4 by 3 rectangle from the origin, with a horizontal grainline at mid height
		' and X markings 0.5 in from the top and bottom at each end.
		dpP0.X = 0
		dpP0.Y = 0
		dpP1.X = 0
		dpP1.Y = 0 + 3
		
		Call AddLineBP(dpP0, dpP1)
		
		dpP0.X = 0
		dpP0.Y = 0 + 3
		dpP1.X = 0 + 4
		dpP1.Y = 0 + 3
		
		Call AddLineBP(dpP0, dpP1)
		
		dpP0.X = 0 + 4
		dpP0.Y = 0 + 3
		dpP1.X = 0 + 4
		dpP1.Y = 0
		
		Call AddLineBP(dpP0, dpP1)
		
		dpP0.X = 0
		dpP0.Y = 0
		dpP1.X = 0 + 4
		dpP1.Y = 0
		
		Call AddLineBP(dpP0, dpP1)
		
		dpP0.X = 0 + 0.5
		dpP0.Y = 0 + 1.5
		dpP1.X = 0 + 3.5
		dpP1.Y = 0 + 1.5
		
		Call DrawGrainline(dpP0, dpP1)
		
		dpP0.X = 0 + 4
		dpP0.Y = 0 + 2.5
		
		Call XMarking(dpP0)
		
		dpP0.X = 0 + 4
		dpP0.Y = 0.5
		
		Call XMarking(dpP0)
		
		dpP0.X = 0
		dpP0.Y = 0 + 2.5
		
		Call XMarking(dpP0)
		
		dpP0.X = 0
		dpP0.Y = 0.5
		
		Call XMarking(dpP0)
		
		If udtSetting.SeamAll > 0 Then Call AddSeams(105, colUSBack, False)
		
		dpP0.X = 1.5
		dpP0.Y = 1.5

		gsPieceName = "Vest Tab"
		Call DrawAccessoryText(dpP0, 105)
		
		dpP0.Y = dpP0.Y - 0.25

		gsPieceName = "Cut 1 Fabric"
		Call DrawAccessoryText(dpP0, 105)
		
		dpP0.Y = dpP0.Y - 0.25

		gsPieceName = "Cut 1 Interfacing"
		Call DrawAccessoryText(dpP0, 105)

        dpP0.X = 5
        dpP0.Y = 15
		
		' The tab goes to the fixed point (5, 15) and the belt after it to (5, 8).
		Call SeparatePieces(105, dpP0)
		
		gActiveCAD.SetLayer(-1, 107)
		gActiveCAD.SetColor(-1, colUCBack)
		
		' The belt repeats the tab's construction at 10 long, with the same end markings and a
		' grainline from 2 to 8.
		dpP0.X = 0
		dpP0.Y = 0
		dpP1.X = 0
		dpP1.Y = 0 + 3
		
		Call AddLineBP(dpP0, dpP1)
		
		dpP0.X = 0
		dpP0.Y = 0 + 3
		dpP1.X = 0 + 10
		dpP1.Y = 0 + 3
		
		Call AddLineBP(dpP0, dpP1)
		
		dpP0.X = 0 + 10
		dpP0.Y = 0 + 3
		dpP1.X = 0 + 10
		dpP1.Y = 0
		
		Call AddLineBP(dpP0, dpP1)
		
		dpP0.X = 0
		dpP0.Y = 0
		dpP1.X = 0 + 10
		dpP1.Y = 0
		
		Call AddLineBP(dpP0, dpP1)
		
        dpP0.X = 2
        dpP0.Y = 0 + 1.5
        dpP1.X = 0 + 8
        dpP1.Y = 0 + 1.5

        Call DrawGrainline(dpP0, dpP1)
		
		dpP0.X = 0 + 10
		dpP0.Y = 0 + 2.5
		
		Call XMarking(dpP0)
		
		dpP0.X = 0 + 10
		dpP0.Y = 0.5
		
		Call XMarking(dpP0)
		
		dpP0.X = 0
		dpP0.Y = 0 + 2.5
		
		Call XMarking(dpP0)
		
		dpP0.X = 0
		dpP0.Y = 0.5
		
		Call XMarking(dpP0)
		
		dpP0.X = 1.5
		dpP0.Y = 1.5

		gsPieceName = "Vest Belt"
		Call DrawAccessoryText(dpP0, 107)
		
		dpP0.Y = dpP0.Y - 0.25

		gsPieceName = "Cut 1 Fabric"
		Call DrawAccessoryText(dpP0, 107)
		
		dpP0.Y = dpP0.Y - 0.25

		gsPieceName = "Cut 1 Interfacing"
		Call DrawAccessoryText(dpP0, 107)
		
		If udtSetting.SeamAll > 0 Then Call AddSeams(107, colUCBack, False)
		
		dpP0.X = 5
		dpP0.Y = 8
		
		Call SeparatePieces(107, dpP0)
	End Sub
	
End Module
